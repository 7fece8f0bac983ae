Imports Belroro.net

''' <summary>
''' The opening balance (OpeningBalanceFrm and its lists): the totals of the opening balance rows
''' by the main account each moein is under, as OpeningBalanceCls sums them.
''' </summary>
Public Class OpeningBalanceTests

    <Fact>
    Public Sub WealthGrowsByDebitWhileDebtsAndPartnersGrowByCredit()
        Dim dt As New DataTable
        dt.Columns.Add("AccountID", GetType(Integer))
        dt.Columns.Add("Level0ID", GetType(Integer))
        dt.Columns.Add("Title", GetType(String))
        dt.Columns.Add("AmountIn", GetType(Decimal))
        dt.Columns.Add("AmountOut", GetType(Decimal))
        dt.Rows.Add(68, 1, "receivables", 500D, 200D)
        dt.Rows.Add(-100, 1, "other wealth", 100D, 0D)
        dt.Rows.Add(90, 2, "payables", 50D, 250D)
        dt.Rows.Add(7, 3, "partner", 0D, 150D)
        dt.Rows.Add(8, 4, "other", 999D, 0D)
        Dim Wealth, Debts, Partners As Decimal
        Dim Result As DataTable = OpeningBalanceCls.ConfigDataTable(dt, Wealth, Debts, Partners)
        Assert.Same(dt, Result)
        Assert.Equal(400D, Wealth)
        Assert.Equal(200D, Debts)
        Assert.Equal(150D, Partners)
        ' The totalling rows are titled by the program; the others keep their own titles.
        Assert.NotEqual("receivables", CStr(dt.Rows(0)("Title")))
        Assert.NotEqual("other wealth", CStr(dt.Rows(1)("Title")))
        Assert.Equal("partner", CStr(dt.Rows(3)("Title")))
    End Sub
End Class
