// Stand-in for DevExpress (XtraEditors): drop-down editors on a Windows Forms ComboBox —
// ComboBoxEdit (a list of items), ImageComboBoxEdit (items with values) and LookUpEdit
// (rows of a DataSource: shows DisplayMember, gives ValueMember).
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraEditors.Repository;

namespace DevExpress.XtraEditors
{
    /// <summary>Reads rows and fields of any data source a lookup is given.</summary>
    internal static class DataSourceReader
    {
        public static IList GetList(object dataSource)
        {
            if (dataSource == null) return null;
            return ListBindingHelper.GetList(dataSource) as IList;
        }

        public static object GetField(object row, string member)
        {
            if (row == null) return null;
            if (string.IsNullOrEmpty(member)) return row;
            if (row is DataRowView drv) return drv.Row.Table.Columns.Contains(member) ? drv[member] : null;
            if (row is DataRow dr) return dr.Table.Columns.Contains(member) ? dr[member] : null;
            var pd = TypeDescriptor.GetProperties(row).Find(member, true);
            return pd?.GetValue(row);
        }

        public static string[] GetFieldNames(IList list)
        {
            if (list == null) return new string[0];
            var props = ListBindingHelper.GetListItemProperties(list);
            var names = new List<string>();
            foreach (PropertyDescriptor p in props) names.Add(p.Name);
            return names.ToArray();
        }
    }

    /// <summary>An editor with a drop-down; on a ComboBox its own arrow opens the list.</summary>
    public class PopupBaseEdit : ButtonEdit, DevExpress.Utils.Win.IPopupControl
    {
        protected override RepositoryItem CreateRepositoryItem() => new RepositoryItemPopupBase();
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
        public new RepositoryItemPopupBase Properties => (RepositoryItemPopupBase)base.Properties;

        protected ComboBox Combo => Inner as ComboBox;
        protected override bool HasOwnDropDownButton => Combo != null;

        /// <summary>
        /// The list drops from this Windows Forms ComboBox, so every popup editor built on it shows
        /// a plain list. DevExpress popup editors instead open their own popup window. Popup,
        /// QueryPopUp, CloseUp and Closed are raised here from the ComboBox's DropDown and
        /// DropDownClosed events.
        /// </summary>
        protected override Control CreateInnerControl()
        {
            var cb = new ComboBox { DropDownStyle = ComboBoxStyle.DropDown, FlatStyle = FlatStyle.Flat };
            cb.TextChanged += (s, e) => InnerTextChanged();
            cb.SelectionChangeCommitted += (s, e) => InnerSelectionCommitted();
            cb.DropDown += (s, e) => OnDropDown();
            cb.DropDownClosed += (s, e) => OnDropDownClosed();
            return cb;
        }

        public event EventHandler Popup;
        public event CloseUpEventHandler CloseUp;
        public event CancelEventHandler QueryPopUp;
        public event EventHandler Closed;

        public virtual bool IsPopupOpen => Combo != null && Combo.DroppedDown;
        public virtual Form PopupWindow => null;

        public virtual void ShowPopup() { if (Combo != null && !Properties.ReadOnly) { Combo.Focus(); Combo.DroppedDown = true; } }
        public virtual void ClosePopup() { if (Combo != null) Combo.DroppedDown = false; }

        /// <summary>Raises QueryPopUp and Popup; false when a handler cancelled the popup.</summary>
        protected bool RaisePopupEvents()
        {
            var q = new CancelEventArgs();
            QueryPopUp?.Invoke(this, q);
            Properties.RaiseQueryPopUp(this, q);
            if (q.Cancel) return false;
            Popup?.Invoke(this, EventArgs.Empty);
            Properties.RaisePopup(this, EventArgs.Empty);
            return true;
        }

