' Wraps a SqlDataAdapter and its own SqlConnection so that a DevExpress GridView's table can be
' saved through stored procedures. InitializeAutoUpdate reads the update procedure's parameters
' from the database, builds matching update, insert and delete commands, and uses those parameter
' names as the editable fields. Rows reach Save either from a table given to SetDatatable or from
' a Beforeupdate handler. Edits to editable columns on that table feed HasChange. The grid helpers
' control which columns can be edited, save and restore the layout, and fill one value into the
' selected rows.
Option Compare Text
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.IO
Imports CommonSqlServer
Imports CommonSqlServer.SQL
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports PelvaVel
Imports PelvaVel.MyObjects
Imports PelvaVel.MySqlServer
Imports PelvaVel.myTools

Public Class AutoUpdateTable
    Implements IDisposable
    ''' <summary>
    ''' Every command made by MakeCommand shares this connection. Only FilledDT and Save open it,
    ''' and both close it in Finally.
    ''' </summary>
    Private Connection As New SqlConnection(AppVar.DefaultConnection.ConnectionString)
    ''' <summary>
    ''' With ContinueUpdateOnError, a row that fails gets a RowError and the other rows are still
    ''' sent. Save relies on this when it checks HasErrors.
    ''' </summary>
    Private WithEvents DA As New SqlDataAdapter With {.ContinueUpdateOnError = True}
    ''' <summary>
    ''' ByRef lets a handler hand back the table to save when SetDatatable was never called.
    ''' </summary>
    Public Event Beforeupdate(ByRef DT As DataTable)
    Public Event Updating(sender As Object, e As SqlRowUpdatingEventArgs)
    ''' <summary>
    ''' Set only by edits to editable columns of _DT. Cleared only by a Save that leaves no row
    ''' errors.
    ''' </summary>
    Private TableFieldChanged As Boolean
    Private WithEvents _DT As DataTable
    Private LastGridLayout As MemoryStream
    Private WithEvents _Grid As GridView
    Private _AutoUpdate As Boolean
    ''' <summary>
    ''' Holds the update procedure's parameter names without "@". Key fields are kept as empty
    ''' strings, which never match a column name.
    ''' </summary>
    Private EditableFields() As String
    Public Sub SetDatatable(DT As DataTable)
        _DT = DT
    End Sub
    Public Property AutoUpdate As Boolean
        Get
            Return _AutoUpdate
        End Get
        Set(value As Boolean)
            _AutoUpdate = value
            ' The builder attaches itself to the adapter, so the adapter can generate any command
            ' it lacks from its select command. Setting False does not detach it.
            Dim SqlCmndBuilder As New SqlCommandBuilder(DA)
        End Set
    End Property
    Public WriteOnly Property ContinueWithError As Boolean
        Set(value As Boolean)
            DA.ContinueUpdateOnError = value
        End Set
    End Property
    Public Property InsertCMd As SqlCommand
        Get
            Return DA.InsertCommand
        End Get
        Set(value As SqlCommand)
            DA.InsertCommand = value
        End Set
    End Property
    Public Property DeleteCMd As SqlCommand
        Get
            Return DA.DeleteCommand
        End Get
        Set(value As SqlCommand)
            DA.DeleteCommand = value
        End Set
    End Property
    Public WriteOnly Property UpdateCMd As SqlCommand
        Set(value As SqlCommand)
            DA.UpdateCommand = value
        End Set
    End Property
    ''' <summary>
    ''' Returns one row per parameter, with PARAMETER_NAME, DATA_TYPE and CHARACTER_MAXIMUM_LENGTH
    ''' as read by InitializeAutoUpdate. Brackets are trimmed first, so "[MyStp]" becomes "MyStp".
    ''' </summary>
    Public Shared Function GetStpParameter(StpName As String) As DataTable
        StpName = StpName.TrimStart("[")
        StpName = StpName.TrimEnd("]")
        Dim MyCmnd As New CustomCommand("[STPGetParameter]", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
        Try
            MyCmnd.Parameters("@StpName", StpName)
            Return MyCmnd.Fill
        Finally
            MyCmnd.Dispose()
        End Try
    End Function
    Public Shared Sub InitializeAutoUpdate(ByRef Au As AutoUpdateTable, Grid As GridView, StpName As String, Optional CodeField As String = "", Optional SndCodeField As String = "", Optional KeepGridLayout As Boolean = False, Optional InsertStpName As String = Nothing, Optional DeleteStpName As String = Nothing)

        Dim ParamTable = GetStpParameter(StpName)
        ' With no parameter rows these arrays are empty (bound -1), so the command gets no
        ' parameters and the copy loop below never runs.
        Dim UpParamArr(ParamTable.Rows.Count - 1) As String
        Dim UpArrParam(ParamTable.Rows.Count - 1) As SqlParameter
        If ParamTable.Rows.Count > 0 Then
            For I = 0 To ParamTable.Rows.Count - 1
                UpParamArr(I) = CStr(ParamTable.Rows(I)("PARAMETER_NAME")).TrimStart("@")
                ' Key fields are blanked only in the editable list, so they cannot be edited or
                ' flagged as changed. Their SqlParameter below still binds to the column. The name
                ' match ignores case.
                If UpParamArr(I).ToLower = CodeField.ToLower Or UpParamArr(I).ToLower = SndCodeField.ToLower Then
                    UpParamArr(I) = ""
                End If
                ' The 0 passed to NullFilter is the fallback size when the length is missing.
                Dim MyParamSize As Integer = CInt(DataTools.NullFilter(ParamTable.Rows(I)("CHARACTER_MAXIMUM_LENGTH"), 0))
                Dim API As SqlDbType
                ' Any type other than these four falls back to NVarChar, for example "bit" or
                ' "datetime".
                Select Case LCase(ParamTable.Rows(I)("DATA_TYPE"))
                    Case "nvarchar" : API = SqlDbType.NVarChar
                    Case "real" : API = SqlDbType.Real
                    Case "money" : API = SqlDbType.Money
                    Case "int" : API = SqlDbType.Int
                    Case Else
                        API = SqlDbType.NVarChar
                End Select
                ' SourceColumn is the name without "@", so "@Price" reads the row's "Price" column
                ' when the adapter runs.
                UpArrParam(I) = New SqlParameter(CStr(ParamTable.Rows(I)("PARAMETER_NAME")), API, MyParamSize, CStr(ParamTable.Rows(I)("PARAMETER_NAME")).TrimStart("@"))
            Next
        End If
        Au = New AutoUpdateTable(UpParamArr)
        Au.UpdateCMd = Au.MakeCommand(StpName, UpArrParam)
        ' Each command gets its own copies because a SqlParameter may belong to only one parameter
        ' collection at a time.
        Dim InsertParams(ParamTable.Rows.Count - 1) As SqlParameter
        Dim DeleteParams(ParamTable.Rows.Count - 1) As SqlParameter
        For I = 0 To ParamTable.Rows.Count - 1
            InsertParams(I) = New SqlParameter(UpArrParam(I).ParameterName, UpArrParam(I).SqlDbType, UpArrParam(I).Size, UpArrParam(I).Direction, UpArrParam(I).IsNullable, UpArrParam(I).Precision, UpArrParam(I).Scale, UpArrParam(I).SourceColumn, UpArrParam(I).SourceVersion, UpArrParam(I).Value)
            DeleteParams(I) = New SqlParameter(UpArrParam(I).ParameterName, UpArrParam(I).SqlDbType, UpArrParam(I).Size, UpArrParam(I).Direction, UpArrParam(I).IsNullable, UpArrParam(I).Precision, UpArrParam(I).Scale, UpArrParam(I).SourceColumn, UpArrParam(I).SourceVersion, UpArrParam(I).Value)
        Next
        ' The insert and delete procedures receive the update procedure's parameter list, so they
        ' must accept the same names.
        If InsertStpName IsNot Nothing Then Au.InsertCMd = Au.MakeCommand(InsertStpName, InsertParams)
        If DeleteStpName IsNot Nothing Then Au.DeleteCMd = Au.MakeCommand(DeleteStpName, DeleteParams)
        ' The grid is assigned before KeepCurrentGridLayout, which reads _Grid.
        Au._Grid = Grid
        If KeepGridLayout Then Au.KeepCurrentGridLayout()
    End Sub
    Public WriteOnly Property SelectCMd As SqlCommand
        Set(value As SqlCommand)
            DA.SelectCommand = value
        End Set
    End Property
    ''' <summary>
    ''' A select command must be set through SelectCMd first. The connection is opened here, so Fill
    ''' leaves it open until Finally closes it.
    ''' </summary>
    Public Function FilledDT() As DataTable
        Try
            Connection.Open()
            Dim DT As New DataTable
            DA.Fill(DT)
            Return DT
        Catch ex As Exception
            Throw ex
        Finally
            Connection.Close()
        End Try
    End Function
    ''' <summary>
    ''' If no Beforeupdate handler sets the table, this returns Nothing.
    ''' </summary>
    Private Function Datasource() As DataTable
        If _DT Is Nothing Then
            Dim RTN As DataTable = Nothing
            RaiseEvent Beforeupdate(RTN)
            Return RTN
        Else
            Return _DT
        End If
    End Function
    Public Sub Save()
        Try
            Connection.Open()
            MouseCursor.MouseWait(Nothing)
            Dim SaveDT As DataTable = Datasource()
            ' All inserts, updates and deletes go through the one already opened connection.
            ' DA_RowUpdating runs for each row.
            DA.Update(SaveDT)
            If Not SaveDT.HasErrors Then TableFieldChanged = False
        Catch ex As Exception
            Throw ex
        Finally
            MouseCursor.MouseUnWait(Nothing)
            Connection.Close()
        End Try
    End Sub
    Public Sub RestoreLastLayout(Optional ReleaseColumnEdit As Boolean = True)
        If LastGridLayout IsNot Nothing Then
            ' Rewinding is needed because saving the layout leaves the stream position at its end.
            LastGridLayout.Seek(0, SeekOrigin.Begin)
            Call _Grid.RestoreLayoutFromStream(LastGridLayout, OptionsLayoutBase.FullLayout)
        End If
        ' The ColumnEdit editors are cleared even when no layout was saved.
        If ReleaseColumnEdit Then
            For Each GCol As GridColumn In _Grid.Columns
                GCol.ColumnEdit = Nothing
            Next
        End If
    End Sub
    ''' <summary>
    ''' With a table from Beforeupdate, change is judged by row states, and any exception (such as a
    ''' Nothing table) counts as no change. With a table from SetDatatable, RS is ignored and only
    ''' edits to editable columns count.
    ''' </summary>
    Public Function HasChange(Optional RS As DataRowState = DataRowState.Added Or DataRowState.Deleted Or DataRowState.Modified) As Boolean
        If _DT Is Nothing Then
            Try
                Return Datasource.GetChanges(RS) IsNot Nothing
            Catch ex As Exception
                Return False
            End Try
        Else
            Return TableFieldChanged
        End If
    End Function
    Private Sub DA_RowUpdating(sender As Object, e As SqlRowUpdatingEventArgs) Handles DA.RowUpdating
        ' With AutoUpdate off, rows whose statement type has no command are skipped rather than
        ' failing.
        If AutoUpdate = False Then
            Select Case e.StatementType
                Case StatementType.Update
                    If DA.UpdateCommand Is Nothing Then e.Status = UpdateStatus.SkipCurrentRow
                Case StatementType.Delete
                    If DA.DeleteCommand Is Nothing Then e.Status = UpdateStatus.SkipCurrentRow
                Case StatementType.Insert
                    If DA.InsertCommand Is Nothing Then e.Status = UpdateStatus.SkipCurrentRow
            End Select
        End If
        ' Subscribers see each row after the skip decision and may still change e.Status.
        RaiseEvent Updating(sender, e)
    End Sub
    Public Function MakeCommand(CommandText As String, ParamArray Parameters As SqlParameter()) As SqlCommand
        ' The timeout comes from program settings rather than the SqlCommand default.
        Dim NewCmd As New SqlCommand With {
            .CommandText = CommandText,
            .CommandType = CommandType.StoredProcedure,
            .Connection = Connection,
            .CommandTimeout = ProgramSetting.DataBase.QueryTimeOut
        }
        If Parameters IsNot Nothing Then NewCmd.Parameters.AddRange(Parameters)
        Return NewCmd
    End Function
    Public Sub New(ParamArray ChangableFields() As String)
        ' The array is copied, so later changes to the caller's array do not change the editable
        ' set.
        EditableFields = ChangableFields.Clone
    End Sub
    Private Function IsFieldEditable(Field As String) As Boolean
        Field = Field.ToLower
        ' Linear scan that ignores case, for example "price" matches "Price".
        For Each MyF As String In EditableFields
            If MyF.ToLower = Field Then Return True
        Next
        Return False
    End Function
    Private Sub _DT_ColumnChanged(sender As Object, e As DataColumnChangeEventArgs) Handles _DT.ColumnChanged
        ' Raised only for a table given through SetDatatable. Edits to key or unlisted columns
        ' leave HasChange unchanged.
        If Not IsFieldEditable(e.Column.ColumnName) Then Exit Sub
        TableFieldChanged = True
    End Sub
    Public Sub KeepCurrentGridLayout()
        ' Each call replaces the stored layout with the grid's current one.
        LastGridLayout = New MemoryStream
        Call _Grid.SaveLayoutToStream(LastGridLayout, OptionsLayoutBase.FullLayout)
    End Sub
    Public Sub MakeGridEditable(Optional AllFields As Boolean = False)
        ' AllFields makes and styles every column editable. Otherwise only listed fields are
        ' styled and all other columns are locked against focus and edit.
        If AllFields Then
            For Each GCol As GridColumn In _Grid.Columns
                With GCol
                    .OptionsColumn.AllowFocus = True
                    .OptionsColumn.AllowEdit = True
                    .AppearanceHeader.Font = New System.Drawing.Font(.AppearanceHeader.Font, FontStyle.Bold Or FontStyle.Italic)
                    ' The cell font is built from the header font with Italic alone, so it drops
                    ' the header's bold.
                    .AppearanceCell.Font = New System.Drawing.Font(.AppearanceHeader.Font, FontStyle.Italic)
                    .AppearanceCell.ForeColor = ProgramSetting.Appearance.EditableGridForColor
                    .AppearanceCell.BackColor = ProgramSetting.Appearance.EditableGridBackColor
                End With
            Next
        Else
            For Each GCol As GridColumn In _Grid.Columns
                If IsFieldEditable(GCol.FieldName) Then
                    With GCol
                        .OptionsColumn.AllowFocus = True
                        .OptionsColumn.AllowEdit = True
                        .AppearanceHeader.Font = New System.Drawing.Font(.AppearanceHeader.Font, FontStyle.Bold Or FontStyle.Italic)
                        .AppearanceCell.Font = New System.Drawing.Font(.AppearanceHeader.Font, FontStyle.Italic)
                        .AppearanceCell.ForeColor = ProgramSetting.Appearance.EditableGridForColor
                        .AppearanceCell.BackColor = ProgramSetting.Appearance.EditableGridBackColor
                    End With
                Else
                    GCol.OptionsColumn.AllowEdit = False
                    GCol.OptionsColumn.AllowFocus = False
                End If
            Next
        End If
        _Grid.OptionsBehavior.Editable = True
        ' The new-item row appears only when an insert command exists to save added rows.
        If InsertCMd IsNot Nothing Then
            _Grid.OptionsView.NewItemRowPosition = NewItemRowPosition.Bottom
        End If
    End Sub
    Private Sub GridShowingEditor(sender As Object, e As CancelEventArgs) Handles _Grid.ShowingEditor
    End Sub
    Private Sub GridShownEditor(sender As Object, e As EventArgs) Handles _Grid.ShownEditor
        Try
            Dim MyView As GridView = sender
            Dim Editor As DevExpress.XtraEditors.TextEdit = Nothing
            If MyView.ActiveEditor Is Nothing Then Exit Sub
            If TypeOf MyView.ActiveEditor Is DevExpress.XtraEditors.TextEdit Then
                Editor = MyView.ActiveEditor
                ' A numeric display format becomes the edit mask, for example a column shown with
                ' "n2" is typed with the same "n2" mask.
                If MyView.FocusedColumn.DisplayFormat.FormatType = FormatType.Numeric Then
                    Editor.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
                    Editor.Properties.Mask.EditMask = MyView.FocusedColumn.DisplayFormat.FormatString
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Asks once for a value and writes it to the given column, or the focused one, in every
    ''' selected row.
    ''' </summary>
    Public Shared Sub FillSelectedColByValue(Gridview As GridView, Optional Col As GridColumn = Nothing)
        Try
            If Gridview.SelectedRowsCount = 0 Then Exit Sub
            If Col Is Nothing Then Col = Gridview.FocusedColumn
            If Col Is Nothing Then Exit Sub
            Dim MyValue = Nothing
            ' The prompt type follows the column: it reuses a lookup editor, applies a numeric
            ' format, offers a two-item True/False list, or else asks for plain text.
            If TypeOf Col.ColumnEdit Is RepositoryItemLookUpEdit Then
                MyValue = MyInput.MyInputBox(String.Format(My.Resources.GetValueForDesiredGridCol, Col.Caption), Nothing, Nothing, Nothing, Col.ColumnEdit)
            ElseIf Col.DisplayFormat.FormatType = FormatType.Numeric Then
                MyValue = MyInput.MyInputBox(String.Format(My.Resources.GetValueForDesiredGridCol, Col.Caption), Nothing, Nothing, Col.DisplayFormat.FormatString, Nothing)
            ElseIf Col.ColumnType Is GetType(Boolean) Then
                MyValue = MyInput.MyInputBox(String.Format(My.Resources.GetValueForDesiredGridCol, Col.Caption), 0, Nothing,
                                             {New ComboItem(True, My.Resources.CheckBoxSelectedTitle), New ComboItem(False, My.Resources.CheckBoxNotSelectedTitle)})
            Else
                MyValue = MyInput.MyInputBox(String.Format(My.Resources.GetValueForDesiredGridCol, Col.Caption, ""), Nothing, Nothing, Nothing, Nothing)
            End If
            ' A Nothing result leaves every selected row unchanged.
            If MyValue Is Nothing Then Exit Sub
            PublicTools.SetGridValue(Gridview, Gridview.GetSelectedRows(), Col.FieldName, MyValue)
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub
    ''' <summary>
    ''' Also disposes the DataTable given to SetDatatable and the grid, so callers must not use them
    ''' afterwards.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        If Connection IsNot Nothing Then Connection.Dispose()
        If DA IsNot Nothing Then DA.Dispose()
        If _DT IsNot Nothing Then _DT.Dispose()
        If LastGridLayout IsNot Nothing Then LastGridLayout.Dispose()
        If _Grid IsNot Nothing Then _Grid.Dispose()
    End Sub
End Class
