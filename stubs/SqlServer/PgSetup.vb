' Stands in for SQL Server's built-in functions and behaviour: the helper functions, operators and
' aggregates that each PostgreSQL database needs so that rewritten T-SQL runs there.
Module PgSetup

    ' Bumped when the script changes: a database whose tds_version() is lower gets the script again.
    Public Const PhienBan As Integer = 2

    ''' <summary>
    ''' Several helpers differ from the SQL Server built-ins they imitate. charindex always compares
    ''' case-insensitively, whatever the collation. datepart week returns the ISO week, not SQL
    ''' Server's week counted from January 1. weekday assumes Sunday is day 1 regardless of
    ''' DATEFIRST. dateadd adds days for an unknown unit, and datediff counts days, where SQL Server
    ''' rejects an invalid datepart. Comparing citext with int goes through numeric, so '1.5' = 1 is
    ''' simply false instead of SQL Server's conversion error.
    ''' </summary>
    Public ReadOnly Script As String = "
CREATE EXTENSION IF NOT EXISTS citext;
CREATE TABLE IF NOT EXISTS tds_names (lname text PRIMARY KEY, name text NOT NULL);

CREATE OR REPLACE FUNCTION tds_fixdate(s text) RETURNS text LANGUAGE sql IMMUTABLE AS $f$
  SELECT CASE WHEN s ~* '(^|\D)(1[3-9]|2[0-4]):[0-5][0-9](:[0-5][0-9](\.[0-9]+)?)?\s*[AP]M\s*$'
              THEN regexp_replace(s, '\s*[AaPp][Mm]\s*$', '') ELSE s END $f$;

CREATE OR REPLACE FUNCTION tds_datetime(s text, st int) RETURNS timestamp LANGUAGE sql STABLE AS $f$
  SELECT CASE WHEN s IS NULL THEN NULL
              WHEN trim(s) = '' THEN timestamp '1900-01-01'
              WHEN st IN (3, 103, 4, 104, 5, 105, 13, 113)
                THEN regexp_replace(tds_fixdate(trim(s)), '^(\d{1,2})([/.-])(\d{1,2})\2(\d{2,4})', '\3/\1/\4')::timestamp
              ELSE tds_fixdate(trim(s))::timestamp END $f$;
CREATE OR REPLACE FUNCTION tds_datetime(d timestamp, st int) RETURNS timestamp LANGUAGE sql IMMUTABLE AS 'SELECT d';
CREATE OR REPLACE FUNCTION tds_datetime(d date, st int) RETURNS timestamp LANGUAGE sql IMMUTABLE AS 'SELECT d::timestamp';

CREATE OR REPLACE FUNCTION tds_varchar(d timestamp, st int) RETURNS text LANGUAGE sql STABLE AS $f$
  SELECT to_char(d, CASE st
    WHEN 1 THEN 'MM/DD/YY' WHEN 101 THEN 'MM/DD/YYYY' WHEN 2 THEN 'YY.MM.DD' WHEN 102 THEN 'YYYY.MM.DD'
    WHEN 3 THEN 'DD/MM/YY' WHEN 103 THEN 'DD/MM/YYYY' WHEN 4 THEN 'DD.MM.YY' WHEN 104 THEN 'DD.MM.YYYY'
    WHEN 5 THEN 'DD-MM-YY' WHEN 105 THEN 'DD-MM-YYYY' WHEN 10 THEN 'MM-DD-YY' WHEN 110 THEN 'MM-DD-YYYY'
    WHEN 11 THEN 'YY/MM/DD' WHEN 111 THEN 'YYYY/MM/DD' WHEN 12 THEN 'YYMMDD' WHEN 112 THEN 'YYYYMMDD'
    WHEN 8 THEN 'HH24:MI:SS' WHEN 108 THEN 'HH24:MI:SS' WHEN 20 THEN 'YYYY-MM-DD HH24:MI:SS'
    WHEN 120 THEN 'YYYY-MM-DD HH24:MI:SS' WHEN 21 THEN 'YYYY-MM-DD HH24:MI:SS.MS'
    WHEN 121 THEN 'YYYY-MM-DD HH24:MI:SS.MS' WHEN 23 THEN 'YYYY-MM-DD' WHEN 126 THEN 'YYYY-MM-DD""T""HH24:MI:SS.MS'
    ELSE 'Mon DD YYYY FMHH12:MIAM' END) $f$;
