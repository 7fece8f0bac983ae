-- The visitors' Android app and the map (VisitorAppSetting + DataProvider, AndroidVisitCLS, MapForm):
-- what is sent to the visitor service (changed and deleted accounts, persons, goods and invoices),
-- what comes back from it (visits, GPS points), visit categories and the zones' polygons.

CREATE TABLE IF NOT EXISTS VisitsCategory (
    CategoryId serial       PRIMARY KEY,
    Title      varchar(200) NOT NULL,
    VisitType  integer      NOT NULL DEFAULT 0
);

-- A visitor's GPS points (Shamsi date, hour, minute).
CREATE TABLE IF NOT EXISTS GPSTrackingTbl (
    ID             serial          PRIMARY KEY,
    AccountSysCode integer         NOT NULL,
    TrackingDate   varchar(10)     NOT NULL,
    TrackingHour   integer         NOT NULL DEFAULT 0,
    TrackingMinute integer         NOT NULL DEFAULT 0,
    Lat            numeric(18, 10) NOT NULL DEFAULT 0,
    Long           numeric(18, 10) NOT NULL DEFAULT 0
);
CREATE INDEX IF NOT EXISTS GPSTrackingTbl_Account ON GPSTrackingTbl (AccountSysCode, TrackingDate);

-- A visitor's visit to a customer: with an invoice (Fk_InvoiceSerialNo) or without.
CREATE TABLE IF NOT EXISTS VisitsTbl (
    ID                 serial        PRIMARY KEY,
    Fk_AccountSysCode  integer       NOT NULL,
    Fk_VisitorSysCode  integer       NOT NULL DEFAULT 0,
    Fk_InvoiceSerialNo integer       NOT NULL DEFAULT 0,
    ShamsiDate         varchar(30)   NOT NULL DEFAULT '',
    MiladiDate         timestamp,
    Visits_Comment     varchar(4000) NOT NULL DEFAULT '',
    Visits_Status      integer       NOT NULL DEFAULT 0,
    Visits_Long        varchar(50)   NOT NULL DEFAULT '',
    Visits_Lat         varchar(50)   NOT NULL DEFAULT '',
    CategoryId         integer       NOT NULL DEFAULT 0
);

-- Deleted invoices waiting to be deleted on the visitor service.
CREATE TABLE IF NOT EXISTS ChangeInvoiceTbl (
    ID               serial  PRIMARY KEY,
    InvoiceSerialNo  integer NOT NULL,
    Type             integer NOT NULL DEFAULT 0,
    IsUpDated        boolean NOT NULL DEFAULT false,
    IsDeleteOnServer boolean NOT NULL DEFAULT false
);

-- Change tracking for the sync: an edit of the row's data marks it to be sent again (IsUpdate);
-- an update of IsUpdate alone (the sent-confirmation) stays as written; a delete queues the code.
CREATE OR REPLACE FUNCTION Visitor_MarkUpdate() RETURNS trigger AS $$
BEGIN
    IF (to_jsonb(NEW) - 'isupdate') IS DISTINCT FROM (to_jsonb(OLD) - 'isupdate') THEN
        NEW.IsUpdate := true;
    END IF;
    RETURN NEW;
END $$ LANGUAGE plpgsql;

CREATE OR REPLACE FUNCTION Visitor_AccountDeleted() RETURNS trigger AS $$
BEGIN
    INSERT INTO DeletedCodeMNGDWNTbl (AccountSysCode, DeleteOnServer) VALUES (OLD.AccountSysCode, false)
    ON CONFLICT (AccountSysCode) DO UPDATE SET DeleteOnServer = false;
    RETURN OLD;
END $$ LANGUAGE plpgsql;

CREATE OR REPLACE FUNCTION Visitor_GoodDeleted() RETURNS trigger AS $$
BEGIN
    INSERT INTO StockDeletedTbl (GoodSysCode) VALUES (OLD.GoodSysCode);
    RETURN OLD;
END $$ LANGUAGE plpgsql;

CREATE OR REPLACE FUNCTION Visitor_InvoiceDeleted() RETURNS trigger AS $$
BEGIN
    INSERT INTO ChangeInvoiceTbl (InvoiceSerialNo, Type) VALUES (OLD.InvoiceSerialNo, OLD.Type);
    RETURN OLD;
END $$ LANGUAGE plpgsql;

