/*
 * accdriver.c - a stand-in for the Microsoft Access ODBC driver.
 *
 * Registered by build.sh under the name "Microsoft Access Driver (*.mdb)",
 * it hands every ODBC call on to Debian's SQLite ODBC driver (libsqlite3odbc.so, package
 * libsqliteodbc) and mends only what the program needs:
 *  - the connect string: DBQ=<path> becomes Database=<path> with '\' turned to '/', and
 *    NoCreat=1, so that a missing file is an error as with Access;
 *  - Unicode: the W functions that carry SQL text, column names and messages are done here,
 *    UTF-16 <-> UTF-8, so that neither the locale nor unixODBC's length handling spoils them;
 *  - Access SQL: #date# literals become 'yyyy-mm-dd hh:mm:ss' and "DELETE * FROM" becomes
 *    "DELETE FROM", outside quotes and [brackets];
 *  - System.Decimal parameters (SQL_C_NUMERIC, also set through the parameter descriptor) are
 *    handed on as text;
 *  - "SELECT * INTO <t> IN "<file>" FROM <t>" (an Access table made in another file) is done by
 *    ATTACH, CREATE TABLE, INSERT and DETACH.
 *  - a duplicate key's message is the Access driver's (it names the 重複, which the program looks for).
 * SQLITE_ODBC (the SQLite driver's path) is given by build.sh.
 */
#include <ctype.h>
#include <dlfcn.h>
#include <pthread.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>
#include <sql.h>
#include <sqlext.h>
#include <sqlucode.h>

#ifndef SQLITE_ODBC
#error "build with -DSQLITE_ODBC=\"/usr/lib/<multiarch>/odbc/libsqlite3odbc.so\""
#endif

static void *real(const char *name)
{
    static void *lib;
    if (!lib && !(lib = dlopen(SQLITE_ODBC, RTLD_NOW | RTLD_LOCAL))) {
        fprintf(stderr, "accdriver: %s\n", dlerror());
        return NULL;
    }
    return dlsym(lib, name);
}

/* F(name, (params), (args)): a function handed on unchanged; FA: a W function whose arguments
 * carry no text here, handed on to the ANSI one. */
#define FA(name, ansi, params, args) \
    SQLRETURN SQL_API name params { \
        static SQLRETURN (*fn_) params; \
        if (!fn_ && !(fn_ = real(ansi))) return SQL_ERROR; \
        return fn_ args; }
