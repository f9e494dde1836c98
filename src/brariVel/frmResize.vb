#Region "Imports"

Imports Word = Microsoft.Office.Interop.Word
Imports Office = Microsoft.Office.Core

#End Region

Namespace brariVel
Public Class frmResize

#Region "Constructor"

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

#End Region

#Region "Variable Declaration"
    ' local Word objects
    Private WordApp As Word.Application = Globals.ThisAddIn.Application
    ''' <summary>
    ''' Field initializers run when the form is built, so this is the document that was active then,
    ''' not the one active when OK is pressed.
    ''' </summary>
    Private WordDoc As Word.Document = WordApp.ActiveDocument
    Private myRange As Word.Range
    Private newRange As Word.Range
    Private myInlineShape As Word.InlineShape
    Private myShape As Word.Shape

    Private ImageCount As Integer = 0
    Private ImageNumber As Integer = 0
    Private InlineImageCount As Integer = 0
    Private ShapeImageCount As Integer = 0
    Private BatchFlag As Boolean = False
    Private sBookmark As String = ""

    ' Are we valid to process? Has the user changed the radio buttons?
    Private ValidProcess As Boolean
#End Region


#Region "Form Control Events"

    ''' <summary>
    ''' If the user never touched the radio buttons, myRange stays as the Load handler left it: the
    ''' selection, or the whole document when nothing was selected.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        ' ImageResize turns the percentage into a whole number with CInt, so text that is no number, below 1 or past
        ' what CInt holds is refused as well.
        If String.IsNullOrEmpty(AdjustAmount.Text) OrElse Not IsNumeric(AdjustAmount.Text) OrElse CDbl(AdjustAmount.Text) < 1 OrElse CDbl(AdjustAmount.Text) > Integer.MaxValue Then
            Beep()
            MsgText.Text = "Size adjustment Percentage must be entered!"
            ' Set as an error message
            MsgText.ForeColor = Color.Red
            ' Set focus on Size Adjustment text box
            Me.AdjustAmount.Focus()
            Beep()

            Return
        End If

        ' Has the user changed the Radio boxes at all?
        If ValidProcess = True Then

            ' Has the user selected the Adjust all Radio Button
            ' Use All of the Document
            If AdjustAll.Checked = True Then
                'Set the range to the whole document
                myRange = WordDoc.Range()
            Else
                ' We are using only the selected text
                'set the range to the selection
                myRange = WordApp.Selection.Range
                'ensure that some text is SELECTED
                If myRange.Start = myRange.End Then
                    MsgText.Text = "You must select only an INLINE IMAGE or IMAGES!"
                    ' Set as an error message
                    MsgText.ForeColor = Color.Red
                    Return
                End If
            End If
        End If

        '   Count all Inline images
        ImageCount = 0
        For Each myInlineShape In myRange.InlineShapes
            ' This pass only counts, so nothing in the document changes when no picture qualifies.
            If (myInlineShape.Type = Word.WdInlineShapeType.wdInlineShapeLinkedPicture) Or (myInlineShape.Type = Word.WdInlineShapeType.wdInlineShapePicture) Then
                ImageCount += 1
            End If
        Next

        ' ShapeRange holds the floating shapes anchored in the range; only pictures and linked
        ' pictures are counted.
        For Each myShape In myRange.ShapeRange
            If myShape.Type = Office.MsoShapeType.msoLinkedPicture Or myShape.Type = Office.MsoShapeType.msoPicture Then
                ImageCount += 1

            End If
        Next

        ' Were there any images?
        If ImageCount = 0 Then
            Beep()
            MsgText.Text = "Found No Images!"
            ' Set as an error message
            MsgText.ForeColor = Color.Red
            Beep()
            Return
        End If

        ' Reset the Image counters
        InlineImageCount = 0
        ShapeImageCount = 0
        BatchFlag = False

        ' Set the form to NORMAL mode (which is default)
        MsgText.ForeColor = Color.Blue
        ' Ensure that the form shows all the changes
        Me.Refresh()

        Cursor.Current = Cursors.WaitCursor
        Cursor.Show()

        For Each myInlineShape In myRange.InlineShapes
            ' Select all Inline images
            If (myInlineShape.Type = Word.WdInlineShapeType.wdInlineShapeLinkedPicture) Or (myInlineShape.Type = Word.WdInlineShapeType.wdInlineShapePicture) Then
                InlineImageCount += 1

                MsgText.Text = "Working on image " & "##: " & InlineImageCount.ToString()
                Me.Refresh()

                newRange = myInlineShape.Range

                'Set the resize amount
                Dim tStyle As Word.Style = newRange.Style
                ' Pictures whose paragraph style name starts with "Table Text" are still counted
                ' and numbered, but get neither a new size nor a border change, since both happen
                ' in ImageResize.
                Dim sName As String = tStyle.NameLocal
                ' Table text images are left as they are
                If Not tStyle.NameLocal.StartsWith("Table Text") Then
                    ' Set the image size
                    Call ImageResize(WordDoc, newRange, "")
                End If
                If BatchFlag = True Then
                    MsgText.Text = "Aborted after image #: " & InlineImageCount.ToString()
                    ' Set as an error message
                    MsgText.ForeColor = Color.Red
                    Beep()
                    Return
                End If
            End If

        Next


        ' Floating pictures only get their border changed here; they are not scaled.
        For Each myShape In myRange.ShapeRange
            If myShape.Type = Office.MsoShapeType.msoLinkedPicture Or myShape.Type = Office.MsoShapeType.msoPicture Then
                ' Select all Shape images

                ' Add to the counters
                InlineImageCount += 1

                ' The counter carries on from the inline loop, so all pictures share one numbering
                ' in the messages.
                MsgText.Text = "Working on image " & "##: " & InlineImageCount.ToString()
                ' Ensure that the form shows all the changes
                Me.Refresh()

                ' SHAPE RESIZING
                myShape.Select()

                ' Add border now?
                Call BorderAdd()

                If BatchFlag = True Then
                    MsgText.Text = "Aborted after image #: " & InlineImageCount.ToString()
                    ' Set as an error message
                    MsgText.ForeColor = Color.Red

                    Beep()

                    Return
                End If
            End If

        Next

        Cursor.Current = Cursors.Default
        Cursor.Show()

        WordApp.ScreenRefresh()

        MsgText.Text = "Finished resizing the images as required."
        ' Set as status message
        MsgText.ForeColor = Color.Blue
        AdjustAmount.Select()
        ' With focus on Cancel, pressing Enter closes the dialog instead of running OK again.
        Cancel_Button.Focus()
        ' Force form to show changes
        Me.Refresh()
        Beep()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub frmResize_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'See if there are any selected images
        myRange = WordApp.Selection.Range
        If myRange.Start = myRange.End Then
            ' No selected text - set for ALL document
            myRange = WordDoc.Content
            AdjustAll.Checked = True
        Else
            'Use current selection as default
            AdjustOnly.Checked = True
        End If

        ' Reset after the radio buttons are set above, because setting AdjustOnly here raises
        ' CheckedChanged and would otherwise look like a change made by the user.
        ValidProcess = False

        Me.Text = My.Resources.MsgStrings.AppTitleAccent
        GroupBox2.Text = My.Resources.MsgStrings.Box5
        AdjustAll.Text = My.Resources.MsgStrings.Rbtn4
        AdjustOnly.Text = My.Resources.MsgStrings.Rbtn5
        Label1.Text = My.Resources.MsgStrings.Lbl4

        GroupBox3.Text = My.Resources.MsgStrings.Box2
        AddBorder.Text = My.Resources.MsgStrings.Rbtn2
        RemoveBorder.Text = My.Resources.MsgStrings.Rbtn3

        OK_Button.Text = My.Resources.MsgStrings.btn2
        Cancel_Button.Text = My.Resources.MsgStrings.btn3
        AdjustAmount.Select()

        MsgText.Text = My.Resources.MsgStrings.Msg3
        ' Set as status message
        MsgText.ForeColor = Color.Blue

    End Sub


    Private Sub ImageResize(ByRef WordDoc As Word.Document, ByRef TheRange As Word.Range, ByRef Width As String)

        'This routine changes images according to a percentage you enter
        'and leaves the image ratios intact.

        Dim CHeight As Single
        Dim nAdjust As Integer
        Dim CRatio As Single


        'Have to check for error in case no image is in the range
        'or the range is zero
        On Error Resume Next

        ' Only the first inline shape in TheRange is changed, so the caller passes the range of a
        ' single picture.
        If TheRange.InlineShapes.Count = 0 Then
            Exit Sub
        End If

        'Set the border options
        With WordApp.Application.Options
            ' These are Word application options, not settings on this picture, so they stay in
            ' effect after the dialog closes.
            .DefaultBorderLineStyle = Word.WdLineStyle.wdLineStyleSingle
            .DefaultBorderLineWidth = Word.WdLineWidth.wdLineWidth025pt
            .DefaultBorderColor = Word.WdColor.wdColorAutomatic
        End With

        If AddBorder.Checked = True Then
            ' it throws an error if no Images exist

            TheRange.InlineShapes(1).Line.Visible = Office.MsoTriState.msoTrue
        Else
            TheRange.InlineShapes(1).Line.Visible = Office.MsoTriState.msoFalse
        End If

        'Images are resized proportionately
        TheRange.InlineShapes(1).LockAspectRatio = Office.MsoTriState.msoTrue


        If Width = "" Then
        Else
            CRatio = CSng(Width)
        End If


        ' ScaleHeight is a percentage of the picture's original height, and the new value is taken
        ' from the current one, so runs compound. For example, at 100 with 50 entered it becomes
        ' 50, and a second run gives 25.
        CHeight = TheRange.InlineShapes(1).ScaleHeight
        ' CInt rounds to the nearest whole number with ties going to even, so "12.5" becomes 12
        ' and "13.5" becomes 14.
        nAdjust = CInt(AdjustAmount.Text)
        CRatio = nAdjust / 100
        CHeight = CHeight * CRatio

        ' With LockAspectRatio set above, Word keeps the width in step with this height.
        TheRange.InlineShapes(1).ScaleHeight = CHeight


        ' End of this image

    End Sub

    ''' <summary>
    ''' Works on the current Selection, so the caller must select the shape before calling this.
    ''' </summary>
    Private Sub BorderAdd()

        If AddBorder.Checked = True Then
            ' Add border now
            WordApp.Selection.ShapeRange.Line.Visible = Office.MsoTriState.msoTrue
            WordApp.Selection.ShapeRange.Line.Style = Office.MsoLineStyle.msoLineSingle
            WordApp.Selection.ShapeRange.Line.Weight = 2.0F
        Else
            WordApp.Selection.ShapeRange.Line.Visible = Office.MsoTriState.msoFalse
        End If


        ' Collapsing leaves the caret after the shape, so the shape is no longer selected when the
        ' next one is handled.
        WordApp.Selection.Collapse(Word.WdCollapseDirection.wdCollapseEnd)


    End Sub


#End Region


#Region "OK_Button Form RadioButton Events"

    Private Sub AdjustAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AdjustAll.CheckedChanged
        ValidProcess = True
    End Sub

    Private Sub AdjustOnly_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AdjustOnly.CheckedChanged
        ValidProcess = True
    End Sub

#End Region

#Region "Help Click Actions"


    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        Dim frm As New frmHelp
        frm.Text = My.Resources.MsgStrings.AppTitleAccent & "##: " & " (Idx=10):"
        frm.RichTextBox1.Text = My.Resources.MsgStrings.Msg5
        frm.Show()
    End Sub

#End Region

End Class
End Namespace
