' Task pane for writing a slide script in Word and turning it into a PowerPoint deck. Its buttons
' put marker styles on the selected text (slide title, topic, subtopic, three kinds of notes), put
' a cue in front of the paragraph at the cursor, and set a slide's minutes. ScriptSlides later
' reads those same style names back, so the strings in the click handlers and in its Select Case
' must stay in step. Button_GoFinal_Click either creates a deck (attach to or start PowerPoint,
' choose the target through fPPTMustBeOpen, then LoadSlides) or updates one (UpdateLoadSlides);
' both write through FillDeck and FillSlide. The myPPT, myPresentation, myDoc and myPptPath fields
' carry the PowerPoint instance, target deck, script document and save path between these calls.
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Core
Imports System.Windows.Forms


Namespace brariVel
Public Class ScriptingPane
    Dim iCounter As Integer
    ''' <summary>
    ''' myDoc is re-read from ActiveDocument by the handlers that write; UpdateLoadSlides uses it as
    ''' last set by Button_GoFinal_Click.
    ''' </summary>
    Dim myDoc As Word.Document, nRange As Word.Range
    Dim myStyle As Word.Style
    ''' <summary>
    ''' Set by Button_GoFinal_Click and fPPTMustBeOpen; every deck write goes to myPresentation.
    ''' </summary>
    Dim myPPT As PowerPoint.Application
    Dim myPresentation As PowerPoint.Presentation
    Dim bHyco As Boolean
    ''' <summary>
    ''' bPPTStarted is True only when fPPTMustBeOpen itself started PowerPoint, which skips the list
    ''' of open decks; bPPTtarget becomes True once a deck is chosen from that list, which skips the
    ''' file picker.
    ''' </summary>
    Dim bPPTStarted As Boolean = False
    Dim bPPTtarget As Boolean = False
    Public Shared existingPPT As String = Nothing
    Public Shared bErr As Boolean = False
    ''' <summary>
    ''' Before any create run this is the Documents folder, so an update's file picker opens there;
    ''' Button_GoFinal_Click replaces it with the path derived from the script.
    ''' </summary>
    Dim myPptPath As String = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
    ''' <summary>
    ''' Passed as the file picker's starting name when a new deck is created.
    ''' </summary>
    Dim myTemplatePPT As String = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\Deliverable Template.pptm"
    Dim bUnlabelled As Boolean

    Public Sub New()
        InitializeComponent()
        ' Button_AddSlide_Click has no Handles clause, so this line is what connects it to the
        ' button.
        AddHandler Button_AddSlide.Click, AddressOf Button_AddSlide_Click
    End Sub

    Private Sub ScriptingPane_Load(ByVal o As System.Object, ByVal s As System.EventArgs) Handles MyBase.Load
        Me.MsgText.Text = ""
        ' Cached here on load; the handlers that change the document fetch ActiveDocument again
        ' instead of relying on this value.
        myDoc = MasterTemplate.WordApp.ActiveDocument

        If MasterTemplate.GetBuiltInPropString("Label", myDoc) = "LabelValue" Then
            Me.bUnlabelled = False
        Else
            Me.bUnlabelled = True
        End If
        MasterTemplate.IsThisTheCorrectTemplate()
    End Sub

    Private Sub ScriptingPane_Disposed(ByVal o As System.Object, ByVal s As System.EventArgs) Handles MyBase.Disposed
        ' Closing this pane also asks the add-in to drop the layout pane and any orphaned panes.
        Globals.ThisAddIn.RemoveDocLayoutTaskPane()
        Globals.ThisAddIn.RemoveOrphanedTaskPanes()
    End Sub

    Private Sub Button_RefreshNbrs_Click(ByVal o As System.Object, ByVal s As System.EventArgs) Handles Button_RefreshNbrs.Click
        Me.MsgText.ForeColor = Color.Blue
        Me.MsgText.Text = ""
        myDoc = MasterTemplate.WordApp.ActiveDocument
        ' Document.Fields covers the main text story, so fields in headers, footers or text boxes
        ' are not updated by this call.
        myDoc.Fields.Update()
    End Sub

    Private Sub Button_MarkTitle_Click(ByVal o As System.Object, ByVal s As System.EventArgs) Handles Button_MarkTitle.Click
        MarkText("Br_SparkPostIt")
    End Sub

    Private Sub Button_MarkTopic_Click(ByVal o As System.Object, ByVal s As System.EventArgs) Handles Button_MarkTopic.Click
        MarkText("Br_SparkExhibitTopicFlat")
    End Sub

    Private Sub Button_MarkSubtopic_Click(ByVal o As System.Object, ByVal s As System.EventArgs) Handles Button_MarkSubtopic.Click
        MarkText("Br_SparkExhibitSubtopicFlat")
    End Sub

    Private Sub Button_Presenter_Click(ByVal o As System.Object, ByVal s As System.EventArgs) Handles Button_Presenter.Click
        ApplyNote("Br_SparkExhibitNarratorNotes")
    End Sub

    Private Sub Button_Participant_Click(ByVal o As System.Object, ByVal s As System.EventArgs) Handles Button_Participant.Click
        ApplyNote("Br_SparkExhibitParticipantNotes")
    End Sub

    Private Sub Pic_Producer_Click(ByVal o As System.Object, ByVal s As System.EventArgs)
        ApplyNote("Br_SparkExhibitParticipantNotes")
    End Sub

    Private Sub Button_Producer_Click(ByVal o As System.Object, ByVal s As System.EventArgs) Handles Button_Producer.Click
        ApplyNote("NotesProducerKey")
    End Sub


    Private Sub Button_Validate_Click(ByVal o As System.Object, ByVal s As System.EventArgs) Handles Button_Validate.Click
        If OneTextIsSelected() = True Then
            ' Needs a normal text selection first, then inserts a slide exactly as
            ' Button_AddSlide_Click does, which makes no such check.
            MasterTemplate.InsertNewSlide("sp_ChgMinutes", "sp_ShowTotalIncrementalMinutes", MasterTemplate.WordApp.ActiveDocument)
        End If
    End Sub

    Private Sub Pic_Title_Click(ByVal o As System.Object, ByVal s As System.EventArgs) Handles Pic_Title.Click
        Me.MsgText.ForeColor = Color.Blue
        Me.MsgText.Text = ""
        ' Each formatting picture clears the message line and hands the work to NucContentMgr; no
        ' selection check is made here.
        NucContentMgr.SetTitleFormatting()
    End Sub

    Private Sub Pic_Text_Click(ByVal o As System.Object, ByVal s As System.EventArgs) Handles Pic_Text.Click
        Me.MsgText.ForeColor = Color.Blue
        Me.MsgText.Text = ""
        NucContentMgr.SetTextFormatting()
    End Sub

    Private Sub Pic_Bullet_Click(ByVal o As System.Object, ByVal s As System.EventArgs) Handles Pic_Bullet.Click
        Me.MsgText.ForeColor = Color.Blue
        Me.MsgText.Text = ""
        NucContentMgr.SetBulletsFormatting()
    End Sub

    Private Sub Pic_Number_Click(ByVal o As System.Object, ByVal s As System.EventArgs) Handles Pic_Number.Click
        Me.MsgText.ForeColor = Color.Blue
        Me.MsgText.Text = ""
        NucContentMgr.SetNumbersFormatting()
    End Sub

    Private Sub Pic_Promote_Click(ByVal o As System.Object, ByVal s As System.EventArgs) Handles Pic_Promote.Click
        Me.MsgText.ForeColor = Color.Blue
        Me.MsgText.Text = ""
        NucContentMgr.PromoteATitle()
    End Sub

    Private Sub Pic_Demote_Click(ByVal o As System.Object, ByVal s As System.EventArgs) Handles Pic_Demote.Click
        Me.MsgText.ForeColor = Color.Blue
        Me.MsgText.Text = ""
        NucContentMgr.DemoteATitle()
    End Sub

    Private Sub Pic_Restart_Click(ByVal o As System.Object, ByVal s As System.EventArgs) Handles Pic_Restart.Click
        Me.MsgText.ForeColor = Color.Blue
        Me.MsgText.Text = ""
        NucContentMgr.RestartAllLists()
    End Sub

    Private Sub Button_GoFinal_Click(ByVal o As System.Object, ByVal s As System.EventArgs) Handles Button_GoFinal.Click
        Me.MsgText.ForeColor = Color.Blue
        Me.MsgText.Text = ""
        myDoc = MasterTemplate.WordApp.ActiveDocument

        ' From here any runtime error jumps to L0, which reports Err.Description and leaves the
        ' pane's message in red.
        On Error GoTo L0
        If OneTextIsSelected() = False Then Exit Sub
        If Me.Radio_CreatePPT.Checked = True Then
            ' Attaches to a running PowerPoint through GetActiveObject when a powerpnt process
            ' exists, otherwise starts one.
            If (Process.GetProcessesByName("powerpnt").Count > 0) Then
                Me.myPPT = CType(System.Runtime.InteropServices.Marshal.GetActiveObject("PowerPoint.Application"), PowerPoint.Application)
                Me.myPPT.Visible = MsoTriState.msoTrue
                ' The new blank deck is added with a window and minimized; fPPTMustBeOpen then
                ' lists it with the other open decks.
                Me.myPresentation = Me.myPPT.Presentations.Add(MsoTriState.msoTrue)
                Me.myPresentation.Windows(1).WindowState = PowerPoint.PpWindowState.ppWindowMinimized
            Else

                Me.myPPT = New PowerPoint.Application
                ' The launch message is shown only while PowerPoint starts and is cleared once the
                ' deck exists.
                Me.MsgText.Text = My.Resources.sPPTLaunched
                Me.myPPT.Visible = MsoTriState.msoTrue
                Me.myPresentation = Me.myPPT.Presentations.Add(MsoTriState.msoTrue)
                Me.myPresentation.Windows(1).WindowState = PowerPoint.PpWindowState.ppWindowMinimized
            End If
            Me.MsgText.Text = ""
            ' A cancelled picker or an error stops here before anything is written.
            If fPPTMustBeOpen(myTemplatePPT) = False Then Exit Sub
            Me.myPresentation.Windows(1).WindowState = PowerPoint.PpWindowState.ppWindowMinimized
            ' Word gives an unsaved document the same Name and FullName, so its deck is placed in
            ' Documents instead of beside the script.
            If myDoc.Name = myDoc.FullName Then
                Me.myPptPath = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" & myDoc.Name
            Else
                Me.myPptPath = myDoc.FullName
            End If
            ' Example: "Script.docx" becomes "Script.pptx" and "Script.docm" becomes
            ' "Script.pptm"; this is the path LoadSlides saves to.
            myPptPath = myPptPath.Replace(".doc", ".ppt")

            ' LoadSlides always returns True, so this exits after saving; an error inside it lands
            ' in L0.
            If LoadSlides(myDoc) = True Then Exit Sub


        ElseIf Me.Radio_UpdatePPT.Checked = True Then
            ' The update's file picker starts at myPptPath, i.e. the deck of an earlier create run
            ' or the Documents folder.
            If UpdateLoadSlides() = False Then Exit Sub
        Else
            ' Neither radio button is checked, so nothing is done.
            Me.MsgText.Text = My.Resources.sDoNeedAChoice
            Me.MsgText.ForeColor = Color.Red
            Beep()
            Exit Sub
        End If
        Exit Sub
L0:
        ' Err.Clear resets the error so it does not carry into later calls.
        MsgBox("A problem was found: " & Err.Description, MsgBoxStyle.Exclamation, ThisAddIn.LGPVersion)
        Err.Clear()
        Me.MsgText.Text = My.Resources.sSeeAdministrator
        Me.MsgText.ForeColor = Color.Red
    End Sub


    Private Sub Help_TaskPane_Click(ByVal o As System.Object, ByVal s As System.EventArgs) Handles Help_TaskPane.Click
        Me.MsgText.ForeColor = Color.Blue
        Me.MsgText.Text = ""
        Dim PaneOfHelp As New frmHelp
        PaneOfHelp.Text = My.Resources.sInstructionsTitle & " " & My.Resources.sUsersGuide
        PaneOfHelp.RichTextBox1.Text = My.Resources.sInstructions
        PaneOfHelp.Show()

    End Sub

#Region " Procedures "


    Private Function OkToProceed(ByRef s As String) As Boolean
        Me.MsgText.Text = s
        Me.MsgText.ForeColor = Color.Red
        Beep()
        Me.nRange.Select()
        Return False
    End Function


    Private Function FindWhatStyle(ByRef s As Word.Range, ByRef sWhat As String) As String
        If s.Text.Contains(sWhat) = False Then
            Return ""
        End If
        With s
            Dim objFind As Word.Find = .Find
            objFind.ClearFormatting()
            objFind.Forward = True
            objFind.Text = sWhat
            objFind.Wrap = Word.WdFindWrap.wdFindStop
            objFind.Execute()
            If objFind.Found = True Then
                Return CType(.Style, Word.Style).NameLocal

            Else
                Return ""
            End If
        End With

    End Function

    ''' <summary>
    ''' Makes myPresentation the deck to write to: one already open in PowerPoint, chosen in
    ''' frmFileIsOpen, or else a file picked in PowerPoint's picker starting at sFile. Returns False
    ''' on cancel or error, with the reason in MsgText.
    ''' </summary>
    Private Function fPPTMustBeOpen(ByRef sFile As String) As Boolean
        Try
            ' Cleared on each call, so a deck picked or a PowerPoint started by an earlier call does not skip the
            ' list or the file picker.
            Me.bPPTStarted = False
            Me.bPPTtarget = False
            ' When PowerPoint has to be started here no decks can be open yet, so bPPTStarted
            ' skips the list and goes to the picker.
            If (Process.GetProcessesByName("powerpnt").Count > 0) Then
                Me.myPPT = CType(System.Runtime.InteropServices.Marshal.GetActiveObject("PowerPoint.Application"), PowerPoint.Application)
                Me.myPPT.Visible = MsoTriState.msoTrue
                Me.myPPT.WindowState = PowerPoint.PpWindowState.ppWindowMinimized
            Else

                Me.myPPT = New PowerPoint.Application
                Me.bPPTStarted = True
                Me.myPPT.Visible = MsoTriState.msoTrue
            End If

            If Me.bPPTStarted = False Then
                Dim fileIsOpen As New frmFileIsOpen
                ' Reset before the dialog so an earlier choice is not reused; the dialog's outcome
                ' is read afterwards from frmPPT.existingPPT and frmPPT.bErr.
                frmPPT.existingPPT = Nothing
                ' The control variable is the myPresentation field itself, so after listing it
                ' refers to the last deck in the collection until a choice or the picker sets it.
                For Each myPresentation In Me.myPPT.Presentations
                    fileIsOpen.ListBox1.Items.Add(myPresentation.Name)
                Next
                fileIsOpen.ShowDialog()
                ' bErr is cleared before returning so the next call starts without the old error.
                If frmPPT.bErr = True Then
                    frmPPT.bErr = False
                    Me.Show()
                    Me.MsgText.Text = My.Resources.sSeeAdministrator
                    Me.MsgText.ForeColor = Color.Red
                    Beep()
                    Return False
                End If
                If frmPPT.existingPPT <> Nothing Then
                    Me.bPPTtarget = True
                    ' The chosen deck is taken from Presentations by its name, the same text the
                    ' list showed.
                    Me.myPresentation = Me.myPPT.Presentations(frmPPT.existingPPT)
                End If
            End If
            If Me.bPPTtarget = False Then
                ' PowerPoint's own FileDialog is used; Show returns 0 when the user cancels.
                Dim fd As Microsoft.Office.Core.FileDialog = Me.myPPT.FileDialog(MsoFileDialogType.msoFileDialogFilePicker)
                fd.InitialFileName = sFile
                fd.AllowMultiSelect = False
                If fd.Show() = 0 Then
                    Me.Show()
                    Me.MsgText.Text = My.Resources.sNoDeckSelected
                    Me.MsgText.ForeColor = Color.Red
                    Return False
                End If
                ' Opened read-write with a window (ReadOnly and Untitled false), so a later Save
                ' writes back to the picked file.
                Me.myPresentation = Me.myPPT.Presentations.Open(fd.SelectedItems.Item(1), MsoTriState.msoFalse, MsoTriState.msoFalse, MsoTriState.msoTrue)
                fd = Nothing
            End If

            Me.myPPT.ActiveWindow.WindowState = PowerPoint.PpWindowState.ppWindowMinimized
            Return True
        Catch ex As Exception
            MsgBox("Problem found: " & ex.Message, MsgBoxStyle.Exclamation, ThisAddIn.LGPVersion)
            Me.MsgText.Text = My.Resources.sSeeAdministrator
            Me.MsgText.ForeColor = Color.Red
            Return False
        End Try
    End Function

    Private Sub Pic_Time_Click(ByVal o As System.Object, ByVal s As System.EventArgs) Handles Pic_Time.Click
        TimeAllocation("Pic_Time_Click")
    End Sub

    Private Sub Pic_Say_Click(ByVal o As System.Object, ByVal s As System.EventArgs) Handles Pic_Say.Click
        ' ApplyToc chooses the cue by this exact handler name, so the string must match one of its
        ' Case labels.
        ApplyToc("Pic_Say_Click")
    End Sub

    Private Sub Pic_Do_Click(ByVal o As System.Object, ByVal s As System.EventArgs) Handles Pic_Do.Click
        ApplyToc("Pic_Do_Click")
    End Sub

    Private Sub Pic_Ask_Click(ByVal o As System.Object, ByVal s As System.EventArgs) Handles Pic_Ask.Click
        ApplyToc("Pic_Ask_Click")
    End Sub

    Private Sub Pic_Note_Click(ByVal o As System.Object, ByVal s As System.EventArgs) Handles Pic_Note.Click
        ApplyToc("Pic_Note_Click")
    End Sub

    Private Sub Pic_InputsType_Click(ByVal o As System.Object, ByVal s As System.EventArgs)
        ApplyToc("Pic_InputsType_Click")
    End Sub

    Private Sub Pic_Poll_Click(ByVal o As System.Object, ByVal s As System.EventArgs) Handles Pic_Poll.Click
        ApplyToc("Pic_Poll_Click")
    End Sub

    Private Sub Pic_Files_Click(ByVal o As System.Object, ByVal s As System.EventArgs) Handles Pic_Files.Click
        ApplyToc("Pic_Files_Click")
    End Sub

    Private Sub Pic_Breakout_Click(ByVal o As System.Object, ByVal s As System.EventArgs) Handles Pic_Breakout.Click
        ApplyToc("Pic_Breakout_Click")
    End Sub

    Private Sub Pic_Tansition_Click(ByVal o As System.Object, ByVal s As System.EventArgs) Handles Pic_Tansition.Click
        ApplyToc("Pic_Tansition_Click")
    End Sub

