// Stand-in for DevExpress (DevExpress.XtraBars): bar items shown as Windows Forms ToolStrip and menu items.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.Utils.Svg;
using DevExpress.XtraBars.Ribbon;

namespace DevExpress.XtraBars
{
    public enum BarItemVisibility { Always, Never, OnlyInCustomizing, OnlyInRuntime }
    public enum BarItemLinkAlignment { Default, Left, Right }
    public enum CheckBoxVisibility { None, BeforeText, AfterText }
    public enum MenuDrawMode { Default, LargeImagesText, SmallImagesText, LargeImagesTextDescription }
    public enum BarItemPaintStyle { Standard, Caption, CaptionInMenu, CaptionGlyph }

    public delegate void ItemClickEventHandler(object sender, ItemClickEventArgs e);

    public class ItemClickEventArgs : EventArgs
    {
        public ItemClickEventArgs(BarItem item, BarItemLink link) { Item = item; Link = link; }
        public BarItem Item { get; }
        public BarItemLink Link { get; }
    }

    /// <summary>A keyboard shortcut of a bar item.</summary>
    public class BarShortcut
    {
        public BarShortcut() : this(Keys.None) { }
        public BarShortcut(Keys key) : this(key, Keys.None) { }
        public BarShortcut(Keys key, Keys secondKey) { Key = key; SecondKey = secondKey; }
        public BarShortcut(KeyShortcut shortcut) : this(shortcut?.Key ?? Keys.None) { }
        public Keys Key { get; }
        public Keys SecondKey { get; }
        public bool IsExist => Key != Keys.None;
        public static BarShortcut Empty => new BarShortcut(Keys.None);
        public static bool operator ==(BarShortcut a, BarShortcut b) => (a?.Key ?? Keys.None) == (b?.Key ?? Keys.None) && (a?.SecondKey ?? Keys.None) == (b?.SecondKey ?? Keys.None);
        public static bool operator !=(BarShortcut a, BarShortcut b) => !(a == b);
        public override bool Equals(object obj) => obj is BarShortcut s && s == this;
        public override int GetHashCode() => (int)Key ^ ((int)SecondKey << 1);
        public override string ToString() => IsExist ? new KeysConverter().ConvertToString(Key) : "";
    }

    /// <summary>The images of a bar item: small (menus, small buttons) and large (large ribbon buttons).</summary>
    public class BarItemImageOptions
    {
        internal Action Changed;
        Image image, largeImage; SvgImage svg; int imageIndex = -1, largeImageIndex = -1;
        public Image Image { get => image; set { image = value; Changed?.Invoke(); } }
        public Image LargeImage { get => largeImage; set { largeImage = value; Changed?.Invoke(); } }
        public SvgImage SvgImage { get => svg; set { svg = value; Changed?.Invoke(); } }
        public Size SvgImageSize { get; set; }
        public int ImageIndex { get => imageIndex; set { imageIndex = value; Changed?.Invoke(); } }
        public int LargeImageIndex { get => largeImageIndex; set { largeImageIndex = value; Changed?.Invoke(); } }
        public object Images { get; set; }
        public object LargeImages { get; set; }
        public bool AllowGlyphSkinning { get; set; }
    }

    /// <summary>A place where a bar item shows: a ribbon group, a status bar, a sub-menu or a popup menu.</summary>
    public class BarItemLink
    {
        internal ToolStripItem stripItem, menuItem;
        internal BarItemLink(BarItem item, bool beginGroup) { Item = item; beginGroupValue = beginGroup; }
        bool beginGroupValue;
        public BarItem Item { get; }
        public BarItemLinkCollection Links { get; internal set; }
        public bool BeginGroup { get => beginGroupValue; set { beginGroupValue = value; Links?.OnChanged(); } }
        public string Caption => Item.Caption;
        public bool Visible => Item.IsShown;

