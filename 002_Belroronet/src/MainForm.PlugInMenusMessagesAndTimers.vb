' Builds the main window's plugin menus and handles its window commands, status-bar messages and
' timed background jobs. Plugin objects are created and stored in lists. MakeSubMenus and
' MakeSubMenus_01 turn each collection item into a menu entry whose Tag holds that item, so a
' click calls the item's own click method. AppTimer's Elapsed event drives both SetClock, which
' updates the clock and starts the scheduled backup and shop-sync workers, and SendAutoSMS;
' SchaduleTimer drives the reminder count. Option Compare Text makes the = and <> string tests
' below, such as the time-of-day match, compare as text without regard to case.
Option Compare Text
Imports System.ComponentModel
Imports System.Runtime.InteropServices
Imports System.Security.Permissions
Imports Elnotec.Net.PrinterCommand
Imports DevExpress.XtraBars
Imports PelvaVel.MySqlServer
Imports QuaneRel
Imports PelvaVel
Imports Elnotec.net.PluginCommand
Imports System.Threading

Partial Public Class MainForm
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

#Region "محل دکلره شدن رابطهای پلاگین ها)"

#Region "سلسله منوهایی که در پلاگین های نوع پرینتر تعریف شده است "

    Private Sub AddAllPrinterPlugins()
        ' Any failure while creating the printer plugin is discarded, so startup goes on without
        ' it.
        Try
            MakePrinterCommandMenus()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub MakePrinterCommandMenus()

        ' One printer plugin is built with a new settings object and stored in PrinterPlugIns.
        Dim ACom As New Printer(New MySetting)
        PrinterPlugIns.Add(ACom)

    End Sub
    ''' <summary>
    ''' این متد سلسله منوهای موجود یک منو را در داخل یک زیرشاخه قرار می دهد
    ''' </summary>
    Private Sub MakeSubMenus(Menu As System.Windows.Forms.ToolStripMenuItem, C As Collection)
        ' The loop accesses P.Text, P.Image and later Tag.click through late binding, so each item
        ' only needs members with those names. An empty collection still shows the parent menu
        ' with no entries. An error part-way leaves the entries added so far and skips making the
        ' menu visible.
        Try
            For Each P In C
                Dim temp As New CustomMenu
                temp.Text = P.Text
                temp.Image = P.Image
                ' The source item is kept in Tag so that PlugInMenus_Click can reach it from the
                ' sender.
                temp.Tag = P
                AddHandler temp.Click, AddressOf PlugInMenus_Click
                Menu.DropDown.Items.Add(temp)
            Next
            Menu.Visible = True
        Catch ex As Exception

        End Try
    End Sub
    Private Sub PlugInMenus_Click(sender As Object, e As EventArgs)
        Try
            ' Late-bound call into the plugin item stored in Tag; any exception it throws is shown
            ' in the error message box, along with text built by EmailErrMsg for the current
            ' method.
            sender.tag.click()
        Catch ex As Exception
            PelvaVel.MyMsg.MyErrorMsgBox(ex, "", , EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod))
        End Try
    End Sub
#End Region

    Private Sub AddAllPlugins_01()
        Try
            MakeCommandMenus_01()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub MakeCommandMenus_01()

        ' The plugin gets three callbacks, so it builds database commands and shows messages
        ' through this form's own command and message helpers.
        Dim ACom As New Plugin(New MySetting, AddressOf GetNewCmd, AddressOf MyMsgBoxForMenu, AddressOf MyErrorMsgBoxForMenu)
        PlugIns_01.Add(ACom)

    End Sub
    Private Function MyMsgBoxForMenu(ByVal [Message] As String, Optional ByVal Buttons As MsgBoxStyle = MsgBoxStyle.OkOnly, Optional ByVal ExtendedMessage As String = "", Optional ByVal Title As String = Nothing) As MsgBoxResult

        ' Passes the plugin's message request unchanged to the shared message box and returns the
        ' button the user chose.
        Return MyMsg.MyMsgBox(Message, Buttons, ExtendedMessage, Title)

    End Function
    Private Sub MyErrorMsgBoxForMenu(ByVal Err As Exception, Optional ByVal ErrMsg As String = "")

        PelvaVel.MyMsg.MyErrorMsgBox(Err, ErrMsg)

    End Sub
    Private Function GetNewCmd(ByVal cmdstr As String, ByVal cnnstr As String, ByVal CommandType As System.Data.CommandType, ByVal currentcommand As Object, ByVal silentmode As Boolean, clearpool As Boolean) As Object

        ' The connection is resolved from the plugin's connection string and not taken from the
        ' form's default connection.
        Dim cnn As MyConnection = MySqlServer.MyConnection.GetConnectionFromCnnStr(cnnstr)
        ' currentcommand is cast to CustomCommand, so a plugin passing any other non-Nothing
        ' object gets an InvalidCastException. The result is returned as Object for the plugin's
        ' use.
        Return New CustomCommand(cmdstr, cnn, CommandType, CType(currentcommand, CustomCommand), silentmode:=silentmode, clearpool:=clearpool)

    End Function
    ''' <summary>
    ''' این متد سلسله منوهای موجود یک منو را در داخل یک زیرشاخه قرار می دهد
    ''' </summary>
    Private Sub MakeSubMenus_01(Menu As System.Windows.Forms.ToolStripMenuItem, C As Collection)
        Try
            ' Same as MakeSubMenus, but the entries are wired to PlugInMenus_Click_01.
            For Each P In C
                Dim temp As New CustomMenu
                temp.Text = P.Text
                temp.Image = P.Image
                temp.Tag = P
                AddHandler temp.Click, AddressOf PlugInMenus_Click_01
                Menu.DropDown.Items.Add(temp)
            Next
            Menu.Visible = True
        Catch ex As Exception

        End Try
    End Sub
    Private Sub PlugInMenus_Click_01(sender As Object, e As EventArgs)
        Try
            sender.tag.click()
        Catch ex As Exception
            PelvaVel.MyMsg.MyErrorMsgBox(ex, "", , EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod))
        End Try
    End Sub
