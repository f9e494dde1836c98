Namespace brariVel
''' <summary>Applies the script's slide-text styles to the selection.</summary>
Module NucContentMgr
    Public Sub SetTitleFormatting()
        Throw New NotImplementedException("Pane (issue 6): SetTitleFormatting")
    End Sub

    Public Sub SetTextFormatting()
        Throw New NotImplementedException("Pane (issue 6): SetTextFormatting")
    End Sub

    Public Sub SetBulletsFormatting()
        Throw New NotImplementedException("Pane (issue 6): SetBulletsFormatting")
    End Sub

    Public Sub SetNumbersFormatting()
        Throw New NotImplementedException("Pane (issue 6): SetNumbersFormatting")
    End Sub

    Public Sub PromoteATitle()
        Throw New NotImplementedException("Pane (issue 6): PromoteATitle")
    End Sub

    Public Sub DemoteATitle()
        Throw New NotImplementedException("Pane (issue 6): DemoteATitle")
    End Sub

    Public Sub RestartAllLists()
        Throw New NotImplementedException("Pane (issue 6): RestartAllLists")
    End Sub
End Module
End Namespace
