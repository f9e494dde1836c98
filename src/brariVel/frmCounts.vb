Imports Word = Microsoft.Office.Interop.Word

Namespace brariVel
Public Class frmCounts
    ''' <summary>
    ''' Read at construction, so the add-in must be loaded first.
    ''' </summary>
    Private wappWORD As Word.Application = Globals.ThisAddIn.Application

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        Dim frm2 As New frmHelp
        frm2.Text = My.Resources.tipFucntion & " - " & My.Resources.tipWordCount
        frm2.RichTextBox1.Text = My.Resources.infHelpWordCount
        ' Shown modeless, so each click opens another help window alongside this dialog.
        frm2.Show()
    End Sub

    Private Sub frmCounts_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The counts of the active document, taken once when the dialog opens.
        Dim doc As Word.Document = wappWORD.ActiveDocument
        ctPage.Text = doc.ComputeStatistics(Word.WdStatistic.wdStatisticPages)
        ctWord.Text = doc.ComputeStatistics(Word.WdStatistic.wdStatisticWords)
        ctChrNo.Text = doc.ComputeStatistics(Word.WdStatistic.wdStatisticCharacters)
        ctChrYes.Text = doc.ComputeStatistics(Word.WdStatistic.wdStatisticCharactersWithSpaces)
        ctPara.Text = doc.ComputeStatistics(Word.WdStatistic.wdStatisticParagraphs)
        ctLine.Text = doc.ComputeStatistics(Word.WdStatistic.wdStatisticLines)
        ctBookmark.Text = doc.Bookmarks.Count
        ctComment.Text = doc.Comments.Count
        ctFootnote.Text = doc.Footnotes.Count + doc.Endnotes.Count
        ctSection.Text = doc.Sections.Count
        ctTable.Text = doc.Tables.Count
        ctChange.Text = doc.Revisions.Count
        ctEquations.Text = doc.OMaths.Count
        ctShape.Text = doc.Shapes.Count

        Dim inl = doc.InlineShapes.Cast(Of Word.InlineShape)()
        Dim shp = doc.Shapes.Cast(Of Word.Shape)()
        ctPic.Text = inl.Count(Function(s) s.Type = Word.WdInlineShapeType.wdInlineShapePicture) + shp.Count(Function(s) s.Type = Microsoft.Office.Core.MsoShapeType.msoPicture)
        ctPicLink.Text = inl.Count(Function(s) s.Type = Word.WdInlineShapeType.wdInlineShapeLinkedPicture) + shp.Count(Function(s) s.Type = Microsoft.Office.Core.MsoShapeType.msoLinkedPicture)
        ctChart.Text = inl.Count(Function(s) s.HasChart = -1) + shp.Count(Function(s) s.HasChart = -1)
        ctSmartArt.Text = inl.Count(Function(s) s.HasSmartArt = -1) + shp.Count(Function(s) s.HasSmartArt = -1)
        ctVideo.Text = inl.Count(Function(s) s.Type = Word.WdInlineShapeType.wdInlineShapeWebVideo)
        ctTextBox.Text = shp.Count(Function(s) s.Type = Microsoft.Office.Core.MsoShapeType.msoTextBox)
        ctGroupedShapes.Text = shp.Count(Function(s) s.Type = Microsoft.Office.Core.MsoShapeType.msoGroup)

        ' The styles in use: those of the paragraphs, sorted by name.
        For Each styleName In doc.Paragraphs.Cast(Of Word.Paragraph)().Select(Function(p) CType(p.Style, Word.Style).NameLocal).Distinct().OrderBy(Function(n) n)
            ListBox1.Items.Add(styleName)
        Next
        ctStyle.Text = ListBox1.Items.Count
    End Sub
End Class
End Namespace
