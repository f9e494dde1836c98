' A Word add-in dialog lets the user pick formatting kinds and Word languages, and saves the
' choice as one pipe-separated string in a settings file. On load, the form reads that file, ticks
' the matching check boxes and fills a sorted, checkable list of Word's languages. On OK, the
' ticked boxes and languages are written back in the same format. The file path is
' ThisAddIn.ALVOVOMasters joined with ThisAddIn.ProEditorFile. The list shows local names, but the
' file stores numeric language IDs.
Imports Microsoft.Office.Core
Imports System.IO
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Word
Namespace brariVel
Public Class frmEditorPref

    Inherits System.Windows.Forms.Form

    Dim ap As Word.Application = Globals.ThisAddIn.Application
    Private lan As Language

    Dim corlan As MsoLanguageID
    ''' <summary>
    ''' Both arrays are sized from ap.Languages.Count, so they hold Count+1 rows. The four columns
    ''' of languageFields hold the local name, name, ID and check flag.
    ''' </summary>
    Dim languageEntries(ap.Languages.Count) As String
    Dim languageFields(ap.Languages.Count, 3) As String

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim sText As String = ""

        ' Each ticked box appends its keyword and a separator. For example, Bold and Spelling
        ' ticked gives "Bold|Spelling|" before any language IDs are added.
        If CheckBox_Bold.Checked = True Then sText = sText & "Bold" & "|"
        If CheckBox_Italic.Checked = True Then sText = sText & "Italic" & "|"
        If CheckBox_Underline.Checked = True Then sText = sText & "Underline" & "|"
        If CheckBox_FontColor.Checked = True Then sText = sText & "FontColor" & "|"
        If CheckBox_Pattern.Checked = True Then sText = sText & "Pattern" & "|"
        If CheckBox_Spelling.Checked = True Then sText = sText & "Spelling" & "|"

        Dim I As Integer
        For I = 0 To List_Languages.Items.Count - 1
            If List_Languages.GetItemChecked(I) = True Then
                ' The list holds only local names, so the ID is recovered from the first Word
                ' language whose NameLocal matches the item.
                For Each lan In ap.Languages
                    If lan.NameLocal = List_Languages.Items(I) Then
                        sText = sText & CStr(lan.ID) & "|"
                        Exit For
                    End If
                Next
            End If
        Next
        ' Drops the trailing separator. If nothing is ticked, the string stays empty and an empty
        ' file is written.
        If sText.EndsWith("|") = True Then sText = LSet(sText, Len(sText) - 1)
        ' Creates the folder from the part of the path up to its last backslash, so WriteAllText
        ' does not fail on a missing directory.
        Directory.CreateDirectory(Mid(ThisAddIn.ALVOVOMasters & ThisAddIn.ProEditorFile, 1, InStrRev(ThisAddIn.ALVOVOMasters & ThisAddIn.ProEditorFile, "\")))
        File.WriteAllText(ThisAddIn.ALVOVOMasters & ThisAddIn.ProEditorFile, sText)

        ' Lets a caller using ShowDialog see that settings were saved. Cancel writes nothing.
        DialogResult = System.Windows.Forms.DialogResult.OK
        Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        DialogResult = System.Windows.Forms.DialogResult.Cancel
        Close()
    End Sub

    Private Sub frmEditorPref_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' Errors before the On Error Resume Next below jump to einde. Errors after it are skipped
        ' silently.
        On Error GoTo einde
        Dim ReadFromFile As String = vbNullString
        If File.Exists(ThisAddIn.ALVOVOMasters & ThisAddIn.ProEditorFile) = True Then
            ReadFromFile = File.ReadAllText(ThisAddIn.ALVOVOMasters & ThisAddIn.ProEditorFile)
        Else
            'no file available use default settings
        End If

        Dim c() As String = Nothing
        ' An empty string equals Nothing in VB, so an empty file leaves c as Nothing and no box
        ' ticked. Numeric language IDs in c match no Case and are ignored here.
        If ReadFromFile <> Nothing Then
            'overrule default settings with settings from file
            c = Split(ReadFromFile, "|")
            For I As Integer = 0 To UBound(c)
                Select Case c(I)
                    Case "Bold" : CheckBox_Bold.Checked = True
                    Case "Italic" : CheckBox_Italic.Checked = True
                    Case "Underline" : CheckBox_Underline.Checked = True
                    Case "FontColor" : CheckBox_FontColor.Checked = True
                    Case "Pattern" : CheckBox_Pattern.Checked = True
                    Case "Spelling" : CheckBox_Spelling.Checked = True
                End Select
            Next
        End If

        Dim id As Integer
        For Each lan In ap.Languages
            Dim Check As Integer
            ' The no-proofing entry gets no slot and does not advance id.
            If lan.ID <> WdLanguageID.wdNoProofing Then
                Check = 0
                If c IsNot Nothing Then
                    For I As Integer = 0 To UBound(c)
                        ' The flag becomes 1 when this language's ID text appears anywhere among
                        ' the saved tokens.
                        If CStr(lan.ID) = c(I) Then
                            Check = 1
                        End If
                    Next
                End If

                ' A language with an empty local name leaves its slot empty, but id still
                ' advances.
                If lan.NameLocal <> "" Then
                    languageEntries(id) = lan.NameLocal & "|" & lan.Name & "|" & lan.ID & "|" & Check
                End If

                id = id + 1
                ' Stops id from passing the last index of languageEntries.
                If id > ap.Languages.Count Then Exit For
            End If
        Next

        'sort the list of available languages alphabetically
        Array.Sort(languageEntries)


        Dim LanString() As String
        On Error Resume Next
        ' After the sort, entries are ordered by local name, because it is their first field.
        ' Empty slots sort first and are skipped.
        For i As Integer = 0 To UBound(languageEntries)
            If languageEntries(i) <> "" Then
                LanString = Split(languageEntries(i), "|")
                languageFields(i, 0) = LanString(0)
                languageFields(i, 1) = LanString(1)
                languageFields(i, 2) = LanString(2)
                languageFields(i, 3) = LanString(3)
                List_Languages.Items.Add(languageFields(i, 0))
                ' The item just added is the last one, so it is checked by index Count-1.
                If CDbl(languageFields(i, 3)) = 1 Then
                    Me.List_Languages.SetItemChecked(Me.List_Languages.Items.Count - 1, True)
                End If
            End If
        Next

        MsgText.Text = My.Resources.TRPreferencesSelect
        MsgText.ForeColor = Color.Blue

        Me.Text = My.Resources.TRPreferencesTitleForm
        Me.GroupBox1.Text = My.Resources.TRPreferencesAutocorrect
        Me.CheckBox_Bold.Text = My.Resources.TRPreferences_Bold
        Me.CheckBox_FontColor.Text = My.Resources.TRPreferences_FontColor
        Me.CheckBox_Italic.Text = My.Resources.TRPreferences_Italic
        Me.CheckBox_Pattern.Text = My.Resources.TRPreferences_Pattern
        Me.CheckBox_Spelling.Text = My.Resources.TRPreferences_Spelling
        Me.CheckBox_Underline.Text = My.Resources.TRPreferences_Underline
        Me.GroupBox2.Text = My.Resources.TRPreferencesLanguages
        Me.OK_Button.Text = My.Resources.TROKbuttonform
        Me.Cancel_Button.Text = My.Resources.TRCancelbuttonform


        Exit Sub
einde:
        ' ALVOVOVersion serves as the message box title.
        MsgBox("An error occurred while reading the file:" & vbNewLine & Err.Description, MsgBoxStyle.Exclamation, ThisAddIn.ALVOVOVersion)
    End Sub


    ''' <summary>
    ''' Opens the help text in a separate, non-modal window.
    ''' </summary>
    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        Dim frm As New frmHelp
        frm.Text = My.Resources.TRPreferencesTitleForm & " " & My.Resources.TRPreferences_v_title
        frm.RichTextBox1.Text = My.Resources.TRPreferences_Disabled_spelcheck_help
        frm.Show()
    End Sub

End Class
End Namespace
