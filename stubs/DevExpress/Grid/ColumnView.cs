// Stand-in for DevExpress (XtraGrid.Views.Base.ColumnView): a view of rows through columns. The rows are
// the items of the grid control's DataSource (a DataTable or DataView is shown through a DataView of its
// own, so the view's filter and sort leave the caller's table alone); a row handle is the index of a row
// as the grid shows it; every row and cell call answers from those rows.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using System.Xml;
using DevExpress.Data;
using DevExpress.Data.Filtering;
using DevExpress.Utils;
using DevExpress.XtraEditors;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraEditors.Repository;
using DevExpress.XtraGrid.Columns;

namespace DevExpress.XtraGrid.Views.Base
{
    /// <summary>The view's filter: the columns' filters and a filter of no column, joined by AND.</summary>
    public class ViewFilter
    {
        readonly ColumnView view;
        internal ViewFilter(ColumnView view) { this.view = view; }
        public bool IsEmpty => string.IsNullOrEmpty(Expression);
        public string Expression => view.BuildFilter(false);
        public int Count => view.Columns.Count(c => !c.FilterInfo.IsEmpty);
        public void Remove(GridColumn column) { if (column != null) column.FilterInfo = new ColumnFilterInfo(); }
        public void Add(GridColumn column, ColumnFilterInfo filter) { if (column != null) column.FilterInfo = filter; }
        public void Clear() => view.ClearColumnsFilter();
        public override string ToString() => Expression;
    }

    public class ColumnView : BaseView
    {
        // data
        object source;
        IList list;
        IList gridList;
        DataView ownView;
        string baseFilter = "";
        PropertyDescriptorCollection props;
        CurrencyManager cm;
        internal string nonColumnFilter = "";
        bool activeFilterEnabled = true;

        // columns
        readonly List<GridColumn> visibleOrder = new List<GridColumn>();
        readonly Dictionary<GridColumn, DataGridViewColumn> map = new Dictionary<GridColumn, DataGridViewColumn>();
        int updateCount;
        bool columnsDirty;

        // state
        int lastFocusedHandle = GridControl.InvalidRowHandle;
        GridColumn lastFocusedColumn;
        GridColumn focusedColumnNoGrid;
        int focusedHandleNoGrid = GridControl.InvalidRowHandle;
        bool noFocusedRow;   // a negative handle was set: no row is focused until one is focused again
        readonly HashSet<int> selectedNoGrid = new HashSet<int>();
        readonly HashSet<object> modifiedRows = new HashSet<object>();
        bool suppressEvents;

        public ColumnView()
        {
            Columns = CreateColumnCollection();
            SortInfo = new GridColumnSortInfoCollection(this);
            ActiveFilter = new ViewFilter(this);
            FormatConditions.Changed = () => control?.Grid.Invalidate();
        }
        public ColumnView(GridControl grid) : this() { GridControl = grid; }

        protected virtual GridColumnCollection CreateColumnCollection() => new GridColumnCollection(this);

        public GridColumnCollection Columns { get; }
        public GridColumnSortInfoCollection SortInfo { get; }
        public ViewFilter ActiveFilter { get; }
        public StyleFormatConditionCollection FormatConditions { get; } = new StyleFormatConditionCollection();
        public GridFormatRuleCollection FormatRules { get; } = new GridFormatRuleCollection();
        public ScrollVisibility VertScrollVisibility { get; set; } = ScrollVisibility.Auto;

        internal virtual ColumnViewOptionsBehavior Behavior => null;
        internal virtual ColumnViewOptionsSelection Selection => null;
        internal DataGridView Grid => IsMainView ? control.Grid : null;

        // ------------------------------------------------------------------ data

        /// <summary>The list the rows come from (for a DataTable or DataView: the view's own DataView).</summary>
        public object DataSource => ownView ?? list;
        internal IList DataList => list;

        internal override void OnGridControlChanged() { if (IsMainView) Bind(); }
        internal override void OnLoaded() { if (IsMainView) Bind(); else SyncColumns(); }
        internal override void OnDataSourceChanged() => Bind();
        internal override void OnActivated() => Bind();
        internal override void OnDeactivated() => UnhookList();

        /// <summary>Shows the grid control's DataSource through this view's columns.</summary>
        internal void Bind()
        {
            if (control == null || IsLoading) return;
            object src = control.DataSource;
            if (!ReferenceEquals(src, source) || list == null && src != null)
            {
                UnhookList();
                source = src;
                var oldView = ownView;
                ResolveList(src, control.DataMember);
                if (list != null && Columns.Count == 0) PopulateColumns();
                HookList();
                if (IsMainView) AttachToGrid();
                if (oldView != null && oldView != ownView) oldView.Dispose();
                ApplyFilterAndSort();
                RaiseDataSourceChanged();
            }
            else if (IsMainView && !ReferenceEquals(control.Grid.DataSource, gridList)) AttachToGrid();
            SyncColumns();
            UpdateSummaries();
            CheckFocusedRowChanged();
            if (IsMainView) control.UpdateDetail();
        }

        void ResolveList(object src, string member)
        {
            ownView = null; list = null; gridList = null; baseFilter = "";
            if (src is DataSet ds && ds.Tables.Count > 0) src = string.IsNullOrEmpty(member) || !ds.Tables.Contains(member) ? ds.Tables[0] : ds.Tables[member];
            if (src is DataTable t)
            {
                var dv = t.DefaultView;
                ownView = new DataView(t, "", dv.Sort, dv.RowStateFilter);
                baseFilter = dv.RowFilter ?? "";
                list = ownView;
            }
            else if (src is DataView v)
            {
                ownView = new DataView(v.Table, "", v.Sort, v.RowStateFilter) { AllowNew = v.AllowNew, AllowEdit = v.AllowEdit, AllowDelete = v.AllowDelete };
                baseFilter = v.RowFilter ?? "";
                list = ownView;
            }
            else if (src is IListSource ls) list = ls.GetList();
            else if (src is IList il) list = il;
            else if (src is IEnumerable en && !(src is string)) list = en.Cast<object>().ToList();
            props = list == null ? null : ListProperties(list);
            gridList = ownView != null ? new GridBindingList(ownView, a => control?.BeginInvokeIfCreated(a)) : list;
        }

        static PropertyDescriptorCollection ListProperties(IList list)
        {
            if (list is ITypedList tl) return tl.GetItemProperties(null);
            var it = list.GetType().GetInterfaces().FirstOrDefault(i => i.IsGenericType && i.GetGenericTypeDefinition() == typeof(IList<>));
            if (it != null && it.GetGenericArguments()[0] != typeof(object)) return TypeDescriptor.GetProperties(it.GetGenericArguments()[0]);
            if (list.Count > 0 && list[0] != null) return TypeDescriptor.GetProperties(list[0]);
            return new PropertyDescriptorCollection(null);
        }

        void HookList()
        {
            if (list is IBindingList bl) bl.ListChanged += List_ListChanged;
            if (control != null && list != null)
            {
                cm = (CurrencyManager)control.BindingContext[gridList];
                cm.PositionChanged += Cm_PositionChanged;
            }
        }

        void UnhookList()
        {
            if (list is IBindingList bl) bl.ListChanged -= List_ListChanged;
            if (cm != null) cm.PositionChanged -= Cm_PositionChanged;
            cm = null;
        }

        void List_ListChanged(object sender, ListChangedEventArgs e)
        {
            if (e.ListChangedType == ListChangedType.PropertyDescriptorAdded || e.ListChangedType == ListChangedType.PropertyDescriptorDeleted || e.ListChangedType == ListChangedType.PropertyDescriptorChanged)
            { props = ListProperties(list); SyncColumns(); }
            ScheduleSummaries();
            if (e.ListChangedType != ListChangedType.ItemChanged)
            {
                // Checked once after a run of changes (rows added one by one), or when the grid is first shown.
                if (control != null && control.IsHandleCreated && !rowsCheckPending)
                {
                    rowsCheckPending = true;
                    control.BeginInvokeIfCreated(() => { rowsCheckPending = false; EnsureGridRows(); CheckFocusedRowChanged(); });
                }
                else if (control != null && !control.IsHandleCreated) CheckFocusedRowChanged();
            }
        }

        bool rowsCheckPending;
        void Cm_PositionChanged(object sender, EventArgs e) => CheckFocusedRowChanged();

        void AttachToGrid()
        {
            var g = control.Grid;
            suppressEvents = true;
            try
            {
                g.AutoGenerateColumns = false;
                g.DataSource = null;
                g.Columns.Clear();
                map.Clear();
            }
            finally { suppressEvents = false; }
            SyncColumns();
            suppressEvents = true;
            try { g.DataSource = gridList; }
            finally { suppressEvents = false; }
            ApplyViewOptions();
        }

        internal void DetachFromGrid()
        {
            map.Clear();
        }

        /// <summary>The type of a data field, or null when the data has no such field.</summary>
        internal Type GetFieldType(string field)
        {
            var p = FindProperty(field);
            if (p == null) return null;
            return Nullable.GetUnderlyingType(p.PropertyType) ?? p.PropertyType;
        }

