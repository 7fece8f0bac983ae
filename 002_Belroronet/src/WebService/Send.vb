Imports System.Web.Services
Imports System.Web.Services.Protocols

Namespace WebService

    ''' <summary>
    ''' Client of the SMS panel's Send web service (SOAP): SendSms sends one text to the numbers given
    ''' and returns the panel's result code (SMSsendCls.getErrorMessage reads it). The address is the
    ''' program setting Style.SMSWebServiceUrl.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Web.Services.WebServiceBindingAttribute(Name:="SendSoap", [Namespace]:="http://tempuri.org/")>
    Public Class Send
        Inherits SoapHttpClientProtocol

        Public Sub New()
            Me.Url = MySetting.SqlGetSetting("Style.SMSWebServiceUrl", "http://localhost/SmsWebService/Send.asmx")
        End Sub

        <SoapDocumentMethodAttribute("http://tempuri.org/SendSms", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>
        Public Function SendSms(ByVal username As String, ByVal password As String, ByVal [to] As String(), ByVal from As String, ByVal text As String, ByVal isflash As Boolean, ByVal udh As String, ByRef recId As Long(), ByRef status As Byte()) As Integer
            Dim results() As Object = Me.Invoke("SendSms", New Object() {username, password, [to], from, text, isflash, udh, recId, status})
            recId = CType(results(1), Long())
            status = CType(results(2), Byte())
            Return CType(results(0), Integer)
        End Function
    End Class
End Namespace
