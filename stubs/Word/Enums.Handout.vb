' Stand-in for Word's object model (Microsoft.Office.Interop.Word): the break kinds Range.InsertBreak takes.
Namespace Microsoft.Office.Interop.Word
    Public Enum WdBreakType
        wdSectionBreakNextPage = 2
        wdSectionBreakContinuous = 3
        wdSectionBreakEvenPage = 4
        wdSectionBreakOddPage = 5
        wdLineBreak = 6
        wdPageBreak = 7
    End Enum
End Namespace
