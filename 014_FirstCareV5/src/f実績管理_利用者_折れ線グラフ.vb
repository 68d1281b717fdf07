Partial Public Class f実績管理_利用者_折れ線グラフ

End Class
