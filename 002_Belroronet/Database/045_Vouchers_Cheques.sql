-- Vouchers, cheques and installments: the records the special voucher rows keep beside their row of
-- DocDetailTbl (BankDocRow, CheckInDocRow and the rows that spend, return or clear a received
-- cheque, CheckOUTDocRow, GhestInDocRow), locking and merging vouchers (DocumentCls), the voucher
-- lists and ledgers of the main window, the due reminders, the trial balance, the opening balance
-- and the year closing.

-- A bank row's reference number and whether it was paid through a card terminal.
CREATE TABLE IF NOT EXISTS BankDetailTbl (
    Fk_DocDetailsyscode integer      PRIMARY KEY REFERENCES DocDetailTbl (Syscode) ON DELETE CASCADE,
    Number              varchar(100) NOT NULL DEFAULT '',
    IsPos               boolean      NOT NULL DEFAULT false
);

-- The banks a received cheque may be drawn on, and the states of its Sayadi inquiry.
CREATE TABLE IF NOT EXISTS InfoBankListForCheckInTBL (
    ID       serial       PRIMARY KEY,
    BankName varchar(200) NOT NULL
);
INSERT INTO InfoBankListForCheckInTBL (ID, BankName) VALUES
    (1, 'ملی'), (2, 'ملت'), (3, 'صادرات'), (4, 'تجارت'), (5, 'سپه'), (6, 'کشاورزی'), (7, 'مسکن'),
    (8, 'رفاه کارگران'), (9, 'پاسارگاد'), (10, 'پارسیان'), (11, 'سامان'), (12, 'اقتصاد نوین'), (13, 'شهر'),
    (14, 'سینا'), (15, 'دی'), (16, 'آینده'), (17, 'رسالت'), (18, 'قرض الحسنه مهر ایران'), (19, 'توسعه تعاون'),
    (20, 'پست بانک')
ON CONFLICT (ID) DO NOTHING;
SELECT setval(pg_get_serial_sequence('infobanklistforcheckintbl', 'id'), greatest(100, (SELECT max(ID) FROM InfoBankListForCheckInTBL)));

CREATE TABLE IF NOT EXISTS CheckInCreditStatusTBL (
    ID      integer       PRIMARY KEY,
    Title   varchar(100)  NOT NULL,
    Comment varchar(1000)
);
INSERT INTO CheckInCreditStatusTBL (ID, Title, Comment) VALUES
    (1, 'سفید', 'بدون چک برگشتی'),
    (2, 'زرد', 'یک چک برگشتی یا تا پنجاه میلیون ریال تعهد برگشتی'),
    (3, 'نارنجی', 'دو تا چهار چک برگشتی یا تا دویست میلیون ریال تعهد برگشتی'),
    (4, 'قهوه ای', 'پنج تا ده چک برگشتی یا تا پانصد میلیون ریال تعهد برگشتی'),
    (5, 'قرمز', 'بیش از ده چک برگشتی یا بیش از پانصد میلیون ریال تعهد برگشتی')
ON CONFLICT (ID) DO NOTHING;

-- Received cheques (CheckInDocRow): FK_DocSysCode is the cheque's voucher row. StatusID follows
-- CheckInDocRow.Status (1 received, 2 spent, 3 in the bank, 4 cleared, 5 bounced, 6 returned after
-- spending, 7 returned to its owner); LastDocDetail/LastDocCode the row and voucher that moved it
-- last, BehesabDocCode the voucher that sent it to the bank.
CREATE TABLE IF NOT EXISTS CheckInTBL (
    SysCode                serial        PRIMARY KEY,
    FK_DocSysCode          integer       NOT NULL UNIQUE REFERENCES DocDetailTbl (Syscode) ON DELETE CASCADE,
    SerialNo               bigint        NOT NULL DEFAULT 0,
    Comment                varchar(4000) NOT NULL DEFAULT '',
    ACCNo                  varchar(100)  NOT NULL DEFAULT '',
    CheckDate              varchar(10)   NOT NULL,
    CheckMiladiDate        timestamp,
    BankName               varchar(200)  NOT NULL DEFAULT '',
    BankAccountCode        integer,
    Belongto               integer       NOT NULL DEFAULT 0,
    BeHesabDate            varchar(10),
    SMSsent                boolean       NOT NULL DEFAULT false,
    IsReject               boolean       NOT NULL DEFAULT false,
    BeHesabMiladiDate      timestamp,
    SayadiCode             varchar(50)   NOT NULL DEFAULT '',
    IsTransferred          boolean       NOT NULL DEFAULT false,
    FK_SayadiInquiryStatus integer,
    RejectDate             varchar(10),
    RejectMiladiDate       timestamp,
    PassDate               varchar(10),
    PassMiladiDate         timestamp,
    LastDocDetail          integer,
    StatusID               integer,
    ToAccountSysCode       integer,
    LastDocCode            integer,
    BehesabDocCode         integer
);

-- Issued cheques (CheckOUTDocRow) on the bank account FK_BankAccount.
CREATE TABLE IF NOT EXISTS CheckOutTBL (
    SysCode         serial        PRIMARY KEY,
    FK_DocSysCode   integer       NOT NULL UNIQUE REFERENCES DocDetailTbl (Syscode) ON DELETE CASCADE,
    SerialNo        bigint        NOT NULL DEFAULT 0,
    Comment         varchar(4000) NOT NULL DEFAULT '',
    FK_BankAccount  integer,
    CheckDate       varchar(10)   NOT NULL,
    CheckMiladiDate timestamp,
    Belongto        integer       NOT NULL DEFAULT 0
);

-- Installments to be received (GhestInDocRow), due on Date.
CREATE TABLE IF NOT EXISTS GhestInTBL (
    SysCode        serial         PRIMARY KEY,
    FK_DocSysCode  integer        NOT NULL UNIQUE REFERENCES DocDetailTbl (Syscode) ON DELETE CASCADE,
    SerialNo       integer        NOT NULL DEFAULT 0,
    Comment        varchar(4000)  NOT NULL DEFAULT '',
    Date           varchar(10)    NOT NULL,
    MiladiDate     timestamp,
    Belongto       integer        NOT NULL DEFAULT 0,
    SMSsent        boolean        NOT NULL DEFAULT false,
    PassDate       varchar(10),
    PassMiladiDate timestamp,
    Benefit        numeric(18, 4) NOT NULL DEFAULT 0
);

-- Rows that returned a spent cheque (CheckInOutDocRow.HasReturnedDoc): FK_FstDocDetail is the
-- spending row, FK_SndDocDetail the returning one.
CREATE TABLE IF NOT EXISTS DocLinkSndTBL (
    ID              serial  PRIMARY KEY,
    FK_FstDocDetail integer NOT NULL REFERENCES DocDetailTbl (Syscode) ON DELETE CASCADE,
    FK_SndDocDetail integer NOT NULL REFERENCES DocDetailTbl (Syscode) ON DELETE CASCADE
);

-- The cheques of one bank deposit slip (CheckInBeHesabPrint), Radif 1 to 5.
CREATE TABLE IF NOT EXISTS CheckInForPrintTBL (
    ID        serial         PRIMARY KEY,
    SerialNo  bigint,
    ACCNo     varchar(100),
    CheckDate varchar(10),
    BankName  varchar(200),
    Amount    numeric(28, 4),
    Radif     integer
);

-- ---------------------------------------------------------------------------------------------
-- Bank rows
CREATE OR REPLACE FUNCTION STPCreateBankDetail(DocDetailCode integer, Number varchar, IsPos boolean) RETURNS void AS $$
    INSERT INTO BankDetailTbl (Fk_DocDetailsyscode, Number, IsPos) VALUES ($1, coalesce($2, ''), coalesce($3, false))
    ON CONFLICT (Fk_DocDetailsyscode) DO UPDATE SET Number = excluded.Number, IsPos = excluded.IsPos
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION STPEditBankDetail(DocDetailCode integer, Number varchar, IsPos boolean) RETURNS void AS $$
    SELECT STPCreateBankDetail($1, $2, $3)
$$ LANGUAGE sql;

-- A bank row saved without its record (the opening balance writes rows directly) reads as no number.
CREATE OR REPLACE FUNCTION STPGetBankDetail(DetailCode integer) RETURNS TABLE (Number varchar, IsPos boolean) AS $$
    SELECT coalesce(b.Number, '')::varchar, coalesce(b.IsPos, false)
    FROM DocDetailTbl d LEFT JOIN BankDetailTbl b ON b.Fk_DocDetailsyscode = d.Syscode
    WHERE d.Syscode = $1
$$ LANGUAGE sql;

-- ---------------------------------------------------------------------------------------------
-- Received cheques
CREATE OR REPLACE FUNCTION STPCreateCheckIn(DocDetailCode integer, SerialNo bigint, Comment varchar, BankName varchar,
    CheckDate varchar, ACCNo varchar, Belongto integer, SayadiCode varchar, SayadiInquiryStatusCode integer,
    IsTransferred boolean, LastDocDetail integer, StatusID integer, LastDocCode integer) RETURNS void AS $$
    INSERT INTO CheckInTBL (FK_DocSysCode, SerialNo, Comment, BankName, CheckDate, CheckMiladiDate, ACCNo, Belongto,
                            SayadiCode, FK_SayadiInquiryStatus, IsTransferred, LastDocDetail, StatusID, LastDocCode)
    VALUES ($1, coalesce($2, 0), coalesce($3, ''), coalesce($4, ''), $5, FunShamsiToMiladi($5), coalesce($6, ''),
            coalesce($7, 0), coalesce($8, ''), nullif($9, 0), coalesce($10, false), $11, $12, $13)
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION STPEditCheckIn(DocDetailCode integer, SerialNo bigint, Comment varchar, BankName varchar,
    CheckDate varchar, ACCNo varchar, Belongto integer, SayadiCode varchar, SayadiInquiryStatusCode integer,
    IsTransferred boolean) RETURNS void AS $$
    UPDATE CheckInTBL SET SerialNo = coalesce($2, 0), Comment = coalesce($3, ''), BankName = coalesce($4, ''),
           CheckDate = $5, CheckMiladiDate = FunShamsiToMiladi($5), ACCNo = coalesce($6, ''), Belongto = coalesce($7, 0),
           SayadiCode = coalesce($8, ''), FK_SayadiInquiryStatus = nullif($9, 0), IsTransferred = coalesce($10, false)
    WHERE FK_DocSysCode = $1
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION StpGetCheckIn(DetailCode integer) RETURNS SETOF CheckInTBL AS $$
    SELECT * FROM CheckInTBL WHERE FK_DocSysCode = $1
$$ LANGUAGE sql;

