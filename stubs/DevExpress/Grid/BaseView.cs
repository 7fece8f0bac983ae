// Stand-in for DevExpress (XtraGrid.Views.Base.BaseView): the common part of the views a GridControl
// shows. A view is a component; the grid control it belongs to shows it in a DataGridView.
using System;
using System.ComponentModel;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraGrid.Views.Grid;

namespace DevExpress.XtraGrid.Views.Base
{
    public class BaseView : Component, ISupportInitialize
    {
        internal GridControl control;
        int initCount;

        public BaseView() { Appearance.Changed = () => OnAppearanceChanged(); }

        public string Name { get; set; } = "";
        public object Tag { get; set; }
        internal string ViewCaption { get; set; } = "";
        public string PaintStyleName { get; set; } = "";
        public XtraEditors.Controls.BorderStyles BorderStyle { get; set; }
        public int DetailHeight { get; set; } = 350;
        public int FixedLineWidth { get; set; } = 2;
        public GridViewAppearances Appearance { get; } = new GridViewAppearances();
        public GridViewPrintAppearances AppearancePrint { get; } = new GridViewPrintAppearances();

        /// <summary>The grid control that shows this view.</summary>
        public GridControl GridControl
        {
            get => control;
            set
            {
                if (control == value) return;
                control = value;
                if (value != null && !value.ViewCollection.Contains(this)) value.ViewCollection.Add(this);
                OnGridControlChanged();
            }
        }

        /// <summary>Whether the grid control shows this view now.</summary>
        internal bool IsMainView => control != null && control.MainView == this;
        public bool IsLoading => initCount > 0;

        public virtual void BeginInit() => initCount++;
        public virtual void EndInit()
        {
            if (initCount > 0) initCount--;
            if (initCount == 0) OnLoaded();
        }
        public virtual void BeginUpdate() => BeginInit();
        public virtual void EndUpdate() => EndInit();

        internal virtual void OnGridControlChanged() { }
        internal virtual void OnLoaded() { }
        internal virtual void OnAppearanceChanged() { }
        internal virtual void OnDataSourceChanged() { }
        internal virtual void OnActivated() { }
        internal virtual void OnDeactivated() { }

        public virtual void RefreshData() { }

        public event EventHandler DataSourceChanged;
        public event KeyEventHandler KeyDown;
        public event KeyEventHandler KeyUp;
        public event KeyPressEventHandler KeyPress;
        public event EventHandler Click;
        public event EventHandler DoubleClick;
        public event MouseEventHandler MouseDown;
        public event MouseEventHandler MouseUp;
        public event EventHandler GotFocus;
        public event EventHandler LostFocus;

        protected void RaiseDataSourceChanged() => DataSourceChanged?.Invoke(this, EventArgs.Empty);
        internal void RaiseKeyDown(KeyEventArgs e) => KeyDown?.Invoke(this, e);
        internal void RaiseKeyUp(KeyEventArgs e) => KeyUp?.Invoke(this, e);
        internal void RaiseKeyPress(KeyPressEventArgs e) => KeyPress?.Invoke(this, e);
        internal void RaiseClick(EventArgs e) => Click?.Invoke(this, e);
        internal void RaiseDoubleClick(EventArgs e) => DoubleClick?.Invoke(this, e);
        internal void RaiseMouseDown(MouseEventArgs e) => MouseDown?.Invoke(this, e);
        internal void RaiseMouseUp(MouseEventArgs e) => MouseUp?.Invoke(this, e);
        internal void RaiseGotFocus(EventArgs e) => GotFocus?.Invoke(this, e);
        internal void RaiseLostFocus(EventArgs e) => LostFocus?.Invoke(this, e);

        protected override void Dispose(bool disposing)
        {
            if (disposing && control != null)
            {
                if (control.MainView == this) control.MainView = null;
                control.ViewCollection.Remove(this);
                control = null;
            }
            base.Dispose(disposing);
        }
    }
}
