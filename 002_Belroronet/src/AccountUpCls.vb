''' <summary>
''' Constructor of the account group class (its other members are in SaleNBeforeRegistration.vb).
''' </summary>
Partial Public Class AccountUpCls
    ''' <summary>
    ''' Loads the account group AccountCode (AccountSysCode0).
    ''' </summary>
    Public Sub New(ByVal AccountCode As Integer)
        Me.AccountCode = AccountCode
        GetInfo()
    End Sub
End Class
