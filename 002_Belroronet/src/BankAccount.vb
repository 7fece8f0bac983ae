' Holds a bank-type account and saves it through stored procedures. The base class raises
' AfterCreate, AfterEdit and BeforeDelete, and each handler does its database work on the command
' that the base class passes in. A contact record is saved first, and the bank row is saved after
' it. OldContactInfo keeps the last loaded or saved contact, so an edit can tell whether to add,
' edit or remove the contact. The constructor that takes an account code loads the row through
' GetInfo.
Imports PelvaVel

Public Class BankAccount
    Inherits AccountCls
    Public Comment As String
    Public Manager As String
    Public AccountNo As String
    Public CardNo As String
    Public Iban As String
    Public PaySwitchNo As String
    Public ShoppingNo As String
    Public TerminalNo As String
    Public ContactInfo As ContactCLS
    ''' <summary>
    ''' Holds the contact as it was last loaded or saved. AfterEdit compares it with ContactInfo to
    ''' choose what to do.
    ''' </summary>
    Private OldContactInfo As ContactCLS
    ''' <summary>
    ''' Zero means there is no contact. Setting a nonzero id loads a fresh contact and also resets
    ''' OldContactInfo. Setting 0 clears only ContactInfo, which lets AfterEdit detect a removal.
    ''' </summary>
    Public Property ContactId As Integer
        Get
            If ContactInfo Is Nothing Then
                Return 0
            Else
                Return ContactInfo.ContactID
            End If
        End Get
        Set(ByVal value As Integer)
            If value = 0 Then
                ContactInfo = Nothing
            Else
                ContactInfo = New ContactCLS(value, True)
                OldContactInfo = ContactInfo
            End If
        End Set
    End Property
    Private Sub Me_AfterCreate(CurrentCMD As MySqlServer.CustomCommand) Handles MyBase.AfterCreate
        If ContactInfo IsNot Nothing Then
            ' The contact is written first on the same command, and ContactId is read only
            ' afterwards for the procedure parameters.
            ContactInfo.AddContact(CurrentCMD)
        End If
        Dim Com2DB As New MySqlServer.CustomCommand("STPCreateBank", , , CurrentCMD)
        Try
            Com2DB.Parameters("AccountCode", AccountCode, "Comment", Comment, "AccountNo", AccountNo, "Contactid", ContactId, "Manager", Manager, "CardNo", CardNo, "Iban", Iban, "PaySwitchNo", PaySwitchNo, "ShoppingNo", ShoppingNo, "TerminalNo", TerminalNo)
            Com2DB.Execute()
        Finally
            Com2DB.Dispose()
        End Try
        OldContactInfo = ContactInfo
    End Sub
    Private Sub Me_AfterEdit(CurrentCMD As MySqlServer.CustomCommand) Handles MyBase.AfterEdit
        ' Example: an account was loaded with a contact and then ContactId was set to 0.
        ' ContactInfo is now Nothing while OldContactInfo is not, so the user is asked whether to
        ' delete it. If the answer is No, the contact row is kept, but the bank row is still saved
        ' with Contactid 0.
        If Not Equals(OldContactInfo, ContactInfo) Then
            If ContactInfo IsNot Nothing Then
                If OldContactInfo Is Nothing Then
                    ContactInfo.AddContact(CurrentCMD)
                Else
                    ContactInfo.EditContact(CurrentCMD)
                End If
            Else
                If MyMsgBox(ToString() & vbCrLf & My.Resources.DeleteContactInfo, MsgBoxStyle.Question Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
                    OldContactInfo.RemoveContact(CurrentCMD)
                End If
            End If
        End If
        Dim Com2DB As New MySqlServer.CustomCommand("STPEditBank", , , CurrentCMD)
        Try
            Com2DB.Parameters("AccountCode", AccountCode, "Comment", Comment, "AccountNo", AccountNo, "Contactid", ContactId, "Manager", Manager, "CardNo", CardNo, "Iban", Iban, "PaySwitchNo", PaySwitchNo, "ShoppingNo", ShoppingNo, "TerminalNo", TerminalNo)
            Com2DB.Execute()
        Finally
            Com2DB.Dispose()
        End Try
        ' From here on, the next edit compares against what was just saved.
        OldContactInfo = ContactInfo
    End Sub

    Private Sub Me_BeforeDelete(CurrentCMD As MySqlServer.CustomCommand) Handles MyBase.BeforeDelete
        ' An account without a contact needs nothing removed. Otherwise the user decides, and No
        ' leaves the contact row in place.
        If ContactId = 0 Then
            Return
        Else
            If MyMsgBox(ToString() & vbCrLf & My.Resources.DeleteContactInfo, MsgBoxStyle.Question Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
                ContactInfo.RemoveContact(CurrentCMD)
            End If
        End If
    End Sub
    Sub New()
        MyBase.New(CSTAcountCode0.Bank)
        ' The text fields start as empty strings, not Nothing, so a new account can be created
        ' without filling every field.
        Comment = ""
        Manager = ""
        AccountNo = ""
        CardNo = ""
        Iban = ""
        PaySwitchNo = ""
        ShoppingNo = ""
        TerminalNo = ""
    End Sub
    Sub New(Acc As Integer)
        MyBase.New(Acc, 0)
        Comment = ""
        Manager = ""
        AccountNo = ""
        CardNo = ""
        Iban = ""
        PaySwitchNo = ""
        ShoppingNo = ""
        TerminalNo = ""

        ' Throws CustomException when no bank row exists for this account code.
        GetInfo()
    End Sub

    Protected Overrides Sub GetInfo()
        Dim CurrentCMD As New MySqlServer.CustomCommand("STPGetBank")
        Try
            CurrentCMD.Parameters("AccountCode", AccountCode)

            If CurrentCMD.Read = False Then Throw New MyObjects.CustomException(My.Resources.BankNotFoundException)

            Comment = CurrentCMD.Field("Comment", "")
            Manager = CurrentCMD.Field("Manager", "")
            ' Assigning through the property loads the contact and marks it as the saved state. A
            ' missing value gives 0, which means no contact.
            ContactId = CurrentCMD.Field("ContactId", 0)
            AccountNo = CurrentCMD.Field("AccountNo", "")
            CardNo = CurrentCMD.Field("CardNo", "")
            Iban = CurrentCMD.Field("Iban", "")
            PaySwitchNo = CurrentCMD.Field("PaySwitchNo", "")
            ShoppingNo = CurrentCMD.Field("ShoppingNo", "")
            TerminalNo = CurrentCMD.Field("TerminalNo", "")
        Finally
            CurrentCMD.Dispose()
        End Try

    End Sub
    Public Shared Function BankNameList() As DataTable

        Dim CurrentCMD As New MySqlServer.CustomCommand("STPListBankName")
        ' The name list is filtered by the current user's security level.
        CurrentCMD.Parameters("userSecLevel", AppVar.CurrentUser.SecureLevel)
        BankNameList = CurrentCMD.Fill
        CurrentCMD.Dispose()

    End Function
    Public Overrides Function ToString() As String
        ' Also serves as the heading of the delete-contact prompts.
        Return String.Format(My.Resources.BankAccountFormat, AccountCode, Title, AccountNo)
    End Function
End Class
