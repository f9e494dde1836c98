Imports Word = Microsoft.Office.Interop.Word

Namespace brariVel
''' <summary>
''' Shows statistics for Word's active document in a dialog. The Load handler fills the labels with
''' Word's built-in statistics and collection counts. It then walks the inline and floating shapes
''' to tally pictures, charts and other objects, and lists the distinct paragraph style names. Load
''' reads the document through the wordApp field, which is set when the form is constructed. The OK
''' button closes the dialog with an OK result, and the picture box opens a help window.
''' </summary>
Public Class frmCounts
    ''' <summary>
    ''' Read at construction, so the add-in must be loaded first.
    ''' </summary>
    Private wordApp As Word.Application = Globals.ThisAddIn.Application

    ''' <summary>
    ''' Closes the dialog with an OK result so a caller using ShowDialog can tell it was dismissed
    ''' normally.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        Dim helpForm As New frmHelp
        ' The help window's title and text come from resource strings.
        helpForm.Text = My.Resources.tipFucntion & " - " & My.Resources.tipWordCount
        helpForm.RichTextBox1.Text = My.Resources.infHelpWordCount
        ' Shown modeless, so each click opens another help window alongside this dialog.
        helpForm.Show()
    End Sub

    Private Sub frmCounts_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The counts of the active document, taken once when the dialog opens.
        Dim doc As Word.Document = wordApp.ActiveDocument
        ' The statistics are assigned straight to Text, which relies on Visual Basic converting
        ' the integers to strings implicitly.
        ctPage.Text = doc.ComputeStatistics(Word.WdStatistic.wdStatisticPages)
        ctWord.Text = doc.ComputeStatistics(Word.WdStatistic.wdStatisticWords)
        ctChrNo.Text = doc.ComputeStatistics(Word.WdStatistic.wdStatisticCharacters)
        ctChrYes.Text = doc.ComputeStatistics(Word.WdStatistic.wdStatisticCharactersWithSpaces)
        ctPara.Text = doc.ComputeStatistics(Word.WdStatistic.wdStatisticParagraphs)
        ctLine.Text = doc.ComputeStatistics(Word.WdStatistic.wdStatisticLines)
        ctBookmark.Text = doc.Bookmarks.Count
        ctComment.Text = doc.Comments.Count
        ' Footnotes and endnotes share one label, so 3 footnotes and 2 endnotes show as 5.
        ctFootnote.Text = doc.Footnotes.Count + doc.Endnotes.Count
        ctSection.Text = doc.Sections.Count
        ctTable.Text = doc.Tables.Count
        ctChange.Text = doc.Revisions.Count
        ctEquations.Text = doc.OMaths.Count
        ctShape.Text = doc.Shapes.Count

        ' The counters are shared by both loops, so a total covers inline and floating shapes
        ' together.
        Dim nPic As Integer = 0
        Dim nPicLink As Integer = 0
        Dim nChart As Integer = 0
        Dim nSmartArt As Integer = 0
        Dim nVideo As Integer = 0
        Dim nTextBox As Integer = 0
        Dim nGroup As Integer = 0
        ' Only inline shapes can add to the video count.
        For Each s As Word.InlineShape In doc.InlineShapes
            Select Case s.Type
                Case Word.WdInlineShapeType.wdInlineShapePicture
                    nPic += 1
                Case Word.WdInlineShapeType.wdInlineShapeLinkedPicture
                    nPicLink += 1
                Case Word.WdInlineShapeType.wdInlineShapeWebVideo
                    nVideo += 1
            End Select
            ' Charts and SmartArt are tested apart from the Select, so a shape is counted here
            ' whatever its type.
            If s.HasChart = Microsoft.Office.Core.MsoTriState.msoTrue Then nChart += 1
            If s.HasSmartArt = Microsoft.Office.Core.MsoTriState.msoTrue Then nSmartArt += 1
        Next
        ' Only floating shapes can add to the text box and group counts. A group counts once
        ' because only the top-level Shapes collection is walked.
        For Each s As Word.Shape In doc.Shapes
            Select Case s.Type
                Case Microsoft.Office.Core.MsoShapeType.msoPicture
                    nPic += 1
                Case Microsoft.Office.Core.MsoShapeType.msoLinkedPicture
                    nPicLink += 1
                Case Microsoft.Office.Core.MsoShapeType.msoTextBox
                    nTextBox += 1
                Case Microsoft.Office.Core.MsoShapeType.msoGroup
                    nGroup += 1
            End Select
            If s.HasChart = Microsoft.Office.Core.MsoTriState.msoTrue Then nChart += 1
            If s.HasSmartArt = Microsoft.Office.Core.MsoTriState.msoTrue Then nSmartArt += 1
        Next
        ctPic.Text = nPic
        ctPicLink.Text = nPicLink
        ctChart.Text = nChart
        ctSmartArt.Text = nSmartArt
        ctVideo.Text = nVideo
        ctTextBox.Text = nTextBox
        ctGroupedShapes.Text = nGroup

        ' The styles in use: those of the paragraphs, sorted by name.
        Dim styleNames As New List(Of String)
        For Each p As Word.Paragraph In doc.Paragraphs
            ' The paragraph's Style is cast to a Word.Style so its localized name can be read.
            Dim styleName As String = CType(p.Style, Word.Style).NameLocal
            ' Each name is added only once, so three Normal paragraphs produce a single entry.
            If Not styleNames.Contains(styleName) Then styleNames.Add(styleName)
        Next
        styleNames.Sort()
        For Each styleName As String In styleNames
            ListBox1.Items.Add(styleName)
        Next
        ' The style count is the number of list entries, which equals the number of distinct names
        ' found.
        ctStyle.Text = ListBox1.Items.Count
    End Sub
End Class
End Namespace