        /// <summary>The tool strip entry that shows this link (inMenu: a menu entry).</summary>
        public ToolStripItem GetToolStripItem(bool inMenu)
        {
            if (inMenu) { if (menuItem == null) { menuItem = Item.CreateToolStripItem(this, true); Item.UpdateStripItem(menuItem, true); } return menuItem; }
            if (stripItem == null) { stripItem = Item.CreateToolStripItem(this, false); Item.UpdateStripItem(stripItem, false); }
            return stripItem;
        }

        internal void Update()
        {
            if (stripItem != null) Item.UpdateStripItem(stripItem, false);
            if (menuItem != null) Item.UpdateStripItem(menuItem, true);
        }

        internal void Detach()
        {
            foreach (var t in new[] { stripItem, menuItem })
                if (t != null && t.Owner != null) t.Owner.Items.Remove(t);
        }
    }

    /// <summary>The links shown by a ribbon group, status bar, sub-menu or popup menu.</summary>
    public class BarItemLinkCollection : IEnumerable<BarItemLink>, IEnumerable
    {
        readonly List<BarItemLink> list = new List<BarItemLink>();
        public event EventHandler Changed;
        internal void OnChanged() => Changed?.Invoke(this, EventArgs.Empty);

        public int Count => list.Count;
        public BarItemLink this[int index] => list[index];
        public BarItemLink Add(BarItem item) => Add(item, false);
        public BarItemLink Add(BarItem item, bool beginGroup)
        {
            var link = new BarItemLink(item, beginGroup) { Links = this };
            list.Add(link); item.links.Add(link);
            OnChanged();
            return link;
        }
        /// <summary>
        /// The keyTip argument is ignored in this stub, so the link gets no key tip, unlike
        /// DevExpress, where this overload sets the new link's KeyTip.
        /// </summary>
        public BarItemLink Add(BarItem item, string keyTip) => Add(item, false);
        public void AddRange(BarItem[] items) { foreach (var i in items) Add(i); }
        public void Remove(BarItemLink link)
        {
            if (link == null || !list.Remove(link)) return;
            link.Detach(); link.Item.links.Remove(link); OnChanged();
        }
        public void Remove(BarItem item) { foreach (var l in list.ToArray()) if (l.Item == item) Remove(l); }
        public void Clear()
        {
            foreach (var l in list) { l.Detach(); l.Item.links.Remove(l); }
            list.Clear(); OnChanged();
        }
        public bool Contains(BarItem item) => list.Exists(l => l.Item == item);
        public IEnumerator<BarItemLink> GetEnumerator() => list.GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => list.GetEnumerator();

        /// <summary>Fills a tool strip item list with the shown links, separators before group starts.</summary>
        internal void FillStrip(ToolStripItemCollection target, bool inMenu, bool separatorFirst)
        {
            bool first = true;
            foreach (var l in list)
            {
                var t = l.GetToolStripItem(inMenu);
                if ((l.BeginGroup && !first) || (first && separatorFirst)) { var sep = new ToolStripSeparator(); target.Add(sep); sep.Alignment = BarItem.StripAlignment(sep.Owner, false); }
                if (t.Owner != null && !target.Contains(t)) t.Owner.Items.Remove(t);
                target.Add(t);
                l.Item.UpdateStripItem(t, inMenu);
                first = false;
            }
        }
    }

    /// <summary>The items of a bar manager or ribbon.</summary>
    public class BarItems : IEnumerable<BarItem>, IEnumerable
    {
        readonly List<BarItem> list = new List<BarItem>();
        internal Action<BarItem> Added;
        public int Count => list.Count;
        public BarItem this[int index] => list[index];
        public BarItem this[string name] => list.Find(i => i.Name == name);
        public void Add(BarItem item) { if (item == null || list.Contains(item)) return; list.Add(item); Added?.Invoke(item); }
        public void AddRange(BarItem[] items) { foreach (var i in items) Add(i); }
        public void Remove(BarItem item) => list.Remove(item);
        public bool Contains(BarItem item) => list.Contains(item);
        public int IndexOf(BarItem item) => list.IndexOf(item);
        public BarItem FindById(int id) => list.Find(i => i.Id == id);
        public IEnumerator<BarItem> GetEnumerator() => list.GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => list.GetEnumerator();
    }

