' Applies batch repairs in Word to either the whole active document or the current selection. Load
' fills the lists from the document's styles and fonts and sets the target range to the whole
' document. OK_Button_Click re-reads that range when a scope box has changed and checks that an
' item is chosen. It then calls General_Repair or Comment_Repair, depending on which radio button
' is checked. Both repairs act on the shared ARG_TargetCopyRng and report failure through Refused,
' which writes a red message to MsgText; success is shown in blue.
Imports Word = Microsoft.Office.Interop.Word
Imports Microsoft.Office.Interop

Namespace brariVel
Public Class frmProImprove
    Dim ARG_Application As Word.Application
    Dim ARG_Document As Word.Document
    ''' <summary>
    ''' Used only as the loop variable in Load, where it ends up holding the last style listed.
    ''' </summary>
    Dim ARG_Styles As Word.Style
    ''' <summary>
    ''' The range every repair acts on: the whole document from Load, later replaced by
    ''' OK_Button_Click with the document or the selection.
    ''' </summary>
    Dim ARG_TargetCopyRng As Word.Range
    ''' <summary>
    ''' Set by either scope box's CheckedChanged and never cleared, so after the first change every
    ''' OK click re-reads the range.
    ''' </summary>
    Dim VAR_RepairConfirmation As Boolean

    Public Sub New()
        ARG_Application = Globals.ThisAddIn.Application
        ' ActiveDocument is read once here, so the form keeps working on this document even if
        ' another one becomes active later.
        ARG_Document = ARG_Application.ActiveDocument
        InitializeComponent()
        ' Load has no Handles clause, so it is wired here; without this the lists stay empty and
        ' ARG_TargetCopyRng stays Nothing.
        AddHandler Load, AddressOf frmProImprove_Load
    End Sub

    Private Sub OK_Button_Click(sender As System.Object, e As System.EventArgs) Handles OK_Button.Click
        ' Resetting to the neutral message first replaces any red error from an earlier click
        ' before the checks below.
        MsgText.Text = ProfessionalImprovements_OK
        MsgText.ForeColor = Color.Blue


        ' The range is refreshed only after a CheckedChanged of RepairAll or RepairSelective has
        ' set this flag; otherwise the range from the earlier click, or from Load, stays in use.
        If VAR_RepairConfirmation = True Then
            If Me.RepairAll.Checked Then
                Me.ARG_TargetCopyRng = Me.ARG_Document.Range
            Else
                ARG_TargetCopyRng = ARG_Application.Selection.Range


                ' A collapsed selection has Start equal to End, e.g. a caret at position 120 gives
                ' 120 to 120; a repair would touch nothing, so the click stops here.
                If ARG_TargetCopyRng.Start = ARG_TargetCopyRng.End Then
                    MsgText.Text = Document_has_no_selection
                    MsgText.ForeColor = Color.Red
                    Exit Sub
                End If

            End If

        End If

        ' An item must be picked in the list that the checked radio button enabled; SelectedIndex
        ' is -1 when nothing is chosen.
        If RadioButton1.Checked And ComboBox_General.SelectedIndex < 0 Then
            MsgText.Text = You_did_not_select_any_item_to_be_repaired
            MsgText.ForeColor = Color.Red
            Exit Sub

        ElseIf RadioButton2.Checked And ComboBox_DF.SelectedIndex < 0 Then
            MsgText.Text = You_did_not_select_any_item_to_be_repaired
            MsgText.ForeColor = Color.Red
            Exit Sub

        ElseIf RadioButton1.Checked Then

            ' A False return means Refused has already written the red reason, so leaving here
            ' keeps that message visible.
            If General_Repair = False Then
                Exit Sub
            End If

        Else

            ' Any state other than RadioButton1 being checked runs the comment repairs.
            If Comment_Repair = False Then
                Exit Sub
            End If

        End If

        MsgText.Text = Complete_Professional_Improve

        MsgText.ForeColor = Color.Blue

        Me.Cancel_Button.Select()

    End Sub

    Private Sub Cancel_Button_Click(sender As System.Object, e As System.EventArgs) Handles Cancel_Button.Click

        Me.DialogResult = Windows.Forms.DialogResult.Cancel

        Me.Close()

    End Sub

    Private Sub RadioButton1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButton1.CheckedChanged
        ' CheckedChanged also fires when the button is unchecked, so only the newly checked side
        ' changes which list is enabled.
        If RadioButton1.Checked Then

            ComboBox_General.Enabled = True
            ComboBox_DF.Enabled = False

        End If

    End Sub

    Private Sub RadioButton2_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButton2.CheckedChanged
        If RadioButton2.Checked Then

            ComboBox_General.Enabled = False
            ComboBox_DF.Enabled = True

        End If
    End Sub

    Private Sub ComboBox_General_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBox_General.SelectedIndexChanged

        ' Item 0 takes a style source and item 1 a font source, and both need the replacement
        ' style in ComboBox2; other indexes, including -1, disable all three lists.
        If ComboBox_General.SelectedIndex = 0 Then
            ComboBox1.Enabled = True
            ComboBox2.Enabled = True
            ComboBox3.Enabled = False

            MsgText.Text = Instruction_CopyFormatFrmDoc
        ElseIf ComboBox_General.SelectedIndex = 1 Then
            ComboBox1.Enabled = False
            ComboBox2.Enabled = True
            ComboBox3.Enabled = True

            MsgText.Text = Instruction_PasteFormatToDoc
        Else
            ComboBox1.Enabled = False
            ComboBox2.Enabled = False
            ComboBox3.Enabled = False

            MsgText.Text = ProfessionalImprovements_OK
            MsgText.ForeColor = Color.Blue

        End If

    End Sub

    Private Sub RepairAll_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RepairAll.CheckedChanged
        VAR_RepairConfirmation = True
    End Sub

    Private Sub RepairSelective_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RepairSelective.CheckedChanged
        VAR_RepairConfirmation = True
    End Sub

    Private Sub ComboBox_DF_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBox_DF.SelectedIndexChanged

        MsgText.Text = ProfessionalImprovements_OK
        MsgText.ForeColor = Color.Blue

        ' These checks only warn, leaving the item selected, and Comment_Repair tests the same
        ' counts again on OK; -1 and higher indexes fall to Case Else and do nothing.
        Select Case ComboBox_DF.SelectedIndex
            Case 0
                ' This reads the range stored by the last OK click, or the whole document that Load
                ' stored before any click.
                If ARG_TargetCopyRng.Comments.Count = 0 Then
                    MsgText.Text = There_is_no_comment_text()
                End If
            Case 1
                If ARG_TargetCopyRng.Comments.Count = 0 Then
                    MsgText.Text = There_is_no_comment_text()
                End If
            Case 2
                If ARG_TargetCopyRng.Comments.Count = 0 Then
                    MsgText.Text = There_is_no_comment_text()
                End If
            Case 3
                If ARG_TargetCopyRng.Comments.Count = 0 Then
                    MsgText.Text = There_is_no_comment_text()
                End If
            Case 4
                If ARG_TargetCopyRng.Comments.Count = 0 Then
                    MsgText.Text = There_is_no_comment_text()
                End If
            Case 5
                If ARG_TargetCopyRng.Revisions.Count = 0 Then
                    MsgText.Text = There_is_no_track_changes
                End If
            Case Else

        End Select

    End Sub

    Private Sub PictureBox1_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox1.Click
        ' The help window is shown modeless, so this dialog stays usable while it is open.
        Dim helpForm As New frmHelp With {.Text = Help_frmHelp_Professional_Improvement & Tree_Apps & Overview}
        helpForm.RichTextBox1.Text = Professional_Improvement
        helpForm.Show()

    End Sub


    ''' <summary>
    ''' Fills the repair lists, the styles and fonts in use (ComboBox1, ComboBox3) and the document's
    ''' styles (ComboBox2), and starts with General repairs on the whole document.
    ''' </summary>
    Private Sub frmProImprove_Load(sender As System.Object, e As System.EventArgs)
        ComboBox_General.Items.AddRange({General_CopyFormat, General_PasteFormat, General_ResetFonts})
        ComboBox_DF.Items.AddRange({DF_DeleteComments, DF_RemoveAuthors, DF_CommentFont, DF_HighlightComments, DF_CommentsToText, DF_RevisionsToComments})
        ' Each paragraph's style name is added once, e.g. paragraphs in Normal, Heading 1 and
        ' Normal give two entries.
        For Each oPARA As Word.Paragraph In ARG_Document.Paragraphs
            If Not ComboBox1.Items.Contains(oPARA.Style.NameLocal) Then ComboBox1.Items.Add(oPARA.Style.NameLocal)
        Next
        For Each oWORD As Word.Range In ARG_Document.Words
            ' Fonts are gathered word by word, skipping empty names and names already listed.
            If oWORD.Font.Name <> "" AndAlso Not ComboBox3.Items.Contains(oWORD.Font.Name) Then ComboBox3.Items.Add(oWORD.Font.Name)
        Next
        ' Unlike the two loops above, every style of the document is listed whether used or not,
        ' and nothing here skips duplicates.
        For Each ARG_Styles In ARG_Document.Styles
            ComboBox2.Items.Add(ARG_Styles.NameLocal)
        Next
        ' Checking RadioButton1 raises its CheckedChanged, which enables ComboBox_General and
        ' disables ComboBox_DF.
        RadioButton1.Checked = True
        ' The source and replacement lists stay disabled until a general item is chosen, which
        ' enables the ones it needs.
        ComboBox1.Enabled = False
        ComboBox2.Enabled = False
        ComboBox3.Enabled = False
        ARG_TargetCopyRng = ARG_Document.Range
        MsgText.Text = ProfessionalImprovements_OK
    End Sub

    ''' <summary>
    ''' The General repair on the target range: 0 gives the text in the current style (ComboBox1), and
    ''' 1 the text in the current font (ComboBox3), the replacement style (ComboBox2); 2 resets text in
    ''' a font that is not installed to the font of its style.
    ''' </summary>
    Private Function General_Repair() As Boolean
        Dim iITEM As Integer = ComboBox_General.SelectedIndex
        Dim sFROM As String = ComboBox3.Text
        If iITEM = 0 Then sFROM = ComboBox1.Text
        ' Items 0 and 1 need both a source and a replacement, e.g. item 1 with ComboBox3 set to
        ' Arial but an empty ComboBox2 is refused before Word is touched.
        If iITEM < 2 AndAlso (ComboBox2.Text = "" OrElse sFROM = "") Then Return Refused(You_did_not_select_any_item_to_be_repaired)
        Try
            If iITEM < 2 Then
                ' Find runs on a duplicate because executing Find on a range moves that range to
                ' the match, which would change ARG_TargetCopyRng.
                With ARG_TargetCopyRng.Duplicate.Find
                    ' Clearing removes formatting left in Find by earlier searches, which would
                    ' otherwise narrow the matches.
                    .ClearFormatting()
                    .Replacement.ClearFormatting()
                    If iITEM = 0 Then .Style = ComboBox1.Text Else .Font.Name = ComboBox3.Text
                    .Replacement.Style = ComboBox2.Text
                    ' Empty find and replace texts with Format set match by formatting alone and
                    ' keep the text, only applying the replacement style; wdFindStop keeps the
                    ' search inside the range.
                    .Execute(FindText:="", ReplaceWith:="", Format:=True, Wrap:=Word.WdFindWrap.wdFindStop, Replace:=Word.WdReplace.wdReplaceAll)
                End With
            Else
                Dim installed As New List(Of String)
                Dim oFONTS As New Drawing.Text.InstalledFontCollection
                ' Installed family names are collected once, so each character is only checked
                ' against this list.
                For Each oFAMILY As Drawing.FontFamily In oFONTS.Families
                    installed.Add(oFAMILY.Name)
                Next
                For Each oCHAR As Word.Range In ARG_TargetCopyRng.Characters
                    ' Font.Reset removes manual character formatting, so the character falls back
                    ' to the font its style defines.
                    If oCHAR.Font.Name <> "" AndAlso Not installed.Contains(oCHAR.Font.Name) Then oCHAR.Font.Reset()
                Next
            End If
        Catch ex As Exception
            ' A Word error, such as a style name the document lacks, becomes the red message and
            ' counts as a failed repair.
            Return Refused(ex.Message)
        End Try
        Return True
    End Function

    ''' <summary>
    ''' The Default fonts item on the target range: 0 to 4 work on its comments, 5 turns its tracked
    ''' changes into comments through ProRevCollection.
    ''' </summary>
    Private Function Comment_Repair() As Boolean
        Dim iITEM As Integer = ComboBox_DF.SelectedIndex
        If iITEM = 5 Then
            If ARG_TargetCopyRng.Revisions.Count = 0 Then Return Refused(There_is_no_track_changes)
            ' The three calls run in this order on one new collection, and success is reported
            ' without further checks.
            Dim oREVS As New ProRevCollection
            oREVS.ExpandRevisions(ARG_TargetCopyRng)
            oREVS.CreateComments()
            oREVS.closeOut()
            Return True
        End If
        If ARG_TargetCopyRng.Comments.Count = 0 Then Return Refused(There_is_no_comment_text)
        ' The comments are listed first, as deleting one changes the collection.
        Dim oCMTS As New List(Of Word.Comment)
        For Each oCMT As Word.Comment In ARG_TargetCopyRng.Comments
            oCMTS.Add(oCMT)
        Next
        For Each oCMT As Word.Comment In oCMTS
            ' Case 0 deletes, 1 blanks author and initials, 2 resets the font of the comment's own
            ' text, 3 highlights the commented text in yellow.
            Select Case iITEM
                Case 0 : oCMT.Delete()
                Case 1
                    oCMT.Author = ""
                    oCMT.Initial = ""
                Case 2 : oCMT.Range.Font.Reset()
                Case 3 : oCMT.Scope.HighlightColorIndex = Word.WdColorIndex.wdYellow
                Case 4
                    ' The comment's text is appended after the text it covers before the comment
                    ' is removed, e.g. cat with the comment check becomes cat [check].
                    oCMT.Scope.InsertAfter(" [" & oCMT.Range.Text & "]")
                    oCMT.Delete()
            End Select
        Next
        Return True
    End Function

    ''' <summary>
    ''' Shows the reason in red and returns False, so callers can refuse in one Return and
    ''' OK_Button_Click exits with the message still shown.
    ''' </summary>
    Private Function Refused(sMsg As String) As Boolean
        MsgText.Text = sMsg
        MsgText.ForeColor = Color.Red
        Return False
    End Function
End Class
End Namespace
