// Stand-in for DevExpress (XtraGrid.Views.Grid.GridView): the table view of a grid control, with its
// options, appearances, footer summaries, column menu, column chooser and filter dialog.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using System.Xml;
using DevExpress.Utils;
using DevExpress.XtraGrid.Columns;
using DevExpress.XtraGrid.Views.Base;

namespace DevExpress.XtraGrid.Views.Grid
{
    public class GridView : ColumnView
    {
        public GridView() { HookOptions(); }
        public GridView(GridControl grid) : this() { GridControl = grid; }

        void HookOptions()
        {
            OptionsView.Changed = OptionsChanged;
            OptionsBehavior.Changed = OptionsChanged;
            OptionsSelection.Changed = OptionsChanged;
            OptionsCustomization.Changed = () => { OptionsChanged(); SyncColumns(); };
            GroupSummary.Changed = () => OnSummaryChanged();
        }
        void OptionsChanged() { if (!IsLoading) { ApplyViewOptions(); if (IsMainView) SyncColumns(); } }

        public GridOptionsView OptionsView { get; } = new GridOptionsView();
        public GridOptionsBehavior OptionsBehavior { get; } = new GridOptionsBehavior();
        public GridOptionsSelection OptionsSelection { get; } = new GridOptionsSelection();
        public GridOptionsCustomization OptionsCustomization { get; } = new GridOptionsCustomization();
        public GridOptionsNavigation OptionsNavigation { get; } = new GridOptionsNavigation();
        public GridOptionsFilter OptionsFilter { get; } = new GridOptionsFilter();
        public GridOptionsMenu OptionsMenu { get; } = new GridOptionsMenu();
        public OptionsLayoutGrid OptionsLayout { get; } = new OptionsLayoutGrid();
        public GridOptionsPrint OptionsPrint { get; } = new GridOptionsPrint();
        public GridOptionsDetail OptionsDetail { get; } = new GridOptionsDetail();
        public GridGroupSummaryItemCollection GroupSummary { get; } = new GridGroupSummaryItemCollection();
        public DrawFocusRectStyle FocusRectStyle { get; set; } = DrawFocusRectStyle.CellFocus;
        public GroupFooterShowMode GroupFooterShowMode { get; set; } = GroupFooterShowMode.VisibleIfExpanded;
        public int GroupCount { get; set; }
        public Rectangle CustomizationFormBounds { get; set; }

        internal override ColumnViewOptionsBehavior Behavior => OptionsBehavior;
        internal override ColumnViewOptionsSelection Selection => OptionsSelection;
        internal override ColumnViewOptionsLayout OptionsLayoutCore => OptionsLayout;

        public event RowStyleEventHandler RowStyle;
        public event RowIndicatorCustomDrawEventHandler CustomDrawRowIndicator;
        public event CustomFilterDialogEventHandler CustomFilterDialog;
        public event CustomRowCellEditEventHandler CustomRowCellEditForEditing;

        internal bool HasRowStyle => RowStyle != null;
        internal void RaiseRowStyle(RowStyleEventArgs e) => RowStyle?.Invoke(this, e);
        internal bool HasRowIndicator => CustomDrawRowIndicator != null;
        internal void RaiseRowIndicator(RowIndicatorCustomDrawEventArgs e) => CustomDrawRowIndicator?.Invoke(this, e);
        internal void RaiseCustomRowCellEdit(CustomRowCellEditEventArgs e) => CustomRowCellEditForEditing?.Invoke(this, e);

