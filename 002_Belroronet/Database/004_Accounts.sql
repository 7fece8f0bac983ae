-- The chart of accounts a new database starts with, and the account settings start-up requires
-- (AppVar.SetAccounts). Account groups (CodeMNGUPTbl, AccountCls.CSTAcountCode0: 1 persons, 3 costs,
-- 4 banks and 5 cash as ChartsProvider and DataProvider query them) hold the
-- accounts (CodeMNGDWNTbl, AccountCls.AccountCode); the ledger (Accounts) holds the main (Type 1)
-- and the moein (Type 2) accounts, whose AccountId is their Code. The eleven accounts that the
-- /firsttime switch makes (DataBaseSetting.CreateAccounts) are left to it.
CREATE TABLE IF NOT EXISTS AccountType (
    ID    integer      PRIMARY KEY,
    Title varchar(100) NOT NULL
);
INSERT INTO AccountType (ID, Title) VALUES (1, 'کل'), (2, 'معین'), (3, 'تفصیلی') ON CONFLICT (ID) DO NOTHING;

CREATE TABLE IF NOT EXISTS CodeMNGUPTbl (
    AccountSysCode0 integer      PRIMARY KEY,
    Title           varchar(200) NOT NULL,
    IsTafsilGroup   boolean      NOT NULL DEFAULT true
);

-- Kind of an account group (AccountUpCls.AccountKind: 1 permanent, 2 temporary, 3 memorandum);
-- Private groups keep their accounts in their own forms (persons, banks ...).
ALTER TABLE CodeMNGUPTbl ADD COLUMN IF NOT EXISTS Kind integer NOT NULL DEFAULT 1;
ALTER TABLE CodeMNGUPTbl ADD COLUMN IF NOT EXISTS Private boolean NOT NULL DEFAULT false;

CREATE TABLE IF NOT EXISTS CodeMNGDWNTbl (
    AccountSysCode     serial         PRIMARY KEY,
    FK_AccountSysCode0 integer        NOT NULL REFERENCES CodeMNGUPTbl (AccountSysCode0),
    Title              varchar(200)   NOT NULL,
    CreditLimit        numeric(28, 4) NOT NULL DEFAULT 0,
    SecurLevel         integer        NOT NULL DEFAULT 0,
    BedehkarOnly       boolean        NOT NULL DEFAULT false,
    IsUpdate           boolean        NOT NULL DEFAULT true
);

CREATE TABLE IF NOT EXISTS DeletedCodeMNGDWNTbl (
    AccountSysCode integer PRIMARY KEY,
    DeleteOnServer boolean NOT NULL DEFAULT false
);

CREATE TABLE IF NOT EXISTS Accounts (
    AccountId          serial       PRIMARY KEY,
    ParentAccountRef   integer      NOT NULL DEFAULT 0,
    Type               integer      NOT NULL REFERENCES AccountType (ID),
    Code               integer      NOT NULL,
    Title              varchar(200) NOT NULL,
    IsActive           boolean      NOT NULL DEFAULT true,
    lock               boolean      NOT NULL DEFAULT false,
    Balance            integer      NOT NULL DEFAULT 0,
    SecurLevel         integer      NOT NULL DEFAULT 0,
    Has_MNGDWN         boolean      NOT NULL DEFAULT false,
    Fk_AccoutnSysCode  integer,
    Fk_AccoutnSysCode0 integer,
    IsTemp             boolean      NOT NULL DEFAULT false
);

INSERT INTO CodeMNGUPTbl (AccountSysCode0, Title) VALUES
    (1, 'اشخاص'),
    (2, 'کالا'),
    (3, 'هزینه ها'),
    (4, 'بانک'),
    (5, 'صندوق'),
    (6, 'اسناد دریافتنی'),
    (7, 'اسناد پرداختنی'),
    (8, 'اقساط دریافتنی'),
    (9, 'فروش'),
    (10, 'خرید'),
    (11, 'برگشت از فروش'),
    (12, 'برگشت از خرید'),
    (13, 'جاری شرکا'),
    (14, 'درآمدها'),
    (15, 'سایر')
ON CONFLICT (AccountSysCode0) DO NOTHING;
-- The built-in groups whose accounts their own forms and documents make.
UPDATE CodeMNGUPTbl SET Private = true WHERE AccountSysCode0 IN (1, 2, 3, 4, 6, 7, 8, 9, 10, 11, 12) AND NOT Private;

