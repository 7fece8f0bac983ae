// Stand-in for DevExpress (XtraTreeList): a tree of nodes shown through columns, in a DataGridView
// whose first column is indented by level and opens or closes a node on a click of its sign. Nodes come
// from AppendNode (unbound) or from a DataSource whose rows point at their parent (KeyFieldName and
// ParentFieldName); a cell edit is written back to the node's values or its DataRow.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraEditors.Repository;
using DevExpress.XtraTreeList.Columns;
using DevExpress.XtraTreeList.Nodes;

namespace DevExpress.XtraTreeList
{
    public enum HitInfoType { None, Cell, Column, StateImage, SelectImage, Button, Empty, RowIndicator }
    public enum SummaryItemType { None, Sum, Min, Max, Count, Average, Custom }
    public enum FilterMode { Default, Standard, Smart, Extended, ParentBranch, EntireBranch, Matches }

    public class TreeListHitInfo
    {
        public HitInfoType HitInfoType { get; internal set; }
        public TreeListNode Node { get; internal set; }
        public TreeListColumn Column { get; internal set; }
    }

    public class NodeEventArgs : EventArgs
    {
        public NodeEventArgs(TreeListNode node) { Node = node; }
        public TreeListNode Node { get; }
    }
    public class FocusedNodeChangedEventArgs : NodeEventArgs
    {
        /// <summary>
        /// The old node is dropped here, so these arguments carry only the new node. In DevExpress,
        /// FocusedNodeChangedEventArgs also exposes the old node as OldNode.
        /// </summary>
        public FocusedNodeChangedEventArgs(TreeListNode oldNode, TreeListNode node) : base(node) { }
    }
    public class BeforeDragNodeEventArgs : NodeEventArgs
    {
        public BeforeDragNodeEventArgs(TreeListNode node) : base(node) { }
        public bool CanDrag { get; set; } = true;
    }
    public class CalcNodeDragImageIndexEventArgs : NodeEventArgs
    {
        public CalcNodeDragImageIndexEventArgs(TreeListNode node, int imageIndex) : base(node) { ImageIndex = imageIndex; }
        public int ImageIndex { get; set; }
        internal DragEventArgs DragArgs { get; set; }
    }
    public class GetStateImageEventArgs : NodeEventArgs
    {
        public GetStateImageEventArgs(TreeListNode node, int imageIndex) : base(node) { NodeImageIndex = imageIndex; }
        public int NodeImageIndex { get; set; }
    }
    public class CellValueChangedEventArgs : NodeEventArgs
    {
        public CellValueChangedEventArgs(TreeListNode node, TreeListColumn column, object value) : base(node) { Column = column; Value = value; }
        public TreeListColumn Column { get; }
        public object Value { get; }
    }
    public delegate void FocusedNodeChangedEventHandler(object sender, FocusedNodeChangedEventArgs e);
    public delegate void BeforeDragNodeEventHandler(object sender, BeforeDragNodeEventArgs e);
    public delegate void CalcNodeDragImageIndexEventHandler(object sender, CalcNodeDragImageIndexEventArgs e);
    public delegate void GetStateImageEventHandler(object sender, GetStateImageEventArgs e);
    public delegate void CellValueChangedEventHandler(object sender, CellValueChangedEventArgs e);

    public class TreeListOptionsView
    {
        internal Action Changed;
        bool showColumns = true, showSummaryFooter, showIndicator = true, showHorzLines = true, showVertLines = true;
        public bool ShowColumns { get => showColumns; set { showColumns = value; Changed?.Invoke(); } }
        public bool ShowHorzLines { get => showHorzLines; set { showHorzLines = value; Changed?.Invoke(); } }
        public bool ShowVertLines { get => showVertLines; set { showVertLines = value; Changed?.Invoke(); } }
        public bool ShowIndicator { get => showIndicator; set { showIndicator = value; Changed?.Invoke(); } }
        public bool ShowSummaryFooter { get => showSummaryFooter; set { showSummaryFooter = value; Changed?.Invoke(); } }
        /// <summary>
        /// In this stub, only the options above, whose setters call Changed, reach the grid.
        /// ShowIndentAsRowStyle, the even and odd row appearances and ShowAutoFilterRow are only
        /// stored and change nothing on screen. DevExpress applies them to the tree list's look.
        /// </summary>
        public bool ShowIndentAsRowStyle { get; set; }
        public bool EnableAppearanceEvenRow { get; set; }
        public bool EnableAppearanceOddRow { get; set; }
        public bool ShowAutoFilterRow { get; set; }
    }

    public class TreeListOptionsBehavior
    {
        internal Action Changed;
        bool editable = true;
        public bool Editable { get => editable; set { editable = value; Changed?.Invoke(); } }
        public bool DragNodes { get; set; }
        public bool ImmediateEditor { get; set; } = true;
        public bool CanCloneNodesOnDrop { get; set; }
        public bool AutoChangeParent { get; set; } = true;
        public bool PopulateServiceColumns { get; set; }
        internal bool AutoPopulateColumns { get; set; } = true;
    }

    public class TreeListOptionsMenu
    {
        public bool EnableColumnMenu { get; set; } = true;
        public bool EnableFooterMenu { get; set; } = true;
        public bool ShowConditionalFormattingItem { get; set; }
    }

    public class TreeListOptionsFilter
    {
        public DefaultBoolean AllowAutoFilterConditionChange { get; set; } = DefaultBoolean.Default;
        public FilterMode FilterMode { get; set; }
    }

