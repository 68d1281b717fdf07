' Shows the monthly balloon for service type 99 once the base class has loaded the month's data.
' It builds a c月間スケジュール99_保険外 binding from that data and the billing info, pairs it with the
' provision-date list, disables the time-overlap checkbox and displays the balloon.
Imports FCLib

Public Class cサービス種類99_月間吹き出し表示
    Inherits c吹き出し表示_基本
    Overrides Function execute(表示用スケジュール As c表示用スケジュール_共通, m請求計算情報 As c請求_利用者情報, m請求計算情報_医療 As c医療_請求_利用者情報, サービス種類 As String, 利用者キー As String, メイン更新キー As String, 対象年月SelectedIndex As Integer) As Boolean
        Dim rtn = MyBase.execute(表示用スケジュール, m請求計算情報, m請求計算情報_医療, サービス種類, 利用者キー, メイン更新キー, 対象年月SelectedIndex)
        If rtn Then
            With 月間データ
                Dim 時間指定区分 As String = .対象_99_時間指定区分
                ' A stored time designation that does not start with "1" becomes "2.あり" whenever a
                ' start date-time exists; for example, an empty value with a start set becomes
                ' "2.あり".
                If "1" <> Mid(.対象_99_時間指定区分, 1, 1) AndAlso Not mAdo.isNullDate(.サービス開始日時) Then
                    時間指定区分 = "2.あり"
                End If

                Dim bind = New c月間スケジュール99_保険外(fc.ToInt(.対象_サービス種類, False), True,
                                                            .更新キー, 事業所情報, m請求計算情報.公費リスト,
                                                            .サービス開始日時, .サービス終了日時, .対象_99_保険外コード, .対象_99_サービス単位,
                                                            時間指定区分, .対象_99_時間重複チェック,
                                                             .対象_99_単価本体, .対象_99_単価, .対象_99_保険外事業所名)

                Dim 提供日リスト = 表示用処理.make提供票_日付リスト(Me.日付リスト)

                Dim cli = New c吹き出し_月間_99_保険外(bind, m請求計算情報, 提供日リスト)
                With cli.クライアントForm
                    .chk時間重複.Enabled = False
                End With

                Run.Showサービス種類吹き出し(cli)
            End With
        End If

        Return rtn

    End Function
End Class
