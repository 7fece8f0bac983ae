-- Accounting documents (DocumentCls) and their rows (DocRowCls and the rows derived from it):
-- the header in DocTbl, the rows in DocDetailTbl, and the procedures that load and save them.

-- Gregorian date of a Shamsi date 'yyyy/mm/dd' (documents keep both).
CREATE OR REPLACE FUNCTION FunShamsiToMiladi(ShamsiDate varchar) RETURNS timestamp AS $$
DECLARE
    jy integer; jm integer; jd integer; gy integer; days integer; leap integer; i integer;
    gdm integer[] := ARRAY[0, 31, 28, 31, 30, 31, 30, 31, 31, 30, 31, 30, 31];
BEGIN
    IF ShamsiDate IS NULL OR ShamsiDate !~ '^\d{4}/\d{1,2}/\d{1,2}$' THEN RETURN NULL; END IF;
    jy := split_part(ShamsiDate, '/', 1)::integer;
    jm := split_part(ShamsiDate, '/', 2)::integer;
    jd := split_part(ShamsiDate, '/', 3)::integer;
    jy := jy + 1595;
    days := -355668 + (365 * jy) + ((jy / 33) * 8) + (((jy % 33) + 3) / 4) + jd
            + CASE WHEN jm < 7 THEN (jm - 1) * 31 ELSE ((jm - 7) * 30) + 186 END;
    gy := 400 * (days / 146097);
    days := days % 146097;
    IF days > 36524 THEN
        days := days - 1;
        gy := gy + 100 * (days / 36524);
        days := days % 36524;
        IF days >= 365 THEN days := days + 1; END IF;
    END IF;
    gy := gy + 4 * (days / 1461);
    days := days % 1461;
    IF days > 365 THEN
        gy := gy + ((days - 1) / 365);
        days := (days - 1) % 365;
    END IF;
    days := days + 1;
    leap := CASE WHEN (gy % 4 = 0 AND gy % 100 <> 0) OR gy % 400 = 0 THEN 1 ELSE 0 END;
    gdm[3] := 28 + leap;
    i := 1;
    WHILE i <= 12 AND days > gdm[i + 1] LOOP
        days := days - gdm[i + 1];
        i := i + 1;
    END LOOP;
    RETURN make_date(gy, i, days)::timestamp;
END
$$ LANGUAGE plpgsql IMMUTABLE;

CREATE TABLE IF NOT EXISTS DocTbl (
    SysCode          serial         PRIMARY KEY,
    DocDate          varchar(10)    NOT NULL,
    DocMiladiDate    timestamp,
    Comment          varchar(4000)  NOT NULL DEFAULT '',
    StrCode          varchar(50)    NOT NULL DEFAULT '',
    NumCode          integer        NOT NULL DEFAULT 0,
    CurBaseRate1     numeric(28, 8) NOT NULL DEFAULT 1,
    CurBaseRate2     numeric(28, 8) NOT NULL DEFAULT 1,
    CurBaseRate3     numeric(28, 8) NOT NULL DEFAULT 1,
    CurRate1Part2    numeric(28, 8) NOT NULL DEFAULT 1,
    CurRate2Part2    numeric(28, 8) NOT NULL DEFAULT 1,
    CurRate3Part2    numeric(28, 8) NOT NULL DEFAULT 1,
    Fk_ProjectID     integer        NOT NULL DEFAULT 0,
    Fk_TypeID        integer        NOT NULL DEFAULT 2,
    IsTemp           boolean        NOT NULL DEFAULT false,
    OpeningMoeinCode integer,
    Fk_YearId        integer        NOT NULL DEFAULT 1,
    Lock             boolean        NOT NULL DEFAULT false,
    UserIDNO         integer        NOT NULL DEFAULT 0,
    SystemDate       timestamp      NOT NULL DEFAULT LOCALTIMESTAMP(3)
);

