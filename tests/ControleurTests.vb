''' <summary>
''' Checks that BaseControleur.run stops with its configuration errors before any view is shown.
''' Controleur builds a controller whose first action "a" differs from the last one "quitter", so
''' the loop body runs at least once. Passing Nothing leaves "a" out of actions. Both failures throw
''' before synchro is waited on, so neither test can block.
''' </summary>
Public Class ControleurTests

    Private Class ActionEtatInconnu
        Implements IAction

        Public Function execute() As String Implements IAction.execute
            Return "inconnu"
        End Function
    End Class

    Private Shared Function Controleur(ByVal infos As InfosAction) As BaseControleur
        Dim c As New BaseControleur()
        c.actions = New Hashtable()
        If infos IsNot Nothing Then c.actions("a") = infos
        c.firstActionName = "a"
        c.lastActionName = "quitter"
        c.synchro = New System.Threading.AutoResetEvent(False)
        Return c
    End Function

    <Fact>
    Public Sub run_ActionNonConfiguree_Echoue()
        Dim ex = Assert.Throws(Of Exception)(Sub() Controleur(Nothing).run())
        Assert.Equal("L'action [a] n'a pas été configurée...", ex.Message)
    End Sub

    <Fact>
    Public Sub run_EtatNonConfigure_Echoue()
        Dim infos As New InfosAction()
        infos.action = New ActionEtatInconnu()
        ' An empty table makes "inconnu", the state returned by execute, unknown.
        infos.états = New Hashtable()
        Dim ex = Assert.Throws(Of Exception)(Sub() Controleur(infos).run())
        Assert.Equal("L'état [inconnu] de l'action [a] n'a pas été configuré...", ex.Message)
    End Sub

End Class
