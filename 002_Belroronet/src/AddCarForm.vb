''' <summary>
''' The distribution cars: lists them (DistributionCls.CarList) and adds new ones by name.
''' </summary>
Public Class AddCarForm
    Inherits DevExpress.XtraEditors.XtraForm

    Private ReadOnly CarList As New ListBox With {.Dock = DockStyle.Fill}
    Private ReadOnly TitleBox As New TextBox With {.Dock = DockStyle.Fill}
    Private ReadOnly AddBTN As New Button With {.Text = "+", .Dock = DockStyle.Right, .Width = 40}

    Public Shared Sub CustomShow()
        Using F As New AddCarForm
            F.ShowDialog()
        End Using
    End Sub

    Public Sub New()
        Text = "Cars"
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterParent
        Size = New Size(320, 360)
        Dim Top As New Panel With {.Dock = DockStyle.Top, .Height = 26}
        Top.Controls.Add(TitleBox)
        Top.Controls.Add(AddBTN)
        ' Docking lays out the last-added control first, so the Top panel takes its strip and
        ' CarList fills the rest. Inside Top, the button docks right before TitleBox fills what
        ' remains.
        Controls.Add(CarList)
        Controls.Add(Top)
        ' Pressing Enter in the title box adds the car.
        AcceptButton = AddBTN
        AddHandler AddBTN.Click, AddressOf AddBTN_Click
        AddHandler Load, Sub() LoadList()
    End Sub

    Private Sub LoadList()
        ' Rebinding the DataSource reloads the list, both on Load and after each insert.
        CarList.DataSource = DistributionCls.CarList()
        CarList.DisplayMember = "Title"
    End Sub

    Private Sub AddBTN_Click(sender As Object, e As EventArgs)
        Dim Title As String = TitleBox.Text.Trim
        If Title = "" Then Exit Sub
        ' The title goes in as the @Title parameter. The box is cleared and the list reloaded only
        ' after the insert succeeds.
        Using Cmd As New PelvaVel.MySqlServer.CustomCommand("insert into CarTBL (Title) values (@Title)", Nothing, CommandType.Text)
            Try
                Cmd.Parameters("Title", Title)
                Cmd.Execute()
                TitleBox.Text = ""
                LoadList()
            Catch ex As Exception
                MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
            End Try
        End Using
    End Sub

End Class