        PropertyDescriptor FindProperty(string field)
        {
            if (props == null || string.IsNullOrEmpty(field)) return null;
            return props.Find(field, false) ?? props.Find(field, true);
        }

        /// <summary>Makes one visible column for every field of the data.</summary>
        public virtual void PopulateColumns()
        {
            if (props == null && control != null && control.DataSource != null) { ResolveList(control.DataSource, control.DataMember); }
            if (props == null) return;
            BeginUpdateInternal();
            try
            {
                Columns.Clear();
                foreach (PropertyDescriptor p in props)
                {
                    if (typeof(IList).IsAssignableFrom(p.PropertyType) && p.PropertyType != typeof(byte[])) continue;
                    var c = Columns.AddVisible(p.Name);
                    c.Caption = p.DisplayName;
                }
            }
            finally { EndUpdateInternal(); }
        }
        public void PopulateColumns(object dataSource)
        {
            ResolveList(dataSource, "");
            PopulateColumns();
        }

        public override void RefreshData()
        {
            if (cm != null) { if (!(list is IBindingList)) cm.Refresh(); }
            control?.Grid.Invalidate();
            UpdateSummaries();
        }

        // ------------------------------------------------------------------ rows

        /// <summary>Whether a list item is a row being added that is not kept yet.</summary>
        static bool IsPendingNew(object item) => item is DataRowView drv && drv.IsNew;

        /// <summary>The number of rows the view shows (the row being added not counted).</summary>
        public int RowCount
        {
            get
            {
                if (list == null) return 0;
                int n = list.Count;
                if (n > 0 && IsPendingNew(list[n - 1])) n--;
                return n;
            }
        }


        object NewItemRow()
        {
            if (list == null || list.Count == 0) return null;
            object last = list[list.Count - 1];
            return IsPendingNew(last) ? last : null;
        }

        /// <summary>The list item shown at a row handle (a DataRowView for tables), or Nothing.</summary>
        public object GetRow(int rowHandle)
        {
            if (list == null) return null;
            if (rowHandle == GridControl.NewItemRowHandle) return NewItemRow();
            if (rowHandle < 0 || rowHandle >= list.Count) return null;
            return list[rowHandle];
        }

        public DataRow GetDataRow(int rowHandle) => (GetRow(rowHandle) as DataRowView)?.Row;
        public DataRow GetFocusedDataRow() => GetDataRow(FocusedRowHandle);

        /// <summary>The row handle of a list index (the index the DataSource list gives a row).</summary>
        public int GetRowHandle(int dataSourceIndex) => list != null && dataSourceIndex >= 0 && dataSourceIndex < list.Count ? dataSourceIndex : GridControl.InvalidRowHandle;
        /// <summary>
        /// Row handles and data source indexes here are both positions in the list the view shows.
        /// For a table, that list is the view's own sorted and filtered DataView, so a sort moves a
        /// row's index along with its handle. In DevExpress, the data source index stays the row's
        /// place in the source, and only the handles follow the view's sort order.
        /// </summary>
        public int GetDataSourceRowIndex(int rowHandle) => rowHandle == GridControl.NewItemRowHandle && NewItemRow() != null ? list.Count - 1 : rowHandle >= 0 && rowHandle < RowCount ? rowHandle : GridControl.InvalidRowHandle;
        public int GetVisibleRowHandle(int visibleIndex) => visibleIndex;

        GridColumn ResolveColumn(object column)
        {
            if (column is GridColumn gc) return gc;
            if (column is string s) return Columns.ColumnByFieldName(s) ?? Columns.ColumnByName(s);
            if (column is int i && i >= 0 && i < Columns.Count) return Columns[i];
            return null;
        }

        /// <summary>The value of a cell: the data field's value (DBNull where the table has no value), or
        /// for an unbound column what CustomUnboundColumnData gives.</summary>
        public object GetRowCellValue(int rowHandle, GridColumn column) => GetCellValue(rowHandle, column, column?.FieldName);
        public object GetRowCellValue(int rowHandle, string fieldName) => GetCellValue(rowHandle, Columns.ColumnByFieldName(fieldName), fieldName);
        public object GetFocusedRowCellValue(GridColumn column) => GetRowCellValue(FocusedRowHandle, column);
        public object GetFocusedRowCellValue(string fieldName) => GetRowCellValue(FocusedRowHandle, fieldName);

        object GetCellValue(int rowHandle, GridColumn column, string field)
        {
            object item = GetRow(rowHandle);
            if (item == null) return null;
            if (column != null && column.IsUnbound) return GetUnboundValue(column, GetDataSourceRowIndex(rowHandle), item);
            return ReadField(item, field);
        }

        object ReadField(object item, string field)
        {
            if (string.IsNullOrEmpty(field)) return null;
            if (item is DataRowView drv)
            {
                var cols = drv.Row.Table.Columns;
                if (!cols.Contains(field)) return null;
                try { return drv[field]; } catch (DeletedRowInaccessibleException) { return null; }
            }
            var p = FindProperty(field) ?? TypeDescriptor.GetProperties(item).Find(field, true);
            return p?.GetValue(item);
        }

        object GetUnboundValue(GridColumn column, int listIndex, object item)
        {
            var e = new CustomColumnDataEventArgs(column, listIndex, null, true) { Row = item };
            CustomUnboundColumnData?.Invoke(this, e);
            return e.Value;
        }

        /// <summary>Sets a cell's value in the data and raises CellValueChanged.</summary>
        public void SetRowCellValue(int rowHandle, GridColumn column, object value) => SetCellValue(rowHandle, column, column?.FieldName, value);
        public void SetRowCellValue(int rowHandle, string fieldName, object value) => SetCellValue(rowHandle, Columns.ColumnByFieldName(fieldName), fieldName, value);

        /// <summary>Writes a value to a row (a list item) and tells CellValueChanged, wherever the row now stands.</summary>
        internal void SetItemValue(object item, GridColumn column, object value)
        {
            int h = list?.IndexOf(item) ?? -1;
            if (h < 0) return;
            if (!SameValue(column.IsUnbound ? GetUnboundValue(column, h, item) : ReadField(item, column.FieldName), value))
                SetCellValue(IsPendingNew(item) ? GridControl.NewItemRowHandle : h, column, column.FieldName, value);
        }

        void SetCellValue(int rowHandle, GridColumn column, string field, object value)
        {
            object item = GetRow(rowHandle);
            if (item == null) return;
            if (column != null && column.IsUnbound)
            {
                var e = new CustomColumnDataEventArgs(column, GetDataSourceRowIndex(rowHandle), value, false) { Row = item };
                CustomUnboundColumnData?.Invoke(this, e);
            }
            else if (!WriteField(item, field, value)) return;
            int idx = GetDataSourceRowIndex(rowHandle);
            if (Grid != null && idx >= 0 && idx < Grid.Rows.Count) Grid.InvalidateRow(idx);
            modifiedRows.Add(item);
            CellValueChanged?.Invoke(this, new CellValueChangedEventArgs(rowHandle, column, value));
        }

        bool WriteField(object item, string field, object value)
        {
            if (string.IsNullOrEmpty(field)) return false;
            if (item is DataRowView drv)
            {
                var dc = drv.Row.Table.Columns[field];
                if (dc == null) return false;
                drv[dc.ColumnName] = ConvertTo(value, dc.DataType) ?? DBNull.Value;
                return true;
            }
            var p = FindProperty(field) ?? TypeDescriptor.GetProperties(item).Find(field, true);
            if (p == null || p.IsReadOnly) return false;
            p.SetValue(item, ConvertTo(value, Nullable.GetUnderlyingType(p.PropertyType) ?? p.PropertyType));
            if (list is IBindingList == false) control?.Grid.Invalidate();
            return true;
        }

        internal static object ConvertTo(object value, Type type)
        {
            if (value == null || value is DBNull) return null;
            if (type == null || type == typeof(object) || type.IsInstanceOfType(value)) return value;
            try
            {
                if (value is string s && s.Length == 0 && type != typeof(string)) return null;
                if (type.IsEnum) return Enum.ToObject(type, Convert.ChangeType(value, Enum.GetUnderlyingType(type), CultureInfo.CurrentCulture));
                return Convert.ChangeType(value, type, CultureInfo.CurrentCulture);
            }
            catch (Exception ex) when (ex is FormatException || ex is InvalidCastException || ex is OverflowException) { return value; }
        }

        // ------------------------------------------------------------------ focus and selection

