/*
 * Stand-in for the Microsoft Access ODBC driver, "Microsoft Access Driver (*.mdb)".
 *
 * There is no Jet engine here: the .mdb files are SQLite files, and Debian's SQLite ODBC
 * driver (libsqlite3odbc.so, ANSI entry points) does the work. This library is linked
 * against it, so the driver manager finds every ODBC function not defined here in
 * libsqlite3odbc. Only three are defined here, each handing on to the libsqlite3odbc
 * function of the same name:
 *   SQLDriverConnect  Dbq=<file> becomes Database=<file> ("\" becomes "/"); uid= and pwd=
 *                     are dropped; a file that does not exist is an error (NoCreat=1),
 *                     never a new empty database.
 *   SQLExecDirect,    the Access SQL that SQLite rejects is rewritten (access_to_sqlite
 *   SQLPrepare        below); everything else passes through unchanged.
 * No W (Unicode) functions are defined, here or in libsqlite3odbc, so the driver manager
 * turns the W calls of System.Data.Odbc into these ANSI ones.
 */
#include <ctype.h>
#include <dlfcn.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>
#include <sql.h>
#include <sqlext.h>

#ifndef SQLITEODBC_LIB
#define SQLITEODBC_LIB "/usr/lib/x86_64-linux-gnu/odbc/libsqlite3odbc.so"
#endif

/* The libsqlite3odbc function called name. It is looked up in that library itself (it is
 * already loaded, as this library needs it), not by name through the global scope, where
 * the driver manager's or this library's function of the same name could be found. */
static void *real_function(const char *name)
{
    static void *lib;
    if (!lib)
        lib = dlopen(SQLITEODBC_LIB, RTLD_NOW | RTLD_LOCAL);
    return lib ? dlsym(lib, name) : NULL;
}

/* ---- A growing output string ---- */

typedef struct { char *p; size_t n, cap; int failed; } Buf;

static void put(Buf *b, const char *s, size_t n)
{
    if (b->n + n + 1 > b->cap) {
        size_t cap = (b->n + n + 1) * 2;
        char *p = realloc(b->p, cap);
        if (!p) {
            b->failed = 1;
            return;
        }
        b->p = p;
        b->cap = cap;
    }
    memcpy(b->p + b->n, s, n);
    b->n += n;
    b->p[b->n] = 0;
}

static void puts_(Buf *b, const char *s) { put(b, s, strlen(s)); }

/* The string built in b, or NULL (and b freed) if memory ran out. */
static char *done(Buf *b)
{
    if (b->failed) {
        free(b->p);
        return NULL;
    }
    return b->p;
}

/* ---- Dates ---- */

/* Reads an unsigned number of 1..maxdigits digits at *s into *v. */
static int read_num(const char **s, const char *end, int maxdigits, int *v)
{
    int n = 0;
    *v = 0;
    while (*s < end && isdigit((unsigned char)**s) && n < maxdigits) {
        *v = *v * 10 + (**s - '0');
        (*s)++;
        n++;
    }
    return n;
}

static void skip_spaces(const char **s, const char *end)
{
    while (*s < end && **s == ' ')
        (*s)++;
}

/* Reads the whole text [s, end) as a date the way Access reads a date literal: month/day/year
 * (e.g. 12/15/2026) or year-month-day (2026-12-15), then an optional time h:mm[:ss] with an
 * optional AM/PM (3:04:05 PM, 15:04:05). Writes it as SQLite text in the form a DateTime
 * bound as a parameter is stored in, 'YYYY-MM-DD HH:MM:SS.fff' (with the quotes).
 * Returns 0, writing nothing, for any other text. */
