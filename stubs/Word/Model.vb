' Stand-in for Word's object model: the in-memory text model behind documents, headers, comments and text boxes.
' A story is a list of characters. Each character owns its font (CharFmt); a paragraph mark (vbCr) or a table
' cell/row mark (ChrW(7)) also owns its paragraph format (ParaFmt); ChrW(1) is an inline picture tied to its
' InlineShape; ChrW(2) is a foot/endnote's reference mark tied to the note's text; ChrW(19)/ChrW(20)/ChrW(21) open a field, separate its code from its result and close it.
' Ranges made on a story are tracked and shift when text before them is inserted or deleted.
Namespace Microsoft.Office.Interop.Word

    Friend Class CharFmt
        Public Bold As Boolean, Italic As Boolean, Hidden As Boolean
        Public Underline As Integer, Color As Integer = WdColor.wdColorAutomatic, Highlight As Integer
        Public Name As String = "Calibri", Size As Single = 11
        Public CharStyle As String = ""

        Public Function Clone() As CharFmt
            Return DirectCast(MemberwiseClone(), CharFmt)
        End Function

        Public Sub CopyFontTo(ByVal t As CharFmt)
            t.Bold = Bold : t.Italic = Italic : t.Hidden = Hidden : t.Underline = Underline : t.Color = Color : t.Name = Name : t.Size = Size
        End Sub

        Public Function SameAs(ByVal o As CharFmt) As Boolean
            Return Bold = o.Bold AndAlso Italic = o.Italic AndAlso Hidden = o.Hidden AndAlso Underline = o.Underline AndAlso
                Color = o.Color AndAlso Highlight = o.Highlight AndAlso Name = o.Name AndAlso Size = o.Size AndAlso CharStyle = o.CharStyle
        End Function
    End Class

    Friend Class ParaFmt
        Public Style As String = "Normal"
        Public Alignment As Integer
        Public ListType As Integer, ListLevel As Integer = 1, ListRestart As Boolean
        Public PageBreakBefore As Boolean
        Public TabLeader As Integer = -1    ' leader of a right tab stop at the margin (TOC lines); -1: no such stop

        Public Function Clone() As ParaFmt
            Return DirectCast(MemberwiseClone(), ParaFmt)
        End Function
    End Class

    Friend Class Ch
        Public C As Char
        Public F As CharFmt
        Public P As ParaFmt
        Public Shape As InlineShape
        Public Rev As Revision
        Public Sec As Section
        Public Note As Range

        Public Function Clone() As Ch
            Return New Ch With {.C = C, .F = F.Clone(), .P = If(P Is Nothing, Nothing, P.Clone()), .Shape = If(Shape Is Nothing, Nothing, Shape.CloneFor(Me)), .Sec = Sec, .Note = Note}
        End Function
    End Class

    Friend Class Story
        Public ReadOnly Doc As Document
        Public ReadOnly Chars As New List(Of Ch)
        Public ReadOnly Shapes As Shapes
        Private ReadOnly live As New List(Of WeakReference)

        Public Sub New(ByVal d As Document)
            Doc = d
            Shapes = New Shapes(Me)
            Chars.Add(New Ch With {.C = vbCr(0), .F = New CharFmt, .P = New ParaFmt})
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return Chars.Count
            End Get
        End Property

        Public Sub Track(ByVal r As Range)
            If live.Count > 2000 Then live.RemoveAll(Function(w) Not w.IsAlive)
            live.Add(New WeakReference(r))
        End Sub

        Public Function Text(ByVal a As Integer, ByVal b As Integer) As String
            Dim sb As New Text.StringBuilder
            For i = Math.Max(0, a) To Math.Min(b, Chars.Count) - 1
                sb.Append(Chars(i).C)
            Next
            Return sb.ToString()
        End Function

        Public Function AllText() As String
            Return Text(0, Chars.Count)
        End Function

        Public Shared Function IsMark(ByVal c As Char) As Boolean
            Return c = vbCr(0) OrElse c = ChrW(7)
        End Function

        ''' <summary>Position of the paragraph mark that ends the paragraph holding pos.</summary>
        Public Function ParaEnd(ByVal pos As Integer) As Integer
            For i = Math.Max(0, pos) To Chars.Count - 1
                If IsMark(Chars(i).C) Then Return i
            Next
            Return Chars.Count - 1
        End Function

        Public Function ParaStart(ByVal pos As Integer) As Integer
            For i = Math.Min(pos, Chars.Count) - 1 To 0 Step -1
                If IsMark(Chars(i).C) Then Return i + 1
            Next
            Return 0
        End Function

        ''' <summary>Formatting new text at pos takes: the character before it, or the one at it.</summary>
        Public Function FmtAt(ByVal pos As Integer) As CharFmt
            If pos > 0 AndAlso pos <= Chars.Count AndAlso Not IsMark(Chars(pos - 1).C) Then Return Chars(pos - 1).F
            If pos < Chars.Count Then Return Chars(pos).F
            Return New CharFmt
        End Function

        ''' <summary>Inserts characters at pos; with revisions tracked they are marked as an insertion.</summary>
        Public Sub InsertChars(ByVal pos As Integer, ByVal items As List(Of Ch))
            If items.Count = 0 Then Return
            pos = Math.Max(0, Math.Min(pos, Chars.Count))
            If Doc IsNot Nothing AndAlso Doc.TrackRevisions Then
                Dim rv As New Revision(Doc, WdRevisionType.wdRevisionInsert)
                For Each c In items
                    c.Rev = rv
                Next
            End If
            Chars.InsertRange(pos, items)
            Dim n = items.Count
            For Each ref In live
                Dim r = TryCast(ref.Target, Range)
                If r Is Nothing Then Continue For
                If r.S > pos Then r.S += n
                If r.E > pos Then r.E += n
            Next
        End Sub

        Public Sub Insert(ByVal pos As Integer, ByVal s As String, Optional ByVal fmt As CharFmt = Nothing)
            If String.IsNullOrEmpty(s) Then Return
            If fmt Is Nothing Then fmt = FmtAt(pos)
            Dim para = Chars(Math.Min(ParaEnd(pos), Chars.Count - 1)).P
            Dim items As New List(Of Ch)
            For Each c In s.Replace(vbCrLf, vbCr).Replace(vbLf, vbCr)
                Dim it As New Ch With {.C = c, .F = fmt.Clone()}
                If IsMark(c) Then it.P = If(para, New ParaFmt).Clone()
                items.Add(it)
            Next
            InsertChars(pos, items)
        End Sub

        ''' <summary>Deletes [a,b); with revisions tracked the text stays, marked as a deletion.</summary>
        Public Sub Remove(ByVal a As Integer, ByVal b As Integer)
            a = Math.Max(0, a) : b = Math.Min(b, Chars.Count)
            If b <= a Then Return
            If Doc IsNot Nothing AndAlso Doc.TrackRevisions Then
                Dim rv As New Revision(Doc, WdRevisionType.wdRevisionDelete)
                For i = b - 1 To a Step -1
                    If Chars(i).Rev IsNot Nothing AndAlso Chars(i).Rev.Type = WdRevisionType.wdRevisionInsert Then
                        RemoveRaw(i, i + 1)
                    ElseIf Chars(i).Rev Is Nothing Then
                        Chars(i).Rev = rv
                    End If
                Next
                Return
            End If
            RemoveRaw(a, b)
        End Sub

        Public Sub RemoveRaw(ByVal a As Integer, ByVal b As Integer)
            ' The last paragraph mark of a story always stays.
            If b >= Chars.Count Then b = Chars.Count - 1
            If b <= a Then Return
            Chars.RemoveRange(a, b - a)
            Dim n = b - a
            For Each ref In live
                Dim r = TryCast(ref.Target, Range)
                If r Is Nothing Then Continue For
                r.S = If(r.S >= b, r.S - n, Math.Min(r.S, a))
                r.E = If(r.E >= b, r.E - n, Math.Min(r.E, a))
            Next
        End Sub

        Public Function Slice(ByVal a As Integer, ByVal b As Integer) As List(Of Ch)
            Dim l As New List(Of Ch)
            For i = Math.Max(0, a) To Math.Min(b, Chars.Count) - 1
                l.Add(Chars(i).Clone())
            Next
            Return l
        End Function

        Public Function PosOf(ByVal shp As InlineShape) As Integer
            For i = 0 To Chars.Count - 1
                If Chars(i).Shape Is shp Then Return i
            Next
            Return -1
        End Function
    End Class

End Namespace
