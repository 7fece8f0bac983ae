''' <summary>
''' The ledger of a person (PersonAccountMenus, UpAccountAccountMenus): the account's rows in
''' AccountDocDetailForm, which reuses an open ledger of the same account.
''' </summary>
Public Class PersonDocDetailForm
    Public Shared Sub CustomShow(ByVal AccountCode As Integer, ByVal FromMenu As Boolean, Optional ByVal FromDate As String = "", Optional ByVal ToDate As String = "")
        AccountDocDetailForm.CustomShow(AccountCode, FromDate, ToDate)
    End Sub
End Class
