-- Stands in for SQL Server: the T-SQL functions and operators the stand-in needs inside PostgreSQL.
CREATE EXTENSION IF NOT EXISTS citext;
CREATE TABLE tsql_names (id serial, rel text, col text, name text);
CREATE TABLE tsql_procs (name citext PRIMARY KEY, def text);
UPDATE pg_cast SET castcontext = 'a' WHERE castsource = 'integer'::regtype AND casttarget = 'boolean'::regtype;
CREATE OPERATOR + (LEFTARG = text, RIGHTARG = text, FUNCTION = textcat);
CREATE FUNCTION t_ci_eq(citext, integer) RETURNS boolean LANGUAGE sql IMMUTABLE AS 'SELECT trim($1::text)::numeric = $2';
CREATE FUNCTION t_ci_ne(citext, integer) RETURNS boolean LANGUAGE sql IMMUTABLE AS 'SELECT trim($1::text)::numeric <> $2';
CREATE FUNCTION t_ic_eq(integer, citext) RETURNS boolean LANGUAGE sql IMMUTABLE AS 'SELECT trim($2::text)::numeric = $1';
CREATE FUNCTION t_ic_ne(integer, citext) RETURNS boolean LANGUAGE sql IMMUTABLE AS 'SELECT trim($2::text)::numeric <> $1';
CREATE OPERATOR = (LEFTARG = citext, RIGHTARG = integer, FUNCTION = t_ci_eq);
CREATE OPERATOR <> (LEFTARG = citext, RIGHTARG = integer, FUNCTION = t_ci_ne);
CREATE OPERATOR = (LEFTARG = integer, RIGHTARG = citext, FUNCTION = t_ic_eq);
CREATE OPERATOR <> (LEFTARG = integer, RIGHTARG = citext, FUNCTION = t_ic_ne);
CREATE FUNCTION t_bi_eq(boolean, integer) RETURNS boolean LANGUAGE sql IMMUTABLE AS 'SELECT $1 = ($2 <> 0)';
CREATE FUNCTION t_bi_ne(boolean, integer) RETURNS boolean LANGUAGE sql IMMUTABLE AS 'SELECT $1 <> ($2 <> 0)';
CREATE FUNCTION t_ib_eq(integer, boolean) RETURNS boolean LANGUAGE sql IMMUTABLE AS 'SELECT $2 = ($1 <> 0)';
CREATE OPERATOR = (LEFTARG = boolean, RIGHTARG = integer, FUNCTION = t_bi_eq);
CREATE OPERATOR <> (LEFTARG = boolean, RIGHTARG = integer, FUNCTION = t_bi_ne);
CREATE OPERATOR = (LEFTARG = integer, RIGHTARG = boolean, FUNCTION = t_ib_eq);
CREATE FUNCTION t_dplus(timestamp, integer) RETURNS timestamp LANGUAGE sql IMMUTABLE AS 'SELECT $1 + make_interval(days => $2)';
CREATE FUNCTION t_dminus(timestamp, integer) RETURNS timestamp LANGUAGE sql IMMUTABLE AS 'SELECT $1 - make_interval(days => $2)';
CREATE OPERATOR + (LEFTARG = timestamp, RIGHTARG = integer, FUNCTION = t_dplus);
CREATE OPERATOR - (LEFTARG = timestamp, RIGHTARG = integer, FUNCTION = t_dminus);
CREATE FUNCTION getdate() RETURNS timestamp LANGUAGE sql AS 'SELECT localtimestamp';
CREATE FUNCTION len(text) RETURNS integer LANGUAGE sql IMMUTABLE AS 'SELECT length(rtrim($1))';
CREATE FUNCTION datalength(text) RETURNS integer LANGUAGE sql IMMUTABLE AS 'SELECT octet_length($1)';
CREATE FUNCTION charindex(text, text, integer DEFAULT 1) RETURNS integer LANGUAGE sql IMMUTABLE AS
  'SELECT CASE WHEN strpos(lower(substr($2, greatest($3, 1))), lower($1)) = 0 THEN 0 ELSE strpos(lower(substr($2, greatest($3, 1))), lower($1)) + greatest($3, 1) - 1 END';
