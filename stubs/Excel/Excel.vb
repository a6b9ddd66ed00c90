' Placeholder for the Excel stand-in (being written): the types the program names, so that it compiles.
Namespace Microsoft.Office.Interop.Excel
    Public Class Application
        Public Workbooks, Sheets, Cells, Selection, Visible, DisplayAlerts, WindowState, ActiveSheet, ActiveWorkbook, Range, Columns, Rows, Application As Object
        Public Sub Quit()
        End Sub
    End Class
    Public Class Workbook
        Public Sheets, Worksheets As Object
        Public Sub Activate()
        End Sub
        Public Sub Close(Optional a As Object = Nothing, Optional b As Object = Nothing)
        End Sub
    End Class
    Public Class Worksheet
        Public Cells, Range, Columns, Rows, Name, PageSetup As Object
        Public Sub Activate()
        End Sub
        Public Sub SaveAs(a As Object)
        End Sub
    End Class
    Public Class Range
        Public Value As Object
    End Class
    Public Enum XlWindowState
        xlMaximized
        xlMinimized
    End Enum
    Public Enum XlBordersIndex
        xlDiagonalDown
        xlDiagonalUp
        xlEdgeLeft
        xlEdgeTop
        xlEdgeBottom
        xlEdgeRight
        xlInsideVertical
        xlInsideHorizontal
    End Enum
    Public Enum Constants
        xlNone
        xlAutomatic
        xlCenter
        xlLeft
        xlRight
        xlBottom
        xlTop
        xlContext
        xlSolid
        xlBoth
    End Enum
    Public Enum XlLineStyle
        xlContinuous
    End Enum
    Public Enum XlBorderWeight
        xlThin
        xlMedium
        xlThick
    End Enum
    Public Enum XlUnderlineStyle
        xlUnderlineStyleNone
    End Enum
    Public Enum XlThemeColor
        xlThemeColorDark1
        xlThemeColorLight1
        xlThemeColorAccent6
    End Enum
    Public Enum XlThemeFont
        xlThemeFontNone
        xlThemeFontMinor
    End Enum
End Namespace
