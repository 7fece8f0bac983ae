-- The online shop: the queue of changes still to be sent to it (AutoSync, read and emptied by
-- GalnenoAutoSync and the Sync_* engines, filled by the triggers below, by InvoiceCls and
-- InvoiceStatus and by eShopSettingForm's resend), the log of what was sent, the shop's address
-- and keys, and the shop's lists (GridInfos 700-799).

-- The queue. Id comes last: the program adds rows as "insert into AutoSync values(EntityId,
-- EntityName, ActionTitle, GETDATE(), SiteName)".
CREATE TABLE IF NOT EXISTS AutoSync (
    EntityId     integer      NOT NULL,
    EntityName   varchar(100) NOT NULL,
    ActionTitle  varchar(50)  NOT NULL,
    ModifiedDate timestamp    NOT NULL DEFAULT LOCALTIMESTAMP(3),
    SiteName     varchar(100) NOT NULL,
    Id           serial       PRIMARY KEY
);

-- What left the queue, with when. A row taken out and queued again in the same transaction (an
-- invoice saved again, InvoiceCls) was replaced, not sent, and is dropped from here.
CREATE TABLE IF NOT EXISTS AutoSyncSent (
    Id           integer      PRIMARY KEY,
    EntityId     integer      NOT NULL,
    EntityName   varchar(100) NOT NULL,
    ActionTitle  varchar(50)  NOT NULL,
    ModifiedDate timestamp    NOT NULL,
    SiteName     varchar(100) NOT NULL,
    SentDate     timestamp    NOT NULL DEFAULT LOCALTIMESTAMP(3),
    TxId         bigint       NOT NULL DEFAULT txid_current()
);

CREATE OR REPLACE FUNCTION TrgAutoSyncSent() RETURNS trigger AS $$
BEGIN
    IF TG_OP = 'DELETE' THEN
        INSERT INTO AutoSyncSent (Id, EntityId, EntityName, ActionTitle, ModifiedDate, SiteName)
        VALUES (OLD.Id, OLD.EntityId, OLD.EntityName, OLD.ActionTitle, OLD.ModifiedDate, OLD.SiteName)
        ON CONFLICT (Id) DO NOTHING;
        RETURN OLD;
    END IF;
    DELETE FROM AutoSyncSent s
    WHERE s.TxId = txid_current() AND s.EntityId = NEW.EntityId AND s.EntityName = NEW.EntityName AND s.SiteName = NEW.SiteName;
    RETURN NEW;
END $$ LANGUAGE plpgsql;

DROP TRIGGER IF EXISTS TrgAutoSyncSent ON AutoSync;
CREATE TRIGGER TrgAutoSyncSent AFTER INSERT OR DELETE ON AutoSync FOR EACH ROW EXECUTE FUNCTION TrgAutoSyncSent();

-- Queues one change for the shop (site galneno, the one GalnenoAutoSync sends), once: a change
-- already waiting only gets its time renewed, and a delete drops the updates still waiting.
CREATE OR REPLACE FUNCTION eShopQueue(EntityId integer, EntityName varchar, ActionTitle varchar) RETURNS void AS $$
BEGIN
    IF $3 = 'delete' THEN
        DELETE FROM AutoSync a WHERE a.EntityId = $1 AND a.EntityName = $2 AND a.ActionTitle = 'update' AND a.SiteName = 'galneno';
    END IF;
    UPDATE AutoSync a SET ModifiedDate = LOCALTIMESTAMP(3)
    WHERE a.EntityId = $1 AND a.EntityName = $2 AND a.ActionTitle = $3 AND a.SiteName = 'galneno';
    IF NOT FOUND THEN
        INSERT INTO AutoSync (EntityId, EntityName, ActionTitle, SiteName) VALUES ($1, $2, $3, 'galneno');
    END IF;
END $$ LANGUAGE plpgsql;

