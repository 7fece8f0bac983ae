''' <summary>
''' Runs each supplied rule on a data row and writes all their messages into the row's RowError,
''' each wrapped in angle brackets.
''' </summary>
Public Class TaxInvoiceRuleEngine
    Private _rules As List(Of ITaxInvoiceRule)
    Public Sub New(rules As IEnumerable(Of ITaxInvoiceRule))
        ' Copies the rules, so later changes to the passed sequence don't affect this engine.
        _rules = New List(Of ITaxInvoiceRule)
        _rules.AddRange(rules.ToList)
    End Sub
    Public Sub CheckInvoiceRules(dr As DataRow, issueId As Integer, newInvoices As List(Of TaxInvoiceModel), oldInvoice As List(Of TaxInvoiceModel))
        Dim errorList As New List(Of String)
        ' Cleared first, so a row that now passes drops errors from an earlier check.
        dr.RowError = ""
        For Each rule In _rules
            errorList.AddRange(rule.CheckInvoice(dr, issueId, newInvoices, oldInvoice))
        Next
        If errorList.Count > 0 Then
            AddError(dr, errorList)
        End If
    End Sub
    Public Sub AddError(dr As DataRow, errorList As List(Of String))
        Dim sb As New Text.StringBuilder
        For Each err As String In errorList
            ' Example: messages A and B become <A><B>.
            sb.Append("<").Append(err).Append(">")
        Next
        dr.RowError = sb.ToString
    End Sub
End Class
