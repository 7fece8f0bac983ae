// Stand-in for DevExpress (DevExpress.XtraBars.Ribbon): the ribbon as a row of page tabs over a
// Windows Forms ToolStrip that shows the selected page's groups; RibbonForm merges MDI children's pages.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.Utils.Svg;
using DevExpress.XtraEditors.Repository;

namespace DevExpress.XtraBars.Ribbon
{
    /// <summary>
    /// Imitates the DevExpress ribbon with two Windows Forms tool strips. RefreshTabs rebuilds the
    /// header strip with the application button, the quick access links and one button per visible
    /// page. ShowPage fills the lower strip with the selected page's groups. Page, group and
    /// collection setters call back into these two methods, but nothing is redrawn while BeginInit
    /// holds. RibbonForm merges the active MDI child's ribbon, so its pages appear as extra tabs
    /// and its shortcuts run from the parent. BackstageViewControl docks over the form as an item
    /// list beside the selected tab's content. The gallery item lists its items as a drop-down
    /// menu.
    /// </summary>
    [Flags] public enum RibbonItemStyles { Default = 0, Large = 1, SmallWithText = 2, SmallWithoutText = 4, All = 7 }
    public enum RibbonQuickAccessToolbarLocation { Default, Above, Below, Hidden }
    public enum ShowPageHeadersMode { Default, Show, Hide, ShowOnMultiplePages }
    public enum RibbonMdiMergeStyle { Default, Always, OnlyWhenMaximized, Never }
    public enum RibbonControlStyle { Default, Office2007, Office2010, Office2013, Office2019, TabletOffice, OfficeUniversal, MacOffice }
    public enum RibbonControlColorScheme { Default, Yellow, Blue, Green, Orange, Purple }

    /// <summary>Repository items (in-place editors) kept by a ribbon or bar manager.</summary>
    public class RepositoryItemList : List<RepositoryItem>
    {
        public new void AddRange(IEnumerable<RepositoryItem> items) => base.AddRange(items);
    }

    public class RibbonImageOptions
    {
        public Image Image { get; set; }
        public SvgImage SvgImage { get; set; }
        public int ImageIndex { get; set; } = -1;
        public Size SvgImageSize { get; set; }
    }

    /// <summary>A group of links on a ribbon page.</summary>
    [DesignTimeVisible(false), ToolboxItem(false)]
    public class RibbonPageGroup : Component
    {
        string text = ""; bool visible = true, enabled = true;
        public RibbonPageGroup() { ItemLinks.Changed += (s, e) => Page?.OnChanged(); }
        public RibbonPageGroup(string text) : this() { this.text = text; }
        public string Name { get; set; } = "";
        public string Text { get => text; set { text = value ?? ""; Page?.OnChanged(); } }
        public bool Visible { get => visible; set { visible = value; Page?.OnChanged(); } }
        public bool Enabled { get => enabled; set { enabled = value; foreach (var l in ItemLinks) l.Update(); Page?.OnChanged(); } }
        public bool AllowTextClipping { get; set; }
        public bool ShowCaptionButton { get; set; } = true;
        public RibbonImageOptions ImageOptions { get; } = new RibbonImageOptions();
        public BarItemLinkCollection ItemLinks { get; } = new BarItemLinkCollection();
        public RibbonPage Page { get; internal set; }
        public object Tag { get; set; }
        public RibbonPageGroupItemsLayout ItemsLayout { get; set; }
        /// <summary>
        /// CaptionButtonClick is never raised and ShowCaptionButton is never read, because ShowPage
        /// draws no caption button. DevExpress shows a button in the group caption that raises this
        /// event.
        /// </summary>
        public event EventHandler CaptionButtonClick;
    }

    public enum RibbonPageGroupItemsLayout { Default, OneRow, TwoRows, ThreeRows }

    public class RibbonPageGroupCollection : IEnumerable<RibbonPageGroup>, IEnumerable
    {
        readonly RibbonPage page; readonly List<RibbonPageGroup> list = new List<RibbonPageGroup>();
        internal RibbonPageGroupCollection(RibbonPage page) { this.page = page; }
        public int Count => list.Count;
        public RibbonPageGroup this[int index] => list[index];
        public RibbonPageGroup this[string name] => list.Find(g => g.Name == name || g.Text == name);
        public void Add(RibbonPageGroup group) { list.Add(group); group.Page = page; page.OnChanged(); }
        public RibbonPageGroup Add() { var g = new RibbonPageGroup(); Add(g); return g; }
        public void AddRange(RibbonPageGroup[] groups) { foreach (var g in groups) Add(g); }
        public void Remove(RibbonPageGroup group) { if (list.Remove(group)) { group.Page = null; page.OnChanged(); } }
        public void Clear() { foreach (var g in list) g.Page = null; list.Clear(); page.OnChanged(); }
        public bool Contains(RibbonPageGroup group) => list.Contains(group);
        public IEnumerator<RibbonPageGroup> GetEnumerator() => list.GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => list.GetEnumerator();
    }