-- RETURN 1: a cheque of this serial number, date and account number is already received.
CREATE OR REPLACE FUNCTION STPIsCheckInExist(SerialNo bigint, CheckDate varchar, ACCNo varchar) RETURNS integer AS $$
    SELECT CASE WHEN EXISTS (SELECT 1 FROM CheckInTBL c WHERE c.SerialNo = $1 AND c.CheckDate = $2
                                                           AND c.ACCNo = coalesce($3, '')) THEN 1 ELSE 0 END
$$ LANGUAGE sql;

-- RETURN: the voucher row of the last cheque received, whose bank and account a new one starts with.
CREATE OR REPLACE FUNCTION STPGetLastCheckInDetailCode() RETURNS integer AS $$
    SELECT coalesce((SELECT FK_DocSysCode FROM CheckInTBL ORDER BY SysCode DESC LIMIT 1), 0)
$$ LANGUAGE sql;

-- A row spends, cashes or returns the cheque DocDetailCode (CheckInOutDocRow), or, with
-- LastDocDetail 0, that row is deleted and the cheque is in hand again. Paid into a bank or cash
-- box the cheque is cleared; paid to its owner it is returned; else it is spent.
CREATE OR REPLACE FUNCTION STPCheckInOutUpdate(DocDetailCode integer, PassDate varchar, PassMiladiDate timestamp,
    LastDocDetail integer, ToAccountSysCode integer, LastDocCode integer, IsReject boolean, RejectDate varchar,
    IsReturnToOwner boolean) RETURNS void AS $$
    UPDATE CheckInTBL c SET
           PassDate = nullif($2, ''), PassMiladiDate = $3, LastDocDetail = nullif($4, 0),
           ToAccountSysCode = nullif($5, 0), LastDocCode = nullif($6, 0), IsReject = coalesce($7, false),
           RejectDate = nullif($8, ''), RejectMiladiDate = FunShamsiToMiladi(nullif($8, '')),
           StatusID = CASE WHEN coalesce($4, 0) = 0 THEN 1
                           WHEN coalesce($9, false) THEN 7
                           WHEN (SELECT a.FK_AccountSysCode0 FROM CodeMNGDWNTbl a WHERE a.AccountSysCode = $5) IN (4, 5) THEN 4
                           ELSE 2 END
    WHERE c.FK_DocSysCode = $1
$$ LANGUAGE sql;

-- Bounces (IsReject) the cheque of the row LinkFrom on ShamsiDate, or takes the bounce back.
CREATE OR REPLACE FUNCTION STPCheckInOutReject(LinkFrom integer, ShamsiDate varchar, IsReject boolean) RETURNS void AS $$
    UPDATE CheckInTBL c SET IsReject = coalesce($3, false),
           RejectDate = CASE WHEN $3 THEN $2 END, RejectMiladiDate = CASE WHEN $3 THEN FunShamsiToMiladi($2) END,
           StatusID = CASE WHEN $3 THEN 5 WHEN coalesce(c.LastDocDetail, 0) <> 0 AND c.LastDocDetail <> c.FK_DocSysCode THEN 2 ELSE 1 END
    WHERE c.FK_DocSysCode = $1
$$ LANGUAGE sql;

-- Sends the cheque to the bank BankAccountCode for clearing; a cheque already there is refused
-- unless IgnorDuplicate.
CREATE OR REPLACE FUNCTION StpCheckInToBank(DocDetailCode integer, BankAccountCode integer, IgnorDuplicate boolean,
    BehesabDate varchar, BeHesabMiladiDate timestamp, BehesabDocCode integer) RETURNS void AS $$
BEGIN
    IF NOT coalesce(IgnorDuplicate, false) AND EXISTS (SELECT 1 FROM CheckInTBL c WHERE c.FK_DocSysCode = StpCheckInToBank.DocDetailCode AND c.StatusID = 3) THEN
        RAISE EXCEPTION 'Msg 50202: %', 'cheque used before';
    END IF;
    UPDATE CheckInTBL c SET StatusID = 3, BankAccountCode = StpCheckInToBank.BankAccountCode,
           BeHesabDate = StpCheckInToBank.BehesabDate, BeHesabMiladiDate = StpCheckInToBank.BeHesabMiladiDate,
           BehesabDocCode = nullif(StpCheckInToBank.BehesabDocCode, 0)
    WHERE c.FK_DocSysCode = StpCheckInToBank.DocDetailCode;
END
$$ LANGUAGE plpgsql;

-- Takes the cheque back from the bank: in hand again, and the voucher that sent it there (the
-- locked one CheckInBehesabDoc wrote) goes. A cheque without one gets a reversing voucher from
-- the program instead (CheckInBackFromBehesabDoc).
CREATE OR REPLACE FUNCTION STPCheckInUnPass(CheckCode integer) RETURNS void AS $$
DECLARE Behesab integer;
BEGIN
    SELECT c.BehesabDocCode INTO Behesab FROM CheckInTBL c WHERE c.FK_DocSysCode = CheckCode;
    UPDATE CheckInTBL SET StatusID = 1, BankAccountCode = NULL, BeHesabDate = NULL, BeHesabMiladiDate = NULL,
           BehesabDocCode = NULL, PassDate = NULL, PassMiladiDate = NULL
    WHERE FK_DocSysCode = CheckCode;
    IF coalesce(Behesab, 0) <> 0 THEN
        DELETE FROM DocTbl d WHERE d.SysCode = Behesab;
    END IF;
END
$$ LANGUAGE plpgsql;

CREATE OR REPLACE FUNCTION STPCheckInUpdatePassDate(DocDetailCode integer, PassDate varchar, PassMiladiDate timestamp) RETURNS void AS $$
    UPDATE CheckInTBL SET PassDate = $2, PassMiladiDate = $3 WHERE FK_DocSysCode = $1
$$ LANGUAGE sql;

-- Received cheques with their voucher row, owner and where they are now.
CREATE OR REPLACE VIEW VW_CheckInComplete AS
    SELECT c.FK_DocSysCode AS DetailCode, d.Fk_docSysCode AS DocCode, h.DocDate, h.DocMiladiDate, h.NumCode,
           h.Fk_YearId AS YearId, h.Fk_ProjectID AS ProjectID, d.UserRowNo, d.ArchiveName, d.AmmountIN AS AmmountIn,
           d.Cur1Amount, c.SysCode, c.SerialNo, c.CheckDate, c.CheckMiladiDate, c.BankName, c.ACCNo, c.SayadiCode,
           c.Belongto, coalesce(o.Title, '')::varchar AS BelongtoTitle, d.SndFk_AccountSyscode AS PersonCode,
           coalesce(p.Title, '')::varchar AS PersonTitle, coalesce(c.StatusID, 1) AS StatusID, c.IsReject, c.RejectDate,
           c.PassDate, c.BeHesabDate, c.BankAccountCode, coalesce(b.Title, '')::varchar AS BankAccountTitle,
           c.ToAccountSysCode, coalesce(t.Title, '')::varchar AS ToAccountTitle, c.LastDocCode, c.BehesabDocCode,
           c.IsTransferred, c.FK_SayadiInquiryStatus AS SayadiInquiryStatus, c.Comment AS CheckComment, d.Comment,
           (c.SerialNo || ' - ' || c.CheckDate || ' - ' || c.BankName || ' - ' || to_char(d.AmmountIN, 'FM999999999999999990')
            || ' - ' || coalesce(o.Title, ''))::varchar AS CheckSummary,
           coalesce(o.Title, '')::varchar AS Title
    FROM CheckInTBL c
    JOIN DocDetailTbl d ON d.Syscode = c.FK_DocSysCode
    JOIN DocTbl h ON h.SysCode = d.Fk_docSysCode
    LEFT JOIN CodeMNGDWNTbl o ON o.AccountSysCode = c.Belongto
    LEFT JOIN CodeMNGDWNTbl p ON p.AccountSysCode = d.SndFk_AccountSyscode
    LEFT JOIN CodeMNGDWNTbl b ON b.AccountSysCode = c.BankAccountCode
    LEFT JOIN CodeMNGDWNTbl t ON t.AccountSysCode = c.ToAccountSysCode;

-- The cheques in hand that a row may spend (received, bounced or back from spending), or only
-- CheckCode when OnlyThis; CheckCode itself is always listed, so a saved row keeps its cheque.
CREATE OR REPLACE FUNCTION STPListCheckInForOut(CheckCode integer, OnlyThis boolean) RETURNS SETOF VW_CheckInComplete AS $$
    SELECT * FROM VW_CheckInComplete v
    WHERE v.DetailCode = $1
       OR (NOT coalesce($2, false) AND v.StatusID IN (1, 5, 6))
    ORDER BY v.CheckDate, v.SerialNo
$$ LANGUAGE sql;

-- ---------------------------------------------------------------------------------------------
-- Issued cheques
CREATE OR REPLACE FUNCTION STPCreateCheckOut(DocDetailCode integer, SerialNo bigint, Comment varchar, CheckDate varchar,
    BankAccountCode integer, Belongto integer) RETURNS void AS $$
    INSERT INTO CheckOutTBL (FK_DocSysCode, SerialNo, Comment, CheckDate, CheckMiladiDate, FK_BankAccount, Belongto)
    VALUES ($1, coalesce($2, 0), coalesce($3, ''), $4, FunShamsiToMiladi($4), nullif($5, 0), coalesce($6, 0))
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION STPEditCheckOut(DocDetailCode integer, SerialNo bigint, Comment varchar, CheckDate varchar,
    BankAccountCode integer, Belongto integer) RETURNS void AS $$
    UPDATE CheckOutTBL SET SerialNo = coalesce($2, 0), Comment = coalesce($3, ''), CheckDate = $4,
           CheckMiladiDate = FunShamsiToMiladi($4), FK_BankAccount = nullif($5, 0), Belongto = coalesce($6, 0)
    WHERE FK_DocSysCode = $1
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION StpGetCheckOut(DetailCode integer) RETURNS SETOF CheckOutTBL AS $$
    SELECT * FROM CheckOutTBL WHERE FK_DocSysCode = $1
$$ LANGUAGE sql;

-- RETURN 1: this bank account has already issued a cheque of this serial number.
CREATE OR REPLACE FUNCTION STPIsCheckOutExist(SerialNo bigint, BankAccountCode integer) RETURNS integer AS $$
    SELECT CASE WHEN EXISTS (SELECT 1 FROM CheckOutTBL c WHERE c.SerialNo = $1 AND coalesce(c.FK_BankAccount, 0) = coalesce($2, 0))
                THEN 1 ELSE 0 END
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION STPGetLastCheckOutDetailCode() RETURNS integer AS $$
    SELECT coalesce((SELECT FK_DocSysCode FROM CheckOutTBL ORDER BY SysCode DESC LIMIT 1), 0)
$$ LANGUAGE sql;

