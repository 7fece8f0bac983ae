// Stand-in for DevExpress (XtraGrid.Columns, XtraGrid summaries and format conditions): the columns a
// grid view shows, with their options, filters, sort and summaries.
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Drawing;
using DevExpress.Data;
using DevExpress.Utils;
using DevExpress.XtraEditors.Repository;
using DevExpress.XtraGrid.Views.Base;

namespace DevExpress.XtraGrid
{
    /// <summary>
    /// Imitates the grid's column classes. Columns keep their field, caption, width, visibility,
    /// sort and filter state, and report changes of field, caption, width, editor, options and
    /// appearance to the owning ColumnView when one is set. The column, sort-entry, summary and
    /// condition collections pass insertions and removals on to that view or to a Changed callback.
    /// Summaries and style conditions work out their own results from cell values, and both read
    /// numbers through one shared decimal conversion.
    /// </summary>
    public enum ColumnSortMode { Default, Value, DisplayText, Custom }
    public enum ColumnFilterMode { Value, DisplayText }
    public enum ColumnGroupInterval { Default, Value, Date, DateMonth, DateYear, DateRange, Alphabetical, DisplayText }
    public enum FormatConditionEnum { None, Equal, NotEqual, Between, NotBetween, Less, Greater, GreaterOrEqual, LessOrEqual, Expression }
    public enum GroupFooterShowMode { Hidden, VisibleIfExpanded, VisibleAlways }

    /// <summary>A summary (sum, count, …) of one column over the rows the view shows.</summary>
    public class GridSummaryItem
    {
        SummaryItemType summaryType = SummaryItemType.None;
        internal Action Changed;
        public GridSummaryItem() { }
        public GridSummaryItem(SummaryItemType summaryType, string fieldName, string displayFormat)
        { this.summaryType = summaryType; FieldName = fieldName; DisplayFormat = displayFormat ?? ""; }
        public GridSummaryItem(SummaryItemType summaryType, string fieldName, string displayFormat, object tag)
            : this(summaryType, fieldName, displayFormat) { Tag = tag; }
        public SummaryItemType SummaryType { get => summaryType; set { summaryType = value; Changed?.Invoke(); } }
        public string FieldName { get; set; } = "";
        public string DisplayFormat { get; set; } = "";
        public object Tag { get; set; }
        /// <summary>The value last worked out for the view's rows.</summary>
        internal object SummaryValue { get; set; }

        /// <summary>The summary's value as shown: DisplayFormat applied ("{0:n0}" or "n0").</summary>
        public string GetDisplayText(object value)
        {
            if (value == null || value is DBNull) return "";
            string f = DisplayFormat ?? "";
            if (f.Length == 0) return Convert.ToString(value);
            try { return f.Contains("{") ? string.Format(f, value) : string.Format("{0:" + f + "}", value); }
            catch (FormatException) { return Convert.ToString(value); }
        }
        public override string ToString() => SummaryType == SummaryItemType.None ? FieldName : SummaryType + " " + FieldName;

        /// <summary>Works out the summary over the given values.</summary>
        internal object Calculate(IEnumerable<object> values)
        {
            int count = 0; decimal sum = 0; bool numeric = true; object min = null, max = null;
            foreach (object v in values)
            {
                if (v == null || v is DBNull) continue;
                count++;
                if (RepositoryItemHelper.TryDecimal(v, out decimal d)) sum += d; else numeric = false;
                if (min == null || Compare(v, min) < 0) min = v;
                if (max == null || Compare(v, max) > 0) max = v;
            }
            // Only Count, Sum, Average, Min and Max get a value here, and any other summary type
            // gives null. In DevExpress, a Custom summary is computed through the view's
            // CustomSummaryCalculate event.
            switch (SummaryType)
            {
                case SummaryItemType.Count: return count;
                case SummaryItemType.Sum: return numeric ? sum : (object)null;
                case SummaryItemType.Average: return numeric && count > 0 ? sum / count : (object)null;
                case SummaryItemType.Min: return min;
                case SummaryItemType.Max: return max;
                default: return null;
            }
        }

