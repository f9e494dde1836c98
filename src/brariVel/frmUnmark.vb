Namespace brariVel
''' <summary>Lists and removes the selective-extract bookmarks (ZSPL####) of the active document.</summary>
Public Class frmUnmark
    ''' <summary>
    ''' Any bookmark whose name starts with this prefix is listed, with or without digits after it,
    ''' unlike Bookmks.GetMark, which counts only digit suffixes.
    ''' </summary>
    Private Const sPREFIX As String = "ZSPL"

    Private Sub frmUnmark_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.Text = frmResources.txtText113
        Button_Remove.Text = frmResources.txtUnmarkSelected
        Button_RemoveAll.Text = frmResources.txtUnmarkAll
        OK_Button.Text = frmResources.txtOK
        ListMarks()
    End Sub

    Private Sub ListMarks()
        ListBox1.Items.Clear()
        ' The list is read again from the active document each time, so after a removal it shows
        ' only the marks still there.
        For Each bOOK As Word.Bookmark In Globals.ThisAddIn.Application.ActiveDocument.Bookmarks
            If bOOK.Name.StartsWith(sPREFIX) Then ListBox1.Items.Add(bOOK.Name)
        Next
        If ListBox1.Items.Count = 0 Then
            MsgText.Text = frmResources.msgNoMarks
        Else
            MsgText.Text = frmResources.msgSelectMarks
        End If
    End Sub

    Private Sub RemoveMarks(ByVal names As IList)
        ' RemoveMark works only on the document Bookmks holds and does nothing without one, so the
        ' active document is taken first and released after.
        Bookmks.TakeActiveDocument()
        For Each sName As String In names
            ' Names already gone are skipped by RemoveMark's Exists check.
            RemoveMark(sName)
        Next
        Bookmks.ReleaseDocument()
        ' The list is rebuilt only after the loop, because the loop walks the list box's own item
        ' collection.
        ListMarks()
    End Sub

    Private Sub Button_Remove_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_Remove.Click
        If ListBox1.SelectedItems.Count = 0 Then
            Beep()
            MsgText.Text = frmResources.msgSelectMarks
            Exit Sub
        End If
        RemoveMarks(ListBox1.SelectedItems)
    End Sub

    Private Sub Button_RemoveAll_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_RemoveAll.Click
        ' This removes the listed names only, which are the prefixed bookmarks found at the last
        ' refresh, not every bookmark in the document.
        RemoveMarks(ListBox1.Items)
    End Sub

    Private Sub OK_Button_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OK_Button.Click
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub
End Class
End Namespace
