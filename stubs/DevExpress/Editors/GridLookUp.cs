// Stand-in for DevExpress (XtraEditors GridLookUpEdit, XtraEditors.Popup): a lookup whose drop-down
// is a grid (the item's View, on a GridControl bound to its DataSource); choosing a row gives that
// row's ValueMember as EditValue and shows its DisplayMember.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraEditors.Popup;
using DevExpress.XtraEditors.Repository;
using DevExpress.XtraGrid;
using DevExpress.XtraGrid.Views.Base;
using DevExpress.XtraGrid.Views.Grid;

namespace DevExpress.XtraEditors.Popup
{
    /// <summary>A drop-down window of an editor.</summary>
    public class PopupBaseForm : Form
    {
        public PopupBaseForm()
        {
            FormBorderStyle = FormBorderStyle.SizableToolWindow;
            ControlBox = false;
            Text = "";
            ShowInTaskbar = false;
            StartPosition = FormStartPosition.Manual;
            KeyPreview = true;
        }
        public Control OwnerEdit { get; internal set; }
        /// <summary>The drop-down opens without taking the focus from its editor.</summary>
        protected override bool ShowWithoutActivation => true;
    }

    /// <summary>The drop-down window of a GridLookUpEdit: hosts the item's grid.</summary>
    public class PopupGridLookUpEditForm : PopupBaseForm
    {
        public GridControl Grid { get; internal set; }
    }
}

namespace DevExpress.XtraEditors.Repository
{
    public class RepositoryItemGridLookUpEdit : RepositoryItemLookUpEditBase
    {
        ColumnView popupView;
        GridControl grid;

        public RepositoryItemGridLookUpEdit() { NullText = "[EditValue is null]"; }

        /// <summary>The grid view the drop-down shows.</summary>
        public ColumnView PopupView
        {
            get => popupView ?? (popupView = new GridView());
            set { popupView = value; if (grid != null && value != null) grid.MainView = value; else if (value != null && DataSource != null) EnsureGrid(); }
        }
        /// <summary>The drop-down's view, on its grid (made now, so that code may reach View.GridControl before the drop-down opens).</summary>
        public GridView View { get { EnsureGrid(); return PopupView as GridView; } }
        public bool ShowFooter { get; set; }
        public string SearchMode { get; set; }

        /// <summary>The grid the drop-down shows, bound to DataSource through PopupView.</summary>
        public GridControl Grid => EnsureGrid();

        internal GridControl EnsureGrid()
        {
            if (grid == null)
            {
                grid = new GridControl { Dock = DockStyle.Fill };
                grid.MainView = PopupView;
                // The view has no focused row until the lookup has a value.
                PopupView.FocusedRowHandle = GridControl.InvalidRowHandle;
                grid.DataSource = DataSource;
                FocusRowOf(OwnerEdit?.EditValue);
            }
            return grid;
        }

        protected override void OnDataSourceChanged()
        {
            if (grid == null && DataSource == null) return;
            EnsureGrid().DataSource = DataSource;
            FocusRowOf(OwnerEdit?.EditValue);
        }

        protected override BaseEdit CreateEditorInstance() => new GridLookUpEdit();

        /// <summary>Makes the view's focused row the row of a key value; no row is focused for no value
        /// (or a value no row holds).</summary>
        internal void FocusRowOf(object keyValue)
        {
            if (grid == null || !(PopupView is ColumnView v)) return;
            int h = keyValue == null || keyValue is DBNull || string.IsNullOrEmpty(ValueMember) ? GridControl.InvalidRowHandle : v.LocateByValue(ValueMember, keyValue);
            if (v.FocusedRowHandle != h) v.FocusedRowHandle = h;
        }

        /// <summary>The key value of the view's focused row.</summary>
        internal object FocusedKeyValue()
        {
            if (!(PopupView is ColumnView v)) return null;
            var row = v.GetRow(v.FocusedRowHandle);
            return row == null ? null : GetKeyValue(row);
        }

        public override void Assign(RepositoryItem item)
        {
            // The drop-down grid and view are shared with the item (set first, so the data goes to them).
            if (item is RepositoryItemGridLookUpEdit g) { popupView = g.PopupView; grid = g.grid; }
            base.Assign(item);
        }
    }
}

