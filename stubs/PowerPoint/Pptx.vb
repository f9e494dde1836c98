' Stand-in for PowerPoint's object model: the .pptx package work behind it. A deck lives in memory as an
' Open XML package (DocumentFormat.OpenXml); this module builds the smallest valid parts PowerPoint needs
' (presentation, slide master, layouts, theme, notes master) and the slides, placeholders and notes.

Namespace Microsoft.Office.Interop.PowerPoint

    ''' <summary>
    ''' Only ppLayoutTitle, ppLayoutText and ppLayoutBlank get a layout from this module, since
    ''' AddLayout names only those three kinds. PowerPoint's Slides.Add accepts any PpSlideLayout.
    ''' </summary>
    Friend Module Pptx

        Friend Const NS As String = "xmlns:a=""http://schemas.openxmlformats.org/drawingml/2006/main"" " &
            "xmlns:r=""http://schemas.openxmlformats.org/officeDocument/2006/relationships"" " &
            "xmlns:p=""http://schemas.openxmlformats.org/presentationml/2006/main"""
        Friend Const Emu As Double = 12700

        ''' <summary>The OOXML slide layout types; PpSlideLayout n is entry n-1.</summary>
        Friend ReadOnly LayoutKinds As String() = ("title,tx,twoColTx,tbl,txAndChart,chartAndTx,dgm,chart,txAndClipArt," &
            "clipArtAndTx,titleOnly,blank,txAndObj,objAndTx,objOnly,obj,txAndMedia,mediaAndTx,objOverTx,txOverObj," &
            "txAndTwoObj,twoObjAndTx,twoObjOverTx,fourObj,vertTx,clipArtAndVertTx,vertTitleAndTx," &
            "vertTitleAndTxOverChart,twoObj,objAndTwoObj,twoObjAndObj,cust,secHead,twoTxTwoObj,objTx,picTx").Split(","c)

        Private ReadOnly PhKinds As String() = "title,body,ctrTitle,subTitle,title,body,obj,chart,clipArt,media,dgm,tbl,sldNum,hdr,ftr,dt,obj,pic".Split(","c)

        Private Const NvGroup As String = "<p:nvGrpSpPr><p:cNvPr id=""1"" name=""""/><p:cNvGrpSpPr/><p:nvPr/></p:nvGrpSpPr><p:grpSpPr/>"
        Private Const ClrMap As String = "bg1=""lt1"" tx1=""dk1"" bg2=""lt2"" tx2=""dk2"" accent1=""accent1"" accent2=""accent2"" " &
            "accent3=""accent3"" accent4=""accent4"" accent5=""accent5"" accent6=""accent6"" hlink=""hlink"" folHlink=""folHlink"""

        Friend Function Xml(ByVal root As String, ByVal inner As String, Optional ByVal attrs As String = "") As String
            Return "<" & root & " " & NS & " " & attrs & ">" & inner & "</" & root & ">"
        End Function

        Private Function Xfrm(ByVal x As Double, ByVal y As Double, ByVal w As Double, ByVal h As Double) As String
            Return String.Format("<a:xfrm><a:off x=""{0}"" y=""{1}""/><a:ext cx=""{2}"" cy=""{3}""/></a:xfrm>", CLng(x), CLng(y), CLng(w), CLng(h))
        End Function

        ''' <summary>A placeholder shape; with a frame (EMU) for masters and layouts, without one on slides.</summary>
        Friend Function PhShape(ByVal id As Integer, ByVal name As String, ByVal ph As String, Optional ByVal frame As String = "") As String
            Return "<p:sp><p:nvSpPr><p:cNvPr id=""" & id & """ name=""" & name & """/><p:cNvSpPr><a:spLocks noGrp=""1""/></p:cNvSpPr>" &
                "<p:nvPr>" & ph & "</p:nvPr></p:nvSpPr><p:spPr>" & frame & "</p:spPr><p:txBody><a:bodyPr/><a:lstStyle/><a:p><a:endParaRPr lang=""en-US""/></a:p></p:txBody></p:sp>"
        End Function

        Private Function Theme() As String
            Dim clr = ("dk1:000000,lt1:FFFFFF,dk2:44546A,lt2:E7E6E6,accent1:4472C4,accent2:ED7D31,accent3:A5A5A5,accent4:FFC000," &
                "accent5:5B9BD5,accent6:70AD47,hlink:0563C1,folHlink:954F72").Split(","c).Select(Function(c) "<a:" & c.Split(":"c)(0) & "><a:srgbClr val=""" & c.Split(":"c)(1) & """/></a:" & c.Split(":"c)(0) & ">")
            Dim fill = "<a:solidFill><a:schemeClr val=""phClr""/></a:solidFill>"
            Dim three = Function(s As String) s & s & s
            Return Xml("a:theme", "<a:themeElements><a:clrScheme name=""Office"">" & String.Concat(clr) & "</a:clrScheme>" &
                "<a:fontScheme name=""Office""><a:majorFont><a:latin typeface=""Calibri Light""/><a:ea typeface=""""/><a:cs typeface=""""/></a:majorFont>" &
                "<a:minorFont><a:latin typeface=""Calibri""/><a:ea typeface=""""/><a:cs typeface=""""/></a:minorFont></a:fontScheme>" &
                "<a:fmtScheme name=""Office""><a:fillStyleLst>" & three(fill) & "</a:fillStyleLst><a:lnStyleLst>" & three("<a:ln w=""6350"">" & fill & "</a:ln>") &
                "</a:lnStyleLst><a:effectStyleLst>" & three("<a:effectStyle><a:effectLst/></a:effectStyle>") & "</a:effectStyleLst><a:bgFillStyleLst>" &
                three(fill) & "</a:bgFillStyleLst></a:fmtScheme></a:themeElements><a:objectDefaults/><a:extraClrSchemeLst/>", "name=""Office Theme""")
        End Function

        ''' <summary>A new deck: presentation, one slide master with its theme and a Title Slide layout, no slides (16:9).</summary>
        Friend Function NewPackage(ByVal ms As IO.MemoryStream) As PresentationDocument
            ' The new deck's master gets a single Title Slide layout here. A new deck in
            ' PowerPoint has a master that carries its full set of standard layouts.
            Dim doc = PresentationDocument.Create(ms, PresentationDocumentType.Presentation)
            Dim pp = doc.AddPresentationPart()
            Dim mp = pp.AddNewPart(Of SlideMasterPart)()
            Dim tp = mp.AddNewPart(Of ThemePart)()
            tp.Theme = New A.Theme(Theme())
            pp.AddPart(tp)
            pp.Presentation = New P.Presentation(Xml("p:presentation", "<p:sldMasterIdLst><p:sldMasterId id=""2147483648"" r:id=""" & pp.GetIdOfPart(mp) & """/></p:sldMasterIdLst>" &
                "<p:sldSz cx=""12192000"" cy=""6858000""/><p:notesSz cx=""6858000"" cy=""9144000""/>", "saveSubsetFonts=""1"""))
            Dim w = 12192000.0, h = 6858000.0
            Dim lvl = Function(sz As Integer) "<a:lvl1pPr><a:defRPr sz=""" & sz & """/></a:lvl1pPr>"
            mp.SlideMaster = New P.SlideMaster(Xml("p:sldMaster", "<p:cSld><p:spTree>" & NvGroup &
                PhShape(2, "Title Placeholder 1", "<p:ph type=""title""/>", Xfrm(w * 0.07, h * 0.05, w * 0.86, h * 0.2)) &
                PhShape(3, "Text Placeholder 2", "<p:ph type=""body"" idx=""1""/>", Xfrm(w * 0.07, h * 0.27, w * 0.86, h * 0.65)) &
                "</p:spTree></p:cSld><p:clrMap " & ClrMap & "/><p:sldLayoutIdLst/><p:txStyles><p:titleStyle>" & lvl(4400) & "</p:titleStyle><p:bodyStyle>" &
                lvl(2800) & "</p:bodyStyle><p:otherStyle>" & lvl(1800) & "</p:otherStyle></p:txStyles>"))
            AddLayout(mp, PpSlideLayout.ppLayoutTitle)
            Return doc
        End Function

        ''' <summary>Adds to a master a layout of the given kind (title, text or blank) with the placeholders PowerPoint gives it.</summary>
        Friend Function AddLayout(ByVal mp As SlideMasterPart, ByVal kind As PpSlideLayout) As SlideLayoutPart
            Dim pp = mp.GetParentParts().OfType(Of PresentationPart)().First()
            Dim w = CDbl(pp.Presentation.SlideSize.Cx.Value), h = CDbl(pp.Presentation.SlideSize.Cy.Value)
            Dim k = LayoutKinds(kind - 1)
            ' Any kind other than title, tx or blank has no entry in this dictionary, so names(k)
            ' throws KeyNotFoundException.
            Dim names As New Dictionary(Of String, String) From {{"title", "Title Slide"}, {"tx", "Title and Text"}, {"blank", "Blank"}}
            Dim sps As String
            Select Case k
                Case "title"
                    sps = PhShape(2, "Title 1", "<p:ph type=""ctrTitle""/>", Xfrm(w * 0.125, h * 0.16, w * 0.75, h * 0.34)) &
                          PhShape(3, "Subtitle 2", "<p:ph type=""subTitle"" idx=""1""/>", Xfrm(w * 0.125, h * 0.52, w * 0.75, h * 0.24))
                Case "blank"
                    sps = ""
                Case Else
                    sps = PhShape(2, "Title 1", "<p:ph type=""title""/>", Xfrm(w * 0.07, h * 0.05, w * 0.86, h * 0.2)) &
                          PhShape(3, "Content Placeholder 2", "<p:ph type=""body"" idx=""1""/>", Xfrm(w * 0.07, h * 0.27, w * 0.86, h * 0.65))
            End Select
            Dim lp = mp.AddNewPart(Of SlideLayoutPart)()
            lp.SlideLayout = New P.SlideLayout(Xml("p:sldLayout", "<p:cSld name=""" & names(k) & """><p:spTree>" & NvGroup & sps &
                "</p:spTree></p:cSld><p:clrMapOvr><a:masterClrMapping/></p:clrMapOvr>", "type=""" & k & """ preserve=""1"""))
            lp.AddPart(mp)
            Dim ids = pp.Presentation.SlideMasterIdList.Elements(Of P.SlideMasterId)().Select(Function(m) CLng(m.Id.Value)).ToList()
            For Each m In pp.SlideParts.Select(Function(x) x.SlideLayoutPart.SlideMasterPart).Concat(pp.SlideMasterParts).Distinct()
                ids.AddRange(m.SlideMaster.SlideLayoutIdList.Elements(Of P.SlideLayoutId)().Select(Function(l) CLng(l.Id.Value)))
            Next
            mp.SlideMaster.SlideLayoutIdList.Append(New P.SlideLayoutId With {.Id = CUInt(ids.Max() + 1), .RelationshipId = mp.GetIdOfPart(lp)})
            Return lp
        End Function

        Friend Function LayoutKind(ByVal lp As SlideLayoutPart) As PpSlideLayout
            Dim t = If(lp.SlideLayout.Type Is Nothing, "cust", lp.SlideLayout.Type.InnerText)
            Return CType(Array.IndexOf(LayoutKinds, t) + 1, PpSlideLayout)
        End Function

        ''' <summary>The layout of a kind in the deck's first master, added when the master has none (as PowerPoint does).</summary>
        Friend Function FindLayout(ByVal pp As PresentationPart, ByVal kind As PpSlideLayout) As SlideLayoutPart
            Dim mp = Masters(pp).First()
            Dim lp = Layouts(mp).FirstOrDefault(Function(l) LayoutKind(l) = kind)
            ' Since PowerPoint 2007 "Title and Content" (obj) serves for Text too.
            If lp Is Nothing AndAlso kind = PpSlideLayout.ppLayoutText Then lp = Layouts(mp).FirstOrDefault(Function(l) LayoutKind(l) = PpSlideLayout.ppLayoutObject)
            Return If(lp, AddLayout(mp, kind))
        End Function

        Friend Function Masters(ByVal pp As PresentationPart) As List(Of SlideMasterPart)
            Return pp.Presentation.SlideMasterIdList.Elements(Of P.SlideMasterId)().Select(Function(m) CType(pp.GetPartById(m.RelationshipId), SlideMasterPart)).ToList()
        End Function

        Friend Function Layouts(ByVal mp As SlideMasterPart) As List(Of SlideLayoutPart)
            Return mp.SlideMaster.SlideLayoutIdList.Elements(Of P.SlideLayoutId)().Select(Function(l) CType(mp.GetPartById(l.RelationshipId), SlideLayoutPart)).ToList()
        End Function

        Friend Function Tree(ByVal part As OpenXmlPart) As P.ShapeTree
            Return part.RootElement.GetFirstChild(Of P.CommonSlideData)().ShapeTree
        End Function

        Friend Function Ph(ByVal el As OpenXmlElement) As P.PlaceholderShape
            Dim nv = el.Descendants(Of P.ApplicationNonVisualDrawingProperties)().FirstOrDefault()
            Return If(nv Is Nothing, Nothing, nv.PlaceholderShape)
        End Function

        Friend Function PhKind(ByVal ph As P.PlaceholderShape) As String
            Return If(ph.Type Is Nothing, "obj", ph.Type.InnerText)
        End Function

        Friend Function PhType(ByVal ph As P.PlaceholderShape) As PpPlaceholderType
            Dim k = PhKind(ph), vert = ph.Orientation IsNot Nothing AndAlso ph.Orientation.InnerText = "vert"
            If k = "title" AndAlso vert Then Return PpPlaceholderType.ppPlaceholderVerticalTitle
            If k = "body" AndAlso vert Then Return PpPlaceholderType.ppPlaceholderVerticalBody
            If k = "obj" AndAlso vert Then Return PpPlaceholderType.ppPlaceholderVerticalObject
            Dim i = Array.IndexOf(PhKinds, k)
            Return If(i < 0, PpPlaceholderType.ppPlaceholderObject, CType(i + 1, PpPlaceholderType))
        End Function

        Friend Function IsTitle(ByVal ph As P.PlaceholderShape) As Boolean
            Return PhKind(ph) = "title" OrElse PhKind(ph) = "ctrTitle"
        End Function

        ''' <summary>The layout's content placeholders (not date, footer, slide number).</summary>
        Private Function LayoutPhs(ByVal lp As SlideLayoutPart) As List(Of P.Shape)
            Return Tree(lp).Elements(Of P.Shape)().Where(Function(s) Ph(s) IsNot Nothing AndAlso Not {"dt", "ftr", "sldNum", "hdr"}.Contains(PhKind(Ph(s)))).ToList()
        End Function

        Private Function NextId(ByVal tree As P.ShapeTree) As Integer
            Dim ids = tree.Descendants(Of P.NonVisualDrawingProperties)().Select(Function(n) CInt(n.Id.Value))
            Return If(ids.Any(), ids.Max(), 1) + 1
        End Function

        Private Function SlidePh(ByVal tree As P.ShapeTree, ByVal layoutShape As P.Shape) As P.Shape
            Dim id = NextId(tree)
            Dim name = layoutShape.NonVisualShapeProperties.NonVisualDrawingProperties.Name.Value
            name = name.Substring(0, name.LastIndexOf(" "c) + 1) & (id - 1)
            Dim sp = New P.Shape(PhShape(id, name, "").Replace("<p:sp>", "<p:sp " & NS & ">"))
            sp.NonVisualShapeProperties.ApplicationNonVisualDrawingProperties.Append(Ph(layoutShape).CloneNode(True))
            Return sp
        End Function

        ''' <summary>A new slide on a layout, with that layout's empty placeholders, put at a 1-based position.</summary>
        Friend Function NewSlide(ByVal pp As PresentationPart, ByVal index As Integer, ByVal lp As SlideLayoutPart) As SlidePart
            Dim sp = pp.AddNewPart(Of SlidePart)()
            sp.Slide = New P.Slide(Xml("p:sld", "<p:cSld><p:spTree>" & NvGroup & "</p:spTree></p:cSld><p:clrMapOvr><a:masterClrMapping/></p:clrMapOvr>"))
            sp.AddPart(lp)
            For Each s In LayoutPhs(lp)
                sp.Slide.CommonSlideData.ShapeTree.Append(SlidePh(sp.Slide.CommonSlideData.ShapeTree, s))
            Next
            Dim pres = pp.Presentation
            If pres.SlideIdList Is Nothing Then pres.AddChild(New P.SlideIdList())
            Dim ids = pres.SlideIdList.Elements(Of P.SlideId)().ToList()
            Dim sid As New P.SlideId With {.Id = CUInt(If(ids.Any(), ids.Max(Function(x) x.Id.Value), 255UI) + 1UI), .RelationshipId = pp.GetIdOfPart(sp)}
            ' An index past the end appends the slide here, and an index below 1 puts it first.
            ' PowerPoint's Slides.Add raises an error for an index outside 1 to Count+1.
            If index - 1 < ids.Count Then ids(System.Math.Max(index - 1, 0)).InsertBeforeSelf(sid) Else pres.SlideIdList.Append(sid)
            Return sp
        End Function

        ''' <summary>
        ''' Moves a slide to another layout as PowerPoint does: each placeholder of the new layout takes the
        ''' text of an old one of the same role (title or body); old placeholders left empty are dropped.
        ''' </summary>
        Friend Sub ApplyLayout(ByVal sp As SlidePart, ByVal lp As SlideLayoutPart)
            If sp.SlideLayoutPart Is lp Then Return
            sp.DeletePart(sp.SlideLayoutPart)
            sp.AddPart(lp)
            Dim tree = sp.Slide.CommonSlideData.ShapeTree
            Dim olds = tree.Elements(Of P.Shape)().Where(Function(s) Ph(s) IsNot Nothing).ToList()
            For Each ls In LayoutPhs(lp)
                Dim t = IsTitle(Ph(ls))
                Dim match = olds.FirstOrDefault(Function(o) IsTitle(Ph(o)) = t)
                If match Is Nothing Then
                    tree.Append(SlidePh(tree, ls))
                Else
                    olds.Remove(match)
                    Ph(match).Remove()
                    match.NonVisualShapeProperties.ApplicationNonVisualDrawingProperties.PrependChild(CType(Ph(ls).CloneNode(True), P.PlaceholderShape))
                    If match.ShapeProperties.Transform2D IsNot Nothing Then match.ShapeProperties.Transform2D.Remove()
                End If
            Next
            For Each o In olds
                If o.TextBody Is Nothing OrElse o.TextBody.InnerText = "" Then o.Remove()
            Next
        End Sub

        ''' <summary>The notes page of a slide, made on first use with the deck's notes master (made too if missing).</summary>
        Friend Function Notes(ByVal pp As PresentationPart, ByVal sp As SlidePart) As NotesSlidePart
            If sp.NotesSlidePart IsNot Nothing Then Return sp.NotesSlidePart
            Dim nm = pp.NotesMasterPart
            Dim w = 6858000.0, h = 9144000.0
            Dim img = Function(id As Integer, f As String) "<p:sp><p:nvSpPr><p:cNvPr id=""" & id & """ name=""Slide Image Placeholder " & (id - 1) & """/><p:cNvSpPr><a:spLocks noGrp=""1"" noRot=""1"" noChangeAspect=""1""/></p:cNvSpPr>" &
                "<p:nvPr><p:ph type=""sldImg"" idx=""2""/></p:nvPr></p:nvSpPr><p:spPr>" & f & "</p:spPr></p:sp>"
            If nm Is Nothing Then
                nm = pp.AddNewPart(Of NotesMasterPart)()
                Dim tp = nm.AddNewPart(Of ThemePart)()
                tp.Theme = New A.Theme(Theme())
                nm.NotesMaster = New P.NotesMaster(Xml("p:notesMaster", "<p:cSld><p:spTree>" & NvGroup & img(2, Xfrm(w * 0.1, h * 0.08, w * 0.8, h * 0.38)) &
                    PhShape(3, "Notes Placeholder 2", "<p:ph type=""body"" sz=""quarter"" idx=""3""/>", Xfrm(w * 0.1, h * 0.5, w * 0.8, h * 0.4)) &
                    "</p:spTree></p:cSld><p:clrMap " & ClrMap & "/>"))
                pp.Presentation.AddChild(New P.NotesMasterIdList(New P.NotesMasterId With {.Id = pp.GetIdOfPart(nm)}))
            End If
            Dim np = sp.AddNewPart(Of NotesSlidePart)()
            np.NotesSlide = New P.NotesSlide(Xml("p:notes", "<p:cSld><p:spTree>" & NvGroup & img(2, "") &
                PhShape(3, "Notes Placeholder 2", "<p:ph type=""body"" idx=""1""/>") & "</p:spTree></p:cSld><p:clrMapOvr><a:masterClrMapping/></p:clrMapOvr>"))
            np.AddPart(nm)
            np.AddPart(sp)
            Return np
        End Function

    End Module

End Namespace
