' Stand-in for Microsoft.Office.Interop.Excel.Font: the font of a range, set on its ClosedXML style.
' OutlineFont and ThemeFont have no ClosedXML counterpart and are only kept as set.
Public Class Font
    Private ReadOnly Owner As Range
    ''' <summary>
    ''' A getter gives back only what was set through this object, or Nothing before that, unlike
    ''' Excel, which reads the font the range actually has.
    ''' </summary>
    Private _name, _size, _bold, _strike, _super, _sub, _outline, _shadow, _underline As Object
    Private _theme, _tint, _themeFont As Object

    Friend Sub New(owner As Range)
        Me.Owner = owner
    End Sub

    Public Property Name As Object
        Get
            Return _name
        End Get
        Set(value As Object)
            _name = value
            Owner.Style().Font.FontName = CStr(value)
        End Set
    End Property

    Public Property Size As Object
        Get
            Return _size
        End Get
        Set(value As Object)
            _size = value
            Owner.Style().Font.FontSize = CDbl(value)
        End Set
    End Property

    Public Property Bold As Object
        Get
            Return _bold
        End Get
        Set(value As Object)
            _bold = value
            Owner.Style().Font.Bold = CBool(value)
        End Set
    End Property

    Public Property Strikethrough As Object
        Get
            Return _strike
        End Get
        Set(value As Object)
            _strike = value
            Owner.Style().Font.Strikethrough = CBool(value)
        End Set
    End Property

    Public Property Superscript As Object
        Get
            Return _super
        End Get
        Set(value As Object)
            _super = value
            Shift(CBool(value), XLFontVerticalTextAlignmentValues.Superscript)
        End Set
    End Property

    Public Property Subscript As Object
        Get
            Return _sub
        End Get
        Set(value As Object)
            _sub = value
            Shift(CBool(value), XLFontVerticalTextAlignmentValues.Subscript)
        End Set
    End Property

    Public Property OutlineFont As Object
        Get
            Return _outline
        End Get
        Set(value As Object)
            _outline = value
        End Set
    End Property

    Public Property Shadow As Object
        Get
            Return _shadow
        End Get
        Set(value As Object)
            _shadow = value
            Owner.Style().Font.Shadow = CBool(value)
        End Set
    End Property

    Public Property Underline As Object
        Get
            Return _underline
        End Get
        Set(value As Object)
            _underline = value
            ' Only xlUnderlineStyleNone changes the cell in this stub; any other underline value
            ' is kept but draws no underline, unlike Excel.
            If CInt(value) = XlUnderlineStyle.xlUnderlineStyleNone Then Owner.Style().Font.Underline = XLFontUnderlineValues.None
        End Set
    End Property

    Public Property ThemeColor As Object
        Get
            Return _theme
        End Get
        Set(value As Object)
            _theme = value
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

    Public Property ThemeFont As Object
        Get
            Return _themeFont
        End Get
        Set(value As Object)
            _themeFont = value
        End Set
    End Property

    Private Sub Shift(turnOn As Boolean, position As XLFontVerticalTextAlignmentValues)
        Dim font = Owner.Style().Font
        If turnOn Then
            font.VerticalAlignment = position
        ElseIf font.VerticalAlignment = position Then
            font.VerticalAlignment = XLFontVerticalTextAlignmentValues.Baseline
        End If
    End Sub

    Private Sub Paint()
        If _theme IsNot Nothing Then Owner.Style().Font.FontColor = Interior.Themed(_theme, _tint)
    End Sub
End Class
