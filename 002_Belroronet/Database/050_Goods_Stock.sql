-- Goods, warehouses and stock: the goods (GoodCls, AddKalaForm), their groups, categories,
-- colours, sizes, pictures and side lists, the warehouses, stock receipts/issues (InventoryCls),
-- warehouse transfers (TransferWareHoseCls), warehouse counts (WarehouseCountingCls), goods quotas,
-- and the remain and fee functions the stock forms, reports and the fiscal-year close read.
-- Invoices (InvoiceTbl, invoiceDetailTbl) sort after this file: what reads them is plpgsql.

-- ============================================================================ tables

-- Kinds of goods (GoodCls.GoodUsageCST): the values of StockTbl.Type.
CREATE TABLE IF NOT EXISTS infogoodtypetbl (
    Code  integer      PRIMARY KEY,
    Title varchar(100) NOT NULL
);
INSERT INTO infogoodtypetbl (Code, Title) VALUES
    (0, 'کالای فروش'), (1, 'مواد اولیه'), (2, 'محصول'), (3, 'غیرقابل استفاده'), (4, 'خدمات')
ON CONFLICT DO NOTHING;

-- Group 1 and 2 of goods carry the visitors' commission percent; group 3 is the brand.
CREATE TABLE IF NOT EXISTS stockGroup1Tbl (
    GroupId      serial        PRIMARY KEY,
    GroupName    varchar(200)  NOT NULL,
    VisitPercent numeric(18, 4) DEFAULT 0
);
CREATE TABLE IF NOT EXISTS stockGroup2Tbl (
    GroupId      serial        PRIMARY KEY,
    GroupName    varchar(200)  NOT NULL,
    VisitPercent numeric(18, 4) DEFAULT 0
);
CREATE TABLE IF NOT EXISTS stockGroup3Tbl (
    GroupId   serial       PRIMARY KEY,
    GroupName varchar(200) NOT NULL
);
-- The groups form adds a group by its name alone.
ALTER TABLE stockGroup1Tbl ALTER COLUMN VisitPercent DROP NOT NULL;
ALTER TABLE stockGroup2Tbl ALTER COLUMN VisitPercent DROP NOT NULL;

-- The category tree (GoodsCatCLS): PID 0 is the root.
CREATE TABLE IF NOT EXISTS GoodsCategoryTBL (
    ID          serial        PRIMARY KEY,
    Title       varchar(200)  NOT NULL,
    PID         integer       NOT NULL DEFAULT 0,
    CatImage    bytea,
    CatImageURL varchar(1000) NOT NULL DEFAULT ''
);

-- The goods.
CREATE TABLE IF NOT EXISTS StockTbl (
    GoodSysCode          serial         PRIMARY KEY,
    Title                varchar(400)   NOT NULL,
    Code                 varchar(100)   NOT NULL DEFAULT '',
    BarCode              varchar(100)   NOT NULL DEFAULT '',
    Type                 integer        NOT NULL DEFAULT 0,
    FstUnit              varchar(50)    NOT NULL DEFAULT '',
    SecUnit              varchar(50)    NOT NULL DEFAULT '',
    UnitRate             numeric(18, 4) NOT NULL DEFAULT 1,
    OrderPoint           real           NOT NULL DEFAULT 0,
    SalePrice1           numeric(28, 4) NOT NULL DEFAULT 0,
    SalePrice2           numeric(28, 4) NOT NULL DEFAULT 0,
    SalePrice3           numeric(28, 4) NOT NULL DEFAULT 0,
    SalePrice4           numeric(28, 4) NOT NULL DEFAULT 0,
    SalePrice5           numeric(28, 4) NOT NULL DEFAULT 0,
    VisitorPer           numeric(18, 4) NOT NULL DEFAULT 0,
    Comment              varchar(4000)  NOT NULL DEFAULT '',
    DiscontPer           numeric(18, 4) NOT NULL DEFAULT 0,
    UserPrice            numeric(28, 4) NOT NULL DEFAULT 0,
    GroupID1             integer        REFERENCES stockGroup1Tbl (GroupId),
    GroupID2             integer        REFERENCES stockGroup2Tbl (GroupId),
    GroupID3             integer        REFERENCES stockGroup3Tbl (GroupId),
    CategoryID           integer        REFERENCES GoodsCategoryTBL (ID),
    SerialNo             boolean        NOT NULL DEFAULT false,
    NotReturn            boolean        NOT NULL DEFAULT false,
    Weight               real           NOT NULL DEFAULT 0,
    Term                 varchar(1000)  NOT NULL DEFAULT '',
    MaliatArzeshAfzoodeh numeric(18, 4) NOT NULL DEFAULT 0,
    DateExpire           boolean        NOT NULL DEFAULT false,
    Avarez               numeric(18, 4) NOT NULL DEFAULT 0,
    Alarm                integer        NOT NULL DEFAULT 0,
    TechnicalBox         varchar(4000)  NOT NULL DEFAULT '',
    MaxQTY               real           NOT NULL DEFAULT 0,
    rtlTOlft             boolean        NOT NULL DEFAULT false,
    UnderSalePrice       boolean        NOT NULL DEFAULT false,
    IsCardDiscount       boolean        NOT NULL DEFAULT false,
    HasPromotion         boolean        NOT NULL DEFAULT false,
    SendToServer         boolean        NOT NULL DEFAULT true,
    Field1               varchar(400)   NOT NULL DEFAULT '',
    Field2               varchar(400)   NOT NULL DEFAULT '',
    Field3               varchar(400)   NOT NULL DEFAULT '',
    Field4               varchar(400)   NOT NULL DEFAULT '',
    Field5               varchar(400)   NOT NULL DEFAULT '',
    Located              varchar(400)   NOT NULL DEFAULT '',
    IdTaxGov             numeric(28, 0) NOT NULL DEFAULT 0,
    SellerId             integer        NOT NULL DEFAULT 0,
    Fk_TaxUnitId         integer        NOT NULL DEFAULT 0,
    CheckList            boolean        NOT NULL DEFAULT false,
    IsUpdate             boolean        NOT NULL DEFAULT true,
    SysDate              timestamp      NOT NULL DEFAULT LOCALTIMESTAMP(3)
);

-- Goods deleted here, still to be deleted on the visitors' server (DataProvider).
CREATE TABLE IF NOT EXISTS StockDeletedTbl (
    ID              serial    PRIMARY KEY,
    GoodSysCode     integer   NOT NULL,
    DeletedOnServer boolean   NOT NULL DEFAULT false,
    SysDate         timestamp NOT NULL DEFAULT LOCALTIMESTAMP(3)
);

CREATE TABLE IF NOT EXISTS GoodsImagesTBL (
    ID             serial  PRIMARY KEY,
    FK_GoodSysCode integer NOT NULL REFERENCES StockTbl (GoodSysCode) ON DELETE CASCADE,
    Images         bytea
);

-- The lists of one good edited in AddKalaForm's tabs (each grid writes back its own table).
CREATE TABLE IF NOT EXISTS GoodColorTbl (
    SysCode     serial       PRIMARY KEY,
    GoodSysCode integer      NOT NULL REFERENCES StockTbl (GoodSysCode) ON DELETE CASCADE,
    Title       varchar(200) NOT NULL
);
CREATE TABLE IF NOT EXISTS GoodSizeTbl (
    SysCode     serial       PRIMARY KEY,
    GoodSysCode integer      NOT NULL REFERENCES StockTbl (GoodSysCode) ON DELETE CASCADE,
    Title       varchar(200) NOT NULL
);
-- Title: the visitor's account code.
CREATE TABLE IF NOT EXISTS GoodVisitorTbl (
    SysCode     serial         PRIMARY KEY,
    GoodSysCode integer        NOT NULL REFERENCES StockTbl (GoodSysCode) ON DELETE CASCADE,
    Title       integer        NOT NULL,
    SalePer     numeric(18, 4) DEFAULT 0,
    SaleFee     numeric(28, 4) DEFAULT 0,
    MarjoPer    numeric(18, 4) DEFAULT 0,
    MarjoFee    numeric(28, 4) DEFAULT 0
);
-- Title: the good consumed to make this one.
CREATE TABLE IF NOT EXISTS GoodConsumedTbl (
    SysCode     serial         PRIMARY KEY,
    GoodSysCode integer        NOT NULL REFERENCES StockTbl (GoodSysCode) ON DELETE CASCADE,
    Title       integer        NOT NULL,
    QTY         numeric(18, 4) DEFAULT 0
);
-- Title: the good given free for BuyQuantity bought (IsLoop: again for each multiple).
CREATE TABLE IF NOT EXISTS PromotionTBL (
    ID                serial         PRIMARY KEY,
    GoodSysCode       integer        NOT NULL REFERENCES StockTbl (GoodSysCode) ON DELETE CASCADE,
    Title             integer        NOT NULL,
    BuyQuantity       numeric(18, 4) DEFAULT 0,
    PromotionQuantity numeric(18, 4) DEFAULT 0,
    IsLoop            boolean        DEFAULT false
);
-- More barcodes of one good.
CREATE TABLE IF NOT EXISTS GoodBarcodeTbl (
    SysCode     serial       PRIMARY KEY,
    GoodSysCode integer      NOT NULL REFERENCES StockTbl (GoodSysCode) ON DELETE CASCADE,
    Title       varchar(100) NOT NULL
);

CREATE TABLE IF NOT EXISTS WareHouseTbl (
    SysCode serial        PRIMARY KEY,
    Title   varchar(200)  NOT NULL,
    Comment varchar(1000) DEFAULT ''
);
-- The warehouse list adds a warehouse by its title alone.
ALTER TABLE WareHouseTbl ALTER COLUMN Comment DROP NOT NULL;
-- One warehouse is there from the start: every stock row names one.
INSERT INTO WareHouseTbl (SysCode, Title) VALUES (1, 'انبار مرکزی') ON CONFLICT DO NOTHING;
DO $$ BEGIN
    PERFORM setval(pg_get_serial_sequence('warehousetbl', 'syscode'), greatest((SELECT max(SysCode) FROM WareHouseTbl), 1));
END $$;

-- Order point and maximum of one good in one warehouse (Title: the warehouse).
CREATE TABLE IF NOT EXISTS GoodWareHouseTbl (
    SysCode     serial  PRIMARY KEY,
    GoodSysCode integer NOT NULL REFERENCES StockTbl (GoodSysCode) ON DELETE CASCADE,
    Title       integer NOT NULL REFERENCES WareHouseTbl (SysCode),
    OrderPoint  real    DEFAULT 0,
    MaxQTY      real    DEFAULT 0
);
-- The good's tabs (AddKalaForm) may leave the numbers of a row empty.
ALTER TABLE GoodVisitorTbl ALTER COLUMN SalePer DROP NOT NULL, ALTER COLUMN SaleFee DROP NOT NULL,
    ALTER COLUMN MarjoPer DROP NOT NULL, ALTER COLUMN MarjoFee DROP NOT NULL;
ALTER TABLE GoodConsumedTbl ALTER COLUMN QTY DROP NOT NULL;
ALTER TABLE PromotionTBL ALTER COLUMN BuyQuantity DROP NOT NULL, ALTER COLUMN PromotionQuantity DROP NOT NULL,
    ALTER COLUMN IsLoop DROP NOT NULL;
ALTER TABLE GoodWareHouseTbl ALTER COLUMN OrderPoint DROP NOT NULL, ALTER COLUMN MaxQTY DROP NOT NULL;

-- Quotas: how much of a good a person may buy from a warehouse between two dates.
CREATE TABLE IF NOT EXISTS GoodsQuotaTBL (
    ID              serial         PRIMARY KEY,
    GoodCode        integer        NOT NULL,
    AccountSysCode  integer        DEFAULT 0,
    WareHouseID     integer        DEFAULT 0,
    Quantity        numeric(18, 4) NOT NULL DEFAULT 0,
    SartDateShamsi  varchar(10),
    EndDateShamsi   varchar(10),
    StartDateMiladi timestamp,
    EndDateMiladi   timestamp
);
-- The grid may leave the visitor or the warehouse empty (any).
ALTER TABLE GoodsQuotaTBL ALTER COLUMN AccountSysCode DROP NOT NULL, ALTER COLUMN WareHouseID DROP NOT NULL;

-- Stock receipts (Type 2, TransferIn) and issues (Type 1, TransferOut), maybe of an invoice or a
-- transfer.
CREATE TABLE IF NOT EXISTS InventoryTBL (
    InventorySerial       serial        PRIMARY KEY,
    InventoryNo           integer       NOT NULL DEFAULT 0,
    UserNo                integer       NOT NULL DEFAULT 0,
    Type                  integer       NOT NULL,
    ShamsiDate            varchar(10)   NOT NULL,
    Date                  timestamp,
    ShamsiSysDate         varchar(10),
    SysDate               timestamp     NOT NULL DEFAULT LOCALTIMESTAMP(3),
    Comment               varchar(4000) NOT NULL DEFAULT '',
    IsTemp                boolean       NOT NULL DEFAULT false,
    Fk_InvoiceSerial      integer,
    Fk_TransferSerial     integer,
    Fk_DriversSysCode     integer       NOT NULL DEFAULT 0,
    Fk_DistributorSysCode integer       NOT NULL DEFAULT 0,
    Field1                varchar(400)  NOT NULL DEFAULT '',
    Field2                varchar(400)  NOT NULL DEFAULT '',
    Field3                varchar(400)  NOT NULL DEFAULT '',
    Field4                varchar(400)  NOT NULL DEFAULT '',
    Field5                varchar(400)  NOT NULL DEFAULT '',
    FK_AccountSysCode     integer       NOT NULL DEFAULT 0,
    CustomerName          varchar(400)  NOT NULL DEFAULT '',
    Fk_YearId             integer       NOT NULL DEFAULT 1
);

CREATE TABLE IF NOT EXISTS InventoryDetailTbl (
    SysCode              serial         PRIMARY KEY,
    FK_InventorySysCode  integer        NOT NULL REFERENCES InventoryTBL (InventorySerial) ON DELETE CASCADE,
    GoodSysCode          integer        NOT NULL REFERENCES StockTbl (GoodSysCode),
    Comment              varchar(4000)  NOT NULL DEFAULT '',
    Quantity             numeric(18, 4) NOT NULL DEFAULT 0,
    Unit                 varchar(50)    NOT NULL DEFAULT '',
    UnitRate             numeric(18, 4) NOT NULL DEFAULT 1,
    SerialNo             varchar(200)   NOT NULL DEFAULT '',
    DateExpire           varchar(10)    NOT NULL DEFAULT '',
    Size                 integer        NOT NULL DEFAULT 0,
    Color                integer        NOT NULL DEFAULT 0,
    WareHouse            integer        NOT NULL DEFAULT 1,
    Field1               varchar(400)   NOT NULL DEFAULT '',
    Field2               varchar(400)   NOT NULL DEFAULT '',
    RowNo                integer        NOT NULL DEFAULT 0,
    InvoiceDetailSysCode integer
);

