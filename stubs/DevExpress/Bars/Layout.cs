// Stand-in for DevExpress (DevExpress.XtraLayout): a Windows Forms panel that places each layout
// item's control at the item's location and size, draws captions, group frames and tab headers,
// and hides the controls of hidden items.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.Utils.Svg;
using DevExpress.XtraLayout.HitInfo;
using DevExpress.XtraLayout.Utils;

namespace DevExpress.XtraLayout.Utils
{
    public enum LayoutVisibility { Always, Never, OnlyInCustomization, OnlyInRuntime }
    public enum LayoutType { Horizontal, Vertical }

    /// <summary>Spacing inside an item or group: (left, right, top, bottom).</summary>
    public class Padding
    {
        public Padding() { }
        public Padding(int all) : this(all, all, all, all) { }
        public Padding(int left, int right, int top, int bottom) { Left = left; Right = right; Top = top; Bottom = bottom; }
        public int Left { get; set; }
        public int Right { get; set; }
        public int Top { get; set; }
        public int Bottom { get; set; }
        public int All { get => Left; set { Left = Right = Top = Bottom = value; } }
        public int Width => Left + Right;
        public int Height => Top + Bottom;
        public static Padding Empty => new Padding(0);
    }
}

namespace DevExpress.XtraLayout.HitInfo
{
    public enum LayoutItemHitTest { None, Item, TextArea, ControlsArea }

    /// <summary>What is under a point of a layout control.</summary>
    public class BaseLayoutItemHitInfo
    {
        internal BaseLayoutItemHitInfo(BaseLayoutItem item, Point point) { Item = item; HitPoint = point; }
        public BaseLayoutItem Item { get; }
        public Point HitPoint { get; }
        public bool IsGroup => Item is LayoutGroup;
        public bool IsTabbedGroup => Item is TabbedGroup;
        /// <summary>
        /// Gives only None or Item, never TextArea or ControlsArea, while DevExpress reports which
        /// part of the item, caption or control area, lies under the point.
        /// </summary>
        public LayoutItemHitTest HitType => Item == null ? LayoutItemHitTest.None : LayoutItemHitTest.Item;
        public bool IsExpandButton { get; internal set; }
    }

    public class LayoutGroupHitInfo : BaseLayoutItemHitInfo
    {
        internal LayoutGroupHitInfo(BaseLayoutItem item, Point point) : base(item, point) { }
    }
}

namespace DevExpress.XtraLayout
{
    public enum SizeConstraintsType { Default, SupportHorzAlignment, Custom }
    public enum TextAlignModeItem { UseParentOptions, AutoSize, CustomSize, AutoSizeInGroup }
    public enum TextAlignModeGroup { UseParentOptions, AlignLocal, AlignWithChildren, AutoSize }
    public enum CustomizationPage { Default, LayoutTreeView, PropertyGrid, HiddenItems }
    public enum ItemDragDropMode { Default, Disable, Allow }
    public enum GroupStyle { Inherited, Light, Title, Card, Group }

    public class BaseLayoutItemOptionsCustomization
    {
        public ItemDragDropMode AllowDrag { get; set; }
        public ItemDragDropMode AllowDrop { get; set; }
        public bool AllowSize { get; set; } = true;
    }

    public class LayoutItemImageOptions
    {
        public Image Image { get; set; }
        public SvgImage SvgImage { get; set; }
        public int ImageIndex { get; set; } = -1;
        public Size SvgImageSize { get; set; }
        public object Images { get; set; }
    }


    public class BaseLayoutItemOptionsPrint
    {
        public AppearanceObject AppearanceItemCaption { get; } = new AppearanceObject();
        public AppearanceObject AppearanceItem { get; } = new AppearanceObject();
        public AppearanceObject AppearanceGroupCaption { get; } = new AppearanceObject();
        public bool AllowPrint { get; set; } = true;
    }

    public class BaseLayoutItemOptionsToolTip
    {
        public string ToolTip { get; set; }
        public string ToolTipTitle { get; set; }
        public DefaultBoolean EnableIconToolTip { get; set; }
        public string IconToolTip { get; set; }
    }

    /// <summary>A cell of a layout: its Location and Size are relative to the client area of its group.</summary>
    [DesignTimeVisible(false), ToolboxItem(false)]
    public class BaseLayoutItem : Component, ISupportInitialize
    {
        string text, name = "";
        bool textVisible = true, enabled = true;
        Point location; Size size;
        Size textSize;
        Locations textLocation;
        LayoutVisibility visibility;
        int textToControlDistance = 5;

        public BaseLayoutItem()
        {
            AppearanceItemCaption.Changed += (s, e) => Changed();
        }

        public string Name { get => name; set { name = value ?? ""; } }
        public virtual string Text { get => text ?? ""; set { text = value; Changed(); } }
        public string CustomizationFormText { get; set; }
        public bool TextVisible { get => textVisible; set { textVisible = value; Changed(); } }
        public Size TextSize { get => textSize; set { textSize = value; Changed(); } }
        public Locations TextLocation { get => textLocation; set { textLocation = value; Changed(); } }
        public TextAlignModeItem TextAlignMode { get; set; }
        public int TextToControlDistance { get => textToControlDistance; set { textToControlDistance = value; Changed(); } }
        public Point Location { get => location; set { location = value; Changed(); } }
        public Size Size { get => size; set { size = value; Changed(); } }
        public int X { get => location.X; set => Location = new Point(value, location.Y); }
        public int Y { get => location.Y; set => Location = new Point(location.X, value); }
        public virtual int Width { get => size.Width; set => Size = new Size(value, size.Height); }
        public virtual int Height { get => size.Height; set => Size = new Size(size.Width, value); }
        public Rectangle Bounds => new Rectangle(location, Size);
        public Size MinSize { get; set; }
        public Size MaxSize { get; set; }
        public SizeConstraintsType SizeConstraintsType { get; set; }
        public LayoutVisibility Visibility { get => visibility; set { visibility = value; Changed(); } }
        /// <summary>Whether the item shows: its own Visibility, its group's, and not in HiddenItems.</summary>
        public bool Visible => IsShownSelf && (Parent == null || Parent.ChildrenShown(this));
        public bool IsHidden => !IsShownSelf;
        public bool Enabled { get => enabled; set { enabled = value; Changed(); } }
        public bool AllowHotTrack { get; set; } = true;
        /// <summary>
        /// Has no effect in this stub: captions are drawn as plain text, so any markup tags show
        /// literally, whereas DevExpress renders its supported HTML tags in the caption when this
        /// is set.
        /// </summary>
        public bool AllowHtmlStringInCaption { get; set; }
        /// <summary>
        /// The images set here are never drawn by this stub; DevExpress shows an item's image
        /// beside its caption.
        /// </summary>
        public LayoutItemImageOptions ImageOptions { get; } = new LayoutItemImageOptions();
        public Image Image { get => ImageOptions.Image; set => ImageOptions.Image = value; }
        public AppearanceObject AppearanceItemCaption { get; } = new AppearanceObject();
        public AppearanceObject AppearanceItemCaptionDisabled { get; } = new AppearanceObject();
        public BaseLayoutItemOptionsPrint OptionsPrint { get; } = new BaseLayoutItemOptionsPrint();
        public BaseLayoutItemOptionsCustomization OptionsCustomization { get; } = new BaseLayoutItemOptionsCustomization();
        /// <summary>
        /// No tooltip is ever shown from these options in this stub; DevExpress shows these texts
        /// when the pointer rests on the item.
        /// </summary>
        public BaseLayoutItemOptionsToolTip OptionsToolTip { get; } = new BaseLayoutItemOptionsToolTip();
        public DevExpress.XtraLayout.Utils.Padding Padding { get; set; } = new DevExpress.XtraLayout.Utils.Padding(2);
        public DevExpress.XtraLayout.Utils.Padding Spacing { get; set; } = new DevExpress.XtraLayout.Utils.Padding(0);
        public object Tag { get; set; }
        public LayoutGroup Parent { get; internal set; }
        internal LayoutControl ownerControl;
        public LayoutControl Owner => ownerControl ?? Parent?.Owner;
        public string TypeName => GetType().Name;

