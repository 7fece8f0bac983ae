' Edits an opening-balance accounting document for one project: amounts entered in the main grid
' become document rows under AppVar.TankhahGardanMoeinCode61, and their total is split among
' partners into rows under AppVar.FirstFundMoeinCode106. SetData must be called first; it binds
' the lookup editors, creates the DocumentCls and, for an existing document, loads its rows into
' MainTable and PartnerTable, linking each DocRowCls to its DataRow through DocRowCTRL. On save,
' SaveDocumentData writes the grid rows back into the document, matching partner rows by
' AccountSysCode and marking unmatched ones for deletion, then SaveDocument unlocks, saves and
' relocks it. The Handled column records which grid rows already have a document row.
Option Compare Text

Imports CommonTools
Imports DevExpress.XtraGrid.Columns
Imports PelvaVel

Public Class TankhahListDocOB

    'Tankhah gardan list 
    Private MainTable As DataTable
    ''' <summary>
    ''' Partner split rows shown in PartnerGrid; SetPartnerAmount rebuilds it from the main total
    ''' and SaveDocumentData turns each row into a moein 106 document row.
    ''' </summary>
    Private PartnerTable As DataTable
    ''' <summary>
    ''' Partners offered in PartnerCMB; SetPartnerAmount also reads each row's AccountSysCode and
    ''' StockPer to divide the total, so it must be set before saving.
    ''' </summary>
    Public PartnerList As DataTable
    ''' <summary>
    ''' Created anew by each SetData call; every save method works on it, so none of them can run
    ''' before SetData.
    ''' </summary>
    Private Document As DocumentCls
    Public MoeinPartnerList As DataTable
    Public MainList As DataTable

    ''' <summary>
    ''' Moein code given to every main-grid document row by FillCheckFromItsCtrl and passed to the
    ''' DocumentCls constructor.
    ''' </summary>
    Private OpeningMoeinCode As Integer = AppVar.TankhahGardanMoeinCode61
    ''' <summary>
    ''' Built in SetData from the resource text plus the project name; written to the document, to
    ''' every main document row and to every partner row made by SetPartnerAmount.
    ''' </summary>
    Private Comment As String = ""

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' The tables are built before binding, otherwise the grids would be bound to Nothing.
        MakeMainTable()
        MakePartnerTable()

        ' Add any initialization after the InitializeComponent() call.
        MainGrid.DataSource = MainTable
        PartnerGrid.DataSource = PartnerTable

    End Sub

