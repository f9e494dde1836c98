''' <summary>
''' Exercises the scripting task pane on script documents made from the master template. Open resets
''' the Harness state, creates the document and runs the ribbon's pane callback. It then finds the
''' pane tied to that document's window and, if the pane has no handle yet, hosts it on a shown form
''' so its controls respond. Each test selects paragraphs with Sel, and presses buttons with
''' PerformClick or picture boxes with Click. It then checks paragraph styles and text, the pane's
''' MsgText and colour, or the decks that Go Final writes.
''' </summary>
Public Class PaneTests
    Private Const Tpl As String = "/CyvoZa/Scripter/5.0/MASTER/Scripter5.dotx"

    ''' <summary>The pane as the ribbon shows it (behind the licence step), loaded, on a new script made from the template.</summary>
    Private Shared Function Open(ByRef doc As Word.Document, ParamArray paras() As String) As ScriptingPane
        ' Called only to clear Messages, the answer queues and OnDialog. Its blank document is not
        ' used afterwards.
        Harness.NewDocument()
        Dim d = Harness.Word.Documents.Add(Tpl)
        doc = d
        doc.Content.Text = String.Join(vbCr, paras)
        Ribbon1.FirstTimeRibbonClick = False
        Call New Ribbon1().ScriptingPane_Click(Nothing)
        ' Matches the pane by window. Single() fails unless exactly one pane belongs to the new
        ' document's window.
        Dim pane = CType(Harness.AddIn.CustomTaskPanes.Single(Function(p) p.Window Is d.ActiveWindow).Control, ScriptingPane)
        ' Button.PerformClick does nothing unless the button can be selected, which needs it
        ' visible. A pane with no handle yet is therefore hosted on a plain form.
        If Not pane.Created Then
            Dim f As New Form
            f.Controls.Add(pane)
            f.Show()
        End If
        Return pane
    End Function

    Private Shared Sub Sel(ByVal doc As Word.Document, ByVal first As Integer, Optional ByVal last As Integer = 0)
        ' Paragraphs are 1-based. A last of 0 means just the first paragraph, and the range runs
        ' through the final paragraph mark.
        doc.Range(doc.Paragraphs(first).Range.Start, doc.Paragraphs(If(last = 0, first, last)).Range.End).Select()
    End Sub

    Private Shared Sub Click(ByVal c As Control)
        ' Picture boxes have no PerformClick, so the protected OnClick is invoked by reflection to
        ' raise Click.
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    Private Shared Function StyleOf(ByVal doc As Word.Document, ByVal i As Integer) As String
        Return CType(doc.Paragraphs(i).Style, Word.Style).NameLocal
    End Function

    Private Shared Function Text(ByVal doc As Word.Document, ByVal i As Integer) As String
        ' Drops the trailing paragraph mark, character 13.
        Return doc.Paragraphs(i).Range.Text.TrimEnd(ChrW(13))
    End Function

    <Fact>
    Public Sub GoFinalCreatesDeckFromScriptAndUpdateBringsChangesIntoIt()
        Dim doc As Word.Document = Nothing
        Dim pane = Open(doc, "Intro", "Welcome everyone", "Say hello to all", "Basics", "Agenda", "Producer cue", "Wrap-up")
        Sel(doc, 1) : pane.Button_MarkTitle.PerformClick()
        Sel(doc, 3) : pane.Button_Presenter.PerformClick()
        Sel(doc, 4) : pane.Button_MarkTopic.PerformClick()
        Sel(doc, 5) : pane.Button_MarkTitle.PerformClick()
        Sel(doc, 6) : pane.Button_Producer.PerformClick()
        ' Paragraph 2 was not marked and stays Normal. It becomes the first slide's body text
        ' below.
        Assert.Equal({"Br_SparkPostIt", "Normal", "Br_SparkExhibitNarratorNotes", "Br_SparkExhibitTopicFlat", "Br_SparkPostIt", "NotesProducerKey"},
                     Enumerable.Range(1, 6).Select(Function(i) StyleOf(doc, i)))
        Dim dir = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), "panetest" & Guid.NewGuid().ToString("N"))).FullName
        ' With SlideWide "False", the deck comes out at on-screen size, as the assertion below
        ' checks.
        doc.Variables.Add("SlideWide", "False")
        doc.SaveAs2(IO.Path.Combine(dir, "Talk.docx"))
        Dim blank = IO.Path.Combine(dir, "Base.pptx")
        Call New PowerPoint.Application().Presentations.Add().SaveAs(blank)
        ' Answers the picker Create asks for with a blank base deck. The result is saved as
        ' Talk.pptx beside Talk.docx.
        FileAnswers.Enqueue({blank})
        Sel(doc, 1, 7)
        pane.Radio_CreatePPT.Checked = True
        pane.Button_GoFinal.PerformClick()
        Dim deck = IO.Path.Combine(dir, "Talk.pptx")
        Dim p = New PowerPoint.Application().Presentations.Open(deck)
        ' Two marked titles make two slides. The topic "Basics" goes into the Topic tag of the
        ' slide whose title follows it. Presenter and producer notes are wrapped in bracket tags.
        Assert.Equal(2, p.Slides.Count)
        Assert.Equal(PowerPoint.PpSlideSizeType.ppSlideSizeOnScreen, p.PageSetup.SlideSize)
        Assert.Equal("Intro", p.Slides(1).Shapes.Title.TextFrame.TextRange.Text)
        Assert.Equal("Welcome everyone", p.Slides(1).Shapes.Placeholders(2).TextFrame.TextRange.Text)
        Assert.Equal("[Presenter]Say hello to all[/Presenter]", p.Slides(1).NotesPage.Shapes.Placeholders(2).TextFrame.TextRange.Text)
        Assert.Equal("Agenda", p.Slides(2).Shapes.Title.TextFrame.TextRange.Text)
        Assert.Equal("Basics", p.Slides(2).Tags("Topic"))
        Assert.Equal("[Producer]Producer cue[/Producer]", p.Slides(2).NotesPage.Shapes.Placeholders(2).TextFrame.TextRange.Text)

        MasterTemplate.SetParaText(doc.Paragraphs(1), "Opening")
        doc.Paragraphs(4).Style = "Normal"
        Sel(doc, 7) : pane.Button_MarkTitle.PerformClick()
        ' Pic_Time adds two minute paragraphs ahead of the selection. Opening moves to 3 and
        ' Agenda moves from 5 to 7.
        Sel(doc, 1) : pane.TextBox_Minutes.Text = "4" : Click(pane.Pic_Time)
        FileAnswers.Enqueue({deck})
        pane.Radio_UpdatePPT.Checked = True
        pane.Button_GoFinal.PerformClick()
        p = New PowerPoint.Application().Presentations.Open(deck)
        Assert.Equal({"Opening", "Agenda", "Wrap-up"}, p.Slides.Cast(Of PowerPoint.Slide).Select(Function(s) s.Shapes.Title.TextFrame.TextRange.Text))
        Assert.Equal("", p.Slides(2).Tags("Topic"))
        ' Only slide 1 got minutes. Removing the topic mark empties the tag on the next update.
        Assert.Equal({"4", ""}, {p.Slides(1).Tags("Minutes"), p.Slides(2).Tags("Minutes")})

        ' Paragraph 7 is now Agenda. Unmarking it drops its slide, and its text joins slide 1's
        ' body.
        doc.Paragraphs(7).Style = "Normal"
        FileAnswers.Enqueue({deck})
        pane.Button_GoFinal.PerformClick()
        p = New PowerPoint.Application().Presentations.Open(deck)
        Assert.Equal({"Opening", "Wrap-up"}, p.Slides.Cast(Of PowerPoint.Slide).Select(Function(s) s.Shapes.Title.TextFrame.TextRange.Text))
        Assert.Equal("Welcome everyone" & vbCr & "Basics" & vbCr & "Agenda", p.Slides(1).Shapes.Placeholders(2).TextFrame.TextRange.Text)
        Assert.Empty(Harness.Messages)
    End Sub

    <Fact>
    Public Sub UpdateTakesTheDeckPickedEachTime()
        Dim doc As Word.Document = Nothing
        Dim pane = Open(doc, "Intro")
        Sel(doc, 1) : pane.Button_MarkTitle.PerformClick()
        Dim dir = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), "panetest" & Guid.NewGuid().ToString("N"))).FullName
        Dim two = IO.Path.Combine(dir, "Two.pptx")
        Call New PowerPoint.Application().Presentations.Add().SaveAs(two)
        ' Deck One stays open in this PowerPoint instance so it appears in the frmFileIsOpen list.
        Dim ppt As New PowerPoint.Application()
        Dim one = ppt.Presentations.Add()
        one.SaveAs(IO.Path.Combine(dir, "One.pptx"))
        ' First the open deck from the list, then "open another file" and the file Two.
        Dim pick = "ListBox1"
        Harness.OnDialog = Sub(frm)
                               Dim picker = DirectCast(frm, frmFileIsOpen)
                               If pick = "ListBox1" Then picker.ListBox1.SelectedIndex = 0 Else picker.RadioButton2.Checked = True
                               picker.OK_Button.PerformClick()
                           End Sub
        pane.Radio_UpdatePPT.Checked = True
        pane.Button_GoFinal.PerformClick()
        Assert.Equal("Intro", one.Slides(1).Shapes.Title.TextFrame.TextRange.Text)
        pick = "RadioButton2"
        FileAnswers.Enqueue({two})
        ' The second update follows the new pick, opens Two into the same instance and updates it.
        ' It does not reuse the first deck.
        pane.Button_GoFinal.PerformClick()
        Assert.Equal("Intro", ppt.Presentations("Two.pptx").Slides(1).Shapes.Title.TextFrame.TextRange.Text)
        ppt.Quit()
    End Sub

    <Fact>
    Public Sub FormattingCuesTimeAndNewSlidesChangeTheScript()
        Dim doc As Word.Document = Nothing
        Dim pane = Open(doc, "Slide A", "Point one", "Point two")
        Sel(doc, 1) : pane.Button_MarkTitle.PerformClick()
        Sel(doc, 2, 3) : Click(pane.Pic_Bullet)
        Assert.Equal("Br_SparkSlideBullet", StyleOf(doc, 3))
        Assert.Equal(Wd.WdListType.wdListBullet, doc.Paragraphs(3).Range.ListFormat.ListType)
        ' The selection still spans paragraphs 2 and 3. Demote takes both to level 2, and the two
        ' promotes bring paragraph 3 back to 1.
        Click(pane.Pic_Demote)
        Assert.Equal(2, doc.Paragraphs(2).Range.ListFormat.ListLevelNumber)
        Click(pane.Pic_Promote) : Click(pane.Pic_Promote)
        Assert.Equal(1, doc.Paragraphs(3).Range.ListFormat.ListLevelNumber)
        Click(pane.Pic_Number)
        Sel(doc, 3) : Click(pane.Pic_Restart)
        Assert.Equal(1, doc.Paragraphs(3).Range.ListFormat.ListValue)
        doc.Paragraphs(2).Range.Select() : doc.Application.Selection.Collapse()
        Click(pane.Pic_Say)
        Click(pane.Pic_Tansition)
        ' Each cue is prefixed at the paragraph start, so Say and then Transition read
        ' "Transition: Say:".
        Assert.Equal("Transition: Say: Point one", Text(doc, 2))
        pane.TextBox_Minutes.Text = "5"
        Click(pane.Pic_Time)
        ' Minutes go in as two paragraphs ahead of the cursor paragraph: the change, then the
        ' running total.
        Assert.Equal({"Slide A", "5", "5", "Transition: Say: Point one"}, Enumerable.Range(1, 4).Select(Function(i) Text(doc, i)))
        Assert.Equal("sp_ShowTotalIncrementalMinutes", StyleOf(doc, 3))
        pane.Button_AddSlide.PerformClick()
        Assert.Equal({"Br_SparkPostIt", "sp_ChgMinutes", "sp_ShowTotalIncrementalMinutes"}, Enumerable.Range(5, 3).Select(Function(i) StyleOf(doc, i)))
        pane.TextBox_Minutes.Text = "3"
        Click(pane.Pic_Time)
        ' The new slide adds 3 minutes to the 5 already counted, so the total paragraph shows 8.
        ' Blue marks success.
        Assert.Equal({"3", "8"}, {Text(doc, 6), Text(doc, 7)})
        Assert.Equal(System.Drawing.Color.Blue, pane.MsgText.ForeColor)
    End Sub

    <Fact>
    Public Sub ButtonsWithoutSelectionOrMarkShowThePaneMessage()
        Dim doc As Word.Document = Nothing
        Dim pane = Open(doc, "Loose text", "More")
        doc.Paragraphs(1).Range.Select() : doc.Application.Selection.Collapse()
        ' A collapsed selection is refused in red and the paragraph keeps its style.
        pane.Button_MarkTitle.PerformClick()
        Assert.Equal(My.Resources.sSelectText, pane.MsgText.Text)
        Assert.Equal(System.Drawing.Color.Red, pane.MsgText.ForeColor)
        Assert.Equal("Normal", StyleOf(doc, 1))
        Sel(doc, 1) : pane.Button_Validate.PerformClick()
        Assert.NotEqual(My.Resources.sNoTocMark, pane.MsgText.Text)
        ' Validate inserts, after the selected paragraph, an empty title-styled paragraph and two
        ' zero minute paragraphs.
        Assert.Equal({"Loose text", "", "0", "0", "More"}, Enumerable.Range(1, 5).Select(Function(i) Text(doc, i)))
        Assert.Equal("Br_SparkPostIt", StyleOf(doc, 2))
        pane.TextBox_Minutes.Text = "x"
        Click(pane.Pic_Time)
        Assert.Equal(My.Resources.sEnterMinutes, pane.MsgText.Text)
        pane.TextBox_Minutes.Text = "4"
        Sel(doc, 1) : Click(pane.Pic_Time)
        ' Valid minutes with paragraph 1 selected give the no-mark message.
        Assert.Equal(My.Resources.sNoTocMark, pane.MsgText.Text)
        pane.Radio_CreatePPT.Checked = False : pane.Radio_UpdatePPT.Checked = False
        pane.Button_GoFinal.PerformClick()
        Assert.Equal(My.Resources.sDoNeedAChoice, pane.MsgText.Text)
    End Sub
End Class
