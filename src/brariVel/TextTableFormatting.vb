Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Word

Namespace brariVel
Module TextTableFormatting

    ''' <summary>
    ''' Restarts numbering at the paragraph holding the selection by reapplying that paragraph's own
    ''' list template with ContinuePreviousList set to False. Any answer other than No then runs
    ''' RestartNumbers over the whole document.
    ''' </summary>
    Public Sub Pririno_RestartNbrs()
        With wApp
            Dim r As Word.Range = .Selection.Range.Paragraphs.Item(1).Range
            ' The selection is collapsed to the start of its first paragraph, so the restart
            ' applies to that paragraph only.
            r.Collapse(Word.WdCollapseDirection.wdCollapseStart)
            r.Select()
            With .Selection.Range.ListFormat
                .ApplyListTemplate(ListTemplate:=.ListTemplate, ContinuePreviousList:=False)
            End With
        End With

        If MsgBox(My.Resources.cMsg_ScanNumberedLists, MsgBoxStyle.YesNo, ThisAddIn.ProductName) <> MsgBoxResult.No Then
            If RestartNumbers() Then
                MsgBox(My.Resources.cMsg_ActionSuccessful, MsgBoxStyle.Information, ThisAddIn.ProductName)
            Else
                MsgBox(My.Resources.cMsg_ActionFailed & vbCr & vbCr & My.Resources.err_ManualCheck, MsgBoxStyle.Exclamation, ThisAddIn.ProductName)
            End If
        End If
    End Sub


    Public Sub InsertUnformatted()
        With wApp
            ' Replaces the selection with the clipboard's plain text, or with an empty string when
            ' the clipboard holds no text.
            .Selection.Text = Windows.Forms.Clipboard.GetText
        End With
    End Sub

    ''' <summary>
    ''' Scans the paragraphs of the active document and restarts the numbering of each list paragraph that follows
    ''' a paragraph in no list or in a list of another kind. False if the scan fails.
    ''' </summary>
    Public Function RestartNumbers() As Boolean
        ' Starting from no numbering makes the first list paragraph always restart. Only the list
        ' type is compared: bullet, bullet, number, number restarts at the first bullet and the
        ' first number, while two numbered lists in a row are treated as one.
        Dim prevType As Word.WdListType = Word.WdListType.wdListNoNumbering
        Try
            For Each p As Word.Paragraph In wApp.ActiveDocument.Paragraphs
                With p.Range.ListFormat
                    If .ListType <> Word.WdListType.wdListNoNumbering AndAlso .ListType <> prevType Then
                        .ApplyListTemplate(ListTemplate:=.ListTemplate, ContinuePreviousList:=False)
                    End If
                    ' This runs for every paragraph, including those in no list, so a plain
                    ' paragraph between two lists of the same type restarts the second list.
                    prevType = .ListType
                End With
            Next
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function
End Module
End Namespace
