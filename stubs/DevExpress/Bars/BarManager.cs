// Stand-in for DevExpress (DevExpress.XtraBars): bar manager, popup menus and persisted links.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraBars.Ribbon;

namespace DevExpress.XtraBars
{
    /// <summary>A link kept in designer code (PopupMenu.LinksPersistInfo).</summary>
    public class LinkPersistInfo
    {
        public LinkPersistInfo() { }
        public LinkPersistInfo(BarItem item) { Item = item; }
        public LinkPersistInfo(BarItem item, bool beginGroup) { Item = item; BeginGroup = beginGroup; }
        public BarItem Item { get; set; }
        public bool BeginGroup { get; set; }
    }

    public class LinkPersistInfoCollection : List<LinkPersistInfo>
    {
        readonly BarItemLinkCollection links;
        internal LinkPersistInfoCollection(BarItemLinkCollection links) { this.links = links; }
        public new void Add(LinkPersistInfo info) { base.Add(info); if (info?.Item != null) links.Add(info.Item, info.BeginGroup); }
        public new void AddRange(IEnumerable<LinkPersistInfo> infos) { foreach (var i in infos) Add(i); }
    }

    /// <summary>Keeps the bar items of a form (its popup menus) and raises ItemClick for them all.</summary>
    public class BarManager : Component, ISupportInitialize
    {
        public BarManager() { Items.Added = i => { if (i.Manager == null) i.Manager = this; if (i.Id >= MaxItemId) MaxItemId = i.Id + 1; }; }
        public BarManager(IContainer container) : this() { container?.Add(this); }
        public event ItemClickEventHandler ItemClick;
        internal void RaiseItemClick(ItemClickEventArgs e) => ItemClick?.Invoke(this, e);

        public BarItems Items { get; } = new BarItems();
        public RepositoryItemList RepositoryItems { get; } = new RepositoryItemList();
        public Control Form { get; set; }
        public int MaxItemId { get; set; }
        /// <summary>
        /// This flag and the ones after it, like Form, are only stored in this stub: there are no
        /// docked bars, no customization and no toolbars popup. In DevExpress, these settings
        /// control those features.
        /// </summary>
        public bool AllowCustomization { get; set; } = true;
        public bool AllowMoveBarOnToolbar { get; set; } = true;
        public bool AllowQuickCustomization { get; set; } = true;
        public bool AllowShowToolbarsPopup { get; set; } = true;
        public bool DockingEnabled { get; set; } = true;
        public bool ShowFullMenus { get; set; }
        public object Images { get; set; }
        public object LargeImages { get; set; }

        public void BeginInit() { }
        public void EndInit() { }
    }

    /// <summary>A context menu of bar items (a ContextMenuStrip), shown by ShowPopup.</summary>
    public class PopupMenu : Component, ISupportInitialize
    {
        readonly ContextMenuStrip menu = new ContextMenuStrip();
        readonly ToolStripLabel captionLabel = new ToolStripLabel { Font = new Font(Control.DefaultFont, FontStyle.Bold) };
        bool dirty = true;

        public PopupMenu() { ItemLinks.Changed += (s, e) => dirty = true; menu.Closed += (s, e) => CloseUp?.Invoke(this, EventArgs.Empty); menu.Opening += (s, e) => { Refill(); Popup?.Invoke(this, EventArgs.Empty); }; }
        public PopupMenu(IContainer container) : this() { container?.Add(this); }
        public PopupMenu(BarManager manager) : this() { Manager = manager; }

        public event EventHandler CloseUp;
        public event EventHandler Popup;
        public event CancelEventHandler BeforePopup;

        public string Name { get; set; } = "";
        public BarManager Manager { get; set; }
        public RibbonControl Ribbon { get; set; }
        public BarItemLinkCollection ItemLinks { get; } = new BarItemLinkCollection();
        public LinkPersistInfoCollection LinksPersistInfo => persist ?? (persist = new LinkPersistInfoCollection(ItemLinks));
        LinkPersistInfoCollection persist;
        public string MenuCaption { get => captionLabel.Text; set { captionLabel.Text = value; dirty = true; } }
        public bool ShowCaption { get; set; }
        public MenuDrawMode MenuDrawMode { get; set; }
        /// <summary>
        /// MenuAppearance and MenuDrawMode are never applied to the ContextMenuStrip in this stub.
        /// In DevExpress, they change how the popup menu is painted.
        /// </summary>
        public PopupMenuAppearance MenuAppearance { get; } = new PopupMenuAppearance();
        public bool Visible => menu.Visible;
        /// <summary>The Windows Forms menu that shows the links.</summary>
        public ContextMenuStrip ContextMenuStrip { get { Refill(); return menu; } }

