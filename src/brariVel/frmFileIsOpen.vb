Namespace brariVel
''' <summary>
''' Lists the open presentations. OK hands the chosen name to frmPPT.existingPPT, or Nothing for "open another
''' file"; a failure sets frmPPT.bErr.
''' </summary>
Public Class frmFileIsOpen
    Private Sub frmFileIsOpen_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Neither option starts checked, so OK pressed at once falls to the Else branch below
            ' and hands back Nothing, the same as "open another file".
            RadioButton1.Checked = False
            RadioButton2.Checked = False
            MsgText.Text = "Select an open presentation, or choose to open another file."
        Catch ex As Exception
            MsgBox("frmFileIsOpen_Load: " & ex.Message, MsgBoxStyle.Critical, ThisAddIn.LGPVersion)
            ' This tells the caller the dialog failed; the Close that follows leaves DialogResult
            ' other than OK.
            frmPPT.bErr = True
            Me.Close()
        End Try
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox1.SelectedIndexChanged
        ' Picking an entry checks the first option, so OK then hands back that entry.
        RadioButton1.Checked = True
        OK_Button.Focus()
    End Sub

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        If RadioButton1.Checked AndAlso ListBox1.SelectedItem Is Nothing Then
            Beep()
            MsgText.Text = "No presentation is selected in the list."
            MsgText.ForeColor = Color.Red
            ' The option is unchecked, so a second OK with nothing picked goes to the Else branch
            ' and hands back Nothing.
            RadioButton1.Checked = False
            Exit Sub
        End If
        If RadioButton1.Checked Then
            ' A checked first option always has an entry here, since the check above returns when
            ' none is selected.
            frmPPT.existingPPT = ListBox1.SelectedItem.ToString()
        Else
            frmPPT.existingPPT = Nothing
        End If
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        ' Each click opens a new modeless help window with no owner, so it stays open after this
        ' dialog closes.
        Dim f As New frmHelp
        f.Text = ThisAddIn.ProductName & " Help - Open Presentations"
        f.RichTextBox1.Text = "PowerPoint is running. Pick one of its open presentations from the list and click OK, " &
            "or choose ""Open another PowerPoint file"" and click OK to pick a file."
        f.Show()
    End Sub
End Class
End Namespace