#End Region

    ''' <summary>Gives the paragraphs of the selected text a marker style (title, topic, subtopic).</summary>
    Private Sub MarkText(ByRef slTargetStyle As String)
        Me.MsgText.ForeColor = Color.Blue
        Me.MsgText.Text = ""
        If OneTextIsSelected() = False Then Exit Sub
        ' The style is set by its local name, which is also what ScriptSlides compares against
        ' NameLocal.
        MasterTemplate.WordApp.Selection.Range.Style = slTargetStyle
    End Sub

    ''' <summary>Marks the selected paragraphs as presenter, participant or producer notes.</summary>
    Private Sub ApplyNote(ByRef slTargetStyle As String)
        ' Notes differ from the other markers only by style; ScriptSlides turns each notes style
        ' into its audience tag.
        MarkText(slTargetStyle)
    End Sub

    ''' <summary>True when text of the document is selected; otherwise shows the pane's message in red.</summary>
    Private Function OneTextIsSelected() As Boolean
        ' A bare cursor is wdSelectionIP, not wdSelectionNormal, so something has to be
        ' highlighted for this to pass.
        If MasterTemplate.WordApp.Selection.Type = Word.WdSelectionType.wdSelectionNormal Then Return True
        Me.MsgText.Text = My.Resources.sSelectText
        Me.MsgText.ForeColor = Color.Red
        Beep()
        Return False
    End Function

    ''' <summary>The scripted slides in order: {title, slide text, notes, topic, subtopic, minutes}. A topic or subtopic
    ''' marker goes to the next title; presenter, participant and producer notes go to the notes page between
    ''' their audience's tags ("[Presenter]...[/Presenter]"), which the handout reads; of the timing lines only the
    ''' slide's minutes, when above 0, go with it.</summary>
    Private Function ScriptSlides(ByRef doc As Word.Document) As List(Of String())
        ' Each array is {title, body, notes, topic, subtopic, minutes}; sTopic and sSub hold
        ' markers seen since the last title.
        Dim l As New List(Of String()), cur As String() = Nothing, sTopic As String = "", sSub As String = ""
        For Each p As Word.Paragraph In doc.Paragraphs
            ' Strips the paragraph mark (13) and the end-of-cell mark (7) so text from table cells
            ' is stored like plain paragraphs.
            Dim t As String = p.Range.Text.TrimEnd(ChrW(13), ChrW(7)).Trim()
            Select Case CType(p.Style, Word.Style).NameLocal
                Case "Br_SparkPostIt"
                    ' Example: topic "Safety", then title "Intro", then body "Hello" gives
                    ' {"Intro", "Hello", "", "Safety", "", ""}.
                    cur = {t, "", "", sTopic, sSub, ""}
                    l.Add(cur)
                    ' Cleared so a topic or subtopic applies only to the next title; a second
                    ' topic before that title replaces the first.
                    sTopic = ""
                    sSub = ""
                Case "Br_SparkExhibitTopicFlat" : sTopic = t
                Case "Br_SparkExhibitSubtopicFlat" : sSub = t
                Case "Br_SparkExhibitNarratorNotes" : AddNote(cur, "Presenter", t)
                Case "Br_SparkExhibitParticipantNotes" : AddNote(cur, "Participant", t)
                Case "NotesProducerKey" : AddNote(cur, "Producer", t)
                Case "sp_ChgMinutes"
                    ' Val gives 0 for "0" or non-numeric text, so those lines leave the minutes
                    ' empty; a later line above 0 overwrites an earlier one.
                    If cur IsNot Nothing AndAlso Val(t) > 0 Then cur(5) = t
                ' Total lines are matched so they never fall into the slide's body text.
                Case "sp_ShowTotalIncrementalMinutes"
                Case Else
                    ' Paragraphs before the first title have no slide and are dropped; empty
                    ' paragraphs are skipped and the rest join with CR.
                    If cur IsNot Nothing AndAlso t <> "" Then cur(1) = (cur(1) & vbCr & t).TrimStart(ChrW(13))
            End Select
        Next
        Return l
    End Function

    Private Sub AddNote(ByRef cur As String(), ByRef who As String, ByRef t As String)
        ' Two presenter notes "A" and "B" give "[Presenter]A[/Presenter]" CR
        ' "[Presenter]B[/Presenter]"; TrimStart removes the CR added before the first note.
        If cur IsNot Nothing AndAlso t <> "" Then cur(2) = (cur(2) & vbCr & "[" & who & "]" & t & "[/" & who & "]").TrimStart(ChrW(13))
    End Sub

    Private Sub FillSlide(ByRef sld As PowerPoint.Slide, ByRef s As String())
        ' The slide must have a title and a second placeholder; slides that FillDeck adds use
        ' ppLayoutText, which has both.
        sld.Shapes.Title.TextFrame.TextRange.Text = s(0)
        sld.Shapes.Placeholders(2).TextFrame.TextRange.Text = s(1)
        sld.NotesPage.Shapes.Placeholders(2).TextFrame.TextRange.Text = s(2)
        Dim tagNames As String() = {"Topic", "Sub Topic", "Minutes"}
        ' s(3), s(4) and s(5) map to "Topic", "Sub Topic" and "Minutes"; an empty value deletes
        ' the tag so an update does not keep a stale one.
        For i As Integer = 0 To 2
            If s(i + 3) <> "" Then
                sld.Tags.Add(tagNames(i), s(i + 3))
            Else
                sld.Tags.Delete(tagNames(i))
            End If
        Next
    End Sub

    ''' <summary>Gives the slides of myPresentation in order the script's slides, adding the slides it lacks and
    ''' removing those beyond the script's.</summary>
    Private Sub FillDeck(ByRef doc As Word.Document)
        Dim i As Integer = 0
        For Each s As String() In ScriptSlides(doc)
            i += 1
            ' i is then Count + 1, so Add appends at the end.
            If i > Me.myPresentation.Slides.Count Then Me.myPresentation.Slides.Add(i, PowerPoint.PpSlideLayout.ppLayoutText)
            FillSlide(Me.myPresentation.Slides(i), s)
        Next
        ' Deletes what lies beyond the script: a 5-slide deck and 3 script slides delete slide 4
        ' twice, as the later slide moves up each time; an empty script empties the deck.
        While Me.myPresentation.Slides.Count > i
            Me.myPresentation.Slides(i + 1).Delete()
        End While
    End Sub

    ''' <summary>Fills myPresentation from the script and saves it as myPptPath.</summary>
    Private Function LoadSlides(ByRef doc As Word.Document) As Boolean
        ' The slide size chosen when the script was started (frmScriptPPT).
        Select Case Common.getDocVar("SlideWide", doc)
            ' Any other value, including an unset variable, leaves the deck's slide size
            ' unchanged.
            Case "True" : Me.myPresentation.PageSetup.SlideSize = PowerPoint.PpSlideSizeType.ppSlideSizeOnScreen16x9
            Case "False" : Me.myPresentation.PageSetup.SlideSize = PowerPoint.PpSlideSizeType.ppSlideSizeOnScreen
        End Select
        FillDeck(doc)
        ' Saves under the path built in Button_GoFinal_Click; the deck stays open in PowerPoint.
        Me.myPresentation.SaveAs(myPptPath)
        Return True
    End Function

    ''' <summary>Opens the deck to update, fills it from the script and saves it.</summary>
    Private Function UpdateLoadSlides() As Boolean
        If fPPTMustBeOpen(myPptPath) = False Then Return False
        FillDeck(myDoc)
        ' Save writes back to the file opened or chosen in fPPTMustBeOpen.
        Me.myPresentation.Save()
        Return True
    End Function

    ''' <summary>Gives the slide at the cursor the minutes typed in TextBox_Minutes, adding its timing lines when
    ''' it has none, and recomputes the running totals.</summary>
    Private Sub TimeAllocation(ByRef args As String)
        Me.MsgText.ForeColor = Color.Blue
        Me.MsgText.Text = ""
        ' Only numeric text gets through, e.g. "7.5"; it is stored as typed, trimmed.
        If IsNumeric(Me.TextBox_Minutes.Text) = False Then
            Me.MsgText.Text = My.Resources.sEnterMinutes
            Me.MsgText.ForeColor = Color.Red
            Beep()
            Exit Sub
        End If
        myDoc = MasterTemplate.WordApp.ActiveDocument
        Dim pos As Integer = MasterTemplate.WordApp.Selection.Start
        Dim pTitle As Word.Paragraph = Nothing, pMinutes As Word.Paragraph = Nothing
        ' The last title starting at or before the cursor is the slide; with titles at 0 and 500,
        ' minutes lines at 120 and 600 and the cursor at 300, the title at 0 and the line at 120
        ' are used.
        For Each p As Word.Paragraph In myDoc.Paragraphs
            Dim n As String = CType(p.Style, Word.Style).NameLocal
            If n = "Br_SparkPostIt" Then
                ' A title that starts exactly at the cursor still counts as the current slide.
                If p.Range.Start > pos Then Exit For
                pTitle = p
                pMinutes = Nothing
            ElseIf n = "sp_ChgMinutes" AndAlso pTitle IsNot Nothing AndAlso pMinutes Is Nothing Then
                pMinutes = p
            End If
        Next
        ' The cursor sits before every title, so no slide can take the minutes.
        If pTitle Is Nothing Then
            Me.MsgText.Text = My.Resources.sNoTocMark
            Me.MsgText.ForeColor = Color.Red
            Beep()
            Exit Sub
        End If
        ' The title paragraph is passed to InsertTiming and the paragraph it returns receives the
        ' minutes.
        If pMinutes Is Nothing Then pMinutes = MasterTemplate.InsertTiming(pTitle, "sp_ChgMinutes", "sp_ShowTotalIncrementalMinutes")
        MasterTemplate.SetParaText(pMinutes, Me.TextBox_Minutes.Text.Trim())
        ' Totals are recomputed over the whole document after each change.
        MasterTemplate.ShowTotals(myDoc, "sp_ChgMinutes", "sp_ShowTotalIncrementalMinutes")
    End Sub

    ''' <summary>Puts the cue named by the pane's label of the clicked picture ("Say: ", "Do: "...) in front of the
    ''' paragraph at the cursor, in the cue style.</summary>
    Private Sub ApplyToc(ByRef args As String)
        Me.MsgText.ForeColor = Color.Blue
        Me.MsgText.Text = ""
        Dim cue As Label
        ' Names with no Case here, such as "Pic_InputsType_Click", leave the document unchanged.
        Select Case args
            Case "Pic_Say_Click" : cue = Label8
            Case "Pic_Do_Click" : cue = Label9
            Case "Pic_Tansition_Click" : cue = Label10
            Case "Pic_Ask_Click" : cue = Label11
            Case "Pic_Note_Click" : cue = Label12
            Case "Pic_Files_Click" : cue = Label14
            Case "Pic_Poll_Click" : cue = Label15
            Case "Pic_Breakout_Click" : cue = Label16
            Case Else : Exit Sub
        End Select
        Dim r As Word.Range = MasterTemplate.WordApp.Selection.Paragraphs.First.Range
        ' Collapse without arguments moves the range to the paragraph's start, so the cue goes in
        ' front of the existing text.
        r.Collapse()
        r.InsertBefore(cue.Text & ": ")
        ' InsertBefore extended the range over the new text, so the cue style is set on that
        ' range.
        r.Style = "Br_SparkCue"
    End Sub

    ''' <summary>Adds a new slide (title and timing lines) after the paragraph at the cursor.</summary>
    Private Sub Button_AddSlide_Click(ByVal o As System.Object, ByVal s As System.EventArgs)
        Me.MsgText.ForeColor = Color.Blue
        Me.MsgText.Text = ""
        ' Unlike Button_Validate_Click, this adds the slide without requiring a text selection.
        MasterTemplate.InsertNewSlide("sp_ChgMinutes", "sp_ShowTotalIncrementalMinutes", MasterTemplate.WordApp.ActiveDocument)
    End Sub
End Class
End Namespace
