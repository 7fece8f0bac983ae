// Stand-in for DevExpress (DevExpress.XtraReports and DevExpress.XtraPrinting): a report is a set of
// bands holding labels and embedded controls, loaded from and saved to an XML layout. Its document
// lists the labels' texts and the rows of its data source (and of an embedded grid); preview, print
// and the designer are plain Windows Forms dialogs. No report layout engine is rebuilt.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Drawing.Printing;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using System.Xml.Linq;
using DevExpress.XtraPrinting.Native;

namespace DevExpress.XtraPrinting
{
    public class PrintDocumentEventArgs : EventArgs
    {
        public PrintDocumentEventArgs(PrintDocument printDocument) { PrintDocument = printDocument; }
        public PrintDocument PrintDocument { get; }
    }

    public delegate void PrintDocumentEventHandler(object sender, PrintDocumentEventArgs e);

    public class XtraPageSettings
    {
        public bool Landscape { get; set; }
        public PaperKind PaperKind { get; set; } = PaperKind.A4;
    }

    /// <summary>The built document: its name and how many pages it has.</summary>
    public class Document
    {
        public string Name { get; set; } = "";
        public int PageCount { get; internal set; }
    }

    public class PrintingSystemBase : Component
    {
        public bool ShowPrintStatusDialog { get; set; } = true;
        /// <summary>
        /// ShowMarginsWarning is only stored in this stub and nothing reads it. In DevExpress, when
        /// it is true, a warning appears before printing if the page margins fall outside the
        /// printer's printable area.
        /// </summary>
        public bool ShowMarginsWarning { get; set; } = true;
        public Document Document { get; } = new Document();
        public XtraPageSettings PageSettings { get; } = new XtraPageSettings();
        /// <summary>Page size in hundredths of an inch, as the page is turned.</summary>
        public Rectangle PageBounds { get; internal set; } = new Rectangle(0, 0, 827, 1169);
        public event PrintDocumentEventHandler StartPrint;
        internal void OnStartPrint(PrintDocument pd) => StartPrint?.Invoke(this, new PrintDocumentEventArgs(pd));
    }

    public class PrintingSystem : PrintingSystemBase { }
}

namespace DevExpress.XtraReports.UI
{
    using DevExpress.XtraPrinting;

    public class XRControlCollection : List<XRControl>
    {
        readonly XRControl owner;
        internal XRControlCollection(XRControl owner) { this.owner = owner; }
        public new void Add(XRControl c) { c.Parent = owner; base.Add(c); }
        public new void AddRange(IEnumerable<XRControl> cs) { foreach (var c in cs) Add(c); }
    }

    /// <summary>A report element: name, text, place and child controls.</summary>
    public class XRControl : Component
    {
        public XRControl() { Controls = new XRControlCollection(this); }
        public string Name { get; set; } = "";
        public virtual string Text { get; set; } = "";
        public Point Location { get; set; }
        public Size Size { get; set; } = new Size(100, 23);
        [Browsable(false)] public XRControlCollection Controls { get; }
        [Browsable(false)] public XRControl Parent { get; internal set; }
        internal string ControlType = "XRControl";
        internal IEnumerable<XRControl> AllControls() => Controls.SelectMany(c => new[] { c }.Concat(c.AllControls()));
        public override string ToString() => ControlType + " " + Name;
    }

    public class XRLabel : XRControl { public XRLabel() { ControlType = "XRLabel"; } }

    /// <summary>Hosts a Windows Forms control (the program embeds a grid) in a band.</summary>
    public class WinControlContainer : XRControl
    {
        public WinControlContainer() { ControlType = "WinControlContainer"; }
        [Browsable(false)] public Control WinControl { get; set; }
    }

    public class Band : XRControl { }
    public class DetailBand : Band { public DetailBand() { ControlType = "DetailBand"; Name = "Detail"; } }

    public class BandCollection : List<Band>
    {
        public Band this[string name] => this.FirstOrDefault(b => string.Equals(b.Name, name, StringComparison.OrdinalIgnoreCase));
    }

    public class XtraReport : Component
    {
        PaperKind paperKind = PaperKind.A4;
        Size pageSize = new Size(827, 1169);

        public string Name { get; set; } = "";
        public object DataSource { get; set; }
        internal string DataMember { get; set; } = "";
        public BandCollection Bands { get; } = new BandCollection();
        public PrintingSystemBase PrintingSystem { get; } = new PrintingSystem();
        internal bool Landscape { get => PrintingSystem.PageSettings.Landscape; set => PrintingSystem.PageSettings.Landscape = value; }

        public PaperKind PaperKind
        {
            get => paperKind;
            set
            {
                paperKind = value;
                if (value == PaperKind.A4) pageSize = new Size(827, 1169);
                else if (value == PaperKind.A5) pageSize = new Size(583, 827);
                else if (value == PaperKind.A3) pageSize = new Size(1169, 1654);
                else if (value == PaperKind.Letter) pageSize = new Size(850, 1100);
                else if (value == PaperKind.Legal) pageSize = new Size(850, 1400);
                else
                {
                    // Other kinds take their size from the installed printer's paper list, when there is one.
                    try
                    {
                        var known = new PrinterSettings().PaperSizes.Cast<PaperSize>().FirstOrDefault(p => p.Kind == value);
                        if (known != null) pageSize = new Size(known.Width, known.Height);
                    }
                    catch (Exception) { }
                }
            }
        }