        static int Compare(object a, object b)
        {
            if (RepositoryItemHelper.TryDecimal(a, out decimal x) && RepositoryItemHelper.TryDecimal(b, out decimal y)) return x.CompareTo(y);
            if (a is IComparable c && a.GetType() == b.GetType()) return c.CompareTo(b);
            return string.Compare(Convert.ToString(a), Convert.ToString(b), StringComparison.CurrentCulture);
        }
    }

    public class GridColumnSummaryItem : GridSummaryItem
    {
        public GridColumnSummaryItem() { }
        public GridColumnSummaryItem(SummaryItemType summaryType) { SummaryType = summaryType; }
        public GridColumnSummaryItem(SummaryItemType summaryType, string fieldName, string displayFormat) : base(summaryType, fieldName, displayFormat) { }
        public GridColumnSummaryItem(SummaryItemType summaryType, string fieldName, string displayFormat, object tag) : base(summaryType, fieldName, displayFormat, tag) { }
    }

    public class GridGroupSummaryItem : GridSummaryItem
    {
        public GridGroupSummaryItem() { }
        public GridGroupSummaryItem(SummaryItemType summaryType, string fieldName, Columns.GridColumn showInGroupColumnFooter, string displayFormat)
            : base(summaryType, fieldName, displayFormat) { ShowInGroupColumnFooter = showInGroupColumnFooter; }
        internal Columns.GridColumn ShowInGroupColumnFooter { get; set; }
    }

    public class GridSummaryItemCollection : Collection<GridSummaryItem>
    {
        internal Action Changed;
        public void AddRange(GridSummaryItem[] items) { foreach (var i in items) Add(i); }
        public GridSummaryItem Add(SummaryItemType summaryType, string fieldName, string displayFormat = "")
        { var i = new GridSummaryItem(summaryType, fieldName, displayFormat); Add(i); return i; }
        public int ActiveCount { get { int n = 0; foreach (var i in this) if (i.SummaryType != SummaryItemType.None) n++; return n; } }
        protected override void InsertItem(int index, GridSummaryItem item) { base.InsertItem(index, item); item.Changed = Changed; Changed?.Invoke(); }
        protected override void RemoveItem(int index) { base.RemoveItem(index); Changed?.Invoke(); }
        protected override void ClearItems() { base.ClearItems(); Changed?.Invoke(); }
    }

    public class GridGroupSummaryItemCollection : GridSummaryItemCollection
    {
        public GridGroupSummaryItem Add(SummaryItemType summaryType, string fieldName, Columns.GridColumn showInGroupColumnFooter, string displayFormat)
        { var i = new GridGroupSummaryItem(summaryType, fieldName, showInGroupColumnFooter, displayFormat); Add(i); return i; }
    }

    public class GridColumnSummaryItemCollection : GridSummaryItemCollection
    {
        public void AddRange(GridColumnSummaryItem[] items) { foreach (var i in items) Add(i); }
    }

    /// <summary>Colours a cell, or its row, whose value meets a condition.</summary>
    public class StyleFormatCondition
    {
        public StyleFormatCondition() { }
        public StyleFormatCondition(FormatConditionEnum condition, Columns.GridColumn column, object tag, object value1)
        { Condition = condition; Column = column; Tag = tag; Value1 = value1; }
        public StyleFormatCondition(FormatConditionEnum condition, Columns.GridColumn column, object tag, object value1, object value2, bool applyToRow)
            : this(condition, column, tag, value1) { Value2 = value2; ApplyToRow = applyToRow; }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public FormatConditionEnum Condition { get; set; }
        public Columns.GridColumn Column { get; set; }
        public object Value1 { get; set; }
        public object Value2 { get; set; }
        public bool ApplyToRow { get; set; }
        public bool Enabled { get; set; } = true;
        public string Expression { get; set; } = "";
        public object Tag { get; set; }

