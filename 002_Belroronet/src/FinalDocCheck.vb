' Stops the close when the opening document does not balance. The step sums AmmountIn minus
' AmmountOut over the document's detail rows and throws a CustomException unless the sum is
' exactly zero. It forwards to its successor only when the sum is zero.
Imports PelvaVel

Public Class FinalDocCheck
    Inherits FiscalYearHandler

    Public Sub New()

    End Sub

    Public Overrides Sub Execute(fiscalYearObj As FiscalYearCls, CMD As PelvaVel.MySqlServer.CustomCommand)
        Dim remain As Decimal = GetRemain(fiscalYearObj.docCode, CMD)
        If remain <> 0 Then
            Throw New PelvaVel.MyObjects.CustomException(My.Resources.DocRemainNotZeroException)
        End If
        If successor IsNot Nothing Then
            successor.Execute(fiscalYearObj, CMD)
        End If
    End Sub

    ''' <summary>
    ''' With 500 in and 500 out the sum is 0 and the check passes, while 500 in and 300 out gives
    ''' 200 and throws. When no row is read it returns -1, which also fails the check. The command
    ''' is disposed in Finally.
    ''' </summary>
    Public Function GetRemain(docCode As Integer, currentCmd As MySqlServer.CustomCommand) As Decimal
        Dim CMD As New MySqlServer.CustomCommand("Select sum(AmmountIn-AmmountOut) as remain from DocDetailTbl where Fk_DocSysCode=@DocCode", , CommandType.Text, currentCmd)
        Try
            CMD.Parameters("DocCode", docCode)
            If CMD.Read() Then
                Return CDec(CMD.Field("remain"))
            Else
                Return -1
            End If
        Catch ex As Exception
            Throw ex
        Finally
            CMD.Dispose()
        End Try
    End Function
End Class
