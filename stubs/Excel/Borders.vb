' Stand-in for Microsoft.Office.Interop.Excel.Borders and Border: Borders(index) is one edge, inner
' line or diagonal of a range. LineStyle and Weight set the ClosedXML border (continuous: hair,
' thin, medium or thick by weight; xlNone: no line). ColorIndex and TintAndShade are only kept as set.
Public Class Borders
    Private ReadOnly Owner As Range
    Private ReadOnly Made As New Dictionary(Of XlBordersIndex, Border)

    Friend Sub New(owner As Range)
        Me.Owner = owner
    End Sub

    Default Public ReadOnly Property Item(Index As XlBordersIndex) As Border
        Get
            If Not Made.ContainsKey(Index) Then Made(Index) = New Border(Owner, Index)
            Return Made(Index)
        End Get
    End Property
End Class

Public Class Border
    Private ReadOnly Owner As Range
    Private ReadOnly Index As XlBordersIndex
    Private _lineStyle, _weight, _colorIndex, _tint As Object

    Friend Sub New(owner As Range, index As XlBordersIndex)
        Me.Owner = owner
        Me.Index = index
    End Sub

    Public Property LineStyle As Object
        Get
            Return _lineStyle
        End Get
        Set(value As Object)
            _lineStyle = value
            Draw()
        End Set
    End Property

    Public Property Weight As Object
        Get
            Return _weight
        End Get
        Set(value As Object)
            _weight = value
            If _lineStyle Is Nothing OrElse CInt(_lineStyle) = Constants.xlNone Then _lineStyle = XlLineStyle.xlContinuous
            Draw()
        End Set
    End Property

    Public Property ColorIndex As Object
        Get
            Return _colorIndex
        End Get
        Set(value As Object)
            _colorIndex = value
        End Set
    End Property

    Public Property TintAndShade As Object
        Get
            Return _tint
        End Get
        Set(value As Object)
            _tint = value
        End Set
    End Property

    Private Sub Draw()
        Dim line As XLBorderStyleValues
        If CInt(_lineStyle) = Constants.xlNone Then
            line = XLBorderStyleValues.None
        ElseIf CInt(_lineStyle) = XlLineStyle.xlContinuous Then
            Select Case If(_weight Is Nothing, CInt(XlBorderWeight.xlThin), CInt(_weight))
                Case 1 : line = XLBorderStyleValues.Hair
                Case XlBorderWeight.xlMedium : line = XLBorderStyleValues.Medium
                Case 4 : line = XLBorderStyleValues.Thick
                Case Else : line = XLBorderStyleValues.Thin
            End Select
        Else
            ' Any line style other than xlNone or xlContinuous draws nothing in this stub, unlike
            ' Excel, which also draws dashed, dotted and double lines.
            Return
        End If
        Dim r = Owner
        Select Case Index
            Case XlBordersIndex.xlEdgeLeft
                Part(r.Row1, r.Col1, r.Row2, r.Col1).LeftBorder = line
            Case XlBordersIndex.xlEdgeRight
                Part(r.Row1, r.Col2, r.Row2, r.Col2).RightBorder = line
            Case XlBordersIndex.xlEdgeTop
                Part(r.Row1, r.Col1, r.Row1, r.Col2).TopBorder = line
            Case XlBordersIndex.xlEdgeBottom
                Part(r.Row2, r.Col1, r.Row2, r.Col2).BottomBorder = line
            Case XlBordersIndex.xlInsideVertical
                If r.Col2 > r.Col1 Then
                    Part(r.Row1, r.Col1, r.Row2, r.Col2 - 1).RightBorder = line
                    Part(r.Row1, r.Col1 + 1, r.Row2, r.Col2).LeftBorder = line
                End If
            Case XlBordersIndex.xlInsideHorizontal
                If r.Row2 > r.Row1 Then
                    Part(r.Row1, r.Col1, r.Row2 - 1, r.Col2).BottomBorder = line
                    Part(r.Row1 + 1, r.Col1, r.Row2, r.Col2).TopBorder = line
                End If
            Case XlBordersIndex.xlDiagonalDown, XlBordersIndex.xlDiagonalUp
                Dim border = r.Style().Border
                If line <> XLBorderStyleValues.None Then border.DiagonalBorder = line
                If Index = XlBordersIndex.xlDiagonalDown Then border.DiagonalDown = line <> XLBorderStyleValues.None Else border.DiagonalUp = line <> XLBorderStyleValues.None
        End Select
    End Sub

    Private Function Part(row1 As Integer, col1 As Integer, row2 As Integer, col2 As Integer) As IXLBorder
        Return New Range(Owner.Sheet, row1, col1, row2, col2).Style().Border
    End Function
End Class