    /// <summary>A ribbon tab: its groups show when the tab is selected.</summary>
    [DesignTimeVisible(false), ToolboxItem(false)]
    public class RibbonPage : Component
    {
        string text = ""; bool visible = true;
        public RibbonPage() { Groups = new RibbonPageGroupCollection(this); }
        public RibbonPage(string text) : this() { this.text = text; }
        public string Name { get; set; } = "";
        public string Text { get => text; set { text = value ?? ""; Ribbon?.RefreshTabs(); } }
        public bool Visible { get => visible; set { visible = value; Ribbon?.RefreshTabs(); } }
        /// <summary>
        /// MergeOrder is never read. TotalPages puts a merged child's pages after the parent's in
        /// list order, while DevExpress positions merged pages by MergeOrder.
        /// </summary>
        public int MergeOrder { get; set; }
        public object Tag { get; set; }
        public RibbonImageOptions ImageOptions { get; } = new RibbonImageOptions();
        public RibbonPageGroupCollection Groups { get; }
        public RibbonControl Ribbon { get; internal set; }
        public RibbonPageCategory Category { get; internal set; }
        internal void OnChanged() => Ribbon?.OnPageChanged(this);
    }

    public class RibbonPageCollection : IEnumerable<RibbonPage>, IEnumerable
    {
        readonly List<RibbonPage> list = new List<RibbonPage>();
        internal Action<RibbonPage> Added, Removed;
        public int Count => list.Count;
        public RibbonPage this[int index] => list[index];
        public RibbonPage this[string text] => list.Find(p => p.Text == text || p.Name == text);
        public void Add(RibbonPage page) { if (page == null || list.Contains(page)) return; list.Add(page); Added?.Invoke(page); }
        public RibbonPage Add(string text) { var p = new RibbonPage(text); Add(p); return p; }
        public void AddRange(RibbonPage[] pages) { foreach (var p in pages) Add(p); }
        public void Insert(int index, RibbonPage page) { list.Insert(index, page); Added?.Invoke(page); }
        public void Remove(RibbonPage page) { if (list.Remove(page)) Removed?.Invoke(page); }
        public void Clear() { foreach (var p in list.ToArray()) Remove(p); }
        public bool Contains(RibbonPage page) => list.Contains(page);
        public int IndexOf(RibbonPage page) => list.IndexOf(page);
        public IEnumerator<RibbonPage> GetEnumerator() => list.GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => list.GetEnumerator();
    }

    /// <summary>A set of pages shown together (contextual tabs); here its pages are ordinary tabs.</summary>
    [DesignTimeVisible(false), ToolboxItem(false)]
    public class RibbonPageCategory : Component
    {
        public RibbonPageCategory() { Pages.Added = p => { p.Category = this; Ribbon?.Pages.Add(p); }; }
        public string Name { get; set; } = "";
        public string Text { get; set; } = "";
        /// <summary>
        /// Visible, Text, Color and Appearance are not read in this stub. No colored category
        /// caption is drawn, and hiding the category leaves its pages' tabs showing. In DevExpress
        /// a hidden category hides its contextual pages.
        /// </summary>
        public bool Visible { get; set; } = true;
        public Color Color { get; set; }
        public RibbonPageCollection Pages { get; } = new RibbonPageCollection();
        public RibbonControl Ribbon { get; internal set; }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
    }

    public class RibbonPageCategoryCollection : List<RibbonPageCategory>
    {
        internal Action<RibbonPageCategory> Added;
        public new void Add(RibbonPageCategory c) { base.Add(c); Added?.Invoke(c); }
        public new void AddRange(IEnumerable<RibbonPageCategory> items) { foreach (var c in items) Add(c); }
    }

    /// <summary>The quick access toolbar: links shown next to the page tabs.</summary>
    public class RibbonQuickAccessToolbar
    {
        readonly RibbonControl ribbon;
        internal RibbonQuickAccessToolbar(RibbonControl ribbon) { this.ribbon = ribbon; }
        public BarItemLinkCollection ItemLinks { get; } = new BarItemLinkCollection();
        public bool ShowCustomizeItem { get; set; } = true;

        /// <summary>Writes the names of the items on the toolbar, one a line.</summary>
        public void SaveLayoutToStream(System.IO.Stream stream)
        {
            var w = new System.IO.StreamWriter(stream, System.Text.Encoding.UTF8);
            foreach (var l in ItemLinks) w.WriteLine(l.Item.Name);
            w.Flush();
        }

        /// <summary>Puts the named items of the ribbon back on the toolbar, in the saved order.</summary>
        public void RestoreLayoutFromStream(System.IO.Stream stream)
        {
            var names = new List<string>();
            using (var r = new System.IO.StreamReader(stream, System.Text.Encoding.UTF8))
                for (string line; (line = r.ReadLine()) != null;) if (line.Length > 0) names.Add(line);
            var items = names.Select(n => ribbon.Items.FirstOrDefault(i => i.Name == n)).Where(i => i != null).ToList();
            if (items.Count == 0 && names.Count > 0) return;
            ItemLinks.Clear();
            foreach (var i in items) ItemLinks.Add(i);
        }
    }

    /// <summary>The ribbon: a strip of page tabs (with the application button and quick access
    /// links) over a strip showing the selected page's groups. Items are real tool strip buttons.</summary>
    public class RibbonControl : Control, ISupportInitialize
    {
        readonly ToolStrip headerStrip = new ToolStrip { GripStyle = ToolStripGripStyle.Hidden, Dock = DockStyle.None, Stretch = true, CanOverflow = true, AutoSize = true };
        readonly ToolStrip pageStrip = new ToolStrip { GripStyle = ToolStripGripStyle.Hidden, Dock = DockStyle.None, Stretch = true, CanOverflow = true, AutoSize = true, ImageScalingSize = new Size(32, 32) };
        readonly ToolStripButton appButton = new ToolStripButton("\u2630") { Name = "ApplicationButton" };
        readonly List<RibbonControl> merged = new List<RibbonControl>();
        RibbonPage selectedPage;
        int initCount;
        DefaultBoolean showAppButton = DefaultBoolean.Default;
        object appDropDown;
        RibbonQuickAccessToolbarLocation toolbarLocation;
        bool minimized;

