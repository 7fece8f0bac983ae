// Stand-in for DevExpress (XtraEditors.ButtonPanel, XtraEditors.ButtonsPanelControl and the button
// events of XtraBars.Docking2010): header buttons of group controls and layout groups, and the
// GroupControl that shows them.
using System;
using System.Collections.ObjectModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraEditors.ButtonPanel;

namespace DevExpress.XtraBars.Docking2010
{
    public enum ButtonStyle { PushButton, CheckButton }

    public class BaseButtonEventArgs : EventArgs
    {
        public BaseButtonEventArgs(IBaseButton button) { Button = button; }
        public IBaseButton Button { get; }
    }
    public delegate void BaseButtonEventHandler(object sender, BaseButtonEventArgs e);
}

namespace DevExpress.XtraEditors.ButtonPanel
{
    public enum ImageLocation { Default, BeforeText, AfterText, AboveText, BelowText }

    public interface IButtonProperties
    {
        string Caption { get; set; }
        bool Enabled { get; set; }
        bool Visible { get; set; }
        bool Checked { get; set; }
        object Tag { get; set; }
        string ToolTip { get; set; }
    }

    /// <summary>A header button.</summary>
    public interface IBaseButton
    {
        IButtonProperties Properties { get; }
        string Caption { get; set; }
        bool Enabled { get; set; }
        bool Visible { get; set; }
        bool Checked { get; set; }
        object Tag { get; set; }
    }
}

namespace DevExpress.XtraEditors.ButtonsPanelControl
{
    public class ButtonImageOptions
    {
        public Image Image { get; set; }
        public DevExpress.Utils.Svg.SvgImage SvgImage { get; set; }
        public DevExpress.XtraEditors.ButtonPanel.ImageLocation Location { get; set; }
        public int ImageIndex { get; set; } = -1;
    }

    /// <summary>A header button of a group; its Properties are the button itself.</summary>
    public class GroupBoxButton : IBaseButton, IButtonProperties
    {
        public GroupBoxButton() { }
        public GroupBoxButton(string caption) { Caption = caption; }
        public GroupBoxButton(string caption, bool isLeft, ButtonImageOptions imageOptions, DevExpress.XtraBars.Docking2010.ButtonStyle style,
            string toolTip, int groupIndex, bool enabled, SuperToolTip superTip, bool useCaption, bool isChecked, bool visible, object tag, int visibleIndex)
        {
            Caption = caption ?? ""; IsLeft = isLeft; ImageOptions = imageOptions ?? new ButtonImageOptions(); Style = style; ToolTip = toolTip ?? "";
            GroupIndex = groupIndex; Enabled = enabled; SuperTip = superTip; UseCaption = useCaption; Checked = isChecked; Visible = visible; Tag = tag; VisibleIndex = visibleIndex;
        }

        public IButtonProperties Properties => this;
        public string Caption { get; set; } = "";
        public bool IsLeft { get; set; }
        public ButtonImageOptions ImageOptions { get; set; } = new ButtonImageOptions();
        public DevExpress.XtraBars.Docking2010.ButtonStyle Style { get; set; }
        public string ToolTip { get; set; } = "";
        public int GroupIndex { get; set; } = -1;
        public bool Enabled { get; set; } = true;
        public SuperToolTip SuperTip { get; set; }
        public bool UseCaption { get; set; } = true;
        public bool Checked { get; set; }
        public bool Visible { get; set; } = true;
        public object Tag { get; set; }
        public int VisibleIndex { get; set; } = -1;
    }

    public class BaseButtonCollection : Collection<IBaseButton>
    {
        internal Action Changed;
        public void AddRange(IBaseButton[] buttons) { foreach (var b in buttons) Add(b); }
        protected override void InsertItem(int index, IBaseButton item) { base.InsertItem(index, item); Changed?.Invoke(); }
        protected override void RemoveItem(int index) { base.RemoveItem(index); Changed?.Invoke(); }
        protected override void ClearItems() { base.ClearItems(); Changed?.Invoke(); }
    }
}

namespace DevExpress.XtraEditors
{
    using DevExpress.XtraEditors.ButtonsPanelControl;

    /// <summary>A captioned group box; its header buttons raise CustomButtonClick.</summary>
    public class GroupControl : GroupBox, System.ComponentModel.ISupportInitialize
    {
        public void BeginInit() { }
        public void EndInit() { }
        readonly FlowLayoutPanel header = new FlowLayoutPanel { AutoSize = true, AutoSizeMode = AutoSizeMode.GrowAndShrink, WrapContents = false, Padding = Padding.Empty, Margin = Padding.Empty };
        bool showCaption = true; string caption = "";

