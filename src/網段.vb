''' <summary>
''' Each button sets the shared 登入判斷 flag (總部 True, 設計 False) and closes the form.
''' </summary>
Public Class 網段
    Private Sub 總部_bt_Click(sender As Object, e As EventArgs) Handles 總部_bt.Click
        登入判斷 = True
        Me.Close()
    End Sub

    Private Sub 設計_bt_Click(sender As Object, e As EventArgs) Handles 設計_bt.Click
        登入判斷 = False
        Me.Close()
    End Sub
End Class