-- What the sync engines send, queued as it changes: goods and categories (updates and deletes),
-- the three goods groups and goods images (updates), and persons that have a shop account.
CREATE OR REPLACE FUNCTION TrgeShopQueue() RETURNS trigger AS $$
BEGIN
    IF TG_OP = 'DELETE' THEN
        IF TG_ARGV[0] = 'Stock' THEN PERFORM eShopQueue(OLD.GoodSysCode, 'Stock', 'delete');
        ELSIF TG_ARGV[0] = 'GoodsCategory' THEN PERFORM eShopQueue(OLD.ID, 'GoodsCategory', 'delete');
        END IF;
        RETURN OLD;
    END IF;
    IF TG_ARGV[0] = 'Stock' THEN PERFORM eShopQueue(NEW.GoodSysCode, 'Stock', 'update');
    ELSE PERFORM eShopQueue(NEW.ID, TG_ARGV[0], 'update');
    END IF;
    RETURN NEW;
END $$ LANGUAGE plpgsql;

CREATE OR REPLACE FUNCTION TrgeShopQueueGroup() RETURNS trigger AS $$
BEGIN
    PERFORM eShopQueue(NEW.GroupId, TG_ARGV[0], 'update');
    RETURN NEW;
END $$ LANGUAGE plpgsql;

CREATE OR REPLACE FUNCTION TrgeShopQueuePerson() RETURNS trigger AS $$
BEGIN
    IF coalesce(NEW.eShopId, '') <> '' THEN PERFORM eShopQueue(NEW.FK_AccountSysCode, 'Person', 'update'); END IF;
    RETURN NEW;
END $$ LANGUAGE plpgsql;

DO $$
BEGIN
    IF to_regclass('StockTbl') IS NOT NULL THEN
        DROP TRIGGER IF EXISTS TrgeShopQueue ON StockTbl;
        CREATE TRIGGER TrgeShopQueue AFTER INSERT OR UPDATE OR DELETE ON StockTbl FOR EACH ROW EXECUTE FUNCTION TrgeShopQueue('Stock');
    END IF;
    IF to_regclass('GoodsCategoryTBL') IS NOT NULL THEN
        DROP TRIGGER IF EXISTS TrgeShopQueue ON GoodsCategoryTBL;
        CREATE TRIGGER TrgeShopQueue AFTER INSERT OR UPDATE OR DELETE ON GoodsCategoryTBL FOR EACH ROW EXECUTE FUNCTION TrgeShopQueue('GoodsCategory');
    END IF;
    IF to_regclass('GoodsImagesTBL') IS NOT NULL THEN
        DROP TRIGGER IF EXISTS TrgeShopQueue ON GoodsImagesTBL;
        CREATE TRIGGER TrgeShopQueue AFTER INSERT OR UPDATE ON GoodsImagesTBL FOR EACH ROW EXECUTE FUNCTION TrgeShopQueue('GoodsImage');
    END IF;
    IF to_regclass('stockGroup1Tbl') IS NOT NULL THEN
        DROP TRIGGER IF EXISTS TrgeShopQueue ON stockGroup1Tbl;
        CREATE TRIGGER TrgeShopQueue AFTER INSERT OR UPDATE ON stockGroup1Tbl FOR EACH ROW EXECUTE FUNCTION TrgeShopQueueGroup('StockGroup1');
    END IF;
    IF to_regclass('stockGroup2Tbl') IS NOT NULL THEN
        DROP TRIGGER IF EXISTS TrgeShopQueue ON stockGroup2Tbl;
        CREATE TRIGGER TrgeShopQueue AFTER INSERT OR UPDATE ON stockGroup2Tbl FOR EACH ROW EXECUTE FUNCTION TrgeShopQueueGroup('StockGroup2');
    END IF;
    IF to_regclass('stockGroup3Tbl') IS NOT NULL THEN
        DROP TRIGGER IF EXISTS TrgeShopQueue ON stockGroup3Tbl;
        CREATE TRIGGER TrgeShopQueue AFTER INSERT OR UPDATE ON stockGroup3Tbl FOR EACH ROW EXECUTE FUNCTION TrgeShopQueueGroup('StockGroup3');
    END IF;
    IF to_regclass('PersonTbl') IS NOT NULL THEN
        DROP TRIGGER IF EXISTS TrgeShopQueue ON PersonTbl;
        CREATE TRIGGER TrgeShopQueue AFTER INSERT OR UPDATE ON PersonTbl FOR EACH ROW EXECUTE FUNCTION TrgeShopQueuePerson();
    END IF;
