// Stand-in for DevExpress (XtraEditors): check, spin, date, time, calculator, colour, picture,
// progress, radio and track-bar editors, each on its Windows Forms counterpart.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Globalization;
using System.IO;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraEditors.Repository;

namespace DevExpress.XtraEditors
{
    /// <summary>A check box; Checked and EditValue (ValueChecked / ValueUnchecked) agree.</summary>
    public class CheckEdit : BaseEdit
    {
        public CheckEdit() { Size = new Size(75, 19); EditValue = Properties.ValueUnchecked; }
        protected override RepositoryItem CreateRepositoryItem() => new RepositoryItemCheckEdit();
        protected override Control CreateInnerControl()
        {
            var cb = new CheckBox { AutoCheck = true };
            EventHandler changed = (s, e) => { if (!Updating) SetEditValue(Properties.ValueFor(cb.CheckState), true); };
            cb.CheckStateChanged += changed;
            cb.CheckedChanged += changed;
            return cb;
        }
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
        public new RepositoryItemCheckEdit Properties => (RepositoryItemCheckEdit)base.Properties;
        CheckBox Box => (CheckBox)Inner;

        public event EventHandler CheckedChanged;
        public event EventHandler CheckStateChanged;

        public bool Checked { get => CheckState == CheckState.Checked; set => EditValue = Properties.ValueFor(value ? CheckState.Checked : CheckState.Unchecked); }
        public CheckState CheckState { get => Properties.CheckStateFor(EditValue); set => EditValue = Properties.ValueFor(value); }
        public override string Text { get => Properties.Caption; set => Properties.Caption = value; }

        CheckState lastState = CheckState.Unchecked;
        protected override void OnEditValueChanged()
        {
            base.OnEditValueChanged();
            var s = CheckState;
            if (s != lastState)
            {
                lastState = s;
                CheckStateChanged?.Invoke(this, EventArgs.Empty);
                CheckedChanged?.Invoke(this, EventArgs.Empty);
            }
        }

        protected override void UpdateDisplay()
        {
            Updating = true;
            try { Box.ThreeState = Properties.AllowGrayed; Box.CheckState = CheckState; } finally { Updating = false; }
        }

        protected internal override void OnPropertiesChanged()
        {
            base.OnPropertiesChanged();
            Box.Text = Properties.Caption;
            Box.AutoCheck = !Properties.ReadOnly;
            if (Properties.Appearance.Options.UseTextOptions) Box.TextAlign = Properties.Appearance.TextOptions.ToContentAlignment();
            UpdateDisplay();
        }
    }

    /// <summary>A number editor with up/down arrows; EditValue and Value are decimals.</summary>
    public class SpinEdit : BaseEdit
    {
        public SpinEdit() { EditValue = 0m; }
        protected override RepositoryItem CreateRepositoryItem() => new RepositoryItemSpinEdit();
        protected override Control CreateInnerControl()
        {
            var n = new NumericUpDown { Minimum = decimal.MinValue, Maximum = decimal.MaxValue, DecimalPlaces = 2 };
            n.ValueChanged += (s, e) => { if (!Updating) SetEditValue(n.Value, true); };
            n.TextChanged += (s, e) => OnTextChanged(e);
            return n;
        }
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
        public new RepositoryItemSpinEdit Properties => (RepositoryItemSpinEdit)base.Properties;
        NumericUpDown Spin => (NumericUpDown)Inner;

        public decimal Value
        {
            get { var v = EditValue; if (v == null || v is DBNull) return 0m; try { return Convert.ToDecimal(v, CultureInfo.CurrentCulture); } catch (FormatException) { return 0m; } }
            set => EditValue = value;
        }
        public event EventHandler ValueChanged;
        protected override void OnEditValueChanged() { base.OnEditValueChanged(); ValueChanged?.Invoke(this, EventArgs.Empty); }