        /// <summary>Whether a cell value meets the condition.</summary>
        public bool Check(object value)
        {
            if (!Enabled) return false;
            int c1 = Cmp(value, Value1), c2 = Cmp(value, Value2);
            // An Expression condition falls to the default branch and never matches, because Check
            // reads neither Expression nor any criteria. DevExpress evaluates the Expression
            // string against the row for that condition.
            switch (Condition)
            {
                case FormatConditionEnum.Equal: return c1 == 0;
                case FormatConditionEnum.NotEqual: return c1 != 0;
                case FormatConditionEnum.Greater: return c1 > 0 && c1 != int.MinValue;
                case FormatConditionEnum.GreaterOrEqual: return c1 >= 0;
                case FormatConditionEnum.Less: return c1 < 0 && c1 != int.MinValue;
                case FormatConditionEnum.LessOrEqual: return c1 <= 0 && c1 != int.MinValue;
                case FormatConditionEnum.Between: return c1 > 0 && c2 < 0 && c2 != int.MinValue;
                case FormatConditionEnum.NotBetween: return !(c1 > 0 && c2 < 0 && c2 != int.MinValue);
                default: return false;
            }
        }

        /// <summary>Compares; int.MinValue when one side is empty and the other is not.</summary>
        static int Cmp(object a, object b)
        {
            bool an = a == null || a is DBNull, bn = b == null || b is DBNull;
            if (an || bn) return an && bn ? 0 : int.MinValue;
            if (RepositoryItemHelper.TryDecimal(a, out decimal x) && RepositoryItemHelper.TryDecimal(b, out decimal y)) return x.CompareTo(y);
            if (a is DateTime da && b is DateTime db) return da.CompareTo(db);
            if (a is bool ba && b is bool bb) return ba == bb ? 0 : 1;
            return string.Compare(Convert.ToString(a), Convert.ToString(b), StringComparison.CurrentCulture);
        }
    }

    public class StyleFormatConditionCollection : Collection<StyleFormatCondition>
    {
        internal Action Changed;
        public void AddRange(StyleFormatCondition[] items) { foreach (var i in items) Add(i); }
        protected override void InsertItem(int index, StyleFormatCondition item) { base.InsertItem(index, item); Changed?.Invoke(); }
        protected override void RemoveItem(int index) { base.RemoveItem(index); Changed?.Invoke(); }
    }

    /// <summary>A rule-based format of a column (kept; shown through the rule's appearance when it has one).</summary>
    public class GridFormatRule
    {
        public string Name { get; set; } = "";
        public Columns.GridColumn Column { get; set; }
        public Columns.GridColumn ColumnApplyTo { get; set; }
        public bool ApplyToRow { get; set; }
        public object Rule { get; set; }
        public bool Enabled { get; set; } = true;
    }

    public class GridFormatRuleCollection : Collection<GridFormatRule>
    {
        public void AddRange(GridFormatRule[] items) { foreach (var i in items) Add(i); }
    }

    /// <summary>Number reading shared by summaries and conditions.</summary>
    static class RepositoryItemHelper
    {
        internal static bool TryDecimal(object v, out decimal d)
        {
            d = 0;
            if (v is byte || v is sbyte || v is short || v is ushort || v is int || v is uint || v is long || v is ulong || v is float || v is double || v is decimal)
            {
                try { d = Convert.ToDecimal(v); return true; } catch (OverflowException) { return false; }
            }
            return false;
        }
    }
}

namespace DevExpress.XtraGrid.Columns
{
    public enum FixedStyle { None, Left, Right }
    public enum ColumnFilterType { None, Value, Custom, AutoFilter }

    /// <summary>A column's filter: the filter text (DataView RowFilter syntax) and the text shown for it.</summary>
    public class ColumnFilterInfo
    {
        public static ColumnFilterInfo Empty => new ColumnFilterInfo();
        public ColumnFilterInfo() { }
        public ColumnFilterInfo(string filterString) : this(filterString, filterString) { }
        public ColumnFilterInfo(string filterString, string displayText)
        { FilterString = filterString ?? ""; DisplayText = displayText ?? ""; Type = FilterString.Length == 0 ? ColumnFilterType.None : ColumnFilterType.Custom; }
        public ColumnFilterInfo(string filterString, string displayText, object value, ColumnFilterType type) : this(filterString, displayText)
        { Value = value; Type = type; }
        public ColumnFilterInfo(GridColumn column, object value)
        {
            Value = value;
            string field = column?.FieldName ?? "";
            FilterString = value == null || value is DBNull ? "[" + field + "] IS NULL" : "[" + field + "] = " + Literal(value);
            DisplayText = Convert.ToString(value);
            Type = ColumnFilterType.Value;
        }
        public string FilterString { get; } = "";
        public string DisplayText { get; } = "";
        public object Value { get; }
        public ColumnFilterType Type { get; }
        public bool IsEmpty => string.IsNullOrEmpty(FilterString);
        public override string ToString() => DisplayText;

