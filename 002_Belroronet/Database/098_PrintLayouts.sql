-- The plainest print layout of each screen the program prints through its layout lookup
-- (ReportPrint.GetReport, GetPrintLayoutByID): the invoices, vouchers, the paid cheque, the
-- deposit slip, stock slips, transfers, counting, labels, price and distribution lists. Each is the
-- default of its screen, in the report stand-in's layout (XML): a header band with the screen's
-- name and the labels CustomReport fills (Date, Time, User), and the Detail band the rows print in
-- (the document lists the tables of the print procedure in its order: the header's fields, then
-- the rows). A screen that has any layout keeps its own.
INSERT INTO PrintLayoutTBL (FKID, LayoutName, Layout, DefaultLayout, PrimaryLayout)
SELECT g.ID, g.DisplayName, convert_to(
    xmlelement(name "XtraReportsLayoutSerializer",
        xmlattributes('DevExpress.XtraReports.UI.XtraReport' AS "ControlType", g.RefrenceName AS "Name", 'A4' AS "PaperKind"),
        xmlelement(name "Bands",
            xmlelement(name "Item1", xmlattributes('ReportHeaderBand' AS "ControlType", 'ReportHeader' AS "Name"),
                xmlelement(name "Controls",
                    xmlelement(name "Item1", xmlattributes('XRLabel' AS "ControlType", 'headertext' AS "Name", g.DisplayName AS "Text")),
                    xmlelement(name "Item2", xmlattributes('XRLabel' AS "ControlType", 'Date' AS "Name")),
                    xmlelement(name "Item3", xmlattributes('XRLabel' AS "ControlType", 'Time' AS "Name")),
                    xmlelement(name "Item4", xmlattributes('XRLabel' AS "ControlType", 'User' AS "Name")))),
            xmlelement(name "Item2", xmlattributes('DetailBand' AS "ControlType", 'Detail' AS "Name"))))::text, 'UTF8'),
    true, true
FROM GridInfos g
WHERE g.PrintOutPut
  AND NOT EXISTS (SELECT 1 FROM PrintLayoutTBL l WHERE l.FKID = g.ID);
