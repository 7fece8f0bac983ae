-- Invoices and sales (InvoiceCls, FactorForm, ViewFactorForm, FactorListForm, InvoiceStatus, POS,
-- ManiBon), price lists (PricingCls), distribution lists (DistributionCls) and the visitors' visit
-- schedule (VisitScaduleForm). An invoice's Type is InvoiceCls.InvoiveTypeCST: 1 sale, 2 purchase,
-- 3 return from sale, 4 return to supplier, 5 warehouse issue, 6 warehouse receipt.

-- The stages of an order (InvoiceCls.InvoiveStatus), the text each sends and how it is shown.
CREATE TABLE IF NOT EXISTS InvoiceStatusTBL (
    ID               integer       PRIMARY KEY,
    Title            varchar(200)  NOT NULL,
    Color            integer       NOT NULL DEFAULT 0,
    HexaColor        varchar(20),
    FormatString     varchar(4000),
    SendSms          boolean       NOT NULL DEFAULT false,
    SendNotification boolean       NOT NULL DEFAULT false
);
INSERT INTO InvoiceStatusTBL (ID, Title) VALUES
    (0, 'Register'), (1, 'Confirm'), (2, 'Preparation'), (3, 'Send'), (4, 'Delivered'), (5, 'Return')
ON CONFLICT (ID) DO NOTHING;

-- The ways an invoice is settled (the settlement box of an invoice).
CREATE TABLE IF NOT EXISTS TypeOfSettlementTBL (
    AccountSysCode serial       PRIMARY KEY,
    Title          varchar(200) NOT NULL
);

CREATE TABLE IF NOT EXISTS InvoiceTbl (
    InvoiceSerialNo     serial         PRIMARY KEY,
    InvoiceNo           integer        NOT NULL DEFAULT 0,
    Type                integer        NOT NULL,
    CustomerName        varchar(400)   NOT NULL DEFAULT '',
    FK_AccountSysCode   integer        NOT NULL DEFAULT 0,
    Comment             varchar(4000)  NOT NULL DEFAULT '',
    InvoiceDate         varchar(10)    NOT NULL,
    InvoiceMiladiDate   timestamp,
    UserNo              integer        NOT NULL DEFAULT 0,
    FK_DocsysCode       integer        NOT NULL DEFAULT 0,
    Amani               boolean        NOT NULL DEFAULT false,
    Sign                integer        NOT NULL DEFAULT 0,
    VisitorSysCode      integer        NOT NULL DEFAULT 0,
    VisitorSyScode2     integer        NOT NULL DEFAULT 0,
    Visitor2Per         numeric(18, 6) NOT NULL DEFAULT 0,
    DriversSysCode      integer        NOT NULL DEFAULT 0,
    DistributorSysCode  integer        NOT NULL DEFAULT 0,
    SettlementSysCode   integer        NOT NULL DEFAULT 0,
    RecivedDate         varchar(10),
    DelivaredDate       varchar(10),
    PaymentDate         varchar(10),
    FollowDate          varchar(10),
    ArchiveName         varchar(200),
    CurrencyID          integer        NOT NULL DEFAULT 0,
    CurRateDef          numeric(28, 8) NOT NULL DEFAULT 1,
    BaseRate            numeric(28, 8) NOT NULL DEFAULT 1,
    BranchTelID         integer        NOT NULL DEFAULT 0,
    ServerInvoiceSerial integer        NOT NULL DEFAULT 0,
    FK_ServerTypeID     integer        NOT NULL DEFAULT 1,
    Mobile              varchar(50),
    Address             varchar(1000),
    ShopToken           varchar(200),
    ZipCode             varchar(50),
    DeliverName         varchar(200),
    StatusID            integer        NOT NULL DEFAULT 0,
    StatusPromp         varchar(4000),
    ShopID              integer        NOT NULL DEFAULT 0,
    PostFollowCode      varchar(200),
    FK_ReturnResonID    integer        NOT NULL DEFAULT 0,
    Field1              varchar(400),
    Field2              varchar(400),
    Field3              varchar(400),
    Field4              varchar(400),
    Benefit             numeric(28, 4) NOT NULL DEFAULT 0,
    Fk_ProjectID        integer        NOT NULL DEFAULT 0,
    IsFirstRemain       boolean        NOT NULL DEFAULT false,
    Fk_YearId           integer        NOT NULL DEFAULT 1,
    Signature           bytea,
    IsUpdate            boolean        NOT NULL DEFAULT true,
    SysDate             timestamp      NOT NULL DEFAULT LOCALTIMESTAMP(3)
);

CREATE TABLE IF NOT EXISTS invoiceDetailTbl (
    SysCode              serial         PRIMARY KEY,
    FK_InvoiceSysCode    integer        NOT NULL REFERENCES InvoiceTbl (InvoiceSerialNo) ON DELETE CASCADE,
    GoodSysCode          integer        NOT NULL,
    Comment              varchar(4000),
    Quantity             numeric(28, 6) NOT NULL DEFAULT 0,
    Fee                  numeric(28, 6) NOT NULL DEFAULT 0,
    Unit                 varchar(100),
    UnitRate             numeric(28, 6) NOT NULL DEFAULT 1,
    UserPrice            numeric(28, 6) NOT NULL DEFAULT 0,
    SerialNo             varchar(200),
    Size                 integer        NOT NULL DEFAULT 0,
    Color                integer        NOT NULL DEFAULT 0,
    WareHouse            integer        NOT NULL DEFAULT 0,
    DiscountPercent      numeric(18, 8) NOT NULL DEFAULT 0,
    DiscountPercent2     numeric(18, 8) NOT NULL DEFAULT 0,
    DiscountFee          numeric(28, 6) NOT NULL DEFAULT 0,
    Term                 varchar(1000),
    RowNo                integer        NOT NULL DEFAULT 0,
    MaliatArzeshAfzoodeh numeric(18, 8) NOT NULL DEFAULT 0,
    Avarez               numeric(18, 8) NOT NULL DEFAULT 0,
    DateExpire           varchar(10),
    CurID                integer        NOT NULL DEFAULT 0,
    BaseRate             numeric(28, 8) NOT NULL DEFAULT 1,
    CurRateDef           numeric(28, 8) NOT NULL DEFAULT 1,
    Visitor              integer        NOT NULL DEFAULT 0,
    Cost                 numeric(28, 6) NOT NULL DEFAULT 0,
    VisitorFee           numeric(28, 6) NOT NULL DEFAULT 0,
    VisitorPer           numeric(18, 8) NOT NULL DEFAULT 0,
    WeightCar            numeric(28, 6) NOT NULL DEFAULT 0,
    WeighCarwithBar      numeric(28, 6) NOT NULL DEFAULT 0,
    BenefitCost          numeric(28, 6) NOT NULL DEFAULT 0,
    PromotionGoodSysCode integer        NOT NULL DEFAULT 0
);
CREATE INDEX IF NOT EXISTS invoiceDetailTbl_Invoice ON invoiceDetailTbl (FK_InvoiceSysCode);
CREATE INDEX IF NOT EXISTS invoiceDetailTbl_Good ON invoiceDetailTbl (GoodSysCode);

-- The extra cost and revenue lines of an invoice (kinds in InvoiceCostTbl).
CREATE TABLE IF NOT EXISTS InvoiceCostDetailTbl (
    SysCode               serial         PRIMARY KEY,
    FK_FactorSerialNo     integer        NOT NULL REFERENCES InvoiceTbl (InvoiceSerialNo) ON DELETE CASCADE,
    FK_InvoiceCostSysCode integer        NOT NULL REFERENCES InvoiceCostTbl (SysCode),
    Amount                numeric(28, 4) NOT NULL DEFAULT 0,
    CurID                 integer        NOT NULL DEFAULT 0,
    BaseRate              numeric(28, 8) NOT NULL DEFAULT 1,
    CurRateDef            numeric(28, 8) NOT NULL DEFAULT 1
);

-- The invoices chosen for one print of warehouse slips (FactorListForm, PrintHavalehAnbar).
CREATE TABLE IF NOT EXISTS InvoiceSerialForHavaleh (
    InvoiceSerial integer NOT NULL
);

-- Every card payment tried on a POS terminal (POS), with the voucher row it was booked to.
CREATE TABLE IF NOT EXISTS PosTransactionTBL (
    SysCode       serial         PRIMARY KEY,
    InvoiceSerial integer        NOT NULL DEFAULT 0,
    InvoiceNo     integer        NOT NULL DEFAULT 0,
    Amount        numeric(28, 4) NOT NULL DEFAULT 0,
    ErrCode       varchar(100),
    ErrMsg        varchar(4000),
    SysDate       varchar(50),
    CardNumber    varchar(100),
    MerchantId    varchar(100),
    RRN           varchar(100),
    Stan          varchar(100),
    TerminalId    varchar(100),
    TranType      varchar(100),
    CustomerName  varchar(400),
    DocCode       integer        NOT NULL DEFAULT 0,
    DetailCode    integer        NOT NULL DEFAULT 0,
    PosKind       varchar(50)    NOT NULL DEFAULT 'PcPos',
    CreateDate    timestamp      NOT NULL DEFAULT LOCALTIMESTAMP(3)
);

-- Credit used from a loyalty card on an invoice (ManiBon).
CREATE TABLE IF NOT EXISTS DiscountTransactionTBL (
    SysCode                    serial         PRIMARY KEY,
    TransactionId              varchar(200),
    TransactionDedicatedCredit numeric(28, 4) NOT NULL DEFAULT 0,
    TotalDedicatedCredit       numeric(28, 4) NOT NULL DEFAULT 0,
    FK_SerialInvoiceNo         integer        NOT NULL DEFAULT 0,
    Err                        varchar(4000),
    CardNo                     varchar(100),
    SysDate                    timestamp,
    SysShamsiDate              varchar(10),
    InvoiceAmount              numeric(28, 4) NOT NULL DEFAULT 0,
    UseCredit                  boolean        NOT NULL DEFAULT false
);

-- The price levels (1..5, the sale prices of a good) a customer buys at (PersonAccount).
CREATE TABLE IF NOT EXISTS InfoPersonPriceNoTbl (
    Value integer      PRIMARY KEY,
    Title varchar(200) NOT NULL
);
INSERT INTO InfoPersonPriceNoTbl (Value, Title) VALUES
    (1, 'Price 1'), (2, 'Price 2'), (3, 'Price 3'), (4, 'Price 4'), (5, 'Price 5')
ON CONFLICT (Value) DO NOTHING;

-- Price lists for one customer (PricingCls).
CREATE TABLE IF NOT EXISTS PricingTbl (
    ID            serial        PRIMARY KEY,
    PricingNo     integer       NOT NULL DEFAULT 0,
    AccountCode   integer       NOT NULL DEFAULT 0,
    Comment       varchar(4000),
    ShamsiDate    varchar(10)   NOT NULL,
    MiladiDate    timestamp,
    UserNo        integer       NOT NULL DEFAULT 0,
    Field1        varchar(400),
    Field2        varchar(400),
    Field3        varchar(400),
    TasviehDay    integer       NOT NULL DEFAULT 0,
    SysMiladiDate timestamp     NOT NULL DEFAULT LOCALTIMESTAMP(3),
    SysShamsiDate varchar(10)
);

CREATE TABLE IF NOT EXISTS PricingDetailTbl (
    SysCode         serial         PRIMARY KEY,
    Fk_PricingID    integer        NOT NULL REFERENCES PricingTbl (ID) ON DELETE CASCADE,
    GoodSysCode     integer        NOT NULL,
    Fee             numeric(28, 6) NOT NULL DEFAULT 0,
    DiscountPer     numeric(18, 8) NOT NULL DEFAULT 0,
    LastDiscountPer numeric(18, 8) NOT NULL DEFAULT 0,
    SalePrice1Per   numeric(18, 8) NOT NULL DEFAULT 0,
    SalePrice2Per   numeric(18, 8) NOT NULL DEFAULT 0,
    SalePrice3Per   numeric(18, 8) NOT NULL DEFAULT 0,
    SalePrice4Per   numeric(18, 8) NOT NULL DEFAULT 0,
    SalePrice5Per   numeric(18, 8) NOT NULL DEFAULT 0,
    SalePrice1      numeric(28, 6) NOT NULL DEFAULT 0,
    SalePrice2      numeric(28, 6) NOT NULL DEFAULT 0,
    SalePrice3      numeric(28, 6) NOT NULL DEFAULT 0,
    SalePrice4      numeric(28, 6) NOT NULL DEFAULT 0,
    SalePrice5      numeric(28, 6) NOT NULL DEFAULT 0,
    Comment         varchar(4000),
    TasviehDay      integer        NOT NULL DEFAULT 0,
    RowNo           integer        NOT NULL DEFAULT 0
);