-- Transfers between warehouses.
CREATE TABLE IF NOT EXISTS TransferWareHoseTbl (
    SysCode      serial        PRIMARY KEY,
    TransferNo   integer       NOT NULL DEFAULT 0,
    TransferDate varchar(10)   NOT NULL,
    DateAndTime  timestamp,
    SysDate      timestamp     NOT NULL DEFAULT LOCALTIMESTAMP(3),
    UserNo       integer       NOT NULL DEFAULT 0,
    Comment      varchar(4000) NOT NULL DEFAULT '',
    IsTemp       boolean       NOT NULL DEFAULT false,
    Fk_YearId    integer       NOT NULL DEFAULT 1
);

CREATE TABLE IF NOT EXISTS TransferWareHoseDetailTbl (
    SysCode           serial         PRIMARY KEY,
    Fk_TransferSerial integer        NOT NULL REFERENCES TransferWareHoseTbl (SysCode) ON DELETE CASCADE,
    RowNo             integer        NOT NULL DEFAULT 0,
    GoodSysCode       integer        NOT NULL REFERENCES StockTbl (GoodSysCode),
    Quantity          numeric(18, 4) NOT NULL DEFAULT 0,
    Unit              varchar(50)    DEFAULT '',
    UnitRate          numeric(18, 4) NOT NULL DEFAULT 1,
    Color             integer        DEFAULT 0,
    Size              integer        DEFAULT 0,
    SerialNo          varchar(200)   DEFAULT '',
    DateExpire        varchar(10)    DEFAULT '',
    WareHouseFrom     integer        NOT NULL REFERENCES WareHouseTbl (SysCode),
    WareHouseTo       integer        NOT NULL REFERENCES WareHouseTbl (SysCode),
    Comment           varchar(4000)  DEFAULT ''
);

-- Warehouse counts: Quantity = counted less booked (RealQty - RemainQty); it corrects the stock.
CREATE TABLE IF NOT EXISTS WarehouseCounting (
    Id                  serial        PRIMARY KEY,
    Code                integer       NOT NULL DEFAULT 0,
    Comment             varchar(4000) NOT NULL DEFAULT '',
    IsTemp              boolean       NOT NULL DEFAULT false,
    ShamsiDate          varchar(10)   NOT NULL,
    MiladiDate          timestamp     NOT NULL,
    RegShamsiDate       varchar(10),
    RegMiladiDate       timestamp     NOT NULL DEFAULT LOCALTIMESTAMP(3),
    RegUserId           integer       NOT NULL DEFAULT 0,
    EditShamsiDate      varchar(10),
    EditMiladiDate      timestamp,
    EditUserId          integer       NOT NULL DEFAULT 0,
    Fk_DocSysCodeIn     integer       NOT NULL DEFAULT 0,
    Fk_DocSysCodeOut    integer       NOT NULL DEFAULT 0,
    LastInvoiceSerial   integer       NOT NULL DEFAULT 0,
    LastTransferSerial  integer       NOT NULL DEFAULT 0,
    LastInventorySerial integer       NOT NULL DEFAULT 0,
    Fk_YearId           integer       NOT NULL DEFAULT 1
);

CREATE TABLE IF NOT EXISTS WarehouseCountingDetail (
    Id                    serial         PRIMARY KEY,
    WarehouseCounting_Id  integer        NOT NULL REFERENCES WarehouseCounting (Id) ON DELETE CASCADE,
    RowNo                 integer        NOT NULL DEFAULT 0,
    GoodSysCode           integer        NOT NULL REFERENCES StockTbl (GoodSysCode),
    RealQty               numeric(18, 4) NOT NULL DEFAULT 0,
    RemainQty             numeric(18, 4) NOT NULL DEFAULT 0,
    Quantity              numeric(18, 4) NOT NULL DEFAULT 0,
    RemainInvQty          numeric(18, 4) NOT NULL DEFAULT 0,
    InvQuantity           numeric(18, 4) NOT NULL DEFAULT 0,
    Unit                  varchar(50)    NOT NULL DEFAULT '',
    UnitRate              numeric(18, 4) NOT NULL DEFAULT 1,
    WareHouse             integer        NOT NULL DEFAULT 1,
    SerialNo              varchar(200)   NOT NULL DEFAULT '',
    DateExpire            varchar(10)    NOT NULL DEFAULT '',
    Size                  integer        NOT NULL DEFAULT 0,
    Color                 integer        NOT NULL DEFAULT 0,
    Fee                   numeric(28, 4) NOT NULL DEFAULT 0,
    Comment               varchar(4000)  NOT NULL DEFAULT ''
);

-- ============================================================================ stock moves

-- Every booked stock move, one row a line, in base units (Quantity * UnitRate, signed: + in,
-- - out): invoices (buy 2, return from sale 3, transfer-in 6 in; sale 1, return to supplier 4,
-- transfer-out 5 out; temporary invoices, with no voucher and not consignment, move nothing),
-- warehouse transfers (out of WareHouseFrom, into WareHouseTo) and the corrections of
-- warehouse counts. Kind: 1 invoice, 2 transfer, 3 count. Fee: the line's fee of one base unit.
-- Temporary transfers and counts count too: a temporary save keeps its goods.
CREATE OR REPLACE FUNCTION FunStockMoves()
RETURNS TABLE (Kind integer, Serial integer, InvoiceType integer, GoodSysCode integer, WareHouse integer,
               Color integer, Size integer, SerialNo varchar, DateExpire varchar, ShamsiDate varchar,
               YearId integer, ProjectId integer, Quantity numeric, Fee numeric, AccountSysCode integer) AS $$
#variable_conflict use_column
BEGIN
    IF to_regclass('invoicedetailtbl') IS NOT NULL AND to_regclass('invoicetbl') IS NOT NULL THEN
        RETURN QUERY
        SELECT 1, h.InvoiceSerialNo, h.Type, d.GoodSysCode, coalesce(d.WareHouse, 0), coalesce(d.Color, 0),
               coalesce(d.Size, 0), coalesce(d.SerialNo, '')::varchar, trim(coalesce(d.DateExpire, ''))::varchar,
               h.InvoiceDate::varchar, coalesce(h.Fk_YearId, 1), coalesce(h.Fk_ProjectID, 0),
               (CASE WHEN h.Type IN (2, 3, 6) THEN 1 ELSE -1 END) * coalesce(d.Quantity, 0) * coalesce(nullif(d.UnitRate, 0), 1),
               coalesce(d.Fee, 0) / coalesce(nullif(d.UnitRate, 0), 1), coalesce(h.FK_AccountSysCode, 0)
        FROM invoiceDetailTbl d
        JOIN InvoiceTbl h ON h.InvoiceSerialNo = d.FK_InvoiceSysCode
        WHERE coalesce(h.FK_DocsysCode, 0) <> 0 OR coalesce(h.Amani, false);
    END IF;
    RETURN QUERY
    SELECT 2, t.SysCode, 0, d.GoodSysCode, x.WareHouse, coalesce(d.Color, 0), coalesce(d.Size, 0),
           coalesce(d.SerialNo, '')::varchar, trim(coalesce(d.DateExpire, ''))::varchar,
           t.TransferDate, t.Fk_YearId, 0, x.Sign * d.Quantity * d.UnitRate, 0::numeric, 0
    FROM TransferWareHoseDetailTbl d
    JOIN TransferWareHoseTbl t ON t.SysCode = d.Fk_TransferSerial
    CROSS JOIN LATERAL (VALUES (d.WareHouseFrom, -1), (d.WareHouseTo, 1)) x (WareHouse, Sign);
    RETURN QUERY
    SELECT 3, c.Id, 0, d.GoodSysCode, d.WareHouse, d.Color, d.Size, d.SerialNo, trim(d.DateExpire)::varchar,
           c.ShamsiDate, c.Fk_YearId, 0, d.Quantity * d.UnitRate, d.Fee / coalesce(nullif(d.UnitRate, 0), 1), 0
    FROM WarehouseCountingDetail d
    JOIN WarehouseCounting c ON c.Id = d.WarehouseCounting_Id;
END
$$ LANGUAGE plpgsql STABLE;

-- The stock slips' lines, signed (receipt +, issue -), with their titles.
CREATE OR REPLACE VIEW VW_CompleteInventory AS
SELECT h.InventorySerial, h.InventoryNo, h.Type, h.ShamsiDate, h.Date, h.IsTemp, h.Fk_InvoiceSerial,
       h.Fk_TransferSerial, h.Fk_YearId, h.Comment AS HeaderComment, h.CustomerName, h.FK_AccountSysCode,
       d.SysCode, d.GoodSysCode, s.Title, s.Code, d.Quantity, d.Unit, d.UnitRate,
       (CASE WHEN h.Type = 2 THEN 1 ELSE -1 END) * d.Quantity * d.UnitRate AS NetQuantity,
       CASE WHEN h.Type = 2 THEN 'رسید انبار' ELSE 'حواله انبار' END::varchar AS TypeTitle,
       d.WareHouse, w.Title AS WarehouseName, d.Color, c.Title AS ColorName, d.Size, z.Title AS SizeName,
       d.DateExpire, d.SerialNo, d.Comment, d.RowNo
FROM InventoryDetailTbl d
JOIN InventoryTBL h ON h.InventorySerial = d.FK_InventorySysCode
JOIN StockTbl s ON s.GoodSysCode = d.GoodSysCode
LEFT JOIN WareHouseTbl w ON w.SysCode = d.WareHouse
LEFT JOIN GoodColorTbl c ON c.SysCode = d.Color
LEFT JOIN GoodSizeTbl z ON z.SysCode = d.Size;

-- The stock slips' remain of each good, warehouse, colour, size, expiry and serial.
CREATE OR REPLACE VIEW VW_InventoryGoodDetailRemain_ByTitle AS
SELECT v.GoodSysCode, v.Title, v.WareHouse, v.WarehouseName AS WareHouseName, v.Color, v.ColorName, v.Size,
       v.SizeName, v.DateExpire, v.SerialNo, sum(v.NetQuantity) AS Remain
FROM VW_CompleteInventory v
WHERE NOT v.IsTemp
GROUP BY v.GoodSysCode, v.Title, v.WareHouse, v.WarehouseName, v.Color, v.ColorName, v.Size, v.SizeName, v.DateExpire, v.SerialNo;

-- Transfers' lines, once out of (Sign -1) and once into (Sign 1) a warehouse, named as the
-- invoice views name theirs.
CREATE OR REPLACE VIEW VW_WareHouseTransferComplete AS
SELECT t.SysCode AS InvoiceSerialNo, t.TransferNo, t.TransferDate AS InvoiceDate, t.IsTemp, t.Fk_YearId, t.Comment AS HeaderComment,
       d.SysCode, d.GoodSysCode, s.Title, s.Code, d.Quantity, d.Unit, d.UnitRate, x.Sign,
       x.Sign * d.Quantity * d.UnitRate AS NetQuantity, x.WareHouse, w.Title AS WareHouseName,
       d.WareHouseFrom, d.WareHouseTo, d.Color, c.Title AS ColorName, d.Size, z.Title AS SizeName,
       d.DateExpire, d.SerialNo, d.Comment
FROM TransferWareHoseDetailTbl d
JOIN TransferWareHoseTbl t ON t.SysCode = d.Fk_TransferSerial
JOIN StockTbl s ON s.GoodSysCode = d.GoodSysCode
CROSS JOIN LATERAL (VALUES (d.WareHouseFrom, -1), (d.WareHouseTo, 1)) x (WareHouse, Sign)
LEFT JOIN WareHouseTbl w ON w.SysCode = x.WareHouse
LEFT JOIN GoodColorTbl c ON c.SysCode = d.Color
LEFT JOIN GoodSizeTbl z ON z.SysCode = d.Size;

-- The counts' lines with their headers and titles.
CREATE OR REPLACE VIEW VW_WarehouseCountingDetail AS
SELECT c.Id AS WarehouseCountingId, c.Code, c.ShamsiDate, c.MiladiDate, c.IsTemp, c.Comment AS HeaderComment, c.Fk_YearId,
       d.Id, d.RowNo, d.GoodSysCode, s.Title, s.Code AS GoodCode, d.RealQty, d.RemainQty, d.Quantity, d.RemainInvQty,
       d.InvQuantity, d.Unit, d.UnitRate, d.WareHouse, w.Title AS WareHouseName, d.SerialNo, d.DateExpire,
       d.Size, z.Title AS SizeName, d.Color, k.Title AS ColorName, d.Fee, d.Fee * d.Quantity AS TotalFee, d.Comment
FROM WarehouseCountingDetail d
JOIN WarehouseCounting c ON c.Id = d.WarehouseCounting_Id
JOIN StockTbl s ON s.GoodSysCode = d.GoodSysCode
LEFT JOIN WareHouseTbl w ON w.SysCode = d.WareHouse
LEFT JOIN GoodColorTbl k ON k.SysCode = d.Color
LEFT JOIN GoodSizeTbl z ON z.SysCode = d.Size;

-- The booked remain of each good, warehouse, colour, size, expiry and serial.
CREATE OR REPLACE VIEW VW_CompleteRemain_Anbar_Transfer AS
SELECT m.GoodSysCode, m.WareHouse, m.Color, m.Size, m.DateExpire, m.SerialNo, sum(m.Quantity) AS Remain
FROM FunStockMoves() m
GROUP BY m.GoodSysCode, m.WareHouse, m.Color, m.Size, m.DateExpire, m.SerialNo;

CREATE OR REPLACE VIEW VW_CompleteRemain_Anbar_Transfer_ByTitle AS
SELECT r.GoodSysCode, s.Title, s.Code, r.WareHouse, w.Title AS WareHouseName, r.Color, c.Title AS ColorName,
       r.Size, z.Title AS SizeName, r.DateExpire, r.SerialNo, r.Remain
FROM VW_CompleteRemain_Anbar_Transfer r
JOIN StockTbl s ON s.GoodSysCode = r.GoodSysCode
LEFT JOIN WareHouseTbl w ON w.SysCode = r.WareHouse
LEFT JOIN GoodColorTbl c ON c.SysCode = r.Color
LEFT JOIN GoodSizeTbl z ON z.SysCode = r.Size;

