Namespace VisitorAndroidService

    ''' <summary>
    ''' A person's document row as the visitors' Android service takes it (PersonDocDetail_Delete):
    ''' the row's code and its account. A value that is not Specified is left out of the request.
    ''' </summary>
    <System.Serializable(),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/BelroroWebservice.Model")>
    Public Class PersonDocDetail
        Public Property SysCode As Integer
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property SysCodeSpecified As Boolean
        Public Property Fk_AccountSyscode As Integer
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property Fk_AccountSyscodeSpecified As Boolean
    End Class
End Namespace
