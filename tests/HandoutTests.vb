''' <summary>The Word handout from a deck, its settings, and the deck's topic markers.</summary>
Public Class HandoutTests
    Public Sub New()
        Harness.Start() ' before any test method touches wrdDocs, whose fields take Word from the loaded add-in
    End Sub

    ''' <summary>Behind the licence step, with the working folder a user answers (the install step writes the rest); a saved deck of three slides with notes,
    ''' a Topic and 5 minutes on slide 1 and slide 2 skipped. Slide 3 has no title when blank.</summary>
    Private Function Prepare(ByVal name As String, Optional ByVal blank3 As Boolean = False) As String
        Harness.NewDocument()
        Ribbon1.FirstTimeRibbonClick = False
        Registry.SetValue("HKEY_CURRENT_USER\Software\CyvoZa", "zPath", IO.Path.GetTempPath())
        Assert.True(Harness.AddIn.LoadVariables())
        wrdDocs.DemoMode = False
        Dim app As New PowerPoint.Application
        Dim p = app.Presentations.Add()
        For i = 1 To 3
            Dim s = p.Slides.Add(i, If(blank3 And i = 3, PowerPoint.PpSlideLayout.ppLayoutBlank, PowerPoint.PpSlideLayout.ppLayoutText))
            If s.Shapes.HasTitle Then s.Shapes.Title.TextFrame.TextRange.Text = "Title " & i
            s.NotesPage.Shapes.Placeholders(2).TextFrame.TextRange.Text = "Notes " & i
        Next
        p.Slides(1).Tags.Add("Topic", "Intro")
        p.Slides(1).Tags.Add("Minutes", "5")
        p.Slides(If(blank3, 3, 2)).Tags.Add("Skip", "Y")
        Dim f = IO.Path.Combine(IO.Path.GetTempPath(), name & ".pptx")
        p.SaveAs(f)
        app.Quit()
        Return f
    End Function

    ''' <summary>The deck opened in a new PowerPoint stand-in, as DocCreate's file-picker branch does.</summary>
    Private Function OpenDeck(ByVal f As String) As PowerPoint.Presentation
        Return New PowerPoint.Application().Presentations.Open(f)
    End Function

    Private Sub Click(ByVal c As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    Private Function Saved(ByVal deck As String) As Wd.Document
        Dim f = ThisAddIn.uPrefSaveFile & IO.Path.GetFileNameWithoutExtension(deck) & ".docx"
        Assert.True(IO.File.Exists(f))
        Return New Wd.Application().Documents.Open(f)
    End Function

    ''' <summary>A handout built through the ribbon from a new deck, with the form set up by setup; the saved file read back.</summary>
    Private Function Build(ByVal name As String, ByVal setup As Action(Of frmDocCreate)) As Wd.Document
        Dim deck = Prepare(name)
        FileAnswers.Enqueue({deck})
        Call New Ribbon1().DocCreate_Click(Nothing)
        Dim f = OpenForm(Of frmDocCreate)()
        setup(f)
        f.Button_Continue_Settings.PerformClick()
        Assert.Empty(Harness.Messages)
        Return Saved(deck)
    End Function

    ''' <summary>Default layout # 1 in portrait: the cover carries slide 1's picture (only when its box is ticked), the logo and
    ''' the title; each slide its notes below and a writing block.</summary>
    <Fact>
    Public Sub RibbonBuildsHandoutWithCoverSlidesAndNotesInOrder()
        Dim d = Build("HandoutDeck", Sub(f) f.TextBox_Doc_Title.Text = "My Handout")
        Dim ppt = PowerPoint.Application.Running.ActivePresentation
        Dim text = d.Content.Text
        Dim order = {"My Handout", "Intro", "Slide 1 Title 1", "Notes 1", "Slide 3 Title 3", "Notes 3"}.Select(Function(s) text.IndexOf(s)).ToArray()
        Assert.DoesNotContain(-1, order)
        Assert.Equal(order.OrderBy(Function(i) i), order)
        Assert.DoesNotContain("Notes 2", text)
        Assert.Equal("Title", d.Paragraphs(3).Style.NameLocal)
        Assert.Equal(4, d.InlineShapes.Count)
        Assert.Equal(16 / 9, d.InlineShapes(1).Width / d.InlineShapes(1).Height, 2) ' the cover's picture of the 16:9 slide 1
        Assert.Equal(200 / 60, d.InlineShapes(2).Width / d.InlineShapes(2).Height, 2) ' the 200x60 logo
        Assert.Equal(2, d.Tables.Count)
        Assert.True(d.Tables.Cast(Of Wd.Table)().All(Function(t) t.Range.Text.Trim(ChrW(13), ChrW(7)) = "" And t.Range.Start > text.IndexOf("Notes 1")))
        Assert.DoesNotContain(My.Resources.Doc_PresenterTime, text)
        Assert.True(d.Bookmarks.Exists("Slide3") And Not d.Bookmarks.Exists("Slide2"))
        Assert.Equal(2, d.Sections.Count)
        Assert.NotEqual(Wd.WdLineStyle.wdLineStyleNone, d.Sections(2).Borders(Wd.WdBorderType.wdBorderTop).LineStyle)
        Assert.Equal("1", ppt.Slides(1).Tags("pNbr"))
        Assert.EndsWith("HandoutDeck.docx", ppt.Slides(1).Tags("pAth1"))
        d = Build("NoCopyDeck", Sub(f) f.ChkBoxCoverPage.Checked = False)
        Assert.Equal("Title", d.Paragraphs(2).Style.NameLocal)
        Assert.Equal(3, d.InlineShapes.Count)
        Assert.Equal(200 / 60, d.InlineShapes(1).Width / d.InlineShapes(1).Height, 2)
        Assert.Equal(2, d.Sections.Count)
    End Sub

    ''' <summary>Slides 1 and 3 share a page in the two- and four-slide layouts.</summary>
    <Fact>
    Public Sub LayoutsPlaceNotesWritingBlocksAndPresenterTimeAsTheyOffer()
        ' # 8 (notes right, a writing block below each slide); slide 3 selectively # 4 (slides only) on a page of its own.
        Dim d = Build("BesideDeck", Sub(f)
                                        f.TextBox_DefaultLayout.Text = "8" : f.Button_Change_Default.PerformClick()
                                        f.Button_Lay_Selective.Checked = True
                                        f.TextBox_Selective_Slides.Text = "3" : f.TextBox_SelectiveLayout.Text = "4" : f.Button_Add_Selective.PerformClick()
                                    End Sub)
        Assert.Equal(2, d.Tables.Count)
        Assert.Equal(1, d.Tables(1).Cell(1, 1).Range.InlineShapes.Count)
        Assert.Equal("Notes 1", d.Tables(1).Cell(1, 2).Range.Text.Trim(ChrW(13), ChrW(7)))
        Assert.Equal("", d.Tables(2).Range.Text.Trim(ChrW(13), ChrW(7)))
        Dim text = d.Content.Text
        Assert.Contains(ChrW(12) & "Slide 3 Title 3", text.Replace(ChrW(1), "").Replace(vbCr, ""))
        Assert.DoesNotContain("Notes 3", text)
        ' # 14 (four slides side by side, one writing block for the page) with the presenter's minutes.
        d = Build("GridDeck", Sub(f)
                                  f.TextBox_DefaultLayout.Text = "14" : f.Button_Change_Default.PerformClick()
                                  f.ChkBoxTime.Checked = True
                              End Sub)
        Assert.Equal(2, d.Tables.Count)
        Assert.Equal("Slide 1 Title 1" & vbCr & My.Resources.Doc_PresenterTime & " 5", d.Tables(1).Cell(1, 1).Range.Text.Trim(ChrW(1), ChrW(13), ChrW(7)))
        Assert.Equal("Slide 3 Title 3", d.Tables(1).Cell(1, 2).Range.Text.Trim(ChrW(1), ChrW(13), ChrW(7)))
        ' # 1 in landscape, writing space hidden: notes on the opposite page, no writing blocks, captions kept.
        d = Build("NoWritingDeck", Sub(f)
                                       f.Button_Orientation_Landscape.Checked = True
                                       f.ChkBoxHideCapture.Checked = True
                                   End Sub)
        Assert.Equal(0, d.Tables.Count)
        Assert.Contains("Slide 1 Title 1" & ChrW(12) & vbCr & "Slide 1 Title 1" & vbCr & "Notes 1", d.Content.Text)
    End Sub

    <Fact>
    Public Sub SettingsSavedByContinueAreReadBackInTheirRows()
        Dim deck = Prepare("SettingsDeck")
        OpenDeck(deck)
        Dim f As New frmDocCreate
        f.Show()
        Assert.Equal(15, f.ListBox1.Items.Count)
        Assert.StartsWith(My.Resources.Doc_LayoutDefault, f.ListBox1.Items(5))
        f.ChkBoxCoverPage.Checked = False
        f.ChkBoxProducer.Checked = True
        f.Button_Lay_Selective.Checked = True
        For Each entry In {"1", "3"}
            f.TextBox_Selective_Slides.Text = entry
            f.TextBox_SelectiveLayout.Text = "4"
            f.Button_Add_Selective.PerformClick()
        Next
        f.ListBox1.SelectedIndex = 15
        f.Button_Remove_Selective.PerformClick()
        f.Button_Continue_Settings.PerformClick()
        Assert.False(wrdDocs.CoverPage)
        Assert.True(wrdDocs.ProducerOnlyNotes)
        Dim ppt = PowerPoint.Application.Running.ActivePresentation
        Assert.Equal("00-1SVPP1NB1WB", ppt.Slides(1).Tags("gPGLayout"))
        Assert.Equal("03-2SVPP", ppt.Slides(3).Tags("gPGLayout"))
        Dim reopened As New frmDocCreate
        reopened.Show()
        Assert.Equal(16, reopened.ListBox1.Items.Count)
        Assert.Equal(My.Resources.Doc_CP_Slide & " " & My.Resources.cMsg_No, reopened.ListBox1.Items(2))
        Assert.Equal(My.Resources.Doc_ProducerOnly & " " & My.Resources.cMsg_Yes, reopened.ListBox1.Items(14))
        Assert.StartsWith(My.Resources.Doc_LayoutSelective & " 3 ", reopened.ListBox1.Items(15))
        reopened.ChkBoxProducer.Checked = False
        reopened.Button_Continue_Settings.PerformClick()
        Assert.False(wrdDocs.ProducerOnlyNotes)
    End Sub

    ''' <summary>A layout number past the list's 18, left in its box while switching between default and selective layouts.</summary>
    <Fact>
    Public Sub LayoutSwitchLeavesANumberPastTheListUnselected()
        OpenDeck(Prepare("SwitchDeck"))
        Dim f As New frmDocCreate
        f.Show()
        f.TextBox_DefaultLayout.Text = "19"
        f.Button_Lay_Selective.Checked = True
        f.TextBox_SelectiveLayout.Text = "20"
        f.Button_Lay_Default.Checked = True
        f.Button_Lay_Selective.Checked = True
        Assert.Equal(0, f.ListBox2.SelectedIndex)
        f.Close()
    End Sub

    <Fact>
    Public Sub TagEditsAreSavedAndListedByViewTags()
        Dim deck = Prepare("TagsDeck", blank3:=True)
        OpenDeck(deck).Slides(1).Tags.Add("selledorDocTopics", "1")
        Harness.OnDialog = Sub(frm)
                               Dim t = CType(frm, frmTags)
                               Dim last = CStr(t.ListBox1.Items(t.ListBox1.Items.Count - 1)) ' the untitled skipped slide's own row
                               Assert.True(last.Contains(My.Resources.Tags_DoNotExtract) And last.Contains("<" & My.Resources.cMsg_Slide & " 3>"))
                               t.ListBox1.SelectedIndex = t.ListBox1.Items.Count - 1 ' selecting that row shows slide 3
                               Assert.Equal(3, PowerPoint.Application.Running.ActiveWindow.View.Slide.SlideNumber)
                               t.ListBox1.SelectedIndex = 2
                               t.TopicName.Text = "Middle"
                               Click(t.AddTopic)
                               Click(t.SaveChanges)
                           End Sub
        Call New frmTags().ShowDialog()
        Dim ppt = PowerPoint.Application.Running.ActivePresentation
        Assert.Equal("Intro", ppt.Slides(1).Tags("Topic"))
        Assert.Equal("Middle", ppt.Slides(2).Tags("Topic"))
        Assert.Equal("Y", ppt.Slides(3).Tags("Skip"))
        Assert.Equal("1", ppt.Slides(1).Tags("selledorDocTopics"))
        Call New Ribbon1().ViewTags_Click(Nothing)
        Dim items = OpenForm(Of frmViewTags)().ListBox1.Items.Cast(Of String)().ToList()
        Assert.Contains("      Topic = Middle", items)
        Assert.Equal("      Skip = Y", items.Last())
    End Sub

    ''' <summary>Without a deck the dialog shows why and Word comes back; a save that fails leaves the deck's file as it was.</summary>
    <Fact>
    Public Sub TagsDialogWithoutDeckOrFailedSaveKeepsWordAndSavedTags()
        Dim deck = Prepare("KeptTagsDeck", blank3:=True)
        Dim idle As New PowerPoint.Application ' running, no presentation
        Harness.OnDialog = Sub(frm) Assert.Equal(Color.Red, CType(frm, frmTags).MsgText.ForeColor)
        Call New frmTags().ShowDialog()
        Assert.Equal(Wd.WdWindowState.wdWindowStateMaximize, Harness.Word.ActiveDocument.ActiveWindow.WindowState)
        Dim ppt = OpenDeck(deck)
        ppt.Slides(1).Tags.Add("selledorDocTopics", "1")
        Harness.OnDialog = Sub(frm)
                               ppt.Slides(2).Delete() ' meanwhile in PowerPoint
                               Click(CType(frm, frmTags).SaveChanges)
                           End Sub
        Call New frmTags().ShowDialog()
        Assert.Single(Harness.Messages, Function(m) m.StartsWith("Err: Tag Load"))
        Dim saved = OpenDeck(deck)
        Assert.Equal(3, saved.Slides.Count)
        Assert.Equal("Intro", saved.Slides(1).Tags("Topic"))
        Assert.Equal("Y", saved.Slides(3).Tags("Skip"))
    End Sub

    <Fact>
    Public Sub WatermarkOnlyInDemoModeAndAudienceNotesOnly()
        Dim deck = Prepare("DemoDeck")
        Dim ppt = OpenDeck(deck)
        ppt.Slides(3).NotesPage.Shapes.Placeholders(2).TextFrame.TextRange.Text = "All [Presenter]Say hello[/Presenter] rest"
        wrdDocs.pptFile = deck : ThisAddIn.sFile = "Base_PPT_Horizontal.docx"
        wrdDocs.extFormatName = ".png" : wrdDocs.strFormat = "png"
        Dim marks = Function() Saved(deck).Sections.Cast(Of Wd.Section)().SelectMany(Function(s) s.Headers(Wd.WdHeaderFooterIndex.wdHeaderFooterPrimary).Shapes.Cast(Of Wd.Shape)()).Count(Function(s) s.TextEffect.Text = "Evaluation Only")
        Assert.True(wrdDocs.PPTDoc_New())
        Assert.Equal(0, marks())
        wrdDocs.DemoMode = True
        wrdDocs.PresenterOnlyNotes = True
        Assert.True(wrdDocs.PPTDoc_New())
        wrdDocs.DemoMode = False
        wrdDocs.PresenterOnlyNotes = False
        Assert.True(marks() > 0)
        Dim text = Saved(deck).Content.Text
        Assert.Contains("Say hello", text)
        Assert.DoesNotContain("rest", text)
        Assert.DoesNotContain("Notes 1", text)
    End Sub
End Class
