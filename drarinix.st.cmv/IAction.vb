''' <summary>
''' The returned state name selects, through InfosAction.états, the view shown next.
''' </summary>
Public Interface IAction

    Function execute() As String
End Interface
