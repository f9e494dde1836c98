''' <summary>Insert slides as pictures (frmPPT), insert pictures (frmPics), resize pictures (frmResize).</summary>
Public Class InsertAndResizePicturesTests
    ''' <summary>
    ''' Each test instance builds its folder name from a fresh GUID, so decks and PNGs made by
    ''' different tests never share a path.
    ''' </summary>
    Private ReadOnly dir As String = IO.Path.Combine(IO.Path.GetTempPath(), "insertpics-" & Guid.NewGuid().ToString("N"))

    ''' <summary>
    ''' xUnit makes a new instance for each test, so each test gets its own folder and a loaded
    ''' host. Clearing FirstTimeRibbonClick lets the ribbon callbacks below reach their forms. With
    ''' the flag set, RibbonTests shows the click stopping at the first-click wizard instead.
    ''' </summary>
    Public Sub New()
        IO.Directory.CreateDirectory(dir)
        Harness.Start()
        Ribbon1.FirstTimeRibbonClick = False
    End Sub

    ''' <summary>
    ''' Builds a deck with one title-layout slide per entry, saves it as name.pptx in the test
    ''' folder and returns its path. PowerPoint slides are 1-based and the array is 0-based, hence i
    ''' against titles(i - 1).
    ''' </summary>
    Private Function Deck(name As String, ParamArray titles() As String) As String
        Dim p = New PowerPoint.Application().Presentations.Add()
        For i = 1 To titles.Length
            Dim s = p.Slides.Add(i, PowerPoint.PpSlideLayout.ppLayoutTitle)
            ' An empty entry leaves the title placeholder blank, which the insert test expects to
            ' come back titled "No title".
            If titles(i - 1) <> "" Then s.Shapes.Title.TextFrame.TextRange.Text = titles(i - 1)
        Next
        Dim f = IO.Path.Combine(dir, name & ".pptx")
        p.SaveAs(f) : p.Close()
        Return f
    End Function

    ''' <summary>
    ''' Queues the deck, if given, as the next file-picker answer, then runs the insert-slides
    ''' callback and takes the frmPPT it leaves in Application.OpenForms, so the form is modeless.
    ''' It then clicks Button1, which raises the file picker. With Nothing queued, Harness cancels
    ''' the picker and TextBox1 stays empty.
    ''' </summary>
    Private Function OpenPPT(file As String) As frmPPT
        If file IsNot Nothing Then FileAnswers.Enqueue({file})
        Call New Ribbon1().InsertSlides_Click(Nothing)
        Dim f = OpenForm(Of frmPPT)()
        f.Button1.PerformClick()
        Return f
    End Function

    <Fact>
    Public Sub InsertSlidesListedAsPicturesWithTitleAndAltText()
        Dim file = Deck("deck", "First", "Second", "")
        Dim doc = Harness.NewDocument("Intro")
        Dim f = OpenPPT(file)
        Try
            f.RadioButton2.Checked = True
            ' RadioButton2 chooses insertion by list. "1; 3" takes slides 1 and 3 of the
            ' three-slide deck and skips slide 2.
            f.TextBox2.Text = "1; 3"
            f.BestButton.Checked = True
            f.OK_Button.PerformClick()
            ' Pins the picture width for the BestButton choice. Width * 96 / 300 must lie in
            ' 959..961, so Width lies between about 2996.9 and 3003.1 points.
            Assert.InRange(doc.InlineShapes(1).Width * 96 / 300, 959, 961)
            ' Titles take the form Slide<number>_<title>. The deck's third slide had an empty
            ' title and comes back as "No title".
            Assert.Equal({"Slide1_First", "Slide3_No title"}, doc.InlineShapes.Cast(Of Word.InlineShape).Select(Function(s) s.Title).ToArray())
            Assert.All(doc.InlineShapes.Cast(Of Word.InlineShape), Sub(s) Assert.Equal(file, s.AlternativeText))
            ' The form stays open after OK and reports success in its own MsgText, not through a
            ' message box.
            Assert.Equal(getString.BuildingPPTComplete, f.MsgText.Text)
        Finally
            ' Closes a form left open after a failed assertion. The IsDisposed check skips a form
            ' that has already been closed.
            If Not f.IsDisposed Then f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub InsertSlidesRefusesMissingDeckAndBadList()
        Dim doc = Harness.NewDocument("Intro")
        Dim f = OpenPPT(Nothing)
        Try
            ' With no deck chosen, the refusal goes to the form's MsgText. Messages stays empty,
            ' which the Single() check below relies on.
            f.OK_Button.PerformClick()
            Assert.Equal(getString.SelectPresentation, f.MsgText.Text)
            f.TextBox1.Text = Deck("deck", "A", "B")
            f.RadioButton2.Checked = True
            ' "1-x" is not a valid slide list. It is refused through a message box, and nothing is
            ' inserted.
            f.TextBox2.Text = "1-x"
            f.OK_Button.PerformClick()
            Assert.StartsWith(getString.PPTSelectErr, Harness.Messages.Single())
            Assert.Equal(0, doc.InlineShapes.Count)
        Finally
            If Not f.IsDisposed Then f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub InsertSlidesFromAPastedPath()
        Dim file = Deck("deck", "A", "B")
        Dim doc = Harness.NewDocument("Intro")
        ' Button1 is never clicked here, so no picker runs. A path typed into TextBox1 is enough,
        ' and with no list chosen both slides of the two-slide deck go in.
        Call New Ribbon1().InsertSlides_Click(Nothing)
        Dim f = OpenForm(Of frmPPT)()
        Try
            f.TextBox1.Text = file
            f.OK_Button.PerformClick()
            Assert.Equal(2, doc.InlineShapes.Count)
        Finally
            If Not f.IsDisposed Then f.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Read by the static Harmony prefix, so it must be Shared. The test sets it on and resets it
    ''' in Finally.
    ''' </summary>
    Private Shared powerPntRuns As Boolean

    ''' <summary>
    ''' Harmony prefix on Process.GetProcessesByName(String). Returning True runs the real method.
    ''' When the flag is on and the name is "powerpnt" in any letter case, it returns the test
    ''' process and skips the original. The add-in then sees a PowerPoint process whether or not one
    ''' runs.
    ''' </summary>
    Private Shared Function ProcessesPrefix(processName As String, ByRef __result As Process()) As Boolean
        If Not powerPntRuns OrElse processName.ToLower() <> "powerpnt" Then Return True
        __result = {Process.GetCurrentProcess()}
        Return False
    End Function

    <Fact>
    Public Sub InsertSlidesFromOpenDeckThenFromAFileDialogBackAfterFailedPick()
        ' Uses its own Harmony id, so UnpatchAll in Finally removes only this patch and leaves
        ' Harness's message-box and dialog patches in place.
        Dim h As New HarmonyLib.Harmony("insertpics.processes")
        h.Patch(GetType(Process).GetMethod("GetProcessesByName", {GetType(String)}),
                prefix:=New HarmonyLib.HarmonyMethod(GetType(InsertAndResizePicturesTests).GetMethod(NameOf(ProcessesPrefix), Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static)))
        ' Deck one holds two slides and deck two holds one. This lets the final alt-text list show
        ' how many slides each insertion added.
        Dim one = Deck("one", "A", "B"), two = Deck("two", "C")
        ' Quits a PowerPoint instance before the first pick. The patched process check then
        ' reports PowerPoint running while no open deck can be obtained.
        Call New PowerPoint.Application().Quit()
        Dim doc = Harness.NewDocument("Intro")
        Dim pick = "ListBox1"
        ' Answers each frmFileIsOpen by the current pick. "fail" sets frmPPT.bErr and returns
        ' without pressing OK. "ListBox1" takes the first open deck. Anything else chooses
        ' RadioButton2, so the add-in goes on to the file picker.
        Harness.OnDialog = Sub(frm)
                               Dim picker = DirectCast(frm, frmFileIsOpen)
                               ' The list reports a failure as its Load does.
                               If pick = "fail" Then frmPPT.bErr = True : Exit Sub
                               If pick = "ListBox1" Then picker.ListBox1.SelectedIndex = 0 Else picker.RadioButton2.Checked = True
                               picker.OK_Button.PerformClick()
                           End Sub
        powerPntRuns = True
        Dim f As frmPPT = Nothing
        Dim ppt As PowerPoint.Application = Nothing
        Try
            ' PowerPoint's process runs but its object can't be had yet: the message shows and so does the dialog again.
            f = OpenPPT(Nothing)
            Assert.StartsWith(getString.enterPPTDirectoryError, Harness.Messages.Single())
            Assert.True(f.Visible)
            ppt = New PowerPoint.Application()
            ' Opens deck one so the frmFileIsOpen list has an entry to pick.
            ppt.Presentations.Open(one)
            pick = "fail"
            f.Button1.PerformClick()
            Assert.True(f.Visible)
            pick = "ListBox1"
            f.Button1.PerformClick()
            ' A deck taken from the open list fills TextBox1 with its file name, not its full
            ' path.
            Assert.Equal("one.pptx", f.TextBox1.Text)
            f.OK_Button.PerformClick()
            pick = "RadioButton2"
            ' RadioButton2 leads to the file picker, which receives this queued path.
            FileAnswers.Enqueue({two})
            f.Button1.PerformClick()
            f.OK_Button.PerformClick()
            ' An open deck picked, then a path pasted over it: the file is opened.
            pick = "ListBox1"
            f.Button1.PerformClick()
            f.TextBox1.Text = two
            f.OK_Button.PerformClick()
            ' Insertions were one (two slides), two, then two again. The document reads two, two,
            ' one, one, so each later insertion lands ahead of the earlier ones.
            Assert.Equal({two, two, one, one}, doc.InlineShapes.Cast(Of Word.InlineShape).Select(Function(s) s.AlternativeText).ToArray())
        Finally
            ' Clears the flag before unpatching, then quits the PowerPoint opened here and closes
            ' the form.
            powerPntRuns = False
            h.UnpatchAll("insertpics.processes")
            If ppt IsNot Nothing Then ppt.Quit()
            If f IsNot Nothing AndAlso Not f.IsDisposed Then f.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Queues all files as one picker answer, an array of several picks. When frmPics is shown
    ''' modally, OnDialog checks the named radio button, searched through nested controls, and
    ''' presses OK.
    ''' </summary>
    Private Sub Pics(button As String, ParamArray files() As String)
        FileAnswers.Enqueue(files)
        Harness.OnDialog = Sub(frm)
                               DirectCast(frm.Controls.Find(button, True)(0), RadioButton).Checked = True
                               DirectCast(frm, frmPics).OK_Button.PerformClick()
                           End Sub
        Call New Ribbon1().InsertPictures_Click(Nothing)
    End Sub

    <Fact>
    Public Sub InsertPicturesEmbedsEachPickedFileInOrder()
        Dim doc = Harness.NewDocument("Text")
        Dim a = Harness.Png(dir, "a", 96, 48), b = Harness.Png(dir, "b", 64, 64)
        Pics("EmbedButton", a, b)
        Dim s = doc.InlineShapes.Cast(Of Word.InlineShape).ToArray()
        Assert.Equal({"a", "b"}, s.Select(Function(x) x.Title).ToArray())
        Assert.Equal({a, b}, s.Select(Function(x) x.AlternativeText).ToArray())
        ' Both PNGs are 96 dpi, so 96 px gives 72 pt and 64 px gives 48 pt. Titles are file names
        ' without extension, alt texts are full paths, and the order is the order picked.
        Assert.Equal({72.0F, 48.0F}, s.Select(Function(x) x.Width).ToArray())
        Assert.All(s, Sub(x) Assert.Equal(Wd.WdInlineShapeType.wdInlineShapePicture, x.Type))
    End Sub

    <Fact>
    Public Sub InsertPicturesLinkedInTableKeepsCellWidth()
        Dim doc = Harness.NewDocument("")
        Dim t = doc.Tables.Add(doc.Content, 1, 2)
        Dim w = t.Cell(1, 1).Width
        ' Collapsing the selection puts the insertion point at the start of cell (1,1).
        t.Cell(1, 1).Range.Select()
        doc.Application.Selection.Collapse()
        ' 1200 px is 900 pt, wider than the cell, yet the cell keeps the width recorded before.
        ' LinkSaveButton makes a linked picture that is also saved with the document.
        Pics("LinkSaveButton", Harness.Png(dir, "wide", 1200, 100))
        Dim pic = doc.InlineShapes(1)
        Assert.Equal(w, t.Cell(1, 1).Width)
        Assert.True(pic.LinkFormat.SavePictureWithDocument)
        Pics("LinkButton", Harness.Png(dir, "small", 10, 10))
        ' Looked up by title because this test never fixes the second picture's position.
        ' LinkButton links without saving the picture.
        Assert.False(doc.InlineShapes.Cast(Of Word.InlineShape).Single(Function(x) x.Title = "small").LinkFormat.SavePictureWithDocument)
    End Sub

    ''' <summary>
    ''' Fills frmResize through OnDialog with the amount, the optional "selection only" choice and
    ''' add or remove border, then presses OK. MsgText is captured inside the handler, before
    ''' Harness closes the form, and returned once the callback finishes.
    ''' </summary>
    Private Function Resize(amount As String, Optional border As Boolean = True, Optional only As Boolean = False) As String
        Dim msg As String = Nothing
        Harness.OnDialog = Sub(frm)
                               Dim r = DirectCast(frm, frmResize)
                               r.AdjustAmount.Text = amount
                               If only Then r.AdjustOnly.Checked = True
                               If border Then r.AddBorder.Checked = True Else r.RemoveBorder.Checked = True
                               r.OK_Button.PerformClick()
                               msg = r.MsgText.Text
                           End Sub
        Call New Ribbon1().ResizePictures_Click(Nothing)
        Return msg
    End Function

    <Fact>
    Public Sub ResizeScalesInlinePicturesAndSetsBorders()
        Dim doc = Harness.NewDocument("One", "Two")
        doc.Range(0, 0).InlineShapes.AddPicture(Harness.Png(dir, "p1", 96, 48))
        ' After the first picture goes in at 0, it takes one character. "One" then spans 1..3, its
        ' mark is at 4, and 5 is the start of "Two".
        doc.Range(5, 5).InlineShapes.AddPicture(Harness.Png(dir, "p2", 200, 100))
        ' Saves to a new file and reopens it in a separate Word instance, so the border checks
        ' read the state stored in the file.
        Dim saved = Function()
                        Dim f = IO.Path.Combine(dir, Guid.NewGuid().ToString("N") & ".docx")
                        doc.SaveAs2(f)
                        Return New Word.Application().Documents.Open(f).InlineShapes.Cast(Of Word.InlineShape)
                    End Function
        ' 50 percent: 72 becomes 36 and 150 becomes 75.
        Assert.Equal("Finished resizing the images as required.", Resize("50"))
        Assert.Equal({36.0F, 75.0F}, doc.InlineShapes.Cast(Of Word.InlineShape).Select(Function(s) s.Width).ToArray())
        Assert.All(saved(), Sub(s) Assert.Equal(MsoTriState.msoTrue, CType(s.Line.Visible, MsoTriState)))
        Resize("200", border:=False)
        ' 200 percent applies to the current widths: 36 becomes 72 and 75 becomes 150.
        Assert.Equal({72.0F, 150.0F}, doc.InlineShapes.Cast(Of Word.InlineShape).Select(Function(s) s.Width).ToArray())
        Assert.All(saved(), Sub(s) Assert.Equal(MsoTriState.msoFalse, CType(s.Line.Visible, MsoTriState)))
    End Sub

    <Fact>
    Public Sub ResizeRefusesBadPercentageEmptySelectionAndNoPictures()
        Dim doc = Harness.NewDocument("Text", "More")
        doc.Range(0, 0).InlineShapes.AddPicture(Harness.Png(dir, "p", 96, 48))
        Assert.Equal("Size adjustment Percentage must be entered!", Resize("half"))
        ' Text and a negative number get the same refusal, and the picture stays at 72 pt.
        Assert.Equal("Size adjustment Percentage must be entered!", Resize("-50"))
        Assert.Equal(72.0F, doc.InlineShapes(1).Width)
        doc.Range(0, 0).Select()
        ' With "only" checked, a collapsed selection holding no picture is refused.
        Assert.Equal("You must select only an INLINE IMAGE or IMAGES!", Resize("50", only:=True))
        ' Two runs on one form: the second counts afresh, so a selection without pictures is refused.
        Dim msgs As New List(Of String)
        Harness.OnDialog = Sub(frm)
                               Dim r = DirectCast(frm, frmResize)
                               r.AdjustAmount.Text = "50"
                               r.OK_Button.PerformClick() : msgs.Add(r.MsgText.Text)
                               ' Paragraph 2, "More", holds no picture.
                               doc.Paragraphs(2).Range.Select() : r.AdjustOnly.Checked = True
                               r.OK_Button.PerformClick() : msgs.Add(r.MsgText.Text)
                           End Sub
        Call New Ribbon1().ResizePictures_Click(Nothing)
        Assert.Equal({"Finished resizing the images as required.", "Found No Images!"}, msgs)
    End Sub
End Class
