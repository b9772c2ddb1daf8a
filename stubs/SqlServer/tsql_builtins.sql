-- Stand-in for SQL Server's built-in functions and implicit conversions, made in PostgreSQL 15.
-- Loaded first into every admission database (src/Database/create-db.sh), before src/Database/*.sql.
-- The T-SQL rewriter (stubs/SqlServer/TSqlRewriter.vb) leaves these calls as written and PostgreSQL finds them here.

create schema if not exists dbo;
set search_path = dbo;

-- nvarchar compares without regard to case, as SQL Server's default collation does: the schema maps nvarchar to citext.
create extension if not exists citext schema dbo;

-- bit columns are boolean; SQL Server writes them with 0/1 (SET Lock = 0, VALUES (..., 1)): let an integer be assigned to a boolean.
update pg_catalog.pg_cast set castcontext = 'a'
 where castsource = 'integer'::regtype and casttarget = 'boolean'::regtype;

-- ... and compares them with 0/1 (WHERE Lock = 0, isnull(Da_nhap_hoc,0) = 1).
create function dbo.bit_eq_int(boolean, integer) returns boolean language sql immutable as 'select $1 = ($2 <> 0)';
create function dbo.bit_ne_int(boolean, integer) returns boolean language sql immutable as 'select $1 <> ($2 <> 0)';
create function dbo.int_eq_bit(integer, boolean) returns boolean language sql immutable as 'select ($1 <> 0) = $2';
create function dbo.int_ne_bit(integer, boolean) returns boolean language sql immutable as 'select ($1 <> 0) <> $2';
create operator dbo.= (leftarg = boolean, rightarg = integer, function = dbo.bit_eq_int, commutator = operator(dbo.=), negator = operator(dbo.<>));
create operator dbo.<> (leftarg = boolean, rightarg = integer, function = dbo.bit_ne_int, commutator = operator(dbo.<>), negator = operator(dbo.=));
create operator dbo.= (leftarg = integer, rightarg = boolean, function = dbo.int_eq_bit, commutator = operator(dbo.=), negator = operator(dbo.<>));
create operator dbo.<> (leftarg = integer, rightarg = boolean, function = dbo.int_ne_bit, commutator = operator(dbo.<>), negator = operator(dbo.=));

-- + on text joins strings; NULL + text gives NULL as in SQL Server.
create function dbo.text_plus(text, text) returns text language sql immutable strict as 'select $1 || $2';
create operator dbo.+ (leftarg = text, rightarg = text, function = dbo.text_plus);

-- ISNULL(a, b): the type of a; b converted to it (bit/int, number/''; text/number is quoted by the rewriter).
create function dbo.isnull(anycompatible, anycompatible) returns anycompatible language sql immutable as 'select coalesce($1, $2)';
create function dbo.isnull(boolean, integer) returns boolean language sql immutable as 'select coalesce($1, $2 <> 0)';
create function dbo.isnull(integer, boolean) returns integer language sql immutable as 'select coalesce($1, $2::int)';
create function dbo.isnull(double precision, text) returns double precision language sql immutable as 'select coalesce($1, nullif($2, '''')::double precision, 0)';
create function dbo.isnull(integer, text) returns integer language sql immutable as 'select coalesce($1, nullif($2, '''')::integer, 0)';

-- Strings
create function dbo.len(text) returns integer language sql immutable as 'select length(rtrim($1))';
create function dbo.charindex(text, text) returns integer language sql immutable as 'select strpos(lower($2), lower($1))';
create function dbo.charindex(text, text, integer) returns integer language sql immutable as
  'select case when strpos(lower(substr($2, greatest($3, 1))), lower($1)) = 0 then 0 else strpos(lower(substr($2, greatest($3, 1))), lower($1)) + greatest($3, 1) - 1 end';

-- Dates
create function dbo.getdate() returns timestamp language sql stable as 'select localtimestamp';
create function dbo.year(timestamp) returns integer language sql immutable as 'select extract(year from $1)::int';
create function dbo.month(timestamp) returns integer language sql immutable as 'select extract(month from $1)::int';
create function dbo.day(timestamp) returns integer language sql immutable as 'select extract(day from $1)::int';
-- DATEDIFF(unit, a, b): the number of unit boundaries crossed from a to b (the rewriter passes the unit as text).
create function dbo.datediff(unit text, a timestamp, b timestamp) returns integer language sql immutable as $$
  select case lower(unit)
    when 'year' then extract(year from b)::int - extract(year from a)::int
    when 'yy' then extract(year from b)::int - extract(year from a)::int
    when 'month' then (extract(year from b)::int * 12 + extract(month from b)::int) - (extract(year from a)::int * 12 + extract(month from a)::int)
    when 'mm' then (extract(year from b)::int * 12 + extract(month from b)::int) - (extract(year from a)::int * 12 + extract(month from a)::int)
    when 'day' then (b::date - a::date)
    when 'dd' then (b::date - a::date)
    when 'hour' then (extract(epoch from date_trunc('hour', b) - date_trunc('hour', a)) / 3600)::int
    when 'minute' then (extract(epoch from date_trunc('minute', b) - date_trunc('minute', a)) / 60)::int
    when 'mi' then (extract(epoch from date_trunc('minute', b) - date_trunc('minute', a)) / 60)::int
    when 'second' then extract(epoch from date_trunc('second', b) - date_trunc('second', a))::int
    when 'ss' then extract(epoch from date_trunc('second', b) - date_trunc('second', a))::int
  end $$;
create function dbo.datediff(unit text, a time, b time) returns integer language sql immutable as
  'select dbo.datediff(unit, (date ''2000-01-01'' + a)::timestamp, (date ''2000-01-01'' + b)::timestamp)';
create function dbo.dateadd(unit text, n integer, d timestamp) returns timestamp language sql immutable as $$
  select case lower(unit)
    when 'year' then d + make_interval(years => n)
    when 'month' then d + make_interval(months => n)
    when 'day' then d + make_interval(days => n)
    when 'dd' then d + make_interval(days => n)
    when 'week' then d + make_interval(weeks => n)
    when 'hour' then d + make_interval(hours => n)
    when 'minute' then d + make_interval(mins => n)
    when 'second' then d + make_interval(secs => n)
  end $$;

-- @@IDENTITY / SCOPE_IDENTITY(): the last identity value made in this session (NULL before any).
create function dbo.tsql_identity() returns bigint language plpgsql volatile as $$
begin
    return lastval();
exception when others then
    return null;
end $$;

-- CONVERT(INT, x): SQL Server drops a number's fraction (PostgreSQL's cast rounds), reads text and bit too.
create function dbo.tsql_int(double precision) returns integer language sql immutable as 'select trunc($1)::int';
create function dbo.tsql_int(numeric) returns integer language sql immutable as 'select trunc($1)::int';
create function dbo.tsql_int(integer) returns integer language sql immutable as 'select $1';
create function dbo.tsql_int(bigint) returns integer language sql immutable as 'select $1::int';
create function dbo.tsql_int(boolean) returns integer language sql immutable as 'select $1::int';
create function dbo.tsql_int(text) returns integer language sql immutable as 'select trunc(trim($1)::numeric)::int';
