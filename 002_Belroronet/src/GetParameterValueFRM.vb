' Asks the user for a stored procedure's parameter values in a dialog and writes them into the
' command before it runs. FillParameters gets the parameter list from the cache or by calling
' StpListParameter. It resolves rows whose value names a built-in function straight into the
' command and adds output parameters. It then carries over values from the last accepted dialog
' and drops or prefills rows the command already holds. Each remaining row gets a group box with
' an editor chosen by editor name and data type. OK copies editor values back into the rows, and
' FillCMD writes the non-empty ones into the command. Option Compare Text makes string comparisons
' and Select Case matches in this file ignore case.
Option Compare Text

Imports CustomCmd = PelvaVel.MySqlServer.CustomCommand
Imports PelvaVel
Imports PelvaVel.myTools

Public Class GetParameterValueFRM
#Region "Static Functions"

    Private Shared Sub GetParameterTable(ByVal Cmd As CustomCmd, ByRef DT As DataTable)
        Dim S$ = Cmd.Commandtext
        S = S.TrimStart("["c)
        S = S.TrimEnd("]"c)

        Dim dt1 = Cache.GetDataTable("StpListParameter" & S) 'Search in cash for parametertable
        If dt1 IsNot Nothing Then
            DT = dt1.Copy
        Else
            Dim Cm As New CustomCmd("[StpListParameter]",,,,, False, 0)
            Try
                Cm.Parameters("@StpName", S)
                Dim dtt = Cm.Fill
                DT = dtt.Copy
                Cache.SetDataTable("StpListParameter" & S, dtt)
            Catch ex As Exception
                Throw ex
            Finally
                Cm.Dispose()
            End Try
        End If
    End Sub

    Private Shared Sub FillNewDTByOld(ByVal NewDT As DataTable, ByVal OldDT As DataTable)
        Try
            If OldDT Is Nothing Then Return
            For Each Rw As DataRow In OldDT.Rows
                For Each NR As DataRow In NewDT.Rows
                    If Rw("PARAMETER_NAME") = NR("PARAMETER_NAME") Then
                        NR("PARAMETER_VALUE") = Rw("PARAMETER_VALUE")
                    End If
                Next
            Next
            NewDT.AcceptChanges()
        Catch ex As Exception
            PelvaVel.MyMsg.MyErrorMsgBox(ex, , , EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod))
        End Try
    End Sub

    ''' <summary>
    ''' Returns True when the command is ready, either because no parameter is left to ask or
    ''' because the user pressed OK. Returns False on cancel or error.
    ''' </summary>
    Public Shared Function FillParameters(ByVal CMD As CustomCmd) As Boolean ' Fill parameters for sql StoredProcedure
        Try '------ Open Parameter DialogBox and  set parameters in Cmd 
            ' Static in a Shared method, so one table is kept across all calls and all procedures.
            ' Matching is by name only, so a value accepted for @X of one procedure prefills @X of
            ' another.
            Static DTOLD As DataTable = Nothing

            Dim DT As DataTable = Nothing
            GetParameterTable(CMD, DT)

            ' Function-valued rows are resolved and deleted first, so they are neither shown nor
            ' overwritten by remembered values.
            FillFunctionParameter(DT, CMD)
            FillOuputParams(CMD)

            If DT.Rows.Count = 0 Then Return True

            FillNewDTByOld(DT, DTOLD)
            ' CheckValuedParameter can delete rows, so the count is tested again.
            CheckValuedParameter(CMD, DT) : If DT.Rows.Count = 0 Then Return True

            Dim P As New GetParameterValueFRM
            P.MakeRepository(DT, P.RepositoryList)
            P.DataSource = DT
            P.ShowDialog()
            ' On cancel DTOLD is left alone, so the next dialog still prefills from the last
            ' accepted one.
            If P.DialogResult <> DialogResult.OK Then P.Dispose() : Return False
            ' DT is the same object the form's _DataSource holds, so it already carries the values
            ' OKBtn_Click wrote.
            FillCMD(CMD, DT)
            P.Dispose()
            DTOLD = DT
            Return True
        Catch ex As Exception
            PelvaVel.MyMsg.MyErrorMsgBox(ex, , , EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod))
            Return False
        End Try

    End Function

