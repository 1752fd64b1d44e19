' Stand-in for Excel's interop library (Microsoft.Office.Interop.Excel), used because Excel
' cannot be had here. Only the enum constants the program uses, with Excel's own values.
Namespace Microsoft.Office.Interop.Excel

    Public Enum Constants
        xlBoth = 1
        xlAutomatic = -4105
        xlCenter = -4108
        xlLeft = -4131
        xlNone = -4142
        xlRight = -4152
        xlTop = -4160
        xlContext = -5002
    End Enum

    Public Enum XlBordersIndex
        xlDiagonalDown = 5
        xlDiagonalUp = 6
        xlEdgeLeft = 7
        xlEdgeTop = 8
        xlEdgeBottom = 9
        xlEdgeRight = 10
        xlInsideVertical = 11
        xlInsideHorizontal = 12
    End Enum

    Public Enum XlLineStyle
        xlContinuous = 1
    End Enum

    Public Enum XlBorderWeight
        xlThin = 2
    End Enum

    Public Enum XlOrientation
        xlVertical = -4166
    End Enum

    ' xlPortrait is only the initial value of PageSetup.Orientation.
    Public Enum XlPageOrientation
        xlPortrait = 1
        xlLandscape = 2
    End Enum

    Public Enum XlUnderlineStyle
        xlUnderlineStyleNone = -4142
    End Enum

    Public Enum XlThemeColor
        xlThemeColorLight1 = 2
        xlThemeColorAccent1 = 5
        xlThemeColorAccent4 = 8
    End Enum

    Public Enum XlThemeFont
        xlThemeFontNone = 0
    End Enum

    ' xlNormal is only the initial value of Application.WindowState.
    Public Enum XlWindowState
        xlMaximized = -4137
        xlMinimized = -4140
        xlNormal = -4143
    End Enum

    Public Enum XlFixedFormatType
        xlTypePDF = 0
    End Enum

    Public Enum XlFixedFormatQuality
        xlQualityStandard = 0
    End Enum

End Namespace
