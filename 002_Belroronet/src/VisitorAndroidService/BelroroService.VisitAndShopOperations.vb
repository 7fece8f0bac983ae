' Client-side SOAP calls for visit lists, marking a visit as read, shop users, shop invoices and
' online stock, each offered as a blocking method and as an event-based asynchronous pair. A
' blocking call packs its arguments in declaration order into an object array and hands them, with
' the operation name, to Invoke. It then casts the first reply element to the declared return
' type. The asynchronous path builds a per-operation callback delegate on first use and keeps it
' in a field reused by later calls of that operation; when the reply arrives, the callback raises
' the matching Completed event if a handler is attached. CancelAsync forwards a userState token to
' the base class, and a helper tests whether a URL names localhost on a port of 1024 or above.
Option Strict On
Option Explicit On

Imports System
Imports System.Data
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace VisitorAndroidService
    
    Partial Public Class BelroroService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IBelroroService/Visits_GetAll", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Visits_GetAll(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal DongleCode As String, ByVal Status As Boolean, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal StatusSpecified As Boolean) As <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true), System.Xml.Serialization.XmlArrayItemAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/BelroroWebservice.Model")> Visits()
            ' The name string must equal this method's own name, because Invoke uses it to find
            ' the method's SOAP attribute and parameter layout. StatusSpecified is marked
            ' XmlIgnore, so it is not sent as an element. By the XmlSerializer Specified
            ' convention it instead decides whether Status is written at all, so Status=True with
            ' StatusSpecified=False sends no status element.
            Dim results() As Object = Me.Invoke("Visits_GetAll", New Object() {DongleCode, Status, StatusSpecified})
            ' The wrapped reply is unwrapped to a single element, the array itself; a nil reply
            ' casts to Nothing rather than to an empty array, so callers must test for Nothing
            ' before iterating.
            Return CType(results(0),Visits())
        End Function
        
        '''<remarks/>
        Public Overloads Sub Visits_GetAllAsync(ByVal DongleCode As String, ByVal Status As Boolean, ByVal StatusSpecified As Boolean)
            ' Passing Nothing as userState leaves this call without a token for CancelAsync to
            ' match, and its Completed event reports a Nothing UserState.
            Me.Visits_GetAllAsync(DongleCode, Status, StatusSpecified, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Visits_GetAllAsync(ByVal DongleCode As String, ByVal Status As Boolean, ByVal StatusSpecified As Boolean, ByVal userState As Object)
            ' The delegate is built once and cached in this field, so every later call of this
            ' operation reuses the same callback instead of creating a new one.
            If (Me.Visits_GetAllOperationCompleted Is Nothing) Then
                Me.Visits_GetAllOperationCompleted = AddressOf Me.OnVisits_GetAllOperationCompleted
            End If
            ' InvokeAsync returns at once; the reply, an error or a cancellation comes back later
            ' through the cached callback, together with the userState given here.
            Me.InvokeAsync("Visits_GetAll", New Object() {DongleCode, Status, StatusSpecified}, Me.Visits_GetAllOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when an asynchronous Visits_GetAll finishes, whether it succeeded, failed or was
        ''' cancelled.
        ''' </summary>
        Private Sub OnVisits_GetAllOperationCompleted(ByVal arg As Object)
            ' Reading the event's backing field skips building event arguments when no handler is
            ' attached, and the reply is then dropped.
            If (Not (Me.Visits_GetAllCompletedEvent) Is Nothing) Then
                ' The callback argument comes from InvokeAsync as InvokeCompletedEventArgs, which
                ' carries Results, Error, Cancelled and UserState.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The whole Results array, not just its first element, goes to the event-argument
                ' type, and a failure arrives in Error rather than as a thrown exception.
                RaiseEvent Visits_GetAllCompleted(Me, New Visits_GetAllCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IBelroroService/Visits_GetAllV2", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Visits_GetAllV2(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal DongleCode As String, ByVal Status As Boolean, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal StatusSpecified As Boolean) As <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true), System.Xml.Serialization.XmlArrayItemAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/BelroroWebservice.Model")> Visits()
            ' Takes the same three arguments and returns the same array type as Visits_GetAll, but
            ' is sent as a separate operation with its own action; Status is again left out of the
            ' request when StatusSpecified is False.
            Dim results() As Object = Me.Invoke("Visits_GetAllV2", New Object() {DongleCode, Status, StatusSpecified})
            ' Casts the single unwrapped reply element; a nil array becomes Nothing.
            Return CType(results(0),Visits())
        End Function
        
        '''<remarks/>
        Public Overloads Sub Visits_GetAllV2Async(ByVal DongleCode As String, ByVal Status As Boolean, ByVal StatusSpecified As Boolean)
            ' Forwards with a Nothing userState, so the V2 completion event reports no caller
            ' token.
            Me.Visits_GetAllV2Async(DongleCode, Status, StatusSpecified, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Visits_GetAllV2Async(ByVal DongleCode As String, ByVal Status As Boolean, ByVal StatusSpecified As Boolean, ByVal userState As Object)
            ' This cached delegate is separate from the Visits_GetAll one, so completions of the
            ' two visit queries reach only their own events.
            If (Me.Visits_GetAllV2OperationCompleted Is Nothing) Then
                Me.Visits_GetAllV2OperationCompleted = AddressOf Me.OnVisits_GetAllV2OperationCompleted
            End If
            ' Parameter order DongleCode, Status, StatusSpecified must match the blocking method's
            ' declaration, because the array is bound to the message by position.
            Me.InvokeAsync("Visits_GetAllV2", New Object() {DongleCode, Status, StatusSpecified}, Me.Visits_GetAllV2OperationCompleted, userState)
        End Sub
        
        Private Sub OnVisits_GetAllV2OperationCompleted(ByVal arg As Object)
            ' Raises Visits_GetAllV2Completed only when it has subscribers; Visits_GetAllCompleted
            ' subscribers are not notified.
            If (Not (Me.Visits_GetAllV2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Visits_GetAllV2Completed(Me, New Visits_GetAllV2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IBelroroService/Visit_MarkAsRead", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub Visit_MarkAsRead(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal VisitId As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal DongleCode As String)
            ' The array returned by Invoke is discarded because the operation returns nothing.
            ' Success shows only as Invoke returning without throwing, and a server fault surfaces
            ' as a SoapException.
            Me.Invoke("Visit_MarkAsRead", New Object() {VisitId, DongleCode})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Visit_MarkAsReadAsync(ByVal VisitId As String, ByVal DongleCode As String)
            ' Forwards with a Nothing userState, leaving the completion without a caller token.
            Me.Visit_MarkAsReadAsync(VisitId, DongleCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Visit_MarkAsReadAsync(ByVal VisitId As String, ByVal DongleCode As String, ByVal userState As Object)
            ' Lazily caches the completion delegate for this operation, as for the other
            ' operations.
            If (Me.Visit_MarkAsReadOperationCompleted Is Nothing) Then
                Me.Visit_MarkAsReadOperationCompleted = AddressOf Me.OnVisit_MarkAsReadOperationCompleted
            End If
            ' The argument order VisitId then DongleCode must match the declaration of
            ' Visit_MarkAsRead, since parameters are bound by position.
            Me.InvokeAsync("Visit_MarkAsRead", New Object() {VisitId, DongleCode}, Me.Visit_MarkAsReadOperationCompleted, userState)
        End Sub
        
        Private Sub OnVisit_MarkAsReadOperationCompleted(ByVal arg As Object)
            If (Not (Me.Visit_MarkAsReadCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' With no result to carry, the plain AsyncCompletedEventArgs is used, exposing
                ' only Error, Cancelled and UserState.
                RaiseEvent Visit_MarkAsReadCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IBelroroService/ShopUser_GetAll", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ShopUser_GetAll(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal DongleCode As String) As <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true), System.Xml.Serialization.XmlArrayItemAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/BelroroWebservice.Model")> ShopUser()
            ' Only the dongle code is sent; the reply is read as an array of ShopUser items in the
            ' data-contract namespace named on the return type.
            Dim results() As Object = Me.Invoke("ShopUser_GetAll", New Object() {DongleCode})
            ' A nil reply casts to Nothing, not to an empty ShopUser array.
            Return CType(results(0),ShopUser())
        End Function
        
        '''<remarks/>
        Public Overloads Sub ShopUser_GetAllAsync(ByVal DongleCode As String)
            ' Forwards with a Nothing userState.
            Me.ShopUser_GetAllAsync(DongleCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ShopUser_GetAllAsync(ByVal DongleCode As String, ByVal userState As Object)
            ' The completion delegate is created on the first asynchronous call and reused
            ' afterwards.
            If (Me.ShopUser_GetAllOperationCompleted Is Nothing) Then
                Me.ShopUser_GetAllOperationCompleted = AddressOf Me.OnShopUser_GetAllOperationCompleted
            End If
            ' A single-element argument array holding the dongle code.
            Me.InvokeAsync("ShopUser_GetAll", New Object() {DongleCode}, Me.ShopUser_GetAllOperationCompleted, userState)
        End Sub
        
        Private Sub OnShopUser_GetAllOperationCompleted(ByVal arg As Object)
            If (Not (Me.ShopUser_GetAllCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers receive ShopUser_GetAllCompletedEventArgs built from the full Results
                ' array and any Error.
                RaiseEvent ShopUser_GetAllCompleted(Me, New ShopUser_GetAllCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IBelroroService/ShopInvoice_Download", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ShopInvoice_Download(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal DongleCode As String) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> System.Data.DataSet
            ' The reply is deserialized into a DataSet rather than a typed array, so the tables
            ' and columns come from the server's response, not from this proxy.
            Dim results() As Object = Me.Invoke("ShopInvoice_Download", New Object() {DongleCode})
            ' A nil reply yields Nothing instead of an empty DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ShopInvoice_DownloadAsync(ByVal DongleCode As String)
            ' Forwards with a Nothing userState.
            Me.ShopInvoice_DownloadAsync(DongleCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ShopInvoice_DownloadAsync(ByVal DongleCode As String, ByVal userState As Object)
            ' Caches the completion delegate for invoice downloads on first use.
            If (Me.ShopInvoice_DownloadOperationCompleted Is Nothing) Then
                Me.ShopInvoice_DownloadOperationCompleted = AddressOf Me.OnShopInvoice_DownloadOperationCompleted
            End If
            ' Sends the dongle code alone, as the blocking call does.
            Me.InvokeAsync("ShopInvoice_Download", New Object() {DongleCode}, Me.ShopInvoice_DownloadOperationCompleted, userState)
        End Sub
        
        Private Sub OnShopInvoice_DownloadOperationCompleted(ByVal arg As Object)
            If (Not (Me.ShopInvoice_DownloadCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The DataSet reply reaches handlers inside ShopInvoice_DownloadCompletedEventArgs
                ' along with any Error.
                RaiseEvent ShopInvoice_DownloadCompleted(Me, New ShopInvoice_DownloadCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IBelroroService/ShopUserData_Update", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ShopUserData_Update(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal DongleCode As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal OldAccountSysCode As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal NewAccountSysCode As String) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> String
            ' The old and new account codes follow the dongle code in that order; swapping the
            ' arguments would put each value in the other's element, because binding is
            ' positional.
            Dim results() As Object = Me.Invoke("ShopUserData_Update", New Object() {DongleCode, OldAccountSysCode, NewAccountSysCode})
            ' The string reply is returned as received, and is Nothing when the server sends nil.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ShopUserData_UpdateAsync(ByVal DongleCode As String, ByVal OldAccountSysCode As String, ByVal NewAccountSysCode As String)
            ' Forwards with a Nothing userState.
            Me.ShopUserData_UpdateAsync(DongleCode, OldAccountSysCode, NewAccountSysCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ShopUserData_UpdateAsync(ByVal DongleCode As String, ByVal OldAccountSysCode As String, ByVal NewAccountSysCode As String, ByVal userState As Object)
            ' Caches the completion delegate for this update on first use.
            If (Me.ShopUserData_UpdateOperationCompleted Is Nothing) Then
                Me.ShopUserData_UpdateOperationCompleted = AddressOf Me.OnShopUserData_UpdateOperationCompleted
            End If
            ' Uses the same three-value order as the blocking ShopUserData_Update.
            Me.InvokeAsync("ShopUserData_Update", New Object() {DongleCode, OldAccountSysCode, NewAccountSysCode}, Me.ShopUserData_UpdateOperationCompleted, userState)
        End Sub
        
        Private Sub OnShopUserData_UpdateOperationCompleted(ByVal arg As Object)
            If (Not (Me.ShopUserData_UpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The string result travels in ShopUserData_UpdateCompletedEventArgs; a server
                ' fault appears in Error.
                RaiseEvent ShopUserData_UpdateCompleted(Me, New ShopUserData_UpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IBelroroService/ShopUser_Update", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ShopUser_Update(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal dt As System.Data.DataTable, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal DongleCode As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal OldAccountSysCode As String) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> String
            ' The DataTable goes first in the message and is written through its own XML
            ' serialization; a Nothing table is sent as nil because the parameter allows it.
            Dim results() As Object = Me.Invoke("ShopUser_Update", New Object() {dt, DongleCode, OldAccountSysCode})
            ' The reply string is passed back unchanged, Nothing for a nil reply.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ShopUser_UpdateAsync(ByVal dt As System.Data.DataTable, ByVal DongleCode As String, ByVal OldAccountSysCode As String)
            ' Forwards with a Nothing userState.
            Me.ShopUser_UpdateAsync(dt, DongleCode, OldAccountSysCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ShopUser_UpdateAsync(ByVal dt As System.Data.DataTable, ByVal DongleCode As String, ByVal OldAccountSysCode As String, ByVal userState As Object)
            ' Caches the completion delegate for ShopUser_Update on first use.
            If (Me.ShopUser_UpdateOperationCompleted Is Nothing) Then
                Me.ShopUser_UpdateOperationCompleted = AddressOf Me.OnShopUser_UpdateOperationCompleted
            End If
            ' The table, dongle code and old account code are sent in declaration order.
            Me.InvokeAsync("ShopUser_Update", New Object() {dt, DongleCode, OldAccountSysCode}, Me.ShopUser_UpdateOperationCompleted, userState)
        End Sub
        
        Private Sub OnShopUser_UpdateOperationCompleted(ByVal arg As Object)
            If (Not (Me.ShopUser_UpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers receive the string reply through ShopUser_UpdateCompletedEventArgs.
                RaiseEvent ShopUser_UpdateCompleted(Me, New ShopUser_UpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IBelroroService/Shop_Invoice_ChangeStatus", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Shop_Invoice_ChangeStatus(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal DongleCode As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal InvoiceId As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal StatusId As String) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> String
            ' All three values, the status included, are sent as strings, so nothing is checked
            ' for format on the client before the call.
            Dim results() As Object = Me.Invoke("Shop_Invoice_ChangeStatus", New Object() {DongleCode, InvoiceId, StatusId})
            ' The server's string reply is returned directly, Nothing if nil.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Shop_Invoice_ChangeStatusAsync(ByVal DongleCode As String, ByVal InvoiceId As String, ByVal StatusId As String)
            ' Forwards with a Nothing userState.
            Me.Shop_Invoice_ChangeStatusAsync(DongleCode, InvoiceId, StatusId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Shop_Invoice_ChangeStatusAsync(ByVal DongleCode As String, ByVal InvoiceId As String, ByVal StatusId As String, ByVal userState As Object)
            ' Caches the completion delegate for status changes on first use.
            If (Me.Shop_Invoice_ChangeStatusOperationCompleted Is Nothing) Then
                Me.Shop_Invoice_ChangeStatusOperationCompleted = AddressOf Me.OnShop_Invoice_ChangeStatusOperationCompleted
            End If
            ' Keeps the order DongleCode, InvoiceId, StatusId of the blocking method.
            Me.InvokeAsync("Shop_Invoice_ChangeStatus", New Object() {DongleCode, InvoiceId, StatusId}, Me.Shop_Invoice_ChangeStatusOperationCompleted, userState)
        End Sub
        
        Private Sub OnShop_Invoice_ChangeStatusOperationCompleted(ByVal arg As Object)
            If (Not (Me.Shop_Invoice_ChangeStatusCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The string result and any Error reach handlers through
                ' Shop_Invoice_ChangeStatusCompletedEventArgs.
                RaiseEvent Shop_Invoice_ChangeStatusCompleted(Me, New Shop_Invoice_ChangeStatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IBelroroService/OnlineShop_UpdateStock", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function OnlineShop_UpdateStock(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal BelroroUID As String) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> String
            ' Unlike the other operations here, this one takes no dongle code, only the BelroroUID
            ' value.
            Dim results() As Object = Me.Invoke("OnlineShop_UpdateStock", New Object() {BelroroUID})
            ' Returns the reply string as sent, Nothing for a nil reply.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub OnlineShop_UpdateStockAsync(ByVal BelroroUID As String)
            ' Forwards with a Nothing userState.
            Me.OnlineShop_UpdateStockAsync(BelroroUID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub OnlineShop_UpdateStockAsync(ByVal BelroroUID As String, ByVal userState As Object)
            ' Caches the completion delegate for stock updates on first use.
            If (Me.OnlineShop_UpdateStockOperationCompleted Is Nothing) Then
                Me.OnlineShop_UpdateStockOperationCompleted = AddressOf Me.OnOnlineShop_UpdateStockOperationCompleted
            End If
            ' A single-element argument array holding BelroroUID.
            Me.InvokeAsync("OnlineShop_UpdateStock", New Object() {BelroroUID}, Me.OnlineShop_UpdateStockOperationCompleted, userState)
        End Sub
        
        Private Sub OnOnlineShop_UpdateStockOperationCompleted(ByVal arg As Object)
            If (Not (Me.OnlineShop_UpdateStockCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers receive the string reply via OnlineShop_UpdateStockCompletedEventArgs.
                RaiseEvent OnlineShop_UpdateStockCompleted(Me, New OnlineShop_UpdateStockCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Shadows the base method only to expose it here. The base class cancels the pending
            ' asynchronous call whose userState equals this token, and that call's Completed event
            ' then reports Cancelled as True.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Returns True only for an absolute URL whose host is localhost, compared without regard
        ''' to case, and whose port is 1024 or higher.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing, or the String.Empty instance itself, returns False before any parsing.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed URL makes this constructor throw UriFormatException, which
            ' is not caught here and reaches the caller.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Example: a localhost URL with port 8080 passes both tests. One with no port gets the
            ' scheme default, 80 for http, and fails the port test. A loopback IP address fails
            ' because only the host name is compared.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                ' Reached only when both the port and the host test hold.
                Return true
            End If
            ' Any other host, or localhost on a port below 1024, ends here.
            Return false
        End Function
    End Class
    
End Namespace
