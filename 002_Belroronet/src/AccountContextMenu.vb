Imports Belroro.net.FlexibleDetailContextMenu
''' <summary>
''' Menu for an account row: the document commands of the account (PersonDocMenus for a person,
''' UpAccountDocMenus for any other account) with its ledger as the default action.
''' </summary>
Class AccountContextMenu
    Implements SpecialMenuInterface
    Public Event ListChanged() Implements SpecialMenuInterface.ListChanged
    Dim Lists As New Collection
    Dim AccCode As Integer
    Private WithEvents PersonMenus As PersonDocMenus
    Private WithEvents UpMenus As UpAccountDocMenus

    Sub New(ByVal AccountCode As Integer)
        AccCode = AccountCode
        Dim Strip As ContextMenuStrip
        If AccountCode > 0 AndAlso New AccountCls(AccountCode, 0, True).Code0 = AccountCls.CSTAcountCode0.Person Then
            PersonMenus = New PersonDocMenus
            Strip = PersonMenus.ContMenuWithList
        Else
            UpMenus = New UpAccountDocMenus
            Strip = UpMenus.ContMenuWithList
        End If
        ' Adding an item to another menu takes it out of Strip, so the items are listed first.
        Dim Items(Strip.Items.Count - 1) As ToolStripItem
        Strip.Items.CopyTo(Items, 0)
        For Each Item As ToolStripItem In Items
            Lists.Add(Item)
        Next
    End Sub

    ReadOnly Property DefaultAction As DefaultActionDefinition Implements SpecialMenuInterface.DefaultAction
        Get
            Return New DefaultActionDefinition(AddressOf ShowList)
        End Get
    End Property

    ReadOnly Property MenuList As Collection Implements SpecialMenuInterface.MenuList
        Get
            Return Lists
        End Get
    End Property

    Private Sub ShowList(ByVal sender As Object, ByVal e As EventArgs)
        ShowAccountList(AccCode)
    End Sub

    Private Sub Menus_GetAccountCode(ByRef Code As Integer) Handles PersonMenus.GetAccountCode, UpMenus.GetAccountCode
        Code = AccCode
    End Sub

    Private Sub Menus_DocChanged() Handles PersonMenus.DocChanged, UpMenus.DocChanged
        RaiseEvent ListChanged()
    End Sub

    ''' <summary>
    ''' Opens the ledger of the account AccountCode (AccountDocDetailForm).
    ''' </summary>
    Public Shared Sub ShowAccountList(ByVal AccountCode As Integer)
        Try
            AccountDocDetailForm.CustomShow(AccountCode)
        Catch ex As Exception
            PelvaVel.MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub
End Class
