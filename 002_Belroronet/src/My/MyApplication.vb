' Drives the application's startup. It picks the UI language from a file beside the program and
' wires library hooks, then either runs command-line maintenance switches and ends the process, or
' goes through the interactive login. In maintenance mode the arguments are split on "/" into
' key=value pairs, and the server and catalog switches are saved as the default connection. Each
' pair is then passed to DoCommand, which maps a key to a restore, database update, layout import
' or export, or settings action. The login path loops until it has a working connection and a
' successful LoginForm result, checking the license lock and the database version on each pass.
Option Compare Text
Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports System.IO
Imports PelvaVel
Imports PelvaVel.MyMsg
Imports PelvaVel.MySqlServer
Imports PelvaVel.myTools
Imports DevExpress.XtraLayout.Customization
Imports PelvaVel.MyObjects
Imports PelvaVel.PackageUpdatesform

Namespace My
    Partial Class MyApplication
        ''' <summary>
        ''' Set to True only in the Successful branch of Login. Login's Finally block reads it to
        ''' decide whether a software lock session must be logged out.
        ''' </summary>
        Public successLogIn As Boolean = False
        ''' <summary>
        ''' Set to True by CheckUniLock when the database-backed software lock is active. Every exit
        ''' path that ends the process checks it so that SoftwareLockCls.LogOut is called first.
        ''' </summary>
        Public softwareLock As Boolean = False
        ''' <summary>
        ''' بعدااز لود وسایل برنامه نوشته شده و ازادی ریز بر صدازده میشود
        ''' </summary>
        ''' <param name="sender"></param>
        ''' <param name="e"></param>
        ''' <remarks></remarks>


