// Stand-in for DevExpress (XtraEditors): list boxes, the search box, tab control
// (XtraTab) and the validation provider (DXErrorProvider), on Windows Forms.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraEditors.Repository;

namespace DevExpress.XtraEditors
{
    /// <summary>A list box of any objects, shown by their text.</summary>
    public class ListBoxControl : ListBox, ISupportInitialize
    {
        public void BeginInit() { }
        public void EndInit() { }
        public ListBoxControl() { IntegralHeight = false; Appearance.Changed += (s, e) => Appearance.ApplyTo(this); }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public object StyleController { get; set; }
        public DevExpress.LookAndFeel.UserLookAndFeel LookAndFeel { get; } = new DevExpress.LookAndFeel.UserLookAndFeel();
        public int ItemCount => Items.Count;
        public object GetItem(int index) => index >= 0 && index < Items.Count ? Items[index] : null;
        public string GetItemText(int index) => GetItemText(GetItem(index));
        public object GetItemValue(int index)
        {
            var item = GetItem(index);
            if (item is ListBoxItem li) return li.Value;
            return string.IsNullOrEmpty(ValueMember) ? item : FilterItemOnProperty(item, ValueMember);
        }
    }

    /// <summary>A list of check boxes; items are CheckedListBoxItems (or rows of DataSource) whose
    /// CheckState follows the user's clicks.</summary>
    public class CheckedListBoxControl : CheckedListBox, ISupportInitialize
    {
        public void BeginInit() { }
        public void EndInit() { }
        public CheckedListBoxControl() { CheckOnClick = true; IntegralHeight = false; Items = new CheckedListBoxItemCollection(this); }
        public new CheckedListBoxItemCollection Items { get; }
        public object StyleController { get; set; }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public int ItemCount => base.Items.Count;
        /// <summary>Kept for the designers; the check boxes follow clicks whatever it is.</summary>
        public new SelectionMode SelectionMode { get; set; } = SelectionMode.One;
        public DevExpress.LookAndFeel.UserLookAndFeel LookAndFeel { get; } = new DevExpress.LookAndFeel.UserLookAndFeel();

        protected override void OnItemCheck(ItemCheckEventArgs ice)
        {
            base.OnItemCheck(ice);
            if (ice.Index >= 0 && ice.Index < base.Items.Count && base.Items[ice.Index] is CheckedListBoxItem item) item.CheckState = ice.NewValue;
        }

        /// <summary>The value of an item: its Value, or the ValueMember of its data row.</summary>
        public object GetItemValue(int index)
        {
            if (index < 0 || index >= base.Items.Count) return null;
            var item = base.Items[index];
            if (item is ListBoxItem li) return li.Value;
            return string.IsNullOrEmpty(ValueMember) ? item : FilterItemOnProperty(item, ValueMember);
        }
        public object GetItem(int index) => index >= 0 && index < base.Items.Count ? base.Items[index] : null;
        public string GetItemText(int index) => GetItemText(GetItem(index));
        public new CheckState GetItemCheckState(int index) => base.GetItemCheckState(index);
        public new void SetItemChecked(int index, bool value) => SetItemCheckState(index, value ? CheckState.Checked : CheckState.Unchecked);
        public new void SetItemCheckState(int index, CheckState value)
        {
            base.SetItemCheckState(index, value);
            if (base.Items[index] is CheckedListBoxItem item) item.CheckState = value;
        }
        public int FindItem(object value) => FindItem(0, true, item => RepositoryItem.SameValue(item is ListBoxItem li ? li.Value : item, value));
        public int FindItem(int startIndex, bool upDown, Predicate<object> match)
        {
            // upDown is ignored in this stub, so the search always runs forward from startIndex to
            // the last item. In DevExpress, false searches upward from startIndex.
            for (int i = Math.Max(0, startIndex); i < base.Items.Count; i++) if (match(base.Items[i])) return i;
            return -1;
        }
        /// <summary>Makes sure the items of DataSource are loaded.</summary>
        public void ForceInitialize() { if (!IsHandleCreated) CreateControl(); RefreshItems(); }
    }

