' Stand-in for Word's object model: reading and writing documents. .docx/.dotx/.docm/.dotm go through
' DocumentFormat.OpenXml; another file is read as plain text; .rtf, .htm and .pdf get the document's text in that plain form.

Namespace Microsoft.Office.Interop.Word

    ''' <summary>XML of a file's object the model doesn't build (equation, chart, SmartArt, drawn shape), written back as read,
    ''' with the parts it refers to taken from the file it came from (Src, the part at PartUri).</summary>
    Friend Class Kept
        Public El As OpenXmlElement, Src As Byte(), PartUri As String
    End Class

    Friend Class Docx
        Private Const PwdOpen = "__OpenPassword", PwdWrite = "__WritePassword"
        Private Const RelNs = "http://schemas.openxmlformats.org/officeDocument/2006/relationships"

        ' ================= reading =================

        Public Shared Sub Load(ByVal d As Document, ByVal file As String)
            Dim ext = IO.Path.GetExtension(file).ToLowerInvariant()
            ' Unlike Word, which reads .rtf, .doc and .htm with their formatting, any file that is
            ' not an Open XML package becomes one run of plain text with default formatting.
            If Not {".docx", ".dotx", ".docm", ".dotm"}.Contains(ext) Then
                Dim t = IO.File.ReadAllText(file)
                d.Story.Insert(0, t.TrimEnd(vbCr(0), vbLf(0)))
                Return
            End If
            d.Src = IO.File.ReadAllBytes(file)
            Using pkg = WordprocessingDocument.Open(New IO.MemoryStream(d.Src), False)
                Dim main = pkg.MainDocumentPart
                Dim r As New Reader With {.Doc = d, .Part = main}
                r.LoadStyles()
                r.LoadNumbering()
                Dim sp = main.DocumentSettingsPart
                If sp IsNot Nothing Then
                    For Each v In sp.Settings.Descendants(Of W.DocumentVariable)()
                        Select Case v.Name.Value
                            ' Word encrypts a file saved with an open password. Here both
                            ' passwords are kept as document variables under fixed names, written
                            ' into the settings part and read back from there.
                            Case PwdOpen : d.OpenPassword = v.Val.Value
                            Case PwdWrite : d.WritePassword = v.Val.Value
                            Case Else : d.VariableList.Add(New Variable(v.Name.Value, v.Val.Value))
                        End Select
                    Next
                End If
                If main.WordprocessingCommentsPart IsNot Nothing Then
                    For Each c In main.WordprocessingCommentsPart.Comments.Elements(Of W.Comment)()
                        r.CommentText(c.Id.Value) = c
                    Next
                End If
                If main.FootnotesPart IsNot Nothing Then
                    For Each n In main.FootnotesPart.Footnotes.Elements(Of W.Footnote)() : r.Notes("f" & n.Id.Value) = Tuple.Create(Of OpenXmlElement, OpenXmlPart)(n, main.FootnotesPart) : Next
                End If
                If main.EndnotesPart IsNot Nothing Then
                    For Each n In main.EndnotesPart.Endnotes.Elements(Of W.Endnote)() : r.Notes("e" & n.Id.Value) = Tuple.Create(Of OpenXmlElement, OpenXmlPart)(n, main.EndnotesPart) : Next
                End If
                r.LoadStory(d.Story, main.Document.Body, main)
                Dim last = main.Document.Body.Elements(Of W.SectionProperties)().LastOrDefault()
                If last IsNot Nothing Then r.LoadSection(d.SectionList(0), last)
                Dim pp = pkg.PackageProperties
                d.Props("Title").Value = If(pp.Title, "") : d.Props("Subject").Value = If(pp.Subject, "")
                d.Props("Author").Value = If(pp.Creator, "") : d.Props("Keywords").Value = If(pp.Keywords, "")
                d.Props("Comments").Value = If(pp.Description, "") : d.Props("Category").Value = If(pp.Category, "")
            End Using
        End Sub

        ''' <summary>Walks the Open XML body of a story and builds its characters, then its ranges.</summary>
        Private Class Reader
            Public Doc As Document
            Public Part As OpenXmlPart
            Public ReadOnly IdToName As New Dictionary(Of String, String)
            Public ReadOnly NumKind As New Dictionary(Of Integer, Integer)
            Public ReadOnly NumAbs As New Dictionary(Of Integer, Integer), NumStarts As New HashSet(Of Integer)
            Private ReadOnly seenNums As New HashSet(Of Integer), seenAbs As New HashSet(Of Integer)
            Public ReadOnly CommentText As New Dictionary(Of String, W.Comment)
            Public ReadOnly Notes As New Dictionary(Of String, Tuple(Of OpenXmlElement, OpenXmlPart))
            Private chars As List(Of Ch)
            Private ReadOnly after As New List(Of Action(Of Story))
            Private ReadOnly bmStart As New Dictionary(Of String, Tuple(Of String, Integer))
            Private ReadOnly cmStart As New Dictionary(Of String, Integer)
            Private rev As Revision

            Public Sub LoadStyles()
                Dim sp = CType(Part, MainDocumentPart).StyleDefinitionsPart
                If sp Is Nothing Then Return
                For Each s In sp.Styles.Elements(Of W.Style)()
                    Dim name = If(s.StyleName?.Val?.Value, s.StyleId.Value)
                    Dim t = WdStyleType.wdStyleTypeParagraph
                    If s.Type IsNot Nothing Then
                        If s.Type.Value = W.StyleValues.Character Then t = WdStyleType.wdStyleTypeCharacter
                        If s.Type.Value = W.StyleValues.Table Then t = WdStyleType.wdStyleTypeTable
                        If s.Type.Value = W.StyleValues.Numbering Then t = WdStyleType.wdStyleTypeList
                    End If
                    Dim sty = Doc.Styles.Find(name)
                    If sty Is Nothing Then
                        sty = New Style(Doc, name, t, False)
                        Doc.StyleList.Add(sty)
                    End If
                    sty.Id = s.StyleId.Value
                    ' Word writes built-in names in lower case ("heading 1"): the style keeps its built-in name.
                    IdToName(s.StyleId.Value) = sty.NameLocal
                Next
                ' Second pass, now that every id has a name: base styles and formatting (base first).
                For Each s In sp.Styles.Elements(Of W.Style)()
                    Dim sty = Doc.Styles.Find(IdToName(s.StyleId.Value))
                    Dim b = s.BasedOn?.Val?.Value
                    If b IsNot Nothing AndAlso IdToName.ContainsKey(b) Then sty.BaseName = IdToName(b)
                    Dim nx = s.NextParagraphStyle?.Val?.Value
                    If nx IsNot Nothing AndAlso IdToName.ContainsKey(nx) Then sty.NextName = IdToName(nx)
                Next
                Dim done As New HashSet(Of Style)
                Dim apply As Action(Of W.Style) = Nothing
                apply = Sub(s)
                            Dim sty = Doc.Styles.Find(IdToName(s.StyleId.Value))
                            If Not done.Add(sty) Then Return
                            Dim b = s.BasedOn?.Val?.Value
                            Dim bs = sp.Styles.Elements(Of W.Style)().FirstOrDefault(Function(x) x.StyleId.Value = b)
                            If bs IsNot Nothing Then apply(bs) : Doc.Styles.Find(IdToName(b)).Fmt.CopyFontTo(sty.Fmt)
                            If s.StyleRunProperties IsNot Nothing Then ReadRunProps(s.StyleRunProperties, sty.Fmt)
                            Dim jc = s.StyleParagraphProperties?.Justification?.Val
                            If jc IsNot Nothing Then sty.Para.Alignment = Align(jc.Value)
                        End Sub
                For Each s In sp.Styles.Elements(Of W.Style)()
                    apply(s)
                Next
            End Sub

            Public Sub LoadNumbering()
                Dim np = CType(Part, MainDocumentPart).NumberingDefinitionsPart
                If np Is Nothing Then Return
                For Each n In np.Numbering.Elements(Of W.NumberingInstance)()
                    Dim an = np.Numbering.Elements(Of W.AbstractNum)().FirstOrDefault(Function(a) a.AbstractNumberId.Value = n.AbstractNumId.Val.Value)
                    Dim fmt = an?.Elements(Of W.Level)().FirstOrDefault()?.NumberingFormat?.Val
                    NumKind(n.NumberID.Value) = If(fmt IsNot Nothing AndAlso fmt.Value = W.NumberFormatValues.Bullet, WdListType.wdListBullet, WdListType.wdListSimpleNumbering)
                    NumAbs(n.NumberID.Value) = n.AbstractNumId.Val.Value
                    If n.Descendants(Of W.StartOverrideNumberingValue)().Any() Then NumStarts.Add(n.NumberID.Value)
                Next
            End Sub

            Public Sub LoadSection(ByVal sec As Section, ByVal sp As W.SectionProperties)
                Dim ps = sp.GetFirstChild(Of W.PageSize)()
                If ps IsNot Nothing Then
                    If ps.Width IsNot Nothing Then sec.PageSetup.PageWidth = ps.Width.Value / 20.0F
                    If ps.Height IsNot Nothing Then sec.PageSetup.PageHeight = ps.Height.Value / 20.0F
                    If ps.Orient IsNot Nothing AndAlso ps.Orient.Value = W.PageOrientationValues.Landscape Then sec.PageSetup.Orientation = WdOrientation.wdOrientLandscape
                End If
                Dim pm = sp.GetFirstChild(Of W.PageMargin)()
                If pm IsNot Nothing Then
                    sec.PageSetup.TopMargin = CInt(If(pm.Top?.Value, 1440)) / 20.0F : sec.PageSetup.BottomMargin = CInt(If(pm.Bottom?.Value, 1440)) / 20.0F
                    sec.PageSetup.LeftMargin = CInt(If(pm.Left?.Value, 1440UI)) / 20.0F : sec.PageSetup.RightMargin = CInt(If(pm.Right?.Value, 1440UI)) / 20.0F
                End If
                Dim pb = sp.GetFirstChild(Of W.PageBorders)()
                If pb IsNot Nothing Then
                    For Each pair In {Tuple.Create(CType(pb.TopBorder, W.BorderType), WdBorderType.wdBorderTop), Tuple.Create(CType(pb.LeftBorder, W.BorderType), WdBorderType.wdBorderLeft),
                                      Tuple.Create(CType(pb.BottomBorder, W.BorderType), WdBorderType.wdBorderBottom), Tuple.Create(CType(pb.RightBorder, W.BorderType), WdBorderType.wdBorderRight)}
                        If pair.Item1 Is Nothing Then Continue For
                        With sec.Borders(pair.Item2)
                            ' Any page border that is not none or nil becomes a single line; Word
                            ' keeps double, dotted and other border styles.
                            .LineStyle = If(pair.Item1.Val?.Value = W.BorderValues.None OrElse pair.Item1.Val?.Value = W.BorderValues.Nil, WdLineStyle.wdLineStyleNone, WdLineStyle.wdLineStyleSingle)
                            If pair.Item1.Size IsNot Nothing Then .LineWidth = CType(CInt(pair.Item1.Size.Value), WdLineWidth)
                            If pair.Item1.Color IsNot Nothing AndAlso pair.Item1.Color.Value <> "auto" Then .Color = CType(BgrOf(pair.Item1.Color.Value), WdColor)
                        End With
                    Next
                End If
                Dim main = CType(Part, MainDocumentPart)
                For Each hr In sp.Elements(Of W.HeaderReference)()
                    Dim hp = TryCast(main.GetPartById(hr.Id.Value), HeaderPart)
                    Dim idx = IndexOf(hr.Type)
                    If hp IsNot Nothing Then
                        Dim rd As New Reader With {.Doc = Doc, .Part = hp}
                        For Each kv In IdToName : rd.IdToName(kv.Key) = kv.Value : Next
                        rd.LoadStory(sec.HeaderList.First(Function(h) h.Index = idx).St, hp.Header, hp)
                    End If
                Next
                For Each fr In sp.Elements(Of W.FooterReference)()
                    Dim fp = TryCast(main.GetPartById(fr.Id.Value), FooterPart)
                    Dim idx = IndexOf(fr.Type)
                    If fp IsNot Nothing Then
                        Dim rd As New Reader With {.Doc = Doc, .Part = fp}
                        For Each kv In IdToName : rd.IdToName(kv.Key) = kv.Value : Next
                        rd.LoadStory(sec.FooterList.First(Function(h) h.Index = idx).St, fp.Footer, fp)
                    End If
                Next
            End Sub

            Private Shared Function IndexOf(ByVal t As EnumValue(Of W.HeaderFooterValues)) As WdHeaderFooterIndex
                If t Is Nothing Then Return WdHeaderFooterIndex.wdHeaderFooterPrimary
                If t.Value = W.HeaderFooterValues.First Then Return WdHeaderFooterIndex.wdHeaderFooterFirstPage
                If t.Value = W.HeaderFooterValues.Even Then Return WdHeaderFooterIndex.wdHeaderFooterEvenPages
                Return WdHeaderFooterIndex.wdHeaderFooterPrimary
            End Function

            Public Sub LoadStory(ByVal st As Story, ByVal body As OpenXmlElement, ByVal part As OpenXmlPart)
                Me.Part = part
                chars = New List(Of Ch)
                Blocks(body, st)
                If chars.Count = 0 OrElse chars.Last().C <> vbCr(0) Then chars.Add(New Ch With {.C = vbCr(0), .F = New CharFmt, .P = New ParaFmt})
                st.Chars.Clear()
                st.Chars.AddRange(chars)
                For Each a In after
                    a(st)
                Next
                after.Clear()
            End Sub

            Private Sub Blocks(ByVal parent As OpenXmlElement, ByVal st As Story)
                For Each el In parent.ChildElements
                    If TypeOf el Is W.Paragraph Then
                        Para(DirectCast(el, W.Paragraph), vbCr(0), st)
                    ElseIf TypeOf el Is W.Table Then
                        Table(DirectCast(el, W.Table), st)
                    ElseIf TypeOf el Is W.SdtBlock Then
                        Dim c = el.GetFirstChild(Of W.SdtContentBlock)()
                        If c IsNot Nothing Then Blocks(c, st)
                    ElseIf TypeOf el Is W.BookmarkStart OrElse TypeOf el Is W.BookmarkEnd Then
                        Inline(el, New CharFmt, st)
                    End If
                Next
            End Sub

            Private Sub Table(ByVal t As W.Table, ByVal st As Story)
                Dim a = chars.Count
                Dim cols = 0
                Dim grid = t.GetFirstChild(Of W.TableGrid)()
                For Each row In t.Elements(Of W.TableRow)()
                    Dim cells = row.Elements(Of W.TableCell)().ToList()
                    cols = System.Math.Max(cols, cells.Count)
                    For Each c In cells
                        Dim ps = c.Elements(Of W.Paragraph)().ToList()
                        If ps.Count = 0 Then chars.Add(New Ch With {.C = ChrW(7), .F = New CharFmt, .P = New ParaFmt})
                        For i = 0 To ps.Count - 1
                            Para(ps(i), If(i = ps.Count - 1, ChrW(7), vbCr(0)), st)
                        Next
                    Next
                    For k = cells.Count + 1 To cols
                        chars.Add(New Ch With {.C = ChrW(7), .F = New CharFmt, .P = New ParaFmt})
                    Next
                    chars.Add(New Ch With {.C = ChrW(7), .F = New CharFmt, .P = New ParaFmt})
                Next
                Dim b = chars.Count
                Dim tp = t.GetFirstChild(Of W.TableProperties)()
                after.Add(Sub(s)
                              Dim tbl As New Table(New Range(s, a, b), System.Math.Max(cols, 1))
                              If grid IsNot Nothing Then
                                  Dim ws = grid.Elements(Of W.GridColumn)().Select(Function(g) CSng(Val(If(g.Width?.Value, "0"))) / 20).ToList()
                                  If ws.Count = tbl.Cols Then tbl.Widths = ws
                              End If
                              If tp IsNot Nothing Then
                                  tbl.Title = If(tp.GetFirstChild(Of W.TableCaption)()?.Val?.Value, "")
                                  tbl.Descr = If(tp.GetFirstChild(Of W.TableDescription)()?.Val?.Value, "")
                              End If
                              Doc.TableList.Add(tbl)
                          End Sub)
            End Sub

            Private Sub Para(ByVal p As W.Paragraph, ByVal mark As Char, ByVal st As Story)
                Dim pf As New ParaFmt
                Dim ppr = p.ParagraphProperties
                If ppr?.ParagraphStyleId IsNot Nothing AndAlso IdToName.ContainsKey(ppr.ParagraphStyleId.Val.Value) Then pf.Style = IdToName(ppr.ParagraphStyleId.Val.Value)
                Dim sty = If(Doc.Styles.Find(pf.Style), Doc.Styles.Find("Normal"))
                pf.Alignment = sty.Para.Alignment
                If ppr?.Justification IsNot Nothing Then pf.Alignment = Align(ppr.Justification.Val.Value)
                If ppr?.NumberingProperties?.NumberingId IsNot Nothing Then
                    Dim id = ppr.NumberingProperties.NumberingId.Val.Value
                    pf.ListType = If(NumKind.ContainsKey(id), NumKind(id), If(id = 0, WdListType.wdListNoNumbering, WdListType.wdListSimpleNumbering))
                    pf.ListLevel = If(ppr.NumberingProperties.NumberingLevelReference?.Val?.Value, 0) + 1
                    ' The first paragraph of a list instance that starts again, or of a numbering not met before, starts a list.
                    Dim first = seenNums.Add(id)
                    Dim newAbs = NumAbs.ContainsKey(id) AndAlso seenAbs.Add(NumAbs(id))
                    If first AndAlso (newAbs OrElse NumStarts.Contains(id)) Then pf.ListRestart = True
                End If
                If ppr?.Tabs IsNot Nothing Then
                    For Each tb In ppr.Tabs.Elements(Of W.TabStop)()
                        If tb.Val IsNot Nothing AndAlso tb.Val.Value = W.TabStopValues.Right Then
                            pf.TabLeader = WdTabLeader.wdTabLeaderDots
                            ' Only right tab stops are read. Any leader other than none becomes
                            ' dots, so a hyphen or underscore leader is kept as dots rather than
                            ' as its own WdTabLeader, as Word would keep it.
                            If tb.Leader Is Nothing OrElse tb.Leader.Value = W.TabStopLeaderCharValues.None Then pf.TabLeader = WdTabLeader.wdTabLeaderSpaces
                        End If
                    Next
                End If
                If ppr?.PageBreakBefore IsNot Nothing Then pf.PageBreakBefore = True
                Dim baseFmt = sty.Fmt.Clone()
                For Each el In p.ChildElements
                    Inline(el, baseFmt, st)
                Next
                Dim markFmt = baseFmt.Clone()
                If ppr?.ParagraphMarkRunProperties IsNot Nothing Then ReadRunProps(ppr.ParagraphMarkRunProperties, markFmt)
                chars.Add(New Ch With {.C = mark, .F = markFmt, .P = pf})
                Dim sp = ppr?.SectionProperties
                If sp IsNot Nothing Then
                    Dim sec As New Section(Doc)
                    LoadSection(sec, sp)
                    chars.Add(New Ch With {.C = ChrW(12), .F = markFmt.Clone(), .Sec = sec})
                End If
            End Sub

            Private Sub Add(ByVal s As String, ByVal f As CharFmt)
                For Each c In s
                    chars.Add(New Ch With {.C = c, .F = f.Clone(), .Rev = rev})
                Next
            End Sub

            Private Sub Inline(ByVal el As OpenXmlElement, ByVal baseFmt As CharFmt, ByVal st As Story)
                Select Case True
                    Case TypeOf el Is W.Run
                        Dim f = baseFmt.Clone()
                        Dim rp = DirectCast(el, W.Run).RunProperties
                        If rp IsNot Nothing Then
                            If rp.RunStyle IsNot Nothing AndAlso IdToName.ContainsKey(rp.RunStyle.Val.Value) Then
                                f.CharStyle = IdToName(rp.RunStyle.Val.Value)
                                Dim cs = Doc.Styles.Find(f.CharStyle)
                                If cs IsNot Nothing Then ReadRunPropsFrom(cs, f)
                            End If
                            ReadRunProps(rp, f)
                        End If
                        For Each c In el.ChildElements
                            Select Case True
                                Case TypeOf c Is W.Text, TypeOf c Is W.DeletedText : Add(c.InnerText, f)
                                Case TypeOf c Is W.FieldCode : Add(c.InnerText, f)
                                Case TypeOf c Is W.TabChar : Add(vbTab, f)
                                Case TypeOf c Is W.Break
                                    Dim bt = DirectCast(c, W.Break).Type
                                    ' Column and text-wrapping breaks both become ChrW(11), a line
                                    ' break. Word gives a column break as ChrW(14).
                                    Add(If(bt IsNot Nothing AndAlso bt.Value = W.BreakValues.Page, ChrW(12), ChrW(11)), f)
                                Case TypeOf c Is W.CarriageReturn : Add(ChrW(11), f)
                                Case TypeOf c Is W.FieldChar
                                    Dim t = DirectCast(c, W.FieldChar).FieldCharType.Value
                                    Add(If(t = W.FieldCharValues.Begin, ChrW(19), If(t = W.FieldCharValues.Separate, ChrW(20), ChrW(21))), f)
                                Case TypeOf c Is W.Drawing : Drawing(c, f, st, c)
                                Case TypeOf c Is W.Picture : Pict(c, f, st)
                                Case TypeOf c Is AlternateContent
                                    ' Word's shapes and text boxes: DrawingML in the Choice, VML in the Fallback.
                                    Dim dr = c.Elements(Of AlternateContentChoice)().SelectMany(Function(x) x.Descendants()).FirstOrDefault(Function(x) x.LocalName = "drawing")
                                    Dim vml = c.Elements(Of AlternateContentFallback)().SelectMany(Function(x) x.Elements()).FirstOrDefault(Function(x) x.LocalName = "pict")
                                    If dr IsNot Nothing Then Drawing(dr, f, st, c) Else If vml IsNot Nothing Then Pict(vml, f, st)
                                Case TypeOf c Is W.FootnoteReference, TypeOf c Is W.EndnoteReference
                                    ' A note: its reference mark ChrW(2) here, its text in a story of its own.
                                    Dim foot = TypeOf c Is W.FootnoteReference
                                    Dim key = If(foot, "f", "e") & DirectCast(c, W.FootnoteEndnoteReferenceType).Id.Value
                                    Dim ns As New Story(Doc)
                                    If Notes.ContainsKey(key) Then Child().LoadStory(ns, Notes(key).Item1, Notes(key).Item2)
                                    Dim note As New Range(ns, 0, ns.Count - 1)
                                    Dim list = If(foot, Doc.FootnoteList, Doc.EndnoteList) : list.Add(note)
                                    chars.Add(New Ch With {.C = ChrW(2), .F = f.Clone(), .Rev = rev, .Note = note})
                            End Select
                        Next
                    Case TypeOf el Is W.SimpleField
                        Dim sf = DirectCast(el, W.SimpleField)
                        Add(ChrW(19) & sf.Instruction.Value & ChrW(20), baseFmt)
                        For Each c In el.ChildElements : Inline(c, baseFmt, st) : Next
                        Add(ChrW(21), baseFmt)
                    Case TypeOf el Is W.Hyperlink, TypeOf el Is W.SdtRun, TypeOf el Is W.SdtContentRun
                        For Each c In el.ChildElements : Inline(c, baseFmt, st) : Next
                    Case TypeOf el Is W.InsertedRun, TypeOf el Is W.DeletedRun
                        Dim ins = TypeOf el Is W.InsertedRun
                        rev = New Revision(Doc, If(ins, WdRevisionType.wdRevisionInsert, WdRevisionType.wdRevisionDelete))
                        Dim au = el.GetAttributes().FirstOrDefault(Function(a) a.LocalName = "author")
                        If au.Value IsNot Nothing Then rev.Author = au.Value
                        For Each c In el.ChildElements : Inline(c, baseFmt, st) : Next
                        rev = Nothing
                    Case TypeOf el Is W.BookmarkStart
                        Dim b = DirectCast(el, W.BookmarkStart)
                        bmStart(b.Id.Value) = Tuple.Create(b.Name.Value, chars.Count)
                    Case TypeOf el Is W.BookmarkEnd
                        Dim id = DirectCast(el, W.BookmarkEnd).Id.Value
                        If bmStart.ContainsKey(id) Then
                            Dim s = bmStart(id), e = chars.Count
                            after.Add(Sub(story) Doc.BookmarkList(s.Item1) = New Range(story, s.Item2, e))
                        End If
                    Case TypeOf el Is W.CommentRangeStart
                        cmStart(DirectCast(el, W.CommentRangeStart).Id.Value) = chars.Count
                    Case TypeOf el Is W.CommentRangeEnd
                        Dim id = DirectCast(el, W.CommentRangeEnd).Id.Value
                        If CommentText.ContainsKey(id) AndAlso cmStart.ContainsKey(id) Then
                            Dim s = cmStart(id), e = chars.Count, c = CommentText(id)
                            after.Add(Sub(story)
                                          Dim cm As New Comment(Doc, New Range(story, s, e), String.Join(vbCr, c.Elements(Of W.Paragraph)().Select(Function(x) x.InnerText)))
                                          cm.Author = If(c.Author?.Value, "") : cm.Initial = If(c.Initials?.Value, "")
                                          If c.Date IsNot Nothing Then cm.Date = c.Date.Value
                                          Doc.CommentList.Add(cm)
                                      End Sub)
                        End If
                    Case el.LocalName = "oMath" OrElse el.LocalName = "oMathPara"
                        Dim a = chars.Count
                        Add(String.Concat(el.Descendants().Where(Function(x) x.LocalName = "t").Select(Function(x) x.InnerText)), baseFmt)
                        Dim b = chars.Count
                        Dim k = Keep(el)
                        after.Add(Sub(story) Doc.MathList.Add(New OMath(New Range(story, a, b)) With {.Kept = k}))
                End Select
            End Sub

            ''' <summary>A DrawingML object; src is the element it came in (the drawing, or Word's AlternateContent for shapes).</summary>
            Private Sub Drawing(ByVal dr As OpenXmlElement, ByVal f As CharFmt, ByVal st As Story, ByVal src As OpenXmlElement)
                Dim extent = dr.Descendants().FirstOrDefault(Function(x) x.LocalName = "extent")
                Dim w = EmuAttr(extent, "cx"), h = EmuAttr(extent, "cy")
                Dim docPr = dr.Descendants().FirstOrDefault(Function(x) x.LocalName = "docPr")
                Dim uri = dr.Descendants().FirstOrDefault(Function(x) x.LocalName = "graphicData")?.GetAttributes().FirstOrDefault(Function(a) a.LocalName = "uri").Value
                Dim blip = dr.Descendants().FirstOrDefault(Function(x) x.LocalName = "blip")
                Dim img As Byte() = Nothing, mime = "image/png"
                Dim linkPath = ""
                If blip IsNot Nothing Then
                    For Each a In blip.GetAttributes()
                        If a.LocalName = "embed" AndAlso a.Value <> "" Then
                            Dim ip = TryCast(Part.GetPartById(a.Value), ImagePart)
                            If ip IsNot Nothing Then
                                Using s = ip.GetStream(), ms As New IO.MemoryStream
                                    s.CopyTo(ms) : img = ms.ToArray()
                                End Using
                                mime = ip.ContentType
                            End If
                        ElseIf a.LocalName = "link" AndAlso a.Value <> "" Then
                            Dim rel = Part.ExternalRelationships.FirstOrDefault(Function(x) x.Id = a.Value)
                            If rel IsNot Nothing Then linkPath = If(rel.Uri.IsAbsoluteUri, rel.Uri.LocalPath, System.Uri.UnescapeDataString(rel.Uri.OriginalString))
                        End If
                    Next
                End If
                Dim title = Attr(docPr, "title"), descr = Attr(docPr, "descr")
                Dim g = dr.Descendants().FirstOrDefault(Function(x) x.LocalName = "graphicData")?.FirstChild
                Dim kind = KindOf(g)
                Dim k = If(kind = Microsoft.Office.Core.MsoShapeType.msoPicture, Nothing, Keep(src))
                If dr.Elements().Any(Function(x) x.LocalName = "anchor") Then
                    Dim pos = chars.Count
                    after.Add(Sub(story)
                                  Dim sh = story.Shapes.Make(kind, New Range(story, pos, pos), w, h)
                                  sh.Image = img : sh.ContentType = mime : sh.Title = title : sh.AlternativeText = descr : sh.Kept = k
                                  If Attr(docPr, "name") <> "" Then sh.Name = Attr(docPr, "name")
                                  Build(sh, g)
                                  If linkPath <> "" Then sh.Type = Microsoft.Office.Core.MsoShapeType.msoLinkedPicture : sh.LinkPath = linkPath : sh.SaveWithDoc = img IsNot Nothing
                              End Sub)
                    Return
                End If
                Dim t = If(linkPath <> "", WdInlineShapeType.wdInlineShapeLinkedPicture, WdInlineShapeType.wdInlineShapePicture)
                If uri IsNot Nothing AndAlso uri.Contains("chart") Then t = WdInlineShapeType.wdInlineShapeChart
                If uri IsNot Nothing AndAlso uri.Contains("diagram") Then t = WdInlineShapeType.wdInlineShapeSmartArt
                Dim pic As New InlineShape(st, t, w, h) With {.Image = img, .ContentType = mime, .Title = title, .AlternativeText = descr, .LinkPath = linkPath, .SaveWithDoc = img IsNot Nothing,
                                                              .Kept = If(t = WdInlineShapeType.wdInlineShapeChart OrElse t = WdInlineShapeType.wdInlineShapeSmartArt, k, Nothing)}
                pic.HasChart = If(t = WdInlineShapeType.wdInlineShapeChart, Microsoft.Office.Core.MsoTriState.msoTrue, Microsoft.Office.Core.MsoTriState.msoFalse)
                pic.HasSmartArt = If(t = WdInlineShapeType.wdInlineShapeSmartArt, Microsoft.Office.Core.MsoTriState.msoTrue, Microsoft.Office.Core.MsoTriState.msoFalse)
                ' The picture's outline: a:ln of its shape properties, drawn when it has a fill.
                For Each ln In dr.Descendants()
                    If ln.LocalName = "ln" AndAlso ln.Parent.LocalName = "spPr" AndAlso ln.FirstChild IsNot Nothing AndAlso ln.FirstChild.LocalName.EndsWith("Fill") AndAlso ln.FirstChild.LocalName <> "noFill" Then
                        pic.Line.Visible = Microsoft.Office.Core.MsoTriState.msoTrue
                        If Attr(ln, "w") <> "" Then pic.Line.Weight = EmuAttr(ln, "w")
                    End If
                Next
                chars.Add(New Ch With {.C = ChrW(1), .F = f.Clone(), .Shape = pic, .Rev = rev})
            End Sub

            ''' <summary>The shape type of a DrawingML object (the graphicData's child).</summary>
            Private Shared Function KindOf(ByVal g As OpenXmlElement) As Microsoft.Office.Core.MsoShapeType
                Select Case g?.LocalName
                    Case "wsp" : Return If(g.Elements().Any(Function(x) x.LocalName = "txbx"), Microsoft.Office.Core.MsoShapeType.msoTextBox, Microsoft.Office.Core.MsoShapeType.msoAutoShape)
                    Case "wgp" : Return Microsoft.Office.Core.MsoShapeType.msoGroup
                    Case "chart" : Return Microsoft.Office.Core.MsoShapeType.msoChart
                    Case "relIds" : Return Microsoft.Office.Core.MsoShapeType.msoSmartArt
                    Case Else : Return Microsoft.Office.Core.MsoShapeType.msoPicture
                End Select
            End Function

            ''' <summary>Fills a shape read from DrawingML: a text box's text, a chart's or SmartArt's flag.</summary>
            Private Sub Build(ByVal sh As Shape, ByVal g As OpenXmlElement)
                Select Case sh.Type
                    Case Microsoft.Office.Core.MsoShapeType.msoTextBox
                        Child().LoadStory(sh.TextFrame.St, g.Descendants(Of W.TextBoxContent)().First(), Part)
                    Case Microsoft.Office.Core.MsoShapeType.msoChart : sh.HasChart = Microsoft.Office.Core.MsoTriState.msoTrue
                    Case Microsoft.Office.Core.MsoShapeType.msoSmartArt : sh.HasSmartArt = Microsoft.Office.Core.MsoTriState.msoTrue
                End Select
            End Sub

            ''' <summary>A reader for a story inside this one's part (text box, note), knowing its styles.</summary>
            Private Function Child() As Reader
                Dim rd As New Reader With {.Doc = Doc, .Part = Part}
                For Each kv In IdToName : rd.IdToName(kv.Key) = kv.Value : Next
                Return rd
            End Function

            Private Function Keep(ByVal el As OpenXmlElement) As Kept
                Return New Kept With {.El = el.CloneNode(True), .Src = Doc.Src, .PartUri = Part.Uri.ToString()}
            End Function

            ''' <summary>VML: WordArt (v:textpath) and text boxes (w:txbxContent).</summary>
            Private Sub Pict(ByVal p As OpenXmlElement, ByVal f As CharFmt, ByVal st As Story)
                Dim pos = chars.Count
                Dim tp = p.Descendants().FirstOrDefault(Function(x) x.LocalName = "textpath")
                Dim shp = p.Descendants().FirstOrDefault(Function(x) x.LocalName = "shape")
                Dim txbx = p.Descendants(Of W.TextBoxContent)().FirstOrDefault()
                If tp Is Nothing AndAlso txbx Is Nothing Then Return
                Dim style = Attr(shp, "style")
                Dim num = Function(key As String) As Single
                              Dim m = Text.RegularExpressions.Regex.Match(style, key & ":(-?[0-9.]+)pt")
                              Return If(m.Success, CSng(Val(m.Groups(1).Value)), 0)
                          End Function
                If tp IsNot Nothing Then
                    Dim txt = Attr(tp, "string")
                    after.Add(Sub(story)
                                  Dim s = story.Shapes.Make(Microsoft.Office.Core.MsoShapeType.msoTextEffect, New Range(story, pos, pos), num("width"), num("height"))
                                  s.TextEffect.Text = txt : s.Rotation = num("rotation")
                                  If Attr(shp, "id") <> "" Then s.Name = Attr(shp, "id")
                              End Sub)
                Else
                    Dim boxReader As New Reader With {.Doc = Doc, .Part = Part}
                    For Each kv In IdToName : boxReader.IdToName(kv.Key) = kv.Value : Next
                    after.Add(Sub(story)
                                  Dim s = story.Shapes.Make(Microsoft.Office.Core.MsoShapeType.msoTextBox, New Range(story, pos, pos), num("width"), num("height"))
                                  boxReader.LoadStory(s.TextFrame.St, txbx, Part)
                              End Sub)
                End If
            End Sub

            Private Shared Function Attr(ByVal el As OpenXmlElement, ByVal name As String) As String
                If el Is Nothing Then Return ""
                Dim a = el.GetAttributes().FirstOrDefault(Function(x) x.LocalName = name)
                Return If(a.Value, "")
            End Function

            Private Shared Function EmuAttr(ByVal el As OpenXmlElement, ByVal name As String) As Single
                Return CSng(Val(Attr(el, name))) / 12700
            End Function

            Private Shared Sub ReadRunPropsFrom(ByVal s As Style, ByVal f As CharFmt)
                s.Fmt.CopyFontTo(f)
            End Sub
        End Class

        Private Shared Function Align(ByVal j As W.JustificationValues) As Integer
            If j = W.JustificationValues.Center Then Return WdParagraphAlignment.wdAlignParagraphCenter
            If j = W.JustificationValues.Right OrElse j = W.JustificationValues.End Then Return WdParagraphAlignment.wdAlignParagraphRight
            If j = W.JustificationValues.Both Then Return WdParagraphAlignment.wdAlignParagraphJustify
            Return WdParagraphAlignment.wdAlignParagraphLeft
        End Function

        Private Shared Function OnOff(ByVal v As OnOffValue) As Boolean
            Return v Is Nothing OrElse v.Value
        End Function

        ''' <summary>Word colours are BGR integers; Open XML writes RRGGBB.</summary>
        Private Shared Function BgrOf(ByVal hex As String) As Integer
            Dim rgb = Convert.ToInt32(hex, 16)
            Return ((rgb And &HFF) << 16) Or (rgb And &HFF00) Or ((rgb >> 16) And &HFF)
        End Function

        Private Shared Function HexOf(ByVal bgr As Integer) As String
            Return ((bgr And &HFF) << 16 Or (bgr And &HFF00) Or ((bgr >> 16) And &HFF)).ToString("X6")
        End Function

        Private Shared Sub ReadRunProps(ByVal rp As OpenXmlElement, ByVal f As CharFmt)
            For Each c In rp.ChildElements
                Select Case True
                    Case TypeOf c Is W.Bold : f.Bold = OnOff(DirectCast(c, W.Bold).Val)
                    Case TypeOf c Is W.Italic : f.Italic = OnOff(DirectCast(c, W.Italic).Val)
                    Case TypeOf c Is W.Vanish : f.Hidden = OnOff(DirectCast(c, W.Vanish).Val)
                    Case TypeOf c Is W.Underline
                        Dim u = DirectCast(c, W.Underline).Val
                        ' Every underline kind other than none becomes 1, single; Word keeps
                        ' double, dotted, wavy and the rest as their own WdUnderline values.
                        f.Underline = If(u Is Nothing OrElse u.Value <> W.UnderlineValues.None, 1, 0)
                    Case TypeOf c Is W.Color
                        Dim v = DirectCast(c, W.Color).Val?.Value
                        f.Color = If(v Is Nothing OrElse v = "auto", WdColor.wdColorAutomatic, BgrOf(v))
                    Case TypeOf c Is W.FontSize : f.Size = CSng(Val(DirectCast(c, W.FontSize).Val.Value)) / 2
                    Case TypeOf c Is W.RunFonts
                        Dim a = DirectCast(c, W.RunFonts).Ascii?.Value
                        If a IsNot Nothing Then f.Name = a
                    Case TypeOf c Is W.Highlight
                        Dim hv = DirectCast(c, W.Highlight).Val.Value
                        f.Highlight = Array.IndexOf(Highlights, hv.ToString().ToLowerInvariant())
                        ' Any other highlight colour Open XML allows, such as darkBlue, becomes
                        ' yellow. Word keeps it as its own WdColorIndex value (wdDarkBlue, for
                        ' example).
                        If f.Highlight < 0 Then f.Highlight = WdColorIndex.wdYellow
                End Select
            Next
        End Sub

        ' Index = WdColorIndex value; names as Open XML writes them.
        Private Shared ReadOnly Highlights As String() = {"none", "black", "blue", "cyan", "green", "magenta", "red", "yellow", "white"}

        ' ================= writing =================

        Public Shared Sub Save(ByVal d As Document, ByVal file As String, ByVal fmt As WdSaveFormat)
            Dim dir = IO.Path.GetDirectoryName(IO.Path.GetFullPath(file))
            If Not IO.Directory.Exists(dir) Then Throw New System.Runtime.InteropServices.COMException("The folder does not exist: " & dir)
            ' Word may not save into a folder without write access; root, who runs the tests, would be let through.
            If IO.File.GetAttributes(dir).HasFlag(IO.FileAttributes.ReadOnly) Then Throw New System.Runtime.InteropServices.COMException("Word cannot complete the save due to a file permission error. (" & file & ")")
            Select Case fmt
                ' RTF, HTML and PDF get only the visible text of the main story, one paragraph per
                ' line with table cells as tabs. Word writes these formats with their formatting,
                ' tables, pictures, headers and notes.
                Case WdSaveFormat.wdFormatRTF : IO.File.WriteAllText(file, PlainRtf(d)) : Return
                Case WdSaveFormat.wdFormatHTML : IO.File.WriteAllText(file, PlainHtml(d)) : Return
                Case WdSaveFormat.wdFormatPDF : IO.File.WriteAllBytes(file, PlainPdf(d)) : Return
            End Select
            Dim kind = WordprocessingDocumentType.Document
            Select Case fmt
                Case WdSaveFormat.wdFormatXMLTemplate : kind = WordprocessingDocumentType.Template
                Case WdSaveFormat.wdFormatXMLTemplateMacroEnabled : kind = WordprocessingDocumentType.MacroEnabledTemplate
                Case WdSaveFormat.wdFormatXMLDocumentMacroEnabled : kind = WordprocessingDocumentType.MacroEnabledDocument
            End Select
            Using ms As New IO.MemoryStream
                Using pkg = WordprocessingDocument.Create(ms, kind)
                    Dim main = pkg.AddMainDocumentPart()
                    Dim wr As New Writer With {.Doc = d}
                    wr.WriteStyles(main)
                    Dim body As New W.Body
                    wr.WriteStory(d.Story, body, main, True)
                    body.Append(wr.SectionXml(d.SectionList(0), main))
                    wr.WriteNumbering(main)
                    main.Document = New W.Document(body)
                    Dim settings As New W.Settings
                    Dim vars As New W.DocumentVariables
                    For Each v In d.VariableList
                        vars.Append(New W.DocumentVariable With {.Name = v.Name, .Val = If(v.Value, "")})
                    Next
                    ' Word encrypts the package for an open password and writes a write password
                    ' as protection settings. Here both are plain document variables, which Load
                    ' takes out again.
                    If d.OpenPassword <> "" Then vars.Append(New W.DocumentVariable With {.Name = PwdOpen, .Val = d.OpenPassword})
                    If d.WritePassword <> "" Then vars.Append(New W.DocumentVariable With {.Name = PwdWrite, .Val = d.WritePassword})
                    If vars.HasChildren Then settings.Append(vars)
                    main.AddNewPart(Of DocumentSettingsPart)().Settings = settings
                    If d.CommentList.Count > 0 Then
                        Dim cs As New W.Comments
                        For i = 0 To d.CommentList.Count - 1
                            Dim c = d.CommentList(i)
                            Dim cm As New W.Comment With {.Id = i.ToString(), .Author = c.Author, .Initials = c.Initial, .Date = c.Date}
                            For Each line In c.Range.Text.Split(vbCr(0))
                                cm.Append(New W.Paragraph(New W.Run(New W.Text(line) With {.Space = SpaceProcessingModeValues.Preserve})))
                            Next
                            cs.Append(cm)
                        Next
                        main.AddNewPart(Of WordprocessingCommentsPart)().Comments = cs
                    End If
                    ' Only the six core properties go to the package. Company, which Word keeps in
                    ' the extended properties part, is neither written here nor read in Load.
                    pkg.PackageProperties.Title = CStr(d.Props("Title").Value) : pkg.PackageProperties.Subject = CStr(d.Props("Subject").Value)
                    pkg.PackageProperties.Creator = CStr(d.Props("Author").Value) : pkg.PackageProperties.Keywords = CStr(d.Props("Keywords").Value)
                    pkg.PackageProperties.Description = CStr(d.Props("Comments").Value) : pkg.PackageProperties.Category = CStr(d.Props("Category").Value)
                End Using
                IO.File.WriteAllBytes(file, ms.ToArray())
            End Using
        End Sub

        Private Class Writer
            Public Doc As Document
            Private nextId As Integer = 1

            Public Sub WriteStyles(ByVal main As MainDocumentPart)
                Dim ss As New W.Styles
                For Each s In Doc.StyleList
                    Dim t = W.StyleValues.Paragraph
                    If s.Type = WdStyleType.wdStyleTypeCharacter Then t = W.StyleValues.Character
                    If s.Type = WdStyleType.wdStyleTypeTable Then t = W.StyleValues.Table
                    If s.Type = WdStyleType.wdStyleTypeList Then t = W.StyleValues.Numbering
                    Dim x As New W.Style With {.Type = t, .StyleId = s.Id, .CustomStyle = Not s.BuiltIn}
                    x.Append(New W.StyleName With {.Val = s.NameLocal})
                    Dim b = If(s.BaseName = "", Nothing, Doc.Styles.Find(s.BaseName))
                    If b IsNot Nothing Then x.Append(New W.BasedOn With {.Val = b.Id})
                    Dim n = If(s.NextName = "", Nothing, Doc.Styles.Find(s.NextName))
                    If n IsNot Nothing Then x.Append(New W.NextParagraphStyle With {.Val = n.Id})
                    If s.Type = WdStyleType.wdStyleTypeParagraph AndAlso s.Para.Alignment <> 0 Then
                        x.Append(New W.StyleParagraphProperties(New W.Justification With {.Val = JcOf(s.Para.Alignment)}))
                    End If
                    If s.Type <= WdStyleType.wdStyleTypeCharacter Then
                        Dim rp As New W.StyleRunProperties
                        For Each e In RunPropList(s.Fmt, False) : rp.Append(e) : Next
                        x.Append(rp)
                    End If
                    ss.Append(x)
                Next
                main.AddNewPart(Of StyleDefinitionsPart)().Styles = ss
            End Sub

            ' The lists that start again: numbering (1 or 2) and level of each, the instances from 3 on.
            Private ReadOnly starts As New List(Of Tuple(Of Integer, Integer))
            Private ReadOnly curNum As New Dictionary(Of Integer, Integer)
            Private lastType As Integer

            ''' <summary>The list instance of a list paragraph: numbering 1 (bullets) or 2 (numbers), continued, or a new
            ''' instance of it that starts at 1 where the list starts again (a restart, or after a list of another kind).</summary>
            Private Function NumId(ByVal pf As ParaFmt) As Integer
                Dim abs = 2
                If pf.ListType = WdListType.wdListBullet Then abs = 1
                If Not curNum.ContainsKey(abs) Then
                    curNum(abs) = abs
                ElseIf pf.ListRestart OrElse pf.ListType <> lastType Then
                    starts.Add(Tuple.Create(abs, pf.ListLevel))
                    curNum(abs) = starts.Count + 2
                End If
                lastType = pf.ListType
                Return curNum(abs)
            End Function

            ''' <summary>Numbering 1 is a bullet list, numbering 2 a decimal one; then the instances that start again.</summary>
            Public Sub WriteNumbering(ByVal main As MainDocumentPart)
                Dim nb As New W.Numbering
                For i = 1 To 2
                    Dim lv As New W.Level(New W.StartNumberingValue With {.Val = 1},
                                          New W.NumberingFormat With {.Val = If(i = 1, W.NumberFormatValues.Bullet, W.NumberFormatValues.Decimal)},
                                          New W.LevelText With {.Val = If(i = 1, ChrW(&HB7).ToString(), "%1.")}) With {.LevelIndex = 0}
                    nb.Append(New W.AbstractNum(lv) With {.AbstractNumberId = i})
                Next
                For i = 1 To 2
                    nb.Append(New W.NumberingInstance(New W.AbstractNumId With {.Val = i}) With {.NumberID = i})
                Next
                For i = 0 To starts.Count - 1
                    Dim lo As New W.LevelOverride(New W.StartOverrideNumberingValue With {.Val = 1}) With {.LevelIndex = starts(i).Item2 - 1}
                    nb.Append(New W.NumberingInstance(New W.AbstractNumId With {.Val = starts(i).Item1}, lo) With {.NumberID = i + 3})
                Next
                main.AddNewPart(Of NumberingDefinitionsPart)().Numbering = nb
            End Sub

            Public Function SectionXml(ByVal sec As Section, ByVal main As MainDocumentPart) As W.SectionProperties
                Dim sp As New W.SectionProperties
                For Each h In sec.HeaderList
                    If Not h.Exists Then Continue For
                    Dim hp = main.AddNewPart(Of HeaderPart)()
                    Dim hx As New W.Header
                    WriteStory(h.St, hx, hp, False)
                    hp.Header = hx
                    sp.Append(New W.HeaderReference With {.Type = HfType(h.Index), .Id = main.GetIdOfPart(hp)})
                Next
                For Each f In sec.FooterList
                    If Not f.Exists Then Continue For
                    Dim fp = main.AddNewPart(Of FooterPart)()
                    Dim fx As New W.Footer
                    WriteStory(f.St, fx, fp, False)
                    fp.Footer = fx
                    sp.Append(New W.FooterReference With {.Type = HfType(f.Index), .Id = main.GetIdOfPart(fp)})
                Next
                Dim ps = sec.PageSetup
                sp.Append(New W.PageSize With {.Width = CUInt(ps.PageWidth * 20), .Height = CUInt(ps.PageHeight * 20),
                          .Orient = If(ps.Orientation = WdOrientation.wdOrientLandscape, W.PageOrientationValues.Landscape, W.PageOrientationValues.Portrait)})
                sp.Append(New W.PageMargin With {.Top = CInt(ps.TopMargin * 20), .Bottom = CInt(ps.BottomMargin * 20), .Left = CUInt(ps.LeftMargin * 20), .Right = CUInt(ps.RightMargin * 20)})
                If sec.Borders.Enable <> 0 Then
                    Dim pb As New W.PageBorders
                    Dim one = Function(t As WdBorderType, e As W.BorderType) As W.BorderType
                                  Dim b = sec.Borders(t)
                                  e.Val = If(b.LineStyle = WdLineStyle.wdLineStyleNone, W.BorderValues.None, W.BorderValues.Single)
                                  e.Size = CUInt(b.LineWidth) : e.Space = 24UI
                                  e.Color = If(b.Color = WdColor.wdColorAutomatic, "auto", HexOf(b.Color))
                                  Return e
                              End Function
                    pb.Append(one(WdBorderType.wdBorderTop, New W.TopBorder), one(WdBorderType.wdBorderLeft, New W.LeftBorder),
                              one(WdBorderType.wdBorderBottom, New W.BottomBorder), one(WdBorderType.wdBorderRight, New W.RightBorder))
                    sp.Append(pb)
                End If
                Return sp
            End Function

            Private Shared Function HfType(ByVal i As WdHeaderFooterIndex) As W.HeaderFooterValues
                If i = WdHeaderFooterIndex.wdHeaderFooterFirstPage Then Return W.HeaderFooterValues.First
                If i = WdHeaderFooterIndex.wdHeaderFooterEvenPages Then Return W.HeaderFooterValues.Even
                Return W.HeaderFooterValues.Default
            End Function

            ''' <summary>Writes a story's paragraphs and tables into the container element.</summary>
            Public Sub WriteStory(ByVal st As Story, ByVal into As OpenXmlElement, ByVal part As OpenXmlPart, ByVal main As Boolean)
                Dim tables = Doc.TableList.Where(Function(t) t.Rng.St Is st).OrderBy(Function(t) t.Rng.S).ToList()
                Dim bms = If(main, Doc.BookmarkList.Where(Function(kv) kv.Value.St Is st).ToList(), New List(Of KeyValuePair(Of String, Range)))
                Dim cms = If(main, Doc.CommentList.Where(Function(c) c.ScopeRange.St Is st).ToList(), New List(Of Comment))
                Dim ctx As New StoryCtx With {.St = st, .Part = part, .Bookmarks = bms, .Comments = cms}
                Dim i = 0
                While i < st.Count
                    Dim tbl = tables.FirstOrDefault(Function(t) t.Rng.S = i AndAlso t.Rng.E > t.Rng.S)
                    If tbl IsNot Nothing Then
                        into.Append(TableXml(tbl, ctx))
                        i = tbl.Rng.E
                        Continue While
                    End If
                    Dim nextTable = tables.Where(Function(t) t.Rng.S > i).Select(Function(t) t.Rng.S).DefaultIfEmpty(st.Count).Min()
                    Dim pEnd = System.Math.Min(st.ParaEnd(i), nextTable)
                    If pEnd = nextTable AndAlso pEnd > i AndAlso Not Story.IsMark(st.Chars(pEnd).C) Then
                        ' Text right before a table without its own paragraph mark.
                        into.Append(ParaXml(ctx, i, pEnd, Nothing))
                        i = pEnd
                        Continue While
                    End If
                    ' A section break char at the start of a paragraph belongs to the previous paragraph.
                    If st.Chars(i).Sec IsNot Nothing AndAlso main Then
                        Dim prev = into.Elements(Of W.Paragraph)().LastOrDefault()
                        If prev IsNot Nothing Then
                            If prev.ParagraphProperties Is Nothing Then prev.PrependChild(New W.ParagraphProperties)
                            prev.ParagraphProperties.Append(SectionXml(st.Chars(i).Sec, CType(part, MainDocumentPart)))
                        End If
                        i += 1
                        Continue While
                    End If
                    into.Append(ParaXml(ctx, i, pEnd, st.Chars(pEnd).P))
                    i = pEnd + 1
                End While
            End Sub

            ''' <summary>The reference to a note, whose text goes into the footnotes or endnotes part (made on the first note).</summary>
            Private Function NoteRef(ByVal note As Range, ByVal main As MainDocumentPart) As OpenXmlElement
                Dim en = Doc.EndnoteList.Contains(note)
                If en AndAlso main.EndnotesPart Is Nothing Then main.AddNewPart(Of EndnotesPart)().Endnotes = New W.Endnotes
                If Not en AndAlso main.FootnotesPart Is Nothing Then main.AddNewPart(Of FootnotesPart)().Footnotes = New W.Footnotes
                Dim part As OpenXmlPart = If(en, CType(main.EndnotesPart, OpenXmlPart), main.FootnotesPart)
                Dim id = part.RootElement.ChildElements.Count + 1
                Dim x As OpenXmlCompositeElement = If(en, CType(New W.Endnote With {.Id = id}, OpenXmlCompositeElement), New W.Footnote With {.Id = id})
                WriteStory(note.St, x, part, False)
                Dim p = x.GetFirstChild(Of W.Paragraph)()
                Dim r As New W.Run(If(en, CType(New W.EndnoteReferenceMark, OpenXmlElement), New W.FootnoteReferenceMark))
                If p.ParagraphProperties Is Nothing Then p.PrependChild(r) Else p.InsertAfter(r, p.ParagraphProperties)
                part.RootElement.Append(x)
                Return If(en, CType(New W.EndnoteReference With {.Id = id}, OpenXmlElement), New W.FootnoteReference With {.Id = id})
            End Function

            Private Class StoryCtx
                Public St As Story
                Public Part As OpenXmlPart
                Public Bookmarks As List(Of KeyValuePair(Of String, Range))
                Public Comments As List(Of Comment)
            End Class

            Private Function TableXml(ByVal t As Table, ByVal ctx As StoryCtx) As W.Table
                Dim x As New W.Table
                ' Every table is written with single half-point borders outside and inside and
                ' with an automatic width, whatever it had when read. Word keeps a table's own
                ' borders and style.
                Dim tp As New W.TableProperties(New W.TableWidth With {.Width = "0", .Type = W.TableWidthUnitValues.Auto},
                                                New W.TableBorders(New W.TopBorder With {.Val = W.BorderValues.Single, .Size = 4}, New W.LeftBorder With {.Val = W.BorderValues.Single, .Size = 4},
                                                                   New W.BottomBorder With {.Val = W.BorderValues.Single, .Size = 4}, New W.RightBorder With {.Val = W.BorderValues.Single, .Size = 4},
                                                                   New W.InsideHorizontalBorder With {.Val = W.BorderValues.Single, .Size = 4}, New W.InsideVerticalBorder With {.Val = W.BorderValues.Single, .Size = 4}))
                If t.Title <> "" Then tp.Append(New W.TableCaption With {.Val = t.Title})
                If t.Descr <> "" Then tp.Append(New W.TableDescription With {.Val = t.Descr})
                x.Append(tp)
                Dim grid As New W.TableGrid
                For Each cw In t.Widths : grid.Append(New W.GridColumn With {.Width = CInt(cw * 20).ToString()}) : Next
                x.Append(grid)
                For r = 1 To t.RowCount
                    Dim row As New W.TableRow
                    For c = 1 To t.Cols
                        Dim cell = t.Cell(r, c)
                        Dim tc As New W.TableCell(New W.TableCellProperties(New W.TableCellWidth With {.Width = CInt(t.Widths(c - 1) * 20).ToString(), .Type = W.TableWidthUnitValues.Dxa}))
                        Dim p = cell.Range.S
                        Do
                            Dim e = ctx.St.ParaEnd(p)
                            tc.Append(ParaXml(ctx, p, e, ctx.St.Chars(e).P))
                            p = e + 1
                        Loop While p < cell.Range.E
                        row.Append(tc)
                    Next
                    x.Append(row)
                Next
                Return x
            End Function

            Private Function ParaXml(ByVal ctx As StoryCtx, ByVal a As Integer, ByVal b As Integer, ByVal pf As ParaFmt) As W.Paragraph
                Dim st = ctx.St
                Dim p As New W.Paragraph
                If pf IsNot Nothing Then
                    Dim ppr As New W.ParagraphProperties
                    Dim sty = Doc.Styles.Find(pf.Style)
                    If sty IsNot Nothing AndAlso sty.NameLocal <> "Normal" Then ppr.Append(New W.ParagraphStyleId With {.Val = sty.Id})
                    If pf.PageBreakBefore Then ppr.Append(New W.PageBreakBefore)
                    If pf.ListType <> WdListType.wdListNoNumbering Then
                        ppr.Append(New W.NumberingProperties(New W.NumberingLevelReference With {.Val = pf.ListLevel - 1}, New W.NumberingId With {.Val = NumId(pf)}))
                    End If
                    If pf.TabLeader >= 0 Then
                        Dim ps = Doc.SectionList(0).PageSetup
                        ' The right tab stop is always written at the text width of the first
                        ' section (page width less both margins). The position it had in the file
                        ' is not kept, as Word would keep it.
                        Dim tb As New W.TabStop With {.Val = W.TabStopValues.Right, .Leader = W.TabStopLeaderCharValues.Dot, .Position = CInt((ps.PageWidth - ps.LeftMargin - ps.RightMargin) * 20)}
                        If pf.TabLeader = WdTabLeader.wdTabLeaderSpaces Then tb.Leader = W.TabStopLeaderCharValues.None
                        ppr.Append(New W.Tabs(tb))
                    End If
                    If pf.Alignment <> 0 Then ppr.Append(New W.Justification With {.Val = JcOf(pf.Alignment)})
                    If ppr.HasChildren Then p.Append(ppr)
                End If
                Dim inCode = False
                Dim runText As New Text.StringBuilder
                Dim runFmt As CharFmt = Nothing, runRev As Revision = Nothing
                Dim flush = Sub()
                                If runText.Length = 0 Then Return
                                Dim r As New W.Run
                                Dim rp = RunProps(runFmt)
                                If rp IsNot Nothing Then r.Append(rp)
                                Dim deleted = runRev IsNot Nothing AndAlso runRev.Type = WdRevisionType.wdRevisionDelete
                                If inCode Then
                                    r.Append(New W.FieldCode(runText.ToString()) With {.Space = SpaceProcessingModeValues.Preserve})
                                ElseIf deleted Then
                                    r.Append(New W.DeletedText(runText.ToString()) With {.Space = SpaceProcessingModeValues.Preserve})
                                Else
                                    r.Append(New W.Text(runText.ToString()) With {.Space = SpaceProcessingModeValues.Preserve})
                                End If
                                p.Append(Wrap(r, runRev))
                                runText.Clear()
                            End Sub
                For i = a To b
                    ' Bookmarks and comments that end or start here.
                    Dim ends = ctx.Bookmarks.Where(Function(kv) kv.Value.S < i AndAlso (kv.Value.E = i OrElse (i = b AndAlso b = st.Count - 1 AndAlso kv.Value.E > b))).ToList()
                    Dim starts = ctx.Bookmarks.Where(Function(kv) kv.Value.S = i).ToList()
                    Dim cEnds = ctx.Comments.Where(Function(c) c.ScopeRange.E = i).ToList()
                    Dim cStarts = ctx.Comments.Where(Function(c) c.ScopeRange.S = i).ToList()
                    If i = b Then ends = ends.Concat(ctx.Bookmarks.Where(Function(kv) kv.Value.S = i AndAlso kv.Value.E = i)).ToList()
                    If ends.Count + starts.Count + cEnds.Count + cStarts.Count > 0 Then
                        flush()
                        For Each kv In starts
                            p.Append(New W.BookmarkStart With {.Name = kv.Key, .Id = BmId(kv.Key)})
                            If kv.Value.E = i AndAlso i < b Then p.Append(New W.BookmarkEnd With {.Id = BmId(kv.Key)})
                        Next
                        For Each kv In ends : p.Append(New W.BookmarkEnd With {.Id = BmId(kv.Key)}) : Next
                        For Each c In cStarts : p.Append(New W.CommentRangeStart With {.Id = Doc.CommentList.IndexOf(c).ToString()}) : Next
                        For Each c In cEnds
                            Dim id = Doc.CommentList.IndexOf(c).ToString()
                            p.Append(New W.CommentRangeEnd With {.Id = id})
                            p.Append(New W.Run(New W.CommentReference With {.Id = id}))
                        Next
                        ' Consumed: remove so a bookmark is written once even when a position repeats.
                        ctx.Bookmarks.RemoveAll(Function(kv) ends.Contains(kv) OrElse (starts.Contains(kv) AndAlso kv.Value.E = i AndAlso i < b))
                        ctx.Comments.RemoveAll(Function(c) cEnds.Contains(c))
                    End If
                    ' Floating shapes anchored here.
                    For Each sh In st.Shapes.List.Where(Function(s) s.AnchorRange.S = i OrElse (i = b AndAlso s.AnchorRange.S > b AndAlso b = st.Count - 1))
                        flush()
                        p.Append(ShapeRun(sh, ctx))
                    Next
                    If i = b Then Exit For
                    ' An equation read from a file goes back as its XML.
                    Dim eq = Doc.MathList.FirstOrDefault(Function(m) m.Kept IsNot Nothing AndAlso m.Range.St Is st AndAlso m.Range.S = i AndAlso m.Range.E > i AndAlso m.Range.E <= b)
                    If eq IsNot Nothing Then
                        flush()
                        p.Append(Restore(eq.Kept, ctx.Part))
                        i = eq.Range.E - 1
                        Continue For
                    End If
                    Dim ch = st.Chars(i)
                    Dim special = ch.C = ChrW(2) OrElse ch.C = ChrW(19) OrElse ch.C = ChrW(20) OrElse ch.C = ChrW(21) OrElse ch.C = ChrW(1) OrElse ch.C = ChrW(11) OrElse ch.C = ChrW(12) OrElse ch.C = vbTab(0) OrElse ch.C = ChrW(7)
                    If special OrElse runFmt Is Nothing OrElse Not runFmt.SameAs(ch.F) OrElse runRev IsNot ch.Rev Then flush()
                    runFmt = ch.F : runRev = ch.Rev
                    If Not special Then
                        runText.Append(ch.C)
                        Continue For
                    End If
                    Dim r As New W.Run
                    Dim rp = RunProps(ch.F)
                    If rp IsNot Nothing Then r.Append(rp)
                    Select Case ch.C
                        Case ChrW(19) : r.Append(New W.FieldChar With {.FieldCharType = W.FieldCharValues.Begin}) : p.Append(Wrap(r, ch.Rev)) : inCode = True
                        Case ChrW(20) : r.Append(New W.FieldChar With {.FieldCharType = W.FieldCharValues.Separate}) : p.Append(Wrap(r, ch.Rev)) : inCode = False
                        Case ChrW(21) : r.Append(New W.FieldChar With {.FieldCharType = W.FieldCharValues.End}) : p.Append(Wrap(r, ch.Rev)) : inCode = False
                        Case ChrW(11) : r.Append(New W.Break) : p.Append(Wrap(r, ch.Rev))
                        Case ChrW(12) : If ch.Sec Is Nothing Then r.Append(New W.Break With {.Type = W.BreakValues.Page}) : p.Append(Wrap(r, ch.Rev))
                        Case vbTab(0) : r.Append(New W.TabChar) : p.Append(Wrap(r, ch.Rev))
                        Case ChrW(1)
                            If ch.Shape IsNot Nothing Then r.Append(InlineXml(ch.Shape, ctx)) : p.Append(Wrap(r, ch.Rev))
                        Case ChrW(2)
                            If ch.Note IsNot Nothing AndAlso TypeOf ctx.Part Is MainDocumentPart Then r.Append(NoteRef(ch.Note, ctx.Part)) : p.Append(Wrap(r, ch.Rev))
                    End Select
                Next
                flush()
                Return p
            End Function

            Private ReadOnly bmIds As New Dictionary(Of String, String)

            Private Function BmId(ByVal name As String) As String
                If Not bmIds.ContainsKey(name) Then bmIds(name) = bmIds.Count.ToString()
                Return bmIds(name)
            End Function

            Private Shared Function Wrap(ByVal r As W.Run, ByVal rv As Revision) As OpenXmlElement
                If rv Is Nothing Then Return r
                If rv.Type = WdRevisionType.wdRevisionInsert Then Return New W.InsertedRun(r) With {.Author = rv.Author, .Date = rv.Date, .Id = CStr(rv.GetHashCode() And &HFFFF)}
                Return New W.DeletedRun(r) With {.Author = rv.Author, .Date = rv.Date, .Id = CStr(rv.GetHashCode() And &HFFFF)}
            End Function

            Private Function RunProps(ByVal f As CharFmt) As W.RunProperties
                Dim l = RunPropList(f, True)
                If l.Count = 0 Then Return Nothing
                Dim rp As New W.RunProperties
                For Each e In l : rp.Append(e) : Next
                Return rp
            End Function

            Private Function RunPropList(ByVal f As CharFmt, ByVal withStyle As Boolean) As List(Of OpenXmlElement)
                Dim l As New List(Of OpenXmlElement)
                If withStyle AndAlso f.CharStyle <> "" AndAlso Doc.Styles.Find(f.CharStyle) IsNot Nothing Then l.Add(New W.RunStyle With {.Val = Doc.Styles.Find(f.CharStyle).Id})
                l.Add(New W.RunFonts With {.Ascii = f.Name, .HighAnsi = f.Name})
                l.Add(New W.Bold With {.Val = OnOffValue.FromBoolean(f.Bold)})
                l.Add(New W.Italic With {.Val = OnOffValue.FromBoolean(f.Italic)})
                If f.Hidden Then l.Add(New W.Vanish)
                l.Add(New W.Color With {.Val = If(f.Color = WdColor.wdColorAutomatic, "auto", HexOf(f.Color))})
                l.Add(New W.FontSize With {.Val = CInt(f.Size * 2).ToString()})
                If f.Highlight > 0 AndAlso f.Highlight < Highlights.Length Then l.Add(New W.Highlight With {.Val = New W.HighlightColorValues(Highlights(f.Highlight))})
                l.Add(New W.Underline With {.Val = If(f.Underline <> 0, W.UnderlineValues.Single, W.UnderlineValues.None)})
                Return l
            End Function

            Private Function ImageRel(ByVal bytes As Byte(), ByVal mime As String, ByVal part As OpenXmlPart) As String
                If bytes Is Nothing Then Return Nothing
                Dim ip As ImagePart
                If TypeOf part Is MainDocumentPart Then
                    ip = DirectCast(part, MainDocumentPart).AddImagePart(mime)
                ElseIf TypeOf part Is HeaderPart Then
                    ip = DirectCast(part, HeaderPart).AddImagePart(mime)
                ElseIf TypeOf part Is FooterPart Then
                    ip = DirectCast(part, FooterPart).AddImagePart(mime)
                Else
                    ip = part.AddNewPart(Of ImagePart)(mime, Nothing)
                End If
                Using ms As New IO.MemoryStream(bytes)
                    ip.FeedData(ms)
                End Using
                Return part.GetIdOfPart(ip)
            End Function

            Private Const Ns = "xmlns:wp=""http://schemas.openxmlformats.org/drawingml/2006/wordprocessingDrawing"" xmlns:a=""http://schemas.openxmlformats.org/drawingml/2006/main"" " &
                               "xmlns:pic=""http://schemas.openxmlformats.org/drawingml/2006/picture"" xmlns:r=""http://schemas.openxmlformats.org/officeDocument/2006/relationships"""

            Private Function PicXml(ByVal rid As String, ByVal link As String, ByVal cx As Long, ByVal cy As Long, ByVal id As Integer, ByVal name As String, Optional ByVal ln As String = "") As String
                Dim blip = "<a:blip" & If(rid IsNot Nothing, " r:embed=""" & rid & """", "") & If(link IsNot Nothing, " r:link=""" & link & """", "") & "/>"
                Return "<a:graphic><a:graphicData uri=""http://schemas.openxmlformats.org/drawingml/2006/picture""><pic:pic><pic:nvPicPr><pic:cNvPr id=""" & id & """ name=""" & Esc(name) & """/><pic:cNvPicPr/></pic:nvPicPr>" &
                       "<pic:blipFill>" & blip & "<a:stretch><a:fillRect/></a:stretch></pic:blipFill><pic:spPr><a:xfrm><a:off x=""0"" y=""0""/><a:ext cx=""" & cx & """ cy=""" & cy & """/></a:xfrm>" &
                       "<a:prstGeom prst=""rect""><a:avLst/></a:prstGeom>" & ln & "</pic:spPr></pic:pic></a:graphicData></a:graphic>"
            End Function

            ''' <summary>A copy of kept XML, the parts it refers to copied from its file; a drawing's docPr and extent take the object's own.</summary>
            Private Function Restore(ByVal k As Kept, ByVal part As OpenXmlPart, Optional ByVal title As String = Nothing, Optional ByVal descr As String = Nothing,
                                     Optional ByVal w As Single = 0, Optional ByVal h As Single = 0) As OpenXmlElement
                Dim x = k.El.CloneNode(True)
                ' A Choice's Requires names prefixes, declared where the file had them: declare them on the Choice.
                For Each c In x.Descendants(Of AlternateContentChoice)().ToList()
                    For Each pf In If(c.Requires?.Value, "").Split(" "c)
                        Dim e = c.Descendants().FirstOrDefault(Function(d) d.Prefix = pf)
                        If e IsNot Nothing AndAlso Not c.NamespaceDeclarations.Any(Function(n) n.Key = pf) Then c.AddNamespaceDeclaration(pf, e.NamespaceUri)
                    Next
                Next
                Dim docPr = x.Descendants().FirstOrDefault(Function(e) e.LocalName = "docPr"), ext = x.Descendants().FirstOrDefault(Function(e) e.LocalName = "extent")
                If docPr IsNot Nothing AndAlso title IsNot Nothing Then docPr.SetAttribute(New OpenXmlAttribute("title", "", title)) : docPr.SetAttribute(New OpenXmlAttribute("descr", "", descr))
                If ext IsNot Nothing AndAlso w > 0 Then ext.SetAttribute(New OpenXmlAttribute("cx", "", CLng(w * 12700).ToString())) : ext.SetAttribute(New OpenXmlAttribute("cy", "", CLng(h * 12700).ToString()))
                Dim refs = x.Descendants().SelectMany(Function(e) e.GetAttributes().Where(Function(a) a.NamespaceUri = RelNs).Select(Function(a) Tuple.Create(e, a))).ToList()
                If refs.Count = 0 Then Return x
                Using ms As New IO.MemoryStream(k.Src), src = WordprocessingDocument.Open(ms, False)
                    Dim sp As OpenXmlPart = src.MainDocumentPart
                    If sp.Uri.ToString() <> k.PartUri Then sp = sp.Parts.Select(Function(pp) pp.OpenXmlPart).First(Function(pp) pp.Uri.ToString() = k.PartUri)
                    For Each ea In refs
                        Dim id = ea.Item2.Value, nid As String
                        Dim er = sp.ExternalRelationships.FirstOrDefault(Function(r) r.Id = id)
                        Dim hr = sp.HyperlinkRelationships.FirstOrDefault(Function(r) r.Id = id)
                        If er IsNot Nothing Then
                            nid = part.AddExternalRelationship(er.RelationshipType, er.Uri).Id
                        ElseIf hr IsNot Nothing Then
                            nid = part.AddHyperlinkRelationship(hr.Uri, hr.IsExternal).Id
                        Else
                            nid = part.GetIdOfPart(part.AddPart(sp.GetPartById(id)))
                        End If
                        ea.Item1.SetAttribute(New OpenXmlAttribute(ea.Item2.Prefix, ea.Item2.LocalName, ea.Item2.NamespaceUri, nid))
                    Next
                End Using
                Return x
            End Function

            Private Function InlineXml(ByVal s As InlineShape, ByVal ctx As StoryCtx) As OpenXmlElement
                If s.Kept IsNot Nothing Then Return Restore(s.Kept, ctx.Part, s.Title, s.AlternativeText, s.Width, s.Height)
                Dim id = nextId : nextId += 1
                Dim rid = If(s.SaveWithDoc OrElse s.LinkPath = "", ImageRel(s.Image, s.ContentType, ctx.Part), Nothing)
                Dim link As String = Nothing
                If s.LinkPath <> "" Then link = ctx.Part.AddExternalRelationship("http://schemas.openxmlformats.org/officeDocument/2006/relationships/image", New Uri(s.LinkPath, UriKind.RelativeOrAbsolute)).Id
                Dim cx = CLng(s.Width * 12700), cy = CLng(s.Height * 12700)
                Dim ln = ""
                ' The outline is always written black and solid. Word keeps the line's own colour
                ' and dash.
                If s.Line.Visible <> 0 Then ln = "<a:ln w=""" & CLng(s.Line.Weight * 12700) & """><a:solidFill><a:srgbClr val=""000000""/></a:solidFill></a:ln>"
                Return New W.Drawing("<w:drawing xmlns:w=""http://schemas.openxmlformats.org/wordprocessingml/2006/main"" " & Ns & "><wp:inline><wp:extent cx=""" & cx & """ cy=""" & cy & """/>" &
                                     "<wp:docPr id=""" & id & """ name=""Picture " & id & """ title=""" & Esc(s.Title) & """ descr=""" & Esc(s.AlternativeText) & """/>" &
                                     PicXml(rid, link, cx, cy, id, "Picture " & id, ln) & "</wp:inline></w:drawing>")
            End Function

            ''' <summary>A floating shape: pictures as anchored drawings, WordArt and text boxes as VML.</summary>
            Private Function ShapeRun(ByVal s As Shape, ByVal ctx As StoryCtx) As W.Run
                Dim id = nextId : nextId += 1
                Dim vml = "xmlns:v=""urn:schemas-microsoft-com:vml"" xmlns:w=""http://schemas.openxmlformats.org/wordprocessingml/2006/main"""
                If s.Kept IsNot Nothing Then
                    Dim x = Restore(s.Kept, ctx.Part, s.Title, s.AlternativeText)
                    ' A text box's text (in the DrawingML and its VML fallback) is written from the model.
                    For Each tb In x.Descendants(Of W.TextBoxContent)().Where(Function(e) s.TextFrame IsNot Nothing AndAlso Not e.Ancestors(Of W.TextBoxContent)().Any()).ToList()
                        tb.RemoveAllChildren()
                        WriteStory(s.TextFrame.St, tb, ctx.Part, False)
                    Next
                    Return New W.Run(x)
                End If
                Dim style = String.Format(Globalization.CultureInfo.InvariantCulture, "position:absolute;margin-left:{0}pt;margin-top:{1}pt;width:{2}pt;height:{3}pt;rotation:{4}", s.Left, s.Top, s.Width, s.Height, s.Rotation)
                Select Case s.Type
                    Case Microsoft.Office.Core.MsoShapeType.msoTextEffect
                        ' A WordArt shape is always written with a silver fill and no outline,
                        ' whatever fill and line it had; Word keeps them.
                        Return New W.Run(New W.Picture("<w:pict " & vml & "><v:shape id=""" & Esc(s.Name) & """ type=""#_x0000_t136"" style=""" & style & """ fillcolor=""silver"" stroked=""f"">" &
                                                       "<v:textpath style=""font-family:&quot;" & Esc(s.TextEffect.FontName) & "&quot;;font-size:" & s.TextEffect.FontSize & "pt"" string=""" & Esc(s.TextEffect.Text) & """/></v:shape></w:pict>"))
                    Case Microsoft.Office.Core.MsoShapeType.msoTextBox
                        Dim content As New W.TextBoxContent
                        WriteStory(s.TextFrame.St, content, ctx.Part, False)
                        Dim pict As New W.Picture("<w:pict " & vml & "><v:shape id=""" & Esc(s.Name) & """ type=""#_x0000_t202"" style=""" & style & """><v:textbox/></v:shape></w:pict>")
                        pict.Descendants().First(Function(x) x.LocalName = "textbox").Append(content)
                        Return New W.Run(pict)
                    Case Else
                        ' An anchored picture is written with square wrapping and offsets from the
                        ' column and paragraph. The wrapping and anchoring it was read with are
                        ' not kept, as Word would keep them.
                        Dim rid = If(s.SaveWithDoc OrElse s.LinkPath = "", ImageRel(s.Image, s.ContentType, ctx.Part), Nothing)
                        Dim link = If(s.LinkPath = "", Nothing, ctx.Part.AddExternalRelationship("http://schemas.openxmlformats.org/officeDocument/2006/relationships/image", New Uri(s.LinkPath, UriKind.RelativeOrAbsolute)).Id)
                        Dim cx = CLng(s.Width * 12700), cy = CLng(s.Height * 12700)
                        Return New W.Run(New W.Drawing("<w:drawing xmlns:w=""http://schemas.openxmlformats.org/wordprocessingml/2006/main"" " & Ns & ">" &
                            "<wp:anchor distT=""0"" distB=""0"" distL=""114300"" distR=""114300"" simplePos=""0"" relativeHeight=""1"" behindDoc=""0"" locked=""0"" layoutInCell=""1"" allowOverlap=""1"">" &
                            "<wp:simplePos x=""0"" y=""0""/><wp:positionH relativeFrom=""column""><wp:posOffset>" & CLng(s.Left * 12700) & "</wp:posOffset></wp:positionH>" &
                            "<wp:positionV relativeFrom=""paragraph""><wp:posOffset>" & CLng(s.Top * 12700) & "</wp:posOffset></wp:positionV><wp:extent cx=""" & cx & """ cy=""" & cy & """/>" &
                            "<wp:wrapSquare wrapText=""bothSides""/><wp:docPr id=""" & id & """ name=""" & Esc(s.Name) & """ title=""" & Esc(s.Title) & """ descr=""" & Esc(s.AlternativeText) & """/>" &
                            PicXml(rid, link, cx, cy, id, s.Name) & "</wp:anchor></w:drawing>"))
                End Select
            End Function

            Private Shared Function Esc(ByVal s As String) As String
                Return Security.SecurityElement.Escape(If(s, ""))
            End Function
        End Class

        Private Shared Function JcOf(ByVal a As Integer) As W.JustificationValues
            Select Case a
                Case WdParagraphAlignment.wdAlignParagraphCenter : Return W.JustificationValues.Center
                Case WdParagraphAlignment.wdAlignParagraphRight : Return W.JustificationValues.Right
                Case WdParagraphAlignment.wdAlignParagraphJustify : Return W.JustificationValues.Both
                Case Else : Return W.JustificationValues.Left
            End Select
        End Function

        ' ---- plain forms ----

        ''' <summary>The visible text of the main story, one string per paragraph (field codes and deletions left out).</summary>
        Private Shared Function PlainLines(ByVal d As Document) As List(Of String)
            Dim sb As New Text.StringBuilder
            Dim inCode = False
            Dim codes As New Stack(Of Boolean)
            For Each c In d.Story.Chars
                If c.Rev IsNot Nothing AndAlso c.Rev.Type = WdRevisionType.wdRevisionDelete Then Continue For
                Select Case c.C
                    Case ChrW(19) : codes.Push(inCode) : inCode = True
                    Case ChrW(20) : inCode = False
                    Case ChrW(21) : inCode = If(codes.Count > 0, codes.Pop(), False)
                    Case ChrW(1), ChrW(2)
                    Case ChrW(7) : sb.Append(vbTab)
                    Case Else : If Not inCode Then sb.Append(c.C)
                End Select
            Next
            Return sb.ToString().TrimEnd(vbCr(0)).Split(vbCr(0)).Select(Function(l) l.Replace(ChrW(11), " ").Replace(ChrW(12), "")).ToList()
        End Function

        Private Shared Function PlainRtf(ByVal d As Document) As String
            Dim sb As New Text.StringBuilder("{\rtf1\ansi\deff0{\fonttbl{\f0 Calibri;}}" & vbCrLf)
            For Each l In PlainLines(d)
                For Each c In l
                    If c = "\"c OrElse c = "{"c OrElse c = "}"c Then
                        sb.Append("\"c).Append(c)
                    ElseIf AscW(c) > 127 Then
                        sb.Append("\u" & AscW(c) & "?")
                    ElseIf c = vbTab(0) Then
                        sb.Append("\tab ")
                    Else
                        sb.Append(c)
                    End If
                Next
                sb.Append("\par" & vbCrLf)
            Next
            Return sb.Append("}").ToString()
        End Function

        Private Shared Function PlainHtml(ByVal d As Document) As String
            Dim sb As New Text.StringBuilder("<!DOCTYPE html>" & vbCrLf & "<html><head><meta charset=""utf-8""><title>" & Net.WebUtility.HtmlEncode(d.Name) & "</title></head><body>" & vbCrLf)
            For Each l In PlainLines(d)
                sb.Append("<p>").Append(Net.WebUtility.HtmlEncode(l)).Append("</p>" & vbCrLf)
            Next
            Return sb.Append("</body></html>").ToString()
        End Function

        ''' <summary>A PDF of the text: Helvetica 11pt, 60 lines a page, long lines wrapped at 90 characters.</summary>
        Private Shared Function PlainPdf(ByVal d As Document) As Byte()
            Dim lines As New List(Of String)
            For Each l In PlainLines(d)
                Dim s = l.Replace(vbTab, "    ")
                Do
                    lines.Add(s.Substring(0, System.Math.Min(90, s.Length)))
                    s = If(s.Length > 90, s.Substring(90), "")
                Loop While s <> ""
            Next
            Dim pages = System.Math.Max(1, (lines.Count + 59) \ 60)
            Dim objs As New List(Of String)
            objs.Add("<< /Type /Catalog /Pages 2 0 R >>")
            objs.Add("<< /Type /Pages /Kids [" & String.Join(" ", Enumerable.Range(0, pages).Select(Function(i) (4 + i * 2) & " 0 R")) & "] /Count " & pages & " >>")
            objs.Add("<< /Type /Font /Subtype /Type1 /BaseFont /Helvetica >>")
            For pg = 0 To pages - 1
                Dim sb As New Text.StringBuilder("BT /F1 11 Tf 56 780 Td 13 TL" & vbLf)
                For Each l In lines.Skip(pg * 60).Take(60)
                    ' Unlike Word's PDF export, which embeds fonts and keeps every character, any
                    ' character outside printable ASCII prints as a question mark.
                    Dim safe = New String(l.Select(Function(c) If(AscW(c) < 32 OrElse AscW(c) > 126, "?"c, c)).ToArray())
                    sb.Append("(" & safe.Replace("\", "\\").Replace("(", "\(").Replace(")", "\)") & ") Tj T*" & vbLf)
                Next
                sb.Append("ET")
                objs.Add("<< /Type /Page /Parent 2 0 R /MediaBox [0 0 612 792] /Resources << /Font << /F1 3 0 R >> >> /Contents " & (5 + pg * 2) & " 0 R >>")
                objs.Add("<< /Length " & sb.Length & " >>" & vbLf & "stream" & vbLf & sb.ToString() & vbLf & "endstream")
            Next
            Dim outp As New Text.StringBuilder("%PDF-1.4" & vbLf)
            Dim offs As New List(Of Integer)
            For i = 0 To objs.Count - 1
                offs.Add(outp.Length)
                outp.Append((i + 1) & " 0 obj" & vbLf & objs(i) & vbLf & "endobj" & vbLf)
            Next
            Dim xref = outp.Length
            outp.Append("xref" & vbLf & "0 " & (objs.Count + 1) & vbLf & "0000000000 65535 f " & vbLf)
            For Each o In offs : outp.Append(o.ToString("D10") & " 00000 n " & vbLf) : Next
            outp.Append("trailer" & vbLf & "<< /Size " & (objs.Count + 1) & " /Root 1 0 R >>" & vbLf & "startxref" & vbLf & xref & vbLf & "%%EOF")
            Return Text.Encoding.ASCII.GetBytes(outp.ToString())
        End Function
    End Class

End Namespace
