' Shows a new settings form modally after filling its boxes and centering it, and reports any
' exception through the shared error message box.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Filtering
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns

Imports PublicFunctions
Imports PelvaVel


Partial Public Class AllProgramSettingForm
    Inherits DevExpress.XtraEditors.XtraForm

    Public Shadows Sub CustomShow()
        Try

            ' Shows a separate instance rather than Me, and Using disposes it once the dialog
            ' closes.
            Using FrmSetting As AllProgramSettingForm = New AllProgramSettingForm
            FrmSetting.FillAllBoxes()

            FrmSetting.CenterToScreen()
            FrmSetting.ShowDialog()
            End Using

        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))

        End Try

    End Sub

End Class
