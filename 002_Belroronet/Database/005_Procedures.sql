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

-- The account groups (AccountsFrm, AccountSelectFrm, AccountUpCls) and the kinds they can be.
CREATE OR REPLACE FUNCTION STPListUpAccount() RETURNS TABLE (AccountSysCode0 integer, Title varchar, Kind integer,
    Private boolean, IsTafsilGroup boolean) AS $$
    SELECT u.AccountSysCode0, u.Title, u.Kind, u.Private, u.IsTafsilGroup FROM CodeMNGUPTbl u ORDER BY u.AccountSysCode0
$$ LANGUAGE sql;

-- The groups a general voucher adds plain rows of (DocumentForm's "more" menu): those without a
-- row kind of their own (persons, goods, costs, banks, cash, cheques, installments, invoices).
CREATE OR REPLACE FUNCTION stplistupaccountfordocument() RETURNS TABLE (AccountSysCode0 integer, Title varchar, Kind integer,
    Private boolean) AS $$
    SELECT u.AccountSysCode0, u.Title, u.Kind, u.Private FROM CodeMNGUPTbl u
    WHERE u.AccountSysCode0 > 12 ORDER BY u.AccountSysCode0
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION stplistupaccountkind() RETURNS TABLE (KindCode integer, KindTxt varchar) AS $$
    VALUES (1, 'دائم'::varchar), (2, 'موقت'::varchar), (3, 'انتظامی'::varchar)
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION STPGetUpAccount(AccountCode integer) RETURNS TABLE (AccountSysCode0 integer, Title varchar,
    Kind integer, Private boolean) AS $$
    SELECT u.AccountSysCode0, u.Title, u.Kind, u.Private FROM CodeMNGUPTbl u WHERE u.AccountSysCode0 = $1
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION STPCreateUpAccount(AccountCode integer, Kind integer, Title varchar, IsPrivate boolean DEFAULT false) RETURNS void AS $$
    INSERT INTO CodeMNGUPTbl (AccountSysCode0, Title, Kind, Private) VALUES ($1, $3, coalesce($2, 1), coalesce($4, false))
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION STPEditUpAccount(AccountCode integer, Kind integer, Title varchar, IsPrivate boolean DEFAULT NULL) RETURNS void AS $$
    UPDATE CodeMNGUPTbl SET Title = $3, Kind = coalesce($2, Kind), Private = coalesce($4, Private) WHERE AccountSysCode0 = $1
$$ LANGUAGE sql;

-- A group that holds accounts cannot be deleted (Msg 547, as a reference would refuse it).
CREATE OR REPLACE FUNCTION STPDeleteUpAccount(AccountCode integer) RETURNS void AS $$
BEGIN
    IF $1 < 100 OR EXISTS (SELECT 1 FROM CodeMNGDWNTbl d WHERE d.FK_AccountSysCode0 = $1) THEN
        RAISE EXCEPTION 'Msg 547: The DELETE statement conflicted with the REFERENCE constraint of account group %.', $1;
    END IF;
    DELETE FROM CodeMNGUPTbl WHERE AccountSysCode0 = $1;
END
$$ LANGUAGE plpgsql;

-- The accounts of a group (SubAccountsFrm), edited in place.
CREATE OR REPLACE FUNCTION STPListDownAccount(Code0 integer) RETURNS TABLE (AccountSysCode integer, FK_AccountSysCode0 integer,
    Title varchar, SecurLevel integer, CreditLimit numeric, BedehkarOnly boolean) AS $$
    SELECT d.AccountSysCode, d.FK_AccountSysCode0, d.Title, d.SecurLevel, d.CreditLimit, d.BedehkarOnly
    FROM CodeMNGDWNTbl d WHERE d.FK_AccountSysCode0 = $1 ORDER BY d.AccountSysCode
$$ LANGUAGE sql;
COMMENT ON FUNCTION STPListDownAccount(integer) IS 'base table: CodeMNGDWNTbl';
