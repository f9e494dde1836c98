' Stand-in for the VSTO runtime (Microsoft.Office.Tools): the add-in base class that Word loads, with the
' cached-data bookkeeping and the Host* entry points through which the host calls the loader steps.

Namespace Microsoft.Office.Tools

    Public MustInherit Class AddInBase
        Private ReadOnly serviceProvider As IServiceProvider
        Private ReadOnly dataHostValue As New CachedDataHost()

        Public Event Startup As EventHandler
        Public Event Shutdown As EventHandler

        Protected Sub New(ByVal factory As Microsoft.Office.Tools.Word.ApplicationFactory, ByVal serviceProvider As IServiceProvider,
                          ByVal primaryCookie As String, ByVal identifier As String)
            Me.serviceProvider = serviceProvider
        End Sub

        Protected ReadOnly Property DataHost As CachedDataHost
            Get
                Return dataHostValue
            End Get
        End Property

        Protected Overridable Sub Initialize()
        End Sub

        Protected Overridable Sub InitializeDataBindings()
        End Sub

        Protected Overridable Sub FinishInitialization()
        End Sub

        Protected Overridable Sub OnStartup()
            RaiseEvent Startup(Me, EventArgs.Empty)
        End Sub

        Protected Overridable Sub OnShutdown()
            RaiseEvent Shutdown(Me, EventArgs.Empty)
        End Sub

        Protected Overridable Function CreateRibbonExtensibilityObject() As IRibbonExtensibility
            Return Nothing
        End Function

        Protected Overridable Function RequestComAddInAutomationService() As Object
            Return Nothing
        End Function

        ''' <summary>The host object the service provider gives for the type (Word's Application for "Application").</summary>
        Protected Function GetHostItem(Of T)(ByVal type As Type, ByVal cookie As String) As T
            Dim item As Object = serviceProvider?.GetService(type)
            If item Is Nothing Then Throw New InvalidOperationException("The host provides no " & type.FullName & " for " & cookie & ".")
            Return CType(item, T)
        End Function

        Public Sub BeginInit()
        End Sub

        Public Sub EndInit()
        End Sub

        ' Host entry points: what the VSTO loader calls, in this order, on the protected members.
        Public Sub HostInitialize()
            Initialize()
        End Sub

        Public Sub HostInitializeDataBindings()
            InitializeDataBindings()
        End Sub

        Public Sub HostFinishInitialization()
            FinishInitialization()
        End Sub

        Public Sub HostShutdown()
            OnShutdown()
        End Sub

        Public Function GetRibbon() As IRibbonExtensibility
            Return CreateRibbonExtensibilityObject()
        End Function

        Public Function GetAutomationObject() As Object
            Return RequestComAddInAutomationService()
        End Function
    End Class

    ''' <summary>Which members of the add-in are cached and whether the cache has been filled.</summary>
    Public Class CachedDataHost
        Private ReadOnly members As New HashSet(Of String)
        Private filled As Boolean

        Public ReadOnly Property IsCacheInitialized As Boolean
            Get
                Return members.Count > 0
            End Get
        End Property

        Public Sub FillCachedData(ByVal owner As Object)
            ' Only sets the flag that NeedsFill reads; no values are read into the owner's
            ' members, unlike VSTO, where this fills them from the document's data cache.
            filled = True
        End Sub

        Public Sub StartCaching(ByVal owner As Object, ByVal memberName As String)
            members.Add(memberName)
        End Sub

        Public Sub StopCaching(ByVal owner As Object, ByVal memberName As String)
            members.Remove(memberName)
        End Sub

        Public Function IsCached(ByVal owner As Object, ByVal memberName As String) As Boolean
            Return members.Contains(memberName)
        End Function

        Public Function NeedsFill(ByVal owner As Object, ByVal memberName As String) As Boolean
            Return IsCached(owner, memberName) AndAlso Not filled
        End Function
    End Class

End Namespace
