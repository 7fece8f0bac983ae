Imports System.Net
Imports System.Net.Sockets
Imports PelvaVel.MySqlServer

''' <summary>
''' Fills the drop-down lists of the connection forms: the computers that run SQL Server, the
''' instances of a computer (both asked from the SQL Server Browser service, UDP port 1434) and the
''' databases of an instance. A filled list keeps its items until its Tag is set back to Nothing.
''' </summary>
Public Module SqlEnginesInfo
    Private Const BrowserPort As Integer = 1434
    Private Const WaitMilliseconds As Integer = 1500

    ''' <summary>
    ''' The answers of the SQL Server Browser: one "ServerName;PC;InstanceName;SQL;…;;" text per
    ''' instance, read into (computer, instance) pairs.
    ''' </summary>
    Private Function AskBrowser(ByVal Host As String, ByVal Request As Byte) As List(Of String())
        Dim Result As New List(Of String())
        Using U As New UdpClient()
            U.EnableBroadcast = True
            U.Client.ReceiveTimeout = WaitMilliseconds
            If Host Is Nothing Then
                U.Send({Request}, 1, New IPEndPoint(IPAddress.Broadcast, BrowserPort))
            Else
                U.Send({Request}, 1, If(Host = "." Or Host = "", "localhost", Host), BrowserPort)
            End If
            Dim Until As Date = Now.AddMilliseconds(WaitMilliseconds)
            Do While Now < Until
                Dim From As New IPEndPoint(IPAddress.Any, 0)
                Dim Answer As Byte()
                Try
                    Answer = U.Receive(From)
                Catch ex As SocketException
                    Exit Do
                End Try
                If Answer.Length <= 3 Then Continue Do
                ' Byte 0 is 0x05, bytes 1-2 the length, then the text.
                Dim Reply As String = System.Text.Encoding.ASCII.GetString(Answer, 3, Answer.Length - 3)
                For Each Instance As String In Reply.Split(New String() {";;"}, StringSplitOptions.RemoveEmptyEntries)
                    Dim Parts As String() = Instance.Split(";"c)
                    Dim Computer As String = "", Name As String = ""
                    For I As Integer = 0 To Parts.Length - 2 Step 2
                        If Parts(I).Equals("ServerName", StringComparison.OrdinalIgnoreCase) Then Computer = Parts(I + 1)
                        If Parts(I).Equals("InstanceName", StringComparison.OrdinalIgnoreCase) Then Name = Parts(I + 1)
                    Next
                    If Computer <> "" Then Result.Add({Computer, Name})
                Next
                If Host IsNot Nothing Then Exit Do
            Loop
        End Using
        Return Result
    End Function

    Private Sub SetItems(ByVal Box As ComboBox, ByVal Items As IEnumerable(Of String))
        Dim Text As String = Box.Text
        Box.Items.Clear()
        For Each Item As String In Items.Distinct(StringComparer.OrdinalIgnoreCase)
            Box.Items.Add(Item)
        Next
        Box.Text = Text
        Box.Tag = True
    End Sub

    ''' <summary>
    ''' The computers of the network that answer as SQL Server hosts, this computer (".") first.
    ''' </summary>
    Public Sub FillComputers(ByVal Box As Object)
        Dim B As ComboBox = Box
        If B.Tag IsNot Nothing Then Exit Sub
        Dim Names As New List(Of String) From {"."}
        Try
            Names.AddRange(AskBrowser(Nothing, 2).Select(Function(X) X(0)))
        Catch ex As Exception
        End Try
        SetItems(B, Names)
    End Sub

    ''' <summary>
    ''' The instance names of one computer; ShowError shows why they could not be read.
    ''' </summary>
    Public Sub FillServers(ByVal ComputerName As String, ByVal Box As Object, ByVal ShowError As Boolean)
        Dim B As ComboBox = Box
        If B.Tag IsNot Nothing Then Exit Sub
        Try
            SetItems(B, AskBrowser(If(ComputerName, "").Trim, 3).Select(Function(X) X(1)))
        Catch ex As Exception
            If ShowError Then MyMsg.MyErrorMsgBox(ex, "", False, "")
        End Try
    End Sub

    ''' <summary>
    ''' The databases of ComputerName\ServerName, read through the program's login.
    ''' </summary>
    Public Sub FillDatabases(ByVal ComputerName As String, ByVal ServerName As String, ByVal Box As Object, ByVal ShowError As Boolean)
        Dim B As ComboBox = Box
        If B.Tag IsNot Nothing Then Exit Sub
        Dim Cmd As New CustomCommand("SELECT name FROM sys.databases ORDER BY name", New MyConnection(ComputerName, ServerName, "master"), CommandType.Text)
        Try
            SetItems(B, From R As DataRow In Cmd.Fill().Rows Select CStr(R("name")))
        Catch ex As Exception
            If ShowError Then MyMsg.MyErrorMsgBox(ex, "", False, "")
        Finally
            Cmd.Dispose()
        End Try
    End Sub
End Module
