Namespace brariVel
''' <summary>The scripting template's document helpers used by the scripting pane.</summary>
Module MasterTemplate
    Public ReadOnly Property WordApp As Word.Application
        Get
            Return Globals.ThisAddIn.Application
        End Get
    End Property

    ''' <summary>The built-in document property as text; "" when the document has none of that name.</summary>
    Public Function GetBuiltInPropString(ByVal sProp As String, ByVal doc As Word.Document) As String
        Try
            Return CStr(doc.BuiltInDocumentProperties(sProp).Value)
        Catch
            Return ""
        End Try
    End Function

    ''' <summary>True when the active document is based on the scripting template; otherwise the template's styles
    ''' are copied into it so the pane's buttons find them.</summary>
    Public Function IsThisTheCorrectTemplate() As Boolean
        Dim doc As Word.Document = WordApp.ActiveDocument
        If String.Equals(CType(doc.AttachedTemplate, Word.Template).Name, ThisAddIn.ProductTemplate, StringComparison.OrdinalIgnoreCase) Then Return True
        doc.CopyStylesFromTemplate(ThisAddIn.zPfMstr & ThisAddIn.ProductTemplate)
        Return False
    End Function

    ''' <summary>Adds after the selected paragraph a new slide: an empty title (Br_SparkPostIt) followed by its timing
    ''' lines, and puts the cursor in the title.</summary>
    Public Sub InsertNewSlide(ByVal sChgMinutes As String, ByVal sShowTotal As String, ByVal doc As Word.Document)
        Dim e As Integer = WordApp.Selection.Paragraphs.Last.Range.End - 1
        doc.Range(e, e).InsertAfter(vbCr)
        doc.Range(e + 1, e + 1).Style = "Br_SparkPostIt"
        InsertTiming(doc.Range(e + 1, e + 1).Paragraphs.First, sChgMinutes, sShowTotal)
        doc.Range(e + 1, e + 1).Select()
        ShowTotals(doc, sChgMinutes, sShowTotal)
    End Sub

    ''' <summary>Adds after paragraph p the slide's minutes (style sChgMinutes) and the running total (style
    ''' sShowTotal), both 0; returns the minutes paragraph.</summary>
    Friend Function InsertTiming(ByVal p As Word.Paragraph, ByVal sChgMinutes As String, ByVal sShowTotal As String) As Word.Paragraph
        Dim doc As Word.Document = p.Range.Document
        Dim e As Integer = p.Range.End - 1
        doc.Range(e, e).InsertAfter(vbCr & "0" & vbCr & "0")
        doc.Range(e + 1, e + 2).Style = sChgMinutes
        doc.Range(e + 3, e + 4).Style = sShowTotal
        Return doc.Range(e + 1, e + 1).Paragraphs.First
    End Function

    ''' <summary>Writes in each sShowTotal paragraph the sum of the sChgMinutes paragraphs up to it.</summary>
    Friend Sub ShowTotals(ByVal doc As Word.Document, ByVal sChgMinutes As String, ByVal sShowTotal As String)
        Dim total As Double = 0
        For Each p As Word.Paragraph In doc.Paragraphs
            Dim n As String = CType(p.Style, Word.Style).NameLocal
            If n = sChgMinutes Then total += Val(p.Range.Text)
            If n = sShowTotal Then SetParaText(p, CStr(total))
        Next
    End Sub

    ''' <summary>Replaces the text of a paragraph, keeping its mark and style.</summary>
    Friend Sub SetParaText(ByVal p As Word.Paragraph, ByVal s As String)
        Dim r As Word.Range = p.Range
        r.MoveEnd(Word.WdUnits.wdCharacter, -1)
        r.Text = s
    End Sub
End Module
End Namespace
