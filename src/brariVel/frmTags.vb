' Lets the user build a topic and sub topic outline for the active PowerPoint presentation while
' the Word document is minimized. Load reads the deck and fills ListBox1 with a flat outline:
' topic rows, indented sub topic rows, and one "<slide label n> title" row per slide, which may
' carry a do-not-extract prefix. The editing buttons insert, rename, move and remove rows in that
' list, and set MadeChanges so that closing asks for confirmation. SaveChanges clears the slide
' tags through TagReset. It then walks the list from top to bottom, attaching each pending topic
' and sub topic to the next slide row as Topic, Sub Topic and Skip tags, and saves the
' presentation. Every handler tells row kinds apart by the resource labels contained in the row
' text, so the prefixes and indents must match across all of them.
Imports PowerPoint = Microsoft.Office.Interop.PowerPoint
Imports Word = Microsoft.Office.Interop.Word

Namespace brariVel
Public Class frmTags
    ''' <summary>
    ''' Slide being scanned in Load; later handlers reach slides through ppt instead.
    ''' </summary>
    Private sld As PowerPoint.Slide
    ''' <summary>
    ''' Scratch copy of the row being examined. Each handler that reads it assigns it first, so no
    ''' value carries over from one handler to the next.
    ''' </summary>
    Private rowText As String
    Private s As Integer
    ''' <summary>
    ''' Set by every edit button, cleared only by a successful save, and tested when the form
    ''' closes.
    ''' </summary>
    Private MadeChanges As Boolean
    ''' <summary>
    ''' Set in Load from the running PowerPoint instance. It stays Nothing if that lookup fails,
    ''' which Disposed checks through ppt.
    ''' </summary>
    Private pApp As PowerPoint.Application
    Private ppt As PowerPoint.Presentation

    ''' <summary>
    ''' Asks only when there are unsaved list edits. Answering No cancels the close so the user can
    ''' still save; Yes closes and discards the edits.
    ''' </summary>
    Private Sub frmTags_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If MadeChanges Then
            Dim mResponse = MessageBox.Show(My.Resources.frmTags_Closing, My.Resources.cMsg_Confirm, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            Select Case mResponse
                Case Windows.Forms.DialogResult.No
                    e.Cancel = True
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Builds the outline in one of three ways. It reads the existing tags when the deck is flagged
    ''' as having them, uses PowerPoint sections when there are any, and otherwise adds placeholder
    ''' topic rows at each title-layout slide.
    ''' </summary>
    Private Sub frmTags_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim oDocument As Word.Document = Common.wApp.ActiveDocument
        Dim oWindow As Word.Window = oDocument.ActiveWindow
        Dim shp As PowerPoint.Shape
        Dim gTopics As String
        Dim PlaceHolder As Boolean
        Dim gSettings As String
        Dim gSkipEntireTopic As Boolean

        ' Word is minimized while the form is open; Disposed maximizes it again.
        oWindow.WindowState = Word.WdWindowState.wdWindowStateMinimize

        Try
            ' Needs PowerPoint running with an active presentation that has slides; a failure
            ' here is shown in MsgText.
            pApp = System.Runtime.InteropServices.Marshal.GetActiveObject("PowerPoint.Application")
            ppt = pApp.ActivePresentation
            ' Slide 1 holds the deck-wide flags. SaveChanges writes selledorDocTopics as "1"
            ' whenever it stored any tag, so a non-empty value means a saved outline exists.
            gSettings = ppt.Slides(1).Tags("selledorSettingsExist")
            gTopics = ppt.Slides(1).Tags("selledorDocTopics")
            If gTopics <> "" Then gSkipEntireTopic = True

            Dim SectionCount As Integer = 0
            Dim tName, tSub, tSkip As String

            Cursor.Current = Cursors.WaitCursor
            If MsgText.Text = "111" Then MsgText.Text = ""
            MsgText.ForeColor = Color.Blue

            ' Rebuilds a saved outline. Each slide's Topic and Sub Topic rows go directly before
            ' its slide row, the same order SaveChanges reads them in, so saving and reloading
            ' gives back the same tags.
            If gSettings = "True" Or gSkipEntireTopic Then
                For i = 1 To ppt.Slides.Count
                    tName = Nothing
                    tSub = Nothing
                    tSkip = Nothing
                    sld = ppt.Slides(i)
                    tName = sld.Tags("Topic")
                    tSub = sld.Tags("Sub Topic")
                    tSkip = sld.Tags("Skip")
                    If tName <> "" Then ListBox1.Items.Add(My.Resources.Doc_TopicName + " " + tName)
                    If tSub <> "" Then ListBox1.Items.Add("    " + My.Resources.Doc_SubTopicName + " " + tSub)
                    ' Only title, center title and vertical title placeholders supply the row
                    ' text; every other shape jumps to nextone, the end of the shape loop.
                    For Each shp In sld.Shapes
                        If shp.Type = Microsoft.Office.Core.MsoShapeType.msoPlaceholder Then
                            Select Case shp.PlaceholderFormat.Type
                                Case PowerPoint.PpPlaceholderType.ppPlaceholderTitle, PowerPoint.PpPlaceholderType.ppPlaceholderCenterTitle, PowerPoint.PpPlaceholderType.ppPlaceholderVerticalTitle
                                Case Else
                                    GoTo nextone
                            End Select
                            If shp.HasTextFrame = True Then
                                If shp.TextFrame.HasText = True Then
                                    ListBox1.Items.Add("      " + "<" + My.Resources.cMsg_Slide + " " & sld.SlideNumber & "> " & shp.TextFrame.TextRange.Text)
                                Else
                                    ListBox1.Items.Add("      " + "<" + My.Resources.cMsg_Slide + " " & sld.SlideNumber & ">")
                                End If
                                PlaceHolder = True
                            End If
                        End If
