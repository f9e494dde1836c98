Namespace brariVel
Partial Public Class frmViewTags
    Private Sub frmViewTags_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadListView()
    End Sub
    Private Sub Button_Close_Click(sender As Object, e As EventArgs) Handles Button_Close.Click
        Me.Close()
    End Sub

    Private Sub Button_Refresh_Click(sender As Object, e As EventArgs) Handles Button_Refresh.Click
        ' Cleared first so each refresh starts from an empty list.
        ListBox1.Items.Clear()
        LoadListView()
    End Sub

    Private Sub LoadListView()
        Throw New NotImplementedException("Handout (issue 4): LoadListView")
    End Sub
End Class
End Namespace
