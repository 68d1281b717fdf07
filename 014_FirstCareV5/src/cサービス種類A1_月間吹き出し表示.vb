' Shows the monthly balloon for service type A1 after the base class has loaded the month's data.
' It settles the care-fee category and the service-manager reduction, rebuilds proration data when
' billing is not per visit, and builds a c月間スケジュールA1_訪問型サービス binding. It then opens a balloon with
' its addition controls disabled. The base result is returned unchanged, and nothing is shown when
' that result is False.
Imports FCLib

Public Class cサービス種類A1_月間吹き出し表示
    Inherits c吹き出し表示_基本

    Overrides Function execute(表示用スケジュール As c表示用スケジュール_共通, m請求計算情報 As c請求_利用者情報, m請求計算情報_医療 As c医療_請求_利用者情報, サービス種類 As String, 利用者キー As String, メイン更新キー As String, 対象年月SelectedIndex As Integer) As Boolean
        Dim rtn = MyBase.execute(表示用スケジュール, m請求計算情報, m請求計算情報_医療, サービス種類, 利用者キー, メイン更新キー, 対象年月SelectedIndex)
        If rtn Then
            With 月間データ
                Dim 介護費区分 = .対象_A1_訪問型サービスみなし_介護費区分
                ' An empty category falls back to the main data's value, copied whole, but only
                ' when that value's second character is Ⅰ, Ⅱ or Ⅲ; any other value leaves the
                ' category empty.
                If 介護費区分 = "" Then
                    Dim s介護費区分 As String = Mid(メインデータ.対象_A1_訪問介護費区分, 2, 1)
                    If s介護費区分 = "Ⅰ" OrElse
                       s介護費区分 = "Ⅱ" OrElse
                       s介護費区分 = "Ⅲ" Then
                        ''仕様書見ると、それぞれ初期表示される
                        介護費区分 = メインデータ.対象_A1_訪問介護費区分
                    End If
                End If

                Dim サービス提供責任者 As String = .対象_11_サービス提供責任者減算
                ' When there is no pre-edit copy of the month data, the stored reduction is
                ' replaced by the office setting for the first two characters of the service type
                ' in the billing month.
                If Me.月間データ_編集前 Is Nothing Then
                    サービス提供責任者 = 事業所情報.f_Get事象優先_事業所体制_訪問介護_サービス提供責任者体制(Mid(.対象_サービス種類, 1, 2), fc.d日付関係.西暦YM_Int(m請求計算情報.請求年月_月初))
                End If
                ' Proration is rebuilt only when neither this row nor any A1 row in the month's
                ' schedule list is count-based, and it runs before the binding is given
                ' Me.日割_月間リスト.
                If Not .Is訪問型サービスA1A2_回数 AndAlso Not c月間DB_データ.isA1A2_回数単位を含む(Me.月間スケジュール_リスト, "A1") Then
                    c月間DB_データ.Make日割情報(True, m請求計算情報, Me.月間データ, Me.日割_スケジュールリスト, Me.日割_月間リスト, Me.月単位情報, Me.期間指定_開始日付, Me.期間指定_終了日付)
                End If
                ' Day-proration handling is chosen by name alone: it applies whenever the service
                ' code name contains "日割".
                Dim is日割We処理 = .サービスコード名称.Contains("日割")


                Dim bind = New c月間スケジュールA1_訪問型サービス(.対象_サービス種類, True,
                                                            .更新キー, 事業所情報, m請求計算情報.公費リスト,
                                                            Me.要介護度, .サービス開始日時, .サービス終了日時,
                                                            介護費区分, .対象_11_初回加算,
                                                            is日割We処理, .対象_XX_日割開始日, .対象_XX_日割終了日, Me.日割_月間リスト,
                                                            Me.Is中山間事業所, Me.Is中山間利用者, サービス提供責任者, .対象_11_生活機能向上連携加算, .対象_XX_介護職員処遇改善加算, .Is同一建物居住減算, .FK_利用者, .対象_XX_介護職員等特定処遇改善加算)

                Dim 提供日リスト = 表示用処理.make提供票_日付リスト(Me.日付リスト)
                Dim 初回加算情報_after = 表示用処理.make初回加算スケジュール実施事業所リスト(m請求計算情報.DB月間実績_リスト, サービス種類)

                Dim cli = New c吹き出し_月間_A1_訪問型サービス(bind, m請求計算情報, 提供日リスト, 初回加算情報_after, 中山間地域事業所リスト, 中山間地域利用者リスト, Me.月間スケジュール事業所リスト, Me.月間スケジュール_リスト, Nothing)
                With cli.クライアントForm
                    .chk初回加算.Enabled = False
                    .Pnl生活機能向上連携加算.Enabled = False
                    .Panel5.Enabled = False
                    .pnl特定処遇改善加算.Enabled = False
                    .chkサービス提供責任者減算.Enabled = False
                    .Panel4.Enabled = False
                End With

                Run.Showサービス種類吹き出し(cli)
            End With
        End If

        Return rtn

    End Function


End Class
