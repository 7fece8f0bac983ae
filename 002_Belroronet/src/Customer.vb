' Holds one customer received from the visitor Android service, built from either a Customer
' record or a ShopUser record. Save turns the record into a new PersonAccount with contact
' details, coordinates and three phone-type entries, and stores the resulting code in
' NewAccountCode. Around the Create call, Save temporarily sets AppVar.IgnorAccountDuplicate to
' True and restores the previous value afterwards.
Imports PelvaVel
Imports Belroro.net.AccountType
Public Class Customer
    Public AccountSysCode As Integer
    Public CustomerName As String
    Public ShopTitle As String
    Public Address As String
    Public Tel As String
    Public Mobile As String
    Public GroupId1 As Integer
    Public GroupId2 As Integer
    Public CurrentPerson As PersonAccount
    Public Contact As ContactCLS
    Public NewAccountCode As Integer
    ''' <summary>
    ''' Has three slots (0 to 2), which Save fills with the phone number, the mobile number and the
    ''' postal code.
    ''' </summary>
    Public TelNo(2) As TelNosCLS
    ''' <summary>
    ''' Expected to hold two entries, latitude then longitude, and Save reads both.
    ''' </summary>
    Public LatLong() As String
    Public PostalCode As String = ""

    Public Sub New(M As VisitorAndroidService.Customer)
        AccountSysCode = M.AccountSysCode
        CustomerName = M.CustomerName
        ShopTitle = M.ShopTitle
        Address = M.Address
        Tel = M.Tel
        Mobile = M.Mobile
        GroupId1 = M.GroupId1
        GroupId2 = M.GroupId2
        ' For example, "35.7,51.4" splits into "35.7" and "51.4". If the value has no comma,
        ' LatLong(1) does not exist, and Save fails when it converts the longitude.
        LatLong = M.LatLang.Split(",")
    End Sub

    Public Sub New(DR As VisitorAndroidService.ShopUser)
        AccountSysCode = DR.ShopUserId
        CustomerName = DR.Fullname
        ShopTitle = ""
        Address = DR.AddressText
        Tel = DR.TelNo
        Mobile = DR.Mobile
        PostalCode = DR.PostalCode
        ' ShopUser supplies no coordinates, so the customer is saved at latitude 0 and longitude
        ' 0.
        Dim LL = "0,0"
        LatLong = LL.Split(",")
    End Sub

    Public Sub Save()
        ' Keeps the caller's setting so that Finally can put it back whether Create succeeds or
        ' throws.
        Dim tempsave = AppVar.IgnorAccountDuplicate
        Try
            CurrentPerson = New PersonAccount
            Contact = New ContactCLS(0, True)
            Contact.Address = Address
            Contact.Company = ShopTitle
            Contact.Name = CustomerName
            Contact.TelegramID = ""
            Contact.TelegramMobile = ""
            ' These strings are parsed with the invariant culture's number format.
            Contact.Latitude = Convert.ToDecimal(LatLong(0), System.Globalization.CultureInfo.InvariantCulture)
            Contact.Longitude = Convert.ToDecimal(LatLong(1), System.Globalization.CultureInfo.InvariantCulture)

            Dim T As New TelNosCLS
            T.Item = Tel
            T.Title = ""
            T.KindCode = TelTypeCLS.TelTypeEnum.Tel
            TelNo(0) = T

            T = New TelNosCLS
            T.Item = Mobile
            T.Title = ""
            T.KindCode = TelTypeCLS.TelTypeEnum.Mobile
            TelNo(1) = T

            T = New TelNosCLS
            T.Item = PostalCode
            T.Title = ""
            T.KindCode = TelTypeCLS.TelTypeEnum.ZipCode
            TelNo(2) = T


            Contact.NoItems = TelNo


            CurrentPerson.Comment = ""
            CurrentPerson.OutSidePerson = False
            CurrentPerson.ContactInfo = Contact
            CurrentPerson.CreditLimit = 0
            CurrentPerson.GroupId1 = NullFilter(GroupId1, 0)
            CurrentPerson.GroupId2 = NullFilter(GroupId2, 0)
            CurrentPerson.PersonKind = 0
            CurrentPerson.Commercial = 0
            CurrentPerson.CustomerKind = 0
            CurrentPerson.ShippComment = ""
            CurrentPerson.Credit = 0
            CurrentPerson.Resumes = ""
            CurrentPerson.ShopName = ShopTitle
            CurrentPerson.Introducer = ""
            CurrentPerson.SalePriceNo = 0
            CurrentPerson.SecureLevel = 0
            CurrentPerson.Title = CustomerName
            ' The flag is raised only for the duration of Create and is restored in Finally.
            AppVar.IgnorAccountDuplicate = True
            CurrentPerson.Create()
            ' If any earlier step throws, this line is skipped and NewAccountCode keeps its
            ' previous value, which is 0 for a new instance.
            NewAccountCode = CurrentPerson.AccountCode
        Catch ex As Exception
            ' Errors are shown to the user and are not rethrown, so callers of Save see no
            ' exception.
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
        Finally
            AppVar.IgnorAccountDuplicate = tempsave
        End Try
    End Sub
End Class