        public GroupControl()
        {
            CustomHeaderButtons.Changed = BuildHeader;
            AppearanceCaption.Changed += (s, e) => AppearanceCaption.ApplyTo(this);
            Appearance.Changed += (s, e) => Appearance.ApplyTo(this);
        }

        public BaseButtonCollection CustomHeaderButtons { get; } = new BaseButtonCollection();
        public GroupElementLocation CustomHeaderButtonsLocation { get; set; }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public AppearanceObject AppearanceCaption { get; } = new AppearanceObject();
        public DevExpress.LookAndFeel.UserLookAndFeel LookAndFeel { get; } = new DevExpress.LookAndFeel.UserLookAndFeel();
        public object StyleController { get; set; }
        /// <summary>
        /// BorderStyle, like LookAndFeel and StyleController, is only stored in this stub and
        /// changes nothing on screen, whereas DevExpress draws the group's border according to it.
        /// </summary>
        public DevExpress.XtraEditors.Controls.BorderStyles BorderStyle { get; set; }
        public event DevExpress.XtraBars.Docking2010.BaseButtonEventHandler CustomButtonClick;
        public event DevExpress.XtraBars.Docking2010.BaseButtonEventHandler CustomButtonChecked;
        public event DevExpress.XtraBars.Docking2010.BaseButtonEventHandler CustomButtonUnchecked;

        /// <summary>
        /// Turning the caption off here only blanks the GroupBox text and leaves its frame drawn,
        /// whereas in DevExpress it hides the whole caption bar.
        /// </summary>
        public bool ShowCaption { get => showCaption; set { showCaption = value; base.Text = value ? caption : ""; } }
        public override string Text { get => caption; set { caption = value ?? ""; base.Text = showCaption ? caption : ""; } }

        /// <summary>
        /// This stub turns header buttons into real WinForms Button and CheckBox children, rebuilt
        /// only when the collection itself changes, so a later change to a listed button's Caption,
        /// Enabled or Visible shows only after the next add, remove or clear. DevExpress paints the
        /// buttons itself inside the caption bar and reflects property changes directly.
        /// </summary>
        void BuildHeader()
        {
            header.Controls.Clear();
            foreach (IBaseButton b in CustomHeaderButtons)
            {
                if (!b.Visible) continue;
                var gb = b as GroupBoxButton;
                Control c;
                if (gb != null && gb.Style == DevExpress.XtraBars.Docking2010.ButtonStyle.CheckButton)
                    c = new CheckBox { Appearance = System.Windows.Forms.Appearance.Button, Checked = b.Checked };
                else c = new Button();
                c.Text = gb == null || gb.UseCaption || gb.ImageOptions.Image == null ? b.Caption : "";
                if (c is ButtonBase bb) { bb.Image = gb?.ImageOptions.Image; bb.FlatStyle = FlatStyle.Flat; bb.AutoSize = true; }
                c.Enabled = b.Enabled; c.TabStop = false; c.Margin = new Padding(1, 0, 1, 0);
                var button = b;
                if (c is CheckBox chk) chk.CheckedChanged += (s, e) =>
                {
                    button.Checked = chk.Checked;
                    (chk.Checked ? CustomButtonChecked : CustomButtonUnchecked)?.Invoke(this, new DevExpress.XtraBars.Docking2010.BaseButtonEventArgs(button));
                };
                c.Click += (s, e) => CustomButtonClick?.Invoke(this, new DevExpress.XtraBars.Docking2010.BaseButtonEventArgs(button));
                header.Controls.Add(c);
            }
            // The header is a child only while it has buttons: code reads the group's own controls by index.
            header.Visible = header.Controls.Count > 0;
            if (header.Visible) Controls.Add(header); else Controls.Remove(header);
            PlaceHeader();
        }

        void PlaceHeader()
        {
            if (!header.Visible) return;
            header.Top = 0;
            bool rtl = RightToLeft == RightToLeft.Yes;
            bool atEnd = CustomHeaderButtonsLocation != GroupElementLocation.BeforeText;
            header.Left = atEnd != rtl ? Math.Max(0, Width - header.Width - 4) : 4;
            header.BringToFront();
        }

        protected override void OnLayout(LayoutEventArgs levent) { base.OnLayout(levent); PlaceHeader(); }
    }
}
