' A dialog edits four tables (person activities, monthly costs, customer kinds and commercial
' entries), each filled by its own stored procedure through an AutoUpdateTable and shown in its
' own grid. Loading binds each grid to its filled table and adds an unbound colour column to the
' commercial grid. That column reads and writes the row's Color and HexaColor fields. The OK
' button pushes pending grid edits, saves all four tables, then collects their row errors and
' closes only if none remain. Beforeupdate handlers give each AutoUpdateTable the table its grid
' currently shows.
Imports DevExpress.XtraGrid.Views.Grid
Imports System.Data.SqlClient
Imports PelvaVel.myTools
Imports DevExpress.XtraEditors.Repository
Imports PelvaVel

Public Class AddPersonActivity
    Public Sub New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Declared WithEvents so the Beforeupdate handlers at the end of the class can attach; each
    ''' field serves exactly one grid.
    ''' </summary>
    Private WithEvents ActivityAU As New AutoUpdateTable
    Private WithEvents CustomerKindAU As New AutoUpdateTable
    Private WithEvents CommercialAU As New AutoUpdateTable
    Private WithEvents CostMountlyAU As New AutoUpdateTable
    Private Sub AddPersonActivity_Load(sender As Object, e As EventArgs) Handles Me.Load
        SetPersonActivityList()
        ' The colour column has no backing field; its value comes from
        ' CommercialView_CustomUnboundColumnData, and setting VisibleIndex to the column count
        ' places it last.
        Dim ClColor As GridColumn = Me.CommercialView.Columns.AddField("cl")
        ClColor.VisibleIndex = Me.CommercialView.Columns.Count
        ClColor.UnboundType = DevExpress.Data.UnboundColumnType.Object
        ClColor.Caption = My.Resources.ColorTXT
        Dim Repository As RepositoryItemColorEdit = New DevExpress.XtraEditors.Repository.RepositoryItemColorEdit()
        Repository.ShowCustomColors = True
        ClColor.ColumnEdit = Repository
    End Sub
    Private Sub SetPersonActivityList()
        ' Each table is set up the same way: the select command first, then the grid bound to the
        ' filled table, then the update flags. The OK handler reads row errors left in these
        ' tables after Save.
        ActivityAU.SelectCMd = ActivityAU.MakeCommand("[STPListPersonActivity]")
        ActivityGrid.DataSource = ActivityAU.FilledDT
        ActivityAU.AutoUpdate = True
        ActivityAU.ContinueWithError = True

        CostMountlyAU.SelectCMd = CostMountlyAU.MakeCommand("[STPListPersonCostMountly]")
        CostMountlyGrid.DataSource = CostMountlyAU.FilledDT
        CostMountlyAU.AutoUpdate = True
        CostMountlyAU.ContinueWithError = True

        CustomerKindAU.SelectCMd = CustomerKindAU.MakeCommand("[STPListPersonCustomerKind]")
        CustomerKindGrid.DataSource = CustomerKindAU.FilledDT
        CustomerKindAU.AutoUpdate = True
        CustomerKindAU.ContinueWithError = True

        CommercialAU.SelectCMd = CommercialAU.MakeCommand("[STPListPersonCommercial]")
        CommercialGrid.DataSource = CommercialAU.FilledDT
        CommercialAU.AutoUpdate = True
        CommercialAU.ContinueWithError = True

    End Sub
    ''' <summary>
    ''' The Delete key removes the focused row. The sender is typed Object, so DeleteRow is resolved
    ''' at run time, and any exception, such as having no focused row, is ignored.
    ''' </summary>
    Private Sub MainGrid_KeyUp(sender As Object, e As KeyEventArgs) Handles GridView.KeyUp
        If e.KeyCode = Keys.Delete Then
            Try
                sender.DeleteRow(sender.FocusedRowHandle)
            Catch ex As Exception
            End Try
        End If
    End Sub
    Private Sub CommercialView_KeyUp(sender As Object, e As KeyEventArgs) Handles CommercialView.KeyUp
        If e.KeyCode = Keys.Delete Then
            Try
                sender.DeleteRow(sender.FocusedRowHandle)
            Catch ex As Exception
            End Try
        End If
    End Sub

    Private Sub CommercialView_CustomUnboundColumnData(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomColumnDataEventArgs) Handles CommercialView.CustomUnboundColumnData
        Dim gv As GridView = CType(sender, GridView)
        ' The view's data source is treated as a DataView indexed by the list source row, so each
        ' cell maps to the underlying row's Color field.
        Dim dv As DataView = gv.DataSource
        'First we test if the get data is required 
        If e.IsGetData Then
            ' Color holds an ARGB integer, and null is read as 0. Color.FromArgb(0) gives
            ' transparent black, with alpha 0.
            e.Value = Color.FromArgb(CInt(DataTools.NullFilter(dv(e.ListSourceRowIndex)("Color"), 0)))
        Else
            ' When writing, the picked colour is stored as its ARGB integer and as six hex digits
            ' without alpha. For example, red (255,0,0) becomes "FF0000".
            Dim Clr As Color = e.Value
            dv(e.ListSourceRowIndex)("Color") = (DataTools.NullFilter(Clr.ToArgb, 0))
            Dim ColorHexa As String = String.Format("{0:X2}{1:X2}{2:X2}", Clr.R, Clr.G, Clr.B)
            dv(e.ListSourceRowIndex)("HexaColor") = ColorHexa
        End If
    End Sub

    Private Sub CustomerKindView_KeyUp(sender As Object, e As KeyEventArgs) Handles CustomerKindView.KeyUp
        If e.KeyCode = Keys.Delete Then
            Try
                sender.DeleteRow(sender.FocusedRowHandle)
            Catch ex As Exception
            End Try
        End If
    End Sub
    Public Shared Sub CustomShow()
        Try
            ' Using disposes the modal form once ShowDialog returns. Any error is reported through
            ' MyMsg together with the text built by EmailErrMsg.
            Using TmpForm = New AddPersonActivity
                TmpForm.ShowDialog()
            End Using
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub
    Private Sub CancelBtn_Click(sender As Object, e As EventArgs) Handles CancelBtn.Click
        Me.Close()
    End Sub
    Private Sub OkBtn_Click(sender As Object, e As EventArgs) Handles SabtBtn.Click
        Try
            ' CloseEditor and UpdateCurrentRow commit the cell and the row being edited into the
            ' DataTable before Save. Without them, the last edit would not be saved.
            GridView.CloseEditor()
            GridView.UpdateCurrentRow()
            ActivityAU.Save()
            CostMountlyView.CloseEditor()
            CostMountlyView.UpdateCurrentRow()
            CostMountlyAU.Save()
            CommercialView.CloseEditor()
            CommercialView.UpdateCurrentRow()
            CommercialAU.Save()
            CustomerKindView.CloseEditor()
            CustomerKindView.UpdateCurrentRow()
            CustomerKindAU.Save()
            ' Row errors of all four tables are checked here; the dialog closes only when
            ' none of them has any.
            Dim ErrNote As New Collection
            For Each Tbl As DataTable In New DataTable() {CType(ActivityGrid.DataSource, DataTable), CType(CostMountlyGrid.DataSource, DataTable), CType(CommercialGrid.DataSource, DataTable), CType(CustomerKindGrid.DataSource, DataTable)}
                For Each ErrRow As DataRow In Tbl.GetErrors
                    ' These checks compare the start of the SQL Server message text. Recognised
                    ' messages are replaced with resource text, and any other message is listed as
                    ' it is.
                    If ErrRow.RowError.StartsWith("Cannot insert the value NULL into column") Then
                        ErrRow.RowError = My.Resources.CanNotAddNullRows
                    ElseIf ErrRow.RowError.StartsWith("The DELETE statement conflicted with the REFERENCE constraint") Then
                        ErrRow.RowError = My.Resources.RowIsUsedAndCantDelete
                    End If
                    ErrNote.Add(ErrRow.RowError)
                Next
            Next
            ' If any error is found, the dialog stays open so the user can correct the rows.
            ' Otherwise it closes.
            If ErrNote.Count > 0 Then
                MyMsg.MyInfoBox(My.Resources.ErrorMsgDuringUpdateTable, ErrNote)
            Else
                Me.Close()
            End If
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub

    ''' <summary>
    ''' DT is passed ByRef, so each handler swaps in the DataTable bound to its grid. Save then
    ''' works on exactly the rows the user sees.
    ''' </summary>
    Private Sub ActivityAU_Beforeupdate(ByRef DT As DataTable) Handles ActivityAU.Beforeupdate
        DT = ActivityGrid.DataSource
    End Sub
    Private Sub CostMountlyAU_Beforeupdate(ByRef DT As DataTable) Handles CostMountlyAU.Beforeupdate
        DT = CostMountlyGrid.DataSource
    End Sub
    Private Sub CommercialAU_Beforeupdate(ByRef DT As DataTable) Handles CommercialAU.Beforeupdate
        DT = CommercialGrid.DataSource
    End Sub
    Private Sub CustomerKindAU_Beforeupdate(ByRef DT As DataTable) Handles CustomerKindAU.Beforeupdate
        DT = CustomerKindGrid.DataSource
    End Sub

End Class
