' Stand-in for PowerPoint's object model (Microsoft.Office.Interop.PowerPoint): slides and their notes
' pages, each a slide (or notes) part of the in-memory package.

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

        Default Public ReadOnly Property Item(ByVal Index As Integer) As Slide
            Get
                Dim all = Me.All()
                If Index < 1 OrElse Index > all.Count Then Throw New COMException("Slides.Item : Integer out of range. " & Index & " is not in the valid range of 1 to " & all.Count & ".")
                Return all(Index - 1)
            End Get
        End Property

        ''' <summary>A new slide at Index on the first master's layout of that kind (added to the master if missing).</summary>
        Public Function Add(ByVal Index As Integer, ByVal Layout As PpSlideLayout) As Slide
            If Index < 1 OrElse Index > Count + 1 Then Throw New COMException("Slides.Add : Index out of bounds.")
            Return Pres.Wrap(Pptx.NewSlide(Pres.Part, Index, Pptx.FindLayout(Pres.Part, Layout)))
        End Function

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return All().GetEnumerator()
        End Function
    End Class

    ''' <summary>A set of slides; here what NotesPage returns: the notes page, whose shapes it gives.</summary>
    Public Class SlideRange
        Private ReadOnly Page As Slide

        Friend Sub New(ByVal notes As Slide)
            Page = notes
        End Sub

        Public ReadOnly Property Shapes As Shapes
            Get
                Return Page.Shapes
            End Get
        End Property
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
            Tags = New Tags(slidePart, Function() Part.RootElement.GetFirstChild(Of P.CommonSlideData)())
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

        Public ReadOnly Property SlideNumber As Integer
            Get
                Return Pres.Slides.Ids().IndexOf(Id) + Pres.PageSetup.FirstSlideNumber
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
                Return New SlideRange(Pres.Wrap(Pptx.Notes(Pres.Part, Sp)))
            End Get
        End Property

        ''' <summary>The 1-based section holding the slide; 0 when the deck has no sections.</summary>
        Public ReadOnly Property SectionIndex As Integer
            Get
                Dim secs = Pres.SectionProperties.Sections()
                Dim sid = Id.Id.Value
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

        ''' <summary>Selects the slide in its deck's window, whose View.Slide then gives it; no window is drawn here.</summary>
        Public Sub [Select]()
            Pres.Windows(1).View.Slide = Me
        End Sub

        ''' <summary>
        ''' Writes a picture of the slide. No renderer is rebuilt: the picture is blank white, of the slide's
        ''' size at PowerPoint's ExportBitmapResolution (registry, 96 dpi by default), in the format FilterName
        ''' names (JPG, PNG or TIF). The add-in passes no scale (0, 0), so the picture keeps that size.
        ''' </summary>
        Public Sub Export(ByVal FileName As String, ByVal FilterName As String, Optional ByVal ScaleWidth As Integer = 0, Optional ByVal ScaleHeight As Integer = 0)
            Dim dpi = 96
            Try
                Dim v = Microsoft.Win32.Registry.GetValue("HKEY_CURRENT_USER\Software\Microsoft\Office\" & Pres.Application.Version & "\PowerPoint\Options", "ExportBitmapResolution", Nothing)
                If v IsNot Nothing Then dpi = CInt(v)
            Catch
            End Try
            Dim formats As New Dictionary(Of String, ImageFormat)(StringComparer.OrdinalIgnoreCase) From {{"JPG", ImageFormat.Jpeg}, {"PNG", ImageFormat.Png}, {"TIF", ImageFormat.Tiff}}
            Using bmp As New Bitmap(CInt(Pres.PageSetup.SlideWidth * dpi / 72), CInt(Pres.PageSetup.SlideHeight * dpi / 72))
                Using g = Graphics.FromImage(bmp)
                    g.Clear(Color.White)
                End Using
                bmp.Save(FileName, formats(FilterName))
            End Using
        End Sub
    End Class

End Namespace
