' Copies every object of one chosen kind (charts, equations, images, shapes, grouped shapes,
' SmartArt, tables, text boxes, or ranges under ZSPL bookmarks) from the active Word document into
' a new document or an existing one. The form binds to the document that is active when it is
' built. The OK handler checks that the source has a folder and is saved, then passes a kind
' string to ExtractObjects. ExtractObjects uses ObjectKind to gather the matching ranges and
' shapes and copies them one at a time. Set Mark and Remove Marks manage the numbered ZSPL
' bookmarks that the selective kind reads.
Imports Microsoft.Office.Interop
Namespace brariVel
Public Class frmExtract
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Both fields are Shared, so every instance of the form sees the same values; the
    ''' existing-document handler resets bErr to False before it returns.
    ''' </summary>
    Public Shared existingDOC As String = Nothing
    Public Shared bErr As Boolean = False
    Private fProgress As frmProgress
    Private wordApp As Word.Application
    Private currentDoc As Word.Document
    Private docPath As String
    ''' <summary>
    ''' The existing-document handler sets targetDoc. The OK handler sets targetRange for an
    ''' existing target, and ExtractObjects sets both for a new one, before any copying starts.
    ''' </summary>
    Private targetDoc As Word.Document
    Private targetRange As Word.Range
    Public Sub New()
        MyBase.New()
        'USER CODE STARTS HERE
        wordApp = Globals.ThisAddIn.Application
        currentDoc = wordApp.ActiveDocument
        ' An unsaved document has an empty Path, which leaves docPath as a lone backslash; the OK
        ' handler refuses to run in that case.
        docPath = currentDoc.Path + ChrW(92)
        'USER CODE ENDS HERE

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    Private Sub Ok_Button_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Ok_Button.Click
        MsgText.Text = frmResources.msgWait  'Please wait
        MsgText.ForeColor = Color.Blue
        ' An existing target with no name falls back to a new document. Otherwise the target's
        ' current selection becomes the insertion point, and the source is activated again.
        If RadioButton_Existing.Checked Then
            If TextBox_DocName.Text = Nothing Then
                RadioButton_New.Checked = True
            Else
                If RadioButton_Existing.Checked Then
                    targetDoc.Activate()
                    targetRange = wordApp.Selection.Range
                    currentDoc.Activate()
                End If
            End If
        End If
        If docPath = ChrW(92) Then
            Beep()
            MsgText.Text = frmResources.msgSave
            MsgText.ForeColor = Color.Red
            Exit Sub
        End If
        If currentDoc.Saved = False Then
            ' Yes saves in place. No opens Save As, and any result other than -1 (the dialog's OK)
            ' stops the run before anything is copied.
            Dim iFILESAVE As String = MsgBox(frmResources.msgReSaveCurrent, MsgBoxStyle.YesNo, ThisAddIn.ALVOVOVersion)
            If iFILESAVE = vbYes Then
                currentDoc.Save()
            Else
                Dim oDIALOG As Word.Dialog = wordApp.Dialogs(Word.WdWordDialog.wdDialogFileSaveAs)
                Dim iCONT = oDIALOG.Show
                If iCONT <> -1 Then
                    MsgText.Text = frmResources.msgCancel
                    MsgText.ForeColor = Color.Red
                    Exit Sub
                End If
            End If
        End If
        ' Charts
        If RadioButton_Charts.Checked = True Then
            ExtractObjects("CHART")
            Exit Sub
        End If
        'Equations
        If RadioButton_Equations.Checked = True Then
            ExtractObjects("EQUATION")
            Exit Sub
        End If
        'Images
        If RadioButton_Images.Checked = True Then
            ExtractObjects("IMAGE")
            Exit Sub
        End If
        'Shapes
        If RadioButton_Shapes.Checked = True Then
            ExtractObjects("SHAPE")
            Exit Sub
        End If
        'Grouped Shapes
        If RadioButton_ShapesGrouped.Checked = True Then
            ExtractObjects("GROUPEDSHAPE")
            Exit Sub
        End If
        'SmartArt
        If RadioButton_SmartArt.Checked = True Then
            ExtractObjects("SMARTART")
            Exit Sub
        End If
        'Tables
        If RadioButton_Tables.Checked = True Then
            ExtractObjects("TABLE")
            Exit Sub
        End If
        'TextBoxes
        If RadioButton_TextBoxes.Checked = True Then
            ExtractObjects("TEXTBOX")
            Exit Sub
        End If
        ' Selective is tested last, so it is used only when none of the object kinds above is
        ' checked.
        If RadioButton_Selective.Checked Then
            ExtractObjects("SELECTIVE")
            Exit Sub
        End If
        MsgText.Text = frmResources.msgSelectOption
        MsgText.ForeColor = Color.Red
    End Sub
    Private Sub frmExtract_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.Text = frmResources.txtText115
        GroupBox_Objects.Text = frmResources.txtText114
        RadioButton_Charts.Text = frmResources.txtText111
        RadioButton_Equations.Text = frmResources.txtText107
        RadioButton_Images.Text = frmResources.txtText106
        RadioButton_Shapes.Text = frmResources.txtText108
        RadioButton_ShapesGrouped.Text = frmResources.txtText110
        RadioButton_SmartArt.Text = frmResources.txtText102
        RadioButton_Tables.Text = frmResources.txtText101
        RadioButton_TextBoxes.Text = frmResources.txtText103
        GroupBox_Extract.Text = frmResources.txtText105
        RadioButton_New.Text = frmResources.txtText104
        RadioButton_Existing.Text = frmResources.txtText100
        GroupBox_Selective.Text = frmResources.txtText109
        Button_SetMark.Text = frmResources.txtText112
        Button_RemoveMarks.Text = frmResources.txtText113
        Ok_Button.Text = frmResources.txtOK
        MsgText.Text = frmResources.msgWait
        MsgText.ForeColor = Color.Blue
        TextBox_DocName.Text = ""
        ' Checking New fires its CheckedChanged handler, which clears the document name.
        RadioButton_New.Checked = True
        Ok_Button.Focus()
        Ok_Button.Select()
    End Sub
    Private Sub RadioButton_New_CheckedChanged(ByVal sender As Object, _
        ByVal e As EventArgs) Handles RadioButton_New.CheckedChanged
        If RadioButton_New.Checked Then
            TextBox_DocName.Text = Nothing
        End If
    End Sub
    Private Sub Button_SetMark_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_SetMark.Click
        Dim iCNTR As Integer = 0
        Bookmks.TakeActiveDocument()
        MsgText.Text = frmResources.msgWait
        MsgText.ForeColor = Color.Blue
        Dim iSELECT As Integer = wordApp.Selection.Range.Start
        Dim iSELECTEND As Integer = wordApp.Selection.Range.End
        If iSELECT = iSELECTEND Then
            Beep()
            MsgText.Text = frmResources.msgSelectOption
            MsgText.ForeColor = Color.Red
        Else
            ' The next mark number is one more than the last one found, or 0 when none is found; a
            ' last mark of 7 gives "0008" and the bookmark name ZSPL0008.
            Dim sPREFIX As String = "ZSPL"
            Dim lastMark As String = GetMark(sPREFIX, currentDoc)
            If lastMark = Nothing Then
                iCNTR = 0
            Else
                iCNTR = CInt(lastMark)
                iCNTR = iCNTR + 1
            End If
            Dim sPtr As String = Format(iCNTR, "0000")
            ' The numbers 1001 and 1002 appended to the message tell the two failure points apart.
            ' A mark that fails the second check is removed again.
            If TextnameVerify("ZSPL" & sPtr) = False Then
                Beep()
                MsgText.Text = frmResources.msgSetMarkFailed & 1001
                MsgText.ForeColor = Color.Red
            Else
                sPREFIX = "ZSPL"
                If ValidMark(sPREFIX, sPtr, currentDoc) = False Then
                    Beep()
                    MsgText.Text = frmResources.msgSetMarkFailed & 1002
                    MsgText.ForeColor = Color.Red
                    RemoveMark("ZSPL" & sPtr)
                Else
                    RadioButton_Selective.Checked = True
                    ' Collapsing the selection to its start means the next mark needs a fresh
                    ' selection.
                    wordApp.Selection.Collapse(Word.WdCollapseDirection.wdCollapseStart)
                    ' The form is lowered from topmost while the document saves and pending
                    ' messages are pumped, then raised again.
                    TopMost = False
                    wordApp.ActiveDocument.Save()
                    System.Windows.Forms.Application.DoEvents()
                    TopMost = True
                    MsgText.Text = frmResources.msgSearchComplete
                End If
            End If
        End If
        Bookmks.ReleaseDocument()
    End Sub
    Private Sub Button_RemoveMarks_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_RemoveMarks.Click
        Dim sPREFIX As String = "ZSPL"
        MsgText.Text = frmResources.msgWait
        MsgText.ForeColor = Color.Blue
        Me.Hide()
        Dim fRESET As New frmUnmark
        fRESET.ShowDialog()
        fRESET.Dispose()
        Me.Show()
        TopMost = False
        RadioButton_Selective.Checked = False
        ' Selective stays checked only if some bookmark name still contains the prefix after the
        ' unmark dialog closes.
        For Each bOOK As Word.Bookmark In currentDoc.Bookmarks
            If bOOK.Name.Contains(sPREFIX) = True Then
                RadioButton_Selective.Checked = True
            End If
        Next bOOK
        If wordApp.ActiveDocument.Saved = False Then
            wordApp.ActiveDocument.Save()
        End If
        MsgText.Text = frmResources.msgSearchComplete
        Ok_Button.Focus()
        Ok_Button.Select()
        TopMost = True
    End Sub
    Private Sub PictureBox1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PictureBox1.Click
        Dim newHELP As New frmHelp
        newHELP.Text = frmResources.msgHelpTite + ChrW(32) + frmResources.msgHelpExtract
        newHELP.RichTextBox1.Text = frmResources.msgHelpExtract2
        newHELP.Show()
    End Sub

    ''' <summary>
    ''' Choosing an existing document asks for it with Word's file picker and opens it (an open one is
    ''' only taken). Cancelling, or picking the source itself, goes back to a new document.
    ''' </summary>
    Private Sub RadioButton_Existing_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RadioButton_Existing.CheckedChanged
        ' CheckedChanged also fires when the button is unchecked. When the code below falls back
        ' to New, this button unchecks, re-enters this handler and leaves at once.
        If Not RadioButton_Existing.Checked Then Exit Sub
        existingDOC = Nothing
        Dim FileDia As Microsoft.Office.Core.FileDialog = wordApp.FileDialog(Microsoft.Office.Core.MsoFileDialogType.msoFileDialogFilePicker)
        FileDia.AllowMultiSelect = False
        ' Show returns 0 when the picker is cancelled, and SelectedItems starts at index 1.
        If FileDia.Show() <> 0 Then existingDOC = FileDia.SelectedItems(1)
        Try
            ' The picked path is normalised before it is compared with the source's full name, so
            ' the source cannot be chosen as its own target.
            bErr = existingDOC = Nothing OrElse IO.Path.GetFullPath(existingDOC) = currentDoc.FullName
            If Not bErr Then
                ' Opening a document makes it active, so the source is activated again straight
                ' after.
                targetDoc = wordApp.Documents.Open(existingDOC)
                currentDoc.Activate()
                TextBox_DocName.Text = targetDoc.Name
            End If
        Catch ex As Exception
            bErr = True
        End Try
        If bErr Then
            bErr = False
            RadioButton_New.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Copies every object of the kind, each in its own paragraph, into a new document saved beside
    ''' the source as "name_KIND.docx", or into the existing document at its selection.
    ''' </summary>
    Private Sub ExtractObjects(ByVal kind As String)
        ' The ranges to copy, then the floating objects.
        Dim oOBJS As New List(Of Object)
        ' Tables, equations and marked ranges are gathered straight from their collections. Every
        ' other kind is sorted by ObjectKind.
        Select Case kind
            Case "TABLE"
                For Each oTBL As Word.Table In currentDoc.Tables
                    oOBJS.Add(oTBL.Range)
                Next
            Case "EQUATION"
                For Each oMTH As Word.OMath In currentDoc.OMaths
                    oOBJS.Add(oMTH.Range)
                Next
            Case "SELECTIVE"
                For Each bOOK As Word.Bookmark In currentDoc.Bookmarks
                    If bOOK.Name.StartsWith("ZSPL") Then oOBJS.Add(bOOK.Range)
                Next
            Case Else
                For Each oISH As Word.InlineShape In currentDoc.InlineShapes
                    If ObjectKind(oISH) = kind Then oOBJS.Add(oISH.Range)
                Next
                For Each oSHP As Word.Shape In currentDoc.Shapes
                    ' Floating shapes are stored as Shape objects, not ranges, so the copy loop
                    ' sends them through the clipboard.
                    If ObjectKind(oSHP) = kind Then oOBJS.Add(oSHP)
                Next
        End Select
        ' When nothing matches, no target document is created and the progress form is never
        ' shown.
        If oOBJS.Count = 0 Then
            Beep()
            MsgText.Text = frmResources.msgNoObjects
            MsgText.ForeColor = Color.Red
            Exit Sub
        End If
        fProgress = New frmProgress
        fProgress.Label1.Text = frmResources.msgWait
        ' The bar's maximum equals the number of objects, and each copied object adds one, so the
        ' bar ends exactly full.
        fProgress.ProgressBar1.Maximum = oOBJS.Count
        fProgress.Show()
        If RadioButton_New.Checked Then
            targetDoc = wordApp.Documents.Add()
            targetRange = targetDoc.Content
            targetRange.Collapse(Word.WdCollapseDirection.wdCollapseStart)
        End If
        For Each oOBJ As Object In oOBJS
            ' Ranges are copied by assigning FormattedText, which keeps formatting without using
            ' the clipboard.
            If TypeOf oOBJ Is Word.Range Then
                targetRange.FormattedText = oOBJ.FormattedText
            Else
                ' A floating object has no text of its own to copy; it goes through the clipboard.
                oOBJ.Copy()
                targetRange.Paste()
            End If
            If CheckBox_ClearFormatting.Checked Then targetRange.Font.Reset()
            ' The range is collapsed, a paragraph mark is added, and the range is collapsed again,
            ' so each object sits in its own paragraph. Three tables become table, mark, table,
            ' mark, table, mark.
            targetRange.Collapse(Word.WdCollapseDirection.wdCollapseEnd)
            targetRange.InsertParagraphAfter()
            targetRange.Collapse(Word.WdCollapseDirection.wdCollapseEnd)
            fProgress.ProgressBar1.Value += 1
            ' DoEvents lets the progress form repaint during long copies.
            System.Windows.Forms.Application.DoEvents()
        Next
        fProgress.Close()
        ' Only a new target is saved here, in the source's folder: Report.docx gives
        ' Report_TABLE.docx. An existing target is left unsaved.
        If RadioButton_New.Checked Then targetDoc.SaveAs2(docPath & IO.Path.GetFileNameWithoutExtension(currentDoc.Name) & "_" & kind & ".docx")
        ' The source stays the active document, as Set Mark and Remove Marks work on it.
        currentDoc.Activate()
        MsgText.Text = frmResources.msgSearchComplete
        MsgText.ForeColor = Color.Blue
    End Sub

    ''' <summary>The extract kind of an inline or floating object, or Nothing when no option takes it.</summary>
    Private Function ObjectKind(ByVal oOBJ As Object) As String
        ' The object is late bound, so these properties are resolved at run time for either an
        ' InlineShape or a Shape. Chart and SmartArt are tested first, so they win over the type
        ' tests below.
        If oOBJ.HasChart = Microsoft.Office.Core.MsoTriState.msoTrue Then Return "CHART"
        If oOBJ.HasSmartArt = Microsoft.Office.Core.MsoTriState.msoTrue Then Return "SMARTART"
        ' Among inline shapes, only pictures and linked pictures have a kind. Inline shapes never
        ' count as shapes, text boxes or groups.
        If TypeOf oOBJ Is Word.InlineShape Then
            If oOBJ.Type = Word.WdInlineShapeType.wdInlineShapePicture Or oOBJ.Type = Word.WdInlineShapeType.wdInlineShapeLinkedPicture Then Return "IMAGE"
            Return Nothing
        End If
        ' Floating shapes map by their Office shape type. Auto shapes, freeforms and lines all
        ' count as SHAPE.
        Select Case oOBJ.Type
            Case Microsoft.Office.Core.MsoShapeType.msoPicture, Microsoft.Office.Core.MsoShapeType.msoLinkedPicture : Return "IMAGE"
            Case Microsoft.Office.Core.MsoShapeType.msoGroup : Return "GROUPEDSHAPE"
            Case Microsoft.Office.Core.MsoShapeType.msoTextBox : Return "TEXTBOX"
            Case Microsoft.Office.Core.MsoShapeType.msoAutoShape, Microsoft.Office.Core.MsoShapeType.msoFreeform, Microsoft.Office.Core.MsoShapeType.msoLine : Return "SHAPE"
        End Select
        ' Nothing matches no kind string, so ExtractObjects skips such objects. TABLE, EQUATION
        ' and SELECTIVE are never returned here.
        Return Nothing
    End Function
End Class
End Namespace
