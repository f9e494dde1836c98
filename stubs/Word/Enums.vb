' Stand-in for Word's object model (Microsoft.Office.Interop.Word): the Wd* enumerations, with Word's documented values.
Namespace Microsoft.Office.Interop.Word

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
        wdAuto = 0
        wdNoHighlight = 0
        wdBlack = 1
        wdBlue = 2
        wdTurquoise = 3
        wdBrightGreen = 4
        wdPink = 5
        wdRed = 6
        wdYellow = 7
        wdWhite = 8
    End Enum

    Public Enum WdDefaultFilePath
        wdDocumentsPath = 0
        wdPicturesPath = 1
        wdUserTemplatesPath = 2
        wdStartupPath = 8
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
        wdFindContinue = 1
    End Enum

    Public Enum WdReplace
        wdReplaceNone = 0
        wdReplaceAll = 2
    End Enum

    Public Enum WdHeaderFooterIndex
        wdHeaderFooterPrimary = 1
        wdHeaderFooterFirstPage = 2
        wdHeaderFooterEvenPages = 3
    End Enum

    Public Enum WdInformation
        wdActiveEndAdjustedPageNumber = 1
        wdActiveEndSectionNumber = 2
        wdActiveEndPageNumber = 3
        wdNumberOfPagesInDocument = 4
        wdFirstCharacterLineNumber = 10
        wdWithInTable = 12
        wdStartOfRangeRowNumber = 13
        wdEndOfRangeRowNumber = 14
        wdStartOfRangeColumnNumber = 16
        wdEndOfRangeColumnNumber = 17
    End Enum

    Public Enum WdInlineShapeType
        wdInlineShapePicture = 3
        wdInlineShapeLinkedPicture = 4
        wdInlineShapeChart = 12
        wdInlineShapeSmartArt = 15
        wdInlineShapeWebVideo = 16
    End Enum

    Public Enum WdLanguageID
        wdLanguageNone = 0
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
        wdLineWidth075pt = 6
        wdLineWidth100pt = 8
        wdLineWidth150pt = 12
        wdLineWidth225pt = 18
        wdLineWidth300pt = 24
        wdLineWidth450pt = 36
        wdLineWidth600pt = 48
    End Enum

    Public Enum WdListType
        wdListNoNumbering = 0
        wdListListNumOnly = 1
        wdListBullet = 2
        wdListSimpleNumbering = 3
        wdListOutlineNumbering = 4
        wdListMixedNumbering = 5
        wdListPictureBullet = 6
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

    Public Enum WdRelativeHorizontalPosition
        wdRelativeHorizontalPositionMargin = 0
        wdRelativeHorizontalPositionColumn = 2
    End Enum

    Public Enum WdRelativeVerticalPosition
        wdRelativeVerticalPositionMargin = 0
        wdRelativeVerticalPositionParagraph = 2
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
        wdFormatDocument = 0
        wdFormatTemplate = 1
        wdFormatText = 2
        wdFormatDOSText = 4
        wdFormatRTF = 6
        wdFormatUnicodeText = 7
        wdFormatHTML = 8
        wdFormatWebArchive = 9
        wdFormatFilteredHTML = 10
        wdFormatXMLDocument = 12
        wdFormatXMLDocumentMacroEnabled = 13
        wdFormatXMLTemplate = 14
        wdFormatXMLTemplateMacroEnabled = 15
        wdFormatPDF = 17
        wdFormatXPS = 18
    End Enum

    Public Enum WdSaveOptions
        wdDoNotSaveChanges = 0
        wdSaveChanges = -1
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
        wdSentence = 3
        wdParagraph = 4
        wdLine = 5
        wdStory = 6
    End Enum

    Public Enum WdMovementType
        wdMove = 0
        wdExtend = 1
    End Enum

    Public Enum WdViewType
        wdPrintView = 3
    End Enum

    Public Enum WdWindowState
        wdWindowStateNormal = 0
        wdWindowStateMaximize = 1
        wdWindowStateMinimize = 2
    End Enum

    Public Enum WdWordDialog
        wdDialogFileOpen = 80
        wdDialogFileSaveAs = 84
        wdDialogInsertPicture = 163
    End Enum

    Public Enum WdWrapSideType
        wdWrapBoth = 0
    End Enum

    Public Enum WdWrapType
        wdWrapSquare = 0
        wdWrapNone = 3
        wdWrapInline = 7
    End Enum

End Namespace
