Imports PelvaVel.MySqlServer

Partial Public Class UsermanagerCls

    ''' <summary>
    ''' Deletes the user with this UID (AndroidUserForm takes back a visitor user the visitors'
    ''' service refused).
    ''' </summary>
    Public Shared Sub RemoveUser(UID As Integer)
        Using cmd As New CustomCommand("DELETE FROM Users WHERE UID = @UID", Nothing, CommandType.Text)
            cmd.Parameters("@UID", UID)
            cmd.Execute()
        End Using
    End Sub
End Class
