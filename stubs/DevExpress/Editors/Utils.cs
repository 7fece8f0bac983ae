// Stand-in for DevExpress (DevExpress.Utils): appearance settings, formats, tooltips and the shared enums.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Globalization;
using System.Windows.Forms;

namespace DevExpress.Utils
{
    public enum DefaultBoolean { True, False, Default }
    public enum HorzAlignment { Default, Near, Center, Far }
    public enum VertAlignment { Default, Top, Center, Bottom }
    public enum WordWrap { Default, Wrap, NoWrap }
    public enum Trimming { Default, None, Character, Word, EllipsisCharacter, EllipsisWord, EllipsisPath }
    public enum FormatType { None, Numeric, DateTime, Custom }
    public enum Locations { Default, Top, Bottom, Left, Right }
    public enum ToolTipLocation { Default, BottomLeft, BottomCenter, BottomRight, TopLeft, TopCenter, TopRight, LeftTop, LeftCenter, LeftBottom, RightTop, RightCenter, RightBottom }
    public enum ToolTipIconType { None, Application, Asterisk, Error, Exclamation, Hand, Information, Question, Warning, WindLogo }
    public enum ToolTipAnchor { Default, Object, Cursor }
    public enum GroupElementLocation { Default, BeforeText, AfterText }
    public enum ContextItemPanel { Center, Top, Bottom, Left, Right }
    public enum ContextItemPosition { Default, Inner, Outer, Center }

    /// <summary>Which settings of an AppearanceObject are in force.</summary>
    public class AppearanceOptions
    {
        internal Action Changed;
        bool useFont, useForeColor, useBackColor, useTextOptions, useBorderColor, useImage;
        public bool UseFont { get => useFont; set { useFont = value; Changed?.Invoke(); } }
        public bool UseForeColor { get => useForeColor; set { useForeColor = value; Changed?.Invoke(); } }
        public bool UseBackColor { get => useBackColor; set { useBackColor = value; Changed?.Invoke(); } }
        public bool UseTextOptions { get => useTextOptions; set { useTextOptions = value; Changed?.Invoke(); } }
        public bool UseBorderColor { get => useBorderColor; set { useBorderColor = value; Changed?.Invoke(); } }
        public bool UseImage { get => useImage; set { useImage = value; Changed?.Invoke(); } }
    }

    public class TextOptions
    {
        internal Action Changed;
        HorzAlignment hAlignment; VertAlignment vAlignment; WordWrap wordWrap; Trimming trimming;
        public HorzAlignment HAlignment { get => hAlignment; set { hAlignment = value; Changed?.Invoke(); } }
        public VertAlignment VAlignment { get => vAlignment; set { vAlignment = value; Changed?.Invoke(); } }
        public WordWrap WordWrap { get => wordWrap; set { wordWrap = value; Changed?.Invoke(); } }
        public Trimming Trimming { get => trimming; set { trimming = value; Changed?.Invoke(); } }

        public ContentAlignment ToContentAlignment()
        {
            int col = hAlignment == HorzAlignment.Center ? 1 : hAlignment == HorzAlignment.Far ? 2 : 0;
            int row = vAlignment == VertAlignment.Top ? 0 : vAlignment == VertAlignment.Bottom ? 2 : 1;
            return (ContentAlignment)(1 << (row * 4 + col));
        }

        public HorizontalAlignment ToHorizontalAlignment() =>
            hAlignment == HorzAlignment.Center ? HorizontalAlignment.Center : hAlignment == HorzAlignment.Far ? HorizontalAlignment.Right : HorizontalAlignment.Left;
    }

    /// <summary>Font, colours and text layout of a part of a control.</summary>
    public class AppearanceObject
    {
        Font font; Color foreColor, backColor, backColor2, borderColor; Image image;
        float fontSizeDelta; FontStyle fontStyleDelta; LinearGradientMode gradientMode;

        public AppearanceObject()
        {
            Options = new AppearanceOptions { Changed = OnChanged };
            TextOptions = new TextOptions { Changed = OnChanged };
        }

        /// <summary>Raised whenever a setting changes, so the owner can show it.</summary>
        public event EventHandler Changed;
        void OnChanged() => Changed?.Invoke(this, EventArgs.Empty);