DROP TRIGGER IF EXISTS Visitor_Update ON CodeMNGDWNTbl;
CREATE TRIGGER Visitor_Update BEFORE UPDATE ON CodeMNGDWNTbl FOR EACH ROW EXECUTE FUNCTION Visitor_MarkUpdate();
DROP TRIGGER IF EXISTS Visitor_Update ON PersonTbl;
CREATE TRIGGER Visitor_Update BEFORE UPDATE ON PersonTbl FOR EACH ROW EXECUTE FUNCTION Visitor_MarkUpdate();
DROP TRIGGER IF EXISTS Visitor_Update ON StockTbl;
CREATE TRIGGER Visitor_Update BEFORE UPDATE ON StockTbl FOR EACH ROW EXECUTE FUNCTION Visitor_MarkUpdate();
DROP TRIGGER IF EXISTS Visitor_Update ON InvoiceTbl;
CREATE TRIGGER Visitor_Update BEFORE UPDATE ON InvoiceTbl FOR EACH ROW EXECUTE FUNCTION Visitor_MarkUpdate();
DROP TRIGGER IF EXISTS Visitor_Deleted ON CodeMNGDWNTbl;
CREATE TRIGGER Visitor_Deleted AFTER DELETE ON CodeMNGDWNTbl FOR EACH ROW EXECUTE FUNCTION Visitor_AccountDeleted();
DROP TRIGGER IF EXISTS Visitor_Deleted ON StockTbl;
CREATE TRIGGER Visitor_Deleted AFTER DELETE ON StockTbl FOR EACH ROW EXECUTE FUNCTION Visitor_GoodDeleted();
DROP TRIGGER IF EXISTS Visitor_Deleted ON InvoiceTbl;
CREATE TRIGGER Visitor_Deleted AFTER DELETE ON InvoiceTbl FOR EACH ROW EXECUTE FUNCTION Visitor_InvoiceDeleted();

-- What is sent (DataProvider).
-- @GoodSysCode 0: the goods changed since the last send; else that good.
CREATE OR REPLACE FUNCTION STPListStockForAndroidVer(GoodSysCode integer) RETURNS SETOF StockTbl AS $$
    SELECT * FROM StockTbl s WHERE ($1 = 0 AND s.IsUpdate) OR s.GoodSysCode = $1 ORDER BY s.GoodSysCode
$$ LANGUAGE sql;

-- @AccountSysCode 0: the persons changed since the last send; else that person.
CREATE OR REPLACE FUNCTION STPAndroidPersonList(AccountSysCode integer)
RETURNS TABLE (FK_AccountSysCode integer, AccountSysCode integer, Title varchar, Code bigint, GroupId1 integer,
               GroupId2 integer, PersonKind integer, ShopName varchar, Credit numeric, CreditLimit numeric,
               SalePriceNo integer, Visitor1SysCode integer, Visitor2SysCode integer, PersonCommercial integer,
               Address varchar, Tel varchar, Latitude numeric, Longitude numeric, FK_Zone integer) AS $$
    SELECT p.FK_AccountSysCode, p.FK_AccountSysCode, c.Title, p.Code, p.GroupId1, p.GroupId2, p.PersonKind,
           p.ShopName, p.Credit, c.CreditLimit, p.SalePriceNo, p.Visitor1SysCode, p.Visitor2SysCode,
           p.FK_PersonCommercial, coalesce(t.Address, ''),
           coalesce((SELECT string_agg(n.TelNo, ',') FROM TelBookNumberTbl n WHERE n.FK_TelBookID = t.ID), ''),
           coalesce(t.Latitude, 0), coalesce(t.Longitude, 0), coalesce(t.FK_Zone, 0)
    FROM PersonTbl p
    JOIN CodeMNGDWNTbl c ON c.AccountSysCode = p.FK_AccountSysCode
    LEFT JOIN TelBook t ON t.ID = p.ContactId
    WHERE ($1 = 0 AND p.IsUpdate) OR p.FK_AccountSysCode = $1
    ORDER BY p.FK_AccountSysCode
$$ LANGUAGE sql;

-- Each person's balance (debit - credit) and the part of it in cheques.
CREATE OR REPLACE VIEW VW_Person_Remain_CheckRemain AS
SELECT p.FK_AccountSysCode AS AccountSysCode,
       coalesce(sum(d.AmmountIn - d.AmmountOut), 0) AS Remain,
       coalesce(sum(d.AmmountIn - d.AmmountOut) FILTER (WHERE d.Chek), 0) AS CheckRemain
FROM PersonTbl p
LEFT JOIN DocDetailTbl d ON d.FK_AccountSysCode = p.FK_AccountSysCode
GROUP BY p.FK_AccountSysCode;