        public RibbonControl()
        {
            Toolbar = new RibbonQuickAccessToolbar(this);
            ExpandCollapseItem = new BarButtonItem { Name = "ExpandCollapseItem", Caption = "\u25B4" };
            ExpandCollapseItem.ItemClick += (s, e) => Minimized = !Minimized;
            Items.Added = i => { i.Ribbon = this; if (i.Id >= MaxItemId) MaxItemId = i.Id + 1; };
            Items.Add(ExpandCollapseItem);
            Pages.Added = p => { p.Ribbon = this; OnPageChanged(p); RefreshTabs(); };
            Pages.Removed = p => { if (p.Ribbon == this) p.Ribbon = null; if (selectedPage == p) selectedPage = null; RefreshTabs(); };
            PageCategories.Added = c => { c.Ribbon = this; foreach (var p in c.Pages) Pages.Add(p); };
            Toolbar.ItemLinks.Changed += (s, e) => RefreshTabs();
            appButton.Click += (s, e) => ShowApplicationMenu();
            Dock = DockStyle.Top;
            Controls.Add(pageStrip);
            Controls.Add(headerStrip);
            headerStrip.SizeChanged += (s, e) => PerformLayout();
            pageStrip.MouseUp += (s, e) => { if (e.Button == MouseButtons.Right) ShowToolbarMenu(pageStrip, e.Location, true); };
            headerStrip.MouseUp += (s, e) => { if (e.Button == MouseButtons.Right) ShowToolbarMenu(headerStrip, e.Location, false); };
            pageStrip.SizeChanged += (s, e) => PerformLayout();
            RefreshTabs();
        }

        public event EventHandler SelectedPageChanged;
        public event ItemClickEventHandler ItemClick;
        public event EventHandler Merge;
        public event EventHandler UnMerge;
        internal void RaiseItemClick(ItemClickEventArgs e) { ItemClick?.Invoke(this, e); if (MergeOwner != null) MergeOwner.RaiseItemClick(e); }

        public BarItems Items { get; } = new BarItems();
        public RibbonPageCollection Pages { get; } = new RibbonPageCollection();
        public RibbonPageCategoryCollection PageCategories { get; } = new RibbonPageCategoryCollection();
        public RepositoryItemList RepositoryItems { get; } = new RepositoryItemList();
        public BarButtonItem ExpandCollapseItem { get; }
        public int MaxItemId { get; set; }
        public RibbonStatusBar StatusBar { get; set; }
        public RibbonQuickAccessToolbar Toolbar { get; }
        public BarItemLinkCollection QuickToolbarItemLinks => Toolbar.ItemLinks;
        /// <summary>
        /// Only Hidden changes anything here. Default, Above and Below all put the quick access
        /// links at the start of the header strip, while DevExpress places the toolbar above or
        /// below the ribbon.
        /// </summary>
        public RibbonQuickAccessToolbarLocation ToolbarLocation { get => toolbarLocation; set { toolbarLocation = value; RefreshTabs(); } }
        public DefaultBoolean ShowApplicationButton { get => showAppButton; set { showAppButton = value; RefreshTabs(); } }
        public object ApplicationButtonDropDownControl { get => appDropDown; set { appDropDown = value; if (value is BackstageViewControl b && b.Ribbon == null) b.Ribbon = this; RefreshTabs(); } }
        public RibbonImageOptions ApplicationButtonImageOptions { get; } = new RibbonImageOptions();
        public string ApplicationButtonText { get; set; }
        public string ApplicationCaption { get; set; }
        public DefaultBoolean ShowDisplayOptionsMenuButton { get; set; }
        public DefaultBoolean ShowPageHeadersInFormCaption { get; set; }
        public DefaultBoolean ShowQatLocationSelector { get; set; }
        public bool ShowToolbarCustomizeItem { get; set; } = true;
        public DefaultBoolean ShowExpandCollapseButton { get; set; }
        public ShowPageHeadersMode ShowPageHeadersMode { get; set; }
        public RibbonMdiMergeStyle MdiMergeStyle { get; set; }
        public DefaultBoolean TransparentEditorsMode { get; set; }
        /// <summary>
        /// RibbonStyle and ColorScheme are stored but never read, and so are ShowPageHeadersMode
        /// and ShowPageHeadersInFormCaption above. The strips look the same for every value, while
        /// DevExpress changes the ribbon's look and tab headers by them.
        /// </summary>
        public RibbonControlStyle RibbonStyle { get; set; }
        public RibbonControlColorScheme ColorScheme { get; set; }
        public bool ShowCategoryInCaption { get; set; } = true;
        /// <summary>
        /// AllowMinimizeRibbon is never read. The collapse button, a tab click and
        /// ExpandCollapseItem toggle Minimized whatever its value, while in DevExpress false keeps
        /// the user from minimizing the ribbon.
        /// </summary>
        public bool AllowMinimizeRibbon { get; set; } = true;
        public bool AllowCustomization { get; set; }
        public bool AutoSizeItems { get; set; }
        public object Images { get; set; }
        public object LargeImages { get; set; }
        public object MenuManager { get; set; }
        public int MdiMergeOrder { get; set; }
        /// <summary>The ribbon this one's pages are shown in while its MDI child is merged.</summary>
        public RibbonControl MergeOwner { get; private set; }
        public IList<RibbonControl> MergedRibbons => merged.AsReadOnly();

