' Defines the construction, field state and disposal of the warehouse counting form; the
' constructor builds the designer controls and Dispose tears down the designer's component
' container before handing off to the base RibbonForm.
Imports System.Data.SqlClient
Imports System.ServiceModel.Channels
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraRichEdit
Imports SmsIrRestful
Imports System.Drawing.Printing
Imports DevExpress.Utils

Partial Public Class WarehouseCountingFrm
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm
    Implements IMDIChildWithDefaultRibbonPageWhenMerged

    'Required by the Windows Form Designer

#Region "Things needs to initialize"


    ''' <summary>
    ''' Created as a field initializer, so it already exists when the constructor body calls
    ''' InitializeComponent.
    ''' </summary>
    Public ChildFormProperties As New FormTools.ChildFormProperties(Me, FormTools.FormTypeEnum.MdiSizeable, Nothing)
    Private WithEvents DistributorContMenu As New PersonDocMenus

    Private WithEvents DriversContMenu As New PersonDocMenus

#End Region


    Private GoodField As String = ""
    Private GoodPartCodeField As String = ""
    Private SerialNoField As String = ""
    Private DateExpireField As String = ""
    Private BarCodeFiled As String = ""
    Private GoodSysCodeField As String = ""
    Public KindOfRemain As Integer = 0
    Private i As Integer = 0

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The designer's components container can be Nothing, and when disposing is False only
        ' managed cleanup is skipped.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs whether or not components existed, so the base form always gets its own cleanup.
        MyBase.Dispose(disposing)
    End Sub
End Class