    /// <summary>A command of a bar or ribbon; each link of it is a ToolStrip or menu entry that raises ItemClick.</summary>
    [DesignTimeVisible(false), ToolboxItem(false)]
    public class BarItem : Component, INotifyPropertyChanged
    {
        public event PropertyChangedEventHandler PropertyChanged;
        protected void OnPropertyChanged(string property) => PropertyChanged?.Invoke(this, new PropertyChangedEventArgs(property));
        internal readonly List<BarItemLink> links = new List<BarItemLink>();
        string caption = "", hint = "", name = "";
        bool enabled = true;
        BarItemVisibility visibility = BarItemVisibility.Always;
        BarShortcut shortcut = BarShortcut.Empty;
        BarItemLinkAlignment alignment;
        RibbonItemStyles ribbonStyle = RibbonItemStyles.All;
        SuperToolTip superTip;

        public BarItem()
        {
            ImageOptions = new BarItemImageOptions { Changed = Update };
            ItemAppearance.Normal.Changed += (s, e) => Update();
        }

        public event ItemClickEventHandler ItemClick;
        public event ItemClickEventHandler ItemPress;
        public event ItemClickEventHandler ItemDoubleClick;

        public string Name { get => name; set => name = value ?? ""; }
        public int Id { get; set; }
        public object Tag { get; set; }
        public string Caption { get => caption; set { caption = value ?? ""; Update(); } }
        public string Description { get; set; }
        public string Hint { get => hint; set { hint = value ?? ""; Update(); } }
        public SuperToolTip SuperTip { get => superTip; set { superTip = value; Update(); } }
        public bool Enabled { get => enabled; set { enabled = value; Update(); } }
        public BarItemVisibility Visibility { get => visibility; set { visibility = value; Update(); } }
        public BarItemImageOptions ImageOptions { get; }
        public Image Glyph { get => ImageOptions.Image; set => ImageOptions.Image = value; }
        public Image LargeGlyph { get => ImageOptions.LargeImage; set => ImageOptions.LargeImage = value; }
        public int ImageIndex { get => ImageOptions.ImageIndex; set => ImageOptions.ImageIndex = value; }
        public int LargeImageIndex { get => ImageOptions.LargeImageIndex; set => ImageOptions.LargeImageIndex = value; }
        public BarShortcut ItemShortcut { get => shortcut; set { shortcut = value ?? BarShortcut.Empty; Update(); } }
        /// <summary>
        /// ShowItemShortcut is only stored in this stub. The shortcut text shows in menus whatever
        /// its value, unlike DevExpress, where turning it off hides the shortcut.
        /// </summary>
        public DefaultBoolean ShowItemShortcut { get; set; }
        public Keys ShortcutKeys { get => shortcut.Key; set => ItemShortcut = new BarShortcut(value); }
        public BarItemLinkAlignment Alignment { get => alignment; set { alignment = value; Update(); } }
        public RibbonItemStyles RibbonStyle { get => ribbonStyle; set { ribbonStyle = value; Update(); } }
        /// <summary>
        /// PaintStyle is only stored in this stub. The display style depends only on whether there
        /// is an image and a caption, unlike DevExpress, where PaintStyle chooses between caption,
        /// glyph or both.
        /// </summary>
        public BarItemPaintStyle PaintStyle { get; set; }
        public StateAppearances ItemAppearance { get; } = new StateAppearances();
        public StateAppearances ItemInMenuAppearance { get; } = new StateAppearances();
        public int Width { get; set; }
        public BarManager Manager { get; set; }
        public RibbonControl Ribbon { get; internal set; }
        public int CategoryGuid { get; set; }

        /// <summary>The places this item shows in.</summary>
        public IList<BarItemLink> Links => links.AsReadOnly();

        internal bool IsShown => visibility == BarItemVisibility.Always || visibility == BarItemVisibility.OnlyInRuntime;

