// Stand-in for DevExpress (XtraEditors): forms, user controls, the message box and global settings,
// on plain Windows Forms.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.Utils;

namespace DevExpress.XtraEditors
{
    /// <summary>A form; Appearance sets its font and colours.</summary>
    public class XtraForm : Form
    {
        public XtraForm()
        {
            Appearance.Changed += (s, e) => Appearance.ApplyTo(this);
            if (WindowsFormsSettings.DefaultFont != null) Font = WindowsFormsSettings.DefaultFont;
        }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public DevExpress.LookAndFeel.UserLookAndFeel LookAndFeel { get; } = new DevExpress.LookAndFeel.UserLookAndFeel();

        bool loaded, creating, loadPending;
        /// <summary>Load is raised once: Mono raises it again when a Load handler sets a property that
        /// recreates the window (ShowInTaskbar, FormBorderStyle). Mono raises it while the window is still
        /// being made; a window recreated from there is left behind, live, and feeds the closed form mouse
        /// messages, so Load waits until the window is made.</summary>
        protected override void OnLoad(EventArgs e) { if (loaded) return; if (creating) { loadPending = true; return; } loaded = true; base.OnLoad(e); }
        protected override void CreateHandle()
        {
            creating = true;
            try { base.CreateHandle(); } finally { creating = false; }
            if (!loadPending) return;
            loadPending = false;
            try { OnLoad(EventArgs.Empty); } catch (Exception ex) { Application.OnThreadException(ex); }
        }
    }

    /// <summary>A user control; Appearance sets its font and colours.</summary>
    public class XtraUserControl : UserControl
    {
        public XtraUserControl() { Appearance.Changed += (s, e) => Appearance.ApplyTo(this); }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public DevExpress.LookAndFeel.UserLookAndFeel LookAndFeel { get; } = new DevExpress.LookAndFeel.UserLookAndFeel();
    }

    /// <summary>The suite's message box: the Windows Forms MessageBox.</summary>
    public static class XtraMessageBox
    {
        public static DialogResult Show(string text) => MessageBox.Show(text);
        public static DialogResult Show(string text, string caption) => MessageBox.Show(text, caption);
        public static DialogResult Show(string text, string caption, MessageBoxButtons buttons) => MessageBox.Show(text, caption, buttons);
        public static DialogResult Show(string text, string caption, MessageBoxButtons buttons, MessageBoxIcon icon) => MessageBox.Show(text, caption, buttons, icon);
        public static DialogResult Show(string text, string caption, MessageBoxButtons buttons, MessageBoxIcon icon, MessageBoxDefaultButton defaultButton) => MessageBox.Show(text, caption, buttons, icon, defaultButton);
        public static DialogResult Show(IWin32Window owner, string text) => MessageBox.Show(owner, text);
        public static DialogResult Show(IWin32Window owner, string text, string caption) => MessageBox.Show(owner, text, caption);
        public static DialogResult Show(IWin32Window owner, string text, string caption, MessageBoxButtons buttons) => MessageBox.Show(owner, text, caption, buttons);
        public static DialogResult Show(IWin32Window owner, string text, string caption, MessageBoxButtons buttons, MessageBoxIcon icon) => MessageBox.Show(owner, text, caption, buttons, icon);
        public static DialogResult Show(IWin32Window owner, string text, string caption, MessageBoxButtons buttons, MessageBoxIcon icon, MessageBoxDefaultButton defaultButton) => MessageBox.Show(owner, text, caption, buttons, icon, defaultButton);
    }

    /// <summary>Settings for every control of the suite.</summary>
    public static class WindowsFormsSettings
    {
        static Font defaultFont;
        /// <summary>The font forms of the suite use: new forms start with it, open ones take it.</summary>
        public static Font DefaultFont
        {
            get => defaultFont;
            set
            {
                defaultFont = value;
                if (value == null) return;
                foreach (Form f in Application.OpenForms) if (f is XtraForm) f.Font = value;
            }
        }
        public static Font DefaultMenuFont { get; set; }
        public static bool GDIPlusPaint { get; private set; }
        /// <summary>Painting here is always done by GDI+ (Windows Forms on Mono).</summary>
        public static void ForceGDIPlusPaint() => GDIPlusPaint = true;
    }
}
