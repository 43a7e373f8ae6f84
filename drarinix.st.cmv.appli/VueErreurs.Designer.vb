Partial Class VueErreurs
	Inherits BaseVueAppli
	
	Friend WithEvents ButtonRetourSaisies As System.Windows.Forms.Button
	Friend WithEvents ButtonQuitter As System.Windows.Forms.Button
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents TextBoxErreurs As System.Windows.Forms.TextBox
	
	Private components As System.ComponentModel.IContainer

	'Form overrides dispose to clean up the component list.
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Me.Label1 = New System.Windows.Forms.Label
		Me.TextBoxErreurs = New System.Windows.Forms.TextBox
		Me.ButtonRetourSaisies = New System.Windows.Forms.Button
		Me.ButtonQuitter = New System.Windows.Forms.Button
		Me.SuspendLayout()
		'
		'Label1
		'
		Me.Label1.Font = New System.Drawing.Font("Garamond", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.Location = New System.Drawing.Point(24, 24)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(368, 23)
		Me.Label1.TabIndex = 0
		Me.Label1.Text = "Les erreurs suivantes se sont produites !"
		'
		'TextBoxErreurs
		'
		Me.TextBoxErreurs.Location = New System.Drawing.Point(24, 64)
		Me.TextBoxErreurs.Multiline = True
		Me.TextBoxErreurs.Name = "TextBoxErreurs"
		Me.TextBoxErreurs.Size = New System.Drawing.Size(352, 80)
		Me.TextBoxErreurs.TabIndex = 1
		Me.TextBoxErreurs.Text = ""
		'
		'ButtonRetourSaisies
		'
		Me.ButtonRetourSaisies.Location = New System.Drawing.Point(40, 168)
		Me.ButtonRetourSaisies.Name = "ButtonRetourSaisies"
		Me.ButtonRetourSaisies.Size = New System.Drawing.Size(192, 32)
		Me.ButtonRetourSaisies.TabIndex = 2
		Me.ButtonRetourSaisies.Text = "Retour à la saisie des textes"
		'
		'ButtonQuitter
		'
		Me.ButtonQuitter.Location = New System.Drawing.Point(248, 168)
		Me.ButtonQuitter.Name = "ButtonQuitter"
		Me.ButtonQuitter.Size = New System.Drawing.Size(120, 32)
		Me.ButtonQuitter.TabIndex = 3
		Me.ButtonQuitter.Text = "Quitter"
		'
		'VueErreurs
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.ClientSize = New System.Drawing.Size(408, 213)
		Me.ControlBox = True
		Me.Controls.Add(Me.ButtonQuitter)
		Me.Controls.Add(Me.ButtonRetourSaisies)
		Me.Controls.Add(Me.TextBoxErreurs)
		Me.Controls.Add(Me.Label1)
		Me.Name = "VueErreurs"
		Me.Text = "Erreurs"
		Me.ResumeLayout(False)

	End Sub

End Class
