-- The manager's charts (ChartsProvider: the backstage chart tabs and the main dashboard's tiles),
-- the stored dashboards (DashboardDesignerCLS), the charts' saved layouts (ChartDemoModule), the
-- reminders between users (Scadule, ScaduleDetailForm) and the lists of every saved layout.
-- Charts that read invoices, goods, persons and cheques are plpgsql: those tables belong to the
-- files of those jobs.

-- ============================================================================ dashboards

CREATE TABLE IF NOT EXISTS DashbordLayoutTBL (
    ID                 serial        PRIMARY KEY,
    Title              varchar(400)  NOT NULL DEFAULT '',
    UseCurrentDatabase boolean       NOT NULL DEFAULT true,
    XMLdata            bytea
);

CREATE OR REPLACE FUNCTION STPDashboardsLayoutList()
RETURNS TABLE (ID integer, Title varchar, UseCurrentDatabase boolean, XMLdata bytea) AS $$
    SELECT d.ID, d.Title, d.UseCurrentDatabase, d.XMLdata FROM DashbordLayoutTBL d ORDER BY d.Title, d.ID
$$ LANGUAGE sql STABLE;

DROP FUNCTION IF EXISTS STPGetDashboard(integer);
CREATE OR REPLACE FUNCTION STPGetDashboard(ID integer)
RETURNS TABLE (Title varchar, UseCurrentDatabase boolean, XMLdata bytea) AS $$
    SELECT d.Title, d.UseCurrentDatabase, d.XMLdata FROM DashbordLayoutTBL d WHERE d.ID = $1
$$ LANGUAGE sql STABLE;

-- RETURN: the new dashboard's ID.
CREATE OR REPLACE FUNCTION STPCreateDashboard(Title varchar, UseCurrentDatabase boolean, XMLdata bytea) RETURNS integer AS $$
    INSERT INTO DashbordLayoutTBL (Title, UseCurrentDatabase, XMLdata) VALUES (coalesce($1, ''), coalesce($2, true), $3)
    RETURNING ID
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION STPEditDashboard(ID integer, Title varchar, UseCurrentDatabase boolean, XMLdata bytea) RETURNS void AS $$
    UPDATE DashbordLayoutTBL d SET Title = coalesce($2, d.Title), UseCurrentDatabase = coalesce($3, d.UseCurrentDatabase), XMLdata = $4
    WHERE d.ID = $1
$$ LANGUAGE sql;

-- ============================================================================ chart layouts

-- One saved look of a chart, per user and language.
CREATE TABLE IF NOT EXISTS ChartLayoutTBL (
    ChartName varchar(200) NOT NULL,
    FK_UID    integer      NOT NULL,
    Lang      varchar(10)  NOT NULL,
    Xmldata   bytea,
    PRIMARY KEY (ChartName, FK_UID, Lang)
);

CREATE OR REPLACE FUNCTION STPAddChartLayout(ChartName varchar, Xmldata bytea, FK_UID integer, Lang varchar) RETURNS void AS $$
    INSERT INTO ChartLayoutTBL AS c (ChartName, FK_UID, Lang, Xmldata) VALUES ($1, $3, $4, $2)
    ON CONFLICT (ChartName, FK_UID, Lang) DO UPDATE SET Xmldata = EXCLUDED.Xmldata
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION STPGetChartLayout(ChartName varchar, FK_UID integer, Lang varchar) RETURNS TABLE (Xmldata bytea) AS $$
    SELECT c.Xmldata FROM ChartLayoutTBL c WHERE c.ChartName = $1 AND c.FK_UID = $2 AND c.Lang = $3
$$ LANGUAGE sql STABLE;

-- ============================================================================ chart helpers

-- The year and month of a date in the calendar the program shows ('shamsi' or 'miladi').
CREATE OR REPLACE FUNCTION FunChartYear(ShamsiDate varchar, MiladiDate timestamp, DateType varchar) RETURNS varchar AS $$
    SELECT CASE WHEN lower(coalesce($3, 'shamsi')) = 'miladi' THEN to_char(coalesce($2, FunShamsiToMiladi($1)), 'YYYY')
                ELSE substr($1, 1, 4) END::varchar
$$ LANGUAGE sql IMMUTABLE;

CREATE OR REPLACE FUNCTION FunChartMonth(ShamsiDate varchar, MiladiDate timestamp, DateType varchar) RETURNS integer AS $$
    SELECT CASE WHEN lower(coalesce($3, 'shamsi')) = 'miladi' THEN extract(month FROM coalesce($2, FunShamsiToMiladi($1)))::integer
                ELSE nullif(split_part($1, '/', 2), '')::integer END
$$ LANGUAGE sql IMMUTABLE;

CREATE OR REPLACE FUNCTION FunChartMonthTitle(Month integer, DateType varchar) RETURNS varchar AS $$
    SELECT (CASE WHEN lower(coalesce($2, 'shamsi')) = 'miladi'
                 THEN (ARRAY['January', 'February', 'March', 'April', 'May', 'June', 'July', 'August', 'September',
                             'October', 'November', 'December'])[$1]
                 ELSE (ARRAY['فروردین', 'اردیبهشت', 'خرداد', 'تیر', 'مرداد', 'شهریور', 'مهر', 'آبان', 'آذر', 'دی',
                             'بهمن', 'اسفند'])[$1] END)::varchar
$$ LANGUAGE sql IMMUTABLE;

-- Shamsi date 'yyyy/mm/dd' of a Gregorian date.
CREATE OR REPLACE FUNCTION FunMiladiToShamsiDate(MiladiDate timestamp) RETURNS varchar AS $$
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

-- Today's year in the program's calendar (Shamsi from the Shamsi date the program sends).
CREATE OR REPLACE FUNCTION FunChartThisYear(ShamsiDate varchar, DateType varchar) RETURNS varchar AS $$
    SELECT CASE WHEN lower(coalesce($2, 'shamsi')) = 'miladi' THEN to_char(LOCALTIMESTAMP, 'YYYY')
                ELSE coalesce(substr($1, 1, 4), substr(FunMiladiToShamsiDate(LOCALTIMESTAMP), 1, 4)) END::varchar
$$ LANGUAGE sql STABLE;

-- The years that hold documents, oldest first.
CREATE OR REPLACE FUNCTION STPGetYearsOfDoc(DateType varchar) RETURNS TABLE (Years varchar) AS $$
    SELECT DISTINCT FunChartYear(h.DocDate, h.DocMiladiDate, $1) FROM DocTbl h
    WHERE FunChartYear(h.DocDate, h.DocMiladiDate, $1) IS NOT NULL ORDER BY 1
$$ LANGUAGE sql STABLE;

