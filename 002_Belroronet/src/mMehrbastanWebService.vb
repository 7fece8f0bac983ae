' Sends an invoice to a remote JSON API and stores the QR code it returns. saveQR reads settings
' from SINAMIN.txt beside the executable and fills a Requset with header, command and parameters.
' It serializes the request and sends it only when a reachability probe succeeds. The reply is
' parsed into a Response whose data carries a base64 QR image, which Picture_Helper decodes before
' the image bytes and content are saved with the invoice serial through a stored procedure in one
' transaction. Each early exit (inactive setting, no connection, false status) returns without
' storing anything.
Option Compare Text
Imports System.Data.OleDb
Imports System.IO
Imports Newtonsoft.Json
Imports Belroro.net.InvoiceManagementService
Imports Belroro.net.ListsData
Public Class Picture_Helper

    Public Shared Function ConvertBase64ToImage(base64Image As String) As System.Drawing.Image
        ' Invalid base64 throws FormatException here, before any image work.
        Dim imageBytes As Byte() = Convert.FromBase64String(base64Image)
        Dim ms As New MemoryStream(imageBytes, 0, imageBytes.Length)
        ms.Write(imageBytes, 0, imageBytes.Length)
        ms.Position = 0
        ' The True argument enables embedded color management; the stream is not disposed because
        ' an Image loaded with FromStream needs its stream for as long as the image is used.
        Dim img As System.Drawing.Image = System.Drawing.Image.FromStream(ms, True)
        Return img
    End Function
End Class

Public Class Requset

    Public Sub New()
        ' Creates empty header, parameters and command up front so saveQR can set their fields
        ' without null checks.
        Me.Header = New Header()
        Me.Parameters = New Parameters()
        Me.Command = New Command()
    End Sub

    <JsonProperty("header", NullValueHandling:=NullValueHandling.Ignore)>
    Public Property Header As Header

    <JsonProperty("command", NullValueHandling:=NullValueHandling.Ignore)>
    Public Property Command As Command

    <JsonProperty("parameters", NullValueHandling:=NullValueHandling.Ignore)>
    Public Property Parameters As Parameters

    Public Shared Function FromJson(json As String) As Requset
        Return JsonConvert.DeserializeObject(Of Requset)(json, Converter.Settings)
    End Function
End Class

Public Class Command
    ''' <summary>
    ''' Both fields start as empty strings, so unset names serialize as "" rather than being dropped
    ''' by NullValueHandling.Ignore.
    ''' </summary>
    Private _ClassName As String = ""
    Private _MethodName As String = ""

    <JsonProperty("className", NullValueHandling:=NullValueHandling.Ignore)>
    Public Property ClassName As String
        Get
            Return _ClassName
        End Get
        Set(value As String)
            _ClassName = value
        End Set
    End Property

    <JsonProperty("methodName", NullValueHandling:=NullValueHandling.Ignore)>
    Public Property MethodName As String
        Get
            Return _MethodName
        End Get
        Set(value As String)
            _MethodName = value
        End Set
    End Property
End Class

Public Class Header
    Private _ApiKey As String = ""

    <JsonProperty("apiKey", NullValueHandling:=NullValueHandling.Ignore)>
    Public Property ApiKey As String
        Get
            Return _ApiKey
        End Get
        Set(value As String)
            _ApiKey = value
        End Set
    End Property
End Class

Public Class Parameters
    Private _BusinessBranchId As String = ""
    ''' <summary>
    ''' The backing fields are plain Long, so OrderId and Amount read 0 when never set and are never
    ''' Nothing; NullValueHandling.Ignore therefore never omits them from the JSON.
    ''' </summary>
    Private _OrderId As Long = 0
    Private _Amount As Long = 0

    <JsonProperty("BusinessBranchId", NullValueHandling:=NullValueHandling.Ignore)>
    Public Property BusinessBranchId As String
        Get
            Return _BusinessBranchId
        End Get
        Set(value As String)
            _BusinessBranchId = value
        End Set
    End Property

    <JsonProperty("OrderId", NullValueHandling:=NullValueHandling.Ignore)>
    Public Property OrderId As Long?
        Get
            Return _OrderId
        End Get
        Set(value As Long?)
            ' Reads value.Value, so callers must assign a real number; assigning Nothing throws
            ' InvalidOperationException instead of clearing the field. Amount below follows the
            ' same rule.
            _OrderId = value.Value
        End Set
    End Property

    <JsonProperty("Amount", NullValueHandling:=NullValueHandling.Ignore)>
    Public Property Amount As Long?
        Get
            Return _Amount
        End Get
        Set(value As Long?)
            _Amount = value.Value
        End Set
    End Property
End Class

Public Class Serialize

    ''' <summary>
    ''' The two overloads serialize a request or a response with the same Converter.Settings that
    ''' the FromJson methods use to read them.
    ''' </summary>
    Public Shared Function ToJson(self As Requset) As String
        Return JsonConvert.SerializeObject(self, Converter.Settings)
    End Function

    Public Shared Function ToJson(self As Response) As String
        Return JsonConvert.SerializeObject(self, Converter.Settings)
    End Function
End Class

Public Class Response

    Public Sub New()
        ' General and Data exist before any JSON is read, so a new Response never starts with null
        ' children.
        Me.General = New General()
        Data = New RestData()
    End Sub

    <JsonProperty("general", NullValueHandling:=NullValueHandling.Ignore)>
    Public Property General As General

    <JsonProperty("data", NullValueHandling:=NullValueHandling.Ignore)>
    Public Property Data As RestData

    Public Shared Function FromJson(json As String) As Response
        Return JsonConvert.DeserializeObject(Of Response)(json, Converter.Settings)
    End Function
End Class