        /// <summary>
        /// In this stub OnlyInRuntime counts as shown even while the customization window is open,
        /// and OnlyInCustomization never counts as shown; DevExpress switches the two with
        /// customization mode.
        /// </summary>
        internal bool IsShownSelf => (visibility == LayoutVisibility.Always || visibility == LayoutVisibility.OnlyInRuntime) && !(Owner?.HiddenItems.Contains(this) ?? false);

        /// <summary>The item's rectangle in the layout control, from the last layout pass.</summary>
        internal Rectangle screenBounds;

        /// <summary>Scales the designed rectangle and sizes (form auto-scaling).</summary>
        internal void Scale(SizeF f)
        {
            int S(int v, float k) => (int)Math.Round(v * k);
            int x = S(location.X, f.Width), y = S(location.Y, f.Height);
            size = new Size(S(location.X + size.Width, f.Width) - x, S(location.Y + size.Height, f.Height) - y);
            location = new Point(x, y);
            textSize = new Size(S(textSize.Width, f.Width), S(textSize.Height, f.Height));
            MinSize = new Size(S(MinSize.Width, f.Width), S(MinSize.Height, f.Height));
            MaxSize = new Size(S(MaxSize.Width, f.Width), S(MaxSize.Height, f.Height));
        }

        public virtual void BeginInit() { }
        public virtual void EndInit() { Changed(); }

        /// <summary>Lays the owning control out again after a change.</summary>
        protected void Changed() => Owner?.OnItemChanged();

        /// <summary>
        /// This only sets Visibility to Never, so the item keeps its place in its group and is not
        /// added to HiddenItems; DevExpress removes the item from the layout and lists it among the
        /// hidden items of the customization form.
        /// </summary>
        public void HideToCustomization() => Visibility = LayoutVisibility.Never;
        /// <summary>
        /// This only sets Visibility back, so an item listed in HiddenItems stays hidden because
        /// IsShownSelf also checks that list; DevExpress puts the item back into the layout.
        /// </summary>
        public void RestoreFromCustomization() => Visibility = LayoutVisibility.Always;
        public override string ToString() => string.IsNullOrEmpty(Text) ? Name : Text;
    }

    /// <summary>A layout cell holding a control, with its caption beside or above it.</summary>
    public class LayoutControlItem : BaseLayoutItem
    {
        Control control;
        public LayoutControlItem() { }
        public LayoutControlItem(LayoutControl layoutControl, Control control) { Control = control; layoutControl?.Root?.AddItem(this); }
        public Control Control
        {
            get => control;
            set
            {
                control = value;
                var owner = Owner;
                if (value != null && owner != null && value.Parent != owner) owner.Controls.Add(value);
                Changed();
            }
        }
        public ContentAlignment ControlAlignment { get; set; }
        public bool FillControlToClientArea { get; set; } = true;
        public bool TrimClientAreaToControl { get; set; } = true;
        public bool ContentVisible { get; set; } = true;
        public bool ShowInCustomizationForm { get; set; } = true;
    }

    /// <summary>Empty space that keeps its place in the layout.</summary>
    public class EmptySpaceItem : BaseLayoutItem
    {
        public EmptySpaceItem() { TextVisible = false; }
        public EmptySpaceItem(LayoutControlGroup parent) : this() { parent?.AddItem(this); }
    }

    /// <summary>A splitter between items; it keeps its place (items are not resized by dragging here).</summary>
    public class SplitterItem : EmptySpaceItem
    {
        public bool IsVertical { get; set; }
        public bool ResizeMode { get; set; }
        public bool IsCollapsible { get; set; }
    }

    /// <summary>A caption on its own.</summary>
    public class SimpleLabelItem : BaseLayoutItem { }

    /// <summary>A line between items.</summary>
    public class SimpleSeparator : BaseLayoutItem
    {
        public SimpleSeparator() { TextVisible = false; }
    }

    public class LayoutGroupItemCollection : IEnumerable<BaseLayoutItem>, IEnumerable
    {
        readonly LayoutGroup owner; readonly List<BaseLayoutItem> list = new List<BaseLayoutItem>();
        internal LayoutGroupItemCollection(LayoutGroup owner) { this.owner = owner; }
        public int Count => list.Count;
        public BaseLayoutItem this[int index] => list[index];
        public BaseLayoutItem this[string name] => list.Find(i => i.Name == name);
        public void Add(BaseLayoutItem item)
        {
            if (item == null || list.Contains(item)) return;
            item.Parent?.Items.Remove(item);
            list.Add(item); item.Parent = owner;
            if (item is LayoutControlItem li && li.Control != null && owner.Owner != null && li.Control.Parent != owner.Owner) owner.Owner.Controls.Add(li.Control);
            owner.Owner?.OnItemChanged();
        }
        public void AddRange(BaseLayoutItem[] items) { foreach (var i in items) Add(i); }
        public void Remove(BaseLayoutItem item) { if (list.Remove(item)) { if (item.Parent == owner) item.Parent = null; owner.Owner?.OnItemChanged(); } }
        public bool Contains(BaseLayoutItem item) => list.Contains(item);
        public int IndexOf(BaseLayoutItem item) => list.IndexOf(item);
        public void Clear() { foreach (var i in list) i.Parent = null; list.Clear(); owner.Owner?.OnItemChanged(); }
        public IEnumerator<BaseLayoutItem> GetEnumerator() => list.GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => list.GetEnumerator();
    }

    public class LayoutGroupOptionsItemText
    {
        public bool AlignControlsWithHiddenText { get; set; }
        public TextAlignModeGroup TextAlignMode { get; set; }
        public int TextToControlDistance { get; set; } = 5;
    }

    /// <summary>Header buttons of a group.</summary>
    public class HeaderButtonCollection : List<DevExpress.XtraEditors.ButtonPanel.IBaseButton>
    {
        internal Action Changed;
        public new void Add(DevExpress.XtraEditors.ButtonPanel.IBaseButton b) { base.Add(b); Changed?.Invoke(); }
        public new void AddRange(IEnumerable<DevExpress.XtraEditors.ButtonPanel.IBaseButton> items) { base.AddRange(items); Changed?.Invoke(); }
    }

    /// <summary>A group of items: with borders it has a caption header (expand button, header
    /// buttons) and a frame; its items are placed inside it.</summary>
    public class LayoutGroup : BaseLayoutItem
    {
        bool groupBordersVisible = true, expanded = true, expandButtonVisible;
        internal Rectangle headerRect, expandButtonRect;
        internal readonly List<KeyValuePair<Rectangle, DevExpress.XtraEditors.ButtonPanel.IBaseButton>> buttonRects = new List<KeyValuePair<Rectangle, DevExpress.XtraEditors.ButtonPanel.IBaseButton>>();
        internal int headerHeight = -1;

        public LayoutGroup()
        {
            Items = new LayoutGroupItemCollection(this);
            CustomHeaderButtons.Changed = Changed;
        }

        public event EventHandler Shown;
        public event DevExpress.XtraBars.Docking2010.BaseButtonEventHandler CustomButtonClick;
        /// <summary>
        /// Neither this event nor CustomButtonUnchecked is raised in this stub, since header
        /// buttons are drawn and clicked as plain push buttons; DevExpress raises them when a
        /// check-type header button is toggled.
        /// </summary>
        public event DevExpress.XtraBars.Docking2010.BaseButtonEventHandler CustomButtonChecked;
        public event DevExpress.XtraBars.Docking2010.BaseButtonEventHandler CustomButtonUnchecked;
        public event MouseEventHandler MouseUp;
        public event MouseEventHandler MouseDown;
        public event EventHandler ExpandedChanged;
        public event EventHandler ExpandedChanging;