-- Issued cheques; a cheque is cleared once a row on the issued-cheque account settles it.
CREATE OR REPLACE VIEW VW_CheckOutComplete AS
    SELECT c.FK_DocSysCode AS DetailCode, d.Fk_docSysCode AS DocCode, h.DocDate, h.DocMiladiDate, h.NumCode,
           h.Fk_YearId AS YearId, h.Fk_ProjectID AS ProjectID, d.UserRowNo, d.ArchiveName, d.AmmountOUT AS AmmountOut,
           d.Cur1Amount, c.SysCode, c.SerialNo, c.CheckDate, c.CheckMiladiDate, c.FK_BankAccount AS BankAccount,
           coalesce(b.Title, '')::varchar AS BankTitle, c.Belongto, coalesce(o.Title, '')::varchar AS BelongtoTitle,
           d.SndFk_AccountSyscode AS PersonCode, coalesce(p.Title, '')::varchar AS PersonTitle,
           x.Syscode AS PassDetailCode, xh.DocDate AS PassDate, (x.Syscode IS NOT NULL) AS IsPass,
           c.Comment AS CheckComment, d.Comment
    FROM CheckOutTBL c
    JOIN DocDetailTbl d ON d.Syscode = c.FK_DocSysCode
    JOIN DocTbl h ON h.SysCode = d.Fk_docSysCode
    LEFT JOIN CodeMNGDWNTbl b ON b.AccountSysCode = c.FK_BankAccount
    LEFT JOIN CodeMNGDWNTbl o ON o.AccountSysCode = c.Belongto
    LEFT JOIN CodeMNGDWNTbl p ON p.AccountSysCode = d.SndFk_AccountSyscode
    LEFT JOIN LATERAL (SELECT min(y.Syscode) AS Syscode FROM DocDetailTbl y WHERE y.LinkFrom = c.FK_DocSysCode) xs ON true
    LEFT JOIN DocDetailTbl x ON x.Syscode = xs.Syscode
    LEFT JOIN DocTbl xh ON xh.SysCode = x.Fk_docSysCode;

-- The printed face of an issued cheque (PrintCheckOutSystem).
CREATE OR REPLACE FUNCTION STPGetCheckOut_Print(DetailCode integer DEFAULT 0) RETURNS SETOF VW_CheckOutComplete AS $$
    SELECT * FROM VW_CheckOutComplete WHERE DetailCode = $1
$$ LANGUAGE sql;

-- ---------------------------------------------------------------------------------------------
-- Installments
CREATE OR REPLACE FUNCTION STPCreateGhestIn(DocDetailCode integer, Comment varchar, Date varchar, SerialNo integer,
    Belongto integer, Benefit numeric) RETURNS void AS $$
    INSERT INTO GhestInTBL (FK_DocSysCode, Comment, Date, MiladiDate, SerialNo, Belongto, Benefit)
    VALUES ($1, coalesce($2, ''), $3, FunShamsiToMiladi($3), coalesce($4, 0), coalesce($5, 0), coalesce($6, 0))
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION STPEditGhestIn(DocDetailCode integer, Comment varchar, Date varchar, SerialNo integer,
    Belongto integer, Benefit numeric) RETURNS void AS $$
    UPDATE GhestInTBL SET Comment = coalesce($2, ''), Date = $3, MiladiDate = FunShamsiToMiladi($3),
           SerialNo = coalesce($4, 0), Belongto = coalesce($5, 0), Benefit = coalesce($6, 0)
    WHERE FK_DocSysCode = $1
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION StpGetGhestIn(DetailCode integer) RETURNS SETOF GhestInTBL AS $$
    SELECT * FROM GhestInTBL WHERE FK_DocSysCode = $1
$$ LANGUAGE sql;

-- Installments; one is settled once a row on the installment account settles it.
CREATE OR REPLACE VIEW VW_GhestInComplete AS
    SELECT g.FK_DocSysCode AS DetailCode, d.Fk_docSysCode AS DocCode, h.DocDate, h.DocMiladiDate, h.NumCode,
           h.Fk_YearId AS YearId, h.Fk_ProjectID AS ProjectID, d.UserRowNo, d.ArchiveName, d.AmmountIN AS AmmountIn,
           d.Cur1Amount, g.SysCode, g.SerialNo, g.Date AS GhestDate, g.MiladiDate AS GhestMiladiDate, g.Benefit,
           g.Belongto, coalesce(o.Title, '')::varchar AS BelongtoTitle, d.SndFk_AccountSyscode AS PersonCode,
           coalesce(p.Title, '')::varchar AS PersonTitle, x.Syscode AS PassDetailCode,
           coalesce(g.PassDate, xh.DocDate) AS PassDate, (x.Syscode IS NOT NULL) AS IsPass,
           g.Comment AS GhestComment, d.Comment, h.Comment AS DocComment,
           (g.SerialNo || ' - ' || g.Date || ' - ' || to_char(d.AmmountIN, 'FM999999999999999990')
            || ' - ' || coalesce(o.Title, ''))::varchar AS CheckSummary,
           coalesce(o.Title, '')::varchar AS Title
    FROM GhestInTBL g
    JOIN DocDetailTbl d ON d.Syscode = g.FK_DocSysCode
    JOIN DocTbl h ON h.SysCode = d.Fk_docSysCode
    LEFT JOIN CodeMNGDWNTbl o ON o.AccountSysCode = g.Belongto
    LEFT JOIN CodeMNGDWNTbl p ON p.AccountSysCode = d.SndFk_AccountSyscode
    LEFT JOIN LATERAL (SELECT min(y.Syscode) AS Syscode FROM DocDetailTbl y WHERE y.LinkFrom = g.FK_DocSysCode) xs ON true
    LEFT JOIN DocDetailTbl x ON x.Syscode = xs.Syscode
    LEFT JOIN DocTbl xh ON xh.SysCode = x.Fk_docSysCode;

-- The unsettled installments a row may settle, or only Code when OnlyThis; Code is always listed.
CREATE OR REPLACE FUNCTION STPListGhestInForOut(Code integer, OnlyThis boolean) RETURNS SETOF VW_GhestInComplete AS $$
    SELECT * FROM VW_GhestInComplete v
    WHERE v.DetailCode = $1 OR (NOT coalesce($2, false) AND NOT v.IsPass)
    ORDER BY v.GhestDate, v.SerialNo
$$ LANGUAGE sql;

-- ---------------------------------------------------------------------------------------------
-- Locking and merging vouchers (LockDocumentForm, CombineDocumentForm). An empty date and a zero
-- code leave that end of the range open.
CREATE OR REPLACE FUNCTION FunDocInRange(SysCode integer, DocDate varchar, FromDate varchar, ToDate varchar,
    FromCode integer, ToCode integer) RETURNS boolean AS $$
    SELECT (coalesce($3, '') = '' OR $2 >= $3) AND (coalesce($4, '') = '' OR $2 <= $4)
       AND (coalesce($5, 0) = 0 OR $1 >= $5) AND (coalesce($6, 0) = 0 OR $1 <= $6)
$$ LANGUAGE sql IMMUTABLE;

-- A range of codes 0 to 0 with no dates (a voucher not yet saved) locks or unlocks nothing.
CREATE OR REPLACE FUNCTION StpLockDoc(FromDate varchar, ToDate varchar, FromCode integer, ToCode integer, lock boolean) RETURNS void AS $$
    UPDATE DocTbl d SET Lock = coalesce($5, false) WHERE FunDocInRange(d.SysCode, d.DocDate, $1, $2, $3, $4)
      AND (coalesce($3, 0) <> 0 OR coalesce($4, 0) <> 0 OR coalesce($1, '') <> '' OR coalesce($2, '') <> '')
$$ LANGUAGE sql;

-- The vouchers of the range; UnlocksAndUnArchiveOnly keeps the unlocked ones none of whose rows
-- is archived (the ones a merge takes).
CREATE OR REPLACE FUNCTION STPDocsCount(FromCode integer, ToCode integer, FromDate varchar, ToDate varchar,
    UnlocksAndUnArchiveOnly boolean)
RETURNS TABLE (SysCode integer, DocDate varchar, NumCode integer, Comment varchar, Lock boolean) AS $$
    SELECT d.SysCode, d.DocDate, d.NumCode, d.Comment, d.Lock FROM DocTbl d
    WHERE FunDocInRange(d.SysCode, d.DocDate, $3, $4, $1, $2)
      AND (NOT coalesce($5, false)
           OR (NOT d.Lock AND NOT EXISTS (SELECT 1 FROM DocDetailTbl r WHERE r.Fk_docSysCode = d.SysCode AND r.ArchiveName <> '')))
    ORDER BY d.SysCode
$$ LANGUAGE sql;

