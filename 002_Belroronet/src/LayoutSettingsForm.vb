' Lets the user pick a background image file and an image layout, loading both from stored general
' settings when the form opens and saving them on OK. FillLayoutCmb binds three ImgLayout items to
' the combo and selects the saved one. The path box's button opens a JPG file dialog, and the
' remove button clears only the image path. Both OK and remove close the form with
' DialogResult.OK.
Imports DevExpress.XtraEditors.Controls
Imports PelvaVel

Public Class LayoutSettingsForm
    ''' <summary>
    ''' Saves the path and the layout's bound value; if either save throws, the error is shown and
    ''' the form stays open.
    ''' </summary>
    Private Sub OkBtn_Click(sender As Object, e As EventArgs) Handles OkBtn.Click
        Try
            MySetting.SqlSaveSetting("Interface.BackGround", CStr(MainFormIMGPathBox.EditValue), MySetting.SettingType.General)
            MySetting.SqlSaveSetting("Interface.BackGroundLayout", CStr(MainFormImgLayoutCMB.SelectedValue), MySetting.SettingType.General)
            DialogResult = Windows.Forms.DialogResult.OK
            Close()
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub

    Private Sub FillLayoutCmb()
        Dim MyList = New ArrayList From {
            New ImgLayout(Windows.Forms.ImageLayout.Center, My.Resources.BICenter),
            New ImgLayout(Windows.Forms.ImageLayout.Stretch, My.Resources.BIStrech),
            New ImgLayout(Windows.Forms.ImageLayout.Tile, My.Resources.BITile)
            }
        MainFormImgLayoutCMB.DisplayMember = "LName"
        MainFormImgLayoutCMB.ValueMember = "Layout"
        MainFormImgLayoutCMB.DataSource = MyList
        ' Saved layouts map to items by position in MyList: a saved Tile selects MyList(2) and
        ' Stretch selects MyList(1). Center, or any other value, falls back to MyList(0), which is
        ' Center.
        Select Case CInt((MySetting.SqlGetSetting("Interface.BackGroundLayout", ImageLayout.Center, MySetting.SettingType.General, "BackGroundLayout")))
            Case CInt(ImageLayout.Stretch)
                MainFormImgLayoutCMB.SelectedItem = MyList(1)
            Case CInt(ImageLayout.Tile)
                MainFormImgLayoutCMB.SelectedItem = MyList(2)
            Case Else
                MainFormImgLayoutCMB.SelectedItem = MyList(0)
        End Select
    End Sub
    ''' <summary>
    ''' Immutable pair used as combo items. Its values are exposed as properties because
    ''' DisplayMember and ValueMember bind by property name.
    ''' </summary>
    Private Structure ImgLayout
        Private T As ImageLayout
        Private N As String

        Public ReadOnly Property Layout As ImageLayout
            Get
                Return T
            End Get
        End Property

        Public ReadOnly Property LName As String
            Get
                Return N
            End Get
        End Property


        Public Sub New(newLayout As ImageLayout, newName As String)
            T = newLayout
            N = newName
        End Sub
    End Structure

    Private Sub LayoutSettingsForm_Load(sender As Object, e As EventArgs) Handles Me.Load
        FillLayoutCmb()
        MainFormIMGPathBox.EditValue = MySetting.SqlGetSetting("Interface.BackGround", "", MySetting.SettingType.General, "BackGround")
    End Sub

    Private Sub MainFormIMGPathBox_ButtonPressed(sender As Object, e As ButtonPressedEventArgs) Handles MainFormIMGPathBox.ButtonPressed
        Try
            With OpenFileDialog1
                .DefaultExt = "jpg"
                .Filter = My.Resources.ImgFile & "(*.jpg)|*.jpg"
                .Multiselect = False
                .Title = My.Resources.OpenImgDialogtitle
                .FileName = MainFormIMGPathBox.Text
                .ShowDialog()
                ' Only the first chosen file is used, and Multiselect is off, so there is at most
                ' one.
                If .FileNames.Length > 0 Then
                    MainFormIMGPathBox.Text = .FileNames(0)
                End If
            End With
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub

    Private Sub RemoveBackGroundBTN_Click(sender As Object, e As EventArgs) Handles RemoveBackGroundBTN.Click
        ' Clears just the image path; the saved layout is left as it was.
        MySetting.SqlSaveSetting("Interface.BackGround", "", MySetting.SettingType.General)
        DialogResult = Windows.Forms.DialogResult.OK
        Close()
    End Sub
End Class
