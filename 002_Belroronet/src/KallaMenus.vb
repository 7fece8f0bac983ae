' Moves the items of MainMenuCtrl into whichever host is assigned: a grid's context menu, a
' ToolStripMenuItem's drop-down, or a new ContextMenuStrip returned by ContexMenu. The items are
' moved rather than copied, so only the first host to take them gets any, and later hosts receive
' an empty list. Each click handler asks the owner for the selected code through GetAccountCode.
' It then opens forms, reports, check-list changes or deletion for that code. AccountChanged is
' raised only after an add, edit or delete succeeds.
Imports System.ComponentModel
Imports DevExpress.XtraGrid
Imports PelvaVel

Public Class KallaMenus
    ''' <summary>
    ''' The handler writes the selected code into Code by reference; if no handler sets it,
    ''' AccountCode returns 0.
    ''' </summary>
    Public Event GetAccountCode(ByRef Code As Integer)
    Public Event AccountChanged()
    Private _MainMenu As ToolStripMenuItem
    Private WithEvents _Grid As GridControl
    ''' <summary>
    ''' Every read builds a new strip and drains MainMenuCtrl, so a second read, or a read after
    ''' Grid or MainMenu took the items, returns an empty strip.
    ''' </summary>
    Public ReadOnly Property ContexMenu() As System.Windows.Forms.ContextMenuStrip
        Get
            Dim MyContexMenu As New ContextMenuStrip
            Dim n = MainMenuCtrl.Items.Count
            For i = 1 To n
                ' Index 0 is always taken because each removal shifts the rest down; with 3 items,
                ' three passes each move the current first item.
                Dim It = MainMenuCtrl.Items(0) : MainMenuCtrl.Items.RemoveAt(0) : MyContexMenu.Items.Add(It) '---- After this jump, list contain n-1 items     
            Next
            Return MyContexMenu
        End Get
    End Property
    ''' <summary>
    ''' Assigning Nothing, or assigning at design time, only stores the grid. Otherwise the grid's
    ''' existing context menu is replaced by a fresh one that receives the items.
    ''' </summary>
    Public Property Grid As GridControl
        Get
            Return _Grid
        End Get
        Set(value As GridControl)
            _Grid = value
            If value Is Nothing Then Exit Property
            If DesignMode Then Exit Property
            value.ContextMenuStrip = New ContextMenuStrip()
            Dim n = MainMenuCtrl.Items.Count
            For i = 1 To n
                Dim It = MainMenuCtrl.Items(0) : MainMenuCtrl.Items.RemoveAt(0) : _Grid.ContextMenuStrip.Items.Add(It) '---- After this jump, list contain n-1 items     
            Next
        End Set
    End Property
    ''' <summary>
    ''' Returns 0 when no handler sets the code, which the check-list and delete handlers treat as
    ''' "nothing selected".
    ''' </summary>
    Private Function AccountCode() As Integer
        Dim Code = 0
        RaiseEvent GetAccountCode(Code)
        Return Code
    End Function

    Public Property MainMenu As ToolStripMenuItem
        Get
            Return _MainMenu
        End Get
        Set(value As ToolStripMenuItem)
            _MainMenu = value
            If value Is Nothing Then Exit Property
            If DesignMode Then Exit Property
            '---- After this jump, list contain n-1 items
            For i = 0 To MainMenuCtrl.Items.Count - 1
                ' The For bounds are evaluated once before any removal, so with 4 items i runs 0
                ' to 3 and all four are moved, always from index 0.
                Dim It = MainMenuCtrl.Items(0) : MainMenuCtrl.Items.RemoveAt(0) : _MainMenu.DropDownItems.Add(It)
            Next
        End Set
    End Property
