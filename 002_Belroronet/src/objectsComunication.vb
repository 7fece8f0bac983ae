Imports PelvaVel.MySqlServer

''' <summary>
''' Joins the library's events to the program: MyApplication.InitializeDllVariables attaches these.
''' </summary>
Public Module objectsComunication

    ''' <summary>
    ''' CustomCommand.SmartFill asks here for the parameters a procedure still lacks; closing the
    ''' dialog without OK cancels the command.
    ''' </summary>
    Public Sub GetParameters(ByVal Cmd As CustomCommand, ByRef Cancel As Boolean)
        Cancel = Not GetParameterValueFRM.FillParameters(Cmd)
    End Sub

    Public Sub ProgramSettingMonitor_UserSettingChaged()
        If ProgramSetting.DataBase.QueryTimeOut > 0 Then CustomCommand.R_QueryTimeOut = ProgramSetting.DataBase.QueryTimeOut
    End Sub

    ''' <summary>
    ''' No library value follows the common settings.
    ''' </summary>
    Public Sub ProgramSettingMonitor_CommonSettingChanged()
    End Sub
End Module
