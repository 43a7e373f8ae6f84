' Starts the application: loads the Spring.NET context from the spring/context configuration
' section, gets the controleur object and runs it, exiting with code 1 on setup failure, 2 on run
' failure, otherwise 0.
Imports System.Configuration
Imports Spring.Context
Imports drarinix.st.cmv

''' Lanceur.
''' @since : 23 juin 2005
Friend Module Main

    ''' Lancement de l'application.
    <STAThread()> _
    Sub main()
        Dim c As IControleur
        Dim appCtx As IApplicationContext
        Console.WriteLine("Application en cours d'initialisation. Patientez...")
        Try
            appCtx = ConfigurationSettings.GetConfig("spring/context")
            c = appCtx.GetObject("controleur")
        Catch ex As Exception
            abort("Erreur lors de l'initialisation du contrôleur M2VC-win", ex, 1)
        End Try
        Console.WriteLine("Application lancée...")
        ' Reached only after setup succeeds, because abort ends the process, so c is set here.
        Try
            c.run()
        Catch ex As Exception
            abort("Erreur d'exécution", ex, 2)
        End Try
        Environment.Exit(0)
    End Sub

    Public Sub abort(ByVal message As String, ByVal ex As Exception, ByVal exitCode As Integer)
        Console.WriteLine(message)
        Console.WriteLine("-----------------------------------------------------")
        Console.WriteLine(ex.ToString)
        Console.WriteLine("-----------------------------------------------------")
        Console.WriteLine("Tapez [enter] pour terminer...")
        ' Waits for Enter so the error output stays readable before the process exits.
        Console.ReadLine()
        Environment.Exit(exitCode)
    End Sub

End Module
