-- Grid and print layouts of every list, and the saved filters of a grid layout
-- (PackageUpdatesform.GridLayout and its command-line switches /addlayouts …, GridLayoutController,
-- the layout managers, ReportPrint, GridFilter). A layout belongs to the grid FKID (GridInfos id).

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

-- The lists: id, LayoutName, canpolicy (a restricted layout needs its own policy), DefaultLayout,
-- PrimaryLayout.
CREATE OR REPLACE FUNCTION ListGridLayouts(FKID integer)
RETURNS TABLE (id integer, LayoutName varchar, canpolicy boolean, DefaultLayout boolean, PrimaryLayout boolean) AS $$
    SELECT l.ID, l.LayoutName, l.canpolicy, l.DefaultLayout, l.PrimaryLayout FROM GridLayoutTBL l WHERE l.FKID = $1 ORDER BY l.ID
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION ListPrintLayouts(FKID integer)
RETURNS TABLE (id integer, LayoutName varchar, canpolicy boolean, DefaultLayout boolean, PrimaryLayout boolean) AS $$
    SELECT l.ID, l.LayoutName, l.canpolicy, l.DefaultLayout, l.PrimaryLayout FROM PrintLayoutTBL l WHERE l.FKID = $1 ORDER BY l.ID
$$ LANGUAGE sql;

-- Saves over layout OldLayoutId (keeping its name when none is given), or adds a new one; a
-- default layout takes the default from the grid's others. Returns the layout's id (ExecuteScalar).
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

-- Filters: a title and its rows of field and filter text. Adding one returns its id (ExecuteScalar).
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

CREATE OR REPLACE FUNCTION StpDeleteGridLayoutFilter(FilterId integer) RETURNS void AS $$
    DELETE FROM GridLayoutFilterRowTBL r WHERE r.FilterId = $1;
    DELETE FROM GridLayoutFilterTBL f WHERE f.SysCode = $1
$$ LANGUAGE sql;