#Region "Table handeling "

    ''' <summary>
    ''' Partner rows keep MoeinAccountID as well as the account, because each is saved with that
    ''' moein code; Handled defaults to False so rows not yet linked to a document row can be told
    ''' apart.
    ''' </summary>
    Private Sub MakePartnerTable()

        PartnerTable = New DataTable
        Dim DC As New DataColumn("Comment", GetType(String))
        DC.DefaultValue = DBNull.Value
        PartnerTable.Columns.Add(DC)

        DC = New DataColumn("AccountSysCode", GetType(Integer))
        PartnerTable.Columns.Add(DC)

        DC = New DataColumn("Ammount", GetType(Decimal))
        PartnerTable.Columns.Add(DC)

        DC = New DataColumn("MoeinAccountID", GetType(Integer))
        PartnerTable.Columns.Add(DC)

        DC = New DataColumn("Handled", GetType(Boolean))
        DC.DefaultValue = False
        PartnerTable.Columns.Add(DC)

    End Sub

    ''' <summary>
    ''' Main rows carry no moein column: FillCheckFromItsCtrl assigns OpeningMoeinCode to each of
    ''' them.
    ''' </summary>
    Private Sub MakeMainTable()

        MainTable = New DataTable

        Dim DC As New DataColumn("Comment", GetType(String))
        DC.DefaultValue = DBNull.Value
        MainTable.Columns.Add(DC)

        DC = New DataColumn("Ammount", GetType(Decimal))
        MainTable.Columns.Add(DC)

        DC = New DataColumn("AccountSysCode", GetType(Integer))
        MainTable.Columns.Add(DC)

        DC = New DataColumn("Handled", GetType(Boolean))
        DC.DefaultValue = False
        MainTable.Columns.Add(DC)

    End Sub

#End Region

#Region "TankhahGardan"


    ''' <summary>
    ''' Binds the main account lookup to MainList with AccountSysCode as its value; the focused
    ''' search field comes from a per-user setting that defaults to Title.
    ''' </summary>
    Private Sub SetACCDataSources()
        AccountCMB.DataSource = MainList
        AccountCMB.DisplayMember = "Title"
        AccountCMB.ValueMember = "AccountSysCode"

        Dim myField As String = MySetting.SqlGetSetting("Interface.DocFormAccountCmbFocusField", "Title", MySetting.SettingType.User, Nothing)

        Dim customizer = New Customizer.GridLookUpEditRepositoryCustomizer(AccountCMB, myField)

        customizer.LoadLayout("DocFormAccountCMBLookupGrid")
        customizer.SetDefaultSettings()

    End Sub

    ''' <summary>
    ''' Fetches partners from OpeningBalanceCls only when SetData was given Nothing, so a supplied
    ''' list is reused.
    ''' </summary>
    Private Sub LoadPartnerCMB()
        If PartnerList Is Nothing Then PartnerList = OpeningBalanceCls.GetPartners()
        PartnerCMB.DataSource = PartnerList
        PartnerCMB.DisplayMember = "Title"
        PartnerCMB.ValueMember = "AccountSysCode"

        Dim myField As String = MySetting.SqlGetSetting("Interface.DocFormAccountCmbFocusField", "Title", MySetting.SettingType.User, Nothing)

        Dim customizer = New Customizer.GridLookUpEditRepositoryCustomizer(PartnerCMB, myField)
        customizer.LoadLayout("DocFormAccountCMBLookupGrid")
    End Sub

    ''' <summary>
    ''' This lookup uses AccountId as its value, unlike the other two, which use AccountSysCode.
    ''' </summary>
    Private Sub LoadMoeinPartnersAccount()
        MoeinPartnerCMB.DataSource = MoeinPartnerList
        MoeinPartnerCMB.DisplayMember = "Title"
        MoeinPartnerCMB.ValueMember = "AccountId"
        Dim myField As String = MySetting.SqlGetSetting("Interface.DocFormAccountCmbFocusField", "Title", MySetting.SettingType.User, Nothing)

        Dim customizer = New Customizer.GridLookUpEditRepositoryCustomizer(MoeinPartnerCMB, myField)
        customizer.LoadLayout("DocFormAccountCMBLookupGrid")
    End Sub

    ''' <summary>
    ''' Must be called before the form is used; the result is always 1.
    ''' </summary>
    Public Function SetData(ByVal projectId As Integer, ByVal projectName As String, ByVal partnerList As DataTable, ByVal moeinPartnerList As DataTable, ByVal mainList As DataTable) As Object
        Me.MainList = mainList
        Me.PartnerList = partnerList
        Me.MoeinPartnerList = moeinPartnerList

        ' A project id of -1 is passed to the document as 0.
        If projectId = -1 Then
            projectId = 0
        End If

        SetACCDataSources()
        LoadPartnerCMB()
        LoadMoeinPartnersAccount()

        Document = New DocumentCls(projectId, OpeningMoeinCode, "")

        Comment = My.Resources.ObTankhahComment & projectName

        Document.Comment = Comment
        Document.DocDate = AppVar.StartYearDate

        ' The document stays locked while being edited; SaveDocument unlocks it only around the
        ' Save call.
        Document.Lock = True

        ' Clears rows left by an earlier SetData call before the new document's rows are loaded.
        DeleteRowsOfTables()

        ' A positive DocCode means the document already exists, so its rows are converted and
        ' copied into the grids; a new document leaves both grids empty.
        If Document.DocCode > 0 Then
            Document.Convert()
            PrepareTable()
        End If

        Return 1

    End Function

    ''' <summary>
    ''' Always deletes row 0, since the remaining rows move up after each delete.
    ''' </summary>
    Private Sub DeleteRowsOfTables()
        Dim tmp As Integer = PartnerView.RowCount

        For i = 0 To tmp
            PartnerView.DeleteRow(0)
        Next

        tmp = MainView.RowCount

        For i = 0 To tmp
            MainView.DeleteRow(0)
        Next

    End Sub

    ''' <summary>
    ''' Copies document rows into the tables: moein 61 rows go to MainTable, moein 106 rows to
    ''' PartnerTable. Each DocRowCls keeps its DataRow in DocRowCTRL, so grid edits can later be
    ''' written back to the same document row.
    ''' </summary>
    Private Sub PrepareTable()
        Dim mc As New Collection
        Dim pc As New Collection

        Document.GetSpecialDocRowWithMoeinCode(AppVar.TankhahGardanMoeinCode61, mc)
        For Each ch As DocRowCls In mc

            Dim dr As DataRow = MainTable.NewRow
            ' DocRowCTRL is set first because the fill methods reach the DataRow through it.
            ch.DocRowCTRL = dr

            FillRowFromCheckRow(ch)
            MainTable.Rows.Add(dr)
        Next

        Document.GetSpecialDocRowWithMoeinCode(AppVar.FirstFundMoeinCode106, pc)
        For Each ch As DocRowCls In pc
            Dim dr As DataRow = PartnerTable.NewRow
            ch.DocRowCTRL = dr

            FillRowFromPartnerRow(ch)
            PartnerTable.Rows.Add(dr)
        Next

    End Sub

    Private Function IsDataRowValid(ByVal DR As DataRow) As Boolean
        Try
            If Not LocalSets.MYDate.MiladiDate Then LocalSets.MYDate.IsitShamsiDate(myTools.DataTools.NullFilter(DR.Item("CheckDate"), ""), True)
            Return True
        Catch ex As Exception
            FocusDatarowInGrid(DR)

            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Finds the grid row bound to this DataRow by reference and focuses it; if no row holds it,
    ''' focus is left unchanged.
    ''' </summary>
    Private Sub FocusDatarowInGrid(ByVal DR As DataRow)
        For i As Integer = 0 To MainView.RowCount - 1
            If Object.ReferenceEquals(MainView.GetDataRow(i), DR) Then
                MainView.FocusedRowHandle = i
            End If
        Next
    End Sub

    ''' <summary>
    ''' Copies a document row into its linked DataRow and sets Handled, so SaveDocumentData will not
    ''' add it again as a new row.
    ''' </summary>
    Private Sub FillRowFromCheckRow(ByVal CR As DocRowCls)
        With CType(CR.DocRowCTRL, DataRow)
            .Item("Ammount") = CR.Amount

            .Item("Comment") = CR.Comment
            .Item("AccountSysCode") = CR.AccountCode
        End With

        CType(CR.DocRowCTRL, DataRow).Item("Handled") = True

    End Sub

    ''' <summary>
    ''' Same as for main rows, plus the moein code; Handled keeps the row from being treated as new.
    ''' </summary>
    Private Sub FillRowFromPartnerRow(ByVal CR As DocRowCls)
        With CType(CR.DocRowCTRL, DataRow)

            .Item("MoeinAccountID") = CR.MoeinAccountCode
            .Item("Ammount") = CR.Amount
            .Item("AccountSysCode") = CR.AccountCode
            .Item("Comment") = CR.Comment

        End With
        CType(CR.DocRowCTRL, DataRow).Item("Handled") = True

    End Sub

    ''' <summary>
    ''' If SaveDocument reports failure, the Return skips the recalculation below, though Finally
    ''' still closes the loading indicator; after a success or an exception the partner split is
    ''' rebuilt.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click

        Dim p = Loading.Show(Me)
        Try
            SaveDocumentData()

            If Not SaveDocument() Then Return
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, Reflection.MethodInfo.GetCurrentMethod, ""))
        Finally
            Loading.Close(p)
        End Try

        SetPartnerAmount()

    End Sub

    ''' <summary>
    ''' Asks whether to continue when the document has no rows; answering No gives False.
    ''' </summary>
    Private Function IsValidate() As Boolean
        If Document.DocRows.Count = 0 Then

            If MyMsgBox(My.Resources.DocHasNoRowException, MsgBoxStyle.YesNo, "", Nothing, "") = MsgBoxResult.No Then Return False
        End If
        Return True

    End Function

    ''' <summary>
    ''' Returns True only after a successful save; both Catch branches fall through and return
    ''' False. Finally relocks the document in every case.
    ''' </summary>
    Private Function SaveDocument() As Boolean
        Try

            Document.SetLock(False)
            Document.Save(True)
            MyMsgBox(My.Resources.DataSavedSuccessfully, MsgBoxStyle.OkOnly, "", Nothing, "")
            Return True
        Catch ex As DocRowCls.EXPErrorInDocRowException
            Dim i = ex.DocRow
            If Document.ExistRow(i) Then
                If i.Type = DocRowCls.DocRowTypeCst.CheckIn Then
                    i.DocRowCTRL.RowError = ex.Message
                    FocusDatarowInGrid(CType(i.DocRowCTRL, DataRow))
                End If
            End If
            MyErrorMsgBox(My.Resources.NotSaved, i.ToString & vbNewLine & ex.Message, "")
        Catch ex As Exception
            MyErrorMsgBox(ex, My.Resources.NotSaved, False, "")
        Finally
            Document.SetLock(True)
        End Try
    End Function

    Private Sub GridControl1_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles MainGrid.KeyUp
        ' Ctrl+Delete removes the focused main row; the DataRow's resulting state is what
        ' CheckTableValues later checks to drop the matching document row.
        If My.Computer.Keyboard.CtrlKeyDown And e.KeyCode = Keys.Delete And MainView.FocusedRowHandle >= 0 Then
            MainView.DeleteRow(MainView.FocusedRowHandle)
        End If
    End Sub

    ''' <summary>
    ''' Order matters: deleted rows are handled first, then existing main rows are refreshed and new
    ''' ones added, then the partner split is recomputed from the new total before partner rows are
    ''' matched, and unmatched partner rows are marked for deletion last.
    ''' </summary>
    Private Sub SaveDocumentData()
        CheckTableValues()
        Dim acCol As New Collection
        'edit and add gardans

        Document.GetSpecialDocRowWithMoeinCode(AppVar.TankhahGardanMoeinCode61, acCol)
        For Each CheckCR As DocRowCls In acCol
            FillCheckFromItsCtrl(CheckCR)
        Next

        For Each dr As DataRow In MainTable.Rows
            ' Rows without Handled have no document row yet; FillCheckFromItsCtrl sets Handled, so
            ' each is added only once.
            If dr.Item("Handled") <> True Then
                Dim ch As New DocRowCls
                ch.DocRowCTRL = dr
                FillCheckFromItsCtrl(ch)
                Document.AddRow(ch)
            End If
        Next

        SetPartnerAmount()

        Dim partnerCollection As New Collection
        Document.GetSpecialDocRowWithMoeinCode(AppVar.FirstFundMoeinCode106, partnerCollection)
        Dim accountSysCode As Integer = 0
        Dim flg As Boolean = False
        ' Each PartnerTable row updates every moein 106 document row with the same AccountSysCode
        ' as an outgoing amount; when none matches, a new row is added.
        For Each dr As DataRow In PartnerTable.Rows
            accountSysCode = dr.Item("AccountSysCode")
            flg = False

            For Each cr As DocRowCls In partnerCollection
                If accountSysCode = cr.AccountCode Then
                    flg = True
                    cr.AmountOut = dr.Item("Ammount")
                    cr.Comment = dr.Item("Comment")

                    cr.MoeinAccountCode = dr.Item("MoeinAccountID")

                    cr.AmountStatus = DocRowCls.AmountStatusEnum.AmountOut
                End If
            Next
            If flg = False Then
                Dim cr As New DocRowCls
                cr.MoeinAccountCode = dr.Item("MoeinAccountID")
                cr.AccountCode = dr.Item("AccountSysCode")
                cr.AmountOut = dr.Item("Ammount")

                cr.AmountStatus = DocRowCls.AmountStatusEnum.AmountOut
                cr.Comment = dr.Item("Comment")

                Document.AddRow(cr)
            End If
        Next

        DeleteOldPartner()

    End Sub

    ''' <summary>
    ''' Marks for deletion every moein 106 document row whose account is no longer in PartnerTable;
    ''' when the main total is zero or less PartnerTable is empty, so all of them are marked.
    ''' </summary>
    Private Sub DeleteOldPartner()
        Dim partnerCollection As New Collection
        Document.GetSpecialDocRowWithMoeinCode(AppVar.FirstFundMoeinCode106, partnerCollection)
        Dim flg As Boolean = False

        For Each cr As DocRowCls In partnerCollection
            flg = False
            For Each dr As DataRow In PartnerTable.Rows
                If cr.AccountCode = dr.Item("AccountSysCode") Then
                    flg = True
                End If
            Next
            If Not flg Then cr.MarkForDelete = True
        Next

    End Sub

    ''' <summary>
    ''' Fills a main document row from its DataRow as an incoming amount under OpeningMoeinCode; a
    ''' null amount or account becomes 0, and the comment is always the form-wide Comment, not the
    ''' row's own.
    ''' </summary>
    Private Sub FillCheckFromItsCtrl(ByVal CR As DocRowCls)
        With CType(CR.DocRowCTRL, DataRow)
            CR.Amount = myTools.DataTools.NullFilter(.Item("Ammount"), 0)
            CR.Comment = Comment

            CR.AccountCode = myTools.DataTools.NullFilter(.Item("AccountSysCode"), 0)
            CR.AmountStatus = DocRowCls.AmountStatusEnum.AmountIn

            CR.MoeinAccountCode = OpeningMoeinCode
        End With
        CType(CR.DocRowCTRL, DataRow).Item("Handled") = True

    End Sub

    ''' <summary>
    ''' Drops CheckIn document rows whose DataRow was deleted or detached: rows with a nonzero
    ''' DetailCode are marked for deletion, others are removed from the document. Removal waits
    ''' until after the loop, so Document.DocRows is not changed while it is enumerated.
    ''' AcceptChanges then discards deleted rows, so the later loops over MainTable do not meet
    ''' them.
    ''' </summary>
    Private Sub CheckTableValues()
        Dim TankhahRows As New Collection
        For Each DR As DocRowCls In Document.DocRows
            If DR.Type = DocRowCls.DocRowTypeCst.CheckIn Then
                If DR.DocRowCTRL IsNot Nothing Then
                    If CType(DR.DocRowCTRL, DataRow).RowState = DataRowState.Deleted Or CType(DR.DocRowCTRL, DataRow).RowState = DataRowState.Detached Then
                        If DR.DetailCode <> 0 Then
                            DR.MarkForDelete = True
                        Else
                            TankhahRows.Add(DR)
                        End If
                    End If
                End If
            End If
        Next
        For Each DR As DocRowCls In TankhahRows
            Document.RemoveRow(DR)
        Next
        MainTable.AcceptChanges()
    End Sub

