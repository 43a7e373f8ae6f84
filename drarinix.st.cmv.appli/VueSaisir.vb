''' <summary>
''' affiche hides the status label. Mémoriser trims the input and rejects an empty result with a
''' message box. Otherwise it appends the text to session.textes and clears the box. Consulter shows
''' the status label before requesting "consulter". Quitter requests "quitter".
''' </summary>
Public Class VueSaisir
	
	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()
		
	End Sub
	
	Public Overrides Sub affiche()
		LabelEtat.Visible = False
		MyBase.affiche()
	End Sub
	
	Private Sub ButtonMémoriser_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonMémoriser.Click
		Dim texte As String = TextBoxSaisie.Text.Trim
		If texte = "" Then
			MessageBox.Show("Vous n'avez pas tapé de texte", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Information)
		Else
			session.textes.Add(texte)
			TextBoxSaisie.Text = ""
		End If
	End Sub
	
	Private Sub ButtonConsulter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonConsulter.Click
		LabelEtat.Visible = True
		exécuteAction("consulter")
	End Sub
	
	Private Sub ButtonQuitter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonQuitter.Click
		exécuteAction("quitter")
	End Sub
	
End Class