        internal void RaiseShown() => Shown?.Invoke(this, EventArgs.Empty);
        internal void RaiseMouseUp(MouseEventArgs e) => MouseUp?.Invoke(this, e);
        internal void RaiseMouseDown(MouseEventArgs e) => MouseDown?.Invoke(this, e);
        internal void RaiseCustomButtonClick(DevExpress.XtraEditors.ButtonPanel.IBaseButton b) => CustomButtonClick?.Invoke(this, new DevExpress.XtraBars.Docking2010.BaseButtonEventArgs(b));

        public LayoutGroupItemCollection Items { get; }
        public bool GroupBordersVisible { get => groupBordersVisible; set { groupBordersVisible = value; Changed(); } }
        public DefaultBoolean EnableIndentsWithoutBorders { get; set; }
        public bool Expanded
        {
            get => expanded;
            set
            {
                if (expanded == value) return;
                ExpandedChanging?.Invoke(this, EventArgs.Empty);
                expanded = value; Changed();
                ExpandedChanged?.Invoke(this, EventArgs.Empty);
            }
        }
        public bool ExpandButtonVisible { get => expandButtonVisible; set { expandButtonVisible = value; Changed(); } }
        public ExpandButtonMode ExpandButtonMode { get; set; }
        public bool ExpandOnDoubleClick { get; set; }
        public AppearanceObject AppearanceGroup { get; } = new AppearanceObject();
        public LayoutItemImageOptions CaptionImageOptions { get; } = new LayoutItemImageOptions();
        public LayoutItemImageOptions BackgroundImageOptions { get; } = new LayoutItemImageOptions();
        public LayoutItemImageOptions ContentImageOptions { get; } = new LayoutItemImageOptions();
        public HeaderButtonCollection CustomHeaderButtons { get; } = new HeaderButtonCollection();
        public GroupElementLocation HeaderButtonsLocation { get; set; }
        public FlowDirection FlowDirection { get; set; }
        public bool MoveFocusRightToLeft { get; set; }
        public LayoutGroupOptionsItemText OptionsItemText { get; } = new LayoutGroupOptionsItemText();
        public LayoutType DefaultLayoutType { get; set; }
        /// <summary>
        /// Ignored in this stub: every group with borders gets the same plain frame and filled
        /// header in system colours, whereas DevExpress draws each style from the current skin.
        /// </summary>
        public GroupStyle GroupStyle { get; set; }
        public bool AllowDrawBackground { get; set; } = true;
        /// <summary>
        /// Ignored in this stub: no close button is drawn on tab headers, unlike DevExpress, which
        /// shows one on each tab page when this is true.
        /// </summary>
        public bool ShowTabPageCloseButton { get; set; }

        /// <summary>When collapsed, only the header's height counts.</summary>
        public override int Height
        {
            get => !expanded && headerHeight >= 0 ? headerHeight : base.Height;
            set => base.Height = value;
        }

        internal bool ShowsHeader => groupBordersVisible && TextVisible;

        internal virtual bool ChildrenShown(BaseLayoutItem child) => expanded && Visible;

        public LayoutControlItem AddItem() { var i = new LayoutControlItem(); Items.Add(i); return i; }
        public LayoutControlItem AddItem(string text) { var i = new LayoutControlItem { Text = text }; Items.Add(i); return i; }
        public LayoutControlItem AddItem(string text, Control control) { var i = new LayoutControlItem { Text = text }; Items.Add(i); i.Control = control; return i; }
        public BaseLayoutItem AddItem(BaseLayoutItem item) { Items.Add(item); return item; }
        public LayoutControlGroup AddGroup() { var g = new LayoutControlGroup(); Items.Add(g); return g; }
        public LayoutControlGroup AddGroup(string text) { var g = new LayoutControlGroup { Text = text }; Items.Add(g); return g; }
        public TabbedControlGroup AddTabbedGroup() { var t = new TabbedControlGroup(); Items.Add(t); return t; }
        public void Remove(BaseLayoutItem item) => Items.Remove(item);
        public void Clear() => Items.Clear();
    }

    public enum ExpandButtonMode { Normal, Inverted }

    public class LayoutControlGroup : LayoutGroup
    {
        public LayoutControlGroup() { }
    }

    public class TabPageAppearance
    {
        public AppearanceObject Header { get; } = new AppearanceObject();
        public AppearanceObject HeaderActive { get; } = new AppearanceObject();
        public AppearanceObject HeaderHotTracked { get; } = new AppearanceObject();
        public AppearanceObject HeaderDisabled { get; } = new AppearanceObject();
        public AppearanceObject PageClient { get; } = new AppearanceObject();
    }

    public class TabbedGroupPageCollection : IEnumerable<LayoutGroup>, IEnumerable
    {
        readonly TabbedGroup owner; readonly List<LayoutGroup> list = new List<LayoutGroup>();
        internal TabbedGroupPageCollection(TabbedGroup owner) { this.owner = owner; }
        public int Count => list.Count;
        public LayoutGroup this[int index] => list[index];
        public void Add(BaseLayoutItem page)
        {
            if (!(page is LayoutGroup g) || list.Contains(g)) return;
            list.Add(g); g.Parent = owner.PageHost;
            owner.OnPagesChanged();
        }
        public LayoutControlGroup Add() { var g = new LayoutControlGroup(); Add(g); return g; }
        public void AddRange(BaseLayoutItem[] pages) { foreach (var p in pages) Add(p); }
        public void Remove(LayoutGroup page) { if (list.Remove(page)) owner.OnPagesChanged(); }
        public int IndexOf(LayoutGroup page) => list.IndexOf(page);
        public bool Contains(LayoutGroup page) => list.Contains(page);
        public IEnumerator<LayoutGroup> GetEnumerator() => list.GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => list.GetEnumerator();
    }

    /// <summary>Pages of layout groups with tab headers; only the selected page's items show.</summary>
    public class TabbedGroup : BaseLayoutItem
    {
        LayoutGroup selected;
        internal readonly List<KeyValuePair<Rectangle, LayoutGroup>> tabRects = new List<KeyValuePair<Rectangle, LayoutGroup>>();
        internal readonly PageHostGroup PageHost;

        /// <summary>The invisible parent of the pages: shows a page only when it is selected.</summary>
        internal class PageHostGroup : LayoutGroup
        {
            readonly TabbedGroup tabbed;
            public PageHostGroup(TabbedGroup t) { tabbed = t; }
            internal override bool ChildrenShown(BaseLayoutItem child) => tabbed.Visible && child == tabbed.SelectedTabPage;
            internal LayoutControl OwnerOf => tabbed.Owner;
        }

        public TabbedGroup()
        {
            PageHost = new PageHostGroup(this);
            TabPages = new TabbedGroupPageCollection(this);
        }

        public event LayoutTabPageChangedEventHandler SelectedPageChanged;
        public event LayoutTabPageChangingEventHandler SelectedPageChanging;

        public TabbedGroupPageCollection TabPages { get; }
        public TabPageAppearance AppearanceTabPage { get; } = new TabPageAppearance();
        public bool HeaderAutoFill { get; set; }
        public DefaultBoolean ShowTabHeader { get; set; }
        /// <summary>
        /// Ignored in this stub: tab headers are always laid out in a row along the top, while
        /// DevExpress can place them on any side of the group.
        /// </summary>
        public Locations HeaderLocation { get; set; }
        /// <summary>
        /// Ignored in this stub: headers stay in one row and can run past the group's right edge
        /// when HeaderAutoFill is false, whereas DevExpress wraps them into several rows.
        /// </summary>
        public bool MultiLine { get; set; }

        public LayoutGroup SelectedTabPage
        {
            get => selected ?? (TabPages.Count > 0 ? TabPages[0] : null);
            set
            {
                if (value == null || selected == value || !TabPages.Contains(value)) return;
                var prev = SelectedTabPage;
                var changing = new LayoutTabPageChangingEventArgs(prev, value);
                SelectedPageChanging?.Invoke(this, changing);
                if (changing.Cancel) return;
                selected = value;
                Changed();
                SelectedPageChanged?.Invoke(this, new LayoutTabPageChangedEventArgs(prev, value));
                if (Owner != null && Owner.IsArranged) value.RaiseShown();
            }
        }

