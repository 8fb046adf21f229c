-- Stand-in for Microsoft SQL Server (can't be had here): the PostgreSQL side of the T-SQL stand-in.
-- Schema tsql holds what T-SQL has and PostgreSQL lacks: case-insensitive text (citext), the built-in
-- functions the program calls, '+' on strings, bit compared with 0/1, count/sum returning int, and the
-- catalog views (sys.*, INFORMATION_SCHEMA.*). Each SQL Server database is a schema named in lower
-- case; a session's search_path is "<database>", tsql, pg_catalog. Run at every start (idempotent).
CREATE SCHEMA IF NOT EXISTS tsql;
CREATE EXTENSION IF NOT EXISTS citext SCHEMA tsql;

CREATE TABLE IF NOT EXISTS tsql.databases (
  database_id serial PRIMARY KEY,
  name tsql.citext NOT NULL UNIQUE,
  create_date timestamp(3) NOT NULL DEFAULT localtimestamp(3));
CREATE TABLE IF NOT EXISTS tsql.settings (key text PRIMARY KEY, value text);
-- Stored procedures keep their T-SQL text; EXEC runs it as a batch with the arguments as parameters.
CREATE TABLE IF NOT EXISTS tsql.procedures (
  schema_name text NOT NULL, name tsql.citext NOT NULL, params text[] NOT NULL, defaults text[] NOT NULL, body text NOT NULL,
  PRIMARY KEY (schema_name, name));

-- bit columns are boolean: 0/1 go in (assignment) and compare with them (operators below).
UPDATE pg_catalog.pg_cast SET castcontext = 'a'
 WHERE castcontext = 'e' AND ((castsource = 'int4'::regtype AND casttarget = 'bool'::regtype)
    OR (castsource = 'bool'::regtype AND casttarget = 'int4'::regtype));

CREATE OR REPLACE FUNCTION tsql.bool_int_eq(boolean, integer) RETURNS boolean LANGUAGE sql IMMUTABLE AS 'SELECT $1 = ($2 <> 0)';
CREATE OR REPLACE FUNCTION tsql.bool_int_ne(boolean, integer) RETURNS boolean LANGUAGE sql IMMUTABLE AS 'SELECT $1 <> ($2 <> 0)';
CREATE OR REPLACE FUNCTION tsql.int_bool_eq(integer, boolean) RETURNS boolean LANGUAGE sql IMMUTABLE AS 'SELECT ($1 <> 0) = $2';
CREATE OR REPLACE FUNCTION tsql.int_bool_ne(integer, boolean) RETURNS boolean LANGUAGE sql IMMUTABLE AS 'SELECT ($1 <> 0) <> $2';
CREATE OR REPLACE FUNCTION tsql.concat_op(text, text) RETURNS tsql.citext LANGUAGE sql IMMUTABLE AS 'SELECT ($1 || $2)::tsql.citext';
DO $$ BEGIN
  IF NOT EXISTS (SELECT 1 FROM pg_operator o JOIN pg_namespace n ON n.oid = o.oprnamespace WHERE n.nspname = 'tsql' AND o.oprname = '+') THEN
    CREATE OPERATOR tsql.+ (LEFTARG = text, RIGHTARG = text, FUNCTION = tsql.concat_op);
    CREATE OPERATOR tsql.= (LEFTARG = boolean, RIGHTARG = integer, FUNCTION = tsql.bool_int_eq);
    CREATE OPERATOR tsql.<> (LEFTARG = boolean, RIGHTARG = integer, FUNCTION = tsql.bool_int_ne);
    CREATE OPERATOR tsql.= (LEFTARG = integer, RIGHTARG = boolean, FUNCTION = tsql.int_bool_eq);
    CREATE OPERATOR tsql.<> (LEFTARG = integer, RIGHTARG = boolean, FUNCTION = tsql.int_bool_ne);
  END IF;
END $$;

-- A bit (boolean) also orders against a number, as T-SQL reads it as 0 or 1.
CREATE OR REPLACE FUNCTION tsql.bool_int_gt(boolean, integer) RETURNS boolean LANGUAGE sql IMMUTABLE AS 'SELECT $1::integer > $2';
CREATE OR REPLACE FUNCTION tsql.bool_int_lt(boolean, integer) RETURNS boolean LANGUAGE sql IMMUTABLE AS 'SELECT $1::integer < $2';
CREATE OR REPLACE FUNCTION tsql.bool_int_ge(boolean, integer) RETURNS boolean LANGUAGE sql IMMUTABLE AS 'SELECT $1::integer >= $2';
CREATE OR REPLACE FUNCTION tsql.bool_int_le(boolean, integer) RETURNS boolean LANGUAGE sql IMMUTABLE AS 'SELECT $1::integer <= $2';
DO $$ BEGIN
  IF NOT EXISTS (SELECT 1 FROM pg_operator o JOIN pg_namespace n ON n.oid = o.oprnamespace WHERE n.nspname = 'tsql' AND o.oprname = '>' AND o.oprleft = 'boolean'::regtype) THEN
    CREATE OPERATOR tsql.> (LEFTARG = boolean, RIGHTARG = integer, FUNCTION = tsql.bool_int_gt);
    CREATE OPERATOR tsql.< (LEFTARG = boolean, RIGHTARG = integer, FUNCTION = tsql.bool_int_lt);
    CREATE OPERATOR tsql.>= (LEFTARG = boolean, RIGHTARG = integer, FUNCTION = tsql.bool_int_ge);
    CREATE OPERATOR tsql.<= (LEFTARG = boolean, RIGHTARG = integer, FUNCTION = tsql.bool_int_le);
  END IF;
END $$;

-- COUNT and SUM(int) return int as in T-SQL.
-- SUM(int) returns int as in T-SQL (COUNT is cast to int by the stand-in).
DROP AGGREGATE IF EXISTS tsql.count(*);
DROP AGGREGATE IF EXISTS tsql.count(anyelement);
CREATE OR REPLACE AGGREGATE tsql.sum(integer) (SFUNC = int4pl, STYPE = integer);

-- A string compared with a number is read as a number, as T-SQL converts it ('' is 0).
CREATE OR REPLACE FUNCTION tsql.to_num(text) RETURNS numeric LANGUAGE sql IMMUTABLE AS $$SELECT CASE WHEN trim($1) = '' THEN 0 ELSE trim($1)::numeric END$$;
CREATE OR REPLACE FUNCTION tsql.text_num_eq(tsql.citext, numeric) RETURNS boolean LANGUAGE sql IMMUTABLE AS 'SELECT tsql.to_num($1::text) = $2';
CREATE OR REPLACE FUNCTION tsql.text_num_ne(tsql.citext, numeric) RETURNS boolean LANGUAGE sql IMMUTABLE AS 'SELECT tsql.to_num($1::text) <> $2';
CREATE OR REPLACE FUNCTION tsql.num_text_eq(numeric, tsql.citext) RETURNS boolean LANGUAGE sql IMMUTABLE AS 'SELECT $1 = tsql.to_num($2::text)';
CREATE OR REPLACE FUNCTION tsql.num_text_ne(numeric, tsql.citext) RETURNS boolean LANGUAGE sql IMMUTABLE AS 'SELECT $1 <> tsql.to_num($2::text)';
DO $$ BEGIN
  IF NOT EXISTS (SELECT 1 FROM pg_operator o JOIN pg_namespace n ON n.oid = o.oprnamespace WHERE n.nspname = 'tsql' AND o.oprname = '=' AND o.oprleft = 'tsql.citext'::regtype AND o.oprright = 'numeric'::regtype) THEN
    CREATE OPERATOR tsql.= (LEFTARG = tsql.citext, RIGHTARG = numeric, FUNCTION = tsql.text_num_eq);
    CREATE OPERATOR tsql.<> (LEFTARG = tsql.citext, RIGHTARG = numeric, FUNCTION = tsql.text_num_ne);
    CREATE OPERATOR tsql.= (LEFTARG = numeric, RIGHTARG = tsql.citext, FUNCTION = tsql.num_text_eq);
    CREATE OPERATOR tsql.<> (LEFTARG = numeric, RIGHTARG = tsql.citext, FUNCTION = tsql.num_text_ne);
  END IF;
END $$;

-- ISNULL: the first argument's type; '' for a number is 0 as in T-SQL.
CREATE OR REPLACE FUNCTION tsql.isnull(anycompatible, anycompatible) RETURNS anycompatible LANGUAGE sql IMMUTABLE AS 'SELECT coalesce($1, $2)';
CREATE OR REPLACE FUNCTION tsql.isnull(text, text) RETURNS tsql.citext LANGUAGE sql IMMUTABLE AS 'SELECT coalesce($1, $2)::tsql.citext';
CREATE OR REPLACE FUNCTION tsql.isnull(integer, text) RETURNS integer LANGUAGE sql IMMUTABLE AS $$SELECT coalesce($1, CASE WHEN trim($2) = '' THEN 0 ELSE $2::integer END)$$;
CREATE OR REPLACE FUNCTION tsql.isnull(bigint, text) RETURNS bigint LANGUAGE sql IMMUTABLE AS $$SELECT coalesce($1, CASE WHEN trim($2) = '' THEN 0 ELSE $2::bigint END)$$;
CREATE OR REPLACE FUNCTION tsql.isnull(smallint, text) RETURNS smallint LANGUAGE sql IMMUTABLE AS $$SELECT coalesce($1, CASE WHEN trim($2) = '' THEN 0 ELSE $2::smallint END)$$;
CREATE OR REPLACE FUNCTION tsql.isnull(numeric, text) RETURNS numeric LANGUAGE sql IMMUTABLE AS $$SELECT coalesce($1, CASE WHEN trim($2) = '' THEN 0 ELSE $2::numeric END)$$;
CREATE OR REPLACE FUNCTION tsql.isnull(double precision, text) RETURNS double precision LANGUAGE sql IMMUTABLE AS $$SELECT coalesce($1, CASE WHEN trim($2) = '' THEN 0 ELSE $2::double precision END)$$;
CREATE OR REPLACE FUNCTION tsql.isnull(boolean, integer) RETURNS boolean LANGUAGE sql IMMUTABLE AS 'SELECT coalesce($1, $2 <> 0)';
CREATE OR REPLACE FUNCTION tsql.isnull(timestamp, text) RETURNS timestamp LANGUAGE sql STABLE AS $$SELECT coalesce($1, CASE WHEN trim($2) = '' THEN timestamp '1900-01-01' ELSE $2::timestamp END)$$;

-- String functions give case-insensitive text, as every string is under a CI collation.
CREATE OR REPLACE FUNCTION tsql.len(text) RETURNS integer LANGUAGE sql IMMUTABLE AS 'SELECT length(rtrim($1))';
CREATE OR REPLACE FUNCTION tsql.len(integer) RETURNS integer LANGUAGE sql IMMUTABLE AS 'SELECT length($1::text)';
CREATE OR REPLACE FUNCTION tsql.len(bigint) RETURNS integer LANGUAGE sql IMMUTABLE AS 'SELECT length($1::text)';
CREATE OR REPLACE FUNCTION tsql.len(numeric) RETURNS integer LANGUAGE sql IMMUTABLE AS 'SELECT length($1::text)';
CREATE OR REPLACE FUNCTION tsql.charindex(text, text) RETURNS integer LANGUAGE sql IMMUTABLE AS 'SELECT strpos(pg_catalog.lower($2), pg_catalog.lower($1))';
CREATE OR REPLACE FUNCTION tsql.charindex(text, text, integer) RETURNS integer LANGUAGE sql IMMUTABLE AS
  'SELECT CASE WHEN strpos(pg_catalog.lower(substr($2, greatest($3, 1))), pg_catalog.lower($1)) = 0 THEN 0 ELSE strpos(pg_catalog.lower(substr($2, greatest($3, 1))), pg_catalog.lower($1)) + greatest($3, 1) - 1 END';
CREATE OR REPLACE FUNCTION tsql.left(text, integer) RETURNS tsql.citext LANGUAGE sql IMMUTABLE AS 'SELECT pg_catalog.left($1, $2)::tsql.citext';
CREATE OR REPLACE FUNCTION tsql.right(text, integer) RETURNS tsql.citext LANGUAGE sql IMMUTABLE AS 'SELECT pg_catalog.right($1, $2)::tsql.citext';
CREATE OR REPLACE FUNCTION tsql.upper(text) RETURNS tsql.citext LANGUAGE sql IMMUTABLE AS 'SELECT pg_catalog.upper($1)::tsql.citext';
CREATE OR REPLACE FUNCTION tsql.lower(text) RETURNS tsql.citext LANGUAGE sql IMMUTABLE AS 'SELECT pg_catalog.lower($1)::tsql.citext';
CREATE OR REPLACE FUNCTION tsql.ltrim(text) RETURNS tsql.citext LANGUAGE sql IMMUTABLE AS 'SELECT pg_catalog.ltrim($1, '' '')::tsql.citext';
CREATE OR REPLACE FUNCTION tsql.rtrim(text) RETURNS tsql.citext LANGUAGE sql IMMUTABLE AS 'SELECT pg_catalog.rtrim($1, '' '')::tsql.citext';
CREATE OR REPLACE FUNCTION tsql.substring(text, integer, integer) RETURNS tsql.citext LANGUAGE sql IMMUTABLE AS
  'SELECT pg_catalog.substr($1, greatest($2, 1), greatest($3 + least($2, 1) - 1, 0))::tsql.citext';
CREATE OR REPLACE FUNCTION tsql.replace(text, text, text) RETURNS tsql.citext LANGUAGE sql IMMUTABLE AS 'SELECT pg_catalog.replace($1, $2, $3)::tsql.citext';
CREATE OR REPLACE FUNCTION tsql.str(double precision, integer DEFAULT 10, integer DEFAULT 0) RETURNS tsql.citext LANGUAGE sql IMMUTABLE AS
  'SELECT lpad(round($1::numeric, $3)::text, $2)::tsql.citext';
CREATE OR REPLACE FUNCTION tsql.round(double precision, integer) RETURNS double precision LANGUAGE sql IMMUTABLE AS 'SELECT round($1::numeric, $2)::double precision';
CREATE OR REPLACE FUNCTION tsql.round(double precision, integer, integer) RETURNS double precision LANGUAGE sql IMMUTABLE AS
  'SELECT CASE WHEN $3 = 0 THEN round($1::numeric, $2) ELSE trunc($1::numeric, $2) END::double precision';
CREATE OR REPLACE FUNCTION tsql.round(numeric, integer, integer) RETURNS numeric LANGUAGE sql IMMUTABLE AS
  'SELECT CASE WHEN $3 = 0 THEN round($1, $2) ELSE trunc($1, $2) END';
CREATE OR REPLACE FUNCTION tsql.getdate() RETURNS timestamp(3) LANGUAGE sql STABLE AS 'SELECT localtimestamp(3)';
CREATE OR REPLACE FUNCTION tsql.newid() RETURNS uuid LANGUAGE sql VOLATILE AS 'SELECT gen_random_uuid()';
CREATE OR REPLACE FUNCTION tsql.year(timestamp) RETURNS integer LANGUAGE sql IMMUTABLE AS 'SELECT extract(year FROM $1)::integer';
CREATE OR REPLACE FUNCTION tsql.month(timestamp) RETURNS integer LANGUAGE sql IMMUTABLE AS 'SELECT extract(month FROM $1)::integer';
CREATE OR REPLACE FUNCTION tsql.day(timestamp) RETURNS integer LANGUAGE sql IMMUTABLE AS 'SELECT extract(day FROM $1)::integer';
CREATE OR REPLACE FUNCTION tsql.fulltextserviceproperty(text) RETURNS integer LANGUAGE sql IMMUTABLE AS 'SELECT 0';

-- CAST/CONVERT targets (the stand-in writes CAST(x AS int) as tsql.to_int(x), CONVERT(varchar, x, 103) as tsql.to_str(x, 103)).
CREATE OR REPLACE FUNCTION tsql.to_int(text) RETURNS integer LANGUAGE sql IMMUTABLE AS $$SELECT CASE WHEN trim($1) = '' THEN 0 ELSE trunc(trim($1)::numeric)::integer END$$;
CREATE OR REPLACE FUNCTION tsql.to_int(integer) RETURNS integer LANGUAGE sql IMMUTABLE AS 'SELECT $1';
CREATE OR REPLACE FUNCTION tsql.to_int(bigint) RETURNS integer LANGUAGE sql IMMUTABLE AS 'SELECT $1::integer';
CREATE OR REPLACE FUNCTION tsql.to_int(numeric) RETURNS integer LANGUAGE sql IMMUTABLE AS 'SELECT trunc($1)::integer';
CREATE OR REPLACE FUNCTION tsql.to_int(double precision) RETURNS integer LANGUAGE sql IMMUTABLE AS 'SELECT trunc($1)::integer';
CREATE OR REPLACE FUNCTION tsql.to_int(boolean) RETURNS integer LANGUAGE sql IMMUTABLE AS 'SELECT $1::integer';
CREATE OR REPLACE FUNCTION tsql.to_float(text) RETURNS double precision LANGUAGE sql IMMUTABLE AS 'SELECT tsql.to_num($1)::double precision';
-- A blank string parameter (sent as text) stored in a number column is 0, as T-SQL converts it.
DO $$ BEGIN
  IF NOT EXISTS (SELECT 1 FROM pg_cast WHERE castsource = 'text'::regtype AND casttarget = 'integer'::regtype) THEN
    CREATE CAST (text AS integer) WITH FUNCTION tsql.to_int(text) AS ASSIGNMENT;
  END IF;
  IF NOT EXISTS (SELECT 1 FROM pg_cast WHERE castsource = 'text'::regtype AND casttarget = 'double precision'::regtype) THEN
    CREATE CAST (text AS double precision) WITH FUNCTION tsql.to_float(text) AS ASSIGNMENT;
  END IF;
END $$;

CREATE OR REPLACE FUNCTION tsql.date_format(integer) RETURNS text LANGUAGE sql IMMUTABLE AS $$
  SELECT CASE $1 WHEN 103 THEN 'DD/MM/YYYY' WHEN 3 THEN 'DD/MM/YY' WHEN 104 THEN 'DD.MM.YYYY' WHEN 4 THEN 'DD.MM.YY'
    WHEN 105 THEN 'DD-MM-YYYY' WHEN 5 THEN 'DD-MM-YY' WHEN 101 THEN 'MM/DD/YYYY' WHEN 1 THEN 'MM/DD/YY'
    WHEN 112 THEN 'YYYYMMDD' WHEN 12 THEN 'YYMMDD' WHEN 23 THEN 'YYYY-MM-DD' WHEN 108 THEN 'HH24:MI:SS' WHEN 8 THEN 'HH24:MI:SS'
    WHEN 120 THEN 'YYYY-MM-DD HH24:MI:SS' WHEN 20 THEN 'YYYY-MM-DD HH24:MI:SS'
    WHEN 121 THEN 'YYYY-MM-DD HH24:MI:SS.MS' WHEN 21 THEN 'YYYY-MM-DD HH24:MI:SS.MS' WHEN 126 THEN 'YYYY-MM-DD"T"HH24:MI:SS.MS'
    WHEN 113 THEN 'DD Mon YYYY HH24:MI:SS:MS' ELSE 'Mon FMDD YYYY FMHH12:MIAM' END $$;
CREATE OR REPLACE FUNCTION tsql.to_str(text, integer) RETURNS tsql.citext LANGUAGE sql IMMUTABLE AS 'SELECT $1::tsql.citext';
CREATE OR REPLACE FUNCTION tsql.to_str(timestamp, integer) RETURNS tsql.citext LANGUAGE sql IMMUTABLE AS 'SELECT to_char($1, tsql.date_format($2))::tsql.citext';
CREATE OR REPLACE FUNCTION tsql.to_str(date, integer) RETURNS tsql.citext LANGUAGE sql IMMUTABLE AS 'SELECT to_char($1, tsql.date_format($2))::tsql.citext';
CREATE OR REPLACE FUNCTION tsql.to_str(integer, integer) RETURNS tsql.citext LANGUAGE sql IMMUTABLE AS 'SELECT $1::text::tsql.citext';
CREATE OR REPLACE FUNCTION tsql.to_str(bigint, integer) RETURNS tsql.citext LANGUAGE sql IMMUTABLE AS 'SELECT $1::text::tsql.citext';
CREATE OR REPLACE FUNCTION tsql.to_str(numeric, integer) RETURNS tsql.citext LANGUAGE sql IMMUTABLE AS 'SELECT $1::text::tsql.citext';
CREATE OR REPLACE FUNCTION tsql.to_str(double precision, integer) RETURNS tsql.citext LANGUAGE sql IMMUTABLE AS 'SELECT $1::text::tsql.citext';
CREATE OR REPLACE FUNCTION tsql.to_str(boolean, integer) RETURNS tsql.citext LANGUAGE sql IMMUTABLE AS $$SELECT CASE WHEN $1 THEN '1' WHEN NOT $1 THEN '0' END::tsql.citext$$;
CREATE OR REPLACE FUNCTION tsql.to_str(uuid, integer) RETURNS tsql.citext LANGUAGE sql IMMUTABLE AS 'SELECT pg_catalog.upper($1::text)::tsql.citext';
CREATE OR REPLACE FUNCTION tsql.to_datetime(text, integer) RETURNS timestamp(3) LANGUAGE sql STABLE AS $$
  SELECT CASE WHEN $1 IS NULL THEN NULL WHEN trim($1) = '' THEN timestamp '1900-01-01'
    WHEN $2 IN (103, 3, 104, 4, 105, 5) AND trim($1) ~ '^\d{1,2}[/.-]\d{1,2}[/.-]\d{2,4}$' THEN to_timestamp(trim($1), 'DD/MM/YYYY')::timestamp
    WHEN $2 IN (101, 1) THEN to_timestamp(trim($1), 'MM/DD/YYYY')::timestamp
    ELSE trim($1)::timestamp END $$;
CREATE OR REPLACE FUNCTION tsql.to_datetime(timestamp, integer) RETURNS timestamp(3) LANGUAGE sql IMMUTABLE AS 'SELECT $1';
CREATE OR REPLACE FUNCTION tsql.to_datetime(date, integer) RETURNS timestamp(3) LANGUAGE sql IMMUTABLE AS 'SELECT $1::timestamp';

-- Names of databases and objects.
CREATE OR REPLACE FUNCTION tsql.db_name() RETURNS tsql.citext LANGUAGE sql STABLE AS
  'SELECT coalesce((SELECT name FROM tsql.databases WHERE pg_catalog.lower(name::text) = current_schema()::text), current_schema()::tsql.citext)';
CREATE OR REPLACE FUNCTION tsql.db_name(integer) RETURNS tsql.citext LANGUAGE sql STABLE AS 'SELECT name FROM tsql.databases WHERE database_id = $1';
CREATE OR REPLACE FUNCTION tsql.db_id() RETURNS integer LANGUAGE sql STABLE AS 'SELECT database_id FROM tsql.databases WHERE pg_catalog.lower(name::text) = current_schema()::text';
CREATE OR REPLACE FUNCTION tsql.db_id(text) RETURNS integer LANGUAGE sql STABLE AS 'SELECT database_id FROM tsql.databases WHERE name = $1::tsql.citext';
CREATE OR REPLACE FUNCTION tsql.quotename(text) RETURNS tsql.citext LANGUAGE sql IMMUTABLE AS $$SELECT ('[' || pg_catalog.replace($1, ']', ']]') || ']')::tsql.citext$$;
-- PARSENAME: part n from the right (1 = object, 2 = schema, 3 = database) of a name with [..] or ".." quoting.
CREATE OR REPLACE FUNCTION tsql.parsename(text, integer) RETURNS tsql.citext LANGUAGE plpgsql IMMUTABLE AS $$
DECLARE parts text[] := '{}'; cur text := ''; i int := 1; c text; q text := NULL;
BEGIN
  IF $1 IS NULL THEN RETURN NULL; END IF;
  WHILE i <= length($1) LOOP
    c := substr($1, i, 1);
    IF q IS NOT NULL THEN
      IF c = q THEN
        IF substr($1, i + 1, 1) = q THEN cur := cur || c; i := i + 1; ELSE q := NULL; END IF;
      ELSE cur := cur || c; END IF;
    ELSIF c = '[' THEN q := ']';
    ELSIF c = '"' THEN q := '"';
    ELSIF c = '.' THEN parts := parts || cur; cur := '';
    ELSE cur := cur || c; END IF;
    i := i + 1;
  END LOOP;
  parts := parts || cur;
  IF $2 < 1 OR $2 > array_length(parts, 1) OR array_length(parts, 1) > 4 THEN RETURN NULL; END IF;
  RETURN nullif(parts[array_length(parts, 1) - $2 + 1], '')::tsql.citext;
END $$;
CREATE OR REPLACE FUNCTION tsql.object_id(text, text DEFAULT NULL) RETURNS integer LANGUAGE sql STABLE AS $$
  SELECT c.oid::integer FROM pg_class c JOIN pg_namespace n ON n.oid = c.relnamespace
   WHERE n.nspname = coalesce(pg_catalog.lower(tsql.parsename($1, 3)::text), current_schema()::text)
     AND c.relname = pg_catalog.left(pg_catalog.lower(tsql.parsename($1, 1)::text), 63) AND c.relkind IN ('r', 'v', 'p')
     AND ($2 IS NULL OR ($2 = 'U' AND c.relkind IN ('r', 'p')) OR ($2 = 'V' AND c.relkind = 'v')) $$;
CREATE OR REPLACE FUNCTION tsql.object_name(integer, integer DEFAULT NULL) RETURNS tsql.citext LANGUAGE sql STABLE AS
  $$SELECT coalesce(obj_description($1::oid, 'pg_class'), relname::text)::tsql.citext FROM pg_class WHERE oid = $1::oid$$;
CREATE OR REPLACE FUNCTION tsql.object_schema_name(integer, integer DEFAULT NULL) RETURNS tsql.citext LANGUAGE sql STABLE AS
  $$SELECT 'dbo'::tsql.citext FROM pg_class WHERE oid = $1::oid$$;

-- Identity columns follow the largest value after explicit inserts (IDENTITY_INSERT, bulk copy, RESTORE).
CREATE OR REPLACE FUNCTION tsql.resync_identity(regclass) RETURNS void LANGUAGE plpgsql AS $$
DECLARE a record; m bigint;
BEGIN
  FOR a IN SELECT attname FROM pg_attribute WHERE attrelid = $1 AND attidentity <> '' AND NOT attisdropped LOOP
    EXECUTE format('SELECT max(%I) FROM %s', a.attname, $1) INTO m;
    IF m IS NOT NULL THEN
      PERFORM setval(pg_get_serial_sequence($1::text, a.attname), m, true);
    END IF;
  END LOOP;
END $$;

-- Catalog views. The original spelling of a name is kept as the comment on the table or column
-- ('Name|type' on columns, written by the stand-in when it creates them).
CREATE OR REPLACE FUNCTION tsql.orig_name(text, text) RETURNS tsql.citext LANGUAGE sql IMMUTABLE AS
  $$SELECT coalesce(nullif(split_part(coalesce($1, ''), '|', 1), ''), $2)::tsql.citext$$;
CREATE OR REPLACE VIEW tsql.sys_databases AS
  SELECT d.name, d.database_id, d.create_date, 0::smallint AS state, 'ONLINE'::tsql.citext AS state_desc,
         100::smallint AS compatibility_level, 'Latin1_General_CI_AS'::tsql.citext AS collation_name
    FROM tsql.databases d;
CREATE OR REPLACE VIEW tsql.sysdatabases AS
  SELECT d.name, d.database_id::smallint AS dbid, d.create_date AS crdate,
         ((SELECT value FROM tsql.settings WHERE key = 'datadir') || '/' || d.name || '.mdf')::tsql.citext AS filename
    FROM tsql.databases d;
CREATE OR REPLACE VIEW tsql.sys_master_files AS
  SELECT d.database_id, f.file_id, f.type, f.type_desc,
         (d.name || f.suffix)::tsql.citext AS name,
         ((SELECT value FROM tsql.settings WHERE key = 'datadir') || '/' || d.name || f.suffix || f.ext)::tsql.citext AS physical_name,
         0::smallint AS state, 'ONLINE'::tsql.citext AS state_desc,
         coalesce((SELECT (sum(pg_total_relation_size(c.oid)) / 8192)::integer FROM pg_class c JOIN pg_namespace n ON n.oid = c.relnamespace
                    WHERE n.nspname = pg_catalog.lower(d.name::text) AND f.type = 0), 0) AS size
    FROM tsql.databases d
   CROSS JOIN (VALUES (1, 0::smallint, 'ROWS'::tsql.citext, '', '.mdf'), (2, 1::smallint, 'LOG'::tsql.citext, '_log', '.ldf')) AS f(file_id, type, type_desc, suffix, ext);
CREATE OR REPLACE VIEW tsql.sys_objects AS
  SELECT tsql.orig_name(obj_description(c.oid, 'pg_class'), c.relname) AS name, c.oid::integer AS object_id, 1 AS schema_id,
         (CASE c.relkind WHEN 'v' THEN 'V' ELSE 'U' END)::tsql.citext AS type,
         (CASE c.relkind WHEN 'v' THEN 'VIEW' ELSE 'USER_TABLE' END)::tsql.citext AS type_desc,
         localtimestamp(3) AS create_date
    FROM pg_class c JOIN pg_namespace n ON n.oid = c.relnamespace
   WHERE n.nspname = current_schema() AND c.relkind IN ('r', 'v', 'p');
CREATE OR REPLACE VIEW tsql.sys_tables AS SELECT * FROM tsql.sys_objects WHERE type = 'U';
CREATE OR REPLACE VIEW tsql.sys_views AS SELECT * FROM tsql.sys_objects WHERE type = 'V';
CREATE OR REPLACE VIEW tsql.sysobjects AS SELECT name, object_id AS id, type AS xtype, type, 1 AS uid, create_date AS crdate FROM tsql.sys_objects;
CREATE OR REPLACE VIEW tsql.sys_columns AS
  SELECT a.attrelid::integer AS object_id, tsql.orig_name(col_description(a.attrelid, a.attnum), a.attname) AS name,
         a.attnum::integer AS column_id, NOT a.attnotnull AS is_nullable, a.attidentity <> '' AS is_identity
    FROM pg_attribute a JOIN pg_class c ON c.oid = a.attrelid JOIN pg_namespace n ON n.oid = c.relnamespace
   WHERE n.nspname = current_schema() AND c.relkind IN ('r', 'v', 'p') AND a.attnum > 0 AND NOT a.attisdropped;
-- INFORMATION_SCHEMA.TABLES and .COLUMNS of the database whose schema is $1: the views read the
-- current database, db.INFORMATION_SCHEMA.TABLES / .COLUMNS (Translator.Name) a named one.
CREATE OR REPLACE FUNCTION tsql.information_schema_tables_of(text)
  RETURNS TABLE (table_catalog tsql.citext, table_schema tsql.citext, table_name tsql.citext, table_type tsql.citext) LANGUAGE sql STABLE SET search_path = pg_catalog, tsql AS $$
  SELECT coalesce((SELECT d.name FROM tsql.databases d WHERE pg_catalog.lower(d.name::text) = $1), $1::tsql.citext), 'dbo'::tsql.citext,
         tsql.orig_name(obj_description(c.oid, 'pg_class'), c.relname),
         (CASE c.relkind WHEN 'v' THEN 'VIEW' ELSE 'BASE TABLE' END)::tsql.citext
    FROM pg_class c JOIN pg_namespace n ON n.oid = c.relnamespace
   WHERE n.nspname = $1 AND c.relkind IN ('r', 'v', 'p') $$;
CREATE OR REPLACE FUNCTION tsql.information_schema_columns_of(text)
  RETURNS TABLE (table_catalog tsql.citext, table_schema tsql.citext, table_name tsql.citext, column_name tsql.citext, ordinal_position integer,
                 column_default tsql.citext, is_nullable tsql.citext, data_type tsql.citext) LANGUAGE sql STABLE SET search_path = pg_catalog, tsql AS $$
  SELECT coalesce((SELECT d.name FROM tsql.databases d WHERE pg_catalog.lower(d.name::text) = $1), $1::tsql.citext), 'dbo'::tsql.citext,
         tsql.orig_name(obj_description(c.oid, 'pg_class'), c.relname),
         tsql.orig_name(col_description(c.oid, a.attnum), a.attname),
         a.attnum::integer, pg_get_expr(ad.adbin, ad.adrelid)::tsql.citext,
         (CASE WHEN a.attnotnull THEN 'NO' ELSE 'YES' END)::tsql.citext,
         coalesce(nullif(split_part(split_part(col_description(c.oid, a.attnum), '|', 2), '(', 1), ''), format_type(a.atttypid, NULL))::tsql.citext
    FROM pg_attribute a JOIN pg_class c ON c.oid = a.attrelid JOIN pg_namespace n ON n.oid = c.relnamespace
    LEFT JOIN pg_attrdef ad ON ad.adrelid = a.attrelid AND ad.adnum = a.attnum
   WHERE n.nspname = $1 AND c.relkind IN ('r', 'v', 'p') AND a.attnum > 0 AND NOT a.attisdropped $$;
DROP VIEW IF EXISTS tsql.information_schema_tables, tsql.information_schema_columns;
CREATE VIEW tsql.information_schema_tables AS SELECT * FROM tsql.information_schema_tables_of(current_schema()::text);
CREATE VIEW tsql.information_schema_columns AS SELECT * FROM tsql.information_schema_columns_of(current_schema()::text);
COMMENT ON COLUMN tsql.information_schema_tables.table_catalog IS 'TABLE_CATALOG|nvarchar(128)';
COMMENT ON COLUMN tsql.information_schema_tables.table_schema IS 'TABLE_SCHEMA|nvarchar(128)';
COMMENT ON COLUMN tsql.information_schema_tables.table_name IS 'TABLE_NAME|nvarchar(128)';
COMMENT ON COLUMN tsql.information_schema_tables.table_type IS 'TABLE_TYPE|varchar(10)';
COMMENT ON COLUMN tsql.information_schema_columns.table_catalog IS 'TABLE_CATALOG|nvarchar(128)';
COMMENT ON COLUMN tsql.information_schema_columns.table_schema IS 'TABLE_SCHEMA|nvarchar(128)';
COMMENT ON COLUMN tsql.information_schema_columns.table_name IS 'TABLE_NAME|nvarchar(128)';
COMMENT ON COLUMN tsql.information_schema_columns.column_name IS 'COLUMN_NAME|nvarchar(128)';
COMMENT ON COLUMN tsql.information_schema_columns.ordinal_position IS 'ORDINAL_POSITION|int';
COMMENT ON COLUMN tsql.information_schema_columns.column_default IS 'COLUMN_DEFAULT|nvarchar(4000)';
COMMENT ON COLUMN tsql.information_schema_columns.is_nullable IS 'IS_NULLABLE|varchar(3)';
COMMENT ON COLUMN tsql.information_schema_columns.data_type IS 'DATA_TYPE|nvarchar(128)';

-- Licence rows: the remote database holds none and none may be made (the licence checks stay in
-- force). Every table named Licenze_Sblocchi refuses INSERT and UPDATE, by any path (statements,
-- bulk copy, BULK INSERT, RESTORE).
CREATE OR REPLACE FUNCTION tsql.refuse_licence_rows() RETURNS trigger LANGUAGE plpgsql AS $$
BEGIN
  RAISE EXCEPTION USING ERRCODE = '42501',
    MESSAGE = format('The %s permission was denied on the object ''Licenze_Sblocchi'', database ''%s'', schema ''dbo''.', TG_OP, TG_TABLE_SCHEMA);
END $$;
CREATE OR REPLACE FUNCTION tsql.guard_licence_table(regclass) RETURNS void LANGUAGE plpgsql AS $$
BEGIN
  IF NOT EXISTS (SELECT 1 FROM pg_trigger WHERE tgrelid = $1 AND tgname = 'refuse_licence_rows') THEN
    EXECUTE format('CREATE TRIGGER refuse_licence_rows BEFORE INSERT OR UPDATE ON %s FOR EACH ROW EXECUTE FUNCTION tsql.refuse_licence_rows()', $1);
  END IF;
END $$;
CREATE OR REPLACE FUNCTION tsql.guard_licence_tables() RETURNS event_trigger LANGUAGE plpgsql AS $$
DECLARE r record;
BEGIN
  FOR r IN SELECT objid FROM pg_event_trigger_ddl_commands() WHERE object_type = 'table' LOOP
    IF (SELECT relname FROM pg_class WHERE oid = r.objid) = 'licenze_sblocchi' THEN
      PERFORM tsql.guard_licence_table(r.objid::regclass);
    END IF;
  END LOOP;
END $$;
DO $$ BEGIN
  IF NOT EXISTS (SELECT 1 FROM pg_event_trigger WHERE evtname = 'tsql_guard_licence_tables') THEN
    CREATE EVENT TRIGGER tsql_guard_licence_tables ON ddl_command_end WHEN TAG IN ('CREATE TABLE', 'SELECT INTO', 'CREATE TABLE AS')
      EXECUTE FUNCTION tsql.guard_licence_tables();
  END IF;
END $$;
SELECT tsql.guard_licence_table(oid) FROM pg_class WHERE relname = 'licenze_sblocchi' AND relkind = 'r';
