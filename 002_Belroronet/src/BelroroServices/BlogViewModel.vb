Namespace BelroroServices

    ''' <summary>
    ''' One blog post of the home page tiles (GetActiveBlogList).
    ''' </summary>
    <System.Runtime.Serialization.DataContractAttribute(Name:="BlogViewModel", [Namespace]:="http://schemas.datacontract.org/2004/07/BelroroAutomation.DataLayer.ViewModel")>
    Public Class BlogViewModel
        ''' <summary>
        ''' A DataMember without a Name travels under its property name, so renaming ID breaks
        ''' matching with the service.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property ID As Integer
        ''' <summary>
        ''' The Title is carried as plain text, exactly as the service sends it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property Title As String
        ''' <summary>
        ''' The Link is held as a string and is not parsed here.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property Link As String
    End Class
End Namespace