        /// <summary>The handle of the focused row: the grid's current row; the new item row while a row is
        /// being added; InvalidRowHandle when there are no rows.</summary>
        public int FocusedRowHandle
        {
            get
            {
                if (noFocusedRow) return GridControl.InvalidRowHandle;
                var g = Grid;
                if (g != null && g.CurrentCell != null && g.CurrentCell.RowIndex >= 0 && g.CurrentCell.RowIndex < g.Rows.Count && g.Rows[g.CurrentCell.RowIndex].IsNewRow)
                    return GridControl.NewItemRowHandle;
                if (cm != null && list != null)
                {
                    int pos = cm.Count == 0 ? -1 : cm.Position;
                    if (pos < 0 || pos >= list.Count) return GridControl.InvalidRowHandle;
                    return IsPendingNew(list[pos]) ? GridControl.NewItemRowHandle : pos;
                }
                if (list == null || list.Count == 0) return GridControl.InvalidRowHandle;
                return focusedHandleNoGrid < 0 && focusedHandleNoGrid != GridControl.NewItemRowHandle ? 0 : focusedHandleNoGrid;
            }
            set
            {
                if (value == GridControl.AutoFilterRowHandle) { control?.FocusFilterRow(); return; }
                if (value == GridControl.NewItemRowHandle) { if (NewItemRow() != null) value = list.Count - 1; else { FocusNewItemPlaceholder(); return; } }
                if (value < 0) { noFocusedRow = true; CheckFocusedRowChanged(); return; }
                if (list == null || value >= list.Count) return;
                noFocusedRow = false;
                var g = Grid;
                if (g != null && g.IsCurrentCellInEditMode) control.Grid.PreCommit();
                if (g != null && g.ColumnCount > 0 && value < g.Rows.Count)
                {
                    int col = g.CurrentCell?.ColumnIndex ?? FirstVisibleGridColumn(g);
                    if (col < 0 || !g.Columns[col].Visible) col = FirstVisibleGridColumn(g);
                    try { if (col >= 0) g.CurrentCell = g[col, value]; } catch (InvalidOperationException) { }
                }
                if (cm != null && cm.Position != value) { try { cm.Position = value; } catch (InvalidOperationException) { } }
                focusedHandleNoGrid = value;
                CheckFocusedRowChanged();
            }
        }

        void FocusNewItemPlaceholder()
        {
            var g = Grid;
            if (g == null || !g.AllowUserToAddRows || g.Rows.Count == 0) return;
            noFocusedRow = false;
            int col = FirstVisibleGridColumn(g);
            if (col >= 0) try { g.CurrentCell = g[col, g.Rows.Count - 1]; } catch (InvalidOperationException) { }
            CheckFocusedRowChanged();
        }

        static int FirstVisibleGridColumn(DataGridView g)
        {
            return g.Columns.Cast<DataGridViewColumn>().Where(c => c.Visible).OrderBy(c => c.DisplayIndex).Select(c => c.Index).DefaultIfEmpty(-1).First();
        }

        /// <summary>The user puts the focus on the grid's current row (a click or a move key), which ends a
        /// time of no focused row.</summary>
        internal void OnUserFocusedRow()
        {
            if (!noFocusedRow) return;
            noFocusedRow = false;
            CheckFocusedRowChanged();
        }

        internal void CheckFocusedRowChanged()
        {
            if (suppressEvents || IsMainView && !control.Displayed) return;
            int h = FocusedRowHandle;
            if (h == lastFocusedHandle) return;
            int prev = lastFocusedHandle;
            lastFocusedHandle = h;
            if (IsMainView) control.UpdateDetail();
            FocusedRowChanged?.Invoke(this, new FocusedRowChangedEventArgs(prev, h));
        }

        internal void CheckFocusedColumnChanged()
        {
            if (suppressEvents) return;
            var c = FocusedColumn;
            if (c == lastFocusedColumn) return;
            var prev = lastFocusedColumn;
            lastFocusedColumn = c;
            FocusedColumnChanged?.Invoke(this, new FocusedColumnChangedEventArgs(prev, c));
        }

        public GridColumn FocusedColumn
        {
            get
            {
                var g = Grid;
                if (g?.CurrentCell != null && g.CurrentCell.ColumnIndex >= 0 && g.CurrentCell.ColumnIndex < g.Columns.Count) return g.Columns[g.CurrentCell.ColumnIndex].Tag as GridColumn;
                return focusedColumnNoGrid ?? (visibleOrder.Count > 0 ? visibleOrder[0] : null);
            }
            set
            {
                focusedColumnNoGrid = value;
                var g = Grid;
                if (g != null && value != null && map.TryGetValue(value, out var dc) && dc.Visible)
                {
                    int row = g.CurrentCell?.RowIndex ?? (g.Rows.Count > 0 ? 0 : -1);
                    if (row >= 0) try { g.CurrentCell = g[dc.Index, row]; } catch (InvalidOperationException) { }
                }
                CheckFocusedColumnChanged();
            }
        }


        public void MoveBy(int delta) { int h = Math.Max(0, Math.Min(RowCount - 1, FocusedRowHandle + delta)); FocusedRowHandle = h; }

        /// <summary>The handles of the selected rows, in row order; the focused row when none is selected.</summary>
        public int[] GetSelectedRows()
        {
            var g = Grid;
            var result = new List<int>();
            if (g != null)
            {
                foreach (DataGridViewRow r in g.SelectedRows) if (!r.IsNewRow && r.Index < RowCount) result.Add(r.Index);
                if (result.Count == 0) foreach (DataGridViewCell c in g.SelectedCells) if (c.RowIndex >= 0 && c.RowIndex < RowCount && !result.Contains(c.RowIndex)) result.Add(c.RowIndex);
            }
            else result.AddRange(selectedNoGrid.Where(i => i < RowCount));
            if (result.Count == 0 && FocusedRowHandle >= 0) result.Add(FocusedRowHandle);
            result.Sort();
            return result.ToArray();
        }
        public int SelectedRowsCount => GetSelectedRows().Length;
        bool IsRowSelected(int rowHandle) => Array.IndexOf(GetSelectedRows(), rowHandle) >= 0;

        public void SelectRow(int rowHandle)
        {
            if (rowHandle < 0 || rowHandle >= RowCount) return;
            var g = Grid;
            if (g != null && rowHandle < g.Rows.Count) g.Rows[rowHandle].Selected = true; else selectedNoGrid.Add(rowHandle);
        }
        void UnselectRow(int rowHandle)
        {
            var g = Grid;
            if (g != null && rowHandle >= 0 && rowHandle < g.Rows.Count) g.Rows[rowHandle].Selected = false; else selectedNoGrid.Remove(rowHandle);
        }
        public void InvertRowSelection(int rowHandle) { if (Grid != null && rowHandle >= 0 && rowHandle < Grid.Rows.Count ? Grid.Rows[rowHandle].Selected : selectedNoGrid.Contains(rowHandle)) UnselectRow(rowHandle); else SelectRow(rowHandle); }
        public void SelectAll() { if (Grid != null) Grid.SelectAll(); else for (int i = 0; i < RowCount; i++) selectedNoGrid.Add(i); }
        public void ClearSelection() { Grid?.ClearSelection(); selectedNoGrid.Clear(); }

        // ------------------------------------------------------------------ locating

        /// <summary>The first row from startRowHandle on whose cell in the column holds the value; InvalidRowHandle if none.</summary>
        public int LocateByValue(int startRowHandle, GridColumn column, object val)
        {
            for (int h = Math.Max(0, startRowHandle); h < RowCount; h++)
                if (SameValue(GetRowCellValue(h, column), val)) return h;
            return GridControl.InvalidRowHandle;
        }
        public int LocateByValue(string fieldName, object val) => LocateByValue(0, Columns.ColumnByFieldName(fieldName) ?? new GridColumn { FieldName = fieldName }, val);
        public int LocateByValue(int startRowHandle, string fieldName, object val) => LocateByValue(startRowHandle, Columns.ColumnByFieldName(fieldName) ?? new GridColumn { FieldName = fieldName }, val);

        internal static bool SameValue(object a, object b)
        {
            if (a is DBNull) a = null; if (b is DBNull) b = null;
            if (a == null || b == null) return a == null && b == null;
            if (Equals(a, b)) return true;
            try
            {
                if (IsNumber(a) || IsNumber(b)) return Convert.ToDecimal(a, CultureInfo.InvariantCulture) == Convert.ToDecimal(b, CultureInfo.InvariantCulture);
            }
            catch (Exception ex) when (ex is FormatException || ex is InvalidCastException || ex is OverflowException) { return false; }
            return string.Equals(Convert.ToString(a, CultureInfo.InvariantCulture), Convert.ToString(b, CultureInfo.InvariantCulture), StringComparison.Ordinal);
        }
        static bool IsNumber(object v) => v is byte || v is short || v is int || v is long || v is float || v is double || v is decimal || v is sbyte || v is ushort || v is uint || v is ulong;

        /// <summary>The text a cell shows: the column's display format, else its editor's.</summary>
        internal string GetRowCellDisplayText(int rowHandle, GridColumn column) => GetDisplayText(column, GetRowCellValue(rowHandle, column), rowHandle);

        internal string GetDisplayText(GridColumn column, object value, int rowHandle)
        {
            string text;
            if (column == null) text = Convert.ToString(value);
            else if (!column.DisplayFormat.IsEmpty) text = column.DisplayFormat.GetDisplayText(value);
            else if (column.ColumnEdit != null) text = column.ColumnEdit.GetDisplayText(value);
            else if (value is bool b) text = b ? "Checked" : "Unchecked";
            else text = value == null || value is DBNull ? "" : Convert.ToString(value, CultureInfo.CurrentCulture);
            return text;
        }

        // ------------------------------------------------------------------ editing

        bool Editable => Behavior == null || Behavior.Editable && !Behavior.ReadOnly;


        /// <summary>The editor open in the focused cell, when the column edits with an editor of its own.</summary>
        public BaseEdit ActiveEditor => (Grid?.EditingControl as RepositoryEditingControl)?.Editor;

