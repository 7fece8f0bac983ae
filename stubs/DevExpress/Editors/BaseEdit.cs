// Stand-in for DevExpress (XtraEditors): the editor base classes and the text editors
// (TextEdit, ButtonEdit, MemoEdit), each hosting a Windows Forms control that does the editing.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraEditors.Repository;

namespace DevExpress.XtraEditors
{
    public enum ImageLocation { Default, TopLeft, TopCenter, TopRight, MiddleLeft, MiddleCenter, MiddleRight, BottomLeft, BottomCenter, BottomRight }
    public enum ImageAlignToText { None, LeftTop, LeftCenter, LeftBottom, RightTop, RightCenter, RightBottom, TopLeft, TopCenter, TopRight, BottomLeft, BottomCenter, BottomRight }
    public enum LabelAutoSizeMode { Default, None, Horizontal, Vertical }
    public enum PopupFilterMode { Default, StartsWith, Contains }
    public enum DropDownArrowStyle { Default, Show, SplitButton, Hide }
    public enum RadioGroupItemsLayout { Default, Column, Flow }
    public enum NavigatorButtonsTextLocation { Center, End, None, Begin }

    /// <summary>Base of every control of the suite: tooltips, style controller and menu manager settings.</summary>
    public class BaseControl : Control
    {
        static readonly ToolTip tips = new ToolTip();
        string toolTip = "", toolTipTitle = ""; SuperToolTip superTip;

        public BaseControl() { SetStyle(ControlStyles.Selectable, true); }

        /// <summary>The layout or style controller whose look the control shares.</summary>
        public object StyleController { get; set; }
        /// <summary>
        /// MenuManager, like StyleController above it, is only stored in this stub: no menu is
        /// supplied and no shared look is applied. In DevExpress, the menu manager supplies the
        /// editor's context menus, and the style controller's appearance is applied to the control.
        /// </summary>
        public object MenuManager { get; set; }
        public DevExpress.LookAndFeel.UserLookAndFeel LookAndFeel { get; } = new DevExpress.LookAndFeel.UserLookAndFeel();
        /// <summary>
        /// ToolTipController and ToolTipIconType are only stored in this stub. Tooltips come from
        /// the single static Windows Forms ToolTip, and the title becomes the first line of its
        /// text. In DevExpress, these properties choose the tooltip controller and the icon that is
        /// shown.
        /// </summary>
        public ToolTipController ToolTipController { get; set; }
        public ToolTipIconType ToolTipIconType { get; set; }
        public string ToolTip { get => toolTip; set { toolTip = value ?? ""; UpdateTip(); } }
        public string ToolTipTitle { get => toolTipTitle; set { toolTipTitle = value ?? ""; UpdateTip(); } }
        public SuperToolTip SuperTip { get => superTip; set { superTip = value; UpdateTip(); } }

        void UpdateTip()
        {
            string text = superTip != null && superTip.Items.Count > 0 ? superTip.ToString() : toolTip;
            if (!string.IsNullOrEmpty(toolTipTitle) && !string.IsNullOrEmpty(text)) text = toolTipTitle + Environment.NewLine + text;
            tips.SetToolTip(this, text);
            foreach (Control c in Controls) tips.SetToolTip(c, text);
        }
    }

    /// <summary>An editor: holds EditValue, shows it in the hosted Windows Forms control and takes
    /// the user's input from it, raising EditValueChanged and the key and focus events.</summary>
    public class BaseEdit : BaseControl
    {
        readonly RepositoryItem properties;
        object editValue;
        /// <summary>Set while the editor itself writes to the hosted control.</summary>
        protected bool Updating;
        protected Control Inner;
        bool innerFocused;

