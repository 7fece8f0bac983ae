Option Strict Off
Option Explicit On

Namespace VisitorAndroidService

    ''' <summary>
    ''' Each delegate here is the handler type for the completion event of one service operation,
    ''' using the usual sender and event-args pair; the args type carries the operation's name, so
    ''' each handler receives the outcome of that one operation only.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub Policys_UpdateCompletedEventHandler(ByVal sender As Object, ByVal e As Policys_UpdateCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub Users_UpdateCompletedEventHandler(ByVal sender As Object, ByVal e As Users_UpdateCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub stockGroup1_UpdateCompletedEventHandler(ByVal sender As Object, ByVal e As stockGroup1_UpdateCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub stockGroup2_UpdateCompletedEventHandler(ByVal sender As Object, ByVal e As stockGroup2_UpdateCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub stockGroup3_UpdateCompletedEventHandler(ByVal sender As Object, ByVal e As stockGroup3_UpdateCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub Stock_UpdateCompletedEventHandler(ByVal sender As Object, ByVal e As Stock_UpdateCompletedEventArgs)

    ''' <summary>
    ''' Stock_Update and Stock_UpdateV2 each have their own handler type and args type, as do the
    ''' three WithoutDelete operations below, so each event needs a handler whose parameter matches
    ''' its own args type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub Stock_UpdateV2CompletedEventHandler(ByVal sender As Object, ByVal e As Stock_UpdateV2CompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub Stock_Update_WithoutDeleteV3CompletedEventHandler(ByVal sender As Object, ByVal e As Stock_Update_WithoutDeleteV3CompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub Stock_Update_WithoutDeleteCompletedEventHandler(ByVal sender As Object, ByVal e As Stock_Update_WithoutDeleteCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub Stock_Update_WithoutDeleteV2CompletedEventHandler(ByVal sender As Object, ByVal e As Stock_Update_WithoutDeleteV2CompletedEventArgs)

    ''' <summary>
    ''' The _Async is part of the operation's name here, not the suffix of an asynchronous call;
    ''' this handler type is for the completion of that operation like any other in this file.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub Stock_Update_AsyncCompletedEventHandler(ByVal sender As Object, ByVal e As Stock_Update_AsyncCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub Stock_AddOneCompletedEventHandler(ByVal sender As Object, ByVal e As Stock_AddOneCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub Stock_AddOneV2CompletedEventHandler(ByVal sender As Object, ByVal e As Stock_AddOneV2CompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub PersonGroup1_UpdateCompletedEventHandler(ByVal sender As Object, ByVal e As PersonGroup1_UpdateCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub PersonGroup2_UpdateCompletedEventHandler(ByVal sender As Object, ByVal e As PersonGroup2_UpdateCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub Person_UpdateCompletedEventHandler(ByVal sender As Object, ByVal e As Person_UpdateCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub Person_Update_WithoutDeleteCompletedEventHandler(ByVal sender As Object, ByVal e As Person_Update_WithoutDeleteCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub Person_Update_WithoutDeleteV2CompletedEventHandler(ByVal sender As Object, ByVal e As Person_Update_WithoutDeleteV2CompletedEventArgs)

    ''' <summary>
    ''' As with Stock_Update_Async, the _Async in Person_Update_Async belongs to the operation name,
    ''' and the handler name simply adds Completed after it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub Person_Update_AsyncCompletedEventHandler(ByVal sender As Object, ByVal e As Person_Update_AsyncCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub TypeOfSettlement_UpdateCompletedEventHandler(ByVal sender As Object, ByVal e As TypeOfSettlement_UpdateCompletedEventArgs)

    ''' <summary>
    ''' BelroroUser_Manage and BelroroUser_ManageV2 get separate handler types, so code that reacts
    ''' to one does not automatically react to the other.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub BelroroUser_ManageCompletedEventHandler(ByVal sender As Object, ByVal e As BelroroUser_ManageCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub BelroroUser_ManageV2CompletedEventHandler(ByVal sender As Object, ByVal e As BelroroUser_ManageV2CompletedEventArgs)

    ''' <summary>
    ''' The args here are plain AsyncCompletedEventArgs, which carry only Error, Cancelled and
    ''' UserState; there is no result to read, so a handler can only learn whether the delete
    ''' failed, by checking Error.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub BelroroUser_DeleteCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    ''' <summary>
    ''' PersonDocDetail_Update and PersonDocDetail_Delete have separate handler types, so an update
    ''' and a delete of the same detail row report their outcome through different events.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub PersonDocDetail_UpdateCompletedEventHandler(ByVal sender As Object, ByVal e As PersonDocDetail_UpdateCompletedEventArgs)

    ''' <summary>
    ''' The delete takes a PersonDocDetail, whose SysCode and Fk_AccountSyscode are left out of the
    ''' request unless their Specified flags are True; a successful completion therefore does not
    ''' show that either value was actually sent.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub PersonDocDetail_DeleteCompletedEventHandler(ByVal sender As Object, ByVal e As PersonDocDetail_DeleteCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub Person_DeleteCompletedEventHandler(ByVal sender As Object, ByVal e As Person_DeleteCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub Stock_DeleteCompletedEventHandler(ByVal sender As Object, ByVal e As Stock_DeleteCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub PersonUpdateRemainCompletedEventHandler(ByVal sender As Object, ByVal e As PersonUpdateRemainCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub StockUpdateRemainCompletedEventHandler(ByVal sender As Object, ByVal e As StockUpdateRemainCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub PersonSaleHistoryCompletedEventHandler(ByVal sender As Object, ByVal e As PersonSaleHistoryCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub StockPhoto_ManageCompletedEventHandler(ByVal sender As Object, ByVal e As StockPhoto_ManageCompletedEventArgs)

    ''' <summary>
    ''' GetUserAndroid calls BelroroUser_GetAll synchronously and binds its result straight to
    ''' MainGrid.DataSource; a handler that does this binding instead must do it on the UI thread if
    ''' it runs off that thread.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub BelroroUser_GetAllCompletedEventHandler(ByVal sender As Object, ByVal e As BelroroUser_GetAllCompletedEventArgs)

    ''' <summary>
    ''' Like BelroroUser_Delete, BelroroUser_Status completes with plain AsyncCompletedEventArgs, so
    ''' only Error, Cancelled and UserState are available to the handler.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub BelroroUser_StatusCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub BelroroUser_LastGPSTrackingCompletedEventHandler(ByVal sender As Object, ByVal e As BelroroUser_LastGPSTrackingCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub Shop_ActivePersonsCompletedEventHandler(ByVal sender As Object, ByVal e As Shop_ActivePersonsCompletedEventArgs)

    ''' <summary>
    ''' SendNotification also completes with plain AsyncCompletedEventArgs, so a handler can tell
    ''' only whether sending failed, not what was delivered.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub SendNotificationCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    ''' <summary>
    ''' Shop_SendNotification has the same plain-args shape as SendNotification, with its own
    ''' handler type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub Shop_SendNotificationCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub ShopWareHouseCompletedEventHandler(ByVal sender As Object, ByVal e As ShopWareHouseCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub TemporaryPerson_GetAllCompletedEventHandler(ByVal sender As Object, ByVal e As TemporaryPerson_GetAllCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub TemporaryCodeMngDwn_UpdateCompletedEventHandler(ByVal sender As Object, ByVal e As TemporaryCodeMngDwn_UpdateCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub TemporaryPerson_UpdateCompletedEventHandler(ByVal sender As Object, ByVal e As TemporaryPerson_UpdateCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub TemporaryPerson_UpdateV2CompletedEventHandler(ByVal sender As Object, ByVal e As TemporaryPerson_UpdateV2CompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub PersonCommercial_UpdateCompletedEventHandler(ByVal sender As Object, ByVal e As PersonCommercial_UpdateCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub VisitScadule_UpdateCompletedEventHandler(ByVal sender As Object, ByVal e As VisitScadule_UpdateCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub Zone_UpdateCompletedEventHandler(ByVal sender As Object, ByVal e As Zone_UpdateCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub WareHouse_UpdateCompletedEventHandler(ByVal sender As Object, ByVal e As WareHouse_UpdateCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub StockDetailRemain_UpdateCompletedEventHandler(ByVal sender As Object, ByVal e As StockDetailRemain_UpdateCompletedEventArgs)

    ''' <summary>
    ''' The settings form calls Person_GetLatLang synchronously from timer threads and saves each
    ''' returned point in a loop; code that moves this work into a handler of this type must save
    ''' the points there, since the call itself then returns before any data arrives.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub Person_GetLatLangCompletedEventHandler(ByVal sender As Object, ByVal e As Person_GetLatLangCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub Promotion_UpdateCompletedEventHandler(ByVal sender As Object, ByVal e As Promotion_UpdateCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub VisitsCategory_UpdateCompletedEventHandler(ByVal sender As Object, ByVal e As VisitsCategory_UpdateCompletedEventArgs)

    ''' <summary>
    ''' Visits_GetAll and Visits_GetAllV2 have separate args types; SaveNoSuccessVisit uses the
    ''' synchronous V2 call and reads AccountSysCode and Visits_ID from each item it returns.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub Visits_GetAllCompletedEventHandler(ByVal sender As Object, ByVal e As Visits_GetAllCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub Visits_GetAllV2CompletedEventHandler(ByVal sender As Object, ByVal e As Visits_GetAllV2CompletedEventArgs)

    ''' <summary>
    ''' Visit_MarkAsRead completes with plain AsyncCompletedEventArgs. SaveNoSuccessVisit calls it
    ''' synchronously and counts a visit only when the call returns without throwing; on the
    ''' asynchronous path that failure would appear in Error here, so the counting would have to
    ''' move into the handler.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub Visit_MarkAsReadCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub ShopUser_GetAllCompletedEventHandler(ByVal sender As Object, ByVal e As ShopUser_GetAllCompletedEventArgs)

    ''' <summary>
    ''' GetShopInvoice calls ShopInvoice_Download synchronously and reads invoice headers from the
    ''' first table and body rows from the second; a handler working from this event must keep that
    ''' same table order.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub ShopInvoice_DownloadCompletedEventHandler(ByVal sender As Object, ByVal e As ShopInvoice_DownloadCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub ShopUserData_UpdateCompletedEventHandler(ByVal sender As Object, ByVal e As ShopUserData_UpdateCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub ShopUser_UpdateCompletedEventHandler(ByVal sender As Object, ByVal e As ShopUser_UpdateCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub Shop_Invoice_ChangeStatusCompletedEventHandler(ByVal sender As Object, ByVal e As Shop_Invoice_ChangeStatusCompletedEventArgs)

    ''' <summary>
    ''' Every handler type here receives sender as Object, so a handler that needs the calling
    ''' service client must cast sender itself.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub OnlineShop_UpdateStockCompletedEventHandler(ByVal sender As Object, ByVal e As OnlineShop_UpdateStockCompletedEventArgs)

End Namespace
