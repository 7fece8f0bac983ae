' Holds the program's settings as shared fields grouped in nested classes, and moves them between
' those fields and the settings store through SqlGetSetting and SqlSaveSetting. LoadUserSetting
' and LoadCommonSetting read each field under a dotted key with a fallback value. SaveUserSetting
' and SaveCommonSetting write the values back under largely the same keys. Enum choices, numbers
' and colors travel as numeric text and are converted back on load. Each of the four methods
' raises UserSettingChaged or CommonSettingChanged as its final step, so listeners only ever see a
' finished set of values, and LoadUserSetting needs AppVar.CurrentUser set because GetLimitedDay
' keys off the user's group.
Imports PelvaVel.MySetting

Public Class ProgramSetting
    ''' <summary>
    ''' The group name the Interface.ProgSetting.* setting keys carry.
    ''' </summary>
    Private Const ProgSetting As String = "ProgSetting"
#Region "Events"
    ''' <summary>
    ''' Shared event raised last by LoadUserSetting and SaveUserSetting; a handler added with
    ''' AddHandler stays referenced by this class until RemoveHandler, so a subscribing form keeps
    ''' itself alive unless it detaches when it closes.
    ''' </summary>
    Public Shared Event UserSettingChaged()
    ''' <summary>
    ''' Shared event raised last by LoadCommonSetting and SaveCommonSetting, independently of
    ''' UserSettingChaged, so a listener that needs both kinds of change must subscribe to both.
    ''' </summary>
    Public Shared Event CommonSettingChanged()
