' Lets the user pick one or more picture files in Word's file picker and inserts each one at the
' current selection as an inline picture. Depending on the checked option, the picture is
' embedded, linked, or linked and also saved with the document. For each file, the click handler
' opens a paragraph, adds the picture, sets its title to the file name without extension and its
' alternative text to the full path, then moves past it. Inside a table, the starting cell's width
' is kept so the picture does not widen the column.
Imports System.IO
Imports Microsoft.Office.Interop.Word

Namespace brariVel
Public Class frmPics
    ''' <summary>
    ''' Captured when the form is created; every handler reads the application through this field.
    ''' </summary>
    Dim theApp As Application = Globals.ThisAddIn.Application

    Private Sub OK_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim theDoc As Document = theApp.ActiveDocument
        ' A Range taken from the selection, so moving it below does not move the user's visible
        ' cursor.
        Dim theSel As Microsoft.Office.Interop.Word.Range = theApp.Selection.Range
        Dim me_Pictures As String
        me_Pictures = Environment.GetFolderPath(Environment.SpecialFolder.MyPictures)
        Dim intX As Integer = 0 'index counter for selected files
        ' Assigned only inside a table, and read only under the same in-table check.
        Dim table_width As Single

        Try
            Dim fDialog As Microsoft.Office.Core.FileDialog = theApp.FileDialog(Microsoft.Office.Core.MsoFileDialogType.msoFileDialogFilePicker)
            With fDialog
                .Title = My.Resources.PictureBrowseFilesTitle
                .InitialFileName = me_Pictures
                .AllowMultiSelect = True
                ' Show returns a nonzero value when files are chosen; on cancel the handler leaves
                ' with the form still open.
                If .Show = False Then Exit Sub
                ' SelectedItems is 1-based, so the loop runs from 1 to Count inclusive.
                For intX = 1 To fDialog.SelectedItems.Count
                    Dim Title As String = Path.GetFileNameWithoutExtension(fDialog.SelectedItems(intX))
                    Dim AltText As String = Path.GetFullPath(fDialog.SelectedItems(intX))
                    theSel.InsertParagraph()
                    ' Places the range's start in the paragraph after the one just inserted, which
                    ' is where the picture goes.
                    theSel.MoveStart(WdUnits.wdParagraph, 1)
                    If theSel.Information(WdInformation.wdWithInTable) Then
                        'User is inserting a picture within the table--we don't want to set the width of the table...
                        'so lets ratchet the width of the column down to the width of the cell we started with and disable auto-fit
                        table_width = theSel.Cells.Item(1).Width
                        'Set the first table in this selection to have fixed column width
                        theSel.Tables(1).AutoFitBehavior(WdAutoFitBehavior.wdAutoFitFixed)
                    End If

                    ' AddPicture's second and third arguments are LinkToFile and SaveWithDocument,
                    ' so the three branches give embedded, linked only, and linked and saved.
                    If EmbedButton.Checked = True Then
                        Dim newPic As InlineShape = theSel.InlineShapes.AddPicture(fDialog.SelectedItems(intX))
                        If theSel.Information(WdInformation.wdWithInTable) Then
                            ' Resets the cell to the width captured before insertion; wdAdjustNone
                            ' leaves the other cells' widths unchanged.
                            theSel.Cells(1).SetWidth(table_width, WdRulerStyle.wdAdjustNone)
                        End If
                        newPic.Title = Title
                        newPic.AlternativeText = AltText
                    ElseIf LinkButton.Checked = True Then

                        Dim newPic As InlineShape = theSel.InlineShapes.AddPicture(fDialog.SelectedItems(intX), True, False)
                        If theSel.Information(WdInformation.wdWithInTable) Then
                            theSel.Cells(1).SetWidth(table_width, WdRulerStyle.wdAdjustNone)
                        End If
                        newPic.Title = Title
                        newPic.AlternativeText = AltText
                    Else
                        Dim newPic As InlineShape = theSel.InlineShapes.AddPicture(fDialog.SelectedItems(intX), True, True)
                        If theSel.Information(WdInformation.wdWithInTable) Then
                            theSel.Cells(1).SetWidth(table_width, WdRulerStyle.wdAdjustNone)
                        End If
                        newPic.Title = Title
                        newPic.AlternativeText = AltText
                    End If

                    ' Steps past the new picture, adds a trailing paragraph and steps into it, so
                    ' the next file lands below this one.
                    theSel.Move(WdUnits.wdCharacter)

                    theSel.InsertParagraphAfter()
                    theSel.Move(WdUnits.wdCharacter)

                    Me.Refresh()
                Next

            End With
            theApp.ScreenRefresh()
            MsgText.Text = My.Resources.PictureBrowseDoneMsg
            MsgText.ForeColor = Color.Blue
            Cancel_Button.Focus()
            Me.Refresh()
            ' After success the form closes through the cancel path, so its DialogResult is
            ' Cancel.
            Cancel_Button.PerformClick()

        Catch ex As System.Exception
            ' On any failure the form stays open with a red message, and pictures already inserted
            ' stay in the document.
            MsgText.Text = My.Resources.PictureBrowseErrorMsg
            MsgText.ForeColor = Color.Red
            Beep()
            Me.Refresh()

        End Try
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub frmPics_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Text = My.Resources.PictureBrowseFormTitle
        GroupBox1.Text = My.Resources.PictureBrowseOptionsGroupLabel
        EmbedButton.Text = My.Resources.PictureBrowseOptionsEmbedButtonLabel
        LinkButton.Text = My.Resources.PictureBrowseOptionsLinkButtonLabel
        LinkSaveButton.Text = My.Resources.PictureBrowseOptionsLinkSaveButtonLabel
        OK_Button.Text = My.Resources.PictureBrowseOptionsOKButtonLabel
        Cancel_Button.Text = My.Resources.PictureBrowseOptionsCancelButtonLabel
        MsgText.Text = My.Resources.PictureBrowseOptionsMsgPrompt
        MsgText.ForeColor = Color.Blue
    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        ' Shown without blocking, so the picker form stays usable while help is open.
        Dim HelpForm = New frmHelp
        HelpForm.Text = My.Resources.PictureBrowseFormTitle & " - " & My.Resources.HelpForm
        HelpForm.RichTextBox1.Text = My.Resources.PictureBrowse_HelpText
        HelpForm.Show()
    End Sub

End Class
End Namespace
