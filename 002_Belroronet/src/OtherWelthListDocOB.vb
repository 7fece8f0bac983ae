' Edits one accounting document made of two groups of rows. Rows typed into the main grid carry
' any moein/tafsil account and go on the in side. The partner rows sit on the
' FirstFundMoeinCode106 moein, go on the out side, and their amounts come from splitting the
' main-grid total by each partner's StockPer. SetData must run before anything else: it loads the
' lookups, builds the DocumentCls, and links each existing DocRowCls to a grid DataRow through
' DocRowCTRL. Saving copies new, edited and deleted grid rows back into those document rows,
' rebuilds the partner rows, and saves while the document is briefly unlocked. Focus and cell
' changes set the current moein account, which raises MoeinChangedNotNull to refill the tafsil
' editor.
Option Compare Text

#Region "Imports"
Imports DevExpress
Imports DevExpress.Data
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraSplashScreen

Imports PelvaVel.LocalSets
Imports PelvaVel.myTools
Imports PelvaVel.MyMsg
#End Region

Public Class OtherWelthListDocOB

#Region "Declarations Tables"

    ''' <summary>
    ''' Backs the main grid: each row holds an amount, a moein code (AccountId) and a tafsil code
    ''' and text. Handled becomes True once the row is tied to a DocRowCls, so saving never adds the
    ''' same row twice.
    ''' </summary>
    Dim MainTable As DataTable
    Dim MoeinList As DataTable
    ''' <summary>
    ''' Backs the partner grid. SetPartnerAmount regenerates its rows from the main-grid total, and
    ''' SaveDocumentData matches them to partner document rows by AccountSysCode.
    ''' </summary>
    Dim PartnerTable As DataTable
    ''' <summary>
    ''' Each row supplies an AccountSysCode and a StockPer fraction that SetPartnerAmount uses to
    ''' split the total. SetData may pass it in; LoadPartnerCMB fetches it only when it is Nothing.
    ''' </summary>
    Public PartnerList As DataTable
    Dim Document As DocumentCls
    Public MoeinPartnerList As DataTable
    Public MainList As DataTable
    ''' <summary>
    ''' Passed to the DocumentCls constructor in SetData.
    ''' </summary>
    Dim OpeningMoeinCode As Int32 = -100
    ''' <summary>
    ''' Built in SetData from a resource text plus the project name. Every saved main and partner
    ''' row gets this text; for main rows it replaces whatever comment was shown in the grid.
    ''' </summary>
    Dim Comment As String = ""

#End Region

