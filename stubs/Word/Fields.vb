' Stand-in for Word's object model: fields (kept in the text as ChrW(19) code ChrW(20) result ChrW(21)), tables of
' contents, comments, revisions, equations and hyperlinks.

Namespace Microsoft.Office.Interop.Word

    Public Class Field
        Friend ReadOnly Rng As Range    ' from the opening ChrW(19) to after the closing ChrW(21)

        Friend Sub New(ByVal r As Range)
            Rng = r
        End Sub

        Private Function SepPos() As Integer
            Dim depth = 0
            For i = Rng.S + 1 To Rng.E - 2
                Dim c = Rng.St.Chars(i).C
                If c = ChrW(19) Then depth += 1
                If c = ChrW(21) Then depth -= 1
                If c = ChrW(20) AndAlso depth = 0 Then Return i
            Next
            Return Rng.E - 1
        End Function

        Public ReadOnly Property Code As Range
            Get
                Return New Range(Rng.St, Rng.S + 1, SepPos())
            End Get
        End Property

        Public ReadOnly Property Result As Range
            Get
                Dim p = SepPos()
                Return New Range(Rng.St, Math.Min(p + 1, Rng.E - 1), Rng.E - 1)
            End Get
        End Property

        Private ReadOnly Property Words As String()
            Get
                Return Code.Text.Trim().Split({" "c}, StringSplitOptions.RemoveEmptyEntries)
            End Get
        End Property

        ''' <summary>
        ''' The type comes only from the first word of the code: PAGE, NUMPAGES, DATE, REF,
        ''' DOCVARIABLE, SEQ, TOC or HYPERLINK, or a bookmark name, which counts as REF. Any other
        ''' field, such as IF or MERGEFIELD, reports wdFieldEmpty in this stub, whereas Word reports
        ''' that field's own type.
        ''' </summary>
        Public ReadOnly Property Type As WdFieldType
            Get
                Dim w = Words
                If w.Length = 0 Then Return WdFieldType.wdFieldEmpty
                Select Case w(0).ToUpperInvariant()
                    Case "PAGE" : Return WdFieldType.wdFieldPage
                    Case "NUMPAGES" : Return WdFieldType.wdFieldNumPages
                    Case "DATE" : Return WdFieldType.wdFieldDate
                    Case "REF" : Return WdFieldType.wdFieldRef
                    Case "DOCVARIABLE" : Return WdFieldType.wdFieldDocVariable
                    Case "SEQ" : Return WdFieldType.wdFieldSequence
                    Case "TOC" : Return WdFieldType.wdFieldTOC
                    Case "HYPERLINK" : Return WdFieldType.wdFieldHyperlink
                    Case Else
                        If Rng.St.Doc.BookmarkList.ContainsKey(w(0)) Then Return WdFieldType.wdFieldRef
                        Return WdFieldType.wdFieldEmpty
                End Select
            End Get
        End Property

        Public Sub [Select]()
            Rng.Duplicate().Select()
        End Sub

        ''' <summary>Argument of the field code (first word after the name, quotes removed).</summary>
        Private Function Arg() As String
            Dim m = Regex.Match(Code.Text.Trim(), "^\S+\s+(""([^""]*)""|(\S+))")
            Return If(m.Success, If(m.Groups(2).Success, m.Groups(2).Value, m.Groups(3).Value), "")
        End Function

        Private Function Switch(ByVal s As String) As String
            Dim m = Regex.Match(Code.Text, "\\" & s & "\s*(""([^""]*)""|(\S+))")
            Return If(m.Success, If(m.Groups(2).Success, m.Groups(2).Value, m.Groups(3).Value), Nothing)
        End Function

        ''' <summary>Computes the result of PAGE, NUMPAGES, DATE, REF, DOCVARIABLE, SEQ and TOC; others keep theirs.</summary>
        Public Function Update() As Boolean
            Dim d = Rng.St.Doc
            If d.Protection = WdProtectionType.wdAllowOnlyReading Then Throw New System.Runtime.InteropServices.COMException("This method or property is not available because the document is locked for editing.")
            Dim value As String = Nothing
            ' Only the listed types get a new result. For HYPERLINK and any unrecognised field,
            ' the old result stays and True is still returned, unlike Word, which also recomputes
            ' many other field types.
            Select Case Type
                Case WdFieldType.wdFieldPage : value = d.PageAt(Rng.St, Rng.S).ToString()
                Case WdFieldType.wdFieldNumPages : value = d.PageAt(d.Story, d.Story.Count).ToString()
                Case WdFieldType.wdFieldDate
                    Dim f = Switch("@")
                    value = If(f Is Nothing, Date.Now.ToShortDateString(), Date.Now.ToString(f.Replace("am/pm", "tt").Replace("AM/PM", "tt")))
                Case WdFieldType.wdFieldRef
                    Dim n = If(Words(0).ToUpperInvariant() = "REF", Arg(), Words(0))
                    If d.BookmarkList.ContainsKey(n) Then value = d.BookmarkList(n).Text Else value = "Error! Reference source not found."
                Case WdFieldType.wdFieldDocVariable
                    Dim v = d.VariableList.FirstOrDefault(Function(x) String.Equals(x.Name, Arg(), StringComparison.OrdinalIgnoreCase))
                    value = If(v Is Nothing, "Error! No document variable supplied.", v.Value)
                Case WdFieldType.wdFieldSequence
                    value = SeqNumber().ToString()
                Case WdFieldType.wdFieldTOC
                    SetResult(New TableOfContents(Me).Build(), True)
                    Return True
            End Select
            If value IsNot Nothing Then SetResult(value, False)
            Return True
        End Function

        Private Function SeqNumber() As Integer
            Dim id = Arg()
            Dim n = 0
            For Each f In New Fields(Rng.St, Nothing).List
                If f.Type <> WdFieldType.wdFieldSequence OrElse Not String.Equals(f.Arg(), id, StringComparison.OrdinalIgnoreCase) Then Continue For
                Dim reset = f.Switch("r")
                If reset IsNot Nothing Then
                    n = CInt(Val(reset))
                ElseIf f.Code.Text.Contains("\c") Then
                Else
                    n += 1
                End If
                If f.Rng.S = Rng.S Then Exit For
            Next
            Return n
        End Function

        ''' <summary>Replaces the result text; TOC lines are paragraphs in styles TOC 1..9 (marked by a leading level digit).</summary>
        Friend Sub SetResult(ByVal text As String, ByVal toc As Boolean)
            Dim r = Result
            Dim a = r.S
            Dim keepFmt = Rng.St.FmtAt(a)
            ' TOC lines keep the tab leader of the lines they replace.
            Dim lead = Rng.St.Chars(Rng.St.ParaEnd(a)).P.TabLeader
            If lead < 0 Then lead = WdTabLeader.wdTabLeaderDots
            Rng.St.RemoveRaw(r.S, r.E)
            If Not toc Then
                Rng.St.Insert(a, text, keepFmt)
                Return
            End If
            Dim pos = a
            For Each line In text.Split({vbCr}, StringSplitOptions.RemoveEmptyEntries)
                Dim lvl = CInt(line.Substring(0, 1))
                Rng.St.Insert(pos, line.Substring(1) & vbCr, New CharFmt)
                pos += line.Length
                Rng.St.Chars(pos - 1).P.Style = "TOC " & lvl
                Rng.St.Chars(pos - 1).P.TabLeader = lead
            Next
        End Sub
    End Class

    ''' <summary>Fields of a story (or of a range of it), found by their ChrW(19)/ChrW(21) marks, outermost first.</summary>
    Public Class Fields
        Inherits Coll(Of Field)

        Friend Sub New(ByVal s As Story, ByVal within As Range)
            MyBase.New(New List(Of Field))
            Dim opens As New Stack(Of Integer)
            Dim found As New List(Of Field)
            For i = 0 To s.Count - 1
                If s.Chars(i).C = ChrW(19) Then opens.Push(i)
                If s.Chars(i).C = ChrW(21) AndAlso opens.Count > 0 Then
                    Dim a = opens.Pop()
                    If within Is Nothing OrElse (a >= within.S AndAlso i < Math.Max(within.E, within.S + 1)) OrElse (a <= within.S AndAlso i >= within.S AndAlso within.E > within.S) Then
                        found.Add(New Field(New Range(s, a, i + 1)))
                    End If
                End If
            Next
            List.AddRange(found.OrderBy(Function(f) f.Rng.S))
        End Sub

        Public Function Update() As Integer
            For Each f In List.ToList()
                f.Update()
            Next
            ' Always 0 in this stub; Word returns the index of the first field that failed to
            ' update, or 0 when none did.
            Return 0
        End Function

        ''' <summary>Inserts a field at the range and computes its result.</summary>
        Public Function Add(ByVal Range As Range, Optional ByVal Type As Object = Nothing, Optional ByVal Text As Object = Nothing, Optional ByVal PreserveFormatting As Object = Nothing) As Field
            Dim code = If(Text Is Nothing, "", CStr(Text))
            If Type IsNot Nothing AndAlso CInt(Type) <> WdFieldType.wdFieldEmpty Then
                ' Only TOC, DOCVARIABLE and HYPERLINK are mapped, so any other non-empty Type
                ' throws KeyNotFoundException, whereas Word inserts a field of any WdFieldType.
                ' PreserveFormatting is ignored, while Word adds a \* MERGEFORMAT switch when it
                ' is True.
                Dim names As New Dictionary(Of Integer, String) From {{WdFieldType.wdFieldTOC, "TOC"}, {WdFieldType.wdFieldDocVariable, "DOCVARIABLE"}, {WdFieldType.wdFieldHyperlink, "HYPERLINK"}}
                code = names(CInt(Type)) & If(code = "", "", " " & code)
            End If
            Dim a = Range.S
            Range.St.Remove(Range.S, Range.E)
            Range.St.Insert(a, ChrW(19) & " " & code & " " & ChrW(20) & ChrW(21))
            Dim f As New Field(New Range(Range.St, a, a + code.Length + 5))
            f.Update()
            Return f
        End Function
    End Class

    ''' <summary>A table of contents: a TOC field whose result lists the heading paragraphs with their pages.</summary>
    Public Class TableOfContents
        Friend ReadOnly Fld As Field

        Friend Sub New(ByVal f As Field)
            Fld = f
        End Sub

        ''' <summary>The leader of the page-number tab, kept on the TOC's lines.</summary>
        Public Property TabLeader As WdTabLeader
            Get
                Dim v = Range.MarkList()(0).TabLeader
                If v < 0 Then Return WdTabLeader.wdTabLeaderDots
                Return CType(v, WdTabLeader)
            End Get
            Set(ByVal v As WdTabLeader)
                For Each p In Range.MarkList()
                    p.TabLeader = v
                Next
            End Set
        End Property
        Public ReadOnly Property Range As Range
            Get
                Return Fld.Result
            End Get
        End Property

        Public Sub Update()
            Fld.Update()
        End Sub

        ''' <summary>One line per heading (levels of the \o switch): level digit, text, tab, page.</summary>
        Friend Function Build() As String
            Dim lo = 1, hi = 9
            Dim m = Regex.Match(Fld.Code.Text, "\\o\s*""(\d)-(\d)""")
            If m.Success Then lo = CInt(m.Groups(1).Value) : hi = CInt(m.Groups(2).Value)
            Dim st = Fld.Rng.St
            Dim sb As New Text.StringBuilder
            For Each p In New Range(st, 0, st.Count).Paragraphs.List
                If p.Range.S >= Fld.Rng.S AndAlso p.Range.S < Fld.Rng.E Then Continue For
                Dim lvl = p.OutlineLevel
                If lvl < lo OrElse lvl > hi Then Continue For
                Dim t = p.Range.Text.TrimEnd(vbCr(0), ChrW(7))
                t = Regex.Replace(t, "[\x01\x13-\x15\x0C]", "")
                If t.Trim() = "" Then Continue For
                sb.Append(lvl).Append(t).Append(vbTab).Append(st.Doc.PageAt(st, p.Range.S)).Append(vbCr)
            Next
            If sb.Length = 0 Then Return "1No table of contents entries found." & vbCr
            Return sb.ToString()
        End Function
    End Class

    Public Class TablesOfContents
        Inherits Coll(Of TableOfContents)
        Private ReadOnly doc As Document

        Friend Sub New(ByVal d As Document)
            MyBase.New(New List(Of TableOfContents))
            doc = d
            For Each f In New Fields(d.Story, Nothing).List
                If f.Type = WdFieldType.wdFieldTOC Then List.Add(New TableOfContents(f))
            Next
        End Sub

        Public Function Add(ByVal Range As Range, Optional ByVal UpperHeadingLevel As Object = 1, Optional ByVal LowerHeadingLevel As Object = 3) As TableOfContents
            Dim f = New Fields(doc.Story, Nothing).Add(Range, WdFieldType.wdFieldTOC, "\o """ & CInt(UpperHeadingLevel) & "-" & CInt(LowerHeadingLevel) & """ \h \z \u")
            Dim t As New TableOfContents(f)
            List.Add(t)
            Return t
        End Function
    End Class

    Public Class Comment
        Friend ReadOnly Doc As Document
        Friend ReadOnly ScopeRange As Range
        Friend ReadOnly St As Story

        Friend Sub New(ByVal d As Document, ByVal scope As Range, ByVal text As String)
            Doc = d : ScopeRange = scope
            St = New Story(d)
            St.Chars(0).P.Style = "Comment Text"
            St.Insert(0, text)
        End Sub

        ''' <summary>
        ''' Author starts as the operating-system user name in this stub; Word takes a comment's
        ''' author from the application's user name, as Revision does here.
        ''' </summary>
        Public Property Author As String = Environment.UserName
        Public Property Initial As String = ""
        Public Property [Date] As Date = Date.Now

        Public ReadOnly Property Scope As Range
            Get
                Return New Range(ScopeRange.St, ScopeRange.S, ScopeRange.E)
            End Get
        End Property

        Public ReadOnly Property Range As Range
            Get
                Return New Range(St, 0, St.Count - 1)
            End Get
        End Property

        Public Sub Delete()
            Doc.CommentList.Remove(Me)
        End Sub
    End Class

    Public Class Comments
        Inherits Coll(Of Comment)
        Private ReadOnly doc As Document

        Friend Sub New(ByVal d As Document, ByVal within As Range)
            MyBase.New(d.CommentList.Where(Function(c) within Is Nothing OrElse (c.ScopeRange.St Is within.St AndAlso c.ScopeRange.S < Math.Max(within.E, within.S + 1) AndAlso c.ScopeRange.E >= within.S)).
                       OrderBy(Function(c) c.ScopeRange.S).ToList())
            doc = d
        End Sub

        Public Function Add(ByVal Range As Range, Optional ByVal Text As Object = Nothing) As Comment
            Dim c As New Comment(doc, New Range(Range.St, Range.S, Range.E), If(Text Is Nothing, "", CStr(Text)))
            doc.CommentList.Add(c)
            doc.Saved = False
            Return c
        End Function
    End Class

    ''' <summary>A tracked change: the characters marked with it (inserted, or deleted but still shown).</summary>
    Public Class Revision
        Public ReadOnly Property Type As WdRevisionType
        Public Property Author As String
        Public Property [Date] As Date = Date.Now

        Friend Sub New(ByVal d As Document, ByVal t As WdRevisionType)
            Type = t
            Author = If(d Is Nothing, "", d.App.UserName)
        End Sub

        Friend St As Story

        Private Function Span() As Tuple(Of Integer, Integer)
            Dim a = -1, b = -1
            For i = 0 To St.Count - 1
                If St.Chars(i).Rev Is Me Then
                    If a < 0 Then a = i
                    b = i + 1
                End If
            Next
            Return Tuple.Create(a, b)
        End Function

        Public ReadOnly Property Range As Range
            Get
                Dim s = Span()
                Return New Range(St, Math.Max(s.Item1, 0), Math.Max(s.Item2, 0))
            End Get
        End Property

        Public Sub Reject()
            Dim s = Span()
            If s.Item1 < 0 Then Return
            If Type = WdRevisionType.wdRevisionInsert Then
                St.RemoveRaw(s.Item1, s.Item2)
            Else
                For i = s.Item1 To s.Item2 - 1
                    If St.Chars(i).Rev Is Me Then St.Chars(i).Rev = Nothing
                Next
            End If
        End Sub
    End Class

    Public Class Revisions
        Inherits Coll(Of Revision)

        Friend Sub New(ByVal s As Story, ByVal within As Range)
            MyBase.New(New List(Of Revision))
            Dim a = If(within Is Nothing, 0, within.S), b = If(within Is Nothing, s.Count, Math.Max(within.E, within.S + 1))
            For i = a To Math.Min(b, s.Count) - 1
                Dim r = s.Chars(i).Rev
                If r IsNot Nothing AndAlso Not List.Contains(r) Then r.St = s : List.Add(r)
            Next
        End Sub

        Public Sub RejectAll()
            List.ForEach(Sub(r) r.Reject())
        End Sub
    End Class

    ''' <summary>An equation: its text span (equations read from a file keep their text and XML; no math layout).</summary>
    Public Class OMath
        Friend Kept As Kept
        Public ReadOnly Property Range As Range

        Friend Sub New(ByVal r As Range)
            Range = r
        End Sub
    End Class

    Public Class OMaths
        Inherits Coll(Of OMath)

        Friend Sub New(ByVal l As List(Of OMath))
            MyBase.New(l)
        End Sub
    End Class

    Public Class Hyperlink
        Private ReadOnly fld As Field

        Friend Sub New(ByVal f As Field)
            fld = f
        End Sub

        Public ReadOnly Property Address As String
            Get
                Dim m = Regex.Match(fld.Code.Text, "HYPERLINK\s+""([^""]*)""")
                Return If(m.Success, m.Groups(1).Value, "")
            End Get
        End Property
    End Class

    Public Class Hyperlinks
        Inherits Coll(Of Hyperlink)

        Friend Sub New(ByVal l As List(Of Hyperlink))
            MyBase.New(l)
        End Sub
    End Class

End Namespace
