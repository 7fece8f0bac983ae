// Stand-in for DevExpress (DevExpress.XtraNavBar): a navigation bar of groups with link items,
// shown as a vertical Windows Forms ToolStrip; a click on a link raises LinkClicked.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using DevExpress.Utils;

namespace DevExpress.XtraNavBar
{
    /// <summary>
    /// Imitates the DevExpress navigation bar with a vertical Windows Forms ToolStrip. Rebuild
    /// clears and refills it after changes to groups, items, captions, visibility or state, except
    /// while BeginInit holds. In NavigationPane view only the active group (or the first one)
    /// opens. In the other views each group's Expanded decides, and a click on the group's header
    /// toggles it.
    /// </summary>
    public enum NavBarGroupStyle { Default, LargeIconsText, SmallIconsText, LargeIconsList, SmallIconsList, ControlContainer }
    public enum NavBarViewKind { Default, ExplorerBar, NavigationPane, SideBar }

    public class NavBarLinkEventArgs : EventArgs
    {
        public NavBarLinkEventArgs(NavBarItemLink link) { Link = link; }
        public NavBarItemLink Link { get; }
    }
    public delegate void NavBarLinkEventHandler(object sender, NavBarLinkEventArgs e);

    public class NavBarImageOptions
    {
        public Image SmallImage { get; set; }
        public Image LargeImage { get; set; }
        /// <summary>
        /// SvgImage and both image indices are never read when drawing in this stub, while
        /// DevExpress draws the vector image, or the indexed picture from SmallImages or
        /// LargeImages.
        /// </summary>
        public DevExpress.Utils.Svg.SvgImage SvgImage { get; set; }
        public int SmallImageIndex { get; set; } = -1;
        public int LargeImageIndex { get; set; } = -1;
    }

    [DesignTimeVisible(false), ToolboxItem(false)]
    public class NavElement : Component
    {
        string caption = ""; bool visible = true;
        internal NavBarControl Owner;
        public string Name { get; set; } = "";
        public string Caption { get => caption; set { caption = value ?? ""; Owner?.Rebuild(); } }
        public bool Visible { get => visible; set { visible = value; Owner?.Rebuild(); } }
        public string Hint { get; set; }
        public object Tag { get; set; }
        public NavBarImageOptions ImageOptions { get; } = new NavBarImageOptions();
        public Image SmallImage { get => ImageOptions.SmallImage; set => ImageOptions.SmallImage = value; }
        public Image LargeImage { get => ImageOptions.LargeImage; set => ImageOptions.LargeImage = value; }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
    }

    /// <summary>A command of a navigation bar; each link of it raises LinkClicked when clicked.</summary>
    public class NavBarItem : NavElement
    {
        bool enabled = true;
        public NavBarItem() { }
        public NavBarItem(string caption) { Caption = caption; }
        public bool Enabled { get => enabled; set { enabled = value; Owner?.Rebuild(); } }
        public event NavBarLinkEventHandler LinkClicked;
        public event NavBarLinkEventHandler LinkPressed;
        internal void RaiseClick(NavBarItemLink link)
        {
            if (!enabled) return;
            var e = new NavBarLinkEventArgs(link);
            LinkPressed?.Invoke(this, e);
            LinkClicked?.Invoke(this, e);
            Owner?.RaiseLinkClicked(e);
        }
    }

    public class NavBarItemLink
    {
        public NavBarItemLink() { }
        public NavBarItemLink(NavBarItem item) { Item = item; }
        public NavBarItem Item { get; set; }
        public NavBarGroup Group { get; internal set; }
        public string Caption => Item?.Caption;
        public bool Visible => Item?.Visible ?? false;
        public void PerformClick() => Item?.RaiseClick(this);
    }

    public class NavLinkCollection : IEnumerable<NavBarItemLink>, IEnumerable
    {
        readonly NavBarGroup group; readonly List<NavBarItemLink> list = new List<NavBarItemLink>();
        internal NavLinkCollection(NavBarGroup group) { this.group = group; }
        public int Count => list.Count;
        public NavBarItemLink this[int index] => list[index];
        public NavBarItemLink Add(NavBarItem item) { var l = new NavBarItemLink(item); Add(l); return l; }
        public void Add(NavBarItemLink link) { link.Group = group; list.Add(link); group.Owner?.Rebuild(); }
        public void AddRange(NavBarItemLink[] links) { foreach (var l in links) Add(l); }
        public void Remove(NavBarItemLink link) { list.Remove(link); group.Owner?.Rebuild(); }
        public void Clear() { list.Clear(); group.Owner?.Rebuild(); }
        public IEnumerator<NavBarItemLink> GetEnumerator() => list.GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => list.GetEnumerator();
    }

    /// <summary>A group of links with a caption; a click on the caption expands or collapses it.</summary>
    public class NavBarGroup : NavElement
    {
        bool expanded;
        public NavBarGroup() { ItemLinks = new NavLinkCollection(this); }
        public NavBarGroup(string caption) : this() { Caption = caption; }
        public NavLinkCollection ItemLinks { get; }
        public NavBarGroupStyle GroupStyle { get; set; }
        public bool Expanded { get => expanded; set { expanded = value; Owner?.Rebuild(); } }
        /// <summary>
        /// Rebuild never shows this control, unlike DevExpress, where a group whose GroupStyle is
        /// ControlContainer shows its container in place of links.
        /// </summary>
        public Control ControlContainer { get; set; }
        public NavBarItemLink AddItem() { var i = new NavBarItem(); Owner?.Items.Add(i); return ItemLinks.Add(i); }
    }