        public int SelectedTabPageIndex
        {
            get => SelectedTabPage == null ? -1 : TabPages.IndexOf(SelectedTabPage);
            set { if (value >= 0 && value < TabPages.Count) SelectedTabPage = TabPages[value]; }
        }

        public LayoutControlGroup AddTabPage() => TabPages.Add();
        public LayoutControlGroup AddTabPage(string text) { var g = TabPages.Add(); g.Text = text; return g; }

        internal void OnPagesChanged()
        {
            if (selected != null && !TabPages.Contains(selected)) selected = null;
            Changed();
        }
    }

    public class TabbedControlGroup : TabbedGroup
    {
        public TabbedControlGroup() { }
    }

    public class LayoutTabPageChangedEventArgs : EventArgs
    {
        public LayoutTabPageChangedEventArgs(LayoutGroup prev, LayoutGroup page) { PrevPage = prev; Page = page; }
        public LayoutGroup PrevPage { get; }
        public LayoutGroup Page { get; }
    }
    public delegate void LayoutTabPageChangedEventHandler(object sender, LayoutTabPageChangedEventArgs e);
    public class LayoutTabPageChangingEventArgs : CancelEventArgs
    {
        public LayoutTabPageChangingEventArgs(LayoutGroup prev, LayoutGroup page) { PrevPage = prev; Page = page; }
        public LayoutGroup PrevPage { get; }
        public LayoutGroup Page { get; }
    }
    public delegate void LayoutTabPageChangingEventHandler(object sender, LayoutTabPageChangingEventArgs e);

    public class HiddenItemsCollection : IEnumerable<BaseLayoutItem>, IEnumerable
    {
        readonly LayoutControl owner; readonly List<BaseLayoutItem> list = new List<BaseLayoutItem>();
        internal HiddenItemsCollection(LayoutControl owner) { this.owner = owner; }
        public int Count => list.Count;
        public BaseLayoutItem this[int index] => list[index];
        public void Add(BaseLayoutItem item) { if (item == null || list.Contains(item)) return; list.Add(item); item.ownerControl = owner; if (item is LayoutControlItem li && li.Control != null && li.Control.Parent != owner) owner.Controls.Add(li.Control); owner.OnItemChanged(); }
        public void AddRange(BaseLayoutItem[] items) { foreach (var i in items) Add(i); }
        public void Remove(BaseLayoutItem item) { if (list.Remove(item)) owner.OnItemChanged(); }
        public bool Contains(BaseLayoutItem item) => list.Contains(item);
        public IEnumerator<BaseLayoutItem> GetEnumerator() => list.GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => list.GetEnumerator();
    }

    public class OptionsView
    {
        public bool RightToLeftMirroringApplied { get; set; }
        public bool FitControlsToDisplayAreaHeight { get; set; }
        public bool FitControlsToDisplayAreaWidth { get; set; } = true;
        public bool EnableIndentsInGroupsWithoutBorders { get; set; }
        public bool AlwaysScrollActiveControlIntoView { get; set; } = true;
        public bool UseDefaultDragAndDropRendering { get; set; } = true;
        public bool AllowItemSkinning { get; set; } = true;
        public bool DrawItemBorders { get; set; }
        public bool ShareLookAndFeelWithChildren { get; set; } = true;
        public bool UseParentAutoScaleFactor { get; set; }
        public bool HighlightFocusedItem { get; set; }
        public bool IsReadOnly { get; set; }
    }

    public class OptionsPrintControl
    {
        public AppearanceObject AppearanceGroupCaption { get; } = new AppearanceObject();
        public AppearanceObject AppearanceItemCaption { get; } = new AppearanceObject();
        public bool OldPrinting { get; set; }
    }

    public class LayoutAppearanceCollection
    {
        public AppearanceObject DisabledLayoutGroupCaption { get; } = new AppearanceObject();
        public AppearanceObject DisabledLayoutItem { get; } = new AppearanceObject();
        public AppearanceObject Control { get; } = new AppearanceObject();
        public AppearanceObject ControlFocused { get; } = new AppearanceObject();
        public AppearanceObject ControlDisabled { get; } = new AppearanceObject();
        public AppearanceObject ControlReadOnly { get; } = new AppearanceObject();
        public AppearanceObject ControlDropDown { get; } = new AppearanceObject();
        public AppearanceObject ControlDropDownHeader { get; } = new AppearanceObject();
    }

    public class OptionsCustomizationForm
    {
        public Rectangle? DesignTimeCustomizationFormPositionAndSize { get; set; }
        public bool ShowPropertyGrid { get; set; }
        public CustomizationPage DefaultPage { get; set; }
        public bool ShowLayoutTreeView { get; set; } = true;
        public bool EnableUndoManager { get; set; } = true;
    }

    public class OptionsFocus
    {
        /// <summary>
        /// Has no effect in this stub: controls keep whatever tab order they were given, whereas
        /// DevExpress assigns tab indexes from the items' positions in the layout when this is
        /// true.
        /// </summary>
        public bool EnableAutoTabOrder { get; set; } = true;
        public bool MoveFocusRightToLeft { get; set; }
        public bool AllowFocusGroups { get; set; } = true;
        public bool AllowFocusTabbedGroups { get; set; } = true;
        public bool AllowFocusControlOnLabelClick { get; set; }
    }

    /// <summary>A container that places each item's control at the item's location and size,
    /// with its caption; group frames and tab headers are drawn, hidden items hide their control.</summary>
    public class LayoutControl : ScrollableControl, ISupportInitialize
    {
        LayoutControlGroup root;
        int initCount, updateCount;
        bool pending, arranging, arrangedOnce;
        readonly List<Action<Graphics>> painters = new List<Action<Graphics>>();
        readonly List<LayoutGroup> shownGroups = new List<LayoutGroup>();
        readonly List<BaseLayoutItem> shownItems = new List<BaseLayoutItem>();
        readonly List<TabbedGroup> shownTabs = new List<TabbedGroup>();
        readonly HashSet<Control> hiddenByLayout = new HashSet<Control>();
        readonly HashSet<Control> disabledByLayout = new HashSet<Control>();

        public LayoutControl()
        {
            HiddenItems = new HiddenItemsCollection(this);
            SetStyle(ControlStyles.OptimizedDoubleBuffer | ControlStyles.ResizeRedraw | ControlStyles.AllPaintingInWmPaint | ControlStyles.UserPaint, true);
            AutoScroll = true;
            Root = new LayoutControlGroup { Name = "Root", GroupBordersVisible = false, TextVisible = false };
        }

        public LayoutControl(bool createDefaultRoot) : this() { }

        public event EventHandler HideCustomization;
        public event EventHandler ShowCustomization;
        public event EventHandler ItemAdded;
        public event EventHandler Changed;

        public LayoutControlGroup Root
        {
            get => root;
            set
            {
                if (root != null) root.ownerControl = null;
                root = value;
                if (root != null)
                {
                    root.ownerControl = this;
                    foreach (var li in AllItems(root).OfType<LayoutControlItem>())
                        if (li.Control != null && li.Control.Parent != this) Controls.Add(li.Control);
                }
                OnItemChanged();
            }
        }

        public HiddenItemsCollection HiddenItems { get; }
        /// <summary>Every item of the layout, groups included.</summary>
        public List<BaseLayoutItem> Items => AllItems(root).Concat(HiddenItems).Distinct().ToList();
        public OptionsView OptionsView { get; } = new OptionsView();
        public OptionsPrintControl OptionsPrint { get; } = new OptionsPrintControl();
        public LayoutAppearanceCollection Appearance { get; } = new LayoutAppearanceCollection();
        public OptionsCustomizationForm OptionsCustomizationForm { get; } = new OptionsCustomizationForm();
        public OptionsFocus OptionsFocus { get; } = new OptionsFocus();
        public bool AllowCustomization { get; set; } = true;
        public bool AllowCustomizationMenu { get; set; } = true;
        public object StyleController { get; set; }
        public object MenuManager { get; set; }
        public object Images { get; set; }
        public bool IsUpdateLocked => updateCount > 0 || initCount > 0;
        internal bool IsArranged => arrangedOnce;

