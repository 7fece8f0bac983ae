Imports PelvaVel

''' <summary>
''' The opening balance of the fiscal year: one tab a list (goods, banks, cash, petty cash,
''' debtors, creditors, cheques received, cheques in bank, cheques paid, other debts and other
''' wealth). Each list builds and saves its own locked opening document of the chosen project.
''' </summary>
Public Class OpeningBalanceFrm
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Its EditValue is the project ID (ValueMember "ID"). Changing it clears LoadedTabs, so every
    ''' list is filled again for the new project.
    ''' </summary>
    Private WithEvents ProjectCmb As New DevExpress.XtraEditors.LookUpEdit
    ''' <summary>
    ''' A change of the selected page calls LoadTab. Each list is therefore filled only when its tab
    ''' is first shown for the current project, not all eleven at once.
    ''' </summary>
    Private WithEvents MainTab As New DevExpress.XtraTab.XtraTabControl
    ''' <summary>
    ''' Each list is kept in a field so LoadTab can find which page holds it with
    ''' Page.Controls.Contains.
    ''' </summary>
    Private ReadOnly GoodsOB As New GoodsListDocOB
    Private ReadOnly BankOB As New BankListDocOB
    Private ReadOnly CashOB As New CashListDocOB
    Private ReadOnly TankhahOB As New TankhahListDocOB
    Private ReadOnly DebtorOB As New DebtorListDocOB
    Private ReadOnly CreatorOB As New CreatorListDocOB
    Private ReadOnly CheckInOB As New CheckInLictDocOB
    Private ReadOnly CheckInBankOB As New CheckInBankListDoc
    Private ReadOnly CheckOutOB As New CheckOutListDocOB
    Private ReadOnly OtherDebtsOB As New OtherDebtsListDocOB
    Private ReadOnly OtherWelthOB As New OtherWelthListDocOB
    ' The tabs whose list holds the chosen project's document.
    Private ReadOnly LoadedTabs As New List(Of DevExpress.XtraTab.XtraTabPage)

    ''' <summary>
    ''' The tabs appear in the order of these AddTab calls. Goods comes first, so it is the selected
    ''' page when CustomShow sets the project.
    ''' </summary>
    Public Sub New()
        AddTab(GoodsOB, My.Resources.ObGoodsRemainComment)
        AddTab(BankOB, My.Resources.ObBankComment)
        AddTab(CashOB, My.Resources.ObCashComment)
        AddTab(TankhahOB, My.Resources.ObTankhahComment)
        AddTab(DebtorOB, My.Resources.ObDebtorComment)
        AddTab(CreatorOB, My.Resources.ObCreatorComment)
        AddTab(CheckInOB, My.Resources.ObCheckInComment)
        AddTab(CheckInBankOB, My.Resources.ObCheckInBankComment)
        AddTab(CheckOutOB, My.Resources.ObCheckOutComment)
        AddTab(OtherDebtsOB, My.Resources.ObOtherDebtsComment)
        AddTab(OtherWelthOB, My.Resources.ObOtherWelthComment)
        ' MainTab is added before ProjectCmb. The combo, added last, docks first and takes the top
        ' strip, and the Fill tab control gets the rest. Swapping the two Add calls would let the
        ' tab control lie under the combo.
        MainTab.Dock = DockStyle.Fill
        ProjectCmb.Dock = DockStyle.Top
        ' The rows of ActiveProjectList must have Title and ID columns. The ID becomes the
        ' ProjectId passed to every list.
        ProjectCmb.Properties.DisplayMember = "Title"
        ProjectCmb.Properties.ValueMember = "ID"
        Controls.Add(MainTab)
        Controls.Add(ProjectCmb)
        Size = New Size(900, 600)
    End Sub

    ''' <summary>
    ''' The caption is trimmed before it becomes the tab text, and the list fills the whole page.
    ''' </summary>
    Private Sub AddTab(List As Control, Caption As String)
        Dim Page As New DevExpress.XtraTab.XtraTabPage With {.Text = Caption.Trim}
        List.Dock = DockStyle.Fill
        Page.Controls.Add(List)
        MainTab.TabPages.Add(Page)
    End Sub

    ''' <summary>
    ''' Only one opening-balance window is kept: if one is already open it gets the focus and
    ''' nothing new is built.
    ''' </summary>
    Public Shared Sub CustomShow()
        Dim Frm As OpeningBalanceFrm = Nothing
        Try
            For Each __Form As Form In My.Application.OpenForms
                If TypeOf __Form Is OpeningBalanceFrm Then
                    __Form.Focus()
                    Exit Sub
                End If
            Next
            Frm = New OpeningBalanceFrm
            ' The form is shown before its data source and project are set. Setting the project
            ' triggers EditValueChanged, which loads the selected (first) tab.
            Frm.MdiParent = AppVar.MainMIDIForm
            Frm.Show()
            Frm.ProjectCmb.Properties.DataSource = ProjectFrm.ActiveProjectList()
            ' When the project feature is off, the combo is disabled and the user stays on project
            ' 0.
            Frm.ProjectCmb.Enabled = AppVar.LockInfo.CheckFeature(LockCls.Feature.Project)
            ' Setting the project loads the first tab's list.
            Frm.ProjectCmb.EditValue = 0
            Frm.Focus()
        Catch ex As Exception
            ' On any failure the half-built form is disposed, so no empty window stays open.
            MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
            If Frm IsNot Nothing Then Frm.Dispose()
        End Try
    End Sub

    Private Sub ProjectCmb_EditValueChanged(sender As Object, e As EventArgs) Handles ProjectCmb.EditValueChanged
        ' Only the selected tab is reloaded now; the other tabs refill when they are next
        ' selected.
        LoadedTabs.Clear()
        LoadTab(MainTab.SelectedTabPage)
    End Sub

    Private Sub MainTab_SelectedPageChanged(sender As Object, e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles MainTab.SelectedPageChanged
        LoadTab(MainTab.SelectedTabPage)
    End Sub

    ''' <summary>
    ''' Gives the tab's list the chosen project and the account lists it picks from, once a project.
    ''' </summary>
    Private Sub LoadTab(Page As DevExpress.XtraTab.XtraTabPage)
        ' No page, a page already filled for this project, or no project ends here. Project 0 is
        ' not Nothing, so it loads like any other.
        If Page Is Nothing OrElse LoadedTabs.Contains(Page) OrElse ProjectCmb.EditValue Is Nothing Then Exit Sub
        Try
            ' A null project value falls back to 0. The name shown in the combo goes to the list
            ' with the ID.
            Dim ProjectId As Integer = CInt(myTools.NullFilter(ProjectCmb.EditValue, 0))
            Dim ProjectName As String = ProjectCmb.Text
            ' The partners and the level-3 moein list are read again on each load and given to
            ' every list.
            Dim Partners As DataTable = OpeningBalanceCls.GetPartners()
            ' The partners' share of each amount is booked on a moein of the partners' equity (level 3).
            Dim MoeinPartners As DataTable = LeadAccountsCls.MoeinAccountsListByLevel0(3)
            ' Select Case True runs the first Case whose Contains test is true; each page holds
            ' one list. The bank list also gets the bank accounts, and the petty-cash, debtor and
            ' creditor lists get the person accounts. The three cheque lists take the person
            ' accounts before the partners, and the two cheque lists after cheques received also
            ' take the bank accounts last.
            Select Case True
                Case Page.Controls.Contains(GoodsOB)
                    GoodsOB.SetData(ProjectId, ProjectName, Partners, MoeinPartners)
                Case Page.Controls.Contains(BankOB)
                    BankOB.SetData(ProjectId, ProjectName, Partners, MoeinPartners, AccountCls.AccountsList(AccountCls.CSTAcountCode0.Bank, 0))
                Case Page.Controls.Contains(CashOB)
                    CashOB.SetData(ProjectId, ProjectName, Partners, MoeinPartners)
                Case Page.Controls.Contains(TankhahOB)
                    TankhahOB.SetData(ProjectId, ProjectName, Partners, MoeinPartners, AccountCls.AccountsList(AccountCls.CSTAcountCode0.Person, 0))
                Case Page.Controls.Contains(DebtorOB)
                    DebtorOB.SetData(ProjectId, ProjectName, Partners, MoeinPartners, AccountCls.AccountsList(AccountCls.CSTAcountCode0.Person, 0))
                Case Page.Controls.Contains(CreatorOB)
                    CreatorOB.SetData(ProjectId, ProjectName, Partners, MoeinPartners, AccountCls.AccountsList(AccountCls.CSTAcountCode0.Person, 0))
                Case Page.Controls.Contains(CheckInOB)
                    CheckInOB.SetData(ProjectId, ProjectName, AccountCls.AccountsList(AccountCls.CSTAcountCode0.Person, 0), Partners, MoeinPartners)
                Case Page.Controls.Contains(CheckInBankOB)
                    CheckInBankOB.SetData(ProjectId, ProjectName, AccountCls.AccountsList(AccountCls.CSTAcountCode0.Person, 0), Partners, MoeinPartners, AccountCls.AccountsList(AccountCls.CSTAcountCode0.Bank, 0))
                Case Page.Controls.Contains(CheckOutOB)
                    CheckOutOB.SetData(ProjectId, ProjectName, AccountCls.AccountsList(AccountCls.CSTAcountCode0.Person, 0), Partners, MoeinPartners, AccountCls.AccountsList(AccountCls.CSTAcountCode0.Bank, 0))
                Case Page.Controls.Contains(OtherDebtsOB)
                    OtherDebtsOB.SetData(ProjectId, ProjectName, Partners, MoeinPartners)
                Case Page.Controls.Contains(OtherWelthOB)
                    OtherWelthOB.SetData(ProjectId, ProjectName, Partners, MoeinPartners)
            End Select
            ' The page is marked only after SetData succeeds. If it throws, reselecting the tab
            ' tries again.
            LoadedTabs.Add(Page)
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub
End Class
