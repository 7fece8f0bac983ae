-- The users' saved arrangements: form layouts (FormLayout), and the grid and print layouts of
-- every list (GridLayoutController, ReportPrint, the layout managers and PackageUpdatesform).

CREATE TABLE IF NOT EXISTS FormLayoutTBL (
    FK_UID     integer      NOT NULL,
    LanguageId integer      NOT NULL,
    FormName   varchar(200) NOT NULL,
    Layout     bytea,
    PRIMARY KEY (FK_UID, LanguageId, FormName)
);

CREATE TABLE IF NOT EXISTS GridLayoutTBL (
    ID            serial       PRIMARY KEY,
    FKID          integer      NOT NULL,
    LayoutName    varchar(200) NOT NULL,
    Layout        bytea,
    canpolicy     boolean      NOT NULL DEFAULT false,
    DefaultLayout boolean      NOT NULL DEFAULT false,
    PrimaryLayout boolean      NOT NULL DEFAULT false
);

CREATE TABLE IF NOT EXISTS PrintLayoutTBL (
    ID            serial       PRIMARY KEY,
    FKID          integer      NOT NULL,
    LayoutName    varchar(200) NOT NULL,
    Layout        bytea,
    canpolicy     boolean      NOT NULL DEFAULT false,
    DefaultLayout boolean      NOT NULL DEFAULT false,
    PrimaryLayout boolean      NOT NULL DEFAULT false
);

CREATE OR REPLACE FUNCTION ListGridLayouts(FKID integer)
RETURNS TABLE (id integer, LayoutName varchar, canpolicy boolean, DefaultLayout boolean, PrimaryLayout boolean) AS $$
    SELECT l.ID, l.LayoutName, l.canpolicy, l.DefaultLayout, l.PrimaryLayout FROM GridLayoutTBL l WHERE l.FKID = $1 ORDER BY l.ID
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION ListPrintLayouts(FKID integer)
RETURNS TABLE (id integer, LayoutName varchar, canpolicy boolean, DefaultLayout boolean, PrimaryLayout boolean) AS $$
    SELECT l.ID, l.LayoutName, l.canpolicy, l.DefaultLayout, l.PrimaryLayout FROM PrintLayoutTBL l WHERE l.FKID = $1 ORDER BY l.ID
$$ LANGUAGE sql;

-- A procedure's value reaches ExecuteScalar as a one-column result set.
DROP FUNCTION IF EXISTS GetGridLayoutByID(integer, integer);
CREATE OR REPLACE FUNCTION GetGridLayoutByID(FKID integer, LayoutID integer) RETURNS TABLE (Layout bytea) AS $$
    SELECT l.Layout FROM GridLayoutTBL l WHERE l.ID = $2
$$ LANGUAGE sql;

-- Layout LayoutID; with 0 (none chosen), the screen's default layout, else its first.
DROP FUNCTION IF EXISTS GetPrintLayoutByID(integer, integer);
CREATE OR REPLACE FUNCTION GetPrintLayoutByID(LayoutID integer, FKID integer) RETURNS TABLE (Layout bytea) AS $$
    SELECT l.Layout FROM PrintLayoutTBL l WHERE l.ID = $1 OR ($1 = 0 AND l.FKID = $2)
    ORDER BY l.DefaultLayout DESC, l.ID LIMIT 1
$$ LANGUAGE sql;

