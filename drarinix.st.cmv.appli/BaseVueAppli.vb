''' <summary>
''' Form base that shares one Session. affiche restores the arrow cursor, centres the window, sets
''' normal state and re-enables the form. exécuteAction disables the form before passing the action
''' name to the inherited exécute.
''' </summary>
Public Class BaseVueAppli
	
	Private _session As Session
	
	Public Sub New()
		MyBase.New()
		
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	
	Public Property session() As Session
		Get
			Return _session
		End Get
		Set
			_session = Value
		End Set
	End Property
	
	Public Overrides Sub affiche()
		Me.Cursor = Cursors.Arrow
		Me.StartPosition = FormStartPosition.CenterScreen
		Me.WindowState = FormWindowState.Normal
		Enabled = True
		MyBase.affiche()
	End Sub
	
	
	Protected Sub exécuteAction(ByVal action As String)
		Me.Enabled = False
		MyBase.exécute(action)
	End Sub

End Class
