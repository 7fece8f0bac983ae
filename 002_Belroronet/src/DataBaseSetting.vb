' Makes sure a fixed set of system accounts exists. CreateAccounts walks eleven account kinds in a
' fixed order. For each kind whose stored code reads as 0, which is also the default passed when
' reading, it creates an account in that category with security level 0 and a credit limit of
' AppVar.MaxDecimalValue. It then saves the new AccountCode to a long-term setting. A kind whose
' code is already non-zero is skipped, so repeated runs only create what is still absent.
Option Compare Text
Imports PelvaVel

Public Class DataBaseSetting


    ''' <summary>
    ''' Looks up an account by its Code0 value through the AccountCls constructor and returns its
    ''' AccountCode. It returns 0 only when that constructor throws EXPAccountNotFoundException; any
    ''' other exception propagates to the caller.
    ''' </summary>
    Private Function FindAccountCode0(Code0 As Integer) As Integer
        Try
            Return New AccountCls(0, Code0, False).AccountCode
        Catch ex As AccountCls.EXPAccountNotFoundException
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Shared, so it runs without an instance. Each block reads AccountCode only after Create(),
    ''' and the value saved there is what lets later runs skip that account.
    ''' </summary>
    Public Shared Sub CreateAccounts()
        Dim Acc As AccountCls

        ' The two transfer accounts are gated on AppVar.TransferInAccount and
        ' AppVar.TransferOutAccount rather than on a setting read here. Their new codes are still
        ' saved to Program.TransferIn and Program.TransferOut.
        If AppVar.TransferInAccount = 0 Then
            Acc = New AccountCls(AccountCls.CSTAcountCode0.Stock, "", False)
            Acc.Title = My.Resources.TransferInAccount
            Acc.SecureLevel = 0
            Acc.CreditLimit = AppVar.MaxDecimalValue
            Acc.Create()
            MySetting.SqlSaveSetting("Program.TransferIn", Acc.AccountCode, MySetting.SettingType.LongTerm)
        End If

        If AppVar.TransferOutAccount = 0 Then
            Acc = New AccountCls(AccountCls.CSTAcountCode0.Stock, "", False)
            Acc.Title = My.Resources.TransferOutAccount
            Acc.SecureLevel = 0
            Acc.CreditLimit = AppVar.MaxDecimalValue
            Acc.Create()
            MySetting.SqlSaveSetting("Program.TransferOut", Acc.AccountCode, MySetting.SettingType.LongTerm)
        End If

        ' From here on, each block reads its own Program. key with a default of 0 and passes the
        ' key name without that prefix as the last argument. Any stored non-zero code skips
        ' creation for that kind.
        If MySetting.SqlGetSetting("Program.CheckInAccount", 0, MySetting.SettingType.LongTerm, "CheckInAccount") = 0 Then
            Acc = New AccountCls(AccountCls.CSTAcountCode0.ChekIn, "", False)
            Acc.Title = My.Resources.CheckInAccountTitle
            Acc.SecureLevel = 0
            Acc.CreditLimit = AppVar.MaxDecimalValue
            Acc.Create()
            MySetting.SqlSaveSetting("Program.CheckInAccount", Acc.AccountCode, MySetting.SettingType.LongTerm)
        End If

        If MySetting.SqlGetSetting("Program.InvoiceSellAccountCode", 0, MySetting.SettingType.LongTerm, "InvoiceSellAccountCode") = 0 Then
            Acc = New AccountCls(AccountCls.CSTAcountCode0.InvoiceSell, "", False)
            Acc.Title = My.Resources.InvoiceSellAccountTitle
            Acc.SecureLevel = 0
            Acc.CreditLimit = AppVar.MaxDecimalValue
            Acc.Create()
            MySetting.SqlSaveSetting("Program.InvoiceSellAccountCode", Acc.AccountCode, MySetting.SettingType.LongTerm)
        End If

        If MySetting.SqlGetSetting("Program.InvoiceBuyAccountCode", 0, MySetting.SettingType.LongTerm, "InvoiceBuyAccountCode") = 0 Then
            Acc = New AccountCls(AccountCls.CSTAcountCode0.InvoiceBuy, "", False)
            Acc.Title = My.Resources.InvoiceBuyAccountTitle
            Acc.SecureLevel = 0
            Acc.CreditLimit = AppVar.MaxDecimalValue
            Acc.Create()
            MySetting.SqlSaveSetting("Program.InvoiceBuyAccountCode", Acc.AccountCode, MySetting.SettingType.LongTerm)
        End If
        If MySetting.SqlGetSetting("Program.InvoiceFromBuyAccountCode", 0, MySetting.SettingType.LongTerm, "InvoiceFromBuyAccountCode") = 0 Then
            Acc = New AccountCls(AccountCls.CSTAcountCode0.Frombuy, "", False)
            Acc.Title = My.Resources.InvoiceFromBuyAccountTitle
            Acc.SecureLevel = 0
            Acc.CreditLimit = AppVar.MaxDecimalValue
            Acc.Create()
            MySetting.SqlSaveSetting("Program.InvoiceFromBuyAccountCode", Acc.AccountCode, MySetting.SettingType.LongTerm)
        End If

        If MySetting.SqlGetSetting("Program.InvoiceFromSellAccountCode", 0, MySetting.SettingType.LongTerm, "InvoiceFromSellAccountCode") = 0 Then
            Acc = New AccountCls(AccountCls.CSTAcountCode0.FromSell, "", False)
            Acc.Title = My.Resources.InvoiceFromSellAccountTitle
            Acc.SecureLevel = 0
            Acc.CreditLimit = AppVar.MaxDecimalValue
            Acc.Create()
            MySetting.SqlSaveSetting("Program.InvoiceFromSellAccountCode", Acc.AccountCode, MySetting.SettingType.LongTerm)
        End If

        If MySetting.SqlGetSetting("Program.CheckOutAccoutCode", 0, MySetting.SettingType.LongTerm, "CheckOutAccoutCode") = 0 Then
            Acc = New AccountCls(AccountCls.CSTAcountCode0.CheckOut, "", False)
            Acc.Title = My.Resources.CheckOutAccountTitle
            Acc.SecureLevel = 0
            Acc.CreditLimit = AppVar.MaxDecimalValue
            Acc.Create()
            MySetting.SqlSaveSetting("Program.CheckOutAccoutCode", Acc.AccountCode, MySetting.SettingType.LongTerm)
        End If

        ' Keys such as Program.CheckOutAccoutCode and Program.CashAccoutCode must keep this exact
        ' spelling. Under a renamed key the read would return 0, and a second account of that kind
        ' would be created.
        If MySetting.SqlGetSetting("Program.CashAccoutCode", 0, MySetting.SettingType.LongTerm, "CashAccoutCode") = 0 Then
            Acc = New AccountCls(AccountCls.CSTAcountCode0.Cash, "", False)
            Acc.Title = My.Resources.CashAccountTitle
            Acc.SecureLevel = 0
            Acc.CreditLimit = AppVar.MaxDecimalValue
            Acc.Create()
            MySetting.SqlSaveSetting("Program.CashAccoutCode", Acc.AccountCode, MySetting.SettingType.LongTerm)
        End If
        If MySetting.SqlGetSetting("Program.GhestInAccoutCode", 0, MySetting.SettingType.LongTerm, "GhestInAccoutCode") = 0 Then
            Acc = New AccountCls(AccountCls.CSTAcountCode0.GhestIn, "", False)
            Acc.Title = My.Resources.GhestInAccountTitle
            Acc.SecureLevel = 0
            Acc.CreditLimit = AppVar.MaxDecimalValue
            Acc.Create()
            MySetting.SqlSaveSetting("Program.GhestInAccoutCode", Acc.AccountCode, MySetting.SettingType.LongTerm)
        End If
        ' The GhestInBenefit key is paired with the Daramad category, not with GhestIn, so this
        ' account is created under Daramad.
        If MySetting.SqlGetSetting("Program.GhestInBenefitAccoutCode", 0, MySetting.SettingType.LongTerm, "GhestInBenefitAccoutCode") = 0 Then
            Acc = New AccountCls(AccountCls.CSTAcountCode0.Daramad, "", False)
            Acc.Title = My.Resources.GhestBenefitAccountTitle
            Acc.SecureLevel = 0
            Acc.CreditLimit = AppVar.MaxDecimalValue
            Acc.Create()
            MySetting.SqlSaveSetting("Program.GhestInBenefitAccoutCode", Acc.AccountCode, MySetting.SettingType.LongTerm)
        End If

    End Sub

End Class