-- Distribution (delivery) lists: a driver, a distributor and a car taking invoices out (DistributionCls).
CREATE TABLE IF NOT EXISTS DistributionTBL (
    DistributionSerial     serial        PRIMARY KEY,
    DistributionNo         integer       NOT NULL DEFAULT 0,
    FK_DriverSysCode       integer       NOT NULL DEFAULT 0,
    FK_DistributorSysCode  integer       NOT NULL DEFAULT 0,
    FK_CarID               integer       NOT NULL DEFAULT 0,
    Comment                varchar(4000),
    Field1                 varchar(400),
    Field2                 varchar(400),
    Field3                 varchar(400),
    DistributionDate       varchar(10)   NOT NULL,
    DistributionMiladiDate timestamp,
    UserNo                 integer       NOT NULL DEFAULT 0,
    SysMiladiDate          timestamp     NOT NULL DEFAULT LOCALTIMESTAMP(3)
);

CREATE TABLE IF NOT EXISTS DistributionDetailTBL (
    SysCode               serial        PRIMARY KEY,
    FK_DistributionSerial integer       NOT NULL REFERENCES DistributionTBL (DistributionSerial) ON DELETE CASCADE,
    FK_InvoiceSerial      integer       NOT NULL REFERENCES InvoiceTbl (InvoiceSerialNo),
    Comment               varchar(4000),
    Field1                varchar(400),
    Field2                varchar(400),
    Field3                varchar(400),
    RowNo                 integer       NOT NULL DEFAULT 0
);

