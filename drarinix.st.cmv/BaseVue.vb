''' <summary>
''' A form used as a view by the controller, with the first affiche starting a thread that runs
''' Application.Run on it. Later Show and Hide calls are marshalled onto that thread through Invoke.
''' A derived form reports a choice by calling exécute, which stores the next action name and sets
''' synchro.
''' </summary>
Public Class BaseVue
    Implements IVue

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private _nom As String
    Private _action As String
    Private _synchro As System.Threading.AutoResetEvent

    Private threadVue As System.Threading.Thread

    Public Property nom() As String Implements IVue.nom
        Set(ByVal Value As String)
            _nom = Value
        End Set
        Get
            nom = _nom
        End Get
    End Property

    Public Property action() As String Implements IVue.action
        Set(ByVal Value As String)
            _action = Value
        End Set
        Get
            action = _action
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

    Public Overridable Sub affiche() Implements IVue.affiche
        If threadVue Is Nothing Then
            ' The form gets its own message loop on this new thread, so affiche returns at once
            ' and the controller can go on to WaitOne.
            threadVue = New System.Threading.Thread(AddressOf Me.run)
            threadVue.Start()
        Else
            Invoke(New System.Windows.Forms.MethodInvoker(AddressOf Show))
        End If

    End Sub

    Public Overridable Sub cache() Implements IVue.cache
        ' Invoke runs Hide on the form's own thread, since the controller calls cache from its own
        ' thread.
        Invoke(New System.Windows.Forms.MethodInvoker(AddressOf Hide))
    End Sub

    Protected Overridable Sub exécute(ByVal action As String)
        Me.action = action
        synchro.Set()
    End Sub

    Private Sub run()
        System.Windows.Forms.Application.Run(Me)
    End Sub

    '************************************************************
    '************************************************************
    '                IMPLEMENTATION
    '************************************************************
    '************************************************************


    Private Sub BaseVue_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Cancelling every close keeps the form and its thread alive, so the user can never close
        ' it and only cache hides it.
        e.Cancel = True
    End Sub

End Class
