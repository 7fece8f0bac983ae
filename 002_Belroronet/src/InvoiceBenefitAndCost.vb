''' <summary>
''' Looks up the stored cost percentage for one system code in InvoiceCostTbl and returns it as a
''' Double.
''' </summary>
Public Class InvoiceBenefitAndCost
    ''' <summary>
    ''' Returns 0 when no row matches or when the read fails.
    ''' </summary>
    Public Shared Function GetPercent(ByVal syscode As Integer) As Double
        Dim CMD As New PelvaVel.MySqlServer.CustomCommand(String.Format("select CostPersent from InvoiceCostTbl where SysCode={0}", syscode), Nothing, CommandType.Text, Nothing, False, False, 0)
        Dim dt As New DataTable
        Try
            Dim Result As Double = 0
            ' Read is called only once, so at most one row's CostPersent is used even if several
            ' rows share the SysCode.
            If CMD.Read() Then Result = CMD.Field("CostPersent")
            Return Result
        Catch ex As Exception
        Finally
            ' Runs on both the return and the exception path, so the command is always disposed.
            CMD.Dispose()
        End Try
    End Function
End Class
