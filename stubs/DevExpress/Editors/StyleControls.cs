// Stand-in for DevExpress (XtraEditors): buttons, labels, group and panel controls, list boxes,
// on their Windows Forms counterparts.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraEditors.Controls;

namespace DevExpress.XtraEditors
{
    /// <summary>Image of a button: an Image, or one of an ImageList by index, placed by Location.</summary>
    public class SimpleButtonImageOptions
    {
        internal Action Changed;
        Image image; int imageIndex = -1; object imageList; ImageLocation location;
        public Image Image { get => image; set { image = value; Changed?.Invoke(); } }
        public int ImageIndex { get => imageIndex; set { imageIndex = value; Changed?.Invoke(); } }
        public object ImageList { get => imageList; set { imageList = value; Changed?.Invoke(); } }
        /// <summary>
        /// SvgImage and SvgImageSize are only stored here and raise no Changed, so the button never
        /// draws a vector image, whereas DevExpress renders the SVG image when SvgImage is set.
        /// </summary>
        public DevExpress.Utils.Svg.SvgImage SvgImage { get; set; }
        public Size SvgImageSize { get; set; }
        public ImageLocation Location { get => location; set { location = value; Changed?.Invoke(); } }
        public ImageAlignToText ImageToTextAlignment { get; set; }
        public int ImageToTextIndent { get; set; }

        /// <summary>The image to show: Image, else ImageList's image at ImageIndex.</summary>
        public Image GetImage()
        {
            if (image != null) return image;
            if (imageIndex >= 0 && imageList is ImageList il && imageIndex < il.Images.Count) return il.Images[imageIndex];
            return null;
        }
    }

    /// <summary>A push button.</summary>
    public class SimpleButton : Button
    {
        public SimpleButton()
        {
            ImageOptions.Changed = ApplyImage;
            Appearance.Changed += (s, e) => ApplyAppearance();
        }
        public SimpleButtonImageOptions ImageOptions { get; } = new SimpleButtonImageOptions();
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        /// <summary>
        /// AppearanceHovered, AppearancePressed and AppearanceDisabled are only stored: no handler
        /// applies them, so the stub keeps Appearance in every state, unlike DevExpress, which
        /// switches to these styles when the button is hovered, pressed or disabled.
        /// </summary>
        public AppearanceObject AppearanceHovered { get; } = new AppearanceObject();
        public AppearanceObject AppearancePressed { get; } = new AppearanceObject();
        public AppearanceObject AppearanceDisabled { get; } = new AppearanceObject();
        /// <summary>
        /// StyleController is only stored in this button, and likewise in the label and panel
        /// below; in DevExpress, assigning a style controller applies its shared appearance and
        /// look-and-feel settings to the control.
        /// </summary>
        public object StyleController { get; set; }
        public bool AutoWidthInLayoutControl { get; set; }
        public BorderStyles ButtonStyle { get; set; }
        public DevExpress.LookAndFeel.UserLookAndFeel LookAndFeel { get; } = new DevExpress.LookAndFeel.UserLookAndFeel();
        public bool AllowFocus { get => GetStyle(ControlStyles.Selectable); set => SetStyle(ControlStyles.Selectable, value); }
        public bool AllowGlyphSkinning { get; set; }
        public SuperToolTip SuperTip { get => superTip; set { superTip = value; tips.SetToolTip(this, value?.ToString()); } }
        public string ToolTip { get => tips.GetToolTip(this); set => tips.SetToolTip(this, value); }
        public new Image Image { get => ImageOptions.Image; set => ImageOptions.Image = value; }
        SuperToolTip superTip;
        static readonly ToolTip tips = new ToolTip();

        void ApplyImage()
        {
            base.Image = ImageOptions.GetImage();
            switch (ImageOptions.Location)
            {
                case ImageLocation.MiddleCenter: ImageAlign = ContentAlignment.MiddleCenter; TextImageRelation = TextImageRelation.Overlay; break;
                case ImageLocation.MiddleRight: ImageAlign = ContentAlignment.MiddleRight; TextImageRelation = TextImageRelation.TextBeforeImage; break;
                case ImageLocation.TopCenter: ImageAlign = ContentAlignment.TopCenter; TextImageRelation = TextImageRelation.ImageAboveText; break;
                case ImageLocation.BottomCenter: ImageAlign = ContentAlignment.BottomCenter; TextImageRelation = TextImageRelation.TextAboveImage; break;
                default: ImageAlign = ContentAlignment.MiddleLeft; TextImageRelation = base.Image != null ? TextImageRelation.ImageBeforeText : TextImageRelation.Overlay; break;
            }
        }

        void ApplyAppearance()
        {
            Appearance.ApplyTo(this);
            if (Appearance.Options.UseTextOptions) TextAlign = Appearance.TextOptions.ToContentAlignment();
            if (Appearance.Image != null && ImageOptions.Image == null) base.Image = Appearance.Image;
        }
    }

    public class ShowDropDownControlEventArgs : EventArgs
    {
        public ShowDropDownControlEventArgs(object dropDownControl) { DropDownControl = dropDownControl; }
        public object DropDownControl { get; }
        public bool Allow { get; set; } = true;
    }
    public delegate void ShowDropDownControlEventHandler(object sender, ShowDropDownControlEventArgs e);

