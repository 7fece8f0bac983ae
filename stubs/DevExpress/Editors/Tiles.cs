// Stand-in for DevExpress (XtraEditors tiles, table layout definitions, format-condition rules,
// Utils context buttons): TileControl shows its groups' tiles as panels of element texts.
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.Utils;

namespace DevExpress.XtraEditors
{
    public enum TileItemContentAlignment { Default, TopLeft, TopCenter, TopRight, MiddleLeft, MiddleCenter, MiddleRight, BottomLeft, BottomCenter, BottomRight, Manual }
    public enum TileItemImageScaleMode { Default, NoScale, Stretch, StretchHorizontal, StretchVertical, ZoomInside, ZoomOutside, Squeeze }
    public enum TileItemBorderVisibility { Auto, Always, Never }
    public enum TileItemElementImageBorderMode { None, SingleBorder, Ellipse }
    public enum TileItemSize { Default, Small, Medium, Wide, Large }
    public enum TileControlLayoutMode { Default, Adaptive, List }

    public class TileItemElementImageOptions
    {
        public Image Image { get; set; }
        public DevExpress.Utils.Svg.SvgImage SvgImage { get; set; }
        public Size SvgImageSize { get; set; }
        public Size ImageSize { get; set; }
        public int ImageToTextIndent { get; set; }
        public TileItemContentAlignment ImageAlignment { get; set; }
        public TileItemImageScaleMode ImageScaleMode { get; set; }
        public TileItemElementImageBorderMode ImageBorder { get; set; }
        public Point ImageLocation { get; set; }
    }

    /// <summary>A text (and image) shown on a tile.</summary>
    public class TileItemElement
    {
        internal Action Changed;
        string text = "";
        public string Text { get => text; set { text = value ?? ""; Changed?.Invoke(); } }
        public TileItemContentAlignment TextAlignment { get; set; }
        public Point TextLocation { get; set; }
        public StateAppearances Appearance { get; } = new StateAppearances();
        public TileItemElementImageOptions ImageOptions { get; } = new TileItemElementImageOptions();
        public Image Image { get => ImageOptions.Image; set { ImageOptions.Image = value; Changed?.Invoke(); } }
        public bool TextVisible { get; set; } = true;
    }

    public class TileItemElementCollection : Collection<TileItemElement>
    {
        internal Action Changed;
        public void AddRange(TileItemElement[] elements) { foreach (var e in elements) Add(e); }
        protected override void InsertItem(int index, TileItemElement item) { base.InsertItem(index, item); item.Changed = () => Changed?.Invoke(); Changed?.Invoke(); }
        protected override void RemoveItem(int index) { base.RemoveItem(index); Changed?.Invoke(); }
        protected override void ClearItems() { base.ClearItems(); Changed?.Invoke(); }
    }

    /// <summary>One frame of an animated tile; the tile shows its current frame's elements.</summary>
    public class TileItemFrame
    {
        public TileItemFrame() { Elements.Changed = () => Changed?.Invoke(); }
        internal Action Changed;
        public TileItemElementCollection Elements { get; } = new TileItemElementCollection();
        /// <summary>
        /// Interval and Animation are only stored: this stub shows another frame only when
        /// CurrentFrameIndex is set, whereas DevExpress moves through the frames by itself after
        /// each interval.
        /// </summary>
        public int Interval { get; set; } = 3000;
        public object Animation { get; set; }
        public bool UseImage { get; set; } = true;
    }

    public class TileItemFrameCollection : Collection<TileItemFrame>
    {
        internal Action Changed;
        protected override void InsertItem(int index, TileItemFrame item) { base.InsertItem(index, item); item.Changed = () => Changed?.Invoke(); Changed?.Invoke(); }
        protected override void RemoveItem(int index) { base.RemoveItem(index); Changed?.Invoke(); }
    }

    public class TileItemEventArgs : EventArgs
    {
        public TileItemEventArgs(TileItem item) { Item = item; }
        public TileItem Item { get; }
    }
    public delegate void TileItemClickEventHandler(object sender, TileItemEventArgs e);

