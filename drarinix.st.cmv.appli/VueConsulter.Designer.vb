Partial Class VueConsulter
	Inherits BaseVueAppli
	
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents ListBoxTextes As System.Windows.Forms.ListBox
	Friend WithEvents ButtonRetour As System.Windows.Forms.Button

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
		Me.ListBoxTextes = New System.Windows.Forms.ListBox
		Me.ButtonRetour = New System.Windows.Forms.Button
		Me.SuspendLayout()
		'
		'Label1
		'
		Me.Label1.Location = New System.Drawing.Point(98, 8)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(96, 23)
		Me.Label1.TabIndex = 0
		Me.Label1.Text = "Textes saisis :"
		'
		'ListBoxTextes
		'
		Me.ListBoxTextes.Location = New System.Drawing.Point(22, 40)
		Me.ListBoxTextes.Name = "ListBoxTextes"
		Me.ListBoxTextes.Size = New System.Drawing.Size(248, 95)
		Me.ListBoxTextes.TabIndex = 1
		'
		'ButtonRetour
		'
		Me.ButtonRetour.Location = New System.Drawing.Point(54, 160)
		Me.ButtonRetour.Name = "ButtonRetour"
		Me.ButtonRetour.Size = New System.Drawing.Size(184, 23)
		Me.ButtonRetour.TabIndex = 2
		Me.ButtonRetour.Text = "Retour à la saisie des textes"
		'
		'VueConsulter
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.ClientSize = New System.Drawing.Size(292, 198)
		Me.ControlBox = True
		Me.Controls.Add(Me.ButtonRetour)
		Me.Controls.Add(Me.ListBoxTextes)
		Me.Controls.Add(Me.Label1)
		Me.Name = "VueConsulter"
		Me.Text = "Consulter"
		Me.ResumeLayout(False)

	End Sub

End Class