#Region "Init Form"
    ''' <summary>
    ''' Both tables are built before the grids are bound, so the grid columns find their fields.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        MakeMainTable()
        MakePartnerTable()
        MainGrid.DataSource = MainTable

        PartnerGrid.DataSource = PartnerTable

    End Sub
    ''' <summary>
    ''' Defines the partner grid row: Comment, partner AccountSysCode, Ammount and MoeinAccountID,
    ''' plus Handled, which defaults to False.
    ''' </summary>
    Private Sub MakePartnerTable()
        PartnerTable = New DataTable

        Dim cmnt As New DataColumn("Comment", GetType(String))
        cmnt.DefaultValue = DBNull.Value
        PartnerTable.Columns.Add(cmnt)

        Dim cvl As New DataColumn("AccountSysCode", GetType(Int32))
        PartnerTable.Columns.Add(cvl)

        cvl = New DataColumn("Ammount", GetType(Decimal))
        PartnerTable.Columns.Add(cvl)

        cvl = New DataColumn("MoeinAccountID", GetType(Int32))
        PartnerTable.Columns.Add(cvl)

        Dim specialctrlfield As New DataColumn("Handled", GetType(Boolean))
        specialctrlfield.DefaultValue = False
        PartnerTable.Columns.Add(specialctrlfield)
    End Sub
    ''' <summary>
    ''' Builds the two-column (Title, AccountSysCode) shape handed to TafsilCMB.Fill. SetAccountCMB
    ''' uses it when the moein account has no tafsil list but has its own account code.
    ''' </summary>
    Private Function MakeComboAccountTable() As DataTable
        Dim tbl As New DataTable

        Dim cmnt As New DataColumn("Title", GetType(String))
        cmnt.DefaultValue = DBNull.Value
        tbl.Columns.Add(cmnt)
        Dim cvl As New DataColumn("AccountSysCode", GetType(Int32))
        tbl.Columns.Add(cvl)

        Return tbl
    End Function
    ''' <summary>
    ''' Defines the main grid row. AccountId is the moein code, Tafsil the chosen account code, and
    ''' TafsilName the text edited through TafsilCMB; Handled defaults to False, marking the row as
    ''' not yet tied to a document row.
    ''' </summary>
    Private Sub MakeMainTable()
        MainTable = New DataTable

        Dim cmnt As New DataColumn("Comment", GetType(String))
        cmnt.DefaultValue = DBNull.Value
        MainTable.Columns.Add(cmnt)

        Dim cvl As New DataColumn("Ammount", GetType(Decimal))
        MainTable.Columns.Add(cvl)
        cvl = New DataColumn("AccountSysCode", GetType(Int32))
        MainTable.Columns.Add(cvl)

        cvl = New DataColumn("AccountId", GetType(Int32))
        MainTable.Columns.Add(cvl)


        cvl = New DataColumn("Tafsil", GetType(Int32))
        MainTable.Columns.Add(cvl)
        cvl = New DataColumn("TafsilName", GetType(String))
        MainTable.Columns.Add(cvl)
        Dim specialctrlfield As New DataColumn("Handled", GetType(Boolean))
        specialctrlfield.DefaultValue = False
        MainTable.Columns.Add(specialctrlfield)
    End Sub

    ''' <summary>
    ''' Binds the account lookup to the full account list and the moein lookup to MoeinList. Each
    ''' lookup's sort and focus column comes from a stored setting that defaults to Title, and each
    ''' restores a saved grid layout; only the first also applies the customizer's default settings.
    ''' </summary>
    Private Sub SetACCDataSources()
        AccountCMB.DataSource = MainList
        AccountCMB.DisplayMember = "Title"
        AccountCMB.ValueMember = "AccountSysCode"
        Dim FirstSortedCol As String = PelvaVel.MySetting.SqlGetSetting("Interface.DocFormAccountCmbFocusField", "Title")
        Dim sps As New Belroro.net.Customizer.GridLookUpEditRepositoryCustomizer(AccountCMB, FirstSortedCol)
        sps.LoadLayout("DocFormAccountCMBLookupGrid")
        sps.SetDefaultSettings()

        ' Set DataSource For MoeinCombo
        MoeinAccountCmb.DataSource = MoeinList
        MoeinAccountCmb.DisplayMember = "Title"
        MoeinAccountCmb.ValueMember = "AccountId"
        Dim FirstSortedCol2 As String = PelvaVel.MySetting.SqlGetSetting("Interface.DocFormAccountCmbFocusField", "Title")
        Dim sps2 As New Belroro.net.Customizer.GridLookUpEditRepositoryCustomizer(MoeinAccountCmb, FirstSortedCol2)
        sps2.LoadLayout("DocFormAccountCMBLookupGrid")

    End Sub

    ''' <summary>
    ''' Uses a caller-supplied PartnerList when present and loads partners only otherwise, so the
    ''' lookup and SetPartnerAmount work from the same table.
    ''' </summary>
    Private Sub LoadPartnerCMB()
        If PartnerList Is Nothing Then PartnerList = OpeningBalanceCls.GetPartners
        PartnerCMB.DataSource = PartnerList
        PartnerCMB.DisplayMember = "Title"
        PartnerCMB.ValueMember = "AccountSysCode"
        Dim FirstSortedCol As String = PelvaVel.MySetting.SqlGetSetting("Interface.DocFormAccountCmbFocusField", "Title")
        Dim sps As New Belroro.net.Customizer.GridLookUpEditRepositoryCustomizer(PartnerCMB, FirstSortedCol)
        sps.LoadLayout("DocFormAccountCMBLookupGrid")
    End Sub

    ''' <summary>
    ''' Binds the partner moein lookup to MoeinPartnerList, which SetData must assign first; the
    ''' sort/focus field and layout handling match the other lookups.
    ''' </summary>
    Private Sub LoadMoeinPartnersAccount()
        MoeinPartnerCMB.DataSource = MoeinPartnerList
        MoeinPartnerCMB.DisplayMember = "Title"
        MoeinPartnerCMB.ValueMember = "AccountId"
        Dim FirstSortedCol As String = PelvaVel.MySetting.SqlGetSetting("Interface.DocFormAccountCmbFocusField", "Title")
        Dim sps As New Belroro.net.Customizer.GridLookUpEditRepositoryCustomizer(MoeinPartnerCMB, FirstSortedCol)
        sps.LoadLayout("DocFormAccountCMBLookupGrid")
    End Sub


