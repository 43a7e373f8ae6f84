''' <summary>
''' Runs the application as a chain of actions and views. Starting at firstActionName, it looks up
''' each action's InfosAction and runs its IAction. The returned state picks the next view, or the
''' fixed view is used when no IAction is set. It then shows that view and blocks on the shared
''' synchro event until the view names the next action. The loop ends on reaching lastActionName,
''' and subclasses hook in through initVue.
''' </summary>
Public Class BaseControleur : Implements IControleur

    Private _actions As Hashtable
    Private _firstActionName As String
    Private _lastActionName As String
    Private _synchro As System.Threading.AutoResetEvent

    Public Property actions() As Hashtable
        Set(ByVal Value As Hashtable)
            _actions = Value
        End Set
        Get
            actions = _actions
        End Get
    End Property


    Public Property firstActionName() As String
        Set(ByVal Value As String)
            _firstActionName = Value
        End Set
        Get
            firstActionName = _firstActionName
        End Get
    End Property

    Public Property lastActionName() As String
        Set(ByVal Value As String)
            _lastActionName = Value
        End Set
        Get
            lastActionName = _lastActionName
        End Get
    End Property

    Public Property synchro() As System.Threading.AutoResetEvent
        Set(ByVal Value As System.Threading.AutoResetEvent)
            _synchro = Value
        End Set

        Get

            synchro = _synchro
        End Get
    End Property

    Public Sub run() Implements IControleur.run
        Dim actionName As String
        actionName = firstActionName

        Dim vueCourante As IVue
        Dim vuePrécédente As IVue


        Dim infosAction As InfosAction
        Dim état As String

        ' The last action is never executed: reaching its name ends the loop, and if
        ' firstActionName already equals it, no view is ever shown.
        While actionName <> lastActionName

            ' Hashtable's indexer returns Nothing for an unknown key, so an action name missing
            ' from the table stops the run.
            If actions(actionName) Is Nothing Then
                Throw New Exception(String.Format("L'action [{0}] n'a pas été configurée...", actionName))
            Else

                infosAction = CType(actions(actionName), InfosAction)

                If Not (infosAction.action Is Nothing) Then

                    état = infosAction.action.execute()
                    ' The state string from execute must be a key of états; for example, a result
                    ' of "ok" with no "ok" entry ends the run with an exception.
                    If infosAction.états(état) Is Nothing Then
                        Throw New Exception(String.Format("L'état [{0}] de l'action [{1}] n'a pas été configuré...", état, actionName))
                    Else
                        vueCourante = CType(infosAction.états(état), IVue)
                    End If

                Else
                    état = ""
                    vueCourante = infosAction.vue
                End If

                ' The previous view is hidden only when a different one is about to show, so a
                ' view reused by consecutive actions stays visible.
                If Not (vueCourante Is vuePrécédente) AndAlso Not vuePrécédente Is Nothing Then
                    vuePrécédente.cache()
                End If

                initVue(actionName, état, vueCourante.nom)
                ' Reset comes before affiche so a signal left from an earlier step cannot release
                ' WaitOne before the new view has chosen.
                synchro.Reset()
                vueCourante.affiche()

                ' BaseVue.exécute stores the chosen action and then sets its synchro, so views
                ' must share this same event for the wait to return.
                synchro.WaitOne()
                actionName = vueCourante.action
                vuePrécédente = vueCourante


            End If
        End While

        If Not vueCourante Is Nothing Then
            vueCourante.cache()
        End If

        End Sub


    ''' <summary>
    ''' The base version does nothing; it is called before each view is shown, with an empty state
    ''' when the action has no IAction.
    ''' </summary>
    Protected Overridable Sub initVue(ByVal actionName As String, ByVal état As String, ByVal nomVue As String)

    End Sub

End Class
