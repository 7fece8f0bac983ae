-- Persons and the master data around them: the person record beside its account (PersonAccount,
-- AddPersonForm), person groups, kinds, activities, customer kinds and commercial types
-- (AddPersonActivity), monthly costs, branches, banks (BankAccount), partners (PartnersFrm), the
-- phone book (TelBook, AddContactForm) with provinces, cities and zones (ZoneForm), and the
-- account lists of the main window's grids.

-- Phone book: a contact (owner 0 = shared by all users), its numbers and its picture.
CREATE TABLE IF NOT EXISTS OstanTbl (
    OstanCode serial       PRIMARY KEY,
    Ostan     varchar(100) NOT NULL
);
CREATE TABLE IF NOT EXISTS CityTbl (
    Code         serial       PRIMARY KEY,
    FK_OstanCode integer      NOT NULL REFERENCES OstanTbl (OstanCode),
    Name         varchar(100) NOT NULL
);
-- The provinces and their capitals a new database starts with; the user adds the other cities.
INSERT INTO OstanTbl (OstanCode, Ostan) VALUES
    (1, 'آذربایجان شرقی'),
    (2, 'آذربایجان غربی'),
    (3, 'اردبیل'),
    (4, 'اصفهان'),
    (5, 'البرز'),
    (6, 'ایلام'),
    (7, 'بوشهر'),
    (8, 'تهران'),
    (9, 'چهارمحال و بختیاری'),
    (10, 'خراسان جنوبی'),
    (11, 'خراسان رضوی'),
    (12, 'خراسان شمالی'),
    (13, 'خوزستان'),
    (14, 'زنجان'),
    (15, 'سمنان'),
    (16, 'سیستان و بلوچستان'),
    (17, 'فارس'),
    (18, 'قزوین'),
    (19, 'قم'),
    (20, 'کردستان'),
    (21, 'کرمان'),
    (22, 'کرمانشاه'),
    (23, 'کهگیلویه و بویراحمد'),
    (24, 'گلستان'),
    (25, 'گیلان'),
    (26, 'لرستان'),
    (27, 'مازندران'),
    (28, 'مرکزی'),
    (29, 'هرمزگان'),
    (30, 'همدان'),
    (31, 'یزد')
ON CONFLICT (OstanCode) DO NOTHING;
SELECT setval(pg_get_serial_sequence('ostantbl', 'ostancode'), greatest(100, (SELECT max(OstanCode) FROM OstanTbl)));
INSERT INTO CityTbl (Code, FK_OstanCode, Name) VALUES
    (1, 1, 'تبریز'),
    (2, 2, 'ارومیه'),
    (3, 3, 'اردبیل'),
    (4, 4, 'اصفهان'),
    (5, 5, 'کرج'),
    (6, 6, 'ایلام'),
    (7, 7, 'بوشهر'),
    (8, 8, 'تهران'),
    (9, 9, 'شهرکرد'),
    (10, 10, 'بیرجند'),
    (11, 11, 'مشهد'),
    (12, 12, 'بجنورد'),
    (13, 13, 'اهواز'),
    (14, 14, 'زنجان'),
    (15, 15, 'سمنان'),
    (16, 16, 'زاهدان'),
    (17, 17, 'شیراز'),
    (18, 18, 'قزوین'),
    (19, 19, 'قم'),
    (20, 20, 'سنندج'),
    (21, 21, 'کرمان'),
    (22, 22, 'کرمانشاه'),
    (23, 23, 'یاسوج'),
    (24, 24, 'گرگان'),
    (25, 25, 'رشت'),
    (26, 26, 'خرم آباد'),
    (27, 27, 'ساری'),
    (28, 28, 'اراک'),
    (29, 29, 'بندرعباس'),
    (30, 30, 'همدان'),
    (31, 31, 'یزد')
ON CONFLICT (Code) DO NOTHING;
SELECT setval(pg_get_serial_sequence('citytbl', 'code'), greatest(1000, (SELECT max(Code) FROM CityTbl)));
CREATE TABLE IF NOT EXISTS ZoneTBL (
    ID         serial       PRIMARY KEY,
    Zone       varchar(200) NOT NULL,
    PolygonStr text,
    Polygon    text
);
CREATE TABLE IF NOT EXISTS TelTypes (
    FK       integer      PRIMARY KEY,
    TelTypes varchar(100) NOT NULL
);
INSERT INTO TelTypes (FK, TelTypes) VALUES
    (1, 'تلفن'), (2, 'موبایل'), (3, 'فکس'), (4, 'ایمیل'),
    (101, 'کد پستی'), (102, 'شماره ثبت'), (103, 'کد ملی'), (104, 'کد اقتصادی'), (105, 'شناسه ملی'),
    (106, 'شماره حساب'), (107, 'نام'), (108, 'نام خانوادگی'), (109, 'نام پدر')
ON CONFLICT (FK) DO NOTHING;

CREATE TABLE IF NOT EXISTS TelBook (
    ID               serial         PRIMARY KEY,
    Name             varchar(200)   NOT NULL DEFAULT '',
    Address          varchar(1000)  NOT NULL DEFAULT '',
    FK_IDOstan       integer        NOT NULL DEFAULT 0,
    FK_IDCity        integer        NOT NULL DEFAULT 0,
    FK_Zone          integer        NOT NULL DEFAULT 0,
    Comment          varchar(4000)  NOT NULL DEFAULT '',
    OwnerUserID      integer        NOT NULL DEFAULT 0,
    Company          varchar(200)   NOT NULL DEFAULT '',
    TelegramID       varchar(100)   NOT NULL DEFAULT '',
    TelegramMobileNo varchar(50)    NOT NULL DEFAULT '',
    Latitude         numeric(18, 10) NOT NULL DEFAULT 0,
    Longitude        numeric(18, 10) NOT NULL DEFAULT 0
);
CREATE TABLE IF NOT EXISTS TelBookNumberTbl (
    ID           serial       PRIMARY KEY,
    FK_TelBookID integer      NOT NULL REFERENCES TelBook (ID) ON DELETE CASCADE,
    TelNo        varchar(200) NOT NULL,
    TelNoType    integer      NOT NULL DEFAULT 1,
    Title        varchar(200) NOT NULL DEFAULT ''
);
CREATE TABLE IF NOT EXISTS ContactImagesTBL (
    ID           serial       PRIMARY KEY,
    ImageName    varchar(200),
    FK_TelBookID integer      NOT NULL UNIQUE REFERENCES TelBook (ID) ON DELETE CASCADE,
    Images       bytea
);

-- Person groups, kinds, commercial types, customer kinds, activities and monthly cost kinds.
CREATE TABLE IF NOT EXISTS PersonGroup1Tbl (
    GroupId   serial       PRIMARY KEY,
    GroupName varchar(200) NOT NULL
);
CREATE TABLE IF NOT EXISTS PersonGroup2Tbl (
    GroupId   serial       PRIMARY KEY,
    GroupName varchar(200) NOT NULL
);
-- PersonKind: 4 a discount-card holder, 5 a customer (ProgramEnums.TitleKind).
CREATE TABLE IF NOT EXISTS PersonKindTbl (
    ID   integer      PRIMARY KEY,
    Kind varchar(100) NOT NULL
);
INSERT INTO PersonKindTbl (ID, Kind) VALUES
    (1, 'شخص'), (2, 'ویزیتور'), (3, 'تامین کننده'), (4, 'دارنده کارت تخفیف'), (5, 'مشتری')