CREATE TABLE IF NOT EXISTS DocDetailTbl (
    Syscode              serial         PRIMARY KEY,
    Fk_docSysCode        integer        NOT NULL REFERENCES DocTbl (SysCode) ON DELETE CASCADE,
    Fk_AccountSyscode    integer        NOT NULL REFERENCES CodeMNGDWNTbl (AccountSysCode),
    AmmountIN            numeric(28, 4) NOT NULL DEFAULT 0,
    AmmountOUT           numeric(28, 4) NOT NULL DEFAULT 0,
    UserRowNo            integer        NOT NULL DEFAULT 0,
    ArchiveName          varchar(200)   NOT NULL DEFAULT '',
    SndFk_AccountSyscode integer        NOT NULL DEFAULT 0,
    Comment              varchar(4000)  NOT NULL DEFAULT '',
    Cur1Amount           numeric(28, 4) NOT NULL DEFAULT 0,
    Cur2Amount           numeric(28, 4) NOT NULL DEFAULT 0,
    Cur3Amount           numeric(28, 4) NOT NULL DEFAULT 0,
    Chek                 boolean        NOT NULL DEFAULT false,
    FK_VisitorSysCode    integer        NOT NULL DEFAULT 0,
    IsVisitorAutoDoc     boolean        NOT NULL DEFAULT false,
    IsUpdate             boolean        NOT NULL DEFAULT true,
    Fk_AccountId         integer        NOT NULL DEFAULT 0,
    IsMoeinRow           boolean        NOT NULL DEFAULT false,
    MoreType             integer        NOT NULL DEFAULT 0,
    LinkFrom             integer        NOT NULL DEFAULT 0,
    LinkRtnMain          integer        NOT NULL DEFAULT 0,
    LinkRtnFrom          integer        NOT NULL DEFAULT 0
);

-- The inline SQL of the year closing names the fiscal year Fk_YearId, deletes documents with their
-- rows, and keeps OpeningMoeinCode NULL on documents that are not opening documents of an account.
DO $$ BEGIN
    IF EXISTS (SELECT 1 FROM information_schema.columns WHERE table_name = 'doctbl' AND column_name = 'yearid') THEN
        DROP VIEW IF EXISTS VW_DocHeader CASCADE;
        ALTER TABLE DocTbl RENAME COLUMN YearId TO Fk_YearId;
    END IF;
    ALTER TABLE DocTbl ALTER COLUMN OpeningMoeinCode DROP NOT NULL;
    ALTER TABLE DocTbl ALTER COLUMN OpeningMoeinCode DROP DEFAULT;
    UPDATE DocTbl SET OpeningMoeinCode = NULL WHERE OpeningMoeinCode = 0;
    IF EXISTS (SELECT 1 FROM pg_constraint WHERE conname = 'docdetailtbl_fk_docsyscode_fkey' AND confdeltype <> 'c') THEN
        ALTER TABLE DocDetailTbl DROP CONSTRAINT docdetailtbl_fk_docsyscode_fkey;
        ALTER TABLE DocDetailTbl ADD CONSTRAINT docdetailtbl_fk_docsyscode_fkey FOREIGN KEY (Fk_docSysCode) REFERENCES DocTbl (SysCode) ON DELETE CASCADE;
    END IF;
END $$;

-- Projects (cost centres) a document or invoice is booked to (ProjectFrm).
CREATE TABLE IF NOT EXISTS ProjectTbl (
    ID       serial       PRIMARY KEY,
    Title    varchar(200) NOT NULL,
    IsActive boolean      NOT NULL DEFAULT true
);

