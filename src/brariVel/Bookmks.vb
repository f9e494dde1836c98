Imports Word = Microsoft.Office.Interop.Word

Namespace brariVel
''' <summary>The selective-extract bookmarks (ZSPL####) of frmExtract.</summary>
Module Bookmks
    Public Sub Constants()
        Throw New NotImplementedException("Documents (issue 9): Bookmks.Constants")
    End Sub

    Public Sub Variables()
        Throw New NotImplementedException("Documents (issue 9): Bookmks.Variables")
    End Sub

    Public Function GetMark(ByVal sPrefix As String, ByVal doc As Word.Document) As String
        Throw New NotImplementedException("Documents (issue 9): GetMark")
    End Function

    Public Function TextnameVerify(ByVal sName As String) As Boolean
        Throw New NotImplementedException("Documents (issue 9): TextnameVerify")
    End Function

    Public Function ValidMark(ByVal sPrefix As String, ByVal sNumber As String, ByVal doc As Word.Document) As Boolean
        Throw New NotImplementedException("Documents (issue 9): ValidMark")
    End Function

    Public Sub RemoveMark(ByVal sName As String)
        Throw New NotImplementedException("Documents (issue 9): RemoveMark")
    End Sub
End Module
End Namespace
