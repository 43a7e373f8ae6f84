Public Class VueConsulter

	Public Sub New()
		MyBase.New()
		
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	
	''' <summary>
	''' Clears and refills the list on every display so repeat visits never duplicate texts, then
	''' re-enables the form.
	''' </summary>
	Public Overrides Sub affiche()
		' on recopie les textes saisis
		ListBoxTextes.Items.Clear()
		Dim i As Integer
		For i = 0 To session.textes.Count - 1
			ListBoxTextes.Items.Add(session.textes(i))
		Next
		MyBase.affiche()
	End Sub

	Private Sub ButtonRetour_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonRetour.Click
		exécuteAction("saisir")
	End Sub
	
End Class
