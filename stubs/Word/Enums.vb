' Stand-in for Word's object model (Microsoft.Office.Interop.Word): the Wd* enumerations, with Word's documented values.
Namespace Microsoft.Office.Interop.Word

    ''' <summary>
    ''' Only some of Word's members are declared in these enumerations. The values match Word's, but
    ''' code that uses a member this stub lacks will not compile against it, such as
    ''' wdAutoFitContent = 1 here or wdSentence = 3 in WdUnits.
    ''' </summary>
    Public Enum WdAutoFitBehavior
        wdAutoFitFixed = 0
        wdAutoFitWindow = 2
    End Enum

    Public Enum WdBorderDistanceFrom
        wdBorderDistanceFromPageEdge = 1
    End Enum

    Public Enum WdBorderType
        wdBorderTop = -1
        wdBorderLeft = -2
        wdBorderBottom = -3
        wdBorderRight = -4
    End Enum

    Public Enum WdBreakType
        wdSectionBreakNextPage = 2
        wdPageBreak = 7
    End Enum

    Public Enum WdBrowseTarget
        wdBrowsePage = 1
    End Enum

    Public Enum WdCollapseDirection
        wdCollapseEnd = 0
        wdCollapseStart = 1
    End Enum

    Public Enum WdColor
        wdColorAutomatic = -16777216
    End Enum

    Public Enum WdColorIndex
        wdYellow = 7
    End Enum

    Public Enum WdDefaultFilePath
        wdDocumentsPath = 0
        wdUserTemplatesPath = 2
    End Enum

    Public Enum WdFieldShading
        wdFieldShadingAlways = 1
        wdFieldShadingWhenSelected = 2
    End Enum

    Public Enum WdFieldType
        wdFieldEmpty = -1
        wdFieldRef = 3
        wdFieldSequence = 12
        wdFieldTOC = 13
        wdFieldNumPages = 26
        wdFieldDate = 31
        wdFieldPage = 33
        wdFieldHyperlink = 88
        wdFieldDocVariable = 64
    End Enum

    Public Enum WdFindWrap
        wdFindStop = 0
    End Enum

    Public Enum WdReplace
        wdReplaceAll = 2
    End Enum

    Public Enum WdHeaderFooterIndex
        wdHeaderFooterPrimary = 1
        wdHeaderFooterFirstPage = 2
        wdHeaderFooterEvenPages = 3
    End Enum

    Public Enum WdInformation
        wdWithInTable = 12
    End Enum

    Public Enum WdInlineShapeType
        wdInlineShapePicture = 3
        wdInlineShapeLinkedPicture = 4
        wdInlineShapeChart = 12
        wdInlineShapeSmartArt = 15
        wdInlineShapeWebVideo = 16
    End Enum

    Public Enum WdLanguageID
        wdNoProofing = 1024
        wdGerman = 1031
        wdEnglishUS = 1033
        wdFrench = 1036
        wdDutch = 1043
        wdEnglishUK = 2057
        wdSpanish = 3082
    End Enum

    Public Enum WdLineStyle
        wdLineStyleNone = 0
        wdLineStyleSingle = 1
    End Enum

    Public Enum WdLineWidth
        wdLineWidth025pt = 2
        wdLineWidth050pt = 4
    End Enum

    Public Enum WdListType
        wdListNoNumbering = 0
        wdListBullet = 2
        wdListSimpleNumbering = 3
    End Enum

    Public Enum WdOrientation
        wdOrientPortrait = 0
        wdOrientLandscape = 1
    End Enum

    Public Enum WdParagraphAlignment
        wdAlignParagraphLeft = 0
        wdAlignParagraphCenter = 1
        wdAlignParagraphRight = 2
        wdAlignParagraphJustify = 3
    End Enum

    Public Enum WdProtectionType
        wdNoProtection = -1
        wdAllowOnlyReading = 3
    End Enum

    Public Enum WdRelativeHorizontalPosition
        wdRelativeHorizontalPositionMargin = 0
    End Enum

    Public Enum WdRelativeVerticalPosition
        wdRelativeVerticalPositionMargin = 0
    End Enum

    Public Enum WdRevisionType
        wdRevisionInsert = 1
        wdRevisionDelete = 2
    End Enum

    Public Enum WdRulerStyle
        wdAdjustNone = 0
        wdAdjustProportional = 1
    End Enum

    Public Enum WdSaveFormat
        wdFormatRTF = 6
        wdFormatHTML = 8
        wdFormatXMLDocument = 12
        wdFormatXMLDocumentMacroEnabled = 13
        wdFormatXMLTemplate = 14
        wdFormatXMLTemplateMacroEnabled = 15
        wdFormatPDF = 17
    End Enum

    Public Enum WdSaveOptions
        wdDoNotSaveChanges = 0
    End Enum

    Public Enum WdSelectionType
        wdSelectionIP = 1
        wdSelectionNormal = 2
        wdSelectionInlineShape = 7
        wdSelectionShape = 8
    End Enum

    Public Enum WdShapePosition
        wdShapeCenter = -999995
    End Enum

    Public Enum WdStyleType
        wdStyleTypeParagraph = 1
        wdStyleTypeCharacter = 2
        wdStyleTypeTable = 3
        wdStyleTypeList = 4
    End Enum

    Public Enum WdTabLeader
        wdTabLeaderSpaces = 0
        wdTabLeaderDots = 1
    End Enum

    Public Enum WdUnits
        wdCharacter = 1
        wdWord = 2
        wdParagraph = 4
        wdStory = 6
    End Enum

    Public Enum WdViewType
        wdPrintView = 3
    End Enum

    Public Enum WdWindowState
        wdWindowStateMaximize = 1
        wdWindowStateMinimize = 2
    End Enum

    Public Enum WdWordDialog
        wdDialogFileSaveAs = 84
    End Enum

    Public Enum WdWrapSideType
        wdWrapBoth = 0
    End Enum

    Public Enum WdWrapType
        wdWrapNone = 3
    End Enum

End Namespace
