-- The tax authority (Moadian) jobs: the tax settings (TaxSettingCls, MovadianSettingForm), the tax
-- invoices prepared from the program's invoices and sent to the authority (MovadianInvoiceForm,
-- TaxInvoiceService, TaxInvoiceRepository, TaxInvoiceDetailForm, TaxInvoiceEditForm), their
-- lookups (also read by the person and goods forms: TaxPersonKind, TaxUnit) and the seasonal tax
-- report (MaliatReportForm, the MaliatList grids).
-- The invoices, goods and persons are those of the files that sort before this one (060, 050, 040).

CREATE TABLE IF NOT EXISTS TaxSetting (
    Id                  serial        PRIMARY KEY,
    Title               varchar(200)  NOT NULL DEFAULT '',
    Memory_Id           varchar(50)   NOT NULL,
    Private_Key         text,
    BaseUrl             varchar(400),
    Title_FilaName      varchar(400),
    Seller_MeliCode     varchar(20),
    Seller_EconomicCode varchar(20),
    Seller_ZipCode      varchar(20)
);

-- The lookups; their ids are the values the tax authority's invoice fields take (inty, inp, ins,
-- setm, tob, mu).
CREATE TABLE IF NOT EXISTS TaxInvoiceType (
    Id        integer      PRIMARY KEY,
    TypeTitle varchar(200) NOT NULL
);
CREATE TABLE IF NOT EXISTS TaxInvoicePattern (
    Id           integer      PRIMARY KEY,
    PatternTitle varchar(200) NOT NULL
);
CREATE TABLE IF NOT EXISTS TaxInvoiceIssue (
    Id         integer      PRIMARY KEY,
    IssueTitle varchar(200) NOT NULL
);
CREATE TABLE IF NOT EXISTS TaxInvoiceSettlement (
    Id              integer      PRIMARY KEY,
    SettlementTitle varchar(200) NOT NULL
);
-- TaxInvoiceService.InvoiceStatus: 1 not sent, 2 waiting, 3 has error, 4 confirmed.
CREATE TABLE IF NOT EXISTS TaxInvoiceStatus (
    Id          integer      PRIMARY KEY,
    StatusTitle varchar(200) NOT NULL
);
CREATE TABLE IF NOT EXISTS TaxPersonKind (
    Id              integer      PRIMARY KEY,
    PersonKindTitle varchar(200) NOT NULL
);
CREATE TABLE IF NOT EXISTS TaxUnit (
    Id   integer      PRIMARY KEY,
    Unit varchar(200) NOT NULL
);

INSERT INTO TaxInvoiceType (Id, TypeTitle) VALUES
    (1, 'نوع اول (با مشخصات خریدار)'), (2, 'نوع دوم (بدون مشخصات خریدار)')
ON CONFLICT (Id) DO NOTHING;
INSERT INTO TaxInvoicePattern (Id, PatternTitle) VALUES (1, 'فروش')
ON CONFLICT (Id) DO NOTHING;
INSERT INTO TaxInvoiceIssue (Id, IssueTitle) VALUES
    (1, 'اصلی'), (2, 'اصلاحی'), (3, 'ابطالی'), (4, 'برگشت از فروش')
ON CONFLICT (Id) DO NOTHING;
INSERT INTO TaxInvoiceSettlement (Id, SettlementTitle) VALUES
    (1, 'نقدی'), (2, 'نسیه'), (3, 'نقدی و نسیه')
ON CONFLICT (Id) DO NOTHING;
INSERT INTO TaxInvoiceStatus (Id, StatusTitle) VALUES
    (1, 'ارسال نشده'), (2, 'در انتظار تایید'), (3, 'دارای خطا'), (4, 'تایید شده')
ON CONFLICT (Id) DO NOTHING;
INSERT INTO TaxPersonKind (Id, PersonKindTitle) VALUES
    (1, 'حقیقی'), (2, 'حقوقی'), (3, 'مشارکت مدنی'), (4, 'اتباع غیر ایرانی'), (5, 'مصرف کننده نهایی')
ON CONFLICT (Id) DO NOTHING;
INSERT INTO TaxUnit (Id, Unit) VALUES (1627, 'عدد'), (164, 'کیلوگرم')
ON CONFLICT (Id) DO NOTHING;