-- The header columns DocumentCls reads.
CREATE OR REPLACE VIEW VW_DocHeader AS
    SELECT d.SysCode AS DocsysCode, d.DocDate, d.DocMiladiDate, d.UserIDNO, coalesce(u.UName, '') AS UName,
           coalesce(u.UID, 0) AS UID, coalesce(u.SecureLevel, 3) AS SecureLevel, d.SystemDate,
           d.Comment AS DocComment, d.Lock, d.StrCode, d.NumCode, d.CurBaseRate1, d.CurBaseRate2,
           d.CurBaseRate3, d.CurRate1Part2, d.CurRate2Part2, d.CurRate3Part2, d.Fk_ProjectID,
           coalesce(p.Title, '')::varchar AS ProjectName, d.Fk_TypeID, d.IsTemp, d.OpeningMoeinCode, d.Fk_YearId AS YearId
    FROM DocTbl d LEFT JOIN Users u ON u.UID = d.UserIDNO LEFT JOIN ProjectTbl p ON p.ID = d.Fk_ProjectID;

-- A row with the links other rows hold to it; a settling row that a return row undid holds none.
CREATE OR REPLACE VIEW VW_DocDetail AS
    SELECT r.*,
           coalesce((SELECT min(x.Syscode) FROM DocDetailTbl x WHERE x.LinkFrom = r.Syscode
                     AND NOT EXISTS (SELECT 1 FROM DocDetailTbl y WHERE y.LinkRtnFrom = x.Syscode)), 0) AS LinkedTo,
           coalesce((SELECT min(x.Syscode) FROM DocDetailTbl x WHERE x.LinkRtnFrom = r.Syscode), 0) AS LinkRtnTo
    FROM DocDetailTbl r;

-- The document DocumentCode, or the one holding the row DetailCode: its header on each of its rows.
CREATE OR REPLACE FUNCTION STPGetDocument(DocumentCode integer, DetailCode integer)
RETURNS TABLE (DocsysCode integer, DocDate varchar, DocMiladiDate timestamp, UserIDNO integer, UName varchar,
               UID integer, SecureLevel integer, SystemDate timestamp, DocComment varchar, Lock boolean,
               StrCode varchar, NumCode integer, CurBaseRate1 numeric, CurBaseRate2 numeric, CurBaseRate3 numeric,
               CurRate1Part2 numeric, CurRate2Part2 numeric, CurRate3Part2 numeric, Fk_ProjectID integer,
               ProjectName varchar, Fk_TypeID integer, IsTemp boolean, OpeningMoeinCode integer, Syscode integer) AS $$
    SELECT h.DocsysCode, h.DocDate, h.DocMiladiDate, h.UserIDNO, h.UName, h.UID, h.SecureLevel, h.SystemDate,
           h.DocComment, h.Lock, h.StrCode, h.NumCode, h.CurBaseRate1, h.CurBaseRate2, h.CurBaseRate3,
           h.CurRate1Part2, h.CurRate2Part2, h.CurRate3Part2, h.Fk_ProjectID, h.ProjectName, h.Fk_TypeID,
           h.IsTemp, h.OpeningMoeinCode, coalesce(r.Syscode, 0)
    FROM VW_DocHeader h LEFT JOIN DocDetailTbl r ON r.Fk_docSysCode = h.DocsysCode
    WHERE h.DocsysCode = CASE WHEN $1 <> 0 THEN $1
                              ELSE (SELECT x.Fk_docSysCode FROM DocDetailTbl x WHERE x.Syscode = $2) END
    ORDER BY r.UserRowNo, r.Syscode
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION STPGetDocumentHeader(DocumentCode integer) RETURNS SETOF VW_DocHeader AS $$
    SELECT * FROM VW_DocHeader WHERE DocsysCode = $1
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION STPGetDocDetailList(DocCode integer) RETURNS SETOF VW_DocDetail AS $$
    SELECT * FROM VW_DocDetail WHERE Fk_docSysCode = $1 ORDER BY UserRowNo, Syscode
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION STPGetDocDetail(DetailCode integer) RETURNS SETOF VW_DocDetail AS $$
    SELECT * FROM VW_DocDetail WHERE Syscode = $1
$$ LANGUAGE sql;

