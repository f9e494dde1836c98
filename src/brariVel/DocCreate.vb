' Builds Word script documents, either blank from the product template or as an outline of an
' existing PowerPoint deck, and opens saved scripts. The module-level doc and rng are shared
' state: the public entry points set doc, and AddLine appends paragraphs to it and leaves rng on
' the last paragraph written, which ValidationError reselects. OpenPPTfile fills pApp and ppt,
' which the outline loop then reads slide by slide. newPPT and opnPPT persist between calls and
' OpenPPTfile only sets them to True, so CreateScriptDocFromPPT clears them before each call.
Imports Microsoft.Office.Interop

Namespace brariVel
Module DocCreate

    Private selectedIndex As Integer
    Private doc As Word.Document
    Private rng As Word.Range
    Private sty As Word.Style
    Friend SlideWide As Boolean

    Public pApp As PowerPoint.Application                                        'global instances of PowerPoint Application & Presentation
    Public ppt As PowerPoint.Presentation

    Public sldCnt As Integer

    Private newPPT As Boolean = False
    Private opnPPT As Boolean = False

    Public existingPPT As String = Nothing
    Public bErr As Boolean = False

    ''' <summary>
    ''' Starting folder for both file pickers, the user's Documents folder.
    ''' </summary>
    Private fName As String = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)

    Private wrkDir As String = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\Scripter\"
    Private initialLoad As Boolean

    Private Function ValidationError(ByRef msg As String) As Boolean
        ' Reselects the range AddLine last wrote, so after the message the user is placed on that
        ' paragraph.
        MsgBox(msg, vbExclamation, ThisAddIn.ProductName)
        rng.Select()
    End Function

    Private Function OpenPPTfile(ByRef pptName As String) As Boolean
        Try

#Region "Connect To PowerPoint"
            ' GetActiveObject is only tried when a POWERPNT process exists; otherwise a new
            ' visible instance is started and newPPT is set, which skips the list of open
            ' presentations below.
            If Process.GetProcessesByName("POWERPNT").Count > 0 Then
                pApp = Runtime.InteropServices.Marshal.GetActiveObject("PowerPoint.Application")
                pApp.Visible = True
                pApp.WindowState = PowerPoint.PpWindowState.ppWindowMaximized
            Else
                pApp = New PowerPoint.Application
                newPPT = True
                pApp.Visible = True
            End If
#End Region

#Region "Connect To PowerPoint Presentation"
            Dim sld As PowerPoint.Slide

            If newPPT = False Then
                ' With a running instance, each open presentation is listed by name in
                ' frmFileIsOpen. After the dialog closes, frmPPT.bErr and frmPPT.existingPPT are
                ' read; existingPPT is cleared first so a name left from an earlier call is not
                ' reused.
                Dim fIO As New frmFileIsOpen()

                frmPPT.existingPPT = Nothing
                For Each prs As PowerPoint.Presentation In pApp.Presentations
                    fIO.ListBox1.Items.Add(prs.Name)
                Next

                fIO.ShowDialog()
                If frmPPT.bErr Then
                    frmPPT.bErr = False
                    MsgBox(My.Resources.cMsg_ActionFailed, vbExclamation, ThisAddIn.ProductName)
                    Return False
                End If

                If frmPPT.existingPPT <> Nothing Then
                    opnPPT = True
                    ' Presentations is indexed by the chosen name, so the value must match a
                    ' prs.Name added to the list.
                    ppt = pApp.Presentations(frmPPT.existingPPT)
                End If

            End If

            ' Reached for a new PowerPoint instance or when no open presentation was chosen; the
            ' picker starts at pptName, and Show returns 0 when the user cancels.
            If opnPPT = False Then
                With pApp.FileDialog(Microsoft.Office.Core.MsoFileDialogType.msoFileDialogFilePicker)
                    .InitialFileName = pptName
                    .AllowMultiSelect = False
                    If .Show = 0 Then
                        MsgBox(My.Resources.cMsg_CanceledFunction, vbExclamation, ThisAddIn.ProductName)
                        Return False
                    End If
                    ppt = pApp.Presentations.Open(.SelectedItems.Item(1), WithWindow:=Microsoft.Office.Core.MsoTriState.msoTrue)
                End With
            End If

#End Region

            pApp.ActiveWindow.WindowState = PowerPoint.PpWindowState.ppWindowMaximized
            Return True
        Catch ex As Exception
            ' Any exception while connecting or opening is reported here and yields False, so the
            ' caller builds no document.
            MsgBox("Err: OpenPPTfile" & vbCr & ex.Message, vbExclamation, ThisAddIn.ProductName)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Sets the layout from the Word paragraph: text containing "Title Slide" gives the title
    ''' layout, anything else the text layout.
    ''' </summary>
    Private Function UpdateTitle(ByRef rng As Word.Range, ByRef sld As PowerPoint.Slide) As Boolean

        ' validate the "Title Slide" wording in the trgtStyle
        If rng.Text.Contains("Title Slide") Then
            sld.Layout = PowerPoint.PpSlideLayout.ppLayoutTitle

            ' The layout is changed first, so placeholders 1 and 2 are read under the title
            ' layout. Their texts are copied into slide 1's tags "Title" and "SubTitle",
            ' defaulting to "Presentation Title" and an empty string when a placeholder has no
            ' text.
            If sld.SlideNumber = 1 Then
                'Title Slide Layout
                Dim placeholderText As String
                If sld.Shapes.Placeholders(1).TextFrame2.HasText Then
                    placeholderText = sld.Shapes.Placeholders(1).TextFrame2.TextRange.Text
                Else
                    placeholderText = "Presentation Title"
                End If
                'add the document title/subtitle to the first slide as Tags but keep original slide empty
                ppt.Slides(1).Tags.Add("Title", placeholderText)

                If sld.Shapes.Placeholders(2).TextFrame2.HasText Then
                    placeholderText = sld.Shapes.Placeholders(2).TextFrame2.TextRange.Text
                Else
                    placeholderText = ""
                End If
                'add the document title/subtitle to the first slide as Tags but keep original slide empty
                ppt.Slides(1).Tags.Add("SubTitle", placeholderText)

            End If
        Else
            sld.Layout = PowerPoint.PpSlideLayout.ppLayoutText
        End If

        Return True

    End Function

    ''' <summary>
    ''' A new script document from the product's template; the chosen slide size goes into its variable
    ''' "SlideWide" for the deck the script builds.
    ''' </summary>
    Public Sub StartNewScriptTemplateDocument()
        Try
            ' The template path is zPfMstr joined directly to ProductTemplate with no separator
            ' added between them.
            doc = wApp.Documents.Add(ThisAddIn.zPfMstr & ThisAddIn.ProductTemplate)
            ' The variable holds Boolean.ToString, so its value is "True" or "False".
            doc.Variables.Add("SlideWide", SlideWide.ToString)
        Catch ex As Exception
            MsgBox("Err: StartNewScriptTemplateDocument" & vbCr & ex.Message, vbExclamation, ThisAddIn.ProductName)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the outline of a deck: per slide its title (Br_SparkPostIt, the pane's slide marker), text and notes
    ''' in the script's styles.
    ''' </summary>
    Public Sub CreateScriptDocFromPPT()
        Try
            newPPT = False
            opnPPT = False
            If Not OpenPPTfile(fName) Then Exit Sub
            ' Each slide yields a title paragraph, even when the slide has no title. It is
            ' followed by one paragraph for each non-empty line of the slide's other text shapes,
            ' then one for each non-empty line of its notes.
            doc = wApp.Documents.Add(ThisAddIn.zPfMstr & ThisAddIn.ProductTemplate)
            sldCnt = ppt.Slides.Count
            For i As Integer = 1 To sldCnt
                Dim sld As PowerPoint.Slide = ppt.Slides(i)
                Dim sTitle As String = ""
                ' Carriage returns inside a title become spaces, so the title stays a single Word
                ' paragraph.
                If sld.Shapes.HasTitle Then sTitle = sld.Shapes.Title.TextFrame.TextRange.Text.Replace(vbCr, " ")
                AddLine(sTitle, "Br_SparkPostIt")
                For Each shp As PowerPoint.Shape In sld.Shapes
                    ' AndAlso keeps Title from being read on slides without one; the Id comparison
                    ' skips the title shape, so its text is not repeated as slide text.
                    If shp.HasTextFrame AndAlso Not (sld.Shapes.HasTitle AndAlso shp.Id = sld.Shapes.Title.Id) Then
                        ' PowerPoint separates paragraphs in a text range with vbCr, so each piece
                        ' becomes its own Word paragraph; empty pieces from blank lines are
                        ' dropped.
                        For Each t As String In shp.TextFrame.TextRange.Text.Split(vbCr)
                            If t <> "" Then AddLine(t, "Br_SparkSlideText")
                        Next
                    End If
                Next
                ' Placeholder 2 of the notes page is the notes body placeholder.
                For Each t As String In sld.NotesPage.Shapes.Placeholders(2).TextFrame.TextRange.Text.Split(vbCr)
                    If t <> "" Then AddLine(t, "Br_SparkExhibitNarratorNotes")
                Next
            Next
        Catch ex As Exception
            MsgBox("Err: CreateScriptDocFromPPT" & vbCr & ex.Message, vbExclamation, ThisAddIn.ProductName)
        End Try
    End Sub

    ''' <summary>Appends a paragraph in the given style; the template's empty first paragraph takes the first.</summary>
    Private Sub AddLine(ByRef txt As String, ByRef styName As String)
        ' A paragraph's Range.Text ends with its mark, so only an empty paragraph equals vbCr.
        ' Once it holds text, e.g. "Intro" & vbCr, InsertParagraphAfter adds a new last paragraph
        ' and rng moves to it.
        rng = doc.Paragraphs.Last.Range
        If rng.Text <> vbCr Then
            rng.InsertParagraphAfter()
            rng = doc.Paragraphs.Last.Range
        End If
        rng.InsertBefore(txt)
        rng.Style = doc.Styles(styName)
    End Sub

    ''' <summary>Picks an existing script document and opens it for editing.</summary>
    Public Sub OpenExistingScriptDocument()
        Try
            With wApp.FileDialog(Microsoft.Office.Core.MsoFileDialogType.msoFileDialogFilePicker)
                .InitialFileName = fName
                .AllowMultiSelect = False
                ' Word's own file picker is used; on cancel, a message is shown and doc keeps its
                ' previous document.
                If .Show = 0 Then
                    MsgBox(My.Resources.cMsg_CanceledFunction, vbExclamation, ThisAddIn.ProductName)
                    Exit Sub
                End If
                doc = wApp.Documents.Open(.SelectedItems.Item(1))
            End With
        Catch ex As Exception
            MsgBox("Err: OpenExistingScriptDocument" & vbCr & ex.Message, vbExclamation, ThisAddIn.ProductName)
        End Try
    End Sub
End Module
End Namespace
