Namespace BelroroServices

    ''' <summary>
    ''' The answer of SendVerificationCode; the program reads none of its members.
    ''' </summary>
    <System.Runtime.Serialization.DataContractAttribute(Name:="UltraFastSendRespone", [Namespace]:="http://schemas.datacontract.org/2004/07/BelroroAutomation.DataLayer.ViewModel")>
    Public Class UltraFastSendRespone
    End Class
End Namespace