    public class TreeListAppearanceCollection
    {
        public AppearanceObject Row { get; } = new AppearanceObject();
        public AppearanceObject HeaderPanel { get; } = new AppearanceObject();
        public AppearanceObject FocusedNode { get; } = new AppearanceObject();
        public AppearanceObject FooterPanel { get; } = new AppearanceObject();
        public AppearanceObject EvenRow { get; } = new AppearanceObject();
        public AppearanceObject OddRow { get; } = new AppearanceObject();
        public AppearanceObject Empty { get; } = new AppearanceObject();
    }

    public class TreeListBandCollection : Collection<TreeListBand>
    {
        public void AddRange(TreeListBand[] bands) { foreach (var b in bands) Add(b); }
    }

    public class TreeListFormatRuleCollection : Collection<StyleFormatConditions.TreeListFormatRule>
    {
        public void AddRange(StyleFormatConditions.TreeListFormatRule[] rules) { foreach (var r in rules) Add(r); }
    }

    public class TreeList : UserControl, ISupportInitialize
    {
        readonly DataGridView grid;
        readonly Label footer;
        readonly List<TreeListNode> shown = new List<TreeListNode>();
        readonly Dictionary<TreeListColumn, DataGridViewColumn> map = new Dictionary<TreeListColumn, DataGridViewColumn>();
        object dataSource;
        int updateCount, nextId;
        bool filling;
        TreeListNode lastFocused;

        public TreeList()
        {
            Columns = new TreeListColumnCollection(this);
            Nodes = new TreeListNodes(this, null);
            grid = new DataGridView
            {
                Dock = DockStyle.Fill, AllowUserToAddRows = false, AllowUserToDeleteRows = false, AllowUserToResizeRows = false,
                SelectionMode = DataGridViewSelectionMode.FullRowSelect, MultiSelect = false, RowHeadersWidth = 24,
                BackgroundColor = SystemColors.Window, EditMode = DataGridViewEditMode.EditOnKeystrokeOrF2, AutoGenerateColumns = false,
                AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            };
            footer = new Label { Dock = DockStyle.Bottom, Height = 22, Visible = false, BorderStyle = BorderStyle.FixedSingle };
            Controls.Add(grid);
            Controls.Add(footer);
            OptionsView.Changed = ApplyOptions;
            OptionsBehavior.Changed = ApplyOptions;
            grid.CellValueNeeded += Grid_CellValueNeeded;
            grid.CellValuePushed += Grid_CellValuePushed;
            grid.VirtualMode = true;
            grid.CellMouseClick += Grid_CellMouseClick;
            grid.CellPainting += Grid_CellPainting;
            grid.CurrentCellChanged += (s, e) => CheckFocusedNode();
            grid.CellBeginEdit += (s, e) => { var c = new CancelEventArgs(); ShowingEditor?.Invoke(this, c); if (c.Cancel) e.Cancel = true; };
            grid.KeyDown += Grid_KeyDown;
            grid.KeyUp += (s, e) => OnKeyUp(e);
            grid.KeyPress += (s, e) => OnKeyPress(e);
            grid.MouseDown += (s, e) => OnMouseDown(e);
            grid.MouseUp += (s, e) => OnMouseUp(e);
            grid.DoubleClick += (s, e) => OnDoubleClick(e);
            grid.Click += (s, e) => OnClick(e);
            grid.DataError += (s, e) => e.ThrowException = false;
            grid.DragOver += Grid_DragOver;
            grid.DragDrop += Grid_DragDrop;
            grid.MouseMove += Grid_MouseMove;
            Size = new Size(300, 200);
        }

        public TreeListColumnCollection Columns { get; }
        /// <summary>
        /// Bands and FormatRules are only stored in this stub: no band headers are drawn and no
        /// format rule colours a cell. DevExpress shows bands above their columns and applies
        /// enabled format rules.
        /// </summary>
        public TreeListBandCollection Bands { get; } = new TreeListBandCollection();
        public TreeListNodes Nodes { get; }
        public TreeListOptionsView OptionsView { get; } = new TreeListOptionsView();
        public TreeListOptionsBehavior OptionsBehavior { get; } = new TreeListOptionsBehavior();
        public TreeListOptionsMenu OptionsMenu { get; } = new TreeListOptionsMenu();
        public TreeListOptionsFilter OptionsFilter { get; } = new TreeListOptionsFilter();
        public TreeListAppearanceCollection Appearance { get; } = new TreeListAppearanceCollection();
        public TreeListFormatRuleCollection FormatRules { get; } = new TreeListFormatRuleCollection();
        public string KeyFieldName { get; set; } = "ID";
        public string ParentFieldName { get; set; } = "ParentID";
        public object ColumnsImageList { get; set; }
        /// <summary>
        /// ColumnsImageList and SelectImageList are only stored here, and a node's ImageIndex and
        /// SelectImageIndex are never drawn. Only StateImageList is painted, and only when it is an
        /// ImageList. DevExpress draws the select image and column images from these lists.
        /// </summary>
        public object SelectImageList { get; set; }
        public object StateImageList { get; set; }
        public int TreeLevelWidth { get; set; } = 18;
        public int FixedLineWidth { get; set; } = 2;
        public int MinWidth { get; set; }
        public object MenuManager { get; set; }
        public string DataMember { get; set; } = "";

        public event FocusedNodeChangedEventHandler FocusedNodeChanged;
        public event BeforeDragNodeEventHandler BeforeDragNode;
        public event CalcNodeDragImageIndexEventHandler CalcNodeDragImageIndex;
        public event GetStateImageEventHandler GetStateImage;
        public event CancelEventHandler ShowingEditor;
        public event CellValueChangedEventHandler CellValueChanged;

