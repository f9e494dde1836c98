' Provides a Word add-in dialog that converts pictures between embedded, linked, and
' linked-and-saved states, in either the whole document or the selection. Load picks the scope
' from the current selection and shows the current counts, and the folder button sets or clears a
' target folder. OK walks the inline pictures and then the floating pictures of the range, passing
' each one to ChangePicture. ChangePicture filters by the chosen source status and either changes
' the link in place or returns a file name, under which OK saves an embedded picture and
' re-inserts it as a link. Shared fields carry the range, the running counters and the file-name
' sequence between these handlers.
Namespace brariVel
Partial Public Class frmLink

    ''' <summary>
    ''' Both are read when the form is created, so oDoc stays the document that was active then; new
    ''' floating and inline pictures are added to it, and saved file names come from its Name.
    ''' </summary>
    Private oApp As Microsoft.Office.Interop.Word.Application = Globals.ThisAddIn.Application
    Private oDoc As Microsoft.Office.Interop.Word.Document = Globals.ThisAddIn.Application.ActiveDocument

    ''' <summary>
    ''' The range whose pictures are counted and changed; it is set in Load and replaced in OK only
    ''' when a scope button has changed.
    ''' </summary>
    Private myRange As Microsoft.Office.Interop.Word.Range
    Private myBkmRange As Microsoft.Office.Interop.Word.Range
    Private oInlineShape As Microsoft.Office.Interop.Word.InlineShape
    Private oShape As Microsoft.Office.Interop.Word.Shape
    ''' <summary>
    ''' Number of pictures made embedded and made linked in the current OK run; they are reset at
    ''' each OK and their sum is shown as the done count.
    ''' </summary>
    Private iEmbedded As Integer = 0
    Private iLinked As Integer = 0
    Private cntFolder As Integer = 0
    Private oMasterShape As Microsoft.Office.Interop.Word.Shape
    Private sSourcePath As String = Nothing
    Private sDestPath As String = Nothing
    ''' <summary>
    ''' Running number for saved picture files; OK does not reset it, so a second run on the same
    ''' form continues, e.g. from _0004 to _0005.
    ''' </summary>
    Private sShpName As Integer = 0
    Private FolderCreated As String
    Private blnLink As Boolean
    ''' <summary>
    ''' Set by either scope button's CheckedChanged; tells OK to take the range again.
    ''' </summary>
    Private blnAction As Boolean
    Private leftS As Single
    Private leftP As Single
    Private widthS As Single
    Private widthP As Single

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' OK_Button_Click has no Handles clause, so without this line the OK button would do
        ' nothing.
        AddHandler OK_Button.Click, AddressOf OK_Button_Click
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    Private Sub Button_NewFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_NewFolder.Click

        ' The first click picks a folder and the next one clears it. If the picker is cancelled,
        ' blnLink goes back to False, so the following click opens the picker again.
        If blnLink = False Then
            blnLink = True
            Dim fdialog As Microsoft.Office.Core.FileDialog
            fdialog = oApp.FileDialog(Microsoft.Office.Core.MsoFileDialogType.msoFileDialogFolderPicker)
            With fdialog
                .InitialFileName = oApp.ActiveDocument.Path
                .AllowMultiSelect = False
                ' Show returns 0 when the picker is cancelled.
                If .Show() = 0 Then
                    blnLink = False
                    Me.Show()
                    Exit Sub
                End If
                ' SelectedItems is 1-based, so Item(1) is the single folder that multi-select
                ' allows.
                TextBox_NewFolder.Text = .SelectedItems.Item(1)
            End With
            fdialog = Nothing
            OK_Button.Focus()
        Else
            blnLink = False
            TextBox_NewFolder.Text = ""
        End If
        Me.Refresh()
    End Sub

    Private Sub frmLink_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim oDoc = oApp.ActiveDocument
        myRange = oApp.Selection.Range
        ' A caret with no selection (Start equal to End) makes the whole document the scope;
        ' otherwise the selected text is the scope.
        If myRange.Start = myRange.End Then
            myRange = oDoc.Content()
            Button_All.Checked = True
        Else
            myRange = oApp.Selection.Range()
            Button_Selective.Checked = True
        End If

        ' Checking a scope button above raises its CheckedChanged, which sets blnAction; it is
        ' cleared here so OK keeps the load-time range until the user changes scope.
        blnAction = False
        ' Needs myRange, so it runs only after the scope is chosen.
        CountPictures()
        MsgText.Text = MyTexts.Optn_Link_Info
        MsgText.ForeColor = Color.Blue

        'Befülle Basis-Elemente
        Me.Text = MyTexts.Optn_Link
        GroupBox1.Text = MyTexts.Sel_Area
        Button_All.Text = MyTexts.Sel_Area_All
        Button_Selective.Text = MyTexts.Sel_Area_Selective
        GroupBox2.Text = MyTexts.Curr_Count
        Label2.Text = MyTexts.Optn_ChangeStatus_Embed
        Label7.Text = MyTexts.Optn_ChangeStatus_Link
        GroupBox3.Text = MyTexts.Optn_ChangeStatus
        Button_ChgEmbed.Text = MyTexts.Optn_ChangeStatus_Embed
        Button_ChgLink.Text = MyTexts.Optn_ChangeStatus_Link
        Button_ChgLinkEmbed.Text = MyTexts.Optn_ChangeStatus_LinkEmbed
        GroupBox5.Text = MyTexts.Optn_ChangeType
        Button_ChgToEmbed.Text = MyTexts.Optn_ChangeStatus_Embed
        Button_ChgToLink.Text = MyTexts.Optn_ChangeStatus_Link
        Button_ChgToLinkEmbed.Text = MyTexts.Optn_ChangeStatus_LinkEmbed
        Button_NewFolder.Text = MyTexts.Optn_NewFolder
        OK_Button.Text = MyTexts.Button_OK
        Cancel_Button.Text = MyTexts.Button_Cancel

    End Sub

    Private Sub Button_All_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_All.CheckedChanged
        blnAction = True
    End Sub

    Private Sub Button_Selective_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Selective.CheckedChanged
        blnAction = True
    End Sub
    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click

        Dim helpForm As New frmHelp
        helpForm.Text = MyTexts.Optn_Link & vbCr & MyTexts.Help_Hint
        helpForm.RichTextBox1.Text = MyTexts.Help_Link
        helpForm.Show()
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The scope buttons only set blnAction; the range is taken again here.
        If blnAction Then
            If Button_All.Checked Then
                myRange = oApp.ActiveDocument.Content
            Else
                myRange = oApp.Selection.Range
            End If
            ' With Selective checked and only a caret, there is nothing to change, so OK stops
            ' with a message and the dialog stays open.
            If Button_Selective.Checked And myRange.Start = myRange.End Then
                MsgText.Text = MyTexts.Optn_NoSelection
                MsgText.ForeColor = Color.Red
                Exit Sub
            End If
        End If
        ' Both target buttons that keep a link count as linking; the plain embed target does not.
        Dim toLink As Boolean = Button_ChgToLink.Checked Or Button_ChgToLinkEmbed.Checked
        sDestPath = TextBox_NewFolder.Text
        ' Embedded pictures that become linked need a folder for their files.
        If toLink And Button_ChgEmbed.Checked And sDestPath = "" Then
            MsgText.Text = MyTexts.Optn_NoFolder
            MsgText.ForeColor = Color.Red
            Exit Sub
        End If
        iEmbedded = 0
        iLinked = 0
        ' Any failure ends both loops at the picture where it happens; the counters still hold the
        ' pictures changed before it, and the counts and done message below are shown either way.
        Try
            ' A new folder that doesn't exist yet is made first.
            If sDestPath <> "" AndAlso Not IO.Directory.Exists(sDestPath) Then
                IO.Directory.CreateDirectory(sDestPath)
                FolderCreated = sDestPath
            End If
            ' For each inline picture, ChangePicture filters by source status and changes linked
            ' ones in place; it returns a path only for an embedded one that is turning linked.
            For Each oInlineShape In myRange.InlineShapes
                Dim linked As Boolean = oInlineShape.Type = Microsoft.Office.Interop.Word.WdInlineShapeType.wdInlineShapeLinkedPicture
                If linked Or oInlineShape.Type = Microsoft.Office.Interop.Word.WdInlineShapeType.wdInlineShapePicture Then
                    Dim lf As Microsoft.Office.Interop.Word.LinkFormat = Nothing
                    If linked Then lf = oInlineShape.LinkFormat
                    Dim sDest As String = ChangePicture(linked, lf, toLink)
                    If sDest IsNot Nothing Then
                        ' An embedded picture is saved as a file in the new folder and put back linked to it, with its
                        ' width, title and alt text.
                        oInlineShape.Range.CopyAsPicture()
                        ' CopyAsPicture puts the picture on the clipboard, replacing what the user
                        ' had there, and GetImage reads it back to write the PNG at sDest.
                        Clipboard.GetImage().Save(sDest, System.Drawing.Imaging.ImageFormat.Png)
                        widthP = oInlineShape.Width
                        ' The new picture links to the saved file and is also stored in the
                        ' document only when the target is linked and embedded; it is placed at
                        ' the old picture's range.
                        Dim pic As Microsoft.Office.Interop.Word.InlineShape = oDoc.InlineShapes.AddPicture(sDest, True, Button_ChgToLinkEmbed.Checked, oInlineShape.Range)
                        pic.Width = widthP
                        pic.Title = oInlineShape.Title
                        pic.AlternativeText = oInlineShape.AlternativeText
                    End If
                End If
            Next
            ' Floating pictures change the same way; an embedded one is put back linked at its place and size.
            For Each oShape In myRange.ShapeRange
                Dim linked As Boolean = oShape.Type = Microsoft.Office.Core.MsoShapeType.msoLinkedPicture
                If linked Or oShape.Type = Microsoft.Office.Core.MsoShapeType.msoPicture Then
                    Dim lf As Microsoft.Office.Interop.Word.LinkFormat = Nothing
                    If linked Then lf = oShape.LinkFormat
                    Dim sDest As String = ChangePicture(linked, lf, toLink)
                    If sDest IsNot Nothing Then
                        ' CopyAsPicture is taken from the selection here, so the shape is selected
                        ' first, which moves the user's selection.
                        oShape.Select()
                        oApp.Selection.CopyAsPicture()
                        Clipboard.GetImage().Save(sDest, System.Drawing.Imaging.ImageFormat.Png)
                        leftS = oShape.Left
                        widthS = oShape.Width
                        ' The replacement takes the old shape's position, size and anchor, which
                        ' are read before the old shape is deleted below.
                        oMasterShape = oDoc.Shapes.AddPicture(sDest, True, Button_ChgToLinkEmbed.Checked, leftS, oShape.Top, widthS, oShape.Height, oShape.Anchor)
                        oMasterShape.Title = oShape.Title
                        oMasterShape.AlternativeText = oShape.AlternativeText
                        oShape.Delete()
                    End If
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, MyTexts.Optn_Link)
        End Try

        ' Counts are taken again over myRange so the dialog shows the status after the changes;
        ' the done count adds both counters, e.g. 3 links broken plus 2 files saved gives 5.
        CountPictures()
        MsgText.Text = MyTexts.Optn_Done & (iEmbedded + iLinked).ToString
        MsgText.ForeColor = Color.Blue
        Cancel_Button.Focus()
    End Sub

    ''' <summary>
    ''' Counts the embedded and linked pictures of myRange into cntEmbedded and cntLinked: at load, and again by OK
    ''' after its changes.
    ''' </summary>
    Private Sub CountPictures()
        ' Floating and inline pictures add into the same two totals; types other than the two
        ' picture kinds are tallied apart and not shown.
        Dim _cntEmbedded As Long = 0
        Dim _cntLinked As Long = 0
        Dim _cntOther As Long = 0
        For Each sh As Microsoft.Office.Interop.Word.Shape In myRange.ShapeRange
            Select Case sh.Type
                Case Microsoft.Office.Core.MsoShapeType.msoPicture
                    _cntEmbedded += 1
                Case Microsoft.Office.Core.MsoShapeType.msoLinkedPicture
                    _cntLinked += 1
                Case Else
                    _cntOther += 1
            End Select
        Next

        For Each ilsh As Microsoft.Office.Interop.Word.InlineShape In myRange.InlineShapes
            Select Case ilsh.Type
                Case Microsoft.Office.Interop.Word.WdInlineShapeType.wdInlineShapePicture
                    _cntEmbedded += 1
                Case Microsoft.Office.Interop.Word.WdInlineShapeType.wdInlineShapeLinkedPicture
                    _cntLinked += 1
                Case Else
                    _cntOther += 1
            End Select
        Next

        cntLinked.Text = _cntLinked.ToString
        cntEmbedded.Text = _cntEmbedded.ToString
    End Sub

    ''' <summary>
    ''' Changes one picture, linked (with its LinkFormat) or embedded, when its status is the chosen one: breaks the
    ''' link, or sets save-with-document and moves the linked file to the new folder. For an embedded picture that
    ''' becomes linked it returns the file to save it as; otherwise Nothing.
    ''' </summary>
    Private Function ChangePicture(ByVal linked As Boolean, ByVal lf As Microsoft.Office.Interop.Word.LinkFormat, ByVal toLink As Boolean) As String
        ' AndAlso keeps lf, which is Nothing for an embedded picture, from being read; saved is
        ' True only for a linked picture that is also stored in the document.
        Dim saved As Boolean = linked AndAlso lf.SavePictureWithDocument
        ' Source filter: e.g. a linked picture with SavePictureWithDocument True matches only the
        ' linked-and-embedded source button, not the plain linked one; any picture that does not
        ' match is left alone and not counted.
        If Not ((Button_ChgEmbed.Checked And Not linked) Or (Button_ChgLink.Checked And linked And Not saved) Or (Button_ChgLinkEmbed.Checked And saved)) Then Return Nothing
        ' Breaking the link keeps the picture stored in the document; an embedded picture with the
        ' embed target has nothing to change and falls through to Nothing uncounted.
        If Button_ChgToEmbed.Checked And linked Then
            lf.BreakLink()
            iEmbedded += 1
        ElseIf toLink And linked Then
            lf.SavePictureWithDocument = Button_ChgToLinkEmbed.Checked
            ' With a new folder the linked file moves there and the link follows it.
            If sDestPath <> "" Then
                sSourcePath = lf.SourceFullName
                Dim sDest As String = IO.Path.Combine(sDestPath, IO.Path.GetFileName(sSourcePath))
                ' If a file with that name is already in the folder, the source is not moved, but
                ' the link is still pointed at the folder's file.
                If Not IO.File.Exists(sDest) Then IO.File.Move(sSourcePath, sDest)
                lf.SourceFullName = sDest
            End If
            iLinked += 1
        ElseIf toLink Then
            sShpName += 1
            iLinked += 1
            ' E.g. for document Report.docx and counter 7, the file is Report_0007.png in the
            ' chosen folder; this branch is reached only with the embedded source button, for
            ' which OK has already required a folder.
            Return IO.Path.Combine(sDestPath, IO.Path.GetFileNameWithoutExtension(oDoc.Name) & "_" & Format(sShpName, "0000") & ".png")
        End If
        Return Nothing
    End Function
End Class
End Namespace
