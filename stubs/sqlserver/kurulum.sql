-- Stands in for SQL Server: the functions, operators and casts of T-SQL that PostgreSQL can hold,
-- loaded once by baslat.sh (as superuser) into the database galberex. Veritabani.Cevir rewrites the rest.

SET client_min_messages = warning;

-- + joins strings
CREATE OR REPLACE FUNCTION tsql_birles(text, text) RETURNS text LANGUAGE sql IMMUTABLE AS 'SELECT $1 || $2';
DROP OPERATOR IF EXISTS + (text, text);
CREATE OPERATOR + (LEFTARG = text, RIGHTARG = text, FUNCTION = tsql_birles);

-- bit columns are boolean: they take 0 and 1 and compare with them
UPDATE pg_cast SET castcontext = 'a'
 WHERE (castsource, casttarget) IN (('integer'::regtype, 'boolean'::regtype), ('boolean'::regtype, 'integer'::regtype));
CREATE OR REPLACE FUNCTION tsql_bit_esit(boolean, integer) RETURNS boolean LANGUAGE sql IMMUTABLE AS 'SELECT $1 = ($2 <> 0)';
CREATE OR REPLACE FUNCTION tsql_bit_esit(integer, boolean) RETURNS boolean LANGUAGE sql IMMUTABLE AS 'SELECT $2 = ($1 <> 0)';
CREATE OR REPLACE FUNCTION tsql_bit_farkli(boolean, integer) RETURNS boolean LANGUAGE sql IMMUTABLE AS 'SELECT $1 <> ($2 <> 0)';
CREATE OR REPLACE FUNCTION tsql_bit_farkli(integer, boolean) RETURNS boolean LANGUAGE sql IMMUTABLE AS 'SELECT $2 <> ($1 <> 0)';
DROP OPERATOR IF EXISTS = (boolean, integer);
DROP OPERATOR IF EXISTS = (integer, boolean);
DROP OPERATOR IF EXISTS <> (boolean, integer);
DROP OPERATOR IF EXISTS <> (integer, boolean);
CREATE OPERATOR = (LEFTARG = boolean, RIGHTARG = integer, FUNCTION = tsql_bit_esit, COMMUTATOR = =, NEGATOR = <>);
CREATE OPERATOR = (LEFTARG = integer, RIGHTARG = boolean, FUNCTION = tsql_bit_esit, COMMUTATOR = =, NEGATOR = <>);
CREATE OPERATOR <> (LEFTARG = boolean, RIGHTARG = integer, FUNCTION = tsql_bit_farkli, COMMUTATOR = <>, NEGATOR = =);
CREATE OPERATOR <> (LEFTARG = integer, RIGHTARG = boolean, FUNCTION = tsql_bit_farkli, COMMUTATOR = <>, NEGATOR = =);

