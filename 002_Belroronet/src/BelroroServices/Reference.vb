' Defines the client side of a WCF service: a data contract for one currency quote, wrapped
' message contracts for two operations that return more than one value, and a ClientBase proxy
' that passes each contract operation to its channel. A caller constructs UnikeyServiceClient,
' which picks the endpoint. It then calls a blocking method or its Task-returning twin, and the
' reply is deserialized into the types here or other types of the same namespace. CurrencyList is
' where CurrencyViewModel instances come from, and they raise change notifications for data
' binding. For CheckLockHID and PloginUnikey the proxy also offers overloads that pack plain
' arguments into a request object and unpack the response into a return value plus ByRef outputs.
Namespace BelroroServices
    
    ''' <summary>
    ''' Holds one currency row as the service sends it. It works with both the data contract
    ''' serializer and the binary formatter. The contract name and namespace must match what the
    ''' service writes, or its members will not be read.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="CurrencyViewModel", [Namespace]:="http://schemas.datacontract.org/2004/07/BelroroAutomation.DataLayer.View"& _ 
        "Model")>  _
    Public Class CurrencyViewModel
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Excluded from binary serialization. During data contract deserialization it collects any
        ''' elements this contract does not declare, so they are written back out unchanged if the
        ''' object is sent again.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField on this and every field below lets the binary formatter read a stream that
        ''' lacks the field. The field keeps its default instead of causing an error: 0 for numbers,
        ''' Nothing for the strings.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ChangeField As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ChangePriceField As Decimal
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private HighPriceField As Decimal
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LowPriceField As Decimal
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private OpenPriceField As Decimal
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PriceField As Decimal
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TitleField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UpdateTimeField As String
        
        ''' <summary>
        ''' Hidden from property grids. The serializer fills this during reading and writes it back
        ''' during writing, so callers should not replace or clear it if round-tripping unknown data
        ''' matters.
        ''' </summary>
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The only Double member; every price below is Decimal. Double.Equals treats NaN as equal
        ''' to NaN, so assigning NaN twice raises only one notification.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Change() As Double
            Get
                Return Me.ChangeField
            End Get
            Set
                ' A notification is raised only when the value actually differs. For example, with
                ' Change at 0.5, assigning 0.5 again leaves the field alone and fires no event,
                ' while assigning 0.75 stores it and fires PropertyChanged with the name "Change".
                If (Me.ChangeField.Equals(value) <> true) Then
                    Me.ChangeField = value
                    Me.RaisePropertyChanged("Change")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ChangePrice() As Decimal
            Get
                Return Me.ChangePriceField
            End Get
            Set
                ' Decimal.Equals compares numeric value and ignores scale. With the field at 2.50,
                ' assigning 2.5 counts as equal, so the field keeps 2.50 and no event fires; the
                ' same applies to every Decimal price below.
                If (Me.ChangePriceField.Equals(value) <> true) Then
                    Me.ChangePriceField = value
                    Me.RaisePropertyChanged("ChangePrice")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property HighPrice() As Decimal
            Get
                Return Me.HighPriceField
            End Get
            Set
                ' The name passed to RaisePropertyChanged must match the property name exactly, or
                ' bindings listening for "HighPrice" will not refresh; each setter here repeats
                ' this rule for its own property.
                If (Me.HighPriceField.Equals(value) <> true) Then
                    Me.HighPriceField = value
                    Me.RaisePropertyChanged("HighPrice")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ID() As Integer
            Get
                Return Me.IDField
            End Get
            Set
                ' Integer.Equals is a plain value comparison, so an ID of 0 set to 0 raises
                ' nothing; 0 is also what a missing ID element leaves behind.
                If (Me.IDField.Equals(value) <> true) Then
                    Me.IDField = value
                    Me.RaisePropertyChanged("ID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LowPrice() As Decimal
            Get
                Return Me.LowPriceField
            End Get
            Set
                If (Me.LowPriceField.Equals(value) <> true) Then
                    Me.LowPriceField = value
                    Me.RaisePropertyChanged("LowPrice")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property OpenPrice() As Decimal
            Get
                Return Me.OpenPriceField
            End Get
            Set
                If (Me.OpenPriceField.Equals(value) <> true) Then
                    Me.OpenPriceField = value
                    Me.RaisePropertyChanged("OpenPrice")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Price() As Decimal
            Get
                Return Me.PriceField
            End Get
            Set
                ' Setting Price does not touch OpenPrice, HighPrice, LowPrice or ChangePrice; each
                ' field is stored and notified on its own, and no relation between them is
                ' computed or checked here.
                If (Me.PriceField.Equals(value) <> true) Then
                    Me.PriceField = value
                    Me.RaisePropertyChanged("Price")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Title() As String
            Get
                Return Me.TitleField
            End Get
            Set
                ' String members compare by reference, not by text. Two separate String objects
                ' both holding "abc" count as different, so the assignment goes through and the
                ' event fires even though the visible text is unchanged. Assigning Nothing when
                ' the field is already Nothing raises nothing.
                If (Object.ReferenceEquals(Me.TitleField, value) <> true) Then
                    Me.TitleField = value
                    Me.RaisePropertyChanged("Title")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property UpdateTime() As String
            Get
                Return Me.UpdateTimeField
            End Get
            Set
                ' UpdateTime is kept as a String exactly as received; nothing here parses or
                ' validates it, so any date handling must happen in the caller.
                If (Object.ReferenceEquals(Me.UpdateTimeField, value) <> true) Then
                    Me.UpdateTimeField = value
                    Me.RaisePropertyChanged("UpdateTime")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' VB backs this event with a hidden field named PropertyChangedEvent, which
        ''' RaisePropertyChanged reads directly.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected so subclasses can raise notifications for their own properties. Because the
        ''' data members sit on properties, deserialization runs through the setters above. A
        ''' freshly deserialized instance has no handlers attached yet, so no events fire then.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Copying the delegate to a local means a handler removed by another thread between
            ' the null check and the call cannot cause a NullReferenceException.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                ' Handlers run synchronously on the thread that called the setter, so the setter
                ' does not return until every handler has finished.
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' Wrapped request: the message body is a single wrapper element named CheckLockHID in the
    ''' message namespace, with LockHID as its only child.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="CheckLockHID", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class CheckLockHIDRequest
        
        ''' <summary>
        ''' Order fixes the element's position inside the wrapper; a public field rather than a
        ''' property, so any caller may set it directly.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public LockHID As Long
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Convenience constructor; the ByRef overload of CheckLockHID below uses the parameterless
        ''' one and then assigns the field instead.
        ''' </summary>
        Public Sub New(ByVal LockHID As Long)
            MyBase.New
            Me.LockHID = LockHID
        End Sub
    End Class
    
    ''' <summary>
    ''' This response needs a message contract because the operation returns two values: the result
    ''' plus syscode. A single return value cannot carry both.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="CheckLockHIDResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class CheckLockHIDResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public CheckLockHIDResult As Integer
        
        ''' <summary>
        ''' Order 1 places syscode after CheckLockHIDResult in the reply body; reordering these
        ''' attributes changes the expected element sequence.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=1)>  _
        Public syscode As Integer
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal CheckLockHIDResult As Integer, ByVal syscode As Integer)
            MyBase.New
            Me.CheckLockHIDResult = CheckLockHIDResult
            Me.syscode = syscode
        End Sub
    End Class
    
    ''' <summary>
    ''' Unlike CheckLockHID, here syscode travels in the request as an input, at Order 1 after
    ''' LockHID.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="PloginUnikey", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class PloginUnikeyRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public LockHID As Long
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=1)>  _
        Public syscode As Integer
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal LockHID As Long, ByVal syscode As Integer)
            MyBase.New
            Me.LockHID = LockHID
            Me.syscode = syscode
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="PloginUnikeyResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class PloginUnikeyResponse
        
        ''' <summary>
        ''' The main result is an array of UShort; callers should check it for Nothing before
        ''' reading its length.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public PloginUnikeyResult() As UShort
        
        ''' <summary>
        ''' Second output of the operation, handed back to callers through the ByRef dt parameter of
        ''' the PloginUnikey overload.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=1)>  _
        Public dt As Date
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal PloginUnikeyResult() As UShort, ByVal dt As Date)
            MyBase.New
            Me.PloginUnikeyResult = PloginUnikeyResult
            Me.dt = dt
        End Sub
    End Class
    
    ''' <summary>
    ''' Proxy for IUnikeyService. ClientBase builds the channel from the endpoint chosen at
    ''' construction, and each method below forwards to MyBase.Channel. Calls block the caller or
    ''' return a Task. After a communication error the underlying channel cannot be reused, so a new
    ''' client must be created. The client is IDisposable through ClientBase.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class UnikeyServiceClient
        Inherits System.ServiceModel.ClientBase(Of Belroro.net.BelroroServices.IUnikeyService)
        Implements Belroro.net.BelroroServices.IUnikeyService
        
        ''' <summary>
        ''' Uses the single endpoint for this contract found in the application configuration;
        ''' ClientBase throws if there is none or more than one.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Selects a configured endpoint by its name, which resolves the ambiguity when several
        ''' endpoints for the contract exist.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Takes binding and behaviour settings from the named configuration entry but sends to the
        ''' given address string instead of the configured one.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Needs no configuration file at all; the binding and address given here fully define the
        ''' endpoint.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Each synchronous method blocks until the reply arrives or the binding's send timeout
        ''' expires; channel exceptions pass straight through to the caller.
        ''' </summary>
        Public Function EmergencyCal1() As String Implements Belroro.net.BelroroServices.IUnikeyService.EmergencyCal1
            Return MyBase.Channel.EmergencyCal1
        End Function
        
        ''' <summary>
        ''' Each Async twin returns the channel's Task without awaiting it, so errors surface when
        ''' the caller awaits the Task, not when this method returns.
        ''' </summary>
        Public Function EmergencyCal1Async() As System.Threading.Tasks.Task(Of String) Implements Belroro.net.BelroroServices.IUnikeyService.EmergencyCal1Async
            Return MyBase.Channel.EmergencyCal1Async
        End Function
        
        ''' <summary>
        ''' Answer is passed through as is; nothing here checks it.
        ''' </summary>
        Public Function EmergencyCal2(ByVal Answer As String) As String Implements Belroro.net.BelroroServices.IUnikeyService.EmergencyCal2
            Return MyBase.Channel.EmergencyCal2(Answer)
        End Function
        
        Public Function EmergencyCal2Async(ByVal Answer As String) As System.Threading.Tasks.Task(Of String) Implements Belroro.net.BelroroServices.IUnikeyService.EmergencyCal2Async
            Return MyBase.Channel.EmergencyCal2Async(Answer)
        End Function
        
        ''' <summary>
        ''' LockHID is Integer here and in the other plain operations, but Long in the CheckLockHID
        ''' and PloginUnikey messages. A value such as 3000000000 fits the Long parameter but cannot
        ''' be passed to this one.
        ''' </summary>
        Public Function GetValidDate(ByVal LockHID As Integer) As String Implements Belroro.net.BelroroServices.IUnikeyService.GetValidDate
            Return MyBase.Channel.GetValidDate(LockHID)
        End Function
        
        Public Function GetValidDateAsync(ByVal LockHID As Integer) As System.Threading.Tasks.Task(Of String) Implements Belroro.net.BelroroServices.IUnikeyService.GetValidDateAsync
            Return MyBase.Channel.GetValidDateAsync(LockHID)
        End Function
        
        Public Function GetPhoneNumber(ByVal LockHID As Integer) As String Implements Belroro.net.BelroroServices.IUnikeyService.GetPhoneNumber
            Return MyBase.Channel.GetPhoneNumber(LockHID)
        End Function
        
        Public Function GetPhoneNumberAsync(ByVal LockHID As Integer) As System.Threading.Tasks.Task(Of String) Implements Belroro.net.BelroroServices.IUnikeyService.GetPhoneNumberAsync
            Return MyBase.Channel.GetPhoneNumberAsync(LockHID)
        End Function
        
        Public Function GetTest(ByVal value As String) As String Implements Belroro.net.BelroroServices.IUnikeyService.GetTest
            Return MyBase.Channel.GetTest(value)
        End Function
        
        Public Function GetTestAsync(ByVal value As String) As System.Threading.Tasks.Task(Of String) Implements Belroro.net.BelroroServices.IUnikeyService.GetTestAsync
            Return MyBase.Channel.GetTestAsync(value)
        End Function
        
        Public Function IsPayMoney(ByVal LockHID As Integer) As String Implements Belroro.net.BelroroServices.IUnikeyService.IsPayMoney
            Return MyBase.Channel.IsPayMoney(LockHID)
        End Function
        
        Public Function IsPayMoneyAsync(ByVal LockHID As Integer) As System.Threading.Tasks.Task(Of String) Implements Belroro.net.BelroroServices.IUnikeyService.IsPayMoneyAsync
            Return MyBase.Channel.IsPayMoneyAsync(LockHID)
        End Function
        
        Public Function GetServiceDate(ByVal LockHID As Integer) As String Implements Belroro.net.BelroroServices.IUnikeyService.GetServiceDate
            Return MyBase.Channel.GetServiceDate(LockHID)
        End Function
        
        Public Function GetServiceDateAsync(ByVal LockHID As Integer) As System.Threading.Tasks.Task(Of String) Implements Belroro.net.BelroroServices.IUnikeyService.GetServiceDateAsync
            Return MyBase.Channel.GetServiceDateAsync(LockHID)
        End Function
        
        ''' <summary>
        ''' Both arguments travel in one request. The result comes back only as a String, and this
        ''' proxy does not interpret it.
        ''' </summary>
        Public Function UpdateValidDatAndGetCodeActive(ByVal LockHID As Integer, ByVal day As Integer) As String Implements Belroro.net.BelroroServices.IUnikeyService.UpdateValidDatAndGetCodeActive
            Return MyBase.Channel.UpdateValidDatAndGetCodeActive(LockHID, day)
        End Function
        
        Public Function UpdateValidDatAndGetCodeActiveAsync(ByVal LockHID As Integer, ByVal day As Integer) As System.Threading.Tasks.Task(Of String) Implements Belroro.net.BelroroServices.IUnikeyService.UpdateValidDatAndGetCodeActiveAsync
            Return MyBase.Channel.UpdateValidDatAndGetCodeActiveAsync(LockHID, day)
        End Function
        
        Public Function GenerateActiveCode1(ByVal LockHID As Integer) As String Implements Belroro.net.BelroroServices.IUnikeyService.GenerateActiveCode1
            Return MyBase.Channel.GenerateActiveCode1(LockHID)
        End Function
        
        Public Function GenerateActiveCode1Async(ByVal LockHID As Integer) As System.Threading.Tasks.Task(Of String) Implements Belroro.net.BelroroServices.IUnikeyService.GenerateActiveCode1Async
            Return MyBase.Channel.GenerateActiveCode1Async(LockHID)
        End Function
        
        Public Function GenerateActiveCode2(ByVal LockHID As Integer) As String Implements Belroro.net.BelroroServices.IUnikeyService.GenerateActiveCode2
            Return MyBase.Channel.GenerateActiveCode2(LockHID)
        End Function
        
        Public Function GenerateActiveCode2Async(ByVal LockHID As Integer) As System.Threading.Tasks.Task(Of String) Implements Belroro.net.BelroroServices.IUnikeyService.GenerateActiveCode2Async
            Return MyBase.Channel.GenerateActiveCode2Async(LockHID)
        End Function
        
        ''' <summary>
        ''' EditorBrowsable Advanced hides this message-level overload from ordinary IntelliSense
        ''' lists so callers reach for the simpler overload below.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CheckLockHID(ByVal request As Belroro.net.BelroroServices.CheckLockHIDRequest) As Belroro.net.BelroroServices.CheckLockHIDResponse Implements Belroro.net.BelroroServices.IUnikeyService.CheckLockHID
            Return MyBase.Channel.CheckLockHID(request)
        End Function
        
        ''' <summary>
        ''' Convenience overload that is not part of the interface. It builds the request, makes the
        ''' call, and splits the response. Whatever value the caller passes in syscode is discarded
        ''' and overwritten with the reply's syscode.
        ''' </summary>
        Public Function CheckLockHID(ByVal LockHID As Long, ByRef syscode As Integer) As Integer
            Dim inValue As Belroro.net.BelroroServices.CheckLockHIDRequest = New Belroro.net.BelroroServices.CheckLockHIDRequest()
            inValue.LockHID = LockHID
            ' The cast to IUnikeyService picks the request-based interface method rather than this
            ' overload, so the call reaches the channel once instead of recursing.
            Dim retVal As Belroro.net.BelroroServices.CheckLockHIDResponse = CType(Me,Belroro.net.BelroroServices.IUnikeyService).CheckLockHID(inValue)
            ' Example: a reply carrying CheckLockHIDResult 1 and syscode 7 makes this method
            ' return 1 and leaves 7 in the caller's syscode variable.
            syscode = retVal.syscode
            Return retVal.CheckLockHIDResult
        End Function
        
        ''' <summary>
        ''' There is no Task overload that unpacks the response; awaiting callers read
        ''' CheckLockHIDResult and syscode from the returned response object themselves.
        ''' </summary>
        Public Function CheckLockHIDAsync(ByVal request As Belroro.net.BelroroServices.CheckLockHIDRequest) As System.Threading.Tasks.Task(Of Belroro.net.BelroroServices.CheckLockHIDResponse) Implements Belroro.net.BelroroServices.IUnikeyService.CheckLockHIDAsync
            Return MyBase.Channel.CheckLockHIDAsync(request)
        End Function
        
        ''' <summary>
        ''' Sends three values in one call; UpdateVersion is a plain Boolean flag, and its effect is
        ''' decided by the service.
        ''' </summary>
        Public Function GetUnikeyLock(ByVal HIDEncrypt As String, ByVal version As String, ByVal UpdateVersion As Boolean) As Belroro.net.BelroroServices.LockCls Implements Belroro.net.BelroroServices.IUnikeyService.GetUnikeyLock
            Return MyBase.Channel.GetUnikeyLock(HIDEncrypt, version, UpdateVersion)
        End Function
        
        Public Function GetUnikeyLockAsync(ByVal HIDEncrypt As String, ByVal version As String, ByVal UpdateVersion As Boolean) As System.Threading.Tasks.Task(Of Belroro.net.BelroroServices.LockCls) Implements Belroro.net.BelroroServices.IUnikeyService.GetUnikeyLockAsync
            Return MyBase.Channel.GetUnikeyLockAsync(HIDEncrypt, version, UpdateVersion)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function PloginUnikey(ByVal request As Belroro.net.BelroroServices.PloginUnikeyRequest) As Belroro.net.BelroroServices.PloginUnikeyResponse Implements Belroro.net.BelroroServices.IUnikeyService.PloginUnikey
            Return MyBase.Channel.PloginUnikey(request)
        End Function
        
        ''' <summary>
        ''' syscode goes out as an input and dt comes back as an output. Any Date the caller passes
        ''' in dt is overwritten with the reply's value, and the UShort array is returned unchanged.
        ''' </summary>
        Public Function PloginUnikey(ByVal LockHID As Long, ByVal syscode As Integer, ByRef dt As Date) As UShort()
            Dim inValue As Belroro.net.BelroroServices.PloginUnikeyRequest = New Belroro.net.BelroroServices.PloginUnikeyRequest()
            inValue.LockHID = LockHID
            inValue.syscode = syscode
            ' Routed through the interface for the same reason as in CheckLockHID: it selects the
            ' request-based method, not this overload.
            Dim retVal As Belroro.net.BelroroServices.PloginUnikeyResponse = CType(Me,Belroro.net.BelroroServices.IUnikeyService).PloginUnikey(inValue)
            dt = retVal.dt
            Return retVal.PloginUnikeyResult
        End Function
        
        ''' <summary>
        ''' Awaiting callers get the whole PloginUnikeyResponse and must read PloginUnikeyResult and
        ''' dt from it.
        ''' </summary>
        Public Function PloginUnikeyAsync(ByVal request As Belroro.net.BelroroServices.PloginUnikeyRequest) As System.Threading.Tasks.Task(Of Belroro.net.BelroroServices.PloginUnikeyResponse) Implements Belroro.net.BelroroServices.IUnikeyService.PloginUnikeyAsync
            Return MyBase.Channel.PloginUnikeyAsync(request)
        End Function
        
        ''' <summary>
        ''' Returns whatever Date the service sends. The proxy does no time-zone conversion.
        ''' </summary>
        Public Function ServerDateTime() As Date Implements Belroro.net.BelroroServices.IUnikeyService.ServerDateTime
            Return MyBase.Channel.ServerDateTime
        End Function
        
        Public Function ServerDateTimeAsync() As System.Threading.Tasks.Task(Of Date) Implements Belroro.net.BelroroServices.IUnikeyService.ServerDateTimeAsync
            Return MyBase.Channel.ServerDateTimeAsync
        End Function
        
        Public Function GetData(ByVal value As String) As String Implements Belroro.net.BelroroServices.IUnikeyService.GetData
            Return MyBase.Channel.GetData(value)
        End Function
        
        Public Function GetDataAsync(ByVal value As String) As System.Threading.Tasks.Task(Of String) Implements Belroro.net.BelroroServices.IUnikeyService.GetDataAsync
            Return MyBase.Channel.GetDataAsync(value)
        End Function
        
        ''' <summary>
        ''' Returns an array of the namespace's UnikeyService type, one element per record the
        ''' service sends back.
        ''' </summary>
        Public Function GetUserByLockHID(ByVal HID As Integer) As Belroro.net.BelroroServices.UnikeyService() Implements Belroro.net.BelroroServices.IUnikeyService.GetUserByLockHID
            Return MyBase.Channel.GetUserByLockHID(HID)
        End Function
        
        Public Function GetUserByLockHIDAsync(ByVal HID As Integer) As System.Threading.Tasks.Task(Of Belroro.net.BelroroServices.UnikeyService()) Implements Belroro.net.BelroroServices.IUnikeyService.GetUserByLockHIDAsync
            Return MyBase.Channel.GetUserByLockHIDAsync(HID)
        End Function
        
        ''' <summary>
        ''' One of the operations keyed by an encrypted HID string rather than an integer; the
        ''' string is forwarded without any local processing.
        ''' </summary>
        Public Function ActiveFullFeatureRequest(ByVal HIDEncrypt As String) As Integer Implements Belroro.net.BelroroServices.IUnikeyService.ActiveFullFeatureRequest
            Return MyBase.Channel.ActiveFullFeatureRequest(HIDEncrypt)
        End Function
        
        Public Function ActiveFullFeatureRequestAsync(ByVal HIDEncrypt As String) As System.Threading.Tasks.Task(Of Integer) Implements Belroro.net.BelroroServices.IUnikeyService.ActiveFullFeatureRequestAsync
            Return MyBase.Channel.ActiveFullFeatureRequestAsync(HIDEncrypt)
        End Function
        
        Public Function GetRequestSupport(ByVal HIDEncrypt As String) As String Implements Belroro.net.BelroroServices.IUnikeyService.GetRequestSupport
            Return MyBase.Channel.GetRequestSupport(HIDEncrypt)
        End Function
        
        Public Function GetRequestSupportAsync(ByVal HIDEncrypt As String) As System.Threading.Tasks.Task(Of String) Implements Belroro.net.BelroroServices.IUnikeyService.GetRequestSupportAsync
            Return MyBase.Channel.GetRequestSupportAsync(HIDEncrypt)
        End Function
        
        ''' <summary>
        ''' Takes the plain integer HID, unlike GetRequestSupport just above, which takes the
        ''' encrypted string form.
        ''' </summary>
        Public Function SupportCheck(ByVal HID As Integer) As Integer Implements Belroro.net.BelroroServices.IUnikeyService.SupportCheck
            Return MyBase.Channel.SupportCheck(HID)
        End Function
        
        Public Function SupportCheckAsync(ByVal HID As Integer) As System.Threading.Tasks.Task(Of Integer) Implements Belroro.net.BelroroServices.IUnikeyService.SupportCheckAsync
            Return MyBase.Channel.SupportCheckAsync(HID)
        End Function
        
        ''' <summary>
        ''' The array may be empty or Nothing depending on the reply; nothing here substitutes a
        ''' default.
        ''' </summary>
        Public Function GetVideoTrainingList(ByVal HIDEncrypt As String) As Belroro.net.BelroroServices.VideoViewModel() Implements Belroro.net.BelroroServices.IUnikeyService.GetVideoTrainingList
            Return MyBase.Channel.GetVideoTrainingList(HIDEncrypt)
        End Function
        
        Public Function GetVideoTrainingListAsync(ByVal HIDEncrypt As String) As System.Threading.Tasks.Task(Of Belroro.net.BelroroServices.VideoViewModel()) Implements Belroro.net.BelroroServices.IUnikeyService.GetVideoTrainingListAsync
            Return MyBase.Channel.GetVideoTrainingListAsync(HIDEncrypt)
        End Function
        
        ''' <summary>
        ''' Takes no arguments, so every caller gets the same list for a given server state.
        ''' </summary>
        Public Function GetActiveBlogList() As Belroro.net.BelroroServices.BlogViewModel() Implements Belroro.net.BelroroServices.IUnikeyService.GetActiveBlogList
            Return MyBase.Channel.GetActiveBlogList
        End Function
        
        Public Function GetActiveBlogListAsync() As System.Threading.Tasks.Task(Of Belroro.net.BelroroServices.BlogViewModel()) Implements Belroro.net.BelroroServices.IUnikeyService.GetActiveBlogListAsync
            Return MyBase.Channel.GetActiveBlogListAsync
        End Function
        
        ''' <summary>
        ''' Returns a Boolean straight from the service; the mobile string is not normalized or
        ''' validated here.
        ''' </summary>
        Public Function IsExistsIntroMobile(ByVal mobile As String) As Boolean Implements Belroro.net.BelroroServices.IUnikeyService.IsExistsIntroMobile
            Return MyBase.Channel.IsExistsIntroMobile(mobile)
        End Function
        
        Public Function IsExistsIntroMobileAsync(ByVal mobile As String) As System.Threading.Tasks.Task(Of Boolean) Implements Belroro.net.BelroroServices.IUnikeyService.IsExistsIntroMobileAsync
            Return MyBase.Channel.IsExistsIntroMobileAsync(mobile)
        End Function
        
        ''' <summary>
        ''' Sends the whole view model; the Boolean result is the service's answer and is not
        ''' checked by the proxy.
        ''' </summary>
        Public Function IntroCreate(ByVal intro As Belroro.net.BelroroServices.IntroducerPeopleViewModel) As Boolean Implements Belroro.net.BelroroServices.IUnikeyService.IntroCreate
            Return MyBase.Channel.IntroCreate(intro)
        End Function
        
        Public Function IntroCreateAsync(ByVal intro As Belroro.net.BelroroServices.IntroducerPeopleViewModel) As System.Threading.Tasks.Task(Of Boolean) Implements Belroro.net.BelroroServices.IUnikeyService.IntroCreateAsync
            Return MyBase.Channel.IntroCreateAsync(intro)
        End Function
        
        Public Function GetIntro(ByVal mobile As String) As Belroro.net.BelroroServices.IntroducerPeopleViewModel Implements Belroro.net.BelroroServices.IUnikeyService.GetIntro
            Return MyBase.Channel.GetIntro(mobile)
        End Function
        
        Public Function GetIntroAsync(ByVal mobile As String) As System.Threading.Tasks.Task(Of Belroro.net.BelroroServices.IntroducerPeopleViewModel) Implements Belroro.net.BelroroServices.IUnikeyService.GetIntroAsync
            Return MyBase.Channel.GetIntroAsync(mobile)
        End Function
        
        ''' <summary>
        ''' Returns the namespace's UltraFastSendRespone type unchanged; Code and Mobile go in that
        ''' order, so swapping arguments is not caught here.
        ''' </summary>
        Public Function SendVerificationCode(ByVal Code As String, ByVal Mobile As String) As Belroro.net.BelroroServices.UltraFastSendRespone Implements Belroro.net.BelroroServices.IUnikeyService.SendVerificationCode
            Return MyBase.Channel.SendVerificationCode(Code, Mobile)
        End Function
        
        Public Function SendVerificationCodeAsync(ByVal Code As String, ByVal Mobile As String) As System.Threading.Tasks.Task(Of Belroro.net.BelroroServices.UltraFastSendRespone) Implements Belroro.net.BelroroServices.IUnikeyService.SendVerificationCodeAsync
            Return MyBase.Channel.SendVerificationCodeAsync(Code, Mobile)
        End Function
        
        Public Function LastVersion() As String Implements Belroro.net.BelroroServices.IUnikeyService.LastVersion
            Return MyBase.Channel.LastVersion
        End Function
        
        Public Function LastVersionAsync() As System.Threading.Tasks.Task(Of String) Implements Belroro.net.BelroroServices.IUnikeyService.LastVersionAsync
            Return MyBase.Channel.LastVersionAsync
        End Function
        
        ''' <summary>
        ''' Passes the caller's version string and returns an array of UpdateViewModel for that
        ''' version, exactly as the service decides.
        ''' </summary>
        Public Function VersionList(ByVal ver As String) As Belroro.net.BelroroServices.UpdateViewModel() Implements Belroro.net.BelroroServices.IUnikeyService.VersionList
            Return MyBase.Channel.VersionList(ver)
        End Function
        
        Public Function VersionListAsync(ByVal ver As String) As System.Threading.Tasks.Task(Of Belroro.net.BelroroServices.UpdateViewModel()) Implements Belroro.net.BelroroServices.IUnikeyService.VersionListAsync
            Return MyBase.Channel.VersionListAsync(ver)
        End Function
        
        Public Function UpdateFileLink() As String Implements Belroro.net.BelroroServices.IUnikeyService.UpdateFileLink
            Return MyBase.Channel.UpdateFileLink
        End Function
        
        Public Function UpdateFileLinkAsync() As System.Threading.Tasks.Task(Of String) Implements Belroro.net.BelroroServices.IUnikeyService.UpdateFileLinkAsync
            Return MyBase.Channel.UpdateFileLinkAsync
        End Function
        
        Public Function UpdateAutoVer() As String Implements Belroro.net.BelroroServices.IUnikeyService.UpdateAutoVer
            Return MyBase.Channel.UpdateAutoVer
        End Function
        
        Public Function UpdateAutoVerAsync() As System.Threading.Tasks.Task(Of String) Implements Belroro.net.BelroroServices.IUnikeyService.UpdateAutoVerAsync
            Return MyBase.Channel.UpdateAutoVerAsync
        End Function
        
        Public Function UpdateAutoExeLink() As String Implements Belroro.net.BelroroServices.IUnikeyService.UpdateAutoExeLink
            Return MyBase.Channel.UpdateAutoExeLink
        End Function
        
        Public Function UpdateAutoExeLinkAsync() As System.Threading.Tasks.Task(Of String) Implements Belroro.net.BelroroServices.IUnikeyService.UpdateAutoExeLinkAsync
            Return MyBase.Channel.UpdateAutoExeLinkAsync
        End Function
        
        ''' <summary>
        ''' A Sub: no value comes back to the caller, but errors raised by the channel still surface
        ''' here.
        ''' </summary>
        Public Sub CreateUpdateLog(ByVal log As Belroro.net.BelroroServices.UpdateLogViewModel) Implements Belroro.net.BelroroServices.IUnikeyService.CreateUpdateLog
            MyBase.Channel.CreateUpdateLog(log)
        End Sub
        
        ''' <summary>
        ''' Returns a plain Task, so awaiting it only signals completion or rethrows the error.
        ''' </summary>
        Public Function CreateUpdateLogAsync(ByVal log As Belroro.net.BelroroServices.UpdateLogViewModel) As System.Threading.Tasks.Task Implements Belroro.net.BelroroServices.IUnikeyService.CreateUpdateLogAsync
            Return MyBase.Channel.CreateUpdateLogAsync(log)
        End Function
        
        ''' <summary>
        ''' Each call returns new CurrencyViewModel instances. Handlers must be attached to them
        ''' after the call, since any handlers on instances from an earlier call are not carried
        ''' over.
        ''' </summary>
        Public Function CurrencyList() As Belroro.net.BelroroServices.CurrencyViewModel() Implements Belroro.net.BelroroServices.IUnikeyService.CurrencyList
            Return MyBase.Channel.CurrencyList
        End Function
        
        Public Function CurrencyListAsync() As System.Threading.Tasks.Task(Of Belroro.net.BelroroServices.CurrencyViewModel()) Implements Belroro.net.BelroroServices.IUnikeyService.CurrencyListAsync
            Return MyBase.Channel.CurrencyListAsync
        End Function
    End Class
    
End Namespace
