<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the add-in as the Word host does: one Word stand-in with the add-in loaded through the host's own loader.
''' Message boxes, modal dialogs and file pickers are answered here instead of waiting for a person: each message is
''' recorded in Messages and answered from Answers (OK/Yes when none is queued); a modal form is shown, handed to
''' OnDialog (which may fill and click it) and closed; a file picker takes the picks queued in FileAnswers (none
''' queued, or an empty array, cancels).
''' </summary>
Public Module Harness
    Public ReadOnly Messages As New List(Of String)
    Public ReadOnly Answers As New Queue(Of MsgBoxResult)
    Public OnDialog As Action(Of Form)
    Public ReadOnly FileAnswers As New Queue(Of String())
    Private loaded As Boolean

    Public ReadOnly Property Word As Word.Application
        Get
            Start()
            Return WordHost.AddInHost.WordApp
        End Get
    End Property

    Public ReadOnly Property AddIn As ThisAddIn
        Get
            Start()
            Return brariVel.Globals.ThisAddIn
        End Get
    End Property

    ''' <summary>The add-in's ribbon and a control carrying an id, as the host hands them to a callback.</summary>
    Public Function Ribbon() As Ribbon1
        Return CType(AddIn.GetRibbon(), Ribbon1)
    End Function

    ''' <summary>The form of type T opened last, as a ribbon callback leaves it.</summary>
    Public Function OpenForm(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T)().Last()
    End Function

    Public Function Control(ByVal id As String) As Microsoft.Office.Core.IRibbonControl
        Return New WordHost.HostForm.RibbonControl(id)
    End Function

    Public Sub Start()
        If loaded Then Exit Sub
        loaded = True
        Dim h As New Harmony("scripter.tests")
        Dim msg = GetType(Interaction).GetMethod("MsgBox")
        h.Patch(msg, prefix:=New HarmonyMethod(GetType(Harness).GetMethod(NameOf(MsgBoxPrefix), BindingFlags.NonPublic Or BindingFlags.Static)))
        For Each m In GetType(MessageBox).GetMethods().Where(Function(x) x.Name = "Show" AndAlso x.GetParameters().Length <= 4 AndAlso x.GetParameters()(0).ParameterType Is GetType(String))
            h.Patch(m, prefix:=New HarmonyMethod(GetType(Harness).GetMethod(NameOf(MessageBoxPrefix), BindingFlags.NonPublic Or BindingFlags.Static)))
        Next
        For Each m In GetType(Form).GetMethods().Where(Function(x) x.Name = "ShowDialog")
            h.Patch(m, prefix:=New HarmonyMethod(GetType(Harness).GetMethod(NameOf(ShowDialogPrefix), BindingFlags.NonPublic Or BindingFlags.Static)))
        Next
        h.Patch(GetType(Microsoft.Office.Core.FileDialog).GetMethod("Show"), prefix:=New HarmonyMethod(GetType(Harness).GetMethod(NameOf(FileDialogPrefix), BindingFlags.NonPublic Or BindingFlags.Static)))
        Dim app As New Word.Application
        app.Documents.Add()
        WordHost.AddInHost.InstallComBridge(app)
        WordHost.AddInHost.LoadAddIn(app)
    End Sub

    ''' <summary>A new blank document, active, with Messages cleared and nothing queued.</summary>
    Public Function NewDocument(ParamArray paragraphs() As String) As Word.Document
        Start()
        Messages.Clear()
        Answers.Clear()
        FileAnswers.Clear()
        OnDialog = Nothing
        Dim doc = Word.Documents.Add()
        If paragraphs.Length > 0 Then doc.Content.Text = String.Join(vbCr, paragraphs)
        Return doc
    End Function

    ''' <summary>A blank PNG of w x h pixels at 96 dpi (w*0.75 x h*0.75 points) in dir.</summary>
    Public Function Png(dir As String, name As String, w As Integer, h As Integer) As String
        Dim f = IO.Path.Combine(dir, name & ".png")
        Using b As New Bitmap(w, h)
            b.SetResolution(96, 96) : b.Save(f, Imaging.ImageFormat.Png)
        End Using
        Return f
    End Function

    Private Function MsgBoxPrefix(Prompt As Object, Buttons As MsgBoxStyle, ByRef __result As MsgBoxResult) As Boolean
        Messages.Add(CStr(Prompt))
        __result = If(Answers.Count > 0, Answers.Dequeue(), If((Buttons And MsgBoxStyle.YesNo) = MsgBoxStyle.YesNo, MsgBoxResult.Yes, MsgBoxResult.Ok))
        Return False
    End Function

    Private Function MessageBoxPrefix(text As String, ByRef __result As DialogResult) As Boolean
        Messages.Add(text)
        __result = If(Answers.Count > 0, CType(Answers.Dequeue(), DialogResult), DialogResult.OK)
        Return False
    End Function

    Private Function FileDialogPrefix(__instance As Microsoft.Office.Core.FileDialog, ByRef __result As Integer) As Boolean
        Dim picks = If(FileAnswers.Count > 0, FileAnswers.Dequeue(), New String() {})
        Dim list = CType(GetType(Microsoft.Office.Core.FileDialogSelectedItems).GetField("List", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(__instance.SelectedItems), List(Of String))
        list.Clear()
        list.AddRange(picks)
        __result = If(picks.Length > 0, -1, 0)
        Return False
    End Function

    Private Function ShowDialogPrefix(__instance As Form, ByRef __result As DialogResult) As Boolean
        __instance.Show()
        Application.DoEvents()
        If OnDialog IsNot Nothing Then OnDialog(__instance)
        __result = __instance.DialogResult
        If __instance.Visible Then __instance.Close()
        Return False
    End Function
End Module
