' Stand-in for Spring.NET's Spring.Core (not served by the NuGet registry here): only the
' interfaces that the launcher calls.

Namespace Objects.Factory

    Public Interface IObjectFactory
        Function GetObject(ByVal name As String) As Object
    End Interface

End Namespace

Namespace Context

    Public Interface IApplicationContext
        Inherits Objects.Factory.IObjectFactory
    End Interface

End Namespace