ON CONFLICT (ID) DO NOTHING;
CREATE TABLE IF NOT EXISTS PersonCommercialTBL (
    ID        serial       PRIMARY KEY,
    Title     varchar(200) NOT NULL,
    Color     integer      NOT NULL DEFAULT 0,
    HexaColor varchar(10)  NOT NULL DEFAULT ''
);
CREATE TABLE IF NOT EXISTS PersonCustomerKindTbl (
    ID    serial       PRIMARY KEY,
    Title varchar(200) NOT NULL
);
CREATE TABLE IF NOT EXISTS PersonActivityTbl (
    ID    serial       PRIMARY KEY,
    Title varchar(200) NOT NULL
);
CREATE TABLE IF NOT EXISTS PersonCostMountlyTbl (
    ID    serial       PRIMARY KEY,
    Title varchar(200) NOT NULL
);

-- The person beside its account (CodeMNGDWNTbl, group 1).
CREATE TABLE IF NOT EXISTS PersonTbl (
    FK_AccountSysCode      integer        PRIMARY KEY REFERENCES CodeMNGDWNTbl (AccountSysCode) ON DELETE CASCADE,
    Code                   bigint         NOT NULL DEFAULT 0,
    GroupId1               integer        NOT NULL DEFAULT 0,
    GroupId2               integer        NOT NULL DEFAULT 0,
    PersonKind             integer        NOT NULL DEFAULT 0,
    VisitorPer             real           NOT NULL DEFAULT 0,
    Comment                varchar(4000)  NOT NULL DEFAULT '',
    Introducer             varchar(200)   NOT NULL DEFAULT '',
    SalePriceNo            integer        NOT NULL DEFAULT 0,
    ContactId              integer        NOT NULL DEFAULT 0,
    VisitorCostAcc         integer        NOT NULL DEFAULT 0,
    VisitorBaseAmmount     numeric(28, 4) NOT NULL DEFAULT 0,
    VisitorIncreaseAmmount numeric(28, 4) NOT NULL DEFAULT 0,
    VisitorIncreasePer     real           NOT NULL DEFAULT 0,
    VisitorAutoDoc         boolean        NOT NULL DEFAULT false,
    VisitorGoodActiveStat  integer        NOT NULL DEFAULT 0,
    VisitorPerActiveStat   boolean        NOT NULL DEFAULT false,
    VisitorGoodGroupCode   integer        NOT NULL DEFAULT 0,
    VisitorPerChanging     real           NOT NULL DEFAULT 0,
    OutSidePerson          boolean        NOT NULL DEFAULT false,
    ShopName               varchar(200)   NOT NULL DEFAULT '',
    Cardno                 varchar(50)    NOT NULL DEFAULT '',
    CardID1                varchar(200)   NOT NULL DEFAULT '',
    CardID2                varchar(200)   NOT NULL DEFAULT '',
    birthDayDate           varchar(10)    NOT NULL DEFAULT '',
    Pass                   varchar(200)   NOT NULL DEFAULT '',
    Credit                 numeric(28, 4) NOT NULL DEFAULT 0,
    FK_PersonCommercial    integer        NOT NULL DEFAULT 0,
    FK_PersonCutomerKind   integer        NOT NULL DEFAULT 0,
    ShippComment           varchar(4000)  NOT NULL DEFAULT '',
    Resume                 varchar(4000)  NOT NULL DEFAULT '',
    Visitor1SysCode        integer        NOT NULL DEFAULT 0,
    Visitor2SysCode        integer        NOT NULL DEFAULT 0,
    VisitorColor           integer        NOT NULL DEFAULT 0,
    IsDriver               boolean        NOT NULL DEFAULT false,
    IsDistributor          boolean        NOT NULL DEFAULT false,
    IsEmployee             boolean        NOT NULL DEFAULT false,
    Fk_TaxPersonKindId     integer        NOT NULL DEFAULT 0,
    eShopId                varchar(100),
    IsUpdate               boolean        NOT NULL DEFAULT true
);

-- A person's activities and monthly costs (AddPersonForm grids), and its branches: each branch
-- is a phone book contact (BranchTelID of an invoice is a branch ID).
CREATE TABLE IF NOT EXISTS Person_ActivityTbl (
    FK_AccountsysCode integer NOT NULL REFERENCES CodeMNGDWNTbl (AccountSysCode) ON DELETE CASCADE,
    FK_ActivityID     integer NOT NULL REFERENCES PersonActivityTbl (ID) ON DELETE CASCADE,
    ISActive          boolean NOT NULL DEFAULT false,
    ActivityPer       real    NOT NULL DEFAULT 0,
    PRIMARY KEY (FK_AccountsysCode, FK_ActivityID)
);
CREATE TABLE IF NOT EXISTS Person_CostMountlyTbl (
    FK_AccountsysCode integer NOT NULL REFERENCES CodeMNGDWNTbl (AccountSysCode) ON DELETE CASCADE,
    FK_CostMountlyID  integer NOT NULL REFERENCES PersonCostMountlyTbl (ID) ON DELETE CASCADE,
    ISActive          boolean NOT NULL DEFAULT false,
    QTY               real    NOT NULL DEFAULT 0,
    Amount            real    NOT NULL DEFAULT 0,
    PRIMARY KEY (FK_AccountsysCode, FK_CostMountlyID)
);
CREATE TABLE IF NOT EXISTS PersonBranchTbl (
    ID                serial       PRIMARY KEY,
    FK_AccountSysCode integer      NOT NULL REFERENCES CodeMNGDWNTbl (AccountSysCode) ON DELETE CASCADE,
    BranchName        varchar(200) NOT NULL DEFAULT '',
    FK_TelBookID      integer
);

-- The goods groups (stockGroup1Tbl, stockGroup2Tbl of the goods) a person, as a visitor, sells.
CREATE TABLE IF NOT EXISTS GoodsGroup1PersonAccountTBL (
    SysCode        serial  PRIMARY KEY,
    AccountSysCode integer NOT NULL REFERENCES CodeMNGDWNTbl (AccountSysCode) ON DELETE CASCADE,
    GoodGroup1Code integer NOT NULL
);
CREATE TABLE IF NOT EXISTS GoodsGroup2PersonAccountTBL (
    SysCode        serial  PRIMARY KEY,
    AccountSysCode integer NOT NULL REFERENCES CodeMNGDWNTbl (AccountSysCode) ON DELETE CASCADE,
    GoodGroup2Code integer NOT NULL
);

-- Banks (group 4) beside their account.
CREATE TABLE IF NOT EXISTS BankTbl (
    FK_AccountSysCode integer       PRIMARY KEY REFERENCES CodeMNGDWNTbl (AccountSysCode) ON DELETE CASCADE,
    Comment           varchar(4000) NOT NULL DEFAULT '',
    AccountNo         varchar(100)  NOT NULL DEFAULT '',
    ContactId         integer       NOT NULL DEFAULT 0,
    Manager           varchar(200)  NOT NULL DEFAULT '',
    CardNo            varchar(50)   NOT NULL DEFAULT '',
    Iban              varchar(50)   NOT NULL DEFAULT '',
    PaySwitchNo       varchar(50)   NOT NULL DEFAULT '',
    ShoppingNo        varchar(50)   NOT NULL DEFAULT '',
    TerminalNo        varchar(50)   NOT NULL DEFAULT ''
);

-- Partners and their shares (fractions summing to 1).
CREATE TABLE IF NOT EXISTS PartnersTBL (
    AccountSysCode integer        PRIMARY KEY REFERENCES CodeMNGDWNTbl (AccountSysCode),
    StockPer       numeric(18, 6) NOT NULL DEFAULT 0
);

-- The balance of every account that has voucher rows: debits minus credits.
CREATE OR REPLACE VIEW VW_Account_Remain AS
    SELECT d.Fk_AccountSyscode AS Account, sum(d.AmmountIN - d.AmmountOUT) AS Remain
    FROM DocDetailTbl d GROUP BY d.Fk_AccountSyscode;

-- ---------------------------------------------------------------------------------------------
-- Phone book (ContactCLS, TelBook, AddContactForm, BranchContactForm).