    /// <summary>The items of a CheckedListBoxControl; adding an item shows its check state.</summary>
    public class CheckedListBoxItemCollection : IEnumerable
    {
        readonly CheckedListBoxControl owner;
        internal CheckedListBoxItemCollection(CheckedListBoxControl owner) { this.owner = owner; }
        ListBox.ObjectCollection Base => ((CheckedListBox)owner).Items;
        public int Count => Base.Count;
        public object this[int index] { get => Base[index]; set => Base[index] = value; }
        public int Add(object item)
        {
            int i = Base.Add(item);
            if (item is CheckedListBoxItem c && c.CheckState != CheckState.Unchecked) ((CheckedListBox)owner).SetItemCheckState(i, c.CheckState);
            return i;
        }
        public int Add(object value, bool isChecked) => Add(new CheckedListBoxItem(value, isChecked));
        public int Add(object value, string description) => Add(new CheckedListBoxItem(value, description));
        public int Add(object value, CheckState state, bool enabled) => Add(new CheckedListBoxItem(value, null, state, enabled));
        public void AddRange(object[] items) { foreach (var i in items) Add(i); }
        public void AddRange(CheckedListBoxItem[] items) { foreach (var i in items) Add(i); }
        public void Clear() => Base.Clear();
        public void Remove(object item) => Base.Remove(item);
        public void RemoveAt(int index) => Base.RemoveAt(index);
        public bool Contains(object item) => Base.Contains(item);
        public int IndexOf(object item) => Base.IndexOf(item);
        public void BeginUpdate() => owner.BeginUpdate();
        public void EndUpdate() => owner.EndUpdate();
        public IEnumerator GetEnumerator() => Base.GetEnumerator();
    }

    public class RepositoryItemSearchControl : RepositoryItemButtonEdit
    {
        public object Client { get; set; }
        public bool ShowClearButton { get; set; } = true;
    }

    /// <summary>A search box: what the user types becomes the find text of its Client's view.</summary>
    public class SearchControl : ButtonEdit
    {
        protected override RepositoryItem CreateRepositoryItem() => new RepositoryItemSearchControl();
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
        public new RepositoryItemSearchControl Properties => (RepositoryItemSearchControl)base.Properties;
        public object Client { get => Properties.Client; set => Properties.Client = value; }

        protected override void OnEditValueChanged()
        {
            base.OnEditValueChanged();
            ApplyFindFilter(Convert.ToString(EditValue));
        }

        protected override void PerformButtonClick(EditorButton button)
        {
            base.PerformButtonClick(button);
            if (button.Kind == ButtonPredefines.Clear || button.Kind == ButtonPredefines.Delete) EditValue = null;
            else ApplyFindFilter(Text);
        }

        /// <summary>Sets FindFilterText on the client grid's main view (or on the client itself).</summary>
        void ApplyFindFilter(string text)
        {
            object target = Client;
            if (target == null) return;
            var view = target.GetType().GetProperty("MainView")?.GetValue(target, null);
            if (view != null) target = view;
            var p = target.GetType().GetProperty("FindFilterText");
            if (p != null && p.CanWrite) p.SetValue(target, text ?? "", null);
        }
    }
}

namespace DevExpress.XtraEditors.Repository
{
    /// <summary>The search button of a SearchControl.</summary>
    public class SearchButton : EditorButton
    {
        public SearchButton() : base(ButtonPredefines.Search) { }
    }

    public class ClearButton : EditorButton
    {
        public ClearButton() : base(ButtonPredefines.Clear) { }
    }
}

namespace DevExpress.XtraTab
{
    /// <summary>A page of an XtraTabControl.</summary>
    public class XtraTabPage : TabPage
    {
        bool pageVisible = true;
        public XtraTabPage() { UseVisualStyleBackColor = true; }
        public XtraTabPage(string text) : this() { Text = text; }
        public DevExpress.Utils.AppearanceObject Appearance { get; } = new DevExpress.Utils.AppearanceObject();
        public Image Image { get; set; }
        public DevExpress.Utils.SuperToolTip SuperTip { get; set; }
        public string Tooltip { get => ToolTipText; set => ToolTipText = value; }

        /// <summary>Hidden pages are taken off their tab control and put back in their place when shown.</summary>
        public bool PageVisible
        {
            get => pageVisible;
            set
            {
                if (pageVisible == value) return;
                pageVisible = value;
                (owner ?? Parent as XtraTabControl)?.UpdatePageVisibility(this);
            }
        }
        internal XtraTabControl owner;
    }