-- Which visitor visits which zone on which day (VisitScaduleForm, the visitors' service): Title
-- holds the visitor's account code, Zone the zone's ID.
CREATE TABLE IF NOT EXISTS VisitScaduleTBL (
    ID         integer       GENERATED BY DEFAULT AS IDENTITY PRIMARY KEY,
    Title      integer       NOT NULL,
    WeekDays   varchar(50),
    ShamsiDate varchar(10)   NOT NULL,
    Date       timestamp,
    Comment    varchar(4000),
    Zone       integer       NOT NULL DEFAULT 0
);

-- ---------------------------------------------------------------------------------------------
-- Amounts of an invoice row, as InvoiceCls computes them on its body: the discount percents are
-- fractions, the second applying to what the first leaves; DiscountFee is taken off the row.
CREATE OR REPLACE FUNCTION FunInvoiceRowNet(d invoiceDetailTbl) RETURNS numeric AS $$
    SELECT round((1 - d.DiscountPercent2 - d.DiscountPercent + d.DiscountPercent2 * d.DiscountPercent)
           * d.UnitRate * d.Fee * d.Quantity - d.DiscountFee, 4)
$$ LANGUAGE sql IMMUTABLE;

-- +1 for the types that bring goods in (purchase, return from sale, receipt), -1 for the others.
CREATE OR REPLACE FUNCTION FunInvoiceTypeSign(InvoiceType integer) RETURNS integer AS $$
    SELECT CASE WHEN $1 IN (2, 3, 6) THEN 1 ELSE -1 END
$$ LANGUAGE sql IMMUTABLE;

-- Shamsi date 'yyyy/mm/dd' of a Gregorian date (the inverse of FunShamsiToMiladi).
CREATE OR REPLACE FUNCTION FunMiladiToShamsi(MiladiDate timestamp) RETURNS varchar AS $$
DECLARE
    gy integer := extract(year FROM MiladiDate); gm integer := extract(month FROM MiladiDate);
    gd integer := extract(day FROM MiladiDate); gdm integer[] := ARRAY[0, 31, 59, 90, 120, 151, 181, 212, 243, 273, 304, 334];
    gy2 integer; days integer; jy integer; jm integer; jd integer;
BEGIN
    IF MiladiDate IS NULL THEN RETURN NULL; END IF;
    gy2 := CASE WHEN gm > 2 THEN gy + 1 ELSE gy END;
    days := 355666 + 365 * gy + (gy2 + 3) / 4 - (gy2 + 99) / 100 + (gy2 + 399) / 400 + gd + gdm[gm];
    jy := -1595 + 33 * (days / 12053);
    days := days % 12053;
    jy := jy + 4 * (days / 1461);
    days := days % 1461;
    IF days > 365 THEN
        jy := jy + (days - 1) / 365;
        days := (days - 1) % 365;
    END IF;
    IF days < 186 THEN jm := 1 + days / 31; jd := 1 + days % 31;
    ELSE jm := 7 + (days - 186) / 30; jd := 1 + (days - 186) % 30; END IF;
    RETURN format('%s/%s/%s', jy, lpad(jm::text, 2, '0'), lpad(jd::text, 2, '0'));
END
$$ LANGUAGE plpgsql IMMUTABLE;

-- The last purchase price of a good, per base unit, net of its row discounts.
CREATE OR REPLACE FUNCTION FunInvoiceLastBuyFee(GoodSysCode integer) RETURNS numeric AS $$
    SELECT coalesce((SELECT round(FunInvoiceRowNet(d) / nullif(d.Quantity * d.UnitRate, 0), 4)
                     FROM invoiceDetailTbl d JOIN InvoiceTbl i ON i.InvoiceSerialNo = d.FK_InvoiceSysCode
                     WHERE d.GoodSysCode = $1 AND i.Type = 2
                     ORDER BY i.InvoiceMiladiDate DESC, i.InvoiceSerialNo DESC, d.SysCode DESC LIMIT 1), 0)
$$ LANGUAGE sql STABLE;

-- Every invoice row with its header (GoodCardService, the reports and the tax lists).
CREATE OR REPLACE VIEW VWInvoiceDetailComplete AS
    SELECT d.SysCode, d.FK_InvoiceSysCode, d.GoodSysCode, d.Comment, d.Quantity, d.Fee, d.Unit, d.UnitRate,
           d.UserPrice, d.SerialNo, d.Size, d.Color, d.WareHouse, d.DiscountPercent, d.DiscountPercent2,
           d.DiscountFee, d.RowNo, d.MaliatArzeshAfzoodeh, d.Avarez, d.DateExpire, d.Visitor, d.Cost,
           d.VisitorFee, d.VisitorPer, d.PromotionGoodSysCode,
           i.InvoiceSerialNo, i.InvoiceNo, i.Type, i.InvoiceDate, i.InvoiceMiladiDate, i.CustomerName,
           i.FK_AccountSysCode, i.FK_DocsysCode, i.Amani, i.Sign, i.VisitorSysCode, i.Fk_ProjectID, i.Fk_YearId,
           i.IsFirstRemain, i.SysDate,
           d.Quantity * d.UnitRate * FunInvoiceTypeSign(i.Type) AS NetQuantity,
           FunInvoiceRowNet(d) AS TotalFeeNoMaliat,
           round(FunInvoiceRowNet(d) * d.MaliatArzeshAfzoodeh, 4) AS MaliatAmount,
           round(FunInvoiceRowNet(d) * d.Avarez, 4) AS AvarezAmount,
           round(FunInvoiceRowNet(d) * (1 + d.MaliatArzeshAfzoodeh + d.Avarez), 4) AS TotalFee,
           round(FunInvoiceRowNet(d) / nullif(d.Quantity * d.UnitRate, 0), 4) AS FeeNoCost,
           (SELECT g.Type FROM StockTbl g WHERE g.GoodSysCode = d.GoodSysCode) AS GoodType
    FROM invoiceDetailTbl d JOIN InvoiceTbl i ON i.InvoiceSerialNo = d.FK_InvoiceSysCode;

-- The header of every invoice with its totals (the invoice lists).
CREATE OR REPLACE VIEW VW_InvoiceList AS
    SELECT i.InvoiceSerialNo, i.InvoiceNo, i.Type, i.InvoiceDate, i.InvoiceMiladiDate, i.CustomerName,
           i.FK_AccountSysCode, i.Comment, i.FK_DocsysCode, i.Amani, (i.FK_DocsysCode = 0 AND NOT i.Amani) AS Movaghat,
           i.VisitorSysCode, i.PaymentDate, i.FollowDate, i.RecivedDate, i.DelivaredDate, i.ArchiveName,
           i.StatusID, coalesce(s.Title, '')::varchar AS StatusTitle, i.Fk_ProjectID, i.Fk_YearId, i.UserNo,
           coalesce(u.UName, '')::varchar AS UName, i.SysDate,
           coalesce(r.Amount, 0) AS InvoiceAmount, coalesce(r.Maliat, 0) AS MaliatAmount,
           coalesce(c.Amount, 0) AS CostAmount, coalesce(r.Amount, 0) + coalesce(c.Amount, 0) AS TotalAmount,
           coalesce(r.Items, 0) AS TotalItems
    FROM InvoiceTbl i
    LEFT JOIN InvoiceStatusTBL s ON s.ID = i.StatusID
    LEFT JOIN Users u ON u.UID = i.UserNo
    LEFT JOIN LATERAL (SELECT round(sum(FunInvoiceRowNet(d) * (1 + d.MaliatArzeshAfzoodeh + d.Avarez)), 4) AS Amount,
                              round(sum(FunInvoiceRowNet(d) * (d.MaliatArzeshAfzoodeh + d.Avarez)), 4) AS Maliat,
                              sum(d.Quantity * d.UnitRate) AS Items
                       FROM invoiceDetailTbl d WHERE d.FK_InvoiceSysCode = i.InvoiceSerialNo) r ON true
    LEFT JOIN LATERAL (SELECT sum(x.Amount * t.Sign) AS Amount FROM InvoiceCostDetailTbl x
                       JOIN InvoiceCostTbl t ON t.SysCode = x.FK_InvoiceCostSysCode
                       WHERE x.FK_FactorSerialNo = i.InvoiceSerialNo) c ON true;

-- The invoice lists (FactorList): all invoices, or those of one type.
CREATE OR REPLACE FUNCTION STPListInvoice() RETURNS SETOF VW_InvoiceList AS $$
    SELECT * FROM VW_InvoiceList ORDER BY InvoiceMiladiDate, InvoiceSerialNo
$$ LANGUAGE sql STABLE;
COMMENT ON FUNCTION STPListInvoice() IS 'base table: InvoiceTbl';
CREATE OR REPLACE FUNCTION STPListInvoiceSell() RETURNS SETOF VW_InvoiceList AS $$
    SELECT * FROM VW_InvoiceList WHERE Type = 1 ORDER BY InvoiceMiladiDate, InvoiceSerialNo
$$ LANGUAGE sql STABLE;
COMMENT ON FUNCTION STPListInvoiceSell() IS 'base table: InvoiceTbl';
CREATE OR REPLACE FUNCTION STPListInvoiceBuy() RETURNS SETOF VW_InvoiceList AS $$
    SELECT * FROM VW_InvoiceList WHERE Type = 2 ORDER BY InvoiceMiladiDate, InvoiceSerialNo
$$ LANGUAGE sql STABLE;
COMMENT ON FUNCTION STPListInvoiceBuy() IS 'base table: InvoiceTbl';
CREATE OR REPLACE FUNCTION STPListInvoiceFromSell() RETURNS SETOF VW_InvoiceList AS $$
    SELECT * FROM VW_InvoiceList WHERE Type = 3 ORDER BY InvoiceMiladiDate, InvoiceSerialNo
$$ LANGUAGE sql STABLE;
COMMENT ON FUNCTION STPListInvoiceFromSell() IS 'base table: InvoiceTbl';
CREATE OR REPLACE FUNCTION STPListInvoiceFromBuy() RETURNS SETOF VW_InvoiceList AS $$
    SELECT * FROM VW_InvoiceList WHERE Type = 4 ORDER BY InvoiceMiladiDate, InvoiceSerialNo
$$ LANGUAGE sql STABLE;
COMMENT ON FUNCTION STPListInvoiceFromBuy() IS 'base table: InvoiceTbl';
CREATE OR REPLACE FUNCTION STPListInvoiceTransfer() RETURNS SETOF VW_InvoiceList AS $$
    SELECT * FROM VW_InvoiceList WHERE Type IN (5, 6) ORDER BY InvoiceMiladiDate, InvoiceSerialNo
$$ LANGUAGE sql STABLE;
COMMENT ON FUNCTION STPListInvoiceTransfer() IS 'base table: InvoiceTbl';
-- Temporary (no voucher, not consignment) and consignment invoices.
CREATE OR REPLACE FUNCTION STPListInvoiceMovaghatAmani() RETURNS SETOF VW_InvoiceList AS $$
    SELECT * FROM VW_InvoiceList WHERE FK_DocsysCode = 0 ORDER BY InvoiceMiladiDate, InvoiceSerialNo
$$ LANGUAGE sql STABLE;
COMMENT ON FUNCTION STPListInvoiceMovaghatAmani() IS 'base table: InvoiceTbl';

-- The few header columns the invoice list may edit in place (FactorListForm).
CREATE OR REPLACE FUNCTION "STPInvoiceHeader-SomeEdit"(InvoiceSerialNo integer, PaymentDate varchar DEFAULT NULL,
    RecivedDate varchar DEFAULT NULL, DelivaredDate varchar DEFAULT NULL, ArchiveName varchar DEFAULT NULL)
RETURNS void AS $$
    UPDATE InvoiceTbl SET PaymentDate = $2, RecivedDate = $3, DelivaredDate = $4, ArchiveName = $5
    WHERE InvoiceTbl.InvoiceSerialNo = $1
$$ LANGUAGE sql;

-- RETURN: the next invoice number of a type.
CREATE OR REPLACE FUNCTION STPGetLastInvoiceNo(Type integer) RETURNS integer AS $$
    SELECT coalesce(max(i.InvoiceNo), 0) + 1 FROM InvoiceTbl i WHERE i.Type = $1
$$ LANGUAGE sql STABLE;

-- The invoices with a number (of one type, or of every type when none is given); the code first.
CREATE OR REPLACE FUNCTION STPGetInvoiceByInvoiceNo(InvoiceNo integer, InvoiceType integer DEFAULT 0)
RETURNS TABLE (InvoiceSerialNo integer, InvoiceNo integer, Type integer, InvoiceDate varchar, CustomerName varchar) AS $$
    SELECT i.InvoiceSerialNo, i.InvoiceNo, i.Type, i.InvoiceDate, i.CustomerName FROM InvoiceTbl i
    WHERE i.InvoiceNo = $1 AND (coalesce($2, 0) = 0 OR i.Type = $2) ORDER BY i.InvoiceSerialNo
$$ LANGUAGE sql STABLE;

-- An invoice by its code, or (code 0) the one booked on voucher row DocRowSysCode.
CREATE OR REPLACE FUNCTION STPGetInvoice(SysCode integer, DocRowSysCode integer DEFAULT 0)
RETURNS TABLE (InvoiceSerialNo integer, InvoiceNo integer, Type integer, CustomerName varchar, FK_AccountSysCode integer,
               Comment varchar, InvoiceDate varchar, InvoiceMiladiDate timestamp, UserNo integer, UName varchar,
               FK_DocsysCode integer, Amani boolean, VisitorSysCode integer, VisitorSyScode2 integer, Visitor2Per numeric,
               DriversSysCode integer, DistributorSysCode integer, SettlementSysCode integer, RecivedDate varchar,
               DelivaredDate varchar, PaymentDate varchar, FollowDate varchar, CurrencyID integer, CurRateDef numeric,
               BaseRate numeric, BranchTelID integer, ServerInvoiceSerial integer, FK_ServerTypeID integer,
               Mobile varchar, Address varchar, ShopToken varchar, ZipCode varchar, DeliverName varchar, StatusID integer,
               StatusPromp varchar, ShopID integer, PostFollowCode varchar, FK_ReturnResonID integer, Field1 varchar,
               Field2 varchar, Field3 varchar, Field4 varchar, Benefit numeric, Fk_ProjectID integer, ProjectName varchar,
               IsFirstRemain boolean, Fk_YearId integer, SysDate timestamp) AS $$
    SELECT i.InvoiceSerialNo, i.InvoiceNo, i.Type, i.CustomerName, i.FK_AccountSysCode, i.Comment, i.InvoiceDate,
           i.InvoiceMiladiDate, i.UserNo, coalesce(u.UName, '')::varchar, i.FK_DocsysCode, i.Amani, i.VisitorSysCode,
           i.VisitorSyScode2, i.Visitor2Per, i.DriversSysCode, i.DistributorSysCode, i.SettlementSysCode, i.RecivedDate,
           i.DelivaredDate, i.PaymentDate, i.FollowDate, i.CurrencyID, i.CurRateDef, i.BaseRate, i.BranchTelID,
           i.ServerInvoiceSerial, i.FK_ServerTypeID, i.Mobile, i.Address, i.ShopToken, i.ZipCode, i.DeliverName,
           i.StatusID, i.StatusPromp, i.ShopID, i.PostFollowCode, i.FK_ReturnResonID, i.Field1, i.Field2, i.Field3,
           i.Field4, i.Benefit, i.Fk_ProjectID, coalesce(p.Title, '')::varchar, i.IsFirstRemain, i.Fk_YearId, i.SysDate
    FROM InvoiceTbl i LEFT JOIN Users u ON u.UID = i.UserNo LEFT JOIN ProjectTbl p ON p.ID = i.Fk_ProjectID
    WHERE CASE WHEN coalesce($1, 0) <> 0 THEN i.InvoiceSerialNo = $1 ELSE i.FK_DocsysCode = $2 AND $2 <> 0 END
$$ LANGUAGE sql STABLE;

-- RETURN: the new invoice's code.
CREATE OR REPLACE FUNCTION STPCreateinvoice(CustomerName varchar DEFAULT '', FK_AccountSysCode integer DEFAULT 0,
    Comment varchar DEFAULT '', InvoiceDate varchar DEFAULT NULL, FK_DocsysCode integer DEFAULT 0, amani boolean DEFAULT false,
    InvoiceNo integer DEFAULT 0, VisitorSysCode integer DEFAULT 0, Type integer DEFAULT 1, VisitorSyScode2 integer DEFAULT 0,
    DriversSysCode integer DEFAULT 0, DistributorSysCode integer DEFAULT 0, SettlementSysCode integer DEFAULT 0,
    Visitor2per numeric DEFAULT 0, RecievedDate varchar DEFAULT NULL, DeliveredtDate varchar DEFAULT NULL,
    paymentDate varchar DEFAULT NULL, FollowDate varchar DEFAULT NULL, CurrencyID integer DEFAULT 0,
    CurRateDef numeric DEFAULT 1, BaseRate numeric DEFAULT 1, BranchTelID integer DEFAULT 0,
    ServerInvoiceSerial integer DEFAULT 0, ServerTypeID integer DEFAULT 1, Mobile varchar DEFAULT NULL,
    Address varchar DEFAULT NULL, ShopToken varchar DEFAULT NULL, ZipCode varchar DEFAULT NULL,
    DeliverName varchar DEFAULT NULL, StatusID integer DEFAULT 0, StatusPromp varchar DEFAULT NULL, ShopID integer DEFAULT 0,
    Field1 varchar DEFAULT NULL, Field2 varchar DEFAULT NULL, Field3 varchar DEFAULT NULL, Field4 varchar DEFAULT NULL,
    Benefit numeric DEFAULT 0, ProjectID integer DEFAULT 0, IsFirstRemain boolean DEFAULT false, YearId integer DEFAULT 1,
    Signature bytea DEFAULT NULL)
RETURNS integer AS $$
    INSERT INTO InvoiceTbl (CustomerName, FK_AccountSysCode, Comment, InvoiceDate, InvoiceMiladiDate, UserNo, FK_DocsysCode,
        Amani, Sign, InvoiceNo, VisitorSysCode, Type, VisitorSyScode2, DriversSysCode, DistributorSysCode, SettlementSysCode,
        Visitor2Per, RecivedDate, DelivaredDate, PaymentDate, FollowDate, CurrencyID, CurRateDef, BaseRate, BranchTelID,
        ServerInvoiceSerial, FK_ServerTypeID, Mobile, Address, ShopToken, ZipCode, DeliverName, StatusID, StatusPromp, ShopID,
        Field1, Field2, Field3, Field4, Benefit, Fk_ProjectID, IsFirstRemain, Fk_YearId, Signature)
    VALUES (coalesce(CustomerName, ''), coalesce(FK_AccountSysCode, 0), coalesce(Comment, ''), InvoiceDate,
        FunShamsiToMiladi(InvoiceDate), FunUserId(), coalesce(FK_DocsysCode, 0), coalesce(amani, false),
        CASE WHEN coalesce(FK_DocsysCode, 0) <> 0 THEN 1 ELSE 0 END, coalesce(InvoiceNo, 0), coalesce(VisitorSysCode, 0), Type,
        coalesce(VisitorSyScode2, 0), coalesce(DriversSysCode, 0), coalesce(DistributorSysCode, 0),
        coalesce(SettlementSysCode, 0), coalesce(Visitor2per, 0), RecievedDate, DeliveredtDate, paymentDate, FollowDate,
        coalesce(CurrencyID, 0), coalesce(CurRateDef, 1), coalesce(BaseRate, 1), coalesce(BranchTelID, 0),
        coalesce(ServerInvoiceSerial, 0), coalesce(ServerTypeID, 1), Mobile, Address, ShopToken, ZipCode, DeliverName,
        coalesce(StatusID, 0), StatusPromp, coalesce(ShopID, 0), Field1, Field2, Field3, Field4, coalesce(Benefit, 0),
        coalesce(ProjectID, 0), coalesce(IsFirstRemain, false), coalesce(YearId, 1), Signature)
    RETURNING InvoiceSerialNo
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION STPEditinvoice(SysCode integer, CustomerName varchar DEFAULT '', FK_AccountSysCode integer DEFAULT 0,
    Comment varchar DEFAULT '', InvoiceDate varchar DEFAULT NULL, FK_DocsysCode integer DEFAULT 0, amani boolean DEFAULT false,
    VisitorSyScode2 integer DEFAULT 0, DriversSysCode integer DEFAULT 0, DistributorSysCode integer DEFAULT 0,
    SettlementSysCode integer DEFAULT 0, Visitor2per numeric DEFAULT 0, InvoiceNo integer DEFAULT 0,
    VisitorSysCode integer DEFAULT 0, RecievedDate varchar DEFAULT NULL, DeliveredtDate varchar DEFAULT NULL,
    paymentDate varchar DEFAULT NULL, FollowDate varchar DEFAULT NULL, CurrencyID integer DEFAULT 0,
    CurRateDef numeric DEFAULT 1, BaseRate numeric DEFAULT 1, BranchTelID integer DEFAULT 0, Mobile varchar DEFAULT NULL,
    Address varchar DEFAULT NULL, ZipCode varchar DEFAULT NULL, DeliverName varchar DEFAULT NULL,
    Field1 varchar DEFAULT NULL, Field2 varchar DEFAULT NULL, Field3 varchar DEFAULT NULL, Field4 varchar DEFAULT NULL,
    Benefit numeric DEFAULT 0, ProjectID integer DEFAULT 0)
RETURNS void AS $$
    UPDATE InvoiceTbl SET CustomerName = coalesce($2, ''), FK_AccountSysCode = coalesce($3, 0), Comment = coalesce($4, ''),
        InvoiceDate = $5, InvoiceMiladiDate = FunShamsiToMiladi($5), FK_DocsysCode = coalesce($6, 0),
        Amani = coalesce($7, false), Sign = CASE WHEN coalesce($6, 0) <> 0 THEN 1 ELSE 0 END,
        VisitorSyScode2 = coalesce($8, 0), DriversSysCode = coalesce($9, 0), DistributorSysCode = coalesce($10, 0),
        SettlementSysCode = coalesce($11, 0), Visitor2Per = coalesce($12, 0), InvoiceNo = coalesce($13, 0),
        VisitorSysCode = coalesce($14, 0), RecivedDate = $15, DelivaredDate = $16, PaymentDate = $17, FollowDate = $18,
        CurrencyID = coalesce($19, 0), CurRateDef = coalesce($20, 1), BaseRate = coalesce($21, 1),
        BranchTelID = coalesce($22, 0), Mobile = $23, Address = $24, ZipCode = $25, DeliverName = $26, Field1 = $27,
        Field2 = $28, Field3 = $29, Field4 = $30, Benefit = coalesce($31, 0), Fk_ProjectID = coalesce($32, 0),
        IsUpdate = true
    WHERE InvoiceSerialNo = $1
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION STPEditInvoiceStatus(SysCode integer, StatusID integer, StatusPromp varchar DEFAULT NULL,
    DeliverDate varchar DEFAULT NULL, RecieveDate varchar DEFAULT NULL, PostFollowCode varchar DEFAULT NULL,
    FK_ReturnResonID integer DEFAULT 0)
RETURNS void AS $$
    UPDATE InvoiceTbl SET StatusID = coalesce($2, 0), StatusPromp = $3, DelivaredDate = $4, RecivedDate = $5,
        PostFollowCode = $6, FK_ReturnResonID = coalesce($7, 0), IsUpdate = true
    WHERE InvoiceSerialNo = $1
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION STPDeleteInvoiceBody(SysCode integer) RETURNS void AS $$
    DELETE FROM invoiceDetailTbl WHERE FK_InvoiceSysCode = $1
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION STPDeleteInvoiceCostBody(SysCode integer) RETURNS void AS $$
    DELETE FROM InvoiceCostDetailTbl WHERE FK_FactorSerialNo = $1
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION STPDeleteInvoice(SysCode integer) RETURNS void AS $$
    DELETE FROM InvoiceTbl WHERE InvoiceSerialNo = $1
$$ LANGUAGE sql;

-- Every kind of cost with the amount invoice InvoiceSerial holds of it (0 when none).
CREATE OR REPLACE FUNCTION STPListInvoiceCostDetail(InvoiceSerial integer)
RETURNS TABLE (SysCode integer, Title varchar, Sign integer, CostPersent numeric, Amount numeric) AS $$
    SELECT c.SysCode, c.Title, c.Sign, c.CostPersent, coalesce(sum(x.Amount), 0)
    FROM InvoiceCostTbl c LEFT JOIN InvoiceCostDetailTbl x ON x.FK_InvoiceCostSysCode = c.SysCode AND x.FK_FactorSerialNo = $1
    GROUP BY c.SysCode, c.Title, c.Sign, c.CostPersent ORDER BY c.SysCode
$$ LANGUAGE sql STABLE;

CREATE OR REPLACE FUNCTION STPCreateInvoiceCostDetail(FK_FactorSerialNo integer, FK_InvoiceCostSysCode integer,
    Amount numeric, CurID integer DEFAULT 0, BaseRate numeric DEFAULT 1, CurRateDef numeric DEFAULT 1)
RETURNS void AS $$
    INSERT INTO InvoiceCostDetailTbl (FK_FactorSerialNo, FK_InvoiceCostSysCode, Amount, CurID, BaseRate, CurRateDef)
    VALUES (FK_FactorSerialNo, FK_InvoiceCostSysCode, coalesce(Amount, 0), coalesce(CurID, 0), coalesce(BaseRate, 1),
            coalesce(CurRateDef, 1))
$$ LANGUAGE sql;

-- The settlement way's title (InvoiceCls.SettlementType).
CREATE OR REPLACE FUNCTION STPGetSettlementType(Code integer, OUT Settlement varchar) AS $$
    SELECT coalesce((SELECT t.Title FROM TypeOfSettlementTBL t WHERE t.AccountSysCode = $1), '')::varchar
$$ LANGUAGE sql STABLE;

CREATE OR REPLACE FUNCTION STPListTypeOfSettlement() RETURNS SETOF TypeOfSettlementTBL AS $$
    SELECT * FROM TypeOfSettlementTBL ORDER BY AccountSysCode
$$ LANGUAGE sql STABLE;
COMMENT ON FUNCTION STPListTypeOfSettlement() IS 'base table: TypeOfSettlementTBL';

-- The text a voucher row of an invoice gets (InvoiceDocRow.ToString): {0} the invoice's number,
-- {1} its date, {2} its payment date, {3} the voucher, {4} the days from the invoice to the payment.
CREATE OR REPLACE FUNCTION STPGetInvoiceDocRowToString(InvoiceType integer, InvoiceSysCode integer DEFAULT 0,
    OUT OutPutTXT varchar) AS $$
    SELECT (CASE $1 WHEN 1 THEN 'Sale invoice {0} of {1}' WHEN 2 THEN 'Purchase invoice {0} of {1}'
                    WHEN 3 THEN 'Return from sale {0} of {1}' WHEN 4 THEN 'Return to supplier {0} of {1}'
                    WHEN 5 THEN 'Warehouse issue {0} of {1}' WHEN 6 THEN 'Warehouse receipt {0} of {1}' END)::varchar
$$ LANGUAGE sql IMMUTABLE;

-- The invoices chosen for a print of warehouse slips.
CREATE OR REPLACE FUNCTION STPListInvoiceSerialForHavaleh() RETURNS SETOF VWInvoiceDetailComplete AS $$
    SELECT v.* FROM VWInvoiceDetailComplete v
    WHERE v.InvoiceSerialNo IN (SELECT h.InvoiceSerial FROM InvoiceSerialForHavaleh h)
    ORDER BY v.InvoiceSerialNo, v.RowNo
$$ LANGUAGE sql STABLE;

-- POS terminal payments (POS.PosPayment). RETURN: the new record's code.
CREATE OR REPLACE FUNCTION STPCreatePosTransaction(InvoiceSerial integer DEFAULT 0, InvoiceNo integer DEFAULT 0,
    Amount numeric DEFAULT 0, ErrCode varchar DEFAULT NULL, ErrMsg varchar DEFAULT NULL, SysDate varchar DEFAULT NULL,
    CardNumber varchar DEFAULT NULL, MerchantId varchar DEFAULT NULL, RRN varchar DEFAULT NULL, Stan varchar DEFAULT NULL,
    TerminalId varchar DEFAULT NULL, TranType varchar DEFAULT NULL, CustomerName varchar DEFAULT NULL,
    DocCode integer DEFAULT 0, DetailCode integer DEFAULT 0)
RETURNS integer AS $$
    INSERT INTO PosTransactionTBL (InvoiceSerial, InvoiceNo, Amount, ErrCode, ErrMsg, SysDate, CardNumber, MerchantId, RRN,
        Stan, TerminalId, TranType, CustomerName, DocCode, DetailCode, PosKind)
    VALUES (coalesce(InvoiceSerial, 0), coalesce(InvoiceNo, 0), coalesce(Amount, 0), ErrCode, ErrMsg, SysDate, CardNumber,
        MerchantId, RRN, Stan, TerminalId, TranType, CustomerName, coalesce(DocCode, 0), coalesce(DetailCode, 0), 'PcPos')
    RETURNING SysCode
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION STPCreatePosTransactionSamanKish(InvoiceSerial integer DEFAULT 0, InvoiceNo integer DEFAULT 0,
    Amount numeric DEFAULT 0, ErrCode varchar DEFAULT NULL, ErrMsg varchar DEFAULT NULL, SysDate varchar DEFAULT NULL,
    CardNumber varchar DEFAULT NULL, MerchantId varchar DEFAULT NULL, RRN varchar DEFAULT NULL, Stan varchar DEFAULT NULL,
    TerminalId varchar DEFAULT NULL, TranType varchar DEFAULT NULL, CustomerName varchar DEFAULT NULL,
    DocCode integer DEFAULT 0, DetailCode integer DEFAULT 0)
RETURNS integer AS $$
    INSERT INTO PosTransactionTBL (InvoiceSerial, InvoiceNo, Amount, ErrCode, ErrMsg, SysDate, CardNumber, MerchantId, RRN,
        Stan, TerminalId, TranType, CustomerName, DocCode, DetailCode, PosKind)
    VALUES (coalesce(InvoiceSerial, 0), coalesce(InvoiceNo, 0), coalesce(Amount, 0), ErrCode, ErrMsg, SysDate, CardNumber,
        MerchantId, RRN, Stan, TerminalId, TranType, CustomerName, coalesce(DocCode, 0), coalesce(DetailCode, 0), 'SamanKish')
    RETURNING SysCode
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION STPCreatePosBehPardakht(InvoiceSerial integer DEFAULT 0, InvoiceNo integer DEFAULT 0,
    Amount numeric DEFAULT 0, ErrCode varchar DEFAULT NULL, ErrMsg varchar DEFAULT NULL, ShamsiDate varchar DEFAULT NULL,
    CardNumber varchar DEFAULT NULL, MerchantId varchar DEFAULT NULL, RRN varchar DEFAULT NULL, Stan varchar DEFAULT NULL,
    TerminalId varchar DEFAULT NULL, TranType varchar DEFAULT NULL, CustomerName varchar DEFAULT NULL,
    DocCode integer DEFAULT 0, DetailCode integer DEFAULT 0)
RETURNS integer AS $$
    INSERT INTO PosTransactionTBL (InvoiceSerial, InvoiceNo, Amount, ErrCode, ErrMsg, SysDate, CardNumber, MerchantId, RRN,
        Stan, TerminalId, TranType, CustomerName, DocCode, DetailCode, PosKind)
    VALUES (coalesce(InvoiceSerial, 0), coalesce(InvoiceNo, 0), coalesce(Amount, 0), ErrCode, ErrMsg, ShamsiDate, CardNumber,
        MerchantId, RRN, Stan, TerminalId, TranType, CustomerName, coalesce(DocCode, 0), coalesce(DetailCode, 0), 'BehPardakht')
    RETURNING SysCode
$$ LANGUAGE sql;

-- Loyalty card credit used on an invoice (ManiBon.SaveTransactionLog).
CREATE OR REPLACE FUNCTION StpCreateDiscountTransaction(TransactionId varchar DEFAULT NULL,
    TransactionDedicatedCredit numeric DEFAULT 0, TotalDedicatedCredit numeric DEFAULT 0, FK_SerialInvoiceNo integer DEFAULT 0,
    Err varchar DEFAULT NULL, CardNo varchar DEFAULT NULL, SysDate timestamp DEFAULT NULL, SysShamsiDate varchar DEFAULT NULL,
    InvoiceAmount numeric DEFAULT 0, UseCredit boolean DEFAULT false)
RETURNS void AS $$
    INSERT INTO DiscountTransactionTBL (TransactionId, TransactionDedicatedCredit, TotalDedicatedCredit, FK_SerialInvoiceNo,
        Err, CardNo, SysDate, SysShamsiDate, InvoiceAmount, UseCredit)
    VALUES (TransactionId, coalesce(TransactionDedicatedCredit, 0), coalesce(TotalDedicatedCredit, 0),
        coalesce(FK_SerialInvoiceNo, 0), Err, CardNo, SysDate, SysShamsiDate, coalesce(InvoiceAmount, 0), coalesce(UseCredit, false))
$$ LANGUAGE sql;

-- The visit schedule (VisitScaduleForm edits it through SqlCommandBuilder).
CREATE OR REPLACE FUNCTION STPListVisitScadule() RETURNS SETOF VisitScaduleTBL AS $$
    SELECT * FROM VisitScaduleTBL ORDER BY ShamsiDate, ID
$$ LANGUAGE sql STABLE;
COMMENT ON FUNCTION STPListVisitScadule() IS 'base table: VisitScaduleTBL';

-- ---------------------------------------------------------------------------------------------
-- The body of an invoice (serial 0: the empty body a new invoice starts from), with the names
-- the invoice grid shows beside the codes.
CREATE OR REPLACE FUNCTION STPListInvoiceDetail(InvoiceSerial integer)
RETURNS TABLE (SysCode integer, FK_InvoiceSysCode integer, RowNo integer, GoodSysCode integer, GoodCode integer,
               Code varchar, BarCode varchar, Title varchar, Comment varchar, Quantity numeric, Unit varchar,
               UnitRate numeric, Fee numeric, UserPrice numeric, DiscountPercent numeric, DiscountPercent2 numeric,
               DiscountFee numeric, MaliatArzeshAfzoodeh numeric, Avarez numeric, SerialNo varchar, DateExpire varchar,
               Size integer, SizeName varchar, Color integer, ColorName varchar, WareHouse integer, WareHouseName varchar,
               Visitor integer, VisitorName varchar, VisitorFee numeric, VisitorPer numeric, Cost numeric,
               WeightCar numeric, WeighCarwithBar numeric, BenefitCost numeric, PromotionGoodSysCode integer,
               Term varchar, Weight real, IsCardDiscount boolean, GoodType integer, FstUnit varchar, SecUnit varchar,
               BuyLastFee numeric, CurID integer, BaseRate numeric, CurRateDef numeric) AS $$
    SELECT d.SysCode, d.FK_InvoiceSysCode, d.RowNo, d.GoodSysCode, d.GoodSysCode, s.Code, s.BarCode, s.Title, d.Comment,
           d.Quantity, d.Unit, d.UnitRate, d.Fee, d.UserPrice, d.DiscountPercent, d.DiscountPercent2, d.DiscountFee,
           d.MaliatArzeshAfzoodeh, d.Avarez, d.SerialNo, d.DateExpire, d.Size, sz.Title, d.Color, c.Title, d.WareHouse,
           w.Title, d.Visitor, v.Title, d.VisitorFee, d.VisitorPer, d.Cost, d.WeightCar, d.WeighCarwithBar,
           d.BenefitCost, d.PromotionGoodSysCode, d.Term, s.Weight, s.IsCardDiscount, s.Type, s.FstUnit, s.SecUnit,
           FunInvoiceLastBuyFee(d.GoodSysCode), d.CurID, d.BaseRate, d.CurRateDef
    FROM invoiceDetailTbl d
    LEFT JOIN StockTbl s ON s.GoodSysCode = d.GoodSysCode
    LEFT JOIN GoodSizeTbl sz ON sz.SysCode = d.Size
    LEFT JOIN GoodColorTbl c ON c.SysCode = d.Color
    LEFT JOIN WareHouseTbl w ON w.SysCode = d.WareHouse
    LEFT JOIN CodeMNGDWNTbl v ON v.AccountSysCode = d.Visitor
    WHERE d.FK_InvoiceSysCode = $1
    ORDER BY d.RowNo, d.SysCode
$$ LANGUAGE sql STABLE;

INSERT INTO DatabaseErrorMessages (Number, Text) VALUES
    (50603, 'The stock of this good is less than the quantity.'),
    (50611, 'The price is less than the last purchase price.')
ON CONFLICT (Number) DO NOTHING;

-- Adds a row to invoice FK_InvoiceSysCode. A sale row is refused when the goods (other than
-- services, type 4) are not in stock (50603, unless IgnoreAvailability) or when its price per base
-- unit is under the good's last purchase price (50611, unless IgnorLowPrice).
CREATE OR REPLACE FUNCTION STPCreateinvoicedetail(GoodSysCode integer, Comment varchar DEFAULT NULL,
    Quantity numeric DEFAULT 0, Fee numeric DEFAULT 0, Unit varchar DEFAULT NULL, UnitRate numeric DEFAULT 1,
    UserPrice numeric DEFAULT 0, SerialNo varchar DEFAULT NULL, Size integer DEFAULT 0, Color integer DEFAULT 0,
    WareHouse integer DEFAULT 0, FK_InvoiceSysCode integer DEFAULT 0, DiscountPercent numeric DEFAULT 0,
    DiscountPercent2 numeric DEFAULT 0, Term varchar DEFAULT NULL, RowNo integer DEFAULT 0,
    IgnoreAvailability boolean DEFAULT true, IgnorLowPrice boolean DEFAULT true, InvoiceType integer DEFAULT 0,
    MaliatArzeshAfzoodeh numeric DEFAULT 0, Avarez numeric DEFAULT 0, DateExpire varchar DEFAULT NULL,
    CurID integer DEFAULT 0, BaseRate numeric DEFAULT 1, CurRateDef numeric DEFAULT 1, DiscountFee numeric DEFAULT 0,
    VisitorSysCode integer DEFAULT 0, Cost numeric DEFAULT 0, VisitorFee numeric DEFAULT 0, VisitorPer numeric DEFAULT 0,
    WeightCar numeric DEFAULT 0, WeighCarwithBar numeric DEFAULT 0, BenefitCost numeric DEFAULT 0,
    PromotionGoodSysCode integer DEFAULT 0)
RETURNS void AS $$
DECLARE r invoiceDetailTbl; Remain numeric;
BEGIN
    INSERT INTO invoiceDetailTbl AS d (FK_InvoiceSysCode, GoodSysCode, Comment, Quantity, Fee, Unit, UnitRate, UserPrice,
        SerialNo, Size, Color, WareHouse, DiscountPercent, DiscountPercent2, DiscountFee, Term, RowNo, MaliatArzeshAfzoodeh,
        Avarez, DateExpire, CurID, BaseRate, CurRateDef, Visitor, Cost, VisitorFee, VisitorPer, WeightCar, WeighCarwithBar,
        BenefitCost, PromotionGoodSysCode)
    VALUES ($12, $1, $2, coalesce($3, 0), coalesce($4, 0), $5, coalesce(nullif($6, 0), 1), coalesce($7, 0), $8,
        coalesce($9, 0), coalesce($10, 0), coalesce($11, 0), coalesce($13, 0), coalesce($14, 0), coalesce($26, 0), $15,
        coalesce($16, 0), coalesce($20, 0), coalesce($21, 0), $22, coalesce($23, 0), coalesce($24, 1), coalesce($25, 1),
        coalesce($27, 0), coalesce($28, 0), coalesce($29, 0), coalesce($30, 0), coalesce($31, 0), coalesce($32, 0),
        coalesce($33, 0), coalesce($34, 0))
    RETURNING * INTO r;
    IF $19 <> 1 THEN RETURN; END IF;
    IF NOT coalesce($17, true) AND coalesce((SELECT s.Type FROM StockTbl s WHERE s.GoodSysCode = r.GoodSysCode), 0) <> 4 THEN
        SELECT coalesce(sum(m.Quantity), 0) INTO Remain FROM FunStockMoves() m
        WHERE m.GoodSysCode = r.GoodSysCode AND m.WareHouse = r.WareHouse AND m.Color = r.Color AND m.Size = r.Size
          AND m.SerialNo = coalesce(r.SerialNo, '') AND m.DateExpire = trim(coalesce(r.DateExpire, ''))
          AND NOT (m.Kind = 1 AND m.Serial = r.FK_InvoiceSysCode);
        Remain := Remain - (SELECT sum(x.Quantity * x.UnitRate) FROM invoiceDetailTbl x
                            WHERE x.FK_InvoiceSysCode = r.FK_InvoiceSysCode AND x.GoodSysCode = r.GoodSysCode
                              AND x.WareHouse = r.WareHouse AND x.Color = r.Color AND x.Size = r.Size
                              AND coalesce(x.SerialNo, '') = coalesce(r.SerialNo, '')
                              AND trim(coalesce(x.DateExpire, '')) = trim(coalesce(r.DateExpire, '')));
        IF Remain < 0 THEN PERFORM RaiseProgramError(50603); END IF;
    END IF;
    IF NOT coalesce($18, true) AND r.PromotionGoodSysCode = 0
       AND FunInvoiceRowNet(r) / nullif(r.Quantity * r.UnitRate, 0) < FunInvoiceLastBuyFee(r.GoodSysCode) THEN
        PERFORM RaiseProgramError(50611);
    END IF;
END
$$ LANGUAGE plpgsql;

-- Table type of @Input of STPInvoiceDetail_Update_Merge (InvoiceCls.GetInvoiceBodyForMerge).
DO $$ BEGIN
    CREATE TYPE InvoiceDetailMergeRow AS (GoodSysCode integer, Comment varchar, Quantity numeric, Fee numeric,
        Unit varchar, UnitRate numeric, UserPrice numeric, SerialNo varchar, Size integer, Color integer,
        WareHouse integer, DiscountPercent numeric, RowNo integer, SysCode integer, DiscountPercent2 numeric,
        MaliatArzeshAfzoodeh numeric, Avarez numeric, DateExpire varchar, VisitorPer numeric, VisitorFee numeric,
        Cost numeric, Visitor integer, DiscountFee numeric);
EXCEPTION WHEN duplicate_object THEN NULL;
END $$;

-- Makes the body of invoice InvoiceSerial the rows of Input: rows with a known SysCode are
-- updated, the others added, and rows no longer in Input removed (opening-remain invoices).
CREATE OR REPLACE FUNCTION STPInvoiceDetail_Update_Merge(Input InvoiceDetailMergeRow[], InvoiceSerial integer)
RETURNS void AS $$
    DELETE FROM invoiceDetailTbl d WHERE d.FK_InvoiceSysCode = $2
        AND d.SysCode NOT IN (SELECT coalesce(i.SysCode, 0) FROM unnest($1) i);
    UPDATE invoiceDetailTbl d SET GoodSysCode = i.GoodSysCode, Comment = i.Comment, Quantity = coalesce(i.Quantity, 0),
        Fee = coalesce(i.Fee, 0), Unit = i.Unit, UnitRate = coalesce(nullif(i.UnitRate, 0), 1),
        UserPrice = coalesce(i.UserPrice, 0), SerialNo = i.SerialNo, Size = coalesce(i.Size, 0), Color = coalesce(i.Color, 0),
        WareHouse = coalesce(i.WareHouse, 0), DiscountPercent = coalesce(i.DiscountPercent, 0), RowNo = coalesce(i.RowNo, 0),
        DiscountPercent2 = coalesce(i.DiscountPercent2, 0), MaliatArzeshAfzoodeh = coalesce(i.MaliatArzeshAfzoodeh, 0),
        Avarez = coalesce(i.Avarez, 0), DateExpire = i.DateExpire, VisitorPer = coalesce(i.VisitorPer, 0),
        VisitorFee = coalesce(i.VisitorFee, 0), Cost = coalesce(i.Cost, 0), Visitor = coalesce(i.Visitor, 0),
        DiscountFee = coalesce(i.DiscountFee, 0)
    FROM unnest($1) i WHERE d.SysCode = i.SysCode AND d.FK_InvoiceSysCode = $2;
    INSERT INTO invoiceDetailTbl (FK_InvoiceSysCode, GoodSysCode, Comment, Quantity, Fee, Unit, UnitRate, UserPrice, SerialNo,
        Size, Color, WareHouse, DiscountPercent, RowNo, DiscountPercent2, MaliatArzeshAfzoodeh, Avarez, DateExpire, VisitorPer,
        VisitorFee, Cost, Visitor, DiscountFee)
    SELECT $2, i.GoodSysCode, i.Comment, coalesce(i.Quantity, 0), coalesce(i.Fee, 0), i.Unit, coalesce(nullif(i.UnitRate, 0), 1),
        coalesce(i.UserPrice, 0), i.SerialNo, coalesce(i.Size, 0), coalesce(i.Color, 0), coalesce(i.WareHouse, 0),
        coalesce(i.DiscountPercent, 0), coalesce(i.RowNo, 0), coalesce(i.DiscountPercent2, 0),
        coalesce(i.MaliatArzeshAfzoodeh, 0), coalesce(i.Avarez, 0), i.DateExpire, coalesce(i.VisitorPer, 0),
        coalesce(i.VisitorFee, 0), coalesce(i.Cost, 0), coalesce(i.Visitor, 0), coalesce(i.DiscountFee, 0)
    FROM unnest($1) i
    WHERE coalesce(i.SysCode, 0) = 0 OR NOT EXISTS (SELECT 1 FROM invoiceDetailTbl x WHERE x.SysCode = i.SysCode);
$$ LANGUAGE sql;

-- A purchase's fees become the last purchase fees of its goods. Those are read from the purchase
-- rows themselves (FunInvoiceLastBuyFee, FunGoodLastFeeByDate), so nothing is stored apart.
CREATE OR REPLACE FUNCTION STPUpdateLastFee(SysCode integer) RETURNS void AS $$
$$ LANGUAGE sql;

-- The visitors, drivers and distributors the user's security level may see (persons of kind 2,
-- drivers, distributors).
CREATE OR REPLACE FUNCTION stplistVisitors(SecurityLevel integer DEFAULT 3)
RETURNS TABLE (AccountSysCode integer, Title varchar, VisitorPer real, VisitorColor integer) AS $$
    SELECT a.AccountSysCode, a.Title, p.VisitorPer, p.VisitorColor
    FROM PersonTbl p JOIN CodeMNGDWNTbl a ON a.AccountSysCode = p.FK_AccountSysCode
    WHERE p.PersonKind = 2 AND a.SecurLevel <= coalesce($1, 3) ORDER BY a.Title
