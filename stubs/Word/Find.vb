' Stand-in for Word's object model: Find and Replacement over a range or the selection.

Namespace Microsoft.Office.Interop.Word

    Public Class Replacement
        Friend ReadOnly Spec As New CharFmt
        Public Property Text As String = ""
        Public Property Style As Object
        Public ReadOnly Property Font As New Font(Function() New List(Of CharFmt) From {Spec})

        Public Sub ClearFormatting()
            Style = Nothing
            Font.SetNames.Clear()
        End Sub
    End Class

    ''' <summary>
    ''' Searches the text of the range's story with a regular expression made from the Word pattern (special
    ''' codes ^p ^t ^g ^l ^m ^? ^# ^$ ^w ^^ and, with MatchWildcards, Word's wildcards). Formatting (Style, Font)
    ''' narrows the matches, or alone matches runs of characters that have it. On a hit the range (or the selection)
    ''' becomes the match.
    ''' </summary>
    Public Class Find
        Private ReadOnly owner As Range
        Friend ReadOnly Spec As New CharFmt

        Friend Sub New(ByVal r As Range)
            owner = r
            Dim keep = If(TypeOf r Is Selection, DirectCast(r, Selection).LastFind, Nothing)
            If keep IsNot Nothing Then
                Text = keep.Text : Forward = keep.Forward : Wrap = keep.Wrap : Replacement = keep.Replacement
                MatchCase = keep.MatchCase : MatchWildcards = keep.MatchWildcards : MatchWholeWord = keep.MatchWholeWord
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
        Public Property MatchCase As Boolean
        Public Property MatchWholeWord As Boolean
        Public Property MatchWildcards As Boolean
        Public Property Style As Object
        Public Property Replacement As New Replacement
        Public ReadOnly Property Found As Boolean
        Public ReadOnly Property Font As Font

        Public Sub ClearFormatting()
            Style = Nothing
            Font.SetNames.Clear()
            Format = False
        End Sub

        Public Function Execute(Optional ByVal FindText As Object = Nothing, Optional ByVal MatchCase As Object = Nothing, Optional ByVal MatchWholeWord As Object = Nothing,
                                Optional ByVal MatchWildcards As Object = Nothing, Optional ByVal MatchSoundsLike As Object = Nothing, Optional ByVal MatchAllWordForms As Object = Nothing,
                                Optional ByVal Forward As Object = Nothing, Optional ByVal Wrap As Object = Nothing, Optional ByVal Format As Object = Nothing,
                                Optional ByVal ReplaceWith As Object = Nothing, Optional ByVal Replace As Object = Nothing, Optional ByVal MatchKashida As Object = Nothing,
                                Optional ByVal MatchDiacritics As Object = Nothing, Optional ByVal MatchAlefHamza As Object = Nothing, Optional ByVal MatchControl As Object = Nothing) As Boolean
            If FindText IsNot Nothing Then Text = CStr(FindText)
            If MatchCase IsNot Nothing Then Me.MatchCase = CBool(MatchCase)
            If MatchWholeWord IsNot Nothing Then Me.MatchWholeWord = CBool(MatchWholeWord)
            If MatchWildcards IsNot Nothing Then Me.MatchWildcards = CBool(MatchWildcards)
            If Forward IsNot Nothing Then Me.Forward = CBool(Forward)
            If Wrap IsNot Nothing Then Me.Wrap = CType(CInt(Wrap), WdFindWrap)
            If Format IsNot Nothing Then Me.Format = CBool(Format)
            If ReplaceWith IsNot Nothing Then Replacement.Text = CStr(ReplaceWith)
            Dim mode = If(Replace Is Nothing, 0, CInt(Replace))

            Dim st = owner.St
            Dim sel = TypeOf owner Is Selection
            ' Where to look: inside a non-empty range (or selection when replacing all), else from the range onward.
            Dim lo = 0, hi = st.Count
            If owner.E > owner.S AndAlso (Not sel OrElse mode = WdReplace.wdReplaceAll) Then
                lo = owner.S : hi = owner.E
            ElseIf Me.Forward Then
                lo = owner.E
                If Me.Wrap = WdFindWrap.wdFindContinue Or mode = WdReplace.wdReplaceAll And Me.Wrap <> WdFindWrap.wdFindStop Then lo = 0
            Else
                hi = owner.S
            End If

            _Found = False
            Dim count = 0
            Dim pos = lo
            Do
                Dim m = NextMatch(st, pos, hi, Me.Forward OrElse mode = WdReplace.wdReplaceAll)
                If m Is Nothing Then Exit Do
                _Found = True
                count += 1
                Dim a = m.Item1, b = m.Item2
                If mode <> WdReplace.wdReplaceNone Then
                    Dim r As New Range(st, a, b)
                    Dim txt = ReplacementText(st.Text(a, b), m.Item3)
                    If Replacement.Text <> "" OrElse Text <> "" Then r.Text = txt
                    If Replacement.Style IsNot Nothing Then r.Style = Replacement.Style
                    If Replacement.Font.SetNames.Count > 0 Then
                        For Each n In Replacement.Font.SetNames
                            CallByName(r.Font, n, CallType.Let, CallByName(Replacement.Font, n, CallType.Get))
                        Next
                    End If
                    hi += (r.E - r.S) - (b - a)
                    b = r.E
                    If b = a AndAlso Text = "" Then b = a + 1
                End If
                owner.SetSpan(a, b)
                If mode <> WdReplace.wdReplaceAll Then Exit Do
                pos = Math.Max(b, a + 1)
            Loop
            If sel AndAlso _Found Then DirectCast(owner, Selection).LastFind = Me
            Return _Found
        End Function

        Private Function ReplacementText(ByVal found As String, ByVal m As Match) As String
            Dim r = Replacement.Text
            If MatchWildcards AndAlso m IsNot Nothing Then
                r = Regex.Replace(r, "\\(\d)", Function(x) m.Groups(CInt(x.Groups(1).Value)).Value)
            End If
            r = r.Replace("^&", found).Replace("^p", vbCr).Replace("^t", vbTab).Replace("^l", ChrW(11)).Replace("^m", ChrW(12)).Replace("^13", vbCr)
            If r.Contains("^c") Then r = r.Replace("^c", WordClipboard.PlainText())
            Return r.Replace("^^", "^")
        End Function

        ''' <summary>The next (or, searching backward, the last) match within [lo, hi): start, end and the regex match.</summary>
        Private Function NextMatch(ByVal st As Story, ByVal lo As Integer, ByVal hi As Integer, ByVal fwd As Boolean) As Tuple(Of Integer, Integer, Match)
            Dim all = st.AllText()
            hi = Math.Min(hi, all.Length)
            If lo >= hi Then Return Nothing
            Dim cands As New List(Of Tuple(Of Integer, Integer, Match))
            If Text = "" Then
                ' Formatting only: runs of characters that have it.
                Dim i = lo
                While i < hi
                    If FormatOk(st, i, i + 1) Then
                        Dim j = i + 1
                        While j < hi AndAlso FormatOk(st, j, j + 1) : j += 1 : End While
                        cands.Add(Tuple.Create(i, j, CType(Nothing, Match)))
                        If fwd Then Exit While
                        i = j
                    Else
                        i += 1
                    End If
                End While
            Else
                Dim rx As New Regex(Pattern(), If(MatchCase, RegexOptions.None, RegexOptions.IgnoreCase))
                Dim m = rx.Match(all.Substring(0, hi), lo)
                While m.Success
                    If m.Length > 0 AndAlso FormatOk(st, m.Index, m.Index + m.Length) Then
                        cands.Add(Tuple.Create(m.Index, m.Index + m.Length, m))
                        If fwd Then Exit While
                    End If
                    m = rx.Match(all.Substring(0, hi), m.Index + 1)
                End While
            End If
            If cands.Count = 0 Then Return Nothing
            Return If(fwd, cands(0), cands(cands.Count - 1))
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

        ''' <summary>The regular expression for Text.</summary>
        Private Function Pattern() As String
            Dim sb As New Text.StringBuilder
            Dim t = Text
            Dim i = 0
            While i < t.Length
                Dim c = t(i)
                If c = "^"c AndAlso i + 1 < t.Length Then
                    Dim code = t(i + 1)
                    i += 2
                    Select Case code
                        Case "p"c : sb.Append("\r")
                        Case "t"c : sb.Append("\t")
                        Case "g"c : sb.Append("\x01")
                        Case "l"c : sb.Append("\x0B")
                        Case "m"c : sb.Append("\x0C")
                        Case "d"c : sb.Append("\x13")
                        Case "?"c : sb.Append(".")
                        Case "#"c : sb.Append("\d")
                        Case "$"c : sb.Append("\p{L}")
                        Case "w"c : sb.Append("\s+")
                        Case Else
                            If Char.IsDigit(code) Then
                                Dim n = code.ToString()
                                While i < t.Length AndAlso Char.IsDigit(t(i)) : n &= t(i) : i += 1 : End While
                                sb.Append(Regex.Escape(ChrW(CInt(n)).ToString()))
                            Else
                                sb.Append(Regex.Escape(code.ToString()))
                            End If
                    End Select
                    Continue While
                End If
                If MatchWildcards Then
                    Select Case c
                        Case "?"c : sb.Append(".")
                        Case "*"c : sb.Append("[\s\S]*?")
                        Case "@"c : sb.Append("+")
                        Case "<"c, ">"c : sb.Append("\b")
                        Case "\"c
                            If i + 1 < t.Length Then sb.Append(Regex.Escape(t(i + 1).ToString())) : i += 1
                        Case "["c
                            Dim j = t.IndexOf("]"c, i)
                            If j < 0 Then j = t.Length - 1
                            sb.Append("[" & t.Substring(i + 1, j - i - 1).Replace("!", "^") & "]")
                            i = j
                        Case "("c, ")"c, "{"c, "}"c, ","c : sb.Append(c)
                        Case Else : sb.Append(Regex.Escape(c.ToString()))
                    End Select
                Else
                    sb.Append(Regex.Escape(c.ToString()))
                End If
                i += 1
            End While
            Dim p = sb.ToString()
            If MatchWholeWord AndAlso Not MatchWildcards Then p = "\b" & p & "\b"
            Return p
        End Function
    End Class

End Namespace
