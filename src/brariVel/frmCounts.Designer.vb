Namespace brariVel
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCounts
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCounts))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Label_Bookmarks = New System.Windows.Forms.Label()
        Me.Label_Charts = New System.Windows.Forms.Label()
        Me.Label_CharacterNoSpaces = New System.Windows.Forms.Label()
        Me.Label_CharactersWithSpaces = New System.Windows.Forms.Label()
        Me.Label_Comments = New System.Windows.Forms.Label()
        Me.Label_FootEndNotes = New System.Windows.Forms.Label()
        Me.Label_PicturesLinked = New System.Windows.Forms.Label()
        Me.Label_PicturesEmbedded = New System.Windows.Forms.Label()
        Me.Label_Shapes = New System.Windows.Forms.Label()
        Me.Label_Paragraphs = New System.Windows.Forms.Label()
        Me.Label_Words = New System.Windows.Forms.Label()
        Me.Label_Pages = New System.Windows.Forms.Label()
        Me.Label_Sections = New System.Windows.Forms.Label()
        Me.Label_Tables = New System.Windows.Forms.Label()
        Me.Label_Textboxes = New System.Windows.Forms.Label()
        Me.Label_Styles = New System.Windows.Forms.Label()
        Me.Label_UnresolvedChanges = New System.Windows.Forms.Label()
        Me.Label_Lines = New System.Windows.Forms.Label()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.Label_StylesUsed = New System.Windows.Forms.Label()
        Me.ctChrNo = New System.Windows.Forms.TextBox()
        Me.ctBookmark = New System.Windows.Forms.TextBox()
        Me.ctChart = New System.Windows.Forms.TextBox()
        Me.ctChrYes = New System.Windows.Forms.TextBox()
        Me.ctComment = New System.Windows.Forms.TextBox()
        Me.ctFootnote = New System.Windows.Forms.TextBox()
        Me.ctLine = New System.Windows.Forms.TextBox()
        Me.ctPage = New System.Windows.Forms.TextBox()
        Me.ctPara = New System.Windows.Forms.TextBox()
        Me.ctChange = New System.Windows.Forms.TextBox()
        Me.ctWord = New System.Windows.Forms.TextBox()
        Me.ctTextBox = New System.Windows.Forms.TextBox()
        Me.ctTable = New System.Windows.Forms.TextBox()
        Me.ctStyle = New System.Windows.Forms.TextBox()
        Me.ctShape = New System.Windows.Forms.TextBox()
        Me.ctSection = New System.Windows.Forms.TextBox()
        Me.ctPicLink = New System.Windows.Forms.TextBox()
        Me.ctPic = New System.Windows.Forms.TextBox()
        Me.Label_HeaderLine = New System.Windows.Forms.Label()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.ctSmartArt = New System.Windows.Forms.TextBox()
        Me.ctGroupedShapes = New System.Windows.Forms.TextBox()
        Me.Label_GroupedShapes = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.MsgText = New System.Windows.Forms.Label()
        Me.Label_Equations = New System.Windows.Forms.Label()
        Me.ctEquations = New System.Windows.Forms.TextBox()
        Me.ctVideo = New System.Windows.Forms.TextBox()
        Me.Label_Video = New System.Windows.Forms.Label()
        Me.Label_SmartArt = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        '
        'OK_Button
        '
        resources.ApplyResources(Me.OK_Button, "OK_Button")
        Me.OK_Button.Name = "OK_Button"
        '
        'Label_Bookmarks
        '
        resources.ApplyResources(Me.Label_Bookmarks, "Label_Bookmarks")
        Me.Label_Bookmarks.Name = "Label_Bookmarks"
        '
        'Label_Charts
        '
        resources.ApplyResources(Me.Label_Charts, "Label_Charts")
        Me.Label_Charts.Name = "Label_Charts"
        '
        'Label_CharacterNoSpaces
        '
        resources.ApplyResources(Me.Label_CharacterNoSpaces, "Label_CharacterNoSpaces")
        Me.Label_CharacterNoSpaces.Name = "Label_CharacterNoSpaces"
        '
        'Label_CharactersWithSpaces
        '
        resources.ApplyResources(Me.Label_CharactersWithSpaces, "Label_CharactersWithSpaces")
        Me.Label_CharactersWithSpaces.Name = "Label_CharactersWithSpaces"
        '
        'Label_Comments
        '
        resources.ApplyResources(Me.Label_Comments, "Label_Comments")
        Me.Label_Comments.Name = "Label_Comments"
        '
        'Label_FootEndNotes
        '
        resources.ApplyResources(Me.Label_FootEndNotes, "Label_FootEndNotes")
        Me.Label_FootEndNotes.Name = "Label_FootEndNotes"
        '
        'Label_PicturesLinked
        '
        resources.ApplyResources(Me.Label_PicturesLinked, "Label_PicturesLinked")
        Me.Label_PicturesLinked.Name = "Label_PicturesLinked"
        '
        'Label_PicturesEmbedded
        '
        resources.ApplyResources(Me.Label_PicturesEmbedded, "Label_PicturesEmbedded")
        Me.Label_PicturesEmbedded.Name = "Label_PicturesEmbedded"
        '
        'Label_Shapes
        '
        resources.ApplyResources(Me.Label_Shapes, "Label_Shapes")
        Me.Label_Shapes.Name = "Label_Shapes"
        '
        'Label_Paragraphs
        '
        resources.ApplyResources(Me.Label_Paragraphs, "Label_Paragraphs")
        Me.Label_Paragraphs.Name = "Label_Paragraphs"
        '
        'Label_Words
        '
        resources.ApplyResources(Me.Label_Words, "Label_Words")
        Me.Label_Words.Name = "Label_Words"
        '
        'Label_Pages
        '
        resources.ApplyResources(Me.Label_Pages, "Label_Pages")
        Me.Label_Pages.Name = "Label_Pages"
        '
        'Label_Sections
        '
        resources.ApplyResources(Me.Label_Sections, "Label_Sections")
        Me.Label_Sections.Name = "Label_Sections"
        '
        'Label_Tables
        '
        resources.ApplyResources(Me.Label_Tables, "Label_Tables")
        Me.Label_Tables.Name = "Label_Tables"
        '
        'Label_Textboxes
        '
        resources.ApplyResources(Me.Label_Textboxes, "Label_Textboxes")
        Me.Label_Textboxes.Name = "Label_Textboxes"
        '
        'Label_Styles
        '
        resources.ApplyResources(Me.Label_Styles, "Label_Styles")
        Me.Label_Styles.Name = "Label_Styles"
        '
        'Label_UnresolvedChanges
        '
        resources.ApplyResources(Me.Label_UnresolvedChanges, "Label_UnresolvedChanges")
        Me.Label_UnresolvedChanges.Name = "Label_UnresolvedChanges"
        '
        'Label_Lines
        '
        resources.ApplyResources(Me.Label_Lines, "Label_Lines")
        Me.Label_Lines.Name = "Label_Lines"
        '
        'ListBox1
        '
        resources.ApplyResources(Me.ListBox1, "ListBox1")
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Name = "ListBox1"
        '
        'Label_StylesUsed
        '
        resources.ApplyResources(Me.Label_StylesUsed, "Label_StylesUsed")
        Me.Label_StylesUsed.Name = "Label_StylesUsed"
        '
        'ctChrNo
        '
        Me.ctChrNo.BackColor = System.Drawing.SystemColors.Control
        Me.ctChrNo.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.ctChrNo, "ctChrNo")
        Me.ctChrNo.Name = "ctChrNo"
        '
        'ctBookmark
        '
        Me.ctBookmark.BackColor = System.Drawing.SystemColors.Control
        Me.ctBookmark.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.ctBookmark, "ctBookmark")
        Me.ctBookmark.Name = "ctBookmark"
        '
        'ctChart
        '
        Me.ctChart.BackColor = System.Drawing.SystemColors.Control
        Me.ctChart.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.ctChart, "ctChart")
        Me.ctChart.Name = "ctChart"
        '
        'ctChrYes
        '
        Me.ctChrYes.BackColor = System.Drawing.SystemColors.Control
        Me.ctChrYes.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.ctChrYes, "ctChrYes")
        Me.ctChrYes.Name = "ctChrYes"
        '
        'ctComment
        '
        Me.ctComment.BackColor = System.Drawing.SystemColors.Control
        Me.ctComment.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.ctComment, "ctComment")
        Me.ctComment.Name = "ctComment"
        '
        'ctFootnote
        '
        Me.ctFootnote.BackColor = System.Drawing.SystemColors.Control
        Me.ctFootnote.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.ctFootnote, "ctFootnote")
        Me.ctFootnote.Name = "ctFootnote"
        '
        'ctLine
        '
        Me.ctLine.BackColor = System.Drawing.SystemColors.Control
        Me.ctLine.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.ctLine, "ctLine")
        Me.ctLine.Name = "ctLine"
        '
        'ctPage
        '
        Me.ctPage.BackColor = System.Drawing.SystemColors.Control
        Me.ctPage.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.ctPage, "ctPage")
        Me.ctPage.Name = "ctPage"
        '
        'ctPara
        '
        Me.ctPara.BackColor = System.Drawing.SystemColors.Control
        Me.ctPara.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.ctPara, "ctPara")
        Me.ctPara.Name = "ctPara"
        '
        'ctChange
        '
        Me.ctChange.BackColor = System.Drawing.SystemColors.Control
        Me.ctChange.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.ctChange, "ctChange")
        Me.ctChange.Name = "ctChange"
        '
        'ctWord
        '
        Me.ctWord.BackColor = System.Drawing.SystemColors.Control
        Me.ctWord.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.ctWord, "ctWord")
        Me.ctWord.Name = "ctWord"
        '
        'ctTextBox
        '
        Me.ctTextBox.BackColor = System.Drawing.SystemColors.Control
        Me.ctTextBox.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.ctTextBox, "ctTextBox")
        Me.ctTextBox.Name = "ctTextBox"
        '
        'ctTable
        '
        Me.ctTable.BackColor = System.Drawing.SystemColors.Control
        Me.ctTable.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.ctTable, "ctTable")
        Me.ctTable.Name = "ctTable"
        '
        'ctStyle
        '
        Me.ctStyle.BackColor = System.Drawing.SystemColors.Control
        Me.ctStyle.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.ctStyle, "ctStyle")
        Me.ctStyle.Name = "ctStyle"
        '
        'ctShape
        '
        Me.ctShape.BackColor = System.Drawing.SystemColors.Control
        Me.ctShape.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.ctShape, "ctShape")
        Me.ctShape.Name = "ctShape"
        '
        'ctSection
        '
        Me.ctSection.BackColor = System.Drawing.SystemColors.Control
        Me.ctSection.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.ctSection, "ctSection")
        Me.ctSection.Name = "ctSection"
        '
        'ctPicLink
        '
        Me.ctPicLink.BackColor = System.Drawing.SystemColors.Control
        Me.ctPicLink.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.ctPicLink, "ctPicLink")
        Me.ctPicLink.Name = "ctPicLink"
        '
        'ctPic
        '
        Me.ctPic.BackColor = System.Drawing.SystemColors.Control
        Me.ctPic.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.ctPic, "ctPic")
        Me.ctPic.Name = "ctPic"
        '
        'Label_HeaderLine
        '
        resources.ApplyResources(Me.Label_HeaderLine, "Label_HeaderLine")
        Me.Label_HeaderLine.Name = "Label_HeaderLine"
        '
        'TableLayoutPanel2
        '
        resources.ApplyResources(Me.TableLayoutPanel2, "TableLayoutPanel2")
        Me.TableLayoutPanel2.Controls.Add(Me.ctSmartArt, 3, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.ctGroupedShapes, 3, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.Label_StylesUsed, 4, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Label_Bookmarks, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Label_Charts, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.Label_GroupedShapes, 2, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.Label_CharacterNoSpaces, 0, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.Label_CharactersWithSpaces, 0, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.Label_Comments, 0, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.ctBookmark, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.ctChart, 1, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.ctChrNo, 1, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.ctChrYes, 1, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.ctComment, 1, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel2, 4, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.MsgText, 0, 12)
        Me.TableLayoutPanel2.Controls.Add(Me.Label_Equations, 0, 6)
        Me.TableLayoutPanel2.Controls.Add(Me.Label_FootEndNotes, 0, 7)
        Me.TableLayoutPanel2.Controls.Add(Me.Label_Lines, 0, 8)
        Me.TableLayoutPanel2.Controls.Add(Me.Label_Pages, 0, 9)
        Me.TableLayoutPanel2.Controls.Add(Me.Label_Paragraphs, 0, 10)
        Me.TableLayoutPanel2.Controls.Add(Me.Label_PicturesEmbedded, 0, 11)
        Me.TableLayoutPanel2.Controls.Add(Me.ctPic, 1, 11)
        Me.TableLayoutPanel2.Controls.Add(Me.ctPara, 1, 10)
        Me.TableLayoutPanel2.Controls.Add(Me.ctPage, 1, 9)
        Me.TableLayoutPanel2.Controls.Add(Me.ctLine, 1, 8)
        Me.TableLayoutPanel2.Controls.Add(Me.ctFootnote, 1, 7)
        Me.TableLayoutPanel2.Controls.Add(Me.ctEquations, 1, 6)
        Me.TableLayoutPanel2.Controls.Add(Me.Label_Words, 2, 11)
        Me.TableLayoutPanel2.Controls.Add(Me.ctWord, 3, 11)
        Me.TableLayoutPanel2.Controls.Add(Me.ctVideo, 3, 10)
        Me.TableLayoutPanel2.Controls.Add(Me.Label_Video, 2, 10)
        Me.TableLayoutPanel2.Controls.Add(Me.Label_UnresolvedChanges, 2, 9)
        Me.TableLayoutPanel2.Controls.Add(Me.ctChange, 3, 9)
        Me.TableLayoutPanel2.Controls.Add(Me.Label_Textboxes, 2, 8)
        Me.TableLayoutPanel2.Controls.Add(Me.ctTextBox, 3, 8)
        Me.TableLayoutPanel2.Controls.Add(Me.Label_Tables, 2, 7)
        Me.TableLayoutPanel2.Controls.Add(Me.ctTable, 3, 7)
        Me.TableLayoutPanel2.Controls.Add(Me.Label_Styles, 2, 6)
        Me.TableLayoutPanel2.Controls.Add(Me.ctStyle, 3, 6)
        Me.TableLayoutPanel2.Controls.Add(Me.Label_PicturesLinked, 2, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.ctPicLink, 3, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Label_Sections, 2, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.ctSection, 3, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.Label_Shapes, 2, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.ctShape, 3, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.Label_SmartArt, 2, 5)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        '
        'ctSmartArt
        '
        Me.ctSmartArt.BackColor = System.Drawing.SystemColors.Control
        Me.ctSmartArt.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.ctSmartArt, "ctSmartArt")
        Me.ctSmartArt.Name = "ctSmartArt"
        '
        'ctGroupedShapes
        '
        Me.ctGroupedShapes.BackColor = System.Drawing.SystemColors.Control
        Me.ctGroupedShapes.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.ctGroupedShapes, "ctGroupedShapes")
        Me.ctGroupedShapes.Name = "ctGroupedShapes"
        '
        'Label_GroupedShapes
        '
        resources.ApplyResources(Me.Label_GroupedShapes, "Label_GroupedShapes")
        Me.Label_GroupedShapes.Name = "Label_GroupedShapes"
        '
        'Panel1
        '
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.TableLayoutPanel2.SetColumnSpan(Me.Panel1, 5)
        Me.Panel1.Controls.Add(Me.Label_HeaderLine)
        Me.Panel1.Name = "Panel1"
        '
        'Panel2
        '
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.Controls.Add(Me.ListBox1)
        Me.Panel2.Name = "Panel2"
        Me.TableLayoutPanel2.SetRowSpan(Me.Panel2, 10)
        '
        'MsgText
        '
        resources.ApplyResources(Me.MsgText, "MsgText")
        Me.TableLayoutPanel2.SetColumnSpan(Me.MsgText, 5)
        Me.MsgText.Name = "MsgText"
        '
        'Label_Equations
        '
        resources.ApplyResources(Me.Label_Equations, "Label_Equations")
        Me.Label_Equations.Name = "Label_Equations"
        '
        'ctEquations
        '
        Me.ctEquations.BackColor = System.Drawing.SystemColors.Control
        Me.ctEquations.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.ctEquations, "ctEquations")
        Me.ctEquations.Name = "ctEquations"
        '
        'ctVideo
        '
        Me.ctVideo.BackColor = System.Drawing.SystemColors.Control
        Me.ctVideo.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.ctVideo, "ctVideo")
        Me.ctVideo.Name = "ctVideo"
        '
        'Label_Video
        '
        resources.ApplyResources(Me.Label_Video, "Label_Video")
        Me.Label_Video.Name = "Label_Video"
        '
        'Label_SmartArt
        '
        resources.ApplyResources(Me.Label_SmartArt, "Label_SmartArt")
        Me.Label_SmartArt.Name = "Label_SmartArt"
        '
        'PictureBox1
        '
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Image = Global.My.Resources.Resources.QuestionGsm
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'frmCounts
        '
        Me.AcceptButton = Me.OK_Button
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.TableLayoutPanel2)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCounts"
        Me.ShowInTaskbar = False
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Label_Bookmarks As System.Windows.Forms.Label
    Friend WithEvents Label_Charts As System.Windows.Forms.Label
    Friend WithEvents Label_CharacterNoSpaces As System.Windows.Forms.Label
    Friend WithEvents Label_CharactersWithSpaces As System.Windows.Forms.Label
    Friend WithEvents Label_Comments As System.Windows.Forms.Label
    Friend WithEvents Label_FootEndNotes As System.Windows.Forms.Label
    Friend WithEvents Label_PicturesLinked As System.Windows.Forms.Label
    Friend WithEvents Label_PicturesEmbedded As System.Windows.Forms.Label
    Friend WithEvents Label_Shapes As System.Windows.Forms.Label
    Friend WithEvents Label_Paragraphs As System.Windows.Forms.Label
    Friend WithEvents Label_Words As System.Windows.Forms.Label
    Friend WithEvents Label_Pages As System.Windows.Forms.Label
    Friend WithEvents Label_Sections As System.Windows.Forms.Label
    Friend WithEvents Label_Tables As System.Windows.Forms.Label
    Friend WithEvents Label_Textboxes As System.Windows.Forms.Label
    Friend WithEvents Label_Styles As System.Windows.Forms.Label
    Friend WithEvents Label_UnresolvedChanges As System.Windows.Forms.Label
    Friend WithEvents Label_Lines As System.Windows.Forms.Label
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents Label_StylesUsed As System.Windows.Forms.Label
    Friend WithEvents ctChrNo As System.Windows.Forms.TextBox
    Friend WithEvents ctBookmark As System.Windows.Forms.TextBox
    Friend WithEvents ctChart As System.Windows.Forms.TextBox
    Friend WithEvents ctChrYes As System.Windows.Forms.TextBox
    Friend WithEvents ctComment As System.Windows.Forms.TextBox
    Friend WithEvents ctFootnote As System.Windows.Forms.TextBox
    Friend WithEvents ctLine As System.Windows.Forms.TextBox
    Friend WithEvents ctPage As System.Windows.Forms.TextBox
    Friend WithEvents ctPara As System.Windows.Forms.TextBox
    Friend WithEvents ctChange As System.Windows.Forms.TextBox
    Friend WithEvents ctWord As System.Windows.Forms.TextBox
    Friend WithEvents ctTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ctTable As System.Windows.Forms.TextBox
    Friend WithEvents ctStyle As System.Windows.Forms.TextBox
    Friend WithEvents ctShape As System.Windows.Forms.TextBox
    Friend WithEvents ctSection As System.Windows.Forms.TextBox
    Friend WithEvents ctPicLink As System.Windows.Forms.TextBox
    Friend WithEvents ctPic As System.Windows.Forms.TextBox
    Friend WithEvents Label_HeaderLine As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents MsgText As Label
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents ctSmartArt As TextBox
    Friend WithEvents ctGroupedShapes As TextBox
    Friend WithEvents Label_GroupedShapes As Label
    Friend WithEvents Label_Equations As Label
    Friend WithEvents ctEquations As TextBox
    Friend WithEvents ctVideo As TextBox
    Friend WithEvents Label_Video As Label
    Friend WithEvents Label_SmartArt As Label
End Class
End Namespace
