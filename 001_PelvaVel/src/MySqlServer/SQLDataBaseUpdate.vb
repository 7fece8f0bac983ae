' Applies numbered SQL script files from one folder to the database of a given connection by
' running each through the sqlcmd tool and reading back what it prints. Update and AutoUpdate
' share the same scan: file names that read as a positive number are sorted numerically and run in
' that order through RunSql. Update interprets script-printed "ERROR:" markers with
' CheckCustomResault, classifies the remaining output with CheckResault and reports to the user.
' AutoUpdate only advances a progress bar and returns the non-empty outputs as ScriptResault
' items.
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports PelvaVel.MyObjects

Namespace MySqlServer
Public Class SQLDataBaseUpdate
    Dim CurCnn As MyConnection
    ''' <summary>
    ''' Folder holding the numbered scripts; the constructor gives it a trailing backslash so RunSql
    ''' can append the file name directly.
    ''' </summary>
    Dim ScrPath As String

    ''' <summary>
    ''' One script's name and sqlcmd output for Update's log; ErrorType stays Nothing unless
    ''' CheckResault marks it WARNING or ERROR.
    ''' </summary>
    Private Class ScriptRunningResault

        Private _Resault As String
        Private _ScriptName As String
        Private _ErrorType As String

        Public Const WarningValue As String = "WARNING"
        Public Const ErrorValue As String = "ERROR"


        Public ReadOnly Property ScriptName() As String
            Get
                Return _ScriptName
            End Get
        End Property

        Public ReadOnly Property Resault() As String
            Get
                Return _Resault
            End Get
        End Property

        Public Property ErrorType() As String
            Get
                Return _ErrorType
            End Get
            Set(ByVal value As String)
                _ErrorType = value
            End Set
        End Property

        Sub New(ByVal ScriptName As String, ByVal Resault As String)
            _ScriptName = ScriptName
            _Resault = Resault
        End Sub
    End Class