        /// <summary>Raises ItemClick as a click on the item does.</summary>
        public virtual void PerformClick() => PerformClick(links.Count > 0 ? links[0] : null);
        internal virtual void PerformClick(BarItemLink link)
        {
            if (!enabled) return;
            var e = new ItemClickEventArgs(this, link);
            ItemPress?.Invoke(this, e);
            OnClick(link);
            ItemClick?.Invoke(this, e);
            Manager?.RaiseItemClick(e);
            Ribbon?.RaiseItemClick(e);
        }

        /// <summary>What a click does before ItemClick is raised (a check item toggles).</summary>
        protected virtual void OnClick(BarItemLink link) { }

        internal virtual ToolStripItem CreateToolStripItem(BarItemLink link, bool inMenu)
        {
            ToolStripItem t = inMenu ? (ToolStripItem)new ToolStripMenuItem() : new ToolStripButton();
            t.Click += (s, e) => PerformClick(link);
            t.DoubleClick += (s, e) => ItemDoubleClick?.Invoke(this, new ItemClickEventArgs(this, link));
            return t;
        }

        /// <summary>Shows the item's settings on one of its tool strip entries.</summary>
        internal virtual void UpdateStripItem(ToolStripItem t, bool inMenu)
        {
            t.Name = name;
            t.Text = caption;
            t.Enabled = enabled;
            t.Available = IsShown;
            t.Tag = this;
            bool large = !inMenu && (ribbonStyle & RibbonItemStyles.Large) != 0 && ImageOptions.LargeImage != null;
            // Only Image and LargeImage are ever drawn in this stub. SvgImage, and ImageIndex or
            // LargeImageIndex with the Images collections, show nothing, unlike DevExpress, which
            // draws SVG images and picks indexed images from the image collections.
            Image img = large ? ImageOptions.LargeImage : (ImageOptions.Image ?? (inMenu ? null : ImageOptions.LargeImage));
            if (img != null && !large && img.Height > 20) img = new Bitmap(img, 16, 16 * img.Height / Math.Max(1, img.Height));
            t.Image = img;
            t.ImageScaling = ToolStripItemImageScaling.None;
            t.DisplayStyle = img == null ? ToolStripItemDisplayStyle.Text : string.IsNullOrEmpty(caption) ? ToolStripItemDisplayStyle.Image : ToolStripItemDisplayStyle.ImageAndText;
            t.TextImageRelation = large ? TextImageRelation.ImageAboveText : TextImageRelation.ImageBeforeText;
            t.Alignment = StripAlignment(t.Owner, alignment == BarItemLinkAlignment.Right);
            string keyText = shortcut.IsExist ? shortcut.ToString() : "";
            string tip = superTip != null ? superTip.ToString() : hint;
            if (string.IsNullOrEmpty(tip)) tip = caption;
            t.ToolTipText = keyText.Length > 0 ? tip + " (" + keyText + ")" : tip;
            // ShortcutKeyDisplayString only sets the text shown beside the menu entry, so pressing
            // the keys does not click the item in this stub. In DevExpress, the bar manager or
            // ribbon runs the item when its ItemShortcut is pressed.
            if (t is ToolStripMenuItem mi) mi.ShortcutKeyDisplayString = keyText;
            var normal = ItemAppearance.Normal;
            if (normal.Options.UseForeColor) t.ForeColor = normal.ForeColor;
            if (normal.Options.UseBackColor) t.BackColor = normal.BackColor;
            var menuNormal = ItemInMenuAppearance.Normal;
            if (inMenu && menuNormal.Options.UseFont) t.Font = menuNormal.Font;
        }

        static readonly bool isMono = Type.GetType("Mono.Runtime") != null;

        /// <summary>Mono's tool strips do not lay items out right to left; there, items of a
        /// right-to-left strip are aligned to the right, so they run from the right edge.</summary>
        internal static ToolStripItemAlignment StripAlignment(ToolStrip owner, bool right)
        {
            if (isMono && owner != null && !(owner is ToolStripDropDown) && owner.RightToLeft == RightToLeft.Yes) right = !right;
            return right ? ToolStripItemAlignment.Right : ToolStripItemAlignment.Left;
        }

