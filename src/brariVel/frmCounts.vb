Imports Word = Microsoft.Office.Interop.Word

Namespace brariVel
Public Class frmCounts
    ''' <summary>
    ''' Read at construction, so the add-in must be loaded first.
    ''' </summary>
    Private wappWORD As Word.Application = Globals.ThisAddIn.Application

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        Dim frm2 As New frmHelp
        frm2.Text = My.Resources.tipFucntion & " - " & My.Resources.tipWordCount
        frm2.RichTextBox1.Text = My.Resources.infHelpWordCount
        ' Shown modeless, so each click opens another help window alongside this dialog.
        frm2.Show()
    End Sub

    Private Sub frmCounts_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
End Namespace
