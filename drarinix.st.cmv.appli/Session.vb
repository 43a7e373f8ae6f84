''' <summary>
''' Holds the entered texts and current error messages for the views.
''' </summary>
Public Class Session
	
	Public textes As ArrayList
	Public erreurs As ArrayList
	
	Sub New()
		textes = New ArrayList()
		erreurs = New ArrayList()
	End Sub
	
End Class