        // ---- loading

        public void BeginInit() => updateCount++;
        public void EndInit() { if (updateCount > 0) updateCount--; if (updateCount == 0) RefreshView(); }
        public void BeginUpdate() => updateCount++;
        public void EndUpdate() { if (updateCount > 0) updateCount--; if (updateCount == 0) RefreshView(); }
        public void BeginUnboundLoad() => updateCount++;
        public void EndUnboundLoad() { if (updateCount > 0) updateCount--; if (updateCount == 0) RefreshView(); }
        public void LayoutChanged() => RefreshView();
        public void RefreshDataSource() => LoadFromDataSource();

        internal int NewId() => nextId++;

        /// <summary>Adds a node under a parent (Nothing: a root); the values are in column order.</summary>
        public TreeListNode AppendNode(object nodeData, TreeListNode parentNode)
        {
            var n = new TreeListNode(this, NewId());
            if (nodeData is DataRow row) n.Row = row;
            else if (nodeData is object[] arr) n.values = (object[])arr.Clone();
            else if (nodeData != null) n.values = new[] { nodeData };
            (parentNode?.Nodes ?? Nodes).AddNode(n);
            RefreshView();
            return n;
        }
        public TreeListNode AppendNode(object nodeData, TreeListNode parentNode, object tag) { var n = AppendNode(nodeData, parentNode); n.Tag = tag; return n; }

        public object DataSource
        {
            get => dataSource;
            set { dataSource = value; LoadFromDataSource(); }
        }

        /// <summary>Makes a node for every row of the DataSource, under the row its parent field names.</summary>
        void LoadFromDataSource()
        {
            Nodes.ClearNodes();
            // A DataSet gives its first table here, whatever DataMember holds, because DataMember
            // is never read. DevExpress uses DataMember to pick the table of a DataSet.
            DataTable t = dataSource as DataTable ?? (dataSource as DataView)?.Table ?? (dataSource as DataSet)?.Tables.Cast<DataTable>().FirstOrDefault();
            if (t != null)
            {
                IEnumerable<DataRow> rows = dataSource is DataView dv ? dv.Cast<DataRowView>().Select(r => r.Row) : t.Rows.Cast<DataRow>();
                if (Columns.Count == 0 && OptionsBehavior.AutoPopulateColumns)
                    foreach (DataColumn dc in t.Columns)
                    {
                        bool service = string.Equals(dc.ColumnName, KeyFieldName, StringComparison.OrdinalIgnoreCase) || string.Equals(dc.ColumnName, ParentFieldName, StringComparison.OrdinalIgnoreCase);
                        var c = Columns.Add(); c.FieldName = dc.ColumnName; c.Caption = dc.ColumnName; c.Visible = !service || OptionsBehavior.PopulateServiceColumns;
                    }
                var byKey = new Dictionary<string, TreeListNode>();
                var all = new List<TreeListNode>();
                bool hasKey = t.Columns.Contains(KeyFieldName), hasParent = t.Columns.Contains(ParentFieldName);
                foreach (var r in rows)
                {
                    if (r.RowState == DataRowState.Deleted) continue;
                    var n = new TreeListNode(this, NewId()) { Row = r };
                    all.Add(n);
                    if (hasKey) byKey[Convert.ToString(r[KeyFieldName])] = n;
                }
                foreach (var n in all)
                {
                    TreeListNode parent = null;
                    if (hasParent && !(n.Row[ParentFieldName] is DBNull) && byKey.TryGetValue(Convert.ToString(n.Row[ParentFieldName]), out var p) && p != n) parent = p;
                    (parent?.Nodes ?? Nodes).AddNode(n);
                }
            }
            else if (dataSource is IList list)
            {
                // Each item of a plain list becomes a root node, since KeyFieldName and
                // ParentFieldName are not used for list sources in this stub. DevExpress builds
                // the hierarchy from those fields for any list source, not only for tables.
                foreach (var item in list) Nodes.AddNode(new TreeListNode(this, NewId()) { DataItem = item });
            }
            RefreshView();
        }

        // ---- finding

        internal IEnumerable<TreeListNode> AllNodes() { foreach (var n in Nodes) { yield return n; foreach (var c in n.Descendants()) yield return c; } }
        public TreeListNode FindNodeByFieldValue(string fieldName, object cellValue) => AllNodes().FirstOrDefault(n => XtraGrid.Views.Base.ColumnView.SameValue(n.GetValue(fieldName), cellValue));
        public TreeListNode GetNodeByVisibleIndex(int index) => index >= 0 && index < shown.Count ? shown[index] : null;
        public int GetVisibleIndexByNode(TreeListNode node) => shown.IndexOf(node);

        public TreeListNode FocusedNode
        {
            get { int r = grid.CurrentCell?.RowIndex ?? -1; return r >= 0 && r < shown.Count ? shown[r] : null; }
            set
            {
                if (value == null) return;
                for (var p = value.ParentNode; p != null; p = p.ParentNode) p.expanded = true;
                RefreshView();
                int i = shown.IndexOf(value);
                if (i >= 0 && grid.ColumnCount > 0)
                {
                    int col = grid.CurrentCell?.ColumnIndex ?? FirstColumn();
                    if (col < 0) col = FirstColumn();
                    try { grid.CurrentCell = grid[col, i]; } catch (InvalidOperationException) { }
                }
                CheckFocusedNode();
            }
        }
        public TreeListColumn FocusedColumn => grid.CurrentCell == null ? null : grid.Columns[grid.CurrentCell.ColumnIndex].Tag as TreeListColumn;
        /// <summary>
        /// This holds at most the focused node, because the grid is created with MultiSelect off
        /// and the stub has no multi-select option. In DevExpress, Selection is a node collection
        /// that can hold several selected nodes.
        /// </summary>
        public TreeListNode[] Selection => FocusedNode == null ? new TreeListNode[0] : new[] { FocusedNode };

