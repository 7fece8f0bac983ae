-- Fiscal years (FiscalYearCls, CreateNewFiscalYear, AppVar.GetFinancialYearInfo). The columns keep
-- this order: CreateNewFiscalYear inserts without a column list.
CREATE TABLE IF NOT EXISTS FinancialYear (
    Id              smallint     PRIMARY KEY,
    Title           varchar(100) NOT NULL,
    StartDateShamsi varchar(10)  NOT NULL,
    StartDateMiladi timestamp    NOT NULL,
    EndDateShamsi   varchar(10)  NOT NULL,
    EndDateMiladi   timestamp    NOT NULL,
    RegisterDate    timestamp    NOT NULL DEFAULT LOCALTIMESTAMP(3),
    Active          boolean      NOT NULL DEFAULT true
);

-- Year 1; the first run of the program (FiscalYearCls.SetupDatesForFirstTime) sets its dates.
INSERT INTO FinancialYear (Id, Title, StartDateShamsi, StartDateMiladi, EndDateShamsi, EndDateMiladi, RegisterDate, Active)
VALUES (1, '1405', '1405/01/01', '2026-03-21', '1405/12/29', '2027-03-20', LOCALTIMESTAMP(3), true)
ON CONFLICT (Id) DO NOTHING;