        public void ShowEditor()
        {
            var g = Grid;
            if (g?.CurrentCell != null && !g.CurrentCell.ReadOnly) g.BeginEdit(true);
        }
        public void HideEditor()
        {
            var g = Grid;
            if (g == null || !g.IsCurrentCellInEditMode) return;
            g.CancelEdit();
            g.EndEdit();
        }
        /// <summary>Hands the editor's value to the cell and closes the editor.</summary>
        public void CloseEditor()
        {
            var g = Grid;
            if (g == null || !g.IsCurrentCellInEditMode || !control.Grid.PreCommit()) return;
            try { g.EndEdit(); } catch (Exception ex) when (!(ex is OutOfMemoryException)) { }
        }
        /// <summary>Hands the editor's value to the cell, leaving the editor open.</summary>
        public bool PostEditor()
        {
            var g = Grid;
            if (g == null || !g.IsCurrentCellInEditMode) return true;
            if (!control.Grid.PreCommit()) return false;
            if (!g.IsCurrentCellInEditMode) return true;
            try { return g.CommitEdit(DataGridViewDataErrorContexts.Commit); } catch (Exception ex) when (!(ex is OutOfMemoryException)) { return false; }
        }

        /// <summary>Ends the editing of the focused row: validates it (ValidateRow) and keeps it in the data.</summary>
        public bool UpdateCurrentRow()
        {
            CloseEditor();
            int h = FocusedRowHandle;
            object item = GetRow(h);
            // A new item nothing was typed into stays out of the data.
            if (item != null && IsPendingNew(item) && !modifiedRows.Contains(item)) { CancelUpdateCurrentRow(); return true; }
            if (item != null && !ValidateRowCore(h, item)) return false;
            try { cm?.EndCurrentEdit(); }
            catch (Exception ex) when (ex is ConstraintException || ex is NoNullAllowedException || ex is ArgumentException || ex is InvalidConstraintException)
            {
                if (!ShowRowError(h, item, ex.Message, ex)) { if (item != null) modifiedRows.Remove(item); CancelUpdateCurrentRow(); }
                return false;
            }
            if (item != null) modifiedRows.Remove(item);
            EnsureGridRows();
            Grid?.Invalidate();
            UpdateSummaries();
            CheckFocusedRowChanged();
            return true;
        }
        void CancelUpdateCurrentRow()
        {
            Grid?.CancelEdit();
            cm?.CancelCurrentEdit();
        }

        internal bool ValidateRowCore(int handle, object item)
        {
            if (item == null) return true;
            bool modified = modifiedRows.Contains(item) || item is DataRowView drv && drv.IsNew;
            if (!modified) return true;
            var e = new ValidateRowEventArgs(handle, item);
            ValidateRow?.Invoke(this, e);
            if (e.Valid) { modifiedRows.Remove(item); return true; }
            // DevExpress raises InvalidRowException first, so a handler can choose how a rejected
            // row is handled. Here the Yes/No box of ShowRowError is shown at once.
            if (ShowRowError(handle, item, e.ErrorText, null)) return false;
            // The user chose not to correct the row: its changes are undone (a row just added is dropped).
            modifiedRows.Remove(item);
            if (cm != null && cm.Position >= 0 && cm.Position < list.Count && ReferenceEquals(list[cm.Position], item)) CancelUpdateCurrentRow();
            else if (item is DataRowView d && d.Row.RowState == DataRowState.Added) d.Delete();
            return true;
        }

        /// <summary>Tells the user why the row cannot be kept; true when they will correct it, false
        /// when its changes are to be dropped.</summary>
        bool ShowRowError(int handle, object item, string text, Exception ex) =>
            MessageBox.Show(control?.FindForm(), (string.IsNullOrEmpty(text) ? "Invalid row" : text) + Environment.NewLine + Environment.NewLine + "Do you want to correct the value?",
                "Error", MessageBoxButtons.YesNo, MessageBoxIcon.Error) != DialogResult.No;

        internal bool AddingNew;
        internal int ListCount => list?.Count ?? 0;

        /// <summary>Starts a new row (the new item row) and focuses it.</summary>
        public void AddNewRow()
        {
            if (list == null) return;
            CloseEditor();
            noFocusedRow = false;
            if (cm != null)
            {
                AddingNew = true;
                try { cm.AddNew(); } finally { AddingNew = false; }
                int h = list.Count - 1;
                var g = Grid;
                if (g != null && h < g.Rows.Count)
                {
                    int col = g.CurrentCell?.ColumnIndex ?? FirstVisibleGridColumn(g);
                    if (col < 0) col = FirstVisibleGridColumn(g);
                    if (col >= 0) try { g.CurrentCell = g[col, h]; } catch (InvalidOperationException) { }
                }
                CheckFocusedRowChanged();
            }
            else if (list is IBindingList bl && bl.AllowNew) bl.AddNew();
        }

        /// <summary>The user enters the row for a new item: a new item is added (or the one being added is
        /// focused again) and the column's cell takes the focus.</summary>
        internal void StartNewItem(int columnIndex)
        {
            var g = Grid;
            // A new item with values is kept first (as when its row is left), then the next one starts.
            if (NewItemRow() != null) { CloseEditor(); if (modifiedRows.Contains(NewItemRow()) && !UpdateCurrentRow()) return; }
            if (NewItemRow() == null) AddNewRow();
            int h = list.Count - 1;
            if (columnIndex < 0 || columnIndex >= g.Columns.Count || !g.Columns[columnIndex].Visible) columnIndex = FirstVisibleGridColumn(g);
            if (h >= 0 && h < g.Rows.Count && !g.Rows[h].IsNewRow && columnIndex >= 0 && (g.CurrentCell == null || g.CurrentCell.RowIndex != h || g.CurrentCell.ColumnIndex != columnIndex))
                try { g.CurrentCell = g[columnIndex, h]; } catch (InvalidOperationException) { }
            CheckFocusedRowChanged();
        }

        /// <summary>When the grid row given shows a new item nothing was typed into, the item is dropped; true then.</summary>
        internal bool DropUntouchedNewItem(int rowIndex)
        {
            if (list == null || rowIndex < 0 || rowIndex >= list.Count || cm == null) return false;
            object item = list[rowIndex];
            if (!IsPendingNew(item) || modifiedRows.Contains(item) || cm.Position != rowIndex) return false;
            cm.CancelCurrentEdit();
            return true;
        }

        /// <summary>Removes a row from the data (a DataRow is marked deleted).</summary>
        public void DeleteRow(int rowHandle)
        {
            object item = GetRow(rowHandle);
            if (item == null) return;
            if (rowHandle == GridControl.NewItemRowHandle || IsPendingNew(item)) { CancelUpdateCurrentRow(); return; }
            CloseEditor();
            if (item is DataRowView drv) drv.Delete();
            else if (!list.IsFixedSize && !list.IsReadOnly)
            {
                list.RemoveAt(rowHandle);
                if (!(list is IBindingList)) cm?.Refresh();
            }
            modifiedRows.Remove(item);
            UpdateSummaries();
            CheckFocusedRowChanged();
        }

        public void DeleteSelectedRows()
        {
            var rows = GetSelectedRows().OrderByDescending(i => i).Select(GetRow).Where(r => r != null).ToList();
            foreach (var r in rows)
            {
                int h = list.IndexOf(r);
                if (h >= 0) DeleteRow(h);
            }
        }

        public void RefreshRow(int rowHandle)
        {
            var g = Grid;
            if (g != null && rowHandle >= 0 && rowHandle < g.Rows.Count) g.InvalidateRow(rowHandle);
        }

        // ------------------------------------------------------------------ columns shown

        internal void BeginUpdateInternal() => updateCount++;
        internal void EndUpdateInternal()
        {
            if (updateCount > 0) updateCount--;
            if (updateCount == 0 && columnsDirty) SyncColumns();
        }
        public override void BeginUpdate() { base.BeginUpdate(); BeginUpdateInternal(); }
        public override void EndUpdate() { EndUpdateInternal(); base.EndUpdate(); }

        /// <summary>The visible columns in their order.</summary>
        internal IList<GridColumn> VisibleColumns { get { OrderVisible(); return visibleOrder.AsReadOnly(); } }
        public GridColumn GetVisibleColumn(int visibleIndex) { OrderVisible(); return visibleIndex >= 0 && visibleIndex < visibleOrder.Count ? visibleOrder[visibleIndex] : null; }

        bool orderPending;
        int assignCounter;
        void OrderVisible()
        {
            if (!orderPending) return;
            orderPending = false;
            var sorted = visibleOrder.OrderBy(c => c.requestedIndex < 0 ? int.MaxValue : c.requestedIndex).ThenByDescending(c => c.assignSeq).ThenBy(c => c.addOrder).ToList();
            visibleOrder.Clear(); visibleOrder.AddRange(sorted);
            for (int i = 0; i < visibleOrder.Count; i++) visibleOrder[i].requestedIndex = i;
        }

        bool Deferred => IsLoading || updateCount > 0;

        internal bool IsColumnVisible(GridColumn c) => visibleOrder.Contains(c);
        internal int GetVisibleIndex(GridColumn c) { OrderVisible(); return visibleOrder.IndexOf(c); }

