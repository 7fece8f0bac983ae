Imports System.ComponentModel
Imports UpdateEn
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors
Imports System.Drawing.Printing
Imports NLog
Imports System.ServiceModel
Imports QuaneRel
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TransferWareHoseForm
    Inherits DevExpress.XtraEditors.XtraForm
    Implements IMDIChildWithDefaultRibbonPageWhenMerged

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents DefaultWareHouseToCMB As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents DefaultWareHouseFromCMB As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents DateBox As PelvaVel.DateBoxPro
    Friend WithEvents NumberBox As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents MainGrid As DevExpress.XtraGrid.GridControl
    Friend WithEvents MainGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents UnitCmbEditor As RepositoryComboBox
    Friend WithEvents ColorCmbEditor As RepositoryComboBox
    Friend WithEvents SizeCmbEditor As RepositoryComboBox
    Friend WithEvents VisitorRowCmbEditor As RepositoryComboBox
    Friend WithEvents SerialCmbEditor As RepositoryComboBox
    Friend WithEvents codecmbeditor As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents DefaultTextEditor As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents PriceCmbEditor As RepositoryComboBox
    Friend WithEvents WareHouseFromCmbEditor As RepositoryComboBox
    Friend WithEvents WareHouseToCmbEditor As RepositoryComboBox
    Friend WithEvents PriceTxtEditor As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents QuantityTextEditor As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents DisPerTextEditor As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents GoodCmbEditor As DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit
    Friend WithEvents RepositoryItemGridLookUpEdit1View As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents DateExpireEditor As RepositoryComboBox
    Friend WithEvents DefaultDateexpireTextEditor As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents GridLayoutManagerCTRL1 As GridLayoutManagerCTRL
    Friend WithEvents CommentBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents MainRibbon As CustomRibbonControl
    Friend WithEvents عملیاتToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ردیفجدیدToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents قیمتگذاریمجددToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents بازیابیاطلاعاتفاکتورToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents جدیدکردناطلاعاتToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents چاپفاکتورقبلیToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents چاپقبلیکاملToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents مشاهدهفاکتورقبلیToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents تغییرفاکتورقبلیToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents تغییرفاکتورمشخصToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents حذففاکتورمشخصToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents جدیدکردناطلاعاتردیفToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents مشخصاتکالاToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents گزارشاتToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents گزارشکالاToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents گزارششخصوکالاToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents گزارشاتوماتیکبازشودToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents جستجوودرجآخریناطلاعاتToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents تنظیماتToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintActivateM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents اطلاعاتکالاToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents تغییرکالاToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SelectPrintLayoutM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintLayoutsManagerM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BarHeaderItem1 As DevExpress.XtraBars.BarHeaderItem
    Friend WithEvents MainRP As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents SaveRPG As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents OperationRPG As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents SettingRPG As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents ReportRPG As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents OkBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents FastPrintBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents ViewPrintBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents PrintSettingBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents GoodReportBTN As DevExpress.XtraBars.BarButtonItem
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
    Friend WithEvents TempSaveBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RestoreTranferBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents NewRowBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents PrintActivateChk As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents GoodEditAutoOpenCHK As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents GoodReportAutoOpenCHK As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents PrintLayOutBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonStatusBar1 As DevExpress.XtraBars.Ribbon.RibbonStatusBar
    Friend WithEvents BarStaticItem1 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents TotalItemLBL As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarStaticItem2 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents TotalWeightLBL As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents SaveMsgLBL As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents TransferLayout As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents SplitterItem1 As DevExpress.XtraLayout.SplitterItem
    Friend WithEvents GoodListGL As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents MainGridLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents GridLayoutManagerLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents GoodInfoLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents InfoGL As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents CommentLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents DefaultWareHouseToLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents DefaultWareHouseFromLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents NumberLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents DateLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents ShortCutRPB As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BarButtonItem2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents ShortCutBTN As DevExpress.XtraBars.BarButtonItem

    Private DontRefreshTransferNo As Boolean

#Region "Shortcuts"
#End Region

    Const KalaFocuseGroup As String = "_goodcode__barcode__goodsyscode_"
    Const FocusException As String = "_rowno_"

    Private _CurrentGood As GoodCls
    Public OldGoodTitle As String
    Dim NotFocusNextCol As Boolean
    Dim MustShowEditor As Boolean
    Dim EditMode As Boolean
    Public Event GoodChanged()
    Public Event GoodChangedNotNull()

    Dim LastGoodCode As Integer
    Private GoodCmbLoockUpEdit As LookUpEdit
    Dim NoOtherGridAvailable As Boolean
    Dim FirstControlFocusAfterInvoiceSave As Control
    Dim ControlKeyPressed As Boolean
    Dim GoodCmbPopupWidth As Integer
    Dim _OldTrnsferSerialNo As Integer
    Public DateExpire As Object
    Public WareHouseFrom As Integer
    Public WareHouseTo As Integer
    Public SizeGood As Integer
    Public ColorGood As Integer
    Public Serial As String

End Class
