Option Compare Text
Imports PelvaVel.MySqlServer
Imports PelvaVel.PublicFunctions
Imports PelvaVel.myTools

Friend Class ServerSelectForm
    Shared AppCurrentDir As String = IOTools.AppCurrentDir()
    Shared DefaultConnection As PelvaVel.MySqlServer.MyConnection

    Private Sub ServerSelectForm_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        ' Shift+Enter accepts the dialog, while plain Enter in the boxes moves focus (see
        ' RecentConfigBox_KeyPress).
        If Asc(e.KeyChar) = 13 And My.Computer.Keyboard.ShiftKeyDown = True Then
            Me.InvokeOnClick(Me.OKBTN, New EventArgs)
        End If
    End Sub

    Private Sub FillRecentBox()
        RecentConfigBox.Items.Clear()
        Try
            ' Any exception leaves the box holding only the entries added before the failure.
            Dim Lines() As String = MySetting.GetAllLocalSettingLines
            For Each line In Lines
                ' The whole line is lowercased, so the display text shown in the box is lowercase
                ' too.
                line = line.ToLower
                If line.StartsWith("0*/cnnstring") Then
                    Dim vbitem As New MyObjects.ComboItem(line.Substring(3, "cnnstring00".Length), line.Remove(0, "0*/cnnstring00/*".Length))
                    RecentConfigBox.Items.Add(vbitem)
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ServersBox_DropDown(sender As Object, e As EventArgs) Handles ServersBox.DropDown
        SqlEnginesInfo.FillServers(CompuresBox.Text.Trim(), sender, False)
    End Sub

    Private Sub CompuresBox_DropDown(sender As Object, e As EventArgs) Handles CompuresBox.DropDown
        SqlEnginesInfo.FillComputers(sender)
        ' After the first fill the handler is detached, so later dropdowns on this form keep the
        ' same computer list.
        RemoveHandler CompuresBox.DropDown, AddressOf CompuresBox_DropDown
    End Sub

    Private Sub CompuresBox_TextChanged(sender As Object, e As EventArgs) Handles CompuresBox.TextChanged
        ' Changing the computer clears the Tag of both dependent boxes, since server and database
        ' lookups both take the computer name.
        ServersBox.Tag = Nothing
        DatabasesBox.Tag = Nothing
    End Sub

    Private Sub OKBTN_Click(sender As Object, e As EventArgs) Handles OKBTN.Click
        Try
            Dim UserConnection As New MyConnection(CompuresBox.Text, ServersBox.Text, DatabasesBox.Text, ConnectionTimeOutTxt.EditValue, False, False, False, 30, 0)
            ' The first attempt uses the typed values unchanged.
            If UserConnection.TestConectivity = MyConnection.ConectionConectivityEnum.Success Then
                Me.DialogResult = DialogResult.OK
                ' The form is hidden, not disposed, so CustomShow can still read the boxes after
                ' ShowDialog returns.
                Me.Hide()
            Else
                ' The second attempt makes the user through "master" on the local computer ("."),
                ' whatever the computer box says, then tests again.
                Dim UserConnectionDatabaseMaster As New MyConnection(".", ServersBox.Text, "master", ConnectionTimeOutTxt.EditValue, True, False, False, 30, 0)
                BelroroSqlSetting.MakeDatabaseUser(UserConnectionDatabaseMaster, False, True)
                Dim UserConnectionDatabase As New MyConnection(CompuresBox.Text, ServersBox.Text, DatabasesBox.Text, ConnectionTimeOutTxt.EditValue, False, False, False, 30, 0)
                If UserConnectionDatabase.TestConectivity = MyConnection.ConectionConectivityEnum.Success Then
                    Me.DialogResult = DialogResult.OK
                    Me.Hide()
                Else
                    ' These credentials are Shared, so the previous values are put back once the
                    ' user has been made. They must be assigned before the master connection below
                    ' is built.
                    Dim OldUserName As String = MyConnection.R_ConnectionUserName
                    Dim OldUserPass As String = MyConnection.R_ConnectionUserPass
                    MyConnection.R_ConnectionUserName = "sa"
                    MyConnection.R_ConnectionUserPass = My.Settings.Sa_SqlUserPass
                    Try
                        Dim UserConnectionDatabaseMaster2 As New MyConnection(CompuresBox.Text, ServersBox.Text, "master", ConnectionTimeOutTxt.EditValue, False, False, False, 30, 0)
                        BelroroSqlSetting.MakeDatabaseUser(UserConnectionDatabaseMaster2, False, True)
                    Finally
                        MyConnection.R_ConnectionUserName = OldUserName
                        MyConnection.R_ConnectionUserPass = OldUserPass
                    End Try
                    ' The third attempt is built after the Finally, so it uses the restored
                    ' credentials, not "sa".
                    Dim UserConnectionDatabase2 As New MyConnection(CompuresBox.Text, ServersBox.Text, DatabasesBox.Text, ConnectionTimeOutTxt.EditValue, False, False, False, 30, 0)

                    If UserConnectionDatabase2.TestConectivity = MyConnection.ConectionConectivityEnum.Success Then
                        Me.DialogResult = DialogResult.OK
                        Me.Hide()
                    Else
                        ' The dialog stays open here so the user can change the values and try
                        ' again.
                        MyMsg.MyErrorMsgBox(My.Resources.ErrMSGNoAvailableConnection, Nothing, "")
                    End If
                End If
            End If
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
        End Try

    End Sub

    Overloads Function CustomShow(CurrentConnection As MyConnection) As PelvaVel.MySqlServer.MyConnection
        ' A new instance is shown, not Me, so Me only owns the wait cursor and each call starts
        ' from fresh controls.
        Dim FN As New ServerSelectForm
        Dim Cur As New MouseCursor(Me, Nothing)
        Try
            FN.FillRecentBox()
            If CurrentConnection IsNot Nothing Then
                FN.OldServerNameBox.Text = CurrentConnection.ComputerName + "\" + CurrentConnection.ServerName
                FN.OldDatabaseNameBox.Text = CurrentConnection.DatabaseName
            End If
            FN.ShowDialog()
            ' Cancelling returns the caller's connection unchanged, which is Nothing when called
            ' from UserMakesNewConnection.
            If FN.DialogResult <> DialogResult.OK Then
                FN.Close()
                Return CurrentConnection
            Else
                ' The connection is rebuilt from FN's boxes with the same fixed arguments
                ' OKBTN_Click used for its test.
                Dim vbNewServer As New MyConnection(FN.CompuresBox.Text, FN.ServersBox.Text, FN.DatabasesBox.Text, FN.ConnectionTimeOutTxt.EditValue, False, False, False, 30, 0)
                Dim vbDisplaynewServer As String = vbNewServer.CnnStringDisplay.ToLower
                For Each item As MyObjects.ComboItem In FN.RecentConfigBox.Items
                    ' Only the first case-insensitive match is removed, and leaving the loop at
                    ' once stops the For Each from going on over the changed collection.
                    If item.DisplayText.ToLower = vbDisplaynewServer Then
                        FN.RecentConfigBox.Items.Remove(item)
                        Exit For
                    End If
                Next
                ' The new entry has no key, since SaveAllRecent renumbers every entry by position
                ' anyway.
                FN.RecentConfigBox.Items.Insert(0, New MyObjects.ComboItem(Nothing, vbNewServer.CnnStringDisplay))
                FN.SaveAllRecent()
                Return vbNewServer
            End If
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
            ' Any failure returns Nothing, not the caller's connection.
            Return Nothing
        Finally
            Cur.Release()
            ' FN is disposed on every path, so the returned MyConnection must not depend on the
            ' form.
            FN.Dispose()
        End Try
    End Function

    Private Sub SaveAllRecent()
        Dim AllSettings() As String = MySetting.GetAllLocalSettingLines
        ' Non-connection lines are shifted left by Diff, the number of connection lines skipped so
        ' far.
        Dim NewSettings(AllSettings.Length - 1) As String
        Dim Diff As Integer
        For i = 0 To AllSettings.Length - 1
            If AllSettings(i).ToLower.StartsWith("0*/cnnstring") Then
                Diff = Diff + 1
            Else
                NewSettings(i - Diff) = AllSettings(i)
            End If
        Next
        Array.Resize(NewSettings, NewSettings.Length - Diff)
        Dim ClearedLength As Integer = NewSettings.Length
        Array.Resize(NewSettings, NewSettings.Length + RecentConfigBox.Items.Count)
        For i = 0 To RecentConfigBox.Items.Count - 1
            ' Entries are written in list order as cnnstring00, cnnstring01, ..., so the newest
            ' choice becomes cnnstring00.
            NewSettings(ClearedLength) = "0*/cnnstring" + Format(i, "00") + "/*" + RecentConfigBox.Items(i).DisplayText
            ClearedLength = ClearedLength + 1
        Next
        MySetting.SaveAllLocalSettingLines(NewSettings)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles RemoveFromListBtn.Click
        Try
            If RecentConfigBox.SelectedIndex >= 0 Then
                Dim SelectedItem As MyObjects.ComboItem = DirectCast(RecentConfigBox.SelectedItem, MyObjects.ComboItem)
                ' The "cnnstring00" entry is refused, so it is never deleted from this list.
                If SelectedItem.Value = "cnnstring00" Then
                    MyMsg.MyErrorMsgBox(My.Resources.ErrMsgDefaultConnectionStrCantRemove, Nothing, "")
                    Exit Sub
                End If
                ' The setting is deleted from the file first; the item stays in the box if that
                ' call throws.
                MySetting.FileDeleteSetting(SelectedItem.Value, MySetting.SettingType.ConnectionString)
                RecentConfigBox.Items.Remove(RecentConfigBox.SelectedItem)
            End If
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))

        End Try
    End Sub

    ''' <summary>
    ''' Enter in any of the four boxes moves focus to the next control instead of accepting the
    ''' dialog.
    ''' </summary>
    Private Sub RecentConfigBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles RecentConfigBox.KeyPress, DatabasesBox.KeyPress, CompuresBox.KeyPress, ServersBox.KeyPress
        If e.KeyChar = vbCr Then
            VisualTools.NextFocus(Me, sender)
        End If
    End Sub

    Private Sub RecentConfigBox_SelectedIndexChanged(sender As Object, e As EventArgs) Handles RecentConfigBox.SelectedIndexChanged
        Try
            If RecentConfigBox.SelectedIndex >= 0 Then
                Dim vbItem As MyObjects.ComboItem = DirectCast(RecentConfigBox.SelectedItem, MyObjects.ComboItem)
                ' The display text is parsed back into a connection so its parts can be copied
                ' into the separate boxes.
                Dim vbConnection As New MyConnection(vbItem.DisplayText, False, False, False, 30, 0)
                ConnectionTimeOutTxt.EditValue = vbConnection.ConnectionTimeOut
                ' Setting these texts raises the TextChanged handlers, which clear the server and
                ' database Tags.
                CompuresBox.Text = vbConnection.ComputerName
                ServersBox.Text = vbConnection.ServerName
                DatabasesBox.Text = vbConnection.DatabaseName
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Despite its name, this handles TextChanged, so every edit of the server text clears the
    ''' database box Tag.
    ''' </summary>
    Private Sub ServersBox_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ServersBox.TextChanged
        DatabasesBox.Tag = Nothing
    End Sub

    Private Sub DatabasesBox_DropDown(sender As Object, e As EventArgs) Handles DatabasesBox.DropDown
        Dim ServerName, PCName As String
        If ServersBox.Text.Trim.Contains("\") Then

            ' "pc1\sql" gives PCName "pc1" and ServerName "sql". Without a backslash, the computer
            ' name comes from the computer box.
            ServerName = ServersBox.Text.Split("\"c)(1)
            PCName = ServersBox.Text.Split("\"c)(0)
        Else
            ServerName = ServersBox.Text
            PCName = CompuresBox.Text
        End If

        ' Both parts are trimmed, so spaces around the backslash or in the computer box do not
        ' reach the lookup.
        SqlEnginesInfo.FillDatabases(PCName.Trim, ServerName.Trim, DatabasesBox, True)
    End Sub

    Public Shared Function UserMakesNewConnection() As PelvaVel.MySqlServer.MyConnection
        ' The default form instance only hosts the call, and CustomShow opens its own dialog;
        ' Nothing comes back on cancel or error.
        Return My.Forms.ServerSelectForm.CustomShow(Nothing)
    End Function

    Private Sub DatabasesBox_SelectedIndexChanged(sender As Object, e As EventArgs) Handles DatabasesBox.SelectedIndexChanged

    End Sub

    Private Sub ServersBox_SelectedIndexChanged_1(sender As Object, e As EventArgs) Handles ServersBox.SelectedIndexChanged

    End Sub
End Class
