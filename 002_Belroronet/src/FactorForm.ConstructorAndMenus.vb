' Sets up the invoice form's shared state, its constructor and its disposal: the fields hold
' per-instance settings and six context menus, and Dispose releases the components container
' before the base form cleans up.
Imports System.Net.Mail
Imports DevExpress.XtraCharts.Native
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraTreeList.Nodes.Operations
Imports PelvaVel.FormTools
Imports Belroro.net.InvoiceCls
Imports Newtonsoft.Json.Linq
Imports System.Data.SqlClient
Imports System.IO.Ports
Imports CmobileCs.FormTools
Imports CmobileCs
Imports PersianDateTime
Imports Belroro.net.InvoicePayCls
Partial Public Class FactorForm
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm
    Implements IMDIChildWithDefaultRibbonPageWhenMerged

    ''' <summary>
    ''' Passes this form and the sizeable MDI type to ChildFormProperties when the instance is
    ''' created.
    ''' </summary>
    Public ChildFormProperties As New ChildFormProperties(Me, FormTypeEnum.MdiSizeable, Nothing)
    ''' <summary>
    ''' These field-name strings all start empty.
    ''' </summary>
    Dim GoodField As String = ""
    Dim GoodPartCodeField As String = ""
    Dim SerialNoField As String = ""
    Dim DateExpireField As String = ""
    Dim BarCodeFiled As String = ""
    Dim GoodSysCodeField As String = ""
    Dim AllHeaderField As New Collection
    ''' <summary>
    ''' Starts as True on every new instance.
    ''' </summary>
    Dim IsFirstLoad As Boolean = True
    ''' <summary>
    ''' WithEvents lets each of these six menus' events be bound with Handles clauses.
    ''' </summary>
    Dim WithEvents PersonContMenu As New PersonDocMenus
    Dim WithEvents VisitorContMenu As New PersonDocMenus
    Dim WithEvents Visitor2ContMenu As New PersonDocMenus
    Dim WithEvents DistributorContMenu As New PersonDocMenus
    Dim WithEvents DriversContMenu As New PersonDocMenus
    Dim WithEvents SettlementContMenu As New PersonDocMenus

    ''' <summary>
    ''' InitializeComponent must run first so the form's controls exist before anything uses them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Clean up any resources being used.
    ''' </summary>
    ''' <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(disposing As Boolean)
        ' The components container may be Nothing when the form has no designer-created
        ' components, so it is checked first.
        If disposing AndAlso (components IsNot Nothing) Then
            components.Dispose()
        End If
        ' The base form's cleanup runs whether or not disposing is True.
        MyBase.Dispose(disposing)
    End Sub

End Class