-- Costs of each month of a year: the movement of the cost accounts (group 3).
CREATE OR REPLACE FUNCTION STPChart_CostMonthly(year varchar, DateType varchar)
RETURNS TABLE (Month integer, Title varchar, Amount numeric) AS $$
    SELECT m, FunChartMonthTitle(m, $2), coalesce(sum(d.AmmountIN - d.AmmountOUT), 0)
    FROM generate_series(1, 12) m
    LEFT JOIN (DocDetailTbl d JOIN DocTbl h ON h.SysCode = d.Fk_docSysCode
               JOIN CodeMNGDWNTbl c ON c.AccountSysCode = d.Fk_AccountSyscode AND c.FK_AccountSysCode0 = 3)
           ON FunChartYear(h.DocDate, h.DocMiladiDate, $2) = $1 AND FunChartMonth(h.DocDate, h.DocMiladiDate, $2) = m
    GROUP BY m ORDER BY m
$$ LANGUAGE sql STABLE;

-- The remain of every account of a group (3 costs, 4 banks, 5 cashes) the user's level may see.
CREATE OR REPLACE FUNCTION STPChart_AccountRemain(SecureLevel integer, AccountSysCode0 integer)
RETURNS TABLE (AccountSysCode integer, Title varchar, Amount numeric) AS $$
    SELECT c.AccountSysCode, c.Title, coalesce(sum(d.AmmountIN - d.AmmountOUT), 0)
    FROM CodeMNGDWNTbl c LEFT JOIN DocDetailTbl d ON d.Fk_AccountSyscode = c.AccountSysCode
    WHERE c.FK_AccountSysCode0 = $2 AND c.SecurLevel <= coalesce($1, 0)
    GROUP BY c.AccountSysCode, c.Title ORDER BY c.Title
$$ LANGUAGE sql STABLE;

-- ============================================================================ sales and benefit

-- Every row of a sale (type 1, counted +) or a return from sale (type 3, counted -) that is not
-- kept on trust or temporary, with its net amount and the cost of its goods by Method: 0 the last
-- purchase fee up to the sale, 1 the average purchase fee up to the sale, 2 first in first out
-- (the earliest purchases not taken by earlier sales).
CREATE OR REPLACE FUNCTION FunChartSaleRows(Method integer)
RETURNS TABLE (InvoiceSerialNo integer, InvoiceDate varchar, InvoiceMiladiDate timestamp, Type integer,
               FK_AccountSysCode integer, CustomerName varchar, VisitorSysCode integer, GoodSysCode integer,
               Qty numeric, Amount numeric, Cost numeric) AS $$
#variable_conflict use_column
DECLARE r record; fee numeric; skip_qty numeric; need numeric; got numeric; last_fee numeric; p record;
BEGIN
    FOR r IN
        SELECT i.InvoiceSerialNo, i.InvoiceDate, i.InvoiceMiladiDate, i.Type, i.FK_AccountSysCode, i.CustomerName,
               i.VisitorSysCode, d.GoodSysCode, d.Quantity * d.UnitRate AS q, FunInvoiceRowNet(d) AS net,
               coalesce(sum(CASE WHEN i.Type = 1 THEN 1 ELSE -1 END * d.Quantity * d.UnitRate) OVER
                   (PARTITION BY d.GoodSysCode ORDER BY i.InvoiceDate, i.InvoiceSerialNo, d.SysCode
                    ROWS BETWEEN UNBOUNDED PRECEDING AND 1 PRECEDING), 0) AS sold_before
        FROM invoiceDetailTbl d JOIN InvoiceTbl i ON i.InvoiceSerialNo = d.FK_InvoiceSysCode
        WHERE i.Type IN (1, 3) AND NOT i.Amani AND i.FK_DocsysCode <> 0
    LOOP
        IF Method = 1 THEN
            SELECT sum(FunInvoiceRowNet(b)) / nullif(sum(b.Quantity * b.UnitRate), 0) INTO fee
            FROM invoiceDetailTbl b JOIN InvoiceTbl bi ON bi.InvoiceSerialNo = b.FK_InvoiceSysCode
            WHERE b.GoodSysCode = r.GoodSysCode AND bi.Type = 2 AND bi.InvoiceDate <= r.InvoiceDate;
        ELSIF Method = 2 AND r.q > 0 THEN
            skip_qty := greatest(r.sold_before, 0); need := r.q; got := 0; last_fee := NULL;
            FOR p IN SELECT b.Quantity * b.UnitRate AS q, FunInvoiceRowNet(b) / nullif(b.Quantity * b.UnitRate, 0) AS f
                     FROM invoiceDetailTbl b JOIN InvoiceTbl bi ON bi.InvoiceSerialNo = b.FK_InvoiceSysCode
                     WHERE b.GoodSysCode = r.GoodSysCode AND bi.Type = 2 AND b.Quantity * b.UnitRate > 0
                     ORDER BY bi.InvoiceDate, bi.InvoiceSerialNo, b.SysCode LOOP
                last_fee := p.f;
                IF skip_qty >= p.q THEN skip_qty := skip_qty - p.q; CONTINUE; END IF;
                got := got + least(need, p.q - skip_qty) * p.f;
                need := need - least(need, p.q - skip_qty);
                skip_qty := 0;
                EXIT WHEN need <= 0;
            END LOOP;
            fee := (got + need * coalesce(last_fee, 0)) / r.q;
        ELSE
            SELECT FunInvoiceRowNet(b) / nullif(b.Quantity * b.UnitRate, 0) INTO fee
            FROM invoiceDetailTbl b JOIN InvoiceTbl bi ON bi.InvoiceSerialNo = b.FK_InvoiceSysCode
            WHERE b.GoodSysCode = r.GoodSysCode AND bi.Type = 2 AND bi.InvoiceDate <= r.InvoiceDate
            ORDER BY bi.InvoiceDate DESC, bi.InvoiceSerialNo DESC, b.SysCode DESC LIMIT 1;
        END IF;
        InvoiceSerialNo := r.InvoiceSerialNo; InvoiceDate := r.InvoiceDate; InvoiceMiladiDate := r.InvoiceMiladiDate;
        Type := r.Type; FK_AccountSysCode := r.FK_AccountSysCode; CustomerName := r.CustomerName;
        VisitorSysCode := r.VisitorSysCode; GoodSysCode := r.GoodSysCode;
        Qty := round(CASE WHEN r.Type = 1 THEN 1 ELSE -1 END * r.q, 6);
        Amount := round(CASE WHEN r.Type = 1 THEN 1 ELSE -1 END * r.net, 4);
        Cost := round(Qty * coalesce(fee, 0), 4);
        RETURN NEXT;
    END LOOP;
END
$$ LANGUAGE plpgsql STABLE;

-- Sales, returns and net sales of each month of this year.
CREATE OR REPLACE FUNCTION STPChart_SaleMonthly(DateType varchar)
RETURNS TABLE (Month integer, Title varchar, SalesAmount numeric, SalesReturnAmount numeric, NetSales numeric) AS $$
#variable_conflict use_column
BEGIN
    RETURN QUERY
    SELECT m, FunChartMonthTitle(m, DateType),
           coalesce(sum(s.Amount) FILTER (WHERE s.Type = 1), 0), coalesce(-sum(s.Amount) FILTER (WHERE s.Type = 3), 0),
           coalesce(sum(s.Amount), 0)
    FROM generate_series(1, 12) m
    LEFT JOIN FunChartSaleRows(0) s ON FunChartYear(s.InvoiceDate, s.InvoiceMiladiDate, DateType) = FunChartThisYear(NULL, DateType)
                                   AND FunChartMonth(s.InvoiceDate, s.InvoiceMiladiDate, DateType) = m
    GROUP BY m ORDER BY m;
