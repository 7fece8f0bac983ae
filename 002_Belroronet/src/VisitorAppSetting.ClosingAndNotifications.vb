' Handles closing, toast notifications and the two "mark all for sending" buttons of the visitor
' app settings form. On close, it saves the window bounds and each auto-update checkbox and
' interval as user settings, then disposes the location, invoice and GPS timers.
' CreateNotification builds a toast and shows it through AndroidFormNotification, ignoring any
' error. The buttons call the stock and person routines and confirm success only when no exception
' occurs.
Imports Belroro.net.DataProvider
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraGrid
Imports DevExpress.XtraBars.ToastNotifications
Imports PelvaVel
Imports PelvaVel.MySqlServer
Imports PelvaVel.MyTools

Imports Belroro.net.DataEntry.AppMember
Imports Belroro.net.ERP
Imports Belroro.net.VisitorAndroidService
Partial Class VisitorAppSetting
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub VisitorAppSetting_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Keys are built with no separator between the form name and the control name. For a form
        ' named VisitorAppSetting, this gives "Interface.VisitorAppSettingAutoStockUpdateCHK".
        Dim FormName = Me.Name

        SetFormBounds(Me, FormName)

        MySetting.SqlSaveSetting("Interface." & FormName & "AutoDownloadInvoiceAndPersonCHK", AutoDownloadInvoiceAndPersonCHK.Checked, MySetting.SettingType.User)
        MySetting.SqlSaveSetting("Interface." & FormName & "AutoUpdateGPSTrackingCHK", AutoUpdateGPSTrackingCHK.Checked, MySetting.SettingType.User)
        MySetting.SqlSaveSetting("Interface." & FormName & "AutoUpdateLocationCHK", AutoUpdateLocationCHK.Checked, MySetting.SettingType.User)
        MySetting.SqlSaveSetting("Interface." & FormName & "AutoStockUpdateCHK", AutoStockUpdateCHK.Checked, MySetting.SettingType.User)
        MySetting.SqlSaveSetting("Interface." & FormName & "AutoPersonUpdateCHK", AutoPersonUpdateCHK.Checked, MySetting.SettingType.User)
        ' The interval editors are saved through EditValue, so whatever value the editor holds is
        ' stored as is.
        MySetting.SqlSaveSetting("Interface." & FormName & "AutoPersonUpdateTimer", AutoPersonUpdateTimer.EditValue, MySetting.SettingType.User)
        MySetting.SqlSaveSetting("Interface." & FormName & "AutoStockUpdateTimer", AutoStockUpdateTimer.EditValue, MySetting.SettingType.User)

        MySetting.SqlSaveSetting("Interface." & FormName & "InvoiceDownLoadTimeBox", InvoiceDownLoadTimeBox.EditValue, MySetting.SettingType.User)
        MySetting.SqlSaveSetting("Interface." & FormName & "UpdateGPSTimeBox", UpdateGPSTimeBox.EditValue, MySetting.SettingType.User)
        MySetting.SqlSaveSetting("Interface." & FormName & "UpdateLocationTimeBox", UpdateLocationTimeBox.EditValue, MySetting.SettingType.User)

        ' The timers are disposed only after every setting is saved, so they stop once the form
        ' has closed.
        LocationTimer.Dispose()
        InvoiceTimer.Dispose()
        GPSTimer.Dispose()
    End Sub


    ''' <summary>
    ''' ID is assigned to the toast's ID, and Hedaer becomes the toast header shown above Body.
    ''' </summary>
    Private Sub CreateNotification(ID As String, Hedaer As String, Body As String)
        Try
            Dim NID As String = ID
            Dim ToastNotification1 As ToastNotification = New ToastNotification()
            ToastNotification1.AppLogoImage = My.Resources._new
            ToastNotification1.ID = NID
            ToastNotification1.Header = Hedaer
            ToastNotification1.Body = Body
            ' ImageAndText02 displays the application logo next to the header and body text.
            ToastNotification1.Template = ToastNotificationTemplate.ImageAndText02
            AndroidFormNotification.ShowNotification(ToastNotification1)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnSetForSendAllGoods_Click(sender As Object, e As EventArgs) Handles btnSetForSendAllGoods.Click
        Try
            ' The success message is reached only if this call returns without throwing. Otherwise
            ' the error is shown instead.
            Stock_SetAsUpdateAllGoods()
            MyMsgBox(My.Resources.SuccecfulAction, MsgBoxStyle.OkOnly, "", Nothing, "")
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub

    Private Sub btnSetForSendAllPerson_Click(sender As Object, e As EventArgs) Handles btnSetForSendAllPerson.Click
        Try
            ' As with the goods button, success is reported only when no exception is raised.
            Person_SetAsUpdateAllPerson()
            MyMsgBox(My.Resources.SuccecfulAction, MsgBoxStyle.OkOnly, "", Nothing, "")
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub

End Class