        /// <summary>Shows the view's options on the grid control's DataGridView.</summary>
        internal override void ApplyViewOptions()
        {
            base.ApplyViewOptions();
            var g = Grid;
            if (g == null) return;
            bool editable = OptionsBehavior.Editable && !OptionsBehavior.ReadOnly;
            bool canAdd = editable && OptionsView.NewItemRowPosition != NewItemRowPosition.None && OptionsBehavior.AllowAddRows != DefaultBoolean.False
                && DataSource is System.ComponentModel.IBindingList bl && bl.AllowNew;
            if (g.AllowUserToAddRows != canAdd) g.AllowUserToAddRows = canAdd;
            g.MultiSelect = OptionsSelection.MultiSelect;
            g.RowHeadersVisible = OptionsView.ShowIndicator;
            g.ColumnHeadersVisible = OptionsView.ShowColumnHeaders;
            g.AllowUserToOrderColumns = OptionsCustomization.AllowColumnMoving;
            g.AllowUserToResizeColumns = OptionsCustomization.AllowColumnResizing;
            g.AllowUserToResizeRows = OptionsCustomization.AllowRowSizing;
            var mode = OptionsView.ColumnAutoWidth ? DataGridViewAutoSizeColumnsMode.Fill : DataGridViewAutoSizeColumnsMode.None;
            if (g.AutoSizeColumnsMode != mode) g.AutoSizeColumnsMode = mode;
            var rowMode = OptionsView.RowAutoHeight ? DataGridViewAutoSizeRowsMode.AllCells : DataGridViewAutoSizeRowsMode.None;
            if (g.AutoSizeRowsMode != rowMode) g.AutoSizeRowsMode = rowMode;
            g.ScrollBars = VertScrollVisibility == ScrollVisibility.Never ? ScrollBars.Horizontal : ScrollBars.Both;

            var rows = new DataGridViewCellStyle();
            ColumnView.ApplyAppearance(Appearance.Row, rows);
            if (Appearance.FocusedRow.Options.UseBackColor && OptionsSelection.EnableAppearanceFocusedRow) rows.SelectionBackColor = Appearance.FocusedRow.BackColor;
            else if (Appearance.SelectedRow.Options.UseBackColor) rows.SelectionBackColor = Appearance.SelectedRow.BackColor;
            if (Appearance.FocusedRow.Options.UseForeColor && OptionsSelection.EnableAppearanceFocusedRow) rows.SelectionForeColor = Appearance.FocusedRow.ForeColor;
            else if (Appearance.SelectedRow.Options.UseForeColor) rows.SelectionForeColor = Appearance.SelectedRow.ForeColor;
            g.RowsDefaultCellStyle = rows;
            var alt = new DataGridViewCellStyle();
            if (OptionsView.EnableAppearanceOddRow) ColumnView.ApplyAppearance(Appearance.OddRow, alt);
            g.AlternatingRowsDefaultCellStyle = alt;
            if (OptionsView.EnableAppearanceEvenRow && Appearance.EvenRow.Options.UseBackColor) rows.BackColor = Appearance.EvenRow.BackColor;
            var head = new DataGridViewCellStyle(g.ColumnHeadersDefaultCellStyle);
            ColumnView.ApplyAppearance(Appearance.HeaderPanel, head);
            g.ColumnHeadersDefaultCellStyle = head;
            if (Appearance.Empty.Options.UseBackColor && !Appearance.Empty.BackColor.IsEmpty) g.BackgroundColor = Appearance.Empty.BackColor;
            control?.UpdateFooter();
            control?.UpdateFilterRow();
        }

        internal override void OnSummariesUpdated() => control?.UpdateFooter();

        /// <summary>The footer's text: each visible column's summaries.</summary>
        internal string FooterText()
        {
            var parts = new List<string>();
            foreach (var c in VisibleColumns)
                foreach (var s in c.Summary)
                    if (s.SummaryType != Data.SummaryItemType.None && s.SummaryType != Data.SummaryItemType.Custom)
                    {
                        string v = s.GetDisplayText(s.SummaryValue);
                        // A format with words of its own ("Sum: {0}") is shown as it is; a bare one gets the caption.
                        string words = System.Text.RegularExpressions.Regex.Replace(s.DisplayFormat ?? "", @"\{[^}]*\}", "");
                        parts.Add(words.Any(char.IsLetter) ? v : c.GetCaption() + ": " + v);
                    }
            return string.Join("     ", parts);
        }

        // ---- details: the grid control shows the focused row's details under the rows; these calls keep that

        public void CollapseAllDetails() { }
        /// <summary>
        /// Both detail calls have empty bodies in this stub, so no master row's details open or
        /// close. In DevExpress, CollapseAllDetails closes the detail views of all master rows, and
        /// SetMasterRowExpanded opens or closes the details of the row whose handle it is given.
        /// </summary>
        public void SetMasterRowExpanded(int rowHandle, bool expand) { }

        /// <summary>Adds a visible unbound column (values from CustomUnboundColumnData).</summary>
        public GridColumn AddUnboundColumn()
        {
            int n = Columns.Count + 1;
            while (Columns.ColumnByFieldName("Column" + n) != null) n++;
            var c = new GridColumn { Name = "colColumn" + n, FieldName = "Column" + n, Caption = "Column" + n, UnboundType = Data.UnboundColumnType.Object };
            Columns.Add(c);
            c.Visible = true;
            return c;
        }

        // ---- customization

        /// <summary>Opens the column chooser: a list of the columns, checked when visible.</summary>
        public void ShowCustomization()
        {
            // The chooser here is a modal dialog centred on the owner form, and ShowCustomization
            // returns only after the user closes it. CustomizationFormBounds gives only its size,
            // and a width of 0 falls back to 260 by 360. It lists every column allowed in the
            // customization form, and ticking or clearing a box shows or hides that column. In
            // DevExpress, the Customization Form is a floating window of hidden columns that the
            // user drags to and from the column headers, and the call returns at once.
            using (var f = new Form { Text = "Columns", FormBorderStyle = FormBorderStyle.SizableToolWindow, StartPosition = FormStartPosition.CenterParent, Size = CustomizationFormBounds.Width > 0 ? CustomizationFormBounds.Size : new Size(260, 360), RightToLeft = control?.RightToLeft ?? RightToLeft.No })
            {
                var list = new CheckedListBox { Dock = DockStyle.Fill, CheckOnClick = true };
                foreach (var c in Columns.Where(x => x.OptionsColumn.ShowInCustomizationForm)) list.Items.Add(c, c.Visible);
                list.ItemCheck += (s, e) => ((GridColumn)list.Items[e.Index]).Visible = e.NewValue == CheckState.Checked;
                f.Controls.Add(list);
                f.ShowDialog(control?.FindForm());
            }
        }

