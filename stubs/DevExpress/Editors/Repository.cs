// Stand-in for DevExpress (XtraEditors.Repository): the settings objects behind every editor's
// Properties and behind in-place editors of grids, bars and layouts.
using System;
using System.Collections;
using System.ComponentModel;
using System.Drawing;
using System.Globalization;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraEditors.Mask;

namespace DevExpress.XtraEditors.Repository
{
    /// <summary>Settings and events of an editor. An editor reads its settings from here and raises
    /// the events here too; a container (grid, bar) makes an editor for it with CreateEditor.</summary>
    public class RepositoryItem : Component, ISupportInitialize
    {
        int initCount;
        bool readOnly, allowFocused = true, enabled = true;

        public RepositoryItem()
        {
            foreach (var a in new[] { Appearance, AppearanceDisabled, AppearanceFocused, AppearanceReadOnly })
                a.Changed += (s, e) => OnPropertiesChanged();
        }

        /// <summary>The editor these settings belong to, if any.</summary>
        public BaseEdit OwnerEdit { get; internal set; }
        public string Name { get; set; } = "";
        public string EditorTypeName => GetType().Name.Replace("RepositoryItem", "");
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public AppearanceObject AppearanceDisabled { get; } = new AppearanceObject();
        public AppearanceObject AppearanceFocused { get; } = new AppearanceObject();
        public AppearanceObject AppearanceReadOnly { get; } = new AppearanceObject();
        public bool ReadOnly { get => readOnly; set { readOnly = value; OnPropertiesChanged(); } }
        public bool AllowFocused { get => allowFocused; set { allowFocused = value; OnPropertiesChanged(); } }
        public bool Enabled { get => enabled; set { enabled = value; OnPropertiesChanged(); } }
        public bool AutoHeight { get; set; } = true;
        public string AccessibleDescription { get; set; }
        public string AccessibleName { get; set; }
        public string NullValuePrompt { get; set; } = "";
        public bool NullValuePromptShowForEmptyValue { get; set; }
        public FormatInfo DisplayFormat { get; } = new FormatInfo();
        public FormatInfo EditFormat { get; } = new FormatInfo();
        public EditValueChangedFiringMode EditValueChangedFiringMode { get; set; }
        public BorderStyles BorderStyle { get; set; }
        public ContextMenuStrip ContextMenuStrip { get; set; }
        public DevExpress.LookAndFeel.UserLookAndFeel LookAndFeel { get; } = new DevExpress.LookAndFeel.UserLookAndFeel();
        public object Tag { get; set; }

        public event EventHandler EditValueChanged;
        public event ChangingEventHandler EditValueChanging;
        public event KeyPressEventHandler KeyPress;
        public event KeyEventHandler KeyDown;
        public event KeyEventHandler KeyUp;
        public event EventHandler Enter;
        public event EventHandler Leave;
        public event EventHandler Click;
        public event EventHandler DoubleClick;
        public event CancelEventHandler Validating;
        public event InvalidValueExceptionEventHandler InvalidValue;

        internal void RaiseEditValueChanged(object sender, EventArgs e) => EditValueChanged?.Invoke(sender, e);
        internal void RaiseEditValueChanging(object sender, ChangingEventArgs e) => EditValueChanging?.Invoke(sender, e);
        internal void RaiseKeyPress(object sender, KeyPressEventArgs e) => KeyPress?.Invoke(sender, e);
        internal void RaiseKeyDown(object sender, KeyEventArgs e) => KeyDown?.Invoke(sender, e);
        internal void RaiseKeyUp(object sender, KeyEventArgs e) => KeyUp?.Invoke(sender, e);
        internal void RaiseEnter(object sender, EventArgs e) => Enter?.Invoke(sender, e);
        internal void RaiseLeave(object sender, EventArgs e) => Leave?.Invoke(sender, e);
        internal void RaiseClick(object sender, EventArgs e) => Click?.Invoke(sender, e);
        internal void RaiseDoubleClick(object sender, EventArgs e) => DoubleClick?.Invoke(sender, e);
        internal void RaiseValidating(object sender, CancelEventArgs e) => Validating?.Invoke(sender, e);
        internal bool RaiseInvalidValue(object sender, InvalidValueExceptionEventArgs e) { InvalidValue?.Invoke(sender, e); return InvalidValue != null; }

