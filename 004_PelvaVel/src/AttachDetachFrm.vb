' Lets the user attach a database file to a server or detach a database from one, through a modal
' dialog. CustomShow builds the dialog, fills the detach fields from an optional connection, shows
' it and returns its result. The attach button needs a server, a database name and a file path,
' and closes the dialog with OK only when attaching succeeds. Detaching keeps the dialog open. The
' server and database lists load when their drop-downs open. Option Compare Text makes this file's
' string comparisons case-insensitive.
Option Compare Text

Friend Class AttachDetachFrm

    Private Shared AppCurrentDir As String = myTools.IOTools.AppCurrentDir
    Public Shared Function CustomShow(ByVal CurCnn As MySqlServer.MyConnection) As System.Windows.Forms.DialogResult

        Dim frm As New AttachDetachFrm
        Try
            ' A Nothing connection leaves the detach fields blank for the user to fill.
            If CurCnn IsNot Nothing Then
                frm.DetachDBNameBox.Text = CurCnn.DatabaseName
                frm.DetachServerBox.Text = CurCnn.ServerName
            End If
            frm.ShowDialog()
            Return frm.DialogResult
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
            Return System.Windows.Forms.DialogResult.None
        Finally
            ' Runs on both paths, after ShowDialog has already returned, so the result read above
            ' is unaffected.
            frm.Close()
        End Try
    End Function


    Private Sub AttachBtn_Click(sender As Object, e As EventArgs) Handles AttachBtn.Click
        ' The trimmed values are written back into the boxes, so spaces alone count as empty in
        ' the check below.
        AttachDatabaseTxt.Text = AttachDatabaseTxt.Text.Trim
        DataPathTxt.Text = DataPathTxt.Text.Trim
        AttachServerNameBox.Text = AttachServerNameBox.Text.Trim

        If DataPathTxt.Text <> "" And AttachDatabaseTxt.Text <> "" And AttachServerNameBox.Text <> "" Then
            ' If attaching fails, the dialog stays open and its result stays unset, so the user
            ' can correct the input and retry.
            If AttachDataBastToBelroro(AttachServerNameBox.Text, AttachDatabaseTxt.Text, DataPathTxt.Text) Then
                DetachDBNameBox.Tag = Nothing
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            End If
        End If

    End Sub

    Private Sub AttachServerNameBox_DropDown(sender As Object, e As EventArgs) Handles AttachServerNameBox.DropDown
        Call SqlEnginesInfo.FillServers(".", sender, False)
    End Sub

    Private Sub DetachDBNameBox_DropDown(sender As Object, e As EventArgs) Handles DetachDBNameBox.DropDown
        Call SqlEnginesInfo.FillDatabases("", DetachServerBox.Text, DetachDBNameBox, True)
    End Sub

    Private Sub DetachBtn_Click(sender As Object, e As EventArgs) Handles DetachBtn.Click
        Dim mc As New MouseCursor(Me, Nothing)
        Try
            ' The success message and the Tag reset run only if DetachDB returns without throwing.
            Call DetachDB(DetachServerBox.Text, DetachDBNameBox.Text)
            Call MyMsgBox(My.Resources.SuccecfulAction, MsgBoxStyle.OkOnly, "", Nothing, "")
            DetachDBNameBox.Tag = Nothing
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        Finally
            ' Runs in Finally so the cursor is released even when detaching throws.
            mc.Release()
        End Try
    End Sub

    Private Sub DataPathTxt_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles DataPathTxt.ButtonClick
        Try
            With OpenFileDialog1
                .DefaultExt = "mdf"
                .Filter = "Belroro data files|*.mdf|All files|*.*"
                .Multiselect = False
                .Title = ""
                .CheckFileExists = True
                ' With no path entered, browsing starts in the application's data folder;
                ' otherwise the current path is preselected.
                If DataPathTxt.Text = "" Then
                    .InitialDirectory = AppCurrentDir & "data"
                Else
                    .FileName = DataPathTxt.Text
                End If
                Dim dlgResult As System.Windows.Forms.DialogResult = .ShowDialog()
                ' A cancelled or empty choice leaves the existing path unchanged.
                If dlgResult = Windows.Forms.DialogResult.OK AndAlso .FileName <> "" Then DataPathTxt.Text = .FileName
            End With
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub


    Private Sub DetachServerBox_DropDown(sender As Object, e As EventArgs) Handles DetachServerBox.DropDown
        Call SqlEnginesInfo.FillServers(".", sender, False)
    End Sub

    ''' <summary>
    ''' Shared by both server boxes, so changing either server resets the database box's Tag.
    ''' </summary>
    Private Sub AttachServerNameBox_TextChanged(sender As Object, e As EventArgs) Handles AttachServerNameBox.TextChanged, DetachServerBox.TextChanged
        DetachDBNameBox.Tag = Nothing
        DetachDBNameBox.Tag = Nothing
    End Sub

    Private Sub DataPathTxt_EditValueChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub DetachPathTxt_ButtonClick1(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles DetachPathTxt.ButtonClick
        ' Reads PhyisicalName from a new connection built from the current detach server and
        ' database.
        DetachPathTxt.Text = (New MySqlServer.MyConnection("", DetachServerBox.Text, DetachDBNameBox.Text)).PhyisicalName
    End Sub
End Class
