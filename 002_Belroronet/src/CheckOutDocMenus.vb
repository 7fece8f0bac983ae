' Adds check-handling commands to menus owned by a host form, which supplies the selected detail
' codes through ByRef events and is told by DocChanged to refresh after any command succeeds. Each
' multi-row command asks for confirmation and runs one DocTemplate or CheckOUTDocRow call per
' positive code. Exceptions are caught per row, so one failure does not stop the others. Failures
' go into a Collection, and the summary compares the row count with the failure count. The DocMenu
' and DocMenuNoDetail setters must run at runtime, outside design mode, to move or attach the menu
' items.
Imports System.ComponentModel
Imports PelvaVel.MyMsg
Public Class CheckOutDocMenus
    Inherits Component
    ''' <summary>
    ''' The handler fills Code by reference; DetailCode reads it back.
    ''' </summary>
    Public Event GetDetailCode(ByRef Code As Integer)
    Public Event DocChanged()
    ''' <summary>
    ''' The handler assigns an array to Code; if no handler assigns one, SelectedRows returns
    ''' Nothing and the click handlers do nothing.
    ''' </summary>
    Public Event GetDetailCodes(ByRef Code() As Integer)

    Dim _DocMenu As ToolStripMenuItem
    Dim _DocMenuNoDetail As ToolStripMenuItem

    ''' <summary>
    ''' Passed to DocTemplate so the documents it opens can be shown non-modally.
    ''' </summary>
    Dim _Nonmodal As Boolean
    Public Property NonModalDocs() As Boolean
        Get
            Return _Nonmodal
        End Get
        Set(value As Boolean)
            _Nonmodal = value
        End Set
    End Property

    ''' <summary>
    ''' Code starts at 0, so with no handler attached the result is 0.
    ''' </summary>
    Private Function DetailCode() As Integer
        Dim Code As Integer = 0
        RaiseEvent GetDetailCode(Code)
        Return Code
    End Function

    Property DocMenu() As ToolStripMenuItem
        Get
            Return _DocMenu
        End Get
        Set(value As ToolStripMenuItem)
            _DocMenu = value
            If (Me.DesignMode) Then
                Exit Property
            End If
            If value Is Nothing Then
                Exit Property
            End If
            ' The upper bound is fixed when the loop starts and item 0 is taken each time, so all
            ' original items move in order even though the collection shrinks.
            For z As Integer = 0 To MainMenuCtrl.Items.Count - 1
                Dim It = MainMenuCtrl.Items(0) : MainMenuCtrl.Items.RemoveAt(0) : _DocMenu.DropDownItems.Add(It)
            Next
        End Set
    End Property
    Property DocMenuNoDetail() As ToolStripMenuItem
        Get
            Return _DocMenuNoDetail
        End Get
        Set(value As ToolStripMenuItem)
            _DocMenuNoDetail = value
            If (Me.DesignMode) Then
                Exit Property
            End If
            If value Is Nothing Then
                Exit Property
            End If
            ' Only the Pardakht item is attached here, since that command needs no selected rows.
            _DocMenuNoDetail.DropDownItems.Add(Pardakht)
        End Set
    End Property
#Region "Pardakht"
    ''' <summary>
    ''' Returns True if at least one row succeeded, which tells the caller to raise DocChanged.
    ''' </summary>
    Private Function CheckPassToBankRows(R() As Integer) As Boolean
        Dim ErrCollection As New Collection
        Dim Msg As String
        Dim sanad As Integer = 0
        If R Is Nothing Then Return False
        Msg = String.Format(My.Resources.MultiCheckToPass, R.GetUpperBound(0) + 1)
        ' DefaultButton2 makes No the default, so pressing Enter cancels.
        If MyMsgBox(Msg, MsgBoxStyle.YesNo Or MsgBoxStyle.Information Or MsgBoxStyle.DefaultButton2) <> MsgBoxResult.Yes Then Return False
        For z As Integer = 0 To R.GetUpperBound(0)
            ' Codes of zero or less are skipped without an error entry, so they count as successes
            ' in the total below.
            If R(z) > 0 Then sanad = CheckPassToBankOneRow(R(z), ErrCollection)
        Next
        ' Example: 4 codes and 1 caught error give Success = 3 - 1 + 1 = 3, which leads to the
        ' partial-success warning.
        Dim Success As Integer = CInt(R.GetUpperBound(0)) - ErrCollection.Count + 1
        If Success = 0 Then
            MyInfoBox(My.Resources.FailedAction, ErrCollection)
        ElseIf Success = R.GetUpperBound(0) + 1 Then
            ' For a single row, sanad holds that row's returned document number, so it is shown to
            ' the user.
            If R.GetUpperBound(0) = 0 Then
                MyMsgBox(My.Resources.SuccecfulAction & vbNewLine & "[" & sanad & "]")
            Else
                MyMsgBox(My.Resources.SuccecfulAction)
            End If
        Else
            MyInfoBox(String.Format(My.Resources.SomeCheckPassWarning, R.GetUpperBound(0) - ErrCollection.Count + 1), ErrCollection)
        End If
        Return (Success <> 0)
    End Function

    Private Function CheckPassToBankOneRow(DetailCode As Integer, ByRef ErrCollection As Collection) As Integer
        Try
            ' If the call throws, the function keeps its default return of 0, so sanad becomes 0
            ' for a failed row.
            CheckPassToBankOneRow = DocTemplate.CheckOutToBank(DetailCode)
        Catch ex As Exception
            ErrCollection.Add("[" & Str(DetailCode) & "] :  " & ex.Message)
        End Try
    End Function
