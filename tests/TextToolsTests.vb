''' <summary>Text tools: update fields, restart numbering, paste unformatted, icons, style list on open.</summary>
Public Class TextToolsTests

    ''' <summary>The ribbon, behind the first-click licence step.</summary>
    Private Function Clicks() As Ribbon1
        Ribbon1.FirstTimeRibbonClick = False
        Return New Ribbon1()
    End Function

    ''' <summary>
    ''' The field is added while the variable is old and the variable is then changed without
    ''' updating, so the result stays stale until Update refreshes it.
    ''' </summary>
    Private Function WithVariableField(ByVal doc As Wd.Document) As Wd.Document
        doc.Variables.Add("Who", "old")
        doc.Fields.Add(doc.Range(0, 0), Wd.WdFieldType.wdFieldDocVariable, "Who")
        doc.Variables("Who").Value = "new"
        Return doc
    End Function

    ''' <summary>The document saved and opened again, its built-in style names written in lower case as Word writes them.</summary>
    Private Function ReopenedAsWordWrites(ByVal doc As Wd.Document) As Wd.Document
        ' Closing first frees the file for writing; callers must go on with the returned document,
        ' as the one passed in is closed.
        Dim f = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".docx")
        doc.SaveAs2(f)
        doc.Close()
        Using p = DocumentFormat.OpenXml.Packaging.WordprocessingDocument.Open(f, True)
            For Each n In p.MainDocumentPart.StyleDefinitionsPart.Styles.Descendants(Of DocumentFormat.OpenXml.Wordprocessing.StyleName)()
                ' Heading 1 becomes heading 1 and TOC 1 becomes toc 1; other style names stay as
                ' they are.
                If n.Val.Value.StartsWith("Heading ") OrElse n.Val.Value.StartsWith("TOC ") Then n.Val = n.Val.Value.ToLowerInvariant()
            Next
        End Using
        Return Word.Documents.Open(f)
    End Function

    <Fact>
    Public Sub UpdateRefreshesFieldsAndContents()
        Dim doc = WithVariableField(NewDocument("Chapter", "Body"))
        ' The contents go just before the final paragraph mark; levels 1 to 3 take in the Heading
        ' 1 given to Chapter next.
        Dim e = doc.Content.End - 1
        doc.TablesOfContents.Add(doc.Range(e, e), UpperHeadingLevel:=1, LowerHeadingLevel:=3)
        doc.Paragraphs(1).Style = "Heading 1"
        doc = ReopenedAsWordWrites(doc)
        Clicks().Update_Click(Nothing)
        Assert.StartsWith("new", doc.Paragraphs(1).Range.Fields(1).Result.Text)
        Assert.False(doc.TrackRevisions)
        doc.Save()
        ' A second Word instance reads the saved file, so the contents are checked as stored:
        ' Chapter is listed despite the lower-case style names.
        Dim back = New Wd.Application().Documents.Open(doc.FullName)
        Assert.Contains("Chapter", back.TablesOfContents(1).Range.Text)
        Assert.Equal(Wd.WdTabLeader.wdTabLeaderSpaces, back.TablesOfContents(1).TabLeader)
    End Sub

    <Fact>
    Public Sub UpdateKeepsTrackingOnWithoutRecordingTheUpdate()
        Dim doc = WithVariableField(NewDocument("Body"))
        doc.TrackRevisions = True
        Clicks().Update_Click(Nothing)
        Assert.Equal("new", doc.Fields(1).Result.Text)
        Assert.True(doc.TrackRevisions)
        ' Tracking on yet no revisions means the refresh itself was not recorded.
        Assert.Equal(0, doc.Revisions.Count)
        ' A read-only document refuses the update; tracking is on again all the same.
        doc.Protect(Wd.WdProtectionType.wdAllowOnlyReading)
        Assert.Throws(Of Runtime.InteropServices.COMException)(Sub() Clicks().Update_Click(Nothing))
        Assert.True(doc.TrackRevisions)
    End Sub

    ''' <summary>Items a, b, c | note | d, e all in one numbered list; b is selected.</summary>
    Private Function NumberedDoc() As Wd.Document
        Dim doc = NewDocument("a", "b", "c", "note", "d", "e")
        For Each i In {1, 2, 3, 5, 6}
            ' The note stays outside the list, splitting it into a, b, c and d, e, numbered 1 to 5
            ' before any restart.
            doc.Paragraphs(i).Range.ListFormat.ApplyNumberDefault()
        Next
        doc.Paragraphs(2).Range.Select()
        Return doc
    End Function

    Private Function Numbers(ByVal doc As Wd.Document) As String
        Return String.Join(",", {1, 2, 3, 5, 6}.Select(Function(i) doc.Paragraphs(i).Range.ListFormat.ListValue))
    End Function

    <Fact>
    Public Sub RestartNbrsRestartsAtSelectionAndWhereEachListBegins()
        Dim doc = NumberedDoc()
        Clicks().EdtRestartNbrs_Click(Nothing)
        ' Restarting at b gives a 1, b 1, c 2; the scan also restarts where numbering resumes
        ' after the note, so d is 1 and e 2.
        Assert.Equal("1,1,2,1,2", Numbers(doc))
        Assert.Equal({My.Resources.cMsg_ScanNumberedLists, My.Resources.cMsg_ActionSuccessful}, Messages)
        Dim f = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".docx")
        doc.SaveAs2(f)
        Assert.Equal("1,1,2,1,2", Numbers(New Wd.Application().Documents.Open(f)))
    End Sub

    <Fact>
    Public Sub RestartNbrsWithoutScanLeavesOtherListsAlone()
        Dim doc = NumberedDoc()
        ' Answering No to the scan question restarts only at b, so d and e go on as 3 and 4.
        Answers.Enqueue(MsgBoxResult.No)
        Clicks().EdtRestartNbrs_Click(Nothing)
        Assert.Equal("1,1,2,3,4", Numbers(doc))
        Assert.Equal(1, Messages.Count)
        ' In a paragraph of no list Word refuses the missing list template: nothing is restarted or reported.
        doc.Paragraphs(4).Range.Select()
        Assert.Throws(Of Runtime.InteropServices.COMException)(Sub() Clicks().EdtRestartNbrs_Click(Nothing))
        Assert.Equal(Wd.WdListType.wdListNoNumbering, doc.Paragraphs(4).Range.ListFormat.ListType)
        Assert.Equal(1, Messages.Count)
    End Sub

    <Fact>
    Public Sub PasteUnformattedReplacesSelectionWithPlainText()
        Dim doc = NewDocument("Bold words", "keep this")
        doc.Paragraphs(1).Range.Font.Bold = -1
        doc.Range(0, 10).Copy()
        Dim s = doc.Paragraphs(2).Range.Start
        ' Range(0, 10) is exactly Bold words; the selection is keep, the first four characters of
        ' paragraph 2, so the paste yields Bold words this.
        doc.Range(s, s + 4).Select()
        Clicks().PasteUnformatted_Click(Nothing)
        Assert.Equal("Bold words this" & vbCr, doc.Paragraphs(2).Range.Text)
        Assert.Equal(0, doc.Paragraphs(2).Range.Font.Bold)
    End Sub

    <Fact>
    Public Sub HideAndShowIconsTouchOnlyGraphicsInIconStyles()
        Dim doc = NewDocument("icon", "plain")
        doc.Styles.Add("zALVOVOIconSay")
        doc.Paragraphs(1).Style = "zALVOVOIconSay"
        Dim png = IO.Path.GetTempFileName() & ".png"
        Call New Drawing.Bitmap(4, 4).Save(png)
        Dim s = doc.Paragraphs(2).Range.Start
        ' The plain picture goes in first, then the icon at the document start, so InlineShapes(1)
        ' is the icon by document order.
        doc.Range(s, s).InlineShapes.AddPicture(png)
        doc.Range(0, 0).InlineShapes.AddPicture(png)
        Dim icon = Function() doc.InlineShapes(1).Range.Font.Hidden
        Dim plain = Function() doc.InlineShapes(2).Range.Font.Hidden
        Clicks().HideIcons_Click(Nothing)
        Assert.Equal({-1, 0}, {icon(), plain()})
        ' Hidden by hand to check that Show leaves graphics outside icon styles hidden.
        doc.InlineShapes(2).Range.Font.Hidden = -1
        Clicks().ShowIcons_Click(Nothing)
        Assert.Equal({0, -1}, {icon(), plain()})
        Assert.Equal(2, Messages.Count)
    End Sub

    <Fact>
    Public Sub DocumentOpenKeepsTheStyleListOnlyWhenRegistered()
        Dim doc = NewDocument("x")
        doc.Variables.Add("PririnoLinkList", "Heading 1;Body")
        Dim f = IO.Path.GetTempFileName() & ".docx"
        doc.SaveAs2(f)
        doc.Close()
        ' Both shared values are reset so the first Open shows an unregistered copy leaves the
        ' style list at Nothing.
        Common.styString = Nothing
        Ribbon1.addinRegisteredOk = False
        Try
            Word.Documents.Open(f).Close()
            Assert.Null(Common.styString)
            Ribbon1.addinRegisteredOk = True   ' as the licence gate leaves it for a registered copy
            Word.Documents.Open(f)
            Assert.Equal("Heading 1;Body", Common.styString)
        Finally
            ' Reset so later tests start unregistered.
            Ribbon1.addinRegisteredOk = False
        End Try
    End Sub
End Class
