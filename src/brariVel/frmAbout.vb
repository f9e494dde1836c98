Namespace brariVel
Public Class frmAbout
    Private Sub frmAbout_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = "About " & ThisAddIn.ProductName
        LabelProduct.Text = ThisAddIn.ProductName
        ' Shows two versions side by side: ThisAddIn.ProductVersion and, in brackets, the assembly
        ' version, which are read from separate places and can differ.
        LabelVersion.Text = "Version " & ThisAddIn.ProductVersion & " (" & My.Application.Info.Version.ToString & ")"
        LabelPublisher.Text = ThisAddIn.Publisher
    End Sub
End Class
End Namespace