        /// <summary>Raises CloseUp (which may change the value) and Closed.</summary>
        protected void RaiseCloseEvents(object value, bool accept)
        {
            var e = new CloseUpEventArgs(value, accept);
            CloseUp?.Invoke(this, e);
            Properties.RaiseCloseUp(this, e);
            if (e.AcceptValue && !RepositoryItem.SameValue(e.Value, EditValue)) SetEditValue(e.Value, true);
            Closed?.Invoke(this, EventArgs.Empty);
            Properties.RaiseClosed(this, EventArgs.Empty);
        }

        protected virtual void OnDropDown()
        {
            if (!RaisePopupEvents()) BeginInvoke(new Action(() => { if (Combo != null) Combo.DroppedDown = false; }));
        }

        protected virtual void OnDropDownClosed() => RaiseCloseEvents(EditValue, true);

        /// <summary>The user picked an item in the list.</summary>
        protected virtual void InnerSelectionCommitted() { }

        protected override void PerformButtonClick(EditorButton button)
        {
            base.PerformButtonClick(button);
            if (Combo == null && (button.Kind == ButtonPredefines.Combo || button.Kind == ButtonPredefines.DropDown))
            {
                if (IsPopupOpen) ClosePopup(); else ShowPopup();
            }
        }

        protected internal override void OnPropertiesChanged()
        {
            base.OnPropertiesChanged();
            if (Inner != null) Inner.Visible = true;
            if (Combo != null)
            {
                var style = Properties.TextEditStyle == TextEditStyles.Standard && !Properties.ReadOnly ? ComboBoxStyle.DropDown : ComboBoxStyle.DropDownList;
                if (Combo.DropDownStyle != style) { Updating = true; try { Combo.DropDownStyle = style; } finally { Updating = false; } }
                Combo.Enabled = !Properties.ReadOnly;
                var dd = Properties.AppearanceDropDown;
                if (dd.Options.UseBackColor && !dd.BackColor.IsEmpty) Combo.BackColor = dd.BackColor;
            }
        }

        protected override void OnKeyDown(KeyEventArgs e)
        {
            if (Properties.CloseUpKey != null && Properties.CloseUpKey.IsExist && e.KeyData == Properties.CloseUpKey.Key && Combo != null)
            {
                Combo.DroppedDown = !Combo.DroppedDown; e.Handled = true; return;
            }
            base.OnKeyDown(e);
        }
    }

    /// <summary>Choose from a list of items, or type a text (Standard text style).</summary>
    public class ComboBoxEdit : PopupBaseEdit
    {
        protected override RepositoryItem CreateRepositoryItem() => new RepositoryItemComboBox();
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
        public new RepositoryItemComboBox Properties => (RepositoryItemComboBox)base.Properties;

        public event EventHandler SelectedIndexChanged;
        public event EventHandler SelectedValueChanged;

        /// <summary>The items as the ComboBox lists them.</summary>
        protected virtual IList ListItems => Properties.Items;

        public int SelectedIndex
        {
            get => IndexOfValue(EditValue);
            set => EditValue = value >= 0 && value < ListItems.Count ? ValueOfItem(ListItems[value]) : null;
        }

        public object SelectedItem
        {
            get { int i = SelectedIndex; return i >= 0 ? ListItems[i] : null; }
            set => EditValue = value == null ? null : ValueOfItem(value);
        }

        protected virtual object ValueOfItem(object item) => item;

        protected int IndexOfValue(object value)
        {
            if (value == null || value is DBNull) return -1;
            var items = ListItems;
            for (int i = 0; i < items.Count; i++) if (RepositoryItem.SameValue(ValueOfItem(items[i]), value)) return i;
            return -1;
        }

        int shownIndex = -2;
        protected override void OnEditValueChanged()
        {
            base.OnEditValueChanged();
            int i = SelectedIndex;
            if (i != shownIndex) { shownIndex = i; OnSelectedIndexChanged(); }
        }
        protected virtual void OnSelectedIndexChanged()
        {
            SelectedIndexChanged?.Invoke(this, EventArgs.Empty);
            SelectedValueChanged?.Invoke(this, EventArgs.Empty);
        }