        public BaseEdit()
        {
            properties = CreateRepositoryItem();
            properties.OwnerEdit = this;
            Size = new Size(100, 20);
            // Tab moves straight between hosted controls (the tab stop is kept there); Focus() on the
            // editor hands the focus in.
            base.TabStop = false;
            Inner = CreateInnerControl();
            if (Inner != null)
            {
                Inner.Dock = DockStyle.Fill;
                Controls.Add(Inner);
                Inner.KeyDown += (s, e) => OnKeyDown(e);
                Inner.KeyUp += (s, e) => OnKeyUp(e);
                Inner.KeyPress += (s, e) => OnKeyPress(e);
                Inner.GotFocus += (s, e) => { innerFocused = true; if (Uses(properties.AppearanceFocused)) OnPropertiesChanged(); OnInnerGotFocus(); OnGotFocus(e); };
                Inner.LostFocus += (s, e) => { innerFocused = false; if (Uses(properties.AppearanceFocused)) OnPropertiesChanged(); OnInnerLostFocus(); OnLostFocus(e); };
                Inner.Click += (s, e) => OnClick(e);
                Inner.DoubleClick += (s, e) => OnDoubleClick(e);
                Inner.MouseDown += (s, e) => OnMouseDown(e);
                Inner.MouseUp += (s, e) => OnMouseUp(e);
            }
        }

        protected virtual RepositoryItem CreateRepositoryItem() => new RepositoryItem();
        protected virtual Control CreateInnerControl() => null;

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
        public RepositoryItem Properties => properties;
        public virtual string EditorTypeName => GetType().Name;

        public object EditValue { get => editValue; set => SetEditValue(value, false); }

        bool tabStop = true;
        /// <summary>Whether Tab stops in the editor: kept on the hosted control.</summary>
        public new bool TabStop { get => tabStop; set { tabStop = value; if (Inner != null) Inner.TabStop = value && properties.AllowFocused; } }
        public object OldEditValue { get; private set; }
        public bool IsModified { get; set; }
        public bool EnterMoveNextControl { get; set; }
        public bool ReadOnly { get => properties.ReadOnly; set => properties.ReadOnly = value; }
        public string ErrorText { get; set; } = "";

        public event EventHandler EditValueChanged;
        public event ChangingEventHandler EditValueChanging;
        public event EventHandler Modified;
        public event InvalidValueExceptionEventHandler InvalidValue;

        /// <summary>Sets the value; byUser tells that it came from what the user typed or chose
        /// (the hosted control already shows it then).</summary>
        protected internal void SetEditValue(object value, bool byUser)
        {
            if (RepositoryItem.SameValue(value, editValue) && (value == null) == (editValue == null) && (value is DBNull) == (editValue is DBNull))
            {
                editValue = value;
                if (!byUser) UpdateDisplay();
                return;
            }
            var args = new ChangingEventArgs(editValue, value);
            EditValueChanging?.Invoke(this, args);
            properties.RaiseEditValueChanging(this, args);
            if (args.Cancel) { UpdateDisplay(); return; }
            OldEditValue = editValue;
            editValue = args.NewValue;
            if (!byUser || !RepositoryItem.SameValue(args.NewValue, value)) UpdateDisplay();
            if (byUser && !IsModified) { IsModified = true; Modified?.Invoke(this, EventArgs.Empty); }
            OnEditValueChanged();
        }

        protected virtual void OnEditValueChanged()
        {
            EditValueChanged?.Invoke(this, EventArgs.Empty);
            properties.RaiseEditValueChanged(this, EventArgs.Empty);
        }

        /// <summary>Shows EditValue in the hosted control.</summary>
        protected virtual void UpdateDisplay() { }

