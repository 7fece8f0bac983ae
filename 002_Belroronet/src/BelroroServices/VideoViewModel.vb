Namespace BelroroServices

    ''' <summary>
    ''' One training video of the home page list (GetVideoTrainingList).
    ''' </summary>
    <System.Runtime.Serialization.DataContractAttribute(Name:="VideoViewModel", [Namespace]:="http://schemas.datacontract.org/2004/07/BelroroAutomation.DataLayer.ViewModel")>
    Public Class VideoViewModel
        ''' <summary>
        ''' Each DataMember here is serialized under its own property name, inside the data contract
        ''' named VideoViewModel and the namespace given above. Renaming a property or that
        ''' namespace changes what the serializer reads and writes.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property ID As Integer
        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property Sort As Integer
        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property Title As String
        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property Comment As String
        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property Category As String
        ''' <summary>
        ''' RegisterDate travels as plain text, not as a Date, so the serializer passes it on as it
        ''' is.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property RegisterDate As String
        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property Link As String
        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property IsNew As Boolean
    End Class
End Namespace
