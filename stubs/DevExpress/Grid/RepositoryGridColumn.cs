// Stand-in for DevExpress (XtraGrid in-place editors): a DataGridView column whose cells show a value
// through a repository item (look-up text, formats) and edit it with the editor that item creates.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.XtraEditors;
using DevExpress.XtraEditors.Repository;

namespace DevExpress.XtraGrid.Views.Base
{
    internal class RepositoryGridColumn : DataGridViewColumn
    {
        public RepositoryGridColumn() : base(new RepositoryGridCell()) { }
        public RepositoryGridColumn(RepositoryItem item) : this() { Item = item; }
        public RepositoryItem Item { get; set; }
        public override object Clone() { var c = (RepositoryGridColumn)base.Clone(); c.Item = Item; return c; }
    }

    /// <summary>A cell that keeps the raw value and shows the item's display text for it.</summary>
    internal class RepositoryGridCell : DataGridViewCell
    {
        public override Type EditType => typeof(RepositoryEditingControl);
        public override Type FormattedValueType => typeof(string);
        public override Type ValueType { get => base.ValueType ?? typeof(object); set => base.ValueType = value; }

        protected override void Paint(Graphics graphics, Rectangle clipBounds, Rectangle cellBounds, int rowIndex, DataGridViewElementStates cellState,
            object value, object formattedValue, string errorText, DataGridViewCellStyle cellStyle, DataGridViewAdvancedBorderStyle advancedBorderStyle, DataGridViewPaintParts paintParts)
        {
            bool selected = (cellState & DataGridViewElementStates.Selected) != 0;
            if ((paintParts & DataGridViewPaintParts.Background) != 0)
                using (var b = new SolidBrush(selected ? cellStyle.SelectionBackColor : cellStyle.BackColor)) graphics.FillRectangle(b, cellBounds);
            if ((paintParts & DataGridViewPaintParts.Border) != 0) PaintBorder(graphics, clipBounds, cellBounds, cellStyle, advancedBorderStyle);
            if ((paintParts & DataGridViewPaintParts.ContentForeground) != 0)
            {
                var r = new Rectangle(cellBounds.X + 2, cellBounds.Y, Math.Max(0, cellBounds.Width - 4), cellBounds.Height - 1);
                var flags = TextFormatFlags.VerticalCenter | TextFormatFlags.EndEllipsis | TextFormatFlags.NoPrefix;
                switch (cellStyle.Alignment)
                {
                    case DataGridViewContentAlignment.MiddleCenter: case DataGridViewContentAlignment.TopCenter: case DataGridViewContentAlignment.BottomCenter: flags |= TextFormatFlags.HorizontalCenter; break;
                    case DataGridViewContentAlignment.MiddleRight: case DataGridViewContentAlignment.TopRight: case DataGridViewContentAlignment.BottomRight: flags |= TextFormatFlags.Right; break;
                    default: flags |= TextFormatFlags.Left; break;
                }
                TextRenderer.DrawText(graphics, Convert.ToString(formattedValue), cellStyle.Font, r, selected ? cellStyle.SelectionForeColor : cellStyle.ForeColor, flags);
            }
        }

        RepositoryItem Item => (OwningColumn as RepositoryGridColumn)?.Item;

        protected override object GetFormattedValue(object value, int rowIndex, ref DataGridViewCellStyle cellStyle,
            TypeConverter valueTypeConverter, TypeConverter formattedValueTypeConverter, DataGridViewDataErrorContexts context)
        {
            var item = Item;
            if (item == null) return base.GetFormattedValue(value, rowIndex, ref cellStyle, valueTypeConverter, formattedValueTypeConverter, context);
            if (value is EditedValue ev) value = ev.Value;
            if (rowIndex >= 0 && DataGridView != null && rowIndex < DataGridView.Rows.Count && DataGridView.Rows[rowIndex].IsNewRow) return "";
            try { return item.GetDisplayText(value) ?? ""; }
            catch (Exception ex) when (!(ex is OutOfMemoryException)) { return Convert.ToString(value); }
        }

        public override object ParseFormattedValue(object formattedValue, DataGridViewCellStyle cellStyle, TypeConverter formattedValueTypeConverter, TypeConverter valueTypeConverter)
        {
            if (formattedValue is EditedValue ev) return ColumnView.ConvertTo(ev.Value, ValueType) ?? DBNull.Value;
            if (Item == null) return base.ParseFormattedValue(formattedValue, cellStyle, formattedValueTypeConverter, valueTypeConverter);
            return ColumnView.ConvertTo(formattedValue, ValueType) ?? DBNull.Value;
        }

