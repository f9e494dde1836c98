Imports Word = Microsoft.Office.Interop.Word

Namespace brariVel
''' <summary>One tracked revision that ProRevCollection turns into a comment.</summary>
Public Class ProRevision
    Public ProKey As String

    Public Function updateGrpFromRevision(ByVal rev As Word.Revision) As Boolean
        Throw New NotImplementedException("Documents (issue 9): ProRevision")
    End Function

    Public Function CreateComment() As Word.Comment
        Throw New NotImplementedException("Documents (issue 9): ProRevision")
    End Function
End Class
End Namespace