CREATE OR REPLACE FUNCTION STPListGoodsQuotaForAndroid() RETURNS SETOF GoodsQuotaTBL AS $$
    SELECT * FROM GoodsQuotaTBL ORDER BY ID
$$ LANGUAGE sql;

-- The sale invoices (types 1 and 3) changed since the last send, one row per invoice row.
CREATE OR REPLACE FUNCTION AndroidSTPGetInvoiceListWithDetail()
RETURNS TABLE (InvoiceSerialNo integer, InvoiceNo integer, Type integer, FK_AccountSysCode integer, CustomerName varchar,
               InvoiceDate varchar, VisitorSysCode integer, Comment varchar, GoodSysCode integer, Quantity numeric,
               Fee numeric, DiscountFee numeric, RowAmount numeric) AS $$
    SELECT i.InvoiceSerialNo, i.InvoiceNo, i.Type, i.FK_AccountSysCode, i.CustomerName, i.InvoiceDate, i.VisitorSysCode,
           i.Comment, d.GoodSysCode, d.Quantity, d.Fee, d.DiscountFee, d.Quantity * d.Fee - d.DiscountFee
    FROM InvoiceTbl i
    JOIN InvoiceDetailTbl d ON d.FK_InvoiceSysCode = i.InvoiceSerialNo
    WHERE i.IsUpdate AND i.Type IN (1, 3)
    ORDER BY i.InvoiceSerialNo, d.SysCode
$$ LANGUAGE sql;

-- Each person's voucher rows changed since the last send (ChangeDocDetailTbl), the last ten of
-- each person; STPUpdatePersonDocRowIsupdate then marks them sent. Pending rows that are gone
-- from the vouchers are what PersonSaleHistory_Delete lists.
DROP FUNCTION IF EXISTS StpPersonDocDetailLast10Row();
CREATE OR REPLACE FUNCTION StpPersonDocDetailLast10Row()
RETURNS TABLE (SysCode integer, Fk_AccountSyscode integer, DocDate varchar, Comment varchar, AmmountIn numeric,
               AmmountOut numeric, SndFk_AccountSyscode integer, SndAccountTitle varchar) AS $$
    SELECT x.SysCode, x.FK_AccountSysCode, x.DocDate, x.Comment, x.AmmountIn, x.AmmountOut, x.SndFk_AccountSysCode,
           coalesce(s.Title, '')
    FROM (SELECT d.SysCode, d.FK_AccountSysCode, h.DocDate, coalesce(d.Comment, '') AS Comment, d.AmmountIn, d.AmmountOut,
                 d.SndFk_AccountSysCode,
                 row_number() OVER (PARTITION BY d.FK_AccountSysCode ORDER BY h.DocDate DESC, d.SysCode DESC) AS n
          FROM DocDetailTbl d
          JOIN ChangeDocDetailTbl c ON c.Syscode = d.SysCode AND NOT c.IsUpDated AND NOT c.isDeleteOnServer
          JOIN DocTbl h ON h.SysCode = d.FK_DocSysCode
          JOIN PersonTbl p ON p.FK_AccountSysCode = d.FK_AccountSysCode) x
    LEFT JOIN CodeMNGDWNTbl s ON s.AccountSysCode = x.SndFk_AccountSysCode
    WHERE x.n <= 10
    ORDER BY x.FK_AccountSysCode, x.DocDate, x.SysCode
$$ LANGUAGE sql;

-- A voucher row added, edited or deleted is pending for the visitor service (its code is the
-- voucher row's; the table's own numbering is kept past it).
CREATE OR REPLACE FUNCTION Visitor_DocRowChanged() RETURNS trigger AS $$
DECLARE r record; s text := pg_get_serial_sequence('changedocdetailtbl', 'syscode');
BEGIN
    IF TG_OP = 'DELETE' THEN r := OLD; ELSE r := NEW; END IF;
    INSERT INTO ChangeDocDetailTbl (Syscode, Fk_AccountSyscode, IsUpDated, isDeleteOnServer)
    VALUES (r.SysCode, r.FK_AccountSysCode, false, false)
    ON CONFLICT (Syscode) DO UPDATE SET Fk_AccountSyscode = EXCLUDED.Fk_AccountSyscode, IsUpDated = false, isDeleteOnServer = false;
    IF s IS NOT NULL THEN PERFORM setval(s, greatest(r.SysCode, nextval(s))); END IF;
    RETURN r;
END $$ LANGUAGE plpgsql;

