' Stand-in for Word's object model (Microsoft.Office.Interop.Word): the Wd* enumerations, with Word's documented values.
Namespace Microsoft.Office.Interop.Word

    Public Enum WdAutoFitBehavior
        wdAutoFitFixed = 0
        wdAutoFitContent = 1
        wdAutoFitWindow = 2
    End Enum

    Public Enum WdBorderDistanceFrom
        wdBorderDistanceFromText = 0
        wdBorderDistanceFromPageEdge = 1
    End Enum

    Public Enum WdBorderType
        wdBorderTop = -1
        wdBorderLeft = -2
        wdBorderBottom = -3
        wdBorderRight = -4
        wdBorderHorizontal = -5
        wdBorderVertical = -6
    End Enum

    Public Enum WdBrowseTarget
        wdBrowsePage = 1
        wdBrowseSection = 2
        wdBrowseComment = 3
        wdBrowseFootnote = 4
        wdBrowseEndnote = 5
        wdBrowseField = 6
        wdBrowseTable = 7
        wdBrowseGraphic = 8
        wdBrowseHeading = 9
        wdBrowseEdit = 10
        wdBrowseFind = 11
        wdBrowseGoTo = 12
    End Enum

    Public Enum WdCollapseDirection
        wdCollapseEnd = 0
        wdCollapseStart = 1
    End Enum

    Public Enum WdColor
        wdColorAutomatic = -16777216
        wdColorBlack = 0
        wdColorWhite = 16777215
        wdColorRed = 255
        wdColorBlue = 16711680
        wdColorGray25 = 12632256
        wdColorGray50 = 8421504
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
        wdWorkgroupTemplatesPath = 3
        wdUserOptionsPath = 4
        wdAutoRecoverPath = 5
        wdToolsPath = 6
        wdTutorialPath = 7
        wdStartupPath = 8
        wdProgramPath = 9
    End Enum

    Public Enum WdFieldShading
        wdFieldShadingNever = 0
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
        wdFindAsk = 2
    End Enum

    Public Enum WdReplace
        wdReplaceNone = 0
        wdReplaceOne = 1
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
        wdInlineShapeEmbeddedOLEObject = 1
        wdInlineShapeLinkedOLEObject = 2
        wdInlineShapePicture = 3
        wdInlineShapeLinkedPicture = 4
        wdInlineShapeOLEControlObject = 5
        wdInlineShapeHorizontalLine = 6
        wdInlineShapePictureHorizontalLine = 7
        wdInlineShapeLinkedPictureHorizontalLine = 8
        wdInlineShapePictureBullet = 9
        wdInlineShapeScriptAnchor = 10
        wdInlineShapeOWSAnchor = 11
        wdInlineShapeChart = 12
        wdInlineShapeDiagram = 13
        wdInlineShapeLockedCanvas = 14
        wdInlineShapeSmartArt = 15
        wdInlineShapeWebVideo = 16
        wdInlineShapeGraphic = 17
        wdInlineShapeLinkedGraphic = 18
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
        wdLineStyleDot = 2
        wdLineStyleDashSmallGap = 3
        wdLineStyleDashLargeGap = 4
        wdLineStyleDouble = 7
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

    Public Enum WdProtectionType
        wdNoProtection = -1
        wdAllowOnlyRevisions = 0
        wdAllowOnlyComments = 1
        wdAllowOnlyFormFields = 2
        wdAllowOnlyReading = 3
    End Enum

    Public Enum WdRelativeHorizontalPosition
        wdRelativeHorizontalPositionMargin = 0
        wdRelativeHorizontalPositionPage = 1
        wdRelativeHorizontalPositionColumn = 2
        wdRelativeHorizontalPositionCharacter = 3
    End Enum

    Public Enum WdRelativeVerticalPosition
        wdRelativeVerticalPositionMargin = 0
        wdRelativeVerticalPositionPage = 1
        wdRelativeVerticalPositionParagraph = 2
        wdRelativeVerticalPositionLine = 3
    End Enum

    Public Enum WdRevisionType
        wdNoRevision = 0
        wdRevisionInsert = 1
        wdRevisionDelete = 2
    End Enum

    Public Enum WdRulerStyle
        wdAdjustNone = 0
        wdAdjustProportional = 1
        wdAdjustFirstColumn = 2
        wdAdjustSameWidth = 3
    End Enum

    Public Enum WdSaveFormat
        wdFormatDocument = 0
        wdFormatTemplate = 1
        wdFormatText = 2
        wdFormatTextLineBreaks = 3
        wdFormatDOSText = 4
        wdFormatDOSTextLineBreaks = 5
        wdFormatRTF = 6
        wdFormatUnicodeText = 7
        wdFormatHTML = 8
        wdFormatWebArchive = 9
        wdFormatFilteredHTML = 10
        wdFormatXML = 11
        wdFormatXMLDocument = 12
        wdFormatXMLDocumentMacroEnabled = 13
        wdFormatXMLTemplate = 14
        wdFormatXMLTemplateMacroEnabled = 15
        wdFormatDocumentDefault = 16
        wdFormatPDF = 17
        wdFormatXPS = 18
    End Enum

    Public Enum WdSaveOptions
        wdDoNotSaveChanges = 0
        wdSaveChanges = -1
        wdPromptToSaveChanges = -2
    End Enum

    Public Enum WdSelectionType
        wdNoSelection = 0
        wdSelectionIP = 1
        wdSelectionNormal = 2
        wdSelectionFrame = 3
        wdSelectionColumn = 4
        wdSelectionRow = 5
        wdSelectionBlock = 6
        wdSelectionInlineShape = 7
        wdSelectionShape = 8
    End Enum

    Public Enum WdShapePosition
        wdShapeTop = -999999
        wdShapeLeft = -999998
        wdShapeBottom = -999997
        wdShapeRight = -999996
        wdShapeCenter = -999995
        wdShapeInside = -999994
        wdShapeOutside = -999993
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
        wdTabLeaderDashes = 2
        wdTabLeaderLines = 3
        wdTabLeaderHeavy = 4
        wdTabLeaderMiddleDot = 5
    End Enum

    Public Enum WdUnderline
        wdUnderlineNone = 0
        wdUnderlineSingle = 1
    End Enum

    Public Enum WdUnits
        wdCharacter = 1
        wdWord = 2
        wdSentence = 3
        wdParagraph = 4
        wdLine = 5
        wdStory = 6
        wdScreen = 7
        wdSection = 8
        wdColumn = 9
        wdRow = 10
        wdWindow = 11
        wdCell = 12
        wdTable = 15
    End Enum

    Public Enum WdMovementType
        wdMove = 0
        wdExtend = 1
    End Enum

    Public Enum WdViewType
        wdNormalView = 1
        wdOutlineView = 2
        wdPrintView = 3
        wdPrintPreview = 4
        wdMasterView = 5
        wdWebView = 6
        wdReadingView = 7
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
        wdWrapLeft = 1
        wdWrapRight = 2
        wdWrapLargest = 3
    End Enum

    Public Enum WdWrapType
        wdWrapSquare = 0
        wdWrapTight = 1
        wdWrapThrough = 2
        wdWrapNone = 3
        wdWrapFront = 3
        wdWrapTopBottom = 4
        wdWrapBehind = 5
        wdWrapInline = 7
    End Enum

End Namespace