        public bool IsLoading => initCount > 0;
        public virtual void BeginInit() => initCount++;
        public virtual void EndInit() { if (initCount > 0) initCount--; OnPropertiesChanged(); }
        public void BeginUpdate() => BeginInit();
        public void EndUpdate() => EndInit();

        /// <summary>Lets the owning editor show changed settings.</summary>
        protected internal void OnPropertiesChanged() { if (initCount == 0) OwnerEdit?.OnPropertiesChanged(); }

        /// <summary>The text shown for a value when the editor is not being edited.</summary>
        public virtual string GetDisplayText(object editValue) => GetDisplayText(DisplayFormat, editValue);
        public virtual string GetDisplayText(FormatInfo format, object editValue) => (format ?? DisplayFormat).GetDisplayText(editValue);

        /// <summary>A new editor that uses a copy of these settings and raises these events.</summary>
        public BaseEdit CreateEditor()
        {
            var editor = CreateEditorInstance();
            editor.Properties.Assign(this);
            return editor;
        }
        protected virtual BaseEdit CreateEditorInstance() => new TextEdit();

        /// <summary>Copies the settings of another item of the same kind.</summary>
        public virtual void Assign(RepositoryItem item)
        {
            if (item == null) return;
            readOnly = item.readOnly; allowFocused = item.allowFocused; enabled = item.enabled; AutoHeight = item.AutoHeight;
            NullValuePrompt = item.NullValuePrompt; EditValueChangedFiringMode = item.EditValueChangedFiringMode; BorderStyle = item.BorderStyle;
            Appearance.Assign(item.Appearance); AppearanceDisabled.Assign(item.AppearanceDisabled);
            AppearanceFocused.Assign(item.AppearanceFocused); AppearanceReadOnly.Assign(item.AppearanceReadOnly);
            DisplayFormat.FormatType = item.DisplayFormat.FormatType; DisplayFormat.FormatString = item.DisplayFormat.FormatString; DisplayFormat.Format = item.DisplayFormat.Format;
            EditFormat.FormatType = item.EditFormat.FormatType; EditFormat.FormatString = item.EditFormat.FormatString; EditFormat.Format = item.EditFormat.Format;
            ContextMenuStrip = item.ContextMenuStrip; Tag = item.Tag;
            EditValueChanged = item.EditValueChanged; EditValueChanging = item.EditValueChanging; KeyPress = item.KeyPress; KeyDown = item.KeyDown;
            KeyUp = item.KeyUp; Enter = item.Enter; Leave = item.Leave; Click = item.Click; DoubleClick = item.DoubleClick;
            Validating = item.Validating; InvalidValue = item.InvalidValue;
        }

        internal static bool SameValue(object a, object b)
        {
            if (a is DBNull) a = null; if (b is DBNull) b = null;
            if (a == null || b == null) return a == null && b == null;
            if (Equals(a, b)) return true;
            if (IsNumber(a) && IsNumber(b)) { try { return Convert.ToDecimal(a) == Convert.ToDecimal(b); } catch { return false; } }
            // Rows (a lookup without a value member gives its rows) are the same only as one object.
            if (!(a is IConvertible) || !(b is IConvertible)) return false;
            return string.Equals(Convert.ToString(a, CultureInfo.InvariantCulture), Convert.ToString(b, CultureInfo.InvariantCulture), StringComparison.Ordinal);
        }
        internal static bool IsNumber(object v) => v is byte || v is sbyte || v is short || v is ushort || v is int || v is uint || v is long || v is ulong || v is float || v is double || v is decimal;
    }

