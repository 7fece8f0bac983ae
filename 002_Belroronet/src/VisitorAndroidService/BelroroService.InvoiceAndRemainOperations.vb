' Client-side SOAP calls to a remote service covering user setup and removal, invoice download,
' read-marking and deletion, person document details, person and stock deletion, remaining
' balances, sale history, dongle code validation and invoice history deletion. Each operation
' follows the same pattern. A synchronous method hands its arguments to the inherited Invoke under
' the operation's name and casts the first returned object. A pair of Async overloads sends the
' same argument array through InvokeAsync. On first use the async path stores a completion
' delegate in a per-operation field, and that callback turns the base class's
' InvokeCompletedEventArgs into a typed event only when a handler is attached. Every call sends a
' DongleCode alongside its payload.
Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace VisitorAndroidService
    
    Partial Public Class BelroroService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' The SOAP action and the wrapped literal style are what the server dispatches on. Request
        ''' and response are wrapped in elements named after the operation in the given namespaces.
        ''' If the action string or a namespace changes, the server no longer matches the call.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IBelroroService/BelroroUser_ManageV2", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BelroroUser_ManageV2(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal UName As String, ByVal UID As Integer, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal UIDSpecified As Boolean, ByVal GID As Integer, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal GIDSpecified As Boolean, ByVal SecureLevel As Integer, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal SecureLevelSpecified As Boolean, ByVal AccountSysCode As Integer, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal AccountSysCodeSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal PhoneNo As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Password As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal DongleCode As String, ByVal BelroroUID As Integer, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal BelroroUIDSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal StartWorkingTime As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal EndWorkingTime As String, ByVal GPSTrackingMinutes As Integer, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal GPSTrackingMinutesSpecified As Boolean, ByVal GPSTrackingMeters As Integer, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal GPSTrackingMetersSpecified As Boolean) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> String
            ' Invoke finds this method by the name string and binds the array to its parameters by
            ' position, so the array order must match the signature exactly, Specified flags
            ' included. A SOAP fault comes back from this line as a SoapException and a transport
            ' failure as a WebException, both thrown to the caller.
            Dim results() As Object = Me.Invoke("BelroroUser_ManageV2", New Object() {UName, UID, UIDSpecified, GID, GIDSpecified, SecureLevel, SecureLevelSpecified, AccountSysCode, AccountSysCodeSpecified, PhoneNo, Password, DongleCode, BelroroUID, BelroroUIDSpecified, StartWorkingTime, EndWorkingTime, GPSTrackingMinutes, GPSTrackingMinutesSpecified, GPSTrackingMeters, GPSTrackingMetersSpecified})
            ' results(0) holds the single return element. A nil response element gives Nothing,
            ' which the explicit cast needed under Option Strict lets through unchanged.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards Nothing as userState, so completions started through this overload carry no
        ''' state that could tell them apart in the handler.
        ''' </summary>
        Public Overloads Sub BelroroUser_ManageV2Async(ByVal UName As String, ByVal UID As Integer, ByVal UIDSpecified As Boolean, ByVal GID As Integer, ByVal GIDSpecified As Boolean, ByVal SecureLevel As Integer, ByVal SecureLevelSpecified As Boolean, ByVal AccountSysCode As Integer, ByVal AccountSysCodeSpecified As Boolean, ByVal PhoneNo As String, ByVal Password As String, ByVal DongleCode As String, ByVal BelroroUID As Integer, ByVal BelroroUIDSpecified As Boolean, ByVal StartWorkingTime As String, ByVal EndWorkingTime As String, ByVal GPSTrackingMinutes As Integer, ByVal GPSTrackingMinutesSpecified As Boolean, ByVal GPSTrackingMeters As Integer, ByVal GPSTrackingMetersSpecified As Boolean)
            Me.BelroroUser_ManageV2Async(UName, UID, UIDSpecified, GID, GIDSpecified, SecureLevel, SecureLevelSpecified, AccountSysCode, AccountSysCodeSpecified, PhoneNo, Password, DongleCode, BelroroUID, BelroroUIDSpecified, StartWorkingTime, EndWorkingTime, GPSTrackingMinutes, GPSTrackingMinutesSpecified, GPSTrackingMeters, GPSTrackingMetersSpecified, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState comes back unchanged in the completed event and is the key CancelAsync uses to
        ''' find the call. The base class rejects a state object already held by a pending call on
        ''' this instance, so overlapping calls need distinct values.
        ''' </summary>
        Public Overloads Sub BelroroUser_ManageV2Async(ByVal UName As String, ByVal UID As Integer, ByVal UIDSpecified As Boolean, ByVal GID As Integer, ByVal GIDSpecified As Boolean, ByVal SecureLevel As Integer, ByVal SecureLevelSpecified As Boolean, ByVal AccountSysCode As Integer, ByVal AccountSysCodeSpecified As Boolean, ByVal PhoneNo As String, ByVal Password As String, ByVal DongleCode As String, ByVal BelroroUID As Integer, ByVal BelroroUIDSpecified As Boolean, ByVal StartWorkingTime As String, ByVal EndWorkingTime As String, ByVal GPSTrackingMinutes As Integer, ByVal GPSTrackingMinutesSpecified As Boolean, ByVal GPSTrackingMeters As Integer, ByVal GPSTrackingMetersSpecified As Boolean, ByVal userState As Object)
            ' The callback delegate is built once per proxy instance and kept in the field, so
            ' later calls reuse it instead of creating a new one each time.
            If (Me.BelroroUser_ManageV2OperationCompleted Is Nothing) Then
                Me.BelroroUser_ManageV2OperationCompleted = AddressOf Me.OnBelroroUser_ManageV2OperationCompleted
            End If
            ' InvokeAsync serializes through the metadata of the synchronous BelroroUser_ManageV2
            ' found by this name, not through this overload's own parameters, which carry no XML
            ' attributes. The array must therefore follow that signature position for position,
            ' and the Specified flags still decide which elements are sent. The method returns at
            ' once and the outcome arrives through the cached callback.
            Me.InvokeAsync("BelroroUser_ManageV2", New Object() {UName, UID, UIDSpecified, GID, GIDSpecified, SecureLevel, SecureLevelSpecified, AccountSysCode, AccountSysCodeSpecified, PhoneNo, Password, DongleCode, BelroroUID, BelroroUIDSpecified, StartWorkingTime, EndWorkingTime, GPSTrackingMinutes, GPSTrackingMinutesSpecified, GPSTrackingMeters, GPSTrackingMetersSpecified}, Me.BelroroUser_ManageV2OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The base class calls this when the request ends, on the synchronization context that was
        ''' current when the call started. arg is the InvokeCompletedEventArgs built by the base
        ''' class.
        ''' </summary>
        Private Sub OnBelroroUser_ManageV2OperationCompleted(ByVal arg As Object)
            ' Tests the hidden backing delegate of the Completed event. With no handler attached,
            ' the result, any error and the cancellation flag are all dropped without notice.
            If (Not (Me.BelroroUser_ManageV2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The whole Results array goes to the typed event args, which hold the returned
                ' string. Error and Cancelled are passed on so a handler can check them before it
                ' touches the result.
                RaiseEvent BelroroUser_ManageV2Completed(Me, New BelroroUser_ManageV2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same SOAP binding as the other operations, but the service returns no body value for
        ''' this action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IBelroroService/BelroroUser_Delete", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub BelroroUser_Delete(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal PhoneNo As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal DongleCode As String)
            ' Invoke still waits for the full response even though nothing is read from it, so
            ' success means no exception was thrown. A server fault still comes back as a
            ' SoapException.
            Me.Invoke("BelroroUser_Delete", New Object() {PhoneNo, DongleCode})
        End Sub
        
        ''' <summary>
        ''' This is a fire-and-forget form. Failures are seen only by a BelroroUser_DeleteCompleted
        ''' handler.
        ''' </summary>
        Public Overloads Sub BelroroUser_DeleteAsync(ByVal PhoneNo As String, ByVal DongleCode As String)
            Me.BelroroUser_DeleteAsync(PhoneNo, DongleCode, Nothing)
        End Sub
        
        ''' <summary>
        ''' Follows the same lazy delegate setup and userState rules as the user-management call
        ''' above, with a two-element argument array matching BelroroUser_Delete.
        ''' </summary>
        Public Overloads Sub BelroroUser_DeleteAsync(ByVal PhoneNo As String, ByVal DongleCode As String, ByVal userState As Object)
            If (Me.BelroroUser_DeleteOperationCompleted Is Nothing) Then
                Me.BelroroUser_DeleteOperationCompleted = AddressOf Me.OnBelroroUser_DeleteOperationCompleted
            End If
            Me.InvokeAsync("BelroroUser_Delete", New Object() {PhoneNo, DongleCode}, Me.BelroroUser_DeleteOperationCompleted, userState)
        End Sub
        
        Private Sub OnBelroroUser_DeleteOperationCompleted(ByVal arg As Object)
            If (Not (Me.BelroroUser_DeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' There is no result to carry, so the plain AsyncCompletedEventArgs is raised and
                ' a handler gets only Error, Cancelled and UserState.
                RaiseEvent BelroroUser_DeleteCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The response element is declared nullable, so the service may answer with nil instead of
        ''' a DataSet.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IBelroroService/Invoice_Download", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Invoice_Download(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal DongleCode As String) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> System.Data.DataSet
            ' DongleCode is the only argument sent. The reply is read back through the DataSet's
            ' own XML serialization into a new DataSet.
            Dim results() As Object = Me.Invoke("Invoice_Download", New Object() {DongleCode})
            ' Gives Nothing when the server sends a nil element, so callers should test the value
            ' before reading its Tables.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub Invoice_DownloadAsync(ByVal DongleCode As String)
            ' Forwards Nothing as userState, the same as the other short overloads.
            Me.Invoice_DownloadAsync(DongleCode, Nothing)
        End Sub
        
        Public Overloads Sub Invoice_DownloadAsync(ByVal DongleCode As String, ByVal userState As Object)
            If (Me.Invoice_DownloadOperationCompleted Is Nothing) Then
                Me.Invoice_DownloadOperationCompleted = AddressOf Me.OnInvoice_DownloadOperationCompleted
            End If
            ' The one-element array matches Invoice_Download's single parameter. The downloaded
            ' DataSet arrives later inside Invoice_DownloadCompletedEventArgs, not as a return
            ' value.
            Me.InvokeAsync("Invoice_Download", New Object() {DongleCode}, Me.Invoice_DownloadOperationCompleted, userState)
        End Sub
        
        Private Sub OnInvoice_DownloadOperationCompleted(ByVal arg As Object)
            If (Not (Me.Invoice_DownloadCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results holds the downloaded DataSet in slot 0, and the typed args expose it to
                ' the handler together with any error.
                RaiseEvent Invoice_DownloadCompleted(Me, New Invoice_DownloadCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' dt is written through the DataTable's own XML serialization, which needs a non-empty
        ''' TableName. An unnamed table fails while the request is being built, before anything is
        ''' sent.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IBelroroService/PersonDocDetail_Update", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PersonDocDetail_Update(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal dt As System.Data.DataTable, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal DongleCode As String) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> String
            ' The table and DongleCode go out as two wrapped elements in this order. A nil table
            ' element is sent when dt is Nothing, because of IsNullable.
            Dim results() As Object = Me.Invoke("PersonDocDetail_Update", New Object() {dt, DongleCode})
            ' The server's reply comes back as a string, or as Nothing when the response element
            ' is nil.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub PersonDocDetail_UpdateAsync(ByVal dt As System.Data.DataTable, ByVal DongleCode As String)
            ' Passes Nothing as userState.
            Me.PersonDocDetail_UpdateAsync(dt, DongleCode, Nothing)
        End Sub
        
        Public Overloads Sub PersonDocDetail_UpdateAsync(ByVal dt As System.Data.DataTable, ByVal DongleCode As String, ByVal userState As Object)
            If (Me.PersonDocDetail_UpdateOperationCompleted Is Nothing) Then
                Me.PersonDocDetail_UpdateOperationCompleted = AddressOf Me.OnPersonDocDetail_UpdateOperationCompleted
            End If
            ' The DataTable reference goes into the argument array and is serialized by the base
            ' class when the request is written.
            Me.InvokeAsync("PersonDocDetail_Update", New Object() {dt, DongleCode}, Me.PersonDocDetail_UpdateOperationCompleted, userState)
        End Sub
        
        Private Sub OnPersonDocDetail_UpdateOperationCompleted(ByVal arg As Object)
            If (Not (Me.PersonDocDetail_UpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args wrap the string reply in the same way the synchronous method
                ' returns it.
                RaiseEvent PersonDocDetail_UpdateCompleted(Me, New PersonDocDetail_UpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' lstPDD is written as one array element, and each PersonDocDetail item is placed in the
        ''' data-contract model namespace named by the attribute, which the server expects. A
        ''' Nothing array goes out as a nil element, while an empty array goes out as an element
        ''' with no items.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IBelroroService/PersonDocDetail_Delete", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PersonDocDetail_Delete(<System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true), System.Xml.Serialization.XmlArrayItemAttribute(Namespace:="http://schemas.datacontract.org/2004/07/BelroroWebservice.Model")> ByVal lstPDD As PersonDocDetail(), <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal DongleCode As String) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> String
            ' The array is passed as a single argument, not spread out, so it binds to the one
            ' lstPDD parameter.
            Dim results() As Object = Me.Invoke("PersonDocDetail_Delete", New Object() {lstPDD, DongleCode})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' lstPDD() As PersonDocDetail names the same array type as PersonDocDetail(), so both
        ''' forms bind to the same serialized parameter.
        ''' </summary>
        Public Overloads Sub PersonDocDetail_DeleteAsync(ByVal lstPDD() As PersonDocDetail, ByVal DongleCode As String)
            Me.PersonDocDetail_DeleteAsync(lstPDD, DongleCode, Nothing)
        End Sub
        
        Public Overloads Sub PersonDocDetail_DeleteAsync(ByVal lstPDD() As PersonDocDetail, ByVal DongleCode As String, ByVal userState As Object)
            If (Me.PersonDocDetail_DeleteOperationCompleted Is Nothing) Then
                Me.PersonDocDetail_DeleteOperationCompleted = AddressOf Me.OnPersonDocDetail_DeleteOperationCompleted
            End If
            ' The argument array mirrors PersonDocDetail_Delete, with the array first and
            ' DongleCode second.
            Me.InvokeAsync("PersonDocDetail_Delete", New Object() {lstPDD, DongleCode}, Me.PersonDocDetail_DeleteOperationCompleted, userState)
        End Sub
        
        Private Sub OnPersonDocDetail_DeleteOperationCompleted(ByVal arg As Object)
            If (Not (Me.PersonDocDetail_DeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The handler receives the server's string reply through
                ' PersonDocDetail_DeleteCompletedEventArgs.
                RaiseEvent PersonDocDetail_DeleteCompleted(Me, New PersonDocDetail_DeleteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes a DataTable rather than a typed list. The same TableName requirement applies as in
        ''' PersonDocDetail_Update.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IBelroroService/Person_Delete", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Person_Delete(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal dt As System.Data.DataTable, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal DongleCode As String) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> String
            ' Sends the table and DongleCode in signature order, and returns the string from slot
            ' 0.
            Dim results() As Object = Me.Invoke("Person_Delete", New Object() {dt, DongleCode})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub Person_DeleteAsync(ByVal dt As System.Data.DataTable, ByVal DongleCode As String)
            Me.Person_DeleteAsync(dt, DongleCode, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the call without blocking. Completion and errors come only through
        ''' Person_DeleteCompleted.
        ''' </summary>
        Public Overloads Sub Person_DeleteAsync(ByVal dt As System.Data.DataTable, ByVal DongleCode As String, ByVal userState As Object)
            If (Me.Person_DeleteOperationCompleted Is Nothing) Then
                Me.Person_DeleteOperationCompleted = AddressOf Me.OnPerson_DeleteOperationCompleted
            End If
            Me.InvokeAsync("Person_Delete", New Object() {dt, DongleCode}, Me.Person_DeleteOperationCompleted, userState)
        End Sub
        
        Private Sub OnPerson_DeleteOperationCompleted(ByVal arg As Object)
            If (Not (Me.Person_DeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied straight from the base-class
                ' args into the typed args.
                RaiseEvent Person_DeleteCompleted(Me, New Person_DeleteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same shape as Person_Delete: a named DataTable plus DongleCode in, a nullable string
        ''' out.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IBelroroService/Stock_Delete", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Stock_Delete(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal dt As System.Data.DataTable, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal DongleCode As String) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> String
            ' Any SOAP fault is thrown from here rather than returned in the string.
            Dim results() As Object = Me.Invoke("Stock_Delete", New Object() {dt, DongleCode})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub Stock_DeleteAsync(ByVal dt As System.Data.DataTable, ByVal DongleCode As String)
            Me.Stock_DeleteAsync(dt, DongleCode, Nothing)
        End Sub
        
        ''' <summary>
        ''' The cached Stock_DeleteOperationCompleted delegate is set up once, then reused by every
        ''' later call on this instance.
        ''' </summary>
        Public Overloads Sub Stock_DeleteAsync(ByVal dt As System.Data.DataTable, ByVal DongleCode As String, ByVal userState As Object)
            If (Me.Stock_DeleteOperationCompleted Is Nothing) Then
                Me.Stock_DeleteOperationCompleted = AddressOf Me.OnStock_DeleteOperationCompleted
            End If
            Me.InvokeAsync("Stock_Delete", New Object() {dt, DongleCode}, Me.Stock_DeleteOperationCompleted, userState)
        End Sub
        
        Private Sub OnStock_DeleteOperationCompleted(ByVal arg As Object)
            If (Not (Me.Stock_DeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The string reply reaches handlers through Stock_DeleteCompletedEventArgs.
                RaiseEvent Stock_DeleteCompleted(Me, New Stock_DeleteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' No return element is declared for this action, so the proxy method is a Sub.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IBelroroService/Invoice_MarkAsRead", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub Invoice_MarkAsRead(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal InvoiceId As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal DongleCode As String)
            ' The call ends when the response arrives. Only an exception signals failure, because
            ' no status value comes back.
            Me.Invoke("Invoice_MarkAsRead", New Object() {InvoiceId, DongleCode})
        End Sub
        
        Public Overloads Sub Invoice_MarkAsReadAsync(ByVal InvoiceId As String, ByVal DongleCode As String)
            Me.Invoice_MarkAsReadAsync(InvoiceId, DongleCode, Nothing)
        End Sub
        
        Public Overloads Sub Invoice_MarkAsReadAsync(ByVal InvoiceId As String, ByVal DongleCode As String, ByVal userState As Object)
            If (Me.Invoice_MarkAsReadOperationCompleted Is Nothing) Then
                Me.Invoice_MarkAsReadOperationCompleted = AddressOf Me.OnInvoice_MarkAsReadOperationCompleted
            End If
            ' The two-element array matches Invoice_MarkAsRead, with InvoiceId first and
            ' DongleCode second.
            Me.InvokeAsync("Invoice_MarkAsRead", New Object() {InvoiceId, DongleCode}, Me.Invoice_MarkAsReadOperationCompleted, userState)
        End Sub
        
        Private Sub OnInvoice_MarkAsReadOperationCompleted(ByVal arg As Object)
            If (Not (Me.Invoice_MarkAsReadCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised with the plain AsyncCompletedEventArgs, because the operation returns
                ' nothing to pass on.
                RaiseEvent Invoice_MarkAsReadCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IBelroroService/Invoice_Delete", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub Invoice_Delete(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal DongleCode As String)
            ' Blocks until the server replies. A fault is thrown as a SoapException.
            Me.Invoke("Invoice_Delete", New Object() {DongleCode})
        End Sub
        
        Public Overloads Sub Invoice_DeleteAsync(ByVal DongleCode As String)
            Me.Invoice_DeleteAsync(DongleCode, Nothing)
        End Sub
        
        Public Overloads Sub Invoice_DeleteAsync(ByVal DongleCode As String, ByVal userState As Object)
            If (Me.Invoice_DeleteOperationCompleted Is Nothing) Then
                Me.Invoice_DeleteOperationCompleted = AddressOf Me.OnInvoice_DeleteOperationCompleted
            End If
            ' Fire-and-forget unless a handler is attached to Invoice_DeleteCompleted, because the
            ' callback raises the event only when one is present.
            Me.InvokeAsync("Invoice_Delete", New Object() {DongleCode}, Me.Invoice_DeleteOperationCompleted, userState)
        End Sub
        
        Private Sub OnInvoice_DeleteOperationCompleted(ByVal arg As Object)
            If (Not (Me.Invoice_DeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Invoice_DeleteCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends a DataTable of remaining values together with DongleCode. The table must carry a
        ''' TableName so that it can be serialized.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IBelroroService/PersonUpdateRemain", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PersonUpdateRemain(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal dt As System.Data.DataTable, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal DongleCode As String) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> String
            ' The argument order follows the signature, table first.
            Dim results() As Object = Me.Invoke("PersonUpdateRemain", New Object() {dt, DongleCode})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub PersonUpdateRemainAsync(ByVal dt As System.Data.DataTable, ByVal DongleCode As String)
            Me.PersonUpdateRemainAsync(dt, DongleCode, Nothing)
        End Sub
        
        Public Overloads Sub PersonUpdateRemainAsync(ByVal dt As System.Data.DataTable, ByVal DongleCode As String, ByVal userState As Object)
            If (Me.PersonUpdateRemainOperationCompleted Is Nothing) Then
                Me.PersonUpdateRemainOperationCompleted = AddressOf Me.OnPersonUpdateRemainOperationCompleted
            End If
            ' The argument array mirrors PersonUpdateRemain.
            Me.InvokeAsync("PersonUpdateRemain", New Object() {dt, DongleCode}, Me.PersonUpdateRemainOperationCompleted, userState)
        End Sub
        
        Private Sub OnPersonUpdateRemainOperationCompleted(ByVal arg As Object)
            If (Not (Me.PersonUpdateRemainCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The handler gets the string reply through PersonUpdateRemainCompletedEventArgs,
                ' and Error set when the call failed.
                RaiseEvent PersonUpdateRemainCompleted(Me, New PersonUpdateRemainCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Stock counterpart of PersonUpdateRemain, with the same DataTable and DongleCode inputs
        ''' and a string reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IBelroroService/StockUpdateRemain", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function StockUpdateRemain(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal dt As System.Data.DataTable, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal DongleCode As String) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> String
            ' The string in slot 0 is returned, or Nothing for a nil reply.
            Dim results() As Object = Me.Invoke("StockUpdateRemain", New Object() {dt, DongleCode})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub StockUpdateRemainAsync(ByVal dt As System.Data.DataTable, ByVal DongleCode As String)
            Me.StockUpdateRemainAsync(dt, DongleCode, Nothing)
        End Sub
        
        Public Overloads Sub StockUpdateRemainAsync(ByVal dt As System.Data.DataTable, ByVal DongleCode As String, ByVal userState As Object)
            If (Me.StockUpdateRemainOperationCompleted Is Nothing) Then
                Me.StockUpdateRemainOperationCompleted = AddressOf Me.OnStockUpdateRemainOperationCompleted
            End If
            ' The argument array mirrors StockUpdateRemain.
            Me.InvokeAsync("StockUpdateRemain", New Object() {dt, DongleCode}, Me.StockUpdateRemainOperationCompleted, userState)
        End Sub
        
        Private Sub OnStockUpdateRemainOperationCompleted(ByVal arg As Object)
            If (Not (Me.StockUpdateRemainCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The string reply reaches handlers through StockUpdateRemainCompletedEventArgs.
                RaiseEvent StockUpdateRemainCompleted(Me, New StockUpdateRemainCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes a whole DataSet rather than a single table, so every table it holds is written
        ''' into one request through the DataSet's own XML serialization.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IBelroroService/PersonSaleHistory", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PersonSaleHistory(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal ds As System.Data.DataSet, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal DongleCode As String) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> String
            ' The DataSet and DongleCode are bound by position to the two parameters of
            ' PersonSaleHistory.
            Dim results() As Object = Me.Invoke("PersonSaleHistory", New Object() {ds, DongleCode})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub PersonSaleHistoryAsync(ByVal ds As System.Data.DataSet, ByVal DongleCode As String)
            Me.PersonSaleHistoryAsync(ds, DongleCode, Nothing)
        End Sub
        
        Public Overloads Sub PersonSaleHistoryAsync(ByVal ds As System.Data.DataSet, ByVal DongleCode As String, ByVal userState As Object)
            If (Me.PersonSaleHistoryOperationCompleted Is Nothing) Then
                Me.PersonSaleHistoryOperationCompleted = AddressOf Me.OnPersonSaleHistoryOperationCompleted
            End If
            ' The argument array mirrors PersonSaleHistory, with the DataSet first.
            Me.InvokeAsync("PersonSaleHistory", New Object() {ds, DongleCode}, Me.PersonSaleHistoryOperationCompleted, userState)
        End Sub
        
        Private Sub OnPersonSaleHistoryOperationCompleted(ByVal arg As Object)
            If (Not (Me.PersonSaleHistoryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The string reply reaches handlers through PersonSaleHistoryCompletedEventArgs.
                RaiseEvent PersonSaleHistoryCompleted(Me, New PersonSaleHistoryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The response is a string array whose items use the serialization-arrays namespace given
        ''' in the attribute. A nil response yields Nothing, not an empty array, so callers should
        ''' test for both.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IBelroroService/DongleCode_Validate", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DongleCode_Validate(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal DongleCode As String) As <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true), System.Xml.Serialization.XmlArrayItemAttribute(Namespace:="http://schemas.microsoft.com/2003/10/Serialization/Arrays")> String()
            ' The dongle code is the only input.
            Dim results() As Object = Me.Invoke("DongleCode_Validate", New Object() {DongleCode})
            ' The cast to String() expects the deserializer to have built a string array from the
            ' response element.
            Return CType(results(0),String())
        End Function
        
        Public Overloads Sub DongleCode_ValidateAsync(ByVal DongleCode As String)
            Me.DongleCode_ValidateAsync(DongleCode, Nothing)
        End Sub
        
        Public Overloads Sub DongleCode_ValidateAsync(ByVal DongleCode As String, ByVal userState As Object)
            If (Me.DongleCode_ValidateOperationCompleted Is Nothing) Then
                Me.DongleCode_ValidateOperationCompleted = AddressOf Me.OnDongleCode_ValidateOperationCompleted
            End If
            ' The one-element array matches DongleCode_Validate.
            Me.InvokeAsync("DongleCode_Validate", New Object() {DongleCode}, Me.DongleCode_ValidateOperationCompleted, userState)
        End Sub
        
        Private Sub OnDongleCode_ValidateOperationCompleted(ByVal arg As Object)
            If (Not (Me.DongleCode_ValidateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The string array reaches handlers through DongleCode_ValidateCompletedEventArgs.
                RaiseEvent DongleCode_ValidateCompleted(Me, New DongleCode_ValidateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' lstIH is serialized like lstPDD in PersonDocDetail_Delete: one nullable array element
        ''' whose InvoiceHistory items sit in the data-contract model namespace.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IBelroroService/InvoiceHistory_Delete", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InvoiceHistory_Delete(<System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true), System.Xml.Serialization.XmlArrayItemAttribute(Namespace:="http://schemas.datacontract.org/2004/07/BelroroWebservice.Model")> ByVal lstIH As InvoiceHistory(), <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal DongleCode As String) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> String
            ' Blocks the calling thread for the full round trip, up to the proxy's Timeout, and
            ' throws on a fault or transport failure.
            Dim results() As Object = Me.Invoke("InvoiceHistory_Delete", New Object() {lstIH, DongleCode})
            ' Returns the server's string reply from slot 0, or Nothing when the reply element is
            ' nil.
            Return CType(results(0),String)
        End Function
        
    End Class
    
End Namespace
