' Sends a group of remote SOAP operations, each with a DataTable (or, for the category photo, an
' id and a byte array) and a DongleCode string, and returns the server's single string reply.
' Every operation is reached in three ways: a blocking function that calls Invoke and casts result
' slot 0 to String, a short async overload that forwards with no user state, and a full async
' overload that caches a completion delegate and starts InvokeAsync. When a background call ends,
' the base class runs the matching private On…OperationCompleted handler. That handler wraps the
' InvokeCompletedEventArgs in the operation's typed event args and raises its Completed event, but
' only when a handler is attached. The cached delegate fields and event backing fields belong to
' the proxy instance and are shared by every call of the same operation on it.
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
        ''' Runs when an asynchronous Policys_Update call finishes. arg arrives as Object because
        ''' InvokeAsync calls its completion callback as a SendOrPostCallback, which takes a single
        ''' Object.
        ''' </summary>
        Private Sub OnPolicys_UpdateOperationCompleted(ByVal arg As Object)
            ' Policys_UpdateCompletedEvent is the hidden backing field of the
            ' Policys_UpdateCompleted event and is Nothing while no handler is attached. In that
            ' case the reply, any error and the cancel flag are dropped without notice.
            If (Not (Me.Policys_UpdateCompletedEvent) Is Nothing) Then
                ' InvokeAsync hands this callback an InvokeCompletedEventArgs, so the narrowing
                ' cast matches what the base class sends.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results holds the reply values in order, Error carries any transport or SOAP
                ' fault, Cancelled is set after CancelAsync with this call's token, and UserState
                ' is that token. All four pass unchanged into the typed args.
                RaiseEvent Policys_UpdateCompleted(Me, New Policys_UpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IBelroroService/GroupPolicys_Update", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GroupPolicys_Update(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal dt As System.Data.DataTable, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal DongleCode As String) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> String
            ' Blocks the calling thread until the server answers. Invoke serializes dt and
            ' DongleCode into a wrapped document-literal request under this operation's SOAP
            ' action and throws a SoapException when a fault comes back. A dt of Nothing goes out
            ' as a nil element because of IsNullable. A DataTable with no TableName cannot be
            ' serialized by XmlSerializer and fails before anything is sent.
            Dim results() As Object = Me.Invoke("GroupPolicys_Update", New Object() {dt, DongleCode})
            ' Invoke returns one slot per output value, and this operation has only its string
            ' return, so index 0 is the whole reply. A nil reply element comes back as Nothing,
            ' which CType passes through unchanged.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GroupPolicys_UpdateAsync(ByVal dt As System.Data.DataTable, ByVal DongleCode As String)
            ' Forwards with Nothing as the user state, so the completion event carries no token to
            ' tell overlapping GroupPolicys_Update calls apart.
            Me.GroupPolicys_UpdateAsync(dt, DongleCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GroupPolicys_UpdateAsync(ByVal dt As System.Data.DataTable, ByVal DongleCode As String, ByVal userState As Object)
            ' The delegate is built on first use and kept in the field, so later calls reuse one
            ' SendOrPostCallback instead of making a new one each time.
            If (Me.GroupPolicys_UpdateOperationCompleted Is Nothing) Then
                ' Binding to the private handler turns the base class callback into the public
                ' GroupPolicys_UpdateCompleted event.
                Me.GroupPolicys_UpdateOperationCompleted = AddressOf Me.OnGroupPolicys_UpdateOperationCompleted
            End If
            ' Returns at once while the request runs in the background. InvokeAsync captures the
            ' current synchronization context, so on a UI thread the handler, and with it the
            ' event, runs back on that thread. userState is also the key CancelAsync uses to
            ' cancel this particular call.
            Me.InvokeAsync("GroupPolicys_Update", New Object() {dt, DongleCode}, Me.GroupPolicys_UpdateOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for GroupPolicys_Update. It has the same shape as the Policys_Update
        ''' handler but raises its own event with its own args type.
        ''' </summary>
        Private Sub OnGroupPolicys_UpdateOperationCompleted(ByVal arg As Object)
            ' With no subscriber the outcome is discarded, errors included. A caller that must see
            ' failures has to attach to GroupPolicys_UpdateCompleted before calling
            ' GroupPolicys_UpdateAsync.
            If (Not (Me.GroupPolicys_UpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args receive the raw Results array, whose slot 0 holds the same string
                ' reply that the blocking GroupPolicys_Update returns.
                RaiseEvent GroupPolicys_UpdateCompleted(Me, New GroupPolicys_UpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IBelroroService/Users_Update", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Users_Update(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal dt As System.Data.DataTable, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal DongleCode As String) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> String
            ' Users_Update sends the same request shape as GroupPolicys_Update, a DataTable
            ' followed by the DongleCode string, under its own SOAP action. The thread stays
            ' blocked until a reply or a fault arrives.
            Dim results() As Object = Me.Invoke("Users_Update", New Object() {dt, DongleCode})
            ' The cast succeeds for a string or Nothing. Any other object in slot 0 would raise an
            ' InvalidCastException here rather than in the caller.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Users_UpdateAsync(ByVal dt As System.Data.DataTable, ByVal DongleCode As String)
            ' Same forwarding as the other two-argument overloads: userState becomes Nothing.
            Me.Users_UpdateAsync(dt, DongleCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Users_UpdateAsync(ByVal dt As System.Data.DataTable, ByVal DongleCode As String, ByVal userState As Object)
            ' Checked on every call, but only the first call on this proxy instance creates the
            ' delegate. Later calls find it already set.
            If (Me.Users_UpdateOperationCompleted Is Nothing) Then
                Me.Users_UpdateOperationCompleted = AddressOf Me.OnUsers_UpdateOperationCompleted
            End If
            ' Two Users_Update calls started together on one proxy share this cached delegate.
            ' Each completion still arrives as a separate event, told apart only by its userState.
            Me.InvokeAsync("Users_Update", New Object() {dt, DongleCode}, Me.Users_UpdateOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handler for Users_Update completions, run through the context captured when the call
        ''' started.
        ''' </summary>
        Private Sub OnUsers_UpdateOperationCompleted(ByVal arg As Object)
            ' RaiseEvent would also skip a Nothing backing field. The explicit check only avoids
            ' the cast and the args allocation when no one is listening.
            If (Not (Me.Users_UpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Users_UpdateCompleted(Me, New Users_UpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IBelroroService/stockGroup1_Update", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function stockGroup1_Update(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal dt As System.Data.DataTable, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal DongleCode As String) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> String
            ' stockGroup1_Update returns the server's string as sent, with no parsing or checking
            ' here. Any meaning of the reply is left to the caller.
            Dim results() As Object = Me.Invoke("stockGroup1_Update", New Object() {dt, DongleCode})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub stockGroup1_UpdateAsync(ByVal dt As System.Data.DataTable, ByVal DongleCode As String)
            ' Forwards with a Nothing user state, matching the pattern of the other short
            ' overloads.
            Me.stockGroup1_UpdateAsync(dt, DongleCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub stockGroup1_UpdateAsync(ByVal dt As System.Data.DataTable, ByVal DongleCode As String, ByVal userState As Object)
            ' Lazy creation keeps one delegate per operation per proxy, independent of the
            ' delegates cached for the other operations.
            If (Me.stockGroup1_UpdateOperationCompleted Is Nothing) Then
                Me.stockGroup1_UpdateOperationCompleted = AddressOf Me.OnstockGroup1_UpdateOperationCompleted
            End If
            ' The values must stay in parameter order, dt then DongleCode, because InvokeAsync and
            ' Invoke pair each array entry with the method's SOAP parameters by position. Swapping
            ' them would send the string where the table is expected.
            Me.InvokeAsync("stockGroup1_Update", New Object() {dt, DongleCode}, Me.stockGroup1_UpdateOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for stockGroup1_Update, raising stockGroup1_UpdateCompleted.
        ''' </summary>
        Private Sub OnstockGroup1_UpdateOperationCompleted(ByVal arg As Object)
            If (Not (Me.stockGroup1_UpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' UserState is passed back unchanged, so the token given to
                ' stockGroup1_UpdateAsync is how a handler matches the reply to its request.
                RaiseEvent stockGroup1_UpdateCompleted(Me, New stockGroup1_UpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IBelroroService/GoodsCategory_Update", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GoodsCategory_Update(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal dt As System.Data.DataTable, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal DongleCode As String) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> String
            ' GoodsCategory_Update sends the table and DongleCode in one blocking round trip. An
            ' exception from Invoke propagates to the caller and no string is returned.
            Dim results() As Object = Me.Invoke("GoodsCategory_Update", New Object() {dt, DongleCode})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GoodsCategory_UpdateAsync(ByVal dt As System.Data.DataTable, ByVal DongleCode As String)
            ' Forwards with no user state.
            Me.GoodsCategory_UpdateAsync(dt, DongleCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GoodsCategory_UpdateAsync(ByVal dt As System.Data.DataTable, ByVal DongleCode As String, ByVal userState As Object)
            If (Me.GoodsCategory_UpdateOperationCompleted Is Nothing) Then
                Me.GoodsCategory_UpdateOperationCompleted = AddressOf Me.OnGoodsCategory_UpdateOperationCompleted
            End If
            ' The request leaves in the background. Any failure surfaces only as the Error of the
            ' GoodsCategory_UpdateCompleted args, never as an exception from this call.
            Me.InvokeAsync("GoodsCategory_Update", New Object() {dt, DongleCode}, Me.GoodsCategory_UpdateOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for GoodsCategory_Update.
        ''' </summary>
        Private Sub OnGoodsCategory_UpdateOperationCompleted(ByVal arg As Object)
            If (Not (Me.GoodsCategory_UpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GoodsCategory_UpdateCompleted(Me, New GoodsCategory_UpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IBelroroService/GoodsCategoryPhoto_Manage", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GoodsCategoryPhoto_Manage(ByVal CategoryId As Integer, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal CategoryIdSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal DongleCode As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary", IsNullable:=true)> ByVal byteArrayIn() As Byte) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> String
            ' CategoryIdSpecified carries XmlIgnore, so it never becomes an element of its own.
            ' XmlSerializer reads it to decide whether CategoryId is written at all. For example,
            ' CategoryId 7 with CategoryIdSpecified False sends no CategoryId element, so the
            ' server receives no id rather than 7.
            Dim results() As Object = Me.Invoke("GoodsCategoryPhoto_Manage", New Object() {CategoryId, CategoryIdSpecified, DongleCode, byteArrayIn})
            ' Slot 0 again holds the single string reply. Nothing in the reply is checked here.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GoodsCategoryPhoto_ManageAsync(ByVal CategoryId As Integer, ByVal CategoryIdSpecified As Boolean, ByVal DongleCode As String, ByVal byteArrayIn() As Byte)
            ' Forwards all four values unchanged. CategoryIdSpecified must be True in the async
            ' form too, or the id is left out exactly as in the blocking call.
            Me.GoodsCategoryPhoto_ManageAsync(CategoryId, CategoryIdSpecified, DongleCode, byteArrayIn, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GoodsCategoryPhoto_ManageAsync(ByVal CategoryId As Integer, ByVal CategoryIdSpecified As Boolean, ByVal DongleCode As String, ByVal byteArrayIn() As Byte, ByVal userState As Object)
            ' Delegate caching works the same way here as for the DataTable operations.
            If (Me.GoodsCategoryPhoto_ManageOperationCompleted Is Nothing) Then
                Me.GoodsCategoryPhoto_ManageOperationCompleted = AddressOf Me.OnGoodsCategoryPhoto_ManageOperationCompleted
            End If
            ' The flag stays in the array in its parameter position because values are matched to
            ' parameters by index. byteArrayIn goes out as base64 text, four characters for every
            ' three bytes, so a 3000-byte image becomes 4000 characters. A Nothing array becomes a
            ' nil element.
            Me.InvokeAsync("GoodsCategoryPhoto_Manage", New Object() {CategoryId, CategoryIdSpecified, DongleCode, byteArrayIn}, Me.GoodsCategoryPhoto_ManageOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for GoodsCategoryPhoto_Manage.
        ''' </summary>
        Private Sub OnGoodsCategoryPhoto_ManageOperationCompleted(ByVal arg As Object)
            If (Not (Me.GoodsCategoryPhoto_ManageCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event fires once per finished call, whether it succeeded, failed or was
                ' cancelled. Handlers should look at Error and Cancelled before using the reply.
                RaiseEvent GoodsCategoryPhoto_ManageCompleted(Me, New GoodsCategoryPhoto_ManageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IBelroroService/stockGroup2_Update", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function stockGroup2_Update(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal dt As System.Data.DataTable, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal DongleCode As String) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> String
            ' stockGroup2_Update has the same two-value, blocking request shape as
            ' stockGroup1_Update, under its own SOAP action.
            Dim results() As Object = Me.Invoke("stockGroup2_Update", New Object() {dt, DongleCode})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub stockGroup2_UpdateAsync(ByVal dt As System.Data.DataTable, ByVal DongleCode As String)
            ' Forwards with a Nothing user state.
            Me.stockGroup2_UpdateAsync(dt, DongleCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub stockGroup2_UpdateAsync(ByVal dt As System.Data.DataTable, ByVal DongleCode As String, ByVal userState As Object)
            If (Me.stockGroup2_UpdateOperationCompleted Is Nothing) Then
                Me.stockGroup2_UpdateOperationCompleted = AddressOf Me.OnstockGroup2_UpdateOperationCompleted
            End If
            ' Returns at once. The result reaches the caller only through
            ' stockGroup2_UpdateCompleted.
            Me.InvokeAsync("stockGroup2_Update", New Object() {dt, DongleCode}, Me.stockGroup2_UpdateOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for stockGroup2_Update.
        ''' </summary>
        Private Sub OnstockGroup2_UpdateOperationCompleted(ByVal arg As Object)
            If (Not (Me.stockGroup2_UpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent stockGroup2_UpdateCompleted(Me, New stockGroup2_UpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IBelroroService/stockGroup3_Update", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function stockGroup3_Update(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal dt As System.Data.DataTable, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal DongleCode As String) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> String
            ' stockGroup3_Update sends dt and DongleCode and blocks until the string reply or a
            ' fault arrives.
            Dim results() As Object = Me.Invoke("stockGroup3_Update", New Object() {dt, DongleCode})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub stockGroup3_UpdateAsync(ByVal dt As System.Data.DataTable, ByVal DongleCode As String)
            ' Forwards with a Nothing user state.
            Me.stockGroup3_UpdateAsync(dt, DongleCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub stockGroup3_UpdateAsync(ByVal dt As System.Data.DataTable, ByVal DongleCode As String, ByVal userState As Object)
            If (Me.stockGroup3_UpdateOperationCompleted Is Nothing) Then
                Me.stockGroup3_UpdateOperationCompleted = AddressOf Me.OnstockGroup3_UpdateOperationCompleted
            End If
            ' Values are kept in parameter order for positional matching.
            Me.InvokeAsync("stockGroup3_Update", New Object() {dt, DongleCode}, Me.stockGroup3_UpdateOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for stockGroup3_Update. It does nothing when no handler is attached.
        ''' </summary>
        Private Sub OnstockGroup3_UpdateOperationCompleted(ByVal arg As Object)
            If (Not (Me.stockGroup3_UpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent stockGroup3_UpdateCompleted(Me, New stockGroup3_UpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IBelroroService/Stock_Update", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Stock_Update(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal dt As System.Data.DataTable, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal DongleCode As String) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> String
            ' Stock_Update takes the same two values as the other table operations. Only the SOAP
            ' action tells the server which stock operation to run.
            Dim results() As Object = Me.Invoke("Stock_Update", New Object() {dt, DongleCode})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Stock_UpdateAsync(ByVal dt As System.Data.DataTable, ByVal DongleCode As String)
            ' Forwards with a Nothing user state.
            Me.Stock_UpdateAsync(dt, DongleCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Stock_UpdateAsync(ByVal dt As System.Data.DataTable, ByVal DongleCode As String, ByVal userState As Object)
            If (Me.Stock_UpdateOperationCompleted Is Nothing) Then
                Me.Stock_UpdateOperationCompleted = AddressOf Me.OnStock_UpdateOperationCompleted
            End If
            ' The reply is delivered through Stock_UpdateCompleted on the captured context.
            Me.InvokeAsync("Stock_Update", New Object() {dt, DongleCode}, Me.Stock_UpdateOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for Stock_Update.
        ''' </summary>
        Private Sub OnStock_UpdateOperationCompleted(ByVal arg As Object)
            If (Not (Me.Stock_UpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Stock_UpdateCompleted(Me, New Stock_UpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IBelroroService/Stock_UpdateV2", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Stock_UpdateV2(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal dt As System.Data.DataTable, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal DongleCode As String) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> String
            ' Stock_UpdateV2 is a separate remote operation with its own action, result field and
            ' event, though its parameters match Stock_Update. A call to one never completes
            ' through the other's event.
            Dim results() As Object = Me.Invoke("Stock_UpdateV2", New Object() {dt, DongleCode})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Stock_UpdateV2Async(ByVal dt As System.Data.DataTable, ByVal DongleCode As String)
            ' Forwards with a Nothing user state.
            Me.Stock_UpdateV2Async(dt, DongleCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Stock_UpdateV2Async(ByVal dt As System.Data.DataTable, ByVal DongleCode As String, ByVal userState As Object)
            If (Me.Stock_UpdateV2OperationCompleted Is Nothing) Then
                Me.Stock_UpdateV2OperationCompleted = AddressOf Me.OnStock_UpdateV2OperationCompleted
            End If
            ' Starts the V2 call in the background with its own cached delegate.
            Me.InvokeAsync("Stock_UpdateV2", New Object() {dt, DongleCode}, Me.Stock_UpdateV2OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for Stock_UpdateV2.
        ''' </summary>
        Private Sub OnStock_UpdateV2OperationCompleted(ByVal arg As Object)
            If (Not (Me.Stock_UpdateV2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Stock_UpdateV2Completed(Me, New Stock_UpdateV2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IBelroroService/Stock_Update_WithoutDeleteV3", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Stock_Update_WithoutDeleteV3(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal dt As System.Data.DataTable, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal DongleCode As String, ByVal RowsCount As Integer, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal RowsCountSpecified As Boolean) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> String
            ' RowsCount follows the same Specified rule as CategoryId. RowsCount 250 with
            ' RowsCountSpecified False sends no RowsCount element at all. Nothing here compares
            ' RowsCount with dt.Rows.Count, so whatever number is given is what the server
            ' receives.
            Dim results() As Object = Me.Invoke("Stock_Update_WithoutDeleteV3", New Object() {dt, DongleCode, RowsCount, RowsCountSpecified})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Stock_Update_WithoutDeleteV3Async(ByVal dt As System.Data.DataTable, ByVal DongleCode As String, ByVal RowsCount As Integer, ByVal RowsCountSpecified As Boolean)
            ' Forwards the count and its flag unchanged. Both must be set here too for the count
            ' to be sent.
            Me.Stock_Update_WithoutDeleteV3Async(dt, DongleCode, RowsCount, RowsCountSpecified, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Stock_Update_WithoutDeleteV3Async(ByVal dt As System.Data.DataTable, ByVal DongleCode As String, ByVal RowsCount As Integer, ByVal RowsCountSpecified As Boolean, ByVal userState As Object)
            If (Me.Stock_Update_WithoutDeleteV3OperationCompleted Is Nothing) Then
                Me.Stock_Update_WithoutDeleteV3OperationCompleted = AddressOf Me.OnStock_Update_WithoutDeleteV3OperationCompleted
            End If
            ' Four values in parameter order, the flag included, so the serializer can pair each
            ' with its parameter.
            Me.InvokeAsync("Stock_Update_WithoutDeleteV3", New Object() {dt, DongleCode, RowsCount, RowsCountSpecified}, Me.Stock_Update_WithoutDeleteV3OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for Stock_Update_WithoutDeleteV3.
        ''' </summary>
        Private Sub OnStock_Update_WithoutDeleteV3OperationCompleted(ByVal arg As Object)
            If (Not (Me.Stock_Update_WithoutDeleteV3CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Stock_Update_WithoutDeleteV3Completed(Me, New Stock_Update_WithoutDeleteV3CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IBelroroService/Stock_Update_WithoutDelete", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Stock_Update_WithoutDelete(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal dt As System.Data.DataTable, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal DongleCode As String) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> String
            ' Stock_Update_WithoutDelete sends only dt and DongleCode, unlike the V3 form, which
            ' also carries a row count. The call blocks until it returns.
            Dim results() As Object = Me.Invoke("Stock_Update_WithoutDelete", New Object() {dt, DongleCode})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Stock_Update_WithoutDeleteAsync(ByVal dt As System.Data.DataTable, ByVal DongleCode As String)
            ' Forwards with a Nothing user state.
            Me.Stock_Update_WithoutDeleteAsync(dt, DongleCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Stock_Update_WithoutDeleteAsync(ByVal dt As System.Data.DataTable, ByVal DongleCode As String, ByVal userState As Object)
            If (Me.Stock_Update_WithoutDeleteOperationCompleted Is Nothing) Then
                Me.Stock_Update_WithoutDeleteOperationCompleted = AddressOf Me.OnStock_Update_WithoutDeleteOperationCompleted
            End If
            ' The result arrives later through Stock_Update_WithoutDeleteCompleted.
            Me.InvokeAsync("Stock_Update_WithoutDelete", New Object() {dt, DongleCode}, Me.Stock_Update_WithoutDeleteOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for Stock_Update_WithoutDelete.
        ''' </summary>
        Private Sub OnStock_Update_WithoutDeleteOperationCompleted(ByVal arg As Object)
            If (Not (Me.Stock_Update_WithoutDeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Stock_Update_WithoutDeleteCompleted(Me, New Stock_Update_WithoutDeleteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IBelroroService/Stock_Update_WithoutDeleteV2", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Stock_Update_WithoutDeleteV2(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal dt As System.Data.DataTable, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal DongleCode As String) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> String
            ' Stock_Update_WithoutDeleteV2 has the same parameters as Stock_Update_WithoutDelete
            ' but its own action and event.
            Dim results() As Object = Me.Invoke("Stock_Update_WithoutDeleteV2", New Object() {dt, DongleCode})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Stock_Update_WithoutDeleteV2Async(ByVal dt As System.Data.DataTable, ByVal DongleCode As String)
            ' Forwards with a Nothing user state.
            Me.Stock_Update_WithoutDeleteV2Async(dt, DongleCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Stock_Update_WithoutDeleteV2Async(ByVal dt As System.Data.DataTable, ByVal DongleCode As String, ByVal userState As Object)
            If (Me.Stock_Update_WithoutDeleteV2OperationCompleted Is Nothing) Then
                Me.Stock_Update_WithoutDeleteV2OperationCompleted = AddressOf Me.OnStock_Update_WithoutDeleteV2OperationCompleted
            End If
            ' Starts the V2 call with its cached delegate.
            Me.InvokeAsync("Stock_Update_WithoutDeleteV2", New Object() {dt, DongleCode}, Me.Stock_Update_WithoutDeleteV2OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for Stock_Update_WithoutDeleteV2.
        ''' </summary>
        Private Sub OnStock_Update_WithoutDeleteV2OperationCompleted(ByVal arg As Object)
            If (Not (Me.Stock_Update_WithoutDeleteV2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Stock_Update_WithoutDeleteV2Completed(Me, New Stock_Update_WithoutDeleteV2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IBelroroService/Stock_Update_Async", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Stock_Update_Async(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal dt As System.Data.DataTable, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal DongleCode As String) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> String
            ' Stock_Update_Async blocks like every other function here, whatever its name. The
            ' non-blocking path is Stock_Update_AsyncAsync, whose name is the operation name with
            ' Async appended.
            Dim results() As Object = Me.Invoke("Stock_Update_Async", New Object() {dt, DongleCode})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Stock_Update_AsyncAsync(ByVal dt As System.Data.DataTable, ByVal DongleCode As String)
            ' Forwards with a Nothing user state into the full Stock_Update_AsyncAsync overload.
            Me.Stock_Update_AsyncAsync(dt, DongleCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Stock_Update_AsyncAsync(ByVal dt As System.Data.DataTable, ByVal DongleCode As String, ByVal userState As Object)
            If (Me.Stock_Update_AsyncOperationCompleted Is Nothing) Then
                Me.Stock_Update_AsyncOperationCompleted = AddressOf Me.OnStock_Update_AsyncOperationCompleted
            End If
            ' This is the call that actually returns before the reply. Its outcome arrives as
            ' Stock_Update_AsyncCompleted.
            Me.InvokeAsync("Stock_Update_Async", New Object() {dt, DongleCode}, Me.Stock_Update_AsyncOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for the Stock_Update_Async operation.
        ''' </summary>
        Private Sub OnStock_Update_AsyncOperationCompleted(ByVal arg As Object)
            If (Not (Me.Stock_Update_AsyncCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' As in the other handlers, Error must be checked before using the reply, because
                ' a failed call still raises this event.
                RaiseEvent Stock_Update_AsyncCompleted(Me, New Stock_Update_AsyncCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IBelroroService/Stock_AddOne", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Stock_AddOne(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal dt As System.Data.DataTable, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal DongleCode As String) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> String
            ' Stock_AddOne sends a DataTable and DongleCode in one blocking call and returns the
            ' string reply from slot 0.
            Dim results() As Object = Me.Invoke("Stock_AddOne", New Object() {dt, DongleCode})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Stock_AddOneAsync(ByVal dt As System.Data.DataTable, ByVal DongleCode As String)
            ' Forwards with Nothing as userState, so concurrent Stock_AddOne calls cannot be told
            ' apart in their completion events.
            Me.Stock_AddOneAsync(dt, DongleCode, Nothing)
        End Sub
        
    End Class
    
End Namespace