static int access_date(const char *s, const char *end, char out[72])
{
    static const int mdays[] = {31, 29, 31, 30, 31, 30, 31, 31, 30, 31, 30, 31};
    int y, m, d, hh = 0, mm = 0, ss = 0, a;

    skip_spaces(&s, end);
    if (read_num(&s, end, 4, &a) == 4 && s < end && *s == '-') {        /* 2026-12-15 */
        y = a;
        s++;
        if (!read_num(&s, end, 2, &m) || s >= end || *s != '-') return 0;
        s++;
        if (!read_num(&s, end, 2, &d)) return 0;
    } else if (a > 0 && s < end && *s == '/') {                         /* 12/15/2026 */
        m = a;
        s++;
        if (!read_num(&s, end, 2, &d) || s >= end || *s != '/') return 0;
        s++;
        if (read_num(&s, end, 4, &y) != 4) return 0;
    } else
        return 0;
    if (m < 1 || m > 12 || d < 1 || d > mdays[m - 1]) return 0;
    if (m == 2 && d == 29 && !(y % 4 == 0 && (y % 100 != 0 || y % 400 == 0))) return 0;

    skip_spaces(&s, end);
    if (s < end && isdigit((unsigned char)*s)) {                        /* the time */
        if (!read_num(&s, end, 2, &hh) || s >= end || *s != ':') return 0;
        s++;
        if (read_num(&s, end, 2, &mm) != 2) return 0;
        if (s < end && *s == ':') {
            s++;
            if (read_num(&s, end, 2, &ss) != 2) return 0;
        }
        skip_spaces(&s, end);
        if (end - s >= 2 && (s[1] == 'M' || s[1] == 'm')) {            /* AM / PM */
            int pm = (s[0] == 'P' || s[0] == 'p');
            if (!pm && s[0] != 'A' && s[0] != 'a') return 0;
            if (hh < 1 || hh > 12) return 0;
            hh = hh % 12 + (pm ? 12 : 0);
            s += 2;
        }
        skip_spaces(&s, end);
        if (hh > 23 || mm > 59 || ss > 59) return 0;
    }
    if (s != end) return 0;
    snprintf(out, 72, "'%04d-%02d-%02d %02d:%02d:%02d.000'", y, m, d, hh, mm, ss);
    return 1;
}

/* ---- The Access SQL rewriter ---- */

static int is_word_char(char c) { return isalnum((unsigned char)c) || c == '_'; }

/* True if the word at s (ending at end) is w, compared without case. */
static int word_is(const char *s, const char *end, const char *w)
{
    size_t n = strlen(w);
    return (size_t)(end - s) >= n && strncasecmp(s, w, n) == 0 &&
           (s + n == end || !is_word_char(s[n]));
}

static const char *skip_ws(const char *s, const char *end)
{
    while (s < end && isspace((unsigned char)*s))
        s++;
    return s;
}

/* True if the word [w, s) is a reserved word of SQLite that the program uses as a column name
 * (Transaction in Stock_Record, Primary in Account_Group_Master), and not the keyword itself
 * (BEGIN/COMMIT/END/ROLLBACK TRANSACTION, PRIMARY KEY; prev is the word before). */
static int is_column_keyword(const char *w, const char *s, const char *end,
                             const char *prev, const char *prev_end)
{
    if (word_is(w, s, "transaction"))
        return !(prev && (word_is(prev, prev_end, "begin") || word_is(prev, prev_end, "commit") ||
                          word_is(prev, prev_end, "end") || word_is(prev, prev_end, "rollback")));
    return word_is(w, s, "primary") && !word_is(skip_ws(s, end), end, "key");
}

/* Rewrites the Access SQL that SQLite rejects; all else is copied unchanged:
 *   #12/15/2026#, #12/15/2026 3:04:05 PM#, #2026-12-15#   -> '2026-12-15 00:00:00.000' ...
 *   '12/15/2026', '12/15/2026 3:04:05 PM' (a quoted string that is a month/day/year date and
 *                  nothing else, as written into date columns) -> the same form
 *   Delete * from T                       -> Delete from T
 *   select top 1 x from T ...             -> select x from T ... limit 1 (at the end of that
 *                                            select: before its closing ")" or at the end)
 *   Transaction, Primary (column names)   -> "Transaction", "Primary"
 * Nothing inside '...', "..." or [...] is changed but the dates named above. Returns a
 * malloc'd string, or NULL if memory runs out. */