#End Region

    ''' <summary>
    ''' Invoice-entry options; most are read in LoadUserSetting, while document numbering, automatic
    ''' posting and scheduled-pay-date flags are read in LoadCommonSetting.
    ''' </summary>
    Public Class Invoice
        ''' <summary>
        ''' Values are explicit and persisted as numbers under
        ''' "Program.Invoice.SelectPersonCheckOPt"; a missing value falls back to PersonName, stored
        ''' as 1.
        ''' </summary>
        Public Enum SelectPersonOPT
            AccountCode = 0
            PersonName = 1
            Code = 2
        End Enum

        ''' <summary>
        ''' Members take implicit values 0, 1 and 2 in declaration order and are persisted as those
        ''' numbers, so inserting or reordering members changes the meaning of choices already
        ''' saved.
        ''' </summary>
        Public Enum SelectPosOPT
            AsanPardakht
            SamanKish
            BehPardakht
        End Enum

        ''' <summary>
        ''' Persisted as its number under "Program.Invoice.GoodsRemainCheckOPT", with TotalRemain
        ''' (0) as the fallback.
        ''' </summary>
        Public Enum GoodsRemainOPT
            TotalRemain
            DetailRemain
        End Enum

        ''' <summary>
        ''' Example: Tarazoo has the implicit value 2; CStr on an enum gives that number, so
        ''' SaveUserSetting writes "2" and LoadUserSetting's CInt and CType turn it back into
        ''' Tarazoo. The stored value is only read when the lock reports the Tarazoo feature.
        ''' </summary>
        Public Enum BacodeDetection
            Auto
            Kala
            Tarazoo
            ColorSize
        End Enum

        ''' <summary>
        ''' Read from storage with CodeSystem as fallback when the Tarazoo feature is present;
        ''' otherwise LoadUserSetting forces Barcode.
        ''' </summary>
        Public Enum TarazooCodeType
            CodeSystem
            Barcode
        End Enum

        Public Shared BarcodeNextRow As Boolean
        Public Shared InventoryCheck As Boolean
        Public Shared SndUnitDefault As Boolean
        ''' <summary>
        ''' Read with 1 as the fallback under the "Style.Invoice.DefaultQuantity" key.
        ''' </summary>
        Public Shared DefaultQuantity As Integer
        Public Shared CustomerComNo As Integer
        Public Shared AutoPutFactorInNaghdiInvoice As Boolean
        Public Shared AutoPutFactorInBankInvoice As Boolean
        Public Shared SendSmsPersonInvoice As Boolean
        Public Shared CreatetScdPayDateSaleInvoice As Boolean
        Public Shared CreatetScdPayDateHavalehInvoice As Boolean
        Public Shared CreatetScdPayDateMarjoBeInvoice As Boolean
        Public Shared CheckDuplicateInFactor As Boolean
        Public Shared UseComboForGoodsPartNo As Boolean
        Public Shared ShowAddCustomerBtn As Boolean
        Public Shared PromotionGoodsAutoInsert As Boolean
        Public Shared SavePersonAccount As Boolean
        Public Shared ShowInvoiceBenefit As Boolean
        ''' <summary>
        ''' This and FollowEndDay are read in Software scope with 0 as fallback.
        ''' </summary>
        Public Shared SaresidEndDay As Integer
        Public Shared FollowEndDay As Integer
        Public Shared BarcodeMode As BacodeDetection
        Public Shared TarazooBarcodeCodeType As TarazooCodeType
        Public Shared GoodsRemainCheckOPT As GoodsRemainOPT
        Public Shared SelectPersonCheckOPt As SelectPersonOPT
        Public Shared SelectPosCheckOPt As SelectPosOPT
        ''' <summary>
        ''' A DevExpress PopupFilterMode kept in storage as its numeric value, falling back to
        ''' StartsWith.
        ''' </summary>
        Public Shared GoodsSearchMode As DevExpress.XtraEditors.PopupFilterMode
        ''' <summary>
        ''' Address and port are kept as text, never parsed here; the port falls back to "17000".
        ''' </summary>
        Public Shared PosIP As String
        Public Shared PosPort As String
        Public Shared PosRatio As Double
        Public Shared PosBankCode As Integer

        Public Shared AutoSelectVisitor1 As Boolean
        Public Shared AutoSelectVisitor2 As Boolean
        Public Shared StayVisitor1AfterSave As Boolean
        Public Shared StayVisitor2AfterSave As Boolean
        Public Shared NotSelectVisitor1Error As Boolean
        Public Shared NotSelectVisitor2Error As Boolean
        Public Shared ShowBank1ButtonCHK As Boolean
        Public Shared ShowBank2ButtonCHK As Boolean
        ''' <summary>
        ''' Bank account codes are read with the string "0" as fallback and converted with CInt, so
        ''' stored text that is not a whole number makes the load throw.
        ''' </summary>
        Public Shared FirstBankAccountCode As Integer
        Public Shared SecondBankAccountCode As Integer
        ''' <summary>
        ''' Stored under "Program.WareHouseDefaultCode" in User scope, beside the Style.Invoice keys
        ''' of the other fields.
        ''' </summary>
        Public Shared WareHouseDefaultCode As Integer
        Public Shared GroupPriceDefaultCode As Integer
        Public Shared FirstBankTitle As String
        Public Shared SecondBankTitle As String
        Public Shared FirstBankGetFollowNoChk As Boolean
        Public Shared SecondBankGetFollowNoChk As Boolean
        ''' <summary>
        ''' Not read under a key of its own: GetLimitedDay fills it from the second part of the user
        ''' group's semicolon-separated value.
        ''' </summary>
        Public Shared InvoiceLimitEditDay As Integer
        Public Shared UsePos As Boolean

        ''' <summary>
        ''' Each of the five nested classes carries its own UserInvoiceNoForDoc, read in
        ''' LoadCommonSetting from "Program.Invoice.&lt;class&gt;.UserInvoiceNoForDoc", e.g.
        ''' "Program.Invoice.Sell.UserInvoiceNoForDoc".
        ''' </summary>
        Public Class Sell
            Public Shared UserInvoiceNoForDoc As Boolean
            Public Shared CheckMojoodiAndPriceInFactor As Boolean
            Public Shared ErrorForStockAvailability As Boolean
        End Class
        ''' <summary>
        ''' Distinct from the outer ProgramSetting.Transfer; inside ProgramSetting an unqualified
        ''' Transfer means the outer class, so this one must be written as Invoice.Transfer.
        ''' </summary>
        Public Class Transfer
            Public Shared UserInvoiceNoForDoc As Boolean
        End Class
        Public Class Buy
            Public Shared UserInvoiceNoForDoc As Boolean
            Public Shared CheckMaxMojoodiInInvoiceBuy As Boolean
        End Class
        ''' <summary>
        ''' Falls back to True, as Buy does; Sell, FromBuy and Transfer fall back to False.
        ''' </summary>
        Public Class FromSell
            Public Shared UserInvoiceNoForDoc As Boolean
        End Class
        Public Class FromBuy
            Public Shared UserInvoiceNoForDoc As Boolean
        End Class
    End Class
    ''' <summary>
    ''' Credit and document-editing options; DocLimitEditDay comes from GetLimitedDay rather than
    ''' from a key of its own.
    ''' </summary>
    Public Class Doc
        ''' <summary>
        ''' Besides being stored, this flag chooses between AskPerMit and AlwaysPermit when
        ''' SaveUserSetting recomputes AppVar.CreditPermition; GozarAzPersonCredit plays the same
        ''' part for AppVar.CreditPerson.
        ''' </summary>
        Public Shared GozarAzSaghfEtebari As Boolean
        Public Shared ComplexDocPrefered As Boolean
        ''' <summary>
        ''' Persisted as its number in Software scope, falling back to ManehHesabOnly (0).
        ''' </summary>
        Public Shared AshkhasCreditCheckOPT As AshkhasCreditOPT
        Public Shared GozarAzPersonCredit As Boolean
        Public Shared PersonDetailNewForm As Boolean
        Public Shared ProjectDefaultID As Integer
        ''' <summary>
        ''' Filled by GetLimitedDay from the first part of the user group's semicolon-separated
        ''' value.
        ''' </summary>
        Public Shared DocLimitEditDay As Integer
    End Class

    ''' <summary>
    ''' Five caption strings stored in Software scope under "Program.GoodsPrices.&lt;field&gt;";
    ''' each falls back to a fixed literal written in LoadUserSetting.
    ''' </summary>
    Public Class GoodsPrices
        Public Shared SalePrice1str As String
        Public Shared SalePrice2str As String
        Public Shared SalePrice3str As String
        Public Shared SalePrice4str As String
        Public Shared SalePrice5str As String
    End Class


    ''' <summary>
    ''' Send type and credentials are stored in Software scope; the automatic flags and times are
    ''' read and written without a scope argument.
    ''' </summary>
    Public Class SMS
        Public Shared SmsSendTypeOPT As SmsSendType
        Public Shared SecurityCode As String
        Public Shared ApiKey As String
        Public Shared Number As String
        Public Shared UserName As String
        Public Shared Pass As String
        Public Shared CheckAuto As Boolean
        Public Shared GhestAuto As Boolean
        ''' <summary>
        ''' Times are saved as CStr of the Date and read back with CDate inside a Try, so text that
        ''' does not convert leaves the field as it was.
        ''' </summary>
        Public Shared CheckTime As Date
        Public Shared GhestTime As Date
    End Class


    ''' <summary>
    ''' Read from "Transfer.GoodPrice" in LoadCommonSetting, falling back to Avg (1).
    ''' </summary>
    Public Class Transfer
        Public Shared GoodTransferPriceOPT As GoodTransferPrice
    End Class
    Public Class Android
        Public Shared GoodTransferPriceOPT As GoodTransferPrice
    End Class

    ''' <summary>
    ''' Colors are kept in storage as ARGB integers written as text; fonts as a name, a size and a
    ''' FontStyle value.
    ''' </summary>
    Public Class Appearance
        Public Shared DocRowAmmountInColor As Color
        Public Shared GoodWithRemainColor As Color
        Public Shared EditableGridForColor As Color
        Public Shared EditableGridBackColor As Color
        Public Shared AmaniInvoiceColor As Color
        Public Shared TempInvoiceColor As Color
        Public Shared NotInventoryInvoiceColor As Color
        Public Shared NotDistrbutionInvoiceColor As Color
        Public Shared MainFont As String
        Public Shared MainFontSize As Single
        Public Shared MainFontStyle As FontStyle
        Public Shared GridFont As String
        Public Shared GridFontSize As Single
        Public Shared GridFontStyle As FontStyle

    End Class

    Public Class Cash
        ''' <summary>
        ''' Read fresh from storage on every access, with no cached field; the key carries the
        ''' current user's UID, e.g. UID 12 gives "Program.UserCashAcc12" with fallback 0, so
        ''' AppVar.CurrentUser must be set before this is used.
        ''' </summary>
        Public Shared ReadOnly Property UserCash As Long
            Get
                Return CLng(SqlGetSetting("Program.UserCashAcc" & AppVar.CurrentUser.UID.ToString, 0, SettingType.Software, "UserCashAcc" & AppVar.CurrentUser.UID.ToString))
            End Get
        End Property
        ''' <summary>
        ''' Common setting, read and written by the Common methods in Software scope.
        ''' </summary>
        Public Shared EachUserOneCashAcc As Boolean
    End Class


    ''' <summary>
    ''' OpenMainDashboardOnEnter and BackupOnExit fall back to True under Interface.ProgSetting
    ''' keys; SaveFormOnExit uses the shorter "Interface.SaveOnExit" key.
    ''' </summary>
    Public Class Program
        Public Shared BackupOnExit As Boolean
        Public Shared SaveFormOnExit As Boolean
        Public Shared OpenMainDashboardOnEnter As Boolean
    End Class


    ''' <summary>
    ''' Query timeout falls back to 15; backup times are stored as text such as "12:00" and are not
    ''' parsed here; both delete-day counts fall back to 30.
    ''' </summary>
    Public Class DataBase
        Public Shared QueryTimeOut As Integer
        Public Shared FirstBackUpPath As String
        Public Shared SecondBackUpPath As String
        Public Shared FirstBackUpTime As String
        Public Shared SecondBackUpTime As String
        Public Shared FirstBackUpDelCHK As Boolean
        Public Shared SecondBackUpDelCHK As Boolean
        Public Shared FirstBackUpDelDay As Integer
        Public Shared SecondBackUpDelDay As Integer
    End Class

    Public Class Comunication
        ''' <summary>
        ''' Read with 1 as the fallback and saved as text through CStr.
        ''' </summary>
        Public Shared ModemSerialPortNo As Integer
    End Class


    ''' <summary>
    ''' Fills the fields for the current user and install, then runs AppVar.UserAccountsSetting,
    ''' PublicTools.SetCalture and GetLimitedDay, and raises UserSettingChaged last; call it after
    ''' AppVar.CurrentUser and AppVar.LockInfo are available, since GetLimitedDay and the barcode
    ''' branch use them.
    ''' </summary>
    Public Shared Sub LoadUserSetting()
        ' The key names CheckMojoodiInFactor while the field is CheckMojoodiAndPriceInFactor;
        ' SaveUserSetting writes the same literal key, so rename both together or saved values
        ' stop loading.
        Invoice.Sell.CheckMojoodiAndPriceInFactor = CBool(SqlGetSetting("Style.Invoice.Sell.CheckMojoodiInFactor", True, SettingType.User, "Invoice.Sell.CheckMojoodiInFactor"))
        Invoice.Buy.CheckMaxMojoodiInInvoiceBuy = CBool(SqlGetSetting("Style.Invoice.buy.CheckMaxMojoodiInInvoiceBuy", True, SettingType.User, "Invoice.buy.CheckMaxMojoodiInInvoiceBuy"))
        ' Called with only a key and a fallback, like UsePos below, and saved the same way in
        ' SaveUserSetting.
        Invoice.Sell.ErrorForStockAvailability = CBool(SqlGetSetting("Style.Invoice.Sell.ErrorForStockAvailability", False))
        ' The fourth argument is built with NameOf, which gives only the last identifier:
        ' "Invoice." & "Sell" & "." & "CheckDuplicateInFactor" gives
        ' "Invoice.Sell.CheckDuplicateInFactor", so renaming the field changes this text.
        Invoice.CheckDuplicateInFactor = CBool(SqlGetSetting("Style.Invoice.Sell.CheckDuplicateInFactor", True, SettingType.User,
                                                             "Invoice." & NameOf(Invoice.Sell) & "." & NameOf(Invoice.CheckDuplicateInFactor)))
        Invoice.UseComboForGoodsPartNo = CBool(SqlGetSetting("Style.Invoice.Sell.UseComboForGoodsPartNo", True, SettingType.User,
                                                             "Invoice." & NameOf(Invoice.Sell) & "." & NameOf(Invoice.UseComboForGoodsPartNo)))
        Invoice.UsePos = CBool(SqlGetSetting("Style.Invoice.Sell.UsePos", False))
        Invoice.BarcodeNextRow = CBool(SqlGetSetting("Style.Invoice.BarcodeNextRow", True, SettingType.User, "Invoice." & NameOf(Invoice.BarcodeNextRow)))
        ' The key comes out as "Program.InventoryCheck", matching the literal in SaveUserSetting;
        ' renaming the field would change the key read here but not the one written there.
        Invoice.InventoryCheck = CBool(SqlGetSetting("Program." & NameOf(Invoice.InventoryCheck), False, SettingType.Software, NameOf(Invoice.InventoryCheck)))
        Invoice.SndUnitDefault = CBool(SqlGetSetting("Style.Invoice.SndUnitDefault", False, SettingType.User, "Invoice." & NameOf(Invoice.SndUnitDefault)))
        Invoice.ShowAddCustomerBtn = CBool(SqlGetSetting("Style.Invoice.ShowAddCustomerBtn", True, SettingType.User, "Invoice." & NameOf(Invoice.ShowAddCustomerBtn)))
        Invoice.PromotionGoodsAutoInsert = CBool(SqlGetSetting("Style.Invoice.PromotionGoodsAutoInsert", False, SettingType.User, "Invoice." & NameOf(Invoice.PromotionGoodsAutoInsert)))
        Invoice.SavePersonAccount = CBool(SqlGetSetting("Style.Invoice.SavePersonAccount", False, SettingType.User, "Invoice." & NameOf(Invoice.SavePersonAccount)))
        Invoice.ShowInvoiceBenefit = CBool(SqlGetSetting("Style.Invoice.ShowInvoiceBenefit", True, SettingType.User, "Invoice." & NameOf(Invoice.ShowInvoiceBenefit)))

        Invoice.AutoSelectVisitor1 = CBool(SqlGetSetting("Style.Invoice.AutoSelectVisitor1", False, SettingType.User, "Invoice." & NameOf(Invoice.AutoSelectVisitor1)))
        Invoice.AutoSelectVisitor2 = CBool(SqlGetSetting("Style.Invoice.AutoSelectVisitor2", False, SettingType.User, "Invoice." & NameOf(Invoice.AutoSelectVisitor2)))
        Invoice.NotSelectVisitor1Error = CBool(SqlGetSetting("Style.Invoice.NotSelectVisitor1Error", False, SettingType.User, "Invoice." & NameOf(Invoice.NotSelectVisitor1Error)))
        Invoice.NotSelectVisitor2Error = CBool(SqlGetSetting("Style.Invoice.NotSelectVisitor2Error", False, SettingType.User, "Invoice." & NameOf(Invoice.NotSelectVisitor2Error)))
        Invoice.StayVisitor1AfterSave = CBool(SqlGetSetting("Style.Invoice.StayVisitor1AfterSave", False, SettingType.User, "Invoice." & NameOf(Invoice.StayVisitor1AfterSave)))
        Invoice.StayVisitor2AfterSave = CBool(SqlGetSetting("Style.Invoice.StayVisitor2AfterSave", False, SettingType.User, "Invoice." & NameOf(Invoice.StayVisitor2AfterSave)))
        Invoice.ShowBank1ButtonCHK = CBool(SqlGetSetting("Style.Invoice.ShowBank1ButtonCHK", False, SettingType.User, "Invoice." & NameOf(Invoice.ShowBank1ButtonCHK)))
        Invoice.ShowBank2ButtonCHK = CBool(SqlGetSetting("Style.Invoice.ShowBank2ButtonCHK", False, SettingType.User, "Invoice." & NameOf(Invoice.ShowBank2ButtonCHK)))

        Invoice.FirstBankTitle = CStr(SqlGetSetting("Style.Invoice.FirstBankTitle", "", SettingType.User, "Invoice." & NameOf(Invoice.FirstBankTitle)))
        Invoice.SecondBankTitle = CStr(SqlGetSetting("Style.Invoice.SecondBankTitle", "", SettingType.User, "Invoice." & NameOf(Invoice.SecondBankTitle)))
        ' The fallback is the string "0"; CInt converts whatever comes back, and the value is
        ' saved back as CStr text.
        Invoice.FirstBankAccountCode = CInt(SqlGetSetting("Style.Invoice.FirstBankAccountCode", "0", SettingType.User, "Invoice." & NameOf(Invoice.FirstBankAccountCode)))
        Invoice.SecondBankAccountCode = CInt(SqlGetSetting("Style.Invoice.SecondBankAccountCode", "0", SettingType.User, "Invoice." & NameOf(Invoice.SecondBankAccountCode)))
        Invoice.FirstBankGetFollowNoChk = CBool(SqlGetSetting("Style.Invoice.FirstBankGetFollowNoChk", False, SettingType.User, "Invoice." & NameOf(Invoice.FirstBankGetFollowNoChk)))
        Invoice.SecondBankGetFollowNoChk = CBool(SqlGetSetting("Style.Invoice.SecondBankGetFollowNoChk", False, SettingType.User, "Invoice." & NameOf(Invoice.SecondBankGetFollowNoChk)))
        ' Unlike its neighbours, the fourth argument here is a lowercase literal rather than a
        ' NameOf-built string.
        Invoice.WareHouseDefaultCode = CInt(SqlGetSetting("Program.WareHouseDefaultCode", "0", SettingType.User, "program.warehousedefaultcode"))
        Invoice.GroupPriceDefaultCode = CInt(SqlGetSetting("Program.GroupPriceDefaultCode", "0", SettingType.User, "program." & NameOf(Invoice.GroupPriceDefaultCode)))
        Invoice.DefaultQuantity = CInt(SqlGetSetting("Style.Invoice.DefaultQuantity", 1, SettingType.User, "Invoice." & NameOf(Invoice.DefaultQuantity)))
        Invoice.CustomerComNo = CInt(SqlGetSetting("Interface.Invoice.CustomerComNo", 1, SettingType.User, "Invoice." & NameOf(Invoice.CustomerComNo)))
        ' With the Tarazoo lock feature the barcode options are read in Software scope; without it
        ' the stored values are ignored.
        If AppVar.LockInfo.CheckFeature(LockCls.Feature.Tarazoo) Then
            Invoice.BarcodeMode = CType(CInt(SqlGetSetting("Style.Invoice.BarcodeMode", Invoice.BacodeDetection.Auto, SettingType.Software)), Invoice.BacodeDetection)
            Invoice.TarazooBarcodeCodeType = CType(CInt(SqlGetSetting("Style.Invoice.TarazooBarcodeCodeType", Invoice.TarazooCodeType.CodeSystem, SettingType.Software)), Invoice.TarazooCodeType)
        Else
            ' Forced values: barcode detection becomes Kala and the Tarazoo code type becomes
            ' Barcode whatever was saved.
            Invoice.BarcodeMode = Invoice.BacodeDetection.Kala
            Invoice.TarazooBarcodeCodeType = Invoice.TarazooCodeType.Barcode
        End If

        ' Enum options go through CInt and then CType because they are stored as numbers; an
        ' out-of-range number still converts and yields an enum value with no named member.
        Invoice.GoodsRemainCheckOPT = CType(CInt(SqlGetSetting("Program.Invoice." & NameOf(Invoice.GoodsRemainCheckOPT), Invoice.GoodsRemainOPT.TotalRemain)), Invoice.GoodsRemainOPT)
        Invoice.SelectPersonCheckOPt = CType(CInt(SqlGetSetting("Program.Invoice." & NameOf(Invoice.SelectPersonCheckOPt), Invoice.SelectPersonOPT.PersonName)), Invoice.SelectPersonOPT)
        Invoice.SelectPosCheckOPt = CType(CInt(SqlGetSetting("Program.Invoice." & NameOf(Invoice.SelectPosCheckOPt), Invoice.SelectPosOPT.AsanPardakht)), Invoice.SelectPosOPT)
        ' The DevExpress filter mode is stored as its number, falling back to StartsWith.
        Invoice.GoodsSearchMode = CType(CInt(SqlGetSetting("Program.Invoice." & NameOf(Invoice.GoodsSearchMode), DevExpress.XtraEditors.PopupFilterMode.StartsWith)), DevExpress.XtraEditors.PopupFilterMode)

        ' POS connection values are read without a scope argument and kept as text.
        Invoice.PosPort = CStr(SqlGetSetting("Program.POSPort", "17000"))
        Invoice.PosIP = CStr(SqlGetSetting("Program.POSIP", "192.168.1.200"))
        ' Read in Software scope with "1" as fallback and converted with CDbl.
        Invoice.PosRatio = CDbl(SqlGetSetting("Program.POSRatio", "1", SettingType.Software))
        Invoice.PosBankCode = CInt(SqlGetSetting("Program.POSBankCode", "0"))
        ' Both end-day counts are install-wide (Software scope) with 0 as fallback.
        Invoice.SaresidEndDay = CInt(SqlGetSetting("Style.Invoice.SaresidEndDay", 0, SettingType.Software))
        Invoice.FollowEndDay = CInt(SqlGetSetting("Style.Invoice.FollowEndDay", 0, SettingType.Software))

        ' Key example: "Program." & "GoodsPrices" & "." & "SalePrice1str" gives
        ' "Program.GoodsPrices.SalePrice1str"; the fallback is a fixed caption literal.
        GoodsPrices.SalePrice1str = CStr(SqlGetSetting("Program." & NameOf(GoodsPrices) & "." & NameOf(GoodsPrices.SalePrice1str), "قیمت فروش", SettingType.Software))
        GoodsPrices.SalePrice2str = CStr(SqlGetSetting("Program." & NameOf(GoodsPrices) & "." & NameOf(GoodsPrices.SalePrice2str), "قیمت دو", SettingType.Software))
        GoodsPrices.SalePrice3str = CStr(SqlGetSetting("Program." & NameOf(GoodsPrices) & "." & NameOf(GoodsPrices.SalePrice3str), "قیمت سه", SettingType.Software))
        GoodsPrices.SalePrice4str = CStr(SqlGetSetting("Program." & NameOf(GoodsPrices) & "." & NameOf(GoodsPrices.SalePrice4str), "قیمت چهار", SettingType.Software))
        GoodsPrices.SalePrice5str = CStr(SqlGetSetting("Program." & NameOf(GoodsPrices) & "." & NameOf(GoodsPrices.SalePrice5str), "قیمت پنجم", SettingType.Software))

        ' Key example: "Interface." & "ProgSetting" & "." & "GozarAzSaghfEtebari" gives
        ' "Interface.ProgSetting.GozarAzSaghfEtebari", and the fourth argument drops the
        ' "Interface." prefix; fallback True.
        Doc.GozarAzSaghfEtebari = CBool(SqlGetSetting("Interface." & NameOf(ProgSetting) & "." & NameOf(Doc.GozarAzSaghfEtebari), True, SettingType.User, NameOf(ProgSetting) & "." & NameOf(Doc.GozarAzSaghfEtebari)))
        Doc.GozarAzPersonCredit = CBool(SqlGetSetting("Interface." & NameOf(ProgSetting) & "." & NameOf(Doc.GozarAzPersonCredit), False, SettingType.User, NameOf(ProgSetting) & "." & NameOf(Doc.GozarAzPersonCredit)))
        Doc.PersonDetailNewForm = CBool(SqlGetSetting("Interface." & NameOf(ProgSetting) & "." & NameOf(Doc.PersonDetailNewForm), False, SettingType.User, NameOf(ProgSetting) & "." & NameOf(Doc.PersonDetailNewForm)))
        ' Unlike the other Doc fields, the credit-check option is install-wide (Software scope)
        ' and has no fourth argument.
        Doc.AshkhasCreditCheckOPT = CType(CInt(SqlGetSetting("Interface." & NameOf(ProgSetting) & "." & NameOf(Doc.AshkhasCreditCheckOPT), AshkhasCreditOPT.ManehHesabOnly, SettingType.Software)), AshkhasCreditOPT)
        Doc.ProjectDefaultID = CInt(SqlGetSetting("Interface." & NameOf(ProgSetting) & "." & NameOf(Doc.ProjectDefaultID), 0, SettingType.User, NameOf(ProgSetting) & "." & NameOf(Doc.ProjectDefaultID)))

        ' Falls back to InternetPanel (1), the second member of SmsSendType.
        SMS.SmsSendTypeOPT = CType(CInt(SqlGetSetting("Style." & NameOf(SMS.SmsSendTypeOPT), SmsSendType.InternetPanel, SettingType.Software)), SmsSendType)
        SMS.SecurityCode = CStr(SqlGetSetting("Style." & NameOf(SMS.SecurityCode), Nothing, SettingType.Software))
        SMS.ApiKey = CStr(SqlGetSetting("Style." & NameOf(SMS.ApiKey), Nothing, SettingType.Software))
        SMS.Number = CStr(SqlGetSetting("Style." & NameOf(SMS.Number), SmsSendType.CustomerClub, SettingType.Software))
        ' The fallback passed is the field itself, which is False until something has assigned it,
        ' and then holds the value from the previous load or edit.
        SMS.CheckAuto = CBool(SqlGetSetting("Style." & (NameOf(SMS.CheckAuto)), SMS.CheckAuto))
        SMS.GhestAuto = CBool(SqlGetSetting("Style." & NameOf(SMS.GhestAuto), SMS.GhestAuto))
        ' If either CDate throws, the exception is discarded; when the first one throws, GhestTime
        ' is not read at all and keeps its earlier value, which before any assignment is the
        ' default Date.
        Try
            SMS.CheckTime = CDate(SqlGetSetting("Style." & (NameOf(SMS.CheckTime)), SMS.CheckTime))
            SMS.GhestTime = CDate(SqlGetSetting("Style." & (NameOf(SMS.GhestTime)), SMS.GhestTime))
        Catch ex As Exception

        End Try

        ' The literal key matches what NameOf-based concatenation would build, so
        ' SaveUserSetting's literal key lines up with it.
        Doc.ComplexDocPrefered = CBool(SqlGetSetting("Interface.ProgSetting.ComplexDocPrefered", False))
        Program.OpenMainDashboardOnEnter = CBool(SqlGetSetting("Interface." & NameOf(ProgSetting) & "." & NameOf(Program.OpenMainDashboardOnEnter), True, SettingType.User, NameOf(ProgSetting) & "." & NameOf(Program.OpenMainDashboardOnEnter)))
        Program.BackupOnExit = CBool(SqlGetSetting("Interface." & NameOf(ProgSetting) & "." & NameOf(Program.BackupOnExit), True, SettingType.User, NameOf(ProgSetting) & "." & NameOf(Program.BackupOnExit)))
        ' Stored under "Interface.SaveOnExit", not under the Interface.ProgSetting group used by
        ' the two lines above.
        Program.SaveFormOnExit = CBool(SqlGetSetting("Interface.SaveOnExit", True, SettingType.User, "SaveOnExit"))

        'interface
        DataBase.QueryTimeOut = CInt(SqlGetSetting("Interface." & NameOf(DataBase) & "." & NameOf(DataBase.QueryTimeOut), 15))
        ' The first backup folder falls back to a subfolder of the executable's startup folder.
        DataBase.FirstBackUpPath = CStr(SqlGetSetting("Interface." & NameOf(DataBase) & "." & NameOf(DataBase.FirstBackUpPath), Application.StartupPath & "\Belroro_Auto_BackUp"))
        DataBase.SecondBackUpPath = CStr(SqlGetSetting("Interface." & NameOf(DataBase) & "." & NameOf(DataBase.SecondBackUpPath), "D:\\Belroro_Auto_BackUp"))
        ' Backup times stay as text; nothing in this class checks their format.
        DataBase.FirstBackUpTime = CStr(SqlGetSetting("Interface." & NameOf(DataBase) & "." & NameOf(DataBase.FirstBackUpTime), "12:00"))
        DataBase.SecondBackUpTime = CStr(SqlGetSetting("Interface." & NameOf(DataBase) & "." & NameOf(DataBase.SecondBackUpTime), "20:00"))
        DataBase.FirstBackUpDelCHK = CBool(SqlGetSetting("Interface." & NameOf(DataBase) & "." & NameOf(DataBase.FirstBackUpDelCHK), True))
        DataBase.SecondBackUpDelCHK = CBool(SqlGetSetting("Interface." & NameOf(DataBase) & "." & NameOf(DataBase.SecondBackUpDelCHK), True))
        DataBase.FirstBackUpDelDay = CInt(SqlGetSetting("Interface." & NameOf(DataBase) & "." & NameOf(DataBase.FirstBackUpDelDay), 30))
        DataBase.SecondBackUpDelDay = CInt(SqlGetSetting("Interface." & NameOf(DataBase) & "." & NameOf(DataBase.SecondBackUpDelDay), 30))

        'apearance
        Appearance.DocRowAmmountInColor = Color.FromArgb(CInt(Val(SqlGetSetting("Interface." & NameOf(Appearance) & "." & NameOf(Appearance.DocRowAmmountInColor), Color.Yellow.ToArgb(), SettingType.User, NameOf(Appearance) & "." & NameOf(Appearance.DocRowAmmountInColor)))))
        Appearance.GoodWithRemainColor = Color.FromArgb(CInt(Val(SqlGetSetting("Interface." & NameOf(Appearance) & "." & NameOf(Appearance.GoodWithRemainColor), Color.Yellow.ToArgb(), SettingType.User, NameOf(Appearance) & "." & NameOf(Appearance.GoodWithRemainColor)))))
        Appearance.EditableGridForColor = Color.FromArgb(CInt(Val(SqlGetSetting("Interface." & NameOf(Appearance) & "." & NameOf(Appearance.EditableGridForColor), Color.Black.ToArgb(), SettingType.User, NameOf(Appearance) & "." & NameOf(Appearance.EditableGridForColor)))))
        Appearance.EditableGridBackColor = Color.FromArgb(CInt(Val(SqlGetSetting("Interface." & NameOf(Appearance) & "." & NameOf(Appearance.EditableGridBackColor), Color.AliceBlue.ToArgb(), SettingType.User, NameOf(Appearance) & "." & NameOf(Appearance.EditableGridBackColor)))))
        Appearance.AmaniInvoiceColor = Color.FromArgb(CInt(Val(SqlGetSetting("Interface." & NameOf(Appearance) & "." & NameOf(Appearance.AmaniInvoiceColor), Color.Yellow.ToArgb(), SettingType.User, NameOf(Appearance) & "." & NameOf(Appearance.AmaniInvoiceColor)))))
        Appearance.TempInvoiceColor = Color.FromArgb(CInt(Val(SqlGetSetting("Interface." & NameOf(Appearance) & "." & NameOf(Appearance.TempInvoiceColor), Color.Red.ToArgb(), SettingType.User, NameOf(Appearance) & "." & NameOf(Appearance.TempInvoiceColor)))))
        Appearance.NotInventoryInvoiceColor = Color.FromArgb(CInt(Val(SqlGetSetting("Interface." & NameOf(Appearance) & "." & NameOf(Appearance.NotInventoryInvoiceColor), Color.Transparent.ToArgb(), SettingType.User, NameOf(Appearance) & "." & NameOf(Appearance.NotInventoryInvoiceColor)))))
        Appearance.NotDistrbutionInvoiceColor = Color.FromArgb(CInt(Val(SqlGetSetting("Interface." & NameOf(Appearance) & "." & NameOf(Appearance.NotDistrbutionInvoiceColor), Color.Transparent.ToArgb(), SettingType.User, NameOf(Appearance) & "." & NameOf(Appearance.NotDistrbutionInvoiceColor)))))
        Appearance.MainFont = CStr(SqlGetSetting("Interface." & NameOf(Appearance) & "." & NameOf(Appearance.MainFont), "Tahoma", SettingType.User, NameOf(Appearance) & "." & NameOf(Appearance.MainFont)))
        ' Val always reads a period as the decimal separator, so the "7.8" fallback becomes 7.8
        ' whatever the current culture.
        Appearance.MainFontSize = CSng(Val(SqlGetSetting("Interface." & NameOf(Appearance) & "." & NameOf(Appearance.MainFontSize), "7.8", SettingType.User, NameOf(Appearance) & "." & NameOf(Appearance.MainFontSize))))
        ' The returned value goes straight through CType to FontStyle; flags combine, e.g. Bold
        ' (1) with Italic (2) is stored as 3.
        Appearance.MainFontStyle = CType(SqlGetSetting("Interface." & NameOf(Appearance) & "." & NameOf(Appearance.MainFontStyle), FontStyle.Regular, SettingType.User, NameOf(Appearance) & "." & NameOf(Appearance.MainFontStyle)), FontStyle)
        Appearance.GridFont = CStr(SqlGetSetting("Interface." & NameOf(Appearance) & "." & NameOf(Appearance.GridFont), "Tahoma", SettingType.User, NameOf(Appearance) & "." & NameOf(Appearance.GridFont)))
        Appearance.GridFontSize = CSng(Val(SqlGetSetting("Interface." & NameOf(Appearance) & "." & NameOf(Appearance.GridFontSize), "7.8", SettingType.User, NameOf(Appearance) & "." & NameOf(Appearance.GridFontSize))))
        Appearance.GridFontStyle = CType(SqlGetSetting("Interface." & NameOf(Appearance) & "." & NameOf(Appearance.GridFontStyle), FontStyle.Regular, SettingType.User, NameOf(Appearance) & "." & NameOf(Appearance.GridFontStyle)), FontStyle)

        'Comunication
        Comunication.ModemSerialPortNo = CInt(SqlGetSetting("Interface." & NameOf(Comunication) & "." & NameOf(Comunication.ModemSerialPortNo), 1))


        ' These helpers run only after every field above is filled, and GetLimitedDay follows
        ' them; the event comes last so its handlers read complete values.
        AppVar.UserAccountsSetting()
        PublicTools.SetCalture()
        GetLimitedDay()


        RaiseEvent UserSettingChaged()

    End Sub

    ''' <summary>
    ''' Splits the user group's stored "document;invoice" pair into DocLimitEditDay and
    ''' InvoiceLimitEditDay; LoadUserSetting calls it, and it can be called alone to refresh just
    ''' these two.
    ''' </summary>
    Public Shared Sub GetLimitedDay()
        ' The key carries the current user's group id, e.g. group 4 gives
        ' "Program.LimitedDayEdit4", with "0;0" as fallback.
        Dim limitEditDay As String = CStr(SqlGetSetting("Program.LimitedDayEdit" & AppVar.CurrentUser.UserGroupId, "0;0", SettingType.Software))
        Dim strAry() As String
        strAry = limitEditDay.Split(";"c)
        ' Example: "3;10" sets DocLimitEditDay to 3 and InvoiceLimitEditDay to 10. A value with no
        ' semicolon yields a single element, so reading strAry(1) throws IndexOutOfRangeException,
        ' and a non-numeric part makes CInt throw.
        Doc.DocLimitEditDay = CInt(strAry(0))
        Invoice.InvoiceLimitEditDay = CInt(strAry(1))
    End Sub

    ''' <summary>
    ''' Reads install-wide options (most in Software scope), then raises CommonSettingChanged; it
    ''' does not touch the per-user fields or raise UserSettingChaged.
    ''' </summary>
    Public Shared Sub LoadCommonSetting()
        ' Key example: "Program.Invoice.Sell.UserInvoiceNoForDoc", with
        ' "Invoice.Sell.UserInvoiceNoForDoc" as the fourth argument.
        Invoice.Sell.UserInvoiceNoForDoc = CBool(SqlGetSetting("Program." & NameOf(Invoice) & "." & NameOf(Invoice.Sell) & "." & NameOf(Invoice.Sell.UserInvoiceNoForDoc), False, SettingType.Software, "Invoice." & NameOf(Invoice.Sell) & "." & NameOf(Invoice.Sell.UserInvoiceNoForDoc)))
        Invoice.FromSell.UserInvoiceNoForDoc = CBool(SqlGetSetting("Program." & NameOf(Invoice) & "." & NameOf(Invoice.FromSell) & "." & NameOf(Invoice.FromSell.UserInvoiceNoForDoc), True, SettingType.Software, "Invoice." & NameOf(Invoice.FromSell) & "." & NameOf(Invoice.FromSell.UserInvoiceNoForDoc)))
        Invoice.FromBuy.UserInvoiceNoForDoc = CBool(SqlGetSetting("Program." & NameOf(Invoice) & "." & NameOf(Invoice.FromBuy) & "." & NameOf(Invoice.FromBuy.UserInvoiceNoForDoc), False, SettingType.Software, "Invoice." & NameOf(Invoice.FromBuy) & "." & NameOf(Invoice.FromBuy.UserInvoiceNoForDoc)))
        ' Unlike its four siblings, the Transfer read passes no fourth argument.
        Invoice.Transfer.UserInvoiceNoForDoc = CBool(SqlGetSetting("Program." & NameOf(Invoice) & "." & NameOf(Invoice.Transfer) & "." & NameOf(Invoice.Transfer.UserInvoiceNoForDoc), False, SettingType.Software))
        Invoice.Buy.UserInvoiceNoForDoc = CBool(SqlGetSetting("Program." & NameOf(Invoice) & "." & NameOf(Invoice.Buy) & "." & NameOf(Invoice.Buy.UserInvoiceNoForDoc), True, SettingType.Software, "Invoice." & NameOf(Invoice.Buy) & "." & NameOf(Invoice.Buy.UserInvoiceNoForDoc)))
        Cash.EachUserOneCashAcc = CBool(SqlGetSetting("Style.EachUserOneCashAcc", False, SettingType.Software, NameOf(Cash.EachUserOneCashAcc)))
        Invoice.AutoPutFactorInNaghdiInvoice = CBool(SqlGetSetting("Style.Invoice.AutoPutFactorInNaghdiInvoice", True, SettingType.Software, "Invoice." & NameOf(Invoice.AutoPutFactorInNaghdiInvoice)))
        Invoice.AutoPutFactorInBankInvoice = CBool(SqlGetSetting("Style.Invoice.AutoPutFactorInBankInvoice", True, SettingType.Software, "Invoice." & NameOf(Invoice.AutoPutFactorInBankInvoice)))
        ' Read in User scope although it sits with install-wide settings; SaveCommonSetting also
        ' writes it in User scope, so the two stay consistent.
        Invoice.SendSmsPersonInvoice = CBool(SqlGetSetting("Style.SendSmsPersonInvoice", True, SettingType.User, "SendSmsPersonInvoice"))
        Invoice.CreatetScdPayDateSaleInvoice = CBool(SqlGetSetting("Style.CreatetScdPayDateSaleInvoice", True, SettingType.Software, "CreatetScdPayDateSaleInvoice"))
        Invoice.CreatetScdPayDateHavalehInvoice = CBool(SqlGetSetting("Style.CreatetScdPayDateHavalehInvoice", True, SettingType.Software, "CreatetScdPayDateHavalehInvoice"))
        Invoice.CreatetScdPayDateMarjoBeInvoice = CBool(SqlGetSetting("Style.CreatetScdPayDateMarjoBeInvoice", True, SettingType.Software, "CreatetScdPayDateMarjoBeInvoice"))

        ' Transfer here is the outer ProgramSetting.Transfer, not Invoice.Transfer; the option is
        ' stored as its number with Avg (1) as fallback.
        Transfer.GoodTransferPriceOPT = CType(CInt(SqlGetSetting("Transfer.GoodPrice", GoodTransferPrice.Avg)), GoodTransferPrice)

        RaiseEvent CommonSettingChanged()
    End Sub

    ''' <summary>
    ''' Writes the per-user and install values back, recomputes AppVar.CreditPermition and
    ''' AppVar.CreditPerson from the current policies, refreshes AppVar helpers and raises
    ''' UserSettingChaged; callers change the shared fields first and then call this.
    ''' </summary>
    Friend Shared Sub SaveUserSetting()
        ' Booleans here are passed directly, while later lines pass CStr text; both forms come
        ' back through CBool in LoadUserSetting, which accepts "True" and "False".
        SqlSaveSetting("Style.Invoice.Sell.CheckMojoodiInFactor", Invoice.Sell.CheckMojoodiAndPriceInFactor)
        SqlSaveSetting("Style.Invoice.buy.CheckMaxMojoodiInInvoiceBuy", Invoice.Buy.CheckMaxMojoodiInInvoiceBuy)
        SqlSaveSetting("Style.Invoice.Sell.ErrorForStockAvailability", Invoice.Sell.ErrorForStockAvailability)
        SqlSaveSetting("Style.Invoice.Sell.CheckDuplicateInFactor", Invoice.CheckDuplicateInFactor)
        SqlSaveSetting("Style.Invoice.Sell.UseComboForGoodsPartNo", Invoice.UseComboForGoodsPartNo)
        SqlSaveSetting("Style.Invoice.Sell.UsePos", Invoice.UsePos)
        SqlSaveSetting("Style.Invoice.BarcodeNextRow", Invoice.BarcodeNextRow)
        ' Saved in Software scope under the same key LoadUserSetting builds with NameOf.
        SqlSaveSetting("Program.InventoryCheck", Invoice.InventoryCheck, SettingType.Software)
        SqlSaveSetting("Style.Invoice.SndUnitDefault", Invoice.SndUnitDefault)
        SqlSaveSetting("Style.Invoice.ShowAddCustomerBtn", Invoice.ShowAddCustomerBtn)
        SqlSaveSetting("Style.Invoice.PromotionGoodsAutoInsert", Invoice.PromotionGoodsAutoInsert)
        SqlSaveSetting("Style.Invoice.SavePersonAccount", Invoice.SavePersonAccount)
        SqlSaveSetting("Style.Invoice.ShowInvoiceBenefit", Invoice.ShowInvoiceBenefit)

        SqlSaveSetting("Style.Invoice.AutoSelectVisitor1", Invoice.AutoSelectVisitor1)
        SqlSaveSetting("Style.Invoice.AutoSelectVisitor2", Invoice.AutoSelectVisitor2)
        SqlSaveSetting("Style.Invoice.NotSelectVisitor1Error", Invoice.NotSelectVisitor1Error)
        SqlSaveSetting("Style.Invoice.NotSelectVisitor2Error", Invoice.NotSelectVisitor2Error)
        SqlSaveSetting("Style.Invoice.StayVisitor1AfterSave", Invoice.StayVisitor1AfterSave)
        SqlSaveSetting("Style.Invoice.StayVisitor2AfterSave", Invoice.StayVisitor2AfterSave)
        SqlSaveSetting("Style.Invoice.ShowBank1ButtonCHK", Invoice.ShowBank1ButtonCHK)
        SqlSaveSetting("Style.Invoice.ShowBank2ButtonCHK", Invoice.ShowBank2ButtonCHK)

        SqlSaveSetting("Style.Invoice.FirstBankTitle", Invoice.FirstBankTitle)
        SqlSaveSetting("Style.Invoice.SecondBankTitle", Invoice.SecondBankTitle)
        ' Numbers are saved as CStr text, e.g. 1205 becomes "1205", which LoadUserSetting's CInt
        ' turns back into 1205.
        SqlSaveSetting("Style.Invoice.FirstBankAccountCode", CStr(Invoice.FirstBankAccountCode))
        SqlSaveSetting("Style.Invoice.SecondBankAccountCode", CStr(Invoice.SecondBankAccountCode))
        SqlSaveSetting("Style.Invoice.FirstBankGetFollowNoChk", CStr(Invoice.FirstBankGetFollowNoChk))
        SqlSaveSetting("Style.Invoice.SecondBankGetFollowNoChk", CStr(Invoice.SecondBankGetFollowNoChk))
        SqlSaveSetting("Program.WareHouseDefaultCode", CStr(Invoice.WareHouseDefaultCode))
        SqlSaveSetting("Program.GroupPriceDefaultCode", CStr(Invoice.GroupPriceDefaultCode))
        SqlSaveSetting("Style.Invoice.DefaultQuantity", CStr(Invoice.DefaultQuantity))

        ' CStr on an enum writes its number, e.g. Kala is saved as "1".
        SqlSaveSetting("Style.Invoice.BarcodeMode", CStr(Invoice.BarcodeMode), SettingType.Software)
        SqlSaveSetting("Style.Invoice.TarazooBarcodeCodeType", CStr(Invoice.TarazooBarcodeCodeType), SettingType.Software)
        SqlSaveSetting("Program.Invoice." & NameOf(Invoice.GoodsRemainCheckOPT), CStr(Invoice.GoodsRemainCheckOPT))
        SqlSaveSetting("Program.Invoice." & NameOf(Invoice.SelectPersonCheckOPt), CStr(Invoice.SelectPersonCheckOPt), SettingType.Program)
        SqlSaveSetting("Program.Invoice." & NameOf(Invoice.SelectPosCheckOPt), CStr(Invoice.SelectPosCheckOPt))
        SqlSaveSetting("Program.Invoice." & NameOf(Invoice.GoodsSearchMode), CStr(Invoice.GoodsSearchMode))

        ' POS address and port are saved as the same text they were loaded as.
        SqlSaveSetting("Program.POSPort", Invoice.PosPort)
        SqlSaveSetting("Program.POSIP", Invoice.PosIP)
        SqlSaveSetting("Program.POSRatio", CStr(Invoice.PosRatio), SettingType.Software)
        SqlSaveSetting("Program.POSBankCode", CStr(Invoice.PosBankCode))

        SqlSaveSetting("Style.Invoice.SaresidEndDay", CStr(Invoice.SaresidEndDay), SettingType.Software)
        SqlSaveSetting("Style.Invoice.FollowEndDay", CStr(Invoice.FollowEndDay), SettingType.Software)

        ' The five captions go to Software scope under the same keys LoadUserSetting reads.
        SqlSaveSetting("Program." & NameOf(GoodsPrices) & "." & NameOf(GoodsPrices.SalePrice1str), GoodsPrices.SalePrice1str, SettingType.Software)
        SqlSaveSetting("Program." & NameOf(GoodsPrices) & "." & NameOf(GoodsPrices.SalePrice2str), GoodsPrices.SalePrice2str, SettingType.Software)
        SqlSaveSetting("Program." & NameOf(GoodsPrices) & "." & NameOf(GoodsPrices.SalePrice3str), GoodsPrices.SalePrice3str, SettingType.Software)
        SqlSaveSetting("Program." & NameOf(GoodsPrices) & "." & NameOf(GoodsPrices.SalePrice4str), GoodsPrices.SalePrice4str, SettingType.Software)
        SqlSaveSetting("Program." & NameOf(GoodsPrices) & "." & NameOf(GoodsPrices.SalePrice5str), GoodsPrices.SalePrice5str, SettingType.Software)

        SqlSaveSetting("Interface.Invoice.CustomerComNo", CStr(Invoice.CustomerComNo))

        ' Doc flags are saved as CStr text under the Interface.ProgSetting keys that
        ' LoadUserSetting reads with CBool.
        SqlSaveSetting("Interface." & NameOf(ProgSetting) & "." & NameOf(Doc.GozarAzSaghfEtebari), CStr(Doc.GozarAzSaghfEtebari))
        SqlSaveSetting("Interface." & NameOf(ProgSetting) & "." & NameOf(Doc.GozarAzPersonCredit), CStr(Doc.GozarAzPersonCredit))
        SqlSaveSetting("Interface." & NameOf(ProgSetting) & "." & NameOf(Doc.PersonDetailNewForm), CStr(Doc.PersonDetailNewForm))
        ' Saved in Software scope as its number, matching the scope used on load.
        SqlSaveSetting("Interface." & NameOf(ProgSetting) & "." & NameOf(Doc.AshkhasCreditCheckOPT), CStr(Doc.AshkhasCreditCheckOPT), SettingType.Software)
        SqlSaveSetting("Interface." & NameOf(ProgSetting) & "." & NameOf(Doc.ProjectDefaultID), CStr(Doc.ProjectDefaultID))

        ' SMS send type and credentials are written in Software scope, matching the load calls.
        SqlSaveSetting("Style." & NameOf(SMS.SmsSendTypeOPT), CStr(SMS.SmsSendTypeOPT), SettingType.Software)
        SqlSaveSetting("Style." & NameOf(SMS.SecurityCode), SMS.SecurityCode, SettingType.Software)
        SqlSaveSetting("Style." & NameOf(SMS.ApiKey), SMS.ApiKey, SettingType.Software)
        SqlSaveSetting("Style." & NameOf(SMS.Number), SMS.Number, SettingType.Software)

        SqlSaveSetting("Style." & (NameOf(SMS.CheckAuto)), CStr(SMS.CheckAuto))
        SqlSaveSetting("Style." & NameOf(SMS.GhestAuto), CStr(SMS.GhestAuto))
        ' The times are saved as CStr of the Date and read back by CDate inside the Try in
        ' LoadUserSetting.
        SqlSaveSetting("Style." & (NameOf(SMS.CheckTime)), CStr(SMS.CheckTime))
        SqlSaveSetting("Style." & NameOf(SMS.GhestTime), CStr(SMS.GhestTime))

        SqlSaveSetting("Interface.ProgSetting.ComplexDocPrefered", CStr(Doc.ComplexDocPrefered))
        SqlSaveSetting("Interface." & NameOf(ProgSetting) & "." & NameOf(Program.OpenMainDashboardOnEnter), CStr(Program.OpenMainDashboardOnEnter))
        SqlSaveSetting("Interface." & NameOf(ProgSetting) & "." & NameOf(Program.BackupOnExit), CStr(Program.BackupOnExit))
        SqlSaveSetting("Interface.SaveOnExit", CStr(Program.SaveFormOnExit))

        'interface
        SqlSaveSetting("Interface." & NameOf(DataBase) & "." & NameOf(DataBase.QueryTimeOut), CStr(DataBase.QueryTimeOut))
        SqlSaveSetting("Interface." & NameOf(DataBase) & "." & NameOf(DataBase.FirstBackUpPath), DataBase.FirstBackUpPath)
        SqlSaveSetting("Interface." & NameOf(DataBase) & "." & NameOf(DataBase.SecondBackUpPath), DataBase.SecondBackUpPath)
        SqlSaveSetting("Interface." & NameOf(DataBase) & "." & NameOf(DataBase.FirstBackUpTime), DataBase.FirstBackUpTime)
        SqlSaveSetting("Interface." & NameOf(DataBase) & "." & NameOf(DataBase.SecondBackUpTime), DataBase.SecondBackUpTime)
        SqlSaveSetting("Interface." & NameOf(DataBase) & "." & NameOf(DataBase.FirstBackUpDelCHK), CStr(DataBase.FirstBackUpDelCHK))
        SqlSaveSetting("Interface." & NameOf(DataBase) & "." & NameOf(DataBase.SecondBackUpDelCHK), CStr(DataBase.SecondBackUpDelCHK))
        SqlSaveSetting("Interface." & NameOf(DataBase) & "." & NameOf(DataBase.FirstBackUpDelDay), CStr(DataBase.FirstBackUpDelDay))
        SqlSaveSetting("Interface." & NameOf(DataBase) & "." & NameOf(DataBase.SecondBackUpDelDay), CStr(DataBase.SecondBackUpDelDay))

        'apearance
        SqlSaveSetting("Interface." & NameOf(Appearance) & "." & NameOf(Appearance.DocRowAmmountInColor), CStr(Appearance.DocRowAmmountInColor.ToArgb()))
        SqlSaveSetting("Interface." & NameOf(Appearance) & "." & NameOf(Appearance.GoodWithRemainColor), CStr(Appearance.GoodWithRemainColor.ToArgb()))
        SqlSaveSetting("Interface." & NameOf(Appearance) & "." & NameOf(Appearance.EditableGridForColor), CStr(Appearance.EditableGridForColor.ToArgb()))
        SqlSaveSetting("Interface." & NameOf(Appearance) & "." & NameOf(Appearance.EditableGridBackColor), CStr(Appearance.EditableGridBackColor.ToArgb()))
        SqlSaveSetting("Interface." & NameOf(Appearance) & "." & NameOf(Appearance.AmaniInvoiceColor), CStr(Appearance.AmaniInvoiceColor.ToArgb()))
        SqlSaveSetting("Interface." & NameOf(Appearance) & "." & NameOf(Appearance.TempInvoiceColor), CStr(Appearance.TempInvoiceColor.ToArgb()))
        SqlSaveSetting("Interface." & NameOf(Appearance) & "." & NameOf(Appearance.NotInventoryInvoiceColor), CStr(Appearance.NotInventoryInvoiceColor.ToArgb()))
        SqlSaveSetting("Interface." & NameOf(Appearance) & "." & NameOf(Appearance.NotDistrbutionInvoiceColor), CStr(Appearance.NotDistrbutionInvoiceColor.ToArgb()))

        'Comunication
        SqlSaveSetting("Interface." & NameOf(Comunication) & "." & NameOf(Comunication.ModemSerialPortNo), CStr(Comunication.ModemSerialPortNo))

        SqlSaveSetting("Style.miladidate", CStr(PelvaVel.LocalSets.MYDate.MiladiDate), SettingType.Software)

        ' Three outcomes: when CheckPolicy passes for Document_IgnorCredit, GozarAzSaghfEtebari
        ' True gives AskPerMit and False gives AlwaysPermit; when it fails the result is
        ' NeverPermit whatever the flag. IIf evaluates both branches and returns Object, hence
        ' CInt before CType.
        AppVar.CreditPermition = CType(CInt(IIf(PublicTools.CheckPolicy(UsermanagerCls.PolicyEnum.Document_IgnorCredit, True),
                                                IIf(Doc.GozarAzSaghfEtebari, CreditPermitionCST.AskPerMit, CreditPermitionCST.AlwaysPermit),
                                                CreditPermitionCST.NeverPermit)), CreditPermitionCST)


        ' Same three-way choice for person credit, using the Account_Person_Credit policy and
        ' GozarAzPersonCredit.
        AppVar.CreditPerson = CType(CInt(IIf(PublicTools.CheckPolicy(UsermanagerCls.PolicyEnum.Account_Person_Credit, True),
                                        IIf(Doc.GozarAzPersonCredit, CreditPersonCST.AskPerMit, CreditPersonCST.AlwaysPermit),
                                        CreditPersonCST.NeverPermit)), CreditPersonCST)

        ' After saving, the account and culture helpers run again and SetDateVars follows
        ' SetCalture, so date variables are rebuilt under the culture just applied.
        AppVar.UserAccountsSetting()
        PublicTools.SetCalture()
        AppVar.SetDateVars()

        ' Raised after AppVar has been refreshed so handlers see both the saved fields and the
        ' recomputed credit values.
        RaiseEvent UserSettingChaged()
    End Sub


    ''' <summary>
    ''' Writes the install-wide options under the keys LoadCommonSetting reads, then raises
    ''' CommonSettingChanged.
    ''' </summary>
    Friend Shared Sub SaveCommonSetting()
        ' Booleans are written as CStr text in Software scope; CBool in LoadCommonSetting reads
        ' "True" and "False" back.
        SqlSaveSetting("Program." & NameOf(Invoice) & "." & NameOf(Invoice.Sell) & "." & NameOf(Invoice.Sell.UserInvoiceNoForDoc), CStr(Invoice.Sell.UserInvoiceNoForDoc), SettingType.Software)
        SqlSaveSetting("Program." & NameOf(Invoice) & "." & NameOf(Invoice.FromSell) & "." & NameOf(Invoice.FromSell.UserInvoiceNoForDoc), CStr(Invoice.FromSell.UserInvoiceNoForDoc), SettingType.Software)
        SqlSaveSetting("Program." & NameOf(Invoice) & "." & NameOf(Invoice.FromBuy) & "." & NameOf(Invoice.FromBuy.UserInvoiceNoForDoc), CStr(Invoice.FromBuy.UserInvoiceNoForDoc), SettingType.Software)
        SqlSaveSetting("Program." & NameOf(Invoice) & "." & NameOf(Invoice.Buy) & "." & NameOf(Invoice.Buy.UserInvoiceNoForDoc), CStr(Invoice.Buy.UserInvoiceNoForDoc), SettingType.Software)
        SqlSaveSetting("Program." & NameOf(Invoice) & "." & NameOf(Invoice.Transfer) & "." & NameOf(Invoice.Transfer.UserInvoiceNoForDoc), CStr(Invoice.Transfer.UserInvoiceNoForDoc), SettingType.Software)
        SqlSaveSetting("Style.EachUserOneCashAcc", CStr(Cash.EachUserOneCashAcc), SettingType.Software)
        SqlSaveSetting("Style.Invoice.AutoPutFactorInNaghdiInvoice", CStr(Invoice.AutoPutFactorInNaghdiInvoice), SettingType.Software)
        SqlSaveSetting("Style.Invoice.AutoPutFactorInBankInvoice", CStr(Invoice.AutoPutFactorInBankInvoice), SettingType.Software)
        ' Kept in User scope, the same scope LoadCommonSetting reads it from.
        SqlSaveSetting("Style.SendSmsPersonInvoice", CStr(Invoice.SendSmsPersonInvoice), SettingType.User)
        SqlSaveSetting("Style.CreatetScdPayDateSaleInvoice", CStr(Invoice.CreatetScdPayDateSaleInvoice), SettingType.Software)
        SqlSaveSetting("Style.CreatetScdPayDateHavalehInvoice", CStr(Invoice.CreatetScdPayDateHavalehInvoice), SettingType.Software)
        SqlSaveSetting("Style.CreatetScdPayDateMarjoBeInvoice", CStr(Invoice.CreatetScdPayDateMarjoBeInvoice), SettingType.Software)


        ' The outer Transfer option is written as its number with no scope argument, matching its
        ' load.
        SqlSaveSetting("Transfer.GoodPrice", CStr(Transfer.GoodTransferPriceOPT))

        ' Raised after every common value is written, so handlers can reload or read the fields
        ' directly.
        RaiseEvent CommonSettingChanged()
    End Sub

    ''' <summary>
    ''' Persisted as numbers 0, 1 and 2 in declaration order under the Doc credit-check key;
    ''' ManehHesabOnly (0) is the load fallback.
    ''' </summary>
    Public Enum AshkhasCreditOPT
        ManehHesabOnly
        MandehAndMandehChecki
        MandehAndMandehCheckiAndMandehGhest
    End Enum

    ''' <summary>
    ''' CustomerClub is 0 and InternetPanel is 1; the number is what is stored, so keep this order.
    ''' </summary>
    Public Enum SmsSendType
        CustomerClub
        InternetPanel
    End Enum

    ''' <summary>
    ''' LastFee 0, Avg 1, Fifo 2 are stored as numbers under "Transfer.GoodPrice"; reordering would
    ''' change how saved choices load.
    ''' </summary>
    Public Enum GoodTransferPrice
        LastFee
        Avg
        Fifo
    End Enum
End Class