        int FirstColumn() => grid.Columns.Cast<DataGridViewColumn>().Where(c => c.Visible).OrderBy(c => c.DisplayIndex).Select(c => c.Index).DefaultIfEmpty(-1).First();

        void CheckFocusedNode()
        {
            if (filling) return;
            var n = FocusedNode;
            if (n == lastFocused) return;
            var old = lastFocused;
            lastFocused = n;
            FocusedNodeChanged?.Invoke(this, new FocusedNodeChangedEventArgs(old, n));
        }

        public void ExpandAll() { foreach (var n in AllNodes()) n.expanded = true; RefreshView(); }
        public void CollapseAll() { foreach (var n in AllNodes()) n.expanded = false; RefreshView(); }
        public void DeleteNode(TreeListNode node) { (node?.ParentNode?.Nodes ?? Nodes).Remove(node); }
        public void PostEditor() { if (grid.IsCurrentCellInEditMode) grid.CommitEdit(DataGridViewDataErrorContexts.Commit); }
        public void CloseEditor() { if (grid.IsCurrentCellInEditMode) grid.EndEdit(); }
        public void ShowEditor() => grid.BeginEdit(true);
        public void HideEditor() { if (grid.IsCurrentCellInEditMode) { grid.CancelEdit(); grid.EndEdit(); } }

        /// <summary>What is at a point: the node's state image, its cell, or nothing.</summary>
        public TreeListHitInfo CalcHitInfo(Point pt)
        {
            var info = new TreeListHitInfo();
            var h = grid.HitTest(pt.X, pt.Y);
            if (h.RowIndex < 0 || h.RowIndex >= shown.Count) { info.HitInfoType = h.Type == DataGridViewHitTestType.ColumnHeader ? HitInfoType.Column : HitInfoType.Empty; return info; }
            info.Node = shown[h.RowIndex];
            info.Column = h.ColumnIndex >= 0 ? grid.Columns[h.ColumnIndex].Tag as TreeListColumn : null;
            info.HitInfoType = h.Type == DataGridViewHitTestType.RowHeader ? HitInfoType.RowIndicator : HitInfoType.Cell;
            if (h.ColumnIndex >= 0 && grid.Columns[h.ColumnIndex].DisplayIndex == 0)
            {
                int x = InCellX(pt.X, h.ColumnX, grid.Columns[h.ColumnIndex].Width);
                int indent = info.Node.Level * TreeLevelWidth;
                if (x >= indent && x < indent + 16) info.HitInfoType = info.Node.HasChildren ? HitInfoType.Button : HitInfoType.Cell;
                else if (StateImageList != null && x >= indent + 16 && x < indent + 34) info.HitInfoType = HitInfoType.StateImage;
            }
            return info;
        }

        int InCellX(int x, int cellX, int width) => x - cellX;

        // ---- showing

        /// <summary>Shows the expanded nodes, one row each, through the visible columns.</summary>
        internal void RefreshView()
        {
            if (updateCount > 0) return;
            filling = true;
            try
            {
                var focused = FocusedNode ?? lastFocused;
                var cols = Columns.Where(c => c.Visible).OrderBy(c => c.VisibleIndex).ToList();
                foreach (var kv in map.ToList()) if (!cols.Contains(kv.Key)) { grid.Columns.Remove(kv.Value); map.Remove(kv.Key); }
                for (int i = 0; i < cols.Count; i++)
                {
                    var c = cols[i];
                    if (!map.TryGetValue(c, out var dc)) { dc = new DataGridViewTextBoxColumn { SortMode = DataGridViewColumnSortMode.NotSortable }; map[c] = dc; grid.Columns.Add(dc); }
                    dc.Tag = c;
                    dc.HeaderText = c.Caption.Length > 0 ? c.Caption : c.FieldName;
                    dc.MinimumWidth = Math.Max(2, c.MinWidth);
                    dc.FillWeight = Math.Max(1, c.Width);
                    dc.ReadOnly = !OptionsBehavior.Editable || !c.OptionsColumn.AllowEdit || c.OptionsColumn.ReadOnly;
                    var st = new DataGridViewCellStyle();
                    XtraGrid.Views.Base.ColumnView.ApplyAppearance(c.AppearanceCell, st);
                    dc.DefaultCellStyle = st;
                    dc.DisplayIndex = i;
                }
                shown.Clear();
                foreach (var n in Nodes) AddShown(n);
                grid.RowCount = 0;
                grid.RowTemplate = new DataGridViewRow();
                // A DataGridView takes no rows before it has a column.
                grid.RowCount = grid.Columns.Count > 0 ? shown.Count : 0;
                int fi = focused == null ? -1 : shown.IndexOf(focused);
                if (fi < 0 && shown.Count > 0) fi = 0;
                int col = FirstColumn();
                if (fi >= 0 && col >= 0) try { grid.CurrentCell = grid[col, fi]; } catch (InvalidOperationException) { }
                ApplyOptions();
                UpdateFooter();
            }
            finally { filling = false; }
            CheckFocusedNode();
        }

