Option Compare Text
Imports PelvaVel
Imports PelvaVel.MySqlServer

''' <summary>
''' Browsing the accounts (the main window's browse accounts button): the chart of accounts as a
''' tree of main, moein and detail accounts, and beside it the voucher rows of the focused account,
''' listed through the grid info "LeadAccountDocDetails". A detail account tied to an account of
''' the program opens that account's own voucher list on double click.
''' </summary>
Public Class BrowsAccountsFrm
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents Tree As DevExpress.XtraTreeList.TreeList
    Friend WithEvents MainGrid As DevExpress.XtraGrid.GridControl
    Friend WithEvents MainGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridLayoutManagerCTRL1 As GridLayoutManagerCTRL
    Friend WithEvents Splitter As SplitContainer

    Private Sub InitializeComponent()
        Tree = New DevExpress.XtraTreeList.TreeList With {.Dock = DockStyle.Fill}
        Tree.KeyFieldName = "AccountId"
        Tree.ParentFieldName = "ParentAccountRef"
        MainGrid = New DevExpress.XtraGrid.GridControl With {.Dock = DockStyle.Fill}
        MainGridView = New DevExpress.XtraGrid.Views.Grid.GridView
        MainGrid.MainView = MainGridView
        MainGridView.GridControl = MainGrid
        GridLayoutManagerCTRL1 = New GridLayoutManagerCTRL With {.Dock = DockStyle.Top}
        GridLayoutManagerCTRL1.GridControl = MainGrid
        GridLayoutManagerCTRL1.GridView = MainGridView
        Splitter = New SplitContainer With {.Dock = DockStyle.Fill, .SplitterDistance = 300}
        Splitter.Panel1.Controls.Add(Tree)
        Splitter.Panel2.Controls.Add(MainGrid)
        Splitter.Panel2.Controls.Add(GridLayoutManagerCTRL1)
        Controls.Add(Splitter)
        ClientSize = New Size(900, 520)
        Name = "BrowsAccountsFrm"
    End Sub

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Opens the browser in the main window, or brings forward the one already open.
    ''' </summary>
    Public Shared Sub CustomShow()
        Dim Frm As BrowsAccountsFrm = Nothing
        Try
            For Each __Form As Form In My.Application.OpenForms
                If TypeOf __Form Is BrowsAccountsFrm Then
                    __Form.WindowState = FormWindowState.Normal
                    __Form.Focus()
                    Exit Sub
                End If
            Next
            Frm = New BrowsAccountsFrm
            Frm.MdiParent = AppVar.MainMIDIForm
            Frm.Show()
            Frm.Tree.DataSource = LeadAccountsCls.GetAllAccounts()
            Frm.Focus()
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
            If Frm IsNot Nothing Then Frm.Dispose()
            Exit Sub
        End Try
        Frm.LoadGridInfo()
    End Sub

    ''' <summary>
    ''' The voucher rows' list; without its grid info the tree still browses the accounts.
    ''' </summary>
    Private Sub LoadGridInfo()
        Try
            GridLayoutManagerCTRL1.GridInfoObject = (New GridInfosManager("LeadAccountDocDetails", Nothing)).DefaultGridInfo
            GridLayoutManagerCTRL1.RestoreDefaultLayout()
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
        End Try
        If GridLayoutManagerCTRL1.GridInfoObject IsNot Nothing Then GridLayoutManagerCTRL1.RefreshData()
    End Sub

    Private Function FocusedValue(Field As String) As Integer
        If Tree.FocusedNode Is Nothing Then Return 0
        Return CInt(myTools.DataTools.NullFilter(Tree.FocusedNode.GetValue(Field), 0))
    End Function

    Private Sub Tree_FocusedNodeChanged(sender As Object, e As DevExpress.XtraTreeList.FocusedNodeChangedEventArgs) Handles Tree.FocusedNodeChanged
        If GridLayoutManagerCTRL1.GridInfoObject IsNot Nothing Then GridLayoutManagerCTRL1.RefreshData()
    End Sub

    Private Sub GridLayoutManagerCTRL1_DataSourceChange(Cmd As CustomCommand, ByRef Cancel As Boolean) Handles GridLayoutManagerCTRL1.DataSourceChange
        Cmd.Parameters("@AccountId", FocusedValue("AccountId"), "@__YearId", AppVar.YearId)
    End Sub

    Private Sub Tree_DoubleClick(sender As Object, e As EventArgs) Handles Tree.DoubleClick
        Dim AccountSysCode As Integer = FocusedValue("Fk_AccoutnSysCode")
        If AccountSysCode > 0 Then AccountDocDetailForm.CustomShow(AccountSysCode)
    End Sub
End Class