        internal void SetColumnVisible(GridColumn c, bool value)
        {
            c.VisibleFlag = value;
            if (value == visibleOrder.Contains(c)) return;
            if (value)
            {
                OrderVisible();
                if (c.requestedIndex < 0 || !Deferred) c.requestedIndex = visibleOrder.Count;
                visibleOrder.Add(c);
                orderPending = true;
            }
            else { OrderVisible(); visibleOrder.Remove(c); c.requestedIndex = -1; orderPending = true; }
            OnColumnChanged(c);
        }

        internal void SetVisibleIndex(GridColumn c, int index)
        {
            if (index < 0) { SetColumnVisible(c, false); return; }
            c.VisibleFlag = true;
            if (Deferred)
            {
                c.requestedIndex = index;
                c.assignSeq = ++assignCounter;
                if (!visibleOrder.Contains(c)) visibleOrder.Add(c);
                orderPending = true;
            }
            else
            {
                OrderVisible();
                visibleOrder.Remove(c);
                visibleOrder.Insert(Math.Min(index, visibleOrder.Count), c);
                for (int i = 0; i < visibleOrder.Count; i++) visibleOrder[i].requestedIndex = i;
            }
            OnColumnChanged(c);
        }

        internal void OnColumnAdded(GridColumn c)
        {
            c.view = this;
            if (c.VisibleFlag) { visibleOrder.Add(c); orderPending = true; }
            if (c.sortOrder != ColumnSortOrder.None) OnSortChanged();
            OnColumnChanged(c);
        }

        internal void OnColumnRemoved(GridColumn c)
        {
            c.view = null;
            visibleOrder.Remove(c);
            c.VisibleFlag = false;
            if (map.TryGetValue(c, out var dc)) { map.Remove(c); control?.Grid.Columns.Remove(dc); }
            OnColumnChanged(null);
        }

        internal void OnColumnChanged(GridColumn c)
        {
            if (Deferred) { columnsDirty = true; return; }
            SyncColumns();
        }

        internal int NextSortIndex() => Columns.Count(x => x.sortOrder != ColumnSortOrder.None && x.sortIndex >= 0);

        /// <summary>Makes the DataGridView's columns those of the view: visible ones, in order, with their
        /// captions, widths, editors, formats and read-only state.</summary>
        internal void SyncColumns()
        {
            columnsDirty = false;
            OrderVisible();
            var g = Grid;
            if (g == null) return;
            if (Deferred) { columnsDirty = true; return; }
            suppressEvents = true;
            bool changed = false;
            try
            {
                foreach (var kv in map.ToList())
                    if (!visibleOrder.Contains(kv.Key) || !FitsKind(kv.Value, kv.Key))
                    {
                        map.Remove(kv.Key);
                        if (g.Columns.Contains(kv.Value)) g.Columns.Remove(kv.Value);
                        changed = true;
                    }
                for (int i = 0; i < visibleOrder.Count; i++)
                {
                    var c = visibleOrder[i];
                    if (!map.TryGetValue(c, out var dc))
                    {
                        dc = CreateGridColumn(c);
                        map[c] = dc;
                        g.Columns.Add(dc);
                        changed = true;
                    }
                    if (ConfigureGridColumn(c, dc)) changed = true;
                }
                for (int i = 0; i < visibleOrder.Count; i++)
                {
                    int di = DisplayIndexOf(i);
                    if (map.TryGetValue(visibleOrder[i], out var dc) && dc.DisplayIndex != di && di < g.Columns.Count) dc.DisplayIndex = di;
                }
            }
            finally { suppressEvents = false; }
            if (changed) RebindGrid();
            ApplyViewOptions();
            control?.UpdateFilterRow();
        }

        /// <summary>Right to left, the first column stands at the right: the DataGridView here does not
        /// mirror itself, so the columns are shown in reverse order.</summary>
        internal bool Mirrored => control != null && control.RightToLeft == RightToLeft.Yes;
        internal int DisplayIndexOf(int visibleIndex) => Mirrored ? visibleOrder.Count - 1 - visibleIndex : visibleIndex;
        internal int VisibleIndexOfDisplay(int displayIndex) => Mirrored ? visibleOrder.Count - 1 - displayIndex : displayIndex;

        enum Kind { Text, Check, Image, Editor }

        Kind KindOf(GridColumn c)
        {
            var edit = c.ColumnEdit;
            if (edit is RepositoryItemCheckEdit) return Kind.Check;
            if (edit is RepositoryItemPictureEdit) return Kind.Image;
            if (edit != null && edit.GetType() != typeof(RepositoryItemTextEdit)) return Kind.Editor;
            if (edit == null)
            {
                var t = c.IsUnbound ? c.ColumnType : GetFieldType(c.FieldName);
                if (t == typeof(bool)) return Kind.Check;
                if (t == typeof(byte[]) || t != null && typeof(Image).IsAssignableFrom(t)) return Kind.Image;
            }
            return Kind.Text;
        }

        bool FitsKind(DataGridViewColumn dc, GridColumn c)
        {
            switch (KindOf(c))
            {
                case Kind.Check: return dc is DataGridViewCheckBoxColumn;
                case Kind.Image: return dc is DataGridViewImageColumn;
                case Kind.Editor: return dc is RepositoryGridColumn rc && rc.Item == c.ColumnEdit;
                default: return dc.GetType() == typeof(DataGridViewTextBoxColumn);
            }
        }

        DataGridViewColumn CreateGridColumn(GridColumn c)
        {
            switch (KindOf(c))
            {
                case Kind.Check: return new DataGridViewCheckBoxColumn { ThreeState = false };
                case Kind.Image: return new DataGridViewImageColumn { ImageLayout = DataGridViewImageCellLayout.Zoom };
                case Kind.Editor: return new RepositoryGridColumn(c.ColumnEdit);
                default: return new DataGridViewTextBoxColumn();
            }
        }

        /// <summary>Shows a column's settings on its DataGridView column; true when the field it shows changed.</summary>
        bool ConfigureGridColumn(GridColumn c, DataGridViewColumn dc)
        {
            dc.Tag = c;
            dc.Name = string.IsNullOrEmpty(c.Name) ? "col" + c.FieldName : c.Name;
            string prop = "";
            if (!c.IsUnbound) { var p = FindProperty(c.FieldName); if (p != null) prop = p.Name; }
            bool fieldChanged = dc.DataPropertyName != prop;
            if (fieldChanged) dc.DataPropertyName = prop;
            dc.HeaderText = c.GetCaption();
            dc.ToolTipText = c.ToolTip;
            dc.MinimumWidth = Math.Max(2, c.MinWidth);
            if (dc.Width != Math.Max(c.Width, dc.MinimumWidth)) dc.Width = Math.Max(c.Width, dc.MinimumWidth);
            dc.FillWeight = Math.Max(1, c.Width);
            bool allowSort = c.OptionsColumn.AllowSort != DefaultBoolean.False && (!(this is Grid.GridView gv) || gv.OptionsCustomization.AllowSort);
            dc.SortMode = allowSort && (list is IBindingList bl && bl.SupportsSorting) ? DataGridViewColumnSortMode.Automatic : DataGridViewColumnSortMode.Programmatic;
            bool readOnly = !Editable || !c.OptionsColumn.AllowEdit || c.OptionsColumn.ReadOnly || c.ColumnEdit != null && c.ColumnEdit.ReadOnly
                || prop.Length == 0 && !c.IsUnbound || prop.Length > 0 && FindProperty(prop).IsReadOnly;
            dc.ReadOnly = readOnly;
            dc.Frozen = false;
            var style = new DataGridViewCellStyle();
            if (Mirrored) style.Alignment = DataGridViewContentAlignment.MiddleRight;
            ApplyAppearance(c.AppearanceCell, style);
            if (dc is DataGridViewCheckBoxColumn) style.Alignment = DataGridViewContentAlignment.MiddleCenter;
            dc.DefaultCellStyle = style;
            var hs = new DataGridViewCellStyle();
            if (Mirrored) hs.Alignment = DataGridViewContentAlignment.MiddleRight;
            ApplyAppearance(c.AppearanceHeader, hs);
            dc.HeaderCell.Style = hs;
            if (c.sortOrder != ColumnSortOrder.None && dc.SortMode != DataGridViewColumnSortMode.NotSortable)
                dc.HeaderCell.SortGlyphDirection = c.sortOrder == ColumnSortOrder.Ascending ? SortOrder.Ascending : SortOrder.Descending;
            return fieldChanged;
        }

        /// <summary>Binds the DataGridView to the rows again, keeping the focused row, so that columns
        /// added or changed after binding read their fields and its rows match the list.</summary>
        internal void RebindGrid()
        {
            var g = Grid;
            if (g == null || list == null || g.DataSource == null) return;
            int pos = cm?.Position ?? -1;
            int col = g.CurrentCell?.ColumnIndex ?? -1;
            suppressEvents = true;
            try
            {
                g.DataSource = null;
                g.DataSource = gridList;
                if (cm != null && pos >= 0 && pos < cm.Count) cm.Position = pos;
                if (pos >= 0 && pos < g.Rows.Count && col >= 0 && col < g.Columns.Count && g.Columns[col].Visible)
                    try { g.CurrentCell = g[col, pos]; } catch (InvalidOperationException) { }
            }
            finally { suppressEvents = false; }
        }

