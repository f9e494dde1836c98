' Stand-in for PowerPoint's object model (Microsoft.Office.Interop.PowerPoint): shapes, placeholders and their
' text (text frames and text ranges), read from and written to the slide's shape tree.

Namespace Microsoft.Office.Interop.PowerPoint

    ''' <summary>
    ''' Only enumeration, Placeholders, HasTitle and Title exist here. PowerPoint's Shapes also has
    ''' Count, Item and the Add methods.
    ''' </summary>
    Public Class Shapes
        Implements IEnumerable

        Friend ReadOnly Owner As Slide

        Friend Sub New(ByVal s As Slide)
            Owner = s
        End Sub

        Friend Function All() As List(Of Shape)
            Return Pptx.Tree(Owner.Part).Elements().Where(Function(e) TypeOf e Is P.Shape OrElse TypeOf e Is P.Picture OrElse TypeOf e Is P.GraphicFrame OrElse
                TypeOf e Is P.GroupShape OrElse TypeOf e Is P.ConnectionShape).Select(Function(e) New Shape(CType(e, OpenXmlCompositeElement))).ToList()
        End Function

        Public ReadOnly Property Placeholders As Placeholders
            Get
                Return New Placeholders(All().Where(Function(s) Pptx.Ph(s.El) IsNot Nothing).ToList())
            End Get
        End Property

        Public ReadOnly Property HasTitle As MsoTriState
            Get
                Return If(TitleShape() Is Nothing, MsoTriState.msoFalse, MsoTriState.msoTrue)
            End Get
        End Property

        Public ReadOnly Property Title As Shape
            Get
                Dim t = TitleShape()
                If t Is Nothing Then Throw New COMException("Shapes.Title : Invalid request.  This slide has no title.")
                Return t
            End Get
        End Property

        Private Function TitleShape() As Shape
            Return All().FirstOrDefault(Function(s) Pptx.Ph(s.El) IsNot Nothing AndAlso Pptx.IsTitle(Pptx.Ph(s.El)))
        End Function

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return All().GetEnumerator()
        End Function
    End Class

    ''' <summary>
    ''' Only Item exists here, with no Count and no enumeration, both of which PowerPoint's
    ''' Placeholders has.
    ''' </summary>
    Public Class Placeholders
        Private ReadOnly List As List(Of Shape)

        Friend Sub New(ByVal l As List(Of Shape))
            List = l
        End Sub

        Default Public ReadOnly Property Item(ByVal Index As Integer) As Shape
            Get
                If Index < 1 OrElse Index > List.Count Then Throw New COMException("Placeholders.Item : Integer out of range. " & Index & " is not in the valid range of 1 to " & List.Count & ".")
                Return List(Index - 1)
            End Get
        End Property
    End Class

    Public Class Shape
        Friend ReadOnly El As OpenXmlCompositeElement

        Friend Sub New(ByVal e As OpenXmlCompositeElement)
            El = e
        End Sub

        Private ReadOnly Property Nv As P.NonVisualDrawingProperties
            Get
                Return El.Descendants(Of P.NonVisualDrawingProperties)().First()
            End Get
        End Property

        ''' <summary>The shape's number, one of its own on the slide.</summary>
        Public ReadOnly Property Id As Integer
            Get
                Return CInt(Nv.Id.Value)
            End Get
        End Property

        Public ReadOnly Property Type As MsoShapeType
            Get
                If Pptx.Ph(El) IsNot Nothing Then Return MsoShapeType.msoPlaceholder
                If TypeOf El Is P.Picture Then Return MsoShapeType.msoPicture
                If TypeOf El Is P.GroupShape Then Return MsoShapeType.msoGroup
                If TypeOf El Is P.ConnectionShape Then Return MsoShapeType.msoLine
                If TypeOf El Is P.GraphicFrame Then
                    Dim uri = El.Descendants(Of A.GraphicData)().Select(Function(g) g.Uri.Value).FirstOrDefault()
                    If uri.EndsWith("/table") Then Return MsoShapeType.msoTable
                    If uri.EndsWith("/chart") Then Return MsoShapeType.msoChart
                    If uri.EndsWith("/diagram") Then Return MsoShapeType.msoSmartArt
                    Return MsoShapeType.msoEmbeddedOLEObject
                End If
                Dim sp = CType(El, P.Shape).NonVisualShapeProperties.NonVisualShapeDrawingProperties
                Return If(sp.TextBox IsNot Nothing AndAlso sp.TextBox.Value, MsoShapeType.msoTextBox, MsoShapeType.msoAutoShape)
            End Get
        End Property

        Public ReadOnly Property HasTextFrame As MsoTriState
            Get
                Return If(TypeOf El Is P.Shape, MsoTriState.msoTrue, MsoTriState.msoFalse)
            End Get
        End Property

        Public ReadOnly Property TextFrame As TextFrame
            Get
                If HasTextFrame = MsoTriState.msoFalse Then Throw New COMException("Shape.TextFrame : This type of shape has no text frame.")
                Return New TextFrame(Me)
            End Get
        End Property

        Public ReadOnly Property TextFrame2 As TextFrame2
            Get
                If HasTextFrame = MsoTriState.msoFalse Then Throw New COMException("Shape.TextFrame2 : This type of shape has no text frame.")
                Return New TextFrame2(Me)
            End Get
        End Property

        Public ReadOnly Property PlaceholderFormat As PlaceholderFormat
            Get
                If Pptx.Ph(El) Is Nothing Then Throw New COMException("Shape.PlaceholderFormat : This shape is not a placeholder.")
                Return New PlaceholderFormat(Pptx.PhType(Pptx.Ph(El)))
            End Get
        End Property

    End Class

    Public Class PlaceholderFormat
        Friend Sub New(ByVal t As PpPlaceholderType)
            Type = t
        End Sub

        Public ReadOnly Property Type As PpPlaceholderType
    End Class

    Public Class TextFrame
        Friend ReadOnly Shape As Shape

        Friend Sub New(ByVal s As Shape)
            Shape = s
        End Sub

        ''' <summary>The shape's p:txBody, made (with one empty paragraph) when asked to.</summary>
        Friend Function Body(ByVal create As Boolean) As P.TextBody
            Dim sp = CType(Shape.El, P.Shape)
            If sp.TextBody Is Nothing AndAlso create Then sp.TextBody = New P.TextBody(New A.BodyProperties(), New A.ListStyle(), New A.Paragraph())
            Return sp.TextBody
        End Function

        Public ReadOnly Property HasText As MsoTriState
            Get
                Return If(TextRange.Text <> "", MsoTriState.msoTrue, MsoTriState.msoFalse)
            End Get
        End Property

        Public ReadOnly Property TextRange As TextRange
            Get
                Return New TextRange(Me)
            End Get
        End Property
    End Class

    ''' <summary>The newer text frame; here it reads and writes the same text as TextFrame.</summary>
    Public Class TextFrame2
        Inherits TextFrame

        Friend Sub New(ByVal s As Shape)
            MyBase.New(s)
        End Sub
    End Class

    ''' <summary>
    ''' The text of a whole frame. Paragraphs are separated by vbCr and line breaks are vbVerticalTab, as in PowerPoint.
    ''' </summary>
    Public Class TextRange
        ''' <summary>
        ''' A TextRange here always covers the whole frame. PowerPoint's TextRange also offers
        ''' Characters, Paragraphs and other sub-ranges.
        ''' </summary>
        Private ReadOnly Frame As TextFrame

        Friend Sub New(ByVal f As TextFrame)
            Frame = f
        End Sub

        Private Function Paras() As List(Of A.Paragraph)
            Dim b = Frame.Body(False)
            Return If(b Is Nothing, New List(Of A.Paragraph), b.Elements(Of A.Paragraph)().ToList())
        End Function

        Private Shared Function ParaText(ByVal para As A.Paragraph) As String
            Return String.Concat(para.ChildElements.Select(Function(c) If(TypeOf c Is A.Break, vbVerticalTab, If(TypeOf c Is A.Run OrElse TypeOf c Is A.Field, c.InnerText, ""))))
        End Function

        ''' <summary>The text; setting it keeps the first paragraph's formatting for every new paragraph.</summary>
        Public Property Text As String
            Get
                Return String.Join(vbCr, Paras().Select(Function(para) ParaText(para)))
            End Get
            Set(ByVal value As String)
                Dim body = Frame.Body(True)
                Dim old = Paras()
                value = If(value, "").Replace(vbCrLf, vbCr).Replace(vbLf, vbCr)
                Dim model = If(old.Count > 0, old(0), New A.Paragraph())
                Dim runProps = model.Descendants(Of A.RunProperties)().FirstOrDefault()
                Dim anchor As OpenXmlElement = If(CType(body.GetFirstChild(Of A.ListStyle)(), OpenXmlElement), body.GetFirstChild(Of A.BodyProperties)())
                For Each para In old
                    para.Remove()
                Next
                For Each line In value.Split(CChar(vbCr))
                    Dim para As New A.Paragraph()
                    If model.ParagraphProperties IsNot Nothing Then para.Append(model.ParagraphProperties.CloneNode(True))
                    Dim parts = line.Split(CChar(vbVerticalTab))
                    For i = 0 To parts.Length - 1
                        If i > 0 Then para.Append(New A.Break())
                        If parts(i) = "" Then Continue For
                        Dim r As New A.Run()
                        If runProps IsNot Nothing Then r.Append(runProps.CloneNode(True))
                        r.Append(New A.Text(parts(i)))
                        para.Append(r)
                    Next
                    Dim ep = model.GetFirstChild(Of A.EndParagraphRunProperties)()
                    If ep IsNot Nothing Then para.Append(ep.CloneNode(True))
                    If anchor Is Nothing Then body.PrependChild(para) Else anchor.InsertAfterSelf(para)
                    anchor = para
                Next
            End Set
        End Property

    End Class

End Namespace
