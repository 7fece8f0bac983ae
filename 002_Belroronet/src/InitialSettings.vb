''' <summary>
''' Runs one-off database setup commands through CustomCommand: a stored procedure that registers
''' error messages, and a batch that enables SQL CLR.
''' </summary>
Public Class InitialSettings

    Public Shared Sub SqlErrorMessageExecute()
        Dim command As New PelvaVel.MySqlServer.CustomCommand("STPDatabaseErrorMSGRegister")
        Try
            command.Execute()
            command.Dispose()
        Catch ex As Exception
            Throw ex
        Finally
            command.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' sp_configure and RECONFIGURE go as one text batch, because the option only takes effect
    ''' after RECONFIGURE.
    ''' </summary>
    Public Shared Sub EnableSqlClr()
        Dim command As New PelvaVel.MySqlServer.CustomCommand("sp_configure 'clr enabled', 1;RECONFIGURE;", Nothing, CommandType.Text)
        Try
            command.Execute()
            command.Dispose()
        Catch ex As Exception
            Throw ex
        Finally
            command.Dispose()
        End Try
    End Sub
End Class
