''' <summary>
''' Runs the controller's loop of actions and views until it finishes.
''' </summary>
Public Interface IControleur
    Sub run()
End Interface