        void AddShown(TreeListNode n)
        {
            if (!n.Visible) return;
            shown.Add(n);
            if (n.expanded) foreach (var c in n.Nodes) AddShown(c);
        }

        void ApplyOptions()
        {
            grid.ColumnHeadersVisible = OptionsView.ShowColumns;
            grid.RowHeadersVisible = OptionsView.ShowIndicator;
            grid.CellBorderStyle = OptionsView.ShowHorzLines && OptionsView.ShowVertLines ? DataGridViewCellBorderStyle.Single
                : OptionsView.ShowHorzLines ? DataGridViewCellBorderStyle.SingleHorizontal : OptionsView.ShowVertLines ? DataGridViewCellBorderStyle.SingleVertical : DataGridViewCellBorderStyle.None;
            grid.AllowDrop = OptionsBehavior.DragNodes;
            footer.Visible = OptionsView.ShowSummaryFooter;
        }

        /// <summary>The footer: each column's summary over all nodes.</summary>
        void UpdateFooter()
        {
            // All summaries are joined into a single text on one label under the grid, rather than
            // drawn in a footer cell under each column as in DevExpress. A Custom summary leaves
            // its value null here and so shows as empty text.
            if (!OptionsView.ShowSummaryFooter) return;
            var parts = new List<string>();
            foreach (var c in Columns.Where(x => x.Visible && x.SummaryFooter != SummaryItemType.None))
            {
                var vals = AllNodes().Select(n => n.GetValue(c)).Where(v => v != null && !(v is DBNull)).ToList();
                object r = null;
                decimal Sum() => vals.Sum(v => { try { return Convert.ToDecimal(v); } catch (Exception) { return 0m; } });
                switch (c.SummaryFooter)
                {
                    case SummaryItemType.Sum: r = Sum(); break;
                    case SummaryItemType.Count: r = vals.Count; break;
                    case SummaryItemType.Average: r = vals.Count == 0 ? 0m : Sum() / vals.Count; break;
                    case SummaryItemType.Max: r = vals.Count == 0 ? null : vals.Max(v => Convert.ToDecimal(v)); break;
                    case SummaryItemType.Min: r = vals.Count == 0 ? null : vals.Min(v => Convert.ToDecimal(v)); break;
                }
                string f = c.SummaryFooterStrFormat ?? "";
                string text;
                try { text = f.Length == 0 ? Convert.ToString(r) : f.Contains("{") ? string.Format(f, r) : string.Format("{0:" + f + "}", r); } catch (FormatException) { text = Convert.ToString(r); }
                parts.Add((c.Caption.Length > 0 ? c.Caption : c.FieldName) + ": " + text);
            }
            footer.Text = string.Join("     ", parts);
        }

        void Grid_CellValueNeeded(object sender, DataGridViewCellValueEventArgs e)
        {
            if (e.RowIndex < 0 || e.RowIndex >= shown.Count) return;
            var c = grid.Columns[e.ColumnIndex].Tag as TreeListColumn;
            object v = shown[e.RowIndex].GetValue(c);
            if (c != null && !c.Format.IsEmpty) v = c.Format.GetDisplayText(v);
            else if (c?.ColumnEdit != null) v = c.ColumnEdit.GetDisplayText(v);
            e.Value = v is DBNull ? null : v;
        }

        void Grid_CellValuePushed(object sender, DataGridViewCellValueEventArgs e)
        {
            if (e.RowIndex < 0 || e.RowIndex >= shown.Count) return;
            var c = grid.Columns[e.ColumnIndex].Tag as TreeListColumn;
            if (c == null) return;
            var n = shown[e.RowIndex];
            n.SetValue(c, e.Value);
            CellValueChanged?.Invoke(this, new CellValueChangedEventArgs(n, c, e.Value));
        }

        void Grid_CellPainting(object sender, DataGridViewCellPaintingEventArgs e)
        {
            if (e.RowIndex < 0 || e.RowIndex >= shown.Count || e.ColumnIndex < 0 || grid.Columns[e.ColumnIndex].DisplayIndex != 0) return;
            var n = shown[e.RowIndex];
            int indent = n.Level * TreeLevelWidth;
            int stateW = StateImageList is ImageList ? 18 : 0;
            bool selected = (e.State & DataGridViewElementStates.Selected) != 0;
            using (var bg = new SolidBrush(selected ? e.CellStyle.SelectionBackColor : e.CellStyle.BackColor)) e.Graphics.FillRectangle(bg, e.CellBounds);
            var b = e.CellBounds;
            int signX = b.Left + indent + 2;
            if (n.HasChildren)
            {
                var r = new Rectangle(signX, b.Top + (b.Height - 9) / 2, 9, 9);
                e.Graphics.FillRectangle(Brushes.White, r);
                e.Graphics.DrawRectangle(Pens.Gray, r);
                e.Graphics.DrawLine(Pens.Black, r.Left + 2, r.Top + 4, r.Right - 2, r.Top + 4);
                if (!n.expanded) e.Graphics.DrawLine(Pens.Black, r.Left + 4, r.Top + 2, r.Left + 4, r.Bottom - 2);
            }
            if (StateImageList is ImageList il)
            {
                int idx = n.StateImageIndex;
                if (GetStateImage != null) { var ge = new GetStateImageEventArgs(n, idx); GetStateImage(this, ge); idx = ge.NodeImageIndex; }
                if (idx >= 0 && idx < il.Images.Count) e.Graphics.DrawImage(il.Images[idx], b.Left + indent + 16, b.Top + (b.Height - 16) / 2, 16, 16);
            }
            var text = Convert.ToString(e.FormattedValue);
            int textOffset = indent + 16 + stateW;
            var tr = new Rectangle(b.Left + textOffset, b.Top, Math.Max(0, b.Width - textOffset), b.Height);
            var flags = TextFormatFlags.VerticalCenter | TextFormatFlags.EndEllipsis | TextFormatFlags.Left;
            TextRenderer.DrawText(e.Graphics, text, e.CellStyle.Font, tr, selected ? e.CellStyle.SelectionForeColor : e.CellStyle.ForeColor, flags);
            e.Paint(e.CellBounds, DataGridViewPaintParts.Border);
            e.Handled = true;
        }

