Imports Word = Microsoft.Office.Interop.Word

Namespace brariVel
''' <summary>The scripting template's document helpers used by the scripting pane.</summary>
Module MasterTemplate
    Public ReadOnly Property WordApp As Word.Application
        Get
            Return Globals.ThisAddIn.Application
        End Get
    End Property

    Public Function GetBuiltInPropString(ByVal sProp As String, ByVal doc As Word.Document) As String
        Throw New NotImplementedException("Pane (issue 6): GetBuiltInPropString")
    End Function

    Public Function IsThisTheCorrectTemplate() As Boolean
        Throw New NotImplementedException("Pane (issue 6): IsThisTheCorrectTemplate")
    End Function

    Public Sub InsertNewSlide(ByVal sChgMinutes As String, ByVal sShowTotal As String, ByVal doc As Word.Document)
        Throw New NotImplementedException("Pane (issue 6): InsertNewSlide")
    End Sub
End Module
End Namespace