END $$;

-- The shop's address and the key pair it accepts: the shop stand-in (stubs/EShopServer) on this
-- machine, where none is set. The settings form saves the user's own over these.
INSERT INTO DataBaseSetting AS s (UserId, KeyName, KeyValue) VALUES
    (0, 'eshop.apiurl', 'http://127.0.0.1:5480/api/'),
    (0, 'eshop.apikey', 'belroro-local-key'),
    (0, 'eshop.secretkey', 'belroro-local-secret')
ON CONFLICT (UserId, KeyName) DO UPDATE SET KeyValue = EXCLUDED.KeyValue WHERE coalesce(s.KeyValue, '') = '';

-- What a queued row stands for, in words: the good, group, category, person or invoice.
CREATE OR REPLACE FUNCTION FuneShopEntityTitle(EntityName varchar, EntityId integer) RETURNS varchar AS $$
BEGIN
    RETURN CASE lower(EntityName)
        WHEN 'stock' THEN (SELECT s.Title FROM StockTbl s WHERE s.GoodSysCode = EntityId)
        WHEN 'goodsimage' THEN (SELECT s.Title FROM GoodsImagesTBL g JOIN StockTbl s ON s.GoodSysCode = g.FK_GoodSysCode WHERE g.ID = EntityId)
        WHEN 'goodscategory' THEN (SELECT c.Title FROM GoodsCategoryTBL c WHERE c.ID = EntityId)
        WHEN 'stockgroup1' THEN (SELECT g.GroupName FROM stockGroup1Tbl g WHERE g.GroupId = EntityId)
        WHEN 'stockgroup2' THEN (SELECT g.GroupName FROM stockGroup2Tbl g WHERE g.GroupId = EntityId)
        WHEN 'stockgroup3' THEN (SELECT g.GroupName FROM stockGroup3Tbl g WHERE g.GroupId = EntityId)
        WHEN 'person' THEN (SELECT c.Title FROM CodeMNGDWNTbl c WHERE c.AccountSysCode = EntityId)
        WHEN 'invoicedetail' THEN (SELECT i.InvoiceNo || ' ' || i.CustomerName FROM InvoiceTbl i WHERE i.InvoiceSerialNo = EntityId)
        WHEN 'invoicestatus' THEN (SELECT i.InvoiceNo || ' ' || i.CustomerName FROM InvoiceTbl i WHERE i.InvoiceSerialNo = EntityId)
    END;
END $$ LANGUAGE plpgsql STABLE;

-- The queue (eShopNotSendDat) and what was sent (eShopSentData), newest first.
CREATE OR REPLACE FUNCTION STPListeShopNotSendData()
RETURNS TABLE (Id integer, EntityName varchar, EntityId integer, EntityTitle varchar, ActionTitle varchar,
               ModifiedDate timestamp, SiteName varchar) AS $$
    SELECT a.Id, a.EntityName, a.EntityId, coalesce(FuneShopEntityTitle(a.EntityName, a.EntityId), '')::varchar,
           a.ActionTitle, a.ModifiedDate, a.SiteName
    FROM AutoSync a ORDER BY a.ModifiedDate DESC, a.Id DESC
$$ LANGUAGE sql STABLE;

CREATE OR REPLACE FUNCTION STPListeShopSentData()
RETURNS TABLE (Id integer, EntityName varchar, EntityId integer, EntityTitle varchar, ActionTitle varchar,
               ModifiedDate timestamp, SentDate timestamp, SiteName varchar) AS $$
    SELECT s.Id, s.EntityName, s.EntityId, coalesce(FuneShopEntityTitle(s.EntityName, s.EntityId), '')::varchar,
           s.ActionTitle, s.ModifiedDate, s.SentDate, s.SiteName
    FROM AutoSyncSent s ORDER BY s.SentDate DESC, s.Id DESC
