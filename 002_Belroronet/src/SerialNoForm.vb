' Lets the user enter a list of serial numbers in a one-column grid inside a modal dialog, and
' returns the filled rows as a DataTable. CustomShow binds a fresh table to a new form, sizes the
' grid and seeds the first row. The rows can be typed, pasted from the clipboard or filled from
' AutoSerialNoForm. Pasted and generated values go through WriteDataToGrid, which appends them
' after the last filled row. Row-count changes go through MakeGridRows, which also keeps
' GridRowsTxt in step with the grid.
Option Compare Text
Public Class SerialNoForm
    ''' <summary>
    ''' Returns the bound table with blank rows removed when the dialog ends with OK, or Nothing
    ''' otherwise. The first row is seeded only if NoOfItems produced at least one row.
    ''' </summary>
    Public Function CustomShow(NoOfItems As Integer, Serial As String) As DataTable
        Dim xTable = New DataTable
        xTable.Columns.Add("Serial", GetType(String))

        Dim F = New SerialNoForm
        F.GridView1.Columns(0).FieldName = "Serial"
        F.GridControl1.DataSource = xTable
        F.MakeGridRows(NoOfItems)

        If F.GridView1.RowCount > 0 Then F.GridView1.SetRowCellValue(0, "Serial", Serial)

        F.ShowDialog()

        If F.DialogResult = DialogResult.OK Then
            F.RemoveAllEmptyRow()
            F.Close()
            Return xTable
        Else

            F.Close()
            Return Nothing
        End If

    End Function

    ''' <summary>
    ''' Walks backward so each deletion leaves the indexes still to be visited unchanged.
    ''' </summary>
    Public Sub RemoveAllEmptyRow()
        For F = GridView1.RowCount - 1 To 0 Step -1
            If PelvaVel.myTools.DataTools.NullFilter(GridView1.GetRowCellValue(F, "Serial"), "") = "" Then GridView1.DeleteRow(F)
        Next
    End Sub

    ''' <summary>
    ''' Only grows the grid unless Shrink is set, in which case trailing rows past NoOfRows are
    ''' dropped. MakeGridRows(0, True) clears every row.
    ''' </summary>
    Public Sub MakeGridRows(NoOfRows As Integer, Optional Shrink As Boolean = False)
        While GridView1.RowCount < NoOfRows
            GridView1.AddNewRow()
        End While

        If Shrink AndAlso GridView1.RowCount > NoOfRows Then
            For F = GridView1.RowCount - 1 To NoOfRows Step -1
                GridView1.DeleteRow(F)
            Next
        End If

        If GridView1.RowCount > 0 Then GridView1.FocusedRowHandle = 0

        GridRowsTxt.EditValue = GridView1.RowCount
    End Sub

    ''' <summary>
    ''' Once the last row is edited, Enter stops moving to the next cell and focus jumps to OK.
    ''' </summary>
    Private Sub GridView1_CellValueChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridView1.CellValueChanged
        If e.RowHandle = GridView1.RowCount - 1 Then
            GridView1.OptionsNavigation.EnterMoveNextColumn = False
            OKBtn.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Shift+Enter (character 13) acts as an OK click.
    ''' </summary>
    Private Sub Form_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        If Asc(e.KeyChar) = 13 And My.Computer.Keyboard.ShiftKeyDown Then
            InvokeOnClick(OKBtn, New EventArgs())
        End If
    End Sub

    Private Sub AutoNumberBtn_Click(sender As Object, e As EventArgs) Handles AutoNumberBtn.Click
        Dim x = AutoSerialNoForm.GetNumbers()
        WriteDataToGrid(x)
    End Sub

    Private Sub WriteDataToGrid(Nos As String())
        If Not Nos Is Nothing AndAlso Nos.Length > 0 Then
            ' An all-blank grid is cleared first so that writing starts at row 0 rather than after
            ' the blank rows.
            If IsGridEmpty() Then MakeGridRows(0, True)

            '1)get no of not empty
            Dim ddf = NoOfNotEmptyRow()
            ' For rows "A", "", "B", "" this is 3. Two new values then grow the grid to 5 rows and
            ' fill rows 3 and 4.
            Dim noOfEmptyRow = ddf
            '2)make grid row
            MakeGridRows(ddf + Nos.Length)
            '3)Write Data to rows
            For Each item In Nos
                GridView1.SetRowCellValue(noOfEmptyRow, "Serial", item)
                noOfEmptyRow += 1
            Next

        End If
    End Sub

    Public Function IsGridEmpty() As Boolean
        For F = 0 To GridView1.RowCount - 1
            If PelvaVel.myTools.DataTools.NullFilter(GridView1.GetRowCellValue(F, "Serial"), "") <> "" Then Return False
        Next
        Return True
    End Function

    ''' <summary>
    ''' Returns the index just past the last non-blank row, or RowCount when every row is blank.
    ''' </summary>
    Public Function NoOfNotEmptyRow() As Integer
        For F = GridView1.RowCount - 1 To 0 Step -1
            If PelvaVel.myTools.DataTools.NullFilter(GridView1.GetRowCellValue(F, "Serial"), "") <> "" Then
                Return IIf(GridView1.RowCount - 1 < F + 1, GridView1.RowCount, F + 1)
            End If
        Next
        Return GridView1.RowCount
    End Function

    Private Sub GridRowsTxt_Leave(sender As Object, e As EventArgs) Handles GridRowsTxt.Leave
        If GridRowsTxt.EditValue > GridView1.RowCount Then MakeGridRows(GridRowsTxt.EditValue)
        If GridRowsTxt.EditValue < GridView1.RowCount Then
            ' Shrinking deletes trailing rows that may hold serials, so the user must confirm, and
            ' the default answer is No.
            If PelvaVel.MyMsg.MyMsgBox(My.Resources.ChangingNoOfSrialNoGridRowsWarning, MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "", Nothing, "") = MsgBoxResult.Yes Then
                MakeGridRows(GridRowsTxt.EditValue, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reading yields "" when the clipboard has no text.
    ''' </summary>
    Private Property ClipboardData As String
        Get
            Dim iData = Clipboard.GetDataObject
            If iData Is Nothing Then Return ""
            If iData.GetDataPresent(DataFormats.Text) Then
                Return iData.GetData(DataFormats.Text)
            Else
                Return ""
            End If
        End Get
        Set(value As String)
            Clipboard.SetDataObject(value)
        End Set
    End Property

    Private Sub PastBTN_Click(sender As Object, e As EventArgs) Handles PastBTN.Click
        ' Stripping CR before splitting on LF gives one entry per line for both CRLF and LF text.
        Dim x = ClipboardData.Replace(ControlChars.Cr, "").Split(ControlChars.Lf)
        If (x.Length < 1) Then Exit Sub
        WriteDataToGrid(x)

    End Sub
End Class