        public void BeginInit() => initCount++;
        public void EndInit() { if (initCount > 0) initCount--; if (initCount == 0) Arrange(); }
        public void BeginUpdate() => updateCount++;
        public void EndUpdate() { if (updateCount > 0) updateCount--; if (updateCount == 0) Arrange(); }
        public void Refresh(bool a, bool b) => Arrange();
        public void BestFit() => Arrange();
        Form customizationForm;
        public bool IsCustomizationMode => customizationForm != null;

        /// <summary>A window listing the layout's items: a check shows or hides each one. Closing it
        /// raises HideCustomization.</summary>
        public void ShowCustomizationForm()
        {
            // Unlike the DevExpress customization form, this window offers no dragging of items
            // into new places or groups, so only each item's visibility can be changed from it.
            if (customizationForm != null) { customizationForm.Activate(); return; }
            var list = new CheckedListBox { Dock = DockStyle.Fill, CheckOnClick = true, IntegralHeight = false };
            var items = Items.Where(i => i != root && !(i is EmptySpaceItem)).ToList();
            foreach (var i in items) list.Items.Add(new ItemEntry(i), i.IsShownSelf);
            list.ItemCheck += (s, e) =>
            {
                var item = ((ItemEntry)list.Items[e.Index]).Item;
                if (e.NewValue == CheckState.Checked) { HiddenItems.Remove(item); item.Visibility = LayoutVisibility.Always; }
                else item.Visibility = LayoutVisibility.Never;
            };
            customizationForm = new Form { Text = "Customization", FormBorderStyle = FormBorderStyle.SizableToolWindow, ShowInTaskbar = false, StartPosition = FormStartPosition.CenterParent, Size = new Size(260, 420), RightToLeft = RightToLeft, Owner = FindForm() };
            customizationForm.Controls.Add(list);
            customizationForm.FormClosed += (s, e) => { customizationForm = null; HideCustomization?.Invoke(this, EventArgs.Empty); };
            ShowCustomization?.Invoke(this, EventArgs.Empty);
            customizationForm.Show();
        }

        public void HideCustomizationForm() => customizationForm?.Close();

        class ItemEntry
        {
            public ItemEntry(BaseLayoutItem item) { Item = item; }
            public BaseLayoutItem Item { get; }
            public override string ToString() => string.IsNullOrEmpty(Item.Text) ? Item.Name : Item.Text;
        }

        /// <summary>Writes each item's place, size, visibility, expanded state and selected tab.</summary>
        public void SaveLayoutToStream(System.IO.Stream stream)
        {
            // The XML written here is this stub's own flat list of Item elements, not the format
            // DevExpress writes, so a file saved by one cannot be restored by the other.
            var doc = new System.Xml.XmlDocument();
            var top = doc.AppendChild(doc.CreateElement("Layout"));
            foreach (var i in Items)
            {
                if (string.IsNullOrEmpty(i.Name)) continue;
                var e = (System.Xml.XmlElement)top.AppendChild(doc.CreateElement("Item"));
                e.SetAttribute("Name", i.Name);
                e.SetAttribute("X", i.Location.X.ToString()); e.SetAttribute("Y", i.Location.Y.ToString());
                e.SetAttribute("Width", i.Size.Width.ToString()); e.SetAttribute("Height", i.Size.Height.ToString());
                e.SetAttribute("Visibility", i.Visibility.ToString());
                e.SetAttribute("Hidden", HiddenItems.Contains(i).ToString());
                if (i is LayoutGroup g) e.SetAttribute("Expanded", g.Expanded.ToString());
                if (i is TabbedGroup t) e.SetAttribute("SelectedTabPageIndex", t.SelectedTabPageIndex.ToString());
            }
            doc.Save(stream);
        }

        /// <summary>Puts back what SaveLayoutToStream wrote; items are found by name.</summary>
        public void RestoreLayoutFromStream(System.IO.Stream stream)
        {
            // Only geometry, visibility, expanded state and selected tab are put back onto items
            // that already exist; the group holding each item is left as it is, whereas a
            // DevExpress saved layout also restores which group holds each item.
            var doc = new System.Xml.XmlDocument();
            try { doc.Load(stream); } catch (System.Xml.XmlException) { return; }
            var byName = Items.Where(i => !string.IsNullOrEmpty(i.Name)).GroupBy(i => i.Name).ToDictionary(g => g.Key, g => g.First());
            BeginUpdate();
            try
            {
                foreach (System.Xml.XmlElement e in doc.SelectNodes("/Layout/Item"))
                {
                    if (!byName.TryGetValue(e.GetAttribute("Name"), out var i)) continue;
                    int.TryParse(e.GetAttribute("X"), out int x); int.TryParse(e.GetAttribute("Y"), out int y);
                    int.TryParse(e.GetAttribute("Width"), out int w); int.TryParse(e.GetAttribute("Height"), out int h);
                    if (w > 0 && h > 0) { i.Location = new Point(x, y); i.Size = new Size(w, h); }
                    if (Enum.TryParse(e.GetAttribute("Visibility"), out LayoutVisibility v)) i.Visibility = v;
                    if (bool.TryParse(e.GetAttribute("Hidden"), out bool hidden)) { if (hidden) HiddenItems.Add(i); else HiddenItems.Remove(i); }
                    if (i is LayoutGroup g && bool.TryParse(e.GetAttribute("Expanded"), out bool ex)) g.Expanded = ex;
                    if (i is TabbedGroup t && int.TryParse(e.GetAttribute("SelectedTabPageIndex"), out int ti)) t.SelectedTabPageIndex = ti;
                }
            }
            finally { EndUpdate(); }
        }

        public void SaveLayoutToXml(string path) { using (var f = System.IO.File.Create(path)) SaveLayoutToStream(f); }
        public void RestoreLayoutFromXml(string path) { using (var f = System.IO.File.OpenRead(path)) RestoreLayoutFromStream(f); }
        public LayoutControlItem GetItemByControl(Control control) => Items.OfType<LayoutControlItem>().FirstOrDefault(i => i.Control == control);

        internal void OnItemChanged()
        {
            if (arranging) return;
            if (initCount > 0 || updateCount > 0) { pending = true; return; }
            Arrange();
            Changed?.Invoke(this, EventArgs.Empty);
        }

        static IEnumerable<BaseLayoutItem> AllItems(BaseLayoutItem item)
        {
            if (item == null) yield break;
            yield return item;
            if (item is LayoutGroup g) foreach (var c in g.Items.ToList()) foreach (var x in AllItems(c)) yield return x;
            if (item is TabbedGroup t) foreach (var p in t.TabPages.ToList()) foreach (var x in AllItems(p)) yield return x;
        }

        protected override void OnControlAdded(ControlEventArgs e)
        {
            base.OnControlAdded(e);
            if (initCount == 0 && updateCount == 0 && arrangedOnce) Arrange();
        }

        protected override void OnLayout(LayoutEventArgs e)
        {
            base.OnLayout(e);
            if (pending && initCount == 0 && updateCount == 0) Arrange();
        }

        protected override void OnHandleCreated(EventArgs e)
        {
            base.OnHandleCreated(e);
            Arrange();
        }

        protected override void OnRightToLeftChanged(EventArgs e) { base.OnRightToLeftChanged(e); OnItemChanged(); }
        protected override void OnResize(EventArgs e) { base.OnResize(e); if (root != null && arrangedOnce) Arrange(); }
        protected override void OnFontChanged(EventArgs e) { base.OnFontChanged(e); OnItemChanged(); }

