-- Invoices, pricing and distribution: the lists the invoice forms read and add to by name.
-- InvoiceCostTbl holds the kinds of invoice costs (InvoiceCostListForm, the cost cap of
-- InvoiceBenefitAndCost.GetPercent); InvoiceReturnResonTBL the reasons an invoice is returned
-- for (InvoiceStatus, InvoiceReturnResonsForm); CarTBL the distribution cars (AddCarForm).

CREATE TABLE IF NOT EXISTS InvoiceCostTbl (
    SysCode     serial         PRIMARY KEY,
    Title       varchar(200)   NOT NULL,
    Sign        integer        NOT NULL DEFAULT 1,
    CostPersent numeric(18, 4) NOT NULL DEFAULT 0
);

CREATE TABLE IF NOT EXISTS InvoiceReturnResonTBL (
    ID    serial       PRIMARY KEY,
    Title varchar(200) NOT NULL
);

CREATE TABLE IF NOT EXISTS CarTBL (
    ID    serial       PRIMARY KEY,
    Title varchar(200) NOT NULL
);

CREATE OR REPLACE FUNCTION STPListInvoiceCosts()
RETURNS TABLE (SysCode integer, Title varchar, Sign integer, CostPersent numeric) AS $$
    SELECT c.SysCode, c.Title, c.Sign, c.CostPersent FROM InvoiceCostTbl c ORDER BY c.SysCode;
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION STPListCar()
RETURNS TABLE (ID integer, Title varchar) AS $$
    SELECT c.ID, c.Title FROM CarTBL c ORDER BY c.Title;
$$ LANGUAGE sql;
COMMENT ON FUNCTION STPListInvoiceCosts() IS 'base table: InvoiceCostTbl';
