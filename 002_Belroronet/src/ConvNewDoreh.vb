' On load, the form sets up accounts, builds the JariShoraka account, then sets application-wide
' flags to always permit credit and ignore duplicate accounts and goods.
Imports PelvaVel.MyObjects

Public Class ConvNewDoreh
    Dim JariShorakaAccount As AccountCls
    Dim NewDoreh As String
    Dim NewPath As String


    Private Sub ConvNewDoreh_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            AppVar.SetAccounts()
            SetJariAccount()

            ' These flags live on AppVar, so they stay in effect after this form and reach any
            ' other code that reads them.
            AppVar.CreditPermition = CreditPermitionCST.AlwaysPermit
            AppVar.IgnorAccountDuplicate = True
            AppVar.IgnorGoodDuplicate = True

        Catch uce As UserCanceledException
            ' A user cancellation during setup closes the form instead of propagating.
            Close()
        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    Private Sub SetJariAccount()
        JariShorakaAccount = New AccountCls(0, AccountCls.CSTAcountCode0.JariShoraka, False)
    End Sub

End Class
