' Stand-in for PowerPoint's object model (Microsoft.Office.Interop.PowerPoint): the Pp* enumerations
' the add-in names, with the values of the real type library.
Namespace Microsoft.Office.Interop.PowerPoint

    Public Enum PpWindowState
        ppWindowNormal = 1
        ppWindowMinimized = 2
        ppWindowMaximized = 3
    End Enum

    ''' <summary>Values 1-36 follow the order of the OOXML slide layout types (see Pptx.LayoutKinds).</summary>
    Public Enum PpSlideLayout
        ppLayoutMixed = -2
        ppLayoutTitle = 1
        ppLayoutText = 2
        ppLayoutTwoColumnText = 3
        ppLayoutTable = 4
        ppLayoutTextAndChart = 5
        ppLayoutChartAndText = 6
        ppLayoutOrgchart = 7
        ppLayoutChart = 8
        ppLayoutTextAndClipart = 9
        ppLayoutClipartAndText = 10
        ppLayoutTitleOnly = 11
        ppLayoutBlank = 12
        ppLayoutTextAndObject = 13
        ppLayoutObjectAndText = 14
        ppLayoutLargeObject = 15
        ppLayoutObject = 16
        ppLayoutTextAndMediaClip = 17
        ppLayoutMediaClipAndText = 18
        ppLayoutObjectOverText = 19
        ppLayoutTextOverObject = 20
        ppLayoutTextAndTwoObjects = 21
        ppLayoutTwoObjectsAndText = 22
        ppLayoutTwoObjectsOverText = 23
        ppLayoutFourObjects = 24
        ppLayoutVerticalText = 25
        ppLayoutClipArtAndVerticalText = 26
        ppLayoutVerticalTitleAndText = 27
        ppLayoutVerticalTitleAndTextOverChart = 28
        ppLayoutTwoObjects = 29
        ppLayoutObjectAndTwoObjects = 30
        ppLayoutTwoObjectsAndObject = 31
        ppLayoutCustom = 32
        ppLayoutSectionHeader = 33
        ppLayoutComparison = 34
        ppLayoutContentWithCaption = 35
        ppLayoutPictureWithCaption = 36
    End Enum

    Public Enum PpPlaceholderType
        ppPlaceholderMixed = -2
        ppPlaceholderTitle = 1
        ppPlaceholderBody = 2
        ppPlaceholderCenterTitle = 3
        ppPlaceholderSubtitle = 4
        ppPlaceholderVerticalTitle = 5
        ppPlaceholderVerticalBody = 6
        ppPlaceholderObject = 7
        ppPlaceholderChart = 8
        ppPlaceholderBitmap = 9
        ppPlaceholderMediaClip = 10
        ppPlaceholderOrgChart = 11
        ppPlaceholderTable = 12
        ppPlaceholderSlideNumber = 13
        ppPlaceholderHeader = 14
        ppPlaceholderFooter = 15
        ppPlaceholderDate = 16
        ppPlaceholderVerticalObject = 17
        ppPlaceholderPicture = 18
    End Enum

    Public Enum PpSaveAsFileType
        ppSaveAsPresentation = 1
        ppSaveAsTemplate = 5
        ppSaveAsDefault = 11
        ppSaveAsGIF = 16
        ppSaveAsJPG = 17
        ppSaveAsPNG = 18
        ppSaveAsBMP = 19
        ppSaveAsTIF = 21
        ppSaveAsEMF = 23
        ppSaveAsOpenXMLPresentation = 24
        ppSaveAsOpenXMLPresentationMacroEnabled = 25
        ppSaveAsOpenXMLTemplate = 26
        ppSaveAsOpenXMLTemplateMacroEnabled = 27
        ppSaveAsOpenXMLShow = 28
    End Enum

    Public Enum PpSlideSizeType
        ppSlideSizeOnScreen = 1
        ppSlideSizeLetterPaper = 2
        ppSlideSizeA4Paper = 3
        ppSlideSizeCustom = 7
        ppSlideSizeOnScreen16x9 = 15
        ppSlideSizeOnScreen16x10 = 16
    End Enum

End Namespace