        IList filled;
        int filledVersion = -1;
        /// <summary>Puts the items into the ComboBox.</summary>
        protected void FillList()
        {
            if (Combo == null) return;
            var items = ListItems;
            Updating = true;
            try
            {
                Combo.BeginUpdate();
                Combo.Items.Clear();
                foreach (var i in items) Combo.Items.Add(DisplayOfItem(i));
                Combo.EndUpdate();
                Combo.MaxDropDownItems = Math.Max(1, Properties.DropDownRows);
            }
            finally { Updating = false; }
            filled = items; filledVersion = (items as ComboBoxItemCollection)?.Version ?? -1;
            UpdateDisplay();
        }

        protected virtual string DisplayOfItem(object item) => item is ListBoxItem li ? li.ToString() : Properties.GetDisplayText(Properties.DisplayFormat, item);

        protected internal override void OnPropertiesChanged()
        {
            base.OnPropertiesChanged();
            var items = ListItems;
            if (!ReferenceEquals(items, filled) || !(items is ComboBoxItemCollection c) || c.Version != filledVersion) FillList();
            else UpdateDisplay();
        }

        protected override void UpdateDisplay()
        {
            if (Combo == null) return;
            int i = IndexOfValue(EditValue);
            Updating = true;
            try
            {
                if (Combo.Items.Count != ListItems.Count || ListItems is ComboBoxItemCollection c && c.Version != filledVersion) { Updating = false; FillList(); return; }
                if (i >= 0) { if (Combo.SelectedIndex != i) Combo.SelectedIndex = i; }
                else
                {
                    Combo.SelectedIndex = -1;
                    if (Combo.DropDownStyle == ComboBoxStyle.DropDown) Combo.Text = EditValue == null || EditValue is DBNull ? "" : Properties.GetDisplayText(EditValue);
                }
            }
            finally { Updating = false; }
        }

        protected override void InnerSelectionCommitted()
        {
            if (Updating) return;
            int i = Combo.SelectedIndex;
            SetEditValue(i >= 0 && i < ListItems.Count ? ValueOfItem(ListItems[i]) : null, true);
        }

        protected override void InnerTextChanged()
        {
            OnTextChanged(EventArgs.Empty);
            if (Updating || Combo == null) return;
            if (Combo.SelectedIndex >= 0 && Combo.SelectedIndex < ListItems.Count && Combo.Text == Convert.ToString(Combo.Items[Combo.SelectedIndex]))
            {
                SetEditValue(ValueOfItem(ListItems[Combo.SelectedIndex]), true);
                return;
            }
            if (Combo.DropDownStyle == ComboBoxStyle.DropDown) SetEditValue(TypedValue(Combo.Text), true);
        }

        /// <summary>The value for text typed by the user: the matching item, else the text.</summary>
        protected virtual object TypedValue(string text)
        {
            var items = ListItems;
            for (int i = 0; i < items.Count; i++) if (DisplayOfItem(items[i]) == text) return ValueOfItem(items[i]);
            return string.IsNullOrEmpty(text) ? null : Properties.ParseEditText(text, EditValue);
        }

        protected override void OnInnerLostFocus() { }
        protected override void OnInnerGotFocus() { }
    }

    /// <summary>A combo box whose items carry values; EditValue is the chosen item's value.</summary>
    public class ImageComboBoxEdit : ComboBoxEdit
    {
        protected override RepositoryItem CreateRepositoryItem() => new RepositoryItemImageComboBox();
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
        public new RepositoryItemImageComboBox Properties => (RepositoryItemImageComboBox)base.Properties;
        protected override IList ListItems => Properties.Items;
        protected override object ValueOfItem(object item) => item is ImageComboBoxItem i ? i.Value : item;
        protected override string DisplayOfItem(object item) => item is ImageComboBoxItem i ? i.Description ?? Convert.ToString(i.Value) : Convert.ToString(item);
        protected internal override void OnPropertiesChanged()
        {
            base.OnPropertiesChanged();
            if (Combo != null && Combo.DropDownStyle != ComboBoxStyle.DropDownList) Combo.DropDownStyle = ComboBoxStyle.DropDownList;
        }
    }
}