#Region "Fill CMD"
    Private Shared Sub FillOuputParams(ByVal Cmd As CustomCmd)
        Try
            Dim S$ = Cmd.Commandtext
            S = S.TrimStart("["c)
            S = S.TrimEnd("]"c)

            Dim dt1 = Cache.GetDataTable("StpListParameterOutput" & S)
            Dim Dt As DataTable
            If dt1 IsNot Nothing Then
                Dt = dt1
            Else
                Dim Cmd1 As New CustomCmd("[StpListParameter]",,,,, False, 0)
                Cmd1.Parameters("@StpName", S, "@OutPutOnly", "true")
                Dt = Cmd1.Fill()
                Cache.SetDataTable("StpListParameterOutput" & S, Dt)
                Cmd1.Dispose()
            End If
            If Dt.Rows.Count = 0 Then Exit Sub


            For Each R As DataRow In Dt.Rows
                ' Any type containing "char" matches, e.g. "nvarchar", and gets an empty string of
                ' size 1000; others such as "int" start at 0.
                If CStr(DataTools.NullFilter(R("DATA_TYPE"), "")).ToLower.Contains("char") Then
                    Cmd.Parameter(R("PARAMETER_NAME"), "", 1000, ParameterDirection.InputOutput)
                Else
                    Cmd.Parameter(R("PARAMETER_NAME"), 0, ParameterDirection.InputOutput)
                End If
            Next
        Catch ex As Exception
            PelvaVel.MyMsg.MyErrorMsgBox(ex, , , EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod))
        End Try
    End Sub

    Private Shared Sub CheckValuedParameter(ByVal Cmd As CustomCmd, ByVal DT As DataTable)
        Dim Pn$ = ""
        Try

            For Each Rw As DataRow In DT.Rows
                Pn = CStr(Rw("PARAMETER_NAME"))
                If Cmd.CmdParameters.Contains(Pn) Then
                    ' Delete on an unchanged row only marks it, so the For Each keeps going.
                    ' AcceptChanges below then removes marked rows, so the caller's Rows.Count
                    ' counts only what remains.
                    If Cmd.DontShowValuedParamInGetParamValues Then Rw.Delete() Else Rw("PARAMETER_VALUE") = Cmd.CmdParameters(Pn).Value
                Else
                    Pn = Pn.TrimStart("@"c)
                    If Cmd.CmdParameters.Contains(Pn) Then
                        If Cmd.DontShowValuedParamInGetParamValues Then Rw.Delete() Else Rw("PARAMETER_VALUE") = Cmd.CmdParameters(Pn).Value
                    End If
                End If
            Next
            DT.AcceptChanges()
        Catch ex As Exception
            PelvaVel.MyMsg.MyErrorMsgBox(ex, , , EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod))
        End Try
    End Sub
    ''' <summary>
    ''' Set Real Parameter Values into Cmd (sql StoredProcedure Command) from Table parameter values  
    ''' </summary>
    ''' <param name="C"></param>
    ''' <param name="DT"></param>
    ''' <remarks></remarks>
    Private Shared Sub FillCMD(ByVal C As CustomCmd, ByVal DT As DataTable)
        ' Rows whose value is null or empty are skipped, so their command parameters stay as they
        ' were. A matching command parameter is changed, first by the listed name and then without
        ' the @. Otherwise a new parameter is added under the listed name, e.g. row "@FromDate"
        ' with command holding "FromDate" calls ChangeParameters("FromDate", value).
        For Each R As DataRow In DT.Rows
            Dim P$ = R("PARAMETER_NAME")
            If R("PARAMETER_VALUE") IsNot DBNull.Value AndAlso Not (R("PARAMETER_VALUE") = String.Empty) Then
                Dim X As Object = Nothing
                ' Only the type "datetime" is converted with CDate; every other type, including
                ' "date", passes the stored value through unchanged.
                Select Case LCase(R("DATA_TYPE"))
                    Case "datetime"
                        X = CDate(R("PARAMETER_VALUE"))
                    Case Else
                        X = R("PARAMETER_VALUE")
                End Select
                If C.CmdParameters.Contains(P) Then
                    C.ChangeParameters(P, X)
                Else
                    P = P.TrimStart("@"c)
                    If C.CmdParameters.Contains(P) Then
                        C.ChangeParameters(P, X)
                    Else
                        C.Parameters(R("PARAMETER_NAME"), X)
                    End If
                End If
            End If
        Next
    End Sub
