' Holds one warehouse stock count: header fields that stored procedures load and save, plus Body,
' a DataTable of counted rows. The constructors load the header through GetInfo when asked to,
' then load Body through GetBody, which adds computed total columns. SetDifferences fills each
' row's booked remain, difference and fee, and the report properties sum those columns. Save runs
' Create or Edit on the caller's command, then merges Body into the detail table under Id, so
' Create must set Id first. Option Compare Text makes string comparisons here ignore case,
' including the SerialNo and DateExpire matches.
Option Compare Text
Imports PelvaVel
Imports PelvaVel.Customfields
Imports PelvaVel.MySqlServer
Imports PelvaVel.MyTools
Imports PelvaVel.MyObjects

Public Class WarehouseCountingCls
    ''' <summary>
    ''' Id stays 0, so GetBody loads the detail for Id 0 and Body gets its columns for a new,
    ''' unsaved count.
    ''' </summary>
    Public Sub New()
        GetBody()
    End Sub
    ''' <summary>
    ''' The header is read only for a positive Id, but Body is loaded for any Id.
    ''' </summary>
    Public Sub New(ByVal Id As Integer)
        Me.Id = Id
        If Id > 0 Then
            GetInfo()
        End If
        GetBody()
    End Sub
    ''' <summary>
    ''' Both document codes are set before GetInfo because it sends them as DetailCodeIn and
    ''' DetailCodeOut. GetInfo then overwrites them with the stored values, and it is called even
    ''' for Id 0, so it throws if no header row comes back.
    ''' </summary>
    Public Sub New(ByVal Id As Integer, DocDetailCode As Integer)
        Me.Id = Id
        DocSysCodeIn = DocDetailCode
        DocSysCodeOut = DocDetailCode
        GetInfo()
        GetBody()
    End Sub
#Region "Properties"
    Public Property Id As Integer
    Public Property Code As Integer
    Public Property ShamsiDate As String
    Public Property MiladiDate As Date
    Public Property RegShamsiDate As String
    Public Property RegMiladiDate As Date
    Public Property RegUserId As Integer
    Public Property RegUserName As String

    Public Property EditShamsiDate As String
    Public Property EditMiladiDate As Date
    Public Property EditUserId As Integer
    Public Property EditUserName As String

    Public Property Comment As String
    Public Property IsTemp As Boolean
    Public Property LastInvoiceSerial As Integer
    Public Property LastTransferSerial As Integer
    Public Property LastInventorySerial As Integer
    Public Property DocSysCodeIn As Integer
    Public Property DocSysCodeOut As Integer
    ''' <summary>
    ''' Body is Nothing if GetBody's fill fails, because GetBody drops the exception; the report
    ''' properties then fail on it.
    ''' </summary>
    Public WithEvents Body As DataTable
    Public Event SaveCompleted(ByVal Sender As WarehouseCountingCls)