-- Moves the rows of the unlocked, unarchived vouchers of the range (of DocCode's year) into
-- DocCode, after its own rows, and deletes the emptied vouchers.
CREATE OR REPLACE FUNCTION STPCombineDocRow(DocCode integer, FromDate varchar, ToDate varchar, FromCode integer, ToCode integer) RETURNS void AS $$
BEGIN
    CREATE TEMP TABLE IF NOT EXISTS tmp_combine (SysCode integer) ON COMMIT DROP;
    DELETE FROM tmp_combine;
    INSERT INTO tmp_combine
        SELECT c.SysCode FROM STPDocsCount(FromCode, ToCode, FromDate, ToDate, true) c
        JOIN DocTbl d ON d.SysCode = c.SysCode
        WHERE c.SysCode <> STPCombineDocRow.DocCode
          AND d.Fk_YearId = (SELECT t.Fk_YearId FROM DocTbl t WHERE t.SysCode = STPCombineDocRow.DocCode);
    UPDATE DocDetailTbl r SET Fk_docSysCode = STPCombineDocRow.DocCode,
           UserRowNo = n.RowNo
    FROM (SELECT x.Syscode, (SELECT count(*) FROM DocDetailTbl y WHERE y.Fk_docSysCode = STPCombineDocRow.DocCode)
                            + row_number() OVER (ORDER BY h.DocDate, h.SysCode, x.UserRowNo, x.Syscode) AS RowNo
          FROM DocDetailTbl x JOIN DocTbl h ON h.SysCode = x.Fk_docSysCode
          WHERE x.Fk_docSysCode IN (SELECT SysCode FROM tmp_combine)) n
    WHERE r.Syscode = n.Syscode;
    DELETE FROM DocTbl d WHERE d.SysCode IN (SELECT SysCode FROM tmp_combine);
END
$$ LANGUAGE plpgsql;

-- ---------------------------------------------------------------------------------------------
-- Saving a voucher's rows at once (DocumentCls.SaveMerge, CreateDocCls): Input holds the rows as
-- DocumentCls.CreateTableDocRow lays them out; Syscode 0 is a new row.
DO $$ BEGIN
    CREATE TYPE DocDetailTblType AS (Syscode integer, Fk_docSysCode integer, Fk_AccountSyscode integer,
        AmmountIN numeric, AmmountOUT numeric, UserRowNo integer, ArchiveName varchar, SndFk_AccountSyscode integer,
        Comment varchar, Cur1Amount numeric, Cur2Amount numeric, Cur3Amount numeric, Chek boolean,
        FK_VisitorSysCode integer, IsVisitorAutoDoc boolean, IsUpdate boolean, Fk_AccountId integer,
        IsMoeinRow boolean, MoreType integer);
EXCEPTION WHEN duplicate_object THEN NULL;
END $$;

-- Updates the rows of Input that exist and adds the new ones to DocCode.
CREATE OR REPLACE FUNCTION CloseFiscalYear_DocDetail_Update_Merge(Input DocDetailTblType[], DocCode integer) RETURNS void AS $$
BEGIN
    UPDATE DocDetailTbl r SET Fk_AccountSyscode = i.Fk_AccountSyscode, AmmountIN = coalesce(i.AmmountIN, 0),
           AmmountOUT = coalesce(i.AmmountOUT, 0), UserRowNo = coalesce(i.UserRowNo, 0), ArchiveName = coalesce(i.ArchiveName, ''),
           SndFk_AccountSyscode = coalesce(i.SndFk_AccountSyscode, 0), Comment = coalesce(i.Comment, ''),
           Cur1Amount = coalesce(i.Cur1Amount, 0), Cur2Amount = coalesce(i.Cur2Amount, 0), Cur3Amount = coalesce(i.Cur3Amount, 0),
           Chek = coalesce(i.Chek, false), FK_VisitorSysCode = coalesce(i.FK_VisitorSysCode, 0),
           IsVisitorAutoDoc = coalesce(i.IsVisitorAutoDoc, false), IsUpdate = true,
           Fk_AccountId = coalesce(nullif(i.Fk_AccountId, 0), FunDefaultMoeinOfAccount(i.Fk_AccountSyscode)),
           IsMoeinRow = coalesce(i.IsMoeinRow, false), MoreType = coalesce(i.MoreType, 0)
    FROM unnest(Input) i
    WHERE coalesce(i.Syscode, 0) > 0 AND r.Syscode = i.Syscode;
    INSERT INTO DocDetailTbl (Fk_docSysCode, Fk_AccountSyscode, AmmountIN, AmmountOUT, UserRowNo, ArchiveName,
                              SndFk_AccountSyscode, Comment, Cur1Amount, Cur2Amount, Cur3Amount, Chek, FK_VisitorSysCode,
                              IsVisitorAutoDoc, IsUpdate, Fk_AccountId, IsMoeinRow, MoreType)
    SELECT CloseFiscalYear_DocDetail_Update_Merge.DocCode, i.Fk_AccountSyscode, coalesce(i.AmmountIN, 0), coalesce(i.AmmountOUT, 0),
           coalesce(i.UserRowNo, 0), coalesce(i.ArchiveName, ''), coalesce(i.SndFk_AccountSyscode, 0), coalesce(i.Comment, ''),
           coalesce(i.Cur1Amount, 0), coalesce(i.Cur2Amount, 0), coalesce(i.Cur3Amount, 0), coalesce(i.Chek, false),
           coalesce(i.FK_VisitorSysCode, 0), coalesce(i.IsVisitorAutoDoc, false), true,
           coalesce(nullif(i.Fk_AccountId, 0), FunDefaultMoeinOfAccount(i.Fk_AccountSyscode)),
           coalesce(i.IsMoeinRow, false), coalesce(i.MoreType, 0)
    FROM unnest(Input) i WHERE coalesce(i.Syscode, 0) <= 0;
END
$$ LANGUAGE plpgsql;

-- The voucher DocCode holds exactly the rows of Input: the others are deleted.
CREATE OR REPLACE FUNCTION STPDocDetail_Update_Merge(Input DocDetailTblType[], DocCode integer) RETURNS void AS $$
BEGIN
    DELETE FROM DocDetailTbl r WHERE r.Fk_docSysCode = STPDocDetail_Update_Merge.DocCode
        AND r.Syscode NOT IN (SELECT i.Syscode FROM unnest(Input) i WHERE i.Syscode IS NOT NULL);
    PERFORM CloseFiscalYear_DocDetail_Update_Merge(Input, DocCode);
END
$$ LANGUAGE plpgsql;

-- Received cheques, issued cheques and installments written at once under their voucher rows
-- (CreateCheckInDoc, CreateCheckOutDoc, CreateGhestInDoc): the columns in the order of their
-- CreateTableCheck; a row already there is replaced.
DO $$ BEGIN
    CREATE TYPE CheckInTblType AS (SerialNo bigint, Comment varchar, ACCNo varchar, CheckDate varchar, BankName varchar,
        FK_DocSysCode integer, BankAccountCode integer, Belongto integer, BeHesabDate varchar, SMSsent boolean,
        IsReject boolean, CheckMiladiDate timestamp, BeHesabMiladiDate timestamp, SayadiCode varchar,
        IsTransferred boolean, FK_SayadiInquiryStatus integer, RejectDate varchar, RejectMiladiDate timestamp,
        PassDate varchar, PassMiladiDate timestamp, LastDocDetail integer, StatusID integer, ToAccountSysCode integer,
        LastDocCode integer, BehesabDocCode integer);
EXCEPTION WHEN duplicate_object THEN NULL;
END $$;
DO $$ BEGIN
    CREATE TYPE CheckOutTblType AS (SerialNo bigint, Comment varchar, FK_BankAccount integer, CheckDate varchar,
        FK_DocSysCode integer, Belongto integer, CheckMiladiDate timestamp);
EXCEPTION WHEN duplicate_object THEN NULL;
END $$;
DO $$ BEGIN
    CREATE TYPE GhestInTblType AS (SysCode integer, Comment varchar, Date varchar, FK_DocSysCode integer, SerialNo integer,
        Belongto integer, SMSsent boolean, MiladiDate timestamp, PassDate varchar, PassMiladiDate timestamp, Benefit numeric);
EXCEPTION WHEN duplicate_object THEN NULL;
END $$;

CREATE OR REPLACE FUNCTION STPCheckIn_Update_Merge(Input CheckInTblType[]) RETURNS void AS $$
    DELETE FROM CheckInTBL WHERE FK_DocSysCode IN (SELECT i.FK_DocSysCode FROM unnest($1) i);
    INSERT INTO CheckInTBL (SerialNo, Comment, ACCNo, CheckDate, BankName, FK_DocSysCode, BankAccountCode, Belongto,
                            BeHesabDate, SMSsent, IsReject, CheckMiladiDate, BeHesabMiladiDate, SayadiCode, IsTransferred,
                            FK_SayadiInquiryStatus, RejectDate, RejectMiladiDate, PassDate, PassMiladiDate, LastDocDetail,
                            StatusID, ToAccountSysCode, LastDocCode, BehesabDocCode)
    SELECT coalesce(i.SerialNo, 0), coalesce(i.Comment, ''), coalesce(i.ACCNo, ''), i.CheckDate, coalesce(i.BankName, ''),
           i.FK_DocSysCode, i.BankAccountCode, coalesce(i.Belongto, 0), nullif(i.BeHesabDate, ''), coalesce(i.SMSsent, false),
           coalesce(i.IsReject, false), coalesce(i.CheckMiladiDate, FunShamsiToMiladi(i.CheckDate)), i.BeHesabMiladiDate,
           coalesce(i.SayadiCode, ''), coalesce(i.IsTransferred, false), i.FK_SayadiInquiryStatus, nullif(i.RejectDate, ''),
           i.RejectMiladiDate, nullif(i.PassDate, ''), i.PassMiladiDate, i.LastDocDetail, i.StatusID, nullif(i.ToAccountSysCode, 0),
           i.LastDocCode, i.BehesabDocCode
    FROM unnest($1) i
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION STPCheckOut_Update_Merge(Input CheckOutTblType[]) RETURNS void AS $$
    DELETE FROM CheckOutTBL WHERE FK_DocSysCode IN (SELECT i.FK_DocSysCode FROM unnest($1) i);
    INSERT INTO CheckOutTBL (SerialNo, Comment, FK_BankAccount, CheckDate, FK_DocSysCode, Belongto, CheckMiladiDate)
    SELECT coalesce(i.SerialNo, 0), coalesce(i.Comment, ''), nullif(i.FK_BankAccount, 0), i.CheckDate, i.FK_DocSysCode,
           coalesce(i.Belongto, 0), coalesce(i.CheckMiladiDate, FunShamsiToMiladi(i.CheckDate))
    FROM unnest($1) i
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION STPGhestIn_Update_Merge(Input GhestInTblType[]) RETURNS void AS $$
    DELETE FROM GhestInTBL WHERE FK_DocSysCode IN (SELECT i.FK_DocSysCode FROM unnest($1) i);
    INSERT INTO GhestInTBL (Comment, Date, FK_DocSysCode, SerialNo, Belongto, SMSsent, MiladiDate, PassDate, PassMiladiDate, Benefit)
    SELECT coalesce(i.Comment, ''), i.Date, i.FK_DocSysCode, coalesce(i.SerialNo, 0), coalesce(i.Belongto, 0),
           coalesce(i.SMSsent, false), coalesce(i.MiladiDate, FunShamsiToMiladi(i.Date)), nullif(i.PassDate, ''),
           i.PassMiladiDate, coalesce(i.Benefit, 0)
    FROM unnest($1) i
$$ LANGUAGE sql;

-- The opening vouchers (type 1) of the fiscal year holding DocDate move to DocDate.
CREATE OR REPLACE FUNCTION STPUpdateOpeningBalanceDocDate(DocDate varchar, DocMiladiDate timestamp) RETURNS void AS $$
    UPDATE DocTbl d SET DocDate = $1, DocMiladiDate = coalesce($2, FunShamsiToMiladi($1))
    WHERE d.Fk_TypeID = 1
      AND d.Fk_YearId = coalesce((SELECT y.Id FROM FinancialYear y WHERE $1 BETWEEN y.StartDateShamsi AND y.EndDateShamsi
                                  ORDER BY y.Id DESC LIMIT 1), d.Fk_YearId)
$$ LANGUAGE sql;

-- ---------------------------------------------------------------------------------------------
-- Voucher lists and ledgers (DocumentListForm, RooznamehListForm, AccountDocDetailForm and the
-- cheque and installment lists shown in RooznamehListForm), found through their GridInfos rows.
-- An empty FromDate/ToDate leaves that end open; __YearId (the current fiscal year) limits to it.
-- Parameters the forms set themselves have defaults, so the parameter dialog does not ask them.
CREATE OR REPLACE VIEW VW_DocRowList AS
    SELECT r.Syscode AS DetailCode, r.Fk_docSysCode AS DocCode, h.DocDate, h.DocMiladiDate, h.NumCode, h.StrCode,
           h.Comment AS DocComment, h.Lock, h.IsTemp, h.Fk_TypeID, h.Fk_YearId AS YearId, h.Fk_ProjectID AS ProjectID,
           r.UserRowNo, r.Fk_AccountSyscode AS AccountCode, a.Title AS AccountTitle, a.FK_AccountSysCode0 AS AccountSysCode0,
           r.Fk_AccountId AS MoeinCode, coalesce(m.Title, '')::varchar AS MoeinTitle, r.SndFk_AccountSyscode AS SndAccountCode,
           coalesce(s.Title, '')::varchar AS SndAccountTitle, r.AmmountIN AS AmmountIn, r.AmmountOUT AS AmmountOut,
           r.Comment, r.ArchiveName, r.Cur1Amount, r.Cur2Amount, r.Cur3Amount, r.LinkFrom, r.LinkRtnMain,
           h.UserIDNO, coalesce(u.UName, '')::varchar AS UName
    FROM DocDetailTbl r
    JOIN DocTbl h ON h.SysCode = r.Fk_docSysCode
    JOIN CodeMNGDWNTbl a ON a.AccountSysCode = r.Fk_AccountSyscode
    LEFT JOIN CodeMNGDWNTbl s ON s.AccountSysCode = r.SndFk_AccountSyscode
    LEFT JOIN Accounts m ON m.AccountId = r.Fk_AccountId
    LEFT JOIN Users u ON u.UID = h.UserIDNO;

CREATE OR REPLACE FUNCTION FunInDates(DocDate varchar, FromDate varchar, ToDate varchar) RETURNS boolean AS $$
    SELECT (coalesce($2, '') = '' OR $1 >= $2) AND (coalesce($3, '') = '' OR $1 <= $3)
$$ LANGUAGE sql IMMUTABLE;

-- The vouchers (headers with their totals); grid edits go through STPDocumentHeader-SomeEdit.
DROP FUNCTION IF EXISTS STPGridList_Documents(varchar, varchar, integer);
CREATE OR REPLACE FUNCTION STPGridList_Documents(__YearId integer, FromDate varchar DEFAULT '', ToDate varchar DEFAULT '')
RETURNS TABLE (SysCode integer, DocDate varchar, DocMiladiDate timestamp, NumCode integer, StrCode varchar, Comment varchar,
               Lock boolean, IsTemp boolean, Fk_TypeID integer, ProjectName varchar, UName varchar, SumIn numeric,
               SumOut numeric, RowCount bigint) AS $$
    SELECT h.SysCode, h.DocDate, h.DocMiladiDate, h.NumCode, h.StrCode, h.Comment, h.Lock, h.IsTemp, h.Fk_TypeID,
           coalesce(p.Title, '')::varchar, coalesce(u.UName, '')::varchar, coalesce(sum(r.AmmountIN), 0),
           coalesce(sum(r.AmmountOUT), 0), count(r.Syscode)
    FROM DocTbl h
    LEFT JOIN DocDetailTbl r ON r.Fk_docSysCode = h.SysCode
    LEFT JOIN ProjectTbl p ON p.ID = h.Fk_ProjectID
    LEFT JOIN Users u ON u.UID = h.UserIDNO
    WHERE FunInDates(h.DocDate, $2, $3) AND h.Fk_YearId = coalesce($1, h.Fk_YearId)
    GROUP BY h.SysCode, p.Title, u.UName
    ORDER BY h.DocDate, h.SysCode
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION "STPDocumentHeader-SomeEdit"(SysCode integer, Comment varchar, StrCode varchar, NumCode integer) RETURNS void AS $$
    UPDATE DocTbl d SET Comment = coalesce($2, ''), StrCode = coalesce($3, ''), NumCode = coalesce($4, 0)
    WHERE d.SysCode = $1 AND NOT d.Lock
$$ LANGUAGE sql;

-- The daybook: every voucher row from FromDate on.
DROP FUNCTION IF EXISTS STPGridList_RoozNameh(varchar, integer);
CREATE OR REPLACE FUNCTION STPGridList_RoozNameh(__YearId integer, FromDate varchar DEFAULT '')
RETURNS SETOF VW_DocRowList AS $$
    SELECT * FROM VW_DocRowList v WHERE FunInDates(v.DocDate, $2, '') AND v.YearId = coalesce($1, v.YearId)
    ORDER BY v.DocDate, v.DocCode, v.UserRowNo, v.DetailCode
$$ LANGUAGE sql;

-- The rows of one account with its running balance. ArchiveName '' lists the rows not archived,
-- NULL all rows, a name the rows of that archive.
DROP FUNCTION IF EXISTS STPGridList_AccountDocDetail(integer, varchar, varchar, integer);
CREATE OR REPLACE FUNCTION STPGridList_AccountDocDetail(__YearId integer, AccountCode integer DEFAULT 0,
    ArchiveName varchar DEFAULT '', FromDate varchar DEFAULT '')
RETURNS TABLE (DetailCode integer, DocCode integer, DocDate varchar, DocMiladiDate timestamp, NumCode integer,
               UserRowNo integer, AccountCode integer, AccountTitle varchar, MoeinTitle varchar, SndAccountCode integer,
               SndAccountTitle varchar, AmmountIn numeric, AmmountOut numeric, Remain numeric, Comment varchar,
               ArchiveName varchar, Cur1Amount numeric, DocComment varchar, Lock boolean, IsTemp boolean) AS $$
    SELECT v.DetailCode, v.DocCode, v.DocDate, v.DocMiladiDate, v.NumCode, v.UserRowNo, v.AccountCode, v.AccountTitle,
           v.MoeinTitle, v.SndAccountCode, v.SndAccountTitle, v.AmmountIn, v.AmmountOut,
           sum(v.AmmountIn - v.AmmountOut) OVER (ORDER BY v.DocDate, v.DocCode, v.UserRowNo, v.DetailCode),
           v.Comment, v.ArchiveName, v.Cur1Amount, v.DocComment, v.Lock, v.IsTemp
    FROM VW_DocRowList v
    WHERE v.AccountCode = $2 AND v.YearId = coalesce($1, v.YearId)
      AND ($3 IS NULL OR v.ArchiveName = $3)
      AND FunInDates(v.DocDate, $4, '')
    ORDER BY v.DocDate, v.DocCode, v.UserRowNo, v.DetailCode
$$ LANGUAGE sql;

-- Grid edit of voucher rows (the daybook and the account ledger).
CREATE OR REPLACE FUNCTION STPGridEdit_DocDetail(DetailCode integer, UserRowNo integer, Comment varchar) RETURNS void AS $$
    UPDATE DocDetailTbl r SET UserRowNo = coalesce($2, r.UserRowNo), Comment = coalesce($3, '')
    WHERE r.Syscode = $1 AND NOT (SELECT h.Lock FROM DocTbl h WHERE h.SysCode = r.Fk_docSysCode)
$$ LANGUAGE sql;

-- Voucher rows of a date range the user gives, for the voucher reports.
DROP FUNCTION IF EXISTS STPReport_DocRows(varchar, varchar, integer);
CREATE OR REPLACE FUNCTION STPReport_DocRows(__YearId integer, __StartDate varchar, __EndDate varchar)
RETURNS SETOF VW_DocRowList AS $$
    SELECT * FROM VW_DocRowList v WHERE FunInDates(v.DocDate, $2, $3) AND v.YearId = coalesce($1, v.YearId)
    ORDER BY v.DocDate, v.DocCode, v.UserRowNo
$$ LANGUAGE sql;

-- Received cheques: all, or (InHandOnly) those still in hand.
CREATE OR REPLACE FUNCTION STPGridList_CheckIn(FromDate varchar DEFAULT '', InHandOnly boolean DEFAULT false)
RETURNS SETOF VW_CheckInComplete AS $$
    SELECT * FROM VW_CheckInComplete v
    WHERE FunInDates(v.DocDate, $1, '') AND (NOT coalesce($2, false) OR v.StatusID IN (1, 3, 5, 6))
    ORDER BY v.CheckDate, v.SerialNo
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION STPGridList_CheckInInHand(FromDate varchar DEFAULT '') RETURNS SETOF VW_CheckInComplete AS $$
    SELECT * FROM STPGridList_CheckIn($1, true)
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION STPGridList_CheckOut(FromDate varchar DEFAULT '') RETURNS SETOF VW_CheckOutComplete AS $$
    SELECT * FROM VW_CheckOutComplete v WHERE FunInDates(v.DocDate, $1, '') ORDER BY v.CheckDate, v.SerialNo
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION STPGridList_GhestIn(FromDate varchar DEFAULT '') RETURNS SETOF VW_GhestInComplete AS $$
    SELECT * FROM VW_GhestInComplete v WHERE FunInDates(v.DocDate, $1, '') ORDER BY v.GhestDate, v.SerialNo
$$ LANGUAGE sql;

-- The history of one received cheque: its row, the rows that moved it and its bank voucher.
CREATE OR REPLACE FUNCTION STPReport_CheckInHistory(CheckDetailCode integer DEFAULT 0) RETURNS SETOF VW_DocRowList AS $$
    SELECT * FROM VW_DocRowList v
    WHERE v.DetailCode = $1 OR v.LinkFrom = $1 OR v.LinkRtnMain = $1
       OR v.DocCode = (SELECT c.BehesabDocCode FROM CheckInTBL c WHERE c.FK_DocSysCode = $1)
    ORDER BY v.DocDate, v.DocCode, v.UserRowNo
$$ LANGUAGE sql;

-- Bank deposit slips (CheckInBeHesabPrint): the cheques sent to the bank BankCode in a date range;
-- STPAddCheckInForPrint collects one slip, whose grid procedure hands it out and empties it.
CREATE OR REPLACE FUNCTION STPGridList_CheckIn_behesabByDate(BankCode integer, Startdate varchar, Enddate varchar)
RETURNS SETOF VW_CheckInComplete AS $$
    SELECT * FROM VW_CheckInComplete v
    WHERE v.BankAccountCode = $1 AND v.StatusID = 3 AND FunInDates(v.BeHesabDate, $2, $3)
    ORDER BY v.CheckDate, v.SerialNo
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION STPAddCheckInForPrint(SerialNo bigint, ACCNo varchar, CheckDate varchar, BankName varchar,
    Amount numeric, Radif integer) RETURNS void AS $$
    INSERT INTO CheckInForPrintTBL (SerialNo, ACCNo, CheckDate, BankName, Amount, Radif) VALUES ($1, $2, $3, $4, $5, $6)
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION STPListCheckInForPrint()
RETURNS TABLE (Radif integer, SerialNo bigint, ACCNo varchar, CheckDate varchar, BankName varchar, Amount numeric,
               SumAmount numeric) AS $$
BEGIN
    RETURN QUERY SELECT p.Radif, p.SerialNo, p.ACCNo, p.CheckDate, p.BankName, p.Amount, sum(p.Amount) OVER ()
                 FROM CheckInForPrintTBL p ORDER BY p.Radif, p.ID;
    DELETE FROM CheckInForPrintTBL;
END
$$ LANGUAGE plpgsql;

-- Reminders of the main window: what falls due up to today (the day the caller passes).
CREATE OR REPLACE FUNCTION STPList_CheckInForScadule(today varchar) RETURNS SETOF VW_CheckInComplete AS $$
    SELECT * FROM VW_CheckInComplete v WHERE v.StatusID IN (1, 3) AND v.CheckDate <= $1 ORDER BY v.CheckDate, v.SerialNo
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION STPList_CheckOutForScadule(today varchar) RETURNS SETOF VW_CheckOutComplete AS $$
    SELECT * FROM VW_CheckOutComplete v WHERE NOT v.IsPass AND v.CheckDate <= $1 ORDER BY v.CheckDate, v.SerialNo
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION STPList_GhestInForScadule(today varchar) RETURNS SETOF VW_GhestInComplete AS $$
    SELECT * FROM VW_GhestInComplete v WHERE NOT v.IsPass AND v.GhestDate <= $1 ORDER BY v.GhestDate, v.SerialNo
$$ LANGUAGE sql;

-- ---------------------------------------------------------------------------------------------
-- The trial balance (TrialBalanceFrm): main (1), moein (2) and detail (3) accounts with their
-- opening (vouchers of type 1), before StartDate, turnover up to EndDate and balance. Detail
-- accounts are the accounts of CodeMNGDWNTbl booked under each moein (or tied to it in Accounts).
-- ProjecID -1 takes every project.
CREATE OR REPLACE FUNCTION STPTreeList_TrialBalance(StartDate varchar, EndDate varchar, ProjecID integer, __YearId integer)
RETURNS TABLE (AccountId integer, ParentAccountRef integer, Type integer, Code varchar, Title varchar,
               FirsDebtor numeric, FirstCreditor numeric, BeforDebtor numeric, BeforCreditor numeric,
               TurnoverDebtor numeric, TurnoverCreditor numeric, BalanceDebtor numeric, BalanceCreditor numeric) AS $$
    WITH r AS (
        SELECT d.Fk_AccountId AS MoeinId, d.Fk_AccountSyscode AS AccountCode,
               CASE WHEN h.Fk_TypeID = 1 THEN d.AmmountIN ELSE 0 END AS FIn,
               CASE WHEN h.Fk_TypeID = 1 THEN d.AmmountOUT ELSE 0 END AS FOut,
               CASE WHEN h.Fk_TypeID <> 1 AND coalesce($1, '') <> '' AND h.DocDate < $1 THEN d.AmmountIN ELSE 0 END AS BIn,
               CASE WHEN h.Fk_TypeID <> 1 AND coalesce($1, '') <> '' AND h.DocDate < $1 THEN d.AmmountOUT ELSE 0 END AS BOut,
               CASE WHEN h.Fk_TypeID <> 1 AND (coalesce($1, '') = '' OR h.DocDate >= $1) THEN d.AmmountIN ELSE 0 END AS TIn,
               CASE WHEN h.Fk_TypeID <> 1 AND (coalesce($1, '') = '' OR h.DocDate >= $1) THEN d.AmmountOUT ELSE 0 END AS TOut
        FROM DocDetailTbl d JOIN DocTbl h ON h.SysCode = d.Fk_docSysCode
        WHERE h.Fk_YearId = coalesce($4, h.Fk_YearId) AND NOT h.IsTemp
          AND (coalesce($2, '') = '' OR h.DocDate <= $2)
          AND (coalesce($3, -1) = -1 OR h.Fk_ProjectID = $3)),
    lvl3 AS (
        SELECT r.MoeinId, r.AccountCode, sum(FIn) FIn, sum(FOut) FOut, sum(BIn) BIn, sum(BOut) BOut, sum(TIn) TIn, sum(TOut) TOut
        FROM r GROUP BY r.MoeinId, r.AccountCode),
    lvl2 AS (
        SELECT MoeinId, sum(FIn) FIn, sum(FOut) FOut, sum(BIn) BIn, sum(BOut) BOut, sum(TIn) TIn, sum(TOut) TOut
        FROM lvl3 GROUP BY MoeinId),
    rows AS (
        SELECT a.AccountId, a.ParentAccountRef, 1 AS Type, a.Code::varchar AS Code, a.Title,
               sum(l.FIn) FIn, sum(l.FOut) FOut, sum(l.BIn) BIn, sum(l.BOut) BOut, sum(l.TIn) TIn, sum(l.TOut) TOut
        FROM Accounts a JOIN Accounts m ON m.ParentAccountRef = a.AccountId AND m.Type = 2
        JOIN lvl2 l ON l.MoeinId = m.AccountId
        WHERE a.Type = 1 GROUP BY a.AccountId
        UNION ALL
        SELECT m.AccountId, m.ParentAccountRef, 2, m.Code::varchar, m.Title, l.FIn, l.FOut, l.BIn, l.BOut, l.TIn, l.TOut
        FROM Accounts m JOIN lvl2 l ON l.MoeinId = m.AccountId WHERE m.Type = 2
        UNION ALL
        SELECT coalesce(t.AccountId, -(1000000 + row_number() OVER (ORDER BY l.MoeinId, l.AccountCode)))::integer,
               l.MoeinId, 3, coalesce(t.Code, l.AccountCode)::varchar, coalesce(t.Title, c.Title),
               l.FIn, l.FOut, l.BIn, l.BOut, l.TIn, l.TOut
        FROM lvl3 l JOIN CodeMNGDWNTbl c ON c.AccountSysCode = l.AccountCode
        LEFT JOIN Accounts t ON t.Type = 3 AND t.ParentAccountRef = l.MoeinId AND t.Fk_AccoutnSysCode = l.AccountCode)
    SELECT AccountId, ParentAccountRef, Type, Code, Title,
           greatest(FIn - FOut, 0), greatest(FOut - FIn, 0), greatest(BIn - BOut, 0), greatest(BOut - BIn, 0),
           TIn, TOut,
           greatest((FIn + BIn + TIn) - (FOut + BOut + TOut), 0), greatest((FOut + BOut + TOut) - (FIn + BIn + TIn), 0)
    FROM rows ORDER BY Type, Code
$$ LANGUAGE sql;

-- The grids of this part (GridInfosManager reference names).
INSERT INTO GridInfos (ID, RefrenceName, DisplayName, StpName, SortOrder) VALUES
    (200, 'DocumentsList', 'لیست اسناد', 'STPGridList_Documents', 0),
    (201, 'RoozNameh', 'دفتر روزنامه', 'STPGridList_RoozNameh', 0),
    (202, 'AccountDocDetail', 'گردش حساب', 'STPGridList_AccountDocDetail', 0),
    (203, 'CheckInList', 'چک های دریافتی', 'STPGridList_CheckIn', 0),
    (204, 'CheckInList', 'چک های دریافتی نزد ما', 'STPGridList_CheckInInHand', 1),
    (205, 'CheckOutList', 'چک های پرداختی', 'STPGridList_CheckOut', 0),
    (206, 'GhestInList', 'اقساط دریافتنی', 'STPGridList_GhestIn', 0),
    (207, 'DocumentsReports', 'ریز ردیف های اسناد', 'STPReport_DocRows', 0),
    (208, 'otherreport-CheckInReport', 'گردش چک', 'STPReport_CheckInHistory', 0),
    (209, 'CheckInForPrint', 'فیش واریز چک', 'STPListCheckInForPrint', 0),
    (210, 'TrialBalanceAccountLevel1', 'تراز کل', 'STPTreeList_TrialBalance', 0),
    (211, 'TrialBalanceAccountLevel2', 'تراز معین', 'STPTreeList_TrialBalance', 0),
    (212, 'TrialBalanceAccountLevel3', 'تراز تفصیلی', 'STPTreeList_TrialBalance', 0)
ON CONFLICT (ID) DO NOTHING;
-- The deposit slip prints the rows its print procedure hands out (CheckInBeHesabPrint).
UPDATE GridInfos SET PrintOutPut = true, printstpname = 'STPListCheckInForPrint', tableName = 'CheckInForPrint'
WHERE ID = 209 AND coalesce(printstpname, '') = '';

-- Showing and printing a voucher (DocShowForm, PrintDocumentSystem, grid "DocViewer"): the print procedure names the
-- procedures of the report's tables, each of which gets @doccode; printing an issued cheque
-- (PrintCheckOutSystem, grid "CheckOut") reads STPGetCheckOut_Print with @DetailCode.
CREATE OR REPLACE FUNCTION STPPrint_DocHeader(doccode integer DEFAULT 0) RETURNS SETOF VW_DocHeader AS $$
    SELECT * FROM VW_DocHeader WHERE DocsysCode = $1
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION STPPrint_DocRows(doccode integer DEFAULT 0) RETURNS SETOF VW_DocRowList AS $$
    SELECT * FROM VW_DocRowList WHERE DocCode = $1 ORDER BY UserRowNo, DetailCode
$$ LANGUAGE sql;

-- The rows DocShowForm shows (@DocC).
CREATE OR REPLACE FUNCTION STPGridList_DocView(DocC integer DEFAULT 0) RETURNS SETOF VW_DocRowList AS $$
    SELECT * FROM VW_DocRowList WHERE DocCode = $1 ORDER BY UserRowNo, DetailCode
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION STPPrintList_Document() RETURNS TABLE (stpname varchar, tablename varchar) AS $$
    VALUES ('STPPrint_DocHeader'::varchar, 'DocHeader'::varchar), ('STPPrint_DocRows', 'DocRows')
$$ LANGUAGE sql;

INSERT INTO GridInfos (ID, RefrenceName, DisplayName, StpName, PrintOutPut, printstpname, tableName, multitable) VALUES
    (213, 'DocViewer', 'چاپ سند', 'STPGridList_DocView', true, 'STPPrintList_Document', 'DocRows', true),
    (214, 'CheckOut', 'چاپ چک', 'STPGetCheckOut_Print', true, 'STPGetCheckOut_Print', 'CheckOut', false)
ON CONFLICT (ID) DO NOTHING;
UPDATE GridInfos SET StpName = 'STPGridList_DocView' WHERE ID = 213 AND StpName = 'STPPrint_DocRows';

-- ---------------------------------------------------------------------------------------------
-- The year closing (FiscalYearCls, CloseFiscalYearForm).

-- A program setting as an integer (the account codes of AppVar.SetAccounts); 0 when unset.
CREATE OR REPLACE FUNCTION FunProgramSettingInt(KeyName varchar) RETURNS integer AS $$
    SELECT coalesce((SELECT nullif(s.KeyValue, '')::integer FROM DataBaseSetting s
                     WHERE s.UserId = 0 AND s.KeyName = lower($1) AND s.KeyValue ~ '^-?\d+$'), 0)
$$ LANGUAGE sql STABLE;

-- The fiscal year a date falls in; the last year for an open end ('9999/99/99').
CREATE OR REPLACE FUNCTION FunYearOfDate(ShamsiDate varchar) RETURNS integer AS $$
    SELECT coalesce((SELECT y.Id FROM FinancialYear y WHERE $1 BETWEEN y.StartDateShamsi AND y.EndDateShamsi ORDER BY y.Id DESC LIMIT 1),
                    (SELECT max(y.Id) FROM FinancialYear y), 1)::integer
$$ LANGUAGE sql STABLE;

-- The moein accounts closed into the profit and loss: those under the main accounts of income (5)
-- and expense (6), the profit and loss summary and the stock account (its value comes back from
-- the goods at the year's end).
CREATE OR REPLACE FUNCTION FunIsMoeinAccountTemp(AccountId integer) RETURNS boolean AS $$
    SELECT coalesce((SELECT p.Code IN (5, 6) FROM Accounts m JOIN Accounts p ON p.AccountId = m.ParentAccountRef
                     WHERE m.AccountId = $1), false)
        OR $1 IN (FunProgramSettingInt('Program.RemainStockMoeinCode75'), FunProgramSettingInt('Program.ProfitAndLossSummaryMoeinCode'))
$$ LANGUAGE sql STABLE;

-- The balance of every account on every moein up to EndDate in the year (ProjectId 0: all).
CREATE OR REPLACE FUNCTION CloseFiscalYear_Account_Remain(EndDate varchar, YearId integer, ProjectId integer)
RETURNS TABLE (AccountSysCode integer, Remain numeric, Cur1Amount numeric, Cur2Amount numeric, Cur3Amount numeric,
               AccountId integer, IsMoeinAccountTemp boolean, LastDate varchar, AccountSysCode0 integer) AS $$
    SELECT d.Fk_AccountSyscode, sum(d.AmmountIN - d.AmmountOUT),
           sum(CASE WHEN d.AmmountIN > 0 THEN d.Cur1Amount ELSE -d.Cur1Amount END),
           sum(CASE WHEN d.AmmountIN > 0 THEN d.Cur2Amount ELSE -d.Cur2Amount END),
           sum(CASE WHEN d.AmmountIN > 0 THEN d.Cur3Amount ELSE -d.Cur3Amount END),
           d.Fk_AccountId, FunIsMoeinAccountTemp(d.Fk_AccountId), max(h.DocDate), a.FK_AccountSysCode0
    FROM DocDetailTbl d JOIN DocTbl h ON h.SysCode = d.Fk_docSysCode
    JOIN CodeMNGDWNTbl a ON a.AccountSysCode = d.Fk_AccountSyscode
    WHERE h.Fk_YearId = $2 AND h.DocDate <= $1 AND NOT h.IsTemp AND (coalesce($3, 0) IN (0, -1) OR h.Fk_ProjectID = $3)
    GROUP BY d.Fk_AccountSyscode, d.Fk_AccountId, a.FK_AccountSysCode0
    HAVING sum(d.AmmountIN - d.AmmountOUT) <> 0
    ORDER BY d.Fk_AccountId, d.Fk_AccountSyscode
$$ LANGUAGE sql;

-- The balances of the cheque and installment accounts.
CREATE OR REPLACE FUNCTION CloseFiscalYear_Checks_Remain(EndDate varchar, ProjectId integer)
RETURNS TABLE (AccountSysCode integer, Remain numeric, Cur1Amount numeric, Cur2Amount numeric, Cur3Amount numeric,
               AccountId integer, IsMoeinAccountTemp boolean, LastDate varchar, AccountSysCode0 integer) AS $$
    SELECT * FROM CloseFiscalYear_Account_Remain($1, FunYearOfDate($1), $2) r
    WHERE r.AccountId IN (FunProgramSettingInt('Program.CheckInMoeinCode'), FunProgramSettingInt('Program.CheckIn_InBankMoeinCode'),
                          FunProgramSettingInt('Program.CheckOutMoeinCode'), FunProgramSettingInt('Program.GhestInMoeinCode'))
$$ LANGUAGE sql;

-- Received cheques of the year not cleared by EndDate (in hand, in the bank, bounced); a cheque in
-- the bank stands on the account its bank voucher moved it to.
CREATE OR REPLACE FUNCTION CloseFiscalYear_CheckIn_UnPass(EndDate varchar, ProjectId integer)
RETURNS TABLE (SysCode integer, AmmountIN numeric, SerialNo bigint, CheckComment varchar, ACCNo varchar, CheckDate varchar,
               BankName varchar, BankAccountCode integer, Belongto integer, AccountSyscode integer, AccountId integer,
               Cur1Amount numeric, Cur2Amount numeric, Cur3Amount numeric, BeHesabDate varchar, SMSsent boolean,
               IsReject boolean, CheckMiladiDate timestamp, BeHesabMiladiDate timestamp, SayadiCode varchar,
               IsTransferred boolean, SayadiInquiryStatus integer, RejectDate varchar, RejectMiladiDate timestamp,
               PassDate varchar, PassMiladiDate timestamp, LastDocDetail integer, StatusID integer,
               ToAccountSysCode integer, LastDocCode integer, BehesabDocCode integer) AS $$
    SELECT c.SysCode, d.AmmountIN, c.SerialNo, c.Comment, c.ACCNo, c.CheckDate, c.BankName, c.BankAccountCode, c.Belongto,
           coalesce(b.Fk_AccountSyscode, d.Fk_AccountSyscode), coalesce(b.Fk_AccountId, d.Fk_AccountId),
           d.Cur1Amount, d.Cur2Amount, d.Cur3Amount, c.BeHesabDate, c.SMSsent, c.IsReject, c.CheckMiladiDate,
           c.BeHesabMiladiDate, c.SayadiCode, c.IsTransferred, c.FK_SayadiInquiryStatus, c.RejectDate, c.RejectMiladiDate,
           c.PassDate, c.PassMiladiDate, c.LastDocDetail, c.StatusID, c.ToAccountSysCode, c.LastDocCode, c.BehesabDocCode
    FROM CheckInTBL c JOIN DocDetailTbl d ON d.Syscode = c.FK_DocSysCode
    JOIN DocTbl h ON h.SysCode = d.Fk_docSysCode
    LEFT JOIN LATERAL (SELECT x.Fk_AccountSyscode, x.Fk_AccountId FROM DocDetailTbl x
                       WHERE c.StatusID = 3 AND x.Fk_docSysCode = c.BehesabDocCode AND x.AmmountIN > 0 LIMIT 1) b ON true
    WHERE h.Fk_YearId = FunYearOfDate($1) AND h.DocDate <= $1 AND coalesce(c.StatusID, 1) IN (1, 3, 5, 6)
      AND (coalesce($2, 0) IN (0, -1) OR h.Fk_ProjectID = $2)
    ORDER BY c.CheckDate, c.SysCode
$$ LANGUAGE sql;

-- Installments of the year not settled by EndDate.
CREATE OR REPLACE FUNCTION CloseFiscalYear_GhestIn_UnPass(EndDate varchar, ProjectId integer)
RETURNS TABLE (SysCode integer, AmmountIN numeric, SerialNo integer, GhestDate varchar, GhestComment varchar,
               DocComment varchar, Belongto integer, AccountSyscode integer, AccountId integer, Cur1Amount numeric,
               Cur2Amount numeric, Cur3Amount numeric, PassDate varchar, PassMiladiDate timestamp, MiladiDate timestamp,
               Benefit numeric) AS $$
    SELECT g.SysCode, d.AmmountIN, g.SerialNo, g.Date, g.Comment, h.Comment, g.Belongto, d.Fk_AccountSyscode, d.Fk_AccountId,
           d.Cur1Amount, d.Cur2Amount, d.Cur3Amount, g.PassDate, g.PassMiladiDate, g.MiladiDate, g.Benefit
    FROM GhestInTBL g JOIN DocDetailTbl d ON d.Syscode = g.FK_DocSysCode
    JOIN DocTbl h ON h.SysCode = d.Fk_docSysCode
    WHERE h.Fk_YearId = FunYearOfDate($1) AND h.DocDate <= $1 AND (coalesce($2, 0) IN (0, -1) OR h.Fk_ProjectID = $2)
      AND NOT EXISTS (SELECT 1 FROM DocDetailTbl x JOIN DocTbl xh ON xh.SysCode = x.Fk_docSysCode
                      WHERE x.LinkFrom = g.FK_DocSysCode AND xh.DocDate <= $1)
    ORDER BY g.Date, g.SysCode
$$ LANGUAGE sql;

-- Issued cheques of the year not cleared by EndDate.
CREATE OR REPLACE FUNCTION CloseFiscalYear_CheckOut_UnPass(EndDate varchar, ProjectId integer)
RETURNS TABLE (SysCode integer, AmmountOut numeric, SerialNo bigint, CheckDate varchar, CheckComment varchar,
               DocComment varchar, BankAccount integer, Belongto integer, AccountSyscode integer, AccountId integer,
               Cur1Amount numeric, Cur2Amount numeric, Cur3Amount numeric) AS $$
    SELECT c.SysCode, d.AmmountOUT, c.SerialNo, c.CheckDate, c.Comment, h.Comment, c.FK_BankAccount, c.Belongto,
           d.Fk_AccountSyscode, d.Fk_AccountId, d.Cur1Amount, d.Cur2Amount, d.Cur3Amount
    FROM CheckOutTBL c JOIN DocDetailTbl d ON d.Syscode = c.FK_DocSysCode
    JOIN DocTbl h ON h.SysCode = d.Fk_docSysCode
    WHERE h.Fk_YearId = FunYearOfDate($1) AND h.DocDate <= $1 AND (coalesce($2, 0) IN (0, -1) OR h.Fk_ProjectID = $2)
      AND NOT EXISTS (SELECT 1 FROM DocDetailTbl x JOIN DocTbl xh ON xh.SysCode = x.Fk_docSysCode
                      WHERE x.LinkFrom = c.FK_DocSysCode AND xh.DocDate <= $1)
    ORDER BY c.CheckDate, c.SysCode
$$ LANGUAGE sql;

-- Closing with "delete the vouchers" (DeleteAllDocument): the vouchers of the year up to TodayDate
-- (the closing date) and the invoices booked on them go; the chain then writes the opening ones.
CREATE OR REPLACE FUNCTION CloseFiscalYear_DeleteAllDoc(TodayDate varchar) RETURNS void AS $$
DECLARE y integer := FunYearOfDate(TodayDate);
BEGIN
    DELETE FROM InvoiceTbl i WHERE i.Fk_YearId = y AND i.InvoiceDate <= TodayDate;
    DELETE FROM DocTbl d WHERE d.Fk_YearId = y AND d.DocDate <= TodayDate;
END
$$ LANGUAGE plpgsql;

-- The profit and loss statement up to EndDate (FiscalYearCls.GetBenefit_*): one row for each
-- income and expense moein (AmountIn its debit balance, AmountOut its credit balance), row 11 the
-- opening stock and row 12 the closing stock valued at FeeKind's fee (0 last purchase, 1 average,
-- 2 FIFO). The profit is the outs less the ins.
CREATE OR REPLACE FUNCTION FunTarazSoodKolByFee(StartDate varchar, EndDate varchar, ProjectId integer, YearId integer, FeeKind integer)
RETURNS TABLE (RowNo integer, Title varchar, AmountIn numeric, AmountOut numeric) AS $$
DECLARE stock_moein integer := FunProgramSettingInt('Program.RemainStockMoeinCode75'); stock numeric := 0;
BEGIN
    RETURN QUERY
        SELECT (100 + row_number() OVER (ORDER BY m.Code))::integer, m.Title,
               greatest(sum(d.AmmountIN - d.AmmountOUT), 0), greatest(sum(d.AmmountOUT - d.AmmountIN), 0)
        FROM DocDetailTbl d JOIN DocTbl h ON h.SysCode = d.Fk_docSysCode
        JOIN Accounts m ON m.AccountId = d.Fk_AccountId JOIN Accounts p ON p.AccountId = m.ParentAccountRef
        WHERE p.Code IN (5, 6) AND h.Fk_YearId = FunTarazSoodKolByFee.YearId AND NOT h.IsTemp
          AND h.DocDate BETWEEN FunTarazSoodKolByFee.StartDate AND FunTarazSoodKolByFee.EndDate
          AND (coalesce(FunTarazSoodKolByFee.ProjectId, 0) IN (0, -1) OR h.Fk_ProjectID = FunTarazSoodKolByFee.ProjectId)
        GROUP BY m.AccountId, m.Code, m.Title;
    RETURN QUERY
        SELECT 11, coalesce((SELECT a.Title FROM Accounts a WHERE a.AccountId = stock_moein), '')::varchar,
               coalesce(sum(d.AmmountIN - d.AmmountOUT), 0), 0::numeric
        FROM DocDetailTbl d JOIN DocTbl h ON h.SysCode = d.Fk_docSysCode
        WHERE d.Fk_AccountId = stock_moein AND h.Fk_YearId = FunTarazSoodKolByFee.YearId AND NOT h.IsTemp
          AND h.DocDate <= FunTarazSoodKolByFee.EndDate
          AND (coalesce(FunTarazSoodKolByFee.ProjectId, 0) IN (0, -1) OR h.Fk_ProjectID = FunTarazSoodKolByFee.ProjectId);
    IF FeeKind = 2 THEN
        SELECT coalesce(sum(r.Remain * FunFIFOFeeByDate(r.GoodSysCode, r.Remain, EndDate, 0, YearId, ProjectId)), 0) INTO stock
        FROM FunGoodRemainByDate(EndDate, YearId, ProjectId) r WHERE r.Remain > 0;
    ELSIF FeeKind = 1 THEN
        SELECT coalesce(sum(r.Remain * coalesce(f.AvgFee, 0)), 0) INTO stock
        FROM FunGoodRemainByDate(EndDate, YearId, ProjectId) r LEFT JOIN FunGoodAvgFeeByDate(EndDate, YearId, ProjectId) f
             ON f.GoodSysCode = r.GoodSysCode WHERE r.Remain > 0;
    ELSE
        SELECT coalesce(sum(r.Remain * coalesce(f.LastFee, 0)), 0) INTO stock
        FROM FunGoodRemainByDate(EndDate, YearId, ProjectId) r LEFT JOIN FunGoodLastFeeByDate(EndDate, YearId, ProjectId) f
             ON f.GoodSysCode = r.GoodSysCode WHERE r.Remain > 0;
    END IF;
    RETURN QUERY SELECT 12, 'موجودی پایان دوره'::varchar, 0::numeric, round(stock, 4);
END
$$ LANGUAGE plpgsql;

CREATE OR REPLACE FUNCTION FunTarazSoodKol(StartDate varchar, EndDate varchar, ProjectId integer, YearId integer)
RETURNS TABLE (RowNo integer, Title varchar, AmountIn numeric, AmountOut numeric) AS $$
    SELECT * FROM FunTarazSoodKolByFee($1, $2, $3, $4, 0) ORDER BY 1
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION FunTarazSoodKol_AVG(StartDate varchar, EndDate varchar, ProjectId integer, YearId integer)
RETURNS TABLE (RowNo integer, Title varchar, AmountIn numeric, AmountOut numeric) AS $$
    SELECT * FROM FunTarazSoodKolByFee($1, $2, $3, $4, 1) ORDER BY 1
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION FunTarazSoodKol_Fifo(StartDate varchar, EndDate varchar, ProjectId integer, YearId integer)
RETURNS TABLE (RowNo integer, Title varchar, AmountIn numeric, AmountOut numeric) AS $$
    SELECT * FROM FunTarazSoodKolByFee($1, $2, $3, $4, 2) ORDER BY 1
$$ LANGUAGE sql;

-- The layouts of the voucher forms' drop-down grids (GridLookUpEditCustomizer.LoadLayout): accounts,
-- received cheques, installments, detail accounts and cost headings. Their data comes from the
-- forms, so they name no procedure.
INSERT INTO GridInfos (ID, RefrenceName, DisplayName, StpName) VALUES
    (220, 'DocFormAccountCMBLookupGrid', 'حساب ها', ''),
    (221, 'DocFormCheckCmbLookupGrid', 'چک ها', ''),
    (222, 'DocFormGhestCmbLookupGrid', 'اقساط', ''),
    (223, 'DocFormDownAccCmbLookupGrid', 'حساب های تفصیلی', ''),
    (224, 'DocFormSarfaslCMBLookupGrid', 'سرفصل ها', '')
ON CONFLICT (ID) DO NOTHING;

-- One layout each, the plainest: the grid shows the columns its data has.
INSERT INTO GridLayoutTBL (FKID, LayoutName, Layout, DefaultLayout, PrimaryLayout)
SELECT g.ID, g.DisplayName, convert_to('<GridLayout />', 'UTF8'), true, true
FROM GridInfos g
WHERE g.ID BETWEEN 200 AND 299 AND NOT EXISTS (SELECT 1 FROM GridLayoutTBL l WHERE l.FKID = g.ID);

-- ---------------------------------------------------------------------------------------------
-- A person's receipt shared out over the visitor's sale invoices it pays (PersonVisitorDocRow and
-- its control, grid "PersonVisitorDocRow"): the part of the row paying each invoice.
CREATE TABLE IF NOT EXISTS InvoicePaymentTBL (
    ID                serial         PRIMARY KEY,
    FK_InvoiceSerialNo integer       NOT NULL,
    FK_DocDetailSysCode integer      NOT NULL REFERENCES DocDetailTbl (Syscode) ON DELETE CASCADE,
    Fee               numeric(28, 4) NOT NULL DEFAULT 0
);

CREATE OR REPLACE FUNCTION STPGetVisitorCodeInDocRow(DetailCode integer) RETURNS TABLE (FK_VisitorSysCode integer) AS $$
    SELECT d.FK_VisitorSysCode FROM DocDetailTbl d WHERE d.Syscode = $1
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION STPUpdateVisitorCodeCulomnDocDetail(DocDetailsyscode integer, VisitorSysCode integer) RETURNS void AS $$
    UPDATE DocDetailTbl SET FK_VisitorSysCode = coalesce($2, 0) WHERE Syscode = $1
$$ LANGUAGE sql;

-- Before the row is edited its payments go; the edit writes the checked ones again.
CREATE OR REPLACE FUNCTION STPUpdateInvoicePaymentTBL(DocDetailsyscode integer) RETURNS void AS $$
    DELETE FROM InvoicePaymentTBL WHERE FK_DocDetailSysCode = $1
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION STPCreateInvoicePayment(InvoiceSerialNo integer, DocDetailSysCode integer, Fee numeric) RETURNS void AS $$
    INSERT INTO InvoicePaymentTBL (FK_InvoiceSerialNo, FK_DocDetailSysCode, Fee) VALUES ($1, $2, coalesce($3, 0))
$$ LANGUAGE sql;

-- The person's sale invoices (of the visitor, when one is given) still to be paid or paid by this
-- row: the invoice's amount, what other rows paid, what is left and this row's part.
CREATE OR REPLACE FUNCTION STPGridList_InvoiceForDocRowPersonVisitor(DocDetailSysCode integer DEFAULT 0,
    VisitorSysCode integer DEFAULT 0, AccountSysCode integer DEFAULT 0)
RETURNS TABLE (InvoiceSerialNo integer, InvoiceNo integer, InvoiceDate varchar, InvoiceVisitor integer,
               TotalAmount numeric, Paid numeric, Remain numeric, Fee numeric, checked boolean, Error varchar) AS $$
BEGIN
    RETURN QUERY
    SELECT i.InvoiceSerialNo, i.InvoiceNo, i.InvoiceDate, i.VisitorSysCode, i.TotalAmount,
           coalesce(o.Paid, 0), i.TotalAmount - coalesce(o.Paid, 0), coalesce(m.Fee, 0), coalesce(m.Fee, 0) > 0, ''::varchar
    FROM VW_InvoiceList i
    LEFT JOIN LATERAL (SELECT sum(p.Fee) AS Paid FROM InvoicePaymentTBL p
                       WHERE p.FK_InvoiceSerialNo = i.InvoiceSerialNo AND p.FK_DocDetailSysCode <> coalesce($1, 0)) o ON true
    LEFT JOIN LATERAL (SELECT sum(p.Fee) AS Fee FROM InvoicePaymentTBL p
                       WHERE p.FK_InvoiceSerialNo = i.InvoiceSerialNo AND p.FK_DocDetailSysCode = coalesce($1, 0)) m ON true
    WHERE i.Type = 1 AND i.FK_AccountSysCode = $3 AND (coalesce($2, 0) = 0 OR i.VisitorSysCode = $2)
      AND (i.TotalAmount - coalesce(o.Paid, 0) > 0 OR coalesce(m.Fee, 0) > 0)
    ORDER BY i.InvoiceDate, i.InvoiceSerialNo;
END
$$ LANGUAGE plpgsql;

INSERT INTO GridInfos (ID, RefrenceName, DisplayName, StpName) VALUES
    (225, 'PersonVisitorDocRow', 'فاکتورهای ویزیتور', 'STPGridList_InvoiceForDocRowPersonVisitor')
ON CONFLICT (ID) DO NOTHING;
INSERT INTO GridLayoutTBL (FKID, LayoutName, Layout, DefaultLayout, PrimaryLayout)
SELECT g.ID, g.DisplayName, convert_to('<GridLayout />', 'UTF8'), true, true
FROM GridInfos g
WHERE g.ID = 225 AND NOT EXISTS (SELECT 1 FROM GridLayoutTBL l WHERE l.FKID = g.ID);
