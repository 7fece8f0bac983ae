' Drives the add/edit-person dialog: CustomShow builds the form, loads the person, applies
' permission rules and fills lookups before showing it modally, then returns AnySuccess. Load and
' FormClosing restore and store window bounds, grid layout and the two SMS checkbox defaults.
' SaveGoodGroups commits the child grids (groups, credits, activities, monthly costs, branches) by
' stamping each live row with CurrentPerson.AccountCode and calling each adapter's Save. Branch
' contacts are kept in two dictionaries: saved ones by real ID, new ones by a temporary negative
' ID, and they are saved before the branch rows that point to them.
Option Compare Text

Imports CommonTools
Imports PelvaVel
Imports PelvaVel.myTools
Imports BelroroSetting
Imports DevExpress.XtraEditors.Repository
Imports PelvaVel.BelroroForms
Imports DevExpress.XtraGrid.Views.Base
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid

Partial Public Class AddPersonForm
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Delete clears any of these lookups to Nothing; EditValue is reached late-bound through
    ''' sender.
    ''' </summary>
    Private Sub Group1CMB_KeyUp(sender As Object, e As KeyEventArgs) Handles Group1CMB.KeyUp, Group2CMB.KeyUp, PersonKindCMB.KeyUp, Visitor2SysCodeCMB.KeyUp, Visitor1SysCodeCMB.KeyUp, TaxPersonKindCMB.KeyUp
        If e.KeyCode = Keys.Delete Then
            sender.EditValue = Nothing
        End If
    End Sub

    Public Sub SendSMS()
        Try
            Dim comm As New MySqlServer.CustomCommand("STPGetMobileByAccCode")
            comm.Parameters("@AccountSysCode", CurrentPerson.AccountCode)
            comm.Parameter("@No", "", 50, ParameterDirection.InputOutput)
            comm.Execute()
            Dim Mobile As String = comm.Parameter("@No")
            If Mobile.Length > 0 Then

                If SendWelComMsgCHK.Checked = True Then
                    SMSCls.SendSMSWelcom(Mobile, CurrentPerson.Title, CurrentPerson.AccountCode)
                End If

                If InsertToCustomerClubCHK.Checked = True Then
                    SMSCls.InsertToCustomerClub(Mobile, CurrentPerson.Title, CurrentPerson.AccountCode, BirthDayTXT.Text)
                End If

            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Opens the dialog modally and returns AnySuccess after it closes. PersonCode 0 means add
    ''' mode; otherwise that account is loaded for editing. CurrentPerson has to be set before
    ''' ShowDialog, because the Load handler reads its AccountCode. On an exception the error is
    ''' reported and the current AnySuccess is still returned; the form is disposed in both cases.
    ''' </summary>
    Public Shared Function CustomShow(Optional PersonCode As Integer = 0) As Boolean
        Dim FC As New AddPersonForm
        Try

            If PersonCode <> 0 Then

                ' Fills the price-level list; with a nonzero code no item is preselected, so the
                ' loaded person's value can take effect.
                FC.SegGheimatCMB(PersonCode)
                FC.CurrentPerson = New PersonAccount(PersonCode, 0, False)

                ' The full person-edit right leaves every control open. The customer-only right
                ' applies only when the loaded person is a Customer, and then the kind combo is
                ' locked so the person cannot be changed into another kind.
                If PublicTools.CheckPolicy(UsermanagerCls.PolicyEnum.Account_Person_Edit, True) Then

                ElseIf PublicTools.CheckPolicy(UsermanagerCls.PolicyEnum.Account_Customer_Edit, True) And FC.CurrentPerson.PersonKind = BelroroSetting.ProgramEnums.TitleKind.Customer Then
                    FC.PersonKindCMB.Enabled = False
                Else
                    PublicTools.CheckPolicy(UsermanagerCls.PolicyEnum.Account_Person_Edit, False)
                End If
            Else

                FC.SegGheimatCMB(PersonCode)
                FC.CurrentPerson = New PersonAccount
                If PublicTools.CheckPolicy(UsermanagerCls.PolicyEnum.Account_Person_Add, True) Then

                ElseIf PublicTools.CheckPolicy(UsermanagerCls.PolicyEnum.Account_Customer_Add, True) Then
                    FC.PersonKindCMB.Enabled = False
                    ' In add mode with only the customer-add right, the kind is locked and
                    ' defaults to Customer when PersonKind is still 0.
                    FC.PersonKindCMB.EditValue = IIf(FC.CurrentPerson.PersonKind = 0, ProgramEnums.TitleKind.Customer, FC.CurrentPerson.PersonKind)
                Else
                    PublicTools.CheckPolicy(UsermanagerCls.PolicyEnum.Account_Person_Add, False)
                End If
            End If

            ' AccountCode 0 picks the add caption and any other value the edit caption.
            FC.Text = IIf(FC.CurrentPerson.AccountCode = 0, My.Resources.AddPersonCap, My.Resources.EditPersonCap)
            FC.FillGroups()
            FC.SetVisitorCmb()
            FC.SetGroupCMB()
            FC.ShowDialog()

        Catch ex As Exception
            MyErrorMsgBox(ex, "", , PublicTools.EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod()))
        End Try
        Dim Result = FC.AnySuccess
        FC.Dispose()
        Return Result
    End Function

    ''' <summary>
    ''' Runs on Load. It restores bounds and layout, enables controls by licensed features, and sets
    ''' the SMS checkboxes: for a new person from the global defaults (stored as "false" when
    ''' absent), for an existing person always unchecked, and unchecked and disabled when the SMS
    ''' feature is off. Any exception is swallowed, so a settings failure still lets the form open.
    ''' </summary>
    Private Sub LoadFormSetting()
        Try
            PublicTools.SetFormBounds(Me, MyBase.Name)

            FormLayout.RestoreFormLayoutFromDataBase(AddPersonLayout, Name)

            CodeHesabBox.Enabled = AppVar.LockInfo.CheckFeature(LockCls.Feature.Person_Code)
            VisitorBTN.Enabled = AppVar.LockInfo.CheckFeature(LockCls.Feature.Visitors)
            GheimatCMB.Enabled = AppVar.LockInfo.CheckFeature(LockCls.Feature.Kala_MultiFi)

            If AppVar.LockInfo.CheckFeature(LockCls.Feature.SMS) Then


                If CurrentPerson.AccountCode = 0 Then
                    SendWelComMsgCHK.Checked = MySetting.SqlGetSetting("Style.SendWelComMsgCHK", "false", MySetting.SettingType.Global, Name & "SendWelComMsgCHK")
                    InsertToCustomerClubCHK.Checked = MySetting.SqlGetSetting("Style.InsertToCustomerClubCHK", "false", MySetting.SettingType.Global, Name & "InsertToCustomerClubCHK")
                Else
                    InsertToCustomerClubCHK.Checked = False
                    SendWelComMsgCHK.Checked = False
                End If
            Else
                SendWelComMsgCHK.Checked = False
                SendWelComMsgCHK.Enabled = False
                InsertToCustomerClubCHK.Checked = False
                InsertToCustomerClubCHK.Enabled = False
            End If
            ValidCardTakhfifUser()
        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Appends the five configured sale-price names in order. Items are added on each call, so
    ''' calling it twice would list them twice. A new account (Acc = 0) preselects the first price.
    ''' </summary>
    Private Sub SegGheimatCMB(Acc As Integer)
        Try

            GheimatCMB.Properties.Items.Add(ProgramSetting.GoodsPrices.SalePrice1str)
            GheimatCMB.Properties.Items.Add(ProgramSetting.GoodsPrices.SalePrice2str)
            GheimatCMB.Properties.Items.Add(ProgramSetting.GoodsPrices.SalePrice3str)
            GheimatCMB.Properties.Items.Add(ProgramSetting.GoodsPrices.SalePrice4str)
            GheimatCMB.Properties.Items.Add(ProgramSetting.GoodsPrices.SalePrice5str)
            If Acc = 0 Then
                GheimatCMB.Text = ProgramSetting.GoodsPrices.SalePrice1str
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' The card and password fields are enabled only when the user is in group 1 and the person
    ''' kind is CardBox; a null kind is read as 0 and therefore disables them. Runs on load and on
    ''' every kind change.
    ''' </summary>
    Private Sub ValidCardTakhfifUser()

        If AppVar.CurrentUser.UserGroupId = 1 And
            (DataTools.NullFilter(PersonKindCMB.EditValue, 0) = ProgramEnums.TitleKind.CardBox) Then

            CardNoTXT.Enabled = True
            PasTXT.Enabled = True
            RepetPassTXT.Enabled = True
        Else

            CardNoTXT.Enabled = False
            PasTXT.Enabled = False
            RepetPassTXT.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Bounds are stored only in the Normal state, so a maximized or minimized size is never
    ''' restored as the normal size. The checkbox states are saved on every close under the keys
    ''' LoadFormSetting reads, including edit sessions where both were forced to False.
    ''' </summary>
    Private Sub SaveFormSetting()
        Try
            If WindowState = FormWindowState.Normal Then
                MySetting.SqlSaveSetting("Interface." & MyBase.Name & "Bound",
                                       MySetting.ConvertBoundToSrting(Bounds),
                                       MySetting.SettingType.Global)
            End If

            MySetting.SqlSaveSetting("Style.SendWelComMsgCHK", SendWelComMsgCHK.Checked, MySetting.SettingType.Global)
            MySetting.SqlSaveSetting("Style.InsertToCustomerClubCHK", InsertToCustomerClubCHK.Checked, MySetting.SettingType.Global)
        Catch ex As Exception
        End Try
    End Sub