        /// <summary>Places every control at its item's rectangle and records what to draw.</summary>
        public void Arrange()
        {
            if (arranging || root == null || initCount > 0 || updateCount > 0) { pending = true; return; }
            arranging = true;
            try
            {
                pending = false;
                painters.Clear(); shownGroups.Clear(); shownItems.Clear(); shownTabs.Clear();
                var placed = new HashSet<Control>();
                var scroll = AutoScrollPosition;
                var rootSize = root.Size.IsEmpty ? ClientSize : new Size(Math.Max(root.Size.Width, ClientSize.Width), Math.Max(root.Size.Height, ClientSize.Height));
                SuspendLayout();
                ArrangeItem(root, new Rectangle(scroll, rootSize), true, true, placed);
                foreach (var item in Items.OfType<LayoutControlItem>())
                    if (item.Control != null && !placed.Contains(item.Control)) HideControl(item.Control);
                AutoScrollMinSize = root.Size;
                ResumeLayout(false);
                bool first = !arrangedOnce;
                arrangedOnce = true;
                if (first)
                    foreach (var t in shownTabs) t.SelectedTabPage?.RaiseShown();
            }
            finally { arranging = false; }
            Invalidate();
        }

        void HideControl(Control c)
        {
            if (hiddenByLayout.Add(c)) c.Visible = false;
        }

        void ShowControl(Control c, Rectangle r, bool enabled)
        {
            if (c.Parent != this && c.Parent != null && !(c.Parent is LayoutControl)) { }
            if (c.Bounds != r) c.Bounds = r;
            if (hiddenByLayout.Remove(c)) c.Visible = true;
            if (!enabled) { if (disabledByLayout.Add(c)) c.Enabled = false; }
            else if (disabledByLayout.Remove(c)) c.Enabled = true;
        }

        bool Rtl => RightToLeft == RightToLeft.Yes;

        void ArrangeItem(BaseLayoutItem item, Rectangle r, bool shown, bool enabled, HashSet<Control> placed)
        {
            shown = shown && item.IsShownSelf;
            enabled = enabled && item.Enabled;
            item.screenBounds = shown ? r : Rectangle.Empty;
            if (!shown)
            {
                foreach (var li in AllItems(item).OfType<LayoutControlItem>()) if (li.Control != null && !placed.Contains(li.Control)) HideControl(li.Control);
                return;
            }
            shownItems.Add(item);
            switch (item)
            {
                case LayoutControlItem li: ArrangeControlItem(li, r, enabled, placed); break;
                case TabbedGroup tg: ArrangeTabbed(tg, r, enabled, placed); break;
                case LayoutGroup g: ArrangeGroup(g, r, enabled, placed); break;
                case SimpleSeparator _:
                    painters.Add(gr => { using (var p = new Pen(SystemColors.ControlDark)) { if (r.Width >= r.Height) gr.DrawLine(p, r.Left + 2, r.Top + r.Height / 2, r.Right - 2, r.Top + r.Height / 2); else gr.DrawLine(p, r.Left + r.Width / 2, r.Top + 2, r.Left + r.Width / 2, r.Bottom - 2); } });
                    break;
                case SplitterItem _: break;
                case EmptySpaceItem es:
                    if (es.TextVisible && !string.IsNullOrEmpty(es.Text)) AddText(es, r, enabled);
                    break;
                default:
                    if (item.TextVisible) AddText(item, Rectangle.Inflate(r, -2, -2), enabled);
                    break;
            }
        }

        void AddText(BaseLayoutItem item, Rectangle r, bool enabled)
        {
            string text = item.Text;
            if (string.IsNullOrEmpty(text) || r.Width <= 0 || r.Height <= 0) return;
            var app = item.AppearanceItemCaption;
            var font = app.GetFont(Font);
            var color = !enabled ? SystemColors.GrayText : app.Options.UseForeColor && !app.ForeColor.IsEmpty ? app.ForeColor : ForeColor;
            var flags = TextFormatFlags.VerticalCenter | TextFormatFlags.EndEllipsis | TextFormatFlags.SingleLine;
            var h = app.Options.UseTextOptions ? app.TextOptions.HAlignment : HorzAlignment.Default;
            if (h == HorzAlignment.Center) flags |= TextFormatFlags.HorizontalCenter;
            else if ((h == HorzAlignment.Far) != Rtl) flags |= TextFormatFlags.Right;
            if (Rtl) flags |= TextFormatFlags.RightToLeft;
            painters.Add(g => TextRenderer.DrawText(g, text, font, r, color, flags));
        }

        void ArrangeControlItem(LayoutControlItem li, Rectangle r, bool enabled, HashSet<Control> placed)
        {
            var pad = li.Padding ?? new DevExpress.XtraLayout.Utils.Padding(2);
            var inner = new Rectangle(r.X + pad.Left, r.Y + pad.Top, Math.Max(0, r.Width - pad.Width), Math.Max(0, r.Height - pad.Height));
            var controlRect = inner;
            if (li.TextVisible)
            {
                var ts = li.TextSize;
                if (ts.Width <= 0 || ts.Height <= 0 || li.TextAlignMode == TextAlignModeItem.AutoSize)
                {
                    var measured = TextRenderer.MeasureText(li.Text ?? "", li.AppearanceItemCaption.GetFont(Font));
                    ts = new Size(li.TextAlignMode == TextAlignModeItem.AutoSize || ts.Width <= 0 ? measured.Width : ts.Width, ts.Height <= 0 ? measured.Height : ts.Height);
                }
                int d = li.TextToControlDistance;
                var loc = li.TextLocation;
                if (loc == Locations.Default) loc = Locations.Left;
                if (Rtl && loc == Locations.Left) loc = Locations.Right;
                else if (Rtl && loc == Locations.Right) loc = Locations.Left;
                Rectangle textRect;
                switch (loc)
                {
                    case Locations.Top:
                        textRect = new Rectangle(inner.X, inner.Y, inner.Width, ts.Height);
                        controlRect = new Rectangle(inner.X, inner.Y + ts.Height + d, inner.Width, Math.Max(0, inner.Height - ts.Height - d));
                        break;
                    case Locations.Bottom:
                        textRect = new Rectangle(inner.X, inner.Bottom - ts.Height, inner.Width, ts.Height);
                        controlRect = new Rectangle(inner.X, inner.Y, inner.Width, Math.Max(0, inner.Height - ts.Height - d));
                        break;
                    case Locations.Right:
                        textRect = new Rectangle(inner.Right - ts.Width, inner.Y, ts.Width, inner.Height);
                        controlRect = new Rectangle(inner.X, inner.Y, Math.Max(0, inner.Width - ts.Width - d), inner.Height);
                        break;
                    default:
                        textRect = new Rectangle(inner.X, inner.Y, ts.Width, inner.Height);
                        controlRect = new Rectangle(inner.X + ts.Width + d, inner.Y, Math.Max(0, inner.Width - ts.Width - d), inner.Height);
                        break;
                }
                AddText(li, textRect, enabled);
            }
            var c = li.Control;
            if (c == null) return;
            if (c.Parent == null) Controls.Add(c);
            placed.Add(c);
            // An editor that keeps its own height (a one-line text box) is centred vertically.
            if (c is TextBoxBase tb && !tb.Multiline || c is ComboBox)
            {
                int h = c.Height;
                if (h < controlRect.Height) controlRect = new Rectangle(controlRect.X, controlRect.Y + (controlRect.Height - h) / 2, controlRect.Width, h);
            }
            ShowControl(c, controlRect, enabled);
        }

        /// <summary>The client area of a group laid out in rectangle r: the insets come from the
        /// designed sizes (children's rectangles centred horizontally in the group, what is left at
        /// the top is the header).</summary>
        static Rectangle ClientOf(Rectangle r, Size designed, IEnumerable<BaseLayoutItem> children, bool hasHeader, out int headerHeight)
            => ClientOf(r, designed, children, hasHeader, Locations.Top, out headerHeight);