namespace DevExpress.XtraEditors
{
    /// <summary>A lookup whose drop-down window hosts a control listing the rows (a grid or a tree).
    /// Typing (Standard text style) opens the drop-down filtered by the text; a click, double-click
    /// or Enter on a row takes its key.</summary>
    public abstract class PopupLookUpEditBase : LookUpEditBase
    {
        PopupBaseForm popup;

        protected override Control CreateInnerControl()
        {
            var tb = new TextBox { BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle };
            tb.TextChanged += (s, e) => InnerTextChanged();
            return tb;
        }

        /// <summary>The control the drop-down shows.</summary>
        protected abstract Control PopupContent();
        protected virtual PopupBaseForm CreatePopupForm() => new PopupBaseForm();
        /// <summary>The key of the row focused in the drop-down.</summary>
        protected abstract object FocusedKeyValue();
        /// <summary>Focuses the row of a key in the drop-down.</summary>
        protected abstract void FocusKeyValue(object keyValue);
        protected virtual void ApplyTextFilter(string text) { }
        /// <summary>Whether one click on a row chooses it (else a double-click or Enter does).</summary>
        protected virtual bool AcceptOnClick => true;
        protected virtual void MoveFocus(int delta) { }

        public override Form PopupWindow => popup;
        public override bool IsPopupOpen => popup != null && popup.Visible;

        protected override void UpdateDisplay()
        {
            if (Inner == null || IsPopupOpen && Inner.Focused) return;
            string text = Inner.Focused && IsNull(EditValue) ? "" : Properties.GetDisplayText(EditValue);
            if (Inner.Text == text) return;
            Updating = true;
            try { Inner.Text = text; } finally { Updating = false; }
        }

        protected internal override void OnPropertiesChanged()
        {
            base.OnPropertiesChanged();
            if (Inner is TextBox tb) tb.ReadOnly = Properties.ReadOnly || Properties.TextEditStyle != TextEditStyles.Standard;
            UpdateDisplay();
        }

        protected override void OnEditValueChanged()
        {
            FocusKeyValue(EditValue);
            base.OnEditValueChanged();
        }

        protected override void InnerTextChanged()
        {
            OnTextChanged(EventArgs.Empty);
            if (Updating || Properties.ReadOnly) return;
            if (Inner.Text.Length == 0) { SetEditValue(null, true); return; }
            if (!Inner.Focused) return;
            if (!IsPopupOpen) ShowPopup();
            ApplyTextFilter(Inner.Text);
        }

        public override void ShowPopup()
        {
            if (Properties.ReadOnly || !Enabled || IsPopupOpen) return;
            var content = PopupContent();
            if (popup == null || popup.IsDisposed)
            {
                popup = CreatePopupForm();
                popup.OwnerEdit = this;
                popup.RightToLeft = RightToLeft;
                popup.Deactivate += (s, e) => CloseWhenFocusLeft();
                popup.KeyDown += (s, e) =>
                {
                    if (e.KeyCode == Keys.Escape) { e.Handled = true; ClosePopup(false); }
                    else if (e.KeyCode == Keys.Enter) { e.Handled = true; ClosePopup(true); }
                };
                foreach (Control c in content.Controls)
                    if (c is DataGridView dgv)
                    {
                        dgv.CellDoubleClick += (s, e) => { if (e.RowIndex >= 0) ClosePopup(true); };
                        if (AcceptOnClick) dgv.CellMouseClick += (s, e) => { if (e.RowIndex >= 0 && e.Button == MouseButtons.Left) BeginInvoke(new Action(() => ClosePopup(true))); };
                    }
            }
            if (content.Parent != popup) { content.Dock = DockStyle.Fill; popup.Controls.Add(content); }
            var min = Properties.PopupFormMinSize;
            var size = Properties.PopupFormSize;
            popup.Size = new Size(Math.Max(Math.Max(Width, min.Width), size.Width > 0 ? size.Width : 400), Math.Max(Math.Max(250, min.Height), size.Height));
            var at = PointToScreen(new Point(RightToLeft == RightToLeft.Yes ? Width - popup.Width : 0, Height));
            popup.Location = at;
            FocusKeyValue(EditValue);
            if (!Inner.Focused) ApplyTextFilter("");
            if (!RaisePopupEvents()) return;
            popup.Show(TopLevelControl as Form);
            popup.Location = at;
            if (!(Inner is TextBox tb) || tb.ReadOnly) content.Focus();
            else Inner.Focus();
        }

