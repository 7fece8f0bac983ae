Option Strict On
Option Explicit On

Imports CommonTools
Imports System.Reflection

Module PublicFunctions

    Public Function EmailErrMsg(ex As Exception, ErrMethod As MethodBase, Optional AdditionalMsg As String = "") As String
        ' Any line that throws is skipped, so the report still returns with the rest of its text.
        On Error Resume Next
        EmailErrMsg = Now.ToString
        EmailErrMsg &= vbCrLf & "Error in ValriLin"
        EmailErrMsg &= vbCrLf & "OS Version: " &
            My.Computer.Info.OSFullName & " - " & My.Computer.Info.OSVersion
        EmailErrMsg &= vbCrLf & "App Version: " & My.Application.Info.Version.ToString
        EmailErrMsg &= vbCrLf & "Exe Path: " & Application.ExecutablePath
        ' Identifying names and the number are swapped out before the text goes into the e-mail.
        ' The connection is the program's current one, which it hands to CustomCommand at start-up.
        EmailErrMsg &= vbCrLf & "ConnectionString: " & MySqlServer.CustomCommand.R_DefaultConnection.ConnectionString().
                 Replace("elnotec", "belroro").
                 Replace("bastanuser", "belroro").
                 Replace(7943.ToString, "2000")

        EmailErrMsg &= vbCrLf & "Exeption.Function Name: " & ErrMethod.ReflectedType.FullName & "." & ErrMethod.Name
        EmailErrMsg &= vbCrLf & "Exeption.Message: " & ex.Message
        ' With no inner exception this line throws and is left out of the report.
        EmailErrMsg &= vbCrLf & "Exeption.InnerException: " & ex.InnerException.Message
        EmailErrMsg &= vbCrLf & AdditionalMsg
    End Function

End Module
