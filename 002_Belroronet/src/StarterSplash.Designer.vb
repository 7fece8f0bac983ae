<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StarterSplash
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If components IsNot Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()

		Me.Version = New System.Windows.Forms.Label()
		Me.Copyright = New System.Windows.Forms.Label()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.DatabaseVersionLbl = New System.Windows.Forms.Label()
		Me.FinalReleaseLBL = New System.Windows.Forms.Label()
		Me.Label3 = New System.Windows.Forms.Label()
		Me.BetaPanel = New System.Windows.Forms.Panel()
		Me.marqueeProgressBarControl1 = New DevExpress.XtraEditors.MarqueeProgressBarControl()
		Me.BetaPanel.SuspendLayout
		CType(Me.marqueeProgressBarControl1.Properties,System.ComponentModel.ISupportInitialize).BeginInit
		Me.SuspendLayout
		'
		'Version
		'
		Me.Version.Anchor = System.Windows.Forms.AnchorStyles.None
		Me.Version.AutoSize = true
		Me.Version.BackColor = System.Drawing.Color.Transparent
		Me.Version.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Version.ForeColor = System.Drawing.Color.White
		Me.Version.Location = New System.Drawing.Point(15, 116)
		Me.Version.Name = "Version"
		Me.Version.Size = New System.Drawing.Size(88, 16)
		Me.Version.TabIndex = 3
		Me.Version.Text = "Version {0}"
		Me.Version.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'Copyright
		'
		Me.Copyright.BackColor = System.Drawing.Color.Transparent
		Me.Copyright.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.Copyright.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Copyright.ForeColor = System.Drawing.Color.Lavender
		Me.Copyright.Location = New System.Drawing.Point(0, 225)
		Me.Copyright.Name = "Copyright"
		Me.Copyright.Size = New System.Drawing.Size(497, 25)
		Me.Copyright.TabIndex = 4
		Me.Copyright.Text = "Copyright"
		Me.Copyright.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'Label1
		'
		Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.None
		Me.Label1.AutoSize = true
		Me.Label1.BackColor = System.Drawing.Color.Transparent
		Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.Color.White
		Me.Label1.Location = New System.Drawing.Point(235, -24)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(146, 16)
		Me.Label1.TabIndex = 3
		Me.Label1.Text = "Database Version :"
		Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.Label1.Visible = false
		'
		'DatabaseVersionLbl
		'
		Me.DatabaseVersionLbl.Anchor = System.Windows.Forms.AnchorStyles.None
		Me.DatabaseVersionLbl.BackColor = System.Drawing.Color.Transparent
		Me.DatabaseVersionLbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DatabaseVersionLbl.ForeColor = System.Drawing.Color.White
		Me.DatabaseVersionLbl.Location = New System.Drawing.Point(382, -27)
		Me.DatabaseVersionLbl.Name = "DatabaseVersionLbl"
		Me.DatabaseVersionLbl.Size = New System.Drawing.Size(114, 23)
		Me.DatabaseVersionLbl.TabIndex = 3
		Me.DatabaseVersionLbl.Text = "0.0.0.0"
		Me.DatabaseVersionLbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.DatabaseVersionLbl.Visible = false
		'
		'FinalReleaseLBL
		'
		Me.FinalReleaseLBL.BackColor = System.Drawing.Color.Transparent
		Me.FinalReleaseLBL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FinalReleaseLBL.ForeColor = System.Drawing.Color.SteelBlue
		Me.FinalReleaseLBL.Location = New System.Drawing.Point(0, 200)
		Me.FinalReleaseLBL.Name = "FinalReleaseLBL"
		Me.FinalReleaseLBL.Size = New System.Drawing.Size(496, 25)
		Me.FinalReleaseLBL.TabIndex = 5
		Me.FinalReleaseLBL.Text = "Final Release - Summer 2011"
		Me.FinalReleaseLBL.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'Label3
		'
		Me.Label3.BackColor = System.Drawing.Color.Transparent
		Me.Label3.Dock = System.Windows.Forms.DockStyle.Fill
		Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.Color.Red
		Me.Label3.Location = New System.Drawing.Point(0, 0)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(493, 25)
		Me.Label3.TabIndex = 5
		Me.Label3.Text = "Beta Version"
		Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'BetaPanel
		'
		Me.BetaPanel.BackColor = System.Drawing.Color.Transparent
		Me.BetaPanel.Controls.Add(Me.Label3)
		Me.BetaPanel.Location = New System.Drawing.Point(3, 200)
		Me.BetaPanel.Name = "BetaPanel"
		Me.BetaPanel.Size = New System.Drawing.Size(493, 25)
		Me.BetaPanel.TabIndex = 6
		Me.BetaPanel.Visible = false
		'
		'marqueeProgressBarControl1
		'
		Me.marqueeProgressBarControl1.EditValue = 0
		Me.marqueeProgressBarControl1.Location = New System.Drawing.Point(6, 186)
		Me.marqueeProgressBarControl1.Name = "marqueeProgressBarControl1"
		Me.marqueeProgressBarControl1.Properties.LookAndFeel.SkinName = "Office 2010 Black"
		Me.marqueeProgressBarControl1.Size = New System.Drawing.Size(479, 11)
		Me.marqueeProgressBarControl1.TabIndex = 11
		'
		'StarterSplash
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.Color.Yellow
		Me.BackgroundImage = My.Resources.Resources.SplashScreenBack4
		Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
		Me.ClientSize = New System.Drawing.Size(497, 250)
		Me.ControlBox = false
		Me.Controls.Add(Me.marqueeProgressBarControl1)
		Me.Controls.Add(Me.BetaPanel)
		Me.Controls.Add(Me.FinalReleaseLBL)
		Me.Controls.Add(Me.Copyright)
		Me.Controls.Add(Me.DatabaseVersionLbl)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.Version)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
		Me.MaximizeBox = false
		Me.MinimizeBox = false
		Me.Name = "StarterSplash"
		Me.ShowInTaskbar = false
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.TransparencyKey = System.Drawing.Color.Yellow
		Me.BetaPanel.ResumeLayout(false)
		CType(Me.marqueeProgressBarControl1.Properties,System.ComponentModel.ISupportInitialize).EndInit
		Me.ResumeLayout(false)
		Me.PerformLayout

End Sub
    Friend WithEvents Version As System.Windows.Forms.Label
    Friend WithEvents Copyright As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DatabaseVersionLbl As System.Windows.Forms.Label
    Friend WithEvents FinalReleaseLBL As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents BetaPanel As System.Windows.Forms.Panel
    Private WithEvents marqueeProgressBarControl1 As DevExpress.XtraEditors.MarqueeProgressBarControl
End Class
