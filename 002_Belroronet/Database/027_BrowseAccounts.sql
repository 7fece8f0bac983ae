-- Browsing the accounts (BrowsAccountsFrm): the voucher rows of one account of the chart of
-- accounts in the current fiscal year. A main account (1) lists the rows of its moein accounts, a
-- moein (2) its own rows, a detail account (3) the rows of its moein on its program account.
-- BrowsAccountsFrm sets both parameters itself: their defaults keep them out of the parameter dialog.
CREATE OR REPLACE FUNCTION STPListLeadAccountDocDetails(AccountId integer DEFAULT 0, __YearId integer DEFAULT NULL)
RETURNS TABLE (DocCode integer, DocDate varchar, NumCode integer, Comment varchar, AccountTitle varchar,
               AmountIn numeric, AmountOut numeric) AS $$
    SELECT h.SysCode, h.DocDate, h.NumCode, d.Comment, c.Title, d.AmmountIN, d.AmmountOUT
    FROM DocDetailTbl d
    JOIN DocTbl h ON h.SysCode = d.Fk_docSysCode
    JOIN CodeMNGDWNTbl c ON c.AccountSysCode = d.Fk_AccountSyscode
    JOIN Accounts a ON a.AccountId = $1
    WHERE h.Fk_YearId = coalesce($2, h.Fk_YearId)
      AND ((a.Type = 1 AND d.Fk_AccountId IN (SELECT m.AccountId FROM Accounts m WHERE m.ParentAccountRef = a.AccountId))
        OR (a.Type = 2 AND d.Fk_AccountId = a.AccountId)
        OR (a.Type = 3 AND d.Fk_AccountId = a.ParentAccountRef AND d.Fk_AccountSyscode = a.Fk_AccoutnSysCode))
    ORDER BY h.DocDate, h.SysCode, d.UserRowNo
$$ LANGUAGE sql;

INSERT INTO GridInfos (ID, RefrenceName, DisplayName, StpName)
VALUES (2701, 'LeadAccountDocDetails', 'Account vouchers', 'STPListLeadAccountDocDetails')
ON CONFLICT (ID) DO NOTHING;

-- Its layout, the plainest: the grid shows the columns its data has.
INSERT INTO GridLayoutTBL (FKID, LayoutName, Layout, DefaultLayout, PrimaryLayout)
SELECT g.ID, g.DisplayName, convert_to('<GridLayout />', 'UTF8'), true, true
FROM GridInfos g
WHERE g.ID = 2701 AND NOT EXISTS (SELECT 1 FROM GridLayoutTBL l WHERE l.FKID = g.ID);
