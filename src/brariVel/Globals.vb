Namespace brariVel
''' <summary>
''' The add-in's global handles, as the Office tools generate them: the loaded add-in and the factory the host
''' passed in.
''' </summary>
Friend NotInheritable Class Globals

    Private Sub New()
    End Sub

    Friend Shared Property ThisAddIn As ThisAddIn

    Friend Shared Property Factory As Microsoft.Office.Tools.Word.ApplicationFactory

End Class
End Namespace