#End Region

    ''' <summary>
    ''' Prepares the form for one project and must be called before saving. The lookups and grid
    ''' settings come first, so that by the time the document's rows reach the grids the editors and
    ''' the MoeinChangedNotNull handler are in place.
    ''' </summary>
    Public Function SetData(ByVal projectId As Int32, ByVal projectName As String, ByVal partnerList As DataTable, ByVal moeinPartnerList As DataTable)
        Me.PartnerList = partnerList
        Me.MoeinPartnerList = moeinPartnerList

        MoeinList = LeadAccountsCls.MoeinAccountsListByLevel0NotLock(1)
        MainList = AccountCls.AllAccountList
        ' A project id of -1 is stored as 0 in the new document.
        If projectId = -1 Then projectId = 0
        SetACCDataSources()
        LoadPartnerCMB()
        LoadMoeinPartnersAccount()
        ' Attaches SetAccountCMB to MoeinChangedNotNull and the Enter-key handler to the main
        ' grid.
        GridSetting()

        'initialize Tafsil combo
        TafsilCMB.Initialize("Tafsil", MainView)


        'prepare Document
        Document = New DocumentCls(projectId, OpeningMoeinCode, "")
        'initialize comment
        Comment = My.Resources.ObOtherWelthComment + projectName

        ' Header values are set on every call, whether or not the document already has rows.
        Document.Comment = Comment
        Document.DocDate = AppVar.StartYearDate
        ' The document stays locked except while SaveDocument is writing it.
        Document.Lock = True

        ' Clears rows left from an earlier SetData call before the document's own rows are loaded.
        DeleteRowsOfTables()

        ' Grids are filled only when the document reports a positive DocCode; otherwise they stay
        ' empty for new entry.
        If Document.DocCode > 0 Then
            Document.Convert()
            PrepareTable()
        End If

        ' The result is always 1.
        Return 1
    End Function

#Region "GetData"
    ''' <summary>
    ''' Empties both grids by deleting the first row of each view over and over. Going through the
    ''' view instead of Rows.Clear marks the bound rows Deleted, which CheckTableValues later
    ''' detects.
    ''' </summary>
    Private Sub DeleteRowsOfTables()
        Dim cnt As Int32 = PartnerView.RowCount
        For i As Int32 = 0 To cnt
            PartnerView.DeleteRow(0)
        Next
        cnt = MainView.RowCount

        For i = 0 To cnt
            MainView.DeleteRow(0)
        Next
    End Sub

    ''' <summary>
    ''' Splits the document rows on FirstFundMoeinCode106: rows on other moein codes fill the main
    ''' grid, and rows on that code fill the partner grid. DocRowCTRL keeps each DataRow tied to its
    ''' DocRowCls, so saving writes back into the same objects.
    ''' </summary>
    Private Sub PrepareTable()
        Dim cvll As New Collection
        Dim pvll As New Collection
        Document.GetDocRowNotSameMoeinCode(AppVar.FirstFundMoeinCode106, cvll)

        For Each dr As DocRowCls In cvll
            Dim NewDR As DataRow = MainTable.NewRow
            dr.DocRowCTRL = NewDR
            FillRowFromCheckRow(dr)
            MainTable.Rows.Add(NewDR)
        Next
        'Partners
        Document.GetSpecialDocRowWithMoeinCode(AppVar.FirstFundMoeinCode106, pvll)
        For Each dr As DocRowCls In pvll
            Dim NewDR As DataRow = PartnerTable.NewRow
            dr.DocRowCTRL = NewDR
            FillRowFromPartnerRow(dr)
            PartnerTable.Rows.Add(NewDR)
        Next

    End Sub

    ''' <summary>
    ''' When dates are not in Miladi mode, the row's CheckDate text is checked as a Shamsi date. On
    ''' any failure the row is focused first and the exception is rethrown to the caller.
    ''' </summary>
    Private Function IsDataRowValid(ByVal DR As DataRow) As Boolean
        Try
            If Not MYDate.MiladiDate Then
                MYDate.IsitShamsiDate(DataTools.NullFilter(DR("CheckDate"), ""), True)
            End If
            Return True
        Catch ex As Exception
            FocusDatarowInGrid(DR)
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Compares object references over the visible rows and focuses the matching row; a row that is
    ''' filtered out or missing leaves focus unchanged.
    ''' </summary>
    Private Sub FocusDatarowInGrid(ByVal DR As DataRow)
        For i = 0 To MainView.RowCount - 1
            If Object.ReferenceEquals(MainView.GetDataRow(i), DR) Then MainView.FocusedRowHandle = i
        Next
    End Sub

    ''' <summary>
    ''' Copies a document row into its linked main-grid DataRow. Marking it Handled stops
    ''' SaveDocumentData from adding it as a new row.
    ''' </summary>
    Private Sub FillRowFromCheckRow(ByVal CR As DocRowCls)
        Dim curRow As DataRow = CType(CR.DocRowCTRL, DataRow)
        curRow("Ammount") = CR.Amount
        curRow("Comment") = CR.Comment
        curRow("Tafsil") = CR.AccountCode
        curRow("TafsilName") = CR.Account.Title
        curRow("AccountId") = CR.MoeinAccountCode
        CType(CR.DocRowCTRL, DataRow)("Handled") = True
    End Sub

    ''' <summary>
    ''' Copies a partner document row into its linked partner-grid DataRow and marks it Handled.
    ''' </summary>
    Private Sub FillRowFromPartnerRow(ByVal CR As DocRowCls)
        Dim curRow As DataRow = CType(CR.DocRowCTRL, DataRow)
        curRow("MoeinAccountID") = CR.MoeinAccountCode
        curRow("Ammount") = CR.Amount
        curRow("AccountSysCode") = CR.AccountCode
        curRow("Comment") = CR.Comment
        CType(CR.DocRowCTRL, DataRow)("Handled") = True
    End Sub


