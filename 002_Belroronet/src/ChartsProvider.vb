' Wraps each chart and dashboard query in a shared function. The function builds a CustomCommand
' for one stored procedure or SQL text, passes values taken from AppVar or from the caller, and
' returns the result as a DataTable or a String. Every querying method follows the same sequence:
' create the command, set parameters, call Fill or ExecuteScalar, and dispose the command in
' Finally. Exceptions never leave the Try body; in all but one method they become a Nothing
' return, so callers must test the result rather than catch. No state is shared between calls, so
' the functions can be called in any order.
Imports PelvaVel.MySqlServer

Class ChartsProvider
    '-----------------------------------------------------------------------------------------------------------
    '----------------------------------------------------------------- Get Source For Sales
    Friend Shared Function GetAllCost() As DataTable
        ' Builds only a schema of three typed columns, Int32 Year, String Region and Decimal
        ' Sales, and adds no rows, so the caller receives an empty table to fill itself; nothing
        ' is read from the database.
        Dim dt = New DataTable()

        dt.Columns.AddRange(New DataColumn() {
                            New DataColumn("Year", GetType(System.Int32)),
                            New DataColumn("Region", GetType(System.String)),
                            New DataColumn("Sales", GetType(System.Decimal))})

        Return dt
    End Function

    '-----------------------------------------------------------------------------------------------------------
    '----------------------------------------------------------------- Get Data Dashbord
    Friend Shared Function GetSalesVisitormonthly() As DataTable

        ' This procedure also receives the current user's SecureLevel along with both dates and
        ' AppVar.DateType; the other dashboard calls below send the dates without the user level.
        Dim Cmd As New CustomCommand("[STPDashbord_SalseMonthlyVisitor]")
        Dim Dt As New DataTable

        Try
            ' Arguments go in as name, value pairs in sequence, and every value is read from
            ' AppVar at call time, so the result follows whatever AppVar holds at that moment.
            Cmd.Parameters("@UserSecLevel", AppVar.CurrentUser.SecureLevel, "@ShamsiDate", AppVar.TodayDate, "@MiladiDate", AppVar.TodayMiladiDate, "@DateType", AppVar.DateType)
            Dt = Cmd.Fill
            Return Dt
        Catch ex As Exception
            ' Any failure, including a Nothing AppVar.CurrentUser when SecureLevel is read, ends
            ' here and yields Nothing instead of an exception.
            Return Nothing
        Finally
            ' Finally runs after either Return, so the command is disposed on both the success
            ' path and the failure path.
            Cmd.Dispose()
        End Try

    End Function

#Region "Dashbord"

    Friend Shared Function GetDashbordTileValue() As DataTable

        'CREATE PROCEDURE [dbo].[STPDashbord_TileValue]
        '@DateType tinyint ,@ShamsiDate varchar (10),@MiladiDate varchar (10)
        Dim Cmd As New CustomCommand("[STPDashbord_TileValue]")
        Dim Dt As New DataTable

        Try
            ' Sends the same date values as GetSalesVisitormonthly but no user level, so the tile
            ' values do not depend on who is logged in.
            Cmd.Parameters("@ShamsiDate", AppVar.TodayDate, "@MiladiDate", AppVar.TodayMiladiDate, "@DateType", AppVar.DateType)
            Dt = Cmd.Fill

            Return Dt
        Catch ex As Exception
            Return Nothing
        Finally
            Cmd.Dispose()
        End Try

    End Function
    Friend Shared Function SalesDailyCurrentMonth() As DataTable

        Dim Cmd As New CustomCommand("[STPDashbord_SalesDailyCurrentMonth]")
        Dim Dt As New DataTable

        Try
            Cmd.Parameters("@ShamsiDate", AppVar.TodayDate, "@MiladiDate", AppVar.TodayMiladiDate, "@DateType", AppVar.DateType)
            Dt = Cmd.Fill

            Return Dt
        Catch ex As Exception
            Return Nothing
        Finally
            Cmd.Dispose()
        End Try

    End Function
    Friend Shared Function SalesReturnDailyCurrentMonth() As DataTable

        ' Uses the same parameters as SalesDailyCurrentMonth and differs only in the procedure it
        ' calls.
        Dim Cmd As New CustomCommand("[STPDashbord_SalesReturnDailyCurrentMonth]")
        Dim Dt As New DataTable

        Try
            Cmd.Parameters("@ShamsiDate", AppVar.TodayDate, "@MiladiDate", AppVar.TodayMiladiDate, "@DateType", AppVar.DateType)
            Dt = Cmd.Fill

            Return Dt
        Catch ex As Exception
            ' Unlike its siblings, this returns Dt on failure. If Parameters or Fill throws, Dt is
            ' still the empty table created before the Try, so callers get zero rows rather than
            ' Nothing.
            Return Dt
        Finally
            Cmd.Dispose()
        End Try

    End Function