        public BarItemLink AddItem(BarItem item) => ItemLinks.Add(item);
        public void AddItems(BarItem[] items) => ItemLinks.AddRange(items);
        public void ClearLinks() => ItemLinks.Clear();

        void Refill()
        {
            if (!dirty) return;
            dirty = false;
            menu.SuspendLayout();
            menu.Items.Clear();
            if (ShowCaption && !string.IsNullOrEmpty(captionLabel.Text)) { menu.Items.Add(captionLabel); menu.Items.Add(new ToolStripSeparator()); }
            ItemLinks.FillStrip(menu.Items, true, false);
            AddExtraItems(menu.Items);
            menu.ResumeLayout();
        }

        /// <summary>Entries shown after the links (a gallery's items).</summary>
        internal virtual void AddExtraItems(ToolStripItemCollection items) { }
        internal void Invalidate() => dirty = true;

        public void ShowPopup(Point screenPoint)
        {
            var cancel = new CancelEventArgs();
            BeforePopup?.Invoke(this, cancel);
            if (cancel.Cancel) return;
            Refill();
            menu.Show(screenPoint);
        }
        public void ShowPopup(Control control, Point point) => ShowPopup(control.PointToScreen(point));
        /// <summary>
        /// The manager argument is ignored in this stub, unlike DevExpress, where this overload
        /// shows the menu through the given bar manager.
        /// </summary>
        public void ShowPopup(BarManager manager, Point screenPoint) => ShowPopup(screenPoint);
        public void HidePopup() => menu.Close();

        public void BeginInit() { }
        public void EndInit() { dirty = true; }
        protected override void Dispose(bool disposing) { if (disposing) menu.Dispose(); base.Dispose(disposing); }
    }

    public class PopupMenuAppearance
    {
        public AppearanceObject MenuCaption { get; } = new AppearanceObject();
        public AppearanceObject Menu { get; } = new AppearanceObject();
        public AppearanceObject SideStrip { get; } = new AppearanceObject();
    }

    /// <summary>Designer helper that fits bars to a form; nothing to do on Windows Forms.</summary>
    public class FormAssistant : Component
    {
        public Form Form { get; set; }
    }
}

namespace DevExpress.XtraBars.ToolbarForm
{
    /// <summary>A form with toolbars in its title bar: a plain XtraForm here.</summary>
    public class ToolbarForm : DevExpress.XtraEditors.XtraForm { }
}

namespace DevExpress.XtraBars.Docking
{
    /// <summary>The container of auto-hidden dock panels; a plain panel here.</summary>
    public class AutoHideContainer : Panel { }
}

namespace DevExpress.XtraBars.Commands
{
    using DevExpress.XtraBars.Ribbon.Gallery;

    /// <summary>A gallery drop-down of a command bar item.</summary>
    public class CommandBarGalleryDropDown : PopupMenu
    {
        public CommandBarGalleryDropDown() { }
        public CommandBarGalleryDropDown(IContainer container) : base(container) { }
        public InDropDownGallery Gallery { get; } = new InDropDownGallery();

        /// <summary>Lists the gallery's groups and items; a click raises the item's ItemClick.</summary>
        internal override void AddExtraItems(ToolStripItemCollection items)
        {
            Invalidate();
            foreach (var g in Gallery.Groups)
            {
                if (!g.Visible) continue;
                if (items.Count > 0) items.Add(new ToolStripSeparator());
                if (Gallery.ShowGroupCaption && !string.IsNullOrEmpty(g.Caption)) items.Add(new ToolStripLabel(g.Caption) { Font = new Font(Control.DefaultFont, FontStyle.Bold) });
                foreach (var i in g.Items)
                {
                    var m = new ToolStripMenuItem(string.IsNullOrEmpty(i.Caption) ? i.Hint : i.Caption, i.ImageOptions.Image) { Available = i.Visible, Enabled = i.Enabled, Checked = i.Checked, ToolTipText = i.Description ?? i.Hint };
                    m.Click += (s, e) => Gallery.PerformItemClick(i);
                    items.Add(m);
                }
            }
        }
    }
}
