/* Stand-in for the Microsoft Jet ODBC driver: an ODBC driver for unixODBC over Debian's SQLite3 ODBC driver
 * (libsqlite3odbc.so, linked in, so unixODBC finds every other driver function there). It defines only what it
 * changes:
 *  - SQLDriverConnect: the Jet path in DATABASE= may use backslashes, a missing file is not created (NoCreat),
 *    and after connecting it attaches the files that the opened file's linked tables point to (table MSysLinks,
 *    written by the DAO stand-in: Name, ForeignName, Connect = ";DATABASE=<path>"), so that plain table names
 *    reach the linked tables;
 *  - SQLExecDirect, SQLPrepare: the Jet SQL of the program's statements, "SELECT TOP n ..." -> "SELECT ... LIMIT n"
 *    and "@@Identity" -> "last_insert_rowid()";
 *  - SQLColAttribute: the length of a column name in characters, not UTF-8 bytes, since unixODBC takes it
 *    as the length of the UTF-16 name it makes (else a name such as "Období_Cislo" gains a trailing NUL). */
#define _GNU_SOURCE
#include <ctype.h>
#include <dlfcn.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>
#include <unistd.h>
#include <sql.h>
#include <sqlext.h>

/* The SQLite3 driver's own function of that name (the next one after this library). */
#define REAL(name) ((__typeof__(&name))dlsym(RTLD_NEXT, #name))

/* Jet SQL -> SQLite SQL; returns a new string, or NULL when nothing changes. */
static char *jet_sql(const char *in, SQLINTEGER len)
{
	size_t n = (len == SQL_NTS) ? strlen(in) : (size_t)len;
	char *s = malloc(n * 2 + 64), *p, *q;
	int changed = 0;
	memcpy(s, in, n);
	s[n] = 0;

	/* @@Identity -> last_insert_rowid() */
	while ((p = strcasestr(s, "@@identity")) != NULL) {
		memmove(p + 19, p + 10, strlen(p + 10) + 1);
		memcpy(p, "last_insert_rowid()", 19);
		changed = 1;
	}

	/* SELECT TOP n ... -> SELECT ... LIMIT n */
	for (p = s; isspace((unsigned char)*p); p++);
	if (strncasecmp(p, "select", 6) == 0 && isspace((unsigned char)p[6])) {
		for (p += 6; isspace((unsigned char)*p); p++);
		if (strncasecmp(p, "top", 3) == 0 && isspace((unsigned char)p[3])) {
			char num[32];
			size_t k = 0;
			for (q = p + 3; isspace((unsigned char)*q); q++);
			while (isdigit((unsigned char)q[k]) && k < sizeof num - 1) { num[k] = q[k]; k++; }
			num[k] = 0;
			if (k > 0 && isspace((unsigned char)q[k])) {
				memmove(p, q + k + 1, strlen(q + k + 1) + 1);
				for (q = p + strlen(p); q > p && (isspace((unsigned char)q[-1]) || q[-1] == ';'); q--);
				sprintf(q, " LIMIT %s", num);
				changed = 1;
			}
		}
	}
	if (!changed) {
		free(s);
		return NULL;
	}
	return s;
}

SQLRETURN SQL_API SQLExecDirect(SQLHSTMT stmt, SQLCHAR *sql, SQLINTEGER len)
{
	char *s = sql ? jet_sql((char *)sql, len) : NULL;
	SQLRETURN r = s ? REAL(SQLExecDirect)(stmt, (SQLCHAR *)s, SQL_NTS) : REAL(SQLExecDirect)(stmt, sql, len);
	free(s);
	return r;
}

SQLRETURN SQL_API SQLPrepare(SQLHSTMT stmt, SQLCHAR *sql, SQLINTEGER len)
{
	char *s = sql ? jet_sql((char *)sql, len) : NULL;
	SQLRETURN r = s ? REAL(SQLPrepare)(stmt, (SQLCHAR *)s, SQL_NTS) : REAL(SQLPrepare)(stmt, sql, len);
	free(s);
	return r;
}

