''' <summary>
''' The phone book (the ribbon's TelBookBTN): the current user's contacts as TelBook.ContactsList
''' gives them. New adds a contact through AddContactForm, Edit and Delete work on the focused
''' row, and a double click shows the contact.
''' </summary>
Public Class TelBookForm
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' The grid is read-only and filled from TelBook.ContactsList; the New, Edit and Delete buttons
    ''' and a double click are the only ways to change or open a contact.
    ''' </summary>
    Private ReadOnly MainGrid As New DevExpress.XtraGrid.GridControl With {.Dock = DockStyle.Fill}
    Private ReadOnly MainGridView As New DevExpress.XtraGrid.Views.Grid.GridView

    Public Sub New()
        Text = "Phone book"
        Size = New Size(700, 450)
        MainGrid.MainView = MainGridView
        MainGridView.GridControl = MainGrid
        MainGridView.OptionsBehavior.Editable = False
        Dim Bar As New FlowLayoutPanel With {.Dock = DockStyle.Top, .AutoSize = True}
        ' Each pair joins a button caption to its handler, and the bar lays the buttons out in
        ' this order.
        For Each item In {New KeyValuePair(Of String, EventHandler)("New", AddressOf NewContact),
                          New KeyValuePair(Of String, EventHandler)("Edit", AddressOf EditContact),
                          New KeyValuePair(Of String, EventHandler)("Delete", AddressOf DeleteContact)}
            Dim Btn As New Button With {.Text = item.Key}
            AddHandler Btn.Click, item.Value
            Bar.Controls.Add(Btn)
        Next
        ' WinForms docks the last-added control first, so the bar added next takes the top edge
        ' and the Fill grid gets the rest.
        Controls.Add(MainGrid)
        Controls.Add(Bar)
        AddHandler MainGrid.DoubleClick, AddressOf ShowContact
    End Sub

    Public Shared Sub CustomShow()
        Dim Frm As New TelBookForm
        Try
            ' The grid is filled before the form is shown, so a failing contacts query disposes
            ' the form before it ever appears.
            Frm.FillGrid()
            Frm.MdiParent = AppVar.MainMIDIForm
            Frm.Show()
        Catch ex As Exception
            Frm.Dispose()
            MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub

    Private Sub FillGrid()
        MainGrid.DataSource = TelBook.ContactsList()
    End Sub

    ''' <summary>The contact of the focused row, or Nothing when no row is focused.</summary>
    Private Function FocusedContact() As ContactCLS
        ' Nothing or DBNull, which happens when no row is focused or the ID cell is empty, ends in
        ' Nothing, so every caller can stop early.
        Dim Id = MainGridView.GetFocusedRowCellValue("ID")
        If Id Is Nothing OrElse IsDBNull(Id) Then Return Nothing
        ' The contact is loaded again by its Id rather than read from the grid row.
        Return New ContactCLS(CInt(Id))
    End Function

    Private Sub NewContact(sender As Object, e As EventArgs)
        ' The list is fetched again only when AddContact reports that a contact was added.
        If TelBook.AddContact() Then FillGrid()
    End Sub

    Private Sub EditContact(sender As Object, e As EventArgs)
        Try
            Dim C = FocusedContact()
            If C Is Nothing Then Exit Sub
            ' The result of GetContact replaces C, and the edit runs on that result.
            C = ContactCLS.GetContact(C)
            C.EditContact()
            FillGrid()
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub

    Private Sub DeleteContact(sender As Object, e As EventArgs)
        Try
            Dim C = FocusedContact()
            If C Is Nothing Then Exit Sub
            ' DefaultButton2 makes No the default, so pressing Enter alone does not delete.
            If MyMsgBox(My.Resources.DeleteMSG, MsgBoxStyle.Question Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2) <> MsgBoxResult.Yes Then Exit Sub
            C.RemoveContact()
            FillGrid()
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub

    Private Sub ShowContact(sender As Object, e As EventArgs)
        Dim C = FocusedContact()
        ' The main MDI form is passed to ShowContact.
        If C IsNot Nothing Then C.ShowContact(AppVar.MainMIDIForm)
    End Sub
End Class
