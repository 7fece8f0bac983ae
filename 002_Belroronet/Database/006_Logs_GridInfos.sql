-- The program's log (LogCls: every login and recorded change) and the grid lists the main window
-- builds its menus from (GridInfosManager; the rows come with the jobs that own the grids).
CREATE TABLE IF NOT EXISTS Logs (
    ID      serial        PRIMARY KEY,
    UserId  integer       NOT NULL,
    Comment varchar(4000),
    Action  integer       NOT NULL,
    Source  varchar(400),
    LogDate timestamp     NOT NULL DEFAULT LOCALTIMESTAMP(3)
);

CREATE OR REPLACE FUNCTION stpCreateLog(UserId integer, Comment varchar, Action integer, Source varchar) RETURNS void AS $$
    INSERT INTO Logs (UserId, Comment, Action, Source) VALUES ($1, $2, $3, $4)
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION STPDeleteAllLogs() RETURNS void AS $$
    DELETE FROM Logs
$$ LANGUAGE sql;

CREATE TABLE IF NOT EXISTS GridInfos (
    ID             integer      PRIMARY KEY,
    RefrenceName   varchar(200) NOT NULL,
    DisplayName    varchar(400) NOT NULL,
    StpName        varchar(200) NOT NULL,
    RemainField    varchar(200),
    Field1name     varchar(200),
    Field2name     varchar(200),
    canpolicy      boolean      NOT NULL DEFAULT false,
    detailref      varchar(200),
    relationcolumn varchar(200),
    multitable     boolean      NOT NULL DEFAULT false,
    PrintOutPut    boolean      NOT NULL DEFAULT false,
    printstpname   varchar(200),
    tableName      varchar(200),
    DeleteStp      varchar(200),
    UpdateStp      varchar(200),
    InsertStp      varchar(200),
    Syscodefield   varchar(200),
    AutoUpdate     boolean      NOT NULL DEFAULT false,
    SortOrder      integer      NOT NULL DEFAULT 0
);

CREATE OR REPLACE FUNCTION ListGridInfos(RefName varchar) RETURNS SETOF GridInfos AS $$
    SELECT * FROM GridInfos g WHERE lower(g.RefrenceName) = lower($1) ORDER BY g.SortOrder, g.ID
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION STPGetGridInfoRow(ID integer) RETURNS SETOF GridInfos AS $$
    SELECT * FROM GridInfos g WHERE g.ID = $1
$$ LANGUAGE sql;
