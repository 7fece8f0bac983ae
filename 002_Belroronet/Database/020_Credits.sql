-- Person credits: the credits a person holds (title and comment each), listed and edited in the
-- credits grid of AddPersonForm and PersonCreditForm through STPListPersonCredit; the grid's
-- adapter writes its rows back to PersonCreditTbl (the procedure names it as its base table).

CREATE TABLE IF NOT EXISTS PersonCreditTbl (
    ID                serial        PRIMARY KEY,
    FK_AccountsysCode integer       NOT NULL REFERENCES CodeMNGDWNTbl (AccountSysCode) ON DELETE CASCADE,
    Title             varchar(200)  NOT NULL,
    Comment           varchar(4000)
);

CREATE OR REPLACE FUNCTION STPListPersonCredit(AccountSysCode integer) RETURNS SETOF PersonCreditTbl AS $$
    SELECT * FROM PersonCreditTbl WHERE FK_AccountsysCode = $1 ORDER BY ID
$$ LANGUAGE sql;
COMMENT ON FUNCTION STPListPersonCredit(integer) IS 'base table: PersonCreditTbl';
