' Holds one inventory slip as public header fields plus a detail DataTable, loaded from the
' database by serial or started empty for a given type, and writes it back through stored
' procedures run by CustomCommand. Save first checks the body against a linked invoice or
' warehouse transfer, outside any transaction. It then checks a permission policy and, in one
' transaction, either rewrites an existing header after deleting its old detail rows or inserts a
' new header, and finally inserts every detail row. The opening-remain methods instead write the
' header and merge detail rows on a command supplied by the caller. NewInventorySerial and
' OnlyHeaderSaved carry state between Save, CreateOnlyHeader and Completed, so Completed is meant
' to follow a successful save to publish the serial. Detail rows that fail a check or an insert
' get their message in the row's Error column and RowError, and one summary exception follows once
' all rows have been tried.
Option Compare Text
Imports CommonSqlServer
Imports System.Data.SqlClient
Imports PelvaVel
Imports PelvaVel.LocalSets
Imports PelvaVel.myTools
Imports PelvaVel.MyObjects
Imports PelvaVel.MySqlServer
Public Class InventoryCls

    ''' <summary>
    ''' The values 1 and 2 are the same numbers the transfer list queries below filter on with
    ''' Type=1 and Type=2.
    ''' </summary>
    Enum InventoryTypeCST
        TransferOut = 1
        TransferIn = 2
    End Enum


    Public Type As InventoryTypeCST
    ''' <summary>
    ''' Mirrors IsTemp; the three detail checks skip all validation while it is True.
    ''' </summary>
    Public ReadOnly Property Movaghat As Boolean
        Get
            Return IsTemp
        End Get
    End Property

    ''' <summary>
    ''' Replaced as a whole by GetInventoryBody on each load, which also adds the Error and TotalQTY
    ''' columns to the fresh table.
    ''' </summary>
    Public WithEvents InventoryBody As DataTable
    ''' <summary>
    ''' A value of 0 marks a slip not yet saved: Save and both opening-remain methods edit when it
    ''' is above 0 and insert otherwise, and CreateInventoryHeader overwrites it with the new key.
    ''' </summary>
    Public InventorySerial As Integer
    Public CustomerName As String = ""
    Public FK_AccountSysCode As Integer
    Public Comment As String = ""
    ''' <summary>
    ''' The date fields start from the application's current dates for a new slip; GetInfo replaces
    ''' them with the stored values.
    ''' </summary>
    Public InventoryDate As String = AppVar.TodayDate
    Public InventoryMiladiDate As Date = AppVar.TodayMiladiDate
    Public UserName As String = ""
    Public UserNo As Integer
    Public IsTemp As Boolean
    Public InventoryNo As Integer
    Public DriversSysCode As Integer
    Public DistributorSysCode As Integer
    Public SysDate As Date
    Public ShamsiSysDate As String
    Public FK_InvoiceSerial As Integer
    Public Fk_TransferSerial As Integer
    Public Field1 As String
    Public Field2 As String
    Public Field3 As String
    Public Field4 As String
    Public Field5 As String
    ''' <summary>
    ''' Read only when a header is inserted; a value of 0 or less falls back to AppVar.YearId.
    ''' </summary>
    Public YearId As Integer

    Dim NewInventorySerial As Integer
    ''' <summary>
    ''' Set by CreateOnlyHeader; the next Save with a serial then skips the edit policy check and
    ''' DeleteDetail, since no detail rows were written, and clears the flag again.
    ''' </summary>
    Dim OnlyHeaderSaved As Boolean
    ''' <summary>
    ''' Raised only from Completed, which Save itself never calls.
    ''' </summary>
    Public Event SaveCompleted(ByVal Sender As InventoryCls)
    ''' <summary>
    ''' This copies NewInventorySerial, set at the commit in Save or at the start of the opening-remain methods,
    ''' into InventorySerial, then raises SaveCompleted.
    ''' </summary>
    Public Sub Completed()
      InventorySerial = NewInventorySerial
      RaiseEvent SaveCompleted(Me)
    End Sub
    ''' <summary>
    ''' Shared lookup filtered by the current user's SecureLevel; DriversList works the same way,
    ''' while SettlementList passes no parameters.
    ''' </summary>
    Public Shared Function DistributorList() As DataTable
        Dim Cmd As New CustomCommand("STPListDistributor", , CommandType.StoredProcedure)
        Cmd.Parameters("SecurityLevel", AppVar.CurrentUser.SecureLevel)
        DistributorList = Cmd.Fill
        Cmd.Dispose()
    End Function
    Public Shared Function DriversList() As DataTable
        Dim Cmd As New CustomCommand("STPListDrivers", , CommandType.StoredProcedure)
        Cmd.Parameters("SecurityLevel", AppVar.CurrentUser.SecureLevel)
        DriversList = Cmd.Fill
        Cmd.Dispose()
    End Function
    Public Shared Function SettlementList() As DataTable
        Dim Cmd As New CustomCommand("STPListTypeOfSettlement", , CommandType.StoredProcedure)
        SettlementList = Cmd.Fill
        Cmd.Dispose()
    End Function
    ''' <summary>
    ''' Reads the next number for the current Type from the procedure's return value; it does not
    ''' assign InventoryNo, so the caller must store the result.
    ''' </summary>
    Public Function NewInventoryNo() As Integer
        Dim Cmd As New CustomCommand("[STPGetLastInventoryNo]", , CommandType.StoredProcedure)
        Cmd.Parameters("type", Type)
        Cmd.Parameter("NewNo", 0, ParameterDirection.ReturnValue)
        Cmd.Execute()
        NewInventoryNo = Cmd.Parameter("NewNo")
        Cmd.Dispose()
    End Function
    ''' <summary>
    ''' Builds the query from the current FK_InvoiceSerial; the two transfer lists that follow
    ''' filter on Fk_TransferSerial plus Type 1 or 2.
    ''' </summary>
    Public Function InventoryListWithInvoiceSerial() As DataTable
        Dim CMD As New CustomCommand("SELECT * FROM InventoryTBL where Fk_InvoiceSerial=" & FK_InvoiceSerial, , CommandType.Text)
        InventoryListWithInvoiceSerial = CMD.Fill
        CMD.Dispose()
    End Function
    Public Function InventoryListWithTransferOutSerial() As DataTable
        Dim CMD As New CustomCommand("SELECT * FROM InventoryTBL where Fk_TransferSerial=" & Fk_TransferSerial & " and Type=1", , CommandType.Text)
        InventoryListWithTransferOutSerial = CMD.Fill
        CMD.Dispose()
    End Function
    Public Function InventoryListWithTransferInSerial() As DataTable
        Dim CMD As New CustomCommand("SELECT * FROM InventoryTBL where Fk_TransferSerial=" & Fk_TransferSerial & " and Type=2", , CommandType.Text)
        InventoryListWithTransferInSerial = CMD.Fill
        CMD.Dispose()
    End Function
    Public Function IsInventoryValidate(Optional ByVal Silent As Boolean = False) As Boolean
        Try
            IsInventoryValidate = True
        Catch ex As Exception
            If Not Silent Then MyErrorMsgBox(ex, , , EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod))
        End Try
    End Function
    Public Sub RemoveNullValues()
        ' Select() returns a separate array of rows, so rows can be deleted while looping without
        ' changing the collection being walked.
        For Each DR As DataRow In InventoryBody.Select()
            ' OrElse keeps the zero comparison from running on a DBNull value.
            If DR("GoodSysCode") Is DBNull.Value OrElse DR("GoodSysCode") = 0 Then DR.Delete()
        Next
        ' AcceptChanges removes the deleted rows from the table, so CreateDetail never sends them.
        InventoryBody.AcceptChanges()
    End Sub


    Public Sub New(ByVal SysCodeVar As Integer)
        InventorySerial = SysCodeVar
        ' Type is only known after GetInfo reads the header, so the policy check has to come after
        ' it; GetInfo throws when no row exists for the serial.
        GetInfo()
        Select Case Me.Type
            Case InventoryTypeCST.TransferIn
                CheckPolicy(UsermanagerCls.PolicyEnum.Inventory_TransferIn, False)
            Case InventoryTypeCST.TransferOut
                CheckPolicy(UsermanagerCls.PolicyEnum.Inventory_TransferOut, False)
        End Select
    End Sub

    ''' <summary>
    ''' Leaving Type out passes the enum's default of 0, which is neither member. On failure the
    ''' error is shown and Nothing is returned, so callers must test for Nothing.
    ''' </summary>
    Public Shared Function InventoryListByInventoryNo(ByVal InventoryNo As Integer, Optional Type As InventoryTypeCST = Nothing) As DataTable
        Try
            Dim cmd As New CustomCommand("[STPGetInventoryByInventoryNo]", , CommandType.StoredProcedure)
            cmd.Parameters("@InventoryNo", InventoryNo, "@InventoryType", Type)
            Dim Res As DataTable = cmd.Fill
            cmd.Dispose()
            Return Res
        Catch ex As Exception
            MyErrorMsgBox(ex, , , EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod))
        End Try
        Return Nothing
    End Function

    Public Sub New(ByVal InventoryType As InventoryTypeCST, Optional ByVal currentCmd As CustomCommand = Nothing)
        Select Case InventoryType
            Case InventoryTypeCST.TransferIn
                CheckPolicy(UsermanagerCls.PolicyEnum.Inventory_TransferIn, False)
            Case InventoryTypeCST.TransferOut
                CheckPolicy(UsermanagerCls.PolicyEnum.Inventory_TransferOut, False)
        End Select

        Type = InventoryType
        ' InventorySerial is still 0 here, so the body comes from the detail procedure called for
        ' serial 0; currentCmd lets the read share a caller's command.
        GetInventoryBody(currentCmd)
    End Sub
    Private Sub GetInventoryBody(Optional ByVal currentCmd As CustomCommand = Nothing)
        Dim Cmd As New CustomCommand("STPListInventoryDetail", , CommandType.StoredProcedure, currentCmd)
        Cmd.Parameters("InventorySerial", InventorySerial)
        ' Assigning a new table discards any rows or added columns from an earlier load.
        InventoryBody = Cmd.Fill
        Cmd.Dispose()
        AddSomeColToInventoryTbl()
    End Sub
    Private Sub AddSomeColToInventoryTbl()
        ' The empty default lets new rows start without an error; the checks and CreateARowDetail
        ' write messages into this column.
        Dim C As New DataColumn("Error", GetType(String))
        C.DefaultValue = ""
        InventoryBody.Columns.Add(C)
        ' An expression column computed by the DataTable, so it cannot be set directly; for
        ' UnitRate 12 and Quantity 3 it shows 36.
        C = New DataColumn("TotalQTY", GetType(Decimal), "UnitRate * Quantity")
        InventoryBody.Columns.Add(C)
    End Sub
    ''' <summary>
    ''' Used to name the slip kind in exception messages; returns Nothing for any Type outside the
    ''' two members.
    ''' </summary>
    Function InventoryText() As String
        Select Case Type
            Case InventoryTypeCST.TransferOut
                Return My.Resources.InventoryOutTxt
            Case InventoryTypeCST.TransferIn
                Return My.Resources.InventoryInTxt
        End Select
        Return Nothing
    End Function
    Private Sub GetInfo()
        Dim Cmd As New CustomCommand("STPGetInventory", , CommandType.StoredProcedure)
        Cmd.Parameters("SysCode", InventorySerial)
        ' When Read finds no row, the command is disposed before throwing so the reader does not
        ' stay open.
        If Not Cmd.Read Then
            Cmd.Dispose()
            Throw New CustomException(My.Resources.InventoryNotFoundException)
        End If
        With Cmd
            Comment = CStr(.Field("Comment", Nothing))
            UserName = CStr(.Field("UName", ""))
            UserNo = CInt(.Field("UserNo", 0))
            ' A Nothing default assigned to these Integer and Date fields turns into 0 or
            ' Date.MinValue when the column is null.
            InventoryNo = .Field("InventoryNo", Nothing)
            DriversSysCode = CInt(.Field("Fk_DriversSysCode", 0))
            DistributorSysCode = CInt(.Field("Fk_DistributorSysCode", 0))
            FK_AccountSysCode = CInt(.Field("FK_AccountSysCode", 0))
            CustomerName = CStr(.Field("CustomerName", ""))
            FK_InvoiceSerial = .Field("Fk_InvoiceSerial", Nothing)
            Fk_TransferSerial = .Field("Fk_TransferSerial", Nothing)

            Field1 = CStr(.Field("Field1", ""))
            Field2 = CStr(.Field("Field2", ""))
            Field3 = CStr(.Field("Field3", ""))
            Field4 = CStr(.Field("Field4", ""))
            Field5 = CStr(.Field("Field5", ""))

            SysDate = .Field("SysDate", Nothing)
            InventoryDate = .Field("ShamsiDate", "")
            InventoryMiladiDate = .Field("Date", Nothing)
            ShamsiSysDate = .Field("ShamsiSysDate", "")
            IsTemp = CBool(.Field("IsTemp", 0))
            Type = .Field("Type", Nothing)
            ' Type and InventorySerial are taken from the row, then GetInventoryBody reloads the
            ' detail rows for that serial.
            InventorySerial = .Field("InventorySerial", Nothing)
        End With
        Cmd.Dispose()
        GetInventoryBody()
    End Sub
    Private Sub CheckInviceGoodDetail()
        ' Runs only for a slip linked to an invoice, with InventoryCheck enabled and IsTemp False.
        ' Uses And, so every condition is evaluated.
        If FK_InvoiceSerial > 0 And ProgramSetting.Invoice.InventoryCheck And Not Movaghat Then
            With New InvoiceCls(FK_InvoiceSerial, 0)
                For Each DR As DataRow In InventoryBody.Rows 'کاکلی همه کالاهای حواله انبار باید در حواله فروش باشد
                    Try
                        DR("Error") = ""
                        DR.RowError = ""
                        ' GoodSysCode is numeric, so the filter reads like GoodSysCode=57 and
                        ' selects every invoice line for that good.
                        Dim Filter As String = "GoodSysCode=" & DR("GoodSysCode")

                        Dim RowsArray() As DataRow = .InvoiceBody.Select(Filter)
                        If RowsArray.Count = 0 Then Throw New CustomException(My.Resources.NotExsistGoodInInventoryErr)
                        Dim IsValid As Boolean = False
                        For Each R As DataRow In RowsArray
                            ' IsValid is reset for each candidate, and Exit For stops at the first
                            ' line that matches on every field. For example, a slip row for good
                            ' 57 with quantity 3 and rate 12 matches an invoice line of 3 at 12
                            ' even if another line for 57 has quantity 2.
                            IsValid = False
                            ' NullFilter makes a null Color, Size or WareHouse equal 0 and a null
                            ' SerialNo or DateExpire equal "", so a null on one side matches 0 or
                            ' "" on the other.
                            If R("Quantity") = DR("Quantity") And R("UnitRate") = DR("UnitRate") And
                                NullFilter(R("Color"), 0) = NullFilter(DR("Color"), 0) And
                                                        NullFilter(R("Size"), 0) = NullFilter(DR("Size"), 0) And
                                                        NullFilter(R("WareHouse"), 0) = NullFilter(DR("WareHouse"), 0) And
                                                        NullFilter(R("SerialNo"), "") = NullFilter(DR("SerialNo"), "") And
                                                        NullFilter(R("DateExpire"), "") = NullFilter(DR("DateExpire"), "") Then
                                IsValid = True
                                Exit For
                            End If
                        Next
                        If Not IsValid Then Throw New CustomException(My.Resources.NotMatchGoodInInvoiceDetailErr)
                        DR("Error") = ""
                        DR.RowError = ""
                    Catch ex As Exception
                        ' Any exception, including one thrown by a comparison, marks only this
                        ' row, and the loop goes on to the next row.
                        DR("Error") = ex.Message
                        DR.RowError = ex.Message
                    End Try
                Next
                For Each DR As DataRow In .InvoiceBody.Rows 'لیست حواله فروش هم باید کاملا داخل حواله انبار بیاد
                    ' This pass writes into InvoiceBody's Error column, so that table must have
                    ' one.
                    DR("Error") = ""
                    DR.RowError = ""
                    Dim Filter As String = "GoodSysCode=" & DR("GoodSysCode")
                    Dim RowsArray() As DataRow = InventoryBody.Select(Filter)
                    ' This pass matches on GoodSysCode only and throws at the first missing good,
                    ' naming its Title, so later invoice lines are not checked.
                    If RowsArray.Count = 0 Then Throw New CustomException(String.Format(My.Resources.Inventory_NotExistsGoodInInvenoryErr, DR("Title")))
                Next
            End With
            ' HasErrors is True once any row has a RowError, so one summary exception follows
            ' after every row has been marked.
            If InventoryBody.HasErrors Then Throw New CustomException(My.Resources.EXCCreateInventoryBody)
        End If
    End Sub
    Private Sub CheckTransferInGoodDetail()
        ' Same row-by-row matching against the transfer body, except that the transfer's
        ' WareHouseTo must equal the slip row's WareHouse, and there is no reverse pass.
        If Fk_TransferSerial > 0 And ProgramSetting.Invoice.InventoryCheck And Not Movaghat Then
            With New TransferWareHoseCls(Fk_TransferSerial)
                For Each DR As DataRow In InventoryBody.Rows
                    Try
                        DR("Error") = ""
                        DR.RowError = ""
                        Dim Filter As String = "GoodSysCode=" & DR("GoodSysCode")
                        Dim RowsArray() As DataRow = .TransferBody.Select(Filter)
                        If RowsArray.Count = 0 Then Throw New CustomException(My.Resources.NotExsistGoodInTransferErr)
                        Dim IsValid As Boolean = False
                        For Each R As DataRow In RowsArray
                            IsValid = False
                            If R("Quantity") = DR("Quantity") And R("UnitRate") = DR("UnitRate") And
                                NullFilter(R("Color"), 0) = NullFilter(DR("Color"), 0) And
                                                        NullFilter(R("Size"), 0) = NullFilter(DR("Size"), 0) And
                                                        NullFilter(R("WareHouseTo"), 0) = NullFilter(DR("WareHouse"), 0) And
                                                        NullFilter(R("SerialNo"), "") = NullFilter(DR("SerialNo"), "") And
                                                        NullFilter(R("DateExpire"), "") = NullFilter(DR("DateExpire"), "") Then
                                IsValid = True
                                Exit For
                            End If
                        Next
                        If Not IsValid Then Throw New CustomException(My.Resources.NotMatchGoodInTransferDetailErr)
                        DR("Error") = ""
                        DR.RowError = ""
                    Catch ex As Exception
                        DR("Error") = ex.Message
                        DR.RowError = ex.Message
                    End Try
                Next
            End With
            If InventoryBody.HasErrors Then Throw New CustomException(My.Resources.EXCCreateInventoryBody)
        End If
    End Sub
    Private Sub CheckTransferOutGoodDetail()
        ' Same as the incoming check, except that the transfer's WareHouseFrom is compared with
        ' the slip row's WareHouse.
        If Fk_TransferSerial > 0 And ProgramSetting.Invoice.InventoryCheck And Not Movaghat Then
            With New TransferWareHoseCls(Fk_TransferSerial)
                For Each DR As DataRow In InventoryBody.Rows
                    Try
                        DR("Error") = ""
                        DR.RowError = ""
                        Dim Filter As String = "GoodSysCode=" & DR("GoodSysCode")
                        Dim RowsArray() As DataRow = .TransferBody.Select(Filter)
                        If RowsArray.Count = 0 Then Throw New CustomException(My.Resources.NotExsistGoodInTransferErr)
                        Dim IsValid As Boolean = False
                        For Each R As DataRow In RowsArray
                            IsValid = False
                            If R("Quantity") = DR("Quantity") And R("UnitRate") = DR("UnitRate") And
                                NullFilter(R("Color"), 0) = NullFilter(DR("Color"), 0) And
                                                        NullFilter(R("Size"), 0) = NullFilter(DR("Size"), 0) And
                                                        NullFilter(R("WareHouseFrom"), 0) = NullFilter(DR("WareHouse"), 0) And
                                                        NullFilter(R("SerialNo"), "") = NullFilter(DR("SerialNo"), "") And
                                                        NullFilter(R("DateExpire"), "") = NullFilter(DR("DateExpire"), "") Then
                                IsValid = True
                                Exit For
                            End If
                        Next
                        If Not IsValid Then Throw New CustomException(My.Resources.NotMatchGoodInTransferDetailErr)
                        DR("Error") = ""
                        DR.RowError = ""
                    Catch ex As Exception
                        DR("Error") = ex.Message
                        DR.RowError = ex.Message
                    End Try
                Next
            End With
            If InventoryBody.HasErrors Then Throw New CustomException(My.Resources.EXCCreateInventoryBody)
        End If
    End Sub
    Public Sub Save()
        ' When both links are set, the save stops with this error before anything is written.
        If FK_InvoiceSerial > 0 And Fk_TransferSerial > 0 Then
            Throw New CustomException(My.Resources.CanNotInsertInvoiceSerialaAndTransferSerialErr)
        ElseIf FK_InvoiceSerial > 0 Then
            CheckInviceGoodDetail()
        ElseIf Fk_TransferSerial > 0 Then
            If Type = InventoryTypeCST.TransferIn Then
                CheckTransferInGoodDetail()
            Else
                CheckTransferOutGoodDetail()
            End If
        End If

        ' The empty command only holds the connection and transaction; each helper command joins
        ' it through the CurrentCMD argument.
        Dim Cmd As New CustomCommand("", , CommandType.StoredProcedure)
        Cmd.BeginTrans()
        Try
            ' NewInventorySerial keeps the serial from before the save, 0 for a new slip, until the
            ' commit, when it takes the saved serial. If the
            ' save fails, this lets the catch put InventorySerial back to 0 after
            ' CreateInventoryHeader has set it, so the next Save inserts again instead of editing
            ' a row that was rolled back.
            NewInventorySerial = InventorySerial

            If InventorySerial > 0 Then
                If Not OnlyHeaderSaved Then
                    Select Case Type
                        Case InventoryTypeCST.TransferIn
                            CheckPolicy(UsermanagerCls.PolicyEnum.Inventory_TransferIn_Edit, False)
                        Case InventoryTypeCST.TransferOut
                            CheckPolicy(UsermanagerCls.PolicyEnum.Inventory_TransferOut_Edit, False)
                    End Select
                    ' The old detail rows are removed and CreateDetail then inserts every row of
                    ' InventoryBody, so the stored detail is replaced as a whole.
                    DeleteDetail(Cmd)
                End If
                EditInventoryHeader(Cmd)
                ' Cleared once the header is written, so later saves go through the edit policy
                ' and DeleteDetail again.
                OnlyHeaderSaved = False
            Else
                Select Case Type
                    Case InventoryTypeCST.TransferIn
                        CheckPolicy(UsermanagerCls.PolicyEnum.Inventory_TransferIn_Add, False)
                    Case InventoryTypeCST.TransferOut
                        CheckPolicy(UsermanagerCls.PolicyEnum.Inventory_TransferOut_Add, False)
                End Select
                ' Requires the Add policy for the type; the header insert sets InventorySerial
                ' before the detail rows are written with it.
                CreateInventoryHeader(Cmd)
            End If
            ' CreateDetail throws if any row failed, which sends control to the rollback, so
            ' either all rows are stored or none are.
            CreateDetail(Cmd)
            Cmd.Commit()
            ' Only NewInventorySerial is updated here; the caller must call Completed to copy it
            ' into InventorySerial and raise SaveCompleted.
            NewInventorySerial = InventorySerial
        Catch ex As Exception
            Cmd.RollBack()
            Cmd.Dispose()
            If NewInventorySerial = 0 Then InventorySerial = 0
            Throw ex
        Finally
            Cmd.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Copies the invoice's serial, dates and comment, clears the transfer link and Field1 to
    ''' Field5, and writes on the caller's command with no transaction, policy check or detail check
    ''' of its own.
    ''' </summary>
    Public Sub SaveAsOpeningRemain(invoice As InvoiceCls, ByVal currentCmd As CustomCommand)
        FK_InvoiceSerial = invoice.InvoiceSerial
        Fk_TransferSerial = 0
        InventoryDate = invoice.InvoiceDate
        Comment = invoice.Comment
        InventoryMiladiDate = invoice.InvoiceMiladiDate
        Field1 = ""
        Field2 = ""
        Field3 = ""
        Field4 = ""
        Field5 = ""
        Try
            NewInventorySerial = InventorySerial
            If InventorySerial > 0 Then
                EditInventoryHeader(currentCmd)
            Else
                CreateInventoryHeader(currentCmd)
            End If
            ' The detail comes from the invoice's stored lines rather than InventoryBody, and it
            ' is sent after the header so that InventorySerial is set.
            CreateDetailMerge(currentCmd)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub CreateDetailMerge(CurrentCMD As CustomCommand)
        ' Reads the invoice's detail lines shaped like inventory detail, stamps each with
        ' InventorySerial, and hands the whole table, together with the serial, to
        ' Inventory_Detail_Update_Merge as the Input parameter.
        Dim Cmd As New CustomCommand("Inventory_Detail_Update_Merge", , CommandType.StoredProcedure, CurrentCMD)

        Try
            Dim dtDetail = GetInvoiceDetail(CurrentCMD)
            For Each dr As DataRow In dtDetail.Rows
                dr("FK_InventorySysCode") = InventorySerial
            Next
            Cmd.Parameters("Input", dtDetail, "InventorySerial", InventorySerial)
            Cmd.Execute
        Catch ex As Exception
            Throw ex
        Finally
            Cmd.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Links the slip to the given invoice serial and sets a fixed comment, but keeps the current
    ''' dates and transfer link. Unlike SaveAsOpeningRemain, it merges the in-memory InventoryBody.
    ''' </summary>
    Public Sub SaveAsOpeningFiscalRemain(invoiceSerial As Integer, ByVal currentCmd As CustomCommand)
        FK_InvoiceSerial = invoiceSerial
        Comment = "انتقال دوره"
        Field1 = ""
        Field2 = ""
        Field3 = ""
        Field4 = ""
        Field5 = ""
        Try
            NewInventorySerial = InventorySerial
            If InventorySerial > 0 Then
                EditInventoryHeader(currentCmd)
            Else
                CreateInventoryHeader(currentCmd)
            End If
            CreateDetailMergeForCloseFiscalYear(currentCmd)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    Private Sub CreateDetailMergeForCloseFiscalYear(CurrentCMD As CustomCommand)
        Dim Cmd As New CustomCommand("Inventory_Detail_Update_Merge", , CommandType.StoredProcedure, CurrentCMD)

        Try
            ' The query on FK_InvoiceSysCode=0 supplies the column layout the merge procedure
            ' receives; each InventoryBody row is then copied into it.
            Dim dtDetail = CreateBodyForMerge(CurrentCMD)
            For Each dr As DataRow In InventoryBody.Rows
                Dim d = dtDetail.NewRow
                d("GoodSysCode") = dr("GoodSysCode")
                d("Comment") = dr("Comment")
                d("Quantity") = dr("Quantity")
                d("Unit") = dr("Unit")
                d("UnitRate") = dr("UnitRate")
                d("SerialNo") = dr("SerialNo")
                d("DateExpire") = dr("DateExpire")
                d("Size") = dr("Size")
                d("Color") = dr("Color")
                d("WareHouse") = dr("WareHouse")
                ' Field1 and Field2 are not copied, so those columns stay null, along with SysCode
                ' and InvoiceDetailSysCode.
                d("FK_InventorySysCode") = InventorySerial
                d("RowNo") = dr("RowNo")
                dtDetail.Rows.Add(d)
            Next
            ' AcceptChanges marks the added rows Unchanged before the table is passed to the
            ' procedure.
            dtDetail.AcceptChanges()
            Cmd.Parameters("Input", dtDetail, "InventorySerial", InventorySerial)
            Cmd.Execute
        Catch ex As Exception
            Throw ex
        Finally
            Cmd.Dispose()
        End Try
    End Sub

    Private Function GetInvoiceDetail(CurrentCMD As CustomCommand) As DataTable
        ' SysCode, FK_InventorySysCode, Field1 and Field2 are returned as null so the table fits
        ' the merge input; the invoice line's own SysCode is carried along as
        ' InvoiceDetailSysCode.
        With New CustomCommand(String.Format("SELECT null as SysCode
      ,GoodSysCode
      ,Comment
      ,Quantity
      ,Unit
      ,UnitRate
      ,SerialNo
      ,DateExpire
      ,Size
      ,Color
      ,WareHouse
      ,null as FK_InventorySysCode
      ,null as Field1
      ,null as Field2
      ,RowNo
	  ,SysCode as InvoiceDetailSysCode
       FROM invoiceDetailTbl where FK_InvoiceSysCode={0}", FK_InvoiceSerial), , CommandType.Text, CurrentCMD)
            Try
                Return .Fill
            Catch ex As Exception
                Throw ex
            Finally
                .Dispose()
            End Try
        End With
    End Function
    Private Function CreateBodyForMerge(CurrentCMD As CustomCommand) As DataTable
        With New CustomCommand("SELECT null as SysCode
      ,GoodSysCode
      ,Comment
      ,Quantity
      ,Unit
      ,UnitRate
      ,SerialNo
      ,DateExpire
      ,Size
      ,Color
      ,WareHouse
      ,null as FK_InventorySysCode
      ,null as Field1
      ,null as Field2
      ,RowNo
	  ,SysCode as InvoiceDetailSysCode
       FROM invoiceDetailTbl where FK_InvoiceSysCode=0", , CommandType.Text, CurrentCMD)
            Try
                Return .Fill
            Catch ex As Exception
                Throw ex
            Finally
                .Dispose()
            End Try
        End With
    End Function
    ''' <summary>
    ''' Rewrites only the header, in its own transaction, and only while IsTemp is True; detail rows
    ''' are not touched. With IsTemp False it commits without writing anything.
    ''' </summary>
    Public Sub SaveGhatee()
        Dim Cmd As New CustomCommand("", , CommandType.StoredProcedure)
        Cmd.BeginTrans()
        Try
            If IsTemp Then EditInventoryHeader(Cmd)
            Cmd.Commit()
        Catch ex As Exception
            Cmd.RollBack()
            Cmd.Dispose()
            Throw ex
        Finally
            Cmd.Dispose()
        End Try

    End Sub
    ''' <summary>
    ''' A failure is rethrown as a CustomException that names the slip kind and keeps the original
    ''' exception as its inner exception.
    ''' </summary>
    Private Sub DeleteDetail(ByVal CurrentCMD)
        Try
            Dim Cmd As New CustomCommand("[STPDeleteInventoryBody]", , CommandType.StoredProcedure, CurrentCMD)
            Cmd.Parameters("SysCode", InventorySerial)
            Cmd.Execute()
            Cmd.Dispose()
        Catch ex As Exception
            Throw New CustomException(String.Format(My.Resources.InventoryEXCDeleteOldBody, _
                                                    InventoryText()), ex)
        End Try
    End Sub
    ''' <summary>
    ''' Checks the delete policy for the current Type, then deletes by InventorySerial, optionally
    ''' inside the caller's command. Any failure propagates after the command is disposed.
    ''' </summary>
    Public Sub Delete(Optional CurrentCmd As CustomCommand = Nothing)
        Select Case Type
            Case InventoryTypeCST.TransferIn
                CheckPolicy(UsermanagerCls.PolicyEnum.Inventory_TransferIn_Delete, False)
            Case InventoryTypeCST.TransferOut
                CheckPolicy(UsermanagerCls.PolicyEnum.Inventory_TransferOut_Delete, False)
        End Select
        Dim Cmd As New CustomCommand("[STPDeleteInventory]", , CommandType.StoredProcedure, CurrentCmd)
        Try
            Cmd.Parameters("SysCode", InventorySerial)
            Cmd.Execute()
        Finally
            Cmd.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' IsTemp is not changed here, so the slip is saved with whatever value the caller set. On
    ''' success Completed publishes the serial and True is returned; on failure the error is shown
    ''' and False is returned.
    ''' </summary>
    Public Function CreateMovaghat() As Boolean
        Select Case Type
            Case InventoryTypeCST.TransferIn
                CheckPolicy(UsermanagerCls.PolicyEnum.Inventory_TransferIn_AddTemp, False)
            Case InventoryTypeCST.TransferOut
                CheckPolicy(UsermanagerCls.PolicyEnum.Inventory_TransferOut_AddTemp, False)
        End Select
        Dim Cmd As New CustomCommand("", , CommandType.StoredProcedure)
        Cmd.BeginTrans()
        Try
            Save()
            Cmd.Commit()
            Completed()
            Cmd.Dispose()
            Return True
        Catch ex As Exception
            Cmd.RollBack()
            Cmd.Dispose()
            MyErrorMsgBox(ex, , , EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod))
        End Try
        Return False
    End Function
    Private Sub CreateDetail(ByVal CurrentCMD As CustomCommand)
        ' Every row is attempted even after one fails, so every failing row ends up with its own
        ' message.
        For Each DR As DataRow In InventoryBody.Rows
            CreateARowDetail(DR, CurrentCMD)
        Next
        ' The single exception after the loop lets Save roll back all inserted rows, while the
        ' rows keep their messages for display.
        If InventoryBody.HasErrors Then Throw New CustomException(String.Format(My.Resources.InventoryEXCCreateBody, InventoryText()))
    End Sub
    ''' <summary>
    ''' Sums Quantity times UnitRate with nulls counted as 0; rows of 3 at 12 and 2 at 1 give 38,
    ''' the same as adding up the TotalQTY column.
    ''' </summary>
    Function TotalItems() As Double
        TotalItems = 0
        For i As Integer = 0 To InventoryBody.Rows.Count - 1
            TotalItems += NullFilter(InventoryBody.Rows(i)("Quantity"), 0) * NullFilter(InventoryBody.Rows(i)("UnitRate"), 0)
        Next
    End Function
    ''' <summary>
    ''' Weight times Quantity times UnitRate per row, with nulls as 0; for example, 0.5 × 3 × 12
    ''' adds 18. The detail table must have a Weight column.
    ''' </summary>
    Function TotalWeight() As Double
        TotalWeight = 0
        For i As Integer = 0 To InventoryBody.Rows.Count - 1
            TotalWeight += NullFilter(InventoryBody.Rows(i)("Weight"), 0) * NullFilter(InventoryBody.Rows(i)("Quantity"), 0) * NullFilter(InventoryBody.Rows(i)("UnitRate"), 0)
        Next
    End Function
    Private Sub CreateARowDetail(ByVal DR As DataRow, ByVal CurrentCMD As CustomCommand)
        Dim Cmd As New CustomCommand("STPCreateInventoryDetail", , CommandType.StoredProcedure, CurrentCMD)
        Try
            ' Sends the row's values together with header context (the transfer and invoice links,
            ' IsTemp, Type and the InventoryCheck setting) so the procedure can apply its own
            ' checks.
            Dim CheckInvoiceSerial As Boolean = False
            CheckInvoiceSerial = ProgramSetting.Invoice.InventoryCheck
            Cmd.Parameters("GoodSysCode", DR("GoodSysCode"),
                        "Comment", DR("Comment"),
                        "Quantity", DR("Quantity"),
                        "Unit", DR("Unit"),
                        "UnitRate", DR("UnitRate"),
                        "SerialNo", DR("SerialNo"),
                        "DateExpire", DR("DateExpire"),
                        "Size", DR("Size"),
                        "Color", DR("Color"),
                        "WareHouse", DR("WareHouse"),
                        "FK_InventorySysCode", InventorySerial,
                        "Field1", DR("Field1"),
                        "Field2", DR("Field2"),
                        "RowNo", DR("RowNo"),
                        "CheckInvoiceSerial", CheckInvoiceSerial,
                        "TransferID", Fk_TransferSerial,
                        "InvoiceID", FK_InvoiceSerial,
                        "IsTemp", IsTemp,
                        "Type", Type)
            Cmd.Execute(True)
            ' Success clears any earlier message and failure stores the new one; the method never
            ' throws, and CreateDetail decides through HasErrors.
            DR("Error") = ""
            DR.RowError = ""
        Catch ex As Exception
            DR("Error") = ex.Message
            DR.RowError = ex.Message
        Finally
            Cmd.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' UserNo comes from the current user's UID rather than the UserNo field, and ShamsiSysDate and
    ''' SysDate are filled from InventoryDate and InventoryMiladiDate.
    ''' </summary>
    Private Sub CreateInventoryHeader(ByVal CurrentCMD As CustomCommand)
        Dim Cmd As New CustomCommand("STPCreateInventory", , CommandType.StoredProcedure, CurrentCMD)
        Try
            Cmd.Parameters("InventoryNo", InventoryNo,
                        "UserNo", AppVar.CurrentUser.UID,
                              "Type", Type,
                              "ShamsiDate", InventoryDate,
                              "Date", InventoryMiladiDate,
                              "ShamsiSysDate", InventoryDate,
                              "SysDate", InventoryMiladiDate,
                              "Comment", Comment,
                              "IsTemp", IsTemp,
                              "Fk_InvoiceSerial", FK_InvoiceSerial,
                              "Fk_TransferSerial", Fk_TransferSerial,
                                "Fk_DriversSysCode", DriversSysCode,
                                "Fk_DistributorSysCode", DistributorSysCode,
                                "Field1", Field1,
                              "Field2", Field2,
                              "Field3", Field3,
                              "Field4", Field4,
                              "Field5", Field5,
                          "FK_AccountSysCode", FK_AccountSysCode,
                                "CustomerName", CustomerName,
                                 "YearId", If(YearId > 0, YearId, AppVar.YearId))
            Cmd.Parameter("SysCode", 0, ParameterDirection.ReturnValue)
            Cmd.Execute(True)
            ' The procedure's return value becomes InventorySerial, and later steps of the same
            ' save use it as the key.
            InventorySerial = Cmd.Parameter("syscode")
        Catch ex As Exception
            Throw New CustomException(String.Format(My.Resources.InventoryEXCMakeHeader, InventoryText()), ex)
        Finally
            Cmd.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Inserts the header on the caller's command without any detail rows and sets OnlyHeaderSaved,
    ''' so the next Save edits this header without the edit policy check or DeleteDetail.
    ''' </summary>
    Public Sub CreateOnlyHeader(ByVal CurrentCMD As CustomCommand)
        CreateInventoryHeader(CurrentCMD)
        OnlyHeaderSaved = True
    End Sub

    ''' <summary>
    ''' Type, YearId and the system dates are not sent, so they keep their stored values; all other
    ''' header fields are overwritten.
    ''' </summary>
    Private Sub EditInventoryHeader(ByVal CurrentCMD As CustomCommand)
        Dim Cmd As New CustomCommand("STPEditInventory", , CommandType.StoredProcedure, CurrentCMD)
        Try
            Cmd.Parameters("SysCode", InventorySerial,
                        "InventoryNo", InventoryNo,
                        "UserNo", AppVar.CurrentUser.UID,
                              "ShamsiDate", InventoryDate,
                              "Date", InventoryMiladiDate,
                              "Comment", Comment,
                              "IsTemp", IsTemp,
                              "Fk_InvoiceSerial", FK_InvoiceSerial,
                              "Fk_TransferSerial", Fk_TransferSerial,
                              "Fk_DriversSysCode", DriversSysCode,
                                "Fk_DistributorSysCode", DistributorSysCode,
                                "Field1", Field1,
                              "Field2", Field2,
                              "Field3", Field3,
                              "Field4", Field4,
                              "Field5", Field5,
                          "FK_AccountSysCode", FK_AccountSysCode,
                                "CustomerName", CustomerName)
            Cmd.Execute(True)
        Catch ex As Exception
            Throw New CustomException(String.Format(My.Resources.InventoryEXCMakeHeader, InventoryText()), ex)
        Finally
            Cmd.Dispose()
        End Try
    End Sub

    Public Overrides Function ToString() As String
        Dim Res As String = ""
        Select Case Type
            Case InventoryTypeCST.TransferIn
                Res = My.Resources.InventoryTransferInTxt
            Case InventoryTypeCST.TransferOut
                Res = My.Resources.InventoryTransferOutTxt
        End Select
        ' The local InventoryDate hides the field of the same name, so Me. is needed to reach the
        ' field. When MYDate.MiladiDate is True, the stored date is formatted as a short date in
        ' the current culture.
        Dim InventoryDate As String
        If MYDate.MiladiDate = True Then
            InventoryDate = Me.InventoryMiladiDate.ToString("d")
        Else
            InventoryDate = Me.InventoryDate
        End If
        Return String.Format(My.Resources.InventoryToStringFormat, Res, InventorySerial, InventoryDate)
    End Function

    Public Function ToStringForInvoice() As String
        Dim Res As String = ""
        Select Case Type
            Case InventoryTypeCST.TransferIn
                Res = My.Resources.InventoryTransferInTxt
            Case InventoryTypeCST.TransferOut
                Res = My.Resources.InventoryTransferOutTxt
        End Select
        Dim InventoryDate As String
        If MYDate.MiladiDate = True Then
            InventoryDate = Me.InventoryMiladiDate.ToString("d")
        Else
            InventoryDate = Me.InventoryDate
        End If
        ' Same label and date choice as ToString, but the format receives TotalItems instead of
        ' the serial.
        Return String.Format(My.Resources.InventoryToStringFormatForInvoice, Res, InventoryDate, TotalItems)
    End Function

    Public Shared Function DeleteInventory(ByVal SysCode As Integer) As Boolean
        Try
            ' Loading the slip throws when the serial does not exist; the catch shows that error
            ' and the function returns False.
            Dim tmpInventory As New InventoryCls(SysCode)
            If tmpInventory.Type = InventoryTypeCST.TransferIn Then
                CheckPolicy(UsermanagerCls.PolicyEnum.Inventory_TransferIn_Delete, False)
            Else
                CheckPolicy(UsermanagerCls.PolicyEnum.Inventory_TransferOut_Delete, False)
            End If
            ' Only an incoming slip linked to an invoice is refused, with the linked invoice
            ' shown. Other linked slips go on to the confirmation dialog.
            If tmpInventory.FK_InvoiceSerial > 0 Or tmpInventory.Fk_TransferSerial > 0 Then
                If tmpInventory.FK_InvoiceSerial > 0 And tmpInventory.Type = InventoryTypeCST.TransferIn Then
                    Dim tmpInvoice As New InvoiceCls(tmpInventory.FK_InvoiceSerial, 0)
                    MyErrorMsgBox(My.Resources.Inventory_DeleteErr_FirstDeleteInvoiceMsg & vbCrLf & tmpInvoice.ToString)
                    Return False
                End If
            End If
            If MyMsgBox(String.Format(My.Resources.InventoryDeleteWarningMsg, tmpInventory.InventoryText) & vbCrLf & tmpInventory.ToString, MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
                tmpInventory.Delete()
            End If
            ' Returns True whether or not the user confirmed the deletion.
            Return True
        Catch ex As Exception
            MyErrorMsgBox(ex, , , EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod))
        Finally
            ' Both shared flags are reset on every path, including failures and refusals.
            DocumentCls.DontInformForDocDelete = False
            InvoiceCls.DontInformForInvoiceDocDelete = False
        End Try
    End Function

    ''' <summary>
    ''' Clears the invoice link in the database inside the caller's command; the in-memory
    ''' FK_InvoiceSerial keeps its value.
    ''' </summary>
    Function SetInvoiceSerialNull(currentCmd As CustomCommand) As Boolean
        Dim Cmd As New CustomCommand($"update InventoryTbl set Fk_InvoiceSerial=NULL 
            where InventorySerial={InventorySerial}", , CommandType.Text, currentCmd)
        Try
            Cmd.Execute()
        Catch ex As Exception
            Throw ex
        Finally
            Cmd.Dispose()
        End Try
    End Function
End Class