#End Region

#Region "دستورات ساده که به همه فرم ها تسری پیدا می کند"


    Private Sub SaveM_Click(sender As Object, e As EventArgs)

        Try
            ' Opens the backup form on the default connection, with this form passed in.
            BackupForm.CustomShow(AppVar.DefaultConnection, Me)
        Catch ex As Exception
            PelvaVel.MyMsg.MyErrorMsgBox(ex, "", , EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod))
        End Try

    End Sub
    Private Sub LogOffM_Click(sender As Object, e As EventArgs)

        ' The main window stays hidden while LockLogin runs and is shown again once that call
        ' returns.
        Me.Hide()
        LoginForm.LockLogin()
        Me.Show()

    End Sub
    Private Sub ExitM_Click(sender As Object, e As EventArgs)

        Me.Close()

    End Sub
    Private Sub SaveCurrentFormSettingsM_Click(sender As Object, e As EventArgs)

        Try
            SaveFormSettings()
        Catch ex As Exception
            ' Only the exception's text is passed to the message box here, unlike the other
            ' handlers.
            MyMsg.MyErrorMsgBox(ex.ToString)
        Finally

        End Try

    End Sub
    Private Sub CascateM_Click(sender As Object, e As EventArgs)

        Me.LayoutMdi(MdiLayout.Cascade)

    End Sub
    Private Sub TileHorizentalM_Click(sender As Object, e As EventArgs)

        Me.LayoutMdi(MdiLayout.TileHorizontal)

    End Sub
    Private Sub TileVerticalM_Click(sender As Object, e As EventArgs)

        Me.LayoutMdi(MdiLayout.TileVertical)

    End Sub
    Private Sub CloseAllM_Click(sender As Object, e As EventArgs)

        ' Each MDI child is asked to close in turn.
        For Each ChildForm As Form In Me.MdiChildren
            ChildForm.Close()
        Next

    End Sub


    Sub MaximizeChild(F As Form)

        Try
            ' Get the size of the MDI form client area.
            Dim w As Integer = Me.ClientSize.Width
            Dim h As Integer = Me.ClientSize.Height

            ' Calculate the size remaining after docked controls are laid out.
            Dim top As Integer = 0
            Dim left As Integer = 0
            ' Only visible controls docked to an edge reduce the space. Fill and undocked controls
            ' are skipped. For example, a 1000x700 client area with a 150-high top ribbon, a
            ' 30-high bottom bar and a 200-wide left panel leaves 800x520, and the child gets
            ' bounds (0, 0, 795, 515) after the 5-pixel margin.
            For Each C As Control In Me.Controls
                If C.Visible = True Then
                    Select Case C.Dock
                        Case DockStyle.Top, DockStyle.Bottom
                            h -= C.Height
                        Case DockStyle.Left, DockStyle.Right
                            w -= C.Width
                    End Select
                End If
            Next C

            ' Maximize the form.
            F.Bounds = New Rectangle(left, top, w - 5, h - 5)
        Catch ex As Exception

        End Try

    End Sub

