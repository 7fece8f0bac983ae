Option Compare Text
Imports PelvaVel
Imports PelvaVel.MySqlServer

''' <summary>
''' Projects (cost centres) that documents and invoices can be booked to: a grid of code, title and
''' active flag, saved through AutoUpdateTable.
''' </summary>
Public Class ProjectFrm
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents Grid As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents OkBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CancelBtn As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' Holds the select, insert, update and delete commands that Load sets up, and saves the grid's
    ''' table through them.
    ''' </summary>
    Private WithEvents AU As New AutoUpdateTable("Title", "IsActive")

    Private Sub InitializeComponent()
        Grid = New DevExpress.XtraGrid.GridControl
        GridView = New DevExpress.XtraGrid.Views.Grid.GridView
        OkBtn = New DevExpress.XtraEditors.SimpleButton
        CancelBtn = New DevExpress.XtraEditors.SimpleButton
        Grid.MainView = GridView
        GridView.GridControl = Grid
        Grid.Location = New Point(8, 8)
        Grid.Size = New Size(464, 300)
        Grid.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        OkBtn.Text = My.Resources.Ok
        OkBtn.Location = New Point(8, 316)
        OkBtn.Size = New Size(100, 26)
        OkBtn.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        CancelBtn.Text = My.Resources.Cancel
        CancelBtn.Location = New Point(116, 316)
        CancelBtn.Size = New Size(100, 26)
        CancelBtn.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        ClientSize = New Size(480, 350)
        Controls.Add(Grid)
        Controls.Add(OkBtn)
        Controls.Add(CancelBtn)
        Name = "ProjectFrm"
    End Sub

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' All projects: ID, Title, IsActive.
    ''' </summary>
    Public Shared Function ProjectList() As DataTable
        ' Each call opens its own command and disposes it after filling.
        Dim Cmd As New CustomCommand("STPListProject", Nothing, CommandType.StoredProcedure)
        Dim dt As DataTable = Cmd.Fill
        Cmd.Dispose()
        Return dt
    End Function

    ''' <summary>
    ''' The active projects, with a first row (ID 0, empty title) for "no project" when
    ''' WithNoProject is set.
    ''' </summary>
    Public Shared Function ActiveProjectList(Optional ByVal WithNoProject As Boolean = True) As DataTable
        Dim dt As DataTable = ProjectList()
        ' Select returns an array, so rows can be removed while looping over it.
        For Each R As DataRow In dt.Select("IsActive = False")
            dt.Rows.Remove(R)
        Next
        If WithNoProject Then
            Dim R As DataRow = dt.NewRow
            R("ID") = 0
            R("Title") = ""
            R("IsActive") = True
            ' The "no project" row goes first, so it heads any list bound to this table.
            dt.Rows.InsertAt(R, 0)
        End If
        ' Accepts the removals and the inserted row, so the table holds no pending changes.
        dt.AcceptChanges()
        Return dt
    End Function

    Private Sub ProjectFrm_Load(sender As Object, e As EventArgs) Handles Me.Load
        AU.SelectCMd = AU.MakeCommand("[STPListProject]")
        AU.InsertCMd = AU.MakeCommand("[STPCreateProject]",
            New SqlClient.SqlParameter("@Title", SqlDbType.NVarChar, 200, "Title"),
            New SqlClient.SqlParameter("@IsActive", SqlDbType.Bit, 0, "IsActive"))
        ' Update and delete find the row by ID. Insert sends only Title and IsActive.
        AU.UpdateCMd = AU.MakeCommand("[STPEditProject]",
            New SqlClient.SqlParameter("@ID", SqlDbType.Int, 0, "ID"),
            New SqlClient.SqlParameter("@Title", SqlDbType.NVarChar, 200, "Title"),
            New SqlClient.SqlParameter("@IsActive", SqlDbType.Bit, 0, "IsActive"))
        AU.DeleteCMd = AU.MakeCommand("[STPDeleteProject]",
            New SqlClient.SqlParameter("@ID", SqlDbType.Int, 0, "ID"))
        ' Failed rows are reported in Save, which reads the row errors off the grid's table.
        AU.ContinueWithError = True
        Dim DT As DataTable = AU.FilledDT()
        ' New rows entered in the new-item row start active.
        DT.Columns("IsActive").DefaultValue = True
        Grid.DataSource = DT
        GridView.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
        ' ID cannot be edited. The check avoids failing when the view has no ID column.
        If GridView.Columns("ID") IsNot Nothing Then GridView.Columns("ID").OptionsColumn.AllowEdit = False
    End Sub

    Private Sub AU_Beforeupdate(ByRef DT As DataTable) Handles AU.Beforeupdate
        ' Hands the grid's bound table to AU by reference, so the rows the user edited are the
        ' ones saved.
        DT = Grid.DataSource
    End Sub

    Private Function Save() As Boolean
        Try
            ' Closes the open editor and commits the focused row first, or the last edit would be
            ' lost.
            GridView.CloseEditor()
            GridView.UpdateCurrentRow()
            AU.Save()
            ' Any row that failed keeps the form open. Its messages are gathered and shown in one
            ' box.
            If CType(Grid.DataSource, DataTable).HasErrors Then
                Dim myerror As New Collection
                For Each dr As DataRow In CType(Grid.DataSource, DataTable).GetErrors
                    myerror.Add(dr.RowError)
                Next
                MyInfoBox(My.Resources.ErrorMsgDuringUpdateTable, myerror, )
                Return False
            End If
            Return True
        Catch ex As Exception
            MyErrorMsgBox(ex, , , EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod()))
            Return False
        End Try
    End Function

    Private Sub OkBtn_Click(sender As Object, e As EventArgs) Handles OkBtn.Click
        If Save() Then Close()
    End Sub

    Private Sub CancelBtn_Click(sender As Object, e As EventArgs) Handles CancelBtn.Click
        Close()
    End Sub

    ''' <summary>
    ''' Opens the project list in the main window, or brings forward the one already open.
    ''' </summary>
    Public Shared Sub CustomShow()
        Dim frm As New ProjectFrm
        Try
            ' Looks for an already open ProjectFrm, using the new instance as the example. If one
            ' is found, the new one is disposed unshown.
            Dim TF As ProjectFrm = GDI.FindForm(My.Application.OpenForms, frm, False)
            If TF IsNot Nothing Then
                TF.WindowState = FormWindowState.Normal
                TF.Show()
                TF.Focus()
                frm.Dispose()
                Exit Sub
            End If
            ' The form opens as a child of the main window and is not modal.
            frm.MdiParent = AppVar.MainMIDIForm
            PublicTools.CustomizeGridApearence(frm.Grid)
            frm.Show()
        Catch ex As Exception
            MyErrorMsgBox(ex, , , EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod()))
            frm.Dispose()
        End Try
    End Sub
End Class