#Region "Code For Startup"
        ''' <summary>
        ''' The culture is changed before StartUpInit, so every resource string shown during startup
        ''' and login is read under the chosen UI culture.
        ''' </summary>
        Private Sub MyApplication_Startup(sender As Object, e As ApplicationServices.StartupEventArgs) Handles Me.Startup
            GC.Collect()
            Changecustomculture()
            StartUpInit()
        End Sub
        ''' <summary>
        ''' Returns the trimmed text after the first element that begins with Key, or Nothing if
        ''' none does. StartsWith here is case-sensitive, which is why InitializeProgram lowercases
        ''' the arguments and passes lowercase keys. Example: the element "sqlserver=pc1\mssqlserver
        ''' " with key "sqlserver=" gives "pc1\mssqlserver".
        ''' </summary>
        Private Function FindInArray(Ary() As String, Key As String) As String
            For Each i In Ary
                If i.StartsWith(Key) Then
                    Return Trim(Right(i, Len(i) - Len(Key)))
                End If
            Next
            Return Nothing
        End Function

        ''' <summary>
        ''' Runs one maintenance switch. Key is the lowercase text before "=" and Param is the text
        ''' after it, or Nothing. Keys that match no Case, such as "sqlserver" or the empty first
        ''' element, do nothing. Most cases skip their work when Param is Nothing and show any
        ''' exception in the error box, so one failing switch does not stop the later ones.
        ''' </summary>
        Sub DoCommand(Key As String, Optional Param As String = Nothing)
            Select Case Key
                Case "firsttime"
                    DefaultConnection.SuspendUser = False
                    DataBaseSetting.CreateAccounts()
                    UserLoginManager.CreateDefaultUsersAndGroups()
                Case "miladidate"
                    DefaultConnection.SuspendUser = True
                    MySetting.SqlSaveSetting("Style.miladidate", Param, MySetting.SettingType.Common)
                Case "login"
                    Try
                        ' The connection is built and tested before MakeDatabaseUser runs. A
                        ' failed test only shows a message.
                        Dim myCnn As MySqlServer.MyConnection = BelroroSqlSetting.GetDefaultConnection(False)
                        If myCnn.TestConectivity = MySqlServer.MyConnection.ConectionConectivityEnum.Ok Then
                            If myCnn Is Nothing Then
                                Exit Sub
                            End If
                            BelroroSqlSetting.MakeDatabaseUser(myCnn, False, True)
                        Else
                            MyErrorMsgBox(My.Resources.CnnTestNotSuccess, Nothing, "")

                        End If
                    Catch ex As Exception
                        MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
                    End Try
                Case "convert6to7"
                    Try
                        ' Any exception from the conversion form is reported here instead of
                        ' reaching the Finally in StartUpInit, which ends the process.
                        My.Forms.ConvMainForm.CustomShow()
                    Catch ex As Exception
                        MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
                    End Try
                Case "irankhodro"
                    DefaultConnection.SuspendUser = False
                    Try
                        If Param IsNot Nothing Then
                            ConvMainForm.IranKhodroGoods(Param)
                        End If
                    Catch ex As UserCanceledException

                    Catch ex As Exception
                        MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
                    End Try
                Case "restore"
                    ' Restore uses its own connection object with SuspendUser set, rather than
                    ' DefaultConnection.
                    Dim myCnn As MySqlServer.MyConnection = BelroroSqlSetting.GetDefaultConnection(False)
                    myCnn.SuspendUser = True

                    If myCnn.TestConectivity = MySqlServer.MyConnection.ConectionConectivityEnum.Ok Then
                        If Param IsNot Nothing Then

                            ' A path was given, so the user must confirm. DefaultButton2 makes No
                            ' the default answer, and only Yes starts the restore with that backup
                            ' path.
                            If MyMsgBox(My.Resources.RestoreAsk, MsgBoxStyle.YesNo _
                                             Or MsgBoxStyle.Critical _
                                             Or MsgBoxStyle.DefaultButton2, "", Nothing, "") = MsgBoxResult.Yes Then
                                MouseCursor.MouseWait(Nothing)
                                RestoreForm.CustomShow(myCnn, Param)
                            End If
                        Else
                            ' With no path, the restore form opens so the user can choose the
                            ' backup.
                            RestoreForm.CustomShow(myCnn)
                        End If
                    Else
                        MyMsgBox(My.Resources.CnnTestNotSuccess, MsgBoxStyle.OkOnly, "", Nothing, "")
                    End If
                Case "update"
                    Try
                        DefaultConnection.SuspendUser = True
                        If Param IsNot Nothing Then
                            ' The Boolean result is ignored here. The package cases below use it
                            ' to decide whether layouts and filters are applied.
                            Update(Param)
                        End If
                    Catch ex As Exception
                        MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
                    End Try
                Case "replacelayouts"
                    DefaultConnection.SuspendUser = True
                    Try
                        If Param IsNot Nothing Then
                            ' The three flags passed to GridLayout.UpdateGridLays, UpdatePrintLays
                            ' and UpdateFilters follow one pattern. The "add" switches pass (True,
                            ' False, False), the "addnew" and "packagenew" switches pass (False,
                            ' True, False), and the "replace" switches and "package" pass (False,
                            ' False, True).
                            PackageUpdatesform.GridLayout.UpdateGridLays(Param, DefaultConnection, False, False, True)
                        End If
                    Catch ex As Exception
                        MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
                    End Try
                Case "replaceprintlayouts"
                    DefaultConnection.SuspendUser = True
                    Try
                        If Param IsNot Nothing Then
                            PackageUpdatesform.GridLayout.UpdatePrintLays(Param, DefaultConnection, False, False, True)
                        End If
                    Catch ex As Exception
                        MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
                    End Try
                Case "addprintlayouts"
                    DefaultConnection.SuspendUser = True
                    Try
                        If Param IsNot Nothing Then
                            PackageUpdatesform.GridLayout.UpdatePrintLays(Param, DefaultConnection, True, False, False)
                        End If
                    Catch ex As Exception
                        MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
                    End Try
                Case "addlayouts"
                    DefaultConnection.SuspendUser = True
                    Try
                        If Param IsNot Nothing Then
                            PackageUpdatesform.GridLayout.UpdateGridLays(Param, DefaultConnection, True, False, False)
                        End If
                    Catch ex As Exception
                        MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
                    End Try
                Case "addnewprintlayouts"
                    DefaultConnection.SuspendUser = True
                    Try
                        If Param IsNot Nothing Then
                            PackageUpdatesform.GridLayout.UpdatePrintLays(Param, DefaultConnection, False, True, False)
                        End If
                    Catch ex As Exception
                        MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
                    End Try
                Case "addnewlayouts"
                    DefaultConnection.SuspendUser = True
                    Try
                        If Param IsNot Nothing Then
                            PackageUpdatesform.GridLayout.UpdateGridLays(Param, DefaultConnection, False, True, False)
                        End If
                    Catch ex As Exception
                        MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
                    End Try
                Case "addfilter"
                    DefaultConnection.SuspendUser = True
                    Try
                        If Param IsNot Nothing Then
                            PackageUpdatesform.GridLayout.UpdateFilters(Param, DefaultConnection, True, False, False)
                        End If
                    Catch ex As Exception
                        MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
                    End Try
                Case "replacefilter"
                    DefaultConnection.SuspendUser = True
                    Try
                        If Param IsNot Nothing Then
                            PackageUpdatesform.GridLayout.UpdateFilters(Param, DefaultConnection, False, False, True)
                        End If
                    Catch ex As Exception
                        MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
                    End Try
                Case "package"
                    DefaultConnection.SuspendUser = True
                    Try
                        If Param IsNot Nothing Then
                            ' Layouts, print layouts and filters are applied only when the
                            ' database update returns True. If the update fails, the database
                            ' keeps its old layout set.
                            If Update(Param) Then
                                PackageUpdatesform.GridLayout.UpdateGridLays(Param, DefaultConnection, False, False, True)
                                PackageUpdatesform.GridLayout.UpdatePrintLays(Param, DefaultConnection, False, False, True)
                                PackageUpdatesform.GridLayout.UpdateFilters(Param, DefaultConnection, False, False, True)
                            End If

                        End If
                    Catch ex As Exception
                        MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
                    End Try
                Case "uploadfiles"
                    DefaultConnection.SuspendUser = True
                    Try
                        If Param IsNot Nothing Then
                            UpLoad(Param)
                        End If
                    Catch ex As Exception
                        MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
                    End Try
                Case "package+"
                    DefaultConnection.SuspendUser = True
                    Try
                        If Param IsNot Nothing Then
                            ' Same as "package", but the add flag pattern (True, False, False) is
                            ' used for all three imports.
                            If Update(Param) Then
                                PackageUpdatesform.GridLayout.UpdateGridLays(Param, DefaultConnection, True, False, False)
                                PackageUpdatesform.GridLayout.UpdatePrintLays(Param, DefaultConnection, True, False, False)
                                PackageUpdatesform.GridLayout.UpdateFilters(Param, DefaultConnection, True, False, False)
                            End If
                        End If
                    Catch ex As Exception
                        MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
                    End Try
                Case "packagenew"
                    DefaultConnection.SuspendUser = True
                    Try
                        If Param IsNot Nothing Then
                            If Update(Param) Then
                                PackageUpdatesform.GridLayout.UpdateGridLays(Param, DefaultConnection, False, True, False)
                                PackageUpdatesform.GridLayout.UpdatePrintLays(Param, DefaultConnection, False, True, False)
                                PackageUpdatesform.GridLayout.UpdateFilters(Param, DefaultConnection, False, True, False)
                            End If
                        End If
                    Catch ex As Exception
                        MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
                    End Try
                Case "setting"
                    Try
                        ' Opens the settings dialog modally and disposes it once it closes.
                        Dim frm As New SettingsForm
                        frm.ShowDialog()
                        frm.Dispose()
                    Catch ex As Exception
                        MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
                    End Try
            End Select
        End Sub