-- The booked remain of each good (goods with no move: 0).
CREATE OR REPLACE VIEW VWGoodSimpleRemain AS
SELECT s.GoodSysCode, coalesce(sum(r.Remain), 0) AS Remain
FROM StockTbl s
LEFT JOIN VW_CompleteRemain_Anbar_Transfer r ON r.GoodSysCode = s.GoodSysCode
GROUP BY s.GoodSysCode;

-- Remain of each good up to a date (Shamsi) in a fiscal year; ProjectId 0 or -1 (the close of the year): every project.
CREATE OR REPLACE FUNCTION FunGoodRemainByDate(EndDate varchar, YearId integer, ProjectId integer)
RETURNS TABLE (GoodSysCode integer, Remain numeric) AS $$
    SELECT m.GoodSysCode, sum(m.Quantity)
    FROM FunStockMoves() m
    WHERE m.ShamsiDate <= $1 AND m.YearId = $2 AND (coalesce($3, 0) IN (0, -1) OR m.Kind <> 1 OR m.ProjectId = $3)
    GROUP BY m.GoodSysCode
$$ LANGUAGE sql STABLE;

-- The same, for each warehouse, colour, size, serial and expiry (the fiscal-year close's stock).
CREATE OR REPLACE FUNCTION FunGoodDetailRemainByDate(EndDate varchar, YearId integer, ProjectId integer)
RETURNS TABLE (GoodSysCode integer, Remain numeric, Color integer, Size integer, SerialNo varchar,
               WareHouse integer, DateExpire varchar) AS $$
    SELECT m.GoodSysCode, sum(m.Quantity), m.Color, m.Size, m.SerialNo, m.WareHouse, m.DateExpire
    FROM FunStockMoves() m
    WHERE m.ShamsiDate <= $1 AND m.YearId = $2 AND (coalesce($3, 0) IN (0, -1) OR m.Kind <> 1 OR m.ProjectId = $3)
    GROUP BY m.GoodSysCode, m.Color, m.Size, m.SerialNo, m.WareHouse, m.DateExpire
    HAVING sum(m.Quantity) <> 0
$$ LANGUAGE sql STABLE;

-- The fee of the last purchase of each good up to a date.
CREATE OR REPLACE FUNCTION FunGoodLastFeeByDate(EndDate varchar, YearId integer, ProjectId integer)
RETURNS TABLE (GoodSysCode integer, LastFee numeric) AS $$
    SELECT DISTINCT ON (m.GoodSysCode) m.GoodSysCode, m.Fee
    FROM FunStockMoves() m
    WHERE m.Kind = 1 AND m.InvoiceType = 2 AND m.ShamsiDate <= $1 AND m.YearId = $2
    ORDER BY m.GoodSysCode, m.ShamsiDate DESC, m.Serial DESC
$$ LANGUAGE sql STABLE;

-- The weighted average fee of the purchases of each good up to a date.
CREATE OR REPLACE FUNCTION FunGoodAvgFeeByDate(EndDate varchar, YearId integer, ProjectId integer)
RETURNS TABLE (GoodSysCode integer, AvgFee numeric) AS $$
    SELECT m.GoodSysCode, round(sum(m.Fee * m.Quantity) / nullif(sum(m.Quantity), 0), 4)
    FROM FunStockMoves() m
    WHERE m.Kind = 1 AND m.InvoiceType = 2 AND m.ShamsiDate <= $1 AND m.YearId = $2
    GROUP BY m.GoodSysCode
$$ LANGUAGE sql STABLE;

-- FIFO fee of one base unit of the Remain left of a good at a date: the remain is taken to be
-- the latest purchases, so its value is that of the last purchases back to its quantity
-- (older ones when the purchases fall short: the earliest fee again). InvoiceSerial: an invoice
-- left out (0: none).
CREATE OR REPLACE FUNCTION FunFIFOFeeByDate(GoodSysCode integer, Remain numeric, EndDate varchar, InvoiceSerial integer,
                                            YearId integer, ProjectId integer)
RETURNS numeric AS $$
DECLARE
    r record; left_qty numeric := coalesce(Remain, 0); amount numeric := 0; last_fee numeric := 0;
BEGIN
    IF left_qty <= 0 THEN RETURN 0; END IF;
    FOR r IN SELECT m.Quantity, m.Fee FROM FunStockMoves() m
             WHERE m.GoodSysCode = FunFIFOFeeByDate.GoodSysCode AND m.Kind = 1 AND m.InvoiceType = 2
               AND m.ShamsiDate <= EndDate AND m.YearId = FunFIFOFeeByDate.YearId
               AND m.Serial <> coalesce(InvoiceSerial, 0)
             ORDER BY m.ShamsiDate DESC, m.Serial DESC LOOP
        last_fee := r.Fee;
        amount := amount + least(left_qty, r.Quantity) * r.Fee;
        left_qty := left_qty - least(left_qty, r.Quantity);
        EXIT WHEN left_qty <= 0;
    END LOOP;
    amount := amount + left_qty * last_fee;
    RETURN round(amount / Remain, 4);
END
$$ LANGUAGE plpgsql STABLE;

-- ============================================================================ goods

-- RETURN: the new good's code. Group, category 0: none.
CREATE OR REPLACE FUNCTION STPCreateGood(Title varchar, Type integer, FstUnit varchar, SecUnit varchar, UnitRate numeric,
    OrderPoint real, SalePrice1 numeric, SalePrice2 numeric, SalePrice3 numeric, SalePrice4 numeric, SalePrice5 numeric,
    VisitorPer numeric, Comment varchar, DiscountPer numeric, UserPrice numeric, GroupId1 integer, GroupId2 integer,
    SerialNo boolean, Weight real, Code varchar, BarCode varchar, Term varchar, MaliatArzeshAfzoodeh numeric,
    DateExpire boolean, Avarez numeric, Alarm integer, TechnicalBox varchar, MaxQTY real, rtlTOlft boolean,
    UnderSalePrice boolean, IsCardDiscount boolean, NotReturn boolean, Field1 varchar, Field2 varchar, Field3 varchar,
    HasPromotion boolean, GroupID3 integer, CategoryID integer, SendToServer boolean, Field4 varchar DEFAULT '',
    Field5 varchar DEFAULT '', Located varchar DEFAULT '', IdTaxGov numeric DEFAULT 0, SellerId integer DEFAULT 0,
    TaxUnitId integer DEFAULT 0)
RETURNS integer AS $$
    INSERT INTO StockTbl (Title, Type, FstUnit, SecUnit, UnitRate, OrderPoint, SalePrice1, SalePrice2, SalePrice3,
        SalePrice4, SalePrice5, VisitorPer, Comment, DiscontPer, UserPrice, GroupID1, GroupID2, SerialNo, Weight, Code,
        BarCode, Term, MaliatArzeshAfzoodeh, DateExpire, Avarez, Alarm, TechnicalBox, MaxQTY, rtlTOlft, UnderSalePrice,
        IsCardDiscount, NotReturn, Field1, Field2, Field3, HasPromotion, GroupID3, CategoryID, SendToServer, Field4,
        Field5, Located, IdTaxGov, SellerId, Fk_TaxUnitId)
    VALUES ($1, coalesce($2, 0), coalesce($3, ''), coalesce($4, ''), coalesce(nullif($5, 0), 1), coalesce($6, 0),
        coalesce($7, 0), coalesce($8, 0), coalesce($9, 0), coalesce($10, 0), coalesce($11, 0), coalesce($12, 0),
        coalesce($13, ''), coalesce($14, 0), coalesce($15, 0), nullif($16, 0), nullif($17, 0), coalesce($18, false),
        coalesce($19, 0), coalesce($20, ''), coalesce($21, ''), coalesce($22, ''), coalesce($23, 0), coalesce($24, false),
        coalesce($25, 0), coalesce($26, 0), coalesce($27, ''), coalesce($28, 0), coalesce($29, false), coalesce($30, false),
        coalesce($31, false), coalesce($32, false), coalesce($33, ''), coalesce($34, ''), coalesce($35, ''),
        coalesce($36, false), nullif($37, 0), nullif($38, 0), coalesce($39, true), coalesce($40, ''), coalesce($41, ''),
        coalesce($42, ''), coalesce($43, 0), coalesce($44, 0), coalesce($45, 0))
    RETURNING GoodSysCode
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION STPEditGood(SysCode integer, Title varchar, Type integer, FstUnit varchar, SecUnit varchar,
    UnitRate numeric, OrderPoint real, SalePrice1 numeric, SalePrice2 numeric, SalePrice3 numeric, SalePrice4 numeric,
    SalePrice5 numeric, VisitorPer numeric, Comment varchar, DiscountPer numeric, UserPrice numeric, GroupId1 integer,
    GroupId2 integer, SerialNo boolean, Weight real, Code varchar, BarCode varchar, Term varchar,
    MaliatArzeshAfzoodeh numeric, DateExpire boolean, Avarez numeric, Alarm integer, TechnicalBox varchar, MaxQTY real,
    rtlTOlft boolean, UnderSalePrice boolean, IsCardDiscount boolean, NotReturn boolean, Field1 varchar, Field2 varchar,
    Field3 varchar, HasPromotion boolean, GroupID3 integer, CategoryID integer, SendToServer boolean,
    Field4 varchar DEFAULT '', Field5 varchar DEFAULT '', Located varchar DEFAULT '', IdTaxGov numeric DEFAULT 0,
    SellerId integer DEFAULT 0, TaxUnitId integer DEFAULT 0)
RETURNS void AS $$
    UPDATE StockTbl SET Title = $2, Type = coalesce($3, 0), FstUnit = coalesce($4, ''), SecUnit = coalesce($5, ''),
        UnitRate = coalesce(nullif($6, 0), 1), OrderPoint = coalesce($7, 0), SalePrice1 = coalesce($8, 0),
        SalePrice2 = coalesce($9, 0), SalePrice3 = coalesce($10, 0), SalePrice4 = coalesce($11, 0),
        SalePrice5 = coalesce($12, 0), VisitorPer = coalesce($13, 0), Comment = coalesce($14, ''),
        DiscontPer = coalesce($15, 0), UserPrice = coalesce($16, 0), GroupID1 = nullif($17, 0), GroupID2 = nullif($18, 0),
        SerialNo = coalesce($19, false), Weight = coalesce($20, 0), Code = coalesce($21, ''), BarCode = coalesce($22, ''),
        Term = coalesce($23, ''), MaliatArzeshAfzoodeh = coalesce($24, 0), DateExpire = coalesce($25, false),
        Avarez = coalesce($26, 0), Alarm = coalesce($27, 0), TechnicalBox = coalesce($28, ''), MaxQTY = coalesce($29, 0),
        rtlTOlft = coalesce($30, false), UnderSalePrice = coalesce($31, false), IsCardDiscount = coalesce($32, false),
        NotReturn = coalesce($33, false), Field1 = coalesce($34, ''), Field2 = coalesce($35, ''), Field3 = coalesce($36, ''),
        HasPromotion = coalesce($37, false), GroupID3 = nullif($38, 0), CategoryID = nullif($39, 0),
        SendToServer = coalesce($40, true), Field4 = coalesce($41, ''), Field5 = coalesce($42, ''),
        Located = coalesce($43, ''), IdTaxGov = coalesce($44, 0), SellerId = coalesce($45, 0),
        Fk_TaxUnitId = coalesce($46, 0), IsUpdate = true
    WHERE GoodSysCode = $1
$$ LANGUAGE sql;

-- A good that a stock line names cannot be deleted (the REFERENCE error); a deleted good is
-- kept in StockDeletedTbl for the visitors' server.
CREATE OR REPLACE FUNCTION STPDeleteGood(SysCode integer) RETURNS void AS $$
BEGIN
    IF EXISTS (SELECT 1 FROM FunStockMoves() m WHERE m.GoodSysCode = STPDeleteGood.SysCode)
       OR EXISTS (SELECT 1 FROM InventoryDetailTbl d WHERE d.GoodSysCode = STPDeleteGood.SysCode) THEN
        RAISE EXCEPTION 'Msg 547: %', 'The DELETE statement conflicted with the REFERENCE constraint: the good has stock lines.';
    END IF;
    DELETE FROM StockTbl s WHERE s.GoodSysCode = STPDeleteGood.SysCode;
    INSERT INTO StockDeletedTbl (GoodSysCode) SELECT STPDeleteGood.SysCode
    WHERE NOT EXISTS (SELECT 1 FROM StockDeletedTbl x WHERE x.GoodSysCode = STPDeleteGood.SysCode AND NOT x.DeletedOnServer);
END
$$ LANGUAGE plpgsql;

-- The fee of one base unit of a good's last purchase (LastCost: with the invoice's costs, when
-- the invoice rows carry them).
CREATE OR REPLACE FUNCTION FunGoodBuyLastFee(GoodSysCode integer) RETURNS numeric AS $$
    SELECT m.Fee FROM FunStockMoves() m
    WHERE m.GoodSysCode = $1 AND m.Kind = 1 AND m.InvoiceType = 2
    ORDER BY m.ShamsiDate DESC, m.Serial DESC LIMIT 1
$$ LANGUAGE sql STABLE;

