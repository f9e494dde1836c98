' Collects the tracked revisions inside a Word range into a keyed collection of ProRevision
' objects, then adds a comment for each one. ExpandRevisions must run first: it creates the
' collection, stores the range and fills it. CreateComments then walks that collection while
' showing a progress form, and closeOut empties and releases it. Before collecting, revisions on
' fields in the range are rejected, and the user's selection is saved and restored around that
' step.
Imports Microsoft.Office.Interop.Word

Namespace brariVel
Public Class ProRevCollection
    Dim objWord As Microsoft.Office.Interop.Word.Application
    Dim objDoc As Microsoft.Office.Interop.Word.Document
    Dim objProcessedRevisions As Collection
    Dim objOriginalTextRange As Microsoft.Office.Interop.Word.Range

    ''' <summary>
    ''' Binds to whichever document is active when the object is constructed. The range passed later
    ''' is read through its own Document.
    ''' </summary>
    Sub New()
        objWord = Globals.ThisAddIn.Application
        objDoc = objWord.ActiveDocument
    End Sub

    Private Sub BuildDeletedRevisions()
        Dim objRevision As Revision
        Dim usRev As ProRevision
        Try
            Call CheckForSelection()
            For Each objRevision In objOriginalTextRange.Revisions
                usRev = New ProRevision
                With usRev
                    ' Only revisions for which updateGrpFromRevision returns True are kept. Adding
                    ' a key that already exists raises an error, which the Catch reports and which
                    ' ends the loop.
                    If .updateGrpFromRevision(objRevision) Then
                        objProcessedRevisions.Add(usRev, .ProKey)
                    End If
                End With
                System.Windows.Forms.Application.DoEvents()
            Next
        Catch ex As Exception
            MsgBox(My.Resources.ProCollectionError & ex.Message, vbExclamation, ThisAddIn.LGPVersion)
        End Try
    End Sub

    Private Sub ClearProcessedRevisions()
        Dim lCount As Long
        With objProcessedRevisions
            ' The bound is evaluated once, so removing index 1 Count times empties the collection
            ' even as Count shrinks.
            For lCount = 1 To .Count
                .Remove(1)
            Next
        End With
    End Sub

    Public Function CreateComments() As Long
        On Error Resume Next
        '
        ' For each revision, add a comment
        '
        Dim lCount As Long
        Dim objDeletedRev As ProRevision
        Dim objFrm As frmProgress
        '
        ' show a progress bar for the comment addition
        '
        objFrm = New frmProgress
        objFrm.Label1.Text = My.Resources.ProCollectionCreateComments
        objFrm.ProgressBar1.Value = 0
        ' Maximum equals the item count, so setting Value to lCount ends exactly at Maximum.
        objFrm.ProgressBar1.Maximum = objProcessedRevisions.Count
        objFrm.Show()
        System.Windows.Forms.Application.DoEvents()
        For lCount = 1 To objProcessedRevisions.Count
            objDeletedRev = objProcessedRevisions.Item(lCount)
            Err().Clear()
            ' Only comments actually created are counted. For example, 5 revisions with 2
            ' returning Nothing give a result of 3.
            If objDeletedRev.CreateComment Is Nothing Then
            Else
                CreateComments = CreateComments + 1
                Err.Clear()
            End If
            objFrm.ProgressBar1.Value = lCount
            objFrm.Refresh()
            System.Windows.Forms.Application.DoEvents()
        Next
        objFrm.Close()
        objFrm = Nothing
        Exit Function
Proc_Err:
        MsgBox(My.Resources.ProCollectionError & Err.Description, vbExclamation, ThisAddIn.LGPVersion)
        Err.Clear()
        Exit Function
    End Function

    Friend Sub ExpandRevisions(ByRef ptrTextRange As Microsoft.Office.Interop.Word.Range)
        objProcessedRevisions = New Collection
        objOriginalTextRange = ptrTextRange
        BuildDeletedRevisions()
    End Sub

    Private Function CheckForSelection() As Boolean
        Dim tmpRng As Microsoft.Office.Interop.Word.Range = Nothing
        Dim objField As Microsoft.Office.Interop.Word.Field
        Try
            '
            ' reject Deletes that are Fields
            '
            If Not objWord.Selection Is Nothing Then
                ' The selection is saved only when it belongs to the same document as the range,
                ' which is checked by comparing full names.
                If objWord.Selection.Document.FullName = objOriginalTextRange.Document.FullName Then
                    tmpRng = objWord.Selection.Range
                End If
            End If

            For Each objField In objOriginalTextRange.Fields
                ' Selecting each field moves the user's selection, which is why it is saved
                ' beforehand and restored afterwards.
                objField.Select()
                objWord.Selection.Range.Revisions.RejectAll()
            Next

            If Not tmpRng Is Nothing Then
                tmpRng.Select()
            End If

            tmpRng = Nothing
        Catch ex As Exception
            MsgBox(My.Resources.ProCollectionCheckForSelection & ex.Message, MsgBoxStyle.Exclamation, ThisAddIn.LGPVersion)
        End Try
    End Function

    Friend Sub closeOut()
        Call ClearProcessedRevisions()
        ' After this, ExpandRevisions must be called again before CreateComments can be used.
        objProcessedRevisions = Nothing
        objOriginalTextRange = Nothing
    End Sub
End Class
End Namespace
