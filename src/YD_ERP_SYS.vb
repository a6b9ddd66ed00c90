''' <summary>
''' On load, every dropdown item of the main menu is wired to one handler, which opens the form
''' named by the item's text as a child window; closing this window closes LoginForm1.
''' </summary>
Public Class YD_ERP_SYS
    Private Sub YD_ERP_SYS_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        For Each 區 As ToolStripMenuItem In 選單_ms.Items
            For Each 項 As ToolStripItem In 區.DropDownItems
                AddHandler 項.Click, AddressOf 畫面_Click
            Next
        Next
    End Sub

    Private Sub 畫面_Click(sender As Object, e As EventArgs) '選單項目的文字即畫面名稱
        ' CallByName reads the My.Forms property named by the item text, so each menu text must
        ' match a form name exactly.
        Dim 畫面 As Form = CallByName(My.Forms, sender.Text, CallType.Get)
        畫面.MdiParent = Me '畫面的 Load 也會設定; 先設定, Mono 才不會在已有子畫面時停住
        畫面.Show()
    End Sub

    Private Sub YD_ERP_SYS_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        LoginForm1.Close()
    End Sub
End Class
