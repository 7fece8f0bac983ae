' Manages the saved column filters of one grid layout. The constructor lists the layout's filters
' from a cache entry keyed by layout id, or from the database. ApplyFilter fetches one filter's
' condition rows through FilterDT, joins them with "and", puts today's date in place of a date
' token and sets the result on one grid column. The shared methods rename, delete and export
' filters by id without needing an instance.
Option Compare Text

Imports PelvaVel

Public Class GridFilter
    ''' <summary>
    ''' VB Collection of Filter objects in load order; indexing is 1-based.
    ''' </summary>
    Public Filters As New Collection
    Public GL As GridLayoutManagerCTRL
    ''' <summary>
    ''' forceLoad re-queries the database even when a cached table exists, and then overwrites the
    ''' cache entry.
    ''' </summary>
    Public Sub New(_GL As GridLayoutManagerCTRL, Optional forceLoad As Boolean = False)
        GL = _GL
        ' The key joins the procedure name and the layout id, so each layout has its own entry;
        ' layout 7 uses "StpListGridLayoutFilter7".
        Dim dt As DataTable = Cache.GetDataTable("StpListGridLayoutFilter" & GL.GridInfoObject.Id)
        If dt Is Nothing Or forceLoad Then
            Dim ListFilters As New MySqlServer.CustomCommand("[StpListGridLayoutFilter]", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
            ListFilters.Parameters("@LayoutId", GL.GridInfoObject.Id)
            dt = ListFilters.Fill
            Cache.SetDataTable("StpListGridLayoutFilter" & GL.GridInfoObject.Id, dt)
            ListFilters.Dispose()
        End If
        For Each row As DataRow In dt.Rows
            ' The row's syscode becomes the FilterID later passed to FilterDT, RenameFilter and
            ' DeleteFilter.
            Filters.Add(New Filter(row("DisplayText"), row("syscode")))
        Next
    End Sub

    Public Shared Sub RenameFilter(FilterId As Integer, NewFilterTitle As String)
        Try
            Dim CreateNewFilter As New MySqlServer.CustomCommand("[StpCreateGridLayoutFilter]", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
            ' Renaming reuses the create procedure, with @Replace set to 1 and the existing filter
            ' id.
            CreateNewFilter.Parameters("@FilterId", FilterId, "@DisplayText", NewFilterTitle, "@Replace", 1)
            CreateNewFilter.Execute(True)
            CreateNewFilter.Dispose()
        Catch ex As Exception
            ' Errors are shown and reported, not rethrown, so the caller gets no signal that the
            ' call failed.
            MyMsg.MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub

    Sub ApplyFilter(Filter As Filter)
        Dim GV = GL.GridView
        Dim dt As DataTable = GridFilter.FilterDT(Filter.FilterID)
        ' All column filters are cleared first, so only this filter stays active; a filter with no
        ' rows leaves the grid unfiltered.
        GV.ClearColumnsFilter()
        Dim FilterText As String = ""
        Dim FilterField As String = ""
        For Each row As DataRow In dt.Rows
            Dim F As String = row("FilterText")
            ' The literal token is replaced with TodayDate, so a saved filter can follow the
            ' current day.
            If F.Contains("$TODAY$$") Then
                F = F.Replace("$TODAY$$", TodayDate)
            End If
            If FilterText <> "" Then
                FilterText &= " and "
            End If
            FilterText &= F
            ' FilterField is overwritten on each row, so the joined text goes to the last row's
            ' column: rows (A,"[x]>1") and (B,"[y]<2") put "[x]>1 and [y]<2" on column B.
            FilterField = row("Field")
        Next
        If FilterText <> "" Then
            GV.Columns(FilterField).FilterInfo = New DevExpress.XtraGrid.Columns.ColumnFilterInfo(FilterText, Filter.Title)
        End If
    End Sub

    Public Class Filter
        Public Title As String
        Public FilterID As Integer
        Public Sub New(_Title As String, _FilterId As Integer)
            Title = _Title
            FilterID = _FilterId
        End Sub
    End Class

    Shared Sub DeleteFilter(FilterId As Integer)
        Try
            Dim CreateNewFilter As New MySqlServer.CustomCommand("[StpDeleteGridLayoutFilter]", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
            CreateNewFilter.Parameters("@FilterId", FilterId)
            CreateNewFilter.Execute(True)
            CreateNewFilter.Dispose()
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub
    ''' <summary>
    ''' Returns one row per condition, with the Field and FilterText columns read by ApplyFilter and
    ''' ExportFilterToFile; this path never uses the cache.
    ''' </summary>
    Shared Function FilterDT(FilterId As Integer) As DataTable
        Dim GetFilters As New MySqlServer.CustomCommand("[StpGetGridLayoutFilter]", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
        GetFilters.Parameters("@FilterId", FilterId)
        Dim newDt = GetFilters.Fill
        GetFilters.Dispose()
        Return newDt
    End Function

    ''' <summary>
    ''' Filters is not refreshed here; a new GridFilter built with forceLoad reads the updated list.
    ''' </summary>
    Sub CreateFilter(FilterTitle As String, Fields As String(), FilterText As String())
        PackageUpdatesform.GridLayout.CreateFilter(Me.GL.GridInfoObject.Id, FilterTitle, Fields, FilterText)
    End Sub

    Public Shared Sub ExportFilterToFile(Filter As GridFilter.Filter, FileName As String)
        Try
            Dim dt = FilterDT(Filter.FilterID)
            Dim Code As String = ""
            For Each item As DataRow In dt.Rows
                Code &= item("Field") & vbCrLf & Filter.Title & vbCrLf & item("FilterText") & vbCrLf
            Next
            Code = "/*" & Filter.Title & "/*" & vbCrLf & Code
            ' False overwrites any existing file.
            My.Computer.FileSystem.WriteAllText(FileName, Code, False)
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub
End Class
