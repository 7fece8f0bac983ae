Namespace VisitorAndroidService

    ' Data the visitors' Android service exchanges with the program (only the fields the program
    ' reads or sets).

    <System.Serializable(),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/BelroroWebservice.Model")>
    Public Class Company
        ''' <summary>
        ''' XmlSerializer maps each class and property by its name into the namespace set in
        ''' XmlType, so these names must match the service's own; renaming one stops that member
        ''' from being exchanged.
        ''' </summary>
        Public Property WareHouseId As String
        Public Property VisitorLimit As Integer
        ''' <summary>
        ''' Dates and coordinates in these classes travel as strings, so serialization does no Date
        ''' or number conversion on them.
        ''' </summary>
        Public Property ExpireDate As String
        Public Property Title As String
        Public Property Manager As String
        Public Property Tel As String
        Public Property ShopComment As String
        Public Property ShopAddress As String
        Public Property ShopWorkTime As String
        Public Property ShopLat As String
        Public Property ShopLong As String
        Public Property GuestRegistration As Integer
        Public Property GuestAccountSysCode As Integer
        ''' <summary>
        ''' Found only in Company; Company1 carries the image bytes themselves in ImgbyteArray
        ''' instead.
        ''' </summary>
        Public Property LogoURL As String
    End Class

    ''' <summary>
    ''' Repeats Company's fields, adds DongleCode, ImgbyteArray and PriceUnit, and has no LogoURL.
    ''' </summary>
    <System.Serializable(),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/BelroroWebservice.Model")>
    Public Class Company1
        Public Property WareHouseId As String
        Public Property DongleCode As String
        Public Property VisitorLimit As Integer
        Public Property ExpireDate As String
        Public Property Title As String
        Public Property Manager As String
        Public Property Tel As String
        Public Property ShopComment As String
        Public Property ShopAddress As String
        Public Property ShopWorkTime As String
        Public Property ShopLat As String
        Public Property ShopLong As String
        Public Property GuestRegistration As Integer
        Public Property GuestAccountSysCode As Integer
        ''' <summary>
        ''' XmlSerializer writes a Byte array as base64 text.
        ''' </summary>
        Public Property ImgbyteArray As Byte()
        Public Property PriceUnit As String
    End Class

    <System.Serializable(),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/BelroroWebservice.Model")>
    Public Class LastLatLong
        Public Property AccountSysCode As Integer
        Public Property Lat As String
        ''' <summary>
        ''' Long is a Visual Basic keyword, so the name is bracketed; the serialized element is
        ''' still named Long.
        ''' </summary>
        Public Property [Long] As String
        ''' <summary>
        ''' The time of a position comes split into a date string and separate hour and minute
        ''' integers.
        ''' </summary>
        Public Property TrackingDate As String
        Public Property TrackingHour As Integer
        Public Property TrackingMinute As Integer
    End Class

    <System.Serializable(),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/BelroroWebservice.Model")>
    Public Class Visits
        Public Property Visits_ID As Integer
        Public Property AccountSysCode As Integer
        Public Property VisitorAccountSysCode As Integer
        Public Property Visits_DateTime As String
        Public Property MiladiDate As Date
        Public Property Visits_Comment As String
        Public Property Visits_Status As Integer
        Public Property Visits_Long As String
        Public Property Visits_Lat As String
        ''' <summary>
        ''' Matches a CategoryId of the table VisitsCategory that the VisitCategory form edits.
        ''' </summary>
        Public Property CategoryId As Integer
    End Class

    <System.Serializable(),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/BelroroWebservice.Model")>
    Public Class GPSTracking
        Public Property AccountSysCode As Integer
        ''' <summary>
        ''' Date is a keyword too and is bracketed the same way as Long.
        ''' </summary>
        Public Property [Date] As String
        Public Property Hour As Integer
        Public Property Minute As Integer
        Public Property Lat As String
        Public Property [Long] As String
    End Class

    <System.Serializable(),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/BelroroWebservice.Model")>
    Public Class PersonLatLang
        Public Property AccountSysCode As Integer
        Public Property LatLang As String
    End Class

    <System.Serializable(),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/BelroroWebservice.Model")>
    Public Class InvoiceHistory
        Public Property InvoiceSerialNo As Integer
        ''' <summary>
        ''' XmlSerializer pairs a public Boolean named after a member plus "Specified" with that
        ''' member: InvoiceSerialNo is written only while this is True, and reading the element sets
        ''' it True; XmlIgnore keeps the flag itself out of the XML. Its default is False, so a new
        ''' InvoiceHistory sends no serial number until the flag is set.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property InvoiceSerialNoSpecified As Boolean
    End Class

    <System.Serializable(),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/BelroroWebservice.Model")>
    Public Class Customer
        Public Property AccountSysCode As Integer
        Public Property CustomerName As String
        Public Property ShopTitle As String
        Public Property Address As String
        Public Property Tel As String
        Public Property Mobile As String
        Public Property GroupId1 As Integer
        Public Property GroupId2 As Integer
        Public Property LatLang As String
    End Class

    <System.Serializable(),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/BelroroWebservice.Model")>
    Public Class ShopUser
        Public Property ShopUserId As Integer
        Public Property Fullname As String
        Public Property AddressText As String
        Public Property TelNo As String
        Public Property Mobile As String
        Public Property PostalCode As String
    End Class

    <System.Serializable(),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/BelroroWebservice.Model")>
    Public Class BelroroUser
        Public Property UID As Integer
        Public Property UName As String
        Public Property PhoneNo As String
        Public Property IsActive As Boolean
        Public Property AccountSysCode As Integer
        ''' <summary>
        ''' Same Specified rule as in InvoiceHistory: AccountSysCode is sent only while this is
        ''' True.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property AccountSysCodeSpecified As Boolean
        ''' <summary>
        ''' A string, separate from the Integer UID above.
        ''' </summary>
        Public Property BelroroUID As String
        Public Property StartWorkingTime As String
        Public Property EndWorkingTime As String
        Public Property GPSTrackingMinutes As Integer
        Public Property GPSTrackingMeters As Integer
        Public Property AndroidToken As String
    End Class

    <System.Serializable(),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/BelroroWebservice.Model")>
    Public Class ShopActivePerson
        Public Property AccountSysCode As Integer
        Public Property Title As String
        Public Property TelNo As String
        Public Property AndroidToken As String
    End Class

End Namespace