-- text compared with a number is read as a number, as SQL Server converts it
CREATE OR REPLACE FUNCTION tsql_metin_sayi_esit(text, numeric) RETURNS boolean LANGUAGE sql IMMUTABLE AS 'SELECT $1::numeric = $2';
CREATE OR REPLACE FUNCTION tsql_metin_sayi_esit(numeric, text) RETURNS boolean LANGUAGE sql IMMUTABLE AS 'SELECT $1 = $2::numeric';
CREATE OR REPLACE FUNCTION tsql_metin_sayi_farkli(text, numeric) RETURNS boolean LANGUAGE sql IMMUTABLE AS 'SELECT $1::numeric <> $2';
CREATE OR REPLACE FUNCTION tsql_metin_sayi_farkli(numeric, text) RETURNS boolean LANGUAGE sql IMMUTABLE AS 'SELECT $1 <> $2::numeric';
DROP OPERATOR IF EXISTS = (text, numeric);
DROP OPERATOR IF EXISTS = (numeric, text);
DROP OPERATOR IF EXISTS <> (text, numeric);
DROP OPERATOR IF EXISTS <> (numeric, text);
CREATE OPERATOR = (LEFTARG = text, RIGHTARG = numeric, FUNCTION = tsql_metin_sayi_esit, COMMUTATOR = =, NEGATOR = <>);
CREATE OPERATOR = (LEFTARG = numeric, RIGHTARG = text, FUNCTION = tsql_metin_sayi_esit, COMMUTATOR = =, NEGATOR = <>);
CREATE OPERATOR <> (LEFTARG = text, RIGHTARG = numeric, FUNCTION = tsql_metin_sayi_farkli, COMMUTATOR = <>, NEGATOR = =);
CREATE OPERATOR <> (LEFTARG = numeric, RIGHTARG = text, FUNCTION = tsql_metin_sayi_farkli, COMMUTATOR = <>, NEGATOR = =);
-- text into a number, date or bit column: '' is 0 (a date 1900-01-01), a time alone ('10:20:30') falls on 1900-01-01,
-- the rest is read as the type reads it (dates day first); Cevir gives the quoted values written by INSERT and UPDATE the type text
CREATE OR REPLACE FUNCTION tsql_metin_int(text) RETURNS integer LANGUAGE sql IMMUTABLE AS $$ SELECT CASE WHEN btrim($1) = '' THEN 0 ELSE int4in(textout($1)) END $$;
CREATE OR REPLACE FUNCTION tsql_metin_bigint(text) RETURNS bigint LANGUAGE sql IMMUTABLE AS $$ SELECT CASE WHEN btrim($1) = '' THEN 0 ELSE int8in(textout($1)) END $$;
CREATE OR REPLACE FUNCTION tsql_metin_smallint(text) RETURNS smallint LANGUAGE sql IMMUTABLE AS $$ SELECT CASE WHEN btrim($1) = '' THEN 0::smallint ELSE int2in(textout($1)) END $$;
CREATE OR REPLACE FUNCTION tsql_metin_numeric(text) RETURNS numeric LANGUAGE sql IMMUTABLE AS $$ SELECT CASE WHEN btrim($1) = '' THEN 0 ELSE numeric_in(textout($1), 0, -1) END $$;
CREATE OR REPLACE FUNCTION tsql_metin_float(text) RETURNS double precision LANGUAGE sql IMMUTABLE AS $$ SELECT CASE WHEN btrim($1) = '' THEN 0 ELSE float8in(textout($1)) END $$;
CREATE OR REPLACE FUNCTION tsql_metin_bit(text) RETURNS boolean LANGUAGE sql IMMUTABLE AS $$
  SELECT CASE WHEN btrim($1) = '' THEN false WHEN lower(btrim($1)) IN ('true', 'false') THEN lower(btrim($1)) = 'true'
              ELSE numeric_in(textout($1), 0, -1) <> 0 END $$;
CREATE OR REPLACE FUNCTION tsql_metin_tarih(text) RETURNS timestamp LANGUAGE sql STABLE AS $$
  SELECT CASE WHEN btrim($1) = '' THEN timestamp '1900-01-01'
              WHEN $1 ~ '^\s*\d{1,2}:\d{1,2}(:\d{1,2}([.,]\d*)?)?\s*([AaPp][Mm])?\s*$' THEN timestamp_in(textout('1900-01-01 ' || btrim($1)), 0, -1)
              ELSE timestamp_in(textout($1), 0, -1) END $$;
DO $$
DECLARE k text; h text[];
BEGIN
  FOREACH k IN ARRAY ARRAY['text', 'varchar'] LOOP
    FOREACH h SLICE 1 IN ARRAY ARRAY[['integer', 'tsql_metin_int'], ['bigint', 'tsql_metin_bigint'], ['smallint', 'tsql_metin_smallint'],
        ['numeric', 'tsql_metin_numeric'], ['double precision', 'tsql_metin_float'], ['boolean', 'tsql_metin_bit'], ['timestamp', 'tsql_metin_tarih']] LOOP
      EXECUTE format('DROP CAST IF EXISTS (%s AS %s)', k, h[1]);
      EXECUTE format('CREATE CAST (%s AS %s) WITH FUNCTION %s(text) AS ASSIGNMENT', k, h[1], h[2]);
    END LOOP;
  END LOOP;
