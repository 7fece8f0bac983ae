Imports PelvaVel
Imports PelvaVel.MySqlServer
Imports PelvaVel.myTools

''' <summary>
''' The program's users, their groups and each group's policies, kept in the tables Users, Groups,
''' Policys and GroupPolicys. A password is stored as the MD5 of its corrected text, read as ASCII.
''' </summary>
Public Class UsermanagerCls

    ''' <summary>
    ''' Being a Structure, a Users value is copied on every assignment and when passed ByVal, so
    ''' SaveUser's writes to its UID and Disable never reach the caller's variable; callers take the
    ''' UID from SaveUser's return value instead.
    ''' </summary>
    Public Structure Users
        ''' <summary>
        ''' 0 has three roles: UsersTable reads it as every user, SaveUser as a new row to insert,
        ''' and GetUser returns a Users whose UID is 0 when nothing matched.
        ''' </summary>
        Public UID As Integer
        Public UName As String
        ''' <summary>
        ''' ToUser reads a NULL column as an empty string, and SaveUser writes this field exactly as
        ''' given, so it must already hold the form meant for the table.
        ''' </summary>
        Public PassWord As String
        Public SecureLevel As Integer
        Public UserGroupId As Integer
        ''' <summary>
        ''' A NULL in the column reads as False, so such a user counts as enabled for UsersTable's
        ''' OnlyEnabled filter.
        ''' </summary>
        Public Disable As Boolean

        ''' <summary>
        ''' Built once; UserGroupId keeps its default 0 and PassWord stays Nothing.
        ''' </summary>
        Private Shared ReadOnly _SystemStartUpUser As New Users With {.UID = -1, .UName = "System", .SecureLevel = 3}
        ''' <summary>
        ''' The user of the maintenance switches, before any login. GetUserPolicy allows it everything.
        ''' </summary>
        Public Shared ReadOnly Property SystemStartUpUser As Users
            Get
                ' Returns a copy of the shared value, so a caller changing its fields leaves the
                ' stored user untouched.
                Return _SystemStartUpUser
            End Get
        End Property
        ''' <summary>
        ''' Stands for the admin user while Login runs, before anyone has signed in.
        ''' </summary>
        Public Shared ReadOnly Property AdminStartUpUser As Users
            Get
                ' Made anew on each read, so it picks up UserLoginManager's admin ids and the
                ' resource text as they stand at that moment.
                Return New Users With {.UID = UserLoginManager.AdminUserID, .UName = My.Resources.AdminUser,
                                       .SecureLevel = 3, .UserGroupId = UserLoginManager.AdminGroupID}
            End Get
        End Property
    End Structure

    ''' <summary>
    ''' Unlike Users and Policys this is a class, so changing a Groups taken from a GroupsTable
    ''' array changes that array's element too.
    ''' </summary>
    Public Class Groups
        Public GroupId As Integer
        Public GroupName As String
    End Class

    ''' <summary>
    ''' One policy of a group. PolicyValue 1 allows it; 0, and 2 for a partly checked parent, do not.
    ''' </summary>
    Public Structure Policys
        Public PolicyID As Integer
        Public PolicyName As String
        ''' <summary>
        ''' PolicysTable sorts only by PolicyID, so its parents-before-children order holds only
        ''' while every parent row has a smaller id than its children.
        ''' </summary>
        Public ParentID As Integer
        ''' <summary>
        ''' A group with no row for the policy also reads as 0, both in PolicysTable and because
        ''' AddPolicy never stores a zero.
        ''' </summary>
        Public PolicyValue As Integer

        ''' <summary>
        ''' Only PolicyValue is set; PolicyID, PolicyName and ParentID keep their defaults, so the
        ''' value carries a verdict rather than a particular policy.
        ''' </summary>
        Public Shared ReadOnly Property Allowed As Policys
            Get
                Return New Policys With {.PolicyValue = 1}
            End Get
        End Property
        ''' <summary>
        ''' All fields keep their defaults, so PolicyValue is 0 and the value reads as not allowed.
        ''' </summary>
        Public Shared ReadOnly Property Empty As Policys
            Get
                Return New Policys
            End Get
        End Property
    End Structure

    ''' <summary>
    ''' Ids of the rows of table Policys. Grid reports use 100000 + their grid id.
    ''' </summary>
    Public Enum PolicyEnum
            ''' <summary>
            ''' Members run from 1 to 167 in steps of one with none skipped, and members sharing a
            ''' prefix sit together, e.g. Invoice_Sell = 105 through Invoice_Sell_EditLimited = 110.
            ''' </summary>
            Account_Bank = 1
            Account_Bank_Add_Edit = 2
            Account_Cash = 3
            Account_Cash_MultiCash = 4
            Account_Cash_ShowCashRemain = 5
            Account_CheckIn = 6
            Account_CheckOut = 7
            Account_Cost = 8
            Account_Cost_Add_Edit = 9
            Account_Customer = 10
            Account_Customer_Add = 11
            Account_Customer_Edit = 12
            Account_Factors = 13
            Account_GhestIn = 14
            Account_Motefarreghe = 15
            Account_Motefarreghe_Add_Edit = 16
            Account_Person = 17
            Account_Person_Add = 18
            Account_Person_Credit = 19
            Account_Person_Edit = 20
            Account_Person_Main = 21
            Account_ShowInfo = 22
            Admin_InvoiceDaramad = 23
            Anbar_Access_BenefitAndCost = 24
            Anbar_Access_ChangePrice = 25
            Anbar_Access_DiscountFee = 26
            Anbar_Access_DiscountPer1 = 27
            Anbar_Access_DiscountPer2 = 28
            Anbar_Access_LimitBetweenSalePrice4And5 = 29
            Anbar_Access_SalePrice1 = 30
            Anbar_Access_SalePrice2 = 31
            Anbar_Access_SalePrice3 = 32
            Anbar_Access_SalePrice4 = 33
            Anbar_Access_SalePrice5 = 34
            Anbar_Good_Add = 35
            Anbar_Good_BuyPrice = 36
            Anbar_Good_Edit = 37
            Anbar_Good_GoodCard = 38
            Anbar_Good_ShowInfo = 39
            Anbar_Ignor_Availability = 40
            Anbar_SellUnderAndAbovePrice = 41
            DistributionList = 42
            DistributionList_Add = 43
            DistributionList_Delete = 44
            DistributionList_Edit = 45
            Document_AddOutOfDate = 46
            Document_AddTemp = 47
            Document_EditLimited = 48
            Document_HeadEdit = 49
            Document_IgnorCredit = 50
            DocUment_OpeningBalance = 51
            document_SimpleRowEdit = 52
            Documnet = 53
            Documnet_Add = 54
            Documnet_Combine = 55
            Documnet_Delete = 56
            Documnet_RowEdit = 57
            eShop_InvoiceList = 58
            eShop_LogList = 59
            eShop_LogSyncedList = 60
            eShop_NewInvoiceList = 61
            eShop_NewUserList = 62
            eShop_PersonList = 63
            eShop_Setting = 64
            eShop_SyncList = 65
            GridLists = 66
            Inventory_TransferIn = 67
            Inventory_TransferIn_Add = 68
            Inventory_TransferIn_AddTemp = 69
            Inventory_TransferIn_Delete = 70
            Inventory_TransferIn_Edit = 71
            Inventory_TransferOut = 72
            Inventory_TransferOut_Add = 73
            Inventory_TransferOut_AddTemp = 74
            Inventory_TransferOut_Delete = 75
            Inventory_TransferOut_Edit = 76
            Inventory_TransferOut_InsertAuto = 77
            Inventory_TransferOut_JustImportByDocDetail = 78
            Invoice_Amani = 79
            Invoice_Amani_Add = 80
            Invoice_Amani_Delete = 81
            Invoice_Amani_Edit = 82
            Invoice_Buy = 83
            Invoice_Buy_Add = 84
            Invoice_Buy_AddOutOfDate = 85
            Invoice_Buy_Delete = 86
            Invoice_Buy_Edit = 87
            Invoice_Buy_EditLimited = 88
            Invoice_FromBuy = 89
            Invoice_FromBuy_Add = 90
            Invoice_FromBuy_AddOutOfDate = 91
            Invoice_FromBuy_Delete = 92
            Invoice_FromBuy_Edit = 93
            Invoice_FromBuy_EditLimited = 94
            Invoice_FromSell = 95
            Invoice_FromSell_Add = 96
            Invoice_FromSell_AddOutOfDate = 97
            Invoice_FromSell_Delete = 98
            Invoice_FromSell_Edit = 99
            Invoice_FromSell_EditLimited = 100
            Invoice_Movaghat = 101
            Invoice_Movaghat_Add = 102
            Invoice_Movaghat_Delete = 103
            Invoice_Movaghat_Edit = 104
            Invoice_Sell = 105
            Invoice_Sell_Add = 106
            Invoice_Sell_AddOutOfDate = 107
            Invoice_Sell_Delete = 108
            Invoice_Sell_Edit = 109
            Invoice_Sell_EditLimited = 110
            Invoice_TransferIn = 111
            Invoice_TransferIn_Add = 112
            Invoice_TransferIn_AddOutOfDate = 113
            Invoice_TransferIn_Delete = 114
            Invoice_TransferIn_Edit = 115
            Invoice_TransferIn_EditLimited = 116
            Invoice_TransferOut = 117
            Invoice_TransferOut_Add = 118
            Invoice_TransferOut_AddOutOfDate = 119
            Invoice_TransferOut_Delete = 120
            Invoice_TransferOut_Edit = 121
            Invoice_TransferOut_EditLimited = 122
            InvoiceRowEdit = 123
            LayOut_Print = 124
            LayOuts_Export = 125
            LayOuts_Print_Select = 126
            LayOuts_Select = 127
            LayoutsLists = 128
            ManagerDashboard_Chart = 129
            ManagerDashboard_Chart_Benefit = 130
            ManagerDashboard_Chart_CashAndBank = 131
            ManagerDashboard_Chart_Checks = 132
            ManagerDashboard_Chart_Cost = 133
            ManagerDashboard_Chart_Goods = 134
            ManagerDashboard_Chart_Person = 135
            ManagerDashboard_Chart_Sales = 136
            ManagerDashboard_Chart_Visitors = 137
            ManagerDashboard_Chart_Zone = 138
            ManagerDashboard_Design_Create = 139
            ManagerDashboard_Design_Delete = 140
            ManagerDashboard_Design_Edit = 141
            ManagerDashboard_DesignedAccess = 142
            ManagerDashboard_MainPage = 143
            ManagerDashboard_MainPage_CostCurrentMonth = 144
            ManagerDashboard_MainPage_CreditPerson = 145
            ManagerDashboard_MainPage_DebtorPerson = 146
            ManagerDashboard_MainPage_SalesChart = 147
            ManagerDashboard_MainPage_SalesReturnChart = 148
            ManagerDashboard_MainPage_SalseCurrentMonth = 149
            ManagerDashboard_MainPage_StockRemain = 150
            ManagerDashboard_MainPage_VisitorList = 151
            Movadian_InvoiceList = 152
            Movadian_Setting = 153
            Pricing = 154
            Pricing_Delete = 155
            Pricing_Edit = 156
            PrintLayoutsLists = 157
            Program_Backup = 158
            Scadule_All = 159
            Setting_Users = 160
            StockChecking = 161
            StockChecking_Delete = 162
            StockChecking_Edit = 163
            TransferWareHouse = 164
            TransferWareHouse_Delete = 165
            TransferWareHouse_Edit = 166
            ''' <summary>
            ''' The highest member; every id here stays far below the 100000 offset that grid
            ''' reports add, so the two ranges do not meet.
            ''' </summary>
            WareHouses = 167
    End Enum

    ''' <summary>
    ''' Only PassWord and Disable pass through DataTools.NullFilter; UID, UName, SecureLevel and
    ''' UserGroupId are converted straight from the row, so those columns must hold values.
    ''' </summary>
    Private Shared Function ToUser(r As DataRow) As Users
        Return New Users With {.UID = r("UID"), .UName = r("UName"), .PassWord = DataTools.NullFilter(r("PassWord"), ""),
                               .SecureLevel = r("SecureLevel"), .UserGroupId = r("UserGroupId"),
                               .Disable = DataTools.NullFilter(r("Disable"), False)}
    End Function

    ''' <summary>
    ''' UID 0 gives every user. The emergency user is left out unless asked for, and so are disabled
    ''' users when OnlyEnabled is set.
    ''' </summary>
    Public Shared Function UsersTable(Optional UID As Integer = 0, Optional WithEmergencyUser As Boolean = False, Optional OnlyEnabled As Boolean = False) As Users()
        ' The test "@UID = 0 OR UID = @UID" lets one statement serve both modes: with 0 the first
        ' part is true for every row, otherwise only the row with that UID passes.
        Using cmd As New CustomCommand("SELECT UID, UName, PassWord, SecureLevel, UserGroupId, Disable FROM Users WHERE @UID = 0 OR UID = @UID ORDER BY UID", Nothing, CommandType.Text)
            cmd.Parameters("@UID", UID)
            ' Both filters run in memory after the rows are read. Example: UsersTable(0, False,
            ' True) over user 1 (enabled), user 2 (Disable NULL) and the emergency user gives
            ' users 1 and 2, since NULL reads as False; UsersTable(EmergencyUserID) alone gives an
            ' empty array unless WithEmergencyUser is set.
            Return (From r As DataRow In cmd.Fill.Rows
                    Let u = ToUser(r)
                    Where (WithEmergencyUser OrElse u.UID <> UserLoginManager.EmergencyUserID) AndAlso Not (OnlyEnabled AndAlso u.Disable)
                    Select u).ToArray
        End Using
    End Function

    ''' <summary>
    ''' By UID when it is not 0, else by name. A user with UID 0 when there is no such user.
    ''' </summary>
    Public Shared Function GetUser(UID As Integer, UName As String) As Users
        ' The @UID tests in both branches make the lookups exclusive: UID 7 with any name finds
        ' only UID 7, while UID 0 searches by the name alone.
        Using cmd As New CustomCommand("SELECT UID, UName, PassWord, SecureLevel, UserGroupId, Disable FROM Users WHERE (@UID <> 0 AND UID = @UID) OR (@UID = 0 AND UName = @UName)", Nothing, CommandType.Text)
            ' A Nothing name is replaced by an empty string before it is bound.
            cmd.Parameters("@UID", UID, "@UName", If(UName, ""))
            Dim dt = cmd.Fill
            ' Nothing as the result of a Structure function gives the default Users: UID 0,
            ' strings Nothing, SecureLevel 0, Disable False; callers tell "not found" by UID = 0.
            If dt.Rows.Count = 0 Then Return Nothing
            ' There is no ORDER BY, so when a name matches more than one row, which of them comes
            ' first is left to the server.
            Return ToUser(dt.Rows(0))
        End Using
    End Function

    ''' <summary>
    ''' Adds the user when its UID is 0, else edits it; KeepPassWord leaves the stored password as it
    ''' is. Returns the user's UID.
    ''' </summary>
    Public Shared Function SaveUser(User As Users, KeepPassWord As Boolean, Disable As Boolean) As Integer
        ' Changes only this method's copy of User, making the Disable argument win over whatever
        ' the passed user held.
        User.Disable = Disable
        ' KeepPassWord plays no part in this branch: a new user always gets User.PassWord written.
        If User.UID = 0 Then
            Using cmd As New CustomCommand("INSERT INTO Users (UName, PassWord, SecureLevel, UserGroupId, Disable) VALUES (@UName, @PassWord, @SecureLevel, @UserGroupId, @Disable)", Nothing, CommandType.Text)
                cmd.Parameters("@UName", User.UName, "@PassWord", User.PassWord, "@SecureLevel", User.SecureLevel, "@UserGroupId", User.UserGroupId, "@Disable", Disable)
                cmd.Execute()
            End Using
            ' The new UID is read back as the highest UID carrying this name, so if an older user
            ' already has the name, the fresh row is found only as long as its UID is the larger
            ' one.
            Using cmd As New CustomCommand("SELECT MAX(UID) FROM Users WHERE UName = @UName", Nothing, CommandType.Text)
                cmd.Parameters("@UName", User.UName)
                User.UID = cmd.ExecuteScalar
            End Using
        Else
            ' With KeepPassWord the SET list ends at Disable and the PassWord column is left out,
            ' giving "UPDATE Users SET UName = @UName, SecureLevel = @SecureLevel, UserGroupId =
            ' @UserGroupId, Disable = @Disable WHERE UID = @UID"; otherwise ", PassWord =
            ' @PassWord" is added before the WHERE.
            Using cmd As New CustomCommand("UPDATE Users SET UName = @UName, SecureLevel = @SecureLevel, UserGroupId = @UserGroupId, Disable = @Disable" &
                                           If(KeepPassWord, "", ", PassWord = @PassWord") & " WHERE UID = @UID", Nothing, CommandType.Text)
                cmd.Parameters("@UID", User.UID, "@UName", User.UName, "@SecureLevel", User.SecureLevel, "@UserGroupId", User.UserGroupId, "@Disable", Disable)
                ' @PassWord is bound only when the statement text built above names it.
                If Not KeepPassWord Then cmd.Parameters("@PassWord", User.PassWord)
                cmd.Execute()
            End Using
        End If
        ' Either the inserted row's id or the UID passed in, whether or not the UPDATE touched a
        ' row.
        Return User.UID
    End Function

    Public Shared Function GroupsTable() As Groups()
        Using cmd As New CustomCommand("SELECT GroupId, GroupName FROM Groups ORDER BY GroupId", Nothing, CommandType.Text)
            ' GroupName is read without a NULL filter, unlike the PassWord and Disable fields in
            ' ToUser.
            Return (From r As DataRow In cmd.Fill.Rows Select New Groups With {.GroupId = r("GroupId"), .GroupName = r("GroupName")}).ToArray
        End Using
    End Function

    ''' <summary>
    ''' Returns the new group's id.
    ''' </summary>
    Public Shared Function AddGroup(GroupName As String) As Integer
        Using cmd As New CustomCommand("INSERT INTO Groups (GroupName) VALUES (@GroupName)", Nothing, CommandType.Text)
            cmd.Parameters("@GroupName", GroupName)
            cmd.Execute()
        End Using
        ' Same read-back as in SaveUser: the highest GroupId with this name, which is the new row
        ' as long as no other group with that name has a larger id.
        Using cmd As New CustomCommand("SELECT MAX(GroupId) FROM Groups WHERE GroupName = @GroupName", Nothing, CommandType.Text)
            cmd.Parameters("@GroupName", GroupName)
            Return cmd.ExecuteScalar
        End Using
    End Function

    Public Shared Sub EditGroup(GroupId As Integer, GroupName As String)
        Using cmd As New CustomCommand("UPDATE Groups SET GroupName = @GroupName WHERE GroupId = @GroupId", Nothing, CommandType.Text)
            cmd.Parameters("@GroupId", GroupId, "@GroupName", GroupName)
            cmd.Execute()
        End Using
    End Sub

    ''' <summary>
    ''' Every policy, parents before their children, with the value the group holds for it (0 when
    ''' it holds none).
    ''' </summary>
    Public Shared Function PolicysTable(GroupId As Integer) As Policys()
        ' The GroupId test sits in the ON clause, not in WHERE, so every policy survives the LEFT
        ' JOIN and only PolicyValue comes back NULL where the group has no row; the same test in
        ' WHERE would drop those policies.
        Using cmd As New CustomCommand("SELECT P.PolicyID, P.PolicyName, P.ParentID, G.PolicyValue FROM Policys P LEFT JOIN GroupPolicys G ON G.PolicyID = P.PolicyID AND G.GroupId = @GroupId ORDER BY P.PolicyID", Nothing, CommandType.Text)
            cmd.Parameters("@GroupId", GroupId)
            ' The NULL from the join becomes 0, the same as a stored 0.
            Return (From r As DataRow In cmd.Fill.Rows
                    Select New Policys With {.PolicyID = r("PolicyID"), .PolicyName = r("PolicyName"), .ParentID = r("ParentID"),
                                             .PolicyValue = DataTools.NullFilter(r("PolicyValue"), 0)}).ToArray
        End Using
    End Function

    ''' <summary>
    ''' AddPolicy only inserts, so calling this first makes a save replace the group's set instead
    ''' of adding rows on top of it.
    ''' </summary>
    Public Shared Sub RemoveAllPolicy(GroupId As Integer)
        Using cmd As New CustomCommand("DELETE FROM GroupPolicys WHERE GroupId = @GroupId", Nothing, CommandType.Text)
            cmd.Parameters("@GroupId", GroupId)
            cmd.Execute()
        End Using
    End Sub

    ''' <summary>
    ''' Stores the policies that hold a value; a missing row reads as 0.
    ''' </summary>
    Public Shared Sub AddPolicy(GroupId As Integer, Policys As Policys())
        ' One INSERT per kept policy. Example: values 1, 0 and 2 for policy ids 4, 5 and 6 write
        ' two rows, for ids 4 and 6.
        For Each P In Policys
            ' Zeros need no row, since PolicysTable reads a missing row back as 0.
            If P.PolicyValue = 0 Then Continue For
            Using cmd As New CustomCommand("INSERT INTO GroupPolicys (GroupId, PolicyID, PolicyValue) VALUES (@GroupId, @PolicyID, @PolicyValue)", Nothing, CommandType.Text)
                cmd.Parameters("@GroupId", GroupId, "@PolicyID", P.PolicyID, "@PolicyValue", P.PolicyValue)
                cmd.Execute()
            End Using
        Next
    End Sub

    ''' <summary>
    ''' Written in the form AddEditGroupForm.GetLimitedDay reads: "doc;invoice".
    ''' </summary>
    Public Shared Sub SaveLimitedDayEdit(GroupId As Integer, DocDays As Object, InvoiceDays As Object)
        ' Val reads each argument's leading number, so DocDays "3" and InvoiceDays 10 for group 5
        ' store "3;10" under the key "Program.LimitedDayEdit5".
        MySetting.SqlSaveSetting("Program.LimitedDayEdit" & GroupId, Val(DocDays) & ";" & Val(InvoiceDays), MySetting.SettingType.Program)
    End Sub
End Class