#define F(name, params, args) FA(name, #name, params, args)
/* R(name, params): a pointer to the SQLite driver's own function, for the mended ones. */
#define R(name, params) \
    static SQLRETURN (*r_##name) params; \
    if (!r_##name && !(r_##name = real(#name))) return SQL_ERROR;

F(SQLAllocHandle, (SQLSMALLINT t, SQLHANDLE in, SQLHANDLE *out), (t, in, out))
F(SQLSetEnvAttr, (SQLHENV h, SQLINTEGER a, SQLPOINTER v, SQLINTEGER l), (h, a, v, l))
F(SQLGetEnvAttr, (SQLHENV h, SQLINTEGER a, SQLPOINTER v, SQLINTEGER l, SQLINTEGER *o), (h, a, v, l, o))
F(SQLSetConnectAttr, (SQLHDBC h, SQLINTEGER a, SQLPOINTER v, SQLINTEGER l), (h, a, v, l))
F(SQLGetConnectAttr, (SQLHDBC h, SQLINTEGER a, SQLPOINTER v, SQLINTEGER l, SQLINTEGER *o), (h, a, v, l, o))
F(SQLSetStmtAttr, (SQLHSTMT h, SQLINTEGER a, SQLPOINTER v, SQLINTEGER l), (h, a, v, l))
F(SQLGetInfo, (SQLHDBC h, SQLUSMALLINT t, SQLPOINTER v, SQLSMALLINT l, SQLSMALLINT *o), (h, t, v, l, o))
F(SQLGetFunctions, (SQLHDBC h, SQLUSMALLINT f, SQLUSMALLINT *s), (h, f, s))
F(SQLDisconnect, (SQLHDBC h), (h))
F(SQLEndTran, (SQLSMALLINT t, SQLHANDLE h, SQLSMALLINT c), (t, h, c))
F(SQLFetch, (SQLHSTMT h), (h))
F(SQLGetData, (SQLHSTMT h, SQLUSMALLINT c, SQLSMALLINT t, SQLPOINTER v, SQLLEN l, SQLLEN *o), (h, c, t, v, l, o))
F(SQLNumResultCols, (SQLHSTMT h, SQLSMALLINT *n), (h, n))
F(SQLColAttribute, (SQLHSTMT h, SQLUSMALLINT c, SQLUSMALLINT f, SQLPOINTER v, SQLSMALLINT l, SQLSMALLINT *o,
                    SQLLEN *n), (h, c, f, v, l, o, n))
F(SQLRowCount, (SQLHSTMT h, SQLLEN *n), (h, n))
F(SQLMoreResults, (SQLHSTMT h), (h))
F(SQLGetDiagField, (SQLSMALLINT t, SQLHANDLE h, SQLSMALLINT r, SQLSMALLINT f, SQLPOINTER v, SQLSMALLINT l,
                    SQLSMALLINT *o), (t, h, r, f, v, l, o))
/* unixODBC takes a driver with SQLDriverConnectW for a Unicode driver and then calls only the W
 * functions: these carry numbers and pointers (the program sets no text attribute). */
FA(SQLSetConnectAttrW, "SQLSetConnectAttr", (SQLHDBC h, SQLINTEGER a, SQLPOINTER v, SQLINTEGER l), (h, a, v, l))
FA(SQLGetConnectAttrW, "SQLGetConnectAttr", (SQLHDBC h, SQLINTEGER a, SQLPOINTER v, SQLINTEGER l, SQLINTEGER *o),
   (h, a, v, l, o))
FA(SQLSetStmtAttrW, "SQLSetStmtAttr", (SQLHSTMT h, SQLINTEGER a, SQLPOINTER v, SQLINTEGER l), (h, a, v, l))

/* ---- UTF-16 <-> UTF-8 ------------------------------------------------------------------ */

static char *w2u(const SQLWCHAR *w, SQLINTEGER n)
{
    SQLINTEGER i;
    char *u, *p;
    if (!w) return NULL;
    if (n == SQL_NTS) for (n = 0; w[n]; n++) ;
    if (!(p = u = malloc(n * 3 + 1))) return NULL;
    for (i = 0; i < n; i++) {
        unsigned long c = w[i];
        if (c >= 0xD800 && c < 0xDC00 && i + 1 < n && w[i + 1] >= 0xDC00 && w[i + 1] < 0xE000)
            c = 0x10000 + ((c - 0xD800) << 10) + (w[++i] - 0xDC00);
        if (c < 0x80) *p++ = c;
        else if (c < 0x800) { *p++ = 0xC0 | c >> 6; *p++ = 0x80 | (c & 0x3F); }
        else if (c < 0x10000) { *p++ = 0xE0 | c >> 12; *p++ = 0x80 | (c >> 6 & 0x3F); *p++ = 0x80 | (c & 0x3F); }
        else { *p++ = 0xF0 | c >> 18; *p++ = 0x80 | (c >> 12 & 0x3F); *p++ = 0x80 | (c >> 6 & 0x3F);
               *p++ = 0x80 | (c & 0x3F); }
    }
    *p = 0;
    return u;
}

/* Writes u as UTF-16 into w (room for max units, NUL included); returns the full length in units. */
static SQLINTEGER u2w(const char *u, SQLWCHAR *w, SQLINTEGER max)
{
    const unsigned char *s = (const unsigned char *) u;
    SQLINTEGER n = 0;
    while (*s) {
        unsigned long c = *s++;
        int more = c >= 0xF0 ? 3 : c >= 0xE0 ? 2 : c >= 0xC0 ? 1 : 0;
        if (more) c &= 0x3F >> more;
        while (more-- && (*s & 0xC0) == 0x80) c = c << 6 | (*s++ & 0x3F);
        if (c >= 0x10000) {
            if (w && n + 2 < max) { w[n] = 0xD800 + ((c - 0x10000) >> 10); w[n + 1] = 0xDC00 + (c & 0x3FF); }
            n += 2;
        } else {
            if (w && n + 1 < max) w[n] = c;
            n++;
        }
    }
    if (w && max > 0) w[n < max ? n : max - 1] = 0;
    return n;
}

/* u2w into w (room for max units); a cut turns SQL_SUCCESS into SQL_SUCCESS_WITH_INFO. */
static SQLINTEGER put_w(const char *u, SQLWCHAR *w, SQLINTEGER max, SQLRETURN *rc)
{
    SQLINTEGER n = u2w(u, w, w ? max : 0);
    if (w && n >= max && *rc == SQL_SUCCESS) *rc = SQL_SUCCESS_WITH_INFO;
    return n;
}

/* ---- Access SQL -> SQLite SQL ----------------------------------------------------------- */

static int num(const char **p, int *digits)
{
    int v = 0;
    *digits = 0;
    while (isdigit((unsigned char) **p)) { v = v * 10 + *(*p)++ - '0'; (*digits)++; }
    return v;
}

/* An Access date literal's text (between the #s): y/m/d or m/d/y, then h:m[:s] [AM|PM]. */
static int access_date(const char *s, char *out)
{
    int a, b, c, h = 0, mi = 0, se = 0, da, db, dc, dd, y, m, d;
    a = num(&s, &da);
    if (!da || !*s || !strchr("/-.", *s)) return 0;
    s++; b = num(&s, &db);
    if (!db || !*s || !strchr("/-.", *s)) return 0;
    s++; c = num(&s, &dc);
    if (!dc) return 0;
    if (da == 4) { y = a; m = b; d = c; } else { m = a; d = b; y = c < 30 && dc <= 2 ? 2000 + c : c < 100 && dc <= 2 ? 1900 + c : c; }
    while (*s == ' ') s++;
    if (isdigit((unsigned char) *s)) {
        h = num(&s, &dd);
        if (*s++ != ':') return 0;
        mi = num(&s, &dd);
        if (*s == ':') { s++; se = num(&s, &dd); }
        while (*s == ' ') s++;
        if (!strncasecmp(s, "AM", 2) || !strncasecmp(s, "PM", 2)) {
            if (h == 12) h = 0;
            if (toupper((unsigned char) *s) == 'P') h += 12;
            s += 2;
        }
        while (*s == ' ') s++;
    }
    if (*s || m < 1 || m > 12 || d < 1 || d > 31 || h > 23 || mi > 59 || se > 59) return 0;
    sprintf(out, "'%04d-%02d-%02d %02d:%02d:%02d'", y, m, d, h, mi, se);
    return 1;
}

static int idchar(int c) { return isalnum(c) || c == '_' || c >= 0x80; }

static char *rewrite(const char *in)
{
    size_t n = strlen(in), i = 0, o = 0;
    char *out = malloc(n * 8 + 1), lit[64];
    if (!out) return NULL;
    while (i < n) {
        char c = in[i];
        if (c == '\'' || c == '"' || c == '[') {
            char end = c == '[' ? ']' : c;
            out[o++] = in[i++];
            while (i < n) {
                out[o++] = in[i];
                if (in[i++] == end) {
                    if (end != ']' && i < n && in[i] == end) { out[o++] = in[i++]; continue; }
                    break;
                }
            }
        } else if (c == '#') {
            const char *e = strchr(in + i + 1, '#');
            size_t len = e ? (size_t) (e - in - i - 1) : 0;
            char txt[64];
            if (e && len < sizeof txt) { memcpy(txt, in + i + 1, len); txt[len] = 0; }
            if (e && len < sizeof txt && access_date(txt, lit)) {
                o += sprintf(out + o, "%s", lit);
                i = e - in + 1;
            } else out[o++] = in[i++];
        } else if ((c == 'D' || c == 'd') && (i == 0 || !idchar((unsigned char) in[i - 1]))
                   && !strncasecmp(in + i, "DELETE", 6) && !idchar((unsigned char) in[i + 6])) {
            size_t j = i + 6, k;
            while (isspace((unsigned char) in[j])) j++;
            k = j + 1;
            while (isspace((unsigned char) in[k])) k++;
            memcpy(out + o, in + i, 6); o += 6; i += 6;
            if (in[j] == '*' && !strncasecmp(in + k, "FROM", 4) && !idchar((unsigned char) in[k + 4])) {
                out[o++] = ' ';
                i = k;
            }
        } else out[o++] = in[i++];
    }
    out[o] = 0;
    return out;
}

/* ---- Decimal parameters ------------------------------------------------------------------ */

/* Per statement: the SQL_C_NUMERIC parameters, handed on as text from buf. The struct's
 * address also serves as the statement's application parameter descriptor. */
#define MAXNUM 32
struct numpar { SQLUSMALLINT no; SQLPOINTER data; SQLLEN *ind; SQLLEN bufind; char buf[48]; };
struct stmt { struct stmt *next; SQLHSTMT h; int n; struct numpar p[MAXNUM]; };
static struct stmt *stmts;
static pthread_mutex_t lock = PTHREAD_MUTEX_INITIALIZER;

/* The SQLite driver keeps one record and hands it out once; the driver manager reads it before
 * the program does, so the last record read is kept here until the next statement runs. */
static struct { SQLHANDLE h; SQLCHAR state[6]; SQLINTEGER native; char msg[1024]; } last;

static void forget_diag(void) { pthread_mutex_lock(&lock); last.h = NULL; pthread_mutex_unlock(&lock); }

static struct stmt *find(void *key, int create, int bydesc)
{
    struct stmt *s;
    pthread_mutex_lock(&lock);
    for (s = stmts; s; s = s->next)
        if (bydesc ? (void *) s == key : s->h == key) break;
    if (!s && create && (s = calloc(1, sizeof *s))) { s->h = key; s->next = stmts; stmts = s; }
    pthread_mutex_unlock(&lock);
    return s;
}

static void drop(SQLHSTMT h)
{
    struct stmt **pp, *s;
    pthread_mutex_lock(&lock);
    for (pp = &stmts; (s = *pp); pp = &s->next)
        if (s->h == h) { *pp = s->next; free(s); break; }
    pthread_mutex_unlock(&lock);
}

static void numeric_text(const SQL_NUMERIC_STRUCT *v, char *out)
{
    unsigned char m[SQL_MAX_NUMERIC_LEN];
    char d[48];
    int nd = 0, i, zero, sc = v->scale, o = 0;
    memcpy(m, v->val, sizeof m);
    do {    /* divide the 128-bit little-endian value by 10 */
        unsigned rem = 0;
        zero = 1;
        for (i = SQL_MAX_NUMERIC_LEN - 1; i >= 0; i--) {
            unsigned cur = rem << 8 | m[i];
            m[i] = cur / 10; rem = cur % 10;
            if (m[i]) zero = 0;
        }
        d[nd++] = '0' + rem;
    } while (!zero && nd < 40);
    while (nd <= sc) d[nd++] = '0';
    if (!v->sign) out[o++] = '-';
    for (i = nd - 1; i >= 0; i--) {
        out[o++] = d[i];
        if (i == sc && sc > 0) out[o++] = '.';
    }
    out[o] = 0;
}

static void fill_numeric(SQLHSTMT h)
{
    struct stmt *s = find(h, 0, 0);
    int i;
    for (i = 0; s && i < s->n; i++) {
        struct numpar *p = &s->p[i];
        if (!p->data || (p->ind && *p->ind == SQL_NULL_DATA)) { p->bufind = SQL_NULL_DATA; continue; }
        numeric_text(p->data, p->buf);
        p->bufind = SQL_NTS;
    }
}

SQLRETURN SQL_API SQLBindParameter(SQLHSTMT h, SQLUSMALLINT no, SQLSMALLINT io, SQLSMALLINT ctype,
                                   SQLSMALLINT stype, SQLULEN size, SQLSMALLINT scale, SQLPOINTER data,
                                   SQLLEN len, SQLLEN *ind)
{
    struct stmt *s = find(h, ctype == SQL_C_NUMERIC, 0);
    int i;
    R(SQLBindParameter, (SQLHSTMT, SQLUSMALLINT, SQLSMALLINT, SQLSMALLINT, SQLSMALLINT, SQLULEN,
                         SQLSMALLINT, SQLPOINTER, SQLLEN, SQLLEN *))
    for (i = 0; s && i < s->n && s->p[i].no != no; i++) ;
    if (ctype != SQL_C_NUMERIC) {
        if (s && i < s->n) s->p[i] = s->p[--s->n];
        return r_SQLBindParameter(h, no, io, ctype, stype, size, scale, data, len, ind);
    }
    if (!s || (i == s->n && s->n == MAXNUM)) return SQL_ERROR;
    if (i == s->n) s->n++;
    s->p[i].no = no; s->p[i].data = data; s->p[i].ind = ind;
    return r_SQLBindParameter(h, no, io, SQL_C_CHAR, SQL_VARCHAR, 40, 0, s->p[i].buf,
                              sizeof s->p[i].buf, &s->p[i].bufind);
}

SQLRETURN SQL_API SQLGetStmtAttr(SQLHSTMT h, SQLINTEGER a, SQLPOINTER v, SQLINTEGER l, SQLINTEGER *o)
{
    R(SQLGetStmtAttr, (SQLHSTMT, SQLINTEGER, SQLPOINTER, SQLINTEGER, SQLINTEGER *))
    if (a == SQL_ATTR_APP_PARAM_DESC && v) {
        *(SQLHDESC *) v = (SQLHDESC) find(h, 1, 0);
        return SQL_SUCCESS;
    }
    return r_SQLGetStmtAttr(h, a, v, l, o);
}

SQLRETURN SQL_API SQLSetDescField(SQLHDESC d, SQLSMALLINT rec, SQLSMALLINT f, SQLPOINTER v, SQLINTEGER l)
{
    struct stmt *s = find(d, 0, 1);
    int i;
    R(SQLSetDescField, (SQLHDESC, SQLSMALLINT, SQLSMALLINT, SQLPOINTER, SQLINTEGER))
    if (!s) return r_SQLSetDescField(d, rec, f, v, l);
    for (i = 0; i < s->n; i++)   /* TYPE, PRECISION, SCALE: the text needs none of them */
        if (s->p[i].no == rec && f == SQL_DESC_DATA_PTR) s->p[i].data = v;
    return SQL_SUCCESS;
}

SQLRETURN SQL_API SQLGetStmtAttrW(SQLHSTMT h, SQLINTEGER a, SQLPOINTER v, SQLINTEGER l, SQLINTEGER *o)
{
    return SQLGetStmtAttr(h, a, v, l, o);
}

SQLRETURN SQL_API SQLSetDescFieldW(SQLHDESC d, SQLSMALLINT rec, SQLSMALLINT f, SQLPOINTER v, SQLINTEGER l)
{
    return SQLSetDescField(d, rec, f, v, l);
}

SQLRETURN SQL_API SQLFreeStmt(SQLHSTMT h, SQLUSMALLINT opt)
{
    R(SQLFreeStmt, (SQLHSTMT, SQLUSMALLINT))
    if (opt == SQL_DROP) drop(h);
    else if (opt == SQL_RESET_PARAMS) { struct stmt *s = find(h, 0, 0); if (s) s->n = 0; }
    return r_SQLFreeStmt(h, opt);
}

SQLRETURN SQL_API SQLFreeHandle(SQLSMALLINT t, SQLHANDLE h)
{
    R(SQLFreeHandle, (SQLSMALLINT, SQLHANDLE))
    if (t == SQL_HANDLE_STMT) drop(h);
    return r_SQLFreeHandle(t, h);
}

/* ---- SQL text ------------------------------------------------------------------------- */

SQLRETURN SQL_API SQLExecute(SQLHSTMT h)
{
    R(SQLExecute, (SQLHSTMT))
    forget_diag();
    fill_numeric(h);
    return r_SQLExecute(h);
}

static SQLRETURN text_call(const char *name, SQLHSTMT h, char *u)
{
    SQLRETURN (*f)(SQLHSTMT, SQLCHAR *, SQLINTEGER) = real(name), rc;
    char *sql = u ? rewrite(u) : NULL;
    free(u);
    if (!f || !sql) { free(sql); return SQL_ERROR; }
    forget_diag();
    fill_numeric(h);
    rc = f(h, (SQLCHAR *) sql, SQL_NTS);
    free(sql);
    return rc;
}

static char *dup_n(const SQLCHAR *s, SQLINTEGER n)
{
    return n == SQL_NTS ? strdup((const char *) s) : strndup((const char *) s, n);
}

static const char *word(const char *p, const char *w)
{
    size_t n = strlen(w);
    while (isspace((unsigned char) *p)) p++;
    return !strncasecmp(p, w, n) && !idchar((unsigned char) p[n]) ? p + n : NULL;
}

static const char *name(const char *p, char *out, size_t max)
{
    size_t n = 0;
    char end;
    while (isspace((unsigned char) *p)) p++;
    end = *p == '[' ? ']' : *p == '"' || *p == '\'' ? *p : 0;
    if (end) p++;
    while (*p && (end ? *p != end : idchar((unsigned char) *p)) && n + 1 < max)
        out[n++] = *p == '\\' ? '/' : *p, p++;
    out[n] = 0;
    if (end && *p++ != end) return NULL;
    return n ? p : NULL;
}

/* Access's "SELECT * INTO <t> IN "<file>" FROM <t>" makes table t in another file from this one's t.
 * Here: the file is attached, t is made there by t's own CREATE statement (so the declared types
 * stay), its ordinary (not generated) columns are copied, and the file is detached again.
 * SQL_NO_DATA: sql is not that statement. */
static SQLRETURN select_into_in(SQLHSTMT h, const char *sql)
{
    SQLRETURN (*ex)(SQLHSTMT, SQLCHAR *, SQLINTEGER) = real("SQLExecDirect"), rc;
    char t[256], t2[256], file[1024], *buf, *create, *cols;
    const char *p = word(sql, "SELECT");
    SQLLEN n;
    if (p) p = word(p, "*");
    if (p) p = word(p, "INTO");
    if (p) p = name(p, t, sizeof t);
    if (p) p = word(p, "IN");
    if (p) p = name(p, file, sizeof file);
    if (p) p = word(p, "FROM");
    if (p) p = name(p, t2, sizeof t2);
    while (p && isspace((unsigned char) *p)) p++;
    if (!p || *p || strcmp(t, t2)) return SQL_NO_DATA;
    buf = malloc(65536); create = malloc(2 * 65536); cols = create + 65536;
    if (!ex || !buf || !create) { free(buf); free(create); return SQL_ERROR; }
    snprintf(buf, 65536, "ATTACH '%s' AS acc_in", file);
    rc = ex(h, (SQLCHAR *) buf, SQL_NTS);
    if (SQL_SUCCEEDED(rc)) {
        snprintf(buf, 65536, "SELECT 'CREATE TABLE acc_in.\"' || name || '\" ' || substr(sql, instr(sql, '(')), "
                 "(SELECT group_concat('\"' || name || '\"') FROM pragma_table_xinfo(m.name) WHERE hidden = 0) "
                 "FROM main.sqlite_master m WHERE type = 'table' AND name = '%s'", t);
        rc = ex(h, (SQLCHAR *) buf, SQL_NTS);
    }
    if (SQL_SUCCEEDED(rc)) rc = SQLFetch(h);
    if (SQL_SUCCEEDED(rc)) rc = SQLGetData(h, 1, SQL_C_CHAR, create, 65536, &n);
    if (SQL_SUCCEEDED(rc)) rc = SQLGetData(h, 2, SQL_C_CHAR, cols, 65536, &n);
    SQLFreeStmt(h, SQL_CLOSE);
    if (SQL_SUCCEEDED(rc)) rc = ex(h, (SQLCHAR *) create, SQL_NTS);
    if (SQL_SUCCEEDED(rc)) {
        snprintf(buf, 65536, "INSERT INTO acc_in.\"%s\" (%s) SELECT %s FROM main.\"%s\"", t, cols, cols, t);
        if ((rc = ex(h, (SQLCHAR *) buf, SQL_NTS)) == SQL_NO_DATA) rc = SQL_SUCCESS;   /* no rows */
    }
    if (!SQL_SUCCEEDED(rc) && rc != SQL_NO_DATA) SQLGetDiagRec(SQL_HANDLE_STMT, h, 1, NULL, NULL, NULL, 0, NULL);
    ex(h, (SQLCHAR *) "DETACH acc_in", SQL_NTS);
    free(buf); free(create);
    return SQL_SUCCEEDED(rc) ? rc : SQL_ERROR;
}

SQLRETURN SQL_API SQLExecDirectW(SQLHSTMT h, SQLWCHAR *s, SQLINTEGER n)
{
    char *u = w2u(s, n);
    SQLRETURN rc;
    forget_diag();
    if (u && (rc = select_into_in(h, u)) != SQL_NO_DATA) { free(u); return rc; }
    return text_call("SQLExecDirect", h, u);
}

SQLRETURN SQL_API SQLPrepareW(SQLHSTMT h, SQLWCHAR *s, SQLINTEGER n) { return text_call("SQLPrepare", h, w2u(s, n)); }

/* ---- Connect -------------------------------------------------------------------------- */

/* "...;DBQ=<path>;..." -> "...;Database=<path>;...;NoCreat=1" */
static char *connect_string(const char *in)
{
    char *out = malloc(strlen(in) + 32), *o = out;
    const char *p = in;
    if (!out) return NULL;
    while (*p) {
        const char *e = strchr(p, ';');
        size_t len = e ? (size_t) (e - p) : strlen(p);
        while (len && *p == ' ') { p++; len--; }
        if (len > 4 && !strncasecmp(p, "DBQ=", 4)) {
            size_t k;
            o += sprintf(o, "Database=");
            for (k = 4; k < len; k++) *o++ = p[k] == '\\' ? '/' : p[k];
            *o++ = ';';
        } else if (len) {
            memcpy(o, p, len); o += len; *o++ = ';';
        }
        p += len + (e ? 1 : 0);
    }
    strcpy(o, "NoCreat=1");
    return out;
}

SQLRETURN SQL_API SQLDriverConnect(SQLHDBC h, SQLHWND w, SQLCHAR *in, SQLSMALLINT inl, SQLCHAR *out,
                                   SQLSMALLINT outl, SQLSMALLINT *outn, SQLUSMALLINT c)
{
    char *s = dup_n(in, inl), *cs = s ? connect_string(s) : NULL;
    SQLRETURN rc = SQL_ERROR;
    R(SQLDriverConnect, (SQLHDBC, SQLHWND, SQLCHAR *, SQLSMALLINT, SQLCHAR *, SQLSMALLINT, SQLSMALLINT *,
                         SQLUSMALLINT))
    forget_diag();
    if (cs) rc = r_SQLDriverConnect(h, w, (SQLCHAR *) cs, SQL_NTS, NULL, 0, NULL, SQL_DRIVER_NOPROMPT);
    if (SQL_SUCCEEDED(rc) && s) {
        if (out && outl > 0) snprintf((char *) out, outl, "%s", s);
        if (outn) *outn = strlen(s);
    }
    free(s); free(cs);
    return rc;
}

SQLRETURN SQL_API SQLDriverConnectW(SQLHDBC h, SQLHWND w, SQLWCHAR *in, SQLSMALLINT inl, SQLWCHAR *out,
                                    SQLSMALLINT outl, SQLSMALLINT *outn, SQLUSMALLINT c)
{
    char *s = w2u(in, inl);
    SQLRETURN rc = s ? SQLDriverConnect(h, w, (SQLCHAR *) s, SQL_NTS, NULL, 0, NULL, c) : SQL_ERROR;
    if (SQL_SUCCEEDED(rc)) {
        SQLINTEGER n = put_w(s, out, outl, &rc);
        if (outn) *outn = n;
    }
    free(s);
    return rc;
}

/* ---- Names and messages ---------------------------------------------------------------- */

SQLRETURN SQL_API SQLColAttributeW(SQLHSTMT h, SQLUSMALLINT c, SQLUSMALLINT f, SQLPOINTER v, SQLSMALLINT max,
                                   SQLSMALLINT *len, SQLLEN *numv)
{
    char buf[1024] = "";
    SQLSMALLINT n = 0;
    SQLRETURN rc;
    switch (f) {
    case SQL_DESC_NAME: case SQL_COLUMN_NAME: case SQL_DESC_LABEL: case SQL_DESC_TYPE_NAME:
    case SQL_DESC_TABLE_NAME: case SQL_DESC_SCHEMA_NAME: case SQL_DESC_CATALOG_NAME:
    case SQL_DESC_BASE_COLUMN_NAME: case SQL_DESC_BASE_TABLE_NAME: case SQL_DESC_LITERAL_PREFIX:
    case SQL_DESC_LITERAL_SUFFIX: case SQL_DESC_LOCAL_TYPE_NAME:
        rc = SQLColAttribute(h, c, f, buf, sizeof buf, &n, numv);
        if (SQL_SUCCEEDED(rc)) {  /* max and *len count bytes here */
            SQLINTEGER k = put_w(buf, v, max / sizeof(SQLWCHAR), &rc);
            if (len) *len = k * sizeof(SQLWCHAR);
        }
        return rc;
    }
    return SQLColAttribute(h, c, f, v, max, len, numv);
}

SQLRETURN SQL_API SQLGetDiagRec(SQLSMALLINT t, SQLHANDLE h, SQLSMALLINT r, SQLCHAR *st, SQLINTEGER *nat,
                                SQLCHAR *msg, SQLSMALLINT max, SQLSMALLINT *len)
{
    SQLCHAR state[6];
    SQLINTEGER native;
    char m[sizeof last.msg];
    SQLSMALLINT n;
    SQLRETURN rc;
    R(SQLGetDiagRec, (SQLSMALLINT, SQLHANDLE, SQLSMALLINT, SQLCHAR *, SQLINTEGER *, SQLCHAR *, SQLSMALLINT,
                      SQLSMALLINT *))
    if (r > 1 || (t == SQL_HANDLE_DESC && find(h, 0, 1))) return SQL_NO_DATA;
    pthread_mutex_lock(&lock);
    rc = r_SQLGetDiagRec(t, h, 1, state, &native, (SQLCHAR *) m, sizeof m, &n);
    if (SQL_SUCCEEDED(rc)) {
        last.h = h; memcpy(last.state, state, sizeof state); last.native = native;
        snprintf(last.msg, sizeof last.msg, "%s", m);
        if (strstr(m, "UNIQUE constraint failed"))  /* a duplicate key, in the Access driver's words */
            snprintf(last.msg, sizeof last.msg, "[Microsoft][ODBC Microsoft Access Driver] インデックス、主キー、"
                     "またはリレーションシップで値が重複しているので、テーブルを変更できませんでした。");
        rc = SQL_SUCCESS;
    } else if (rc == SQL_NO_DATA && h && last.h == h) rc = SQL_SUCCESS;
    if (rc == SQL_SUCCESS) {
        if (st) memcpy(st, last.state, sizeof last.state);
        if (nat) *nat = last.native;
        if (len) *len = strlen(last.msg);
        if (msg && max > 0) snprintf((char *) msg, max, "%s", last.msg);
        if (msg && (size_t) max <= strlen(last.msg)) rc = SQL_SUCCESS_WITH_INFO;
    }
    pthread_mutex_unlock(&lock);
    return rc;
}

SQLRETURN SQL_API SQLGetDiagRecW(SQLSMALLINT t, SQLHANDLE h, SQLSMALLINT r, SQLWCHAR *st, SQLINTEGER *nat,
                                 SQLWCHAR *msg, SQLSMALLINT max, SQLSMALLINT *len)
{
    char state[8] = "", buf[4096] = "";
    SQLSMALLINT n;
    SQLRETURN rc = SQLGetDiagRec(t, h, r, (SQLCHAR *) state, nat, (SQLCHAR *) buf, sizeof buf, &n);
    if (SQL_SUCCEEDED(rc)) {
        SQLINTEGER k;
        if (st) u2w(state, st, 6);
        k = put_w(buf, msg, max, &rc);
        if (len) *len = k;
    }
    return rc;
}

SQLRETURN SQL_API SQLGetDiagFieldW(SQLSMALLINT t, SQLHANDLE h, SQLSMALLINT r, SQLSMALLINT f, SQLPOINTER v,
                                   SQLSMALLINT max, SQLSMALLINT *len)
{
    char buf[4096] = "";
    SQLSMALLINT n;
    SQLRETURN rc;
    switch (f) {
    case SQL_DIAG_SQLSTATE: case SQL_DIAG_MESSAGE_TEXT: case SQL_DIAG_DYNAMIC_FUNCTION:
    case SQL_DIAG_CLASS_ORIGIN: case SQL_DIAG_SUBCLASS_ORIGIN: case SQL_DIAG_CONNECTION_NAME:
    case SQL_DIAG_SERVER_NAME:
        rc = SQLGetDiagField(t, h, r, f, buf, sizeof buf, &n);
        if (SQL_SUCCEEDED(rc)) {  /* max and *len count bytes here */
            SQLINTEGER k = put_w(buf, v, max / sizeof(SQLWCHAR), &rc);
            if (len) *len = k * sizeof(SQLWCHAR);
        }
        return rc;
    }
    return SQLGetDiagField(t, h, r, f, v, max, len);
}

SQLRETURN SQL_API SQLGetInfoW(SQLHDBC h, SQLUSMALLINT t, SQLPOINTER v, SQLSMALLINT max, SQLSMALLINT *len)
{
    /* the information types that answer with text */
    static const SQLUSMALLINT text[] = {
        SQL_ACCESSIBLE_PROCEDURES, SQL_ACCESSIBLE_TABLES, SQL_CATALOG_NAME, SQL_CATALOG_NAME_SEPARATOR,
        SQL_CATALOG_TERM, SQL_COLLATION_SEQ, SQL_COLUMN_ALIAS, SQL_DATA_SOURCE_NAME, SQL_DATA_SOURCE_READ_ONLY,
        SQL_DATABASE_NAME, SQL_DBMS_NAME, SQL_DBMS_VER, SQL_DESCRIBE_PARAMETER, SQL_DRIVER_NAME,
        SQL_DRIVER_ODBC_VER, SQL_DRIVER_VER, SQL_ODBC_VER, SQL_EXPRESSIONS_IN_ORDERBY,
        SQL_IDENTIFIER_QUOTE_CHAR, SQL_INTEGRITY, SQL_KEYWORDS, SQL_LIKE_ESCAPE_CLAUSE,
        SQL_MAX_ROW_SIZE_INCLUDES_LONG, SQL_MULT_RESULT_SETS, SQL_MULTIPLE_ACTIVE_TXN, SQL_NEED_LONG_DATA_LEN,
        SQL_ORDER_BY_COLUMNS_IN_SELECT, SQL_PROCEDURE_TERM, SQL_PROCEDURES, SQL_ROW_UPDATES, SQL_SCHEMA_TERM,
        SQL_SEARCH_PATTERN_ESCAPE, SQL_SERVER_NAME, SQL_SPECIAL_CHARACTERS, SQL_TABLE_TERM, SQL_USER_NAME,
        SQL_XOPEN_CLI_YEAR, SQL_OUTER_JOINS };
    char buf[4096] = "";
    SQLSMALLINT n;
    SQLRETURN rc;
    size_t i;
    for (i = 0; i < sizeof text / sizeof text[0] && text[i] != t; i++) ;
    if (i == sizeof text / sizeof text[0]) return SQLGetInfo(h, t, v, max, len);
    rc = SQLGetInfo(h, t, buf, sizeof buf, &n);
    if (SQL_SUCCEEDED(rc)) {  /* max and *len count bytes here */
        SQLINTEGER k = put_w(buf, v, max / sizeof(SQLWCHAR), &rc);
        if (len) *len = k * sizeof(SQLWCHAR);
    }
    return rc;
}
