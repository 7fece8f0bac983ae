' Replaces a DevExpress GridView's custom filter dialog with a date filter form for date-like
' columns. Assigning Grid hooks the CustomFilterDialog handler through the WithEvents field. The
' handler turns the form's Shamsi date values into a string filter, either one date or an
' inclusive range, and marks the event handled.
Option Compare Text

Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns

Public Class DateGridCustomiser
    Inherits System.ComponentModel.Component

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        ' Chaining to the parameterless constructor runs InitializeComponent before the component
        ' is added to the container.
        MyClass.New()
        Container.Add(Me)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'Component overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container
    End Sub

    Private WithEvents _Grid As GridView
    Public Property Grid As GridView
        Get
            Return _Grid
        End Get
        Set(value As GridView)
            ' Reassigning the WithEvents field detaches the handler from the previous view and
            ' attaches it to the new one.
            _Grid = value
            value.OptionsFilter.UseNewCustomFilterDialog = True
        End Set
    End Property

    Private Sub MainGridView_CustomFilterDialog(ByVal sender As Object, ByVal e As CustomFilterDialogEventArgs) Handles _Grid.CustomFilterDialog
        Try
            ' Only these exact names or suffixes get the date form. Other columns leave Handled
            ' false, so the grid shows its own dialog.
            If e.Column.FieldName.ToLower = "lastdate" Or e.Column.FieldName.ToLower = "date" Or e.Column.FieldName.ToLower = "docdate" Or e.Column.FieldName.ToLower = "invoicedate" Or e.Column.FieldName.ToLower = "paymentdate" Or e.Column.FieldName.ToLower = "delivareddate" Or e.Column.FieldName.ToLower = "reciveddate" Or e.Column.FieldName.ToLower.EndsWith("sysshamsidate") Or e.Column.FieldName.ToLower.EndsWith("checkdate") Then
                Dim DF As DateFilterForm = DateFilterForm.GetDateForm(e, "")
                If DF.DialogResult = DialogResult.OK Then
                    If DF.DateLimitOpt.Checked Then
                        ' For column DocDate with dates A and B, this yields DocDate>='A' and
                        ' DocDate<='B', which includes both ends.
                        Dim val As String = e.Column.FieldName & ">='" & DF.DateFromTxt.ShamsiDate & "' and " & e.Column.FieldName & "<='" & DF.DateToTxt.ShamsiDate & "'"
                        ' The display text shows both typed dates joined by "~".
                        e.FilterInfo = New ColumnFilterInfo(val, DF.DateFromTxt.Text & "~" & DF.DateToTxt.Text, Nothing, ColumnFilterType.Custom)
                    Else
                        Dim val As String = e.Column.FieldName & "='" & DF.DateSpecTxt.ShamsiDate & "'"
                        e.FilterInfo = New ColumnFilterInfo(val, DF.DateSpecTxt.Text, Nothing, ColumnFilterType.Custom)
                    End If
                    e.Handled = True
                ElseIf DF.DialogResult = DialogResult.Abort Then
                    e.Handled = True
                End If
            End If
        Catch ex As Exception
            ' Exceptions are reported through a message box and are not rethrown.
            PelvaVel.MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub
End Class