#End Region


#Region "Dashbord Reports"
    Friend Shared Function GetMonthlyCost(ByVal Year As String) As DataTable

        Dim Cmd As New CustomCommand("[STPChart_CostMonthly]")

        Try
            ' Year is passed through as the caller's String, unchecked, together with the current
            ' date type.
            Cmd.Parameters("@year", Year, "@DateType", AppVar.DateType)
            Dim dt As New DataTable
            dt = Cmd.Fill()
            Cmd.Dispose()
            Return dt
        Catch ex As Exception
            Return Nothing
        Finally
            Cmd.Dispose()
        End Try

    End Function
    Friend Shared Function GetTotalCost() As DataTable

        ' GetTotalCost, GetTotalBank and GetTotalCash call this same procedure and differ only in
        ' the AccountSysCode0 value: 3, 4 and 5.
        Dim Cmd As New CustomCommand("[STPChart_AccountRemain]")

        Try
            ' These parameter names are written without the @ prefix that most other calls in this
            ' class use.
            Cmd.Parameters("SecureLevel", AppVar.CurrentUser.SecureLevel, "AccountSysCode0", 3)
            Dim dt As New DataTable
            dt = Cmd.Fill()
            Return dt
        Catch ex As Exception
            Return Nothing
        Finally
            Cmd.Dispose()
        End Try

    End Function

    Friend Shared Function GetTotalBank() As DataTable

        Dim Cmd As New CustomCommand("[STPChart_AccountRemain]")

        Try
            ' Value 4 selects the bank figure; the rest of the call matches GetTotalCost.
            Cmd.Parameters("SecureLevel", AppVar.CurrentUser.SecureLevel, "AccountSysCode0", 4)
            Dim dt As New DataTable
            dt = Cmd.Fill()
            Return dt
        Catch ex As Exception
            Return Nothing
        Finally
            Cmd.Dispose()
        End Try

    End Function
    Friend Shared Function GetTotalCash() As DataTable

        Dim Cmd As New CustomCommand("[STPChart_AccountRemain]")

        Try
            ' Value 5 selects the cash figure; the rest of the call matches GetTotalCost.
            Cmd.Parameters("SecureLevel", AppVar.CurrentUser.SecureLevel, "AccountSysCode0", 5)
            Dim dt As New DataTable
            dt = Cmd.Fill()
            Return dt
        Catch ex As Exception
            Return Nothing
        Finally
            Cmd.Dispose()
        End Try

    End Function


    Friend Shared Function GetMonthlySales() As DataTable

        Dim Cmd As New CustomCommand("[STPChart_SaleMonthly]")

        Try
            ' Only the date type is sent, so no year or range narrows the monthly figures here.
            Cmd.Parameters("@DateType", AppVar.DateType)
            Dim dt As New DataTable
            dt = Cmd.Fill()
            Return dt
        Catch ex As Exception
            Return Nothing
        Finally
            Cmd.Dispose()
        End Try

    End Function


    Friend Shared Function GetMonthlyChecks() As DataTable

        Dim Cmd As New CustomCommand("[STPChart_ChecksMonthly]")

        Try
            ' Follows the same shape as GetMonthlySales, with only the date type as input.
            Cmd.Parameters("@DateType", AppVar.DateType)
            Dim dt As New DataTable
            dt = Cmd.Fill()
            Return dt
        Catch ex As Exception
            Return Nothing
        Finally
            Cmd.Dispose()
        End Try

    End Function

    Friend Shared Function GetYears() As DataTable

        Dim Cmd As New CustomCommand("[STPGetYearsOfDoc]")

        Try
            ' Returns the years for the current date type, which can then be passed as the Year
            ' argument of GetMonthlyCost or GetSoodMonthly.
            Cmd.Parameters("@DateType", AppVar.DateType)
            Dim dt As New DataTable
            dt = Cmd.Fill()
            Return dt
        Catch ex As Exception
            Return Nothing
        Finally
            Cmd.Dispose()
        End Try

    End Function

    Friend Shared Function GetSoodMonthly(ByVal Year As String, ByVal Type As Integer) As DataTable

        Dim Cmd As CustomCommand = Nothing
        ' Type chooses the procedure: 0 for the plain one, 1 for the AVG one, 2 for the FIFO one.
        ' Only these three values are mapped, so callers must pass one of them.
        Select Case Type
            Case 0
                Cmd = New CustomCommand("[STPChart_SoodAll_Year]")
            Case 1
                Cmd = New CustomCommand("[STPChart_SoodAll_YearAVG]")
            Case 2
                Cmd = New CustomCommand("[STPChart_SoodAll_YearFIFO]")
        End Select


        Try
            ' Year is named without @ while @DateType carries it; both go to whichever procedure
            ' was chosen above.
            Cmd.Parameters("Year", Year, "@DateType", AppVar.DateType)
            Dim dt As New DataTable
            dt = Cmd.Fill()
            Return dt
        Catch ex As Exception
            Return Nothing
        Finally
            Cmd.Dispose()
        End Try

    End Function

    Friend Shared Function GetVisitorReport(ByVal StartDate As String, ByVal EndDate As String) As DataTable

        Dim Cmd As New CustomCommand("[STPListVisitorReport]")

        Try
            Dim Condtion As String = ""
            ' Condtion is always empty, so the procedure receives an empty @FormCaption on every
            ' call; the two dates pass through unchanged.
            Cmd.Parameters("@__StartDate", StartDate, "@__EndDate", EndDate, "@FormCaption", Condtion)
            Dim dt As New DataTable
            dt = Cmd.Fill()
            Return dt
        Catch ex As Exception
            Return Nothing
        Finally
            Cmd.Dispose()
        End Try

    End Function


    Friend Shared Function GetFirstDocDate() As String


        ' Plain SQL text with no parameters. It takes the minimum DocDate over every DocTbl row,
        ' not only the current user's or date type's.
        Dim Cmd As New CustomCommand("select min(DocDate) as DocDate from DocTbl", Nothing, CommandType.Text)

        Try
            ' The scalar is converted to String by assignment; any database or conversion error
            ' falls to the Catch and yields Nothing.
            Dim ret As String = Cmd.ExecuteScalar

            Return ret
        Catch ex As Exception
            Return Nothing
        Finally
            Cmd.Dispose()
        End Try


    End Function

    Friend Shared Function GetLastDocDate() As String

        ' Mirrors GetFirstDocDate with Max, so the two together give the earliest and latest
        ' DocDate, for example to seed a start and end range.
        Dim Cmd As New CustomCommand("select Max(DocDate) as DocDate from DocTbl", Nothing, CommandType.Text)

        Try
            Dim ret As String = Cmd.ExecuteScalar

            Return ret
        Catch ex As Exception
            Return Nothing
        Finally
            Cmd.Dispose()
        End Try

    End Function

    Friend Shared Function GetGoodsG1Benefit(ByVal Type As Integer, ByVal StartDate As String, ByVal EndDate As String) As DataTable

        Dim Cmd As CustomCommand = Nothing
        ' Type 0 calls the AVG procedure and Type 1 the Fifo one; only these two values are
        ' mapped.
        Select Case Type
            Case 0
                Cmd = New CustomCommand("[STPChart_GoodsG1_BenefitAVG]")
            Case 1
                Cmd = New CustomCommand("[STPChart_GoodsG1_BenefitFifo]")
        End Select


        Try
            Cmd.Parameters("@__StartDate", StartDate, "@__EndDate", EndDate)
            Dim dt As New DataTable
            dt = Cmd.Fill()
            Return dt
        Catch ex As Exception
            Return Nothing
        Finally
            Cmd.Dispose()
        End Try

    End Function

    Friend Shared Function GetGoodsG2Benefit(ByVal Type As Integer, ByVal StartDate As String, ByVal EndDate As String) As DataTable


        ' The same two-way choice as GetGoodsG1Benefit, here for the G2 procedures.
        Dim Cmd As CustomCommand = Nothing
        Select Case Type
            Case 0
                Cmd = New CustomCommand("[STPChart_GoodsG2_BenefitAVG]")
            Case 1
                Cmd = New CustomCommand("[STPChart_GoodsG2_BenefitFifo]")
        End Select
        Try
            Cmd.Parameters("@__StartDate", StartDate, "@__EndDate", EndDate)
            Dim dt As New DataTable
            dt = Cmd.Fill()
            Return dt
        Catch ex As Exception
            Return Nothing
        Finally
            Cmd.Dispose()
        End Try

    End Function

    Friend Shared Function GetGoodsTop10Benefit(ByVal Type As Integer, ByVal StartDate As String, ByVal EndDate As String) As DataTable

        Dim Cmd As CustomCommand = Nothing
        ' Type 0 chooses AVG and 1 chooses Fifo, as in the G1 and G2 benefit functions.
        Select Case Type
            Case 0
                Cmd = New CustomCommand("[STPChart_GoodsTop10BenefitAVG]")
            Case 1
                Cmd = New CustomCommand("[STPChart_GoodsTop10BenefitFifo]")
        End Select
        Try

            Cmd.Parameters("@__StartDate", StartDate, "@__EndDate", EndDate)
            Dim dt As New DataTable
            dt = Cmd.Fill()
            Return dt
        Catch ex As Exception
            Return Nothing
        Finally
            Cmd.Dispose()
        End Try

    End Function


    Friend Shared Function GetGoodsTop10Qty(ByVal StartDate As String, ByVal EndDate As String) As DataTable

        ' Has no Type choice; it always uses the quantity procedure with the caller's date range.
        Dim Cmd As New CustomCommand("[STPChart_GoodsTop10QTY]")
        Try
            Cmd.Parameters("@__StartDate", StartDate, "@__EndDate", EndDate)
            Dim dt As New DataTable
            dt = Cmd.Fill()
            Return dt
        Catch ex As Exception
            Return Nothing
        Finally
            Cmd.Dispose()
        End Try

    End Function
    Friend Shared Function GetPersonTop20Benefit(ByVal StartDate As String, ByVal EndDate As String) As DataTable

        Dim Cmd As New CustomCommand("[STPChart_Persons_BenefitLastFee]")

        Try
            Dim Condtion As String = ""
            ' The start and end strings are passed as given, so an empty or reversed range reaches
            ' the procedure unchanged.
            Cmd.Parameters("@__StartDate", StartDate, "@__EndDate", EndDate)
            Dim dt As New DataTable
            dt = Cmd.Fill()
            Return dt
        Catch ex As Exception
            Return Nothing
        Finally
            Cmd.Dispose()
        End Try

    End Function

    Friend Shared Function GetPersonTop20SalesPrice(ByVal StartDate As String, ByVal EndDate As String) As DataTable

        ' Takes the same inputs as GetPersonTop20Benefit but reads total sale price instead.
        Dim Cmd As New CustomCommand("[STPChart_Persons_TotalSalePrice]")
        Try
            Dim Condtion As String = ""
            Cmd.Parameters("@__StartDate", StartDate, "@__EndDate", EndDate)
            Dim dt As New DataTable
            dt = Cmd.Fill()
            Return dt
        Catch ex As Exception
            Return Nothing
        Finally
            Cmd.Dispose()
        End Try

    End Function

    Friend Shared Function GetQuantityPersonOfState() As DataTable

        ' GetQuantityPersonOfState, GetQuantityPersonOfCity and GetQuantityPersonOfZone send no
        ' parameters at all; Fill runs straight after the command is built.
        Dim Cmd As New CustomCommand("[STPChart_State]")
        Try
            Dim dt As New DataTable
            dt = Cmd.Fill()
            Return dt
        Catch ex As Exception
            Return Nothing
        Finally
            Cmd.Dispose()
        End Try

    End Function
    Friend Shared Function GetQuantityPersonOfCity() As DataTable

        ' The same parameterless pattern as GetQuantityPersonOfState, for the city procedure.
        Dim Cmd As New CustomCommand("[STPChart_City]")
        Try
            Dim dt As New DataTable
            dt = Cmd.Fill()
            Return dt
        Catch ex As Exception
            Return Nothing
        Finally
            Cmd.Dispose()
        End Try

    End Function

    Friend Shared Function GetQuantityPersonOfZone() As DataTable

        ' The same parameterless pattern, for the zone procedure.
        Dim Cmd As New CustomCommand("[STPChart_Zone]")
        Try
            Dim dt As New DataTable
            dt = Cmd.Fill()
            Return dt
        Catch ex As Exception
            Return Nothing
        Finally
            Cmd.Dispose()
        End Try

    End Function


#End Region

End Class

''' <summary>
''' Holds two Double amounts, a title, an integer account code, a DocDate kept as a String and a
''' SysDate kept as a DateTime.
''' </summary>
Public Class DocDetail

    Public Property AmmountIN As Double
    Public Property AmmountOUT As Double
    Public Property Title As String
    Public Property AccountSysCode As Integer
    Public Property DocDate As String

    Public Property SysDate As DateTime

End Class
