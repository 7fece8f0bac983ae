Option Compare Text
Imports PelvaVel
Imports PelvaVel.MyObjects
Imports PelvaVel.MySqlServer
Imports PelvaVel.myTools

''' <summary>
''' A transfer of goods from one warehouse to another: a header in TransferWareHoseTbl and one
''' row a good in TransferWareHoseDetailTbl (quantity leaves WareHouseFrom and enters WareHouseTo).
''' A temporary (Movaghat) transfer is kept until it is saved for good (SaveGhatee).
''' </summary>
Public Class TransferWareHoseCls

    ''' <summary>
    ''' The header's SysCode. It is 0 for a transfer not yet saved, and Save uses that to choose
    ''' between insert and update.
    ''' </summary>
    Public TransferSerial As Integer
    ''' <summary>
    ''' The number users see. Save counts it separately within each fiscal year (Fk_YearId).
    ''' </summary>
    Public TransferNo As Integer
    Public TransferDate As String = AppVar.TodayDate
    Public DateAndTime As Date = AppVar.TodayMiladiDate
    Public SysDate As Date
    Public UserName As String = ""
    Public UserNo As Integer
    Public Comment As String = ""
    ''' <summary>
    ''' Mapped to the IsTemp column in both directions.
    ''' </summary>
    Public ISMovaghat As Boolean
    ''' <summary>
    ''' Serials of the InventoryTBL slips whose Fk_TransferSerial points here. DeleteTransfer
    ''' refuses to delete when either one is above 0.
    ''' </summary>
    Public InventoryOutSerial As Integer
    Public InventoryInSerial As Integer
    Public TransferBody As DataTable

    ''' <summary>
    ''' Raised by Save after its commit and by SaveGhatee after its update.
    ''' </summary>
    Public Event SaveCompleted(ByVal Sender As TransferWareHoseCls)

    ''' <summary>
    ''' A new transfer: only the rows' columns are read.
    ''' </summary>
    Public Sub New()
        ' The permission is checked before anything loads. TransferSerial is still 0 here, so the
        ' body query matches no rows and yields an empty table that still has the detail columns
        ' and the joined name columns.
        CheckPolicy(UsermanagerCls.PolicyEnum.TransferWareHouse, False)
        GetTransferBody(Nothing)
    End Sub

    ''' <summary>
    ''' A stored transfer; throws CustomException when no row has this serial.
    ''' </summary>
    Public Sub New(ByVal TransferCode As Integer)
        ' This constructor checks no policy; Save and DeleteTransfer each check their own.
        TransferSerial = TransferCode
        GetInfo()
    End Sub

    Private Sub GetInfo()
        Using Cmd As New CustomCommand("SELECT T.*, U.UName FROM TransferWareHoseTbl T LEFT JOIN Users U ON U.UID = T.UserNo WHERE T.SysCode = @SysCode", Nothing, CommandType.Text, Nothing, False, False, 0)
            Cmd.Parameters("SysCode", TransferSerial)
            If Not Cmd.Read Then Throw New CustomException(My.Resources.TransferNotFoundException)
            TransferNo = CInt(Cmd.Field("TransferNo", 0))
            TransferDate = CStr(Cmd.Field("TransferDate", ""))
            DateAndTime = Cmd.Field("DateAndTime", Nothing)
            SysDate = Cmd.Field("SysDate", Nothing)
            UserNo = CInt(Cmd.Field("UserNo", 0))
            UserName = CStr(Cmd.Field("UName", ""))
            Comment = CStr(Cmd.Field("Comment", ""))
            ' A null IsTemp reads as 0, so the transfer counts as final.
            ISMovaghat = CBool(Cmd.Field("IsTemp", 0))
        End Using
        ' The receipt and issue slips that point at this transfer.
        Using Cmd As New CustomCommand("SELECT InventorySerial, Type FROM InventoryTBL WHERE Fk_TransferSerial = @TransferSerial", Nothing, CommandType.Text, Nothing, False, False, 0)
            Cmd.Parameters("TransferSerial", TransferSerial)
            For Each DR As DataRow In Cmd.Fill.Rows
                ' If several slips of one type point here, the last row read sets the serial.
                If DR("Type") = InventoryCls.InventoryTypeCST.TransferOut Then InventoryOutSerial = DR("InventorySerial")
                If DR("Type") = InventoryCls.InventoryTypeCST.TransferIn Then InventoryInSerial = DR("InventorySerial")
            Next
        End Using
        ' The body loads last, after the header has confirmed that the serial exists.
        GetTransferBody(Nothing)
    End Sub

    ''' <summary>
    ''' CurrentCmd is passed through as the parent command, the same slot Save uses to run its
    ''' commands inside its transaction. Both callers here pass Nothing.
    ''' </summary>
    Private Sub GetTransferBody(CurrentCmd As CustomCommand)
        Using Cmd As New CustomCommand("SELECT D.*, D.GoodSysCode AS GoodCode, S.Title AS GoodName, S.Code, S.BarCode, S.Weight, WF.Title AS WareHouseFromName, WT.Title AS WareHouseToName, C.Title AS ColorName, Z.Title AS SizeName
            FROM TransferWareHoseDetailTbl D
            LEFT JOIN StockTbl S ON S.GoodSysCode = D.GoodSysCode
            LEFT JOIN WareHouseTbl WF ON WF.SysCode = D.WareHouseFrom
            LEFT JOIN WareHouseTbl WT ON WT.SysCode = D.WareHouseTo
            LEFT JOIN GoodColorTbl C ON C.SysCode = D.Color
            LEFT JOIN GoodSizeTbl Z ON Z.SysCode = D.Size
            WHERE D.Fk_TransferSerial = @TransferSerial ORDER BY D.RowNo", Nothing, CommandType.Text, CurrentCmd, False, False, 0)
            Cmd.Parameters("TransferSerial", TransferSerial)
            TransferBody = Cmd.Fill
        End Using
        ' Error is a column kept only in memory and never saved. Rows added later start with "",
        ' so the form's error helpers can read it as a String.
        Dim C As New DataColumn("Error", GetType(String))
        C.DefaultValue = ""
        TransferBody.Columns.Add(C)
    End Sub

    Public Function TotalItems() As Double
        Dim Total As Double = 0
        For Each DR As DataRow In TransferBody.Rows
            ' The total is in base units: quantity times UnitRate, where a null rate counts as 1.
            ' For example, 3 boxes at rate 12 give 36. Deleted rows are skipped.
            If DR.RowState <> DataRowState.Deleted Then Total += NullFilter(DR("Quantity"), 0) * NullFilter(DR("UnitRate"), 1)
        Next
        Return Total
    End Function

    Public Function TotalWeight() As Double
        Dim Total As Double = 0
        For Each DR As DataRow In TransferBody.Rows
            ' Weight is per base unit, so 3 boxes at rate 12 with weight 0.5 add 3 × 12 × 0.5 =
            ' 18.
            If DR.RowState <> DataRowState.Deleted Then Total += NullFilter(DR("Quantity"), 0) * NullFilter(DR("UnitRate"), 1) * NullFilter(DR("Weight"), 0)
        Next
        Return Total
    End Function

    ''' <summary>
    ''' Saves header and rows in one transaction: a new transfer gets the next number, a stored one
    ''' has its rows replaced. Raises SaveCompleted after the commit.
    ''' </summary>
    Public Sub Save()
        ' A new transfer needs the create policy, and a stored one needs the edit policy.
        If TransferSerial = 0 Then
            CheckPolicy(UsermanagerCls.PolicyEnum.TransferWareHouse, False)
        Else
            CheckPolicy(UsermanagerCls.PolicyEnum.TransferWareHouse_Edit, False)
        End If
        ' Blank rows are removed first, so a body that holds only blank rows fails the empty
        ' check.
        RemoveNullRows()
        If TransferBody.Rows.Count = 0 Then Throw New CustomException(My.Resources.NotAllowedEmptyTransfer)
        For Each DR As DataRow In TransferBody.Rows
            ' A null warehouse counts as 0. A row with both warehouses null therefore fails here,
            ' while a row missing only one of them passes.
            If NullFilter(DR("WareHouseFrom"), 0) = NullFilter(DR("WareHouseTo"), 0) Then Throw New CustomException(My.Resources.SameWareHoseFromAndWareHoseToErr)
        Next
        ' Cmd owns the transaction. H and D get Cmd as their parent, so the header and every row
        ' commit or roll back together.
        Using Cmd As New CustomCommand("", Nothing, CommandType.Text, Nothing, False, False, 0)
            Cmd.BeginTrans()
            Try
                If TransferSerial = 0 Then
                    Using H As New CustomCommand("INSERT INTO TransferWareHoseTbl (TransferNo, TransferDate, DateAndTime, SysDate, UserNo, Comment, IsTemp, Fk_YearId)
                        VALUES ((SELECT COALESCE(MAX(TransferNo), 0) + 1 FROM TransferWareHoseTbl WHERE Fk_YearId = @YearId), @TransferDate, @DateAndTime, GETDATE(), @UserNo, @Comment, @IsTemp, @YearId);
                        SELECT SysCode, TransferNo FROM TransferWareHoseTbl WHERE SysCode = @@IDENTITY", Nothing, CommandType.Text, Cmd, False, False, 0)
                        H.Parameters("TransferDate", TransferDate, "DateAndTime", DateAndTime, "UserNo", AppVar.CurrentUser.UID, "Comment", Comment, "IsTemp", ISMovaghat, "YearId", AppVar.YearId)
                        If H.Read Then
                            TransferSerial = H.Field("SysCode", 0)
                            TransferNo = H.Field("TransferNo", 0)
                        End If
                    End Using
                Else
                    Using H As New CustomCommand("UPDATE TransferWareHoseTbl SET TransferDate = @TransferDate, DateAndTime = @DateAndTime, Comment = @Comment, IsTemp = @IsTemp WHERE SysCode = @SysCode;
                        DELETE FROM TransferWareHoseDetailTbl WHERE Fk_TransferSerial = @SysCode", Nothing, CommandType.Text, Cmd, False, False, 0)
                        H.Parameters("TransferDate", TransferDate, "DateAndTime", DateAndTime, "Comment", Comment, "IsTemp", ISMovaghat, "SysCode", TransferSerial)
                        H.Execute()
                    End Using
                End If
                Dim RowNo As Integer = 0
                For Each DR As DataRow In TransferBody.Rows
                    RowNo += 1
                    Using D As New CustomCommand("INSERT INTO TransferWareHoseDetailTbl (Fk_TransferSerial, RowNo, GoodSysCode, Quantity, Unit, UnitRate, Color, Size, SerialNo, DateExpire, WareHouseFrom, WareHouseTo, Comment)
                        VALUES (@TransferSerial, @RowNo, @GoodSysCode, @Quantity, @Unit, @UnitRate, @Color, @Size, @SerialNo, @DateExpire, @WareHouseFrom, @WareHouseTo, @Comment)", Nothing, CommandType.Text, Cmd, False, False, 0)
                        D.Parameters("TransferSerial", TransferSerial, "RowNo", RowNo, "GoodSysCode", DR("GoodSysCode"), "Quantity", DR("Quantity"), "Unit", DR("Unit"),
                                     "UnitRate", NullFilter(DR("UnitRate"), 1), "Color", DR("Color"), "Size", DR("Size"), "SerialNo", DR("SerialNo"), "DateExpire", DR("DateExpire"),
                                     "WareHouseFrom", DR("WareHouseFrom"), "WareHouseTo", DR("WareHouseTo"), "Comment", If(TransferBody.Columns.Contains("Comment"), DR("Comment"), DBNull.Value))
                        D.Execute()
                    End Using
                Next
                Cmd.Commit()
            Catch ex As Exception
                ' The rollback undoes the header and the rows together, and the caller receives
                ' the original exception.
                Cmd.RollBack()
                Throw
            End Try
        End Using
        ' The rows are marked unchanged only after a successful commit.
        TransferBody.AcceptChanges()
        RaiseEvent SaveCompleted(Me)
    End Sub

    ''' <summary>
    ''' Turns a temporary transfer into a final one.
    ''' </summary>
    Public Sub SaveGhatee()
        CheckPolicy(UsermanagerCls.PolicyEnum.TransferWareHouse_Edit, False)
        ' This writes whatever ISMovaghat currently holds, so the caller must clear it first for
        ' the transfer to become final.
        Using Cmd As New CustomCommand("UPDATE TransferWareHoseTbl SET IsTemp = @IsTemp WHERE SysCode = @SysCode", Nothing, CommandType.Text, Nothing, False, False, 0)
            Cmd.Parameters("IsTemp", ISMovaghat, "SysCode", TransferSerial)
            Cmd.Execute()
        End Using
        RaiseEvent SaveCompleted(Me)
    End Sub

    Private Sub RemoveNullRows()
        ' CurrentRows skips rows already deleted. Select returns a separate array, so deleting
        ' rows inside the loop does not disturb the loop.
        For Each DR As DataRow In TransferBody.Select("", "", DataViewRowState.CurrentRows)
            ' A row with no good or a zero quantity is dropped.
            If NullFilter(DR("GoodSysCode"), 0) = 0 OrElse NullFilter(DR("Quantity"), 0) = 0 Then DR.Delete()
        Next
        ' AcceptChanges removes the deleted rows from the table, so Save's Rows.Count covers only
        ' the rows that are kept.
        TransferBody.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Asks, then deletes a transfer that no receipt or issue slip points at. Returns True when it
    ''' was deleted.
    ''' </summary>
    Public Shared Function DeleteTransfer(ByVal TransferCode As Integer) As Boolean
        Try
            CheckPolicy(UsermanagerCls.PolicyEnum.TransferWareHouse_Delete, False)
            ' Loading throws CustomException for an unknown serial. The Catch below shows it and
            ' returns False.
            Dim Tr As New TransferWareHoseCls(TransferCode)
            ' A warehouse count dated after the transfer blocks deletion. The error is shown and
            ' False is returned without asking the user.
            If WarehouseCountingCls.IsExistsAfterDate(Tr.DateAndTime) Then
                MyMsg.MyErrorMsgBox(My.Resources.TransferWarehouseBeforeWarehousecountingEditErr, Nothing, "")
                Return False
            End If
            If Tr.InventoryInSerial > 0 Or Tr.InventoryOutSerial > 0 Then Throw New CustomException(My.Resources.NotDeleteTransferErr)
            If MyMsg.MyMsgBox(My.Resources.TransferDeleteWarningMsg, MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, "", "", "") <> MsgBoxResult.Yes Then Return False
            ' The detail rows are deleted before the header, in a single batch.
            Using Cmd As New CustomCommand("DELETE FROM TransferWareHoseDetailTbl WHERE Fk_TransferSerial = @SysCode; DELETE FROM TransferWareHoseTbl WHERE SysCode = @SysCode", Nothing, CommandType.Text, Nothing, False, False, 0)
                Cmd.Parameters("SysCode", TransferCode)
                Cmd.Execute()
            End Using
            Return True
        Catch ex As Exception
            ' Any failure, including a refused policy, is reported here and the function falls
            ' through to False.
            MyMsg.MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
        Return False
    End Function

End Class