        public bool Minimized
        {
            get => minimized;
            set { minimized = value; pageStrip.Visible = !value; ExpandCollapseItem.Caption = value ? "\u25BE" : "\u25B4"; PerformLayout(); }
        }

        /// <summary>The pages whose tabs show: own pages, then the merged MDI child's.</summary>
        public IEnumerable<RibbonPage> TotalPages => Pages.Concat(merged.SelectMany(m => m.Pages));
        public IEnumerable<RibbonPage> MergedPages => merged.SelectMany(m => m.Pages);

        public RibbonPage SelectedPage
        {
            get => selectedPage;
            set => SelectPage(value);
        }

        public void SelectPage(RibbonPage page)
        {
            if (page == null || !TotalPages.Contains(page) || !page.Visible) return;
            if (selectedPage == page) return;
            selectedPage = page;
            RefreshTabs();
            ShowPage();
            SelectedPageChanged?.Invoke(this, EventArgs.Empty);
        }

        /// <summary>Shows the pages of a child ribbon (an MDI child form's) among this one's tabs.</summary>
        public void MergeRibbon(RibbonControl child)
        {
            if (child == null || child == this || merged.Contains(child)) return;
            merged.Add(child);
            child.MergeOwner = this;
            child.Visible = false;
            RefreshTabs();
            Merge?.Invoke(this, EventArgs.Empty);
        }

        public void UnMergeRibbon()
        {
            if (merged.Count == 0) return;
            foreach (var child in merged.ToArray())
            {
                merged.Remove(child);
                child.MergeOwner = null;
                if (selectedPage != null && child.Pages.Contains(selectedPage)) selectedPage = null;
                if (!child.IsDisposed) { child.Visible = true; child.ShowPage(); }
            }
            RefreshTabs();
            ShowPage();
            UnMerge?.Invoke(this, EventArgs.Empty);
        }

        public void BeginInit() => initCount++;
        public void EndInit() { if (initCount > 0) initCount--; if (initCount == 0) { RefreshTabs(); ShowPage(); } }

        internal void OnPageChanged(RibbonPage page) { if (page == selectedPage && initCount == 0) ShowPage(); }

        /// <summary>Rebuilds the header: application button, quick access links, page tabs.</summary>
        internal void RefreshTabs()
        {
            if (initCount > 0) return;
            var pages = TotalPages.Where(p => p.Visible).ToList();
            if (selectedPage == null || !pages.Contains(selectedPage))
            {
                selectedPage = pages.FirstOrDefault();
                ShowPage();
            }
            headerStrip.SuspendLayout();
            headerStrip.Items.Clear();
            appButton.Image = ApplicationButtonImageOptions.Image;
            appButton.DisplayStyle = appButton.Image != null ? ToolStripItemDisplayStyle.Image : ToolStripItemDisplayStyle.Text;
            bool showApp = showAppButton == DefaultBoolean.True || (showAppButton == DefaultBoolean.Default && appDropDown != null);
            if (showApp) headerStrip.Items.Add(appButton);
            if (toolbarLocation != RibbonQuickAccessToolbarLocation.Hidden && Toolbar.ItemLinks.Count > 0)
            {
                Toolbar.ItemLinks.FillStrip(headerStrip.Items, false, false);
                headerStrip.Items.Add(new ToolStripSeparator());
            }
            foreach (var p in pages)
            {
                var tab = new ToolStripButton(p.Text) { Name = "Tab" + p.Name, Checked = p == selectedPage, Tag = p, Font = new Font(headerStrip.Font, p == selectedPage ? FontStyle.Bold : FontStyle.Regular) };
                tab.Click += (s, e) => { SelectPage(p); if (Minimized) Minimized = false; };
                headerStrip.Items.Add(tab);
                tab.Alignment = BarItem.StripAlignment(headerStrip, false);
            }
            var collapse = new ToolStripButton(minimized ? "\u25BE" : "\u25B4") { Name = "ExpandCollapse" };
            collapse.Click += (s, e) => Minimized = !Minimized;
            if (ShowExpandCollapseButton != DefaultBoolean.False) { headerStrip.Items.Add(collapse); collapse.Alignment = BarItem.StripAlignment(headerStrip, true); }
            if (showApp) appButton.Alignment = BarItem.StripAlignment(headerStrip, false);
            headerStrip.ResumeLayout();
        }

