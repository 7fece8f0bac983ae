// Stand-in for DevExpress (XtraEditors TreeListLookUpEdit): a lookup whose drop-down is the item's
// TreeList bound to its DataSource; choosing a node gives its ValueMember as EditValue.
using System;
using System.ComponentModel;
using System.Windows.Forms;
using DevExpress.XtraEditors.Repository;
using DevExpress.XtraTreeList;

namespace DevExpress.XtraEditors.Repository
{
    public class RepositoryItemTreeListLookUpEdit : RepositoryItemLookUpEditBase
    {
        TreeList treeList;
        public RepositoryItemTreeListLookUpEdit() { NullText = "[EditValue is null]"; }

        /// <summary>The tree the drop-down shows, bound to DataSource.</summary>
        public TreeList TreeList
        {
            get => treeList ?? (TreeList = new TreeList());
            set { treeList = value; if (value != null && DataSource != null) value.DataSource = DataSource; }
        }
        protected override void OnDataSourceChanged() { if (DataSource != null || treeList != null) TreeList.DataSource = DataSource; }

        public override void Assign(RepositoryItem item)
        {
            // The drop-down tree is shared with the item (set first, so the data goes to it).
            if (item is RepositoryItemTreeListLookUpEdit t) treeList = t.treeList;
            base.Assign(item);
        }
        protected override BaseEdit CreateEditorInstance() => new TreeListLookUpEdit();
    }
}

namespace DevExpress.XtraEditors
{
    public class TreeListLookUpEdit : PopupLookUpEditBase
    {
        protected override RepositoryItem CreateRepositoryItem() => new RepositoryItemTreeListLookUpEdit();
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
        public new RepositoryItemTreeListLookUpEdit Properties => (RepositoryItemTreeListLookUpEdit)base.Properties;

        protected override Control PopupContent() => Properties.TreeList;
        protected override bool AcceptOnClick => false;

        protected override object FocusedKeyValue()
        {
            var node = Properties.TreeList.FocusedNode;
            return node == null ? EditValue : node.GetValue(string.IsNullOrEmpty(Properties.ValueMember) ? Properties.TreeList.KeyFieldName : Properties.ValueMember);
        }

        protected override void FocusKeyValue(object keyValue)
        {
            if (keyValue == null || keyValue is DBNull) return;
            var node = Properties.TreeList.FindNodeByFieldValue(string.IsNullOrEmpty(Properties.ValueMember) ? Properties.TreeList.KeyFieldName : Properties.ValueMember, keyValue);
            if (node != null) Properties.TreeList.FocusedNode = node;
        }

        protected override void MoveFocus(int delta)
        {
            var t = Properties.TreeList;
            int i = t.GetVisibleIndexByNode(t.FocusedNode) + delta;
            var node = t.GetNodeByVisibleIndex(Math.Max(0, i));
            if (node != null) t.FocusedNode = node;
        }
    }
}
