''' <summary>
''' The ledger of a bank account (BankAccountMenus): the account's rows in AccountDocDetailForm,
''' which reuses an open ledger of the same account.
''' </summary>
Public Class BankDocDetailForm
    Public Shared Function CustomShow(ByVal AccountCode As Integer, ByVal Frm As BankDocDetailForm, Optional ByVal FromDate As String = "", Optional ByVal ToDate As String = "") As BankDocDetailForm
        AccountDocDetailForm.CustomShow(AccountCode, FromDate, ToDate)
        Return Frm
    End Function
End Class
