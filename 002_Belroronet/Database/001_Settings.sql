-- Settings store of the program (MySetting.Sql*Setting) and the database's own clock.
-- Every file here can be loaded again over an existing database.

CREATE TABLE IF NOT EXISTS DataBaseSetting (
    UserId   integer       NOT NULL,
    KeyName  varchar(400)  NOT NULL,
    KeyValue varchar(4000),
    PRIMARY KEY (UserId, KeyName)
);

-- A key pattern of the program: '*' stands for any text.
CREATE OR REPLACE FUNCTION SettingPattern(Pattern varchar) RETURNS varchar AS $$
    SELECT replace(replace(replace(replace(lower(Pattern), '\', '\\'), '%', '\%'), '_', '\_'), '*', '%')
$$ LANGUAGE sql IMMUTABLE;

CREATE OR REPLACE FUNCTION stpcreatedatabasesetting(keyname varchar, keyvalue varchar, userid integer) RETURNS void AS $$
    INSERT INTO DataBaseSetting AS s (UserId, KeyName, KeyValue) VALUES ($3, lower($1), $2)
    ON CONFLICT (UserId, KeyName) DO UPDATE SET KeyValue = EXCLUDED.KeyValue
$$ LANGUAGE sql;

-- A user's own value, else the one every user shares (user 0): settings the program saves for all
-- users (e.g. the reminder texts) are read back as the current user's.
CREATE OR REPLACE FUNCTION stpGetdatabasesetting(keyname varchar, userid integer, OUT Keyvalue varchar) AS $$
    SELECT s.KeyValue FROM DataBaseSetting s WHERE s.UserId IN ($2, 0) AND s.KeyName = lower($1) ORDER BY s.UserId = $2 DESC LIMIT 1
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION STPDeleteDataBaseSetting(Pattern varchar, UserId integer) RETURNS void AS $$
    DELETE FROM DataBaseSetting s WHERE s.UserId = $2 AND s.KeyName LIKE SettingPattern($1)
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION STPCopyDataBaseSettingGroup(Pattern varchar, FromUserId integer, ToUserId integer) RETURNS void AS $$
    INSERT INTO DataBaseSetting AS s (UserId, KeyName, KeyValue)
    SELECT $3, f.KeyName, f.KeyValue FROM DataBaseSetting f WHERE f.UserId = $2 AND f.KeyName LIKE SettingPattern($1)
    ON CONFLICT (UserId, KeyName) DO UPDATE SET KeyValue = EXCLUDED.KeyValue
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION STPGetDBDate(OUT DBDate timestamp) AS $$
    SELECT LOCALTIMESTAMP(3)
$$ LANGUAGE sql;

-- The user id each connection of the program carries as its application name (0 when none).
CREATE OR REPLACE FUNCTION FunUserId() RETURNS integer AS $$
    SELECT CASE WHEN current_setting('application_name') ~ '^-?[0-9]+$' THEN current_setting('application_name')::integer ELSE 0 END
$$ LANGUAGE sql STABLE;

-- Messages of the program's own error numbers (SQL Server's sp_addmessage). A procedure raises one
-- as: RAISE EXCEPTION 'Msg %: %', number, text; the stand-in hands the number to the client.
CREATE TABLE IF NOT EXISTS DatabaseErrorMessages (
    Number integer PRIMARY KEY,
    Text   varchar(2000) NOT NULL
);

CREATE OR REPLACE FUNCTION STPDatabaseErrorMSGRegister() RETURNS void AS $$
    INSERT INTO DatabaseErrorMessages (Number, Text) VALUES (50202, 'This cheque has been used before.')
    ON CONFLICT (Number) DO NOTHING
$$ LANGUAGE sql;

-- Raises error Number with its registered message (or Detail when none is registered).
CREATE OR REPLACE FUNCTION RaiseProgramError(Number integer, Detail varchar DEFAULT '') RETURNS void AS $$
BEGIN
    RAISE EXCEPTION 'Msg %: %', Number,
        coalesce((SELECT m.Text FROM DatabaseErrorMessages m WHERE m.Number = RaiseProgramError.Number), Detail);
END
$$ LANGUAGE plpgsql;

-- Settings a new database holds. DatabaseVersion is the program's version (major.minor.build);
-- the toll and tax percents (Program.Avarez, Program.Maliat) are 0 until the settings form sets them.
INSERT INTO DataBaseSetting (UserId, KeyName, KeyValue) VALUES
    (0, 'databaseversion', '0.0.0.0'),
    (0, 'isfirsttimeappopen', 'True'),
    (0, 'program.avarez', '0'),
    (0, 'program.maliat', '0')
ON CONFLICT (UserId, KeyName) DO NOTHING;

-- The reminders a sale or a returned purchase on account makes (DocumentCls.CreateScadule; the
-- program settings change them): their titles, texts ({0} invoice serial, {1} date, {2} customer,
-- {3} voucher, {4} amount) and times.
INSERT INTO DataBaseSetting (UserId, KeyName, KeyValue) VALUES
    (0, 'style.scdsaletitlebox', 'Payment of sale invoice {0}'),
    (0, 'style.scdfollowsaletitlebox', 'Follow up the payment of sale invoice {0}'),
    (0, 'style.scdpaydatecommentbox', 'Invoice {0} of {1}, {2}, voucher {3}, amount {4}'),
    (0, 'style.scdfollowdatecommentbox', 'Invoice {0} of {1}, {2}, voucher {3}, amount {4}'),
    (0, 'style.scdmarjobetitlebox', 'Payment of returned purchase invoice {0}'),
    (0, 'style.scdfollowmrjobetitlebox', 'Follow up the payment of returned purchase invoice {0}'),
    (0, 'style.scdpaydatemarjobecommentbox', 'Invoice {0} of {1}, {2}, voucher {3}, amount {4}'),
    (0, 'style.scdfollowdatemarjobecommentbox', 'Invoice {0} of {1}, {2}, voucher {3}, amount {4}'),
    (0, 'style.scdpaytime', '09:00'),
    (0, 'style.scdfollowtime', '09:00'),
    (0, 'style.scdpaymarjobetime', '09:00'),
    (0, 'style.scdfollowmarjobetime', '09:00')
ON CONFLICT (UserId, KeyName) DO NOTHING;