#End Region
#Region "Reports"

    ''' <summary>
    ''' Each total sums a computed column over the matching rows, and NullFilter turns the DBNull of
    ''' an empty match into 0. For rows with TotalFee -50 and 30, DeficitAmount is -50,
    ''' AdditionalAmount is 30 and Amount is -20.
    ''' </summary>
    Public ReadOnly Property DeficitAmount As Decimal
        Get
            Return NullFilter(Body.Compute("Sum(TotalFee)", "TotalFee<0"), 0)
        End Get
    End Property
    Public ReadOnly Property AdditionalAmount As Decimal
        Get
            Return NullFilter(Body.Compute("Sum(TotalFee)", "TotalFee>0"), 0)
        End Get
    End Property
    Public ReadOnly Property DeficitQuantity As Decimal
        Get
            Return NullFilter(Body.Compute("Sum(Quantity)", "Quantity<0"), 0)
        End Get
    End Property
    Public ReadOnly Property AdditionalQuantity As Decimal
        Get
            Return NullFilter(Body.Compute("Sum(Quantity)", "Quantity>0"), 0)
        End Get
    End Property
    Public ReadOnly Property Amount As Decimal
        Get
            Return NullFilter(Body.Compute("Sum(TotalFee)", "TotalFee<>0"), 0)
        End Get
    End Property
#End Region

    ''' <summary>
    ''' Takes the largest stored Code plus one, so an empty table gives 0 + 1 = 1. It returns 0 when
    ''' no row is read or the query fails.
    ''' </summary>
    Public Function NewCode() As Integer
        Using CMD As New CustomCommand("select ISNULL(MAX(Code),0) as Code From WarehouseCounting", Nothing, CommandType.Text, Nothing, False, False, 0)
            Try
                If CMD.Read Then Return CMD.Field("Code", 0) + 1
                Return 0
            Catch ex As Exception
                Return 0
            End Try
        End Using
    End Function
    ''' <summary>
    ''' The date part follows the app's calendar setting: the Miladi date in short format or the
    ''' stored Shamsi text. The resource pattern combines it with Id.
    ''' </summary>
    Public Overrides Function ToString() As String

        Dim S As String
        If LocalSets.MyDate.MiladiDate Then
            S = MiladiDate.ToString("d")
        Else
            S = ShamsiDate
        End If

        Return String.Format(My.Resources.WarehouseCounting_Tostring, S, Id)
    End Function
    ''' <summary>
    ''' Any failure is dropped silently, leaving Body as it was and without the added columns.
    ''' </summary>
    Private Sub GetBody()
        Using CMD As New CustomCommand("[STPListWarehouseCountingDetail]", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
            Try
                CMD.Parameters("Id", Id)
                Body = CMD.Fill()
                AddSomeColToBody()
            Catch ex As Exception

            End Try
        End Using
    End Sub
    ''' <summary>
    ''' TotalQTY, TotalFee and TotalFeeInv are expression columns, so they update whenever their
    ''' source cells change. For example, Fee 12 and Quantity -3 give TotalFee -36, which
    ''' DeficitAmount counts. Error starts as an empty string on each row.
    ''' </summary>
    Private Sub AddSomeColToBody()
        Dim Dc As DataColumn
        Dc = New DataColumn("Error", GetType(String))
        Dc.DefaultValue = ""
        Body.Columns.Add(Dc)
        Dc = New DataColumn("TotalQTY", GetType(Decimal), "UnitRate * RealQty")
        Body.Columns.Add(Dc)
        Dc = New DataColumn("TotalFee", GetType(Decimal), "Fee * Quantity")
        Body.Columns.Add(Dc)
        Dc = New DataColumn("TotalFeeInv", GetType(Decimal), "Fee * InvQuantity")
        Body.Columns.Add(Dc)
    End Sub
    ''' <summary>
    ''' Each row's booked remain in its good, warehouse, colour, size, serial and expiry (this
    ''' count's own rows left out), the difference the count makes (Quantity: RealQty less that
    ''' remain, in the row's unit) and its value (Fee: the good's last purchase fee of a row unit),
    ''' which the totals and the adjustment voucher read.
    ''' </summary>
    Public Sub SetDifferences(Optional CurrentCMD As CustomCommand = Nothing)
        ' One Id row is added per body row, so a good counted in several rows is listed more than
        ' once.
        Dim Goods As New DataTable
        Goods.Columns.Add("Id", GetType(Integer))
        For Each R As DataRow In Body.Rows
            If R.RowState <> DataRowState.Deleted AndAlso NullFilter(R("GoodSysCode"), 0) > 0 Then Goods.Rows.Add(R("GoodSysCode"))
        Next
        ' With no goods, no remain query runs and every row keeps its old values.
        If Goods.Rows.Count = 0 Then Exit Sub
        Dim Remains As DataTable = GoodCls.GetRemainDetail_Range(CurrentCMD, Goods, 0, 0, Id)
        For Each R As DataRow In Body.Rows
            If R.RowState = DataRowState.Deleted OrElse NullFilter(R("GoodSysCode"), 0) = 0 Then Continue For
            ' A null or zero UnitRate counts as 1, which keeps the divisions below from dividing
            ' by zero.
            Dim Rate As Decimal = NullFilter(R("UnitRate"), 1)
            If Rate = 0 Then Rate = 1
            Dim Remain As Decimal = 0, Fee As Decimal = 0
            ' Fee takes BuyLastFee from the last remain row of the good whatever its dimensions,
            ' while Remain adds only rows that match on all of them. For example, remain 24 base
            ' units, rate 12 and RealQty 1.5 give RemainQty 2 and Quantity -0.5; a base fee of 10
            ' gives Fee 120 and TotalFee -60.
            For Each M As DataRow In Remains.Select("GoodSysCode = " & R("GoodSysCode"))
                Fee = M("BuyLastFee")
                If M("WareHouse") = NullFilter(R("WareHouse"), 0) AndAlso M("Color") = NullFilter(R("Color"), 0) AndAlso M("Size") = NullFilter(R("Size"), 0) AndAlso
                    M("SerialNo") = NullFilter(R("SerialNo"), "") AndAlso M("DateExpire") = CStr(NullFilter(R("DateExpire"), "")).Trim Then Remain += M("Remain")
            Next
            R("RemainQty") = Remain / Rate
            R("Quantity") = NullFilter(R("RealQty"), 0) - Remain / Rate
            R("Fee") = Fee * Rate
        Next
    End Sub
    ''' <summary>
    ''' Select() returns a separate array, so rows can be deleted inside the loop. AcceptChanges
    ''' then removes them from Body and marks the remaining rows unchanged.
    ''' </summary>
    Public Sub RemoveNullValues()
        For Each R As DataRow In Body.Select()
            If R("GoodSysCode") Is DBNull.Value OrElse R("GoodSysCode") = 0 Then
                R.Delete()
            End If
        Next
        Body.AcceptChanges()
    End Sub

    Public Function IsValidate(Optional Silent As Boolean = False) As Boolean
        Try
            Return True
        Catch ex As Exception
            If Not Silent Then MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod, ""))
        End Try
    End Function
    ''' <summary>
    ''' The command is disposed by hand on both paths, before the not-found exception and after
    ''' reading. Missing fields fall back to today's dates and the current user, and Id and the
    ''' document codes take the stored values.
    ''' </summary>
    Private Sub GetInfo()
        Dim CMD As New CustomCommand("[STPGetWarehouseCounting]", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
        CMD.Parameters("Id", Id, "DetailCodeIn", DocSysCodeIn, "DetailCodeOut", DocSysCodeOut)
        If CMD.Read = False Then
            CMD.Dispose()
            Throw New CustomException(My.Resources.InventoryNotFoundException)
        End If
        With CMD
            ShamsiDate = .Field("ShamsiDate", AppVar.TodayDate)
            Comment = .Field("Comment", "")
            IsTemp = .Field("IsTemp", False)
            MiladiDate = .Field("MiladiDate", AppVar.TodayMiladiDate)

            RegShamsiDate = .Field("RegShamsiDate", AppVar.TodayDate)
            RegMiladiDate = .Field("RegMiladiDate", AppVar.TodayMiladiDate)
            RegUserId = .Field("RegUserId", AppVar.CurrentUser.UID)

            EditShamsiDate = .Field("EditShamsiDate", "")
            EditMiladiDate = .Field("EditMiladiDate", Nothing)

            Id = .Field("Id", 0)
            Code = .Field("Code", 0)
            DocSysCodeIn = .Field("Fk_DocSysCodeIn", 0)
            DocSysCodeOut = .Field("Fk_DocSysCodeOut", 0)
            EditUserId = .Field("EditUserId", AppVar.CurrentUser.UID)
            LastInvoiceSerial = .Field("LastInvoiceSerial", 0)
            LastTransferSerial = .Field("LastTransferSerial", 0)
            LastInventorySerial = .Field("LastInventorySerial", 0)

            RegUserName = .Field("RegUName", "")
            EditUserName = .Field("EditUName", "")
        End With
        CMD.Dispose()
    End Sub
    ''' <summary>
    ''' Each step gets the caller's command, the same way the shared Delete hands its transaction
    ''' command to Delete. Any failure is rethrown as a CustomException that keeps the original as
    ''' the inner exception.
    ''' </summary>
    Public Function Save(CMD As CustomCommand) As Boolean
        Try
            If Id = 0 Then
                Create(CMD)
            Else
                Edit(CMD)
            End If
            CreateDetailMerge(CMD)
            Return True
        Catch ex As Exception
            Throw New CustomException(String.Format(My.Resources.InventoryEXCMakeHeader, ""), ex)
        End Try
    End Function
    ''' <summary>
    ''' The new header's key comes back as the procedure's return value and replaces Id, which
    ''' CreateDetailMerge then uses for the rows.
    ''' </summary>
    Public Function Create(CurrentCMD As CustomCommand) As Boolean
        Using CMD As New CustomCommand("[STPCreateWarehouseCounting]", Nothing, CommandType.StoredProcedure, CurrentCMD, False, False, 0)
            Try
                CMD.Parameters("@Code", Code, "@Comment", Comment, "@IsTemp", IsTemp, "@ShamsiDate", ShamsiDate, "@MiladiDate", MiladiDate, "@RegUserId", AppVar.CurrentUser.UID, "DocSysCodeIn", DocSysCodeIn, "DocSysCodeOut", DocSysCodeOut, "YearId", AppVar.YearId)
                CMD.Parameter("Id", 0, ParameterDirection.ReturnValue)
                CMD.Execute(True)
                Id = CMD.Parameter("Id")
            Catch ex As Exception
                Throw
            End Try
        End Using
    End Function
    Public Function Edit(CurrentCMD As CustomCommand) As Boolean
        Using CMD As New CustomCommand("[STPEditWarehouseCounting]", Nothing, CommandType.StoredProcedure, CurrentCMD, False, False, 0)
            Try
                CMD.Parameters("Id", Id, "@Code", Code, "@Comment", Comment, "@IsTemp", IsTemp, "@ShamsiDate", ShamsiDate, "@MiladiDate", MiladiDate, "@EditUserId", AppVar.CurrentUser.UID, "DocSysCodeIn", DocSysCodeIn, "DocSysCodeOut", DocSysCodeOut)
                CMD.Execute(True)
            Catch ex As Exception
                Throw
            End Try
        End Using
    End Function
    ''' <summary>
    ''' The whole projected Body goes as one table parameter together with the header Id.
    ''' </summary>
    Private Sub CreateDetailMerge(CurrentCMD As CustomCommand)
        Using CMD As New CustomCommand("[STPWarehouseCountingDetail_Update_Merge]", Nothing, CommandType.StoredProcedure, CurrentCMD, False, False, 0)
            Try
                CMD.Parameters("Input", GetBodyForMerge(), "WarehouseCounting_Id", Id)
                CMD.Execute(True)
            Catch ex As Exception
                Throw ex
            End Try
        End Using
    End Sub
    ''' <summary>
    ''' The DataView's default filter leaves out deleted rows, and only the listed columns are
    ''' copied, so Error and the computed totals are not sent. If any listed column is missing from
    ''' Body, ToTable throws.
    ''' </summary>
    Function GetBodyForMerge() As DataTable
        Dim T As New DataTable()
        Dim D As New DataView(Body)
        T = D.ToTable("Selected", False, "Id", "RowNo", "GoodSysCode", "RealQty", "RemainQty", "Quantity", "RemainInvQty", "InvQuantity", "Unit", "UnitRate", "WareHouse", "SerialNo", "DateExpire", "Size", "Color", "Fee", "Comment")
        Return T
    End Function
    Public Sub Delete(Optional CurrentCmd As CustomCommand = Nothing)
        Dim CMD As New CustomCommand("[STPDeleteWareHouseCounting]", Nothing, CommandType.StoredProcedure, CurrentCmd, False, False, 0)
        CMD.Parameters("Id", Id)
        CMD.Execute(False)
        CMD.Dispose()
    End Sub
    ''' <summary>
    ''' The count is loaded inside the try, so a missing record is caught: the transaction is rolled
    ''' back, the error is shown, and the function returns the default False.
    ''' </summary>
    Public Shared Function Delete(ByVal SysCode As Integer) As Boolean
        Dim CMD As New CustomCommand("", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
        CMD.BeginTrans()
        Try
            Dim Wareh As New WarehouseCountingCls(SysCode)
            ' A count that is not temporary cannot be deleted when another count exists after its
            ' date.
            If IsExistsAfterDate(Wareh.MiladiDate) And Wareh.IsTemp = False Then
                MyErrorMsgBox(My.Resources.WarehouseCountingDeleteBeforeDateErr, Nothing, "")
                Return False
            End If

            CheckPolicy(UsermanagerCls.PolicyEnum.StockChecking_Delete, False)

            ' If the user answers No, nothing is committed and the function still returns True.
            ' Disposing the command in Finally ends it either way.
            If MyMsgBox(My.Resources.WarehouseCountingDeleteWarningMsg + vbCrLf + Wareh.ToString, MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2, "", Nothing, "") = MsgBoxResult.Yes Then
                Wareh.Delete(CMD)
                CMD.Commit()
            End If
            Return True
        Catch ex As Exception
            CMD.RollBack("")
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod(), ""))
        Finally
            CMD.Dispose()
        End Try
    End Function
    Public Sub SaveGhatee()
        Dim CMD As New CustomCommand("", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
        CMD.BeginTrans()
        Try
            If IsTemp Then
            End If

            CMD.Commit()
        Catch ex As Exception
            CMD.RollBack("")
            CMD.Dispose()
            Throw ex
        Finally
            CMD.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' The stored count decides: 0 means False and anything else True. On an error the message is
    ''' shown and True is returned, so the shared Delete then refuses.
    ''' </summary>
    Public Shared Function IsExistsAfterDate(SpecDate As Date) As Boolean
        Dim Result As Integer = 0
        Using CMD As New CustomCommand("[STPCheckIsExistsWarehouseCountingAfterDate]", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
            Try
                CMD.Parameters("dt", SpecDate)
                If CMD.Read Then
                    Result = CMD.Field("count", 0)
                End If

                If Result = 0 Then Return False
                Return True
            Catch ex As Exception
                MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod(), ""))
                Return True
            End Try
        End Using
    End Function

End Class
