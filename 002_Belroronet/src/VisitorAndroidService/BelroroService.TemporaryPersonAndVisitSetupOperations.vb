' Client-side SOAP calls that send DataTable batches to the remote service and fetch GPS and
' position arrays from it. Each operation has the same three parts. A blocking function calls the
' base Invoke and casts the first result. A short async overload forwards with a Nothing user
' state. The full async overload creates a completion delegate once, stores it, and hands the
' request to InvokeAsync. When the request ends, the private handler rewraps the base class's
' InvokeCompletedEventArgs and raises the operation's Completed event, so results reach only
' handlers that are subscribed at that moment.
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
        Public Overloads Sub TemporaryCodeMngDwn_UpdateAsync(ByVal dt As System.Data.DataTable, ByVal DongleCode As String, ByVal userState As Object)
            ' The completion delegate is built on the first async call of this operation and kept
            ' in its field, so every later call reuses the same instance instead of allocating a
            ' new one.
            If (Me.TemporaryCodeMngDwn_UpdateOperationCompleted Is Nothing) Then
                Me.TemporaryCodeMngDwn_UpdateOperationCompleted = AddressOf Me.OnTemporaryCodeMngDwn_UpdateOperationCompleted
            End If
            ' InvokeAsync returns at once and posts the stored delegate back to the
            ' synchronization context captured here, so a call started on a UI thread raises its
            ' Completed event on that thread. The user state is what the event's UserState and
            ' CancelAsync use to identify this particular call.
            Me.InvokeAsync("TemporaryCodeMngDwn_Update", New Object() {dt, DongleCode}, Me.TemporaryCodeMngDwn_UpdateOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the request finishes, whether it succeeded, failed or was cancelled; the base
        ''' class passes its InvokeCompletedEventArgs typed as Object, which is why the cast below
        ''' is needed.
        ''' </summary>
        Private Sub OnTemporaryCodeMngDwn_UpdateOperationCompleted(ByVal arg As Object)
            ' Reads the hidden backing field that Visual Basic generates for the event; with no
            ' handler attached, the cast and the new event args are skipped and the outcome is
            ' dropped.
            If (Not (Me.TemporaryCodeMngDwn_UpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState pass through unchanged, so a failed call
                ' still raises this event with Error set; handlers need to check Error and
                ' Cancelled before they use the result.
                RaiseEvent TemporaryCodeMngDwn_UpdateCompleted(Me, New TemporaryCodeMngDwn_UpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IBelroroService/TemporaryPerson_Update", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TemporaryPerson_Update(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal dt As System.Data.DataTable, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal DongleCode As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal OldAccountSysCode As String) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> String
            ' Blocks the caller for the whole round trip. Invoke finds the method named by the
            ' string on this class to read its SOAP attributes, so renaming the function without
            ' changing the string breaks the call. A server fault is thrown here as a
            ' SoapException. XmlSerializer writes dt, and it refuses a DataTable whose TableName
            ' is not set. Because of IsNullable, a Nothing argument goes out as an xsi:nil element
            ' instead of being left out.
            Dim results() As Object = Me.Invoke("TemporaryPerson_Update", New Object() {dt, DongleCode, OldAccountSysCode})
            ' results(0) holds the return value. A nil response element comes back as Nothing, not
            ' as an empty string, so callers comparing the reply text need to handle both.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub TemporaryPerson_UpdateAsync(ByVal dt As System.Data.DataTable, ByVal DongleCode As String, ByVal OldAccountSysCode As String)
            ' Passes Nothing as the user state, so calls made through this overload carry no value
            ' that a handler or CancelAsync could use to tell one call from another.
            Me.TemporaryPerson_UpdateAsync(dt, DongleCode, OldAccountSysCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub TemporaryPerson_UpdateAsync(ByVal dt As System.Data.DataTable, ByVal DongleCode As String, ByVal OldAccountSysCode As String, ByVal userState As Object)
            ' The delegate is stored on first use. Calls that overlap share it, and only the user
            ' state separates their completions.
            If (Me.TemporaryPerson_UpdateOperationCompleted Is Nothing) Then
                Me.TemporaryPerson_UpdateOperationCompleted = AddressOf Me.OnTemporaryPerson_UpdateOperationCompleted
            End If
            ' The three values travel as child elements of the wrapped request in this array
            ' order. Swapping dt and OldAccountSysCode here would send each value under the wrong
            ' element name.
            Me.InvokeAsync("TemporaryPerson_Update", New Object() {dt, DongleCode, OldAccountSysCode}, Me.TemporaryPerson_UpdateOperationCompleted, userState)
        End Sub
        
        Private Sub OnTemporaryPerson_UpdateOperationCompleted(ByVal arg As Object)
            ' With no subscriber, nothing below runs, and the returned string from the server is
            ' not delivered anywhere.
            If (Not (Me.TemporaryPerson_UpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the same four values in the operation-specific args type, so handlers of
                ' this event receive a strongly typed argument rather than the general base-class
                ' one.
                RaiseEvent TemporaryPerson_UpdateCompleted(Me, New TemporaryPerson_UpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IBelroroService/TemporaryPerson_UpdateV2", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TemporaryPerson_UpdateV2(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal dt As System.Data.DataTable, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal DongleCode As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal OldAccountSysCode As String) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> String
            ' Same three parameters as TemporaryPerson_Update, but the method name and SOAP action
            ' differ. The server therefore dispatches this request to its V2 operation, and the
            ' reply is read the same way.
            Dim results() As Object = Me.Invoke("TemporaryPerson_UpdateV2", New Object() {dt, DongleCode, OldAccountSysCode})
            ' As with the first version, a nil reply becomes Nothing; any other reply is returned
            ' exactly as the server sent it.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub TemporaryPerson_UpdateV2Async(ByVal dt As System.Data.DataTable, ByVal DongleCode As String, ByVal OldAccountSysCode As String)
            ' Forwards with a Nothing user state. A handler of TemporaryPerson_UpdateV2Completed
            ' then sees Nothing in UserState for calls started here.
            Me.TemporaryPerson_UpdateV2Async(dt, DongleCode, OldAccountSysCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub TemporaryPerson_UpdateV2Async(ByVal dt As System.Data.DataTable, ByVal DongleCode As String, ByVal OldAccountSysCode As String, ByVal userState As Object)
            ' Uses a field and handler separate from the non-V2 operation, so completions of the
            ' two operations never share a callback or an event.
            If (Me.TemporaryPerson_UpdateV2OperationCompleted Is Nothing) Then
                Me.TemporaryPerson_UpdateV2OperationCompleted = AddressOf Me.OnTemporaryPerson_UpdateV2OperationCompleted
            End If
            ' The operation name passed here must stay in step with the function name above,
            ' because the base class reads the SOAP attributes of that method for the async
            ' request too.
            Me.InvokeAsync("TemporaryPerson_UpdateV2", New Object() {dt, DongleCode, OldAccountSysCode}, Me.TemporaryPerson_UpdateV2OperationCompleted, userState)
        End Sub
        
        Private Sub OnTemporaryPerson_UpdateV2OperationCompleted(ByVal arg As Object)
            ' The check makes an unsubscribed V2 call complete silently, including when it failed.
            If (Not (Me.TemporaryPerson_UpdateV2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the V2 event only. Handlers attached to TemporaryPerson_UpdateCompleted
                ' are not notified of V2 calls.
                RaiseEvent TemporaryPerson_UpdateV2Completed(Me, New TemporaryPerson_UpdateV2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IBelroroService/PersonCommercial_Update", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PersonCommercial_Update(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal dt As System.Data.DataTable, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal DongleCode As String) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> String
            ' Sends a table and the code with no third argument. For example, a DataTable named
            ' with TableName and holding three rows is written as its schema plus those rows
            ' inside the wrapped PersonCommercial_Update element, followed by the code element.
            Dim results() As Object = Me.Invoke("PersonCommercial_Update", New Object() {dt, DongleCode})
            ' The reply string is returned as is, and a nil reply yields Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub PersonCommercial_UpdateAsync(ByVal dt As System.Data.DataTable, ByVal DongleCode As String)
            ' Shortcut overload. The only difference from the next overload is that the user state
            ' is Nothing.
            Me.PersonCommercial_UpdateAsync(dt, DongleCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub PersonCommercial_UpdateAsync(ByVal dt As System.Data.DataTable, ByVal DongleCode As String, ByVal userState As Object)
            ' The delegate field is filled lazily, so the first async call of this operation
            ' creates the handler reference and all later ones reuse it.
            If (Me.PersonCommercial_UpdateOperationCompleted Is Nothing) Then
                Me.PersonCommercial_UpdateOperationCompleted = AddressOf Me.OnPersonCommercial_UpdateOperationCompleted
            End If
            ' The rows of dt are serialized when the request is sent, so changing the table from
            ' another thread before the call completes can affect what is sent.
            Me.InvokeAsync("PersonCommercial_Update", New Object() {dt, DongleCode}, Me.PersonCommercial_UpdateOperationCompleted, userState)
        End Sub
        
        Private Sub OnPersonCommercial_UpdateOperationCompleted(ByVal arg As Object)
            ' An event with no handler makes the completed result unreachable, because the async
            ' path has no return value.
            If (Not (Me.PersonCommercial_UpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' UserState here is whatever was passed to PersonCommercial_UpdateAsync, or
                ' Nothing from the two-argument overload.
                RaiseEvent PersonCommercial_UpdateCompleted(Me, New PersonCommercial_UpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IBelroroService/VisitScadule_Update", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function VisitScadule_Update(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal dt As System.Data.DataTable, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal DongleCode As String) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> String
            ' Blocking call for the VisitScadule_Update action. The operation string keeps the
            ' same spelling as the function and the SOAP action, and all three must match for the
            ' request to reach the server's operation.
            Dim results() As Object = Me.Invoke("VisitScadule_Update", New Object() {dt, DongleCode})
            ' First and only result element, cast to String. A nil element gives Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub VisitScadule_UpdateAsync(ByVal dt As System.Data.DataTable, ByVal DongleCode As String)
            ' Forwards with a Nothing state, the same as the other two-argument overloads in this
            ' class.
            Me.VisitScadule_UpdateAsync(dt, DongleCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub VisitScadule_UpdateAsync(ByVal dt As System.Data.DataTable, ByVal DongleCode As String, ByVal userState As Object)
            ' The delegate is created once per client instance, not per call.
            If (Me.VisitScadule_UpdateOperationCompleted Is Nothing) Then
                Me.VisitScadule_UpdateOperationCompleted = AddressOf Me.OnVisitScadule_UpdateOperationCompleted
            End If
            ' Returns immediately. The server reply arrives later through
            ' OnVisitScadule_UpdateOperationCompleted on the caller's captured context.
            Me.InvokeAsync("VisitScadule_Update", New Object() {dt, DongleCode}, Me.VisitScadule_UpdateOperationCompleted, userState)
        End Sub
        
        Private Sub OnVisitScadule_UpdateOperationCompleted(ByVal arg As Object)
            ' Skips building event args when nothing listens to VisitScadule_UpdateCompleted.
            If (Not (Me.VisitScadule_UpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent VisitScadule_UpdateCompleted(Me, New VisitScadule_UpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IBelroroService/Zone_Update", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Zone_Update(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal dt As System.Data.DataTable, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal DongleCode As String) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> String
            ' Invoke wraps dt and DongleCode in a Zone_Update element in the request namespace.
            ' The reply is read from the matching wrapped response element in the response
            ' namespace.
            Dim results() As Object = Me.Invoke("Zone_Update", New Object() {dt, DongleCode})
            ' The cast succeeds for a string or a nil reply. The result element itself is declared
            ' nullable.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Zone_UpdateAsync(ByVal dt As System.Data.DataTable, ByVal DongleCode As String)
            ' Calls the three-argument overload so that both async paths share one place where the
            ' delegate is set up.
            Me.Zone_UpdateAsync(dt, DongleCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Zone_UpdateAsync(ByVal dt As System.Data.DataTable, ByVal DongleCode As String, ByVal userState As Object)
            ' Creates and stores the completion delegate the first time a Zone_Update async call
            ' is made.
            If (Me.Zone_UpdateOperationCompleted Is Nothing) Then
                Me.Zone_UpdateOperationCompleted = AddressOf Me.OnZone_UpdateOperationCompleted
            End If
            ' The array must contain exactly these two values in this order to line up with the
            ' parameters of Zone_Update.
            Me.InvokeAsync("Zone_Update", New Object() {dt, DongleCode}, Me.Zone_UpdateOperationCompleted, userState)
        End Sub
        
        Private Sub OnZone_UpdateOperationCompleted(ByVal arg As Object)
            If (Not (Me.Zone_UpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Every completion, successful or not, raises Zone_UpdateCompleted with the
                ' base-class Error and Cancelled flags.
                RaiseEvent Zone_UpdateCompleted(Me, New Zone_UpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IBelroroService/WareHouse_Update", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function WareHouse_Update(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal dt As System.Data.DataTable, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal DongleCode As String) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> String
            ' Blocking call for WareHouse_Update. A Nothing dt is sent as a nil element instead of
            ' raising an exception on the client, because the parameter is marked IsNullable.
            Dim results() As Object = Me.Invoke("WareHouse_Update", New Object() {dt, DongleCode})
            ' Returns the reply text unchanged, or Nothing for a nil reply.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub WareHouse_UpdateAsync(ByVal dt As System.Data.DataTable, ByVal DongleCode As String)
            ' Supplies Nothing as the user state, so CancelAsync has no distinct value to target
            ' for calls started here.
            Me.WareHouse_UpdateAsync(dt, DongleCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub WareHouse_UpdateAsync(ByVal dt As System.Data.DataTable, ByVal DongleCode As String, ByVal userState As Object)
            ' The lazy check means the handler reference is created at most once per client
            ' instance.
            If (Me.WareHouse_UpdateOperationCompleted Is Nothing) Then
                Me.WareHouse_UpdateOperationCompleted = AddressOf Me.OnWareHouse_UpdateOperationCompleted
            End If
            ' Queues the request and returns. Handlers learn the outcome only through
            ' WareHouse_UpdateCompleted.
            Me.InvokeAsync("WareHouse_Update", New Object() {dt, DongleCode}, Me.WareHouse_UpdateOperationCompleted, userState)
        End Sub
        
        Private Sub OnWareHouse_UpdateOperationCompleted(ByVal arg As Object)
            ' No subscriber means the outcome is discarded.
            If (Not (Me.WareHouse_UpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent WareHouse_UpdateCompleted(Me, New WareHouse_UpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IBelroroService/StockDetailRemain_Update", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function StockDetailRemain_Update(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal dt As System.Data.DataTable, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal DongleCode As String) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> String
            ' Sends the table and code for the StockDetailRemain_Update action and blocks until
            ' the reply arrives. A transport failure or SOAP fault is thrown to the caller.
            Dim results() As Object = Me.Invoke("StockDetailRemain_Update", New Object() {dt, DongleCode})
            ' results(0) is the only entry read; the operation declares no out values.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub StockDetailRemain_UpdateAsync(ByVal dt As System.Data.DataTable, ByVal DongleCode As String)
            ' Forwards to the state-taking overload with Nothing.
            Me.StockDetailRemain_UpdateAsync(dt, DongleCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub StockDetailRemain_UpdateAsync(ByVal dt As System.Data.DataTable, ByVal DongleCode As String, ByVal userState As Object)
            ' First async use fills the delegate field, and subsequent calls reuse it.
            If (Me.StockDetailRemain_UpdateOperationCompleted Is Nothing) Then
                Me.StockDetailRemain_UpdateOperationCompleted = AddressOf Me.OnStockDetailRemain_UpdateOperationCompleted
            End If
            ' Order and count of the array entries must follow the parameters of
            ' StockDetailRemain_Update.
            Me.InvokeAsync("StockDetailRemain_Update", New Object() {dt, DongleCode}, Me.StockDetailRemain_UpdateOperationCompleted, userState)
        End Sub
        
        Private Sub OnStockDetailRemain_UpdateOperationCompleted(ByVal arg As Object)
            If (Not (Me.StockDetailRemain_UpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands the base-class results to StockDetailRemain_UpdateCompletedEventArgs
                ' together with the same error, cancel flag and user state.
                RaiseEvent StockDetailRemain_UpdateCompleted(Me, New StockDetailRemain_UpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IBelroroService/GPSTracking_GetAll", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GPSTracking_GetAll(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal DongleCode As String) As <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true), System.Xml.Serialization.XmlArrayItemAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/BelroroWebservice.Model")> GPSTracking()
            ' Only DongleCode goes out. The reply is an array whose item elements must be in the
            ' data-contract namespace named on the return attribute, or XmlSerializer skips them
            ' as unknown elements and the items are lost.
            Dim results() As Object = Me.Invoke("GPSTracking_GetAll", New Object() {DongleCode})
            ' A nil reply gives Nothing, while a reply with zero items gives an empty array, so
            ' callers can meet either one for "no data".
            Return CType(results(0),GPSTracking())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GPSTracking_GetAllAsync(ByVal DongleCode As String)
            ' Forwards with a Nothing user state.
            Me.GPSTracking_GetAllAsync(DongleCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GPSTracking_GetAllAsync(ByVal DongleCode As String, ByVal userState As Object)
            ' Stores the GPS completion delegate the first time it is needed.
            If (Me.GPSTracking_GetAllOperationCompleted Is Nothing) Then
                Me.GPSTracking_GetAllOperationCompleted = AddressOf Me.OnGPSTracking_GetAllOperationCompleted
            End If
            ' The single-element array matches the single parameter of GPSTracking_GetAll.
            Me.InvokeAsync("GPSTracking_GetAll", New Object() {DongleCode}, Me.GPSTracking_GetAllOperationCompleted, userState)
        End Sub
        
        Private Sub OnGPSTracking_GetAllOperationCompleted(ByVal arg As Object)
            If (Not (Me.GPSTracking_GetAllCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The results array carries the deserialized GPSTracking array, which handlers
                ' receive through the typed event args.
                RaiseEvent GPSTracking_GetAllCompleted(Me, New GPSTracking_GetAllCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IBelroroService/Person_GetLatLang", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Person_GetLatLang(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal DongleCode As String, ByVal OnlyUpdated As Boolean, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal OnlyUpdatedSpecified As Boolean) As <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true), System.Xml.Serialization.XmlArrayItemAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/BelroroWebservice.Model")> PersonLatLang()
            ' OnlyUpdatedSpecified follows the XmlSerializer Specified convention: it is never
            ' written itself, but it decides whether OnlyUpdated is written. For example, ("x",
            ' True, False) sends no OnlyUpdated element at all, while ("x", True, True) sends it
            ' with the value true. It still takes a slot in the array because Invoke matches
            ' values to parameters by position.
            Dim results() As Object = Me.Invoke("Person_GetLatLang", New Object() {DongleCode, OnlyUpdated, OnlyUpdatedSpecified})
            ' Cast to the PersonLatLang array type. A nil reply gives Nothing, and an empty list
            ' gives a zero-length array.
            Return CType(results(0),PersonLatLang())
        End Function
        
        '''<remarks/>
        Public Overloads Sub Person_GetLatLangAsync(ByVal DongleCode As String, ByVal OnlyUpdated As Boolean, ByVal OnlyUpdatedSpecified As Boolean)
            ' Both Boolean flags pass through unchanged. Leaving OnlyUpdatedSpecified False here
            ' also drops OnlyUpdated from the async request.
            Me.Person_GetLatLangAsync(DongleCode, OnlyUpdated, OnlyUpdatedSpecified, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Person_GetLatLangAsync(ByVal DongleCode As String, ByVal OnlyUpdated As Boolean, ByVal OnlyUpdatedSpecified As Boolean, ByVal userState As Object)
            ' The delegate is created once and reused for every later Person_GetLatLang async
            ' call.
            If (Me.Person_GetLatLangOperationCompleted Is Nothing) Then
                Me.Person_GetLatLangOperationCompleted = AddressOf Me.OnPerson_GetLatLangOperationCompleted
            End If
            ' Same three-value array as the blocking call. The ignored flag must stay in third
            ' position, or OnlyUpdated would be read from the wrong slot.
            Me.InvokeAsync("Person_GetLatLang", New Object() {DongleCode, OnlyUpdated, OnlyUpdatedSpecified}, Me.Person_GetLatLangOperationCompleted, userState)
        End Sub
        
        Private Sub OnPerson_GetLatLangOperationCompleted(ByVal arg As Object)
            If (Not (Me.Person_GetLatLangCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the base-class results to the typed Person_GetLatLang event args.
                RaiseEvent Person_GetLatLangCompleted(Me, New Person_GetLatLangCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IBelroroService/GoodsGroup1PersonAccount_Update", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GoodsGroup1PersonAccount_Update(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal dt As System.Data.DataTable, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal DongleCode As String) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> String
            ' Blocking send of the table for GoodsGroup1PersonAccount_Update; the shape matches
            ' the other table updates here.
            Dim results() As Object = Me.Invoke("GoodsGroup1PersonAccount_Update", New Object() {dt, DongleCode})
            ' Returns the reply string, or Nothing when the server replies nil.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GoodsGroup1PersonAccount_UpdateAsync(ByVal dt As System.Data.DataTable, ByVal DongleCode As String)
            ' Nothing as the user state gives handlers Nothing in UserState.
            Me.GoodsGroup1PersonAccount_UpdateAsync(dt, DongleCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GoodsGroup1PersonAccount_UpdateAsync(ByVal dt As System.Data.DataTable, ByVal DongleCode As String, ByVal userState As Object)
            ' Lazily stores the delegate, so a handler reference exists only after the first async
            ' call.
            If (Me.GoodsGroup1PersonAccount_UpdateOperationCompleted Is Nothing) Then
                Me.GoodsGroup1PersonAccount_UpdateOperationCompleted = AddressOf Me.OnGoodsGroup1PersonAccount_UpdateOperationCompleted
            End If
            ' The operation name ends in 1 and must not be confused with the group 2 call below;
            ' each name selects a different SOAP action.
            Me.InvokeAsync("GoodsGroup1PersonAccount_Update", New Object() {dt, DongleCode}, Me.GoodsGroup1PersonAccount_UpdateOperationCompleted, userState)
        End Sub
        
        Private Sub OnGoodsGroup1PersonAccount_UpdateOperationCompleted(ByVal arg As Object)
            If (Not (Me.GoodsGroup1PersonAccount_UpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises only the group 1 event, even when a group 2 call finishes at the same
                ' time.
                RaiseEvent GoodsGroup1PersonAccount_UpdateCompleted(Me, New GoodsGroup1PersonAccount_UpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IBelroroService/GoodsGroup2PersonAccount_Update", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GoodsGroup2PersonAccount_Update(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal dt As System.Data.DataTable, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal DongleCode As String) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> String
            ' Same contract as the group 1 call, sent under the GoodsGroup2PersonAccount_Update
            ' action.
            Dim results() As Object = Me.Invoke("GoodsGroup2PersonAccount_Update", New Object() {dt, DongleCode})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GoodsGroup2PersonAccount_UpdateAsync(ByVal dt As System.Data.DataTable, ByVal DongleCode As String)
            ' Forwards with a Nothing user state.
            Me.GoodsGroup2PersonAccount_UpdateAsync(dt, DongleCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GoodsGroup2PersonAccount_UpdateAsync(ByVal dt As System.Data.DataTable, ByVal DongleCode As String, ByVal userState As Object)
            ' Keeps a separate delegate from group 1, so the two completions never cross.
            If (Me.GoodsGroup2PersonAccount_UpdateOperationCompleted Is Nothing) Then
                Me.GoodsGroup2PersonAccount_UpdateOperationCompleted = AddressOf Me.OnGoodsGroup2PersonAccount_UpdateOperationCompleted
            End If
            ' Queues the group 2 request and returns immediately.
            Me.InvokeAsync("GoodsGroup2PersonAccount_Update", New Object() {dt, DongleCode}, Me.GoodsGroup2PersonAccount_UpdateOperationCompleted, userState)
        End Sub
        
        Private Sub OnGoodsGroup2PersonAccount_UpdateOperationCompleted(ByVal arg As Object)
            If (Not (Me.GoodsGroup2PersonAccount_UpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Rewraps the results for GoodsGroup2PersonAccount_UpdateCompleted handlers.
                RaiseEvent GoodsGroup2PersonAccount_UpdateCompleted(Me, New GoodsGroup2PersonAccount_UpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IBelroroService/Promotion_Update", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Promotion_Update(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal dt As System.Data.DataTable, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal DongleCode As String) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> String
            ' Blocking Promotion_Update call. The table is serialized with its schema, and a table
            ' with zero rows still sends the schema.
            Dim results() As Object = Me.Invoke("Promotion_Update", New Object() {dt, DongleCode})
            ' The reply is returned as sent, and nil becomes Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Promotion_UpdateAsync(ByVal dt As System.Data.DataTable, ByVal DongleCode As String)
            ' Uses Nothing as the user state.
            Me.Promotion_UpdateAsync(dt, DongleCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Promotion_UpdateAsync(ByVal dt As System.Data.DataTable, ByVal DongleCode As String, ByVal userState As Object)
            ' The first async call creates the delegate that all later calls reuse.
            If (Me.Promotion_UpdateOperationCompleted Is Nothing) Then
                Me.Promotion_UpdateOperationCompleted = AddressOf Me.OnPromotion_UpdateOperationCompleted
            End If
            ' Queues the request; the result arrives only through Promotion_UpdateCompleted.
            Me.InvokeAsync("Promotion_Update", New Object() {dt, DongleCode}, Me.Promotion_UpdateOperationCompleted, userState)
        End Sub
        
        Private Sub OnPromotion_UpdateOperationCompleted(ByVal arg As Object)
            If (Not (Me.Promotion_UpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are passed on, so handlers can tell a failed promotion
                ' update from a successful one.
                RaiseEvent Promotion_UpdateCompleted(Me, New Promotion_UpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IBelroroService/VisitsCategory_Update", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function VisitsCategory_Update(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal dt As System.Data.DataTable, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal DongleCode As String) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> String
            ' Blocking VisitsCategory_Update call. A SOAP fault from the server surfaces here as
            ' an exception, not as a returned string.
            Dim results() As Object = Me.Invoke("VisitsCategory_Update", New Object() {dt, DongleCode})
            ' Single return value, cast to String, with nil giving Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub VisitsCategory_UpdateAsync(ByVal dt As System.Data.DataTable, ByVal DongleCode As String)
            ' Forwards with a Nothing state.
            Me.VisitsCategory_UpdateAsync(dt, DongleCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub VisitsCategory_UpdateAsync(ByVal dt As System.Data.DataTable, ByVal DongleCode As String, ByVal userState As Object)
            ' The delegate is created once per client instance.
            If (Me.VisitsCategory_UpdateOperationCompleted Is Nothing) Then
                Me.VisitsCategory_UpdateOperationCompleted = AddressOf Me.OnVisitsCategory_UpdateOperationCompleted
            End If
            ' The array entries line up with dt and DongleCode in that order.
            Me.InvokeAsync("VisitsCategory_Update", New Object() {dt, DongleCode}, Me.VisitsCategory_UpdateOperationCompleted, userState)
        End Sub
        
        Private Sub OnVisitsCategory_UpdateOperationCompleted(ByVal arg As Object)
            ' Unsubscribed completions are dropped without building event args.
            If (Not (Me.VisitsCategory_UpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers receive the reply, error, cancel flag and user state of this
                ' VisitsCategory_Update call.
                RaiseEvent VisitsCategory_UpdateCompleted(Me, New VisitsCategory_UpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