-- RETURN: the new document's code. DocUser (the year closing sends it) is the document's user.
DROP FUNCTION IF EXISTS STPCreateDocHeader(varchar, varchar, varchar, integer, numeric, numeric, numeric, numeric, numeric, numeric, integer, integer, boolean, integer, integer);
CREATE OR REPLACE FUNCTION STPCreateDocHeader(DocDate varchar, Comment varchar, StrCode varchar, NumCode integer,
    CurBaseRate1 numeric, CurBaseRate2 numeric, CurBaseRate3 numeric, CurRate1Part2 numeric, CurRate2Part2 numeric,
    CurRate3Part2 numeric, ProjectID integer, Type integer, IsTemp boolean, OpeningMoeinCode integer, YearId integer,
    DocUser integer DEFAULT NULL)
RETURNS integer AS $$
    INSERT INTO DocTbl (DocDate, DocMiladiDate, Comment, StrCode, NumCode, CurBaseRate1, CurBaseRate2, CurBaseRate3,
                        CurRate1Part2, CurRate2Part2, CurRate3Part2, Fk_ProjectID, Fk_TypeID, IsTemp, OpeningMoeinCode,
                        Fk_YearId, UserIDNO)
    VALUES ($1, FunShamsiToMiladi($1), coalesce($2, ''), coalesce($3, ''), coalesce($4, 0), coalesce($5, 1), coalesce($6, 1),
            coalesce($7, 1), coalesce($8, 1), coalesce($9, 1), coalesce($10, 1), coalesce($11, 0), coalesce($12, 2),
            coalesce($13, false), nullif($14, 0), coalesce($15, 1), coalesce($16, FunUserId()))
    RETURNING SysCode
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION STPEditDocHeader(DocCode integer, DocDate varchar, Comment varchar, StrCode varchar,
    NumCode integer, CurBaseRate1 numeric, CurBaseRate2 numeric, CurBaseRate3 numeric, CurRate1Part2 numeric,
    CurRate2Part2 numeric, CurRate3Part2 numeric, ProjectID integer, Type integer, IsTemp boolean, OpeningMoeinCode integer)
RETURNS void AS $$
    UPDATE DocTbl SET DocDate = $2, DocMiladiDate = FunShamsiToMiladi($2), Comment = coalesce($3, ''),
           StrCode = coalesce($4, ''), NumCode = coalesce($5, 0), CurBaseRate1 = coalesce($6, 1),
           CurBaseRate2 = coalesce($7, 1), CurBaseRate3 = coalesce($8, 1), CurRate1Part2 = coalesce($9, 1),
           CurRate2Part2 = coalesce($10, 1), CurRate3Part2 = coalesce($11, 1), Fk_ProjectID = coalesce($12, 0),
           Fk_TypeID = coalesce($13, 2), IsTemp = coalesce($14, false), OpeningMoeinCode = nullif($15, 0)
    WHERE SysCode = $1
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION stpdeletedoc(DocCode integer) RETURNS void AS $$
    DELETE FROM DocTbl WHERE SysCode = $1
$$ LANGUAGE sql;

