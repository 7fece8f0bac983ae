Imports System.Data.SqlClient
Imports CommonTools
Imports DevExpress.XtraGrid.Views.Grid
Imports PelvaVel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class AddPersonForm
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend lets any code in the same assembly reach this lookup editor, not just this form.
    ''' WithEvents means handlers bound with a Handles clause follow whatever object the field
    ''' holds, so assigning a new control to it moves those handlers to the new one.
    ''' </summary>
    Friend WithEvents Visitor1SysCodeCMB As DevExpress.XtraEditors.LookUpEdit
    ''' <summary>
    ''' These two CheckEdits are separate editors, each with its own Boolean Checked state, so the
    ''' declarations alone let both be on, both off, or one of each.
    ''' </summary>
    Friend WithEvents InsertToCustomerClubCHK As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents SendWelComMsgCHK As DevExpress.XtraEditors.CheckEdit
    ''' <summary>
    ''' Controls inside this LayoutControl are placed and shown through their LayoutControlItem. To
    ''' hide a field cleanly, hide its item, such as CardNoTXTLay, so no empty gap is left.
    ''' </summary>
    Friend WithEvents AddPersonLayout As DevExpress.XtraLayout.LayoutControl
    ''' <summary>
    ''' This is the same type as the tab groups below. A LayoutControlGroup can hold items and
    ''' nested groups, and only its place in the layout tree decides whether it is the root or a
    ''' tab.
    ''' </summary>
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    ''' <summary>
    ''' PersonName, ShopName and PersonKind are layout items, not editors, despite names that read
    ''' like data. A value has to be read from the control an item wraps, never from the item
    ''' itself.
    ''' </summary>
    Friend WithEvents PersonName As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents ShopName As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents PersonKind As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SaghfBoxLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents Group1CMBLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents Group2CMBLay As DevExpress.XtraLayout.LayoutControlItem
    ''' <summary>
    ''' Each LayoutControlGroup declared after this is a candidate tab page. A group only becomes a
    ''' tab when it is added to this TabbedControlGroup.
    ''' </summary>
    Friend WithEvents TabbedControlGroup1 As DevExpress.XtraLayout.TabbedControlGroup
    ''' <summary>
    ''' The tab groups are only declared here. Which items each one holds is set where the layout
    ''' tree is built, not by the order of these fields.
    ''' </summary>
    Friend WithEvents DiscountCardTab As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents CardNoTXTLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents PasTXTLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents RepetPassTXTLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents MoreInformationTab As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents OutSidePersonCHKLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents CodeHesabBoxLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents GheimatCMBLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents BirthDayTXTLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SecureLevelCMBLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents MoarefBoxLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents CommentBoxLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents ShippBoxLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents Visitor1SysCodeCMBLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents Visitor2SysCodeCMBLay As DevExpress.XtraLayout.LayoutControlItem
    ''' <summary>
    ''' Numbered names such as LayoutControlItem1 say nothing about their content. Check an item's
    ''' Control property to learn which editor it wraps before hiding or moving it.
    ''' </summary>
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents GoodsGroupTab As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents CreditManageTab As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents ResumesTab As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents BranchTab As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents ActivitysTab As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem10 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents CreditBOXLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents CommercialCMBLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents CustomerKindCMBLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem6 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem7 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem8 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem9 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem13 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem14 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem12 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem11 As DevExpress.XtraLayout.LayoutControlItem
    ''' <summary>
    ''' A GridControl shows data only through its views. CostMountlyView is the GridView that lays
    ''' out rows, and a column belongs to it only once added to its Columns collection.
    ''' </summary>
    Friend WithEvents CostMountlyGrid As DevExpress.XtraGrid.GridControl
    Friend WithEvents CostMountlyView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn7 As DevExpress.XtraGrid.Columns.GridColumn
    ''' <summary>
    ''' A repository item holds editor settings that grid cells share. One item can serve several
    ''' columns, so changing it changes every column that uses it.
    ''' </summary>
    Friend WithEvents RepositoryItemCheckEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents GridColumn8 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn10 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemTextEdit4 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents RepositoryItemTrackBar2 As DevExpress.XtraEditors.Repository.RepositoryItemTrackBar
    Friend WithEvents RepositoryItemMarqueeProgressBar2 As DevExpress.XtraEditors.Repository.RepositoryItemMarqueeProgressBar
    ''' <summary>
    ''' Like the other tab groups, MonthlyCostTab appears as a tab only after it is added to
    ''' TabbedControlGroup1.
    ''' </summary>
    Friend WithEvents MonthlyCostTab As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem15 As DevExpress.XtraLayout.LayoutControlItem
    ''' <summary>
    ''' These three flags are independent CheckEdits, not a radio group. Nothing in these
    ''' declarations stops more than one of them from being checked at once.
    ''' </summary>
    Friend WithEvents IsDistributorCHK As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents IsEmployeeCHK As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents IsDriverCHK As DevExpress.XtraEditors.CheckEdit
    ''' <summary>
    ''' Hiding one of these items hides its editor along with the caption and frees the space.
    ''' Hiding only the editor would leave the item in place.
    ''' </summary>
    Friend WithEvents IsEmployeeLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents IsDriverLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents IsDistributorLay As DevExpress.XtraLayout.LayoutControlItem
    ''' <summary>
    ''' TaxPersonKindCMB is the editor that holds the selected value. TaxPersonKind, on the next
    ''' line, is only the layout item that places it, so code reading the choice must use this
    ''' field.
    ''' </summary>
    Friend WithEvents TaxPersonKindCMB As DevExpress.XtraEditors.LookUpEdit
    ''' <summary>
    ''' This layout item keeps the control's name without the Lay suffix used elsewhere, so the
    ''' suffix cannot be relied on to tell items from editors; the declared type can.
    ''' </summary>
    Friend WithEvents TaxPersonKind As DevExpress.XtraLayout.LayoutControlItem

#Region "Prop"
    ''' <summary>
    ''' Dim at class level is Private in Visual Basic. This field starts as Nothing until code
    ''' assigns it.
    ''' </summary>
    Dim ContactInfo As ContactCLS
    ''' <summary>
    ''' Private, but visible to every partial file of this class.
    ''' </summary>
    Private _CurrentPerson As PersonAccount
    ''' <summary>
    ''' This starts as False and stays so until code sets it.
    ''' </summary>
    Dim AnySuccess As Boolean
#End Region

End Class