        /// <summary>Shows the selected page's groups, a separator between groups.</summary>
        internal void ShowPage()
        {
            if (initCount > 0 || MergeOwner != null) return;
            pageStrip.SuspendLayout();
            pageStrip.Items.Clear();
            if (selectedPage != null)
            {
                bool first = true;
                foreach (var g in selectedPage.Groups)
                {
                    if (!g.Visible) continue;
                    if (!first) { var sep = new ToolStripSeparator(); pageStrip.Items.Add(sep); sep.Alignment = BarItem.StripAlignment(pageStrip, false); }
                    int before = pageStrip.Items.Count;
                    g.ItemLinks.FillStrip(pageStrip.Items, false, false);
                    for (int i = before; i < pageStrip.Items.Count; i++)
                    {
                        var t = pageStrip.Items[i];
                        if (!g.Enabled) t.Enabled = false;
                        else if (t.Tag is BarItem bi) t.Enabled = bi.Enabled;
                        if (!string.IsNullOrEmpty(g.Text) && t.Tag is BarItem) t.ToolTipText = g.Text + ": " + t.ToolTipText.Split(new[] { ": " }, 2, StringSplitOptions.None).Last();
                    }
                    first = false;
                }
            }
            pageStrip.ResumeLayout();
            PerformLayout();
        }

        /// <summary>Right-click on a button: add it to the quick access toolbar, or remove it from there.</summary>
        void ShowToolbarMenu(ToolStrip strip, Point p, bool add)
        {
            var item = strip.GetItemAt(p)?.Tag as BarItem;
            if (item == null || !ShowToolbarCustomizeItem || toolbarLocation == RibbonQuickAccessToolbarLocation.Hidden) return;
            bool onToolbar = Toolbar.ItemLinks.Contains(item);
            if (add == onToolbar) return;
            var menu = new ContextMenuStrip { RightToLeft = RightToLeft };
            menu.Items.Add(add ? "Add to Quick Access Toolbar" : "Remove from Quick Access Toolbar", null, (s, e) =>
            {
                if (add) Toolbar.ItemLinks.Add(item); else Toolbar.ItemLinks.Remove(item);
            });
            menu.Show(strip, p);
        }

        /// <summary>Opens what the application button shows: a backstage view or a popup menu.</summary>
        public void ShowApplicationMenu()
        {
            if (appDropDown is BackstageViewControl b) b.Show();
            else if (appDropDown is PopupMenu m) m.ShowPopup(this, new Point(0, headerStrip.Height));
        }

        protected override void OnLayout(LayoutEventArgs e)
        {
            base.OnLayout(e);
            headerStrip.SetBounds(0, 0, ClientSize.Width, headerStrip.PreferredSize.Height);
            int h = headerStrip.Height;
            if (pageStrip.Visible)
            {
                int ph = 40;
                foreach (ToolStripItem t in pageStrip.Items) if (t.Available) ph = Math.Max(ph, t.GetPreferredSize(Size.Empty).Height + pageStrip.Padding.Vertical + 6);
                pageStrip.SetBounds(0, h, ClientSize.Width, Math.Max(pageStrip.PreferredSize.Height, ph));
                h += pageStrip.Height;
            }
            if (Height != h && Dock != DockStyle.Fill) Height = h;
        }

        protected override void OnRightToLeftChanged(EventArgs e) { base.OnRightToLeftChanged(e); RefreshTabs(); ShowPage(); }
        protected override void OnParentChanged(EventArgs e) { base.OnParentChanged(e); RefreshTabs(); ShowPage(); }

        /// <summary>Runs the item whose shortcut is this key; true when one ran.</summary>
        internal bool ProcessShortcut(Keys keyData)
        {
            if (keyData == Keys.None) return false;
            foreach (var r in new[] { this }.Concat(merged))
                foreach (var item in r.Items)
                    if (item.ItemShortcut.Key == keyData && item.Enabled && item.IsShown && !(item is BarSubItem))
                    {
                        item.PerformClick();
                        return true;
                    }
            return false;
        }

        protected override bool ProcessCmdKey(ref Message msg, Keys keyData) => ProcessShortcut(keyData) || base.ProcessCmdKey(ref msg, keyData);
    }

    /// <summary>The status bar of a ribbon form: a tool strip docked at the bottom showing its links.</summary>
    public class RibbonStatusBar : ToolStrip
    {
        public RibbonStatusBar()
        {
            Dock = DockStyle.Bottom;
            GripStyle = ToolStripGripStyle.Hidden;
            ItemLinks.Changed += (s, e) => Refill();
        }
        public BarItemLinkCollection ItemLinks { get; } = new BarItemLinkCollection();
        public RibbonControl Ribbon { get; set; }
        /// <summary>
        /// ShowSizeGrip is never read, so this tool strip draws no size grip whatever its value,
        /// while the DevExpress status bar shows one when it is true.
        /// </summary>
        public bool ShowSizeGrip { get; set; }

        protected override void OnRightToLeftChanged(EventArgs e) { base.OnRightToLeftChanged(e); Refill(); }
        protected override void OnParentChanged(EventArgs e) { base.OnParentChanged(e); Refill(); }

        void Refill()
        {
            SuspendLayout();
            Items.Clear();
            ItemLinks.FillStrip(Items, false, false);
            ResumeLayout();
        }
    }

    /// <summary>A form with a ribbon at the top and a ribbon status bar at the bottom. As an MDI
    /// parent it shows the active child's ribbon pages among its own (MdiMergeStyle).</summary>
    public class RibbonForm : DevExpress.XtraEditors.XtraForm
    {
        RibbonControl ribbon;
        Form mergedChild;
        public RibbonControl Ribbon
        {
            get => ribbon;
            set { ribbon = value; }
        }
        public RibbonStatusBar StatusBar { get; set; }
        public bool AllowFormGlass { get; set; }
        public DefaultBoolean AllowMdiChildButtons { get; set; }