#End Region

#Region "Save Data"

    ''' <summary>
    ''' The splash screen closes in Finally. Errors from SaveDocumentData are reported here, and the
    ''' partner grid is then rebuilt.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim SH = Loading.Show(Me)
        Try
            SaveDocumentData()
            ' Exit Sub still runs Finally but skips the partner refresh below when saving reports
            ' failure.
            If Not SaveDocument() Then Exit Sub

        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
        Finally
            Loading.Close(SH)
        End Try
        ' Rebuilds the partner grid from the current total after a successful save or after an
        ' error caught above.
        SetPartnerAmount()

    End Sub
    Private Function IsValidate() As Boolean
        If Document.DocRows.Count = 0 Then
            If MyMsgBox(My.Resources.DocHasNoRowException, MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Return False
            End If
        End If
        Return True
    End Function
    ''' <summary>
    ''' The function starts as False and becomes True only after Save succeeds, so both catch paths
    ''' return False. The Finally block relocks the document on every path.
    ''' </summary>
    Private Function SaveDocument() As Boolean
        Try
            Document.SetLock(False)
            Document.Save(True)
            MyMsgBox(My.Resources.DataSavedSuccessfully)
            SaveDocument = True
        Catch excp As DocRowCls.EXPErrorInDocRowException
            Dim DocRow As DocRowCls = excp.DocRow
            ' A row-specific error is shown on its grid row only when the row still belongs to the
            ' document and is a CheckIn row; the message box appears either way.
            If Document.ExistRow(DocRow) Then
                If DocRow.Type = DocRowCls.DocRowTypeCst.CheckIn Then
                    DocRow.DocRowCTRL.RowError = excp.Message
                    FocusDatarowInGrid(CType(DocRow.DocRowCTRL, DataRow))
                End If
            End If
            MyErrorMsgBox(My.Resources.NotSaved, DocRow.ToString & vbCrLf & excp.Message)

        Catch excp As Exception
            MyErrorMsgBox(excp, My.Resources.NotSaved)
        Finally
            Document.SetLock(True)
        End Try
    End Function
    ''' <summary>
    ''' Ctrl+Delete removes the focused data row. A negative handle (group or new-item row) is
    ''' ignored, and the removal reaches the document only at the next save, through
    ''' CheckTableValues.
    ''' </summary>
    Private Sub GridControl1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MainGrid.KeyUp
        If My.Computer.Keyboard.CtrlKeyDown And e.KeyCode = Keys.Delete And MainView.FocusedRowHandle >= 0 Then
            MainView.DeleteRow(MainView.FocusedRowHandle)
        End If
    End Sub
    ''' <summary>
    ''' Runs in this order: drop or mark rows the user deleted; refresh existing main document rows
    ''' from their DataRows; add DocRowCls for main rows not yet Handled; rebuild the partner
    ''' amounts; upsert partner document rows; mark partners no longer listed for deletion.
    ''' </summary>
    Private Sub SaveDocumentData()
        CheckTableValues()
        Dim cvll As New Collection
        Document.GetDocRowNotSameMoeinCode(AppVar.FirstFundMoeinCode106, cvll)
        For Each dr As DocRowCls In cvll
            FillCheckFromItsCtrl(dr)
        Next
        'Other Wealth
        For Each dr As DataRow In MainTable.Rows
            ' Rows loaded by PrepareTable or written by FillCheckFromItsCtrl are already Handled,
            ' so only rows typed since then become new document rows.
            If dr("Handled") <> True Then
                Dim rdr As New DocRowCls()
                rdr.DocRowCTRL = dr
                FillCheckFromItsCtrl(rdr)
                Document.AddRow(rdr)
            End If
        Next
        'Save Partner
        SetPartnerAmount()

        ' The partner document rows are read again after the main rows were added, so any newly
        ' added row on FirstFundMoeinCode106 is included.
        Dim pvll As New Collection
        Document.GetSpecialDocRowWithMoeinCode(AppVar.FirstFundMoeinCode106, pvll)

        Dim tmpCode As Integer = 0
        Dim exist As Boolean = False

        ' Partner rows are matched on AccountSysCode. Every document row with that code is
        ' updated; a table row with no match becomes a new out-side document row.
        For Each dr As DataRow In PartnerTable.Rows
            tmpCode = CType(dr("AccountSysCode"), Int32)
            exist = False
            For Each ddr As DocRowCls In pvll
                If tmpCode = ddr.AccountCode Then
                    exist = True
                    ddr.AmountOut = dr("Ammount")
                    ddr.Comment = dr("Comment")
                    ddr.MoeinAccountCode = CType(dr("MoeinAccountID"), Int32)
                    ddr.AmountStatus = DocRowCls.AmountStatusEnum.AmountOut
                End If
            Next
            If Not exist Then
                'اگر قبلا مقدار داشت در لیست حتما مقدارش پیدا خواهد شد
                'اگر نداشت پس موردی اضافه شده باید اضافه شود
                Dim ddr As New DocRowCls
                ddr.MoeinAccountCode = CType(dr("MoeinAccountID"), Int32)
                ddr.AccountCode = CType(dr("AccountSysCode"), Int32)
                ddr.AmountOut = dr("Ammount")
                ddr.AmountStatus = DocRowCls.AmountStatusEnum.AmountOut
                ddr.Comment = dr("Comment")
                Document.AddRow(ddr)
            End If

        Next

        'Remove Unused partners 
        DeleteOldPartner()


    End Sub
    ''' <summary>
    ''' Any partner document row whose AccountSysCode no longer appears in PartnerTable is marked
    ''' for deletion rather than removed, so Save can delete its stored copy.
    ''' </summary>
    Private Sub DeleteOldPartner()
        Dim pvll As New Collection
        Document.GetSpecialDocRowWithMoeinCode(AppVar.FirstFundMoeinCode106, pvll)

        Dim exist As Boolean = False

        For Each ddr As DocRowCls In pvll
            exist = False
            For Each dr As DataRow In PartnerTable.Rows
                If ddr.AccountCode = dr.Item("AccountSysCode") Then
                    exist = True
                End If
            Next
            If Not exist Then
                ddr.MarkForDelete = True
            End If
        Next
    End Sub

    ''' <summary>
    ''' Null cells read as 0. Main rows are always written on the in side, which partner rows
    ''' balance on the out side, and are marked Handled.
    ''' </summary>
    Private Sub FillCheckFromItsCtrl(ByVal CR As DocRowCls)
        Dim curRow As DataRow = CType(CR.DocRowCTRL, DataRow)
        CR.Amount = CDec(DataTools.NullFilter(curRow("Ammount"), 0))
        ' The document-level Comment is used here, not the row's own Comment cell.
        CR.Comment = Comment
        CR.AccountCode = CInt(DataTools.NullFilter(curRow("Tafsil"), 0))

        CR.MoeinAccountCode = CInt(DataTools.NullFilter(curRow("AccountId"), 0))

        CR.AmountStatus = DocRowCls.AmountStatusEnum.AmountIn
        CType(CR.DocRowCTRL, DataRow)("Handled") = True
    End Sub

    ''' <summary>
    ''' Finds CheckIn document rows whose DataRow the user deleted or that is already detached. Rows
    ''' with a DetailCode are marked for deletion so Save removes the stored copy; rows never saved
    ''' are simply dropped from the document.
    ''' </summary>
    Private Sub CheckTableValues()
        'if Row Belongs to Collection and Have Been Deleted by User from Grid consider It to Remove
        Dim RemoveDocRowCLS As New Collection
        For Each CR As DocRowCls In Document.DocRows
            If CR.Type = DocRowCls.DocRowTypeCst.CheckIn _
                AndAlso Not CR.DocRowCTRL Is Nothing Then
                If CType(CR.DocRowCTRL, DataRow).RowState = DataRowState.Deleted Or
                    CType(CR.DocRowCTRL, DataRow).RowState = DataRowState.Detached Then
                    'if Row Was Related To DB Then Mark It For Delete 
                    If CR.DetailCode <> 0 Then
                        CR.MarkForDelete = True
                    Else 'if Row Not Related To DB Then Remove It From Collection
                        RemoveDocRowCLS.Add(CR)
                    End If
                End If
            End If
        Next

        ' Removal happens after the loop because the DocRows collection cannot change while it is
        ' being enumerated.
        For Each CR As DocRowCls In RemoveDocRowCLS
            Document.RemoveRow(CR)
        Next
        ' Commits the grid deletions, turning Deleted rows into Detached ones; CheckTableValues
        ' checks for Detached as well so those rows still count as removed in later passes.
        MainTable.AcceptChanges()
    End Sub