        /// <summary>Shows a changed setting on every link.</summary>
        protected internal void Update() { foreach (var l in links) l.Update(); }

        protected override void Dispose(bool disposing)
        {
            if (disposing) foreach (var l in links.ToArray()) l.Links?.Remove(l);
            base.Dispose(disposing);
        }
    }

    /// <summary>A push button; with a popup menu or gallery as DropDownControl it opens that as its drop-down.</summary>
    public class BarButtonItem : BarItem
    {
        object dropDown;
        /// <summary>
        /// ButtonStyle and Down are only stored in this stub. A Check-style button does not toggle
        /// Down on click, and Down is not drawn as pressed, unlike DevExpress.
        /// </summary>
        public BarButtonItemStyle ButtonStyle { get; set; }
        public object DropDownControl { get => dropDown; set { dropDown = value; } }
        public bool ActAsDropDown { get; set; }
        public bool AllowDrawArrow { get; set; }
        public bool Down { get; set; }

        internal override ToolStripItem CreateToolStripItem(BarItemLink link, bool inMenu)
        {
            if (!(dropDown is PopupMenu popup)) return base.CreateToolStripItem(link, inMenu);
            ToolStripDropDownItem t = inMenu ? (ToolStripDropDownItem)new ToolStripMenuItem() : new ToolStripDropDownButton();
            t.DropDown = popup.ContextMenuStrip;
            t.DropDownOpening += (s, e) => { t.DropDown = popup.ContextMenuStrip; if (!ActAsDropDown) PerformClick(link); };
            return t;
        }
    }

    public enum BarButtonStyle { Default, Check, DropDown, CheckDropDown }
    public enum BarButtonItemStyle { Default, Check, DropDown, CheckDropDown }

    /// <summary>A check button: a click toggles Checked and raises CheckedChanged, then ItemClick.</summary>
    public class BarCheckItem : BarItem, IBindableComponent
    {
        bool isChecked;
        public event ItemClickEventHandler CheckedChanged;
        public CheckBoxVisibility CheckBoxVisibility { get; set; }
        /// <summary>
        /// GroupIndex is only stored in this stub, so checking one item never unchecks another. In
        /// DevExpress, check items that share a non-zero GroupIndex act as a radio group.
        /// </summary>
        public int GroupIndex { get; set; }
        public bool Checked
        {
            get => isChecked;
            set
            {
                if (isChecked == value) return;
                isChecked = value; Update(); OnPropertyChanged(nameof(Checked));
                CheckedChanged?.Invoke(this, new ItemClickEventArgs(this, links.Count > 0 ? links[0] : null));
            }
        }
        /// <summary>Lets Checked be bound to a data source (DataBindings.Add).</summary>
        public ControlBindingsCollection DataBindings => bindings ?? (bindings = new ControlBindingsCollection(this));
        ControlBindingsCollection bindings;
        BindingContext context;
        public BindingContext BindingContext { get => context ?? (context = new BindingContext()); set => context = value; }

        protected override void OnClick(BarItemLink link) => Checked = !Checked;

        internal override void UpdateStripItem(ToolStripItem t, bool inMenu)
        {
            base.UpdateStripItem(t, inMenu);
            if (t is ToolStripButton b) b.Checked = isChecked;
            if (t is ToolStripMenuItem m) m.Checked = isChecked;
        }

    }

    /// <summary>A sub-menu: a drop-down button (menu entry) listing its ItemLinks.</summary>
    public class BarSubItem : BarItem
    {
        public BarSubItem()
        {
            ItemLinks.Changed += (s, e) => RefillMenus();
        }
        public BarItemLinkCollection ItemLinks { get; } = new BarItemLinkCollection();
        public LinkPersistInfoCollection LinksPersistInfo => persist ?? (persist = new LinkPersistInfoCollection(ItemLinks));
        LinkPersistInfoCollection persist;
        public MenuDrawMode MenuDrawMode { get; set; }
        public bool AllowOpenEmpty { get; set; }
        public event EventHandler Popup;
        public event EventHandler CloseUp;
        public void ClearLinks() => ItemLinks.Clear();
        public BarItemLink AddItem(BarItem item) => ItemLinks.Add(item);
        public void AddItems(BarItem[] items) => ItemLinks.AddRange(items);