        void Grid_CellMouseClick(object sender, DataGridViewCellMouseEventArgs e)
        {
            if (e.RowIndex < 0 || e.RowIndex >= shown.Count || e.ColumnIndex < 0 || grid.Columns[e.ColumnIndex].DisplayIndex != 0) return;
            var n = shown[e.RowIndex];
            int x = e.X;
            int indent = n.Level * TreeLevelWidth;
            if (n.HasChildren && x >= indent && x < indent + 16) n.Expanded = !n.Expanded;
        }

        void Grid_KeyDown(object sender, KeyEventArgs e)
        {
            var n = FocusedNode;
            if (n != null && !grid.IsCurrentCellInEditMode)
            {
                if (e.KeyCode == Keys.Right && n.HasChildren && !n.Expanded) { n.Expanded = true; e.Handled = true; }
                else if (e.KeyCode == Keys.Left && n.Expanded) { n.Expanded = false; e.Handled = true; }
                else if (e.KeyCode == Keys.Add) { n.Expanded = true; e.Handled = true; }
                else if (e.KeyCode == Keys.Subtract) { n.Expanded = false; e.Handled = true; }
            }
            if (!e.Handled) OnKeyDown(e);
        }

        // ---- dragging nodes

        TreeListNode dragNode;
        Point dragStart;
        void Grid_MouseMove(object sender, MouseEventArgs e)
        {
            if (!OptionsBehavior.DragNodes || e.Button != MouseButtons.Left || grid.IsCurrentCellInEditMode) { dragNode = null; return; }
            if (dragNode == null) { var h = CalcHitInfo(e.Location); dragNode = h.Node; dragStart = e.Location; return; }
            if (Math.Abs(e.X - dragStart.X) + Math.Abs(e.Y - dragStart.Y) < 8) return;
            var be = new BeforeDragNodeEventArgs(dragNode);
            BeforeDragNode?.Invoke(this, be);
            var n = dragNode; dragNode = null;
            if (be.CanDrag) grid.DoDragDrop(n, OptionsBehavior.CanCloneNodesOnDrop ? DragDropEffects.Copy | DragDropEffects.Move : DragDropEffects.Move);
        }

        void Grid_DragOver(object sender, DragEventArgs e)
        {
            var n = e.Data.GetData(typeof(TreeListNode)) as TreeListNode;
            e.Effect = n != null && n.TreeList == this ? DragDropEffects.Move : DragDropEffects.None;
            if (n != null) CalcNodeDragImageIndex?.Invoke(this, new CalcNodeDragImageIndexEventArgs(n, 0) { DragArgs = e });
        }

        void Grid_DragDrop(object sender, DragEventArgs e)
        {
            OnDragDrop(e);
            var n = e.Data.GetData(typeof(TreeListNode)) as TreeListNode;
            if (n == null || !OptionsBehavior.AutoChangeParent) return;
            var target = CalcHitInfo(grid.PointToClient(new Point(e.X, e.Y))).Node;
            if (target == null || target == n || target.IsDescendantOf(n)) return;
            n.MoveTo(target);
            RefreshView();
        }

        public void ShowPrintPreview()
        {
            var t = new XtraPrinting.Native.DocTable();
            var cols = Columns.Where(c => c.Visible).OrderBy(c => c.VisibleIndex).ToList();
            t.Columns.AddRange(cols.Select(c => c.Caption.Length > 0 ? c.Caption : c.FieldName));
            foreach (var n in AllNodes())
                t.Rows.Add(cols.Select((c, i) => (i == 0 ? new string(' ', n.Level * 4) : "") + (c.Format.IsEmpty ? Convert.ToString(n.GetValue(c)) : c.Format.GetDisplayText(n.GetValue(c)))).ToArray());
            var doc = new XtraPrinting.Native.PlainDocument { RightToLeft = RightToLeft == RightToLeft.Yes };
            doc.Tables.Add(t);
            doc.ShowPreview(Name, true, FindForm());
        }
        /// <summary>
        /// Print only opens the same preview window as ShowPrintPreview. In DevExpress, Print sends
        /// the control straight to the printer without a preview.
        /// </summary>
        public void Print() => ShowPrintPreview();

        internal void OnNodeChanged(TreeListNode n)
        {
            if (updateCount > 0) return;
            int i = shown.IndexOf(n);
            if (i >= 0) grid.InvalidateRow(i);
            UpdateFooter();
        }
    }
}

namespace DevExpress.XtraTreeList.Nodes
{
    /// <summary>A node: its values (one for each column, or its DataRow's fields) and its child nodes.</summary>
    public class TreeListNode
    {
        internal object[] values = new object[0];
        internal bool expanded;
        TreeListNodes nodes;

        internal TreeListNode(TreeList owner, int id) { TreeList = owner; Id = id; }

