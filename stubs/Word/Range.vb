' Stand-in for Word's object model: Range (a tracked span [Start, End) of a story) and the views made on it.
Namespace Microsoft.Office.Interop.Word

    Public Class Range
        Friend St As Story
        Friend S As Integer, E As Integer

        Friend Sub New(ByVal story As Story, ByVal a As Integer, ByVal b As Integer)
            St = story
            SetSpan(a, b)
            story.Track(Me)
        End Sub

        Friend Sub SetSpan(ByVal a As Integer, ByVal b As Integer)
            Dim n = St.Count
            S = Math.Max(0, Math.Min(a, n)) : E = Math.Max(S, Math.Min(b, n))
        End Sub

        ''' <summary>
        ''' Start and End can be set in Word; here they are read-only, so a span changes only
        ''' through SetRange and the insert, move and delete methods.
        ''' </summary>
        Public ReadOnly Property Start As Integer
            Get
                Return S
            End Get
        End Property

        Public ReadOnly Property [End] As Integer
            Get
                Return E
            End Get
        End Property

        Public Sub SetRange(ByVal Start As Integer, ByVal [End] As Integer)
            SetSpan(Start, [End])
        End Sub

        Public ReadOnly Property Document As Document
            Get
                Return St.Doc
            End Get
        End Property

        Public Function Duplicate() As Range
            Return New Range(St, S, E)
        End Function

        Public Property Text As String
            Get
                Return St.Text(S, E)
            End Get
            Set(ByVal v As String)
                Dim f = St.FmtAt(S)
                If E > S AndAlso St.Chars(E - 1).C = ChrW(7) Then E -= 1
                St.Remove(S, E)
                Dim a = S
                St.Insert(a, v, f)
                SetSpan(a, a + If(v, "").Replace(vbCrLf, vbCr).Length)
            End Set
        End Property

        Public Sub Collapse(Optional ByVal Direction As Object = WdCollapseDirection.wdCollapseStart)
            If CInt(Direction) = WdCollapseDirection.wdCollapseEnd Then S = E Else E = S
        End Sub

        Public Sub InsertAfter(ByVal Text As String)
            Dim b = E
            St.Insert(b, Text)
            E = b + Text.Replace(vbCrLf, vbCr).Length
        End Sub

        Public Sub InsertBefore(ByVal Text As String)
            Dim a = S, b = E
            St.Insert(a, Text)
            SetSpan(a, b + Text.Replace(vbCrLf, vbCr).Length)
        End Sub

        Public Sub InsertParagraphAfter()
            InsertAfter(vbCr)
        End Sub

        Public Sub InsertParagraphBefore()
            InsertBefore(vbCr)
        End Sub

        Public Sub InsertParagraph()
            Text = vbCr
        End Sub

        ''' <summary>A page break (wdPageBreak), or a next-page section break (wdSectionBreakNextPage): a paragraph end and a ChrW(12)
        ''' carrying the new section that ends there, with the page setup of the section it splits.</summary>
        Public Sub InsertBreak(Optional ByVal Type As Object = WdBreakType.wdPageBreak)
            ' Any Type other than a next-page section break falls through to a page break here.
            ' That includes wdLineBreak, which Word inserts as ChrW(11).
            If CInt(Type) = WdBreakType.wdSectionBreakNextPage Then
                Dim cur = St.Doc.Sections.List.First(Function(x) x.Range.E > S)
                Dim sec As New Section(St.Doc)
                cur.PageSetup.CopyTo(sec.PageSetup)
                Dim a = S
                St.Remove(S, E)
                St.Insert(a, vbCr)
                St.InsertChars(a + 1, New List(Of Ch) From {New Ch With {.C = ChrW(12), .F = St.FmtAt(a).Clone(), .Sec = sec}})
                SetSpan(a + 2, a + 2)
                Return
            End If
            Text = ChrW(12)
            Collapse(WdCollapseDirection.wdCollapseEnd)
        End Sub

        ''' <summary>
        ''' Word's Delete takes optional Unit and Count arguments; this one takes none and deletes
        ''' the whole range, or one character when the range is collapsed.
        ''' </summary>
        Public Function Delete() As Integer
            If E = S Then E = Math.Min(S + 1, St.Count - 1)
            If E > S AndAlso St.Chars(E - 1).C = ChrW(7) Then E -= 1
            Dim n = E - S
            St.Remove(S, E)
            If Not St.Doc Is Nothing AndAlso Not St.Doc.TrackRevisions Then E = S
            Return n
        End Function

        ' ---- moving ----
        ''' <summary>Where a move by one unit from pos ends: story, paragraph and word forward, a character either way.</summary>
        Friend Function UnitEnd(ByVal pos As Integer, ByVal unit As Integer, ByVal forward As Boolean) As Integer
            Select Case unit
                Case WdUnits.wdStory
                    Return St.Count - 1
                Case WdUnits.wdParagraph
                    Return Math.Min(St.ParaEnd(pos) + 1, St.Count)
                Case WdUnits.wdWord
                    Dim txt = St.AllText()
                    Dim p = pos
                    While p < txt.Length - 1 AndAlso Not EndsWord(txt(p))
                        p += 1
                    End While
                    While p < txt.Length - 1 AndAlso EndsWord(txt(p)) AndAlso Not Story.IsMark(txt(p))
                        p += 1
                    End While
                    If p < txt.Length - 1 AndAlso Story.IsMark(txt(p)) AndAlso p = pos Then p += 1
                    Return p
                Case Else
                    Return If(forward, Math.Min(pos + 1, St.Count), Math.Max(pos - 1, 0))
            End Select
        End Function

        Private Shared Function EndsWord(ByVal c As Char) As Boolean
            Return Char.IsWhiteSpace(c) OrElse Char.IsPunctuation(c)
        End Function

        Friend Function Advance(ByVal pos As Integer, ByVal unit As Integer, ByVal count As Integer) As Integer
            For i = 1 To Math.Abs(count)
                pos = UnitEnd(pos, unit, count > 0)
            Next
            Return pos
        End Function

        ''' <summary>
        ''' Move, MoveEnd and MoveStart return the Count asked for even when the story's start or
        ''' end stops the move. Word returns the number of units actually moved, which is 0 when
        ''' none were.
        ''' </summary>
        Public Function Move(Optional ByVal Unit As Object = WdUnits.wdCharacter, Optional ByVal Count As Object = 1) As Integer
            Dim p = Advance(If(CInt(Count) > 0, E, S), CInt(Unit), CInt(Count))
            If CInt(Unit) = WdUnits.wdCharacter AndAlso S <> E Then p = Advance(If(CInt(Count) > 0, E, S), WdUnits.wdCharacter, CInt(Count) - Math.Sign(CInt(Count)))
            S = p : E = p
            Return CInt(Count)
        End Function

        Public Function MoveEnd(Optional ByVal Unit As Object = WdUnits.wdCharacter, Optional ByVal Count As Object = 1) As Integer
            SetSpan(S, Advance(E, CInt(Unit), CInt(Count)))
            Return CInt(Count)
        End Function

        Public Function MoveStart(Optional ByVal Unit As Object = WdUnits.wdCharacter, Optional ByVal Count As Object = 1) As Integer
            Dim p = Advance(S, CInt(Unit), CInt(Count))
            SetSpan(p, Math.Max(p, E))
            Return CInt(Count)
        End Function

        Public Sub [Select]()
            St.Doc.Selection.MoveTo(St, S, E)
        End Sub

        ' ---- formatting ----
        Friend Function CharList() As List(Of CharFmt)
            Dim l As New List(Of CharFmt)
            For i = S To Math.Max(S, E - 1)
                If i < St.Count Then l.Add(St.Chars(i).F)
            Next
            Return l
        End Function

        Friend Function MarkList() As List(Of ParaFmt)
            Dim l As New List(Of ParaFmt)
            Dim p = S
            Do
                Dim m = St.ParaEnd(p)
                l.Add(St.Chars(m).P)
                p = m + 1
            Loop While p < E AndAlso p < St.Count
            Return l
        End Function

        Public ReadOnly Property Font As Font
            Get
                Return New Font(AddressOf CharList)
            End Get
        End Property

        Public Property HighlightColorIndex As Integer
            Get
                Return Font.Highlight
            End Get
            Set(ByVal v As Integer)
                Font.Highlight = v
            End Set
        End Property

        ''' <summary>The character style when one covers the whole range, else the first paragraph's style.</summary>
        Public Property Style As Object
            Get
                Dim cs = CharList().Select(Function(f) f.CharStyle).Distinct().ToList()
                Dim found = If(cs.Count = 1 AndAlso cs(0) <> "", St.Doc.Styles.Find(cs(0)), Nothing)
                If found Is Nothing Then found = St.Doc.Styles.Find(MarkList()(0).Style)
                Return If(found, St.Doc.Styles.Find("Normal"))
            End Get
            Set(ByVal v As Object)
                Dim sty = St.Doc.Styles.Resolve(v)
                If sty.Type = WdStyleType.wdStyleTypeCharacter Then
                    For Each f In CharList()
                        sty.Fmt.CopyFontTo(f) : f.CharStyle = sty.NameLocal
                    Next
                Else
                    Dim a = St.ParaStart(S), b = St.ParaEnd(Math.Max(S, E - 1))
                    For i = a To b
                        Dim c = St.Chars(i)
                        sty.Fmt.CopyFontTo(c.F) : c.F.CharStyle = ""
                        If c.P IsNot Nothing Then c.P.Style = sty.NameLocal : c.P.Alignment = sty.Para.Alignment
                    Next
                End If
            End Set
        End Property

        Public ReadOnly Property ListFormat As ListFormat
            Get
                Return New ListFormat(Me)
            End Get
        End Property

        Public Property FormattedText As Range
            Get
                Return Duplicate()
            End Get
            Set(ByVal v As Range)
                Dim items = v.St.Slice(v.S, v.E)
                Dim a = S
                St.Remove(S, E)
                St.InsertChars(a, items)
                ' Tables lying wholly in the copied text come along, as in Word.
                For Each t In v.St.Doc.TableList.Where(Function(x) x.Rng.St Is v.St AndAlso x.Rng.S >= v.S AndAlso x.Rng.E <= v.E).ToList()
                    St.Doc.TableList.Add(New Table(New Range(St, a + t.Rng.S - v.S, a + t.Rng.E - v.S), t.Cols) With {.Title = t.Title, .Descr = t.Descr})
                Next
                ' So do equations.
                For Each m In v.St.Doc.MathList.Where(Function(x) x.Range.St Is v.St AndAlso x.Range.S >= v.S AndAlso x.Range.E <= v.E AndAlso x.Range.E > x.Range.S).ToList()
                    St.Doc.MathList.Add(New OMath(New Range(St, a + m.Range.S - v.S, a + m.Range.E - v.S)) With {.Kept = m.Kept})
                Next
                SetSpan(a, a + items.Count)
            End Set
        End Property

        ' ---- clipboard ----
        Public Sub Copy()
            WordClipboard.Put(St.Slice(S, E), Text)
        End Sub

        ''' <summary>A range that is one picture copies the picture's image; other content a blank placeholder (nothing renders here).</summary>
        Public Sub CopyAsPicture()
            Dim w = 100, h = 20
            Dim img As Byte() = Nothing
            Dim pics = InlineShapes
            If pics.Count > 0 Then w = CInt(pics(1).Width) : h = CInt(pics(1).Height)
            If pics.Count = 1 AndAlso E - S = 1 AndAlso (pics(1).Type = WdInlineShapeType.wdInlineShapePicture OrElse pics(1).Type = WdInlineShapeType.wdInlineShapeLinkedPicture) Then img = pics(1).Image
            WordClipboard.PutPicture(img, w, h)
        End Sub

        Public Sub Paste()
            Dim items = WordClipboard.Items()
            Dim a = S
            St.Remove(S, E)
            St.InsertChars(a, items)
            For Each shp In WordClipboard.Shapes
                shp.CloneAt(New Range(St, a, a))
            Next
            SetSpan(a + items.Count, a + items.Count)
        End Sub

        ' ---- sub-collections ----
        Public ReadOnly Property Find As Find
            Get
                Return New Find(Me)
            End Get
        End Property

        Public ReadOnly Property Paragraphs As Paragraphs
            Get
                Dim l As New List(Of Paragraph)
                Dim p = St.ParaStart(S)
                Do
                    Dim m = St.ParaEnd(p)
                    l.Add(New Paragraph(New Range(St, p, m + 1)))
                    p = m + 1
                Loop While p < E AndAlso p < St.Count
                Return New Paragraphs(l)
            End Get
        End Property

        Friend Function Pieces(ByVal unit As Integer) As List(Of Range)
            Dim l As New List(Of Range)
            Dim p = S
            While p < E
                Dim q = If(unit = WdUnits.wdCharacter, p + 1, Math.Min(UnitEnd(p, unit, True), E))
                If q <= p Then q = p + 1
                l.Add(New Range(St, p, q))
                p = q
            End While
            Return l
        End Function

        Public ReadOnly Property Words As RangeList
            Get
                Return New RangeList(Pieces(WdUnits.wdWord))
            End Get
        End Property

        Public ReadOnly Property Characters As RangeList
            Get
                Return New RangeList(Pieces(WdUnits.wdCharacter))
            End Get
        End Property

        Public ReadOnly Property InlineShapes As InlineShapes
            Get
                Dim l As New List(Of InlineShape)
                For i = S To E - 1
                    If St.Chars(i).Shape IsNot Nothing Then l.Add(St.Chars(i).Shape)
                Next
                Return New InlineShapes(Me, l)
            End Get
        End Property

        Public ReadOnly Property ShapeRange As ShapeRange
            Get
                Return New ShapeRange(St.Doc.AllShapes().Where(Function(x) x.AnchorIn(Me)).ToList())
            End Get
        End Property

        Public ReadOnly Property Tables As Tables
            Get
                Return New Tables(St, St.Doc.TableList.Where(Function(t) t.Rng.St Is St AndAlso t.Rng.S < Math.Max(E, S + 1) AndAlso t.Rng.E > S).ToList())
            End Get
        End Property

        Public ReadOnly Property Cells As Cells
            Get
                Dim l As New List(Of Cell)
                For Each t In Tables.List
                    For Each c In t.AllCells()
                        If c.Range.S < Math.Max(E, S + 1) AndAlso c.Range.E > S Then l.Add(c)
                    Next
                Next
                Return New Cells(l)
            End Get
        End Property

        Public ReadOnly Property Fields As Fields
            Get
                Return New Fields(St, Me)
            End Get
        End Property

        Public ReadOnly Property Comments As Comments
            Get
                Return New Comments(St.Doc, Me)
            End Get
        End Property

        Public ReadOnly Property Revisions As Revisions
            Get
                Return New Revisions(St, Me)
            End Get
        End Property

        Public ReadOnly Property OMaths As OMaths
            Get
                Return New OMaths(St.Doc.MathList.Where(Function(m) m.Range.St Is St AndAlso m.Range.S >= S AndAlso m.Range.E <= E AndAlso m.Range.E > m.Range.S).ToList())
            End Get
        End Property

        Public ReadOnly Property Hyperlinks As Hyperlinks
            Get
                Return New Hyperlinks(Fields.List.Where(Function(f) f.Type = WdFieldType.wdFieldHyperlink).Select(Function(f) New Hyperlink(f)).ToList())
            End Get
        End Property

        ''' <summary>
        ''' Only wdWithInTable is answered; every other Type gives 0 here, where Word returns the
        ''' real value, such as a page number or True/False.
        ''' </summary>
        Public Function Information(ByVal Type As WdInformation) As Object
            Select Case Type
                Case WdInformation.wdWithInTable
                    Return Tables.Count > 0
            End Select
            Return 0
        End Function

    End Class

    ''' <summary>Characters or Words of a range.</summary>
    Public Class RangeList
        Inherits Coll(Of Range)

        Friend Sub New(ByVal l As List(Of Range))
            MyBase.New(l)
        End Sub

    End Class

    ''' <summary>A 1-based Word collection over a list.</summary>
    Public Class Coll(Of T)
        Implements IEnumerable

        Friend List As List(Of T)

        Friend Sub New(ByVal l As List(Of T))
            List = l
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return List.Count
            End Get
        End Property

        ''' <summary>
        ''' An index outside 1 to Count throws ArgumentOutOfRangeException here, where a Word
        ''' collection raises a COMException.
        ''' </summary>
        Default Public Overridable ReadOnly Property Item(ByVal Index As Object) As T
            Get
                Return List(CInt(Index) - 1)
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return List.ToList().GetEnumerator()
        End Function
    End Class

    ''' <summary>The process-wide clipboard of copied ranges; its plain text also goes to the system clipboard.</summary>
    Friend Class WordClipboard
        Private Shared chars As New List(Of Ch)
        Private Shared plain As String = ""

        Public Shared ReadOnly Shapes As New List(Of Shape)

        Public Shared Sub Put(ByVal items As List(Of Ch), ByVal text As String)
            chars = items : plain = text : Shapes.Clear()
            Try
                If text <> "" Then System.Windows.Forms.Clipboard.SetText(text)
            Catch
            End Try
        End Sub

        ''' <summary>A picture's own image, or, where there is none (what needs drawing), a blank one of w x h.</summary>
        Public Shared Sub PutPicture(ByVal img As Byte(), ByVal w As Integer, ByVal h As Integer)
            Dim bmp As Drawing.Bitmap
            If img IsNot Nothing Then
                Using ms As New IO.MemoryStream(img), pic = Drawing.Image.FromStream(ms)
                    bmp = New Drawing.Bitmap(pic)
                End Using
            Else
                bmp = New Drawing.Bitmap(Math.Max(1, w), Math.Max(1, h))
                Using g = Drawing.Graphics.FromImage(bmp)
                    g.Clear(Drawing.Color.White)
                End Using
            End If
            chars = New List(Of Ch) : plain = "" : Shapes.Clear()
            Try
                System.Windows.Forms.Clipboard.SetImage(bmp)
            Catch
            End Try
        End Sub

        Public Shared Sub PutShape(ByVal s As Shape)
            s.CopyAsPicture()
            Shapes.Add(s)
        End Sub

        Public Shared Function Items() As List(Of Ch)
            ' Text put on the system clipboard by someone else since the last Word copy wins.
            Dim t = PlainText()
            Dim l = If(t <> plain, New List(Of Ch), chars.Select(Function(c) c.Clone()).ToList())
            If l.Count = 0 Then
                For Each c In t.Replace(vbCrLf, vbCr)
                    l.Add(New Ch With {.C = c, .F = New CharFmt, .P = If(Story.IsMark(c), New ParaFmt, Nothing)})
                Next
            End If
            Return l
        End Function

        Public Shared Function PlainText() As String
            Try
                If System.Windows.Forms.Clipboard.ContainsText() Then Return System.Windows.Forms.Clipboard.GetText()
            Catch
            End Try
            Return plain
        End Function
    End Class

End Namespace
