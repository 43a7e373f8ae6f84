' Base for actions: holds the Session a caller must set before execute, which subclasses implement
' to return a result name.
Imports drarinix.st.cmv
Public MustInherit Class AbstractBaseAction
	Implements IAction
	
	Private _session As Session
	
	Public Sub New()
	End Sub
	
	Public Property session() As Session
		Get
			Return _session
		End Get
		Set
			_session = Value
		End Set
	End Property
	
	Public MustOverride Function execute() As String Implements IAction.execute
	
End Class
