<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FactorTypeIndicator
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FactorTypeIndicator))
        Me.Foroosh = New System.Windows.Forms.Label()
        Me.Kharid = New System.Windows.Forms.Label()
        Me.MarjooBe = New System.Windows.Forms.Label()
        Me.MarjooAz = New System.Windows.Forms.Label()
        Me.HavalehLbl = New System.Windows.Forms.Label()
        Me.ResidLBL = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Foroosh
        '
        Me.Foroosh.AccessibleDescription = Nothing
        Me.Foroosh.AccessibleName = Nothing
        resources.ApplyResources(Me.Foroosh, "Foroosh")
        Me.Foroosh.BackColor = System.Drawing.Color.Blue
        Me.Foroosh.ForeColor = System.Drawing.Color.White
        Me.Foroosh.Name = "Foroosh"
        '
        'Kharid
        '
        Me.Kharid.AccessibleDescription = Nothing
        Me.Kharid.AccessibleName = Nothing
        resources.ApplyResources(Me.Kharid, "Kharid")
        Me.Kharid.BackColor = System.Drawing.Color.Yellow
        Me.Kharid.ForeColor = System.Drawing.Color.Red
        Me.Kharid.Name = "Kharid"
        '
        'MarjooBe
        '
        Me.MarjooBe.AccessibleDescription = Nothing
        Me.MarjooBe.AccessibleName = Nothing
        resources.ApplyResources(Me.MarjooBe, "MarjooBe")
        Me.MarjooBe.BackColor = System.Drawing.Color.Green
        Me.MarjooBe.ForeColor = System.Drawing.Color.White
        Me.MarjooBe.Name = "MarjooBe"
        '
        'MarjooAz
        '
        Me.MarjooAz.AccessibleDescription = Nothing
        Me.MarjooAz.AccessibleName = Nothing
        resources.ApplyResources(Me.MarjooAz, "MarjooAz")
        Me.MarjooAz.BackColor = System.Drawing.Color.PaleGreen
        Me.MarjooAz.ForeColor = System.Drawing.Color.White
        Me.MarjooAz.Name = "MarjooAz"
        '
        'HavalehLbl
        '
        Me.HavalehLbl.AccessibleDescription = Nothing
        Me.HavalehLbl.AccessibleName = Nothing
        resources.ApplyResources(Me.HavalehLbl, "HavalehLbl")
        Me.HavalehLbl.BackColor = System.Drawing.Color.Goldenrod
        Me.HavalehLbl.ForeColor = System.Drawing.Color.White
        Me.HavalehLbl.Name = "HavalehLbl"
        '
        'ResidLBL
        '
        Me.ResidLBL.AccessibleDescription = Nothing
        Me.ResidLBL.AccessibleName = Nothing
        resources.ApplyResources(Me.ResidLBL, "ResidLBL")
        Me.ResidLBL.BackColor = System.Drawing.Color.Magenta
        Me.ResidLBL.ForeColor = System.Drawing.Color.White
        Me.ResidLBL.Name = "ResidLBL"
        '
        'FactorTypeIndicator
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.Foroosh)
        Me.Controls.Add(Me.ResidLBL)
        Me.Controls.Add(Me.HavalehLbl)
        Me.Controls.Add(Me.MarjooAz)
        Me.Controls.Add(Me.MarjooBe)
        Me.Controls.Add(Me.Kharid)
        Me.Name = "FactorTypeIndicator"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Foroosh As Label
    Friend WithEvents Kharid As Label
    Friend WithEvents MarjooBe As Label
    Friend WithEvents MarjooAz As Label
    Friend WithEvents HavalehLbl As Label
    Friend WithEvents ResidLBL As Label
End Class
