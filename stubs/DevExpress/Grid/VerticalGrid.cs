// Stand-in for DevExpress (XtraVerticalGrid): a grid that shows one record of its DataSource with a row
// for each field (caption on one side, value on the other), in a two-column DataGridView; category rows
// group rows and open or close them; an editable row writes to the record's field or to its own Value.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using System.Xml;
using DevExpress.Utils;
using DevExpress.XtraEditors.Repository;
using DevExpress.XtraVerticalGrid.Rows;

namespace DevExpress.XtraVerticalGrid
{
    /// <summary>
    /// Shows one record of a DataTable, list or list source in a two-column virtual-mode
    /// DataGridView. Captions of the visible rows go in the first column and values in the second,
    /// read and written through the cell-value events. Changes to the row collections, to a row's
    /// caption, field name or Value, to a category's open state or to Editable call Refill, which
    /// rebuilds the shown list unless BeginInit or BeginUpdate calls are still open. A row's value
    /// comes from its field in the record, or from its own Value when there is no record or no
    /// field name.
    /// </summary>
    public enum LayoutViewStyle { BandsView, SingleRecordView, MultiRecordView }
    public enum TreeButtonStyle { Default, ExplorerBar, OutlookHorz, TreeView }

    public class VGridOptionsView
    {
        internal Action Changed;
        public bool AutoScaleBands { get; set; }
        public int MinRowAutoHeight { get; set; }
        public bool ShowFocusedFrame { get; set; } = true;
        public int FixedLineWidth { get; set; } = 2;
    }

    public class VGridOptionsBehavior
    {
        internal Action Changed;
        bool editable = true;
        public bool Editable { get => editable; set { editable = value; Changed?.Invoke(); } }
        public bool AutoSelectAllInEditor { get; set; } = true;
        public bool SmartExpand { get; set; } = true;
    }

    public class VGridAppearanceCollection
    {
        readonly VGridControl owner;
        internal VGridAppearanceCollection(VGridControl owner) { this.owner = owner; }
        public AppearanceObject Category { get; } = new AppearanceObject();
        public AppearanceObject FocusedRow { get; } = new AppearanceObject();
        public AppearanceObject Empty { get; } = new AppearanceObject();

        /// <summary>Reads the appearances a layout file keeps (row header and value colours).</summary>
        public void RestoreLayoutFromXml(string xmlFile) => owner.RestoreLayoutFromXml(xmlFile);
        /// <summary>
        /// Both layout methods here pass to the control, so they write and read the row layout
        /// (header width, captions, visibility, heights), unlike DevExpress, where the appearance
        /// collection keeps the appearance settings.
        /// </summary>
        public void SaveLayoutToXml(string xmlFile) => owner.SaveLayoutToXml(xmlFile);
    }

    public class VGridRows : Collection<BaseRow>
    {
        internal Action Changed;
        public void AddRange(BaseRow[] rows) { foreach (var r in rows) Add(r); }
        public BaseRow this[string name] => this.FirstOrDefault(r => r.Name == name);
        protected override void InsertItem(int index, BaseRow item) { base.InsertItem(index, item); item.ownerRows = this; Changed?.Invoke(); }
        protected override void RemoveItem(int index) { base.RemoveItem(index); Changed?.Invoke(); }
        protected override void ClearItems() { base.ClearItems(); Changed?.Invoke(); }
        internal void OnChanged() => Changed?.Invoke();
    }

    public class VGridControl : UserControl, ISupportInitialize
    {
        readonly DataGridView grid;
        readonly List<BaseRow> shown = new List<BaseRow>();
        object dataSource;
        int initCount, focusedRecord;