-- The moein a row of the account AccountCode is booked on when its form names none: the moein whose
-- setting pairs with the account's own setting (Program.XAccountCode -> Program.XMoeinCode), the
-- moein a detail account of the chart ties it to, else its account group's default moein.
CREATE OR REPLACE FUNCTION FunDefaultMoeinOfAccount(AccountCode integer) RETURNS integer AS $$
    SELECT coalesce(
        (SELECT m.KeyValue::integer FROM DataBaseSetting a
         JOIN DataBaseSetting m ON m.UserId = 0 AND m.KeyName = replace(replace(a.KeyName, 'accountcode', 'moeincode'), 'accoutcode', 'moeincode')
         WHERE a.UserId = 0 AND a.KeyName LIKE 'program.%acc%code%' AND a.KeyValue = $1::varchar AND m.KeyValue ~ '^\d+$' AND m.KeyValue <> '0'
         ORDER BY a.KeyName LIMIT 1),
        (SELECT t.ParentAccountRef FROM Accounts t WHERE t.Type = 3 AND t.Fk_AccoutnSysCode = $1 ORDER BY t.AccountId LIMIT 1),
        (SELECT s.KeyValue::integer FROM CodeMNGDWNTbl d
         JOIN DataBaseSetting s ON s.UserId = 0 AND s.KeyValue ~ '^\d+$' AND s.KeyName = 'program.' || CASE d.FK_AccountSysCode0
             WHEN 1 THEN 'receivableaccountmoeincode' WHEN 2 THEN 'remainstockmoeincode75' WHEN 3 THEN 'costdefaultmoeincode'
             WHEN 4 THEN 'bankmoeincode' WHEN 5 THEN 'cashmoeincode' WHEN 6 THEN 'checkinmoeincode' WHEN 7 THEN 'checkoutmoeincode'
             WHEN 8 THEN 'ghestinmoeincode' WHEN 9 THEN 'invoicesellmoeincode' WHEN 10 THEN 'invoicebuymoeincode'
             WHEN 11 THEN 'invoicefromsellmoeincode' WHEN 12 THEN 'invoicefrombuymoeincode' WHEN 13 THEN 'jarishorakadefaultmoeincode'
             WHEN 14 THEN 'incomedefaultmoeincode' ELSE 'otherunknowmoeincode' END
         WHERE d.AccountSysCode = $1),
        0)
$$ LANGUAGE sql STABLE;

