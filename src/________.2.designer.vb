Partial Class 一般性申請採購單
    Inherits System.Windows.Forms.Form

End Class