        /// <summary>Shows the current settings of Properties: the appearance of the editor's state
        /// (disabled, read-only, focused, else normal) on the hosted control.</summary>
        protected internal virtual void OnPropertiesChanged()
        {
            if (Inner == null) return;
            var normal = properties.Appearance;
            var a = !Enabled && Uses(properties.AppearanceDisabled) ? properties.AppearanceDisabled
                : properties.ReadOnly && Uses(properties.AppearanceReadOnly) ? properties.AppearanceReadOnly
                : innerFocused && Uses(properties.AppearanceFocused) ? properties.AppearanceFocused
                : normal;
            Inner.Font = (a.Options.UseFont ? a : normal).GetFont(Font);
            var fore = a.Options.UseForeColor && !a.ForeColor.IsEmpty ? a.ForeColor : normal.Options.UseForeColor && !normal.ForeColor.IsEmpty ? normal.ForeColor : Color.Empty;
            var back = a.Options.UseBackColor && !a.BackColor.IsEmpty ? a.BackColor : normal.Options.UseBackColor && !normal.BackColor.IsEmpty ? normal.BackColor : Color.Empty;
            if (!fore.IsEmpty) Inner.ForeColor = fore; else if (ForeColorSet) Inner.ForeColor = ForeColor;
            if (!back.IsEmpty) Inner.BackColor = back; else if (BackColorSet) Inner.BackColor = BackColor;
        }

        static bool Uses(AppearanceObject a) => a.Options.UseBackColor || a.Options.UseForeColor || a.Options.UseFont;

        bool BackColorSet, ForeColorSet;
        protected override void OnBackColorChanged(EventArgs e) { base.OnBackColorChanged(e); BackColorSet = true; if (Inner != null) Inner.BackColor = BackColor; }
        protected override void OnForeColorChanged(EventArgs e) { base.OnForeColorChanged(e); ForeColorSet = true; if (Inner != null) Inner.ForeColor = ForeColor; }
        protected override void OnEnabledChanged(EventArgs e) { base.OnEnabledChanged(e); if (Uses(properties.AppearanceDisabled)) OnPropertiesChanged(); }
        protected override void OnFontChanged(EventArgs e) { base.OnFontChanged(e); OnPropertiesChanged(); }
        protected override void OnCreateControl() { base.OnCreateControl(); OnPropertiesChanged(); UpdateDisplay(); }

        public override string Text
        {
            get => Inner != null ? Inner.Text : base.Text;
            set { if (Inner == null) base.Text = value; else SetText(value); }
        }

        /// <summary>Text set by code: becomes the value (parsed by the editor's rules).</summary>
        protected virtual void SetText(string value) => EditValue = value;

        /// <summary>The text shown for the current value.</summary>
        public virtual string GetDisplayText() => properties.GetDisplayText(editValue);

        bool forwardingFocus;
        protected override void OnGotFocus(EventArgs e)
        {
            if (!innerFocused && Inner != null && Inner.CanFocus)
            {
                forwardingFocus = true;
                try { Inner.Focus(); } finally { forwardingFocus = false; }
                return;
            }
            base.OnGotFocus(e);
        }
        /// <summary>LostFocus is raised when the hosted control loses the focus, not when the editor hands it over.</summary>
        protected override void OnLostFocus(EventArgs e) { if (!forwardingFocus && !(Inner != null && Inner.Focused && !innerFocused)) base.OnLostFocus(e); }

        protected virtual void OnInnerGotFocus() { }
        protected virtual void OnInnerLostFocus() { }

        // Focus passes from the editor to its hosted control; Enter and Leave are raised once for both.
        bool entered;
        protected override void OnEnter(EventArgs e) { if (entered) return; entered = true; base.OnEnter(e); properties.RaiseEnter(this, e); }
        protected override void OnLeave(EventArgs e) { if (!entered) return; entered = false; base.OnLeave(e); properties.RaiseLeave(this, e); }
        protected override void OnClick(EventArgs e) { base.OnClick(e); properties.RaiseClick(this, e); }
        protected override void OnDoubleClick(EventArgs e) { base.OnDoubleClick(e); properties.RaiseDoubleClick(this, e); }
        protected override void OnKeyPress(KeyPressEventArgs e) { base.OnKeyPress(e); if (!e.Handled) properties.RaiseKeyPress(this, e); }
        protected override void OnKeyUp(KeyEventArgs e) { base.OnKeyUp(e); if (!e.Handled) properties.RaiseKeyUp(this, e); }
        protected override void OnKeyDown(KeyEventArgs e)
        {
            base.OnKeyDown(e);
            if (!e.Handled) properties.RaiseKeyDown(this, e);
            if (!e.Handled && EnterMoveNextControl && e.KeyCode == Keys.Enter && e.Modifiers == Keys.None)
            {
                e.Handled = true; e.SuppressKeyPress = true;
                (Parent ?? FindForm())?.SelectNextControl(this, true, true, true, true);
            }
        }

