' Holds a JSON reply about a transaction: its id, dedicated credit for it and in total, whether
' credit is used, a message and the invoice amount.
Imports Newtonsoft.Json

Public Class ManiBonResponse

    <JsonProperty("TransactionId", NullValueHandling:=NullValueHandling.Ignore)>
    Public Property transactionId As Integer

    <JsonProperty("TransactionDedicatedCredit", NullValueHandling:=NullValueHandling.Ignore)>
    Public Property transactionDedicatedCredit As Decimal

    <JsonProperty("TotalDedicatedCredit", NullValueHandling:=NullValueHandling.Ignore)>
    Public Property totalDedicatedCredit As Decimal

    Public Property UseCredit As Boolean

    Public Property ResMessage As String

    Public Property InvoiceAmount As Decimal
End Class