        protected override void UpdateDisplay()
        {
            Updating = true;
            try { Spin.Value = Math.Max(Spin.Minimum, Math.Min(Spin.Maximum, Value)); } finally { Updating = false; }
        }

        protected internal override void OnPropertiesChanged()
        {
            base.OnPropertiesChanged();
            bool limited = Properties.MinValue != 0 || Properties.MaxValue != 0;
            Spin.Minimum = limited ? Properties.MinValue : decimal.MinValue;
            Spin.Maximum = limited ? Math.Max(Properties.MinValue, Properties.MaxValue) : decimal.MaxValue;
            Spin.Increment = Properties.Increment;
            Spin.DecimalPlaces = Properties.IsFloatValue ? DecimalsOf(Properties.Mask.EditMask) : 0;
            Spin.ReadOnly = Properties.ReadOnly;
            Spin.InterceptArrowKeys = !Properties.ReadOnly;
            Spin.ThousandsSeparator = (Properties.Mask.EditMask ?? "").StartsWith("n", StringComparison.OrdinalIgnoreCase);
            if (Properties.Appearance.Options.UseTextOptions) Spin.TextAlign = Properties.Appearance.TextOptions.ToHorizontalAlignment();
            UpdateDisplay();
        }

        static int DecimalsOf(string mask)
        {
            if (!string.IsNullOrEmpty(mask) && mask.Length > 1 && "nNfFcC".IndexOf(mask[0]) >= 0 && int.TryParse(mask.Substring(1), out int d)) return Math.Min(d, 10);
            return 2;
        }

        public override void SelectAll() => Spin.Select(0, Spin.Text.Length);
    }

    /// <summary>A date editor on a DateTimePicker; EditValue is the date, or null when unchecked.</summary>
    public class DateEdit : PopupBaseEdit
    {
        protected override RepositoryItem CreateRepositoryItem() => new RepositoryItemDateEdit();
        protected override Control CreateInnerControl()
        {
            var p = new DateTimePicker { Format = DateTimePickerFormat.Short, ShowCheckBox = true, Checked = false };
            p.ValueChanged += (s, e) => { if (!Updating) SetEditValue(p.Checked ? (object)p.Value.Date : null, true); };
            p.TextChanged += (s, e) => OnTextChanged(e);
            return p;
        }
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
        public new RepositoryItemDateEdit Properties => (RepositoryItemDateEdit)base.Properties;
        DateTimePicker Picker => (DateTimePicker)Inner;
        protected override bool HasOwnDropDownButton => true;

        public DateTime DateTime
        {
            get => EditValue is DateTime d ? d : DateTime.MinValue;
            set => EditValue = value;
        }
        public event EventHandler DateTimeChanged;
        protected override void OnEditValueChanged() { base.OnEditValueChanged(); DateTimeChanged?.Invoke(this, EventArgs.Empty); }

        protected override void UpdateDisplay()
        {
            Updating = true;
            try
            {
                object v = EditValue;
                if (v is string s && DateTime.TryParse(s, out DateTime parsed)) v = parsed;
                if (v is DateTime d && d >= Picker.MinDate && d <= Picker.MaxDate) { Picker.Value = d; Picker.Checked = true; }
                else Picker.Checked = false;
            }
            finally { Updating = false; }
        }

        protected internal override void OnPropertiesChanged()
        {
            base.OnPropertiesChanged();
            string mask = Properties.Mask.EditMask;
            if (!string.IsNullOrEmpty(mask) && mask.Length > 1) { Picker.Format = DateTimePickerFormat.Custom; Picker.CustomFormat = mask; }
            Picker.Enabled = !Properties.ReadOnly;
            UpdateDisplay();
        }
        /// <summary>
        /// There is no DevExpress calendar drop-down here. The native DateTimePicker gets the
        /// focus, and Alt+Down is sent to it so that its own Windows calendar opens.
        /// </summary>
        public override void ShowPopup() { Picker.Focus(); SendKeys.Send("%{DOWN}"); }
        protected override void SetText(string value) => EditValue = DateTime.TryParse(value, out DateTime d) ? (object)d : null;
    }