#End Region

#Region "Make Repository"
    ''' <summary>
    ''' Rows whose editor name is unknown give Nothing and are skipped. The key is the parameter
    ''' name, and Collection.Add throws on a duplicate key.
    ''' </summary>
    Private Sub MakeRepository(ByVal DT As DataTable, ByVal RC As Collection)

        For Each R As DataRow In DT.Rows
            Dim R1 = GetControl(CStr(DataTools.NullFilter(R("PARAMETER_EDITOR"), "")), CStr(DataTools.NullFilter(R("DATA_TYPE"), "")))
            If R1 Is Nothing Then Continue For
            RC.Add(R1, R("PARAMETER_NAME"))
        Next
    End Sub
    ''' <summary>
    ''' A named editor takes precedence. Only an empty editor name falls back to the data type: int
    ''' gives a whole-number mask, money a numeric mask, anything else plain text. An unknown editor
    ''' name returns Nothing.
    ''' </summary>
    Private Function GetControl(ByVal editortype As String, ByVal paramtype As String)

        Select Case LCase(editortype)
            Case "persongroup1"
                Return PersonCmbGroup1()
            Case "persongroup2"
                Return PersonCmbGroup2()
            Case "personcode"
                Return PersonCmbControl()
            Case "visitorcode"
                Return VisitorCmbControl()
            Case "projectcode"
                Return ProjectCmb()
            Case "goodcode"
                Return GoodCmbControl()
            Case "date"
                Return DateEditor()
            Case "miladidate"
                Return MiladiDateEditor()
            Case ""
                Select Case paramtype
                    Case "int"
                        Return IntEditor()
                    Case "money"
                        Return MoneyEditor()
                    Case Else
                        Return DefaultEditor()
                End Select
            Case Else
                Return Nothing
        End Select
    End Function
    Private Function IntEditor()
        Dim P = New DevExpress.XtraEditors.TextEdit
        ' The "f0" numeric mask allows whole numbers only and is also used for display.
        P.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        P.Properties.Mask.EditMask = "f0"
        P.Properties.Mask.UseMaskAsDisplayFormat = True
        P.RightToLeft = RightToLeft.Inherit
        P.EnterMoveNextControl = True
        Return P
    End Function
    Private Function DateEditor()
        ' Starts on today's date in both forms taken from AppVar.
        Dim P As New DateBoxPro()
        P.RightToLeft = RightToLeft.Inherit
        P.ShamsiDate = AppVar.TodayDate
        P.MiladiDate = AppVar.TodayMiladiDate
        Return P
    End Function
    Private Function MiladiDateEditor()
        Dim P As New DevExpress.XtraEditors.DateEdit
        P.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.DateTime
        ' "G" is the general date-and-time pattern of the current culture.
        P.Properties.Mask.EditMask = "G"
        P.Properties.Mask.UseMaskAsDisplayFormat = True
        P.RightToLeft = RightToLeft.Inherit
        P.EnterMoveNextControl = True
        Return P
    End Function

    Private Function DefaultEditor()
        Dim P As New DevExpress.XtraEditors.TextEdit
        P.RightToLeft = RightToLeft.Inherit
        P.EnterMoveNextControl = True
        Return P
    End Function
    Private Function MoneyEditor()
        Dim P = New DevExpress.XtraEditors.TextEdit
        ' No EditMask is set, so the control's default numeric pattern applies.
        P.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        P.Properties.Mask.UseMaskAsDisplayFormat = True
        P.RightToLeft = RightToLeft.Inherit
        P.EnterMoveNextControl = True
        Return P
    End Function

    ''' <summary>
    ''' Shows Title but yields AccountSysCode, so the parameter receives the account code. The focus
    ''' field is read from the setting "Interface.&lt;form name&gt;AccountCmbFocusField", which
    ''' defaults to "Title".
    ''' </summary>
    Private Function PersonCmbControl()
        Dim P = New DevExpress.XtraEditors.GridLookUpEdit()
        Dim N$ = MySetting.SqlGetSetting("Interface." + Name + "AccountCmbFocusField", "Title")
        P.Properties.DataSource = AccountCls.AccountsList(AccountCls.CSTAcountCode0.Person)
        P.Properties.DisplayMember = "Title"
        P.Properties.ValueMember = "AccountSysCode"
        Dim G As New Belroro.net.Customizer.GridLookUpEditCustomizer(P, N, True)
        G.LoadLayout("GetParamPersonCMBLoockupGrid")
        G.SetDefaultSettings()
        Return P
    End Function

    ''' <summary>
    ''' Shares the setting key and the saved layout name with the person lookup, so customizing one
    ''' changes the other.
    ''' </summary>
    Private Function VisitorCmbControl()
        Dim P = New DevExpress.XtraEditors.GridLookUpEdit()
        Dim N$ = MySetting.SqlGetSetting("Interface." + Name + "AccountCmbFocusField", "Title")
        P.Properties.DataSource = InvoiceCls.VisitorsList(False)
        P.Properties.DisplayMember = "Title"
        P.Properties.ValueMember = "AccountSysCode"
        Dim G As New Belroro.net.Customizer.GridLookUpEditCustomizer(P, N, True)
        G.LoadLayout("GetParamPersonCMBLoockupGrid")
        G.SetDefaultSettings()
        Return P
    End Function

    ''' <summary>
    ''' Yields GroupId and shows GroupName. Insert closes the popup, and an empty value shows as
    ''' blank.
    ''' </summary>
    Private Function PersonCmbGroup1()
        Dim P = New DevExpress.XtraEditors.LookUpEdit()
        P.Properties.Appearance.Options.UseTextOptions = True
        P.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        P.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(Keys.Insert)
        P.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("GroupId", "˜Ï Ñæå", 20, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Far, DevExpress.Data.ColumnSortOrder.None), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("GroupName", "Ñæå", 60, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Far)})
        P.Properties.DisplayMember = "GroupName"
        P.Properties.NullText = ""
        P.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        P.Properties.ValueMember = "GroupId"
        P.Properties.DataSource = PersonAccount.GroupList1()
        P.EnterMoveNextControl = True
        Return P
    End Function

    ''' <summary>
    ''' Same as PersonCmbGroup1 except for the data source.
    ''' </summary>
    Private Function PersonCmbGroup2()
        Dim P = New DevExpress.XtraEditors.LookUpEdit()
        P.Properties.Appearance.Options.UseTextOptions = True
        P.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        P.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(Keys.Insert)
        P.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("GroupId", "˜Ï Ñæå", 20, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Far, DevExpress.Data.ColumnSortOrder.None), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("GroupName", "Ñæå", 60, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Far)})
        P.Properties.DisplayMember = "GroupName"
        P.Properties.NullText = ""
        P.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        P.Properties.ValueMember = "GroupId"
        P.Properties.DataSource = PersonAccount.GroupList2()
        P.EnterMoveNextControl = True
        Return P
    End Function
    ''' <summary>
    ''' Location and size matter little because CreateNewParamCtrl docks the editor to fill its
    ''' group. The Name "ProjectCmb" is what CreateNewParamCtrl checks to turn an empty value into
    ''' -1.
    ''' </summary>
    Private Function ProjectCmb()
        Dim P = New DevExpress.XtraEditors.LookUpEdit
        P.Location = New Point(13, 12)
        P.MaximumSize = New Size(0, 50)
        P.MinimumSize = New Size(0, 22)
        P.Name = "ProjectCmb"
        P.Properties.AutoHeight = False
        P.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Title", "")})
        P.Properties.DisplayMember = "Title"
        P.Properties.ShowFooter = False
        P.Properties.ValueMember = "ID"
        P.StyleController = MainLayout
        P.Properties.DataSource = ProjectFrm.ProjectList
        P.Properties.ShowHeader = False
        P.EditValue = -1
        ' Enabled only when the Project feature check on AppVar.LockInfo returns True.
        P.Enabled = AppVar.LockInfo.CheckFeature(LockCls.Feature.Project)
        Return P
    End Function

    ''' <summary>
    ''' Yields GoodSyscode and shows Title. Its focus field setting and layout name differ from the
    ''' account lookups.
    ''' </summary>
    Private Function GoodCmbControl()
        Dim P = New DevExpress.XtraEditors.GridLookUpEdit()
        Dim N$ = MySetting.SqlGetSetting("Interface." + Name + "GoodCmbFocusField", "Title")
        P.Properties.DataSource = GoodCls.StockList()
        P.Properties.DisplayMember = "Title"
        P.Properties.ValueMember = "GoodSyscode"
        Dim G As New Belroro.net.Customizer.GridLookUpEditCustomizer(P, N, True)
        G.LoadLayout("GetParamGoodCMBLoockupGrid")
        G.SetDefaultSettings()
        Return P
    End Function

