Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports Belroro.net
Imports PelvaVel
Imports PelvaVel.MySqlServer

''' <summary>
''' The maintenance switches (MyApplication.DoCommand): /update runs a folder's numbered scripts
''' through sqlcmd.exe and logs what they printed (SQLDataBaseUpdate), /uploadfiles writes every
''' layout and filter to files, /addlayouts and /package take such files back. sqlcmd.exe must be on
''' PATH (tools/env.sh). A box that asks is answered Yes, other boxes and the update log are closed as they
''' open; the log's rows and the boxes' texts are kept.
''' </summary>
Public Class MaintenanceTests
    Implements IDisposable

    ''' <summary>
    ''' Each test instance gets its own folder under the system temp path. The GUID in "N" form (32
    ''' hex digits, no dashes) keeps runs from sharing script or layout files, and Dispose deletes
    ''' the folder with everything in it.
    ''' </summary>
    Private ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "maint-" & Guid.NewGuid.ToString("N"))
    ''' <summary>
    ''' Every layout and filter a test creates is saved under this name, so Dispose can find exactly
    ''' those rows by an exact match; the first 8 hex digits of a fresh GUID keep it apart from
    ''' names already in the database.
    ''' </summary>
    Private ReadOnly Name As String = "Maint " & Guid.NewGuid.ToString("N").Substring(0, 8)
    ''' <summary>
    ''' Filled by the timer in Answering when a SqlUpdateLog form is open, from that form's grid; a
    ''' test that indexes its rows relies on the switch having opened the log.
    ''' </summary>
    Private UpdateLog As DataTable
    ''' <summary>
    ''' Texts of the boxes the timer found, in the order it found them; a form is only counted here
    ''' when it has a private msgbox_text field.
    ''' </summary>
    Private ReadOnly Boxes As New List(Of String)

    Public Sub New()
        ' Runs before the folder is made, since the test bodies and Dispose both go to the
        ' database.
        AppVar.SetConnection()
        Directory.CreateDirectory(Folder)
    End Sub

    ''' <summary>
    ''' Cleanup lists every grid layout and filter whatever grid they belong to, so names on grids
    ''' 1234 to 1238 are all caught; only the exact Name matches, so other names a test adds must be
    ''' removed by that test.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        For Each Row As DataRow In Fill("[GetAllGridLayouts]").Rows
            ' Deleting a layout takes both its grid key (FKID) and its own id.
            If CStr(Row("LayoutName")) = Name Then Exec("[STPDeleteGridLayout]", "@FKID", Row("FKID"), "@LayoutID", Row("id"))
        Next
        For Each Row As DataRow In Fill("[GetAllFilterLayouts]").Rows
            ' Filters are deleted by their SysCode alone.
            If CStr(Row("DisplayText")) = Name Then Exec("[StpDeleteGridLayoutFilter]", "@FilterId", Row("SysCode"))
        Next
        Directory.Delete(Folder, True)
    End Sub

    <Fact>
    Public Sub UpdateRunsTheNumberedScriptsInNumberOrderAndLogsWhatTheyPrint()
        ' A fresh table name per run means the CREATE in 1.sql never finds an old table left
        ' behind.
        Dim Table As String = "MaintUpd" & Guid.NewGuid.ToString("N").Substring(0, 8)
        Script("1.sql", "CREATE TABLE " & Table & " (ID int)")
        Script("2.sql", "INSERT INTO " & Table & " (ID) VALUES (1)")
        ' 10 comes after 2 (by name it would come before and drop the table first).
        Script("10.sql", "DROP TABLE " & Table & vbCrLf & "GO" & vbCrLf & "SELECT ID FROM " & Table)
        ' A file whose name is not a number is not run, so it never appears in the log.
        Script("notes.sql", "not a script")

        Switch("update", Folder)

        ' 1.sql's CREATE prints nothing and gets no row: only scripts whose sqlcmd output is
        ' non-empty are logged, so the log holds 2.sql and 10.sql.
        Assert.Equal({"2.sql", "10.sql"}, UpdateLog.Rows.Cast(Of DataRow).Select(Function(R) CStr(R("ScriptName"))).ToArray)
        Assert.Equal("(1 rows affected)", UpdateLog.Rows(0)("Resault"))
        Assert.Equal("", UpdateLog.Rows(0)("ErrorType").ToString)
        ' GO splits 10.sql into batches, so the DROP has already run when the SELECT on the same
        ' table is sent, and the SELECT fails.
        Assert.StartsWith("Msg 208, Level 16, State 1", CStr(UpdateLog.Rows(1)("Resault")))
        Assert.Equal("WARNING", UpdateLog.Rows(1)("ErrorType"))
    End Sub

    <Fact>
    Public Sub UpdateOnADatabaseThatIsNotThereIsLoggedAsAnError()
        Script("1.sql", "SELECT 1")
        ' The server string is split at the backslash into machine and instance, so this test
        ' needs a named instance.
        Dim Server() As String = AppVar.DefaultConnection.ComputerServer().Split("\"c)
        Dim Missing As New MyConnection(Server(0), Server(1), "MaintNoSuchDatabase")

        ' Called directly rather than through the switch; Update returns True even though the
        ' database cannot be opened, and Answering still closes the log it shows.
        Answering(Sub() Assert.True(New SQLDataBaseUpdate(Missing, Folder).Update()))

        ' Set against the first test: the level 16 message there is WARNING, this level 11 one is
        ' ERROR.
        Assert.Contains("Msg 4060, Level 11", CStr(UpdateLog.Rows(0)("Resault")))
        Assert.Equal("ERROR", UpdateLog.Rows(0)("ErrorType"))
    End Sub

    <Fact>
    Public Sub UploadFilesWritesEachLayoutAndFilterAsAFileThatAddLayoutsTakesBack()
        ' The returned id is used as the filter's layout key on the next line and in the filter
        ' file's name.
        Dim LayoutId As Integer = PackageUpdatesform.GridLayout.AddGridLayoutToDataBase(New MemoryStream(Text.Encoding.UTF8.GetBytes("<GridLayout />")), 1234, Name, False, True, 0)
        PackageUpdatesform.GridLayout.CreateFilter(LayoutId, Name, {"Title"}, {"abc"})

        ' Layouts are written as Name.gridid and filters as Name.f followed by the layout key.
        Switch("uploadfiles", Folder)

        ' Ids of 1000 or more keep all their digits.
        Assert.Equal("<GridLayout />", File.ReadAllText(Path.Combine(Folder, Name & ".1234")))
        ' The key is formatted with "000", so it is padded to three digits: 7 gives f007, 1234
        ' stays f1234.
        Assert.Contains("abc", File.ReadAllText(Path.Combine(Folder, Name & ".f" & LayoutId.ToString("000"))))

        Dim Back As String = Path.Combine(Folder, "back")
        Directory.CreateDirectory(Back)
        ' Copied alone into its own folder with a new extension, so addlayouts reads just this
        ' file and takes 1235 from the extension as the grid id.
        File.Copy(Path.Combine(Folder, Name & ".1234"), Path.Combine(Back, Name & ".1235"))
        Switch("addlayouts", Back)

        Dim Added = PackageUpdatesform.GridLayout.LayoutsList(1235).Rows.Cast(Of DataRow).Where(Function(R) CStr(R("LayoutName")) = Name).ToList
        ' Exactly one layout named Name on grid 1235 shows the file was added once.
        Assert.Single(Added)
    End Sub

    <Fact>
    Public Sub PackageRunsTheUpdateThenPutsTheFolderLayoutsAndFiltersInPlaceOfTheirNamesakes()
        ' The old layout and filter are made first so the package's files have namesakes on grid
        ' 1236.
        Dim OldId As Integer = PackageUpdatesform.GridLayout.AddGridLayoutToDataBase(New MemoryStream(Text.Encoding.UTF8.GetBytes("<old />")), 1236, Name, False, True, 0)
        PackageUpdatesform.GridLayout.CreateFilter(1236, Name, {"Title"}, {"old"})
        Script("1.sql", "SELECT 1 AS One")
        File.WriteAllText(Path.Combine(Folder, Name & ".1236"), "<new />")
        File.WriteAllText(Path.Combine(Folder, Name & ".f1236"), "/*" & Name & "/*" & vbCrLf & "Title" & vbCrLf & Name & vbCrLf & "new" & vbCrLf)

        Switch("package", Folder)

        ' SELECT 1 prints a row count, so 1.sql has a log row, showing the update ran first.
        Assert.Equal("1.sql", UpdateLog.Rows(0)("ScriptName"))
        Dim Layouts = PackageUpdatesform.GridLayout.LayoutsList(1236).Rows.Cast(Of DataRow).Where(Function(R) CStr(R("LayoutName")) = Name).ToList
        ' The layout keeps its old id and is the only one with that name: it was overwritten in
        ' place, not deleted and added again.
        Assert.Equal(OldId, CInt(Layouts.Single()("id")))
        ' The layout is read by id, so an empty name is enough here.
        Assert.Equal("<new />", Text.Encoding.UTF8.GetString(GridLayoutController.GetLayoutStream(New GridLayoutController.GridLayoutCls("", OldId, False, False, False), 1236)))
        Dim Filters = Fill("[StpListGridLayoutFilter]", "@LayoutId", 1236).Rows.Cast(Of DataRow).Where(Function(R) CStr(R("DisplayText")) = Name).ToList
        Assert.Equal("new", GridFilter.FilterDT(CInt(Filters.Single()("SysCode"))).Rows(0)("FilterText"))
    End Sub

    <Fact>
    Public Sub AddNewLayoutsLeavesANameTheGridHasAlone()
        PackageUpdatesform.GridLayout.AddGridLayoutToDataBase(New MemoryStream(Text.Encoding.UTF8.GetBytes("<old />")), 1237, Name, False, True, 0)
        File.WriteAllText(Path.Combine(Folder, Name & ".1237"), "<new />")
        File.WriteAllText(Path.Combine(Folder, Name & " 2.1237"), "<new />")

        ' addnewlayouts adds only names the grid lacks.
        Switch("addnewlayouts", Folder)

        Dim Names = PackageUpdatesform.GridLayout.LayoutsList(1237).Rows.Cast(Of DataRow).Select(Function(R) CStr(R("LayoutName"))).ToList
        ' Exactly one entry equals Name, so the existing layout was not added again, while Name 2
        ' was.
        Assert.Single(Names, Name)
        Assert.Contains(Name & " 2", Names)
        ' Dispose matches only Name exactly, so the Name 2 layout is deleted here.
        For Each Row As DataRow In Fill("[ListGridLayouts]", "@FKID", 1237).Rows
            If CStr(Row("LayoutName")) = Name & " 2" Then Exec("[STPDeleteGridLayout]", "@FKID", 1237, "@LayoutID", Row("id"))
        Next
    End Sub

    ''' <summary>
    ''' A grid's layout saved again over itself (GridLayoutController.SaveCurrentLayout with the
    ''' layout's id, as the layout menu's save does): the grid reads the new layout back, not the one
    ''' it read before.
    ''' </summary>
    <Fact>
    Public Sub LayoutSavedOverItselfIsReadBackNew()
        Dim OldId As Integer = PackageUpdatesform.GridLayout.AddGridLayoutToDataBase(New MemoryStream(Text.Encoding.UTF8.GetBytes("<old />")), 1238, Name, False, False, 0)
        Dim Layout As New GridLayoutController.GridLayoutCls(Name, OldId, False, False, False)
        ' The first read comes before the save, so a kept copy of it would make the comparison at
        ' the end fail.
        Assert.Equal("<old />", Text.Encoding.UTF8.GetString(GridLayoutController.GetLayoutStream(Layout, 1238)))
        Dim View As New DevExpress.XtraGrid.Views.Grid.GridView(New DevExpress.XtraGrid.GridControl)
        View.Columns.AddVisible("Title")
        Dim Saved As New MemoryStream
        ' Saved holds the expected bytes; the comparison is byte for byte, so it relies on this
        ' view serializing the same way twice.
        View.SaveLayoutToStream(Saved, DevExpress.Utils.OptionsLayoutBase.FullLayout)

        ' Saving with the existing id returns that same id, meaning the row was overwritten rather
        ' than a new one made.
        Assert.Equal(OldId, New GridLayoutController(View, 1238).SaveCurrentLayout(Name, False, False, True, OldId))

        Assert.Equal(Saved.ToArray, GridLayoutController.GetLayoutStream(Layout, 1238))
    End Sub

    <Fact>
    Public Sub PackageNewLeavesAFilterOfATitleTheLayoutHasAlone()
        ' The filter with text "old" already exists for key 1238, and the file below offers a
        ' namesake.
        PackageUpdatesform.GridLayout.CreateFilter(1238, Name, {"Title"}, {"old"})
        Script("1.sql", "SELECT 1 AS One")
        File.WriteAllText(Path.Combine(Folder, Name & ".f1238"), "/*" & Name & "/*" & vbCrLf & "Title" & vbCrLf & Name & vbCrLf & "new" & vbCrLf)

        Switch("packagenew", Folder)

        Dim Filters = Fill("[StpListGridLayoutFilter]", "@LayoutId", 1238).Rows.Cast(Of DataRow).Where(Function(R) CStr(R("DisplayText")) = Name).ToList
        ' packagenew leaves the existing filter as it was.
        Assert.Equal("old", GridFilter.FilterDT(CInt(Filters.Single()("SysCode"))).Rows(0)("FilterText"))
    End Sub