CREATE OR REPLACE FUNCTION tds_varchar(d date, st int) RETURNS text LANGUAGE sql STABLE AS 'SELECT tds_varchar(d::timestamp, st)';
CREATE OR REPLACE FUNCTION tds_varchar(s text, st int) RETURNS text LANGUAGE sql IMMUTABLE AS 'SELECT s';
CREATE OR REPLACE FUNCTION tds_varchar(n int, st int) RETURNS text LANGUAGE sql IMMUTABLE AS 'SELECT n::text';
CREATE OR REPLACE FUNCTION tds_varchar(n bigint, st int) RETURNS text LANGUAGE sql IMMUTABLE AS 'SELECT n::text';
CREATE OR REPLACE FUNCTION tds_varchar(n numeric, st int) RETURNS text LANGUAGE sql IMMUTABLE AS 'SELECT n::text';
CREATE OR REPLACE FUNCTION tds_varchar(n float8, st int) RETURNS text LANGUAGE sql IMMUTABLE AS 'SELECT n::text';

CREATE OR REPLACE FUNCTION tds_int(s text) RETURNS int LANGUAGE sql IMMUTABLE AS $f$
  SELECT CASE WHEN trim(s) = '' THEN 0 ELSE trim(s)::int END $f$;
CREATE OR REPLACE FUNCTION tds_int(n int) RETURNS int LANGUAGE sql IMMUTABLE AS 'SELECT n';
CREATE OR REPLACE FUNCTION tds_int(n bigint) RETURNS int LANGUAGE sql IMMUTABLE AS 'SELECT n::int';
CREATE OR REPLACE FUNCTION tds_int(n numeric) RETURNS int LANGUAGE sql IMMUTABLE AS 'SELECT trunc(n)::int';
CREATE OR REPLACE FUNCTION tds_int(n float8) RETURNS int LANGUAGE sql IMMUTABLE AS 'SELECT trunc(n)::int';
CREATE OR REPLACE FUNCTION tds_int(b boolean) RETURNS int LANGUAGE sql IMMUTABLE AS 'SELECT b::int';

CREATE OR REPLACE FUNCTION month(d timestamp) RETURNS int LANGUAGE sql IMMUTABLE AS 'SELECT extract(month FROM d)::int';
CREATE OR REPLACE FUNCTION year(d timestamp) RETURNS int LANGUAGE sql IMMUTABLE AS 'SELECT extract(year FROM d)::int';
CREATE OR REPLACE FUNCTION day(d timestamp) RETURNS int LANGUAGE sql IMMUTABLE AS 'SELECT extract(day FROM d)::int';
CREATE OR REPLACE FUNCTION month(s text) RETURNS int LANGUAGE sql STABLE AS 'SELECT month(tds_datetime(s, 0))';
CREATE OR REPLACE FUNCTION year(s text) RETURNS int LANGUAGE sql STABLE AS 'SELECT year(tds_datetime(s, 0))';
CREATE OR REPLACE FUNCTION day(s text) RETURNS int LANGUAGE sql STABLE AS 'SELECT day(tds_datetime(s, 0))';

CREATE OR REPLACE FUNCTION getdate() RETURNS timestamp LANGUAGE sql STABLE AS 'SELECT localtimestamp(3)';
CREATE OR REPLACE FUNCTION len(s text) RETURNS int LANGUAGE sql IMMUTABLE AS 'SELECT length(rtrim(s))';
CREATE OR REPLACE FUNCTION charindex(f text, s text) RETURNS int LANGUAGE sql IMMUTABLE AS 'SELECT strpos(lower(s), lower(f))';
CREATE OR REPLACE FUNCTION charindex(f text, s text, b int) RETURNS int LANGUAGE sql IMMUTABLE AS $f$
  SELECT CASE WHEN strpos(lower(substr(s, greatest(b, 1))), lower(f)) = 0 THEN 0
              ELSE strpos(lower(substr(s, greatest(b, 1))), lower(f)) + greatest(b, 1) - 1 END $f$;