#End Region

#Region "Delete Valued Parameter and Ouput Parameters"
    ''' <summary>
    ''' Every row with a non-empty value is added to the command as is and removed from the dialog
    ''' table.
    ''' </summary>
    Private Shared Sub DeleteAllValued(ByVal CMD As CustomCmd, ByVal DT As DataTable)
        For Each R As DataRow In DT.Rows
            If DataTools.NullFilter(R("PARAMETER_VALUE"), "") <> "" Then
                CMD.Parameters(R("PARAMETER_NAME"), R("PARAMETER_VALUE"))
                R.Delete()
            End If
        Next
        DT.AcceptChanges()
    End Sub 'Delete From Dt those rows that Have value ,Because is counted as Database Function

    ''' <summary>
    ''' Fill Value parameters to CMD from Parameter Type Functions
    ''' </summary>
    ''' <param name="DT"></param>
    ''' <param name="CMD"></param>
    ''' <remarks></remarks>
    Private Shared Sub FillFunctionParameter(ByVal DT As DataTable, ByVal CMD As CustomCmd)
        ' Each row's value is treated as a function name, e.g. value "TodayDate" adds
        ' AppVar.TodayDate under the row's name and deletes the row. Values that match no function
        ' stay and appear as prefilled text. Delete on an index loop works because it only marks
        ' rows until AcceptChanges.
        For I As Integer = 0 To DT.Rows.Count - 1
            Dim R As DataRow = DT.Rows(I)
            Dim V = GetFunctionParameterValue(DataTools.NullFilter(R("PARAMETER_VALUE"), ""))
            If V IsNot Nothing Then
                CMD.Parameters(R("PARAMETER_NAME"), V)
                R.Delete()
            End If
        Next
        DT.AcceptChanges()
    End Sub
    Private Shared Function GetFunctionParameterValue(ByVal FunctionName As String) As Object
        ' Names are compared in lower case. Only the names with a Return give a value, and every
        ' other name gives Nothing.
        Select Case LCase(FunctionName)
            Case "todaydate"
                Return AppVar.TodayDate
            Case "currentuser"
            Case "thismonth"

            Case "thisyear"

            Case "usersecurity"
                Return AppVar.CurrentUser.SecureLevel
            Case "yearid"
                Return AppVar.YearId

            Case Else
                Return Nothing
        End Select
    End Function