#End Region


#Region "AppTimer,SetMessage,SetDateTime,SetGC, MainForm_FormClosed"


    Private Sub ShowToolBarMessage(Msg As String)

        MessageLBL.Caption = Msg
        MessageLBL.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
        ' Refresh repaints at once, so the message appears even if the UI thread goes straight
        ' into longer work.
        Me.Refresh()

    End Sub
    Private Sub HideToolBarMessage()

        MessageLBL.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        Me.Refresh()

    End Sub
    ''' <summary>
    ''' Only the saving and wait messages are mapped. Any other value leaves the status bar as it
    ''' is.
    ''' </summary>
    Private Sub ShowToolBarPreDefinedMessage(MsgType As ToolBarMessage.MsgEnum)
        Select Case MsgType
            Case ToolBarMessage.MsgEnum.SavingMsg
                ShowToolBarMessage(My.Resources.MsgSaving)
            Case ToolBarMessage.MsgEnum.WaitMsg
                ShowToolBarMessage(My.Resources.MsgWait)
        End Select
    End Sub
    Private Sub ShowSideBarInfoMessage(ByVal Msg As String, Append As Boolean)

        If Append = True Then
            ' Appended text is set off from the previous text by a dashed line.
            Infobox.Text += vbCrLf & "--------" & vbCrLf & Msg
        Else
            Infobox.Text = Msg
        End If
        ' Moving the caret to the end and scrolling keeps the newest message in view.
        Infobox.SelectionStart = Infobox.Text.Length
        Infobox.ScrollToCaret()

    End Sub
    Private Sub SetDateTime()

        AppTimer.Enabled = True
        ' Called directly with Nothing arguments so the clock and scheduled checks run once now,
        ' without waiting for the first timer tick.
        SetClock(Nothing, Nothing)  'زمان را برای نمایش تنظیم مجدد می کند
        ' IIf evaluates both branches, so the local-calendar string is built even when the
        ' Gregorian date is shown. The label gets either the short Gregorian date or the long
        ' local date, followed by a " |" separator.
        TodayLBL.Caption = IIf(LocalSets.MYDate.MiladiDate = True, "Date:" & AppVar.TodayMiladiDate.ToString("d") & " |", "تاریخ :" & LocalSets.MYDate.DateString(AppVar.TodayMiladiDate, LocalSets.MYDate.DateStringType.LongDate) & " |").ToString

    End Sub
    Private Sub SetManualGC()

        ' A System.Timers.Timer resets itself by default, so it fires every 30000 ms (30 seconds)
        ' on a pool thread. The second Collect reclaims objects released by the finalizers that
        ' the wait lets run.
        Dim NewTimer = New System.Timers.Timer(30000)
        AddHandler NewTimer.Elapsed, Sub()

                                         System.GC.Collect()
                                         System.GC.WaitForPendingFinalizers()
                                         System.GC.Collect()

                                     End Sub
        NewTimer.Start()

    End Sub

    Private Sub MainForm_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed

        ' The skin and palette names are saved first, so they are stored even if the exit backup
        ' fails.
        MySetting.SqlSaveSetting("Interface.GridLookAndFeel", DevExpress.LookAndFeel.UserLookAndFeel.Default.SkinName)
        MySetting.SqlSaveSetting("Interface.SvgPaletteName", DevExpress.LookAndFeel.UserLookAndFeel.Default.ActiveSvgPaletteName)

        ' And does not short-circuit, so CheckPolicy runs even when BackupOnExit is off. The
        ' backup form gets the current user's ID and name for its record.
        If ProgramSetting.Program.BackupOnExit = True And CheckPolicy(UsermanagerCls.PolicyEnum.Program_Backup) = True Then

            BackupForm.CustomShow(AppVar.DefaultConnection, Me, AppVar.CurrentUser.UID, AppVar.CurrentUser.UName)

        End If

        ScaduleNotify.Visible = False
        SoftwareLockCls.LogOut()
        ' Application.Exit ends the message loop for every open form, not just this one.
        Application.Exit()

    End Sub
    Private Sub NewUserInit()

        CurrrentUserLBL.Caption = String.Format(My.Resources.CurrentUserTxt, AppVar.CurrentUser.UName & " |")

    End Sub
    Private Sub SetClock(ByVal Sender As Object, ByVal EventArg As Timers.ElapsedEventArgs) Handles AppTimer.Elapsed

        Try
            ' Fired by AppTimer.Elapsed and also once by SetDateTime. Any error in a tick is
            ' discarded so later ticks still run.
            TimeLBL.Caption = String.Format(My.Resources.TimeStr, Format(Date.Now, "t"))

            ' The "HH:mm" string is compared with each configured backup time, so a backup can
            ' start on any tick within that minute. The IsBusy check stops a second run starting
            ' while one is still working, which RunWorkerAsync would reject with an exception.
            Dim CurrentTime As String = Date.Now.ToString("HH:mm")
            If CurrentTime = ProgramSetting.DataBase.FirstBackUpTime And CheckPolicy(UsermanagerCls.PolicyEnum.Program_Backup) = True Then
                If bgwFirstBackUp.IsBusy = False Then bgwFirstBackUp.RunWorkerAsync()
            End If
            If CurrentTime = ProgramSetting.DataBase.SecondBackUpTime And CheckPolicy(UsermanagerCls.PolicyEnum.Program_Backup) = True Then
                If bgwSecondBackUp.IsBusy = False Then bgwSecondBackUp.RunWorkerAsync()
            End If
            ' Shop sync is not tied to a time. It starts on every tick where the policy and
            ' licence feature hold and no sync is already running.
            If CheckPolicy(UsermanagerCls.PolicyEnum.eShop_Setting, False) And AppVar.LockInfo.CheckFeature(LockCls.Feature.eShop) Then
                If bgwEshopAutoSync.IsBusy = False Then bgwEshopAutoSync.RunWorkerAsync()
            End If

        Catch ex As Exception
        End Try

    End Sub

    Private Sub bgwFirstBackUp_DoWork(sender As Object, e As DoWorkEventArgs) Handles bgwFirstBackUp.DoWork

        Dim bk As BelroroBackup = New BelroroBackup(AppVar.DefaultConnection)
        ' The file name uses a one-digit minute format, so 14:05 gives a name ending
        ' "_14-5.MBK.Bak".
        Dim Path As String = ProgramSetting.DataBase.FirstBackUpPath & "\" & Format(Date.Now, "yyyy-MM-dd_HH-m") & ".MBK.Bak"
        ' The log fields are set before the Try, so the log written in Finally has path and user
        ' even when the backup fails.
        bk.Log_Path = Path
        bk.Log_UserID = AppVar.CurrentUser.UID
        bk.Log_UserName = AppVar.CurrentUser.UName


        Try
            ' With no folder configured, no backup is made, but CreateLog still runs. It also runs
            ' without success or message being set when AutoBackup returns False.
            If ProgramSetting.DataBase.FirstBackUpPath <> "" Then
                If IO.Directory.Exists(ProgramSetting.DataBase.FirstBackUpPath) = False Then
                    IO.Directory.CreateDirectory(ProgramSetting.DataBase.FirstBackUpPath)
                End If
                If bk.AutoBackup(Path) = True Then
                    bk.Log_IsSuccess = True
                    bk.Log_Message = My.Resources.BackupDoneSuccess
                End If
            End If
        Catch ex As Exception
            bk.Log_IsSuccess = False
            bk.Log_Message = ex.Message
        Finally
            bk.CreateLog()
        End Try

        Try
            ' Every file in the folder, whether a backup or not, is deleted once its creation age
            ' in whole days exceeds the limit. With a limit of 7, a file 8 days old goes, but one
            ' 7 days and 23 hours old stays. Errors here, including an empty folder setting, are
            ' ignored.
            If ProgramSetting.DataBase.FirstBackUpDelCHK = True Then
                Dim Di As New IO.DirectoryInfo(ProgramSetting.DataBase.FirstBackUpPath)
                Dim FI As IO.FileInfo() = Di.GetFiles
                For Each f As IO.FileInfo In FI
                    If (Now - f.CreationTime).Days > ProgramSetting.DataBase.FirstBackUpDelDay Then
                        f.Delete()
                    End If
                Next
            End If
        Catch ex As Exception
        End Try

    End Sub
    Private Sub bgwSecondBackUp_DoWork(sender As Object, e As DoWorkEventArgs) Handles bgwSecondBackUp.DoWork

        ' Same steps as bgwFirstBackUp_DoWork, using the second backup folder and its cleanup
        ' settings.
        Dim bk As BelroroBackup = New BelroroBackup(AppVar.DefaultConnection)
        Dim Path As String = ProgramSetting.DataBase.SecondBackUpPath & "\" & Format(Date.Now, "yyyy-MM-dd_HH-m") & ".MBK.Bak"
        bk.Log_Path = Path
        bk.Log_UserID = AppVar.CurrentUser.UID
        bk.Log_UserName = AppVar.CurrentUser.UName

        Try
            If ProgramSetting.DataBase.SecondBackUpPath <> "" Then
                If IO.Directory.Exists(ProgramSetting.DataBase.SecondBackUpPath) = False Then
                    IO.Directory.CreateDirectory(ProgramSetting.DataBase.SecondBackUpPath)
                End If
                If bk.AutoBackup(Path) = True Then
                    bk.Log_IsSuccess = True
                    bk.Log_Message = My.Resources.BackupDoneSuccess
                End If
            End If
        Catch ex As Exception

            bk.Log_IsSuccess = False
            bk.Log_Message = ex.Message

        Finally
            bk.CreateLog()
        End Try

        Try
            If ProgramSetting.DataBase.SecondBackUpDelCHK = True Then
                Dim Di As New IO.DirectoryInfo(ProgramSetting.DataBase.SecondBackUpPath)
                Dim FI As IO.FileInfo() = Di.GetFiles
                For Each f As IO.FileInfo In FI
                    If (Now - f.CreationTime).Days > ProgramSetting.DataBase.SecondBackUpDelDay Then
                        f.Delete()
                    End If
                Next
            End If
        Catch ex As Exception
        End Try

    End Sub