    public class RepositoryItemTextEdit : RepositoryItem
    {
        int maxLength; char passwordChar; CharacterCasing casing;
        public RepositoryItemTextEdit() { }
        public MaskProperties Mask { get; } = new MaskProperties();
        public int MaxLength { get => maxLength; set { maxLength = value; OnPropertiesChanged(); } }
        public char PasswordChar { get => passwordChar; set { passwordChar = value; OnPropertiesChanged(); } }
        public CharacterCasing CharacterCasing { get => casing; set { casing = value; OnPropertiesChanged(); } }
        public bool UseSystemPasswordChar { get; set; }
        public string NullText { get; set; } = "";
        public DefaultBoolean AllowNullInput { get; set; } = DefaultBoolean.Default;
        public bool HideSelection { get; set; } = true;

        protected override BaseEdit CreateEditorInstance() => new TextEdit();

        public override string GetDisplayText(FormatInfo format, object editValue)
        {
            if (editValue == null || editValue is DBNull) return NullText ?? "";
            if (Mask.UseMaskAsDisplayFormat && !string.IsNullOrEmpty(Mask.EditMask) && (Mask.MaskType == MaskType.Numeric || Mask.MaskType == MaskType.DateTime || Mask.MaskType == MaskType.DateTimeAdvancingCaret))
                return new FormatInfo { FormatType = Mask.MaskType == MaskType.Numeric ? FormatType.Numeric : FormatType.DateTime, FormatString = Mask.EditMask, Format = Mask.Culture }.GetDisplayText(editValue);
            return base.GetDisplayText(format, editValue);
        }

        /// <summary>The value the typed text stands for, by the mask: a number for numeric masks,
        /// a date for date masks, else the text. Empty text gives null.</summary>
        public virtual object ParseEditText(string text, object oldValue)
        {
            if (string.IsNullOrEmpty(text)) return Mask.MaskType == MaskType.None ? (object)(oldValue == null || oldValue is DBNull ? null : "") : null;
            var culture = Mask.Culture ?? CultureInfo.CurrentCulture;
            switch (Mask.MaskType)
            {
                case MaskType.Numeric:
                    string t = text.Replace(culture.NumberFormat.CurrencySymbol, "").Replace(culture.NumberFormat.PercentSymbol, "").Trim();
                    if (decimal.TryParse(t, NumberStyles.Any, culture, out decimal d) || decimal.TryParse(t, NumberStyles.Any, CultureInfo.InvariantCulture, out d))
                    {
                        if (oldValue != null && IsNumber(oldValue) && !(oldValue is decimal))
                        {
                            try { return Convert.ChangeType(d, oldValue.GetType(), CultureInfo.InvariantCulture); } catch (OverflowException) { }
                        }
                        return d;
                    }
                    return null;
                case MaskType.DateTime:
                case MaskType.DateTimeAdvancingCaret:
                case MaskType.DateOnly:
                    if (!string.IsNullOrEmpty(Mask.EditMask) && DateTime.TryParseExact(text, Mask.EditMask, culture, DateTimeStyles.AllowWhiteSpaces, out DateTime dt)) return dt;
                    if (DateTime.TryParse(text, culture, DateTimeStyles.AllowWhiteSpaces, out dt)) return dt;
                    return null;
                default:
                    return text;
            }
        }

        /// <summary>Whether a typed character fits the mask.</summary>
        public virtual bool AcceptsChar(char c, string currentText)
        {
            if (char.IsControl(c)) return true;
            var nf = (Mask.Culture ?? CultureInfo.CurrentCulture).NumberFormat;
            switch (Mask.MaskType)
            {
                case MaskType.Numeric:
                    return char.IsDigit(c) || nf.NumberDecimalSeparator.IndexOf(c) >= 0 || nf.NumberGroupSeparator.IndexOf(c) >= 0 || c == '.' || c == ',' || c == '-';
                // Only numeric masks filter keystrokes here, and every other mask type accepts any
                // character. DevExpress mask editors check each typed character against the mask,
                // for example rejecting a letter in a date mask.
                default:
                    return true;
            }
        }

