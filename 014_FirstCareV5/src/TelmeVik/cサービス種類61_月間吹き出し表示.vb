' Shows the monthly balloon for preventive home care, service type 61, once the base execute
' succeeds. It picks the care-fee class and the service-manager reduction, then computes per-day
' split data. It builds a c月間スケジュール61_予防訪問介護 and shows it in a c吹き出し_月間_61_予防訪問介護.
Imports FirstCareV5.FcExtensions
Imports FirstCareV5
Public Class cサービス種類61_月間吹き出し表示
    Inherits c吹き出し表示_基本

    Public Overrides Function execute(表示用スケジュール As c表示用スケジュール_共通, m請求計算情報 As c請求_利用者情報, m請求計算情報_医療 As c医療_請求_利用者情報, サービス種類 As String, 利用者キー As String, メイン更新キー As String, 対象年月SelectedIndex As Integer) As Boolean


        If MyBase.execute(表示用スケジュール, m請求計算情報, m請求計算情報_医療, サービス種類, 利用者キー, メイン更新キー, 対象年月SelectedIndex) = False Then Return False


        Dim スケジュール = 月間データ

        Dim is予防訪問介護_介護度 As String = スケジュール.対象_61_予防訪問介護_介護費区分

        ' An empty schedule value falls back to the class held in メインデータ.
        If "" = is予防訪問介護_介護度 Then
            is予防訪問介護_介護度 = メインデータ.対象_61_訪問介護費区分
        End If

        Dim 訪問介護_サービス提供責任者体制_在宅減算 As String = スケジュール.対象_11_サービス提供責任者減算

        ' Without pre-edit data, the cached default class and the office setting for the billing
        ' month replace both values, overriding the fallback above.
        If 月間データ_編集前 Is Nothing Then

            is予防訪問介護_介護度 = mCashManager.m初期値情報.val対象_61_予防訪問介護費区分
            訪問介護_サービス提供責任者体制_在宅減算 = 事業所情報.f_Get事象優先_事業所体制_訪問介護_サービス提供責任者体制(int種類, FCLib.fc.d日付関係.西暦YM_Int(m請求計算情報.請求年月_月初))
        End If

        ' Fills the inherited split lists, monthly unit data and period dates. 日割_月間リスト is then
        ' passed to the schedule along with the split start and end days.
        c月間DB_データ.Make日割情報(True, m請求計算情報, 月間データ, 日割_スケジュールリスト, 日割_月間リスト, 月単位情報, 期間指定_開始日付, 期間指定_終了日付)

        Dim is予防訪問介護_介護度_new As String
        is予防訪問介護_介護度_new = スケジュール.対象_61_予防訪問介護_介護費区分

        If "" = is予防訪問介護_介護度_new Then
            is予防訪問介護_介護度_new = メインデータ.対象_61_訪問介護費区分
        End If

        Dim スケジュール2_予防訪問介護 As New c月間スケジュール61_予防訪問介護(
            スケジュール.対象_サービス種類.ToInt,
            True,
            スケジュール.更新キー, 事業所情報, m請求計算情報.公費リスト, 要介護度,
        スケジュール.サービス開始日時, スケジュール.サービス終了日時,
        is予防訪問介護_介護度,
            スケジュール.対象_11_初回加算,
            メインデータ.対象_61_給付単位_日割有無, スケジュール.対象_XX_日割開始日, スケジュール.対象_XX_日割終了日, 日割_月間リスト,
        Is中山間事業所, Is中山間利用者, 訪問介護_サービス提供責任者体制_在宅減算, スケジュール.対象_11_生活機能向上連携加算, スケジュール.対象_XX_介護職員処遇改善加算, スケジュール.Is同一建物居住減算)

        Dim is提供票_日付リスト() As Boolean = 表示用処理.make提供票_日付リスト(日付リスト)

        Dim frm吹出し_61_予防訪問介護_月間 As New c吹き出し_月間_61_予防訪問介護(スケジュール2_予防訪問介護, m請求計算情報, is提供票_日付リスト, 表示用処理.make初回加算スケジュール実施事業所リスト(m請求計算情報.DB月間実績_リスト, サービス種類), 中山間地域事業所リスト, 中山間地域利用者リスト, 月間スケジュール事業所リスト, 月間スケジュール_リスト, Nothing)


        Run.Showサービス種類吹き出し(frm吹出し_61_予防訪問介護_月間)

        Return True
    End Function


End Class


