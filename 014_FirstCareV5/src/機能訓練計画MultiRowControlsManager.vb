''' <summary>
''' Rows of the 機能訓練計画書 screen (cデータ_提供サービス計画_機能訓練計画02_詳細). Each row picks its training
''' item itself, so a new row is added as the base adds it.
''' </summary>
Public Class 機能訓練計画MultiRowControlsManager
    Inherits MultiRowControlsManager(Of cデータ_提供サービス計画_機能訓練計画02_詳細)

    Public Sub New(ParentPanel As Panel, TableLayout As TableLayoutPanel, btn行追加 As Button, btn行削除 As Button, btn上移動 As Button, btn下移動 As Button, MultiRowCreater As MultiRowCreater)
        MyBase.New(ParentPanel, TableLayout, btn行追加, btn行削除, btn上移動, btn下移動, MultiRowCreater)
    End Sub

End Class
