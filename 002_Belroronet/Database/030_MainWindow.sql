-- What the main window reads while it opens (MainForm's Load, the code it calls and its timers'
-- first tick): the reminders (Scadule), the banks of the cheque print menu (CheckInBeHesabPrint).

-- Reminders one user sends another (Scadule): due on DateS (shamsi) at TimeS; Viwed once the
-- receiver has seen it, Finished once done.
CREATE TABLE IF NOT EXISTS ScaduleTbl (
    SysCode          serial        PRIMARY KEY,
    DateS            varchar(10)   NOT NULL,
    TimeS            timestamp     NOT NULL,
    Title            varchar(400),
    Comment          varchar(4000),
    UserID           integer       NOT NULL,
    ReceiveUserID    integer       NOT NULL,
    DocCode          integer       NOT NULL DEFAULT 0,
    FK_PersonID      integer       NOT NULL DEFAULT 0,
    FK_GoodSysCode   integer       NOT NULL DEFAULT 0,
    SysDate          timestamp     NOT NULL DEFAULT LOCALTIMESTAMP(3),
    ShamsiSysDate    varchar(10),
    Finished         boolean       NOT NULL DEFAULT false,
    FinishSysDate    timestamp,
    FinishShamsiDate varchar(10),
    FinishUserId     integer       NOT NULL DEFAULT 0,
    IsForward        boolean       NOT NULL DEFAULT false,
    Viwed            boolean       NOT NULL DEFAULT false
);

-- The banks (accounts of group 4) the user's security level may see.
CREATE OR REPLACE FUNCTION STPListBankName(userSecLevel integer) RETURNS TABLE (AccountSysCode integer, Title varchar) AS $$
    SELECT d.AccountSysCode, d.Title FROM CodeMNGDWNTbl d
    WHERE d.FK_AccountSysCode0 = 4 AND d.SecurLevel <= coalesce($1, 0) ORDER BY d.Title
$$ LANGUAGE sql;