    /// <summary>A time editor; EditValue and Time are DateTime values of the chosen time.</summary>
    public class TimeEdit : BaseEdit
    {
        public TimeEdit() { EditValue = DateTime.Today; }
        protected override RepositoryItem CreateRepositoryItem() => new RepositoryItemTimeEdit();
        protected override Control CreateInnerControl()
        {
            var p = new DateTimePicker { Format = DateTimePickerFormat.Time, ShowUpDown = true };
            p.ValueChanged += (s, e) => { if (!Updating) SetEditValue(p.Value, true); };
            p.TextChanged += (s, e) => OnTextChanged(e);
            return p;
        }
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
        public new RepositoryItemTimeEdit Properties => (RepositoryItemTimeEdit)base.Properties;
        DateTimePicker Picker => (DateTimePicker)Inner;

        public DateTime Time
        {
            get => EditValue is DateTime d ? d : EditValue is TimeSpan t ? DateTime.Today + t : DateTime.MinValue;
            set => EditValue = value;
        }

        protected override void UpdateDisplay()
        {
            Updating = true;
            try
            {
                var t = Time;
                if (EditValue is string s && DateTime.TryParse(s, out DateTime parsed)) t = parsed;
                if (t >= Picker.MinDate && t <= Picker.MaxDate) Picker.Value = t;
            }
            finally { Updating = false; }
        }

        protected internal override void OnPropertiesChanged()
        {
            base.OnPropertiesChanged();
            string mask = Properties.Mask.EditMask;
            if (!string.IsNullOrEmpty(mask) && mask.Length > 1) { Picker.Format = DateTimePickerFormat.Custom; Picker.CustomFormat = mask; }
            Picker.Enabled = !Properties.ReadOnly;
        }
        protected override void SetText(string value) => EditValue = DateTime.TryParse(value, out DateTime d) ? (object)d : null;
    }

    /// <summary>A number editor (typed numbers; the calculator drop-down is left out); EditValue and Value are decimals.</summary>
    public class CalcEdit : PopupBaseEdit
    {
        public CalcEdit() { EditValue = 0m; }
        protected override RepositoryItem CreateRepositoryItem() => new RepositoryItemCalcEdit();
        protected override Control CreateInnerControl()
        {
            var tb = new TextBox { BorderStyle = BorderStyle.FixedSingle };
            tb.TextChanged += (s, e) => InnerTextChanged();
            return tb;
        }
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
        public new RepositoryItemCalcEdit Properties => (RepositoryItemCalcEdit)base.Properties;
        public decimal Value
        {
            get { var v = EditValue; if (v == null || v is DBNull) return 0m; try { return Convert.ToDecimal(v); } catch (FormatException) { return 0m; } }
            set => EditValue = value;
        }
    }

    /// <summary>A colour editor: the button opens a ColorDialog; EditValue is the Color.</summary>
    public class ColorEdit : PopupBaseEdit
    {
        public ColorEdit() { EditValue = Color.Empty; }
        protected override RepositoryItem CreateRepositoryItem() => new RepositoryItemColorEdit();
        protected override Control CreateInnerControl()
        {
            var tb = new TextBox { BorderStyle = BorderStyle.FixedSingle, ReadOnly = true };
            return tb;
        }
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
        public new RepositoryItemColorEdit Properties => (RepositoryItemColorEdit)base.Properties;
        public Color Color { get => EditValue is Color c ? c : EditValue is int i ? Color.FromArgb(i) : Color.Empty; set => EditValue = value; }

