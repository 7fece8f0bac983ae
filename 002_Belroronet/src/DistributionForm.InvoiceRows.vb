' Keeps a grid of distribution rows, each tied to an invoice, in step with a current invoice
' object and the distribution's body table. A code typed into a cell sets CurrentInvoiceCode,
' which loads an InvoiceCls and raises the change events. FillRow then copies the invoice's
' details into the focused data row, and MakeNewRow appends a blank row when none is left. A row
' counts as empty or filled only by its invoice serial, so IsRowFilled, FindNewRow, ActiveNewRow
' and FindInvoiceInTable all go through RowInvoiceCode. Per-row errors are kept as bracketed
' tokens in an "Error" column. Option Compare Text makes this file's = and <> string comparisons
' ignore case.
Option Compare Text
Imports PelvaVel
Imports PelvaVel.myTools
Imports System.Windows.Forms
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns

Partial Public Class DistributionForm
    Inherits DevExpress.XtraEditors.XtraForm
    Implements IMDIChildWithDefaultRibbonPageWhenMerged

    ''' <summary>
    ''' Down arrow in the invoice combo opens its popup; sender is late-bound, so the call is
    ''' resolved at run time and any failure is ignored.
    ''' </summary>
    Private Sub ComboEditor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles InvoiceCmbEditor.KeyDown
        If e.KeyData = Keys.Down Then
            Try
                sender.showpopup()
            Catch ex As Exception
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Storing a previous distribution serial also enables both print buttons, so printing becomes
    ''' available once a serial is set.
    ''' </summary>
    Private Property OldDistributionSerialNo As Integer
        Get
            Return _OldDistributionSerialNo
        End Get
        Set(value As Integer)
            _OldDistributionSerialNo = value
            FastPrintBTN.Enabled = True
            ViewPrintBTN.Enabled = True
        End Set
    End Property
    ''' <summary>
    ''' Escape in the code combo closes the grid's active editor, reached through the focused
    ''' column's view.
    ''' </summary>
    Private Sub ComboKeyPressed(ByVal s As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles codecmbeditor.KeyPress
        If e.KeyChar = Chr(Keys.Escape) Then
            MainGridView.FocusedColumn.View.HideEditor()
            Return
        End If

    End Sub
    ''' <summary>
    ''' Reading gives 0 when no invoice is loaded. Writing zero or a negative value clears the
    ''' invoice, and a positive value builds a new InvoiceCls from that serial with 0 as second
    ''' argument. Both go through CurrentInvoice so the events fire: setting 125 loads invoice 125
    ''' and raises both events, while setting -1 raises only InvoiceChanged.
    ''' </summary>
    Private Property CurrentInvoiceCode As Integer
        Get
            If _CurrentInvoice Is Nothing Then Return 0
            Return _CurrentInvoice.InvoiceSerial
        End Get
        Set(value As Integer)
            If value <= 0 Then
                CurrentInvoice = Nothing
            Else
                CurrentInvoice = New InvoiceCls(value, 0)
            End If
        End Set
    End Property
    ''' <summary>
    ''' Every assignment raises InvoiceChanged, even when the same object is assigned again;
    ''' InvoiceChangedNotNull follows only for a non-null invoice.
    ''' </summary>
    Private Property CurrentInvoice As InvoiceCls
        Get
            Return _CurrentInvoice
        End Get
        Set(value As InvoiceCls)
            _CurrentInvoice = value
            RaiseEvent InvoiceChanged()
            If Not value Is Nothing Then RaiseEvent InvoiceChangedNotNull()
        End Set
    End Property
    ''' <summary>
    ''' Copies the loaded invoice into the focused row and commits with AcceptChanges, so the row is
    ''' not left marked as modified. It needs _CurrentInvoice set and a data row focused;
    ''' CellValueChanged calls it only after a positive code was loaded.
    ''' </summary>
    Public Sub FillRow()
        Dim DR As DataRow = MainGridView.GetDataRow(MainGridView.FocusedRowHandle)
        DR.BeginEdit()
        DR.Item("CustomerName") = _CurrentInvoice.CustomerName
        DR.Item("PaymentDate") = _CurrentInvoice.PaymentDate
        ' The InvoiceDate column receives the invoice's PaymentDate as well.
        DR.Item("InvoiceDate") = _CurrentInvoice.PaymentDate
        DR.Item("TotalAmount") = _CurrentInvoice.TotalAmount
        DR.Item("InvoiceWieght") = _CurrentInvoice.TotalWeight
        DR.Item("GoodCount") = _CurrentInvoice.TotalItems
        DR.Item("InvoiceSerialCode") = _CurrentInvoice.InvoiceSerial
        ' Both serial columns get the same invoice serial.
        DR.Item("InvoiceCode") = _CurrentInvoice.InvoiceSerial
        ' Any exception while reading a visitor title is swallowed, leaving that cell as it was
        ' and letting the rest of the fill continue.
        Try
            DR.Item("Visitor1") = IIf(_CurrentInvoice.VisitorInfo Is Nothing, "", _CurrentInvoice.VisitorInfo.Title)
        Catch ex As Exception
        End Try
        Try
            DR.Item("Visitor2") = IIf(_CurrentInvoice.Visitor2Info Is Nothing, "", _CurrentInvoice.Visitor2Info.Title)
        Catch ex As Exception
        End Try

        DR.Item("InvoiceNo") = _CurrentInvoice.InvoiceNo
        DR.Item("InvoiceComment") = _CurrentInvoice.Comment
        DR.EndEdit()
        DR.AcceptChanges()
        ' Records the loaded code as LastInvoiceCode, then refreshes the totals labels.
        LastInvoiceCode = CurrentInvoiceCode
        FillTotalBox()

    End Sub
    ''' <summary>
    ''' Reloads the invoice named by the focused row's FK_InvoiceSerial and rewrites the row's
    ''' invoice columns, then repaints that row. The inner Catch rolls back the row's pending edits
    ''' on any error, and the outer Finally refreshes the totals in every case.
    ''' </summary>
    Public Sub RefreshRow()
        Try

            ' A negative handle means no data row is focused, so there is nothing to refresh.
            If MainGridView.FocusedRowHandle < 0 Then Return
            Dim DR As DataRow = MainGridView.GetDataRow(MainGridView.FocusedRowHandle)
            Try
                ' A null or zero serial clears CurrentInvoice here and the next line returns
                ' without touching the row.
                CurrentInvoiceCode = NullFilter(DR.Item("FK_InvoiceSerial"), 0)
                If CurrentInvoice Is Nothing Then Return
                DR.BeginEdit()
                DR.Item("CustomerName") = _CurrentInvoice.CustomerName
                DR.Item("PaymentDate") = _CurrentInvoice.PaymentDate
                DR.Item("InvoiceDate") = _CurrentInvoice.PaymentDate
                DR.Item("TotalAmount") = _CurrentInvoice.TotalAmount
                DR.Item("InvoiceWieght") = _CurrentInvoice.TotalWeight
                DR.Item("GoodCount") = _CurrentInvoice.TotalItems
                Try
                    DR.Item("Visitor1") = IIf(_CurrentInvoice.VisitorInfo Is Nothing, "", _CurrentInvoice.VisitorInfo.Title)
                Catch ex As Exception
                End Try
                Try
                    DR.Item("Visitor2") = IIf(_CurrentInvoice.Visitor2Info Is Nothing, "", _CurrentInvoice.Visitor2Info.Title)
                Catch ex As Exception
                End Try

                DR.Item("InvoiceNo") = _CurrentInvoice.InvoiceNo
                DR.Item("InvoiceComment") = _CurrentInvoice.Comment
                DR.Item("InvoiceSerialCode") = _CurrentInvoice.InvoiceSerial
                DR.Item("InvoiceCode") = _CurrentInvoice.InvoiceSerial
                DR.EndEdit()
                DR.AcceptChanges()
                ' Repaints the row after AcceptChanges so the grid shows the committed values.
                MainGridView.RefreshRow(MainGridView.FocusedRowHandle)
            Catch ex As Exception
                DR.RejectChanges()
            Finally
            End Try
        Catch ex As Exception
        Finally
            FillTotalBox()
        End Try
    End Sub
    ''' <summary>
    ''' Formats resource texts with the distribution's totals, so each text needs a {0} placeholder.
    ''' </summary>
    Private Sub FillTotalBox()
        TotalWeightLBL.Caption = String.Format(My.Resources.TotalWeightTXT, Distribution.TotalWeight)
        TotalItemLBL.Caption = String.Format(My.Resources.TotalItemsTXT, Distribution.TotalItem)
    End Sub
    ''' <summary>
    ''' Wraps the text in angle brackets and appends it to the row's Error column unless already
    ''' present, copying the result to RowError so the grid marks the row. For example, adding "Qty"
    ''' to "&lt;Date&gt;" gives "&lt;Date&gt;&lt;Qty&gt;", and adding it again changes nothing.
    ''' Without DR the row comes from Handle, which defaults to 0. The Error column is expected to
    ''' hold a string.
    ''' </summary>
    Private Sub AddError(ErrTxt As String, Optional Handle As Integer = 0, Optional DR As DataRow = Nothing)
        ErrTxt = "<" & ErrTxt & ">"
        If DR Is Nothing Then DR = MainGridView.GetDataRow(Handle)
        Dim S As String = DR.Item("Error")
        If S.Contains(ErrTxt) Then Return
        S &= ErrTxt
        DR.Item("Error") = S
        DR.RowError = S
    End Sub
    ''' <summary>
    ''' Reverse of AddError: removes every occurrence of the bracketed token, so removing "Date"
    ''' from "&lt;Date&gt;&lt;Qty&gt;" leaves "&lt;Qty&gt;". When the token is absent nothing is
    ''' written.
    ''' </summary>
    Private Sub RemoveError(ErrTxt As String, Optional Handle As Integer = 0, Optional DR As DataRow = Nothing)
        ErrTxt = "<" & ErrTxt & ">"
        If DR Is Nothing Then DR = MainGridView.GetDataRow(Handle)
        Dim S As String = DR.Item("Error")
        If S.Contains(ErrTxt) = False Then Return
        S = S.Replace(ErrTxt, "")
        DR.Item("Error") = S
        DR.RowError = S
    End Sub
    ''' <summary>
    ''' Numbers rows 1 to N in the grid's current visual order rather than table order, which is why
    ''' it runs after sorting ends.
    ''' </summary>
    Private Sub SetRowNo()
        Dim i As Integer = 1
        If MainGridView.RowCount = 0 Then Return
        For i = 0 To MainGridView.RowCount - 1
            Dim RW As DataRowView = MainGridView.GetRow(i)
            RW.Item("RowNo") = i + 1
        Next
    End Sub
    ''' <summary>
    ''' Appends a blank row numbered one past the table's row count and accepts it, so it is not
    ''' pending as an added row. With three rows present, the new one gets RowNo 4. With
    ''' CheckNullRow, nothing is added if any table row still lacks an invoice serial, so repeated
    ''' calls after filling keep a single empty row.
    ''' </summary>
    Private Sub MakeNewRow(Optional CheckNullRow As Boolean = False)
        Dim DR As DataRow
        If CheckNullRow Then
            For Each drr As DataRow In Distribution.DistributionBody.Rows
                If IsRowFilled(Nothing, drr) = False Then Return
            Next
        End If
        DR = Distribution.DistributionBody.NewRow
        DR.Item("RowNo") = Distribution.DistributionBody.Rows.Count + 1
        Distribution.DistributionBody.Rows.Add(DR)
        DR.AcceptChanges()
    End Sub
    ''' <summary>
    ''' Returns the first table row without a positive invoice serial, or Nothing when every row is
    ''' filled.
    ''' </summary>
    Private Function FindNewRow() As DataRow
        For Each DR As DataRow In Distribution.DistributionBody.Rows
            If IsRowFilled(Nothing, DR) = False Then Return DR
        Next
        Return Nothing
    End Function
    ''' <summary>
    ''' Scans grid rows from the bottom up and focuses the last one lacking an invoice. It then
    ''' focuses column ColField only if that column is visible and editable. Any error, such as an
    ''' unknown field name, is swallowed, and nothing happens when all rows are filled.
    ''' </summary>
    Private Sub ActiveNewRow(Optional ColField As String = "")
        Try
            For RowIndex As Integer = MainGridView.RowCount - 1 To 0 Step -1

                If IsRowFilled(MainGridView.GetRow(RowIndex)) = False Then
                    MainGridView.FocusedRowHandle = RowIndex
                    If ColField <> "" Then
                        With MainGridView.Columns(ColField)
                            If .Visible And .OptionsColumn.AllowEdit And .OptionsColumn.AllowEdit Then
                                MainGridView.FocusedColumn = MainGridView.Columns(ColField)
                            End If
                        End With
                    End If
                    Exit For
                End If
            Next
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Moves focus to the next visible column that allows focus and is not read-only, wrapping to
    ''' the next row's first column past the end. A set NotFocusNextCol flag cancels exactly one
    ''' move and is cleared, which lets CellValueChanged's error handling keep focus on the failed
    ''' cell.
    ''' </summary>
    Private Sub FocuseNextCol()

        If NotFocusNextCol Then
            NotFocusNextCol = False
            Return
        End If
        Dim ColIndex As Integer = MainGridView.FocusedColumn.VisibleIndex

        Do
            ColIndex = ColIndex + 1
            If ColIndex > MainGridView.Columns.Count Then
                If MainGridView.FocusedRowHandle < MainGridView.RowCount - 1 Then
                    ColIndex = 0
                    MainGridView.FocusedRowHandle = MainGridView.FocusedRowHandle + 1
                Else
                    Exit Do
                End If
            End If
            Dim column As GridColumn = MainGridView.GetVisibleColumn(ColIndex)
            If column IsNot Nothing Then
                ' Columns are accepted only while CurrentInvoiceCode is non-zero. Moving to
                ' another row reloads that code through FocusedRowChanged, so the search continues
                ' down until a row with an invoice offers a column, or it stops on the last row.
                If column.OptionsColumn.AllowFocus And Not column.OptionsColumn.ReadOnly And CurrentInvoiceCode <> 0 Then
                    MainGridView.FocusedColumn = column
                    Exit Do
                End If
            End If
        Loop

    End Sub
    ''' <summary>
    ''' Rebinds the invoice lookup to a fresh list through a new BindingSource. Unless NoPopulate is
    ''' set, it rebuilds the columns and applies the saved layout plus a first-focus field read from
    ''' settings keyed by the form name, defaulting to "CustomerName". Errors in that step are
    ''' reported, not thrown.
    ''' </summary>
    Private Sub RefreshInvoices(Optional NoPopulate As Boolean = False)
        Dim BS As New BindingSource
        BS.DataSource = DistributionCls.ListInvoiceForDistribution(0, 0, False, 0)
        InvoiceCmbEditor.DataSource = BS
        If NoPopulate = False Then
            InvoiceCmbEditor.View.PopulateColumns()
            Try
                Dim FirstFocusField As String = MySetting.SqlGetSetting("Interface." & Me.Name & "Invoicecmbfirstfocusfield", "CustomerName", MySetting.SettingType.Normal, Nothing)
                Dim Custom As New Customizer.GridLookUpEditRepositoryCustomizer(Me.InvoiceCmbEditor, FirstFocusField)
                Custom.LoadLayout("InvoiceListCMBLoockupGrid")
                Custom.SetDefaultSettings()
            Catch ex As Exception
                MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
            End Try
        End If
    End Sub

    ''' <summary>
    ''' A saved distribution, one with a positive serial, loads all header controls. For an unsaved
    ''' one only the number is set: one more than the box's current value when DontRefreshPricingNo
    ''' is set (41 becomes 42), otherwise a new number from the object. The body table is then bound
    ''' to the grid. The value must not be Nothing.
    ''' </summary>
    Private Property Distribution As DistributionCls
        Get
            Return _Distribution
        End Get
        Set(value As DistributionCls)
            _Distribution = value
            If _Distribution.DistributionSerial > 0 Then
                DateBox.ShamsiDate = _Distribution.DistributionDate
                NumberBox.EditValue = _Distribution.DistributionNo
                Field1Box.EditValue = _Distribution.Field1
                Field2Box.EditValue = _Distribution.Field2
                Field3Box.EditValue = _Distribution.Field3
                DriverCode = _Distribution.DriverSysCode
                CarID = _Distribution.CarID
                DistributorCode = _Distribution.DistributorSysCode
            Else
                If DontRefreshPricingNo Then
                    NumberBox.EditValue += 1
                Else
                    NumberBox.EditValue = Distribution.NewDistributionNo()
                End If

            End If
            CommentBox.Text = _Distribution.Comment
            MainGrid.DataSource = _Distribution.DistributionBody
            FillTotalBox()
        End Set
    End Property

    ''' <summary>
    ''' After a save a new distribution is started; in edit mode the form closes instead of
    ''' preparing the next entry.
    ''' </summary>
    Private Sub Distribution_SaveCompleted(Sender As InvoiceCls)
        CrateNewDistribution()
        If EditMode Then Me.Close() : Return
        FocusFirstObjectForNewInvoice()
    End Sub

    ''' <summary>
    ''' Focuses the configured control if one is set, otherwise the grid row.
    ''' </summary>
    Private Sub FocusFirstObjectForNewInvoice()
        If Not FirstControlFocusAfterInvoiceSave Is Nothing Then
            FirstControlFocusAfterInvoiceSave.Focus()
        Else
            FocusRow()
        End If
    End Sub
    ''' <summary>
    ''' Strips null values, then checks in order: a valid date, a non-empty body, an active fiscal
    ''' year, and the date lying inside the period, before the distribution's own validation. The
    ''' fiscal-year failure is thrown and reported by the Catch like any other error, and every
    ''' failure returns False.
    ''' </summary>
    Private Function IsValidate() As Boolean
        Try
            Distribution.RemoveNullValues()
            If LocalSets.MYDate.IsitShamsiDate(DateBox.ShamsiDate, True) = False Then Return False
            If Distribution.DistributionBody.Rows.Count = 0 Then
                MyMsgBox(My.Resources.NotAllowedEmptyTransfer, MsgBoxStyle.OkOnly, "", Nothing, "")
                Return False
            End If
            If AppVar.IsAvtiveFiscalYear = False Then
                Throw New EXPNotActiveFiscalYearException
            End If
            If AppVar.IsDateBetweenPeriodDate(DateBox.ShamsiDate) = False Then
                MyErrorMsgBox(My.Resources.Setting_DateNotBetweenPeriodDate, Nothing, "")
                Return False
            End If

            Return Distribution.IsDistributionValidate(False)
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Counterpart of the Distribution setter: copies the header controls back into the object
    ''' before saving, turning empty field boxes into empty strings.
    ''' </summary>
    Private Sub FillDistributionItems()
        Distribution.DistributionDate = DateBox.ShamsiDate
        Distribution.DistributionMiladiDate = DateBox.MiladiDate
        Distribution.Comment = CommentBox.Text
        Distribution.DistributionNo = NumberBox.EditValue
        Distribution.Field1 = NullFilter(Field1Box.EditValue, "")
        Distribution.Field2 = NullFilter(Field2Box.EditValue, "")
        Distribution.Field3 = NullFilter(Field3Box.EditValue, "")
        Distribution.DriverSysCode = DriverCode()
        Distribution.DistributorSysCode = DistributorCode()
        Distribution.CarID = CarID()

    End Sub

    ''' <summary>
    ''' Returns the grid row handle of the first row whose invoice serial equals InvoiceCode, or -1
    ''' when none matches or the scan throws.
    ''' </summary>
    Private Function FindInvoiceInTable(InvoiceCode As Integer) As Integer
        Dim Index As Integer = -1
        Try
            For i As Integer = 0 To MainGridView.RowCount - 1
                Dim currentnumber As Integer = RowInvoiceCode(Nothing, MainGridView.GetDataRow(i))
                If currentnumber = InvoiceCode Then
                    Index = i
                    Return Index
                End If
            Next
        Catch ex As Exception
        End Try
        Return Index
    End Function
    ''' <summary>
    ''' Focuses each row in turn and calls the row-validation handler on it directly, so error marks
    ''' are refreshed for all rows; focus ends on the last row.
    ''' </summary>
    Private Sub CheckAllRowsForError()
        For RowNo As Integer = 0 To MainGridView.RowCount - 1
            MainGridView.FocusedRowHandle = RowNo
            MainGridView_ValidateRow(MainGridView, New DevExpress.XtraGrid.Views.Base.ValidateRowEventArgs(RowNo, MainGridView.GetRow(RowNo)))
        Next

    End Sub

    ''' <summary>
    ''' Reacts only to the invoice code columns. A positive code loads the invoice, fills the row
    ''' and adds a blank row if none is left; zero or empty clears the current invoice. Failures
    ''' reject the row's changes and set NotFocusNextCol so the next focus move is skipped. A
    ''' good-not-found error is shown only when a non-empty value was entered, and totals refresh in
    ''' every case.
    ''' </summary>
    Private Sub MainGridView_CellValueChanged(sender As Object, e As CellValueChangedEventArgs) Handles MainGridView.CellValueChanged
        If e.RowHandle < 0 Then Return
        Dim RW As DataRowView = Nothing
        Try
            RW = MainGridView.GetRow(e.RowHandle)
            If RW Is Nothing Then Return
            Select Case LCase(e.Column.FieldName)
                Case "invoicecode", "invoiceserialcode"
                    CurrentInvoiceCode = NullFilter(e.Value, 0)
                    If CurrentInvoiceCode > 0 Then
                        FillRow()
                        MakeNewRow(True)

                    End If
            End Select
        Catch ex As GoodCls.EXCGoodNotFound
            If Not e.Value Is Nothing AndAlso e.Value <> "" Then
                MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
            End If
            RW.Row.RejectChanges()
            NotFocusNextCol = True
        Catch ex As Exception
            RW.Row.RejectChanges()
            MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
            MainGridView.FocusedColumn = e.Column
            NotFocusNextCol = True
        Finally
            FillTotalBox()

        End Try
    End Sub
    ''' <summary>
    ''' A row counts as filled only when its invoice serial is positive; a given RW takes precedence
    ''' over DR.
    ''' </summary>
    Private Function IsRowFilled(Optional RW As DataRowView = Nothing, Optional DR As DataRow = Nothing) As Boolean
        If Not RW Is Nothing Then DR = RW.Row
        Return RowInvoiceCode(RW, DR) > 0
    End Function
    ''' <summary>
    ''' Reads the serial from the InvoiceSerialCodeField column when IsColAvailable reports it,
    ''' otherwise returns 0; a null serial also gives 0.
    ''' </summary>
    Private Function RowInvoiceCode(Optional RW As DataRowView = Nothing, Optional DR As DataRow = Nothing) As Integer
        If Not RW Is Nothing Then DR = RW.Row
        Dim InvoiceCode As Integer
        Dim GoodName As String = NullFilter(DR.Item("Title"), "")
        If IsColAvailable(InvoiceSerialCodeField, False) Then InvoiceCode = NullFilter(DR.Item(InvoiceSerialCodeField), 0)
        Return InvoiceCode
    End Function

    ''' <summary>
    ''' Keeps RowNo matching the visual order after a sort.
    ''' </summary>
    Private Sub MainGridView_EndSorting(sender As Object, e As EventArgs) Handles MainGridView.EndSorting
        SetRowNo()
    End Sub

    ''' <summary>
    ''' Loads the invoice of the newly focused row, clearing it for a row without a serial; if
    ''' loading throws, focus returns to the previous row.
    ''' </summary>
    Private Sub MainGridView_FocusedRowChanged(sender As Object, e As FocusedRowChangedEventArgs) Handles MainGridView.FocusedRowChanged
        Try
            Dim RW As DataRowView = MainGridView.GetRow(e.FocusedRowHandle)
            If RW Is Nothing Then Return
            CurrentInvoiceCode = RowInvoiceCode(RW, Nothing)
        Catch ex As Exception
            MainGridView.FocusedRowHandle = e.PrevFocusedRowHandle
        End Try
    End Sub
    ''' <summary>
    ''' Hands the distribution grid info to the layout manager and, for a saved distribution,
    ''' appends its description to the form caption.
    ''' </summary>
    Private Sub Initialize()

        Dim GIM As GridInfosManager.GridInfosCLS = PrintDistributionSystem.DistributionGim()
        If Distribution.DistributionSerial > 0 Then
            Me.Text = Me.Text & "  -  " & Distribution.ToString()
        End If

        GridLayoutManagerCTRL1.GridInfoObject = GIM
    End Sub

    ''' <summary>
    ''' Mirrors the check box state onto the menu item.
    ''' </summary>
    Private Sub PrintActivateChk_CheckedChanged(sender As Object, e As EventArgs)
        PrintActivateM.Checked = PrintActivateChk.Checked
    End Sub
    ''' <summary>
    ''' Binds the check box's Checked to the menu item's Checked so the box follows the menu item.
    ''' </summary>
    Private Sub FormSettings()
        PrintActivateChk.DataBindings.Add(New Binding("Checked", PrintActivateM, "Checked"))

    End Sub

End Class
