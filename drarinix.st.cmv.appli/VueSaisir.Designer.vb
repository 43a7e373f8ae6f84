Partial Class VueSaisir
	Inherits BaseVueAppli
	
	Friend WithEvents ButtonMémoriser As System.Windows.Forms.Button
	Friend WithEvents TextBoxSaisie As System.Windows.Forms.TextBox
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents ButtonConsulter As System.Windows.Forms.Button
	Friend WithEvents ButtonQuitter As System.Windows.Forms.Button
	Friend WithEvents LabelEtat As System.Windows.Forms.Label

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
		Me.TextBoxSaisie = New System.Windows.Forms.TextBox
		Me.ButtonMémoriser = New System.Windows.Forms.Button
		Me.ButtonConsulter = New System.Windows.Forms.Button
		Me.ButtonQuitter = New System.Windows.Forms.Button
		Me.LabelEtat = New System.Windows.Forms.Label
		Me.SuspendLayout()
		'
		'Label1
		'
		Me.Label1.Location = New System.Drawing.Point(32, 24)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(104, 23)
		Me.Label1.TabIndex = 0
		Me.Label1.Text = "Tapez un texte :"
		'
		'TextBoxSaisie
		'
		Me.TextBoxSaisie.Location = New System.Drawing.Point(32, 65)
		Me.TextBoxSaisie.Name = "TextBoxSaisie"
		Me.TextBoxSaisie.Size = New System.Drawing.Size(240, 20)
		Me.TextBoxSaisie.TabIndex = 1
		Me.TextBoxSaisie.Text = ""
		'
		'ButtonMémoriser
		'
		Me.ButtonMémoriser.Location = New System.Drawing.Point(21, 104)
		Me.ButtonMémoriser.Name = "ButtonMémoriser"
		Me.ButtonMémoriser.TabIndex = 2
		Me.ButtonMémoriser.Text = "Mémoriser"
		'
		'ButtonConsulter
		'
		Me.ButtonConsulter.Location = New System.Drawing.Point(109, 104)
		Me.ButtonConsulter.Name = "ButtonConsulter"
		Me.ButtonConsulter.TabIndex = 3
		Me.ButtonConsulter.Text = "Consulter"
		'
		'ButtonQuitter
		'
		Me.ButtonQuitter.Location = New System.Drawing.Point(197, 104)
		Me.ButtonQuitter.Name = "ButtonQuitter"
		Me.ButtonQuitter.TabIndex = 4
		Me.ButtonQuitter.Text = "Quitter"
		'
		'LabelEtat
		'
		Me.LabelEtat.ForeColor = System.Drawing.Color.Red
		Me.LabelEtat.Location = New System.Drawing.Point(14, 144)
		Me.LabelEtat.Name = "LabelEtat"
		Me.LabelEtat.Size = New System.Drawing.Size(264, 23)
		Me.LabelEtat.TabIndex = 5
		Me.LabelEtat.Text = "Consultation en cours. Veuillez patienter..."
		Me.LabelEtat.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'VueSaisir
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.ClientSize = New System.Drawing.Size(292, 190)
		Me.ControlBox = True
		Me.Controls.Add(Me.LabelEtat)
		Me.Controls.Add(Me.ButtonQuitter)
		Me.Controls.Add(Me.ButtonConsulter)
		Me.Controls.Add(Me.ButtonMémoriser)
		Me.Controls.Add(Me.TextBoxSaisie)
		Me.Controls.Add(Me.Label1)
		Me.Name = "VueSaisir"
		Me.Text = "Saisir"
		Me.ResumeLayout(False)

	End Sub

End Class
