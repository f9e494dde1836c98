Imports System
Imports System.Runtime.InteropServices
Imports System.Diagnostics
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Core
Imports System.Threading
Imports Microsoft.Win32


Namespace brariVel
Public Class frmPPT

#Region "Variable Declarations"
    ''' <summary>
    ''' Captured when the form is built, so slides go into the document that was active at that
    ''' moment, even if the user switches documents later.
    ''' </summary>
    Private WordApp As Word.Application = Globals.ThisAddIn.Application
    Private objDocument As Word.Document = WordApp.Application.ActiveDocument
    Private PptStartedByMe As Boolean = False
    Private PptAlreadyOpened As Boolean = False
    Private Ptab As String
    Private PPTtempFolder As String = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & getString.tempFolderName
    ''' <summary>
    ''' Shared between instances. frmFileIsOpen writes the chosen presentation name here.
    ''' </summary>
    Public Shared existingPPT As String = Nothing 'initialize to null, second form sets if necessary
    ''' <summary>
    ''' Shared with frmFileIsOpen so it can signal a failure. Whoever reads it as True resets it.
    ''' </summary>
    Public Shared bErr As Boolean = False  'initialize to false, used in subordinate forms error handling
    Private PowerPnt As PowerPoint.Application
    Private Deck As PowerPoint.Presentation
    Private TitleTab As String
    Private _bitmap As Bitmap

#End Region

#Region "Custom Procedures"
    ' Trim the passed Part Tab
    Private Sub ProcessPartTab()
        ' Expands the slide list into single numbers, for example "1-3; 5" becomes "1;2;3;5".
        ' Spaces are removed before splitting, so "1 - 3" reads the same as "1-3".
        Try
            Ptab = Trim(Ptab)
            Ptab = Replace(Ptab, " ", "")
            Dim parts As Array = Split(Ptab, ";", -1, CompareMethod.Text)
            Dim bounds As Array = Nothing
            Dim w, x, y As Integer
            Dim part As String = Nothing
            Dim processTab As String = Nothing

            ' always assume it's a range
            For w = 0 To parts.Length - 1
                part = parts(w)
                If part.Contains("-") Then
                    'assume its a range and try to parse it
                    bounds = Split(part, "-", -1, CompareMethod.Text)
                    ' Both ends convert from text to Integer here. A non-numeric end throws, and
                    ' the Catch below reports it. Only the first two parts of "a-b-c" are used.
                    x = bounds(0)
                    y = bounds(1)
                    Dim s As Integer
                    ' A reversed range such as "5-3" runs no iterations and adds no slides.
                    For s = x To y
                        'process this slide
                        processTab &= s.ToString & ";"
                    Next
                Else
                    processTab &= part & ";"
                End If
            Next

            ' remove the semicolon at the end if there, let PowerPoint handle it
            If processTab.EndsWith(";") Then
                ' Drops the single trailing separator, for example "1;2;" (length 4) becomes
                ' "1;2".
                processTab = Microsoft.VisualBasic.Left(processTab, processTab.Length - 1)
            End If

            ' wind up
            Ptab = processTab

        Catch ex As Exception ' trap error if any
            MsgBox(getString.PPTSelectErr & vbNewLine & vbNewLine & ex.Message, MsgBoxStyle.Critical, ThisAddIn.ALVOVOVersion)
            TextBox2.Focus()
            ' This flag tells OK_Button_Click to stop. The caller resets it to False.
            bErr = True
        End Try
    End Sub

#End Region

