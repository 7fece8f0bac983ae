' Defines lifetime parts of an MDI child DevExpress form: the constructor builds designer
' controls, Dispose releases them before the base form, and two string fields and a Collection
' start empty for each instance.
Imports Belroro.net.Helper
Imports Belroro.net.TransferDetailSettingCls
Imports QuaneRel
Imports NLog

Partial Public Class DistributionForm
    Inherits DevExpress.XtraEditors.XtraForm
    Implements IMDIChildWithDefaultRibbonPageWhenMerged

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs in Finally so the base form is still disposed if releasing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer

    Public ChildFormProperties As New FormTools.ChildFormProperties(Me, FormTools.FormTypeEnum.MdiSizeable, Nothing)

    Dim InvoiceField As String = ""
    Dim InvoiceSerialCodeField As String = ""
    Dim AllHeaderField As New Collection

End Class
