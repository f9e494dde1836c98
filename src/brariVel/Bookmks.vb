Namespace brariVel
''' <summary>The selective-extract bookmarks (ZSPL####) of frmExtract.</summary>
Module Bookmks
    ''' <summary>The document the marks are set in and removed from, between TakeActiveDocument and ReleaseDocument.</summary>
    Private markDoc As Word.Document

    ''' <summary>Takes the active document as the one the mark helpers work on.</summary>
    Public Sub TakeActiveDocument()
        markDoc = Globals.ThisAddIn.Application.ActiveDocument
    End Sub

    ''' <summary>Lets go of the document that TakeActiveDocument took.</summary>
    Public Sub ReleaseDocument()
        markDoc = Nothing
    End Sub

    ''' <summary>The highest number among the bookmarks named prefix and digits, or Nothing when there is none.</summary>
    Public Function GetMark(ByVal sPrefix As String, ByVal doc As Word.Document) As String
        Dim iMax As Integer = -1
        For Each bOOK As Word.Bookmark In doc.Bookmarks
            Dim sNum As String = Mid(bOOK.Name, Len(sPrefix) + 1)
            Dim bDigits As Boolean = sNum <> ""
            For Each c As Char In sNum
                If Not Char.IsDigit(c) Then bDigits = False
            Next
            If bOOK.Name.StartsWith(sPrefix) AndAlso bDigits Then iMax = Math.Max(iMax, CInt(sNum))
        Next
        If iMax < 0 Then Return Nothing
        Return CStr(iMax)
    End Function

    ''' <summary>Word's bookmark naming rule: a letter first, then letters, digits or _, 40 characters at most.</summary>
    Public Function TextnameVerify(ByVal sName As String) As Boolean
        If Not (sName Like "[A-Za-z]*" AndAlso Len(sName) <= 40) Then Return False
        For Each c As Char In sName
            If Not (Char.IsLetterOrDigit(c) OrElse c = "_"c) Then Return False
        Next
        Return True
    End Function

    ''' <summary>Bookmarks the selection as prefix and number and tells whether the bookmark is there.</summary>
    Public Function ValidMark(ByVal sPrefix As String, ByVal sNumber As String, ByVal doc As Word.Document) As Boolean
        Try
            doc.Bookmarks.Add(sPrefix & sNumber, doc.Application.Selection.Range)
            Return doc.Bookmarks.Exists(sPrefix & sNumber)
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Sub RemoveMark(ByVal sName As String)
        If markDoc IsNot Nothing AndAlso markDoc.Bookmarks.Exists(sName) Then markDoc.Bookmarks(sName).Delete()
    End Sub
End Module
End Namespace
