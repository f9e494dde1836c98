' Stand-in for Word's object model: document statistics, foot/endnotes and hyperlink screen tips.
Namespace Microsoft.Office.Interop.Word

    Public Enum WdStatistic
        wdStatisticWords = 0
        wdStatisticLines = 1
        wdStatisticPages = 2
        wdStatisticCharacters = 3
        wdStatisticParagraphs = 4
        wdStatisticCharactersWithSpaces = 5
    End Enum

    Partial Public Class Document
        ''' <summary>Each note's text, in a story of its own; its reference mark is a ChrW(2) of the text.</summary>
        Friend ReadOnly FootnoteList As New List(Of Range), EndnoteList As New List(Of Range)

        Public ReadOnly Property Footnotes As Coll(Of Range)
            Get
                Return New Coll(Of Range)(FootnoteList)
            End Get
        End Property

        Public ReadOnly Property Endnotes As Coll(Of Range)
            Get
                Return New Coll(Of Range)(EndnoteList)
            End Get
        End Property

        ''' <summary>Counts of the main story's text (field results, no codes, pictures, note marks or page and section breaks), a
        ''' cell's end ending a paragraph as Word counts it; lines wrap at 80 characters.</summary>
        Public Function ComputeStatistics(ByVal Statistic As WdStatistic) As Integer
            Dim paras = Regex.Replace(Content.Text, "\x13[^\x14\x15]*\x14|[\x01\x02\x0C\x13-\x15]", "").Split(ChrW(13), ChrW(7)).Where(Function(p) p.Trim() <> "").ToList()
            Select Case Statistic
                Case WdStatistic.wdStatisticWords : Return paras.Sum(Function(p) Regex.Matches(p, "\w\S*").Count)
                Case WdStatistic.wdStatisticLines : Return paras.Sum(Function(p) (p.Length - 1) \ 80 + 1)
                Case WdStatistic.wdStatisticPages : Return PageAt(Story, Story.Count)
                Case WdStatistic.wdStatisticCharacters : Return paras.Sum(Function(p) Regex.Replace(p, "\s", "").Length)
                Case WdStatistic.wdStatisticParagraphs : Return paras.Count
                Case Else : Return paras.Sum(Function(p) p.Length)
            End Select
        End Function
    End Class

    Partial Public Class Hyperlink
        ''' <summary>The \o switch of the HYPERLINK field.</summary>
        Public Property ScreenTip As String
            Get
                Dim m = Regex.Match(fld.Code.Text, "\\o\s+""([^""]*)""")
                Return If(m.Success, m.Groups(1).Value, "")
            End Get
            Set(ByVal v As String)
                Dim c = Regex.Replace(fld.Code.Text, "\s*\\o\s+""[^""]*""", "")
                fld.Code.Text = c.TrimEnd() & " \o """ & v.Replace("""", "'") & """ "
            End Set
        End Property
    End Class

End Namespace
