' Shows one Scadule record in a modal form and lets its receiving user either forward it or mark
' it finished. CustomShow creates the form and assigns the record through the Scd property, which
' fills every control. It then shows the form modally and marks the record viewed once the form
' closes. Both action buttons change the same held record and pass it to
' AddScaduleForm.CustomShow, with this form as owner.
Imports PelvaVel
Imports PelvaVel.LocalSets

Public Class ShowScaduleForm
    Private _Scd As Scadule

    Private Property Scd As Scadule
        Get
            Return _Scd
        End Get
        Set(value As Scadule)
            _Scd = value

            CommentBox.Text = _Scd.CommentCircuit


            ' When MYDate.MiladiDate is set, the stored date is converted with MYDate.CCDate and
            ' shown in short date format. Otherwise it is shown as stored. IIf evaluates both
            ' branches, so CCDate runs either way.
            DateBox.EditValue = IIf(MYDate.MiladiDate, MYDate.CCDate(_Scd.DateS).ToString("d"), _Scd.DateS)
            TimeEdit1.EditValue = _Scd.TimeS.TimeOfDay
            TitleBox.EditValue = _Scd.Title
            SendBox.EditValue = _Scd.SendUser
            ReceiveBox.EditValue = _Scd.RecevieUser

            CreateDateBox.EditValue = IIf(MYDate.MiladiDate, MYDate.CCDate(_Scd.ShamsiSysDate).ToString("d"), _Scd.ShamsiSysDate)
            CreateTimeCox.EditValue = _Scd.SysDate.TimeOfDay

            PersonBox.EditValue = _Scd.PersonName
            GoodBox.EditValue = _Scd.GoodName

            ForwardBTN.Enabled = Not _Scd.Finished
            FinishBTN.Enabled = Not _Scd.Finished

            ' Only the receiving user can act on the record. Even an unfinished record has both
            ' buttons disabled when another user opens it.
            If _Scd.RecevieUserID <> AppVar.CurrentUser.UID Then
                ForwardBTN.Enabled = False
                FinishBTN.Enabled = False
            End If
        End Set
    End Property

    Public Shared Function CustomShow(CurrentScd As Scadule) As Boolean
        Using frm = New ShowScaduleForm
            Try
                frm.Scd = CurrentScd
                frm.ShowDialog()
                ' SetViwed runs after the dialog closes, whatever button closed it. If an
                ' exception occurs, it is reported and the function falls through, returning False
                ' by default.
                frm.Scd.SetViwed()
                Return (frm.DialogResult = DialogResult.OK)
            Catch ex As Exception
                Dim errMsg = PublicTools.EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod, "")
                MyMsg.MyErrorMsgBox(ex, "", False, errMsg)
            End Try
        End Using
    End Function

    Private Sub CancelBtn_Click(sender As Object, e As EventArgs) Handles CancelBtn.Click
        Try
        Catch ex As Exception
            Dim errMsg = PublicTools.EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod, "")
            MyMsg.MyErrorMsgBox(ex, "", False, errMsg)
        End Try
    End Sub

    Private Sub ForwardBTN_Click(sender As Object, e As EventArgs) Handles ForwardBTN.Click
        ' Forwarding clears Finished so the record stays open for the next recipient.
        _Scd.IsForward = True
        _Scd.Finished = False
        AddScaduleForm.CustomShow(_Scd, Me)
    End Sub

    Private Sub FinishBTN_Click(sender As Object, e As EventArgs) Handles FinishBTN.Click
        ' Finishing records the current user and both date forms before the edit form opens.
        _Scd.Finished = True
        _Scd.IsForward = False
        _Scd.FinishUserId = AppVar.CurrentUser.UID
        _Scd.FinishShamsiDate = AppVar.TodayDate
        _Scd.FinishSysDate = AppVar.TodayMiladiDate

        AddScaduleForm.CustomShow(_Scd, Me)
    End Sub
End Class