        /// <summary>Whether finished text fits a regular-expression mask (other masks check per character).</summary>
        public virtual bool IsValidText(string text)
        {
            if (string.IsNullOrEmpty(text) || string.IsNullOrEmpty(Mask.EditMask)) return true;
            // A regular-expression mask is checked only against the whole finished text.
            // DevExpress checks such a mask while the text is being typed.
            if (Mask.MaskType != MaskType.RegEx && Mask.MaskType != MaskType.Regular) return true;
            try { return System.Text.RegularExpressions.Regex.IsMatch(text, "^(?:" + Mask.EditMask + ")$"); }
            catch (ArgumentException) { return true; }
        }

        public override void Assign(RepositoryItem item)
        {
            base.Assign(item);
            if (item is RepositoryItemTextEdit t)
            {
                Mask.MaskType = t.Mask.MaskType; Mask.EditMask = t.Mask.EditMask; Mask.UseMaskAsDisplayFormat = t.Mask.UseMaskAsDisplayFormat; Mask.Culture = t.Mask.Culture;
                maxLength = t.maxLength; passwordChar = t.passwordChar; casing = t.casing; NullText = t.NullText; AllowNullInput = t.AllowNullInput;
            }
        }
    }

    public class RepositoryItemMemoEdit : RepositoryItemTextEdit
    {
        public bool WordWrap { get; set; } = true;
        public ScrollBars ScrollBars { get; set; } = ScrollBars.Vertical;
        public bool AcceptsReturn { get; set; } = true;
        public bool AcceptsTab { get; set; }
        protected override BaseEdit CreateEditorInstance() => new MemoEdit();
    }

    public class ContextImageOptions
    {
        public Image Image { get; set; }
        public DevExpress.Utils.Svg.SvgImage SvgImage { get; set; }
    }

    public class RepositoryItemButtonEdit : RepositoryItemTextEdit
    {
        TextEditStyles textEditStyle;
        public RepositoryItemButtonEdit()
        {
            Buttons.Changed = OnPropertiesChanged;
            Buttons.Add(new EditorButton());
            Buttons.HasDefaultButton = true;
            Buttons.Loading = () => IsLoading;
        }
        public EditorButtonCollection Buttons { get; } = new EditorButtonCollection();
        public TextEditStyles TextEditStyle { get => textEditStyle; set { textEditStyle = value; OnPropertiesChanged(); } }
        public BorderStyles ButtonsStyle { get; set; }
        public ContextImageOptions ContextImageOptions { get; } = new ContextImageOptions();

        public event ButtonPressedEventHandler ButtonClick;
        public event ButtonPressedEventHandler ButtonPressed;
        internal void RaiseButtonClick(object sender, ButtonPressedEventArgs e) => ButtonClick?.Invoke(sender, e);
        internal void RaiseButtonPressed(object sender, ButtonPressedEventArgs e) => ButtonPressed?.Invoke(sender, e);

        protected override BaseEdit CreateEditorInstance() => new ButtonEdit();

        public override void Assign(RepositoryItem item)
        {
            base.Assign(item);
            if (item is RepositoryItemButtonEdit b)
            {
                // The same buttons: a click hands the handlers the button they know.
                Buttons.Clear();
                foreach (var x in b.Buttons) Buttons.Add(x);
                textEditStyle = b.textEditStyle; ButtonClick = b.ButtonClick; ButtonPressed = b.ButtonPressed;
            }
        }
    }

    /// <summary>Settings shared by editors with a drop-down.</summary>
    public class RepositoryItemPopupBase : RepositoryItemButtonEdit
    {
        public RepositoryItemPopupBase() { Buttons[0].Kind = ButtonPredefines.Combo; }
        public KeyShortcut CloseUpKey { get; set; } = KeyShortcut.Empty;
        public bool PopupSizeable { get; set; } = true;
        public DefaultBoolean ImmediatePopup { get; set; }
        public Size PopupFormMinSize { get; set; }
        public Size PopupFormSize { get; set; }
        public AppearanceObject AppearanceDropDown { get; } = new AppearanceObject();

