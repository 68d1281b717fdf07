''' <summary>
''' Shows the monthly balloon for service type A3 after the base class has loaded the month's data.
''' It always rebuilds proration data and builds a c月間スケジュールA3A4A7A8_総合事業独自定率定額 binding, taking the
''' proration flag from the main data rather than the month data. It then opens a fixed-rate balloon
''' that receives the user's mountainous-area list, and returns the base result unchanged.
''' </summary>
Public Class cサービス種類A3_月間吹き出し表示
    Inherits c吹き出し表示_基本

    Overrides Function execute(表示用スケジュール As c表示用スケジュール_共通, m請求計算情報 As c請求_利用者情報, m請求計算情報_医療 As c医療_請求_利用者情報, サービス種類 As String, 利用者キー As String, メイン更新キー As String, 対象年月SelectedIndex As Integer) As Boolean
        Dim rtn = MyBase.execute(表示用スケジュール, m請求計算情報, m請求計算情報_医療, サービス種類, 利用者キー, メイン更新キー, 対象年月SelectedIndex)
        If rtn Then
            With 月間データ
                ' Unlike A1 and A2, proration is rebuilt unconditionally before the binding is
                ' given Me.日割_月間リスト.
                c月間DB_データ.Make日割情報(True, m請求計算情報, Me.月間データ, Me.日割_スケジュールリスト, Me.日割_月間リスト, Me.月単位情報, Me.期間指定_開始日付, Me.期間指定_終了日付)

                Dim bind = New c月間スケジュールA3A4A7A8_総合事業独自定率定額(.対象_サービス種類, .対象_サービスコード, .対象_サービスコード名称, True,
                                                         .更新キー, 事業所情報, m請求計算情報.公費リスト,
                                                         Me.要介護度, .サービス開始日時, .サービス終了日時, メインデータ.対象_A3_給付単位_日割有無, .対象_XX_日割開始日, .対象_XX_日割終了日, Me.日割_月間リスト,
                                                         Me.Is中山間利用者, .対象_総合事業_オプションサービスコード, .対象_総合事業_保険者番号, .対象_総合事業_適用開始年月, .FK_利用者)

                Dim 提供日リスト = 表示用処理.make提供票_日付リスト(Me.日付リスト)

                ' The fixed-rate addition info given to the balloon is the user's mountainous-area
                ' list itself.
                Dim 定率加算情報_after = Me.中山間地域利用者リスト

                Dim cli = New c吹き出し_月間_A3_訪問型サービス独自定率(bind, m請求計算情報, 提供日リスト, 定率加算情報_after, Me.月間スケジュール事業所リスト, Me.is新規吹き出し)

                Run.Showサービス種類吹き出し(cli)
            End With
        End If

        Return rtn
    End Function
End Class
