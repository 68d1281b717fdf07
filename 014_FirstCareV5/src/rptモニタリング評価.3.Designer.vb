Partial Public Class rptモニタリング評価
    Inherits BelriTix.AbstractRptFc標準フォーマット_縦_HF無し

End Class
