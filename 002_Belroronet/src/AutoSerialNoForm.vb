Imports DevExpress.XtraEditors

''' <summary>
''' Builds a run of serial numbers: a prefix, then numbers from a start, zero-padded to a width.
''' </summary>
Public Class AutoSerialNoForm
    Inherits XtraForm

    ''' <summary>
    ''' When the prefix is left empty, EditValue gives Nothing, and each number then stands alone.
    ''' </summary>
    Private ReadOnly PrefixBox As New TextEdit
    ''' <summary>
    ''' The minimum is 0. Values above the Long range pass here but make CLng throw
    ''' OverflowException in GetNumbers.
    ''' </summary>
    Private ReadOnly StartBox As New NumericUpDown With {.Maximum = Decimal.MaxValue, .Value = 1}
    ''' <summary>
    ''' A count of at least 1 keeps the array in MakeNumbers non-empty.
    ''' </summary>
    Private ReadOnly CountBox As New NumericUpDown With {.Minimum = 1, .Maximum = 100000, .Value = 1}
    ''' <summary>
    ''' A width of 0 means no padding, because PadLeft never shortens a string.
    ''' </summary>
    Private ReadOnly WidthBox As New NumericUpDown With {.Minimum = 0, .Maximum = 30}

    ''' <summary>
    ''' The constructor is private, so forms are built only through GetNumbers.
    ''' </summary>
    Private Sub New()
        Text = "Serial numbers"
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        MinimizeBox = False
        MaximizeBox = False
        RightToLeft = RightToLeft.Yes
        ' With two columns, each caption lands beside its box, and OK and Cancel fill the last
        ' row.
        Dim Table As New TableLayoutPanel With {.Dock = DockStyle.Fill, .ColumnCount = 2, .AutoSize = True}
        AddRow(Table, "Prefix", PrefixBox)
        AddRow(Table, "Start", StartBox)
        AddRow(Table, "Count", CountBox)
        AddRow(Table, "Digits", WidthBox)
        Dim OkBtn As New SimpleButton With {.Text = "OK", .DialogResult = DialogResult.OK}
        Dim CancelBtn As New SimpleButton With {.Text = "Cancel", .DialogResult = DialogResult.Cancel}
        Table.Controls.Add(OkBtn)
        Table.Controls.Add(CancelBtn)
        AcceptButton = OkBtn
        CancelButton = CancelBtn
        Controls.Add(Table)
        ClientSize = New Size(320, 170)
    End Sub

    Private Shared Sub AddRow(Table As TableLayoutPanel, Caption As String, Box As Control)
        Table.Controls.Add(New Label With {.Text = Caption, .AutoSize = True})
        Box.Dock = DockStyle.Fill
        Table.Controls.Add(Box)
    End Sub

    ''' <summary>
    ''' Asks for the run and returns its numbers, or Nothing when cancelled.
    ''' </summary>
    Public Shared Function GetNumbers() As String()
        ' The boxes are read after ShowDialog but before Using disposes the form.
        Using F As New AutoSerialNoForm
            If F.ShowDialog() <> DialogResult.OK Then Return Nothing
            Return MakeNumbers(CStr(F.PrefixBox.EditValue), CLng(F.StartBox.Value), CInt(F.CountBox.Value), CInt(F.WidthBox.Value))
        End Using
    End Function

    ''' <summary>
    ''' For example, "A-", 98, 3 and 3 give "A-098", "A-099" and "A-100". With 3 digits, 1000 stays
    ''' "1000".
    ''' </summary>
    Public Shared Function MakeNumbers(Prefix As String, Start As Long, Count As Integer, Digits As Integer) As String()
        Dim Nos(Count - 1) As String
        For i As Integer = 0 To Count - 1
            Nos(i) = Prefix & (Start + i).ToString().PadLeft(Digits, "0"c)
        Next
        Return Nos
    End Function
End Class
