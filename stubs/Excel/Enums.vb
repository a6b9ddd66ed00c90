' Stand-in for Microsoft.Office.Interop.Excel: the enums and constants YDERPSYS names, with the
' numbers the program's literal values rely on (LineStyle = 1, Weight = 2, PatternColorIndex = -4105).

Public Enum XlWindowState
    xlMaximized = -4137
    xlMinimized = -4140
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
    xlMedium = -4138
End Enum

Public Enum XlUnderlineStyle
    xlUnderlineStyleNone = -4142
End Enum

Public Enum XlThemeColor
    xlThemeColorLight1 = 2
    xlThemeColorAccent6 = 10
End Enum

Public Enum XlThemeFont
    xlThemeFontNone = 0
End Enum

Public Enum Constants
    xlNone = -4142
    xlCenter = -4108
    xlContext = -5002
    xlBoth = 1
End Enum

Public Enum XlFileFormat
    xlCSV = 6
    xlOpenXMLWorkbook = 51
    xlExcel8 = 56
End Enum
