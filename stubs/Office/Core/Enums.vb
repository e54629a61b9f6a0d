' Stand-in for Office's shared library (Microsoft.Office.Core), written for this project (the host program can't be had): the enums the add-in uses.
Namespace Microsoft.Office.Core

    ''' <summary>
    ''' Office's MsoTriState also has msoTriStateMixed and msoTriStateToggle, which are absent here.
    ''' </summary>
    Public Enum MsoTriState
        msoTrue = -1
        msoFalse = 0
        msoCTrue = 1
    End Enum

    Public Enum MsoControlType
        ''' <summary>
        ''' Only the button kind exists here; Office's enum also has popup, edit box, combo box and
        ''' other kinds, which this stub can't add.
        ''' </summary>
        msoControlButton = 1
    End Enum

    Public Enum MsoCTPDockPosition
        msoCTPDockPositionLeft = 0
        msoCTPDockPositionTop = 1
        msoCTPDockPositionRight = 2
        msoCTPDockPositionBottom = 3
        msoCTPDockPositionFloating = 4
    End Enum

    Public Enum MsoShapeType
        msoShapeTypeMixed = -2
        msoAutoShape = 1
        msoChart = 3
        msoComment = 4
        msoFormControl = 8
        msoOLEControlObject = 12
        msoPicture = 13
        msoPlaceholder = 14
        msoTextEffect = 15
        msoTextBox = 17
        msoScriptAnchor = 18
        msoTable = 19
        msoInk = 22
    End Enum

    Public Enum MsoAutoShapeType
        msoShapeRectangle = 1
        msoShapeDiamond = 4
        msoShapeOctagon = 6
        msoShapeOval = 9
        msoShapeHexagon = 10
        msoShapeCan = 13
        msoShapeFoldedCorner = 16
        msoShapeSmileyFace = 17
        msoShapeHeart = 21
        msoShapePlaque = 28
        msoShapeRightArrow = 33
        msoShapeFlowchartDocument = 67
        msoShapeFlowchartSequentialAccessStorage = 87
        msoShape5pointStar = 92
        msoShape8pointStar = 93
        msoShape16pointStar = 94
        msoShape24pointStar = 95
        msoShapeVerticalScroll = 101
        msoShapeHorizontalScroll = 102
        msoShapeWave = 103
        msoShapeDoubleWave = 104
        msoShapeRoundedRectangularCallout = 106
        msoShapeCloudCallout = 108
    End Enum

    Public Enum MsoScaleFrom
        msoScaleFromTopLeft = 0
        msoScaleFromMiddle = 1
        msoScaleFromBottomRight = 2
    End Enum

    Public Enum MsoFileDialogType
        msoFileDialogOpen = 1
        msoFileDialogSaveAs = 2
        msoFileDialogFilePicker = 3
        msoFileDialogFolderPicker = 4
    End Enum

    Public Enum MsoDocProperties
        msoPropertyTypeNumber = 1
        msoPropertyTypeBoolean = 2
        msoPropertyTypeDate = 3
        msoPropertyTypeString = 4
        msoPropertyTypeFloat = 5
    End Enum

    ' The add-in's files name these alignment constants under this namespace.
    Public Enum XlConstants
        xlCenter = -4108
        xlLeft = -4131
        xlRight = -4152
    End Enum

End Namespace