        protected override void OnMdiChildActivate(EventArgs e)
        {
            base.OnMdiChildActivate(e);
            UpdateMerge();
        }

        /// <summary>Merges or un-merges the active MDI child's ribbon as MdiMergeStyle asks.</summary>
        internal void UpdateMerge()
        {
            if (ribbon == null || !IsMdiContainer) return;
            var child = ActiveMdiChild;
            if (mergedChild != null && mergedChild != child)
            {
                mergedChild.SizeChanged -= ChildSizeChanged;
                mergedChild.FormClosed -= ChildClosed;
            }
            var childRibbon = (child as RibbonForm)?.Ribbon;
            bool merge = childRibbon != null && !child.IsDisposed &&
                (ribbon.MdiMergeStyle == RibbonMdiMergeStyle.Always ||
                 ((ribbon.MdiMergeStyle == RibbonMdiMergeStyle.OnlyWhenMaximized || ribbon.MdiMergeStyle == RibbonMdiMergeStyle.Default) && FillsMdiArea(child)));
            if (merge && ribbon.MergedRibbons.Count == 1 && ribbon.MergedRibbons[0] == childRibbon) return;
            ribbon.UnMergeRibbon();
            if (child != null && mergedChild != child)
            {
                child.SizeChanged += ChildSizeChanged;
                child.FormClosed += ChildClosed;
            }
            mergedChild = child;
            if (merge) ribbon.MergeRibbon(childRibbon);
        }

        /// <summary>A maximized child, or one sized to the whole MDI area (as tabbed MDI shows them).</summary>
        static bool FillsMdiArea(Form child)
        {
            if (child.WindowState == FormWindowState.Maximized) return true;
            var area = child.Parent;
            return area != null && child.Width >= area.ClientSize.Width && child.Height >= area.ClientSize.Height;
        }

        void ChildSizeChanged(object sender, EventArgs e) => UpdateMerge();
        void ChildClosed(object sender, FormClosedEventArgs e)
        {
            if (sender == mergedChild) { mergedChild = null; ribbon?.UnMergeRibbon(); }
            BeginInvokeSafe(UpdateMerge);
        }

        void BeginInvokeSafe(Action a) { if (IsHandleCreated && !IsDisposed) BeginInvoke(a); }

        protected override bool ProcessCmdKey(ref Message msg, Keys keyData)
        {
            if (ribbon != null && ribbon.ProcessShortcut(keyData)) return true;
            return base.ProcessCmdKey(ref msg, keyData);
        }
    }

    public class BackstageViewItemEventArgs : EventArgs
    {
        public BackstageViewItemEventArgs(BackstageViewItemBase item) { Item = item; }
        public BackstageViewItemBase Item { get; }
    }
    public delegate void BackstageViewItemEventHandler(object sender, BackstageViewItemEventArgs e);

    [DesignTimeVisible(false), ToolboxItem(false)]
    public class BackstageViewItemBase : Component
    {
        string caption = ""; bool visible = true, enabled = true;
        internal BackstageViewControl Owner;
        public string Name { get; set; } = "";
        public string Caption { get => caption; set { caption = value ?? ""; Owner?.RefreshItems(); } }
        public bool Visible { get => visible; set { visible = value; Owner?.RefreshItems(); } }
        public bool Enabled { get => enabled; set { enabled = value; Owner?.RefreshItems(); } }
        public object Tag { get; set; }
        public RibbonImageOptions ImageOptions { get; } = new RibbonImageOptions();
        public Image Glyph { get => ImageOptions.Image; set => ImageOptions.Image = value; }
        public event BackstageViewItemEventHandler ItemPressed;
        internal virtual void Press() => ItemPressed?.Invoke(this, new BackstageViewItemEventArgs(this));
    }

    /// <summary>A tab of the backstage view: pressing it shows its ContentControl.</summary>
    public class BackstageViewTabItem : BackstageViewItemBase
    {
        BackstageViewClientControl content;
        public BackstageViewClientControl ContentControl { get => content; set { content = value; Owner?.PerformLayout(); } }
        public bool Selected { get => Owner != null ? Owner.SelectedTab == this : selected; set { selected = value; if (value && Owner != null) Owner.SelectedTab = this; } }
        internal bool selected;
        public event BackstageViewItemEventHandler SelectedChanged;
        internal void RaiseSelectedChanged() => SelectedChanged?.Invoke(this, new BackstageViewItemEventArgs(this));
        internal override void Press() { if (Owner != null) Owner.SelectedTab = this; base.Press(); }
    }

    /// <summary>A command of the backstage view: pressing it raises ItemClick and closes the view.</summary>
    public class BackstageViewButtonItem : BackstageViewItemBase
    {
        public event BackstageViewItemEventHandler ItemClick;
        internal override void Press() { base.Press(); ItemClick?.Invoke(this, new BackstageViewItemEventArgs(this)); Owner?.Close(); }
    }

    public class BackstageViewItemSeparator : BackstageViewItemBase { }

    /// <summary>The content area of a backstage tab.</summary>
    public class BackstageViewClientControl : Panel
    {
        public BackstageViewClientControl() { AutoScroll = true; }
    }