#Region "Constructor"
    Sub New(ByVal CrCnn As MyConnection, ByVal ScriptPath As String)
        CurCnn = CrCnn
        ScrPath = ScriptPath
        If Not ScrPath.EndsWith("\") Then ScrPath &= "\"

    End Sub
#End Region

    Public Function Update() As Boolean
        Dim SR As New Collection

        Dim Files() As String = IO.Directory.GetFiles(ScrPath, "*.sql")

        ' One slot per .sql file; for an empty folder GetUpperBound is -1, giving an empty array.
        ' Names that are not a positive number leave their slot at 0, so after sorting they come
        ' first and the i > 0 test skips them. Numbers must fit a Short.
        Dim no(Files.GetUpperBound(0)) As Short

        Dim k As Short = 0
        For Each FN As String In Files
            ' Val reads the leading digits, so "12.sql" gives 12; sorting numbers runs "2.sql"
            ' before "10.sql", which a text sort of names would not.
            If Val(IO.Path.GetFileNameWithoutExtension(FN)) > 0 Then no(k) = Val(IO.Path.GetFileNameWithoutExtension(FN))
            k += 1
        Next
        Array.Sort(no)

        If no.Length = 0 Then Return True

        Dim s As Integer = 0
        For Each i As Integer In no
            If i > 0 Then
                Dim CurFile As String = i.ToString & ".sql"


                Dim r As String = RunSql(ScrPath, CurFile)

                ' Runs before the output is judged: it can stop the whole update by throwing, and
                ' a confirmed warning becomes "", so that script is counted but not logged.
                CheckCustomResault(r)

                ' Counts every script run, including failed ones; both messages report this count.
                s += 1
                If r <> "" And Not r.ToLower.StartsWith("script ignored") Then
                    Dim curRes As New ScriptRunningResault(CurFile, r)
                    CheckResault(curRes)


                    SR.Add(curRes)

                End If
            End If
        Next
        ' Any collected output, even one CheckResault left unclassified, selects the message about
        ' errors and opens the log.
        If SR.Count > 0 Then
            MyMsgBox(String.Format(My.Resources.MsgUploadSuccessforScriptsButSomeErrors, s.ToString), MsgBoxStyle.OkOnly, "", Nothing, "")
            SqlUpdateLog.CustomShow(SR)
        Else
            MyMsgBox(String.Format(My.Resources.MsgUploadSuccessforScripts, s.ToString), MsgBoxStyle.OkOnly, "", Nothing, "")
        End If
        Return True
    End Function

    Private Function RunSql(
    ByVal Path As String,
    ByVal FileScript As String) As String
        Dim CurDir As String = IO.Directory.GetCurrentDirectory
        If Not CurDir.EndsWith("\") Then CurDir &= "\"
        Dim CurFile = CurDir & "\resault"
        ' -o sends output to CurFile, -S and -d take server and database from the connection, -i
        ' names the script; paths are quoted so spaces survive. With no -U, sqlcmd logs in with
        ' Windows authentication.
        Dim InterfaceStr As String = "-t15  -l15   -o " & """" & CurFile & """" & " -S " & """" & CurCnn.ComputerServer() & """" & " -i " & """" & Path & FileScript & """" & " -d " & """" & CurCnn.DatabaseName & """" & " -t 600"

        Dim StartInf As New ProcessStartInfo("sqlcmd.exe")
        StartInf.Arguments = InterfaceStr
        StartInf.UseShellExecute = True

        StartInf.WindowStyle = ProcessWindowStyle.Hidden
        Dim Pr As Process = Process.Start(StartInf)

        ' Spins until sqlcmd exits so the output file is complete before it is read.
        While Not Pr.HasExited
        End While
        Pr.Dispose()
        ' Every script writes the same output file, so it is read here before the next RunSql
        ' overwrites it.
        Dim Resault As String = IO.File.ReadAllText(CurFile, System.Text.Encoding.Default).Trim
        Return Resault
    End Function

    ''' <summary>
    '''     If the command is ended whit a not important error , Its will be ignored (for example running "Create table if exist" command 
    '''     gets an error witch loses , just meand table is exists and no need to create or change it)
    ''' </summary>
    ''' <param name="R"></param>
    ''' <remarks></remarks>
    Private Sub CheckResault(ByVal R As ScriptRunningResault)
        ' Order matters: specific message numbers are tested before the generic "msg, level,
        ' state" pattern, which would otherwise mark them only WARNING. Matches for 2705, 2714 and
        ' 2627 keep ErrorType Nothing.
        If R.Resault.ToLower.Contains("msg 2705, level 16, state") Then
        ElseIf R.Resault.ToLower.Contains("msg 2714, level 16, state") Then
            'table already exists
            Exit Sub
        ElseIf R.Resault.ToLower.Contains("msg 2627, level 14, state") Then
            ' violation of Unique 
            Exit Sub
        ElseIf R.Resault.ToLower.Contains("msg 17142, level 14, state") Then
            R.ErrorType = ScriptRunningResault.ErrorValue
        ElseIf R.Resault.ToLower.Contains("msg 4060, level 11, state") Then
            'database does not exist
            R.ErrorType = ScriptRunningResault.ErrorValue

        ElseIf R.Resault.ToLower.Contains("msg 18456, level 14, state") Then
            'login failed
            R.ErrorType = ScriptRunningResault.ErrorValue

        ElseIf R.Resault.ToLower.Contains("hresult 0xffffffff, level 16, state") Then
            'connection failed
            R.ErrorType = ScriptRunningResault.ErrorValue

        ElseIf R.Resault.ToLower.Contains("hresult 0x274d, level 16, state") Then
            'connection failed
            R.ErrorType = ScriptRunningResault.ErrorValue

        ElseIf R.Resault.ToLower.Contains("timeout expired") Then
            'connection failed
            R.ErrorType = ScriptRunningResault.ErrorValue

        ElseIf R.Resault.ToLower.Contains("msg ") _
            And R.Resault.ToLower.Contains(", level ") _
            And R.Resault.ToLower.Contains(", state ") Then
            R.ErrorType = ScriptRunningResault.WarningValue
        ElseIf R.Resault.ToLower.StartsWith("sqlcmd:") Then
            ' sqlcmd's own failures start with "sqlcmd:" rather than a Msg line.
            R.ErrorType = ScriptRunningResault.ErrorValue
        End If

    End Sub
#Region "CheckCustomResault"
    ''' <summary>
    ''' Reads markers a script prints itself. For "ERROR:WARNING Column missing" the user sees "
    ''' Column missing"; No, the default button, throws NullException and stops Update, Yes clears
    ''' Res. "ERROR:CRITICAL..." always throws. Being ByRef, Res loses its "ERROR:" prefix even when
    ''' neither word follows.
    ''' </summary>
    Private Sub CheckCustomResault(ByRef Res As String)
        If Res.StartsWith("ERROR:") Then
            Res = Res.Remove(0, "ERROR:".Length)
            If Res.StartsWith("CRITICAL") Then
                Res = Res.Remove(0, "CRITICAL".Length)
                Throw New CustomException(Res)
            ElseIf Res.StartsWith("WARNING") Then
                Res = Res.Remove(0, "WARNING".Length)
                If MyMsgBox(Res, MsgBoxStyle.YesNo Or MsgBoxStyle.Information Or MsgBoxStyle.DefaultButton2, "", Nothing, "") = MsgBoxResult.No Then
                    Throw New NullException
                Else
                    Res = ""
                End If
            End If
        End If
    End Sub
#End Region
    ''' <summary>
    ''' Same scan and order as Update without prompts or classification; pb gains one per script
    ''' run, so its Maximum must cover the positive-numbered scripts or setting Value throws.
    ''' </summary>
    Public Function AutoUpdate(ByRef pb As ProgressBar) As Collection
        Dim SR As New Collection

        Dim Files() As String = IO.Directory.GetFiles(ScrPath, "*.sql")

        Dim no(Files.GetUpperBound(0)) As Short

        Dim k As Short = 0
        For Each FN As String In Files
            If Val(IO.Path.GetFileNameWithoutExtension(FN)) > 0 Then no(k) = Val(IO.Path.GetFileNameWithoutExtension(FN))
            k += 1
        Next
        Array.Sort(no)

        If no.Length = 0 Then Return SR

        Dim s As Integer = 0
        For Each i As Integer In no
            If i > 0 Then
                Dim CurFile As String = i.ToString & ".sql"


                Dim r As String = RunSql(ScrPath, CurFile)

                pb.Value += 1
                s += 1
                ' Output containing "rows affected" also counts as success here, and "ERROR:"
                ' markers are returned as printed.
                If r <> "" And Not r.ToLower.StartsWith("script ignored") And Not r.Contains("rows affected") Then
                    Dim curRes As New ScriptResault(CurFile, r)
                    SR.Add(curRes)
                End If
            End If
        Next
        Return SR


    End Function

End Class
''' <summary>
''' Public counterpart of ScriptRunningResault returned by AutoUpdate; nothing here sets its
''' ErrorType.
''' </summary>
Public Class ScriptResault

    Private _Resault As String
    Private _ScriptName As String
    Private _ErrorType As String

    Public Const WarningValue As String = "WARNING"
    Public Const ErrorValue As String = "ERROR"


    Public ReadOnly Property ScriptName() As String
        Get
            Return _ScriptName
        End Get
    End Property

    Public ReadOnly Property Resault() As String
        Get
            Return _Resault
        End Get
    End Property

    Public Property ErrorType() As String
        Get
            Return _ErrorType
        End Get
        Set(ByVal value As String)
            _ErrorType = value
        End Set
    End Property

    Sub New(ByVal ScriptName As String, ByVal Resault As String)
        _ScriptName = ScriptName
        _Resault = Resault
    End Sub
End Class
End Namespace