        protected override void UpdateDisplay()
        {
            if (Inner == null) return;
            Inner.Text = Properties.GetDisplayText(Color);
            Inner.BackColor = Color.IsEmpty ? SystemColors.Window : Color.FromArgb(255, Color); // a text box takes no translucent back colour
        }
        protected override void PerformButtonClick(EditorButton button) { base.PerformButtonClick(button); ShowPopup(); }
        public override void ShowPopup()
        {
            if (Properties.ReadOnly) return;
            using (var dlg = new ColorDialog { Color = Color, FullOpen = Properties.ShowCustomColors })
                if (dlg.ShowDialog(FindForm()) == DialogResult.OK) SetEditValue(Properties.StoreColorAsInteger ? (object)dlg.Color.ToArgb() : dlg.Color, true);
            UpdateDisplay();
        }
    }

    /// <summary>Shows a picture; EditValue is the Image (bytes and file paths are read into one).
    /// Its context menu loads a picture from a file or clears it.</summary>
    public class PictureEdit : BaseEdit
    {
        public PictureEdit() { Size = new Size(100, 96); }
        protected override RepositoryItem CreateRepositoryItem() => new RepositoryItemPictureEdit();
        protected override Control CreateInnerControl()
        {
            var p = new PictureBox { SizeMode = PictureBoxSizeMode.Normal, BorderStyle = BorderStyle.FixedSingle };
            var menu = new ContextMenuStrip();
            // The menu offers only Load and Clear, unlike DevExpress's PictureEdit menu, which
            // also has Cut, Copy, Paste and Save.
            menu.Items.Add("Load...", null, (s, e) => LoadImage());
            menu.Items.Add("Clear", null, (s, e) => { if (!Properties.ReadOnly) SetEditValue(null, false); });
            p.ContextMenuStrip = menu;
            return p;
        }
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
        public new RepositoryItemPictureEdit Properties => (RepositoryItemPictureEdit)base.Properties;
        PictureBox Box => (PictureBox)Inner;

        public Image Image { get => ToImage(EditValue); set => EditValue = value; }

        static Image ToImage(object v)
        {
            if (v is Image img) return img;
            if (v is byte[] bytes && bytes.Length > 0) { try { return Image.FromStream(new MemoryStream(bytes)); } catch (ArgumentException) { return null; } }
            if (v is string path && File.Exists(path)) { try { return Image.FromFile(path); } catch (OutOfMemoryException) { return null; } }
            return null;
        }

        protected override void UpdateDisplay() { Box.Image = ToImage(EditValue); }

        protected internal override void OnPropertiesChanged()
        {
            base.OnPropertiesChanged();
            switch (Properties.SizeMode)
            {
                case PictureSizeMode.Stretch: case PictureSizeMode.StretchHorizontal: case PictureSizeMode.StretchVertical: Box.SizeMode = PictureBoxSizeMode.StretchImage; break;
                case PictureSizeMode.Zoom: case PictureSizeMode.Squeeze: Box.SizeMode = PictureBoxSizeMode.Zoom; break;
                default: Box.SizeMode = PictureBoxSizeMode.Normal; break;
            }
            Box.BorderStyle = Properties.BorderStyle == BorderStyles.NoBorder ? BorderStyle.None : BorderStyle.FixedSingle;
            Box.ContextMenuStrip.Enabled = Properties.ShowMenu;
        }

        void LoadImage()
        {
            if (Properties.ReadOnly) return;
            using (var dlg = new OpenFileDialog { Filter = "Images|*.bmp;*.jpg;*.jpeg;*.png;*.gif|All files|*.*" })
                if (dlg.ShowDialog(FindForm()) == DialogResult.OK) SetEditValue(Image.FromStream(new MemoryStream(File.ReadAllBytes(dlg.FileName))), false);
        }

        public void LoadAsync(string url)
        {
            if (File.Exists(url)) { EditValue = Image.FromStream(new MemoryStream(File.ReadAllBytes(url))); return; }
            Box.LoadCompleted += (s, e) => { if (e.Error == null) SetEditValue(Box.Image, false); };
            Box.LoadAsync(url);
        }
    }

