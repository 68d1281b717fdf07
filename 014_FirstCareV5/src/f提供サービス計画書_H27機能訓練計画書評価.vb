Partial Public Class f提供サービス計画書_H27機能訓練計画書評価


End Class