static char *access_to_sqlite(const char *in, size_t len)
{
    const char *s = in, *end = in + len;
    Buf out = {0};
    int depth = 0;                  /* parenthesis depth */
    int limit_depth[32];            /* pending "limit n" of "select top n", innermost last */
    char limit_text[32][24];
    int nlimits = 0;
    const char *prev_word = NULL, *prev_word_end = NULL;
    char date[72];

    puts_(&out, "");
    while (s < end) {
        char c = *s;
        if (c == '\'') {                            /* '...' ('' inside is a quote) */
            const char *q = s + 1;
            while (q < end && !(*q == '\'' && !(q + 1 < end && q[1] == '\'')))
                q += (*q == '\'') ? 2 : 1;
            if (q < end && access_date(s + 1, q, date))
                puts_(&out, date);
            else
                put(&out, s, (q < end ? q + 1 : end) - s);
            s = q < end ? q + 1 : end;
        } else if (c == '"' || c == '[') {          /* "..." or [...] */
            const char *q = memchr(s + 1, c == '"' ? '"' : ']', end - s - 1);
            q = q ? q + 1 : end;
            put(&out, s, q - s);
            s = q;
        } else if (c == '#') {                      /* #date# */
            const char *q = memchr(s + 1, '#', end - s - 1);
            if (q && access_date(s + 1, q, date)) {
                puts_(&out, date);
                s = q + 1;
            } else
                put(&out, s++, 1);
        } else if (c == '(') {
            depth++;
            put(&out, s++, 1);
        } else if (c == ')' || c == ';') {          /* a select's end: its pending limit */
            while (nlimits > 0 && limit_depth[nlimits - 1] >= depth)
                puts_(&out, limit_text[--nlimits]);
            if (c == ')') depth--;
            put(&out, s++, 1);
        } else if (is_word_char(c)) {               /* a word or a number */
            const char *w = s, *q;
            while (s < end && (is_word_char(*s) || (isdigit((unsigned char)*w) && *s == '.')))
                s++;
            if (is_column_keyword(w, s, end, prev_word, prev_word_end)) {
                puts_(&out, "\"");                   /* quoted as an identifier */
                put(&out, w, s - w);
                puts_(&out, "\"");
            } else
                put(&out, w, s - w);
            if (word_is(w, s, "delete")) {
                /* "Delete * from": the "*" is dropped */
                q = skip_ws(s, end);
                if (q < end && *q == '*' && word_is(skip_ws(q + 1, end), end, "from"))
                    s = q + 1;
            } else if (word_is(w, s, "select")) {
                /* "select top n": "top n" is dropped, " limit n" is put at the select's end */
                const char *n = skip_ws(s, end), *n_end;
                if (word_is(n, end, "top") && nlimits < 32) {
                    n = skip_ws(n + 3, end);
                    for (n_end = n; n_end < end && isdigit((unsigned char)*n_end); n_end++)
                        ;
                    if (n_end > n && n_end - n < 12 && (n_end == end || !is_word_char(*n_end))) {
                        snprintf(limit_text[nlimits], sizeof limit_text[0], " limit %.*s",
                                 (int)(n_end - n), n);
                        limit_depth[nlimits++] = depth;
                        s = n_end;
                    }
                }
            }
            prev_word = w;
            prev_word_end = s;
        } else
            put(&out, s++, 1);
    }
    while (nlimits > 0)
        puts_(&out, limit_text[--nlimits]);
    return done(&out);
}

/* ---- The connection string ---- */

/* True if the attribute name [key, end) is name, compared without case. */
static int key_is(const char *key, const char *end, const char *name)
{
    return (size_t)(end - key) == strlen(name) && strncasecmp(key, name, end - key) == 0;
}

/* Dbq=<file> becomes Database=<file> with "/" for "\", NoCreat=1 is added so that a missing
 * file is an error, uid= and pwd= are dropped, other attributes are kept. A value may be
 * written {...}. Returns a malloc'd string, or NULL if memory runs out. */
