' Provides client calls to remote SOAP operations, most of which send a DataTable and a code
' string and get back one string, plus one user-management operation that takes many separate
' fields. Each operation has a blocking function that calls Invoke and returns the first reply
' value as a String. Each operation also has an event-based form made of three parts: a short
' overload that passes Nothing as user state, a full overload that stores a callback delegate in a
' per-operation field and calls InvokeAsync, and a private handler that wraps the reply in a typed
' args object and raises the matching Completed event. The operation name string given to Invoke
' and InvokeAsync must match the name of the blocking function, because the base class reads that
' function's attributes to build the request.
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
        
        ''' <summary>
        ''' Starts Stock_AddOne without blocking the caller. The reply arrives later through the
        ''' Stock_AddOneCompleted event. userState comes back unchanged in the event args, and
        ''' HttpWebClientProtocol.CancelAsync uses it to find the call, so give each outstanding
        ''' call its own object if calls must be told apart or cancelled.
        ''' </summary>
        Public Overloads Sub Stock_AddOneAsync(ByVal dt As System.Data.DataTable, ByVal DongleCode As String, ByVal userState As Object)
            ' The callback delegate is created on the first call only and stored in a field. Later
            ' calls reuse the same instance instead of creating a new delegate each time.
            If (Me.Stock_AddOneOperationCompleted Is Nothing) Then
                Me.Stock_AddOneOperationCompleted = AddressOf Me.OnStock_AddOneOperationCompleted
            End If
            ' The parameter array is sent to the "Stock_AddOne" operation in this order (dt, then
            ' DongleCode). InvokeAsync returns at once, and the stored callback runs when the
            ' reply or an error arrives.
            Me.InvokeAsync("Stock_AddOne", New Object() {dt, DongleCode}, Me.Stock_AddOneOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the base class reports that a Stock_AddOne call has finished. arg is always
        ''' the InvokeCompletedEventArgs built by InvokeAsync, so the cast below does not fail for
        ''' calls started through this class.
        ''' </summary>
        Private Sub OnStock_AddOneOperationCompleted(ByVal arg As Object)
            ' Stock_AddOneCompletedEvent is the hidden backing field that Visual Basic creates for
            ' the Stock_AddOneCompleted event. When nothing is subscribed it is Nothing, and the
            ' reply, including any error, is dropped without notice.
            If (Not (Me.Stock_AddOneCompletedEvent) Is Nothing) Then
                ' The cast is needed because the callback delegate type passes an Object. The
                ' results, error, cancellation flag and user state all come from this one object.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error and Cancelled are passed through together, so subscribers must
                ' check Error and Cancelled before they use the reply. The event is raised through
                ' the synchronization context captured when the call started, for example the UI
                ' thread of a forms application.
                RaiseEvent Stock_AddOneCompleted(Me, New Stock_AddOneCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The SOAP action and namespaces in this attribute decide the message envelope.
        ''' Use:=Literal with Wrapped parameter style means dt and DongleCode become child elements
        ''' of one wrapper element named after the operation. IsNullable:=true lets a Nothing
        ''' argument go out as an explicit nil element instead of being left out.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IBelroroService/Stock_AddOneV2", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Stock_AddOneV2(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal dt As System.Data.DataTable, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal DongleCode As String) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> String
            ' Invoke blocks until the reply arrives. It finds this function by the name string and
            ' reads its attributes, so renaming the function without changing the string stops the
            ' call from working. A SOAP fault comes back as an exception thrown from this line.
            Dim results() As Object = Me.Invoke("Stock_AddOneV2", New Object() {dt, DongleCode})
            ' The reply has exactly one value, the string result, so index 0 is taken. A nil reply
            ' gives Nothing, because CType of Nothing to String is Nothing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Convenience overload for callers that do not need a user state; it forwards Nothing. The
        ''' completion event then reports Nothing as UserState.
        ''' </summary>
        Public Overloads Sub Stock_AddOneV2Async(ByVal dt As System.Data.DataTable, ByVal DongleCode As String)
            Me.Stock_AddOneV2Async(dt, DongleCode, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same pattern as the other async starters, aimed at the "Stock_AddOneV2" operation. Its
        ''' result is raised through Stock_AddOneV2Completed, not through the Stock_AddOne event.
        ''' </summary>
        Public Overloads Sub Stock_AddOneV2Async(ByVal dt As System.Data.DataTable, ByVal DongleCode As String, ByVal userState As Object)
            ' Each operation has its own callback field. If this field pointed at another
            ' operation's handler, replies would be raised on the wrong event.
            If (Me.Stock_AddOneV2OperationCompleted Is Nothing) Then
                Me.Stock_AddOneV2OperationCompleted = AddressOf Me.OnStock_AddOneV2OperationCompleted
            End If
            ' The argument order must match the parameter order of Stock_AddOneV2, because the
            ' base class serializes the array against that function's signature.
            Me.InvokeAsync("Stock_AddOneV2", New Object() {dt, DongleCode}, Me.Stock_AddOneV2OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Same dispatch as the other completion handlers. It builds
        ''' Stock_AddOneV2CompletedEventArgs so that subscribers get a typed wrapper around the raw
        ''' results array.
        ''' </summary>
        Private Sub OnStock_AddOneV2OperationCompleted(ByVal arg As Object)
            ' No subscriber means no work; the results array is not examined at all.
            If (Not (Me.Stock_AddOneV2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Stock_AddOneV2Completed(Me, New Stock_AddOneV2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' PersonGroup1_Update has the same wire shape as the stock calls: a nullable DataTable and
        ''' a nullable code string in, and one nullable string out.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IBelroroService/PersonGroup1_Update", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PersonGroup1_Update(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal dt As System.Data.DataTable, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal DongleCode As String) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> String
            ' The table is serialized by XmlSerializer as part of the request. Its schema and rows
            ' go over the wire, so a large table increases the request size to match.
            Dim results() As Object = Me.Invoke("PersonGroup1_Update", New Object() {dt, DongleCode})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as user state. Because of that, calls started this way all carry
        ''' the same Nothing state and cannot be told apart in the completion event.
        ''' </summary>
        Public Overloads Sub PersonGroup1_UpdateAsync(ByVal dt As System.Data.DataTable, ByVal DongleCode As String)
            Me.PersonGroup1_UpdateAsync(dt, DongleCode, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts PersonGroup1_Update on a background request. The delegate field is filled on the
        ''' first use, and the result is delivered by OnPersonGroup1_UpdateOperationCompleted.
        ''' </summary>
        Public Overloads Sub PersonGroup1_UpdateAsync(ByVal dt As System.Data.DataTable, ByVal DongleCode As String, ByVal userState As Object)
            If (Me.PersonGroup1_UpdateOperationCompleted Is Nothing) Then
                Me.PersonGroup1_UpdateOperationCompleted = AddressOf Me.OnPersonGroup1_UpdateOperationCompleted
            End If
            Me.InvokeAsync("PersonGroup1_Update", New Object() {dt, DongleCode}, Me.PersonGroup1_UpdateOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the generic completion args into PersonGroup1_UpdateCompletedEventArgs and raises
        ''' the event, but only while at least one handler is attached.
        ''' </summary>
        Private Sub OnPersonGroup1_UpdateOperationCompleted(ByVal arg As Object)
            If (Not (Me.PersonGroup1_UpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent PersonGroup1_UpdateCompleted(Me, New PersonGroup1_UpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' PersonGroup2_Update mirrors PersonGroup1_Update and differs only in the operation name
        ''' and SOAP action. It has its own callback field and event, so replies from the two never
        ''' mix.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IBelroroService/PersonGroup2_Update", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PersonGroup2_Update(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal dt As System.Data.DataTable, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal DongleCode As String) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> String
            ' Blocking call. On success the single returned string is the whole result, and on a
            ' fault Invoke throws instead of returning.
            Dim results() As Object = Me.Invoke("PersonGroup2_Update", New Object() {dt, DongleCode})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Overload without user state; it forwards Nothing to the full overload.
        ''' </summary>
        Public Overloads Sub PersonGroup2_UpdateAsync(ByVal dt As System.Data.DataTable, ByVal DongleCode As String)
            Me.PersonGroup2_UpdateAsync(dt, DongleCode, Nothing)
        End Sub
        
        ''' <summary>
        ''' The field check before InvokeAsync makes sure the callback exists before the request is
        ''' queued, so the completion always has a handler to call.
        ''' </summary>
        Public Overloads Sub PersonGroup2_UpdateAsync(ByVal dt As System.Data.DataTable, ByVal DongleCode As String, ByVal userState As Object)
            If (Me.PersonGroup2_UpdateOperationCompleted Is Nothing) Then
                Me.PersonGroup2_UpdateOperationCompleted = AddressOf Me.OnPersonGroup2_UpdateOperationCompleted
            End If
            Me.InvokeAsync("PersonGroup2_Update", New Object() {dt, DongleCode}, Me.PersonGroup2_UpdateOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises PersonGroup2_UpdateCompleted with the reply. When no one listens, the reply is
        ''' discarded.
        ''' </summary>
        Private Sub OnPersonGroup2_UpdateOperationCompleted(ByVal arg As Object)
            If (Not (Me.PersonGroup2_UpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent PersonGroup2_UpdateCompleted(Me, New PersonGroup2_UpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Person_Update sends the same table-plus-code pair. The string reply is handed back
        ''' unchanged, and this client gives it no further meaning.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IBelroroService/Person_Update", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Person_Update(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal dt As System.Data.DataTable, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal DongleCode As String) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> String
            ' The name string must stay the same as the function name, because Invoke resolves the
            ' SOAP method by this name on the client type.
            Dim results() As Object = Me.Invoke("Person_Update", New Object() {dt, DongleCode})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards to the three-argument overload with Nothing as user state.
        ''' </summary>
        Public Overloads Sub Person_UpdateAsync(ByVal dt As System.Data.DataTable, ByVal DongleCode As String)
            Me.Person_UpdateAsync(dt, DongleCode, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts Person_Update in the background. Several calls may run at once, and each
        ''' completes through the same handler, told apart only by its userState.
        ''' </summary>
        Public Overloads Sub Person_UpdateAsync(ByVal dt As System.Data.DataTable, ByVal DongleCode As String, ByVal userState As Object)
            If (Me.Person_UpdateOperationCompleted Is Nothing) Then
                Me.Person_UpdateOperationCompleted = AddressOf Me.OnPerson_UpdateOperationCompleted
            End If
            Me.InvokeAsync("Person_Update", New Object() {dt, DongleCode}, Me.Person_UpdateOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for Person_Update. It has the same structure as the others, so a
        ''' change to the dispatch pattern must be made in every handler.
        ''' </summary>
        Private Sub OnPerson_UpdateOperationCompleted(ByVal arg As Object)
            If (Not (Me.Person_UpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Person_UpdateCompleted(Me, New Person_UpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Person_Update_WithoutDelete is a separate SOAP operation with its own action. Choosing
        ''' between it and Person_Update is up to the caller, because the client sends both in the
        ''' same way.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IBelroroService/Person_Update_WithoutDelete", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Person_Update_WithoutDelete(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal dt As System.Data.DataTable, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal DongleCode As String) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> String
            ' Sends dt and DongleCode in that order and blocks until the single string reply comes
            ' back.
            Dim results() As Object = Me.Invoke("Person_Update_WithoutDelete", New Object() {dt, DongleCode})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as user state.
        ''' </summary>
        Public Overloads Sub Person_Update_WithoutDeleteAsync(ByVal dt As System.Data.DataTable, ByVal DongleCode As String)
            Me.Person_Update_WithoutDeleteAsync(dt, DongleCode, Nothing)
        End Sub
        
        ''' <summary>
        ''' Background version of Person_Update_WithoutDelete. It reuses its own delegate field once
        ''' that field is set.
        ''' </summary>
        Public Overloads Sub Person_Update_WithoutDeleteAsync(ByVal dt As System.Data.DataTable, ByVal DongleCode As String, ByVal userState As Object)
            If (Me.Person_Update_WithoutDeleteOperationCompleted Is Nothing) Then
                Me.Person_Update_WithoutDeleteOperationCompleted = AddressOf Me.OnPerson_Update_WithoutDeleteOperationCompleted
            End If
            Me.InvokeAsync("Person_Update_WithoutDelete", New Object() {dt, DongleCode}, Me.Person_Update_WithoutDeleteOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the reply in Person_Update_WithoutDeleteCompletedEventArgs and raises the event
        ''' only if a handler is attached.
        ''' </summary>
        Private Sub OnPerson_Update_WithoutDeleteOperationCompleted(ByVal arg As Object)
            If (Not (Me.Person_Update_WithoutDeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Person_Update_WithoutDeleteCompleted(Me, New Person_Update_WithoutDeleteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The V2 operation has its own SOAP action and cannot be swapped with the non-V2 one, even
        ''' though the parameters and return type are the same.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IBelroroService/Person_Update_WithoutDeleteV2", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Person_Update_WithoutDeleteV2(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal dt As System.Data.DataTable, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal DongleCode As String) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> String
            ' Blocking call that returns the first reply value as a String.
            Dim results() As Object = Me.Invoke("Person_Update_WithoutDeleteV2", New Object() {dt, DongleCode})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Overload without user state; it forwards Nothing.
        ''' </summary>
        Public Overloads Sub Person_Update_WithoutDeleteV2Async(ByVal dt As System.Data.DataTable, ByVal DongleCode As String)
            Me.Person_Update_WithoutDeleteV2Async(dt, DongleCode, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts Person_Update_WithoutDeleteV2 in the background, with a result delivered by its
        ''' own handler and event.
        ''' </summary>
        Public Overloads Sub Person_Update_WithoutDeleteV2Async(ByVal dt As System.Data.DataTable, ByVal DongleCode As String, ByVal userState As Object)
            If (Me.Person_Update_WithoutDeleteV2OperationCompleted Is Nothing) Then
                Me.Person_Update_WithoutDeleteV2OperationCompleted = AddressOf Me.OnPerson_Update_WithoutDeleteV2OperationCompleted
            End If
            Me.InvokeAsync("Person_Update_WithoutDeleteV2", New Object() {dt, DongleCode}, Me.Person_Update_WithoutDeleteV2OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises Person_Update_WithoutDeleteV2Completed with results, error, cancellation flag and
        ''' user state copied from the base args.
        ''' </summary>
        Private Sub OnPerson_Update_WithoutDeleteV2OperationCompleted(ByVal arg As Object)
            If (Not (Me.Person_Update_WithoutDeleteV2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Person_Update_WithoutDeleteV2Completed(Me, New Person_Update_WithoutDeleteV2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Despite the _Async suffix, this function is a blocking call: the suffix belongs to the
        ''' remote operation name "Person_Update_Async". The event-based client form of it is
        ''' Person_Update_AsyncAsync.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IBelroroService/Person_Update_Async", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Person_Update_Async(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal dt As System.Data.DataTable, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal DongleCode As String) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> String
            ' Invoke waits for the server reply before returning, whatever the remote operation
            ' does internally.
            Dim results() As Object = Me.Invoke("Person_Update_Async", New Object() {dt, DongleCode})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The doubled suffix is the remote name Person_Update_Async plus the client's own Async
        ''' suffix. This overload passes Nothing as user state.
        ''' </summary>
        Public Overloads Sub Person_Update_AsyncAsync(ByVal dt As System.Data.DataTable, ByVal DongleCode As String)
            Me.Person_Update_AsyncAsync(dt, DongleCode, Nothing)
        End Sub
        
        ''' <summary>
        ''' Background start of the Person_Update_Async operation. The string passed to InvokeAsync
        ''' is the blocking function's name, not this method's name.
        ''' </summary>
        Public Overloads Sub Person_Update_AsyncAsync(ByVal dt As System.Data.DataTable, ByVal DongleCode As String, ByVal userState As Object)
            If (Me.Person_Update_AsyncOperationCompleted Is Nothing) Then
                Me.Person_Update_AsyncOperationCompleted = AddressOf Me.OnPerson_Update_AsyncOperationCompleted
            End If
            Me.InvokeAsync("Person_Update_Async", New Object() {dt, DongleCode}, Me.Person_Update_AsyncOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises Person_Update_AsyncCompleted when the background call ends, provided a handler is
        ''' attached.
        ''' </summary>
        Private Sub OnPerson_Update_AsyncOperationCompleted(ByVal arg As Object)
            If (Not (Me.Person_Update_AsyncCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Person_Update_AsyncCompleted(Me, New Person_Update_AsyncCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' TypeOfSettlement_Update has the same table-plus-code request and string reply as the
        ''' other update operations.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IBelroroService/TypeOfSettlement_Update", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TypeOfSettlement_Update(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal dt As System.Data.DataTable, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal DongleCode As String) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> String
            ' Blocking call. A Nothing dt is sent as a nil element because of IsNullable:=true on
            ' the parameter.
            Dim results() As Object = Me.Invoke("TypeOfSettlement_Update", New Object() {dt, DongleCode})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards to the full overload with Nothing as user state.
        ''' </summary>
        Public Overloads Sub TypeOfSettlement_UpdateAsync(ByVal dt As System.Data.DataTable, ByVal DongleCode As String)
            Me.TypeOfSettlement_UpdateAsync(dt, DongleCode, Nothing)
        End Sub
        
        ''' <summary>
        ''' Creates the callback the first time it is used, then queues the background request for
        ''' TypeOfSettlement_Update.
        ''' </summary>
        Public Overloads Sub TypeOfSettlement_UpdateAsync(ByVal dt As System.Data.DataTable, ByVal DongleCode As String, ByVal userState As Object)
            If (Me.TypeOfSettlement_UpdateOperationCompleted Is Nothing) Then
                Me.TypeOfSettlement_UpdateOperationCompleted = AddressOf Me.OnTypeOfSettlement_UpdateOperationCompleted
            End If
            Me.InvokeAsync("TypeOfSettlement_Update", New Object() {dt, DongleCode}, Me.TypeOfSettlement_UpdateOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the completion into TypeOfSettlement_UpdateCompletedEventArgs and raises the
        ''' event while subscribers exist.
        ''' </summary>
        Private Sub OnTypeOfSettlement_UpdateOperationCompleted(ByVal arg As Object)
            If (Not (Me.TypeOfSettlement_UpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent TypeOfSettlement_UpdateCompleted(Me, New TypeOfSettlement_UpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' GoodsQuota_Update sends a DataTable and the code string and returns one string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IBelroroService/GoodsQuota_Update", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GoodsQuota_Update(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal dt As System.Data.DataTable, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal DongleCode As String) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> String
            ' Argument order (dt, DongleCode) must match the parameter order of this function,
            ' which the serializer follows.
            Dim results() As Object = Me.Invoke("GoodsQuota_Update", New Object() {dt, DongleCode})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Overload without user state; it forwards Nothing.
        ''' </summary>
        Public Overloads Sub GoodsQuota_UpdateAsync(ByVal dt As System.Data.DataTable, ByVal DongleCode As String)
            Me.GoodsQuota_UpdateAsync(dt, DongleCode, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts GoodsQuota_Update without blocking. The reply comes through
        ''' GoodsQuota_UpdateCompleted.
        ''' </summary>
        Public Overloads Sub GoodsQuota_UpdateAsync(ByVal dt As System.Data.DataTable, ByVal DongleCode As String, ByVal userState As Object)
            If (Me.GoodsQuota_UpdateOperationCompleted Is Nothing) Then
                Me.GoodsQuota_UpdateOperationCompleted = AddressOf Me.OnGoodsQuota_UpdateOperationCompleted
            End If
            Me.InvokeAsync("GoodsQuota_Update", New Object() {dt, DongleCode}, Me.GoodsQuota_UpdateOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Delivers the GoodsQuota_Update result to subscribers and does nothing when none are
        ''' attached.
        ''' </summary>
        Private Sub OnGoodsQuota_UpdateOperationCompleted(ByVal arg As Object)
            If (Not (Me.GoodsQuota_UpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GoodsQuota_UpdateCompleted(Me, New GoodsQuota_UpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' GoodColor_Update has the same request and reply shape as the other table-plus-code
        ''' operations.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IBelroroService/GoodColor_Update", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GoodColor_Update(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal dt As System.Data.DataTable, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal DongleCode As String) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> String
            ' Blocking call whose single string reply is returned as is.
            Dim results() As Object = Me.Invoke("GoodColor_Update", New Object() {dt, DongleCode})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as user state.
        ''' </summary>
        Public Overloads Sub GoodColor_UpdateAsync(ByVal dt As System.Data.DataTable, ByVal DongleCode As String)
            Me.GoodColor_UpdateAsync(dt, DongleCode, Nothing)
        End Sub
        
        ''' <summary>
        ''' Background start of GoodColor_Update, using its own lazily created callback field.
        ''' </summary>
        Public Overloads Sub GoodColor_UpdateAsync(ByVal dt As System.Data.DataTable, ByVal DongleCode As String, ByVal userState As Object)
            If (Me.GoodColor_UpdateOperationCompleted Is Nothing) Then
                Me.GoodColor_UpdateOperationCompleted = AddressOf Me.OnGoodColor_UpdateOperationCompleted
            End If
            Me.InvokeAsync("GoodColor_Update", New Object() {dt, DongleCode}, Me.GoodColor_UpdateOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GoodColor_UpdateCompleted with the reply data copied from the base completion
        ''' args.
        ''' </summary>
        Private Sub OnGoodColor_UpdateOperationCompleted(ByVal arg As Object)
            If (Not (Me.GoodColor_UpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GoodColor_UpdateCompleted(Me, New GoodColor_UpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' GoodSize_Update sends a DataTable and the code string and returns one string, like
        ''' GoodColor_Update.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IBelroroService/GoodSize_Update", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GoodSize_Update(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal dt As System.Data.DataTable, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal DongleCode As String) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> String
            ' Blocks until the reply arrives and returns its first value as a String.
            Dim results() As Object = Me.Invoke("GoodSize_Update", New Object() {dt, DongleCode})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Overload without user state; it forwards Nothing.
        ''' </summary>
        Public Overloads Sub GoodSize_UpdateAsync(ByVal dt As System.Data.DataTable, ByVal DongleCode As String)
            Me.GoodSize_UpdateAsync(dt, DongleCode, Nothing)
        End Sub
        
        ''' <summary>
        ''' Queues GoodSize_Update in the background. Its result goes to
        ''' OnGoodSize_UpdateOperationCompleted.
        ''' </summary>
        Public Overloads Sub GoodSize_UpdateAsync(ByVal dt As System.Data.DataTable, ByVal DongleCode As String, ByVal userState As Object)
            If (Me.GoodSize_UpdateOperationCompleted Is Nothing) Then
                Me.GoodSize_UpdateOperationCompleted = AddressOf Me.OnGoodSize_UpdateOperationCompleted
            End If
            Me.InvokeAsync("GoodSize_Update", New Object() {dt, DongleCode}, Me.GoodSize_UpdateOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GoodSize_UpdateCompleted when a handler is attached and otherwise drops the
        ''' reply.
        ''' </summary>
        Private Sub OnGoodSize_UpdateOperationCompleted(ByVal arg As Object)
            If (Not (Me.GoodSize_UpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GoodSize_UpdateCompleted(Me, New GoodSize_UpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Each Integer parameter has a matching Boolean marked XmlIgnore whose name adds
        ''' "Specified". XmlSerializer sends the integer only when that flag is True, so for example
        ''' UID=5 with UIDSpecified=False leaves UID out of the request entirely. The flags
        ''' themselves are never sent. String fields have no flag: a Nothing string goes out as nil
        ''' because of IsNullable:=true.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IBelroroService/BelroroUser_Manage", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BelroroUser_Manage(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal UName As String, ByVal UID As Integer, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal UIDSpecified As Boolean, ByVal GID As Integer, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal GIDSpecified As Boolean, ByVal SecureLevel As Integer, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal SecureLevelSpecified As Boolean, ByVal AccountSysCode As Integer, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal AccountSysCodeSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal PhoneNo As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Password As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal DongleCode As String, ByVal BelroroUID As Integer, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal BelroroUIDSpecified As Boolean) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> String
            ' All fourteen values, flags included, go into the array in parameter order. The
            ' serializer pairs each flag with its integer by name, so reordering the parameters
            ' and the array together still works, but changing only one of them does not.
            Dim results() As Object = Me.Invoke("BelroroUser_Manage", New Object() {UName, UID, UIDSpecified, GID, GIDSpecified, SecureLevel, SecureLevelSpecified, AccountSysCode, AccountSysCodeSpecified, PhoneNo, Password, DongleCode, BelroroUID, BelroroUIDSpecified})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Overload without user state that passes every field and flag through unchanged and adds
        ''' Nothing as user state.
        ''' </summary>
        Public Overloads Sub BelroroUser_ManageAsync(ByVal UName As String, ByVal UID As Integer, ByVal UIDSpecified As Boolean, ByVal GID As Integer, ByVal GIDSpecified As Boolean, ByVal SecureLevel As Integer, ByVal SecureLevelSpecified As Boolean, ByVal AccountSysCode As Integer, ByVal AccountSysCodeSpecified As Boolean, ByVal PhoneNo As String, ByVal Password As String, ByVal DongleCode As String, ByVal BelroroUID As Integer, ByVal BelroroUIDSpecified As Boolean)
            Me.BelroroUser_ManageAsync(UName, UID, UIDSpecified, GID, GIDSpecified, SecureLevel, SecureLevelSpecified, AccountSysCode, AccountSysCodeSpecified, PhoneNo, Password, DongleCode, BelroroUID, BelroroUIDSpecified, Nothing)
        End Sub
        
        ''' <summary>
        ''' The async form takes the same fields and flags as BelroroUser_Manage. A Specified flag
        ''' left False here omits its integer from the background request just as it does in the
        ''' blocking call.
        ''' </summary>
        Public Overloads Sub BelroroUser_ManageAsync(ByVal UName As String, ByVal UID As Integer, ByVal UIDSpecified As Boolean, ByVal GID As Integer, ByVal GIDSpecified As Boolean, ByVal SecureLevel As Integer, ByVal SecureLevelSpecified As Boolean, ByVal AccountSysCode As Integer, ByVal AccountSysCodeSpecified As Boolean, ByVal PhoneNo As String, ByVal Password As String, ByVal DongleCode As String, ByVal BelroroUID As Integer, ByVal BelroroUIDSpecified As Boolean, ByVal userState As Object)
            If (Me.BelroroUser_ManageOperationCompleted Is Nothing) Then
                Me.BelroroUser_ManageOperationCompleted = AddressOf Me.OnBelroroUser_ManageOperationCompleted
            End If
            ' This array must keep the same order as the one in BelroroUser_Manage. The background
            ' call uses that method's signature to build the request.
            Me.InvokeAsync("BelroroUser_Manage", New Object() {UName, UID, UIDSpecified, GID, GIDSpecified, SecureLevel, SecureLevelSpecified, AccountSysCode, AccountSysCodeSpecified, PhoneNo, Password, DongleCode, BelroroUID, BelroroUIDSpecified}, Me.BelroroUser_ManageOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for BelroroUser_Manage; it has the same single-string reply shape as
        ''' the table-based operations.
        ''' </summary>
        Private Sub OnBelroroUser_ManageOperationCompleted(ByVal arg As Object)
            If (Not (Me.BelroroUser_ManageCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Subscribers receive the user state given to BelroroUser_ManageAsync. It is
                ' Nothing when the call was started through the overload without user state.
                RaiseEvent BelroroUser_ManageCompleted(Me, New BelroroUser_ManageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
