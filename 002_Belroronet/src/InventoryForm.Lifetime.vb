' Partial part of a DevExpress ribbon MDI child form for inventory that holds the form's state
' fields, builds its components in the constructor and releases them on disposal.
Option Strict On

Imports CommonTools
Imports SmsIrRestful
Imports DevExpress.XtraBars
Imports DevExpress.XtraGrid.Columns
Imports System.Net.Http
Imports CommonSqlServer
Imports DevExpress.XtraLayout.Customization
Imports DevExpress.XtraEditors.Filtering
Imports DevExpress.XtraEditors.ButtonPanel
Imports DevExpress.XtraReports.UI
Imports BelroroSetting
Imports PosInterface
Imports PrinterCommand.PrinterModels
Imports DevExpress.XtraGrid.Views.Grid
Imports Newtonsoft.Json
Imports DevExpress.Utils
Imports DevExpress.XtraScheduler.Native
Imports QuaneRel
Imports Movadian
Imports System.Data.SqlClient
Imports DevExpress.XtraCharts

Partial Public Class InventoryForm
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm
    Implements IMDIChildWithDefaultRibbonPageWhenMerged

#Region "Properties"
    ''' <summary>
    ''' Created as a field initializer with this form and the MdiSizeable kind, so it exists before
    ''' the constructor body runs.
    ''' </summary>
    Public ChildFormProperties As New FormTools.ChildFormProperties(Me, FormTools.FormTypeEnum.MdiSizeable, Nothing)


    ''' <summary>
    ''' Declared WithEvents but starting as Nothing, so its event handlers fire only after an
    ''' instance is assigned.
    ''' </summary>
    Private WithEvents _Inventory As InventoryCls = Nothing
    ''' <summary>
    ''' Separate instances for each menu, so handlers bound to one do not react to the other.
    ''' </summary>
    Private WithEvents DistributorContMenu As New PersonDocMenus
    Private WithEvents DriversContMenu As New PersonDocMenus
    Private GoodField As String = ""
    Private GoodPartCodeField As String = ""
    Private SerialNoField As String = ""
    Private DateExpireField As String = ""
    Private BarCodeFiled As String = ""
    Private GoodSysCodeField As String = ""
    Public KindOfRemain As Integer = 0
    Private i As Integer = 0


#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit dispose, not on the finalizer path, and the
        ' null check covers forms with no components.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base form is disposed in every case, after the components.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer

End Class
