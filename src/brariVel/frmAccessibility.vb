Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Word

Namespace brariVel
Public Class frmAccessibility

    ' "app" is the Microsoft Office application object (Word, in this case), and "doc" represents the 
    ' target document.
    Dim app As Word.Application = Globals.ThisAddIn.Application
    ''' <summary>
    ''' Field initializers run when the form is built, so doc stays the document active at that
    ''' moment, even if the user switches documents later.
    ''' </summary>
    Dim doc As Word.Document = app.ActiveDocument

    Dim objRange As Word.Range

    Dim docSelectionFlag As Boolean
    Dim StartFound As Boolean = False
    Dim FormulaResultFound As Boolean = False
    Dim EquationFound As Boolean = False

    Dim startLoopCount As Integer = 0
    Dim FormulaLoopCount As Integer = 0
    Dim EquationLoopCount As Integer = 0
    Dim IDcount As Integer = 0
    Dim objectT As Word.Range



    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        MsgText.Text = ActionMsg
        MsgText.ForeColor = Drawing.Color.Blue
        If docSelectionFlag = True Then

            If DocAll.Checked = True Then
                objRange = doc.Range()
            Else
                objRange = app.Selection.Range

                ' An empty selection, where Start equals End, is rejected before any processing.
                If (objRange.Start = objRange.End) Then
                    MsgText.Text = ErrMsgNoSelection
                    MsgText.ForeColor = Drawing.Color.Red
                    Exit Sub
                End If 'objRange.Start...
            End If
        End If

        ' Review and edit does not start here; it starts from Begin.
        If AutoGenerate.Checked = True Then
            StartProcessing()         'The main part of the Accessibility utility.
            '-------------------------------------------------
            ' Let the user know that the selection reached
            ' The end of the document
            '------------------------------------------------- 

            Beep()
            MsgText.Text = MsgDone
            MsgText.ForeColor = Drawing.Color.Blue

        End If
    End Sub

    Private Sub Begin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Begin.Click
        FormulaLoopCount = 0
        startLoopCount = 0
        EquationLoopCount = 0

        ' Index 0 is handled as "Select all" in ObjListBox1_SelectedIndexChanged, so only 1
        ' through 8 are scanned. If none is checked, the flags keep their earlier values.
        For index As Integer = 1 To 8
            If ObjListBox1.GetItemChecked(index) Then
                StartFound = True
                FormulaResultFound = True
                EquationFound = True
                ' Whether EquationFound stays set depends only on index 7.
                If ObjListBox1.GetItemChecked(7) = False Then
                    EquationFound = False                                                           'I.E. do not process Equations
                End If
            End If
        Next

        Begin.Enabled = False
        Button_Apply.Enabled = True
        Button_Back.Enabled = True
        ' PerformClick does nothing on a disabled button, so Next has to be enabled before the
        ' click below.
        Button_Next.Enabled = True

        Button_Next.PerformClick()

    End Sub


    Private Sub Button_Back_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Back.Click
        ' The ElseIf order means the first category whose flag is set gets the step back, in the
        ' order start, formula, equation.
        If (StartFound = True) Then
            startLoopCount = startLoopCount - 2             '-2 because of the "Node" methodology
            ' The clamp makes Back on the first item show the first item again. For example, 1 - 2
            ' = -1 becomes 0.
            If (startLoopCount < 0) Then
                startLoopCount = 0
            End If
            Button_Next.PerformClick()

        ElseIf (FormulaResultFound = True) Then
            FormulaLoopCount = FormulaLoopCount - 2         '-2 because of the "Node" methodology
            If (FormulaLoopCount < 0) Then
                FormulaLoopCount = 0
                ' When the formula counter runs out, the step back moves into the start category,
                ' but only if it has been advanced.
                If (startLoopCount > 0) Then
                    StartFound = True
                    startLoopCount = startLoopCount - 2
                End If
            End If
            Button_Next.PerformClick()
        ElseIf (EquationFound = True) Then
            EquationLoopCount = EquationLoopCount - 2       '-2 because of the "Node" methodology
            If (EquationLoopCount < 0) Then
                EquationLoopCount = 0
                If (FormulaLoopCount > 0) Then
                    FormulaResultFound = True
                    FormulaLoopCount = FormulaLoopCount - 2
                ElseIf (startLoopCount > 0) Then
                    StartFound = True
                    startLoopCount = startLoopCount - 2
                End If
            End If
            ' Collapsing the selection and giving Word focus, then pumping messages, lets Word
            ' redraw before the next item is shown. Other queued clicks can also run inside
            ' DoEvents.
            app.Selection.Collapse(Word.WdCollapseDirection.wdCollapseStart)
            app.ActiveDocument.Activate()
            System.Windows.Forms.Application.DoEvents()


            Button_Next.PerformClick()

        End If
    End Sub

    Private Sub frmAccessibility_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '
        '
        ' Set the current range of the selection of description and title
        '
        '
        If app.Selection.Start = app.Selection.End Then
            objRange = doc.Range()

        Else
            objRange = app.Selection.Range
        End If

        ' The designer's DocAll.Checked = True already fired DocAll_CheckedChanged and set this
        ' flag, so it is reset here. Until the user touches a range option, OK keeps the range
        ' chosen above.
        docSelectionFlag = False
        Me.Text = TitleStr
        GroupBox_DocRange.Text = DocRangeStr
        DocAll.Text = DocAllStr
        DocSelective.Text = DocSelectiveStr
        GroupBox_ObjList.Text = ObjListStr
        GroupBox_Action.Text = ActionStr
        AutoGenerate.Text = AutoGenerateStr
        ReviewAndEdit.Text = ReviewAndEditStr
        GroupBox_ExistingText.Text = ReplaceTextStr
        ReplaceDoNot.Text = ReplaceDoNotStr
        ReplaceExisting.Text = ReplaceStr
        GroupBox_ReviewAndEditPane.Text = ReviewAndEditPaneStr
        Label_Description.Text = DescriptionStr
        Label_Title.Text = TitleObjStr
        Button_Apply.Text = ApplyStr
        OK_Button.Text = OkayStr
        MsgText.Text = ActionMsg
        MsgText.ForeColor = Drawing.Color.Blue

        'Make the proper object types available to be checked

        ObjListBox1.Items.Add(SelectAllStr)             'Select all
        ObjListBox1.Items.Add(PictureStr)               'Pictures
        ObjListBox1.Items.Add(GraphStr)                 'Graphs
        ObjListBox1.Items.Add(FlowChartStr)             'FlowCharts
        ObjListBox1.Items.Add(SmartArtStr)              'Smart Art
        ObjListBox1.Items.Add(Table_Str)                'Tables
        ObjListBox1.Items.Add(MathMLFormulaStr)         'MathML Formulas, such as limit, integral, partial, etc.
        ObjListBox1.Items.Add(Math_Equation_str)        'Exponents, Subscripts, Divide symbol, etc.
        ObjListBox1.Items.Add(HyperLinkStr)             'Hyperlinks
        ObjListBox1.Items.Add(HeaderLevelStr)           ''Heading levels 1 through 5 - not part of 508


        ' The check must come before SetSelected. The selection change runs
        ' ObjListBox1_SelectedIndexChanged, which sees index 0 checked and checks items 1 through
        ' 8 as well.
        ObjListBox1.SetItemChecked(0, True)                    'Select all
        ObjListBox1.SetSelected(0, True)


        AutoGenerate.Checked = True
        ReplaceDoNot.Checked = True
        OK_Button.Focus()   'Focus the OK_Button
    End Sub

    Private Sub ObjListBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ObjListBox1.SelectedIndexChanged
        Dim selInd As Integer

        selInd = ObjListBox1.SelectedIndex

        If selInd = 0 Then
            'User wanted to "Select all" objects.
            'This clicked "Action" must determine if it is to be set or to be cleared.
            If ObjListBox1.GetItemChecked(0) = True Then
                'If "Select all" is to be set, then set all of them.
                For Indx As Integer = 1 To 8
                    ObjListBox1.SetItemChecked(Indx, True)
                Next
            Else
                'If "Select all" is to be cleared, then clear them all!
                For Indx As Integer = 0 To 8
                    ObjListBox1.SetItemChecked(Indx, False)
                Next
            End If
        Else
            'User clicked a single item, what do we do with it?
            If ObjListBox1.GetItemChecked(selInd) = False Then
                'Currently not checked, then turn it on.
                ObjListBox1.SetItemChecked(selInd, True)        'Select all, or, just this one?
            Else
                'Currently is checked, then turn it off.
                ObjListBox1.SetItemChecked(selInd, False)
                ' Unchecking any single item also unchecks index 0, so "Select all" never shows
                ' while an item is off.
                ObjListBox1.SetItemChecked(0, False)            'If this is off, then "Select All" should be off too.
            End If
        End If
    End Sub

    Private Sub DocAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DocAll.CheckedChanged
        ' Either option marks the range as changed so that OK reads it again.
        docSelectionFlag = True
    End Sub

    Private Sub DocSelective_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DocSelective.CheckedChanged
        docSelectionFlag = True
    End Sub


    Private Sub AutoGenerate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutoGenerate.CheckedChanged
        ' Only the newly checked button acts; ReviewAndEdit_CheckedChanged sets the opposite
        ' state.
        If AutoGenerate.Checked = True Then
            GroupBox_ExistingText.Enabled = True
            GroupBox_ReviewAndEditPane.Enabled = False
            OK_Button.Enabled = True
        End If
    End Sub

    '
    ' This code enables to buttons to make changes or next or cancel the review and edit process.
    '
    Private Sub ReviewAndEdit_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReviewAndEdit.CheckedChanged
        If ReviewAndEdit.Checked = True Then
            GroupBox_ExistingText.Enabled = False
            GroupBox_ReviewAndEditPane.Enabled = True
            ' Navigation stays off until Begin resets the counters.
            Button_Next.Enabled = False
            Button_Back.Enabled = False
            Button_Apply.Enabled = False
            OK_Button.Enabled = False
            Begin.Enabled = True
        End If
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' Each click opens a new, non-modal help window.
        Dim frmHelp As frmHelp = New frmHelp
        frmHelp.Text = TitleStr + " " + AccessibilityHelp
        frmHelp.RichTextBox1.Text = AccessibilityMsg
        frmHelp.Show()
    End Sub

    Private Sub StartProcessing()
        ' Each checked object gets a title and description made from its kind; existing texts stay unless Replace is chosen.
        Dim n As New Dictionary(Of String, Integer)
        For Each item In CheckedObjects()
            If n.ContainsKey(item(0)) Then
                n(item(0)) = n(item(0)) + 1
            Else
                n(item(0)) = 1
            End If
            Dim title As String = item(0) & " " & n(item(0))
            Dim descr As String = title
            If TypeOf item(1) Is Word.Hyperlink Then descr = item(1).Address
            Dim alt As String() = GetAltText(item(1))
            If ReplaceExisting.Checked OrElse (alt(0) = "" AndAlso alt(1) = "") Then SetAltText(item(1), title, descr)
        Next
    End Sub

    ''' <summary>The objects in objRange of the checked kinds, each as {kind name, object}.</summary>
    Private Function CheckedObjects() As List(Of Object())
        Dim found As New List(Of Object())
        For Each s As Word.InlineShape In objRange.InlineShapes
            Dim kind As Integer = 0
            If s.HasChart = Microsoft.Office.Core.MsoTriState.msoTrue Then
                kind = 2
            ElseIf s.HasSmartArt = Microsoft.Office.Core.MsoTriState.msoTrue Then
                kind = 4
            ElseIf s.Type = Word.WdInlineShapeType.wdInlineShapePicture OrElse s.Type = Word.WdInlineShapeType.wdInlineShapeLinkedPicture Then
                kind = 1
            End If
            If kind > 0 AndAlso ObjListBox1.GetItemChecked(kind) Then found.Add({ObjListBox1.Items(kind), s})
        Next
        For Each s As Word.Shape In objRange.ShapeRange
            Dim kind As Integer = 0
            Select Case s.Type
                Case Microsoft.Office.Core.MsoShapeType.msoPicture, Microsoft.Office.Core.MsoShapeType.msoLinkedPicture : kind = 1
                Case Microsoft.Office.Core.MsoShapeType.msoChart : kind = 2
                Case Microsoft.Office.Core.MsoShapeType.msoAutoShape, Microsoft.Office.Core.MsoShapeType.msoGroup : kind = 3
                Case Microsoft.Office.Core.MsoShapeType.msoSmartArt : kind = 4
            End Select
            If kind > 0 AndAlso ObjListBox1.GetItemChecked(kind) Then found.Add({ObjListBox1.Items(kind), s})
        Next
        If ObjListBox1.GetItemChecked(5) Then
            For Each t As Word.Table In objRange.Tables
                found.Add({ObjListBox1.Items(5), t})
            Next
        End If
        ' MathML (6), Equations (7) and Headings (9) get no alt text: Word has no property for it.
        If ObjListBox1.GetItemChecked(8) Then
            For Each h As Word.Hyperlink In objRange.Hyperlinks
                found.Add({ObjListBox1.Items(8), h})
            Next
        End If
        Return found
    End Function

    ''' <summary>{title, description} of a shape, table or hyperlink (a hyperlink has only its screen tip).</summary>
    Private Function GetAltText(ByVal o As Object) As String()
        If TypeOf o Is Word.Table Then Return {o.Title, o.Descr}
        If TypeOf o Is Word.Hyperlink Then Return {"", o.ScreenTip}
        Return {o.Title, o.AlternativeText}
    End Function

    Private Sub SetAltText(ByVal o As Object, ByVal title As String, ByVal descr As String)
        If TypeOf o Is Word.Table Then
            o.Title = title
            o.Descr = descr
        ElseIf TypeOf o Is Word.Hyperlink Then
            o.ScreenTip = descr
        Else
            o.Title = title
            o.AlternativeText = descr
        End If
    End Sub

    Dim reviewObjects As List(Of Object())

    Private Sub Button_Next_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Next.Click
        ' startLoopCount is the next node to show; Back steps it back 2 to show the one before.
        If startLoopCount = 0 Then reviewObjects = CheckedObjects()
        If startLoopCount < reviewObjects.Count Then
            Dim item = reviewObjects(startLoopCount)
            Dim alt As String() = GetAltText(item(1))
            TextBox_Title.Text = alt(0)
            TextBox_Description.Text = alt(1)
            MsgText.Text = item(0) & " " & (startLoopCount + 1) & " / " & reviewObjects.Count
            startLoopCount = startLoopCount + 1
        Else
            startLoopCount = reviewObjects.Count + 1
            TextBox_Title.Text = ""
            TextBox_Description.Text = ""
            Beep()
            MsgText.Text = MsgDone
        End If
        MsgText.ForeColor = Drawing.Color.Blue
        Button_Apply.Enabled = startLoopCount <= reviewObjects.Count
    End Sub

    Private Sub Button_Apply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Apply.Click
        ' Writes the pane's texts to the object shown last, then moves on.
        If startLoopCount < 1 OrElse startLoopCount > reviewObjects.Count Then Exit Sub
        SetAltText(reviewObjects(startLoopCount - 1)(1), TextBox_Title.Text, TextBox_Description.Text)
        Button_Next.PerformClick()
    End Sub
End Class
End Namespace