        readonly List<ToolStripDropDownItem> menus = new List<ToolStripDropDownItem>();

        internal override ToolStripItem CreateToolStripItem(BarItemLink link, bool inMenu)
        {
            ToolStripDropDownItem t = inMenu ? (ToolStripDropDownItem)new ToolStripMenuItem() : new ToolStripDropDownButton();
            menus.Add(t);
            t.DropDownOpening += (s, e) => { Popup?.Invoke(this, EventArgs.Empty); PerformClick(link); };
            t.DropDownClosed += (s, e) => CloseUp?.Invoke(this, EventArgs.Empty);
            Fill(t);
            return t;
        }

        void Fill(ToolStripDropDownItem t)
        {
            t.DropDownItems.Clear();
            ItemLinks.FillStrip(t.DropDownItems, true, false);
            if (t.DropDownItems.Count == 0) t.DropDownItems.Add(new ToolStripMenuItem("") { Enabled = false, Visible = false });
        }

        void RefillMenus() { foreach (var m in menus) Fill(m); }
    }

    /// <summary>A text shown in a bar or status bar.</summary>
    public class BarStaticItem : BarItem
    {
        public bool AutoSize { get; set; } = true;
        public StringAlignment TextAlignment { get; set; }
        public bool AllowHtmlText { get; set; }
        public bool ShowImageInToolbar { get; set; }

        internal override ToolStripItem CreateToolStripItem(BarItemLink link, bool inMenu)
        {
            var t = new ToolStripLabel();
            t.Click += (s, e) => PerformClick(link);
            return t;
        }

        internal override void UpdateStripItem(ToolStripItem t, bool inMenu)
        {
            base.UpdateStripItem(t, inMenu);
            t.Enabled = true;
            if (Width > 0 && !AutoSize) { t.AutoSize = false; t.Width = Width; }
        }
    }

    /// <summary>A caption line in a menu.</summary>
    public class BarHeaderItem : BarStaticItem
    {
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public int MultiColumn { get; set; }

        internal override void UpdateStripItem(ToolStripItem t, bool inMenu)
        {
            base.UpdateStripItem(t, inMenu);
            t.Font = Appearance.GetFont(Control.DefaultFont);
        }
    }

    /// <summary>A list of strings shown as a sub-menu.</summary>
    public class BarListItem : BarSubItem { }

    /// <summary>A group of links shown in place of the item (here: as a sub-menu).</summary>
    public class BarLinkContainerItem : BarSubItem { }


    /// <summary>An editor shown in a bar: the editor of its repository item (Edit), holding EditValue.</summary>
    public class BarEditItem : BarItem
    {
        object editValue;
        DevExpress.XtraEditors.Repository.RepositoryItem edit;
        int editWidth = 100;
        readonly List<ToolStripControlHost> hosts = new List<ToolStripControlHost>();
        public event EventHandler EditValueChanged;
        public event EventHandler ShownEditor;
        public event EventHandler HiddenEditor;

        /// <summary>The repository item that decides which editor shows.</summary>
        public DevExpress.XtraEditors.Repository.RepositoryItem Edit
        {
            get => edit;
            set { edit = value; foreach (var h in hosts) SetEditor(h); }
        }
        public int EditWidth { get => editWidth; set { editWidth = value; Update(); } }
        public int EditHeight { get; set; }
        public HorzAlignment CaptionAlignment { get; set; }
        public bool CanOpenEdit { get; set; } = true;

        public object EditValue
        {
            get => editValue;
            set
            {
                if (Equals(editValue, value)) return;
                editValue = value;
                foreach (var h in hosts) PushValue(h.Control);
                EditValueChanged?.Invoke(this, EventArgs.Empty);
            }
        }

        internal override ToolStripItem CreateToolStripItem(BarItemLink link, bool inMenu)
        {
            var h = new ToolStripControlHost(new Panel { Height = 22 }) { AutoSize = false, Width = editWidth, Height = 24 };
            hosts.Add(h);
            SetEditor(h);
            return h;
        }