-- One good by code, else by its own code, else by a barcode (its own or one of its more
-- barcodes).
CREATE OR REPLACE FUNCTION STPGetGood(SysCode integer DEFAULT 0, Code varchar DEFAULT '', BarCode varchar DEFAULT '')
RETURNS TABLE (GoodSysCode integer, Title varchar, Code varchar, BarCode varchar, Type integer, FstUnit varchar,
    SecUnit varchar, UnitRate numeric, OrderPoint real, SalePrice1 numeric, SalePrice2 numeric, SalePrice3 numeric,
    SalePrice4 numeric, SalePrice5 numeric, VisitorPer numeric, Comment varchar, Field1 varchar, Field2 varchar,
    Field3 varchar, Field4 varchar, Field5 varchar, DiscontPer numeric, UserPrice numeric, GroupId1 integer,
    Groupid2 integer, GroupID3 integer, CategoryID integer, GroupName1 varchar, GroupName2 varchar, GroupVisitPer numeric,
    SerialNo boolean, NotReturn boolean, Weight real, MaliatArzeshAfzoodeh numeric, DateExpire boolean, Avarez numeric,
    Alarm integer, MaxQTY real, TechnicalBox varchar, rtlTOlft boolean, UnderSalePrice boolean, IsCardDiscount boolean,
    HasPromotion boolean, SendToServer boolean, BuyLastFee numeric, LastFeeNoCost numeric, Term varchar,
    Located varchar, IdTaxGov numeric, SellerId integer, Fk_TaxUnitId integer, CheckList boolean) AS $$
    SELECT s.GoodSysCode, s.Title, s.Code, s.BarCode, s.Type, s.FstUnit, s.SecUnit, s.UnitRate, s.OrderPoint,
        s.SalePrice1, s.SalePrice2, s.SalePrice3, s.SalePrice4, s.SalePrice5, s.VisitorPer, s.Comment, s.Field1,
        s.Field2, s.Field3, s.Field4, s.Field5, s.DiscontPer, s.UserPrice, s.GroupID1, s.GroupID2, s.GroupID3,
        s.CategoryID, g1.GroupName, g2.GroupName, coalesce(g2.VisitPercent, 0), s.SerialNo, s.NotReturn, s.Weight,
        s.MaliatArzeshAfzoodeh, s.DateExpire, s.Avarez, s.Alarm, s.MaxQTY, s.TechnicalBox, s.rtlTOlft,
        s.UnderSalePrice, s.IsCardDiscount, s.HasPromotion, s.SendToServer, coalesce(FunGoodBuyLastFee(s.GoodSysCode), 0),
        coalesce(FunGoodBuyLastFee(s.GoodSysCode), 0), s.Term, s.Located, s.IdTaxGov, s.SellerId, s.Fk_TaxUnitId, s.CheckList
    FROM StockTbl s
    LEFT JOIN stockGroup1Tbl g1 ON g1.GroupId = s.GroupID1
    LEFT JOIN stockGroup2Tbl g2 ON g2.GroupId = s.GroupID2
    WHERE CASE WHEN coalesce($1, 0) <> 0 THEN s.GoodSysCode = $1
               WHEN coalesce($2, '') <> '' THEN s.Code = $2
               ELSE coalesce($3, '') <> '' AND (s.BarCode = $3 OR EXISTS (SELECT 1 FROM GoodBarcodeTbl b
                    WHERE b.GoodSysCode = s.GoodSysCode AND b.Title = $3)) END
    ORDER BY s.GoodSysCode
    LIMIT 1
$$ LANGUAGE sql STABLE;

-- RETURN 1 when another good (not GoodCode) has this title.
CREATE OR REPLACE FUNCTION stpisgoodexist(goodtitle varchar, GoodCode integer) RETURNS integer AS $$
    SELECT CASE WHEN EXISTS (SELECT 1 FROM StockTbl s WHERE s.Title = trim($1) AND s.GoodSysCode <> coalesce($2, 0))
           THEN 1 ELSE 0 END
$$ LANGUAGE sql STABLE;

-- RETURN 1 when another good (not GoodCode) has this barcode (own or more barcodes).
CREATE OR REPLACE FUNCTION STPIsBarcodeExist(BarCode varchar, GoodCode integer) RETURNS integer AS $$
    SELECT CASE WHEN coalesce(trim($1), '') <> '' AND (
                EXISTS (SELECT 1 FROM StockTbl s WHERE s.BarCode = trim($1) AND s.GoodSysCode <> coalesce($2, 0))
             OR EXISTS (SELECT 1 FROM GoodBarcodeTbl b WHERE b.Title = trim($1) AND b.GoodSysCode <> coalesce($2, 0)))
           THEN 1 ELSE 0 END
$$ LANGUAGE sql STABLE;

-- The goods of the lookups (GoodCls.StockList and the goods boxes of the stock forms).
CREATE OR REPLACE FUNCTION STPListGoodsInStock()
RETURNS TABLE (GoodSysCode integer, Title varchar, Code varchar, BarCode varchar, FstUnit varchar, SecUnit varchar,
               UnitRate numeric, Type integer, GroupName1 varchar, GroupName2 varchar, Remain numeric) AS $$
    SELECT s.GoodSysCode, s.Title, s.Code, s.BarCode, s.FstUnit, s.SecUnit, s.UnitRate, s.Type, g1.GroupName,
           g2.GroupName, r.Remain
    FROM StockTbl s
    LEFT JOIN stockGroup1Tbl g1 ON g1.GroupId = s.GroupID1
    LEFT JOIN stockGroup2Tbl g2 ON g2.GroupId = s.GroupID2
    LEFT JOIN VWGoodSimpleRemain r ON r.GoodSysCode = s.GoodSysCode
    ORDER BY s.Title
$$ LANGUAGE sql STABLE;

-- The goods offered in sale and purchase invoices (not the unusable ones in sales).
CREATE OR REPLACE FUNCTION STPListGoodForSellInvoice()
RETURNS TABLE (GoodSysCode integer, Title varchar, Code varchar, BarCode varchar, FstUnit varchar, SecUnit varchar,
               UnitRate numeric, Type integer, SalePrice1 numeric, SalePrice2 numeric, SalePrice3 numeric,
               SalePrice4 numeric, SalePrice5 numeric, UserPrice numeric, DiscontPer numeric, GroupName1 varchar,
               GroupName2 varchar, Remain numeric) AS $$
    SELECT s.GoodSysCode, s.Title, s.Code, s.BarCode, s.FstUnit, s.SecUnit, s.UnitRate, s.Type, s.SalePrice1,
           s.SalePrice2, s.SalePrice3, s.SalePrice4, s.SalePrice5, s.UserPrice, s.DiscontPer, g1.GroupName,
           g2.GroupName, r.Remain
    FROM StockTbl s
    LEFT JOIN stockGroup1Tbl g1 ON g1.GroupId = s.GroupID1
    LEFT JOIN stockGroup2Tbl g2 ON g2.GroupId = s.GroupID2
    LEFT JOIN VWGoodSimpleRemain r ON r.GoodSysCode = s.GoodSysCode
    WHERE s.Type <> 3
    ORDER BY s.Title
$$ LANGUAGE sql STABLE;

CREATE OR REPLACE FUNCTION STPListGoodForbuyInvoice()
RETURNS TABLE (GoodSysCode integer, Title varchar, Code varchar, BarCode varchar, FstUnit varchar, SecUnit varchar,
               UnitRate numeric, Type integer, SalePrice1 numeric, SalePrice2 numeric, SalePrice3 numeric,
               SalePrice4 numeric, SalePrice5 numeric, UserPrice numeric, DiscontPer numeric, GroupName1 varchar,
               GroupName2 varchar, Remain numeric) AS $$
    SELECT s.GoodSysCode, s.Title, s.Code, s.BarCode, s.FstUnit, s.SecUnit, s.UnitRate, s.Type, s.SalePrice1,
           s.SalePrice2, s.SalePrice3, s.SalePrice4, s.SalePrice5, s.UserPrice, s.DiscontPer, g1.GroupName,
           g2.GroupName, r.Remain
    FROM StockTbl s
    LEFT JOIN stockGroup1Tbl g1 ON g1.GroupId = s.GroupID1
    LEFT JOIN stockGroup2Tbl g2 ON g2.GroupId = s.GroupID2
    LEFT JOIN VWGoodSimpleRemain r ON r.GoodSysCode = s.GoodSysCode
    ORDER BY s.Title
$$ LANGUAGE sql STABLE;

CREATE OR REPLACE FUNCTION STPGoodPartNoList() RETURNS TABLE (GoodSysCode integer, Code varchar, Title varchar) AS $$
    SELECT s.GoodSysCode, s.Code, s.Title FROM StockTbl s WHERE s.Code <> '' ORDER BY s.Code
$$ LANGUAGE sql STABLE;

-- The group lists, edited in place (GroupsForm) and read by the goods forms.
CREATE OR REPLACE FUNCTION STPListGoodGroup1() RETURNS SETOF stockGroup1Tbl AS $$
    SELECT * FROM stockGroup1Tbl ORDER BY GroupName
$$ LANGUAGE sql STABLE;
COMMENT ON FUNCTION STPListGoodGroup1() IS 'base table: stockGroup1Tbl';
CREATE OR REPLACE FUNCTION STPListGoodGroup2() RETURNS SETOF stockGroup2Tbl AS $$
    SELECT * FROM stockGroup2Tbl ORDER BY GroupName
$$ LANGUAGE sql STABLE;
COMMENT ON FUNCTION STPListGoodGroup2() IS 'base table: stockGroup2Tbl';
CREATE OR REPLACE FUNCTION STPListStockGroup3() RETURNS SETOF stockGroup3Tbl AS $$
    SELECT * FROM stockGroup3Tbl ORDER BY GroupName
$$ LANGUAGE sql STABLE;
COMMENT ON FUNCTION STPListStockGroup3() IS 'base table: stockGroup3Tbl';

-- The warehouses (GoodCls.WareHouseList; the warehouse list edits them in place).
CREATE OR REPLACE FUNCTION STPListWareHouse(GoodSysCode integer DEFAULT 0) RETURNS SETOF WareHouseTbl AS $$
    SELECT * FROM WareHouseTbl ORDER BY SysCode
$$ LANGUAGE sql STABLE;
COMMENT ON FUNCTION STPListWareHouse(integer) IS 'base table: WareHouseTbl';

-- The side lists of one good (AddKalaForm's tabs, written back to their tables).
CREATE OR REPLACE FUNCTION STPListGoodColor(GoodSysCode integer) RETURNS SETOF GoodColorTbl AS $$
    SELECT * FROM GoodColorTbl c WHERE c.GoodSysCode = $1 ORDER BY c.SysCode
$$ LANGUAGE sql STABLE;
COMMENT ON FUNCTION STPListGoodColor(integer) IS 'base table: GoodColorTbl';
CREATE OR REPLACE FUNCTION STPListGoodSize(GoodSysCode integer) RETURNS SETOF GoodSizeTbl AS $$
    SELECT * FROM GoodSizeTbl c WHERE c.GoodSysCode = $1 ORDER BY c.SysCode
$$ LANGUAGE sql STABLE;
COMMENT ON FUNCTION STPListGoodSize(integer) IS 'base table: GoodSizeTbl';
CREATE OR REPLACE FUNCTION STPListGoodVisitor(GoodSysCode integer) RETURNS SETOF GoodVisitorTbl AS $$
    SELECT * FROM GoodVisitorTbl c WHERE c.GoodSysCode = $1 ORDER BY c.SysCode
$$ LANGUAGE sql STABLE;
COMMENT ON FUNCTION STPListGoodVisitor(integer) IS 'base table: GoodVisitorTbl';
CREATE OR REPLACE FUNCTION STPListConsumedGoods(GoodSysCode integer) RETURNS SETOF GoodConsumedTbl AS $$
    SELECT * FROM GoodConsumedTbl c WHERE c.GoodSysCode = $1 ORDER BY c.SysCode
$$ LANGUAGE sql STABLE;
COMMENT ON FUNCTION STPListConsumedGoods(integer) IS 'base table: GoodConsumedTbl';
CREATE OR REPLACE FUNCTION STPListPromotionGoods(GoodSysCode integer) RETURNS SETOF PromotionTBL AS $$
    SELECT * FROM PromotionTBL c WHERE c.GoodSysCode = $1 ORDER BY c.ID
$$ LANGUAGE sql STABLE;
COMMENT ON FUNCTION STPListPromotionGoods(integer) IS 'base table: PromotionTBL';
CREATE OR REPLACE FUNCTION STPListMoreBarcode(GoodSysCode integer) RETURNS SETOF GoodBarcodeTbl AS $$
    SELECT * FROM GoodBarcodeTbl c WHERE c.GoodSysCode = $1 ORDER BY c.SysCode
$$ LANGUAGE sql STABLE;
COMMENT ON FUNCTION STPListMoreBarcode(integer) IS 'base table: GoodBarcodeTbl';
CREATE OR REPLACE FUNCTION STPListGoodWareHouse(GoodSysCode integer) RETURNS SETOF GoodWareHouseTbl AS $$
    SELECT * FROM GoodWareHouseTbl c WHERE c.GoodSysCode = $1 ORDER BY c.SysCode
$$ LANGUAGE sql STABLE;
COMMENT ON FUNCTION STPListGoodWareHouse(integer) IS 'base table: GoodWareHouseTbl';

-- The visitors of a good's commission rows (SysCode: the visitor's account).
CREATE OR REPLACE FUNCTION STPListVisitorRow(GoodSysCode integer)
RETURNS TABLE (SysCode integer, Title varchar) AS $$
#variable_conflict use_column
BEGIN
    IF to_regclass('codemngdwntbl') IS NOT NULL THEN
        RETURN QUERY SELECT v.Title, coalesce(c.Title, v.Title::varchar)::varchar
                     FROM GoodVisitorTbl v LEFT JOIN CodeMNGDWNTbl c ON c.AccountSysCode = v.Title
                     WHERE v.GoodSysCode = STPListVisitorRow.GoodSysCode ORDER BY v.SysCode;
    END IF;
END
$$ LANGUAGE plpgsql STABLE;

-- A visitor's commission on a good: sale (InvoiceType 1) or return from sale (3).
CREATE OR REPLACE FUNCTION STPGetPerAndFeeVisitorRow(GoodSysCode integer, VisitorSysCode integer, InvoiceType integer)
RETURNS TABLE (VisitorRowFee numeric, VisitorRowPer numeric) AS $$
    SELECT coalesce(CASE WHEN $3 = 3 THEN v.MarjoFee ELSE v.SaleFee END, 0),
        coalesce(CASE WHEN $3 = 3 THEN v.MarjoPer ELSE v.SalePer END, 0)
    FROM GoodVisitorTbl v WHERE v.GoodSysCode = $1 AND v.Title = $2
    ORDER BY v.SysCode LIMIT 1
$$ LANGUAGE sql STABLE;

-- The serial numbers and expiry dates a good has in stock.
CREATE OR REPLACE FUNCTION STPListGoodSerialNo(GoodSysCode integer) RETURNS TABLE (Title varchar, Remain numeric) AS $$
    SELECT r.SerialNo, sum(r.Remain) FROM VW_CompleteRemain_Anbar_Transfer r
    WHERE r.GoodSysCode = $1 AND r.SerialNo <> '' GROUP BY r.SerialNo HAVING sum(r.Remain) > 0 ORDER BY r.SerialNo
$$ LANGUAGE sql STABLE;
CREATE OR REPLACE FUNCTION STPListDateExpire(GoodSysCode integer) RETURNS TABLE (Title varchar, Remain numeric) AS $$
    SELECT r.DateExpire, sum(r.Remain) FROM VW_CompleteRemain_Anbar_Transfer r
    WHERE r.GoodSysCode = $1 AND r.DateExpire <> '' GROUP BY r.DateExpire HAVING sum(r.Remain) > 0 ORDER BY r.DateExpire
