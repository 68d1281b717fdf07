<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class rptサービス計画_提供サービス計画書_福祉用具_基本情報_H26
    Inherits BelriTix.レポート_base

End Class
