-- The user log (LogCls: every login and recorded change) and the grid lists the main window
-- builds its menus from (GridInfosManager; the rows come with the jobs that own the grids). An
-- older database held the user log in Logs: that table becomes UserLogs.
DO $$ BEGIN
    IF EXISTS (SELECT 1 FROM information_schema.columns WHERE table_name = 'logs' AND column_name = 'userid')
       AND NOT EXISTS (SELECT 1 FROM information_schema.tables WHERE table_name = 'userlogs') THEN
        ALTER TABLE Logs RENAME TO UserLogs;
    END IF;
END $$;

CREATE TABLE IF NOT EXISTS UserLogs (
    ID      serial        PRIMARY KEY,
    UserId  integer       NOT NULL,
    Comment varchar(4000),
    Action  integer       NOT NULL,
    Source  varchar(400),
    LogDate timestamp     NOT NULL DEFAULT LOCALTIMESTAMP(3)
);

CREATE OR REPLACE FUNCTION stpCreateLog(UserId integer, Comment varchar, Action integer, Source varchar) RETURNS void AS $$
    INSERT INTO UserLogs (UserId, Comment, Action, Source) VALUES ($1, $2, $3, $4)
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION STPDeleteAllLogs() RETURNS void AS $$
    DELETE FROM UserLogs
$$ LANGUAGE sql;

-- The shop's log (LogService.CreatLog: the calls to the online shop and their outcome), which
-- LogsReportForm lists and clears.
CREATE TABLE IF NOT EXISTS Logs (
    ID           serial        PRIMARY KEY,
    LogDate      timestamp     NOT NULL DEFAULT LOCALTIMESTAMP(3),
    SiteName     varchar(400),
    IsSuccessful boolean       NOT NULL DEFAULT false,
    Source       varchar(400),
    Action       varchar(400),
    RequestId    varchar(400),
    ResponseId   varchar(400),
    StatusCode   integer       NOT NULL DEFAULT 0,
    StatusTitle  varchar(4000),
    Description  text,
    InnerMessage text,
    RequestData  text,
    ResponseData text
);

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