$$ LANGUAGE sql STABLE;

CREATE OR REPLACE FUNCTION STPListDrivers(SecurityLevel integer DEFAULT 3)
RETURNS TABLE (AccountSysCode integer, Title varchar) AS $$
    SELECT a.AccountSysCode, a.Title
    FROM PersonTbl p JOIN CodeMNGDWNTbl a ON a.AccountSysCode = p.FK_AccountSysCode
    WHERE p.IsDriver AND a.SecurLevel <= coalesce($1, 3) ORDER BY a.Title
$$ LANGUAGE sql STABLE;

CREATE OR REPLACE FUNCTION STPListDistributor(SecurityLevel integer DEFAULT 3)
RETURNS TABLE (AccountSysCode integer, Title varchar) AS $$
    SELECT a.AccountSysCode, a.Title
    FROM PersonTbl p JOIN CodeMNGDWNTbl a ON a.AccountSysCode = p.FK_AccountSysCode
    WHERE p.IsDistributor AND a.SecurLevel <= coalesce($1, 3) ORDER BY a.Title
$$ LANGUAGE sql STABLE;

-- The picture of a good the invoice form shows beside its rows (FactorForm.ShowGoodImage).
CREATE OR REPLACE FUNCTION STPEditImage(GooSysCode integer) RETURNS TABLE (Images bytea) AS $$
    SELECT i.Images FROM GoodsImagesTBL i WHERE i.FK_GoodSysCode = $1 ORDER BY i.ID LIMIT 1