END
$$ LANGUAGE plpgsql STABLE;

-- Benefit of each month of a year: Method 0 last fee, 1 average, 2 FIFO (FunChartSaleRows).
CREATE OR REPLACE FUNCTION FunChartSoodYear(Method integer, Year varchar, DateType varchar)
RETURNS TABLE (Month integer, Title varchar, Sood numeric) AS $$
#variable_conflict use_column
BEGIN
    RETURN QUERY
    SELECT m, FunChartMonthTitle(m, DateType), coalesce(sum(s.Amount - s.Cost), 0)
    FROM generate_series(1, 12) m
    LEFT JOIN FunChartSaleRows(Method) s ON FunChartYear(s.InvoiceDate, s.InvoiceMiladiDate, DateType) = Year
                                        AND FunChartMonth(s.InvoiceDate, s.InvoiceMiladiDate, DateType) = m
    GROUP BY m ORDER BY m;
END
$$ LANGUAGE plpgsql STABLE;

CREATE OR REPLACE FUNCTION STPChart_SoodAll_Year(Year varchar, DateType varchar)
RETURNS TABLE (Month integer, Title varchar, Sood numeric) AS $$
    SELECT * FROM FunChartSoodYear(0, $1, $2)
$$ LANGUAGE sql STABLE;

CREATE OR REPLACE FUNCTION STPChart_SoodAll_YearAVG(Year varchar, DateType varchar)
RETURNS TABLE (Month integer, Title varchar, Sood numeric) AS $$
    SELECT * FROM FunChartSoodYear(1, $1, $2)
$$ LANGUAGE sql STABLE;

CREATE OR REPLACE FUNCTION STPChart_SoodAll_YearFIFO(Year varchar, DateType varchar)
RETURNS TABLE (Month integer, Title varchar, Sood numeric) AS $$
    SELECT * FROM FunChartSoodYear(2, $1, $2)
$$ LANGUAGE sql STABLE;

-- Benefit and quantity sold of each good, between two Shamsi dates (empty: no bound).
CREATE OR REPLACE FUNCTION FunChartGoodsBenefit(Method integer, StartDate varchar, EndDate varchar)
RETURNS TABLE (GoodSysCode integer, Title varchar, GroupName1 varchar, GroupName2 varchar, Benefit numeric, QtySell numeric) AS $$
#variable_conflict use_column
BEGIN
    RETURN QUERY
    SELECT s.GoodSysCode, g.Title::varchar, coalesce(g1.GroupName, '')::varchar, coalesce(g2.GroupName, '')::varchar,
           sum(s.Amount - s.Cost), sum(s.Qty)
    FROM FunChartSaleRows(Method) s
    JOIN StockTbl g ON g.GoodSysCode = s.GoodSysCode
    LEFT JOIN stockGroup1Tbl g1 ON g1.GroupId = g.GroupID1
    LEFT JOIN stockGroup2Tbl g2 ON g2.GroupId = g.GroupID2
    WHERE s.InvoiceDate >= coalesce(nullif(StartDate, ''), s.InvoiceDate) AND s.InvoiceDate <= coalesce(nullif(EndDate, ''), s.InvoiceDate)
    GROUP BY s.GoodSysCode, g.Title, g1.GroupName, g2.GroupName;
END
$$ LANGUAGE plpgsql STABLE;

CREATE OR REPLACE FUNCTION STPChart_GoodsG1_BenefitAVG(__StartDate varchar, __EndDate varchar)
RETURNS TABLE (GroupName1 varchar, Benefit numeric, QtySell numeric) AS $$
    SELECT b.GroupName1, sum(b.Benefit), sum(b.QtySell) FROM FunChartGoodsBenefit(1, $1, $2) b GROUP BY b.GroupName1 ORDER BY 2 DESC
$$ LANGUAGE sql STABLE;

CREATE OR REPLACE FUNCTION STPChart_GoodsG1_BenefitFifo(__StartDate varchar, __EndDate varchar)
RETURNS TABLE (GroupName1 varchar, Benefit numeric, QtySell numeric) AS $$
    SELECT b.GroupName1, sum(b.Benefit), sum(b.QtySell) FROM FunChartGoodsBenefit(2, $1, $2) b GROUP BY b.GroupName1 ORDER BY 2 DESC
$$ LANGUAGE sql STABLE;

CREATE OR REPLACE FUNCTION STPChart_GoodsG2_BenefitAVG(__StartDate varchar, __EndDate varchar)
RETURNS TABLE (GroupName2 varchar, Benefit numeric, QtySell numeric) AS $$
    SELECT b.GroupName2, sum(b.Benefit), sum(b.QtySell) FROM FunChartGoodsBenefit(1, $1, $2) b GROUP BY b.GroupName2 ORDER BY 2 DESC
$$ LANGUAGE sql STABLE;

CREATE OR REPLACE FUNCTION STPChart_GoodsG2_BenefitFifo(__StartDate varchar, __EndDate varchar)
RETURNS TABLE (GroupName2 varchar, Benefit numeric, QtySell numeric) AS $$
    SELECT b.GroupName2, sum(b.Benefit), sum(b.QtySell) FROM FunChartGoodsBenefit(2, $1, $2) b GROUP BY b.GroupName2 ORDER BY 2 DESC
$$ LANGUAGE sql STABLE;

CREATE OR REPLACE FUNCTION STPChart_GoodsTop10BenefitAVG(__StartDate varchar, __EndDate varchar)
RETURNS TABLE (Title varchar, Benefit numeric, QtySell numeric) AS $$
    SELECT b.Title, b.Benefit, b.QtySell FROM FunChartGoodsBenefit(1, $1, $2) b ORDER BY b.Benefit DESC, b.Title LIMIT 10
$$ LANGUAGE sql STABLE;

CREATE OR REPLACE FUNCTION STPChart_GoodsTop10BenefitFifo(__StartDate varchar, __EndDate varchar)
RETURNS TABLE (Title varchar, Benefit numeric, QtySell numeric) AS $$
    SELECT b.Title, b.Benefit, b.QtySell FROM FunChartGoodsBenefit(2, $1, $2) b ORDER BY b.Benefit DESC, b.Title LIMIT 10
$$ LANGUAGE sql STABLE;

CREATE OR REPLACE FUNCTION STPChart_GoodsTop10QTY(__StartDate varchar, __EndDate varchar)
RETURNS TABLE (Title varchar, QtySell numeric, Benefit numeric) AS $$
    SELECT b.Title, b.QtySell, b.Benefit FROM FunChartGoodsBenefit(0, $1, $2) b ORDER BY b.QtySell DESC, b.Title LIMIT 10
