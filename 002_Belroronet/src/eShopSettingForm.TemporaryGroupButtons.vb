' Handles the row buttons of the temporary-group list: activate, deactivate, edit, and add goods
' to a group. Each handler shows a loading indicator, reads the group id from the pressed editor's
' EditValue, and awaits eShopTempGroupService. After a successful change it reloads the list
' through GetTemporaryGroupList. Exceptions go to an error box that carries an error text built
' from the exception and the current method. The Finally block closes the loading handle on every
' path.
Imports System.Reflection
Imports DevExpress.XtraEditors.Controls
Imports PelvaVel.MyMsg
Imports DevExpress.XtraEditors

Partial Public Class eShopSettingForm
    Inherits XtraForm

    Private Async Sub TemoraryGroupAvtiveButton(sender As Object, e As ButtonPressedEventArgs)
        Dim handle As Object = Loading.Show(Me)
        Try
            ' EditValue is read late-bound on an Object. CInt of Nothing yields 0, so a row with
            ' no id fails the id > 0 check and does nothing.
            Dim id As Integer = CInt(sender.EditValue)
            If id > 0 Then
                ' The result of Active is not examined, so the list is reloaded whenever the call
                ' completes without throwing.
                Await eShopTempGroupService.Active(id)
                GetTemporaryGroupList()
            End If
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, MethodBase.GetCurrentMethod(), ""))
        Finally
            Loading.Close(handle)
        End Try
    End Sub

    Private Async Sub TemoraryGroupDeAvtiveButton(sender As Object, e As ButtonPressedEventArgs)
        Dim handle As Object = Loading.Show(Me)
        Try
            Dim id As Integer = CInt(sender.EditValue)
            If id > 0 Then
                Dim result As Boolean = Await eShopTempGroupService.DeActive(id)
                ' Only a True result shows the success message and reloads the list. False shows
                ' the generic failure message and leaves the list unchanged.
                If result Then
                    MyMsgBox(My.Resources.eShop_Slider_DeActiveSuccessfully, MsgBoxStyle.OkOnly, "", Nothing, "")
                    GetTemporaryGroupList()
                Else
                    MyErrorMsgBox(My.Resources.NotSuccecfulAction, Nothing, "")
                End If
            End If
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, MethodBase.GetCurrentMethod(), ""))
        Finally
            Loading.Close(handle)
        End Try
    End Sub

    Private Async Sub TemoraryGroupEditButton(sender As Object, e As ButtonPressedEventArgs)
        Dim handle As Object = Loading.Show(Me)
        Try
            Dim id As Integer = CInt(sender.EditValue)
            If id > 0 Then
                Dim groupModel As TemporaryGroupViewModel = Await eShopTempGroupService.GetById(id)
                Dim editForm As AddTemporaryGroupForm = AddTemporaryGroupForm.CustomShow(groupModel)
                Loading.Close(handle)
                ' The list is reloaded only when the edit form closes with OK, so a cancelled edit
                ' leaves it untouched.
                If editForm.DialogResult = DialogResult.OK Then GetTemporaryGroupList()
            End If
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, MethodBase.GetCurrentMethod(), ""))
        Finally
            Loading.Close(handle)
        End Try
    End Sub

    Private Async Sub AddGoodToTemoraryGroupEditButton(sender As Object, e As ButtonPressedEventArgs)
        Dim handle As Object = Loading.Show(Me)
        Try
            Dim id As Integer = CInt(sender.EditValue)
            If id > 0 Then
                Dim groupModel As TemporaryGroupViewModel = Await eShopTempGroupService.GetById(id)
                ' If the group is not found, the goods dialog is skipped and the list is not
                ' refreshed.
                If groupModel IsNot Nothing Then AddGoodToTempGroupForm.CustomShow(groupModel)
                Loading.Close(handle)
            End If
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, MethodBase.GetCurrentMethod(), ""))
        Finally
            Loading.Close(handle)
        End Try
    End Sub
End Class