END $$;

CREATE OR REPLACE FUNCTION isnull(anycompatible, anycompatible) RETURNS anycompatible LANGUAGE sql IMMUTABLE AS 'SELECT coalesce($1, $2)';
CREATE OR REPLACE FUNCTION isnull(boolean, integer) RETURNS boolean LANGUAGE sql IMMUTABLE AS 'SELECT coalesce($1, $2 <> 0)';
CREATE OR REPLACE FUNCTION iif(boolean, anycompatible, anycompatible) RETURNS anycompatible LANGUAGE sql IMMUTABLE AS 'SELECT CASE WHEN $1 THEN $2 ELSE $3 END';
CREATE OR REPLACE FUNCTION getdate() RETURNS timestamp LANGUAGE sql STABLE AS 'SELECT localtimestamp';
CREATE OR REPLACE FUNCTION len(text) RETURNS integer LANGUAGE sql IMMUTABLE AS 'SELECT length(rtrim($1))';
CREATE OR REPLACE FUNCTION charindex(text, text) RETURNS integer LANGUAGE sql IMMUTABLE AS 'SELECT strpos($2, $1)';
CREATE OR REPLACE FUNCTION str(double precision) RETURNS text LANGUAGE sql IMMUTABLE AS 'SELECT lpad(round($1)::text, 10)';
CREATE OR REPLACE FUNCTION round(double precision, integer) RETURNS double precision LANGUAGE sql IMMUTABLE AS 'SELECT round($1::numeric, $2)::double precision';
CREATE OR REPLACE FUNCTION scope_identity() RETURNS numeric LANGUAGE sql VOLATILE AS 'SELECT lastval()::numeric';
CREATE OR REPLACE FUNCTION year(timestamp) RETURNS integer LANGUAGE sql IMMUTABLE AS 'SELECT extract(year FROM $1)::integer';
CREATE OR REPLACE FUNCTION month(timestamp) RETURNS integer LANGUAGE sql IMMUTABLE AS 'SELECT extract(month FROM $1)::integer';
CREATE OR REPLACE FUNCTION day(timestamp) RETURNS integer LANGUAGE sql IMMUTABLE AS 'SELECT extract(day FROM $1)::integer';

-- date-part words: Cevir turns DATEADD(day, ...) into dateadd('day', ...)
CREATE OR REPLACE FUNCTION tsql_kisim(text) RETURNS text LANGUAGE sql IMMUTABLE AS $$
  SELECT CASE lower($1)
    WHEN 'yy' THEN 'year' WHEN 'yyyy' THEN 'year' WHEN 'qq' THEN 'quarter' WHEN 'q' THEN 'quarter'
    WHEN 'mm' THEN 'month' WHEN 'm' THEN 'month' WHEN 'dy' THEN 'dayofyear' WHEN 'y' THEN 'dayofyear'
    WHEN 'dd' THEN 'day' WHEN 'd' THEN 'day' WHEN 'wk' THEN 'week' WHEN 'ww' THEN 'week'
    WHEN 'dw' THEN 'weekday' WHEN 'w' THEN 'weekday' WHEN 'hh' THEN 'hour' WHEN 'mi' THEN 'minute'
    WHEN 'n' THEN 'minute' WHEN 'ss' THEN 'second' WHEN 's' THEN 'second' WHEN 'ms' THEN 'millisecond'
    ELSE lower($1) END $$;

CREATE OR REPLACE FUNCTION dateadd(text, double precision, timestamp) RETURNS timestamp LANGUAGE sql IMMUTABLE AS $$
  SELECT CASE tsql_kisim($1)
    WHEN 'year' THEN $3 + make_interval(years => trunc($2)::integer)
    WHEN 'quarter' THEN $3 + make_interval(months => 3 * trunc($2)::integer)
    WHEN 'month' THEN $3 + make_interval(months => trunc($2)::integer)
    WHEN 'week' THEN $3 + make_interval(weeks => trunc($2)::integer)
    WHEN 'hour' THEN $3 + make_interval(hours => trunc($2)::integer)
    WHEN 'minute' THEN $3 + make_interval(mins => trunc($2)::integer)
    WHEN 'second' THEN $3 + make_interval(secs => trunc($2))
    WHEN 'millisecond' THEN $3 + make_interval(secs => trunc($2) / 1000)
    ELSE $3 + make_interval(days => trunc($2)::integer) END $$;

