-- Helpers that give PostgreSQL the T-SQL behaviour the code relies on (the SQL Server stand-in
-- in stubs/Torterio.Data rewrites only syntax; everything below is resolved by the server).
CREATE EXTENSION IF NOT EXISTS citext;
CREATE SCHEMA IF NOT EXISTS dbo;

-- SQL Server converts strings silently: '' counts as 0, a string compared with a number as that number.
CREATE FUNCTION mssql_float(s text) RETURNS double precision LANGUAGE sql IMMUTABLE
AS $$ SELECT CASE WHEN btrim(s) = '' THEN 0 ELSE s::double precision END $$;
CREATE FUNCTION mssql_numcmp(s text, n numeric) RETURNS numeric LANGUAGE sql IMMUTABLE
AS $$ SELECT CASE WHEN s ~ '^\s*[-+]?(\d+\.?\d*|\.\d+)\s*$' THEN s::numeric - n END $$;

-- isnull(a, b): the result has a's type, b is converted to it.
CREATE FUNCTION isnull(a anycompatible, b anycompatible) RETURNS anycompatible LANGUAGE sql IMMUTABLE
AS $$ SELECT coalesce(a, b) $$;
CREATE FUNCTION isnull(a text, b text) RETURNS text LANGUAGE sql IMMUTABLE AS $$ SELECT coalesce(a, b) $$;
CREATE FUNCTION isnull(a citext, b citext) RETURNS citext LANGUAGE sql IMMUTABLE AS $$ SELECT coalesce(a, b) $$;
CREATE FUNCTION isnull(a text, b numeric) RETURNS text LANGUAGE sql IMMUTABLE AS $$ SELECT coalesce(a, b::text) $$;
CREATE FUNCTION isnull(a timestamp, b integer) RETURNS timestamp LANGUAGE sql IMMUTABLE
AS $$ SELECT coalesce(a, timestamp '1900-01-01' + b * interval '1 day') $$;
-- isnull(date, '') = '' must hold for a missing date; PostgreSQL cannot compare a date with ''.
CREATE FUNCTION isnull(a timestamp, b text) RETURNS text LANGUAGE sql STABLE AS $$ SELECT coalesce(a::text, b) $$;

CREATE FUNCTION isnumeric(s text) RETURNS integer LANGUAGE sql IMMUTABLE
AS $$ SELECT CASE WHEN s ~ '^\s*[-+]?(\d+\.?\d*|\.\d+)([eE][-+]?\d+)?\s*$' THEN 1 ELSE 0 END $$;
CREATE FUNCTION isnumeric(n numeric) RETURNS integer LANGUAGE sql IMMUTABLE
AS $$ SELECT CASE WHEN n IS NULL THEN 0 ELSE 1 END $$;
CREATE FUNCTION len(s text) RETURNS integer LANGUAGE sql IMMUTABLE AS $$ SELECT length(rtrim(s)) $$;
CREATE FUNCTION "left"(n numeric, k integer) RETURNS text LANGUAGE sql IMMUTABLE AS $$ SELECT "left"(n::text, k) $$;
CREATE FUNCTION "right"(n numeric, k integer) RETURNS text LANGUAGE sql IMMUTABLE AS $$ SELECT "right"(n::text, k) $$;
CREATE FUNCTION replace(n numeric, a text, b text) RETURNS text LANGUAGE sql IMMUTABLE AS $$ SELECT replace(n::text, a, b) $$;
CREATE FUNCTION replace(n double precision, a text, b text) RETURNS text LANGUAGE sql IMMUTABLE AS $$ SELECT replace(n::text, a, b) $$;
-- FORMAT(date, '.NET pattern') for the patterns dd MM yyyy HH mm ss.
CREATE FUNCTION format(d timestamp, f text) RETURNS text LANGUAGE sql IMMUTABLE
AS $$ SELECT to_char(d, replace(replace(replace(replace(replace(f, 'yyyy', 'YYYY'), 'dd', 'DD'), 'HH', 'HH24'), 'mm', 'MI'), 'ss', 'SS')) $$;
-- scope_identity(): the identity value the session's last insert generated.
CREATE FUNCTION scope_identity() RETURNS numeric LANGUAGE sql VOLATILE AS $$ SELECT lastval()::numeric $$;
CREATE FUNCTION object_id(name text) RETURNS integer LANGUAGE sql STABLE
AS $$ SELECT coalesce(to_regclass(name)::oid, to_regclass(regexp_replace(name, '^dbo\.', '', 'i'))::oid, to_regproc(name)::oid)::integer $$;