-- Saves over layout OldLayoutId (keeping its name when none is given), or adds a new one; a
-- default layout takes the default from the grid's others. Returns the layout's id.
DROP FUNCTION IF EXISTS STPAddGridLayout(integer, varchar, bytea, boolean, boolean, integer);
CREATE OR REPLACE FUNCTION STPAddGridLayout(FKID integer, LayoutName varchar, Layout bytea, DefaultLayout boolean, PreLayout boolean, OldLayoutId integer)
RETURNS TABLE (NewLayoutId integer) AS $$
DECLARE NewId integer;
BEGIN
    IF OldLayoutId <> 0 THEN
        UPDATE GridLayoutTBL l SET Layout = $3, LayoutName = COALESCE($2, l.LayoutName) WHERE l.ID = OldLayoutId RETURNING l.ID INTO NewId;
    END IF;
    IF NewId IS NULL THEN
        INSERT INTO GridLayoutTBL (FKID, LayoutName, Layout, DefaultLayout, PrimaryLayout) VALUES ($1, COALESCE($2, ''), $3, $4, $5) RETURNING ID INTO NewId;
    END IF;
    IF DefaultLayout THEN
        UPDATE GridLayoutTBL l SET DefaultLayout = (l.ID = NewId) WHERE l.FKID = $1;
    END IF;
    RETURN QUERY SELECT NewId;
END $$ LANGUAGE plpgsql;

DROP FUNCTION IF EXISTS STPAddPrintLayout(integer, varchar, bytea, boolean, boolean, integer);
CREATE OR REPLACE FUNCTION STPAddPrintLayout(FKID integer, LayoutName varchar, Layout bytea, DefaultLayout boolean, PreLayout boolean, OldLayoutId integer)
RETURNS TABLE (NewLayoutId integer) AS $$
DECLARE NewId integer;
BEGIN
    IF OldLayoutId <> 0 THEN
        UPDATE PrintLayoutTBL l SET Layout = $3, LayoutName = COALESCE($2, l.LayoutName) WHERE l.ID = OldLayoutId RETURNING l.ID INTO NewId;
    END IF;
    IF NewId IS NULL THEN
        INSERT INTO PrintLayoutTBL (FKID, LayoutName, Layout, DefaultLayout, PrimaryLayout) VALUES ($1, COALESCE($2, ''), $3, $4, $5) RETURNING ID INTO NewId;
    END IF;
    IF DefaultLayout THEN
        UPDATE PrintLayoutTBL l SET DefaultLayout = (l.ID = NewId) WHERE l.FKID = $1;
    END IF;
    RETURN QUERY SELECT NewId;
END $$ LANGUAGE plpgsql;

CREATE OR REPLACE FUNCTION STPDeleteGridLayout(FKID integer, LayoutID integer) RETURNS void AS $$
    DELETE FROM GridLayoutTBL l WHERE l.FKID = $1 AND l.ID = $2
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION STPDeletePrintLayout(FKID integer, LayoutID integer) RETURNS void AS $$
    DELETE FROM PrintLayoutTBL l WHERE l.FKID = $1 AND l.ID = $2
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION STPSetDefaultGridLayout(FKID integer, LayoutID integer) RETURNS void AS $$
    UPDATE GridLayoutTBL l SET DefaultLayout = (l.ID = $2) WHERE l.FKID = $1
$$ LANGUAGE sql;

-- Saved filters of a grid (GridFilter, FiltersManagerForm): a title and its rows of field and
-- filter text.
CREATE TABLE IF NOT EXISTS GridLayoutFilterTBL (
    SysCode     serial        PRIMARY KEY,
    LayoutId    integer       NOT NULL,
    DisplayText varchar(200)  NOT NULL
);

CREATE TABLE IF NOT EXISTS GridLayoutFilterRowTBL (
    ID          serial        PRIMARY KEY,
    FilterId    integer       NOT NULL,
    Field       varchar(200)  NOT NULL,
    FilterText  varchar(4000) NOT NULL
);

CREATE OR REPLACE FUNCTION StpListGridLayoutFilter(LayoutId integer) RETURNS TABLE (SysCode integer, DisplayText varchar) AS $$
    SELECT f.SysCode, f.DisplayText FROM GridLayoutFilterTBL f WHERE f.LayoutId = $1 ORDER BY f.DisplayText
$$ LANGUAGE sql;

