Imports System.IO

''' <summary>
''' Log of the calls made to the online shop: each call's outcome is appended as one tab-separated
''' line to eShopLog.txt in the program folder.
''' </summary>
Public Class LogService
    Private Shared ReadOnly LockObj As New Object

    Public Shared Sub CreatLog(siteName As String, Optional isSuccessful As Boolean = False, Optional source As String = "", Optional action As String = "",
                               Optional requestId As String = "", Optional responseId As String = "", Optional statusCode As Integer = 0,
                               Optional statusTitle As String = "", Optional description As String = "", Optional innerMessage As String = "",
                               Optional requestData As String = "", Optional responseData As String = "")
        Try
            Dim line = String.Join(vbTab, {Date.Now.ToString("yyyy-MM-dd HH:mm:ss"), siteName, isSuccessful.ToString, source, action, requestId, responseId,
                                           statusCode.ToString, statusTitle, description, innerMessage, requestData, responseData}.Select(Function(x) If(x, "").Replace(vbCr, " ").Replace(vbLf, " ")))
            SyncLock LockObj
                File.AppendAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "eShopLog.txt"), line & Environment.NewLine)
            End SyncLock
        Catch
        End Try
    End Sub
End Class
