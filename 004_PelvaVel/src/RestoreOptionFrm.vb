' Lets the user choose a server and database to restore into, then opens the restore form on a
' connection built from that choice. Customshow fills both the original and the target fields from
' an optional default connection and keeps its timeout. The dropdowns list servers, and databases
' on the chosen server, only when opened. The restore button picks which pair of fields to use by
' the selected tab.
Imports PelvaVel.MySqlServer
Friend Class RestoreOptionFrm
    ''' <summary>
    ''' Returns the dialog's result, or DialogResult.None if showing fails; the form is closed in
    ''' Finally either way.
    ''' </summary>
    Public Shared Function Customshow(DefaultCnn As MyConnection) As DialogResult
        Dim X As New RestoreOptionFrm
        Try
            If DefaultCnn IsNot Nothing Then
                X.OldServerNameBox.Text = DefaultCnn.ServerName
                X.OldDatabaseNameBox.Text = DefaultCnn.DatabaseName
                X.RestoreDatabaseTxt.Text = DefaultCnn.DatabaseName
                X.RestoreServerBox.Text = DefaultCnn.ServerName
                X.ConnectionTimeOut = DefaultCnn.ConnectionTimeOut
            End If
            X.ShowDialog()
            Return X.DialogResult
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, PublicFunctions.EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod(), ""))
            Return DialogResult.None
        Finally
            X.Close()
        End Try
    End Function

    ''' <summary>
    ''' Stays 0 when no default connection is given, and is passed into each connection the restore
    ''' button builds.
    ''' </summary>
    Dim ConnectionTimeOut As Integer

    Private Sub RestoreServerBox_DropDown(sender As Object, e As EventArgs) Handles RestoreServerBox.DropDown
        SqlEnginesInfo.FillServers(".", sender, False)
    End Sub

    Private Sub RestoreDatabaseTxt_DropDown(sender As Object, e As EventArgs) Handles RestoreDatabaseTxt.DropDown
        ' Lists databases of whatever server is currently typed in RestoreServerBox, so choose the
        ' server first.
        SqlEnginesInfo.FillDatabases(".", RestoreServerBox.Text, sender, False)
    End Sub

    Private Sub RestoreServerBox_TextChanged(sender As Object, e As EventArgs) Handles RestoreServerBox.TextChanged
        RestoreDatabaseTxt.Tag = Nothing
    End Sub

    Private Sub RestoreBtn_Click_1(sender As Object, e As EventArgs) Handles RestoreBtn.Click
        Dim CNN As MyConnection
        ' Only the advanced tab uses the editable target fields; any other tab restores to the
        ' original server and database.
        If RestoreTab.SelectedTabPage Is AdvTab Then
            CNN = New MyConnection("", RestoreServerBox.Text, RestoreDatabaseTxt.Text, ConnectionTimeOut, True, False, False, 30, 0)
        Else
            CNN = New MyConnection("", OldServerNameBox.Text, OldDatabaseNameBox.Text, ConnectionTimeOut, True, False, False, 30, 0)
        End If

        RestoreForm.CustomShow(CNN)
    End Sub
End Class