        public VGridControl()
        {
            Appearance = new VGridAppearanceCollection(this);
            grid = new DataGridView
            {
                Dock = DockStyle.Fill, AllowUserToAddRows = false, AllowUserToDeleteRows = false, AllowUserToResizeRows = false,
                RowHeadersVisible = false, ColumnHeadersVisible = false, SelectionMode = DataGridViewSelectionMode.CellSelect, MultiSelect = false,
                BackgroundColor = SystemColors.Window, EditMode = DataGridViewEditMode.EditOnKeystrokeOrF2, VirtualMode = true,
                AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
            };
            grid.Columns.Add(new DataGridViewTextBoxColumn { ReadOnly = true, Width = RowHeaderWidth, SortMode = DataGridViewColumnSortMode.NotSortable });
            grid.Columns.Add(new DataGridViewTextBoxColumn { AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill, SortMode = DataGridViewColumnSortMode.NotSortable });
            grid.Columns[0].DefaultCellStyle.BackColor = SystemColors.Control;
            grid.CellValueNeeded += Grid_CellValueNeeded;
            grid.CellValuePushed += Grid_CellValuePushed;
            grid.CellClick += Grid_CellClick;
            grid.DataError += (s, e) => e.ThrowException = false;
            grid.Click += (s, e) => OnClick(e);
            grid.DoubleClick += (s, e) => OnDoubleClick(e);
            grid.KeyUp += (s, e) => OnKeyUp(e);
            grid.KeyDown += (s, e) => OnKeyDown(e);
            Controls.Add(grid);
            Rows.Changed = Refill;
            OptionsBehavior.Changed = Refill;
            OptionsView.Changed = Refill;
            Size = new Size(250, 200);
        }

        public VGridRows Rows { get; } = new VGridRows();
        public VGridOptionsView OptionsView { get; } = new VGridOptionsView();
        public VGridOptionsBehavior OptionsBehavior { get; } = new VGridOptionsBehavior();
        public VGridAppearanceCollection Appearance { get; }
        /// <summary>
        /// LayoutStyle, TreeButtonStyle and RecordWidth are stored but never read: this stub shows
        /// one record in two columns, while DevExpress MultiRecordView shows several records side
        /// by side.
        /// </summary>
        public LayoutViewStyle LayoutStyle { get; set; }
        public TreeButtonStyle TreeButtonStyle { get; set; }
        public int RecordWidth { get; set; } = 100;
        public int RowHeaderWidth { get => grid?.Columns.Count > 0 ? grid.Columns[0].Width : 100; set { if (grid?.Columns.Count > 0) grid.Columns[0].Width = Math.Max(10, value); } }
        public object MenuManager { get; set; }
        /// <summary>
        /// DataMember is never read when List picks the list, unlike DevExpress, which binds to the
        /// member it names.
        /// </summary>
        public string DataMember { get; set; } = "";
        public BaseRow FocusedRow
        {
            get { int r = grid.CurrentCell?.RowIndex ?? -1; return r >= 0 && r < shown.Count ? shown[r] : null; }
            set { int i = shown.IndexOf(value); if (i >= 0) grid.CurrentCell = grid[1, i]; }
        }

        public object DataSource
        {
            get => dataSource;
            set { dataSource = value; focusedRecord = 0; Refill(); }
        }

        IList List
        {
            get
            {
                if (dataSource is DataTable t) return t.DefaultView;
                if (dataSource is IListSource ls) return ls.GetList();
                return dataSource as IList;
            }
        }

        object Record { get { var l = List; return l != null && focusedRecord >= 0 && focusedRecord < l.Count ? l[focusedRecord] : null; } }

        public void BeginInit() => initCount++;
        public void EndInit() { if (initCount > 0) initCount--; Refill(); }
        public void BeginUpdate() => initCount++;
        public void EndUpdate() => EndInit();
        public void RefreshDataSource() => Refill();
        public void CloseEditor() { if (grid.IsCurrentCellInEditMode) grid.EndEdit(); }
        public void PostEditor() { if (grid.IsCurrentCellInEditMode) grid.CommitEdit(DataGridViewDataErrorContexts.Commit); }

        IEnumerable<BaseRow> AllRows()
        {
            foreach (var r in Rows) { yield return r; foreach (var c in r.Descendants()) yield return c; }
        }