<Fact>
    Public Sub UpdateAsksAtAPrintedWarningAndStopsAtAPrintedCriticalOne()
        Dim Table As String = "MaintMark" & Guid.NewGuid.ToString("N").Substring(0, 8)
        Script("1.sql", "CREATE TABLE " & Table & " (Step int)")
        ' A PRINT beginning ERROR:WARNING is asked as a question; the timer answers Yes, so the
        ' script goes on and its insert of 2 stands.
        Script("2.sql", "PRINT 'ERROR:WARNING Go on?'" & vbCrLf & "INSERT INTO " & Table & " (Step) VALUES (2)")
        ' A PRINT beginning ERROR:CRITICAL is shown and the update stops there, so 4.sql never
        ' runs.
        Script("3.sql", "PRINT 'ERROR:CRITICAL Stop here'")
        Script("4.sql", "INSERT INTO " & Table & " (Step) VALUES (4)")

        Switch("update", Folder)

        ' The warning was asked and answered Yes (2.sql's insert stands); the critical one was shown and 4.sql never ran.
        Assert.StartsWith(" Go on?", Boxes(0))
        Assert.StartsWith(" Stop here", Boxes(1))
        ' Two boxes only: 1.sql prints nothing, and the log form has no msgbox_text field.
        Assert.Equal(2, Boxes.Count)
        Using Cmd As New CustomCommand("SELECT Step FROM " & Table, Nothing, CommandType.Text)
            Assert.Equal({2}, Cmd.Fill.Rows.Cast(Of DataRow).Select(Function(R) CInt(R("Step"))).ToArray)
        End Using
        ' The scripts stop before any DROP, so the test drops its own table.
        Using Cmd As New CustomCommand("DROP TABLE " & Table, Nothing, CommandType.Text)
            Cmd.Execute()
        End Using
    End Sub

