' Takes the rows selected in a DevExpress grid and moves them through the tax-invoice workflow: it
' prepares local tax invoice records, builds and validates DTOs and sends them to the tax API,
' then inquires their results. The constructors copy the selected rows into selectedRows, and
' every batch step walks that list. PrepearInvoice builds models, loads earlier invoices for the
' same serials, runs the rule engine and saves the rows that pass. SendInvoices loads detail
' lines, builds and validates DTOs, sends them and records reference numbers. Inquiry and
' InquirySingleInvoice store returned errors and warnings, set statuses and delete the stored
' documents.
Option Compare Text
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports PelvaVel
Imports PelvaVel.myTools
Imports Movadian
Imports Movadian.Dto
Imports Newtonsoft.Json
Imports Movadian.InvoiceRuleEngine
Public Class TaxInvoiceService
    ''' <summary>
    ''' Shared by every SetInvoiceModel iteration to derive each new record's TaxId from the
    ''' setting's Memory_Id, a serial number and a date.
    ''' </summary>
    Private ReadOnly _taxIdGenerator As Interfaces.ITaxIdGenerator = New Services.TaxIdGenerator(New Services.VerhoffProvider())
    ''' <summary>
    ''' Leaves gridView, selectedRows and taxSetting as Nothing. Only the id lookups,
    ''' DeleteTaxInvoice, Update, SetErrorType and InquirySingleInvoice can work on an instance
    ''' built this way, because the batch methods all iterate selectedRows.
    ''' </summary>
    Sub New()

    End Sub

    ''' <summary>
    ''' Needed before PrepearInvoice, because SetInvoiceModel reads taxSetting and stamps these ids
    ''' on every new record. Rows are captured here, so later selection changes in the grid are not
    ''' seen.
    ''' </summary>
    Sub New(gridView As GridView, settingId As Integer, typeId As Integer, patternId As Integer, issueId As Integer, settlementId As Integer)
        Me.gridView = gridView
        Me.typeId = typeId
        Me.patternId = patternId
        Me.issueId = issueId
        Me.settlementId = settlementId
        taxSetting = New TaxSettingCls(settingId, "")
        GetSeletedRows()
    End Sub

    ''' <summary>
    ''' Suits SendInvoices and Inquiry, which read type, pattern, issue and settlement from row
    ''' columns. The id fields stay 0 and taxSetting stays Nothing.
    ''' </summary>
    Sub New(gridView As GridView)
        Me.gridView = gridView
        GetSeletedRows()
    End Sub

    ''' <summary>
    ''' Resolves each selected row handle to its DataRow, in the order the grid reports the
    ''' selection.
    ''' </summary>
    Private Sub GetSeletedRows()
        selectedRows = New List(Of DataRow)
        For Each item In gridView.GetSelectedRows
            selectedRows.Add(gridView.GetDataRow(item))
        Next
    End Sub

    ''' <summary>
    ''' Rebuilt on each call. A null serial becomes 0 through NullFilter, and the list feeds the
    ''' repository range lookups.
    ''' </summary>
    Private Sub GetSelectedInvoiceSerial()
        invoiceSerialList = New List(Of Integer)
        For Each item In gridView.GetSelectedRows
            invoiceSerialList.Add(DataTools.NullFilter(gridView.GetDataRow(item).Item("InvoiceSerialNo"), 0))
        Next
    End Sub

    Public Function GetTaxInvoice(id As Integer) As TaxInvoiceModel
        Dim repository As ITaxInvoiceRepository = New TaxInvoiceRepository
        Try
            Return repository.GetById(id)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function GetTaxInvoice(taxId As String) As TaxInvoiceModel
        Dim repository As ITaxInvoiceRepository = New TaxInvoiceRepository
        Try
            Return repository.GetByTaxId(taxId)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Only NotSend or HasError records can be deleted; any other status shows an error box and
    ''' returns False. True comes only when the user answers Yes, where No is the default button,
    ''' and the repository reports the delete. A missing record, a declined prompt or a failed
    ''' delete all return False.
    ''' </summary>
    Public Function DeleteTaxInvoice(id As Integer) As Boolean
        Dim repository As ITaxInvoiceRepository = New TaxInvoiceRepository
        Try
            Dim model = GetTaxInvoice(id)
            If model IsNot Nothing Then
                If Not (model.InvoiceStatus = InvoiceStatus.NotSend Or model.InvoiceStatus = InvoiceStatus.HasError) Then
                    MyMsg.MyErrorMsgBox(My.Resources.Tax_DeleteTaxInvoice_ErrorStatus, Nothing, "")
                    Return False
                End If
                ' Built from the serial only so its text can be shown in the confirmation prompt.
                Dim invoice As InvoiceCls = New InvoiceCls(model.InvoiceSerialNo, 0)
                If MyMsg.MyMsgBox(My.Resources.Tax_DeleteTaxInvoice_Msg & vbNewLine & invoice.ToString(), MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "", Nothing, "") = MsgBoxResult.Yes Then
                    If repository.Delete(id) Then
                        Return True
                    End If
                End If
            End If
            Return False
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Shared, so it needs no grid. It passes Nothing as the repository's second argument.
    ''' </summary>
    Public Shared Function Update(invoiceModel As TaxInvoiceModel) As Boolean
        Dim repository As TaxInvoiceRepository = New TaxInvoiceRepository
        Try
            Return repository.Update(invoiceModel, Nothing)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Creates one fresh, unsaved model (Id 0) per selected row with status NotSend from the status
    ''' field. A new GUID becomes the key used later for sending and inquiry.
    ''' </summary>
    Private Sub SetInvoiceModel()
        taxInvoiceModels = New List(Of TaxInvoiceModel)
        For Each dr As DataRow In selectedRows
            Dim model As TaxInvoiceModel = New TaxInvoiceModel
            Dim invoiceSerialNo = Convert.ToString(dr.Item("InvoiceSerialNo"), 16)
            model.TaxId = _taxIdGenerator.GenerateTaxId(taxSetting.Memory_Id, CType(dr("InvoiceSerialNo"), Long), CType(dr("InvoiceMiladiDate"), Date))
            model.IrTaxId = ""

            ' For any issue other than 1, the current Unix minutes are added to the serial, so the
            ' number and tax id differ from the first issue's and use today's date. Example:
            ' serial 100 at 1,700,000,040 seconds gives 28,333,334 minutes and number 28,333,434.
            ' IrTaxId then takes the last tax id stored for the original serial.
            If issueId <> 1 Then
                Dim seconds = New DateTimeOffset(Date.Now).ToUnixTimeSeconds()
                ' Dividing with / yields a Double. Assigning it to Long rounds to the nearest
                ' value rather than truncating, so 90 seconds gives 2 minutes.
                Dim minutes As Long = seconds / 60
                invoiceSerialNo = Convert.ToString(dr.Item("InvoiceSerialNo") + minutes, 16)
                model.TaxId = _taxIdGenerator.GenerateTaxId(taxSetting.Memory_Id, CType(dr("InvoiceSerialNo") + minutes, Long), Date.Now())
                Dim taxRepository As ITaxInvoiceRepository = New TaxInvoiceRepository
                model.IrTaxId = taxRepository.GetLastTaxId(dr.Item("InvoiceSerialNo"))
            End If
            model.Id = 0
            model.InvoiceSerialNo = dr.Item("InvoiceSerialNo")
            model.InvoiceTypeId = typeId
            ' Pads to at least ten characters; a longer hex string is kept whole.
            model.InNo = invoiceSerialNo.PadLeft(10, "0")
            model.InvoicePatternId = patternId
            model.InvoiceIssueId = issueId
            model.InvoiceSettlementId = settlementId
            model.InvoiceUid = System.Guid.NewGuid().ToString()
            model.RefrenceId = ""
            model.SettingId = taxSetting.Id
            model.InvoiceStatus = status
            model.UserId = AppVar.CurrentUser.UID
            ' Settlement 1 puts the whole total in CashAmount and settlement 2 puts it in
            ' PersonAmount; any other value leaves both at 0. IIf reads the column in every case.
            model.CashAmount = CType(IIf(settlementId = 1, dr.Item("TotalAmount_Tbill"), 0), Decimal)
            model.PersonAmount = CType(IIf(settlementId = 2, dr.Item("TotalAmount_Tbill"), 0), Decimal)
            taxInvoiceModels.Add(model)
        Next
    End Sub

    ''' <summary>
    ''' Depends on invoiceDetailList, which SendInvoices loads just before, for the body lines. One
    ''' DTO is built per selected row.
    ''' </summary>
    Private Sub CreateInvoiceDtoList()
        InvoiceDtoList = New List(Of InvoiceDto)
        For Each dr As DataRow In selectedRows
            Dim invoice = New InvoiceDto With {
                .Header = GetInvoiceHeaderDto(dr),
                .Body = GetInvoiceBodyDto(dr),
                .Payments = GetPaymentDto(dr)
            }
            InvoiceDtoList.Add(invoice)
        Next
    End Sub

    Private Function GetInvoiceHeaderDto(dr As DataRow) As InvoiceHeaderDto

        Dim milliseconds As Long = 0
        ' Issue 1 stamps the invoice's own date, and other issues stamp the row's creation time.
        ' The same Unix milliseconds go into Indatim and Indati2m. A local or unspecified Date is
        ' converted using the machine's local offset.
        If Convert.ToInt32(dr("Fk_TaxInvoiceIssueId")) = 1 Then
            milliseconds = New DateTimeOffset(Convert.ToDateTime(dr("InvoiceMiladiDate"))).ToUnixTimeMilliseconds()
        Else
            milliseconds = New DateTimeOffset(Convert.ToDateTime(dr("CreateDateTime"))).ToUnixTimeMilliseconds()
        End If


        ' Tinb and, below, Tob are filled only for type 1. An empty IrTaxId is sent as Nothing
        ' instead of an empty string.
        Dim item = New InvoiceHeaderDto With {
            .Inty = Convert.ToInt32(dr("Fk_TaxInvoiceTypeId")),
            .Inp = Convert.ToInt32(dr("Fk_TaxInvoicePatternId")),
            .Inno = CType(dr("InNo"), String),
            .Ins = Convert.ToInt32(dr("Fk_TaxInvoiceIssueId")),
            .Tins = CType(dr("Seller_EconomicCode"), String),
            .Tinb = CType(IIf(.Inty = 1, dr("EghtesadCode"), Nothing), String),
            .Tprdis = Convert.ToDecimal(dr("AmountBeforeDis_Tprdis")),
            .Tadis = Convert.ToDecimal(dr("AmountAfterDis_Tadis")),
            .Tdis = Convert.ToDecimal(dr("DiscountAmount_Tdis")),
            .Tvam = Convert.ToDecimal(dr("MaliatAvarezAmount_Tvam")),
            .Todam = 0,
            .Tbill = Convert.ToDecimal(dr("TotalAmount_Tbill")),
            .Setm = Convert.ToInt32(dr("Fk_TaxInvoiceSettlementId")),
            .Cap = Convert.ToDecimal(dr("CashAmount")),
            .Insp = Convert.ToDecimal(dr("PersonAmount")),
            .Bbc = CType(DataTools.NullFilter(dr("HesabNo"), Nothing), String),
            .Tvop = 0,
            .Tax17 = 0,
            .Indatim = milliseconds,
            .Indati2m = milliseconds,
            .Taxid = CType(dr("TaxId"), String),
            .Irtaxid = CType(IIf(dr("IrTaxId") = "", Nothing, dr("IrTaxId")), String)
        }

        If item.Inty = 1 Then
            item.Tob = Convert.ToInt32(dr("Fk_TaxPersonKindId"))
        End If
        Return item
    End Function

    ''' <summary>
    ''' Returns a new empty list for every row, so each DTO's Payments is empty.
    ''' </summary>
    Private Shared Function GetPaymentDto(dr As DataRow) As List(Of PaymentDto)
        Dim paymentDtoList As List(Of PaymentDto) = New List(Of PaymentDto)
        Return paymentDtoList
    End Function

    ''' <summary>
    ''' Selects the detail lines whose serial matches the row; a row without details gets an empty
    ''' body. Vra is scaled by 100, so a stored 0.09 is sent as 9.
    ''' </summary>
    Private Function GetInvoiceBodyDto(dr As DataRow) As List(Of InvoiceBodyDto)
        Dim result As List(Of InvoiceBodyDto) = New List(Of InvoiceBodyDto)
        Dim invoiceId = dr.Item("InvoiceSerialNo")
        Dim list = invoiceDetailList.Where(Function(x) x.InvoiceSerialNo = invoiceId).ToList
        For Each item In list
            result.Add(New InvoiceBodyDto With {
                .Sstid = item.TaxId_Sstid,
                .Sstt = item.Title_Sstt,
                .Mu = item.TaxUnitId_Mu,
                .Am = item.Quantity_Am,
                .Fee = item.Fee,
                .Prdis = item.AmountBeforeDis_Prdis,
                .Dis = item.DiscountAmount_Dis,
                .Adis = item.AmountAfterDis_Adis,
                .Vra = item.MaliatAvarezPer_Vra * 100,
                .Vam = item.MaliatAvarezAmount_Vam,
                .Tsstam = item.TotalAmount_Tsstam
            })
        Next
        Return result
    End Function

    ''' <summary>
    ''' Shapes the send results for UpdateRefrencesNo. Every returned uid gets its reference number,
    ''' the current user and status 2, which matches WaitingConfirm.
    ''' </summary>
    Public Function CrataeDtRefModel(responsePacket As HashSet(Of PacketResponse)) As DataTable
        Dim dt As DataTable = New DataTable
        dt.Columns.Add("InvoiceUid")
        dt.Columns.Add("RefrenceId")
        dt.Columns.Add("InvoiceStatus")
        dt.Columns.Add("UserId")
        Dim _insoiceStatus = 2
        For Each resp In responsePacket
            Dim dr As DataRow = dt.NewRow
            dr("InvoiceUid") = resp.Uid
            dr("RefrenceId") = resp.ReferenceNumber
            dr("InvoiceStatus") = _insoiceStatus
            dr("UserId") = AppVar.CurrentUser.UID
            dt.Rows.Add(dr)
        Next

        Return dt
    End Function

    ''' <summary>
    ''' Pairs each selected row's InNo with its InvoiceUid. SendInvoices passes these pairs to the
    ''' API beside the DTOs.
    ''' </summary>
    Public Function GetInvoiceUidList() As List(Of InvoiceUidSerialModel)
        Dim invoiceSerial As List(Of InvoiceUidSerialModel) = New List(Of InvoiceUidSerialModel)
        For Each dr As DataRow In selectedRows
            Dim invoice As InvoiceUidSerialModel = New InvoiceUidSerialModel
            invoice.InNo = dr("InNo")
            invoice.InvoiceUid = dr("InvoiceUid")
            invoiceSerial.Add(invoice)
        Next
        Return invoiceSerial
    End Function
    ''' <summary>
    ''' Finds each row's DTO by InNo. Under Option Compare Text that string match ignores case. Rows
    ''' with validation errors get them attached through AddError and are left out; the rest are
    ''' returned for sending.
    ''' </summary>
    Public Function FinalValidationInvoice() As List(Of InvoiceDto)
        Dim result = New List(Of InvoiceDto)
        Dim validation = New InvoiceDtoValidation
        For Each dr As DataRow In selectedRows
            Dim invoice = InvoiceDtoList.Where(Function(x) x.Header.Inno = dr("InNo")).FirstOrDefault()
            Dim errorList = validation.CheckInvoice(invoice)
            If errorList.Count > 0 Then
                PracticalFunction.AddError(dr, errorList)
            Else
                result.Add(invoice)
            End If
        Next
        Return result
    End Function

    ''' <summary>
    ''' The order matters: build models, collect serials, load earlier invoices for them, then check
    ''' rules. Only rows that pass are saved. The return value is the saved count, and errorCount is
    ''' reset to 0 and then counts rejected rows.
    ''' </summary>
    Public Function PrepearInvoice(ByRef errorCount As Integer) As Integer
        SetInvoiceModel()
        Dim repository As ITaxInvoiceRepository = New TaxInvoiceRepository
        Try
            Me.GetSelectedInvoiceSerial()
            OldInvoices = repository.GetRangeByInvoiceSerial(invoiceSerialList)
            errorCount = 0
            Dim _taxInvoiceModelsInsert = CheckRules(errorCount)
            If _taxInvoiceModelsInsert.Count > 0 Then
                repository.UpdateRange(_taxInvoiceModelsInsert)
            End If
            Return _taxInvoiceModelsInsert.Count

        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Rules are registered in this order. The engine gets the whole new batch and the earlier
    ''' invoices so it can compare across both, and it marks failures on the DataRow itself, which
    ''' HasErrors then reads.
    ''' </summary>
    Private Function CheckRules(ByRef errorCount As Integer) As List(Of TaxInvoiceModel)
        Dim result As List(Of TaxInvoiceModel) = New List(Of TaxInvoiceModel)
        Try


            Dim ruleList As List(Of ITaxInvoiceRule) = New List(Of ITaxInvoiceRule)
            ruleList.Add(New DuplicateRule)
            ruleList.Add(New FromSaleRule)
            ruleList.Add(New CancellationRule)
            ruleList.Add(New CorreciveRule)
            ruleList.Add(New ReturnInvoiceRule)
            Dim engine As TaxInvoiceRuleEngine = New TaxInvoiceRuleEngine(ruleList)
            For Each dr As DataRow In selectedRows
                Dim serialNo As Integer = CInt(dr("InvoiceSerialNo"))
                ' SingleOrDefault throws if two selected rows share a serial, since two models
                ' would then match.
                Dim invoice = taxInvoiceModels.Where(Function(x) x.InvoiceSerialNo = serialNo).SingleOrDefault()
                engine.CheckInvoiceRules(dr, issueId, taxInvoiceModels, OldInvoices)
                If Not dr.HasErrors Then
                    result.Add(invoice)
                Else
                    errorCount += 1
                End If
            Next
            Return result

        Catch ex As Exception
            Throw ex
        End Try
    End Function


    ''' <summary>
    ''' Returns 1 when confirmed, 0 when marked with errors, and -1 when there is no token, no
    ''' result, no response with data, or the status update fails.
    ''' </summary>
    Public Function InquirySingleInvoice(detail As TaxInvoiceDetailService) As Integer
        ' Only the first response with status "success" is used, and it is marked Confirmed even
        ' when it carries errors or warnings. Without one, the first response that has data is
        ' marked HasError.
        Try
            Dim uidandFiscalid As List(Of UidAndFiscalId) = New List(Of UidAndFiscalId)
            Dim result = -1
            uidandFiscalid.Add(New UidAndFiscalId(detail.infoModel.InvoiceUid, detail.infoModel.Memory_Id))
            Dim updateList = New List(Of TaxInvoiceModel)
            Dim errorList = New Dictionary(Of String, List(Of InquiryErrorModel))
            Dim api As TaxApi = New TaxApi(1)
            If api.GetToken Then
                Dim inquiryResult = api.InquiryByUid(uidandFiscalid)
                If inquiryResult.Count > 0 Then
                    Dim response = inquiryResult.Where(Function(x) x.Status.ToLower = "success").FirstOrDefault()
                    If response IsNot Nothing Then
                        ' Errors and warnings are tagged with their type before storing, so
                        ' CreateDTForInsertErrors can map them to type ids.
                        Dim data = JsonConvert.DeserializeObject(Of InguiryDataModel)(response.Data.ToString)
                        Dim errorlistAndWarning As List(Of InquiryErrorModel) = New List(Of InquiryErrorModel)
                        If data.error.Any Then
                            errorlistAndWarning.AddRange(SetErrorType(data.error, "ERROR"))
                        End If
                        If data.warning.Any Then
                            errorlistAndWarning.AddRange(SetErrorType(data.warning, "WARNING"))
                        End If

                        If errorlistAndWarning.Any Then
                            errorList.Add(response.Uid, errorlistAndWarning)
                        End If


                        updateList.Add(New TaxInvoiceModel With {.InvoiceUid = response.Uid, .RefrenceId = response.ReferenceNumber, .UserId = AppVar.CurrentUser.UID, .InvoiceStatus = InvoiceStatus.Confirmed})
                        result = 1
                    Else
                        Dim response2 = inquiryResult.Where(Function(x) x.Data IsNot Nothing).FirstOrDefault()
                        If response2 IsNot Nothing Then
                            Dim data2 = JsonConvert.DeserializeObject(Of InguiryDataModel)(response2.Data.ToString)
                            Dim errorlistAndWarning As List(Of InquiryErrorModel) = New List(Of InquiryErrorModel)
                            If data2.error.Any Then
                                errorlistAndWarning.AddRange(SetErrorType(data2.error, "ERROR"))
                            End If
                            If data2.warning.Any Then
                                errorlistAndWarning.AddRange(SetErrorType(data2.warning, "WARNING"))
                            End If

                            If errorlistAndWarning.Any Then
                                errorList.Add(response2.Uid, errorlistAndWarning)
                            End If


                            updateList.Add(New TaxInvoiceModel With {.InvoiceUid = response2.Uid, .RefrenceId = response2.ReferenceNumber, .UserId = AppVar.CurrentUser.UID, .InvoiceStatus = InvoiceStatus.HasError})
                            result = 0
                        End If
                    End If

                    ' Errors are written before the status update. Stored documents are deleted
                    ' only after UpdateStatus succeeds.
                    Dim repository As ITaxInvoiceRepository = New TaxInvoiceRepository
                    If errorList.Any Then
                        repository.InsertErrors(CreateDTForInsertErrors(detail, errorList))
                    End If

                    If updateList.Any Then
                        If repository.UpdateStatus(updateList) Then
                            For Each item In updateList
                                repository.DeleteInvoiceDoc(item.InvoiceUid)
                            Next
                        Else
                            result = -1
                        End If
                    End If
                End If
            End If


            Return result
        Catch ex As Exception
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Returns the confirmed count, or -1 when there is no token, no results, or the status update
    ''' fails. errorCount and pendingCount are only incremented, never reset, so callers must start
    ''' them at 0.
    ''' </summary>
    Public Function Inquiry(ByRef errorCount As Integer, ByRef pendingCount As Integer) As Integer
        Try
            Dim _confirmedCount As Integer = 0
            Dim updateList = New List(Of TaxInvoiceModel)
            Dim errorList = New Dictionary(Of String, List(Of InquiryErrorModel))
            Dim api As TaxApi = New TaxApi(1)
            If api.GetToken Then
                Dim inquiryResult = api.InquiryByUid(GetInquiryUidModel)
                If inquiryResult.Count > 0 Then
                    For Each resp In inquiryResult
                        ' A response without Data counts as pending, and its invoice status is
                        ' left unchanged.
                        If resp.Data IsNot Nothing Then
                            Dim data = JsonConvert.DeserializeObject(Of InguiryDataModel)(resp.Data.ToString)


                            Dim errorlistAndWarning As List(Of InquiryErrorModel) = New List(Of InquiryErrorModel)
                            If data.error.Any Then
                                errorlistAndWarning.AddRange(SetErrorType(data.error, "ERROR"))
                            End If
                            If data.warning.Any Then
                                errorlistAndWarning.AddRange(SetErrorType(data.warning, "WARNING"))
                            End If

                            If errorlistAndWarning.Any Then
                                ' For a repeated uid, the first response's error list is kept.
                                If Not errorList.ContainsKey(resp.Uid) Then
                                    errorList.Add(resp.Uid, errorlistAndWarning)
                                End If
                            End If


                            ' Warnings alone do not block confirmation; it needs zero errors and
                            ' status "success".
                            If data.error.Count = 0 And resp.Status.ToLower = "success" Then
                                updateList.Add(New TaxInvoiceModel With {.InvoiceUid = resp.Uid, .RefrenceId = resp.ReferenceNumber, .UserId = AppVar.CurrentUser.UID, .InvoiceStatus = InvoiceStatus.Confirmed})
                                _confirmedCount += 1
                            Else
                                updateList.Add(New TaxInvoiceModel With {.InvoiceUid = resp.Uid, .RefrenceId = resp.ReferenceNumber, .UserId = AppVar.CurrentUser.UID, .InvoiceStatus = InvoiceStatus.HasError})
                                errorCount += 1
                            End If
                        Else
                            pendingCount += 1
                        End If
                    Next
                    Dim repository As ITaxInvoiceRepository = New TaxInvoiceRepository
                    If errorList.Any Then
                        repository.InsertErrors(CreateDTForInsertErrors(errorList))
                    End If

                    If repository.UpdateStatus(updateList) Then
                        For Each item In updateList
                            repository.DeleteInvoiceDoc(item.InvoiceUid)
                        Next
                        Return _confirmedCount
                    End If
                End If
            End If
            Return -1
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Changes the items in place and returns the same list instance.
    ''' </summary>
    Public Function SetErrorType(list As List(Of InquiryErrorModel), errorType As String) As List(Of InquiryErrorModel)
        For Each item In list
            item.errorType = errorType
        Next
        Return list
    End Function


    ''' <summary>
    ''' Builds one uid and memory-id pair per selected row, in row order.
    ''' </summary>
    Public Function GetInquiryUidModel() As List(Of UidAndFiscalId)
        Dim uidList As List(Of UidAndFiscalId) = New List(Of UidAndFiscalId)
        For Each dr As DataRow In selectedRows
            uidList.Add(New UidAndFiscalId(dr("InvoiceUid"), dr("Memory_Id")))
        Next

        Return uidList
    End Function

    ''' <summary>
    ''' Only uids belonging to selected rows are written, linked by the row's Id column. A missing
    ''' type defaults to "ERROR". taxErrorTypeId is 1 for ERROR, case-insensitively under Option
    ''' Compare Text, and 2 otherwise.
    ''' </summary>
    Public Function CreateDTForInsertErrors(errors As Dictionary(Of String, List(Of InquiryErrorModel))) As DataTable
        Dim dt As DataTable = New DataTable()
        dt.Columns.Add("taxInvoiceId")
        dt.Columns.Add("code")
        dt.Columns.Add("message")
        dt.Columns.Add("errorType")
        dt.Columns.Add("taxErrorTypeId")
        For Each dr As DataRow In selectedRows
            Dim errlst As List(Of InquiryErrorModel) = Nothing
            If errors.TryGetValue(CStr(dr("InvoiceUid")), errlst) AndAlso errlst.Any Then
                For Each err As InquiryErrorModel In errlst
                    err.errorType = IIf(err.errorType Is Nothing, "ERROR", err.errorType)
                    Dim row As DataRow = dt.NewRow
                    row("taxInvoiceId") = dr("Id")
                    row("code") = err.code
                    row("message") = err.message
                    row("errorType") = err.errorType
                    row("taxErrorTypeId") = IIf(err.errorType = "ERROR", 1, 2)
                    dt.Rows.Add(row)
                Next
            End If
        Next

        Return dt
    End Function
    ''' <summary>
    ''' Single-invoice form: reads the list stored under infoModel's uid and links rows to
    ''' infoModel.Id. An empty dictionary gives an empty table.
    ''' </summary>
    Public Function CreateDTForInsertErrors(deatil As TaxInvoiceDetailService, errors As Dictionary(Of String, List(Of InquiryErrorModel))) As DataTable
        Dim dt As DataTable = New DataTable()
        dt.Columns.Add("taxInvoiceId")
        dt.Columns.Add("code")
        dt.Columns.Add("message")
        dt.Columns.Add("errorType")
        dt.Columns.Add("taxErrorTypeId")

        If errors.Any Then
            For Each err As InquiryErrorModel In errors(deatil.infoModel.InvoiceUid)
                err.errorType = IIf(err.errorType Is Nothing, "ERROR", err.errorType)
                Dim row As DataRow = dt.NewRow
                row("taxInvoiceId") = deatil.infoModel.Id
                row("code") = err.code
                row("message") = err.message
                row("errorType") = err.errorType
                row("taxErrorTypeId") = IIf(err.errorType = "ERROR", 1, 2)
                dt.Rows.Add(row)
            Next
        End If

        Return dt
    End Function
    ''' <summary>
    ''' Returns the number of accepted results after reference numbers are saved. -1 means no row
    ''' passed validation, -2 no token, -3 an empty result, and -4 a failed reference update.
    ''' </summary>
    Public Async Function SendInvoices() As Task(Of Integer)
        Dim taxInvoiceRepository As ITaxInvoiceRepository = New TaxInvoiceRepository
        Try

            GetSelectedInvoiceSerial()
            invoiceDetailList = taxInvoiceRepository.GetInvoiceDetail(invoiceSerialList)
            Me.CreateInvoiceDtoList()


            Dim finalList = FinalValidationInvoice()
            If finalList.Count > 0 Then

                'Send To Tax
                Dim api = New TaxApi(Convert.ToInt32(TaxSettingCls.ComboList().Rows(0).Item("Id")))

                If api.GetToken Then
                    Dim resp = Await api.SendInvoicesAsync(finalList, GetInvoiceUidList)

                    If resp.Body.Result IsNot Nothing AndAlso resp.Body.Result.Any() Then
                        If taxInvoiceRepository.UpdateRefrencesNo(CrataeDtRefModel(resp.Body.Result)) Then
                            Return resp.Body.Result.Count
                        Else
                            Return -4

                        End If
                    Else
                        Return -3
                    End If
                Else
                    Return -2
                End If
            End If
            Return -1
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Shared state between steps: selectedRows drives every batch step, taxInvoiceModels and
    ''' OldInvoices feed CheckRules, InvoiceDtoList is built before FinalValidationInvoice, and
    ''' invoiceDetailList must be loaded before CreateInvoiceDtoList.
    ''' </summary>
    Private selectedRows As List(Of DataRow)
    Private taxInvoiceModels As List(Of TaxInvoiceModel)
    Private InvoiceDtoList As List(Of InvoiceDto)
    Private OldInvoices As List(Of TaxInvoiceModel)
    Private invoiceSerialList As List(Of Integer)
    Private invoiceDetailList As List(Of TaxInvoiceDetailModel)
    Private taxSetting As TaxSettingCls
    Private gridView As GridView
    Private typeId As Integer
    Private patternId As Integer
    Private issueId As Integer
    Private settlementId As Integer
    ''' <summary>
    ''' Status stamped on every model SetInvoiceModel creates.
    ''' </summary>
    Private status As InvoiceStatus = InvoiceStatus.NotSend
    ''' <summary>
    ''' The numeric values are stored as-is. WaitingConfirm's 2 is also written literally by
    ''' CrataeDtRefModel.
    ''' </summary>
    Public Enum InvoiceStatus
        NotSend = 1
        WaitingConfirm = 2
        HasError = 3
        Confirmed = 4

    End Enum


End Class
