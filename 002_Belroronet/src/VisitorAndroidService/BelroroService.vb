' Acts as a SOAP-over-HTTP client for a remote service bound as BasicHttpBinding_IBelroroService;
' it builds on SoapHttpClientProtocol, so the framework base class handles serialization,
' transport and request plumbing. The constructor reads the endpoint address from application
' settings and decides whether the process's default credentials apply. A private flag records
' whether the caller chose credentials explicitly, and the shadowing Url and UseDefaultCredentials
' properties both read or write that flag. Each service operation is represented by a
' SendOrPostCallback field and a public Completed event with a matching name.
Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace VisitorAndroidService
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="BasicHttpBinding_IBelroroService", [Namespace]:="http://tempuri.org/")>  _
    Partial Public Class BelroroService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each field in this run is a SendOrPostCallback, the delegate type that a
        ''' SynchronizationContext uses to post work back to a chosen thread. The names match the
        ''' Completed events declared further down, minus the "Operation" part, so every operation
        ''' has its own slot. When adding or renaming an operation, keep the field and the event
        ''' names in step.
        ''' </summary>
        Private CodeMNGDWN_UpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CodeMNGUP_UpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Policys_UpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GroupPolicys_UpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Users_UpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private stockGroup1_UpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GoodsCategory_UpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GoodsCategoryPhoto_ManageOperationCompleted As System.Threading.SendOrPostCallback
        
        Private stockGroup2_UpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private stockGroup3_UpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Stock_UpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The V2 and V3 names are separate operations with separate slots and events, not aliases.
        ''' A change to one of them does not carry over to the others.
        ''' </summary>
        Private Stock_UpdateV2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private Stock_Update_WithoutDeleteV3OperationCompleted As System.Threading.SendOrPostCallback
        
        Private Stock_Update_WithoutDeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Stock_Update_WithoutDeleteV2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private Stock_Update_AsyncOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Stock_AddOneOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Stock_AddOneV2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private PersonGroup1_UpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private PersonGroup2_UpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Person_UpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Person_Update_WithoutDeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Person_Update_WithoutDeleteV2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private Person_Update_AsyncOperationCompleted As System.Threading.SendOrPostCallback
        
        Private TypeOfSettlement_UpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GoodsQuota_UpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GoodColor_UpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GoodSize_UpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' User-management operations such as Manage, ManageV2 and Delete each keep their own
        ''' callback field. A completion for one of them is never routed through another's slot.
        ''' </summary>
        Private BelroroUser_ManageOperationCompleted As System.Threading.SendOrPostCallback
        
        Private BelroroUser_ManageV2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private BelroroUser_DeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Invoice_DownloadOperationCompleted As System.Threading.SendOrPostCallback
        
        Private PersonDocDetail_UpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private PersonDocDetail_DeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Person_DeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Stock_DeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Invoice_MarkAsReadOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Invoice_DeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' These names have no underscore before "Remain" or "History", unlike most of their
        ''' neighbours. Any code that pairs these fields with their events by name must use the
        ''' exact spelling shown here.
        ''' </summary>
        Private PersonUpdateRemainOperationCompleted As System.Threading.SendOrPostCallback
        
        Private StockUpdateRemainOperationCompleted As System.Threading.SendOrPostCallback
        
        Private PersonSaleHistoryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DongleCode_ValidateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private InvoiceHistory_DeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private StockPhoto_ManageOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Company_FeatureUpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private InvoiceHistoryUpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Company_GetDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Company_SetDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private BelroroUser_GetAllOperationCompleted As System.Threading.SendOrPostCallback
        
        Private BelroroUser_StatusOperationCompleted As System.Threading.SendOrPostCallback
        
        Private BelroroUser_ChangePasswordOperationCompleted As System.Threading.SendOrPostCallback
        
        Private BelroroUser_LastGPSTrackingOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Shop_ActivePersonsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendNotificationOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Shop_SendNotificationOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ShopWareHouseOperationCompleted As System.Threading.SendOrPostCallback
        
        Private TemporaryPerson_GetAllOperationCompleted As System.Threading.SendOrPostCallback
        
        Private TemporaryCodeMngDwn_UpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private TemporaryPerson_UpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private TemporaryPerson_UpdateV2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private PersonCommercial_UpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The spelling "VisitScadule" is used consistently here and in the matching event.
        ''' Correcting it in only one place would break the name pairing between this field and
        ''' VisitScadule_UpdateCompleted.
        ''' </summary>
        Private VisitScadule_UpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Zone_UpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private WareHouse_UpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private StockDetailRemain_UpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GPSTracking_GetAllOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Person_GetLatLangOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GoodsGroup1PersonAccount_UpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GoodsGroup2PersonAccount_UpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Promotion_UpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private VisitsCategory_UpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Visits_GetAllOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Visits_GetAllV2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private Visit_MarkAsReadOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ShopUser_GetAllOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ShopInvoice_DownloadOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ShopUserData_UpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ShopUser_UpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Shop_Invoice_ChangeStatusOperationCompleted As System.Threading.SendOrPostCallback
        
        Private OnlineShop_UpdateStockOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Records whether the credential choice came from a caller, as opposed to the
        ''' constructor's automatic choice for a local-file-system URL. The Url setter reads this
        ''' flag before it clears default credentials. Only the shadowing UseDefaultCredentials
        ''' setter and the constructor write it.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Initialises the endpoint address and then fixes the starting credential state. The order
        ''' of the steps matters because the property setters used here have side effects on
        ''' useDefaultCredentialsSetExplicitly.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' Goes through the shadowing Url setter rather than MyBase.Url, so the address comes
            ' from the application settings entry and passes through the same credential check as
            ' any later change.
            Me.Url = Global.Belroro.net.My.MySettings.Default.Pelvavel_VisitorAndroidService_BelroroService
            ' When the address points at the local file system, the proxy uses the process's
            ' default credentials automatically. Otherwise it leaves the base class's credential
            ' setting as it is.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                ' This reset must come after the assignment above. Setting
                ' Me.UseDefaultCredentials runs the shadowing setter, which marks the flag true,
                ' so this line records that default credentials were chosen automatically. Without
                ' the reset, a later switch to a remote Url would keep default credentials on.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local address, the current credential setting counts as explicit. A
                ' later Url change therefore never clears UseDefaultCredentials on its own.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base property so that every change of address can adjust default credentials
        ''' first. Reads simply pass through to the base value.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold before credentials are cleared: the current
                ' address is local, the credential choice was automatic, and the new address is
                ' not local. Example: after construction with a local-file-system URL,
                ' UseDefaultCredentials is True and the flag is False. Setting Url to a remote
                ' http address then turns default credentials off. If a caller had set
                ' UseDefaultCredentials to True in between, the flag would be True and the
                ' credentials would stay on.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes through MyBase rather than the shadowing property. Going through Me
                    ' would mark the choice as explicit, and a later switch back to a local
                    ' address would then never get default credentials restored by this path.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The base address is replaced only after the check above. The check compares the
                ' old address in MyBase.Url with the incoming value, so swapping these two steps
                ' would test the new address against itself.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property so that any assignment from outside counts as a deliberate
        ''' choice. The Url setter then stops overriding that choice.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Set after the base value is written, and set even when the value is unchanged.
                ' Any external assignment, including True, therefore stops the Url setter from
                ' clearing credentials later.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Each public event here uses its own handler delegate type named after the operation, so
        ''' subscribers receive that operation's specific completion data. Every event has a
        ''' callback field above with the same name plus "Operation".
        ''' </summary>
        Public Event CodeMNGDWN_UpdateCompleted As CodeMNGDWN_UpdateCompletedEventHandler
        
        Public Event CodeMNGUP_UpdateCompleted As CodeMNGUP_UpdateCompletedEventHandler
        
        Public Event Policys_UpdateCompleted As Policys_UpdateCompletedEventHandler
        
        Public Event GroupPolicys_UpdateCompleted As GroupPolicys_UpdateCompletedEventHandler
        
        Public Event Users_UpdateCompleted As Users_UpdateCompletedEventHandler
        
        Public Event stockGroup1_UpdateCompleted As stockGroup1_UpdateCompletedEventHandler
        
        Public Event GoodsCategory_UpdateCompleted As GoodsCategory_UpdateCompletedEventHandler
        
        Public Event GoodsCategoryPhoto_ManageCompleted As GoodsCategoryPhoto_ManageCompletedEventHandler
        
        Public Event stockGroup2_UpdateCompleted As stockGroup2_UpdateCompletedEventHandler
        
        Public Event stockGroup3_UpdateCompleted As stockGroup3_UpdateCompletedEventHandler
        
        Public Event Stock_UpdateCompleted As Stock_UpdateCompletedEventHandler
        
        Public Event Stock_UpdateV2Completed As Stock_UpdateV2CompletedEventHandler
        
        Public Event Stock_Update_WithoutDeleteV3Completed As Stock_Update_WithoutDeleteV3CompletedEventHandler
        
        Public Event Stock_Update_WithoutDeleteCompleted As Stock_Update_WithoutDeleteCompletedEventHandler
        
        Public Event Stock_Update_WithoutDeleteV2Completed As Stock_Update_WithoutDeleteV2CompletedEventHandler
        
        Public Event Stock_Update_AsyncCompleted As Stock_Update_AsyncCompletedEventHandler
        
        Public Event Stock_AddOneCompleted As Stock_AddOneCompletedEventHandler
        
        Public Event Stock_AddOneV2Completed As Stock_AddOneV2CompletedEventHandler
        
        Public Event PersonGroup1_UpdateCompleted As PersonGroup1_UpdateCompletedEventHandler
        
        Public Event PersonGroup2_UpdateCompleted As PersonGroup2_UpdateCompletedEventHandler
        
        Public Event Person_UpdateCompleted As Person_UpdateCompletedEventHandler
        
        Public Event Person_Update_WithoutDeleteCompleted As Person_Update_WithoutDeleteCompletedEventHandler
        
        Public Event Person_Update_WithoutDeleteV2Completed As Person_Update_WithoutDeleteV2CompletedEventHandler
        
        Public Event Person_Update_AsyncCompleted As Person_Update_AsyncCompletedEventHandler
        
        Public Event TypeOfSettlement_UpdateCompleted As TypeOfSettlement_UpdateCompletedEventHandler
        
        Public Event GoodsQuota_UpdateCompleted As GoodsQuota_UpdateCompletedEventHandler
        
        Public Event GoodColor_UpdateCompleted As GoodColor_UpdateCompletedEventHandler
        
        Public Event GoodSize_UpdateCompleted As GoodSize_UpdateCompletedEventHandler
        
        ''' <summary>
        ''' The Manage and ManageV2 events are raised independently. A subscriber to one does not
        ''' hear completions of the other, so code that calls both versions must subscribe to both.
        ''' </summary>
        Public Event BelroroUser_ManageCompleted As BelroroUser_ManageCompletedEventHandler
        
        Public Event BelroroUser_ManageV2Completed As BelroroUser_ManageV2CompletedEventHandler
        
        Public Event BelroroUser_DeleteCompleted As BelroroUser_DeleteCompletedEventHandler
        
        Public Event Invoice_DownloadCompleted As Invoice_DownloadCompletedEventHandler
        
        Public Event PersonDocDetail_UpdateCompleted As PersonDocDetail_UpdateCompletedEventHandler
        
        Public Event PersonDocDetail_DeleteCompleted As PersonDocDetail_DeleteCompletedEventHandler
        
        Public Event Person_DeleteCompleted As Person_DeleteCompletedEventHandler
        
        Public Event Stock_DeleteCompleted As Stock_DeleteCompletedEventHandler
        
        Public Event Invoice_MarkAsReadCompleted As Invoice_MarkAsReadCompletedEventHandler
        
        Public Event Invoice_DeleteCompleted As Invoice_DeleteCompletedEventHandler
        
        Public Event PersonUpdateRemainCompleted As PersonUpdateRemainCompletedEventHandler
        
        Public Event StockUpdateRemainCompleted As StockUpdateRemainCompletedEventHandler
        
        Public Event PersonSaleHistoryCompleted As PersonSaleHistoryCompletedEventHandler
        
        ''' <summary>
        ''' A separate event exists for the validation call, so listeners for other operations are
        ''' unaffected by its outcome. A handler must be attached before the matching operation
        ''' completes, or that notification is missed.
        ''' </summary>
        Public Event DongleCode_ValidateCompleted As DongleCode_ValidateCompletedEventHandler
        
        Public Event InvoiceHistory_DeleteCompleted As InvoiceHistory_DeleteCompletedEventHandler
        
        Public Event StockPhoto_ManageCompleted As StockPhoto_ManageCompletedEventHandler
        
        Public Event Company_FeatureUpdateCompleted As Company_FeatureUpdateCompletedEventHandler
        
        Public Event InvoiceHistoryUpdateCompleted As InvoiceHistoryUpdateCompletedEventHandler
        
        Public Event Company_GetDataCompleted As Company_GetDataCompletedEventHandler
        
        Public Event Company_SetDataCompleted As Company_SetDataCompletedEventHandler
        
        Public Event BelroroUser_GetAllCompleted As BelroroUser_GetAllCompletedEventHandler
        
        Public Event BelroroUser_StatusCompleted As BelroroUser_StatusCompletedEventHandler
        
        Public Event BelroroUser_ChangePasswordCompleted As BelroroUser_ChangePasswordCompletedEventHandler
        
        Public Event BelroroUser_LastGPSTrackingCompleted As BelroroUser_LastGPSTrackingCompletedEventHandler
        
        Public Event Shop_ActivePersonsCompleted As Shop_ActivePersonsCompletedEventHandler
        
        Public Event SendNotificationCompleted As SendNotificationCompletedEventHandler
        
        Public Event Shop_SendNotificationCompleted As Shop_SendNotificationCompletedEventHandler
        
        Public Event ShopWareHouseCompleted As ShopWareHouseCompletedEventHandler
        
        Public Event TemporaryPerson_GetAllCompleted As TemporaryPerson_GetAllCompletedEventHandler
        
        Public Event TemporaryCodeMngDwn_UpdateCompleted As TemporaryCodeMngDwn_UpdateCompletedEventHandler
        
        Public Event TemporaryPerson_UpdateCompleted As TemporaryPerson_UpdateCompletedEventHandler
        
        Public Event TemporaryPerson_UpdateV2Completed As TemporaryPerson_UpdateV2CompletedEventHandler
        
        Public Event PersonCommercial_UpdateCompleted As PersonCommercial_UpdateCompletedEventHandler
        
        Public Event VisitScadule_UpdateCompleted As VisitScadule_UpdateCompletedEventHandler
        
        Public Event Zone_UpdateCompleted As Zone_UpdateCompletedEventHandler
        
        Public Event WareHouse_UpdateCompleted As WareHouse_UpdateCompletedEventHandler
        
        Public Event StockDetailRemain_UpdateCompleted As StockDetailRemain_UpdateCompletedEventHandler
        
        ''' <summary>
        ''' Retrieval-style operations such as the GetAll calls report through their own events, in
        ''' the same pattern as the update and delete operations. Handlers read the outcome from the
        ''' event arguments rather than from a return value.
        ''' </summary>
        Public Event GPSTracking_GetAllCompleted As GPSTracking_GetAllCompletedEventHandler
        
        Public Event Person_GetLatLangCompleted As Person_GetLatLangCompletedEventHandler
        
        Public Event GoodsGroup1PersonAccount_UpdateCompleted As GoodsGroup1PersonAccount_UpdateCompletedEventHandler
        
        Public Event GoodsGroup2PersonAccount_UpdateCompleted As GoodsGroup2PersonAccount_UpdateCompletedEventHandler
        
        Public Event Promotion_UpdateCompleted As Promotion_UpdateCompletedEventHandler
        
        Public Event VisitsCategory_UpdateCompleted As VisitsCategory_UpdateCompletedEventHandler
        
        Public Event Visits_GetAllCompleted As Visits_GetAllCompletedEventHandler
        
        Public Event Visits_GetAllV2Completed As Visits_GetAllV2CompletedEventHandler
        
        Public Event Visit_MarkAsReadCompleted As Visit_MarkAsReadCompletedEventHandler
        
        Public Event ShopUser_GetAllCompleted As ShopUser_GetAllCompletedEventHandler
        
        Public Event ShopInvoice_DownloadCompleted As ShopInvoice_DownloadCompletedEventHandler
        
        Public Event ShopUserData_UpdateCompleted As ShopUserData_UpdateCompletedEventHandler
        
        Public Event ShopUser_UpdateCompleted As ShopUser_UpdateCompletedEventHandler
        
        Public Event Shop_Invoice_ChangeStatusCompleted As Shop_Invoice_ChangeStatusCompletedEventHandler
        
        ''' <summary>
        ''' This is the last operation in the paired list; its callback is
        ''' OnlineShop_UpdateStockOperationCompleted. Any new operation needs both a field and an
        ''' event added in the same naming pattern to keep the pairing complete.
        ''' </summary>
        Public Event OnlineShop_UpdateStockCompleted As OnlineShop_UpdateStockCompletedEventHandler
        
    End Class
    
End Namespace
