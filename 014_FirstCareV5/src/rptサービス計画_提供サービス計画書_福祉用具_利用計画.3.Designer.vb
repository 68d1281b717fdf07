Partial Public Class rptサービス計画_提供サービス計画書_福祉用具_利用計画
    Inherits BelriTix.レポート_base

End Class