        /// <summary>Rebinds when the DataGridView's rows no longer match the list (rows added by code).</summary>
        internal void EnsureGridRows()
        {
            var g = Grid;
            if (g == null || list == null || g.DataSource == null || g.IsCurrentCellInEditMode) return;
            int rows = g.Rows.Count - (g.AllowUserToAddRows ? 1 : 0);
            if (rows != list.Count) RebindGrid();
        }

        internal static void ApplyAppearance(AppearanceObject a, DataGridViewCellStyle s)
        {
            if (a == null) return;
            if (a.Options.UseBackColor && !a.BackColor.IsEmpty) s.BackColor = a.BackColor;
            if (a.Options.UseForeColor && !a.ForeColor.IsEmpty) s.ForeColor = a.ForeColor;
            if (a.Options.UseFont) s.Font = a.Font;
            if (a.Options.UseTextOptions)
                switch (a.TextOptions.HAlignment)
                {
                    case HorzAlignment.Near: s.Alignment = DataGridViewContentAlignment.MiddleLeft; break;
                    case HorzAlignment.Center: s.Alignment = DataGridViewContentAlignment.MiddleCenter; break;
                    case HorzAlignment.Far: s.Alignment = DataGridViewContentAlignment.MiddleRight; break;
                }
            if (a.Options.UseTextOptions && a.TextOptions.WordWrap == WordWrap.Wrap) s.WrapMode = DataGridViewTriState.True;
        }

        /// <summary>Shows the view's options on the DataGridView.</summary>
        internal virtual void ApplyViewOptions()
        {
            var g = Grid;
            if (g == null) return;
            g.AllowUserToDeleteRows = false;
            g.AllowUserToAddRows = false;
            g.MultiSelect = Selection?.MultiSelect ?? false;
            g.SelectionMode = DataGridViewSelectionMode.FullRowSelect;
            g.EditMode = DataGridViewEditMode.EditOnKeystrokeOrF2;
        }

        internal override void OnAppearanceChanged() { if (!Deferred) ApplyViewOptions(); }

        /// <summary>
        /// This is internal here, so code outside the grid cannot call it. DevExpress offers
        /// BestFitColumns as a public GridView method.
        /// </summary>
        internal void BestFitColumns() { foreach (var c in visibleOrder) BestFitColumn(c); }
        internal void BestFitColumn(GridColumn c)
        {
            var g = Grid;
            if (g != null && map.TryGetValue(c, out var dc)) { dc.AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells; int w = dc.Width; dc.AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet; dc.Width = w; }
        }

        // ------------------------------------------------------------------ sort and filter

        internal void OnSortChanged()
        {
            if (Deferred) { columnsDirty = true; return; }
            ApplyFilterAndSort();
            SyncColumns();
            EndSorting?.Invoke(this, EventArgs.Empty);
        }

        internal void OnFilterChanged()
        {
            if (Deferred) { columnsDirty = true; return; }
            ApplyFilterAndSort();
            ColumnFilterChanged?.Invoke(this, EventArgs.Empty);
        }

        public void ClearColumnsFilter()
        {
            BeginUpdateInternal();
            foreach (var c in Columns) c.FilterInfo = new ColumnFilterInfo();
            nonColumnFilter = "";
            EndUpdateInternal();
            ApplyFilterAndSort();
        }
        /// <summary>
        /// This is internal here. In DevExpress, ClearSorting is a public ColumnView method.
        /// </summary>
        internal void ClearSorting()
        {
            foreach (var c in Columns) { c.sortOrder = ColumnSortOrder.None; c.sortIndex = -1; }
            OnSortChanged();
        }

        /// <summary>The filter text: the columns' filters and the filter of no column, joined by AND.</summary>
        internal string BuildFilter(bool withBase)
        {
            var parts = new List<string>();
            if (withBase && !string.IsNullOrWhiteSpace(baseFilter)) parts.Add(baseFilter);
            if (activeFilterEnabled || !withBase)
            {
                foreach (var c in Columns) if (!c.FilterInfo.IsEmpty) parts.Add(c.FilterInfo.FilterString);
                if (!string.IsNullOrWhiteSpace(nonColumnFilter)) parts.Add(nonColumnFilter);
            }
            return parts.Count == 0 ? "" : parts.Count == 1 ? parts[0] : "(" + string.Join(") AND (", parts) + ")";
        }

        public string ActiveFilterString
        {
            get => BuildFilter(false);
            // The text ends up as the DataView's RowFilter (see ApplyFilterAndSort), so it is read
            // as a DataColumn expression, not in DevExpress's criteria language. A criteria
            // function such as StartsWith, which DevExpress accepts, cannot be read here.
            set { BeginUpdateInternal(); foreach (var c in Columns) c.FilterInfo = new ColumnFilterInfo(); nonColumnFilter = value ?? ""; EndUpdateInternal(); OnFilterChanged(); }
        }
        public CriteriaOperator ActiveFilterCriteria
        {
            get => CriteriaOperator.Parse(ActiveFilterString);
            set => ActiveFilterString = CriteriaOperator.ToString(value);
        }

        /// <summary>Applies the filter and the columns' sort to the view's DataView.</summary>
        internal void ApplyFilterAndSort()
        {
            // Only a DataTable or DataView source is filtered and sorted here; any other list is
            // shown unfiltered and in its own order. A sort also takes only columns whose field
            // the data has, which leaves out unbound columns. DevExpress filters and sorts any
            // list, unbound columns included.
            if (ownView == null) return;
            string filter = BuildFilter(true);
            try { if (ownView.RowFilter != filter) ownView.RowFilter = filter; }
            catch (Exception ex) when (ex is EvaluateException || ex is SyntaxErrorException || ex is InvalidExpressionException)
            {
                try { ownView.RowFilter = baseFilter; } catch (Exception) { ownView.RowFilter = ""; }
            }
            var sorted = Columns.Where(c => c.sortOrder != ColumnSortOrder.None && FindProperty(c.FieldName) != null).OrderBy(c => c.sortIndex).ToList();
            if (sorted.Count > 0)
            {
                string sort = string.Join(", ", sorted.Select(c => "[" + FindProperty(c.FieldName).Name + "]" + (c.sortOrder == ColumnSortOrder.Descending ? " DESC" : "")));
                try { if (ownView.Sort != sort) ownView.Sort = sort; } catch (Exception ex) when (ex is IndexOutOfRangeException || ex is ArgumentException) { }
            }
            UpdateSummaries();
        }

        /// <summary>Reads the sort the user chose by clicking a column header.</summary>
        internal void OnGridSorted(DataGridViewColumn sortedColumn, SortOrder order)
        {
            // A header click makes that one column the whole sort. In DevExpress, Shift+click adds
            // the column to the sorts already set.
            foreach (var c in Columns) { c.sortOrder = ColumnSortOrder.None; c.sortIndex = -1; }
            if (sortedColumn?.Tag is GridColumn gc && order != SortOrder.None)
            {
                gc.sortOrder = order == SortOrder.Ascending ? ColumnSortOrder.Ascending : ColumnSortOrder.Descending;
                gc.sortIndex = 0;
            }
            UpdateSummaries();
            EndSorting?.Invoke(this, EventArgs.Empty);
        }

        // ------------------------------------------------------------------ summaries

        internal virtual void OnSummaryChanged() => UpdateSummaries();

        bool summariesPending;
        /// <summary>Works out the summaries once after a run of data changes (rows added one by one).</summary>
        void ScheduleSummaries()
        {
            if (summariesPending) return;
            if (control == null || !control.IsHandleCreated) { summariesPending = true; return; }
            summariesPending = true;
            control.BeginInvokeIfCreated(() => { if (summariesPending) UpdateSummaries(); });
        }
        internal void EnsureSummaries() { if (summariesPending) UpdateSummaries(); }

        /// <summary>Works out every column's footer summaries over the rows shown.</summary>
        internal void UpdateSummaries()
        {
            summariesPending = false;
            if (list == null) return;
            foreach (var c in Columns)
                foreach (var s in c.Summary)
                {
                    // This loop gives a Custom summary no value. DevExpress computes Custom
                    // summaries through the GridView's CustomSummaryCalculate event.
                    if (s.SummaryType == SummaryItemType.None || s.SummaryType == SummaryItemType.Custom) continue;
                    var col = string.IsNullOrEmpty(s.FieldName) ? c : Columns.ColumnByFieldName(s.FieldName) ?? c;
                    s.SummaryValue = s.Calculate(Enumerable.Range(0, RowCount).Select(h => GetRowCellValue(h, col)));
                }
            OnSummariesUpdated();
        }
        internal virtual void OnSummariesUpdated() { }

        // ------------------------------------------------------------------ layout

        internal virtual ColumnViewOptionsLayout OptionsLayoutCore => null;