CREATE OR REPLACE FUNCTION STPListOstan() RETURNS SETOF OstanTbl AS $$
    SELECT * FROM OstanTbl ORDER BY Ostan
$$ LANGUAGE sql;
COMMENT ON FUNCTION STPListOstan() IS 'base table: OstanTbl';

CREATE OR REPLACE FUNCTION STPListCity(OstanID integer) RETURNS SETOF CityTbl AS $$
    SELECT * FROM CityTbl c WHERE c.FK_OstanCode = $1 ORDER BY c.Name
$$ LANGUAGE sql;
COMMENT ON FUNCTION STPListCity(integer) IS 'base table: CityTbl';

CREATE OR REPLACE FUNCTION STPListZone() RETURNS TABLE (ID integer, Zone varchar) AS $$
    SELECT z.ID, z.Zone FROM ZoneTBL z ORDER BY z.Zone
$$ LANGUAGE sql;
COMMENT ON FUNCTION STPListZone() IS 'base table: ZoneTBL';

CREATE OR REPLACE FUNCTION ListTelTypes() RETURNS SETOF TelTypes AS $$
    SELECT * FROM TelTypes ORDER BY FK
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION GetTelType(Code integer) RETURNS SETOF TelTypes AS $$
    SELECT * FROM TelTypes t WHERE t.FK = $1
$$ LANGUAGE sql;

-- ID: the new contact.
CREATE OR REPLACE FUNCTION AddContact(Name varchar, Address varchar, Ostan integer, City integer, Zone integer,
    Comment varchar, OwnerUserID integer, Company varchar, TelegramID varchar, TelegramMobile varchar,
    Latitude numeric, Longitude numeric, OUT ID integer) AS $$
    INSERT INTO TelBook (Name, Address, FK_IDOstan, FK_IDCity, FK_Zone, Comment, OwnerUserID, Company, TelegramID,
                         TelegramMobileNo, Latitude, Longitude)
    VALUES (coalesce($1, ''), coalesce($2, ''), coalesce($3, 0), coalesce($4, 0), coalesce($5, 0), coalesce($6, ''),
            coalesce($7, 0), coalesce($8, ''), coalesce($9, ''), coalesce($10, ''), coalesce($11, 0), coalesce($12, 0))
    RETURNING ID
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION EditContact(Name varchar, Address varchar, Ostan integer, City integer, Zone integer,
    Comment varchar, OwnerUserID integer, ID integer, Company varchar, TelegramID varchar, TelegramMobile varchar,
    Latitude numeric, Longitude numeric) RETURNS void AS $$
    UPDATE TelBook SET Name = coalesce($1, ''), Address = coalesce($2, ''), FK_IDOstan = coalesce($3, 0),
           FK_IDCity = coalesce($4, 0), FK_Zone = coalesce($5, 0), Comment = coalesce($6, ''),
           OwnerUserID = coalesce($7, 0), Company = coalesce($9, ''), TelegramID = coalesce($10, ''),
           TelegramMobileNo = coalesce($11, ''), Latitude = coalesce($12, 0), Longitude = coalesce($13, 0)
    WHERE TelBook.ID = $8
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION RemoveContact(ContactID integer) RETURNS void AS $$
    UPDATE PersonTbl SET ContactId = 0 WHERE ContactId = $1;
    UPDATE BankTbl SET ContactId = 0 WHERE ContactId = $1;
    DELETE FROM PersonBranchTbl WHERE FK_TelBookID = $1;
    DELETE FROM TelBook WHERE ID = $1;
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION AddTelNumber(TelBookID integer, TelNo varchar, TelNoType integer, Title varchar) RETURNS void AS $$
    INSERT INTO TelBookNumberTbl (FK_TelBookID, TelNo, TelNoType, Title) VALUES ($1, coalesce($2, ''), coalesce($3, 1), coalesce($4, ''))
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION RemoveTelNumbers(ContactID integer) RETURNS void AS $$
    DELETE FROM TelBookNumberTbl WHERE FK_TelBookID = $1
$$ LANGUAGE sql;

-- One row a number of the contact (one row with no number when it has none), when the user
-- owns the contact or it is shared (owner 0).
CREATE OR REPLACE FUNCTION getContact(ContactID integer, OwnerUserID integer)
RETURNS TABLE (ID integer, Name varchar, Address varchar, FK_IDOstan integer, FK_IDCity integer, FK_Zone integer,
               OstanName varchar, CityName varchar, ZoneName varchar, Comment varchar, OwnerUserID integer,
               Company varchar, TelegramID varchar, TelegramMobileNo varchar, Latitude numeric, Longitude numeric,
               TelNo varchar, TelNoType integer, Title varchar) AS $$
    SELECT t.ID, t.Name, t.Address, t.FK_IDOstan, t.FK_IDCity, t.FK_Zone, o.Ostan, c.Name, z.Zone, t.Comment,
           t.OwnerUserID, t.Company, t.TelegramID, t.TelegramMobileNo, t.Latitude, t.Longitude, n.TelNo, n.TelNoType, n.Title
    FROM TelBook t
    LEFT JOIN OstanTbl o ON o.OstanCode = t.FK_IDOstan
    LEFT JOIN CityTbl c ON c.Code = t.FK_IDCity
    LEFT JOIN ZoneTBL z ON z.ID = t.FK_Zone
    LEFT JOIN TelBookNumberTbl n ON n.FK_TelBookID = t.ID
    WHERE t.ID = $1 AND t.OwnerUserID IN (0, coalesce($2, 0))
    ORDER BY n.ID
$$ LANGUAGE sql;

-- The first mobile number (type 2), else the first number, of each contact.
CREATE OR REPLACE VIEW VW_ContactId_ContactSumary AS
    SELECT t.ID, t.Name, t.Company, t.Address,
           coalesce((SELECT n.TelNo FROM TelBookNumberTbl n WHERE n.FK_TelBookID = t.ID AND n.TelNoType = 2 ORDER BY n.ID LIMIT 1), '')::varchar AS Mobile,
           coalesce((SELECT n.TelNo FROM TelBookNumberTbl n WHERE n.FK_TelBookID = t.ID AND n.TelNoType = 1 ORDER BY n.ID LIMIT 1), '')::varchar AS Tel
    FROM TelBook t;

-- The contacts the user may see (TelBookForm).
CREATE OR REPLACE FUNCTION ListContacts(userid integer)
RETURNS TABLE (ID integer, Name varchar, Company varchar, Mobile varchar, Tel varchar, Ostan varchar, City varchar,
               Zone varchar, Address varchar, Comment varchar, OwnerUserID integer) AS $$
    SELECT t.ID, t.Name, t.Company, s.Mobile, s.Tel, coalesce(o.Ostan, ''), coalesce(c.Name, ''), coalesce(z.Zone, ''),
           t.Address, t.Comment, t.OwnerUserID
    FROM TelBook t JOIN VW_ContactId_ContactSumary s ON s.ID = t.ID
    LEFT JOIN OstanTbl o ON o.OstanCode = t.FK_IDOstan
    LEFT JOIN CityTbl c ON c.Code = t.FK_IDCity
    LEFT JOIN ZoneTBL z ON z.ID = t.FK_Zone
    WHERE t.OwnerUserID IN (0, coalesce($1, 0))
    ORDER BY t.Name
$$ LANGUAGE sql;

-- The contact's picture, replacing the one it had.
CREATE OR REPLACE FUNCTION STPCreateContactImages(ImageName varchar, FK_TelBookID integer, Images bytea) RETURNS void AS $$
    INSERT INTO ContactImagesTBL (ImageName, FK_TelBookID, Images) VALUES ($1, $2, $3)
    ON CONFLICT (FK_TelBookID) DO UPDATE SET ImageName = excluded.ImageName, Images = excluded.Images
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION STPGetContactImage(ContactID integer) RETURNS TABLE (Images bytea) AS $$
    SELECT i.Images FROM ContactImagesTBL i WHERE i.FK_TelBookID = $1