        internal override void UpdateStripItem(ToolStripItem t, bool inMenu)
        {
            t.Name = Name; t.Enabled = Enabled; t.Available = IsShown; t.Tag = this;
            t.Alignment = StripAlignment(t.Owner, Alignment == BarItemLinkAlignment.Right);
            t.ToolTipText = Caption;
            // The caption shows beside the editor, as a label in the host panel.
            var panel = (Panel)((ToolStripControlHost)t).Control;
            var label = panel.Controls.OfType<Label>().FirstOrDefault();
            int width = editWidth;
            if (string.IsNullOrEmpty(Caption)) label?.Dispose();
            else
            {
                if (label == null) { label = new Label { AutoSize = true, TextAlign = ContentAlignment.MiddleLeft }; panel.Controls.Add(label); }
                label.Dock = t.Owner?.RightToLeft == RightToLeft.Yes ? DockStyle.Right : DockStyle.Left;
                label.Text = Caption;
                width += label.PreferredWidth + 4;
            }
            panel.MinimumSize = panel.MaximumSize = new Size(width, 22);
            t.Size = new Size(width, 22);
        }

        /// <summary>Builds the editor for the repository item, the way a grid cell does.</summary>
        void SetEditor(ToolStripControlHost h)
        {
            Control c = edit != null ? edit.CreateEditor() : new DevExpress.XtraEditors.TextEdit();
            var panel = (Panel)h.Control;
            foreach (var old in panel.Controls.OfType<Control>().Where(x => !(x is Label)).ToList()) old.Dispose();
            c.Dock = DockStyle.Fill;
            panel.Controls.Add(c);
            c.BringToFront();
            if (c is DevExpress.XtraEditors.BaseEdit be)
            {
                be.EditValueChanged += (s, e) =>
                {
                    if (pushing || Equals(editValue, be.EditValue)) return;
                    editValue = be.EditValue;
                    EditValueChanged?.Invoke(this, EventArgs.Empty);
                };
                be.Enter += (s, e) => SyncProperties(be);
            }
            PushValue(panel);
        }

        bool pushing;

        /// <summary>The editor takes the repository item's current settings (list items, data source).</summary>
        void SyncProperties(DevExpress.XtraEditors.BaseEdit be)
        {
            if (edit == null || be.Properties == null || be.Properties == edit) return;
            be.Properties.Assign(edit);
        }

        void PushValue(Control panel)
        {
            var be = panel.Controls.OfType<DevExpress.XtraEditors.BaseEdit>().FirstOrDefault();
            if (be == null) return;
            pushing = true;
            try { SyncProperties(be); be.EditValue = editValue; }
            finally { pushing = false; }
        }
    }

    /// <summary>The skin gallery of a ribbon; this stand-in has a single look, so it lists nothing.</summary>
    /// <summary>The skins to pick from: one item a skin name; picking one makes it the program's skin.</summary>
    public class SkinRibbonGalleryBarItem : BarSubItem
    {
        public SkinRibbonGalleryBarItem()
        {
            foreach (var name in LookAndFeel.UserLookAndFeel.SkinNames)
            {
                var item = new BarButtonItem { Caption = name };
                item.ItemClick += (s, e) => LookAndFeel.UserLookAndFeel.Default.SetSkinStyle(name);
                AddItem(item);
            }
        }
    }

    /// <summary>The palettes of the skin in use: picking one keeps the skin with that palette.</summary>
    public class SkinPaletteRibbonGalleryBarItem : BarSubItem
    {
        public SkinPaletteRibbonGalleryBarItem()
        {
            foreach (var name in LookAndFeel.UserLookAndFeel.PaletteNames)
            {
                var item = new BarButtonItem { Caption = name };
                item.ItemClick += (s, e) => LookAndFeel.UserLookAndFeel.Default.SetSkinStyle(LookAndFeel.UserLookAndFeel.Default.SkinName, name);
                AddItem(item);
            }
        }
    }
}
