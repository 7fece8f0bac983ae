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

-- What the parameter dialog (GetParameterValueFRM, asked by CustomCommand.SmartFill) shows for a
-- parameter: a default value or one the program fills itself (todaydate, usersecurity, yearid),
-- the editor (date, miladidate, personcode, visitorcode, goodcode, projectcode, persongroup1/2;
-- empty: by its type) and its caption. StpName '' holds what every procedure's parameter of that
-- name gets; a procedure's own row comes first.
CREATE TABLE IF NOT EXISTS ParameterInfoTBL (
    StpName         varchar(200) NOT NULL DEFAULT '',
    ParameterName   varchar(200) NOT NULL,
    ParameterValue  varchar(400),
    ParameterEditor varchar(50)  NOT NULL DEFAULT '',
    Description     varchar(400),
    PRIMARY KEY (StpName, ParameterName)
);

INSERT INTO ParameterInfoTBL (StpName, ParameterName, ParameterValue, ParameterEditor, Description) VALUES
    ('', '__yearid', 'yearid', '', 'Fiscal year'),
    ('', 'usersecuritylevel', 'usersecurity', '', 'Security level'),
    ('', 'usersecLevel', 'usersecurity', '', 'Security level'),
    ('', '__startdate', NULL, 'date', 'From date'),
    ('', '__enddate', NULL, 'date', 'To date')
ON CONFLICT (StpName, ParameterName) DO NOTHING;

-- The parameters of a procedure that the dialog asks for or the program fills itself (those
-- ParameterInfoTBL names), or with OutPutOnly its output parameters (not the columns of the rows
-- it returns): name with '@', SQL Server type name, value, editor and caption.
DROP FUNCTION IF EXISTS StpListParameter(varchar, boolean);
CREATE OR REPLACE FUNCTION StpListParameter(StpName varchar, OutPutOnly boolean DEFAULT false)
RETURNS TABLE (PARAMETER_NAME varchar, DATA_TYPE varchar, PARAMETER_VALUE varchar, PARAMETER_EDITOR varchar,
               PARAMETER_describtion varchar) AS $$
    SELECT ('@' || p.parameter_name)::varchar,
           (CASE p.data_type
                WHEN 'integer' THEN 'int' WHEN 'smallint' THEN 'smallint' WHEN 'bigint' THEN 'bigint'
                WHEN 'real' THEN 'real' WHEN 'double precision' THEN 'float' WHEN 'numeric' THEN 'money'
                WHEN 'boolean' THEN 'bit' WHEN 'character varying' THEN 'nvarchar' WHEN 'text' THEN 'nvarchar'
                WHEN 'timestamp without time zone' THEN 'datetime' WHEN 'date' THEN 'date' WHEN 'bytea' THEN 'varbinary'
                ELSE p.data_type END)::varchar,
           i.ParameterValue,
           coalesce(i.ParameterEditor,
                    CASE WHEN p.data_type LIKE 'timestamp%' THEN 'miladidate'
                         WHEN p.data_type = 'character varying' AND lower(p.parameter_name) LIKE '%date' THEN 'date'
                         ELSE '' END)::varchar,
           coalesce(i.Description, trim(both '_' from p.parameter_name))::varchar
    FROM information_schema.routines r
    JOIN information_schema.parameters p ON p.specific_schema = r.specific_schema AND p.specific_name = r.specific_name
    LEFT JOIN LATERAL (SELECT true AS Named, x.ParameterValue, nullif(x.ParameterEditor, '') AS ParameterEditor, x.Description
                       FROM ParameterInfoTBL x
                       WHERE lower(x.ParameterName) = lower(p.parameter_name)
                         AND (x.StpName = '' OR lower(x.StpName) = lower(r.routine_name))
                       ORDER BY x.StpName DESC LIMIT 1) i ON true
    WHERE r.routine_schema = 'public' AND lower(r.routine_name) = lower(trim(both '[]' from $1)) AND p.parameter_name IS NOT NULL
      AND CASE WHEN coalesce($2, false) THEN p.parameter_mode IN ('OUT', 'INOUT')
                    AND NOT (SELECT f.proretset FROM pg_proc f WHERE f.oid = substring(r.specific_name FROM '_(\d+)$')::oid)
               ELSE p.parameter_mode = 'IN' AND i.Named END
    ORDER BY p.ordinal_position
$$ LANGUAGE sql STABLE;