-- DATEDIFF counts the boundaries crossed, as SQL Server does
CREATE OR REPLACE FUNCTION datediff(text, timestamp, timestamp) RETURNS integer LANGUAGE sql IMMUTABLE AS $$
  SELECT (CASE tsql_kisim($1)
    WHEN 'year' THEN extract(year FROM $3) - extract(year FROM $2)
    WHEN 'quarter' THEN (extract(year FROM $3) - extract(year FROM $2)) * 4 + extract(quarter FROM $3) - extract(quarter FROM $2)
    WHEN 'month' THEN (extract(year FROM $3) - extract(year FROM $2)) * 12 + extract(month FROM $3) - extract(month FROM $2)
    WHEN 'week' THEN ((date_trunc('day', $3)::date - extract(dow FROM $3)::integer) - (date_trunc('day', $2)::date - extract(dow FROM $2)::integer)) / 7
    WHEN 'hour' THEN floor(extract(epoch FROM date_trunc('hour', $3) - date_trunc('hour', $2)) / 3600)
    WHEN 'minute' THEN floor(extract(epoch FROM date_trunc('minute', $3) - date_trunc('minute', $2)) / 60)
    WHEN 'second' THEN floor(extract(epoch FROM date_trunc('second', $3) - date_trunc('second', $2)))
    WHEN 'millisecond' THEN floor(extract(epoch FROM $3 - $2) * 1000)
    ELSE $3::date - $2::date END)::integer $$;

-- weeks begin on Monday (DATEFIRST 1 of a Turkish login); week 1 holds 1 January
CREATE OR REPLACE FUNCTION datepart(text, timestamp) RETURNS integer LANGUAGE sql IMMUTABLE AS $$
  SELECT (CASE tsql_kisim($1)
    WHEN 'dayofyear' THEN extract(doy FROM $2)
    WHEN 'weekday' THEN extract(isodow FROM $2)
    WHEN 'week' THEN floor((extract(doy FROM $2) + extract(isodow FROM date_trunc('year', $2)) - 2) / 7) + 1
    WHEN 'millisecond' THEN floor(extract(milliseconds FROM $2)) - 1000 * floor(extract(second FROM $2))
    WHEN 'second' THEN floor(extract(second FROM $2))
    ELSE date_part(tsql_kisim($1), $2) END)::integer $$;
CREATE OR REPLACE FUNCTION week(timestamp) RETURNS integer LANGUAGE sql IMMUTABLE AS 'SELECT datepart(''week'', $1)';

-- CONVERT(varchar, tarih, stil): Cevir turns it into tsql_cevir(tarih, stil)
CREATE OR REPLACE FUNCTION tsql_cevir(timestamp, integer) RETURNS text LANGUAGE sql IMMUTABLE AS $$
  SELECT to_char($1, CASE $2
    WHEN 1 THEN 'MM/DD/YY' WHEN 101 THEN 'MM/DD/YYYY' WHEN 3 THEN 'DD/MM/YY' WHEN 103 THEN 'DD/MM/YYYY'
    WHEN 4 THEN 'DD.MM.YY' WHEN 104 THEN 'DD.MM.YYYY' WHEN 8 THEN 'HH24:MI:SS' WHEN 108 THEN 'HH24:MI:SS'
    WHEN 12 THEN 'YYMMDD' WHEN 112 THEN 'YYYYMMDD' WHEN 23 THEN 'YYYY-MM-DD'
    WHEN 21 THEN 'YYYY-MM-DD HH24:MI:SS.MS' WHEN 121 THEN 'YYYY-MM-DD HH24:MI:SS.MS'
    ELSE 'YYYY-MM-DD HH24:MI:SS' END) $$;