    /// <summary>A tile: a panel showing its elements' texts, raising ItemClick when clicked.</summary>
    public class TileItem : Component
    {
        int currentFrame;
        public TileItem()
        {
            Elements.Changed = Refresh;
            Frames.Changed = Refresh;
        }
        public TileItemElementCollection Elements { get; } = new TileItemElementCollection();
        public TileItemFrameCollection Frames { get; } = new TileItemFrameCollection();
        public int Id { get; set; }
        public string Name { get; set; } = "";
        public string Text { get => Elements.Count > 0 ? Elements[0].Text : ""; set { if (Elements.Count == 0) Elements.Add(new TileItemElement()); Elements[0].Text = value; } }
        public TileItemSize ItemSize { get; set; }
        public TileItemContentAlignment BackgroundImageAlignment { get; set; }
        public TileItemImageScaleMode BackgroundImageScaleMode { get; set; }
        public Image BackgroundImage { get; set; }
        public DefaultBoolean EnableItemDoubleClickEvent { get; set; }
        public Padding Padding { get; set; }
        public bool Visible { get; set; } = true;
        public bool Enabled { get; set; } = true;
        public bool Checked { get; set; }
        public object Tag { get; set; }
        public StateAppearances AppearanceItem { get; } = new StateAppearances();
        public int CurrentFrameIndex { get => currentFrame; set { currentFrame = value; Refresh(); } }
        public TileGroup Group { get; internal set; }

        public event TileItemClickEventHandler ItemClick;
        public event TileItemClickEventHandler ItemDoubleClick;
        internal void RaiseClick() => ItemClick?.Invoke(this, new TileItemEventArgs(this));
        internal void RaiseDoubleClick() => ItemDoubleClick?.Invoke(this, new TileItemEventArgs(this));

        /// <summary>The elements shown now: the current frame's, else the tile's own.</summary>
        internal IList<TileItemElement> ShownElements => Frames.Count > 0 && currentFrame >= 0 && currentFrame < Frames.Count ? Frames[currentFrame].Elements : (IList<TileItemElement>)Elements;

        internal Action Changed;
        void Refresh() => Changed?.Invoke();
    }

    public class TileItemCollection : Collection<TileItem>
    {
        internal Action Changed;
        internal TileGroup owner;
        public void AddRange(TileItem[] items) { foreach (var i in items) Add(i); }
        protected override void InsertItem(int index, TileItem item) { base.InsertItem(index, item); item.Group = owner; item.Changed = () => Changed?.Invoke(); Changed?.Invoke(); }
        protected override void RemoveItem(int index) { base.RemoveItem(index); Changed?.Invoke(); }
        protected override void ClearItems() { base.ClearItems(); Changed?.Invoke(); }
    }

    public class TileGroup : Component
    {
        public TileGroup() { Items.owner = this; Items.Changed = () => Changed?.Invoke(); }
        internal Action Changed;
        public TileItemCollection Items { get; }  = new TileItemCollection();
        public string Name { get; set; } = "";
        public string Text { get; set; } = "";
        public bool Visible { get; set; } = true;
    }

    public class TileGroupCollection : Collection<TileGroup>
    {
        internal Action Changed;
        public void AddRange(TileGroup[] groups) { foreach (var g in groups) Add(g); }
        protected override void InsertItem(int index, TileGroup item) { base.InsertItem(index, item); item.Changed = () => Changed?.Invoke(); Changed?.Invoke(); }
        protected override void RemoveItem(int index) { base.RemoveItem(index); Changed?.Invoke(); }
        protected override void ClearItems() { base.ClearItems(); Changed?.Invoke(); }
    }

    public class TileItemAppearances : StateAppearances { }

    public class TileControlProperties
    {
        public int LargeItemWidth { get; set; }
        public int ItemSize { get; set; } = 120;
    }

    public interface ITileControl
    {
        TileControlProperties Properties { get; }
    }

    public class ContextButtonOptions
    {
        public Padding BottomPanelPadding { get; set; }
        public Padding FarPanelPadding { get; set; }
        public Padding NearPanelPadding { get; set; }
        public Padding TopPanelPadding { get; set; }
        public bool AllowGlyphSkinning { get; set; }
    }

    public class TileControlAdaptiveLayoutOptions
    {
        public Size ItemMinSize { get; set; }
    }