$$ LANGUAGE sql STABLE;

-- The goods given free with Quantity of a good (FactorForm.PromotionCheck).
CREATE OR REPLACE FUNCTION StpGetPromotionOfGood(GoodSysCode integer, Quantity numeric)
RETURNS TABLE (GoodSysCode integer, BuyQuantity numeric, PromotionQuantity numeric, IsLoop boolean) AS $$
    SELECT p.Title, p.BuyQuantity, p.PromotionQuantity, p.IsLoop FROM PromotionTBL p
    WHERE p.GoodSysCode = $1 AND p.BuyQuantity > 0 AND p.BuyQuantity <= $2 ORDER BY p.ID
$$ LANGUAGE sql STABLE;

-- ---------------------------------------------------------------------------------------------
-- Price lists (PricingCls).
CREATE OR REPLACE VIEW VW_PricingList AS
    SELECT p.ID, p.PricingNo, p.ShamsiDate, p.MiladiDate, p.AccountCode, coalesce(a.Title, '')::varchar AS Title,
           p.Comment, p.Field1, p.Field2, p.Field3, p.TasviehDay, p.UserNo, coalesce(u.UName, '')::varchar AS UName,
           p.SysMiladiDate, p.SysShamsiDate,
           (SELECT count(*) FROM PricingDetailTbl d WHERE d.Fk_PricingID = p.ID)::integer AS GoodCount
    FROM PricingTbl p LEFT JOIN CodeMNGDWNTbl a ON a.AccountSysCode = p.AccountCode LEFT JOIN Users u ON u.UID = p.UserNo;