-- SET IDENTITY_INSERT t OFF: Cevir calls this so that the next id follows the ones written by hand
CREATE OR REPLACE PROCEDURE tsql_kimlik_esitle(tablo text) LANGUAGE plpgsql AS $$
DECLARE k text;
BEGIN
  FOR k IN SELECT attname FROM pg_attribute WHERE attrelid = tablo::regclass AND attidentity <> '' LOOP
    EXECUTE format('SELECT setval(pg_get_serial_sequence(%L, %L), coalesce(max(%I), 0) + 1, false) FROM %s', tablo, k, k, tablo::regclass);
  END LOOP;
END $$;

-- the table list that SQL Server keeps in sysobjects (xtype and type U: tables, V: views), compared ignoring case as there
-- (names are folded to lower case here, so the rules are not Turkish: VIEW1 is view1)
CREATE COLLATION IF NOT EXISTS tsql_ci (provider = icu, locale = 'und-u-ks-level2', deterministic = false);
CREATE OR REPLACE VIEW sysobjects AS
  SELECT c.relname::varchar COLLATE tsql_ci AS name, c.oid::integer AS id, CASE c.relkind WHEN 'v' THEN 'V' ELSE 'U' END::varchar COLLATE tsql_ci AS xtype,
         CASE c.relkind WHEN 'v' THEN 'V' ELSE 'U' END::varchar COLLATE tsql_ci AS type
    FROM pg_class c WHERE c.relnamespace = 'public'::regnamespace AND c.relkind IN ('r', 'v', 'p');
GRANT SELECT ON sysobjects TO PUBLIC;
-- and their columns (status 8: takes NULL)
CREATE OR REPLACE VIEW syscolumns AS
  SELECT a.attname::varchar AS name, a.attrelid::integer AS id, a.attnum::smallint AS colid, format_type(a.atttypid, a.atttypmod)::varchar AS type,
         CASE WHEN a.attnotnull THEN 0 ELSE 8 END::smallint AS status
    FROM pg_attribute a JOIN pg_class c ON c.oid = a.attrelid
   WHERE c.relnamespace = 'public'::regnamespace AND a.attnum > 0 AND NOT a.attisdropped;
GRANT SELECT ON syscolumns TO PUBLIC;

-- stored procedures: CREATE PROCEDURE keeps the T-SQL text here, EXEC runs it (Toplu.vb)
CREATE TABLE IF NOT EXISTS tsql_yordam (ad varchar(128) PRIMARY KEY, metin text NOT NULL);
GRANT ALL ON tsql_yordam TO PUBLIC;

-- STUFF(text, start, length, new): NULL where start lies outside the text, as SQL Server gives it
CREATE OR REPLACE FUNCTION stuff(text, integer, integer, text) RETURNS text LANGUAGE sql IMMUTABLE AS $$
  SELECT CASE WHEN $2 < 1 OR $2 > length($1) OR $3 < 0 THEN NULL ELSE overlay($1 PLACING coalesce($4, '') FROM $2 FOR $3) END $$;

-- { fn HOUR(x) }, MINUTE, SECOND of a date and time
CREATE OR REPLACE FUNCTION hour(timestamp) RETURNS integer LANGUAGE sql IMMUTABLE AS 'SELECT extract(hour FROM $1)::integer';
CREATE OR REPLACE FUNCTION minute(timestamp) RETURNS integer LANGUAGE sql IMMUTABLE AS 'SELECT extract(minute FROM $1)::integer';
CREATE OR REPLACE FUNCTION second(timestamp) RETURNS integer LANGUAGE sql IMMUTABLE AS 'SELECT floor(extract(second FROM $1))::integer';

