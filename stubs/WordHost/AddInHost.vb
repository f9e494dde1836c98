' The Word host stand-in: loads the add-in as the VSTO loader does, and makes the running PowerPoint stand-in
' findable through Marshal.GetActiveObject (Mono has no COM) and Process.GetProcessesByName with Lib.Harmony prefixes.

Namespace WordHost

    Public Module AddInHost
        Private harmony As Harmony

        ''' <summary>The Word the host runs.</summary>
        Public Property WordApp As Word.Application

        ''' <summary>Finds brariVel.ThisAddIn in App.dll, builds it with (factory, serviceProvider) and runs
        ''' Initialize, InitializeDataBindings and FinishInitialization (which raises Startup).</summary>
        Public Function LoadAddIn(ByVal wordApp As Word.Application) As AddInBase
            InstallComBridge(wordApp)
            Dim addInType As Type = Assembly.Load("App").GetType("brariVel.ThisAddIn", True)
            Dim addIn = CType(Activator.CreateInstance(addInType, New Microsoft.Office.Tools.Word.HostApplicationFactory(), New HostServices(wordApp)), AddInBase)
            addIn.HostInitialize()
            addIn.HostInitializeDataBindings()
            addIn.HostFinishInitialization()
            Return addIn
        End Function

        ''' <summary>Patches Marshal.GetActiveObject(String) and Process.GetProcessesByName(String) once; later calls
        ''' only change WordApp.</summary>
        Public Sub InstallComBridge(ByVal wordApp As Word.Application)
            AddInHost.WordApp = wordApp
            If harmony IsNot Nothing Then Return
            harmony = New Harmony("WordHost.ComBridge")
            Dim target = GetType(Marshal).GetMethod("GetActiveObject", {GetType(String)})
            harmony.Patch(target, prefix:=New HarmonyMethod(GetType(AddInHost).GetMethod(NameOf(GetActiveObjectPrefix), BindingFlags.NonPublic Or BindingFlags.Static)))
            Dim processes = GetType(Diagnostics.Process).GetMethod("GetProcessesByName", {GetType(String)})
            harmony.Patch(processes, prefix:=New HarmonyMethod(GetType(AddInHost).GetMethod(NameOf(GetProcessesByNamePrefix), BindingFlags.NonPublic Or BindingFlags.Static)))
            ClipboardImages.Patch(harmony)
        End Sub

        Private Function GetActiveObjectPrefix(ByVal __0 As String, ByRef __result As Object) As Boolean
            Dim found As Object = Nothing
            If String.Equals(__0, "PowerPoint.Application", StringComparison.OrdinalIgnoreCase) Then found = PowerPoint.Application.Running
            ' MK_E_UNAVAILABLE, as Windows answers when no such object runs.
            If found Is Nothing Then Throw New COMException("Operation unavailable (Exception from HRESULT: 0x800401E3 (MK_E_UNAVAILABLE))", &H800401E3)
            __result = found
            Return False
        End Function

        ''' <summary>PowerPoint runs as the process POWERPNT; its stand-in runs in this process while one is running.</summary>
        Private Function GetProcessesByNamePrefix(ByVal __0 As String, ByRef __result As Diagnostics.Process()) As Boolean
            If Not String.Equals(__0, "POWERPNT", StringComparison.OrdinalIgnoreCase) OrElse PowerPoint.Application.Running Is Nothing Then Return True
            __result = {Diagnostics.Process.GetCurrentProcess()}
            Return False
        End Function

        ''' <summary>The service provider the add-in's GetHostItem asks for Word's Application.</summary>
        Private Class HostServices
            Implements IServiceProvider

            Private ReadOnly wordApp As Word.Application

            Public Sub New(ByVal wordApp As Word.Application)
                Me.wordApp = wordApp
            End Sub

            Public Function GetService(ByVal serviceType As Type) As Object Implements IServiceProvider.GetService
                Return If(serviceType.IsInstanceOfType(wordApp), wordApp, Nothing)
            End Function
        End Class
    End Module

    Module Program
        <STAThread>
        Sub Main(ByVal args() As String)
            If args.Length > 0 AndAlso args(0) = "--install" Then
                Install("src/MASTER")
                Return
            End If
            ' As VSTO does, the add-in runs in an application domain of its own, which has no entry assembly (so
            ' My.Application.Info reads the add-in's assembly); the whole host runs there with it.
            Dim domain = AppDomain.CreateDomain("WordHost.AddIn", Nothing, AppDomain.CurrentDomain.SetupInformation)
            domain.SetData("args", args)
            domain.DoCallBack(AddressOf Run)
        End Sub

        ''' <summary>The host in the add-in's application domain: Word, the add-in, the document and the window.</summary>
        Private Sub Run()
            Dim args = CType(AppDomain.CurrentDomain.GetData("args"), String())
            Application.EnableVisualStyles()
            Dim app As New Word.Application()
            Dim addIn = LoadAddIn(app)
            ' As in Word: the add-in is loaded before the document opens, so it sees DocumentOpen.
            If args.Length > 0 Then app.Documents.Open(IO.Path.GetFullPath(args(0))) Else app.Documents.Add()
            Application.Run(New HostForm(app, addIn))
            addIn.HostShutdown()
        End Sub
    End Module

End Namespace
