' Stand-in for Word's object model: Find and Replacement over a range or the selection.

Namespace Microsoft.Office.Interop.Word

    Public Class Replacement
        Public Property Text As String = ""
        Public Property Style As Object

        Public Sub ClearFormatting()
            Style = Nothing
        End Sub
    End Class

    ''' <summary>
    ''' Searches the text of the range's story, forward, for Text (^g stands for an inline picture; case is ignored).
    ''' Formatting (Style, Font) narrows the matches, or alone matches runs of characters that have it. On a hit the
    ''' range (or the selection) becomes the match. Replacing all gives each match the replacement style.
    ''' </summary>
    Public Class Find
        Private ReadOnly owner As Range
        Friend ReadOnly Spec As New CharFmt

        Friend Sub New(ByVal r As Range)
            owner = r
            Dim keep = If(TypeOf r Is Selection, DirectCast(r, Selection).LastFind, Nothing)
            If keep IsNot Nothing Then
                Text = keep.Text : Forward = keep.Forward : Wrap = keep.Wrap : Replacement = keep.Replacement
                Style = keep.Style : Spec = keep.Spec : Font = keep.Font : Format = keep.Format : Found = keep.Found
            Else
                Font = New Font(Function() New List(Of CharFmt) From {Spec})
            End If
            If TypeOf r Is Selection Then DirectCast(r, Selection).LastFind = Me
        End Sub

        Public Property Text As String = ""
        Public Property Forward As Boolean = True
        Public Property Wrap As WdFindWrap = WdFindWrap.wdFindStop
        Public Property Format As Boolean
        Public Property Style As Object
        Public Property Replacement As New Replacement
        Public ReadOnly Property Found As Boolean
        Public ReadOnly Property Font As Font

        Public Sub ClearFormatting()
            Style = Nothing
            Font.SetNames.Clear()
            Format = False
        End Sub

        Public Function Execute(Optional ByVal FindText As Object = Nothing, Optional ByVal Wrap As Object = Nothing, Optional ByVal Format As Object = Nothing,
                                Optional ByVal ReplaceWith As Object = Nothing, Optional ByVal Replace As Object = Nothing) As Boolean
            If FindText IsNot Nothing Then Text = CStr(FindText)
            If Wrap IsNot Nothing Then Me.Wrap = CType(CInt(Wrap), WdFindWrap)
            If Format IsNot Nothing Then Me.Format = CBool(Format)
            If ReplaceWith IsNot Nothing Then Replacement.Text = CStr(ReplaceWith)
            Dim replaceAll = Replace IsNot Nothing AndAlso CInt(Replace) = WdReplace.wdReplaceAll

            Dim st = owner.St
            Dim inSelection = TypeOf owner Is Selection
            ' Where to look: inside a non-empty range (or selection when replacing all), else from the range onward.
            Dim lo = owner.E, hi = st.Count
            If owner.E > owner.S AndAlso (Not inSelection OrElse replaceAll) Then lo = owner.S : hi = owner.E

            _Found = False
            Dim pos = lo
            Do
                Dim m = NextMatch(st, pos, hi)
                If m Is Nothing Then Exit Do
                _Found = True
                If replaceAll AndAlso Replacement.Style IsNot Nothing Then
                    Dim r As New Range(st, m.Item1, m.Item2)
                    r.Style = Replacement.Style
                End If
                owner.SetSpan(m.Item1, m.Item2)
                If Not replaceAll Then Exit Do
                pos = m.Item2
            Loop
            If inSelection AndAlso _Found Then DirectCast(owner, Selection).LastFind = Me
            Return _Found
        End Function

        ''' <summary>The first match within [lo, hi): its start and end.</summary>
        Private Function NextMatch(ByVal st As Story, ByVal lo As Integer, ByVal hi As Integer) As Tuple(Of Integer, Integer)
            If Text = "" Then
                ' Formatting only: the first run of characters that have it.
                For i = lo To hi - 1
                    If FormatOk(st, i, i + 1) Then
                        Dim j = i + 1
                        While j < hi AndAlso FormatOk(st, j, j + 1) : j += 1 : End While
                        Return Tuple.Create(i, j)
                    End If
                Next
                Return Nothing
            End If
            Dim all = st.AllText()
            Dim want = Text.Replace("^g", ChrW(1))
            Dim a = all.IndexOf(want, lo, StringComparison.OrdinalIgnoreCase)
            While a >= 0 AndAlso a + want.Length <= hi
                If FormatOk(st, a, a + want.Length) Then Return Tuple.Create(a, a + want.Length)
                a = all.IndexOf(want, a + 1, StringComparison.OrdinalIgnoreCase)
            End While
            Return Nothing
        End Function

        Private Function FormatOk(ByVal st As Story, ByVal a As Integer, ByVal b As Integer) As Boolean
            Dim r As New Range(st, a, b)
            If Style IsNot Nothing Then
                Dim want = st.Doc.Styles.Resolve(Style).NameLocal
                Dim got = If(want = "", "", DirectCast(r.Style, Style).NameLocal)
                If Not String.Equals(want, got, StringComparison.OrdinalIgnoreCase) Then
                    If st.Chars(st.ParaEnd(a)).P.Style <> want Then Return False
                End If
            End If
            If Font.SetNames.Count > 0 AndAlso Not Font.Matches(r.CharList()) Then Return False
            Return Style IsNot Nothing OrElse Font.SetNames.Count > 0 OrElse Text <> ""
        End Function
    End Class

End Namespace
