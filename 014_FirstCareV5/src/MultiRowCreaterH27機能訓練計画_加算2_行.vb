''' <summary>
''' Row factory for addition-2 training rows: each call returns a new row control built with 2000
''' and "2".
''' </summary>
Public Class MultiRowCreaterH27機能訓練計画_加算2_行
    Inherits MultiRowCreater
    Public Overrides Function CreateInstance() As System.Windows.Forms.Control
        Return New My提供サービス計画_H27機能訓練計画_加算_行(2000, "2")
    End Function
End Class