$$ LANGUAGE sql;

-- ---------------------------------------------------------------------------------------------
-- Person groups, kinds, commercial types, customer kinds, activities and monthly cost kinds
-- (grids edited in place: GroupsForm, AddPersonActivity).

CREATE OR REPLACE FUNCTION STPListPersonGroup1() RETURNS SETOF PersonGroup1Tbl AS $$
    SELECT * FROM PersonGroup1Tbl ORDER BY GroupName
$$ LANGUAGE sql;
COMMENT ON FUNCTION STPListPersonGroup1() IS 'base table: PersonGroup1Tbl';

CREATE OR REPLACE FUNCTION STPListPersonGroup2() RETURNS SETOF PersonGroup2Tbl AS $$
    SELECT * FROM PersonGroup2Tbl ORDER BY GroupName
$$ LANGUAGE sql;
COMMENT ON FUNCTION STPListPersonGroup2() IS 'base table: PersonGroup2Tbl';

CREATE OR REPLACE FUNCTION STPListPersonKind() RETURNS SETOF PersonKindTbl AS $$
    SELECT * FROM PersonKindTbl ORDER BY ID
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION STPListPersonCommercial() RETURNS SETOF PersonCommercialTBL AS $$
    SELECT * FROM PersonCommercialTBL ORDER BY Title
$$ LANGUAGE sql;
COMMENT ON FUNCTION STPListPersonCommercial() IS 'base table: PersonCommercialTBL';

CREATE OR REPLACE FUNCTION STPListPersonCustomerKind() RETURNS SETOF PersonCustomerKindTbl AS $$
    SELECT * FROM PersonCustomerKindTbl ORDER BY Title
$$ LANGUAGE sql;
COMMENT ON FUNCTION STPListPersonCustomerKind() IS 'base table: PersonCustomerKindTbl';

CREATE OR REPLACE FUNCTION STPListPersonActivity() RETURNS SETOF PersonActivityTbl AS $$
    SELECT * FROM PersonActivityTbl ORDER BY Title
$$ LANGUAGE sql;
COMMENT ON FUNCTION STPListPersonActivity() IS 'base table: PersonActivityTbl';

CREATE OR REPLACE FUNCTION STPListPersonCostMountly() RETURNS SETOF PersonCostMountlyTbl AS $$
    SELECT * FROM PersonCostMountlyTbl ORDER BY Title
$$ LANGUAGE sql;
COMMENT ON FUNCTION STPListPersonCostMountly() IS 'base table: PersonCostMountlyTbl';

-- Every activity with the person's choice of it (ID is the activity's); saved row by row
-- through STPEditPerson_Activity.
CREATE OR REPLACE FUNCTION STPListPerson_Activity(FK_AccountsysCode integer)
RETURNS TABLE (ID integer, Activity varchar, ISActive boolean, ActivityPer real, FK_AccountsysCode integer) AS $$
    SELECT a.ID, a.Title, coalesce(p.ISActive, false), coalesce(p.ActivityPer, 0), $1
    FROM PersonActivityTbl a LEFT JOIN Person_ActivityTbl p ON p.FK_ActivityID = a.ID AND p.FK_AccountsysCode = $1
    ORDER BY a.Title
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION STPEditPerson_Activity(ActivityID integer, Fk_AccountSysCode integer, ISActive boolean, ActivityPer real) RETURNS void AS $$
    INSERT INTO Person_ActivityTbl (FK_AccountsysCode, FK_ActivityID, ISActive, ActivityPer)
    VALUES ($2, $1, coalesce($3, false), coalesce($4, 0))
    ON CONFLICT (FK_AccountsysCode, FK_ActivityID) DO UPDATE SET ISActive = excluded.ISActive, ActivityPer = excluded.ActivityPer
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION STPListPerson_CostMountly(FK_AccountsysCode integer)
RETURNS TABLE (ID integer, Title varchar, ISActive boolean, QTY real, Amount real, FK_AccountsysCode integer) AS $$
    SELECT c.ID, c.Title, coalesce(p.ISActive, false), coalesce(p.QTY, 0), coalesce(p.Amount, 0), $1
    FROM PersonCostMountlyTbl c LEFT JOIN Person_CostMountlyTbl p ON p.FK_CostMountlyID = c.ID AND p.FK_AccountsysCode = $1
    ORDER BY c.Title
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION STPEditPerson_Costmountly(CostMountlyID integer, Fk_AccountSysCode integer, ISActive boolean, QTY real, Amount real) RETURNS void AS $$
    INSERT INTO Person_CostMountlyTbl (FK_AccountsysCode, FK_CostMountlyID, ISActive, QTY, Amount)
    VALUES ($2, $1, coalesce($3, false), coalesce($4, 0), coalesce($5, 0))
    ON CONFLICT (FK_AccountsysCode, FK_CostMountlyID) DO UPDATE SET ISActive = excluded.ISActive, QTY = excluded.QTY, Amount = excluded.Amount
$$ LANGUAGE sql;

-- Branches of a person.
CREATE OR REPLACE FUNCTION STPListBranch_Person(FK_AccountSysCode integer) RETURNS SETOF PersonBranchTbl AS $$
    SELECT * FROM PersonBranchTbl b WHERE b.FK_AccountSysCode = $1 ORDER BY b.ID
$$ LANGUAGE sql;
COMMENT ON FUNCTION STPListBranch_Person(integer) IS 'base table: PersonBranchTbl';

CREATE OR REPLACE FUNCTION STPListBranch(Fk_AccountSysCode integer)
RETURNS TABLE (ID integer, BranchName varchar, FK_TelBookID integer, Address varchar, Mobile varchar) AS $$
    SELECT b.ID, b.BranchName, b.FK_TelBookID, coalesce(s.Address, ''), coalesce(s.Mobile, '')
    FROM PersonBranchTbl b LEFT JOIN VW_ContactId_ContactSumary s ON s.ID = b.FK_TelBookID
    WHERE b.FK_AccountSysCode = $1 ORDER BY b.ID
$$ LANGUAGE sql;

-- The numbers of the person's branches (BranchContactForm), one row a number.
CREATE OR REPLACE FUNCTION STPBranchListContacts(UserID integer, AccountSysCode integer)
RETURNS TABLE (Name varchar, BranchName varchar, Company varchar, TelTypes varchar, Title varchar, TelNo varchar,
               Ostan varchar, City varchar, Address varchar, TelegramMobileNo varchar, Zone varchar) AS $$
    SELECT t.Name, b.BranchName, t.Company, coalesce(tt.TelTypes, ''), coalesce(n.Title, ''), coalesce(n.TelNo, ''),
           coalesce(o.Ostan, ''), coalesce(c.Name, ''), t.Address, t.TelegramMobileNo, coalesce(z.Zone, '')
    FROM PersonBranchTbl b
    JOIN TelBook t ON t.ID = b.FK_TelBookID
    LEFT JOIN TelBookNumberTbl n ON n.FK_TelBookID = t.ID
    LEFT JOIN TelTypes tt ON tt.FK = n.TelNoType
    LEFT JOIN OstanTbl o ON o.OstanCode = t.FK_IDOstan
    LEFT JOIN CityTbl c ON c.Code = t.FK_IDCity
    LEFT JOIN ZoneTBL z ON z.ID = t.FK_Zone
    WHERE b.FK_AccountSysCode = $2
    ORDER BY b.ID, n.ID
$$ LANGUAGE sql;

-- ---------------------------------------------------------------------------------------------
-- Persons (PersonAccount): saved after the account (AccountCls.Create/Edit) in its transaction.
-- Every save asks each user's lists of persons to reload (Users.IsUpdatePersonTbl_*).

