' Wraps three SOAP document-literal operations of a remote service; each sends a DataTable plus a
' dongle code string and gets back a string. Every operation is offered as a blocking call through
' Invoke and as an event-based call through InvokeAsync. On the async path, each operation lazily
' stores one callback delegate and hands it to InvokeAsync. That callback turns the framework's
' completion arguments into an operation-specific args object and raises the matching Completed
' event. The name string given to Invoke and InvokeAsync must match the proxy method that carries
' the SOAP attribute, because the base class looks up the message shape by that name.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace VisitorAndroidService
    
    Partial Public Class BelroroService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IBelroroService/CodeMNGDWN_Update", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CodeMNGDWN_Update(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal dt As System.Data.DataTable, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal DongleCode As String) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> String
            ' Blocks until the response arrives, and a SOAP fault or transport failure surfaces
            ' here as an exception rather than as a return value. Either argument may be Nothing,
            ' since the IsNullable attributes serialize a missing value as a nil element.
            Dim results() As Object = Me.Invoke("CodeMNGDWN_Update", New Object() {dt, DongleCode})
            ' The wrapped response carries a single element, the return value, so index zero is
            ' the string result, and a nil element comes back as Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CodeMNGDWN_UpdateAsync(ByVal dt As System.Data.DataTable, ByVal DongleCode As String)
            ' Passing Nothing as the user state means a Completed handler cannot tell overlapping
            ' calls to this operation apart.
            Me.CodeMNGDWN_UpdateAsync(dt, DongleCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CodeMNGDWN_UpdateAsync(ByVal dt As System.Data.DataTable, ByVal DongleCode As String, ByVal userState As Object)
            ' The delegate is created on first use and then reused, so repeated async calls share
            ' one callback instance.
            If (Me.CodeMNGDWN_UpdateOperationCompleted Is Nothing) Then
                Me.CodeMNGDWN_UpdateOperationCompleted = AddressOf Me.OnCodeMNGDWN_UpdateOperationCompleted
            End If
            ' Returns at once, and the outcome, including any exception, arrives later through the
            ' callback together with the user state, on the context that was current when this
            ' call started.
            Me.InvokeAsync("CodeMNGDWN_Update", New Object() {dt, DongleCode}, Me.CodeMNGDWN_UpdateOperationCompleted, userState)
        End Sub
        
        Private Sub OnCodeMNGDWN_UpdateOperationCompleted(ByVal arg As Object)
            ' The event's backing field is Nothing while no handler is attached, and in that case
            ' the completed result is simply dropped.
            If (Not (Me.CodeMNGDWN_UpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed across unchanged, and a new
                ' args object is built for each completion, so each handler call is tied to
                ' exactly one request.
                RaiseEvent CodeMNGDWN_UpdateCompleted(Me, New CodeMNGDWN_UpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IBelroroService/CodeMNGUP_Update", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CodeMNGUP_Update(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal dt As System.Data.DataTable, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal DongleCode As String) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> String
            ' Uses the same request and response shape as CodeMNGDWN_Update and differs only in
            ' the SOAP action and operation name.
            Dim results() As Object = Me.Invoke("CodeMNGUP_Update", New Object() {dt, DongleCode})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CodeMNGUP_UpdateAsync(ByVal dt As System.Data.DataTable, ByVal DongleCode As String)
            Me.CodeMNGUP_UpdateAsync(dt, DongleCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CodeMNGUP_UpdateAsync(ByVal dt As System.Data.DataTable, ByVal DongleCode As String, ByVal userState As Object)
            ' Uses the same lazy one-time delegate setup as the other operations, and each
            ' operation keeps its own delegate field.
            If (Me.CodeMNGUP_UpdateOperationCompleted Is Nothing) Then
                Me.CodeMNGUP_UpdateOperationCompleted = AddressOf Me.OnCodeMNGUP_UpdateOperationCompleted
            End If
            Me.InvokeAsync("CodeMNGUP_Update", New Object() {dt, DongleCode}, Me.CodeMNGUP_UpdateOperationCompleted, userState)
        End Sub
        
        Private Sub OnCodeMNGUP_UpdateOperationCompleted(ByVal arg As Object)
            If (Not (Me.CodeMNGUP_UpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CodeMNGUP_UpdateCompleted(Me, New CodeMNGUP_UpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IBelroroService/Policys_Update", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Policys_Update(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal dt As System.Data.DataTable, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal DongleCode As String) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> String
            ' Sends the policy table with the dongle code, so a fault raises an exception here,
            ' and the single returned element is read from index zero.
            Dim results() As Object = Me.Invoke("Policys_Update", New Object() {dt, DongleCode})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Policys_UpdateAsync(ByVal dt As System.Data.DataTable, ByVal DongleCode As String)
            Me.Policys_UpdateAsync(dt, DongleCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Policys_UpdateAsync(ByVal dt As System.Data.DataTable, ByVal DongleCode As String, ByVal userState As Object)
            If (Me.Policys_UpdateOperationCompleted Is Nothing) Then
                Me.Policys_UpdateOperationCompleted = AddressOf Me.OnPolicys_UpdateOperationCompleted
            End If
            ' The callback stored just above receives the completion arguments along with
            ' userState once the response or error comes back.
            Me.InvokeAsync("Policys_Update", New Object() {dt, DongleCode}, Me.Policys_UpdateOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