    /// <summary>A tab control of XtraTabPages.</summary>
    public class XtraTabControl : TabControl, System.ComponentModel.ISupportInitialize
    {
        public void BeginInit() { }
        public void EndInit() { }
        readonly List<XtraTabPage> allPages = new List<XtraTabPage>();
        public event TabPageChangedEventHandler SelectedPageChanged;
        public event TabPageChangingEventHandler SelectedPageChanging;

        public XtraTabPage SelectedTabPage { get => SelectedTab as XtraTabPage; set => SelectedTab = value; }
        public int SelectedTabPageIndex { get => SelectedIndex; set => SelectedIndex = value; }
        public DevExpress.Utils.AppearanceObject Appearance { get; } = new DevExpress.Utils.AppearanceObject();
        public DevExpress.LookAndFeel.UserLookAndFeel LookAndFeel { get; } = new DevExpress.LookAndFeel.UserLookAndFeel();
        /// <summary>
        /// The value is only stored in this stub, so tab headers stay visible whatever it is set
        /// to. DevExpress hides the headers when it is False.
        /// </summary>
        public DevExpress.Utils.DefaultBoolean ShowTabHeader { get => showTabHeader; set { showTabHeader = value; } }
        DevExpress.Utils.DefaultBoolean showTabHeader = DevExpress.Utils.DefaultBoolean.Default;
        public DevExpress.XtraTab.TabHeaderLocation HeaderLocation { get => (TabHeaderLocation)Alignment; set => Alignment = (TabAlignment)value; }

        protected override void OnControlAdded(ControlEventArgs e)
        {
            base.OnControlAdded(e);
            if (e.Control is XtraTabPage p) { p.owner = this; if (!allPages.Contains(p)) allPages.Add(p); }
        }

        internal void UpdatePageVisibility(XtraTabPage page)
        {
            if (!allPages.Contains(page)) allPages.Add(page);
            if (!page.PageVisible) { TabPages.Remove(page); return; }
            if (TabPages.Contains(page)) return;
            int at = 0;
            foreach (var p in allPages) { if (p == page) break; if (TabPages.Contains(p)) at++; }
            TabPages.Insert(Math.Min(at, TabPages.Count), page);
        }

        XtraTabPage lastPage;
        protected override void OnSelecting(TabControlCancelEventArgs e)
        {
            base.OnSelecting(e);
            var args = new TabPageChangingEventArgs(lastPage, e.TabPage as XtraTabPage);
            SelectedPageChanging?.Invoke(this, args);
            e.Cancel = args.Cancel;
        }
        protected override void OnSelectedIndexChanged(EventArgs e)
        {
            base.OnSelectedIndexChanged(e);
            var prev = lastPage; lastPage = SelectedTabPage;
            SelectedPageChanged?.Invoke(this, new TabPageChangedEventArgs(prev, lastPage));
        }
    }

    public enum TabHeaderLocation { Top, Bottom, Left, Right }

    public class TabPageChangedEventArgs : EventArgs
    {
        public TabPageChangedEventArgs(XtraTabPage prevPage, XtraTabPage page) { PrevPage = prevPage; Page = page; }
        public XtraTabPage PrevPage { get; }
        public XtraTabPage Page { get; }
    }
    public delegate void TabPageChangedEventHandler(object sender, TabPageChangedEventArgs e);
    public class TabPageChangingEventArgs : TabPageChangedEventArgs
    {
        public TabPageChangingEventArgs(XtraTabPage prevPage, XtraTabPage page) : base(prevPage, page) { }
        public bool Cancel { get; set; }
    }
    public delegate void TabPageChangingEventHandler(object sender, TabPageChangingEventArgs e);
}

namespace DevExpress.XtraEditors.DXErrorProvider
{
    public enum ConditionOperator { None, Equals, NotEquals, Between, NotBetween, Less, Greater, GreaterOrEqual, LessOrEqual, BeginsWith, EndsWith, Contains, NotContains, Like, NotLike, IsBlank, IsNotBlank, AnyOf, NotAnyOf }
    public enum ErrorType { Default, Information, Warning, Critical, User1, User2, User3, User4, User5, User6, User7, User8, User9, None }
    public enum ValidationMode { Default, Auto, Manual }

    public abstract class ValidationRuleBase
    {
        public string ErrorText { get; set; } = "";
        public ErrorType ErrorType { get; set; }
        public bool CaseSensitive { get; set; }
        public abstract bool Validate(Control control, object value);
    }