$$ LANGUAGE sql STABLE;

-- The 20 customers with the most benefit (last purchase fee) and with the most sales.
CREATE OR REPLACE FUNCTION STPChart_Persons_BenefitLastFee(__StartDate varchar, __EndDate varchar)
RETURNS TABLE (CustomerName varchar, Profit numeric) AS $$
#variable_conflict use_column
BEGIN
    RETURN QUERY
    SELECT coalesce(c.Title, max(s.CustomerName))::varchar, sum(s.Amount - s.Cost)
    FROM FunChartSaleRows(0) s LEFT JOIN CodeMNGDWNTbl c ON c.AccountSysCode = s.FK_AccountSysCode
    WHERE s.InvoiceDate >= coalesce(nullif(__StartDate, ''), s.InvoiceDate) AND s.InvoiceDate <= coalesce(nullif(__EndDate, ''), s.InvoiceDate)
    GROUP BY s.FK_AccountSysCode, c.Title ORDER BY 2 DESC LIMIT 20;
END
$$ LANGUAGE plpgsql STABLE;

CREATE OR REPLACE FUNCTION STPChart_Persons_TotalSalePrice(__StartDate varchar, __EndDate varchar)
RETURNS TABLE (Title varchar, Amount numeric) AS $$
#variable_conflict use_column
BEGIN
    RETURN QUERY
    SELECT coalesce(c.Title, max(s.CustomerName))::varchar, sum(s.Amount)
    FROM FunChartSaleRows(0) s LEFT JOIN CodeMNGDWNTbl c ON c.AccountSysCode = s.FK_AccountSysCode
    WHERE s.InvoiceDate >= coalesce(nullif(__StartDate, ''), s.InvoiceDate) AND s.InvoiceDate <= coalesce(nullif(__EndDate, ''), s.InvoiceDate)
    GROUP BY s.FK_AccountSysCode, c.Title ORDER BY 2 DESC LIMIT 20;
END
$$ LANGUAGE plpgsql STABLE;