        public event EventHandler Popup;
        public event CloseUpEventHandler CloseUp;
        public event CancelEventHandler QueryPopUp;
        public event EventHandler Closed;
        internal void RaisePopup(object sender, EventArgs e) => Popup?.Invoke(sender, e);
        internal void RaiseCloseUp(object sender, CloseUpEventArgs e) => CloseUp?.Invoke(sender, e);
        internal void RaiseQueryPopUp(object sender, CancelEventArgs e) => QueryPopUp?.Invoke(sender, e);
        internal void RaiseClosed(object sender, EventArgs e) => Closed?.Invoke(sender, e);

        public override void Assign(RepositoryItem item)
        {
            base.Assign(item);
            if (item is RepositoryItemPopupBase p) { Popup = p.Popup; CloseUp = p.CloseUp; QueryPopUp = p.QueryPopUp; Closed = p.Closed; }
        }
    }

    public class RepositoryItemComboBox : RepositoryItemPopupBase
    {
        public RepositoryItemComboBox() { Items.Changed = OnPropertiesChanged; }
        public ComboBoxItemCollection Items { get; } = new ComboBoxItemCollection();
        public int DropDownRows { get; set; } = 7;
        /// <summary>
        /// AutoComplete and CaseSensitiveSearch are only stored, because ComboBoxEdit sets up no
        /// auto-completion on its ComboBox. In DevExpress, AutoComplete, which is on by default,
        /// completes typed text from the items.
        /// </summary>
        public bool AutoComplete { get; set; } = true;
        public bool CaseSensitiveSearch { get; set; }
        public bool UseCtrlScroll { get; set; }
        protected override BaseEdit CreateEditorInstance() => new ComboBoxEdit();
        public override void Assign(RepositoryItem item)
        {
            base.Assign(item);
            if (item is RepositoryItemComboBox c) { Items.BeginUpdate(); Items.Clear(); foreach (var i in c.Items) Items.Add(i); Items.EndUpdate(); DropDownRows = c.DropDownRows; }
        }
    }

    public class RepositoryItemImageComboBox : RepositoryItemComboBox
    {
        public new ImageComboBoxItemCollection Items { get; } = new ImageComboBoxItemCollection();
        public RepositoryItemImageComboBox() { Items.Changed = OnPropertiesChanged; }
        /// <summary>
        /// SmallImages and LargeImages are only stored, and ImageComboBoxEdit lists each item's
        /// description with no image. DevExpress's ImageComboBoxEdit draws each item's image from
        /// these lists.
        /// </summary>
        public object SmallImages { get; set; }
        public object LargeImages { get; set; }
        protected override BaseEdit CreateEditorInstance() => new ImageComboBoxEdit();
        public override void Assign(RepositoryItem item)
        {
            base.Assign(item);
            if (item is RepositoryItemImageComboBox c) { Items.BeginUpdate(); Items.Clear(); foreach (var i in c.Items) Items.Add(i); Items.EndUpdate(); }
        }
        public override string GetDisplayText(FormatInfo format, object editValue)
        {
            foreach (ImageComboBoxItem i in Items) if (SameValue(i.Value, editValue)) return i.Description ?? "";
            return base.GetDisplayText(format, editValue);
        }
    }

    public class RepositoryItemCheckEdit : RepositoryItem
    {
        string caption = "";
        public string Caption { get => caption; set { caption = value ?? ""; OnPropertiesChanged(); } }
        public object ValueChecked { get; set; } = true;
        public object ValueUnchecked { get; set; } = false;
        public object ValueGrayed { get; set; }
        public bool AllowGrayed { get; set; }
        protected override BaseEdit CreateEditorInstance() => new CheckEdit();

