' Declares the completion delegates used by an XML web service client's event-based asynchronous
' calls, each fixing the handler shape for one operation's Completed event. Some operations use
' the framework's AsyncCompletedEventArgs, which carries only Error, Cancelled and UserState,
' while the others use a dedicated args type named after the operation. Option Strict and Option
' Explicit make undeclared variables, late binding and implicit narrowing conversions compile
' errors throughout the file.
Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace VisitorAndroidService
    
    ''' <summary>
    ''' The handler gets the plain AsyncCompletedEventArgs, so success shows only as e.Error being
    ''' Nothing and e.Cancelled being False.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub BelroroUser_ChangePasswordCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    ''' <summary>
    ''' This uses its own DongleCode_ValidateCompletedEventArgs rather than the plain framework
    ''' type, so a handler written for the plain-args events cannot be attached here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub DongleCode_ValidateCompletedEventHandler(ByVal sender As Object, ByVal e As DongleCode_ValidateCompletedEventArgs)
    
    ''' <summary>
    ''' Invoice_MarkAsRead and Invoice_Delete share the plain args type, so one handler method can
    ''' serve both events. In that case e.UserState, as passed when the call was started, is how to
    ''' tell which call finished.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub Invoice_MarkAsReadCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub Invoice_DownloadCompletedEventHandler(ByVal sender As Object, ByVal e As Invoice_DownloadCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub Invoice_DeleteCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    ''' <summary>
    ''' Company_SetData uses the plain args while Company_GetData below has its own args type, so
    ''' handlers for the two cannot be swapped.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub Company_SetDataCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub Company_GetDataCompletedEventHandler(ByVal sender As Object, ByVal e As Company_GetDataCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub Company_FeatureUpdateCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GPSTracking_GetAllCompletedEventHandler(ByVal sender As Object, ByVal e As GPSTracking_GetAllCompletedEventArgs)
    
    ''' <summary>
    ''' InvoiceHistoryUpdate has no underscore, unlike InvoiceHistory_Delete; each name must stay
    ''' exactly as written to match its args type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub InvoiceHistoryUpdateCompletedEventHandler(ByVal sender As Object, ByVal e As InvoiceHistoryUpdateCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub InvoiceHistory_DeleteCompletedEventHandler(ByVal sender As Object, ByVal e As InvoiceHistory_DeleteCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub CodeMNGUP_UpdateCompletedEventHandler(ByVal sender As Object, ByVal e As CodeMNGUP_UpdateCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub CodeMNGDWN_UpdateCompletedEventHandler(ByVal sender As Object, ByVal e As CodeMNGDWN_UpdateCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GoodSize_UpdateCompletedEventHandler(ByVal sender As Object, ByVal e As GoodSize_UpdateCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GoodColor_UpdateCompletedEventHandler(ByVal sender As Object, ByVal e As GoodColor_UpdateCompletedEventArgs)
    
    ''' <summary>
    ''' The Group1 and Group2 handlers take different args types, so each group's update needs its
    ''' own handler.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GoodsGroup1PersonAccount_UpdateCompletedEventHandler(ByVal sender As Object, ByVal e As GoodsGroup1PersonAccount_UpdateCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GoodsGroup2PersonAccount_UpdateCompletedEventHandler(ByVal sender As Object, ByVal e As GoodsGroup2PersonAccount_UpdateCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GroupPolicys_UpdateCompletedEventHandler(ByVal sender As Object, ByVal e As GroupPolicys_UpdateCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GoodsQuota_UpdateCompletedEventHandler(ByVal sender As Object, ByVal e As GoodsQuota_UpdateCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GoodsCategory_UpdateCompletedEventHandler(ByVal sender As Object, ByVal e As GoodsCategory_UpdateCompletedEventArgs)
    
    ''' <summary>
    ''' Like the Update handlers above it, this takes an args type specific to its operation rather
    ''' than the plain framework type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GoodsCategoryPhoto_ManageCompletedEventHandler(ByVal sender As Object, ByVal e As GoodsCategoryPhoto_ManageCompletedEventArgs)
    
End Namespace
