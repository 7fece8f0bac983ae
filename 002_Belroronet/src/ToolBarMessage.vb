''' <summary>
''' Relays toolbar messages through shared events: each Show or Hide method only raises its matching
''' event, so nothing is shown unless a handler has subscribed. MsgEnum picks a predefined saving or
''' waiting message, and ShowInfoMessage passes Append, which is True by default.
''' </summary>
Public Class ToolBarMessage

    Public Shared Event ShowPreMsg(ByVal MsgType As MsgEnum)
    Public Shared Event ShowCustomMsg(ByVal Msg As String)
    Public Shared Event HideMsg()
    Public Shared Event ShowInfoMsg(Msg As String, Append As Boolean)

    Public Shared Sub ShowCustomMessage(Msg As String)
        RaiseEvent ShowCustomMsg(Msg)
    End Sub

    Public Enum MsgEnum
        SavingMsg
        WaitMsg
    End Enum

    Public Shared Sub ShowPredfinedMessage(MsgType As MsgEnum)
        RaiseEvent ShowPreMsg(MsgType)
    End Sub

    Public Shared Sub HideToolBarMsg()
        RaiseEvent HideMsg()
    End Sub

    Public Shared Sub ShowInfoMessage(Msg As String, Optional Append As Boolean = True)
        RaiseEvent ShowInfoMsg(Msg, Append)
    End Sub


End Class
