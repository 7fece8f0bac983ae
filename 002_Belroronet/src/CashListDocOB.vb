' Builds and saves an opening-balance cash document for one project, showing its cash rows in one
' grid and the partners' shares of that cash in another. SetData must run first: it loads the
' lookup lists, creates the document and, when the document already has a code, copies its cash
' and person rows into the two tables. Each document row is tied to its grid row through
' DocRowCTRL, and the Handled column marks grid rows that already have a document row. On save,
' cash rows are pushed into the document, partner shares are recomputed from the cash total and
' matched to person rows by account code, and partners no longer listed are marked for deletion.
Option Compare Text

Imports System.Windows.Forms
Imports DevExpress.XtraEditors
Imports DevExpress.XtraSplashScreen
Imports Belroro.net.AccountCls

''' <summary>
''' Opening Balance Cash
''' </summary>
Partial Public Class CashListDocOB
    Inherits XtraUserControl

    ''' <summary>
    ''' Grid-bound cash rows, one per cash document row; its Handled column tells the save step
    ''' whether a row still needs a new document row.
    ''' </summary>
    Dim CashTable As DataTable 'as dataset table
    Dim PartnerTable As DataTable
    ''' <summary>
    ''' Needs a StockPer column for more than one partner, because SetPartnerAmount multiplies it by
    ''' the cash total.
    ''' </summary>
    Public PartnerList As DataTable       'list of partner has share
    Dim Document As DocumentCls
    Public MoeinPartnerList As DataTable  'list of moein partner has share
    Public CashList As DataTable

    ''' <summary>
    ''' Passed to every DocumentCls built in SetData.
    ''' </summary>
    Dim OpeningMoeinCode As Integer = AppVar.CashMoeinCode
    ''' <summary>
    ''' Built in SetData from a resource text plus the project name, then written into each saved
    ''' cash row and each generated partner row.
    ''' </summary>
    Dim Comment As String = ""

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        MakeMainTable()
        MakePartnerTable()

        ' The tables are bound once here, so later calls only add or remove rows and the grids
        ' stay bound to the same objects.
        CashGrid.DataSource = CashTable
        PartnerGrid.DataSource = PartnerTable
    End Sub

    Private Sub MakePartnerTable()
        PartnerTable = New DataTable

        Dim dc As DataColumn = New DataColumn("Comment", GetType(String))
        dc.DefaultValue = DBNull.Value
        PartnerTable.Columns.Add(dc)

        dc = New DataColumn("AccountSysCode", GetType(Integer))
        PartnerTable.Columns.Add(dc)

        dc = New DataColumn("Ammount", GetType(Decimal))
        PartnerTable.Columns.Add(dc)

        dc = New DataColumn("MoeinAccountID", GetType(Integer))
        PartnerTable.Columns.Add(dc)

        ' Set to True once a document row owns this grid row; rows created by SetPartnerAmount
        ' keep the False default.
        dc = New DataColumn("Handled", GetType(Boolean))
        dc.DefaultValue = False
        PartnerTable.Columns.Add(dc)

    End Sub

    Private Sub MakeMainTable()
        CashTable = New DataTable

        Dim dc As DataColumn

        'add amount column 
        dc = New DataColumn("Comment", GetType(String))
        dc.DefaultValue = DBNull.Value
        CashTable.Columns.Add(dc)
        dc = New DataColumn("Ammount", GetType(Decimal))
        CashTable.Columns.Add(dc)

        dc = New DataColumn("AccountSysCode", GetType(Integer))
        CashTable.Columns.Add(dc)
        dc = New DataColumn("Handled", GetType(Boolean))
        dc.DefaultValue = False
        CashTable.Columns.Add(dc)

    End Sub

    Private Sub SetACCDataSources()
        'get account name without moein name,tafzily name
        AccountCMB.DataSource = CashList
        AccountCMB.DisplayMember = "Title"
        AccountCMB.ValueMember = "AccountSysCode"

        Dim FocusField As String = MySetting.SqlGetSetting("Interface.DocFormAccountCmbFocusField", "Title", MySetting.SettingType.General, Nothing)
        Dim myAcccustomizer As New Customizer.GridLookUpEditRepositoryCustomizer(AccountCMB, FocusField)
        myAcccustomizer.LoadLayout("DocFormAccountCMBLookupGrid")
        myAcccustomizer.SetDefaultSettings()
    End Sub

    Private Sub LoadPartnerCMB()
        If PartnerList Is Nothing Then PartnerList = OpeningBalanceCls.GetPartners
        PartnerCMB.DataSource = PartnerList
        PartnerCMB.DisplayMember = "Title"
        PartnerCMB.ValueMember = "AccountSysCode"

        Dim FocusField As String = MySetting.SqlGetSetting("Interface.DocFormAccountCmbFocusField", "Title", MySetting.SettingType.General, Nothing)
        Dim myAcccustomizer As New Customizer.GridLookUpEditRepositoryCustomizer(PartnerCMB, FocusField)
        myAcccustomizer.LoadLayout("DocFormAccountCMBLookupGrid")
    End Sub

    Private Sub LoadMoeinPartnersAccount()
        MoeinPartnerCMB.DataSource = MoeinPartnerList
        MoeinPartnerCMB.DisplayMember = "Title"
        MoeinPartnerCMB.ValueMember = "AccountId"

        Dim FocusField As String = MySetting.SqlGetSetting("Interface.DocFormAccountCmbFocusField", "Title", MySetting.SettingType.General, Nothing)
        Dim myAcccustomizer As New Customizer.GridLookUpEditRepositoryCustomizer(MoeinPartnerCMB, FocusField)
        myAcccustomizer.LoadLayout("DocFormAccountCMBLookupGrid")
    End Sub

    ''' <summary>
    ''' Always returns 1; a projectId of -1 is stored as 0 before the document is created.
    ''' </summary>
    Public Function SetData(projectId As Integer, projectName As String, partnerListTable As DataTable, moeinPartnerListTable As DataTable)
        CashList = AccountsList(CSTAcountCode0.Cash, 0)
        PartnerList = partnerListTable
        MoeinPartnerList = moeinPartnerListTable

        If projectId = -1 Then
            projectId = 0
        End If

        SetACCDataSources()
        LoadPartnerCMB()
        LoadMoeinPartnersAccount()

        ' A DocCode above zero means the document already has a code, so its rows are converted
        ' and loaded into the grids; otherwise both grids stay empty.
        Document = New DocumentCls(projectId, OpeningMoeinCode, "")
        Comment = My.Resources.ObCashComment & projectName

        Document.Comment = Comment
        Document.DocDate = AppVar.StartYearDate
        Document.Lock = True

        ' Clears rows left from an earlier SetData call before any document rows are loaded.
        DeleteRowsOfTables()

        If Document.DocCode > 0 Then
            Document.Convert()
            PrepareTable()
        End If

        Return 1
    End Function

    ''' <summary>
    ''' Deletes the top row of each view over and over, counting from its row count at the start, so
    ''' the grids are empty before new rows are loaded.
    ''' </summary>
    Private Sub DeleteRowsOfTables()
        Dim count As Integer = PartnerView.RowCount
        Dim i As Integer = 0
        While i <= count
            PartnerView.DeleteRow(0)
            i = i + 1
        End While

        Dim countCash As Integer = CashView.RowCount
        Dim j As Integer = 0
        While j <= countCash
            CashView.DeleteRow(0)
            j = j + 1
        End While

    End Sub

    ''' <summary>
    ''' Each document row gets a new DataRow as its DocRowCTRL before filling, so later saves read
    ''' edits straight from that grid row.
    ''' </summary>
    Private Sub PrepareTable()
        Dim cashDR As New Collection
        Dim checkDR As New Collection
        Dim newR As DataRow

        Document.GetSpecialDocRow(DocRowCls.DocRowTypeCst.Cash, cashDR)

        For Each checkrow As DocRowCls In cashDR
            newR = CashTable.NewRow
            checkrow.DocRowCTRL = newR

            FillRowFromCheckRow(checkrow)

            CashTable.Rows.Add(newR)
        Next

        Document.GetSpecialDocRow(DocRowCls.DocRowTypeCst.Person, checkDR)

        For Each partnerRow As DocRowCls In checkDR
            newR = PartnerTable.NewRow
            partnerRow.DocRowCTRL = newR

            FillRowFromPartnerRow(partnerRow)

            PartnerTable.Rows.Add(newR)
        Next
    End Sub

    Private Function IsDataRowValid(ByVal DR As DataRow) As Boolean
        Try
            If MYDate.MiladiDate = False Then MYDate.IsitShamsiDate(myTools.NullFilter(DR("CheckDate"), ""), True)
            Return True
        Catch ex As Exception
            FocusDatarowInGrid(DR)
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Compares data rows by reference over visible handles. The last match gets focus, and no
    ''' match leaves focus where it was.
    ''' </summary>
    Private Sub FocusDatarowInGrid(ByVal DR As DataRow)
        For i As Integer = 0 To CashView.RowCount - 1
            If ReferenceEquals(CashView.GetDataRow(i), DR) Then CashView.FocusedRowHandle = i
        Next
    End Sub
    Private Sub FillRowFromCheckRow(ByVal CR As DocRowCls)
        Dim TR As DataRow = CR.DocRowCTRL

        TR("Ammount") = CR.Amount
        TR("Comment") = CR.Comment
        TR("AccountSysCode") = CR.AccountCode
        ' Handled stops SaveDocumentData from adding this row to the document a second time.
        CType(CR.DocRowCTRL, DataRow).Item("Handled") = True
    End Sub
    Private Sub FillRowFromPartnerRow(ByVal CR As DocRowCls)
        Dim elementRow As DataRow = CR.DocRowCTRL

        elementRow.Item("MoeinAccountID") = CR.MoeinAccountCode
        elementRow.Item("Ammount") = CR.Amount
        elementRow.Item("AccountSysCode") = CR.AccountCode
        elementRow.Item("Comment") = CR.Comment
        CType(CR.DocRowCTRL, DataRow).Item("Handled") = True
    End Sub

    ''' <summary>
    ''' If SaveDocument returns False, Exit Sub still runs the Finally block but skips
    ''' SetPartnerAmount. After an exception caught here, the partner shares are recomputed.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Dim w = Loading.Show(Me)
        Try
            SaveDocumentData()
            If SaveDocument() = False Then Exit Sub


        Catch ex As Exception
            Call MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
        Finally
            Loading.Close(w)
        End Try
        SetPartnerAmount()
    End Sub

    Private Function IsValidate() As Boolean
        'Document is Valid then save

        If Document.DocRows.Count = 0 Then
            If MyMsgBox(My.Resources.DocHasNoRowException, MsgBoxStyle.YesNo, "", Nothing, "") = MsgBoxResult.No Then Return False
        End If

        Return True
    End Function

    Private Function SaveDocument() As Boolean
        Try


            ' The document is unlocked only while it saves. The Finally block locks it again even
            ' if Save throws.
            Document.SetLock(False)
            Try
                Document.Save(True)
            Finally
                Document.SetLock(True)
            End Try
            MyMsgBox(My.Resources.DataSavedSuccessfully, MsgBoxStyle.OkOnly, "", Nothing, "")

            Return True

        Catch ex As DocRowCls.EXPErrorInDocRowException
            Dim DR As DocRowCls = ex.DocRow
            If Document.ExistRow(DR) = True Then
                'فقط اگر چک وارد شده
                If DR.Type = DocRowCls.DocRowTypeCst.CheckIn Then
                    DR.DocRowCTRL.RowError = ex.Message
                    FocusDatarowInGrid(DR.DocRowCTRL)
                End If
            End If
            MyErrorMsgBox(My.Resources.NotSaved, DR.ToString & vbNewLine & ex.Message, "")
        Catch ex As Exception
            MyErrorMsgBox(ex, My.Resources.NotSaved, False, "")
        End Try
    End Function

    Private Sub GridControl1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CashGrid.KeyUp
        ' Negative handles, such as group or new-item rows, are skipped. The document row is
        ' dropped later by CheckTableValues.
        If My.Computer.Keyboard.CtrlKeyDown And e.KeyCode = Keys.Delete Then
            If CashView.FocusedRowHandle >= 0 Then
                CashView.DeleteRow(CashView.FocusedRowHandle)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Order matters here. Deleted grid rows are removed first. Existing cash rows are refreshed,
    ''' then new rows are added. Partner shares are then rebuilt from the new cash total before they
    ''' are matched to person rows.
    ''' </summary>
    Private Sub SaveDocumentData()
        CheckTableValues()
      

     
        'cash
        Dim checkDR As New Collection
        Dim newDR As DocRowCls


        'Cash
        'Cash
        'Cash
        Document.GetSpecialDocRow(DocRowCls.DocRowTypeCst.Cash, checkDR)

        For Each CR As DocRowCls In checkDR
            FillCheckFromItsCtrl(CR)

        Next

        'Cash
        'Cash
        'Cash
        For Each DR As DataRow In CashTable.Rows
            ' Rows loaded by PrepareTable or saved before are Handled, so only rows typed in since
            ' then become new document rows.
            If DR("Handled") <> True Then
                newDR = New DocRowCls
                newDR.DocRowCTRL = DR
                FillCheckFromItsCtrl(newDR)

                Document.AddRow(newDR)


            End If
        Next

        ' Partner shares must be rebuilt from the updated cash total before they are copied into
        ' person rows.
        SetPartnerAmount()

        'PARTNER
        'PARTNER
        'PARTNER
        Dim partnerDR As New Collection

        Document.GetSpecialDocRow(DocRowCls.DocRowTypeCst.Person, partnerDR)

        'sharke jadid ta ghabl nabode


        Dim AccountCode As Integer = 0
        Dim IsExist As Boolean = False

        For Each rowElement As DataRow In PartnerTable.Rows
            AccountCode = rowElement("AccountSysCode")
            IsExist = False

            For Each DR As DocRowCls In partnerDR
                ' Person rows are matched by account code. Every matching row gets the share as
                ' AmountOut.
                If AccountCode = DR.AccountCode Then
                    IsExist = True
                    DR.AmountOut = rowElement("Ammount") : DR.Comment = rowElement("Comment") : DR.MoeinAccountCode = rowElement("MoeinAccountID")
                    DR.AmountStatus = DocRowCls.AmountStatusEnum.AmountOut
                End If
            Next

            If IsExist = False Then
                Dim NR As New DocRowCls : NR.MoeinAccountCode = rowElement("MoeinAccountID")
                NR.AccountCode = rowElement("AccountSysCode") : NR.AmountOut = rowElement("Ammount") : NR.AmountStatus = DocRowCls.AmountStatusEnum.AmountOut : NR.Comment = rowElement("Comment")
                Document.AddRow(NR)
            End If
        Next

        'sharke ghadim ke dar sistem vojod dasht hazf mishavad
        DeleteOldPartner()


    End Sub

    ''' <summary>
    ''' Any person row whose account code is missing from PartnerTable is marked for delete, not
    ''' removed, so the save step can handle it.
    ''' </summary>
    Private Sub DeleteOldPartner()
        'PARTNER
        'PARTNER
        'PARTNER

        Dim DRCollection As New Collection

        Document.GetSpecialDocRow(DocRowCls.DocRowTypeCst.Person, DRCollection)

        Dim IsExist As Boolean = False
        For Each DR As DocRowCls In DRCollection
            IsExist = False

            For Each elementR As DataRow In PartnerTable.Rows
                If DR.AccountCode = elementR("AccountSysCode") Then IsExist = True
            Next
            If IsExist = False Then
                DR.MarkForDelete = True
            End If
        Next

    End Sub

    Private Sub FillCheckFromItsCtrl(ByVal CR As DocRowCls)
        Dim TR As DataRow = CR.DocRowCTRL
        CR.Amount = myTools.NullFilter(TR("Ammount"), 0)
        ' The grid comment is ignored. Every cash row is saved with the document-level comment.
        CR.Comment = Comment
        CR.AccountCode = myTools.NullFilter(TR("AccountSysCode"), 0)
        CType(CR.DocRowCTRL, DataRow).Item("Handled") = True
    End Sub

    Private Sub CheckTableValues()
        Dim deleteItems As New Collection

        'Senad ya Check hazf shode
        'senadi ke hazf mishavad , agar darun maghs darad vaghe nemishavad va baraye zakhire rikhte mishavad
        For Each DR As DocRowCls In Document.DocRows
            ' The document is only checked here; rows to remove are gathered first because
            ' Document.DocRows is being looped over.
            If DR.Type = DocRowCls.DocRowTypeCst.Cash AndAlso Not DR.DocRowCTRL Is Nothing Then
                If CType(DR.DocRowCTRL, DataRow).RowState = DataRowState.Deleted Or CType(DR.DocRowCTRL, DataRow).RowState = DataRowState.Detached Then
                    ' A row with a DetailCode is marked for delete on save. A row without one is
                    ' dropped from the document at once.
                    If DR.DetailCode Then
                        DR.MarkForDelete = True
                    Else
                        deleteItems.Add(DR)
                    End If
                End If
            End If
        Next

        For Each DR As DocRowCls In deleteItems
            Document.RemoveRow(DR)
        Next
        ' AcceptChanges removes deleted rows from CashTable, so the later loop over CashTable.Rows
        ' reads no deleted rows.
        CashTable.AcceptChanges()
    End Sub

    Private Function TotalAmountMainTable() As Decimal
        Dim total As Decimal
        total = 0

        If CashTable.Rows.Count Then
            For Each tableRow As DataRow In CashTable.Rows
                ' Null amounts count as 0.
                total += DataTools.NullFilter(tableRow.Item("Ammount"), 0)
            Next
        End If

        Return total
    End Function

    ''' <summary>
    ''' Rebuilds PartnerTable from scratch, so any manual edits to partner rows are replaced. No
    ''' rows are created when the cash total is zero or negative.
    ''' </summary>
    Private Sub SetPartnerAmount()
        Dim amountAll As Decimal
        Dim amountPart As Decimal
        Dim newRowPartner As DataRow

        Dim count As Integer = PartnerView.RowCount
        Dim j As Integer = 0
        While j <= count
            PartnerView.DeleteRow(0)
            j = j + 1
        End While

        amountAll = TotalAmountMainTable()
        amountPart = 0
        Dim total = amountAll

        If amountAll > 0 Then
            Dim countOfUser = PartnerList.Rows.Count
            Dim index = 1
            ' With a single partner the whole total goes to that partner, and StockPer is not
            ' read.
            If countOfUser = index Then
                newRowPartner = PartnerTable.NewRow
                newRowPartner("Ammount") = amountAll
                newRowPartner("AccountSysCode") = PartnerList.Rows(0)("AccountSysCode")
                newRowPartner("Comment") = Comment
                newRowPartner("MoeinAccountID") = AppVar.FirstFundMoeinCode106

                PartnerTable.Rows.Add(newRowPartner)
            Else
                For Each rowElement As DataRow In PartnerList.Rows
                    newRowPartner = PartnerTable.NewRow
                    amountPart = rowElement.Item("StockPer") * amountAll
                    ' The last partner gets whatever remains instead of its own product, so the
                    ' shares always add up to the total. For example, a total of 1000 with
                    ' StockPer values 0.3 and 0.7 gives 300, then the remaining 700.
                    newRowPartner("Ammount") = IIf(countOfUser = index, total, amountPart)
                    total = total - amountPart
                    newRowPartner("AccountSysCode") = rowElement("AccountSysCode")
                    newRowPartner("Comment") = Comment
                    ' Every partner share is posted under the same moein code, whatever the
                    ' partner's own account.
                    newRowPartner("MoeinAccountID") = AppVar.FirstFundMoeinCode106

                    PartnerTable.Rows.Add(newRowPartner)
                    index = index + 1
                Next
            End If

        End If


    End Sub
End Class
