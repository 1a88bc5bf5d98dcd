-- SQL Server stand-in: the T-SQL functions that the program's queries call and PostgreSQL lacks.
create function isnull(anycompatible, anycompatible) returns anycompatible as 'select coalesce($1, $2)' language sql immutable;
create function len(text) returns integer as 'select length(rtrim($1))' language sql immutable;
