''' <summary>
''' Adds a row to the training-program table only after the user picks a menu in the training-menu
''' selection dialog. Cancel stops the add and returns False. Otherwise the chosen PK is written
''' into the new row's data as FK_訓練内容, the row shows it on screen, and the base manager then adds
''' the row.
''' </summary>
Public Class H27機能訓練計画書_プログラム内容_MultiRowControlsManager
    Inherits MultiRowControlsManager(Of cデータ_提供サービス計画_H27機能訓練計画02_詳細)

    Public Sub New(ParentPanel As Panel, TableLayout As TableLayoutPanel, btn行追加 As Button, btn行削除 As Button, btn上移動 As Button, btn下移動 As Button, MultiRowCreater As MultiRowCreater)
        MyBase.New(ParentPanel, TableLayout, btn行追加, btn行削除, btn上移動, btn下移動, MultiRowCreater)
    End Sub

    Protected Overrides Function add新規行追加(ByRef row_control As IMultiRowControl) As Boolean

        Dim dlg機能訓練メニュー選択 As New dlg機能訓練メニュー選択()

        With dlg機能訓練メニュー選択
            If .ShowDialog = DialogResult.Cancel Then
                Return False
            End If

            Dim data = CType(row_control.GetDataClass, cデータ_提供サービス計画_H27機能訓練計画02_詳細)

            With data
                .FK_訓練内容 = dlg機能訓練メニュー選択.m選択済み_PK_機能訓練
            End With

            row_control.Data2Screen()
        End With

        Return MyBase.add新規行追加(row_control)

    End Function

End Class