SQLRETURN SQL_API SQLColAttribute(SQLHSTMT stmt, SQLUSMALLINT col, SQLUSMALLINT field, SQLPOINTER text, SQLSMALLINT textMax,
				  SQLSMALLINT *textLen, SQLLEN *number)
{
	SQLRETURN r = REAL(SQLColAttribute)(stmt, col, field, text, textMax, textLen, number);
	if (r == SQL_SUCCESS && text && textLen &&
	    (field == SQL_DESC_NAME || field == SQL_COLUMN_NAME || field == SQL_DESC_LABEL || field == SQL_DESC_BASE_COLUMN_NAME ||
	     field == SQL_DESC_BASE_TABLE_NAME || field == SQL_DESC_TABLE_NAME)) {
		SQLSMALLINT n = 0;
		unsigned char *p;
		for (p = text; *p; p++)
			n += (*p & 0xC0) != 0x80;
		*textLen = n;
	}
	return r;
}

/* The path of a Jet connect string ";DATABASE=<path>" as a Unix path (backslashes -> slashes); NULL if none. */
static char *link_path(const char *connect)
{
	const char *p = strcasestr(connect, "DATABASE=");
	char *path, *q;
	if (p == NULL)
		return NULL;
	path = strdup(p + 9);
	if ((q = strchr(path, ';')) != NULL)
		*q = 0;
	for (q = path; *q; q++)
		if (*q == '\\')
			*q = '/';
	return path;
}

/* Attaches (as link1, link2, ...) every existing file that the links in MSysLinks point to. */
static void attach_links(SQLHDBC dbc)
{
	SQLHSTMT st;
	char buf[4096], *paths[64];
	SQLLEN ind;
	int n = 0, i;

	if (!SQL_SUCCEEDED(REAL(SQLAllocHandle)(SQL_HANDLE_STMT, dbc, &st)))
		return;
	if (SQL_SUCCEEDED(REAL(SQLExecDirect)(st, (SQLCHAR *)"SELECT DISTINCT Connect FROM MSysLinks", SQL_NTS)))
		while (n < 64 && SQL_SUCCEEDED(REAL(SQLFetch)(st)))
			if (SQL_SUCCEEDED(REAL(SQLGetData)(st, 1, SQL_C_CHAR, buf, sizeof buf, &ind)) && ind > 0)
				if ((paths[n] = link_path(buf)) != NULL)
					n++;
	REAL(SQLFreeStmt)(st, SQL_CLOSE);

	for (i = 0; i < n; i++) {
		SQLLEN nts = SQL_NTS;
		sprintf(buf, "ATTACH DATABASE ? AS link%d", i + 1);
		if (access(paths[i], R_OK) == 0 && SQL_SUCCEEDED(REAL(SQLPrepare)(st, (SQLCHAR *)buf, SQL_NTS))) {
			REAL(SQLBindParameter)(st, 1, SQL_PARAM_INPUT, SQL_C_CHAR, SQL_VARCHAR, strlen(paths[i]), 0,
					       paths[i], 0, &nts);
			REAL(SQLExecute)(st);
			REAL(SQLFreeStmt)(st, SQL_RESET_PARAMS);
			REAL(SQLFreeStmt)(st, SQL_CLOSE);
		}
		free(paths[i]);
	}
	REAL(SQLFreeHandle)(SQL_HANDLE_STMT, st);
}

SQLRETURN SQL_API SQLDriverConnect(SQLHDBC dbc, SQLHWND hwnd, SQLCHAR *connIn, SQLSMALLINT connInLen, SQLCHAR *connOut,
				   SQLSMALLINT connOutMax, SQLSMALLINT *connOutLen, SQLUSMALLINT completion)
{
	size_t n = (connInLen == SQL_NTS) ? strlen((char *)connIn) : (size_t)connInLen;
	char *s = malloc(n + 16), *p;
	SQLRETURN r;

	/* The Jet path may be written with backslashes; Jet does not create a missing database. */
	memcpy(s, connIn, n);
	s[n] = 0;
	if ((p = strcasestr(s, "DATABASE=")) != NULL)
		for (; *p && *p != ';'; p++)
			if (*p == '\\')
				*p = '/';
	strcat(s, ";NoCreat=1");

	r = REAL(SQLDriverConnect)(dbc, hwnd, (SQLCHAR *)s, SQL_NTS, connOut, connOutMax, connOutLen, completion);
	free(s);
	if (SQL_SUCCEEDED(r))
		attach_links(dbc);
	return r;
}
