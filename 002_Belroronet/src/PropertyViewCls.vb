' Turns business records (person and bank accounts, contact details, incoming and outgoing checks,
' Ghest rows and eShop users) into ordered lists of caption/value pairs for a property view. Each
' public function fills an ArrayList with PropertyDataStr entries. The captions come from
' My.Resources and the values are formatted text, so the order of the Add calls is the display
' order. PersonPropertyData and BankPropertyData pass their own list into ContactPropertyData,
' which appends contact rows to it instead of building a new list. Account titles, entry dates and
' linked rows are looked up by constructing AccountCls, DocumentCls and DocRowCls from stored
' codes. Option Compare Text makes string comparisons here, such as the DateType check,
' case-insensitive.
Option Compare Text
Imports DevExpress.XtraEditors
Imports Belroro.net.eShopModuleReference
Public Class PropertyViewCls
    ''' <summary>
    ''' Builds the person-account list in this order: fixed fields, then the visitor percentage only
    ''' when it is nonzero, then contact rows appended to the same list. The function has no As
    ''' clause, so it returns the ArrayList typed as Object. Person must not be Nothing, since its
    ''' properties are read without a check.
    ''' </summary>
    Public Shared Function PersonPropertyData(Person As PersonAccount)
        Dim ary As New ArrayList
        ary.Add(New PropertyDataStr(My.Resources.PersonAccountPropertyViewTitle, Person.Title))
        ary.Add(New PropertyDataStr(My.Resources.PersonAccountPropertyViewAccountCode, Person.AccountCode))
        ary.Add(New PropertyDataStr(My.Resources.PersonAccountPropertyViewCode, Person.Code))
        ary.Add(New PropertyDataStr(My.Resources.PersonAccountPropertyViewGroup1, Person.GroupName1))
        ary.Add(New PropertyDataStr(My.Resources.PersonAccountPropertyViewGroup2, Person.GroupName2))
        ary.Add(New PropertyDataStr(My.Resources.PersonAccountPropertyViewComment, Person.Comment))
        ary.Add(New PropertyDataStr(My.Resources.PersonAccountPropertyViewIntroducer, Person.Introducer))
        ' CreditLimit and Remain use the "c" currency format of the current culture, so the symbol
        ' and separators follow the machine's locale.
        ary.Add(New PropertyDataStr(My.Resources.PersonAccountPropertyViewCredit, Person.CreditLimit.ToString("c")))
        ary.Add(New PropertyDataStr(My.Resources.PersonAccountPropertyViewRemain, Person.Remain.ToString("c")))
        ' The row is left out entirely when the value is zero. The "p" format multiplies by 100,
        ' so 0.05 shows as 5 percent with culture-specific spacing.
        If Person.VisitorPer <> 0 Then
            ary.Add(New PropertyDataStr(My.Resources.PersonAccountPropertyViewVisitorPer, Person.VisitorPer.ToString("p")))
        End If
        ' ContactPropertyData appends directly into ary and returns that same list, so its return
        ' value can be ignored here.
        If Person.ContactInfo IsNot Nothing Then
            ContactPropertyData(Person.ContactInfo, ary)
        End If

        Return ary
    End Function
    ''' <summary>
    ''' Appends contact rows to Ary when one is given, otherwise to a new list, and returns
    ''' whichever list it used. A Nothing Contact leaves the list unchanged, which means an empty
    ''' list when Ary is omitted.
    ''' </summary>
    Public Shared Function ContactPropertyData(Contact As ContactCLS, Optional Ary As ArrayList = Nothing)
        Dim list As ArrayList
        If Ary IsNot Nothing Then
            list = Ary
        Else
            list = New ArrayList
        End If
        With list
            If Contact IsNot Nothing Then
                ' The Ostan and City rows show names but are gated on numeric codes. A code of
                ' zero hides the row whatever the name holds.
                If Contact.Ostan <> 0 Then
                    .Add(New PropertyDataStr(My.Resources.ContactPropertyViewOstan, Contact.OstanName))
                End If
                If Contact.City <> 0 Then
                    .Add(New PropertyDataStr(My.Resources.ContactPropertyViewCity, Contact.CityName))
                End If
                ' Address is added even when empty, so every non-null contact contributes at least
                ' one row.
                .Add(New PropertyDataStr(My.Resources.ContactPropertyViewAddress, Contact.Address))
                If Contact.NoItems IsNot Nothing Then
                    ' Each entry of NoItems becomes one row captioned by its KindCode, and kinds
                    ' not listed in the Select Case produce no row. Several entries of one kind
                    ' give several rows with the same caption.
                    For Each item In Contact.NoItems
                        Select Case item.KindCode
                            Case TelTypeCLS.TelTypeEnum.Email
                                ' The text is Item alone when Title is empty, otherwise Title and
                                ' Item joined by a colon: Title "Office" with Item "1234" gives
                                ' "Office:1234". IIf evaluates both branches before choosing.
                                ' Email rows leave EditValue as Nothing, while the kinds below
                                ' store the item itself there.
                                .Add(New PropertyDataStr(My.Resources.ContactPropertyViewEmail, IIf(item.Title = "", item.Item, item.Title & ":" & item.Item)))
                            Case TelTypeCLS.TelTypeEnum.Fax
                                .Add(New PropertyDataStr(My.Resources.ContactPropertyViewFax, IIf(item.Title = "", item.Item, item.Title & ":" & item.Item), item))
                            Case TelTypeCLS.TelTypeEnum.Mobile
                                .Add(New PropertyDataStr(My.Resources.ContactPropertyViewMobile, IIf(item.Title = "", item.Item, item.Title & ":" & item.Item), item))
                            Case TelTypeCLS.TelTypeEnum.Tel
                                .Add(New PropertyDataStr(My.Resources.ContactPropertyViewTel, IIf(item.Title = "", item.Item, item.Title & ":" & item.Item), item))
                            Case TelTypeCLS.TelTypeEnum.ZipCode
                                .Add(New PropertyDataStr(My.Resources.ContactPropertyViewZipCode, IIf(item.Title = "", item.Item, item.Title & ":" & item.Item), item))
                            Case TelTypeCLS.TelTypeEnum.SabtNo
                                .Add(New PropertyDataStr(My.Resources.ContactPropertyViewSabtNo, IIf(item.Title = "", item.Item, item.Title & ":" & item.Item), item))
                            Case TelTypeCLS.TelTypeEnum.MeliCode
                                .Add(New PropertyDataStr(My.Resources.ContactPropertyViewMeliCode, IIf(item.Title = "", item.Item, item.Title & ":" & item.Item), item))
                            Case TelTypeCLS.TelTypeEnum.EghtesadCode
                                .Add(New PropertyDataStr(My.Resources.ContactPropertyViewEghtesadCode, IIf(item.Title = "", item.Item, item.Title & ":" & item.Item), item))
                            Case TelTypeCLS.TelTypeEnum.ShenasehMeli
                                .Add(New PropertyDataStr(My.Resources.ContactPropertyViewShenasehMeli, IIf(item.Title = "", item.Item, item.Title & ":" & item.Item), item))
                            Case TelTypeCLS.TelTypeEnum.HesabNo
                                .Add(New PropertyDataStr(My.Resources.ContactPropertyViewHesabNo, IIf(item.Title = "", item.Item, item.Title & ":" & item.Item), item))
                        End Select
                    Next
                End If
            End If
        End With
        Return list
    End Function

    ''' <summary>
    ''' Follows the same shape as PersonPropertyData, for bank accounts. The comment row reuses the
    ''' person-account comment caption resource.
    ''' </summary>
    Public Shared Function BankPropertyData(Bank As BankAccount)
        Dim ary As New ArrayList
        ary.Add(New PropertyDataStr(My.Resources.BankAccountPropertyViewTitle, Bank.Title))
        ary.Add(New PropertyDataStr(My.Resources.BankAccountPropertyViewAccountCode, Bank.AccountCode))
        ary.Add(New PropertyDataStr(My.Resources.BankAccountPropertyViewAccountNo, Bank.AccountNo))
        ary.Add(New PropertyDataStr(My.Resources.BankAccountPropertyViewManager, Bank.Manager))
        ary.Add(New PropertyDataStr(My.Resources.PersonAccountPropertyViewComment, Bank.Comment))
        ary.Add(New PropertyDataStr(My.Resources.BankAccountPropertyViewRemain, Bank.Remain.ToString("c")))
        If Bank.ContactInfo IsNot Nothing Then
            ContactPropertyData(Bank.ContactInfo, ary)
        End If
        Return ary
    End Function
    ''' <summary>
    ''' Builds the incoming-check list. Every date row switches on AppVar.DateType, and account
    ''' codes are turned into titles by constructing AccountCls with the code.
    ''' </summary>
    Public Shared Function CheckInPropertyData(Check As CheckInDocRow)
        Dim ary As New ArrayList
        ary.Add(New PropertyDataStr(My.Resources.CheckInPropertyViewCheckComment, Check.CheckComment))
        ' A positive Belongto shows that account, plus SeccondAccount when it differs; otherwise
        ' only SeccondAccount is shown, under the second-document caption. For example, Belongto
        ' 12 with SeccondAccount 12 gives one row, and 12 with 30 gives two.
        If Check.Belongto > 0 Then
            ary.Add(New PropertyDataStr(My.Resources.CheckInPropertyViewFrom, New AccountCls(Check.Belongto, 0, False).Title))
            If Check.Belongto <> Check.SeccondAccount Then
                ary.Add(New PropertyDataStr(My.Resources.CheckInPropertyViewFromSndDoc, New AccountCls(Check.SeccondAccount, 0, False).Title))
            End If
        Else
            ary.Add(New PropertyDataStr(My.Resources.CheckInPropertyViewFromSndDoc, New AccountCls(Check.SeccondAccount, 0, False).Title))
        End If
        ary.Add(New PropertyDataStr(My.Resources.CheckInPropertyViewSerial, Check.SerialNo))
        ' The entry date comes from the document found by DetailCode, not from the check row
        ' itself.
        Dim doc As New DocumentCls(0, Check.DetailCode)
        ' When DateType equals "miladi", the Miladi date fields are used, otherwise the stored
        ' date fields are shown as they are. Here doc.DocMiladiDate is passed without a format,
        ' unlike the check's own dates below, which use the short "d" format.
        ary.Add(New PropertyDataStr(My.Resources.CheckPropertyViewFromEnterDate, IIf(AppVar.DateType = "miladi", doc.DocMiladiDate, doc.DocDate)))
        ary.Add(New PropertyDataStr(My.Resources.CheckInPropertyViewDate, IIf(AppVar.DateType = "miladi", Check.CheckMiladiDate.ToString("d"), Check.CheckDate)))
        ary.Add(New PropertyDataStr(My.Resources.CheckInPropertyViewAmmount, Check.Amount.ToString("c")))
        ary.Add(New PropertyDataStr(My.Resources.CheckInPropertyViewBankName, Check.BankName))
        ary.Add(New PropertyDataStr(My.Resources.CheckInPropertyViewAccNo, Check.ACCNo))
        ary.Add(New PropertyDataStr(My.Resources.CheckInPropertyViewComment, Check.Comment))
        ary.Add(New PropertyDataStr(My.Resources.CheckInPropertyViewFromDetailCode, Check.DetailCode))

        ary.Add(New PropertyDataStr(My.Resources.CheckInPropertyViewFromSayadiCode, Check.SayadiCode))
        ' GetSayadiInquryColor and GetLastStatus are methods of the check row, and their results
        ' are shown as text.
        ary.Add(New PropertyDataStr(My.Resources.CheckInPropertyViewFromSayadiInquery, Check.GetSayadiInquryColor))

        ary.Add(New PropertyDataStr(My.Resources.CheckInPropertyViewFromPassDate, IIf(AppVar.DateType = "miladi", Check.PassMiladiDate.ToString("d"), Check.PassDate)))
        ' Boolean flags are shown as the Yes and No resource strings rather than True or False.
        ary.Add(New PropertyDataStr(My.Resources.CheckInPropertyViewFromIsReject, IIf(Check.IsReject, My.Resources.Yes, My.Resources.No)))
        ary.Add(New PropertyDataStr(My.Resources.CheckInPropertyViewFromRejectDate, IIf(AppVar.DateType = "miladi", Check.RejectMiladiDate.ToString("d"), Check.RejectDate)))
        ary.Add(New PropertyDataStr(My.Resources.CheckInPropertyViewFromIsTransfferd, IIf(Check.IsTransferred, My.Resources.Yes, My.Resources.No)))
        ary.Add(New PropertyDataStr(My.Resources.CheckInPropertyViewFromBeHesabDate, IIf(AppVar.DateType = "miladi", Check.BeHesabMiladiDate.ToString("d"), Check.BeHesabDate)))
        ' A positive LinkedTo takes precedence: the linked row's SeccondAccount title is shown,
        ' and the BankAccountCode row is skipped even if it is set. The pass-in row appears only
        ' when LinkedTo is zero or less and BankAccountCode is positive.
        If Check.LinkedTo > 0 Then
            Dim lnk As New DocRowCls(Check.LinkedTo)
            ary.Add(New PropertyDataStr(My.Resources.CheckInPropertyViewLinkTo, New AccountCls(lnk.SeccondAccount, 0, False).Title))
        Else
            If Check.BankAccountCode > 0 Then
                ary.Add(New PropertyDataStr(My.Resources.CheckInPropertyViewPassIn, New AccountCls(Check.BankAccountCode, 0, False).Title))
            End If
        End If
        ary.Add(New PropertyDataStr(My.Resources.CheckInPropertyViewFromLastStatus, Check.GetLastStatus))
        Return ary
    End Function

    ''' <summary>
    ''' Builds the outgoing-check counterpart of CheckInPropertyData with fewer rows: no Sayadi,
    ''' reject, transfer or pass-in rows. DocDate and CheckDate are shown without the DateType
    ''' switch, and the bank name is resolved from BankCode through AccountCls instead of a stored
    ''' name.
    ''' </summary>
    Public Shared Function CheckOutPropertyData(Check As CheckOUTDocRow)
        Dim ary As New ArrayList
        ary.Add(New PropertyDataStr(My.Resources.CheckInPropertyViewCheckComment, Check.CheckComment))
        ' Chooses between Belongto and SeccondAccount by the same rule as CheckInPropertyData,
        ' using the check-to caption.
        If Check.Belongto > 0 Then
            ary.Add(New PropertyDataStr(My.Resources.CheckOutPropertyViewCheckTo, New AccountCls(Check.Belongto, 0, False).Title))
            If Check.Belongto <> Check.SeccondAccount Then
                ary.Add(New PropertyDataStr(My.Resources.CheckOutPropertyViewFromSndDoc, New AccountCls(Check.SeccondAccount, 0, False).Title))
            End If
        Else
            ary.Add(New PropertyDataStr(My.Resources.CheckOutPropertyViewFromSndDoc, New AccountCls(Check.SeccondAccount, 0, False).Title))
        End If
        ' CheckIn caption resources are reused for rows the two check kinds share.
        ary.Add(New PropertyDataStr(My.Resources.CheckInPropertyViewSerial, Check.SerialNo))

        Dim doc As New DocumentCls(0, Check.DetailCode)
        ary.Add(New PropertyDataStr(My.Resources.CheckPropertyViewFromEnterDate, doc.DocDate))

        ary.Add(New PropertyDataStr(My.Resources.CheckInPropertyViewDate, Check.CheckDate))
        ary.Add(New PropertyDataStr(My.Resources.CheckInPropertyViewAmmount, Check.Amount.ToString("c")))
        ary.Add(New PropertyDataStr(My.Resources.CheckInPropertyViewBankName, New AccountCls(Check.BankCode, 0, False).Title))
        ary.Add(New PropertyDataStr(My.Resources.CheckInPropertyViewComment, Check.Comment))
        ary.Add(New PropertyDataStr(My.Resources.CheckInPropertyViewFromDetailCode, Check.DetailCode))
        If Check.LinkedTo > 0 Then
            Dim lnk As New DocRowCls(Check.LinkedTo)
            ary.Add(New PropertyDataStr(My.Resources.CheckInPropertyViewLinkTo, New AccountCls(lnk.SeccondAccount, 0, False).Title))
        End If
        Return ary
    End Function
    ''' <summary>
    ''' Builds the Ghest list with the same account selection, entry-date lookup and link row as
    ''' CheckOutPropertyData. It uses Ghest-specific captions, except for the shared entry-date
    ''' caption.
    ''' </summary>
    Public Shared Function GhestInPropertyData(Ghest As GhestInDocRow)
        Dim ary As New ArrayList
        ary.Add(New PropertyDataStr(My.Resources.GhestInPropertyViewGhestComment, Ghest.GhestComment))
        If Ghest.Belongto > 0 Then
            ary.Add(New PropertyDataStr(My.Resources.GhestInPropertyViewFrom, New AccountCls(Ghest.Belongto, 0, False).Title))
            If Ghest.Belongto <> Ghest.SeccondAccount Then
                ary.Add(New PropertyDataStr(My.Resources.GhestInPropertyViewFromSndDoc, New AccountCls(Ghest.SeccondAccount, 0, False).Title))
            End If
        Else
            ary.Add(New PropertyDataStr(My.Resources.GhestInPropertyViewFromSndDoc, New AccountCls(Ghest.SeccondAccount, 0, False).Title))
        End If
        ary.Add(New PropertyDataStr(My.Resources.GhestInPropertyViewSerial, Ghest.SerialNo))
        Dim doc As New DocumentCls(0, Ghest.DetailCode)
        ary.Add(New PropertyDataStr(My.Resources.CheckPropertyViewFromEnterDate, doc.DocDate))

        ary.Add(New PropertyDataStr(My.Resources.GhestInPropertyViewDate, Ghest.GhestDate))
        ary.Add(New PropertyDataStr(My.Resources.GhestInPropertyViewAmmount, Ghest.Amount.ToString("c")))
        ary.Add(New PropertyDataStr(My.Resources.GhestInPropertyViewComment, Ghest.Comment))
        ary.Add(New PropertyDataStr(My.Resources.GhestInPropertyViewFromDetailCode, Ghest.DetailCode))
        If Ghest.LinkedTo > 0 Then
            Dim lnk As New DocRowCls(Ghest.LinkedTo)
            ary.Add(New PropertyDataStr(My.Resources.GhestInPropertyViewLinkTo, New AccountCls(lnk.SeccondAccount, 0, False).Title))
        End If
        Return ary
    End Function

    ''' <summary>
    ''' گرفتن مشخصات کاربر در ایشاپ
    ''' </summary>
    ''' <param name="user"></param>
    ''' <returns></returns>
    Public Shared Function eShopUserPropertyData(user As UserViewModel)
        ' Every row is added even when its value is empty. Non-string values such as flags and ids
        ' reach the String Value parameter through implicit conversion.
        Dim ary As New ArrayList
        Dim str As String
        ary.Add(New PropertyDataStr(My.Resources.eShop_Id, user.id))
        ary.Add(New PropertyDataStr(My.Resources.eShop_FullName, user.fullname))
        ary.Add(New PropertyDataStr(My.Resources.eShop_AccountingId, user.accountingId))
        ary.Add(New PropertyDataStr(My.Resources.eShop_phone, user.phone))
        ary.Add(New PropertyDataStr(My.Resources.eShop_Email, user.email))
        str = ""
        ' priceLevel is zero-based: 0 to 4 select the first to fifth sale-price label, so 2 shows
        ' SalePrice3str. Any other value falls back to the first label.
        Select Case user.priceLevel
            Case 0 : str = ProgramSetting.GoodsPrices.SalePrice1str
            Case 1 : str = ProgramSetting.GoodsPrices.SalePrice2str
            Case 2 : str = ProgramSetting.GoodsPrices.SalePrice3str
            Case 3 : str = ProgramSetting.GoodsPrices.SalePrice4str
            Case 4 : str = ProgramSetting.GoodsPrices.SalePrice5str
            Case Else : str = ProgramSetting.GoodsPrices.SalePrice1str
        End Select
        ary.Add(New PropertyDataStr(My.Resources.eShop_PriceLevel, str))
        str = ""
        ' accountType is one-based: 1 to 5 select the matching resource text. Any other value,
        ' including 0, shows the type 1 text.
        Select Case user.accountType
            Case 1 : str = My.Resources.eShop_AccountType_1
            Case 2 : str = My.Resources.eShop_AccountType_2
            Case 3 : str = My.Resources.eShop_AccountType_3
            Case 4 : str = My.Resources.eShop_AccountType_4
            Case 5 : str = My.Resources.eShop_AccountType_5
            Case Else : str = My.Resources.eShop_AccountType_1
        End Select
        ary.Add(New PropertyDataStr(My.Resources.eShop_AccountingType, str))
        ary.Add(New PropertyDataStr(My.Resources.eShop_TaxCode, user.taxCode))
        ary.Add(New PropertyDataStr(My.Resources.eShop_IdCode, user.idCode))
        ary.Add(New PropertyDataStr(My.Resources.eShop_Remain, user.remain.ToString("c")))
        ary.Add(New PropertyDataStr(My.Resources.eShop_IsSuspend, user.isSuspend))
        ary.Add(New PropertyDataStr(My.Resources.eShop_SuspendMessage, user.suspendMessage))
        ary.Add(New PropertyDataStr(My.Resources.eShop_RoleId, user.roleId))
        ary.Add(New PropertyDataStr(My.Resources.eShop_Role, user.role))
        ary.Add(New PropertyDataStr(My.Resources.eShop_Province, user.province))
        ary.Add(New PropertyDataStr(My.Resources.eShop_City, user.city))
        ary.Add(New PropertyDataStr(My.Resources.eShop_IsPhoneVerify, user.isPhoneVerify))
        ary.Add(New PropertyDataStr(My.Resources.eShop_IsEmailVerify, user.isEmailVerify))
        ary.Add(New PropertyDataStr(My.Resources.eShop_IsIdCodeVerify, user.isIdCodeVerify))


        Return ary
    End Function

    ''' <summary>
    ''' Holds a caption/value pair shown in the property view, plus an optional EditValue object
    ''' that travels with the row. Caption and Value cannot change after construction.
    ''' </summary>
    Public Class PropertyDataStr
        ''' <summary>
        ''' This field is public and writable, unlike Caption and Value. ContactPropertyData stores
        ''' the contact item here for every kind except email, and other rows leave it Nothing.
        ''' </summary>
        Public EditValue As Object
        ''' <summary>
        ''' C and V are stored as given. V is a String, so callers passing numbers or booleans rely
        ''' on implicit conversion to text.
        ''' </summary>
        Public Sub New(C As String, V As String, Optional _EditValue As Object = Nothing)
            _Caption = C
            _Value = V
            EditValue = _EditValue
        End Sub
        Private _Caption As String
        Private _Value As String
        Public ReadOnly Property Caption As String
            Get
                Return _Caption
            End Get
        End Property
        Public ReadOnly Property Value As String
            Get
                Return _Value
            End Get
        End Property
    End Class
End Class