#Region "Page Events"

    ''' <summary>
    ''' Mirrors the Load handler: settings first, then the grid layout under the form's name.
    ''' </summary>
    Private Sub AddPersonForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        SaveFormSetting()
        FormLayout.AddFormLayoutToDataBase(AddPersonLayout, Name)
    End Sub

    Private Sub AddPersonForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadFormSetting()
    End Sub

    Private Sub AddPersonForm_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        NameBox.Focus()
    End Sub

    ''' <summary>
    ''' Shift+Enter acts as a click on the save button; Asc of the Enter character is 13, which
    ''' equals Keys.Enter.
    ''' </summary>
    Private Sub Form_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        If Asc(e.KeyChar) = Keys.Enter And My.Computer.Keyboard.ShiftKeyDown Then
            MyBase.InvokeOnClick(SabtBtn, New EventArgs())
        End If
    End Sub

    Private Sub VisitorBTN_Click(sender As Object, e As EventArgs) Handles VisitorBTN.Click
        ' Copies the typed name into the person first, so the visitor form sees the current name
        ' rather than the last saved one.
        CurrentPerson.Title = NameBox.Text.Trim
        VisitorForm.CustomShow(_CurrentPerson)
    End Sub

#End Region


#Region "Group"
    ''' <summary>
    ''' Binds both group lookups to their lists, storing GroupId and displaying GroupName.
    ''' </summary>
    Private Sub SetGroupCMB()
        RepositoryItemGridGroup1.DataSource = GoodCls.GroupList1
        RepositoryItemGridGroup1.ValueMember = "GroupId"
        RepositoryItemGridGroup1.DisplayMember = "GroupName"

        RepositoryItemGridGroup2.DataSource = GoodCls.GroupList2
        RepositoryItemGridGroup2.ValueMember = "GroupId"
        RepositoryItemGridGroup2.DisplayMember = "GroupName"

    End Sub

    ''' <summary>
    ''' Must run once CurrentPerson.AccountCode is the saved account, because every surviving child
    ''' row is stamped with it before its adapter saves. CloseEditor and UpdateCurrentRow push a
    ''' cell still being edited into its DataRow; without them the last edit would be lost. Deleted
    ''' rows are skipped because their fields cannot be written.
    ''' </summary>
    Private Sub SaveGoodGroups()
        Group1View.CloseEditor()
        Group1View.UpdateCurrentRow()

        Group2View.CloseEditor()
        Group2View.UpdateCurrentRow()

        CreditsView.CloseEditor()
        CreditsView.UpdateCurrentRow()

        Dim dt = DirectCast(Group1Grid.DataSource, DataTable)
        For Each dr As DataRow In dt.Rows
            If dr.RowState <> DataRowState.Deleted Then
                dr("AccountSysCode") = CurrentPerson.AccountCode
            End If
        Next

        dt = DirectCast(Group2Grid.DataSource, DataTable)
        For Each dr As DataRow In dt.Rows
            If dr.RowState <> DataRowState.Deleted Then
                dr("AccountSysCode") = CurrentPerson.AccountCode
            End If
        Next

        dt = DirectCast(CreditsGrid.DataSource, DataTable)
        For Each dr As DataRow In dt.Rows
            If dr.RowState <> DataRowState.Deleted Then
                dr("FK_AccountsysCode") = CurrentPerson.AccountCode
            End If
        Next

        dt = DirectCast(ActivityGrid.DataSource, DataTable)
        ActivityView.CloseEditor()
        ActivityView.UpdateCurrentRow()
        For Each dr As DataRow In dt.Rows
            If dr.RowState <> DataRowState.Deleted Then
                dr("FK_AccountsysCode") = CurrentPerson.AccountCode
            End If
        Next

        ' Activity rows are sent through this stored procedure; each parameter reads its value
        ' from the named source column of the row.
        ActivityAU.UpdateCMd = ActivityAU.MakeCommand("[STPEditPerson_Activity]",
                                                      New SqlParameter("ActivityID", SqlDbType.Int, 0, "ID"),
                                                      New SqlParameter("Fk_AccountSysCode", SqlDbType.Int, 0, "FK_AccountsysCode"),
                                                      New SqlParameter("ISActive", SqlDbType.Bit, 0, "ISActive"),
                                                      New SqlParameter("ActivityPer", SqlDbType.Real, 0, "ActivityPer"))
        ActivityAU.SetDatatable(dt)



        dt = DirectCast(CostMountlyGrid.DataSource, DataTable)
        CostMountlyView.CloseEditor()
        CostMountlyView.UpdateCurrentRow()
        For Each dr As DataRow In dt.Rows
            If dr.RowState <> DataRowState.Deleted Then
                dr("FK_AccountsysCode") = CurrentPerson.AccountCode
            End If
        Next

        ' Same pattern for monthly costs, adding the QTY and Amount columns.
        CostMountlyAU.UpdateCMd = CostMountlyAU.MakeCommand("[STPEditPerson_Costmountly]",
                                                                New SqlParameter("CostMountlyID", SqlDbType.Int, 0, "ID"),
                                                                New SqlParameter("Fk_AccountSysCode", SqlDbType.Int, 0, "FK_AccountsysCode"),
                                                                New SqlParameter("ISActive", SqlDbType.Bit, 0, "ISActive"),
                                                                New SqlParameter("QTY", SqlDbType.Real, 0, "QTY"),
                                                                New SqlParameter("Amount", SqlDbType.Real, 0, "Amount"))
        CostMountlyAU.SetDatatable(dt)



        BranchView.CloseEditor()
        BranchView.UpdateCurrentRow()
        dt = BranchGrid.DataSource


        ' Contacts are saved before the branch rows, so FK_TelBookID already holds a real contact
        ' ID when ContactAU writes them.
        For Each dr As DataRow In dt.Rows
            If dr.RowState <> DataRowState.Deleted Then
                ' FK_TelBookID holds one of two keys: a saved contact ID (a key of BranchContact),
                ' or the temporary negative ID a contact made in this dialog was stored under (a
                ' key of NewBranchContact). Null becomes -1.
                Dim Cid As Integer = DataTools.NullFilter(dr!FK_TelBookID, -1)
                Dim cc As ContactCLS
                If BranchContact.ContainsKey(Cid) Then
                    cc = BranchContact.Item(Cid)
                    cc.EditContact()
                ElseIf NewBranchContact.ContainsKey(Cid) Then
                    cc = NewBranchContact.Item(Cid)
                    cc.AddContact()
                    ' After AddContact, the temporary key is replaced with the real contact ID.
                    dr!FK_TelBookID = cc.ContactID
                    dr!FK_AccountSysCode = CurrentPerson.AccountCode
                Else
                    ' A row with no contact, or with an ID found in neither dictionary, only gets
                    ' the account stamped.
                    dr!FK_AccountSysCode = CurrentPerson.AccountCode
                End If
            End If

        Next
        ContactAU.SetDatatable(dt)

        ' The adapters save in this order. Row errors are reported for the first group table only,
        ' and for the second only when the first has none. Known SQL Server messages for null
        ' inserts and blocked deletes are replaced with localized text.
        Try
            Group1AU.Save()
            Group2AU.Save()
            CreditAU.Save()
            ActivityAU.Save()
            CostMountlyAU.Save()
            ContactAU.Save()
            If DirectCast(Group1Grid.DataSource, DataTable).HasErrors Then
                Dim MyCol As New Collection
                For Each Rerror As Data.DataRow In DirectCast(Group1Grid.DataSource, DataTable).GetErrors
                    If Rerror.RowError.StartsWith("Cannot insert the value NULL into column") Then
                        Rerror.RowError = My.Resources.CanNotAddNullRows
                    ElseIf Rerror.RowError.StartsWith("The DELETE statement conflicted with the REFERENCE constraint") Then
                        Rerror.RowError = My.Resources.RowIsUsedAndCantDelete
                    End If
                    MyCol.Add(Rerror.RowError)
                Next
                MyMsg.MyInfoBox(My.Resources.ErrorMsgDuringUpdateTable, MyCol)
            ElseIf DirectCast(Group2Grid.DataSource, DataTable).HasErrors Then
                Dim MyCol As New Collection
                For Each Rerror As Data.DataRow In DirectCast(Group2Grid.DataSource, DataTable).GetErrors
                    If Rerror.RowError.StartsWith("Cannot insert the value NULL into column") Then
                        Rerror.RowError = My.Resources.CanNotAddNullRows
                    ElseIf Rerror.RowError.StartsWith("The DELETE statement conflicted with the REFERENCE constraint") Then
                        Rerror.RowError = My.Resources.RowIsUsedAndCantDelete
                    End If
                    MyCol.Add(Rerror.RowError)
                Next
                MyMsg.MyInfoBox(My.Resources.ErrorMsgDuringUpdateTable, MyCol)
            Else

            End If

        Catch ex As Exception
            MyErrorMsgBox(ex, My.Resources.ErrorInsideSaveColorsMSG)
        End Try
    End Sub

    ''' <summary>
    ''' Each Beforeupdate handler hands its adapter the grid's current DataTable through the ByRef
    ''' argument.
    ''' </summary>
    Private Sub Group1AU_Beforeupdate(ByRef DT As DataTable) Handles Group1AU.Beforeupdate
        DT = DirectCast(Group1Grid.DataSource, DataTable)
    End Sub
    Private Sub Group2AU_Beforeupdate(ByRef DT As DataTable) Handles Group2AU.Beforeupdate
        DT = DirectCast(Group2Grid.DataSource, DataTable)
    End Sub

    ''' <summary>
    ''' Delete removes the focused group row from the grid's table; the change reaches the database
    ''' at the next save. Errors, such as no focused row, are ignored.
    ''' </summary>
    Private Sub Group1View_KeyUp(sender As Object, e As KeyEventArgs) Handles Group1View.KeyUp
        If e.KeyCode = Keys.Delete Then
            Try
                sender.DeleteRow(sender.FocusedRowHandle)
                Group1Grid.RefreshDataSource()
            Catch ex As Exception

            End Try

        End If
    End Sub
    Private Sub Group2View_KeyUp(sender As Object, e As KeyEventArgs) Handles Group2View.KeyUp
        If e.KeyCode = Keys.Delete Then
            Try
                sender.DeleteRow(sender.FocusedRowHandle)
                Group2Grid.RefreshDataSource()
            Catch ex As Exception

            End Try

        End If
    End Sub
