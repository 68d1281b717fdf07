' Shows the monthly balloon for home-care service type 11 once the base execute succeeds. It
' settles the care-content class, the service-manager reduction and the office addition, taking
' defaults from cached settings and office data when there is no pre-edit copy. From these it
' builds a c月間スケジュール11_訪問介護, then shows a c吹き出し_月間_11_訪問介護 with several addition controls
' disabled.
Imports FirstCareV5.FcExtensions
Imports FirstCareV5
Public Class cサービス種類11_月間吹き出し表示
    Inherits c吹き出し表示_基本

    Public Overrides Function execute(表示用スケジュール As c表示用スケジュール_共通, m請求計算情報 As c請求_利用者情報, m請求計算情報_医療 As c医療_請求_利用者情報, サービス種類 As String, 利用者キー As String, メイン更新キー As String, 対象年月SelectedIndex As Integer) As Boolean


        If MyBase.execute(表示用スケジュール, m請求計算情報, m請求計算情報_医療, サービス種類, 利用者キー, メイン更新キー, 対象年月SelectedIndex) = False Then Return False

        Dim スケジュールデータ = 月間データ


        Dim 訪問介護_介護内容区分 As String = スケジュールデータ.対象_11_介護内容区分

        ' Without pre-edit data, the care-content class comes from the cached initial settings.
        If 月間データ_編集前 Is Nothing Then
            訪問介護_介護内容区分 = mCashManager.m初期値情報.val対象_11_介護内容区分
        End If

        Dim 訪問介護_サービス提供責任者体制_在宅減算 As String = スケジュールデータ.対象_11_サービス提供責任者減算
        Dim 訪問介護_事業所加算 As String = スケジュールデータ.対象_11_事業所加算

        ' Without pre-edit data, the reduction comes from the office setting for the billing
        ' month. The office addition is refreshed from the office details in two cases. If the
        ' schedule's office key is non-empty and equals the value mCashManager returns for type
        ' 11, the refresh needs the specific-office addition of the actual records to convert to
        ' 0. Otherwise, the refresh needs the schedule's own value to convert to 1 or less.
        If 月間データ_編集前 Is Nothing Then
            訪問介護_サービス提供責任者体制_在宅減算 = 事業所情報.f_Get事象優先_事業所体制_訪問介護_サービス提供責任者体制(int種類, FCLib.fc.d日付関係.西暦YM_Int(m請求計算情報.請求年月_月初))

            If "" <> スケジュールデータ.FK_サービス事業所 AndAlso スケジュールデータ.FK_サービス事業所 = mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(11) Then
                Dim 訪問介護_特定事業所加算 As String = mCashManager.GetJissekiJisyo_Inf_11_特定事業所加算(m請求計算情報.請求年月_月初)
                If 0 = 訪問介護_特定事業所加算.ToInt Then
                    訪問介護_事業所加算 = 事業所情報.詳細_訪問介護_事業所加算
                End If
            ElseIf 1 >= 訪問介護_事業所加算.ToInt Then
                訪問介護_事業所加算 = 事業所情報.詳細_訪問介護_事業所加算
            End If
        End If


        Dim スケジュール2_訪問介護 As New c月間スケジュール11_訪問介護(
            スケジュールデータ.対象_サービス種類.ToInt,
            True,
            スケジュールデータ.更新キー, 事業所情報, m請求計算情報.公費リスト, スケジュールデータ.サービス開始日時, スケジュールデータ.サービス終了日時,
              スケジュールデータ.対象_サービスコード,
              訪問介護_介護内容区分, 訪問介護_事業所加算,
              スケジュールデータ.対象_11_二人訪問,
              スケジュールデータ.対象_11_緊急時訪問加算, スケジュールデータ.対象_11_初回加算,
              スケジュールデータ.対象_11_実サービス時間数, 訪問介護_サービス提供責任者体制_在宅減算,
              スケジュールデータ.対象_11_生活機能向上連携加算,
              Is中山間事業所, Is中山間利用者, スケジュールデータ.対象_XX_介護職員処遇改善加算, スケジュールデータ.対象_XX_同一建物居住減算_20人以上or50人以上, スケジュールデータ.対象_11_共生型, スケジュールデータ.対象_XX_介護職員等特定処遇改善加算
            )

        ' When is時間更新あり is True, the schedule object's service code is cleared. The balloon still
        ' receives the original code separately as 対象_サービスコード.
        If is時間更新あり = True Then
            スケジュール2_訪問介護.サービスコード = ""
        End If

        Dim is提供票_日付リスト() As Boolean = 表示用処理.make提供票_日付リスト(日付リスト)

        Dim frm吹出し_11_訪問介護_月間 =
            New c吹き出し_月間_11_訪問介護(
                           スケジュール2_訪問介護, m請求計算情報, is提供票_日付リスト, スケジュールデータ.対象_サービスコード, 表示用処理.make初回加算スケジュール実施事業所リスト(m請求計算情報.DB月間実績_リスト, サービス種類), 中山間地域事業所リスト, 中山間地域利用者リスト, 月間スケジュール事業所リスト, 月間スケジュール_リスト, Nothing)

        ' Disables the initial addition, life-function liaison, service-manager reduction,
        ' specific treatment improvement and several panels before the balloon is shown.
        With frm吹出し_11_訪問介護_月間.クライアントForm
            .chk初回加算.Enabled = False

            .Label6.Enabled = False
            .Pnl生活機能向上連携加算.Enabled = False
            .chkサービス提供責任者減算.Enabled = False
            .Panel7.Enabled = False
            .Panel5.Enabled = False
            .pnl特定処遇改善加算.Enabled = False
            .chkサービス提供責任者減算.Enabled = False
            .Panel4.Enabled = False

        End With

        Run.Showサービス種類吹き出し(frm吹出し_11_訪問介護_月間)

        Return True
    End Function


End Class


