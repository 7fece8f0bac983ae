' Holds the fields of a partial ribbon form that acts as an MDI child with a default ribbon page
' when merged. Its state covers editing and focus flags, an old invoice number, and per-row
' choices such as warehouse, size, color and serial. It also holds public lookup customizers for
' goods, accounts, visitors, branches, drivers, settlement, distributors and currency, so other
' code can reach them. Two private events for good changes are declared here.
Imports System.ComponentModel
Imports CommonSqlServer
Imports DevExpress.Data
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports PelvaVel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class FactorForm
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm
    Implements IMDIChildWithDefaultRibbonPageWhenMerged

    Private components As System.ComponentModel.IContainer

    Private DontRefreshInvoiceNo As Boolean

    ''' <summary>
    ''' Each column name is wrapped in underscores, so searching this string for "_barcode_" matches
    ''' exactly one whole entry, whereas a bare "code" would match inside all three names.
    ''' </summary>
    Private Const KalaFocuseGroup As String = "_goodcode__barcode__goodsyscode_"
    ''' <summary>
    ''' Uses the same underscore-wrapped form as the group above, so it can be matched as a whole
    ''' name in the same way.
    ''' </summary>
    Private Const FocusException As String = "_rowno_"

#Region "Properties"

    Private _CurrentGood As GoodCls
    Public OldGoodTitle As String
    Private NotFocusNextCol As Boolean
    Private MustShowEditor As Boolean

    Private EditMode As Boolean 'همیشه در اولین فراخوانی تکی ای که با دکمه های بک و نکست انجام نشده باشد حرکت درکل گرید را غیرفعال میکنیم

#End Region

#Region "Event"

#Region "Good Changed Event"

#Region "Event Call"

    ''' <summary>
    ''' Being private, these events can only be raised from inside this class, because Visual Basic
    ''' lets only the declaring type call RaiseEvent.
    ''' </summary>
    Private Event GoodChanged As GoodChangedEventHandler
    Private Event GoodChangedNotNull As GoodChangedNotNullEventHandler

#End Region

#Region "Call"

    ''' <summary>
    ''' Starts at zero until assigned, as Visual Basic initializes Integer fields.
    ''' </summary>
    Private LastGoodCode As Integer


#End Region

#End Region

#End Region

#Region "Enum"

#End Region

#Region "Thread"

#End Region

#Region "Variable"

    Private _OldInvoiceNo As Integer
    Private NoOtherGridAvailable As Boolean
    Private FirstControlFocusAfterInvoiceSave As System.Windows.Forms.Control
    Private ControlKeyPressed As Boolean
    Private AccountCmbPopupWidth As Integer
    Private GoodCmbPopupWidth As Integer
    Private UserPriceLimited As Boolean
    ''' <summary>
    ''' Typed as Object, so it can hold Nothing as well as any value.
    ''' </summary>
    Public DateExpire As Object
    Public WareHouse As Integer
    Public SizeGood As Integer
    Public ColorGood As Integer
    Public VisitorRow As Integer
    Public Serial As String
    Public CurID As Integer
    Public KindOfRemain As Integer
    Public CRM As ManiBon
    Public Print As PrintFastFactorSystem
    Public Goodslc As Customizer.GridLookUpEditRepositoryCustomizer
    Public AccountLC As Customizer.GridLookUpEditCustomizer
    Public VisitorLC As Customizer.LookUpEditCustomizer
    Public Visitor2LC As Customizer.LookUpEditCustomizer
    Public BranchLC As Customizer.LookUpEditCustomizer
    Public DriverLC As Customizer.LookUpEditCustomizer
    Public SettlementLC As Customizer.LookUpEditCustomizer
    Public DistributorLC As Customizer.LookUpEditCustomizer
    Public CurrencyLC As Customizer.LookUpEditCustomizer
    Public EV As Integer
    Private i As Integer

#End Region

#Region "Command"

#End Region

#Region "Public Object"

#Region "Event"

#End Region

#Region "Method"

#End Region

#Region "Function"

#End Region

#Region "Sub"

#End Region

#End Region

#Region "Other"

#Region "Enum"

#End Region

#Region "Event"

#End Region

#Region "Method"

#End Region

#Region "Function"

#End Region

#Region "Sub"

#End Region

#End Region

#Region "Private Object"

#Region "Event"

#End Region

#Region "Method"

#End Region

#Region "Function"

#End Region

#Region "Sub"

#End Region

#End Region

End Class
