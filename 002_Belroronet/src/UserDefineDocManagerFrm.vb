' Manages a list of user-defined documents, each a code, a title and a structure-only flag, stored
' as text in one general setting. CustomShow builds the form, fills the list from that setting and
' opens it modally. Add validates a document before appending it, Delete drops the selected entry,
' and Save rebuilds the setting text from every entry's Item. Each Item is kept in its
' ListViewItem's Tag, and list changes are not stored until Save runs.
Option Compare Text
Imports System.ComponentModel
Imports PelvaVel

Friend Class UserDefineDocManagerFrm
#Region "Ctor..."
    ''' <summary>
    ''' ToString writes the fields as tab-separated code, title and flag, and FillList reads them
    ''' back in that order, so the two must change together.
    ''' </summary>
    Private Class Item
        Public Code As Long
        Public Title As String
        Public StructureOnly As Boolean
        Sub New(Codevar As Long, TitleVar As String, StructureVar As Boolean)
            Code = Codevar
            Title = TitleVar
            StructureOnly = StructureVar
        End Sub
        Public Overrides Function ToString() As String
            ' For example, code 12, title Sales and flag True give "12", tab, "Sales", tab,
            ' "True".
            Return Code.ToString + vbTab + Title + vbTab + StructureOnly.ToString
        End Function
    End Class
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

#End Region

    Private Sub AddBtn_Click(sender As Object, e As EventArgs) Handles AddBtn.Click
        Try
            ' The new item takes Doc.DocCode rather than the raw box value.
            Dim Doc = New DocumentCls(CInt(CodeBox.EditValue), 0)
            Dim NewItem = New Item(Doc.DocCode, CStr(TitleBox.EditValue), Me.StructureChk.Checked)

            ' When validation fails, nothing is added, and the check itself shows the message.
            If IsDocValidateForUserDefine(Doc) = False Then Exit Sub
            AddToList(NewItem)
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub

    Public Shared Sub CustomShow()
        Try
            Dim Frm = New UserDefineDocManagerFrm
            Frm.FillList()
            Frm.ShowDialog()
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub

    Private Sub FillList()

        List.Items.Clear()
        ' Rows are split on carriage returns, matching Save, and blank rows such as the one after
        ' the trailing separator are skipped. A row without three convertible tab-separated parts
        ' throws, which CustomShow catches.
        Dim Lst = CStr(MySetting.SqlGetSetting("Program.UserDocDefine", "", MySetting.SettingType.General, "UserDocDefine")).Split(vbCr)
        For Each Row In Lst
            If Row IsNot Nothing And Not Row = "" Then
                Dim NewLi = New ListViewItem()
                Dim vLst = Row.Split(vbTab)
                Dim VR = New Item(CLng(vLst(0)), vLst(1), CBool(vLst(2)))
                NewLi.Name = CStr(VR.Code)
                NewLi.Text = VR.Title
                NewLi.Tag = VR
                NewLi.Group = List.Groups.Item(0)
                List.Items.Add(NewLi)
            End If
        Next
    End Sub

    Public Shared Function IsDocValidateForUserDefine(Doc As DocumentCls, Optional ShowMsg As Boolean = True) As Boolean
        ' Convert runs before the rows are checked. The result is true only if every row allows
        ' user define, so a document with no rows passes.
        Doc.Convert()
        Dim result = True
        For Each xRow As DocRowCls In Doc.DocRows
            result = result And xRow.CanUseForUserDefine
        Next
        If result = False And ShowMsg Then MyMsg.MyMsgBox(My.Resources.Resources.DocIsNotValidForUserDefine, MsgBoxStyle.OkOnly, "", Nothing, "")
        Return result
    End Function

    Private Sub AddToList(NewItem As Item)
        Dim NewLi = New ListViewItem()

        NewLi.Name = CStr(NewItem.Code)
        NewLi.Text = NewItem.Title
        NewLi.Tag = NewItem
        ' Entries go into the list's first group, so the list needs at least one group.
        NewLi.Group = List.Groups.Item(0)
        List.Items.Add(NewLi)
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles SaveBtn.Click
        Dim sv = ""
        For Each i As ListViewItem In List.Items
            Dim itm = CType(i.Tag, Item)
            ' Every entry ends with a carriage return, and an empty list saves an empty string.
            sv += itm.ToString + vbCr
        Next
        MySetting.SqlSaveSetting("Program.UserDocDefine", sv, MySetting.SettingType.General)
    End Sub

    Private Sub DeleteBtn_Click(sender As Object, e As EventArgs) Handles DeleteBtn.Click
        Try
            If List.SelectedItems.Count = 0 Then Exit Sub
            ' Only the first selected entry is removed.
            List.Items.Remove(List.SelectedItems(0))
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub

End Class
