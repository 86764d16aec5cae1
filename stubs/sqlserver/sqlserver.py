#!/usr/bin/env python3
"""Stand-in for the SQL Server that the program's command-line flyer mode logs to (SuperLinks.vb,
setSellatraModeNewTargetFileName). Not a database: a plain TDS 7.4 listener on 127.0.0.1 only, for
System.Data.SqlClient as Mono ships it. It answers pre-login (no encryption), any LOGIN7 (user and
password are not checked), and SQL batches or RPC sp_executesql with nvarchar parameters, for two
forms of statement only:
    select <col>,... from <table> [where <col>=@<param>]
    insert into <table> (<col>,...) values (@<param>,...)
The tables are kept in memory; each starts from <table>.tsv beside this file when there is one (a
header line of column names, then tab-separated rows). What is inserted is kept until it stops, so
a test reads its row back with a select.
Start:  python3 stubs/sqlserver/sqlserver.py [port]    (port 1433 unless given)
"""
import glob, os, re, socketserver, struct, sys, threading

TABLES, LOCK = {}, threading.Lock()
for f in glob.glob(os.path.join(os.path.dirname(os.path.abspath(__file__)), '*.tsv')):
    lines = open(f, encoding='utf-8').read().splitlines()
    TABLES[os.path.basename(f)[:-4].lower()] = ([c.lower() for c in lines[0].split('\t')],
                                                [l.split('\t') for l in lines[1:] if l])
COLLATION = b'\x11\x04\xd0\x00\x34'       # Japanese LCID; strings travel as UCS-2 anyway


def bvar(s):                              # B_VARCHAR: length in characters, then UCS-2
    return bytes([len(s)]) + s.encode('utf-16-le')


def done(token, status, cmd, rows):
    return struct.pack('<BHHQ', token, status, cmd, rows)


def envchange(kind, new, old):
    body = bytes([kind]) + bvar(new) + bvar(old)
    return b'\xe3' + struct.pack('<H', len(body)) + body


def run(sql, params):
    """Returns the tokens of one statement's result (without its DONE) and the DONE's command."""
    sql = ' '.join(sql.split())
    m = re.match(r'select (.+?) from (\S+)(?: where (\S+?)\s*=\s*(@\w+))?$', sql, re.I)
    if m:
        cols, rows = TABLES.get(m.group(2).lower(), ([], []))
        want = [c.strip() for c in m.group(1).split(',')]
        idx = [cols.index(c.lower()) for c in want]
        if m.group(3):
            key, val = cols.index(m.group(3).lower()), params[m.group(4)]
            rows = [r for r in rows if r[key] == val]
        out = b'\x81' + struct.pack('<H', len(want))
        for c in want:
            out += struct.pack('<IHBH', 0, 1, 0xE7, 8000) + COLLATION + bvar(c)
        for r in rows:
            out += b'\xd1' + b''.join(b'\xff\xff' if r[i] is None else struct.pack('<H', 2 * len(r[i])) + r[i].encode('utf-16-le')
                                      for i in idx)
        return out, 0xC1, len(rows)
    m = re.match(r'insert into (\S+) ?\((.+?)\) values ?\((.+)\)$', sql, re.I)
    if m:
        cols = [c.strip().lower() for c in m.group(2).split(',')]
        vals = [params[v.strip()] for v in m.group(3).split(',')]
        with LOCK:
            table = TABLES.setdefault(m.group(1).lower(), (cols, []))
            table[1].append([vals[cols.index(c)] if c in cols else '' for c in table[0]])
        print('insert', m.group(1), dict(zip(cols, vals)), flush=True)
        return b'', 0xC3, 1
    raise ValueError('statement not known to the stand-in: ' + sql)


def read_nvarchar(buf, i):
    """A parameter's TYPE_INFO and value; only nvarchar (0xE7) is sent by the program."""
    if buf[i] != 0xE7:
        raise ValueError('parameter type 0x%02x not known to the stand-in' % buf[i])
    maxlen = struct.unpack_from('<H', buf, i + 1)[0]
    i += 8
    if maxlen == 0xFFFF:                  # nvarchar(max): chunks after an 8-byte total
        total, i, data = struct.unpack_from('<Q', buf, i)[0], i + 8, b''
        if total == 0xFFFFFFFFFFFFFFFF:
            return None, i
        while True:
            n = struct.unpack_from('<I', buf, i)[0]
            i += 4
            if n == 0:
                return data.decode('utf-16-le'), i
            data, i = data + buf[i:i + n], i + n
    n = struct.unpack_from('<H', buf, i)[0]
    if n == 0xFFFF:
        return None, i + 2
    return buf[i + 2:i + 2 + n].decode('utf-16-le'), i + 2 + n


