''' <summary>
''' The reasons an invoice can be returned for: lists them and adds new ones. It closes with OK
''' when a reason was added, so the caller reloads its list.
''' </summary>
Public Class InvoiceReturnResonsForm
    Inherits DevExpress.XtraEditors.XtraForm

    Private ReadOnly ResonList As New ListBox With {.Dock = DockStyle.Fill}
    Private ReadOnly TitleBox As New TextBox With {.Dock = DockStyle.Fill}
    Private ReadOnly AddBTN As New Button With {.Text = "+", .Dock = DockStyle.Right, .Width = 40}
    ''' <summary>
    ''' Becomes True only after an insert succeeds, and is read when the form closes.
    ''' </summary>
    Private Added As Boolean

    Public Sub New()
        Text = "Return reasons"
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterParent
        Size = New Size(320, 360)
        Dim Top As New Panel With {.Dock = DockStyle.Top, .Height = 26}
        Top.Controls.Add(TitleBox)
        Top.Controls.Add(AddBTN)
        Controls.Add(ResonList)
        ' Top is added last, so it docks first and takes the top strip, and the Fill list gets the
        ' rest. Inside Top, AddBTN docks right and TitleBox fills what remains.
        Controls.Add(Top)
        AcceptButton = AddBTN
        AddHandler AddBTN.Click, AddressOf AddBTN_Click
        AddHandler Load, Sub() LoadList()
        ' Setting DialogResult while closing makes ShowDialog return OK even when the window is
        ' closed by its close box, as long as at least one reason was added.
        AddHandler FormClosing, Sub() If Added Then DialogResult = DialogResult.OK
    End Sub

    Private Sub LoadList()
        ResonList.DataSource = InvoiceCls.ReturnResonList()
        ResonList.DisplayMember = "Title"
        ResonList.ValueMember = "ID"
    End Sub

    Private Sub AddBTN_Click(sender As Object, e As EventArgs)
        Dim Title As String = TitleBox.Text.Trim
        ' A title that is empty or only spaces is ignored.
        If Title = "" Then Exit Sub
        Using Cmd As New PelvaVel.MySqlServer.CustomCommand("insert into InvoiceReturnResonTBL (Title) values (@Title)", Nothing, CommandType.Text)
            Try
                Cmd.Parameters("Title", Title)
                Cmd.Execute()
                ' If the insert throws, Added and the typed title stay as they were.
                Added = True
                TitleBox.Text = ""
                LoadList()
            Catch ex As Exception
                MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
            End Try
        End Using
    End Sub

End Class