-- A tax invoice: one program invoice (InvoiceSerialNo) as prepared for and sent to the authority.
CREATE TABLE IF NOT EXISTS TaxInvoices (
    Id                        serial         PRIMARY KEY,
    InvoiceSerialNo           integer        NOT NULL,
    TaxId                     varchar(50),
    Fk_TaxInvoiceTypeId       integer        REFERENCES TaxInvoiceType (Id),
    InNo                      varchar(50),
    IrTaxId                   varchar(50)    NOT NULL DEFAULT '',
    Fk_TaxInvoicePatternId    integer        REFERENCES TaxInvoicePattern (Id),
    Fk_TaxInvoiceIssueId      integer        REFERENCES TaxInvoiceIssue (Id),
    Fk_TaxInvoiceSettlementId integer        REFERENCES TaxInvoiceSettlement (Id),
    CreateDateTime            timestamp      NOT NULL DEFAULT LOCALTIMESTAMP(3),
    UpdateDateTime            timestamp      NOT NULL DEFAULT LOCALTIMESTAMP(3),
    InvoiceUid                varchar(50)    NOT NULL,
    RefrenceId                varchar(100)   NOT NULL DEFAULT '',
    Fk_TaxSettingId           integer        REFERENCES TaxSetting (Id),
    Fk_TaxInvoiceStatus       integer        NOT NULL DEFAULT 1 REFERENCES TaxInvoiceStatus (Id),
    Fk_UserId                 integer,
    CashAmount                numeric(28, 4) NOT NULL DEFAULT 0,
    PersonAmount              numeric(28, 4) NOT NULL DEFAULT 0
);
CREATE INDEX IF NOT EXISTS TaxInvoices_InvoiceSerialNo ON TaxInvoices (InvoiceSerialNo);
CREATE INDEX IF NOT EXISTS TaxInvoices_InvoiceUid ON TaxInvoices (InvoiceUid);

-- The errors and warnings an inquiry brought back (Tax_InsertErrors; the error list grid).
CREATE TABLE IF NOT EXISTS TaxInvoiceErrors (
    Id                serial        PRIMARY KEY,
    Fk_TaxInvoiceId   integer       NOT NULL REFERENCES TaxInvoices (Id) ON DELETE CASCADE,
    Code              varchar(100),
    Message           varchar(4000),
    ErrorType         varchar(20),
    Fk_TaxErrorTypeId integer,
    CreateDateTime    timestamp     NOT NULL DEFAULT LOCALTIMESTAMP(3)
);

-- The history of a tax invoice (the log grid): a row for its preparing and each change of its
-- status or reference number, with the user who made it.
CREATE TABLE IF NOT EXISTS TaxInvoiceLog (
    Id                  serial       PRIMARY KEY,
    Fk_TaxInvoiceId     integer      NOT NULL REFERENCES TaxInvoices (Id) ON DELETE CASCADE,
    Fk_TaxInvoiceStatus integer,
    RefrenceId          varchar(100),
    Fk_UserId           integer,
    LogDateTime         timestamp    NOT NULL DEFAULT LOCALTIMESTAMP(3)
);

CREATE OR REPLACE FUNCTION Tax_TaxInvoices_Log() RETURNS trigger AS $$
BEGIN
    IF TG_OP = 'INSERT' OR NEW.Fk_TaxInvoiceStatus IS DISTINCT FROM OLD.Fk_TaxInvoiceStatus
       OR NEW.RefrenceId IS DISTINCT FROM OLD.RefrenceId THEN
        INSERT INTO TaxInvoiceLog (Fk_TaxInvoiceId, Fk_TaxInvoiceStatus, RefrenceId, Fk_UserId)
        VALUES (NEW.Id, NEW.Fk_TaxInvoiceStatus, NEW.RefrenceId, NEW.Fk_UserId);
    END IF;
    RETURN NEW;
END
$$ LANGUAGE plpgsql;

DROP TRIGGER IF EXISTS TaxInvoices_Log ON TaxInvoices;
CREATE TRIGGER TaxInvoices_Log AFTER INSERT OR UPDATE ON TaxInvoices
    FOR EACH ROW EXECUTE FUNCTION Tax_TaxInvoices_Log();

-- A tax invoice with its titles, its setting's seller details and its user (GetInfoById).
CREATE OR REPLACE VIEW VW_TaxInvoice_Complete AS
    SELECT t.Id, t.InvoiceSerialNo, t.TaxId, t.Fk_TaxInvoiceTypeId, t.InNo, t.IrTaxId, t.Fk_TaxInvoicePatternId,
           t.Fk_TaxInvoiceIssueId, t.Fk_TaxInvoiceSettlementId, t.CreateDateTime, t.UpdateDateTime, t.InvoiceUid,
           t.RefrenceId, t.Fk_TaxSettingId, t.Fk_TaxInvoiceStatus, t.Fk_UserId, t.CashAmount, t.PersonAmount,
           p.PatternTitle, i.IssueTitle, se.SettlementTitle, ty.TypeTitle, st.StatusTitle,
           s.Title_FilaName, s.Seller_MeliCode, s.Seller_EconomicCode, s.Memory_Id, s.Seller_ZipCode,
           u.UName AS TaxUName
    FROM TaxInvoices t
    LEFT JOIN TaxInvoicePattern p ON p.Id = t.Fk_TaxInvoicePatternId
    LEFT JOIN TaxInvoiceIssue i ON i.Id = t.Fk_TaxInvoiceIssueId
    LEFT JOIN TaxInvoiceSettlement se ON se.Id = t.Fk_TaxInvoiceSettlementId
    LEFT JOIN TaxInvoiceType ty ON ty.Id = t.Fk_TaxInvoiceTypeId
    LEFT JOIN TaxInvoiceStatus st ON st.Id = t.Fk_TaxInvoiceStatus
    LEFT JOIN TaxSetting s ON s.Id = t.Fk_TaxSettingId
    LEFT JOIN Users u ON u.UID = t.Fk_UserId;

