' Loads, lists and saves person accounts on top of AccountCls, using CustomCommand calls to stored
' procedures and a few plain SQL statements. A constructor fills the public fields through GetInfo
' from STPGetPerson, then lets the base class load its own part. The AfterCreate and AfterEdit
' handlers send those same fields back through STPCreatePerson and STPEditPerson, and add, edit or
' remove the contact record first. ContactInfo and OldContactInfo together let the edit handler
' tell whether the contact changed. Shared functions fill lookup tables, and AccountsList keeps
' the person list in Cache, reloading it when a per-user flag in the Users table is set.
Option Compare Text
Imports PelvaVel
Imports PelvaVel.MySqlServer
Public Class PersonAccount
    Inherits AccountCls

    ''' <summary>
    ''' توضیحات
    ''' </summary>
    Public Comment As String = ""
    ''' <summary>
    ''' معرف
    ''' </summary>
    Public Introducer As String = ""
    ''' <summary>
    ''' کد دلخواه کاربر
    ''' </summary>
    Public Code As Long = 0
    ''' <summary>
    ''' شماره قیمت
    ''' </summary>
    Public SalePriceNo As Integer = 0
    ''' <summary>
    ''' GroupName1, GroupName2, CommercialTitle and CustomerKindTitle are only filled by GetInfo for
    ''' display. The create and edit handlers send the ids (GroupId1, GroupId2, Commercial,
    ''' CustomerKind), not these names.
    ''' </summary>
    Public GroupName1 As String = ""
    Public GroupName2 As String = ""
    Public GroupId1 As Integer = 0
    Public GroupId2 As Integer = 0
    Public PersonKind As Integer = 0
    Public TaxPersonKind As Integer = 0
    Public Commercial As Integer = 0
    Public CustomerKind As Integer = 0
    Public Resumes As String = ""
    ''' <summary>
    ''' میزان اعتبار برای دادن چک
    ''' </summary>
    Public Credit As Decimal = 0
    Public ShippComment As String = ""
    Public ShopName As String = ""
    Public CardNo As String = ""
    ''' <summary>
    ''' This property is CardNumber's gotten sha1 hash and reversed of second half. Function CheckCardNo can check that entered CardNumber and IDCard aims to Person property is correct.
    ''' </summary>
    Public IDCard1 As String = ""
    ''' <summary>
    ''' This property is CardNumber's gotten sha1 hash and reversed of first half. Function CheckCardNo can check that entered CardNumber and IDCard aims to Person property is correct.
    ''' </summary>
    Public IDCard2 As String = ""
    Public BirthDay As String = ""
    Public Pass As String = ""
    Public CommercialTitle As String = ""
    Public CustomerKindTitle As String = ""

    ''' <summary>
    ''' تماس ها و آدرس
    ''' </summary>
    Public ContactInfo As ContactCLS = Nothing
    ''' <summary>
    ''' Set by the ContactId setter to the same object as ContactInfo. AfterEdit compares the two to
    ''' decide whether the contact needs adding, editing or removing.
    ''' </summary>
    Private OldContactInfo As ContactCLS
    Public Visitor1SysCode As Integer = 0
    Public Visitor2SysCode As Integer = 0
    Public IsDriver As Boolean = False
    Public IsDistributor As Boolean = False
    Public IsEmployee As Boolean = False

    Public VisitorPer As Single = 0
    Public VisitorPerChanging As Single = 0
    Public OutSidePerson As Boolean = False

    Public VisitorCostAcc As Integer = 0

    Public VisitorBaseAmmount As Decimal = 0
    Public VisitorIncreaseAmmount As Decimal = 0
    Public VisitorIncreasePer As Single = 0
    Public VisitorAutoDoc As Boolean = False
    ''' <summary>
    ''' Stored and sent as the enum value. GetInfo assigns the integer column straight to it, so a
    ''' database value of 2 becomes GoodsVisitorPerWithGroup.
    ''' </summary>
    Public VisitorGoodActiveStat As VisitorGoodStatus = VisitorGoodStatus.NoGoodVisitor
    ''' <summary>
    ''' آیا درصد مربوط به اقلامی که نماینده آن ها در شناسنامه کالا درصد را فعال کرده اند، اضافه شود
    ''' </summary>
    Public VisitorPerActiveStat As Boolean = False
    Public VisitorGoodGroupCode As Integer = 0

    ''' <summary>
    ''' Saved as the integer from ToArgb and restored with FromArgb. A missing column reads as 0,
    ''' which gives a colour whose alpha, red, green and blue are all zero.
    ''' </summary>
    Public VisitorColor As Drawing.Color

    Public Enum VisitorGoodStatus
        NoGoodVisitor = 0
        GoodsVisitorPer = 1
        GoodsVisitorPerWithGroup = 2
        GoodsGroupsAll = 3
        GoodsGroupSelected = 4
    End Enum

    ''' <summary>
    ''' Setting this loads or clears the contact object rather than storing a number. Reading it
    ''' returns the loaded contact's ContactID, or 0 when no contact is loaded.
    ''' </summary>
    Public Property ContactId As Integer
        Set(value As Integer)
            ' Zero clears ContactInfo but leaves OldContactInfo as it was. A later AfterEdit then
            ' sees the two differ and offers to remove the old contact.
            If value = 0 Then
                ContactInfo = Nothing
            Else
                ContactInfo = New ContactCLS(value, True)
                ' Both fields now refer to the one loaded object. The edit handler's contact
                ' branch runs only when Equals reports them different, for example after
                ' ContactInfo is set to Nothing.
                OldContactInfo = ContactInfo
            End If
        End Set
        Get
            If ContactInfo Is Nothing Then Return 0
            Return ContactInfo.ContactID
        End Get
    End Property

    Public Sub New()
        ' Creates an empty person account for a new record; no database read happens here.
        MyBase.New(CSTAcountCode0.Person, "", False)
    End Sub

    ''' <summary>
    ''' Constructor get Account with int type
    ''' </summary>
    ''' <param name="Acc">Account Code</param>
    Public Sub New(Acc As Integer, Optional UserDefinedCode As Long = 0, Optional DontCheckPolicy As Boolean = False)

        ' DontCheckPolicy is passed on to the base constructor.
        MyBase.New(CSTAcountCode0.Person, "", DontCheckPolicy)
        AccountCode = Acc
        Code = UserDefinedCode
        ' This class's GetInfo runs first and may replace AccountCode with the row's
        ' FK_AccountSysCode. MyBase.GetInfo therefore loads the base data for the account the
        ' person row points to.
        GetInfo()
        MyBase.GetInfo()
    End Sub

    ''' <summary>
    ''' Returns the cached "PersonList" table unless forceload is set or the current user's
    ''' IsUpdatePersonTbl_InvoiceList flag is set. A fresh fill replaces the cache and clears that
    ''' flag.
    ''' </summary>
    Public Shared Function AccountsList(Optional forceload As Boolean = False) As DataTable
        If forceload = False Then
            ' The flag check's result decides whether the cache can be used.
            If CheckPersonsChanged_InvoiceList() Then
                forceload = True
            End If
        End If
        Dim dt = Cache.GetDataTable("PersonList")
        ' A missing cache entry also forces the stored procedure to run, even when forceload is
        ' False.
        If dt IsNot Nothing And forceload = False Then Return dt

        Using CMD As New CustomCommand("[STPListAccountForInvoice]")
            Try
                ' The list is filtered on the server by the user's security level and by whether
                ' the Person and Customer account policies pass.
                CMD.Parameters("SecurityLevel", AppVar.CurrentUser.SecureLevel,
                               "Person", PublicTools.CheckPolicy(UsermanagerCls.PolicyEnum.Account_Person_Main, True),
                               "customer", PublicTools.CheckPolicy(UsermanagerCls.PolicyEnum.Account_Customer, True))
                dt = CMD.Fill
                Cache.SetDataTable("PersonList", dt)
                ' The flag is cleared only after the new table is cached. If the fill throws, the
                ' cache and the flag stay as they were and Nothing is returned.
                SavedRefreshPersons_InvoiceList()
            Catch ex As Exception
                MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod))
                Return Nothing
            End Try
        End Using
        Return dt
    End Function
    ''' <summary>
    ''' Reads the current user's flag from Users. If the read or the conversion fails, res keeps its
    ''' initial True, so callers treat the list as changed and reload it.
    ''' </summary>
    Public Shared Function CheckPersonsChanged_InvoiceList() As Boolean
        Using cmd As New CustomCommand($"Select IsUpdatePersonTbl_InvoiceList from Users where UID={AppVar.CurrentUser.UID}", Nothing, CommandType.Text)
            Dim res As Boolean = True
            Try
                cmd.Read()
                res = CBool(cmd.Field("IsUpdatePersonTbl_InvoiceList"))
                Return res
            Catch ex As Exception
                MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod))
                Return res
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Same pattern as CheckPersonsChanged_InvoiceList, but for the IsUpdatePersonTbl_DocList
    ''' column. It pairs with SavedRefreshPersons_DocList.
    ''' </summary>
    Public Shared Function CheckPersonsChanged_DocList() As Boolean
        Using cmd As New CustomCommand($"Select IsUpdatePersonTbl_DocList from Users where UID={AppVar.CurrentUser.UID}", Nothing, CommandType.Text)
            Dim res As Boolean = True
            Try
                cmd.Read()
                res = CBool(cmd.Field("IsUpdatePersonTbl_DocList"))
                Return res
            Catch ex As Exception
                MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod))
                Return res
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Marks the invoice list as refreshed for the current user. Any database error is passed up to
    ''' the caller, here AccountsList's catch block.
    ''' </summary>
    Public Shared Sub SavedRefreshPersons_InvoiceList()
        Using CMD As New CustomCommand($"Update Users set IsUpdatePersonTbl_InvoiceList=0 where UID={AppVar.CurrentUser.UID}", Nothing, CommandType.Text)
            Try
                CMD.Execute(False)
            Catch ex As Exception
                Throw
            End Try
        End Using
    End Sub
    ''' <summary>
    ''' Clears the DocList flag for the current user and passes errors up unchanged.
    ''' </summary>
    Public Shared Sub SavedRefreshPersons_DocList()
        Using CMD As New CustomCommand($"Update Users set IsUpdatePersonTbl_DocList=0 where UID={AppVar.CurrentUser.UID}", Nothing, CommandType.Text)
            Try
                CMD.Execute(False)
            Catch ex As Exception
                Throw
            End Try
        End Using
    End Sub
    ''' <summary>
    ''' Lists the branches whose FK_AccountSysCode is this account's AccountCode.
    ''' </summary>
    Public Function BranchList() As DataTable
        Dim CMD As New CustomCommand("[STPListBranch]")
        CMD.Parameters("FK_AccountSysCode", AccountCode)
        BranchList = CMD.Fill()
        CMD.Dispose()
    End Function
    ''' <summary>
    ''' Rebuilds two short strings from fixed character positions of CardNum and compares their
    ''' passwordEncryptSHA results with IDC1 and IDC2. Both must match. For "1234567890123456",
    ''' positions 15, 10, 14, 13, 11, 12 give "615423", and positions 13, 15, 12, 14 give "4635". A
    ''' card number shorter than 16 characters makes Substring throw, which returns False.
    ''' </summary>
    Public Function CheckCardNo(CardNum As String, IDC1 As String, IDC2 As String) As Boolean
        Try
            Dim IDCard1 As String = $"{CardNum.Substring(15, 1)}{CardNum.Substring(10, 1)}{CardNum.Substring(14, 1)}{CardNum.Substring(13, 1)}{CardNum.Substring(11, 1)}{CardNum.Substring(12, 1)}"
            Dim IDCard2 As String = $"{CardNum.Substring(13, 1)}{CardNum.Substring(15, 1)}{CardNum.Substring(12, 1)}{CardNum.Substring(14, 1)}"
            Dim sh As New SHA1CLS
            ' With Option Compare Text, these string comparisons ignore case, so a stored hash in
            ' different letter case still matches.
            If IDC1 = sh.passwordEncryptSHA(IDCard1) And IDC2 = sh.passwordEncryptSHA(IDCard2) Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Loads the person row by AccountCode and Code. When no row is returned, the command is
    ''' disposed and EXCPersonNotFound is thrown, so the constructor fails before the base class
    ''' loads anything.
    ''' </summary>
    Protected Overrides Sub GetInfo()
        Dim CMD As New CustomCommand("STPGetPerson")
        CMD.Parameters("AccountCode", AccountCode, "Code", Code)
        If CMD.Read = False Then
            CMD.Dispose()
            Throw New EXCPersonNotFound()
        End If
        ' AccountCode is taken from the row, so later calls such as BranchList and CheckRemain use
        ' the code the database reports.
        AccountCode = CMD.Field("FK_AccountSysCode")
        Code = CMD.Field("Code", 0)
        VisitorPer = CMD.Field("VisitorPer")
        Comment = CMD.Field("Comment")
        Introducer = CMD.Field("Introducer")
        SalePriceNo = CMD.Field("SalePriceNo")
        GroupName1 = CMD.Field("GroupName1", "")
        GroupName2 = CMD.Field("GroupName2", "")
        GroupId1 = CMD.Field("GroupId1", 0)
        GroupId2 = CMD.Field("GroupId2", 0)
        PersonKind = CMD.Field("PersonKind", 0)
        Commercial = CMD.Field("FK_PersonCommercial", 0)
        CustomerKind = CMD.Field("FK_PersonCutomerKind", 0)
        ShippComment = CMD.Field("ShippComment", "")
        Resumes = CMD.Field("Resume", "")
        Credit = CMD.Field("Credit", 0)
        ' Goes through the ContactId setter, which loads a new ContactCLS when the value is
        ' nonzero and sets OldContactInfo to it.
        ContactId = CMD.Field("contactid", 0)
        VisitorAutoDoc = CMD.Field("VisitorAutoDoc", False)
        VisitorBaseAmmount = CMD.Field("VisitorBaseAmmount", 0)
        VisitorCostAcc = CMD.Field("VisitorCostAcc", 0)
        ' The integer column becomes a VisitorGoodStatus value; a missing value gives
        ' NoGoodVisitor.
        VisitorGoodActiveStat = CMD.Field("VisitorGoodActiveStat", 0)
        VisitorIncreaseAmmount = CMD.Field("VisitorIncreaseAmmount", 0)
        VisitorIncreasePer = CMD.Field("VisitorIncreasePer", 0)
        VisitorPerActiveStat = CMD.Field("VisitorPerActiveStat", False)
        VisitorGoodGroupCode = CMD.Field("VisitorGoodGroupCode", 0)
        VisitorPerChanging = CMD.Field("VisitorPerChanging")
        OutSidePerson = CMD.Field("OutSidePerson", False)
        ShopName = CMD.Field("ShopName")
        CardNo = CMD.Field("Cardno")
        IDCard1 = CMD.Field("CardID1")
        IDCard2 = CMD.Field("CardID2")
        BirthDay = CMD.Field("birthDayDate")
        Pass = CMD.Field("Pass")
        CommercialTitle = CMD.Field("CommercialTitle", "")
        CustomerKindTitle = CMD.Field("CustomerKindTitle", "")
        Visitor1SysCode = CMD.Field("Visitor1SysCode", 0)
        Visitor2SysCode = CMD.Field("Visitor2SysCode", 0)
        VisitorColor = Drawing.Color.FromArgb(CMD.Field("VisitorColor", 0))
        IsDriver = CMD.Field("IsDriver", False)
        IsDistributor = CMD.Field("IsDistributor", False)
        IsEmployee = CMD.Field("IsEmployee", False)
        TaxPersonKind = CMD.Field("Fk_TaxPersonKindId", 0)
        CMD.Dispose()
    End Sub
    Public Function CheckRemain() As Decimal
        Try
            Dim CMD As New CustomCommand("STPGetPersonCheckCreditRemain")
            CMD.Parameters("@AccountCode", AccountCode)
            Dim x = CMD.ExecuteScalar()
            CMD.Dispose()
            Return x
        Catch ex As Exception
            If AppVar.CheckVersion("1.1.14.0", True) Then
                Throw ex
            Else
                Return Nothing
            End If
        End Try
    End Function
    ''' <summary>
    ''' Same flow as CheckRemain, using STPGetPersonKharjCheckCreditRemain.
    ''' </summary>
    Public Function KharjCheckRemain() As Decimal
        Try
            Dim CMD As New CustomCommand("STPGetPersonKharjCheckCreditRemain")
            CMD.Parameters("@AccountCode", AccountCode)
            Dim x = CMD.ExecuteScalar()
            CMD.Dispose()
            Return x
        Catch ex As Exception
            If AppVar.CheckVersion("1.1.14.0", True) Then
                Throw ex
            Else
                Return Nothing
            End If
        End Try
    End Function
    ''' <summary>
    ''' Same flow as CheckRemain, using STPGetPersonGhestRemain.
    ''' </summary>
    Public Function GhestRemain() As Decimal
        Try
            Dim CMD As New CustomCommand("STPGetPersonGhestRemain")
            CMD.Parameters("@AccountCode", AccountCode)
            Dim x = CMD.ExecuteScalar()
            CMD.Dispose()
            Return x
        Catch ex As Exception
            If AppVar.CheckVersion("1.1.14.0", True) Then
                Throw ex
            Else
                Return Nothing
            End If
        End Try
    End Function

    ''' <summary>
    ''' No return type is declared, so the DataTable from Fill comes back typed as Object. The same
    ''' holds for the other list functions without one.
    ''' </summary>
    Public Shared Function GroupList1()
        Dim CMD As New CustomCommand("[STPListPersonGroup1]")
        GroupList1 = CMD.Fill()
        CMD.Dispose()
    End Function

    Public Shared Function GroupList2()
        Dim CMD As New CustomCommand("[STPListPersonGroup2]")
        GroupList2 = CMD.Fill()
        CMD.Dispose()
    End Function

    Public Shared Function PersonKindList()
        Dim CMD As New CustomCommand("[STPListPersonKind]")
        PersonKindList = CMD.Fill()
        CMD.Dispose()
    End Function
    ''' <summary>
    ''' Returns Id and the title aliased as Title, or Nothing if the query fails.
    ''' </summary>
    Public Shared Function TaxPersonKindList()
        Using CMD As New CustomCommand("SELECT Id, PersonKindTitle as Title FROM TaxPersonKind", Nothing, CommandType.Text)
            Try
                TaxPersonKindList = CMD.Fill()
            Catch ex As Exception
                Return Nothing
            End Try
        End Using
    End Function
    ''' <summary>
    ''' لیست شغل ها
    ''' </summary>
    ''' <returns></returns>
    Public Shared Function CommercialList()
        Dim CMD As New CustomCommand("[STPListPersonCommercial]")
        CommercialList = CMD.Fill()
        CMD.Dispose()
    End Function
    ''' <summary>
    ''' لیست انواع مشتریان
    ''' </summary>
    ''' <returns></returns>
    Public Shared Function CustomerKindList()
        Dim CMD As New CustomCommand("[STPListPersonCustomerKind]")
        CustomerKindList = CMD.Fill()
        CMD.Dispose()
    End Function

    ''' <summary>
    ''' Rows come back sorted by their value column.
    ''' </summary>
    Public Shared Function PriceNoList() As DataTable
        Using cmd As New CustomCommand("select * from InfoPersonPriceNoTbl order by value", Nothing, CommandType.Text)
            Return cmd.Fill()
        End Using
    End Function

    ''' <summary>
    ''' Runs when the base class raises AfterCreate, using the caller's CurrentCMD. AddContact runs
    ''' before the parameters are built, so the ContactId sent is read from ContactInfo after that
    ''' call.
    ''' </summary>
    Private Sub PersonAccount_AfterCreate(CurrentCMD As CustomCommand) Handles Me.AfterCreate
        Dim CMD As New CustomCommand("STPCreatePerson", CurrentCMD:=CurrentCMD)
        If ContactInfo IsNot Nothing Then ContactInfo.AddContact(CurrentCMD)
        CMD.Parameters("AccountCode", AccountCode,
                       "GroupId1", GroupId1, "GroupId2", GroupId2,
                       "PersonKind", PersonKind,
                       "VisitorPer", VisitorPer,
                       "Comment", Comment, "Introducer", Introducer,
                       "SalePriceNo", SalePriceNo, "ContactId", ContactId,
                       "Code", Code,
                       "VisitorCostAcc", VisitorCostAcc,
                       "VisitorBaseAmmount", VisitorBaseAmmount,
                       "VisitorIncreaseAmmount", VisitorIncreaseAmmount,
                       "VisitorIncreasePer", VisitorIncreasePer,
                       "VisitorAutoDoc", VisitorAutoDoc,
                               "VisitorGoodActiveStat", VisitorGoodActiveStat,
                               "VisitorPerActiveStat", VisitorPerActiveStat,
                               "VisitorGoodGroupCode", VisitorGoodGroupCode,
                       "VisitorPerChanging", VisitorPerChanging,
                       "OutSidePerson", OutSidePerson,
                       "ShopName", ShopName, "CardNo", CardNo, "IDCard1", IDCard1,
                       "IDCard2", IDCard2, "BirthDay", BirthDay, "Pass", Pass, "Credit", Credit,
                       "PersonCommercial", Commercial,
                       "PersonCutomerKind", CustomerKind, "ShippComment", ShippComment,
                       "Resume", Resumes,
                       "Visitor1SysCode", Visitor1SysCode,
                       "Visitor2SysCode", Visitor2SysCode,
                       "VisitorColor", VisitorColor.ToArgb,
                       "IsDriver", IsDriver,
                       "IsDistributor", IsDistributor,
                       "IsEmployee", IsEmployee,
                       "TaxPersonKind", TaxPersonKind)
        CMD.Execute(True)
        CMD.Dispose()
    End Sub

    ''' <summary>
    ''' Handles the contact first, then writes every person field through STPEditPerson on the same
    ''' CurrentCMD.
    ''' </summary>
    Private Sub PersonAccount_AfterEdit(CurrentCMD As CustomCommand) Handles Me.AfterEdit
        If Equals(OldContactInfo, ContactInfo) = False Then
            If ContactInfo IsNot Nothing Then
                ' A contact with no previous object, or with ContactID still 0, is new, so it is
                ' added rather than edited.
                If OldContactInfo Is Nothing Or ContactInfo.ContactID = 0 Then
                    ContactInfo.AddContact(CurrentCMD)
                Else
                    ContactInfo.EditContact(CurrentCMD)
                End If
            Else
                ' ContactInfo was cleared. The old contact is removed only if the user answers
                ' Yes; the default button is No.
                If MyMsgBox(ToString() & vbNewLine & My.Resources.DeleteContactInfo,
                            vbYesNo + vbQuestion + vbDefaultButton2) = vbYes Then
                    OldContactInfo.RemoveContact(CurrentCMD)
                End If
            End If
        End If
        ' The ContactId sent here is 0 when ContactInfo is Nothing, whether or not the user chose
        ' to remove the old contact.
        Dim CMD As New CustomCommand("STPEditPerson", CurrentCMD:=CurrentCMD)
        CMD.Parameters("AccountCode", AccountCode, "Code", Code,
                               "GroupId1", GroupId1,
                               "GroupId2", GroupId2, "PersonKind", PersonKind,
                               "VisitorPer", VisitorPer,
                               "Comment", Comment, "Introducer", Introducer,
                               "SalePriceNo", SalePriceNo, "ContactId", ContactId,
                               "VisitorCostAcc", VisitorCostAcc,
                               "VisitorBaseAmmount", VisitorBaseAmmount,
                               "VisitorIncreaseAmmount", VisitorIncreaseAmmount,
                               "VisitorIncreasePer", VisitorIncreasePer,
                               "VisitorAutoDoc", VisitorAutoDoc,
                               "VisitorGoodActiveStat", VisitorGoodActiveStat,
                               "VisitorPerActiveStat", VisitorPerActiveStat,
                               "VisitorGoodGroupCode", VisitorGoodGroupCode,
                               "VisitorPerChanging", VisitorPerChanging,
                               "OutSidePerson", OutSidePerson,
                               "ShopName", ShopName, "CardNo", CardNo, "IDCard1", IDCard1,
                               "IDCard2", IDCard2, "BirthDay", BirthDay, "Pass", Pass, "Credit", Credit,
                               "PersonCommercial", Commercial, "PersonCutomerKind", CustomerKind,
                               "ShippComment", ShippComment,
                       "Resume", Resumes,
                       "Visitor1SysCode", Visitor1SysCode,
                       "Visitor2SysCode", Visitor2SysCode,
                       "VisitorColor", VisitorColor.ToArgb,
                       "IsDriver", IsDriver,
                       "IsDistributor", IsDistributor,
                       "IsEmployee", IsEmployee,
                       "TaxPersonKind", TaxPersonKind)
        CMD.Execute(True)
        CMD.Dispose()
    End Sub

    ''' <summary>
    ''' Before the account is deleted, the user is asked about its contact. Answering No keeps the
    ''' contact record while the person is deleted.
    ''' </summary>
    Private Sub PersonAccount_BeforeDelete(CurrentCMD As CustomCommand) Handles Me.BeforeDelete
        If ContactId <> 0 Then
            If MyMsgBox(ToString() & vbNewLine & My.Resources.DeleteContactInfo,
                        vbYesNo + vbQuestion + vbDefaultButton2) = vbYes Then ContactInfo.RemoveContact(CurrentCMD)
        End If
    End Sub
End Class
''' <summary>
''' Exception thrown by GetInfo when STPGetPerson returns no row; its message comes from the
''' PersonNotFoundException resource.
''' </summary>
Public Class EXCPersonNotFound
    Inherits MyObjects.CustomException

    Public Sub New()
        MyBase.New(My.Resources.PersonNotFoundException)
    End Sub
End Class