class Handler(socketserver.BaseRequestHandler):
    def message(self):
        data = b''
        while True:
            head = self.read(8)
            if not head:
                return None, None
            kind, status, length = struct.unpack('>BBH', head[:4])
            data += self.read(length - 8)
            if status & 1:
                return kind, data

    def read(self, n):
        buf = b''
        while len(buf) < n:
            part = self.request.recv(n - len(buf))
            if not part:
                return b''
            buf += part
        return buf

    def send(self, data):                 # as tabular-result packets of the negotiated 4096 bytes
        size = 4096 - 8
        for p in range(0, max(len(data), 1), size):
            last = p + size >= len(data)
            self.request.sendall(struct.pack('>BBHHBB', 4, 1 if last else 0, len(data[p:p + size]) + 8, 0, 1, 0) + data[p:p + size])

    def handle(self):
        while True:
            kind, data = self.message()
            if kind is None:
                return
            try:
                if kind == 0x12:          # pre-login: version, encryption not supported, instance ok
                    opts = [(0, b'\x0f\x00\x07\xd0\x00\x00'), (1, b'\x02'), (2, b'\x00'), (3, b''), (4, b'\x00')]
                    off, head, body = 5 * len(opts) + 1, b'', b''
                    for t, v in opts:
                        head += struct.pack('>BHH', t, off + len(body), len(v))
                        body += v
                    self.send(head + b'\xff' + body)
                elif kind == 0x10:        # LOGIN7: the user and the database are only named
                    uo, ul = struct.unpack_from('<HH', data, 40)
                    do, dl = struct.unpack_from('<HH', data, 68)
                    db = data[do:do + 2 * dl].decode('utf-16-le')
                    print('login', data[uo:uo + 2 * ul].decode('utf-16-le'), db, flush=True)
                    ack = b'\x01' + struct.pack('>I', 0x74000004) + bvar('stand-in') + b'\x0f\x00\x07\xd0'
                    coll = b'\x07\x05' + COLLATION + b'\x00'
                    self.send(envchange(1, db or 'master', 'master') + b'\xe3' + struct.pack('<H', len(coll)) + coll
                              + envchange(4, '4096', '4096') + b'\xad' + struct.pack('<H', len(ack)) + ack
                              + done(0xFD, 0, 0, 0))
                elif kind == 0x01:        # SQL batch: headers, then the text
                    out, cmd, n = run(data[struct.unpack_from('<I', data)[0]:].decode('utf-16-le'), {})
                    self.send(out + done(0xFD, 0x10, cmd, n))
                elif kind == 0x03:        # RPC: only sp_executesql (id 10) with @stmt, @params, values
                    i = struct.unpack_from('<I', data)[0]
                    if struct.unpack_from('<HH', data, i) != (0xFFFF, 10):
                        raise ValueError('only sp_executesql is known to the stand-in')
                    i, values = i + 6, []
                    while i < len(data):
                        name = data[i + 1:i + 1 + 2 * data[i]].decode('utf-16-le')
                        value, i = read_nvarchar(data, i + 2 + 2 * data[i])
                        values.append((name, value))
                    params = dict(values[2:])
                    out, cmd, n = run(values[0][1], params)
                    self.send(out + done(0xFF, 0x10, cmd, n) + b'\x79\x00\x00\x00\x00' + done(0xFE, 0, 0, 0))
                elif kind == 0x06:        # attention: acknowledged
                    self.send(done(0xFD, 0x20, 0, 0))
            except Exception as e:        # an error token, as a server reports a failed statement
                print('error', e, flush=True)
                msg = str(e)[:2000]
                body = struct.pack('<iBB', 50000, 1, 16) + struct.pack('<H', len(msg)) + msg.encode('utf-16-le') \
                    + bvar('stand-in') + bvar('') + struct.pack('<i', 1)
                self.send(b'\xaa' + struct.pack('<H', len(body)) + body + done(0xFD, 0x02, 0, 0))


class Server(socketserver.ThreadingTCPServer):
    allow_reuse_address = daemon_threads = True


if __name__ == '__main__':
    Server(('127.0.0.1', int(sys.argv[1]) if len(sys.argv) > 1 else 1433), Handler).serve_forever()
