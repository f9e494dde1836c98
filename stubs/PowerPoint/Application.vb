' Stand-in for PowerPoint's object model (Microsoft.Office.Interop.PowerPoint): the application, its open
' presentations and their document windows.

Namespace Microsoft.Office.Interop.PowerPoint

    ''' <summary>
    ''' A PowerPoint instance. Application.Running is the last instance created and not quit: the one
    ''' Marshal.GetActiveObject("PowerPoint.Application") finds (the host makes it return this).
    ''' </summary>
    <ProgId("PowerPoint.Application")>
    Public Class Application
        Public Shared ReadOnly Property Running As Application

        Friend Active As Presentation
        Friend NewCount As Integer

        Public Sub New()
            Presentations = New Presentations(Me)
            _Running = Me
        End Sub

        Public ReadOnly Property Presentations As Presentations
        Public Property Visible As MsoTriState = MsoTriState.msoFalse
        Public Property WindowState As PpWindowState = PpWindowState.ppWindowNormal
        Public ReadOnly Property Version As String = "16.0"
        Public ReadOnly Property ActivePresentation As Presentation
            Get
                If Active Is Nothing Then Throw New COMException("Application.ActivePresentation : Invalid request.  There is no active presentation.")
                Return Active
            End Get
        End Property

        Public ReadOnly Property ActiveWindow As DocumentWindow
            Get
                If Active Is Nothing Then Throw New COMException("Application.ActiveWindow : Invalid request.  There is no currently active document window.")
                Return Active.Windows(1)
            End Get
        End Property

        ''' <summary>Brings PowerPoint forward: it is shown, and a minimized window is restored.</summary>
        Public Sub Activate()
            Visible = MsoTriState.msoTrue
            If WindowState = PpWindowState.ppWindowMinimized Then WindowState = PpWindowState.ppWindowNormal
        End Sub

        Public Function FileDialog(ByVal Type As MsoFileDialogType) As FileDialog
            Return New FileDialog(Type)
        End Function

        Public Sub Quit()
            For Each pres In Presentations.List.ToArray()
                pres.Close()
            Next
            If _Running Is Me Then _Running = Nothing
        End Sub
    End Class

    Public Class Presentations
        Implements IEnumerable

        Friend ReadOnly List As New List(Of Presentation)

        Friend Sub New(ByVal app As Application)
            Application = app
        End Sub

        Public ReadOnly Property Application As Application

        ''' <summary>By name (the file name).</summary>
        Default Public ReadOnly Property Item(ByVal Index As String) As Presentation
            Get
                Dim p = List.FirstOrDefault(Function(x) String.Equals(x.Name, Index, StringComparison.OrdinalIgnoreCase))
                If p Is Nothing Then Throw New COMException("Presentations.Item : Item " & Index & " not found in the Presentations collection.")
                Return p
            End Get
        End Property

        ''' <summary>A new, untitled deck (Presentation1, 2, ...) with no slides, in a window (the add-in asks no other way).</summary>
        Public Function Add(Optional ByVal WithWindow As MsoTriState = MsoTriState.msoTrue) As Presentation
            Application.NewCount += 1
            Return Register(New Presentation(Application, Nothing, "Presentation" & Application.NewCount, ""))
        End Function

        ''' <summary>
        ''' Opens a deck file read-write, titled and in a window (the add-in passes no other values); a file already
        ''' open is returned as it is.
        ''' </summary>
        Public Function Open(ByVal FileName As String, Optional ByVal [ReadOnly] As MsoTriState = MsoTriState.msoFalse,
                             Optional ByVal Untitled As MsoTriState = MsoTriState.msoFalse, Optional ByVal WithWindow As MsoTriState = MsoTriState.msoTrue) As Presentation
            Dim already = List.FirstOrDefault(Function(x) String.Equals(x.FullName, FileName, StringComparison.OrdinalIgnoreCase))
            If already IsNot Nothing Then Return already
            If Not IO.File.Exists(FileName) Then Throw New COMException("Presentations.Open : PowerPoint can't open the file " & FileName & ".")
            Return Register(New Presentation(Application, IO.File.ReadAllBytes(FileName), "", FileName))
        End Function

        Private Function Register(ByVal p As Presentation) As Presentation
            List.Add(p)
            p.Windows.List.Add(New DocumentWindow(p))
            Application.Active = p
            Return p
        End Function

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return List.ToArray().GetEnumerator()
        End Function
    End Class

    Public Class DocumentWindows
        Friend ReadOnly List As New List(Of DocumentWindow)

        Default Public ReadOnly Property Item(ByVal Index As Integer) As DocumentWindow
            Get
                If Index < 1 OrElse Index > List.Count Then Throw New COMException("DocumentWindows.Item : Integer out of range. " & Index & " is not in the valid range of 1 to " & List.Count & ".")
                Return List(Index - 1)
            End Get
        End Property
    End Class

    Public Class DocumentWindow
        Friend Sub New(ByVal p As Presentation)
            Presentation = p
        End Sub

        Public ReadOnly Property Presentation As Presentation
        Public Property WindowState As PpWindowState = PpWindowState.ppWindowNormal
        Public ReadOnly Property View As New View

        ''' <summary>Makes this window's presentation the active one.</summary>
        Public Sub Activate()
            Presentation.Application.Active = Presentation
            If WindowState = PpWindowState.ppWindowMinimized Then WindowState = PpWindowState.ppWindowNormal
        End Sub
    End Class

    ''' <summary>A window's view: the slide selected in it.</summary>
    Public Class View
        Public Property Slide As Slide
    End Class

End Namespace