CREATE FUNCTION space(integer) RETURNS text LANGUAGE sql IMMUTABLE AS 'SELECT repeat('' '', $1)';
CREATE FUNCTION replicate(text, integer) RETURNS text LANGUAGE sql IMMUTABLE AS 'SELECT repeat($1, $2)';
CREATE FUNCTION round(double precision, integer) RETURNS double precision LANGUAGE sql IMMUTABLE AS 'SELECT round($1::numeric, $2)::double precision';
CREATE FUNCTION newid() RETURNS uuid LANGUAGE sql AS 'SELECT gen_random_uuid()';
CREATE FUNCTION scope_identity() RETURNS numeric LANGUAGE sql AS 'SELECT lastval()::numeric';
CREATE FUNCTION isnumeric(text) RETURNS integer LANGUAGE sql IMMUTABLE AS
  'SELECT CASE WHEN $1 ~ ''^\s*[-+]?([0-9]+\.?[0-9]*|\.[0-9]+)([eE][-+]?[0-9]+)?\s*$'' THEN 1 ELSE 0 END';
CREATE FUNCTION day(timestamp) RETURNS integer LANGUAGE sql IMMUTABLE AS 'SELECT extract(day FROM $1)::integer';
CREATE FUNCTION month(timestamp) RETURNS integer LANGUAGE sql IMMUTABLE AS 'SELECT extract(month FROM $1)::integer';
CREATE FUNCTION year(timestamp) RETURNS integer LANGUAGE sql IMMUTABLE AS 'SELECT extract(year FROM $1)::integer';
CREATE FUNCTION t_part(text) RETURNS text LANGUAGE sql IMMUTABLE AS $$
  SELECT CASE lower($1) WHEN 'yy' THEN 'year' WHEN 'yyyy' THEN 'year' WHEN 'qq' THEN 'quarter' WHEN 'q' THEN 'quarter'
    WHEN 'mm' THEN 'month' WHEN 'm' THEN 'month' WHEN 'dd' THEN 'day' WHEN 'd' THEN 'day' WHEN 'dy' THEN 'doy' WHEN 'dayofyear' THEN 'doy'
    WHEN 'wk' THEN 'week' WHEN 'ww' THEN 'week' WHEN 'dw' THEN 'dow' WHEN 'weekday' THEN 'dow' WHEN 'hh' THEN 'hour'
    WHEN 'mi' THEN 'minute' WHEN 'n' THEN 'minute' WHEN 'ss' THEN 'second' WHEN 's' THEN 'second' ELSE lower($1) END $$;
CREATE FUNCTION dateadd(text, numeric, timestamp) RETURNS timestamp LANGUAGE sql IMMUTABLE AS
  $$ SELECT $3 + ($2 || ' ' || CASE t_part($1) WHEN 'quarter' THEN 'month' WHEN 'doy' THEN 'day' WHEN 'dow' THEN 'day' ELSE t_part($1) END)::interval * CASE WHEN t_part($1) = 'quarter' THEN 3 ELSE 1 END $$;
CREATE FUNCTION datepart(text, timestamp) RETURNS integer LANGUAGE sql IMMUTABLE AS
  $$ SELECT CASE t_part($1) WHEN 'dow' THEN extract(dow FROM $2)::integer + 1 ELSE extract(year FROM $2)::integer * 0 + date_part(t_part($1), $2)::integer END $$;
CREATE FUNCTION datediff(text, timestamp, timestamp) RETURNS integer LANGUAGE sql IMMUTABLE AS $$
  SELECT CASE t_part($1)
    WHEN 'year' THEN extract(year FROM $3)::integer - extract(year FROM $2)::integer
    WHEN 'quarter' THEN (extract(year FROM $3)::integer * 4 + extract(quarter FROM $3)::integer) - (extract(year FROM $2)::integer * 4 + extract(quarter FROM $2)::integer)
    WHEN 'month' THEN (extract(year FROM $3)::integer * 12 + extract(month FROM $3)::integer) - (extract(year FROM $2)::integer * 12 + extract(month FROM $2)::integer)
    WHEN 'week' THEN ((date_trunc('day', $3)::date - extract(dow FROM $3)::integer) - (date_trunc('day', $2)::date - extract(dow FROM $2)::integer)) / 7
    WHEN 'hour' THEN (extract(epoch FROM date_trunc('hour', $3) - date_trunc('hour', $2)) / 3600)::integer
    WHEN 'minute' THEN (extract(epoch FROM date_trunc('minute', $3) - date_trunc('minute', $2)) / 60)::integer
    WHEN 'second' THEN extract(epoch FROM date_trunc('second', $3) - date_trunc('second', $2))::integer
    ELSE $3::date - $2::date END $$;
