Imports PelvaVel.MySqlServer

''' <summary>
''' The partners and their shares (PartnersFrm) as the closing of a fiscal year divides the profit
''' among them.
''' </summary>
Public Class PartnersCls
    ''' <summary>
    ''' The partners (AccountSysCode, StockPer …) with an Amount column, 0, for each one's part.
    ''' </summary>
    Public Shared Function PartnersList() As DataTable
        Dim Cmd As New CustomCommand("STPListPartners", Nothing, CommandType.StoredProcedure)
        Dim dt As DataTable = Cmd.Fill
        Cmd.Dispose()
        If Not dt.Columns.Contains("Amount") Then dt.Columns.Add("Amount", GetType(Decimal)).DefaultValue = 0D
        For Each R As DataRow In dt.Rows
            R("Amount") = 0D
        Next
        dt.AcceptChanges()
        Return dt
    End Function
End Class