<Fact>
    Public Sub UpdateScriptsWithSqlServerColumnTypesRun()
        ' An update script is T-SQL: nvarchar, bit with a default of 0, IDENTITY, datetime; bits set and compared as 0 and 1.
        Dim Table As String = "MaintTypes" & Guid.NewGuid.ToString("N").Substring(0, 8)
        Script("1.sql", "CREATE TABLE " & Table & " (ID int IDENTITY(1,1) NOT NULL, Name nvarchar(50) NULL, Note nvarchar(max) NULL, Done bit NOT NULL DEFAULT ((0)), Made datetime NULL)")
        ' Two batches, each printing "(1 rows affected)", which the regex below counts as 2.
        Script("2.sql", "INSERT INTO " & Table & " (Name, Done) VALUES (N'one', 1)" & vbCrLf & "GO" & vbCrLf & "UPDATE " & Table & " SET Done = 0 WHERE Done = 1")
        ' The DROP prints nothing, so 3.sql has no row, just like 1.sql's CREATE.
        Script("3.sql", "DROP TABLE " & Table)

        Switch("update", Folder)

        ' Only what printed is logged: the insert and the update, each one row.
        Assert.Equal({"2.sql"}, UpdateLog.Rows.Cast(Of DataRow).Select(Function(R) CStr(R("ScriptName"))).ToArray)
        Assert.Equal("", UpdateLog.Rows(0)("ErrorType").ToString)
        Assert.Equal(2, System.Text.RegularExpressions.Regex.Matches(CStr(UpdateLog.Rows(0)("Resault")), "\(1 rows affected\)").Count)
    End Sub

