''' <summary>
''' Row factory for addition-1 training rows: each call returns a new row control built with 1000
''' and "1".
''' </summary>
Public Class MultiRowCreaterH27機能訓練計画_加算1_行
    Inherits MultiRowCreater
    Public Overrides Function CreateInstance() As System.Windows.Forms.Control
        Return New My提供サービス計画_H27機能訓練計画_加算_行(1000, "1")
    End Function
End Class