        /// <summary>Shows the rows (the children of closed categories left out).</summary>
        internal void Refill()
        {
            if (initCount > 0 || grid == null) return;
            shown.Clear();
            foreach (var r in Rows) AddShown(r);
            grid.RowCount = 0;
            grid.RowCount = shown.Count;
            for (int i = 0; i < shown.Count; i++)
            {
                var r = shown[i];
                var row = grid.Rows[i];
                if (r.Height > 0) row.Height = Math.Max(r.Height, 18);
                if (r is CategoryRow)
                {
                    row.DefaultCellStyle.BackColor = SystemColors.ControlDark;
                    row.DefaultCellStyle.ForeColor = SystemColors.ControlLightLight;
                    row.DefaultCellStyle.Font = new Font(Font, FontStyle.Bold);
                    row.ReadOnly = true;
                }
                else
                {
                    row.ReadOnly = !OptionsBehavior.Editable || r.Properties.ReadOnly || !r.OptionsRow.AllowFocus;
                    if (r.Appearance.Options.UseTextOptions) XtraGrid.Views.Base.ColumnView.ApplyAppearance(r.Appearance, row.Cells[1].Style);
                }
            }
            grid.Invalidate();
        }

        void AddShown(BaseRow r)
        {
            if (!r.Visible) return;
            shown.Add(r);
            if (!(r is CategoryRow c) || c.expanded) foreach (var ch in r.ChildRows) AddShown(ch);
        }

        /// <summary>The value a row shows: its field of the focused record, else its own Value.</summary>
        internal object GetRowValue(BaseRow r)
        {
            var rec = Record;
            string f = r.Properties.FieldName;
            if (rec != null && !string.IsNullOrEmpty(f))
            {
                if (rec is DataRowView drv) return drv.Row.Table.Columns.Contains(f) ? drv[f] : null;
                return TypeDescriptor.GetProperties(rec).Find(f, true)?.GetValue(rec);
            }
            return r.Properties.Value;
        }

        void Grid_CellValueNeeded(object sender, DataGridViewCellValueEventArgs e)
        {
            if (e.RowIndex < 0 || e.RowIndex >= shown.Count) return;
            var r = shown[e.RowIndex];
            if (e.ColumnIndex == 0) { e.Value = (r is CategoryRow c ? (c.expanded ? "− " : "+ ") : "") + r.Properties.Caption; return; }
            if (r is CategoryRow) { e.Value = ""; return; }
            object v = GetRowValue(r);
            if (!r.Properties.Format.IsEmpty) e.Value = r.Properties.Format.GetDisplayText(v);
            else if (r.Properties.RowEdit != null) e.Value = r.Properties.RowEdit.GetDisplayText(v);
            else e.Value = v is DBNull ? null : v;
        }

        void Grid_CellValuePushed(object sender, DataGridViewCellValueEventArgs e)
        {
            if (e.RowIndex < 0 || e.RowIndex >= shown.Count || e.ColumnIndex != 1) return;
            var r = shown[e.RowIndex];
            var rec = Record;
            string f = r.Properties.FieldName;
            if (rec is DataRowView drv && !string.IsNullOrEmpty(f) && drv.Row.Table.Columns.Contains(f))
                drv.Row[f] = XtraGrid.Views.Base.ColumnView.ConvertTo(e.Value, drv.Row.Table.Columns[f].DataType) ?? DBNull.Value;
            else if (rec != null && !string.IsNullOrEmpty(f)) TypeDescriptor.GetProperties(rec).Find(f, true)?.SetValue(rec, e.Value);
            else r.Properties.Value = e.Value;
            CellValueChanged?.Invoke(this, EventArgs.Empty);
        }

        void Grid_CellClick(object sender, DataGridViewCellEventArgs e)
        {
            if (e.RowIndex >= 0 && e.RowIndex < shown.Count && shown[e.RowIndex] is CategoryRow c) c.Expanded = !c.Expanded;
        }

        public event EventHandler CellValueChanged;