SELECT setval(pg_get_serial_sequence('changedocdetailtbl', 'syscode'), (SELECT max(Syscode) FROM ChangeDocDetailTbl))
WHERE EXISTS (SELECT 1 FROM ChangeDocDetailTbl);
DROP TRIGGER IF EXISTS Visitor_Changed ON DocDetailTbl;
CREATE TRIGGER Visitor_Changed AFTER INSERT OR UPDATE OR DELETE ON DocDetailTbl FOR EACH ROW EXECUTE FUNCTION Visitor_DocRowChanged();

-- What comes back (VisitorAppSetting, AndroidVisitCLS).
CREATE OR REPLACE FUNCTION STPCreateGPSTracking(AccountCode integer, TrackingDate varchar, TrackingHour integer,
                                                TrackingMinute integer, Lat varchar, Long varchar) RETURNS void AS $$
    INSERT INTO GPSTrackingTbl (AccountSysCode, TrackingDate, TrackingHour, TrackingMinute, Lat, Long)
    VALUES ($1, $2, $3, $4, $5::numeric, $6::numeric)
$$ LANGUAGE sql;

-- RETURN: the new visit's ID.
CREATE OR REPLACE FUNCTION STPCreateVisit(Fk_AccountSysCode integer, Fk_VisitorSysCode integer, Fk_InvoiceSerialNo integer,
                                          ShamsiDate varchar, MiladiDate timestamp, Visits_Comment varchar,
                                          Visits_Status integer, Visits_Long varchar, Visits_Lat varchar,
                                          CategoryId integer) RETURNS integer AS $$
    INSERT INTO VisitsTbl (Fk_AccountSysCode, Fk_VisitorSysCode, Fk_InvoiceSerialNo, ShamsiDate, MiladiDate, Visits_Comment,
                           Visits_Status, Visits_Long, Visits_Lat, CategoryId)
    VALUES ($1, $2, $3, coalesce($4, ''), $5, coalesce($6, ''), $7, coalesce($8, ''), coalesce($9, ''), $10)
    RETURNING ID
$$ LANGUAGE sql;

-- The map (MapForm).
-- The visitors (person kind 2) the user's security level may see, with their picture.
CREATE OR REPLACE FUNCTION STPListVisitorsWithImage(SecurityLevel integer)
RETURNS TABLE (AccountSysCode integer, Title varchar, VisitorColor integer, Images bytea, Latitude numeric,
               Longitude numeric, Long varchar) AS $$
    SELECT c.AccountSysCode, c.Title, p.VisitorColor, i.Images, 0::numeric, 0::numeric, ''::varchar
    FROM PersonTbl p
    JOIN CodeMNGDWNTbl c ON c.AccountSysCode = p.FK_AccountSysCode
    LEFT JOIN ContactImagesTBL i ON i.FK_TelBookID = p.ContactId
    WHERE p.PersonKind = 2 AND c.SecurLevel <= $1
    ORDER BY c.Title
$$ LANGUAGE sql;

-- The visitor list of the map window (GridInfos 'MapForm').
CREATE OR REPLACE FUNCTION STPListMapVisitors(UserSecLevel integer)
RETURNS TABLE (AccountSysCode integer, Title varchar, VisitorColor integer, Images bytea, Latitude numeric,
               Longitude numeric, Long varchar) AS $$
    SELECT * FROM STPListVisitorsWithImage($1)
$$ LANGUAGE sql;

-- The persons whose contact has a location.
CREATE OR REPLACE FUNCTION STPList_Person_Location()
RETURNS TABLE (AccountSysCode integer, Title varchar, ShopName varchar, Latitude numeric, Longitude numeric) AS $$
    SELECT c.AccountSysCode, c.Title, p.ShopName, t.Latitude, t.Longitude
    FROM PersonTbl p
    JOIN CodeMNGDWNTbl c ON c.AccountSysCode = p.FK_AccountSysCode
    JOIN TelBook t ON t.ID = p.ContactId
    WHERE t.Latitude <> 0 AND t.Longitude <> 0
    ORDER BY c.Title
$$ LANGUAGE sql;