$$ LANGUAGE sql STABLE;

-- The last purchase and the average purchase fee of a good.
CREATE OR REPLACE FUNCTION STPGetGoodSummary(GoodSysCode integer)
RETURNS TABLE (AvgFee numeric, LastDate varchar, LastFee numeric, LastSeller varchar) AS $$
#variable_conflict use_column
DECLARE acc integer; dt varchar; fee numeric; avg_fee numeric; seller varchar;
BEGIN
    SELECT m.ShamsiDate, m.Fee, m.AccountSysCode INTO dt, fee, acc FROM FunStockMoves() m
    WHERE m.GoodSysCode = STPGetGoodSummary.GoodSysCode AND m.Kind = 1 AND m.InvoiceType = 2
    ORDER BY m.ShamsiDate DESC, m.Serial DESC LIMIT 1;
    SELECT round(sum(m.Fee * m.Quantity) / nullif(sum(m.Quantity), 0), 4) INTO avg_fee FROM FunStockMoves() m
    WHERE m.GoodSysCode = STPGetGoodSummary.GoodSysCode AND m.Kind = 1 AND m.InvoiceType = 2;
    IF acc IS NOT NULL AND to_regclass('codemngdwntbl') IS NOT NULL THEN
        SELECT c.Title INTO seller FROM CodeMNGDWNTbl c WHERE c.AccountSysCode = acc;
    END IF;
    RETURN QUERY SELECT coalesce(avg_fee, 0), coalesce(dt, '')::varchar, coalesce(fee, 0), coalesce(seller, '')::varchar;
END
$$ LANGUAGE plpgsql STABLE;

-- The remain of a good in one warehouse.
CREATE OR REPLACE FUNCTION STPGetRemainAnbar(GoodSysCode integer, WareHouse integer) RETURNS TABLE (Remain numeric) AS $$
    SELECT coalesce(sum(r.Remain), 0) FROM VW_CompleteRemain_Anbar_Transfer r WHERE r.GoodSysCode = $1 AND r.WareHouse = $2
$$ LANGUAGE sql STABLE;

-- The remain of a good in a warehouse, colour, size, serial and expiry, leaving out the lines of
-- the invoice and the transfer being edited.
CREATE OR REPLACE FUNCTION GetGoodRemain(GoodSysCode integer, WareHouse integer, size integer DEFAULT 0,
    color integer DEFAULT 0, Serial varchar DEFAULT '', DateExpire varchar DEFAULT '', InvoiceSerial integer DEFAULT 0,
    TransferSerial integer DEFAULT 0)
RETURNS TABLE (Remain numeric) AS $$
    SELECT coalesce(sum(m.Quantity), 0) FROM FunStockMoves() m
    WHERE m.GoodSysCode = $1 AND m.WareHouse = coalesce($2, 0) AND m.Size = coalesce($3, 0) AND m.Color = coalesce($4, 0)
      AND m.SerialNo = coalesce($5, '') AND m.DateExpire = trim(coalesce($6, ''))
      AND NOT (m.Kind = 1 AND m.Serial = coalesce($7, 0)) AND NOT (m.Kind = 2 AND m.Serial = coalesce($8, 0))
$$ LANGUAGE sql STABLE;

-- The remains of the goods of @GoodSysCodeArr in every warehouse, colour, size, serial and expiry,
-- with what an invoice checks its rows against; the invoice, transfer and count being edited
-- left out.
CREATE OR REPLACE FUNCTION STPGetGoodRemain_Range(GoodSysCodeArr IdList[], InvoiceSerial integer DEFAULT 0,
    TransferSerial integer DEFAULT 0, WarehouseCountingId integer DEFAULT 0)
RETURNS TABLE (GoodSysCode integer, Remain numeric, Color integer, Size integer, SerialNo varchar, WareHouse integer,
    DateExpire varchar, SalePrice1 numeric, SalePrice2 numeric, SalePrice3 numeric, SalePrice4 numeric,
    SalePrice5 numeric, UnitRate numeric, FstUnit varchar, SecUnit varchar, DiscontPer numeric, MaxQTY real,
    BuyLastFee numeric, LastFeeNoCost numeric, Type integer, NotReturn boolean) AS $$
    WITH g AS (SELECT DISTINCT i.Id FROM unnest($1) i),
    r AS (SELECT m.GoodSysCode, sum(m.Quantity) AS Remain, m.Color, m.Size, m.SerialNo, m.WareHouse, m.DateExpire
          FROM FunStockMoves() m
          WHERE m.GoodSysCode IN (SELECT g.Id FROM g)
            AND NOT (m.Kind = 1 AND m.Serial = coalesce($2, 0)) AND NOT (m.Kind = 2 AND m.Serial = coalesce($3, 0))
            AND NOT (m.Kind = 3 AND m.Serial = coalesce($4, 0))
          GROUP BY m.GoodSysCode, m.Color, m.Size, m.SerialNo, m.WareHouse, m.DateExpire)
    SELECT s.GoodSysCode, coalesce(r.Remain, 0), coalesce(r.Color, 0), coalesce(r.Size, 0), coalesce(r.SerialNo, ''),
        coalesce(r.WareHouse, 0), coalesce(r.DateExpire, ''), s.SalePrice1, s.SalePrice2, s.SalePrice3, s.SalePrice4,
        s.SalePrice5, s.UnitRate, s.FstUnit, s.SecUnit, s.DiscontPer, s.MaxQTY,
        coalesce(FunGoodBuyLastFee(s.GoodSysCode), 0), coalesce(FunGoodBuyLastFee(s.GoodSysCode), 0), s.Type, s.NotReturn
    FROM StockTbl s JOIN g ON g.Id = s.GoodSysCode
    LEFT JOIN r ON r.GoodSysCode = s.GoodSysCode
$$ LANGUAGE sql STABLE;

-- What the goods box of a form shows of a good (GoodCls.PropertyTable): the remain in one
-- warehouse/colour/size/serial/expiry (0: any), the stock slips' remain, the last purchase.
CREATE OR REPLACE FUNCTION STPGoodProperty(SysCode integer, DateExpire varchar DEFAULT '', WareHouse integer DEFAULT 0,
    size integer DEFAULT 0, color integer DEFAULT 0, SerialNo varchar DEFAULT '', ShowBuyPrice boolean DEFAULT false)
RETURNS TABLE (GoodSysCode integer, Remain numeric, MixRemain numeric, InventoryRemain numeric, LastDate varchar,
    LastFee numeric, NetLastFee numeric, LastFeeNoCost numeric, LastSeller varchar, AvgFee numeric, Comment varchar,
    Term varchar, GroupName1 varchar, GroupName2 varchar, UserPrice numeric, Weight real) AS $$
    SELECT s.GoodSysCode,
        (SELECT coalesce(sum(r.Remain), 0) FROM VW_CompleteRemain_Anbar_Transfer r WHERE r.GoodSysCode = s.GoodSysCode
            AND (coalesce($3, 0) = 0 OR r.WareHouse = $3) AND (coalesce($4, 0) = 0 OR r.Size = $4)
            AND (coalesce($5, 0) = 0 OR r.Color = $5) AND (coalesce($6, '') = '' OR r.SerialNo = $6)
            AND (coalesce($2, '') = '' OR r.DateExpire = trim($2))),
        (SELECT coalesce(sum(r.Remain), 0) FROM VW_CompleteRemain_Anbar_Transfer r WHERE r.GoodSysCode = s.GoodSysCode),
        (SELECT coalesce(sum(r.Remain), 0) FROM VW_InventoryGoodDetailRemain_ByTitle r WHERE r.GoodSysCode = s.GoodSysCode),
        m.LastDate, CASE WHEN $7 THEN m.LastFee ELSE 0 END, CASE WHEN $7 THEN m.LastFee ELSE 0 END,
        CASE WHEN $7 THEN m.LastFee ELSE 0 END, CASE WHEN $7 THEN m.LastSeller ELSE '' END::varchar,
        CASE WHEN $7 THEN m.AvgFee ELSE 0 END, s.Comment, s.Term, g1.GroupName, g2.GroupName, s.UserPrice, s.Weight
    FROM StockTbl s
    CROSS JOIN LATERAL STPGetGoodSummary(s.GoodSysCode) m
    LEFT JOIN stockGroup1Tbl g1 ON g1.GroupId = s.GroupID1
    LEFT JOIN stockGroup2Tbl g2 ON g2.GroupId = s.GroupID2
    WHERE s.GoodSysCode = $1
$$ LANGUAGE sql STABLE;

CREATE OR REPLACE FUNCTION STPGoodTotalProperty(SysCode integer, ShowBuyPrice boolean DEFAULT false)
RETURNS TABLE (GoodSysCode integer, Remain numeric, MixRemain numeric, InventoryRemain numeric, LastDate varchar,
    LastFee numeric, NetLastFee numeric, LastFeeNoCost numeric, LastSeller varchar, AvgFee numeric, Comment varchar,
    Term varchar, GroupName1 varchar, GroupName2 varchar, UserPrice numeric, Weight real) AS $$
    SELECT * FROM STPGoodProperty($1, '', 0, 0, 0, '', $2)
$$ LANGUAGE sql STABLE;

-- The stock slips' remain of a good in a warehouse/colour/size/serial/expiry (0: any).
CREATE OR REPLACE FUNCTION STPGetGoodInventoryDetailRemain(SysCode integer, DateExpire varchar DEFAULT '',
    WareHouse integer DEFAULT 0, size integer DEFAULT 0, color integer DEFAULT 0, SerialNo varchar DEFAULT '')
RETURNS TABLE (Remain numeric) AS $$
    SELECT coalesce(sum(r.Remain), 0) FROM VW_InventoryGoodDetailRemain_ByTitle r
    WHERE r.GoodSysCode = $1 AND (coalesce($3, 0) = 0 OR r.WareHouse = $3) AND (coalesce($4, 0) = 0 OR r.Size = $4)
      AND (coalesce($5, 0) = 0 OR r.Color = $5) AND (coalesce($6, '') = '' OR r.SerialNo = $6)
      AND (coalesce($2, '') = '' OR r.DateExpire = trim($2))
$$ LANGUAGE sql STABLE;

-- OUT VisitorSysCode: the first visitor whose goods group is this goods group (0: none).
CREATE OR REPLACE FUNCTION STPGetVisitorByVisitGoodGroup(GoodGroupCode integer, OUT VisitorSysCode integer) AS $$
BEGIN
    VisitorSysCode := 0;
    IF to_regclass('persontbl') IS NOT NULL THEN
        EXECUTE 'SELECT coalesce(min(p.FK_AccountSysCode), 0) FROM PersonTbl p WHERE p.VisitorGoodGroupCode = $1'
            INTO VisitorSysCode USING GoodGroupCode;
    END IF;
END
$$ LANGUAGE plpgsql STABLE;

-- The categories (GoodsCatCLS). RETURN: the new category's id.
CREATE OR REPLACE FUNCTION STPCreateGoodsCategory(Title varchar, PID integer, CatImageURL varchar DEFAULT '',
    CatImage bytea DEFAULT NULL) RETURNS integer AS $$
    INSERT INTO GoodsCategoryTBL (Title, PID, CatImageURL, CatImage) VALUES ($1, coalesce($2, 0), coalesce($3, ''), $4)
    RETURNING ID
$$ LANGUAGE sql;

-- The depth of a category in the tree (a root category: 1).
CREATE OR REPLACE FUNCTION STPGetLevelGoodsCategory(ID integer) RETURNS TABLE (Level integer) AS $$
    WITH RECURSIVE up (ID, PID, Level) AS (
        SELECT c.ID, c.PID, 1 FROM GoodsCategoryTBL c WHERE c.ID = $1
        UNION ALL
        SELECT c.ID, c.PID, up.Level + 1 FROM GoodsCategoryTBL c JOIN up ON c.ID = up.PID WHERE up.Level < 100)
    SELECT coalesce(max(up.Level), 0) FROM up
$$ LANGUAGE sql STABLE;

-- ============================================================================ stock slips

-- RETURN: the new slip's serial. A number of 0 takes the next one of its type and year.
CREATE OR REPLACE FUNCTION STPCreateInventory(InventoryNo integer, UserNo integer, Type integer, ShamsiDate varchar,
    Date timestamp, ShamsiSysDate varchar, SysDate timestamp, Comment varchar, IsTemp boolean, Fk_InvoiceSerial integer,
    Fk_TransferSerial integer, Fk_DriversSysCode integer, Fk_DistributorSysCode integer, Field1 varchar, Field2 varchar,
    Field3 varchar, Field4 varchar, Field5 varchar, Fk_AccountSysCode integer, CustomerName varchar, YearId integer)
RETURNS integer AS $$
    INSERT INTO InventoryTBL (InventoryNo, UserNo, Type, ShamsiDate, Date, ShamsiSysDate, SysDate, Comment, IsTemp,
        Fk_InvoiceSerial, Fk_TransferSerial, Fk_DriversSysCode, Fk_DistributorSysCode, Field1, Field2, Field3, Field4,
        Field5, FK_AccountSysCode, CustomerName, Fk_YearId)
    VALUES (CASE WHEN coalesce($1, 0) > 0 THEN $1 ELSE (SELECT coalesce(max(i.InventoryNo), 0) + 1 FROM InventoryTBL i
                WHERE i.Type = $3 AND i.Fk_YearId = coalesce($21, 1)) END,
        coalesce($2, 0), $3, $4, $5, $6, coalesce($7, LOCALTIMESTAMP(3)), coalesce($8, ''), coalesce($9, false),
        nullif($10, 0), nullif($11, 0), coalesce($12, 0), coalesce($13, 0), coalesce($14, ''), coalesce($15, ''),
        coalesce($16, ''), coalesce($17, ''), coalesce($18, ''), coalesce($19, 0), coalesce($20, ''), coalesce($21, 1))
    RETURNING InventorySerial
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION STPEditInventory(SysCode integer, InventoryNo integer, UserNo integer, ShamsiDate varchar,
    Date timestamp, Comment varchar, IsTemp boolean, Fk_InvoiceSerial integer, Fk_TransferSerial integer,
    Fk_DriversSysCode integer, Fk_DistributorSysCode integer, Field1 varchar, Field2 varchar, Field3 varchar,
    Field4 varchar, Field5 varchar, Fk_AccountSysCode integer, CustomerName varchar)
