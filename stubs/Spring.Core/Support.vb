' Stand-in for Spring.NET's Spring.Core (not served by the NuGet registry here): the section
' handlers of spring/context and spring/objects, and a context that builds the objects that the
' configuration describes (type, constructor-arg value, property value|ref, dictionary of entries
' value-ref), one instance per id. Only what the launcher's App.config uses.

Namespace Context.Support

    ''' <summary>spring/objects: hands on the section's element as it stands.</summary>
    Public Class DefaultSectionHandler
        Implements IConfigurationSectionHandler

        Public Function Create(ByVal parent As Object, ByVal configContext As Object, ByVal section As XmlNode) As Object Implements IConfigurationSectionHandler.Create
            Return section
        End Function
    End Class

    ''' <summary>spring/context: a context over the objects of its resources (config://section).</summary>
    Public Class ContextHandler
        Implements IConfigurationSectionHandler

        Public Function Create(ByVal parent As Object, ByVal configContext As Object, ByVal section As XmlNode) As Object Implements IConfigurationSectionHandler.Create
            Dim context As New XmlApplicationContext()
            For Each resource As XmlElement In XmlApplicationContext.Children(section, "resource")
                context.Add(CType(ConfigurationManager.GetSection(resource.GetAttribute("uri").Replace("config://", "")), XmlElement))
            Next
            Return context
        End Function
    End Class

    Public Class XmlApplicationContext
        Implements IApplicationContext

        Private ReadOnly definitions As New Dictionary(Of String, XmlElement)
        Private ReadOnly singletons As New Dictionary(Of String, Object)

        Public Sub Add(ByVal objects As XmlElement)
            For Each definition As XmlElement In Children(objects, "object")
                definitions(definition.GetAttribute("id")) = definition
            Next
        End Sub

        ''' <summary>
        ''' An unknown name throws ConfigurationErrorsException in this stub, where Spring.NET
        ''' throws NoSuchObjectDefinitionException; objects are built only on first request and each
        ''' id always yields one cached instance, whereas Spring.NET creates singletons with the
        ''' context and honours singleton="false".
        ''' </summary>
        Public Function GetObject(ByVal name As String) As Object Implements Objects.Factory.IObjectFactory.GetObject
            Dim instance As Object = Nothing
            If singletons.TryGetValue(name, instance) Then Return instance
            Dim definition As XmlElement = Nothing
            If Not definitions.TryGetValue(name, definition) Then
                Throw New ConfigurationErrorsException(String.Format("No object named '{0}' is defined", name))
            End If
            Dim type As Type = Type.GetType(definition.GetAttribute("type"), True)
            Dim args As List(Of XmlElement) = Children(definition, "constructor-arg")
            If args.Count = 0 Then
                instance = Activator.CreateInstance(type)
            Else
                ' The constructor is chosen by argument count alone and only value attributes are
                ' read, unlike Spring.NET, which also matches argument types, index and name.
                Dim ctor = Array.Find(type.GetConstructors(), Function(c) c.GetParameters().Length = args.Count)
                Dim values(args.Count - 1) As Object
                For i As Integer = 0 To args.Count - 1
                    values(i) = Convert(args(i).GetAttribute("value"), ctor.GetParameters()(i).ParameterType)
                Next
                instance = ctor.Invoke(values)
            End If
            singletons(name) = instance
            For Each [property] As XmlElement In Children(definition, "property")
                Dim info = type.GetProperty([property].GetAttribute("name"))
                info.SetValue(instance, Value([property], info.PropertyType), Nothing)
            Next
            Return instance
        End Function

        Private Function Value(ByVal [property] As XmlElement, ByVal type As Type) As Object
            If [property].HasAttribute("ref") Then Return GetObject([property].GetAttribute("ref"))
            If [property].HasAttribute("value") Then Return Convert([property].GetAttribute("value"), type)
            Dim dictionary As New Hashtable()
            For Each entry As XmlElement In Children(Children([property], "dictionary")(0), "entry")
                dictionary(entry.GetAttribute("key")) = GetObject(entry.GetAttribute("value-ref"))
            Next
            Return dictionary
        End Function

        Private Shared Function Convert(ByVal text As String, ByVal type As Type) As Object
            Return ComponentModel.TypeDescriptor.GetConverter(type).ConvertFromInvariantString(text)
        End Function

        Friend Shared Function Children(ByVal node As XmlNode, ByVal name As String) As List(Of XmlElement)
            Dim found As New List(Of XmlElement)
            For Each child As XmlNode In node.ChildNodes
                If TypeOf child Is XmlElement AndAlso child.LocalName = name Then found.Add(CType(child, XmlElement))
            Next
            Return found
        End Function
    End Class

End Namespace
