' Backs the Android-user, notification and shop-settings parts of this settings form. User buttons
' open AndroidUserForm with values taken from the focused GridView1 row, then reload the grid
' through GetUserAndroid. The notification buttons join the AndroidToken values of the selected
' rows and send them to the MS service in one call. SetCompanyData loads the company record into
' CompanySetting and fills the controls, the map marker and the warehouse checks.
' SaveSettingBTN_Click reads the same controls back, along with the Latitude and Longitude fields
' that a map double-click updates. Option Compare Text makes the string comparisons here
' case-insensitive.
Option Compare Text
Imports GMap.NET
Imports GMap.NET.MapProviders
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports PelvaVel.myTools.DataTools
Imports System.IO

Partial Public Class VisitorAppSetting
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' A new user is opened with no Users object and default values: hours 08:00 to 17:00, and 3
    ''' and 10 in the positions where the edit call passes GpsMin and GpsMeter.
    ''' </summary>
    Private Sub NewUserBTN_Click(sender As Object, e As EventArgs) Handles NewUserBTN.Click
        Dim u As UsermanagerCls.Users = Nothing
        AndroidUserForm.CustomShow(u, "", 0, 0, "08:00", "17:00", 3, 10, "")

        ' The grid is reloaded once CustomShow returns, so changes made in the user form show up.
        GetUserAndroid()

    End Sub
    Private Sub EditUserBTN_Click(sender As Object, e As EventArgs) Handles EditUserBTN.Click
        ' The grid holds BelroroUID encrypted, so it is decrypted before converting to Integer.
        Dim BelroroUserID As Integer = Convert.ToInt32(Encryption.Decrypt(GridView1.GetFocusedRowCellValue("BelroroUID"), Encryption.EncryptionKey))
        Dim Phone As String = GridView1.GetFocusedRowCellValue("PhoneNo")
        Dim VisitorCOde As String = GridView1.GetFocusedRowCellValue("AccountSysCode")
        ' The UID column is the key passed to UsermanagerCls.GetUser; the other columns are handed
        ' to the form as they are.
        Dim VisitorSysCode As Integer = Convert.ToInt32(GridView1.GetFocusedRowCellValue("UID"))
        Dim Start As String = GridView1.GetFocusedRowCellValue("StartWorkingTime")
        Dim endWorking As String = GridView1.GetFocusedRowCellValue("EndWorkingTime")
        Dim GpsMin As Integer = Convert.ToInt32(GridView1.GetFocusedRowCellValue("GPSTrackingMinutes"))
        Dim GpsMeter As Integer = Convert.ToInt32(GridView1.GetFocusedRowCellValue("GPSTrackingMeters"))
        Dim Token As String = GridView1.GetFocusedRowCellValue("AndroidToken")
        Dim u As UsermanagerCls.Users = UsermanagerCls.GetUser(VisitorSysCode, "")
        ' Arguments follow the same order as the call in NewUserBTN_Click, with the focused row's
        ' values in place of the defaults.
        AndroidUserForm.CustomShow(u, Phone, VisitorCOde, BelroroUserID, Start, endWorking, GpsMin, GpsMeter, Token)

        GetUserAndroid()
    End Sub
    Private Sub DeleteUserBTN_Click(sender As Object, e As EventArgs) Handles DeleteUserBTN.Click
        ' The message names the user in UName, and DefaultButton2 makes No the default. Any answer
        ' other than Yes leaves the user in place.
        If PelvaVel.MyMsg.MyMsgBox(String.Format(My.Resources.AyaKarbarHazfShavad, GridView1.GetFocusedRowCellValue("UName")), MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, Text, Nothing, "") <> MsgBoxResult.Yes Then Return
        ' The user is deleted by phone number together with DongleCode, not by UID.
        MS.BelroroUser_Delete(GridView1.GetFocusedRowCellValue("PhoneNo"), DongleCode)
        GetUserAndroid()
    End Sub
    ''' <summary>
    ''' ارسال اطلاع رسانی به برنامه ادمین موبایل مشتریان
    ''' </summary>
    Private Sub SendNotificationBTN_Click(sender As Object, e As EventArgs) Handles SendNotificationBTN.Click
        ' Sending needs at least one selected row and a non-empty title and message; otherwise
        ' nothing happens and no message is shown.
        If GridView1.SelectedRowsCount = 0 Then Exit Sub
        If NullFilter(TitleNotificationTXT.EditValue, "") = "" Then Exit Sub
        If NullFilter(MsgNotification.EditValue, "") = "" Then Exit Sub
        Dim Token As String = ""
        Try
            ' Builds one comma-separated token string from the selected rows. For example, tokens
            ' a, null and c become "a,,c", because a null token still takes its place as an empty
            ' string.
            For i As Integer = 0 To GridView1.GetSelectedRows.GetUpperBound(0)
                If i = 0 Then
                    Token = NullFilter(GridView1.GetRowCellValue(GridView1.GetSelectedRows(i), "AndroidToken"), "")
                Else
                    Token = Token + "," + NullFilter(GridView1.GetRowCellValue(GridView1.GetSelectedRows(i), "AndroidToken"), "")
                End If
            Next
            ' All recipients go in a single service call. An exception while building or sending
            ' goes to the catch, and the success message is skipped.
            MS.SendNotification(Token, TitleNotificationTXT.EditValue, MsgNotification.EditValue)
            PelvaVel.MyMsg.MyMsgBox(My.Resources.SuccecfulAction, MsgBoxStyle.OkOnly, "", Nothing, "")
        Catch ex As Exception
            PelvaVel.MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub
    ''' <summary>
    ''' Binds the shop user grid to the active shop persons for this DongleCode; a failure is shown
    ''' as an error and the grid keeps its old data.
    ''' </summary>
    Public Sub GetShopUser()
        Try
            ShopUserGrid.DataSource = MS.Shop_ActivePersons(DongleCode)
        Catch ex As Exception
            PelvaVel.MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub
    ''' <summary>
    ''' Works like SendNotificationBTN_Click, but uses ShopUserView, the shop title and message
    ''' boxes, and MS.Shop_SendNotification.
    ''' </summary>
    Private Sub SendShopNotificationBTN_Click(sender As Object, e As EventArgs) Handles SendShopNotificationBTN.Click
        If ShopUserView.SelectedRowsCount = 0 Then Exit Sub
        If NullFilter(ShopTitleNotificationBox.EditValue, "") = "" Then Exit Sub
        If NullFilter(ShopMsgNotification.EditValue, "") = "" Then Exit Sub

        Dim Token As String = ""
        Try
            For i As Integer = 0 To ShopUserView.GetSelectedRows.GetUpperBound(0)
                If i = 0 Then
                    Token = NullFilter(ShopUserView.GetRowCellValue(ShopUserView.GetSelectedRows(i), "AndroidToken"), "")
                Else
                    Token = Token + "," + NullFilter(ShopUserView.GetRowCellValue(ShopUserView.GetSelectedRows(i), "AndroidToken"), "")
                End If
            Next
            MS.Shop_SendNotification(Token, ShopTitleNotificationBox.EditValue, ShopMsgNotification.EditValue)
            PelvaVel.MyMsg.MyMsgBox(My.Resources.SuccecfulAction, MsgBoxStyle.OkOnly, "", Nothing, "")
        Catch ex As Exception
            PelvaVel.MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub
    Private Sub SetAccountCmb()
        Try
            Dim Field As String = ""
            ' The program setting picks the field passed to the lookup customizer, with "1"
            ' (Title) as the default. A value outside 0 to 2 leaves Field empty.
            Select Case Convert.ToInt32(PelvaVel.MySetting.SqlGetSetting("Program.Invoice.SelectPersonCheckOPt", "1", PelvaVel.MySetting.SettingType.Program, Nothing))
                Case 0 'Sys code
                    Field = "AccountSysCode"
                Case 1 'title
                    Field = "Title"
                Case 2 'code
                    Field = "Code"
            End Select

            'accounts
            AccountsCmb.Properties.DataSource = PersonAccount.AccountsList(False)
            ' The lookup shows Title but holds AccountSysCode as its value, and AccountCode reads
            ' and writes that value.
            AccountsCmb.Properties.DisplayMember = "Title"
            AccountsCmb.Properties.ValueMember = "AccountSysCode"

            Dim gridcustomizer As Customizer.GridLookUpEditCustomizer = New Customizer.GridLookUpEditCustomizer(AccountsCmb, Field, False)
            ' A saved grid layout is loaded by name before the default settings are applied.
            gridcustomizer.LoadLayout("FactorAccountCMBLoockupGrid")
            gridcustomizer.SetDefaultSettings()
        Catch ex As Exception
            PelvaVel.MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub
    ''' <summary>
    ''' CloseUp stores the popup width and Popup restores it, so a width the user resizes is kept
    ''' between openings of the lookup.
    ''' </summary>
    Private Sub AccountsCmb_CloseUp(sender As Object, e As DevExpress.XtraEditors.Controls.CloseUpEventArgs) Handles AccountsCmb.CloseUp
        Dim ipopupControl As DevExpress.Utils.Win.IPopupControl = CType(sender, DevExpress.Utils.Win.IPopupControl)
        Dim PopupGrid As DevExpress.XtraEditors.Popup.PopupGridLookUpEditForm = CType(ipopupControl.PopupWindow, DevExpress.XtraEditors.Popup.PopupGridLookUpEditForm)
        AccountCmbPopupWidth = PopupGrid.Width
    End Sub
    Private Sub AccountsCmb_Popup(sender As Object, e As EventArgs) Handles AccountsCmb.Popup
        Dim ipopupControl As DevExpress.Utils.Win.IPopupControl = CType(sender, DevExpress.Utils.Win.IPopupControl)
        Dim PopupGrid As DevExpress.XtraEditors.Popup.PopupGridLookUpEditForm = CType(ipopupControl.PopupWindow, DevExpress.XtraEditors.Popup.PopupGridLookUpEditForm)
        PopupGrid.Width = AccountCmbPopupWidth
    End Sub
    Private Sub AccountCMB_KeyUp(sender As Object, e As KeyEventArgs) Handles AccountsCmb.KeyUp
        ' Ctrl+Delete clears the account by going through the AccountCode setter with 0.
        If (e.KeyCode = Keys.Delete And e.Modifiers = Keys.Control) Then
            AccountCode = 0
        End If
    End Sub
    ''' <summary>
    ''' The getter prefers the focused row of the lookup view. With no focused row, it returns
    ''' EditValue only when that is an Integer above 0, so EditValue 5 gives 5 while "5" or -1 gives
    ''' 0. The setter focuses and selects the row with a matching AccountSysCode for values above 0,
    ''' and clears the editor for 0 or less.
    ''' </summary>
    Public Property AccountCode As Integer
        Get
            If AccountsCmb.Properties.View.FocusedRowHandle >= 0 Then
                Return AccountsCmb.Properties.View.GetFocusedRowCellValue("AccountSysCode")
            Else
                If TypeOf (AccountsCmb.EditValue) Is Integer Then
                    If AccountsCmb.EditValue > 0 Then
                        Return AccountsCmb.EditValue
                    End If
                Else
                    Return 0
                End If
                Return 0
            End If
        End Get
        Set(value As Integer)
            If value > 0 Then
                AccountsCmb.Properties.View.FocusedRowHandle = AccountsCmb.Properties.GetIndexByKeyValue(value)
                AccountsCmb.Properties.View.SelectRow(AccountsCmb.Properties.View.LocateByValue(0, AccountsCmb.Properties.View.Columns("AccountSysCode"), value))
                AccountsCmb.Properties.View.FocusedRowHandle = AccountsCmb.Properties.View.LocateByValue(0, AccountsCmb.Properties.View.Columns("AccountSysCode"), value)
                AccountsCmb.EditValue = value
            Else
                AccountsCmb.EditValue = Nothing
                AccountsCmb.Properties.View.FocusedRowHandle = -1
            End If
        End Set
    End Property
    Private Sub SetCompanyData()
        Try
            ' The lookup must get its data source before the AccountCode setter runs, because the
            ' setter finds rows by key in that source.
            SetAccountCmb()
            CompanySetting = MS.Company_GetData(DongleCode)
            AccountCode = CompanySetting.GuestAccountSysCode
            ManagerTXT.EditValue = CompanySetting.Manager
            ShopNameTXT.EditValue = CompanySetting.Title
            MobileTXT.EditValue = CompanySetting.Tel
            ValidDateTXT.EditValue = CompanySetting.ExpireDate
            VisitorLimitTXT.EditValue = CompanySetting.VisitorLimit
            ' The currency sign comes from the local style setting, not from the company record,
            ' and is saved back as PriceUnit.
            CurrencyTXT.EditValue = PelvaVel.MySetting.SqlGetSetting("Style.MainCurrencySign", "", PelvaVel.MySetting.SettingType.Style, "CurrencyUnit")
            ShopCommentTXT.EditValue = CompanySetting.ShopComment
            AddressShopTXT.EditValue = CompanySetting.ShopAddress
            WorkinTimeTXT.EditValue = CompanySetting.ShopWorkTime
            ' An empty coordinate string becomes 0; any other value goes through NullFilter with
            ' "0" as the fallback.
            Longitude = IIf(CompanySetting.ShopLong = "", 0, NullFilter(CompanySetting.ShopLong, "0"))
            Latitude = IIf(CompanySetting.ShopLat = "", 0, NullFilter(CompanySetting.ShopLat, "0"))
            LatitudeBox.EditValue = Latitude
            LongitudeBox.EditValue = Longitude
            Select Case CompanySetting.GuestRegistration
                Case 1
                    OnlyPersonListOPT.Checked = True
                Case 2
                    PersonAndUserGuestOPT.Checked = True
                Case 3
                    PersonAndSaveUserOPT.Checked = True
            End Select

            '====google map
            Overlay = New GMapOverlay("1")
            GMC.MapProvider = GoogleMapProvider.Instance
            ' A marker is drawn only when both coordinates are non-zero. Otherwise the map shows a
            ' fixed fallback centre at zoom 7, and the overlay is not attached until a
            ' double-click adds it.
            If Latitude <> 0 And Longitude <> 0 Then
                Dim p = New PointLatLng(Latitude, Longitude)
                Dim m = New GMarkerGoogle(p, GMarkerGoogleType.red_pushpin)
                Overlay.Markers.Add(m)

                GMC.Overlays.Add(Overlay)
                GMC.Zoom = 17
                GMC.Position = p
            Else
                GMC.Position = New PointLatLng(29.6655016, 52.3929307)
                GMC.Zoom = 7
            End If
            ' The logo loads asynchronously from its URL, so LogoImageBox.Image is empty until the
            ' load finishes.
            If CompanySetting.LogoURL <> "" Then LogoImageBox.LoadAsync(CompanySetting.LogoURL)
            'GetWarehouse
            Dim dt As DataTable = GoodCls.WareHouseList(0, False)
            If dt IsNot Nothing Then
                For Each dr As DataRow In dt.Rows
                    Dim w As New WarehouseList
                    w.SysCode = dr("SysCode")
                    w.Title = dr("Title")

                    Wlist.Add(w)
                Next
                WarehouseChkLst.DataSource = Wlist
                WarehouseChkLst.DisplayMember = "Title"
                WarehouseChkLst.ValueMember = "SysCode"
                WarehouseChkLst.ForceInitialize()
            End If
            ' WareHouseId is a comma-separated list of SysCodes, in the same format
            ' SaveSettingBTN_Click writes; "0" means none is checked.
            If CompanySetting.WareHouseId <> "0" Then
                Dim Whis As String() = CompanySetting.WareHouseId.Split(",")
                For Each wi As String In Whis
                    Try
                        ' Each id is matched against Wlist. The empty catch lets an id that cannot
                        ' be found or checked be skipped without stopping the rest.
                        Dim ix As Integer = WarehouseChkLst.FindItem(Wlist.Where(Function(ww) ww.SysCode = wi).FirstOrDefault)
                        WarehouseChkLst.SetItemChecked(ix, True)
                    Catch ex As Exception

                    End Try

                Next
            End If

        Catch ex As Exception
            PelvaVel.MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub
    ''' <summary>
    ''' convelt pic to array
    ''' </summary>
    Public Function LogoImage() As Byte()
        ' Saves the image in its own RawFormat to a memory stream and returns the bytes; with no
        ' image, Nothing is returned and sent as ImgbyteArray.
        If LogoImageBox.Image IsNot Nothing Then
            Dim imageStream As New MemoryStream()
            LogoImageBox.Image.Save(imageStream, LogoImageBox.Image.RawFormat)
            Return imageStream.ToArray()
        Else
            Return Nothing
        End If
    End Function

    Private Sub GMC_MouseClick(sender As Object, e As MouseEventArgs) Handles GMC.MouseClick
        ' A left click only shows the clicked point in the coordinate boxes. It moves no marker
        ' and does not change Latitude or Longitude, which are the values that get saved.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            LatitudeBox.EditValue = GMC.FromLocalToLatLng(e.X, e.Y).Lat.ToString
            LongitudeBox.EditValue = GMC.FromLocalToLatLng(e.X, e.Y).Lng.ToString
        End If
    End Sub

    Private Sub GMC_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles GMC.MouseDoubleClick
        ' A double-click replaces the single marker with one at the clicked point. It attaches the
        ' overlay if it is missing and stores the point in Latitude and Longitude for saving.
        Overlay.Markers.Clear()
        Dim p = New PointLatLng(GMC.FromLocalToLatLng(e.X, e.Y).Lat, GMC.FromLocalToLatLng(e.X, e.Y).Lng)
        Dim m = New GMarkerGoogle(p, GMarkerGoogleType.red_pushpin)
        Overlay.Markers.Add(m)
        If Not GMC.Overlays.Contains(Overlay) Then GMC.Overlays.Add(Overlay)
        Latitude = p.Lat
        Longitude = p.Lng
    End Sub
    Private Sub VisitCatBTN_Click(sender As Object, e As EventArgs) Handles VisitCatBTN.Click
        Dim frm As New VisitCategory
        Dim res = frm.ShowDialog
        ' Categories are uploaded only after the VisitCategory dialog returns OK, and an empty
        ' table is not sent.
        If res = DialogResult.OK Then
            Dim dt = DataProvider.VisitCategory_GetAll
            ' The table is named before it is passed to the service, because a DataTable needs a
            ' name to be serialized.
            dt.TableName = "VisitCategory"
            If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
                MS.VisitsCategory_Update(dt, DongleCode)
            End If

        End If
    End Sub
    Private Sub SaveSettingBTN_Click(sender As Object, e As EventArgs) Handles SaveSettingBTN.Click
        Try
            Dim comp As New VisitorAndroidService.Company1
            comp.DongleCode = DongleCode
            ' VisitorLimit and ExpireDate cannot be edited on this form, so they are copied
            ' unchanged from the loaded CompanySetting.
            comp.VisitorLimit = CompanySetting.VisitorLimit
            comp.ExpireDate = CompanySetting.ExpireDate
            comp.Title = ShopNameTXT.EditValue
            comp.Manager = ManagerTXT.EditValue
            comp.Tel = MobileTXT.EditValue
            comp.ShopComment = ShopCommentTXT.EditValue
            comp.ShopAddress = AddressShopTXT.EditValue
            comp.ShopWorkTime = WorkinTimeTXT.EditValue
            ' The saved coordinates come from the Latitude and Longitude fields set on load or by
            ' a double-click, not from the coordinate text boxes.
            comp.ShopLat = Latitude.ToString
            comp.ShopLong = Longitude.ToString
            ' The radio buttons map to 1, 2 and 3, the same codes SetCompanyData reads; when
            ' neither of the first two is checked, 3 is sent.
            comp.GuestRegistration = IIf(OnlyPersonListOPT.Checked, 1, IIf(PersonAndUserGuestOPT.Checked, 2, 3))
            comp.GuestAccountSysCode = AccountCode
            comp.ImgbyteArray = LogoImage()
            comp.PriceUnit = CurrencyTXT.EditValue
            ' With nothing checked, WareHouseId stays "0". Checked SysCodes 2 and 5 become "2,5".
            comp.WareHouseId = "0"
            Dim first As Boolean = True
            For Each item As WarehouseList In WarehouseChkLst.CheckedItems
                If first Then
                    comp.WareHouseId = item.SysCode.ToString
                    first = False
                Else
                    comp.WareHouseId = comp.WareHouseId & "," & item.SysCode.ToString
                End If
            Next
            MS.Company_SetData(comp)
            PelvaVel.MyMsg.MyMsgBox(My.Resources.DataSavedSuccessfully, MsgBoxStyle.OkOnly, "", Nothing, "")
        Catch ex As Exception
            PelvaVel.MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub
End Class