        public AppearanceOptions Options { get; }
        public TextOptions TextOptions { get; }
        public Font Font { get => font ?? Control.DefaultFont; set { font = value; Options.UseFont = value != null; } }
        public Color ForeColor { get => foreColor; set { foreColor = value; Options.UseForeColor = !value.IsEmpty; } }
        public Color BackColor { get => backColor; set { backColor = value; Options.UseBackColor = !value.IsEmpty; } }
        public Color BackColor2 { get => backColor2; set { backColor2 = value; OnChanged(); } }
        public Color BorderColor { get => borderColor; set { borderColor = value; Options.UseBorderColor = !value.IsEmpty; } }
        public Image Image { get => image; set { image = value; Options.UseImage = value != null; } }
        public float FontSizeDelta { get => fontSizeDelta; set { fontSizeDelta = value; OnChanged(); } }
        public FontStyle FontStyleDelta { get => fontStyleDelta; set { fontStyleDelta = value; OnChanged(); } }
        public LinearGradientMode GradientMode { get => gradientMode; set { gradientMode = value; OnChanged(); } }

        /// <summary>The font this appearance asks for, starting from the given font.</summary>
        public Font GetFont(Font baseFont)
        {
            Font f = Options.UseFont && font != null ? font : baseFont ?? Control.DefaultFont;
            if (fontSizeDelta != 0 || fontStyleDelta != FontStyle.Regular)
                f = new Font(f.FontFamily, Math.Max(1f, f.Size + fontSizeDelta), f.Style | fontStyleDelta);
            return f;
        }

        public void Assign(AppearanceObject source)
        {
            if (source == null) return;
            font = source.font; foreColor = source.foreColor; backColor = source.backColor; backColor2 = source.backColor2;
            borderColor = source.borderColor; image = source.image; fontSizeDelta = source.fontSizeDelta;
            fontStyleDelta = source.fontStyleDelta; gradientMode = source.gradientMode;
            Options.UseFont = source.Options.UseFont; Options.UseForeColor = source.Options.UseForeColor;
            Options.UseBackColor = source.Options.UseBackColor; Options.UseBorderColor = source.Options.UseBorderColor;
            Options.UseImage = source.Options.UseImage; Options.UseTextOptions = source.Options.UseTextOptions;
            TextOptions.HAlignment = source.TextOptions.HAlignment; TextOptions.VAlignment = source.TextOptions.VAlignment;
            TextOptions.WordWrap = source.TextOptions.WordWrap; TextOptions.Trimming = source.TextOptions.Trimming;
        }

        /// <summary>Shows the settings in force on a Windows Forms control (font, colours).</summary>
        internal void ApplyTo(Control c)
        {
            if (c == null) return;
            // Only font, fore colour and back colour reach the control; BackColor2, GradientMode,
            // BorderColor, Image and TextOptions are not applied, whereas DevExpress paints
            // gradients, borders and text layout from them.
            if (Options.UseFont || fontSizeDelta != 0 || fontStyleDelta != FontStyle.Regular) c.Font = GetFont(c.Parent?.Font ?? c.Font);
            if (Options.UseForeColor && !foreColor.IsEmpty) c.ForeColor = foreColor;
            if (Options.UseBackColor && !backColor.IsEmpty) c.BackColor = backColor;
        }
    }

    /// <summary>An appearance kept in designer code (editor buttons, tooltips).</summary>
    public class SerializableAppearanceObject : AppearanceObject { }

    /// <summary>Appearances of an item in its states.</summary>
    public class StateAppearances
    {
        public AppearanceObject Normal { get; } = new AppearanceObject();
        public AppearanceObject Hovered { get; } = new AppearanceObject();
        public AppearanceObject Pressed { get; } = new AppearanceObject();
        public AppearanceObject Selected { get; } = new AppearanceObject();
    }

    /// <summary>How a value is turned into text: FormatType and FormatString (or a format provider).</summary>
    public class FormatInfo
    {
        public FormatType FormatType { get; set; }
        public string FormatString { get; set; } = "";
        public IFormatProvider Format { get; set; }
        public bool IsEmpty => FormatType == FormatType.None && string.IsNullOrEmpty(FormatString);

