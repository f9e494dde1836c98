Imports Microsoft.Office.Interop
Imports Microsoft.Office.Core
Imports Microsoft.Office.Tools.Word
Imports office = Microsoft.Office.Core
Imports Microsoft.Office.Tools.Word.Extensions

Namespace brariVel
Module wrdDocs

#Region "Public Variable Declarations"

    Public Const LGPassword As String = "<password>"

    Public ProgramPath As String
    Public LibraryPath As String
    Public TemplatePath As String
    Public strProgName As String

    Public IncludeDate As Integer

    Public slidetransfer As Boolean
    Public strFileName As String
    Public strPathName As String
    Public strMasterDoc As String

    Public ShortCutRemove As Boolean
    Public SNonly As Boolean
    Public PNonly As Boolean
    Public SNboth As Boolean
    Public GeorgeStyle As Boolean

    Public RegSetting As Object
    Public SameSubTopic As Boolean
    Public SameTopic As Boolean
    Public uNotes As Boolean

    ' file format for saving documents
    Public extFormat As Integer = 0
    Public strFormat As String = Nothing
    Public extFormatName As String = Nothing

    ''' <summary>
    ''' Holds 16 names, indexes 0 to 15.
    ''' </summary>
    Public StyleNameArray(15) As String

    Public PresentationName As String
    Public PresentationSubtitle As String
    Public CoverPage As Boolean
    Public docLayout As String
    Public docBlock As String
    Public DefaultPage As String

    Public HideSlide As Boolean
    Public HideNotes As Boolean
    Public HideCapture As Boolean
    Public PresenterTime As Boolean

    Public PresenterOnlyNotes As Boolean
    Public ParticipantOnlyNotes As Boolean
    Public ProducerOnlyNotes As Boolean

    Public SlidesOnly As Boolean
    Public SlidesNotes As Boolean
    Public SlidesCapture As Boolean
    Public SlidesNotesCapture As Boolean

    Public SlidesOnlyVar As String
    Public SlidesNotesVar As String
    Public SlidesCaptureVar As String
    Public SlidesNotesCaptureVar As String

    Public uError As Boolean = False
    Public DemoMode As Boolean = False

#End Region
    ' death to spaghetti code

    Private sWrd As String = "<document password>"

#Region "wrd Variable Definitions"

    ''' <summary>
    ''' Set once, when the module is first used, so the add-in must already be loaded.
    ''' </summary>
    Private wApp As Word.Application = Globals.ThisAddIn.Application
    Private pApp As PowerPoint.Application    'references to Word, PowerPoint and Active Document
    Private notesDoc As Word.Document

    Private bFrame As Boolean
    Private done As Boolean
    Private sPeakNotes As Boolean
    Private TwoPerPage As Boolean
    Private Landscape As Boolean

    Private pTitle As String
    Public pptFile As String
    Private wrdDoc As String
    Private iWorkPrevious As String = Nothing

    Private ALVOVOStyle As Boolean = False

    '   these strings are ancillary working strings
    Private uSlides As String = Nothing
    Private strCurDoc As String = Nothing
    Private wrkDir As String = Nothing
    Private CurrentFile As String
    Private TemplateDoc As String
    Private hForm As String
    Private sForm As String
    Private LogoFile As String

    Private CurTopic As String
    Private CurSubTopic As String
    Private FormType As String
    Private slideUstring As String
    Private notesUstring As String

    Private i As Integer
    Private SlideCount As Integer
    Private NetSlideCt As Integer
    Private SlideSize As Integer
    Private partName As String = Nothing

    '    here we add variables to support the Publish to Word function procedure
    Private myDoc As Object              ' selection
    Private myPPT As Object              ' selection

    Private iStrN As String ' temporary string used in formatting
    Private iSlideCt As String ' temporary string used in formatting
    Private scaleSize As String
    Private slideTitle As String ' temporary string used in formatting
    Private strCopyrightInfo As String ' temporary string used in formatting
    Private strRevDate As String ' temporary string used in formatting

    Private BmkNbr As Integer
    Private Topic As String
    Private Subtopic As String

    Private gPGBmkNbr As String
    Private gPGLayout As String

    Private PriorLayout As String
    Private sDoc As Word.Document
    Private sRng As Word.Range

    Public curBrowseTarget As Long

#End Region

