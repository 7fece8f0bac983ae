Imports PelvaVel.MyObjects

''' <summary>
''' Thrown by DefaultGridInfo when no layout is allowed for a reference.
''' </summary>
Public Class ExcpLayoutNotFound : Inherits CustomException
    Public Sub New(S As String)
        MyBase.New(S)
    End Sub
End Class