    /// <summary>Tiles in a row (flowing, right to left when asked); each tile shows its elements' texts.</summary>
    public class TileControl : FlowLayoutPanel, ITileControl
    {
        readonly TileControlProperties properties = new TileControlProperties();
        TileItem selected;
        /// <summary>
        /// Tiles are child Panels holding one Label per shown element, rebuilt whole after any
        /// change to groups, items, elements or frames; DevExpress instead paints the tiles itself.
        /// </summary>
        public TileControl()
        {
            AutoScroll = true;
            Groups.Changed = Rebuild;
        }
        public TileGroupCollection Groups { get; } = new TileGroupCollection();
        TileControlProperties ITileControl.Properties => properties;
        public TileItemAppearances AppearanceItem { get; } = new TileItemAppearances();
        public ContextButtonOptions ContextButtonOptions { get; } = new ContextButtonOptions();
        public ContextItemCollection ContextButtons { get; } = new ContextItemCollection();
        public TileControlAdaptiveLayoutOptions OptionsAdaptiveLayout { get; } = new TileControlAdaptiveLayoutOptions();
        /// <summary>
        /// LayoutMode, RowCount, ColumnCount, the indent between groups,
        /// HorizontalContentAlignment, Orientation and AllowDrag are only stored; the flow panel
        /// ignores them, unlike DevExpress, which arranges and drags tiles by them.
        /// </summary>
        public TileControlLayoutMode LayoutMode { get; set; }
        public int MaxId { get; set; }
        public int RowCount { get; set; }
        public int ColumnCount { get; set; }
        public int ItemSize { get => properties.ItemSize; set { properties.ItemSize = value; Rebuild(); } }
        public int IndentBetweenItems { get; set; } = 10;
        public int IndentBetweenGroups { get; set; }
        public Padding ItemPadding { get; set; }
        public bool AllowDrag { get; set; }
        public bool AllowGlyphSkinning { get; set; }
        public bool AllowSelectedItem { get; set; }
        public HorzAlignment HorizontalContentAlignment { get; set; }
        public Orientation Orientation { get; set; }
        public TileItem SelectedItem { get => selected; set { selected = value; Rebuild(); } }
        public event TileItemClickEventHandler ItemClick;
        public event TileItemClickEventHandler ItemDoubleClick;
        public event ContextItemClickEventHandler ContextButtonClick;

        void Rebuild()
        {
            SuspendLayout();
            Controls.Clear();
            FlowDirection = RightToLeft == RightToLeft.Yes ? FlowDirection.RightToLeft : FlowDirection.LeftToRight;
            foreach (var g in Groups)
            {
                if (!g.Visible) continue;
                foreach (var item in g.Items) if (item.Visible) Controls.Add(MakeTile(item));
            }
            ResumeLayout();
        }

        Control MakeTile(TileItem item)
        {
            // Every tile is one ItemSize high; Wide and Large tiles are two sizes plus one indent
            // wide, and all other sizes take LargeItemWidth or else two sizes, so with ItemSize
            // 120 and indent 10 they are 250x120 and 240x120. In DevExpress, Medium tiles are
            // square, Small ones smaller and Large ones twice as high.
            int h = ItemSize, w = item.ItemSize == TileItemSize.Wide || item.ItemSize == TileItemSize.Large ? h * 2 + IndentBetweenItems : properties.LargeItemWidth > 0 ? properties.LargeItemWidth : h * 2;
            // Only the Normal and Selected item appearances are read; Hovered and Pressed never
            // take effect here, whereas DevExpress repaints a tile as the mouse hovers over or
            // presses it.
            var a = item == selected && AllowSelectedItem ? AppearanceItem.Selected : AppearanceItem.Normal;
            var tile = new Panel { Size = new Size(w, h), Margin = new Padding(IndentBetweenItems / 2), Padding = ItemPadding, Enabled = item.Enabled, Tag = item, BorderStyle = BorderStyle.FixedSingle };
            if (a.Options.UseBackColor) tile.BackColor = a.BackColor;
            // BackgroundImageAlignment and BackgroundImageScaleMode are ignored and the image is
            // always zoomed to the tile, unlike DevExpress, which places and scales it by those
            // properties.
            if (item.BackgroundImage != null) { tile.BackgroundImage = item.BackgroundImage; tile.BackgroundImageLayout = ImageLayout.Zoom; }
            foreach (var el in item.ShownElements)
            {
                // Each label fills the whole tile, so several elements lie on top of one another;
                // TextLocation, TextVisible and the image size, location and scale options are
                // ignored, while DevExpress places each element by its alignment or location.
                var lbl = new Label { Text = el.Text, AutoSize = false, BackColor = Color.Transparent, Dock = DockStyle.Fill, TextAlign = ToContent(el.TextAlignment) };
                if (a.Options.UseForeColor) lbl.ForeColor = a.ForeColor;
                var na = el.Appearance.Normal;
                lbl.Font = na.GetFont(Font);
                if (na.Options.UseForeColor) lbl.ForeColor = na.ForeColor;
                if (el.Image != null) { lbl.Image = el.Image; lbl.ImageAlign = ToContent(el.ImageOptions.ImageAlignment); }
                lbl.Click += (s, e) => OnTileClick(item);
                lbl.DoubleClick += (s, e) => OnTileDoubleClick(item);
                lbl.MouseUp += (s, e) => OnTileMouseUp(item, (Control)s, e);
                tile.Controls.Add(lbl);
            }
            tile.Click += (s, e) => OnTileClick(item);
            tile.DoubleClick += (s, e) => OnTileDoubleClick(item);
            tile.MouseUp += (s, e) => OnTileMouseUp(item, tile, e);
            item.Changed = () => { if (!IsDisposed) Rebuild(); };
            return tile;
        }