        public void SaveLayoutToStream(Stream stream) => SaveLayoutToStream(stream, null);
        /// <summary>
        /// The layout is written in this stub's own GridLayout XML, not in DevExpress's
        /// XtraSerializer format. The options argument is ignored here, whereas in DevExpress it
        /// chooses which settings are stored.
        /// </summary>
        public void SaveLayoutToStream(Stream stream, OptionsLayoutBase options)
        {
            var settings = new XmlWriterSettings { Indent = true, Encoding = new System.Text.UTF8Encoding(false), CloseOutput = false };
            using (var w = XmlWriter.Create(stream, settings)) WriteLayout(w);
        }
        public void SaveLayoutToXml(string xmlFile) => SaveLayoutToXml(xmlFile, null);
        public void SaveLayoutToXml(string xmlFile, OptionsLayoutBase options)
        {
            using (var fs = new FileStream(xmlFile, FileMode.Create, FileAccess.Write)) SaveLayoutToStream(fs, options);
        }
        public void RestoreLayoutFromStream(Stream stream) => RestoreLayoutFromStream(stream, null);
        /// <summary>
        /// Only a GridLayout root is read; any other root throws InvalidDataException, so a layout
        /// saved by DevExpress does not restore here. The options argument is ignored.
        /// </summary>
        public void RestoreLayoutFromStream(Stream stream, OptionsLayoutBase options)
        {
            var doc = new XmlDocument();
            doc.Load(stream);
            ReadLayout(doc.DocumentElement);
        }
        public void RestoreLayoutFromXml(string xmlFile) => RestoreLayoutFromXml(xmlFile, null);
        public void RestoreLayoutFromXml(string xmlFile, OptionsLayoutBase options)
        {
            using (var fs = new FileStream(xmlFile, FileMode.Open, FileAccess.Read)) RestoreLayoutFromStream(fs, options);
        }

        void WriteLayout(XmlWriter w)
        {
            w.WriteStartElement("GridLayout");
            w.WriteAttributeString("View", Name ?? "");
            w.WriteAttributeString("Filter", nonColumnFilter);
            WriteViewOptions(w);
            OrderVisible();
            foreach (var c in Columns)
            {
                w.WriteStartElement("Column");
                w.WriteAttributeString("Name", c.Name);
                w.WriteAttributeString("FieldName", c.FieldName);
                w.WriteAttributeString("Caption", c.Caption);
                w.WriteAttributeString("VisibleIndex", c.VisibleIndex.ToString(CultureInfo.InvariantCulture));
                w.WriteAttributeString("Width", c.Width.ToString(CultureInfo.InvariantCulture));
                w.WriteAttributeString("MinWidth", c.MinWidth.ToString(CultureInfo.InvariantCulture));
                w.WriteAttributeString("SortOrder", c.SortOrder.ToString());
                w.WriteAttributeString("SortIndex", c.SortIndex.ToString(CultureInfo.InvariantCulture));
                w.WriteAttributeString("UnboundType", c.UnboundType.ToString());
                w.WriteAttributeString("FormatType", c.DisplayFormat.FormatType.ToString());
                w.WriteAttributeString("FormatString", c.DisplayFormat.FormatString ?? "");
                w.WriteAttributeString("AllowEdit", c.OptionsColumn.AllowEdit ? "true" : "false");
                w.WriteAttributeString("AllowFocus", c.OptionsColumn.AllowFocus ? "true" : "false");
                w.WriteAttributeString("ReadOnly", c.OptionsColumn.ReadOnly ? "true" : "false");
                if (!c.FilterInfo.IsEmpty)
                {
                    w.WriteAttributeString("Filter", c.FilterInfo.FilterString);
                    w.WriteAttributeString("FilterText", c.FilterInfo.DisplayText);
                }
                foreach (var s in c.Summary)
                {
                    w.WriteStartElement("Summary");
                    w.WriteAttributeString("Type", s.SummaryType.ToString());
                    w.WriteAttributeString("FieldName", s.FieldName ?? "");
                    w.WriteAttributeString("DisplayFormat", s.DisplayFormat ?? "");
                    w.WriteEndElement();
                }
                w.WriteEndElement();
            }
            w.WriteEndElement();
        }

        internal virtual void WriteViewOptions(XmlWriter w) { }
        internal virtual void ReadViewOptions(XmlElement e) { }

        /// <summary>Restores the columns of a saved layout: those it names come back with their
        /// settings (added when missing); the view's other columns are hidden. A layout that names no
        /// columns leaves them as they are.</summary>
        void ReadLayout(XmlElement root)
        {
            if (root == null || root.Name != "GridLayout") throw new InvalidDataException("Not a grid layout.");
            BeginInit();
            BeginUpdateInternal();
            try
            {
                nonColumnFilter = root.GetAttribute("Filter");
                ReadViewOptions(root);
                var seen = new HashSet<GridColumn>();
                foreach (XmlElement e in root.GetElementsByTagName("Column"))
                {
                    string name = e.GetAttribute("Name"), field = e.GetAttribute("FieldName");
                    var c = (name.Length > 0 ? Columns.ColumnByName(name) : null) ?? (name.Length == 0 && field.Length > 0 ? Columns.ColumnByFieldName(field) : null);
                    if (c == null) { c = new GridColumn { Name = name }; Columns.Add(c); }
                    seen.Add(c);
                    c.FieldName = field;
                    c.Caption = e.GetAttribute("Caption");
                    c.Width = Int(e, "Width", c.Width);
                    c.MinWidth = Int(e, "MinWidth", c.MinWidth);
                    c.VisibleIndex = Int(e, "VisibleIndex", -1);
                    c.UnboundType = Enm(e, "UnboundType", c.UnboundType);
                    c.DisplayFormat.FormatType = Enm(e, "FormatType", c.DisplayFormat.FormatType);
                    c.DisplayFormat.FormatString = e.GetAttribute("FormatString");
                    if (e.HasAttribute("AllowEdit")) c.OptionsColumn.AllowEdit = e.GetAttribute("AllowEdit") == "true";
                    if (e.HasAttribute("AllowFocus")) c.OptionsColumn.AllowFocus = e.GetAttribute("AllowFocus") == "true";
                    if (e.HasAttribute("ReadOnly")) c.OptionsColumn.ReadOnly = e.GetAttribute("ReadOnly") == "true";
                    c.sortOrder = Enm(e, "SortOrder", ColumnSortOrder.None);
                    c.sortIndex = Int(e, "SortIndex", -1);
                    c.FilterInfo = e.HasAttribute("Filter") ? new ColumnFilterInfo(e.GetAttribute("Filter"), e.GetAttribute("FilterText")) : new ColumnFilterInfo();
                    c.Summary.Clear();
                    foreach (XmlElement s in e.GetElementsByTagName("Summary"))
                        c.Summary.Add(new GridColumnSummaryItem(Enm(s, "Type", SummaryItemType.None), s.GetAttribute("FieldName"), s.GetAttribute("DisplayFormat")));
                }
                if (seen.Count > 0) foreach (var c in Columns.ToList()) if (!seen.Contains(c)) c.Visible = false;
            }
            finally
            {
                EndUpdateInternal();
                EndInit();
            }
            ApplyFilterAndSort();
            SyncColumns();
        }

        static int Int(XmlElement e, string name, int def) => int.TryParse(e.GetAttribute(name), NumberStyles.Integer, CultureInfo.InvariantCulture, out int v) ? v : def;
        static T Enm<T>(XmlElement e, string name, T def) where T : struct => Enum.TryParse(e.GetAttribute(name), out T v) ? v : def;

        // ------------------------------------------------------------------ other calls

        public void ShowLoadingPanel() { if (control != null) control.UseWaitCursor = true; }
        /// <summary>
        /// ShowLoadingPanel and HideLoadingPanel only set and clear the grid control's wait cursor.
        /// DevExpress shows and hides a loading panel over the view.
        /// </summary>
        public void HideLoadingPanel() { if (control != null) control.UseWaitCursor = false; }

        /// <summary>Copies the selected rows to the clipboard as tab-separated text, headers first.</summary>
        public void CopyToClipboard()
        {
            OrderVisible();
            var sb = new System.Text.StringBuilder();
            sb.AppendLine(string.Join("\t", visibleOrder.Select(c => c.GetCaption())));
            foreach (int h in GetSelectedRows())
                sb.AppendLine(string.Join("\t", visibleOrder.Select(c => GetRowCellDisplayText(h, c))));
            try { Clipboard.SetText(sb.ToString()); } catch (Exception ex) when (ex is System.Runtime.InteropServices.ExternalException || ex is System.Threading.ThreadStateException || ex is NotImplementedException) { }
        }

        /// <summary>The rows as the view shows them: visible columns' captions and the cells' display texts.</summary>
        internal XtraPrinting.Native.DocTable ToDocTable()
        {
            OrderVisible();
            var t = new XtraPrinting.Native.DocTable { Caption = ViewCaption };
            t.Columns.AddRange(visibleOrder.Select(c => c.GetCaption()));
            for (int h = 0; h < RowCount; h++) t.Rows.Add(visibleOrder.Select(c => GetRowCellDisplayText(h, c)).ToArray());
            return t;
        }