#End Region

#Region "CardNo"
    ''' <summary>
    ''' On the "/" key the swipe text is parsed: 28 characters from index 1 are split on "+", with
    ''' part 0 as the card number and parts 1 and 2 as the ID cards, all converted from Persian to
    ''' English digits. Text shorter than 29 characters, or fewer than three parts, throws; the
    ''' catch then clears the field and reports a read error.
    ''' </summary>
    Private Sub CardNoTXT_KeyDown(sender As Object, e As KeyEventArgs) Handles CardNoTXT.KeyDown

        Try
            If e.KeyCode = Keys.OemQuestion Then
                Dim ShaTool = New SHA1CLS
                Dim Card As String = CardNoTXT.EditValue.Substring(1, 28)
                Dim MyArray() As String = Card.Split("+"c)
                CardNoTXT.EditValue = (ShaTool.PersianNumToEnglishNum(MyArray(0)))
                If _CurrentPerson.AccountCode = 0 Then
                    CurrentPerson.IDCard1 = (ShaTool.PersianNumToEnglishNum(DataTools.NullFilter(MyArray(1), "")))
                    CurrentPerson.IDCard2 = (ShaTool.PersianNumToEnglishNum(DataTools.NullFilter(MyArray(2), "")))
                Else
                    CurrentPerson.IDCard1 = (ShaTool.passwordEncryptSHA(DataTools.NullFilter(MyArray(1), "")))
                    CurrentPerson.IDCard2 = (ShaTool.passwordEncryptSHA(DataTools.NullFilter(MyArray(2), "")))
                End If
                CurrentPerson.IDCard1 = (ShaTool.PersianNumToEnglishNum(DataTools.NullFilter(MyArray(1), "")))
                CurrentPerson.IDCard2 = (ShaTool.PersianNumToEnglishNum(DataTools.NullFilter(MyArray(2), "")))
                ' Characters 12 to 15 (zero-based) of the converted card number become the account
                ' code; a card number shorter than 16 characters falls into the catch.
                CodeHesabBox.EditValue = (ShaTool.PersianNumToEnglishNum(CardNoTXT.EditValue.ToString.Substring(12, 4)))
            End If
        Catch ex As Exception
            CardNoTXT.EditValue = String.Empty
            CardNoTXT.Focus()
            MyErrorMsgBox(My.Resources.CardReadError)
        End Try
    End Sub

    Private Sub PersonKindCMB_EditValueChanged(sender As Object, e As EventArgs) Handles PersonKindCMB.EditValueChanged
        ValidCardTakhfifUser()
    End Sub

    ''' <summary>
    ''' Only the ActivityPer column uses a track bar, and only while the cell is being edited.
    ''' </summary>
    Private Sub ActivityView_CustomRowCellEditForEditing(sender As Object, e As DevExpress.XtraGrid.Views.Grid.CustomRowCellEditEventArgs) Handles ActivityView.CustomRowCellEditForEditing
        If e.Column Is colActivityPer Then
            e.RepositoryItem = RepositoryItemTrackBar1
        End If
    End Sub

#End Region

#Region "Branch Contact"

    ''' <summary>
    ''' Opens the contact editor for the focused branch row. FK_TelBookID -1 means the row has no
    ''' contact yet. An ID found in BranchContact is reloaded from the store and edited; an ID found
    ''' in NewBranchContact reopens the unsaved object. An ID in neither dictionary opens nothing,
    ''' and focus still moves to the save button.
    ''' </summary>
    Private Sub BranchContactBTN_Click(sender As Object, e As EventArgs) Handles BranchContactBTN.Click

        Dim rowindex As Integer = BranchView.FocusedRowHandle
        Dim CurrentRow As DataRow = BranchView.GetDataRow(rowindex)
        If CurrentRow Is Nothing Then Exit Sub
        Dim ContactID As Integer = DataTools.NullFilter(CurrentRow("FK_TelBookID"), -1)
        Dim Contact As ContactCLS
        Dim IsNewContact As Boolean = False
        If ContactID = -1 Then

            ' A new contact is keyed by a temporary negative ID until it is saved.
            Contact = New ContactCLS(0, True)
            ' پیدا کردن شناسه موقت جدید برای کانتکت که با شناسه هیچ کانتکت ذخیره شده یکی نباشد
            ContactID = -2 - NewBranchContact.Count
            ' Each new ID is -2 minus the current count: the first is -2, the second -3. This
            ' keeps it apart from -1, which means no contact.
            NewBranchContact.Add(ContactID, Contact)
            Contact.Name = NameBox.Text
            Contact.Company = CurrentRow("BranchName")
            IsNewContact = True
            ' If GetContact returns the same instance, the entry is dropped and the row keeps no
            ' contact. Otherwise the temporary ID is written as the row's FK_TelBookID.
            NewBranchContact(ContactID) = ContactCLS.GetContact(Contact)
            If ReferenceEquals(NewBranchContact(ContactID), Contact) And IsNewContact Then
                NewBranchContact.Remove(ContactID)

            Else
                CurrentRow("FK_TelBookID") = ContactID
            End If
        ElseIf BranchContact.ContainsKey(ContactID) Then

            ' A fresh instance is loaded for the saved ID, and whatever GetContact returns
            ' replaces the dictionary entry that SaveGoodGroups will save.
            Contact = New ContactCLS(ContactID, True)
            BranchContact(ContactID) = ContactCLS.GetContact(Contact)
        ElseIf NewBranchContact.ContainsKey(ContactID) Then

            Contact = NewBranchContact(ContactID)
            NewBranchContact(ContactID) = ContactCLS.GetContact(Contact)
        End If

        PelvaVel.myTools.VisualTools.NextFocus(Me, SabtBtn)

    End Sub
    Private Sub ContactAU_Beforeupdate(ByRef DT As DataTable) Handles ContactAU.Beforeupdate
        DT = DirectCast(BranchGrid.DataSource, DataTable)
    End Sub
    Private Sub CreditAU_Beforeupdate(ByRef DT As DataTable) Handles CreditAU.Beforeupdate
        DT = DirectCast(CreditsGrid.DataSource, DataTable)
    End Sub

    ''' <summary>
    ''' The same handler serves both grids, so sender's own GridControl is refreshed rather than a
    ''' named one.
    ''' </summary>
    Private Sub BranchView_KeyUp(sender As Object, e As KeyEventArgs) Handles BranchView.KeyUp, CreditsView.KeyUp
        ' Delete removes the focused branch or credit row; the list is saved with the person.
        If e.KeyCode = Keys.Delete Then
            Try
                sender.DeleteRow(sender.FocusedRowHandle)
                sender.GridControl.RefreshDataSource()
            Catch ex As Exception

            End Try
        End If
    End Sub
#End Region

End Class