        internal static string Literal(object v)
        {
            if (v is string || v is char) return "'" + Convert.ToString(v).Replace("'", "''") + "'";
            if (v is DateTime dt) return "#" + dt.ToString("MM/dd/yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) + "#";
            if (v is bool b) return b ? "true" : "false";
            return Convert.ToString(v, System.Globalization.CultureInfo.InvariantCulture);
        }
    }

    public class GridColumnSortInfo
    {
        public GridColumnSortInfo() { }
        public GridColumnSortInfo(GridColumn column, ColumnSortOrder sortOrder) { Column = column; SortOrder = sortOrder; }
        public GridColumn Column { get; set; }
        public ColumnSortOrder SortOrder { get; set; }
    }

    /// <summary>Sets the sort of a view's columns.</summary>
    public class GridColumnSortInfoCollection : Collection<GridColumnSortInfo>
    {
        readonly ColumnView view;
        internal GridColumnSortInfoCollection(ColumnView view) { this.view = view; }
        public void AddRange(GridColumnSortInfo[] items) { foreach (var i in items) Add(i); }
        public GridColumnSortInfo Add(GridColumn column, ColumnSortOrder sortOrder) { var i = new GridColumnSortInfo(column, sortOrder); Add(i); return i; }
        protected override void InsertItem(int index, GridColumnSortInfo item)
        {
            base.InsertItem(index, item);
            if (item.Column != null) { item.Column.sortIndex = Count - 1; item.Column.sortOrder = item.SortOrder; }
            view?.OnSortChanged();
        }
        /// <summary>
        /// Only Clear resets the columns' sort state and notifies the view. Removing a single entry
        /// with Remove or RemoveAt leaves that column's SortOrder and SortIndex as they were and
        /// raises nothing. In DevExpress, removing a sort entry also unsorts its column.
        /// </summary>
        protected override void ClearItems()
        {
            foreach (var i in this) if (i.Column != null) { i.Column.sortOrder = ColumnSortOrder.None; i.Column.sortIndex = -1; }
            base.ClearItems();
            view?.OnSortChanged();
        }
    }

    public class OptionsColumn
    {
        internal Action Changed;
        bool allowEdit = true, allowFocus = true, readOnly;
        public bool AllowEdit { get => allowEdit; set { allowEdit = value; Changed?.Invoke(); } }
        public bool AllowFocus { get => allowFocus; set { allowFocus = value; Changed?.Invoke(); } }
        public bool ReadOnly { get => readOnly; set { readOnly = value; Changed?.Invoke(); } }
        public DefaultBoolean AllowMerge { get; set; } = DefaultBoolean.Default;
        public DefaultBoolean AllowGroup { get; set; } = DefaultBoolean.Default;
        DefaultBoolean allowSort = DefaultBoolean.Default;
        public DefaultBoolean AllowSort { get => allowSort; set { allowSort = value; Changed?.Invoke(); } }
        public bool AllowMove { get; set; } = true;
        public bool AllowSize { get; set; } = true;
        public bool AllowIncrementalSearch { get; set; } = true;
        public bool ShowInCustomizationForm { get; set; } = true;
        public bool ShowCaption { get; set; } = true;
        public bool TabStop { get; set; } = true;
    }

    public class OptionsColumnFilter
    {
        public bool AllowFilter { get; set; } = true;
        public bool AllowAutoFilter { get; set; } = true;
    }

    public class ColumnImageOptions
    {
        public int ImageIndex { get; set; } = -1;
        public Image Image { get; set; }
        public DevExpress.Utils.Svg.SvgImage SvgImage { get; set; }
        public Size SvgImageSize { get; set; }
    }

    /// <summary>A column of a grid view: which field it shows, how, and where.</summary>
    public class GridColumn : Component
    {
        internal ColumnView view;
        string fieldName = "", caption = "", name = "";
        bool visible;
        internal int requestedIndex = -1;
        int width = 75, minWidth = 20;
        RepositoryItem columnEdit;
        UnboundColumnType unboundType = UnboundColumnType.Bound;
        internal ColumnSortOrder sortOrder = ColumnSortOrder.None;
        internal int sortIndex = -1;
        ColumnFilterInfo filterInfo = new ColumnFilterInfo();
        internal int addOrder;
        internal int assignSeq;