        public string GetDisplayText(object value)
        {
            if (value == null || value is DBNull) return "";
            if (FormatType == FormatType.None || string.IsNullOrEmpty(FormatString))
                return Convert.ToString(value, CultureInfo.CurrentCulture);
            string fs = FormatString.Contains("{") ? FormatString : "{0:" + FormatString + "}";
            try
            {
                object v = value;
                if (FormatType == FormatType.Numeric && value is string s && decimal.TryParse(s, NumberStyles.Any, CultureInfo.CurrentCulture, out decimal d)) v = d;
                if (FormatType == FormatType.DateTime && value is string s2 && DateTime.TryParse(s2, out DateTime dt)) v = dt;
                return string.Format(Format ?? CultureInfo.CurrentCulture, fs, v);
            }
            catch (FormatException) { return Convert.ToString(value); }
        }
    }

    /// <summary>A keyboard shortcut.</summary>
    public class KeyShortcut
    {
        public KeyShortcut() : this(Keys.None) { }
        public KeyShortcut(Keys key) { Key = key; }
        public Keys Key { get; }
        public bool IsExist => Key != Keys.None;
        public static KeyShortcut Empty => new KeyShortcut(Keys.None);
        /// <summary>
        /// Gives the Keys enum name, such as "S, Control", unlike DevExpress, which writes a
        /// shortcut as "Ctrl+S".
        /// </summary>
        public override string ToString() => Key == Keys.None ? "" : Key.ToString();
    }

    public class BaseToolTipItem { }

    public class ToolTipItem : BaseToolTipItem
    {
        public string Text { get; set; } = "";
        public int LeftIndent { get; set; }
        public Image Image { get; set; }
    }

    public class ToolTipTitleItem : ToolTipItem { }
    public class ToolTipSeparatorItem : BaseToolTipItem { }

    public class ToolTipItemCollection : List<BaseToolTipItem>
    {
        public ToolTipItem Add(string text) { var i = new ToolTipItem { Text = text }; Add(i); return i; }
        public void AddRange(BaseToolTipItem[] items) => base.AddRange(items);
    }

    /// <summary>A tooltip made of title and text items.</summary>
    public class SuperToolTip
    {
        public ToolTipItemCollection Items { get; } = new ToolTipItemCollection();
        public bool AllowHtmlText { get; set; }

        /// <summary>The items' texts, one a line: what a plain tooltip shows.</summary>
        public override string ToString()
        {
            var lines = new List<string>();
            foreach (var i in Items) if (i is ToolTipItem t && !string.IsNullOrEmpty(t.Text)) lines.Add(t.Text);
            return string.Join(Environment.NewLine, lines);
        }
    }

    /// <summary>Shows tooltips, on a Windows Forms ToolTip.</summary>
    public class ToolTipController : Component
    {
        readonly ToolTip tip = new ToolTip();
        public ToolTipController() { }
        public ToolTipController(IContainer container) { container?.Add(this); }

        /// <summary>
        /// Appearance, AppearanceTitle, RoundRadius and ToolTipLocation are only stored; the
        /// Windows Forms ToolTip draws with its own look and placement, unlike DevExpress, which
        /// paints hints with these settings.
        /// </summary>
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public AppearanceObject AppearanceTitle { get; } = new AppearanceObject();
        public int AutoPopDelay { get => tip.AutoPopDelay; set => tip.AutoPopDelay = value; }
        public int InitialDelay { get => tip.InitialDelay; set => tip.InitialDelay = value; }
        public int RoundRadius { get; set; }
        public ToolTipLocation ToolTipLocation { get; set; }