#Region "EventProcedures"
    Private Sub EditAcc_Click(sender As Object, e As EventArgs) Handles EditAccount.Click
        ' AccountChanged fires only when the form reports True, so owners refresh only after a
        ' saved edit.
        If AddKalaForm.CustomShow(AccountCode) Then
            RaiseEvent AccountChanged()
        End If
    End Sub
    Private Sub NewAcc_Click(sender As Object, e As EventArgs) Handles AddAccount.Click
        ' Code 0 opens the form for a new item.
        If AddKalaForm.CustomShow(0) Then
            RaiseEvent AccountChanged()
        End If
    End Sub
    Private Sub Group_Click(sender As Object, e As EventArgs) Handles GroupManager.Click
        GroupsForm.KalaGroupCustomShow()
    End Sub
    Private Sub ListHesab_Click(sender As Object, e As EventArgs) Handles ListHesab.Click
        Try
            ' Parameters are passed as name/value pairs; PersonCode 0 leaves the person filter
            ' unset while GoodCode carries the selected code.
            Dim prs As Object() = {"PersonCode", 0, "GoodCode", AccountCode()}
            GeneralReportForm.CustomShow((New GridInfosManager("GoodReport-Good", Nothing)).DefaultGridInfo, prs)
        Catch ex As Exception
            ' Errors are shown to the user here instead of propagating out of the click.
            MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodInfo.GetCurrentMethod, ""))
        End Try
    End Sub
    Private Sub GoodCard_Click(sender As Object, e As EventArgs) Handles GoodCard.Click
        Try
            ' The card opens only if the user holds the GoodCard policy.
            If PublicTools.CheckPolicy(UsermanagerCls.PolicyEnum.Anbar_Good_GoodCard, False) Then
                GoodCardForm.CustomShow(AccountCode)
            End If

        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodInfo.GetCurrentMethod, ""))
        End Try
    End Sub
    Private Sub PricingReport_Click(sender As Object, e As EventArgs) Handles PricingReport.Click
        Try
            Dim prs As Object() = {"PersonCode", 0, "GoodCode", AccountCode()}
            GeneralReportForm.CustomShow((New GridInfosManager("PricingReport-Good", Nothing)).DefaultGridInfo, prs)
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodInfo.GetCurrentMethod, ""))
        End Try
    End Sub
    Private Sub AddToCheckList_Click(sender As Object, e As EventArgs) Handles AddToCheckList.Click
        Try
            ' AccountCode raises GetAccountCode again in the constructor call, so the owner is
            ' queried twice; codes of 0 or less do nothing.
            If AccountCode() > 0 Then
                Dim MyGood = New GoodCls(AccountCode)
                MyGood.ChangeCheck(True)
            End If
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodInfo.GetCurrentMethod, ""))
        End Try
    End Sub
    Private Sub DeleteFromCheckList_Click(sender As Object, e As EventArgs) Handles DeleteFromCheckList.Click
        Try
            If AccountCode() > 0 Then
                Dim MyGood = New GoodCls(AccountCode)
                MyGood.ChangeCheck(False)
            End If
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodInfo.GetCurrentMethod, ""))
        End Try
    End Sub
    Private Sub Delete_Click(sender As Object, e As EventArgs) Handles DeleteAccount.Click
        Try
            If AccountCode() > 0 Then
                Dim MyGood = New GoodCls(AccountCode)
                ' DefaultButton2 makes No the default, and only Yes deletes and notifies.
                Dim R = MyMsgBox(My.Resources.DeleteGoodWarning, MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "", Nothing, "")
                If R = MsgBoxResult.Yes Then
                    MyGood.Delete()
                    RaiseEvent AccountChanged()
                End If
            End If
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodInfo.GetCurrentMethod, ""))
        End Try
    End Sub
    ''' <summary>
    ''' A double-click opens the same report as ListHesab, passing Nothing as the EventArgs.
    ''' </summary>
    Private Sub _Grid_DoubleClick(sender As Object, e As EventArgs) Handles _Grid.DoubleClick
        ListHesab_Click(sender, Nothing)
    End Sub
#End Region
End Class
