// Stand-in for DevExpress (DevExpress.XtraTabbedMdi): a strip of tabs under the main window's ribbon,
// one per MDI child, each shown maximized; picking a tab activates its child and activating a child selects its tab.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Linq;
using System.Windows.Forms;
using DevExpress.Utils;

namespace DevExpress.XtraTabbedMdi
{
    public class XtraMdiTabPage
    {
        internal XtraMdiTabPage(Form child) { MdiChild = child; }
        public Form MdiChild { get; }
            }

    public class XtraTabbedMdiManager : Component, ISupportInitialize
    {
        readonly List<XtraMdiTabPage> pages = new List<XtraMdiTabPage>();
        readonly TabControl strip = new TabControl { Dock = DockStyle.Top, Height = 24, Visible = false };
        Form parent;
        XtraMdiTabPage selected;
        bool syncing;

        public XtraTabbedMdiManager() { strip.SelectedIndexChanged += (s, e) => { if (!syncing && strip.SelectedIndex >= 0) SelectedPage = pages[strip.SelectedIndex]; }; }
        public XtraTabbedMdiManager(IContainer container) : this() { container?.Add(this); }

        public DefaultBoolean UseFormIconAsPageImage { get; set; }
        internal IList<XtraMdiTabPage> Pages => pages.AsReadOnly();
        public event EventHandler SelectedPageChanged;

        public Form MdiParent
        {
            get => parent;
            set
            {
                if (parent != null) { parent.MdiChildActivate -= OnChildActivate; parent.Controls.Remove(strip); }
                parent = value;
                if (parent == null) return;
                parent.MdiChildActivate += OnChildActivate;
                parent.Controls.Add(strip);
                strip.BringToFront(); // docked last, so it sits below the ribbon and above the MDI area
            }
        }

        public XtraMdiTabPage SelectedPage
        {
            get => selected;
            set
            {
                if (value == null || value == selected) return;
                value.MdiChild.Activate();
                Select(value);
            }
        }

        void Select(XtraMdiTabPage page)
        {
            if (page == selected) return;
            selected = page;
            syncing = true;
            strip.SelectedIndex = pages.IndexOf(page);
            syncing = false;
            SelectedPageChanged?.Invoke(this, EventArgs.Empty);
        }

        void OnChildActivate(object sender, EventArgs e)
        {
            var child = parent.ActiveMdiChild;
            if (child == null) return;
            var page = pages.FirstOrDefault(p => p.MdiChild == child);
            if (page == null)
            {
                page = new XtraMdiTabPage(child);
                pages.Add(page);
                var tab = new TabPage(child.Text);
                strip.TabPages.Add(tab);
                child.TextChanged += (s, a) => tab.Text = child.Text;
                child.FormClosed += (s, a) =>
                {
                    int i = pages.IndexOf(page);
                    if (i < 0) return;
                    pages.RemoveAt(i);
                    syncing = true; strip.TabPages.RemoveAt(i); syncing = false;
                    strip.Visible = pages.Count > 0;
                    // With tabs left, activating the next child selects its tab; after the last one SelectedPage is Nothing.
                    if (selected == page) { selected = null; if (pages.Count == 0) SelectedPageChanged?.Invoke(this, EventArgs.Empty); }
                };
                strip.Visible = true;
            }
            // Tabbed MDI shows every child filling the MDI area, so the parent merges its ribbon.
            if (child.WindowState != FormWindowState.Maximized) child.WindowState = FormWindowState.Maximized;
            Select(page);
        }

        public void BeginInit() { }
        public void EndInit() { }

        protected override void Dispose(bool disposing)
        {
            if (disposing) MdiParent = null;
            base.Dispose(disposing);
        }
    }
}
