' Stand-in for Word's object model: Font, ParagraphFormat, ListFormat and Paragraph, views over a range's characters.
Namespace Microsoft.Office.Interop.Word

    ''' <summary>Font of a range, style or search. Reading a mixed value gives wdUndefined (9999999) or "".</summary>
    Public Class Font
        Private ReadOnly items As Func(Of List(Of CharFmt))
        Friend ReadOnly SetNames As New HashSet(Of String)

        Friend Sub New(ByVal src As Func(Of List(Of CharFmt)))
            items = src
        End Sub

        Private Function Uniform(Of T)(ByVal f As Func(Of CharFmt, T), ByVal mixed As T) As T
            Dim v = items().Select(f).Distinct().ToList()
            Return If(v.Count = 1, v(0), mixed)
        End Function

        Private Sub SetEach(ByVal name As String, ByVal a As Action(Of CharFmt))
            SetNames.Add(name)
            For Each f In items()
                a(f)
            Next
        End Sub

        Private Shared Function WordBool(ByVal v As Boolean) As Integer
            Return If(v, -1, 0)
        End Function

        Public Property Bold As Integer
            Get
                Return Uniform(Function(f) WordBool(f.Bold), 9999999)
            End Get
            Set(ByVal v As Integer)
                SetEach("Bold", Sub(f) f.Bold = v <> 0)
            End Set
        End Property

        Public Property Hidden As Integer
            Get
                Return Uniform(Function(f) WordBool(f.Hidden), 9999999)
            End Get
            Set(ByVal v As Integer)
                SetEach("Hidden", Sub(f) f.Hidden = v <> 0)
            End Set
        End Property

        Public Property Highlight As Integer
            Get
                Return Uniform(Function(f) f.Highlight, 9999999)
            End Get
            Set(ByVal v As Integer)
                SetEach("Highlight", Sub(f) f.Highlight = v)
            End Set
        End Property

        Public Property Name As String
            Get
                Return Uniform(Function(f) f.Name, "")
            End Get
            Set(ByVal v As String)
                SetEach("Name", Sub(f) f.Name = v)
            End Set
        End Property

        ''' <summary>
        ''' Word's Font.Reset removes manual character formatting, so the text falls back to its
        ''' style's font. Here every character takes the fixed defaults of a new CharFmt instead,
        ''' whatever its style, and highlight and character style stay as they were.
        ''' </summary>
        Public Sub Reset()
            Dim d As New CharFmt
            SetEach("Reset", Sub(f) d.CopyFontTo(f))
        End Sub

        ''' <summary>True when every character of the list has the values set on this (search) font.</summary>
        Friend Function Matches(ByVal fmts As List(Of CharFmt)) As Boolean
            If SetNames.Count = 0 Then Return True
            Dim other As New Font(Function() fmts)
            For Each n In SetNames
                If Not Equals(CallByName(Me, n, CallType.Get), CallByName(other, n, CallType.Get)) Then Return False
            Next
            Return True
        End Function
    End Class

    ''' <summary>A list template: the kind of numbering it applies.</summary>
    Public Class ListTemplate
        Friend ReadOnly Kind As Integer

        Friend Sub New(ByVal k As Integer)
            Kind = k
        End Sub
    End Class

    ''' <summary>List numbering of the paragraphs of a range. Numbers count the paragraphs of the same list kind
    ''' since the last restart or the last paragraph of another list kind; paragraphs in no list don't end a list.</summary>
    Public Class ListFormat
        Private ReadOnly rng As Range

        Friend Sub New(ByVal r As Range)
            rng = r
        End Sub

        Private Function Marks() As List(Of ParaFmt)
            Return rng.MarkList()
        End Function

        Public ReadOnly Property ListType As WdListType
            Get
                Return CType(Marks()(0).ListType, WdListType)
            End Get
        End Property

        Public ReadOnly Property ListTemplate As ListTemplate
            Get
                Dim k = Marks()(0).ListType
                Return If(k = WdListType.wdListNoNumbering, Nothing, New ListTemplate(k))
            End Get
        End Property

        Public Property ListLevelNumber As Integer
            Get
                Return Marks()(0).ListLevel
            End Get
            Set(ByVal v As Integer)
                Marks().ForEach(Sub(p) p.ListLevel = v)
            End Set
        End Property

        Public ReadOnly Property ListValue As Integer
            Get
                Dim st = rng.St
                Dim target = st.Chars(st.ParaEnd(rng.S)).P
                If target.ListType = WdListType.wdListNoNumbering Then Return 0
                Dim n = 0
                For i = 0 To st.Count - 1
                    Dim p = st.Chars(i).P
                    If p Is Nothing OrElse p.ListType = WdListType.wdListNoNumbering Then Continue For
                    If p.ListType <> target.ListType Then
                        n = 0
                    Else
                        If p.ListRestart Then n = 0
                        If p.ListLevel = target.ListLevel Then n += 1
                    End If
                    If p Is target Then Return n
                Next
                Return n
            End Get
        End Property

        Public Sub ApplyListTemplate(ByVal ListTemplate As ListTemplate, Optional ByVal ContinuePreviousList As Object = True)
            If ListTemplate Is Nothing Then Throw New System.Runtime.InteropServices.COMException("Invalid procedure call or argument (no list template).")
            Dim k = ListTemplate.Kind
            Dim ms = Marks()
            For i = 0 To ms.Count - 1
                ms(i).ListType = k
                ms(i).ListRestart = (i = 0 AndAlso Not CBool(ContinuePreviousList))
            Next
        End Sub

        ''' <summary>
        ''' Word's ApplyNumberDefault removes the numbering when the paragraphs are already
        ''' numbered. This one always applies simple numbering that continues the previous list.
        ''' ApplyBulletDefault below does the same for bullets.
        ''' </summary>
        Public Sub ApplyNumberDefault()
            ApplyListTemplate(New ListTemplate(WdListType.wdListSimpleNumbering))
        End Sub

        Public Sub ApplyBulletDefault()
            ApplyListTemplate(New ListTemplate(WdListType.wdListBullet))
        End Sub

        Public Sub RemoveNumbers()
            For Each p In Marks()
                p.ListType = WdListType.wdListNoNumbering : p.ListRestart = False
            Next
        End Sub
    End Class

    Public Class Paragraph
        Private ReadOnly rng As Range

        Friend Sub New(ByVal r As Range)
            rng = r
        End Sub

        Public ReadOnly Property Range As Range
            Get
                Return rng
            End Get
        End Property

        Public Property Style As Object
            Get
                Return rng.Style
            End Get
            Set(ByVal v As Object)
                rng.Style = v
            End Set
        End Property

        ''' <summary>
        ''' Word's Paragraph.OutlineLevel can also be set and comes from the paragraph's format.
        ''' Here it is read-only and taken from the style name, so "Heading 2" gives 2 and any other
        ''' style gives 10.
        ''' </summary>
        Public ReadOnly Property OutlineLevel As Integer
            Get
                Dim n = rng.St.Chars(rng.St.ParaEnd(rng.S)).P.Style
                If n.StartsWith("Heading ") Then Return CInt(Val(n.Substring(8)))
                Return 10
            End Get
        End Property

    End Class

    Public Class Paragraphs
        Inherits Coll(Of Paragraph)

        Friend Sub New(ByVal l As List(Of Paragraph))
            MyBase.New(l)
        End Sub

        Public ReadOnly Property First As Paragraph
            Get
                Return List(0)
            End Get
        End Property

        Public ReadOnly Property Last As Paragraph
            Get
                Return List(List.Count - 1)
            End Get
        End Property

        ''' <summary>A new paragraph after the last one.</summary>
        Public Function Add() As Paragraph
            Dim r As New Range(List(0).Range.St, List(List.Count - 1).Range.E - 1, List(List.Count - 1).Range.E - 1)
            r.InsertParagraphAfter()
            Dim p = r.St.ParaEnd(r.S) + 1
            Return New Range(r.St, p, p).Paragraphs(1)
        End Function
    End Class

End Namespace