    /// <summary>A button with a drop-down arrow that shows DropDownControl (a context menu or popup menu).</summary>
    public class DropDownButton : SimpleButton
    {
        public object DropDownControl { get; set; }
        public DropDownArrowStyle DropDownArrowStyle { get; set; }
        public bool ActAsDropDown { get; set; }
        public event ShowDropDownControlEventHandler ShowDropDownControl;

        protected override void OnClick(EventArgs e)
        {
            if (ActAsDropDown) { ShowDropDown(); return; }
            base.OnClick(e);
        }

        protected override void OnMouseUp(MouseEventArgs mevent)
        {
            base.OnMouseUp(mevent);
            if (DropDownArrowStyle != DropDownArrowStyle.Hide && mevent.X > Width - 16) ShowDropDown();
        }

        protected override void OnPaint(PaintEventArgs pevent)
        {
            base.OnPaint(pevent);
            if (DropDownArrowStyle == DropDownArrowStyle.Hide || DropDownControl == null) return;
            int x = Width - 12, y = Height / 2 - 2;
            pevent.Graphics.FillPolygon(Enabled ? SystemBrushes.ControlText : SystemBrushes.GrayText, new[] { new Point(x, y), new Point(x + 7, y), new Point(x + 3, y + 4) });
        }

        public void ShowDropDown()
        {
            var e = new ShowDropDownControlEventArgs(DropDownControl);
            ShowDropDownControl?.Invoke(this, e);
            if (!e.Allow || DropDownControl == null) return;
            var at = new Point(0, Height);
            if (DropDownControl is ContextMenuStrip cms) { cms.Show(this, at); return; }
            // Popup menus of the bar manager show through their own ShowPopup(Point).
            var show = DropDownControl.GetType().GetMethod("ShowPopup", new[] { typeof(Point) });
            show?.Invoke(DropDownControl, new object[] { PointToScreen(at) });
        }
    }

    /// <summary>A label; Appearance sets font, colours and alignment.</summary>
    public class LabelControl : Label
    {
        LabelAutoSizeMode autoSizeMode = LabelAutoSizeMode.Default;
        public LabelControl()
        {
            AutoSize = true;
            Appearance.Changed += (s, e) => ApplyAppearance();
        }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public AppearanceObject AppearanceHovered { get; } = new AppearanceObject();
        public AppearanceObject AppearancePressed { get; } = new AppearanceObject();
        public AppearanceObject AppearanceDisabled { get; } = new AppearanceObject();
        public object StyleController { get; set; }
        public SuperToolTip SuperTip { get; set; }
        /// <summary>
        /// The label's ImageOptions gets no Changed handler, so setting an image through it shows
        /// nothing in this stub, while DevExpress draws that image on the label.
        /// </summary>
        public SimpleButtonImageOptions ImageOptions { get; } = new SimpleButtonImageOptions();
        public ImageAlignToText ImageAlignToText { get; set; }

        public LabelAutoSizeMode AutoSizeMode
        {
            get => autoSizeMode;
            set
            {
                autoSizeMode = value;
                AutoSize = value == LabelAutoSizeMode.Default || value == LabelAutoSizeMode.Horizontal;
                if (value == LabelAutoSizeMode.Vertical) FitHeight();
            }
        }

        void FitHeight()
        {
            var size = TextRenderer.MeasureText(Text, Font, new Size(Math.Max(1, Width), int.MaxValue), TextFormatFlags.WordBreak);
            Height = size.Height + Padding.Vertical;
        }

        protected override void OnTextChanged(EventArgs e) { base.OnTextChanged(e); if (autoSizeMode == LabelAutoSizeMode.Vertical) FitHeight(); }
        protected override void OnSizeChanged(EventArgs e) { base.OnSizeChanged(e); if (autoSizeMode == LabelAutoSizeMode.Vertical && IsHandleCreated) FitHeight(); }

        void ApplyAppearance()
        {
            Appearance.ApplyTo(this);
            if (Appearance.Options.UseTextOptions) TextAlign = Appearance.TextOptions.ToContentAlignment();
            if (Appearance.Image != null) Image = Appearance.Image;
        }
    }

    /// <summary>A panel; BorderStyle uses the suite's border styles.</summary>
    public class PanelControl : Panel, ISupportInitialize
    {
        public void BeginInit() { }
        public void EndInit() { }
        BorderStyles borderStyle = BorderStyles.Default;
        public PanelControl() { base.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle; Appearance.Changed += (s, e) => Appearance.ApplyTo(this); }
        public new BorderStyles BorderStyle
        {
            get => borderStyle;
            set
            {
                borderStyle = value;
                base.BorderStyle = value == BorderStyles.NoBorder ? System.Windows.Forms.BorderStyle.None
                    : value == BorderStyles.Style3D ? System.Windows.Forms.BorderStyle.Fixed3D : System.Windows.Forms.BorderStyle.FixedSingle;
            }
        }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public DevExpress.LookAndFeel.UserLookAndFeel LookAndFeel { get; } = new DevExpress.LookAndFeel.UserLookAndFeel();
        public bool AllowTouchScroll { get; set; }
        public bool FireScrollEventOnMouseWheel { get; set; }
        public bool InvertTouchScroll { get; set; }
        public object StyleController { get; set; }
    }
}
