' Partial XtraForm acting as an MDI child: when its ribbon is merged into the parent, it hands
' over its MainRP page, retitled to match the form's caption. It holds a TransferWareHoseCls
' instance with event binding, several field-name strings that start empty, and a collection for
' header fields.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports CommonTools
Imports CommonTools.NetFrameWork
Imports DevExpress.Utils
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraLayout
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraTreeList.Nodes
Imports QuaneRel
Imports Newtonsoft

Partial Public Class TransferWareHoseForm
    Inherits DevExpress.XtraEditors.XtraForm
    Implements IMDIChildWithDefaultRibbonPageWhenMerged

    'Required by the Windows Form Designer

    Public ChildFormProperties As New FormTools.ChildFormProperties(Me, FormTools.FormTypeEnum.MdiSizeable, Nothing)

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to this object's events; it starts as Nothing, so no
    ''' such handler runs until it is assigned.
    ''' </summary>
    Private WithEvents _Transfer As TransferWareHoseCls = Nothing

    ''' <summary>
    ''' Starting as empty strings rather than Nothing lets these be compared or concatenated before
    ''' they are set.
    ''' </summary>
    Dim GoodField As String = ""
    Dim GoodPartCodeField As String = ""
    Dim SerialNoField As String = ""
    Dim DateExpireField As String = ""
    Dim BarCodeFiled As String = ""
    Dim GoodSysCodeField As String = ""
    Private AllHeaderField As New Collection()

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base dispose still runs even if disposing the
        ' components throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Public Function DefaultRibbonPage() As DevExpress.XtraBars.Ribbon.RibbonPage Implements IMDIChildWithDefaultRibbonPageWhenMerged.DefaultRibbonPage
        ' The caption is copied on every call, so the merged ribbon tab shows the form's current
        ' title.
        MainRP.Text = Me.Text
        Return MainRP
    End Function

End Class