        /// <summary>The check state a value stands for.</summary>
        public CheckState CheckStateFor(object value)
        {
            if (SameValue(value, ValueChecked)) return CheckState.Checked;
            if (SameValue(value, ValueUnchecked)) return CheckState.Unchecked;
            if (value is bool b) return b ? CheckState.Checked : CheckState.Unchecked;
            if (IsNumber(value)) return Convert.ToDecimal(value) != 0 ? CheckState.Checked : CheckState.Unchecked;
            if (value is string s && bool.TryParse(s, out bool sb)) return sb ? CheckState.Checked : CheckState.Unchecked;
            return AllowGrayed ? CheckState.Indeterminate : CheckState.Unchecked;
        }
        public object ValueFor(CheckState state) => state == CheckState.Checked ? ValueChecked : state == CheckState.Unchecked ? ValueUnchecked : ValueGrayed;
        public override string GetDisplayText(FormatInfo format, object editValue) => CheckStateFor(editValue) == CheckState.Checked ? "✓" : "";
        public override void Assign(RepositoryItem item)
        {
            base.Assign(item);
            if (item is RepositoryItemCheckEdit c) { caption = c.caption; ValueChecked = c.ValueChecked; ValueUnchecked = c.ValueUnchecked; ValueGrayed = c.ValueGrayed; AllowGrayed = c.AllowGrayed; }
        }
    }

    public class RepositoryItemSpinEdit : RepositoryItemButtonEdit
    {
        decimal minValue, maxValue, increment = 1; bool isFloatValue = true;
        public RepositoryItemSpinEdit() { Buttons[0].Kind = ButtonPredefines.SpinUp; }
        /// <summary>Lower limit; with MaxValue also 0 there are no limits.</summary>
        public decimal MinValue { get => minValue; set { minValue = value; OnPropertiesChanged(); } }
        public decimal MaxValue { get => maxValue; set { maxValue = value; OnPropertiesChanged(); } }
        public decimal Increment { get => increment; set { increment = value; OnPropertiesChanged(); } }
        public bool IsFloatValue { get => isFloatValue; set { isFloatValue = value; OnPropertiesChanged(); } }
        public SpinStyles SpinStyle { get; set; }
        protected override BaseEdit CreateEditorInstance() => new SpinEdit();
        public override void Assign(RepositoryItem item)
        {
            base.Assign(item);
            if (item is RepositoryItemSpinEdit s) { minValue = s.minValue; maxValue = s.maxValue; increment = s.increment; isFloatValue = s.isFloatValue; }
        }
    }

    public class RepositoryItemTimeEdit : RepositoryItemButtonEdit
    {
        public RepositoryItemTimeEdit() { Buttons[0].Kind = ButtonPredefines.SpinUp; }
        protected override BaseEdit CreateEditorInstance() => new TimeEdit();
    }

    public class RepositoryItemDateEdit : RepositoryItemPopupBase
    {
        public RepositoryItemTimeEdit CalendarTimeProperties { get; } = new RepositoryItemTimeEdit();
        public DateTime MinValue { get; set; } = DateTime.MinValue;
        public DateTime MaxValue { get; set; } = DateTime.MinValue;
        protected override BaseEdit CreateEditorInstance() => new DateEdit();
        public override void BeginInit() { base.BeginInit(); CalendarTimeProperties.BeginInit(); }
        public override void EndInit() { CalendarTimeProperties.EndInit(); base.EndInit(); }
    }

    public class RepositoryItemCalcEdit : RepositoryItemPopupBase
    {
        protected override BaseEdit CreateEditorInstance() => new CalcEdit();
        public override object ParseEditText(string text, object oldValue)
        {
            if (string.IsNullOrWhiteSpace(text)) return null;
            return decimal.TryParse(text, NumberStyles.Any, CultureInfo.CurrentCulture, out decimal d) || decimal.TryParse(text, NumberStyles.Any, CultureInfo.InvariantCulture, out d) ? (object)d : null;
        }
        public override bool AcceptsChar(char c, string currentText) => char.IsControl(c) || char.IsDigit(c) || c == '.' || c == ',' || c == '-' || CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator.IndexOf(c) >= 0;
    }

    public class RepositoryItemColorEdit : RepositoryItemPopupBase
    {
        public bool ShowCustomColors { get; set; } = true;
        public bool StoreColorAsInteger { get; set; }
        protected override BaseEdit CreateEditorInstance() => new ColorEdit();
        public override string GetDisplayText(FormatInfo format, object editValue) => editValue is Color c ? (c.IsNamedColor ? c.Name : $"{c.R}, {c.G}, {c.B}") : base.GetDisplayText(format, editValue);
    }

