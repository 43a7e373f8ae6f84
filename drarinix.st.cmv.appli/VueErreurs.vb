''' <summary>
''' affiche joins the session errors into numbered lines such as "1 - message", each ending in CRLF,
''' and shows them in the text box. Quitter goes through exécuteAction, while the return button
''' calls exécute directly.
''' </summary>
Public Class VueErreurs

	Public Sub New()
		MyBase.New()
		
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		
	End Sub
	
	Private Sub ButtonRetourSaisies_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonRetourSaisies.Click
		exécute("saisir")
	End Sub
	
	Private Sub ButtonQuitter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonQuitter.Click
		exécuteAction("quitter")
	End Sub
	
	Public Overrides Sub affiche()
		Dim messages As String = ""
		Dim i As Integer
		For i = 0 To session.erreurs.Count - 1
			messages &= String.Format("{0} - {1}{2}", i + 1, session.erreurs(i).ToString, vbCrLf)
		Next
		TextBoxErreurs.Text = messages
		MyBase.affiche()
	End Sub
	
End Class
