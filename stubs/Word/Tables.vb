' Stand-in for Word's object model: tables. A table's text lies in its story: each cell's text is followed by a
' cell mark ChrW(7), each row by a row mark ChrW(7); the table keeps a tracked range over it and its column count.
Namespace Microsoft.Office.Interop.Word

    Public Class Table
        Friend Rng As Range
        Friend Cols As Integer
        Friend Widths As New List(Of Single)

        Friend Sub New(ByVal r As Range, ByVal cols As Integer)
            Rng = r : Me.Cols = cols
            For i = 1 To cols
                Widths.Add(468.0F / cols)
            Next
        End Sub

        Public Property Title As String = ""
        Public Property Descr As String = ""

        Public ReadOnly Property Range As Range
            Get
                Return New Range(Rng.St, Rng.S, Rng.E)
            End Get
        End Property

        ''' <summary>Positions of the marks: every (Cols + 1)th one ends a row.</summary>
        Friend Function Marks() As List(Of Integer)
            Dim l As New List(Of Integer)
            For i = Rng.S To Rng.E - 1
                If Rng.St.Chars(i).C = ChrW(7) Then l.Add(i)
            Next
            Return l
        End Function

        Friend ReadOnly Property RowCount As Integer
            Get
                Return Marks().Count \ (Cols + 1)
            End Get
        End Property

        Public Function Cell(ByVal Row As Integer, ByVal Column As Integer) As Cell
            Dim m = Marks()
            Dim k = (Row - 1) * (Cols + 1) + (Column - 1)
            If Row < 1 OrElse Column < 1 OrElse Column > Cols OrElse k >= m.Count Then Throw New System.Runtime.InteropServices.COMException("The requested member of the collection does not exist.")
            Dim a = If(k = 0, Rng.S, m(k - 1) + 1)
            Return New Cell(Me, Row, Column, New Range(Rng.St, a, m(k) + 1))
        End Function

        Friend Function AllCells() As List(Of Cell)
            Dim l As New List(Of Cell)
            For r = 1 To RowCount
                For c = 1 To Cols
                    l.Add(Cell(r, c))
                Next
            Next
            Return l
        End Function

        Public Sub AutoFitBehavior(ByVal Behavior As WdAutoFitBehavior)
            If Behavior = WdAutoFitBehavior.wdAutoFitWindow Then
                Dim page = Rng.St.Doc.PageSetup
                Dim total = page.PageWidth - page.LeftMargin - page.RightMargin
                For i = 0 To Cols - 1
                    Widths(i) = total / Cols
                Next
            End If
        End Sub

    End Class

    Public Class Cell
        Private ReadOnly tbl As Table
        Public ReadOnly Property RowIndex As Integer
        Public ReadOnly Property ColumnIndex As Integer
        Private ReadOnly rng As Range

        Friend Sub New(ByVal t As Table, ByVal r As Integer, ByVal c As Integer, ByVal rng As Range)
            tbl = t : RowIndex = r : ColumnIndex = c : Me.rng = rng
        End Sub

        ''' <summary>A new range over the cell each time, as in Word: moving it leaves the cell as it is.</summary>
        Public ReadOnly Property Range As Range
            Get
                Return rng.Duplicate()
            End Get
        End Property

        Public ReadOnly Property Width As Single
            Get
                Return tbl.Widths(ColumnIndex - 1)
            End Get
        End Property

        ''' <summary>Sets the column's width; wdAdjustProportional spreads the change over the columns to the right.</summary>
        Public Sub SetWidth(ByVal ColumnWidth As Single, ByVal RulerStyle As WdRulerStyle)
            Dim i = ColumnIndex - 1
            Dim delta = tbl.Widths(i) - ColumnWidth
            tbl.Widths(i) = ColumnWidth
            Dim rest = tbl.Cols - 1 - i
            If RulerStyle = WdRulerStyle.wdAdjustProportional AndAlso rest > 0 Then
                For j = i + 1 To tbl.Cols - 1
                    tbl.Widths(j) += delta / rest
                Next
            End If
        End Sub

        Public Sub [Select]()
            Range.Select()
        End Sub

    End Class

    Public Class Cells
        Inherits Coll(Of Cell)

        Friend Sub New(ByVal l As List(Of Cell))
            MyBase.New(l)
        End Sub

    End Class

    Public Class Tables
        Inherits Coll(Of Table)

        Friend Sub New(ByVal s As Story, ByVal l As List(Of Table))
            MyBase.New(l.OrderBy(Function(t) t.Rng.S).ToList())
        End Sub

        ''' <summary>Inserts an empty table at the range (replacing its text), starting a new paragraph after it.</summary>
        Public Function Add(ByVal Range As Range, ByVal NumRows As Integer, ByVal NumColumns As Integer) As Table
            Dim a = Range.S
            Range.St.Remove(Range.S, Range.E)
            If a > 0 AndAlso Not Story.IsMark(Range.St.Chars(a - 1).C) Then Range.St.Insert(a, vbCr) : a += 1
            Dim items As New List(Of Ch)
            For i = 1 To NumRows * (NumColumns + 1)
                items.Add(New Ch With {.C = ChrW(7), .F = Range.St.FmtAt(a).Clone(), .P = New ParaFmt})
            Next
            Range.St.InsertChars(a, items)
            Dim t As New Table(New Range(Range.St, a, a + items.Count), NumColumns)
            Range.St.Doc.TableList.Add(t)
            Return t
        End Function
    End Class

End Namespace
