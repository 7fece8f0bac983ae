Imports System.Data.SqlClient
Imports PelvaVel
Imports PelvaVel.MySqlServer

''' <summary>
''' The data layer (PelvaVel.MySqlServer, MySetting) against the SQL Server stand-in, on the default
''' connection that LocalSetting.inf of the test folder names.
''' </summary>
Public Class DataLayerTests
    Implements IDisposable
    ''' <summary>
    ''' Every test writes under this one setting name, and Dispose deletes it again, because xUnit
    ''' builds a new instance for each test and disposes it after that test runs.
    ''' </summary>
    Private Const Key As String = "Program.DataLayerTest"

    Public Sub New()
        ' CustomCommand uses this shared default connection whenever a command is built without
        ' one, so each instance sets it before its test runs.
        CustomCommand.R_DefaultConnection = BelroroSqlSetting.GetDefaultConnection(False)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Deleting the key and then clearing the cache keeps a value from one test out of the next
        ' test's reads.
        MySetting.SqlDeleteSetting(Key, MySetting.SettingType.Value)
        CacheSetting.Clear()
    End Sub

    Private Shared Function NewValue() As String
        ' The "N" format gives 32 hex digits with no dashes, so each test writes a value that no
        ' earlier run can have left behind.
        Return Guid.NewGuid().ToString("N")
    End Function

    <Fact>
    Public Sub SettingIsSavedAndReadBackFromTheDatabase()
        Dim Value As String = NewValue()
        MySetting.SqlSaveSetting(Key, Value, MySetting.SettingType.Value)
        ' Clearing the cache before reading makes the assertion check the stored row rather than a
        ' copy kept in memory.
        CacheSetting.Clear()
        Assert.Equal(Value, MySetting.SqlGetSetting(Key, "none", MySetting.SettingType.Value))
        ' A name never saved returns the default passed in, here "none".
        Assert.Equal("none", MySetting.SqlGetSetting(Key & ".Missing", "none", MySetting.SettingType.Value))
    End Sub

    <Fact>
    Public Sub BareNameRunsAsProcedureAndOtherTextAsSql()
        Dim Value As String = NewValue()
        MySetting.SqlSaveSetting(Key, Value, MySetting.SettingType.Value)
        ' QuaneRel gives the procedure name alone, with no command type.
        Assert.Equal(Value, QuaneRel.DataBaseSetting.GetSetting(LCase(Key)))

        ' Text that is more than a bare name runs as SQL, with @KeyName bound by name; like the
        ' other direct calls in this file, the key is passed through LCase.
        Dim Cmd As New CustomCommand("select KeyValue from DataBaseSetting where UserId = 0 and KeyName = @KeyName")
        Try
            Cmd.Parameters("KeyName", LCase(Key))
            Assert.Equal(Value, CStr(Cmd.ExecuteScalar()))
        Finally
            Cmd.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub NameGivenTwiceWithAndWithoutAtIsOneParameter()
        Dim Value As String = NewValue()
        Dim Cmd As New CustomCommand("stpcreatedatabasesetting")
        Try
            ' Parameters takes name and value pairs in turn, so this call adds three parameters.
            Cmd.Parameters("keyname", LCase(Key), "keyvalue", "old", "userid", 0)
            ' KeyValue is named again, with @ and in other case, and the assertion below only
            ' passes if this value replaces "old" rather than adding a second parameter.
            Cmd.Parameters("@KeyValue", Value)
            Cmd.Execute()
        Finally
            Cmd.Dispose()
        End Try
        CacheSetting.Clear()
        Assert.Equal(Value, MySetting.SqlGetSetting(Key, "none", MySetting.SettingType.Value))
    End Sub

    <Fact>
    Public Sub UserIdTravelsWithTheConnectionUnlessSuspended()
        ' R_CurrentUserID is shared state, so it is saved here and put back in Finally, whatever
        ' the asserts do.
        Dim Saved As Integer = MyConnection.R_CurrentUserID
        MyConnection.R_CurrentUserID = 7
        Try
            Dim Cmd As New CustomCommand("FunUserId")
            ' A ReturnValue parameter carries the function's result back, and reading it by name
            ' after Execute must give the 7 set above.
            Cmd.Parameter("RV", 0, ParameterDirection.ReturnValue)
            Cmd.Execute()
            Assert.Equal(7, CInt(Cmd.Parameter("RV")))
            Cmd.Dispose()

            Dim Suspended As MyConnection = BelroroSqlSetting.GetDefaultConnection(False)
            ' With SuspendUser set on this connection, the function is expected to yield no user
            ' id, which isnull turns into 0.
            Suspended.SuspendUser = True
            Cmd = New CustomCommand("select isnull(dbo.FunUserId(),0) as UserId", Suspended)
            Assert.True(Cmd.Read())
            Assert.Equal(0, CInt(Cmd.Field("UserId", -1)))
            Cmd.Dispose()
        Finally
            MyConnection.R_CurrentUserID = Saved
        End Try
    End Sub

    <Fact>
    Public Sub ChildCommandsJoinTheParentTransactionAndRollBackWithIt()
        Dim Before As String = NewValue()
        MySetting.SqlSaveSetting(Key, Before, MySetting.SettingType.Value)

        ' The parent has no text and no connection of its own, and it serves only to own the
        ' transaction the children join.
        Dim Parent As New CustomCommand("", Nothing, CommandType.StoredProcedure)
        Parent.BeginTrans()
        Try
            ' Passing Parent as the fourth argument makes the child run on the parent's connection
            ' and transaction.
            Dim Child As New CustomCommand("stpcreatedatabasesetting", , , Parent)
            Child.Parameters("keyname", LCase(Key), "keyvalue", "inside", "userid", 0)
            Child.Execute(True)
            Child.Dispose()

            ' A second child sees the change, as it runs in the same transaction.
            Child = New CustomCommand("stpGetdatabasesetting", CurrentCMD:=Parent)
            Child.Parameters("keyname", LCase(Key), "userid", 0)
            ' The output parameter is sized 4000 so that the returned setting value fits.
            Child.Parameter("Keyvalue", "", 4000, ParameterDirection.Output)
            Child.Execute(False)
            Assert.Equal("inside", CStr(Child.Parameter("keyvalue")))
            Child.Dispose()
        Finally
            ' Rolling back undoes the "inside" write, so the read after the block must see Before
            ' again.
            Parent.RollBack("")
            Parent.Dispose()
        End Try

        CacheSetting.Clear()
        Assert.Equal(Before, MySetting.SqlGetSetting(Key, "none", MySetting.SettingType.Value))
    End Sub

    <Fact>
    Public Sub ZippedBackupIsRestoredIntoADatabase()
        Dim Value As String = NewValue()
        MySetting.SqlSaveSetting(Key, Value, MySetting.SettingType.Value)
        Dim Folder As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        Dim ZipFolder As String = IO.Path.Combine(Folder, "zip")
        IO.Directory.CreateDirectory(ZipFolder)
        Dim Restored As New MyConnection(CustomCommand.R_DefaultConnection.ComputerName, CustomCommand.R_DefaultConnection.ServerName,
                                         "BelroroRestoreTest", 15, True, False, False, 0, 0)
        Try
            ' The backup file is written into its own folder, and that whole folder is zipped, so
            ' Restore is given an archive.
            Assert.True(New BelroroBackup(CustomCommand.R_DefaultConnection).AutoBackup(IO.Path.Combine(ZipFolder, "test.MBK.Bak")))
            Dim Zip As String = IO.Path.Combine(Folder, "test.zip")
            IO.Compression.ZipFile.CreateFromDirectory(ZipFolder, Zip)

            ' Restore loads the archive into the new database, and reading the setting through
            ' that connection shows the saved row came across.
            Assert.True(New BelroroRestore(Restored).Restore(Zip, True))
            Dim Cmd As New CustomCommand("stpGetdatabasesetting", Restored)
            Cmd.Parameters("keyname", LCase(Key), "userid", 0)
            Cmd.Parameter("Keyvalue", "", 4000, ParameterDirection.Output)
            Cmd.Execute()
            Assert.Equal(Value, CStr(Cmd.Parameter("keyvalue")))
            Cmd.Dispose()
        Finally
            ' The data file's path is read before detaching, because SQL Server keeps the file
            ' open while the database is attached and it can only be deleted afterwards.
            Dim DataFile As String = Restored.PhyisicalName
            BelroroSqlSetting.DetachDB(Restored.ServerName, Restored.DatabaseName)
            IO.File.Delete(DataFile)
            IO.Directory.Delete(Folder, True)
        End Try
    End Sub

    <Fact>
    Public Sub ProgramErrorNumberReachesTheCaller()
        Dim Cmd As New CustomCommand("RaiseProgramError")
        Try
            Cmd.Parameters("Number", 50202)
            ' Assert.Throws fails unless exactly a SqlException is raised, and its Number must
            ' equal the 50202 passed to the procedure.
            Dim ex As SqlException = Assert.Throws(Of SqlException)(Sub() Cmd.Execute())
            Assert.Equal(50202, ex.Number)
        Finally
            Cmd.Dispose()
        End Try
    End Sub
End Class