        protected override void OnValidating(CancelEventArgs e)
        {
            base.OnValidating(e);
            properties.RaiseValidating(this, e);
            if (!e.Cancel) e.Cancel = !DoValidateCore();
        }

        /// <summary>A validated value counts as saved: the next change by the user raises Modified again.</summary>
        protected override void OnValidated(EventArgs e) { base.OnValidated(e); IsModified = false; }

        /// <summary>Checks the typed text; on failure raises InvalidValue and shows the error.</summary>
        protected virtual bool DoValidateCore() => true;

        protected bool ReportInvalidValue(string errorText)
        {
            var args = new InvalidValueExceptionEventArgs(errorText, null, Text);
            InvalidValue?.Invoke(this, args);
            properties.RaiseInvalidValue(this, args);
            ErrorText = args.ErrorText;
            if (args.ExceptionMode == ExceptionMode.DisplayError) errorTip.Show(args.ErrorText, this, 0, Height, 3000);
            return args.ExceptionMode == ExceptionMode.Ignore || args.ExceptionMode == ExceptionMode.NoAction;
        }
        static readonly ToolTip errorTip = new ToolTip { IsBalloon = true };

        /// <summary>Forwards a key to the editor as if typed.</summary>
        public void SendKey(object message, KeyPressEventArgs e)
        {
            if (Inner == null) return;
            Inner.Focus();
            if (!char.IsControl(e.KeyChar)) SendKeys.Send(e.KeyChar.ToString());
        }
        public void SendKey(KeyPressEventArgs e) => SendKey(null, e);

        public virtual void Reset() { EditValue = null; IsModified = false; }
        public virtual void SelectAll() { }

        protected override void Dispose(bool disposing) { if (disposing) properties.OwnerEdit = null; base.Dispose(disposing); }
    }

