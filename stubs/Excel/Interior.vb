' Stand-in for Microsoft.Office.Interop.Excel.Interior: the fill of a range, set on its ClosedXML
' style. Color is Excel's number for blue * 65536 + green * 256 + red. PatternColorIndex and
' PatternTintAndShade are only kept as set.
Public Class Interior
    Private ReadOnly Owner As Range
    Private _pattern, _patternColorIndex, _theme, _tint, _color, _patternTint As Object

    Friend Sub New(owner As Range)
        Me.Owner = owner
    End Sub

    Public Property Pattern As Object
        Get
            Return _pattern
        End Get
        Set(value As Object)
            _pattern = value
            ' Only xlNone and 1, Excel's solid pattern, change the fill here; any other pattern is
            ' kept but ignored, unlike Excel.
            If CInt(value) = Constants.xlNone Then
                Owner.Style().Fill.PatternType = XLFillPatternValues.None
            ElseIf CInt(value) = Constants.xlBoth Then
                Owner.Style().Fill.PatternType = XLFillPatternValues.Solid
            End If
        End Set
    End Property

    Public Property PatternColorIndex As Object
        Get
            Return _patternColorIndex
        End Get
        Set(value As Object)
            _patternColorIndex = value
        End Set
    End Property

    Public Property ThemeColor As Object
        Get
            Return _theme
        End Get
        Set(value As Object)
            _theme = value
            _color = Nothing
            Paint()
        End Set
    End Property

    Public Property TintAndShade As Object
        Get
            Return _tint
        End Get
        Set(value As Object)
            _tint = value
            Paint()
        End Set
    End Property

    Public Property Color As Object
        Get
            Return _color
        End Get
        Set(value As Object)
            _color = value
            _theme = Nothing
            Paint()
        End Set
    End Property

    Public Property PatternTintAndShade As Object
        Get
            Return _patternTint
        End Get
        Set(value As Object)
            _patternTint = value
        End Set
    End Property

    Private Sub Paint()
        If _color IsNot Nothing Then
            Dim n = CLng(_color)
            Owner.Style().Fill.BackgroundColor = XLColor.FromArgb(CInt(n And 255), CInt((n >> 8) And 255), CInt((n >> 16) And 255))
        ElseIf _theme IsNot Nothing Then
            Owner.Style().Fill.BackgroundColor = Themed(_theme, _tint)
        End If
    End Sub

    ''' <summary>Excel counts theme colours from 1, ClosedXML from 0.</summary>
    Friend Shared Function Themed(theme As Object, tint As Object) As XLColor
        Return XLColor.FromTheme(CType(CInt(theme) - 1, ClosedXML.Excel.XLThemeColor), If(tint Is Nothing, 0, CDbl(tint)))
    End Function
End Class
