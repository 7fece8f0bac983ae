' Lists people in a grid and lets the operator view, reactivate, suspend, or register the selected
' person in the online shop through eShopUserService. CustomShow opens a single MDI child
' instance, restores the grid layout and then loads the rows. Each button handler checks that
' exactly one row is selected, reads the person's shop id from that row, shows a loading overlay
' and closes it in its Finally block. Option Compare Text makes every string "=" here
' case-insensitive.
Option Compare Text
Imports System.Reflection
Imports PelvaVel
Imports PelvaVel.myTools

Public Class eShopPersonListForm
    ''' <summary>
    ''' Custom Show Form without modal and Configure Form in this method
    ''' </summary>
    ''' <remarks></remarks>
    Public Overloads Shared Function CustomShow() As Boolean
        Try
            Dim frm As New eShopPersonListForm
            ''''''''''''Section : 1 --- Check Form before for Prevent duplicate Form ''''''''''''''''''
            Dim openfrm As Form
            ' Looks for an already open instance of this form so that only one copy is shown.
            openfrm = GDI.FindForm(My.Application.OpenForms, frm, False)
            ' When a copy is already open, the new instance is closed before it is ever shown, and
            ' the existing copy gets focus instead.
            If Not openfrm Is Nothing Then
                frm.Close()
                openfrm.Focus()
                Exit Function
            Else
                frm.MdiParent = AppVar.MainMIDIForm
                frm.Show()
            End If
            ''''''''''Section : 2 --- Set Bound ''''''''''''''''''
            SetFormBounds(frm, frm.Name)
            ''''''''''Section : 3 --- Set Form specilas Tools ''''''''''''''''''

            MainForm.MaximizeChild(frm)

            ' The grid info is assigned and the default layout restored before GetData, so the
            ' data source is restored into a grid that is already configured.
            frm.PersonGridLayoutManagerCTRL.GridInfoObject = New GridInfosManager("eShopUsersList", Nothing).DefaultGridInfo()
            frm.PersonGridLayoutManagerCTRL.RestoreDefaultLayout()

            frm.GetData()
            frm.FormLoadSetting()
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, MethodBase.GetCurrentMethod(), ""))
        End Try
    End Function

    ''' <summary>
    ''' Form Load Setting 
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub FormLoadSetting()
        Try
        Catch ex As Exception
        End Try
    End Sub

    Private Sub GetData()
        Dim openLoading As Object
        ' The overlay covers this form while the grid reloads, and the Finally block removes it
        ' even when RestoreDataSource throws.
        openLoading = Loading.Show(Me)
        Try
            PersonGridLayoutManagerCTRL.RestoreDataSource()
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, MethodBase.GetCurrentMethod(), ""))
        Finally
            Loading.Close(CType(openLoading, DevExpress.XtraSplashScreen.IOverlaySplashScreenHandle))
        End Try
    End Sub


    ''' <summary>
    ''' Returns True only when exactly one row is selected. With zero rows or with two or more rows
    ''' it shows a different error and returns False.
    ''' </summary>
    Public Function SelectionIsValid() As Boolean
        Dim selectionCount As Integer = PersonGridView.SelectedRowsCount
        If selectionCount > 1 Then
            MyErrorMsgBox(My.Resources.eShop_JustSelectOneRowErr, Nothing, "")
            Return False
        End If
        If selectionCount = 0 Then
            MyErrorMsgBox(My.Resources.eShop_NotSelectedRowErr, Nothing, "")
            Return False
        End If
        Return True
    End Function

    Private Sub UserInfoBtn_Click(sender As Object, e As EventArgs) Handles UserInfoBtn.Click
        ' Stays Nothing when the handler leaves before the overlay is shown, and Loading.Close in
        ' Finally still receives it.
        Dim openLoading As DevExpress.XtraSplashScreen.IOverlaySplashScreenHandle
        Try
            If SelectionIsValid() = True Then
                Dim dr As DataRow = PersonGridView.GetDataRow(PersonGridView.GetSelectedRows(0))
                ' NullFilter turns a DBNull or missing value into "", so a person with no shop id
                ' is reported as not registered.
                Dim eShopId As String = CStr(NullFilter(dr.Item("eShopId"), ""))
                If eShopId = "" Then
                    MyErrorMsgBox(My.Resources.eShop_ThisPersonNotRegisterErr, Nothing, "")
                    Exit Sub
                End If
                openLoading = Loading.Show(Me)
                ' The service is looked up by shop id, and its user object supplies the properties
                ' that the viewer shows.
                Dim newBuyUser As New eShopUserService(eShopId)
                PropertyViewerFrm.CustomShow(PropertyViewCls.eShopUserPropertyData(newBuyUser.user))
            End If
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, MethodBase.GetCurrentMethod(), ""))
        Finally
            Loading.Close(openLoading)
        End Try
    End Sub

    Function IsValidMobileNumber(mobile As String) As Boolean
        ' The number must be exactly 11 characters long and numeric. For example, "09123456789"
        ' passes, while a 10-digit number or "0912-345678" fails. Or evaluates both sides.
        If mobile.Length <> 11 Or IsNumeric(mobile) = False Then Return False
        Return True
    End Function

    ''' <summary>
    ''' Because the handler is an Async Sub, the Finally block runs only after the awaited call
    ''' completes, so the overlay stays up during the request.
    ''' </summary>
    Private Async Sub ActiveUserBtn_Click(sender As Object, e As EventArgs) Handles ActiveUserBtn.Click
        Dim openLoading As DevExpress.XtraSplashScreen.IOverlaySplashScreenHandle
        Try

            If SelectionIsValid() = True Then
                Dim dr As DataRow = PersonGridView.GetDataRow(PersonGridView.GetSelectedRows(0))
                Dim eShopId As String = CStr(NullFilter(dr.Item("eShopId"), ""))
                If eShopId = "" Then
                    MyErrorMsgBox(My.Resources.eShop_ThisPersonNotRegisterErr, Nothing, "")
                    Exit Sub
                End If
                openLoading = Loading.Show(Me)
                Dim newBuyUser As New eShopUserService(eShopId)
                ' Only a suspended user is reactivated, with an empty reason. An active user gets
                ' an information message instead.
                If newBuyUser.user.isSuspend = True Then
                    Dim isOk As Boolean = Await newBuyUser.ModifySuspend(False, "")
                    If isOk = True Then
                        MyMsgBox(My.Resources.SuccecfulAction, MsgBoxStyle.OkOnly, "", Nothing, "")
                    Else
                        MyErrorMsgBox(My.Resources.FailedAction, Nothing, "")
                    End If
                Else
                    MyMsgBox(My.Resources.eShop_UserIsActiveAlreadyMsg, MsgBoxStyle.Information, "", Nothing, "")
                End If
            End If
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, MethodBase.GetCurrentMethod(), ""))
        Finally
            Loading.Close(openLoading)
        End Try
    End Sub

    Private Async Sub SuspendUserBtn_Click(sender As Object, e As EventArgs) Handles SuspendUserBtn.Click
        Dim openLoading As DevExpress.XtraSplashScreen.IOverlaySplashScreenHandle
        Try
            If SelectionIsValid() = True Then
                Dim dr As DataRow = PersonGridView.GetDataRow(PersonGridView.GetSelectedRows(0))
                Dim eShopId As String = CStr(NullFilter(dr.Item("eShopId"), ""))
                If eShopId = "" Then
                    MyErrorMsgBox(My.Resources.eShop_ThisPersonNotRegisterErr, Nothing, "")
                    Exit Sub
                End If
                openLoading = Loading.Show(Me)
                Dim newBuyUser As New eShopUserService(eShopId)
                ' Only an active user can be suspended, so an already suspended user only gets an
                ' information message.
                If newBuyUser.user.isSuspend = False Then

                    ' "exit" is passed as the value that signals cancellation. Because of Option
                    ' Compare Text, a typed "EXIT" or "Exit" also matches and cancels the
                    ' suspension.
                    Dim suspendReason As String = CStr(MyInput.MyInputBox(My.Resources.eShop_SuspendUserMessageTest, "", "exit", Nothing, Nothing))
                    ' Leaving here still runs Finally, which closes the overlay that is already
                    ' shown.
                    If suspendReason = "exit" Then Exit Sub
                    Dim isOk As Boolean = Await newBuyUser.ModifySuspend(True, suspendReason)
                    If isOk = True Then
                        MyMsgBox(My.Resources.SuccecfulAction, MsgBoxStyle.OkOnly, "", Nothing, "")
                    Else
                        MyErrorMsgBox(My.Resources.FailedAction, Nothing, "")
                    End If
                Else
                    MyMsgBox(My.Resources.eShop_UserIsSuspendAlreadyMsg, MsgBoxStyle.Information, "", Nothing, "")
                End If


            End If
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, MethodBase.GetCurrentMethod(), ""))
        Finally
            Loading.Close(openLoading)
        End Try
    End Sub

    ''' <summary>
    ''' Registers a person who is not yet in the shop. The row must have no shop id, the account
    ''' must have no shop id on the service side, and the mobile number must be valid.
    ''' </summary>
    Private Async Sub SavePersonToShopBtn_Click(sender As Object, e As EventArgs) Handles SavePersonToShopBtn.Click
        Dim openLoading As DevExpress.XtraSplashScreen.IOverlaySplashScreenHandle

        Try
            If SelectionIsValid() = True Then

                Dim dr As DataRow = PersonGridView.GetDataRow(PersonGridView.GetSelectedRows(0))

                Dim eShopId As String = CStr(NullFilter(dr.Item("eShopId"), ""))
                ' A row that already carries a shop id is rejected, and the error names the person
                ' by the Title column.
                If eShopId <> "" Then
                    MyErrorMsgBox(My.Resources.eShop_thisPserosnRegisterdBegore & NullFilter(dr.Item("Title"), ""))
                    Exit Sub
                End If
                openLoading = Loading.Show(Me)
                ' A missing account code becomes 0 before the service lookup.
                Dim AccountSysCode As Integer = CInt(NullFilter(dr.Item("FK_AccountSysCode"), 0))
                Dim newBuyUser As New eShopUserService(AccountSysCode)
                ' This second check uses the account code, so a person already registered in the
                ' shop is caught even when the grid row shows no shop id.
                If newBuyUser.shopId <> "" Then
                    MyErrorMsgBox(My.Resources.eShop_thisPserosnRegisterdBegore & NullFilter(dr.Item("Title"), ""))
                    Exit Sub
                End If
                If IsValidMobileNumber(CStr(NullFilter(dr.Item("Mobile"), ""))) = False Then
                    MyErrorMsgBox(My.Resources.eShop_InvalidPhoneNumberErr, Nothing, "")
                    Exit Sub
                End If
                ' The whole grid row is passed to AddUser. The success message appears only if the
                ' awaited call returns without throwing, and the grid is not reloaded here.
                Await newBuyUser.AddUser(dr)
                MyMsgBox(My.Resources.SuccecfulAction, MsgBoxStyle.OkOnly, "", Nothing, "")
            End If
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, MethodBase.GetCurrentMethod(), ""))
        Finally
            Loading.Close(openLoading)
        End Try
    End Sub

End Class