nextone:
                    Next
                    ' A slide without a titled placeholder still gets a bare "<slide label n>"
                    ' row, so that SaveChanges has a row to attach its tags to.
                    If PlaceHolder = False Then ListBox1.Items.Add("      " + "<" + My.Resources.cMsg_Slide + " " & sld.SlideNumber & ">")
                    ' The Skip tag is shown by marking the slide row just added, so a slide
                    ' without a title is still marked.
                    If tSkip <> "" Then
                        ' Prefixes the slide's row, the one added most recently, with the do-not-extract
                        ' label; the slide text is kept so Save can still read the slide number.
                        rowText = ListBox1.Items(ListBox1.Items.Count - 1)
                        ListBox1.Items(ListBox1.Items.Count - 1) = ("      " + My.Resources.Tags_DoNotExtract + " " + rowText)
                    End If
                    ' Reset for each slide so one slide's title does not suppress the bare row of
                    ' the next.
                    PlaceHolder = False
                Next
            ElseIf ppt.SectionProperties.Count > 0 Then
                For i = 1 To ppt.Slides.Count
                    sld = ppt.Slides(i)
                    ' SectionCount holds the last section index seen, and a topic row named after
                    ' the section is added each time it changes. For example, slides in sections
                    ' 1, 1, 2 get topic rows before slides 1 and 3.
                    If sld.sectionIndex <> SectionCount Then
                        SectionCount = sld.sectionIndex
                        ListBox1.Items.Add(My.Resources.Doc_TopicName + " " + ppt.SectionProperties.Name(SectionCount))
                    End If
                    ' Title-like layouts get a placeholder sub topic row ahead of the slide row,
                    ' for the user to rename.
                    Select Case sld.Layout
                        Case PowerPoint.PpSlideLayout.ppLayoutTitle, PowerPoint.PpSlideLayout.ppLayoutTitleOnly, PowerPoint.PpSlideLayout.ppLayoutVerticalTitleAndText, PowerPoint.PpSlideLayout.ppLayoutVerticalTitleAndTextOverChart
                            ListBox1.Items.Add("    " + My.Resources.frmTags_AddSubtopic)
                    End Select
                    For Each shp In sld.Shapes
                        If shp.Type = Microsoft.Office.Core.MsoShapeType.msoPlaceholder Then
                            Select Case shp.PlaceholderFormat.Type
                                Case PowerPoint.PpPlaceholderType.ppPlaceholderTitle, PowerPoint.PpPlaceholderType.ppPlaceholderCenterTitle, PowerPoint.PpPlaceholderType.ppPlaceholderVerticalTitle
                                Case Else
                                    GoTo nextone1
                            End Select
                            If shp.HasTextFrame = True Then
                                If shp.TextFrame.HasText = True Then
                                    ListBox1.Items.Add("      " + "<" + My.Resources.cMsg_Slide + " " & sld.SlideNumber & "> " & shp.TextFrame.TextRange.Text)
                                Else
                                    ListBox1.Items.Add("      " + "<" + My.Resources.cMsg_Slide + " " & sld.SlideNumber & ">")
                                End If
                                PlaceHolder = True
                            End If
                        End If