        public TreeList TreeList { get; }
        public int Id { get; }
        public TreeListNode ParentNode { get; internal set; }
        public TreeListNodes Nodes => nodes ?? (nodes = new TreeListNodes(TreeList, this));
        public TreeListNodes Owner => ParentNode?.Nodes ?? TreeList.Nodes;
        public int Level => ParentNode == null ? 0 : ParentNode.Level + 1;
        public bool HasChildren => nodes != null && nodes.Count > 0;
        public bool Expanded { get => expanded; set { expanded = value; TreeList.RefreshView(); } }
        public bool Visible { get; set; } = true;
        public int ImageIndex { get; set; } = -1;
        public int SelectImageIndex { get; set; } = -1;
        public int StateImageIndex { get; set; } = -1;
        public bool Checked { get => CheckState == CheckState.Checked; set => CheckState = value ? CheckState.Checked : CheckState.Unchecked; }
        public CheckState CheckState { get; set; }
        public object Tag { get; set; }
        public DataRow Row { get; internal set; }
        internal object DataItem { get; set; }
        public bool Focused => TreeList.FocusedNode == this;
        public int Index => Owner.IndexOf(this);

        public object this[object columnID] { get => GetValue(columnID); set => SetValue(columnID, value); }

        TreeListColumn Col(object columnID)
        {
            if (columnID is TreeListColumn c) return c;
            if (columnID is string s) return TreeList.Columns.ColumnByFieldName(s) ?? TreeList.Columns.ColumnByName(s);
            if (columnID is int i && i >= 0 && i < TreeList.Columns.Count) return TreeList.Columns[i];
            return null;
        }

        /// <summary>The value of a cell: by column, field name or column index.</summary>
        public object GetValue(object columnID)
        {
            var c = Col(columnID);
            string field = c?.FieldName ?? columnID as string;
            if (Row != null)
            {
                if (!string.IsNullOrEmpty(field) && Row.Table.Columns.Contains(field) && Row.RowState != DataRowState.Deleted && Row.RowState != DataRowState.Detached) return Row[field];
                return null;
            }
            if (DataItem != null && !string.IsNullOrEmpty(field)) return TypeDescriptor.GetProperties(DataItem).Find(field, true)?.GetValue(DataItem);
            if (c == null) return null;
            int idx = c.AbsoluteIndex;
            return idx >= 0 && idx < values.Length ? values[idx] : null;
        }
        public string GetDisplayText(object columnID) { var c = Col(columnID); var v = GetValue(columnID); return c != null && !c.Format.IsEmpty ? c.Format.GetDisplayText(v) : Convert.ToString(v); }

        public void SetValue(object columnID, object value)
        {
            var c = Col(columnID);
            string field = c?.FieldName ?? columnID as string;
            if (Row != null)
            {
                if (!string.IsNullOrEmpty(field) && Row.Table.Columns.Contains(field))
                    Row[field] = XtraGrid.Views.Base.ColumnView.ConvertTo(value, Row.Table.Columns[field].DataType) ?? DBNull.Value;
            }
            else if (DataItem != null && !string.IsNullOrEmpty(field)) TypeDescriptor.GetProperties(DataItem).Find(field, true)?.SetValue(DataItem, value);
            else if (c != null)
            {
                int idx = c.AbsoluteIndex;
                if (idx < 0) return;
                if (idx >= values.Length) Array.Resize(ref values, TreeList.Columns.Count);
                values[idx] = value;
            }
            TreeList.OnNodeChanged(this);
        }

        public void ExpandAll() { expanded = true; foreach (var n in Descendants()) n.expanded = true; TreeList.RefreshView(); }
        public void CollapseAll() { expanded = false; foreach (var n in Descendants()) n.expanded = false; TreeList.RefreshView(); }
        internal bool IsDescendantOf(TreeListNode node) { for (var p = ParentNode; p != null; p = p.ParentNode) if (p == node) return true; return false; }

        internal IEnumerable<TreeListNode> Descendants()
        {
            if (nodes == null) yield break;
            foreach (var n in nodes) { yield return n; foreach (var d in n.Descendants()) yield return d; }
        }

        internal void MoveTo(TreeListNode newParent)
        {
            Owner.RemoveNode(this);
            (newParent?.Nodes ?? TreeList.Nodes).AddNode(this);
            if (Row != null && Row.Table.Columns.Contains(TreeList.ParentFieldName) && newParent?.Row != null && newParent.Row.Table.Columns.Contains(TreeList.KeyFieldName))
                Row[TreeList.ParentFieldName] = newParent.Row[TreeList.KeyFieldName];
        }
    }

    /// <summary>The child nodes of a node, or the root nodes of a tree list.</summary>
    public class TreeListNodes : IEnumerable<TreeListNode>
    {
        readonly List<TreeListNode> items = new List<TreeListNode>();
        readonly TreeList tree;
        readonly TreeListNode parent;
        internal TreeListNodes(TreeList tree, TreeListNode parent) { this.tree = tree; this.parent = parent; }

        public int Count => items.Count;
        public TreeListNode this[int index] => items[index];
        public TreeListNode ParentNode => parent;
        public TreeList TreeList => tree;
        public int IndexOf(TreeListNode node) => items.IndexOf(node);

        internal void AddNode(TreeListNode n) { n.ParentNode = parent; items.Add(n); }
        internal void RemoveNode(TreeListNode n) { items.Remove(n); n.ParentNode = null; }
        internal void ClearNodes() => items.Clear();

