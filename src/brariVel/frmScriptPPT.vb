' A dialog that chooses how a slide-scripting job between Word and PowerPoint begins: build a Word
' outline from a presentation, edit an existing outline, or start a new template at a chosen slide
' size. On load it stores the active Word document and defaults to a new standard-size template.
' Start validates the choice, hides the dialog, runs one routine and then closes the dialog. The
' size options are disabled by either PowerPoint-based choice and re-enabled for a new template.
Option Explicit On
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Word
Imports Microsoft.Office.Interop.PowerPoint
Namespace brariVel
Public Class frmScriptPPT
    Dim doc As Document
    Dim rng As Range
    Dim pApp As PowerPoint.Application
    Dim ppt As Presentation
    Dim initialLoad As Boolean = True, newPPT As Boolean = False, opnPPT As Boolean = False, SlideWide As Boolean
    ''' <summary>
    ''' Both paths are rooted in the user's Documents folder; the working folder ends with a
    ''' separator so file names can be appended directly.
    ''' </summary>
    Dim fName As String = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
    Dim wrkDir As String = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\pririNo-PPT-Temp\"

    Private Sub frmScriptPPT_Load(sender As Object, e As EventArgs) Handles Me.Load
        MsgText.Text = My.Resources.ForHelp
        Radio_NewFromWord.Checked = True
        Radio_Standard.Checked = True
        Radio_Widescreen.Checked = False
        ' The document active when the dialog opens.
        doc = wApp.ActiveDocument
        doc.Activate()
        Button_Start.Focus()
        Button_Start.Select()
    End Sub

    Private Sub Button_Start_Click(sender As Object, e As EventArgs) Handles Button_Start.Click
        MsgText.Text = ""
        MsgText.ForeColor = Color.Blue
        ' The error shows only when no size and neither PowerPoint-based option is checked; with
        ' Standard checked, as load sets it, the first clause is False and the dialog proceeds.
        If (Radio_Standard.Checked = False And Radio_Widescreen.Checked = False) _
            AndAlso (Radio_NewFromPPT.Checked = False And Radio_EditExisting.Checked = False) Then
            MsgText.Text = My.Resources.frmScriptPPT_SlideSize
            MsgText.ForeColor = Color.Red
            Beep()
        Else
            ' The dialog stays hidden while the chosen routine runs and closes only after it
            ' returns.
            Me.Hide()

            If Radio_NewFromPPT.Checked Then 'build an outline document in Word using a PPT file
                CreateScriptDocFromPPT()
            Else
                If Radio_EditExisting.Checked Then 'Open and edit an existing scripting outline template
                    OpenExistingScriptDocument()
                Else 'start a new scripting template document in Word
                    ' The slide size is handed to DocCreate, not this form's own SlideWide field,
                    ' and only for a new template.
                    DocCreate.SlideWide = Radio_Widescreen.Checked
                    StartNewScriptTemplateDocument()
                End If
            End If

            Me.Close()
        End If

    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        ' The help window is shown modeless, so this dialog stays usable while it is open.
        Dim helpForm As New frmHelp
        helpForm.Text = My.Resources.rLbl_PPTscript_Button & " " & My.Resources.rLbl_Group8
        helpForm.RichTextBox1.Text = My.Resources.frmScript_Help
        helpForm.Show()
    End Sub

    Private Sub Radio_NewFromWord_CheckedChanged(sender As Object, e As EventArgs) Handles Radio_NewFromWord.CheckedChanged
        If Radio_NewFromWord.Checked = True Then
            Radio_Standard.Enabled = True
            Radio_Widescreen.Enabled = True
        End If
    End Sub
    Private Sub Radio_NewFromPPT_CheckedChanged(sender As Object, e As EventArgs) Handles Radio_NewFromPPT.CheckedChanged
        If Radio_NewFromPPT.Checked = True Then
            Radio_Standard.Enabled = False
            Radio_Widescreen.Enabled = False
        End If
    End Sub

    Private Sub Radio_EditExisting_CheckedChanged(sender As Object, e As EventArgs) Handles Radio_EditExisting.CheckedChanged
        If Radio_EditExisting.Checked = True Then
            Radio_Standard.Enabled = False
            Radio_Widescreen.Enabled = False
        End If
    End Sub

End Class
End Namespace