    /// <summary>A one-line text editor on a TextBox; the value follows the mask (number, date or text).</summary>
    public class TextEdit : BaseEdit
    {
        public TextEdit() { }
        protected override RepositoryItem CreateRepositoryItem() => new RepositoryItemTextEdit();
        protected override Control CreateInnerControl()
        {
            var tb = new TextBox { BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle };
            tb.TextChanged += (s, e) => InnerTextChanged();
            return tb;
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
        public new RepositoryItemTextEdit Properties => (RepositoryItemTextEdit)base.Properties;

        protected TextBoxBase TextBox => Inner as TextBoxBase;

        /// <summary>What the user typed becomes EditValue.</summary>
        protected virtual void InnerTextChanged()
        {
            OnTextChanged(EventArgs.Empty);
            if (Updating) return;
            SetEditValue(Properties.ParseEditText(Inner.Text, EditValue), true);
        }

        protected override void OnKeyPress(KeyPressEventArgs e)
        {
            base.OnKeyPress(e);
            if (!e.Handled && !Properties.ReadOnly && !Properties.AcceptsChar(e.KeyChar, Inner.Text)) e.Handled = true;
        }

        protected override void SetText(string value) => EditValue = Properties.ParseEditText(value, EditValue) ?? (Properties.Mask.MaskType == Mask.MaskType.None ? value : null);

        protected override void UpdateDisplay()
        {
            if (Inner == null) return;
            string text = Inner.Focused ? EditText() : GetDisplayText();
            if (Inner.Text == text) return;
            Updating = true;
            try { Inner.Text = text; } finally { Updating = false; }
            OnTextChanged(EventArgs.Empty);
        }

        /// <summary>The text shown while editing: the value by EditFormat, or plain.</summary>
        protected virtual string EditText()
        {
            var v = EditValue;
            if (v == null || v is DBNull) return "";
            if (!Properties.EditFormat.IsEmpty) return Properties.EditFormat.GetDisplayText(v);
            if (v is DateTime d && !string.IsNullOrEmpty(Properties.Mask.EditMask) && Properties.Mask.MaskType != Mask.MaskType.Numeric)
                try { return d.ToString(Properties.Mask.EditMask); } catch (FormatException) { }
            return Convert.ToString(v);
        }

        protected override void OnInnerGotFocus() { if (!Properties.ReadOnly) UpdateDisplay(); }
        protected override void OnInnerLostFocus() => UpdateDisplay();

        protected internal override void OnPropertiesChanged()
        {
            base.OnPropertiesChanged();
            if (Inner is TextBox tb)
            {
                tb.ReadOnly = Properties.ReadOnly;
                tb.MaxLength = Properties.MaxLength > 0 ? Properties.MaxLength : 32767;
                tb.PasswordChar = Properties.PasswordChar;
                tb.UseSystemPasswordChar = Properties.UseSystemPasswordChar;
                tb.CharacterCasing = Properties.CharacterCasing;
                if (Properties.Appearance.Options.UseTextOptions) tb.TextAlign = Properties.Appearance.TextOptions.ToHorizontalAlignment();
                tb.TabStop = Properties.AllowFocused && TabStop;
                // AutoHeight off: the text box fills the editor's height the designer gave.
                if (!tb.Multiline) tb.AutoSize = Properties.AutoHeight;
            }
        }

        protected override bool DoValidateCore() => Properties.IsValidText(Inner.Text) || ReportInvalidValue("Invalid value");

        public override void SelectAll() { if (TextBox != null) TextBox.SelectAll(); else if (Inner is ComboBox cb) cb.SelectAll(); }
        public void Select(int start, int length) { if (TextBox != null) TextBox.Select(start, length); else if (Inner is ComboBox cb) cb.Select(start, length); }
        public void DeselectAll() { if (TextBox != null) TextBox.DeselectAll(); }
        public void ScrollToCaret() => TextBox?.ScrollToCaret();
        public void Copy() => TextBox?.Copy();
        public void Paste() => TextBox?.Paste();
        public void Cut() => TextBox?.Cut();
        public int SelectionStart
        {
            get => TextBox?.SelectionStart ?? (Inner as ComboBox)?.SelectionStart ?? 0;
            set { if (TextBox != null) TextBox.SelectionStart = value; else if (Inner is ComboBox cb) cb.SelectionStart = value; }
        }
        public int SelectionLength
        {
            get => TextBox?.SelectionLength ?? (Inner as ComboBox)?.SelectionLength ?? 0;
            set { if (TextBox != null) TextBox.SelectionLength = value; else if (Inner is ComboBox cb) cb.SelectionLength = value; }
        }
        public string SelectedText
        {
            get => TextBox?.SelectedText ?? (Inner as ComboBox)?.SelectedText ?? "";
            set { if (TextBox != null) TextBox.SelectedText = value; else if (Inner is ComboBox cb) cb.SelectedText = value; }
        }
    }

    /// <summary>A multi-line text editor.</summary>
    public class MemoEdit : TextEdit
    {
        public MemoEdit() { Size = new Size(100, 96); }
        protected override RepositoryItem CreateRepositoryItem() => new RepositoryItemMemoEdit();
        protected override Control CreateInnerControl()
        {
            var tb = (TextBox)base.CreateInnerControl();
            tb.Multiline = true; tb.AcceptsReturn = true; tb.ScrollBars = ScrollBars.Vertical; tb.WordWrap = true;
            return tb;
        }
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
        public new RepositoryItemMemoEdit Properties => (RepositoryItemMemoEdit)base.Properties;
        protected internal override void OnPropertiesChanged()
        {
            base.OnPropertiesChanged();
            if (Inner is TextBox tb) { tb.WordWrap = Properties.WordWrap; tb.ScrollBars = Properties.ScrollBars; tb.AcceptsReturn = Properties.AcceptsReturn; tb.AcceptsTab = Properties.AcceptsTab; }
        }
    }