        /// <summary>As above, with the header on the given side of the group.</summary>
        static Rectangle ClientOf(Rectangle r, Size designed, IEnumerable<BaseLayoutItem> children, bool hasHeader, Locations side, out int headerHeight)
        {
            int w = 0, h = 0;
            foreach (var c in children) { w = Math.Max(w, c.Location.X + c.Size.Width); h = Math.Max(h, c.Location.Y + c.Size.Height); }
            if (designed.IsEmpty) designed = r.Size;
            bool across = side == Locations.Left || side == Locations.Right;
            // the inset on the sides without header; the header takes what is left on its side
            int inset = across ? (h > 0 ? Math.Max(0, (designed.Height - h) / 2) : (hasHeader ? 7 : 0))
                               : (w > 0 ? Math.Max(0, (designed.Width - w) / 2) : (hasHeader ? 7 : 0));
            int head = !hasHeader ? inset : across ? (w > 0 ? Math.Max(0, designed.Width - w - inset) : 24) : (h > 0 ? Math.Max(0, designed.Height - h - inset) : 24);
            headerHeight = head;
            int left = side == Locations.Left ? head : inset, right = side == Locations.Right ? head : inset;
            int top = !across && side != Locations.Bottom ? head : inset, bottom = side == Locations.Bottom ? head : inset;
            return new Rectangle(r.X + left, r.Y + top, Math.Max(0, r.Width - left - right), Math.Max(0, r.Height - top - bottom));
        }

        /// <summary>Whether an item may grow along an axis when its group gets more room.</summary>
        static bool Growable(BaseLayoutItem item, bool vertical)
        {
            if (!item.IsShownSelf) return true;
            if (item.SizeConstraintsType == SizeConstraintsType.Custom && (vertical ? item.MaxSize.Height : item.MaxSize.Width) > 0) return false;
            switch (item)
            {
                case LayoutGroup g: return g.Items.Count == 0 || g.Items.Any(c => c.IsShownSelf && Growable(c, vertical));
                case TabbedGroup t: return t.TabPages.Any(p => Growable(p, vertical));
                case EmptySpaceItem _: return true;
                case LayoutControlItem li: return !vertical || item.Size.Height > 40 || (li.Control is TextBoxBase tb && tb.Multiline);
                default: return !vertical;
            }
        }

        /// <summary>Maps the children's designed edges along one axis to a larger extent: the extra
        /// room goes to the bands that every child crossing them can grow into.</summary>
        static Func<int, int> EdgeMap(IList<BaseLayoutItem> children, bool vertical, int actual)
        {
            var edges = new SortedSet<int> { 0 };
            foreach (var c in children) { int a = vertical ? c.Location.Y : c.Location.X, b = a + (vertical ? c.Size.Height : c.Size.Width); edges.Add(a); edges.Add(b); }
            var list = edges.ToList();
            int designed = list[list.Count - 1];
            int extra = actual - designed;
            if (extra <= 0 || list.Count < 2) return v => v;
            var growBand = new bool[list.Count - 1];
            int growTotal = 0;
            for (int i = 0; i < growBand.Length; i++)
            {
                int a = list[i], b = list[i + 1];
                bool grow = true, any = false;
                foreach (var c in children)
                {
                    int ca = vertical ? c.Location.Y : c.Location.X, cb = ca + (vertical ? c.Size.Height : c.Size.Width);
                    if (ca < b && cb > a) { any = true; if (!Growable(c, vertical)) { grow = false; break; } }
                }
                growBand[i] = grow && any;
                if (growBand[i]) growTotal += b - a;
            }
            if (growTotal == 0) return v => v;
            var map = new Dictionary<int, int> { [list[0]] = list[0] };
            int pos = list[0], given = 0;
            for (int i = 0; i < growBand.Length; i++)
            {
                int len = list[i + 1] - list[i];
                int add = 0;
                if (growBand[i]) { add = (int)((long)extra * len / growTotal); given += add; }
                if (i == growBand.Length - 1) add += extra - given > 0 && growBand.Any(x => x) ? extra - given : 0;
                pos += len + add;
                map[list[i + 1]] = pos;
            }
            return v => map.TryGetValue(v, out int m) ? m : v;
        }

        /// <summary>The rectangles of a group's children inside its actual client area.</summary>
        static List<KeyValuePair<BaseLayoutItem, Rectangle>> PlaceChildren(IList<BaseLayoutItem> children, Rectangle client)
        {
            var fx = EdgeMap(children, false, client.Width);
            var fy = EdgeMap(children, true, client.Height);
            var result = new List<KeyValuePair<BaseLayoutItem, Rectangle>>();
            foreach (var c in children)
            {
                int x1 = fx(c.Location.X), x2 = fx(c.Location.X + c.Size.Width), y1 = fy(c.Location.Y), y2 = fy(c.Location.Y + c.Size.Height);
                result.Add(new KeyValuePair<BaseLayoutItem, Rectangle>(c, new Rectangle(client.X + x1, client.Y + y1, x2 - x1, y2 - y1)));
            }
            return result;
        }

        void ArrangeGroup(LayoutGroup g, Rectangle r, bool enabled, HashSet<Control> placed)
        {
            shownGroups.Add(g);
            var side = g.TextLocation == Locations.Default ? Locations.Top : g.TextLocation;
            var client = ClientOf(r, g.Size, g.Items, g.ShowsHeader, side, out int header);
            bool showHeader = g.ShowsHeader;
            g.headerHeight = showHeader ? Math.Max(header, 20) : 0;
            g.buttonRects.Clear();
            g.headerRect = g.expandButtonRect = Rectangle.Empty;
            var outer = g.Expanded ? r : new Rectangle(r.X, r.Y, r.Width, Math.Max(g.headerHeight, 1));
            if (g.GroupBordersVisible)
            {
                if (showHeader)
                {
                    int hh = Math.Max(Math.Min(header, 32), 20);
                    var hr = side == Locations.Left ? new Rectangle(r.X, r.Y, header, r.Height)
                           : side == Locations.Right ? new Rectangle(r.Right - header, r.Y, header, r.Height)
                           : side == Locations.Bottom ? new Rectangle(r.X, r.Bottom - hh, r.Width, hh)
                           : new Rectangle(r.X, r.Y, r.Width, hh);
                    g.headerRect = hr;
                    PaintHeader(g, hr, enabled);
                }
                painters.Add(gr => { using (var p = new Pen(SystemColors.ControlDark)) gr.DrawRectangle(p, outer.X, outer.Y, Math.Max(0, outer.Width - 1), Math.Max(0, outer.Height - 1)); });
            }
            bool childrenShown = g.Expanded;
            foreach (var kv in PlaceChildren(g.Items.ToList(), client))
                ArrangeItem(kv.Key, kv.Value, childrenShown, enabled, placed);
        }

        void PaintHeader(LayoutGroup g, Rectangle hr, bool enabled)
        {
            bool rtl = Rtl;
            var back = g.AppearanceGroup.Options.UseBackColor ? g.AppearanceGroup.BackColor : SystemColors.ControlLight;
            painters.Add(gr => { using (var b = new SolidBrush(back)) gr.FillRectangle(b, hr); });
            int x = rtl ? hr.Right - 4 : hr.X + 4;
            int bh = Math.Min(18, hr.Height - 4);
            int by = hr.Y + (hr.Height - bh) / 2;
            Rectangle Take(int width)
            {
                var rc = rtl ? new Rectangle(x - width, by, width, bh) : new Rectangle(x, by, width, bh);
                x = rtl ? x - width - 4 : x + width + 4;
                return rc;
            }
            if (g.ExpandButtonVisible)
            {
                var er = Take(bh);
                g.expandButtonRect = er;
                string sign = g.Expanded ? "\u2212" : "+";
                painters.Add(gr => { ControlPaint.DrawButton(gr, er, ButtonState.Normal); TextRenderer.DrawText(gr, sign, Font, er, ForeColor, TextFormatFlags.HorizontalCenter | TextFormatFlags.VerticalCenter); });
            }
            if (g.HeaderButtonsLocation == GroupElementLocation.BeforeText) AddHeaderButtons(g, Take);
            string text = g.Text;
            var font = g.AppearanceGroup.GetFont(Font);
            int tw = TextRenderer.MeasureText(text ?? "", font).Width + 4;
            var trc = Take(tw);
            var textRect = new Rectangle(trc.X, hr.Y, trc.Width, hr.Height);
            if (g.HeaderButtonsLocation != GroupElementLocation.BeforeText) AddHeaderButtons(g, Take);
            var color = enabled ? (g.AppearanceGroup.Options.UseForeColor ? g.AppearanceGroup.ForeColor : ForeColor) : SystemColors.GrayText;
            painters.Add(gr => TextRenderer.DrawText(gr, text ?? "", font, textRect, color, TextFormatFlags.VerticalCenter | TextFormatFlags.SingleLine | (rtl ? TextFormatFlags.RightToLeft | TextFormatFlags.Right : 0)));
        }

