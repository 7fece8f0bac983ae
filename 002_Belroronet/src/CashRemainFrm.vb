Option Compare Text
Imports PelvaVel
Imports Belroro.net.UsermanagerCls

''' <summary>
''' The balance of each cash box (the main window's cash balance button).
''' </summary>
Public Class CashRemainFrm
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents Grid As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView As DevExpress.XtraGrid.Views.Grid.GridView

    Private Sub InitializeComponent()
        Grid = New DevExpress.XtraGrid.GridControl
        GridView = New DevExpress.XtraGrid.Views.Grid.GridView
        Grid.MainView = GridView
        GridView.GridControl = Grid
        Grid.Dock = DockStyle.Fill
        GridView.OptionsBehavior.Editable = False
        Controls.Add(Grid)
        ClientSize = New Size(420, 300)
        Name = "CashRemainFrm"
    End Sub

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The cash boxes (AccountSysCode, Title) with the balance of each in Remain.
    ''' </summary>
    Private Shared Function CashRemainList() As DataTable
        ' The Remain column is added to the table AccountsList returns. Every other column it
        ' brings shows in the grid unless CustomShow hides it.
        Dim dt As DataTable = AccountCls.AccountsList(AccountCls.CSTAcountCode0.Cash, AppVar.CurrentUser.SecureLevel)
        dt.Columns.Add("Remain", GetType(Decimal))
        For Each R As DataRow In dt.Rows
            ' Each row builds its own AccountCls to read Remain, so filling the table costs one
            ' AccountCls per cash account.
            R("Remain") = New AccountCls(R, 0, True).Remain
        Next
        ' AcceptChanges marks the filled Remain values as unchanged before the table is bound.
        dt.AcceptChanges()
        Return dt
    End Function

    Public Shared Sub CustomShow()
        ' CheckPolicy runs before the Try, so anything it throws goes to the caller and no form is
        ' made.
        PublicTools.CheckPolicy(PolicyEnum.Account_Cash_ShowCashRemain)
        Dim Frm As New CashRemainFrm
        Try
            Frm.Grid.DataSource = CashRemainList()
            For Each Col As String In New String() {"AccountSysCode0", "Title0", "SecurLevel", "CreditLimit"}
                If Frm.GridView.Columns(Col) IsNot Nothing Then Frm.GridView.Columns(Col).Visible = False
            Next
            Frm.MdiParent = AppVar.MainMIDIForm
            PublicTools.CustomizeGridApearence(Frm.Grid)
            Frm.Show()
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
            Frm.Dispose()
        End Try
    End Sub
End Class
