' Saves images of items in the active Word document as numbered files in a folder.
' Button_Start_Click checks the folder and file name, picks the image format and sets oTR1 to the
' selection or the whole document. It then runs one collector or all of them, depending on
' extType. Each collector walks oTR1, selects one item in Word and calls GetPicture, which copies
' the selection as a picture, takes the bitmap from the clipboard and writes it. The fields i,
' extension, imgFormat, oTR1 and TotalPics are shared and must be set by Start before any
' collector runs.
Imports System.IO
Imports System.Windows
Imports Microsoft.Office.Interop.Word
Imports office = Microsoft.Office.Core

Namespace brariVel
Public Class frmPicSave
    ''' <summary>
    ''' Both are read when the form is built, so the form works on whichever document was active at
    ''' that moment, even if the user switches documents later.
    ''' </summary>
    Dim oApp As Microsoft.Office.Interop.Word.Application = Globals.ThisAddIn.Application
    Dim oDoc As Microsoft.Office.Interop.Word.Document = oApp.ActiveDocument

    Dim stepSize As Integer = 0
    Dim JustNotFound As Integer = 0
    Dim TotalPics As Integer = 0
    Dim RecordsCount As Integer = 0
    Dim errShowed As Boolean = False

    Dim oTR1 As Microsoft.Office.Interop.Word.Range
    Dim oTR2 As Microsoft.Office.Interop.Word.Range

    Dim oShp1 As Microsoft.Office.Interop.Word.Shape
    Dim oIshp1 As Microsoft.Office.Interop.Word.InlineShape
    Dim oBitmap As System.Drawing.Bitmap
    Dim oTb1 As Microsoft.Office.Interop.Word.Table
    Dim i As Integer

    Dim inNum As String = Nothing

    ''' <summary>
    ''' This is empty for a document that was never saved, which Load refuses. Browse replaces it,
    ''' so the output folder is made under the chosen folder instead of beside the document.
    ''' </summary>
    Dim DocPath As String = oDoc.Path
    Dim FilnCnt As Integer = 0
    Dim extension As String = Nothing
    ''' <summary>
    ''' PNG is the default. Start sets this again from the format buttons on every run.
    ''' </summary>
    Dim imgFormat As System.Drawing.Imaging.ImageFormat = System.Drawing.Imaging.ImageFormat.Png

    Dim BoxColor As Style
    Dim BoxColorNm As String = Nothing

    Dim ClipData As IDataObject = Clipboard.GetDataObject()

    ''' <summary>
    ''' Set by the caller before the form is shown. Load uses it as the default file name prefix,
    ''' and Start uses it to choose which kinds of item to save.
    ''' </summary>
    Public extType As String = Nothing

    Public Sub New()
        InitializeComponent()
        ' Button_Start_Click has no Handles clause, so it is wired up here.
        AddHandler Button_Start.Click, AddressOf Button_Start_Click
    End Sub

    Private Sub Button_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Cancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub DeleteTexBoxesFrames()

        Try
            For Each oIshp1 In oTR1.InlineShapes
                With oIshp1

                    ' Only embedded and linked pictures are taken here. Other inline shapes are
                    ' left to the other collectors.
                    If ((oIshp1.Type = WdInlineShapeType.wdInlineShapePicture) Or (oIshp1.Type = WdInlineShapeType.wdInlineShapeLinkedPicture)) Then
                        oIshp1.Range.Select()
                        BoxColor = oApp.Selection.Style
                        BoxColorNm = BoxColor.NameLocal
                        ' Pictures whose style name starts with this prefix are not saved; the
                        ' GoTo jumps past the capture.
                        If BoxColor.NameLocal.StartsWith("ZbaIssueBox") Then GoTo NextShape
                        oApp.Selection.InlineShapes(1).LockAspectRatio = True
                        ' The current scale is kept so that it can be restored after the capture,
                        ' leaving the document as it was.
                        Dim ratio = oApp.Selection.InlineShapes(1).ScaleHeight
                        oApp.Selection.InlineShapes(1).ScaleHeight = 100 ' temporary set to value 100[%}; This is necessary for proper screen capture as currently is or if this image is inside a shape that is elsewhere scaled, different from 100%.
                        GetPicture()
                        oApp.Selection.InlineShapes(1).ScaleHeight = ratio
                        ' Collapsing moves the selection off the picture so that it no longer
                        ' covers it.
                        oApp.Selection.Collapse(WdCollapseDirection.wdCollapseEnd)
                    End If
NextShape:
                End With
            Next
            ' Floating pictures get no style check and no change of scale, unlike the inline
            ' pictures above.
            For Each oShp1 In oTR1.ShapeRange

                If ((oShp1.Type = office.MsoShapeType.msoPicture) Or (oShp1.Type = office.MsoShapeType.msoLinkedPicture)) Then

                    oShp1.Select()
                    oShp1.LockAspectRatio = True

                    GetPicture()

                    oApp.Selection.Collapse(WdCollapseDirection.wdCollapseEnd)
                End If
            Next
        Catch ex As Exception
            MsgBox("Error Deleting Textboxes - Frames:" & ex.Message, MsgBoxStyle.Critical, ThisAddIn.LGPVersion)
        End Try
    End Sub

    Private Sub GetOMaths()

        Try
            If oTR1.OMaths.Count > 0 Then
                ' This loop counter is a local that hides the field i, so the file numbering in
                ' GetPicture is not disturbed.
                For i As Integer = 1 To oTR1.OMaths.Count
                    oTR1.OMaths(i).Range.Select()
                    GetPicture()
                    oApp.Selection.Collapse(WdCollapseDirection.wdCollapseEnd)
                Next
            End If
        Catch ex As Exception
            MsgBox("Error Getting Math Equations:" & ex.Message, MsgBoxStyle.Critical, ThisAddIn.LGPVersion)
        End Try
    End Sub

    Private Sub GetPictures()
        Try
            For Each oIshp1 In oTR1.InlineShapes
                With oIshp1
                    ' Despite its name, this method takes only charts: inline charts, floating
                    ' charts, and groups that hold a chart.
                    If (oIshp1.Type = WdInlineShapeType.wdInlineShapeChart) Then
                        oIshp1.Select()
                        GetPicture()
                        oApp.Selection.Collapse(WdCollapseDirection.wdCollapseEnd)
                    End If
                End With
            Next
            For Each oShp1 In oTR1.ShapeRange

                If oShp1.Type = office.MsoShapeType.msoChart Then
                    oShp1.Select()
                    GetPicture()
                    oApp.Selection.Collapse(WdCollapseDirection.wdCollapseEnd)

                ElseIf oShp1.Type = office.MsoShapeType.msoGroup And oShp1.HasChart Then
                    oShp1.Select()
                    GetPicture()
                    oApp.Selection.Collapse(WdCollapseDirection.wdCollapseEnd)

                End If
            Next
        Catch ex As Exception
            MsgBox("Error capturing Pictures and Charts:" & ex.Message, MsgBoxStyle.Critical, ThisAddIn.LGPVersion)
        End Try
    End Sub

    Private Sub GetSmartArts()
        Try
            ' Inline SmartArt first, then floating SmartArt and groups that hold SmartArt, the
            ' same pattern GetPictures uses for charts.
            For Each oIshp1 In oTR1.InlineShapes
                With oIshp1
                    If (oIshp1.Type = WdInlineShapeType.wdInlineShapeSmartArt) Then
                        oIshp1.Select()
                        GetPicture()
                        oApp.Selection.Collapse(WdCollapseDirection.wdCollapseEnd)
                    End If
                End With
            Next
            For Each oShp1 In oTR1.ShapeRange

                If oShp1.Type = office.MsoShapeType.msoSmartArt Then
                    oShp1.Select()
                    GetPicture()
                    oApp.Selection.Collapse(WdCollapseDirection.wdCollapseEnd)
                ElseIf oShp1.Type = office.MsoShapeType.msoGroup And oShp1.HasSmartArt Then
                    oShp1.Select()
                    GetPicture()
                    oApp.Selection.Collapse(WdCollapseDirection.wdCollapseEnd)
                End If
            Next
        Catch ex As Exception
            MsgBox("Error capturing smart arts, diagrams and drawings:" & ex.Message, MsgBoxStyle.Critical, ThisAddIn.LGPVersion)
        End Try
    End Sub

    Private Sub GetTables()
        Try
            If oTR1.Tables.Count > 0 Then
                For Each oTb1 In oTR1.Tables
                    ' The whole table range is selected, so each table becomes one image.
                    oTb1.Range.Select()
                    GetPicture()
                    oApp.Selection.Collapse(WdCollapseDirection.wdCollapseEnd)
                Next
            End If
        Catch ex As Exception
            MsgBox("Error Getting Tables:" & ex.Message, MsgBoxStyle.Critical, ThisAddIn.LGPVersion)
        End Try
    End Sub

    Private Sub GetGroups()
        Try
            For Each oShp1 In oTR1.ShapeRange
                ' Every group is saved whatever it holds. When all kinds run, a group with a chart
                ' or SmartArt is therefore written both here and by the earlier collector.
                If oShp1.Type = office.MsoShapeType.msoGroup Then
                    oShp1.Select()
                    GetPicture()
                    oApp.Selection.Collapse(WdCollapseDirection.wdCollapseEnd)
                End If
            Next
        Catch ex As Exception
            MsgBox("" & ex.Message, MsgBoxStyle.Critical, ThisAddIn.LGPVersion)
        End Try
    End Sub

    Private Sub GetPicture()
        Try

            ' Everything goes through the clipboard. DoEvents gives Word and the message loop time
            ' to place the picture before it is read.
            oApp.Selection.CopyAsPicture()
            System.Windows.Forms.Application.DoEvents()

            ' The bitmap of the previous capture is released before the next one takes its place.
            If oBitmap IsNot Nothing Then oBitmap.Dispose()
            oBitmap = Forms.Clipboard.GetImage()
            System.Windows.Forms.Application.DoEvents()

            ' When the clipboard holds no bitmap, nothing is written and no number is used up.
            If oBitmap Is Nothing Then
                oApp.Selection.Collapse(WdCollapseDirection.wdCollapseEnd)
                Exit Sub
            End If

            ' This changes only the stored DPI, not the pixel size.
            oBitmap.SetResolution(300, 300)

            ' The number is padded to four digits: with i = 7 and file name "Pic" the file is
            ' Pic0007 plus the extension, inside DocPath\zFolderName. Numbers over 9999 simply
            ' grow longer, for example 12345.
            inNum = Format(i, "0000")
            oBitmap.Save(Path.Combine(DocPath, zFolderName.Text, zFileName.Text & inNum & extension), imgFormat)
            i = i + 1

            ' Replacing the image with text keeps the next GetImage from returning this same
            ' bitmap if the next copy yields no image.
            Forms.Clipboard.SetText(vbNewLine)
            TotalPics = TotalPics + 1
            If errShowed = True Then
                MsgText.Text = ResxStringsMsgText.MsgTextComplete & TotalPics.ToString
                MsgText.ForeColor = Color.Red
                Beep()
            Else
                MsgText.Text = ResxStrings.DoneWithMessage & vbNewLine & TotalPics.ToString
                Me.Refresh()
            End If

        Catch ex As Exception
            MsgBox("error while capturing pictures:" & ex.Message, MsgBoxStyle.Critical, ThisAddIn.LGPVersion)
        End Try

    End Sub

    ''' <summary>
    ''' Splits the path and checks the last part against invalid file name characters and the folder
    ''' part against invalid path characters. For example, C:\Docs\Pi?s fails on the "?", while
    ''' C:\Docs\Pics passes.
    ''' </summary>
    Public Shared Function FilenameIsOK(ByVal fileNameAndPath As String) As Boolean
        Dim name As String = Path.GetFileName(fileNameAndPath)
        Dim folder As String = Path.GetDirectoryName(fileNameAndPath)
        Dim invalidFilestuff As Char() = Path.GetInvalidFileNameChars()
        Dim invalidFoldernamestuff As Char() = Path.GetInvalidPathChars()
        For Each c As Char In invalidFilestuff
            If name.Contains(c) Then Return False
        Next c
        For Each c As Char In invalidFoldernamestuff
            If folder.Contains(c) Then Return False
        Next c
        Return True
    End Function

    Private Sub frmPicSave_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Text = ResxStringsCaptions.FrmPicCaption
        Button_Browse.Text = ResxStrings.Resx_Browse
        Button_Cancel.Text = ResxStrings.Resx_Cancel
        Button_Start.Text = ResxStringsCaptions.Start
        GroupBox_Extract.Text = ResxStringsCaptions.Extract
        GroupBox_PictureFormat.Text = ResxStringsCaptions.FormatOfPictures
        extAll.Text = ResxStringsCaptions.AllPics
        extSelective.Text = ResxStringsCaptions.SelectivePics
        Label_FileName.Text = ResxStringsCaptions.FileName
        Label_FolderName.Text = ResxStringsCaptions.FolderName
        Label_FolderPath.Text = ResxStringsCaptions.FolderPath
        Label_Number.Text = ResxStringsCaptions.Num
        MsgText.Text = ResxStringsMsgText.MsgText
        MsgText.ForeColor = Color.Blue

        ' In VB, comparing a string with Nothing is also true for an empty string, so this catches
        ' an unsaved document.
        If DocPath = Nothing Then
            MsgBox(ResxStrings.AlrtSaveFrst, MsgBoxStyle.Exclamation, ThisAddIn.LGPVersion)
            ' The form closes before any path is built from an empty DocPath.
            CancelButton.PerformClick()
            Exit Sub
        End If
        zFolderPath.Text = Path.Combine(DocPath, zFolderName.Text)
        ' The file name prefix defaults to the item kind the caller asked for.
        zFileName.Text = extType
    End Sub

    Private Sub Button_Browse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Browse.Click
        Dim msFiles As Office.FileDialog = oApp.FileDialog(Office.MsoFileDialogType.msoFileDialogFolderPicker)

        With msFiles
            .Title = ResxStrings.Resx_BrwsLoc
            .InitialFileName = Environment.GetFolderPath(Environment.SpecialFolder.UserProfile)
            .AllowMultiSelect = False

            ' Show returns 0 when the user cancels the dialog, which leaves DocPath as it was.
            If .Show <> 0 Then
                DocPath = .SelectedItems(1)
                ' Only the displayed path is refreshed here; Start rebuilds the folder from
                ' DocPath when the user clicks it.
                zFolderPath.Text = Path.Combine(DocPath, zFolderName.Text)
            End If
        End With
        msFiles = Nothing

    End Sub

    Private Sub PictureBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click

        Dim frmhlp As New frmHelp
        frmhlp.Text = ResxStringsCaptions.FrmPicCaption & vbNewLine & ResxStrings.HelpForm
        frmhlp.RichTextBox1.Text = ResxStrings.PicSaving
        ' The help form is shown without blocking this form.
        frmhlp.Show()

    End Sub


    Private Sub Button_Start_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The files go to the folder zFolderName, made beside the document or inside the folder Browse chose.
        Dim folder As String = Nothing
        ' Path.Combine and FilenameIsOK throw on characters that no path may hold; such a name is refused too.
        Try
            folder = Path.Combine(DocPath, zFolderName.Text)
            ' Both the folder and the full file path are checked, so a bad prefix is refused
            ' before any folder is created.
            If Not (FilenameIsOK(folder) AndAlso FilenameIsOK(Path.Combine(folder, zFileName.Text))) Then folder = Nothing
        Catch ex As ArgumentException
            folder = Nothing
        End Try
        If folder Is Nothing Then
            MsgBox(ResxStrings.BadName, MsgBoxStyle.Exclamation, ThisAddIn.LGPVersion)
            Exit Sub
        End If
        ' This does nothing if the folder already exists, so files from earlier runs stay and may
        ' be overwritten when their numbers repeat.
        Directory.CreateDirectory(folder)
        ' The first checked format wins; if none is checked, PNG is used.
        If fmtBMP.Checked Then
            extension = ".bmp"
            imgFormat = System.Drawing.Imaging.ImageFormat.Bmp
        ElseIf fmtEMF.Checked Then
            extension = ".emf"
            imgFormat = System.Drawing.Imaging.ImageFormat.Emf
        ElseIf fmtTIF.Checked Then
            extension = ".tif"
            imgFormat = System.Drawing.Imaging.ImageFormat.Tiff
        ElseIf fmtGIF.Checked Then
            extension = ".gif"
            imgFormat = System.Drawing.Imaging.ImageFormat.Gif
        ElseIf fmtJPG.Checked Then
            extension = ".jpg"
            imgFormat = System.Drawing.Imaging.ImageFormat.Jpeg
        Else
            extension = ".png"
            imgFormat = System.Drawing.Imaging.ImageFormat.Png
        End If
        ' Val reads leading digits, so "12a" starts at 12 and an empty box starts at 0.
        i = CInt(Val(zPicNumber.Text))
        ' The count of saved files restarts on every click, but numbering follows the box, not the
        ' previous run.
        TotalPics = 0
        If extSelective.Checked Then
            ' The range is taken when Start is clicked, before the collectors start moving the
            ' selection.
            oTR1 = oApp.Selection.Range
        Else
            oTR1 = oDoc.Content
        End If
        ' A caller that set extType gets only that kind of item; otherwise every kind is saved.
        Select Case extType
            Case "Picture" : DeleteTexBoxesFrames()
            Case "Equation" : GetOMaths()
            Case "Chart" : GetPictures()
            Case "SmartArt" : GetSmartArts()
            Case "Table" : GetTables()
            Case "Group" : GetGroups()
            Case Else
                ' The kinds overlap, so an item can be saved more than once; for example, a
                ' picture inside a table is written both as a picture and as part of the table
                ' image.
                DeleteTexBoxesFrames()
                GetOMaths()
                GetPictures()
                GetSmartArts()
                GetTables()
                GetGroups()
        End Select
        ' The final total is shown once every collector has run.
        MsgText.Text = ResxStrings.DoneWithMessage & vbNewLine & TotalPics.ToString
    End Sub
End Class
End Namespace