        static ContentAlignment ToContent(TileItemContentAlignment a)
        {
            switch (a)
            {
                case TileItemContentAlignment.TopLeft: return ContentAlignment.TopLeft;
                case TileItemContentAlignment.TopCenter: return ContentAlignment.TopCenter;
                case TileItemContentAlignment.TopRight: return ContentAlignment.TopRight;
                case TileItemContentAlignment.MiddleLeft: return ContentAlignment.MiddleLeft;
                case TileItemContentAlignment.MiddleRight: return ContentAlignment.MiddleRight;
                case TileItemContentAlignment.BottomLeft: return ContentAlignment.BottomLeft;
                case TileItemContentAlignment.BottomCenter: return ContentAlignment.BottomCenter;
                case TileItemContentAlignment.BottomRight: return ContentAlignment.BottomRight;
                default: return ContentAlignment.MiddleCenter;
            }
        }

        void OnTileMouseUp(TileItem item, Control c, MouseEventArgs e)
        {
            // A right click lists the control's context buttons as a menu with this tile as
            // DataItem, unlike DevExpress, which shows them over the tile itself.
            if (e.Button == MouseButtons.Right) ContextButtonsMenu.Show(ContextButtons, item, c, e.Location, a => ContextButtonClick?.Invoke(this, a));
        }

        void OnTileClick(TileItem item)
        {
            if (AllowSelectedItem) selected = item;
            item.RaiseClick();
            ItemClick?.Invoke(this, new TileItemEventArgs(item));
        }

        void OnTileDoubleClick(TileItem item)
        {
            if (item.EnableItemDoubleClickEvent != DefaultBoolean.True) return;
            item.RaiseDoubleClick();
            ItemDoubleClick?.Invoke(this, new TileItemEventArgs(item));
        }

        protected override void OnRightToLeftChanged(EventArgs e) { base.OnRightToLeftChanged(e); Rebuild(); }
    }

    public class CustomizeTemplatedItemEventArgs : EventArgs
    {
        public CustomizeTemplatedItemEventArgs(object item) { Item = item; }
        public object Item { get; }
    }

    // Format-condition rules: which cells a grid rule marks, and how.
    public enum FormatCondition { None, Equal, NotEqual, Between, NotBetween, Less, Greater, GreaterOrEqual, LessOrEqual, Expression }
    public enum FormatConditionComparisonType { Greater, GreaterOrEqual }
    public enum FormatConditionValueType { Automatic, Number, Percent }

    public abstract class FormatConditionRuleBase
    {
        /// <summary>Whether a cell value meets the rule.</summary>
        internal abstract bool IsFit(object value);
    }

    /// <summary>Marks values meeting Condition with Value1 (and Value2) with Appearance.</summary>
    public class FormatConditionRuleValue : FormatConditionRuleBase
    {
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public FormatCondition Condition { get; set; }
        public object Value1 { get; set; }
        public object Value2 { get; set; }
        public string Expression { get; set; } = "";

        internal override bool IsFit(object value)
        {
            int c = Compare(value, Value1);
            switch (Condition)
            {
                case FormatCondition.Equal: return c == 0;
                case FormatCondition.NotEqual: return c != 0;
                case FormatCondition.Less: return c < 0;
                case FormatCondition.Greater: return c > 0;
                case FormatCondition.LessOrEqual: return c <= 0;
                case FormatCondition.GreaterOrEqual: return c >= 0;
                case FormatCondition.Between: return c >= 0 && Compare(value, Value2) <= 0;
                case FormatCondition.NotBetween: return c < 0 || Compare(value, Value2) > 0;
                // None and Expression never fit here because the Expression string is not
                // evaluated, unlike DevExpress, which applies the appearance to cells where that
                // expression is true.
                default: return false;
            }
        }