-- RETURN: the new row's code. A row that another row already settles (and no return row undid) cannot be settled again
-- (error 50202, DocumentForm's RowLinkedBefore).
CREATE OR REPLACE FUNCTION STPCreateDocDetail(DocCode integer, AccountCode integer, AmountIn numeric, AmountOut numeric,
    SndAccountCode integer, Comment varchar, Cur1Amount numeric, Cur2Amount numeric, Cur3Amount numeric,
    VisitorSysCode integer, IsVisitorAutoDoc boolean, MoeinAccountID integer, IsMoeinRow boolean, MoreType integer,
    LinkFrom integer, LinkRtnMain integer, LinkRtnFrom integer)
RETURNS integer AS $$
DECLARE NewCode integer;
BEGIN
    IF coalesce(LinkFrom, 0) <> 0 AND EXISTS (SELECT 1 FROM DocDetailTbl x WHERE x.LinkFrom = STPCreateDocDetail.LinkFrom
                                             AND NOT EXISTS (SELECT 1 FROM DocDetailTbl y WHERE y.LinkRtnFrom = x.Syscode)) THEN
        RAISE EXCEPTION 'Msg 50202: %', 'row linked before';
    END IF;
    INSERT INTO DocDetailTbl (Fk_docSysCode, Fk_AccountSyscode, AmmountIN, AmmountOUT, UserRowNo, SndFk_AccountSyscode,
                              Comment, Cur1Amount, Cur2Amount, Cur3Amount, FK_VisitorSysCode, IsVisitorAutoDoc,
                              Fk_AccountId, IsMoeinRow, MoreType, LinkFrom, LinkRtnMain, LinkRtnFrom)
    VALUES (DocCode, AccountCode, coalesce(AmountIn, 0), coalesce(AmountOut, 0),
            (SELECT count(*) + 1 FROM DocDetailTbl x WHERE x.Fk_docSysCode = STPCreateDocDetail.DocCode),
            coalesce(SndAccountCode, 0), coalesce(Comment, ''), coalesce(Cur1Amount, 0), coalesce(Cur2Amount, 0),
            coalesce(Cur3Amount, 0), coalesce(VisitorSysCode, 0), coalesce(IsVisitorAutoDoc, false),
            coalesce(nullif(MoeinAccountID, 0), FunDefaultMoeinOfAccount(AccountCode)), coalesce(IsMoeinRow, false),
            coalesce(MoreType, 0), coalesce(LinkFrom, 0),
            coalesce(LinkRtnMain, 0), coalesce(LinkRtnFrom, 0))
    RETURNING Syscode INTO NewCode;
    RETURN NewCode;
END
$$ LANGUAGE plpgsql;

CREATE OR REPLACE FUNCTION STPEditDocDetail(DetailCode integer, DocCode integer, AccountCode integer, AmountIn numeric,
    AmountOut numeric, SndAccountCode integer, Comment varchar, Cur1Amount numeric, Cur2Amount numeric,
    Cur3Amount numeric, VisitorSysCode integer, IsVisitorAutoDoc boolean, MoeinAccountID integer, IsMoeinRow boolean,
    MoreType integer, LinkFrom integer, LinkRtnMain integer, LinkRtnFrom integer)
RETURNS void AS $$
    UPDATE DocDetailTbl SET Fk_AccountSyscode = $3, AmmountIN = coalesce($4, 0), AmmountOUT = coalesce($5, 0),
           SndFk_AccountSyscode = coalesce($6, 0), Comment = coalesce($7, ''), Cur1Amount = coalesce($8, 0),
           Cur2Amount = coalesce($9, 0), Cur3Amount = coalesce($10, 0), FK_VisitorSysCode = coalesce($11, 0),
           IsVisitorAutoDoc = coalesce($12, false), Fk_AccountId = coalesce(nullif($13, 0), FunDefaultMoeinOfAccount($3)),
           IsMoeinRow = coalesce($14, false),
           MoreType = coalesce($15, 0), LinkFrom = coalesce($16, 0), LinkRtnMain = coalesce($17, 0),
           LinkRtnFrom = coalesce($18, 0), IsUpdate = true
    WHERE Syscode = $1
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION STPDeleteDocDetail(DetailCode integer) RETURNS void AS $$
    DELETE FROM DocDetailTbl WHERE Syscode = $1
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION STPEditDocRowComment(docDetailCode integer, Comment varchar) RETURNS void AS $$
    UPDATE DocDetailTbl SET Comment = coalesce($2, '') WHERE Syscode = $1
$$ LANGUAGE sql;

-- The balance of an account: its debits less its credits.
CREATE OR REPLACE FUNCTION STPGetAccountRemain(AccountCode integer) RETURNS TABLE (Remain numeric) AS $$
    SELECT coalesce(sum(AmmountIN - AmmountOUT), 0) FROM DocDetailTbl WHERE Fk_AccountSyscode = $1
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION STPListProject() RETURNS SETOF ProjectTbl AS $$
    SELECT * FROM ProjectTbl ORDER BY ID
$$ LANGUAGE sql;
COMMENT ON FUNCTION STPListProject() IS 'base table: ProjectTbl';

CREATE OR REPLACE FUNCTION STPCreateProject(Title varchar, IsActive boolean) RETURNS void AS $$
    INSERT INTO ProjectTbl (Title, IsActive) VALUES ($1, coalesce($2, true))
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION STPEditProject(ID integer, Title varchar, IsActive boolean) RETURNS void AS $$
    UPDATE ProjectTbl SET Title = $2, IsActive = coalesce($3, true) WHERE ProjectTbl.ID = $1
$$ LANGUAGE sql;

-- A project that documents are booked to cannot be deleted.
CREATE OR REPLACE FUNCTION STPDeleteProject(ID integer) RETURNS void AS $$
BEGIN
    IF EXISTS (SELECT 1 FROM DocTbl d WHERE d.Fk_ProjectID = STPDeleteProject.ID) THEN
        RAISE EXCEPTION 'Msg 547: %', 'The DELETE statement conflicted with the REFERENCE constraint';
    END IF;
    DELETE FROM ProjectTbl p WHERE p.ID = STPDeleteProject.ID;
END
$$ LANGUAGE plpgsql;