        public override void InitializeEditingControl(int rowIndex, object initialFormattedValue, DataGridViewCellStyle dataGridViewCellStyle)
        {
            base.InitializeEditingControl(rowIndex, initialFormattedValue, dataGridViewCellStyle);
            if (DataGridView?.EditingControl is RepositoryEditingControl c)
            {
                object v = GetValue(rowIndex);
                if (OwningColumn?.Tag is Columns.GridColumn gc && gc.IsUnbound && gc.View != null) v = gc.View.GetUnboundCellValue(rowIndex, gc);
                c.Start(Item, v is DBNull ? null : v, dataGridViewCellStyle);
            }
        }

        public override bool KeyEntersEditMode(KeyEventArgs e) =>
            (char.IsLetterOrDigit((char)e.KeyCode) || e.KeyCode >= Keys.NumPad0 && e.KeyCode <= Keys.Divide || e.KeyCode == Keys.F4 || e.KeyCode == Keys.Space || e.KeyCode == Keys.OemPeriod || e.KeyCode == Keys.OemMinus)
            && !e.Control && !e.Alt;
    }

    /// <summary>The value an editor gave, handed through the DataGridView untouched.</summary>
    internal class EditedValue
    {
        public EditedValue(object value, string text) { Value = value; Text = text; }
        public object Value { get; }
        public string Text { get; }
        public override string ToString() => Text;
    }

    /// <summary>The host of the editor a repository item creates, as a DataGridView editing control.</summary>
    internal class RepositoryEditingControl : Panel, IDataGridViewEditingControl
    {
        RepositoryItem item;
        bool changing;
        public BaseEdit Editor { get; private set; }

        public void Start(RepositoryItem repositoryItem, object value, DataGridViewCellStyle style)
        {
            if (Editor == null || item != repositoryItem)
            {
                if (Editor != null) { Editor.EditValueChanged -= Editor_EditValueChanged; Controls.Remove(Editor); Editor.Dispose(); }
                item = repositoryItem;
                Editor = repositoryItem?.CreateEditor() ?? new TextEdit();
                if (repositoryItem != null && Editor.Properties != null && Editor.Properties != repositoryItem) Editor.Properties.Assign(repositoryItem);
                Editor.Dock = DockStyle.Fill;
                Editor.EditValueChanged += Editor_EditValueChanged;
                Controls.Add(Editor);
            }
            changing = true;
            try { Editor.EditValue = value; } finally { changing = false; }
            EditingControlValueChanged = false;
            Visible = true;
            if (style != null) { Font = style.Font; }
        }

        void Editor_EditValueChanged(object sender, EventArgs e)
        {
            if (changing) return;
            EditingControlValueChanged = true;
            EditingControlDataGridView?.NotifyCurrentCellDirty(true);
        }

        public DataGridView EditingControlDataGridView { get; set; }
        public object EditingControlFormattedValue
        {
            get => new EditedValue(Editor?.EditValue, Editor?.Text ?? "");
            set { if (Editor != null && !(value is string)) Editor.EditValue = value is EditedValue ev ? ev.Value : value; }
        }
        public int EditingControlRowIndex { get; set; }
        public bool EditingControlValueChanged { get; set; }
        public Cursor EditingPanelCursor => Cursors.Default;
        public bool RepositionEditingControlOnValueChange => false;

        public void ApplyCellStyleToEditingControl(DataGridViewCellStyle style) { if (style?.Font != null) Font = style.Font; }

        public bool EditingControlWantsInputKey(Keys keyData, bool dataGridViewWantsInputKey)
        {
            switch (keyData & Keys.KeyCode)
            {
                case Keys.Left: case Keys.Right: case Keys.Home: case Keys.End: case Keys.Delete: case Keys.Back: case Keys.F4:
                    return true;
                case Keys.Up: case Keys.Down:
                    return (keyData & Keys.Alt) == Keys.Alt;
                default:
                    return !dataGridViewWantsInputKey;
            }
        }

        public object GetEditingControlFormattedValue(DataGridViewDataErrorContexts context) => EditingControlFormattedValue;

        public void PrepareEditingControlForEdit(bool selectAll)
        {
            if (Editor == null) return;
            Editor.Focus();
            if (selectAll) Editor.SelectAll();
        }
    }
}
