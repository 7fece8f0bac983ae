Namespace BelroroServices

    ''' <summary>
    ''' One user of a lock (GetUserByLockHID); the program reads none of its members.
    ''' </summary>
    <System.Runtime.Serialization.DataContractAttribute(Name:="UnikeyService", [Namespace]:="http://schemas.datacontract.org/2004/07/BelroroAutomation.DataLayer.ViewModel")>
    Public Class UnikeyService
    End Class
End Namespace