static char *access_to_sqlite_connect(const char *in, size_t len)
{
    const char *s = in, *end = in + len;
    Buf out = {0};

    while (s < end) {
        const char *key = s, *eq, *val, *val_end, *next;
        while (s < end && *s != '=' && *s != ';')
            s++;
        if (s >= end || *s == ';') {                /* no "=": not an attribute */
            s = s < end ? s + 1 : end;
            continue;
        }
        eq = s;
        val = eq + 1;
        if (val < end && *val == '{') {
            val_end = memchr(val, '}', end - val);
            val_end = val_end ? val_end + 1 : end;
        } else
            val_end = val;
        while (val_end < end && *val_end != ';')
            val_end++;
        next = val_end < end ? val_end + 1 : end;
        while (key < eq && isspace((unsigned char)*key))
            key++;
        while (eq > key && isspace((unsigned char)eq[-1]))
            eq--;

        if (key_is(key, eq, "dbq")) {
            const char *v = val, *v_end = val_end;
            if (v < v_end && *v == '{' && v_end[-1] == '}') {
                v++;
                v_end--;
            }
            puts_(&out, "Database=");
            for (; v < v_end; v++)
                put(&out, *v == '\\' ? "/" : v, 1);
            puts_(&out, ";NoCreat=1;");
        } else if (!(key_is(key, eq, "uid") || key_is(key, eq, "pwd") ||
                     key_is(key, eq, "database") || key_is(key, eq, "nocreat"))) {
            put(&out, key, val_end - key);
            puts_(&out, ";");
        }
        s = next;
    }
    puts_(&out, "");
    return done(&out);
}

/* ---- The entry points ---- */

SQLRETURN SQL_API SQLDriverConnect(SQLHDBC hdbc, SQLHWND hwnd, SQLCHAR *connIn,
                                   SQLSMALLINT connInLen, SQLCHAR *connOut,
                                   SQLSMALLINT connOutMax, SQLSMALLINT *connOutLen,
                                   SQLUSMALLINT completion)
{
    SQLRETURN (SQL_API *real)(SQLHDBC, SQLHWND, SQLCHAR *, SQLSMALLINT, SQLCHAR *,
                              SQLSMALLINT, SQLSMALLINT *, SQLUSMALLINT) =
        real_function("SQLDriverConnect");
    char *conn;
    SQLRETURN ret;

    if (!real || !connIn)
        return SQL_ERROR;
    conn = access_to_sqlite_connect((const char *)connIn,
                                    connInLen == SQL_NTS ? strlen((const char *)connIn)
                                                         : (size_t)connInLen);
    if (!conn)
        return SQL_ERROR;
    ret = real(hdbc, hwnd, (SQLCHAR *)conn, SQL_NTS, connOut, connOutMax, connOutLen,
               completion);
    free(conn);
    return ret;
}

/* SQLExecDirect and SQLPrepare: the statement is rewritten, then handed on. */
static SQLRETURN hand_on(const char *name, SQLHSTMT stmt, SQLCHAR *text, SQLINTEGER len)
{
    SQLRETURN (SQL_API *real)(SQLHSTMT, SQLCHAR *, SQLINTEGER) = real_function(name);
    char *sql;
    SQLRETURN ret;

    if (!real || !text)
        return SQL_ERROR;
    sql = access_to_sqlite((const char *)text,
                           len == SQL_NTS ? strlen((const char *)text) : (size_t)len);
    if (!sql)
        return SQL_ERROR;
    ret = real(stmt, (SQLCHAR *)sql, SQL_NTS);
    free(sql);
    return ret;
}

SQLRETURN SQL_API SQLExecDirect(SQLHSTMT stmt, SQLCHAR *text, SQLINTEGER len)
{
    return hand_on("SQLExecDirect", stmt, text, len);
}

SQLRETURN SQL_API SQLPrepare(SQLHSTMT stmt, SQLCHAR *text, SQLINTEGER len)
{
    return hand_on("SQLPrepare", stmt, text, len);
}

#ifdef ACCESS_ODBC_SELFTEST
/* Prints the rewrite of each argument (build.sh does not build this). */
int main(int argc, char **argv)
{
    for (int i = 1; i < argc; i++) {
        char *r = access_to_sqlite(argv[i], strlen(argv[i]));
        printf("%s\n", r ? r : "(null)");
        free(r);
    }
    return 0;
}
#endif