DROP FUNCTION IF EXISTS StpAddGridLayoutFilter(integer, varchar);
CREATE OR REPLACE FUNCTION StpAddGridLayoutFilter(LayoutId integer, DisplayText varchar) RETURNS TABLE (FilterId integer) AS $$
    INSERT INTO GridLayoutFilterTBL (LayoutId, DisplayText) VALUES ($1, $2) RETURNING SysCode
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION StpAddGridLayoutFilterRow(FilterId integer, Field varchar, FilterText varchar) RETURNS void AS $$
    INSERT INTO GridLayoutFilterRowTBL (FilterId, Field, FilterText) VALUES ($1, $2, $3)
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION StpGetGridLayoutFilter(FilterId integer) RETURNS TABLE (Field varchar, FilterText varchar) AS $$
    SELECT r.Field, r.FilterText FROM GridLayoutFilterRowTBL r WHERE r.FilterId = $1 ORDER BY r.ID
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION StpDeleteGridLayoutFilter(FilterId integer) RETURNS void AS $$
    DELETE FROM GridLayoutFilterRowTBL r WHERE r.FilterId = $1;
    DELETE FROM GridLayoutFilterTBL f WHERE f.SysCode = $1
$$ LANGUAGE sql;

-- Renames filter FilterId.
CREATE OR REPLACE FUNCTION StpCreateGridLayoutFilter(FilterId integer, DisplayText varchar, Replace integer) RETURNS void AS $$
    UPDATE GridLayoutFilterTBL f SET DisplayText = $2 WHERE f.SysCode = $1
$$ LANGUAGE sql;

-- The printer of each print layout of a screen, for automatic printing (PrintingLayoutSettingFrm,
-- LayoutPrintingSetting).
CREATE TABLE IF NOT EXISTS Print_LayOut_PrinterTBL (
    FKID        integer      NOT NULL,
    LayoutId    integer      NOT NULL,
    Printername varchar(400),
    Active      boolean      NOT NULL DEFAULT false,
    PRIMARY KEY (FKID, LayoutId)
);

CREATE OR REPLACE FUNCTION STPListPrint_LayOut_Printer(FKID integer, Activeonly boolean)
RETURNS TABLE (Id integer, Printername varchar, Active boolean) AS $$
    SELECT p.LayoutId, p.Printername, p.Active FROM Print_LayOut_PrinterTBL p
    WHERE p.FKID = $1 AND (p.Active OR NOT $2) ORDER BY p.LayoutId
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION STPAddPrint_LayOut_Printer(FKID integer, LayoutId integer, Printername varchar, Active boolean) RETURNS void AS $$
    INSERT INTO Print_LayOut_PrinterTBL AS p (FKID, LayoutId, Printername, Active) VALUES ($1, $2, $3, $4)
    ON CONFLICT (FKID, LayoutId) DO UPDATE SET Printername = EXCLUDED.Printername, Active = EXCLUDED.Active
$$ LANGUAGE sql;

-- The company's header facts that print layouts show (table "Info" of a report; PrintInfo edits
-- them); the default row is the one printed.
CREATE TABLE IF NOT EXISTS PrintInfoTBL (
    ID           serial        PRIMARY KEY,
    Title        varchar(200)  NOT NULL DEFAULT '',
    CompanyName  varchar(400),
    Manager      varchar(200),
    Address      varchar(1000),
    Tel          varchar(200),
    EconomicCode varchar(50),
    NationalId   varchar(50),
    PostalCode   varchar(50),
    Comment      varchar(4000),
    IsDefault    boolean       NOT NULL DEFAULT false
);

CREATE OR REPLACE FUNCTION STPGetPrintInfoDefault(LayId integer, UserId integer) RETURNS SETOF PrintInfoTBL AS $$
    SELECT * FROM PrintInfoTBL i WHERE i.IsDefault ORDER BY i.ID LIMIT 1
$$ LANGUAGE sql;
