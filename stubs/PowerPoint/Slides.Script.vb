' Stand-in for PowerPoint's object model (Microsoft.Office.Interop.PowerPoint): the layout a slide uses.
Namespace Microsoft.Office.Interop.PowerPoint

    Partial Public Class Slide
        Public ReadOnly Property CustomLayout As CustomLayout
            Get
                Return New CustomLayout(Sp.SlideLayoutPart)
            End Get
        End Property
    End Class

End Namespace