-- A visitor's route on a day: consecutive points at one place become one stop (first and last
-- time, minutes stayed).
CREATE OR REPLACE FUNCTION STPGetVisitorLocation(AccountSysCode integer, Date varchar)
RETURNS TABLE (Lat numeric, Long numeric, MinDT timestamp, MaxDT timestamp, StayMin integer) AS $$
    WITH p AS (
        SELECT g.Lat, g.Long, g.TrackingHour * 60 + g.TrackingMinute AS m,
               row_number() OVER (ORDER BY g.TrackingHour, g.TrackingMinute, g.ID)
             - row_number() OVER (PARTITION BY g.Lat, g.Long ORDER BY g.TrackingHour, g.TrackingMinute, g.ID) AS island
        FROM GPSTrackingTbl g
        WHERE g.AccountSysCode = $1 AND g.TrackingDate = $2)
    SELECT p.Lat, p.Long, timestamp '2000-01-01' + min(p.m) * interval '1 minute',
           timestamp '2000-01-01' + max(p.m) * interval '1 minute', max(p.m) - min(p.m)
    FROM p
    GROUP BY p.Lat, p.Long, p.island
    ORDER BY min(p.m)
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION STPDeleteGPStraking(FirstDate varchar, SeccondDate varchar) RETURNS void AS $$
    DELETE FROM GPSTrackingTbl WHERE TrackingDate BETWEEN $1 AND $2
$$ LANGUAGE sql;

-- A visitor's visits on a day: StatusID 0 without an invoice (its category), 1 with one (its amount).
DROP FUNCTION IF EXISTS STPGetVisitSuccessAndNotSuccessLocation(integer, varchar, timestamp, integer);
CREATE OR REPLACE FUNCTION STPGetVisitSuccessAndNotSuccessLocation(VisitorSysCode integer, ShamsiDate varchar,
                                                                   MiladiDate timestamp, DateType varchar)
RETURNS TABLE (Lat numeric, Long numeric, StatusID integer, SatusTitle varchar, CategoryTitle varchar, PersonName varchar,
               MiladiDate timestamp, Comment varchar, TotalAmount numeric, InvoiceSerialNo integer) AS $$
    SELECT CASE WHEN v.Visits_Lat ~ '^-?[0-9.]+$' THEN v.Visits_Lat::numeric ELSE 0 END,
           CASE WHEN v.Visits_Long ~ '^-?[0-9.]+$' THEN v.Visits_Long::numeric ELSE 0 END,
           CASE WHEN v.Fk_InvoiceSerialNo > 0 THEN 1 ELSE 0 END,
           (CASE WHEN v.Fk_InvoiceSerialNo > 0 THEN 'Invoice' ELSE 'Visit' END)::varchar,
           coalesce(k.Title, ''), coalesce(c.Title, ''), coalesce(v.MiladiDate, $3), v.Visits_Comment,
           coalesce((SELECT sum(d.Quantity * d.Fee - d.DiscountFee) FROM InvoiceDetailTbl d
                     WHERE d.FK_InvoiceSysCode = v.Fk_InvoiceSerialNo), 0),
           v.Fk_InvoiceSerialNo
    FROM VisitsTbl v
    LEFT JOIN VisitsCategory k ON k.CategoryId = v.CategoryId
    LEFT JOIN CodeMNGDWNTbl c ON c.AccountSysCode = v.Fk_AccountSysCode
    WHERE v.Fk_VisitorSysCode = $1
      AND (left(v.ShamsiDate, 10) = $2 OR v.MiladiDate::date = $3::date)
    ORDER BY v.MiladiDate, v.ID
$$ LANGUAGE sql;

-- A zone's polygon: its points as the map lists them (PolygonStr) and closed (Polygon).
CREATE OR REPLACE FUNCTION StpGetPolygonOfZone(ID integer) RETURNS TABLE (ID integer, Zone varchar, PolygonStr text) AS $$
    SELECT z.ID, z.Zone, coalesce(z.PolygonStr, '') FROM ZoneTBL z WHERE z.ID = $1
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION StpSetPolygonForZone(ID integer, PolygonStr text, Polygon text) RETURNS void AS $$
    UPDATE ZoneTBL SET PolygonStr = $2, Polygon = $3 WHERE ZoneTBL.ID = $1
$$ LANGUAGE sql;

INSERT INTO GridInfos (ID, RefrenceName, DisplayName, StpName)
VALUES (800, 'MapForm', 'Visitors map', 'STPListMapVisitors')
ON CONFLICT (ID) DO NOTHING;

-- One layout, the plainest: the grid shows the columns its data has.
INSERT INTO GridLayoutTBL (FKID, LayoutName, Layout, DefaultLayout, PrimaryLayout)
SELECT g.ID, g.DisplayName, convert_to('<GridLayout />', 'UTF8'), true, true
FROM GridInfos g
WHERE g.ID = 800 AND NOT EXISTS (SELECT 1 FROM GridLayoutTBL l WHERE l.FKID = g.ID);