RETURNS void AS $$
    UPDATE InventoryTBL SET InventoryNo = coalesce(nullif($2, 0), InventoryNo), UserNo = coalesce($3, UserNo),
        ShamsiDate = $4, Date = $5, Comment = coalesce($6, ''), IsTemp = coalesce($7, false),
        Fk_InvoiceSerial = nullif($8, 0), Fk_TransferSerial = nullif($9, 0), Fk_DriversSysCode = coalesce($10, 0),
        Fk_DistributorSysCode = coalesce($11, 0), Field1 = coalesce($12, ''), Field2 = coalesce($13, ''),
        Field3 = coalesce($14, ''), Field4 = coalesce($15, ''), Field5 = coalesce($16, ''),
        FK_AccountSysCode = coalesce($17, 0), CustomerName = coalesce($18, '')
    WHERE InventorySerial = $1
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION STPGetInventory(SysCode integer)
RETURNS TABLE (InventorySerial integer, InventoryNo integer, UserNo integer, UName varchar, Type integer,
    ShamsiDate varchar, Date timestamp, ShamsiSysDate varchar, SysDate timestamp, Comment varchar, IsTemp boolean,
    Fk_InvoiceSerial integer, Fk_TransferSerial integer, Fk_DriversSysCode integer, Fk_DistributorSysCode integer,
    Field1 varchar, Field2 varchar, Field3 varchar, Field4 varchar, Field5 varchar, FK_AccountSysCode integer,
    CustomerName varchar, Fk_YearId integer) AS $$
    SELECT h.InventorySerial, h.InventoryNo, h.UserNo, u.UName, h.Type, h.ShamsiDate, h.Date, h.ShamsiSysDate, h.SysDate,
        h.Comment, h.IsTemp, h.Fk_InvoiceSerial, h.Fk_TransferSerial, h.Fk_DriversSysCode, h.Fk_DistributorSysCode,
        h.Field1, h.Field2, h.Field3, h.Field4, h.Field5, h.FK_AccountSysCode, h.CustomerName, h.Fk_YearId
    FROM InventoryTBL h LEFT JOIN Users u ON u.UID = h.UserNo
    WHERE h.InventorySerial = $1
$$ LANGUAGE sql STABLE;

-- RETURN: the next slip number of a type (InventoryCls.NewInventoryNo), in the slips' own series:
-- the slip types 1 and 2 are the invoices' sale and purchase types too.
CREATE OR REPLACE FUNCTION STPGetLastInventoryNo(Type integer) RETURNS integer AS $$
    SELECT coalesce(max(i.InventoryNo), 0) + 1 FROM InventoryTBL i WHERE i.Type = $1
$$ LANGUAGE sql STABLE;

CREATE OR REPLACE FUNCTION STPGetInventoryByInventoryNo(InventoryNo integer, InventoryType integer)
RETURNS SETOF InventoryTBL AS $$
    SELECT * FROM InventoryTBL h WHERE h.InventoryNo = $1 AND h.Type = $2 ORDER BY h.InventorySerial
$$ LANGUAGE sql STABLE;

-- The lines of a slip (serial 0: none, for the columns of a new slip).
CREATE OR REPLACE FUNCTION STPListInventoryDetail(InventorySerial integer)
RETURNS TABLE (SysCode integer, FK_InventorySysCode integer, RowNo integer, GoodSysCode integer, GoodCode integer,
    Title varchar, Code varchar, BarCode varchar, Quantity numeric, Unit varchar, UnitRate numeric, SerialNo varchar,
    DateExpire varchar, Size integer, SizeName varchar, Color integer, ColorName varchar, WareHouse integer,
    WareHouseName varchar, Comment varchar, Field1 varchar, Field2 varchar, Weight real, InvoiceDetailSysCode integer) AS $$
    SELECT d.SysCode, d.FK_InventorySysCode, d.RowNo, d.GoodSysCode, d.GoodSysCode, s.Title, s.Code, s.BarCode,
        d.Quantity, d.Unit, d.UnitRate, d.SerialNo, d.DateExpire, d.Size, z.Title, d.Color, c.Title, d.WareHouse,
        w.Title, d.Comment, d.Field1, d.Field2, s.Weight, d.InvoiceDetailSysCode
    FROM InventoryDetailTbl d
    JOIN StockTbl s ON s.GoodSysCode = d.GoodSysCode
    LEFT JOIN WareHouseTbl w ON w.SysCode = d.WareHouse
    LEFT JOIN GoodColorTbl c ON c.SysCode = d.Color
    LEFT JOIN GoodSizeTbl z ON z.SysCode = d.Size
    WHERE d.FK_InventorySysCode = $1
    ORDER BY d.RowNo, d.SysCode
$$ LANGUAGE sql STABLE;

-- One line of a slip. An issue (Type 1) may not take more than the slips hold of the good there.
CREATE OR REPLACE FUNCTION STPCreateInventoryDetail(GoodSysCode integer, Comment varchar, Quantity numeric, Unit varchar,
    UnitRate numeric, SerialNo varchar, DateExpire varchar, size integer, color integer, WareHouse integer,
    FK_InventorySysCode integer, Field1 varchar DEFAULT '', Field2 varchar DEFAULT '', RowNo integer DEFAULT 0,
    CheckInvoiceSerial boolean DEFAULT false, TransferID integer DEFAULT 0, InvoiceID integer DEFAULT 0,
    IsTemp boolean DEFAULT false, Type integer DEFAULT 0)
RETURNS void AS $$
DECLARE left_qty numeric;
BEGIN
    IF coalesce(Type, 0) = 1 AND NOT coalesce(IsTemp, false) THEN
        SELECT coalesce(sum(r.Remain), 0) INTO left_qty FROM VW_InventoryGoodDetailRemain_ByTitle r
        WHERE r.GoodSysCode = STPCreateInventoryDetail.GoodSysCode AND r.WareHouse = coalesce(STPCreateInventoryDetail.WareHouse, 0)
          AND r.Size = coalesce(STPCreateInventoryDetail.size, 0) AND r.Color = coalesce(STPCreateInventoryDetail.color, 0)
          AND r.SerialNo = coalesce(STPCreateInventoryDetail.SerialNo, '') AND r.DateExpire = trim(coalesce(STPCreateInventoryDetail.DateExpire, ''));
        IF left_qty < coalesce(Quantity, 0) * coalesce(nullif(UnitRate, 0), 1) THEN
            RAISE EXCEPTION 'Msg 50000: %', 'The warehouse does not hold this much of the good (remain ' || left_qty || ').';
        END IF;
    END IF;
    INSERT INTO InventoryDetailTbl (FK_InventorySysCode, GoodSysCode, Comment, Quantity, Unit, UnitRate, SerialNo,
        DateExpire, Size, Color, WareHouse, Field1, Field2, RowNo)
    VALUES (FK_InventorySysCode, GoodSysCode, coalesce(Comment, ''), coalesce(Quantity, 0), coalesce(Unit, ''),
        coalesce(nullif(UnitRate, 0), 1), coalesce(SerialNo, ''), trim(coalesce(DateExpire, '')), coalesce(size, 0),
        coalesce(color, 0), coalesce(WareHouse, 1), coalesce(Field1, ''), coalesce(Field2, ''), coalesce(RowNo, 0));
END
$$ LANGUAGE plpgsql;

CREATE OR REPLACE FUNCTION STPDeleteInventoryBody(SysCode integer) RETURNS void AS $$
    DELETE FROM InventoryDetailTbl d WHERE d.FK_InventorySysCode = $1
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION STPDeleteInventory(SysCode integer) RETURNS void AS $$
    DELETE FROM InventoryDetailTbl d WHERE d.FK_InventorySysCode = $1;
    DELETE FROM InventoryTBL h WHERE h.InventorySerial = $1;
$$ LANGUAGE sql;

-- Table type of Inventory_Detail_Update_Merge's @Input (InventoryCls: the lines of an invoice).
DO $$ BEGIN
    CREATE TYPE InventoryDetailInput AS (SysCode integer, GoodSysCode integer, Comment varchar, Quantity numeric,
        Unit varchar, UnitRate numeric, SerialNo varchar, DateExpire varchar, Size integer, Color integer,
        WareHouse integer, FK_InventorySysCode integer, Field1 varchar, Field2 varchar, RowNo integer,
        InvoiceDetailSysCode integer);
EXCEPTION WHEN duplicate_object THEN NULL;
END $$;

-- The slip's lines become those of @Input: lines of the same invoice line are updated, the
-- others added, lines no longer there removed.
CREATE OR REPLACE FUNCTION Inventory_Detail_Update_Merge(Input InventoryDetailInput[], InventorySerial integer)
RETURNS void AS $$
BEGIN
    DELETE FROM InventoryDetailTbl d WHERE d.FK_InventorySysCode = InventorySerial
        AND (d.InvoiceDetailSysCode IS NULL OR d.InvoiceDetailSysCode NOT IN
             (SELECT i.InvoiceDetailSysCode FROM unnest(Input) i WHERE i.InvoiceDetailSysCode IS NOT NULL));
    UPDATE InventoryDetailTbl d SET GoodSysCode = i.GoodSysCode, Comment = coalesce(i.Comment, ''),
        Quantity = coalesce(i.Quantity, 0), Unit = coalesce(i.Unit, ''), UnitRate = coalesce(nullif(i.UnitRate, 0), 1),
        SerialNo = coalesce(i.SerialNo, ''), DateExpire = trim(coalesce(i.DateExpire, '')), Size = coalesce(i.Size, 0),
        Color = coalesce(i.Color, 0), WareHouse = coalesce(i.WareHouse, 1), RowNo = coalesce(i.RowNo, 0)
    FROM unnest(Input) i
    WHERE d.FK_InventorySysCode = InventorySerial AND d.InvoiceDetailSysCode = i.InvoiceDetailSysCode;
    INSERT INTO InventoryDetailTbl (FK_InventorySysCode, GoodSysCode, Comment, Quantity, Unit, UnitRate, SerialNo,
        DateExpire, Size, Color, WareHouse, Field1, Field2, RowNo, InvoiceDetailSysCode)
    SELECT InventorySerial, i.GoodSysCode, coalesce(i.Comment, ''), coalesce(i.Quantity, 0), coalesce(i.Unit, ''),
        coalesce(nullif(i.UnitRate, 0), 1), coalesce(i.SerialNo, ''), trim(coalesce(i.DateExpire, '')), coalesce(i.Size, 0),
        coalesce(i.Color, 0), coalesce(i.WareHouse, 1), coalesce(i.Field1, ''), coalesce(i.Field2, ''), coalesce(i.RowNo, 0),
        i.InvoiceDetailSysCode
    FROM unnest(Input) i
    WHERE i.InvoiceDetailSysCode IS NULL OR NOT EXISTS (SELECT 1 FROM InventoryDetailTbl d
        WHERE d.FK_InventorySysCode = InventorySerial AND d.InvoiceDetailSysCode = i.InvoiceDetailSysCode);
END
$$ LANGUAGE plpgsql;

-- Transfers of a good with no stock slip yet (the goods card).
CREATE OR REPLACE FUNCTION STPTransferListNohasInventory(GoodSysCode integer)
RETURNS TABLE (InvoiceSerialNo integer, InvoiceDate varchar, TransferNo integer, NetQuantity numeric) AS $$
    SELECT v.InvoiceSerialNo, v.InvoiceDate, v.TransferNo, v.NetQuantity FROM VW_WareHouseTransferComplete v
    WHERE v.GoodSysCode = $1 AND v.Sign = 1
      AND NOT EXISTS (SELECT 1 FROM InventoryTBL h WHERE h.Fk_TransferSerial = v.InvoiceSerialNo)
    ORDER BY v.InvoiceDate, v.InvoiceSerialNo
$$ LANGUAGE sql STABLE;

-- ============================================================================ warehouse counts

-- RETURN: the new count's id.
CREATE OR REPLACE FUNCTION STPCreateWarehouseCounting(Code integer, Comment varchar, IsTemp boolean, ShamsiDate varchar,
    MiladiDate timestamp, RegUserId integer, DocSysCodeIn integer DEFAULT 0, DocSysCodeOut integer DEFAULT 0,
    YearId integer DEFAULT 1)
RETURNS integer AS $$
    INSERT INTO WarehouseCounting (Code, Comment, IsTemp, ShamsiDate, MiladiDate, RegShamsiDate, RegUserId,
        Fk_DocSysCodeIn, Fk_DocSysCodeOut, Fk_YearId)
    VALUES (coalesce($1, 0), coalesce($2, ''), coalesce($3, false), $4, $5, $4, coalesce($6, 0), coalesce($7, 0),
        coalesce($8, 0), coalesce($9, 1))
    RETURNING Id
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION STPEditWarehouseCounting(ID integer, Code integer, Comment varchar, IsTemp boolean,
    ShamsiDate varchar, MiladiDate timestamp, EditUserId integer, DocSysCodeIn integer DEFAULT 0,
    DocSysCodeOut integer DEFAULT 0)
RETURNS void AS $$
    UPDATE WarehouseCounting SET Code = coalesce($2, 0), Comment = coalesce($3, ''), IsTemp = coalesce($4, false),
        ShamsiDate = $5, MiladiDate = $6, EditUserId = coalesce($7, 0), EditShamsiDate = $5,
        EditMiladiDate = LOCALTIMESTAMP(3), Fk_DocSysCodeIn = coalesce($8, 0), Fk_DocSysCodeOut = coalesce($9, 0)
    WHERE Id = $1
$$ LANGUAGE sql;

-- A count by id, or by the voucher row it made (DetailCodeIn/Out: the voucher of its surplus or
-- shortage).
CREATE OR REPLACE FUNCTION STPGetWarehouseCounting(ID integer, DetailCodeIn integer DEFAULT 0, DetailCodeOut integer DEFAULT 0)
RETURNS TABLE (Id integer, Code integer, Comment varchar, IsTemp boolean, ShamsiDate varchar, MiladiDate timestamp,
    RegShamsiDate varchar, RegMiladiDate timestamp, RegUserId integer, RegUName varchar, EditShamsiDate varchar,
    EditMiladiDate timestamp, EditUserId integer, EditUName varchar, Fk_DocSysCodeIn integer, Fk_DocSysCodeOut integer,
    LastInvoiceSerial integer, LastTransferSerial integer, LastInventorySerial integer, Fk_YearId integer) AS $$
    SELECT c.Id, c.Code, c.Comment, c.IsTemp, c.ShamsiDate, c.MiladiDate, c.RegShamsiDate, c.RegMiladiDate, c.RegUserId,
        ru.UName, c.EditShamsiDate, c.EditMiladiDate, c.EditUserId, eu.UName, c.Fk_DocSysCodeIn, c.Fk_DocSysCodeOut,
        c.LastInvoiceSerial, c.LastTransferSerial, c.LastInventorySerial, c.Fk_YearId
    FROM WarehouseCounting c
    LEFT JOIN Users ru ON ru.UID = c.RegUserId
    LEFT JOIN Users eu ON eu.UID = c.EditUserId
    WHERE (coalesce($1, 0) > 0 AND c.Id = $1)
       OR (coalesce($1, 0) <= 0 AND ((coalesce($2, 0) <> 0 AND c.Fk_DocSysCodeIn = $2) OR (coalesce($3, 0) <> 0 AND c.Fk_DocSysCodeOut = $3)))
    ORDER BY c.Id LIMIT 1