-- The goods lines of the program's invoices in the tax authority's terms (body fields sstid,
-- sstt, mu, am, fee, prdis, dis, adis, vra, vam, tsstam): the quantity in base units, the amount
-- before discount, both discount percents and the discount amount, the value-added tax and toll
-- (their rates are fractions, e.g. 0.09 + 0.01).
CREATE OR REPLACE VIEW VW_TaxInvoiceBody AS
    SELECT b.GoodSysCode, b.FK_InvoiceSysCode, b.Title AS Title_Sstt, b.Fk_TaxUnitId::varchar AS TaxUnitId_Mu,
           b.IdTaxGov AS TaxId_Sstid, b.Unit AS TaxUnit, b.Fee, b.Am::double precision AS Quantity_Am,
           b.Rate AS MaliatAvarezPer_Vra, b.Prdis - b.Adis AS DiscountAmount_Dis, b.Prdis AS AmountBeforeDis_Prdis,
           b.Adis AS AmountAfterDis_Adis, round(b.Adis * b.Rate, 0) AS MaliatAvarezAmount_Vam,
           b.Adis + round(b.Adis * b.Rate, 0) AS TotalAmount_Tsstam
    FROM (SELECT d.GoodSysCode, d.FK_InvoiceSysCode, s.Title::varchar AS Title, s.Fk_TaxUnitId,
                 s.IdTaxGov::bigint AS IdTaxGov, tu.Unit::varchar AS Unit, d.Fee::numeric AS Fee,
                 (d.Quantity * d.UnitRate)::numeric AS Am,
                 (coalesce(d.MaliatArzeshAfzoodeh, 0) + coalesce(d.Avarez, 0))::numeric AS Rate,
                 round((d.Quantity * d.UnitRate * d.Fee)::numeric, 0) AS Prdis,
                 round(((1 - coalesce(d.DiscountPercent2, 0) - coalesce(d.DiscountPercent, 0)
                         + coalesce(d.DiscountPercent2, 0) * coalesce(d.DiscountPercent, 0))
                        * d.UnitRate * d.Fee * d.Quantity - coalesce(d.DiscountFee, 0))::numeric, 0) AS Adis
          FROM invoiceDetailTbl d
          JOIN StockTbl s ON s.GoodSysCode = d.GoodSysCode
          LEFT JOIN TaxUnit tu ON tu.Id = s.Fk_TaxUnitId) b;

-- The number of a kind (TelTypeEnum: 103 national code, 104 economic code, 106 account number)
-- in the contact of the person whose account this is.
CREATE OR REPLACE FUNCTION Tax_PersonNumber(AccountSysCode integer, Kind integer) RETURNS varchar AS $$
BEGIN
    RETURN (SELECT n.TelNo FROM PersonTbl p JOIN TelBookNumberTbl n ON n.FK_TelBookID = p.ContactId
            WHERE p.FK_AccountSysCode = $1 AND n.TelNoType = $2 ORDER BY n.ID LIMIT 1);
END
$$ LANGUAGE plpgsql STABLE;

-- The program's sales and returns from sale (types 1 and 3) dated between StartDate and EndDate
-- (the first tab, from which tax invoices are prepared), with their totals.
CREATE OR REPLACE FUNCTION Tax_ListInvoices(StartDate varchar, EndDate varchar)
RETURNS TABLE (InvoiceSerialNo integer, InvoiceNo integer, InvoiceDate varchar, InvoiceMiladiDate timestamp,
               Type integer, CustomerName varchar, Comment varchar, TaxInvoiceCount bigint,
               AmountBeforeDis_Tprdis numeric, DiscountAmount_Tdis numeric, AmountAfterDis_Tadis numeric,
               MaliatAvarezAmount_Tvam numeric, TotalAmount_Tbill numeric) AS $$
