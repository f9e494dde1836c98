''' <summary>Save pictures and objects as image files (frmPicSave), picture links (frmLink).</summary>
Public Class SaveAndLinkPicturesTests
    ''' <summary>
    ''' Each test instance gets its own temp folder named from a fresh GUID, so the file listings
    ''' asserted below see only what that test wrote.
    ''' </summary>
    Private ReadOnly dir As String = IO.Path.Combine(IO.Path.GetTempPath(), "savepics-" & Guid.NewGuid().ToString("N"))

    Public Sub New()
        IO.Directory.CreateDirectory(dir)
        Harness.Start()
        ' Cleared after Harness.Start so the ribbon handlers skip the first-click licence step.
        Ribbon1.FirstTimeRibbonClick = False
    End Sub

    ''' <summary>A red PNG of w x h pixels at 96 dpi in dir, told apart from a blank placeholder by its colour.</summary>
    Private Function RedPng(name As String, w As Integer, h As Integer) As String
        Dim f = IO.Path.Combine(dir, name & ".png")
        Using b As New Bitmap(w, h), g = Graphics.FromImage(b)
            g.Clear(Color.Red)
            ' At 96 dpi one pixel is three quarters of a point, so a 40 px picture goes in 30
            ' points wide and a 20 px one 15 points wide, which the link test relies on.
            b.SetResolution(96, 96) : b.Save(f, Imaging.ImageFormat.Png)
        End Using
        Return f
    End Function

    ''' <summary>An inline picture at the start of paragraph para, from a w x h pixel file.</summary>
    Private Function Pic(doc As Wd.Document, para As Integer, w As Integer, h As Integer, Optional link As Boolean = False, Optional save As Boolean = True) As Wd.InlineShape
        Dim r = doc.Paragraphs(para).Range
        ' Collapsing the paragraph's range puts the picture before its text; the file is named
        ' after the paragraph, such as p2.png for paragraph 2.
        r.Collapse()
        Dim p = doc.InlineShapes.AddPicture(RedPng("p" & para, w, h), link, save, r)
        p.Title = "Pic" & para : p.AlternativeText = "alt" & para
        Return p
    End Function

    ''' <summary>Runs Save Pictures from the ribbon on the active document; fill sets the dialog before Start.</summary>
    Private Function SavePictures(fill As Action(Of frmPicSave), Optional kind As String = Nothing) As String
        Dim msg As String = Nothing
        ' The handler casts the form, lets fill set it, clicks Start and keeps the message text;
        ' msg stays Nothing if the handler is never called.
        Harness.OnDialog = Sub(f)
                               Dim s = DirectCast(f, frmPicSave)
                               fill(s)
                               s.Button_Start.PerformClick()
                               msg = s.MsgText.Text
                           End Sub
        ' With no kind the dialog comes from the ribbon button; otherwise the form is built with
        ' extType preset and shown directly.
        If kind Is Nothing Then Call New Ribbon1().SavePictures_Click(Nothing) Else Call New frmPicSave() With {.extType = kind}.ShowDialog()
        Return msg
    End Function

    Private Function Files(folder As String) As String()
        ' Bare names in ordinal order, so zero-padded numbers sort numerically (Img0005 before
        ' Img0006) and compare with fixed arrays.
        Return IO.Directory.GetFiles(folder).Select(Function(f) IO.Path.GetFileName(f)).OrderBy(Function(f) f, StringComparer.Ordinal).ToArray()
    End Function

    <Fact>
    Public Sub SavePicturesWritesEveryItemNumberedInChosenFormatBesideDocument()
        Dim doc = Harness.NewDocument("One", "Two", "Three")
        Dim p1 = Pic(doc, 1, 80, 40)
        p1.ScaleHeight = 50
        Pic(doc, 2, 40, 40)
        doc.Shapes.AddPicture(RedPng("float", 20, 20), Anchor:=doc.Paragraphs(2).Range)
        doc.Tables.Add(doc.Paragraphs(3).Range, 1, 1)
        ' The save matters twice: the relative folder "out" resolves beside the document, and an
        ' unsaved document is refused, as the third test shows.
        doc.SaveAs2(IO.Path.Combine(dir, "doc.docx"))
        Dim msg = SavePictures(Sub(s)
                                   ' Start number 5 over four items gives Img0005 to Img0008: two
                                   ' inline pictures, one floating picture, then the table.
                                   s.zFolderName.Text = "out" : s.zFileName.Text = "Img" : s.zPicNumber.Text = "5" : s.fmtJPG.Checked = True
                               End Sub)
        Dim out = IO.Path.Combine(dir, "out")
        Assert.Equal({"Img0005.jpg", "Img0006.jpg", "Img0007.jpg", "Img0008.jpg"}, Files(out))
        ' Pictures first (inline, then floating) as their own images, tables after them as blank pictures.
        Dim shots = Files(out).Select(Function(f)
                                          Using img = CType(Image.FromFile(IO.Path.Combine(out, f)), Bitmap)
                                              Assert.Equal(Imaging.ImageFormat.Jpeg.Guid, img.RawFormat.Guid)
                                              ' The centre pixel's green channel tells red (near
                                              ' 0) from white (near 255); the threshold of 100
                                              ' allows for lossy JPEG colours. An 80x40 image is
                                              ' read at (40,20).
                                              Return img.Width & "x" & img.Height & If(img.GetPixel(img.Width \ 2, img.Height \ 2).G < 100, " red", " white")
                                          End Using
                                      End Function).ToArray()
        ' 80x40 although ScaleHeight is 50 shows the picture is written at its source size.
        Assert.Equal({"80x40 red", "40x40 red", "20x20 red"}, shots.Take(3))
        Assert.EndsWith(" white", shots(3))
        ' Exporting leaves the picture's scaling in the document as it was.
        Assert.Equal(50, p1.ScaleHeight, 1)
        Assert.Equal(ResxStrings.DoneWithMessage & vbNewLine & "4", msg)
        Assert.Empty(Harness.Messages)
    End Sub

    <Fact>
    Public Sub SavePicturesOfCallersKindTakesOnlyThoseInSelection()
        Dim doc = Harness.NewDocument("One", "Two", "Three")
        Pic(doc, 1, 40, 40)
        Pic(doc, 2, 40, 40)
        doc.Tables.Add(doc.Paragraphs(3).Range, 1, 1)
        doc.SaveAs2(IO.Path.Combine(dir, "doc.docx"))
        ' The selection starts at paragraph 2, so it holds the second picture and the table but
        ' not the first picture.
        doc.Range(doc.Paragraphs(2).Range.Start, doc.Content.End).Select()
        ' Browse puts the files in the folder picked.
        Dim chosen = IO.Directory.CreateDirectory(IO.Path.Combine(dir, "chosen")).FullName
        FileAnswers.Enqueue({chosen})
        SavePictures(Sub(s)
                         ' With selective on and the kind preset to Picture, only the picture
                         ' inside the selection qualifies, so a single file numbered 0000 is
                         ' expected.
                         s.extSelective.Checked = True
                         s.Button_Browse.PerformClick()
                     End Sub, "Picture")
        Assert.Equal({"Picture0000.png"}, Files(chosen))
        ' GetFiles lists no subfolders; nothing was written beside the document besides the two
        ' source images.
        Assert.Equal({"doc.docx", "p1.png", "p2.png"}, Files(dir))
    End Sub

    <Fact>
    Public Sub SavePicturesRefusesUnsavedDocument()
        Dim doc = Harness.NewDocument("One")
        Pic(doc, 1, 40, 40)
        ' The document has no path yet, so the handler reports AlrtSaveFrst and only the source
        ' image remains in the folder.
        Call New Ribbon1().SavePictures_Click(Nothing)
        Assert.Equal({ResxStrings.AlrtSaveFrst}, Harness.Messages)
        Assert.Equal({"p1.png"}, Files(dir))
    End Sub

    ''' <summary>Opens Picture Links from the ribbon, sets it, clicks OK, closes it; gives the embedded and linked counts and the message.</summary>
    Private Function Links(fill As Action(Of frmLink)) As String()
        Call New Ribbon1().PictureLinks_Click(Nothing)
        Dim f = OpenForm(Of frmLink)()
        fill(f)
        f.OK_Button.PerformClick()
        Dim shown = {f.cntEmbedded.Text, f.cntLinked.Text, f.MsgText.Text}
        f.Close()
        Return shown
    End Function

    <Fact>
    Public Sub PictureLinksTurnsEmbeddedIntoLinkedFilesInNewFolderKeepingPlaceSizeAndTitle()
        Dim doc = Harness.NewDocument("One", "Two")
        ' The 80x40 picture is narrowed to 30 points; the 40x40 one is already 30 points wide, so
        ' both must stay 30 after linking.
        Pic(doc, 1, 80, 40).Width = 30
        Pic(doc, 2, 40, 40)
        doc.Shapes.AddPicture(RedPng("float", 20, 20), Left:=10, Top:=5, Anchor:=doc.Paragraphs(2).Range).Title = "Float"
        doc.SaveAs2(IO.Path.Combine(dir, "doc.docx"))
        ' The links folder does not exist yet; the change has to create it.
        Dim folder = IO.Path.Combine(dir, "links")
        Dim shown = Links(Sub(l)
                          l.Button_ChgEmbed.Checked = True : l.Button_ChgToLink.Checked = True : l.TextBox_NewFolder.Text = folder
                      End Sub)
        Dim pics = doc.InlineShapes.Cast(Of Wd.InlineShape).ToArray()
        Assert.All(pics, Sub(p) Assert.Equal(Wd.WdInlineShapeType.wdInlineShapeLinkedPicture, p.Type))
        Assert.All(pics, Sub(p) Assert.False(p.LinkFormat.SavePictureWithDocument))
        ' Linked names take the document's base name, an underscore and a four-digit counter,
        ' inline pictures first and the floating one third.
        Assert.Equal({IO.Path.Combine(folder, "doc_0001.png"), IO.Path.Combine(folder, "doc_0002.png")}, pics.Select(Function(p) p.LinkFormat.SourceFullName))
        Assert.Equal({30.0F, 30.0F}, pics.Select(Function(p) p.Width))
        Assert.Equal({"Pic1", "Pic2"}, pics.Select(Function(p) p.Title))
        Dim floating = doc.Shapes.Cast(Of Wd.Shape).Single()
        Assert.Equal(IO.Path.Combine(folder, "doc_0003.png"), floating.LinkFormat.SourceFullName)
        Assert.Equal({10.0F, 5.0F, 15.0F}, {floating.Left, floating.Top, floating.Width})
        Assert.Equal("Float", floating.Title)
        ' After the change no embedded picture is counted, three linked ones are, and the done
        ' message ends with that count.
        Assert.Equal({"0", "3", MyTexts.Optn_Done & "3"}, shown)
        ' The linked files hold the pictures' own images.
        Assert.All({1, 2, 3}, Sub(i)
                                  Using b As New Bitmap(IO.Path.Combine(folder, "doc_000" & i & ".png"))
                                      Assert.Equal(Color.Red.ToArgb(), b.GetPixel(0, 0).ToArgb())
                                  End Using
                              End Sub)
    End Sub

    <Fact>
    Public Sub PictureLinksChangesOnlyPicturesOfTheChosenStatusAndMovesTheirFiles()
        Dim doc = Harness.NewDocument("One", "Two", "Three")
        ' Three statuses: p1 linked and saved with the document, p2 linked only, p3 embedded.
        Dim kept = Pic(doc, 1, 40, 40, link:=True, save:=True)
        Pic(doc, 2, 40, 40, link:=True, save:=False)
        Pic(doc, 3, 40, 40)
        Dim folder = IO.Directory.CreateDirectory(IO.Path.Combine(dir, "moved")).FullName
        ' By the asserts, ChgLink selects only link-only pictures, so just p2 changes: it is saved
        ' with the document and its file moves into the folder.
        Links(Sub(l)
                  l.Button_ChgLink.Checked = True : l.Button_ChgToLinkEmbed.Checked = True : l.TextBox_NewFolder.Text = folder
              End Sub)
        Dim moved = doc.InlineShapes(2)
        Assert.True(moved.LinkFormat.SavePictureWithDocument)
        Assert.Equal(IO.Path.Combine(folder, "p2.png"), moved.LinkFormat.SourceFullName)
        Assert.False(IO.File.Exists(IO.Path.Combine(dir, "p2.png")))
        Assert.Equal(IO.Path.Combine(dir, "p1.png"), kept.LinkFormat.SourceFullName)
        ' The second pass turns each linked-and-saved picture, by now p1 and p2, into an embedded
        ' one; p3 was embedded already.
        Links(Sub(l)
                  l.Button_ChgLinkEmbed.Checked = True : l.Button_ChgToEmbed.Checked = True
              End Sub)
        Assert.All(doc.InlineShapes.Cast(Of Wd.InlineShape), Sub(p) Assert.Equal(Wd.WdInlineShapeType.wdInlineShapePicture, p.Type))
    End Sub

    <Fact>
    Public Sub PictureLinksRefusesEmptySelectionAndNoFolder()
        Dim doc = Harness.NewDocument("One")
        Pic(doc, 1, 40, 40)
        Dim shown = Links(Sub(l)
                          l.Button_Selective.Checked = True : l.Button_ChgEmbed.Checked = True : l.Button_ChgToEmbed.Checked = True
                      End Sub)
        Assert.Equal(MyTexts.Optn_NoSelection, shown(2))
        ' A change to linked needs a target folder, and none is set here, so Optn_NoFolder is
        ' shown and the picture stays embedded.
        shown = Links(Sub(l)
                      l.Button_ChgEmbed.Checked = True : l.Button_ChgToLinkEmbed.Checked = True
                  End Sub)
        Assert.Equal(MyTexts.Optn_NoFolder, shown(2))
        Assert.Equal(Wd.WdInlineShapeType.wdInlineShapePicture, doc.InlineShapes(1).Type)
    End Sub
End Class
