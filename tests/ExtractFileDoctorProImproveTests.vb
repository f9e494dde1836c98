''' <summary>Documents: extract objects and unmark, file doctor, professional improvement.</summary>
Public Class ExtractFileDoctorProImproveTests
    ''' <summary>
    ''' A per-instance GUID-named temporary folder holds Source.docx and every file the tests write
    ''' beside it, so tests never see each other's outputs.
    ''' </summary>
    Private ReadOnly dir As String = IO.Path.Combine(IO.Path.GetTempPath(), "extract-" & Guid.NewGuid().ToString("N"))

    Public Sub New()
        IO.Directory.CreateDirectory(dir)
        Harness.Start()
        ' Reset on the shared Ribbon1 after the harness starts, so each test sees the same value.
        Ribbon1.FirstTimeRibbonClick = False
    End Sub

    ''' <summary>A document saved as Source.docx: a text box, the paragraphs, then a table.</summary>
    Private Function SavedDocument(ParamArray paras() As String) As Word.Document
        Dim doc = NewDocument(paras)
        ' The table goes before the final paragraph mark with "Cell" in its first cell, and the
        ' text box is anchored at the start holding "Boxed".
        doc.Tables.Add(doc.Range(doc.Content.End - 1, doc.Content.End - 1), 1, 2).Cell(1, 1).Range.Text = "Cell"
        doc.Shapes.AddTextbox(1, 10, 10, 100, 50, doc.Range(0, 0)).TextFrame.TextRange.Text = "Boxed"
        ' Saving gives the document a folder and base name; extraction writes its outputs next to
        ' it and refuses an unsaved document.
        doc.SaveAs2(IO.Path.Combine(dir, "Source.docx"))
        Return doc
    End Function

    Private Function OpenExtract() As frmExtract
        Call New Ribbon1().Extract_Click(Nothing)
        Return OpenForm(Of frmExtract)()
    End Function

    Private Function Opened(ByVal name As String) As Word.Document
        ' Last picks the most recently listed document of that name, which is the output an
        ' extraction just opened.
        Return Harness.Word.Documents.Cast(Of Word.Document)().Last(Function(d) d.Name = name)
    End Function

    <Fact>
    Public Sub ExtractTablesToNewDocumentSavedBesideSource()
        Dim doc = SavedDocument("Intro")
        Dim f = OpenExtract()
        Try
            ' OK with no object kind chosen only shows msgSelectOption.
            f.Ok_Button.PerformClick()
            Assert.Equal(frmResources.msgSelectOption, f.MsgText.Text)
            f.RadioButton_Tables.Checked = True
            ' Tables go to a new document named after the source plus _TABLE, saved beside it and
            ' left open, while the source stays active.
            f.Ok_Button.PerformClick()
            Assert.True(IO.File.Exists(IO.Path.Combine(dir, "Source_TABLE.docx")))
            Dim out = Opened("Source_TABLE.docx")
            Assert.Equal(1, out.Tables.Count)
            Assert.Contains("Cell", out.Tables(1).Range.Text)
            Assert.Same(doc, Harness.Word.ActiveDocument)
            Assert.Equal(frmResources.msgSearchComplete, f.MsgText.Text)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ExtractRefusesUnsavedDocument()
        NewDocument("Not saved")
        Dim f = OpenExtract()
        Try
            f.RadioButton_Tables.Checked = True
            f.Ok_Button.PerformClick()
            ' An unsaved source is refused with msgSave shown in red.
            Assert.Equal(frmResources.msgSave, f.MsgText.Text)
            Assert.Equal(Drawing.Color.Red, f.MsgText.ForeColor)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ExtractTextBoxIntoExistingDocumentPickedWithPicker()
        Dim target = NewDocument("Target")
        target.SaveAs2(IO.Path.Combine(dir, "Target.docx"))
        SavedDocument("Intro")
        Dim f = OpenExtract()
        Try
            ' An empty answer is a cancelled picker, so Existing falls back to New; the next
            ' answer supplies Target.docx, and its file name alone fills the name box.
            FileAnswers.Enqueue(New String() {})
            f.RadioButton_Existing.Checked = True
            Assert.True(f.RadioButton_New.Checked)
            FileAnswers.Enqueue({IO.Path.Combine(dir, "Target.docx")})
            f.RadioButton_Existing.Checked = True
            Assert.Equal("Target.docx", f.TextBox_DocName.Text)
            f.RadioButton_TextBoxes.Checked = True
            ' The text box is copied into the picked document, which ends with one shape holding
            ' "Boxed"; a kind with no objects, charts here, reports msgNoObjects.
            f.Ok_Button.PerformClick()
            Assert.Equal(1, target.Shapes.Count)
            Assert.Equal("Boxed", target.Shapes(1).TextFrame.TextRange.Text.TrimEnd(ChrW(13)))
            f.RadioButton_Charts.Checked = True
            f.Ok_Button.PerformClick()
            Assert.Equal(frmResources.msgNoObjects, f.MsgText.Text)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub SetMarksExtractSelectiveThenUnmarkAll()
        Dim doc = SavedDocument("Alpha", "Beta", "Gamma")
        Dim f = OpenExtract()
        Try
            ' With nothing selected, SetMark only shows msgSelectOption.
            f.Button_SetMark.PerformClick()
            Assert.Equal(frmResources.msgSelectOption, f.MsgText.Text)
            doc.Paragraphs(1).Range.Select()
            ' Each marked selection becomes a bookmark numbered in order, ZSPL0000 then ZSPL0001,
            ' and switches the form to selective extraction.
            f.Button_SetMark.PerformClick()
            doc.Paragraphs(3).Range.Select()
            f.Button_SetMark.PerformClick()
            Assert.True(doc.Bookmarks.Exists("ZSPL0000") AndAlso doc.Bookmarks.Exists("ZSPL0001"))
            Assert.True(f.RadioButton_Selective.Checked)
            ' The selective output holds only the marked paragraphs 1 and 3, not Beta.
            f.Ok_Button.PerformClick()
            Dim text = Opened("Source_SELECTIVE.docx").Content.Text
            Assert.Contains("Alpha", text)
            Assert.Contains("Gamma", text)
            Assert.DoesNotContain("Beta", text)
            Dim listed = 0
            ' The unmark dialog is driven from the hook: it must list both marks before Remove All
            ' deletes them, after which selective mode is unchecked and the file on disk has no
            ' bookmarks.
            Harness.OnDialog = Sub(u)
                                   listed = DirectCast(u, frmUnmark).ListBox1.Items.Count
                                   DirectCast(u, frmUnmark).Button_RemoveAll.PerformClick()
                               End Sub
            f.Button_RemoveMarks.PerformClick()
            Assert.Equal(2, listed)
            Assert.False(doc.Bookmarks.Exists("ZSPL0000") OrElse doc.Bookmarks.Exists("ZSPL0001"))
            Assert.False(f.RadioButton_Selective.Checked)
            Assert.Equal(0, New Word.Application().Documents.Open(IO.Path.Combine(dir, "Source.docx")).Bookmarks.Count)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub FileDoctorRenamesFolderAndListsFailuresOnDesktop()
        NewDocument()
        ' New_b.md already exists, so renaming b.txt with the prefix and new extension would
        ' collide with it.
        For Each n In {"a.txt", "b.txt", "New_b.md"}
            IO.File.WriteAllText(IO.Path.Combine(dir, n), n)
        Next
        Dim desk = IO.Path.Combine(dir, "Desktop")
        IO.Directory.CreateDirectory(desk)
        ' Errors are written under this folder, given with a trailing backslash.
        ThisAddIn.UserDeskTop = desk & "\"
        ' File Doctor works on files alone, so it opens while no document is open too.
        For Each d In Harness.Word.Documents.Cast(Of Word.Document)().ToList()
            d.Close()
        Next
        Dim f = OpenFileDoctor()
        Try
            f.Rename_All.Checked = True
            ' Extension renaming is on but both extension boxes are empty, so the first Go stops
            ' with NoExtension and renames nothing.
            f.Rename_Checkbox_Prefix.Checked = True
            f.Rename_Textbox_Prefix.Text = "New_"
            f.Rename_Checkbox_Extension.Checked = True
            ' Each Go asks for a folder, so one answer is queued per click.
            FileAnswers.Enqueue({dir})
            f.Rename_Button_Go.PerformClick()
            Assert.Equal(My.Resources.NoExtension, f.MsgText.Text)
            f.Rename_Textbox_ExtFrom.Text = "txt"
            f.Rename_Textbox_ExtTo.Text = "md"
            FileAnswers.Enqueue({dir})
            ' a.txt becomes New_a.md; b.txt would become New_b.md, which exists, so it stays and
            ' its failure is written to the one file on the desktop.
            f.Rename_Button_Go.PerformClick()
            Assert.Equal({"b.txt", "New_a.md", "New_b.md"}, IO.Directory.GetFiles(dir).Select(Function(p) IO.Path.GetFileName(p)).OrderBy(Function(p) p).ToArray())
            Dim errors = IO.Directory.GetFiles(desk).Single()
            Assert.Contains("New_b.md", IO.File.ReadAllText(errors))
        Finally
            f.Close()
            ' The loop above closed every document, so one is added back for later tests.
            Harness.Word.Documents.Add()
        End Try
    End Sub

    Private Function OpenFileDoctor() As frmFileDoctor
        Call New Ribbon1().FileDoctor_Click(Nothing)
        Return OpenForm(Of frmFileDoctor)()
    End Function

    <Fact>
    Public Sub FileDoctorConvertsIntoSubfolderWithPrefix()
        SavedDocument("Intro")
        Dim f = OpenFileDoctor()
        Try
            ' TabPage2 holds conversion, and Go with no conversion chosen shows SelectConvert.
            f.TabControl1.SelectedTab = f.TabPage2
            f.Convert_Button_Go.PerformClick()
            Assert.Equal(My.Resources.SelectConvert, f.MsgText.Text)
            f.Convert_DocxToRtf.Checked = True
            f.Convert_CheckBox_Prefix.Checked = True : f.Convert_TextBox_Prefix.Text = "P_"
            f.Convert_TextBox_Subfolder.Text = "Out"
            FileAnswers.Enqueue({IO.Path.Combine(dir, "Source.docx")})
            ' The picked Source.docx is written as RTF into the Out subfolder beside it with the
            ' P_ prefix, giving Out\P_Source.rtf, whose text starts with the RTF header.
            f.Convert_Button_Go.PerformClick()
            Assert.Equal(My.Resources.FilesRenamed, f.MsgText.Text)
            Assert.StartsWith("{\rtf", IO.File.ReadAllText(IO.Path.Combine(dir, "Out", "P_Source.rtf")))
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub FileDoctorProtectSetsOpenPassword()
        SavedDocument("Intro")
        Dim f = OpenFileDoctor()
        Try
            ' Cleared so the next assertion reflects only this tab's Go.
            f.MsgText.Text = ""
            f.TabControl1.SelectedTab = f.TabPage3
            f.Protect_CheckBox_OpenAccess.Checked = True : f.Protect_TextBox_Subfolder.Text = "Safe"
            ' Open-access protection with no new password is refused with NoPassword.
            f.Protect_Button_Go.PerformClick()
            Assert.Equal(My.Resources.NoPassword, f.MsgText.Text)
            f.Protect_TextBox_PasswordNew.Text = "pw"
            FileAnswers.Enqueue({IO.Path.Combine(dir, "Source.docx")})
            ' The protected copy lands in the Safe subfolder; opening it without a password throws
            ' COMException, and with "pw" it opens.
            f.Protect_Button_Go.PerformClick()
            Dim file = IO.Path.Combine(dir, "Safe", "Source.docx")
            Assert.Throws(Of Runtime.InteropServices.COMException)(Function() Harness.Word.Documents.Open(file))
            Assert.Contains("Intro", Harness.Word.Documents.Open(file, PasswordDocument:="pw").Content.Text)
            ' With a prefix and no subfolder, a file of the new name is another file: it stays.
            IO.File.WriteAllText(IO.Path.Combine(dir, "P_Source.docx"), "other")
            ' The error list is written under this folder.
            ThisAddIn.UserDeskTop = dir & "\"
            f.Protect_CheckBox_Subfolder.Checked = False
            f.Protect_CheckBox_Prefix.Checked = True : f.Protect_TextBox_Prefix.Text = "P_"
            FileAnswers.Enqueue({IO.Path.Combine(dir, "Source.docx")})
            ' The prefixed name collides with the existing P_Source.docx, which keeps its "other"
            ' text, and the form reports an error to see on the desktop.
            f.Protect_Button_Go.PerformClick()
            Assert.Equal("other", IO.File.ReadAllText(IO.Path.Combine(dir, "P_Source.docx")))
            Assert.Equal(My.Resources.ErrorFile & " " & My.Resources.SeeDeskTop, f.MsgText.Text)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub FileDoctorListsConvertAndProtectThatWordCannotSave()
        SavedDocument("Intro")
        Dim desk = IO.Path.Combine(dir, "Desktop")
        IO.Directory.CreateDirectory(desk)
        ThisAddIn.UserDeskTop = desk & "\"
        Dim ro = IO.Path.Combine(dir, "RO")
        IO.Directory.CreateDirectory(ro)
        ' The subfolder is given the read-only attribute, and the test expects both conversion and
        ' protection into it to fail.
        IO.File.SetAttributes(ro, IO.FileAttributes.Directory Or IO.FileAttributes.ReadOnly)
        Dim f = OpenFileDoctor()
        Try
            f.TabControl1.SelectedTab = f.TabPage2
            f.Convert_DocxToRtf.Checked = True
            f.Convert_TextBox_Subfolder.Text = "RO"
            FileAnswers.Enqueue({IO.Path.Combine(dir, "Source.docx")})
            f.Convert_Button_Go.PerformClick()
            Assert.Equal(My.Resources.ErrorFile & " " & My.Resources.SeeDeskTop, f.MsgText.Text)
            ' The failure is listed in the one file on the desktop, which starts with
            ' AnErrorOccured.
            Assert.StartsWith(My.Resources.AnErrorOccured, IO.File.ReadAllText(IO.Directory.GetFiles(desk).Single()))
            ' Cleared so the protect run's own error message is what the next assertion sees.
            f.MsgText.Text = ""
            f.TabControl1.SelectedTab = f.TabPage3
            f.Protect_CheckBox_OpenAccess.Checked = True : f.Protect_TextBox_PasswordNew.Text = "pw"
            f.Protect_TextBox_Subfolder.Text = "RO"
            FileAnswers.Enqueue({IO.Path.Combine(dir, "Source.docx")})
            f.Protect_Button_Go.PerformClick()
            Assert.Equal(My.Resources.ErrorFile & " " & My.Resources.SeeDeskTop, f.MsgText.Text)
            ' The failed protect run leaves RO empty.
            Assert.Empty(IO.Directory.GetFiles(ro))
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ProImproveGivesTextOfCurrentStyleTheReplacementStyle()
        Dim doc = NewDocument("Head", "Body")
        doc.Paragraphs(1).Style = "Heading 1"
        Dim msg As String = Nothing
        ' The form is driven inside the hook, and its message is captured there for the assertion
        ' after Ribbon1 returns.
        Harness.OnDialog = Sub(frm)
                               Dim f = DirectCast(frm, frmProImprove)
                               Assert.Contains("Heading 1", f.ComboBox1.Items.Cast(Of String)())
                               ' General option 0, with ComboBox1 as the current style and
                               ' ComboBox2 as the replacement, turns Heading 1 text into Title and
                               ' leaves Normal text untouched.
                               f.ComboBox_General.SelectedIndex = 0
                               f.ComboBox1.Text = "Heading 1"
                               f.ComboBox2.Text = "Title"
                               f.OK_Button.PerformClick()
                               msg = f.MsgText.Text
                           End Sub
        Call New Ribbon1().ProImprove_Click(Nothing)
        Assert.Equal(Complete_Professional_Improve, msg)
        Assert.Equal("Title", doc.Paragraphs(1).Style.NameLocal)
        Assert.Equal("Normal", doc.Paragraphs(2).Style.NameLocal)
    End Sub

    <Fact>
    Public Sub ProImproveResetsEveryTextInAFontThatIsNotInstalled()
        Dim doc = NewDocument("Old words stay")
        ' "Old words" is characters 0 to 9; option 2 resets text in a font that is not installed
        ' to Calibri, making the whole content one font.
        doc.Range(0, 9).Font.Name = "No Such Font"
        Dim msg As String = Nothing
        Harness.OnDialog = Sub(frm)
                               Dim f = DirectCast(frm, frmProImprove)
                               f.ComboBox_General.SelectedIndex = 2
                               f.OK_Button.PerformClick()
                               msg = f.MsgText.Text
                           End Sub
        Call New Ribbon1().ProImprove_Click(Nothing)
        Assert.Equal(Complete_Professional_Improve, msg)
        Assert.Equal("Calibri", doc.Content.Font.Name)
    End Sub

    <Fact>
    Public Sub ProImproveTurnsTrackedChangesIntoCommentsAndRefusesWhatIsMissing()
        Dim doc = NewDocument("Keep this gone")
        doc.TrackRevisions = True
        ' Characters 9 to 14 are " gone"; with tracking on, both this deletion and the insert of
        ' "Added " become revisions.
        doc.Range(9, 14).Delete()
        doc.Range(0, 0).InsertBefore("Added ")
        Dim msgs As New List(Of String)
        Harness.OnDialog = Sub(frm)
                               Dim f = DirectCast(frm, frmProImprove)
                               f.RadioButton2.Checked = True
                               ' Index -1 selects nothing, 0 gives There_is_no_comment_text, and 5
                               ' completes; then RepairSelective with no selection is refused.
                               For Each i In {-1, 0, 5}
                                   f.ComboBox_DF.SelectedIndex = i
                                   f.OK_Button.PerformClick()
                                   msgs.Add(f.MsgText.Text)
                               Next
                               f.RepairSelective.Checked = True
                               f.OK_Button.PerformClick()
                               msgs.Add(f.MsgText.Text)
                           End Sub
        Call New Ribbon1().ProImprove_Click(Nothing)
        Assert.Equal({You_did_not_select_any_item_to_be_repaired, There_is_no_comment_text, Complete_Professional_Improve, Document_has_no_selection}, msgs.ToArray())
        ' Only one comment results, for the deletion, starting with ProRevision_Deleted, the
        ' deleted word and an opening parenthesis.
        Assert.Equal(1, doc.Comments.Count)
        Assert.StartsWith(ProRevision_Deleted & " gone (", doc.Comments(1).Range.Text)
    End Sub
End Class
