' Stand-in for Microsoft.Office.Interop.Excel.PageSetup: the print area, "" for none.
Public Class PageSetup
    Private ReadOnly Sheet As Worksheet

    Friend Sub New(sheet As Worksheet)
        Me.Sheet = sheet
    End Sub

    Public Property PrintArea As String
        Get
            ' Gives relative addresses, unlike Excel's absolute $A$1 form.
            Return String.Join(",", Sheet.XL.PageSetup.PrintAreas.Select(Function(r) r.RangeAddress.ToStringRelative()))
        End Get
        Set(value As String)
            Sheet.XL.PageSetup.PrintAreas.Clear()
            If value <> "" Then Sheet.XL.PageSetup.PrintAreas.Add(value)
        End Set
    End Property
End Class
