' Declares the completion callbacks for an XML web service client built on System.Web.Services,
' one delegate per remote operation, plus the UsersScope enumeration that travels in that
' service's SOAP messages. In the event-based asynchronous pattern, starting an operation
' asynchronously returns at once. When the reply arrives, the client raises a Completed event
' whose handler must match the corresponding delegate here, receiving the raising object as sender
' and an operation-specific args object. The delegates hold no state of their own; they only fix
' the handler shape for each event.
Imports System.Xml.Serialization

Namespace UserOfSMS
    
    ''' <summary>
    ''' This is the first of a set that all follow one shape: sender is the raising object and e is
    ''' an args type specific to the operation. A handler written for one event therefore cannot be
    ''' attached to another, even when the operations look alike.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub ActivateUserCompletedEventHandler(ByVal sender As Object, ByVal e As ActivateUserCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub AddNewUserCompletedEventHandler(ByVal sender As Object, ByVal e As AddNewUserCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub DeActivateUserCompletedEventHandler(ByVal sender As Object, ByVal e As DeActivateUserCompletedEventArgs)
    
    ''' <summary>
    ''' DeleteContactCustomerClub and DeleteContactFromCustomerClub are separate operations with
    ''' separate args types, so each needs its own handler, and attaching the wrong one fails to
    ''' compile.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub DeleteContactCustomerClubCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteContactCustomerClubCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub DeleteContactFromCustomerClubCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteContactFromCustomerClubCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub EditUserCompletedEventHandler(ByVal sender As Object, ByVal e As EditUserCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub ExistMobileInCustomerClubCompletedEventHandler(ByVal sender As Object, ByVal e As ExistMobileInCustomerClubCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub GetAllCitiesOfAProvinceCompletedEventHandler(ByVal sender As Object, ByVal e As GetAllCitiesOfAProvinceCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub GetAllFamiliarityMethodsCompletedEventHandler(ByVal sender As Object, ByVal e As GetAllFamiliarityMethodsCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub GetAllProvincesCompletedEventHandler(ByVal sender As Object, ByVal e As GetAllProvincesCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub GetCodeReaderCorrectReplyItemCompletedEventHandler(ByVal sender As Object, ByVal e As GetCodeReaderCorrectReplyItemCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub GetCreditArticlesCompletedEventHandler(ByVal sender As Object, ByVal e As GetCreditArticlesCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub GetCustomerClubCategoriesCompletedEventHandler(ByVal sender As Object, ByVal e As GetCustomerClubCategoriesCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub GetCustomerClubContactsCompletedEventHandler(ByVal sender As Object, ByVal e As GetCustomerClubContactsCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub GetSmsTariffDetailsCompletedEventHandler(ByVal sender As Object, ByVal e As GetSmsTariffDetailsCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub GetSmsTariffsOfAUserCategoryCompletedEventHandler(ByVal sender As Object, ByVal e As GetSmsTariffsOfAUserCategoryCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub GetUserCategoriesCompletedEventHandler(ByVal sender As Object, ByVal e As GetUserCategoriesCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub GetUserDetailsCompletedEventHandler(ByVal sender As Object, ByVal e As GetUserDetailsCompletedEventArgs)
    
    ''' <summary>
    ''' The handler receives the outcome only through e. Because the event fires after the
    ''' asynchronous call has already returned to its caller, any code that needs the looked-up ID
    ''' must run inside or after this handler.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub GetUserIDByUserNameAndPasswordCompletedEventHandler(ByVal sender As Object, ByVal e As GetUserIDByUserNameAndPasswordCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub GetUsersActiveSmsTariffDetailsCompletedEventHandler(ByVal sender As Object, ByVal e As GetUsersActiveSmsTariffDetailsCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub IncreaseUserCreditAndFixSmsTariffCompletedEventHandler(ByVal sender As Object, ByVal e As IncreaseUserCreditAndFixSmsTariffCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub IncreaseUserCreditCompletedEventHandler(ByVal sender As Object, ByVal e As IncreaseUserCreditCompletedEventArgs)
    
    ''' <summary>
    ''' InserNewContactCustomerClub and InsertNewContactCustomerClub are distinct delegates bound to
    ''' distinct operations. The spelling of each name must be kept as it stands, since each matches
    ''' its own args type in the signature.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub InserNewContactCustomerClubCompletedEventHandler(ByVal sender As Object, ByVal e As InserNewContactCustomerClubCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub InsertNewContactCustomerClubCompletedEventHandler(ByVal sender As Object, ByVal e As InsertNewContactCustomerClubCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub InsertNewCustomerClubContactToCategoryIdCompletedEventHandler(ByVal sender As Object, ByVal e As InsertNewCustomerClubContactToCategoryIdCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub LogginCustomerClubCompletedEventHandler(ByVal sender As Object, ByVal e As LogginCustomerClubCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub SearchUsersCompletedEventHandler(ByVal sender As Object, ByVal e As SearchUsersCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub SendForgottenPasswordCompletedEventHandler(ByVal sender As Object, ByVal e As SendForgottenPasswordCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub SignUpCompletedEventHandler(ByVal sender As Object, ByVal e As SignUpCompletedEventArgs)
    
    ''' <summary>
    ''' SignUp has three further variants, each with its own handler type. Code that listens for
    ''' sign-up completion must subscribe to the event of the variant it actually calls.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub SignUpFromElecomp2016CompletedEventHandler(ByVal sender As Object, ByVal e As SignUpFromElecomp2016CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub SignUpFromMessageBankCompletedEventHandler(ByVal sender As Object, ByVal e As SignUpFromMessageBankCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub SignUpFromNewSMSirCompletedEventHandler(ByVal sender As Object, ByVal e As SignUpFromNewSMSirCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub UpdateCustomerClubContactCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateCustomerClubContactCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub UpdateCustomerClubInfoWithMobileNoCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateCustomerClubInfoWithMobileNoCompletedEventArgs)
    
    ''' <summary>
    ''' XmlSerializer serializes this under the namespace given in XmlType, and it writes enum
    ''' values by member name, not by number. Renaming a member therefore changes the text sent to
    ''' the service even though the numbers stay the same.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Enum UsersScope As Integer
        
        ''' <summary>
        ''' The explicit numbers 0 to 3 matter only in-process, for example when casting an Integer
        ''' to UsersScope. A cast from a value outside 0 to 3 still compiles but yields an unnamed
        ''' value, which XmlSerializer refuses to write.
        ''' </summary>
        AllMyDirectSubUsers = 0
        
        ExpiredUsers = 1
        
        ExpiringUsers = 2
        
        ''' <summary>
        ''' This is the last defined member. Any added member has to be known by the same name to
        ''' the service, or a request carrying it cannot be read there.
        ''' </summary>
        AllSystemUsers = 3
    End Enum
    
End Namespace
