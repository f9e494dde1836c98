' Shows a read-only list of PowerPoint tags from the presentation that is active in the running
' PowerPoint instance. Loading the form fills the list once, and Refresh clears it first because
' LoadListView only appends.
Namespace brariVel
Partial Public Class frmViewTags
    Private Sub frmViewTags_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadListView()
    End Sub
    Private Sub Button_Close_Click(sender As Object, e As EventArgs) Handles Button_Close.Click
        Me.Close()
    End Sub

    Private Sub Button_Refresh_Click(sender As Object, e As EventArgs) Handles Button_Refresh.Click
        ListBox1.Items.Clear()
        LoadListView()
    End Sub

    ''' <summary>
    ''' Lists the active deck's flags on slide 1 (selledorSettingsExist, selledorDocTopics), then each slide with the
    ''' Topic, Sub Topic and Skip tags that frmTags writes.
    ''' </summary>
    Private Sub LoadListView()
        Try
            ' Binds to the running PowerPoint through GetActiveObject; if none is running or no
            ' presentation is open, the exception message becomes the list's only entry.
            Dim ppt As Microsoft.Office.Interop.PowerPoint.Presentation = CType(System.Runtime.InteropServices.Marshal.GetActiveObject("PowerPoint.Application"), Microsoft.Office.Interop.PowerPoint.Application).ActivePresentation
            For Each t In {"selledorSettingsExist", "selledorDocTopics"}
                ' The two slide-1 flags are always listed, even when empty, while per-slide tags
                ' appear only when non-empty, so an untagged slide shows just its header line.
                ListBox1.Items.Add(t & " = " & ppt.Slides(1).Tags(t))
            Next
            For Each sld As Microsoft.Office.Interop.PowerPoint.Slide In ppt.Slides
                ListBox1.Items.Add("<" & My.Resources.cMsg_Slide & " " & sld.SlideNumber & ">")
                For Each t In {"Topic", "Sub Topic", "Skip"}
                    If sld.Tags(t) <> "" Then ListBox1.Items.Add("      " & t & " = " & sld.Tags(t))
                Next
            Next
        Catch ex As Exception
            ListBox1.Items.Add(ex.Message)
        End Try
    End Sub
End Class
End Namespace
