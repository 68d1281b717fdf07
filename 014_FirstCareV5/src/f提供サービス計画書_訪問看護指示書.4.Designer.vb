Partial Class f提供サービス計画書_訪問看護指示書
    Inherits System.Windows.Forms.Form

End Class
