' Stand-in for Word's object model: inline pictures, floating shapes (pictures, WordArt, text boxes) and their formats.
Namespace Microsoft.Office.Interop.Word

    Public Class LineFormat
        Public Property Visible As Integer = Microsoft.Office.Core.MsoTriState.msoFalse
        Public Property Weight As Single = 0.75F
        Public Property Style As Integer = Microsoft.Office.Core.MsoLineStyle.msoLineSingle
    End Class

    Public Class ColorFormat
        Public Property RGB As Integer
    End Class

    Public Class FillFormat
        Public Property Visible As Integer = Microsoft.Office.Core.MsoTriState.msoTrue
        Public Property Transparency As Single
        Public ReadOnly Property ForeColor As New ColorFormat
        ''' <summary>
        ''' Solid only makes the fill visible here. Word also switches the fill to a single uniform
        ''' colour.
        ''' </summary>
        Public Sub Solid()
            Visible = Microsoft.Office.Core.MsoTriState.msoTrue
        End Sub
    End Class

    Public Class LinkFormat
        Private ReadOnly pic As InlineShape

        Friend Sub New(ByVal p As InlineShape)
            pic = p
        End Sub

        Public Overridable Property SourceFullName As String
            Get
                Return pic.LinkPath
            End Get
            Set(ByVal v As String)
                pic.LinkPath = v
                Update()
            End Set
        End Property

        Public Overridable Property SavePictureWithDocument As Boolean
            Get
                Return pic.SaveWithDoc
            End Get
            Set(ByVal v As Boolean)
                pic.SaveWithDoc = v
                If v Then Update()
            End Set
        End Property

        ''' <summary>Re-reads the linked file.</summary>
        Public Overridable Sub Update()
            If IO.File.Exists(pic.LinkPath) Then pic.Image = IO.File.ReadAllBytes(pic.LinkPath)
        End Sub

        ''' <summary>Embeds the picture and forgets the link.</summary>
        Public Overridable Sub BreakLink()
            Update()
            pic.LinkPath = ""
            pic.SaveWithDoc = True
            pic.Type = WdInlineShapeType.wdInlineShapePicture
        End Sub
    End Class

    Public Class Border
        Public Property LineStyle As WdLineStyle = WdLineStyle.wdLineStyleNone
        Public Property LineWidth As WdLineWidth = WdLineWidth.wdLineWidth050pt
        Public Property Color As WdColor = WdColor.wdColorAutomatic
    End Class

    ''' <summary>The four borders of a picture, table or page, with the page border placement settings.</summary>
    Public Class Borders
        Friend ReadOnly Sides As New Dictionary(Of Integer, Border)

        Default Public ReadOnly Property Item(ByVal Index As WdBorderType) As Border
            Get
                If Not Sides.ContainsKey(Index) Then Sides(Index) = New Border
                Return Sides(Index)
            End Get
        End Property

        ''' <summary>
        ''' Enable is read-only in this stub and only reports -1 when any side has a line style. In
        ''' Word it can also be set, which applies or removes borders on all sides at once.
        ''' </summary>
        Public ReadOnly Property Enable As Integer
            Get
                Return If(Sides.Values.Any(Function(b) b.LineStyle <> WdLineStyle.wdLineStyleNone), -1, 0)
            End Get
        End Property

        Public Property DistanceFrom As WdBorderDistanceFrom
        Public Property AlwaysInFront As Boolean
        Public Property SurroundHeader As Boolean
        Public Property SurroundFooter As Boolean
        Public Property JoinBorders As Boolean
        Public Property Shadow As Boolean
        Public Property DistanceFromTop As Integer
        Public Property DistanceFromLeft As Integer
        Public Property DistanceFromBottom As Integer
        Public Property DistanceFromRight As Integer
        Public Property EnableFirstPageInSection As Boolean
        Public Property EnableOtherPagesInSection As Boolean
    End Class

    ''' <summary>An inline picture (or chart, SmartArt): one ChrW(1) character of a story; the image bytes are kept.</summary>
    Public Class InlineShape
        Friend St As Story
        Friend Image As Byte()
        Friend ContentType As String = "image/png"
        Friend LinkPath As String = ""
        Friend SaveWithDoc As Boolean = True
        Friend Kept As Kept
        Friend OrigH As Single
        Private _w As Single, _h As Single

        Friend Sub New(ByVal st As Story, ByVal t As WdInlineShapeType, ByVal w As Single, ByVal h As Single)
            Me.St = st : Type = t
            _w = w : _h = h : OrigH = h
        End Sub

        Friend Function CloneFor(ByVal c As Ch) As InlineShape
            Dim n = DirectCast(MemberwiseClone(), InlineShape)
            n._Line = New LineFormat With {.Visible = Line.Visible, .Weight = Line.Weight, .Style = Line.Style}
            Return n
        End Function

        Public Property Type As WdInlineShapeType
        Public Property Title As String = ""
        Public Property AlternativeText As String = ""
        Public Property LockAspectRatio As Integer = Microsoft.Office.Core.MsoTriState.msoTrue
        Public ReadOnly Property Line As New LineFormat
        Public Property HasChart As Integer
        Public Property HasSmartArt As Integer

        Public Property Width As Single
            Get
                Return _w
            End Get
            Set(ByVal v As Single)
                If LockAspectRatio <> 0 AndAlso _w > 0 Then _h = _h * v / _w
                _w = v
            End Set
        End Property

        Public Property Height As Single
            Get
                Return _h
            End Get
            Set(ByVal v As Single)
                If LockAspectRatio <> 0 AndAlso _h > 0 Then _w = _w * v / _h
                _h = v
            End Set
        End Property

        ''' <summary>Height as a percentage of the picture's original height.</summary>
        Public Property ScaleHeight As Single
            Get
                Return If(OrigH = 0, 100, _h * 100 / OrigH)
            End Get
            Set(ByVal v As Single)
                Height = OrigH * v / 100
            End Set
        End Property

        Public ReadOnly Property LinkFormat As LinkFormat
            Get
                Return If(Type = WdInlineShapeType.wdInlineShapeLinkedPicture, New LinkFormat(Me), Nothing)
            End Get
        End Property

        Public ReadOnly Property Range As Range
            Get
                Dim p = St.PosOf(Me)
                Return New Range(St, p, p + 1)
            End Get
        End Property

        Public Sub [Select]()
            Range.Select()
        End Sub

    End Class

    Public Class InlineShapes
        Inherits Coll(Of InlineShape)
        Private ReadOnly rng As Range

        Friend Sub New(ByVal r As Range, ByVal l As List(Of InlineShape))
            MyBase.New(l)
            rng = r
        End Sub

        ''' <summary>Inserts a picture from a file at the range (replacing it), sized from the image at 96 dpi.</summary>
        Public Function AddPicture(ByVal FileName As String, Optional ByVal LinkToFile As Object = False, Optional ByVal SaveWithDocument As Object = True,
                                   Optional ByVal Range As Object = Nothing) As InlineShape
            Dim r As Range = If(TryCast(Range, Range), rng)
            Dim bytes = IO.File.ReadAllBytes(FileName)
            Dim w As Single = 72, h As Single = 72
            Using ms As New IO.MemoryStream(bytes), img = Drawing.Image.FromStream(ms)
                w = img.Width * 72.0F / If(img.HorizontalResolution > 0, img.HorizontalResolution, 96)
                h = img.Height * 72.0F / If(img.VerticalResolution > 0, img.VerticalResolution, 96)
            End Using
            Dim linked = LinkToFile IsNot Nothing AndAlso CBool(LinkToFile)
            Dim pic As New InlineShape(r.St, If(linked, WdInlineShapeType.wdInlineShapeLinkedPicture, WdInlineShapeType.wdInlineShapePicture), w, h)
            pic.Image = bytes
            pic.ContentType = MimeOf(FileName)
            If linked Then pic.LinkPath = IO.Path.GetFullPath(FileName) : pic.SaveWithDoc = SaveWithDocument Is Nothing OrElse CBool(SaveWithDocument)
            Dim a = r.S
            r.St.Remove(r.S, r.E)
            r.St.InsertChars(a, New List(Of Ch) From {New Ch With {.C = ChrW(1), .F = r.St.FmtAt(a).Clone(), .Shape = pic}})
            If r Is rng Then r.SetSpan(a, a + 1) ' the range now holds the picture
            List.Add(pic)
            Return pic
        End Function

        Friend Shared Function MimeOf(ByVal f As String) As String
            Select Case IO.Path.GetExtension(f).ToLowerInvariant()
                Case ".jpg", ".jpeg" : Return "image/jpeg"
                Case ".gif" : Return "image/gif"
                Case ".bmp" : Return "image/bmp"
                Case ".tif", ".tiff" : Return "image/tiff"
                Case ".emf" : Return "image/x-emf"
                Case ".wmf" : Return "image/x-wmf"
                Case Else : Return "image/png"
            End Select
        End Function
    End Class

    Public Class TextEffectFormat
        Public Property Text As String = ""
        Public Property FontName As String = "Calibri"
        Public Property FontSize As Single = 36
        Public Property FontBold As Integer
        Public Property FontItalic As Integer
        Public Property NormalizedHeight As Integer
        Public Property PresetTextEffect As Integer
    End Class

    Public Class TextFrame
        Friend ReadOnly St As Story

        Friend Sub New(ByVal s As Story)
            St = s
        End Sub

        Public ReadOnly Property TextRange As Range
            Get
                Return New Range(St, 0, St.Count)
            End Get
        End Property
    End Class

    Public Class WrapFormat
        Public Property Type As WdWrapType
        Public Property Side As WdWrapSideType
        Public Property AllowOverlap As Integer = Microsoft.Office.Core.MsoTriState.msoTrue
    End Class

    ''' <summary>A floating shape anchored to a paragraph of a story (main text or a header).</summary>
    Public Class Shape
        Friend Owner As Shapes
        Friend AnchorRange As Range
        Friend Image As Byte()
        Friend ContentType As String = "image/png"
        Friend Kept As Kept
        Private _w As Single, _h As Single

        Friend Sub New(ByVal o As Shapes, ByVal t As Microsoft.Office.Core.MsoShapeType, ByVal anchor As Range, ByVal w As Single, ByVal h As Single)
            Owner = o : Type = t : AnchorRange = anchor : _w = w : _h = h
            If t = Microsoft.Office.Core.MsoShapeType.msoTextBox Then TextFrame = New TextFrame(New Story(anchor.St.Doc))
        End Sub

        Public Property Type As Microsoft.Office.Core.MsoShapeType
        Public Property Name As String = ""
        Public Property Title As String = ""
        Public Property AlternativeText As String = ""
        Public Property Left As Single
        Public Property Top As Single
        Public Property Rotation As Single
        Public Property LockAspectRatio As Integer
        Public Property RelativeHorizontalPosition As WdRelativeHorizontalPosition
        Public Property RelativeVerticalPosition As WdRelativeVerticalPosition
        Public Property HasChart As Integer
        Public Property HasSmartArt As Integer
        Public ReadOnly Property Line As New LineFormat With {.Visible = Microsoft.Office.Core.MsoTriState.msoTrue}
        Public ReadOnly Property Fill As New FillFormat
        Public ReadOnly Property WrapFormat As New WrapFormat
        Public ReadOnly Property TextEffect As New TextEffectFormat
        Public ReadOnly Property TextFrame As TextFrame

        ''' <summary>
        ''' Width and Height here never honour LockAspectRatio. In Word, a floating shape with a
        ''' locked aspect ratio keeps its proportions when either one is set.
        ''' </summary>
        Public Property Width As Single
            Get
                Return _w
            End Get
            Set(ByVal v As Single)
                _w = v
            End Set
        End Property

        Public Property Height As Single
            Get
                Return _h
            End Get
            Set(ByVal v As Single)
                _h = v
            End Set
        End Property

        Public ReadOnly Property Anchor As Range
            Get
                Return New Range(AnchorRange.St, AnchorRange.S, AnchorRange.S)
            End Get
        End Property

        Friend Function AnchorIn(ByVal r As Range) As Boolean
            Return AnchorRange.St Is r.St AndAlso AnchorRange.S >= r.S AndAlso AnchorRange.S <= Math.Max(r.E - 1, r.S)
        End Function

        Public Sub [Select]()
            Dim sel = AnchorRange.St.Doc.Sel
            sel.MoveTo(AnchorRange.St, AnchorRange.S, AnchorRange.S)
            sel.ShapeSel = New List(Of Shape) From {Me}
        End Sub

        Public Sub Delete()
            Owner.List.Remove(Me)
        End Sub

        ''' <summary>Puts a picture's own image on the clipboard; for a drawn shape, a blank placeholder of its size (nothing renders here).</summary>
        Public Sub CopyAsPicture()
            Dim img As Byte() = Nothing
            If Type = Microsoft.Office.Core.MsoShapeType.msoPicture OrElse Type = Microsoft.Office.Core.MsoShapeType.msoLinkedPicture Then img = Image
            WordClipboard.PutPicture(img, CInt(_w), CInt(_h))
        End Sub

        ''' <summary>Puts the shape itself on the clipboard, as Word does; Range.Paste anchors a copy there.</summary>
        Public Sub Copy()
            WordClipboard.PutShape(Me)
        End Sub

        Friend Function CloneAt(ByVal at As Range) As Shape
            Dim n = at.St.Shapes.Make(Type, at, _w, _h)
            n.Title = Title : n.AlternativeText = AlternativeText : n.HasChart = HasChart : n.HasSmartArt = HasSmartArt
            n.Left = Left : n.Top = Top : n.Image = Image : n.ContentType = ContentType : n.Kept = Kept
            If TextFrame IsNot Nothing Then n.TextFrame.St.InsertChars(0, TextFrame.St.Slice(0, TextFrame.St.Count - 1))
            Return n
        End Function

    End Class

    Public Class ShapeRange
        Inherits Coll(Of Shape)

        Friend Sub New(ByVal l As List(Of Shape))
            MyBase.New(l)
        End Sub

        Private ReadOnly Property First As Shape
            Get
                If List.Count = 0 Then Throw New System.Runtime.InteropServices.COMException("The shape range is empty.")
                Return List(0)
            End Get
        End Property

        ''' <summary>
        ''' This returns only the first shape's line, so settings made through it reach that one
        ''' shape. Word applies them to every shape in the range.
        ''' </summary>
        Public ReadOnly Property Line As LineFormat
            Get
                Return First.Line
            End Get
        End Property

    End Class

    Public Class Shapes
        Inherits Coll(Of Shape)
        Friend ReadOnly St As Story

        Friend Sub New(ByVal s As Story)
            MyBase.New(New List(Of Shape))
            St = s
        End Sub

        Friend Function Make(ByVal t As Microsoft.Office.Core.MsoShapeType, ByVal anchor As Range, ByVal w As Single, ByVal h As Single) As Shape
            If anchor Is Nothing Then anchor = New Range(St, 0, 0)
            Dim s As New Shape(Me, t, New Range(anchor.St, anchor.S, anchor.S), w, h)
            s.Name = t.ToString().Replace("mso", "") & " " & (List.Count + 1)
            List.Add(s)
            Return s
        End Function

        ''' <summary>
        ''' The size is a fixed estimate, not measured text. It is 0.6 of the font size per
        ''' character wide and 1.2 times the font size high, so five characters at 36 points give
        ''' 108 by 43.2. The shape anchors at the start of this collection's story.
        ''' </summary>
        Public Function AddTextEffect(ByVal PresetTextEffect As Microsoft.Office.Core.MsoPresetTextEffect, ByVal Text As String, ByVal FontName As String, ByVal FontSize As Single,
                                      ByVal FontBold As Microsoft.Office.Core.MsoTriState, ByVal FontItalic As Microsoft.Office.Core.MsoTriState, ByVal Left As Single, ByVal Top As Single) As Shape
            Dim s = Make(Microsoft.Office.Core.MsoShapeType.msoTextEffect, Nothing, Text.Length * FontSize * 0.6F, FontSize * 1.2F)
            s.Left = Left : s.Top = Top
            With s.TextEffect
                .Text = Text : .FontName = FontName : .FontSize = FontSize : .FontBold = FontBold : .FontItalic = FontItalic : .PresetTextEffect = PresetTextEffect
            End With
            Return s
        End Function

        ''' <summary>
        ''' Orientation is ignored here. In Word it sets the direction of the text box's text.
        ''' </summary>
        Public Function AddTextbox(ByVal Orientation As Integer, ByVal Left As Single, ByVal Top As Single, ByVal Width As Single, ByVal Height As Single,
                                   Optional ByVal Anchor As Object = Nothing) As Shape
            Dim s = Make(Microsoft.Office.Core.MsoShapeType.msoTextBox, TryCast(Anchor, Range), Width, Height)
            s.Left = Left : s.Top = Top
            Return s
        End Function

        Public Function AddPicture(ByVal FileName As String, Optional ByVal LinkToFile As Object = False, Optional ByVal SaveWithDocument As Object = True,
                                   Optional ByVal Left As Object = Nothing, Optional ByVal Top As Object = Nothing, Optional ByVal Width As Object = Nothing,
                                   Optional ByVal Height As Object = Nothing, Optional ByVal Anchor As Object = Nothing) As Shape
            Dim bytes = IO.File.ReadAllBytes(FileName)
            Dim w As Single, h As Single
            Using ms As New IO.MemoryStream(bytes), img = Drawing.Image.FromStream(ms)
                w = img.Width * 72.0F / 96 : h = img.Height * 72.0F / 96
            End Using
            Dim s = Make(Microsoft.Office.Core.MsoShapeType.msoPicture, TryCast(Anchor, Range), If(Width Is Nothing, w, CSng(Width)), If(Height Is Nothing, h, CSng(Height)))
            s.Image = bytes : s.ContentType = InlineShapes.MimeOf(FileName)
            s.Left = If(Left Is Nothing, 0, CSng(Left)) : s.Top = If(Top Is Nothing, 0, CSng(Top))
            s.LinkTo(FileName, LinkToFile, SaveWithDocument)
            Return s
        End Function
    End Class

End Namespace
