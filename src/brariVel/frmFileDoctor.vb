' Runs three batch jobs from a Word add-in form: renaming files on disk, converting Word documents
' into other formats, and saving Word documents again with new open and write passwords. Each Go
' handler validates its panel, fills the shared FOLDER and either FILES (every file in a picked
' folder) or IFILES (files picked one by one), then calls its worker once per path. A worker
' reports failure by returning False after leaving the reason in MsgText, which the handler
' collects and writes to a list file under UserDeskTop. The Convert and Protect workers open each
' file through the Word instance held in WordApp.
Imports Microsoft.Office.Interop
Imports brariVel.ThisAddIn
Imports System.IO
Namespace brariVel
Public Class frmFileDoctor

    ''' <summary>
    ''' The add-in's running Word instance, used both for opening documents and for showing the
    ''' Office file dialogs.
    ''' </summary>
    Dim WordApp As Word.Application = Globals.ThisAddIn.Application
    ''' <summary>
    ''' Evaluated once when the form is constructed; it is Nothing when Word has no document open at
    ''' that moment.
    ''' </summary>
    Dim Doc As Word.Document = If(WordApp.Documents.Count > 0, WordApp.ActiveDocument, Nothing)
    Dim attrib As FileAttributes
    ''' <summary>
    ''' Set only by SelectFiles and SelectOne, which always end it with a backslash, so RenameIt and
    ''' Rename_InputCheck append a bare file name directly.
    ''' </summary>
    Dim FOLDER As String = Nothing      'User Selected Folder
    ''' <summary>
    ''' Base name (no extension) of the file being processed; each handler resets it per file and
    ''' the worker edits it ByRef.
    ''' </summary>
    Dim Rename_FileName As String = Nothing
    ''' <summary>
    ''' Full paths returned by Directory.GetFiles for the folder picked in SelectFiles; Nothing
    ''' until a folder has been picked.
    ''' </summary>
    Dim FILES As System.Array
    ''' <summary>
    ''' SelectOne sizes this to the selection count, so it holds one slot more than the files
    ''' picked: 3 files give indexes 0..3 with index 3 left empty.
    ''' </summary>
    Dim IFILES(0) As String


    ' =========================================Load Form====================================

    Private Sub frmFileDoctor_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FormSetup()
    End Sub

    ''' <summary>
    ''' Resets only the Rename panel: selective mode, partial-name find/replace, a character count
    ''' of 0, numbering from 1, and every optional step off.
    ''' </summary>
    Private Sub FormSetup()
        MsgText.Text = My.Resources.FileDoctorInfo
        MsgText.ForeColor = Color.Blue

        Rename_Selective.Checked = True
        Rename_PartialName.Checked = True
        Rename_Textbox_FindText.Text = Nothing
        Rename_TextBox_Replacement.Text = Nothing
        ' Starting at "0" lets RenameIt convert the count to an Integer even if a removal option
        ' is checked without editing the box.
        Rename_TextBox_Characters.Text = "0"
        Rename_Textbox_ExtFrom.Text = Nothing
        Rename_Textbox_ExtTo.Text = Nothing
        Rename_Textbox_Number.Text = "1"
        Rename_Textbox_Prefix.Text = Nothing
        Rename_Textbox_Suffix.Text = Nothing
        Rename_Checkbox_Extension.Checked = False
        Rename_Checkbox_Number.Checked = False
        Rename_Checkbox_Prefix.Checked = False
        Rename_Checkbox_Suffix.Checked = False
        Rename_Remove_First.Checked = False
        Rename_Remove_Last.Checked = False

    End Sub

    ' ------------------------------------GO------------------------------------------
    ' 1. test setup input
    ' 2. inputvalueboxes test
    ' 3. test rename
    ' 4. handle build-in error

    Private Sub Rename_Button_Go_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Rename_Button_Go.Click
        ' Files are picked before validation here because Rename_InputCheck tests FOLDER, which
        ' only the selection sets.
        Dim Filename As String = Nothing
        Dim Number As Integer = 0
        Dim Errorshow As Boolean = False
        Dim ErrorMsg(0) As String
        Dim ErrorCount As Integer = 0

        Try
            MsgText.Text = Nothing
            ' Red while validating so any rejection message appears in red; it turns blue once the
            ' input passes.
            MsgText.ForeColor = Color.Red
            ErrorCount = 0
            ' ErrorMsg always keeps one slot past the last message: a failure fills slot
            ' ErrorCount and then grows the array by one.
            ReDim ErrorMsg(0)

            '---------------define range and folder---------------
            If Rename_All.Checked = True Then
                ' SelectFiles returns False when the dialog is cancelled, so the click ends with
                ' nothing renamed.
                If Not SelectFiles() Then Exit Sub
            Else
                ' An empty DocType makes SelectOne clear the dialog filters instead of adding a
                ' Word filter.
                If Not SelectOne("") Then Exit Sub
            End If

            '---------------test input ---------------------
            If Not Rename_InputCheck() Then Exit Sub
            MsgText.ForeColor = Color.Blue

            If Rename_Checkbox_Number.Checked = True Then
                ' The text is converted implicitly; a non-numeric entry passes Rename_InputCheck,
                ' which only tests for empty, and raises here into the outer Catch.
                Number = Rename_Textbox_Number.Text
            End If

            ' Full-name mode without numbering gives every file the same base name, so after the
            ' first file each one with the same extension fails the exists check; the user must
            ' confirm.
            If Rename_FullName.Checked = True And Rename_Checkbox_Number.Checked = False Then
                If MsgBox(My.Resources.Rename_PartialNameWarning, MsgBoxStyle.YesNo, ALVOVOVersion) = MsgBoxResult.No Then Exit Sub
            End If
            '-------------------Rename-------------------
            If Rename_All.Checked = True Then
                ' Number is passed ByRef, so one counter runs across all files: starting at 1, the
                ' files get 001, 002, 003 in enumeration order.
                For Each Filename In FILES

                    ' Reset for every file because RenameIt rewrites it ByRef.
                    Rename_FileName = IO.Path.GetFileNameWithoutExtension(Filename)
                    If Not RenameIt(Filename, Rename_FileName, Number) Then
                        Errorshow = True
                        ' On failure RenameIt has left its reason in MsgText; that text is what is
                        ' collected.
                        ErrorMsg(ErrorCount) = MsgText.Text
                        ErrorCount = ErrorCount + 1
                        ReDim Preserve ErrorMsg(ErrorCount)
                    End If
                Next
            Else
                Dim N As Int32
                ' Stopping at UBound - 1 skips the extra empty slot SelectOne leaves, so exactly
                ' the picked files are visited.
                For N = 0 To UBound(IFILES) - 1
                    If N = UBound(IFILES) Then MsgText.ForeColor = Color.Blue
                    Filename = IFILES(N)
                    Rename_FileName = IO.Path.GetFileNameWithoutExtension(Filename)
                    If Not RenameIt(Filename, Rename_FileName, Number) Then
                        Errorshow = True
                        ErrorMsg(ErrorCount) = MsgText.Text
                        ErrorCount = ErrorCount + 1
                        ReDim Preserve ErrorMsg(ErrorCount)
                    End If

                Next
            End If
            If Not Errorshow Then
                Beep()
                MsgText.Text = My.Resources.FilesRenamed
            Else
                ' Deleting first makes each run's list replace the previous one, since
                ' AppendAllText would otherwise add to the old file; it also creates the file on
                ' first write.
                If IO.File.Exists(UserDeskTop & My.Resources.FileListName) Then IO.File.Delete(UserDeskTop & My.Resources.FileListName)
                If Not IO.File.Exists(UserDeskTop & My.Resources.FileListName) Then
                    Dim ErrorMessage As String = Nothing
                    ' Number is reused as an index now that numbering is over; the loop reaches
                    ' the trailing empty slot, so the file ends with a blank line.
                    For Number = 0 To UBound(ErrorMsg)
                        ErrorMessage = ErrorMsg(Number) & System.Environment.NewLine
                        IO.File.AppendAllText(UserDeskTop & My.Resources.FileListName, ErrorMessage)
                    Next
                End If
                Beep()
                MsgText.Text = My.Resources.ErrorFile & " " & My.Resources.SeeDeskTop
            End If
        Catch ex As Exception
            ' RenameIt catches its own errors, so this covers the selection, validation and
            ' number-conversion steps.
            MsgBox(My.Resources.UnknownError & ex.Message, MsgBoxStyle.Exclamation, ALVOVOVersion)
        End Try
    End Sub

    ' -----------------------------RENAME-----------------------------------------------------

    Private Function RenameIt(ByRef InPut As String, ByRef FileName As String, ByRef Number As Integer) As Boolean
        ' Applies the steps to the base name in a fixed order: trim trailing spaces, find/replace,
        ' remove first and/or last characters, full replacement, prefix, suffix, number,
        ' extension. It then renames the file within FOLDER when something changed. For "Report "
        ' with prefix "A_" and number 7: "Report", "A_Report", "A_Report 007", then ".docx" again,
        ' and Number becomes 8. It returns False with a reason in MsgText on a skip, a name clash
        ' or an exception, and True otherwise, including when nothing was renamed.
        Dim StringLength As Integer = 0
        Dim changed As Boolean = False

        Try
            changed = False
            '---------------remove spaces at the end-------------------
            While FileName.EndsWith(" ")
                ' LSet to one less than the length drops the last character, so the loop strips
                ' every trailing space.
                FileName = LSet(FileName, Len(FileName) - 1)
                changed = True
            End While

            '---------------find and replace----------------------------
            If Rename_PartialName.Checked = True Then
                If FileName.Contains(Rename_Textbox_FindText.Text) Then
                    FileName = Replace(FileName, Rename_Textbox_FindText.Text, Rename_TextBox_Replacement.Text)
                    changed = True
                End If
            End If

            '-----------------first letters removed---------------------
            If Rename_Remove_First.Checked = True Then
                ' Remove_First and Remove_Last share this count, so with both checked it is taken
                ' from each end: "Invoice2020" with 4 gives "ice2020" and then "ice".
                StringLength = Rename_TextBox_Characters.Text
                ' A count equal to the length is allowed and leaves an empty base name; only a
                ' longer count skips the file.
                If StringLength > Len(FileName) Then
                    ' The skip message shows the name as edited so far, plus the original
                    ' extension.
                    MsgText.Text = My.Resources.SkippedFile & " " & FileName & IO.Path.GetExtension(InPut)
                    Return False
                End If
                FileName = FileName.Remove(0, StringLength)
                changed = True
            End If
            '-----------------last letters removed-----------------------
            If Rename_Remove_Last.Checked = True Then
                StringLength = Rename_TextBox_Characters.Text
                If StringLength > Len(FileName) Then
                    MsgText.Text = My.Resources.SkippedFile & " " & FileName & IO.Path.GetExtension(InPut)
                    Return False
                End If
                ' LSet to a shorter length truncates from the right, removing the last
                ' StringLength characters.
                FileName = LSet(FileName, Len(FileName) - StringLength)
                changed = True
            End If
            '---------------Name replacement----------------------------
            If Rename_FullName.Checked = True Then
                ' Full replacement discards every edit above it, so in this mode find/replace and
                ' removals only matter through the skip check.
                FileName = Rename_TextBox_Replacement.Text
                changed = True
            End If

            '-----------------add prefix and suffix-------------------
            If Rename_Checkbox_Prefix.Checked = True Then
                FileName = Rename_Textbox_Prefix.Text & FileName
                changed = True
            End If

            If Rename_Checkbox_Suffix.Checked = True Then
                FileName = FileName & Rename_Textbox_Suffix.Text
                changed = True
            End If

            '----------------add number--------------------------------
            If Rename_Checkbox_Number.Checked = True Then
                ' "000" pads to at least three digits: 5 gives "005", 1234 stays "1234"; the space
                ' separates it from the name.
                FileName = FileName & " " & Format(Number, "000")
                ' Only files that reach this step advance the counter; files skipped earlier do
                ' not use up a number.
                Number = Number + 1
                changed = True
            End If

            '---------------change extension-------------------------------
            If Rename_Checkbox_Extension.Checked = True Then
                ' The ExtFrom text is matched against the end of the extension including its dot,
                ' so "doc" matches ".doc"; the comparison is case-sensitive.
                If IO.Path.GetExtension(InPut).EndsWith(Rename_Textbox_ExtFrom.Text) Then
                    ' An empty target extension means nothing is appended, so the file ends up
                    ' with no extension.
                    If Rename_Textbox_ExtTo.Text = Nothing Then     'Remove extension
                        changed = True
                    Else                    'Replace, but retain name
                        ' Suffix or replacement text may end in spaces, so they are trimmed again
                        ' before the dot and new extension are added.
                        While FileName.EndsWith(" ")
                            FileName = LSet(FileName, Len(FileName) - 1)
                        End While
                        FileName = FileName & "." & Rename_Textbox_ExtTo.Text
                        changed = True
                    End If      'If Rename_Textbox_ExtTo.Text = ""
                Else        'do not add extension
                    ' A file whose extension does not match is left alone even if earlier steps
                    ' changed its name, and still returns True, so it is not listed as an error.
                    changed = False
                End If
            Else         'do not change extension
                ' With the extension option off, the original extension is put back; GetExtension
                ' includes the dot and is empty for files that have none.
                While FileName.EndsWith(" ")
                    FileName = LSet(FileName, Len(FileName) - 1)
                    changed = True
                End While
                FileName = FileName & IO.Path.GetExtension(InPut)
            End If      'If Rename_Checkbox_Extension.Checked = True   

            '-------------If change occured-----------------------------
            If changed = True Then
                ' An existing target counts as a failure, so no file is ever overwritten by a
                ' rename.
                If IO.File.Exists(FOLDER & FileName) Then
                    changed = False
                    MsgText.Text = My.Resources.FileAlreadyExists & " " & FileName
                    Return False
                Else
                    ' The target is FOLDER plus the new name, while InPut is the file's full path.
                    Rename(InPut, FOLDER & FileName)      'Rename File
                    changed = False
                End If
            End If
            Return True

        Catch ex As Exception
            ' The reason goes to MsgText as well as the message box so the calling loop can
            ' collect it for the error list.
            MsgText.Text = My.Resources.AnErrorOccured & ex.Message
            MsgBox(My.Resources.AnErrorOccured & ex.Message, MsgBoxStyle.Exclamation, ALVOVOVersion)
            Return False
        End Try

    End Function

    ' ========================= CONVERT FILES==========================================
    ' ---------------------------------GO--------------------------------------------
    ' 1. test setup input
    ' 2. inputvalueboxes test
    ' 3. test convert
    ' 4. handle build-in error
    Private Sub Convert_Button_Go_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Convert_Button_Go.Click
        ' Input is checked before files are picked here, because Convert_InputCheck does not
        ' depend on FOLDER. The form hides while a progress window runs, and DoEvents lets that
        ' window repaint between files.
        Dim Filename As String = Nothing
        Dim Number As Integer = 0
        Dim Errorshow As Boolean = False
        Dim ErrorMsg(0) As String
        Dim ErrorCount As Integer = 0
        Try
            MsgText.Text = Nothing
            MsgText.ForeColor = Color.Red
            ErrorCount = 0
            ReDim ErrorMsg(0)

            '---------------test input------------------------------
            If Not Convert_InputCheck() Then Exit Sub
            MsgText.ForeColor = Color.Blue

            '-----------------define Range----------------------------
            If Convert_All.Checked Then
                If Not SelectFiles() Then Exit Sub
            Else
                ' "Word" makes SelectOne add a Word file filter that matches the chosen conversion
                ' direction.
                If Not SelectOne("Word") Then Exit Sub
            End If

            '-----------------convert-----------------------------
            Me.Hide()
            Dim Progress As New frmProgress
            Dim PNumber As Integer = 0
            If Convert_All.Checked Then
                Progress.Label1.Text = My.Resources.ConvertFiles
                Progress.ProgressBar1.Value = 0
                ' The bar value is advanced before each file, so it reaches this maximum as the
                ' last file starts.
                Progress.ProgressBar1.Maximum = FILES.Length
                Progress.Show()
                System.Windows.Forms.Application.DoEvents()
                For Each Filename In FILES
                    PNumber = PNumber + 1
                    Progress.ProgressBar1.Value = PNumber
                    System.Windows.Forms.Application.DoEvents()
                    Rename_FileName = IO.Path.GetFileNameWithoutExtension(Filename)
                    If Not Convert(Filename, Rename_FileName, Number) Then
                        Errorshow = True
                        ErrorMsg(ErrorCount) = MsgText.Text
                        ErrorCount = ErrorCount + 1
                        ReDim Preserve ErrorMsg(ErrorCount)
                        ' Brings the progress window back to the front after a failed file.
                        Progress.Activate()
                    End If

                Next
            Else
                Dim N As Int32
                Progress.Label1.Text = My.Resources.ConvertFiles
                Progress.ProgressBar1.Value = 0
                ' UBound(IFILES) equals the number of picked files because of the extra slot, so
                ' the maximum matches the loop count.
                Progress.ProgressBar1.Maximum = UBound(IFILES)
                Progress.Show()
                System.Windows.Forms.Application.DoEvents()
                For N = 0 To UBound(IFILES) - 1
                    If N = UBound(IFILES) Then MsgText.ForeColor = Color.Blue
                    PNumber = PNumber + 1
                    Progress.ProgressBar1.Value = PNumber
                    System.Windows.Forms.Application.DoEvents()
                    Filename = IFILES(N)
                    Rename_FileName = IO.Path.GetFileNameWithoutExtension(Filename)
                    If Not Convert(Filename, Rename_FileName, Number) Then
                        Errorshow = True
                        ErrorMsg(ErrorCount) = MsgText.Text
                        ErrorCount = ErrorCount + 1
                        ReDim Preserve ErrorMsg(ErrorCount)
                        Progress.Activate()
                    End If
                Next
            End If
            Progress.Close()
            Me.Show()

            If Not Errorshow Then
                Beep()
                ' The same completion text as the rename job is shown for conversions.
                MsgText.Text = My.Resources.FilesRenamed
            Else
                If IO.File.Exists(UserDeskTop & My.Resources.FileListName) Then IO.File.Delete(UserDeskTop & My.Resources.FileListName)
                If Not IO.File.Exists(UserDeskTop & My.Resources.FileListName) Then
                    Dim ErrorMessage As String = Nothing
                    For Number = 0 To UBound(ErrorMsg)
                        ErrorMessage = ErrorMsg(Number) & System.Environment.NewLine
                        IO.File.AppendAllText(UserDeskTop & My.Resources.FileListName, ErrorMessage)
                    Next
                End If
                Beep()
                MsgText.Text = My.Resources.ErrorFile & " " & My.Resources.SeeDeskTop
            End If
        Catch ex As Exception
            MsgBox(My.Resources.UnknownError & ex.Message, MsgBoxStyle.Exclamation, ALVOVOVersion)
        End Try
    End Sub

    ' --------------------------CONVERT------------------------------------
    Private Function Convert(ByRef InPut As String, ByRef FileName As String, ByRef Number As Integer) As Boolean
        Dim oldPass As String = ""
        Dim oldPassW As String = ""
        ' Output goes beside each source file, taken from its own path rather than from FOLDER.
        Dim outFolder As String = String.Concat(IO.Path.GetDirectoryName(InPut), "\")
        Dim Document As Word.Document

        '---------------------check File-------------------------------
        MsgText.Text = ""
        ' The .doc-to-.docx direction accepts .doc and .docm; every other direction accepts .docx
        ' and .docm. ".docx" does not end with ".doc", so it is rejected for the first direction.
        If Convert_DocToDocx.Checked Then
            If IO.Path.GetExtension(InPut).EndsWith(".doc") Or IO.Path.GetExtension(InPut).EndsWith(".docm") Then
            Else
                MsgText.Text = My.Resources.WrongFileType & " " & IO.Path.GetFileName(InPut)
                Return False
            End If
        Else
            If IO.Path.GetExtension(InPut).EndsWith(".docx") Or IO.Path.GetExtension(InPut).EndsWith(".docm") Then
            Else
                MsgText.Text = My.Resources.WrongFileType & " " & IO.Path.GetFileName(InPut)
                Return False
            End If
        End If

        '----------------------------filename---------------------------
        While FileName.EndsWith(" ")
            FileName = LSet(FileName, Len(FileName) - 1)
        End While
        If Convert_CheckBox_Prefix.Checked = True Then
            FileName = Convert_TextBox_Prefix.Text & FileName
        End If
        If Convert_CheckBox_Suffix.Checked = True Then
            FileName = FileName & Convert_TextBox_Suffix.Text
        End If

        '----------------------------subfolder-------------------------
        If Convert_CheckBox_Subfolder.Checked = True Then
            ' Created under the source's folder when missing; the input check lets slashes
            ' through, so a nested name such as "out\pdf" is allowed and CreateDirectory makes
            ' every level.
            outFolder = outFolder & Convert_TextBox_Subfolder.Text & "\"
            If Not IO.Directory.Exists(outFolder) Then IO.Directory.CreateDirectory(outFolder)
        End If

        '-------------open file--------------------
        Document = Nothing
        ' This method has no Try block. From here on every error is skipped instead of raised, so
        ' a file Word cannot open leaves Document as Nothing, and a failed save leaves Err set; both
        ' are reported below.
        On Error Resume Next
        Document = WordApp.Documents.Open(FileName:=InPut, AddToRecentFiles:=False, PasswordDocument:=oldPass, WritePasswordDocument:=oldPassW, Visible:=False)
        System.Windows.Forms.Application.DoEvents()

        '--------------------------------convert----------------------
        If Document Is Nothing Then
            MsgText.Text = My.Resources.CannotOpenFile & " " & IO.Path.GetFileName(InPut)
            Return False
        Else
            If Convert_DocToDocx.Checked Then
                ' SaveAs2 receives the name without an extension, while the clash check looks for
                ' the name with the extension of the chosen format.
                If IO.File.Exists(outFolder & FileName & ".docx") Then
                    MsgText.Text = My.Resources.FileAlreadyExists & " " & FileName & ".docx"
                    ' Closing without saving leaves the source untouched and keeps Word from
                    ' holding it open.
                    Document.Close(SaveChanges:=Word.WdSaveOptions.wdDoNotSaveChanges)
                    Return False
                Else
                    ' Runs the compatibility conversion before the document is saved as .docx.
                    ConvertDocument(Document)
                    Document.SaveAs2(FileName:=outFolder & FileName, FileFormat:=Word.WdSaveFormat.wdFormatXMLDocument, Password:=oldPass, AddToRecentFiles:=False, WritePassword:=oldPassW)
                End If
            ElseIf Convert_DocxToHtm.Checked Then
                If IO.File.Exists(outFolder & FileName & ".htm") Then
                    MsgText.Text = My.Resources.FileAlreadyExists & " " & FileName & ".htm"
                    Document.Close(SaveChanges:=Word.WdSaveOptions.wdDoNotSaveChanges)
                    Return False
                Else
                    Document.SaveAs2(FileName:=outFolder & FileName, FileFormat:=Word.WdSaveFormat.wdFormatHTML, Password:=oldPass, AddToRecentFiles:=False, WritePassword:=oldPassW)
                End If
            ElseIf Convert_DocxToPdf.Checked Then
                If IO.File.Exists(outFolder & FileName & ".pdf") Then
                    MsgText.Text = My.Resources.FileAlreadyExists & " " & FileName & ".pdf"
                    Document.Close(SaveChanges:=Word.WdSaveOptions.wdDoNotSaveChanges)
                    Return False
                Else
                    Document.SaveAs2(FileName:=outFolder & FileName, FileFormat:=Word.WdSaveFormat.wdFormatPDF, Password:=oldPass, AddToRecentFiles:=False, WritePassword:=oldPassW)
                End If
            ElseIf Convert_DocxToRtf.Checked Then
                If IO.File.Exists(outFolder & FileName & ".rtf") Then
                    MsgText.Text = My.Resources.FileAlreadyExists & " " & FileName & ".rtf"
                    Document.Close(SaveChanges:=Word.WdSaveOptions.wdDoNotSaveChanges)
                    Return False
                Else
                    Document.SaveAs2(FileName:=outFolder & FileName, FileFormat:=Word.WdSaveFormat.wdFormatRTF, Password:=oldPass, AddToRecentFiles:=False, WritePassword:=oldPassW)
                End If
            End If      'If Convert_DocToDocx.Checked Then
        End If      ' IF Document is Nothing 

        System.Windows.Forms.Application.DoEvents()
        ' Because errors are skipped, a failed save shows up only here; the document, already
        ' open, is closed unsaved before returning False.
        If Err.Number <> 0 Then
            MsgText.Text = My.Resources.AnErrorOccured & Err.Description
            Document.Close(SaveChanges:=Word.WdSaveOptions.wdDoNotSaveChanges)
            Return False
        End If
        Document.Close(SaveChanges:=Word.WdSaveOptions.wdDoNotSaveChanges)
        Return True

    End Function
    ' --------------------------COMPATIBILITY-----------------------------------------
    Private Function ConvertDocument(ByRef Document As Word.Document) As Boolean
        On Error Resume Next
        Document.Convert()
    End Function
    ' ====================================PROTECT FILES ===================================
    ' ---------------------------------GO--------------------------------------------
    ' 1. test setup input
    ' 2. inputvalueboxes test
    ' 3. test Protect
    ' 4. handle build-in error
    Private Sub Protect_Button_Go_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Protect_Button_Go.Click
        Dim Filename As String = Nothing
        Dim Number As Integer = 0
        Dim Errorshow As Boolean = False
        Dim ErrorMsg(0) As String
        Dim ErrorCount As Integer = 0
        Try
            MsgText.Text = Nothing
            MsgText.ForeColor = Color.Red
            ErrorCount = 0
            ReDim ErrorMsg(0)

            '---------------test input------------------------------
            If Not Protect_InputCheck() Then Exit Sub
            MsgText.ForeColor = Color.Blue

            '-----------------define Range----------------------------
            If Protect_All.Checked Then
                If Not SelectFiles() Then Exit Sub
            Else
                If Not SelectOne("") Then Exit Sub
            End If

            '-----------------protect-----------------------------
            Me.Hide()
            Dim Progress As New frmProgress
            Dim PNumber As Integer = 0
            If Protect_All.Checked Then
                Progress.Label1.Text = My.Resources.ConvertFiles
                Progress.ProgressBar1.Value = 0
                Progress.ProgressBar1.Maximum = FILES.Length
                Progress.Show()
                System.Windows.Forms.Application.DoEvents()
                For Each Filename In FILES
                    PNumber = PNumber + 1
                    Progress.ProgressBar1.Value = PNumber
                    System.Windows.Forms.Application.DoEvents()
                    Rename_FileName = IO.Path.GetFileNameWithoutExtension(Filename)
                    If Not Protect(Filename, Rename_FileName, Number) Then
                        Errorshow = True
                        ErrorMsg(ErrorCount) = MsgText.Text
                        ErrorCount = ErrorCount + 1
                        ReDim Preserve ErrorMsg(ErrorCount)
                        Progress.Activate()
                    End If
                Next
            Else
                Dim N As Int32
                Progress.Label1.Text = My.Resources.ConvertFiles
                Progress.ProgressBar1.Value = 0
                Progress.ProgressBar1.Maximum = UBound(IFILES)
                Progress.Show()
                System.Windows.Forms.Application.DoEvents()
                For N = 0 To UBound(IFILES) - 1
                    PNumber = PNumber + 1
                    Progress.ProgressBar1.Value = PNumber
                    System.Windows.Forms.Application.DoEvents()
                    If N = UBound(IFILES) Then MsgText.ForeColor = Color.Blue
                    Filename = IFILES(N)
                    Rename_FileName = IO.Path.GetFileNameWithoutExtension(Filename)
                    If Not Protect(Filename, Rename_FileName, Number) Then
                        Errorshow = True
                        ErrorMsg(ErrorCount) = MsgText.Text
                        ErrorCount = ErrorCount + 1
                        ReDim Preserve ErrorMsg(ErrorCount)
                        Progress.Activate()
                    End If
                Next
            End If
            Progress.Close()
            Me.Show()
            If Not Errorshow Then
                Beep()
                MsgText.Text = My.Resources.FilesRenamed
            Else
                If IO.File.Exists(UserDeskTop & My.Resources.FileListName) Then IO.File.Delete(UserDeskTop & My.Resources.FileListName)
                If Not IO.File.Exists(UserDeskTop & My.Resources.FileListName) Then
                    Dim ErrorMessage As String = Nothing
                    For Number = 0 To UBound(ErrorMsg)
                        ErrorMessage = ErrorMsg(Number) & System.Environment.NewLine
                        IO.File.AppendAllText(UserDeskTop & My.Resources.FileListName, ErrorMessage)
                    Next
                End If
                Beep()
                MsgText.Text = My.Resources.ErrorFile & " " & My.Resources.SeeDeskTop
            End If
        Catch ex As Exception
            MsgBox(My.Resources.UnknownError & ex.Message, MsgBoxStyle.Exclamation, ALVOVOVersion)
        End Try
    End Sub
    ' --------------------------PROTECT------------------------------------
    Private Function Protect(ByRef InPut As String, ByRef FileName As String, ByRef Number As Integer) As Boolean
        Dim oldPass As String = ""
        Dim oldPassW As String = ""
        Dim newPass As String = ""
        Dim newPassW As String = ""
        ' Holds the output directory: the source's folder with a trailing backslash, plus the
        ' subfolder when one is chosen.
        Dim suffix As String = String.Concat(IO.Path.GetDirectoryName(InPut), "\")
        Dim Document As Word.Document

        '----------------------------filename---------------------------
        While FileName.EndsWith(" ")
            FileName = LSet(FileName, Len(FileName) - 1)
        End While
        If Protect_CheckBox_Prefix.Checked = True Then
            FileName = Protect_TextBox_Prefix.Text & FileName
        End If
        If Protect_CheckBox_Suffix.Checked = True Then
            FileName = FileName & Protect_TextBox_Suffix.Text
        End If

        '----------------------------subfolder-------------------------
        If Protect_CheckBox_Subfolder.Checked = True Then
            suffix = suffix & Protect_TextBox_Subfolder.Text & "\"
            If Not IO.Directory.Exists(suffix) Then IO.Directory.CreateDirectory(suffix)
        End If

        '-------------assign PW-------------------
        If Protect_CheckBox_OpenAccess.Checked Then
            oldPass = Protect_TextBox_PasswordOld.Text
            newPass = Protect_TextBox_PasswordNew.Text
        End If

        If Protect_CheckBox_WriteAccess.Checked Then
            oldPassW = Protect_TextBox_PasswordWriteOld.Text
            newPassW = Protect_TextBox_PasswordWriteNew.Text
        End If

        '-------------open file--------------------
        Document = Nothing
        On Error Resume Next
        ' Open errors are skipped, so a wrong old password leaves Document as Nothing and the file
        ' is reported as one that cannot be opened.
        Document = WordApp.Documents.Open(FileName:=InPut, AddToRecentFiles:=False, PasswordDocument:=oldPass, WritePasswordDocument:=oldPassW, Visible:=False)
        System.Windows.Forms.Application.DoEvents()
        '--------------------------------protect----------------------
        If Document Is Nothing Then
            MsgText.Text = My.Resources.CannotOpenFile & " " & IO.Path.GetFileName(InPut)
            Return False
        Else
            ' Without a subfolder, prefix or suffix the document is saved over its own source file;
            ' any other target that exists is refused.
            If Protect_CheckBox_Subfolder.Checked Or FileName & IO.Path.GetExtension(InPut) <> IO.Path.GetFileName(InPut) Then
                If IO.File.Exists(suffix & FileName & IO.Path.GetExtension(InPut)) Then
                    MsgText.Text = My.Resources.FileAlreadyExists & " " & FileName & IO.Path.GetExtension(InPut)
                    Document.Close(SaveChanges:=Word.WdSaveOptions.wdDoNotSaveChanges)
                    Return False
                End If
            End If
            ' The new passwords are applied as the document is saved to the target path.
            Document.SaveAs2(FileName:=suffix & FileName & IO.Path.GetExtension(InPut), Password:=newPass, AddToRecentFiles:=False, WritePassword:=newPassW)
        End If      ' IF Document is Nothing 
        System.Windows.Forms.Application.DoEvents()
        If Err.Number <> 0 Then
            MsgText.Text = My.Resources.AnErrorOccured & Err.Description
            Document.Close(SaveChanges:=Word.WdSaveOptions.wdDoNotSaveChanges)
            Return False
        End If
        Document.Close()
        Return True
    End Function

    ' -----------------------Define Range and Folder--------------------------
    ' - 1 Selector----------------------------------------------------
    Private Function SelectFiles() As Boolean
        FILES = Nothing
        Dim FileDia As Microsoft.Office.Core.FileDialog = WordApp.FileDialog(Microsoft.Office.Core.MsoFileDialogType.msoFileDialogFolderPicker)
        FileDia.InitialFileName = My.Computer.Registry.GetValue(HKEY_CU, My.Resources.FileReg, Nothing)
        FileDia.AllowMultiSelect = False
        ' The Office dialog's Show returns 0 when the user cancels.
        If FileDia.Show() = 0 Then Return False
        My.Computer.Registry.SetValue(HKEY_CU, My.Resources.FileReg, System.IO.Path.GetDirectoryName(FileDia.SelectedItems.Cast(Of Object).ElementAtOrDefault(0)) & "\")
        FOLDER = FileDia.SelectedItems.Cast(Of Object).ElementAtOrDefault(0) & "\"
        ' No search pattern and no recursion: every file of any type directly in the folder, none
        ' from subfolders.
        FILES = IO.Directory.GetFiles(FOLDER)
        FileDia = Nothing
        Return True
    End Function

    ' ------2. get files individually----------------------------------------
    Private Function SelectOne(ByRef DocType As String) As Boolean
        Dim FileDia As Microsoft.Office.Core.FileDialog = WordApp.FileDialog(Microsoft.Office.Core.MsoFileDialogType.msoFileDialogFilePicker)
        FileDia.InitialFileName = My.Computer.Registry.GetValue(HKEY_CU, My.Resources.FileReg, Nothing)
        FileDia.AllowMultiSelect = True
        If DocType = "Word" Then                        'choose Word file
            If Convert_DocToDocx.Checked Then
                ' Added at position 1, so the filter for the chosen direction is the one shown
                ' first.
                FileDia.Filters.Add(My.Resources.WordFile, My.Resources.WordFilter, 1)
            Else
                FileDia.Filters.Add(My.Resources.WordXFile, My.Resources.WordXFilter, 1)
            End If
        Else
            FileDia.Filters.Clear()
        End If
        If FileDia.Show() = 0 Then Return False
        ReDim Preserve IFILES(FileDia.SelectedItems.Count)
        FOLDER = System.IO.Path.GetDirectoryName(FileDia.SelectedItems.Cast(Of Object).ElementAtOrDefault(0)) & "\"

        For i As Int32 = 0 To FileDia.SelectedItems.Count - 1
            IFILES(i) = FileDia.SelectedItems.Cast(Of Object).ElementAtOrDefault(i)
            My.Computer.Registry.SetValue(HKEY_CU, My.Resources.FileReg, System.IO.Path.GetDirectoryName(FileDia.SelectedItems.Cast(Of Object).ElementAtOrDefault(i)) & "\")
        Next
        FileDia = Nothing
        Return True
    End Function


    ' ===============================INPUT-VALUE-TEST=================================
    ' -----------------------------Rename Input test-------------------------------------
    Private Function Rename_InputCheck() As Boolean
        If Rename_Checkbox_Number.Checked = False And Rename_Checkbox_Prefix.Checked = False And Rename_Checkbox_Suffix.Checked = False And _
            Rename_Checkbox_Extension.Checked = False And Rename_Remove_First.Checked = False And Rename_Remove_Last.Checked = False Then
            If Rename_FullName.Checked = True And Rename_TextBox_Replacement.Text = Nothing Then
                Beep()
                MsgText.Text = My.Resources.NoInputValue
                Return False
            Else
                If Rename_PartialName.Checked = True And Rename_Textbox_FindText.Text = Nothing And Rename_TextBox_Replacement.Text = Nothing Then
                    Beep()
                    MsgText.Text = My.Resources.NoInputValue
                    Return False
                End If
            End If
        End If
        If Rename_Checkbox_Prefix.Checked = True And Rename_Textbox_Prefix.Text = Nothing Then
            Beep()
            MsgText.Text = My.Resources.NoPrefix
            Return False
        ElseIf Rename_Checkbox_Suffix.Checked = True And Rename_Textbox_Suffix.Text = Nothing Then
            Beep()
            MsgText.Text = My.Resources.NoSuffix
            Return False
        ElseIf Rename_Checkbox_Number.Checked = True And Rename_Textbox_Number.Text = Nothing Then
            Beep()
            MsgText.Text = My.Resources.NoNumber
            Return False
        ElseIf Rename_Checkbox_Extension.Checked = True AndAlso Rename_Textbox_ExtFrom.Text = Nothing Then
            Beep()
            MsgText.Text = My.Resources.NoExtension
            Return False
        ElseIf Not System.IO.Directory.Exists(FOLDER) Then
            Beep()
            MsgText.Text = My.Resources.NoFolder
            Return False
        ElseIf System.IO.Directory.GetFiles(FOLDER).Count = 0 Then
            Beep()
            MsgText.Text = My.Resources.FolderEmpty
            Return False
        Else
            Return True
        End If
    End Function
    ' -------------------------Convert Input Test------------------------------
    Private Function Convert_InputCheck() As Boolean
        If Convert_DocToDocx.Checked = False And Convert_DocxToPdf.Checked = False And Convert_DocxToRtf.Checked = False And Convert_DocxToHtm.Checked = False Then
            Beep()
            MsgText.Text = My.Resources.SelectConvert
            Return False
        ElseIf Convert_CheckBox_Prefix.Checked = True And Convert_TextBox_Prefix.Text = Nothing Then
            Beep()
            MsgText.Text = My.Resources.NoPrefix
            Return False
        ElseIf Convert_CheckBox_Suffix.Checked = True And Convert_TextBox_Suffix.Text = Nothing Then
            Beep()
            MsgText.Text = My.Resources.NoSuffix
            Return False
        ElseIf Convert_CheckBox_Subfolder.Checked = True And (Convert_TextBox_Subfolder.Text = Nothing OrElse Convert_TextBox_Subfolder.Text.IndexOfAny(IO.Path.GetInvalidFileNameChars().Except("\/").ToArray()) >= 0) Then
            Beep()
            MsgText.Text = My.Resources.NoSubfolder
            Return False
        Else
            Return True
        End If
    End Function
    ' -------------------------Protect Input Test------------------------------
    Private Function Protect_InputCheck() As Boolean
        If Protect_CheckBox_Prefix.Checked = True And Protect_TextBox_Prefix.Text = Nothing Then
            Beep()
            MsgText.Text = My.Resources.NoPrefix
            Return False
        ElseIf Protect_CheckBox_Suffix.Checked = True And Protect_TextBox_Suffix.Text = Nothing Then
            Beep()
            MsgText.Text = My.Resources.NoSuffix
            Return False
        ElseIf Protect_CheckBox_Subfolder.Checked = True And (Protect_TextBox_Subfolder.Text = Nothing OrElse Protect_TextBox_Subfolder.Text.IndexOfAny(IO.Path.GetInvalidFileNameChars().Except("\/").ToArray()) >= 0) Then
            Beep()
            MsgText.Text = My.Resources.NoSubfolder
            Return False
        ElseIf Protect_CheckBox_OpenAccess.Checked = False And Protect_CheckBox_WriteAccess.Checked = False Then
            Beep()
            MsgText.Text = My.Resources.NoneSelected
            Return False
        ElseIf Protect_CheckBox_OpenAccess.Checked = True And Protect_TextBox_PasswordNew.Text = Nothing And Protect_TextBox_PasswordOld.Text = Nothing Then
            Beep()
            MsgText.Text = My.Resources.NoPassword

            Return False
        Else
            Return True
        End If
    End Function
    ' ----------------------------1 PANEL---------------------------------------------

    Private Sub Rename_FullName_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Rename_FullName.CheckedChanged
        ' Full-name mode turns numbering on so each file gets a distinct name, and disables the
        ' find text it does not use.
        If Rename_FullName.Checked = True Then
            Rename_Textbox_FindText.Enabled = False
            Rename_Checkbox_Number.Checked = True
            ' Moves focus to the Go button after each option change; the other handlers do the
            ' same.
            Rename_Button_Go.Select()
        End If

    End Sub

    Private Sub Rename_PartialName_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Rename_PartialName.CheckedChanged
        If Rename_PartialName.Checked = True Then
            ' Re-enables the find text that full-name mode disabled.
            Rename_Textbox_FindText.Enabled = True
            Rename_Button_Go.Select()
        End If

    End Sub

    Private Sub Rename_All_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Rename_All.CheckedChanged
        Rename_Button_Go.Select()
    End Sub

    Private Sub Rename_Selective_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Rename_Selective.CheckedChanged
        Rename_Button_Go.Select()
    End Sub

    Private Sub Rename_Checkbox_Prefix_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Rename_Checkbox_Prefix.CheckedChanged
        If Rename_Checkbox_Prefix.Checked = True Then
            Rename_Textbox_Prefix.Enabled = True
            Rename_Button_Go.Select()
        Else
            Rename_Textbox_Prefix.Enabled = False
            Rename_Button_Go.Select()
        End If

    End Sub


    Private Sub Rename_Checkbox_Suffix_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Rename_Checkbox_Suffix.CheckedChanged
        If Rename_Checkbox_Suffix.Checked = True Then
            Rename_Textbox_Suffix.Enabled = True
            Rename_Button_Go.Select()
        Else
            Rename_Textbox_Suffix.Enabled = False
            Rename_Button_Go.Select()
        End If
    End Sub

    Private Sub Rename_Checkbox_Number_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Rename_Checkbox_Number.CheckedChanged
        If Rename_Checkbox_Number.Checked = True Then
            Rename_Textbox_Number.Enabled = True
            Rename_Button_Go.Select()
        Else
            Rename_Textbox_Number.Enabled = False
            Rename_Button_Go.Select()
        End If
    End Sub

    Private Sub Rename_Checkbox_Extension_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Rename_Checkbox_Extension.CheckedChanged
        If Rename_Checkbox_Extension.Checked = True Then
            Rename_Textbox_ExtTo.Enabled = True
            Rename_Textbox_ExtFrom.Enabled = True
            Rename_Button_Go.Select()
        Else
            Rename_Textbox_ExtTo.Enabled = False
            Rename_Textbox_ExtFrom.Enabled = False
            Rename_Button_Go.Select()
        End If
    End Sub

    Private Sub Rename_Remove_First_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Rename_Remove_First.CheckedChanged
        If Rename_Remove_First.Checked = True Then
            Rename_TextBox_Characters.Enabled = True
            Rename_Button_Go.Select()
        Else
            ' The character count box serves both removal options, so it is disabled only when
            ' both are unchecked.
            If Rename_Remove_First.Checked = False And Rename_Remove_Last.Checked = False Then Rename_TextBox_Characters.Enabled = False
        End If
    End Sub

    Private Sub Rename_Remove_Last_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Rename_Remove_Last.CheckedChanged
        If Rename_Remove_Last.Checked = True Then
            Rename_TextBox_Characters.Enabled = True
            Rename_Button_Go.Select()
        Else
            If Rename_Remove_First.Checked = False And Rename_Remove_Last.Checked = False Then Rename_TextBox_Characters.Enabled = False
        End If
    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        ' Each click creates a new help window and shows it without blocking this form.
        Dim NewForm As New frmHelp
        With NewForm
            .Text = My.Resources.FileDoctor & " " & My.Resources.HelpForm
            .RichTextBox1.Text = My.Resources.FileDHelp
            .Show()
        End With
    End Sub
End Class
End Namespace
