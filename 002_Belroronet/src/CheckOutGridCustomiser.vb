' Replaces the grid's filter dialog for the BankName column with a checklist of bank titles and
' turns the ticked titles into a column filter. Assigning Grid attaches the CustomFilterDialog
' handler and turns on the new custom filter dialog. The handler fills CheckOutBankFilterForm's
' list from a cached bank table, shows it, and passes the ticked items to FilterText, which builds
' both the filter expression and its display text. Other columns keep the grid's default dialog.
Option Compare Text

Imports System.Windows.Forms
Imports PelvaVel

Public Class CheckOutGridCustomiser
    Inherits System.ComponentModel.Component

    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

    End Sub

    'Component overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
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

    Private WithEvents _Grid As DevExpress.XtraGrid.Views.Grid.GridView
    Public Property Grid As DevExpress.XtraGrid.Views.Grid.GridView
        Get
            Return _Grid
        End Get
        Set(value As DevExpress.XtraGrid.Views.Grid.GridView)
            _Grid = value
            value.OptionsFilter.UseNewCustomFilterDialog = True
        End Set
    End Property
    ''' <summary>
    ''' Loaded from BankAccount.BankNameList on first use and reused for every later dialog.
    ''' </summary>
    Dim BankList As DataTable = Nothing
    Private Sub FillBankListBox(ByVal LB As CheckedListBox)
        If BankList Is Nothing Then BankList = BankAccount.BankNameList
        For Each Row As DataRow In BankList.Rows
            LB.Items.Add(Row("Title"))
        Next
    End Sub
    ''' <summary>
    ''' Each ticked title adds "Field='title' or " with single quotes doubled. The trailing false
    ''' ends the or-chain. For example, ticking X and O'Y gives "(BankName='X' or BankName='O''Y' or
    ''' false )" and display text "X,O'Y", while ticking nothing gives "( false )", which matches no
    ''' rows. FilterDisplayText is appended to, so callers pass an empty string.
    ''' </summary>
    Public Function FilterText(ByVal FieldName$, ByVal LB As CheckedListBox, ByRef FilterDisplayText$) As String
        Dim str$ = "("
        For i As Integer = 0 To LB.Items.Count - 1
            If LB.GetItemChecked(i) Then
                str &= FieldName & "='" & LB.GetItemText(LB.Items.Item(i)).Replace("'", "''") & "' or "
                If FilterDisplayText <> "" Then FilterDisplayText &= ","
                FilterDisplayText &= LB.GetItemText(LB.Items.Item(i))
            End If
        Next
        str &= " false )"
        Return str
    End Function

    Private Sub MainGridView_CustomFilterDialog(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.CustomFilterDialogEventArgs) Handles _Grid.CustomFilterDialog
        Dim Frm As New CheckOutBankFilterForm
        Try
            Dim View = CType(sender, DevExpress.XtraGrid.Views.Grid.GridView)
            If e.Column.FieldName = "BankName" Then
                FillBankListBox(Frm.BankList)
                Frm.Text = e.Column.Caption
                Frm.ShowDialog()
                If Frm.DialogResult = Windows.Forms.DialogResult.OK Then
                    Dim a = ""
                    Dim b = FilterText(e.Column.FieldName, Frm.BankList, a)
                    e.FilterInfo =
                        New DevExpress.XtraGrid.Columns.ColumnFilterInfo(b, a)
                End If
                ' Handled is set even when the dialog is cancelled, so the grid never shows its
                ' own dialog for this column.
                e.Handled = True
            End If
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodInfo.GetCurrentMethod, ""))
        Finally
            ' The form is disposed in every case, including other columns where it was never
            ' shown.
            Frm.Dispose()
        End Try

    End Sub

End Class
