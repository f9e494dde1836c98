' Stand-in for Word's object model: copying a selected floating shape as a picture.
Namespace Microsoft.Office.Interop.Word

    Partial Public Class Selection
        ''' <summary>A selected floating shape is copied at its own size; otherwise the selected text is.</summary>
        Public Shadows Sub CopyAsPicture()
            If ShapeSel IsNot Nothing AndAlso ShapeSel.Count > 0 Then ShapeSel(0).CopyAsPicture() Else MyBase.CopyAsPicture()
        End Sub
    End Class

End Namespace