        /// <summary>The column filter dialog: CustomFilterDialog first; when no handler takes it, the
        /// user types the text the column's values must contain.</summary>
        internal void ShowFilterFor(GridColumn column)
        {
            if (column == null) return;
            var e = new CustomFilterDialogEventArgs(column, column.FilterInfo);
            CustomFilterDialog?.Invoke(this, e);
            if (e.Handled) { if (e.FilterInfo != null && !ReferenceEquals(e.FilterInfo, column.FilterInfo)) column.FilterInfo = e.FilterInfo; return; }
            // When no handler sets Handled, this stub asks for one piece of text. An empty answer
            // clears the column's filter, and Cancel leaves it unchanged. Any other text becomes a
            // LIKE filter on the column's values converted to strings, with quote, bracket, star
            // and percent escaped first. For example, "a'b" becomes LIKE '%a''b%'. DevExpress's
            // own filter dialog instead lets the user choose operators and combine conditions.
            string text = FilterPrompt.Ask(control?.FindForm(), column.GetCaption(), column.FilterInfo.Value as string ?? "");
            if (text == null) return;
            if (text.Length == 0) { column.FilterInfo = new ColumnFilterInfo(); return; }
            string esc = text.Replace("'", "''").Replace("[", "[[]").Replace("*", "[*]").Replace("%", "[%]");
            column.FilterInfo = new ColumnFilterInfo("Convert([" + column.FieldName + "], 'System.String') LIKE '%" + esc + "%'", text, text, ColumnFilterType.Custom);
        }

        /// <summary>The column header menu: sort, filter, hide, column chooser, best fit.</summary>
        internal void ShowColumnMenu(GridColumn column, Point screenPoint)
        {
            if (!OptionsMenu.EnableColumnMenu || column == null) return;
            // The menu is built anew on each call, with fixed English captions and no grouping
            // entries. The DevExpress column header menu also offers items such as grouping by the
            // column and showing the group panel.
            var menu = new Menu.GridViewMenu(this) { RightToLeft = control?.RightToLeft ?? RightToLeft.No };
            bool sortable = OptionsCustomization.AllowSort && column.OptionsColumn.AllowSort != DefaultBoolean.False;
            menu.Items.Add("Sort Ascending", null, (s, a) => { ClearSortKeep(column); column.SortOrder = Data.ColumnSortOrder.Ascending; }).Enabled = sortable;
            menu.Items.Add("Sort Descending", null, (s, a) => { ClearSortKeep(column); column.SortOrder = Data.ColumnSortOrder.Descending; }).Enabled = sortable;
            menu.Items.Add("Clear Sorting", null, (s, a) => ClearSorting()).Enabled = sortable;
            menu.Items.Add(new ToolStripSeparator());
            bool filterable = OptionsCustomization.AllowFilter && column.OptionsFilter.AllowFilter;
            menu.Items.Add("Filter...", null, (s, a) => ShowFilterFor(column)).Enabled = filterable;
            menu.Items.Add("Clear Filter", null, (s, a) => column.FilterInfo = new ColumnFilterInfo()).Enabled = !column.FilterInfo.IsEmpty;
            menu.Items.Add("Clear All Filters", null, (s, a) => ClearColumnsFilter()).Enabled = !ActiveFilter.IsEmpty;
            menu.Items.Add(new ToolStripSeparator());
            menu.Items.Add("Hide This Column", null, (s, a) => column.Visible = false).Enabled = OptionsCustomization.AllowQuickHideColumns && VisibleColumns.Count > 1;
            menu.Items.Add("Column Chooser", null, (s, a) => ShowCustomization());
            menu.Items.Add("Best Fit", null, (s, a) => column.BestFit());
            menu.Items.Add("Best Fit (all columns)", null, (s, a) => BestFitColumns());
            menu.Show(screenPoint);
        }

        void ClearSortKeep(GridColumn keep)
        {
            foreach (var c in Columns) if (c != keep) { c.sortOrder = Data.ColumnSortOrder.None; c.sortIndex = -1; }
            keep.sortIndex = 0;
        }

        // ---- layout: options stored with the columns