CREATE OR REPLACE FUNCTION STPListPricing() RETURNS SETOF VW_PricingList AS $$
    SELECT * FROM VW_PricingList ORDER BY MiladiDate, ID
$$ LANGUAGE sql STABLE;

CREATE OR REPLACE FUNCTION STPGetPricing(SysCode integer) RETURNS SETOF VW_PricingList AS $$
    SELECT * FROM VW_PricingList WHERE ID = $1
$$ LANGUAGE sql STABLE;

-- The rows of price list ID (0: the empty body a new list starts from).
CREATE OR REPLACE FUNCTION STPListPricingDetail(ID integer)
RETURNS TABLE (SysCode integer, Fk_PricingID integer, RowNo integer, GoodSysCode integer, Code varchar, Title varchar,
               Fee numeric, DiscountPer numeric, LastDiscountPer numeric, SalePrice1Per numeric, SalePrice2Per numeric,
               SalePrice3Per numeric, SalePrice4Per numeric, SalePrice5Per numeric, SalePrice1 numeric, SalePrice2 numeric,
               SalePrice3 numeric, SalePrice4 numeric, SalePrice5 numeric, Comment varchar, TasviehDay integer) AS $$
    SELECT d.SysCode, d.Fk_PricingID, d.RowNo, d.GoodSysCode, s.Code, s.Title, d.Fee, d.DiscountPer, d.LastDiscountPer,
           d.SalePrice1Per, d.SalePrice2Per, d.SalePrice3Per, d.SalePrice4Per, d.SalePrice5Per, d.SalePrice1, d.SalePrice2,
           d.SalePrice3, d.SalePrice4, d.SalePrice5, d.Comment, d.TasviehDay
    FROM PricingDetailTbl d LEFT JOIN StockTbl s ON s.GoodSysCode = d.GoodSysCode
    WHERE d.Fk_PricingID = $1 ORDER BY d.RowNo, d.SysCode
$$ LANGUAGE sql STABLE;

-- The rows of every price list, one line a good and customer (PricingReport-Good, -GoodPerson).
CREATE OR REPLACE FUNCTION STPListPricingDetailAll()
RETURNS TABLE (ID integer, PricingNo integer, ShamsiDate varchar, AccountCode integer, AccountTitle varchar,
               GoodSysCode integer, Code varchar, Title varchar, Fee numeric, DiscountPer numeric, SalePrice1 numeric,
               SalePrice2 numeric, SalePrice3 numeric, SalePrice4 numeric, SalePrice5 numeric, TasviehDay integer,
               Comment varchar) AS $$
    SELECT p.ID, p.PricingNo, p.ShamsiDate, p.AccountCode, p.Title, d.GoodSysCode, s.Code, s.Title, d.Fee, d.DiscountPer,
           d.SalePrice1, d.SalePrice2, d.SalePrice3, d.SalePrice4, d.SalePrice5, d.TasviehDay, d.Comment
    FROM PricingDetailTbl d JOIN VW_PricingList p ON p.ID = d.Fk_PricingID LEFT JOIN StockTbl s ON s.GoodSysCode = d.GoodSysCode
    ORDER BY s.Title, p.MiladiDate, p.ID
$$ LANGUAGE sql STABLE;

-- RETURN: the new price list's code.
CREATE OR REPLACE FUNCTION STPCreatePricing(Comment varchar DEFAULT NULL, ShamsiDate varchar DEFAULT NULL,
    MiladiDate timestamp DEFAULT NULL, PricingNo integer DEFAULT 0, UserNo integer DEFAULT 0, AccountCode integer DEFAULT 0,
    Field1 varchar DEFAULT NULL, Field2 varchar DEFAULT NULL, Field3 varchar DEFAULT NULL, TasviehDay integer DEFAULT 0)
RETURNS integer AS $$
    INSERT INTO PricingTbl (Comment, ShamsiDate, MiladiDate, PricingNo, UserNo, AccountCode, Field1, Field2, Field3, TasviehDay,
        SysShamsiDate)
    VALUES (Comment, ShamsiDate, coalesce(MiladiDate, FunShamsiToMiladi(ShamsiDate)), coalesce(PricingNo, 0), coalesce(UserNo, 0),
        coalesce(AccountCode, 0), Field1, Field2, Field3, coalesce(TasviehDay, 0), FunMiladiToShamsi(LOCALTIMESTAMP))
    RETURNING ID
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION STPEditPricing(SysCode integer, Comment varchar DEFAULT NULL, AccountCode integer DEFAULT 0,
    Field1 varchar DEFAULT NULL, Field2 varchar DEFAULT NULL, Field3 varchar DEFAULT NULL, TasviehDay integer DEFAULT 0,
    ShamsiDate varchar DEFAULT NULL, MiladiDate timestamp DEFAULT NULL, PricingNo integer DEFAULT 0)
RETURNS void AS $$
    UPDATE PricingTbl SET Comment = $2, AccountCode = coalesce($3, 0), Field1 = $4, Field2 = $5, Field3 = $6,
        TasviehDay = coalesce($7, 0), ShamsiDate = $8, MiladiDate = coalesce($9, FunShamsiToMiladi($8)),
        PricingNo = coalesce($10, 0)
    WHERE ID = $1
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION STPDeletePricingBody(SysCode integer) RETURNS void AS $$
    DELETE FROM PricingDetailTbl WHERE Fk_PricingID = $1
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION STPDeletePricing(SysCode integer) RETURNS void AS $$
    DELETE FROM PricingTbl WHERE ID = $1
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION STPCreatePricingDetail(Fk_PricingID integer, GoodSysCode integer, Fee numeric DEFAULT 0,
    DiscountPer numeric DEFAULT 0, LastDiscountPer numeric DEFAULT 0, SalePrice1Per numeric DEFAULT 0,
    SalePrice2Per numeric DEFAULT 0, SalePrice3Per numeric DEFAULT 0, SalePrice4Per numeric DEFAULT 0,
    SalePrice5Per numeric DEFAULT 0, SalePrice1 numeric DEFAULT 0, SalePrice2 numeric DEFAULT 0, SalePrice3 numeric DEFAULT 0,
    SalePrice4 numeric DEFAULT 0, SalePrice5 numeric DEFAULT 0, Comment varchar DEFAULT NULL, TasviehDay integer DEFAULT 0,
    RowNo integer DEFAULT 0)
RETURNS void AS $$
    INSERT INTO PricingDetailTbl (Fk_PricingID, GoodSysCode, Fee, DiscountPer, LastDiscountPer, SalePrice1Per, SalePrice2Per,
        SalePrice3Per, SalePrice4Per, SalePrice5Per, SalePrice1, SalePrice2, SalePrice3, SalePrice4, SalePrice5, Comment,
        TasviehDay, RowNo)
    VALUES (Fk_PricingID, GoodSysCode, coalesce(Fee, 0), coalesce(DiscountPer, 0), coalesce(LastDiscountPer, 0),
        coalesce(SalePrice1Per, 0), coalesce(SalePrice2Per, 0), coalesce(SalePrice3Per, 0), coalesce(SalePrice4Per, 0),
        coalesce(SalePrice5Per, 0), coalesce(SalePrice1, 0), coalesce(SalePrice2, 0), coalesce(SalePrice3, 0),
        coalesce(SalePrice4, 0), coalesce(SalePrice5, 0), Comment, coalesce(TasviehDay, 0), coalesce(RowNo, 0))
$$ LANGUAGE sql;

-- RETURN: the next price list number.
CREATE OR REPLACE FUNCTION STPGetLastPricingNo() RETURNS integer AS $$
    SELECT coalesce(max(PricingNo), 0) + 1 FROM PricingTbl
$$ LANGUAGE sql STABLE;

-- The sale prices of price list ID become its goods' sale prices (ViewPricing).
CREATE OR REPLACE FUNCTION STPRePricingGoods(ID integer) RETURNS void AS $$
    UPDATE StockTbl s SET SalePrice1 = d.SalePrice1, SalePrice2 = d.SalePrice2, SalePrice3 = d.SalePrice3,
        SalePrice4 = d.SalePrice4, SalePrice5 = d.SalePrice5, IsUpdate = true
    FROM PricingDetailTbl d WHERE d.Fk_PricingID = $1 AND s.GoodSysCode = d.GoodSysCode
$$ LANGUAGE sql;

