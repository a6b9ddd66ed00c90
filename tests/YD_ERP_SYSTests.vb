Imports YD_ERP_SYS.My

Public Class YD_ERP_SYSTests
    ' Every screen opens from the main window's menu on the start data, its Load's SQL running without a missing
    ' table or column.
    <Fact>
    Public Sub 選單_opens_every_screen()
        執行(Sub()
               以管理員登入()
               Dim 主畫面 = MyProject.Forms.YD_ERP_SYS
               For Each 區 In {主畫面.銷售_tsmi, 主畫面.倉儲_tsmi, 主畫面.採購_tsmi, 主畫面.財務_tsmi, 主畫面.人事_tsmi, 主畫面.系統_tsmi}
                   For Each 項 As ToolStripItem In 區.DropDownItems
                       回答.Enqueue("Cancel") '開檔對話框 (匯入EXCEL) 取消
                       項.PerformClick()
                       回答.Clear()
                       Dim 畫面 = Application.OpenForms(項.Text)
                       Assert.True(畫面 IsNot Nothing AndAlso 畫面.Visible, 項.Text)
                       畫面.Close()
                   Next
               Next
           End Sub)
    End Sub
End Class
