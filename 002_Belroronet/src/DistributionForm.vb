' Declares the fields of a DevExpress ribbon form. These include the designer's controls: a
' vertical grid of goods information rows, a layout holding text boxes and lookup editors, ribbon
' buttons, and status bar labels. They are followed by the form's own state flags, two public
' events and a distribution object. Every designer control field is declared WithEvents, so any
' Handles clause in the class binds to whichever instance the field holds at the time. The Boolean
' and Integer state fields start as False and 0 until code assigns them.
Imports PelvaVel.BelroroImports

Imports NLog

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class DistributionForm
    Inherits DevExpress.XtraEditors.XtraForm
    Implements IMDIChildWithDefaultRibbonPageWhenMerged

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are WithEvents, assigning a new control to one moves Handles-bound
    ''' handlers from the old instance to the new one, and setting a field to Nothing leaves those
    ''' handlers attached to nothing.
    ''' </summary>
    Friend WithEvents PrintSettingBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents GoodInfo As DevExpress.XtraVerticalGrid.VGridControl
    Friend WithEvents GoodInfoSummary As DevExpress.XtraVerticalGrid.Rows.CategoryRow
    Friend WithEvents GoodInfoRemain As DevExpress.XtraVerticalGrid.Rows.EditorRow
    Friend WithEvents GoodInfoLastFee As DevExpress.XtraVerticalGrid.Rows.EditorRow
    Friend WithEvents GoodInfoLastDate As DevExpress.XtraVerticalGrid.Rows.EditorRow
    Friend WithEvents GoodInfoLastSeller As DevExpress.XtraVerticalGrid.Rows.EditorRow
    Friend WithEvents EditorRow1 As DevExpress.XtraVerticalGrid.Rows.EditorRow
    Friend WithEvents GoodInfoInfoTitle As DevExpress.XtraVerticalGrid.Rows.CategoryRow
    Friend WithEvents GoodInfoComment As DevExpress.XtraVerticalGrid.Rows.EditorRow
    Friend WithEvents GoodInfoTerm As DevExpress.XtraVerticalGrid.Rows.EditorRow
    Friend WithEvents GoodInfoGroup1 As DevExpress.XtraVerticalGrid.Rows.EditorRow
    Friend WithEvents GoodInfoGroup2 As DevExpress.XtraVerticalGrid.Rows.EditorRow
    Friend WithEvents GoodInfoUserPrice As DevExpress.XtraVerticalGrid.Rows.EditorRow
    Friend WithEvents GoodInfoWeight As DevExpress.XtraVerticalGrid.Rows.EditorRow
    Friend WithEvents NewRowBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents PrintActivateChk As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents PrintLayOutBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonStatusBar1 As DevExpress.XtraBars.Ribbon.RibbonStatusBar
    Friend WithEvents TotalItemLBL As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents TotalWeightLBL As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents SaveMsgLBL As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents PricingLayout As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents GoodListGL As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents MainGridLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents GridLayoutManagerLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents GoodInfoLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents InfoGL As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents CommentLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents NumberLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents DateLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents ShortCutRPB As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BarButtonItem2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents ShortCutBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents Field3Box As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Field2Box As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Field1Box As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Field1Lay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents Field2Lay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents Field3Lay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents GroupFieldsLay As DevExpress.XtraLayout.LayoutControlGroup
    ''' <summary>
    ''' Repository items are editor templates that grids and bars use for in-place editing, so a
    ''' setting made on one applies to every cell or bar item that uses it.
    ''' </summary>
    Friend WithEvents Visitor As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents RepositoryItemComboBox2 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents GoodGroup1RibbonCMB As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents GoodGroup2RibbonCMB As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    ''' <summary>
    ''' A LookUpEdit shows the display member of the data source row whose key matches its
    ''' EditValue, so these three editors need a data source before a value can be shown.
    ''' </summary>
    Friend WithEvents DistributorCmb As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents CarCmb As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents DriverCMB As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents DriverLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents CarLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents DistributorLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents AddCarBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem

    Private DontRefreshPricingNo As Boolean
    Const FocusException As String = "_rowno_"
    ''' <summary>
    ''' WithEvents lets Handles clauses receive DistributionCls events from the current object;
    ''' replacing _Distribution moves those handlers to the new instance, and no events arrive while
    ''' it is Nothing.
    ''' </summary>
    Private WithEvents _Distribution As DistributionCls

    Private _CurrentInvoice As InvoiceCls

    ''' <summary>
    ''' Public and writable, so code outside the form can read or change it directly.
    ''' </summary>
    Public OldInvoiceTitle As String
    Private NotFocusNextCol As Boolean
    Private MustShowEditor As Boolean
    Private EditMode As Boolean

#Region " Custom Events "
    ''' <summary>
    ''' RaiseEvent on either event does nothing when no handler is subscribed, so no null check is
    ''' needed before raising it.
    ''' </summary>
    Public Event InvoiceChanged As InvoiceChangedEventHandler
    Public Event InvoiceChangedNotNull As InvoiceChangedNotNullEventHandler
#End Region

#Region " Members "
    Dim LastInvoiceCode As Integer
    ''' <summary>
    ''' Unlike InvoiceCmbLoockUpEdit on the next line, this lookup editor is WithEvents, so Handles
    ''' clauses can react to its events; the other field's events can only be handled through
    ''' AddHandler.
    ''' </summary>
    Dim WithEvents Look As DevExpress.XtraEditors.LookUpEdit
    Dim InvoiceCmbLoockUpEdit As DevExpress.XtraEditors.LookUpEdit
    Dim NoOtherGridAvailable As Boolean
    Dim FirstControlFocusAfterInvoiceSave As Control
    Dim ControlKeyPressed As Boolean
    Dim InvoiceCmbPopupWidth As Integer
    Dim _OldDistributionSerialNo As Integer

#End Region

End Class