#variable_conflict use_column
BEGIN
    RETURN QUERY
    SELECT i.InvoiceSerialNo, i.InvoiceNo, i.InvoiceDate::varchar,
           coalesce(i.InvoiceMiladiDate, FunShamsiToMiladi(i.InvoiceDate))::timestamp, i.Type,
           coalesce(nullif(i.CustomerName, ''), c.Title)::varchar, i.Comment::varchar,
           (SELECT count(*) FROM TaxInvoices t WHERE t.InvoiceSerialNo = i.InvoiceSerialNo),
           coalesce(sum(b.AmountBeforeDis_Prdis), 0), coalesce(sum(b.DiscountAmount_Dis), 0),
           coalesce(sum(b.AmountAfterDis_Adis), 0), coalesce(sum(b.MaliatAvarezAmount_Vam), 0),
           coalesce(sum(b.TotalAmount_Tsstam), 0)
    FROM InvoiceTbl i
    LEFT JOIN CodeMNGDWNTbl c ON c.AccountSysCode = i.FK_AccountSysCode
    LEFT JOIN VW_TaxInvoiceBody b ON b.FK_InvoiceSysCode = i.InvoiceSerialNo
    WHERE i.Type IN (1, 3) AND i.InvoiceDate BETWEEN $1 AND $2
    GROUP BY i.InvoiceSerialNo, i.InvoiceNo, i.InvoiceDate, i.InvoiceMiladiDate, i.Type, i.CustomerName, c.Title, i.Comment
    ORDER BY i.InvoiceDate, i.InvoiceSerialNo;
END
$$ LANGUAGE plpgsql STABLE;

-- The tax invoices of one status whose invoice is dated between StartDate and EndDate, with all
-- that sending them needs (the header fields, the buyer's economic code, kind and account
-- number, the setting's memory id and the seller's economic code) and their errors; ViewBtn holds
-- the Id for the view/edit/delete buttons. One row type for the four tabs' lists.
DO $$ BEGIN
    CREATE TYPE Tax_TaxInvoiceRow AS (
        Id integer, ViewBtn integer, InvoiceSerialNo integer, InvoiceNo integer, InvoiceDate varchar,
        InvoiceMiladiDate timestamp, Type integer, CustomerName varchar, TaxId varchar, InNo varchar,
        IrTaxId varchar, Fk_TaxInvoiceTypeId integer, TypeTitle varchar, Fk_TaxInvoicePatternId integer,
        PatternTitle varchar, Fk_TaxInvoiceIssueId integer, IssueTitle varchar,
        Fk_TaxInvoiceSettlementId integer, SettlementTitle varchar, Fk_TaxInvoiceStatus integer,
        StatusTitle varchar, InvoiceUid varchar, RefrenceId varchar, CreateDateTime timestamp,
        UpdateDateTime timestamp, Fk_TaxSettingId integer, Memory_Id varchar, Seller_EconomicCode varchar,
        EghtesadCode varchar, HesabNo varchar, Fk_TaxPersonKindId integer,
        AmountBeforeDis_Tprdis numeric, DiscountAmount_Tdis numeric, AmountAfterDis_Tadis numeric,
        MaliatAvarezAmount_Tvam numeric, TotalAmount_Tbill numeric, CashAmount numeric,
        PersonAmount numeric, TaxUName varchar, Errors varchar);
EXCEPTION WHEN duplicate_object THEN NULL;
END $$;

CREATE OR REPLACE FUNCTION Tax_ListTaxInvoicesByStatus(StartDate varchar, EndDate varchar, Status integer)
RETURNS SETOF Tax_TaxInvoiceRow AS $$
BEGIN
    RETURN QUERY
    SELECT t.Id, t.Id, t.InvoiceSerialNo, i.InvoiceNo, i.InvoiceDate, i.InvoiceMiladiDate, i.Type, i.CustomerName,
           t.TaxId, t.InNo, t.IrTaxId, t.Fk_TaxInvoiceTypeId, t.TypeTitle, t.Fk_TaxInvoicePatternId, t.PatternTitle,
           t.Fk_TaxInvoiceIssueId, t.IssueTitle, t.Fk_TaxInvoiceSettlementId, t.SettlementTitle,
           t.Fk_TaxInvoiceStatus, t.StatusTitle, t.InvoiceUid, t.RefrenceId, t.CreateDateTime, t.UpdateDateTime,
           t.Fk_TaxSettingId, t.Memory_Id, t.Seller_EconomicCode,
           coalesce(Tax_PersonNumber(a.FK_AccountSysCode, 104), ''), Tax_PersonNumber(a.FK_AccountSysCode, 106),
           coalesce((SELECT p.Fk_TaxPersonKindId::integer FROM PersonTbl p WHERE p.FK_AccountSysCode = a.FK_AccountSysCode), 0),
           i.AmountBeforeDis_Tprdis, i.DiscountAmount_Tdis, i.AmountAfterDis_Tadis, i.MaliatAvarezAmount_Tvam,
           i.TotalAmount_Tbill, t.CashAmount::numeric, t.PersonAmount::numeric, t.TaxUName,
           (SELECT string_agg(e.Code || ': ' || e.Message, ' | ' ORDER BY e.Id)::varchar
            FROM TaxInvoiceErrors e WHERE e.Fk_TaxInvoiceId = t.Id)
    FROM VW_TaxInvoice_Complete t
    JOIN Tax_ListInvoices(StartDate, EndDate) i ON i.InvoiceSerialNo = t.InvoiceSerialNo
    JOIN InvoiceTbl a ON a.InvoiceSerialNo = t.InvoiceSerialNo
    WHERE t.Fk_TaxInvoiceStatus = Status
    ORDER BY t.Id;
