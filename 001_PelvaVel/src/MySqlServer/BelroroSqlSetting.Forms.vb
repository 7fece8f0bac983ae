Imports PelvaVel.MySqlServer

''' <summary>
''' The part of BelroroSqlSetting that opens the connection dialog.
''' </summary>
Partial Public Module BelroroSqlSetting
    ''' <summary>
    ''' Lets the user choose a connection (ServerSelectForm); Cancel gives LastCnn back.
    ''' </summary>
    Public Function NewConnectionSetting(ByVal LastCnn As MyConnection) As MyConnection
        Return My.Forms.ServerSelectForm.CustomShow(LastCnn)
    End Function

    Private Sub AskForConnection(ByRef Cnn As MyConnection)
        Cnn = NewConnectionSetting(Cnn)
    End Sub
End Module
