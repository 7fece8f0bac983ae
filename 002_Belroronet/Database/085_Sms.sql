-- SMS (SMSCls, SMSsendCls): the log of every message sent, the due received cheques and
-- installments the reminders go to (by hand between two dates, by the main window's timer on the
-- due day and a set number of days before it), and the gateway settings. Mobile numbers are the
-- persons' (040_Persons.sql: STPGetMobileByAccCode); cheques and installments those of
-- 045_Vouchers_Cheques.sql.

-- One row a message: to whom (account, mobile), when, the text, and what the gateway answered
-- (Msg, the message's id at the gateway PanelID, the batch BatchKey).
CREATE TABLE IF NOT EXISTS SmsLogTbl (
    ID             serial         PRIMARY KEY,
    AccountSysCode integer        NOT NULL DEFAULT 0,
    Mobile         varchar(50)    NOT NULL DEFAULT '',
    Date           timestamp,
    ShamsiDate     varchar(10),
    Message        varchar(4000)  NOT NULL DEFAULT '',
    IsSuccessfull  boolean        NOT NULL DEFAULT false,
    Msg            varchar(4000)  NOT NULL DEFAULT '',
    PanelID        varchar(100)   NOT NULL DEFAULT '',
    BatchKey       varchar(100)   NOT NULL DEFAULT ''
);

CREATE OR REPLACE FUNCTION STPCreateSmsLog(AccountSysCode integer, Mobile varchar, Date timestamp, ShamsiDate varchar,
    Message varchar, IsSuccessfull boolean, Msg varchar, PanelID varchar, BatchKey varchar) RETURNS void AS $$
    INSERT INTO SmsLogTbl (AccountSysCode, Mobile, Date, ShamsiDate, Message, IsSuccessfull, Msg, PanelID, BatchKey)
    VALUES (coalesce($1, 0), coalesce($2, ''), coalesce($3, LOCALTIMESTAMP), coalesce($4, FunMiladiToShamsi(LOCALTIMESTAMP)),
            coalesce($5, ''), coalesce($6, false), coalesce($7, ''), coalesce($8, ''), coalesce($9, ''))
$$ LANGUAGE sql;

-- The Shamsi date Days days from today.
CREATE OR REPLACE FUNCTION FunSmsShamsiDay(Days integer) RETURNS varchar AS $$
    SELECT FunMiladiToShamsi(CURRENT_DATE + coalesce($1, 0))
$$ LANGUAGE sql STABLE;

-- Received cheques still in hand or in the bank (not cleared, spent or bounced), with the mobile of
-- the person they belong to ('' when none).
CREATE OR REPLACE VIEW VW_CheckInForSMS AS
    SELECT v.DetailCode, v.SerialNo, v.CheckDate, v.AmmountIn, v.Belongto, v.BelongtoTitle, v.BankName,
           coalesce((SELECT s.Mobile FROM PersonTbl p JOIN VW_ContactId_ContactSumary s ON s.ID = p.ContactId
                     WHERE p.FK_AccountSysCode = v.Belongto LIMIT 1), '')::varchar AS MobileNo
    FROM VW_CheckInComplete v
    WHERE v.StatusID IN (1, 3);

-- Installments not yet received, likewise; Date is the due date.
CREATE OR REPLACE VIEW VW_GhestInForSMS AS
    SELECT v.DetailCode, v.SerialNo, v.GhestDate AS Date, v.AmmountIn, v.Belongto, v.BelongtoTitle,
           coalesce((SELECT s.Mobile FROM PersonTbl p JOIN VW_ContactId_ContactSumary s ON s.ID = p.ContactId
                     WHERE p.FK_AccountSysCode = v.Belongto LIMIT 1), '')::varchar AS MobileNo
    FROM VW_GhestInComplete v
    WHERE NOT v.IsPass;

-- The cheques due on the day Day days from today (today when Day is not given).
CREATE OR REPLACE FUNCTION STPListCheckInCurrentDayForSMS(Day integer DEFAULT 0) RETURNS SETOF VW_CheckInForSMS AS $$
    SELECT * FROM VW_CheckInForSMS v WHERE v.CheckDate = FunSmsShamsiDay($1) ORDER BY v.SerialNo
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION STPListGhestInCurrentDayForSMS(Day integer DEFAULT 0) RETURNS SETOF VW_GhestInForSMS AS $$
    SELECT * FROM VW_GhestInForSMS v WHERE v.Date = FunSmsShamsiDay($1) ORDER BY v.SerialNo
$$ LANGUAGE sql;

-- The cheques due from Startdate (today when empty) to Enddate (when empty, PeriodDays days later;
-- PeriodDays 0 takes the user's reminder gap, style.checksmsdaygap, else 3); the range chosen is
-- handed back in the three parameters and the cheques in Rows.
CREATE OR REPLACE FUNCTION STPListCheckInForSMS(INOUT Startdate varchar DEFAULT '', INOUT Enddate varchar DEFAULT '',
    INOUT PeriodDays integer DEFAULT 0, OUT Rows refcursor) AS $$
BEGIN
    SELECT d.Startdate, d.Enddate, d.PeriodDays INTO Startdate, Enddate, PeriodDays
    FROM FunSmsRange(Startdate, Enddate, PeriodDays, 'style.checksmsdaygap') d;
    OPEN Rows FOR SELECT * FROM VW_CheckInForSMS v WHERE v.CheckDate BETWEEN Startdate AND Enddate
                  ORDER BY v.CheckDate, v.SerialNo;
END
$$ LANGUAGE plpgsql;

CREATE OR REPLACE FUNCTION STPListGhestInForSMS(INOUT Startdate varchar DEFAULT '', INOUT Enddate varchar DEFAULT '',
    INOUT PeriodDays integer DEFAULT 0, OUT Rows refcursor) AS $$
BEGIN
    SELECT d.Startdate, d.Enddate, d.PeriodDays INTO Startdate, Enddate, PeriodDays
    FROM FunSmsRange(Startdate, Enddate, PeriodDays, 'style.ghestsmsdaygap') d;
    OPEN Rows FOR SELECT * FROM VW_GhestInForSMS v WHERE v.Date BETWEEN Startdate AND Enddate
                  ORDER BY v.Date, v.SerialNo;
END
$$ LANGUAGE plpgsql;

CREATE OR REPLACE FUNCTION FunSmsRange(Startdate varchar, Enddate varchar, PeriodDays integer, GapKey varchar)
RETURNS TABLE (Startdate varchar, Enddate varchar, PeriodDays integer) AS $$
    WITH g AS (SELECT coalesce(nullif($1, ''), FunSmsShamsiDay(0)) AS s,
                      coalesce(nullif($3, 0), (SELECT CASE WHEN x.Keyvalue ~ '^[0-9]+$' THEN x.Keyvalue::integer END
                                               FROM stpGetdatabasesetting($4, FunUserId()) x), 3) AS p)
    SELECT g.s, coalesce(nullif($2, ''), FunMiladiToShamsi(FunShamsiToMiladi(g.s) + g.p * interval '1 day'))::varchar, g.p
    FROM g
$$ LANGUAGE sql STABLE;

-- The installments the user selected: DetailCodeArr holds their voucher rows.
CREATE OR REPLACE FUNCTION STPMultiSelectListGhestInForSMS(DetailCodeArr IdList[]) RETURNS SETOF VW_GhestInForSMS AS $$
    SELECT * FROM VW_GhestInForSMS v WHERE v.DetailCode IN (SELECT a.Id FROM unnest($1) a) ORDER BY v.Date, v.SerialNo
$$ LANGUAGE sql;

-- The SMS gateway's key pair and line number: the gateway stand-in (stubs/SmsServer) on this
-- machine accepts these, where none is set. The settings form saves the user's own over them.
INSERT INTO DataBaseSetting AS s (UserId, KeyName, KeyValue) VALUES
    (0, 'style.apikey', 'belroro-local-sms-key'),
    (0, 'style.securitycode', 'belroro-local-sms-secret'),
    (0, 'style.number', '30004505')
ON CONFLICT (UserId, KeyName) DO UPDATE SET KeyValue = EXCLUDED.KeyValue WHERE coalesce(s.KeyValue, '') = '';