namespace DevExpress.XtraEditors.Repository
{
    /// <summary>Settings of editors that show rows of a DataSource and give a key field.</summary>
    public class RepositoryItemLookUpEditBase : RepositoryItemPopupBase
    {
        object dataSource; string displayMember = "", valueMember = "";
        IBindingList watched;

        public object DataSource
        {
            get => dataSource;
            set
            {
                if (watched != null) watched.ListChanged -= OnListChanged;
                dataSource = value;
                watched = DevExpress.XtraEditors.DataSourceReader.GetList(value) as IBindingList;
                if (watched != null) watched.ListChanged += OnListChanged;
                DataVersion++; OnDataSourceChanged(); OnPropertiesChanged();
            }
        }
        public string DisplayMember { get => displayMember; set { displayMember = value ?? ""; DataVersion++; OnPropertiesChanged(); } }
        public string ValueMember { get => valueMember; set { valueMember = value ?? ""; DataVersion++; OnPropertiesChanged(); } }
        public string NullText { get; set; } = "";
        public bool AcceptEditorTextAsNewValue { get; set; }
        public PopupFilterMode PopupFilterMode { get; set; }
        public int DropDownRows { get; set; } = 7;

        protected virtual void OnDataSourceChanged() { }

        /// <summary>Counts changes of the data, so editors know when to reload the list.</summary>
        internal int DataVersion;
        void OnListChanged(object sender, ListChangedEventArgs e) { DataVersion++; OnPropertiesChanged(); }

        public IList GetRows() => DevExpress.XtraEditors.DataSourceReader.GetList(dataSource) ?? new object[0];

        public int GetIndexByKeyValue(object keyValue)
        {
            if (keyValue == null || keyValue is DBNull) return -1;
            var rows = GetRows();
            for (int i = 0; i < rows.Count; i++) if (SameValue(GetKeyValue(rows[i]), keyValue)) return i;
            return -1;
        }

        public object GetKeyValue(int index) { var rows = GetRows(); return index >= 0 && index < rows.Count ? GetKeyValue(rows[index]) : null; }
        internal object GetKeyValue(object row) => DevExpress.XtraEditors.DataSourceReader.GetField(row, string.IsNullOrEmpty(valueMember) ? null : valueMember);
        internal string GetRowDisplayText(object row)
        {
            object v = DevExpress.XtraEditors.DataSourceReader.GetField(row, string.IsNullOrEmpty(displayMember) ? valueMember : displayMember);
            return v == null || v is DBNull ? "" : Convert.ToString(v);
        }

        public object GetRowByKeyValue(object keyValue) { int i = GetIndexByKeyValue(keyValue); return i >= 0 ? GetRows()[i] : null; }
        public object GetKeyValueByDisplayText(string displayText)
        {
            foreach (var row in GetRows()) if (string.Equals(GetRowDisplayText(row), displayText, StringComparison.CurrentCultureIgnoreCase)) return GetKeyValue(row);
            return null;
        }

        public override string GetDisplayText(FormatInfo format, object editValue)
        {
            if (editValue == null || editValue is DBNull) return NullText ?? "";
            var row = GetRowByKeyValue(editValue);
            if (row != null) return GetRowDisplayText(row);
            return AcceptEditorTextAsNewValue ? Convert.ToString(editValue) : "";
        }

        public override void Assign(RepositoryItem item)
        {
            base.Assign(item);
            if (item is RepositoryItemLookUpEditBase l) { displayMember = l.displayMember; valueMember = l.valueMember; NullText = l.NullText; DataSource = l.dataSource; }
        }
    }

