' Stand-in for PowerPoint's object model (Microsoft.Office.Interop.PowerPoint): slides, slide ranges and
' notes pages, each a slide (or notes) part of the in-memory package.

Namespace Microsoft.Office.Interop.PowerPoint

    Public Class Slides
        Implements IEnumerable

        Private ReadOnly Pres As Presentation

        Friend Sub New(ByVal p As Presentation)
            Pres = p
        End Sub

        Friend Function Ids() As List(Of P.SlideId)
            Dim l = Pres.Part.Presentation.SlideIdList
            Return If(l Is Nothing, New List(Of P.SlideId), l.Elements(Of P.SlideId)().ToList())
        End Function

        Friend Function All() As List(Of Slide)
            Return Ids().Select(Function(i) Pres.Wrap(Pres.Part.GetPartById(i.RelationshipId))).ToList()
        End Function

        Public ReadOnly Property Count As Integer
            Get
                Return Ids().Count
            End Get
        End Property

        ''' <summary>By 1-based index, or by slide name.</summary>
        Default Public ReadOnly Property Item(ByVal Index As Object) As Slide
            Get
                Dim all = Me.All()
                If TypeOf Index Is String Then
                    Dim s = all.FirstOrDefault(Function(x) String.Equals(x.Name, CStr(Index), StringComparison.OrdinalIgnoreCase))
                    If s Is Nothing Then Throw New COMException("Slides.Item : Item " & CStr(Index) & " not found in the Slides collection.")
                    Return s
                End If
                Dim i = CInt(Index)
                If i < 1 OrElse i > all.Count Then Throw New COMException("Slides.Item : Integer out of range. " & i & " is not in the valid range of 1 to " & all.Count & ".")
                Return all(i - 1)
            End Get
        End Property

        ''' <summary>A new slide at Index on the first master's layout of that kind (added to the master if missing).</summary>
        Public Function Add(ByVal Index As Integer, ByVal Layout As PpSlideLayout) As Slide
            Return AddSlide(Index, New CustomLayout(Pptx.FindLayout(Pres.Part, Layout)))
        End Function

        Public Function AddSlide(ByVal Index As Integer, ByVal pCustomLayout As CustomLayout) As Slide
            If Index < 1 OrElse Index > Count + 1 Then Throw New COMException("Slides.AddSlide : Index out of bounds.")
            Return Pres.Wrap(Pptx.NewSlide(Pres.Part, Index, pCustomLayout.Part))
        End Function

        ''' <summary>All slides, or those at an index, a name, or an array of them.</summary>
        Public Function Range(Optional ByVal Index As Object = Nothing) As SlideRange
            If Index Is Nothing Then Return New SlideRange(All())
            If TypeOf Index Is Array AndAlso Not TypeOf Index Is String Then Return New SlideRange(CType(Index, Array).Cast(Of Object)().Select(Function(i) Item(i)).ToList())
            Return New SlideRange(New List(Of Slide) From {Item(Index)})
        End Function

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return All().GetEnumerator()
        End Function
    End Class

    ''' <summary>A set of slides (also what NotesPage returns); with one slide its shapes and tags are that slide's.</summary>
    Public Class SlideRange
        Implements IEnumerable

        Private ReadOnly List As List(Of Slide)

        Friend Sub New(ByVal slides As List(Of Slide))
            List = slides
        End Sub

        Public ReadOnly Property Shapes As Shapes
            Get
                Return List(0).Shapes
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return List.GetEnumerator()
        End Function
    End Class

    ''' <summary>A slide, or a notes page (a slide wrapper over the notes part).</summary>
    Public Class Slide
        Friend ReadOnly Pres As Presentation
        Friend ReadOnly Part As OpenXmlPart
        Friend Deleted As Boolean

        Friend Sub New(ByVal p As Presentation, ByVal slidePart As OpenXmlPart)
            Pres = p
            Part = slidePart
            Shapes = New Shapes(Me)
            Tags = New Tags(p, slidePart, Function() Part.RootElement.GetFirstChild(Of P.CommonSlideData)())
        End Sub

        Public ReadOnly Property Shapes As Shapes
        Public ReadOnly Property Tags As Tags

        Private ReadOnly Property Sp As SlidePart
            Get
                If Deleted Then Throw New COMException("Object does not exist.")
                If TypeOf Part Is NotesSlidePart Then Return CType(Part, NotesSlidePart).SlidePart
                Return CType(Part, SlidePart)
            End Get
        End Property

        Private ReadOnly Property Id As P.SlideId
            Get
                Dim rid = Pres.Part.GetIdOfPart(Sp)
                Return Pres.Slides.Ids().First(Function(i) i.RelationshipId.Value = rid)
            End Get
        End Property

        Public ReadOnly Property SlideIndex As Integer
            Get
                Return Pres.Slides.Ids().IndexOf(Id) + 1
            End Get
        End Property

        Public ReadOnly Property SlideNumber As Integer
            Get
                Dim first = Pres.Part.Presentation.FirstSlideNum
                Return SlideIndex + If(first Is Nothing, 1, first.Value) - 1
            End Get
        End Property

        Public ReadOnly Property SlideID As Integer
            Get
                Return CInt(Id.Id.Value)
            End Get
        End Property

        Public ReadOnly Property Name As String
            Get
                Dim n = CType(Part.RootElement.GetFirstChild(Of P.CommonSlideData)(), P.CommonSlideData).Name
                Return If(n Is Nothing OrElse n.Value = "", "Slide" & SlideID, n.Value)
            End Get
        End Property

        ''' <summary>The layout kind; setting it moves the slide to that layout, keeping title and body text.</summary>
        Public Property Layout As PpSlideLayout
            Get
                Return Pptx.LayoutKind(Sp.SlideLayoutPart)
            End Get
            Set(ByVal value As PpSlideLayout)
                If value = Layout Then Return
                Pptx.ApplyLayout(Sp, Pptx.FindLayout(Pres.Part, value))
            End Set
        End Property

        ''' <summary>The notes page: Shapes.Placeholders(2) holds the notes text.</summary>
        Public ReadOnly Property NotesPage As SlideRange
            Get
                Return New SlideRange(New List(Of Slide) From {Pres.Wrap(Pptx.Notes(Pres.Part, Sp))})
            End Get
        End Property

        ''' <summary>The 1-based section holding the slide; 0 when the deck has no sections.</summary>
        Public ReadOnly Property SectionIndex As Integer
            Get
                Dim secs = Pres.SectionProperties.Sections()
                Dim sid = CUInt(SlideID)
                Return secs.FindIndex(Function(s) s.Descendants(Of P14.SectionSlideIdListEntry)().Any(Function(e) e.Id.Value = sid)) + 1
            End Get
        End Property

        ''' <summary>Takes the slide, its notes and its place in a section out of the deck.</summary>
        Public Sub Delete()
            Dim sid = Id
            For Each sec In Pres.SectionProperties.Sections()
                For Each e In sec.Descendants(Of P14.SectionSlideIdListEntry)().ToList()
                    If e.Id.Value = sid.Id.Value Then e.Remove()
                Next
            Next
            Dim part = Sp
            sid.Remove()
            Pres.Part.DeletePart(part)
            Pres.Wrappers.Remove(part)
            Deleted = True
        End Sub

        ''' <summary>Shows the slide in the deck's window.</summary>
        Public Sub [Select]()
            If Pres.Windows.Count = 0 Then Throw New COMException("Slide.Select : Invalid request.  The window must be active.")
            Pres.Windows(1).View.GotoSlide(SlideIndex)
        End Sub

        ''' <summary>
        ''' Writes a picture of the slide. No renderer is rebuilt: the picture is blank white, of the slide's
        ''' aspect, sized by ScaleWidth/ScaleHeight in pixels or else at PowerPoint's ExportBitmapResolution
        ''' (registry, 96 dpi by default), in the format FilterName names (JPG, PNG, GIF, BMP, TIF; others PNG).
        ''' </summary>
        Public Sub Export(ByVal FileName As String, ByVal FilterName As String, Optional ByVal ScaleWidth As Integer = 0, Optional ByVal ScaleHeight As Integer = 0)
            Dim w = Pres.PageSetup.SlideWidth, h = Pres.PageSetup.SlideHeight
            If ScaleWidth <= 0 AndAlso ScaleHeight <= 0 Then
                Dim dpi = 96
                Try
                    Dim v = Microsoft.Win32.Registry.GetValue("HKEY_CURRENT_USER\Software\Microsoft\Office\" & Pres.Application.Version & "\PowerPoint\Options", "ExportBitmapResolution", Nothing)
                    If v IsNot Nothing Then dpi = CInt(v)
                Catch
                End Try
                ScaleWidth = CInt(w * dpi / 72)
            End If
            If ScaleWidth <= 0 Then ScaleWidth = CInt(ScaleHeight * w / h)
            If ScaleHeight <= 0 Then ScaleHeight = CInt(ScaleWidth * h / w)
            Dim formats As New Dictionary(Of String, ImageFormat)(StringComparer.OrdinalIgnoreCase) From {{"JPG", ImageFormat.Jpeg}, {"JPEG", ImageFormat.Jpeg},
                {"PNG", ImageFormat.Png}, {"GIF", ImageFormat.Gif}, {"BMP", ImageFormat.Bmp}, {"TIF", ImageFormat.Tiff}, {"TIFF", ImageFormat.Tiff}}
            Dim key = If(FilterName, "").Trim().TrimStart("."c)
            If Not formats.ContainsKey(key) Then key = IO.Path.GetExtension(FileName).TrimStart("."c)
            Using bmp As New Bitmap(ScaleWidth, ScaleHeight)
                Using g = Graphics.FromImage(bmp)
                    g.Clear(Color.White)
                End Using
                bmp.Save(FileName, If(formats.ContainsKey(key), formats(key), ImageFormat.Png))
            End Using
        End Sub
    End Class

End Namespace