CREATE OR REPLACE FUNCTION STPCreatePerson(AccountCode integer, GroupId1 integer, GroupId2 integer, PersonKind integer,
    VisitorPer real, Comment varchar, Introducer varchar, SalePriceNo integer, ContactID integer, Code bigint,
    VisitorCostAcc integer, VisitorBaseAmmount numeric, VisitorIncreaseAmmount numeric, VisitorIncreasePer real,
    VisitorAutoDoc boolean, VisitorGoodActiveStat integer, VisitorPerActiveStat boolean, VisitorGoodGroupCode integer,
    VisitorPerChanging real, OutSidePerson boolean, ShopName varchar, CardNo varchar, IDCard1 varchar, IDCard2 varchar,
    BirthDay varchar, Pass varchar, Credit numeric, PersonCommercial integer, PersonCutomerKind integer,
    ShippComment varchar, Resume varchar, Visitor1SysCode integer, Visitor2SysCode integer, VisitorColor integer,
    IsDriver boolean, IsDistributor boolean, IsEmployee boolean, TaxPersonKind integer) RETURNS void AS $$
    INSERT INTO PersonTbl (FK_AccountSysCode, GroupId1, GroupId2, PersonKind, VisitorPer, Comment, Introducer, SalePriceNo,
        ContactId, Code, VisitorCostAcc, VisitorBaseAmmount, VisitorIncreaseAmmount, VisitorIncreasePer, VisitorAutoDoc,
        VisitorGoodActiveStat, VisitorPerActiveStat, VisitorGoodGroupCode, VisitorPerChanging, OutSidePerson, ShopName,
        Cardno, CardID1, CardID2, birthDayDate, Pass, Credit, FK_PersonCommercial, FK_PersonCutomerKind, ShippComment,
        Resume, Visitor1SysCode, Visitor2SysCode, VisitorColor, IsDriver, IsDistributor, IsEmployee, Fk_TaxPersonKindId)
    VALUES ($1, coalesce($2, 0), coalesce($3, 0), coalesce($4, 0), coalesce($5, 0), coalesce($6, ''), coalesce($7, ''),
        coalesce($8, 0), coalesce($9, 0), coalesce($10, 0), coalesce($11, 0), coalesce($12, 0), coalesce($13, 0),
        coalesce($14, 0), coalesce($15, false), coalesce($16, 0), coalesce($17, false), coalesce($18, 0), coalesce($19, 0),
        coalesce($20, false), coalesce($21, ''), coalesce($22, ''), coalesce($23, ''), coalesce($24, ''), coalesce($25, ''),
        coalesce($26, ''), coalesce($27, 0), coalesce($28, 0), coalesce($29, 0), coalesce($30, ''), coalesce($31, ''),
        coalesce($32, 0), coalesce($33, 0), coalesce($34, 0), coalesce($35, false), coalesce($36, false),
        coalesce($37, false), coalesce($38, 0));
    UPDATE Users SET IsUpdatePersonTbl_InvoiceList = true, IsUpdatePersonTbl_DocList = true;
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION STPEditPerson(AccountCode integer, Code bigint, GroupId1 integer, GroupId2 integer,
    PersonKind integer, VisitorPer real, Comment varchar, Introducer varchar, SalePriceNo integer, ContactID integer,
    VisitorCostAcc integer, VisitorBaseAmmount numeric, VisitorIncreaseAmmount numeric, VisitorIncreasePer real,
    VisitorAutoDoc boolean, VisitorGoodActiveStat integer, VisitorPerActiveStat boolean, VisitorGoodGroupCode integer,
    VisitorPerChanging real, OutSidePerson boolean, ShopName varchar, CardNo varchar, IDCard1 varchar, IDCard2 varchar,
    BirthDay varchar, Pass varchar, Credit numeric, PersonCommercial integer, PersonCutomerKind integer,
    ShippComment varchar, Resume varchar, Visitor1SysCode integer, Visitor2SysCode integer, VisitorColor integer,
    IsDriver boolean, IsDistributor boolean, IsEmployee boolean, TaxPersonKind integer) RETURNS void AS $$
    UPDATE PersonTbl SET Code = coalesce($2, 0), GroupId1 = coalesce($3, 0), GroupId2 = coalesce($4, 0),
        PersonKind = coalesce($5, 0), VisitorPer = coalesce($6, 0), Comment = coalesce($7, ''), Introducer = coalesce($8, ''),
        SalePriceNo = coalesce($9, 0), ContactId = coalesce($10, 0), VisitorCostAcc = coalesce($11, 0),
        VisitorBaseAmmount = coalesce($12, 0), VisitorIncreaseAmmount = coalesce($13, 0), VisitorIncreasePer = coalesce($14, 0),
        VisitorAutoDoc = coalesce($15, false), VisitorGoodActiveStat = coalesce($16, 0), VisitorPerActiveStat = coalesce($17, false),
        VisitorGoodGroupCode = coalesce($18, 0), VisitorPerChanging = coalesce($19, 0), OutSidePerson = coalesce($20, false),
        ShopName = coalesce($21, ''), Cardno = coalesce($22, ''), CardID1 = coalesce($23, ''), CardID2 = coalesce($24, ''),
        birthDayDate = coalesce($25, ''), Pass = coalesce($26, ''), Credit = coalesce($27, 0),
        FK_PersonCommercial = coalesce($28, 0), FK_PersonCutomerKind = coalesce($29, 0), ShippComment = coalesce($30, ''),
        Resume = coalesce($31, ''), Visitor1SysCode = coalesce($32, 0), Visitor2SysCode = coalesce($33, 0),
        VisitorColor = coalesce($34, 0), IsDriver = coalesce($35, false), IsDistributor = coalesce($36, false),
        IsEmployee = coalesce($37, false), Fk_TaxPersonKindId = coalesce($38, 0), IsUpdate = true
    WHERE FK_AccountSysCode = $1;
    UPDATE Users SET IsUpdatePersonTbl_InvoiceList = true, IsUpdatePersonTbl_DocList = true;
$$ LANGUAGE sql;