    public class RepositoryItemLookUpEdit : RepositoryItemLookUpEditBase
    {
        public RepositoryItemLookUpEdit() { NullText = "[EditValue is null]"; }
        /// <summary>
        /// The drop-down shows only each row's display text, so Columns, ShowHeader and ShowFooter
        /// are kept and copied but never drawn. DevExpress's LookUpEdit instead shows these
        /// columns, with a header, in its popup.
        /// </summary>
        public LookUpColumnInfoCollection Columns { get; } = new LookUpColumnInfoCollection();
        public bool ShowHeader { get; set; } = true;
        public bool ShowFooter { get; set; } = true;
        public AppearanceObject AppearanceDropDownHeader { get; } = new AppearanceObject();
        public int AutoSearchColumnIndex { get; set; }
        public HeaderClickMode HeaderClickMode { get; set; }
        public bool UseCtrlScroll { get; set; }
        public string KeyMember { get; set; } = "";
        /// <summary>
        /// SearchMode, AutoSearchColumnIndex and CaseSensitiveSearch are stored in this stub but
        /// not read. Typed text is always matched against whole display texts ignoring case, in
        /// GetKeyValueByDisplayText and LookUpEditBase.InnerTextChanged. DevExpress searches
        /// according to these settings.
        /// </summary>
        public SearchMode SearchMode { get; set; }
        public bool CaseSensitiveSearch { get; set; }

        protected override BaseEdit CreateEditorInstance() => new LookUpEdit();

        /// <summary>Adds a column for every field of the data source.</summary>
        public void PopulateColumns()
        {
            Columns.Clear();
            foreach (var f in DevExpress.XtraEditors.DataSourceReader.GetFieldNames(GetRows())) Columns.Add(new LookUpColumnInfo(f, f));
        }

        public override void Assign(RepositoryItem item)
        {
            base.Assign(item);
            if (item is RepositoryItemLookUpEdit l) { Columns.Clear(); foreach (var c in l.Columns) Columns.Add(c); ShowHeader = l.ShowHeader; ShowFooter = l.ShowFooter; }
        }
    }
}

namespace DevExpress.XtraEditors
{
    /// <summary>Shows the DisplayMember of its DataSource's rows and gives the chosen row's ValueMember as EditValue.</summary>
    public class LookUpEditBase : PopupBaseEdit
    {
        protected override RepositoryItem CreateRepositoryItem() => new RepositoryItemLookUpEditBase();
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
        public new RepositoryItemLookUpEditBase Properties => (RepositoryItemLookUpEditBase)base.Properties;

        IList rows = new object[0];
        int builtVersion = -1;

        /// <summary>Loads the rows' display texts into the list when the data changed.</summary>
        void Reload()
        {
            if (Combo == null || builtVersion == Properties.DataVersion) return;
            builtVersion = Properties.DataVersion;
            rows = Properties.GetRows();
            Updating = true;
            try
            {
                Combo.BeginUpdate();
                Combo.Items.Clear();
                foreach (var r in rows) Combo.Items.Add(Properties.GetRowDisplayText(r));
                Combo.EndUpdate();
                Combo.MaxDropDownItems = Math.Max(1, Properties.DropDownRows);
                Combo.AutoCompleteMode = AutoCompleteMode.SuggestAppend;
                Combo.AutoCompleteSource = AutoCompleteSource.ListItems;
            }
            finally { Updating = false; }
            // A text set while there were no rows chooses the row that shows it, once rows come.
            if (EditValue is string text && Properties.GetIndexByKeyValue(EditValue) < 0)
            {
                var key = Properties.GetKeyValueByDisplayText(text);
                if (key != null) SetEditValue(key, false);
            }
            UpdateDisplay();
        }

        protected internal override void OnPropertiesChanged() { base.OnPropertiesChanged(); Reload(); }