#End Region
        ''' <summary>
        ''' Builds a culture from the language file, but copies the number and date formats from the
        ''' current UI culture, so only texts change language. Only CurrentUICulture is replaced,
        ''' not CurrentCulture. The culture is also stored in Culcure before the site URL is set
        ''' from it.
        ''' </summary>
        Private Sub changecustomculture()
            Dim custom As String = checkcultureincommandline()
            Dim currentculture As Globalization.CultureInfo = System.Threading.Thread.CurrentThread.CurrentUICulture
            Dim newcultureinfo As New Globalization.CultureInfo(custom)
            newcultureinfo.NumberFormat = currentculture.NumberFormat
            newcultureinfo.DateTimeFormat = currentculture.DateTimeFormat
            System.Threading.Thread.CurrentThread.CurrentUICulture = newcultureinfo
            Culcure = newcultureinfo
            SetWebSiteUrl()
        End Sub
        ''' <summary>
        ''' Despite the name, this reads Language.inf in the program folder and not the command
        ''' line. A missing file is created containing "1". The codes map as 0 to "en", 1 to "fa"
        ''' and 2 to "ar", and anything else gives "fa". Example: a file holding "2" sets
        ''' LangInfFile to 2 and returns "ar". Any exception, such as non-numeric text, sets
        ''' LangInfFile to 1 and returns "fa".
        ''' </summary>
        Private Function checkcultureincommandline() As String
            Try
                If Not File.Exists(IOTools.AppCurrentDir() & "Language.inf") Then
                    Dim t As IO.FileStream = File.Create(IOTools.AppCurrentDir() & "Language.inf")
                    t.Dispose()
                    File.WriteAllText(IOTools.AppCurrentDir() & "Language.inf", "1")
                End If
                ' The file text goes through DataTools.NullFilter with 1 as the fallback argument
                ' before it is converted to an integer.
                Dim lang As Integer = Convert.ToInt32(DataTools.NullFilter(File.ReadAllText(IOTools.AppCurrentDir() & "Language.inf"), 1))
                LangInfFile = lang
                Select Case lang
                    Case 1
                        Return "fa"
                    Case 0
                        Return "en"
                    Case 2
                        Return "ar"
                    Case Else
                        Return "fa"
                End Select
            Catch ex As Exception
                LangInfFile = 1
                Return "fa"
            End Try
        End Function
        Private Function getKey(S As String) As String
            If S.Contains("=") Then
                Return Trim(S.Split("=")(0))
            Else
                Return Trim(S)
            End If
        End Function
        ''' <summary>
        ''' Returns Nothing when there is no "=", which DoCommand treats as a missing parameter.
        ''' Otherwise it returns the trimmed text between the first and second "=". Example:
        ''' "restore=d:\b.bak" gives "d:\b.bak".
        ''' </summary>
        Private Function getParam(S As String) As String
            If S.Contains("=") Then
                Return Trim(S.Split("=")(1))
            Else
                Return Nothing
            End If
        End Function
        Private Sub InitializeProgram()
            ' The help text closes the splash and lists the switches, then parsing continues with
            ' the same arguments.
            If Environment.CommandLine.Contains("/?") Then
                My.Forms.StarterSplash.Close()
                MsgBox(vbNewLine & "sqlserver=<Name of sql server instance Ex.(/SqlServer=Pc1\MSSqlServer) >" & vbNewLine & _
                       "CatalogName=<A name which you can specify database Ex.(/CatalogName=Hesab) >" & vbNewLine & _
                       "FirstTime=<For first time of use you must choose this switch>" & vbNewLine & _
                       "Login=<For make connection to database specialy after restore database>" & vbNewLine & _
                       "AddLayouts=<Path of new layouts to add Ex. (/layouts=c:\AddLayouts)>" & vbNewLine & _
                       "ReplaceLayouts=<Path of new layouts to replace Ex. (/layouts=c:\ReplaceLayouts)>" & vbNewLine & _
                       "AddPrintLayouts=<Path of new print layouts to add Ex. (/layouts=c:\AddPrintLayouts)>" & vbNewLine & _
                       "ReplacePrintLayouts=<Path of new print layouts to replace Ex. (/layouts=c:\ReplacePrintLayouts)>" & vbNewLine & _
                       "addfilter=<Path of newlayout filters to add Ex. (/addfilter=c:\FiltersDir)>" & vbNewLine & _
                       "UpLoadFiles=<Path of directory for upload all layouts and filters Ex. (/UpLoadFiles=c:\UpLoadFilesDir)>" & vbNewLine & _
                       "Update=<Path of new updates file Ex. (/Update=c:\update)>" & vbNewLine & _
                       "Detach=<Detach database from sql server>" & vbNewLine & _
                       "IranKhodro=<Iran khodr data file path (Special for IranKhodro agents)>" & vbNewLine & _
                       "Restore=<Restore data base if path and bakcup file exist , will be restored automatically>" & vbNewLine & _
                       "Package=<Update , ReplaceLayouts , ReplacePrintLayouts,Update>" & vbNewLine & _
                       "Package+=<Update , AddLayouts , AddPrintLayouts,Update>" & vbNewLine & _
                       "Setting=<Setting form>" & vbNewLine & _
                       "MiladiDate=True | False" & vbNewLine)
            End If
            ' Example: arguments "/SqlServer=Pc1\MSSqlServer /CatalogName=Hesab" become
            ' "/sqlserver=pc1\mssqlserver /catalogname=hesab". Splitting on "/" gives an empty
            ' first element, "sqlserver=pc1\mssqlserver " and "catalogname=hesab". The parameter
            ' values are lowercased too, and any "/" inside a value starts a new element.
            Dim Args() As String = LCase(String.Join(" ", My.Application.CommandLineArgs)).Split("/")
            Dim SqlServerName As String = FindInArray(Args, "sqlserver=")
            Dim DataBaseName As String = FindInArray(Args, "catalogname=")
            Dim dataBasePath As String = FindInArray(Args, "datapath=")

            Try
                ' An attach needs all three switches. It receives only the part of the server name
                ' after "\".
                If dataBasePath IsNot Nothing And DataBaseName IsNot Nothing And SqlServerName IsNot Nothing Then
                    BelroroSqlSetting.AttachDataBastToBelroro(SqlServerName.Split("\")(1), DataBaseName, dataBasePath)
                End If
                ' The server switch must have the form computer\instance. Without a "\", the index
                ' (1) throws, the error is shown and the process ends. The new connection string
                ' is saved as the default before AppVar.SetConnection runs below.
                If SqlServerName IsNot Nothing And DataBaseName IsNot Nothing Then
                    Dim Cnn As New MyConnection(SqlServerName.Split("\")(0), _
                                                SqlServerName.Split("\")(1), _
                                                DataBaseName, 30, False, False, False, 30, 0)
                    BelroroSqlSetting.SaveAsDefaultCnnString(Cnn.CnnStringDisplay)
                End If
            Catch ex As Exception
                MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
                End
            End Try

            AppVar.SetConnection()

            ' Every element is passed through, including the connection switches, which DoCommand
            ' ignores. Commands run in the order they were typed.
            For Each i As String In Args
                DoCommand(getKey(i), getParam(i))
            Next

        End Sub

#Region "UpLoad methods"
        ''' <summary>
        ''' Exports every grid layout, print layout and filter from the database into one folder.
        ''' Each file name is the layout or filter name plus an extension that holds a three-digit
        ''' id. Grid layouts use ".NNN", print layouts ".pNNN" and filters ".fNNN". Example: a grid
        ''' layout "Sales" with fkid 7 is written as "Sales.007".
        ''' </summary>
        Private Sub UpLoad(Path As String)
            If Not Path.EndsWith("\") Then
                Path &= "\"
            End If

            Dim CC As MySqlServer.CustomCommand
            Dim dt As DataTable
            ' All three exports share one Try. A failure shows the error and stops the remaining
            ' exports, and the success message appears only when all three finish.
            Try
                CC = New MySqlServer.CustomCommand("[GetAllGridLayouts]", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
                dt = FillAndDispose(CC)
                For Each r As DataRow In dt.Rows
                    LayoutManagerForm.ExportLayoutToFile(r("id"), Path & r("LayoutName") & "." & Format(r("fkid"), "000"), r("fkid"))
                Next
                CC = New MySqlServer.CustomCommand("[GetAllPrintLayouts]", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
                dt = FillAndDispose(CC)
                For Each r As DataRow In dt.Rows
                    PrintLayoutManagerForm.ExportPrintLayoutToFile(r("id"), Path & r("LayoutName") & ".p" & Format(r("fkid"), "000"), r("fkid"))
                Next
                CC = New MySqlServer.CustomCommand("[GetAllFilterLayouts]", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
                dt = FillAndDispose(CC)
                For Each r As DataRow In dt.Rows
                    Dim f As New GridFilter.Filter(r("DisplayText"), r("SysCode"))
                    GridFilter.ExportFilterToFile(f, Path & r("DisplayText") & ".f" & Format(r("LayoutId"), "000"))
                Next
                MyMsgBox(My.Resources.SuccecfulAction, MsgBoxStyle.OkOnly, "", Nothing, "")
            Catch ex As Exception
                MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
            End Try
        End Sub

        ''' <summary>
        ''' Returns the filled table and disposes the command even when Fill throws, so each
        ''' stored-procedure call above needs no cleanup of its own.
        ''' </summary>
        Private Function FillAndDispose(CC As MySqlServer.CustomCommand) As DataTable
            Try
                Return CC.Fill
            Finally
                CC.Dispose()
            End Try
        End Function
#End Region

#Region "Update methods"

        Private Sub oldUpdate(Path As String)
            If Not Path.EndsWith("\") Then
                Path &= "\"
            End If
            Dim Files() As String = Directory.GetFiles(Path, "*.sql")

            Dim NumberInArray(Files.GetUpperBound(0)) As Int16

            Dim toExcute As Boolean = False
            Dim index As Int16 = 0

            For Each s In Files
                If Val(IO.Path.GetFileNameWithoutExtension(s)) > 0 Then
                    NumberInArray(index) = Val(IO.Path.GetFileNameWithoutExtension(s))
                End If
                index += 1
            Next

            Array.Sort(NumberInArray)
            Dim BatFile As String = "@echo off" & vbNewLine
            BatFile &= "@echo off" & vbNewLine
            BatFile &= "Echo Press any key to update . . ." & vbNewLine
            BatFile &= "pause >temp" & vbNewLine
            For Each i As Integer In NumberInArray
                If i > 0 Then
                    Dim SqlFileName As String = i.ToString & ".sql"
                    BatFile &= "echo _" & vbNewLine
                    BatFile &= "echo " & SqlFileName & vbNewLine
                    BatFile &= "sqlcmd.exe "
                    BatFile &= " -S " & DefaultConnection.ComputerServer()
                    BatFile &= " -i """ & Path & SqlFileName & """ -d " & DefaultConnection.DatabaseName & vbNewLine
                    toExcute = True
                End If
            Next
            BatFile &= "@Echo Press any key to finish . . ." & vbNewLine
            BatFile &= "pause >temp" & vbNewLine
            If toExcute Then
                Dim f As New StreamWriter("TempInstall.bat", False)
                f.Write(BatFile)
                f.Dispose()
                Dim p As Process = Process.Start("TempInstall.bat")
                Do Until p.HasExited

                Loop
            End If
        End Sub
        ''' <summary>
        ''' Runs SQLDataBaseUpdate on the default connection against the given path. Its Boolean
        ''' result gates the layout steps of the package switches.
        ''' </summary>
        Private Function Update(Path As String) As Boolean
            Dim SqlDbUp As New SQLDataBaseUpdate(DefaultConnection, Path)
            Return SqlDbUp.Update
        End Function
#End Region
        ''' <summary>
        ''' Chooses the license source. A non-zero software lock id means the database-backed lock
        ''' is used and softwareLock is set. Otherwise the hardware key is logged in and read.
        ''' Exceptions are logged and their message is kept in msg, which is shown only for the
        ''' NotFound and IsSuspend states.
        ''' </summary>
        Public Sub CheckUniLock()
            lockinfo = New LockCls
            Dim msg = ""
            Dim logger As NLog.Logger = NLog.LogManager.GetCurrentClassLogger()

            Try
                logger.Info("before software lock")
                Dim cls As New SoftwareLockCls
                If cls.Info.Id <> 0 Then 'software lock is active
                    softwareLock = True
                    logger.Info("before fill lock")
                    lockinfo.FillFromDataBase(cls, False, True)
                    logger.Info("after fill lock")
                Else
                    BelroroUniKey.LogIn()
                    lockinfo.FillFromLock(False, True)
                End If
                logger.Info("After check lock info")
            Catch ex As Exception
                logger.Error(ex.Message)
                msg = ex.Message
            End Try

            Select Case lockinfo.ConnectionStatus

                Case LockCls.LockConnectionStatus.NotFound
                    ' On the first opening of the application a missing lock shows no message.
                    If Not IsFirstTimeAppOpen Then
                        MyErrorMsgBox(My.Resources.LockNotFoundAndDemoWillRunMsg, msg, "")
                    End If

                ' Successfull and any other state shown in no Case pass silently.
                Case LockCls.LockConnectionStatus.ExpiredCounter
                    MyErrorMsgBox(My.Resources.ExpireCounterMSG, Nothing, "")
                Case LockCls.LockConnectionStatus.ExpiredDate
                    MyErrorMsgBox(My.Resources.LockDateExpired, Nothing, "")
                Case LockCls.LockConnectionStatus.IsSuspend
                    MyErrorMsgBox(My.Resources.Lock_SoftWareLockIsSuspendErr, msg, "")

            End Select
        End Sub
        ''' <summary>
        ''' The outer loop repeats until LoginForm reports Successful, and each pass reconnects and
        ''' repeats every check. The inner loop retries until the default connection tests Ok.
        ''' Exceptions raised after the connection test are shown and the outer loop runs again.
        ''' </summary>
        Public Sub Login()
            Dim connectionChanged As Boolean = True
            Try
                Do
                    Do
                        AppVar.SetConnection()
                        If AppVar.DefaultConnection.TestConectivity <> MySqlServer.MyConnection.ConectionConectivityEnum.Ok Then

                            ' Critical Or OkCancel Or YesNo is 16 Or 1 Or 4 = 21, and the low bits
                            ' 5 are the RetryCancel button set. Retry, or Yes in the next
                            ' question, loops back to rebuild the connection. Any other answer
                            ' ends the process.
                            If MyMsgBox(My.Resources.ConnectionErrorMsg, MsgBoxStyle.Critical _
                                        Or MsgBoxStyle.OkCancel _
                                        Or MsgBoxStyle.YesNo, "", Nothing, "") = MsgBoxResult.Retry Then

                            ElseIf MyMsgBox(My.Resources.SelectAnotherDatabaseMsg, MsgBoxStyle.Question _
                                     Or MsgBoxStyle.YesNo _
                                     Or MsgBoxStyle.DefaultButton2, "", Nothing, "") = MsgBoxResult.Yes Then

                            Else
                                End
                            End If
                        Else
                            Exit Do
                        End If
                    Loop
                    ' The order matters. The lock network file is written before the lock check
                    ' reads the key, and the version check can end the process before any user
                    ' logs in.
                    AppVar.GetFirstTimeAppOpenConfig()
                    SetLockNetworkSetting()
                    CheckUniLock()
                    CheckProgVerAndDataBaseVer()
                    AppVar.SetDateVars()
                    UserLoginManager.ReadDefaultUsersAndGroups()
                    Try
                        ' Cancel or error ends the process. When the software lock is active, it
                        ' is logged out first because End leaves the loop at once.
                        Select Case LoginForm.FirstLogin
                            Case LoginForm.LoginResault.Canceled, LoginForm.LoginResault.Errors
                                If softwareLock Then
                                    SoftwareLockCls.LogOut()
                                End If
                                End
                            Case LoginForm.LoginResault.RequestToChangeDB

                                ' Opens the connection selector seeded with the current
                                ' connection. The outer loop then runs again, so
                                ' AppVar.SetConnection and all checks are repeated.
                                Dim lastCnn As MySqlServer.MyConnection = AppVar.DefaultConnection
                                Dim selectedCnn As MySqlServer.MyConnection = BelroroSqlSetting.NewConnectionSetting(lastCnn)
                                If selectedCnn IsNot Nothing Then
                                    If Not Object.ReferenceEquals(lastCnn, selectedCnn) Then
                                        If lastCnn Is Nothing OrElse lastCnn.ComputerName <> selectedCnn.ComputerName Then
                                            connectionChanged = True
                                        Else
                                            connectionChanged = False
                                        End If

                                    End If
                                End If

                            Case LoginForm.LoginResault.Successful
                                ' Pools are cleared right after a successful login, before the
                                ' login is logged and the policy table is filled.
                                MySqlServer.CustomCommand.ClearAllPools()
                                LogCls.AddUserLogin()
                                UserLoginManager.FillPolicyTable()
                                successLogIn = True
                                ' The activation message appears only when a key was reached but
                                ' is not yet activated.
                                If lockinfo.Status = LockCls.LockStatus.UnActive _
                                    And lockinfo.ConnectionStatus = LockCls.LockConnectionStatus.Successfull Then
                                    ActivationMessageForm.ShowFrom()
                                End If
                                CompareDBDateToLockDate()
                                Exit Do
                        End Select

                    Catch ex As Exception
                        MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
                    End Try
                Loop
            Finally
                ' This covers exits by exception, so a software lock session opened in
                ' CheckUniLock is not left logged in when no user got in.
                If softwareLock And Not successLogIn Then
                    SoftwareLockCls.LogOut()
                End If
            End Try
        End Sub
        ''' <summary>
        ''' Rewrites NetUniKey.ini in the startup folder on every pass of the Login loop, before
        ''' CheckUniLock runs. The server address comes from ServerName(), and the port and timeout
        ''' come from the user settings. Any failure is ignored, leaving whatever file was there
        ''' before.
        ''' </summary>
        Private Sub SetLockNetworkSetting()
            Try
                Dim isClientComputer As Boolean = ISClient()
                Dim writer As New StreamWriter(System.Windows.Forms.Application.StartupPath + "\NetUniKey.ini", False)
                writer.WriteLine("[Header]")
                writer.WriteLine("FileType =NetUniKey.ini")
                writer.WriteLine("FileVersion  =1")
                writer.WriteLine("")
                writer.WriteLine("[General]")
                writer.WriteLine("WorkingMode  =3")
                writer.WriteLine("AccessMode =2")
                writer.WriteLine("")
                writer.WriteLine("[ServerSetting]")
                writer.WriteLine("SearchingMode  =0")
                writer.WriteLine("ServerIP =" + ServerName())
                writer.WriteLine("Port =" + My.Settings.LockNetPort)
                writer.WriteLine("TimeOut  =" + My.Settings.LockNetTimeOut)
                writer.WriteLine("AutoStart =1")

                writer.Close()
            Catch ex As Exception
                ex = Nothing
            End Try
        End Sub
        ''' <summary>
        ''' Must run first in StartUpInit. It hands the library the connection credentials, the
        ''' parameter and settings-change handlers, and the default message box title that later
        ''' calls depend on.
        ''' </summary>
        Private Sub InitializeDllVariables()
            MySqlServer.MyConnection.R_ConnectionUserPass = BelroroSqlSetting.mehruserpass

            ' These are AddHandler calls on shared events, so calling this method twice would
            ' attach each handler twice.
            AddHandler MySqlServer.CustomCommand.R_GetParameters, AddressOf objectsComunication.GetParameters
            AddHandler ProgramSetting.UserSettingChaged, AddressOf objectsComunication.ProgramSettingMonitor_UserSettingChaged
            AddHandler ProgramSetting.CommonSettingChanged, AddressOf objectsComunication.ProgramSettingMonitor_CommonSettingChanged
            MyMsg.R_DefaultTitle = My.Resources.DefaultTitle
        End Sub
        Private Sub StartUpInit()
            InitializeDllVariables()
            ' The system start-up user stays current during initialization and maintenance
            ' switches. ProgramLogin later replaces it with the admin start-up user.
            CurrentUser = UsermanagerCls.Users.SystemStartUpUser
            DevExpress.UserSkins.BonusSkins.Register()

            DevExpress.XtraEditors.WindowsFormsSettings.ForceGDIPlusPaint()

            ' Any "/" in the switches puts the program in maintenance mode (the program path is left out:
            ' on Linux it holds "/" too). The Finally always ends the process, so ProgramLogin is never reached in this mode.
            If String.Join(" ", My.Application.CommandLineArgs).Contains("/") Then
                Try
                    InitializeProgram()
                Catch ex As Exception
                    MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
                Finally
                    End
                End Try
            End If
            ProgramLogin()

        End Sub
        ''' <summary>
        ''' Runs the interactive login and then loads accounts, the financial year, and common and
        ''' then user settings, in that order. Any exception shows the error and ends the process,
        ''' so the main form only opens after all these steps succeed.
        ''' </summary>
        Public Sub ProgramLogin()

            Try
                CurrentUser = UsermanagerCls.Users.AdminStartUpUser
                Login()
                SetAccounts()
                GetFinancialYearInfo()

                ProgramSetting.LoadCommonSetting()
                ProgramSetting.LoadUserSetting()
            Catch ex As Exception
                MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
                End
            End Try


        End Sub
        Private Sub MyApplication_StartupNextInstance(sender As Object, e As ApplicationServices.StartupNextInstanceEventArgs) Handles Me.StartupNextInstance
            ' An OK result is MsgBoxResult.Ok, which is 1, so CBool gives True and the running
            ' instance is brought to the front after the user closes the notice.
            e.BringToForeground = CBool(MyMsgBox(My.Resources.AnotherInstanceStarting, MsgBoxStyle.OkOnly, "", Nothing, ""))
        End Sub

        ''' <summary>
        ''' Shows the error and sets ExitApplication, so the application closes after any unhandled
        ''' exception.
        ''' </summary>
        Private Sub MyApplication_UnhandledException(sender As Object, e As ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
            MyErrorMsgBox(My.Resources.UnhandledException, e.Exception.Message, PublicTools.EmailErrMsg(e.Exception, System.Reflection.MethodBase.GetCurrentMethod(), ""))
            e.ExitApplication = True
        End Sub


        ''' <summary>
        ''' Compares program and database versions without their last component, so builds that
        ''' differ only in revision pass silently. On a mismatch, No is the default answer. Yes
        ''' continues, and No logs out any software lock and ends the process.
        ''' </summary>
        Private Sub CheckProgVerAndDataBaseVer()
            Dim progVer As String = My.Application.Info.Version.ToString
            Dim DBVer As String = DatabaseVersion()
            Dim SmalProgVer As String = GetSmalVer(progVer)
            Dim SmallDBVer As String = GetSmalVer(DBVer)
            If SmalProgVer <> SmallDBVer Then
                If MyMsgBox(My.Resources.DataverDifferFromProgVerWarning _
                            , MsgBoxStyle.YesNo _
                            Or MsgBoxStyle.DefaultButton2 _
                            Or MsgBoxStyle.Critical, "Program Ver : " + progVer + vbNewLine + "Database Ver : " + DBVer, Nothing, "") = MsgBoxResult.Yes Then
                Else
                    If softwareLock Then
                        SoftwareLockCls.LogOut()
                    End If
                    End
                End If
            End If
        End Sub
        Private Function GetSmalVer(Ver As String) As String
            Dim V() As String = Ver.Split(".")
            GetSmalVer = ""
            Try
                For index As Integer = 0 To V.Length - 2
                    GetSmalVer &= Val(V(index)).ToString & "."
                Next
            Catch ex As Exception

            End Try
        End Function


    End Class


End Namespace
