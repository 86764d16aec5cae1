/*
 * unlha32.c - stand-in for the Windows DLL unlha32 (002_copier).
 *
 * Built as libunlha32.so, it is what Mono loads for copier's
 * `Declare Function Unlha Lib "unlha32"`. It exports the one entry the
 * code calls,
 *     int Unlha(HWND hwnd, const char *cmdline, char *output, DWORD size)
 * and does the extraction through Debian's LHA library liblhasa.
 *
 * Command line understood: `x -c "<archive>" "<dest dir>\"`, the one the copier sends:
 *   x  extract with the stored paths; -c is accepted and ignored: every file is (over)written.
 *   Tokens may be quoted; backslashes in paths become slashes.
 * Directories are created as needed; stored paths keep no "..", "." or
 * leading "/". Names that are not UTF-8 are read as Shift_JIS (CP932).
 *
 * Returns 0 on success, non-zero (this stand-in's own codes below) on error;
 * a short report goes to output (at most size bytes, NUL-terminated).
 * hwnd is not used: no window is shown.
 */
#include <errno.h>
#include <iconv.h>
#include <stdarg.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <sys/stat.h>
#include <unistd.h>
#include <lhasa.h>

#define UNLHA_ERR_COMMAND 0x8001 /* command line not understood */
#define UNLHA_ERR_OPEN    0x8002 /* archive cannot be opened */
#define UNLHA_ERR_NOTARC  0x8003 /* no entry could be read: not an LHA archive */
#define UNLHA_ERR_MKDIR   0x8004 /* a directory cannot be made */
#define UNLHA_ERR_EXTRACT 0x8005 /* an entry failed (CRC error, damaged, cannot write) */
#define UNLHA_ERR_MEMORY  0x8006

#define MAX_TOKENS 64

static void report(char *output, unsigned int size, const char *fmt, ...)
{
	va_list ap;
	if (output == NULL || size == 0)
		return;
	va_start(ap, fmt);
	vsnprintf(output, size, fmt, ap);
	va_end(ap);
}

static void backslash_to_slash(char *s)
{
	for (; *s; s++)
		if (*s == '\\')
			*s = '/';
}

/* Split cmdline into tokens; "..." groups, and a quote never escapes. */
static int tokenize(char *buf, char **tok, int *quoted, int max)
{
	int n = 0;
	char *p = buf, *w;
	while (*p) {
		while (*p == ' ' || *p == '\t' || *p == '\r' || *p == '\n')
			p++;
		if (!*p)
			break;
		if (n == max)
			return -1;
		tok[n] = w = p;
		quoted[n] = 0;
		int inq = 0;
		while (*p && (inq || (*p != ' ' && *p != '\t' && *p != '\r' && *p != '\n'))) {
			if (*p == '"') {
				inq = !inq;
				quoted[n] = 1;
				p++;
			} else {
				*w++ = *p++;
			}
		}
		if (*p)
			p++;
		*w = '\0';
		n++;
	}
	return n;
}

/* mkdir -p; path is modified temporarily. */
static int make_dirs(char *path)
{
	char *p;
	struct stat st;
	if (path[0] == '\0')
		return 0;
	for (p = path + 1; ; p++) {
		if (*p == '/' || *p == '\0') {
			char c = *p;
			*p = '\0';
			if (path[0] && mkdir(path, 0777) != 0 && errno != EEXIST) {
				*p = c;
				return -1;
			}
			*p = c;
			if (c == '\0')
				break;
		}
	}
	return (stat(path, &st) == 0 && S_ISDIR(st.st_mode)) ? 0 : -1;
}

static int valid_utf8(const unsigned char *s)
{
	while (*s) {
		int n = *s < 0x80 ? 0 : (*s & 0xe0) == 0xc0 ? 1 : (*s & 0xf0) == 0xe0 ? 2
		      : (*s & 0xf8) == 0xf0 ? 3 : -1;
		if (n < 0)
			return 0;
		for (s++; n > 0; n--, s++)
			if ((*s & 0xc0) != 0x80)
				return 0;
	}
	return 1;
}

/* Returns a malloc'd UTF-8 copy of a stored name (Shift_JIS if not UTF-8). */
static char *to_utf8(const char *name)
{
	size_t inlen = strlen(name), outlen = inlen * 3 + 1;
	char *out = malloc(outlen), *in = (char *) name, *o = out;
	iconv_t cd;
	if (out == NULL)
		return NULL;
	if (!valid_utf8((const unsigned char *) name)
	    && (cd = iconv_open("UTF-8", "CP932")) != (iconv_t) -1) {
		size_t r = iconv(cd, &in, &inlen, &o, &outlen);
		iconv_close(cd);
		if (r != (size_t) -1) {
			*o = '\0';
			return out;
		}
	}
	strcpy(out, name);
	return out;
}

/* Keep only plain components of rel (no "", ".", ".."), joined by '/'. */
static void clean_relative(char *rel)
{
	char *r = rel, *w = rel;
	while (*r) {
		char *end = strchr(r, '/');
		size_t len = end ? (size_t) (end - r) : strlen(r);
		if (len > 0 && !(len == 1 && r[0] == '.') && !(len == 2 && r[0] == '.' && r[1] == '.')) {
			if (w != rel)
				*w++ = '/';
			memmove(w, r, len);
			w += len;
		}
		r += len;
		if (*r == '/')
			r++;
	}
	*w = '\0';
}