#End Region

#Region "Set Partner Amount"

    ''' <summary>
    ''' Sums Ammount over all main rows, treating nulls as 0.
    ''' </summary>
    Private Function TotalAmountMainTable() As Decimal
        Dim amount As Decimal = 0

        If MainTable.Rows.Count > 0 Then
            For Each dr As DataRow In MainTable.Rows
                amount += myTools.DataTools.NullFilter(dr.Item("Ammount"), 0)
            Next
        End If

        Return amount
    End Function

    ''' <summary>
    ''' Rebuilds PartnerTable from the main total. With a total of zero or less the table stays
    ''' empty; with exactly one partner it gets the whole total; otherwise each partner gets
    ''' StockPer times the total and the last gets what remains, so the shares add up exactly to the
    ''' total.
    ''' </summary>
    Private Sub SetPartnerAmount()
        For i = 0 To PartnerView.RowCount
            PartnerView.DeleteRow(0)
        Next

        Dim totalAmount As Decimal = TotalAmountMainTable()
        Dim totPartnerAmount As Decimal = 0 'for every partner
        Dim totalAmountSetted As Decimal = totalAmount 'for all partners

        If totalAmount <= 0 Then Return

        ' c counts partners and p numbers the current one from 1, so c = p marks the last partner.
        Dim c As Integer = PartnerList.Rows.Count
        Dim p As Integer = 1
        If c = p Then
            Dim partnerrow As DataRow = PartnerTable.NewRow
            partnerrow("Ammount") = totalAmount
            partnerrow("AccountSysCode") = PartnerList.Rows(0).Item("AccountSysCode")
            partnerrow("Comment") = Comment
            partnerrow("MoeinAccountID") = AppVar.FirstFundMoeinCode106
            PartnerTable.Rows.Add(partnerrow)
        Else
            For Each dr As DataRow In PartnerList.Rows

                Dim partnerrow As DataRow = PartnerTable.NewRow

                totPartnerAmount = dr.Item("StockPer") * totalAmount

                ' For a total of 1000 and StockPer values 0.3, 0.3, 0.4, the first two partners
                ' get 300 each, leaving 400, and the third, where p equals c, gets that 400 rather
                ' than its own product.
                partnerrow("Ammount") = IIf(c = p, totalAmountSetted, totPartnerAmount)

                totalAmountSetted = totalAmountSetted - totPartnerAmount
                partnerrow("AccountSysCode") = dr.Item("AccountSysCode")
                partnerrow("Comment") = Comment
                partnerrow("MoeinAccountID") = AppVar.FirstFundMoeinCode106

                PartnerTable.Rows.Add(partnerrow)
                p += 1
            Next

        End If
    End Sub

#End Region

End Class
