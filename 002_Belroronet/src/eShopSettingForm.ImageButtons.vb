' Handles the row buttons of the e-shop settings grids: deleting, activating, editing and
' deactivating images, and deleting temporary groups. Each handler reads the row id from the
' pressed editor's EditValue and ignores ids of zero or below. It shows a loading overlay for the
' call and reports failures in an error box. After a successful change it reloads the affected
' list.
Imports DevExpress.XtraEditors.Controls
Imports PelvaVel

Partial Public Class eShopSettingForm
    Inherits DevExpress.XtraEditors.XtraForm

    Private Async Sub ImageDeleteButton(sender As Object, e As ButtonPressedEventArgs)
        Dim overlay = Loading.Show(Me)
        Try
            ' EditValue is late-bound here and converted to Integer, so the button editor must
            ' carry the row id.
            Dim deletedImageId As Integer = sender.EditValue
            If deletedImageId > 0 Then
                ' vbDefaultButton2 makes No the default answer, so pressing Enter does not delete
                ' the image.
                If MyMsg.MyMsgBox(String.Format(My.Resources.eShop_Image_DeleteAlarm, deletedImageId), vbYesNo + vbDefaultButton2 + vbQuestion) = vbYes Then
                    Dim deleted As Boolean = Await eshopImageService.Delete(deletedImageId)
                    If deleted Then
                        MyMsg.MyMsgBox(My.Resources.SuccecfulAction)
                        ' The reload is not awaited, so this handler can finish before the grid is
                        ' refilled.
                        GetImagesList()
                    Else
                        MyMsg.MyErrorMsgBox(My.Resources.NotSuccecfulAction)
                    End If
                End If
            End If
        Catch ex As Exception
            ' The error box also gets a message built from the exception and the current method.
            MyMsg.MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodInfo.GetCurrentMethod))
        Finally
            Loading.Close(overlay)
        End Try
    End Sub

    Private Async Sub ImageAvtiveButton(sender As Object, e As ButtonPressedEventArgs)
        Dim overlay = Loading.Show(Me)
        Try
            Dim id As Integer = sender.EditValue
            If id > 0 Then
                ' The result of Active is not checked and no confirmation is shown; only an
                ' exception reaches the error box.
                Await eshopImageService.Active(id)
                GetImagesList()
            End If
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodInfo.GetCurrentMethod))
        Finally
            Loading.Close(overlay)
        End Try
    End Sub

    Private Async Sub ImageEditButton(sender As Object, e As ButtonPressedEventArgs)
        Dim overlay = Loading.Show(Me)
        Try
            Dim editedImageId As Integer = sender.EditValue
            If editedImageId > 0 Then
                Dim imageModel = Await eshopImageService.GetById(editedImageId)
                ' CustomShow returns the form after it closes, and its DialogResult decides
                ' whether the list is reloaded.
                Dim form As AddImageForm = AddImageForm.CustomShow(imageModel)
                ' The overlay is closed here, after the dialog returns, and closed again in
                ' Finally on every path.
                Loading.Close(overlay)
                If form.DialogResult = DialogResult.OK Then
                    GetImagesList()
                End If
            End If
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodInfo.GetCurrentMethod))
        Finally
            Loading.Close(overlay)
        End Try
    End Sub

    Private Async Sub ImageDeAvtiveButton(sender As Object, e As ButtonPressedEventArgs)
        Dim overlay = Loading.Show(Me)
        Try
            Dim id As Integer = sender.EditValue
            If id > 0 Then
                ' DeActive returns a Boolean, so a False result gets the failure message instead
                ' of a reload.
                If Await eshopImageService.DeActive(id) Then
                    MyMsg.MyMsgBox(My.Resources.eShop_Slider_DeActiveSuccessfully)
                    GetImagesList()
                Else
                    MyMsg.MyErrorMsgBox(My.Resources.NotSuccecfulAction)
                End If
            End If
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodInfo.GetCurrentMethod))
        Finally
            Loading.Close(overlay)
        End Try
    End Sub

    Private Async Sub GetTemporaryGroupList()
        ' This method is Async Sub and has no Try block, so callers cannot await it and a failed
        ' fetch is not caught here.
        Dim groupList As List(Of TemporaryGroupViewModel) = Await eShopTempGroupService.GetList
        For Each item As TemporaryGroupViewModel In groupList
            ' The grid's operation column gets the row Id, which the delete button handler below
            ' reads as EditValue.
            item.operation = item.Id
        Next
        TemporaryGroupGrid.DataSource = groupList
    End Sub

    Private Async Sub TemoraryGroupDeleteButton(sender As Object, e As ButtonPressedEventArgs)
        Dim overlay = Loading.Show(Me)
        Try
            Dim deletedId As Integer = sender.EditValue
            If deletedId > 0 Then
                If MyMsg.MyMsgBox(String.Format(My.Resources.eShop_TemporaryGroup_DeleteAlarm, deletedId), vbYesNo + vbDefaultButton2 + vbQuestion) = vbYes Then
                    Dim deleted As Boolean = Await eShopTempGroupService.Delete(deletedId)
                    If deleted Then
                        MyMsg.MyMsgBox(My.Resources.SuccecfulAction)
                        ' This reload is also not awaited and runs after the success message is
                        ' dismissed.
                        GetTemporaryGroupList()
                    Else
                        MyMsg.MyErrorMsgBox(My.Resources.NotSuccecfulAction)
                    End If
                End If
            End If
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodInfo.GetCurrentMethod))
        Finally
            Loading.Close(overlay)
        End Try
    End Sub

End Class