int Unlha(void *hwnd, const char *cmdline, char *output, unsigned int size)
{
	char *buf, *tok[MAX_TOKENS], *archive = NULL, *dest = NULL;
	int quoted[MAX_TOKENS], ntok, i;
	int result = 0, entries = 0;
	LHAInputStream *stream;
	LHAReader *reader;
	LHAFileHeader *hdr;

	(void) hwnd;
	report(output, size, "");
	if (cmdline == NULL)
		return UNLHA_ERR_COMMAND;
	buf = strdup(cmdline);
	if (buf == NULL)
		return UNLHA_ERR_MEMORY;
	ntok = tokenize(buf, tok, quoted, MAX_TOKENS);
	if (ntok < 2 || strcmp(tok[0], "x") != 0) {
		report(output, size, "unlha32: command not understood: %s\n", cmdline);
		free(buf);
		return UNLHA_ERR_COMMAND;
	}
	for (i = 1; i < ntok; i++) {
		if (!quoted[i] && strcmp(tok[i], "-c") == 0)
			continue; /* switch */
		backslash_to_slash(tok[i]);
		if (archive == NULL)
			archive = tok[i];
		else if (dest == NULL && tok[i][0] && tok[i][strlen(tok[i]) - 1] == '/')
			dest = tok[i];
		else
			break;
	}
	if (i < ntok || archive == NULL || dest == NULL) {
		report(output, size, "unlha32: command not understood: %s\n", cmdline);
		free(buf);
		return UNLHA_ERR_COMMAND;
	}
	if (make_dirs(dest) != 0) {
		report(output, size, "unlha32: cannot make %s: %s\n", dest, strerror(errno));
		free(buf);
		return UNLHA_ERR_MKDIR;
	}

	stream = lha_input_stream_from(archive);
	if (stream == NULL) {
		report(output, size, "unlha32: cannot open %s\n", archive);
		free(buf);
		return UNLHA_ERR_OPEN;
	}
	reader = lha_reader_new(stream);
	if (reader == NULL) {
		lha_input_stream_free(stream);
		free(buf);
		return UNLHA_ERR_MEMORY;
	}

	while (result == 0 && (hdr = lha_reader_next_file(reader)) != NULL) {
		int is_dir = strcmp(hdr->compress_method, LHA_COMPRESS_TYPE_DIR) == 0;
		char *stored, *rel, *target, *slash;
		size_t len;

		entries++;
		len = (hdr->path ? strlen(hdr->path) : 0) + (hdr->filename ? strlen(hdr->filename) : 0) + 2;
		stored = malloc(len);
		if (stored == NULL) {
			result = UNLHA_ERR_MEMORY;
			break;
		}
		snprintf(stored, len, "%s%s", hdr->path ? hdr->path : "",
		         hdr->filename ? hdr->filename : "");
		rel = to_utf8(stored);
		free(stored);
		if (rel == NULL) {
			result = UNLHA_ERR_MEMORY;
			break;
		}
		backslash_to_slash(rel);
		clean_relative(rel);
		len = strlen(dest) + strlen(rel) + 2;
		target = malloc(len);
		if (target == NULL) {
			free(rel);
			result = UNLHA_ERR_MEMORY;
			break;
		}
		snprintf(target, len, "%s%s%s", dest, dest[strlen(dest) - 1] == '/' ? "" : "/", rel);
		len = strlen(target);
		while (len > 1 && target[len - 1] == '/')
			target[--len] = '\0';
		if (rel[0] == '\0' && !is_dir) {
			/* a file entry with no usable name: skip it */
		} else if (is_dir) {
			if (make_dirs(target) != 0) {
				report(output, size, "unlha32: cannot make %s: %s\n", target, strerror(errno));
				result = UNLHA_ERR_MKDIR;
			} else {
				lha_reader_extract(reader, target, NULL, NULL); /* sets its metadata */
			}
		} else {
			slash = strrchr(target, '/');
			if (slash != NULL && slash != target) {
				*slash = '\0';
				if (make_dirs(target) != 0) {
					report(output, size, "unlha32: cannot make %s: %s\n", target, strerror(errno));
					result = UNLHA_ERR_MKDIR;
				}
				*slash = '/';
			}
			if (result == 0 && !lha_reader_extract(reader, target, NULL, NULL)) {
				report(output, size, "unlha32: %s: cannot extract %s (damaged archive?)\n", archive, rel);
				unlink(target); /* leave no half-written file */
				result = UNLHA_ERR_EXTRACT;
			}
		}
		free(target);
		free(rel);
	}
	if (result == 0 && entries == 0) {
		report(output, size, "unlha32: %s: not an LHA archive\n", archive);
		result = UNLHA_ERR_NOTARC;
	}
	if (result == 0)
		report(output, size, "unlha32: %d entries from %s\n", entries, archive);

	lha_reader_free(reader);
	lha_input_stream_free(stream);
	free(buf);
	return result;
}
