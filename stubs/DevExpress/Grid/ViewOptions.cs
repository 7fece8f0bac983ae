// Stand-in for DevExpress (XtraGrid.Views.*): the option and appearance objects of the grid views.
// Options that change what the grid shows tell the view, which shows them at once.
using System;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.Utils;

namespace DevExpress.XtraGrid.Views.Base
{
    /// <summary>
    /// Holds the option and appearance settings of the grid views as plain values. Option classes
    /// derived from ViewOptionsBase route some setters through Set, which raises Changed only when
    /// the value differs. Other properties, and the option classes that do not derive from it, just
    /// store what they are given. GridViewAppearances finds its AppearanceObject properties by
    /// reflection, both to forward their Changed events and to enumerate them.
    /// </summary>
    public enum ShowFilterPanelMode { Default, ShowAlways, Never }
    public enum ScrollVisibility { Never, Always, Auto }

    /// <summary>Options whose change the owning view shows at once.</summary>
    public abstract class ViewOptionsBase
    {
        internal Action Changed;
        protected void Set<T>(ref T field, T value)
        {
            if (Equals(field, value)) return;
            field = value;
            Changed?.Invoke();
        }
    }

    public class ColumnViewOptionsBehavior : ViewOptionsBase
    {
        bool editable = true, readOnly;
        DefaultBoolean allowAddRows = DefaultBoolean.Default, allowDeleteRows = DefaultBoolean.Default;
        public bool Editable { get => editable; set => Set(ref editable, value); }
        public bool ReadOnly { get => readOnly; set => Set(ref readOnly, value); }
        public DefaultBoolean AllowAddRows { get => allowAddRows; set => Set(ref allowAddRows, value); }
        public DefaultBoolean AllowDeleteRows { get => allowDeleteRows; set => Set(ref allowDeleteRows, value); }
        public bool AllowIncrementalSearch { get; set; }
        public bool KeepFocusedRowOnUpdate { get; set; } = true;
        public bool ImmediateUpdateRowPosition { get; set; } = true;
        public bool AutoSelectAllInEditor { get; set; } = true;
        public bool AllowSmoothScrolling { get; set; }
    }

    public class ColumnViewOptionsView : ViewOptionsBase
    {
        ShowFilterPanelMode showFilterPanelMode;
        public ShowFilterPanelMode ShowFilterPanelMode { get => showFilterPanelMode; set => Set(ref showFilterPanelMode, value); }
    }

    public class ColumnViewOptionsSelection : ViewOptionsBase
    {
        bool multiSelect;
        public bool MultiSelect { get => multiSelect; set => Set(ref multiSelect, value); }
    }

    public class ColumnViewOptionsFilter
    {
        /// <summary>
        /// This class does not derive from ViewOptionsBase, so none of its settings can raise
        /// Changed; in DevExpress option classes report their changes.
        /// </summary>
        public bool AllowColumnMRUFilterList { get; set; } = true;
        public bool AllowMRUFilterList { get; set; } = true;
        public bool UseNewCustomFilterDialog { get; set; }
        public int ColumnFilterPopupRowCount { get; set; } = 20;
    }

    public class ColumnViewOptionsLayout : OptionsLayoutBase
    {
        public bool StoreAllOptions { get; set; }
        public bool StoreAppearance { get; set; }
        public bool StoreDataSettings { get; set; } = true;
        public bool StoreVisualOptions { get; set; } = true;
    }

    public class ColumnViewOptionsPrint
    {
        public bool PrintDetails { get; set; }
        public bool PrintFilterInfo { get; set; }
        public bool PrintFooter { get; set; } = true;
        public bool PrintGroupFooter { get; set; } = true;
        public bool PrintHeader { get; set; } = true;
        public bool UsePrintStyles { get; set; } = true;
        public bool EnableAppearanceEvenRow { get; set; }
        public bool EnableAppearanceOddRow { get; set; }
    }