<Fact>
    Public Sub UpdateScriptsWithSetNocountAndAColumnThatIsThereRunClean()
        Dim Table As String = "MaintNoCount" & Guid.NewGuid.ToString("N").Substring(0, 8)
        ' SET NOCOUNT ON suppresses the row count, so 1.sql prints nothing even though it inserts
        ' two rows.
        Script("1.sql", "SET NOCOUNT ON" & vbCrLf & "CREATE TABLE " & Table & " (ID int)" & vbCrLf & "INSERT INTO " & Table & " (ID) VALUES (1), (2)")
        ' Adding ID again prints Msg 2705 at level 16, yet ErrorType stays empty, unlike the level
        ' 16 Msg 208 in the first test marked WARNING.
        Script("2.sql", "ALTER TABLE " & Table & " ADD ID int")
        Script("3.sql", "DROP TABLE " & Table)

        Switch("update", Folder)

        ' 1.sql printed nothing; the column that is there is SQL Server's harmless 2705.
        Assert.Equal({"2.sql"}, UpdateLog.Rows.Cast(Of DataRow).Select(Function(R) CStr(R("ScriptName"))).ToArray)
        Assert.StartsWith("Msg 2705, Level 16", CStr(UpdateLog.Rows(0)("Resault")))
        Assert.Equal("", UpdateLog.Rows(0)("ErrorType").ToString)
    End Sub


    #Region "Helpers"
    ''' <summary>Runs a switch as the command line does (MyApplication.DoCommand).</summary>
    Private Sub Switch(Key As String, Param As String)
        ' MyApplication is looked up by its full name in the assembly that holds AppVar; True in
        ' CreateInstance lets a non-public constructor be used.
        Dim AppType As Type = GetType(AppVar).Assembly.GetType("Belroro.net.My.MyApplication")
        Dim App As Object = Activator.CreateInstance(AppType, True)
        ' Because DoCommand is invoked through reflection, anything it throws arrives wrapped in a
        ' TargetInvocationException.
        Answering(Sub() AppType.GetMethod("DoCommand").Invoke(App, {Key, Param}))
    End Sub

    ''' <summary>Runs Action, answering Yes to each box that asks, closing the others and the update log it
    ''' opens (keeping the log's rows and the boxes' texts).</summary>
    Private Sub Answering(Action As Action)
        ' A Windows Forms timer ticks through the message loop, so it fires while the action shows
        ' a modal box or form, every 300 ms.
        Dim Tick As New Timer With {.Interval = 300}
        AddHandler Tick.Tick, Sub()
                                  ' The open forms are copied to a list first because closing a
                                  ' form changes Application.OpenForms during the loop.
                                  For Each F As Form In Application.OpenForms.Cast(Of Form).ToList
                                      If TypeOf F Is SqlUpdateLog Then
                                          ' The private Grid field's DataSource is taken before
                                          ' the form is closed below, so the log's rows stay
                                          ' readable after the form is gone.
                                          UpdateLog = CType(CType(F.GetType.GetField("Grid", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(F), DataGridView).DataSource, DataTable)
                                      End If
                                      Dim Text = F.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                                      If Text IsNot Nothing Then Boxes.Add(CStr(Text.GetValue(F)))
                                      ' The & is removed so a mnemonic such as "&Yes" still
                                      ' matches; forms without a Yes button are closed, which
                                      ' dismisses the log and the boxes that only inform.
                                      Dim Yes = F.Controls.OfType(Of Button).FirstOrDefault(Function(B) B.Text.Replace("&", "") = "Yes")
                                      If Yes IsNot Nothing Then Yes.PerformClick() Else F.Close()
                                  Next
                              End Sub
        Tick.Start()
        Try
            Action()
        Finally
            ' Disposing stops the timer even when the action throws, so later tests are not
            ' answered by a stale timer.
            Tick.Dispose()
        End Try
    End Sub

    Private Sub Script(FileName As String, Sql As String)
        ' Each script gets a closing GO line so sqlcmd sends its last batch.
        File.WriteAllText(Path.Combine(Folder, FileName), Sql & vbCrLf & "GO" & vbCrLf)
    End Sub

    ''' <summary>
    ''' A shared helper for stored procedures, also used by Dispose; parameters go in as name and
    ''' value pairs in turn, and are set only when some are given.
    ''' </summary>
    Private Shared Function Fill(Procedure As String, ParamArray Parameters() As Object) As DataTable
        Using Cmd As New CustomCommand(Procedure, Nothing, CommandType.StoredProcedure)
            If Parameters.Length > 0 Then Cmd.Parameters(Parameters)
            Return Cmd.Fill
        End Using
    End Function

    ''' <summary>
    ''' Same as Fill but runs the procedure without reading rows; every caller here passes at least
    ''' one pair.
    ''' </summary>
    Private Shared Sub Exec(Procedure As String, ParamArray Parameters() As Object)
        Using Cmd As New CustomCommand(Procedure, Nothing, CommandType.StoredProcedure)
            Cmd.Parameters(Parameters)
            Cmd.Execute()
        End Using
    End Sub
#End Region
End Class