CREATE OR REPLACE FUNCTION iif(c boolean, a anycompatible, b anycompatible) RETURNS anycompatible LANGUAGE sql IMMUTABLE AS 'SELECT CASE WHEN c THEN a ELSE b END';
CREATE OR REPLACE FUNCTION str(n float8, l int DEFAULT 10, d int DEFAULT 0) RETURNS text LANGUAGE sql IMMUTABLE AS $f$
  SELECT CASE WHEN length(round(n::numeric, d)::text) > l THEN repeat('*', l) ELSE lpad(round(n::numeric, d)::text, l) END $f$;
CREATE OR REPLACE FUNCTION round(n float8, d int) RETURNS float8 LANGUAGE sql IMMUTABLE AS 'SELECT round(n::numeric, d)::float8';
CREATE OR REPLACE FUNCTION space(n int) RETURNS text LANGUAGE sql IMMUTABLE AS 'SELECT repeat('' '', n)';
CREATE OR REPLACE FUNCTION replicate(s text, n int) RETURNS text LANGUAGE sql IMMUTABLE AS 'SELECT repeat(s, n)';
CREATE OR REPLACE FUNCTION object_id(s text) RETURNS int LANGUAGE sql STABLE AS $f$
  SELECT to_regclass(regexp_replace(lower(replace(replace(s, '[', ''), ']', '')), '^dbo\.', ''))::oid::int $f$;
CREATE OR REPLACE FUNCTION dateadd(u text, n float8, d timestamp) RETURNS timestamp LANGUAGE sql IMMUTABLE AS $f$
  SELECT CASE WHEN lower(u) IN ('year', 'yy', 'yyyy') THEN d + make_interval(years => trunc(n)::int)
              WHEN lower(u) IN ('quarter', 'qq', 'q') THEN d + make_interval(months => 3 * trunc(n)::int)
              WHEN lower(u) IN ('month', 'mm', 'm') THEN d + make_interval(months => trunc(n)::int)
              WHEN lower(u) IN ('week', 'wk', 'ww') THEN d + make_interval(weeks => trunc(n)::int)
              WHEN lower(u) IN ('hour', 'hh') THEN d + make_interval(hours => trunc(n)::int)
              WHEN lower(u) IN ('minute', 'mi', 'n') THEN d + make_interval(mins => trunc(n)::int)
              WHEN lower(u) IN ('second', 'ss', 's') THEN d + make_interval(secs => trunc(n))
              WHEN lower(u) IN ('millisecond', 'ms') THEN d + make_interval(secs => trunc(n) / 1000)
              ELSE d + make_interval(days => trunc(n)::int) END $f$;
CREATE OR REPLACE FUNCTION datediff(u text, a timestamp, b timestamp) RETURNS int LANGUAGE sql IMMUTABLE AS $f$
  SELECT CASE WHEN lower(u) IN ('year', 'yy', 'yyyy') THEN (extract(year FROM b) - extract(year FROM a))::int
              WHEN lower(u) IN ('quarter', 'qq', 'q') THEN ((extract(year FROM b) - extract(year FROM a)) * 4 + extract(quarter FROM b) - extract(quarter FROM a))::int
              WHEN lower(u) IN ('month', 'mm', 'm') THEN ((extract(year FROM b) - extract(year FROM a)) * 12 + extract(month FROM b) - extract(month FROM a))::int
              WHEN lower(u) IN ('week', 'wk', 'ww') THEN ((date_trunc('week', b + interval '1 day')::date - date_trunc('week', a + interval '1 day')::date) / 7)
              WHEN lower(u) IN ('hour', 'hh') THEN (extract(epoch FROM date_trunc('hour', b) - date_trunc('hour', a)) / 3600)::int
              WHEN lower(u) IN ('minute', 'mi', 'n') THEN (extract(epoch FROM date_trunc('minute', b) - date_trunc('minute', a)) / 60)::int
              WHEN lower(u) IN ('second', 'ss', 's') THEN extract(epoch FROM date_trunc('second', b) - date_trunc('second', a))::int
              WHEN lower(u) IN ('millisecond', 'ms') THEN (extract(epoch FROM b - a) * 1000)::int
              ELSE (b::date - a::date) END $f$;
