' Stand-in for PowerPoint's object model (Microsoft.Office.Interop.PowerPoint): the layout a slide uses.
Namespace Microsoft.Office.Interop.PowerPoint

    Partial Public Class Slide
    End Class

End Namespace