    /// <summary>Event handlers shared by the views.</summary>
    public delegate void FocusedRowChangedEventHandler(object sender, FocusedRowChangedEventArgs e);
    public delegate void FocusedColumnChangedEventHandler(object sender, FocusedColumnChangedEventArgs e);
    public delegate void CellValueChangedEventHandler(object sender, CellValueChangedEventArgs e);
    public delegate void ValidateRowEventHandler(object sender, ValidateRowEventArgs e);
    public delegate void CustomColumnDataEventHandler(object sender, CustomColumnDataEventArgs e);
}

namespace DevExpress.XtraGrid.Views.Grid
{
    using DevExpress.XtraGrid.Views.Base;

    public enum DrawFocusRectStyle { None, CellFocus, RowFocus, RowFullFocus }
    public enum NewItemRowPosition { None, Top, Bottom }
    public enum GroupDrawMode { Default, Standard, Office, Office2003 }

    public class GridOptionsView : ColumnViewOptionsView
    {
        bool showGroupPanel = true, showFooter, showIndicator = true, showColumnHeaders = true, showAutoFilterRow;
        bool columnAutoWidth = true, evenRow, oddRow, rowAutoHeight;
        NewItemRowPosition newItemRowPosition;
        public bool ShowGroupPanel { get => showGroupPanel; set => Set(ref showGroupPanel, value); }
        public NewItemRowPosition NewItemRowPosition { get => newItemRowPosition; set => Set(ref newItemRowPosition, value); }
        public bool ShowDetailButtons { get; set; } = true;
        public bool ShowAutoFilterRow { get => showAutoFilterRow; set => Set(ref showAutoFilterRow, value); }
        public bool ShowFooter { get => showFooter; set => Set(ref showFooter, value); }
        public bool AllowCellMerge { get; set; }
        public bool ShowIndicator { get => showIndicator; set => Set(ref showIndicator, value); }
        public bool ColumnAutoWidth { get => columnAutoWidth; set => Set(ref columnAutoWidth, value); }
        public bool RowAutoHeight { get => rowAutoHeight; set => Set(ref rowAutoHeight, value); }
        public bool EnableAppearanceEvenRow { get => evenRow; set => Set(ref evenRow, value); }
        public bool EnableAppearanceOddRow { get => oddRow; set => Set(ref oddRow, value); }
        public bool ShowColumnHeaders { get => showColumnHeaders; set => Set(ref showColumnHeaders, value); }
        public bool ShowGroupExpandCollapseButtons { get; set; } = true;
        public GroupDrawMode GroupDrawMode { get; set; }
        public DefaultBoolean ShowVerticalLines { get; set; } = DefaultBoolean.Default;
    }

    public class GridOptionsMenu
    {
        public bool EnableColumnMenu { get; set; } = true;
        public bool EnableFooterMenu { get; set; } = true;
        public bool EnableGroupPanelMenu { get; set; } = true;
    }

    public class GridOptionsCustomization : ViewOptionsBase
    {
        bool allowSort = true, allowColumnResizing = true, allowColumnMoving = true;
        /// <summary>
        /// AllowFilter, AllowGroup and AllowRowSizing are plain properties that raise no Changed,
        /// unlike DevExpress, where every option setter raises the options' change notification;
        /// only the setters that call Set do so here.
        /// </summary>
        public bool AllowFilter { get; set; } = true;
        public bool AllowSort { get => allowSort; set => Set(ref allowSort, value); }
        public bool AllowGroup { get; set; } = true;
        public bool AllowColumnMoving { get => allowColumnMoving; set => Set(ref allowColumnMoving, value); }
        public bool AllowColumnResizing { get => allowColumnResizing; set => Set(ref allowColumnResizing, value); }
        public bool AllowRowSizing { get; set; }
        public bool AllowQuickHideColumns { get; set; } = true;
    }

    public class GridOptionsSelection : ColumnViewOptionsSelection
    {
        public bool EnableAppearanceFocusedCell { get; set; } = true;
        public bool EnableAppearanceFocusedRow { get; set; } = true;
        public bool EnableAppearanceHideSelection { get; set; } = true;
        public bool UseIndicatorForSelection { get; set; } = true;
    }