-- The person of the account AccountCode, or when that is 0 the one with the user's code Code; with neither, none.
CREATE OR REPLACE FUNCTION STPGetPerson(AccountCode integer, Code bigint)
RETURNS TABLE (FK_AccountSysCode integer, Title varchar, SecurLevel integer, CreditLimit numeric, Code bigint,
               GroupId1 integer, GroupName1 varchar, GroupId2 integer, GroupName2 varchar, PersonKind integer,
               VisitorPer real, Comment varchar, Introducer varchar, SalePriceNo integer, ContactId integer,
               VisitorCostAcc integer, VisitorBaseAmmount numeric, VisitorIncreaseAmmount numeric, VisitorIncreasePer real,
               VisitorAutoDoc boolean, VisitorGoodActiveStat integer, VisitorPerActiveStat boolean,
               VisitorGoodGroupCode integer, VisitorPerChanging real, OutSidePerson boolean, ShopName varchar,
               Cardno varchar, CardID1 varchar, CardID2 varchar, birthDayDate varchar, Pass varchar, Credit numeric,
               FK_PersonCommercial integer, CommercialTitle varchar, FK_PersonCutomerKind integer,
               CustomerKindTitle varchar, ShippComment varchar, Resume varchar, Visitor1SysCode integer,
               Visitor2SysCode integer, VisitorColor integer, IsDriver boolean, IsDistributor boolean,
               IsEmployee boolean, Fk_TaxPersonKindId integer, eShopId varchar) AS $$
    SELECT p.FK_AccountSysCode, a.Title, a.SecurLevel, a.CreditLimit, p.Code, p.GroupId1, g1.GroupName, p.GroupId2,
           g2.GroupName, p.PersonKind, p.VisitorPer, p.Comment, p.Introducer, p.SalePriceNo, p.ContactId,
           p.VisitorCostAcc, p.VisitorBaseAmmount, p.VisitorIncreaseAmmount, p.VisitorIncreasePer, p.VisitorAutoDoc,
           p.VisitorGoodActiveStat, p.VisitorPerActiveStat, p.VisitorGoodGroupCode, p.VisitorPerChanging,
           p.OutSidePerson, p.ShopName, p.Cardno, p.CardID1, p.CardID2, p.birthDayDate, p.Pass, p.Credit,
           p.FK_PersonCommercial, pc.Title, p.FK_PersonCutomerKind, ck.Title, p.ShippComment, p.Resume,
           p.Visitor1SysCode, p.Visitor2SysCode, p.VisitorColor, p.IsDriver, p.IsDistributor, p.IsEmployee,
           p.Fk_TaxPersonKindId, p.eShopId
    FROM PersonTbl p
    JOIN CodeMNGDWNTbl a ON a.AccountSysCode = p.FK_AccountSysCode
    LEFT JOIN PersonGroup1Tbl g1 ON g1.GroupId = p.GroupId1
    LEFT JOIN PersonGroup2Tbl g2 ON g2.GroupId = p.GroupId2
    LEFT JOIN PersonCommercialTBL pc ON pc.ID = p.FK_PersonCommercial
    LEFT JOIN PersonCustomerKindTbl ck ON ck.ID = p.FK_PersonCutomerKind
    WHERE CASE WHEN coalesce($1, 0) <> 0 THEN p.FK_AccountSysCode = $1 ELSE coalesce($2, 0) <> 0 AND p.Code = $2 END
    ORDER BY p.FK_AccountSysCode
    LIMIT 1
$$ LANGUAGE sql;

-- The persons the security level may see, for the person pickers of invoices and other forms:
-- all of them with the persons policy (Person), else the customers (kind 5) with the customers
-- policy (customer), else none.
CREATE OR REPLACE FUNCTION STPListAccountForInvoice(SecurityLevel integer, Person boolean, customer boolean)
RETURNS TABLE (AccountSysCode integer, Code bigint, Title varchar, PersonKind integer, GroupName1 varchar,
               GroupName2 varchar, SalePriceNo integer, ShopName varchar, Mobile varchar, Address varchar,
               Remain numeric) AS $$
    SELECT a.AccountSysCode, p.Code, a.Title, p.PersonKind, coalesce(g1.GroupName, ''), coalesce(g2.GroupName, ''),
           p.SalePriceNo, p.ShopName, coalesce(s.Mobile, ''), coalesce(s.Address, ''), coalesce(r.Remain, 0)
    FROM CodeMNGDWNTbl a
    JOIN PersonTbl p ON p.FK_AccountSysCode = a.AccountSysCode
    LEFT JOIN PersonGroup1Tbl g1 ON g1.GroupId = p.GroupId1
    LEFT JOIN PersonGroup2Tbl g2 ON g2.GroupId = p.GroupId2
    LEFT JOIN VW_ContactId_ContactSumary s ON s.ID = p.ContactId
    LEFT JOIN VW_Account_Remain r ON r.Account = a.AccountSysCode
    WHERE a.FK_AccountSysCode0 = 1 AND a.SecurLevel <= coalesce($1, 0)
      AND (coalesce($2, false) OR (coalesce($3, false) AND p.PersonKind = 5))
    ORDER BY a.Title
$$ LANGUAGE sql;

-- RETURN: 1 when another person holds the discount card number CardNo.
CREATE OR REPLACE FUNCTION STPIsCardTakhfifNoExist(CardNo varchar, AccountCode integer) RETURNS integer AS $$
    SELECT CASE WHEN EXISTS (SELECT 1 FROM PersonTbl p WHERE p.Cardno = $1 AND coalesce($1, '') <> ''
                                                          AND p.FK_AccountSysCode <> coalesce($2, 0)) THEN 1 ELSE 0 END
$$ LANGUAGE sql;

-- No: the person's mobile number ('' when none).
CREATE OR REPLACE FUNCTION STPGetMobileByAccCode(AccountSysCode integer, INOUT No varchar) AS $$
    SELECT coalesce((SELECT s.Mobile FROM PersonTbl p JOIN VW_ContactId_ContactSumary s ON s.ID = p.ContactId
                     WHERE p.FK_AccountSysCode = $1), '')::varchar
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION STPGetMobileAndMandehNo(AccountSysCode integer) RETURNS TABLE (TelNo varchar, Remain numeric) AS $$
    SELECT s.Mobile, coalesce((SELECT r.Remain FROM VW_Account_Remain r WHERE r.Account = p.FK_AccountSysCode), 0)
    FROM PersonTbl p JOIN VW_ContactId_ContactSumary s ON s.ID = p.ContactId
    WHERE p.FK_AccountSysCode = $1 AND s.Mobile <> ''
$$ LANGUAGE sql;

-- ---------------------------------------------------------------------------------------------
-- Banks (BankAccount).

CREATE OR REPLACE FUNCTION STPCreateBank(AccountCode integer, Comment varchar, AccountNo varchar, ContactID integer,
    Manager varchar, CardNo varchar, Iban varchar, PaySwitchNo varchar, ShoppingNo varchar, TerminalNo varchar) RETURNS void AS $$
    INSERT INTO BankTbl (FK_AccountSysCode, Comment, AccountNo, ContactId, Manager, CardNo, Iban, PaySwitchNo, ShoppingNo, TerminalNo)
    VALUES ($1, coalesce($2, ''), coalesce($3, ''), coalesce($4, 0), coalesce($5, ''), coalesce($6, ''), coalesce($7, ''),
            coalesce($8, ''), coalesce($9, ''), coalesce($10, ''))
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION STPEditBank(AccountCode integer, Comment varchar, AccountNo varchar, ContactID integer,
    Manager varchar, CardNo varchar, Iban varchar, PaySwitchNo varchar, ShoppingNo varchar, TerminalNo varchar) RETURNS void AS $$
    INSERT INTO BankTbl (FK_AccountSysCode, Comment, AccountNo, ContactId, Manager, CardNo, Iban, PaySwitchNo, ShoppingNo, TerminalNo)
    VALUES ($1, coalesce($2, ''), coalesce($3, ''), coalesce($4, 0), coalesce($5, ''), coalesce($6, ''), coalesce($7, ''),
            coalesce($8, ''), coalesce($9, ''), coalesce($10, ''))
    ON CONFLICT (FK_AccountSysCode) DO UPDATE SET Comment = excluded.Comment, AccountNo = excluded.AccountNo,
        ContactId = excluded.ContactId, Manager = excluded.Manager, CardNo = excluded.CardNo, Iban = excluded.Iban,
        PaySwitchNo = excluded.PaySwitchNo, ShoppingNo = excluded.ShoppingNo, TerminalNo = excluded.TerminalNo
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION STPGetBank(AccountCode integer)
RETURNS TABLE (FK_AccountSysCode integer, Title varchar, Comment varchar, AccountNo varchar, ContactId integer,
               Manager varchar, CardNo varchar, Iban varchar, PaySwitchNo varchar, ShoppingNo varchar, TerminalNo varchar) AS $$
    SELECT b.FK_AccountSysCode, a.Title, b.Comment, b.AccountNo, b.ContactId, b.Manager, b.CardNo, b.Iban, b.PaySwitchNo,
           b.ShoppingNo, b.TerminalNo
    FROM BankTbl b JOIN CodeMNGDWNTbl a ON a.AccountSysCode = b.FK_AccountSysCode
    WHERE b.FK_AccountSysCode = $1
$$ LANGUAGE sql;

