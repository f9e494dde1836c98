''' <summary>
''' Drives the script form opened from its ribbon button and checks each start choice: a template
''' document with the chosen slide size, a refusal when no size is chosen, an outline built from a
''' slide deck, opening an existing script, and cancelled or unusable picks. OpenForm gives every
''' test a fresh active document, clears the first-click flag and sets ThisAddIn.zPfMstr before the
''' ribbon click, then takes the form from the harness. File pickers are fed through FileAnswers,
''' which must be filled before Start is clicked; results are read from the active document, the
''' form's message and Harness.Messages.
''' </summary>
Public Class ScriptTests
    ''' <summary>Opens frmScriptPPT from its ribbon button (behind the first-click licence step) with a document active.</summary>
    Private Function OpenForm() As frmScriptPPT
        Harness.NewDocument("Existing text")
        Ribbon1.FirstTimeRibbonClick = False
        ThisAddIn.zPfMstr = "\CyvoZa\Scripter\5.0\MASTER\"
        Call New Ribbon1().PPTscript_Click(Nothing)
        Return Harness.OpenForm(Of frmScriptPPT)()
    End Function

    Private Function Outline(ByVal doc As Word.Document) As String()
        ' Each paragraph as its style name, a colon and its text without the paragraph mark, such
        ' as Br_SparkPostIt:Title 1.
        Return doc.Paragraphs.Cast(Of Word.Paragraph)().Select(Function(p) CType(p.Range.Style, Word.Style).NameLocal & ":" & p.Range.Text.TrimEnd(vbCr)).ToArray()
    End Function

    <Fact>
    Public Sub NewFromWordOpensTemplateDocumentWithChosenSlideSize()
        Dim f = OpenForm()
        f.Radio_Widescreen.Checked = True
        f.Button_Start.PerformClick()
        Dim doc = Harness.Word.ActiveDocument
        Assert.EndsWith(ThisAddIn.ProductTemplate, CType(doc.AttachedTemplate, Word.Template).FullName)
        Assert.Equal("True", doc.Variables("SlideWide").Value)
        Assert.Equal("Br_SparkPostIt", doc.Styles("Br_SparkPostIt").NameLocal)
        Assert.False(f.Visible)
    End Sub

    <Fact>
    Public Sub NoSlideSizeShowsTheFormsMessageAndStaysOpen()
        Dim f = OpenForm()
        ' With Standard unchecked no slide size is chosen, so Start must refuse and create no
        ' document.
        f.Radio_Standard.Checked = False
        Dim before = Harness.Word.Documents.Count
        f.Button_Start.PerformClick()
        Assert.Equal(My.Resources.frmScriptPPT_SlideSize, f.MsgText.Text)
        Assert.True(f.Visible)
        Assert.Equal(before, Harness.Word.Documents.Count)
        f.Close()
    End Sub

    <Fact>
    Public Sub FromPPTBuildsOutlineOfEverySlideInScriptStyles()
        Dim app As New PowerPoint.Application
        Dim deck = app.Presentations.Add()
        For i = 1 To 3
            ' Slide 1 uses the title layout, the others the text layout; each gets a title and a
            ' two-paragraph body in its second placeholder.
            Dim s = deck.Slides.Add(i, If(i = 1, PowerPoint.PpSlideLayout.ppLayoutTitle, PowerPoint.PpSlideLayout.ppLayoutText))
            s.Shapes.Title.TextFrame.TextRange.Text = "Title " & i
            s.Shapes.Placeholders(2).TextFrame.TextRange.Text = "Text " & i & "a" & vbCr & "Text " & i & "b"
        Next
        deck.Slides(2).NotesPage.Shapes.Placeholders(2).TextFrame.TextRange.Text = "Say this"
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "script_deck.pptx")
        deck.SaveAs(file)
        ' PowerPoint quits so the saved file can be opened for editing below.
        app.Quit()
        ' Some tools give every text box of a slide, the title too, one name.
        Using pd = DocumentFormat.OpenXml.Packaging.PresentationDocument.Open(file, True)
            For Each sp In pd.PresentationPart.SlideParts
                For Each nv In sp.Slide.Descendants(Of DocumentFormat.OpenXml.Presentation.NonVisualDrawingProperties)()
                    ' With every shape named Text, the outline below cannot rest on shape names.
                    nv.Name = "Text"
                Next
            Next
        End Using
        Dim f = OpenForm()
        FileAnswers.Enqueue({file})
        f.Radio_NewFromPPT.Checked = True
        f.Button_Start.PerformClick()
        Dim doc = Harness.Word.ActiveDocument
        Assert.EndsWith(ThisAddIn.ProductTemplate, CType(doc.AttachedTemplate, Word.Template).FullName)
        ' Each slide gives its title, then its body lines, then any notes; only slide 2 has notes,
        ' so one notes line follows Text 2b.
        Assert.Equal({"Br_SparkPostIt:Title 1", "Br_SparkSlideText:Text 1a", "Br_SparkSlideText:Text 1b",
                      "Br_SparkPostIt:Title 2", "Br_SparkSlideText:Text 2a", "Br_SparkSlideText:Text 2b",
                      "Br_SparkExhibitNarratorNotes:Say this",
                      "Br_SparkPostIt:Title 3", "Br_SparkSlideText:Text 3a", "Br_SparkSlideText:Text 3b"}, Outline(doc))
        Assert.Equal(3, DocCreate.sldCnt)
        Assert.Empty(Harness.Messages)
    End Sub

    <Fact>
    Public Sub EditExistingOpensThePickedScript()
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "script_existing.docx")
        Harness.NewDocument("My script").SaveAs2(file)
        ' Closed so the script is opened from the file rather than found already open.
        Harness.Word.ActiveDocument.Close()
        Dim f = OpenForm()
        FileAnswers.Enqueue({file})
        f.Radio_EditExisting.Checked = True
        f.Button_Start.PerformClick()
        Assert.Equal(IO.Path.GetFullPath(file), Harness.Word.ActiveDocument.FullName)
        Assert.Equal("My script" & vbCr, Harness.Word.ActiveDocument.Content.Text)
    End Sub

    <Fact>
    Public Sub CancelledPickersAndAFileThatIsNoDeckLeaveNoNewDocument()
        For Each choice In {"NewFromPPT", "EditExisting", "picture"}
            Dim f = OpenForm()
            Dim active = Harness.Word.ActiveDocument
            ' An empty answer stands for a cancelled picker; the picture case feeds a PNG where a
            ' deck is expected.
            FileAnswers.Enqueue(If(choice = "picture", {Harness.Png(IO.Path.GetTempPath(), "script_picture", 20, 20)}, New String() {}))
            ' The picture case goes through NewFromPPT, so it fails in opening the deck.
            CType(If(choice = "EditExisting", f.Radio_EditExisting, f.Radio_NewFromPPT), RadioButton).Checked = True
            f.Button_Start.PerformClick()
            Assert.Same(active, Harness.Word.ActiveDocument)
            Assert.StartsWith(If(choice = "picture", "Err: OpenPPTfile", My.Resources.cMsg_CanceledFunction), Harness.Messages.Single())
        Next
    End Sub
End Class
