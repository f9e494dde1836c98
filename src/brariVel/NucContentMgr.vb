Namespace brariVel
''' <summary>Applies the script's slide-text styles to the selection.</summary>
Module NucContentMgr
    Private Function Sel() As Microsoft.Office.Interop.Word.Selection
        Return MasterTemplate.WordApp.Selection
    End Function

    Public Sub SetTitleFormatting()
        Sel.Range.ListFormat.RemoveNumbers()
        Sel.Range.Style = "Br_SparkSlideTitle"
    End Sub

    Public Sub SetTextFormatting()
        Sel.Range.ListFormat.RemoveNumbers()
        Sel.Range.Style = "Br_SparkSlideText"
    End Sub

    Public Sub SetBulletsFormatting()
        Sel.Range.Style = "Br_SparkSlideBullet"
        Sel.Range.ListFormat.ApplyBulletDefault()
    End Sub

    Public Sub SetNumbersFormatting()
        Sel.Range.Style = "Br_SparkSlideNumber"
        Sel.Range.ListFormat.ApplyNumberDefault()
    End Sub

    ''' <summary>One list level up (outdent), not above level 1.</summary>
    Public Sub PromoteATitle()
        With Sel.Range.ListFormat
            If .ListLevelNumber > 1 Then .ListLevelNumber = .ListLevelNumber - 1
        End With
    End Sub

    ''' <summary>One list level down (indent), not below level 9.</summary>
    Public Sub DemoteATitle()
        With Sel.Range.ListFormat
            If .ListLevelNumber < 9 Then .ListLevelNumber = .ListLevelNumber + 1
        End With
    End Sub

    ''' <summary>Each list that starts in the selection starts again at 1.</summary>
    Public Sub RestartAllLists()
        Dim prev As Boolean = False
        For Each p As Microsoft.Office.Interop.Word.Paragraph In Sel.Range.Paragraphs
            Dim isList As Boolean = p.Range.ListFormat.ListType <> Microsoft.Office.Interop.Word.WdListType.wdListNoNumbering
            If isList AndAlso Not prev Then p.Range.ListFormat.ApplyListTemplate(p.Range.ListFormat.ListTemplate, False)
            prev = isList
        Next
    End Sub
End Module
End Namespace