        public GridColumn()
        {
            OptionsColumn.Changed = Changed;
            AppearanceCell.Changed += (s, e) => Changed();
            AppearanceHeader.Changed += (s, e) => Changed();
            Summary.Changed = () => view?.OnSummaryChanged();
        }

        void Changed() => view?.OnColumnChanged(this);

        public ColumnView View => view;
        public string Name { get => name; set => name = value ?? ""; }
        public string FieldName { get => fieldName; set { fieldName = value ?? ""; Changed(); } }
        /// <summary>The header text; an empty caption shows the field name.</summary>
        public string Caption { get => caption; set { caption = value ?? ""; Changed(); } }
        public string CustomizationCaption { get; set; } = "";
        public string GetCaption() => caption.Length > 0 ? caption : fieldName;
        public string ToolTip { get; set; } = "";
        public int Width { get => width; set { width = Math.Max(value, 1); Changed(); } }
        public int MinWidth { get => minWidth; set { minWidth = Math.Max(value, 0); Changed(); } }

        public bool Visible
        {
            get => view != null ? view.IsColumnVisible(this) : visible;
            set
            {
                if (view != null) view.SetColumnVisible(this, value);
                else { visible = value; if (!value) requestedIndex = -1; }
            }
        }
        internal bool VisibleFlag { get => visible; set => visible = value; }

        /// <summary>The column's place among the visible columns; -1 hides it.</summary>
        public int VisibleIndex
        {
            get => view != null ? view.GetVisibleIndex(this) : (visible ? requestedIndex : -1);
            set
            {
                if (view != null) view.SetVisibleIndex(this, value);
                else { requestedIndex = value; visible = value >= 0; }
            }
        }

        public RepositoryItem ColumnEdit { get => columnEdit; set { columnEdit = value; Changed(); } }
        public FormatInfo DisplayFormat { get; } = new FormatInfo();
        public OptionsColumn OptionsColumn { get; } = new OptionsColumn();
        public OptionsColumnFilter OptionsFilter { get; } = new OptionsColumnFilter();
        public AppearanceObject AppearanceCell { get; } = new AppearanceObject();
        public AppearanceObject AppearanceHeader { get; } = new AppearanceObject();
        public ColumnImageOptions ImageOptions { get; } = new ColumnImageOptions();
        public GridColumnSummaryItemCollection Summary { get; } = new GridColumnSummaryItemCollection();

        /// <summary>The column's first footer summary (made on first use).</summary>
        public GridSummaryItem SummaryItem
        {
            get
            {
                if (Summary.Count == 0) Summary.Add(new GridColumnSummaryItem(SummaryItemType.None, fieldName, ""));
                return Summary[0];
            }
        }
        internal string SummaryText
        {
            get { if (Summary.Count == 0) return ""; view?.EnsureSummaries(); var s = Summary[0]; return s.GetDisplayText(s.SummaryValue); }
        }

        public ColumnFilterInfo FilterInfo
        {
            get => filterInfo;
            set { filterInfo = value ?? new ColumnFilterInfo(); view?.OnFilterChanged(); }
        }
        public ColumnFilterMode FilterMode { get; set; }

        public UnboundColumnType UnboundType { get => unboundType; set { unboundType = value; Changed(); } }
        internal bool IsUnbound => unboundType != UnboundColumnType.Bound;

        public ColumnSortOrder SortOrder
        {
            get => sortOrder;
            set
            {
                if (sortOrder == value) return;
                sortOrder = value;
                if (value == ColumnSortOrder.None) sortIndex = -1;
                else if (sortIndex < 0 && view != null) sortIndex = view.NextSortIndex();
                else if (sortIndex < 0) sortIndex = 0;
                view?.OnSortChanged();
            }
        }
        public int SortIndex
        {
            get => sortIndex;
            set { sortIndex = value; if (value < 0) sortOrder = ColumnSortOrder.None; else if (sortOrder == ColumnSortOrder.None) sortOrder = ColumnSortOrder.Ascending; view?.OnSortChanged(); }
        }
        public ColumnSortMode SortMode { get; set; }
        /// <summary>
        /// GroupIndex is only stored and the view is not told, so setting it changes no grouping
        /// here. In DevExpress, a value of 0 or more groups the view's rows by this column, and -1
        /// ungroups it.
        /// </summary>
        public int GroupIndex { get; set; } = -1;
        public ColumnGroupInterval GroupInterval { get; set; }
        public FixedStyle Fixed { get; set; }
        public object Tag { get; set; }

