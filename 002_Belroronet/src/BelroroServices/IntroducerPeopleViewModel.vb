Namespace BelroroServices

    ''' <summary>
    ''' A person a customer introduces to the vendor (IntroCreate, GetIntro).
    ''' </summary>
    <System.Runtime.Serialization.DataContractAttribute(Name:="IntroducerPeopleViewModel", [Namespace]:="http://schemas.datacontract.org/2004/07/BelroroAutomation.DataLayer.ViewModel")>
    Public Class IntroducerPeopleViewModel
        ''' <summary>
        ''' The property name is the wire name, so renaming Name stops the serializer from matching
        ''' the field.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property Name As String
        ''' <summary>
        ''' The Mobile value is text, so leading zeros are kept.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property Mobile As String
        ''' <summary>
        ''' IntroducerHID is held as a string; its content is not checked here.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property IntroducerHID As String
    End Class
End Namespace