        /// <summary>Paper size in hundredths of an inch (portrait).</summary>
        public Size PageSize { get => pageSize; set => pageSize = value; }

        public XRControl FindControl(string name, bool ignoreCase) =>
            Bands.SelectMany(b => new XRControl[] { b }.Concat(b.AllControls()))
                 .FirstOrDefault(c => string.Equals(c.Name, name, ignoreCase ? StringComparison.OrdinalIgnoreCase : StringComparison.Ordinal));

        // ---- layout ----

        public static XtraReport FromStream(Stream stream, bool loadState)
        {
            var r = new XtraReport();
            r.LoadLayout(stream);
            return r;
        }

        /// <summary>Reads an XML layout: bands are elements whose ControlType ends with "Band", their
        /// controls the elements below them with a ControlType.</summary>
        internal void LoadLayout(Stream stream)
        {
            var root = Xml.Load(stream).Root;
            Name = (string)root.Attribute("Name") ?? Name;
            DataMember = (string)root.Attribute("DataMember") ?? "";
            if (Enum.TryParse((string)root.Attribute("PaperKind"), out PaperKind pk)) PaperKind = pk;
            if (int.TryParse((string)root.Attribute("PageWidth"), out int pw) && int.TryParse((string)root.Attribute("PageHeight"), out int ph))
                pageSize = new Size(pw, ph);
            Landscape = string.Equals((string)root.Attribute("Landscape"), "true", StringComparison.OrdinalIgnoreCase);
            Bands.Clear();
            foreach (var be in root.Descendants().Where(IsBand))
            {
                string type = Short((string)be.Attribute("ControlType"));
                Band band = type == "DetailBand" ? new DetailBand() : new Band { ControlType = type };
                band.Name = (string)be.Attribute("Name") ?? type;
                foreach (var ce in be.Descendants().Where(x => x.Attribute("ControlType") != null && !IsBand(x)))
                {
                    string ct = Short((string)ce.Attribute("ControlType"));
                    XRControl c = ct == "XRLabel" ? new XRLabel() : ct == "WinControlContainer" ? new WinControlContainer() : new XRControl { ControlType = ct };
                    c.Name = (string)ce.Attribute("Name") ?? "";
                    c.Text = (string)ce.Attribute("Text") ?? "";
                    c.Location = ParsePoint((string)ce.Attribute("LocationFloat"));
                    var s = ParsePoint((string)ce.Attribute("SizeF")); if (s != Point.Empty) c.Size = new Size(s.X, s.Y);
                    band.Controls.Add(c);
                }
                Bands.Add(band);
            }
        }

        static bool IsBand(XElement x) => ((string)x.Attribute("ControlType") ?? "").EndsWith("Band", StringComparison.Ordinal);
        static string Short(string t) { t = t ?? ""; int i = t.LastIndexOf('.'); t = i >= 0 ? t.Substring(i + 1) : t; i = t.IndexOf(','); return i >= 0 ? t.Substring(0, i) : t; }
        static Point ParsePoint(string s)
        {
            var p = (s ?? "").Split(',');
            return p.Length == 2 && float.TryParse(p[0], NumberStyles.Float, CultureInfo.InvariantCulture, out float x)
                   && float.TryParse(p[1], NumberStyles.Float, CultureInfo.InvariantCulture, out float y) ? new Point((int)x, (int)y) : Point.Empty;
        }

        public void SaveLayout(Stream stream)
        {
            Func<XRControl, XElement> el = null;
            int n = 0;
            el = c => new XElement("Item" + (++n), new XAttribute("ControlType", c.ControlType), new XAttribute("Name", c.Name ?? ""),
                new XAttribute("Text", c.Text ?? ""),
                new XAttribute("LocationFloat", c.Location.X + "," + c.Location.Y), new XAttribute("SizeF", c.Size.Width + "," + c.Size.Height),
                c.Controls.Count > 0 ? new XElement("Controls", c.Controls.Select(el)) : null);
            var root = new XElement("XtraReportsLayoutSerializer", new XAttribute("ControlType", "DevExpress.XtraReports.UI.XtraReport"),
                new XAttribute("Name", Name ?? ""), new XAttribute("DataMember", DataMember ?? ""), new XAttribute("PaperKind", PaperKind.ToString()),
                new XAttribute("PageWidth", pageSize.Width), new XAttribute("PageHeight", pageSize.Height), new XAttribute("Landscape", Landscape ? "true" : "false"),
                new XElement("Bands", Bands.Select(el)));
            new XDocument(root).Save(stream);
        }

        // ---- document ----

        PlainDocument document;

        Rectangle PrintableBounds()
        {
            var b = PrintingSystem.PageBounds;
            return new Rectangle(0, 0, Math.Max(100, b.Width - 120), Math.Max(100, b.Height - 120));
        }