#End Region
#Region "Esterdad"
    Private Function EsterdadCheckOneRow(DetailCode As Integer, ByRef ErrCollection As Collection, ShowDocsToUser As Boolean) As Integer
        Try
            EsterdadCheckOneRow = DocTemplate.EsterdadCheck(DetailCode, ShowDocsToUser, _Nonmodal)
        Catch ex As Exception
            ErrCollection.Add("[" & Str(DetailCode) & "] :  " & ex.Message)
        End Try

    End Function
    ''' <summary>
    ''' ShowDocsToUser is True for the EsterdadADV command and False for Esterdad; it is passed
    ''' through to DocTemplate together with _Nonmodal.
    ''' </summary>
    Private Function EsterdadCheck(R() As Integer, ShowDocsToUser As Boolean) As Boolean
        Dim ErrCollection As New Collection
        Dim Msg As String
        Dim sanad As Integer = 0
        If R Is Nothing Then Return False
        Msg = String.Format(My.Resources.MultiCheckToEsterdad, R.GetUpperBound(0) + 1)
        If MyMsgBox(Msg, MsgBoxStyle.YesNo Or MsgBoxStyle.Information Or MsgBoxStyle.DefaultButton2) <> MsgBoxResult.Yes Then Return False
        For z As Integer = 0 To R.GetUpperBound(0)
            If R(z) > 0 Then sanad = EsterdadCheckOneRow(R(z), ErrCollection, ShowDocsToUser)
        Next
        Dim Success As Integer = CInt(R.GetUpperBound(0)) - ErrCollection.Count + 1
        If Success = 0 Then
            MyInfoBox(My.Resources.FailedAction, ErrCollection)
        ElseIf Success = R.GetUpperBound(0) + 1 Then
            If R.GetUpperBound(0) = 0 Then
                ' Unlike the pass command, the number is shown only when DocTemplate returned a
                ' positive one; otherwise a single success shows no message.
                If sanad > 0 Then MyMsgBox(My.Resources.SuccecfulAction & vbNewLine & "[" & sanad & "]")
            Else
                MyMsgBox(My.Resources.SuccecfulAction)
            End If
        Else
            MyInfoBox(String.Format(My.Resources.SomeCheckPassWarning, R.GetUpperBound(0) - ErrCollection.Count + 1), ErrCollection)
        End If
        Return (Success <> 0)
    End Function
