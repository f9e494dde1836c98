' Stand-in for Word's object model: copying a template's styles into a document.

Namespace Microsoft.Office.Interop.Word

    Partial Public Class Document
        ''' <summary>Copies the styles of a .dotx/.docx into the document, replacing those of the same name.</summary>
        Public Sub CopyStylesFromTemplate(ByVal Template As String)
            Docx.LoadStyles(Me, Template)
        End Sub
    End Class

    Partial Friend Class Docx
        Friend Shared Sub LoadStyles(ByVal d As Document, ByVal file As String)
            Using pkg = WordprocessingDocument.Open(file, False)
                Call New Reader With {.Doc = d, .Part = pkg.MainDocumentPart}.LoadStyles()
            End Using
        End Sub
    End Class

End Namespace
