Namespace MyObjects

    ''' <summary>An error whose message is meant for the user as it stands.</summary>
    Public Class CustomException
        Inherits Exception

        Public Sub New(ByVal Message As String)
            MyBase.New(Message)
        End Sub

        Public Sub New(ByVal Message As String, ByVal InnerException As Exception)
            MyBase.New(Message, InnerException)
        End Sub
    End Class

    ''' <summary>Aborts an operation silently: the user has already been told why.</summary>
    Public Class NullException
        Inherits Exception
    End Class

    ''' <summary>Aborts an operation the user cancelled.</summary>
    Public Class UserCanceledException
        Inherits Exception
    End Class

    ''' <summary>An item of a list or combo box: a value shown by its text.</summary>
    Public Class ComboItem
        Public Property Value As Object
        Public Property DisplayText As String

        Public Sub New(ByVal Value As Object, ByVal DisplayText As String)
            Me.Value = Value
            Me.DisplayText = DisplayText
        End Sub

        Public Overrides Function ToString() As String
            Return DisplayText
        End Function
    End Class

End Namespace