$$ LANGUAGE sql STABLE;

CREATE OR REPLACE FUNCTION STPListWarehouseCountingDetail(ID integer)
RETURNS TABLE (Id integer, RowNo integer, GoodSysCode integer, GoodCode integer, Title varchar, Code varchar,
    BarCode varchar, RealQty numeric, RemainQty numeric, Quantity numeric, RemainInvQty numeric, InvQuantity numeric,
    Unit varchar, UnitRate numeric, WareHouse integer, WareHouseName varchar, SerialNo varchar, DateExpire varchar,
    Size integer, SizeName varchar, Color integer, ColorName varchar, Fee numeric, Comment varchar) AS $$
    SELECT d.Id, d.RowNo, d.GoodSysCode, d.GoodSysCode, s.Title, s.Code, s.BarCode, d.RealQty, d.RemainQty, d.Quantity,
        d.RemainInvQty, d.InvQuantity, d.Unit, d.UnitRate, d.WareHouse, w.Title, d.SerialNo, d.DateExpire, d.Size,
        z.Title, d.Color, c.Title, d.Fee, d.Comment
    FROM WarehouseCountingDetail d
    JOIN StockTbl s ON s.GoodSysCode = d.GoodSysCode
    LEFT JOIN WareHouseTbl w ON w.SysCode = d.WareHouse
    LEFT JOIN GoodColorTbl c ON c.SysCode = d.Color
    LEFT JOIN GoodSizeTbl z ON z.SysCode = d.Size
    WHERE d.WarehouseCounting_Id = $1
    ORDER BY d.RowNo, d.Id
$$ LANGUAGE sql STABLE;

DO $$ BEGIN
    CREATE TYPE WarehouseCountingDetailInput AS (Id integer, RowNo integer, GoodSysCode integer, RealQty numeric,
        RemainQty numeric, Quantity numeric, RemainInvQty numeric, InvQuantity numeric, Unit varchar, UnitRate numeric,
        WareHouse integer, SerialNo varchar, DateExpire varchar, Size integer, Color integer, Fee numeric, Comment varchar);
EXCEPTION WHEN duplicate_object THEN NULL;
END $$;

-- The count's lines become those of @Input: lines with an Id are updated, the others added,
-- lines no longer there removed.
CREATE OR REPLACE FUNCTION STPWarehouseCountingDetail_Update_Merge(Input WarehouseCountingDetailInput[],
    WarehouseCounting_Id integer)
RETURNS void AS $$
BEGIN
    DELETE FROM WarehouseCountingDetail d WHERE d.WarehouseCounting_Id = STPWarehouseCountingDetail_Update_Merge.WarehouseCounting_Id
        AND d.Id NOT IN (SELECT i.Id FROM unnest(Input) i WHERE i.Id IS NOT NULL);
    UPDATE WarehouseCountingDetail d SET RowNo = coalesce(i.RowNo, 0), GoodSysCode = i.GoodSysCode,
        RealQty = coalesce(i.RealQty, 0), RemainQty = coalesce(i.RemainQty, 0), Quantity = coalesce(i.Quantity, 0),
        RemainInvQty = coalesce(i.RemainInvQty, 0), InvQuantity = coalesce(i.InvQuantity, 0), Unit = coalesce(i.Unit, ''),
        UnitRate = coalesce(nullif(i.UnitRate, 0), 1), WareHouse = coalesce(i.WareHouse, 1),
        SerialNo = coalesce(i.SerialNo, ''), DateExpire = trim(coalesce(i.DateExpire, '')), Size = coalesce(i.Size, 0),
        Color = coalesce(i.Color, 0), Fee = coalesce(i.Fee, 0), Comment = coalesce(i.Comment, '')
    FROM unnest(Input) i
    WHERE d.Id = i.Id AND d.WarehouseCounting_Id = STPWarehouseCountingDetail_Update_Merge.WarehouseCounting_Id;
    INSERT INTO WarehouseCountingDetail (WarehouseCounting_Id, RowNo, GoodSysCode, RealQty, RemainQty, Quantity,
        RemainInvQty, InvQuantity, Unit, UnitRate, WareHouse, SerialNo, DateExpire, Size, Color, Fee, Comment)
    SELECT STPWarehouseCountingDetail_Update_Merge.WarehouseCounting_Id, coalesce(i.RowNo, 0), i.GoodSysCode,
        coalesce(i.RealQty, 0), coalesce(i.RemainQty, 0), coalesce(i.Quantity, 0), coalesce(i.RemainInvQty, 0),
        coalesce(i.InvQuantity, 0), coalesce(i.Unit, ''), coalesce(nullif(i.UnitRate, 0), 1), coalesce(i.WareHouse, 1),
        coalesce(i.SerialNo, ''), trim(coalesce(i.DateExpire, '')), coalesce(i.Size, 0), coalesce(i.Color, 0),
        coalesce(i.Fee, 0), coalesce(i.Comment, '')
    FROM unnest(Input) i
    WHERE i.GoodSysCode IS NOT NULL AND (i.Id IS NULL OR NOT EXISTS (SELECT 1 FROM WarehouseCountingDetail d
        WHERE d.Id = i.Id AND d.WarehouseCounting_Id = STPWarehouseCountingDetail_Update_Merge.WarehouseCounting_Id));
END
$$ LANGUAGE plpgsql;

CREATE OR REPLACE FUNCTION STPDeleteWareHouseCounting(ID integer) RETURNS void AS $$
    DELETE FROM WarehouseCountingDetail d WHERE d.WarehouseCounting_Id = $1;
    DELETE FROM WarehouseCounting c WHERE c.Id = $1;
$$ LANGUAGE sql;

-- count: the final counts dated after dt (stock moves before a count may not change).
CREATE OR REPLACE FUNCTION STPCheckIsExistsWarehouseCountingAfterDate(dt timestamp) RETURNS TABLE (count integer) AS $$
    SELECT count(*)::integer FROM WarehouseCounting c WHERE NOT c.IsTemp AND c.MiladiDate > $1
$$ LANGUAGE sql STABLE;

-- ============================================================================ barcode labels

-- The labels to print: a good (GoodCode), its code and barcode, colour, size and how many.
CREATE TABLE IF NOT EXISTS BarcodeTbl (
    ID         serial       PRIMARY KEY,
    GoodCode   integer      REFERENCES StockTbl (GoodSysCode) ON DELETE CASCADE,
    PartNoCode varchar(100) NOT NULL DEFAULT '',
    BarCode    varchar(100) NOT NULL DEFAULT '',
    Color      integer      NOT NULL DEFAULT 0,
    ColorName  varchar(200) NOT NULL DEFAULT '',
    Size       integer      NOT NULL DEFAULT 0,
    SizeName   varchar(200) NOT NULL DEFAULT '',
    Quantity   integer      NOT NULL DEFAULT 1
);
-- BarcodeFrm writes the good's code into SysCode as well as GoodCode, and leaves colour, size and
-- codes empty (null) for a good that has none.
ALTER TABLE BarcodeTbl ADD COLUMN IF NOT EXISTS SysCode integer;
ALTER TABLE BarcodeTbl ALTER COLUMN PartNoCode DROP NOT NULL, ALTER COLUMN BarCode DROP NOT NULL,
    ALTER COLUMN Color DROP NOT NULL, ALTER COLUMN ColorName DROP NOT NULL, ALTER COLUMN Size DROP NOT NULL,
    ALTER COLUMN SizeName DROP NOT NULL, ALTER COLUMN Quantity DROP NOT NULL;

CREATE OR REPLACE FUNCTION StpListBarcodeForAutoEdit() RETURNS SETOF BarcodeTbl AS $$
    SELECT * FROM BarcodeTbl ORDER BY ID
$$ LANGUAGE sql STABLE;
COMMENT ON FUNCTION StpListBarcodeForAutoEdit() IS 'base table: BarcodeTbl';

-- The labels to print (GridInfos 'Barcode'), one row a label.
CREATE OR REPLACE FUNCTION STPPrintBarcode() RETURNS SETOF BarcodeTbl AS $$
    SELECT b.* FROM BarcodeTbl b CROSS JOIN LATERAL generate_series(1, greatest(coalesce(b.Quantity, 1), 1)) n ORDER BY b.ID, n
$$ LANGUAGE sql STABLE;

-- Labels for the lines of an invoice / a stock slip (one label a base unit).
CREATE OR REPLACE FUNCTION STPCreateBarcodeForInvoice(InvoiceSerialNo integer) RETURNS void AS $$
BEGIN
    INSERT INTO BarcodeTbl (GoodCode, PartNoCode, BarCode, Color, ColorName, Size, SizeName, Quantity, SysCode)
    SELECT d.GoodSysCode, s.Code, s.BarCode, coalesce(d.Color, 0), coalesce(c.Title, ''), coalesce(d.Size, 0),
        coalesce(z.Title, ''), greatest(ceil(coalesce(d.Quantity, 0) * coalesce(nullif(d.UnitRate, 0), 1)), 1)::integer, d.GoodSysCode
    FROM invoiceDetailTbl d
    JOIN StockTbl s ON s.GoodSysCode = d.GoodSysCode
    LEFT JOIN GoodColorTbl c ON c.SysCode = d.Color
    LEFT JOIN GoodSizeTbl z ON z.SysCode = d.Size
    WHERE d.FK_InvoiceSysCode = InvoiceSerialNo;
END
$$ LANGUAGE plpgsql;

CREATE OR REPLACE FUNCTION STPCreateBarcodeForInventory(InventorySerialNo integer) RETURNS void AS $$
    INSERT INTO BarcodeTbl (GoodCode, PartNoCode, BarCode, Color, ColorName, Size, SizeName, Quantity, SysCode)
    SELECT d.GoodSysCode, s.Code, s.BarCode, d.Color, coalesce(c.Title, ''), d.Size, coalesce(z.Title, ''),
        greatest(ceil(d.Quantity * d.UnitRate), 1)::integer, d.GoodSysCode
    FROM InventoryDetailTbl d
    JOIN StockTbl s ON s.GoodSysCode = d.GoodSysCode
    LEFT JOIN GoodColorTbl c ON c.SysCode = d.Color
    LEFT JOIN GoodSizeTbl z ON z.SysCode = d.Size
    WHERE d.FK_InventorySysCode = $1
    ORDER BY d.RowNo
$$ LANGUAGE sql;

-- ============================================================================ quotas

CREATE OR REPLACE FUNCTION STPListGoodsQuota() RETURNS SETOF GoodsQuotaTBL AS $$
    SELECT * FROM GoodsQuotaTBL ORDER BY ID
$$ LANGUAGE sql STABLE;
COMMENT ON FUNCTION STPListGoodsQuota() IS 'base table: GoodsQuotaTBL';

-- ============================================================================ lists and reports

-- The goods list (AnbarListForm) with groups, category and booked remain.
CREATE OR REPLACE FUNCTION STPListGoods()
RETURNS TABLE (GoodSysCode integer, Title varchar, Code varchar, BarCode varchar, TypeTitle varchar, FstUnit varchar,
    SecUnit varchar, UnitRate numeric, GroupName1 varchar, GroupName2 varchar, GroupName3 varchar, CategoryName varchar,
    SalePrice1 numeric, SalePrice2 numeric, SalePrice3 numeric, SalePrice4 numeric, SalePrice5 numeric,
    OrderPoint real, Remain numeric, CheckList boolean, Comment varchar) AS $$
    SELECT s.GoodSysCode, s.Title, s.Code, s.BarCode, t.Title, s.FstUnit, s.SecUnit, s.UnitRate, g1.GroupName,
        g2.GroupName, g3.GroupName, k.Title, s.SalePrice1, s.SalePrice2, s.SalePrice3, s.SalePrice4, s.SalePrice5,
        s.OrderPoint, r.Remain, s.CheckList, s.Comment
    FROM StockTbl s
    LEFT JOIN infogoodtypetbl t ON t.Code = s.Type
    LEFT JOIN stockGroup1Tbl g1 ON g1.GroupId = s.GroupID1
    LEFT JOIN stockGroup2Tbl g2 ON g2.GroupId = s.GroupID2
    LEFT JOIN stockGroup3Tbl g3 ON g3.GroupId = s.GroupID3
    LEFT JOIN GoodsCategoryTBL k ON k.ID = s.CategoryID
    LEFT JOIN VWGoodSimpleRemain r ON r.GoodSysCode = s.GoodSysCode
    ORDER BY s.Title
$$ LANGUAGE sql STABLE;

-- Remain of the goods in each warehouse, colour, size, expiry and serial.
CREATE OR REPLACE FUNCTION STPReportGoodsRemainByWareHouse()
RETURNS TABLE (GoodSysCode integer, Title varchar, Code varchar, WareHouseName varchar, ColorName varchar,
    SizeName varchar, DateExpire varchar, SerialNo varchar, Remain numeric) AS $$
    SELECT r.GoodSysCode, r.Title, r.Code, r.WareHouseName, r.ColorName, r.SizeName, r.DateExpire, r.SerialNo, r.Remain
    FROM VW_CompleteRemain_Anbar_Transfer_ByTitle r WHERE r.Remain <> 0 ORDER BY r.Title, r.WareHouseName
$$ LANGUAGE sql STABLE;

-- Goods whose remain has come down to their order point.
CREATE OR REPLACE FUNCTION STPReportGoodsUnderOrderPoint()
RETURNS TABLE (GoodSysCode integer, Title varchar, Code varchar, OrderPoint real, Remain numeric) AS $$
    SELECT s.GoodSysCode, s.Title, s.Code, s.OrderPoint, r.Remain
    FROM StockTbl s JOIN VWGoodSimpleRemain r ON r.GoodSysCode = s.GoodSysCode
    WHERE s.OrderPoint > 0 AND r.Remain <= s.OrderPoint ORDER BY s.Title