    public class BackstageViewItemCollection : IEnumerable<BackstageViewItemBase>, IEnumerable
    {
        readonly BackstageViewControl owner; readonly List<BackstageViewItemBase> list = new List<BackstageViewItemBase>();
        internal BackstageViewItemCollection(BackstageViewControl owner) { this.owner = owner; }
        public int Count => list.Count;
        public BackstageViewItemBase this[int index] => list[index];
        public void Add(BackstageViewItemBase item) { list.Add(item); item.Owner = owner; if (item is BackstageViewTabItem t && t.selected) owner.SelectedTab = t; owner.RefreshItems(); }
        public void AddRange(BackstageViewItemBase[] items) { foreach (var i in items) Add(i); }
        public void Remove(BackstageViewItemBase item) { if (list.Remove(item)) { item.Owner = null; owner.RefreshItems(); } }
        public int IndexOf(BackstageViewItemBase item) => list.IndexOf(item);
        public IEnumerator<BackstageViewItemBase> GetEnumerator() => list.GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => list.GetEnumerator();
    }

    /// <summary>The full-window view the application button opens: item list at the side, the
    /// selected tab's content beside it. Escape or the back button closes it.</summary>
    public class BackstageViewControl : Control, ISupportInitialize
    {
        readonly ToolStrip menu = new ToolStrip { GripStyle = ToolStripGripStyle.Hidden, LayoutStyle = ToolStripLayoutStyle.VerticalStackWithOverflow, Dock = DockStyle.None, AutoSize = false, Width = 180 };
        BackstageViewTabItem selectedTab;
        RibbonControl owner;

        public BackstageViewControl()
        {
            Items = new BackstageViewItemCollection(this);
            Visible = false;
            Controls.Add(menu);
            RefreshItems();
        }

        public BackstageViewItemCollection Items { get; }
        public event EventHandler Shown;
        public event EventHandler Hidden;
        public event BackstageViewItemEventHandler SelectedTabChanged;

        internal RibbonControl Ribbon { get => owner; set => owner = value; }
        public Control OwnerControl { get => owner; set { owner = value as RibbonControl; } }
        public BackstageViewTabItem SelectedTab
        {
            get => selectedTab;
            set
            {
                if (selectedTab == value) return;
                selectedTab = value;
                RefreshItems();
                PerformLayout();
                value?.RaiseSelectedChanged();
                SelectedTabChanged?.Invoke(this, new BackstageViewItemEventArgs(value));
            }
        }
        public int SelectedTabIndex
        {
            get => selectedTab == null ? -1 : Items.IndexOf(selectedTab);
            set { if (value >= 0 && value < Items.Count && Items[value] is BackstageViewTabItem t) SelectedTab = t; }
        }
        public bool IsShown => Visible;

        public void BeginInit() { }
        public void EndInit() { RefreshItems(); }

        /// <summary>Shows the view over its form's client area.</summary>
        public new void Show()
        {
            var form = owner?.FindForm() ?? FindForm();
            if (form == null) return;
            if (Parent == null) form.Controls.Add(this);
            Dock = DockStyle.Fill;
            BringToFront();
            Visible = true;
            if (!ContainsFocus) { Focus(); OnEnter(EventArgs.Empty); }
            if (selectedTab == null || !selectedTab.Visible) SelectedTab = Items.OfType<BackstageViewTabItem>().FirstOrDefault(t => t.Visible);
            selectedTab?.Press();
            Shown?.Invoke(this, EventArgs.Empty);
        }

        public void Close()
        {
            if (!Visible) return;
            Visible = false;
            Hidden?.Invoke(this, EventArgs.Empty);
        }
        public void ShowPopup() => Show();
        public void HidePopup() => Close();

        internal void RefreshItems()
        {
            menu.SuspendLayout();
            menu.Items.Clear();
            var back = new ToolStripButton("\u2190") { Name = "Back" };
            back.Click += (s, e) => Close();
            menu.Items.Add(back);
            foreach (var item in Items)
            {
                if (item is BackstageViewItemSeparator) { menu.Items.Add(new ToolStripSeparator { Available = item.Visible }); continue; }
                var b = new ToolStripButton(item.Caption, item.ImageOptions.Image) { Name = item.Name, Available = item.Visible, Enabled = item.Enabled, Checked = item == selectedTab, TextImageRelation = TextImageRelation.ImageBeforeText };
                b.Click += (s, e) => item.Press();
                menu.Items.Add(b);
            }
            menu.ResumeLayout();
        }

        protected override void OnLayout(LayoutEventArgs e)
        {
            base.OnLayout(e);
            bool rtl = RightToLeft == RightToLeft.Yes;
            var r = ClientRectangle;
            menu.SetBounds(rtl ? r.Right - menu.Width : r.Left, r.Top, menu.Width, r.Height);
            var content = new Rectangle(rtl ? r.Left : r.Left + menu.Width, r.Top, Math.Max(0, r.Width - menu.Width), r.Height);
            foreach (Control c in Controls)
            {
                if (c == menu) continue;
                bool shown = selectedTab != null && selectedTab.ContentControl == c;
                c.Visible = shown;
                if (shown) c.Bounds = content;
            }
        }

        protected override bool ProcessCmdKey(ref Message msg, Keys keyData)
        {
            if (keyData == Keys.Escape) { Close(); return true; }
            return base.ProcessCmdKey(ref msg, keyData);
        }
    }
}

namespace DevExpress.XtraBars.Ribbon.Gallery
{
    public enum ShowScrollBar { Auto, Show, Hide }
    public enum ImageLayoutMode { Default, Stretch, ZoomInside, Squeeze }

