' Stand-in for the VSTO runtime (Microsoft.Office.Tools.Word, Microsoft.VisualStudio.Tools.Applications.Runtime):
' the factory the add-in creates its collections with, and the startup attribute.
Namespace Microsoft.Office.Tools.Word

    Public Interface ApplicationFactory
        Function CreateCustomTaskPaneCollection(ByVal hostItemProvider As Object, ByVal runtimeCallback As Object, ByVal primaryCookie As String,
                                                ByVal identifier As String, ByVal containerComponent As Object) As CustomTaskPaneCollection
        Function CreateSmartTagCollection(ByVal hostItemProvider As Object, ByVal runtimeCallback As Object, ByVal primaryCookie As String,
                                          ByVal identifier As String, ByVal containerComponent As Object) As SmartTagCollection
    End Interface

    ''' <summary>The factory the host passes to the add-in.</summary>
    Public Class HostApplicationFactory
        Implements ApplicationFactory

        Public Function CreateCustomTaskPaneCollection(ByVal hostItemProvider As Object, ByVal runtimeCallback As Object, ByVal primaryCookie As String,
                                                       ByVal identifier As String, ByVal containerComponent As Object) As CustomTaskPaneCollection Implements ApplicationFactory.CreateCustomTaskPaneCollection
            ' Every argument is ignored and an unattached collection comes back; its panes reach
            ' the host only through the collection's shared events, not through the callback or
            ' host item provider passed here.
            Return New CustomTaskPaneCollection()
        End Function

        Public Function CreateSmartTagCollection(ByVal hostItemProvider As Object, ByVal runtimeCallback As Object, ByVal primaryCookie As String,
                                                 ByVal identifier As String, ByVal containerComponent As Object) As SmartTagCollection Implements ApplicationFactory.CreateSmartTagCollection
            Return New SmartTagCollection()
        End Function
    End Class

End Namespace

Namespace Microsoft.Office.Tools.Word.Extensions
    ' The add-in imports this namespace; it uses nothing from it.
    Friend NotInheritable Class ExtensionsNamespace
    End Class
End Namespace

Namespace Microsoft.VisualStudio.Tools.Applications.Runtime
    <AttributeUsage(AttributeTargets.Class)>
    Public NotInheritable Class StartupObjectAttribute
        Inherits Attribute

        Public Sub New(ByVal index As Integer)
        End Sub
    End Class
End Namespace
