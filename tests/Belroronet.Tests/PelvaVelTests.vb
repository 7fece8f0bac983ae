Imports PelvaVel
Imports PelvaVel.LocalSets
Imports PelvaVel.MySqlServer
Imports PelvaVel.MyObjects
Imports PelvaVel.myTools

''' <summary>
''' The PelvaVel library's date and value rules that the program's jobs rest on: every voucher,
''' invoice and cheque stores its date as Shamsi text and converts it with MYDate; rows read from
''' the database go through NullFilter.
''' </summary>
Public Class PelvaVelTests

    <Fact>
    Public Sub ShamsiAndMiladiDatesConvertBothWays()
        ' The date a form's designer stores for its date box: 1397/08/17 is 8 November 2018.
        Assert.Equal("1397/08/17", MYDate.MiladiToShamsi(New Date(2018, 11, 8)))
        Assert.Equal(New Date(2018, 11, 8), MYDate.ShamsiToMiladi("1397/08/17"))
        Assert.Equal(New Date(2024, 3, 20), MYDate.CCDate("1403/01/01"))
        Assert.Equal("1397/08/07", MYDate.ConvertToDBDate("1397/8/7"))
        Assert.Equal("پنجشنبه", MYDate.DateString(New Date(2018, 11, 8), MYDate.DateStringType.DayName))
    End Sub

    <Fact>
    Public Sub AddToDateCrossesMonthAndYearEnds()
        ' Cheque series and due dates step over month and year ends; 1402 has a 29-day Esfand,
        ' 1403 a 30-day one.
        Assert.Equal("1403/01/01", MYDate.AddToDate("1402/12/29", 1))
        Assert.Equal("1403/12/30", MYDate.AddToDate("1403/12/29", 1))
        Assert.Equal("1397/09/17", MYDate.AddToDate("1397/08/17", 30))
        Assert.Equal(30, MYDate.DifferentDate(MYDate.CCDate("1397/08/17"), MYDate.CCDate("1397/09/17")))
    End Sub

    <Fact>
    Public Sub IsitShamsiDateStopsValidationOnABadDate()
        ' The voucher lists call it for every cheque row and rely on the exception.
        Assert.True(MYDate.IsitShamsiDate("1403/12/30"))
        Assert.Throws(Of CustomException)(Function() MYDate.IsitShamsiDate("1402/12/30"))
        Assert.Throws(Of CustomException)(Function() MYDate.IsitShamsiDate("1402/13/01"))
        Assert.Throws(Of CustomException)(Function() MYDate.IsitShamsiDate(""))
        Assert.Throws(Of CustomException)(Function() MYDate.IsitShamsiDate("", True))
    End Sub

    <Fact>
    Public Sub LayoutListsComeFromTheLayoutCacheUntilItIsCleared()
        ' A grid's print layouts are read once and kept in CacheLays under "PrintLay" & id; the list
        ' is sorted by name, and each caller gets a copy it may take rows out of.
        Dim Cached As New DataTable
        Cached.Columns.Add("id", GetType(Integer))
        Cached.Columns.Add("LayoutName", GetType(String))
        Cached.Columns.Add("canpolicy", GetType(Boolean))
        Cached.Rows.Add(1, "Invoice", False)
        Cached.Rows.Add(2, "Cheque", True)
        PelvaVel.CacheLays.SetDataTable(PelvaVel.CacheLays.PrintLay & 9001, Cached)

        Dim Sorted As DataTable = PelvaVel.PackageUpdatesform.GridLayout.PrintLayoutsList(9001)
        Assert.Equal("Cheque", Sorted.Rows(0)("LayoutName"))
        Sorted.Rows.RemoveAt(0)
        Dim AsStored As DataTable = PelvaVel.PackageUpdatesform.GridLayout.PrintLayoutsList(9001, True)
        Assert.Equal(2, AsStored.Rows.Count)
        Assert.Equal("Invoice", AsStored.Rows(0)("LayoutName"))

        PelvaVel.CacheLays.Remove(PelvaVel.CacheLays.PrintLay & 9001)
        Assert.Null(PelvaVel.CacheLays.GetDataTable(PelvaVel.CacheLays.PrintLay & 9001))
    End Sub

    <Fact>
    Public Sub NewDatabaseFormMakesTheNewDatabaseFromTheEmptyOneInTheDataFolder()
        ' The empty database and its log file lie in the server's data folder, so the form asks for no
        ' file: it attaches them under the new name, restores the backup, runs DataTransfer's scripts
        ' and makes the new database the default connection. Boxes are closed as they open.
        Belroro.net.AppVar.SetConnection()
        Dim Cnn As MyConnection = Belroro.net.AppVar.DefaultConnection
        Dim Name As String = "newdb" & Guid.NewGuid.ToString("N").Substring(0, 8)
        Dim Data As String = IO.Path.GetDirectoryName(Cnn.PhyisicalName)
        Dim Scripts As String = IO.Path.Combine(Data, "DataTransfer")
        Dim Backup As String = IO.Path.Combine(IO.Path.GetTempPath(), Name & ".mbk.bak")
        Dim Settings() As String = MySetting.GetAllLocalSettingLines
        Dim Tick As New Windows.Forms.Timer With {.Interval = 300}
        AddHandler Tick.Tick, Sub()
                                  For Each F As Windows.Forms.Form In Windows.Forms.Application.OpenForms.Cast(Of Windows.Forms.Form).ToList
                                      If TypeOf F IsNot NewDatabaseForm And F.Visible Then
                                          F.Close()
                                      ElseIf TypeOf F Is NewDatabaseForm And F.Tag Is Nothing Then
                                          Dim Ctl = Function(N As String) F.GetType.GetProperty(N, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(F)
                                          F.Tag = Name
                                          Ctl("DatabaseNameBox").EditValue = Name
                                          Ctl("BackupPath").EditValue = Backup
                                          F.BeginInvoke(Sub()
                                                            Ctl("OkBtn").PerformClick()
                                                            F.Close()
                                                        End Sub)
                                      End If
                                  Next
                              End Sub
        Try
            Call New BelroroBackup(Cnn).AutoBackup(Backup)
            IO.Directory.CreateDirectory(Scripts)
            IO.File.WriteAllText(IO.Path.Combine(Scripts, "1.sql"), "CREATE TABLE NewPeriodNote (ID int)" & vbCrLf & "GO" & vbCrLf)
            Tick.Start()
            Call New NewDatabaseForm().CustomShow(Cnn, Nothing)

            Dim NewCnn As New MyConnection(Cnn.ComputerName, Cnn.ServerName, Name)
            Using Cmd As New CustomCommand("SELECT COUNT(*) FROM NewPeriodNote", NewCnn, CommandType.Text)
                Assert.Equal(0, CInt(Cmd.ExecuteScalar()))
            End Using
            Assert.Contains("Initial Catalog=" & Name & ";", MySetting.GetAllLocalSettingLines.First(Function(L) L.StartsWith("0*/cnnstring00/*")))
            BelroroSqlSetting.DetachDB(Cnn.ServerName, Name)
        Finally
            Tick.Dispose()
            MySetting.SaveAllLocalSettingLines(Settings)
            IO.Directory.Delete(Scripts, True)
            Array.ForEach(IO.Directory.GetFiles(Data, "*" & Name & "*"), AddressOf IO.File.Delete)
            IO.File.Delete(Backup)
        End Try
    End Sub

    <Fact>
    Public Sub NullFilterReplacesOnlyMissingValues()
        Assert.Equal(0, DataTools.NullFilter(DBNull.Value, 0))
        Assert.Equal("", DataTools.NullFilter(Nothing, ""))
        Assert.Equal(0, DataTools.NullFilter("", 0))
        Assert.Equal(False, DataTools.NullFilter(False, True))
        Assert.Equal(7, DataTools.NullFilter(7, 0))
        ' A cleared lookup read without a replacement counts as 0.
        Assert.Equal(0, CInt(DataTools.NullFilter(Nothing)))
    End Sub

End Class
