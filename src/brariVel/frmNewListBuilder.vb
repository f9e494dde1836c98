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

    Public Sub New()
        InitializeComponent()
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

                ' Exit Do makes this loop run at most once, so a paragraph is added only when the
                ' range does not already end at its last paragraph. objOrigRge must be set first,
                ' or the error goes to the message box.
                Do Until objOrigRge.End = objOrigRge.Paragraphs.Last.Range.End
                    objOrigRge.Paragraphs.Add()
                    Exit Do
                Loop

                objOrigRge.InsertParagraphBefore()

                ' Duplicate gives an independent range, so later changes to objWorkingRge leave
                ' objOrigRge where it is.
                objWorkingRge = objOrigRge.Duplicate

            Catch ex As Exception

                MsgBox(ex.Message, MsgBoxStyle.OkOnly, "Error in Subroutine AddPara!")

            End Try


        End Sub
        Private Sub Button_AddToList_Click(sender As System.Object, e As System.EventArgs) Handles Button_AddToList.Click
            Try

                marker = TextBox_Style.Text

                TextBox_Style.Text = Nothing

                If String.IsNullOrEmpty(marker) Then
                    Exit Sub
                End If
                ListBox1.Items.Add(marker)

                ' numVar counts only the names actually added; blank input returns early and is
                ' not counted.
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

            objWorkingRge.HighlightColorIndex = 4

            ' Word keeps Find formatting between searches, so both sides are cleared before Normal
            ' becomes the replacement style.
            With objWorkingRge.Find
                .ClearFormatting()
                With .Replacement
                    defaultStyle = objWorkingDoc.Styles.Item("Normal")
                    .ClearFormatting()
                    .Style = defaultStyle
                End With
                .Execute(Replace:=2)
            End With

        End Sub


    
    Private Sub frmNewList_Load(sender As Object, e As EventArgs)
        Throw New NotImplementedException("Documents (issue 9): frmNewList_Load")
    End Sub

    Private Sub frmNewList_Disposed(sender As Object, e As EventArgs)
        Throw New NotImplementedException("Documents (issue 9): frmNewList_Disposed")
    End Sub

    Private Sub Button_Apply_Click(sender As Object, e As EventArgs)
        Throw New NotImplementedException("Documents (issue 9): Button_Apply_Click")
    End Sub

    Private Sub Button_Next_Click(sender As Object, e As EventArgs)
        Throw New NotImplementedException("Documents (issue 9): Button_Next_Click")
    End Sub
End Class

End Namespace