Public Class RestData

    <JsonProperty("ticketId", NullValueHandling:=NullValueHandling.Ignore)>
    Public Property TicketId As String

    ''' <summary>
    ''' The JSON key "QR" maps to Barcode1; saveQR decodes its Image as base64 and stores its
    ''' Content beside the picture.
    ''' </summary>
    <JsonProperty("QR", NullValueHandling:=NullValueHandling.Ignore)>
    Public Property Barcode1 As Barcode
End Class

Public Class Barcode

    <JsonProperty("content", NullValueHandling:=NullValueHandling.Ignore)>
    Public Property Content As String

    <JsonProperty("image", NullValueHandling:=NullValueHandling.Ignore)>
    Public Property Image As String

    <JsonProperty("serial", NullValueHandling:=NullValueHandling.Ignore)>
    Public Property serial As String
End Class

Public Class General

    <JsonProperty("status", NullValueHandling:=NullValueHandling.Ignore)>
    Public Property Status As Boolean?

    <JsonProperty("text", NullValueHandling:=NullValueHandling.Ignore)>
    Public Property Text As String

    <JsonProperty("errorCode", NullValueHandling:=NullValueHandling.Ignore)>
    Public Property ErrorCode As Long?
End Class

Public Class RestWebService


    Public Shared Sub saveQR(invoice As InvoiceCls)
        Dim Http_M As New HTTP_Helper_Request()
        Dim Dict As New Dictionary(Of String, String)()
        ' Each line must be key=value split on '='; only the first two parts are kept, so a value
        ' holding '=' is cut there. A duplicate key or a line without '=' throws, and any of the
        ' five keys read below that is absent throws KeyNotFoundException.
        For Each item As String In File.ReadAllLines(Application.StartupPath & "\SINAMIN.txt")
            Dim strDic As String() = item.Split("="c)
            Dict.Add(strDic(0), strDic(1))
        Next
        Dim Active As String = Dict("Active")
        ' Only the exact text 1 enables the upload; any other value returns before any network
        ' call.
        If Active <> "1" Then Return
        Dim MainRequest As New Requset
        MainRequest.Header.ApiKey = Dict("ApiKey")
        MainRequest.Command.ClassName = Dict("ClassName")
        MainRequest.Command.MethodName = Dict("MethodName")
        MainRequest.Parameters.BusinessBranchId = Dict("BusinessBranchId")
        MainRequest.Parameters.OrderId = invoice.InvoiceSerial
        ' Divides the total by ten and rounds to a whole number; Convert.ToInt64 rounds halves to
        ' even, so 12345 gives 1234.5 and then 1234, while 12355 gives 1235.5 and then 1236.
        Dim x As Decimal = invoice.TotalAmount / 10
        MainRequest.Parameters.Amount = Convert.ToInt64(x)
        Dim jsonString As String = String.Empty
        ' When the probe fails the invoice is skipped quietly, with no retry and no error.
        If CheckForInternetConnection() = True Then
            jsonString = Http_M.get_Response("https://startoff.net/api/", Belroro.net.Serialize.ToJson(MainRequest))
        Else
            Return
        End If
        Dim GetData As New Response
        GetData = Response.FromJson(jsonString)
        ' Status is Boolean?; when it is Nothing the comparison yields Nothing, which If treats as
        ' not true, so processing continues. Only an explicit false stops here.
        If GetData.General.Status = False Then
            Return
        End If

        ' Decodes the returned base64 QR and saves it again in its own raw format to get the bytes
        ' stored below. The picture box, the image and the stream are then disposed.
        Dim objBmp As New PictureBox()
        objBmp.Image = Picture_Helper.ConvertBase64ToImage(GetData.Data.Barcode1.Image)
        Dim stream As New MemoryStream()
        objBmp.Image.Save(stream, objBmp.Image.RawFormat)
        Dim imageBytes As Byte() = stream.ToArray()
        objBmp.Image.Dispose()
        objBmp.Dispose()
        stream.Dispose()
        ' The insert runs inside an explicit transaction; any failure rolls it back and rethrows
        ' the exception to the caller.
        Using sqlComm As New PelvaVel.MySqlServer.CustomCommand("STPCreateQRcodeImages", Nothing, CommandType.StoredProcedure)
            sqlComm.BeginTrans()
            Try
                ' Parameters takes alternating names and values; the image bytes are added
                ' separately with an explicit Image type.
                sqlComm.Parameters(
                                            "Content1", GetData.Data.Barcode1.Content,
                                             "InvoiceSerial", invoice.InvoiceSerial
                                            )
                sqlComm.Parameter("QrCode1", imageBytes, SqlDbType.Image)
                sqlComm.Execute()
                sqlComm.Commit()
            Catch ex As Exception
                sqlComm.RollBack()
                Throw ex
            End Try
        End Using
    End Sub


    Public Shared Function CheckForInternetConnection() As Boolean
        Try
            Using client = New System.Net.WebClient()
                ' Any exception, such as DNS, timeout or an HTTP error, counts as no connection.
                ' The stream is closed without being read. The config's InternetCheck.Url names
                ' the address when set.
                Using stream = client.OpenRead(If(Configuration.ConfigurationManager.AppSettings("InternetCheck.Url"), "http://www.reachability.example"))
                    Return True
                End Using
            End Using
        Catch
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Uses the same probe as CheckForInternetConnection against a fixed web service WSDL address,
    ''' and returns True only if that address opens without an exception.
    ''' </summary>
    Public Shared Function CheckBelroroBastannetConnection() As Boolean
        Try
            Using client = New System.Net.WebClient()
                Using stream = client.OpenRead("http://webservice.example/Mas%20Web%20Service/Service1.svc?singleWsdl")
                    Return True
                End Using
            End Using
        Catch
            Return False
        End Try
    End Function
End Class
