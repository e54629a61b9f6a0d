' Stand-in for Word's interop library, written for this project (the host program can't be had):
' the constants that the project's files name, and the few that the stand-in itself needs.
Namespace Microsoft.Office.Interop.Word

    Public Enum WdColor
        wdColorAutomatic = -16777216
        wdColorRed = 255
    End Enum

    Public Enum WdColorIndex
        wdNoHighlight = 0
        wdRed = 6
    End Enum

    Public Enum WdHeaderFooterIndex
        wdHeaderFooterPrimary = 1
        wdHeaderFooterFirstPage = 2
        wdHeaderFooterEvenPages = 3
    End Enum

    Public Enum WdLineStyle
        wdLineStyleNone = 0
        wdLineStyleSingle = 1
    End Enum

    Public Enum WdMovementType
        wdMove = 0
        wdExtend = 1
    End Enum

    Public Enum WdSeekView
        wdSeekMainDocument = 0
        wdSeekCurrentPageHeader = 9
        wdSeekCurrentPageFooter = 10
    End Enum

    Public Enum WdUnits
        wdCharacter = 1
        wdLine = 5
        wdStory = 6
    End Enum

End Namespace
