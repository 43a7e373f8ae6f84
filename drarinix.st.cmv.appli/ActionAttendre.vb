''' <summary>
''' Blocks the calling thread for five seconds, then returns "succès".
''' </summary>
Public Class ActionAttendre
    Implements IAction

    Public Function execute() As String Implements IAction.execute
        System.Threading.Thread.Sleep(5000)
        Return ("succès")
    End Function

End Class