    /// <summary>A progress bar; Position (and EditValue) between Properties.Minimum and Maximum.</summary>
    public class ProgressBarControl : BaseEdit
    {
        public ProgressBarControl() { Size = new Size(100, 18); SetStyle(ControlStyles.Selectable, false); EditValue = 0; }
        protected override RepositoryItem CreateRepositoryItem() => new RepositoryItemProgressBar();
        protected override Control CreateInnerControl() => new ProgressBar();
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
        public new RepositoryItemProgressBar Properties => (RepositoryItemProgressBar)base.Properties;
        ProgressBar Bar => (ProgressBar)Inner;

        public int Position
        {
            get { try { return Convert.ToInt32(EditValue ?? 0); } catch (FormatException) { return 0; } }
            set => EditValue = Math.Max(Properties.Minimum, Math.Min(Properties.Maximum, value));
        }
        public event EventHandler PositionChanged;
        protected override void OnEditValueChanged() { base.OnEditValueChanged(); PositionChanged?.Invoke(this, EventArgs.Empty); }
        public void PerformStep() => Position += Properties.Step;
        public void Increment(int value) => Position += value;

        protected override void UpdateDisplay() { Bar.Value = Math.Max(Bar.Minimum, Math.Min(Bar.Maximum, Position)); }
        protected internal override void OnPropertiesChanged()
        {
            base.OnPropertiesChanged();
            Bar.Minimum = Properties.Minimum; Bar.Maximum = Math.Max(Properties.Minimum, Properties.Maximum); Bar.Step = Properties.Step;
            UpdateDisplay();
        }
    }

    /// <summary>A progress bar that runs while work of unknown length goes on.</summary>
    public class MarqueeProgressBarControl : BaseEdit
    {
        public MarqueeProgressBarControl() { Size = new Size(100, 18); SetStyle(ControlStyles.Selectable, false); }
        protected override RepositoryItem CreateRepositoryItem() => new RepositoryItemMarqueeProgressBar();
        protected override Control CreateInnerControl() => new ProgressBar { Style = ProgressBarStyle.Marquee, MarqueeAnimationSpeed = 100 };
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
        public new RepositoryItemMarqueeProgressBar Properties => (RepositoryItemMarqueeProgressBar)base.Properties;
        protected internal override void OnPropertiesChanged()
        {
            base.OnPropertiesChanged();
            var bar = (ProgressBar)Inner;
            bar.MarqueeAnimationSpeed = Properties.Stopped ? 0 : Properties.MarqueeAnimationSpeed;
        }
    }

    /// <summary>Radio buttons for Properties.Items; EditValue is the chosen item's value.</summary>
    public class RadioGroup : BaseEdit
    {
        public RadioGroup() { Size = new Size(100, 96); }
        protected override RepositoryItem CreateRepositoryItem() => new RepositoryItemRadioGroup();
        protected override Control CreateInnerControl() => new TableLayoutPanel { AutoScroll = true };
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
        public new RepositoryItemRadioGroup Properties => (RepositoryItemRadioGroup)base.Properties;
        TableLayoutPanel Panel => (TableLayoutPanel)Inner;

        public event EventHandler SelectedIndexChanged;

        public int SelectedIndex
        {
            get => Properties.Items.GetItemIndexByValue(EditValue);
            set => EditValue = value >= 0 && value < Properties.Items.Count ? Properties.Items[value].Value : null;
        }

        int lastIndex = -1;
        protected override void OnEditValueChanged()
        {
            base.OnEditValueChanged();
            int i = SelectedIndex;
            if (i != lastIndex) { lastIndex = i; SelectedIndexChanged?.Invoke(this, EventArgs.Empty); }
        }