#Region "Word Utility Functions"

    ''' <summary>
    ''' Errors are ignored and the result is never assigned, so callers always get False.
    ''' </summary>
    Private Function ConvertDoc(ByRef doc As Word.Document) As Boolean

        On Error Resume Next
        doc.Convert()

    End Function

    ''' <summary>
    ''' Numbers each non-skipped slide with its place in a layout group, stored in the gPGBmkNbr
    ''' tag. Example: if the fourth character of gPGLayout is 3, consecutive slides get 1, 2, 3, 1,
    ''' 2, 3.
    ''' </summary>
    Private Sub SetBookmarkValues(ByRef ppt As PowerPoint.Presentation)
        On Error Resume Next
        Dim alvoVoBmkNbr As Integer
        Dim alvoVoLayout As Integer
        Dim i As Integer
        Dim LayoutTemp As String
        Dim PriorLayout As String

        LayoutTemp = Nothing
        PriorLayout = Nothing

        For i = 1 To ppt.Slides.Count
            With ppt.Slides(i)
                LayoutTemp = .Tags.Item("gPGLayout")
                If .Tags.Item("Skip") = "Y" Then

                Else
                    ' The untrimmed tag is compared. A change of layout starts numbering again at
                    ' 1.
                    If LayoutTemp <> PriorLayout Then
                        alvoVoBmkNbr = 0
                    End If
                    ' Drops the first three characters. The next character must be a digit giving
                    ' the group size.
                    LayoutTemp = Microsoft.VisualBasic.Right(LayoutTemp, Len(LayoutTemp) - 3)
                    alvoVoLayout = CInt(Microsoft.VisualBasic.Left(LayoutTemp, 1))
                    If alvoVoBmkNbr = 0 Then
                        alvoVoBmkNbr = 1
                    End If
                    ' A slide carrying a Topic or Sub Topic tag always starts a new group at 1.
                    If ppt.Slides(i).Tags.Item("Topic") <> "" Then alvoVoBmkNbr = 1
                    If ppt.Slides(i).Tags.Item("Sub Topic") <> "" Then alvoVoBmkNbr = 1
                    .Tags.Add("gPGBmkNbr", CStr(alvoVoBmkNbr))
                    alvoVoBmkNbr = alvoVoBmkNbr + 1
                    ' Past the group size the counter goes to 0, which the check above turns into
                    ' 1 for the next slide.
                    If alvoVoBmkNbr > alvoVoLayout Then alvoVoBmkNbr = 0
                    ' The tag is read again because LayoutTemp has already been trimmed.
                    PriorLayout = .Tags.Item("gPGLayout")
                End If
            End With
        Next i
    End Sub

    ''' <summary>
    ''' Closes the document without saving and deletes its file. The caller's references are cleared
    ''' through ByRef.
    ''' </summary>
    Public Sub CleanUp(ByRef mDoc As Word.Document, ByRef mRng As Word.Range)

        ' The path is read before Close, while the document object is still usable.
        Dim pathstring As String = mDoc.FullName

        mDoc.Close(SaveChanges:=Word.WdSaveOptions.wdDoNotSaveChanges)
        mDoc = Nothing
        mRng = Nothing
        IO.File.Delete(pathstring)
        Call ScreenOn(wApp)
    End Sub

    ''' <summary>
    ''' Copies the page border of section 1 of iDoc onto section secNbr of mDoc.
    ''' </summary>
    Private Sub AddPageBorder(ByVal iDoc As Word.Document, ByVal mDoc As Word.Document, ByVal secNbr As Integer)
        Try
            With mDoc.Sections(secNbr)

                '   set border to be copy of master document template border
                With .Borders(Word.WdBorderType.wdBorderLeft)
                    ' Only sides that have a line in the source are copied. Other sides keep
                    ' whatever mDoc already has.
                    If iDoc.Sections(1).Borders(Word.WdBorderType.wdBorderLeft).LineStyle <> Word.WdLineStyle.wdLineStyleNone Then
                        .LineStyle = iDoc.Sections(1).Borders(Word.WdBorderType.wdBorderLeft).LineStyle
                        .LineWidth = iDoc.Sections(1).Borders(Word.WdBorderType.wdBorderLeft).LineWidth
                        .Color = iDoc.Sections(1).Borders(Word.WdBorderType.wdBorderLeft).Color
                    End If
                End With
                With .Borders(Word.WdBorderType.wdBorderRight)
                    If iDoc.Sections(1).Borders(Word.WdBorderType.wdBorderRight).LineStyle <> Word.WdLineStyle.wdLineStyleNone Then
                        .LineStyle = iDoc.Sections(1).Borders(Word.WdBorderType.wdBorderRight).LineStyle
                        .LineWidth = iDoc.Sections(1).Borders(Word.WdBorderType.wdBorderRight).LineWidth
                        .Color = iDoc.Sections(1).Borders(Word.WdBorderType.wdBorderRight).Color
                    End If
                End With
                With .Borders(Word.WdBorderType.wdBorderTop)
                    If iDoc.Sections(1).Borders(Word.WdBorderType.wdBorderTop).LineStyle <> Word.WdLineStyle.wdLineStyleNone Then
                        .LineStyle = iDoc.Sections(1).Borders(Word.WdBorderType.wdBorderTop).LineStyle
                        .LineWidth = iDoc.Sections(1).Borders(Word.WdBorderType.wdBorderTop).LineWidth
                        .Color = iDoc.Sections(1).Borders(Word.WdBorderType.wdBorderTop).Color
                    End If
                End With
                With .Borders(Word.WdBorderType.wdBorderBottom)
                    If iDoc.Sections(1).Borders(Word.WdBorderType.wdBorderBottom).LineStyle <> Word.WdLineStyle.wdLineStyleNone Then
                        .LineStyle = iDoc.Sections(1).Borders(Word.WdBorderType.wdBorderBottom).LineStyle
                        .LineWidth = iDoc.Sections(1).Borders(Word.WdBorderType.wdBorderBottom).LineWidth
                        .Color = iDoc.Sections(1).Borders(Word.WdBorderType.wdBorderBottom).Color
                    End If
                End With

                ' set up the document border style
                With .Borders
                    .DistanceFrom = Word.WdBorderDistanceFrom.wdBorderDistanceFromPageEdge
                    .AlwaysInFront = True
                    .SurroundHeader = True
                    .SurroundFooter = True
                    .JoinBorders = False
                    ' Distances are in points, measured from the page edge. 24 points is one third
                    ' of an inch.
                    .DistanceFromTop = 24
                    .DistanceFromLeft = 24
                    .DistanceFromBottom = 24
                    .DistanceFromRight = 24
                    '    set palcement settings for page border
                    .Shadow = False
                    .EnableFirstPageInSection = True
                    ' In section 1 the border appears on the first page only. Other sections get
                    ' it on every page.
                    If secNbr = 1 Then
                        .EnableOtherPagesInSection = False
                    Else
                        .EnableOtherPagesInSection = True
                    End If

                End With
            End With

            '   establish the template page border as the default border for this document
            '   this will allow subsequent new pages to use the desired border as the document is extended
            With wApp.Options
                ' These are application-wide options, so they carry over to later documents in
                ' this Word session. Only the bottom border is used as the source.
                If iDoc.Sections(1).Borders(Word.WdBorderType.wdBorderBottom).LineStyle <> Word.WdLineStyle.wdLineStyleNone Then
                    .DefaultBorderLineStyle = iDoc.Sections(1).Borders(Word.WdBorderType.wdBorderBottom).LineStyle
                    .DefaultBorderLineWidth = iDoc.Sections(1).Borders(Word.WdBorderType.wdBorderBottom).LineWidth
                    .DefaultBorderColor = iDoc.Sections(1).Borders(Word.WdBorderType.wdBorderBottom).Color
                End If
            End With
        Catch ex As Exception
            ' A failure part-way leaves the sides already set in place.
            MsgBox("AP0001:" & vbCr & ex.Message, vbExclamation, ThisAddIn.ProductName)
            Err.Clear()
        End Try

    End Sub

    Private Function PasteNotesSpecial(ByRef rng As Word.Range, ByVal sld As PowerPoint.Slide, ByVal nRng As Word.Range, ByVal NotesTagStart As String, ByVal NotesTagEnd As String) As Boolean

        On Error Resume Next

        Dim iStart As Long
        Dim iEnd As Long
        Dim NoMoreSpecials As Boolean

        ' Each pass moves one tagged block out of the notes document into rng. Both tags and the
        ' moved text are deleted, so the notes shrink every pass and the loop stops once no start
        ' tag is left.
        nRng.Collapse(Word.WdCollapseDirection.wdCollapseStart)

        While NoMoreSpecials = False
            With nRng.Find
                .ClearFormatting()
                .Forward = True
                .Text = NotesTagStart
                .Wrap = Word.WdFindWrap.wdFindStop
                .Execute()
                If .Found = True Then
                    ' Find has shrunk nRng to the matched start tag, so this deletes only the tag.
                    ' iStart is where the block's text begins.
                    nRng.Delete()
                    iStart = nRng.Start

                    With nRng.Find
                        .ClearFormatting()
                        .Forward = True
                        .Text = NotesTagEnd
                        .Wrap = Word.WdFindWrap.wdFindStop
                        .Execute()
                        ' Text between the tags is copied with its formatting. rng is then
                        ' collapsed to its end so the next block lands after this one, in document
                        ' order.
                        If .Found = True Then
                            iEnd = nRng.Start
                            nRng.Delete()
                            nRng.SetRange(iStart, iEnd)
                            rng.FormattedText = nRng.FormattedText
                            rng.Collapse(Word.WdCollapseDirection.wdCollapseEnd)
                            nRng.Delete()
                        Else
                            ' With no end tag, everything from the start tag to the end of the
                            ' story is taken.
                            nRng.SetRange(iStart, iStart)
                            nRng.MoveEnd(Word.WdUnits.wdStory, 1)
                            rng.FormattedText = nRng.FormattedText
                            rng.Collapse(Word.WdCollapseDirection.wdCollapseEnd)
                            nRng.Delete()
                        End If
                    End With
                    ' The search restarts from the top of the notes document because the deletions
                    ' have shifted every position after iStart.
                    nRng = notesDoc.Range
                Else
                    NoMoreSpecials = True
                End If
            End With

        End While

        Return True
    End Function
    ''' <summary>
    ''' Keeps a list of linked documents on slide 1. pNbr holds the count and pAth1..pAthN hold the
    ''' paths. Example: pNbr "2" plus a new path gives pNbr "3" and pAth3.
    ''' </summary>
    Private Sub UpdateLinkedFileTags()

        Dim ppt As PowerPoint.Presentation = pApp.ActivePresentation
        Dim n As Integer = 0
        Dim i As Integer = 1
        Dim strTemp As String = Nothing
        Dim strPath As String = Nothing
        Dim strName As String = Nothing
        Dim strValue As String = Nothing

        On Error Resume Next

        strPath = strCurDoc

        ' With no current document there is nothing to record.
        If strPath = "" Then Exit Sub

        strTemp = ppt.Slides(1).Tags("pNbr")
        ' A missing pNbr tag counts as an empty list.
        If strTemp = "" Then strTemp = "0"
        n = CInt(strTemp)
        If n > 0 Then
            While i <= n
                strTemp = CStr(i)
                strName = "pAth" & strTemp
                strValue = ppt.Slides(1).Tags(strName)
                ' A path that is already listed is not added twice. The comparison is an exact
                ' string match.
                If strValue = strPath Then Exit Sub
                i = i + 1
            End While
        End If
        n = n + 1
        strTemp = CStr(n)
        ppt.Slides(1).Tags.Add("pNbr", strTemp)
        strName = "pAth" & strTemp
        ppt.Slides(1).Tags.Add(strName, strPath)
        ' Saving the presentation keeps the tags if PowerPoint closes without asking.
        ppt.Save()

    End Sub

    Public Sub GoHome(ByRef wApp As Word.Application)

        Dim wrdDoc As Word.Document = wApp.ActiveDocument
        wApp.Selection.HomeKey(Unit:=Word.WdUnits.wdStory)

    End Sub

    ''' <summary>
    ''' Only one saved value is kept. A second SaveBrowser overwrites it before RestoreBrowser runs.
    ''' </summary>
    Public Sub SaveBrowser(ByRef wApp As Word.Application)

        curBrowseTarget = wApp.Browser.Target

    End Sub

    Public Sub RestoreBrowser(ByRef wApp As Word.Application)

        wApp.Browser.Target = curBrowseTarget

    End Sub

    Public Sub ScreenOff(ByRef wApp As Word.Application)

        wApp.ScreenUpdating = False

    End Sub

    Public Sub ScreenOn(ByRef wApp As Word.Application)

        wApp.ScreenUpdating = True

    End Sub

    ''' <summary>
    ''' An exception while checking counts as no logo.
    ''' </summary>
    Public Function LogoOK(ByRef fileName As String) As Boolean

        LogoOK = False

        Try
            If IO.File.Exists(fileName) Then
                LogoOK = True
            End If
        Catch ex As Exception
            LogoOK = False
        End Try

    End Function
    ''' <summary>
    ''' Adds one watermark to every header of every section, including first-page and even-page
    ''' headers. Calling it again adds another copy.
    ''' </summary>
    Public Sub SetWatermarks(ByRef wApp As Word.Application, ByRef doc As Word.Document)
        On Error Resume Next
        Dim objSection As Word.Section
        Dim objHeader As Word.HeaderFooter
        Dim objWordArt As Word.Shape

        With doc
            ' Add a watermark to each header
            For Each objSection In .Sections
                For Each objHeader In objSection.Headers
                    ' Add wordart text at center of page
                    With objHeader.Shapes
                        objWordArt = .AddTextEffect _
                        (PresetTextEffect:=MsoPresetTextEffect.msoTextEffect2, _
                            Text:="Evaluation Only", _
                            FontName:="Tahoma", _
                            FontSize:=10, _
                            FontBold:=MsoTriState.msoFalse, _
                            FontItalic:=MsoTriState.msoFalse, _
                            Left:=0, Top:=0)
                    End With

                    With objWordArt
                        .Line.Visible = MsoTriState.msoFalse
                        With .TextEffect
                            .NormalizedHeight = MsoTriState.msoFalse
                            .FontItalic = MsoTriState.msoFalse
                            .FontBold = MsoTriState.msoTrue
                        End With
                        With .Fill
                            .Visible = MsoTriState.msoTrue
                            .Solid()
                            .ForeColor.RGB = RGB(192, 192, 192)
                            .Transparency = 0.5
                        End With
                        ' NOTE !!!!! Setting the Rotation and LockAspectRatio properties
                        '            before the Width and Height properties is significant
                        '            to retaining both a 315-degree rotation and the ratio
                        '            of height to width.
                        .Rotation = 315
                        .LockAspectRatio = MsoTriState.msoTrue
                        ' 1.96 inches is 141.12 points and 7.2 inches is 518.4 points.
                        .Height = wApp.InchesToPoints(1.96)
                        .Width = wApp.InchesToPoints(7.2)
                        With .WrapFormat
                            .AllowOverlap = True
                            .Side = Word.WdWrapSideType.wdWrapBoth
                            .Type = Word.WdWrapType.wdWrapNone
                        End With
                        .RelativeHorizontalPosition = Word.WdRelativeHorizontalPosition.wdRelativeHorizontalPositionMargin
                        .RelativeVerticalPosition = Word.WdRelativeVerticalPosition.wdRelativeVerticalPositionMargin
                        ' wdShapeCenter used as a position centres the shape between the margins
                        ' set just above.
                        .Left = Word.WdShapePosition.wdShapeCenter
                        .Top = Word.WdShapePosition.wdShapeCenter
                    End With
                Next
            Next

        End With

    End Sub
    ''' <summary>
    ''' Deletes every header shape whose WordArt text is exactly the watermark text. All other
    ''' shapes are left alone.
    ''' </summary>
    Public Sub RemoveWatermarks(ByRef wApp As Word.Application, ByRef doc As Word.Document)
        On Error Resume Next
        Dim objSection As Word.Section
        Dim objHeader As Word.HeaderFooter
        Dim objShape As Word.Shape

        With doc
            ' Find Watermark in each header
            For Each objSection In .Sections
                For Each objHeader In objSection.Headers
                    ' Delete watermarks in header
                    For Each objShape In objHeader.Shapes
                        If objShape.TextEffect.Text = "Evaluation Only" Then
                            objShape.Delete()
                        End If
                    Next
                Next
            Next
        End With

    End Sub

    ''' <summary>
    ''' Walks the main story graphic by graphic and unhides those in icon styles. It always returns
    ''' True.
    ''' </summary>
    Public Function ShowIcons()

        wApp.ScreenUpdating = False
        wApp.Selection.HomeKey(Unit:=Word.WdUnits.wdStory)

        Dim HiddenText As Boolean = False

        While HiddenText = False

            With wApp.Selection.Find
                .ClearFormatting()
                .Text = "^g"  ' this character used to represent an embedded graphic
                .Replacement.Text = ""
                .Forward = True
                .Wrap = Word.WdFindWrap.wdFindStop
                .Execute()
                If wApp.Selection.Find.Found Then
                    Call FindandShow(wApp.Selection.Style.NameLocal)
                    ' Collapsing past the match keeps Find from matching the same graphic again.
                    wApp.Selection.Collapse(Direction:=Word.WdCollapseDirection.wdCollapseEnd)
                Else
                    HiddenText = True
                End If

            End With
        End While

        Call wApp.Selection.HomeKey(Unit:=Word.WdUnits.wdStory)
        ' The browse target is set to pages rather than restored to its earlier value.
        wApp.Browser.Target = Word.WdBrowseTarget.wdBrowsePage
        wApp.ScreenUpdating = True
        MessageBox.Show(My.Resources.Resources.cMsg_ActionSuccessful, ThisAddIn.ProductName,
                MessageBoxButtons.OK, MessageBoxIcon.Information)

        Return True

    End Function

    Private Sub FindandHide(ByVal StyleName As String)
        ' Hides text that uses a particular style in the document.
        Dim IconInd As Boolean

        Call VerifyALVOVOIcon(IconInd, StyleName) ' Only hide text that uses an icon style.

        If IconInd = True Then

            ' Hide specified text.
            If wApp.Selection.Information(Word.WdInformation.wdWithInTable) Then
                wApp.Selection.Cells(1).Select()
            End If
            wApp.Selection.Range.Font.Hidden = -1 'True
        End If

    End Sub

    Private Sub FindandShow(ByVal StyleName As String)
        ' Shows text that uses a particular style in the document.
        Dim IconInd As Boolean

        Call VerifyALVOVOIcon(IconInd, StyleName) ' Only show text that uses an icon style.

        If IconInd = True Then

            ' Show text.
            If wApp.Selection.Information(Word.WdInformation.wdWithInTable) Then
                wApp.Selection.Cells(1).Select()
            End If
            wApp.Selection.Font.Hidden = 0 'False
        End If

    End Sub

    ''' <summary>
    ''' Only these exact style names count as icons. The match is on the local name, and a new icon
    ''' style has to be added here.
    ''' </summary>
    Private Sub VerifyALVOVOIcon(ByRef result As Boolean, ByVal StyleName As String)

        result = False

        Select Case StyleName

            Case "zALVOVOIconAssessment", "zALVOVOIconAudio", "zALVOVOIconC1", "zALVOVOIconC2", "zALVOVOIconC3", _
            "zALVOVOIconC4", "zALVOVOIconC5", "zALVOVOIconC6", _
            "zALVOVOIconCapture", "zALVOVOIconCaseStudy", "zALVOVOIconCheck", "zALVOVOIconComputer", "zALVOVOIconEmpty", "zALVOVOIconFlipchart", _
            "zALVOVOIconGroupActivity", "zALVOVOIconHandouts", "zALVOVOIconInstGame", "zALVOVOIconKeyPoints", _
            "zALVOVOIconLabExercise", "zALVOVOIconLCD", "zALVOVOIconOverhead", "zALVOVOIconParticipantWorkbook", _
            "zALVOVOIconProcessSteps", "zALVOVOIconProgramPurpose", "zALVOVOIconQA", "zALVOVOIconRolePlay", _
            "zALVOVOIconSay", "zALVOVOIconObjective", "zALVOVOIconLessonTime", "zALVOVOIconTool", "zALVOVOIconSpeakerNotes", _
            "zALVOVOIconTransition", "zALVOVOIconVideo", "zALVOVOIconHighlight", _
            "zALVOVOIconPictureImage"
                result = True

        End Select


    End Sub

#Region "Slide Supporting Functions"

    ''' <summary>
    ''' True if any slide has a Topic or Sub Topic tag. A deck with no slides gives False.
    ''' </summary>
    Private Function DeckHasTags(ByRef ppt As PowerPoint.Presentation) As Boolean
        Dim i As Integer
        DeckHasTags = False
        For i = 1 To ppt.Slides.Count
            If ppt.Slides(i).Tags("Topic") <> "" Then DeckHasTags = True
            If ppt.Slides(i).Tags("Sub Topic") <> "" Then DeckHasTags = True
        Next i
        Return DeckHasTags
    End Function

