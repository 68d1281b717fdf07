<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class rptサービス計画_提供サービス計画書_福祉用具_基本情報
    Inherits BelriTix.レポート_base
#Region "Windows フォーム デザイナで必要です。"
#End Region

End Class
