''' <summary>
''' Shown and hidden by the controller; action carries the view's chosen next action.
''' </summary>
Public Interface IVue
    Sub affiche()
    Sub cache()
    Property action() As String
    Property nom() As String
End Interface
