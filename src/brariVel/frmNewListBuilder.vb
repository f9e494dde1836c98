' Builds a list in the active Word document from paragraphs of chosen styles. Style names typed
' into a text box go into a list box. Apply highlights the paragraphs whose style matches and
' records each one's prior highlight in marked. Next copies those paragraphs, in document order,
' to the place where the selection was when the form loaded. Load must run before the buttons,
' since it sets the document and ranges they all use.
Imports System.Windows.Forms
Imports _Application = Microsoft.Office.Interop.Word._Application
Imports Microsoft.Office.Interop.Word
Imports Microsoft.VisualBasic

Namespace brariVel
Partial Public Class frmNewList


    Dim objWorkingDoc As Document
    Dim objOrigRge As Range
    Dim objWorkingRge As Range
    Dim marker As String
    Dim numVar As Integer
    Dim myStyle As Style
    ''' <summary>
    ''' Each entry pairs a range that Apply highlighted with the highlight it had just before.
    ''' Entries are only ever added, so a paragraph marked twice appears twice.
    ''' </summary>
    Dim marked As New List(Of KeyValuePair(Of Range, WdColorIndex))

    Public Sub New()
        InitializeComponent()
        ' Load, Disposed, Apply and Next are wired here rather than through Handles clauses.
        AddHandler Me.Load, AddressOf frmNewList_Load
        AddHandler Me.Disposed, AddressOf frmNewList_Disposed
        AddHandler Button_Apply.Click, AddressOf Button_Apply_Click
        AddHandler Button_Next.Click, AddressOf Button_Next_Click
    End Sub


    Private Sub PictureBox1_Click(sender As Object, e As System.EventArgs) Handles PictureBox1.Click
        Dim helpForm = New frmHelp
        helpForm.Text = ThisAddIn.GetProductName() + " Help" + ThisAddIn.GetProductVersion()
        helpForm.RichTextBox1.Text = ThisAddIn.ShowHelp_FindList()
        helpForm.Show()
    End Sub

        Private Sub Button_AddPara_Click(sender As System.Object, e As System.EventArgs) Handles Button_AddPara.Click

            Try

                ' The body ends in Exit Do, so it runs at most once and acts as an If. A paragraph
                ' is added only when the original range does not end where its last paragraph
                ' ends.
                Do Until objOrigRge.End = objOrigRge.Paragraphs.Last.Range.End
                    objOrigRge.Paragraphs.Add()
                    Exit Do
                Loop

                objOrigRge.InsertParagraphBefore()

                ' The insertion range is reset from the original range, so Next starts copying at
                ' the prepared place.
                objWorkingRge = objOrigRge.Duplicate

            Catch ex As Exception

                MsgBox(ex.Message, MsgBoxStyle.OkOnly, "Error in Subroutine AddPara!")

            End Try


        End Sub
        Private Sub Button_AddToList_Click(sender As System.Object, e As System.EventArgs) Handles Button_AddToList.Click
            Try

                marker = TextBox_Style.Text

                ' The box is cleared even when its text is empty, and then nothing is listed.
                ' Duplicate names are accepted.
                TextBox_Style.Text = Nothing

                If String.IsNullOrEmpty(marker) Then
                    Exit Sub
                End If
                ListBox1.Items.Add(marker)

                numVar = numVar + 1

                Exit Sub

            Catch ex As Exception

                MsgBox(ex.Message, MsgBoxStyle.OkOnly, "Error in Subroutine AddList!")

            End Try
        End Sub
        Private Sub Button_Back_Click(sender As System.Object, e As System.EventArgs) Handles Button_Back.Click

            objWorkingDoc = Globals.ThisAddIn.Application.ActiveDocument
            objWorkingRge = objWorkingDoc.Range.Duplicate
            Dim defaultStyle As Style

            ' Clears highlighting across the whole document. marked is left as it is, so closing
            ' the form still puts back the recorded highlights.
            objWorkingRge.HighlightColorIndex = 0

            With objWorkingRge.Find
                .ClearFormatting()
                With .Replacement
                    defaultStyle = objWorkingDoc.Styles.Item("Normal")
                    .ClearFormatting()
                    .Style = defaultStyle
                End With
                ' Replace:=2 is wdReplaceAll, so with no search formatting set, every match gets
                ' the Normal style.
                .Execute(Replace:=2)
            End With

        End Sub


    Private Sub frmNewList_Load(sender As System.Object, e As System.EventArgs)
        ' The list goes where the selection is when the form opens; Add Paragraph makes room there.
        objWorkingDoc = Globals.ThisAddIn.Application.ActiveDocument
        objOrigRge = Globals.ThisAddIn.Application.Selection.Range
        objWorkingRge = objOrigRge.Duplicate
    End Sub

    Private Sub frmNewList_Disposed(sender As System.Object, e As System.EventArgs)
        ' The marking shows only while the form is open: what Apply marked gets back, last first, the highlight it had before.
        For i As Integer = marked.Count - 1 To 0 Step -1
            marked(i).Key.HighlightColorIndex = marked(i).Value
        Next
        objWorkingDoc = Nothing
        objOrigRge = Nothing
        objWorkingRge = Nothing
    End Sub

    ''' <summary>The ranges of the paragraphs whose style is chosen: the selected styles, or all listed ones when none is selected.</summary>
    Private Function ChosenParagraphs() As List(Of Range)
        Dim names As IList = ListBox1.Items
        ' A selection narrows the names to search for. An empty list gives an empty result.
        If ListBox1.SelectedItems.Count > 0 Then names = ListBox1.SelectedItems
        Dim found As New List(Of Range)
        For Each p As Paragraph In objWorkingDoc.Paragraphs
            Dim styleName As String = CType(p.Style, Style).NameLocal
            For Each sName As String In names
                ' The match is ordinal and case-insensitive, so "heading 1" matches Heading 1.
                ' Exit For keeps a paragraph from being added twice when its style is listed
                ' twice.
                If String.Equals(sName, styleName, StringComparison.OrdinalIgnoreCase) Then
                    found.Add(p.Range)
                    Exit For
                End If
            Next
        Next
        Return found
    End Function

    Private Sub Button_Apply_Click(sender As System.Object, e As System.EventArgs)
        ' Marks the paragraphs of the chosen styles.
        If ListBox1.Items.Count = 0 Then
            MsgBox("Add a paragraph style to the list first.", MsgBoxStyle.OkOnly, "List Builder")
            Exit Sub
        End If
        Dim found As List(Of Range) = ChosenParagraphs()
        For Each rge As Range In found
            ' The highlight is recorded before it is overwritten, so Disposed and Next can recover
            ' it.
            marked.Add(New KeyValuePair(Of Range, WdColorIndex)(rge, rge.HighlightColorIndex))
            rge.HighlightColorIndex = 4
        Next
        MsgText.Text = found.Count & " paragraph(s) found."
    End Sub

    Private Sub Button_Next_Click(sender As System.Object, e As System.EventArgs)
        ' Copies the paragraphs of the chosen styles, in document order, to the list place.
        If ListBox1.Items.Count = 0 Then
            MsgBox("Add a paragraph style to the list first.", MsgBoxStyle.OkOnly, "List Builder")
            Exit Sub
        End If
        Dim found As List(Of Range) = ChosenParagraphs()
        ' Collapsing to the start makes the first copy go in front of any text the range covers
        ' instead of replacing it.
        objWorkingRge.Collapse(WdCollapseDirection.wdCollapseStart)
        For Each rge As Range In found
            ' Assigning FormattedText makes the working range span the inserted copy. The
            ' highlight below then applies to that copy, and the collapse to the end places the
            ' next copy after it.
            objWorkingRge.FormattedText = rge.FormattedText
            ' The copy takes the highlight its source had before Apply marked it.
            For Each m As KeyValuePair(Of Range, WdColorIndex) In marked
                ' The first matching entry is the earliest record, the highlight from before any
                ' Apply. A paragraph with no entry keeps the highlight copied with it.
                If m.Key.Start = rge.Start AndAlso m.Key.End = rge.End Then
                    objWorkingRge.HighlightColorIndex = m.Value
                    Exit For
                End If
            Next
            objWorkingRge.Collapse(WdCollapseDirection.wdCollapseEnd)
        Next
        MsgText.Text = found.Count & " paragraph(s) listed."
    End Sub
    End Class

End Namespace
