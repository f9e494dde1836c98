' Stand-in for the VSTO runtime (Microsoft.Office.Tools): custom task panes and the smart tag collection.
' The shared PaneAdded/PaneRemoved events let the host show and drop the panes.

Namespace Microsoft.Office.Tools

    Public Class CustomTaskPane
        Private visibleValue As Boolean

        Public ReadOnly Property Control As UserControl
        Public ReadOnly Property Title As String
        Public ReadOnly Property Window As Object
        Public Property Width As Integer

        Public Event VisibleChanged As EventHandler

        Friend Sub New(ByVal control As UserControl, ByVal title As String, ByVal window As Object)
            Me.Control = control
            Me.Title = title
            Me.Window = window
            Width = control.Width
        End Sub

        Public Property Visible As Boolean
            Get
                Return visibleValue
            End Get
            Set(ByVal value As Boolean)
                If value = visibleValue Then Return
                visibleValue = value
                RaiseEvent VisibleChanged(Me, EventArgs.Empty)
            End Set
        End Property
    End Class

    Public Class CustomTaskPaneCollection
        Implements IEnumerable(Of CustomTaskPane), IDisposable

        Private ReadOnly panes As New List(Of CustomTaskPane)

        ''' <summary>Raised for every pane added to or removed from any collection (the host listens).</summary>
        Public Shared Event PaneAdded As EventHandler
        Public Shared Event PaneRemoved As EventHandler

        Public Function Add(ByVal control As UserControl, ByVal title As String, ByVal window As Object) As CustomTaskPane
            Dim pane As New CustomTaskPane(control, title, window)
            panes.Add(pane)
            ' VSTO's collection has no such events; here every listener hears about panes from
            ' every collection, with the pane as sender and nothing in the arguments.
            RaiseEvent PaneAdded(pane, EventArgs.Empty)
            Return pane
        End Function

        Public Function Remove(ByVal pane As CustomTaskPane) As Boolean
            If Not panes.Remove(pane) Then Return False
            pane.Visible = False
            RaiseEvent PaneRemoved(pane, EventArgs.Empty)
            Return True
        End Function

        Public Sub RemoveAt(ByVal index As Integer)
            Remove(panes(index))
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return panes.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As CustomTaskPane
            Get
                Return panes(index)
            End Get
        End Property

        Public Sub BeginInit()
        End Sub

        Public Sub EndInit()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            For Each pane In panes.ToArray()
                Remove(pane)
            Next
        End Sub

        Public Function GetEnumerator() As IEnumerator(Of CustomTaskPane) Implements IEnumerable(Of CustomTaskPane).GetEnumerator
            Return panes.GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return panes.GetEnumerator()
        End Function
    End Class

    Public Class SmartTagCollection
        Implements IDisposable

        Public Sub BeginInit()
        End Sub

        Public Sub EndInit()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

End Namespace
