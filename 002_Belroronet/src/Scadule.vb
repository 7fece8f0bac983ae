Public Class Scadule
    Public DateS As String
    Public TimeS As DateTime
    Public Comment As String
    Public SysCode As Integer
    Public DocCode As Integer = 0
    Public Title As String
    Public PersonACC As Integer = 0
    Public GoodSysCode As Integer = 0
    Public RecevieUserID As Integer
    Public FinishSysDate As DateTime = Now()
    Public FinishShamsiDate As String
    Public FinishUserId As Integer
    Public SenderUserId As Integer
    Public Finished As Boolean = False
    Public IsForward As Boolean = False
    Public SendUser, RecevieUser, PersonName, GoodName As String
    Public SysDate As DateTime
    Public ShamsiSysDate As String
    Private WithEvents ScaduleTimer As Timer

    ''' <summary>
    ''' The event is Shared, so one handler receives the due alerts of every instance.
    ''' </summary>
    Public Shared Event OnTime(ByVal Sender As Scadule)

    'Constructore
    Public Sub New(ByVal _DateS As String, ByVal _TimeS As DateTime, ByVal _Comment As String, ByVal _SysCode As Integer)
        DateS = _DateS
        Comment = _Comment
        TimeS = _TimeS
        SysCode = _SysCode
    End Sub
    Public Sub New()

    End Sub
    Public Sub New(ByVal SysCode As Integer)
        Dim cmd As New MySqlServer.CustomCommand("[STPGetScadule]")
        cmd.Parameters("@SysCode", SysCode)
        If cmd.Read Then
            Me.DateS = cmd.Field("dates")
            Me.Comment = cmd.Field("Comment", "")
            Me.TimeS = cmd.Field("TimeS")
            Me.Title = cmd.Field("Title")
            Me.PersonName = cmd.Field("PersonName")
            Me.GoodName = cmd.Field("GoodName")
            Me.SendUser = cmd.Field("SendName")
            Me.RecevieUser = cmd.Field("RecevieName")
            Me.FinishUserId = cmd.Field("FinishUserId")
            Me.FinishShamsiDate = cmd.Field("FinishShamsiDate")
            ' A missing finish date becomes the current time.
            Me.FinishSysDate = myTools.NullFilter(cmd.Field("FinishSysDate"), Now)
            Me.RecevieUserID = cmd.Field("ReceiveUserID")
            Me.SenderUserId = cmd.Field("UserID")
            Me.PersonACC = cmd.Field("FK_PersonID")
            Me.GoodSysCode = cmd.Field("FK_GoodSysCode")
            Me.ShamsiSysDate = cmd.Field("ShamsiSysDate")
            Me.SysDate = cmd.Field("SysDate")
            Me.Finished = cmd.Field("Finished")
            Me.DocCode = cmd.Field("DocCode")
            Me.SysCode = SysCode
        Else
            ' The command is disposed before throwing, because the later Dispose is skipped.
            cmd.Dispose()
            Throw New MyObjects.CustomException(My.Resources.ScaduleNotFoundMsg)
        End If
        cmd.Dispose()
    End Sub
    Public Sub Save()
        Dim cmd As New MySqlServer.CustomCommand("[STPSaveScadule]")
        cmd.Parameters("@Comment", Comment, "@TimeS", Me.TimeS, "@DateS", Me.DateS, "@UserID", AppVar.CurrentUser.UID, _
                       "@DocCode", DocCode, "@Title", Title, "Finished", Finished, "@SysDate", Now, "@ShamsiSysDate", AppVar.TodayDate, "@FK_PersonID", PersonACC, "@FK_GoodSysCode", GoodSysCode, "@ReceiveUserID", RecevieUserID, _
                       "@FinishSysDate", FinishSysDate, "@FinishShamsiDate", FinishShamsiDate, "@FinishUserId", FinishUserId, "IsForward", Me.IsForward)
        ' SysCode is both sent and read back, so after Save the object holds the key the procedure
        ' returned.
        cmd.Parameter("@SysCode", SysCode, ParameterDirection.InputOutput)
        cmd.Execute()
        SysCode = cmd.Parameter("@SysCode")
        cmd.Dispose()
    End Sub
    Public Sub Delete()
        Dim cmd As New MySqlServer.CustomCommand("[STPDeleteScadule]")
        cmd.Parameters("@SysCode", SysCode)
        cmd.Execute()
        cmd.Dispose()
    End Sub

    Public Sub Dispose()
        StopS()
    End Sub
    Public Sub Start()
        Try
            ' The due moment is the date in DateS plus only the time-of-day part of TimeS; the
            ' date part of TimeS is ignored.
            Dim dt As DateTime = LocalSets.MYDate.CCDate(DateS).Add(TimeS.TimeOfDay)
            Dim Remaining As TimeSpan = dt.Subtract(Now)
            Dim msCount As Long = 0
            ' An overdue reminder fires after 60000 ms (one minute) instead of at once. When less
            ' than a day overdue, Days is 0 but the other parts are negative, so the check below
            ' also falls back to 60000.
            If Remaining.Days < 0 Then
                If msCount <= 0 Then msCount = 60000
            Else
                ' Example: 1 day, 2 h, 30 min left gives ((1*24+2)*3600+30*60+0)*1000 = 95,400,000
                ' ms. Milliseconds are dropped.
                msCount = ((Remaining.Days * 24 + Remaining.Hours) * 3600 + Remaining.Minutes * 60 + Remaining.Seconds) * 1000L
                If msCount <= 0 Then msCount = 60000
            End If
            ScaduleTimer = New Timer
            ' Interval is an Integer, so anything over 2,147,483,647 ms (about 24.8 days) fails in
            ' conversion and ends in the Catch below.
            ScaduleTimer.Interval = msCount
            ScaduleTimer.Start()
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, My.Resources.ScaduleLoadErrMsg & vbCrLf & "<<" & Comment & ">>")
        End Try
    End Sub
    Public Sub StopS()
        If ScaduleTimer IsNot Nothing Then
            ScaduleTimer.Stop()
        End If
    End Sub
    Private Sub ScaduleTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ScaduleTimer.Tick
        Try
            ' The timer is stopped first so each reminder raises OnTime once; a Windows Forms
            ' timer would otherwise keep ticking.
            StopS()
            RaiseEvent OnTime(Me)
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub

    Public Sub SetViwed()
        ' Reminders without a positive SysCode are skipped.
        If SysCode > 0 Then
            Dim cmd As New MySqlServer.CustomCommand("[STPSetViewedScadule]")
            cmd.Parameters("@SysCode", SysCode)
            cmd.Execute()
            cmd.Dispose()
        End If
    End Sub

    Public Shared Function List() As Scadule()
        Dim a() As Scadule
        Try
            Dim cmd As New MySqlServer.CustomCommand("[STPListScadule]")
            cmd.Parameters("@userId", 0, "@Finished", 0, "@NotViwed", False, "@MaxDate", PelvaVel.LocalSets.MYDate.AddToDate(AppVar.TodayDate, 1), "@ReceiveUserID", AppVar.CurrentUser.UID, "@All", 0)
            Dim tbl As DataTable = cmd.Fill
            ' Returns Nothing, not an empty array, when nothing is due or loading fails. Callers
            ' must check for it.
            If tbl.Rows.Count = 0 Then Return Nothing
            ReDim a(tbl.Rows.Count - 1)
            For c As Integer = 0 To tbl.Rows.Count - 1
                Dim row As DataRow = tbl.Rows(c)
                ' Only date, time, comment and key are filled; load by SysCode for the rest.
                a(c) = New Scadule(row("dates"), row("times"), row("comment"), row("syscode"))
            Next c
            cmd.Dispose()
            Return a
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, My.Resources.ScaduleLoadErrMsg)
            Return Nothing
        End Try
    End Function

    Public Function CommentCircuit() As String
        Try
            CommentCircuit = ""
            Dim cmd As New MySqlServer.CustomCommand("[STPListScaduleCircuit]")
            cmd.Parameters("@SysCode", SysCode)
            Dim tbl As DataTable = cmd.Fill
            For Each row As DataRow In tbl.Rows
                ' One block per forwarding step, closed by a dashed line. With no rows the result
                ' is "", but Nothing on error.
                CommentCircuit = CommentCircuit + My.Resources.SenderTXT + row("Sender") + "   " + My.Resources.ReceverTXT + row("Recever") + "   " + My.Resources.DoneDate + row("ShamsiSysDate") + "  " + My.Resources.FollowDate + myTools.NullFilter(row("FollowShamsiDate"), "") + vbCrLf
                CommentCircuit = CommentCircuit + myTools.NullFilter(row("Comment"), "") + vbCrLf
                CommentCircuit &= "-----------------------------------" & vbCrLf
            Next
            cmd.Dispose()
            Return CommentCircuit
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, My.Resources.ScaduleLoadErrMsg)
            Return Nothing
        End Try
    End Function

    Public Shared Function NotViewCountScd() As Integer
        Dim cmd As New MySqlServer.CustomCommand("select ISNULL(count(*),0) from ScaduleTbl where Viwed=0 and ReceiveUserID=@ReceiveUserID", Nothing, CommandType.Text)
        cmd.Parameters("@ReceiveUserID", AppVar.CurrentUser.UID)
        Try
            Dim RImaged As Integer = cmd.ExecuteScalar
            cmd.Dispose()
            Return RImaged
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, My.Resources.ScaduleLoadErrMsg)
            ' A failed count reads as zero unread.
            Return 0
        Finally
            cmd.Dispose()
        End Try
    End Function

End Class
