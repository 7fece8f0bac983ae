''' <summary>
''' Shared helpers for data screens that keep no state between calls. They convert a list of objects
''' into a DataTable, format row errors and integer lists as strings, look up resource strings with
''' a fallback, read the current user id from the database, and recursively dispose DevExpress
''' controls.
''' </summary>
Public Class PracticalFunction

    ''' <summary>
    ''' Columns come only from the public fields of T, not its properties, so a type with only
    ''' properties gives one empty row per item and no columns.
    ''' </summary>
    Public Shared Function ConvertListToDataTable(Of T)(ByVal list As List(Of T)) As DataTable
        Dim table As DataTable = New DataTable(GetType(T).Name)
        Dim fields() As System.Reflection.FieldInfo = GetType(T).GetFields()

        For Each field As System.Reflection.FieldInfo In fields
            Dim d = field.GetType
            table.Columns.Add(field.Name, field.FieldType)
        Next

        For Each item As T In list
            Dim row As DataRow = table.NewRow()
            For Each field As System.Reflection.FieldInfo In fields
                row(field.Name) = field.GetValue(item)
            Next

            table.Rows.Add(row)
        Next

        Return table
    End Function

    ''' <summary>
    ''' For errors {"A","B"}, RowError becomes "&lt;A&gt;&lt;B&gt;", and an empty list sets it to
    ''' "".
    ''' </summary>
    Public Shared Sub AddError(ByVal dr As System.Data.DataRow, ByVal errorList As List(Of String))
        Dim strErrorList As New Text.StringBuilder
        For Each a In errorList
            strErrorList.Append("<").Append(a).Append(">")
        Next
        dr.RowError = strErrorList.ToString()
    End Sub
    Public Shared Function GetResourceString(ByVal name As String, ByVal defautlValue As String)
        Dim filterString = My.Resources.Resources.ResourceManager.GetString(name)
        If Not filterString Is Nothing Then
            Return filterString
        Else
            Return defautlValue
        End If
    End Function

    Public Shared Sub GetAppName()

        Dim command = New PelvaVel.MySqlServer.CustomCommand("select isnull(dbo.FunUserId(),0) as UserId")
        Dim dt As DataTable = command.Fill()
        Dim ii As Integer = dt.Rows(0)("UserId")
        command.Dispose()
    End Sub

    ''' <summary>
    ''' For [1,2,3], the builder holds "1,2,3," and the trailing comma is removed. An empty list
    ''' returns "".
    ''' </summary>
    Public Shared Function ConvertListToString(ByVal list As List(Of Integer)) As String
        Dim strList As New Text.StringBuilder
        If (list.Count > 0) Then
            For Each i In list
                strList.Append(i).Append(",")
            Next

        End If

        Dim str As String = strList.ToString()
        If str.Length = 0 Then Return str
        Return str.Remove((str.Length - 1))
    End Function

    Public Shared Sub DisposeAllDevExpressControls(ByVal parent As Control)
        ' ToArray takes a snapshot because disposing a control removes it from its parent's
        ' Controls collection during the loop. The recursion reaches DevExpress editors nested
        ' inside ordinary containers.
        For Each ctrl As Control In parent.Controls.Cast(Of Control)().ToArray()
            If TypeOf ctrl Is DevExpress.XtraEditors.BaseControl Then
                CType(ctrl, DevExpress.XtraEditors.BaseControl).Dispose()
            End If
            If ctrl.HasChildren Then
                DisposeAllDevExpressControls(ctrl)
            End If
        Next
    End Sub


End Class
