Imports Belroro.BelroroBaseItem
Imports PosInterface

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class GoodsListDocOB
    Inherits DevExpress.XtraEditors.XtraUserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components stays Nothing when the designer adds no non-visual components, so it is
        ' disposed only when it exists and only on an explicit Dispose, not from a finalizer.
        If disposing AndAlso components IsNot Nothing Then
            ' Disposing the IContainer disposes each component that was registered in it, so those
            ' items need no separate cleanup in this method.
            components.Dispose()
        End If
        ' The base call runs on both paths, so the XtraUserControl and its child controls are
        ' always released, even when components is Nothing.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These designer fields are Friend, so other code in the same assembly can reach the controls
    ''' directly.
    ''' </summary>
    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    ''' <summary>
    ''' WithEvents means any Handles clause naming one of these fields attaches its handler whenever
    ''' the field is assigned, and detaches it from the object the field held before.
    ''' </summary>
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    ''' <summary>
    ''' GridControl and GridView are separate DevExpress objects: the control holds the data source
    ''' while the view lays out and renders its rows and columns.
    ''' </summary>
    Friend WithEvents PartnerGrid As DevExpress.XtraGrid.GridControl
    Friend WithEvents PartnerView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn9 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemTextEdit3 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents colPartner As DevExpress.XtraGrid.Columns.GridColumn
    ''' <summary>
    ''' A RepositoryItemGridLookUpEdit is an in-cell editor definition that grid columns can share
    ''' rather than a control on the surface, and its dropdown list is drawn by a GridView of its
    ''' own.
    ''' </summary>
    Friend WithEvents PartnerCMB As DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colMoein As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents MoeinPartnerCMB As DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit
    Friend WithEvents GridView3 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents MainGrid As DevExpress.XtraGrid.GridControl
    Friend WithEvents MainGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents UnitCmbEditor As RepositoryComboBox
    Friend WithEvents SizeCmbEditor As RepositoryComboBox
    Friend WithEvents ColorCmbEditor As RepositoryComboBox
    Friend WithEvents WareHouseCmbEditor As RepositoryComboBox
    Friend WithEvents PriceCmbEditor As RepositoryComboBox
    Friend WithEvents VisitorRowCmbEditor As RepositoryComboBox
    Friend WithEvents DateExpireEditor As RepositoryComboBox
    Friend WithEvents SerialCmbEditor As RepositoryComboBox
    ''' <summary>
    ''' Unlike the grid lookup editors above, a RepositoryItemLookUpEdit shows its dropdown as a
    ''' simple list rather than through a full GridView.
    ''' </summary>
    Friend WithEvents codecmbeditor As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents DefaultTextEditor As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents PriceTXtEditor As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents QuantityTextEditor As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents WeightCarTextEditor As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents WeighCarwithBarTextEditor As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents DisPerTextEditor As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents GoodCmbEditor As DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit
    Friend WithEvents RepositoryItemGridLookUpEdit1View As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents DefaultDateexpireTextEditor As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    ''' <summary>
    ''' A SplitterItem lets the user drag the boundary between neighbouring layout items at run
    ''' time, resizing them without code.
    ''' </summary>
    Friend WithEvents SplitterItem1 As DevExpress.XtraLayout.SplitterItem
    Friend WithEvents GridLayoutManagerCTRL2 As GridLayoutManagerCTRL
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents btnSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents InventorySerialBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents AutoInventoryChk As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ImportExeclBarcodeBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents AutoInventoryLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents InventorySerialLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents ImportExeclCodeBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem7 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents NewRowbtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem8 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents RefreshBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem9 As DevExpress.XtraLayout.LayoutControlItem

    ''' <summary>
    ''' Being a Const, this string is fixed at compile time and shared by every instance of the
    ''' control, so it cannot be changed per form.
    ''' </summary>
    Const FocusException As String = "_rowno_"

    ''' <summary>
    ''' Stays Nothing until some code assigns a good, so any read before that assignment sees
    ''' Nothing rather than an empty object.
    ''' </summary>
    Private _CurrentGood As GoodCls

    ''' <summary>
    ''' A String field defaults to Nothing, not an empty string, until a value is stored in it.
    ''' </summary>
    Public OldGoodTitle As String
    ''' <summary>
    ''' Visual Basic initializes Boolean fields to False, so each new instance starts with none of
    ''' these flags set.
    ''' </summary>
    Private NotFocusNextCol As Boolean
    Private MustShowEditor As Boolean
    Private EditMode As Boolean


    ''' <summary>
    ''' Starts at 0 until a good code is assigned.
    ''' </summary>
    Private LastGoodCode As Integer

    ''' <summary>
    ''' Defaults to 0 until an invoice number is stored.
    ''' </summary>
    Private _OldInvoiceNo As Integer

    Private NoOtherGridAvailable As Boolean

    ''' <summary>
    ''' Holds Nothing until a control is assigned, so it has to be checked before use.
    ''' </summary>
    Private FirstControlFocusAfterInvoiceSave As Control

    Private ControlKeyPressed As Boolean

    ''' <summary>
    ''' Both popup widths start at 0 until they are set.
    ''' </summary>
    Private AccountCmbPopupWidth As Integer
    Private GoodCmbPopupWidth As Integer

    ''' <summary>
    ''' Starts as False for every new instance.
    ''' </summary>
    Private UserPriceLimited As Boolean

    ''' <summary>
    ''' Declared as Object so it can carry Nothing as well as a date value; callers must check
    ''' before converting.
    ''' </summary>
    Public DateExpire As Object

    ''' <summary>
    ''' These Public integers start at 0, and code outside the control can read or overwrite them
    ''' directly without any validation.
    ''' </summary>
    Public WareHouse As Integer
    Public SizeGood As Integer

    Public ColorGood As Integer

    Public VisitorRow As Integer

    ''' <summary>
    ''' Like OldGoodTitle, Serial defaults to Nothing rather than an empty string.
    ''' </summary>
    Public Serial As String
    ''' <summary>
    ''' This Public field starts as Nothing until an instance is assigned.
    ''' </summary>
    Public CRM As ManiBon

    Public Print As PrintFastFactorSystem
    ''' <summary>
    ''' PartnerTable is private while PartnerList is Public; both are DataTable fields that stay
    ''' Nothing until a table is assigned.
    ''' </summary>
    Private PartnerTable As DataTable
    Public PartnerList As DataTable
    ''' <summary>
    ''' Private and Nothing until a DocumentCls instance is assigned.
    ''' </summary>
    Private Document As DocumentCls
    ''' <summary>
    ''' Like PartnerList, this Public DataTable can be replaced outright by callers and stays
    ''' Nothing until assigned.
    ''' </summary>
    Public MoeinPartnerList As DataTable
End Class
