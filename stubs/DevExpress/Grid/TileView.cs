// Stand-in for DevExpress (XtraGrid.Views.Tile): a view that shows each row as a tile. Here the rows are
// shown one a line, tall as a tile, through the view's visible columns; a click on a row is an
// item click.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraEditors;
using DevExpress.XtraEditors.TableLayout;
using DevExpress.XtraGrid.Columns;
using DevExpress.XtraGrid.Views.Base;

namespace DevExpress.XtraGrid.Views.Tile
{
    public enum TileViewLayoutMode { Default, List, Kanban }

    public class TileViewOptionsTiles
    {
        public Size ItemSize { get; set; } = new Size(248, 120);
        public Orientation Orientation { get; set; } = Orientation.Horizontal;
        public TileItemBorderVisibility ItemBorderVisibility { get; set; }
        public int IndentBetweenGroups { get; set; }
        public int IndentBetweenItems { get; set; }
        public Padding Padding { get; set; }
        public Padding ItemPadding { get; set; }
        public int ColumnCount { get; set; }
        public int RowCount { get; set; }
        public bool AllowItemHover { get; set; } = true;
        public bool AllowPressAnimation { get; set; } = true;
        public TileViewLayoutMode LayoutMode { get; set; }
    }

    /// <summary>An element of the tile template: the value of a column, or a text.</summary>
    public class TileViewItemElement
    {
        public GridColumn Column { get; set; }
        public string Text { get; set; } = "";
        public TileItemContentAlignment TextAlignment { get; set; }
        public TileItemElementImageOptions ImageOptions { get; } = new TileItemElementImageOptions();
        public StateAppearances Appearance { get; } = new StateAppearances();
        public int ColumnIndex { get; set; }
        public int RowIndex { get; set; }
        public Point TextLocation { get; set; }
        public bool TextVisible { get; set; } = true;
        public bool StretchVertical { get; set; }
        public bool StretchHorizontal { get; set; }
        public int Width { get; set; }
        public int Height { get; set; }
    }

    public class TileViewItem
    {
        internal TileViewItem(int rowHandle) { RowHandle = rowHandle; }
        public int RowHandle { get; }
    }

    public class TileViewItemClickEventArgs : EventArgs
    {
        public TileViewItemClickEventArgs(TileViewItem item) { Item = item; }
        public TileViewItem Item { get; }
    }
    public delegate void TileViewItemClickEventHandler(object sender, TileViewItemClickEventArgs e);

    public class TileViewOptionsBehavior : ColumnViewOptionsBehavior
    {
        public TileViewOptionsBehavior() { Editable = false; }
    }

    public class TileView : ColumnView
    {
        public TileView() { OptionsBehavior.Changed = () => ApplyViewOptions(); }
        public TileView(GridControl grid) : this() { GridControl = grid; }

        protected override GridColumnCollection CreateColumnCollection() => new TileViewColumnCollection(this);

        public TileViewOptionsTiles OptionsTiles { get; } = new TileViewOptionsTiles();
        public TileViewOptionsBehavior OptionsBehavior { get; } = new TileViewOptionsBehavior();
        public ColumnViewOptionsSelection OptionsSelection { get; } = new ColumnViewOptionsSelection();
        public ColumnViewOptionsLayout OptionsLayout { get; } = new ColumnViewOptionsLayout();
        public List<TileViewItemElement> TileTemplate { get; } = new List<TileViewItemElement>();
        public List<TableColumnDefinition> TileColumns { get; } = new List<TableColumnDefinition>();
        public List<TableRowDefinition> TileRows { get; } = new List<TableRowDefinition>();
        public List<TableSpan> TileSpans { get; } = new List<TableSpan>();
        public ContextItemCollection ContextButtons { get; } = new ContextItemCollection();

        internal override ColumnViewOptionsBehavior Behavior => OptionsBehavior;
        internal override ColumnViewOptionsSelection Selection => OptionsSelection;
        internal override ColumnViewOptionsLayout OptionsLayoutCore => OptionsLayout;

        public event TileViewItemClickEventHandler ItemClick;
        public event TileViewItemClickEventHandler ItemDoubleClick;
        public event ContextItemClickEventHandler ContextButtonClick;
        internal void ShowContextButtons(int rowHandle, Control grid, System.Drawing.Point at) => ContextButtonsMenu.Show(ContextButtons, rowHandle, grid, at, a => ContextButtonClick?.Invoke(this, a));
        internal void RaiseItemClick(int rowHandle) => ItemClick?.Invoke(this, new TileViewItemClickEventArgs(new TileViewItem(rowHandle)));
        internal void RaiseItemDoubleClick(int rowHandle) => ItemDoubleClick?.Invoke(this, new TileViewItemClickEventArgs(new TileViewItem(rowHandle)));

        internal override void ApplyViewOptions()
        {
            base.ApplyViewOptions();
            var g = Grid;
            if (g == null) return;
            g.RowHeadersVisible = false;
            g.ColumnHeadersVisible = false;
            g.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill;
            // Each row becomes one line whose height is ItemSize.Height but never less than 22
            // pixels, so it is 120 by default. This method does not use the item width,
            // orientation, column and row counts, layout mode or tile template. DevExpress, by
            // contrast, places tiles side by side and draws each one from the tile template.
            g.RowTemplate.Height = Math.Max(22, OptionsTiles.ItemSize.Height);
            foreach (DataGridViewRow r in g.Rows) r.Height = g.RowTemplate.Height;
            if (Appearance.EmptySpace.Options.UseBackColor) g.BackgroundColor = Appearance.EmptySpace.BackColor;
        }
    }
}
