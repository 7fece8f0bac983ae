' Loads, edits, saves and deletes a distribution, made of a header record and a DataTable of
' invoice rows, all through stored procedures run by CustomCommand. Constructing with a serial
' reads the header in GetInfo and then the body, while the parameterless constructor loads only a
' body. Save opens one transaction and passes its command to the header and detail steps, so a
' failure in any step rolls all of them back. DeleteDistribution also works in one transaction,
' deleting detail before header once the user confirms. Shared helpers return lookup tables, and
' NewDistributionNo returns the next distribution number.
Option Compare Text
Imports PelvaVel.MyObjects
Imports PelvaVel
Imports PelvaVel.myTools
Imports PelvaVel.MySqlServer
Imports PelvaVel.LocalSets

Public Class DistributionCls
    ''' <summary>
    ''' Header key. GetInfo and CreateDistributionHeader overwrite it from the database, and
    ''' CreateDetail copies it into every body row.
    ''' </summary>
    Public DistributionSerial As Integer
    Public DriverSysCode As Integer
    Public DistributorSysCode As Integer
    Public CarID As Integer
    Public Comment As String = ""
    Public Field1 As String = ""
    Public Field2 As String = ""
    Public Field3 As String = ""
    Public DistributionDate As String = AppVar.TodayDate
    Public DistributionMiladiDate As Date = AppVar.TodayMiladiDate
    Public UserName As String = ""
    Public UserNo As Integer
    Public SysMiladiDate As Date
    Public SysShamsiDate As String
    Public DriverName As String
    Public DistributorName As String
    Public CarTitle As String
    Public DistributionNo As Integer
    Public WithEvents DistributionBody As DataTable

    ''' <summary>
    ''' Holds the serial Save started with, so a failed save can tell whether it was creating a new
    ''' header.
    ''' </summary>
    Dim NewDistributionSerial As Integer

    Dim OnlyHeaderSaved As Boolean

    Public Function IsDistributionValidate(Optional Silent As Boolean = False) As Boolean

        Try

            Return True

        Catch ex As Exception
            If Silent Then

            Else
                MyErrorMsgBox(ex, email:=EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod()))
            End If
        End Try
    End Function

    Public Sub RemoveNullValues()
        ' Select() returns a snapshot array, so rows can be deleted inside the loop without
        ' breaking the enumeration.
        For Each row As DataRow In DistributionBody.Select()
            ' Rows with no invoice or invoice serial 0 are dropped. For rows with serials 12,
            ' DBNull and 0, only the row with 12 remains.
            If row.Item("InvoiceSerialCode") Is DBNull.Value OrElse row.Item("InvoiceSerialCode") = 0 Then
                row.Delete()
            End If
        Next
        ' AcceptChanges removes the deleted rows from the table for good, so they are not kept as
        ' pending deletions.
        DistributionBody.AcceptChanges()
    End Sub


    ''' <summary>
    ''' Throws CustomException through GetInfo when no header has this serial.
    ''' </summary>
    Public Sub New(ByVal SysCodeVar As Integer)

        DistributionSerial = SysCodeVar
        GetInfo()
    End Sub

    ''' <summary>
    ''' DistributionSerial is still 0 here, so the body comes from the detail procedure called with
    ''' serial 0, giving the procedure's column layout for a new distribution.
    ''' </summary>
    Sub New()

        GetDistributionBody()
    End Sub

    Private Sub GetDistributionBody()
        With New CustomCommand("STPListDistributionDetail")
            .Parameters("@DistributionSerial", DistributionSerial)
            DistributionBody = .Fill
            .Dispose()
        End With
        ' Error defaults to "", so new rows get an empty string rather than DBNull. CreateDetail
        ' removes this column before sending the table.
        Dim ErrorCol As New DataColumn("Error", GetType(String))
        ErrorCol.DefaultValue = ""
        DistributionBody.Columns.Add(ErrorCol)
    End Sub

    Public Shared Function CarList() As DataTable
        With New CustomCommand("STPListCar")
            CarList = .Fill
            .Dispose()
        End With
    End Function

    Private Sub GetInfo()
        With New CustomCommand("STPGetDistribution")
            .Parameters("SysCode", DistributionSerial)

            ' When no row comes back, the command is disposed before the throw, because the later
            ' Dispose at the end of the block is never reached.
            If Not .Read Then
                .Dispose()
                Throw New CustomException(My.Resources.DistributionNotFoundException)
            End If
            Comment = .Field("Comment")
            DistributionDate = .Field("DistributionDate", "")
            DistributionMiladiDate = .Field("DistributionMiladiDate", "")
            UserName = .Field("UName", "")
            UserNo = .Field("UserNo", 0)
            SysMiladiDate = .Field("SysMiladiDate")
            SysShamsiDate = .Field("SysShamsiDate")
            ' DistributionSerial is reassigned from the row before GetDistributionBody runs, so
            ' the body is loaded with the serial the database returned.
            DistributionSerial = .Field("DistributionSerial")
            DistributionNo = .Field("DistributionNo")
            DriverName = .Field("DriverName", "")
            DistributorName = .Field("DistributorName", "")
            CarTitle = .Field("CarName", "")
            Field1 = .Field("Field1", "")
            Field2 = .Field("Field2", "")
            Field3 = .Field("Field3", "")
            DriverSysCode = .Field("FK_DriverSysCode", 0)
            DistributorSysCode = .Field("FK_DistributorSysCode", 0)
            CarID = .Field("FK_CarID", 0)
            .Dispose()
        End With
        GetDistributionBody()
    End Sub


    Public Sub Save()
        Dim CMD As New CustomCommand("")
        With CMD
            .BeginTrans()
            Try


                NewDistributionSerial = DistributionSerial

                ' A positive serial edits the existing header, and its old body rows are
                ' deleted so that CreateDetail writes the body once. Zero or less creates a new
                ' one, and the create step sets DistributionSerial from the procedure's return
                ' value.
                If DistributionSerial > 0 Then
                    DeleteDetail(CMD)
                    EditDistributionHeader(CurrentCMD:=CMD)
                Else
                    CreateDistributionHeader(CurrentCMD:=CMD)
                End If
                CreateDetail(CurrentCMD:=CMD)


                .Commit()


            Catch ex As Exception
                .RollBack()
                .Dispose()
                ' CreateDistributionHeader may already have set DistributionSerial from the return
                ' value before the rollback. Resetting it means a retry creates the header again
                ' instead of editing a row that no longer exists. For example, starting at 0, the
                ' header returns 57, the detail then fails, and DistributionSerial goes back to 0.
                If NewDistributionSerial = 0 Then
                    DistributionSerial = 0
                End If
                Throw ex
            Finally
                .Dispose()
            End Try


        End With
    End Sub

    Public Shared Function ListInvoiceForDistribution(Optional ByVal GroupId1 As Integer = 0, Optional ByVal GroupId2 As Integer = 0, Optional OnlyExist As Boolean = False, Optional WareHouse As Integer = 0) As DataTable
        With New CustomCommand("STPListInvoiceForDistribution")
            ListInvoiceForDistribution = .Fill
            .Dispose()
        End With
    End Function

    Private Sub DeleteDetail(CurrentCMD)
        Try

            With New CustomCommand("STPDeleteDistributionBody", CurrentCMD:=CurrentCMD)
                .Parameters("SysCode", DistributionSerial)
                .Execute()
            End With
        Catch ex As Exception
            ' The original exception is kept as the inner exception under the resource message.
            Throw New CustomException(My.Resources.EXCDeleteOldPricingBody, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Checks the DistributionList_Delete policy before deleting. When CurrentCmd is passed, the
    ''' delete joins that command's transaction.
    ''' </summary>
    Public Sub Delete(Optional CurrentCmd As CustomCommand = Nothing)
        CheckPolicy(UsermanagerCls.PolicyEnum.DistributionList_Delete)
        With New CustomCommand("STPDeleteDistribution", CurrentCMD:=CurrentCmd)
            .Parameters("SysCode", DistributionSerial)
            .Execute()
            .Dispose()
        End With
    End Sub

    Private Sub CreateDetail(CurrentCMD As CustomCommand)


        ' HasErrors is true when any row has a RowError set. The check runs before the column
        ' removals, so a rejected save leaves the table unchanged.
        If DistributionBody.HasErrors Then
            Throw New CustomException(My.Resources.EXCDeleteOldPricingBody)
        End If
        With DistributionBody
            ' These removals leave only the columns sent as the Input parameter, and they change
            ' DistributionBody itself. TotalWeight and TotalItem read InvoiceWieght and GoodCount,
            ' so they work on this table only before this point. Columns.Remove throws
            ' ArgumentException for a column that is absent.
            .Columns.Remove("InvoiceWieght")
            .Columns.Remove("TotalAmount")
            .Columns.Remove("GoodCount")
            .Columns.Remove("Title")
            .Columns.Remove("CustomerName")
            .Columns.Remove("PaymentDate")
            .Columns.Remove("InvoiceDate")
            .Columns.Remove("Visitor1")
            .Columns.Remove("Visitor2")
            .Columns.Remove("InvoiceNo")
            .Columns.Remove("InvoiceComment")
            .Columns.Remove("InvoiceCode")
            .Columns.Remove("Error")

            ' RowNo numbers rows from 1 in their current table order. Three rows get 1, 2 and 3.
            Dim RowNo As Integer = 1
            For Each r As DataRow In .Rows
                r.Item("FK_DistributionSerial") = DistributionSerial
                ' Null text fields become "" before the table is sent.
                r.Item("Comment") = NullFilter(r.Item("Comment"), "")
                r.Item("Field1") = NullFilter(r.Item("Field1"), "")
                r.Item("Field2") = NullFilter(r.Item("Field2"), "")
                r.Item("Field3") = NullFilter(r.Item("Field3"), "")
                r.Item("RowNo") = RowNo
                RowNo += 1
            Next

            With New CustomCommand("[STPCreateDistributionDetail]", CurrentCMD:=CurrentCMD)
                Try
                    .Parameters("Input", DistributionBody)
                    .Execute(True)
                Catch ex As Exception
                    Throw New CustomException(ex.Message)

                End Try
            End With
        End With
    End Sub

    Private Sub CreateDistributionHeader(CurrentCMD As CustomCommand)
        With New CustomCommand("STPCreateDistribution", CurrentCMD:=CurrentCMD)

            Try
                ' UserNo is taken from the current user, not from the UserNo field.
                .Parameters("DriverSysCode", DriverSysCode, "DistributorSysCode", DistributorSysCode, "Comment", Comment,
                       "Field1", Field1, "Field2", Field2, "Field3", Field3, "DistributionDate", DistributionDate,
                       "DistributionMiladiDate", DistributionMiladiDate, "UserNo", AppVar.CurrentUser.UID, "DistributionNo", DistributionNo, "CarID", CarID)
                .Parameter("SysCode", 0, ParameterDirection.ReturnValue)
                .Execute(True)
                ' The procedure's return value becomes the new header key, which CreateDetail then
                ' writes into each body row.
                DistributionSerial = .Parameter("syscode")

            Catch ex As Exception
                Throw New CustomException(My.Resources.EXCDistributionMakeHeader, ex)
            End Try

        End With
    End Sub

    ''' <summary>
    ''' Runs on the caller's command, so the caller decides when to commit or roll back.
    ''' </summary>
    Public Sub CreateOnlyHeader(CurrentCMD As CustomCommand)
        CreateDistributionHeader(CurrentCMD)
        OnlyHeaderSaved = True
    End Sub

    Private Sub EditDistributionHeader(CurrentCMD As CustomCommand)
        With New CustomCommand("STPEditDistribution", CurrentCMD:=CurrentCMD)
            Try

                ' Identified by DistributionSerial. Unlike creation, no UserNo is sent.
                .Parameters("DistributionSerial", DistributionSerial, "DriverSysCode", DriverSysCode, "DistributorSysCode", DistributorSysCode,
                           "Comment", Comment,
                       "Field1", Field1, "Field2", Field2, "Field3", Field3,
                       "DistributionDate", DistributionDate, "DistributionMiladiDate", DistributionMiladiDate, "DistributionNo", DistributionNo, "CarID", CarID)
                .Execute(True)

            Catch ex As Exception
                Throw New CustomException(My.Resources.EXCDistributionMakeHeader, ex)
            End Try

        End With
    End Sub


    Public Function TotalWeight() As Double
        ' Weights are summed as Decimal, with nulls counted as 0, and rounded to 3 places before
        ' conversion to Double. For 1.2345 and 2, the sum 3.2345 rounds to 3.234, because Decimal
        ' Math.Round rounds a midpoint to the even digit.
        Dim t As Decimal = 0
        For i = 0 To DistributionBody.Rows.Count - 1
            t += NullFilter(DistributionBody.Rows(i).Item("InvoiceWieght"), 0)
        Next
        Return CType(Math.Round(t, 3), Double)
    End Function

    Public Function TotalItem() As Double
        Dim t As Decimal = 0
        For i = 0 To DistributionBody.Rows.Count - 1
            t += NullFilter(DistributionBody.Rows(i).Item("GoodCount"), 0)
        Next
        Return CType(Math.Round(t, 3), Double)
    End Function

    Public Overrides Function ToString() As String
        Dim pDate As String
        ' When MYDate.MiladiDate is set, the date is DistributionMiladiDate in the culture's short
        ' date pattern. Otherwise it is the DistributionDate string as stored.
        If MYDate.MiladiDate Then
            pDate = Me.DistributionMiladiDate.ToString("d")
        Else
            pDate = Me.DistributionDate
        End If
        Return String.Format(My.Resources.DistributionToStringFormat, DistributionSerial.ToString, pDate)
    End Function


    Public Shared Function DeleteDistribution(SysCode As Integer) As Boolean

        Dim CMD As New CustomCommand("")
        With CMD
            .BeginTrans()
            Try

                ' Loading the instance throws when the serial is not found. The Catch below then
                ' rolls back and shows the error.
                With New DistributionCls(SysCode)


                    ' No is the default button. Nothing runs and nothing is committed unless the
                    ' user answers Yes.
                    If MyMsgBox(My.Resources.DistributionDeleteWarningMsg & vbCrLf & .ToString, MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then


                        ' Detail is deleted before the header, and both use CMD so they share one
                        ' transaction. The policy check inside Delete can throw and roll back
                        ' both.
                        .DeleteDetail(CMD)
                        .Delete(CMD)

                        CMD.Commit()

                    End If


                End With

                ' True is returned whenever no exception occurs, including when the user answers
                ' No. After an exception the function falls through and returns the default False.
                Return True

            Catch ex As Exception
                .RollBack()
                MyErrorMsgBox(ex, email:=EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod()))

            Finally
                .Dispose()

            End Try

        End With

    End Function


    Public Function NewDistributionNo() As Integer
        With New CustomCommand("STPGetLastDistributionTBLNo")
            ' The number is read from the procedure's return value.
            .Parameter("NewNo", 0, ParameterDirection.ReturnValue)
            .Execute(False)
            NewDistributionNo = .Parameter("NewNo")
            .Dispose()
        End With
    End Function


End Class
