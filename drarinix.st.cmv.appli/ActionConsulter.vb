''' <summary>
''' Picks 0 or 1 at random. On 0 it waits three seconds, leaves one message in session.erreurs and
''' returns "erreurs". Otherwise it returns "consulter".
''' </summary>
Public Class ActionConsulter
	Inherits AbstractBaseAction
	
	Dim generateur As Random
	
	Sub New()
		generateur = New Random()
	End Sub
	
	Public Overrides Function execute() As String
		Dim code As Integer = generateur.Next(2)
		If code Mod 2 = 0 Then
			System.Threading.Thread.Sleep(3000)
			With session.erreurs
				.Clear()
				.Add("La demande de consultation n'a pas pu aboutir")
			End With
			Return "erreurs"
		End If
		Return "consulter"
	End Function
	
End Class
