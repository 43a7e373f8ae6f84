Imports drarinix.st.cmv.appli
Imports Spring.Context

''' <summary>
''' The jobs of the program as App.config joins them (run under Xvfb): the controller runs on its
''' own thread, as Main runs it, and the test clicks the views' buttons.
''' </summary>
Public Class TravauxTests

    Private ReadOnly contexte As IApplicationContext = ConfigurationSettings.GetConfig("spring/context")
    Private ReadOnly controleur As IControleur = CType(contexte.GetObject("controleur"), IControleur)
    Private ReadOnly session As Session = CType(contexte.GetObject("session"), Session)
    Private ReadOnly saisir As VueSaisir = CType(contexte.GetObject("vueSaisir"), VueSaisir)
    Private ReadOnly consulter As VueConsulter = CType(contexte.GetObject("vueConsulter"), VueConsulter)
    Private ReadOnly erreurs As VueErreurs = CType(contexte.GetObject("vueErreurs"), VueErreurs)
    Private threadControleur As Thread
    Private erreurRun As Exception

    Private Sub Démarrer()
        ' Clearing the texts gives each test a known starting count, since the Memoriser and
        ' Consulter tests compare the exact list.
        session.textes.Clear()
        ' run blocks on synchro.WaitOne until a view is clicked, so it gets its own thread; an
        ' exception is kept in erreurRun for Quitter to check instead of being lost on that
        ' thread.
        threadControleur = New Thread(Sub()
                                          Try
                                              controleur.run()
                                          Catch ex As Exception
                                              erreurRun = ex
                                          End Try
                                      End Sub)
        ' A background thread cannot keep the test process alive if run never returns.
        threadControleur.IsBackground = True
        threadControleur.Start()
        ' The first affiche starts the form on a new thread asynchronously, so the test also waits
        ' for the handle that Invoke and BeginInvoke need.
        Attendre(Function() Affichée(saisir))
    End Sub

    ''' <summary>Quitter on a view: the run ends without error and every view is hidden.</summary>
    Private Sub Quitter(ByVal vue As Form)
        Cliquer(vue, "ButtonQuitter")
        ' Waits at most 10 seconds for the run loop to reach lastActionName; the final check
        ' relies on run hiding the last view after the loop.
        Assert.True(threadControleur.Join(10000), "run n'a pas pris fin")
        Assert.Null(erreurRun)
        Assert.False(saisir.Visible OrElse consulter.Visible OrElse erreurs.Visible)
    End Sub

    ''' <summary>As a mouse click does, the button takes the focus before it is clicked.</summary>
    Private Shared Sub Cliquer(ByVal vue As Form, ByVal bouton As String)
        Dim b As Button = CType(vue.Controls(bouton), Button)
        ' BeginInvoke queues the click without waiting, so a handler that opens a dialog, as an
        ' empty entry does, cannot block the test thread.
        vue.BeginInvoke(New MethodInvoker(Sub()
                                              b.Focus()
                                              b.PerformClick()
                                          End Sub))
    End Sub

    Private Shared Function Affichée(ByVal vue As Form) As Boolean
        Return vue.Visible AndAlso vue.IsHandleCreated
    End Function

    Private Shared Sub Attendre(ByVal condition As Func(Of Boolean))
        ' Polls every 50 ms and fails the test after 10 seconds.
        Dim fin As Date = Now.AddSeconds(10)
        While Not condition()
            Assert.True(Now < fin, "délai dépassé")
            Thread.Sleep(50)
        End While
    End Sub

    Private Sub Saisie(ByVal texte As String)
        ' Invoke is synchronous, so the text is set on the view's thread before the click is
        ' queued behind it.
        saisir.Invoke(New MethodInvoker(Sub() saisir.Controls("TextBoxSaisie").Text = texte))
        Cliquer(saisir, "ButtonMémoriser")
    End Sub

    <Fact>
    Public Sub Lancement_AfficheSaisirAvecUneSessionPartagee()
        Démarrer()
        ' One session object must be wired into all three views and ActionConsulter, and the view
        ' must share the controller's synchro event, or exécute would never wake run.
        Assert.Equal("Saisir", saisir.Text)
        Assert.True(saisir.Enabled)
        Assert.False(saisir.Controls("LabelEtat").Visible)
        Assert.Same(session, saisir.session)
        Assert.Same(session, consulter.session)
        Assert.Same(session, erreurs.session)
        Assert.Same(session, CType(contexte.GetObject("actionConsulter"), ActionConsulter).session)
        Assert.Same(saisir.synchro, CType(controleur, BaseControleur).synchro)
        Quitter(saisir)
    End Sub

    <Fact>
    Public Sub Memoriser_AjouteLeTexteSansEspaces_RefuseUneSaisieVide()
        Démarrer()
        Saisie("  bonjour  ")
        ' The emptied text box marks that the handler finished; the stored entry is trimmed, "
        ' bonjour  " becoming "bonjour".
        Attendre(Function() saisir.Controls("TextBoxSaisie").Text = "")
        Assert.Equal(New Object() {"bonjour"}, session.textes.ToArray())

        Saisie("   ")
        Dim message As Form = Nothing
        Attendre(Function()
                     ' The error dialog is not one of the configured views, so it is found among
                     ' the open forms by its title.
                     message = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Text = "Erreur")
                     Return message IsNot Nothing
                 End Function)
        ' Close runs on the dialog's own thread; the session must still hold only the first entry.
        message.Invoke(New MethodInvoker(AddressOf message.Close))
        Attendre(Function() Not message.Visible)
        Assert.Equal(New Object() {"bonjour"}, session.textes.ToArray())
        Quitter(saisir)
    End Sub

    ''' <summary>
    ''' ActionConsulter fails about half the time: Consulter until each screen has been seen, the
    ''' Consulter screen twice, and Retour from each.
    ''' </summary>
    <Fact>
    Public Sub Consulter_AfficheLesTextesOuLesErreurs_RetourALaSaisie()
        Démarrer()
        Saisie("a")
        Attendre(Function() session.textes.Count = 1)
        Saisie("b")
        Attendre(Function() session.textes.Count = 2)
        Dim vuesConsulter, vuesErreurs As Integer
        ' The loop can end after three clicks at the earliest (Consulter twice, errors once), and
        ' gives up after 30.
        For i As Integer = 1 To 30
            If vuesConsulter >= 2 AndAlso vuesErreurs >= 1 Then Exit For
            Cliquer(saisir, "ButtonConsulter")
            Attendre(Function() Affichée(consulter) OrElse Affichée(erreurs))
            ' Attendre waited for either view, so whichever is visible decides the branch.
            If consulter.Visible Then
                vuesConsulter += 1
                Assert.Equal(New Object() {"a", "b"}, CType(consulter.Controls("ListBoxTextes"), ListBox).Items.Cast(Of Object)().ToArray())
                Cliquer(consulter, "ButtonRetour")
            Else
                vuesErreurs += 1
                ' A single failure gives one numbered line ending in vbCrLf.
                Assert.Equal("1 - La demande de consultation n'a pas pu aboutir" & vbCrLf, erreurs.Controls("TextBoxErreurs").Text)
                Cliquer(erreurs, "ButtonRetourSaisies")
            End If
            ' After each Retour only the Saisir view is shown, enabled, with its status label
            ' hidden again.
            Attendre(Function() saisir.Visible AndAlso Not consulter.Visible AndAlso Not erreurs.Visible)
            Assert.True(saisir.Enabled)
            Assert.False(saisir.Controls("LabelEtat").Visible)
        Next
        Assert.True(vuesConsulter >= 2 AndAlso vuesErreurs >= 1)
        Quitter(saisir)
    End Sub

    <Fact>
    Public Sub Quitter_DepuisErreurs_TermineLeProgramme()
        Démarrer()
        ' Consults until the errors view appears, returning to Saisir whenever the Consulter view
        ' shows instead.
        For i As Integer = 1 To 30
            Cliquer(saisir, "ButtonConsulter")
            Attendre(Function() Affichée(consulter) OrElse Affichée(erreurs))
            If erreurs.Visible Then Exit For
            Cliquer(consulter, "ButtonRetour")
            Attendre(Function() saisir.Visible)
        Next
        Quitter(erreurs)
    End Sub

End Class
