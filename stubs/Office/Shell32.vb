' Stand-in for the Windows shell automation object (Shell32.Shell): minimizing all windows minimizes the
' open Windows Forms windows of this process.
Namespace Shell32
    Public Class Shell
        Public Sub MinimizeAll()
            For Each f As System.Windows.Forms.Form In System.Windows.Forms.Application.OpenForms
                If f.Visible AndAlso Not f.Modal Then f.WindowState = System.Windows.Forms.FormWindowState.Minimized
            Next
        End Sub
    End Class
End Namespace
