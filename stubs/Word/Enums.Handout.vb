' Stand-in for Word's object model (Microsoft.Office.Interop.Word): the break kinds Range.InsertBreak takes.
Namespace Microsoft.Office.Interop.Word
    Public Enum WdBreakType
        wdSectionBreakNextPage = 2
        wdPageBreak = 7
    End Enum
End Namespace