        /// <summary>Copies the columns and options of another view.</summary>
        public virtual void Assign(BaseView v, bool copyEvents)
        {
            if (!(v is ColumnView src)) return;
            BeginUpdateInternal();
            try
            {
                Columns.Clear();
                foreach (var sc in src.Columns)
                {
                    var c = new GridColumn { Name = sc.Name, FieldName = sc.FieldName, Caption = sc.Caption, Width = sc.Width, MinWidth = sc.MinWidth, ColumnEdit = sc.ColumnEdit, UnboundType = sc.UnboundType };
                    c.DisplayFormat.FormatType = sc.DisplayFormat.FormatType; c.DisplayFormat.FormatString = sc.DisplayFormat.FormatString;
                    c.OptionsColumn.AllowEdit = sc.OptionsColumn.AllowEdit; c.OptionsColumn.ReadOnly = sc.OptionsColumn.ReadOnly; c.OptionsColumn.AllowFocus = sc.OptionsColumn.AllowFocus;
                    c.AppearanceCell.Assign(sc.AppearanceCell); c.AppearanceHeader.Assign(sc.AppearanceHeader);
                    Columns.Add(c);
                    c.VisibleIndex = sc.VisibleIndex;
                }
                AssignOptions(src);
                if (copyEvents)
                {
                    FocusedRowChanged = src.FocusedRowChanged; CellValueChanged = src.CellValueChanged; ValidateRow = src.ValidateRow;
                    CustomUnboundColumnData = src.CustomUnboundColumnData;
                }
            }
            finally { EndUpdateInternal(); }
        }
        internal virtual void AssignOptions(ColumnView src) { }

        // ------------------------------------------------------------------ events

        public event FocusedRowChangedEventHandler FocusedRowChanged;
        public event FocusedColumnChangedEventHandler FocusedColumnChanged;
        public event CellValueChangedEventHandler CellValueChanged;
        public event CellValueChangedEventHandler CellValueChanging;
        public event ValidateRowEventHandler ValidateRow;
            public event BaseContainerValidateEditorEventHandler ValidatingEditor;
        public event CustomColumnDataEventHandler CustomUnboundColumnData;
        public event CancelEventHandler ShowingEditor;
        public event EventHandler ShownEditor;
        public event EventHandler HiddenEditor;
        public event EventHandler EndSorting;
        public event EventHandler ColumnFilterChanged;

        internal bool RaiseShowingEditor() { var e = new CancelEventArgs(); ShowingEditor?.Invoke(this, e); return !e.Cancel; }
        internal void RaiseShownEditor() => ShownEditor?.Invoke(this, EventArgs.Empty);
        internal void RaiseHiddenEditor() => HiddenEditor?.Invoke(this, EventArgs.Empty);

        internal bool RaiseValidatingEditor(ref object value, out string error)
        {
            error = "";
            if (ValidatingEditor == null) return true;
            var e = new BaseContainerValidateEditorEventArgs(value);
            ValidatingEditor(this, e);
            value = e.Value;
            error = e.ErrorText;
            // A value that ValidatingEditor rejects is reported here in a modal message box. By
            // default, DevExpress marks the open editor with an error icon instead.
            if (!e.Valid)
                MessageBox.Show(control?.FindForm(), string.IsNullOrEmpty(e.ErrorText) ? "Invalid value" : e.ErrorText, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error);
            return e.Valid;
        }

        /// <summary>Hands a cell value the user typed to an unbound column and tells CellValueChanged.</summary>
        internal void OnGridCellValueChanged(int rowIndex, GridColumn column, object value)
        {
            if (suppressEvents || column == null) return;
            object item = GetRow(rowIndex);
            if (item == null) return;
            if (column.IsUnbound)
                CustomUnboundColumnData?.Invoke(this, new CustomColumnDataEventArgs(column, rowIndex, value, false) { Row = item });
            else value = ReadField(item, column.FieldName);
            modifiedRows.Add(item);
            int h = IsPendingNew(item) ? GridControl.NewItemRowHandle : rowIndex;
            CellValueChanged?.Invoke(this, new CellValueChangedEventArgs(h, column, value));
            UpdateSummaries();
        }

        internal void OnGridCellValueChanging(int rowIndex, GridColumn column, object value)
        {
            if (suppressEvents || column == null) return;
            object item = GetRow(rowIndex);
            int h = item != null && IsPendingNew(item) ? GridControl.NewItemRowHandle : rowIndex;
            CellValueChanging?.Invoke(this, new CellValueChangedEventArgs(h, column, value));
        }

        /// <summary>The value an unbound column's cell shows.</summary>
        internal object GetUnboundCellValue(int rowIndex, GridColumn column)
        {
            object item = GetRow(rowIndex);
            return item == null ? null : GetUnboundValue(column, rowIndex, item);
        }

        object currentRowItem;
        bool refocusing;

        /// <summary>When the user leaves a row whose values changed, ValidateRow decides whether it is
        /// kept; a row that is not valid gets the focus back (or loses its changes, as the user chooses).</summary>
        internal void OnGridCurrentRowChanged()
        {
            var g = Grid;
            if (g == null || suppressEvents || refocusing) return;
            int r = g.CurrentCell?.RowIndex ?? -1;
            object item = r >= 0 && list != null && r < list.Count ? list[r] : null;
            object left = currentRowItem;
            currentRowItem = item;
            if (left == null || ReferenceEquals(left, item) || !modifiedRows.Contains(left)) return;
            int handle = list.IndexOf(left);
            if (handle < 0) { modifiedRows.Remove(left); return; }
            if (ValidateRowCore(handle, left)) return;
            currentRowItem = left;
            control.BeginInvokeIfCreated(() =>
            {
                int i = list.IndexOf(left);
                if (i < 0 || i >= g.Rows.Count) return;
                refocusing = true;
                try { FocusedRowHandle = i; } finally { refocusing = false; }
            });
        }

        internal bool SuppressEvents => suppressEvents;
    }



    /// <summary>The rows of a view's DataView as the DataGridView binds them. A row that moves (its sort value
    /// changed) or is added amid the rows is told, once the change is over, as a reset of the list, which
    /// the DataGridView here follows reliably; several such changes in a row make one reset.</summary>
    internal sealed class GridBindingList : IBindingList, ITypedList
    {
        readonly DataView view;
        readonly Action<Action> post;
        bool resetPending;

        public GridBindingList(DataView view, Action<Action> post)
        {
            this.view = view;
            this.post = post;
            view.ListChanged += View_ListChanged;
        }

        public event ListChangedEventHandler ListChanged;

        void View_ListChanged(object sender, ListChangedEventArgs e)
        {
            switch (e.ListChangedType)
            {
                case ListChangedType.ItemMoved:
                case ListChangedType.ItemAdded when e.NewIndex != view.Count - 1:
                    // Told after the change that caused it is over (a cell edit may still be ending).
                    if (resetPending) return;
                    resetPending = true;
                    post(() => { resetPending = false; Raise(new ListChangedEventArgs(ListChangedType.Reset, -1)); });
                    return;
                default:
                    Raise(e);
                    return;
            }
        }

        void Raise(ListChangedEventArgs e) => ListChanged?.Invoke(this, e);

        public object this[int index] { get => view[index]; set => throw new NotSupportedException(); }
        public int Count => view.Count;
        public bool IsReadOnly => false;
        public bool IsFixedSize => false;
        public object SyncRoot => this;
        public bool IsSynchronized => false;
        public int Add(object value) => throw new NotSupportedException();
        public void Clear() => throw new NotSupportedException();
        public bool Contains(object value) => ((IList)view).Contains(value);
        public int IndexOf(object value) => ((IList)view).IndexOf(value);
        public void Insert(int index, object value) => throw new NotSupportedException();
        public void Remove(object value) => ((IList)view).Remove(value);
        public void RemoveAt(int index) => ((IList)view).RemoveAt(index);
        public void CopyTo(Array array, int index) => ((ICollection)view).CopyTo(array, index);
        public IEnumerator GetEnumerator() => view.GetEnumerator();

        IBindingList Inner => view;
        public bool AllowNew => Inner.AllowNew;
        public bool AllowEdit => Inner.AllowEdit;
        public bool AllowRemove => Inner.AllowRemove;
        public bool SupportsChangeNotification => true;
        public bool SupportsSearching => Inner.SupportsSearching;
        public bool SupportsSorting => Inner.SupportsSorting;
        public bool IsSorted => Inner.IsSorted;
        public PropertyDescriptor SortProperty => Inner.SortProperty;
        public ListSortDirection SortDirection => Inner.SortDirection;
        public object AddNew() => Inner.AddNew();
        public void AddIndex(PropertyDescriptor property) => Inner.AddIndex(property);
        public void ApplySort(PropertyDescriptor property, ListSortDirection direction) => Inner.ApplySort(property, direction);
        public int Find(PropertyDescriptor property, object key) => Inner.Find(property, key);
        public void RemoveIndex(PropertyDescriptor property) => Inner.RemoveIndex(property);
        public void RemoveSort() => Inner.RemoveSort();
        public PropertyDescriptorCollection GetItemProperties(PropertyDescriptor[] listAccessors) => ((ITypedList)view).GetItemProperties(listAccessors);
        public string GetListName(PropertyDescriptor[] listAccessors) => ((ITypedList)view).GetListName(listAccessors);
    }
}