INSERT INTO Accounts (AccountId, ParentAccountRef, Type, Code, Title) VALUES
    (1, 0, 1, 1, 'دارایی های جاری'),
    (2, 0, 1, 2, 'دارایی های غیر جاری'),
    (3, 0, 1, 3, 'بدهی ها'),
    (4, 0, 1, 4, 'حقوق صاحبان سرمایه'),
    (5, 0, 1, 5, 'درآمدها'),
    (6, 0, 1, 6, 'هزینه ها'),
    (10, 1, 2, 10, 'حساب های دریافتنی'),
    (11, 1, 2, 11, 'اسناد دریافتنی'),
    (12, 1, 2, 12, 'اسناد در جریان وصول'),
    (13, 1, 2, 13, 'صندوق'),
    (14, 1, 2, 14, 'بانک'),
    (15, 1, 2, 15, 'اقساط دریافتنی'),
    (16, 1, 2, 16, 'مالیات بر ارزش افزوده خرید'),
    (17, 1, 2, 17, 'عوارض خرید'),
    (18, 1, 2, 18, 'انتقال به انبار'),
    (19, 1, 2, 19, 'انتقال از انبار'),
    (20, 2, 2, 20, 'دارایی های ثابت'),
    (30, 3, 2, 30, 'حساب های پرداختنی'),
    (31, 3, 2, 31, 'اسناد پرداختنی'),
    (32, 3, 2, 32, 'مالیات بر ارزش افزوده فروش'),
    (33, 3, 2, 33, 'عوارض فروش'),
    (34, 3, 2, 34, 'سایر حساب ها'),
    (40, 4, 2, 40, 'جاری شرکا'),
    (41, 4, 2, 41, 'خلاصه سود و زیان'),
    (50, 5, 2, 50, 'فروش'),
    (51, 5, 2, 51, 'برگشت از فروش'),
    (52, 5, 2, 52, 'تخفیفات فروش'),
    (53, 5, 2, 53, 'سایر درآمدها'),
    (54, 5, 2, 54, 'درآمد اقساط'),
    (55, 6, 2, 55, 'خرید'),
    (56, 6, 2, 56, 'برگشت از خرید'),
    (57, 6, 2, 57, 'تخفیفات خرید'),
    (58, 6, 2, 58, 'هزینه های عمومی'),
    (61, 1, 2, 61, 'تنخواه گردان'),
    (75, 1, 2, 75, 'موجودی کالا'),
    (106, 4, 2, 106, 'سرمایه اولیه'),
    (107, 4, 2, 107, 'افزایش یا کاهش سرمایه'),
    (108, 4, 2, 108, 'اندوخته قانونی'),
    (109, 4, 2, 109, 'برداشت'),
    (110, 4, 2, 110, 'سهم سود و زیان'),
    (111, 4, 2, 111, 'سود و زیان انباشته'),
    (115, 5, 2, 115, 'درآمد فروش خدمات'),
    (116, 5, 2, 116, 'درآمد برگشت از خرید خدمات'),
    (117, 5, 2, 117, 'اضافات کالا'),
    (118, 5, 2, 118, 'درآمد حمل کالا'),
    (122, 5, 2, 122, 'درآمد افزایش نرخ ارز'),
    (151, 6, 2, 151, 'کسورات کالا'),
    (158, 6, 2, 158, 'کارمزد بانکی'),
    (159, 6, 2, 159, 'هزینه افزایش نرخ ارز')
ON CONFLICT (AccountId) DO NOTHING;

SELECT setval(pg_get_serial_sequence('accounts', 'accountid'), greatest(1000, (SELECT max(AccountId) FROM Accounts)));

INSERT INTO CodeMNGDWNTbl (AccountSysCode, FK_AccountSysCode0, Title) VALUES
    (1, 6, 'اسناد در جریان وصول'),
    (2, 15, 'مالیات بر ارزش افزوده فروش'),
    (3, 15, 'مالیات بر ارزش افزوده خرید'),
    (4, 15, 'عوارض فروش'),
    (5, 15, 'عوارض خرید'),
    (6, 14, 'تخفیفات فروش'),
    (7, 15, 'تخفیفات خرید'),
    (8, 13, 'خلاصه سود و زیان'),
    (9, 2, 'موجودی کالا'),
    (10, 14, 'درآمد فروش خدمات'),
    (11, 14, 'درآمد برگشت از خرید خدمات'),
    (12, 14, 'اضافات کالا'),
    (13, 14, 'درآمد حمل کالا'),
    (14, 14, 'درآمد افزایش نرخ ارز'),
    (15, 3, 'کسورات کالا'),
    (16, 3, 'هزینه افزایش نرخ ارز'),
    (17, 3, 'کارمزد بانکی'),
    (18, 13, 'سود و زیان انباشته')