#End Region

#Region "مدیریت یادآوری ها"
    Private Sub GetScd(ByVal Sender As Object, ByVal EventArg As Timers.ElapsedEventArgs) Handles SchaduleTimer.Elapsed

        Try
            ' A count above zero shows the button with the count in its caption. Otherwise
            ' OnlyInCustomizing hides it during normal use.
            Dim NotViewScdCount As Integer = Scadule.NotViewCountScd
            If NotViewScdCount > 0 Then
                NewTaskBTN.Visibility = BarItemVisibility.Always
                NewTaskBTN.Caption = String.Format(My.Resources.ScdNotViewTXT, NotViewScdCount)
            Else
                NewTaskBTN.Visibility = BarItemVisibility.OnlyInCustomizing
            End If
        Catch ex As Exception
        End Try

    End Sub


#End Region

#Region " SmsSender "
    ''' <summary>
    ''' A second handler on AppTimer.Elapsed, so it runs on the same ticks as SetClock.
    ''' </summary>
    Private Sub SendAutoSMS(ByVal Sender As Object, ByVal EventArg As Timers.ElapsedEventArgs) Handles AppTimer.Elapsed

        Try
            If ProgramSetting.SMS.CheckAuto = True Then
                ' Hour and minute are matched separately, so the sends run on each tick that falls
                ' within the configured minute. Each schedule runs its current-day pass before its
                ' earlier-date pass.
                If Date.Now.Hour = ProgramSetting.SMS.CheckTime.Hour And Date.Now.Minute = ProgramSetting.SMS.CheckTime.Minute Then
                    SMSsendCls.CheckInCurrentDay()
                    SMSsendCls.ChechkInBeforeCheckDate()
                End If
            End If
            If ProgramSetting.SMS.GhestAuto = True Then
                If Date.Now.Hour = ProgramSetting.SMS.GhestTime.Hour And Date.Now.Minute = ProgramSetting.SMS.GhestTime.Minute Then
                    SMSsendCls.GhestInCurrentDay()
                    SMSsendCls.GhestInBeforeGhestDate()
                End If
            End If

        Catch ex As Exception

        End Try

    End Sub

#End Region

End Class