        public override void ClosePopup() => ClosePopup(false);

        /// <summary>Closes the drop-down; accept takes the focused row's key as the new value.</summary>
        public void ClosePopup(bool accept)
        {
            if (!IsPopupOpen) return;
            object key = accept ? FocusedKeyValue() : null;
            accept = accept && key != null;
            object value = accept ? key : EditValue;
            popup.Hide();
            ApplyTextFilter("");
            FocusKeyValue(value);
            RaiseCloseEvents(value, accept);
            UpdateDisplay();
            Inner.Focus();
        }

        protected override void OnKeyDown(KeyEventArgs e)
        {
            if (IsPopupOpen)
            {
                switch (e.KeyCode)
                {
                    case Keys.Down: MoveFocus(1); e.Handled = true; return;
                    case Keys.Up: MoveFocus(-1); e.Handled = true; return;
                    case Keys.Enter: ClosePopup(true); e.Handled = true; e.SuppressKeyPress = true; return;
                    case Keys.Escape: ClosePopup(false); e.Handled = true; return;
                }
            }
            else if (e.KeyCode == Keys.Down && e.Alt || e.KeyCode == Keys.F4) { ShowPopup(); e.Handled = true; return; }
            base.OnKeyDown(e);
        }

        protected override void OnInnerLostFocus()
        {
            if (IsPopupOpen) CloseWhenFocusLeft();
            else UpdateDisplay();
        }

        protected override void OnInnerGotFocus()
        {
            if (IsNull(EditValue) && Inner.Text == Properties.GetDisplayText(EditValue)) { Updating = true; try { Inner.Text = ""; } finally { Updating = false; } }
        }

        /// <summary>Closes the drop-down once the focus is neither in it nor in the editor.</summary>
        void CloseWhenFocusLeft()
        {
            if (!IsHandleCreated) return;
            BeginInvoke(new Action(() =>
            {
                if (IsPopupOpen && !popup.ContainsFocus && !Inner.Focused) ClosePopup(false);
            }));
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing && popup != null)
            {
                popup.Controls.Clear();
                popup.Dispose();
            }
            base.Dispose(disposing);
        }
    }

    /// <summary>A lookup with a grid drop-down: the item's View on a GridControl bound to its DataSource.</summary>
    public class GridLookUpEditBase : PopupLookUpEditBase
    {
        protected override RepositoryItem CreateRepositoryItem() => new RepositoryItemGridLookUpEdit();
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
        public new RepositoryItemGridLookUpEdit Properties => (RepositoryItemGridLookUpEdit)base.Properties;

        protected override Control PopupContent() => Properties.EnsureGrid();
        protected override PopupBaseForm CreatePopupForm() => new PopupGridLookUpEditForm { Grid = Properties.EnsureGrid() };
        protected override object FocusedKeyValue() => Properties.FocusedKeyValue();
        protected override void FocusKeyValue(object keyValue) => Properties.FocusRowOf(keyValue);
        protected override void MoveFocus(int delta) { if (Properties.PopupView is ColumnView v) v.MoveBy(delta); }

        protected override void ApplyTextFilter(string text)
        {
            if (!(Properties.PopupView is ColumnView v)) return;
            string field = string.IsNullOrEmpty(Properties.DisplayMember) ? Properties.ValueMember : Properties.DisplayMember;
            if (string.IsNullOrEmpty(field)) return;
            string t = (text ?? "").Replace("'", "''").Replace("[", "[[]").Replace("%", "[%]").Replace("*", "[*]");
            string filter = t.Length == 0 ? "" : "Convert([" + field + "], 'System.String') LIKE '" + (Properties.PopupFilterMode == PopupFilterMode.StartsWith ? "" : "%") + t + "%'";
            if (v.ActiveFilterString != filter) v.ActiveFilterString = filter;
            if (t.Length > 0 && v.RowCount > 0) v.FocusedRowHandle = 0;
        }
    }

    public class GridLookUpEdit : GridLookUpEditBase
    {
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
        public new RepositoryItemGridLookUpEdit Properties => base.Properties;
    }
}
