Public Class 客戶資料表
End Class
