' A dialog for choosing an existing layout file and naming it before it is restored. The browse
' button sets the open-file dialog's filters and default extension from FormMode and, when
' LayoutId is above zero, puts an id-specific extension first. Picking a file fills the name box
' from the file name until the user edits the name. The restore button checks that the file exists
' and a name is entered, then closes with OK; the return button closes with Cancel.
Option Compare Text
Imports System.IO
Imports DevExpress.Utils.Svg
Imports DevExpress.XtraEditors.Controls
Friend Class LayoutBackupRestoreForm
    Public Property FormMode As LayoutKind
    ''' <summary>
    ''' Set once the user edits the name box; after that, picking a file no longer overwrites the
    ''' name.
    ''' </summary>
    Private NameModified As Boolean
    ''' <summary>
    ''' Zero or less means no id-specific extension is offered in the file filter.
    ''' </summary>
    Private LayoutId As Integer

    ''' <summary>
    ''' Caption and button always get the restore wording, whatever FormMode is.
    ''' </summary>
    Private Sub FormStartUp()
        BackupRestoreBtn.Text = My.Resources.CapRestoreForm
        Text = My.Resources.CapRestoreForm


    End Sub

    Private Sub BackupFileTextBox_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles PathBox.ButtonClick

        Select Case FormMode
            Case LayoutKind.GridLayout
                OpenFileDialog1.Filter = "Grid Layout file (*.xml)|*.xml"
                OpenFileDialog1.DefaultExt = "XML"
                If LayoutId > 0 Then
                    ' The format pads to three digits, so id 7 gives a first filter for *.007,
                    ' which also becomes the default extension; xml and all files remain as
                    ' choices.
                    OpenFileDialog1.Filter = "Grid Layout (*." & Format(LayoutId, "000") & ")|*." & Format(LayoutId, "000") & "|Grid Layout file (*.xml)|*.xml|All files (*.*)|*.*"
                    OpenFileDialog1.DefaultExt = Format(LayoutId, "000")
                End If
            Case LayoutKind.PrintLayout
                OpenFileDialog1.Filter = "Print Layout file (*.repx)|*.repx"
                OpenFileDialog1.DefaultExt = "repx"
                If LayoutId > 0 Then
                    ' The backslash makes P literal, so id 7 gives *.P007.
                    OpenFileDialog1.Filter = "Print Layout (*." & Format(LayoutId, "\P000") & ")|*." & Format(LayoutId, "\P000") & "|Print Layout file (*.repx)|*.repx|All files (*.*)|*.*"
                    OpenFileDialog1.DefaultExt = Format(LayoutId, "\P000")

                End If
            Case LayoutKind.Filter
                OpenFileDialog1.Filter = "Filter  file (*.txt)|*.txt"
                OpenFileDialog1.DefaultExt = "txt"
                If LayoutId > 0 Then
                    ' As with print layouts, id 7 gives *.F007.
                    OpenFileDialog1.Filter = "Filter File (*." & Format(LayoutId, "\F000") & ")|*." & Format(LayoutId, "\F000") & "|Filter file (*.txt)|*.txt|All files (*.*)|*.*"
                    OpenFileDialog1.DefaultExt = Format(LayoutId, "\F000")

                End If
            ' Dashboards get no id-specific filter even when LayoutId is above zero.
            Case LayoutKind.Dashboard
                OpenFileDialog1.Filter = "Dashboard Layout file (*.xml)|*.xml"
                OpenFileDialog1.DefaultExt = "XML"
        End Select

        OpenFileDialog1.CheckFileExists = True
        OpenFileDialog1.Title = Text
        ' Assigning an invalid path can throw; the exception is swallowed and the dialog opens
        ' without a preset file name.
        Try
            OpenFileDialog1.FileName = PathBox.Text
        Catch ex As Exception
        End Try
        If OpenFileDialog1.ShowDialog(Me) = DialogResult.OK Then
            PathBox.Text = OpenFileDialog1.FileName
        End If


    End Sub

    Private Sub ReturnBtn_Click(sender As Object, e As EventArgs) Handles ReturnBtn.Click
        DialogResult = DialogResult.Cancel
        Close()
    End Sub

    Private Sub PathBox_GotFocus(sender As Object, e As EventArgs) Handles PathBox.GotFocus
        ' sender is typed Object, so SelectAll is resolved late, at run time.
        sender.SelectAll()
    End Sub

    Private Sub BackupRestoreForm_Load(sender As Object, e As EventArgs) Handles Me.Load
        FormStartUp()

    End Sub

    Private Sub BackupRestoreBtn_Click(sender As Object, e As EventArgs) Handles BackupRestoreBtn.Click
        ' Checks stop at the first failure, so only one message is shown.
        If Not File.Exists(PathBox.Text) Then
            PelvaVel.MyMsg.MyMsgBox(My.Resources.FileNotFound, MsgBoxStyle.Critical, "", Nothing, "")
            Exit Sub
        End If
        If NameBox.Text = String.Empty Then
            PelvaVel.MyMsg.MyMsgBox(My.Resources.ErrEnterNameFirst, MsgBoxStyle.Critical, "", Nothing, "")
            Exit Sub
        End If

        DialogResult = DialogResult.OK
        Close()

    End Sub



    Public Sub New(Fmode As LayoutKind, LayoutIdVar As Integer)


        ' The InitializeComponent() call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        FormMode = Fmode
        LayoutId = LayoutIdVar
    End Sub

    Private Sub PathBox_EditValueChanged(sender As Object, e As EventArgs) Handles PathBox.EditValueChanged
        Try
            ' A path that doesn't exist leaves the name untouched; e.g. C:\x\Sales.007 fills the
            ' name with Sales.
            If File.Exists(PathBox.Text) Then
                If NameModified Then Exit Sub
                NameBox.Text = Path.GetFileNameWithoutExtension(PathBox.Text)
            End If
        Catch ex As Exception
        End Try

    End Sub

    Private Sub NameBox_EditValueChanged(sender As Object, e As EventArgs) Handles NameBox.EditValueChanged

    End Sub

    Private Sub NameBox_Modified(sender As Object, e As EventArgs) Handles NameBox.Modified
        NameModified = True
    End Sub

    Public Enum LayoutKind
        GridLayout
        PrintLayout
        Filter
        Dashboard
    End Enum

End Class
