' Saves the inside server connection settings and manages the slider list, which is loaded into a
' grid and whose entries can be deleted, activated or deactivated by id. Each button handler shows
' a loading indicator, awaits a shop service call, reports the Boolean result in a message box,
' and closes the indicator in Finally whatever the outcome. A successful delete, activate or
' deactivate calls GetSliderList to reload the grid. Exceptions are shown in an error box together
' with a report built from the exception and the current method.
Imports CommonTools
Imports DevExpress.Utils.Controls
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraVerticalGrid
Imports DevExpress.XtraVerticalGrid.Rows
Imports PelvaVel
Imports PelvaVel.WebServices20
Imports System.Reflection
Imports DevExpress.XtraSplashScreen
Partial Public Class eShopSettingForm
    Inherits DevExpress.XtraEditors.XtraForm

    Private Async Sub InsideServerInfoSaveBtn_Click(sender As Object, e As EventArgs) Handles InsideServerInfoSaveBtn.Click
        ' The handle is taken before Try so that Finally can close the indicator even if reading
        ' the boxes or calling the service throws.
        Dim loadingHandle As Object = Loading.Show(Me)
        Try
            Dim shopApi As IEShopApi = New EShopApi
            Dim serverInfo As New InsideServerInfoViewModel
            serverInfo.url = InsideUrlBox.EditValue
            serverInfo.userId = InsideUserIdBox.EditValue
            serverInfo.username = InsideUserNameBox.EditValue
            serverInfo.apiKey = InsideApiKeyBox.EditValue
            serverInfo.belroroUsername = InsideBelroroUserNameBox.EditValue
            serverInfo.belroroPassword = InsideBelroroPasswordBox.EditValue
            Dim successfulAction = Await shopApi.SetInsideServerInfo(serverInfo)
            ' Settings are stored locally only after the shop service accepts them. If it returns
            ' False, nothing is saved and an error message is shown.
            If successfulAction Then
                ' Each value is stored under the General setting type, using the same EditValue
                ' that was just sent to the service.
                SqlSaveSetting("eShop.InsideUrl", InsideUrlBox.EditValue, MySetting.SettingType.General)
                SqlSaveSetting("eShop.InsideUserId", InsideUserIdBox.EditValue, MySetting.SettingType.General)
                SqlSaveSetting("eShop.InsideUserName", InsideUserNameBox.EditValue, MySetting.SettingType.General)
                SqlSaveSetting("eShop.InsideApiKey", InsideApiKeyBox.EditValue, MySetting.SettingType.General)
                SqlSaveSetting("eShop.InsideBelroroUserName", InsideBelroroUserNameBox.EditValue, MySetting.SettingType.General)
                SqlSaveSetting("eShop.InsideBelroroPassword", InsideBelroroPasswordBox.EditValue, MySetting.SettingType.General)

                MyMsgBox(My.Resources.SuccecfulAction, MsgBoxStyle.OkOnly, "", Nothing, "")
            Else
                MyErrorMsgBox(My.Resources.NotSuccecfulAction, Nothing, "")
            End If
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, MethodBase.GetCurrentMethod(), ""))
        Finally
            Loading.Close(loadingHandle)
        End Try
    End Sub

    ''' <summary>
    ''' Because this is an Async Sub, callers cannot await it. It runs until its first Await and
    ''' then returns, so a handler's Finally can close the loading indicator before the new list
    ''' arrives. Errors raised while loading are caught here, not in the caller.
    ''' </summary>
    Private Async Sub GetSliderList()
        Try
            Dim sliderList = Await eshopSliderService.GetList
            For Each slider In sliderList
                ' Copies each slider's id into operation. A grid column bound to operation then
                ' carries the id, and the button handlers below read it back from the sender's
                ' EditValue.
                slider.operation = slider.id
            Next
            SliderGrid.DataSource = sliderList
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub

    Private Async Sub DeleteButton(sender As Object, e As ButtonPressedEventArgs)
        Dim loadingHandle As Object = Loading.Show(Me)
        Try
            ' sender is late bound, and EditValue is converted to Integer. A value of Nothing
            ' becomes 0 and is skipped by the check that follows, so nothing happens for a row
            ' without an id.
            Dim id As Integer = sender.EditValue
            If id > 0 Then
                ' DefaultButton2 makes No the default answer, so pressing Enter does not delete.
                ' The id is formatted into the warning text; for example, id 7 appears in the
                ' question asked for row 7.
                If MyMsgBox(String.Format(My.Resources.eShop_Slider_DeleteAlarm, id), MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2 Or MsgBoxStyle.Question, "", Nothing, "") = MsgBoxResult.Yes Then
                    Dim successfulAction = Await eshopSliderService.Delete(id)
                    If successfulAction Then
                        MyMsgBox(My.Resources.SuccecfulAction, MsgBoxStyle.OkOnly, "", Nothing, "")
                        GetSliderList()
                    Else
                        MyErrorMsgBox(My.Resources.NotSuccecfulAction, Nothing, "")
                    End If
                End If
            End If
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, MethodBase.GetCurrentMethod(), ""))
        Finally
            Loading.Close(loadingHandle)
        End Try
    End Sub


    ''' <summary>
    ''' Same flow as DeleteButton but with no confirmation step. A False result from the service
    ''' shows the generic failure message and leaves the grid unchanged.
    ''' </summary>
    Private Async Sub AvtiveButton(sender As Object, e As ButtonPressedEventArgs)
        Dim loadingHandle As Object = Loading.Show(Me)
        Try
            Dim id As Integer = sender.EditValue
            If id > 0 Then
                If Await eshopSliderService.Active(id) Then
                    MyMsgBox(My.Resources.eShop_Slider_ActiveSuccessfully, MsgBoxStyle.OkOnly, "", Nothing, "")
                    GetSliderList()
                Else
                    MyErrorMsgBox(My.Resources.NotSuccecfulAction, Nothing, "")
                End If
            End If
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, MethodBase.GetCurrentMethod(), ""))
        Finally
            Loading.Close(loadingHandle)
        End Try
    End Sub

    Private Async Sub DeAvtiveButton(sender As Object, e As ButtonPressedEventArgs)
        Dim loadingHandle As Object = Loading.Show(Me)
        Try
            Dim id As Integer = sender.EditValue
            If id > 0 Then
                ' Mirrors AvtiveButton, calling DeActive instead and showing its own success
                ' message before reloading the grid.
                If Await eshopSliderService.DeActive(id) Then
                    MyMsgBox(My.Resources.eShop_Slider_DeActiveSuccessfully, MsgBoxStyle.OkOnly, "", Nothing, "")
                    GetSliderList()
                Else
                    MyErrorMsgBox(My.Resources.NotSuccecfulAction, Nothing, "")
                End If
            End If
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, MethodBase.GetCurrentMethod(), ""))
        Finally
            Loading.Close(loadingHandle)
        End Try
    End Sub

End Class