-- '+' on strings is concatenation; the result compares without case like SQL Server's strings.
CREATE FUNCTION mssql_concat(a text, b text) RETURNS citext LANGUAGE sql IMMUTABLE AS $$ SELECT (a || b)::citext $$;
CREATE OPERATOR + (LEFTARG = text, RIGHTARG = text, FUNCTION = mssql_concat);
-- number + string converts the string to the number.
CREATE FUNCTION mssql_add(a double precision, b text) RETURNS double precision LANGUAGE sql IMMUTABLE AS $$ SELECT a + mssql_float(b) $$;
CREATE FUNCTION mssql_add(a text, b double precision) RETURNS double precision LANGUAGE sql IMMUTABLE AS $$ SELECT mssql_float(a) + b $$;
CREATE OPERATOR + (LEFTARG = double precision, RIGHTARG = text, FUNCTION = mssql_add);
CREATE OPERATOR + (LEFTARG = text, RIGHTARG = double precision, FUNCTION = mssql_add);

-- string compared with a number: compared as numbers.
CREATE FUNCTION mssql_eq(a text, b numeric) RETURNS boolean LANGUAGE sql IMMUTABLE AS $$ SELECT mssql_numcmp(a, b) = 0 $$;
CREATE FUNCTION mssql_eq(a numeric, b text) RETURNS boolean LANGUAGE sql IMMUTABLE AS $$ SELECT mssql_numcmp(b, a) = 0 $$;
CREATE FUNCTION mssql_ne(a text, b numeric) RETURNS boolean LANGUAGE sql IMMUTABLE AS $$ SELECT mssql_numcmp(a, b) <> 0 $$;
CREATE FUNCTION mssql_ne(a numeric, b text) RETURNS boolean LANGUAGE sql IMMUTABLE AS $$ SELECT mssql_numcmp(b, a) <> 0 $$;
CREATE OPERATOR = (LEFTARG = text, RIGHTARG = numeric, FUNCTION = mssql_eq);
CREATE OPERATOR = (LEFTARG = numeric, RIGHTARG = text, FUNCTION = mssql_eq);
CREATE OPERATOR <> (LEFTARG = text, RIGHTARG = numeric, FUNCTION = mssql_ne);
CREATE OPERATOR <> (LEFTARG = numeric, RIGHTARG = text, FUNCTION = mssql_ne);

-- datetime compared with a number (0 = 1900-01-01).
CREATE FUNCTION mssql_eq(a timestamp, b integer) RETURNS boolean LANGUAGE sql IMMUTABLE
AS $$ SELECT a = timestamp '1900-01-01' + b * interval '1 day' $$;
CREATE OPERATOR = (LEFTARG = timestamp, RIGHTARG = integer, FUNCTION = mssql_eq);

-- bit columns are boolean; the code writes them as -1/0/1 and compares them with 0/1.
CREATE FUNCTION mssql_eq(a boolean, b integer) RETURNS boolean LANGUAGE sql IMMUTABLE AS $$ SELECT a = (b <> 0) $$;
CREATE FUNCTION mssql_ne(a boolean, b integer) RETURNS boolean LANGUAGE sql IMMUTABLE AS $$ SELECT a <> (b <> 0) $$;
CREATE OPERATOR = (LEFTARG = boolean, RIGHTARG = integer, FUNCTION = mssql_eq);
CREATE OPERATOR <> (LEFTARG = boolean, RIGHTARG = integer, FUNCTION = mssql_ne);
UPDATE pg_catalog.pg_cast SET castcontext = 'a'
 WHERE castsource = 'integer'::regtype AND casttarget = 'boolean'::regtype;

-- FOR XML PATH('') lists become string_agg; over strings compared without case, DISTINCT folds case too.
CREATE FUNCTION mssql_agg(state text, v citext, sep text) RETURNS text LANGUAGE sql IMMUTABLE
AS $$ SELECT CASE WHEN v IS NULL THEN state WHEN state IS NULL THEN v::text ELSE state || sep || v END $$;
CREATE AGGREGATE string_agg(citext, text) (SFUNC = mssql_agg, STYPE = text);
