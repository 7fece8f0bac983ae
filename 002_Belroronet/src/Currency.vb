' Formats and looks up currency display data for three configured currency slots plus a main
' currency sign. Setting values (culture IDs, rates and signs) are read into shared fields when
' the type is first used, and RefreshSignID and RefreshBaserate can read them again later. Culture
' names and signs come from stored procedures and are memoized in Cache under keys built from the
' ID. The grid helpers turn those culture names into CultureInfo objects and set them as the
' numeric display format of DevExpress grid columns.
Imports System.Globalization
Imports DevExpress.XtraGrid.Views.Grid
Imports PelvaVel

Public Class Currency
    ''' <summary>
    ''' Only CurrencySignCol and CurrencySignColCheck assign these, so they hold the culture names
    ''' from the last of those calls.
    ''' </summary>
    Shared _CultureName1, _CultureName2, _CultureName3 As String
    ''' <summary>
    ''' Read once at type initialization with "0" as the default; RefreshSignID replaces these
    ''' values later.
    ''' </summary>
    Shared CultureSignID1 As Int32 = Convert.ToInt32(PelvaVel.MySetting.SqlGetSetting("Program.currencysign1", "0"))
    Shared CultureSignID2 As Int32 = Convert.ToInt32(PelvaVel.MySetting.SqlGetSetting("Program.currencysign2", "0"))
    Shared CultureSignID3 As Int32 = Convert.ToInt32(PelvaVel.MySetting.SqlGetSetting("Program.currencysign3", "0"))
    ''' <summary>
    ''' Rates stay as the stored text and default to 1; RefreshBaserate reloads them together with
    ''' the MainRate fields.
    ''' </summary>
    Shared BaseRate1 As String = PelvaVel.MySetting.SqlGetSetting("Style.CurrencyBaseRate1", 1)
    Shared BaseRate2 As String = PelvaVel.MySetting.SqlGetSetting("Style.CurrencyBaseRate2", 1)
    Shared BaseRate3 As String = PelvaVel.MySetting.SqlGetSetting("Style.CurrencyBaseRate3", 1)

    Shared MainRate1 As String = PelvaVel.MySetting.SqlGetSetting("Style.CurrencyPart2Rate1", 1)
    Shared MainRate2 As String = PelvaVel.MySetting.SqlGetSetting("Style.CurrencyPart2Rate2", 1)
    Shared MainRate3 As String = PelvaVel.MySetting.SqlGetSetting("Style.CurrencyPart2Rate3", 1)

    ''' <summary>
    ''' Used as the fallback sign in GetCurSign and GetSign.
    ''' </summary>
    Shared MainCurrencySign As String = PelvaVel.MySetting.SqlGetSetting("Style.MainCurrencySign", "", , "CurrencyUnit")

    ''' <summary>
    ''' Neither refresh routine reloads these signs or MainCurrencySign, so they keep the values
    ''' read at type initialization.
    ''' </summary>
    Shared CurSign1 As String = PelvaVel.MySetting.SqlGetSetting("Style.CurrencySign1", "")
    Shared CurSign2 As String = PelvaVel.MySetting.SqlGetSetting("Style.CurrencySign2", "")
    Shared CurSign3 As String = PelvaVel.MySetting.SqlGetSetting("Style.CurrencySign3", "")

    ''' <summary>
    ''' Runs STPListCurrencySign on every call without caching; the Finally disposes the command
    ''' even when Fill throws.
    ''' </summary>
    Shared Function CurrencySignList() As DataTable
        Dim cmd = New MySqlServer.CustomCommand("STPListCurrencySign", , , , , , 0)
        Try
            CurrencySignList = cmd.Fill()
        Finally
            cmd.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Resolves the ID to a culture name through CurrencySignName, so an unknown ID gives the
    ''' current culture. CreateSpecificCulture maps a neutral name to a specific culture, for
    ''' example "fr" to "fr-FR".
    ''' </summary>
    Public Shared Function CustomCurrencyInfo(CurID As Integer) As CultureInfo
        Dim str As String = CurrencySignName(CurID)
        Dim NewCultureInfo As CultureInfo =
                CultureInfo.CreateSpecificCulture(str)
        Return NewCultureInfo
    End Function

    ''' <summary>
    ''' Slot 1, 2 or 3 selects its rate; any other number, such as 0 or 4, yields "1".
    ''' </summary>
    Public Shared Function GetBaseRateInvoice(CurrencyNo As Integer) As String
        Return IIf(CurrencyNo = 1, BaseRate1, IIf(CurrencyNo = 2, BaseRate2, IIf(CurrencyNo = 3, BaseRate3, "1")))
    End Function
    Public Shared Function GetMainRateInvoice(CurrencyNo As Integer) As String
        Return IIf(CurrencyNo = 1, MainRate1, IIf(CurrencyNo = 2, MainRate2, IIf(CurrencyNo = 3, MainRate3, "1")))
    End Function
    ''' <summary>
    ''' Same slot mapping as the rate getters, but numbers outside 1 to 3 fall back to
    ''' MainCurrencySign instead of "1".
    ''' </summary>
    Public Shared Function GetCurSign(CurrencyNo As Integer) As String
        Return IIf(CurrencyNo = 1, CurSign1, IIf(CurrencyNo = 2, CurSign2, IIf(CurrencyNo = 3, CurSign3, MainCurrencySign)))
    End Function
    ''' <summary>
    ''' Checks Cache first with a key built from the ID, so ID 5 uses "GetCurrencyName5". On a miss
    ''' it queries STPGetCurrencyName and caches the name it finds.
    ''' </summary>
    Public Shared Function CurrencySignName(CultureSignID As Int32) As String
        Dim str1 As String = Cache.GetString("GetCurrencyName" & CultureSignID)
        If str1 IsNot Nothing Then
            Return str1
        End If

        Dim cmd = New MySqlServer.CustomCommand("[STPGetCurrencyName]")

        Try
            cmd.Parameters(
                "CurrencyID", CultureSignID)
            ' When no row comes back, the current culture name is returned but not cached, so the
            ' next call for the same ID queries again.
            If Not cmd.Read() Then Return CultureInfo.CurrentCulture.Name
            Dim CultureName As String = cmd.Field("CultureName", CultureInfo.CurrentCulture.Name)
            Cache.SetString("GetCurrencyName" & CultureSignID, CultureName)
            Return CultureName
        Catch exp As Exception
            Throw exp
        Finally
            cmd.Dispose()
        End Try

    End Function

    ''' <summary>
    ''' Follows the same pattern as CurrencySignName, but uses the "GetCurrencySign" key prefix,
    ''' reads the Name column and falls back to MainCurrencySign.
    ''' </summary>
    Public Shared Function GetSign(CultureSignID As Int32) As String
        Dim str1 As String = Cache.GetString("GetCurrencySign" & CultureSignID)
        If str1 IsNot Nothing Then
            Return str1
        End If

        Dim cmd = New MySqlServer.CustomCommand("[STPGetCurrencySign]")

        Try
            cmd.Parameters(
                "CurrencyID", CultureSignID)
            If Not cmd.Read() Then Return MainCurrencySign
            Dim Sign As String = cmd.Field("Name", MainCurrencySign)
            Cache.SetString("GetCurrencySign" & CultureSignID, Sign)
            Return Sign
        Catch exp As Exception
            Throw exp
        Finally
            cmd.Dispose()
        End Try

    End Function

    ''' <summary>
    ''' Returns the sign read at type initialization.
    ''' </summary>
    Shared Property MainCurSign As String
        Get
            Return MainCurrencySign
        End Get
        Set(value As String)

        End Set
    End Property
    ''' <summary>
    ''' Returns the cached table unless forceLoad is True; a fresh result overwrites the cached
    ''' entry.
    ''' </summary>
    Shared Function CurrencyNameList(Optional forceLoad As Boolean = False) As DataTable
        Dim dt As DataTable = Cache.GetDataTable("CurrencyNameList")
        ' The cache is bypassed when forceLoad is True, even if a table is already cached.
        If dt IsNot Nothing And forceLoad = False Then
            Return dt
        End If

        Dim cmd = New MySqlServer.CustomCommand("STPListCurrencyName")

        Try
            ' Reloads the three IDs first, so the query uses the current settings rather than the
            ' values from type initialization.
            RefreshSignID()
            cmd.Parameters("CurrencyID1", CultureSignID1, "CurrencyID2", CultureSignID2, "CurrencyID3", CultureSignID3)
            CurrencyNameList = cmd.Fill()
            Cache.SetDataTable("CurrencyNameList", CurrencyNameList)
        Catch exp As Exception
            Throw exp
        Finally
            cmd.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Later calls to CurrencyNameList and to the grid helpers use the new IDs.
    ''' </summary>
    Shared Sub RefreshSignID()
        CultureSignID1 = Convert.ToInt32(MySetting.SqlGetSetting("Program.currencysign1", "0"))
        CultureSignID2 = Convert.ToInt32(MySetting.SqlGetSetting("Program.currencysign2", "0"))
        CultureSignID3 = Convert.ToInt32(MySetting.SqlGetSetting("Program.currencysign3", "0"))
    End Sub

    Shared Sub RefreshBaserate()
        BaseRate1 = PelvaVel.MySetting.SqlGetSetting("Style.CurrencyBaseRate1", 1)
        BaseRate2 = PelvaVel.MySetting.SqlGetSetting("Style.CurrencyBaseRate2", 1)
        BaseRate3 = PelvaVel.MySetting.SqlGetSetting("Style.CurrencyBaseRate3", 1)

        MainRate1 = PelvaVel.MySetting.SqlGetSetting("Style.CurrencyPart2Rate1", 1)
        MainRate2 = PelvaVel.MySetting.SqlGetSetting("Style.CurrencyPart2Rate2", 1)
        MainRate3 = PelvaVel.MySetting.SqlGetSetting("Style.CurrencyPart2Rate3", 1)

    End Sub
    ''' <summary>
    ''' Reloads the IDs and rates, resolves a culture for each slot, and expects the view to have
    ''' columns named Cur1Amount, Cur2Amount and Cur3Amount.
    ''' </summary>
    Public Shared Sub CurrencySignCol(Grid As GridView)
        RefreshSignID()
        RefreshBaserate()

        _CultureName1 = CurrencySignName(CultureSignID1)
        _CultureName2 = CurrencySignName(CultureSignID2)
        _CultureName3 = CurrencySignName(CultureSignID3)
        Dim Cur1, Cur2, Cur3 As DevExpress.XtraGrid.Columns.GridColumn

        Cur1 = Grid.Columns("Cur1Amount")
        Cur2 = Grid.Columns("Cur2Amount")
        Cur3 = Grid.Columns("Cur3Amount")

        Cur1.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Cur2.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Cur3.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric

        ' Each column then formats its numbers by the number rules of its own slot's culture.
        Cur1.DisplayFormat.Format = New CultureInfo(_CultureName1)
        Cur2.DisplayFormat.Format = New CultureInfo(_CultureName2)
        Cur3.DisplayFormat.Format = New CultureInfo(_CultureName3)
    End Sub
    ''' <summary>
    ''' Works like CurrencySignCol, but for the checkCur1Amount, checkCur2Amount and checkCur3Amount
    ''' columns.
    ''' </summary>
    Public Shared Sub CurrencySignColCheck(Grid As GridView)
        RefreshSignID()
        RefreshBaserate()

        _CultureName1 = CurrencySignName(CultureSignID1)
        _CultureName2 = CurrencySignName(CultureSignID2)
        _CultureName3 = CurrencySignName(CultureSignID3)
        Dim Cur1, Cur2, Cur3 As DevExpress.XtraGrid.Columns.GridColumn

        Cur1 = Grid.Columns("checkCur1Amount")
        Cur2 = Grid.Columns("checkCur2Amount")
        Cur3 = Grid.Columns("checkCur3Amount")

        Cur1.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Cur2.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Cur3.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric

        Cur1.DisplayFormat.Format = New CultureInfo(_CultureName1)
        Cur2.DisplayFormat.Format = New CultureInfo(_CultureName2)
        Cur3.DisplayFormat.Format = New CultureInfo(_CultureName3)
    End Sub

    ''' <summary>
    ''' Formats only the Amount column for the given currency ID and does not refresh any settings
    ''' first.
    ''' </summary>
    Shared Sub GetSignInvoiceCostGrid(Grid As GridView, ID As Integer)
        Dim sCur As DevExpress.XtraGrid.Columns.GridColumn

        sCur = Grid.Columns("Amount")

        sCur.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric

        sCur.DisplayFormat.Format = New CultureInfo(CurrencySignName(ID))
    End Sub

    ''' <summary>
    ''' General form of GetSignInvoiceCostGrid that takes the column name as a parameter.
    ''' </summary>
    Public Shared Sub ChangeColOfGridCur(Grid As GridView, ID As Integer, ColName As String)
        Dim Cur As DevExpress.XtraGrid.Columns.GridColumn
        Cur = Grid.Columns(ColName)
        Cur.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Cur.DisplayFormat.Format = New CultureInfo(CurrencySignName(ID))
    End Sub




End Class