        /// <summary>Keeps the row header width and the rows' captions and heights.</summary>
        public void SaveLayoutToXml(string xmlFile)
        {
            using (var w = XmlWriter.Create(xmlFile, new XmlWriterSettings { Indent = true }))
            {
                w.WriteStartElement("VGridLayout");
                w.WriteAttributeString("RowHeaderWidth", RowHeaderWidth.ToString());
                foreach (var r in AllRows())
                {
                    w.WriteStartElement("Row");
                    w.WriteAttributeString("Name", r.Name);
                    w.WriteAttributeString("Caption", r.Properties.Caption);
                    w.WriteAttributeString("Visible", r.Visible ? "true" : "false");
                    w.WriteAttributeString("Height", r.Height.ToString());
                    w.WriteEndElement();
                }
                w.WriteEndElement();
            }
        }

        public void RestoreLayoutFromXml(string xmlFile)
        {
            var doc = new XmlDocument();
            try { doc.Load(xmlFile); } catch (XmlException) { return; }
            var root = doc.DocumentElement;
            if (root == null || root.Name != "VGridLayout") return;
            if (int.TryParse(root.GetAttribute("RowHeaderWidth"), out int w)) RowHeaderWidth = w;
            foreach (XmlElement e in root.GetElementsByTagName("Row"))
            {
                var r = AllRows().FirstOrDefault(x => x.Name == e.GetAttribute("Name"));
                if (r == null) continue;
                r.Properties.Caption = e.GetAttribute("Caption");
                r.Visible = e.GetAttribute("Visible") != "false";
                if (int.TryParse(e.GetAttribute("Height"), out int h)) r.Height = h;
            }
            Refill();
        }
    }
}

namespace DevExpress.XtraVerticalGrid.Rows
{
    public class RowProperties
    {
        internal Action Changed;
        string caption = "", fieldName = "";
        object value;
        public string Caption { get => caption; set { caption = value ?? ""; Changed?.Invoke(); } }
        public string FieldName { get => fieldName; set { fieldName = value ?? ""; Changed?.Invoke(); } }
        public string CustomizationCaption { get; set; } = "";
        public string ToolTip { get; set; } = "";
        public FormatInfo Format { get; } = new FormatInfo();
        public RepositoryItem RowEdit { get; set; }
        public object Value { get => value; set { this.value = value; Changed?.Invoke(); } }
        public bool ReadOnly { get; set; }
        public Type RowType { get; set; }
    }

    public class VGridOptionsRow
    {
        public bool AllowFocus { get; set; } = true;
        public bool AllowSize { get; set; } = true;
        public bool AllowMove { get; set; } = true;
        public bool ShowInCustomizationForm { get; set; } = true;
    }

    public class BaseRow : Component
    {
        internal VGridRows ownerRows;
        public BaseRow()
        {
            ChildRows = new VGridRows { Changed = () => ownerRows?.OnChanged() };
            Properties.Changed = () => ownerRows?.OnChanged();
        }
        public string Name { get; set; } = "";
        public RowProperties Properties { get; } = new RowProperties();
        public VGridRows ChildRows { get; }
        public VGridOptionsRow OptionsRow { get; } = new VGridOptionsRow();
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public int Height { get; set; } = -1;
        /// <summary>
        /// Visible and Height raise no change, so a new value shows only at the next Refill, while
        /// DevExpress shows it at once.
        /// </summary>
        public bool Visible { get; set; } = true;
        /// <summary>
        /// A plain property that AddShown never reads, since only CategoryRow's own Expanded closes
        /// a row, so an editor row's children stay shown; in DevExpress any row with children can
        /// be collapsed.
        /// </summary>
        public bool Expanded { get; set; } = true;
        public object Tag { get; set; }
        public bool HasChildren => ChildRows.Count > 0;
        internal IEnumerable<BaseRow> Descendants() { foreach (var c in ChildRows) { yield return c; foreach (var d in c.Descendants()) yield return d; } }
    }

    public class EditorRow : BaseRow
    {
        public EditorRow() { }
        public EditorRow(string fieldName) { Properties.FieldName = fieldName; }
    }

    public class CategoryRow : BaseRow
    {
        internal bool expanded = true;
        public CategoryRow() { }
        public CategoryRow(string caption) { Properties.Caption = caption; }
        public new bool Expanded { get => expanded; set { expanded = value; ownerRows?.OnChanged(); } }
    }
}