#Region "Control Events"
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim slideWanted As Boolean = False
        Dim slideNumbers As Array = Nothing

        'checks
        If Me.TextBox1.Text = vbNullString Then
            Beep()
            MsgText.Text = getString.SelectPresentation
            MsgText.ForeColor = Color.Red
            TextBox1.Focus()
            Exit Sub
        End If

        If Me.RadioButton2.Checked Then
            If Me.TextBox2.Text = vbNullString Then
                Beep()
                MsgText.Text = getString.enterSlideNumber
                MsgText.ForeColor = Color.Red
                TextBox2.Focus()
                Exit Sub
            Else
                ' copy contents of text box to module variable
                Ptab = TextBox2.Text
                ' perform processing rules
                Call ProcessPartTab()
                ' if any errors then exit
                If bErr = True Then
                    bErr = False
                    Exit Sub
                End If
                ' load an array of values
                slideNumbers = Split(Ptab, ";")
            End If
        End If

        ' A path pasted into the box without Browse leaves PowerPoint still to be had.
        If PowerPnt Is Nothing Then PowerPnt = New PowerPoint.Application

        ' process PowerPoint images to width of window
        If Me.BestButton.Checked Then
            ' Stores 300, 200 or 100 for the chosen quality as a DWord, as the resolution
            ' PowerPoint exports slide pictures at.
            My.Computer.Registry.SetValue(ThisAddIn.HKEY_CU_Office _
                                  & PowerPnt.Version _
                                  & ThisAddIn.HKEY_CU_PPT, "ExportBitmapResolution", 300, Microsoft.Win32.RegistryValueKind.DWord)
        Else
            If Me.BetterButton.Checked Then
                My.Computer.Registry.SetValue(ThisAddIn.HKEY_CU_Office _
                                      & PowerPnt.Version _
                                      & ThisAddIn.HKEY_CU_PPT, "ExportBitmapResolution", 200, Microsoft.Win32.RegistryValueKind.DWord)
            Else
                My.Computer.Registry.SetValue(ThisAddIn.HKEY_CU_Office _
                                      & PowerPnt.Version _
                                      & ThisAddIn.HKEY_CU_PPT, "ExportBitmapResolution", 100, Microsoft.Win32.RegistryValueKind.DWord)
            End If
        End If

        If PptAlreadyOpened = False Then
            ' The arguments are read-only False, untitled False and with-window True. A window is
            ' needed because Windows(1) is used below. The opened file is then taken as
            ' ActivePresentation after the one-second wait.
            PowerPnt.Presentations.Open(Me.TextBox1.Text, MsoTriState.msoFalse, MsoTriState.msoFalse, MsoTriState.msoTrue)
            Thread.Sleep(1000)
            Deck = PowerPnt.ActivePresentation
        Else
            ' In this branch TextBox1 holds the presentation name picked from the open list, not a
            ' path, so it is looked up by name.
            Deck = PowerPnt.Presentations.Item(Me.TextBox1.Text)
        End If

        PowerPnt.Activate()
        Deck.Windows(1).WindowState = PowerPoint.PpWindowState.ppWindowMinimized

        Try ' set up all slide processing error trapping

            'create a temp folder to save the slide images
            If Not IO.Directory.Exists(PPTtempFolder) Then
                IO.Directory.CreateDirectory(PPTtempFolder)
            End If

            ' always insert at insertion point minus one
            objDocument.Activate()
            Dim SlideCaption As String
            ' Each picture goes in at this range. The range is collapsed to its end after each
            ' insert, so slides appear in presentation order.
            Dim myRange As Word.Range = WordApp.Selection.Range
            Dim cellSize As Single
            Dim n As Integer
            Dim slideIndex As Integer = 0
            MsgText.ForeColor = Color.Blue
            Cursor.Current = Cursors.WaitCursor

            ' Redraw the form to show the change in text above
            Me.Refresh()

            ' slideIndex is the slide's 1-based position in the collection, and that position is what the
            ' user's numbers are matched against. File names and titles use SlideNumber instead.
            For Each Slide As PowerPoint.Slide In Deck.Slides
                slideIndex = slideIndex + 1
                SlideCaption = vbNullString

                MsgText.Text = getString.processingSlide & slideIndex.ToString
                Me.Refresh() ' allow user to see update

                'get the title text associated with each slide
                For Each shp As Object In Slide.Shapes
                    ' Shapes are late-bound. If a slide has several title placeholders, the last
                    ' one with text wins.
                    If shp.Type = MsoShapeType.msoPlaceholder Then
                        Dim placeholderType As Object = shp.PlaceholderFormat.Type
                        If (placeholderType = PowerPoint.PpPlaceholderType.ppPlaceholderCenterTitle OrElse _
                            placeholderType = PowerPoint.PpPlaceholderType.ppPlaceholderTitle OrElse _
                            placeholderType = PowerPoint.PpPlaceholderType.ppPlaceholderVerticalTitle) AndAlso _
                            shp.HasTextFrame = MsoTriState.msoTrue AndAlso _
                            shp.TextFrame.HasText = MsoTriState.msoTrue Then
                            SlideCaption = shp.TextFrame.TextRange.Text
                        End If
                    End If
                Next

                'if no caption, call it nothing
                If SlideCaption = vbNullString Then
                    SlideCaption = getString.NoTextForSlide
                End If

                ' If range is 'all', then set flag without looking for a match
                ' otherwise search for the slide number
                If Me.RadioButton2.Checked Then
                    For n = 0 To slideNumbers.Length - 1 ' for each image, look for match in index array,
                        ' Compares the integer with a text element through conversion. Slides are
                        ' inserted in presentation order, not list order, and a number listed
                        ' twice still gives one picture.
                        If slideIndex = slideNumbers(n) Then
                            slideWanted = True
                        End If
                    Next
                Else
                    slideWanted = True
                End If

                If slideWanted = True Then ' found it so,

                    ' save off the image of the slide to a file
                    slideWanted = False
                    myRange.InsertParagraphBefore()

                    ' if slide is inside a table then save off width value of cell
                    '   and set cell to autofit so it becomes as wide as possible
                    If myRange.Information(Word.WdInformation.wdWithInTable) Then
                        ' The width is saved before autofit widens the cell, and it is restored
                        ' after the picture is placed.
                        cellSize = myRange.Cells.Item(1).Width
                        myRange.Tables.Item(1).AutoFitBehavior(Word.WdAutoFitBehavior.wdAutoFitWindow)
                    End If

                    If BestButton.Checked Then
                        Slide.Export(PPTtempFolder & getString.Slide & Slide.SlideNumber.ToString & getString.ppttypeName, getString.ppttypeType, 0, 0)
                    Else
                        If GoodButton.Checked Then
                            Slide.Export(PPTtempFolder & getString.Slide & Slide.SlideNumber.ToString & getString.ppttypeName, getString.ppttypeType, 0, 0)
                        Else
                            Slide.Export(PPTtempFolder & getString.Slide & Slide.SlideNumber.ToString & getString.ppttypeName, getString.ppttypeType, 0, 0)
                        End If

                    End If

                    myRange.InlineShapes.AddPicture(PPTtempFolder & getString.Slide & Slide.SlideNumber.ToString & getString.ppttypeName)

                    ' The alternative text holds the full path of the source presentation.
                    myRange.InlineShapes.Item(1).AlternativeText = Deck.FullName

                    ' The title is set only when the Word version differs from
                    ' getString.AutomationClue.
                    If WordApp.Version <> getString.AutomationClue Then
                        myRange.InlineShapes.Item(1).Title = getString.Slide & Slide.SlideNumber.ToString & getString.UnderlinedSpace & SlideCaption
                    End If

                    ' if slide is inside a table then restore cell width value
                    If myRange.Information(Word.WdInformation.wdWithInTable) Then
                        myRange.Cells.Item(1).SetWidth(cellSize, Word.WdRulerStyle.wdAdjustProportional)
                    End If

                    ' move past the inserted image
                    myRange.Collapse(Word.WdCollapseDirection.wdCollapseEnd)

                    'Clean up the temp directory

                    IO.File.Delete(PPTtempFolder & getString.Slide & Slide.SlideNumber.ToString & getString.ppttypeName)

                End If
            Next

            PowerPnt.Activate()  ' return focus back to PPT
            Deck.Windows(1).WindowState = PowerPoint.PpWindowState.ppWindowMinimized

            ' restore focus back to Word
            objDocument.Activate()

            'notify the user that the operation has completed
            MsgText.Text = getString.BuildingPPTComplete
            MsgText.ForeColor = Color.Blue
            Me.Refresh()

            Cursor.Current = Cursors.Default
            Cancel_Button.Focus()

            ' all done (hopefully) let's throw the folder away 
            If IO.Directory.Exists(PPTtempFolder) Then
                ' The folder is deleted non-recursively. This succeeds because each image file is
                ' deleted right after it is inserted. A leftover file makes it throw into the
                ' Catch, which deletes the folder with its contents.
                IO.Directory.Delete(PPTtempFolder)
            End If

        Catch ex As Exception ' trap error if any
            If IO.Directory.Exists(PPTtempFolder) Then
                IO.Directory.Delete(PPTtempFolder, True)
            End If
            MsgBox(getString.ErrorEncounteredBackingOut & ex.Message, MsgBoxStyle.Critical, ThisAddIn.ALVOVOVersion)
            ' On any failure the dialog closes with a Cancel result.
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Cursor.Current = Cursors.Default
            Me.Close()
        End Try

    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.Close()
    End Sub

    Private Sub frmPPT_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Button1.Focus()
        ' Starts disabled to match RadioButton1, which is checked by default.
        TextBox2.Enabled = False

        Me.Text = getString.PPTtitle
        Me.Button1.Text = getString.selectViewpoint
        Me.OK_Button.Text = getString.PPTokButton
        Me.Cancel_Button.Text = getString.PPcancelButton
        Me.Label5.Text = getString.enterPartTabColon
        Me.GroupBox2.Text = getString.PPTslideGroup
        Me.RadioButton1.Text = getString.ALLbutton
        Me.RadioButton2.Text = getString.PARTbutton
        Me.GroupBox4.Text = getString.sliderBox
        Me.GoodButton.Text = getString.good
        Me.BetterButton.Text = getString.better
        Me.BestButton.Text = getString.best
        Me.MsgText.Text = getString.pptInit
        Me.MsgText.ForeColor = Color.Blue

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim path As String = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)

        Try
            Dim fileIsOpen As New frmFileIsOpen
            ' The form stays hidden while a presentation is being chosen. Every exit below shows
            ' it again.
            Me.Hide()
            ' start by asking if a specific PPT is already open
            If Process.GetProcessesByName("powerpnt").Count > 0 Then
                PowerPnt = DirectCast(Runtime.InteropServices.Marshal.GetActiveObject("powerpoint.application"), PowerPoint.Application)
                PowerPnt.Visible = True
                PowerPnt.WindowState = Microsoft.Office.Interop.PowerPoint.PpWindowState.ppWindowMinimized
            Else
                PowerPnt = New PowerPoint.Application
                ' A freshly started instance has no open presentations, so the open-presentation
                ' list is skipped.
                PptStartedByMe = True
                PowerPnt.Visible = True
            End If
            If PptStartedByMe = False Then
                ' Cleared so a name picked on an earlier run is not reused.
                existingPPT = Nothing
                ' Reuses the Deck field as the loop variable. OK_Button_Click assigns it
                ' again before any use.
                For Each Deck In PowerPnt.Presentations
                    fileIsOpen.ListBox1.Items.Add(Deck.Name)
                Next
                fileIsOpen.ShowDialog()
                ' may want to check to see how the sub-form ended then key off results
                If bErr = True Then
                    bErr = False
                    Me.Show()
                    Exit Sub
                Else
                    If frmPPT.existingPPT = vbNullString Then
                        ' do nothing
                    Else
                        'Force the TextBox1.Text property to be set
                        Me.TextBox1.Text = frmPPT.existingPPT
                        PptAlreadyOpened = True
                        Me.Show()
                        Exit Sub
                    End If
                End If
            End If


            Dim fd As Microsoft.Office.Core.FileDialog
            fd = PowerPnt.FileDialog(MsoFileDialogType.msoFileDialogFilePicker)
            fd.InitialFileName = path
            fd.AllowMultiSelect = False

            ' Show returns 0 when the user cancels the picker.
            If fd.Show = 0 Then
                Me.Show()
                Exit Sub
            Else
                ' SelectedItems is 1-based. Multi-select is off, so exactly one item is present.
                Me.TextBox1.Text = fd.SelectedItems.Item(1)
                PptAlreadyOpened = False
            End If

            fd = Nothing
            Me.OK_Button.Focus()
            Me.Show()
            Exit Sub

        Catch ex As Exception
            MsgBox(getString.enterPPTDirectoryError & getString.NewLine & ex.Message, MsgBoxStyle.Critical, ThisAddIn.ALVOVOVersion)
            Me.Show()
            Me.Button1.Focus()
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Any change to the path moves focus to OK. The box then holds a file to open, until Button1_Click marks the
    ''' name of an open presentation after setting it.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        ' set the cursor in the place for a copy paste
        Me.OK_Button.Focus()
        PptAlreadyOpened = False
    End Sub

    Private Sub RadioButton1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButton1.CheckedChanged
        If Me.RadioButton1.Checked Then
            TextBox2.Enabled = False
        End If
    End Sub

    Private Sub RadioButton2_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButton2.CheckedChanged
        If Me.RadioButton2.Checked Then
            TextBox2.Enabled = True
        End If
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        Dim frm As New frmHelp
        frm.Text = getString.PPTtitle & " " & getString.howItWorks
        frm.RichTextBox1.Text = getString.help
        frm.Show()
    End Sub
#End Region

End Class
End Namespace
