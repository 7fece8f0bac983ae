Imports System.Data.SqlClient
Imports PelvaVel
Imports PelvaVel.MySqlServer

''' <summary>
''' The database through the program's own CustomCommand and MySetting, on the connection that
''' LocalSetting.inf names (the SQL Server stand-in in front of PostgreSQL, started by tools/services.sh).
''' </summary>
Public Class SqlServerTests

    ''' <summary>
    ''' Every test starts by pointing the shared default connection of CustomCommand at the one from
    ''' BelroroSqlSetting, because the commands below are built with Nothing for their connection.
    ''' </summary>
    Public Sub New()
        CustomCommand.R_DefaultConnection = BelroroSqlSetting.GetDefaultConnection(False)
    End Sub

    <Fact>
    Public Sub SavedSettingIsReadBack()
        ' A GUID suffix makes the key new on each run, so no value left over from an earlier run
        ' can answer the read.
        Dim Key As String = "Test.Setting" & Guid.NewGuid.ToString("N")
        MySetting.SqlSaveSetting(Key, "1405/01/01", MySetting.SettingType.LongTerm)
        ' Another type of user id 0 is not in the cache under this key, so it is read from the database.
        Assert.Equal("1405/01/01", MySetting.SqlGetSetting(Key, "", MySetting.SettingType.Value))
    End Sub

    <Fact>
    Public Sub MissingSettingGivesTheDefault()
        ' The key is new on every run, so the setting cannot exist and the default "none" must be
        ' returned.
        Assert.Equal("none", MySetting.SqlGetSetting("Test.Missing" & Guid.NewGuid.ToString("N"), "none", MySetting.SettingType.Value))
    End Sub

    <Fact>
    Public Sub DatabaseDateComesBackAsOutputParameter()
        Using Cmd As New CustomCommand("[STPGetDBDate]", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
            ' The New Date value only gives the parameter its type. As an Output parameter, its
            ' value is read back after Execute and not used as input.
            Cmd.Parameter("@DBDate", New Date, ParameterDirection.Output)
            Cmd.Execute(False)
            Dim DBDate As Date = Cmd.Parameter("@DBDate")
            ' A five-minute window on either side allows for clock differences between this
            ' machine and the database server.
            Assert.InRange(DBDate, Now.AddMinutes(-5), Now.AddMinutes(5))
        End Using
    End Sub

    <Fact>
    Public Sub ReturnValueIsTheLastUsedGroupCode()
        Dim Last As Integer
        ' The expected code is taken directly with max over CodeMNGUPTbl, separately from the
        ' procedure, so the two results can be compared.
        Using Cmd As New CustomCommand("select max(AccountSysCode0) as Code0 from CodeMNGUPTbl", Nothing, CommandType.Text)
            Assert.True(Cmd.Read)
            Last = Cmd.Field("Code0", 0)
        End Using
        Using Cmd As New CustomCommand("[STPLastUsedCode0]", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
            ' A ReturnValue parameter carries the procedure's integer RETURN value rather than a
            ' result set. RV is only the name used to read it back.
            Cmd.Parameter("RV", 0, ParameterDirection.ReturnValue)
            Cmd.Execute(False)
            Assert.Equal(Last, CInt(Cmd.Parameter("RV")))
        End Using
    End Sub

    ''' <summary>
    ''' Group 6 is expected to give 1 because it holds an account, as the foreign-key test below
    ''' also relies on. Code -1 is expected to give 0.
    ''' </summary>
    <Theory>
    <InlineData(6, 1)>
    <InlineData(-1, 0)>
    Public Sub ReturnValueTellsWhetherAGroupHoldsAccounts(Code0 As Integer, Expected As Integer)
        Using Cmd As New CustomCommand("[STPHasUpAccountChild]", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
            Cmd.Parameters("@Code0", Code0)
            ' The initial False is only a placeholder. The result is read with CInt and compared
            ' to the integer 1 or 0.
            Cmd.Parameter("RV", False, ParameterDirection.ReturnValue)
            Cmd.Execute(False)
            Assert.Equal(Expected, CInt(Cmd.Parameter("RV")))
        End Using
    End Sub

    <Fact>
    Public Sub TableValuedParameterReachesTheProcedure()
        ' Two rows are inserted so that one can be passed to the procedure and the other kept as a
        ' control.
        Dim Ids(1) As Integer
        For I As Integer = 0 To 1
            Using Cmd As New CustomCommand("insert into ChangeDocDetailTbl (Fk_AccountSyscode) values (@Account)", Nothing, CommandType.Text)
                Cmd.Parameters("@Account", 1)
                Cmd.Execute()
            End Using
            ' The new row's id is taken as max(Syscode) right after its insert, so this assumes no
            ' other insert into the table happens in between.
            Using Cmd As New CustomCommand("select max(Syscode) as Id from ChangeDocDetailTbl", Nothing, CommandType.Text)
                Ids(I) = Cmd.ExecuteScalar
            End Using
        Next
        Dim Input As New DataTable
        Input.Columns.Add("Id", GetType(Integer))
        ' Only the first id goes into the table-valued parameter. The second row must stay
        ' unmarked, which shows the procedure touches only the rows it was given.
        Input.Rows.Add(Ids(0))
        Using Cmd As New CustomCommand("[STPUpdatePersonDocRowIsupdate]", Nothing, CommandType.StoredProcedure)
            Cmd.Parameters("@Input", Input)
            Cmd.Execute(False)
        End Using
        Using Cmd As New CustomCommand("select Syscode, IsUpDated from ChangeDocDetailTbl where Syscode in (@First, @Second) order by Syscode", Nothing, CommandType.Text)
            Cmd.Parameters("@First", Ids(0), "@Second", Ids(1))
            Dim DT As DataTable = Cmd.Fill
            Assert.Equal(2, DT.Rows.Count)
            ' Rows come back ordered by Syscode, so row 0 is Ids(0), the row that was passed in.
            Assert.True(CBool(DT.Rows(0)("IsUpDated")))
            Assert.False(CBool(DT.Rows(1)("IsUpDated")))
        End Using
    End Sub

    <Fact>
    Public Sub ForeignKeyErrorReachesTheCaller()
        ' Group 6 (received cheques) holds an account, so it cannot be deleted.
        Using Cmd As New CustomCommand("delete CodeMNGUPTbl where AccountSysCode0 = @Code0", Nothing, CommandType.Text)
            Cmd.Parameters("@Code0", 6)
            Dim Ex As SqlException = Assert.Throws(Of SqlException)(Sub() Cmd.Execute())
            ' 547 is SQL Server's constraint-conflict error number. Both the number and the start
            ' of the message are checked, so callers can rely on either.
            Assert.Equal(547, Ex.Number)
            Assert.StartsWith("The DELETE statement conflicted with the REFERENCE constraint", Ex.Message)
        End Using
    End Sub

    <Fact>
    Public Sub TextHoldingNulIsReadBackUnchanged()
        ' The stored form of an empty password (UserLoginManager.CreateUser): its MD5 read as ASCII holds U+0000.
        Dim Hash As String = System.Text.Encoding.ASCII.GetString(System.Security.Cryptography.MD5.Create().ComputeHash(New Byte() {}))
        Assert.Contains(ChrW(0).ToString, Hash)
        Dim Key As String = "Test.Password" & Guid.NewGuid.ToString("N")
        MySetting.SqlSaveSetting(Key, Hash, MySetting.SettingType.LongTerm)
        Assert.Equal(Hash, MySetting.SqlGetSetting(Key, "", MySetting.SettingType.Value))
        ' Compared in SQL, the value still finds its row.
        Using Cmd As New CustomCommand("select KeyValue from DataBaseSetting where KeyName = @Key and KeyValue = @Value", Nothing, CommandType.Text)
            ' The key is passed in lower case, matching the form in which KeyName is looked up.
            Cmd.Parameters("@Key", LCase(Key), "@Value", Hash)
            ' Getting the row back shows that the U+0000 character survived both storage and
            ' parameter comparison without cutting the string short.
            Assert.Equal(Hash, Cmd.ExecuteScalar)
        End Using
    End Sub

    <Fact>
    Public Sub LayoutFilesAreAddedAndReplaced()
        ' /addlayouts and /replacelayouts: the file "Name.NNN" is a layout of grid NNN.
        Dim Name As String = "Test" & Guid.NewGuid.ToString("N")
        ' A new temp folder per run holds the single layout file. Finally deletes it even when an
        ' assertion fails.
        Dim Folder As String = IO.Path.Combine(IO.Path.GetTempPath, Name)
        IO.Directory.CreateDirectory(Folder)
        Try
            IO.File.WriteAllBytes(IO.Path.Combine(Folder, Name & ".999"), New Byte() {1, 2, 3})
            PackageUpdatesform.GridLayout.UpdateGridLays(Folder, Nothing, True, False, False)
            Dim Added = PackageUpdatesform.GridLayout.LayoutsList(999).Select("LayoutName = '" & Name & "'")
            Assert.Single(Added)
            PackageUpdatesform.GridLayout.UpdateGridLays(Folder, Nothing, False, False, True)
            Dim Replaced = PackageUpdatesform.GridLayout.LayoutsList(999).Select("LayoutName = '" & Name & "'")
            ' The replaced layout must keep the same id. A second row or a new id would mean the
            ' file was added again instead of replacing the existing layout.
            Assert.Equal(Added(0)("id"), Assert.Single(Replaced)("id"))
        Finally
            IO.Directory.Delete(Folder, True)
        End Try
    End Sub

    <Fact>
    Public Sub DetachingADatabaseThatIsNotThereIsSqlServersErrorAndLeavesNoFile()
        Dim Cnn As MyConnection = CustomCommand.R_DefaultConnection
        ' This is the data-file path the missing database would have, next to the default
        ' connection's file. It is checked afterwards to show no file was created.
        Dim DataFile As String = IO.Path.Combine(IO.Path.GetDirectoryName(Cnn.PhyisicalName), "sqlnosuchdatabase.mdf")

        Dim Ex = Assert.Throws(Of SqlException)(Sub() BelroroSqlSetting.DetachDB(Cnn.ServerName, "SqlNoSuchDatabase"))

        ' Exactly one error must be reported, and its number must be 15010, SQL Server's error for
        ' a database that does not exist.
        Assert.Equal(15010, Assert.Single(Ex.Errors.Cast(Of SqlError)).Number)
        Assert.False(IO.File.Exists(DataFile))
    End Sub

    <Fact>
    Public Sub DefaultConnectionNamesThisComputerAsTheServer()
        ' Closing the fiscal year and activation are refused on a client PC (AppVar.ISClient).
        Belroro.net.AppVar.SetConnection()
        ' After SetConnection, the server named by the default connection is expected to be this
        ' computer, so ISClient must return False.
        Assert.False(Belroro.net.AppVar.ISClient())
    End Sub
End Class
