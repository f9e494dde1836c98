' Stand-in for PowerPoint's object model (Microsoft.Office.Interop.PowerPoint): a presentation, held in
' memory as an Open XML package, with its page setup, sections and slide tags.

Namespace Microsoft.Office.Interop.PowerPoint

    ''' <summary>
    ''' The presentation is read from and written to an in-memory package only. In PowerPoint,
    ''' Presentation has many more members, and Save and Close act on a document open in the
    ''' application.
    ''' </summary>
    Public Class Presentation
        Friend ReadOnly Doc As PresentationDocument
        Friend ReadOnly Wrappers As New Dictionary(Of OpenXmlPart, Slide)

        ''' <summary>bytes: a .pptx file's content, or Nothing for a new deck.</summary>
        Friend Sub New(ByVal app As Application, ByVal bytes As Byte(), ByVal untitledName As String, ByVal file As String)
            Application = app
            Dim ms As New IO.MemoryStream
            If bytes Is Nothing Then
                Doc = Pptx.NewPackage(ms)
            Else
                ms.Write(bytes, 0, bytes.Length)
                Doc = PresentationDocument.Open(ms, True)
                If Doc.PresentationPart Is Nothing Then Throw New COMException("Presentations.Open : PowerPoint can't read " & file & ", which holds no presentation.")
            End If
            SetName(If(file = "", untitledName, file))
            Slides = New Slides(Me)
            PageSetup = New PageSetup(Me)
            SectionProperties = New SectionProperties(Me)
        End Sub

        Private Sub SetName(ByVal file As String)
            Dim cut = file.LastIndexOfAny({"/"c, "\"c})
            _Name = file.Substring(cut + 1)
            _Path = If(cut < 0, "", file.Substring(0, cut))
            _FullName = file
        End Sub

        Friend ReadOnly Property Part As PresentationPart
            Get
                Return Doc.PresentationPart
            End Get
        End Property

        Public ReadOnly Property Application As Application
        Public ReadOnly Property Name As String
        Public ReadOnly Property Path As String
        Public ReadOnly Property FullName As String
        Public ReadOnly Property Slides As Slides
        Public ReadOnly Property PageSetup As PageSetup
        Public ReadOnly Property SectionProperties As SectionProperties
        Public ReadOnly Property Windows As New DocumentWindows

        ''' <summary>The slide wrapper of a slide or notes part, one per part.</summary>
        Friend Function Wrap(ByVal p As OpenXmlPart) As Slide
            Dim s As Slide = Nothing
            If Not Wrappers.TryGetValue(p, s) Then s = New Slide(Me, p) : Wrappers(p) = s
            Return s
        End Function

        ''' <summary>Saves to the file it came from; a deck never saved goes to My Documents under its name.</summary>
        Public Sub Save()
            SaveAs(If(Path = "", IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), Name & ".pptx"), FullName))
        End Sub

        ''' <summary>Writes the deck as .pptx/.pptm/.potx/.potm/.ppsx by the file's extension; a name without one gets .pptx.</summary>
        Public Sub SaveAs(ByVal FileName As String)
            If IO.Path.GetExtension(FileName) = "" Then FileName &= ".pptx"
            Dim type As PresentationDocumentType
            Select Case IO.Path.GetExtension(FileName).ToLowerInvariant()
                Case ".pptm" : type = PresentationDocumentType.MacroEnabledPresentation
                Case ".potx" : type = PresentationDocumentType.Template
                Case ".potm" : type = PresentationDocumentType.MacroEnabledTemplate
                Case ".ppsx" : type = PresentationDocumentType.Slideshow
                Case Else : type = PresentationDocumentType.Presentation
            End Select
            Dim pres = Part.Presentation
            If pres.SlideIdList IsNot Nothing AndAlso Not pres.SlideIdList.HasChildren Then pres.SlideIdList.Remove()
            Using fs As New IO.FileStream(FileName, IO.FileMode.Create)
                Using copy = Doc.Clone(fs, True)
                    If copy.DocumentType <> type Then copy.ChangeDocumentType(type)
                End Using
            End Using
            SetName(FileName)
        End Sub

        Public Sub Close()
            Application.Presentations.List.Remove(Me)
            If Application.Active Is Me Then Application.Active = Application.Presentations.List.LastOrDefault()
            Doc.Dispose()
        End Sub
    End Class

    ''' <summary>Slide size in points (1 point = 12700 EMU) and its named kind; the first slide's number.</summary>
    Public Class PageSetup
        Private ReadOnly Pres As Presentation

        Friend Sub New(ByVal p As Presentation)
            Pres = p
        End Sub

        Private ReadOnly Property Size As P.SlideSize
            Get
                Return Pres.Part.Presentation.SlideSize
            End Get
        End Property

        ''' <summary>
        ''' SlideWidth and SlideHeight are read-only and Friend here. In PowerPoint they are public
        ''' and can be set.
        ''' </summary>
        Friend ReadOnly Property SlideWidth As Single
            Get
                Return CSng(Size.Cx.Value / Pptx.Emu)
            End Get
        End Property

        Friend ReadOnly Property SlideHeight As Single
            Get
                Return CSng(Size.Cy.Value / Pptx.Emu)
            End Get
        End Property

        ''' <summary>The number the first slide shows: the file's firstSlideNum, 1 when it has none.</summary>
        Public ReadOnly Property FirstSlideNumber As Integer
            Get
                Dim first = Pres.Part.Presentation.FirstSlideNum
                Return If(first Is Nothing, 1, first.Value)
            End Get
        End Property

        Private Shared ReadOnly Kinds As New Dictionary(Of PpSlideSizeType, String) From {{PpSlideSizeType.ppSlideSizeOnScreen, "screen4x3:720:540"},
            {PpSlideSizeType.ppSlideSizeOnScreen16x9, "screen16x9:720:405"}}

        Public Property SlideSize As PpSlideSizeType
            Get
                Dim t = If(Size.Type Is Nothing, "", Size.Type.InnerText)
                Dim k = Kinds.FirstOrDefault(Function(x) x.Value.StartsWith(t & ":"))
                Return If(t = "" OrElse k.Value Is Nothing, PpSlideSizeType.ppSlideSizeCustom, k.Key)
            End Get
            Set(ByVal value As PpSlideSizeType)
                ' Only ppSlideSizeOnScreen and ppSlideSizeOnScreen16x9 can be set; any other value
                ' throws KeyNotFoundException. PowerPoint accepts the other PpSlideSizeType
                ' values.
                Dim f = Kinds(value).Split(":"c)
                Size.Cx = CInt(CSng(f(1)) * Pptx.Emu)
                Size.Cy = CInt(CSng(f(2)) * Pptx.Emu)
                Size.SetAttribute(New OpenXmlAttribute("type", "", f(0)))
            End Set
        End Property
    End Class

    ''' <summary>The deck's sections (PowerPoint 2010 p14:sectionLst), read from the file.</summary>
    Public Class SectionProperties
        Private ReadOnly Pres As Presentation

        Friend Sub New(ByVal p As Presentation)
            Pres = p
        End Sub

        Friend Function Sections() As List(Of P14.Section)
            Dim ext = Pres.Part.Presentation.PresentationExtensionList
            If ext Is Nothing Then Return New List(Of P14.Section)
            Return ext.Descendants(Of P14.Section)().ToList()
        End Function

        Public ReadOnly Property Count As Integer
            Get
                Return Sections().Count
            End Get
        End Property

        Public Function Name(ByVal sectionIndex As Integer) As String
            Return Sections()(sectionIndex - 1).Name.Value
        End Function

    End Class

    ''' <summary>
    ''' Tags of a slide, kept in its p:custDataLst and its user-defined tags part. Names are stored upper-case
    ''' as PowerPoint does; lookups ignore case and give "" when absent.
    ''' </summary>
    Public Class Tags
        Private ReadOnly Owner As OpenXmlPart
        Private ReadOnly Holder As Func(Of OpenXmlCompositeElement)

        Friend Sub New(ByVal part As OpenXmlPart, ByVal holderOfList As Func(Of OpenXmlCompositeElement))
            Owner = part
            Holder = holderOfList
        End Sub

        Private Function List(ByVal create As Boolean) As P.TagList
            Dim h = Holder()
            Dim cdl = h.GetFirstChild(Of P.CustomerDataList)()
            If cdl IsNot Nothing Then
                For Each t In cdl.Elements(Of P.CustomerDataTags)()
                    Return CType(Owner.GetPartById(t.Id), UserDefinedTagsPart).TagList
                Next
            End If
            If Not create Then Return Nothing
            Dim tp = Owner.AddNewPart(Of UserDefinedTagsPart)()
            tp.TagList = New P.TagList()
            If cdl Is Nothing Then cdl = New P.CustomerDataList() : h.AddChild(cdl)
            cdl.Append(New P.CustomerDataTags With {.Id = Owner.GetIdOfPart(tp)})
            Return tp.TagList
        End Function

        Private Function Entries() As List(Of P.Tag)
            Dim l = List(False)
            Return If(l Is Nothing, New List(Of P.Tag), l.Elements(Of P.Tag)().ToList())
        End Function

        Private Function Find(ByVal Name As String) As P.Tag
            Return Entries().FirstOrDefault(Function(t) String.Equals(t.Name.Value, Name, StringComparison.OrdinalIgnoreCase))
        End Function

        Default Public ReadOnly Property Item(ByVal Name As String) As String
            Get
                Dim t = Find(Name)
                Return If(t Is Nothing, "", t.Val.Value)
            End Get
        End Property

        Public Sub Add(ByVal Name As String, ByVal Value As String)
            Dim t = Find(Name)
            If t Is Nothing Then List(True).Append(New P.Tag With {.Name = Name.ToUpperInvariant(), .Val = If(Value, "")}) Else t.Val = If(Value, "")
        End Sub

        Public Sub Delete(ByVal Name As String)
            Dim t = Find(Name)
            If t IsNot Nothing Then t.Remove()
        End Sub
    End Class

End Namespace
