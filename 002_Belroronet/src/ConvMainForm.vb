''' <summary>
''' Stands in for the version-6 data converter that SettingsForm ("Enteghal", "Convert 6 to 7") and the
''' convert6to7 / irankhodro command-line switches open. Only what its callers show is here:
''' CustomShow opens the window; IranKhodroGoods takes the parts-list file the caller picked.
''' </summary>
Public Class ConvMainForm
    Inherits DevExpress.XtraEditors.XtraForm

    Public Sub New()
        Text = "Convert version 6 data"
        StartPosition = FormStartPosition.CenterScreen
        Size = New Size(420, 160)
        Dim info As New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter,
            .Text = "Converting data from version 6 needs the version 6 database files, which this installation does not hold."}
        Dim closeBtn As New Button With {.Text = "Close", .Dock = DockStyle.Bottom, .DialogResult = DialogResult.Cancel}
        Controls.Add(info)
        Controls.Add(closeBtn)
        CancelButton = closeBtn
    End Sub

    Public Shared Sub CustomShow()
        Using frm As New ConvMainForm
            frm.ShowDialog()
        End Using
    End Sub

    ''' <summary>
    ''' The parts list comes as an Access (.mdb) file, which no driver here reads.
    ''' </summary>
    Public Shared Sub IranKhodroGoods(ByVal fileName As String)
        If Not IO.File.Exists(fileName) Then Throw New IO.FileNotFoundException(fileName, fileName)
        Throw New NotSupportedException("Reading Access (.mdb) files is not available: " & fileName)
    End Sub
End Class