        int builtCount = -1;
        protected internal override void OnPropertiesChanged()
        {
            base.OnPropertiesChanged();
            Panel.SuspendLayout();
            Panel.Controls.Clear();
            int n = Properties.Items.Count;
            int cols = Properties.Columns > 0 ? Properties.Columns : (Properties.ItemsLayout == RadioGroupItemsLayout.Flow ? Math.Max(1, n) : 1);
            Panel.ColumnCount = cols;
            Panel.RowCount = Math.Max(1, (n + cols - 1) / cols);
            Panel.ColumnStyles.Clear();
            for (int c = 0; c < cols; c++) Panel.ColumnStyles.Add(new ColumnStyle(SizeType.Percent, 100f / cols));
            for (int i = 0; i < n; i++)
            {
                var item = Properties.Items[i];
                int index = i;
                var rb = new RadioButton { Text = item.Description, Enabled = item.Enabled && !Properties.ReadOnly, AutoSize = true, Tag = item };
                rb.CheckedChanged += (s, e) => { if (!Updating && rb.Checked) SetEditValue(Properties.Items[index].Value, true); };
                Panel.Controls.Add(rb, i % cols, i / cols);
            }
            Panel.ResumeLayout();
            builtCount = n;
            UpdateDisplay();
        }

        protected override void UpdateDisplay()
        {
            if (builtCount != Properties.Items.Count) { OnPropertiesChanged(); return; }
            int sel = SelectedIndex;
            Updating = true;
            try { for (int i = 0; i < Panel.Controls.Count; i++) ((RadioButton)Panel.Controls[i]).Checked = i == sel; }
            finally { Updating = false; }
        }
    }

    /// <summary>A track bar; EditValue is the chosen whole number.</summary>
    public class TrackBarControl : BaseEdit
    {
        public TrackBarControl() { EditValue = 0; }
        protected override RepositoryItem CreateRepositoryItem() => new RepositoryItemTrackBar();
        protected override Control CreateInnerControl()
        {
            var t = new TrackBar();
            t.ValueChanged += (s, e) => { if (!Updating) SetEditValue(t.Value, true); };
            return t;
        }
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
        public new RepositoryItemTrackBar Properties => (RepositoryItemTrackBar)base.Properties;
        TrackBar Bar => (TrackBar)Inner;
        public int Value { get { try { return Convert.ToInt32(EditValue ?? 0); } catch (FormatException) { return 0; } } set => EditValue = value; }
        protected override void UpdateDisplay() { Updating = true; try { Bar.Value = Math.Max(Bar.Minimum, Math.Min(Bar.Maximum, Value)); } finally { Updating = false; } }
        protected internal override void OnPropertiesChanged()
        {
            base.OnPropertiesChanged();
            Bar.Minimum = Properties.Minimum; Bar.Maximum = Math.Max(Properties.Minimum, Properties.Maximum);
            Bar.SmallChange = Properties.SmallChange; Bar.LargeChange = Properties.LargeChange; Bar.TickStyle = Properties.TickStyle;
            Bar.Enabled = !Properties.ReadOnly;
            UpdateDisplay();
        }
    }

    /// <summary>Shows its value as text (links shown plainly).</summary>
    public class HyperLabelEdit : BaseEdit
    {
        protected override RepositoryItem CreateRepositoryItem() => new RepositoryItemHypertextLabel();
        protected override Control CreateInnerControl() => new Label();
        protected override void UpdateDisplay() => Inner.Text = Properties.GetDisplayText(EditValue);
    }

    /// <summary>A rich text editor on a RichTextBox; EditValue is the RTF text.</summary>
    public class RichTextEdit : BaseEdit
    {
        protected override RepositoryItem CreateRepositoryItem() => new RepositoryItemRichTextEdit();
        protected override Control CreateInnerControl()
        {
            var r = new RichTextBox();
            r.TextChanged += (s, e) => { if (!Updating) SetEditValue(r.Rtf, true); };
            return r;
        }
        protected override void UpdateDisplay()
        {
            var r = (RichTextBox)Inner;
            Updating = true;
            try { string s = Convert.ToString(EditValue); if (s.StartsWith("{\\rtf")) r.Rtf = s; else r.Text = s; } finally { Updating = false; }
        }
        protected internal override void OnPropertiesChanged() { base.OnPropertiesChanged(); ((RichTextBox)Inner).ReadOnly = Properties.ReadOnly; }
    }
}
