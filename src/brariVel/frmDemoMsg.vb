Namespace brariVel
''' <summary>The evaluation terms; declining them sets ThisAddIn.RejectedTerms.</summary>
Public Class frmDemoMsg
    Private Sub frmDemoMsg_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' This is cleared on every load, so a refusal from an earlier showing does not carry over;
        ' only FormClosing sets it again.
        ThisAddIn.RejectedTerms = False
        RichTextBox1.Text = ThisAddIn.ProductName & " runs in evaluation mode: every handout it builds is marked ""Evaluation Only"". " &
            "Accept these terms to go on evaluating it, or decline to stop."
    End Sub

    Private Sub frmDemoMsg_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Any close that leaves DialogResult other than OK, the window's close box included,
        ' counts as declining.
        If Me.DialogResult <> DialogResult.OK Then ThisAddIn.RejectedTerms = True
    End Sub
End Class
End Namespace