-- a date plus a text (a_tarih + a_ctime, a_cdate + ' ' + a_ctime): the text is read as a date and time and added as SQL Server adds
-- two datetimes (its time of day, or its days since 1900-01-01)
CREATE OR REPLACE FUNCTION tsql_tarih_ekle(timestamp, text) RETURNS timestamp LANGUAGE sql STABLE AS $$ SELECT $1 + (tsql_metin_tarih($2) - timestamp '1900-01-01') $$;
DROP OPERATOR IF EXISTS + (timestamp, text);
CREATE OPERATOR + (LEFTARG = timestamp, RIGHTARG = text, FUNCTION = tsql_tarih_ekle);

-- text compared with a date: '' is 1900-01-01, a time alone falls on 1900-01-01 (Cevir gives such literals the type text)
DO $$
DECLARE o text[];
BEGIN
  FOREACH o SLICE 1 IN ARRAY ARRAY[['=', 'esit', '=', '<>'], ['<>', 'farkli', '<>', '='], ['<', 'kucuk', '>', '>='], ['>', 'buyuk', '<', '<='],
                                   ['<=', 'kucukesit', '>=', '>'], ['>=', 'buyukesit', '<=', '<']] LOOP
    EXECUTE format('CREATE OR REPLACE FUNCTION tsql_tarih_%s(timestamp, text) RETURNS boolean LANGUAGE sql STABLE AS ''SELECT $1 %s tsql_metin_tarih($2)''', o[2], o[1]);
    EXECUTE format('DROP OPERATOR IF EXISTS %s (timestamp, text)', o[1]);
    EXECUTE format('CREATE OPERATOR %s (LEFTARG = timestamp, RIGHTARG = text, FUNCTION = tsql_tarih_%s)', o[1], o[2]);
  END LOOP;
END $$;

-- a number written into a date column is that many days after 1900-01-01
CREATE OR REPLACE FUNCTION tsql_sayi_tarih(numeric) RETURNS timestamp LANGUAGE sql IMMUTABLE AS $$ SELECT timestamp '1900-01-01' + $1 * interval '1 day' $$;
CREATE OR REPLACE FUNCTION tsql_sayi_tarih(integer) RETURNS timestamp LANGUAGE sql IMMUTABLE AS $$ SELECT timestamp '1900-01-01' + $1 * interval '1 day' $$;
CREATE OR REPLACE FUNCTION tsql_sayi_tarih(double precision) RETURNS timestamp LANGUAGE sql IMMUTABLE AS $$ SELECT timestamp '1900-01-01' + $1 * interval '1 day' $$;
DROP CAST IF EXISTS (integer AS timestamp);
DROP CAST IF EXISTS (numeric AS timestamp);
DROP CAST IF EXISTS (double precision AS timestamp);
CREATE CAST (integer AS timestamp) WITH FUNCTION tsql_sayi_tarih(integer) AS ASSIGNMENT;
CREATE CAST (numeric AS timestamp) WITH FUNCTION tsql_sayi_tarih(numeric) AS ASSIGNMENT;
CREATE CAST (double precision AS timestamp) WITH FUNCTION tsql_sayi_tarih(double precision) AS ASSIGNMENT;

