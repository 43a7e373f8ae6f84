''' <summary>
''' Settings for one action name. It holds an optional IAction and a états table that maps each
''' execute result to an IVue. When no IAction is set, the single view in vue is shown directly.
''' </summary>
Public Class InfosAction
    Public Property action() As IAction
        Set(ByVal Value As IAction)
            _action = Value
        End Set
        Get
            action = _action
        End Get
    End Property

    Public Property vue() As IVue
        Set(ByVal Value As IVue)
            _vue = Value
        End Set

        Get
            vue = _vue
        End Get
    End Property

    Public Property états() As Hashtable
        Set(ByVal Value As Hashtable)
            _états = Value
        End Set
        Get
            états = _états
        End Get
    End Property

    Private _action As IAction
    Private _vue As IVue
    Private _états As Hashtable
End Class
