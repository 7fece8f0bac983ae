' Holds the designer-declared part of a DevExpress home page form: layout groups, a currency
' totals grid with its columns, a background worker, and fields for video, blog, update and
' currency lists plus version strings. The constructor builds the controls through
' InitializeComponent, and Dispose releases the designer's component container before the base
' form cleans up.
Imports Belroro.net.BelroroServices
Imports BelroroSetting

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class HomePageForm
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TabbedControlGroup1 As DevExpress.XtraLayout.TabbedControlGroup
    Friend WithEvents UpdateLayoutControl As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents UpdateGridLayout As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup3 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SimpleLabelItem1 As DevExpress.XtraLayout.SimpleLabelItem
    Friend WithEvents CurrencyTotalGrid As DevExpress.XtraGrid.GridControl
    Friend WithEvents CurrencyTotalView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents ColTotaltitle As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTotalPrice As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTotalLowPrice As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTotalHighPrice As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTotalChangePrice As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTotalChange As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTotalUpdateTime As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents CurrencyLayoutTab As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem16 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents CurrencyBGWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents SimpleLabelItem3 As DevExpress.XtraLayout.SimpleLabelItem

    Dim [lock] As LockCls
    Dim VideoList() As VideoViewModel
    Dim BlogList() As BlogViewModel
    Dim Updatelist() As UpdateViewModel
    Private LastVer As String = ""
    ''' <summary>
    ''' Evaluated once per form instance, when the instance is created and before the constructor
    ''' body runs.
    ''' </summary>
    Private CurVer As String = AppVar.DatabaseVersion()
    Private UnreadTextColor As Color

#Region "Currency info "
    ''' <summary>
    ''' 30 × 60 × 1000 = 1,800,000 milliseconds, a half-hour interval. Because it is a
    ''' System.Timers.Timer, its Elapsed event runs on a thread-pool thread unless
    ''' SynchronizingObject is set, so handlers must marshal to the UI thread before touching
    ''' controls.
    ''' </summary>
    Dim WithEvents CurrencyTimer As New System.Timers.Timer(30 * 60 * 1000)
    Private Curlist() As CurrencyViewModel
#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The component container is released only when disposing is True; a finalizer pass leaves
        ' managed objects alone and goes straight to the base call.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
