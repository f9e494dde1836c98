' Stand-in for Word's object model: sections, their page setup, page borders, headers and footers.
Namespace Microsoft.Office.Interop.Word

    Public Class PageSetup
        Public Property Orientation As WdOrientation = WdOrientation.wdOrientPortrait
        Public Property PageWidth As Single = 612
        Public Property PageHeight As Single = 792
        Public Property TopMargin As Single = 72
        Public Property BottomMargin As Single = 72
        Public Property LeftMargin As Single = 72
        Public Property RightMargin As Single = 72

        Friend Sub CopyTo(ByVal p As PageSetup)
            p.Orientation = Orientation : p.PageWidth = PageWidth : p.PageHeight = PageHeight
            p.TopMargin = TopMargin : p.BottomMargin = BottomMargin : p.LeftMargin = LeftMargin : p.RightMargin = RightMargin
        End Sub
    End Class

    ''' <summary>A header or footer: a story of its own with its own floating shapes.</summary>
    Public Class HeaderFooter
        Friend ReadOnly St As Story
        Public ReadOnly Property Index As WdHeaderFooterIndex

        Friend Sub New(ByVal d As Document, ByVal i As WdHeaderFooterIndex, ByVal header As Boolean)
            St = New Story(d) : Index = i
            St.Chars(0).P.Style = If(header, "Header", "Footer")
        End Sub

        Public ReadOnly Property Shapes As Shapes
            Get
                Return St.Shapes
            End Get
        End Property

        ''' <summary>
        ''' In this stub, Exists depends on content. A first-page or even-pages header counts as
        ''' existing only once its story holds more than its starting character, or has shapes. In
        ''' Word, it follows the section's first-page and odd-and-even settings, and it can be set.
        ''' </summary>
        Public ReadOnly Property Exists As Boolean
            Get
                Return Index = WdHeaderFooterIndex.wdHeaderFooterPrimary OrElse St.Count > 1 OrElse St.Shapes.Count > 0
            End Get
        End Property
    End Class

    Public Class HeadersFooters
        Inherits Coll(Of HeaderFooter)

        Friend Sub New(ByVal l As List(Of HeaderFooter))
            MyBase.New(l)
        End Sub

        ''' <summary>
        ''' Here an index that no header has makes First throw InvalidOperationException. Word
        ''' raises a COM error instead.
        ''' </summary>
        Default Public Overrides ReadOnly Property Item(ByVal Index As Object) As HeaderFooter
            Get
                Return List.First(Function(h) h.Index = CInt(Index))
            End Get
        End Property
    End Class

    ''' <summary>
    ''' A section. The last section of a document is held by the document; each earlier one by the section
    ''' break character (ChrW(12) carrying it) that ends it.
    ''' </summary>
    Public Class Section
        Friend ReadOnly Doc As Document
        Friend ReadOnly HeaderList As New List(Of HeaderFooter)
        Friend ReadOnly FooterList As New List(Of HeaderFooter)

        Friend Sub New(ByVal d As Document)
            Doc = d
            For Each i In {WdHeaderFooterIndex.wdHeaderFooterPrimary, WdHeaderFooterIndex.wdHeaderFooterFirstPage, WdHeaderFooterIndex.wdHeaderFooterEvenPages}
                HeaderList.Add(New HeaderFooter(d, i, True))
                FooterList.Add(New HeaderFooter(d, i, False))
            Next
        End Sub

        Public ReadOnly Property PageSetup As New PageSetup
        Public ReadOnly Property Borders As New Borders

        Public ReadOnly Property Headers As HeadersFooters
            Get
                Return New HeadersFooters(HeaderList)
            End Get
        End Property

        Public ReadOnly Property Range As Range
            Get
                Dim st = Doc.Story
                Dim a = 0
                For i = 0 To st.Count - 1
                    If st.Chars(i).Sec Is Me Then Return New Range(st, a, i + 1)
                    If st.Chars(i).Sec IsNot Nothing Then a = i + 1
                Next
                Return New Range(st, a, st.Count)
            End Get
        End Property
    End Class

    Public Class Sections
        Inherits Coll(Of Section)

        Friend Sub New(ByVal d As Document)
            MyBase.New(d.Story.Chars.Where(Function(c) c.Sec IsNot Nothing).Select(Function(c) c.Sec).Concat(d.SectionList).ToList())
        End Sub

    End Class

End Namespace
