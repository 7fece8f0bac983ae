' Shared helpers for a WinForms app built on DevExpress grids: error reporting, policy checks,
' form and grid utilities, culture setup and a weighted-average date calculation. EmailErrMsg
' first sends a structured bug report through SendBugReport, then returns a plain-text version of
' the same context that the error handlers here pass to MyErrorMsgBox. The policy checks read a
' user policy through GetUserPolicy, treat PolicyValue 1 as allowed, and throw EXPNotAllowedPolicy
' unless told not to. CheckExit keeps static state across calls so that closing the MDI parent
' asks for confirmation once rather than once per child. ShowRASSMessage builds the table that
' CalculateRAAS reduces to a total and a date.
Option Compare Text

Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports Belroro.net.UserLoginManager
Imports DevExpress.Utils
Imports System.Reflection
Imports PelvaVel
Imports PelvaVel.MyMsg
Imports PelvaVel.MyInput
Imports PelvaVel.MySqlServer
Imports PelvaVel.LocalSets

Public Class PublicTools
	''' <summary>
	''' Sends the bug report before building the text, so the report goes out even if assembling the
	''' text fails partway. Under On Error Resume Next a failing line is skipped and the text keeps
	''' whatever was built so far; for example, when ex has no InnerException that line raises and
	''' is left out.
	''' </summary>
	Public Shared Function EmailErrMsg(ex As Exception, ErrMethod As MethodBase, Optional ByVal AdditionalMsg As String = "") As String
		SendBugReport(ex, ErrMethod, AdditionalMsg)
		On Error Resume Next
		EmailErrMsg = Now.ToString
		EmailErrMsg = EmailErrMsg + vbCrLf & "OS Version: " & My.Computer.Info.OSFullName & " - " & My.Computer.Info.OSVersion
		EmailErrMsg = EmailErrMsg + vbCrLf & "UserName;ID: " & AppVar.CurrentUser.UName & ";" & AppVar.CurrentUser.UiD
		EmailErrMsg = EmailErrMsg + vbCrLf & "App Version: " & My.Application.Info.Version.ToString
		EmailErrMsg = EmailErrMsg + vbCrLf & "DB Version: " & AppVar.DatabaseVersion
		EmailErrMsg = EmailErrMsg + vbCrLf & "Exe Path: " & Application.ExecutablePath
		EmailErrMsg = EmailErrMsg + vbCrLf & "Is Client: " & AppVar.ISClient.ToString
		EmailErrMsg = EmailErrMsg + vbCrLf & "ServerName: " & AppVar.ServerName
		' The connection string goes through the same replacements as in SendBugReport, so the
		' text and the report agree.
		EmailErrMsg = EmailErrMsg + vbCrLf & "ConnectionString: " & AppVar.DefaultConnection.ConnectionString().Replace("bastan", "belroro").Replace("bastanuser", "belroro").Replace(7943.ToString, "2000")
		EmailErrMsg = EmailErrMsg + vbCrLf & "TodayDate;TodayMiladiDate: " & AppVar.TodayDate & ";" & AppVar.TodayMiladiDate
		EmailErrMsg = EmailErrMsg + vbCrLf & "Lock.ConnectionStatus: " & AppVar.LockInfo.ConnectionStatus
		EmailErrMsg = EmailErrMsg + vbCrLf & "Lock.Status: " & AppVar.LockInfo.Status
		EmailErrMsg = EmailErrMsg + vbCrLf & "Lock.DateStatus: " & AppVar.LockInfo.DateStatus
		EmailErrMsg = EmailErrMsg + vbCrLf & "Lock.HID: " & AppVar.LockInfo.HID
		EmailErrMsg = EmailErrMsg + vbCrLf & "Lock.ValidDateShamsi: " & AppVar.LockInfo.ValidDateShamsi
		EmailErrMsg = EmailErrMsg + vbCrLf & "Lock.ExpCounter: " & AppVar.LockInfo.ExpCounter
		EmailErrMsg = EmailErrMsg + vbCrLf & "Lock.FeaturesStr: " & AppVar.LockInfo.FeaturesStr
		EmailErrMsg = EmailErrMsg + vbCrLf & "Lock.LockDate: " & AppVar.LockInfo.LockDate
		EmailErrMsg = EmailErrMsg + vbCrLf & "Lock.NetworkLock: " & AppVar.LockInfo.NetworkLock
		EmailErrMsg = EmailErrMsg + vbCrLf & "Lock.NetUserCount: " & AppVar.LockInfo.NetUserCount
		EmailErrMsg = EmailErrMsg + vbCrLf & "Lock.SpecialID: " & AppVar.LockInfo.SpecialID
		EmailErrMsg = EmailErrMsg + vbCrLf & "Exeption.Function Name: " & ErrMethod.ReflectedType.FullName + "." + ErrMethod.Name
		EmailErrMsg = EmailErrMsg + vbCrLf & "Exeption.Message: " & ex.Message
		EmailErrMsg = EmailErrMsg + vbCrLf & "Exeption.InnerException: " & ex.InnerException.Message
		EmailErrMsg = EmailErrMsg + vbCrLf & AdditionalMsg
	End Function

	''' <summary>
	''' Fills a BugReportViewModel with the same environment and lock data as EmailErrMsg and hands
	''' it to WebSiteApiCls. Every exception is caught and dropped, so a failed report never reaches
	''' the caller's own error handling.
	''' </summary>
	Public Shared Sub SendBugReport(ex As Exception, ErrMethod As MethodBase, Optional ByVal AdditionalMsg As String = "")
		Try
			Dim bugReport As BugReportViewModel = New BugReportViewModel
			bugReport.Os_Version = My.Computer.Info.OSFullName + " - " + My.Computer.Info.OSVersion
			bugReport.UserName_Id = AppVar.CurrentUser.UName & ";" & AppVar.CurrentUser.UiD
			bugReport.App_Version = My.Application.Info.Version.ToString
			bugReport.DB_Version = AppVar.DatabaseVersion
			bugReport.Exe_Path = Application.ExecutablePath
			bugReport.Is_Client = AppVar.ISClient.ToString
			bugReport.Server_Name = AppVar.ServerName
			bugReport.ConnectionString = AppVar.DefaultConnection.ConnectionString().Replace("bastan", "belroro").Replace("bastanuser", "belroro").Replace(7943.ToString, "2000")
			bugReport.UserShamsiDate = AppVar.TodayDate
			bugReport.UserMiladiDate = AppVar.TodayMiladiDate
			bugReport.HID = AppVar.LockInfo.HID.ToString
			bugReport.Method_Name = ErrMethod.ReflectedType.FullName + "." + ErrMethod.Name
			bugReport.ErrorMessage = ex.Message & "-Additional Msg:" + AdditionalMsg
			' The inner message is set only when one exists, unlike EmailErrMsg, which relies on
			' On Error Resume Next.
			If ex.InnerException IsNot Nothing Then
				bugReport.InnerException = ex.InnerException.Message
			End If
			Dim webCls = New WebSiteApiCls
			webCls.SendBugReport(bugReport)
		Catch ex1 As Exception

		End Try

	End Sub


	''' <summary>
	''' An empty stored value means no bounds were saved, so the form keeps its current bounds. The
	''' window state is forced to Normal in both cases so the restored bounds take effect.
	''' </summary>
	Public Shared Sub SetFormBounds(Form As Form, ByVal SettingKey As String)
		Dim v As String = MySetting.SqlGetSetting("Interface." + SettingKey + "bound", "", MySetting.SettingType.MainSetting, SettingKey + "Bound")
		If v <> "" Then Form.Bounds = MySetting.ConvertSrtingToBound(v)
		Form.WindowState = FormWindowState.Normal
	End Sub

	''' <summary>
	''' Matches by type, so any open instance of the same form class counts. IsThidFormActive
	''' matches the exact instance.
	''' </summary>
	Public Shared Function IsFormActive(Form As Object) As Boolean
		IsFormActive = AppVar.MainMIDIForm.ActiveMdiChild IsNot Nothing AndAlso AppVar.MainMIDIForm.ActiveMdiChild.[GetType]() Is Form.[GetType]()
	End Function

	Public Shared Function IsThidFormActive(Form As Form)
		IsThidFormActive = AppVar.MainMIDIForm.ActiveMdiChild IsNot Nothing AndAlso AppVar.MainMIDIForm.ActiveMdiChild.Equals(Form)
	End Function

	''' <summary>
	''' The two Static flags outlive each call. When the parent closes, the first child to get
	''' MdiFormClosing sets ReturnValue and asks once. Yes sets CancelAll, so the later children
	''' return True without asking, and the parent's MDI call then sees ReturnValue, resets both
	''' flags and returns True without asking again. With no such child, the MDI call asks itself.
	''' Children closed for any other reason return True without asking.
	''' </summary>
	Public Shared Function CheckExit(ByVal e As FormClosingEventArgs, Optional ByVal MDI As Boolean = False) As Boolean
		Static CancelAll As Boolean = False
		Static ReturnValue As Boolean = False

		If MDI Then
			If Not ReturnValue Then
				If MyMsgBox(My.Resources.ExitConfirmMsg, MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then
					e.Cancel = True
					Return False
				Else
					Return True
				End If
			Else
				ReturnValue = False
				CancelAll = False
				Return True
			End If
		Else
			If CancelAll Then
				Return True
			Else
				If e.CloseReason = CloseReason.MdiFormClosing Then
					ReturnValue = True
					If MyMsgBox(My.Resources.ExitConfirmMsg, MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then
						e.Cancel = True
						Return False
					Else
						CancelAll = True
					End If
				End If
				Return True
			End If

		End If
	End Function

	''' <summary>
	''' Writes the same value into one field of each listed row handle; an empty array writes
	''' nothing.
	''' </summary>
	Public Shared Sub SetGridValue(GridView As GridView, Rows() As Integer, Field As String, Value As Object)
		Try
			For x As Integer = 0 To Rows.GetUpperBound(0)
				GridView.SetRowCellValue(Rows(x), Field, Value)
			Next
		Catch ex As Exception
			MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodInfo.GetCurrentMethod(), ""))
		End Try
	End Sub

	Sub TearOff()

	End Sub

	Public Shared Sub SetCalture()
		Try

			'اطلاعات فرهنگی تنظیم نشده است پس بایتی سیستم گردد
			Dim NumberSetting As String = MySetting.SqlGetSetting("Style.NumberSetting", "0;2;0", MySetting.SettingType.MainSetting, "NumberSetting")
			' The setting holds three semicolon-separated digit counts, in order currency,
			' percent, number. The default "0;2;0" gives 0, 2 and 0 decimals. A malformed part
			' makes CInt throw, which ends in the error box and leaves the thread culture
			' unchanged.
			Dim NumberParts As String() = NumberSetting.Split(";"c)
			Dim SP As Globalization.CultureInfo = System.Threading.Thread.CurrentThread.CurrentCulture
			' The culture is Persian, but it takes its number format from a clone of the current
			' culture and keeps the current date format, so only the decimal digits and currency
			' symbol change.
			Dim CI As Globalization.CultureInfo = Globalization.CultureInfo.CreateSpecificCulture("Fa")
			Dim NF As Globalization.NumberFormatInfo = CType(SP.NumberFormat.Clone(), Globalization.NumberFormatInfo)
			NF.CurrencyDecimalDigits = CInt(NumberParts(0))
			NF.PercentDecimalDigits = CInt(NumberParts(1))
			NF.NumberDecimalDigits = CInt(NumberParts(2))
			NF.CurrencySymbol = MySetting.SqlGetSetting("Style.MainCurrencySign", NF.CurrencySymbol, MySetting.SettingType.NormalSetting, "CurrencyUnit")
			CI.NumberFormat = NF
			CI.DateTimeFormat = SP.DateTimeFormat
			System.Threading.Thread.CurrentThread.CurrentCulture = CI

			' Stored so code outside the current thread can reuse the same culture.
			AppVar.Culcure = CI

		Catch ex As Exception
			MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodInfo.GetCurrentMethod(), ""))
		End Try
	End Sub

	Public Shared Function CheckPolicy(PolicyVar As UsermanagerCls.PolicyEnum, Optional ByVal DontRaiseError As Boolean = False) As Boolean
		CheckPolicy = False
		Dim p As UsermanagerCls.Policys = GetUserPolicy(PolicyVar)

		' A PolicyValue of exactly 1 means allowed; any other value denies.
		CheckPolicy = (p.PolicyValue = 1)

		If Not CheckPolicy And Not DontRaiseError Then Throw New EXPNotAllowedPolicy(p)
	End Function

	''' <summary>
	''' Allowed either by the policy or, without it, when inputDate falls on today's database date;
	''' the time of day is ignored.
	''' </summary>
	Public Shared Function CheckOutOfDate(PolicyVar As UsermanagerCls.PolicyEnum, inputDate As Date, Optional DontRaiseError As Boolean = False) As Boolean
		CheckOutOfDate = False
		Dim p As UsermanagerCls.Policys = GetUserPolicy(PolicyVar)
		CheckOutOfDate = (p.PolicyValue = 1)
		If Not CheckOutOfDate Then
			If inputDate.Date = AppVar.GetDbDate.Date Then
				CheckOutOfDate = True
			End If
		End If
		If Not CheckOutOfDate And Not DontRaiseError Then Throw New EXPNotAllowedPolicy(p)
	End Function

	''' <summary>
	''' If editPolicy denies, editPolicyLimit may still allow dates no older than limitDay days
	''' before the database date. For example, with a database date of the 10th and limitDay 3, the
	''' 7th and later pass and the 6th fails. When both checks run, the exception carries the limit
	''' policy.
	''' </summary>
	Public Shared Function CheckEditPolicyAndEditLimitDay(editPolicy As UsermanagerCls.PolicyEnum, editPolicyLimit As UsermanagerCls.PolicyEnum, inputDate As Date, limitDay As Integer, Optional DontRaiseError As Boolean = False) As Boolean
		CheckEditPolicyAndEditLimitDay = False
		Dim p As UsermanagerCls.Policys = GetUserPolicy(editPolicy)
		CheckEditPolicyAndEditLimitDay = (p.PolicyValue = 1)
		''If not Allowed by EditDocItemPolicy then check limit day for edit document item
		If Not CheckEditPolicyAndEditLimitDay Then
			p = GetUserPolicy(editPolicyLimit)
			CheckEditPolicyAndEditLimitDay = (p.PolicyValue = 1)
			'چک میشود که آیا تاریخ در محدوده روزهای مجاز هست یا خیر
			If CheckEditPolicyAndEditLimitDay Then
				If inputDate.Date < AppVar.GetDbDate.AddDays(-limitDay).Date Then
					CheckEditPolicyAndEditLimitDay = False
				End If
			End If
		End If
		If Not CheckEditPolicyAndEditLimitDay And Not DontRaiseError Then Throw New EXPNotAllowedPolicy(p)
	End Function

	''' <summary>
	''' Replaces only the first occurrence of Key. The equality tests follow Option Compare Text,
	''' but Contains and IndexOf match case exactly.
	''' </summary>
	Public Shared Sub ChangeString(ByRef S As String, Key As String, Value As String)
		If Key = "" Or (S Is Nothing OrElse S = "") Then Return
		If S.Contains(Key) Then
			Dim p As Integer = S.IndexOf(Key)
			S = S.Remove(p, Key.Length)
			S = S.Insert(p, Value)
		End If
	End Sub

	Public Shared Sub CustomizeGridApearence(Grid As DevExpress.XtraGrid.GridControl)
		For Each c As AppearanceObject In Grid.MainView.Appearance
			c.Font = New Font(ProgramSetting.Appearance.GridFont, ProgramSetting.Appearance.GridFontSize, ProgramSetting.Appearance.GridFontStyle)
		Next
	End Sub

	''' <summary>
	''' Any exception from the column lookup becomes Nothing, so callers must handle a missing
	''' column.
	''' </summary>
	Public Shared Function FindCol(GV As GridView, FieldName As String) As GridColumn
		Try
			Return GV.Columns(FieldName)
		Catch ex As Exception
			Return Nothing
		End Try
	End Function

	''' <summary>
	''' Grid is late-bound, so any object with these grid members works. Returns Nothing rather than
	''' an empty array when no rows are selected. Each field value must convert with CInt.
	''' </summary>
	Public Shared Function GetSelectedGridRowColumnByFieldName(Grid As Object, FieldName As String) As Integer()
		If Grid.SelectedRowsCount = 0 Then Return Nothing
		Dim R() As Integer = New Integer(Grid.SelectedRowsCount - 1) {}
		For x As Integer = 0 To Grid.GetSelectedRows.GetUpperBound(0)
			R(x) = CInt(Grid.GetRow(Grid.GetSelectedRows(x)).item(FieldName))
		Next
		Return R
	End Function

	''' <summary>
	''' The result is untyped. An empty answer clears the archive name, so the user must confirm it;
	''' answering No returns Nothing, while Yes returns the empty string.
	''' </summary>
	Public Shared Function GetDocRowsArchiveName(Optional ByVal DefaultValue As String = "")
		GetDocRowsArchiveName = MyInputBox(My.Resources.ArchiveNameRequest, DefaultValue)
		If GetDocRowsArchiveName IsNot Nothing And GetDocRowsArchiveName = "" Then
			If MyMsgBox(My.Resources.ArchiveClearWarning, MsgBoxStyle.YesNo) = MsgBoxResult.No Then Return Nothing
		End If
	End Function

	''' <summary>
	''' Joins the DetailCode of each row into a comma list, e.g. codes 5 and 9 give "5,9", for the
	''' IN clause. Single quotes in the value are doubled and the N prefix keeps Unicode text.
	''' Returns False after showing the error, and the command is disposed either way.
	''' </summary>
	Public Shared Function UpdateDocRowsArchiveName(GridView As GridView, Rows() As Integer, Value As Object) As Boolean
		Dim DetailCodes As String = ""
		Dim cmd As CustomCommand
		For i As Integer = 0 To Rows.GetUpperBound(0)
			If i = 0 Then
				DetailCodes = GridView.GetRowCellValue(Rows(i), "DetailCode")
			Else
				DetailCodes = DetailCodes + "," & GridView.GetRowCellValue(Rows(i), "DetailCode")
			End If
		Next
		cmd = New CustomCommand(String.Format("Update DocDetailTbl set ArchiveName=N'{0}'  where Syscode in({1})", Convert.ToString(Value).Replace("'", "''"), DetailCodes))
		Try
			cmd.Execute()
			Return True
		Catch ex As Exception
			MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodInfo.GetCurrentMethod(), ""))
			Return False
		Finally
			cmd.Dispose()
		End Try
	End Function

	''' <summary>
	''' Row 0 holds amounts and row 1 dates; the result is the total amount and the amount-weighted
	''' average date. For example, 100 on day D and 300 on D+4 give a total of 400 and 0.25·0 +
	''' 0.75·4 = 3 days, so the date is D+3. Math.Round rounds halves to even.
	''' </summary>
	Public Shared Function CalculateRAAS(Table(,) As Object) As Object(,)
		Dim MinDate As Date = Table(1, 0)
		Dim Amount As Decimal = Table(0, 0)
		Dim R(1, 0) As Object
		' Starts at column 1 because column 0 already seeded MinDate and Amount.
		For n As Integer = 1 To Table.GetUpperBound(1)
			If MinDate > Table(1, n) Then MinDate = Table(1, n)
			Amount = Amount + Table(0, n)
		Next

		' A zero total would divide by zero in the weights, so the earliest date is returned
		' instead.
		If Amount <> 0 Then

			Dim vDays As Single = 0
			For n As Integer = 0 To Table.GetUpperBound(1)
				vDays = vDays + (Table(0, n) / Amount) * DateDiff(DateInterval.Day, MinDate, Table(1, n))
			Next
			R(1, 0) = DateAdd(DateInterval.Day, Math.Round(vDays), MinDate)
		Else
			R(1, 0) = MinDate
		End If
		R(0, 0) = Amount
		Return R
	End Function

	''' <summary>
	''' Builds the 2×N table for CalculateRAAS from the selected rows, optionally netting
	''' MinusAmountField off each amount, and shows the total and average date.
	''' </summary>
	Public Shared Sub ShowRASSMessage(GridView As GridView, AmountField As String, DateField As String, Optional ByVal MinusAmountField As String = Nothing)
		Try
			If GridView.SelectedRowsCount > 0 Then
				Dim Table(1, GridView.SelectedRowsCount - 1) As Object
				For x As Integer = 0 To GridView.SelectedRowsCount - 1
					If MinusAmountField IsNot Nothing Then
						Table(0, x) = GridView.GetRow(GridView.GetSelectedRows()(x)).Row.item(AmountField) - GridView.GetRow(GridView.GetSelectedRows()(x)).Row.item(MinusAmountField)
					Else
						Table(0, x) = GridView.GetRow(GridView.GetSelectedRows()(x)).Row.item(AmountField)
					End If
					Table(1, x) = MYDate.CCDate(GridView.GetRow(GridView.GetSelectedRows()(x)).Row.item(DateField))
				Next
				Dim Rv(1, 0) As Object
				' Array.Copy walks the 2×1 array in row-major order, so two elements cover Rv(0,0)
				' for the amount and Rv(1,0) for the date.
				Array.Copy(CalculateRAAS(Table), Rv, 2)
				' The "c" format uses the currency settings of the thread culture, which
				' SetCalture sets.
				MyMsgBox(String.Format(My.Resources.RASSMessage, MYDate.DateString(CDate(Rv(1, 0))), Format(Rv(0, 0), "c")))
			End If
		Catch ex As Exception
			MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodInfo.GetCurrentMethod(), ""))
		End Try
	End Sub

End Class