-- Sales, returns and net sales of each visitor between two Shamsi dates (the visitors' chart).
CREATE OR REPLACE FUNCTION STPListVisitorReport(__StartDate varchar, __EndDate varchar, FormCaption varchar DEFAULT '')
RETURNS TABLE (Title varchar, SalesAmount numeric, SalesReturnAmount numeric, NetSales numeric) AS $$
#variable_conflict use_column
BEGIN
    RETURN QUERY
    SELECT c.Title, coalesce(sum(s.Amount) FILTER (WHERE s.Type = 1), 0), coalesce(-sum(s.Amount) FILTER (WHERE s.Type = 3), 0),
           sum(s.Amount)
    FROM FunChartSaleRows(0) s JOIN CodeMNGDWNTbl c ON c.AccountSysCode = s.VisitorSysCode
    WHERE s.VisitorSysCode <> 0
      AND s.InvoiceDate >= coalesce(nullif(__StartDate, ''), s.InvoiceDate) AND s.InvoiceDate <= coalesce(nullif(__EndDate, ''), s.InvoiceDate)
    GROUP BY s.VisitorSysCode, c.Title ORDER BY 4 DESC, 1;
END
$$ LANGUAGE plpgsql STABLE;

-- ============================================================================ cheques

-- Received and issued cheques due in each month of this year, and what is left of them.
CREATE OR REPLACE FUNCTION STPChart_ChecksMonthly(DateType varchar)
RETURNS TABLE (Month integer, Title varchar, ReceiveCheck numeric, PayCheck numeric, Remain numeric) AS $$
#variable_conflict use_column
BEGIN
    RETURN QUERY
    WITH c AS (
        SELECT k.CheckDate AS ShamsiDate, k.CheckMiladiDate AS MiladiDate, d.AmmountIN - d.AmmountOUT AS InAmount, 0::numeric AS OutAmount
        FROM CheckInTBL k JOIN DocDetailTbl d ON d.Syscode = k.FK_DocSysCode
        UNION ALL
        SELECT k.CheckDate, k.CheckMiladiDate, 0, d.AmmountOUT - d.AmmountIN
        FROM CheckOutTBL k JOIN DocDetailTbl d ON d.Syscode = k.FK_DocSysCode)
    SELECT m, FunChartMonthTitle(m, DateType), coalesce(sum(c.InAmount), 0), coalesce(sum(c.OutAmount), 0),
           coalesce(sum(c.InAmount), 0) - coalesce(sum(c.OutAmount), 0)
    FROM generate_series(1, 12) m
    LEFT JOIN c ON FunChartYear(c.ShamsiDate, c.MiladiDate, DateType) = FunChartThisYear(NULL, DateType)
               AND FunChartMonth(c.ShamsiDate, c.MiladiDate, DateType) = m
    GROUP BY m ORDER BY m;
END
$$ LANGUAGE plpgsql STABLE;

-- ============================================================================ persons by place

CREATE OR REPLACE FUNCTION STPChart_State() RETURNS TABLE (State varchar, QTY bigint) AS $$
#variable_conflict use_column
BEGIN
    RETURN QUERY
    SELECT o.Ostan::varchar, count(*) FROM PersonTbl p JOIN TelBook t ON t.ID = p.ContactId
    JOIN OstanTbl o ON o.OstanCode = t.FK_IDOstan GROUP BY o.Ostan ORDER BY 2 DESC, 1;
END
$$ LANGUAGE plpgsql STABLE;

CREATE OR REPLACE FUNCTION STPChart_City() RETURNS TABLE (City varchar, QTY bigint) AS $$
#variable_conflict use_column
BEGIN
    RETURN QUERY
    SELECT c.Name::varchar, count(*) FROM PersonTbl p JOIN TelBook t ON t.ID = p.ContactId
    JOIN CityTbl c ON c.Code = t.FK_IDCity GROUP BY c.Name ORDER BY 2 DESC, 1;
END
$$ LANGUAGE plpgsql STABLE;

CREATE OR REPLACE FUNCTION STPChart_Zone() RETURNS TABLE (Zone varchar, QTY bigint) AS $$
#variable_conflict use_column
BEGIN
    RETURN QUERY
    SELECT z.Zone::varchar, count(*) FROM PersonTbl p JOIN TelBook t ON t.ID = p.ContactId
    JOIN ZoneTBL z ON z.ID = t.FK_Zone GROUP BY z.Zone ORDER BY 2 DESC, 1;
END
$$ LANGUAGE plpgsql STABLE;

-- ============================================================================ main dashboard

-- The tiles, in the order MainPageDashbord reads them: 0 banks' remain, 1 creditors, 2 debtors,
-- 3 value of the stock (remain at the last purchase fee), 4 costs and 5 sales of this month.
CREATE OR REPLACE FUNCTION STPDashbord_TileValue(ShamsiDate varchar, MiladiDate timestamp, DateType varchar)
RETURNS TABLE (Title varchar, Value numeric) AS $$
#variable_conflict use_column
DECLARE y varchar := FunChartThisYear(ShamsiDate, DateType);
        mo integer := FunChartMonth(ShamsiDate, coalesce(MiladiDate, LOCALTIMESTAMP), DateType);
BEGIN
    RETURN QUERY
    WITH r AS (SELECT c.AccountSysCode, c.FK_AccountSysCode0 AS g, sum(d.AmmountIN - d.AmmountOUT) AS remain
               FROM CodeMNGDWNTbl c JOIN DocDetailTbl d ON d.Fk_AccountSyscode = c.AccountSysCode
               GROUP BY c.AccountSysCode, c.FK_AccountSysCode0)
    SELECT t.Title, round(t.Value, 4) FROM (
        SELECT 0 AS n, 'BankRemain'::varchar AS Title, coalesce((SELECT sum(r.remain) FROM r WHERE r.g = 4), 0) AS Value
        UNION ALL SELECT 1, 'Creditors', coalesce((SELECT -sum(r.remain) FROM r WHERE r.g = 1 AND r.remain < 0), 0)
        UNION ALL SELECT 2, 'Debtors', coalesce((SELECT sum(r.remain) FROM r WHERE r.g = 1 AND r.remain > 0), 0)
        UNION ALL SELECT 3, 'StockRemain', coalesce((SELECT sum(v.Remain * FunInvoiceLastBuyFee(v.GoodSysCode)) FROM VWGoodSimpleRemain v WHERE v.Remain > 0), 0)
        UNION ALL SELECT 4, 'MonthCost', coalesce((SELECT sum(d.AmmountIN - d.AmmountOUT) FROM DocDetailTbl d
                                          JOIN DocTbl h ON h.SysCode = d.Fk_docSysCode
                                          JOIN CodeMNGDWNTbl c ON c.AccountSysCode = d.Fk_AccountSyscode AND c.FK_AccountSysCode0 = 3
                                          WHERE FunChartYear(h.DocDate, h.DocMiladiDate, DateType) = y
                                            AND FunChartMonth(h.DocDate, h.DocMiladiDate, DateType) = mo), 0)
        UNION ALL SELECT 5, 'MonthSales', coalesce((SELECT sum(s.Amount) FROM FunChartSaleRows(0) s
                                           WHERE FunChartYear(s.InvoiceDate, s.InvoiceMiladiDate, DateType) = y
                                             AND FunChartMonth(s.InvoiceDate, s.InvoiceMiladiDate, DateType) = mo), 0)
    ) t ORDER BY t.n;
END
$$ LANGUAGE plpgsql STABLE;

-- Sales (Type 1) or returns (Type 3) of each day of this month.
CREATE OR REPLACE FUNCTION FunDashbordDaily(SaleType integer, ShamsiDate varchar, MiladiDate timestamp, DateType varchar)
RETURNS TABLE (Day integer, Amount numeric) AS $$
#variable_conflict use_column
DECLARE y varchar := FunChartThisYear(ShamsiDate, DateType);
        mo integer := FunChartMonth(ShamsiDate, coalesce(MiladiDate, LOCALTIMESTAMP), DateType);
BEGIN
    RETURN QUERY
    SELECT dd, coalesce(abs(sum(s.Amount)), 0)
    FROM generate_series(1, 31) dd
    LEFT JOIN FunChartSaleRows(0) s ON s.Type = SaleType
         AND FunChartYear(s.InvoiceDate, s.InvoiceMiladiDate, DateType) = y
         AND FunChartMonth(s.InvoiceDate, s.InvoiceMiladiDate, DateType) = mo
         AND (CASE WHEN lower(coalesce(DateType, 'shamsi')) = 'miladi' THEN extract(day FROM coalesce(s.InvoiceMiladiDate, FunShamsiToMiladi(s.InvoiceDate)))::integer
                   ELSE split_part(s.InvoiceDate, '/', 3)::integer END) = dd
    GROUP BY dd ORDER BY dd;
END
$$ LANGUAGE plpgsql STABLE;

CREATE OR REPLACE FUNCTION STPDashbord_SalesDailyCurrentMonth(ShamsiDate varchar, MiladiDate timestamp, DateType varchar)
RETURNS TABLE (Day integer, Amount numeric) AS $$
    SELECT * FROM FunDashbordDaily(1, $1, $2, $3)
$$ LANGUAGE sql STABLE;

CREATE OR REPLACE FUNCTION STPDashbord_SalesReturnDailyCurrentMonth(ShamsiDate varchar, MiladiDate timestamp, DateType varchar)
RETURNS TABLE (Day integer, Amount numeric) AS $$
    SELECT * FROM FunDashbordDaily(3, $1, $2, $3)
$$ LANGUAGE sql STABLE;

-- Net sales of each visitor this month and its share of all the month's sales, in percent.
CREATE OR REPLACE FUNCTION STPDashbord_SalseMonthlyVisitor(userSecLevel integer, ShamsiDate varchar, MiladiDate timestamp, DateType varchar)
RETURNS TABLE (Title varchar, Amount numeric, Per numeric) AS $$
#variable_conflict use_column
DECLARE y varchar := FunChartThisYear(ShamsiDate, DateType);
        mo integer := FunChartMonth(ShamsiDate, coalesce(MiladiDate, LOCALTIMESTAMP), DateType);
BEGIN
    RETURN QUERY
    WITH s AS (SELECT x.VisitorSysCode, sum(x.Amount) AS Amount FROM FunChartSaleRows(0) x
               WHERE x.VisitorSysCode <> 0 AND FunChartYear(x.InvoiceDate, x.InvoiceMiladiDate, DateType) = y
                 AND FunChartMonth(x.InvoiceDate, x.InvoiceMiladiDate, DateType) = mo
               GROUP BY x.VisitorSysCode)
    SELECT c.Title, s.Amount, round(100 * s.Amount / nullif((SELECT sum(t.Amount) FROM s t), 0), 2)
    FROM s JOIN CodeMNGDWNTbl c ON c.AccountSysCode = s.VisitorSysCode
    WHERE c.SecurLevel <= coalesce(userSecLevel, 0)
    ORDER BY s.Amount DESC;
END
$$ LANGUAGE plpgsql STABLE;

-- ============================================================================ reminders

-- Each step a reminder took: who sent it to whom with what note, when, and when the next step
-- followed it.
CREATE TABLE IF NOT EXISTS ScaduleCircuitTbl (
    ID               serial        PRIMARY KEY,
    FK_ScaduleSysCode integer      NOT NULL,
    SenderUserID     integer       NOT NULL,
    ReceiveUserID    integer       NOT NULL,
    Comment          varchar(4000),
    ShamsiSysDate    varchar(10),
    FollowShamsiDate varchar(10)
);

CREATE OR REPLACE FUNCTION STPGetScadule(SysCode integer)
RETURNS TABLE (DateS varchar, TimeS timestamp, Title varchar, Comment varchar, UserID integer,
               SendName varchar, ReceiveUserID integer, RecevieName varchar, DocCode integer, FK_PersonID integer,
               PersonName varchar, FK_GoodSysCode integer, GoodName varchar, SysDate timestamp, ShamsiSysDate varchar,
               Finished boolean, FinishSysDate timestamp, FinishShamsiDate varchar, FinishUserId integer,
               IsForward boolean, Viwed boolean) AS $$
#variable_conflict use_column
BEGIN
    RETURN QUERY
    SELECT s.DateS, s.TimeS, s.Title, s.Comment, s.UserID, su.UName, s.ReceiveUserID, ru.UName, s.DocCode,
           s.FK_PersonID, p.Title, s.FK_GoodSysCode, g.Title::varchar, s.SysDate, s.ShamsiSysDate, s.Finished,
           s.FinishSysDate, s.FinishShamsiDate, s.FinishUserId, s.IsForward, s.Viwed
    FROM ScaduleTbl s
    LEFT JOIN Users su ON su.UID = s.UserID
    LEFT JOIN Users ru ON ru.UID = s.ReceiveUserID
    LEFT JOIN CodeMNGDWNTbl p ON p.AccountSysCode = s.FK_PersonID
    LEFT JOIN StockTbl g ON g.GoodSysCode = s.FK_GoodSysCode
    WHERE s.SysCode = STPGetScadule.SysCode;
END
$$ LANGUAGE plpgsql STABLE;

-- Saves a new reminder (SysCode 0) or changes one; forwarding or finishing it closes its last
-- step and adds the new one. SysCode comes back.
CREATE OR REPLACE FUNCTION STPSaveScadule(Comment varchar, TimeS timestamp, DateS varchar, UserID integer, DocCode integer,
    Title varchar, Finished boolean, SysDate timestamp, ShamsiSysDate varchar, FK_PersonID integer, FK_GoodSysCode integer,
    ReceiveUserID integer, FinishSysDate timestamp, FinishShamsiDate varchar, FinishUserId integer, IsForward boolean,
    INOUT SysCode integer) AS $$
#variable_conflict use_variable
DECLARE step boolean := coalesce(IsForward, false) OR coalesce(Finished, false);
BEGIN
    IF coalesce(SysCode, 0) = 0 OR NOT EXISTS (SELECT 1 FROM ScaduleTbl s WHERE s.SysCode = STPSaveScadule.SysCode) THEN
        INSERT INTO ScaduleTbl (DateS, TimeS, Title, Comment, UserID, ReceiveUserID, DocCode, FK_PersonID, FK_GoodSysCode,
                                SysDate, ShamsiSysDate, Finished, FinishSysDate, FinishShamsiDate, FinishUserId, IsForward)
        VALUES (DateS, TimeS, Title, Comment, UserID, ReceiveUserID, coalesce(DocCode, 0), coalesce(FK_PersonID, 0),
                coalesce(FK_GoodSysCode, 0), coalesce(SysDate, LOCALTIMESTAMP), ShamsiSysDate, coalesce(Finished, false),
                CASE WHEN Finished THEN FinishSysDate END, CASE WHEN Finished THEN FinishShamsiDate END,
                CASE WHEN Finished THEN coalesce(FinishUserId, 0) ELSE 0 END, coalesce(IsForward, false))
        RETURNING ScaduleTbl.SysCode INTO SysCode;
        step := true;
    ELSE
        UPDATE ScaduleTbl s SET DateS = STPSaveScadule.DateS, TimeS = STPSaveScadule.TimeS,
            Title = coalesce(STPSaveScadule.Title, s.Title), Comment = STPSaveScadule.Comment,
            ReceiveUserID = STPSaveScadule.ReceiveUserID, DocCode = coalesce(STPSaveScadule.DocCode, 0),
            FK_PersonID = coalesce(STPSaveScadule.FK_PersonID, 0), FK_GoodSysCode = coalesce(STPSaveScadule.FK_GoodSysCode, 0),
            Finished = coalesce(STPSaveScadule.Finished, false), IsForward = coalesce(STPSaveScadule.IsForward, false),
            FinishSysDate = CASE WHEN STPSaveScadule.Finished THEN STPSaveScadule.FinishSysDate END,
            FinishShamsiDate = CASE WHEN STPSaveScadule.Finished THEN STPSaveScadule.FinishShamsiDate END,
            FinishUserId = CASE WHEN STPSaveScadule.Finished THEN coalesce(STPSaveScadule.FinishUserId, 0) ELSE 0 END,
            UserID = CASE WHEN step THEN STPSaveScadule.UserID ELSE s.UserID END,
            Viwed = CASE WHEN step THEN false ELSE s.Viwed END
        WHERE s.SysCode = STPSaveScadule.SysCode;
        IF step THEN
            UPDATE ScaduleCircuitTbl c SET FollowShamsiDate = STPSaveScadule.ShamsiSysDate
            WHERE c.FK_ScaduleSysCode = STPSaveScadule.SysCode AND c.FollowShamsiDate IS NULL;
        ELSE
            UPDATE ScaduleCircuitTbl c SET ReceiveUserID = STPSaveScadule.ReceiveUserID, Comment = STPSaveScadule.Comment
            WHERE c.ID = (SELECT max(x.ID) FROM ScaduleCircuitTbl x WHERE x.FK_ScaduleSysCode = STPSaveScadule.SysCode);
        END IF;
    END IF;
    IF step THEN
        INSERT INTO ScaduleCircuitTbl (FK_ScaduleSysCode, SenderUserID, ReceiveUserID, Comment, ShamsiSysDate)
        VALUES (SysCode, UserID, ReceiveUserID, Comment, ShamsiSysDate);
    END IF;
END
$$ LANGUAGE plpgsql;

CREATE OR REPLACE FUNCTION STPDeleteScadule(SysCode integer) RETURNS void AS $$
    DELETE FROM ScaduleCircuitTbl c WHERE c.FK_ScaduleSysCode = $1;
    DELETE FROM ScaduleTbl s WHERE s.SysCode = $1
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION STPSetViewedScadule(SysCode integer) RETURNS void AS $$
    UPDATE ScaduleTbl s SET Viwed = true WHERE s.SysCode = $1
$$ LANGUAGE sql;

-- The reminders one user sent (userId), or received (ReceiveUserID; none given: the user of the
-- connection) up to MaxDate; Today: those due on MaxDate (today) whether finished or not; All:
-- every user's, of the Finished state unless no user is named at all.
DROP FUNCTION IF EXISTS STPListScadule(integer, boolean, boolean, varchar, integer, boolean, boolean);
CREATE OR REPLACE FUNCTION STPListScadule(userId integer DEFAULT 0, Finished boolean DEFAULT false, NotViwed boolean DEFAULT false,
    MaxDate varchar DEFAULT NULL, ReceiveUserID integer DEFAULT NULL, "all" boolean DEFAULT false, Today boolean DEFAULT false)
RETURNS TABLE (SysCode integer, DateS varchar, TimeS timestamp, Title varchar, Comment varchar, SendName varchar,
               RecevieName varchar, PersonName varchar, GoodName varchar, IsFinished boolean, Viwed boolean,
               IsForward boolean, ShamsiSysDate varchar, FinishShamsiDate varchar) AS $$
#variable_conflict use_column
DECLARE sender integer := coalesce(userId, 0);
        receiver integer := CASE WHEN coalesce(userId, 0) = 0 THEN coalesce(ReceiveUserID, FunUserId()) ELSE coalesce(ReceiveUserID, 0) END;
BEGIN
    RETURN QUERY
    SELECT s.SysCode, s.DateS, s.TimeS, s.Title, s.Comment, su.UName, ru.UName, p.Title,
           g.Title::varchar, s.Finished, s.Viwed, s.IsForward, s.ShamsiSysDate, s.FinishShamsiDate
    FROM ScaduleTbl s
    LEFT JOIN Users su ON su.UID = s.UserID
    LEFT JOIN Users ru ON ru.UID = s.ReceiveUserID
    LEFT JOIN CodeMNGDWNTbl p ON p.AccountSysCode = s.FK_PersonID
    LEFT JOIN StockTbl g ON g.GoodSysCode = s.FK_GoodSysCode
    WHERE CASE
            WHEN coalesce(STPListScadule."all", false) THEN sender = 0 AND receiver = 0 OR s.Finished = coalesce(STPListScadule.Finished, false)
            WHEN coalesce(STPListScadule.Today, false) THEN s.ReceiveUserID = receiver AND s.DateS = coalesce(MaxDate, s.DateS)
            WHEN sender <> 0 THEN s.UserID = sender AND s.Finished = coalesce(STPListScadule.Finished, false)
            ELSE s.ReceiveUserID = receiver AND s.Finished = coalesce(STPListScadule.Finished, false)
                 AND (s.Finished OR s.DateS <= coalesce(MaxDate, s.DateS))
          END
      AND (NOT coalesce(NotViwed, false) OR NOT s.Viwed)
    ORDER BY s.DateS, s.TimeS, s.SysCode;
END
$$ LANGUAGE plpgsql STABLE;

CREATE OR REPLACE FUNCTION STPListScaduleCircuit(SysCode integer)
RETURNS TABLE (Sender varchar, Recever varchar, ShamsiSysDate varchar, FollowShamsiDate varchar, Comment varchar) AS $$
    SELECT coalesce(su.UName, '')::varchar, coalesce(ru.UName, '')::varchar, coalesce(c.ShamsiSysDate, '')::varchar, c.FollowShamsiDate, c.Comment
    FROM ScaduleCircuitTbl c
    LEFT JOIN Users su ON su.UID = c.SenderUserID
    LEFT JOIN Users ru ON ru.UID = c.ReceiveUserID
    WHERE c.FK_ScaduleSysCode = $1 ORDER BY c.ID
$$ LANGUAGE sql STABLE;

-- ============================================================================ every saved layout

CREATE OR REPLACE FUNCTION GetAllGridLayouts() RETURNS TABLE (id integer, FKID integer, LayoutName varchar) AS $$
    SELECT l.ID, l.FKID, l.LayoutName FROM GridLayoutTBL l ORDER BY l.FKID, l.ID
$$ LANGUAGE sql STABLE;

CREATE OR REPLACE FUNCTION GetAllPrintLayouts() RETURNS TABLE (id integer, FKID integer, LayoutName varchar) AS $$
    SELECT l.ID, l.FKID, l.LayoutName FROM PrintLayoutTBL l ORDER BY l.FKID, l.ID
$$ LANGUAGE sql STABLE;

CREATE OR REPLACE FUNCTION GetAllFilterLayouts() RETURNS TABLE (SysCode integer, LayoutId integer, DisplayText varchar) AS $$
    SELECT f.SysCode, f.LayoutId, f.DisplayText FROM GridLayoutFilterTBL f ORDER BY f.LayoutId, f.SysCode
$$ LANGUAGE sql STABLE;

-- ============================================================================ currencies

-- The foreign currencies the settings may choose (Currency): a title, its sign and the culture
-- whose number format shows its amounts.
CREATE TABLE IF NOT EXISTS CurrencySignTbl (
    ID          serial       PRIMARY KEY,
    Title       varchar(100) NOT NULL,
    Name        varchar(20)  NOT NULL,
    CultureName varchar(20)  NOT NULL
);
INSERT INTO CurrencySignTbl (ID, Title, Name, CultureName) VALUES
    (1, 'US Dollar', '$', 'en-US'),
    (2, 'Euro', '€', 'de-DE'),
    (3, 'UAE Dirham', 'AED', 'ar-AE')
ON CONFLICT (ID) DO NOTHING;
DO $$ BEGIN
    PERFORM setval(pg_get_serial_sequence('currencysigntbl', 'id'), greatest((SELECT max(ID) FROM CurrencySignTbl), 1));
END $$;

CREATE OR REPLACE FUNCTION STPListCurrencySign() RETURNS SETOF CurrencySignTbl AS $$
    SELECT * FROM CurrencySignTbl ORDER BY ID
$$ LANGUAGE sql STABLE;

CREATE OR REPLACE FUNCTION STPGetCurrencyName(CurrencyID integer) RETURNS TABLE (CultureName varchar) AS $$
    SELECT c.CultureName FROM CurrencySignTbl c WHERE c.ID = $1
$$ LANGUAGE sql STABLE;

CREATE OR REPLACE FUNCTION STPGetCurrencySign(CurrencyID integer) RETURNS TABLE (Name varchar) AS $$
    SELECT c.Name FROM CurrencySignTbl c WHERE c.ID = $1
$$ LANGUAGE sql STABLE;

-- The currencies an invoice may be written in: the three the settings chose (Program.currencysign1-3).
CREATE OR REPLACE FUNCTION STPListCurrencyName(CurrencyID1 integer, CurrencyID2 integer, CurrencyID3 integer)
RETURNS TABLE (ID integer, Name varchar, Title varchar) AS $$
    SELECT c.ID, c.Name, c.Title FROM CurrencySignTbl c WHERE c.ID IN ($1, $2, $3)
    ORDER BY CASE c.ID WHEN $1 THEN 1 WHEN $2 THEN 2 ELSE 3 END
$$ LANGUAGE sql STABLE;

-- Other databases of this company (older fiscal years) the settings list by name.
CREATE TABLE IF NOT EXISTS OldDBNameTbl (
    ID     serial       PRIMARY KEY,
    DBName varchar(200) NOT NULL,
    Title  varchar(200) NOT NULL DEFAULT ''
);

CREATE OR REPLACE FUNCTION STPListOldDBName() RETURNS SETOF OldDBNameTbl AS $$
    SELECT * FROM OldDBNameTbl ORDER BY ID
$$ LANGUAGE sql STABLE;
COMMENT ON FUNCTION STPListOldDBName() IS 'base table: OldDBNameTbl';

-- ============================================================================ grids

-- The program's log between two dates (OtherReport).
CREATE OR REPLACE FUNCTION STPReportLogsByDate(__StartDate varchar, __EndDate varchar)
RETURNS TABLE (ID integer, LogDate timestamp, ShamsiDate varchar, UName varchar, Action integer, Source varchar, Comment varchar) AS $$
    SELECT l.ID, l.LogDate, FunMiladiToShamsiDate(l.LogDate), coalesce(u.UName, '')::varchar, l.Action, l.Source, l.Comment
    FROM UserLogs l LEFT JOIN Users u ON u.UID = l.UserId
    WHERE FunMiladiToShamsiDate(l.LogDate) BETWEEN coalesce(nullif($1, ''), '0000/00/00') AND coalesce(nullif($2, ''), '9999/99/99')
    ORDER BY l.LogDate, l.ID
$$ LANGUAGE sql STABLE;

-- Every user's reminders due between two dates (OtherReport).
CREATE OR REPLACE FUNCTION STPReportScaduleByDate(__StartDate varchar, __EndDate varchar)
RETURNS TABLE (SysCode integer, DateS varchar, TimeS timestamp, Title varchar, Comment varchar, SendName varchar,
               RecevieName varchar, Finished boolean, Viwed boolean) AS $$
    SELECT s.SysCode, s.DateS, s.TimeS, s.Title, s.Comment, coalesce(su.UName, '')::varchar, coalesce(ru.UName, '')::varchar,
           s.Finished, s.Viwed
    FROM ScaduleTbl s LEFT JOIN Users su ON su.UID = s.UserID LEFT JOIN Users ru ON ru.UID = s.ReceiveUserID
    WHERE s.DateS BETWEEN coalesce(nullif($1, ''), '0000/00/00') AND coalesce(nullif($2, ''), '9999/99/99')
    ORDER BY s.DateS, s.TimeS, s.SysCode
$$ LANGUAGE sql STABLE;

-- Costs, sales and benefit (last purchase fee) of each month of a year (none: this year), for
-- printing (PrintReport).
CREATE OR REPLACE FUNCTION STPReportMonthlySummary(Year varchar DEFAULT NULL)
RETURNS TABLE (Month integer, Title varchar, Cost numeric, SalesAmount numeric, SalesReturnAmount numeric, Benefit numeric) AS $$
#variable_conflict use_column
BEGIN
    Year := coalesce(nullif(Year, ''), FunChartThisYear(NULL, 'shamsi'));
    RETURN QUERY
    SELECT c.Month, c.Title, c.Amount, s.SalesAmount, s.SalesReturnAmount, b.Sood
    FROM STPChart_CostMonthly(Year, 'shamsi') c
    JOIN (SELECT m AS Month, coalesce(sum(x.Amount) FILTER (WHERE x.Type = 1), 0) AS SalesAmount,
                 coalesce(-sum(x.Amount) FILTER (WHERE x.Type = 3), 0) AS SalesReturnAmount
          FROM generate_series(1, 12) m
          LEFT JOIN FunChartSaleRows(0) x ON substr(x.InvoiceDate, 1, 4) = Year AND FunChartMonth(x.InvoiceDate, NULL, 'shamsi') = m
          GROUP BY m) s ON s.Month = c.Month
    JOIN FunChartSoodYear(0, Year, 'shamsi') b ON b.Month = c.Month
    ORDER BY c.Month;
END
$$ LANGUAGE plpgsql STABLE;

-- The year the printed summary asks for.
INSERT INTO ParameterInfoTBL (StpName, ParameterName, ParameterValue, ParameterEditor, Description)
VALUES ('STPReportMonthlySummary', 'year', NULL, '', 'Year')
ON CONFLICT (StpName, ParameterName) DO NOTHING;

INSERT INTO GridInfos (ID, RefrenceName, DisplayName, StpName) VALUES
    (500, 'ScaduleList', 'Reminders', 'STPListScadule'),
    (501, 'GetParamPersonCMBLoockupGrid', 'Persons', ''),
    (502, 'GetParamGoodCMBLoockupGrid', 'Goods', ''),
    (510, 'OtherReport', 'Program log by date', 'STPReportLogsByDate'),
    (511, 'OtherReport', 'Reminders by date', 'STPReportScaduleByDate'),
    (520, 'PrintReport', 'Monthly costs, sales and benefit', 'STPReportMonthlySummary')
ON CONFLICT (ID) DO NOTHING;
UPDATE GridInfos SET PrintOutPut = true WHERE ID = 520 AND NOT PrintOutPut;

-- The invoice form's lookups, which the reminder form uses too (unless the invoices' rows hold them).
INSERT INTO GridInfos (ID, RefrenceName, DisplayName, StpName)
SELECT v.ID, v.RefrenceName, v.DisplayName, '' FROM (VALUES (503, 'FactorAccountCMBLoockupGrid', 'Persons'),
                                                            (504, 'FactorGoodCMBLoockupGrid', 'Goods')) v (ID, RefrenceName, DisplayName)