    public class RepositoryItemPictureEdit : RepositoryItem
    {
        PictureSizeMode sizeMode;
        public PictureSizeMode SizeMode { get => sizeMode; set { sizeMode = value; OnPropertiesChanged(); } }
        public CameraMenuItemVisibility ShowCameraMenuItem { get; set; }
        public DefaultBoolean ShowZoomSubMenu { get; set; }
        public bool AllowDisposeImage { get; set; }
        public bool ShowMenu { get; set; } = true;
        protected override BaseEdit CreateEditorInstance() => new PictureEdit();
        public override void Assign(RepositoryItem item) { base.Assign(item); if (item is RepositoryItemPictureEdit p) sizeMode = p.sizeMode; }
        public override string GetDisplayText(FormatInfo format, object editValue) => "";
    }

    public class RepositoryItemBaseProgressBar : RepositoryItem
    {
        public Color StartColor { get; set; }
        public Color EndColor { get; set; }
        public bool ShowTitle { get; set; }
        public bool PercentView { get; set; } = true;
    }

    public class RepositoryItemProgressBar : RepositoryItemBaseProgressBar
    {
        int minimum, maximum = 100, step = 10;
        public int Minimum { get => minimum; set { minimum = value; OnPropertiesChanged(); } }
        public int Maximum { get => maximum; set { maximum = value; OnPropertiesChanged(); } }
        public int Step { get => step; set { step = value; OnPropertiesChanged(); } }
        protected override BaseEdit CreateEditorInstance() => new ProgressBarControl();
        public override void Assign(RepositoryItem item) { base.Assign(item); if (item is RepositoryItemProgressBar p) { minimum = p.minimum; maximum = p.maximum; step = p.step; } }
    }

    public class RepositoryItemMarqueeProgressBar : RepositoryItemBaseProgressBar
    {
        public int MarqueeAnimationSpeed { get; set; } = 100;
        public bool Stopped { get; set; }
        protected override BaseEdit CreateEditorInstance() => new MarqueeProgressBarControl();
    }

    public class RepositoryItemRadioGroup : RepositoryItem
    {
        int columns;
        public RepositoryItemRadioGroup() { Items.Changed = OnPropertiesChanged; }
        public RadioGroupItemCollection Items { get; } = new RadioGroupItemCollection();
        public int Columns { get => columns; set { columns = value; OnPropertiesChanged(); } }
        public RadioGroupItemsLayout ItemsLayout { get; set; }
        protected override BaseEdit CreateEditorInstance() => new RadioGroup();
        public override void Assign(RepositoryItem item)
        {
            base.Assign(item);
            if (item is RepositoryItemRadioGroup r) { Items.Clear(); foreach (var i in r.Items) Items.Add(i); columns = r.columns; ItemsLayout = r.ItemsLayout; }
        }
        public override string GetDisplayText(FormatInfo format, object editValue)
        {
            int i = Items.GetItemIndexByValue(editValue);
            return i >= 0 ? Items[i].Description : base.GetDisplayText(format, editValue);
        }
    }

    public class RepositoryItemTrackBar : RepositoryItem
    {
        public AppearanceObject LabelAppearance { get; } = new AppearanceObject();
        public int Minimum { get; set; }
        public int Maximum { get; set; } = 10;
        public int SmallChange { get; set; } = 1;
        public int LargeChange { get; set; } = 5;
        public bool ShowValueToolTip { get; set; }
        public TickStyle TickStyle { get; set; } = TickStyle.BottomRight;
        protected override BaseEdit CreateEditorInstance() => new TrackBarControl();
    }

    public class RepositoryItemHypertextLabel : RepositoryItem
    {
        protected override BaseEdit CreateEditorInstance() => new HyperLabelEdit();
    }

    public class RepositoryItemRichTextEdit : RepositoryItem
    {
        public bool ShowCaretInReadOnly { get; set; } = true;
        protected override BaseEdit CreateEditorInstance() => new RichTextEdit();
    }
}