ON CONFLICT (AccountSysCode) DO NOTHING;

SELECT setval(pg_get_serial_sequence('codemngdwntbl', 'accountsyscode'), greatest(100, (SELECT max(AccountSysCode) FROM CodeMNGDWNTbl)));

INSERT INTO DataBaseSetting (UserId, KeyName, KeyValue) VALUES
    (0, lower('Program.ReceivableAccountMoeinCode'), '10'),
    (0, lower('Program.CheckInMoeinCode'), '11'),
    (0, lower('Program.CheckIn_InBankMoeinCode'), '12'),
    (0, lower('Program.CashMoeinCode'), '13'),
    (0, lower('Program.BankMoeinCode'), '14'),
    (0, lower('Program.GhestInMoeinCode'), '15'),
    (0, lower('Program.MaliatInMoeinCode'), '16'),
    (0, lower('Program.AvarezInMoeinCode'), '17'),
    (0, lower('Program.TransferInMoeinCode'), '18'),
    (0, lower('Program.TransferOutMoeinCode'), '19'),
    (0, lower('Program.AmvalDefualtMoeinCode'), '20'),
    (0, lower('Program.PayableAccountMoeinCode'), '30'),
    (0, lower('Program.CheckOutMoeinCode'), '31'),
    (0, lower('Program.MaliatOutMoeinCode'), '32'),
    (0, lower('Program.AvarezOutMoeinCode'), '33'),
    (0, lower('Program.OtherUnknowMoeinCode'), '34'),
    (0, lower('Program.JariShorakaDefaultMoeinCode'), '40'),
    (0, lower('Program.ProfitAndLossSummaryMoeinCode'), '41'),
    (0, lower('Program.InvoiceSellMoeinCode'), '50'),
    (0, lower('Program.InvoiceFromSellMoeinCode'), '51'),
    (0, lower('Program.SellDiscountMoeinCode'), '52'),
    (0, lower('Program.IncomeDefaultMoeinCode'), '53'),
    (0, lower('Program.GhestInBenefitMoeinCode'), '54'),
    (0, lower('Program.InvoiceBuyMoeinCode'), '55'),
    (0, lower('Program.InvoiceFromBuyMoeinCode'), '56'),
    (0, lower('Program.BuyDiscountMoeinCode'), '57'),
    (0, lower('Program.CostDefaultMoeinCode'), '58'),
    (0, lower('Program.TankhahGardanMoeinCode61'), '61'),
    (0, lower('Program.RemainStockMoeinCode75'), '75'),
    (0, lower('Program.FirstFundMoeinCode106'), '106'),
    (0, lower('Program.IncreaseOrDecreaseFundMoeinCode107'), '107'),
    (0, lower('Program.LegalSavingsMoeinCode108'), '108'),
    (0, lower('Program.WithdrawsMoeinCode109'), '109'),
    (0, lower('Program.ProfitAndLossShareMoeinCode110'), '110'),
    (0, lower('Program.ProfitAndLossSaveMoeinCode111'), '111'),
    (0, lower('Program.ServiceSellIncomeMoeinCode115'), '115'),
    (0, lower('Program.ServiceReturnBuyIncomeMoeinCode116'), '116'),
    (0, lower('Program.MoreStocksIncomeMoeinCode117'), '117'),
    (0, lower('Program.TransportGoodsIncomeMoeinCode118'), '118'),
    (0, lower('Program.CurrencyIncreaseIncomeMoeinCode122'), '122'),
    (0, lower('Program.GoodsDecreaseCostMoeinCode151'), '151'),
    (0, lower('Program.BankTransactionCostMoeinCode158'), '158'),
    (0, lower('Program.CurrencyIncreaseCostMoeinCode159'), '159'),
    (0, lower('Program.CheckIn_InBankAccoutCode'), '1'),
    (0, lower('Program.MaliatOutAccountCode'), '2'),
    (0, lower('Program.MaliatInAccountCode'), '3'),
    (0, lower('Program.AvarezOutAccountCode'), '4'),
    (0, lower('Program.AvarezInAccountCode'), '5'),
    (0, lower('Program.SellDiscountAccountCode'), '6'),
    (0, lower('Program.BuyDiscountAccountCode'), '7'),
    (0, lower('Program.ProfitAndLossSummaryAccountCode'), '8'),
    (0, lower('Program.RemainStockAccountCode75'), '9'),
    (0, lower('Program.ServiceSellIncomeAccountCode115'), '10'),
    (0, lower('Program.ServiceReturnBuyIncomeAccountCode116'), '11'),
    (0, lower('Program.MoreStocksIncomeAccountCode117'), '12'),
    (0, lower('Program.TransportGoodsIncomeAccountCode118'), '13'),
    (0, lower('Program.CurrencyIncreaseIncomeAccountCode122'), '14'),
    (0, lower('Program.GoodsDecreaseCostAccountCode151'), '15'),
    (0, lower('Program.CurrencyIncreaseCostAccountCode159'), '16'),
    (0, lower('Program.BankTransactionCostAccountCode158'), '17'),
    (0, lower('Program.ProfitAndLossSaveAccountCode'), '18'),
    (0, lower('Program.OtherTafsilGroupCode'), '15')
