''' <summary>Documents: alt text, statistics, editor preferences, list builder.</summary>
Public Class AltTextCountsPreferencesListTests
    ''' <summary>
    ''' Each test instance gets its own GUID-named temporary folder for the picture files it writes,
    ''' since xUnit creates a new instance per test.
    ''' </summary>
    Private ReadOnly dir As String = IO.Path.Combine(IO.Path.GetTempPath(), "alttext-" & Guid.NewGuid().ToString("N"))

    Public Sub New()
        IO.Directory.CreateDirectory(dir)
        Harness.Start()
        ' Set after Harness.Start so every test begins with this shared field False.
        Ribbon1.FirstTimeRibbonClick = False
    End Sub

    ''' <summary>A document with a hyperlink, two pictures (the second titled "Kept") and a table.</summary>
    Private Function ObjectsDocument() As Word.Document
        Dim doc = NewDocument("Intro", "End")
        doc.Fields.Add(doc.Range(0, 0), Wd.WdFieldType.wdFieldHyperlink, """http://example.com/""")
        ' Both pictures go in at position 0, so the second, titled "Kept", ends up first in the
        ' document as InlineShapes(1).
        doc.InlineShapes.AddPicture(Harness.Png(dir, Guid.NewGuid().ToString("N"), 8, 8), Range:=doc.Range(0, 0))
        doc.InlineShapes.AddPicture(Harness.Png(dir, Guid.NewGuid().ToString("N"), 8, 8), Range:=doc.Range(0, 0)).Title = "Kept"
        ' The table goes before the final paragraph mark, at End - 1.
        doc.Tables.Add(doc.Range(doc.Content.End - 1, doc.Content.End - 1), 1, 2)
        Return doc
    End Function

    Private Function OpenAccessibility() As frmAccessibility
        ' Call is needed to invoke a method on a New expression; the click shows the form that
        ' OpenForm returns.
        Call New Ribbon1().Accessibility_Click(Nothing)
        Return OpenForm(Of frmAccessibility)()
    End Function

    <Fact>
    Public Sub AltTextGeneratedForCheckedKindsKeepingExistingUnlessReplaced()
        Dim doc = ObjectsDocument()
        Dim f = OpenAccessibility()
        Try
            ' Item 0 is select-all and indices 0 to 8 are checked by default, so every kind is
            ' processed.
            Assert.Equal(SelectAllStr, f.ObjListBox1.Items(0))
            Assert.Equal(Enumerable.Range(0, 9).ToArray(), f.ObjListBox1.CheckedIndices.Cast(Of Integer)().ToArray())
            ' With ReplaceExisting off, "Kept" keeps its title and gets no description, and the
            ' untitled picture is numbered by its position as Picture 2; the table gets Table 1
            ' and the hyperlink's screen tip becomes its address.
            f.OK_Button.PerformClick()
            Dim pics = doc.InlineShapes.Cast(Of Word.InlineShape)().ToList()
            Assert.Equal({"Kept", PictureStr & " 2"}, pics.Select(Function(p) p.Title).ToArray())
            Assert.Equal("", pics(0).AlternativeText)
            Assert.Equal(Table_Str & " 1", doc.Tables(1).Title)
            Assert.Equal("http://example.com/", doc.Content.Hyperlinks(1).ScreenTip)
            Assert.Equal(MsgDone, f.MsgText.Text)
            ' Now "Kept" is overwritten with its positional name, Picture 1.
            f.ReplaceExisting.Checked = True
            f.OK_Button.PerformClick()
            Assert.Equal(PictureStr & " 1", doc.InlineShapes(1).Title)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub AltTextUncheckedKindLeftAndEmptySelectionRefused()
        Dim doc = ObjectsDocument()
        Dim f = OpenAccessibility()
        Try
            ' Per the assertions below, unchecking index 5 leaves the table untitled while the
            ' pictures are still named.
            f.ObjListBox1.SetItemChecked(5, False)
            ' Selective mode with nothing selected is refused before any object changes.
            f.DocSelective.Checked = True
            f.OK_Button.PerformClick()
            Assert.Equal(ErrMsgNoSelection, f.MsgText.Text)
            Assert.Equal("", doc.InlineShapes(2).Title)
            f.DocAll.Checked = True
            f.OK_Button.PerformClick()
            Assert.Equal("", doc.Tables(1).Title)
            Assert.Equal(PictureStr & " 2", doc.InlineShapes(2).Title)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ReviewShowsAppliesAndStepsBack()
        Dim doc = ObjectsDocument()
        Dim f = OpenAccessibility()
        Try
            ' Review starts at the first object in document order, the "Kept" picture, with its
            ' title preloaded.
            f.ReviewAndEdit.Checked = True
            f.Begin.PerformClick()
            Assert.Equal("Kept", f.TextBox_Title.Text)
            f.TextBox_Title.Text = "Logo" : f.TextBox_Description.Text = "Company logo"
            ' Apply writes both boxes to the current object, then clears them for the next; Back
            ' returns and shows what was applied.
            f.Button_Apply.PerformClick()
            Assert.Equal({"Logo", "Company logo"}, {doc.InlineShapes(1).Title, doc.InlineShapes(1).AlternativeText})
            Assert.Equal("", f.TextBox_Title.Text)
            f.Button_Back.PerformClick()
            Assert.Equal("Logo", f.TextBox_Title.Text)
            ' Four Next clicks from the first object reach the end: the done message shows and
            ' Apply is disabled.
            For i = 1 To 4
                f.Button_Next.PerformClick()
            Next
            Assert.Equal(MsgDone, f.MsgText.Text)
            Assert.False(f.Button_Apply.Enabled)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub CountsShowStatisticsOfActiveDocument()
        Dim doc = NewDocument("One two three.", "Four five", "")
        doc.Paragraphs(1).Style = "Heading 1"
        doc.Comments.Add(doc.Range(0, 3), "note")
        doc.Bookmarks.Add("here", doc.Range(0, 3))
        doc.InlineShapes.AddPicture(Harness.Png(dir, Guid.NewGuid().ToString("N"), 8, 8), Range:=doc.Range(0, 0))
        Dim e = doc.Paragraphs(1).Range.End - 1, s = doc.Paragraphs(2).Range.Start
        ' The page break at e shifts paragraph 2 one character right, so s + 1 is the start of
        ' "Four" and the section break does not split that word.
        doc.Range(e, e).InsertBreak(Wd.WdBreakType.wdPageBreak) : doc.Range(s + 1, s + 1).InsertBreak(Wd.WdBreakType.wdSectionBreakNextPage)
        ' Two-word cells: Word counts each cell as a paragraph, and no page or section break as a character.
        Dim tbl = doc.Tables.Add(doc.Range(doc.Content.End - 1, doc.Content.End - 1), 2, 3)
        ' Each cell gets two words, such as "Cell 12": six characters without the space, seven
        ' with it.
        For Each c As Word.Cell In tbl.Range.Cells
            c.Range.Text = "Cell " & c.RowIndex & c.ColumnIndex
        Next
        Dim seen As New Dictionary(Of String, String)
        ' The hook gets the counts form when it is shown and records each count box's text by
        ' control name.
        OnDialog = Sub(frm)
                       Dim c = DirectCast(frm, frmCounts)
                       For Each t In {c.ctWord, c.ctChrNo, c.ctChrYes, c.ctPara, c.ctComment, c.ctBookmark, c.ctPic, c.ctTable, c.ctStyle}
                           seen(t.Name) = t.Text
                       Next
                       seen("styles") = String.Join(",", c.ListBox1.Items.Cast(Of String))
                   End Sub
        Call New Ribbon1().Counts_Click(Nothing)
        ' Words 3 + 2 + 6×2 = 17; characters without spaces 12 + 8 + 6×6 = 56, with spaces 14 + 9
        ' + 6×7 = 65; paragraphs 2 + 6 cells = 8, with the empty last one not counted.
        Assert.Equal({"17", "56", "65", "8", "1", "1", "1", "1", "2"}, {seen("ctWord"), seen("ctChrNo"), seen("ctChrYes"), seen("ctPara"), seen("ctComment"), seen("ctBookmark"), seen("ctPic"), seen("ctTable"), seen("ctStyle")})
        Assert.Equal("Heading 1,Normal", seen("styles"))
    End Sub

    <Fact>
    Public Sub EditorPreferencesSavedAndReadBack()
        NewDocument()
        ThisAddIn.ALVOVOMasters = dir
        ' The list shows English culture names, while the file stores locale 1033 as a number.
        Dim english = Globalization.CultureInfo.GetCultureInfo(1033).EnglishName
        OnDialog = Sub(frm)
                       Dim p = DirectCast(frm, frmEditorPref)
                       p.CheckBox_Bold.Checked = True
                       p.List_Languages.SetItemChecked(p.List_Languages.Items.IndexOf(english), True)
                       p.OK_Button.PerformClick()
                   End Sub
        Call New Ribbon1().EditorPref_Click(Nothing)
        ' The file holds the bold flag's name, then "|", then the checked locale ID; its path is
        ' dir and ProEditorFile joined as written.
        Assert.Equal("Bold|1033", IO.File.ReadAllText(dir & ThisAddIn.ProEditorFile))
        Dim state = ""
        ' The second open must rebuild the form from that file: Bold on, Italic off, and English
        ' the only language checked.
        OnDialog = Sub(frm)
                       Dim p = DirectCast(frm, frmEditorPref)
                       state = p.CheckBox_Bold.Checked & "," & p.CheckBox_Italic.Checked & "," & String.Join(",", p.List_Languages.CheckedItems.Cast(Of String))
                   End Sub
        Call New Ribbon1().EditorPref_Click(Nothing)
        Assert.Equal("True,False," & english, state)
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub ListBuilderMarksAndListsParagraphsOfChosenStyles()
        Dim doc = NewDocument("Alpha", "body one", "Beta", "body two", "")
        doc.Paragraphs(1).Style = "Heading 1" : doc.Paragraphs(3).Style = "Heading 1"
        ' Paragraph 1 starts yellow, so the test shows that Apply replaces an existing highlight.
        doc.Paragraphs(1).Range.HighlightColorIndex = Wd.WdColorIndex.wdYellow
        Dim e = doc.Content.End - 1
        ' Next inserts the list at this caret, just before the final paragraph mark.
        Harness.Word.Selection.SetRange(e, e)
        Call New Ribbon1().NewList_Click(Nothing)
        Dim f = OpenForm(Of frmNewList)()
        ' With no style listed, Apply is refused and nothing is marked.
        f.Button_Apply.PerformClick()
        Assert.Equal("Add a paragraph style to the list first.", Messages.Single())
        f.TextBox_Style.Text = "Heading 1"
        f.Button_AddToList.PerformClick()
        ' Paragraphs of a listed style get colour index 4, and body text gets 0.
        f.Button_Apply.PerformClick()
        Assert.Equal({4, 0, 4}, {doc.Paragraphs(1).Range.HighlightColorIndex, doc.Paragraphs(2).Range.HighlightColorIndex, doc.Paragraphs(3).Range.HighlightColorIndex})
        ' Next copies the marked texts with their style to the caret, so paragraphs 5 and 6 are
        ' "Alpha" and "Beta", followed by the empty last one.
        f.Button_Next.PerformClick()
        Assert.Equal({"Alpha", "Beta", ""}, doc.Paragraphs.Cast(Of Word.Paragraph).Skip(4).Select(Function(p) p.Range.Text.TrimEnd(ChrW(13))).ToArray())
        Assert.Equal("Heading 1", CType(doc.Paragraphs(6).Style, Word.Style).NameLocal)
        ' After close, with a Normal entry selected, headings 1 and 3 carry index 7, the wdYellow
        ' value, and copies 5 and 6 carry none.
        f.ListBox1.Items.Add("Normal") : f.ListBox1.SelectedIndex = 1
        f.Close()
        Assert.Equal({7, 0, 7, 0}, {1, 3, 5, 6}.Select(Function(i) doc.Paragraphs(i).Range.HighlightColorIndex))
    End Sub

    <Fact>
    Public Sub ListBuilderBackClearsTheMarking()
        Dim doc = NewDocument("Alpha", "body one")
        doc.Paragraphs(1).Style = "Heading 1"
        Call New Ribbon1().NewList_Click(Nothing)
        Dim f = OpenForm(Of frmNewList)()
        f.TextBox_Style.Text = "Heading 1"
        f.Button_AddToList.PerformClick()
        f.Button_Apply.PerformClick()
        ' Back after Apply resets the highlight of both paragraphs to 0.
        f.Button_Back.PerformClick()
        Assert.Equal({0, 0}, {doc.Paragraphs(1).Range.HighlightColorIndex, doc.Paragraphs(2).Range.HighlightColorIndex})
        f.Close()
    End Sub
End Class
