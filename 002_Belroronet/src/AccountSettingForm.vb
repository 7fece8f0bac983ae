''' <summary>
''' Users and access (the ribbon's AccessSettingBTN): the users and the groups of table Users and
''' its groups; New and Edit open AddUserForm for a user and AddEditGroupForm (name, policies and
''' edit-day limits) for a group. The emergency user and group stay out of the lists.
''' </summary>
Public Class AccountSettingForm
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Each list holds MyObjects.ComboItem entries built by FillLists, which pair a record with the
    ''' text shown. The edit handlers read the record back from the selected item.
    ''' </summary>
    Private ReadOnly UsersList As New ListBox With {.Dock = DockStyle.Fill}
    Private ReadOnly GroupsList As New ListBox With {.Dock = DockStyle.Fill}

    Public Sub New()
        Text = "Users and access"
        StartPosition = FormStartPosition.CenterScreen
        Size = New Size(520, 360)
        ' The form uses two equal columns, with users on the left and groups on the right. The
        ' middle row takes all spare height for the lists, while the caption row and the button
        ' row size to their content.
        Dim Table As New TableLayoutPanel With {.Dock = DockStyle.Fill, .ColumnCount = 2, .RowCount = 3}
        Table.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 50))
        Table.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 50))
        Table.RowStyles.Add(New RowStyle(SizeType.AutoSize))
        Table.RowStyles.Add(New RowStyle(SizeType.Percent, 100))
        Table.RowStyles.Add(New RowStyle(SizeType.AutoSize))
        Table.Controls.Add(New Label With {.Text = "Users", .AutoSize = True}, 0, 0)
        Table.Controls.Add(New Label With {.Text = "Groups", .AutoSize = True}, 1, 0)
        Table.Controls.Add(UsersList, 0, 1)
        Table.Controls.Add(GroupsList, 1, 1)
        Table.Controls.Add(Buttons(AddressOf NewUser, AddressOf EditUser), 0, 2)
        Table.Controls.Add(Buttons(AddressOf NewGroup, AddressOf EditGroup), 1, 2)
        Controls.Add(Table)
        ' Double-clicking a row does the same as its Edit button, so both paths have to keep going
        ' through EditUser and EditGroup.
        AddHandler UsersList.DoubleClick, AddressOf EditUser
        AddHandler GroupsList.DoubleClick, AddressOf EditGroup
    End Sub

    Public Shared Sub CustomShow()
        Using Frm As New AccountSettingForm
            Try
                ' The lists are filled before the dialog opens. A failure while loading or while
                ' the dialog runs is reported through MyErrorMsgBox, and Using still disposes the
                ' form.
                Frm.FillLists()
                Frm.ShowDialog()
            Catch ex As Exception
                MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Builds one New/Edit pair from the handlers the caller passes, so the same helper serves both
    ''' the users column and the groups column.
    ''' </summary>
    Private Shared Function Buttons(OnNew As EventHandler, OnEdit As EventHandler) As FlowLayoutPanel
        Dim Panel As New FlowLayoutPanel With {.AutoSize = True}
        Dim NewBtn As New Button With {.Text = "New"}
        Dim EditBtn As New Button With {.Text = "Edit"}
        AddHandler NewBtn.Click, OnNew
        AddHandler EditBtn.Click, OnEdit
        Panel.Controls.Add(NewBtn)
        Panel.Controls.Add(EditBtn)
        Return Panel
    End Function

    Private Sub FillLists()
        UsersList.Items.Clear()
        ' Both lists are cleared and rebuilt from the tables on every call, so a refresh after a
        ' save shows the current rows without duplicates.
        For Each u In UsermanagerCls.UsersTable()
            UsersList.Items.Add(New MyObjects.ComboItem(u, u.UName))
        Next
        GroupsList.Items.Clear()
        For Each g In UsermanagerCls.GroupsTable()
            ' A group whose id equals UserLoginManager.EmergencyGroupID is not added, so it cannot
            ' be opened from this form.
            If g.GroupId <> UserLoginManager.EmergencyGroupID Then GroupsList.Items.Add(New MyObjects.ComboItem(g, g.GroupName))
        Next
    End Sub

    Private Sub NewUser(sender As Object, e As EventArgs)
        ' The lists reload only when the editor returns True; a cancelled editor leaves them as
        ' they were.
        If AddUserForm.CustomShow(New UsermanagerCls.Users) Then FillLists()
    End Sub

    Private Sub EditUser(sender As Object, e As EventArgs)
        Dim Item = TryCast(UsersList.SelectedItem, MyObjects.ComboItem)
        If Item IsNot Nothing AndAlso AddUserForm.CustomShow(Item.Value) Then FillLists()
    End Sub

    Private Sub NewGroup(sender As Object, e As EventArgs)
        If AddEditGroupForm.CustomShow(New UsermanagerCls.Groups) Then FillLists()
    End Sub

    Private Sub EditGroup(sender As Object, e As EventArgs)
        ' The ?. and the two TryCasts turn both "nothing selected" and an item whose value is not
        ' a Groups record into Nothing, and then no editor opens.
        Dim Group = TryCast(TryCast(GroupsList.SelectedItem, MyObjects.ComboItem)?.Value, UsermanagerCls.Groups)
        If Group IsNot Nothing AndAlso AddEditGroupForm.CustomShow(Group) Then FillLists()
    End Sub
End Class