ON CONFLICT (UserId, KeyName) DO NOTHING;

-- Cost (expense) accounts (CostAccount): their record beside the account, in up to two groups.
CREATE TABLE IF NOT EXISTS CostGroup1Tbl (
    ID    serial       PRIMARY KEY,
    Title varchar(200) NOT NULL
);
CREATE TABLE IF NOT EXISTS CostGroup2Tbl (
    ID    serial       PRIMARY KEY,
    Title varchar(200) NOT NULL
);
CREATE TABLE IF NOT EXISTS CostTbl (
    FK_AccountSysCode integer       PRIMARY KEY REFERENCES CodeMNGDWNTbl (AccountSysCode) ON DELETE CASCADE,
    GroupId1          integer       NOT NULL DEFAULT 0,
    GroupId2          integer       NOT NULL DEFAULT 0,
    Comment           varchar(4000) NOT NULL DEFAULT ''
);

CREATE OR REPLACE FUNCTION STPCreateCost(AccountCode integer, GroupId1 integer, GroupId2 integer, Comment varchar) RETURNS void AS $$
    INSERT INTO CostTbl (FK_AccountSysCode, GroupId1, GroupId2, Comment) VALUES ($1, coalesce($2, 0), coalesce($3, 0), coalesce($4, ''))
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION STPEditCost(AccountCode integer, GroupId1 integer, GroupId2 integer, Comment varchar) RETURNS void AS $$
    INSERT INTO CostTbl (FK_AccountSysCode, GroupId1, GroupId2, Comment) VALUES ($1, coalesce($2, 0), coalesce($3, 0), coalesce($4, ''))
    ON CONFLICT (FK_AccountSysCode) DO UPDATE SET GroupId1 = excluded.GroupId1, GroupId2 = excluded.GroupId2, Comment = excluded.Comment
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION STPGetCost(AccountCode integer)
RETURNS TABLE (FK_AccountSysCode integer, Comment varchar, GroupId1 integer, GroupName1 varchar, GroupId2 integer, GroupName2 varchar) AS $$
    SELECT c.FK_AccountSysCode, c.Comment, c.GroupId1, coalesce(g1.Title, ''), c.GroupId2, coalesce(g2.Title, '')
    FROM CostTbl c LEFT JOIN CostGroup1Tbl g1 ON g1.ID = c.GroupId1 LEFT JOIN CostGroup2Tbl g2 ON g2.ID = c.GroupId2
    WHERE c.FK_AccountSysCode = $1
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION StpListCostGroup1() RETURNS SETOF CostGroup1Tbl AS $$
    SELECT * FROM CostGroup1Tbl ORDER BY Title
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION StpListCostGroup2() RETURNS SETOF CostGroup2Tbl AS $$
    SELECT * FROM CostGroup2Tbl ORDER BY Title
$$ LANGUAGE sql;

-- GroupsForm edits the cost groups in place.
COMMENT ON FUNCTION StpListCostGroup1() IS 'base table: CostGroup1Tbl';
COMMENT ON FUNCTION StpListCostGroup2() IS 'base table: CostGroup2Tbl';