-- ---------------------------------------------------------------------------------------------
-- Distribution lists (DistributionCls).
CREATE OR REPLACE VIEW VW_DistributionList AS
    SELECT t.DistributionSerial, t.DistributionSerial AS ID, t.DistributionNo, t.DistributionDate, t.DistributionMiladiDate,
           t.FK_DriverSysCode, coalesce(dr.Title, '')::varchar AS DriverName, t.FK_DistributorSysCode,
           coalesce(ds.Title, '')::varchar AS DistributorName, t.FK_CarID, coalesce(c.Title, '')::varchar AS CarName,
           t.Comment, t.Field1, t.Field2, t.Field3, t.UserNo, coalesce(u.UName, '')::varchar AS UName, t.SysMiladiDate,
           FunMiladiToShamsi(t.SysMiladiDate) AS SysShamsiDate,
           (SELECT count(*) FROM DistributionDetailTBL x WHERE x.FK_DistributionSerial = t.DistributionSerial)::integer AS InvoiceCount
    FROM DistributionTBL t
    LEFT JOIN CodeMNGDWNTbl dr ON dr.AccountSysCode = t.FK_DriverSysCode
    LEFT JOIN CodeMNGDWNTbl ds ON ds.AccountSysCode = t.FK_DistributorSysCode
    LEFT JOIN CarTBL c ON c.ID = t.FK_CarID
    LEFT JOIN Users u ON u.UID = t.UserNo;

CREATE OR REPLACE FUNCTION STPListDistribution() RETURNS SETOF VW_DistributionList AS $$
    SELECT * FROM VW_DistributionList ORDER BY DistributionMiladiDate, DistributionSerial
$$ LANGUAGE sql STABLE;

CREATE OR REPLACE FUNCTION STPGetDistribution(SysCode integer) RETURNS SETOF VW_DistributionList AS $$
    SELECT * FROM VW_DistributionList WHERE DistributionSerial = $1
$$ LANGUAGE sql STABLE;

-- The invoices of list DistributionSerial (0: the empty body a new list starts from). The
-- columns up to RowNo are the ones DistributionCls sends back as @Input.
CREATE OR REPLACE FUNCTION STPListDistributionDetail(DistributionSerial integer)
RETURNS TABLE (SysCode integer, FK_DistributionSerial integer, InvoiceSerialCode integer, FK_InvoiceSerial integer,
               Comment varchar, Field1 varchar, Field2 varchar, Field3 varchar, RowNo integer, InvoiceCode integer,
               InvoiceNo integer, InvoiceDate varchar, PaymentDate varchar, CustomerName varchar, Title varchar,
               InvoiceComment varchar, Visitor1 varchar, Visitor2 varchar, TotalAmount numeric, GoodCount numeric,
               InvoiceWieght numeric) AS $$
    SELECT x.SysCode, x.FK_DistributionSerial, x.FK_InvoiceSerial, x.FK_InvoiceSerial, x.Comment, x.Field1, x.Field2, x.Field3,
           x.RowNo, x.FK_InvoiceSerial, i.InvoiceNo, i.InvoiceDate, i.PaymentDate, i.CustomerName, a.Title, i.Comment,
           v1.Title, v2.Title, l.TotalAmount, l.TotalItems,
           (SELECT coalesce(sum(d.Quantity * d.UnitRate * s.Weight), 0) FROM invoiceDetailTbl d
            JOIN StockTbl s ON s.GoodSysCode = d.GoodSysCode WHERE d.FK_InvoiceSysCode = i.InvoiceSerialNo)
    FROM DistributionDetailTBL x
    JOIN InvoiceTbl i ON i.InvoiceSerialNo = x.FK_InvoiceSerial
    JOIN VW_InvoiceList l ON l.InvoiceSerialNo = i.InvoiceSerialNo
    LEFT JOIN CodeMNGDWNTbl a ON a.AccountSysCode = i.FK_AccountSysCode
    LEFT JOIN CodeMNGDWNTbl v1 ON v1.AccountSysCode = i.VisitorSysCode
    LEFT JOIN CodeMNGDWNTbl v2 ON v2.AccountSysCode = i.VisitorSyScode2
    WHERE x.FK_DistributionSerial = $1
    ORDER BY x.RowNo, x.SysCode
$$ LANGUAGE sql STABLE;