END
$$ LANGUAGE plpgsql STABLE;

CREATE OR REPLACE FUNCTION Tax_ListTaxInvoiceNotSend(StartDate varchar, EndDate varchar) RETURNS SETOF Tax_TaxInvoiceRow AS $$
    SELECT * FROM Tax_ListTaxInvoicesByStatus($1, $2, 1)
$$ LANGUAGE sql STABLE;
CREATE OR REPLACE FUNCTION Tax_ListTaxInvoiceWaiting(StartDate varchar, EndDate varchar) RETURNS SETOF Tax_TaxInvoiceRow AS $$
    SELECT * FROM Tax_ListTaxInvoicesByStatus($1, $2, 2)
$$ LANGUAGE sql STABLE;
CREATE OR REPLACE FUNCTION Tax_ListTaxInvoiceHasError(StartDate varchar, EndDate varchar) RETURNS SETOF Tax_TaxInvoiceRow AS $$
    SELECT * FROM Tax_ListTaxInvoicesByStatus($1, $2, 3)
$$ LANGUAGE sql STABLE;
CREATE OR REPLACE FUNCTION Tax_ListTaxInvoiceConfirmed(StartDate varchar, EndDate varchar) RETURNS SETOF Tax_TaxInvoiceRow AS $$
    SELECT * FROM Tax_ListTaxInvoicesByStatus($1, $2, 4)
$$ LANGUAGE sql STABLE;

