' Links a local person record in PersonTbl, keyed by an integer accounting code, to a user in the
' remote shop API, keyed by a string id. Constructors set up the link from either side: from the
' accounting code they look up the shop id, and from the shop id they fetch the remote user and
' then read the accounting code. The shopId field is shared state, written by the user setter,
' GetShopId and AddUser, and read by UpdateUserAccountSysCode. The remote API is always called
' first, and PersonTbl is written only after it succeeds.
Option Compare Text
Imports PelvaVel
Imports PelvaVel.MySqlServer
Imports PelvaVel.myTools
Imports PelvaVel.myTools.DataTools

Public Class eShopUserService

    Private eShopApi As IEShopApi
    Private personAccount As PersonAccount
    Public shopId As String = ""
    Private _user As UserViewModel
    ''' <summary>
    ''' The setter copies value.id into shopId, so assigning Nothing throws.
    ''' </summary>
    Public Property user As UserViewModel
        Get
            Return _user
        End Get
        Set(value As UserViewModel)
            _user = value
            shopId = value.id

        End Set
    End Property
    ''' <summary>
    ''' With no account loaded, the getter returns 0. The setter ignores values of 0 or less, so
    ''' assigning 0 keeps any account already loaded.
    ''' </summary>
    Public Property accountSysCode As Integer
        Get
            If personAccount IsNot Nothing Then Return personAccount.AccountCode
            Return Nothing
        End Get
        Set(value As Integer)
            If value > 0 Then personAccount = New PersonAccount(value)
        End Set
    End Property
    Public Sub New()
        eShopApi = New EShopApi
    End Sub

    ''' <summary>
    ''' A code of 0 or less leaves personAccount as Nothing, and GetShopId then fails while building
    ''' its query.
    ''' </summary>
    Public Sub New(accountSysCode As Integer)
        eShopApi = New EShopApi
        Me.accountSysCode = accountSysCode
        GetShopId()
    End Sub


    Public Sub New(eShopId As String)
        eShopApi = New EShopApi
        shopId = eShopId
        user = New UserViewModel
        user.id = eShopId
        ' The constructor blocks until the API call finishes. Failures arrive wrapped in an
        ' AggregateException.
        Task.Run(Function() GetUserById(eShopId)).Wait()
        Call GetInfo()
    End Sub
    Private Sub GetInfo()
        ' Single quotes are doubled so shopId can sit inside a SQL literal. Any read error is
        ' swallowed and leaves the state unchanged.
        Using cmd As New CustomCommand($"select FK_AccountSysCode from PersonTbl where eShopId='{Replace(shopId, "'", "''")}'")
            Try
                If cmd.Read Then accountSysCode = cmd.Field("FK_AccountSysCode", 0) Else accountSysCode = 0
            Catch ex As Exception
            End Try
        End Using
    End Sub
    Private Sub GetShopId()
        Using cmd As New CustomCommand($"select eShopId from PersonTbl where FK_AccountSysCode='{personAccount.AccountCode}'")
            Try
                ' When no row is found, 0 is assigned, which the setter ignores. shopId keeps its
                ' earlier value.
                If Not cmd.Read Then accountSysCode = 0 Else shopId = cmd.Field("eShopId", "")
            Catch ex As Exception
            End Try
        End Using
    End Sub
    Public Shared Function GetSuggestionAccountSysCodeByMobile(mobile As String) As Integer
        Dim _accountSysCode As Integer = 0
        Dim _contactId As Integer = 0
        ' The wildcards match any mobile containing the input, so "912" matches "09121234567".
        ' Top(1) takes just one of the matches. The result is 0 when no contact, no positive id,
        ' no person row or any error is found.
        Dim cmd As New CustomCommand($"SELECT Top(1) ID FROM VW_ContactId_ContactSumary where Mobile like '%{Replace(mobile, "'", "''")}%'")

        Try
            If cmd.Read = False Then
                _accountSysCode = 0
            Else
                _contactId = cmd.Field("ID", 0)
                If _contactId > 0 Then
                    ' The first command is disposed before the variable is reused. Finally
                    ' disposes only the command the variable holds at the end.
                    cmd.Dispose()
                    cmd = New CustomCommand($"select FK_AccountSysCode from PersonTbl where ContactId={_contactId}")
                    If cmd.Read Then _accountSysCode = cmd.Field("FK_AccountSysCode", 0)
                End If
            End If
            Return _accountSysCode
        Catch ex As Exception
            Return _accountSysCode
        Finally
            cmd.Dispose()
        End Try
    End Function

    Public Function UpdateUserAccountSysCode() As Boolean
        ' Requires personAccount to be set. Returns True whenever Execute does not throw, even if
        ' no row matched.
        Using cmd As New CustomCommand($"Update PersonTbl set eShopId='{Replace(shopId, "'", "''")}' where FK_AccountSysCode={personAccount.AccountCode}")
            Try
                cmd.Execute(False)
                Return True
            Catch ex As Exception
                Throw ex
            End Try
        End Using
    End Function
    Public Async Function GetUserById(userId As String) As Task(Of UserViewModel)
        Try
            Me.user = Await eShopApi.GetUserById(userId)

            ' An empty id coming back from the API is treated as a missing user.
            If Me.user.id = "" Then Throw New Exception(My.Resources.eShop_UserNotFoundErr)
            Return Me.user
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Async Function SetUserAccountSysCode() As Task(Of Boolean)
        Try
            Dim ViewModel As New UserModifyViewModel
            Dim UpdateResult As Boolean
            ' Needs both a loaded account and a remote user id. Otherwise EXCPersonNotFound is
            ' thrown.
            If personAccount IsNot Nothing And user.id <> "" Then
                ViewModel.Id = user.id
                ViewModel.AccountingId = personAccount.AccountCode
                ViewModel.AccountType = personAccount.TaxPersonKind
                ViewModel.Remain = personAccount.Remain
                ViewModel.PriceLevel = personAccount.SalePriceNo
                ViewModel.TaxCode = user.taxCode
                UpdateResult = Await eShopApi.SetAccountingCodeForUser(ViewModel)

                ' If the API reports False, nothing is returned explicitly, so the result is False
                ' and PersonTbl is left untouched.
                If UpdateResult Then Return UpdateUserAccountSysCode()

            Else
                Throw New EXCPersonNotFound()
            End If


        Catch ex As Exception
                Throw ex
            End Try
    End Function
    Public Async Function ModifySuspend(isSuspend As Boolean, suspendMessage As String) As Task(Of Boolean)

        Try

            Dim SuspendAPIResault As Boolean
            Dim ViewModelUserSuspendView As New UserSuspendViewModel

            ViewModelUserSuspendView.Id = user.id
            ViewModelUserSuspendView.IsSuspend = isSuspend
            ViewModelUserSuspendView.SuspendMessage = suspendMessage
            ' Any exception, including one from a Nothing user, becomes False.
            SuspendAPIResault = Await eShopApi.ModifyUserSuspend(ViewModelUserSuspendView)

            If SuspendAPIResault = True Then
                Return True
            Else
                Return False
            End If

        Catch ex As Exception
            Return False
        End Try
    End Function
    Public Async Function AddUser(dr As DataRow) As Task(Of Boolean)

        Try
            Dim aviewModel As New AddUserViewModel

            With aviewModel
                ' The row must carry all of these columns. RoleId is fixed at 2 and TaxCode is
                ' sent empty.
                .AccountingId = NullFilter(dr("FK_AccountSysCode"), 0)
                .AccountType = NullFilter(dr("Fk_TaxPersonKindId"), 1)
                .Phone = NullFilter(dr("Mobile"), "")
                .Email = NullFilter(dr("email"), "")
                .Fullname = NullFilter(dr("Title"), "")
                .IdCode = NullFilter(dr("MeliCode"), "")
                .PriceLevel = NullFilter(dr("SalePriceNo"), 0)
                .Remain = NullFilter(dr("Remain"), 0)
                .TaxCode = ""
                .RoleId = 2
            End With
            'AddUser
            shopId = Await eShopApi.AddUser(aviewModel)
        ' The update's result is ignored, and True is returned even when the API gives back an
        ' empty id.
        If Me.shopId <> "" Then UpdateUserAccountSysCode()
            Return True
        Catch ex As Exception
            Throw ex
        End Try
    End Function

End Class
