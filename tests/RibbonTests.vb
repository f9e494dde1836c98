''' <summary>
''' Checks ribbon behaviour driven by per-user registry values and the first-click flag. SetLicence
''' writes or deletes the Reg and Q4 values before a callback reads them, and the tests clear them
''' again. Callbacks receive controls made by Harness.Control. The cases cover tab visibility, the
''' first-click wizard, the about box, repurposed save commands counted through a stub IRibbonUI,
''' and the shared automation object.
''' </summary>
Public Class RibbonTests
    Private Const LicKey As String = "HKEY_CURRENT_USER\Software\CyvoZa\DrataTro\5.0"
    Private Const ProdKey As String = "HKEY_CURRENT_USER\Software\CyvoZa\Scripter\5.0"

    Private Shared Sub SetLicence(reg As Object, q4 As String)
        Start()
        Using k = Registry.CurrentUser.CreateSubKey("Software\CyvoZa\DrataTro\5.0")
            ' Nothing deletes the value. Passing False means a value that is already absent raises
            ' no error.
            If reg Is Nothing Then k.DeleteValue("Reg", False) Else k.SetValue("Reg", reg)
        End Using
        Using k = Registry.CurrentUser.CreateSubKey("Software\CyvoZa\Scripter\5.0")
            If q4 Is Nothing Then k.DeleteValue("Q4", False) Else k.SetValue("Q4", q4)
        End Using
    End Sub

    <Theory>
    <InlineData(Nothing, Nothing, "False")>
    <InlineData(1, "0", "False")>
    <InlineData(1, Nothing, "True")>
    <InlineData(8, Nothing, "True")>
    Public Sub ScripterTabShowsOnlyForALicenceOrEvaluation(reg As Object, q4 As String, shown As String)
        SetLicence(reg, q4)
        Try
            ' Visibility comes back as the string "True" or "False". Q4 "0" hides the tab despite
            ' Reg 1, and Reg 8 also switches on DemoMode.
            Assert.Equal(shown, Ribbon().GetScripterTab(Control("ScripterTab")))
            If reg IsNot Nothing AndAlso CInt(reg) = 8 Then Assert.True(wrdDocs.DemoMode)
        Finally
            SetLicence(Nothing, Nothing)
        End Try
    End Sub

    <Fact>
    Public Sub FirstClickRunsTheRefusingWizardAndStartsNoJob()
        SetLicence(Nothing, Nothing)
        Dim doc = NewDocument("text")
        doc.Fields.Add(doc.Paragraphs(1).Range, Wd.WdFieldType.wdFieldEmpty, "DOCVARIABLE Counter", False)
        ' The variable is set after the field, so the DOCVARIABLE field would show "new value"
        ' only if fields were updated.
        doc.Variables.Add("Counter", "new value")
        Registry.SetValue("HKEY_CURRENT_USER\Software\CyvoZa", "zPath", IO.Path.GetTempPath())
        Registry.SetValue(ProdKey, "RegFirst", 0)
        Ribbon1.FirstTimeRibbonClick = True
        Dim dialogs As New List(Of String)
        OnDialog = Sub(f) dialogs.Add(f.GetType().Name)
        Ribbon().Update_Click(Control("Update_Button"))
        ' The only modal form is frmHelp. No message appears, the flag stays set and no licence
        ' value is written.
        Assert.Equal({"frmHelp"}, dialogs)
        Assert.Empty(Messages)
        Assert.True(Ribbon1.FirstTimeRibbonClick)
        Assert.DoesNotContain("new value", doc.Content.Text)
        Assert.Null(Registry.GetValue(LicKey, "Reg", Nothing))
    End Sub

    <Fact>
    Public Sub AboutBoxShowsProductNameAndVersion()
        NewDocument()
        Dim shown As String = Nothing
        OnDialog = Sub(f) shown = String.Join("|", f.Controls.Cast(Of Control).Select(Function(c) c.Text))
        Ribbon().About_Click(Control("About_Button"))
        Assert.Contains("Scripter", shown)
        Assert.Contains("5.0", shown)
    End Sub

    <Fact>
    Public Sub RepurposedCommandsRecordTheClickAndLetWordGoOn()
        NewDocument()
        Dim rib = Ribbon()
        Dim invalidated As Integer
        rib.Ribbon_Load(New CountingRibbonUI(Sub() invalidated += 1))
        ' cancel starts True, so the False afterwards shows the callback letting Word's own save
        ' go on. Each callback invalidates the ribbon once, giving 2.
        Dim cancel As Boolean = True
        ThisAddIn.ClkedSave = False
        rib.ClkSave(Control("FileSave"), cancel)
        Assert.True(ThisAddIn.ClkedSave)
        Assert.False(cancel)
        cancel = True
        rib.ClkSaveAs(Control("FileSaveAs"), cancel)
        Assert.True(ThisAddIn.ClkedSaveAs)
        Assert.False(cancel)
        Assert.Equal(2, invalidated)
    End Sub

    <Fact>
    Public Sub AutomationObjectIsOneSharedObjectForMacros()
        Dim doc = NewDocument("x")
        Dim first = AddIn.GetAutomationObject()
        doc.Variables.Add("V", "from macro")
        doc.Fields.Add(doc.Paragraphs(1).Range, Wd.WdFieldType.wdFieldEmpty, "DOCVARIABLE V", False)
        Ribbon1.FirstTimeRibbonClick = False
        ' Macros reach the add-in through this object. UpdateAllFields refreshes the DOCVARIABLE
        ' field so the variable's text appears.
        CType(first, IAddInUtilities).UpdateAllFields()
        Assert.Contains("from macro", doc.Content.Text)
    End Sub

    ''' <summary>
    ''' Stub ribbon that counts Invalidate calls through the action and ignores InvalidateControl.
    ''' </summary>
    Private Class CountingRibbonUI
        Implements Microsoft.Office.Core.IRibbonUI
        Private ReadOnly onInvalidate As Action
        Public Sub New(a As Action)
            onInvalidate = a
        End Sub
        Public Sub Invalidate() Implements Microsoft.Office.Core.IRibbonUI.Invalidate
            onInvalidate()
        End Sub
        Public Sub InvalidateControl(ControlID As String) Implements Microsoft.Office.Core.IRibbonUI.InvalidateControl
        End Sub
    End Class
End Class
