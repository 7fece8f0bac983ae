Imports Belroro.net

''' <summary>
''' Tax invoices (Moadian): the rules that decide which selected invoices may be prepared for the
''' tax authority, run through the program's rule engine as TaxInvoiceService does.
''' </summary>
Public Class TaxTests

    Private Shared Function Engine() As TaxInvoiceRuleEngine
        Return New TaxInvoiceRuleEngine(New ITaxInvoiceRule() {New DuplicateRule, New FromSaleRule, New CancellationRule, New CorreciveRule, New ReturnInvoiceRule})
    End Function

    Private Shared Function InvoiceRow(serialNo As Integer, type As Integer) As DataRow
        Dim dt As New DataTable
        dt.Columns.Add("InvoiceSerialNo", GetType(Integer))
        dt.Columns.Add("Type", GetType(Integer))
        Return dt.Rows.Add(serialNo, type)
    End Function

    Private Shared Function Invoice(serialNo As Integer, issueId As Integer, status As Integer) As TaxInvoiceModel
        Return New TaxInvoiceModel With {.InvoiceSerialNo = serialNo, .InvoiceIssueId = issueId, .InvoiceStatus = status}
    End Function

    ''' <summary>Number of messages the engine put on the row, each written as &lt;message&gt;.</summary>
    Private Shared Function ErrorCount(dr As DataRow) As Integer
        Return dr.RowError.Count(Function(c) c = "<"c)
    End Function

    <Fact>
    Public Sub OriginalSaleInvoicePassesOnceAndIsThenADuplicate()
        Dim dr = InvoiceRow(100, 1)
        Dim newOnes = New List(Of TaxInvoiceModel) From {Invoice(100, 1, 1)}
        Engine().CheckInvoiceRules(dr, 1, newOnes, New List(Of TaxInvoiceModel))
        Assert.False(dr.HasErrors)

        Engine().CheckInvoiceRules(dr, 1, newOnes, New List(Of TaxInvoiceModel) From {Invoice(100, 1, 4)})
        Assert.Equal(1, ErrorCount(dr))
    End Sub

    <Fact>
    Public Sub InvoiceFromSaleIsOnlyAcceptedAsAReturn()
        Dim dr = InvoiceRow(101, 3)
        Engine().CheckInvoiceRules(dr, 1, New List(Of TaxInvoiceModel) From {Invoice(101, 1, 1)}, New List(Of TaxInvoiceModel))
        Assert.Equal(1, ErrorCount(dr))

        ' Issue 4 (return) takes the invoice from sale, but every return row gets its warning.
        Engine().CheckInvoiceRules(dr, 4, New List(Of TaxInvoiceModel) From {Invoice(101, 4, 1)}, New List(Of TaxInvoiceModel))
        Assert.Equal(1, ErrorCount(dr))
    End Sub

    <Fact>
    Public Sub CancellationNeedsEveryEarlierInvoiceConfirmed()
        Dim dr = InvoiceRow(102, 1)
        Dim newOnes = New List(Of TaxInvoiceModel) From {Invoice(102, 3, 1)}
        Engine().CheckInvoiceRules(dr, 3, newOnes, New List(Of TaxInvoiceModel) From {Invoice(102, 1, 4)})
        Assert.False(dr.HasErrors)

        Engine().CheckInvoiceRules(dr, 3, newOnes, New List(Of TaxInvoiceModel) From {Invoice(102, 1, 4), Invoice(102, 2, 2)})
        Assert.Equal(1, ErrorCount(dr))

        Engine().CheckInvoiceRules(dr, 3, newOnes, New List(Of TaxInvoiceModel))
        Assert.Equal(1, ErrorCount(dr))
    End Sub

    <Fact>
    Public Sub CorrectionNeedsAConfirmedOriginal()
        Dim dr = InvoiceRow(103, 1)
        Dim newOnes = New List(Of TaxInvoiceModel) From {Invoice(103, 2, 1)}
        Engine().CheckInvoiceRules(dr, 2, newOnes, New List(Of TaxInvoiceModel) From {Invoice(103, 1, 4), Invoice(103, 2, 4)})
        Assert.False(dr.HasErrors)

        Engine().CheckInvoiceRules(dr, 2, newOnes, New List(Of TaxInvoiceModel) From {Invoice(103, 1, 3)})
        Assert.Equal(1, ErrorCount(dr))
    End Sub
End Class