$$ LANGUAGE sql STABLE;

-- The persons with what the shop's account of each needs (eShopUsersList, eShopPersonListForm:
-- register in the shop, suspend, activate); eShopId is the shop's account id once registered.
CREATE OR REPLACE FUNCTION STPListeShopUsers()
RETURNS TABLE (FK_AccountSysCode integer, Title varchar, Mobile varchar, email varchar, MeliCode varchar,
               SalePriceNo integer, Fk_TaxPersonKindId integer, Remain numeric, eShopId varchar) AS $$
    SELECT p.FK_AccountSysCode, c.Title, coalesce(t.Mobile, '')::varchar, ''::varchar, p.CardID1, p.SalePriceNo,
           p.Fk_TaxPersonKindId, coalesce(r.Remain, 0), p.eShopId
    FROM PersonTbl p
    JOIN CodeMNGDWNTbl c ON c.AccountSysCode = p.FK_AccountSysCode
    LEFT JOIN VW_ContactId_ContactSumary t ON t.ID = p.ContactId
    LEFT JOIN VW_Account_Remain r ON r.Account = p.FK_AccountSysCode
    ORDER BY c.Title
$$ LANGUAGE sql STABLE;

-- The invoices saved from the shop's orders (eShopInvoiceListSaved, in FactorListForm).
CREATE OR REPLACE FUNCTION STPListeShopInvoice() RETURNS SETOF VW_InvoiceList AS $$
    SELECT v.* FROM VW_InvoiceList v JOIN InvoiceTbl i ON i.InvoiceSerialNo = v.InvoiceSerialNo
    WHERE coalesce(i.ShopToken, '') <> ''
    ORDER BY v.InvoiceMiladiDate, v.InvoiceSerialNo
$$ LANGUAGE sql STABLE;
COMMENT ON FUNCTION STPListeShopInvoice() IS 'base table: InvoiceTbl';

-- The shop's log (LogsReportForm), newest first.
DROP FUNCTION IF EXISTS STPListLogsReport();
CREATE FUNCTION STPListLogsReport() RETURNS SETOF Logs AS $$
    SELECT * FROM Logs ORDER BY LogDate DESC, ID DESC
$$ LANGUAGE sql STABLE;

-- The shop's lists. The orders, their lines and the shop's new users come from the shop itself
-- (the forms fill those grids from EShopApi), so their rows name no procedure.
INSERT INTO GridInfos (ID, RefrenceName, DisplayName, StpName) VALUES
    (700, 'eShopInvoiceList', 'eShop orders not downloaded', ''),
    (701, 'eShopInvoiceDetailView', 'eShop order lines', ''),
    (702, 'eShopNewUserList', 'eShop new users', ''),
    (703, 'eShopUsersList', 'Persons in the eShop', 'STPListeShopUsers'),
    (704, 'eShopInvoiceListSaved', 'Invoices from the eShop', 'STPListeShopInvoice'),
    (705, 'eShopNotSendDat', 'eShop data not sent', 'STPListeShopNotSendData'),
    (706, 'eShopSentData', 'eShop data sent', 'STPListeShopSentData'),
    (707, 'LogsReport', 'Logs', 'STPListLogsReport')
ON CONFLICT (ID) DO NOTHING;

-- One layout each, the plainest: the grid shows the columns its data has.
INSERT INTO GridLayoutTBL (FKID, LayoutName, Layout, DefaultLayout, PrimaryLayout)
SELECT g.ID, g.DisplayName, convert_to('<GridLayout />', 'UTF8'), true, true
FROM GridInfos g
WHERE g.ID BETWEEN 700 AND 707 AND NOT EXISTS (SELECT 1 FROM GridLayoutTBL l WHERE l.FKID = g.ID);