    /// <summary>A text editor with buttons beside the text; a click raises ButtonClick.</summary>
    public class ButtonEdit : TextEdit
    {
        readonly Panel leftButtons = new Panel { Dock = DockStyle.Left, AutoSize = true, AutoSizeMode = AutoSizeMode.GrowAndShrink, Width = 0 };
        readonly Panel rightButtons = new Panel { Dock = DockStyle.Right, AutoSize = true, AutoSizeMode = AutoSizeMode.GrowAndShrink, Width = 0 };

        public ButtonEdit()
        {
            Controls.Add(leftButtons);
            Controls.Add(rightButtons);
            Inner?.BringToFront();
            BuildButtons();
        }

        protected override RepositoryItem CreateRepositoryItem() => new RepositoryItemButtonEdit();
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
        public new RepositoryItemButtonEdit Properties => (RepositoryItemButtonEdit)base.Properties;

        public event ButtonPressedEventHandler ButtonClick;
        public event ButtonPressedEventHandler ButtonPressed;

        /// <summary>Whether the hosted control shows a drop-down arrow itself (combo-like editors).</summary>
        protected virtual bool HasOwnDropDownButton => false;

        protected internal override void OnPropertiesChanged()
        {
            base.OnPropertiesChanged();
            if (Inner is TextBox tb) tb.ReadOnly = Properties.ReadOnly || Properties.TextEditStyle != TextEditStyles.Standard;
            if (Inner != null) Inner.Visible = Properties.TextEditStyle != TextEditStyles.HideTextEditor;
            BuildButtons();
        }

        void BuildButtons()
        {
            if (leftButtons == null) return;
            leftButtons.Controls.Clear(); rightButtons.Controls.Clear();
            int h = Math.Max(16, Height);
            foreach (EditorButton b in Properties.Buttons)
            {
                if (!b.Visible) continue;
                if (HasOwnDropDownButton && (b.Kind == ButtonPredefines.Combo || b.Kind == ButtonPredefines.DropDown)) continue;
                var btn = new Button
                {
                    Text = b.Image == null ? b.Glyph() : "",
                    Image = b.Image,
                    Enabled = b.Enabled,
                    Tag = b,
                    FlatStyle = FlatStyle.Flat,
                    TabStop = false,
                    Dock = DockStyle.Left,
                    Width = b.Width > 0 ? b.Width : Math.Max(h, TextRenderer.MeasureText(b.Image == null ? b.Glyph() : "", Font).Width + 8),
                };
                btn.FlatAppearance.BorderSize = 1;
                var button = b;
                btn.MouseDown += (s, e) => { if (e.Button == MouseButtons.Left) PerformButtonPressed(button); };
                btn.Click += (s, e) => PerformButtonClick(button);
                var panel = b.IsLeft ? leftButtons : rightButtons;
                panel.Controls.Add(btn);
                btn.BringToFront();
            }
        }

        /// <summary>Raises ButtonClick for a button as if the user clicked it.</summary>
        public void PerformClick(EditorButton button) => PerformButtonClick(button);

        protected virtual void PerformButtonPressed(EditorButton button)
        {
            var e = new ButtonPressedEventArgs(button);
            ButtonPressed?.Invoke(this, e);
            Properties.RaiseButtonPressed(this, e);
        }

        protected virtual void PerformButtonClick(EditorButton button)
        {
            var e = new ButtonPressedEventArgs(button);
            ButtonClick?.Invoke(this, e);
            Properties.RaiseButtonClick(this, e);
        }

        protected override void OnKeyDown(KeyEventArgs e)
        {
            base.OnKeyDown(e);
            if (e.Handled) return;
            foreach (EditorButton b in Properties.Buttons)
                if (b.Shortcut != null && b.Shortcut.IsExist && b.Shortcut.Key == e.KeyData && b.Enabled && b.Visible) { e.Handled = true; PerformButtonClick(b); return; }
        }
    }
}