    public class NavGroupCollection : List<NavBarGroup>
    {
        internal Action<NavBarGroup> Added;
        public new void Add(NavBarGroup g) { base.Add(g); Added?.Invoke(g); }
        public new void AddRange(IEnumerable<NavBarGroup> groups) { foreach (var g in groups) Add(g); }
    }

    public class NavItemCollection : List<NavBarItem>
    {
        internal Action<NavBarItem> Added;
        public new void Add(NavBarItem i) { base.Add(i); Added?.Invoke(i); }
        public new void AddRange(IEnumerable<NavBarItem> items) { foreach (var i in items) Add(i); }
    }

    public class NavPaneOptions
    {
        public int ExpandedWidth { get; set; }
        public bool ShowExpandButton { get; set; } = true;
        public bool ShowOverflowPanel { get; set; } = true;
        /// <summary>
        /// None of these pane options is read, so this stub never collapses the pane or shows an
        /// overflow panel, as DevExpress does in NavigationPane view.
        /// </summary>
        public NavPaneState NavPaneState { get; set; }
    }
    public enum NavPaneState { Expanded, Collapsed }

    /// <summary>The navigation bar: group captions and, under the expanded or active group, its links.</summary>
    public class NavBarControl : Control, ISupportInitialize
    {
        readonly ToolStrip strip = new ToolStrip { GripStyle = ToolStripGripStyle.Hidden, LayoutStyle = ToolStripLayoutStyle.VerticalStackWithOverflow, Dock = DockStyle.Fill, AutoSize = false };
        NavBarGroup active;
        int initCount;

        public NavBarControl()
        {
            Groups.Added = g => { g.Owner = this; foreach (var l in g.ItemLinks) if (l.Item != null && !Items.Contains(l.Item)) Items.Add(l.Item); Rebuild(); };
            Items.Added = i => { i.Owner = this; Rebuild(); };
            Controls.Add(strip);
        }

        public event NavBarLinkEventHandler LinkClicked;
        public event NavBarGroupEventHandler ActiveGroupChanged;
        internal void RaiseLinkClicked(NavBarLinkEventArgs e) => LinkClicked?.Invoke(this, e);

        public NavGroupCollection Groups { get; } = new NavGroupCollection();
        public NavItemCollection Items { get; } = new NavItemCollection();
        public NavPaneOptions OptionsNavPane { get; } = new NavPaneOptions();
        public NavBarViewKind PaintStyleKind { get; set; }
        public object SmallImages { get; set; }
        public object LargeImages { get; set; }
        public NavBarGroup ActiveGroup
        {
            get => active;
            set { active = value; if (value != null) value.Expanded = true; Rebuild(); ActiveGroupChanged?.Invoke(this, new NavBarGroupEventArgs(value)); }
        }

        public void BeginInit() => initCount++;
        public void EndInit() { if (initCount > 0) initCount--; Rebuild(); }
        public void BeginUpdate() => BeginInit();
        public void EndUpdate() => EndInit();

        internal void Rebuild()
        {
            if (initCount > 0) return;
            strip.SuspendLayout();
            strip.Items.Clear();
            bool pane = PaintStyleKind == NavBarViewKind.NavigationPane;
            foreach (var g in Groups)
            {
                if (!g.Visible) continue;
                var group = g;
                bool open = pane ? g == (active ?? Groups.FirstOrDefault()) : g.Expanded;
                var header = new ToolStripButton(g.Caption, g.ImageOptions.SmallImage ?? g.ImageOptions.LargeImage) { Font = new Font(Font, FontStyle.Bold), Checked = open, TextImageRelation = TextImageRelation.ImageBeforeText, ImageScaling = ToolStripItemImageScaling.None };
                header.Click += (s, e) => { if (pane) ActiveGroup = group; else group.Expanded = !group.Expanded; };
                strip.Items.Add(header);
                if (!open) continue;
                foreach (var l in g.ItemLinks)
                {
                    if (l.Item == null || !l.Item.Visible) continue;
                    var link = l;
                    bool large = g.GroupStyle == NavBarGroupStyle.LargeIconsText || g.GroupStyle == NavBarGroupStyle.LargeIconsList;
                    var img = large ? (l.Item.ImageOptions.LargeImage ?? l.Item.ImageOptions.SmallImage) : (l.Item.ImageOptions.SmallImage ?? l.Item.ImageOptions.LargeImage);
                    if (img != null && !large && img.Height > 20) img = new Bitmap(img, 16, 16);
                    var b = new ToolStripButton(l.Item.Caption, img) { Enabled = l.Item.Enabled, Tag = l, TextImageRelation = large ? TextImageRelation.ImageAboveText : TextImageRelation.ImageBeforeText, ImageScaling = ToolStripItemImageScaling.None, ToolTipText = l.Item.Hint ?? l.Item.Caption };
                    b.Click += (s, e) => link.Item.RaiseClick(link);
                    strip.Items.Add(b);
                }
                strip.Items.Add(new ToolStripSeparator());
            }
            strip.ResumeLayout();
        }
    }

    public class NavBarGroupEventArgs : EventArgs
    {
        public NavBarGroupEventArgs(NavBarGroup group) { Group = group; }
        public NavBarGroup Group { get; }
    }
    public delegate void NavBarGroupEventHandler(object sender, NavBarGroupEventArgs e);
}