-- ---------------------------------------------------------------------------------------------
-- Partners (PartnersFrm, the opening balance and the year closing): the person and its share.

CREATE OR REPLACE FUNCTION STPListPartners() RETURNS TABLE (AccountSysCode integer, Title varchar, StockPer numeric) AS $$
    SELECT p.AccountSysCode, a.Title, p.StockPer
    FROM PartnersTBL p JOIN CodeMNGDWNTbl a ON a.AccountSysCode = p.AccountSysCode
    ORDER BY a.Title
$$ LANGUAGE sql;
COMMENT ON FUNCTION STPListPartners() IS 'base table: PartnersTBL';

-- ---------------------------------------------------------------------------------------------
-- The goods groups of a person (AddPersonForm grids, saved back to their tables).

CREATE OR REPLACE FUNCTION STPListGoodGroup1InPersonNew(AccountSysCode integer) RETURNS SETOF GoodsGroup1PersonAccountTBL AS $$
    SELECT * FROM GoodsGroup1PersonAccountTBL g WHERE g.AccountSysCode = $1 ORDER BY g.SysCode
$$ LANGUAGE sql;
COMMENT ON FUNCTION STPListGoodGroup1InPersonNew(integer) IS 'base table: GoodsGroup1PersonAccountTBL';

CREATE OR REPLACE FUNCTION STPListGoodGroup2InPersonNew(AccountSysCode integer) RETURNS SETOF GoodsGroup2PersonAccountTBL AS $$
    SELECT * FROM GoodsGroup2PersonAccountTBL g WHERE g.AccountSysCode = $1 ORDER BY g.SysCode
$$ LANGUAGE sql;
COMMENT ON FUNCTION STPListGoodGroup2InPersonNew(integer) IS 'base table: GoodsGroup2PersonAccountTBL';

-- ---------------------------------------------------------------------------------------------
-- What a person still owes beside its balance (PersonAccount, PersonCreditForm, FactorForm): the
-- received cheques (CheckInTBL of the vouchers) it gave that are not cleared, bounced or returned;
-- the received cheques spent to it and not cleared; its installments not yet paid.

CREATE OR REPLACE FUNCTION STPGetPersonCheckCreditRemain(AccountCode integer) RETURNS TABLE (Remain numeric) AS $$
BEGIN
    RETURN QUERY SELECT coalesce(sum(d.AmmountIN), 0)::numeric
    FROM CheckInTBL c JOIN DocDetailTbl d ON d.Syscode = c.FK_DocSysCode
    WHERE c.Belongto = $1 AND c.PassDate IS NULL AND NOT c.IsReject AND coalesce(c.StatusID, 1) NOT IN (4, 5, 7);
END
$$ LANGUAGE plpgsql;

CREATE OR REPLACE FUNCTION STPGetPersonKharjCheckCreditRemain(AccountCode integer) RETURNS TABLE (Remain numeric) AS $$
BEGIN
    RETURN QUERY SELECT coalesce(sum(d.AmmountIN), 0)::numeric
    FROM CheckInTBL c JOIN DocDetailTbl d ON d.Syscode = c.FK_DocSysCode
    WHERE c.ToAccountSysCode = $1 AND c.StatusID = 2 AND c.PassDate IS NULL AND NOT c.IsReject;
END
$$ LANGUAGE plpgsql;

CREATE OR REPLACE FUNCTION STPGetPersonGhestRemain(AccountCode integer) RETURNS TABLE (Remain numeric) AS $$
BEGIN
    RETURN QUERY SELECT coalesce(sum(d.AmmountIN), 0)::numeric
    FROM GhestInTBL g JOIN DocDetailTbl d ON d.Syscode = g.FK_DocSysCode
    WHERE g.Belongto = $1 AND g.PassDate IS NULL;
END
$$ LANGUAGE plpgsql;

-- ---------------------------------------------------------------------------------------------
-- The main window's lists of persons, banks, cash boxes and costs (RooznamehListForm through their
-- GridInfos rows), from FromDate on (all dates when it is empty or no date): the voucher rows of the
-- accounts of one group, and the accounts of the group with their turnover and balance.

-- FromDate as the lists get it: a Shamsi date 'yyyy/mm/dd', or nothing ('', '00/00/00').
CREATE OR REPLACE FUNCTION FunListFromDate(FromDate varchar) RETURNS varchar AS $$
    SELECT CASE WHEN $1 ~ '^\d{4}/\d{2}/\d{2}$' THEN $1 ELSE '' END
$$ LANGUAGE sql IMMUTABLE;

-- The voucher rows of the accounts with the running balance of each account.
CREATE OR REPLACE VIEW VW_AccountGroupDocRows AS
    SELECT r.Syscode AS DetailCode, h.SysCode AS DocCode, h.DocDate, h.DocMiladiDate, h.NumCode, h.StrCode, r.UserRowNo,
           a.FK_AccountSysCode0 AS AccountSysCode0, r.Fk_AccountSyscode AS AccountCode, a.Title AS AccountTitle,
           r.SndFk_AccountSyscode AS SndAccountCode, coalesce(s.Title, '')::varchar AS SndAccountTitle,
           r.AmmountIN AS AmmountIn, r.AmmountOUT AS AmmountOut,
           sum(r.AmmountIN - r.AmmountOUT) OVER (PARTITION BY r.Fk_AccountSyscode ORDER BY h.DocDate, h.SysCode, r.UserRowNo, r.Syscode) AS Remain,
           r.Comment, r.ArchiveName, h.Comment AS DocComment, h.Lock, h.IsTemp
    FROM DocDetailTbl r
    JOIN DocTbl h ON h.SysCode = r.Fk_docSysCode
    JOIN CodeMNGDWNTbl a ON a.AccountSysCode = r.Fk_AccountSyscode
    LEFT JOIN CodeMNGDWNTbl s ON s.AccountSysCode = r.SndFk_AccountSyscode;

CREATE OR REPLACE FUNCTION FunAccountGroupDocRows(Code0 integer, FromDate varchar) RETURNS SETOF VW_AccountGroupDocRows AS $$
    SELECT * FROM VW_AccountGroupDocRows v WHERE v.AccountSysCode0 = $1 AND v.DocDate >= FunListFromDate($2)
    ORDER BY v.DocDate, v.DocCode, v.UserRowNo, v.DetailCode
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION STPGridList_PersonDocRows(FromDate varchar DEFAULT '') RETURNS SETOF VW_AccountGroupDocRows AS $$
    SELECT * FROM FunAccountGroupDocRows(1, $1)
$$ LANGUAGE sql;
CREATE OR REPLACE FUNCTION STPGridList_BankDocRows(FromDate varchar DEFAULT '') RETURNS SETOF VW_AccountGroupDocRows AS $$
    SELECT * FROM FunAccountGroupDocRows(4, $1)
$$ LANGUAGE sql;
CREATE OR REPLACE FUNCTION STPGridList_CashDocRows(FromDate varchar DEFAULT '') RETURNS SETOF VW_AccountGroupDocRows AS $$
    SELECT * FROM FunAccountGroupDocRows(5, $1)
$$ LANGUAGE sql;
CREATE OR REPLACE FUNCTION STPGridList_CostDocRows(FromDate varchar DEFAULT '') RETURNS SETOF VW_AccountGroupDocRows AS $$
    SELECT * FROM FunAccountGroupDocRows(3, $1)
$$ LANGUAGE sql;