    /// <summary>A rule comparing a control's value with Value1 (and Value2) by ConditionOperator.</summary>
    public class ConditionValidationRule : ValidationRuleBase
    {
        public ConditionValidationRule() { }
        public ConditionValidationRule(string errorText, ConditionOperator op) { ErrorText = errorText; ConditionOperator = op; }
        public ConditionOperator ConditionOperator { get; set; }
        public object Value1 { get; set; }
        public object Value2 { get; set; }

        public override bool Validate(Control control, object value)
        {
            bool blank = value == null || value is DBNull || (value is string s && s.Trim().Length == 0);
            string text = Convert.ToString(value) ?? "", t1 = Convert.ToString(Value1) ?? "";
            var cmp = CaseSensitive ? StringComparison.CurrentCulture : StringComparison.CurrentCultureIgnoreCase;
            switch (ConditionOperator)
            {
                case ConditionOperator.IsBlank: return blank;
                case ConditionOperator.IsNotBlank: return !blank;
                case ConditionOperator.Equals: return Compare(value, Value1) == 0;
                case ConditionOperator.NotEquals: return Compare(value, Value1) != 0;
                case ConditionOperator.Less: return !blank && Compare(value, Value1) < 0;
                case ConditionOperator.Greater: return !blank && Compare(value, Value1) > 0;
                case ConditionOperator.LessOrEqual: return !blank && Compare(value, Value1) <= 0;
                case ConditionOperator.GreaterOrEqual: return !blank && Compare(value, Value1) >= 0;
                case ConditionOperator.Between: return !blank && Compare(value, Value1) >= 0 && Compare(value, Value2) <= 0;
                case ConditionOperator.NotBetween: return blank || Compare(value, Value1) < 0 || Compare(value, Value2) > 0;
                case ConditionOperator.BeginsWith: return text.StartsWith(t1, cmp);
                case ConditionOperator.EndsWith: return text.EndsWith(t1, cmp);
                case ConditionOperator.Contains: return text.IndexOf(t1, cmp) >= 0;
                case ConditionOperator.NotContains: return text.IndexOf(t1, cmp) < 0;
                // Like, NotLike, AnyOf and NotAnyOf land here, so this stub passes every value
                // under them. DevExpress evaluates those conditions against the value.
                default: return true;
            }
        }

        static int Compare(object a, object b)
        {
            if (RepositoryItem.SameValue(a, b)) return 0;
            try { return Convert.ToDecimal(a).CompareTo(Convert.ToDecimal(b)); }
            catch (Exception) { return string.Compare(Convert.ToString(a), Convert.ToString(b), StringComparison.CurrentCulture); }
        }
    }

    /// <summary>Checks controls against their rules and shows an error icon beside the failing ones.</summary>
    public class DXValidationProvider : Component, ISupportInitialize
    {
        public void BeginInit() { }
        public void EndInit() { }
        readonly Dictionary<Control, ValidationRuleBase> rules = new Dictionary<Control, ValidationRuleBase>();
        readonly ErrorProvider errors = new ErrorProvider { BlinkStyle = ErrorBlinkStyle.NeverBlink };
        public DXValidationProvider() { }
        public DXValidationProvider(IContainer container) { container?.Add(this); }
        public ValidationMode ValidationMode { get; set; }

        public void SetValidationRule(Control control, ValidationRuleBase rule)
        {
            if (control == null) return;
            if (rule == null) { rules.Remove(control); errors.SetError(control, ""); return; }
            rules[control] = rule;
            if (ValidationMode == ValidationMode.Auto) control.Validating += (s, e) => Validate(control);
        }

        static object ValueOf(Control c) => c is BaseEdit be ? be.EditValue : c.Text;

        public bool Validate()
        {
            bool ok = true;
            foreach (var c in new List<Control>(rules.Keys)) ok &= Validate(c);
            return ok;
        }

        public bool Validate(Control control)
        {
            if (!rules.TryGetValue(control, out var rule)) return true;
            bool ok = rule.Validate(control, ValueOf(control));
            // The rule's ErrorType is not used in this stub, so every failing control gets the
            // same ErrorProvider icon. DevExpress picks the icon by ErrorType (information,
            // warning, critical and so on).
            errors.SetError(control, ok ? "" : rule.ErrorText);
            return ok;
        }

        protected override void Dispose(bool disposing) { if (disposing) errors.Dispose(); base.Dispose(disposing); }
    }
}