-- The goods lines of one invoice (the detail form's goods grid).
CREATE OR REPLACE FUNCTION Tax_ListTaxInvoiceDetail(InvoiceSeial integer) RETURNS SETOF VW_TaxInvoiceBody AS $$
    SELECT * FROM VW_TaxInvoiceBody b WHERE b.FK_InvoiceSysCode = $1
$$ LANGUAGE sql STABLE;

-- The errors and warnings of one tax invoice (the detail form's error grid).
CREATE OR REPLACE FUNCTION Tax_ListTaxInvoiceErrors(TaxInvoiceId integer)
RETURNS TABLE (Id integer, Code varchar, Message varchar, ErrorType varchar, CreateDateTime timestamp) AS $$
    SELECT e.Id, e.Code, e.Message, e.ErrorType, e.CreateDateTime FROM TaxInvoiceErrors e
    WHERE e.Fk_TaxInvoiceId = $1 ORDER BY e.Id
$$ LANGUAGE sql STABLE;

-- The history of one tax invoice (the detail form's log grid).
CREATE OR REPLACE FUNCTION Tax_ListTaxInvoiceLog(Id integer)
RETURNS TABLE (LogId integer, LogDateTime timestamp, StatusTitle varchar, RefrenceId varchar, UName varchar) AS $$
    SELECT l.Id, l.LogDateTime, s.StatusTitle, l.RefrenceId, u.UName FROM TaxInvoiceLog l
    LEFT JOIN TaxInvoiceStatus s ON s.Id = l.Fk_TaxInvoiceStatus
    LEFT JOIN Users u ON u.UID = l.Fk_UserId
    WHERE l.Fk_TaxInvoiceId = $1 ORDER BY l.Id
$$ LANGUAGE sql STABLE;

-- Saving tax invoices: one new row (returns its Id), one row's edit, and the prepared rows of
-- @Input (TaxInvoiceModel's fields in order): a row whose Id or InvoiceUid is known is updated,
-- the others are added.
CREATE OR REPLACE FUNCTION Tax_CreateTaxInvoice(InvoiceSerialNo integer, TaxId varchar, InvoiceTypeId integer,
    InNo varchar, IrTaxId varchar, InvoicePatternId integer, InvoiceIssueId integer, InvoiceSettlementId integer,
    InvoiceUid varchar, RefrenceId varchar, SettingId integer, InvoiceStatus integer, UserId integer)
RETURNS integer AS $$
    INSERT INTO TaxInvoices (InvoiceSerialNo, TaxId, Fk_TaxInvoiceTypeId, InNo, IrTaxId, Fk_TaxInvoicePatternId,
        Fk_TaxInvoiceIssueId, Fk_TaxInvoiceSettlementId, InvoiceUid, RefrenceId, Fk_TaxSettingId, Fk_TaxInvoiceStatus, Fk_UserId)
    VALUES ($1, $2, $3, $4, coalesce($5, ''), $6, $7, $8, $9, coalesce($10, ''), $11, coalesce($12, 1), $13)
    RETURNING Id
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION Tax_UpdateTaxInvoice(Id integer, InvoiceSerialNo integer, TaxId varchar, InvoiceTypeId integer,
    InNo varchar, IrTaxId varchar, InvoicePatternId integer, InvoiceIssueId integer, InvoiceSettlementId integer,
    InvoiceUid varchar, RefrenceId varchar, SettingId integer, InvoiceStatus integer, UserId integer,
    CashAmount numeric, PersonAmount numeric)
RETURNS void AS $$
    UPDATE TaxInvoices SET InvoiceSerialNo = $2, TaxId = $3, Fk_TaxInvoiceTypeId = $4, InNo = $5, IrTaxId = coalesce($6, ''),
        Fk_TaxInvoicePatternId = $7, Fk_TaxInvoiceIssueId = $8, Fk_TaxInvoiceSettlementId = $9, InvoiceUid = $10,
        RefrenceId = coalesce($11, ''), Fk_TaxSettingId = $12, Fk_TaxInvoiceStatus = $13, Fk_UserId = $14,
        CashAmount = coalesce($15, 0), PersonAmount = coalesce($16, 0), UpdateDateTime = LOCALTIMESTAMP(3)
    WHERE TaxInvoices.Id = $1
$$ LANGUAGE sql;

DO $$ BEGIN
    CREATE TYPE Tax_TaxInvoiceList AS (Id integer, InvoiceSerialNo integer, TaxId varchar, InvoiceTypeId integer,
        InNo varchar, IrTaxId varchar, InvoicePatternId integer, InvoiceIssueId integer, InvoiceSettlementId integer,
        InvoiceUid varchar, RefrenceId varchar, SettingId integer, InvoiceStatus integer, UserId integer,
        CashAmount numeric, PersonAmount numeric);
EXCEPTION WHEN duplicate_object THEN NULL;
END $$;

CREATE OR REPLACE FUNCTION Tax_TaxInvoice_Update_Merge(Input Tax_TaxInvoiceList[]) RETURNS void AS $$
BEGIN
    UPDATE TaxInvoices t SET InvoiceSerialNo = i.InvoiceSerialNo, TaxId = i.TaxId, Fk_TaxInvoiceTypeId = i.InvoiceTypeId,
        InNo = i.InNo, IrTaxId = coalesce(i.IrTaxId, ''), Fk_TaxInvoicePatternId = i.InvoicePatternId,
        Fk_TaxInvoiceIssueId = i.InvoiceIssueId, Fk_TaxInvoiceSettlementId = i.InvoiceSettlementId,
        RefrenceId = coalesce(i.RefrenceId, ''), Fk_TaxSettingId = i.SettingId,
        Fk_TaxInvoiceStatus = coalesce(i.InvoiceStatus, 1), Fk_UserId = i.UserId,
        CashAmount = coalesce(i.CashAmount, 0), PersonAmount = coalesce(i.PersonAmount, 0), UpdateDateTime = LOCALTIMESTAMP(3)
    FROM unnest(Input) i
    WHERE (coalesce(i.Id, 0) <> 0 AND t.Id = i.Id) OR (coalesce(i.Id, 0) = 0 AND t.InvoiceUid = i.InvoiceUid);
    INSERT INTO TaxInvoices (InvoiceSerialNo, TaxId, Fk_TaxInvoiceTypeId, InNo, IrTaxId, Fk_TaxInvoicePatternId,
        Fk_TaxInvoiceIssueId, Fk_TaxInvoiceSettlementId, InvoiceUid, RefrenceId, Fk_TaxSettingId, Fk_TaxInvoiceStatus,
        Fk_UserId, CashAmount, PersonAmount)
    SELECT i.InvoiceSerialNo, i.TaxId, i.InvoiceTypeId, i.InNo, coalesce(i.IrTaxId, ''), i.InvoicePatternId, i.InvoiceIssueId,
        i.InvoiceSettlementId, i.InvoiceUid, coalesce(i.RefrenceId, ''), i.SettingId, coalesce(i.InvoiceStatus, 1), i.UserId,
        coalesce(i.CashAmount, 0), coalesce(i.PersonAmount, 0)
    FROM unnest(Input) i
    WHERE coalesce(i.Id, 0) = 0 AND NOT EXISTS (SELECT 1 FROM TaxInvoices t WHERE t.InvoiceUid = i.InvoiceUid);
END
$$ LANGUAGE plpgsql;

-- The answers of the tax authority (@Input: InvoiceUid, RefrenceId, InvoiceStatus, UserId): the
-- reference number a sent invoice got and the status a send or an inquiry gave it.
DO $$ BEGIN
    CREATE TYPE Tax_TaxInvoiceRefList AS (InvoiceUid varchar, RefrenceId varchar, InvoiceStatus integer, UserId integer);
EXCEPTION WHEN duplicate_object THEN NULL;
END $$;

CREATE OR REPLACE FUNCTION Tax_TaxInvoice_UpdateReferenceId_Merge(Input Tax_TaxInvoiceRefList[]) RETURNS void AS $$
    UPDATE TaxInvoices t SET RefrenceId = coalesce(i.RefrenceId, t.RefrenceId), Fk_TaxInvoiceStatus = i.InvoiceStatus,
        Fk_UserId = i.UserId, UpdateDateTime = LOCALTIMESTAMP(3)
    FROM unnest($1) i
    WHERE t.InvoiceUid = i.InvoiceUid
$$ LANGUAGE sql;

-- The errors and warnings of an inquiry (@Input: taxInvoiceId, code, message, errorType,
-- taxErrorTypeId); they take the place of the invoice's earlier ones.
DO $$ BEGIN
    CREATE TYPE Tax_ErrorList AS (taxInvoiceId integer, code varchar, message varchar, errorType varchar, taxErrorTypeId integer);
EXCEPTION WHEN duplicate_object THEN NULL;
END $$;

CREATE OR REPLACE FUNCTION Tax_InsertErrors(Input Tax_ErrorList[]) RETURNS void AS $$
BEGIN
    DELETE FROM TaxInvoiceErrors WHERE Fk_TaxInvoiceId IN (SELECT i.taxInvoiceId FROM unnest(Input) i);
    INSERT INTO TaxInvoiceErrors (Fk_TaxInvoiceId, Code, Message, ErrorType, Fk_TaxErrorTypeId)
    SELECT i.taxInvoiceId, i.code, i.message, i.errorType, i.taxErrorTypeId FROM unnest(Input) i;
END
$$ LANGUAGE plpgsql;

-- The seasonal tax report (MaliatList, MaliatReportForm): the goods lines of the purchases, sales
-- and their returns dated between StartDate and EndDate, summed by invoice and good, with the
-- other party's details, in the columns the tax office's software takes (Type 1 and 3 go to its
-- sales table, the others to its purchases table). A date the dialog leaves empty sets no bound.
CREATE OR REPLACE FUNCTION Tax_MaliatSeasonReport(StartDate varchar DEFAULT '0000/00/00', EndDate varchar DEFAULT '9999/99/99')
RETURNS TABLE (Type integer, InvoiceSerialNo integer, InvoiceDate varchar, KalaKhadamatName varchar, KalaCode varchar,
               BargashtType integer, Price numeric, MaliatArzeshAfzoodeh numeric, AvarezArzeshAfzoodeh numeric,
               HCKharidarTypeCode integer, KharidarPostCode varchar, KharidarTell varchar, KharidarAddress varchar,
               KharidarName varchar, KharidarLastNameSherkatName varchar, KharidarEconomicNO varchar,
               KharidarNationalCode varchar, HCKharidarType1Code integer, StateCode varchar, CityCode varchar,
               Tajmiee numeric) AS $$
#variable_conflict use_column
BEGIN
    RETURN QUERY
    SELECT r.Type, r.InvoiceSerialNo, r.InvoiceDate, r.Title, r.KalaCode, CASE WHEN r.Type IN (3, 4) THEN 1 ELSE 0 END,
           r.Price, r.Maliat, r.Avarez, p.Fk_TaxPersonKindId::integer,
           Tax_PersonNumber(r.FK_AccountSysCode, 101), Tax_PersonNumber(r.FK_AccountSysCode, 1),
           c.Address::varchar, Tax_PersonNumber(r.FK_AccountSysCode, 107),
           coalesce(Tax_PersonNumber(r.FK_AccountSysCode, 108), r.AccountTitle),
           Tax_PersonNumber(r.FK_AccountSysCode, 104), Tax_PersonNumber(r.FK_AccountSysCode, 103),
           p.Fk_TaxPersonKindId::integer, c.FK_IDOstan::varchar, c.FK_IDCity::varchar, r.Price + r.Maliat + r.Avarez
    FROM (SELECT i.Type::integer AS Type, i.InvoiceSerialNo::integer AS InvoiceSerialNo, i.InvoiceDate::varchar AS InvoiceDate,
                 i.FK_AccountSysCode::integer AS FK_AccountSysCode, a.Title::varchar AS AccountTitle,
                 s.Title::varchar AS Title, coalesce(nullif(s.IdTaxGov, 0)::varchar, s.Code::varchar) AS KalaCode,
                 round(sum(x.Net), 0) AS Price, round(sum(x.Net * coalesce(d.MaliatArzeshAfzoodeh, 0)), 0) AS Maliat,
                 round(sum(x.Net * coalesce(d.Avarez, 0)), 0) AS Avarez
          FROM InvoiceTbl i
          JOIN invoiceDetailTbl d ON d.FK_InvoiceSysCode = i.InvoiceSerialNo
          JOIN StockTbl s ON s.GoodSysCode = d.GoodSysCode
          LEFT JOIN CodeMNGDWNTbl a ON a.AccountSysCode = i.FK_AccountSysCode
          CROSS JOIN LATERAL (SELECT ((1 - coalesce(d.DiscountPercent2, 0) - coalesce(d.DiscountPercent, 0)
                                       + coalesce(d.DiscountPercent2, 0) * coalesce(d.DiscountPercent, 0))
                                      * d.UnitRate * d.Fee * d.Quantity - coalesce(d.DiscountFee, 0))::numeric AS Net) x
          WHERE i.Type IN (1, 2, 3, 4) AND i.InvoiceDate BETWEEN $1 AND $2
          GROUP BY i.Type, i.InvoiceSerialNo, i.InvoiceDate, i.FK_AccountSysCode, a.Title, s.Title, s.IdTaxGov, s.Code) r
    LEFT JOIN PersonTbl p ON p.FK_AccountSysCode = r.FK_AccountSysCode
    LEFT JOIN TelBook c ON c.ID = p.ContactId
    ORDER BY r.InvoiceDate, r.InvoiceSerialNo, r.Title;
END
$$ LANGUAGE plpgsql STABLE;

-- The grids: the four tabs of the tax invoice form, the detail form's three grids, and the
-- seasonal tax report under the report menu.
INSERT INTO GridInfos (ID, RefrenceName, DisplayName, StpName) VALUES
    (600, 'TaxInvoice', 'فاکتورهای فروش', 'Tax_ListInvoices'),
    (601, 'TaxInvoiceNotSend', 'صورتحساب های ارسال نشده', 'Tax_ListTaxInvoiceNotSend'),
    (602, 'TaxInvoiceWaiting', 'صورتحساب های در انتظار تایید', 'Tax_ListTaxInvoiceWaiting'),
    (603, 'TaxInvoiceHasError', 'صورتحساب های دارای خطا', 'Tax_ListTaxInvoiceHasError'),
    (604, 'TaxInvoiceConfirmed', 'صورتحساب های تایید شده', 'Tax_ListTaxInvoiceConfirmed'),
    (605, 'TaxInvoiceDetail', 'اقلام صورتحساب', 'Tax_ListTaxInvoiceDetail'),
    (606, 'TaxInvoiceErrorList', 'خطاهای صورتحساب', 'Tax_ListTaxInvoiceErrors'),
    (607, 'TaxInvoiceLog', 'سابقه صورتحساب', 'Tax_ListTaxInvoiceLog'),
    (610, 'MaliatList', 'گزارش فصلی خرید و فروش', 'Tax_MaliatSeasonReport')
ON CONFLICT (ID) DO NOTHING;

-- One layout each, the plainest: the grid shows the columns its data has.
INSERT INTO GridLayoutTBL (FKID, LayoutName, Layout, DefaultLayout, PrimaryLayout)
SELECT g.ID, g.DisplayName, convert_to('<GridLayout />', 'UTF8'), true, true
FROM GridInfos g
WHERE g.ID BETWEEN 600 AND 699 AND NOT EXISTS (SELECT 1 FROM GridLayoutTBL l WHERE l.FKID = g.ID);

-- The seasonal report's dates, which its parameter dialog asks for.
INSERT INTO ParameterInfoTBL (StpName, ParameterName, ParameterValue, ParameterEditor, Description) VALUES
    ('Tax_MaliatSeasonReport', 'startdate', NULL, 'date', 'از تاریخ'),
    ('Tax_MaliatSeasonReport', 'enddate', NULL, 'date', 'تا تاریخ')
ON CONFLICT (StpName, ParameterName) DO NOTHING;
