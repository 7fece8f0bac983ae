Imports System.Runtime.CompilerServices

''' <summary>
''' The library's message boxes: plain messages, errors (from a text or an exception), a list of
''' messages, and the Dev_ boxes that answer with a DialogResult.
''' </summary>
Public Module MyMsg

    ''' <summary>Title used when a box is given none.</summary>
    Public Property R_DefaultTitle As String = ""

    Private Function TitleOrDefault(Title As String) As String
        If String.IsNullOrEmpty(Title) Then Return R_DefaultTitle
        Return Title
    End Function

    Private Function JoinText(Message As String, ExtendedMessage As String) As String
        If String.IsNullOrEmpty(ExtendedMessage) Then Return Message
        Return Message & vbCrLf & vbCrLf & ExtendedMessage
    End Function

    ''' <summary>
    ''' Shows Message (and ExtendedMessage under it) with the given buttons and returns the answer.
    ''' FooterText, when given, is shown last.
    ''' </summary>
    Public Function MyMsgBox(ByVal Message As String, Optional ByVal Buttons As MsgBoxStyle = MsgBoxStyle.OkOnly, Optional ByVal ExtendedMessage As String = "", Optional ByVal Title As String = Nothing, Optional ByVal FooterText As String = "") As MsgBoxResult
        Return MsgBox(JoinText(JoinText(Message, ExtendedMessage), FooterText), Buttons, TitleOrDefault(Title))
    End Function

    ''' <summary>
    ''' Shows an error text, with ExtendedMessage under it; the error report text (email)
    ''' goes to the trace log.
    ''' </summary>
    Public Sub MyErrorMsgBox(ByVal Message As String, Optional ByVal ExtendedMessage As String = "", Optional ByVal email As String = "")
        If Not String.IsNullOrEmpty(email) Then Trace.TraceError(email)
        MsgBox(JoinText(Message, ExtendedMessage), MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, R_DefaultTitle)
    End Sub

    ''' <summary>
    ''' Shows an exception. A NullException or UserCanceledException is a silent abort (whatever
    ''' had to be said was said before it was thrown), so nothing is shown. Any other exception's
    ''' message is shown under ErrMsg, with its inner exceptions' when ShowDetail is set. The error
    ''' report text (email) goes to the trace log.
    ''' </summary>
    <Extension()>
    Public Sub MyErrorMsgBox(ByVal ex As Exception, Optional ByVal ErrMsg As String = "", Optional ByVal ShowDetail As Boolean = False, Optional ByVal email As String = "")
        If ex Is Nothing Then Exit Sub
        If TypeOf ex Is MyObjects.NullException OrElse TypeOf ex Is MyObjects.UserCanceledException Then Exit Sub
        Dim Text As String = ex.Message
        If ShowDetail Then
            Dim Inner As Exception = ex.InnerException
            Do While Inner IsNot Nothing
                Text &= vbCrLf & Inner.Message
                Inner = Inner.InnerException
            Loop
        End If
        If Not String.IsNullOrEmpty(ErrMsg) Then Text = ErrMsg & vbCrLf & vbCrLf & Text
        If Not String.IsNullOrEmpty(email) Then Trace.TraceError(email)
        MsgBox(Text, MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, R_DefaultTitle)
    End Sub

    ''' <summary>Shows Message followed by every item of Items, one a line.</summary>
    Public Sub MyInfoBox(ByVal Message As String, ByVal Items As Collection, Optional ByVal Title As String = Nothing)
        Dim Text As New System.Text.StringBuilder(Message)
        If Items IsNot Nothing Then
            For Each Item As Object In Items
                Text.AppendLine()
                Text.Append(CStr(Item))
            Next
        End If
        MsgBox(Text.ToString, MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, TitleOrDefault(Title))
    End Sub

    Public Function Dev_Error(ByVal Message As String, ByVal Title As String) As DialogResult
        Return MessageBox.Show(Message, TitleOrDefault(Title), MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Function

    Public Function Dev_Info(ByVal Message As String, ByVal Title As String) As DialogResult
        Return MessageBox.Show(Message, TitleOrDefault(Title), MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Function

    Public Function Dev_Warning(ByVal Message As String, ByVal Title As String) As DialogResult
        Return MessageBox.Show(Message, TitleOrDefault(Title), MessageBoxButtons.OK, MessageBoxIcon.Warning)
    End Function

    ''' <summary>Asks a Yes/No question; No is the default button.</summary>
    Public Function Dev_Question(ByVal Message As String, ByVal Title As String) As DialogResult
        Return MessageBox.Show(Message, TitleOrDefault(Title), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
    End Function

End Module