#End Region
#Region "UnPass"
    Private Function CheckUnPassRows(R() As Integer) As Boolean
        Dim ErrCollection As New Collection
        Dim Msg As String
        If R Is Nothing Then Return False
        Msg = String.Format(My.Resources.MultiCheckToUnPass, R.GetUpperBound(0) + 1)
        If MyMsgBox(Msg, MsgBoxStyle.YesNo Or MsgBoxStyle.Information Or MsgBoxStyle.DefaultButton2) <> MsgBoxResult.Yes Then Return False

        For z As Integer = 0 To R.GetUpperBound(0)
            ' No value is collected here, so both success branches below show the same plain
            ' message.
            If R(z) > 0 Then SetUnPassOneRow(R(z), ErrCollection)
        Next
        Dim Success As Integer = CInt(R.GetUpperBound(0)) - ErrCollection.Count + 1
        If Success = 0 Then
            MyInfoBox(My.Resources.FailedAction, ErrCollection)
        ElseIf Success = R.GetUpperBound(0) + 1 Then
            If R.GetUpperBound(0) = 0 Then
                MyMsgBox(My.Resources.SuccecfulAction)
            Else
                MyMsgBox(My.Resources.SuccecfulAction)
            End If
        Else
            MyInfoBox(String.Format(My.Resources.SomeCheckUnPassWarning, R.GetUpperBound(0) - ErrCollection.Count + 1), ErrCollection)
        End If
        Return (Success <> 0)
    End Function

    ''' <summary>
    ''' Undoes a pass by deleting the linked document. A row with LinkedTo of 0 is left unchanged
    ''' and adds no error, so it counts as a success.
    ''' </summary>
    Private Sub SetUnPassOneRow(DetailCode As Integer, ByRef ErrCollection As Collection)
        Try
            Dim det As New CheckOUTDocRow(DetailCode)
            If det.LinkedTo > 0 Then DocTemplate.DeleteDoc(0, det.LinkedTo, , True)
        Catch ex As Exception
            ErrCollection.Add("[" & Str(DetailCode) & "] :  " & ex.Message)
        End Try
    End Sub
#End Region
    ''' <summary>
    ''' Runs with no selected rows; both zero arguments go straight to DocTemplate, and DocChanged
    ''' is raised only when it returns True.
    ''' </summary>
    Private Sub Pardakht_Click(sender As Object, e As EventArgs) Handles Pardakht.Click
        If DocTemplate.CheckOutToPerson(0, 0, _Nonmodal) Then RaiseEvent DocChanged()
    End Sub
    Private Function SelectedRows() As Integer()
        Dim Row As Integer()
        Row = Nothing
        RaiseEvent GetDetailCodes(Row)
        Return Row
    End Function
    ''' <summary>
    ''' A Nothing selection exits before any confirmation dialog is shown.
    ''' </summary>
    Private Sub Pass_Click1(sender As Object, e As EventArgs) Handles Pass.Click
        Dim R() As Integer

        R = SelectedRows()
        If R Is Nothing Then Exit Sub
        If CheckPassToBankRows(R) Then
            RaiseEvent DocChanged()
        End If
    End Sub


    Private Sub UnPass_Click1(sender As Object, e As EventArgs) Handles UnPass.Click
        Dim R() As Integer
        R = SelectedRows()
        If R Is Nothing Then Exit Sub

        If CheckUnPassRows(R) Then
            RaiseEvent DocChanged()
        End If
    End Sub
    Private Sub Esterdad_Click(sender As Object, e As EventArgs) Handles Esterdad.Click
        Dim R() As Integer
        R = SelectedRows()
        If R Is Nothing Then Exit Sub
        If EsterdadCheck(R, False) Then
            RaiseEvent DocChanged()
        End If

    End Sub

    Private Sub EsterdadADV_Click(sender As Object, e As EventArgs) Handles EsterdadADV.Click
        Dim R() As Integer
        R = SelectedRows()
        If R Is Nothing Then Exit Sub

        If EsterdadCheck(R, True) Then
            RaiseEvent DocChanged()
        End If
    End Sub
End Class