        /// <summary>Builds the document: the bands' texts, then every table of the data source, then the
        /// rows of an embedded grid.</summary>
        public void CreateDocument()
        {
            PrintingSystem.PageBounds = Landscape ? new Rectangle(0, 0, pageSize.Height, pageSize.Width) : new Rectangle(Point.Empty, pageSize);
            var doc = new PlainDocument { Title = PrintingSystem.Document.Name };
            foreach (var band in Bands)
                foreach (var c in band.AllControls())
                {
                    if (c is WinControlContainer wc && wc.WinControl != null)
                    {
                        object source = wc.WinControl.GetType().GetProperty("DataSource")?.GetValue(wc.WinControl);
                        doc.Tables.Add(DocTable.FromSource(source, "", null));
                    }
                    else if (!string.IsNullOrEmpty(c.Text)) doc.Lines.Add(c.Text);
                }
            if (DataSource is DataSet ds)
            {
                var tables = ds.Tables.Cast<DataTable>().OrderBy(t => string.Equals(t.TableName, DataMember, StringComparison.OrdinalIgnoreCase) ? 0 : 1);
                foreach (DataTable t in tables) doc.Tables.Add(DocTable.FromSource(t, "", t.TableName));
            }
            else if (DataSource != null) doc.Tables.Add(DocTable.FromSource(DataSource, DataMember, DataMember));
            document = doc;
            PrintingSystem.Document.PageCount = doc.PageCount(PrintableBounds());
        }

        PlainDocument Built()
        {
            if (document == null) CreateDocument();
            document.Title = PrintingSystem.Document.Name;
            return document;
        }

        PrintDocument MakePrintDocument(string printerName)
        {
            var pd = Built().CreatePrintDocument(PrintingSystem.Document.Name);
            if (!string.IsNullOrEmpty(printerName)) pd.PrinterSettings.PrinterName = printerName;
            pd.DefaultPageSettings.Landscape = Landscape;
            if (!ShowStatus) pd.PrintController = new StandardPrintController();
            return pd;
        }

        bool ShowStatus => PrintingSystem.ShowPrintStatusDialog;

        public void Print() => Print(null);

        public void Print(string printerName)
        {
            var pd = MakePrintDocument(printerName);
            PrintingSystem.OnStartPrint(pd);
            pd.Print();
        }

        public bool? PrintDialog()
        {
            var pd = MakePrintDocument(null);
            using (var dlg = new System.Windows.Forms.PrintDialog { Document = pd, UseEXDialog = true })
            {
                if (dlg.ShowDialog() != DialogResult.OK) return false;
            }
            PrintingSystem.OnStartPrint(pd);
            pd.Print();
            return true;
        }

        void Preview(bool modal) => Built().ShowPreview(PrintingSystem.Document.Name, modal, null, PrintingSystem.PageBounds.Size, () => PrintDialog());

        public void ShowPreview() => Preview(false);
        public void ShowPreviewDialog() => Preview(true);

        /// <summary>A plain designer: the bands and their controls in a tree, the selected one in a
        /// property grid.</summary>
        public void ShowDesignerDialog()
        {
            using (var form = new Form { Text = Name, Width = 800, Height = 600, StartPosition = FormStartPosition.CenterScreen })
            {
                var tree = new TreeView { Dock = DockStyle.Left, Width = 280, HideSelection = false };
                var grid = new PropertyGrid { Dock = DockStyle.Fill };
                var bar = new ToolStrip();
                Action<TreeNodeCollection, XRControl> add = null;
                add = (nodes, c) => { var n = nodes.Add(c.ToString()); n.Tag = c; foreach (var k in c.Controls) add(n.Nodes, k); };
                Action fill = () =>
                {
                    tree.Nodes.Clear();
                    var root = tree.Nodes.Add("Report " + Name); root.Tag = this;
                    foreach (var b in Bands) add(root.Nodes, b);
                    tree.ExpandAll();
                };
                fill();
                tree.AfterSelect += (s, e) => grid.SelectedObject = e.Node.Tag;
                grid.PropertyValueChanged += (s, e) => { if (tree.SelectedNode != null) tree.SelectedNode.Text = tree.SelectedNode.Tag.ToString(); };
                // Labels go into the selected band (or the one holding the selected control); a Detail band is made when there is none.
                bar.Items.Add("Add label", null, (s, e) =>
                {
                    var target = tree.SelectedNode?.Tag as XRControl;
                    while (target != null && !(target is Band)) target = target.Parent;
                    if (target == null) { target = Bands["Detail"]; if (target == null) { target = new DetailBand(); Bands.Add((Band)target); } }
                    target.Controls.Add(new XRLabel { Name = "label" + (target.Controls.Count + 1), Text = "label" });
                    fill();
                });
                bar.Items.Add("Remove", null, (s, e) =>
                {
                    if (tree.SelectedNode?.Tag is XRControl c)
                    {
                        if (c is Band b) Bands.Remove(b); else c.Parent?.Controls.Remove(c);
                        grid.SelectedObject = null; fill();
                    }
                });
                form.Controls.Add(grid); form.Controls.Add(tree); form.Controls.Add(bar);
                form.ShowDialog();
            }
            document = null;
        }
    }
}
