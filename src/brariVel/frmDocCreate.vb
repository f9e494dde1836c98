' Reads document-generation settings stored as tags on slide 1 of the running PowerPoint
' presentation, or builds defaults from slide 1's title placeholders and the designer states of
' the controls, and lets the user edit them. Each setting is kept twice, as a slot in InstArray
' and as a row of ListBox1 at the same index, and every control handler rewrites both together.
' The initialLoad flag keeps those handlers inert while Load adds the rows. Continue writes the
' slots back to slide tags, copies the choices into wrdDocs fields, and tags every slide with a
' gPGLayout code, the default first and then any selective overrides. It then saves the
' presentation and calls wrdDocs.PPTDoc_New.
Imports Microsoft.Office.Interop
Imports Microsoft.Win32
Imports System.Windows.Forms

Namespace brariVel
Public Class frmDocCreate

    ''' <summary>
    ''' Shared loop counter, used by the loops in Load and Continue that walk the selective entries.
    ''' </summary>
    Private i As Integer
    Private x As Integer
    ''' <summary>
    ''' Number of selective layout entries. Load reads it from the selledorDocTotalSelCtrls tag, Add
    ''' raises it, Remove lowers it, and Continue saves it and reads slots 15 to 14 + sCntr.
    ''' </summary>
    Private sCntr As Integer
    ''' <summary>
    ''' Zero-based ListBox2 index of the chosen layout option, or -1 when none is in use. Most
    ''' handlers set it back to -1 when they finish.
    ''' </summary>
    Private selectedIndex As Integer
    ''' <summary>
    ''' Both COM references are taken once in Load from the running PowerPoint instance, and every
    ''' later handler works on that same presentation.
    ''' </summary>
    Private pApp As PowerPoint.Application
    Private ppt As PowerPoint.Presentation
    ''' <summary>
    ''' True while Load fills the controls. The TextChanged and CheckedChanged handlers that test it
    ''' exit at once, so they cannot write ListBox1.Items(n) before that row exists.
    ''' </summary>
    Private initialLoad As Boolean
    ''' <summary>
    ''' Set to True after the markers dialog closes.
    ''' </summary>
    Private TopicsVerified As Boolean
    ''' <summary>
    ''' Slots 0 to 14 hold one setting each, in the order of the selledorDoc tags. Slot 15 and above
    ''' hold the selective layout entries.
    ''' </summary>
    Private InstArray(999) As String
    ''' <summary>
    ''' Both arrays have 18 entries, indexes 0 to 17, one for each ListBox2 row.
    ''' </summary>
    Private layoutCodes(17), layoutCaptions(17) As String

    ''' <summary>
    ''' Takes the running PowerPoint presentation, fills the layout tables and ListBox2, and then
    ''' follows one of two branches. The saved-settings branch reads the selledor tags. The defaults
    ''' branch reads the title and subtitle and the current control states. Both branches add
    ''' ListBox1 rows in slot order 0 to 14, so that the handlers' fixed row numbers match. Any
    ''' exception is shown in a message box.
    ''' </summary>
    Private Sub frmDocCreate_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim strTest As String
        Dim shp As PowerPoint.Shape
        Dim defaultLayout As Integer

        Try
            initialLoad = True
            MsgText.Text = Nothing
            MsgText.ForeColor = Color.Blue

            ' Marshal.GetActiveObject raises an exception when no PowerPoint instance is
            ' registered as running. The Catch below reports it, and the form stays empty.
            pApp = System.Runtime.InteropServices.Marshal.GetActiveObject("PowerPoint.Application")
            ppt = pApp.ActivePresentation

            ' Fill description list box  
            FillDescList()
            ' These fill calls must run before the branches below. The defaults branch reads
            ' layoutCodes(0), and both branches set ListBox2.SelectedIndex, which needs the 18
            ' rows to be in place.
            FillListboxOptions()
            FillOptionDesc()
            ' Setting ListBox2.SelectedIndex below fires its handler, which overwrites
            ' selectedIndex, so the value is reset again once loading ends.
            selectedIndex = -1

            ' Look at first slide to see if previous settings have been created 
            strTest = ppt.Slides(1).Tags("selledorSettingsExist")
            ' Only the exact text "True", which Continue writes, selects the saved branch. Any
            ' other value falls through to the defaults.
            If strTest = "True" Then
                ' Yes - Get the Settings and fill the interface 
                InstArray(0) = ppt.Slides(1).Tags("Title")
                InstArray(1) = ppt.Slides(1).Tags("SubTitle")
                InstArray(2) = ppt.Slides(1).Tags("selledorDocCover")
                InstArray(3) = ppt.Slides(1).Tags("selledorDocLayout")
                InstArray(4) = ppt.Slides(1).Tags("selledorDocTopics")
                InstArray(5) = ppt.Slides(1).Tags("selledorDocDefault")
                InstArray(6) = ppt.Slides(1).Tags("selledorDocHideSlides")
                InstArray(7) = ppt.Slides(1).Tags("selledorDocHideNotes")
                InstArray(8) = ppt.Slides(1).Tags("selledorDocHideWrite")
                InstArray(9) = ppt.Slides(1).Tags("selledorDocPPI")
                InstArray(10) = ppt.Slides(1).Tags("selledorDocFormat")
                InstArray(11) = ppt.Slides(1).Tags("selledorDocPresenterOnly")
                InstArray(12) = ppt.Slides(1).Tags("selledorDocParticipantOnly")
                InstArray(13) = ppt.Slides(1).Tags("selledorDocPresenterTime")
                InstArray(14) = ppt.Slides(1).Tags("selledorDocProducerOnly")

                TextBox_Doc_Title.Text = InstArray(0)
                ListBox1.Items.Add(My.Resources.Doc_CP_Title & " " & TextBox_Doc_Title.Text)
                TextBox_Doc_Subtitle.Text = InstArray(1)
                ListBox1.Items.Add(My.Resources.Doc_CP_SubTitle & " " & TextBox_Doc_Subtitle.Text)
                ' Yes/no settings are stored as the cMsg_Yes and cMsg_No resource text, so the
                ' comparison uses the same resource that the handlers and Continue write.
                If InstArray(2) = My.Resources.cMsg_Yes Then
                    ChkBoxCoverPage.Checked = True
                Else
                    ChkBoxCoverPage.Checked = False
                End If
                ListBox1.Items.Add(My.Resources.Doc_CP_Slide & " " & InstArray(2))
                ' An empty orientation is treated as "2" (portrait). Only "2" and "3" check a
                ' button here.
                If InstArray(3) = "" Then InstArray(3) = "2"
                If InstArray(3) = "2" Then
                    Button_Orientation_Portrait.Checked = True
                    ListBox1.Items.Add(My.Resources.Doc_Orientation & " " & My.Resources.cMsg_Orientation_Portrait)
                ElseIf InstArray(3) = "3" Then
                    Button_Orientation_Landscape.Checked = True
                    ListBox1.Items.Add(My.Resources.Doc_Orientation & " " & My.Resources.cMsg_Orientation_Landscape)
                End If
                ' Organization is always shown as the Selledor option, whatever text slot 4 holds.
                Button_Org_Selledor.Checked = True
                ListBox1.Items.Add(My.Resources.Doc_Organization & " " & Button_Org_Selledor.Text)

                ' Get the default layout
                If Not IsNumeric(Strings.Left(InstArray(5), 2)) Then
                    defaultLayout = 1
                Else
                    defaultLayout = Strings.Left(InstArray(5), 2) + 1
                End If
                TextBox_DefaultLayout.Text = defaultLayout.ToString
                ' This fires ListBox2_SelectedIndexChanged, which loads the preview picture and
                ' caption. That handler writes the number into the default or the selective box,
                ' depending on which layout mode button is checked at the time.
                ListBox2.SelectedIndex = defaultLayout - 1
                ListBox1.Items.Add(My.Resources.Doc_LayoutDefault & " # " & defaultLayout.ToString)
                If InstArray(6) = My.Resources.cMsg_Yes Then
                    ChkBoxHideSlide.Checked = True
                Else
                    ChkBoxHideSlide.Checked = False
                End If
                ListBox1.Items.Add(My.Resources.Doc_Hide_Slide & " " & InstArray(6))
                If InstArray(7) = My.Resources.cMsg_Yes Then
                    ChkBoxHideNotes.Checked = True
                Else
                    ChkBoxHideNotes.Checked = False
                End If
                ListBox1.Items.Add(My.Resources.Doc_Hide_Note & " " & InstArray(7))
                If InstArray(8) = My.Resources.cMsg_Yes Then
                    ChkBoxHideCapture.Checked = True
                Else
                    ChkBoxHideCapture.Checked = False
                End If
                ListBox1.Items.Add(My.Resources.Doc_Hide_Capture & " " & InstArray(8))
                ' Slot 9 holds a radio button's Text, so it is matched by the number the text
                ' contains. 300 is tested first, and text containing none of 300, 150 or 220
                ' selects Button96.
                If InstArray(9).Contains("300") Then
                    Button300.Checked = True
                ElseIf InstArray(9).Contains("150") Then
                    Button150.Checked = True
                ElseIf InstArray(9).Contains("220") Then
                    Button220.Checked = True
                Else
                    Button96.Checked = True
                End If
                ListBox1.Items.Add(My.Resources.Doc_Quality & " " & InstArray(9))
                ' Slot 10 holds the format button's Text. Only exact "TIF" or "PNG" select those
                ' buttons, and anything else selects JPG.
                If InstArray(10) = "TIF" Then
                    ButtonTIF.Checked = True
                ElseIf InstArray(10) = "PNG" Then
                    ButtonPNG.Checked = True
                Else
                    ButtonJPG.Checked = True
                End If
                ListBox1.Items.Add(My.Resources.Doc_Format & " " & InstArray(10))
                ' The same rule applies to slots 11 to 14. Empty text or cMsg_No means unchecked
                ' and is stored as cMsg_No. Any other text counts as checked and is rewritten to
                ' cMsg_Yes, so the list row always shows one of the two resource values.
                If InstArray(11) = My.Resources.cMsg_No Or InstArray(11) = "" Then
                    ChkBoxPresenter.Checked = False
                    InstArray(11) = My.Resources.cMsg_No
                Else
                    ChkBoxPresenter.Checked = True
                    InstArray(11) = My.Resources.cMsg_Yes
                End If
                ListBox1.Items.Add(My.Resources.Doc_PresenterOnly & " " & InstArray(11))
                If InstArray(12) = My.Resources.cMsg_No Or InstArray(12) = "" Then
                    ChkBoxParticipant.Checked = False
                    InstArray(12) = My.Resources.cMsg_No
                Else
                    ChkBoxParticipant.Checked = True
                    InstArray(12) = My.Resources.cMsg_Yes
                End If

                ListBox1.Items.Add(My.Resources.Doc_ParticipantOnly & " " & InstArray(12))
                If InstArray(13) = My.Resources.cMsg_No Or InstArray(13) = "" Then
                    ChkBoxTime.Checked = False
                    InstArray(13) = My.Resources.cMsg_No
                Else
                    ChkBoxTime.Checked = True
                    InstArray(13) = My.Resources.cMsg_Yes
                End If

                ListBox1.Items.Add(My.Resources.Doc_PresenterTime & " " & InstArray(13))
                If InstArray(14) = My.Resources.cMsg_No Or InstArray(14) = "" Then
                    ChkBoxProducer.Checked = False
                    InstArray(14) = My.Resources.cMsg_No
                Else
                    ChkBoxProducer.Checked = True
                    InstArray(14) = My.Resources.cMsg_Yes
                End If
                ListBox1.Items.Add(My.Resources.Doc_ProducerOnly & " " & InstArray(14))


                ' Time to fix the slide tag not found error 
                If ppt.Slides(1).Tags("selledorDocTotalSelCtrls") = Nothing Then
                    sCntr = 0
                Else
                    ' The tag text is converted implicitly to Integer. Non-numeric text raises an
                    ' error, which the Catch below reports.
                    sCntr = ppt.Slides(1).Tags("selledorDocTotalSelCtrls")
                End If

                ' Update Selected Layout text displays 
                If sCntr > 0 Then
                    ' The fifteen fixed rows are already added, so entry i becomes row 14 + i,
                    ' which is the same index as its InstArray slot. The row shows the stored
                    ' text, which ends with the layout code rather than "# n".
                    For i = 1 To sCntr
                        InstArray(14 + i) = ppt.Slides(1).Tags("selledorDocSelCtrl" & i.ToString)
                        ListBox1.Items.Add(InstArray(14 + i))
                    Next
                End If
            Else
                ' No previous settings saved - fill the interface with default values 
                If ppt.Slides(1).Tags("Title") <> "" Then
                    TextBox_Doc_Title.Text = ppt.Slides(1).Tags("Title")
                    InstArray(0) = TextBox_Doc_Title.Text
                    If ppt.Slides(1).Tags("SubTitle") <> "" Then
                        TextBox_Doc_Subtitle.Text = ppt.Slides(1).Tags("SubTitle")
                        InstArray(1) = TextBox_Doc_Subtitle.Text
                    End If
                Else
                    ' Uses the PowerPoint placeholder types 1, 3 and 5 (title, centre title,
                    ' vertical title) and 4 (subtitle). When several shapes match, the last one
                    ' read wins.
                    For Each shp In ppt.Slides(1).Shapes
                        If shp.Type = Microsoft.Office.Core.MsoShapeType.msoPlaceholder Then
                            Select Case shp.PlaceholderFormat.Type
                                Case 1, 3, 5
                                    If shp.HasTextFrame = True Then
                                        If shp.TextFrame.HasText = True Then
                                            TextBox_Doc_Title.Text = shp.TextFrame.TextRange.Text
                                            InstArray(0) = TextBox_Doc_Title.Text
                                        End If
                                    End If
                                Case 4
                                    If shp.HasTextFrame = True Then
                                        If shp.TextFrame.HasText = True Then
                                            TextBox_Doc_Subtitle.Text = shp.TextFrame.TextRange.Text
                                            InstArray(1) = TextBox_Doc_Subtitle.Text
                                        Else
                                            ' A subtitle placeholder without text stores whatever
                                            ' the subtitle box already shows.
                                            InstArray(1) = TextBox_Doc_Subtitle.Text
                                        End If
                                    End If
                            End Select
                        End If
                    Next
                End If
                ' Rows 0 and 1 are the title and subtitle, as in the saved-settings branch.
                ListBox1.Items.Add(My.Resources.Doc_CP_Title & " " & InstArray(0))
                ListBox1.Items.Add(My.Resources.Doc_CP_SubTitle & " " & InstArray(1))

                ' From here on, each default comes from the designer state of its control.
                If ChkBoxCoverPage.Checked = False Then
                    InstArray(2) = My.Resources.cMsg_No
                Else
                    InstArray(2) = My.Resources.cMsg_Yes
                End If
                ListBox1.Items.Add(My.Resources.Doc_CP_Slide & " " & InstArray(2))
                If Button_Orientation_Portrait.Checked = True Then
                    InstArray(3) = "2"
                    ListBox1.Items.Add(My.Resources.Doc_Orientation & " " & My.Resources.cMsg_Orientation_Portrait)
                ElseIf Button_Orientation_Landscape.Checked = True Then
                    InstArray(3) = "3"
                    ListBox1.Items.Add(My.Resources.Doc_Orientation & " " & My.Resources.cMsg_Orientation_Landscape)
                Else
                    ' "4" is stored only when neither orientation button is checked. Continue sets
                    ' the template only for the portrait and landscape buttons.
                    InstArray(3) = "4"
                    ListBox1.Items.Add(My.Resources.Doc_Orientation & " " & My.Resources.cMsg_Orientation_LandscapeA4)
                End If

                ' Scans the slides for a Topic, Sub Topic or Skip tag and jumps out at the first
                ' slide that has one. Whether or not one is found, control reaches the label, slot
                ' 4 becomes 1 and the row shows the Selledor option.
                For i = 1 To ppt.Slides.Count
                    If ppt.Slides(i).Tags("Topic") <> "" Then
                        Button_Org_Selledor.Checked = True
                        GoTo selledor
                    End If
                    If ppt.Slides(i).Tags("Sub Topic") <> "" Then
                        Button_Org_Selledor.Checked = True
                        GoTo selledor
                    End If
                    If ppt.Slides(i).Tags("Skip") <> "" Then
                        Button_Org_Selledor.Checked = True
                        GoTo selledor
                    End If
                Next
