' Reads and writes tax invoice rows through CustomCommand objects, building one per call from SQL
' text or a stored procedure name and disposing it in a Finally block, whether the call returns or
' throws. The single-row lookups by Id, InvoiceUid or TaxId call Read and throw a bare Exception
' when no row comes back; otherwise they copy the columns into a model. The range lookups by id or
' uid loop over these single lookups. The lookups by serial number run one query, Fill a DataTable
' and map its rows with the private GetList helpers. Writes run stored procedures: Create and
' Update can take an existing command, and the batch updates send a DataTable as the single
' "Input" parameter.
Imports PelvaVel.MySqlServer

''' <summary>
''' Declares no fields, so each method stands alone and calls share no state through an instance.
''' </summary>
Public Class TaxInvoiceRepository
    Implements Belroro.net.ITaxInvoiceRepository
    Public Function GetById(id As Object) As TaxInvoiceModel Implements ITaxInvoiceRepository.GetById
        Dim cmd As New PelvaVel.MySqlServer.CustomCommand("SELECT Id,InvoiceSerialNo,TaxId,Fk_TaxInvoiceTypeId,InNo,IrTaxId,Fk_TaxInvoicePatternId
        ,Fk_TaxInvoiceIssueId,Fk_TaxInvoiceSettlementId,InvoiceUid,RefrenceId,
        Fk_TaxSettingId,Fk_TaxInvoiceStatus,Fk_UserId,CashAmount,PersonAmount FROM TaxInvoices  where Id=@id", Nothing, CommandType.Text, Nothing, False, False, 0)
        Try
            ' Parameters takes alternating name and value arguments, as the long calls in Create
            ' and Update show; here one pair binds @id.
            cmd.Parameters("@id", id)
            ' A missing row becomes an Exception with no message of its own, and the Finally block
            ' still disposes the command.
            If Not cmd.Read() Then Throw New Exception()
            Dim paternModel As New TaxInvoiceModel
            paternModel.Id = cmd.Field("Id", Nothing)
            paternModel.InvoiceSerialNo = cmd.Field("InvoiceSerialNo", Nothing)
            paternModel.TaxId = cmd.Field("TaxId", Nothing)
            ' Each Fk_ prefixed column feeds a property without that prefix, so the column list in
            ' the query and these property names do not match one to one.
            paternModel.InvoiceTypeId = cmd.Field("Fk_TaxInvoiceTypeId", Nothing)
            paternModel.InNo = cmd.Field("InNo", Nothing)
            paternModel.IrTaxId = cmd.Field("IrTaxId", Nothing)
            paternModel.InvoicePatternId = cmd.Field("Fk_TaxInvoicePatternId", Nothing)
            paternModel.InvoiceIssueId = cmd.Field("Fk_TaxInvoiceIssueId", Nothing)
            paternModel.InvoiceSettlementId = cmd.Field("Fk_TaxInvoiceSettlementId", Nothing)
            paternModel.InvoiceUid = cmd.Field("InvoiceUid", Nothing)
            paternModel.RefrenceId = cmd.Field("RefrenceId", Nothing)
            paternModel.SettingId = cmd.Field("Fk_TaxSettingId", Nothing)
            paternModel.InvoiceStatus = cmd.Field("Fk_TaxInvoiceStatus", Nothing)
            paternModel.UserId = cmd.Field("Fk_UserId", Nothing)
            paternModel.CashAmount = cmd.Field("CashAmount", Nothing)
            paternModel.PersonAmount = cmd.Field("PersonAmount", Nothing)

            Return paternModel
        Catch ex As Exception
            Throw ex
        Finally
            cmd.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Keyed on InvoiceUid. It calls Read only once, so if several rows share a uid, only one row
    ''' is mapped. CashAmount and PersonAmount are not in this query's column list, so a model from
    ''' here does not load them.
    ''' </summary>
    Public Function GetByInvoiceUID(invoiceUid As String) As TaxInvoiceModel Implements ITaxInvoiceRepository.GetByInvoiceUID
        Dim cmd As New PelvaVel.MySqlServer.CustomCommand("SELECT Id,InvoiceSerialNo,TaxId,Fk_TaxInvoiceTypeId,InNo,IrTaxId,Fk_TaxInvoicePatternId
        ,Fk_TaxInvoiceIssueId,Fk_TaxInvoiceSettlementId,CreateDateTime,UpdateDateTime,
        InvoiceUid,RefrenceId,Fk_TaxSettingId,Fk_TaxInvoiceStatus,Fk_UserId FROM TaxInvoices  where InvoiceUid=@invoiceUid", Nothing, CommandType.Text, Nothing, False, False, 0)
        Try
            cmd.Parameters("@invoiceUid", invoiceUid)
            If Not cmd.Read() Then Throw New Exception()
            Dim paternModel As New TaxInvoiceModel
            paternModel.Id = cmd.Field("Id", Nothing)
            paternModel.InvoiceSerialNo = cmd.Field("InvoiceSerialNo", Nothing)
            paternModel.TaxId = cmd.Field("TaxId", Nothing)
            paternModel.InvoiceTypeId = cmd.Field("Fk_TaxInvoiceTypeId", Nothing)
            paternModel.InNo = cmd.Field("InNo", Nothing)
            paternModel.IrTaxId = cmd.Field("IrTaxId", Nothing)
            paternModel.InvoicePatternId = cmd.Field("Fk_TaxInvoicePatternId", Nothing)
            paternModel.InvoiceIssueId = cmd.Field("Fk_TaxInvoiceIssueId", Nothing)
            paternModel.InvoiceSettlementId = cmd.Field("Fk_TaxInvoiceSettlementId", Nothing)
            paternModel.InvoiceUid = cmd.Field("InvoiceUid", Nothing)
            paternModel.RefrenceId = cmd.Field("RefrenceId", Nothing)
            paternModel.SettingId = cmd.Field("Fk_TaxSettingId", Nothing)
            paternModel.InvoiceStatus = cmd.Field("Fk_TaxInvoiceStatus", Nothing)
            paternModel.UserId = cmd.Field("Fk_UserId", Nothing)
            Return paternModel
        Catch ex As Exception
            Throw ex
        Finally
            cmd.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Calls GetById once per id, so n ids cost n queries, and the results keep the input order.
    ''' Duplicate ids give duplicate models. An empty list returns an empty list without a query.
    ''' One missing id throws from GetById, and the models already collected are lost.
    ''' </summary>
    Public Function GetRangeById(listOfId As List(Of Integer)) As List(Of TaxInvoiceModel) Implements ITaxInvoiceRepository.GetRangeById
        Dim result As New List(Of TaxInvoiceModel)
        For Each id As Integer In listOfId
            result.Add(GetById(id))
        Next
        Return result
    End Function

    ''' <summary>
    ''' Same pattern over GetByInvoiceUID: one query per uid, input order kept, and the whole call
    ''' throws if any uid has no row.
    ''' </summary>
    Public Function GetRangeByInvoiceUid(listOfUid As List(Of String)) As List(Of TaxInvoiceModel) Implements ITaxInvoiceRepository.GetRangeByInvoiceUid
        Dim result As New List(Of TaxInvoiceModel)
        For Each uid As String In listOfUid
            result.Add(GetByInvoiceUID(uid))
        Next
        Return result
    End Function

    ''' <summary>
    ''' currentCmd is handed to the new command's constructor, as in Update; when it is omitted,
    ''' Nothing is passed. The method disposes only the command it creates here.
    ''' </summary>
    Public Function Create(invoice As TaxInvoiceModel, Optional currentCmd As CustomCommand = Nothing) As Integer Implements ITaxInvoiceRepository.Create
        Dim cmd As New PelvaVel.MySqlServer.CustomCommand("Tax_CreateTaxInvoice", Nothing, CommandType.StoredProcedure, currentCmd, False, False, 0)
        Try
            ' Stored-procedure parameter names are given without the @ that the text queries use.
            ' The fields go in name, value pairs in a single call.
            cmd.Parameters("InvoiceSerialNo", invoice.InvoiceSerialNo, "TaxId", invoice.TaxId, "InvoiceTypeId", invoice.InvoiceTypeId, "InNo", invoice.InNo, "IrTaxId", invoice.IrTaxId, "InvoicePatternId", invoice.InvoicePatternId, "InvoiceIssueId", invoice.InvoiceIssueId, "InvoiceSettlementId", invoice.InvoiceSettlementId, "InvoiceUid", invoice.InvoiceUid, "RefrenceId", invoice.RefrenceId, "SettingId", invoice.SettingId, "InvoiceStatus", invoice.InvoiceStatus, "UserId", invoice.UserId)
            ' Id is registered with ParameterDirection.ReturnValue before Execute, so the
            ' procedure's return value becomes the new key; the 0 is only the starting value.
            cmd.Parameter("Id", 0, System.Data.ParameterDirection.ReturnValue)
            cmd.Execute(True)
            ' The key is written back into the caller's model as well as returned. For example, if
            ' the procedure returns 57, invoice.Id becomes 57 and 57 is returned.
            invoice.Id = cmd.Parameter("Id")
            Return invoice.Id
        Catch ex As Exception
            Throw ex
        Finally
            cmd.Dispose()
        End Try


    End Function
    ''' <summary>
    ''' Sends every field, including CashAmount and PersonAmount, to Tax_UpdateTaxInvoice keyed by
    ''' invoice.Id, optionally through the caller's command.
    ''' </summary>
    Public Function Update(invoice As TaxInvoiceModel, Optional currentCmd As CustomCommand = Nothing) As Boolean Implements ITaxInvoiceRepository.Update
        Dim cmd As New PelvaVel.MySqlServer.CustomCommand("Tax_UpdateTaxInvoice", Nothing, CommandType.StoredProcedure, currentCmd, False, False, 0)
        Try
            cmd.Parameters("Id", invoice.Id, "InvoiceSerialNo", invoice.InvoiceSerialNo, "TaxId", invoice.TaxId, "InvoiceTypeId", invoice.InvoiceTypeId, "InNo", invoice.InNo, "IrTaxId", invoice.IrTaxId, "InvoicePatternId", invoice.InvoicePatternId, "InvoiceIssueId", invoice.InvoiceIssueId, "InvoiceSettlementId", invoice.InvoiceSettlementId, "InvoiceUid", invoice.InvoiceUid, "RefrenceId", invoice.RefrenceId,
                "SettingId", invoice.SettingId, "InvoiceStatus", invoice.InvoiceStatus, "UserId", invoice.UserId,
                "CashAmount", invoice.CashAmount, "PersonAmount", invoice.PersonAmount)
            cmd.Execute(True)
            ' The result is decided from the model, not from rows changed: it is True whenever
            ' invoice.Id differs from Nothing. For a numeric Id, Nothing means 0, so an Id of 0
            ' gives False even after the procedure has run.
            Return invoice.Id <> Nothing
        Catch ex As Exception
            Throw ex
        Finally
            cmd.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' The whole batch costs one procedure call. Any run that does not throw returns True, whatever
    ''' the procedure changed.
    ''' </summary>
    Public Function UpdateRange(invoices As List(Of TaxInvoiceModel)) As Boolean Implements ITaxInvoiceRepository.UpdateRange
        Dim cmd As New PelvaVel.MySqlServer.CustomCommand("[Tax_TaxInvoice_Update_Merge]", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
        Try
            ' ConvertListToDataTable turns the models into the table that is bound to the
            ' procedure's Input parameter.
            Dim tVarList As DataTable = ConvertListToDataTable(invoices)
            cmd.Parameters("Input", tVarList)
            cmd.Execute(True)
            Return True
        Catch ex As Exception
            Throw ex
        Finally
            cmd.Dispose()
        End Try

    End Function
    ''' <summary>
    ''' Returns True once the statement runs, including when no row has that Id, so True does not
    ''' confirm that a row was removed.
    ''' </summary>
    Public Function Delete(id As Integer) As Boolean Implements ITaxInvoiceRepository.Delete
        Dim cmd As New PelvaVel.MySqlServer.CustomCommand("delete FROM TaxInvoices  where Id=@id", Nothing, CommandType.Text, Nothing, False, False, 0)
        Try
            cmd.Parameters("@id", id)
            cmd.Execute(True)
            Return True
        Catch ex As Exception
            Throw ex
        Finally
            cmd.Dispose()

        End Try
    End Function
    ''' <summary>
    ''' Shared, so lookup data can be loaded without an instance. This method and the four below it
    ''' each return the Id and title columns of one lookup table as a DataTable. Their row order is
    ''' whatever the database gives, since none of the queries has an ORDER BY.
    ''' </summary>
    Public Shared Function TypeList() As DataTable
        Dim tQuery As String = "select Id,TypeTitle from TaxInvoiceType"
        Dim Cmd As New PelvaVel.MySqlServer.CustomCommand(tQuery, Nothing, CommandType.Text, Nothing, False, False, 0)
        Try
            Return Cmd.Fill()
        Catch ex As Exception
            Throw ex
        Finally
            Cmd.Dispose()
        End Try
    End Function

    Public Shared Function PatternList() As DataTable
        Dim tQuery As String = "select Id,PatternTitle from TaxInvoicePattern"
        Dim Cmd As New PelvaVel.MySqlServer.CustomCommand(tQuery, Nothing, CommandType.Text, Nothing, False, False, 0)
        Try
            Return Cmd.Fill()
        Catch ex As Exception
            Throw ex
        Finally
            Cmd.Dispose()
        End Try
    End Function
    Public Shared Function IssueList() As DataTable
        Dim tQuery As String = "select Id,IssueTitle from TaxInvoiceIssue"
        Dim Cmd As New PelvaVel.MySqlServer.CustomCommand(tQuery, Nothing, CommandType.Text, Nothing, False, False, 0)
        Try
            Return Cmd.Fill()
        Catch ex As Exception
            Throw ex
        Finally
            Cmd.Dispose()
        End Try
    End Function
    Public Shared Function SettlementList() As DataTable
        Dim tQuery As String = "select Id,SettlementTitle from TaxInvoiceSettlement"
        Dim Cmd As New PelvaVel.MySqlServer.CustomCommand(tQuery, Nothing, CommandType.Text, Nothing, False, False, 0)
        Try
            Return Cmd.Fill()
        Catch ex As Exception
            Throw ex
        Finally
            Cmd.Dispose()
        End Try
    End Function
    Public Shared Function StatusList() As DataTable
        Dim tQuery As String = "SELECT Id,StatusTitle FROM TaxInvoiceStatus"
        Dim Cmd As New PelvaVel.MySqlServer.CustomCommand(tQuery, Nothing, CommandType.Text, Nothing, False, False, 0)
        Try
            Return Cmd.Fill()
        Catch ex As Exception
            Throw ex
        Finally
            Cmd.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' ConvertListToString produces the text that is spliced into the IN clause, so all serials are
    ''' fetched in one query. Unlike GetRangeById, serials with no row are simply absent instead of
    ''' throwing. Rows come back in database order, not input order, and every invoice that shares a
    ''' serial is returned.
    ''' </summary>
    Public Function GetRangeByInvoiceSerial(listOfInvoiceSerial As List(Of Integer)) As List(Of TaxInvoiceModel) Implements ITaxInvoiceRepository.GetRangeByInvoiceSerial
        Dim text = ConvertListToString(listOfInvoiceSerial)
        Dim cmd As New PelvaVel.MySqlServer.CustomCommand($"SELECT 
        Id,
        InvoiceSerialNo,    
        TaxId,
        Fk_TaxInvoiceTypeId,
        InNo,
        IrTaxId,
        Fk_TaxInvoicePatternId,
        Fk_TaxInvoiceIssueId,
        Fk_TaxInvoiceSettlementId,
        InvoiceUid,
        RefrenceId,
        Fk_TaxSettingId,
        Fk_TaxInvoiceStatus,
        Fk_UserId
        FROM TaxInvoices  where InvoiceSerialNo in({text})", Nothing, CommandType.Text, Nothing, False, False, 0)
        Try

            Return GetListTaxInvoiceModel(cmd.Fill())
        Catch ex As Exception
            Throw ex
        Finally
            cmd.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Maps each row into a new model by indexing columns by name. A table with zero rows gives an
    ''' empty list, never Nothing.
    ''' </summary>
    Private Function GetListTaxInvoiceModel(dt As DataTable) As List(Of TaxInvoiceModel)
        Dim result As New List(Of TaxInvoiceModel)
        If dt.Rows.Count > 0 Then
            For Each row As DataRow In dt.Rows
                result.Add(New TaxInvoiceModel() With {
                     .Id = row("Id"),
                     .InvoiceSerialNo = row("InvoiceSerialNo"),
                     .TaxId = row("TaxId"),
                     .InNo = row("InNo"),
                     .IrTaxId = row("IrTaxId"),
                     .InvoiceIssueId = row("Fk_TaxInvoiceIssueId"),
                     .InvoicePatternId = row("Fk_TaxInvoicePatternId"),
                     .InvoiceSettlementId = row("Fk_TaxInvoiceSettlementId"),
                     .InvoiceStatus = row("Fk_TaxInvoiceStatus"),
                     .InvoiceTypeId = row("Fk_TaxInvoiceTypeId"),
                     .InvoiceUid = row("InvoiceUid"),
                     .RefrenceId = row("RefrenceId"),
                     .SettingId = row("Fk_TaxSettingId"),
                     .UserId = row("Fk_UserId")
                 })
            Next
        End If
        Return result
    End Function
    ''' <summary>
    ''' Reads line items from VW_TaxInvoiceBody for all the given serials in one query.
    ''' FK_InvoiceSysCode is aliased to InvoiceSerialNo, so each detail row carries the same key as
    ''' the headers returned by GetRangeByInvoiceSerial and can be matched to them.
    ''' </summary>
    Public Function GetInvoiceDetail(listOfInvoiceSerial As List(Of Integer)) As List(Of TaxInvoiceDetailModel) Implements ITaxInvoiceRepository.GetInvoiceDetail
        Dim text = ConvertListToString(listOfInvoiceSerial)
        Dim cmd As New PelvaVel.MySqlServer.CustomCommand($"SELECT 
        GoodSysCode,
        FK_InvoiceSysCode as InvoiceSerialNo,
        Title_Sstt,
        TaxUnitId_Mu,
        TaxId_Sstid,
        TaxUnit,
        Fee,
        Quantity_Am,
        MaliatAvarezPer_Vra,
        DiscountAmount_Dis,
        AmountBeforeDis_Prdis,
        AmountAfterDis_Adis,
        MaliatAvarezAmount_Vam, 
        TotalAmount_Tsstam
        FROM     VW_TaxInvoiceBody where FK_InvoiceSysCode in({text})", Nothing, CommandType.Text, Nothing, False, False, 0)
        Try

            Return GetListTaxInvoiceDetailModel(cmd.Fill())
        Catch ex As Exception
            Throw ex
        Finally
            cmd.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Builds one detail model per row. A table with zero rows gives an empty list.
    ''' </summary>
    Private Function GetListTaxInvoiceDetailModel(dt As DataTable) As List(Of TaxInvoiceDetailModel)
        Dim result As New List(Of TaxInvoiceDetailModel)
        If dt.Rows.Count > 0 Then
            For Each row As DataRow In dt.Rows
                Dim detailModel As New TaxInvoiceDetailModel
                detailModel.GoodSysCode = row("GoodSysCode")
                detailModel.InvoiceSerialNo = row("InvoiceSerialNo")
                detailModel.Title_Sstt = row("Title_Sstt")
                ' Only TaxUnitId_Mu, TaxUnit and TaxId_Sstid go through NullFilter, each with its
                ' own fallback as the second argument (Nothing, a blank string and 0). The other
                ' columns are assigned directly from the row.
                detailModel.TaxUnitId_Mu = PelvaVel.myTools.DataTools.NullFilter(row("TaxUnitId_Mu"), Nothing)
                detailModel.TaxUnit = PelvaVel.myTools.DataTools.NullFilter(row("TaxUnit"), "")
                detailModel.Fee = row("Fee")
                detailModel.TaxId_Sstid = PelvaVel.myTools.DataTools.NullFilter(row("TaxId_Sstid"), 0)
                detailModel.Quantity_Am = row("Quantity_Am")
                detailModel.DiscountAmount_Dis = row("DiscountAmount_Dis")
                detailModel.AmountAfterDis_Adis = row("AmountAfterDis_Adis")
                detailModel.AmountBeforeDis_Prdis = row("AmountBeforeDis_Prdis")
                detailModel.MaliatAvarezAmount_Vam = row("MaliatAvarezAmount_Vam")
                detailModel.MaliatAvarezPer_Vra = row("MaliatAvarezPer_Vra")
                detailModel.TotalAmount_Tsstam = row("TotalAmount_Tsstam")
                result.Add(detailModel)
            Next
        End If
        Return result
    End Function

    ''' <summary>
    ''' The caller builds the table. CreateDtRefModel makes one in the same shape that UpdateStatus
    ''' sends to this same procedure.
    ''' </summary>
    Public Function UpdateRefrencesNo(dtRefModel As DataTable) As Boolean Implements ITaxInvoiceRepository.UpdateRefrencesNo
        Dim cmd As New PelvaVel.MySqlServer.CustomCommand("[Tax_TaxInvoice_UpdateReferenceId_Merge]", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
        Try
            cmd.Parameters("Input", dtRefModel)
            cmd.Execute(True)
            Return True
        Catch ex As Exception
            Throw ex
        Finally
            cmd.Dispose()
        End Try

    End Function
    ''' <summary>
    ''' Passes the caller's table unchanged as Input to Tax_InsertErrors, so the caller alone
    ''' decides its columns and rows.
    ''' </summary>
    Public Function InsertErrors(dt As DataTable) As Boolean Implements ITaxInvoiceRepository.InsertErrors
        Dim cmd As New PelvaVel.MySqlServer.CustomCommand("[Tax_InsertErrors]", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
        Try
            cmd.Parameters("Input", dt)
            cmd.Execute(True)
            Return True
        Catch ex As Exception
            Throw ex
        Finally
            cmd.Dispose()
        End Try

    End Function
    ''' <summary>
    ''' Runs the same procedure as UpdateRefrencesNo, but builds the table here from the models.
    ''' Each invoice's uid, reference id, status and user id therefore travel together in one row.
    ''' </summary>
    Public Function UpdateStatus(invoices As List(Of TaxInvoiceModel)) As Boolean Implements ITaxInvoiceRepository.UpdateStatus
        Dim cmd As New PelvaVel.MySqlServer.CustomCommand("[Tax_TaxInvoice_UpdateReferenceId_Merge]", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
        Try
            Dim dt = CreateDtRefModel(invoices)
            cmd.Parameters("Input", dt)
            cmd.Execute(True)
            Return True
        Catch ex As Exception
            Throw ex
        Finally
            cmd.Dispose()
        End Try

    End Function

    ''' <summary>
    ''' Follows TaxInvoices to InvoiceTbl to DocDetailTbl to DocTbl through nested scalar
    ''' subqueries, then deletes the DocTbl row at the end of that chain.
    ''' </summary>
    Public Function DeleteInvoiceDoc(invoiceUid As String) As Boolean Implements ITaxInvoiceRepository.DeleteInvoiceDoc

        ' Only an invoice with Fk_TaxInvoiceIssueId = 3 and Fk_TaxInvoiceStatus = 4 qualifies. For
        ' any other uid the innermost subquery yields no row, every comparison fails and nothing
        ' is deleted. If any level returns more than one row, the = comparison raises a database
        ' error, which is rethrown.
        Dim cmd As New CustomCommand("delete DocTbl where SysCode =(select Fk_docSysCode from DocDetailTbl where Syscode = (select FK_DocsysCode from InvoiceTbl where InvoiceSerialNo = (select InvoiceSerialNo from TaxInvoices where InvoiceUid = @invoiceUid and Fk_TaxInvoiceIssueId = 3 and Fk_TaxInvoiceStatus = 4 )))", Nothing, CommandType.Text, Nothing, False, False, 0)
        Try
            cmd.Parameters("@invoiceUid", invoiceUid)
            cmd.Execute(False)
            ' As in Delete, True means only that the statement ran; it does not mean a document
            ' was found.
            Return True
        Catch ex As Exception
            Throw ex
        Finally
            cmd.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Public, so callers can also build the table for UpdateRefrencesNo themselves. The columns
    ''' are added without a type, so DataTable makes them String columns, and every value is
    ''' converted to text as it is assigned. An empty list gives the four columns and no rows.
    ''' </summary>
    Public Function CreateDtRefModel(invoices As List(Of TaxInvoiceModel)) As DataTable

        Dim tab As New DataTable
        tab.Columns.Add("InvoiceUid")
        tab.Columns.Add("RefrenceId")
        tab.Columns.Add("InvoiceStatus")
        tab.Columns.Add("UserId")


        For Each inv As TaxInvoiceModel In invoices
            Dim row = tab.NewRow
            row("InvoiceUid") = inv.InvoiceUid
            row("RefrenceId") = inv.RefrenceId
            row("InvoiceStatus") = inv.InvoiceStatus
            row("UserId") = inv.UserId
            tab.Rows.Add(row)
        Next

        Return tab
    End Function
    ''' <summary>
    ''' Reads from VW_TaxInvoice_Complete, which supplies titles and seller fields alongside the
    ''' keys, so the model holds display text instead of the foreign-key ids.
    ''' </summary>
    Public Function GetInfoById(id As Object) As TaxInvoiceInfoModel Implements ITaxInvoiceRepository.GetInfoById
        Dim cmd As New PelvaVel.MySqlServer.CustomCommand("SELECT Id
      ,InvoiceSerialNo
      ,TaxId
      ,Fk_TaxInvoiceTypeId
      ,InNo
      ,IrTaxId
      ,Fk_TaxInvoicePatternId
      ,Fk_TaxInvoiceIssueId
      ,Fk_TaxInvoiceSettlementId
      ,CreateDateTime
      ,UpdateDateTime
      ,InvoiceUid
      ,RefrenceId
      ,Fk_TaxSettingId
      ,Fk_TaxInvoiceStatus
      ,PatternTitle
      ,IssueTitle
      ,SettlementTitle
      ,TypeTitle
      ,StatusTitle
      ,Title_FilaName
      ,Seller_MeliCode
      ,Seller_EconomicCode
      ,Memory_Id
      ,Seller_ZipCode
      ,TaxUName
       FROM VW_TaxInvoice_Complete  where Id=@id", Nothing, CommandType.Text, Nothing, False, False, 0)
        Try
            cmd.Parameters("@id", id)
            If Not cmd.Read() Then Throw New Exception()
            Dim paternModel As New TaxInvoiceInfoModel
            paternModel.Id = cmd.Field("Id", Nothing)
            paternModel.InvoiceSerialNo = cmd.Field("InvoiceSerialNo", Nothing)
            paternModel.TaxId = cmd.Field("TaxId", Nothing)
            paternModel.TypeTitle = cmd.Field("TypeTitle", Nothing)
            paternModel.InNo = cmd.Field("InNo", Nothing)
            paternModel.IrTaxId = cmd.Field("IrTaxId", Nothing)
            paternModel.PatternTitle = cmd.Field("PatternTitle", Nothing)
            paternModel.IssueTitle = cmd.Field("IssueTitle", Nothing)
            paternModel.SettlementTitle = cmd.Field("SettlementTitle", Nothing)
            paternModel.InvoiceUid = cmd.Field("InvoiceUid", Nothing)
            paternModel.RefrenceId = cmd.Field("RefrenceId", Nothing)
            paternModel.SettingId = cmd.Field("Fk_TaxSettingId", Nothing)
            ' The property names differ from their columns here: Status takes StatusTitle and
            ' UserName takes TaxUName.
            paternModel.Status = cmd.Field("StatusTitle", Nothing)
            paternModel.UserName = cmd.Field("TaxUName", Nothing)
            paternModel.CreateDate = cmd.Field("CreateDateTime", Nothing)
            paternModel.UpdateDate = cmd.Field("UpdateDateTime", Nothing)
            ' The Shamsi dates are derived from the CreateDate and UpdateDate already stored on
            ' the model. These two lines must stay after the Field calls above them, or they would
            ' convert values that have not been set yet.
            paternModel.CreateDateShamsi = PelvaVel.LocalSets.MYDate.MiladiToShamsi(paternModel.CreateDate)
            paternModel.UpdateDateShamsi = PelvaVel.LocalSets.MYDate.MiladiToShamsi(paternModel.UpdateDate)
            paternModel.Title_FilaName = cmd.Field("Title_FilaName", Nothing)
            paternModel.Seller_MeliCode = cmd.Field("Seller_MeliCode", Nothing)
            paternModel.Seller_EconomicCode = cmd.Field("Seller_EconomicCode", Nothing)
            paternModel.Memory_Id = cmd.Field("Memory_Id", Nothing)
            paternModel.Seller_ZipCode = cmd.Field("Seller_ZipCode", Nothing)
            Return paternModel
        Catch ex As Exception
            Throw ex
        Finally
            cmd.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Same mapping as GetById, including CashAmount and PersonAmount, but keyed on TaxId. If
    ''' several rows match, only the one reached by the single Read is returned.
    ''' </summary>
    Public Function GetByTaxId(taxId As String) As TaxInvoiceModel Implements ITaxInvoiceRepository.GetByTaxId
        Dim cmd As New PelvaVel.MySqlServer.CustomCommand("SELECT Id,InvoiceSerialNo,TaxId,Fk_TaxInvoiceTypeId,InNo,IrTaxId,Fk_TaxInvoicePatternId
        ,Fk_TaxInvoiceIssueId,Fk_TaxInvoiceSettlementId,InvoiceUid,RefrenceId,
        Fk_TaxSettingId,Fk_TaxInvoiceStatus,Fk_UserId,CashAmount
        ,PersonAmount FROM TaxInvoices  where TaxId=@taxId", Nothing, CommandType.Text, Nothing, False, False, 0)
        Try
            cmd.Parameters("@taxId", taxId)
            If Not cmd.Read() Then Throw New Exception()
            Dim paternModel As New TaxInvoiceModel
            paternModel.Id = cmd.Field("Id", Nothing)
            paternModel.InvoiceSerialNo = cmd.Field("InvoiceSerialNo", Nothing)
            paternModel.TaxId = cmd.Field("TaxId", Nothing)
            paternModel.InvoiceTypeId = cmd.Field("Fk_TaxInvoiceTypeId", Nothing)
            paternModel.InNo = cmd.Field("InNo", Nothing)
            paternModel.IrTaxId = cmd.Field("IrTaxId", Nothing)
            paternModel.InvoicePatternId = cmd.Field("Fk_TaxInvoicePatternId", Nothing)
            paternModel.InvoiceIssueId = cmd.Field("Fk_TaxInvoiceIssueId", Nothing)
            paternModel.InvoiceSettlementId = cmd.Field("Fk_TaxInvoiceSettlementId", Nothing)
            paternModel.InvoiceUid = cmd.Field("InvoiceUid", Nothing)
            paternModel.RefrenceId = cmd.Field("RefrenceId", Nothing)
            paternModel.SettingId = cmd.Field("Fk_TaxSettingId", Nothing)
            paternModel.InvoiceStatus = cmd.Field("Fk_TaxInvoiceStatus", Nothing)
            paternModel.UserId = cmd.Field("Fk_UserId", Nothing)
            paternModel.CashAmount = cmd.Field("CashAmount", Nothing)
            paternModel.PersonAmount = cmd.Field("PersonAmount", Nothing)

            Return paternModel
        Catch ex As Exception
            Throw ex
        Finally
            cmd.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' When several invoices share a serial, top(1) with order by Id desc returns the TaxId of the
    ''' row with the highest Id. For example, rows with Ids 10 and 14 for serial 500 give row 14's
    ''' TaxId. A serial with no row throws.
    ''' </summary>
    Public Function GetLastTaxId(invoiceSerial As Integer) As String Implements ITaxInvoiceRepository.GetLastTaxId

        Dim query As String = "select top(1) TaxId from TaxInvoices where InvoiceSerialNo = @invoiceSerial order by Id desc"

        Dim cmd As New CustomCommand(query, Nothing, CommandType.Text, Nothing, False, False, 0)
        Try
            cmd.Parameters("@invoiceSerial", invoiceSerial)
            If Not cmd.Read Then Throw New Exception
            Return cmd.Field("TaxId", "")
        Catch ex As Exception
            Throw ex
        Finally
            cmd.Dispose()
        End Try
    End Function
End Class
