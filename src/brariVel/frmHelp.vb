Namespace brariVel
''' <summary>A window that shows a help text; callers set its caption and RichTextBox1.Text.</summary>
Public Class frmHelp
End Class
End Namespace
