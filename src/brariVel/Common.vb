Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Word

Namespace brariVel
''' <summary>
''' Module of Word helpers that share the wApp reference and the track-changes flag; every routine
''' here acts on the document it is given or on the active document of wApp.
''' </summary>
Module Common
    ''' <summary>
    ''' UpdateAllFields, TrkChgOff, TrkChgReset, AddBookmark and SetEnvironment all reach the active
    ''' document through this field, so it must be set before any of them is called.
    ''' </summary>
    Public wApp As Word.Application
    Public styString As String
    Public styNames() As String
    ''' <summary>
    ''' Set only by GetObj, and only when it finds a running instance; a failed lookup leaves the
    ''' previous value in place.
    ''' </summary>
    Public wObj As Object
    Public slideLocation As String
    Public noteLocation As String
    Public FirstAddOfSlides As Boolean
    ''' <summary>
    ''' Records whether TrkChgOff turned tracking off, so that TrkChgReset turns it back on only in
    ''' that case. Calls must pair: a second TrkChgOff before the reset finds tracking already off,
    ''' stores False, and the original state is then never restored.
    ''' </summary>
    Public trkchgSet As Boolean = False

    ''' <summary>
    ''' Turns tracking off, updates every field and then every table of contents, and then restores
    ''' tracking to its earlier state.
    ''' </summary>
    Public Sub UpdateAllFields()
        Dim doc As Word.Document = wApp.ActiveDocument

        TrkChgOff()
        Try
            doc.Fields.Update()

            For Each toc As Word.TableOfContents In doc.TablesOfContents
                toc.Update()
                ' The tab leader is set again after each update, so every table of contents ends
                ' up with spaces as its leader.
                toc.TabLeader = Word.WdTabLeader.wdTabLeaderSpaces

            Next
        Finally
            ' The Finally block restores tracking even when an update throws. The exception still
            ' propagates, so ScreenRefresh then does not run.
            TrkChgReset()
        End Try
        wApp.ScreenRefresh()
    End Sub

    Public Sub TrkChgOff()
        Dim doc As Word.Document = wApp.ActiveDocument
        If doc.TrackRevisions = True Then
            trkchgSet = True
            doc.TrackRevisions = False
        Else
            trkchgSet = False
        End If
    End Sub

    Public Sub TrkChgReset()
        Dim doc As Word.Document = wApp.ActiveDocument
        If trkchgSet = True Then
            doc.TrackRevisions = True
        End If
        trkchgSet = False
    End Sub

    ''' <summary>
    ''' Adds a bookmark with the given name. It returns False instead of raising when Word rejects
    ''' the call.
    ''' </summary>
    Public Function AddBookmark(str As String) As Boolean
        Dim doc As Word.Document = wApp.ActiveDocument

        Try
            doc.Bookmarks.Add(str)
        Catch ex As Exception
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Checks every variable and keeps the last match. It returns Nothing when no name matches or
    ''' when any error occurs. getDocVar returns "" instead, stops at the first match and lets
    ''' errors propagate.
    ''' </summary>
    Public Function getDocVariable(ByRef vName As String, ByRef doc As Word.Document) As String
        Dim strValue As String = Nothing
        Try


            Dim v As Word.Variable

            For Each v In doc.Variables
                If v.Name = vName Then
                    strValue = v.Value
                End If
            Next

            Return strValue
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Looks up a running COM object registered under progID. It returns False when none is found,
    ''' and stores the object in wObj only when the lookup succeeds.
    ''' </summary>
    Public Function GetObj(progID As String) As Boolean
        Dim intanceObj As Object = Nothing
        GetObj = False
        Try
            intanceObj = Runtime.InteropServices.Marshal.GetActiveObject(progID)
        Catch ex As Exception
            GetObj = False
            Exit Function
        End Try

        If intanceObj IsNot Nothing Then
            wObj = intanceObj
            GetObj = True
        End If

    End Function

    ''' <summary>
    ''' Each view property is written only when it differs from the wanted value, so a view that is
    ''' already set up is left untouched.
    ''' </summary>
    Public Function SetEnvironment() As Boolean
        'Commentary: Generic Word Environment Setting 
        Dim docView As Word.View = wApp.ActiveDocument.ActiveWindow.View

        With docView
            If Not .ShowBookmarks Then
                .ShowBookmarks = True
            End If
            If .ShowFieldCodes Then
                .ShowFieldCodes = False
            End If
            If Not .ShowAll Then
                .ShowAll = True
            End If
            If .FieldShading <> WdFieldShading.wdFieldShadingAlways Then
                .FieldShading = WdFieldShading.wdFieldShadingAlways
            End If
            If Not .TableGridlines Then
                .TableGridlines = True
            End If
            If .Type <> WdViewType.wdPrintView Then
                .Type = WdViewType.wdPrintView
            End If
        End With

        docView = Nothing
    End Function


    ''' <summary>
    ''' The wApp parameter hides the module field, so these settings apply to the application that
    ''' is passed in. On Error Resume Next skips any setting that fails, runs the rest, and still
    ''' returns True. Tracking is turned off here without touching trkchgSet, so TrkChgReset will
    ''' not turn it back on.
    ''' </summary>
    Public Function SetLGPEnvironment(ByVal wApp As Word.Application, doc As Word.Document) As Boolean
        'Commentary: General Word Environment Settings 
        On Error Resume Next

        With doc
            .ActiveWindow.View.ShowAll = True
            With .ActiveWindow.View
                .Type = Word.WdViewType.wdPrintView
                .ShowBookmarks = True
                .ShowFieldCodes = False
                .ShowAll = True
                .FieldShading = Word.WdFieldShading.wdFieldShadingAlways
            End With
        End With
        With doc
            .TrackRevisions = False
        End With

        With wApp
            .AutoCorrect.ReplaceText = True
            .Browser.Target = Word.WdBrowseTarget.wdBrowsePage
        End With
        doc.ActiveWindow.View.TableGridlines = True

        Return True
    End Function

    ''' <summary>
    ''' Stops at the first variable whose name matches and returns "" when none does. An error from
    ''' the Variables collection is not caught.
    ''' </summary>
    Public Function getDocVar(ByRef vName As String, ByRef doc As Word.Document) As String
        Dim strValue As String = ""
        For Each v As Word.Variable In doc.Variables
            If v.Name = vName Then
                strValue = v.Value
                Exit For
            End If
        Next

        Return strValue
    End Function

End Module
End Namespace