#End Region
#End Region

    ''' <summary>
    ''' Builds the Word handout of pptFile from the template ThisAddIn.sFile in the MASTER folder with the settings
    ''' frmDocCreate leaves here: the cover page (the picture of slide 1 when CoverPage, the logo, the title and the
    ''' subtitle), then the slides not tagged Skip, page by page as their layout groups (gPGBmkNbr 1, 2, ...) and
    ''' gPGLayout codes say. Saved in ThisAddIn.uPrefSaveFile.
    ''' </summary>
    Public Function PPTDoc_New() As Boolean
        Dim doc As Word.Document = Nothing, rng As Word.Range = Nothing
        Dim ppt As PowerPoint.Presentation, sld As PowerPoint.Slide, n As Integer
        Dim grp As New List(Of PowerPoint.Slide)
        ' Only the notes between the chosen audience's tags go in, e.g. "[Presenter]...[/Presenter]".
        Dim nTag As String = ""
        If PresenterOnlyNotes Then
            nTag = "Presenter"
        ElseIf ParticipantOnlyNotes Then
            nTag = "Participant"
        ElseIf ProducerOnlyNotes Then
            nTag = "Producer"
        End If
        Try
            Call ScreenOff(wApp)
            pApp = System.Runtime.InteropServices.Marshal.GetActiveObject("PowerPoint.Application")
            ppt = pApp.Presentations.Open(pptFile)
            Call SetBookmarkValues(ppt)
            TemplateDoc = ThisAddIn.zPfMstr & ThisAddIn.sFile
            LogoFile = ThisAddIn.uPreflogoFile
            wrkDir = IO.Path.GetTempPath()
            notesDoc = wApp.Documents.Add()
            doc = wApp.Documents.Add(Template:=TemplateDoc)
            Landscape = doc.PageSetup.Orientation = Word.WdOrientation.wdOrientLandscape

            If CoverPage Then
                With doc.PageSetup
                    AddSlidePicture(doc, ppt.Slides(1), AddPara(doc, "", "Normal", Nothing), .PageWidth - .LeftMargin - .RightMargin, (.PageHeight - .TopMargin - .BottomMargin) / 2)
                End With
            End If
            If LogoOK(LogoFile) Then doc.InlineShapes.AddPicture(LogoFile, False, True, AddPara(doc, "", "Normal", Nothing))
            AddPara(doc, PresentationName, "Title", Nothing)
            AddPara(doc, PresentationSubtitle, "Subtitle", Nothing)
            ' The cover is section 1 alone: AddPageBorder frames only the first page of section 1.
            EndOf(doc).InsertBreak(Word.WdBreakType.wdSectionBreakNextPage)

            n = 0
            For Each sld In ppt.Slides
                If sld.Tags("Skip") <> "Y" Then
                    If sld.Tags("gPGBmkNbr") = "1" And grp.Count > 0 Then
                        AddPage(doc, grp, nTag, n > 0)
                        n += 1
                        grp = New List(Of PowerPoint.Slide)
                    End If
                    grp.Add(sld)
                End If
            Next
            If grp.Count > 0 Then AddPage(doc, grp, nTag, n > 0)
            notesDoc.Close(SaveChanges:=Word.WdSaveOptions.wdDoNotSaveChanges)
            notesDoc = Nothing

            For n = 1 To doc.Sections.Count
                AddPageBorder(doc, doc, n)
            Next
            If DemoMode Then SetWatermarks(wApp, doc)

            IO.Directory.CreateDirectory(ThisAddIn.uPrefSaveFile)
            strCurDoc = ThisAddIn.uPrefSaveFile & IO.Path.GetFileNameWithoutExtension(pptFile) & ".docx"
            doc.SaveAs2(FileName:=strCurDoc, FileFormat:=Word.WdSaveFormat.wdFormatXMLDocument)
            Call UpdateLinkedFileTags()
            doc.Activate()
            Call ScreenOn(wApp)
            Return True
        Catch ex As Exception
            MsgBox("PPTDoc_New" & vbCr & ex.Message, vbExclamation, ThisAddIn.ProductName)
            If notesDoc IsNot Nothing Then
                notesDoc.Close(SaveChanges:=Word.WdSaveOptions.wdDoNotSaveChanges)
                notesDoc = Nothing
            End If
            If doc IsNot Nothing Then CleanUp(doc, rng)
            Call ScreenOn(wApp)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Reads a layout code of frmDocCreate such as "07-2SVPP2NR2WB": after the option number and the dash come groups
    ''' of a count and a kind, S slides, N note blocks and W writing blocks, each followed by where they go: B below, R
    ''' right or L left of each slide, or "VPP"/"HPP", on a page of their own, which is given as "V" or "H" (slides
    ''' stacked or side by side; notes and writing on the opposite page). A kind the code lacks gets 0 and "". An empty
    ''' code is option # 1's, frmDocCreate's default.
    ''' </summary>
    Private Sub ReadLayout(ByVal code As String, ByRef nSlides As Integer, ByRef slidesAt As String, ByRef nNotes As Integer, ByRef notesAt As String,
                           ByRef nWrite As Integer, ByRef writeAt As String)
        Dim p As Integer = 4, n As Integer, at As String
        If Len(code) < 5 Then code = "00-1SVPP1NB1WB"
        nSlides = 1
        slidesAt = "V"
        nNotes = 0
        notesAt = ""
        nWrite = 0
        writeAt = ""
        While p + 2 <= Len(code)
            n = CInt(Mid(code, p, 1))
            at = Mid(code, p + 2, 1)
            Select Case Mid(code, p + 1, 1)
                Case "S"
                    nSlides = n
                    slidesAt = at
                Case "N"
                    nNotes = n
                    notesAt = at
                Case "W"
                    nWrite = n
                    writeAt = at
            End Select
            p = p + 3
            If Mid(code, p, 2) = "PP" Then p = p + 2
        End While
    End Sub

    ''' <summary>
    ''' Writes the slides of one layout group on a new page (after a page break unless it is the first): the group's
    ''' topic headings, then each slide's picture, caption, presenter time and notes placed as its gPGLayout code says,
    ''' a note or writing block beside a slide as a cell of a two-column table row, a writing block as an empty bordered
    ''' box (a one-cell table), side-by-side slides as a table of two or three columns. Notes and writing blocks that go
    ''' on the opposite page follow on the next page. In landscape a one-slide layout puts them there too. Hide Notes
    ''' leaves the notes out, Hide Writing Space the writing blocks.
    ''' </summary>
    Private Sub AddPage(ByVal doc As Word.Document, ByVal grp As List(Of PowerPoint.Slide), ByVal nTag As String, ByVal newPage As Boolean)
        Dim nSlides As Integer, nNotes As Integer, nWrite As Integer, cols As Integer, rows As Integer, beside As Integer
        Dim slidesAt As String = "", notesAt As String = "", writeAt As String = ""
        Dim i As Integer, k As Integer, r As Integer, c As Integer, w As Single, h As Single
        Dim tbl As Word.Table, sld As PowerPoint.Slide
        Const LineH As Single = 15

        ReadLayout(grp(0).Tags("gPGLayout"), nSlides, slidesAt, nNotes, notesAt, nWrite, writeAt)
        If HideNotes Then notesAt = ""
        If HideCapture Then writeAt = ""
        If Landscape And nSlides = 1 Then
            If notesAt = "B" Then notesAt = "V"
            If writeAt = "B" Then writeAt = "V"
        End If
        ' One writing block for the page when the code gives fewer than one a slide.
        Dim pageWrite As Boolean = writeAt = "B" And nWrite < nSlides
        If notesAt = "L" Or notesAt = "R" Then beside = beside + 1
        If writeAt = "L" Or writeAt = "R" Then beside = beside + 1
        cols = 1
        If slidesAt = "H" Then cols = System.Math.Max(2, Int(System.Math.Sqrt(nSlides)))
        rows = (nSlides + cols - 1) \ cols

        ' The picture size leaves room on the page for the headings, the captions and what goes below the slides.
        With doc.PageSetup
            w = (.PageWidth - .LeftMargin - .RightMargin) / cols / (1 + beside) - 12
            h = .PageHeight - .TopMargin - .BottomMargin - 3 * LineH
        End With
        If pageWrite Then h = h - 7 * LineH
        h = h / rows - 2 * LineH
        If PresenterTime Then h = h - LineH
        If notesAt = "B" Then h = h - 4 * LineH
        If writeAt = "B" And Not pageWrite Then h = h - 5 * LineH

        If newPage Then EndOf(doc).InsertBreak(Word.WdBreakType.wdPageBreak)
        ' Topics start a group (SetBookmarkValues), so only its first slide carries them.
        If grp(0).Tags("Topic") <> "" Then AddPara(doc, grp(0).Tags("Topic"), "Heading 1", Nothing)
        If grp(0).Tags("Sub Topic") <> "" Then AddPara(doc, grp(0).Tags("Sub Topic"), "Heading 2", Nothing)

        If slidesAt = "H" Then
            ' A row of slides, then under it a row of their writing blocks when each slide has one: k table rows for
            ' each row of slides.
            If writeAt = "B" And Not pageWrite Then
                k = 2
            Else
                k = 1
            End If
            tbl = doc.Tables.Add(AddPara(doc, "", "Normal", Nothing), ((grp.Count + cols - 1) \ cols) * k, cols)
            tbl.AutoFitBehavior(Word.WdAutoFitBehavior.wdAutoFitWindow)
            For i = 0 To grp.Count - 1
                r = (i \ cols) * k + 1
                c = i Mod cols + 1
                AddSlideBlock(doc, grp(i), tbl.Cell(r, c), w, h, notesAt = "B", nTag)
                If k = 2 Then tbl.Cell(r + 1, c).Range.Text = StrDup(3, vbCr)
            Next
        Else
            For Each sld In grp
                If beside > 0 Then
                    tbl = doc.Tables.Add(AddPara(doc, "", "Normal", Nothing), 1, 1 + beside)
                    tbl.AutoFitBehavior(Word.WdAutoFitBehavior.wdAutoFitWindow)
                    ' The cells from left to right: what goes left, the slide, what goes right. A writing
                    ' block's cell stays empty.
                    c = 1
                    If notesAt = "L" Then AddNotes(doc, sld, nTag, tbl.Cell(1, c))
                    If notesAt = "L" Or writeAt = "L" Then c = c + 1
                    AddSlideBlock(doc, sld, tbl.Cell(1, c), w, h, notesAt = "B", nTag)
                    If notesAt = "R" Then AddNotes(doc, sld, nTag, tbl.Cell(1, c + 1))
                Else
                    AddSlideBlock(doc, sld, Nothing, w, h, notesAt = "B", nTag)
                End If
                If writeAt = "B" And Not pageWrite Then AddWritingBlock(doc, 4)
            Next
        End If
        If pageWrite Then AddWritingBlock(doc, 6)

        If notesAt = "V" Or writeAt = "V" Then
            EndOf(doc).InsertBreak(Word.WdBreakType.wdPageBreak)
            If notesAt = "V" Then
                For Each sld In grp
                    AddPara(doc, CaptionOf(sld), "Normal", Nothing)
                    AddNotes(doc, sld, nTag, Nothing)
                Next
            End If
            If writeAt = "V" Then AddWritingBlock(doc, 20)
        End If
    End Sub

    ''' <summary>"Slide 3 Title", the slide's caption.</summary>
    Private Function CaptionOf(ByVal sld As PowerPoint.Slide) As String
        CaptionOf = My.Resources.cMsg_Slide & " " & sld.SlideNumber
        If sld.Shapes.HasTitle Then CaptionOf = CaptionOf & " " & sld.Shapes.Title.TextFrame.TextRange.Text
    End Function

    ''' <summary>
    ''' Writes a slide at the end of the cell (or of the document when cel is Nothing): its picture (unless Hide Slide)
    ''' no larger than w x h points, bookmarked "Slide" and its number, its caption, its minutes (tag Minutes) when
    ''' Presenter Time is ticked, and its notes when they go below it.
    ''' </summary>
    Private Sub AddSlideBlock(ByVal doc As Word.Document, ByVal sld As PowerPoint.Slide, ByVal cel As Word.Cell, ByVal w As Single, ByVal h As Single,
                              ByVal notesBelow As Boolean, ByVal nTag As String)
        Dim rng As Word.Range = AddPara(doc, "", "Normal", cel)
        If Not HideSlide Then AddSlidePicture(doc, sld, rng, w, h)
        doc.Bookmarks.Add("Slide" & sld.SlideNumber, rng.Paragraphs.First.Range)
        AddPara(doc, CaptionOf(sld), "Caption", cel)
        If PresenterTime And sld.Tags("Minutes") <> "" Then AddPara(doc, My.Resources.Doc_PresenterTime & " " & sld.Tags("Minutes"), "Caption", cel)
        If notesBelow Then AddNotes(doc, sld, nTag, cel)
    End Sub

    ''' <summary>Puts the picture of the slide at rng, as large as fits in w x h points.</summary>
    Private Sub AddSlidePicture(ByVal doc As Word.Document, ByVal sld As PowerPoint.Slide, ByVal rng As Word.Range, ByVal w As Single, ByVal h As Single)
        Dim pic As Word.InlineShape
        CurrentFile = wrkDir & "Slide" & sld.SlideNumber & extFormatName
        sld.Export(CurrentFile, strFormat)
        pic = doc.InlineShapes.AddPicture(CurrentFile, False, True, rng)
        IO.File.Delete(CurrentFile)
        pic.LockAspectRatio = MsoTriState.msoTrue
        pic.Width = w
        If pic.Height > h Then pic.Height = h
    End Sub

    ''' <summary>Writes the slide's notes (only the audience's part when nTag names one) at the end of the cell or document.</summary>
    Private Sub AddNotes(ByVal doc As Word.Document, ByVal sld As PowerPoint.Slide, ByVal nTag As String, ByVal cel As Word.Cell)
        Dim rng As Word.Range = AddPara(doc, "", "Normal", cel)
        If nTag = "" Then
            rng.Text = sld.NotesPage.Shapes.Placeholders(2).TextFrame.TextRange.Text
        Else
            notesDoc.Content.Text = sld.NotesPage.Shapes.Placeholders(2).TextFrame.TextRange.Text
            PasteNotesSpecial(rng, sld, notesDoc.Content, "[" & nTag & "]", "[/" & nTag & "]")
        End If
    End Sub

    ''' <summary>A writing block: an empty bordered box (a one-cell table) of the given number of lines.</summary>
    Private Sub AddWritingBlock(ByVal doc As Word.Document, ByVal lines As Integer)
        Dim tbl As Word.Table = doc.Tables.Add(AddPara(doc, "", "Normal", Nothing), 1, 1)
        tbl.AutoFitBehavior(Word.WdAutoFitBehavior.wdAutoFitWindow)
        tbl.Cell(1, 1).Range.Text = StrDup(lines - 1, vbCr)
    End Sub

    ''' <summary>The end of the document: an empty range before its last paragraph mark.</summary>
    Private Function EndOf(ByVal doc As Word.Document) As Word.Range
        Return doc.Range(doc.Content.End - 1, doc.Content.End - 1)
    End Function

    ''' <summary>
    ''' Writes text as the last paragraph of the cell, or of the document when cel is Nothing (a new paragraph unless
    ''' the last is empty), in the style; returns its range.
    ''' </summary>
    Private Function AddPara(ByVal doc As Word.Document, ByVal text As String, ByVal style As String, ByVal cel As Word.Cell) As Word.Range
        Dim r As Word.Range
        If cel Is Nothing Then
            r = EndOf(doc)
        Else
            r = cel.Range
            r.MoveEnd(Word.WdUnits.wdCharacter, -1)
            r.Collapse(Word.WdCollapseDirection.wdCollapseEnd)
        End If
        If r.Start > r.Paragraphs.First.Range.Start Then
            r.InsertParagraphAfter()
            r.Collapse(Word.WdCollapseDirection.wdCollapseEnd)
        End If
        r.InsertAfter(text)
        r.Style = style
        Return r
    End Function

    ''' <summary>
    ''' The counterpart of ShowIcons: walks the main story graphic by graphic and hides those in icon styles.
    ''' </summary>
    Public Sub HideIcons()

        wApp.ScreenUpdating = False
        wApp.Selection.HomeKey(Unit:=Word.WdUnits.wdStory)

        With wApp.Selection.Find
            .ClearFormatting()
            .Text = "^g"
            .Replacement.Text = ""
            .Forward = True
            .Wrap = Word.WdFindWrap.wdFindStop
        End With
        While wApp.Selection.Find.Execute()
            Call FindandHide(wApp.Selection.Style.NameLocal)
            wApp.Selection.Collapse(Direction:=Word.WdCollapseDirection.wdCollapseEnd)
        End While

        Call wApp.Selection.HomeKey(Unit:=Word.WdUnits.wdStory)
        wApp.Browser.Target = Word.WdBrowseTarget.wdBrowsePage
        wApp.ScreenUpdating = True
        MessageBox.Show(My.Resources.Resources.cMsg_ActionSuccessful, ThisAddIn.ProductName,
                MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub
End Module
End Namespace