WHERE NOT EXISTS (SELECT 1 FROM GridInfos g WHERE lower(g.RefrenceName) = lower(v.RefrenceName) OR g.ID = v.ID);

-- A grid layout that shows the fields Columns names (comma separated), in that order, under
-- their names (the grid hides the columns a layout does not name).
CREATE OR REPLACE FUNCTION FunGridLayoutOfColumns(Columns varchar) RETURNS bytea AS $$
    SELECT convert_to('<GridLayout>' || string_agg(format('<Column FieldName="%s" Caption="%s" VisibleIndex="%s" Width="100" />', c, c, n - 1), '' ORDER BY n)
                      || '</GridLayout>', 'UTF8')
    FROM unnest(string_to_array($1, ',')) WITH ORDINALITY AS x (c, n)
$$ LANGUAGE sql IMMUTABLE;

-- The default layout of each grid: the columns its rows have (the lookups: those of the persons'
-- and goods' lists they show).
INSERT INTO GridLayoutTBL (FKID, LayoutName, Layout, DefaultLayout, PrimaryLayout)
SELECT g.ID, g.DisplayName, FunGridLayoutOfColumns(v.Columns), true, true
FROM (VALUES (500, 'DateS,TimeS,Title,Comment,SendName,RecevieName,PersonName,GoodName,IsFinished,Viwed,IsForward'),
             (501, 'Code,Title,GroupName1,Mobile,Remain'),
             (502, 'Code,Title,FstUnit,GroupName1,Remain'),
             (503, 'Code,Title,GroupName1,Mobile,Remain'),
             (504, 'Code,Title,FstUnit,GroupName1,Remain'),
             (510, 'ShamsiDate,LogDate,UName,Action,Source,Comment'),
             (511, 'DateS,TimeS,Title,Comment,SendName,RecevieName,Finished,Viwed'),
             (520, 'Title,Cost,SalesAmount,SalesReturnAmount,Benefit')) v (ID, Columns)
JOIN GridInfos g ON g.ID = v.ID
WHERE NOT EXISTS (SELECT 1 FROM GridLayoutTBL l WHERE l.FKID = g.ID);