selledor:
                ' The Integer 1 is stored in the String array as "1", the same value the
                ' Organization handler writes.
                InstArray(4) = 1
                ListBox1.Items.Add(My.Resources.Doc_Organization & " " & Button_Org_Selledor.Text)
                ' Button_Lay_Default's handler has no initialLoad guard, so it runs now. It
                ' enables the default controls, may select a ListBox2 row from the default box,
                ' and leaves selectedIndex at -1.
                Button_Lay_Default.Checked = True
                ' layoutCodes(0) is the code for option "# 1", which matches ListBox2 row 0.
                InstArray(5) = layoutCodes(0)
                ListBox2.SelectedIndex = 0
                ListBox1.Items.Add(My.Resources.Doc_LayoutDefault & " # 1")
                InstArray(6) = My.Resources.cMsg_No
                ListBox1.Items.Add(My.Resources.Doc_Hide_Slide & " " & InstArray(6))
                InstArray(7) = My.Resources.cMsg_No
                ListBox1.Items.Add(My.Resources.Doc_Hide_Note & " " & InstArray(7))
                InstArray(8) = My.Resources.cMsg_No
                ListBox1.Items.Add(My.Resources.Doc_Hide_Capture & " " & InstArray(8))
                ' Quality and format are taken from the button text that the designer left
                ' checked. Button300 and ButtonTIF are the fallbacks.
                If Button96.Checked = True Then
                    InstArray(9) = Button96.Text
                ElseIf Button150.Checked = True Then
                    InstArray(9) = Button150.Text
                ElseIf Button220.Checked = True Then
                    InstArray(9) = Button220.Text
                Else
                    InstArray(9) = Button300.Text
                End If
                ListBox1.Items.Add(My.Resources.Doc_Quality & " " & InstArray(9))
                If ButtonJPG.Checked = True Then
                    InstArray(10) = ButtonJPG.Text
                ElseIf ButtonPNG.Checked = True Then
                    InstArray(10) = ButtonPNG.Text
                Else
                    InstArray(10) = ButtonTIF.Text
                End If
                ListBox1.Items.Add(My.Resources.Doc_Format & " " & InstArray(10))
                InstArray(11) = My.Resources.cMsg_No
                ListBox1.Items.Add(My.Resources.Doc_PresenterOnly & " " & InstArray(11))
                InstArray(12) = My.Resources.cMsg_No
                ListBox1.Items.Add(My.Resources.Doc_ParticipantOnly & " " & InstArray(12))
                InstArray(13) = My.Resources.cMsg_No
                ListBox1.Items.Add(My.Resources.Doc_PresenterTime & " " & InstArray(13))
                InstArray(14) = My.Resources.cMsg_No
                ListBox1.Items.Add(My.Resources.Doc_ProducerOnly & " " & InstArray(14))
            End If

            ' Cleared only after all rows exist. If an exception skips this line, the guarded
            ' handlers stay inert for the life of the form.
            initialLoad = False
            selectedIndex = -1

        Catch ex As Exception
            ' Clears the VB Err object, then shows the method name and the exception text.
            Err.Clear()
            MessageBox.Show("frmDocCreate_Load" & vbCr & ex.Message, My.Resources.cMsg_ActionFailed, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' layoutCodes(n) is the layout code for option "# n+1". Its first two characters repeat n, and Load
    ''' reads them back.
    ''' </summary>
    Private Sub FillDescList()
        layoutCodes(0) = "00-1SVPP1NB1WB"
        layoutCodes(1) = "01-1SVPP1NB"
        layoutCodes(2) = "02-1SVPP1WB"
        layoutCodes(3) = "03-2SVPP"
        layoutCodes(4) = "04-2SVPP2NVPP"
        layoutCodes(5) = "05-2SVPP2WVPP"
        layoutCodes(6) = "06-2SHPP2NB2WB"
        layoutCodes(7) = "07-2SVPP2NR2WB"
        layoutCodes(8) = "08-2SVPP2NB2WR"
        layoutCodes(9) = "09-2SVPP2NL2WB"
        layoutCodes(10) = "10-2SVPP2NB2WL"
        layoutCodes(11) = "11-3SVPP3NR1WB"
        layoutCodes(12) = "12-3SVPP3NL1WB"
        layoutCodes(13) = "13-4SHPP1WB"
        layoutCodes(14) = "14-4SHPP4NB"
        layoutCodes(15) = "15-4SHPP4WB"
        layoutCodes(16) = "16-6SHPP1WB"
        layoutCodes(17) = "17-9SHPP1WB"
    End Sub
    ''' <summary>
    ''' Row n shows "# n+1" and goes with layoutCodes(n), layoutCaptions(n) and the resource "Option" plus the
    ''' two-digit n+1.
    ''' </summary>
    Private Sub FillListboxOptions()
        ' Adds rows "# 1" to "# 18". The loop declares its own x, so the x field is not touched.
        For x As Integer = 0 To 17
            ListBox2.Items.Add("# " & x + 1)
        Next
    End Sub
    ''' <summary>
    ''' layoutCaptions(n) is the caption shown under the preview for option "# n+1".
    ''' </summary>
    Private Sub FillOptionDesc()
        layoutCaptions(0) = "One slide, note and writing block per page. If landscape, note and writing block on opposite page."
        layoutCaptions(1) = "One slide and note block per page. If landscape, note block on opposite page."
        layoutCaptions(2) = "One slide and writing block per page. If landscape, writing block on opposite page."
        layoutCaptions(3) = "Two slides per page. Portrait orientation only."
        layoutCaptions(4) = "Two slides per page, note blocks on opposite page. Portrait orientation only."
        layoutCaptions(5) = "Two slides per page, single writing block on opposite page. Portrait orientation only."
        layoutCaptions(6) = "Two slide, note and writing blocks per page"
        layoutCaptions(7) = "Two slide, note and writing blocks per page"
        layoutCaptions(8) = "Two slide, note and writing blocks per page"
        layoutCaptions(9) = "Two slide, note and writing blocks per page"
        layoutCaptions(10) = "Two slide, note and writing blocks per page"
        layoutCaptions(11) = "Three slide and note blocks with one writing block per page"
        layoutCaptions(12) = "Three slide and note blocks with one writing block per page"
        layoutCaptions(13) = "Four slide blocks and one writing block per page"
        layoutCaptions(14) = "Four slide and note blocks per page"
        layoutCaptions(15) = "Four slide and writing blocks per page"
        layoutCaptions(16) = "Six slide blocks, one writing block per page"
        layoutCaptions(17) = "Nine slide blocks, one writing block per page"
    End Sub

    ''' <summary>
    ''' Shows the preview picture and caption for the chosen option and copies its number into the
    ''' default or selective box, whichever mode is checked. In landscape it rejects options 4 to 6.
    ''' No initialLoad guard applies, so Load's SelectedIndex assignments also run it.
    ''' </summary>
    Private Sub ListBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox2.SelectedIndexChanged
        Dim strPic As String
        MsgText.Text = "For Help Click the Question Mark Icons on this Form"
        MsgText.ForeColor = Color.Blue
        ' SelectedIndex can be -1 while the list has no selection. The layoutCaptions lookup and the picture
        ' lookup are then skipped instead of raising an error.
        On Error Resume Next
        If Button_Lay_Default.Checked = True Then
            selectedIndex = ListBox2.SelectedIndex
            TextBox_DefaultLayout.Text = selectedIndex + 1
            ' The picture name is the one-based number padded to two digits. Index 6 gives 7, then
            ' "07", so the resource "Option07" is loaded.
            strPic = Format(selectedIndex + 1, "00")
        Else
            selectedIndex = ListBox2.SelectedIndex
            TextBox_SelectiveLayout.Text = selectedIndex + 1
            strPic = Format(selectedIndex + 1, "00")
        End If
        ' ResourceManager.GetObject returns Nothing for an unknown name, which clears the picture.
        PictureBox3.Image = My.Resources.ResourceManager.GetObject("Option" & strPic)
        Label3.Text = layoutCaptions(selectedIndex)

        ' Only landscape is checked. In portrait, every option is accepted.
        If Button_Orientation_Landscape.Checked = True Then
            ' Indexes 3 to 5 are options "# 4" to "# 6", which layoutCaptions marks as portrait only. The box
            ' is cleared, so a following Set click reports a missing layout.
            Select Case ListBox2.SelectedIndex
                Case 3 To 5
                    MsgText.Text = "This layout is only available in portrait orientation."
                    MsgText.ForeColor = Color.Red
                    Beep()
                    If Button_Lay_Default.Checked Then
                        TextBox_DefaultLayout.Text = ""
                    Else
                        TextBox_SelectiveLayout.Text = ""
                    End If
                    Exit Sub
            End Select
        End If
        Me.Refresh()
    End Sub
    Private Sub TextBox_Doc_Title_TextChanged(sender As Object, e As EventArgs) Handles TextBox_Doc_Title.TextChanged
        ' Load sets this box while it fills, and the guard keeps that from writing row 0 before it
        ' is added. Afterwards every edit updates slot 0 and row 0 at once.
        If initialLoad = True Then Exit Sub
        On Error Resume Next
        InstArray(0) = TextBox_Doc_Title.Text
        ListBox1.Items(0) = My.Resources.Doc_CP_Title & " " & InstArray(0)
    End Sub
    Private Sub TextBox_Doc_Subtitle_TextChanged(sender As Object, e As EventArgs) Handles TextBox_Doc_Subtitle.TextChanged
        If initialLoad = True Then Exit Sub
        On Error Resume Next
        InstArray(1) = TextBox_Doc_Subtitle.Text
        ListBox1.Items(1) = My.Resources.Doc_CP_SubTitle & " " & InstArray(1)
    End Sub
    ''' <summary>
    ''' Cover page is slot and row 2.
    ''' </summary>
    Private Sub ChkBoxCoverPage_CheckedChanged(sender As Object, e As EventArgs) Handles ChkBoxCoverPage.CheckedChanged
        If initialLoad = True Then Exit Sub
        If ChkBoxCoverPage.Checked = True Then
            InstArray(2) = My.Resources.cMsg_Yes
        Else
            InstArray(2) = My.Resources.cMsg_No
        End If
        On Error Resume Next
        ListBox1.Items(2) = My.Resources.Doc_CP_Slide & " " & InstArray(2)
    End Sub

    ''' <summary>
    ''' Radio buttons fire CheckedChanged both on the button that turns on and on the one that turns
    ''' off. Only the checked side writes, so slot 3 gets "2" once.
    ''' </summary>
    Private Sub Button_Orientation_Portrait_CheckedChanged(sender As Object, e As EventArgs) Handles Button_Orientation_Portrait.CheckedChanged
        If initialLoad = True Then Exit Sub
        On Error Resume Next
        If Button_Orientation_Portrait.Checked = True Then
            InstArray(3) = "2"
            ListBox1.Items(3) = My.Resources.Doc_Orientation & " " & My.Resources.cMsg_Orientation_Portrait
        End If
    End Sub

    Private Sub Button_Orientation_Landscape_CheckedChanged(sender As Object, e As EventArgs) Handles Button_Orientation_Landscape.CheckedChanged
        If initialLoad = True Then Exit Sub
        On Error Resume Next
        If Button_Orientation_Landscape.Checked = True Then
            InstArray(3) = "3"
            ListBox1.Items(3) = My.Resources.Doc_Orientation & " " & My.Resources.cMsg_Orientation_Landscape
        End If
    End Sub
    ''' <summary>
    ''' The Organization row is 4, and slot 4 is always "1".
    ''' </summary>
    Private Sub Button_Org_Selledor_CheckedChanged(sender As Object, e As EventArgs) Handles Button_Org_Selledor.CheckedChanged
        If initialLoad = True Then Exit Sub
        On Error Resume Next
        If Button_Org_Selledor.Checked = True Then
            InstArray(4) = "1"
            ListBox1.Items(4) = My.Resources.Doc_Organization & " " & Button_Org_Selledor.Text
        End If
    End Sub

    ''' <summary>
    ''' Switches the form to default-layout mode by enabling the default box and its button and
    ''' disabling the selective controls. If the default box holds 1 to 18, the matching ListBox2
    ''' row is selected. For "7" that is row 6, and the ListBox2 handler then shows option 7's
    ''' preview and rewrites the box as 7.
    ''' </summary>
    Private Sub Button_Lay_Default_CheckedChanged(sender As Object, e As EventArgs) Handles Button_Lay_Default.CheckedChanged
        MsgText.Text = Nothing
        MsgText.ForeColor = Color.Blue
        If Button_Lay_Default.Checked = True Then
            Button_Change_Default.Enabled = True
            TextBox_DefaultLayout.Enabled = True
            Button_Add_Selective.Enabled = False
            TextBox_Selective_Slides.Enabled = False
            TextBox_SelectiveLayout.Enabled = False
            ' AndAlso keeps the numeric comparisons, which convert the text, from running on
            ' non-numeric text.
            If IsNumeric(TextBox_DefaultLayout.Text) AndAlso (TextBox_DefaultLayout.Text >= 1 And TextBox_DefaultLayout.Text <= 18) Then
                selectedIndex = CInt(TextBox_DefaultLayout.Text)
                selectedIndex = selectedIndex - 1
                ListBox2.SelectedIndex = selectedIndex
            End If
        End If
        selectedIndex = -1
    End Sub

    ''' <summary>
    ''' Mirror of the default-mode handler. It enables the selective slide and layout boxes and the
    ''' Add button, and reselects ListBox2 from the selective box when that box holds 1 to 18.
    ''' </summary>
    Private Sub Button_Lay_Selective_CheckedChanged(sender As Object, e As EventArgs) Handles Button_Lay_Selective.CheckedChanged
        MsgText.Text = Nothing
        MsgText.ForeColor = Color.Blue
        If Button_Lay_Selective.Checked = True Then
            Button_Change_Default.Enabled = False
            TextBox_DefaultLayout.Enabled = False
            Button_Add_Selective.Enabled = True
            TextBox_Selective_Slides.Enabled = True
            TextBox_SelectiveLayout.Enabled = True
            If IsNumeric(TextBox_SelectiveLayout.Text) AndAlso (TextBox_SelectiveLayout.Text >= 1 And TextBox_SelectiveLayout.Text <= 18) Then
                selectedIndex = CInt(TextBox_SelectiveLayout.Text)
                selectedIndex = selectedIndex - 1
                ListBox2.SelectedIndex = selectedIndex
            End If
        End If
        selectedIndex = -1
    End Sub

    ''' <summary>
    ''' Presenter time is slot and row 13.
    ''' </summary>
    Private Sub ChkBoxTime_CheckedChanged(sender As Object, e As EventArgs) Handles ChkBoxTime.CheckedChanged
        If initialLoad = True Then Exit Sub
        On Error Resume Next
        If ChkBoxTime.Checked = True Then
            InstArray(13) = My.Resources.cMsg_Yes
        Else
            InstArray(13) = My.Resources.cMsg_No
        End If
        ListBox1.Items(13) = My.Resources.Doc_PresenterTime & " " & InstArray(13)
    End Sub

    ''' <summary>
    ''' Presenter, participant and producer only-notes (slots 11, 12 and 14) exclude each other.
    ''' Checking one unchecks the other two, and each of those fires its own handler, which writes
    ''' cMsg_No to its slot and row. CheckedChanged fires only for a box whose state actually
    ''' changes.
    ''' </summary>
    Private Sub ChkBoxPresenter_CheckedChanged(sender As Object, e As EventArgs) Handles ChkBoxPresenter.CheckedChanged
        If initialLoad = True Then Exit Sub
        On Error Resume Next
        If ChkBoxPresenter.Checked = True Then
            InstArray(11) = My.Resources.cMsg_Yes
            ChkBoxParticipant.Checked = False
            ChkBoxProducer.Checked = False
        Else
            InstArray(11) = My.Resources.cMsg_No
        End If
        ListBox1.Items(11) = My.Resources.Doc_PresenterOnly & " " & InstArray(11)
    End Sub

    Private Sub ChkBoxParticipant_CheckedChanged(sender As Object, e As EventArgs) Handles ChkBoxParticipant.CheckedChanged
        If initialLoad = True Then Exit Sub
        On Error Resume Next
        If ChkBoxParticipant.Checked = True Then
            InstArray(12) = My.Resources.cMsg_Yes
            ChkBoxPresenter.Checked = False
            ChkBoxProducer.Checked = False
        Else
            InstArray(12) = My.Resources.cMsg_No
        End If
        ListBox1.Items(12) = My.Resources.Doc_ParticipantOnly & " " & InstArray(12)
    End Sub
    Private Sub ChkBoxProducer_CheckedChanged(sender As Object, e As EventArgs) Handles ChkBoxProducer.CheckedChanged
        If initialLoad = True Then Exit Sub
        On Error Resume Next
        If ChkBoxProducer.Checked = True Then
            InstArray(14) = My.Resources.cMsg_Yes
            ChkBoxPresenter.Checked = False
            ChkBoxParticipant.Checked = False
        Else
            InstArray(14) = My.Resources.cMsg_No
        End If
        ListBox1.Items(14) = My.Resources.Doc_ProducerOnly & " " & InstArray(14)
    End Sub
    ''' <summary>
    ''' Slots and rows 6, 7 and 8 hold the hide-slide, hide-notes and hide-capture flags, each
    ''' cMsg_Yes or cMsg_No.
    ''' </summary>
    Private Sub ChkBoxHideSlide_CheckedChanged(sender As Object, e As EventArgs) Handles ChkBoxHideSlide.CheckedChanged
        If initialLoad = True Then Exit Sub
        On Error Resume Next
        If ChkBoxHideSlide.Checked = True Then
            InstArray(6) = My.Resources.cMsg_Yes
        Else
            InstArray(6) = My.Resources.cMsg_No
        End If
        ListBox1.Items(6) = My.Resources.Doc_Hide_Slide & " " & InstArray(6)
    End Sub

    Private Sub ChkBoxHideNotes_CheckedChanged(sender As Object, e As EventArgs) Handles ChkBoxHideNotes.CheckedChanged
        If initialLoad = True Then Exit Sub
        On Error Resume Next
        If ChkBoxHideNotes.Checked = True Then
            InstArray(7) = My.Resources.cMsg_Yes
        Else
            InstArray(7) = My.Resources.cMsg_No
        End If
        ListBox1.Items(7) = My.Resources.Doc_Hide_Note & " " & InstArray(7)
    End Sub

    Private Sub ChkBoxHideCapture_CheckedChanged(sender As Object, e As EventArgs) Handles ChkBoxHideCapture.CheckedChanged
        If initialLoad = True Then Exit Sub
        On Error Resume Next
        If ChkBoxHideCapture.Checked = True Then
            InstArray(8) = My.Resources.cMsg_Yes
        Else
            InstArray(8) = My.Resources.cMsg_No
        End If
        ListBox1.Items(8) = My.Resources.Doc_Hide_Capture & " " & InstArray(8)
    End Sub

    ''' <summary>
    ''' Validates the default box and, when the value is valid, stores the matching layout code in
    ''' slot 5 and updates row 5.
    ''' </summary>
    Private Sub Button_Change_Default_Click(sender As Object, e As EventArgs) Handles Button_Change_Default.Click
        MsgText.Text = Nothing
        MsgText.ForeColor = Color.Blue

        ' Removing "#" lets an entry such as "# 7" pass as " 7". IsNumeric accepts the leading
        ' space, and CInt gives 7.
        TextBox_DefaultLayout.Text = TextBox_DefaultLayout.Text.Replace("#", "")
        If TextBox_DefaultLayout.Text = Nothing Then
            Beep()
            MsgText.Text = My.Resources.Doc_LayoutMissing
            MsgText.ForeColor = Color.Red
            Exit Sub
        Else
            If IsNumeric(TextBox_DefaultLayout.Text) Then
                ' IsNumeric has already passed, so these comparisons convert the text to a number.
                ' The range 1 to 18 matches the 18 entries of layoutCodes. The designer limits the box to
                ' two characters.
                If TextBox_DefaultLayout.Text < 1 Or TextBox_DefaultLayout.Text > 18 Then
                    Beep()
                    MsgText.Text = My.Resources.Doc_LayoutMissing
                    MsgText.ForeColor = Color.Red
                    TextBox_DefaultLayout.Text = Nothing
                    Exit Sub
                End If
            Else
                Beep()
                MsgText.Text = My.Resources.Doc_LayoutMissing
                MsgText.ForeColor = Color.Red
                TextBox_DefaultLayout.Text = Nothing
                Exit Sub
            End If
        End If

        ' For example, "7" gives index 6. InstArray(5) then becomes layoutCodes(6), and row 5 shows "# 7".
        selectedIndex = CInt(TextBox_DefaultLayout.Text) - 1
        InstArray(5) = layoutCodes(selectedIndex)
        ' Rewrites the box as the plain number, without "#" or spaces.
        TextBox_DefaultLayout.Text = selectedIndex + 1
        ListBox1.Items(5) = My.Resources.Doc_LayoutDefault & " # " & selectedIndex + 1

        MsgText.Text = My.Resources.cMsg_ActionSuccessful
        MsgText.ForeColor = Color.Blue
    End Sub

    ''' <summary>
    ''' Validates the selective layout number and the slide list, then appends one entry as a new
    ''' slot and a new row.
    ''' </summary>
    Private Sub Button_Add_Selective_Click(sender As Object, e As EventArgs) Handles Button_Add_Selective.Click
        MsgText.Text = Nothing
        MsgText.ForeColor = Color.Blue

        TextBox_SelectiveLayout.Text = TextBox_SelectiveLayout.Text.Replace("#", "")
        If TextBox_SelectiveLayout.Text = Nothing Then
            Beep()
            MsgText.Text = My.Resources.Doc_LayoutMissing
            MsgText.ForeColor = Color.Red
            Exit Sub
        ElseIf Not IsNumeric(TextBox_SelectiveLayout.Text) OrElse (TextBox_SelectiveLayout.Text < 1 Or TextBox_SelectiveLayout.Text > 18) Then
            Beep()
            MsgText.Text = My.Resources.Doc_LayoutMissing
            MsgText.ForeColor = Color.Red
            TextBox_SelectiveLayout.Text = Nothing
            Exit Sub
        End If

        ' Only emptiness is checked here. The slide list is parsed only when Continue runs
        ' ExpandSlideList and MrkSelectAssigns.
        If TextBox_Selective_Slides.Text = Nothing Then
            Beep()
            MsgText.Text = My.Resources.Doc_SlideNumbersMissing
            MsgText.ForeColor = Color.Red
            Exit Sub
        End If

        selectedIndex = CInt(TextBox_SelectiveLayout.Text)
        selectedIndex = selectedIndex - 1
        ' Each selective entry is stored at InstArray(ListBox1.Items.Count) before its row is
        ' added, so the array slot and the list row share one index. With the fifteen fixed rows
        ' in place, the first entry lands in slot 15, which is the InstArray(14 + i) slot that
        ' Continue saves for i = 1. The stored text ends in the layout code from layoutCodes, while the
        ' row shows "# n".
        Dim strTmp As String = TextBox_Selective_Slides.Text

        ' key + slide numbers _ layout line
        InstArray(ListBox1.Items.Count) = My.Resources.Doc_LayoutSelective & " " & strTmp & " " &
           My.Resources.Doc_Layout & " " & layoutCodes(selectedIndex)
        ' The row shows the option as "# n", while the slot holds the layout code.
        ListBox1.Items.Add(My.Resources.Doc_LayoutSelective & " " & strTmp & " " &
           My.Resources.Doc_Layout & " # " & selectedIndex + 1)

        TextBox_SelectiveLayout.Text = selectedIndex + 1
        MsgText.Text = My.Resources.cMsg_ActionSuccessful
        MsgText.ForeColor = Color.Blue

        TextBox_Selective_Slides.Text = Nothing
        TextBox_SelectiveLayout.Text = Nothing
        TextBox_Selective_Slides.Focus()
        ' The count must follow the entries, because Continue saves exactly sCntr entries starting
        ' at slot 15.
        sCntr += 1
        selectedIndex = -1
    End Sub

    ''' <summary>
    ''' Removes the selected selective entry from both the list and InstArray, keeping the shared
    ''' indexes aligned.
    ''' </summary>
    Private Sub Button_Remove_Selective_Click(sender As Object, e As EventArgs) Handles Button_Remove_Selective.Click
        If ListBox1.SelectedItems.Count = 0 Then
            Beep()
            MsgText.Text = My.Resources.Doc_NothingSelected
            MsgText.ForeColor = Color.Red
            Exit Sub
        End If

        ' Only selective layout entries can be removed
        If ListBox1.SelectedIndex < 15 Then
            Beep()
            MsgText.Text = My.Resources.Doc_CannotDelete
            MsgText.ForeColor = Color.Red
            ListBox1.SelectedItems.Clear()
            Exit Sub
        End If

        MsgText.Text = Nothing
        MsgText.ForeColor = Color.Blue
        ' The slots follow the rows, so the entries after the removed one move up a slot.
        Array.Copy(InstArray, ListBox1.SelectedIndex + 1, InstArray, ListBox1.SelectedIndex, InstArray.Length - ListBox1.SelectedIndex - 1)
        ListBox1.Items.Remove(ListBox1.Items(ListBox1.SelectedIndex))
        TextBox_SelectiveLayout.Text = ""
        MsgText.Text = My.Resources.cMsg_ActionSuccessful
        MsgText.ForeColor = Color.Blue
        ' Keeps Continue's loop bound equal to the number of remaining entries.
        sCntr -= 1
    End Sub
    ''' <summary>
    ''' Each quality handler stores the button text in slot 9, updates row 9, and writes the
    ''' resolution at once as a DWORD named ExportBitmapResolution. The key is built from the
    ''' ThisAddIn constants and pApp.Version. Continue writes the same value again for the checked
    ''' button.
    ''' </summary>
    Private Sub Button96_CheckedChanged(sender As Object, e As EventArgs) Handles Button96.CheckedChanged
        If initialLoad = True Then Exit Sub
        On Error Resume Next
        If Button96.Checked = True Then
            InstArray(9) = Button96.Text
            ListBox1.Items(9) = My.Resources.Doc_Quality & " " & InstArray(9)
            My.Computer.Registry.SetValue(ThisAddIn.HKEY_CU_Office &
                    (pApp.Version) & ThisAddIn.HKEY_CU_PPT,
                "ExportBitmapResolution", 96, RegistryValueKind.DWord)
        End If
    End Sub

    Private Sub Button150_CheckedChanged(sender As Object, e As EventArgs) Handles Button150.CheckedChanged
        If initialLoad = True Then Exit Sub
        On Error Resume Next
        If Button150.Checked = True Then
            InstArray(9) = Button150.Text
            ListBox1.Items(9) = My.Resources.Doc_Quality & " " & InstArray(9)
            My.Computer.Registry.SetValue(ThisAddIn.HKEY_CU_Office &
                    (pApp.Version) & ThisAddIn.HKEY_CU_PPT,
                "ExportBitmapResolution", 150, RegistryValueKind.DWord)
        End If
    End Sub

    Private Sub Button220_CheckedChanged(sender As Object, e As EventArgs) Handles Button220.CheckedChanged
        If initialLoad = True Then Exit Sub
        On Error Resume Next
        If Button220.Checked = True Then
            InstArray(9) = Button220.Text
            ListBox1.Items(9) = My.Resources.Doc_Quality & " " & InstArray(9)
            My.Computer.Registry.SetValue(ThisAddIn.HKEY_CU_Office &
                    (pApp.Version) & ThisAddIn.HKEY_CU_PPT,
                "ExportBitmapResolution", 220, RegistryValueKind.DWord)
        End If
    End Sub

    Private Sub Button300_CheckedChanged(sender As Object, e As EventArgs) Handles Button300.CheckedChanged
        If initialLoad = True Then Exit Sub
        On Error Resume Next
        If Button300.Checked = True Then
            InstArray(9) = Button300.Text
            ListBox1.Items(9) = My.Resources.Doc_Quality & " " & InstArray(9)
            My.Computer.Registry.SetValue(ThisAddIn.HKEY_CU_Office &
                    (pApp.Version) & ThisAddIn.HKEY_CU_PPT,
                "ExportBitmapResolution", 300, RegistryValueKind.DWord)
        End If
    End Sub

    ''' <summary>
    ''' Each format handler stores its button text in slot 10. The extension and save type are set
    ''' only in Continue.
    ''' </summary>
    Private Sub ButtonJPG_CheckedChanged(sender As Object, e As EventArgs) Handles ButtonJPG.CheckedChanged
        If initialLoad = True Then Exit Sub
        On Error Resume Next
        If ButtonJPG.Checked = True Then
            InstArray(10) = ButtonJPG.Text
            ListBox1.Items(10) = My.Resources.Doc_Format & " " & InstArray(10)
        End If
    End Sub

    Private Sub ButtonPNG_CheckedChanged(sender As Object, e As EventArgs) Handles ButtonPNG.CheckedChanged
        If initialLoad = True Then Exit Sub
        On Error Resume Next
        If ButtonPNG.Checked = True Then
            InstArray(10) = ButtonPNG.Text
            ListBox1.Items(10) = My.Resources.Doc_Format & " " & InstArray(10)
        End If
    End Sub

    Private Sub ButtonTIF_CheckedChanged(sender As Object, e As EventArgs) Handles ButtonTIF.CheckedChanged
        If initialLoad = True Then Exit Sub
        On Error Resume Next
        If ButtonTIF.Checked = True Then
            InstArray(10) = ButtonTIF.Text
            ListBox1.Items(10) = My.Resources.Doc_Format & " " & InstArray(10)
        End If
    End Sub

    ''' <summary>
    ''' Each help button opens a new non-modal frmHelp with a title and body taken from the
    ''' resources.
    ''' </summary>
    Private Sub HelpOnTopics_Click(sender As Object, e As EventArgs) Handles HelpOnTopics.Click
        Dim fHelp As New frmHelp
        fHelp.Text = My.Resources.Help_WithTopicMarkers
        fHelp.RichTextBox1.Text = My.Resources.Help_WithTopicMarkersText
        fHelp.Show()
    End Sub
    Private Sub HelpOnLayout_Click(sender As Object, e As EventArgs) Handles HelpOnLayout.Click
        Dim fHelp As New frmHelp
        fHelp.Text = My.Resources.Help_WithLayouts
        fHelp.RichTextBox1.Text = My.Resources.Help_WithLayoutsText
        fHelp.Show()
    End Sub
    Private Sub HelpOnRemove_Click(sender As Object, e As EventArgs) Handles HelpOnRemove.Click
        Dim fHelp As New frmHelp
        fHelp.Text = My.Resources.Help_WithRemoval
        fHelp.RichTextBox1.Text = My.Resources.Help_WithRemovalText
        fHelp.Show()
    End Sub
    Private Sub HelpOnImages_Click(sender As Object, e As EventArgs) Handles HelpOnImages.Click
        Dim fHelp As New frmHelp
        fHelp.Text = My.Resources.Help_WithImages
        fHelp.RichTextBox1.Text = My.Resources.Help_WithImagesText
        fHelp.Show()
    End Sub
    ''' <summary>
    ''' Writes every setting to slide 1's tags and to wrdDocs, then tags each slide with its layout
    ''' code and saves. The form is then hidden and wrdDocs.PPTDoc_New runs, and the form closes
    ''' when it returns. If an exception occurs, a message is shown and the form is not closed.
    ''' </summary>
    Private Sub Button_Continue_Settings_Click(sender As Object, e As EventArgs) Handles Button_Continue_Settings.Click
        Dim z As Integer
        Try
            ' Start saving Settings
            ppt.Slides(1).Tags.Add("selledorSettingsExist", "True")
            ' Adds a Scripter tag only when the product name is "Scripter".
            If Me.ProductName = "Scripter" Then ppt.Slides(1).Tags.Add("Scripter", "True")
            wrdDocs.PresentationName = TextBox_Doc_Title.Text
            wrdDocs.PresentationSubtitle = TextBox_Doc_Subtitle.Text
            ' Title is written only when it differs. Subtitle is written only when it is not
            ' empty, so clearing the subtitle leaves any earlier SubTitle tag in place.
            If ppt.Slides(1).Tags("Title") <> wrdDocs.PresentationName Then
                ppt.Slides(1).Tags.Add("Title", wrdDocs.PresentationName)
            End If
            If wrdDocs.PresentationSubtitle <> Nothing Then
                If ppt.Slides(1).Tags("SubTitle") <> wrdDocs.PresentationSubtitle Then
                    ppt.Slides(1).Tags.Add("SubTitle", wrdDocs.PresentationSubtitle)
                End If
            End If
            ppt.Slides(1).Tags.Add("selledorDocCover", InstArray(2))
            If ChkBoxCoverPage.Checked = True Then
                wrdDocs.CoverPage = True
            Else
                wrdDocs.CoverPage = False
            End If

            ppt.Slides(1).Tags.Add("selledorDocLayout", InstArray(3))
            ' docLayout takes the same 2 or 3 code that is saved in selledorDocLayout, and picks
            ' the Word template to match.
            If Button_Orientation_Portrait.Checked = True Then
                wrdDocs.docLayout = 2
                ThisAddIn.sFile = "Base_PPT_Vertical_Wide.docx"
            ElseIf Button_Orientation_Landscape.Checked = True Then
                wrdDocs.docLayout = 3
                ThisAddIn.sFile = "Base_PPT_Horizontal.docx"
            End If

            ' The default layout tag is written further down, after an empty value has been given
            ' the option 1 code.
            ppt.Slides(1).Tags.Add("selledorDocTopics", InstArray(4))

            ppt.Slides(1).Tags.Add("selledorDocHideSlides", InstArray(6))
            ppt.Slides(1).Tags.Add("selledorDocHideNotes", InstArray(7))
            ppt.Slides(1).Tags.Add("selledorDocHideWrite", InstArray(8))
            ' Each wrdDocs flag is set to False first and then to True only for a checked box.
            wrdDocs.HideSlide = False
            wrdDocs.HideNotes = False
            wrdDocs.HideCapture = False
            If ChkBoxHideSlide.Checked = True Then wrdDocs.HideSlide = True
            If ChkBoxHideNotes.Checked = True Then wrdDocs.HideNotes = True
            If ChkBoxHideCapture.Checked = True Then wrdDocs.HideCapture = True

            ppt.Slides(1).Tags.Add("selledorDocPresenterOnly", InstArray(11))
            ppt.Slides(1).Tags.Add("selledorDocParticipantOnly", InstArray(12))
            ppt.Slides(1).Tags.Add("selledorDocProducerOnly", InstArray(14))
            wrdDocs.PresenterOnlyNotes = False
            wrdDocs.ParticipantOnlyNotes = False
            wrdDocs.ProducerOnlyNotes = False
            If ChkBoxPresenter.Checked Then wrdDocs.PresenterOnlyNotes = True
            If ChkBoxParticipant.Checked Then wrdDocs.ParticipantOnlyNotes = True
            If ChkBoxProducer.Checked Then wrdDocs.ProducerOnlyNotes = True

            ppt.Slides(1).Tags.Add("selledorDocPresenterTime", InstArray(13))
            wrdDocs.PresenterTime = False
            If ChkBoxTime.Checked Then wrdDocs.PresenterTime = True

            ppt.Slides(1).Tags.Add("selledorDocPPI", InstArray(9))
            ppt.Slides(1).Tags.Add("selledorDocFormat", InstArray(10))

            ' The resolution here uses Globals.ThisAddIn.Application.Version for the key, while
            ' the quality handlers use pApp.Version.
            If Button96.Checked = True Then
                My.Computer.Registry.SetValue(ThisAddIn.HKEY_CU_Office &
                           (Globals.ThisAddIn.Application.Version) & ThisAddIn.HKEY_CU_PPT,
                       "ExportBitmapResolution", 96, RegistryValueKind.DWord)
            End If
            If Button150.Checked = True Then
                My.Computer.Registry.SetValue(ThisAddIn.HKEY_CU_Office &
                           (Globals.ThisAddIn.Application.Version) & ThisAddIn.HKEY_CU_PPT,
                       "ExportBitmapResolution", 150, RegistryValueKind.DWord)
            End If
            If Button220.Checked = True Then
                My.Computer.Registry.SetValue(ThisAddIn.HKEY_CU_Office &
                           (Globals.ThisAddIn.Application.Version) & ThisAddIn.HKEY_CU_PPT,
                       "ExportBitmapResolution", 220, RegistryValueKind.DWord)
            End If
            If Button300.Checked = True Then
                My.Computer.Registry.SetValue(ThisAddIn.HKEY_CU_Office &
                           (Globals.ThisAddIn.Application.Version) & ThisAddIn.HKEY_CU_PPT,
                       "ExportBitmapResolution", 300, RegistryValueKind.DWord)
            End If

            ' When no format button is checked, the three wrdDocs format fields are left as they
            ' were.
            If ButtonJPG.Checked Then
                wrdDocs.extFormat = PowerPoint.PpSaveAsFileType.ppSaveAsJPG
                wrdDocs.extFormatName = ".jpg"
                wrdDocs.strFormat = "jpg"
            End If
            If ButtonPNG.Checked Then
                wrdDocs.extFormat = PowerPoint.PpSaveAsFileType.ppSaveAsPNG
                wrdDocs.extFormatName = ".png"
                wrdDocs.strFormat = "png"
            End If
            If ButtonTIF.Checked Then
                wrdDocs.extFormat = PowerPoint.PpSaveAsFileType.ppSaveAsTIF
                wrdDocs.extFormatName = ".tif"
                wrdDocs.strFormat = "tif"
            End If

            ' Default Layout testing for null 
            If InstArray(5) = "" Then InstArray(5) = "00-1SVPP1NB1WB"
            ' An empty default falls back to the option "# 1" code, which is the same as layoutCodes(0).
            ppt.Slides(1).Tags.Add("selledorDocDefault", InstArray(5))
            ' Every slide first gets the default code. The selective loop below then overwrites
            ' the slides it lists, so when two entries name the same slide, the later entry wins.
            For z = 1 To ppt.Slides.Count
                ppt.Slides(z).Tags.Add("gPGLayout", InstArray(5))
            Next

            ' Save selective layouts
            ppt.Slides(1).Tags.Add("selledorDocTotalSelCtrls", sCntr.ToString)
            If sCntr > 0 Then
                For i = 1 To sCntr
                    ' Entry i is saved from slot 14 + i, which is the slot Add and Load use for
                    ' it.
                    ppt.Slides(1).Tags.Add("selledorDocSelCtrl" & i.ToString, InstArray(14 + i))
                    Dim entry As String = InstArray(14 + i)
                    ' True returns the slide list part of the entry, and False returns the layout
                    ' code after the last ">".
                    Dim slideList As String = ParseSelectiveEntry(entry, True)
                    Dim layoutCode As String = ParseSelectiveEntry(entry, False)
                    ' The string is passed ByRef and rewritten in place. For example, "1-3, 7"
                    ' becomes "1,2,3,7".
                    ExpandSlideList(slideList)
                    MrkSelectAssigns(slideList, layoutCode)
                Next
            End If

            ' The presentation is saved with all tags before its path is handed to
            ' wrdDocs.pptFile. A False result from PPTDoc_New shows a failure message, and the
            ' form is closed either way.
            ppt.Save()
            wrdDocs.pptFile = ppt.FullName
            Me.Hide()

            If wrdDocs.PPTDoc_New() = False Then
                MessageBox.Show(My.Resources.cMsg_ActionFailed,
                       "PPTDoc_New", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
            Me.Close()

        Catch ex As Exception
            MsgBox("DocCreate Continue" & vbCr & ex.Message,
                MsgBoxStyle.Exclamation, ThisAddIn.ProductName)
            Err.Clear()
        End Try
    End Sub

    Private Sub Button_Close_TaskPane_Click(sender As Object, e As EventArgs) Handles Button_Close_TaskPane.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Hides this form while frmTags runs modally, disposes that dialog, marks the topics as
    ''' verified, and then shows this form again.
    ''' </summary>
    Private Sub Button_TOC_Markers_Click(sender As Object, e As EventArgs) Handles Button_TOC_Markers.Click
        Me.Hide()
        Dim fDocTags As New frmTags
        fDocTags.MsgText.Text = My.Resources.frmTags_Verify
        fDocTags.ShowDialog()
        fDocTags.Dispose()
        TopicsVerified = True
        Me.Show()
    End Sub
    ''' <summary>
    ''' With iSlide True, removes the Doc_LayoutSelective text and returns the trimmed text before
    ''' the first "&lt;". With iSlide False, returns the trimmed text after the last "&gt;". For a
    ''' remainder " 3-5 &lt;L&gt; 07-X", True gives "3-5" and False gives "07-X". Without "&gt;",
    ''' LastIndexOf is -1 and the whole entry is returned. Without "&lt;", Strings.Left raises on
    ''' the negative length, the error is skipped, and the whole remainder is returned trimmed.
    ''' </summary>
    Private Function ParseSelectiveEntry(ByRef strSelective As String, iSlide As Boolean) As String
        On Error Resume Next
        Dim strTmp As String
        If iSlide Then
            strTmp = Replace(strSelective, My.Resources.Doc_LayoutSelective, "")
            strTmp = Strings.Left(strTmp, strTmp.IndexOf("<"))
            ParseSelectiveEntry = Trim(strTmp)
        Else
            strTmp = Strings.Right(strSelective, Len(strSelective) - strSelective.LastIndexOf(">") - 1)
            ParseSelectiveEntry = Trim(strTmp)
        End If
    End Function

    ''' <summary>
    ''' Expands ranges in a comma-separated slide list. Spaces are removed, each "a-b" becomes every
    ''' number from a to b inclusive, and single items are copied. For example, "2, 4-6" becomes
    ''' "2,4,5,6". A reversed range such as "6-4" adds nothing, and an empty list comes back empty.
    ''' </summary>
    Private Sub ExpandSlideList(ByRef strSelective As String)
        On Error Resume Next
        strSelective = Trim(strSelective)
        strSelective = Replace(strSelective, " ", "")
        ' A limit of -1 splits at every comma.
        Dim items As Array = Split(strSelective, ",", -1, vbTextCompare)
        Dim bounds As Array = Nothing, i As Integer = 0, j As Integer = 0, k As Integer = 0
        Dim item As String = Nothing, ub As Integer = items.Length
        Dim expanded As String = Nothing
        Do Until i = ub
            item = items(i)
            If item.Contains("-") Then
                bounds = Split(item, "-", -1, vbTextCompare)
                ' The bounds are converted implicitly to Integer, so "4-6" gives j = 4 and k = 6.
                j = bounds(0) : k = bounds(1)
                Do Until j > k
                    expanded &= j.ToString + ","
                    j = j + 1
                Loop
            Else
                expanded &= item + ","
            End If
            i = i + 1
        Loop
        ' Each item adds a trailing comma, and only the last one is dropped here.
        If expanded.EndsWith(",") Then
            expanded = Strings.Left(expanded, expanded.Length - 1)
        End If
        strSelective = expanded
    End Sub
    ''' <summary>
    ''' Tags each listed slide with gPGLayout = strPG, overwriting the default code that Continue
    ''' wrote. The list must already be expanded, with plain numbers separated by commas.
    ''' </summary>
    Private Sub MrkSelectAssigns(ByVal strSlide As String, ByRef strPG As String)
        Dim arSlides As Array = Split(strSlide, ",", -1, vbTextCompare)
        Dim j As Integer = 0, intTmp As Integer = 1, ub As Integer = arSlides.Length
        On Error Resume Next
        Do Until j = ub
            intTmp = arSlides(j)
            ' For an Integer, comparing with Nothing means comparing with 0, so "0" and empty
            ' items are skipped.
            If intTmp <> Nothing Then
                ' Numbers above the slide count are skipped. Any number the Slides collection
                ' rejects raises an error, which On Error Resume Next passes over.
                If intTmp < ppt.Slides.Count + 1 Then
                    ppt.Slides(intTmp).Tags.Add("gPGLayout", strPG)
                End If
            End If
            j = j + 1
        Loop
    End Sub

End Class
End Namespace