        internal static int Compare(object a, object b)
        {
            if (DevExpress.XtraEditors.Repository.RepositoryItem.SameValue(a, b)) return 0;
            if (a == null || a is DBNull) return -1;
            if (b == null || b is DBNull) return 1;
            try { return Convert.ToDecimal(a).CompareTo(Convert.ToDecimal(b)); }
            catch (Exception) { return string.Compare(Convert.ToString(a), Convert.ToString(b), StringComparison.CurrentCulture); }
        }
    }

    public class FormatConditionIconSetIcon
    {
        public string PredefinedName { get; set; } = "";
        public decimal Value { get; set; }
        public FormatConditionComparisonType ValueComparison { get; set; }
        public Image Icon { get; set; }
    }

    public class FormatConditionIconSet
    {
        public string CategoryName { get; set; } = "";
        public string Name { get; set; } = "";
        public FormatConditionValueType ValueType { get; set; }
        public List<FormatConditionIconSetIcon> Icons { get; } = new List<FormatConditionIconSetIcon>();

        /// <summary>The icon whose threshold a value passes (icons are listed from the highest threshold).</summary>
        internal FormatConditionIconSetIcon GetIcon(decimal value)
        {
            // The value is compared with the thresholds as given, so ValueType Percent is not
            // converted; DevExpress then measures each value's position between the column's
            // minimum and maximum.
            foreach (var i in Icons)
                if (i.ValueComparison == FormatConditionComparisonType.Greater ? value > i.Value : value >= i.Value) return i;
            return Icons.Count > 0 ? Icons[Icons.Count - 1] : null;
        }
    }

    /// <summary>Marks every numeric value with the icon of its range.</summary>
    public class FormatConditionRuleIconSet : FormatConditionRuleBase
    {
        public FormatConditionIconSet IconSet { get; set; }
        internal override bool IsFit(object value) => IconSet != null && value != null && !(value is DBNull);
    }
}

namespace DevExpress.XtraEditors.TableLayout
{
    public enum TableDefinitionLengthType { Star, Pixel, Auto }

    public class TableDefinitionLength
    {
        public double Value { get; set; } = 1;
        public TableDefinitionLengthType Type { get; set; }
    }

    public class TableColumnDefinition
    {
        public TableDefinitionLength Length { get; } = new TableDefinitionLength();
    }

    public class TableRowDefinition
    {
        public TableDefinitionLength Length { get; } = new TableDefinitionLength();
    }

    public class TableSpan
    {
        public int ColumnIndex { get; set; }
        public int RowIndex { get; set; }
        public int ColumnSpan { get; set; } = 1;
        public int RowSpan { get; set; } = 1;
    }
}

namespace DevExpress.Utils
{
    public class ContextItemAlignmentOptions
    {
        public ContextItemPanel Panel { get; set; }
        public ContextItemPosition Position { get; set; }
    }

    public class ContextItemImageOptions
    {
        public Image Image { get; set; }
        public DevExpress.Utils.Svg.SvgImage SvgImage { get; set; }
    }

    /// <summary>A button shown over a tile or card.</summary>
    public class ContextItem
    {
        public Guid Id { get; set; } = Guid.NewGuid();
        public string Name { get; set; } = "";
        public bool Visible { get; set; } = true;
        public ContextItemAlignmentOptions AlignmentOptions { get; } = new ContextItemAlignmentOptions();
        public ContextItemImageOptions ImageOptions { get; } = new ContextItemImageOptions();
        public object Tag { get; set; }
        public override string ToString() => Name;
    }

    public class ContextButton : ContextItem
    {
        public string Caption { get; set; } = "";
        public AppearanceObject AppearanceNormal { get; } = new AppearanceObject();
        public AppearanceObject AppearanceHover { get; } = new AppearanceObject();
        public override string ToString() => string.IsNullOrEmpty(Caption) ? Name : Caption;
    }

    public class ContextItemCollection : Collection<ContextItem>
    {
        public void AddRange(ContextItem[] items) { foreach (var i in items) Add(i); }
        public ContextItem this[string name] { get { foreach (var i in this) if (i.Name == name) return i; return null; } }
    }
}
