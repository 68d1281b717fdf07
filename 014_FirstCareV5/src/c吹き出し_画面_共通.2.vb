' Handles a change to a screen item by running two checks against the changed control, then
' invoking the screen-to-data transfer.
Option Explicit On
Imports System.Data.SqlClient
Imports FirstCareV5.dao.all
Imports FirstCareV5.model
Imports FirstCareV5.util
Partial Public MustInherit Class c吹き出し_画面_共通
    Inherits FirstCareV5.c画面_基本

    ''' <summary>
    ''' 画面上の項目を変更した時に、DBに反映するサブルーチン
    ''' </summary>
    Private Sub 値ChangedSub(sender As Object, e As EventArgs)
        ' Returns early while this flag is set, so value changes made during that processing skip
        ' both checks and the transfer.
        If Me.IsData2Screen処理中 Then Exit Sub

        'サービス体制強化加算などで、中山間地域かつ体制強化の場合に、加算率をチェックする処理
        '中山間地域だとすれば、顧客区分に関してサブルーチン側でいじくる可能性がある。
        Me.Check事業所情報_サービス提供体制や中山間地域関連(sender)

        '同一建物減算と、送迎加算の排他関係チェック
        Me.f_CheckOK_同一建物減算と送迎減算の排他関係(sender)

        ' Comes after both checks, so any screen adjustments they make are included.
        Me.InvokeScreen2Data()                          'テーブルの値をメモリ上の変数たちへ反映
    End Sub


End Class