        internal override void WriteViewOptions(XmlWriter w)
        {
            w.WriteStartElement("Options");
            w.WriteAttributeString("ShowGroupPanel", OptionsView.ShowGroupPanel ? "true" : "false");
            w.WriteAttributeString("ShowFooter", OptionsView.ShowFooter ? "true" : "false");
            w.WriteAttributeString("ShowAutoFilterRow", OptionsView.ShowAutoFilterRow ? "true" : "false");
            w.WriteAttributeString("ColumnAutoWidth", OptionsView.ColumnAutoWidth ? "true" : "false");
            w.WriteAttributeString("MultiSelect", OptionsSelection.MultiSelect ? "true" : "false");
            w.WriteEndElement();
            foreach (var s in GroupSummary)
            {
                w.WriteStartElement("GroupSummary");
                w.WriteAttributeString("Type", s.SummaryType.ToString());
                w.WriteAttributeString("FieldName", s.FieldName ?? "");
                w.WriteAttributeString("DisplayFormat", s.DisplayFormat ?? "");
                w.WriteEndElement();
            }
        }

        internal override void ReadViewOptions(XmlElement root)
        {
            var o = root["Options"];
            if (o != null)
            {
                OptionsView.ShowGroupPanel = o.GetAttribute("ShowGroupPanel") == "true";
                OptionsView.ShowFooter = o.GetAttribute("ShowFooter") == "true";
                OptionsView.ShowAutoFilterRow = o.GetAttribute("ShowAutoFilterRow") == "true";
                OptionsView.ColumnAutoWidth = o.GetAttribute("ColumnAutoWidth") != "false";
                OptionsSelection.MultiSelect = o.GetAttribute("MultiSelect") == "true";
            }
            var groups = root.GetElementsByTagName("GroupSummary").Cast<XmlElement>().Where(x => x.ParentNode == root).ToList();
            if (groups.Count > 0)
            {
                GroupSummary.Clear();
                foreach (var g in groups)
                    GroupSummary.Add(new GridGroupSummaryItem(Enum.TryParse(g.GetAttribute("Type"), out Data.SummaryItemType t) ? t : Data.SummaryItemType.None, g.GetAttribute("FieldName"), null, g.GetAttribute("DisplayFormat")));
            }
        }

        internal override void AssignOptions(ColumnView src)
        {
            if (!(src is GridView g)) return;
            OptionsBehavior.Editable = g.OptionsBehavior.Editable;
            OptionsView.ShowGroupPanel = g.OptionsView.ShowGroupPanel;
            OptionsView.ShowFooter = g.OptionsView.ShowFooter;
            OptionsView.ShowAutoFilterRow = g.OptionsView.ShowAutoFilterRow;
            OptionsView.NewItemRowPosition = g.OptionsView.NewItemRowPosition;
            OptionsView.ColumnAutoWidth = g.OptionsView.ColumnAutoWidth;
            OptionsSelection.MultiSelect = g.OptionsSelection.MultiSelect;
            OptionsCustomization.AllowSort = g.OptionsCustomization.AllowSort;
            OptionsCustomization.AllowFilter = g.OptionsCustomization.AllowFilter;
            FocusRectStyle = g.FocusRectStyle;
        }

        internal void ShowPrintPreview()
        {
            var doc = new XtraPrinting.Native.PlainDocument { Title = ViewCaption, RightToLeft = control?.RightToLeft == RightToLeft.Yes };
            doc.Tables.Add(ToDocTable());
            doc.ShowPreview(ViewCaption, true, control?.FindForm());
        }
        internal void Print()
        {
            var doc = new XtraPrinting.Native.PlainDocument { Title = ViewCaption, RightToLeft = control?.RightToLeft == RightToLeft.Yes };
            doc.Tables.Add(ToDocTable());
            doc.Print(null, true);
        }
    }

    /// <summary>A small input box for a column's filter text.</summary>
    static class FilterPrompt
    {
        internal static string Ask(IWin32Window owner, string caption, string value)
        {
            using (var f = new Form { Text = caption, FormBorderStyle = FormBorderStyle.FixedDialog, StartPosition = FormStartPosition.CenterParent, Size = new Size(320, 130), MinimizeBox = false, MaximizeBox = false })
            {
                var box = new TextBox { Text = value, Left = 12, Top = 12, Width = 280 };
                var ok = new Button { Text = "OK", DialogResult = DialogResult.OK, Left = 136, Top = 48, Width = 75 };
                var cancel = new Button { Text = "Cancel", DialogResult = DialogResult.Cancel, Left = 217, Top = 48, Width = 75 };
                f.Controls.AddRange(new Control[] { box, ok, cancel });
                f.AcceptButton = ok; f.CancelButton = cancel;
                return f.ShowDialog(owner) == DialogResult.OK ? box.Text : null;
            }
        }
    }
}