-- the server's counters (@@CONNECTIONS, @@TOTAL_READ, ...), from PostgreSQL's statistics; ticks are @@TIMETICKS microseconds
CREATE OR REPLACE FUNCTION tsql_sunucu(text) RETURNS bigint LANGUAGE sql STABLE AS $$
  SELECT (CASE lower($1)
    WHEN 'connections' THEN (SELECT sum(sessions) FROM pg_stat_database)
    WHEN 'max_connections' THEN current_setting('max_connections')::numeric
    WHEN 'cpu_busy' THEN (SELECT sum(active_time) FROM pg_stat_database) * 1000 / 31250
    WHEN 'idle' THEN greatest(0, extract(epoch FROM now() - pg_postmaster_start_time()) * 1000 - (SELECT sum(active_time) FROM pg_stat_database)) * 1000 / 31250
    WHEN 'io_busy' THEN (SELECT sum(blk_read_time + blk_write_time) FROM pg_stat_database) * 1000 / 31250
    WHEN 'timeticks' THEN 31250
    WHEN 'pack_received' THEN (SELECT sum(xact_commit + xact_rollback) FROM pg_stat_database)
    WHEN 'pack_sent' THEN (SELECT sum(tup_returned) FROM pg_stat_database)
    WHEN 'packet_errors' THEN (SELECT sum(sessions_abandoned) FROM pg_stat_database)
    WHEN 'total_read' THEN (SELECT sum(blks_read) FROM pg_stat_database)
    WHEN 'total_write' THEN (SELECT buffers_checkpoint + buffers_clean + buffers_backend FROM pg_stat_bgwriter)
    WHEN 'total_errors' THEN (SELECT sum(coalesce(checksum_failures, 0)) FROM pg_stat_database)
    WHEN 'trancount' THEN CASE WHEN pg_current_xact_id_if_assigned() IS NULL THEN 0 ELSE 1 END
    WHEN 'maxcharlen' THEN pg_encoding_max_length(pg_char_to_encoding(current_setting('server_encoding')))
    WHEN 'textsize' THEN 1073741823
    WHEN 'lock_timeout' THEN coalesce(nullif(pg_size_bytes(current_setting('lock_timeout')), 0), -1)
    WHEN 'dbts' THEN pg_snapshot_xmax(pg_current_snapshot())::text::numeric
    ELSE 0 END)::bigint $$;
CREATE OR REPLACE FUNCTION tsql_sunucu_metin(text) RETURNS text LANGUAGE sql STABLE AS $$
  SELECT CASE lower($1)
    WHEN 'language' THEN current_setting('lc_messages')
    WHEN 'servername' THEN coalesce(nullif(current_setting('cluster_name'), ''), host(inet_server_addr()), 'localhost')
    ELSE 'postgresql' END $$;

-- DROP VIEW as SQL Server runs it: the views built on the dropped one are not dropped with it; they keep their text and
-- work again once a view of that name is back. Here their text waits in tsql_gorunum and each CREATE VIEW builds again
-- those that can be built (Cevir sends DROP VIEW v as CALL tsql_gorunum_sil('v') and adds CALL tsql_gorunum_bagla()).
CREATE TABLE IF NOT EXISTS tsql_gorunum (ad text PRIMARY KEY, tanim text NOT NULL);
GRANT ALL ON tsql_gorunum TO PUBLIC;
CREATE OR REPLACE PROCEDURE tsql_gorunum_sil(v text) LANGUAGE plpgsql AS $$
BEGIN
  INSERT INTO tsql_gorunum (ad, tanim)
  WITH RECURSIVE bagli(oid) AS (
      SELECT r.ev_class FROM pg_depend d JOIN pg_rewrite r ON r.oid = d.objid WHERE d.refobjid = v::regclass AND r.ev_class <> d.refobjid
    UNION
      SELECT r.ev_class FROM pg_depend d JOIN pg_rewrite r ON r.oid = d.objid JOIN bagli b ON d.refobjid = b.oid WHERE r.ev_class <> d.refobjid)
  SELECT c.relname, pg_get_viewdef(c.oid) FROM pg_class c WHERE c.oid IN (SELECT oid FROM bagli) AND c.relkind = 'v'
  ON CONFLICT (ad) DO UPDATE SET tanim = excluded.tanim;
  EXECUTE 'DROP VIEW ' || v || ' CASCADE';
END $$;
CREATE OR REPLACE PROCEDURE tsql_gorunum_bagla() LANGUAGE plpgsql AS $$
DECLARE g record; yapilan int := 1;
BEGIN
  DELETE FROM tsql_gorunum WHERE to_regclass(quote_ident(ad)) IS NOT NULL;
  -- a view built on another waiting one comes in a later round
  WHILE yapilan > 0 LOOP
    yapilan := 0;
    FOR g IN SELECT * FROM tsql_gorunum LOOP
      BEGIN
        EXECUTE format('CREATE VIEW %I AS %s', g.ad, g.tanim);
        DELETE FROM tsql_gorunum WHERE ad = g.ad;
        yapilan := yapilan + 1;
      EXCEPTION WHEN OTHERS THEN NULL;
      END;
    END LOOP;
  END LOOP;
END $$;