-- Sales not yet on a distribution list (DistributionForm's invoice box).
CREATE OR REPLACE FUNCTION STPListInvoiceForDistribution() RETURNS SETOF VW_InvoiceList AS $$
    SELECT l.* FROM VW_InvoiceList l
    WHERE l.Type = 1 AND NOT EXISTS (SELECT 1 FROM DistributionDetailTBL x WHERE x.FK_InvoiceSerial = l.InvoiceSerialNo)
    ORDER BY l.InvoiceSerialNo
$$ LANGUAGE sql STABLE;

-- RETURN: the new list's code.
CREATE OR REPLACE FUNCTION STPCreateDistribution(DriverSysCode integer DEFAULT 0, DistributorSysCode integer DEFAULT 0,
    Comment varchar DEFAULT NULL, Field1 varchar DEFAULT NULL, Field2 varchar DEFAULT NULL, Field3 varchar DEFAULT NULL,
    DistributionDate varchar DEFAULT NULL, DistributionMiladiDate timestamp DEFAULT NULL, UserNo integer DEFAULT 0,
    DistributionNo integer DEFAULT 0, CarID integer DEFAULT 0)
RETURNS integer AS $$
    INSERT INTO DistributionTBL (FK_DriverSysCode, FK_DistributorSysCode, Comment, Field1, Field2, Field3, DistributionDate,
        DistributionMiladiDate, UserNo, DistributionNo, FK_CarID)
    VALUES (coalesce(DriverSysCode, 0), coalesce(DistributorSysCode, 0), Comment, Field1, Field2, Field3, DistributionDate,
        coalesce(DistributionMiladiDate, FunShamsiToMiladi(DistributionDate)), coalesce(UserNo, 0), coalesce(DistributionNo, 0),
        coalesce(CarID, 0))
    RETURNING DistributionSerial
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION STPEditDistribution(DistributionSerial integer, DriverSysCode integer DEFAULT 0,
    DistributorSysCode integer DEFAULT 0, Comment varchar DEFAULT NULL, Field1 varchar DEFAULT NULL,
    Field2 varchar DEFAULT NULL, Field3 varchar DEFAULT NULL, DistributionDate varchar DEFAULT NULL,
    DistributionMiladiDate timestamp DEFAULT NULL, DistributionNo integer DEFAULT 0, CarID integer DEFAULT 0)
RETURNS void AS $$
    UPDATE DistributionTBL SET FK_DriverSysCode = coalesce($2, 0), FK_DistributorSysCode = coalesce($3, 0), Comment = $4,
        Field1 = $5, Field2 = $6, Field3 = $7, DistributionDate = $8,
        DistributionMiladiDate = coalesce($9, FunShamsiToMiladi($8)), DistributionNo = coalesce($10, 0), FK_CarID = coalesce($11, 0)
    WHERE DistributionTBL.DistributionSerial = $1
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION STPDeleteDistributionBody(SysCode integer) RETURNS void AS $$
    DELETE FROM DistributionDetailTBL WHERE FK_DistributionSerial = $1
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION STPDeleteDistribution(SysCode integer) RETURNS void AS $$
    DELETE FROM DistributionTBL WHERE DistributionSerial = $1
$$ LANGUAGE sql;

-- Table type of @Input of STPCreateDistributionDetail: the first columns of STPListDistributionDetail.
DO $$ BEGIN
    CREATE TYPE DistributionDetailRow AS (SysCode integer, FK_DistributionSerial integer, InvoiceSerialCode integer,
        FK_InvoiceSerial integer, Comment varchar, Field1 varchar, Field2 varchar, Field3 varchar, RowNo integer);
EXCEPTION WHEN duplicate_object THEN NULL;
END $$;

CREATE OR REPLACE FUNCTION STPCreateDistributionDetail(Input DistributionDetailRow[]) RETURNS void AS $$
    INSERT INTO DistributionDetailTBL (FK_DistributionSerial, FK_InvoiceSerial, Comment, Field1, Field2, Field3, RowNo)
    SELECT i.FK_DistributionSerial, coalesce(nullif(i.InvoiceSerialCode, 0), i.FK_InvoiceSerial), i.Comment, i.Field1,
           i.Field2, i.Field3, coalesce(i.RowNo, 0)
    FROM unnest($1) i
$$ LANGUAGE sql;

-- RETURN: the next distribution list number.
CREATE OR REPLACE FUNCTION STPGetLastDistributionTBLNo() RETURNS integer AS $$
    SELECT coalesce(max(DistributionNo), 0) + 1 FROM DistributionTBL
$$ LANGUAGE sql STABLE;

-- ---------------------------------------------------------------------------------------------
-- Sales reports (SalesReports, VisitorReports): sales less returns from sale, of posted and
-- consignment invoices.
CREATE OR REPLACE FUNCTION STPSalesReportGood()
RETURNS TABLE (GoodSysCode integer, Code varchar, Title varchar, Quantity numeric, Amount numeric, MaliatAmount numeric,
               TotalAmount numeric) AS $$
    SELECT v.GoodSysCode, s.Code, s.Title, sum(-v.NetQuantity), sum(CASE WHEN v.Type = 1 THEN 1 ELSE -1 END * v.TotalFeeNoMaliat),
           sum(CASE WHEN v.Type = 1 THEN 1 ELSE -1 END * (v.MaliatAmount + v.AvarezAmount)),
           sum(CASE WHEN v.Type = 1 THEN 1 ELSE -1 END * v.TotalFee)
    FROM VWInvoiceDetailComplete v LEFT JOIN StockTbl s ON s.GoodSysCode = v.GoodSysCode
    WHERE v.Type IN (1, 3) AND (v.FK_DocsysCode <> 0 OR v.Amani)
    GROUP BY v.GoodSysCode, s.Code, s.Title ORDER BY s.Title
$$ LANGUAGE sql STABLE;

CREATE OR REPLACE FUNCTION STPSalesReportCustomer()
RETURNS TABLE (FK_AccountSysCode integer, CustomerName varchar, InvoiceCount integer, Amount numeric, TotalAmount numeric) AS $$
    SELECT l.FK_AccountSysCode, coalesce(a.Title, max(l.CustomerName))::varchar, count(*)::integer,
           sum(CASE WHEN l.Type = 1 THEN 1 ELSE -1 END * (l.InvoiceAmount - l.MaliatAmount)),
           sum(CASE WHEN l.Type = 1 THEN 1 ELSE -1 END * l.TotalAmount)
    FROM VW_InvoiceList l LEFT JOIN CodeMNGDWNTbl a ON a.AccountSysCode = l.FK_AccountSysCode
    WHERE l.Type IN (1, 3) AND NOT l.Movaghat
    GROUP BY l.FK_AccountSysCode, a.Title ORDER BY 2
$$ LANGUAGE sql STABLE;

CREATE OR REPLACE FUNCTION STPSalesReportVisitor()
RETURNS TABLE (VisitorSysCode integer, VisitorName varchar, InvoiceCount integer, Amount numeric, TotalAmount numeric) AS $$
    SELECT l.VisitorSysCode, coalesce(a.Title, '')::varchar, count(*)::integer,
           sum(CASE WHEN l.Type = 1 THEN 1 ELSE -1 END * (l.InvoiceAmount - l.MaliatAmount)),
           sum(CASE WHEN l.Type = 1 THEN 1 ELSE -1 END * l.TotalAmount)
    FROM VW_InvoiceList l LEFT JOIN CodeMNGDWNTbl a ON a.AccountSysCode = l.VisitorSysCode
    WHERE l.Type IN (1, 3) AND NOT l.Movaghat AND l.VisitorSysCode <> 0
    GROUP BY l.VisitorSysCode, a.Title ORDER BY 2
$$ LANGUAGE sql STABLE;

-- The price list rows of a good (GoodCode) and/or a customer (PersonCode); 0 stands for all.
CREATE OR REPLACE FUNCTION STPPricingReportGood(PersonCode integer DEFAULT 0, GoodCode integer DEFAULT 0)
RETURNS TABLE (ID integer, PricingNo integer, ShamsiDate varchar, AccountCode integer, AccountTitle varchar,
               GoodSysCode integer, Code varchar, Title varchar, Fee numeric, DiscountPer numeric, SalePrice1 numeric,
               SalePrice2 numeric, SalePrice3 numeric, SalePrice4 numeric, SalePrice5 numeric, TasviehDay integer,
               Comment varchar) AS $$
    SELECT a.* FROM STPListPricingDetailAll() a
    WHERE (coalesce($1, 0) = 0 OR a.AccountCode = $1) AND (coalesce($2, 0) = 0 OR a.GoodSysCode = $2)
$$ LANGUAGE sql STABLE;

-- ---------------------------------------------------------------------------------------------
-- Printing: an invoice, a price list or a distribution list prints its tables (the print
-- procedure names each table's procedure, which gets the document's code).
CREATE OR REPLACE FUNCTION STPInvoicePrintTables(Type integer DEFAULT 0) RETURNS TABLE (stpname varchar, tablename varchar) AS $$
    VALUES ('STPPrintInvoiceHeader'::varchar, 'Invoice'::varchar), ('STPPrintInvoiceDetail', 'InvoiceDetail'),
           ('STPPrintInvoiceCost', 'InvoiceCost')
$$ LANGUAGE sql IMMUTABLE;

CREATE OR REPLACE FUNCTION STPPrintInvoiceHeader(SerialNo integer) RETURNS SETOF VW_InvoiceList AS $$
    SELECT * FROM VW_InvoiceList WHERE InvoiceSerialNo = $1
$$ LANGUAGE sql STABLE;

CREATE OR REPLACE FUNCTION STPPrintInvoiceDetail(SerialNo integer) RETURNS SETOF VWInvoiceDetailComplete AS $$
    SELECT * FROM VWInvoiceDetailComplete WHERE InvoiceSerialNo = $1 ORDER BY RowNo, SysCode
$$ LANGUAGE sql STABLE;

CREATE OR REPLACE FUNCTION STPPrintInvoiceCost(SerialNo integer)
RETURNS TABLE (SysCode integer, Title varchar, Sign integer, CostPersent numeric, Amount numeric) AS $$
    SELECT * FROM STPListInvoiceCostDetail($1) c WHERE c.Amount <> 0
$$ LANGUAGE sql STABLE;

CREATE OR REPLACE FUNCTION STPPricingPrintTables() RETURNS TABLE (stpname varchar, tablename varchar) AS $$
    VALUES ('STPPrintPricingHeader'::varchar, 'Pricing'::varchar), ('STPPrintPricingDetail', 'PricingDetail')
$$ LANGUAGE sql IMMUTABLE;

CREATE OR REPLACE FUNCTION STPPrintPricingHeader(PricingNo integer) RETURNS SETOF VW_PricingList AS $$
    SELECT * FROM VW_PricingList WHERE ID = $1
$$ LANGUAGE sql STABLE;

CREATE OR REPLACE FUNCTION STPPrintPricingDetail(PricingNo integer)
RETURNS TABLE (SysCode integer, Fk_PricingID integer, RowNo integer, GoodSysCode integer, Code varchar, Title varchar,
               Fee numeric, DiscountPer numeric, LastDiscountPer numeric, SalePrice1Per numeric, SalePrice2Per numeric,
               SalePrice3Per numeric, SalePrice4Per numeric, SalePrice5Per numeric, SalePrice1 numeric, SalePrice2 numeric,
               SalePrice3 numeric, SalePrice4 numeric, SalePrice5 numeric, Comment varchar, TasviehDay integer) AS $$
    SELECT * FROM STPListPricingDetail($1)
$$ LANGUAGE sql STABLE;

CREATE OR REPLACE FUNCTION STPDistributionPrintTables() RETURNS TABLE (stpname varchar, tablename varchar) AS $$
    VALUES ('STPPrintDistributionHeader'::varchar, 'Distribution'::varchar), ('STPPrintDistributionDetail', 'DistributionDetail')
$$ LANGUAGE sql IMMUTABLE;

CREATE OR REPLACE FUNCTION STPPrintDistributionHeader(DistributionNo integer) RETURNS SETOF VW_DistributionList AS $$
    SELECT * FROM VW_DistributionList WHERE DistributionSerial = $1
$$ LANGUAGE sql STABLE;

CREATE OR REPLACE FUNCTION STPPrintDistributionDetail(DistributionNo integer)
RETURNS TABLE (SysCode integer, FK_DistributionSerial integer, InvoiceSerialCode integer, FK_InvoiceSerial integer,
               Comment varchar, Field1 varchar, Field2 varchar, Field3 varchar, RowNo integer, InvoiceCode integer,
               InvoiceNo integer, InvoiceDate varchar, PaymentDate varchar, CustomerName varchar, Title varchar,
               InvoiceComment varchar, Visitor1 varchar, Visitor2 varchar, TotalAmount numeric, GoodCount numeric,
               InvoiceWieght numeric) AS $$
    SELECT * FROM STPListDistributionDetail($1)
$$ LANGUAGE sql STABLE;

-- ---------------------------------------------------------------------------------------------
-- The grids and prints of invoices, sales reports, price lists and distribution lists.
INSERT INTO GridInfos (ID, RefrenceName, DisplayName, StpName, canpolicy, multitable, PrintOutPut, printstpname, tableName,
                       Syscodefield, SortOrder) VALUES
    (400, 'FactorList', 'All invoices', 'STPListInvoice', false, false, false, NULL, 'Invoices', 'InvoiceSerialNo', 0),
    (401, 'FactorList', 'Sale invoices', 'STPListInvoiceSell', false, false, false, NULL, 'Invoices', 'InvoiceSerialNo', 1),
    (402, 'FactorList', 'Purchase invoices', 'STPListInvoiceBuy', false, false, false, NULL, 'Invoices', 'InvoiceSerialNo', 2),
    (403, 'FactorList', 'Returns from sale', 'STPListInvoiceFromSell', false, false, false, NULL, 'Invoices', 'InvoiceSerialNo', 3),
    (404, 'FactorList', 'Returns to supplier', 'STPListInvoiceFromBuy', false, false, false, NULL, 'Invoices', 'InvoiceSerialNo', 4),
    (405, 'FactorList', 'Warehouse receipts and issues', 'STPListInvoiceTransfer', false, false, false, NULL, 'Invoices', 'InvoiceSerialNo', 5),
    (406, 'FactorList', 'Temporary and consignment invoices', 'STPListInvoiceMovaghatAmani', false, false, false, NULL, 'Invoices', 'InvoiceSerialNo', 6),
    (410, 'InvoiceSellView', 'Sale invoice', 'STPListInvoiceDetail', false, false, false, NULL, 'InvoiceDetail', 'SysCode', 0),
    (411, 'InvoiceBuyView', 'Purchase invoice', 'STPListInvoiceDetail', false, false, false, NULL, 'InvoiceDetail', 'SysCode', 0),
    (412, 'InvoiceFromBuyView', 'Return to supplier', 'STPListInvoiceDetail', false, false, false, NULL, 'InvoiceDetail', 'SysCode', 0),
    (413, 'InvoiceFromSellView', 'Return from sale', 'STPListInvoiceDetail', false, false, false, NULL, 'InvoiceDetail', 'SysCode', 0),
    (414, 'InvoiceTransferInView', 'Warehouse receipt', 'STPListInvoiceDetail', false, false, false, NULL, 'InvoiceDetail', 'SysCode', 0),
    (415, 'InvoiceTransferOutView', 'Warehouse issue', 'STPListInvoiceDetail', false, false, false, NULL, 'InvoiceDetail', 'SysCode', 0),
    (416, 'InvoiceCost', 'Invoice costs', 'STPListInvoiceCostDetail', false, false, false, NULL, 'InvoiceCost', 'SysCode', 0),
    (420, 'SalesReports', 'Sales by good', 'STPSalesReportGood', false, false, false, NULL, 'Sales', 'GoodSysCode', 0),
    (421, 'SalesReports', 'Sales by customer', 'STPSalesReportCustomer', false, false, false, NULL, 'Sales', 'FK_AccountSysCode', 1),
    (425, 'VisitorReports', 'Sales by visitor', 'STPSalesReportVisitor', false, false, false, NULL, 'Sales', 'VisitorSysCode', 0),
    (430, 'PricingList', 'Price lists', 'STPListPricing', false, false, false, NULL, 'Pricing', 'ID', 0),
    (431, 'PricingView', 'Price list', 'STPListPricingDetail', false, false, false, NULL, 'PricingDetail', 'SysCode', 0),
    (432, 'PricingReport-Good', 'Prices of a good', 'STPPricingReportGood', false, false, false, NULL, 'Pricing', 'ID', 0),
    (433, 'PricingReport-GoodPerson', 'Prices by good and customer', 'STPListPricingDetailAll', false, false, false, NULL, 'Pricing', 'ID', 0),
    (440, 'DistributionList', 'Distribution lists', 'STPListDistribution', false, false, false, NULL, 'Distribution', 'DistributionSerial', 0),
    (441, 'DistributionView', 'Distribution list', 'STPListDistributionDetail', false, false, false, NULL, 'DistributionDetail', 'SysCode', 0),
    (450, 'InvoiceSell', 'Sale invoice', 'STPPrintInvoiceDetail', false, true, true, 'STPInvoicePrintTables', 'InvoiceDetail', NULL, 0),
    (451, 'InvoiceSellAmani', 'Consignment sale invoice', 'STPPrintInvoiceDetail', false, true, true, 'STPInvoicePrintTables', 'InvoiceDetail', NULL, 0),
    (452, 'InvoiceSellMovaghat', 'Temporary sale invoice', 'STPPrintInvoiceDetail', false, true, true, 'STPInvoicePrintTables', 'InvoiceDetail', NULL, 0),
    (453, 'InvoiceBuy', 'Purchase invoice', 'STPPrintInvoiceDetail', false, true, true, 'STPInvoicePrintTables', 'InvoiceDetail', NULL, 0),
    (454, 'InvoiceFromBuy', 'Return to supplier', 'STPPrintInvoiceDetail', false, true, true, 'STPInvoicePrintTables', 'InvoiceDetail', NULL, 0),
    (455, 'InvoiceFromSell', 'Return from sale', 'STPPrintInvoiceDetail', false, true, true, 'STPInvoicePrintTables', 'InvoiceDetail', NULL, 0),
    (456, 'InvoiceTransferIn', 'Warehouse receipt', 'STPPrintInvoiceDetail', false, true, true, 'STPInvoicePrintTables', 'InvoiceDetail', NULL, 0),
    (457, 'InvoiceTransferOut', 'Warehouse issue', 'STPPrintInvoiceDetail', false, true, true, 'STPInvoicePrintTables', 'InvoiceDetail', NULL, 0),
    (458, 'SimpleInvoice', 'Invoice', 'STPPrintInvoiceDetail', false, true, true, 'STPInvoicePrintTables', 'InvoiceDetail', NULL, 0),
    (460, 'Pricing', 'Price list', 'STPPrintPricingDetail', false, true, true, 'STPPricingPrintTables', 'PricingDetail', NULL, 0),
    (461, 'Distribution', 'Distribution list', 'STPPrintDistributionDetail', false, true, true, 'STPDistributionPrintTables', 'DistributionDetail', NULL, 0),
    (462, 'HavalehAnbar', 'Warehouse slips', 'STPListInvoiceSerialForHavaleh', false, false, true, 'STPListInvoiceSerialForHavaleh', 'Havaleh', NULL, 0),
    (470, 'InvoiceListCMBLoockupGrid', 'Invoices', '', false, false, false, NULL, NULL, NULL, 0)
ON CONFLICT (ID) DO NOTHING;

-- One layout each, the plainest: the grid shows the columns its data has.
INSERT INTO GridLayoutTBL (FKID, LayoutName, Layout, DefaultLayout, PrimaryLayout)
SELECT g.ID, g.DisplayName, convert_to('<GridLayout />', 'UTF8'), true, true
FROM GridInfos g
WHERE g.ID BETWEEN 400 AND 499 AND NOT EXISTS (SELECT 1 FROM GridLayoutTBL l WHERE l.FKID = g.ID);

-- The POS terminal's address (ProgramSetting: Program.POSIP) is this machine where none is set,
-- so a payment asks no terminal on another network.
INSERT INTO DataBaseSetting AS s (UserId, KeyName, KeyValue) VALUES (0, 'program.posip', '127.0.0.1')
ON CONFLICT (UserId, KeyName) DO UPDATE SET KeyValue = EXCLUDED.KeyValue WHERE coalesce(s.KeyValue, '') = '';

-- The loyalty card's cost account (ManiBon reads it as a number when an invoice window opens):
-- none where none is set.
INSERT INTO DataBaseSetting AS s (UserId, KeyName, KeyValue) VALUES (0, 'program.costfactor', '0')
ON CONFLICT (UserId, KeyName) DO UPDATE SET KeyValue = EXCLUDED.KeyValue WHERE coalesce(s.KeyValue, '') = '';
