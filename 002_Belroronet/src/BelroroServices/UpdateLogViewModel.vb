Namespace BelroroServices

    ''' <summary>
    ''' A program update's log entry (CreateUpdateLog); the program sets none of its members.
    ''' </summary>
    <System.Runtime.Serialization.DataContractAttribute(Name:="UpdateLogViewModel", [Namespace]:="http://schemas.datacontract.org/2004/07/BelroroAutomation.DataLayer.ViewModel")>
    Public Class UpdateLogViewModel
    End Class
End Namespace