        public void SetToolTip(Control c, string text) => tip.SetToolTip(c, text);
        public void ShowHint(string text, Point location) => ShowHint(text, "", location);
        public void ShowHint(string text, string title, Point location)
        {
            tip.ToolTipTitle = title ?? "";
            // The hint shows only over this application's active form, for at least one second;
            // with no active form nothing appears, whereas DevExpress shows the hint at the screen
            // point anyway.
            var owner = Form.ActiveForm;
            if (owner != null) tip.Show(text ?? "", owner, owner.PointToClient(location), Math.Max(1000, AutoPopDelay));
        }
        public void ShowHint(string text, Control control, ToolTipLocation location) => ShowHint(text, "", control, location);
        /// <summary>Shows a hint beside a control, on the side the location names.</summary>
        public void ShowHint(string text, string title, Control control, ToolTipLocation location)
        {
            if (control == null) return;
            tip.ToolTipTitle = title ?? "";
            string name = location.ToString();
            int x = name.EndsWith("Right") || name.StartsWith("Right") ? control.Width : name.EndsWith("Center") && !name.StartsWith("Left") ? control.Width / 2 : 0;
            int y = name.StartsWith("Bottom") || name.EndsWith("Bottom") ? control.Height : name.StartsWith("Top") ? -control.Height : 0;
            tip.Show(text ?? "", control, x, y, Math.Max(1000, AutoPopDelay));
        }
        public void ShowHint(string text) { var c = Form.ActiveForm; if (c != null) tip.Show(text ?? "", c, c.PointToClient(Cursor.Position), Math.Max(1000, AutoPopDelay)); }

        protected override void Dispose(bool disposing) { if (disposing) tip.Dispose(); base.Dispose(disposing); }
    }

    /// <summary>Which parts of a layout are saved and restored.</summary>
    public class OptionsLayoutBase
    {
        public static OptionsLayoutBase FullLayout => new OptionsLayoutBase();
    }

    public class ContextItemClickEventArgs : EventArgs
    {
        public ContextItemClickEventArgs(object item) { Item = item; }
        public ContextItemClickEventArgs(object item, object dataItem) { Item = item; DataItem = dataItem; }
        public object Item { get; }
        /// <summary>The tile item, or the row handle of a tile view, whose context button was clicked.</summary>
        public object DataItem { get; }
        public override string ToString() => Convert.ToString(Item);
    }
    public delegate void ContextItemClickEventHandler(object sender, ContextItemClickEventArgs e);

    /// <summary>A menu of the visible context buttons; choosing one raises the owner's ContextButtonClick.</summary>
    internal static class ContextButtonsMenu
    {
        /// <summary>
        /// DevExpress draws context buttons over the item; this stub offers them only as a menu at
        /// the mouse, labelled by caption or name with ImageOptions.Image, so SvgImage, alignment
        /// options and the button appearances go unused.
        /// </summary>
        internal static void Show(ContextItemCollection buttons, object dataItem, Control owner, System.Drawing.Point at, Action<ContextItemClickEventArgs> raise)
        {
            var menu = new ContextMenuStrip();
            foreach (var b in buttons)
                if (b.Visible) { var item = b; menu.Items.Add(item.ToString(), item.ImageOptions.Image, (s, e) => raise(new ContextItemClickEventArgs(item, dataItem))); }
            if (menu.Items.Count > 0) menu.Show(owner, at);
        }
    }
}

namespace DevExpress.Utils.Svg
{
    /// <summary>A vector image; here it keeps the bytes it was read from.</summary>
    public class SvgImage
    {
        public SvgImage() { }
        /// <summary>
        /// The stream is copied to bytes and not parsed, so nothing here can draw the image, unlike
        /// DevExpress, which reads the SVG into shapes it renders; the parameterless constructor
        /// leaves Data null.
        /// </summary>
        public SvgImage(System.IO.Stream stream) { var ms = new System.IO.MemoryStream(); stream.CopyTo(ms); Data = ms.ToArray(); }
        public byte[] Data { get; }
        public static SvgImage FromFile(string path) { using (var s = System.IO.File.OpenRead(path)) return new SvgImage(s); }
        public static SvgImage FromStream(System.IO.Stream stream) => new SvgImage(stream);
    }
}

namespace DevExpress.Utils.Drawing
{
    public enum ImageLayoutMode { Default, Stretch, ZoomInside, ZoomOutside, Squeeze, MiddleCenter, TopLeft }
}

namespace DevExpress.Utils.Win
{
    /// <summary>A control that shows a popup window (drop-down editors).</summary>
    public interface IPopupControl
    {
        Form PopupWindow { get; }
    }
}