CREATE FUNCTION t_dt(text, integer) RETURNS timestamp LANGUAGE sql STABLE AS $$
  SELECT CASE WHEN $1 IS NULL THEN NULL WHEN trim($1) = '' THEN timestamp '1900-01-01'
    WHEN $2 IN (112, 12) THEN to_timestamp(trim($1), 'YYYYMMDD')::timestamp
    WHEN $2 IN (101, 1) THEN to_timestamp(trim($1), 'MM/DD/YYYY')::timestamp
    ELSE trim($1)::timestamp END $$;
CREATE FUNCTION t_dt(timestamp, integer) RETURNS timestamp LANGUAGE sql IMMUTABLE AS 'SELECT $1';
CREATE FUNCTION t_dt(date, integer) RETURNS timestamp LANGUAGE sql IMMUTABLE AS 'SELECT $1::timestamp';
CREATE FUNCTION t_dt(integer, integer) RETURNS timestamp LANGUAGE sql IMMUTABLE AS 'SELECT timestamp ''1900-01-01'' + make_interval(days => $1)';
CREATE FUNCTION t_str(text, integer) RETURNS text LANGUAGE sql IMMUTABLE AS 'SELECT $1';
CREATE FUNCTION t_str(v anyelement, st integer) RETURNS text LANGUAGE plpgsql STABLE AS $$
DECLARE t timestamp;
BEGIN
  IF v IS NULL THEN RETURN NULL; END IF;
  IF pg_typeof(v) IN ('timestamp'::regtype, 'date'::regtype, 'timestamptz'::regtype) THEN
    t := v::text::timestamp;
    RETURN CASE st WHEN 103 THEN to_char(t, 'DD/MM/YYYY') WHEN 3 THEN to_char(t, 'DD/MM/YY') WHEN 112 THEN to_char(t, 'YYYYMMDD')
      WHEN 101 THEN to_char(t, 'MM/DD/YYYY') WHEN 108 THEN to_char(t, 'HH24:MI:SS') WHEN 120 THEN to_char(t, 'YYYY-MM-DD HH24:MI:SS')
      WHEN 121 THEN to_char(t, 'YYYY-MM-DD HH24:MI:SS.MS') WHEN 104 THEN to_char(t, 'DD.MM.YYYY') WHEN 105 THEN to_char(t, 'DD-MM-YYYY')
      ELSE to_char(t, 'Mon DD YYYY HH12:MIAM') END;
  ELSIF pg_typeof(v) = 'boolean'::regtype THEN
    RETURN CASE WHEN v::text::boolean THEN '1' ELSE '0' END;
  END IF;
  RETURN v::text;
END $$;
CREATE FUNCTION object_id(text, text DEFAULT NULL) RETURNS integer LANGUAGE sql STABLE AS $$
  SELECT COALESCE(to_regclass(lower(regexp_replace($1, '^(\[?dbo\]?\.)', '', 'i')))::oid::integer,
    (SELECT 1 FROM tsql_procs WHERE name = regexp_replace(regexp_replace($1, '^(\[?dbo\]?\.)', '', 'i'), '[\[\]]', '', 'g'))) $$;
-- LIKE and NOT LIKE with a number or bit on the left match its text, as SQL Server converts it (bit as 1 or 0).
DO $$ DECLARE t text; BEGIN
  FOREACH t IN ARRAY ARRAY['smallint', 'integer', 'bigint', 'numeric', 'real', 'double precision', 'boolean'] LOOP
    EXECUTE format('CREATE FUNCTION t_like(%1$s, text) RETURNS boolean LANGUAGE sql STABLE AS ''SELECT t_str($1, 0) ILIKE $2'';
      CREATE FUNCTION t_notlike(%1$s, text) RETURNS boolean LANGUAGE sql STABLE AS ''SELECT t_str($1, 0) NOT ILIKE $2'';
      CREATE OPERATOR ~~ (LEFTARG = %1$s, RIGHTARG = text, FUNCTION = t_like);
      CREATE OPERATOR !~~ (LEFTARG = %1$s, RIGHTARG = text, FUNCTION = t_notlike)', t);
  END LOOP;
END $$;