-- The persons with their details, turnover from FromDate on and balance.
CREATE OR REPLACE FUNCTION STPGridList_PersonRemain(FromDate varchar DEFAULT '')
RETURNS TABLE (AccountSysCode integer, Code bigint, Title varchar, GroupName1 varchar, GroupName2 varchar, Kind varchar,
               Mobile varchar, Tel varchar, Address varchar, Credit numeric, SumIn numeric, SumOut numeric, Remain numeric) AS $$
    SELECT a.AccountSysCode, p.Code, a.Title, coalesce(g1.GroupName, ''), coalesce(g2.GroupName, ''), coalesce(k.Kind, ''),
           coalesce(c.Mobile, ''), coalesce(c.Tel, ''), coalesce(c.Address, ''), p.Credit,
           coalesce(sum(v.AmmountIn), 0), coalesce(sum(v.AmmountOut), 0), coalesce(sum(v.AmmountIn - v.AmmountOut), 0)
    FROM PersonTbl p
    JOIN CodeMNGDWNTbl a ON a.AccountSysCode = p.FK_AccountSysCode
    LEFT JOIN PersonGroup1Tbl g1 ON g1.GroupId = p.GroupId1
    LEFT JOIN PersonGroup2Tbl g2 ON g2.GroupId = p.GroupId2
    LEFT JOIN PersonKindTbl k ON k.ID = p.PersonKind
    LEFT JOIN VW_ContactId_ContactSumary c ON c.ID = p.ContactId
    LEFT JOIN VW_AccountGroupDocRows v ON v.AccountCode = a.AccountSysCode AND v.DocDate >= FunListFromDate($1)
    GROUP BY a.AccountSysCode, p.FK_AccountSysCode, g1.GroupName, g2.GroupName, k.Kind, c.Mobile, c.Tel, c.Address
    ORDER BY a.Title
$$ LANGUAGE sql;

-- The accounts of a group with their turnover from FromDate on and balance.
CREATE OR REPLACE FUNCTION FunAccountGroupRemains(Code0 integer, FromDate varchar)
RETURNS TABLE (AccountSysCode integer, Title varchar, SumIn numeric, SumOut numeric, Remain numeric) AS $$
    SELECT a.AccountSysCode, a.Title, coalesce(sum(v.AmmountIn), 0), coalesce(sum(v.AmmountOut), 0),
           coalesce(sum(v.AmmountIn - v.AmmountOut), 0)
    FROM CodeMNGDWNTbl a
    LEFT JOIN VW_AccountGroupDocRows v ON v.AccountCode = a.AccountSysCode AND v.DocDate >= FunListFromDate($2)
    WHERE a.FK_AccountSysCode0 = $1
    GROUP BY a.AccountSysCode
    ORDER BY a.Title
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION STPGridList_BankRemain(FromDate varchar DEFAULT '')
RETURNS TABLE (AccountSysCode integer, Title varchar, AccountNo varchar, CardNo varchar, Iban varchar, SumIn numeric,
               SumOut numeric, Remain numeric) AS $$
    SELECT f.AccountSysCode, f.Title, coalesce(b.AccountNo, ''), coalesce(b.CardNo, ''), coalesce(b.Iban, ''), f.SumIn,
           f.SumOut, f.Remain
    FROM FunAccountGroupRemains(4, $1) f LEFT JOIN BankTbl b ON b.FK_AccountSysCode = f.AccountSysCode
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION STPGridList_CashRemain(FromDate varchar DEFAULT '')
RETURNS TABLE (AccountSysCode integer, Title varchar, SumIn numeric, SumOut numeric, Remain numeric) AS $$
    SELECT * FROM FunAccountGroupRemains(5, $1)
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION STPGridList_CostRemain(FromDate varchar DEFAULT '')
RETURNS TABLE (AccountSysCode integer, Title varchar, GroupName1 varchar, GroupName2 varchar, SumIn numeric,
               SumOut numeric, Remain numeric) AS $$
    SELECT f.AccountSysCode, f.Title, coalesce(g1.Title, ''), coalesce(g2.Title, ''), f.SumIn, f.SumOut, f.Remain
    FROM FunAccountGroupRemains(3, $1) f
    LEFT JOIN CostTbl c ON c.FK_AccountSysCode = f.AccountSysCode
    LEFT JOIN CostGroup1Tbl g1 ON g1.ID = c.GroupId1
    LEFT JOIN CostGroup2Tbl g2 ON g2.ID = c.GroupId2
$$ LANGUAGE sql;

-- The accounts of the account group UpAccount (UpAccountListForm) the security level may see, with
-- their balance; edited in the grid through STPEditUpAccountAccountByGrid.
CREATE OR REPLACE FUNCTION STPGridList_UpAccountAccounts(UserSecLevel integer, UpAccount integer)
RETURNS TABLE (AccountSysCode integer, Title varchar, SecurLevel integer, CreditLimit numeric, BedehkarOnly boolean,
               SumIn numeric, SumOut numeric, Remain numeric) AS $$
    SELECT a.AccountSysCode, a.Title, a.SecurLevel, a.CreditLimit, a.BedehkarOnly, f.SumIn, f.SumOut, f.Remain
    FROM FunAccountGroupRemains($2, '') f JOIN CodeMNGDWNTbl a ON a.AccountSysCode = f.AccountSysCode
    WHERE a.SecurLevel <= coalesce($1, 0)
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION STPEditUpAccountAccountByGrid(AccountSysCode integer, Title varchar, CreditLimit numeric,
    SecurLevel integer) RETURNS void AS $$
    UPDATE CodeMNGDWNTbl SET Title = coalesce(nullif($2, ''), Title), CreditLimit = coalesce($3, 0),
           SecurLevel = coalesce($4, 0), IsUpdate = true
    WHERE CodeMNGDWNTbl.AccountSysCode = $1
$$ LANGUAGE sql;

-- Grid lists (GridInfosManager): the persons', banks', cash boxes' and costs' lists of the main
-- window, and the two grids of UpAccountListForm (its ledger is the vouchers' account ledger).
INSERT INTO GridInfos (ID, RefrenceName, DisplayName, StpName, RemainField, SortOrder) VALUES
    (101, 'PersonList', 'مانده اشخاص', 'STPGridList_PersonRemain', 'Remain', 1),
    (102, 'PersonList', 'گردش حساب اشخاص', 'STPGridList_PersonDocRows', 'Remain', 2),
    (111, 'BankList', 'مانده بانک ها', 'STPGridList_BankRemain', 'Remain', 1),
    (112, 'BankList', 'گردش حساب بانک ها', 'STPGridList_BankDocRows', 'Remain', 2),
    (121, 'CashList', 'گردش صندوق ها', 'STPGridList_CashDocRows', 'Remain', 1),
    (122, 'CashList', 'مانده صندوق ها', 'STPGridList_CashRemain', 'Remain', 2),
    (131, 'CostList', 'هزینه ها', 'STPGridList_CostRemain', 'Remain', 1),
    (132, 'CostList', 'ریز هزینه ها', 'STPGridList_CostDocRows', 'Remain', 2),
    (141, 'UpAccountList', 'حساب های سرفصل', 'STPGridList_UpAccountAccounts', 'Remain', 1),
    (151, 'UpAccountDetailListForPersonList', 'گردش حساب', 'STPGridList_AccountDocDetail', 'Remain', 1)
ON CONFLICT (ID) DO NOTHING;

-- One layout for each of these grids, the plainest: the grid shows the columns its data has.
INSERT INTO GridLayoutTBL (FKID, LayoutName, Layout, DefaultLayout, PrimaryLayout)
SELECT g.ID, g.DisplayName, convert_to('<GridLayout />', 'UTF8'), true, true
FROM GridInfos g
WHERE g.ID BETWEEN 100 AND 199 AND NOT EXISTS (SELECT 1 FROM GridLayoutTBL l WHERE l.FKID = g.ID);

-- A sub-account added from its group's list (SubAccountsFrm) leaves the debtor-only flag empty: the
-- column takes an empty flag as not set, as SQL Server's nullable flag with its default does.
ALTER TABLE CodeMNGDWNTbl ALTER COLUMN BedehkarOnly DROP NOT NULL;
