' Wraps the remote SOAP operations of the service as methods on a SoapHttpClientProtocol subclass,
' covering invoice history, stock photos, company data, users, GPS positions, notifications and
' warehouse or temporary-code tables. For most operations a blocking method passes its arguments
' to Invoke in declaration order and casts the first returned value, and a pair of Async overloads
' funnels into one that stores a callback delegate on first use and starts InvokeAsync. When an
' asynchronous call ends, a private On...Completed handler turns the base class's
' InvokeCompletedEventArgs into that operation's own event args and raises the matching Completed
' event. The callback fields and Completed events are per instance and shared by every call made
' through that instance.
Option Strict Off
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
        
        '''<remarks/>
        Public Overloads Sub InvoiceHistory_DeleteAsync(ByVal lstIH() As InvoiceHistory, ByVal DongleCode As String)
            ' Forwards with Nothing as userState, so the completion event cannot tell this call
            ' apart from other pending InvoiceHistory_Delete calls on the same instance.
            Me.InvoiceHistory_DeleteAsync(lstIH, DongleCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub InvoiceHistory_DeleteAsync(ByVal lstIH() As InvoiceHistory, ByVal DongleCode As String, ByVal userState As Object)
            ' The callback delegate is created once per instance and then reused, so repeated
            ' async calls do not allocate a new delegate each time.
            If (Me.InvoiceHistory_DeleteOperationCompleted Is Nothing) Then
                Me.InvoiceHistory_DeleteOperationCompleted = AddressOf Me.OnInvoiceHistory_DeleteOperationCompleted
            End If
            ' The object array order must match the order of the service's parameters, because the
            ' wrapped literal message writes the values as child elements in that sequence.
            ' InvokeAsync returns at once. The base class rejects a non-Nothing userState that is
            ' already in use by a pending call.
            Me.InvokeAsync("InvoiceHistory_Delete", New Object() {lstIH, DongleCode}, Me.InvoiceHistory_DeleteOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the base class's completion object, which may carry a transport or SOAP fault
        ''' in Error instead of results.
        ''' </summary>
        Private Sub OnInvoiceHistory_DeleteOperationCompleted(ByVal arg As Object)
            ' The hidden event field is Nothing when no handler is attached, so the cast and the
            ' event-args allocation are skipped entirely in that case.
            If (Not (Me.InvoiceHistory_DeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed through unchanged; handlers
                ' should check Error and Cancelled before reading any result.
                RaiseEvent InvoiceHistory_DeleteCompleted(Me, New InvoiceHistory_DeleteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IBelroroService/StockPhoto_Manage", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function StockPhoto_Manage(ByVal GoodSysCode As Integer, ByVal DongleCode As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal byteArrayIn() As Byte) As Integer
            ' Blocks the calling thread until the response arrives, the Timeout elapses or a fault
            ' is thrown. The byte array is sent as base64 text because of the DataType on the
            ' parameter.
            Dim results() As Object = Me.Invoke("StockPhoto_Manage", New Object() {GoodSysCode, DongleCode, byteArrayIn})
            ' With Option Strict Off, a missing return value (Nothing) converts to 0 here rather
            ' than throwing, so callers cannot tell an empty reply from a real zero.
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        Public Overloads Sub StockPhoto_ManageAsync(ByVal GoodSysCode As Integer, ByVal DongleCode As String, ByVal byteArrayIn() As Byte)
            ' Short overload: same as the four-argument version with no userState to identify the
            ' call later.
            Me.StockPhoto_ManageAsync(GoodSysCode, DongleCode, byteArrayIn, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub StockPhoto_ManageAsync(ByVal GoodSysCode As Integer, ByVal DongleCode As String, ByVal byteArrayIn() As Byte, ByVal userState As Object)
            ' Lazy delegate setup, same pattern as the other operations; the field is only written
            ' on the calling thread that starts the request.
            If (Me.StockPhoto_ManageOperationCompleted Is Nothing) Then
                Me.StockPhoto_ManageOperationCompleted = AddressOf Me.OnStockPhoto_ManageOperationCompleted
            End If
            ' The three values are sent as GoodSysCode, DongleCode and byteArrayIn in that order;
            ' reordering the array would put the integer into a string element.
            Me.InvokeAsync("StockPhoto_Manage", New Object() {GoodSysCode, DongleCode, byteArrayIn}, Me.StockPhoto_ManageOperationCompleted, userState)
        End Sub
        
        Private Sub OnStockPhoto_ManageOperationCompleted(ByVal arg As Object)
            ' Skips all work when nobody handles StockPhoto_ManageCompleted.
            If (Not (Me.StockPhoto_ManageCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args receive the raw Results array, whose first element holds the
                ' integer the synchronous version would have returned.
                RaiseEvent StockPhoto_ManageCompleted(Me, New StockPhoto_ManageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IBelroroService/Company_FeatureUpdate", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub Company_FeatureUpdate(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal DongleCode As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Features As String)
            ' No return value is read, so a successful call shows only as the absence of an
            ' exception. IsNullable lets a Nothing DongleCode or Features travel as a nil element
            ' instead of being dropped.
            Me.Invoke("Company_FeatureUpdate", New Object() {DongleCode, Features})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Company_FeatureUpdateAsync(ByVal DongleCode As String, ByVal Features As String)
            ' Defaults userState to Nothing and delegates to the full overload.
            Me.Company_FeatureUpdateAsync(DongleCode, Features, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Company_FeatureUpdateAsync(ByVal DongleCode As String, ByVal Features As String, ByVal userState As Object)
            If (Me.Company_FeatureUpdateOperationCompleted Is Nothing) Then
                Me.Company_FeatureUpdateOperationCompleted = AddressOf Me.OnCompany_FeatureUpdateOperationCompleted
            End If
            ' Features is sent as one string; any structure inside it is left to the caller and
            ' the service.
            Me.InvokeAsync("Company_FeatureUpdate", New Object() {DongleCode, Features}, Me.Company_FeatureUpdateOperationCompleted, userState)
        End Sub
        
        Private Sub OnCompany_FeatureUpdateOperationCompleted(ByVal arg As Object)
            If (Not (Me.Company_FeatureUpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The operation has no result, so the plain AsyncCompletedEventArgs is used and
                ' the Results array is dropped.
                RaiseEvent Company_FeatureUpdateCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IBelroroService/InvoiceHistoryUpdate", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InvoiceHistoryUpdate(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal dt As DataTable, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal DongleCode As String) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> String
            ' The DataTable is serialized with the XmlSerializer, which needs the table to have a
            ' non-empty TableName or serialization fails before anything is sent.
            Dim results() As Object = Me.Invoke("InvoiceHistoryUpdate", New Object() {dt, DongleCode})
            ' A nil response element gives Nothing, which CType keeps as Nothing for a String.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub InvoiceHistoryUpdateAsync(ByVal dt As DataTable, ByVal DongleCode As String)
            ' Convenience overload without userState.
            Me.InvoiceHistoryUpdateAsync(dt, DongleCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub InvoiceHistoryUpdateAsync(ByVal dt As DataTable, ByVal DongleCode As String, ByVal userState As Object)
            If (Me.InvoiceHistoryUpdateOperationCompleted Is Nothing) Then
                Me.InvoiceHistoryUpdateOperationCompleted = AddressOf Me.OnInvoiceHistoryUpdateOperationCompleted
            End If
            ' The DataTable reference is captured in the argument array, so changing the table
            ' before the request is serialized can change what is sent.
            Me.InvokeAsync("InvoiceHistoryUpdate", New Object() {dt, DongleCode}, Me.InvoiceHistoryUpdateOperationCompleted, userState)
        End Sub
        
        Private Sub OnInvoiceHistoryUpdateOperationCompleted(ByVal arg As Object)
            If (Not (Me.InvoiceHistoryUpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The first element of Results is the response string, exposed through the typed
                ' args.
                RaiseEvent InvoiceHistoryUpdateCompleted(Me, New InvoiceHistoryUpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IBelroroService/Company_GetData", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Company_GetData(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal DongleCode As String) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> Company
            ' Sends only DongleCode and expects a single Company element back.
            Dim results() As Object = Me.Invoke("Company_GetData", New Object() {DongleCode})
            ' A nil Company element yields Nothing, so callers must test for Nothing before
            ' reading members.
            Return CType(results(0),Company)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Company_GetDataAsync(ByVal DongleCode As String)
            ' Forwards with Nothing as userState.
            Me.Company_GetDataAsync(DongleCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Company_GetDataAsync(ByVal DongleCode As String, ByVal userState As Object)
            If (Me.Company_GetDataOperationCompleted Is Nothing) Then
                Me.Company_GetDataOperationCompleted = AddressOf Me.OnCompany_GetDataOperationCompleted
            End If
            ' Single-argument request array; its one element fills the only wrapped child element.
            Me.InvokeAsync("Company_GetData", New Object() {DongleCode}, Me.Company_GetDataOperationCompleted, userState)
        End Sub
        
        Private Sub OnCompany_GetDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.Company_GetDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the Results array so the typed args can expose the returned Company.
                RaiseEvent Company_GetDataCompleted(Me, New Company_GetDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IBelroroService/Company_SetData", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub Company_SetData(ByVal C As Company1)
            ' The parameter type is Company1, not the Company type that Company_GetData returns,
            ' so a fetched object cannot be passed back without mapping it.
            Me.Invoke("Company_SetData", New Object() {C})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Company_SetDataAsync(ByVal C As Company1)
            ' Forwards with no userState.
            Me.Company_SetDataAsync(C, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Company_SetDataAsync(ByVal C As Company1, ByVal userState As Object)
            If (Me.Company_SetDataOperationCompleted Is Nothing) Then
                Me.Company_SetDataOperationCompleted = AddressOf Me.OnCompany_SetDataOperationCompleted
            End If
            ' The Company1 object is serialized when the request is written, not when this line
            ' runs.
            Me.InvokeAsync("Company_SetData", New Object() {C}, Me.Company_SetDataOperationCompleted, userState)
        End Sub
        
        Private Sub OnCompany_SetDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.Company_SetDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' No result for this operation, so only the error, cancel flag and userState reach
                ' handlers.
                RaiseEvent Company_SetDataCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IBelroroService/BelroroUser_GetAll", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BelroroUser_GetAll(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal DongleCode As String) As <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true), System.Xml.Serialization.XmlArrayItemAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/BelroroWebservice.Model")> BelroroUser()
            ' The response is an XML array whose items are expected in the namespace named on
            ' XmlArrayItemAttribute; items in another namespace would be skipped by the
            ' serializer.
            Dim results() As Object = Me.Invoke("BelroroUser_GetAll", New Object() {DongleCode})
            ' A nil array gives Nothing, while an empty array element gives a zero-length array;
            ' callers should handle both.
            Return CType(results(0),BelroroUser())
        End Function
        
        '''<remarks/>
        Public Overloads Sub BelroroUser_GetAllAsync(ByVal DongleCode As String)
            ' Short overload with Nothing as userState.
            Me.BelroroUser_GetAllAsync(DongleCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub BelroroUser_GetAllAsync(ByVal DongleCode As String, ByVal userState As Object)
            If (Me.BelroroUser_GetAllOperationCompleted Is Nothing) Then
                Me.BelroroUser_GetAllOperationCompleted = AddressOf Me.OnBelroroUser_GetAllOperationCompleted
            End If
            ' DongleCode is the only argument sent.
            Me.InvokeAsync("BelroroUser_GetAll", New Object() {DongleCode}, Me.BelroroUser_GetAllOperationCompleted, userState)
        End Sub
        
        Private Sub OnBelroroUser_GetAllOperationCompleted(ByVal arg As Object)
            If (Not (Me.BelroroUser_GetAllCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Typed args receive the raw Results, whose first element is the BelroroUser
                ' array.
                RaiseEvent BelroroUser_GetAllCompleted(Me, New BelroroUser_GetAllCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IBelroroService/BelroroUser_Status", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub BelroroUser_Status(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal BelroroUID As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal DongleCode As String)
            ' Both arguments are strings, so swapping BelroroUID and DongleCode still compiles.
            ' The request would then carry each value in the other's element.
            Me.Invoke("BelroroUser_Status", New Object() {BelroroUID, DongleCode})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub BelroroUser_StatusAsync(ByVal BelroroUID As String, ByVal DongleCode As String)
            ' Argument order here matches the synchronous version: BelroroUID first, DongleCode
            ' second.
            Me.BelroroUser_StatusAsync(BelroroUID, DongleCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub BelroroUser_StatusAsync(ByVal BelroroUID As String, ByVal DongleCode As String, ByVal userState As Object)
            If (Me.BelroroUser_StatusOperationCompleted Is Nothing) Then
                Me.BelroroUser_StatusOperationCompleted = AddressOf Me.OnBelroroUser_StatusOperationCompleted
            End If
            ' The same positional order applies to the async request array as to the synchronous
            ' one above.
            Me.InvokeAsync("BelroroUser_Status", New Object() {BelroroUID, DongleCode}, Me.BelroroUser_StatusOperationCompleted, userState)
        End Sub
        
        Private Sub OnBelroroUser_StatusOperationCompleted(ByVal arg As Object)
            If (Not (Me.BelroroUser_StatusCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' No result is returned for this operation, so plain AsyncCompletedEventArgs is
                ' enough.
                RaiseEvent BelroroUser_StatusCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IBelroroService/BelroroUser_ChangePassword", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub BelroroUser_ChangePassword(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal BelroroUID As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal DongleCode As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Password As String)
            ' The password string is placed in the request as a plain XML element; with three
            ' string parameters in a row, positional order is the only thing keeping the values in
            ' the right elements.
            Me.Invoke("BelroroUser_ChangePassword", New Object() {BelroroUID, DongleCode, Password})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub BelroroUser_ChangePasswordAsync(ByVal BelroroUID As String, ByVal DongleCode As String, ByVal Password As String)
            ' Forwards with no userState.
            Me.BelroroUser_ChangePasswordAsync(BelroroUID, DongleCode, Password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub BelroroUser_ChangePasswordAsync(ByVal BelroroUID As String, ByVal DongleCode As String, ByVal Password As String, ByVal userState As Object)
            If (Me.BelroroUser_ChangePasswordOperationCompleted Is Nothing) Then
                Me.BelroroUser_ChangePasswordOperationCompleted = AddressOf Me.OnBelroroUser_ChangePasswordOperationCompleted
            End If
            ' Same argument order as the blocking call: BelroroUID, DongleCode, Password.
            Me.InvokeAsync("BelroroUser_ChangePassword", New Object() {BelroroUID, DongleCode, Password}, Me.BelroroUser_ChangePasswordOperationCompleted, userState)
        End Sub
        
        Private Sub OnBelroroUser_ChangePasswordOperationCompleted(ByVal arg As Object)
            If (Not (Me.BelroroUser_ChangePasswordCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers learn only success, failure or cancellation; no value comes back.
                RaiseEvent BelroroUser_ChangePasswordCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IBelroroService/BelroroUser_LastGPSTracking", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BelroroUser_LastGPSTracking(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal DongleCode As String) As <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true), System.Xml.Serialization.XmlArrayItemAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/BelroroWebservice.Model")> LastLatLong()
            ' Returns an array of LastLatLong items read with the same item namespace rule as the
            ' other array results.
            Dim results() As Object = Me.Invoke("BelroroUser_LastGPSTracking", New Object() {DongleCode})
            ' Nothing results when the response array element is nil.
            Return CType(results(0),LastLatLong())
        End Function
        
        '''<remarks/>
        Public Overloads Sub BelroroUser_LastGPSTrackingAsync(ByVal DongleCode As String)
            ' Short overload without userState.
            Me.BelroroUser_LastGPSTrackingAsync(DongleCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub BelroroUser_LastGPSTrackingAsync(ByVal DongleCode As String, ByVal userState As Object)
            If (Me.BelroroUser_LastGPSTrackingOperationCompleted Is Nothing) Then
                Me.BelroroUser_LastGPSTrackingOperationCompleted = AddressOf Me.OnBelroroUser_LastGPSTrackingOperationCompleted
            End If
            ' Request carries only DongleCode.
            Me.InvokeAsync("BelroroUser_LastGPSTracking", New Object() {DongleCode}, Me.BelroroUser_LastGPSTrackingOperationCompleted, userState)
        End Sub
        
        Private Sub OnBelroroUser_LastGPSTrackingOperationCompleted(ByVal arg As Object)
            If (Not (Me.BelroroUser_LastGPSTrackingCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The first element of Results holds the LastLatLong array for the typed args.
                RaiseEvent BelroroUser_LastGPSTrackingCompleted(Me, New BelroroUser_LastGPSTrackingCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IBelroroService/Shop_ActivePersons", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Shop_ActivePersons(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal DongleCode As String) As <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true), System.Xml.Serialization.XmlArrayItemAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/BelroroWebservice.Model")> ShopActivePerson()
            ' Same request shape as the other DongleCode-only queries, with a ShopActivePerson
            ' array in reply.
            Dim results() As Object = Me.Invoke("Shop_ActivePersons", New Object() {DongleCode})
            ' A nil reply element gives Nothing here, not an empty array.
            Return CType(results(0),ShopActivePerson())
        End Function
        
        '''<remarks/>
        Public Overloads Sub Shop_ActivePersonsAsync(ByVal DongleCode As String)
            ' Forwards with Nothing as userState.
            Me.Shop_ActivePersonsAsync(DongleCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Shop_ActivePersonsAsync(ByVal DongleCode As String, ByVal userState As Object)
            If (Me.Shop_ActivePersonsOperationCompleted Is Nothing) Then
                Me.Shop_ActivePersonsOperationCompleted = AddressOf Me.OnShop_ActivePersonsOperationCompleted
            End If
            ' Starts the request and returns at once; completion arrives through
            ' OnShop_ActivePersonsOperationCompleted.
            Me.InvokeAsync("Shop_ActivePersons", New Object() {DongleCode}, Me.Shop_ActivePersonsOperationCompleted, userState)
        End Sub
        
        Private Sub OnShop_ActivePersonsOperationCompleted(ByVal arg As Object)
            If (Not (Me.Shop_ActivePersonsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results is passed so handlers can read the ShopActivePerson array.
                RaiseEvent Shop_ActivePersonsCompleted(Me, New Shop_ActivePersonsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IBelroroService/SendNotification", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub SendNotification(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal AndroidTokens As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Title As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Content As String)
            ' AndroidTokens is a single string; how several tokens are combined inside it is up to
            ' the caller and the service.
            Me.Invoke("SendNotification", New Object() {AndroidTokens, Title, Content})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SendNotificationAsync(ByVal AndroidTokens As String, ByVal Title As String, ByVal Content As String)
            ' Convenience overload with no userState.
            Me.SendNotificationAsync(AndroidTokens, Title, Content, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SendNotificationAsync(ByVal AndroidTokens As String, ByVal Title As String, ByVal Content As String, ByVal userState As Object)
            If (Me.SendNotificationOperationCompleted Is Nothing) Then
                Me.SendNotificationOperationCompleted = AddressOf Me.OnSendNotificationOperationCompleted
            End If
            ' Values are sent as AndroidTokens, Title, Content; all three are strings, so order is
            ' not checked by the compiler.
            Me.InvokeAsync("SendNotification", New Object() {AndroidTokens, Title, Content}, Me.SendNotificationOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendNotificationOperationCompleted(ByVal arg As Object)
            If (Not (Me.SendNotificationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' No result for this operation; handlers get the plain completion args.
                RaiseEvent SendNotificationCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IBelroroService/Shop_SendNotification", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub Shop_SendNotification(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal AndroidTokens As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Title As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Content As String)
            ' Same signature and argument order as SendNotification but addressed to the
            ' Shop_SendNotification operation, so the two must not be swapped even though they
            ' compile identically.
            Me.Invoke("Shop_SendNotification", New Object() {AndroidTokens, Title, Content})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Shop_SendNotificationAsync(ByVal AndroidTokens As String, ByVal Title As String, ByVal Content As String)
            ' Forwards with no userState.
            Me.Shop_SendNotificationAsync(AndroidTokens, Title, Content, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Shop_SendNotificationAsync(ByVal AndroidTokens As String, ByVal Title As String, ByVal Content As String, ByVal userState As Object)
            If (Me.Shop_SendNotificationOperationCompleted Is Nothing) Then
                Me.Shop_SendNotificationOperationCompleted = AddressOf Me.OnShop_SendNotificationOperationCompleted
            End If
            ' Uses its own callback field, so completions of this call never raise
            ' SendNotificationCompleted.
            Me.InvokeAsync("Shop_SendNotification", New Object() {AndroidTokens, Title, Content}, Me.Shop_SendNotificationOperationCompleted, userState)
        End Sub
        
        Private Sub OnShop_SendNotificationOperationCompleted(ByVal arg As Object)
            If (Not (Me.Shop_SendNotificationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Plain completion args, as the operation returns nothing.
                RaiseEvent Shop_SendNotificationCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IBelroroService/ShopWareHouse", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ShopWareHouse(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal dt As DataTable, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal DongleCode As String) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> String
            ' Sends a DataTable and DongleCode and reads back a string; the table needs a
            ' non-empty TableName to serialize.
            Dim results() As Object = Me.Invoke("ShopWareHouse", New Object() {dt, DongleCode})
            ' Nothing stays Nothing when the response element is nil.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ShopWareHouseAsync(ByVal dt As DataTable, ByVal DongleCode As String)
            ' Short overload without userState.
            Me.ShopWareHouseAsync(dt, DongleCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ShopWareHouseAsync(ByVal dt As DataTable, ByVal DongleCode As String, ByVal userState As Object)
            If (Me.ShopWareHouseOperationCompleted Is Nothing) Then
                Me.ShopWareHouseOperationCompleted = AddressOf Me.OnShopWareHouseOperationCompleted
            End If
            ' Argument order is table first, then DongleCode, matching the synchronous call.
            Me.InvokeAsync("ShopWareHouse", New Object() {dt, DongleCode}, Me.ShopWareHouseOperationCompleted, userState)
        End Sub
        
        Private Sub OnShopWareHouseOperationCompleted(ByVal arg As Object)
            If (Not (Me.ShopWareHouseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The first element of Results carries the string response for the typed args.
                RaiseEvent ShopWareHouseCompleted(Me, New ShopWareHouseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IBelroroService/TemporaryPerson_GetAll", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TemporaryPerson_GetAll(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal DongleCode As String) As <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true), System.Xml.Serialization.XmlArrayItemAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/BelroroWebservice.Model")> Customer()
            ' Despite the operation name, the reply is read as an array of Customer items.
            Dim results() As Object = Me.Invoke("TemporaryPerson_GetAll", New Object() {DongleCode})
            ' Callers should handle both Nothing and a zero-length array.
            Return CType(results(0),Customer())
        End Function
        
        '''<remarks/>
        Public Overloads Sub TemporaryPerson_GetAllAsync(ByVal DongleCode As String)
            ' Forwards with Nothing as userState.
            Me.TemporaryPerson_GetAllAsync(DongleCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub TemporaryPerson_GetAllAsync(ByVal DongleCode As String, ByVal userState As Object)
            If (Me.TemporaryPerson_GetAllOperationCompleted Is Nothing) Then
                Me.TemporaryPerson_GetAllOperationCompleted = AddressOf Me.OnTemporaryPerson_GetAllOperationCompleted
            End If
            ' Request carries only DongleCode.
            Me.InvokeAsync("TemporaryPerson_GetAll", New Object() {DongleCode}, Me.TemporaryPerson_GetAllOperationCompleted, userState)
        End Sub
        
        Private Sub OnTemporaryPerson_GetAllOperationCompleted(ByVal arg As Object)
            If (Not (Me.TemporaryPerson_GetAllCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results is passed so handlers can read the Customer array.
                RaiseEvent TemporaryPerson_GetAllCompleted(Me, New TemporaryPerson_GetAllCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IBelroroService/TemporaryCodeMngDwn_Update", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TemporaryCodeMngDwn_Update(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal dt As DataTable, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal DongleCode As String) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> String
            ' Same request shape as InvoiceHistoryUpdate and ShopWareHouse: a DataTable followed
            ' by DongleCode, with a string in reply.
            Dim results() As Object = Me.Invoke("TemporaryCodeMngDwn_Update", New Object() {dt, DongleCode})
            ' A nil response element yields Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub TemporaryCodeMngDwn_UpdateAsync(ByVal dt As DataTable, ByVal DongleCode As String)
            ' Forwards to the overload that takes a userState, passing Nothing.
            Me.TemporaryCodeMngDwn_UpdateAsync(dt, DongleCode, Nothing)
        End Sub
        
    End Class
    
End Namespace
