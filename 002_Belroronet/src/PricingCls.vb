' Loads, edits, saves and deletes a pricing document, which is a header record plus a table of
' detail rows, through stored procedures run by CustomCommand. The constructor that takes a code
' reads the header and then the body. The parameterless one only loads the body table. Save runs
' in one transaction: it creates or edits the header, removes the old detail rows where needed,
' then inserts every body row. DeletePricing asks the user first and then removes the detail rows
' and the header in one transaction. Option Compare Text makes string comparisons in this file
' case-insensitive.
Option Compare Text
Imports PelvaVel.MySqlServer
Imports PelvaVel.MyObjects
Imports PelvaVel
Imports PelvaVel.myTools.DataTools

Public Class PricingCls
    Public PricingSerial As Integer
    Public AccountSysCode As Integer
    Public Comment As String = ""
    Public Field1 As String = ""
    Public Field2 As String = ""
    Public Field3 As String = ""
    Public TasviehDay As Integer = 0
    Public PricingDate As String = AppVar.TodayDate
    Public PricingMiladiDate As Date = AppVar.TodayMiladiDate
    Public WithEvents PricingBody As DataTable
    Public UserName As String = ""
    Public UserNo As Integer
    Public SysMiladiDate As DateTime
    Public SysShamsiDate As String
    Public AccountName As String
    Public PricingNo As Integer

    ''' <summary>
    ''' Holds PricingSerial as it was when Save began; zero means the header was being created
    ''' during that save.
    ''' </summary>
    Private NewPricingSerial As Integer
    ''' <summary>
    ''' Set by CreateOnlyHeader so the next Save knows the header has no detail rows yet and skips
    ''' DeleteDetail once; Save clears it after editing the header.
    ''' </summary>
    Dim OnlyHeaderSaved As Boolean
    Public Function IsPricingValidate(Optional Silent As Boolean = False) As Boolean
        Try
            Return True
        Catch ex As Exception
            If Not Silent Then MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod, ""))
        End Try
    End Function

    ''' <summary>
    ''' Select() returns a copy of the rows as an array, so deleting rows inside the loop does not
    ''' disturb the enumeration; AcceptChanges then removes the deleted rows so CreateDetail never
    ''' sends them.
    ''' </summary>
    Public Sub RemoveNullValues()
        For Each dr As DataRow In PricingBody.Select()
            ' OrElse stops before the comparison with 0 when the value is DBNull, which would
            ' otherwise fail.
            If dr("GoodSysCode") Is DBNull.Value OrElse dr("GoodSysCode") = 0 Then
                dr.Delete()
            End If
        Next
        PricingBody.AcceptChanges()
    End Sub

    Public Sub New(SysCodeVar As Integer)
        PricingSerial = SysCodeVar
        GetInfo()
    End Sub

    ''' <summary>
    ''' PricingSerial is still 0 here, so the detail procedure is queried with ID 0.
    ''' </summary>
    Public Sub New()
        GetPricingBody()
    End Sub

    Private Sub GetPricingBody()
        With New CustomCommand("STPListPricingDetail", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
            .Parameters("ID", PricingSerial)
            PricingBody = .Fill()
            .Dispose()
        End With

        ' The Error column exists only in memory, with default "", so CreateARowDetail has a place
        ' to write each row's message; it is not passed to the detail procedure.
        Dim ErrCol As New DataColumn("Error", GetType(String))
        ErrCol.DefaultValue = ""
        PricingBody.Columns.Add(ErrCol)
    End Sub

    Private Sub GetInfo()

        With New CustomCommand("STPGetPricing", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
            .Parameters("SysCode", PricingSerial)
            ' No row means no header with this code; the command is disposed before the exception
            ' leaves the constructor.
            If Not .Read Then
                .Dispose()
                Throw New CustomException(My.Resources.PricingNotFoundException)
            End If
            Comment = .Field("Comment", Nothing)
            PricingDate = .Field("ShamsiDate", "")
            PricingMiladiDate = .Field("MiladiDate", "")
            UserName = .Field("UName", "")
            UserNo = .Field("UserNo", 0)
            SysMiladiDate = .Field("SysMiladiDate", Nothing)
            SysShamsiDate = .Field("SysShamsiDate", Nothing)
            ' The stored ID replaces the requested code, and GetPricingBody below loads the body
            ' by this value.
            PricingSerial = .Field("ID", Nothing)
            PricingNo = .Field("PricingNo", Nothing)
            AccountSysCode = .Field("AccountCode", 0)
            Field1 = .Field("Field1", "")
            Field2 = .Field("Field2", "")
            Field3 = .Field("Field3", "")
            TasviehDay = .Field("TasviehDay", Nothing)

            AccountName = .Field("Title", "")
            .Dispose()
        End With
        GetPricingBody()
    End Sub

    Public Sub Save()


        ' The command has no procedure text; it only carries the transaction, and every command
        ' created with it as parent runs inside that transaction.
        Dim cmd As New CustomCommand("", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)

        With cmd

            .BeginTrans()
            Try
                NewPricingSerial = PricingSerial
                If PricingSerial > 0 Then
                    If Not OnlyHeaderSaved Then
                        ' When editing, the stored rows are deleted before CreateDetail inserts
                        ' the whole body again, so the rows are replaced rather than duplicated.
                        DeleteDetail(cmd)
                    End If

                    EditPricingHeader(cmd)
                    OnlyHeaderSaved = False

                Else
                    CreatePricingHeader(cmd)
                End If

                CreateDetail(cmd)
                .Commit()
            Catch ex As Exception
                .RollBack("")
                .Dispose()
                ' Example: for a new pricing, CreatePricingHeader set PricingSerial to 57, but a
                ' detail row then failed; the rollback removes header 57, so the serial goes back
                ' to 0 and the next Save creates the header again instead of editing a missing
                ' record.
                If NewPricingSerial = 0 Then PricingSerial = 0
                Throw ex
            Finally
                .Dispose()
            End Try
        End With

    End Sub

    ''' <summary>
    ''' Also called by DeletePricing; any failure is rethrown as a CustomException with the original
    ''' as inner exception.
    ''' </summary>
    Private Sub DeleteDetail(CurrentCMD As Object)

        Try
            With New CustomCommand("STPDeletePricingBody", Nothing, CommandType.StoredProcedure, CurrentCMD, False, False, 0)
                .Parameters("SysCode", PricingSerial)
                .Execute(False)
            End With
        Catch ex As Exception
            Throw New CustomException(My.Resources.EXCDeleteOldPricingBody, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Removes the header by PricingSerial; passing CurrentCmd puts the delete inside that
    ''' command's transaction.
    ''' </summary>
    Public Sub Delete(Optional CurrentCmd As CustomCommand = Nothing)
        CheckPolicy(UsermanagerCls.PolicyEnum.Pricing_Delete, False)
        With New CustomCommand("STPDeletePricing", Nothing, CommandType.StoredProcedure, CurrentCmd, False, False, 0)
            .Parameters("SysCode", PricingSerial)
            .Execute(False)
            .Dispose()
        End With
    End Sub

    ''' <summary>
    ''' Every row is tried even after one fails, so each bad row gets its own message; HasErrors is
    ''' checked only at the end, and that exception makes Save roll back.
    ''' </summary>
    Private Sub CreateDetail(CurrentCMD As CustomCommand)


        Dim dr As DataRow = Nothing

        For Each dr In PricingBody.Rows
            CreateARowDetail(dr, CurrentCMD)
        Next

        If PricingBody.HasErrors Then
            Throw New CustomException(My.Resources.EXCDeleteOldPricingBody)

        End If

    End Sub

    ''' <summary>
    ''' Comment goes through NullFilter with "" as the default, while the other columns are passed
    ''' as they are in the row.
    ''' </summary>
    Private Sub CreateARowDetail(DR As DataRow, CurrentCMD As CustomCommand)
        Dim cmd As New CustomCommand("STPCreatePricingDetail", Nothing, CommandType.StoredProcedure, CurrentCMD, False, False, 0)

        Try
            With cmd
                .Parameters("Fk_PricingID", PricingSerial,
                            "GoodSysCode", DR("GoodSysCode"),
                            "Fee", DR("Fee"),
                            "DiscountPer", DR("DiscountPer"),
                            "LastDiscountPer", DR("LastDiscountPer"),
                            "SalePrice1Per", DR("SalePrice1Per"),
                            "SalePrice2Per", DR("SalePrice2Per"),
                            "SalePrice3Per", DR("SalePrice3Per"),
                            "SalePrice4Per", DR("SalePrice4Per"),
                            "SalePrice5Per", DR("SalePrice5Per"),
                            "SalePrice1", DR("SalePrice1"),
                            "SalePrice2", DR("SalePrice2"),
                            "SalePrice3", DR("SalePrice3"),
                            "SalePrice4", DR("SalePrice4"),
                            "SalePrice5", DR("SalePrice5"),
                            "Comment", NullFilter(DR("Comment"), ""),
                            "TasviehDay", DR("TasviehDay"),
                            "RowNo", DR("RowNo"))

                .Execute(True)

                ' Clears any message left in the row by an earlier failed save.
                DR("Error") = ""
                DR.RowError = ""

            End With
        Catch ex As Exception
            DR("Error") = ex.Message
            ' Setting RowError marks both the row and the table as having errors, which
            ' CreateDetail checks afterwards.
            DR.RowError = ex.Message
        End Try

    End Sub

    ''' <summary>
    ''' The procedure returns the new serial in its return value, which is read back into
    ''' PricingSerial so CreateDetail can pass it as Fk_PricingID.
    ''' </summary>
    Private Sub CreatePricingHeader(CurrentCMD As CustomCommand)
        Dim cmd As New CustomCommand("STPCreatePricing", Nothing, CommandType.StoredProcedure, CurrentCMD, False, False, 0)

        Try
            With cmd

                .Parameters("Comment", Comment,
                            "ShamsiDate", PricingDate,
                            "MiladiDate", PricingMiladiDate,
                            "PricingNo", PricingNo,
                            "@UserNo", AppVar.CurrentUser.UID,
                            "AccountCode", AccountSysCode,
                            "Field1", Field1,
                            "Field2", Field2,
                            "Field3", Field3,
                            "TasviehDay", TasviehDay)

                .Parameter("SysCode", 0, ParameterDirection.ReturnValue)
                .Execute(True)
                PricingSerial = .Parameter("syscode")
            End With

        Catch ex As Exception
            Throw New CustomException(My.Resources.EXCPricingMakeHeader, ex)
        End Try


    End Sub
    ''' <summary>
    ''' Creates the header inside the caller's transaction and sets the flag so the following Save
    ''' edits that header without deleting detail rows.
    ''' </summary>
    Sub CreateOnlyHeader(CurrentCMD As CustomCommand)
        CreatePricingHeader(CurrentCMD)
        OnlyHeaderSaved = True
    End Sub
    ''' <summary>
    ''' Writes all header fields for PricingSerial except the user number, which keeps the value set
    ''' when the header was created.
    ''' </summary>
    Private Sub EditPricingHeader(CurrentCMD As CustomCommand)


        Dim cmd As New CustomCommand("STPEditPricing", Nothing, CommandType.StoredProcedure, CurrentCMD, False, False, 0)

        Try
            With cmd

                .Parameters("SysCode", PricingSerial,
                            "Comment", Comment,
                            "AccountCode", AccountSysCode,
                            "Field1", Field1,
                            "Field2", Field2,
                            "Field3", Field3,
                            "TasviehDay", TasviehDay,
                            "ShamsiDate", PricingDate,
                            "MiladiDate", PricingMiladiDate,
                            "PricingNo", PricingNo)

                .Execute(True)

            End With

        Catch ex As Exception
            Throw New CustomException(My.Resources.EXCPricingMakeHeader, ex)
        End Try

    End Sub

    Public Overrides Function ToString() As String
        Dim ReturnValue As String


        ' If the settings use Miladi dates, the Miladi date is shown with the current culture's
        ' short date pattern "d"; otherwise the stored Shamsi string is shown.
        If LocalSets.MYDate.MiladiDate Then
            ReturnValue = PricingMiladiDate.ToString("d")

        Else
            ReturnValue = PricingDate
        End If

        Return String.Format(My.Resources.PricingToStringFormat, PricingSerial.ToString, ReturnValue)

    End Function

    ''' <summary>
    ''' Loading the pricing throws if the code is not found; that error is caught, the transaction
    ''' is rolled back and the error is shown.
    ''' </summary>
    Public Shared Function DeletePricing(SysCode As Integer) As Boolean
        Dim cmd As New CustomCommand("", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
        With cmd

            .BeginTrans()
            Try
                Dim PO As New PricingCls(SysCode)
                ' The default button is No, so confirming needs an explicit Yes; if the user
                ' declines, nothing is deleted and the function still returns True.
                If MyMsgBox(My.Resources.PricingDeleteWarningMsg & vbCrLf & PO.ToString, MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "", Nothing, "") = MsgBoxResult.Yes Then
                    PO.DeleteDetail(cmd)
                    PO.Delete(cmd)
                    .Commit()

                End If
                Return True
            Catch ex As Exception
                .RollBack("")
                ' The function ends without a Return on this path, so it returns False, the
                ' default Boolean value.
                MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod, ""))
            Finally
                .Dispose()
            End Try
        End With
    End Function

    ''' <summary>
    ''' Reads the number from the procedure's return value without assigning it to PricingNo and
    ''' outside any transaction.
    ''' </summary>
    Public Function NewPricingNo() As Integer
        With New CustomCommand("STPGetLastPricingNo", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
            .Parameter("NewNo", 0, ParameterDirection.ReturnValue)
            .Execute(False)
            NewPricingNo = .Parameter("NewNo")
            .Dispose()
        End With
    End Function


End Class
