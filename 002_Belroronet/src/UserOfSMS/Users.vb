Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace UserOfSMS

    ''' <summary>
    ''' Client for the Users service. Every call goes through SoapHttpClientProtocol.Invoke or
    ''' InvokeAsync. Both use the string passed as the first argument to find a method of this
    ''' class, then read the SOAP action, namespaces and parameter layout from that method's
    ''' SoapDocumentMethodAttribute. XmlInclude lets the XmlSerializer accept types derived from
    ''' ParentModel wherever the base type appears in a request or a reply.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="UsersSoap", [Namespace]:="http://tempuri.org/"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ParentModel))>  _
    Public Class Users
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Each operation caches one completion callback. It is created on the first async call of
        ''' that operation and reused by every later one, so repeated calls do not allocate a new
        ''' delegate each time.
        ''' </summary>
        Private AddNewUserOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Like every cached callback here, this one is assigned only inside its own Async overload
        ''' and never reset to Nothing. Once created, it stays with this client for its lifetime.
        ''' </summary>
        Private ActivateUserOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' DeActivateUser keeps its own cache rather than sharing ActivateUser's. Each cached
        ''' delegate points at a handler that raises one specific event, so sharing would report
        ''' deactivations through ActivateUserCompleted.
        ''' </summary>
        Private DeActivateUserOperationCompleted As System.Threading.SendOrPostCallback

        Private GetUserIDByUserNameAndPasswordOperationCompleted As System.Threading.SendOrPostCallback

        Private IncreaseUserCreditOperationCompleted As System.Threading.SendOrPostCallback

        Private IncreaseUserCreditAndFixSmsTariffOperationCompleted As System.Threading.SendOrPostCallback

        Private EditUserOperationCompleted As System.Threading.SendOrPostCallback

        Private GetSmsTariffsOfAUserCategoryOperationCompleted As System.Threading.SendOrPostCallback

        Private GetSmsTariffDetailsOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' This cache feeds the handler for the paged credit query. That reply carries two outputs
        ''' besides the array, and they reach handlers through the event's results, not through this
        ''' field.
        ''' </summary>
        Private GetCreditArticlesOperationCompleted As System.Threading.SendOrPostCallback

        Private GetUserDetailsOperationCompleted As System.Threading.SendOrPostCallback

        Private GetUsersActiveSmsTariffDetailsOperationCompleted As System.Threading.SendOrPostCallback

        Private LogginCustomerClubOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Kept apart from InsertNewContactCustomerClubOperationCompleted even though both
        ''' operations take the same arguments. Each delegate leads to a different event, so a
        ''' handler on one never sees the other's replies.
        ''' </summary>
        Private InserNewContactCustomerClubOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Paired with DeleteContactCustomerClubCompleted. That operation deletes by mobile text
        ''' and replies with an Integer, while the contactId-based delete below has a separate cache
        ''' and a Boolean reply.
        ''' </summary>
        Private DeleteContactCustomerClubOperationCompleted As System.Threading.SendOrPostCallback

        Private UpdateCustomerClubInfoWithMobileNoOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Set on the first InsertNewContactCustomerClubAsync call. It is independent of the
        ''' similarly named cache above, so each operation's first async call creates its own
        ''' delegate.
        ''' </summary>
        Private InsertNewContactCustomerClubOperationCompleted As System.Threading.SendOrPostCallback

        Private InsertNewCustomerClubContactToCategoryIdOperationCompleted As System.Threading.SendOrPostCallback

        Private GetCustomerClubCategoriesOperationCompleted As System.Threading.SendOrPostCallback

        Private GetCustomerClubContactsOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Bound to the handler of the contactId-based delete. Its completed results carry a
        ''' Boolean in slot 0, not the Integer of the mobile-based delete.
        ''' </summary>
        Private DeleteContactFromCustomerClubOperationCompleted As System.Threading.SendOrPostCallback

        Private UpdateCustomerClubContactOperationCompleted As System.Threading.SendOrPostCallback

        Private ExistMobileInCustomerClubOperationCompleted As System.Threading.SendOrPostCallback

        Private SearchUsersOperationCompleted As System.Threading.SendOrPostCallback

        Private GetAllProvincesOperationCompleted As System.Threading.SendOrPostCallback

        Private GetAllCitiesOfAProvinceOperationCompleted As System.Threading.SendOrPostCallback

        Private GetAllFamiliarityMethodsOperationCompleted As System.Threading.SendOrPostCallback

        Private GetUserCategoriesOperationCompleted As System.Threading.SendOrPostCallback

        Private GetCodeReaderCorrectReplyItemOperationCompleted As System.Threading.SendOrPostCallback

        Private SignUpOperationCompleted As System.Threading.SendOrPostCallback

        Private SignUpFromMessageBankOperationCompleted As System.Threading.SendOrPostCallback

        Private SignUpFromElecomp2016OperationCompleted As System.Threading.SendOrPostCallback

        Private SignUpFromNewSMSirOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Last of the cached callbacks. There is one field per service operation, each matching
        ''' one event and one private On...OperationCompleted handler with the same operation name.
        ''' </summary>
        Private SendForgottenPasswordOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Records whether UseDefaultCredentials counts as chosen by a caller. When False, the
        ''' credentials were switched on automatically for a local address, and a later Url change
        ''' to a non-local address will switch them off again. When True, Url changes never touch
        ''' them.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean

        ''' <summary>
        ''' Each new instance reads its endpoint from the user-scoped setting, so a changed saved
        ''' value applies to instances created afterwards. Instances that already exist keep the Url
        ''' they were given.
        ''' </summary>
        Public Sub New()
            ' VB requires the base constructor call to come first. The Url assignment below goes
            ' through the shadowed setter, which reads MyBase.Url, so the base object has to exist
            ' before that line runs.
            MyBase.New
            ' This assigns through the shadowed Url setter below, not MyBase.Url, so the
            ' credential check runs even for this first assignment.
            Me.Url = Global.Belroro.net.My.MySettings.Default.Pelvavel_UserOfSMS_Users
            ' The test reads the address back through Url, whose getter returns MyBase.Url. For
            ' example, a setting whose host is localhost on port 8080 passes the test and gets
            ' default credentials. The same host on the default HTTP port 80 does not pass,
            ' because IsLocalFileSystemWebService also requires a port of 1024 or more.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Assigning the shadowed property also sets useDefaultCredentialsSetExplicitly to
                ' True as a side effect, which the next line undoes.
                Me.UseDefaultCredentials = true
                ' This must come after the assignment above, which has just set the flag to True.
                ' Resetting it records that the credentials were switched on automatically, so a
                ' later move to a remote address may switch them off again.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A remote starting address is treated as explicitly configured. From here on,
                ' changing Url never alters UseDefaultCredentials on this instance; only assigning
                ' that property does.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub

        ''' <summary>
        ''' Shadows hides the base Url only when the object is used through a reference typed as
        ''' Users. Code that holds it as SoapHttpClientProtocol or WebClientProtocol writes the base
        ''' property directly and skips the credential check in this setter.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                ' Only the setter adds behaviour. Reading through a Users reference or through a
                ' base-typed reference returns the same stored address.
                Return MyBase.Url
            End Get
            Set
                ' The test reads MyBase.Url, which is still the old address, so it has to run
                ' before the assignment below. Credentials are switched off only when all three
                ' hold: the client is leaving a local address, the credentials on it were set
                ' automatically, and the new address is not local. Local to local and remote to
                ' local keep the current setting. Because AndAlso short-circuits, the new value is
                ' parsed only when the first two tests pass, so only then can a malformed value
                ' throw UriFormatException here, before Url changes.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' This writes the base property so the flag stays False. Going through the
                    ' shadowed property here would mark the choice as explicit.
                    MyBase.UseDefaultCredentials = false
                End If
                ' Once this runs, the new address is what the next Url assignment tests as the old
                ' one. Trace: built for localhost on port 8080, the flag is False and credentials
                ' are on. Setting Url to a remote host passes all three tests, so credentials go
                ' off and then the address changes. Setting Url back to localhost on port 8080
                ' does not switch them on again, because this setter only ever turns them off;
                ' only the constructor turns them on.
                MyBase.Url = value
            End Set
        End Property

        ''' <summary>
        ''' Any assignment, even of the current value, marks the choice as explicit, after which Url
        ''' changes leave it alone. As with Url, a reference typed as a base class bypasses this
        ''' setter and the flag.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                ' Reading never changes useDefaultCredentialsSetExplicitly; only assignment does.
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' Assigning True on a client built for a local address pins the value. A later
                ' move to a remote address then keeps UseDefaultCredentials True, because the Url
                ' setter's second test now fails.
                MyBase.UseDefaultCredentials = value
                ' Assigning False also sets the flag. The visible effect is the same in that case,
                ' since the Url setter only ever switches the credentials off.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property

        ''' <summary>
        ''' The async calls raise these events through the SynchronizationContext captured when the
        ''' call started. A call started on the Windows Forms UI thread completes on that thread, so
        ''' handlers can update controls directly. If no handler is attached when a call finishes,
        ''' its result and any error are dropped without notice.
        ''' </summary>
        Public Event AddNewUserCompleted As AddNewUserCompletedEventHandler

        ''' <summary>
        ''' Raised only from OnActivateUserOperationCompleted, and only if a handler is attached at
        ''' the moment the reply is processed. A handler added after that point misses that result.
        ''' </summary>
        Public Event ActivateUserCompleted As ActivateUserCompletedEventHandler

        Public Event DeActivateUserCompleted As DeActivateUserCompletedEventHandler

        ''' <summary>
        ''' Handlers of this event may find Nothing in the results' first slot when the service sent
        ''' a nil ID, because an empty Nullable(Of Integer) boxes to Nothing.
        ''' </summary>
        Public Event GetUserIDByUserNameAndPasswordCompleted As GetUserIDByUserNameAndPasswordCompletedEventHandler

        Public Event IncreaseUserCreditCompleted As IncreaseUserCreditCompletedEventHandler

        ''' <summary>
        ''' Raised once per completed IncreaseUserCreditAndFixSmsTariffAsync call, including calls
        ''' that failed or were cancelled. Handlers must check the error and cancel state before
        ''' reading any result.
        ''' </summary>
        Public Event IncreaseUserCreditAndFixSmsTariffCompleted As IncreaseUserCreditAndFixSmsTariffCompletedEventHandler

        Public Event EditUserCompleted As EditUserCompletedEventHandler

        Public Event GetSmsTariffsOfAUserCategoryCompleted As GetSmsTariffsOfAUserCategoryCompletedEventHandler

        Public Event GetSmsTariffDetailsCompleted As GetSmsTariffDetailsCompletedEventHandler

        ''' <summary>
        ''' The results behind this event hold three values: the article array, then countOfAll,
        ''' then message. That is one more than most operations here, which carry only a reply and a
        ''' message.
        ''' </summary>
        Public Event GetCreditArticlesCompleted As GetCreditArticlesCompletedEventHandler

        Public Event GetUserDetailsCompleted As GetUserDetailsCompletedEventHandler

        Public Event GetUsersActiveSmsTariffDetailsCompleted As GetUsersActiveSmsTariffDetailsCompletedEventHandler

        Public Event LogginCustomerClubCompleted As LogginCustomerClubCompletedEventHandler

        Public Event InserNewContactCustomerClubCompleted As InserNewContactCustomerClubCompletedEventHandler

        Public Event DeleteContactCustomerClubCompleted As DeleteContactCustomerClubCompletedEventHandler

        Public Event UpdateCustomerClubInfoWithMobileNoCompleted As UpdateCustomerClubInfoWithMobileNoCompletedEventHandler

        Public Event InsertNewContactCustomerClubCompleted As InsertNewContactCustomerClubCompletedEventHandler

        Public Event InsertNewCustomerClubContactToCategoryIdCompleted As InsertNewCustomerClubContactToCategoryIdCompletedEventHandler

        Public Event GetCustomerClubCategoriesCompleted As GetCustomerClubCategoriesCompletedEventHandler

        ''' <summary>
        ''' Raised for each page request to GetCustomerClubContactsAsync. Handlers that fire several
        ''' pages at once need distinct userState values to tell the replies apart.
        ''' </summary>
        Public Event GetCustomerClubContactsCompleted As GetCustomerClubContactsCompletedEventHandler

        Public Event DeleteContactFromCustomerClubCompleted As DeleteContactFromCustomerClubCompletedEventHandler

        Public Event UpdateCustomerClubContactCompleted As UpdateCustomerClubContactCompletedEventHandler

        ''' <summary>
        ''' Completed replies for the mobile-existence check carry a Boolean in slot 0. Should that
        ''' slot be Nothing, a CType to Boolean in a handler would read it as False.
        ''' </summary>
        Public Event ExistMobileInCustomerClubCompleted As ExistMobileInCustomerClubCompletedEventHandler

        ''' <summary>
        ''' SearchUsers replies reach handlers as an array of UserDetails objects, which may be
        ''' Nothing as well as empty.
        ''' </summary>
        Public Event SearchUsersCompleted As SearchUsersCompletedEventHandler

        Public Event GetAllProvincesCompleted As GetAllProvincesCompletedEventHandler

        Public Event GetAllCitiesOfAProvinceCompleted As GetAllCitiesOfAProvinceCompletedEventHandler

        Public Event GetAllFamiliarityMethodsCompleted As GetAllFamiliarityMethodsCompletedEventHandler

        Public Event GetUserCategoriesCompleted As GetUserCategoriesCompletedEventHandler

        Public Event GetCodeReaderCorrectReplyItemCompleted As GetCodeReaderCorrectReplyItemCompletedEventHandler

        ''' <summary>
        ''' Raised for SignUpAsync completions only. The three key-based sign-up calls each have
        ''' their own event below.
        ''' </summary>
        Public Event SignUpCompleted As SignUpCompletedEventHandler

        Public Event SignUpFromMessageBankCompleted As SignUpFromMessageBankCompletedEventHandler

        Public Event SignUpFromElecomp2016Completed As SignUpFromElecomp2016CompletedEventHandler

        Public Event SignUpFromNewSMSirCompleted As SignUpFromNewSMSirCompletedEventHandler

        ''' <summary>
        ''' Like every event here, this one is paired with exactly one private handler and one
        ''' cached callback field carrying the same operation name.
        ''' </summary>
        Public Event SendForgottenPasswordCompleted As SendForgottenPasswordCompletedEventHandler

        ''' <summary>
        ''' Unlike the other account calls, this one authenticates with parentUserName and
        ''' parentPassword. userName and password are sent among the new account's own fields.
        ''' expirationDate and birthDate are not nullable, so a Date left unset is sent as
        ''' 0001-01-01 rather than left out. The Integer reply and the message are passed through
        ''' unchanged; their meaning is set by the service.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/AddNewUser", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AddNewUser(ByVal displayName As String, ByVal firstName As String, ByVal lastName As String, ByVal password As String, ByVal userName As String, ByVal userTitle As String, ByVal phone As String, ByVal mobile As String, ByVal email As String, ByVal address As String, ByVal postalCode As String, ByVal nationalCode As String, ByVal bcn As String, ByVal company As String, ByVal familiarityMethodID As Integer, ByVal cityID As Integer, ByVal description As String, ByVal expirationDate As Date, ByVal fax As String, ByVal birthDate As Date, ByVal CategoryID As Integer, ByVal IsMale As Boolean, ByVal parentUserName As String, ByVal parentPassword As String, ByRef message As String) As Integer
            ' Invoke pairs these values with the method's parameters by position, and each
            ' parameter's name becomes the element name in the wrapped request. The array order
            ' must therefore match the parameter list exactly. message is sent as well, carrying
            ' whatever value the caller passed in.
            Dim results() As Object = Me.Invoke("AddNewUser", New Object() {displayName, firstName, lastName, password, userName, userTitle, phone, mobile, email, address, postalCode, nationalCode, bcn, company, familiarityMethodID, cityID, description, expirationDate, fax, birthDate, CategoryID, IsMale, parentUserName, parentPassword, message})
            ' In a wrapped reply, results(0) is the return value and the ByRef parameters follow
            ' in declaration order. message is the only ByRef here, so it is at index 1. If Invoke
            ' throws, a SoapException for a service fault or a WebException for a transport
            ' failure, this line never runs and message keeps the caller's input.
            message = CType(results(1),String)
            ' CType from Object uses VB's runtime conversion. A boxed Integer is unboxed
            ' unchanged, and if this slot held Nothing the result would be 0, so a 0 cannot by
            ' itself show whether a value arrived.
            Return CType(results(0),Integer)
        End Function

        ''' <summary>
        ''' This overload passes Nothing as userState. Outstanding async calls on one instance are
        ''' keyed by userState across all operations, so starting a second call while another with
        ''' Nothing is still pending raises ArgumentException. message is ByVal here: it is only
        ''' sent, and the service's reply message arrives in the completed event's results.
        ''' </summary>
        Public Overloads Sub AddNewUserAsync(ByVal displayName As String, ByVal firstName As String, ByVal lastName As String, ByVal password As String, ByVal userName As String, ByVal userTitle As String, ByVal phone As String, ByVal mobile As String, ByVal email As String, ByVal address As String, ByVal postalCode As String, ByVal nationalCode As String, ByVal bcn As String, ByVal company As String, ByVal familiarityMethodID As Integer, ByVal cityID As Integer, ByVal description As String, ByVal expirationDate As Date, ByVal fax As String, ByVal birthDate As Date, ByVal CategoryID As Integer, ByVal IsMale As Boolean, ByVal parentUserName As String, ByVal parentPassword As String, ByVal message As String)
            ' Because this overload supplies Nothing as userState, the call it starts is the one
            ' that CancelAsync(Nothing) targets.
            Me.AddNewUserAsync(displayName, firstName, lastName, password, userName, userTitle, phone, mobile, email, address, postalCode, nationalCode, bcn, company, familiarityMethodID, cityID, description, expirationDate, fax, birthDate, CategoryID, IsMale, parentUserName, parentPassword, message, Nothing)
        End Sub

        ''' <summary>
        ''' userState comes back unchanged in the completed event and is the key CancelAsync uses.
        ''' It must differ from every other call still pending on this instance.
        ''' </summary>
        Public Overloads Sub AddNewUserAsync(ByVal displayName As String, ByVal firstName As String, ByVal lastName As String, ByVal password As String, ByVal userName As String, ByVal userTitle As String, ByVal phone As String, ByVal mobile As String, ByVal email As String, ByVal address As String, ByVal postalCode As String, ByVal nationalCode As String, ByVal bcn As String, ByVal company As String, ByVal familiarityMethodID As Integer, ByVal cityID As Integer, ByVal description As String, ByVal expirationDate As Date, ByVal fax As String, ByVal birthDate As Date, ByVal CategoryID As Integer, ByVal IsMale As Boolean, ByVal parentUserName As String, ByVal parentPassword As String, ByVal message As String, ByVal userState As Object)
            If (Me.AddNewUserOperationCompleted Is Nothing) Then
                ' AddressOf Me binds the handler to this instance. The completion therefore raises
                ' AddNewUserCompleted on the client that started the call, even when several Users
                ' objects exist at once.
                Me.AddNewUserOperationCompleted = AddressOf Me.OnAddNewUserOperationCompleted
            End If
            ' Returns at once. The reply, an error or a cancellation is reported later through the
            ' callback cached above.
            Me.InvokeAsync("AddNewUser", New Object() {displayName, firstName, lastName, password, userName, userTitle, phone, mobile, email, address, postalCode, nationalCode, bcn, company, familiarityMethodID, cityID, description, expirationDate, fax, birthDate, CategoryID, IsMale, parentUserName, parentPassword, message}, Me.AddNewUserOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' arg is the InvokeCompletedEventArgs built by InvokeAsync. When Error is set or Cancelled
        ''' is True, Results does not hold a usable reply.
        ''' </summary>
        Private Sub OnAddNewUserOperationCompleted(ByVal arg As Object)
            ' AddNewUserCompletedEvent is the implicit field VB declares for the event. Testing it
            ' for Nothing avoids building event arguments when nobody listens.
            If (Not (Me.AddNewUserCompletedEvent) Is Nothing) Then
                ' The cast expects the InvokeCompletedEventArgs that InvokeAsync hands to its
                ' callback. This private handler is reached only through the delegate cached in
                ' AddNewUserAsync.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results is the same object array layout that Invoke returns for the synchronous
                ' call: slot 0 holds the Integer reply and slot 1 the message. Handlers attached
                ' to the event run one after another inside this call, and an exception thrown by
                ' one stops those after it.
                RaiseEvent AddNewUserCompleted(Me, New AddNewUserCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Uses the same wire shape as DeActivateUser. Only the method name string and the SOAP
        ''' action differ, so swapping the two strings would silently call the opposite operation
        ''' with identical arguments.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ActivateUser", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ActivateUser(ByVal userName As String, ByVal password As String, ByVal userID As Integer, ByRef message As String) As Integer
            ' The caller's own credentials come first and userID, the account to act on, third.
            ' message is sent too, carrying the caller's value, even though only the reply's
            ' message is of interest afterwards.
            Dim results() As Object = Me.Invoke("ActivateUser", New Object() {userName, password, userID, message})
            ' If slot 1 holds Nothing, CType leaves message as Nothing, and the caller's input is
            ' overwritten either way.
            message = CType(results(1),String)
            Return CType(results(0),Integer)
        End Function

        Public Overloads Sub ActivateUserAsync(ByVal userName As String, ByVal password As String, ByVal userID As Integer, ByVal message As String)
            ' Short overload: the call it starts shares the Nothing userState key with every other
            ' short-overload call on this instance, whatever the operation.
            Me.ActivateUserAsync(userName, password, userID, message, Nothing)
        End Sub

        Public Overloads Sub ActivateUserAsync(ByVal userName As String, ByVal password As String, ByVal userID As Integer, ByVal message As String, ByVal userState As Object)
            If (Me.ActivateUserOperationCompleted Is Nothing) Then
                Me.ActivateUserOperationCompleted = AddressOf Me.OnActivateUserOperationCompleted
            End If
            ' The array must keep the order of ActivateUser's parameters, not this overload's.
            ' InvokeAsync maps it onto the sync method found by the name string, which here has
            ' the same order.
            Me.InvokeAsync("ActivateUser", New Object() {userName, password, userID, message}, Me.ActivateUserOperationCompleted, userState)
        End Sub

        Private Sub OnActivateUserOperationCompleted(ByVal arg As Object)
            ' RaiseEvent repeats the Nothing test on its own copy of the handler list. A handler
            ' removed between this check and the next line therefore causes no error.
            If (Not (Me.ActivateUserCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event args receive the raw Results array. Reading slot 0 as an Integer is
                ' left to the event args or the handler, not done here.
                RaiseEvent ActivateUserCompleted(Me, New ActivateUserCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Same parameters and reply layout as ActivateUser: an Integer reply at index 0 and
        ''' message at index 1.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DeActivateUser", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeActivateUser(ByVal userName As String, ByVal password As String, ByVal userID As Integer, ByRef message As String) As Integer
            ' Identical array to ActivateUser's. Only the operation name differs, and that name
            ' picks both the SOAP action and the sync method whose attributes shape the request.
            Dim results() As Object = Me.Invoke("DeActivateUser", New Object() {userName, password, userID, message})
            message = CType(results(1),String)
            Return CType(results(0),Integer)
        End Function

        Public Overloads Sub DeActivateUserAsync(ByVal userName As String, ByVal password As String, ByVal userID As Integer, ByVal message As String)
            ' Forwards to the full overload with Nothing as userState. Two short-overload calls
            ' overlapping on one instance therefore collide on that shared key.
            Me.DeActivateUserAsync(userName, password, userID, message, Nothing)
        End Sub

        Public Overloads Sub DeActivateUserAsync(ByVal userName As String, ByVal password As String, ByVal userID As Integer, ByVal message As String, ByVal userState As Object)
            If (Me.DeActivateUserOperationCompleted Is Nothing) Then
                Me.DeActivateUserOperationCompleted = AddressOf Me.OnDeActivateUserOperationCompleted
            End If
            ' The name string here also selects the sync method whose parameter list defines the
            ' request. It must stay DeActivateUser for the request to carry that operation's SOAP
            ' action.
            Me.InvokeAsync("DeActivateUser", New Object() {userName, password, userID, message}, Me.DeActivateUserOperationCompleted, userState)
        End Sub

        Private Sub OnDeActivateUserOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeActivateUserCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Every handler builds its event args from the same four values: Results, Error,
                ' Cancelled and UserState, taken unchanged from the invoke arguments.
                RaiseEvent DeActivateUserCompleted(Me, New DeActivateUserCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The reply element is nillable, so the service can return no ID at all, for example for
        ''' an unknown login. Callers must test HasValue before reading Value, which otherwise
        ''' throws InvalidOperationException.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetUserIDByUserNameAndPassword", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetUserIDByUserNameAndPassword(ByVal userName As String, ByVal password As String, ByRef message As String) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> System.Nullable(Of Integer)
            ' Only the credentials to check and the message go out. No ID is sent, since the ID is
            ' what the reply supplies.
            Dim results() As Object = Me.Invoke("GetUserIDByUserNameAndPassword", New Object() {userName, password, message})
            message = CType(results(1),String)
            ' Converting a nil reply with CType gives an empty Nullable(Of Integer), not 0.
            Return CType(results(0),System.Nullable(Of Integer))
        End Function

        Public Overloads Sub GetUserIDByUserNameAndPasswordAsync(ByVal userName As String, ByVal password As String, ByVal message As String)
            Me.GetUserIDByUserNameAndPasswordAsync(userName, password, message, Nothing)
        End Sub

        Public Overloads Sub GetUserIDByUserNameAndPasswordAsync(ByVal userName As String, ByVal password As String, ByVal message As String, ByVal userState As Object)
            If (Me.GetUserIDByUserNameAndPasswordOperationCompleted Is Nothing) Then
                Me.GetUserIDByUserNameAndPasswordOperationCompleted = AddressOf Me.OnGetUserIDByUserNameAndPasswordOperationCompleted
            End If
            ' The nullable return type is declared on the sync method, so the async reply follows
            ' the same rule and slot 0 of the completed results can be Nothing.
            Me.InvokeAsync("GetUserIDByUserNameAndPassword", New Object() {userName, password, message}, Me.GetUserIDByUserNameAndPasswordOperationCompleted, userState)
        End Sub

        Private Sub OnGetUserIDByUserNameAndPasswordOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetUserIDByUserNameAndPasswordCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' An empty Nullable(Of Integer) boxes to Nothing, so in these results slot 0 is
                ' either Nothing for a nil reply or a boxed Integer. A handler converting it with
                ' CType to Integer would turn Nothing into 0.
                RaiseEvent GetUserIDByUserNameAndPasswordCompleted(Me, New GetUserIDByUserNameAndPasswordCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' smsCount is a Long, so counts above Integer.MaxValue can be sent. A smsTariffID of
        ''' Nothing is sent as an xsi:nil element, not as 0 and not left out.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IncreaseUserCredit", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IncreaseUserCredit(ByVal userName As String, ByVal password As String, ByVal userIDToCharge As Integer, ByVal smsCount As Long, ByVal description As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal smsTariffID As System.Nullable(Of Integer), ByRef message As String) As Integer
            ' userIDToCharge names the account whose credit changes, while userName and password
            ' identify the caller making the change. smsTariffID goes in sixth, and the IsNullable
            ' attribute on its parameter is what turns Nothing into a nil element.
            Dim results() As Object = Me.Invoke("IncreaseUserCredit", New Object() {userName, password, userIDToCharge, smsCount, description, smsTariffID, message})
            message = CType(results(1),String)
            Return CType(results(0),Integer)
        End Function

        ''' <summary>
        ''' The Async overloads carry no XmlElementAttribute on smsTariffID, yet an empty value
        ''' still goes out as nil. InvokeAsync serializes against the parameters of the sync method
        ''' named by the string, and those carry the attribute.
        ''' </summary>
        Public Overloads Sub IncreaseUserCreditAsync(ByVal userName As String, ByVal password As String, ByVal userIDToCharge As Integer, ByVal smsCount As Long, ByVal description As String, ByVal smsTariffID As System.Nullable(Of Integer), ByVal message As String)
            Me.IncreaseUserCreditAsync(userName, password, userIDToCharge, smsCount, description, smsTariffID, message, Nothing)
        End Sub

        Public Overloads Sub IncreaseUserCreditAsync(ByVal userName As String, ByVal password As String, ByVal userIDToCharge As Integer, ByVal smsCount As Long, ByVal description As String, ByVal smsTariffID As System.Nullable(Of Integer), ByVal message As String, ByVal userState As Object)
            If (Me.IncreaseUserCreditOperationCompleted Is Nothing) Then
                Me.IncreaseUserCreditOperationCompleted = AddressOf Me.OnIncreaseUserCreditOperationCompleted
            End If
            ' smsCount stays a Long inside the object array, so the async request writes the same
            ' 64-bit value as the sync one. A count such as 3,000,000,000 passes through without
            ' narrowing.
            Me.InvokeAsync("IncreaseUserCredit", New Object() {userName, password, userIDToCharge, smsCount, description, smsTariffID, message}, Me.IncreaseUserCreditOperationCompleted, userState)
        End Sub

        Private Sub OnIncreaseUserCreditOperationCompleted(ByVal arg As Object)
            If (Not (Me.IncreaseUserCreditCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Integer reply and message reach handlers in slots 0 and 1 of the results,
                ' the same layout IncreaseUserCredit reads.
                RaiseEvent IncreaseUserCreditCompleted(Me, New IncreaseUserCreditCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The two nullable arguments are sent as nil independently. For example, smsTariffID = 5
        ''' with smsTariffIDIsFixed = Nothing sends the tariff ID together with a nil flag.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IncreaseUserCreditAndFixSmsTariff", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IncreaseUserCreditAndFixSmsTariff(ByVal userName As String, ByVal password As String, ByVal userIDToCharge As Integer, ByVal smsCount As Long, ByVal description As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal smsTariffID As System.Nullable(Of Integer), <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal smsTariffIDIsFixed As System.Nullable(Of Boolean), ByRef message As String) As Integer
            ' smsTariffIDIsFixed is a Nullable(Of Boolean), so it has three states on the wire:
            ' true, false, or nil when Nothing. It sits right after smsTariffID and before
            ' message.
            Dim results() As Object = Me.Invoke("IncreaseUserCreditAndFixSmsTariff", New Object() {userName, password, userIDToCharge, smsCount, description, smsTariffID, smsTariffIDIsFixed, message})
            message = CType(results(1),String)
            Return CType(results(0),Integer)
        End Function

        Public Overloads Sub IncreaseUserCreditAndFixSmsTariffAsync(ByVal userName As String, ByVal password As String, ByVal userIDToCharge As Integer, ByVal smsCount As Long, ByVal description As String, ByVal smsTariffID As System.Nullable(Of Integer), ByVal smsTariffIDIsFixed As System.Nullable(Of Boolean), ByVal message As String)
            Me.IncreaseUserCreditAndFixSmsTariffAsync(userName, password, userIDToCharge, smsCount, description, smsTariffID, smsTariffIDIsFixed, message, Nothing)
        End Sub

        ''' <summary>
        ''' Neither nullable is checked here. Any combination, including both Nothing, is passed to
        ''' the service as given.
        ''' </summary>
        Public Overloads Sub IncreaseUserCreditAndFixSmsTariffAsync(ByVal userName As String, ByVal password As String, ByVal userIDToCharge As Integer, ByVal smsCount As Long, ByVal description As String, ByVal smsTariffID As System.Nullable(Of Integer), ByVal smsTariffIDIsFixed As System.Nullable(Of Boolean), ByVal message As String, ByVal userState As Object)
            If (Me.IncreaseUserCreditAndFixSmsTariffOperationCompleted Is Nothing) Then
                Me.IncreaseUserCreditAndFixSmsTariffOperationCompleted = AddressOf Me.OnIncreaseUserCreditAndFixSmsTariffOperationCompleted
            End If
            Me.InvokeAsync("IncreaseUserCreditAndFixSmsTariff", New Object() {userName, password, userIDToCharge, smsCount, description, smsTariffID, smsTariffIDIsFixed, message}, Me.IncreaseUserCreditAndFixSmsTariffOperationCompleted, userState)
        End Sub

        Private Sub OnIncreaseUserCreditAndFixSmsTariffOperationCompleted(ByVal arg As Object)
            If (Not (Me.IncreaseUserCreditAndFixSmsTariffCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Only the wrapping differs from the other credit handler: the event type raised
                ' is specific to this operation, while the results layout is the same.
                RaiseEvent IncreaseUserCreditAndFixSmsTariffCompleted(Me, New IncreaseUserCreditAndFixSmsTariffCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' id picks the account to change; userName and password are only the caller's credentials.
        ''' As with AddNewUser, birthDate and expirationDate are always sent, and an unset Date goes
        ''' out as 0001-01-01.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/EditUser", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function EditUser(ByVal userName As String, ByVal password As String, ByVal id As Integer, ByVal displayName As String, ByVal firstName As String, ByVal lastName As String, ByVal userTitle As String, ByVal phone As String, ByVal mobile As String, ByVal email As String, ByVal address As String, ByVal postalCode As String, ByVal nationalCode As String, ByVal bcn As String, ByVal company As String, ByVal familiarityMethodID As Integer, ByVal cityID As Integer, ByVal description As String, ByVal expirationDate As Date, ByVal fax As String, ByVal birthDate As Date, ByVal categoryID As Integer, ByVal isMale As Boolean, ByRef message As String) As Integer
            ' Unlike AddNewUser, the credentials come first and there is no parent login; id,
            ' third, selects the record. Dates and Integer IDs are value types, so each is sent
            ' even at its default; for example, cityID 0 goes out as 0.
            Dim results() As Object = Me.Invoke("EditUser", New Object() {userName, password, id, displayName, firstName, lastName, userTitle, phone, mobile, email, address, postalCode, nationalCode, bcn, company, familiarityMethodID, cityID, description, expirationDate, fax, birthDate, categoryID, isMale, message})
            ' message is the 24th value sent but comes back at index 1, because the reply lists
            ' only the return value and the ByRef outputs.
            message = CType(results(1),String)
            Return CType(results(0),Integer)
        End Function

        Public Overloads Sub EditUserAsync(ByVal userName As String, ByVal password As String, ByVal id As Integer, ByVal displayName As String, ByVal firstName As String, ByVal lastName As String, ByVal userTitle As String, ByVal phone As String, ByVal mobile As String, ByVal email As String, ByVal address As String, ByVal postalCode As String, ByVal nationalCode As String, ByVal bcn As String, ByVal company As String, ByVal familiarityMethodID As Integer, ByVal cityID As Integer, ByVal description As String, ByVal expirationDate As Date, ByVal fax As String, ByVal birthDate As Date, ByVal categoryID As Integer, ByVal isMale As Boolean, ByVal message As String)
            ' All 23 inputs plus message are forwarded in the same positions, and Nothing is added
            ' as userState.
            Me.EditUserAsync(userName, password, id, displayName, firstName, lastName, userTitle, phone, mobile, email, address, postalCode, nationalCode, bcn, company, familiarityMethodID, cityID, description, expirationDate, fax, birthDate, categoryID, isMale, message, Nothing)
        End Sub

        Public Overloads Sub EditUserAsync(ByVal userName As String, ByVal password As String, ByVal id As Integer, ByVal displayName As String, ByVal firstName As String, ByVal lastName As String, ByVal userTitle As String, ByVal phone As String, ByVal mobile As String, ByVal email As String, ByVal address As String, ByVal postalCode As String, ByVal nationalCode As String, ByVal bcn As String, ByVal company As String, ByVal familiarityMethodID As Integer, ByVal cityID As Integer, ByVal description As String, ByVal expirationDate As Date, ByVal fax As String, ByVal birthDate As Date, ByVal categoryID As Integer, ByVal isMale As Boolean, ByVal message As String, ByVal userState As Object)
            If (Me.EditUserOperationCompleted Is Nothing) Then
                Me.EditUserOperationCompleted = AddressOf Me.OnEditUserOperationCompleted
            End If
            ' Element names come from EditUser's own parameters, so categoryID and isMale go out
            ' in lowercase here, while AddNewUser sends CategoryID and IsMale. The array order
            ' must follow EditUser, not AddNewUser.
            Me.InvokeAsync("EditUser", New Object() {userName, password, id, displayName, firstName, lastName, userTitle, phone, mobile, email, address, postalCode, nationalCode, bcn, company, familiarityMethodID, cityID, description, expirationDate, fax, birthDate, categoryID, isMale, message}, Me.EditUserOperationCompleted, userState)
        End Sub

        Private Sub OnEditUserOperationCompleted(ByVal arg As Object)
            If (Not (Me.EditUserCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A handler reading slot 1 of these results gets the reply's message. That is the
                ' only way the async form returns it, since the overload took message ByVal.
                RaiseEvent EditUserCompleted(Me, New EditUserCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Returns an array of tariffs for the category. A reply without the array element
        ''' deserializes to Nothing rather than an empty array, so callers should handle both.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetSmsTariffsOfAUserCategory", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSmsTariffsOfAUserCategory(ByVal userName As String, ByVal password As String, ByVal userCategoryID As Integer, ByRef message As String) As SMSTariff()
            ' userCategoryID is the third value. The credentials in the first two slots decide who
            ' is asking, not which category is listed.
            Dim results() As Object = Me.Invoke("GetSmsTariffsOfAUserCategory", New Object() {userName, password, userCategoryID, message})
            message = CType(results(1),String)
            ' CType to an array type only checks the runtime type. Nothing passes through as
            ' Nothing, and an array of any other element type would throw InvalidCastException
            ' rather than be converted.
            Return CType(results(0),SMSTariff())
        End Function

        Public Overloads Sub GetSmsTariffsOfAUserCategoryAsync(ByVal userName As String, ByVal password As String, ByVal userCategoryID As Integer, ByVal message As String)
            Me.GetSmsTariffsOfAUserCategoryAsync(userName, password, userCategoryID, message, Nothing)
        End Sub

        Public Overloads Sub GetSmsTariffsOfAUserCategoryAsync(ByVal userName As String, ByVal password As String, ByVal userCategoryID As Integer, ByVal message As String, ByVal userState As Object)
            If (Me.GetSmsTariffsOfAUserCategoryOperationCompleted Is Nothing) Then
                Me.GetSmsTariffsOfAUserCategoryOperationCompleted = AddressOf Me.OnGetSmsTariffsOfAUserCategoryOperationCompleted
            End If
            ' The request is identical to the sync form except that the reply arrives later
            ' through the cached callback.
            Me.InvokeAsync("GetSmsTariffsOfAUserCategory", New Object() {userName, password, userCategoryID, message}, Me.GetSmsTariffsOfAUserCategoryOperationCompleted, userState)
        End Sub

        Private Sub OnGetSmsTariffsOfAUserCategoryOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetSmsTariffsOfAUserCategoryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The tariff array travels to handlers inside the results, untyped, and is cast
                ' back by the event args or the handler.
                RaiseEvent GetSmsTariffsOfAUserCategoryCompleted(Me, New GetSmsTariffsOfAUserCategoryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Returns the detail rows of one tariff. As with the other array replies, the result can
        ''' be Nothing as well as empty.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetSmsTariffDetails", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSmsTariffDetails(ByVal userName As String, ByVal password As String, ByVal smsTariffID As Integer, ByRef message As String) As SMSTariffDetail()
            ' smsTariffID here is a plain Integer, unlike the nullable smsTariffID of
            ' IncreaseUserCredit, so it is always sent with a value.
            Dim results() As Object = Me.Invoke("GetSmsTariffDetails", New Object() {userName, password, smsTariffID, message})
            message = CType(results(1),String)
            ' As with the other array replies, a missing array element gives Nothing here; an
            ' element present with no rows gives an empty array.
            Return CType(results(0),SMSTariffDetail())
        End Function

        Public Overloads Sub GetSmsTariffDetailsAsync(ByVal userName As String, ByVal password As String, ByVal smsTariffID As Integer, ByVal message As String)
            Me.GetSmsTariffDetailsAsync(userName, password, smsTariffID, message, Nothing)
        End Sub

        Public Overloads Sub GetSmsTariffDetailsAsync(ByVal userName As String, ByVal password As String, ByVal smsTariffID As Integer, ByVal message As String, ByVal userState As Object)
            If (Me.GetSmsTariffDetailsOperationCompleted Is Nothing) Then
                Me.GetSmsTariffDetailsOperationCompleted = AddressOf Me.OnGetSmsTariffDetailsOperationCompleted
            End If
            ' smsTariffID is boxed into the array as an Integer and written as a normal element,
            ' never as nil.
            Me.InvokeAsync("GetSmsTariffDetails", New Object() {userName, password, smsTariffID, message}, Me.GetSmsTariffDetailsOperationCompleted, userState)
        End Sub

        Private Sub OnGetSmsTariffDetailsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetSmsTariffDetailsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Slot 0 of these results holds the SMSTariffDetail array, which may be Nothing.
                RaiseEvent GetSmsTariffDetailsCompleted(Me, New GetSmsTariffDetailsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Paged query. countOfAll returns the total row count so callers can work out the number
        ''' of pages: 45 rows at 20 per page gives three pages, the last holding 5. pageNumber comes
        ''' before rowsPerPage here, the reverse of SearchUsers. Both are Integer, so mixing them up
        ''' compiles and asks for the wrong page.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetCreditArticles", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCreditArticles(ByVal userName As String, ByVal password As String, ByVal targetUserID As Integer, ByVal fromDate As Date, ByVal toDate As Date, ByVal pageNumber As Integer, ByVal rowsPerPage As Integer, ByRef countOfAll As Integer, ByRef message As String) As UserCreditArticle()
            ' countOfAll is ByRef, so it is both sent and received: the caller's current value
            ' goes out as a request element, and the service's total replaces it on return.
            ' fromDate and toDate are plain Dates and are always sent.
            Dim results() As Object = Me.Invoke("GetCreditArticles", New Object() {userName, password, targetUserID, fromDate, toDate, pageNumber, rowsPerPage, countOfAll, message})
            ' ByRef outputs follow declaration order: countOfAll is at index 1 and message at
            ' index 2. Reordering the parameters requires changing these indexes to match.
            countOfAll = CType(results(1),Integer)
            message = CType(results(2),String)
            ' The return value is always at index 0, whatever the number of ByRef outputs.
            Return CType(results(0),UserCreditArticle())
        End Function

        ''' <summary>
        ''' In the async form countOfAll is only an input. The total comes back in the completed
        ''' event's results at slot 1, with message at slot 2.
        ''' </summary>
        Public Overloads Sub GetCreditArticlesAsync(ByVal userName As String, ByVal password As String, ByVal targetUserID As Integer, ByVal fromDate As Date, ByVal toDate As Date, ByVal pageNumber As Integer, ByVal rowsPerPage As Integer, ByVal countOfAll As Integer, ByVal message As String)
            Me.GetCreditArticlesAsync(userName, password, targetUserID, fromDate, toDate, pageNumber, rowsPerPage, countOfAll, message, Nothing)
        End Sub

        Public Overloads Sub GetCreditArticlesAsync(ByVal userName As String, ByVal password As String, ByVal targetUserID As Integer, ByVal fromDate As Date, ByVal toDate As Date, ByVal pageNumber As Integer, ByVal rowsPerPage As Integer, ByVal countOfAll As Integer, ByVal message As String, ByVal userState As Object)
            If (Me.GetCreditArticlesOperationCompleted Is Nothing) Then
                Me.GetCreditArticlesOperationCompleted = AddressOf Me.OnGetCreditArticlesOperationCompleted
            End If
            ' Both countOfAll and message are still sent in the async request, because the sync
            ' method's parameter list, which InvokeAsync follows, includes them.
            Me.InvokeAsync("GetCreditArticles", New Object() {userName, password, targetUserID, fromDate, toDate, pageNumber, rowsPerPage, countOfAll, message}, Me.GetCreditArticlesOperationCompleted, userState)
        End Sub

        Private Sub OnGetCreditArticlesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCreditArticlesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' These results carry three slots instead of the usual two, so a handler reading
                ' message must look at slot 2, not 1.
                RaiseEvent GetCreditArticlesCompleted(Me, New GetCreditArticlesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Returns a single UserDetails, or Nothing when the reply carries no element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetUserDetails", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetUserDetails(ByVal userName As String, ByVal password As String, ByVal userIDToGetDetails As Integer, ByRef message As String) As UserDetails
            ' userIDToGetDetails names the account looked up, while the caller's own login fills
            ' the first two slots.
            Dim results() As Object = Me.Invoke("GetUserDetails", New Object() {userName, password, userIDToGetDetails, message})
            message = CType(results(1),String)
            Return CType(results(0),UserDetails)
        End Function

        Public Overloads Sub GetUserDetailsAsync(ByVal userName As String, ByVal password As String, ByVal userIDToGetDetails As Integer, ByVal message As String)
            Me.GetUserDetailsAsync(userName, password, userIDToGetDetails, message, Nothing)
        End Sub

        Public Overloads Sub GetUserDetailsAsync(ByVal userName As String, ByVal password As String, ByVal userIDToGetDetails As Integer, ByVal message As String, ByVal userState As Object)
            If (Me.GetUserDetailsOperationCompleted Is Nothing) Then
                Me.GetUserDetailsOperationCompleted = AddressOf Me.OnGetUserDetailsOperationCompleted
            End If
            ' The async request has the same four elements as the sync one.
            Me.InvokeAsync("GetUserDetails", New Object() {userName, password, userIDToGetDetails, message}, Me.GetUserDetailsOperationCompleted, userState)
        End Sub

        Private Sub OnGetUserDetailsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetUserDetailsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Slot 0 of these results holds one UserDetails object or Nothing, not an array.
                RaiseEvent GetUserDetailsCompleted(Me, New GetUserDetailsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Takes no target ID, only the credentials, so the reply depends on which account is
        ''' signed in.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetUsersActiveSmsTariffDetails", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetUsersActiveSmsTariffDetails(ByVal userName As String, ByVal password As String, ByRef message As String) As UserActiveSMSTariff()
            ' Three values only, and message is the sole ByRef, so the reply array has two slots.
            Dim results() As Object = Me.Invoke("GetUsersActiveSmsTariffDetails", New Object() {userName, password, message})
            message = CType(results(1),String)
            ' The return type is an array, so the reply may hold several rows, one, none, or be
            ' Nothing.
            Return CType(results(0),UserActiveSMSTariff())
        End Function

        Public Overloads Sub GetUsersActiveSmsTariffDetailsAsync(ByVal userName As String, ByVal password As String, ByVal message As String)
            Me.GetUsersActiveSmsTariffDetailsAsync(userName, password, message, Nothing)
        End Sub

        Public Overloads Sub GetUsersActiveSmsTariffDetailsAsync(ByVal userName As String, ByVal password As String, ByVal message As String, ByVal userState As Object)
            If (Me.GetUsersActiveSmsTariffDetailsOperationCompleted Is Nothing) Then
                Me.GetUsersActiveSmsTariffDetailsOperationCompleted = AddressOf Me.OnGetUsersActiveSmsTariffDetailsOperationCompleted
            End If
            ' No target ID is passed here either; the async reply depends on the login sent, just
            ' as in the sync form.
            Me.InvokeAsync("GetUsersActiveSmsTariffDetails", New Object() {userName, password, message}, Me.GetUsersActiveSmsTariffDetailsOperationCompleted, userState)
        End Sub

        Private Sub OnGetUsersActiveSmsTariffDetailsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetUsersActiveSmsTariffDetailsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The active-tariff array reaches handlers in slot 0, with message in slot 1.
                RaiseEvent GetUsersActiveSmsTariffDetailsCompleted(Me, New GetUsersActiveSmsTariffDetailsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Returns the club details for the given credentials. A reply without the element gives
        ''' Nothing, so callers should check before use.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/LogginCustomerClub", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LogginCustomerClub(ByVal userName As String, ByVal password As String, ByRef message As String) As UserCustomerClubDetails
            ' Like GetUserDetails, this returns a single object, but no target ID is sent; the
            ' result follows from the login alone.
            Dim results() As Object = Me.Invoke("LogginCustomerClub", New Object() {userName, password, message})
            message = CType(results(1),String)
            Return CType(results(0),UserCustomerClubDetails)
        End Function

        Public Overloads Sub LogginCustomerClubAsync(ByVal userName As String, ByVal password As String, ByVal message As String)
            Me.LogginCustomerClubAsync(userName, password, message, Nothing)
        End Sub

        Public Overloads Sub LogginCustomerClubAsync(ByVal userName As String, ByVal password As String, ByVal message As String, ByVal userState As Object)
            If (Me.LogginCustomerClubOperationCompleted Is Nothing) Then
                Me.LogginCustomerClubOperationCompleted = AddressOf Me.OnLogginCustomerClubOperationCompleted
            End If
            ' The login pair is the whole request apart from message.
            Me.InvokeAsync("LogginCustomerClub", New Object() {userName, password, message}, Me.LogginCustomerClubOperationCompleted, userState)
        End Sub

        Private Sub OnLogginCustomerClubOperationCompleted(ByVal arg As Object)
            If (Not (Me.LogginCustomerClubCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Slot 0 of these results is a single UserCustomerClubDetails or Nothing.
                RaiseEvent LogginCustomerClubCompleted(Me, New LogginCustomerClubCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' InserNewContactCustomerClub and InsertNewContactCustomerClub are separate service
        ''' operations with identical parameters. The name string passed to Invoke decides which one
        ''' runs. brithDay is a String and is sent exactly as given, with no date formatting here.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/InserNewContactCustomerClub", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InserNewContactCustomerClub(ByVal userName As String, ByVal password As String, ByVal prefix As String, ByVal firstName As String, ByVal lastName As String, ByVal mobile As String, ByVal brithDay As String, ByRef message As String) As Integer
            ' prefix, firstName, lastName, mobile and brithDay are all Strings. This client checks
            ' none of them and sends each as given.
            Dim results() As Object = Me.Invoke("InserNewContactCustomerClub", New Object() {userName, password, prefix, firstName, lastName, mobile, brithDay, message})
            message = CType(results(1),String)
            Return CType(results(0),Integer)
        End Function

        Public Overloads Sub InserNewContactCustomerClubAsync(ByVal userName As String, ByVal password As String, ByVal prefix As String, ByVal firstName As String, ByVal lastName As String, ByVal mobile As String, ByVal brithDay As String, ByVal message As String)
            ' Forwards with Nothing as userState, like every short overload here.
            Me.InserNewContactCustomerClubAsync(userName, password, prefix, firstName, lastName, mobile, brithDay, message, Nothing)
        End Sub

        Public Overloads Sub InserNewContactCustomerClubAsync(ByVal userName As String, ByVal password As String, ByVal prefix As String, ByVal firstName As String, ByVal lastName As String, ByVal mobile As String, ByVal brithDay As String, ByVal message As String, ByVal userState As Object)
            If (Me.InserNewContactCustomerClubOperationCompleted Is Nothing) Then
                Me.InserNewContactCustomerClubOperationCompleted = AddressOf Me.OnInserNewContactCustomerClubOperationCompleted
            End If
            ' Writing InsertNewContactCustomerClub in this string instead would send the request
            ' to the other operation without any compile error, since both take the same
            ' arguments.
            Me.InvokeAsync("InserNewContactCustomerClub", New Object() {userName, password, prefix, firstName, lastName, mobile, brithDay, message}, Me.InserNewContactCustomerClubOperationCompleted, userState)
        End Sub

        Private Sub OnInserNewContactCustomerClubOperationCompleted(ByVal arg As Object)
            If (Not (Me.InserNewContactCustomerClubCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Integer reply lands in slot 0 of these results and message in slot 1.
                RaiseEvent InserNewContactCustomerClubCompleted(Me, New InserNewContactCustomerClubCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Deletes by mobile string and returns an Integer. DeleteContactFromCustomerClub deletes
        ''' by contactId and returns a Boolean instead.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DeleteContactCustomerClub", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteContactCustomerClub(ByVal userName As String, ByVal password As String, ByVal mobile As String, ByRef message As String) As Integer
            ' The contact is picked by its mobile text, which this client neither trims nor
            ' normalises before sending.
            Dim results() As Object = Me.Invoke("DeleteContactCustomerClub", New Object() {userName, password, mobile, message})
            message = CType(results(1),String)
            ' The reply is converted as an Integer; a Nothing slot would read as 0.
            Return CType(results(0),Integer)
        End Function

        Public Overloads Sub DeleteContactCustomerClubAsync(ByVal userName As String, ByVal password As String, ByVal mobile As String, ByVal message As String)
            Me.DeleteContactCustomerClubAsync(userName, password, mobile, message, Nothing)
        End Sub

        Public Overloads Sub DeleteContactCustomerClubAsync(ByVal userName As String, ByVal password As String, ByVal mobile As String, ByVal message As String, ByVal userState As Object)
            If (Me.DeleteContactCustomerClubOperationCompleted Is Nothing) Then
                Me.DeleteContactCustomerClubOperationCompleted = AddressOf Me.OnDeleteContactCustomerClubOperationCompleted
            End If
            ' mobile goes out as a String element here, not as the Long used by the existence
            ' check.
            Me.InvokeAsync("DeleteContactCustomerClub", New Object() {userName, password, mobile, message}, Me.DeleteContactCustomerClubOperationCompleted, userState)
        End Sub

        Private Sub OnDeleteContactCustomerClubOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteContactCustomerClubCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers get an Integer result here, while the contactId-based delete's handlers
                ' get a Boolean.
                RaiseEvent DeleteContactCustomerClubCompleted(Me, New DeleteContactCustomerClubCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Here mobile comes before prefix, unlike the insert calls, and the array below follows
        ''' this signature's order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UpdateCustomerClubInfoWithMobileNo", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateCustomerClubInfoWithMobileNo(ByVal userName As String, ByVal password As String, ByVal mobile As String, ByVal prefix As String, ByVal firstName As String, ByVal lastName As String, ByVal brithDay As String, ByRef message As String) As Integer
            ' mobile is the third value here, whereas in the insert calls the third is prefix.
            ' Passing arguments positionally in insert order would compile, since all are Strings,
            ' and send each value under the wrong element name.
            Dim results() As Object = Me.Invoke("UpdateCustomerClubInfoWithMobileNo", New Object() {userName, password, mobile, prefix, firstName, lastName, brithDay, message})
            message = CType(results(1),String)
            ' The Integer reply follows the same conversion as the other Integer calls.
            Return CType(results(0),Integer)
        End Function

        Public Overloads Sub UpdateCustomerClubInfoWithMobileNoAsync(ByVal userName As String, ByVal password As String, ByVal mobile As String, ByVal prefix As String, ByVal firstName As String, ByVal lastName As String, ByVal brithDay As String, ByVal message As String)
            Me.UpdateCustomerClubInfoWithMobileNoAsync(userName, password, mobile, prefix, firstName, lastName, brithDay, message, Nothing)
        End Sub

        Public Overloads Sub UpdateCustomerClubInfoWithMobileNoAsync(ByVal userName As String, ByVal password As String, ByVal mobile As String, ByVal prefix As String, ByVal firstName As String, ByVal lastName As String, ByVal brithDay As String, ByVal message As String, ByVal userState As Object)
            If (Me.UpdateCustomerClubInfoWithMobileNoOperationCompleted Is Nothing) Then
                Me.UpdateCustomerClubInfoWithMobileNoOperationCompleted = AddressOf Me.OnUpdateCustomerClubInfoWithMobileNoOperationCompleted
            End If
            ' The array repeats the sync method's order, with mobile before prefix.
            Me.InvokeAsync("UpdateCustomerClubInfoWithMobileNo", New Object() {userName, password, mobile, prefix, firstName, lastName, brithDay, message}, Me.UpdateCustomerClubInfoWithMobileNoOperationCompleted, userState)
        End Sub

        Private Sub OnUpdateCustomerClubInfoWithMobileNoOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateCustomerClubInfoWithMobileNoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results follow the usual two-slot layout: reply, then message.
                RaiseEvent UpdateCustomerClubInfoWithMobileNoCompleted(Me, New UpdateCustomerClubInfoWithMobileNoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Same parameters and order as InserNewContactCustomerClub; only the operation name
        ''' differs.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/InsertNewContactCustomerClub", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InsertNewContactCustomerClub(ByVal userName As String, ByVal password As String, ByVal prefix As String, ByVal firstName As String, ByVal lastName As String, ByVal mobile As String, ByVal brithDay As String, ByRef message As String) As Integer
            ' The same seven inputs and order as InserNewContactCustomerClub. The name string
            ' alone decides which service operation receives them.
            Dim results() As Object = Me.Invoke("InsertNewContactCustomerClub", New Object() {userName, password, prefix, firstName, lastName, mobile, brithDay, message})
            message = CType(results(1),String)
            Return CType(results(0),Integer)
        End Function

        Public Overloads Sub InsertNewContactCustomerClubAsync(ByVal userName As String, ByVal password As String, ByVal prefix As String, ByVal firstName As String, ByVal lastName As String, ByVal mobile As String, ByVal brithDay As String, ByVal message As String)
            Me.InsertNewContactCustomerClubAsync(userName, password, prefix, firstName, lastName, mobile, brithDay, message, Nothing)
        End Sub

        Public Overloads Sub InsertNewContactCustomerClubAsync(ByVal userName As String, ByVal password As String, ByVal prefix As String, ByVal firstName As String, ByVal lastName As String, ByVal mobile As String, ByVal brithDay As String, ByVal message As String, ByVal userState As Object)
            If (Me.InsertNewContactCustomerClubOperationCompleted Is Nothing) Then
                Me.InsertNewContactCustomerClubOperationCompleted = AddressOf Me.OnInsertNewContactCustomerClubOperationCompleted
            End If
            ' The name string must match this method exactly, or the reply would be raised on the
            ' wrong event because the callback cached above belongs to this operation.
            Me.InvokeAsync("InsertNewContactCustomerClub", New Object() {userName, password, prefix, firstName, lastName, mobile, brithDay, message}, Me.InsertNewContactCustomerClubOperationCompleted, userState)
        End Sub

        Private Sub OnInsertNewContactCustomerClubOperationCompleted(ByVal arg As Object)
            If (Not (Me.InsertNewContactCustomerClubCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Integer reply and message arrive in slots 0 and 1.
                RaiseEvent InsertNewContactCustomerClubCompleted(Me, New InsertNewContactCustomerClubCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Like InsertNewContactCustomerClub, with categoryId appended as the last value before
        ''' message.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/InsertNewCustomerClubContactToCategoryId", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InsertNewCustomerClubContactToCategoryId(ByVal userName As String, ByVal password As String, ByVal prefix As String, ByVal firstName As String, ByVal lastName As String, ByVal mobile As String, ByVal brithDay As String, ByVal categoryId As Integer, ByRef message As String) As Integer
            ' categoryId is a plain Integer here, so it is always sent, including 0.
            ' GetCustomerClubContacts takes a nullable categoryId instead and can send nil.
            Dim results() As Object = Me.Invoke("InsertNewCustomerClubContactToCategoryId", New Object() {userName, password, prefix, firstName, lastName, mobile, brithDay, categoryId, message})
            message = CType(results(1),String)
            Return CType(results(0),Integer)
        End Function

        Public Overloads Sub InsertNewCustomerClubContactToCategoryIdAsync(ByVal userName As String, ByVal password As String, ByVal prefix As String, ByVal firstName As String, ByVal lastName As String, ByVal mobile As String, ByVal brithDay As String, ByVal categoryId As Integer, ByVal message As String)
            Me.InsertNewCustomerClubContactToCategoryIdAsync(userName, password, prefix, firstName, lastName, mobile, brithDay, categoryId, message, Nothing)
        End Sub

        Public Overloads Sub InsertNewCustomerClubContactToCategoryIdAsync(ByVal userName As String, ByVal password As String, ByVal prefix As String, ByVal firstName As String, ByVal lastName As String, ByVal mobile As String, ByVal brithDay As String, ByVal categoryId As Integer, ByVal message As String, ByVal userState As Object)
            If (Me.InsertNewCustomerClubContactToCategoryIdOperationCompleted Is Nothing) Then
                Me.InsertNewCustomerClubContactToCategoryIdOperationCompleted = AddressOf Me.OnInsertNewCustomerClubContactToCategoryIdOperationCompleted
            End If
            ' categoryId sits eighth, right before message, matching the sync method's order.
            Me.InvokeAsync("InsertNewCustomerClubContactToCategoryId", New Object() {userName, password, prefix, firstName, lastName, mobile, brithDay, categoryId, message}, Me.InsertNewCustomerClubContactToCategoryIdOperationCompleted, userState)
        End Sub

        Private Sub OnInsertNewCustomerClubContactToCategoryIdOperationCompleted(ByVal arg As Object)
            If (Not (Me.InsertNewCustomerClubContactToCategoryIdCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results hold the Integer reply and message, like the other insert calls.
                RaiseEvent InsertNewCustomerClubContactToCategoryIdCompleted(Me, New InsertNewCustomerClubContactToCategoryIdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Lists the club categories of the account whose credentials are sent.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetCustomerClubCategories", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCustomerClubCategories(ByVal userName As String, ByVal password As String, ByRef message As String) As CustomerClubCategory()
            ' The login pair is the whole request apart from message, so the categories listed
            ' depend on which account signs in.
            Dim results() As Object = Me.Invoke("GetCustomerClubCategories", New Object() {userName, password, message})
            message = CType(results(1),String)
            ' The reply array may be Nothing as well as empty.
            Return CType(results(0),CustomerClubCategory())
        End Function

        Public Overloads Sub GetCustomerClubCategoriesAsync(ByVal userName As String, ByVal password As String, ByVal message As String)
            Me.GetCustomerClubCategoriesAsync(userName, password, message, Nothing)
        End Sub

        Public Overloads Sub GetCustomerClubCategoriesAsync(ByVal userName As String, ByVal password As String, ByVal message As String, ByVal userState As Object)
            If (Me.GetCustomerClubCategoriesOperationCompleted Is Nothing) Then
                Me.GetCustomerClubCategoriesOperationCompleted = AddressOf Me.OnGetCustomerClubCategoriesOperationCompleted
            End If
            ' Sent with the same three elements as the sync request.
            Me.InvokeAsync("GetCustomerClubCategories", New Object() {userName, password, message}, Me.GetCustomerClubCategoriesOperationCompleted, userState)
        End Sub

        Private Sub OnGetCustomerClubCategoriesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCustomerClubCategoriesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Slot 0 of these results holds the CustomerClubCategory array.
                RaiseEvent GetCustomerClubCategoriesCompleted(Me, New GetCustomerClubCategoriesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' A categoryId of Nothing is sent as a nil element, not as 0. The parameter spellings,
        ''' such as rowsperpage, are the request element names, so renaming one changes what the
        ''' service receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetCustomerClubContacts", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCustomerClubContacts(ByVal userName As String, ByVal password As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal categoryId As System.Nullable(Of Integer), ByVal pageNumber As Integer, ByVal rowsperpage As Integer, ByRef message As String) As ContactCustomerClub()
            ' categoryId sits third, before the paging values, and pageNumber precedes
            ' rowsperpage, the same order as GetCreditArticles.
            Dim results() As Object = Me.Invoke("GetCustomerClubContacts", New Object() {userName, password, categoryId, pageNumber, rowsperpage, message})
            message = CType(results(1),String)
            ' No total count comes back here, unlike GetCreditArticles; the reply array is all the
            ' caller gets for a page.
            Return CType(results(0),ContactCustomerClub())
        End Function

        ''' <summary>
        ''' A categoryId of Nothing passes through this overload unchanged, and is sent as nil
        ''' because the sync method's parameter carries IsNullable.
        ''' </summary>
        Public Overloads Sub GetCustomerClubContactsAsync(ByVal userName As String, ByVal password As String, ByVal categoryId As System.Nullable(Of Integer), ByVal pageNumber As Integer, ByVal rowsperpage As Integer, ByVal message As String)
            Me.GetCustomerClubContactsAsync(userName, password, categoryId, pageNumber, rowsperpage, message, Nothing)
        End Sub

        Public Overloads Sub GetCustomerClubContactsAsync(ByVal userName As String, ByVal password As String, ByVal categoryId As System.Nullable(Of Integer), ByVal pageNumber As Integer, ByVal rowsperpage As Integer, ByVal message As String, ByVal userState As Object)
            If (Me.GetCustomerClubContactsOperationCompleted Is Nothing) Then
                Me.GetCustomerClubContactsOperationCompleted = AddressOf Me.OnGetCustomerClubContactsOperationCompleted
            End If
            ' The paging values are boxed Integers and always sent.
            Me.InvokeAsync("GetCustomerClubContacts", New Object() {userName, password, categoryId, pageNumber, rowsperpage, message}, Me.GetCustomerClubContactsOperationCompleted, userState)
        End Sub

        Private Sub OnGetCustomerClubContactsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCustomerClubContactsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Slot 0 of these results holds the ContactCustomerClub array for the requested
                ' page.
                RaiseEvent GetCustomerClubContactsCompleted(Me, New GetCustomerClubContactsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Returns a Boolean, unlike DeleteContactCustomerClub, which returns an Integer.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DeleteContactFromCustomerClub", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteContactFromCustomerClub(ByVal userName As String, ByVal password As String, ByVal contactId As Integer, ByRef message As String) As Boolean
            ' contactId is an Integer key, unlike the mobile text used by
            ' DeleteContactCustomerClub.
            Dim results() As Object = Me.Invoke("DeleteContactFromCustomerClub", New Object() {userName, password, contactId, message})
            message = CType(results(1),String)
            ' CType from Object to Boolean gives False for Nothing, so a missing value would read
            ' the same as a False reply.
            Return CType(results(0),Boolean)
        End Function

        Public Overloads Sub DeleteContactFromCustomerClubAsync(ByVal userName As String, ByVal password As String, ByVal contactId As Integer, ByVal message As String)
            Me.DeleteContactFromCustomerClubAsync(userName, password, contactId, message, Nothing)
        End Sub

        Public Overloads Sub DeleteContactFromCustomerClubAsync(ByVal userName As String, ByVal password As String, ByVal contactId As Integer, ByVal message As String, ByVal userState As Object)
            If (Me.DeleteContactFromCustomerClubOperationCompleted Is Nothing) Then
                Me.DeleteContactFromCustomerClubOperationCompleted = AddressOf Me.OnDeleteContactFromCustomerClubOperationCompleted
            End If
            ' The async request carries the same four elements.
            Me.InvokeAsync("DeleteContactFromCustomerClub", New Object() {userName, password, contactId, message}, Me.DeleteContactFromCustomerClubOperationCompleted, userState)
        End Sub

        Private Sub OnDeleteContactFromCustomerClubOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteContactFromCustomerClubCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers receive a Boolean in slot 0 of the results.
                RaiseEvent DeleteContactFromCustomerClubCompleted(Me, New DeleteContactFromCustomerClubCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' FirstName and LastName double as the request element names, including their
        ''' capitalisation, so they cannot be renamed on this side alone.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UpdateCustomerClubContact", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateCustomerClubContact(ByVal userName As String, ByVal password As String, ByVal contactId As Integer, ByVal FirstName As String, ByVal LastName As String, ByRef message As String) As Boolean
            ' Besides the login and message, only contactId and the two names are sent.
            Dim results() As Object = Me.Invoke("UpdateCustomerClubContact", New Object() {userName, password, contactId, FirstName, LastName, message})
            message = CType(results(1),String)
            ' Boolean reply, converted the same way as in the contactId-based delete.
            Return CType(results(0),Boolean)
        End Function

        Public Overloads Sub UpdateCustomerClubContactAsync(ByVal userName As String, ByVal password As String, ByVal contactId As Integer, ByVal FirstName As String, ByVal LastName As String, ByVal message As String)
            Me.UpdateCustomerClubContactAsync(userName, password, contactId, FirstName, LastName, message, Nothing)
        End Sub

        Public Overloads Sub UpdateCustomerClubContactAsync(ByVal userName As String, ByVal password As String, ByVal contactId As Integer, ByVal FirstName As String, ByVal LastName As String, ByVal message As String, ByVal userState As Object)
            If (Me.UpdateCustomerClubContactOperationCompleted Is Nothing) Then
                Me.UpdateCustomerClubContactOperationCompleted = AddressOf Me.OnUpdateCustomerClubContactOperationCompleted
            End If
            ' FirstName and LastName keep their sync-method positions, fourth and fifth.
            Me.InvokeAsync("UpdateCustomerClubContact", New Object() {userName, password, contactId, FirstName, LastName, message}, Me.UpdateCustomerClubContactOperationCompleted, userState)
        End Sub

        Private Sub OnUpdateCustomerClubContactOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateCustomerClubContactCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results hold a Boolean reply and message.
                RaiseEvent UpdateCustomerClubContactCompleted(Me, New UpdateCustomerClubContactCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' mobile is a Long here, while the other club calls take it as a String. A Long keeps no
        ''' leading zeros, so callers converting from text must expect the number to be sent without
        ''' them.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ExistMobileInCustomerClub", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ExistMobileInCustomerClub(ByVal userName As String, ByVal password As String, ByVal mobile As Long, ByRef message As String) As Boolean
            ' mobile is boxed as a Long and written as a number, so only digits reach the service;
            ' a leading plus sign or spaces cannot be represented.
            Dim results() As Object = Me.Invoke("ExistMobileInCustomerClub", New Object() {userName, password, mobile, message})
            message = CType(results(1),String)
            ' A Nothing slot would read as False, the same as a "not found" reply.
            Return CType(results(0),Boolean)
        End Function

        Public Overloads Sub ExistMobileInCustomerClubAsync(ByVal userName As String, ByVal password As String, ByVal mobile As Long, ByVal message As String)
            Me.ExistMobileInCustomerClubAsync(userName, password, mobile, message, Nothing)
        End Sub

        Public Overloads Sub ExistMobileInCustomerClubAsync(ByVal userName As String, ByVal password As String, ByVal mobile As Long, ByVal message As String, ByVal userState As Object)
            If (Me.ExistMobileInCustomerClubOperationCompleted Is Nothing) Then
                Me.ExistMobileInCustomerClubOperationCompleted = AddressOf Me.OnExistMobileInCustomerClubOperationCompleted
            End If
            ' The Long mobile is passed unchanged into the async request.
            Me.InvokeAsync("ExistMobileInCustomerClub", New Object() {userName, password, mobile, message}, Me.ExistMobileInCustomerClubOperationCompleted, userState)
        End Sub

        Private Sub OnExistMobileInCustomerClubOperationCompleted(ByVal arg As Object)
            If (Not (Me.ExistMobileInCustomerClubCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Slot 0 of these results holds the Boolean existence answer.
                RaiseEvent ExistMobileInCustomerClubCompleted(Me, New ExistMobileInCustomerClubCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' rowsPerPage comes before requestedPageNumber, the reverse of GetCreditArticles.
        ''' usersScope is serialized by enum member name, so a value that matches no member makes
        ''' serialization throw InvalidOperationException before anything is sent.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SearchUsers", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SearchUsers(ByVal userName As String, ByVal password As String, ByVal userNameFilter As String, ByVal firstNameFilter As String, ByVal lastNameFilter As String, ByVal mobileNoFilter As String, ByVal rowsPerPage As Integer, ByVal requestedPageNumber As Integer, ByVal usersScope As UsersScope, ByRef message As String) As UserDetails()
            ' Four String filters precede the paging values. A filter left as Nothing is omitted
            ' from the request, since these parameters are not marked nullable, rather than being
            ' sent as nil.
            Dim results() As Object = Me.Invoke("SearchUsers", New Object() {userName, password, userNameFilter, firstNameFilter, lastNameFilter, mobileNoFilter, rowsPerPage, requestedPageNumber, usersScope, message})
            message = CType(results(1),String)
            ' The reply is an array of the same UserDetails type that GetUserDetails returns
            ' singly.
            Return CType(results(0),UserDetails())
        End Function

        ''' <summary>
        ''' usersScope must still be a defined member here; otherwise the failure shows up in the
        ''' completed event's Error, not as an immediate exception.
        ''' </summary>
        Public Overloads Sub SearchUsersAsync(ByVal userName As String, ByVal password As String, ByVal userNameFilter As String, ByVal firstNameFilter As String, ByVal lastNameFilter As String, ByVal mobileNoFilter As String, ByVal rowsPerPage As Integer, ByVal requestedPageNumber As Integer, ByVal usersScope As UsersScope, ByVal message As String)
            Me.SearchUsersAsync(userName, password, userNameFilter, firstNameFilter, lastNameFilter, mobileNoFilter, rowsPerPage, requestedPageNumber, usersScope, message, Nothing)
        End Sub

        Public Overloads Sub SearchUsersAsync(ByVal userName As String, ByVal password As String, ByVal userNameFilter As String, ByVal firstNameFilter As String, ByVal lastNameFilter As String, ByVal mobileNoFilter As String, ByVal rowsPerPage As Integer, ByVal requestedPageNumber As Integer, ByVal usersScope As UsersScope, ByVal message As String, ByVal userState As Object)
            If (Me.SearchUsersOperationCompleted Is Nothing) Then
                Me.SearchUsersOperationCompleted = AddressOf Me.OnSearchUsersOperationCompleted
            End If
            ' rowsPerPage precedes requestedPageNumber in this array too, following the sync
            ' method.
            Me.InvokeAsync("SearchUsers", New Object() {userName, password, userNameFilter, firstNameFilter, lastNameFilter, mobileNoFilter, rowsPerPage, requestedPageNumber, usersScope, message}, Me.SearchUsersOperationCompleted, userState)
        End Sub

        Private Sub OnSearchUsersOperationCompleted(ByVal arg As Object)
            If (Not (Me.SearchUsersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Slot 0 of these results holds the UserDetails array.
                RaiseEvent SearchUsersCompleted(Me, New SearchUsersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Lookup list with the usual reply layout: the array at index 0 and message at index 1.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetAllProvinces", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAllProvinces(ByVal userName As String, ByVal password As String, ByRef message As String) As Province()
            ' Only the login and message are sent; the call takes no paging values.
            Dim results() As Object = Me.Invoke("GetAllProvinces", New Object() {userName, password, message})
            message = CType(results(1),String)
            ' The Province array may be Nothing as well as empty.
            Return CType(results(0),Province())
        End Function

        Public Overloads Sub GetAllProvincesAsync(ByVal userName As String, ByVal password As String, ByVal message As String)
            Me.GetAllProvincesAsync(userName, password, message, Nothing)
        End Sub

        Public Overloads Sub GetAllProvincesAsync(ByVal userName As String, ByVal password As String, ByVal message As String, ByVal userState As Object)
            If (Me.GetAllProvincesOperationCompleted Is Nothing) Then
                Me.GetAllProvincesOperationCompleted = AddressOf Me.OnGetAllProvincesOperationCompleted
            End If
            ' Same three elements as the sync request.
            Me.InvokeAsync("GetAllProvinces", New Object() {userName, password, message}, Me.GetAllProvincesOperationCompleted, userState)
        End Sub

        Private Sub OnGetAllProvincesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAllProvincesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Slot 0 holds the Province array.
                RaiseEvent GetAllProvincesCompleted(Me, New GetAllProvincesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' provinceID selects the province whose cities are returned.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetAllCitiesOfAProvince", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAllCitiesOfAProvince(ByVal userName As String, ByVal password As String, ByVal provinceID As Integer, ByRef message As String) As City()
            ' provinceID is a plain Integer and always sent.
            Dim results() As Object = Me.Invoke("GetAllCitiesOfAProvince", New Object() {userName, password, provinceID, message})
            message = CType(results(1),String)
            ' The City array follows the usual rule: Nothing and empty are both possible.
            Return CType(results(0),City())
        End Function

        Public Overloads Sub GetAllCitiesOfAProvinceAsync(ByVal userName As String, ByVal password As String, ByVal provinceID As Integer, ByVal message As String)
            Me.GetAllCitiesOfAProvinceAsync(userName, password, provinceID, message, Nothing)
        End Sub

        Public Overloads Sub GetAllCitiesOfAProvinceAsync(ByVal userName As String, ByVal password As String, ByVal provinceID As Integer, ByVal message As String, ByVal userState As Object)
            If (Me.GetAllCitiesOfAProvinceOperationCompleted Is Nothing) Then
                Me.GetAllCitiesOfAProvinceOperationCompleted = AddressOf Me.OnGetAllCitiesOfAProvinceOperationCompleted
            End If
            ' provinceID keeps its third position in the async request.
            Me.InvokeAsync("GetAllCitiesOfAProvince", New Object() {userName, password, provinceID, message}, Me.GetAllCitiesOfAProvinceOperationCompleted, userState)
        End Sub

        Private Sub OnGetAllCitiesOfAProvinceOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAllCitiesOfAProvinceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Slot 0 holds the City array.
                RaiseEvent GetAllCitiesOfAProvinceCompleted(Me, New GetAllCitiesOfAProvinceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Lookup list; the IDs it returns are what AddNewUser and EditUser take as
        ''' familiarityMethodID.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetAllFamiliarityMethods", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAllFamiliarityMethods(ByVal userName As String, ByVal password As String, ByRef message As String) As FamiliarityMethod()
            ' Only the login and message are sent.
            Dim results() As Object = Me.Invoke("GetAllFamiliarityMethods", New Object() {userName, password, message})
            message = CType(results(1),String)
            ' The FamiliarityMethod array may be Nothing.
            Return CType(results(0),FamiliarityMethod())
        End Function

        Public Overloads Sub GetAllFamiliarityMethodsAsync(ByVal userName As String, ByVal password As String, ByVal message As String)
            Me.GetAllFamiliarityMethodsAsync(userName, password, message, Nothing)
        End Sub

        Public Overloads Sub GetAllFamiliarityMethodsAsync(ByVal userName As String, ByVal password As String, ByVal message As String, ByVal userState As Object)
            If (Me.GetAllFamiliarityMethodsOperationCompleted Is Nothing) Then
                Me.GetAllFamiliarityMethodsOperationCompleted = AddressOf Me.OnGetAllFamiliarityMethodsOperationCompleted
            End If
            ' Same three elements as the sync request.
            Me.InvokeAsync("GetAllFamiliarityMethods", New Object() {userName, password, message}, Me.GetAllFamiliarityMethodsOperationCompleted, userState)
        End Sub

        Private Sub OnGetAllFamiliarityMethodsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAllFamiliarityMethodsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Slot 0 holds the FamiliarityMethod array.
                RaiseEvent GetAllFamiliarityMethodsCompleted(Me, New GetAllFamiliarityMethodsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The IDs returned are of the kind AddNewUser and EditUser take as CategoryID and
        ''' GetSmsTariffsOfAUserCategory takes as userCategoryID.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetUserCategories", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetUserCategories(ByVal userName As String, ByVal password As String, ByRef message As String) As UserCategory()
            ' Only the login and message are sent.
            Dim results() As Object = Me.Invoke("GetUserCategories", New Object() {userName, password, message})
            message = CType(results(1),String)
            ' The UserCategory array may be Nothing as well as empty.
            Return CType(results(0),UserCategory())
        End Function

        Public Overloads Sub GetUserCategoriesAsync(ByVal userName As String, ByVal password As String, ByVal message As String)
            Me.GetUserCategoriesAsync(userName, password, message, Nothing)
        End Sub

        Public Overloads Sub GetUserCategoriesAsync(ByVal userName As String, ByVal password As String, ByVal message As String, ByVal userState As Object)
            If (Me.GetUserCategoriesOperationCompleted Is Nothing) Then
                Me.GetUserCategoriesOperationCompleted = AddressOf Me.OnGetUserCategoriesOperationCompleted
            End If
            ' Same three elements as the sync request.
            Me.InvokeAsync("GetUserCategories", New Object() {userName, password, message}, Me.GetUserCategoriesOperationCompleted, userState)
        End Sub

        Private Sub OnGetUserCategoriesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetUserCategoriesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Slot 0 holds the UserCategory array.
                RaiseEvent GetUserCategoriesCompleted(Me, New GetUserCategoriesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' mobileNo, fromDate and toDate are nullable, and each is sent as a nil element when
        ''' Nothing. codeReaderID and messageStatus are always sent.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetCodeReaderCorrectReplyItem", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCodeReaderCorrectReplyItem(ByVal userName As String, ByVal password As String, ByVal codeReaderID As Integer, ByVal messageStatus As Integer, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal mobileNo As System.Nullable(Of Long), <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal fromDate As System.Nullable(Of Date), <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal toDate As System.Nullable(Of Date), ByRef message As String) As CodeReaderReply()
            ' The three nullable filters are independent. For example, mobileNo = Nothing with
            ' both dates set sends a nil mobileNo and two date values, while all three at Nothing
            ' sends three nil elements.
            Dim results() As Object = Me.Invoke("GetCodeReaderCorrectReplyItem", New Object() {userName, password, codeReaderID, messageStatus, mobileNo, fromDate, toDate, message})
            message = CType(results(1),String)
            ' The CodeReaderReply array may be Nothing.
            Return CType(results(0),CodeReaderReply())
        End Function

        ''' <summary>
        ''' The async overloads omit the IsNullable attributes, but the request still follows the
        ''' sync method's parameters, so Nothing filters go out as nil here too.
        ''' </summary>
        Public Overloads Sub GetCodeReaderCorrectReplyItemAsync(ByVal userName As String, ByVal password As String, ByVal codeReaderID As Integer, ByVal messageStatus As Integer, ByVal mobileNo As System.Nullable(Of Long), ByVal fromDate As System.Nullable(Of Date), ByVal toDate As System.Nullable(Of Date), ByVal message As String)
            Me.GetCodeReaderCorrectReplyItemAsync(userName, password, codeReaderID, messageStatus, mobileNo, fromDate, toDate, message, Nothing)
        End Sub

        Public Overloads Sub GetCodeReaderCorrectReplyItemAsync(ByVal userName As String, ByVal password As String, ByVal codeReaderID As Integer, ByVal messageStatus As Integer, ByVal mobileNo As System.Nullable(Of Long), ByVal fromDate As System.Nullable(Of Date), ByVal toDate As System.Nullable(Of Date), ByVal message As String, ByVal userState As Object)
            If (Me.GetCodeReaderCorrectReplyItemOperationCompleted Is Nothing) Then
                Me.GetCodeReaderCorrectReplyItemOperationCompleted = AddressOf Me.OnGetCodeReaderCorrectReplyItemOperationCompleted
            End If
            ' The five inputs after the login keep the sync method's order: codeReaderID,
            ' messageStatus, mobileNo, fromDate, toDate.
            Me.InvokeAsync("GetCodeReaderCorrectReplyItem", New Object() {userName, password, codeReaderID, messageStatus, mobileNo, fromDate, toDate, message}, Me.GetCodeReaderCorrectReplyItemOperationCompleted, userState)
        End Sub

        Private Sub OnGetCodeReaderCorrectReplyItemOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCodeReaderCorrectReplyItemCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Slot 0 of these results holds the CodeReaderReply array.
                RaiseEvent GetCodeReaderCorrectReplyItemCompleted(Me, New GetCodeReaderCorrectReplyItemCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Sends no existing account's credentials; pass travels as a plain element of the request
        ''' body.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SignUp", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SignUp(ByVal firstName As String, ByVal lastName As String, ByVal mobile As String, ByVal email As String, ByVal company As String, ByVal pass As String, ByRef message As String) As Boolean
            ' The new account's password goes sixth, just before message, under the element name
            ' pass, because that is the sync parameter's name.
            Dim results() As Object = Me.Invoke("SignUp", New Object() {firstName, lastName, mobile, email, company, pass, message})
            message = CType(results(1),String)
            ' Boolean reply; a Nothing slot would read as False.
            Return CType(results(0),Boolean)
        End Function

        Public Overloads Sub SignUpAsync(ByVal firstName As String, ByVal lastName As String, ByVal mobile As String, ByVal email As String, ByVal company As String, ByVal pass As String, ByVal message As String)
            Me.SignUpAsync(firstName, lastName, mobile, email, company, pass, message, Nothing)
        End Sub

        Public Overloads Sub SignUpAsync(ByVal firstName As String, ByVal lastName As String, ByVal mobile As String, ByVal email As String, ByVal company As String, ByVal pass As String, ByVal message As String, ByVal userState As Object)
            If (Me.SignUpOperationCompleted Is Nothing) Then
                Me.SignUpOperationCompleted = AddressOf Me.OnSignUpOperationCompleted
            End If
            ' All six inputs plus message are sent, with no login in front.
            Me.InvokeAsync("SignUp", New Object() {firstName, lastName, mobile, email, company, pass, message}, Me.SignUpOperationCompleted, userState)
        End Sub

        Private Sub OnSignUpOperationCompleted(ByVal arg As Object)
            If (Not (Me.SignUpCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Slot 0 of these results holds the Boolean reply.
                RaiseEvent SignUpCompleted(Me, New SignUpCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Same shape as SignUpFromElecomp2016 and SignUpFromNewSMSir: a mobile, a key and a
        ''' Boolean reply. Only the operation name string tells them apart.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SignUpFromMessageBank", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SignUpFromMessageBank(ByVal mobile As String, ByVal key As String, ByRef message As String) As Boolean
            ' mobile and key are the only inputs, so three values go out and two come back.
            Dim results() As Object = Me.Invoke("SignUpFromMessageBank", New Object() {mobile, key, message})
            message = CType(results(1),String)
            ' Boolean reply, converted as in SignUp.
            Return CType(results(0),Boolean)
        End Function

        Public Overloads Sub SignUpFromMessageBankAsync(ByVal mobile As String, ByVal key As String, ByVal message As String)
            Me.SignUpFromMessageBankAsync(mobile, key, message, Nothing)
        End Sub

        Public Overloads Sub SignUpFromMessageBankAsync(ByVal mobile As String, ByVal key As String, ByVal message As String, ByVal userState As Object)
            If (Me.SignUpFromMessageBankOperationCompleted Is Nothing) Then
                Me.SignUpFromMessageBankOperationCompleted = AddressOf Me.OnSignUpFromMessageBankOperationCompleted
            End If
            ' The async request has the same three elements.
            Me.InvokeAsync("SignUpFromMessageBank", New Object() {mobile, key, message}, Me.SignUpFromMessageBankOperationCompleted, userState)
        End Sub

        Private Sub OnSignUpFromMessageBankOperationCompleted(ByVal arg As Object)
            If (Not (Me.SignUpFromMessageBankCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results hold a Boolean and message.
                RaiseEvent SignUpFromMessageBankCompleted(Me, New SignUpFromMessageBankCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Same shape as SignUpFromMessageBank; only the operation name differs.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SignUpFromElecomp2016", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SignUpFromElecomp2016(ByVal mobile As String, ByVal key As String, ByRef message As String) As Boolean
            ' Same three inputs as the other key-based sign-up calls; the name string is the only
            ' difference.
            Dim results() As Object = Me.Invoke("SignUpFromElecomp2016", New Object() {mobile, key, message})
            message = CType(results(1),String)
            ' Boolean reply with the usual Nothing-to-False conversion.
            Return CType(results(0),Boolean)
        End Function

        Public Overloads Sub SignUpFromElecomp2016Async(ByVal mobile As String, ByVal key As String, ByVal message As String)
            Me.SignUpFromElecomp2016Async(mobile, key, message, Nothing)
        End Sub

        Public Overloads Sub SignUpFromElecomp2016Async(ByVal mobile As String, ByVal key As String, ByVal message As String, ByVal userState As Object)
            If (Me.SignUpFromElecomp2016OperationCompleted Is Nothing) Then
                Me.SignUpFromElecomp2016OperationCompleted = AddressOf Me.OnSignUpFromElecomp2016OperationCompleted
            End If
            ' The name string here selects this operation's SOAP action for the async request.
            Me.InvokeAsync("SignUpFromElecomp2016", New Object() {mobile, key, message}, Me.SignUpFromElecomp2016OperationCompleted, userState)
        End Sub

        Private Sub OnSignUpFromElecomp2016OperationCompleted(ByVal arg As Object)
            If (Not (Me.SignUpFromElecomp2016CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results hold a Boolean and message.
                RaiseEvent SignUpFromElecomp2016Completed(Me, New SignUpFromElecomp2016CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Same shape as SignUpFromMessageBank; only the operation name differs.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SignUpFromNewSMSir", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SignUpFromNewSMSir(ByVal mobile As String, ByVal key As String, ByRef message As String) As Boolean
            ' Same three inputs as the other key-based sign-up calls.
            Dim results() As Object = Me.Invoke("SignUpFromNewSMSir", New Object() {mobile, key, message})
            message = CType(results(1),String)
            ' Boolean reply; a Nothing slot reads as False.
            Return CType(results(0),Boolean)
        End Function

        Public Overloads Sub SignUpFromNewSMSirAsync(ByVal mobile As String, ByVal key As String, ByVal message As String)
            Me.SignUpFromNewSMSirAsync(mobile, key, message, Nothing)
        End Sub

        Public Overloads Sub SignUpFromNewSMSirAsync(ByVal mobile As String, ByVal key As String, ByVal message As String, ByVal userState As Object)
            If (Me.SignUpFromNewSMSirOperationCompleted Is Nothing) Then
                Me.SignUpFromNewSMSirOperationCompleted = AddressOf Me.OnSignUpFromNewSMSirOperationCompleted
            End If
            ' The name string picks this operation; the arguments are indistinguishable from the
            ' other two key-based calls.
            Me.InvokeAsync("SignUpFromNewSMSir", New Object() {mobile, key, message}, Me.SignUpFromNewSMSirOperationCompleted, userState)
        End Sub

        Private Sub OnSignUpFromNewSMSirOperationCompleted(ByVal arg As Object)
            If (Not (Me.SignUpFromNewSMSirCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results hold a Boolean and message.
                RaiseEvent SignUpFromNewSMSirCompleted(Me, New SignUpFromNewSMSirCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' sendNewPassToEmail and sendNewPassToMobile are sent independently, so any combination of
        ''' the two, including both False, reaches the service.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendForgottenPassword", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendForgottenPassword(ByVal key As String, ByVal email As String, ByVal userName As String, ByVal sendNewPassToEmail As Boolean, ByVal sendNewPassToMobile As Boolean, ByRef message As String) As Boolean
            ' key comes first, then email and userName, with the two flags fourth and fifth. Being
            ' Booleans, both flags are always sent, so False is an explicit value rather than an
            ' omission.
            Dim results() As Object = Me.Invoke("SendForgottenPassword", New Object() {key, email, userName, sendNewPassToEmail, sendNewPassToMobile, message})
            message = CType(results(1),String)
            ' Boolean reply; a Nothing slot would read as False.
            Return CType(results(0),Boolean)
        End Function

        Public Overloads Sub SendForgottenPasswordAsync(ByVal key As String, ByVal email As String, ByVal userName As String, ByVal sendNewPassToEmail As Boolean, ByVal sendNewPassToMobile As Boolean, ByVal message As String)
            Me.SendForgottenPasswordAsync(key, email, userName, sendNewPassToEmail, sendNewPassToMobile, message, Nothing)
        End Sub

        Public Overloads Sub SendForgottenPasswordAsync(ByVal key As String, ByVal email As String, ByVal userName As String, ByVal sendNewPassToEmail As Boolean, ByVal sendNewPassToMobile As Boolean, ByVal message As String, ByVal userState As Object)
            If (Me.SendForgottenPasswordOperationCompleted Is Nothing) Then
                Me.SendForgottenPasswordOperationCompleted = AddressOf Me.OnSendForgottenPasswordOperationCompleted
            End If
            ' The flags keep their fourth and fifth positions in the async request.
            Me.InvokeAsync("SendForgottenPassword", New Object() {key, email, userName, sendNewPassToEmail, sendNewPassToMobile, message}, Me.SendForgottenPasswordOperationCompleted, userState)
        End Sub

        Private Sub OnSendForgottenPasswordOperationCompleted(ByVal arg As Object)
            If (Not (Me.SendForgottenPasswordCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Slot 0 of these results holds the Boolean reply.
                RaiseEvent SendForgottenPasswordCompleted(Me, New SendForgottenPasswordCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The base CancelAsync is Protected, so this makes it callable from outside. It cancels
        ''' only the pending call started with the same userState, and that call's completed event
        ''' then reports Cancelled as True.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Passing Nothing targets the call started through one of the short overloads, since
            ' those all use Nothing as userState.
            MyBase.CancelAsync(userState)
        End Sub

        ''' <summary>
        ''' Decides whether an address counts as a local test host. It qualifies only when it parses
        ''' as an absolute URI whose host is localhost, compared without regard to case, and whose
        ''' port is 1024 or above. The constructor and the Url setter both rely on it to switch
        ''' default credentials on or off.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Returns False early so that Nothing never reaches the Uri constructor.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                ' Nothing returns False here, so a client with no address is treated as remote.
                Return false
            End If
            ' New Uri throws UriFormatException for relative or malformed text, so a bad address
            ' fails here rather than on the first call.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                ' Both conditions held, so the address counts as a local test host.
                Return true
            End If
            ' Any other absolute address, remote or local on a port below 1024, counts as not
            ' local.
            Return false
        End Function
    End Class

End Namespace
