-- Parameters of a procedure, as AutoUpdateTable.GetStpParameter reads them (SQL Server's
-- INFORMATION_SCHEMA.PARAMETERS: name with '@', SQL Server type name, maximum length).
CREATE OR REPLACE FUNCTION STPGetParameter(StpName varchar)
RETURNS TABLE (PARAMETER_NAME varchar, DATA_TYPE varchar, CHARACTER_MAXIMUM_LENGTH integer) AS $$
    SELECT ('@' || p.parameter_name)::varchar,
           (CASE p.data_type
                WHEN 'integer' THEN 'int' WHEN 'smallint' THEN 'smallint' WHEN 'bigint' THEN 'bigint'
                WHEN 'real' THEN 'real' WHEN 'double precision' THEN 'float' WHEN 'numeric' THEN 'money'
                WHEN 'boolean' THEN 'bit' WHEN 'character varying' THEN 'nvarchar' WHEN 'text' THEN 'nvarchar'
                WHEN 'timestamp without time zone' THEN 'datetime' WHEN 'date' THEN 'date' WHEN 'bytea' THEN 'varbinary'
                ELSE p.data_type END)::varchar,
           CASE WHEN p.data_type IN ('character varying', 'text') THEN coalesce(p.character_maximum_length, 4000) END
    FROM information_schema.routines r
    JOIN information_schema.parameters p ON p.specific_schema = r.specific_schema AND p.specific_name = r.specific_name
    WHERE r.routine_schema = 'public' AND lower(r.routine_name) = lower(trim(both '[]' from $1))
      AND p.parameter_mode IN ('IN', 'INOUT') AND p.parameter_name IS NOT NULL
    ORDER BY p.ordinal_position
$$ LANGUAGE sql STABLE;
