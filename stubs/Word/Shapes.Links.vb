' Stand-in for Word's object model: the link of a floating picture (Shape.LinkFormat, Shapes.AddPicture with LinkToFile).
Namespace Microsoft.Office.Interop.Word

    Partial Public Class Shape
        Friend LinkPath As String = ""
        Friend SaveWithDoc As Boolean = True

        Public ReadOnly Property LinkFormat As LinkFormat
            Get
                Return If(Type = Microsoft.Office.Core.MsoShapeType.msoLinkedPicture, New ShapeLinkFormat(Me), Nothing)
            End Get
        End Property

        ''' <summary>Links the picture to its file when LinkToFile is set, as Shapes.AddPicture does.</summary>
        Friend Sub LinkTo(ByVal FileName As String, ByVal LinkToFile As Object, ByVal SaveWithDocument As Object)
            If LinkToFile Is Nothing OrElse Not CBool(LinkToFile) Then Return
            Type = Microsoft.Office.Core.MsoShapeType.msoLinkedPicture
            LinkPath = IO.Path.GetFullPath(FileName) : SaveWithDoc = SaveWithDocument Is Nothing OrElse CBool(SaveWithDocument)
        End Sub
    End Class

    ''' <summary>A floating picture's link, kept on the shape as an inline picture's is on it.</summary>
    Friend Class ShapeLinkFormat
        Inherits LinkFormat
        Private ReadOnly shp As Shape

        Friend Sub New(ByVal s As Shape)
            MyBase.New(Nothing)
            shp = s
        End Sub

        Public Overrides Property SourceFullName As String
            Get
                Return shp.LinkPath
            End Get
            Set(ByVal v As String)
                shp.LinkPath = v
                Update()
            End Set
        End Property

        Public Overrides Property SavePictureWithDocument As Boolean
            Get
                Return shp.SaveWithDoc
            End Get
            Set(ByVal v As Boolean)
                shp.SaveWithDoc = v
                If v Then Update()
            End Set
        End Property

        Public Overrides Sub Update()
            If IO.File.Exists(shp.LinkPath) Then shp.Image = IO.File.ReadAllBytes(shp.LinkPath)
        End Sub

        Public Overrides Sub BreakLink()
            Update()
            shp.LinkPath = "" : shp.SaveWithDoc = True
            shp.Type = Microsoft.Office.Core.MsoShapeType.msoPicture
        End Sub
    End Class

End Namespace
