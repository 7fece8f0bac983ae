Option Compare Text
Imports PelvaVel

Public NotInheritable Class StarterSplash
    Private Sub StarterSplash_Load(sender As Object, e As EventArgs) Handles MyBase.Load
		' A description containing "test" or "beta" shows the beta panel, and any other
		' description shows the final-release label.
		If LCase(My.Application.Info.Description).Contains("test") Then
			BetaPanel.Visible = True
			FinalReleaseLBL.Visible = False
		ElseIf LCase(My.Application.Info.Description).Contains("beta") Then
			BetaPanel.Visible = True
			FinalReleaseLBL.Visible = False
		Else
			BetaPanel.Visible = False
			FinalReleaseLBL.Visible = True
		End If
		Version.Text = String.Format(Version.Text, My.Application.Info.Version.ToString)
		Copyright.Text = My.Application.Info.Copyright

		Try
			' The image is optional, and a load failure is reported instead of stopping startup.
			If IO.File.Exists("belroro.net.sp") Then
				Me.BackgroundImage = Image.FromFile("belroro.net.sp")
				Me.BackgroundImageLayout = ImageLayout.Stretch
			End If
		Catch ex As Exception
			MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
		End Try
	End Sub
End Class