        /// <summary>The type of the column's values: the data field's type, or the unbound type.</summary>
        public Type ColumnType
        {
            get
            {
                switch (unboundType)
                {
                    case UnboundColumnType.Integer: return typeof(int);
                    case UnboundColumnType.Decimal: return typeof(decimal);
                    case UnboundColumnType.DateTime: return typeof(DateTime);
                    case UnboundColumnType.String: return typeof(string);
                    case UnboundColumnType.Boolean: return typeof(bool);
                    case UnboundColumnType.Object: return typeof(object);
                }
                return view?.GetFieldType(fieldName) ?? typeof(object);
            }
        }

        public void BestFit() => view?.BestFitColumn(this);
        public override string ToString() => GetCaption();

        protected override void Dispose(bool disposing)
        {
            if (disposing && view != null) view.Columns.Remove(this);
            base.Dispose(disposing);
        }
    }

    /// <summary>The columns of a view, found by index, field name or column name.</summary>
    public class GridColumnCollection : Collection<GridColumn>
    {
        readonly ColumnView view;
        internal int addCounter;
        public GridColumnCollection(ColumnView view) { this.view = view; }
        public ColumnView View => view;

        public void AddRange(GridColumn[] columns)
        {
            view?.BeginUpdateInternal();
            try { foreach (var c in columns) Add(c); }
            finally { view?.EndUpdateInternal(); }
        }

        /// <summary>A new invisible column for the field.</summary>
        public GridColumn AddField(string fieldName)
        {
            var c = CreateColumn(); c.FieldName = fieldName; c.Name = "col" + fieldName; Add(c); return c;
        }

        /// <summary>A new column for the field, shown after the visible ones.</summary>
        public GridColumn AddVisible(string fieldName) => AddVisible(fieldName, "");
        public GridColumn AddVisible(string fieldName, string caption)
        {
            var c = AddField(fieldName); c.Caption = caption ?? ""; c.Visible = true; return c;
        }
        public GridColumn Add() { var c = CreateColumn(); Add(c); return c; }
        protected virtual GridColumn CreateColumn() => new GridColumn();

        public GridColumn this[string fieldName] => ColumnByFieldName(fieldName) ?? ColumnByName(fieldName);
        internal GridColumn ColumnByFieldName(string fieldName)
        {
            foreach (var c in this) if (string.Equals(c.FieldName, fieldName, StringComparison.Ordinal)) return c;
            foreach (var c in this) if (string.Equals(c.FieldName, fieldName, StringComparison.OrdinalIgnoreCase)) return c;
            return null;
        }
        public GridColumn ColumnByName(string columnName)
        {
            foreach (var c in this) if (string.Equals(c.Name, columnName, StringComparison.Ordinal)) return c;
            foreach (var c in this) if (string.Equals(c.Name, columnName, StringComparison.OrdinalIgnoreCase)) return c;
            return null;
        }

        protected override void InsertItem(int index, GridColumn item)
        {
            if (item == null || Contains(item)) return;
            item.view?.Columns.Remove(item);
            base.InsertItem(index, item);
            item.addOrder = addCounter++;
            view?.OnColumnAdded(item);
        }
        protected override void RemoveItem(int index)
        {
            var c = this[index];
            base.RemoveItem(index);
            view?.OnColumnRemoved(c);
        }
        protected override void ClearItems()
        {
            var all = new List<GridColumn>(this);
            base.ClearItems();
            foreach (var c in all) view?.OnColumnRemoved(c);
        }
    }

    public class TileViewColumn : GridColumn { }

    public class TileViewColumnCollection : GridColumnCollection
    {
        public TileViewColumnCollection(ColumnView view) : base(view) { }
        public void AddRange(TileViewColumn[] columns) => base.AddRange(columns);
        protected override GridColumn CreateColumn() => new TileViewColumn();
    }
}