        public TreeListNode Add(object nodeData) => tree.AppendNode(nodeData, parent);
        public void Remove(TreeListNode node)
        {
            if (node == null || !items.Contains(node)) return;
            items.Remove(node);
            if (node.Row != null && node.Row.RowState != DataRowState.Deleted && node.Row.RowState != DataRowState.Detached) node.Row.Delete();
            tree.RefreshView();
        }
        public void Clear() { items.Clear(); tree.RefreshView(); }
        public IEnumerator<TreeListNode> GetEnumerator() => items.ToList().GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => GetEnumerator();
    }
}

namespace DevExpress.XtraTreeList.Columns
{
    public class TreeListOptionsColumn
    {
        public bool AllowEdit { get; set; } = true;
        public bool AllowFocus { get; set; } = true;
        public bool ReadOnly { get; set; }
        public bool AllowMove { get; set; } = true;
        public bool AllowSort { get; set; } = true;
        public bool AllowSize { get; set; } = true;
        public bool ShowInCustomizationForm { get; set; } = true;
        public bool AllowMoveToCustomizationForm { get; set; } = true;
    }

    public class TreeListColumn
    {
        internal TreeList tree;
        bool visible;
        int visibleIndex = -1;
        string caption = "", fieldName = "";

        public string Name { get; set; } = "";
        public string Caption { get => caption; set { caption = value ?? ""; tree?.RefreshView(); } }
        public string FieldName { get => fieldName; set { fieldName = value ?? ""; tree?.RefreshView(); } }
        public bool Visible { get => visible; set { visible = value; if (value && visibleIndex < 0) visibleIndex = tree?.Columns.Count(c => c.visible && c != this) ?? 0; if (!value) visibleIndex = -1; tree?.RefreshView(); } }
        public int VisibleIndex { get => visible ? visibleIndex : -1; set { visibleIndex = value; visible = value >= 0; tree?.RefreshView(); } }
        public int Width { get; set; } = 75;
        public int MinWidth { get; set; } = 20;
        internal int AbsoluteIndex => tree?.Columns.IndexOf(this) ?? -1;
        public FormatInfo Format { get; } = new FormatInfo();
        public AppearanceObject AppearanceCell { get; } = new AppearanceObject();
        public AppearanceObject AppearanceHeader { get; } = new AppearanceObject();
        public TreeListOptionsColumn OptionsColumn { get; } = new TreeListOptionsColumn();
        public RepositoryItem ColumnEdit { get; set; }
        public SummaryItemType SummaryFooter { get; set; }
        public string SummaryFooterStrFormat { get; set; } = "";
        public SummaryItemType RowFooterSummary { get; set; }
        /// <summary>
        /// SortOrder is only stored: nodes stay in the order they were added, and the grid columns
        /// are not sortable. DevExpress sorts the nodes of each level by a column's SortOrder.
        /// </summary>
        public Data.ColumnSortOrder SortOrder { get; set; }
        public FilterMode FilterMode { get; set; }
        public object Tag { get; set; }
        public TreeList TreeList => tree;
        public override string ToString() => caption.Length > 0 ? caption : fieldName;
    }

    public class TreeListColumnCollection : Collection<TreeListColumn>
    {
        readonly TreeList tree;
        internal TreeListColumnCollection(TreeList tree) { this.tree = tree; }
        public TreeListColumn Add() { var c = new TreeListColumn(); Add(c); return c; }
        public void AddRange(TreeListColumn[] columns) { foreach (var c in columns) Add(c); }
        public TreeListColumn AddField(string fieldName) { var c = Add(); c.FieldName = fieldName; return c; }
        public TreeListColumn AddVisible(string fieldName) { var c = AddField(fieldName); c.Visible = true; return c; }
        public TreeListColumn this[string fieldName] => ColumnByFieldName(fieldName) ?? ColumnByName(fieldName);
        /// <summary>The column of a field; a column added with no field name goes by its caption.</summary>
        internal TreeListColumn ColumnByFieldName(string fieldName) => this.FirstOrDefault(c => string.Equals(c.FieldName, fieldName, StringComparison.OrdinalIgnoreCase))
            ?? this.FirstOrDefault(c => string.IsNullOrEmpty(c.FieldName) && !string.IsNullOrEmpty(fieldName) && string.Equals(c.Caption, fieldName, StringComparison.Ordinal));
        internal TreeListColumn ColumnByName(string name) => this.FirstOrDefault(c => string.Equals(c.Name, name, StringComparison.OrdinalIgnoreCase));
        protected override void InsertItem(int index, TreeListColumn item) { base.InsertItem(index, item); item.tree = tree; tree.RefreshView(); }
        protected override void RemoveItem(int index) { this[index].tree = null; base.RemoveItem(index); tree.RefreshView(); }
        protected override void ClearItems() { foreach (var c in this) c.tree = null; base.ClearItems(); tree.RefreshView(); }
    }

    /// <summary>A band: a caption over a group of columns.</summary>
    public class TreeListBand
    {
        public string Name { get; set; } = "";
        public string Caption { get; set; } = "";
        public int Width { get; set; } = 75;
        public int MinWidth { get; set; } = 20;
        public bool Visible { get; set; } = true;
        public List<TreeListColumn> Columns { get; } = new List<TreeListColumn>();
    }
}

namespace DevExpress.XtraTreeList.StyleFormatConditions
{
    public class TreeListFormatRule
    {
        public string Name { get; set; } = "";
        public TreeListColumn Column { get; set; }
        public TreeListColumn ColumnApplyTo { get; set; }
        public object Rule { get; set; }
        public bool ApplyToRow { get; set; }
        public bool Enabled { get; set; } = true;
    }
}
