Namespace BelroroServices

    ''' <summary>
    ''' One item of a program version's change list (VersionList).
    ''' </summary>
    <System.Runtime.Serialization.DataContractAttribute(Name:="UpdateViewModel", [Namespace]:="http://schemas.datacontract.org/2004/07/BelroroAutomation.DataLayer.ViewModel")>
    Public Class UpdateViewModel
        ''' <summary>
        ''' Each member travels under its property name, so renaming one breaks the exchange with
        ''' the service.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property ID As Integer
        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property Version As String
        ''' <summary>
        ''' ShamsiDate is carried as text and is not converted to a Date.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property ShamsiDate As String
        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property ItemTitle As String
        ''' <summary>
        ''' ItemComment is free text that sits alongside the ItemTitle of the same change item.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property ItemComment As String
    End Class
End Namespace
