' Stand-in for Excel's interop library, written for this project (the host program can't be had): the Xl enums the add-in uses.
Namespace Microsoft.Office.Interop.Excel

    ''' <summary>
    ''' These enums hold only some of the members of Excel's enums of the same names, so code that
    ''' names any other member won't compile against this stub.
    ''' </summary>
    Public Enum Constants
        xlCenter = -4108
        xlLeft = -4131
        xlRight = -4152
        xlNone = -4142
    End Enum

    Public Enum XlAutoFilterOperator
        xlAnd = 1
        xlOr = 2
        xlFilterCellColor = 8
    End Enum

    Public Enum XlBorderWeight
        xlHairline = 1
        xlThin = 2
        xlMedium = -4138
        xlThick = 4
    End Enum

    Public Enum XlBordersIndex
        xlEdgeLeft = 7
        xlEdgeTop = 8
        xlEdgeBottom = 9
        xlEdgeRight = 10
        xlInsideVertical = 11
        xlInsideHorizontal = 12
    End Enum

    Public Enum XlBuiltInDialog
        xlDialogPatterns = 84
    End Enum

    Public Enum XlCalculation
        xlCalculationAutomatic = -4105
        xlCalculationManual = -4135
    End Enum

    Public Enum XlCellType
        xlCellTypeConstants = 2
        xlCellTypeBlanks = 4
        xlCellTypeVisible = 12
        xlCellTypeFormulas = -4123
    End Enum

    Public Enum XlColorIndex
        xlColorIndexAutomatic = -4105
        xlColorIndexNone = -4142
    End Enum

    Public Enum XlCutCopyMode
        xlCopy = 1
        xlCut = 2
    End Enum

    Public Enum XlDirection
        xlUp = -4162
        xlDown = -4121
        xlToLeft = -4159
        xlToRight = -4161
    End Enum

    Public Enum XlFileFormat
        xlCSV = 6
        xlExcel8 = 56
        xlOpenXMLWorkbook = 51
        xlWorkbookDefault = 51
    End Enum

    Public Enum XlFindLookIn
        xlFormulas = -4123
        xlValues = -4163
        xlComments = -4144
    End Enum

    Public Enum XlFormatConditionOperator
        xlBetween = 1
        xlNotBetween = 2
        xlEqual = 3
    End Enum

    Public Enum XlFormatConditionType
        xlCellValue = 1
        xlExpression = 2
    End Enum

    Public Enum XlHAlign
        xlHAlignCenterAcrossSelection = 7
    End Enum

    Public Enum XlLineStyle
        xlContinuous = 1
        xlLineStyleNone = -4142
    End Enum

    Public Enum XlLinkType
        xlLinkTypeExcelLinks = 1
    End Enum

    Public Enum XlLookAt
        xlWhole = 1
        xlPart = 2
    End Enum

    Public Enum XlMousePointer
        xlDefault = -4143
        xlWait = 2
    End Enum

    Public Enum XlPageBreak
        xlPageBreakAutomatic = -4105
        xlPageBreakManual = -4135
    End Enum

    Public Enum XlPageOrientation
        xlPortrait = 1
        xlLandscape = 2
    End Enum

    Public Enum XlPasteSpecialOperation
        xlPasteSpecialOperationNone = -4142
    End Enum

    Public Enum XlPasteType
        xlPasteAll = -4104
        xlPasteValues = -4163
        xlPasteFormats = -4122
        xlPasteFormulas = -4123
        xlPasteComments = -4144
        xlPasteValidation = 6
        xlPasteValuesAndNumberFormats = 12
    End Enum

    Public Enum XlPlacement
        xlMoveAndSize = 1
        xlMove = 2
        xlFreeFloating = 3
    End Enum

    Public Enum XlReferenceStyle
        xlA1 = 1
        xlR1C1 = -4150
    End Enum

    Public Enum XlSearchDirection
        xlNext = 1
        xlPrevious = 2
    End Enum

    Public Enum XlSheetType
        xlWorksheet = -4167
    End Enum

    Public Enum XlSheetVisibility
        xlSheetVisible = -1
        xlSheetHidden = 0
        xlSheetVeryHidden = 2
    End Enum

    Public Enum XlSortOrder
        xlAscending = 1
        xlDescending = 2
    End Enum

    Public Enum XlThemeColor
        xlThemeColorAccent1 = 5
        xlThemeColorAccent4 = 8
    End Enum

    Public Enum XlWindowState
        xlMaximized = -4137
        xlMinimized = -4140
        xlNormal = -4143
    End Enum

    Public Enum XlWindowView
        xlNormalView = 1
        xlPageBreakPreview = 2
    End Enum

    Public Enum XlYesNoGuess
        xlGuess = 0
        xlYes = 1
        xlNo = 2
    End Enum

End Namespace