CREATE OR REPLACE FUNCTION datepart(u text, d timestamp) RETURNS int LANGUAGE sql IMMUTABLE AS $f$
  SELECT CASE WHEN lower(u) IN ('year', 'yy', 'yyyy') THEN extract(year FROM d)::int
              WHEN lower(u) IN ('quarter', 'qq', 'q') THEN extract(quarter FROM d)::int
              WHEN lower(u) IN ('month', 'mm', 'm') THEN extract(month FROM d)::int
              WHEN lower(u) IN ('dayofyear', 'dy', 'y') THEN extract(doy FROM d)::int
              WHEN lower(u) IN ('week', 'wk', 'ww') THEN extract(week FROM d)::int
              WHEN lower(u) IN ('weekday', 'dw') THEN extract(dow FROM d)::int + 1
              WHEN lower(u) IN ('hour', 'hh') THEN extract(hour FROM d)::int
              WHEN lower(u) IN ('minute', 'mi', 'n') THEN extract(minute FROM d)::int
              WHEN lower(u) IN ('second', 'ss', 's') THEN trunc(extract(second FROM d))::int
              ELSE extract(day FROM d)::int END $f$;

-- SQL Server converts nvarchar to int when they are compared
CREATE OR REPLACE FUNCTION tds_eq(a citext, b int) RETURNS boolean LANGUAGE sql IMMUTABLE AS 'SELECT trim(a::text)::numeric = b';
CREATE OR REPLACE FUNCTION tds_eq(a int, b citext) RETURNS boolean LANGUAGE sql IMMUTABLE AS 'SELECT a = trim(b::text)::numeric';
CREATE OR REPLACE FUNCTION tds_ne(a citext, b int) RETURNS boolean LANGUAGE sql IMMUTABLE AS 'SELECT trim(a::text)::numeric <> b';
CREATE OR REPLACE FUNCTION tds_ne(a int, b citext) RETURNS boolean LANGUAGE sql IMMUTABLE AS 'SELECT a <> trim(b::text)::numeric';
DROP OPERATOR IF EXISTS = (citext, int);
DROP OPERATOR IF EXISTS = (int, citext);
DROP OPERATOR IF EXISTS <> (citext, int);
DROP OPERATOR IF EXISTS <> (int, citext);
CREATE OPERATOR = (LEFTARG = citext, RIGHTARG = int, FUNCTION = tds_eq);
CREATE OPERATOR = (LEFTARG = int, RIGHTARG = citext, FUNCTION = tds_eq);
CREATE OPERATOR <> (LEFTARG = citext, RIGHTARG = int, FUNCTION = tds_ne);
CREATE OPERATOR <> (LEFTARG = int, RIGHTARG = citext, FUNCTION = tds_ne);

DROP OPERATOR IF EXISTS + (text, text);
CREATE OPERATOR + (LEFTARG = text, RIGHTARG = text, FUNCTION = textcat);

DROP AGGREGATE IF EXISTS tds_sum(int);
DROP AGGREGATE IF EXISTS tds_sum(bigint);
DROP AGGREGATE IF EXISTS tds_sum(float8);
DROP AGGREGATE IF EXISTS tds_sum(real);
DROP AGGREGATE IF EXISTS tds_sum(numeric);
CREATE AGGREGATE tds_sum(int) (SFUNC = int4pl, STYPE = int);
CREATE AGGREGATE tds_sum(bigint) (SFUNC = int8pl, STYPE = bigint);
CREATE AGGREGATE tds_sum(float8) (SFUNC = float8pl, STYPE = float8);
CREATE AGGREGATE tds_sum(real) (SFUNC = float4pl, STYPE = real);
CREATE AGGREGATE tds_sum(numeric) (SFUNC = numeric_add, STYPE = numeric);

CREATE OR REPLACE FUNCTION tds_version() RETURNS int LANGUAGE sql IMMUTABLE AS 'SELECT " & PhienBan & "';
"

End Module
