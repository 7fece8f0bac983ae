Option Strict On
Option Explicit On

Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "15.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Partial Friend Module Resources
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCulture As Global.System.Globalization.CultureInfo
        
        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Belroro.net.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property _2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property _exit() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("exit", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property _Global() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_Global", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property _new() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("new", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property AAAA() As String
            Get
                Return ResourceManager.GetString("AAAA", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Abort() As String
            Get
                Return ResourceManager.GetString("Abort", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Acc_AccountNotFoundMSG() As String
            Get
                Return ResourceManager.GetString("Acc_AccountNotFoundMSG", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AccNoTitle() As String
            Get
                Return ResourceManager.GetString("AccNoTitle", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AccNoTitle1() As String
            Get
                Return ResourceManager.GetString("AccNoTitle1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AccountCodeColumnCaption() As String
            Get
                Return ResourceManager.GetString("AccountCodeColumnCaption", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AccountCodeTitle() As String
            Get
                Return ResourceManager.GetString("AccountCodeTitle", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AccountCreatedsuccesfully() As String
            Get
                Return ResourceManager.GetString("AccountCreatedsuccesfully", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AccountDeletedSuccesfuly() As String
            Get
                Return ResourceManager.GetString("AccountDeletedSuccesfuly", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AccountFormat() As String
            Get
                Return ResourceManager.GetString("AccountFormat", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AccountHasChildCantBeDeleted() As String
            Get
                Return ResourceManager.GetString("AccountHasChildCantBeDeleted", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AccountHasNotSavedYet_SaveToContinue() As String
            Get
                Return ResourceManager.GetString("AccountHasNotSavedYet_SaveToContinue", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AccountModifiedSuccesfully() As String
            Get
                Return ResourceManager.GetString("AccountModifiedSuccesfully", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AccOuntNotFoundException() As String
            Get
                Return ResourceManager.GetString("AccOuntNotFoundException", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AccountSysCanNotDeleteErr() As String
            Get
                Return ResourceManager.GetString("AccountSysCanNotDeleteErr", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AccountTitleColumnCaption() As String
            Get
                Return ResourceManager.GetString("AccountTitleColumnCaption", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AccountTitleTitle() As String
            Get
                Return ResourceManager.GetString("AccountTitleTitle", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AddAccountCap() As String
            Get
                Return ResourceManager.GetString("AddAccountCap", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AddBankFormCap() As String
            Get
                Return ResourceManager.GetString("AddBankFormCap", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AddBeforeRegisterSameInformationERR() As String
            Get
                Return ResourceManager.GetString("AddBeforeRegisterSameInformationERR", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AddBtn_Add() As String
            Get
                Return ResourceManager.GetString("AddBtn_Add", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AddBtn_Edit() As String
            Get
                Return ResourceManager.GetString("AddBtn_Edit", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AddContactForm_AddModeCaption() As String
            Get
                Return ResourceManager.GetString("AddContactForm_AddModeCaption", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AddContactForm_EditModeCaption() As String
            Get
                Return ResourceManager.GetString("AddContactForm_EditModeCaption", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AddContactForm_ReadModeCaption() As String
            Get
                Return ResourceManager.GetString("AddContactForm_ReadModeCaption", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AddHazinehCap() As String
            Get
                Return ResourceManager.GetString("AddHazinehCap", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AddKalaCap() As String
            Get
                Return ResourceManager.GetString("AddKalaCap", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AddPersonCap() As String
            Get
                Return ResourceManager.GetString("AddPersonCap", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AddPersonEnCap() As String
            Get
                Return ResourceManager.GetString("AddPersonEnCap", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property AddTableHS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("AddTableHS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property AddUserAndroidSuccessMSG() As String
            Get
                Return ResourceManager.GetString("AddUserAndroidSuccessMSG", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AddVisitorMoreThanRegisterERR() As String
            Get
                Return ResourceManager.GetString("AddVisitorMoreThanRegisterERR", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AdminGroup() As String
            Get
                Return ResourceManager.GetString("AdminGroup", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AdminUser() As String
            Get
                Return ResourceManager.GetString("AdminUser", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AdvanceFilterCap() As String
            Get
                Return ResourceManager.GetString("AdvanceFilterCap", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AllCheckPassMsg() As String
            Get
                Return ResourceManager.GetString("AllCheckPassMsg", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AllCheckPutInBankMsg() As String
            Get
                Return ResourceManager.GetString("AllCheckPutInBankMsg", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AllCheckPutInCashMsg() As String
            Get
                Return ResourceManager.GetString("AllCheckPutInCashMsg", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AllCheckUnPassMsg() As String
            Get
                Return ResourceManager.GetString("AllCheckUnPassMsg", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AllDocPrintWarning() As String
            Get
                Return ResourceManager.GetString("AllDocPrintWarning", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AllTXT() As String
            Get
                Return ResourceManager.GetString("AllTXT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AmountInTXT() As String
            Get
                Return ResourceManager.GetString("AmountInTXT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AmountIsNegativeWarning() As String
            Get
                Return ResourceManager.GetString("AmountIsNegativeWarning", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AmountIsZerroWarning() As String
            Get
                Return ResourceManager.GetString("AmountIsZerroWarning", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AmountOutTXT() As String
            Get
                Return ResourceManager.GetString("AmountOutTXT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AmountStatusIsNotCorrect() As String
            Get
                Return ResourceManager.GetString("AmountStatusIsNotCorrect", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AmountStatusIsRongMsg() As String
            Get
                Return ResourceManager.GetString("AmountStatusIsRongMsg", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Android_NotExistsAnyInvoiceOnServer() As String
            Get
                Return ResourceManager.GetString("Android_NotExistsAnyInvoiceOnServer", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Android_NotExistsAnyPersonLocationOnServer() As String
            Get
                Return ResourceManager.GetString("Android_NotExistsAnyPersonLocationOnServer", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Android_NotExistsAnyPersonOnServer() As String
            Get
                Return ResourceManager.GetString("Android_NotExistsAnyPersonOnServer", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Android_UserUpdateSuccefull() As String
            Get
                Return ResourceManager.GetString("Android_UserUpdateSuccefull", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AndroidGetInvoiceMSG() As String
            Get
                Return ResourceManager.GetString("AndroidGetInvoiceMSG", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AndroidGetPersonLocationMSG() As String
            Get
                Return ResourceManager.GetString("AndroidGetPersonLocationMSG", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AndroidGetPersonMSG() As String
            Get
                Return ResourceManager.GetString("AndroidGetPersonMSG", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AndroidGetVisitNoSuccessMSG() As String
            Get
                Return ResourceManager.GetString("AndroidGetVisitNoSuccessMSG", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AndroidInvoiceTxt() As String
            Get
                Return ResourceManager.GetString("AndroidInvoiceTxt", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AndroidNoSuccessVisit() As String
            Get
                Return ResourceManager.GetString("AndroidNoSuccessVisit", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AndroidPersonTxt() As String
            Get
                Return ResourceManager.GetString("AndroidPersonTxt", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AndroidSendDataErr() As String
            Get
                Return ResourceManager.GetString("AndroidSendDataErr", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AndroidSendErr() As String
            Get
                Return ResourceManager.GetString("AndroidSendErr", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AndroidUnActive() As String
            Get
                Return ResourceManager.GetString("AndroidUnActive", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AnotherInstanceStarting() As String
            Get
                Return ResourceManager.GetString("AnotherInstanceStarting", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property appearance() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("appearance", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property ApplicationName() As String
            Get
                Return ResourceManager.GetString("ApplicationName", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Arabic() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Arabic", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property ArchiveClearWarning() As String
            Get
                Return ResourceManager.GetString("ArchiveClearWarning", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ArchiveDetailWarningMSG() As String
            Get
                Return ResourceManager.GetString("ArchiveDetailWarningMSG", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ArchiveIsSuccessForNoOfRows() As String
            Get
                Return ResourceManager.GetString("ArchiveIsSuccessForNoOfRows", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ArchiveIsSuccessForNoOfRows1() As String
            Get
                Return ResourceManager.GetString("ArchiveIsSuccessForNoOfRows1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ArchiveNameRequest() As String
            Get
                Return ResourceManager.GetString("ArchiveNameRequest", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ArchiveNameStr() As String
            Get
                Return ResourceManager.GetString("ArchiveNameStr", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ArrangeSideBySideHS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ArrangeSideBySideHS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property AskForMermit() As String
            Get
                Return ResourceManager.GetString("AskForMermit", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AskForPersonCredit() As String
            Get
                Return ResourceManager.GetString("AskForPersonCredit", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AskRemoveContact() As String
            Get
                Return ResourceManager.GetString("AskRemoveContact", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AskRemoveDashboardLayout() As String
            Get
                Return ResourceManager.GetString("AskRemoveDashboardLayout", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AskRemoveLayout() As String
            Get
                Return ResourceManager.GetString("AskRemoveLayout", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AskRemovePrintLayout() As String
            Get
                Return ResourceManager.GetString("AskRemovePrintLayout", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AutoUpdateAskForCloseClientMsg() As String
            Get
                Return ResourceManager.GetString("AutoUpdateAskForCloseClientMsg", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AutoUpdateFirstUpdateServerErr() As String
            Get
                Return ResourceManager.GetString("AutoUpdateFirstUpdateServerErr", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AvarezInAccountCode() As String
            Get
                Return ResourceManager.GetString("AvarezInAccountCode", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AvarezOutAccountCode() As String
            Get
                Return ResourceManager.GetString("AvarezOutAccountCode", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AyaGroohHazfShavad() As String
            Get
                Return ResourceManager.GetString("AyaGroohHazfShavad", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AyaKarbarHazfShavad() As String
            Get
                Return ResourceManager.GetString("AyaKarbarHazfShavad", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BackFromBankBehesabCheckComment() As String
            Get
                Return ResourceManager.GetString("BackFromBankBehesabCheckComment", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Backup() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Backup", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property BackupDateTitle() As String
            Get
                Return ResourceManager.GetString("BackupDateTitle", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BackupDoneSuccess() As String
            Get
                Return ResourceManager.GetString("BackupDoneSuccess", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BackupDoneSuccess1() As String
            Get
                Return ResourceManager.GetString("BackupDoneSuccess1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BackupDuplicateFileName() As String
            Get
                Return ResourceManager.GetString("BackupDuplicateFileName", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BackupFileExtention() As String
            Get
                Return ResourceManager.GetString("BackupFileExtention", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BackupInProgress() As String
            Get
                Return ResourceManager.GetString("BackupInProgress", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BackupNameTitle() As String
            Get
                Return ResourceManager.GetString("BackupNameTitle", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BackupStarted() As String
            Get
                Return ResourceManager.GetString("BackupStarted", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BackupTimeTitle() As String
            Get
                Return ResourceManager.GetString("BackupTimeTitle", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property bank() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bank", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property bank_512() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bank-512", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property bank_5121() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bank-5121", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property bank1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bank1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property bank12() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bank12", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property BankAccNoTitle() As String
            Get
                Return ResourceManager.GetString("BankAccNoTitle", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BankAccountFormat() As String
            Get
                Return ResourceManager.GetString("BankAccountFormat", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BankAccountPropertyViewAccountCode() As String
            Get
                Return ResourceManager.GetString("BankAccountPropertyViewAccountCode", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BankAccountPropertyViewAccountNo() As String
            Get
                Return ResourceManager.GetString("BankAccountPropertyViewAccountNo", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BankAccountPropertyViewManager() As String
            Get
                Return ResourceManager.GetString("BankAccountPropertyViewManager", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BankAccountPropertyViewRemain() As String
            Get
                Return ResourceManager.GetString("BankAccountPropertyViewRemain", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BankAccountPropertyViewTitle() As String
            Get
                Return ResourceManager.GetString("BankAccountPropertyViewTitle", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BankDocrowIsposBeforeAlarm() As String
            Get
                Return ResourceManager.GetString("BankDocrowIsposBeforeAlarm", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property bankico() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bankico", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property BankName() As String
            Get
                Return ResourceManager.GetString("BankName", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BankNameTitlte() As String
            Get
                Return ResourceManager.GetString("BankNameTitlte", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BankNameTitlte1() As String
            Get
                Return ResourceManager.GetString("BankNameTitlte1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BankNameTitlte2() As String
            Get
                Return ResourceManager.GetString("BankNameTitlte2", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BankNotFoundException() As String
            Get
                Return ResourceManager.GetString("BankNotFoundException", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BankRemainTitle() As String
            Get
                Return ResourceManager.GetString("BankRemainTitle", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BankRowNotFound() As String
            Get
                Return ResourceManager.GetString("BankRowNotFound", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BankRowTostringFormat() As String
            Get
                Return ResourceManager.GetString("BankRowTostringFormat", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Bedehkar() As String
            Get
                Return ResourceManager.GetString("Bedehkar", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BedehkaranListFilterDisplay() As String
            Get
                Return ResourceManager.GetString("BedehkaranListFilterDisplay", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BedehkaranTxt() As String
            Get
                Return ResourceManager.GetString("BedehkaranTxt", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Bedehkary() As String
            Get
                Return ResourceManager.GetString("Bedehkary", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BehesabCheckComment() As String
            Get
                Return ResourceManager.GetString("BehesabCheckComment", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Bestankar() As String
            Get
                Return ResourceManager.GetString("Bestankar", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BestankaranListFilterDisplay() As String
            Get
                Return ResourceManager.GetString("BestankaranListFilterDisplay", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BestankaranTxt() As String
            Get
                Return ResourceManager.GetString("BestankaranTxt", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Bestankary() As String
            Get
                Return ResourceManager.GetString("Bestankary", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BICenter() As String
            Get
                Return ResourceManager.GetString("BICenter", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BirthDaySmsDefualtTXT() As String
            Get
                Return ResourceManager.GetString("BirthDaySmsDefualtTXT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BIStrech() As String
            Get
                Return ResourceManager.GetString("BIStrech", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BITile() As String
            Get
                Return ResourceManager.GetString("BITile", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BIZoom() As String
            Get
                Return ResourceManager.GetString("BIZoom", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Book_StackOfReportsHS1p() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Book_StackOfReportsHS1p", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property BranchContactDeleteMSG() As String
            Get
                Return ResourceManager.GetString("BranchContactDeleteMSG", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BuyInvoiceDocRowToString() As String
            Get
                Return ResourceManager.GetString("BuyInvoiceDocRowToString", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Cancel() As String
            Get
                Return ResourceManager.GetString("Cancel", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cancel1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cancel1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property CanNotAddNullRows() As String
            Get
                Return ResourceManager.GetString("CanNotAddNullRows", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CanNotInsertInvoiceSerialaAndTransferSerialErr() As String
            Get
                Return ResourceManager.GetString("CanNotInsertInvoiceSerialaAndTransferSerialErr", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CapBackupForm() As String
            Get
                Return ResourceManager.GetString("CapBackupForm", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CapRestoreForm() As String
            Get
                Return ResourceManager.GetString("CapRestoreForm", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CardInsertMSG() As String
            Get
                Return ResourceManager.GetString("CardInsertMSG", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CardNoIsDuplicate() As String
            Get
                Return ResourceManager.GetString("CardNoIsDuplicate", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CardReadError() As String
            Get
                Return ResourceManager.GetString("CardReadError", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CardTakhfifCancelOperation() As String
            Get
                Return ResourceManager.GetString("CardTakhfifCancelOperation", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CardTakhfifError() As String
            Get
                Return ResourceManager.GetString("CardTakhfifError", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CardTakhfifNotLicense() As String
            Get
                Return ResourceManager.GetString("CardTakhfifNotLicense", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CardTakhfifPassError() As String
            Get
                Return ResourceManager.GetString("CardTakhfifPassError", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CardTakhfifPassNotCorrect() As String
            Get
                Return ResourceManager.GetString("CardTakhfifPassNotCorrect", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CardTakhfifRemainErr() As String
            Get
                Return ResourceManager.GetString("CardTakhfifRemainErr", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CardThakfifInsertPass() As String
            Get
                Return ResourceManager.GetString("CardThakfifInsertPass", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property CascadeWindowsHS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("CascadeWindowsHS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property CashAccountTitle() As String
            Get
                Return ResourceManager.GetString("CashAccountTitle", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CashInListFilterDisplay() As String
            Get
                Return ResourceManager.GetString("CashInListFilterDisplay", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CategoryImageSizaErr() As String
            Get
                Return ResourceManager.GetString("CategoryImageSizaErr", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CategoryLevelErr() As String
            Get
                Return ResourceManager.GetString("CategoryLevelErr", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ChangePriceRegardToChangingSellPriceNoMSG() As String
            Get
                Return ResourceManager.GetString("ChangePriceRegardToChangingSellPriceNoMSG", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ChangingNoOfSrialNoGridRowsWarning() As String
            Get
                Return ResourceManager.GetString("ChangingNoOfSrialNoGridRowsWarning", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ChartLayoutChangeToNewLayoutIdMsg() As String
            Get
                Return ResourceManager.GetString("ChartLayoutChangeToNewLayoutIdMsg", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ChechInStatus1Receive() As String
            Get
                Return ResourceManager.GetString("ChechInStatus1Receive", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ChechInStatus2KharjCheck() As String
            Get
                Return ResourceManager.GetString("ChechInStatus2KharjCheck", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ChechInStatus3InBank() As String
            Get
                Return ResourceManager.GetString("ChechInStatus3InBank", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ChechInStatus4Pass() As String
            Get
                Return ResourceManager.GetString("ChechInStatus4Pass", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ChechInStatus5NotPass() As String
            Get
                Return ResourceManager.GetString("ChechInStatus5NotPass", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ChechInStatus6ReturnKharjCheck() As String
            Get
                Return ResourceManager.GetString("ChechInStatus6ReturnKharjCheck", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ChechInStatus7ReturnToOwner() As String
            Get
                Return ResourceManager.GetString("ChechInStatus7ReturnToOwner", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ChechInStatus8Delete() As String
            Get
                Return ResourceManager.GetString("ChechInStatus8Delete", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CheckBelongToNotFilledWAR() As String
            Get
                Return ResourceManager.GetString("CheckBelongToNotFilledWAR", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CheckBoxNotSelectedTitle() As String
            Get
                Return ResourceManager.GetString("CheckBoxNotSelectedTitle", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CheckBoxSelectedTitle() As String
            Get
                Return ResourceManager.GetString("CheckBoxSelectedTitle", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CheckHasAnotherBankWarning() As String
            Get
                Return ResourceManager.GetString("CheckHasAnotherBankWarning", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CheckHasBeenUsedBefor() As String
            Get
                Return ResourceManager.GetString("CheckHasBeenUsedBefor", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CheckIn_BehesabCheckCanNotDeleteErr() As String
            Get
                Return ResourceManager.GetString("CheckIn_BehesabCheckCanNotDeleteErr", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CheckInAccountDetail() As String
            Get
                Return ResourceManager.GetString("CheckInAccountDetail", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CheckInAccountTitle() As String
            Get
                Return ResourceManager.GetString("CheckInAccountTitle", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CheckInAutoComment() As String
            Get
                Return ResourceManager.GetString("CheckInAutoComment", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CheckInBankFilterDisplay() As String
            Get
                Return ResourceManager.GetString("CheckInBankFilterDisplay", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CheckInBeHesabDate() As String
            Get
                Return ResourceManager.GetString("CheckInBeHesabDate", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CheckInListFilterDisplay() As String
            Get
                Return ResourceManager.GetString("CheckInListFilterDisplay", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CheckInOutAutoComment() As String
            Get
                Return ResourceManager.GetString("CheckInOutAutoComment", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CheckInOutBackAutoComment() As String
            Get
                Return ResourceManager.GetString("CheckInOutBackAutoComment", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CheckInOutBackErr() As String
            Get
                Return ResourceManager.GetString("CheckInOutBackErr", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CheckInOutBackMsg() As String
            Get
                Return ResourceManager.GetString("CheckInOutBackMsg", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CheckInOutBackToOwner() As String
            Get
                Return ResourceManager.GetString("CheckInOutBackToOwner", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CheckInOutHasReturnDocAndCanNotUpdate() As String
            Get
                Return ResourceManager.GetString("CheckInOutHasReturnDocAndCanNotUpdate", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CheckInPassDate() As String
            Get
                Return ResourceManager.GetString("CheckInPassDate", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CheckInPropertyViewAccNo() As String
            Get
                Return ResourceManager.GetString("CheckInPropertyViewAccNo", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CheckInPropertyViewAmmount() As String
            Get
                Return ResourceManager.GetString("CheckInPropertyViewAmmount", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
