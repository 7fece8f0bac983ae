-- Procedures of the account groups (AccountsFrm).

-- RETURN: the highest account group code in use.
CREATE OR REPLACE FUNCTION STPLastUsedCode0() RETURNS integer AS $$
    SELECT coalesce(max(AccountSysCode0), 0) FROM CodeMNGUPTbl
$$ LANGUAGE sql;

-- RETURN: 1 when the account group holds accounts, else 0.
CREATE OR REPLACE FUNCTION STPHasUpAccountChild(Code0 integer) RETURNS integer AS $$
    SELECT CASE WHEN EXISTS (SELECT 1 FROM CodeMNGDWNTbl d WHERE d.FK_AccountSysCode0 = $1) THEN 1 ELSE 0 END
$$ LANGUAGE sql;

-- Voucher rows of persons waiting to be sent to the visitors' Android service (DataProvider).
CREATE TABLE IF NOT EXISTS ChangeDocDetailTbl (
    Syscode           serial  PRIMARY KEY,
    Fk_AccountSyscode integer NOT NULL,
    IsUpDated         boolean NOT NULL DEFAULT false,
    isDeleteOnServer  boolean NOT NULL DEFAULT false
);

-- Table type of @Input: the ids of the rows sent.
DO $$ BEGIN
    CREATE TYPE IdList AS (Id integer);
EXCEPTION WHEN duplicate_object THEN NULL;
END $$;

-- Marks the rows of @Input as sent.
CREATE OR REPLACE FUNCTION STPUpdatePersonDocRowIsupdate(Input IdList[]) RETURNS void AS $$
    UPDATE ChangeDocDetailTbl SET IsUpDated = true WHERE Syscode IN (SELECT i.Id FROM unnest($1) i)
$$ LANGUAGE sql;
