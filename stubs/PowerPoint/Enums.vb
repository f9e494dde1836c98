' Stand-in for PowerPoint's object model (Microsoft.Office.Interop.PowerPoint): the Pp* enumerations
' the add-in names, with the values of the real type library.
Namespace Microsoft.Office.Interop.PowerPoint

    Public Enum PpWindowState
        ppWindowNormal = 1
        ppWindowMinimized = 2
        ppWindowMaximized = 3
    End Enum

    ''' <summary>
    ''' The layouts named here; Slide.Layout gives any of the real values 1-36, which follow the order of the
    ''' OOXML slide layout types (see Pptx.LayoutKinds).
    ''' </summary>
    Public Enum PpSlideLayout
        ppLayoutTitle = 1
        ppLayoutText = 2
        ppLayoutTitleOnly = 11
        ppLayoutBlank = 12
        ppLayoutObject = 16
        ppLayoutVerticalTitleAndText = 27
        ppLayoutVerticalTitleAndTextOverChart = 28
    End Enum

    ''' <summary>The placeholder types named here; PlaceholderFormat.Type gives any of the real values 1-18.</summary>
    Public Enum PpPlaceholderType
        ppPlaceholderTitle = 1
        ppPlaceholderCenterTitle = 3
        ppPlaceholderVerticalTitle = 5
        ppPlaceholderVerticalBody = 6
        ppPlaceholderObject = 7
        ppPlaceholderVerticalObject = 17
    End Enum

    Public Enum PpSaveAsFileType
        ppSaveAsJPG = 17
        ppSaveAsPNG = 18
        ppSaveAsTIF = 21
    End Enum

    Public Enum PpSlideSizeType
        ppSlideSizeOnScreen = 1
        ppSlideSizeCustom = 7
        ppSlideSizeOnScreen16x9 = 15
    End Enum

End Namespace