nextone1:
                    Next
                    If PlaceHolder = False Then ListBox1.Items.Add("      " + "<" + My.Resources.cMsg_Slide + " " & sld.SlideNumber & ">")
                    PlaceHolder = False
                Next
            Else                ' no Doc Settings and no Sections  
                ' With neither tags nor sections, each title-like slide opens a placeholder topic
                ' and sub topic pair.
                For i = 1 To ppt.Slides.Count
                    sld = ppt.Slides(i)
                    Select Case sld.Layout
                        Case PowerPoint.PpSlideLayout.ppLayoutTitle, PowerPoint.PpSlideLayout.ppLayoutTitleOnly, PowerPoint.PpSlideLayout.ppLayoutVerticalTitleAndText, PowerPoint.PpSlideLayout.ppLayoutVerticalTitleAndTextOverChart
                            ListBox1.Items.Add(My.Resources.frmTags_AddTopic)
                            ListBox1.Items.Add("    " + My.Resources.frmTags_AddSubtopic)
                    End Select
                    For Each shp In sld.Shapes
                        If shp.Type = Microsoft.Office.Core.MsoShapeType.msoPlaceholder Then
                            Select Case shp.PlaceholderFormat.Type
                                Case PowerPoint.PpPlaceholderType.ppPlaceholderTitle, PowerPoint.PpPlaceholderType.ppPlaceholderCenterTitle, PowerPoint.PpPlaceholderType.ppPlaceholderVerticalTitle
                                Case Else
                                    GoTo nextone2
                            End Select
                            If shp.HasTextFrame = True Then
                                If shp.TextFrame.HasText = True Then
                                    ListBox1.Items.Add("      " + "<" + My.Resources.cMsg_Slide + " " & sld.SlideNumber & "> " & shp.TextFrame.TextRange.Text)
                                Else
                                    ListBox1.Items.Add("      " + "<" + My.Resources.cMsg_Slide + " " & sld.SlideNumber & ">")
                                End If
                                PlaceHolder = True
                            End If
                        End If
