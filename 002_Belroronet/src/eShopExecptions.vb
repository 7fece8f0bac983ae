' Defines exception types based on CustomException; two take their message from resource strings,
' and one of those also carries an inner exception.
Imports PelvaVel.MyObjects

Public Class eShopNotValidApiExecption
    Inherits CustomException

    Public Sub New()
        MyBase.New(My.Resources.eShop_NovalidExceptionMessage)
    End Sub
End Class

Public Class eShopAddUserExecption
    Inherits CustomException

    ''' <summary>
    ''' The message is passed in by the caller rather than read from resources.
    ''' </summary>
    Public Sub New(message As String)
        MyBase.New(message)
    End Sub
End Class

Public Class eShopNotGetTokenExecption
    Inherits CustomException

    Public Sub New(ex As Exception)
        MyBase.New(My.Resources.eShop_CanNotGetTokenException, ex)
    End Sub
End Class