        /// <summary>Index of the chosen row in the data source.</summary>
        public int ItemIndex
        {
            get => Properties.GetIndexByKeyValue(EditValue);
            set => EditValue = Properties.GetKeyValue(value);
        }

        public object GetSelectedDataRow() => Properties.GetRowByKeyValue(EditValue);
        public object GetColumnValue(string fieldName) => DataSourceReader.GetField(GetSelectedDataRow(), fieldName);
        public object GetColumnValue(LookUpColumnInfo column) => GetColumnValue(column?.FieldName);

        protected override void UpdateDisplay()
        {
            if (Combo == null) return;
            if (builtVersion != Properties.DataVersion) { Reload(); return; }
            int i = Properties.GetIndexByKeyValue(EditValue);
            Updating = true;
            try
            {
                if (i >= 0 && i < Combo.Items.Count) { if (Combo.SelectedIndex != i) Combo.SelectedIndex = i; }
                else
                {
                    Combo.SelectedIndex = -1;
                    if (Combo.DropDownStyle == ComboBoxStyle.DropDown) Combo.Text = Combo.Focused && IsNull(EditValue) ? "" : Properties.DataSource == null && EditValue is string s ? s : Properties.GetDisplayText(EditValue);
                }
            }
            finally { Updating = false; }
        }

        internal static bool IsNull(object v) => v == null || v is DBNull;

        /// <summary>NullText is shown only while the editor is not being edited.</summary>
        protected override void OnInnerGotFocus()
        {
            if (IsNull(EditValue) && Combo != null && Combo.DropDownStyle == ComboBoxStyle.DropDown && Combo.Text == Properties.GetDisplayText(EditValue)) UpdateDisplay();
        }

        protected override void InnerSelectionCommitted()
        {
            if (Updating) return;
            int i = Combo.SelectedIndex;
            SetEditValue(i >= 0 && i < rows.Count ? Properties.GetKeyValue(rows[i]) : null, true);
        }

        protected override void InnerTextChanged()
        {
            OnTextChanged(EventArgs.Empty);
            if (Updating || Combo == null) return;
            int i = Combo.SelectedIndex;
            if (i >= 0 && i < rows.Count && Combo.Text == Convert.ToString(Combo.Items[i])) { SetEditValue(Properties.GetKeyValue(rows[i]), true); return; }
            if (Combo.Text.Length == 0) { SetEditValue(null, true); return; }
            for (int k = 0; k < Combo.Items.Count; k++)
                if (string.Equals(Convert.ToString(Combo.Items[k]), Combo.Text, StringComparison.CurrentCultureIgnoreCase)) { SetEditValue(Properties.GetKeyValue(rows[k]), true); return; }
            if (Properties.AcceptEditorTextAsNewValue) SetEditValue(Combo.Text, true);
        }

        protected override void OnInnerLostFocus() { if (Combo != null && Combo.SelectedIndex < 0 && !Properties.AcceptEditorTextAsNewValue) UpdateDisplay(); }
        /// <summary>Text set by code chooses the row that shows it; with no data yet the text is kept until rows come.</summary>
        protected override void SetText(string value)
        {
            var key = Properties.GetKeyValueByDisplayText(value);
            EditValue = key ?? (Properties.AcceptEditorTextAsNewValue || Properties.DataSource == null ? value : null);
        }
        public override string GetDisplayText() => Properties.GetDisplayText(EditValue);

        /// <summary>The shown text; empty while there is no value (NullText is only shown).</summary>
        public override string Text
        {
            get => EditValue == null || EditValue is DBNull ? "" : Properties.DataSource == null && EditValue is string s ? s : base.Text;
            set => base.Text = value;
        }
    }

    public class LookUpEdit : LookUpEditBase
    {
        protected override RepositoryItem CreateRepositoryItem() => new RepositoryItemLookUpEdit();
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
        public new RepositoryItemLookUpEdit Properties => (RepositoryItemLookUpEdit)base.Properties;
    }
}