nextone2:
                    Next
                    If PlaceHolder = False Then ListBox1.Items.Add("      " + "<" + My.Resources.cMsg_Slide + " " & sld.SlideNumber & ">")
                    PlaceHolder = False
                Next
            End If
            ' Returns focus to PowerPoint on its first slide, so that clicking a slide row visibly
            ' moves the selection there.
            pApp.ActiveWindow.Activate()
            ppt.Slides(1).Select()
            Cursor.Current = Cursors.Default
            Application.DoEvents()

        Catch ex As Exception
            ' Any COM failure, such as PowerPoint not running or no presentation open, ends here
            ' in red text; rows already added stay in the list.
            MsgText.Text = ex.Message
            MsgText.ForeColor = Color.Red
        End Try

    End Sub

    ''' <summary>
    ''' Undoes Load's window changes: PowerPoint is minimized and Word maximized.
    ''' </summary>
    Private Sub frmTags_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        ' PowerPoint has a window to minimize only when Load found an active presentation.
        If ppt IsNot Nothing Then pApp.ActiveWindow.WindowState = PowerPoint.PpWindowState.ppWindowMinimized
        Dim oDocument As Word.Document = Common.wApp.ActiveDocument
        Dim oWindow As Word.Window = oDocument.ActiveWindow
        oWindow.WindowState = Word.WdWindowState.wdWindowStateMaximize
    End Sub

    ''' <summary>
    ''' Clicking a slide row selects that slide in PowerPoint and empties TopicName. Clicking a
    ''' topic or sub topic row copies its name into TopicName. Whether TopicName is empty then
    ''' decides how the add, move and rename buttons act.
    ''' </summary>
    Private Sub ListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox1.SelectedIndexChanged

        ' SelectedIndex is -1 when the selection is cleared, as ReplaceName and ExtractToggle do,
        ' and nothing is done then.
        If ListBox1.SelectedIndex < 0 Then Exit Sub
        Dim i As Integer
        Dim x As Integer = ListBox1.SelectedIndex
        rowText = ListBox1.Items(x)
        If rowText.Contains("<" + My.Resources.cMsg_Slide) Then
            ' Errors while parsing the number or selecting the slide are skipped, and the handler
            ' carries on to the next line.
            On Error Resume Next
            rowText = Trim(rowText)
            ' Worked example: "      <label 12> Results" is trimmed, the prefix is removed to
            ' leave " 12> Results", IndexOf finds ">" at 3, Left keeps " 12", and the conversion
            ' gives 12.
            rowText = Replace(rowText, My.Resources.Tags_DoNotExtract + " ", "")
            rowText = Replace(rowText, "<" + My.Resources.cMsg_Slide, "")     ' remove tag
            i = rowText.IndexOf(">")       ' find end of # between <Slide zz>
            rowText = Strings.Left(rowText, i) ' remove stuff from ">" onwards
            i = rowText
            ' The row shows the slide's number; the deck's first number gives its place in Slides.
            ppt.Slides(i - ppt.PageSetup.FirstSlideNumber + 1).Select()
            TopicName.Text = Nothing
        ElseIf rowText.Contains(My.Resources.Doc_TopicName) Then
            rowText = Replace(rowText, My.Resources.Doc_TopicName, "") ' remove Topic Name
            TopicName.Text = Trim(rowText)
        ElseIf rowText.Contains(My.Resources.Doc_SubTopicName) Then
            rowText = Replace(rowText, My.Resources.Doc_SubTopicName, "") ' remove Sub Topic Name
            TopicName.Text = Trim(rowText)
        End If
    End Sub

    ''' <summary>
    ''' Inserts a topic and sub topic pair above the selected row. Both are inserted at x, so the
    ''' topic inserted second ends up on top. An empty TopicName gives placeholder names for both
    ''' rows; otherwise the topic takes the typed name. With no selection, x is -1, Insert throws,
    ''' and the message shows in red.
    ''' </summary>
    Private Sub AddTopic_Click(sender As Object, e As EventArgs) Handles AddTopic.Click
        Try
            MsgText.Text = ""
            MsgText.ForeColor = Color.Blue

            Dim x As Integer = ListBox1.SelectedIndex
            If TopicName.Text = Nothing Then
                ListBox1.Items.Insert(x, "    " + My.Resources.frmTags_AddSubtopic)
                ListBox1.Items.Insert(x, My.Resources.frmTags_AddTopic)
                ' Selecting the new top row raises SelectedIndexChanged, which refills TopicName
                ' when that row carries the topic label.
                ListBox1.SetSelected(x, True)
                MsgText.Text = My.Resources.frmTags_ReplaceBothNames
                Exit Sub
            Else
                ListBox1.Items.Insert(x, "    " + My.Resources.frmTags_AddSubtopic)
                ListBox1.Items.Insert(x, My.Resources.Doc_TopicName + " " + TopicName.Text)
                ListBox1.SetSelected(x, True)
                MsgText.Text = My.Resources.frmTags_ReplaceSubtopicName
            End If
            MadeChanges = True
        Catch ex As Exception
            MsgText.Text = ex.Message
            MsgText.ForeColor = Color.Red
        End Try
    End Sub

    ''' <summary>
    ''' Removes only a row that carries the topic label. Its sub topic rows stay and are saved to
    ''' the next slide row as before.
    ''' </summary>
    Private Sub RemoveTopic_Click(sender As Object, e As EventArgs) Handles RemoveTopic.Click
        Try
            Dim x As Integer = ListBox1.SelectedIndex

            MsgText.Text = ""
            MsgText.ForeColor = Color.Blue

            ' With no selection, Items(-1) throws and the catch shows the message.
            rowText = ListBox1.Items(x)
            If rowText.Contains(My.Resources.Doc_TopicName) Then
                ListBox1.Items.RemoveAt(x)
                TopicName.Text = Nothing
            Else
                Beep()
                MsgText.Text = My.Resources.frmTags_Invalid
                MsgText.ForeColor = Color.Red
            End If
            MadeChanges = True

        Catch ex As Exception
            MsgText.Text = ex.Message
            MsgText.ForeColor = Color.Red
        End Try
    End Sub

    ''' <summary>
    ''' Inserts one indented sub topic row above the selection. It uses the typed name if there is
    ''' one, or else a placeholder that the user is told to replace.
    ''' </summary>
    Private Sub AddSubTopic_Click(sender As Object, e As EventArgs) Handles AddSubTopic.Click
        Try
            MsgText.Text = ""
            MsgText.ForeColor = Color.Blue

            Dim x As Integer = ListBox1.SelectedIndex
            If TopicName.Text = Nothing Then
                ListBox1.Items.Insert(x, "    " + My.Resources.frmTags_AddSubtopic)
                ListBox1.SetSelected(x, True)
                MsgText.Text = My.Resources.frmTags_ReplaceSubtopicName
                Exit Sub
            Else
                ListBox1.Items.Insert(x, "    " + My.Resources.Doc_SubTopicName + " " + TopicName.Text)
                TopicName.Text = Nothing
            End If
            MadeChanges = True

        Catch ex As Exception
            MsgText.Text = ex.Message
            MsgText.ForeColor = Color.Red
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors RemoveTopic for rows carrying the sub topic label.
    ''' </summary>
    Private Sub RemoveSubTopic_Click(sender As Object, e As EventArgs) Handles RemoveSubTopic.Click
        Try
            Dim x As Integer = ListBox1.SelectedIndex

            MsgText.Text = ""
            MsgText.ForeColor = Color.Blue

            rowText = ListBox1.Items(x)
            If rowText.Contains(My.Resources.Doc_SubTopicName) Then
                ListBox1.Items.RemoveAt(x)
                TopicName.Text = Nothing
            Else
                Beep()
                MsgText.Text = My.Resources.frmTags_Invalid
                MsgText.ForeColor = Color.Red
            End If
            MadeChanges = True

        Catch ex As Exception
            MsgText.Text = ex.Message
            MsgText.ForeColor = Color.Red
        End Try
    End Sub

    ''' <summary>
    ''' Swaps the selected row with the one above it. Only topic and sub topic rows fill TopicName,
    ''' so slide rows are refused and keep the deck's order. Moving a topic row up past a slide row
    ''' changes which slide gets the tag on save: for example, a topic above slide 4's row moved
    ''' above slide 3's row will tag slide 3.
    ''' </summary>
    Private Sub MoveUp_Click(sender As Object, e As EventArgs) Handles MoveUp.Click

        Try
            Dim x As Integer = ListBox1.SelectedIndex
            ' Rejects both no selection (-1) and the top row (0).
            If x < 1 Then
                Beep()
                MsgText.Text = My.Resources.frmTags_Invalid
                MsgText.ForeColor = Color.Red
                Exit Sub
            End If
            MsgText.Text = Nothing
            MsgText.ForeColor = Color.Blue

            If TopicName.Text = Nothing Then
                MsgText.Text = My.Resources.frmTags_MoveError
                MsgText.ForeColor = Color.Red
                Exit Sub
            End If

            If x = 0 Then Exit Sub

            Dim i As Integer = x - 1
            Dim sTemp As String = ListBox1.Items(i)
            ListBox1.Items(i) = ListBox1.Items(x)
            ListBox1.Items(x) = sTemp
            ' Reselecting the moved row raises SelectedIndexChanged again, which refills TopicName
            ' so that repeated clicks keep moving it.
            ListBox1.SetSelected(i, True)
            MadeChanges = True

        Catch ex As Exception
            MsgText.Text = ex.Message
            MsgText.ForeColor = Color.Red
        End Try

    End Sub

    ''' <summary>
    ''' Swaps the selected row with the one below it, under the same TopicName rule as MoveUp.
    ''' </summary>
    Private Sub MoveDown_Click(sender As Object, e As EventArgs) Handles MoveDown.Click
        Try
            MsgText.Text = Nothing
            MsgText.ForeColor = Color.Blue
            Dim x As Integer = ListBox1.SelectedIndex
            ' No selection is rejected here; row 0 can move down.
            If x < 0 Then
                Beep()
                MsgText.Text = My.Resources.frmTags_Invalid
                MsgText.ForeColor = Color.Red
                Exit Sub
            End If
            If TopicName.Text = Nothing Then
                MsgText.Text = My.Resources.frmTags_MoveError
                MsgText.ForeColor = Color.Red
                Exit Sub
            End If

            ' Nothing is done on the last row, and no message is shown.
            If x = (ListBox1.Items.Count - 1) Then Exit Sub

            Dim i As Integer = x + 1
            Dim sTemp As String = ListBox1.Items(i)
            ListBox1.Items(i) = ListBox1.Items(x)
            ListBox1.Items(x) = sTemp
            ListBox1.SetSelected(i, True)
            MadeChanges = True

        Catch ex As Exception
            MsgText.Text = ex.Message
            MsgText.ForeColor = Color.Red
        End Try
    End Sub

    ''' <summary>
    ''' Rewrites the selected topic or sub topic row with the text in TopicName, rebuilding its
    ''' label and indent. Any other row is left unchanged.
    ''' </summary>
    Private Sub ReplaceName_Click(sender As Object, e As EventArgs) Handles ReplaceName.Click
        Try

            Dim x As Integer = ListBox1.SelectedIndex

            MsgText.Text = ""
            MsgText.ForeColor = Color.Blue

            If x < 0 Then
                Beep()
                MsgText.Text = My.Resources.frmTags_Invalid
                MsgText.ForeColor = Color.Red
                ListBox1.SelectedItems.Clear()
                Exit Sub
            End If

            rowText = ListBox1.Items(x)
            If rowText.Contains(My.Resources.Doc_TopicName) Then
                ListBox1.Items(x) = My.Resources.Doc_TopicName + " " + TopicName.Text
                TopicName.Text = Nothing
            ElseIf rowText.Contains(My.Resources.Doc_SubTopicName) Then
                ListBox1.Items(x) = "    " + My.Resources.Doc_SubTopicName + " " + TopicName.Text
                TopicName.Text = Nothing
            End If
            ' Clearing the selection raises SelectedIndexChanged with -1, which returns at once.
            ListBox1.SelectedItems.Clear()
            MadeChanges = True

        Catch ex As Exception
            MsgText.Text = ex.Message
            MsgText.ForeColor = Color.Red
        End Try
    End Sub

    ''' <summary>
    ''' Toggles the do-not-extract mark on a slide row. On any other row it only empties TopicName.
    ''' </summary>
    Private Sub ExtractToggle_Click(sender As Object, e As EventArgs) Handles ExtractToggle.Click
        Try

            Dim x As Integer = ListBox1.SelectedIndex
            If x < 0 Then
                Beep()
                MsgText.Text = My.Resources.frmTags_Invalid
                MsgText.ForeColor = Color.Red
                ListBox1.SelectedItems.Clear()
                Exit Sub
            End If

            MsgText.Text = ""
            MsgText.ForeColor = Color.Blue

            rowText = ListBox1.Items(x)
            TopicName.Text = Nothing

            ' Worked example: "      <label 4> T" is marked as six spaces, the label, a space and
            ' the whole row. Unmarking left-trims that text and removes the label with its space,
            ' which gives back exactly "      <label 4> T".
            If rowText.Contains(My.Resources.Tags_DoNotExtract) Then
                rowText = LTrim(rowText)
                rowText = Replace(rowText, My.Resources.Tags_DoNotExtract + " ", "")
                ListBox1.Items(x) = rowText
            ElseIf rowText.Contains("<" & My.Resources.cMsg_Slide) Then
                ListBox1.Items(x) = "      " + My.Resources.Tags_DoNotExtract + " " + rowText
            End If

            MadeChanges = True

        Catch ex As Exception
            MsgText.Text = ex.Message
            MsgText.ForeColor = Color.Red
        End Try
    End Sub

    ''' <summary>
    ''' Opens the help text in a separate modeless window.
    ''' </summary>
    Private Sub Help_Click(sender As Object, e As EventArgs) Handles Help.Click
        Dim HelpForm As New frmHelp
        HelpForm.Text = My.Resources.Help_WithTOCMarker
        HelpForm.RichTextBox1.Text = My.Resources.Help_WithTOCMarkerText
        HelpForm.Show()
    End Sub

    ''' <summary>
    ''' Writes the list back to the slides as tags and then saves the presentation. A topic or sub
    ''' topic row is held as pending until the next slide row takes it. For example, topic A, sub
    ''' topic B, slide 2, slide 3 tags slide 2 with both, and slide 3 with neither. If two topic
    ''' rows come before one slide row, only the later one is written.
    ''' </summary>
    Private Sub SaveChanges_Click(sender As Object, e As EventArgs) Handles SaveChanges.Click
        Dim topic As String = Nothing
        Dim sub_topic As String = Nothing
        Dim SlideNumber, col As Integer
        Dim gSkipThisSlide, gFound As Boolean


        Try

            ' Clears every slide's marker tags first, so rows removed from the list leave no stale
            ' tags behind; the file is saved only below, once the new tags are all written.
            TagReset(True)

            For col = 0 To ListBox1.Items.Count - 1
                rowText = ListBox1.Items(col)
                ' The label is removed here, so the slide check below sees only the topic's
                ' remaining text.
                If rowText.Contains(My.Resources.Doc_TopicName) Then
                    rowText = Trim(rowText)
                    rowText = Replace(rowText, My.Resources.Doc_TopicName, "")
                    topic = Trim(rowText)
                ElseIf rowText.Contains(My.Resources.Doc_SubTopicName) Then
                    rowText = Trim(rowText)
                    rowText = Replace(rowText, My.Resources.Doc_SubTopicName, "")
                    sub_topic = Trim(rowText)
                End If
                ' A marked row stays marked in the list; only this copy has the mark removed
                ' before the slide number is parsed.
                If rowText.Contains("<" & My.Resources.cMsg_Slide) Then
                    If rowText.Contains(My.Resources.Tags_DoNotExtract) Then
                        rowText = LTrim(rowText)
                        rowText = Replace(rowText, My.Resources.Tags_DoNotExtract + " ", "")
                        gSkipThisSlide = True
                    End If
                    rowText = Trim(rowText)
                    rowText = Replace(rowText, "<" & My.Resources.cMsg_Slide, "")     ' remove tag
                    ' Same number parsing as in SelectedIndexChanged: the text between the slide
                    ' label and ">" is the displayed slide number.
                    SlideNumber = rowText.IndexOf(">")       ' find end of # between <Slide zz>
                    rowText = Strings.Left(rowText, SlideNumber) ' remove stuff from ">" onwards
                    ' The number shown becomes the slide's place in Slides, as the deck may number
                    ' its first slide other than 1.
                    SlideNumber = rowText - ppt.PageSetup.FirstSlideNumber + 1
                    If topic <> Nothing Then
                        ppt.Slides(SlideNumber).Tags.Add("Topic", topic)
                        gFound = True
                        topic = Nothing
                    End If
                    If sub_topic <> Nothing Then
                        ppt.Slides(SlideNumber).Tags.Add("Sub Topic", sub_topic)
                        gFound = True
                        sub_topic = Nothing
                    End If
                    If gSkipThisSlide Then
                        ppt.Slides(SlideNumber).Tags.Add("Skip", "Y")
                        gFound = True
                        gSkipThisSlide = False
                    End If
                End If
            Next

            ' Sets or clears the flag on slide 1 that sends the next Load down the saved-tags
            ' branch.
            If gFound Then
                ppt.Slides(1).Tags.Add("selledorDocTopics", "1")
            Else
                ppt.Slides(1).Tags.Delete("selledorDocTopics")
            End If

            ' Saves the whole presentation, including the tags just written.
            ppt.Save()
            Beep()
            MsgText.Text = My.Resources.frmTags_Save
            ' Cleared only after a successful save, so after a failure, closing still asks for
            ' confirmation.
            MadeChanges = False

        Catch ex As Exception
            ' Errors come from the COM calls on the presentation; they are reported in a box
            ' instead of MsgText.
            MsgBox("Err: Tag Load" + vbCr + ex.Message, MsgBoxStyle.Exclamation, ThisAddIn.ProductName)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Removes every topic and sub topic row and every do-not-extract mark from the list only. The
    ''' slide tags change when SaveChanges runs.
    ''' </summary>
    Private Sub EraseTOCMarkers_Click(sender As Object, e As EventArgs) Handles EraseTOCMarkers.Click

        ' Runs backwards because RemoveAt shifts the rows after col, and those have already been
        ' visited.
        For col = ListBox1.Items.Count - 1 To 0 Step -1
            rowText = ListBox1.Items(col)
            If rowText.Contains(My.Resources.Doc_TopicName) Or rowText.Contains(My.Resources.Doc_SubTopicName) Then
                ListBox1.Items.RemoveAt(col)
            End If
            If rowText.Contains(My.Resources.Tags_DoNotExtract) Then
                rowText = LTrim(rowText)
                rowText = Replace(rowText, My.Resources.Tags_DoNotExtract + " ", "")
                ListBox1.Items(col) = rowText
            End If
        Next
        Beep()
        MsgText.Text = My.Resources.frmTags_Erased
        MadeChanges = True
    End Sub

    ''' <summary>
    ''' NoMessage True skips both the confirmation and the closing message box, and the saving of
    ''' the file, which Save does itself once the new tags are written; it is used by Save.
    ''' </summary>
    Sub TagReset(ByRef NoMessage As Boolean)
        Dim i As Integer = 1
        On Error Resume Next
        If NoMessage = False Then
            Beep()
            Dim mResponse = MessageBox.Show(My.Resources.TagReset_AreYouSure, My.Resources.cMsg_Confirm, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            Select Case mResponse
                Case Windows.Forms.DialogResult.Yes

                Case Windows.Forms.DialogResult.No
                    Exit Sub
            End Select
        End If

        Cursor.Current = Cursors.WaitCursor
        ' Removes the three per-slide tags from every slide. The flags on slide 1 are left for
        ' SaveChanges to set or delete.
        Do Until i > ppt.Slides.Count
            ppt.Slides(i).Tags.Delete("Topic")
            ppt.Slides(i).Tags.Delete("Sub Topic")
            ppt.Slides(i).Tags.Delete("Skip")
            i += 1
        Loop
        If Err.Number <> 0 Then Err.Clear()
        If NoMessage = False Then ppt.Save()
        Cursor.Current = Cursors.Default
        If NoMessage = False Then MessageBox.Show(My.Resources.TagReset_OutlineRemoved, ThisAddIn.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Closing this way still goes through FormClosing and its unsaved-changes prompt.
    ''' </summary>
    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        Me.Close()
    End Sub
End Class
End Namespace