    public class GridOptionsNavigation
    {
        public bool UseTabKey { get; set; } = true;
        public bool AutoMoveRowFocus { get; set; }
        public bool EnterMoveNextColumn { get; set; }
        public bool AutoFocusNewRow { get; set; }
    }

    public class GridOptionsFilter : ColumnViewOptionsFilter { }

    public class GridOptionsBehavior : ColumnViewOptionsBehavior
    {
        public bool KeepGroupExpandedOnSorting { get; set; } = true;
        public DefaultBoolean AllowFixedGroups { get; set; } = DefaultBoolean.Default;
        public DefaultBoolean AllowPixelScrolling { get; set; } = DefaultBoolean.Default;
        public bool AutoExpandAllGroups { get; set; }
    }

    public class OptionsLayoutGrid : ColumnViewOptionsLayout { }

    public class GridOptionsPrint : ColumnViewOptionsPrint { }

    public class GridOptionsDetail
    {
        public bool EnableMasterViewMode { get; set; } = true;
    }

    /// <summary>The appearances of the parts of a grid view.</summary>
    public class GridViewAppearances : System.Collections.Generic.IEnumerable<AppearanceObject>
    {
        internal Action Changed;
        public GridViewAppearances()
        {
            foreach (var p in GetType().GetProperties())
                if (p.PropertyType == typeof(AppearanceObject)) ((AppearanceObject)p.GetValue(this)).Changed += (s, e) => Changed?.Invoke();
        }
        public AppearanceObject HeaderPanel { get; } = new AppearanceObject();
        public AppearanceObject FooterPanel { get; } = new AppearanceObject();
        public AppearanceObject ColumnFilterButtonActive { get; } = new AppearanceObject();
        public AppearanceObject FilterCloseButton { get; } = new AppearanceObject();
        public AppearanceObject FilterPanel { get; } = new AppearanceObject();
        public AppearanceObject FocusedRow { get; } = new AppearanceObject();
        public AppearanceObject FocusedCell { get; } = new AppearanceObject();
        public AppearanceObject GroupButton { get; } = new AppearanceObject();
        public AppearanceObject GroupRow { get; } = new AppearanceObject();
        public AppearanceObject GroupPanel { get; } = new AppearanceObject();
        public AppearanceObject GroupFooter { get; } = new AppearanceObject();
        public AppearanceObject Preview { get; } = new AppearanceObject();
        public AppearanceObject SelectedRow { get; } = new AppearanceObject();
        public AppearanceObject HideSelectionRow { get; } = new AppearanceObject();
        public AppearanceObject EvenRow { get; } = new AppearanceObject();
        public AppearanceObject OddRow { get; } = new AppearanceObject();
        public AppearanceObject Row { get; } = new AppearanceObject();
        public AppearanceObject Empty { get; } = new AppearanceObject();
        public AppearanceObject RowSeparator { get; } = new AppearanceObject();
        public AppearanceObject FixedLine { get; } = new AppearanceObject();
        public AppearanceObject HorzLine { get; } = new AppearanceObject();
        public AppearanceObject TopNewRow { get; } = new AppearanceObject();
        public AppearanceObject EmptySpace { get; } = new AppearanceObject();

        /// <summary>Every appearance of the view, for settings applied to all of them.</summary>
        public System.Collections.Generic.IEnumerator<AppearanceObject> GetEnumerator()
        {
            foreach (var p in GetType().GetProperties())
                if (p.PropertyType == typeof(AppearanceObject) && p.GetIndexParameters().Length == 0) yield return (AppearanceObject)p.GetValue(this);
        }
        System.Collections.IEnumerator System.Collections.IEnumerable.GetEnumerator() => GetEnumerator();
    }

    public class GridViewPrintAppearances : GridViewAppearances
    {
        public AppearanceObject Lines { get; } = new AppearanceObject();
    }
}