        void AddHeaderButtons(LayoutGroup g, Func<int, Rectangle> take)
        {
            foreach (var b in g.CustomHeaderButtons)
            {
                if (!b.Visible) continue;
                string caption = ButtonCaption(b);
                int w = Math.Max(20, TextRenderer.MeasureText(caption, Font).Width + 8);
                var br = take(w);
                g.buttonRects.Add(new KeyValuePair<Rectangle, DevExpress.XtraEditors.ButtonPanel.IBaseButton>(br, b));
                painters.Add(gr => { ControlPaint.DrawButton(gr, br, ButtonState.Normal); TextRenderer.DrawText(gr, caption, Font, br, ForeColor, TextFormatFlags.HorizontalCenter | TextFormatFlags.VerticalCenter); });
            }
        }

        static string ButtonCaption(DevExpress.XtraEditors.ButtonPanel.IBaseButton button) => button?.Properties?.Caption ?? "";

        void ArrangeTabbed(TabbedGroup t, Rectangle r, bool enabled, HashSet<Control> placed)
        {
            shownTabs.Add(t);
            t.tabRects.Clear();
            var sel = t.SelectedTabPage;
            var client = ClientOf(r, t.Size, t.TabPages.Cast<BaseLayoutItem>().Take(1), true, out int header);
            var headerRect = new Rectangle(r.X, r.Y, r.Width, Math.Max(header - 2, 20));
            painters.Add(gr => { using (var p = new Pen(SystemColors.ControlDark)) gr.DrawRectangle(p, r.X, headerRect.Bottom, Math.Max(0, r.Width - 1), Math.Max(0, r.Bottom - headerRect.Bottom - 1)); });
            if (t.ShowTabHeader != DefaultBoolean.False)
            {
                bool rtl = Rtl;
                int x = rtl ? headerRect.Right : headerRect.X;
                var visiblePages = t.TabPages.Where(p => p.IsShownSelf).ToList();
                foreach (var page in visiblePages)
                {
                    var font = page == sel ? new Font(Font, FontStyle.Bold) : Font;
                    int w = t.HeaderAutoFill && visiblePages.Count > 0 ? r.Width / visiblePages.Count : TextRenderer.MeasureText(page.Text ?? "", font).Width + 16;
                    var tr = new Rectangle(rtl ? x - w : x, headerRect.Y + (page == sel ? 0 : 2), w, headerRect.Height - (page == sel ? 0 : 2));
                    x = rtl ? x - w : x + w;
                    t.tabRects.Add(new KeyValuePair<Rectangle, LayoutGroup>(tr, page));
                    string text = page.Text;
                    bool isSel = page == sel;
                    painters.Add(gr =>
                    {
                        using (var b = new SolidBrush(isSel ? SystemColors.Window : SystemColors.Control)) gr.FillRectangle(b, tr);
                        using (var p = new Pen(SystemColors.ControlDark)) gr.DrawRectangle(p, tr.X, tr.Y, tr.Width - 1, tr.Height);
                        TextRenderer.DrawText(gr, text ?? "", font, tr, enabled ? ForeColor : SystemColors.GrayText, TextFormatFlags.HorizontalCenter | TextFormatFlags.VerticalCenter | TextFormatFlags.SingleLine);
                    });
                }
            }
            foreach (var page in t.TabPages)
            {
                var pr = new Rectangle(client.X + page.Location.X, client.Y + page.Location.Y, Math.Max(page.Size.Width, client.Width - page.Location.X), Math.Max(page.Size.Height, client.Height - page.Location.Y));
                ArrangeItem(page, pr, page == sel, enabled, placed);
            }
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            foreach (var p in painters.ToList()) p(e.Graphics);
        }

        /// <summary>Form auto-scaling (font or DPI) scales the items as it scales controls.</summary>
        protected override void ScaleControl(SizeF factor, BoundsSpecified specified)
        {
            base.ScaleControl(factor, specified);
            if (Math.Abs(factor.Width - 1) < 0.001 && Math.Abs(factor.Height - 1) < 0.001) return;
            BeginUpdate();
            try { foreach (var item in Items) item.Scale(factor); }
            finally { EndUpdate(); }
        }

        protected override void OnScroll(ScrollEventArgs se) { base.OnScroll(se); Arrange(); }
        protected override void OnMouseWheel(MouseEventArgs e) { base.OnMouseWheel(e); Arrange(); }

        /// <summary>The item or group under a point of the control.</summary>
        public BaseLayoutItemHitInfo CalcHitInfo(Point point)
        {
            foreach (var g in Enumerable.Reverse(shownGroups))
                if (g.headerRect.Contains(point))
                    return new LayoutGroupHitInfo(g, point) { IsExpandButton = g.expandButtonRect.Contains(point) };
            foreach (var item in Enumerable.Reverse(shownItems))
            {
                if (!item.screenBounds.Contains(point)) continue;
                if (item is LayoutGroup lg) return new LayoutGroupHitInfo(lg, point);
                return new BaseLayoutItemHitInfo(item, point);
            }
            return new BaseLayoutItemHitInfo(null, point);
        }

        protected override void OnMouseDown(MouseEventArgs e)
        {
            base.OnMouseDown(e);
            foreach (var t in Enumerable.Reverse(shownTabs))
                foreach (var kv in t.tabRects)
                    if (kv.Key.Contains(e.Location)) { t.SelectedTabPage = kv.Value; return; }
            foreach (var g in Enumerable.Reverse(shownGroups))
            {
                if (!g.headerRect.Contains(e.Location) && !g.screenBounds.Contains(e.Location)) continue;
                g.RaiseMouseDown(e);
                if (e.Button == MouseButtons.Left && g.expandButtonRect.Contains(e.Location)) { g.Expanded = !g.Expanded; return; }
                foreach (var kv in g.buttonRects)
                    if (kv.Key.Contains(e.Location)) { g.RaiseCustomButtonClick(kv.Value); return; }
                if (g.headerRect.Contains(e.Location)) return;
            }
        }

        protected override void OnMouseUp(MouseEventArgs e)
        {
            base.OnMouseUp(e);
            if (e.Button == MouseButtons.Right && AllowCustomization && AllowCustomizationMenu && customizationForm == null)
            {
                var menu = new ContextMenuStrip { RightToLeft = RightToLeft };
                menu.Items.Add("Customize Layout", null, (s, a) => ShowCustomizationForm());
                menu.Show(this, e.Location);
            }
            var g = Enumerable.Reverse(shownGroups).FirstOrDefault(x => x.headerRect.Contains(e.Location) || x.screenBounds.Contains(e.Location));
            g?.RaiseMouseUp(e);
        }

        protected override void OnMouseDoubleClick(MouseEventArgs e)
        {
            base.OnMouseDoubleClick(e);
            var g = Enumerable.Reverse(shownGroups).FirstOrDefault(x => x.headerRect.Contains(e.Location));
            if (g != null && g.ExpandOnDoubleClick) g.Expanded = !g.Expanded;
        }
    }
}
