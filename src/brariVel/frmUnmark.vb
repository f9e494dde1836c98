Namespace brariVel
''' <summary>Lists and removes the selective-extract bookmarks of the active document.</summary>
Public Class frmUnmark
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Throw New NotImplementedException("Documents (issue 9): frmUnmark")
    End Sub
End Class
End Namespace