$$ LANGUAGE sql STABLE;

-- The booked moves of one good (PersonCode 0: with every person), oldest first, with the
-- running remain.
CREATE OR REPLACE FUNCTION STPReportGoodMoves(PersonCode integer, GoodCode integer)
RETURNS TABLE (Kind integer, Serial integer, InvoiceType integer, ShamsiDate varchar, WareHouse integer,
    Quantity numeric, Fee numeric, Remain numeric) AS $$
    SELECT m.Kind, m.Serial, m.InvoiceType, m.ShamsiDate, m.WareHouse, m.Quantity, m.Fee,
        sum(m.Quantity) OVER (ORDER BY m.ShamsiDate, m.Kind, m.Serial ROWS UNBOUNDED PRECEDING)
    FROM FunStockMoves() m
    WHERE m.GoodSysCode = $2 AND (coalesce($1, 0) = 0 OR m.AccountSysCode = $1)
    ORDER BY m.ShamsiDate, m.Kind, m.Serial
$$ LANGUAGE sql STABLE;

-- The stock slips (receipts and issues).
CREATE OR REPLACE FUNCTION STPListInventory()
RETURNS TABLE (InventorySerial integer, InventoryNo integer, Type integer, TypeTitle varchar, ShamsiDate varchar,
    Date timestamp, IsTemp boolean, Fk_InvoiceSerial integer, TransferSerialNo integer, CustomerName varchar,
    Comment varchar, UName varchar, TotalQTY numeric, Fk_YearId integer) AS $$
    SELECT h.InventorySerial, h.InventoryNo, h.Type, CASE WHEN h.Type = 2 THEN 'رسید انبار' ELSE 'حواله انبار' END::varchar,
        h.ShamsiDate, h.Date, h.IsTemp, h.Fk_InvoiceSerial, h.Fk_TransferSerial, h.CustomerName, h.Comment, u.UName,
        (SELECT coalesce(sum(d.Quantity * d.UnitRate), 0) FROM InventoryDetailTbl d WHERE d.FK_InventorySysCode = h.InventorySerial),
        h.Fk_YearId
    FROM InventoryTBL h LEFT JOIN Users u ON u.UID = h.UserNo
    ORDER BY h.ShamsiDate DESC, h.InventorySerial DESC
$$ LANGUAGE sql STABLE;

-- The stock slips' remain of the goods.
CREATE OR REPLACE FUNCTION STPListInventoryGoods()
RETURNS TABLE (GoodSysCode integer, Title varchar, WareHouseName varchar, ColorName varchar, SizeName varchar,
    DateExpire varchar, SerialNo varchar, Remain numeric) AS $$
    SELECT r.GoodSysCode, r.Title, r.WareHouseName, r.ColorName, r.SizeName, r.DateExpire, r.SerialNo, r.Remain
    FROM VW_InventoryGoodDetailRemain_ByTitle r ORDER BY r.Title, r.WareHouseName
$$ LANGUAGE sql STABLE;

-- The stock slips' lines of one good.
CREATE OR REPLACE FUNCTION STPReportInventoryGood(GoodCode integer)
RETURNS TABLE (InventorySerial integer, InventoryNo integer, TypeTitle varchar, ShamsiDate varchar, IsTemp boolean,
    WarehouseName varchar, ColorName varchar, SizeName varchar, DateExpire varchar, SerialNo varchar,
    NetQuantity numeric) AS $$
    SELECT v.InventorySerial, v.InventoryNo, v.TypeTitle, v.ShamsiDate, v.IsTemp, v.WarehouseName, v.ColorName,
        v.SizeName, v.DateExpire, v.SerialNo, v.NetQuantity
    FROM VW_CompleteInventory v WHERE v.GoodSysCode = $1 ORDER BY v.ShamsiDate, v.InventorySerial
$$ LANGUAGE sql STABLE;

-- The transfers.
CREATE OR REPLACE FUNCTION STPListTransferWareHouse()
RETURNS TABLE (TransferSerialNo integer, TransferNo integer, TransferDate varchar, ISMovaghat boolean, Comment varchar,
    UName varchar, TotalQTY numeric, Fk_YearId integer) AS $$
    SELECT t.SysCode, t.TransferNo, t.TransferDate, t.IsTemp, t.Comment, u.UName,
        (SELECT coalesce(sum(d.Quantity * d.UnitRate), 0) FROM TransferWareHoseDetailTbl d WHERE d.Fk_TransferSerial = t.SysCode),
        t.Fk_YearId
    FROM TransferWareHoseTbl t LEFT JOIN Users u ON u.UID = t.UserNo
    ORDER BY t.TransferDate DESC, t.SysCode DESC
$$ LANGUAGE sql STABLE;

CREATE OR REPLACE FUNCTION STPListTransferWareHouseDetail(TransferSerialNo integer)
RETURNS TABLE (RowNo integer, GoodSysCode integer, Title varchar, Quantity numeric, Unit varchar, UnitRate numeric,
    WareHouseFromName varchar, WareHouseToName varchar, ColorName varchar, SizeName varchar, SerialNo varchar,
    DateExpire varchar, Comment varchar) AS $$
    SELECT d.RowNo, d.GoodSysCode, s.Title, d.Quantity, d.Unit, d.UnitRate, wf.Title, wt.Title, c.Title, z.Title,
        d.SerialNo, d.DateExpire, d.Comment
    FROM TransferWareHoseDetailTbl d
    JOIN StockTbl s ON s.GoodSysCode = d.GoodSysCode
    LEFT JOIN WareHouseTbl wf ON wf.SysCode = d.WareHouseFrom
    LEFT JOIN WareHouseTbl wt ON wt.SysCode = d.WareHouseTo
    LEFT JOIN GoodColorTbl c ON c.SysCode = d.Color
    LEFT JOIN GoodSizeTbl z ON z.SysCode = d.Size
    WHERE d.Fk_TransferSerial = $1 ORDER BY d.RowNo
$$ LANGUAGE sql STABLE;

-- The warehouse counts.
CREATE OR REPLACE FUNCTION STPListWarehouseCounting()
RETURNS TABLE (WarehouseCountingId integer, Code integer, ShamsiDate varchar, MiladiDate timestamp, IsTemp boolean,
    Comment varchar, RegUName varchar, AdditionalQuantity numeric, DeficitQuantity numeric, Amount numeric,
    Fk_YearId integer) AS $$
    SELECT c.Id, c.Code, c.ShamsiDate, c.MiladiDate, c.IsTemp, c.Comment, u.UName,
        (SELECT coalesce(sum(d.Quantity), 0) FROM WarehouseCountingDetail d WHERE d.WarehouseCounting_Id = c.Id AND d.Quantity > 0),
        (SELECT coalesce(sum(d.Quantity), 0) FROM WarehouseCountingDetail d WHERE d.WarehouseCounting_Id = c.Id AND d.Quantity < 0),
        (SELECT coalesce(sum(d.Quantity * d.Fee), 0) FROM WarehouseCountingDetail d WHERE d.WarehouseCounting_Id = c.Id),
        c.Fk_YearId
    FROM WarehouseCounting c LEFT JOIN Users u ON u.UID = c.RegUserId
    ORDER BY c.ShamsiDate DESC, c.Id DESC
$$ LANGUAGE sql STABLE;

-- The prints (ReportPrint through GridInfos' printstpname): a slip's and a transfer's tables, each
-- procedure of which gets the document's serial (PrintInventorySystem: @SerialNo,
-- PrintTransferWareHouseSystem: @TransferNo); a count's rows (@SerialNo).
CREATE OR REPLACE FUNCTION STPInventoryPrintTables(Type integer DEFAULT 0) RETURNS TABLE (stpname varchar, tablename varchar) AS $$
    VALUES ('STPPrintInventoryHeader'::varchar, 'Inventory'::varchar), ('STPPrintInventoryDetail', 'InventoryDetail')
$$ LANGUAGE sql IMMUTABLE;

CREATE OR REPLACE FUNCTION STPPrintInventoryHeader(SerialNo integer)
RETURNS TABLE (InventorySerial integer, InventoryNo integer, UserNo integer, UName varchar, Type integer,
    ShamsiDate varchar, Date timestamp, ShamsiSysDate varchar, SysDate timestamp, Comment varchar, IsTemp boolean,
    Fk_InvoiceSerial integer, Fk_TransferSerial integer, Fk_DriversSysCode integer, Fk_DistributorSysCode integer,
    Field1 varchar, Field2 varchar, Field3 varchar, Field4 varchar, Field5 varchar, FK_AccountSysCode integer,
    CustomerName varchar, Fk_YearId integer) AS $$
    SELECT * FROM STPGetInventory($1)
$$ LANGUAGE sql STABLE;

CREATE OR REPLACE FUNCTION STPPrintInventoryDetail(SerialNo integer)
RETURNS TABLE (SysCode integer, FK_InventorySysCode integer, RowNo integer, GoodSysCode integer, GoodCode integer,
    Title varchar, Code varchar, BarCode varchar, Quantity numeric, Unit varchar, UnitRate numeric, SerialNo varchar,
    DateExpire varchar, Size integer, SizeName varchar, Color integer, ColorName varchar, WareHouse integer,
    WareHouseName varchar, Comment varchar, Field1 varchar, Field2 varchar, Weight real, InvoiceDetailSysCode integer) AS $$
    SELECT * FROM STPListInventoryDetail($1)
$$ LANGUAGE sql STABLE;

CREATE OR REPLACE FUNCTION STPTransferWareHousePrintTables() RETURNS TABLE (stpname varchar, tablename varchar) AS $$
    VALUES ('STPPrintTransferWareHouseHeader'::varchar, 'TransferWareHouse'::varchar),
           ('STPPrintTransferWareHouseDetail', 'TransferWareHouseDetail')
$$ LANGUAGE sql IMMUTABLE;

CREATE OR REPLACE FUNCTION STPPrintTransferWareHouseHeader(TransferNo integer)
RETURNS TABLE (TransferSerialNo integer, TransferNo integer, TransferDate varchar, ISMovaghat boolean, Comment varchar,
    UName varchar, TotalQTY numeric, Fk_YearId integer) AS $$
    SELECT * FROM STPListTransferWareHouse() t WHERE t.TransferSerialNo = $1
$$ LANGUAGE sql STABLE;

CREATE OR REPLACE FUNCTION STPPrintTransferWareHouseDetail(TransferNo integer)
RETURNS TABLE (RowNo integer, GoodSysCode integer, Title varchar, Quantity numeric, Unit varchar, UnitRate numeric,
    WareHouseFromName varchar, WareHouseToName varchar, ColorName varchar, SizeName varchar, SerialNo varchar,
    DateExpire varchar, Comment varchar) AS $$
    SELECT * FROM STPListTransferWareHouseDetail($1)
$$ LANGUAGE sql STABLE;

CREATE OR REPLACE FUNCTION STPPrintWarehouseCountingDetail(SerialNo integer) RETURNS SETOF VW_WarehouseCountingDetail AS $$
    SELECT * FROM VW_WarehouseCountingDetail v WHERE v.WarehouseCountingId = $1 ORDER BY v.RowNo, v.Id
$$ LANGUAGE sql STABLE;

-- Grid lists of the goods and stock jobs (GridInfosManager reference names), IDs 300-399.
INSERT INTO GridInfos (ID, RefrenceName, DisplayName, StpName, SortOrder) VALUES
    (300, 'GoodList', 'فهرست کالاها', 'STPListGoods', 0),
    (301, 'GoodReports', 'موجودی کالا به تفکیک انبار', 'STPReportGoodsRemainByWareHouse', 0),
    (302, 'GoodReports', 'کالاهای زیر نقطه سفارش', 'STPReportGoodsUnderOrderPoint', 1),
    (303, 'GoodReport-Good', 'گردش کالا', 'STPReportGoodMoves', 0),
    (310, 'InventoryList', 'رسید و حواله های انبار', 'STPListInventory', 0),
    (311, 'InventoryGoodList', 'موجودی انبار کالاها', 'STPListInventoryGoods', 0),
    (312, 'InventoryGoodReport', 'رسید و حواله های کالا', 'STPReportInventoryGood', 0),
    (313, 'InventoryInView', 'رسید انبار', 'STPListInventoryDetail', 0),
    (314, 'InventoryOutView', 'حواله انبار', 'STPListInventoryDetail', 0),
    (315, 'TransferIn', 'رسید انبار', 'STPListInventoryDetail', 0),
    (316, 'TransferOut', 'حواله انبار', 'STPListInventoryDetail', 0),
    (320, 'TransferWareHouseList', 'انتقال های بین انبار', 'STPListTransferWareHouse', 0),
    (321, 'TransferWareHoseView', 'انتقال بین انبار', 'STPListTransferWareHouseDetail', 0),
    (322, 'TransferWareHouse', 'انتقال بین انبار', 'STPListTransferWareHouseDetail', 0),
    (330, 'WareHouseCountingList', 'انبارگردانی ها', 'STPListWarehouseCounting', 0),
    (331, 'WarehouseCountingView', 'انبارگردانی', 'STPListWarehouseCountingDetail', 0),
    (332, 'WarehouseCouting', 'انبارگردانی', 'STPListWarehouseCountingDetail', 0),
    (340, 'Barcode', 'برچسب بارکد', 'StpListBarcodeForAutoEdit', 0)
ON CONFLICT (ID) DO NOTHING;
-- The printable screens' print procedure and tables (also over rows seeded before).
UPDATE GridInfos g SET PrintOutPut = true, printstpname = v.Stp, tableName = v.Tbl, multitable = v.Multi
FROM (VALUES (315, 'STPInventoryPrintTables', 'InventoryDetail', true), (316, 'STPInventoryPrintTables', 'InventoryDetail', true),
             (322, 'STPTransferWareHousePrintTables', 'TransferWareHouseDetail', true),
             (332, 'STPPrintWarehouseCountingDetail', 'WarehouseCountingDetail', false),
             (340, 'STPPrintBarcode', 'Barcode', false)) v (ID, Stp, Tbl, Multi)
WHERE g.ID = v.ID;

-- One layout each, the plainest: the grid shows the columns its data has.
INSERT INTO GridLayoutTBL (FKID, LayoutName, Layout, DefaultLayout, PrimaryLayout)
SELECT g.ID, g.DisplayName, convert_to('<GridLayout />', 'UTF8'), true, true
FROM GridInfos g
WHERE g.ID BETWEEN 300 AND 399 AND NOT EXISTS (SELECT 1 FROM GridLayoutTBL l WHERE l.FKID = g.ID);
