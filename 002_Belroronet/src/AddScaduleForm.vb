' Edits or creates one Scadule entry in a modal dialog. CustomShow is the entry point: it assigns
' the entry, takes it out of AppVar's list, fills the account, good and user lookups, then locks
' fields for forward or finished entries. Assigning Scd pushes the entry's values into the
' controls. On save, SabtBtn_Click validates the input, and FillSCD copies the controls back into
' the entry before Save. CustomShow adds the entry back to AppVar only when the dialog closes with
' OK.
Option Compare Text

Imports DevExpress.XtraGrid.Columns
Imports PelvaVel

Public Class AddScaduleForm

    ''' <summary>
    ''' The entry being edited; the Scd setter fills it, and FillSCD writes into it before Save.
    ''' </summary>
    Private _Scd As Scadule
    ''' <summary>
    ''' Optional caller form, closed after a successful save.
    ''' </summary>
    Private ShowScaduleFRM As ShowScaduleForm

    ''' <summary>
    ''' Assigning copies every field of the entry into its control, so one assignment fills the
    ''' whole form.
    ''' </summary>
    Private Property Scd As Scadule
        Get
            Return _Scd
        End Get
        Set(value As Scadule)
        _Scd = value
        Me.CommentBox.Text = _Scd.Comment
        Me.DateBox.ShamsiDate = _Scd.DateS

            Me.TimeEdit1.EditValue = _Scd.TimeS

        Me.TitleBox.EditValue = _Scd.Title
        Me.AccountCode = _Scd.PersonACC
        Me.GoodCode = _Scd.GoodSysCode
        Me.UsersCmb.EditValue = _Scd.RecevieUser
        End Set

    End Property
	Public Sub FillUserCmb()
		Me.UsersCmb.Properties.Items.Clear()
		' Only user names are added, so UsersCmb.EditValue holds a name, which FillSCD turns back
		' into an ID with GetUser.
		Dim All = UsermanagerCls.UsersTable(0, False, True)
		For Each user In All
			UsersCmb.Properties.Items.Add(user.UName)

		Next
	End Sub

	Private Sub SetAccountCmb()
		Try
			Dim DisplMember As String = Nothing
			' The stored option chooses the lookup column passed to the customizer: 0 gives
			' AccountSysCode, 1 (the default) gives Title, 2 gives Code, and any other value
			' leaves it Nothing.
			Select Case Convert.ToInt32(MySetting.SqlGetSetting("Program.Invoice.SelectPersonCheckOPt", "1", MySetting.SettingType.Sql, Nothing))
				Case 0
					DisplMember = "AccountSysCode"

				Case 1
					DisplMember = "Title"

				Case 2
					DisplMember = "Code"
			End Select
			Me.AccountsCmb.Properties.DataSource = PersonAccount.AccountsList(False)
			Me.AccountsCmb.Properties.DisplayMember = "Title"
			Me.AccountsCmb.Properties.ValueMember = "AccountSysCode"
			Dim LC As New Customizer.GridLookUpEditCustomizer(Me.AccountsCmb, DisplMember, False)
			LC.LoadLayout("FactorAccountCMBLoockupGrid")
			LC.SetDefaultSettings()

		Catch ex As Exception
			MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))

		End Try


	End Sub
	''' <summary>
	''' Prefers the grid's focused row; otherwise it accepts EditValue only if it is a positive
	''' Integer. With no focused row, EditValue 15 returns 15, while -3 or a string returns 0.
	''' </summary>
	Public Property AccountCode As Integer
		Get

			If Me.AccountsCmb.Properties.View.FocusedRowHandle >= 0 Then
				Return Me.AccountsCmb.Properties.View.GetFocusedRowCellValue("AccountSysCode")

			Else

				If TypeOf Me.AccountsCmb.EditValue Is Integer Then

					If Me.AccountsCmb.EditValue > 0 Then
						Return AccountsCmb.EditValue

					Else

						Return 0


					End If

				Else

					Return 0


				End If
			End If


		End Get
		Set(value As Integer)
			' A positive code focuses and selects the row whose AccountSysCode matches; zero or
			' negative clears the value and removes row focus.
			If value > 0 Then
				Me.AccountsCmb.Properties.View.FocusedRowHandle = Me.AccountsCmb.Properties.GetIndexByKeyValue(value)
				Me.AccountsCmb.Properties.View.SelectRow(Me.AccountsCmb.Properties.View.LocateByValue(0, Me.AccountsCmb.Properties.View.Columns("AccountSysCode"), value))
				Me.AccountsCmb.Properties.View.FocusedRowHandle = Me.AccountsCmb.Properties.View.LocateByValue(0, Me.AccountsCmb.Properties.View.Columns("AccountSysCode"), value)
				Me.AccountsCmb.EditValue = value
			Else
				Me.AccountsCmb.EditValue = Nothing
				Me.AccountsCmb.Properties.View.FocusedRowHandle = -1
			End If

		End Set
	End Property

	Public Property GoodCode As Integer
		Get
			' Unlike AccountCode, this reads only EditValue and ignores the focused row.
			If TypeOf Me.GoodCMB.EditValue Is Integer Then

				If Me.GoodCMB.EditValue > 0 Then
					Return Me.GoodCMB.EditValue

				End If

			End If

			Return 0

		End Get
		Set(value As Integer)
			If value > 0 Then
				Me.GoodCMB.Properties.View.FocusedRowHandle = Me.GoodCMB.Properties.GetIndexByKeyValue(value)
				Me.GoodCMB.Properties.View.SelectRow(Me.GoodCMB.Properties.View.LocateByValue(0, Me.GoodCMB.Properties.View.Columns("GoodSysCode"), value))
				Me.GoodCMB.Properties.View.FocusedRowHandle = Me.GoodCMB.Properties.View.LocateByValue(0, Me.GoodCMB.Properties.View.Columns("GoodSysCode"), value)
				Me.GoodCMB.EditValue = value
			Else
				Me.GoodCMB.EditValue = Nothing
				Me.GoodCMB.Properties.View.FocusedRowHandle = -1
			End If
		End Set
	End Property

	Private Sub SetGoodsCmb()
		Try
			Me.GoodCMB.Properties.DataSource = GoodCls.StockList
			Me.GoodCMB.Properties.DisplayMember = "Title"
            Me.GoodCMB.Properties.ValueMember = "GoodSyscode"
            Dim LC As New Customizer.GridLookUpEditCustomizer(Me.GoodCMB, "Title", False)
            LC.LoadLayout("FactorGoodCMBLoockupGrid")
			LC.SetDefaultSettings()

		Catch ex As Exception
			MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
		End Try

	End Sub


    ''' <summary>
    ''' Copies the controls into _Scd; the receiving user is looked up by the name chosen in
    ''' UsersCmb.
    ''' </summary>
    Private Sub FillSCD()

        _Scd.Comment = Me.CommentBox.Text
        _Scd.DateS = Me.DateBox.ShamsiDate
        _Scd.Title = Me.TitleBox.EditValue
        _Scd.RecevieUserID = UsermanagerCls.GetUser(0, Me.UsersCmb.EditValue).UID
        _Scd.PersonACC = Me.AccountCode
        _Scd.GoodSysCode = Me.GoodCode
        Dim InvDate = LocalSets.MYDate.CCDate(Me.DateBox.ShamsiDate)
        ' Combines the day of the Shamsi date, converted by CCDate, with the clock part of
        ' TimeEdit1, so a 14:30:00 time lands on that chosen day at 14:30.
        _Scd.TimeS = New DateTime(InvDate.Year, InvDate.Month, InvDate.Day, CDate(Me.TimeEdit1.EditValue).Hour, CDate(Me.TimeEdit1.EditValue).Minute, CDate(Me.TimeEdit1.EditValue).Second)
    End Sub

    Private Sub DateNavigator1_EditDateModified(sender As Object, e As EventArgs) Handles DateNavigator1.EditDateModified
        ' Converts the navigator's DateTime to a Shamsi string so DateBox stays the single source
        ' read by FillSCD.
        Me.DateBox.ShamsiDate = LocalSets.MYDate.DateString(Me.DateNavigator1.DateTime, LocalSets.MYDate.DateStringType.Normal)
    End Sub

    ''' <summary>
    ''' Returns True only when the dialog ends with OK; the exception path reaches End Function and
    ''' returns the default False.
    ''' </summary>
    Public Shared Function CustomShow(Optional ByVal CurrentScd As Scadule = Nothing, Optional ByVal showScadule As ShowScaduleForm = Nothing) As Boolean
		Dim SF = New AddScaduleForm
		Try
			If showScadule IsNot Nothing Then
				SF.ShowScaduleFRM = showScadule

			End If
			If CurrentScd IsNot Nothing Then
				SF.Scd = CurrentScd
				AppVar.RemovedFromScadule(CurrentScd)
			Else
				SF.Scd = New Scadule(AppVar.TodayDate, Now, "", 0)

			End If
			SF.SetAccountCmb()
			SF.SetGoodsCmb()
			SF.FillUserCmb()
			' For a forwarded entry, user and comment start empty and title, good and account are
			' locked; its system dates are reset to today.
			If SF.Scd.IsForward Then


				SF.UsersCmb.EditValue = Nothing
				SF.CommentBox.Text = Nothing
                SF.TitleBox.Enabled = False
                SF.GoodCMB.Enabled = False
                SF.AccountsCmb.Enabled = False
                CurrentScd.ShamsiSysDate = AppVar.TodayDate
                CurrentScd.SysDate = AppVar.TodayMiladiDate

            End If
            ' A finished entry is fixed to the current user, leaving only the date, time and
            ' comment editable.
            If SF.Scd.Finished Then

				SF.UsersCmb.EditValue = AppVar.CurrentUser.UName
				SF.UsersCmb.Enabled = False

				SF.CommentBox.Text = Nothing

				SF.TitleBox.Enabled = False
				SF.GoodCMB.Enabled = False
				SF.AccountsCmb.Enabled = False
			End If
            SF.ShowDialog()
            If SF.DialogResult = Windows.Forms.DialogResult.OK Then
                AppVar.AddToScadule(SF.Scd)
            End If
            Return SF.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
			MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))

		Finally
			SF.Dispose()

		End Try

	End Function

	Private Sub AddScaduleForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load

	End Sub

	Private Sub SabtBtn_Click(sender As Object, e As EventArgs) Handles SabtBtn.Click
		Try
			' Checks run in order date, user, title; the first failure takes focus and nothing is
			' saved.
			If Not LocalSets.MYDate.IsitShamsiDate(Me.DateBox.ShamsiDate, True) Then
				Me.DateBox.Focus()
				Exit Sub
			End If

			If Me.UsersCmb.EditValue Is Nothing Then
				Me.UsersCmb.Focus()
				Exit Sub

			End If

            If Me.TitleBox.EditValue Is Nothing Then
                Me.TitleBox.Focus()
                Exit Sub

            End If


            ' FillSCD must run before Save, or the stored entry would keep the old values.
            FillSCD()

            Me.Scd.Save()

            ' Set before Close so CustomShow sees OK after ShowDialog returns.
            Me.DialogResult = DialogResult.OK

            Me.Close()
            If ShowScaduleFRM IsNot Nothing Then
                ShowScaduleFRM.Close()
            End If


        Catch ex As Exception
			MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))

		End Try

	End Sub
	Private Sub Form_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
		' Shift+Enter (key code 13) acts like clicking the save button.
		If (Asc(e.KeyChar) = 13) And My.Computer.Keyboard.ShiftKeyDown Then
			Me.InvokeOnClick(Me.SabtBtn, New System.EventArgs())
		End If

	End Sub

End Class