-- The chart of accounts tree (LeadAccountsCls, LeadAccountsTree, AddLeadAccountFrm): main (1),
-- moein (2) and detail (3) accounts; a detail account is tied to an account of CodeMNGDWNTbl.
CREATE OR REPLACE VIEW VW_LeadAccountsTreeList AS
    SELECT a.AccountId, a.ParentAccountRef, a.Type, t.Title AS TypeTitle, a.Code::varchar AS Code, a.Title,
           a.IsActive, a.lock AS Lock, a.Balance, a.SecurLevel, a.SecurLevel::varchar AS SecurLevelTitle,
           a.Has_MNGDWN, coalesce(a.Fk_AccoutnSysCode, 0) AS Fk_AccoutnSysCode,
           coalesce(a.Fk_AccoutnSysCode0, 0) AS Fk_AccoutnSysCode0, coalesce(a.Fk_AccoutnSysCode0, 0) AS AccountSysCode0,
           a.IsTemp
    FROM Accounts a JOIN AccountType t ON t.ID = a.Type;

CREATE OR REPLACE FUNCTION StpGetLeadAccount(AccountId integer) RETURNS SETOF VW_LeadAccountsTreeList AS $$
    SELECT * FROM VW_LeadAccountsTreeList v WHERE v.AccountId = $1
$$ LANGUAGE sql;

-- The accounts from type Level down that the security level UserSecurityLevel may see.
CREATE OR REPLACE FUNCTION STPGetLeadAccountTreeList(Level integer, UserSecurityLevel integer) RETURNS SETOF VW_LeadAccountsTreeList AS $$
    SELECT * FROM VW_LeadAccountsTreeList v WHERE v.Type >= $1 AND v.SecurLevel <= coalesce($2, 0) ORDER BY v.Code, v.AccountId
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION STPListMoeinAccounts(UserSecurityLevel integer) RETURNS SETOF VW_LeadAccountsTreeList AS $$
    SELECT * FROM VW_LeadAccountsTreeList v WHERE v.Type = 2 AND v.SecurLevel <= coalesce($1, 0) ORDER BY v.Code
$$ LANGUAGE sql;

-- The moein accounts under the main account Level0ID.
CREATE OR REPLACE FUNCTION STPListMoeinAccountsByIdLevel0(Level0ID integer) RETURNS SETOF VW_LeadAccountsTreeList AS $$
    SELECT * FROM VW_LeadAccountsTreeList v WHERE v.Type = 2 AND v.ParentAccountRef = $1 ORDER BY v.Code
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION STPListMoeinAccountsByIdLevel0_NotLock(Level0ID integer) RETURNS SETOF VW_LeadAccountsTreeList AS $$
    SELECT * FROM VW_LeadAccountsTreeList v WHERE v.Type = 2 AND v.ParentAccountRef = $1 AND NOT v.Lock ORDER BY v.Code
$$ LANGUAGE sql;

-- RETURN: the new account's AccountId.
CREATE OR REPLACE FUNCTION STPCreateLeadAccount(AccountId integer, ParentAccountRef integer, Type integer, Code varchar,
    Title varchar, IsActive boolean, Lock boolean, Balance numeric, SecurLevel integer, Has_MNGDWN boolean,
    Fk_AccoutnSysCode integer, Fk_AccoutnSysCode0 integer, IsTemp boolean) RETURNS integer AS $$
    INSERT INTO Accounts (ParentAccountRef, Type, Code, Title, IsActive, lock, Balance, SecurLevel, Has_MNGDWN,
                          Fk_AccoutnSysCode, Fk_AccoutnSysCode0, IsTemp)
    VALUES (coalesce($2, 0), coalesce($3, 3), $4::integer, $5, coalesce($6, true), coalesce($7, false), coalesce($8, 0),
            coalesce($9, 0), coalesce($10, false), nullif($11, 0), nullif($12, 0), coalesce($13, false))
    RETURNING AccountId
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION STPEditLeadAccount(AccountId integer, ParentAccountRef integer, Type integer, Code varchar,
    Title varchar, IsActive boolean, Lock boolean, Balance numeric, SecurLevel integer, Has_MNGDWN boolean,
    Fk_AccoutnSysCode integer, Fk_AccoutnSysCode0 integer, IsTemp boolean) RETURNS void AS $$
    UPDATE Accounts SET ParentAccountRef = coalesce($2, 0), Type = coalesce($3, 3), Code = $4::integer, Title = $5,
           IsActive = coalesce($6, true), lock = coalesce($7, false), Balance = coalesce($8, 0), SecurLevel = coalesce($9, 0),
           Has_MNGDWN = coalesce($10, false), Fk_AccoutnSysCode = nullif($11, 0), Fk_AccoutnSysCode0 = nullif($12, 0),
           IsTemp = coalesce($13, false)
    WHERE Accounts.AccountId = $1
$$ LANGUAGE sql;
