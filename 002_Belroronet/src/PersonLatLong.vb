' Applies a coordinate pair received from the visitor Android service to an existing person. Save
' loads the PersonAccount by AccountSysCode. If the person already has contact info, the TelBook
' row is updated directly with SQL. Otherwise a new contact carrying the coordinates is attached
' and saved through Person.Edit.
Imports PelvaVel
Imports PelvaVel.MySqlServer
Imports Belroro.net.AccountType
Imports System.Globalization
Public Class PersonLatLong
    Public AccountSysCode As Integer
    Public LatLong As String

    Public Sub New(M As VisitorAndroidService.PersonLatLang)
        AccountSysCode = M.AccountSysCode
        LatLong = M.LatLang
    End Sub

    Public Sub Save()
        Try
            Dim Person As New PersonAccount(AccountSysCode, 0L, False)
            ' Expects "latitude,longitude". A value without a comma makes LL(1) fail, and the
            ' error is reported by the handler below.
            Dim LL() As String = LatLong.Split(","c)
            If Person.ContactInfo IsNot Nothing Then
                ' The strings are parsed and then formatted back with the invariant culture, so
                ' the SQL always uses '.' as the decimal separator. For example, 35.7 is written
                ' as 35.7, not as 35,7 under a locale that uses commas.
                Dim Cmd As New CustomCommand(String.Format(CultureInfo.InvariantCulture, "UPDATE TelBook set Latitude={0},Longitude={1} where ID={2}", Convert.ToDecimal(LL(0), CultureInfo.InvariantCulture), Convert.ToDecimal(LL(1), CultureInfo.InvariantCulture), Person.ContactInfo.ContactID), Nothing, CommandType.Text, Nothing, False, False, 0)
                Cmd.Execute(False)
            Else
                Dim NewContact As New ContactCLS(0, True)
                NewContact.Name = Person.Title
                NewContact.Company = Person.ShopName
                NewContact.City = 0
                NewContact.Ostan = 0
                NewContact.TelegramID = ""
                NewContact.TelegramMobile = ""
                NewContact.OwnerUserID = 0
                NewContact.Comment = ""
                NewContact.Zone = 0
                NewContact.Address = ""
                NewContact.Latitude = Convert.ToDecimal(LL(0), CultureInfo.InvariantCulture)
                NewContact.Longitude = Convert.ToDecimal(LL(1), CultureInfo.InvariantCulture)
                Person.ContactInfo = NewContact
                Person.Edit()
            End If
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub
End Class
