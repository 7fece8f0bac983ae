' Shows schedule records in an MDI child grid whose data source is switched between filtered lists
' that the stored procedure STPListScadule returns. CustomShow brings an open instance forward if
' one is found; otherwise it restores the grid layout, shows the form, applies saved bounds and
' policy-based link enabling, and loads the received-but-unfinished list. Edit and delete reload
' the focused record by its SysCode and stop unless the current user is its sender. When a program
' setting allows it, the form's bounds are saved on closing.
Imports System.Data.SqlClient
Imports DevExpress.XtraNavBar
Imports PelvaVel
Imports PelvaVel.MySqlServer
Public Class ScaduleDetailForm
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm
    Implements IMDIChildWithDefaultRibbonPageWhenMerged

    Public ChildFormProperties As New FormTools.ChildFormProperties(Me, FormTools.FormTypeEnum.MdiSizeable)

    Private Sub Form_FormClosing(sender As Object,
                                 e As FormClosingEventArgs) _
        Handles _
            Me.FormClosing
        ' When the program setting is off, bounds changed in this session are not saved.
        If ProgramSetting.Program.SaveFormOnExit Then Call SaveFormSetting()
    End Sub

    Private Sub LoadFormSetting()
        ' One Try covers every step, so if SetFormBounds throws, the three policy lines are
        ' skipped and the links keep their designer state.
        Try
            Dim FormName As String = Me.Name
            SetFormBounds(Me, FormName)
            ' All three "all schedules" links depend on the same Scadule_All policy.
            AllScd.Enabled = CheckPolicy(UsermanagerCls.PolicyEnum.Scadule_All, True)
            AllNotFinishScd.Enabled = CheckPolicy(UsermanagerCls.PolicyEnum.Scadule_All, True)
            AllFinishScd.Enabled = CheckPolicy(UsermanagerCls.PolicyEnum.Scadule_All, True)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub SaveFormSetting()
        Try
            Dim FormName As String = Me.Name
            ' Only a window in normal state stores its bounds, so the saved value is a restorable
            ' size. The key is "Interface." plus the form name plus "Bound".
            If Me.WindowState = FormWindowState.Normal Then _
                MySetting.SqlSaveSetting("Interface." & FormName & "Bound",
                                         MySetting.ConvertBoundToSrting(Me.Bounds))
        Catch ex As Exception

        End Try
    End Sub


    Private Sub ReverseRowsBTN_Click(sender As Object, e As EventArgs) Handles ReverseRowsBTN.ItemClick
        ' Each row index from 0 to RowCount-1 is flipped, so selected rows become unselected and
        ' unselected rows become selected.
        For I As Integer = 0 To MainGridView.RowCount - 1
            MainGridView.InvertRowSelection(I)
        Next
    End Sub

    Private Sub CopyOnClipBoardBTN_Click(sender As Object, e As EventArgs) Handles CopyOnClipBoardBTN.ItemClick
        MainGridView.CopyToClipboard()
    End Sub

    Private Sub DeleteRowsBTN_Clik(sender As Object, e As EventArgs) Handles DeleteRowsBTN.ItemClick
        ' Rows are removed from the grid's bound data only; unlike DeleteBTN, Scadule.Delete is
        ' not called here.
        MainGridView.DeleteSelectedRows()
    End Sub


    Public Shared Sub CustomShow()
        ' The new instance is built before the lookup because FindForm takes it as an argument; if
        ' an open form is found, this instance is closed unused.
        Dim Frm As New ScaduleDetailForm
        Try
            Try
                ' When the active MDI child is not an instance of this form, an already open
                ' instance is looked for; one found is brought forward.
                Dim openFrm As ScaduleDetailForm = TryCast(AppVar.MainMIDIForm.ActiveMdiChild, ScaduleDetailForm)
                If openFrm Is Nothing Then openFrm = GDI.FindForm(My.Application.OpenForms, Frm)
                If openFrm IsNot Nothing Then
                    openFrm.WindowState = FormWindowState.Normal
                    openFrm.Show()
                    openFrm.Focus()
                    Frm.Close()
                    Exit Sub
                End If
            Catch ex As Exception
            End Try

            ' The grid info must be assigned before RestoreDefaultLayout, which uses it.
            Frm.GridLayoutManagerCTRL1.GridInfoObject = New GridInfosManager("ScaduleList").DefaultGridInfo
            Frm.GridLayoutManagerCTRL1.RestoreDefaultLayout()

            Frm.MdiParent = AppVar.MainMIDIForm
            CustomizeGridApearence(Frm.MainGrid)
            Frm.GridLayoutManagerCTRL1.RestoreDataSource()

            Frm.Show()
            ' Saved bounds and policy settings are applied after the form is shown.
            Frm.LoadFormSetting()
            ' The first list is received-and-unfinished for the current user; the handler ignores
            ' its arguments, so Nothing is passed.
            Frm.ReceiveNotFinishBtn_LinkClicked(Nothing, Nothing)
            GridLayoutManagerCTRL.FocusFirstCol(Frm.MainGridView)
            GridLayoutManagerCTRL.FocusLastRow(Frm.MainGridView)
            Frm.Focus()
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod))
        End Try
    End Sub

    Private Sub NewBTN_Click(sender As Object, e As EventArgs) _
        Handles NewBTN.ItemClick,
                AddM.Click
        AddScaduleForm.CustomShow()
    End Sub

    Private Sub EditBTN_Click(sender As Object, e As EventArgs) _
        Handles EditBTN.ItemClick,
                EditM.Click
        Try
            ' A focused value of 0, or Nothing converted to 0 when no row is focused, skips the
            ' action.
            If SelectedDetailCode() > 0 Then
                Dim Scd As New Scadule(SelectedDetailCode)
                ' Editing is allowed only when the current user is the record's sender.
                If Scd.SenderUserId <> AppVar.CurrentUser.UID Then
                    MyMsgBox(My.Resources.DeleletAndEditScaduleErr, MsgBoxStyle.MsgBoxRight)
                    Exit Sub
                End If
                AddScaduleForm.CustomShow(Scd)
            End If
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod))


        End Try
    End Sub

    Private Sub DeleteBTN_Click(sender As Object, e As EventArgs) Handles DeleteBTN.ItemClick,
                                                                          DeleteM.Click
        Try
            If SelectedDetailCode() > 0 Then
                Dim Scd As New Scadule(SelectedDetailCode)
                If Scd.SenderUserId <> AppVar.CurrentUser.UID Then
                    MyMsgBox(My.Resources.DeleletAndEditScaduleErr, MsgBoxStyle.MsgBoxRight)
                    Exit Sub
                End If
                ' Default button 2 makes No the preselected answer; the record's comment is passed
                ' to the message box.
                If MyMsgBox(My.Resources.ScaduleDeleteWarningMsg, MsgBoxStyle.YesNo + MsgBoxStyle.Information + vbDefaultButton2,
                  Scd.Comment) = MsgBoxResult.Yes Then
                    Scd.Delete()
                    ' AppVar is told about the removal after the database delete succeeds.
                    AppVar.RemovedFromScadule(Scd)
                End If

            End If
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod))

        End Try
    End Sub

    Private Function SelectedDetailCode() As Integer
        ' The SysCode cell value is an Object and is converted implicitly to Integer.
        Return MainGridView.GetFocusedRowCellValue("SysCode")
    End Function

    Private Sub ViewBTN_Click(sender As Object, e As EventArgs) Handles ViewBTN.ItemClick, MainGridView.DoubleClick,
                                                                        ViewM.Click
        ' Viewing has no sender check, and a double-click on the grid also opens the view.
        If SelectedDetailCode() > 0 Then
            Dim Scd As New Scadule(SelectedDetailCode)
            ShowScaduleForm.CustomShow(Scd)
        End If
    End Sub


    Private Sub SendNotFinishBTN_LinkClicked(sender As Object, e As NavBarLinkEventArgs) _
        Handles SendNotFinishBTN.LinkClicked
        ' A non-zero SendUser with ReceiveUser 0 lists schedules sent by the current user.
        MainGrid.DataSource = List(AppVar.CurrentUser.UID, False)
    End Sub

    Private Sub SendFinishBTN_LinkClicked(sender As Object, e As NavBarLinkEventArgs) _
        Handles SendFinishBTN.LinkClicked
        MainGrid.DataSource = List(AppVar.CurrentUser.UID, True)
    End Sub

    Private Sub ReceiveNotFinishBtn_LinkClicked(sender As Object, e As NavBarLinkEventArgs) _
        Handles ReceiveNotFinishBtn.LinkClicked
        ' SendUser 0 with the current user as ReceiveUser lists schedules addressed to that user.
        MainGrid.DataSource = List(0, False, AppVar.CurrentUser.UID)
    End Sub

    Private Sub ReceiveFinishedBTN_LinkClicked(sender As Object, e As NavBarLinkEventArgs) _
        Handles ReceiveFinishedBTN.LinkClicked
        MainGrid.DataSource = List(0, True, AppVar.CurrentUser.UID)
    End Sub

    Private Sub TodayReceiveBTN_LinkClicked(sender As Object, e As NavBarLinkEventArgs) _
        Handles TodayReceiveBTN.LinkClicked
        ' Today is combined with Finished set to True, so this link lists finished received items.
        MainGrid.DataSource = List(0, True, AppVar.CurrentUser.UID, Today:=True)
    End Sub


    Private Sub AllNotFinishScd_LinkClicked(sender As Object, e As NavBarLinkEventArgs) _
        Handles AllNotFinishScd.LinkClicked
        ' All is True here while ReceiveUser is still the current user.
        MainGrid.DataSource = List(0, False, AppVar.CurrentUser.UID, True)
    End Sub

    Private Sub AllFinishScd_LinkClicked(sender As Object, e As NavBarLinkEventArgs) _
        Handles AllFinishScd.LinkClicked
        MainGrid.DataSource = List(0, True, AppVar.CurrentUser.UID, True)
    End Sub

    Private Sub AllScd_LinkClicked(sender As Object, e As NavBarLinkEventArgs) Handles AllScd.LinkClicked
        ' Both user ids are 0 and All is True; only this link passes no user id.
        MainGrid.DataSource = List(0, True, 0, True)
    End Sub


    ''' <summary>
    ''' Every filter becomes a parameter of the stored procedure, and the procedure decides how they
    ''' combine.
    ''' </summary>
    Public Shared Function List(SendUser As Integer, Finished As Boolean, Optional ReceiveUser As Integer = 0,
                                Optional All As Boolean = False, Optional Today As Boolean = False) As DataTable

        Dim ScdList As Scadule() = Nothing
        Try
            Dim cmd As New CustomCommand("[STPListScadule]", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
            Try
                ' Parameters are given as name/value pairs. @NotViwed is always False, and
                ' @MaxDate is always AppVar.TodayDate.
                cmd.Parameters("@userId", SendUser, "@Finished", Finished, "@NotViwed", False, "@MaxDate", AppVar.TodayDate _
                               , "@ReceiveUserID", ReceiveUser, "@All", All, "@Today", Today)
                Return cmd.Fill()
            Finally
                ' Finally disposes the command even after Fill has returned its table.
                cmd.Dispose()
            End Try
        Catch ex As Exception
            ' On failure the user sees a load error and Nothing is returned, so the caller's grid
            ' ends up with no data source.
            MyErrorMsgBox(ex, My.Resources.ScaduleLoadErrMsg)
            Return Nothing
        End Try
    End Function
    Public Function DefaultRibbonPage() As DevExpress.XtraBars.Ribbon.RibbonPage Implements IMDIChildWithDefaultRibbonPageWhenMerged.DefaultRibbonPage
        ' On each call, the ribbon group's caption is set to the form's current text before the
        ' group is returned for merging.
        ScaduleRG.Text = Me.Text
        DefaultRibbonPage = ScaduleRG
    End Function
End Class