    public class GalleryAppearances
    {
        public StateAppearances ItemCaptionAppearance { get; } = new StateAppearances();
        public StateAppearances ItemDescriptionAppearance { get; } = new StateAppearances();
        public StateAppearances ItemAppearance { get; } = new StateAppearances();
    }

    /// <summary>Groups of gallery items; here listed as menu entries.</summary>
    public class BaseGallery
    {
        public GalleryAppearances Appearance { get; } = new GalleryAppearances();
        public int ColumnCount { get; set; }
        public int RowCount { get; set; }
        public Size ImageSize { get; set; }
        public GalleryItemGroupCollection Groups { get; } = new GalleryItemGroupCollection();
        public DevExpress.Utils.Drawing.ImageLayoutMode ItemImageLayout { get; set; }
        public DevExpress.Utils.Locations ItemImageLocation { get; set; }
        public DevExpress.Skins.SkinPaddingEdges ItemImagePadding { get; set; }
        public DevExpress.Skins.SkinPaddingEdges ItemTextPadding { get; set; }
        public bool ShowGroupCaption { get; set; } = true;
        public bool ShowItemText { get; set; }
        public event GalleryItemClickEventHandler ItemClick;
        /// <summary>Raises the item's and the gallery's ItemClick, as a click on the item does.</summary>
        public void PerformItemClick(GalleryItem item)
        {
            if (item == null || !item.Enabled) return;
            item.OnItemClick();
            ItemClick?.Invoke(this, new GalleryItemClickEventArgs(item));
        }
    }

    public class StandaloneGallery : BaseGallery
    {
        public bool AllowFilter { get; set; }
        public ShowScrollBar ShowScrollBar { get; set; }
    }

    public class InDropDownGallery : StandaloneGallery { }

    public delegate void GalleryItemClickEventHandler(object sender, GalleryItemClickEventArgs e);
    public class GalleryItemClickEventArgs : EventArgs
    {
        public GalleryItemClickEventArgs(GalleryItem item) { Item = item; }
        public GalleryItem Item { get; }
    }
}

namespace DevExpress.XtraBars.Ribbon
{
    using DevExpress.XtraBars.Ribbon.Gallery;

    public class GalleryItem
    {
        public GalleryItem() { }
        public GalleryItem(Image image, string caption, string description) { ImageOptions.Image = image; Caption = caption; Description = description; }
        public string Caption { get; set; } = "";
        public string Description { get; set; } = "";
        public string Hint { get; set; }
        public object Tag { get; set; }
        public object Value { get; set; }
        public bool Checked { get; set; }
        public bool Visible { get; set; } = true;
        public bool Enabled { get; set; } = true;
        public RibbonImageOptions ImageOptions { get; } = new RibbonImageOptions();
        public Image Image { get => ImageOptions.Image; set => ImageOptions.Image = value; }
        public SuperToolTip SuperTip { get; set; }
        public event GalleryItemClickEventHandler ItemClick;
        /// <summary>What a click on the item does: raises ItemClick.</summary>
        protected internal virtual void OnItemClick() => ItemClick?.Invoke(this, new GalleryItemClickEventArgs(this));
    }

    public class GalleryItemCollection : List<GalleryItem>
    {
        public new void AddRange(IEnumerable<GalleryItem> items) => base.AddRange(items);
    }

    public class GalleryItemGroup
    {
        public string Caption { get; set; } = "";
        public string Name { get; set; } = "";
        public bool Visible { get; set; } = true;
        public GalleryItemCollection Items { get; } = new GalleryItemCollection();
    }

    public class GalleryItemGroupCollection : List<GalleryItemGroup>
    {
        public new void AddRange(IEnumerable<GalleryItemGroup> items) => base.AddRange(items);
    }


    /// <summary>A gallery in a ribbon: a drop-down listing its gallery's items.</summary>
    public class RibbonGalleryBarItem : BarSubItem
    {
        public InDropDownGallery Gallery { get; } = new InDropDownGallery();
        public event GalleryItemClickEventHandler GalleryItemClick;
        public RibbonGalleryBarItem() { Gallery.ItemClick += (s, e) => GalleryItemClick?.Invoke(this, e); }

        /// <summary>
        /// DevExpress shows a gallery as a grid of item images inside the ribbon. This stub builds
        /// a plain drop-down whose menu entries are recreated from every visible group's items each
        /// time it opens. ColumnCount, RowCount, ImageSize, ShowItemText, group captions and the
        /// appearances are never read.
        /// </summary>
        internal override ToolStripItem CreateToolStripItem(BarItemLink link, bool inMenu)
        {
            var t = (ToolStripDropDownItem)base.CreateToolStripItem(link, inMenu);
            t.DropDownOpening += (s, e) =>
            {
                t.DropDownItems.Clear();
                foreach (var g in Gallery.Groups)
                    foreach (var i in g.Items)
                    {
                        var m = new ToolStripMenuItem(string.IsNullOrEmpty(i.Caption) ? i.Hint : i.Caption, i.ImageOptions.Image) { Available = i.Visible, Enabled = i.Enabled, Checked = i.Checked };
                        m.Click += (s2, e2) => Gallery.PerformItemClick(i);
                        t.DropDownItems.Add(m);
                    }
            };
            return t;
        }
    }
}