#End Region

#End Region

#Region " Non-Static "
    Private EditorOff As Boolean
    Private STPName As String
    ''' <summary>
    ''' Filled by MakeRepository, one editor per parameter name.
    ''' </summary>
    Private RepositoryList As New Collection

    Private _DataSource As DataTable
    Private WriteOnly Property DataSource() As DataTable
        Set(value As DataTable)
            ' Controls are added in reverse row order because a Top-docked control added later
            ' sits above earlier ones, so the first row ends up at the top. TabIndex follows the
            ' row index, so Tab moves in row order. An empty table builds nothing and leaves
            ' _DataSource unset.
            If value Is Nothing OrElse value.Rows.Count = 0 Then Return
            With value
                For I As Integer = .Rows.Count - 1 To 0 Step -1
                    Dim C = CreateNewParamCtrl(.Rows(I))
                    C.TabIndex = I
                    C.Controls(0).TabIndex = 0
                Next
            End With
            _DataSource = value
        End Set
    End Property

#End Region

    Private Sub GridControl1_Click(sender As Object, e As EventArgs)

    End Sub

#Region "Form Save and Setting"

    ''' <summary>
    ''' Called on Shown. Restores the bounds stored under the form name, and any error is ignored so
    ''' the designer size stays.
    ''' </summary>
    Private Sub LoadFormSetting()

        Try
            Dim F$ = Me.Name
            SetFormBounds(Me, F)
        Catch ex As Exception
        End Try
    End Sub
    Private Sub SaveFormSetting()
        Try
            Dim F$ = Me.Name
            ' Bounds are saved only in Normal state, so a maximized or minimized size is never
            ' stored.
            If Me.WindowState <> FormWindowState.Normal Then Exit Sub
            MySetting.SqlSaveSetting("Interface." + F + "Bound", MySetting.ConvertBoundToSrting(Me.Bounds))
        Catch ex As Exception
        End Try
    End Sub

    Private Sub FactorForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If ProgramSetting.Program.SaveFormOnExit Then SaveFormSetting()
    End Sub

    Private Sub GetParameterValueFRM_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        LoadFormSetting()
    End Sub
#End Region
    Private Sub Form_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        ' Plain Enter moves to the next editor because the editors set EnterMoveNextControl, so
        ' Shift+Enter presses OK (character 13).
        If Asc(e.KeyChar) = Keys.Return And My.Computer.Keyboard.ShiftKeyDown Then Me.InvokeOnClick(OKBtn, New EventArgs)
    End Sub

    Private Sub GridEditor_Enter(sender As Object, e As EventArgs)
        ' sender is late bound, so it must expose ShowPopup.
        sender.ShowPopup()
    End Sub

    'Parameter list
    Private Function CreateNewParamCtrl(ByVal R As DataRow) As Control
        ' Each parameter gets a 70-pixel group titled from PARAMETER_describtion. The row is kept
        ' in Tag so OKBtn_Click can write the edited value back into it.
        Dim GC As New DevExpress.XtraEditors.GroupControl
        GC.Dock = System.Windows.Forms.DockStyle.Top
        GC.ForeColor = System.Drawing.SystemColors.ControlText
        GC.Location = New System.Drawing.Point(0, 40)
        GC.RightToLeft = System.Windows.Forms.RightToLeft.Inherit
        GC.AutoSize = False
        GC.Height = 70
        GC.TabStop = False
        GC.Text = R("PARAMETER_describtion")
        GC.Tag = R
        Panel1.Controls.Add(GC)

        Dim C As Control = GetControl(DataTools.NullFilter(R("PARAMETER_EDITOR"), ""), DataTools.NullFilter(R("DATA_TYPE"), ""))
        ' An unknown editor name still gets a plain text box here, unlike in MakeRepository.
        If C Is Nothing Then C = DefaultEditor()
        C.Dock = DockStyle.Fill
        GC.Controls.Add(C)


        Try
            ' EditValue is set late bound, and any failure is ignored so the editor keeps its
            ' default. An empty project value becomes -1.
            CObj(C).editvalue = R("PARAMETER_VALUE")
            If CObj(C).Name = "ProjectCmb" And DataTools.NullFilter(CObj(C).editvalue, "") = "" Then
                CObj(C).editvalue = -1
            End If
        Catch ex As Exception
        End Try


        Return GC
    End Function

    Private Sub OKBtn_Click(sender As Object, e As EventArgs) Handles OKBtn.Click

        ' Assumes every child of Panel1 is a group built by CreateNewParamCtrl, whose first child
        ' is the editor and whose Tag is the row.
        For Each Ctl As Control In Panel1.Controls
            Ctl.Tag.item("PARAMETER_VALUE") = CObj(Ctl.Controls(0)).editvalue
        Next


        _DataSource.AcceptChanges()
    End Sub

End Class
