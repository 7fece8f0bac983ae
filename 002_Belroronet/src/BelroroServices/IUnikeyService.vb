' Declares the client-side WCF service contract through which the program calls a remote service.
' The operations cover lock checks and activation codes keyed by a lock HID, version and update
' queries, training videos, blog lists, introducer records, SMS verification and currency lists.
' Every operation appears twice, once blocking and once returning a Task, and each pair carries
' identical Action and ReplyAction values so WCF maps both onto a single wire operation. A proxy
' built from this interface, such as a ChannelFactory channel or a ClientBase subclass, sends the
' messages; the interface itself holds no state and imposes no call order.
Namespace BelroroServices
    
    ''' <summary>
    ''' ConfigurationName is the string WCF matches against the contract attribute of a client
    ''' endpoint in configuration. Changing it requires the same change there, while renaming the
    ''' interface alone does not affect endpoint lookup.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="BelroroServices.IUnikeyService")>  _
    Public Interface IUnikeyService
        
        ''' <summary>
        ''' In the blocking form, the call holds the calling thread for a full request and reply,
        ''' and a service fault or transport error surfaces as an exception thrown from this call.
        ''' It takes no arguments, so the request carries no parameter elements.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IUnikeyService/EmergencyCal1", ReplyAction:="http://tempuri.org/IUnikeyService/EmergencyCal1Response")>  _
        Function EmergencyCal1() As String
        
        ''' <summary>
        ''' This shares its Action with EmergencyCal1 on purpose: WCF recognizes the Async suffix
        ''' and the Task return as the task-based form of the same operation, so only one operation
        ''' exists on the wire. If either name changed so the two no longer paired, two operations
        ''' would claim one Action, which WCF rejects when it builds the contract description.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IUnikeyService/EmergencyCal1", ReplyAction:="http://tempuri.org/IUnikeyService/EmergencyCal1Response")>  _
        Function EmergencyCal1Async() As System.Threading.Tasks.Task(Of String)
        
        ''' <summary>
        ''' This takes an Answer string, but nothing in the contract links it to the result of
        ''' EmergencyCal1 or requires that call first; any such sequencing has to be kept by the
        ''' caller and the service.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IUnikeyService/EmergencyCal2", ReplyAction:="http://tempuri.org/IUnikeyService/EmergencyCal2Response")>  _
        Function EmergencyCal2(ByVal Answer As String) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IUnikeyService/EmergencyCal2", ReplyAction:="http://tempuri.org/IUnikeyService/EmergencyCal2Response")>  _
        Function EmergencyCal2Async(ByVal Answer As String) As System.Threading.Tasks.Task(Of String)
        
        ''' <summary>
        ''' This returns the date as a String rather than a Date, so the caller must parse it, and
        ''' the text format is whatever the service produces. GetServiceDate follows the same
        ''' pattern, whereas ServerDateTime returns a typed Date.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IUnikeyService/GetValidDate", ReplyAction:="http://tempuri.org/IUnikeyService/GetValidDateResponse")>  _
        Function GetValidDate(ByVal LockHID As Integer) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IUnikeyService/GetValidDate", ReplyAction:="http://tempuri.org/IUnikeyService/GetValidDateResponse")>  _
        Function GetValidDateAsync(ByVal LockHID As Integer) As System.Threading.Tasks.Task(Of String)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IUnikeyService/GetPhoneNumber", ReplyAction:="http://tempuri.org/IUnikeyService/GetPhoneNumberResponse")>  _
        Function GetPhoneNumber(ByVal LockHID As Integer) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IUnikeyService/GetPhoneNumber", ReplyAction:="http://tempuri.org/IUnikeyService/GetPhoneNumberResponse")>  _
        Function GetPhoneNumberAsync(ByVal LockHID As Integer) As System.Threading.Tasks.Task(Of String)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IUnikeyService/GetTest", ReplyAction:="http://tempuri.org/IUnikeyService/GetTestResponse")>  _
        Function GetTest(ByVal value As String) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IUnikeyService/GetTest", ReplyAction:="http://tempuri.org/IUnikeyService/GetTestResponse")>  _
        Function GetTestAsync(ByVal value As String) As System.Threading.Tasks.Task(Of String)
        
        ''' <summary>
        ''' This returns a String, not a Boolean, so callers test the returned text, and any change
        ''' in the exact text the service sends changes the result of those tests.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IUnikeyService/IsPayMoney", ReplyAction:="http://tempuri.org/IUnikeyService/IsPayMoneyResponse")>  _
        Function IsPayMoney(ByVal LockHID As Integer) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IUnikeyService/IsPayMoney", ReplyAction:="http://tempuri.org/IUnikeyService/IsPayMoneyResponse")>  _
        Function IsPayMoneyAsync(ByVal LockHID As Integer) As System.Threading.Tasks.Task(Of String)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IUnikeyService/GetServiceDate", ReplyAction:="http://tempuri.org/IUnikeyService/GetServiceDateResponse")>  _
        Function GetServiceDate(ByVal LockHID As Integer) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IUnikeyService/GetServiceDate", ReplyAction:="http://tempuri.org/IUnikeyService/GetServiceDateResponse")>  _
        Function GetServiceDateAsync(ByVal LockHID As Integer) As System.Threading.Tasks.Task(Of String)
        
        ''' <summary>
        ''' The serializer names the message elements after the parameters, so LockHID and day are
        ''' part of the wire format here. Renaming a parameter on this side without the service
        ''' doing the same leaves the service reading a missing element. Both values are plain
        ''' Integers, so the contract puts no range on day, and zero or negative values are passed
        ''' through unchanged.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IUnikeyService/UpdateValidDatAndGetCodeActive", ReplyAction:="http://tempuri.org/IUnikeyService/UpdateValidDatAndGetCodeActiveResponse")>  _
        Function UpdateValidDatAndGetCodeActive(ByVal LockHID As Integer, ByVal day As Integer) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IUnikeyService/UpdateValidDatAndGetCodeActive", ReplyAction:="http://tempuri.org/IUnikeyService/UpdateValidDatAndGetCodeActiveResponse")>  _
        Function UpdateValidDatAndGetCodeActiveAsync(ByVal LockHID As Integer, ByVal day As Integer) As System.Threading.Tasks.Task(Of String)
        
        ''' <summary>
        ''' GenerateActiveCode1 and GenerateActiveCode2 have identical signatures and differ only in
        ''' their Action values, so the compiler cannot catch a call to the wrong one.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IUnikeyService/GenerateActiveCode1", ReplyAction:="http://tempuri.org/IUnikeyService/GenerateActiveCode1Response")>  _
        Function GenerateActiveCode1(ByVal LockHID As Integer) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IUnikeyService/GenerateActiveCode1", ReplyAction:="http://tempuri.org/IUnikeyService/GenerateActiveCode1Response")>  _
        Function GenerateActiveCode1Async(ByVal LockHID As Integer) As System.Threading.Tasks.Task(Of String)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IUnikeyService/GenerateActiveCode2", ReplyAction:="http://tempuri.org/IUnikeyService/GenerateActiveCode2Response")>  _
        Function GenerateActiveCode2(ByVal LockHID As Integer) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IUnikeyService/GenerateActiveCode2", ReplyAction:="http://tempuri.org/IUnikeyService/GenerateActiveCode2Response")>  _
        Function GenerateActiveCode2Async(ByVal LockHID As Integer) As System.Threading.Tasks.Task(Of String)
        
        ''' <summary>
        ''' Unlike most operations here, CheckLockHID takes and returns message objects instead of
        ''' plain parameters. Callers fill a CheckLockHIDRequest and read the outcome from the
        ''' returned CheckLockHIDResponse; PloginUnikey below follows the same shape.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IUnikeyService/CheckLockHID", ReplyAction:="http://tempuri.org/IUnikeyService/CheckLockHIDResponse")>  _
        Function CheckLockHID(ByVal request As CheckLockHIDRequest) As CheckLockHIDResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IUnikeyService/CheckLockHID", ReplyAction:="http://tempuri.org/IUnikeyService/CheckLockHIDResponse")>  _
        Function CheckLockHIDAsync(ByVal request As CheckLockHIDRequest) As System.Threading.Tasks.Task(Of CheckLockHIDResponse)
        
        ''' <summary>
        ''' This identifies the lock by the HIDEncrypt string, not the integer LockHID used by other
        ''' operations, so the two forms are not interchangeable between calls. The Boolean
        ''' UpdateVersion is always sent as True or False, and there is no way to leave it
        ''' unspecified.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IUnikeyService/GetUnikeyLock", ReplyAction:="http://tempuri.org/IUnikeyService/GetUnikeyLockResponse")>  _
        Function GetUnikeyLock(ByVal HIDEncrypt As String, ByVal version As String, ByVal UpdateVersion As Boolean) As LockCls
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IUnikeyService/GetUnikeyLock", ReplyAction:="http://tempuri.org/IUnikeyService/GetUnikeyLockResponse")>  _
        Function GetUnikeyLockAsync(ByVal HIDEncrypt As String, ByVal version As String, ByVal UpdateVersion As Boolean) As System.Threading.Tasks.Task(Of LockCls)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IUnikeyService/PloginUnikey", ReplyAction:="http://tempuri.org/IUnikeyService/PloginUnikeyResponse")>  _
        Function PloginUnikey(ByVal request As PloginUnikeyRequest) As PloginUnikeyResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IUnikeyService/PloginUnikey", ReplyAction:="http://tempuri.org/IUnikeyService/PloginUnikeyResponse")>  _
        Function PloginUnikeyAsync(ByVal request As PloginUnikeyRequest) As System.Threading.Tasks.Task(Of PloginUnikeyResponse)
        
        ''' <summary>
        ''' This returns a typed Date supplied by the service, giving callers a time that does not
        ''' come from the local clock. The blocking form waits for the whole round trip, so the
        ''' value is already slightly behind when it is returned.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IUnikeyService/ServerDateTime", ReplyAction:="http://tempuri.org/IUnikeyService/ServerDateTimeResponse")>  _
        Function ServerDateTime() As Date
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IUnikeyService/ServerDateTime", ReplyAction:="http://tempuri.org/IUnikeyService/ServerDateTimeResponse")>  _
        Function ServerDateTimeAsync() As System.Threading.Tasks.Task(Of Date)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IUnikeyService/GetData", ReplyAction:="http://tempuri.org/IUnikeyService/GetDataResponse")>  _
        Function GetData(ByVal value As String) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IUnikeyService/GetData", ReplyAction:="http://tempuri.org/IUnikeyService/GetDataResponse")>  _
        Function GetDataAsync(ByVal value As String) As System.Threading.Tasks.Task(Of String)
        
        ''' <summary>
        ''' The parameter here is named HID, not LockHID. Because parameter names become element
        ''' names in the message, each spelling must be kept as it stands even though both take an
        ''' Integer. The result is an array, so callers should handle an empty array as well as
        ''' Nothing.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IUnikeyService/GetUserByLockHID", ReplyAction:="http://tempuri.org/IUnikeyService/GetUserByLockHIDResponse")>  _
        Function GetUserByLockHID(ByVal HID As Integer) As UnikeyService()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IUnikeyService/GetUserByLockHID", ReplyAction:="http://tempuri.org/IUnikeyService/GetUserByLockHIDResponse")>  _
        Function GetUserByLockHIDAsync(ByVal HID As Integer) As System.Threading.Tasks.Task(Of UnikeyService())
        
        ''' <summary>
        ''' This returns an Integer whose meaning is set by the service, not by this contract;
        ''' SupportCheck below likewise returns a bare Integer.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IUnikeyService/ActiveFullFeatureRequest", ReplyAction:="http://tempuri.org/IUnikeyService/ActiveFullFeatureRequestResponse")>  _
        Function ActiveFullFeatureRequest(ByVal HIDEncrypt As String) As Integer
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IUnikeyService/ActiveFullFeatureRequest", ReplyAction:="http://tempuri.org/IUnikeyService/ActiveFullFeatureRequestResponse")>  _
        Function ActiveFullFeatureRequestAsync(ByVal HIDEncrypt As String) As System.Threading.Tasks.Task(Of Integer)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IUnikeyService/GetRequestSupport", ReplyAction:="http://tempuri.org/IUnikeyService/GetRequestSupportResponse")>  _
        Function GetRequestSupport(ByVal HIDEncrypt As String) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IUnikeyService/GetRequestSupport", ReplyAction:="http://tempuri.org/IUnikeyService/GetRequestSupportResponse")>  _
        Function GetRequestSupportAsync(ByVal HIDEncrypt As String) As System.Threading.Tasks.Task(Of String)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IUnikeyService/SupportCheck", ReplyAction:="http://tempuri.org/IUnikeyService/SupportCheckResponse")>  _
        Function SupportCheck(ByVal HID As Integer) As Integer
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IUnikeyService/SupportCheck", ReplyAction:="http://tempuri.org/IUnikeyService/SupportCheckResponse")>  _
        Function SupportCheckAsync(ByVal HID As Integer) As System.Threading.Tasks.Task(Of Integer)
        
        ''' <summary>
        ''' Like the other list operations, this returns an array of view models that the serializer
        ''' builds from the reply, sized by whatever the service sends.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IUnikeyService/GetVideoTrainingList", ReplyAction:="http://tempuri.org/IUnikeyService/GetVideoTrainingListResponse")>  _
        Function GetVideoTrainingList(ByVal HIDEncrypt As String) As VideoViewModel()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IUnikeyService/GetVideoTrainingList", ReplyAction:="http://tempuri.org/IUnikeyService/GetVideoTrainingListResponse")>  _
        Function GetVideoTrainingListAsync(ByVal HIDEncrypt As String) As System.Threading.Tasks.Task(Of VideoViewModel())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IUnikeyService/GetActiveBlogList", ReplyAction:="http://tempuri.org/IUnikeyService/GetActiveBlogListResponse")>  _
        Function GetActiveBlogList() As BlogViewModel()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IUnikeyService/GetActiveBlogList", ReplyAction:="http://tempuri.org/IUnikeyService/GetActiveBlogListResponse")>  _
        Function GetActiveBlogListAsync() As System.Threading.Tasks.Task(Of BlogViewModel())
        
        ''' <summary>
        ''' IsExistsIntroMobile, IntroCreate and GetIntro key on a mobile String rather than a lock
        ''' identifier. The contract does no normalising, so the same number written in two forms
        ''' reaches the service as two different values.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IUnikeyService/IsExistsIntroMobile", ReplyAction:="http://tempuri.org/IUnikeyService/IsExistsIntroMobileResponse")>  _
        Function IsExistsIntroMobile(ByVal mobile As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IUnikeyService/IsExistsIntroMobile", ReplyAction:="http://tempuri.org/IUnikeyService/IsExistsIntroMobileResponse")>  _
        Function IsExistsIntroMobileAsync(ByVal mobile As String) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IUnikeyService/IntroCreate", ReplyAction:="http://tempuri.org/IUnikeyService/IntroCreateResponse")>  _
        Function IntroCreate(ByVal intro As IntroducerPeopleViewModel) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IUnikeyService/IntroCreate", ReplyAction:="http://tempuri.org/IUnikeyService/IntroCreateResponse")>  _
        Function IntroCreateAsync(ByVal intro As IntroducerPeopleViewModel) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IUnikeyService/GetIntro", ReplyAction:="http://tempuri.org/IUnikeyService/GetIntroResponse")>  _
        Function GetIntro(ByVal mobile As String) As IntroducerPeopleViewModel
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IUnikeyService/GetIntro", ReplyAction:="http://tempuri.org/IUnikeyService/GetIntroResponse")>  _
        Function GetIntroAsync(ByVal mobile As String) As System.Threading.Tasks.Task(Of IntroducerPeopleViewModel)
        
        ''' <summary>
        ''' Both parameters are Strings, so passing Mobile and Code in swapped order compiles
        ''' without complaint; the order Code then Mobile must be kept at every call.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IUnikeyService/SendVerificationCode", ReplyAction:="http://tempuri.org/IUnikeyService/SendVerificationCodeResponse")>  _
        Function SendVerificationCode(ByVal Code As String, ByVal Mobile As String) As UltraFastSendRespone
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IUnikeyService/SendVerificationCode", ReplyAction:="http://tempuri.org/IUnikeyService/SendVerificationCodeResponse")>  _
        Function SendVerificationCodeAsync(ByVal Code As String, ByVal Mobile As String) As System.Threading.Tasks.Task(Of UltraFastSendRespone)
        
        ''' <summary>
        ''' LastVersion, UpdateFileLink, UpdateAutoVer and UpdateAutoExeLink take no arguments and
        ''' return plain Strings, so every caller parses or compares the text itself.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IUnikeyService/LastVersion", ReplyAction:="http://tempuri.org/IUnikeyService/LastVersionResponse")>  _
        Function LastVersion() As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IUnikeyService/LastVersion", ReplyAction:="http://tempuri.org/IUnikeyService/LastVersionResponse")>  _
        Function LastVersionAsync() As System.Threading.Tasks.Task(Of String)
        
        ''' <summary>
        ''' This sends a version string and gets an array of UpdateViewModel back; the contract
        ''' leaves the expected string format to the service.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IUnikeyService/VersionList", ReplyAction:="http://tempuri.org/IUnikeyService/VersionListResponse")>  _
        Function VersionList(ByVal ver As String) As UpdateViewModel()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IUnikeyService/VersionList", ReplyAction:="http://tempuri.org/IUnikeyService/VersionListResponse")>  _
        Function VersionListAsync(ByVal ver As String) As System.Threading.Tasks.Task(Of UpdateViewModel())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IUnikeyService/UpdateFileLink", ReplyAction:="http://tempuri.org/IUnikeyService/UpdateFileLinkResponse")>  _
        Function UpdateFileLink() As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IUnikeyService/UpdateFileLink", ReplyAction:="http://tempuri.org/IUnikeyService/UpdateFileLinkResponse")>  _
        Function UpdateFileLinkAsync() As System.Threading.Tasks.Task(Of String)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IUnikeyService/UpdateAutoVer", ReplyAction:="http://tempuri.org/IUnikeyService/UpdateAutoVerResponse")>  _
        Function UpdateAutoVer() As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IUnikeyService/UpdateAutoVer", ReplyAction:="http://tempuri.org/IUnikeyService/UpdateAutoVerResponse")>  _
        Function UpdateAutoVerAsync() As System.Threading.Tasks.Task(Of String)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IUnikeyService/UpdateAutoExeLink", ReplyAction:="http://tempuri.org/IUnikeyService/UpdateAutoExeLinkResponse")>  _
        Function UpdateAutoExeLink() As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IUnikeyService/UpdateAutoExeLink", ReplyAction:="http://tempuri.org/IUnikeyService/UpdateAutoExeLinkResponse")>  _
        Function UpdateAutoExeLinkAsync() As System.Threading.Tasks.Task(Of String)
        
        ''' <summary>
        ''' This is declared as a Sub, but it has a ReplyAction and no IsOneWay, so it remains
        ''' request and reply. The caller waits for an empty reply, and service faults still come
        ''' back as exceptions.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IUnikeyService/CreateUpdateLog", ReplyAction:="http://tempuri.org/IUnikeyService/CreateUpdateLogResponse")>  _
        Sub CreateUpdateLog(ByVal log As UpdateLogViewModel)
        
        ''' <summary>
        ''' The task-based form returns a plain Task with no result; awaiting it is how a caller
        ''' learns that the log call finished or failed.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IUnikeyService/CreateUpdateLog", ReplyAction:="http://tempuri.org/IUnikeyService/CreateUpdateLogResponse")>  _
        Function CreateUpdateLogAsync(ByVal log As UpdateLogViewModel) As System.Threading.Tasks.Task
        
        ''' <summary>
        ''' This is parameterless like the version operations, but it returns an array of
        ''' CurrencyViewModel instead of a String.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IUnikeyService/CurrencyList", ReplyAction:="http://tempuri.org/IUnikeyService/CurrencyListResponse")>  _
        Function CurrencyList() As CurrencyViewModel()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IUnikeyService/CurrencyList", ReplyAction:="http://tempuri.org/IUnikeyService/CurrencyListResponse")>  _
        Function CurrencyListAsync() As System.Threading.Tasks.Task(Of CurrencyViewModel())
    End Interface
    
End Namespace
