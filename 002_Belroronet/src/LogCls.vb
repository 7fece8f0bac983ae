Imports PelvaVel.MySqlServer

Public Class LogCls

    Public Enum CSTLogAction
        Add
        Edit
        Delete
        UserLogin
    End Enum

    Public Shared Sub AddUserLogin()
        Dim CMD As New CustomCommand("stpCreateLog", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
        Try
            CMD.Parameters("@UserId", AppVar.CurrentUser.UID, "comment", ValuesToString(My.Resources.DataLog_UserLogin, AppVar.CurrentUser.UName), "Action", LogCls.CSTLogAction.UserLogin, "Source", My.Resources.DataLogSource_User)
            CMD.Execute(True)
        Finally
            CMD.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' DL is late-bound: it must expose LogComment and LogSource, or the call fails at run time.
    ''' The log command is created with CurrentCmd passed in.
    ''' </summary>
    Public Shared Sub AddToDataLog(ByVal DL As Object, ByVal CurrentCmd As CustomCommand, Optional ByVal LogAction As CSTLogAction = CSTLogAction.Add)
        Dim CMD As New CustomCommand("stpCreateLog", Nothing, CommandType.StoredProcedure, CurrentCmd, False, False, 0)

        Try
            CMD.Parameters("@UserId", AppVar.CurrentUser.UID, "comment", DL.LogComment, "Action", LogAction, "Source", DL.LogSource)
            CMD.Execute(True)
        Finally
            CMD.Dispose()
        End Try
    End Sub
    Public Shared Function ValuesToString(ByVal ParamArray Value_Name() As Object) As String
        Dim ret As String = ""
        Dim I As Int32
        For I = 0 To Value_Name.GetUpperBound(0) Step 2
            ret &= Value_Name(I).ToString & ":" & Value_Name(I + 1).ToString & "*/"
        Next
        Return ret
    End Function

End Class