#End Region

    ''' <summary>
    ''' Adds up Ammount across all main rows, counting nulls as 0; an empty table gives 0.
    ''' </summary>
    Private Function TotalAmountMainTable() As Decimal
        Dim res As Decimal = 0
        If MainTable.Rows.Count > 0 Then
            For Each dr As DataRow In MainTable.Rows
                res += DataTools.NullFilter(dr("Ammount"), 0)
            Next
        End If
        Return res
    End Function

    ''' <summary>
    ''' Rebuilds the partner grid from the main-grid total. A total of zero or less leaves it empty.
    ''' With one partner, that partner gets the whole total; otherwise each gets StockPer × total
    ''' and the last gets whatever remains. Example with 1000 and three shares of 0.333: 333, then
    ''' 333, then the remaining 334.
    ''' </summary>
    Private Sub SetPartnerAmount()
        'Delete Old Trafize
        Dim oldCnt = PartnerView.RowCount
        For i As Int32 = 0 To oldCnt
            PartnerView.DeleteRow(0)
        Next
        Dim TotalAmount As Decimal = TotalAmountMainTable()
        Dim PartAmount As Decimal = 0

        Dim remamount As Decimal = TotalAmount
        If TotalAmount > 0 Then
            Dim rcnt = PartnerList.Rows.Count
            Dim cnt As Int32 = 1
            ' A single partner row skips StockPer, so its stored share does not matter.
            If rcnt = cnt Then
                Dim dr As DataRow = PartnerTable.NewRow()
                dr("Ammount") = TotalAmount
                dr("AccountSysCode") = PartnerList.Rows(0)("AccountSysCode")
                dr("Comment") = Comment
                dr("MoeinAccountID") = AppVar.FirstFundMoeinCode106
                PartnerTable.Rows.Add(dr)
            Else
                For Each p As DataRow In PartnerList.Rows
                    Dim dr As DataRow
                    dr = PartnerTable.NewRow()
                    PartAmount = CDec(p("StockPer") * TotalAmount)
                    ' IIf evaluates both branches, but the remainder is chosen only on the last
                    ' partner, where cnt equals rcnt; the remainder is read before this partner's
                    ' share is subtracted.
                    dr("Ammount") = IIf(rcnt = cnt, remamount, PartAmount)
                    remamount = remamount - PartAmount
                    dr("AccountSysCode") = p("AccountSysCode")
                    dr("Comment") = Comment
                    ' Every partner row uses FirstFundMoeinCode106, the same code PrepareTable and
                    ' SaveDocumentData use to recognise partner rows.
                    dr("MoeinAccountID") = AppVar.FirstFundMoeinCode106
                    PartnerTable.Rows.Add(dr)
                    cnt += 1
                Next
            End If
        End If
    End Sub

#Region "Move Next in Form By Enter Key"
    Dim _CurrentMoeinAccount As LeadAccountsCls
    ''' <summary>
    ''' Setting a non-Nothing account raises MoeinChangedNotNull, which after GridSetting reloads
    ''' the tafsil choices; setting Nothing raises no event.
    ''' </summary>
    Public Property CurrentMoeinAccount() As LeadAccountsCls
        Get
            Return _CurrentMoeinAccount
        End Get
        Set(ByVal Value As LeadAccountsCls)
            Me._CurrentMoeinAccount = Value
            If Not Value Is Nothing Then
                RaiseEvent MoeinChangedNotNull()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Reads 0 when there is no account. Only positive codes are applied, each by building a new
    ''' LeadAccountsCls; 0 or negative values keep the previous account.
    ''' </summary>
    Public Property CurrentMoeinCode() As Int32
        Get
            If _CurrentMoeinAccount Is Nothing Then Return 0
            Return _CurrentMoeinAccount.AccountID
        End Get
        Set(ByVal value As Int32)
            If value > 0 Then CurrentMoeinAccount = New LeadAccountsCls(value)
        End Set
    End Property
#End Region

#Region "Change Moein Account"
    ''' <summary>
    ''' Moving to another row loads that row's moein account, so the tafsil editor offers that
    ''' account's choices. If loading fails, focus goes back to the previous row.
    ''' </summary>
    Private Sub MainGridView_FocusedRowChanged(ByVal sender As Object, ByVal e As FocusedRowChangedEventArgs) Handles MainView.FocusedRowChanged
        Try
            Dim rw As DataRowView = CType(MainView.GetRow(e.FocusedRowHandle), DataRowView)
            If rw Is Nothing Then Exit Sub
            CurrentMoeinCode = RowMoeinCode(rw)
        Catch ex As Exception
            MainView.FocusedRowHandle = e.PrevFocusedRowHandle
        End Try
    End Sub


#End Region

#Region "Select Account Combo"

    ''' <summary>
    ''' With MustVisible, returns the column's visibility; otherwise returns whether the column
    ''' exists. Any exception, such as a missing column, gives False.
    ''' </summary>
    Private Function IsColAvailable(ByVal ColName As String, Optional ByVal MustVisible As Boolean = False) As Boolean
        Try
            If MustVisible Then
                Return MainView.Columns(ColName).Visible
            End If
            Return MainView.Columns.Item(ColName) Is Nothing = False
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Takes the row from RW when given, otherwise DR. A null AccountId gives 0, and when the
    ''' AccountId column is not available the function ends without a Return and gives Integer's
    ''' default, 0.
    ''' </summary>
    Private Function RowMoeinCode(Optional ByVal RW As DataRowView = Nothing, Optional ByVal DR As DataRow = Nothing) As Int32
        If Not RW Is Nothing Then DR = RW.Row
        'Control Column CellValueChange
        If IsColAvailable("AccountId") Then Return CInt(DataTools.NullFilter(DR("AccountId"), 0))
    End Function

    ''' <summary>
    ''' Handles edits to real data rows only. A new moein code first sets CurrentMoeinCode, which
    ''' can refill TafsilCMB through the event; only after that does FillRow copy its default.
    ''' Errors here are swallowed and the edit stays as typed.
    ''' </summary>
    Private Sub MainView_CellValueChanged(ByVal sender As Object, ByVal e As CellValueChangedEventArgs) Handles MainView.CellValueChanged
        If e.RowHandle < 0 Then Exit Sub
        Dim RW As DataRowView = Nothing
        Try
            RW = CType(MainView.GetRow(e.RowHandle), DataRowView)
            If RW Is Nothing Then Exit Sub
            Dim fname = LCase(e.Column.FieldName)
            Select Case fname
                Case "accountid"
                    Try
                        CurrentMoeinCode = CType(e.Value, Integer)
                        If CurrentMoeinCode > 0 Then FillRow()
                    Catch
                    End Try
                Case "tafsilname"
            End Select
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' If the moein account has tafsil accounts, loads the accounts under AccountSysCode0 when
    ''' positive, otherwise the (0, 0) list. If not, offers only the moein's own level-0 account
    ''' when it has one. Otherwise the list stays empty. Errors, including no current account, are
    ''' swallowed, and the cursor is always restored.
    ''' </summary>
    Private Sub SetAccountCMB()
        MouseCursor.MouseWait(Nothing)
        Dim dt As New DataTable
        Try
            If CurrentMoeinAccount.HasTafsilAccount Then
                AccountCMB.Enabled = True

                If CurrentMoeinAccount.AccountSysCode0 > 0 Then
                    dt = AccountCls.AccountsList(CInt(DataTools.NullFilter(CurrentMoeinAccount.AccountSysCode0, 0)), 0)
                Else
                    dt = AccountCls.AccountsList(0, 0)
                End If

                If CurrentMoeinAccount.AccountSysCode > 0 Then
                End If
            Else
                If CurrentMoeinAccount.AccountSysCode > 0 Then
                    dt = MakeComboAccountTable()
                    Dim dr As DataRow
                    dr = dt.NewRow
                    Dim Level0 As New AccountCls(CurrentMoeinAccount.AccountSysCode, 0, False)
                    dr("Title") = Level0.Title
                    dr("AccountSysCode") = Level0.AccountCode
                    dt.Rows.Add(dr)
                End If
            End If
            TafsilCMB.Fill(dt, "Title", "AccountSysCode")


            ' The TafsilName column takes focus only when more than one choice is loaded.
            MainView.Columns.Item("TafsilName").OptionsColumn.AllowFocus = dt.Rows.Count > 1
        Catch ex As Exception

        Finally
            MouseCursor.MouseUnWait(Nothing)
        End Try
    End Sub
    ''' <summary>
    ''' Also runs when the account lookup's value changes.
    ''' </summary>
    Public Sub AccountCMB_EditValueChanged() Handles AccountCMB.EditValueChanged
        SetAccountCMB()

    End Sub

    ''' <summary>
    ''' Writes TafsilCMB's default code and text into the focused row.
    ''' </summary>
    Public Sub FillRow()
        Dim cdr As DataRow = CType(MainView.GetDataRow(MainView.FocusedRowHandle), DataRow)
        cdr.BeginEdit()
        cdr("Tafsil") = TafsilCMB.DefaultValue.GridValue
        cdr("TafsilName") = TafsilCMB.DefaultValue.EditValue
        cdr.EndEdit()
        ' AcceptChanges leaves the row Unchanged after these programmatic values are written.
        cdr.AcceptChanges()
    End Sub

#End Region

#Region "GridSetting"
    ''' <summary>
    ''' TafsilCMB becomes the editor for TafsilName. Only when that column is visible does each
    ''' moein change trigger SetAccountCMB.
    ''' </summary>
    Private Sub GridSetting()
        RemoveHandler MoeinChangedNotNull, AddressOf FillRow
        For Each c As GridColumn In MainView.Columns
            Dim fname = LCase(c.FieldName)
            Select Case fname
                Case "tafsilname"
                    c.ColumnEdit = TafsilCMB
                    If c.Visible Then AddHandler MoeinChangedNotNull, AddressOf SetAccountCMB
            End Select
        Next
        'بالاخرد خواستن ورود به خانه بعد
        RemoveHandler MainGrid.KeyUp, AddressOf MaingridEnterPressed
        ' Removing the handler first keeps repeated calls from attaching the Enter handler more
        ' than once.
        AddHandler MainGrid.KeyUp, AddressOf MaingridEnterPressed
    End Sub

    Private Sub MaingridEnterPressed(ByVal sender As Object, ByVal e As KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            FocuseNextCol()
        End If
    End Sub
    ''' <summary>
    ''' Moves focus to the next visible column that can take focus and is not read-only. Indexes
    ''' past the last visible column return Nothing and are skipped until the index exceeds the
    ''' total column count; it then wraps to column 0 of the next row, and on the last row it stops.
    ''' </summary>
    Private Sub FocuseNextCol()
        Dim col As GridColumn
        Dim CellIndex As Int32 = MainView.FocusedColumn.VisibleIndex
        Do
            CellIndex += 1
            If CellIndex > MainView.Columns.Count Then
                If MainView.FocusedRowHandle < MainView.RowCount - 1 Then
                    CellIndex = 0
                    MainView.FocusedRowHandle += 1
                Else
                    Exit Sub
                End If
            End If

            col = MainView.GetVisibleColumn(CellIndex)
            If Not col Is Nothing Then
                If col.OptionsColumn.AllowFocus And Not col.OptionsColumn.ReadOnly Then
                    MainView.FocusedColumn = col
                    Exit Do
                End If
            End If
        Loop

    End Sub
    Private Delegate Sub MoeinChangedNotNullEventHandler()
    Private Event MoeinChangedNotNull As MoeinChangedNotNullEventHandler

#End Region

End Class
