Namespace brariVel
''' <summary>One tracked revision that ProRevCollection turns into a comment.</summary>
Public Class ProRevision
    Public ProKey As String
    Private revRange As Word.Range
    Private revText As String

    ''' <summary>Keeps a deleted text; other changes (insertions, formatting, properties) are left out.</summary>
    Public Function updateGrpFromRevision(ByVal rev As Word.Revision) As Boolean
        If rev.Type <> Word.WdRevisionType.wdRevisionDelete Then Return False
        revText = ProRevision_Deleted
        revRange = rev.Range.Duplicate
        revText &= rev.Range.Text & " (" & rev.Author & ")"
        ProKey = revRange.Start & "-" & revRange.End & "-" & rev.Type
        Return True
    End Function

    ''' <summary>Adds a comment on the changed text telling the change, or returns Nothing when Word refuses it.</summary>
    Public Function CreateComment() As Word.Comment
        Try
            Return revRange.Document.Comments.Add(revRange, revText)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
End Class
End Namespace
