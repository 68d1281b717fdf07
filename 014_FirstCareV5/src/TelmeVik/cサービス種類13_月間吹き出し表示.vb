' Shows the monthly balloon for visit nursing, service type 13. After the base execute succeeds,
' it resolves the monthly emergency, special-management and terminal flags against the schedule's
' office. It also fills fields from the month's actual records when no pre-edit data exists. The
' balloon's mode then picks a path: regular-rounds mode computes per-day split data and shows a
' rounds balloon built from a c介護保険_13訪問看護_定期巡回. Every other mode builds a c月間スケジュール13_訪問看護 and
' shows a c吹き出し_月間_13_訪問看護. Both paths disable some addition controls first.
Imports FirstCareV5.FcExtensions
Imports FirstCareV5
Public Class cサービス種類13_月間吹き出し表示
    Inherits c吹き出し表示_基本

    Public Overrides Function execute(ByVal 表示用スケジュール As c表示用スケジュール_共通, ByVal m請求計算情報 As c請求_利用者情報, ByVal m請求計算情報_医療 As c医療_請求_利用者情報,
                                      ByVal サービス種類 As String, ByVal 利用者キー As String, ByVal メイン更新キー As String, ByVal 対象年月SelectedIndex As Integer) As Boolean


        If MyBase.execute(表示用スケジュール, m請求計算情報, m請求計算情報_医療, サービス種類, 利用者キー, メイン更新キー, 対象年月SelectedIndex) = False Then
            Return False
        End If


        Dim スケジュール = 月間データ
        Dim day13資格者 As String = スケジュール.対象_13_資格者区分
        ' Without pre-edit data, the qualification class comes from the cached initial settings.
        If 月間データ_編集前 Is Nothing Then
            day13資格者 = mCashManager.m初期値情報.val対象_13_資格者区分
        End If

        Dim is緊急訪問看護加算 As String = ""
        Dim is緊急訪問看護加算_精神 As String = ""
        Dim is退院支援 As String = ""
        Dim termcare As String = ""

        With メインデータ
            is緊急訪問看護加算 = .対象_13_緊急時訪問
            is緊急訪問看護加算_精神 = .対象_13_特別管理
            is退院支援 = .対象_13_退院時共同
            termcare = .対象_13_ターミナル

            '　緊急訪問看護加算
            If "" <> is緊急訪問看護加算 Then

                ' A flag of 該当, or one naming this office, is replaced by this office's key and
                ' recorded as the once-a-month emergency office. A flag naming another office
                ' stays unchanged.
                If "該当" = is緊急訪問看護加算 OrElse スケジュール.FK_サービス事業所 = is緊急訪問看護加算 Then
                    スケジュール.対象_13_月１回_緊急時訪問 = スケジュール.FK_サービス事業所
                    is緊急訪問看護加算 = スケジュール.FK_サービス事業所
                End If
            End If

            If "" <> is緊急訪問看護加算_精神 Then

                ' Same rule for special management, written into 対象_13_月１回_特別管理.
                If "該当" = is緊急訪問看護加算_精神 OrElse スケジュール.FK_サービス事業所 = is緊急訪問看護加算_精神 Then

                    スケジュール.対象_13_月１回_特別管理 = スケジュール.FK_サービス事業所
                    is緊急訪問看護加算_精神 = スケジュール.FK_サービス事業所
                End If
            End If

            If "" <> termcare Then
                ' Terminal care only updates the local value passed to the constructor.
                If "該当" = termcare OrElse スケジュール.FK_サービス事業所 = termcare Then
                    termcare = スケジュール.FK_サービス事業所
                End If
            End If


            ' Without pre-edit data, the strengthening addition starts from the office setting for
            ' the billing month. The first actual record of type 13 or 63 for the same office then
            ' overrides it and supplies czh and the attendance day.
            If 月間データ_編集前 Is Nothing Then

                With スケジュール

                    Dim day_DB月間実績_リスト As List(Of c月間DB_データ) = m請求計算情報.DB月間実績_リスト

                    スケジュール.対象_13_看護体制強化加算 = 事業所情報.f_Get事象優先_事業所体制_訪問看護_看護体制強化加算(int種類, FCLib.fc.d日付関係.西暦YM_Int(m請求計算情報.請求年月_月初))

                    For Each DB月間データ As c月間DB_データ In day_DB月間実績_リスト

                        If 13 <> DB月間データ.Intサービス種類 AndAlso 63 <> DB月間データ.Intサービス種類 Then
                            Continue For
                        End If

                        If スケジュール.FK_サービス事業所 <> DB月間データ.FK_サービス事業所 Then
                            Continue For
                        End If

                        スケジュール.czh = DB月間データ.czh
                        スケジュール.対象_13_介護連携強化加算_出席日 = DB月間データ.対象_13_介護連携強化加算_出席日

                        スケジュール.対象_13_看護体制強化加算 = DB月間データ.対象_13_看護体制強化加算

                        Exit For
                    Next
                End With
            End If

            ' Regular-rounds mode. A new balloon starts with the service kind set to the visit
            ' kind.
            If 表示用スケジュール._p吹き出し_訪問看護_サービス別 = c表示用スケジュール_共通.en吹き出し_訪問看護_サービス別.定期巡回用 Then

                If is新規吹き出し = True Then
                    月間データ.対象_13_サービス種別 = en.enumToString(en.訪問看護_定期巡回用サービス種別.訪問, True)
                End If

                ' The split data must be built before the rounds object reads the month's
                ' schedules.
                c月間DB_データ.Make日割情報(True, m請求計算情報, 月間データ, 日割_スケジュールリスト, 日割_月間リスト, 月単位情報, 期間指定_開始日付, 期間指定_終了日付)

                ' Loads the month's schedules, the care-level list and the monthly unit data into
                ' the rounds object.
                Dim 介護保険13訪問看護_定期巡回 As New c介護保険_13訪問看護_定期巡回
                介護保険13訪問看護_定期巡回.s_set月間スケジュール等To介護保険情報(利用者キー, False, m請求計算情報.保険証情報.要介護リスト, 月間スケジュール_リスト, 月間データ, m請求計算情報._p予定または実績_月単位情報DBデータ, Nothing)

                '　吹き出し表示時は、常に “2次訪問”,"ターミナルケアー" のサービス種別は 表示系動作が異なるため下記をセット
                介護保険13訪問看護_定期巡回._pIs吹き出し_サービス種別固定化 = (介護保険13訪問看護_定期巡回._t訪問看護_サービス種別 <> en.訪問看護_定期巡回用サービス種別.通常の訪問看護)

                ' Unlike the other path, this balloon receives only the rounds object, the billing
                ' data and the day array.
                Dim frm吹出し_13_訪問看護_定期巡回_月間 As New c吹き出し_月間_13_訪問看護_定期巡回(介護保険13訪問看護_定期巡回, m請求計算情報, 表示用処理.make提供票_日付リスト(日付リスト))

                With frm吹出し_13_訪問看護_定期巡回_月間.クライアントForm
                    .Panel11.Enabled = False
                    .chkサービス提供体制強化加算.Enabled = False
                    .chk看護体制強化加算.Enabled = False
                    .Panel4.Enabled = False
                    .panelターミナルケア.Enabled = False

                End With

                Run.Showサービス種類吹き出し(frm吹出し_13_訪問看護_定期巡回_月間)

            Else
                ' Any other mode always allows a care-insurance schedule. The nursing schedule is
                ' built like the type 03 one but without a medical record.
                is介護_スケジュール作成可能 = True
                Dim スケジュール2_訪問看護 As New c月間スケジュール13_訪問看護(
                スケジュール.対象_サービス種類.ToInt,
                True,
                スケジュール.更新キー, 事業所情報, m請求計算情報.公費リスト, スケジュール.サービス開始日時, スケジュール.サービス終了日時,
                Ver4対応_サービスコード.get訪問看護時間帯区分(スケジュール.サービスコード名称, スケジュール.サービス開始日時), day13資格者, スケジュール.対象_13_ターミナルケア, "1.非該当", スケジュール.対象_13_死亡日,
                スケジュール.対象_13_二人訪問, スケジュール.対象_13_二人訪問_複１, スケジュール.対象_13_複数訪問, スケジュール.対象_13_時間延長, IIf("" <> スケジュール.対象_13_月１回_緊急時訪問, "2.該当", "1.非該当"), スケジュール.対象_13_区分_特別管理, スケジュール.対象_13_夜朝_深夜加算,
                is緊急訪問看護加算, is緊急訪問看護加算_精神, メインデータ.対象_13_特別管理加算区分,
                メインデータ.対象_XX_退院時共同指導加算_FK_事業所_1回目, メインデータ.対象_XX_退院時共同指導加算_サービス種類_1回目, メインデータ.対象_XX_退院時共同指導加算_摘要_指導日_1回目,
                メインデータ.対象_XX_退院時共同指導加算_FK_事業所_2回目, メインデータ.対象_XX_退院時共同指導加算_サービス種類_2回目, メインデータ.対象_XX_退院時共同指導加算_摘要_指導日_2回目,
                termcare, サービス提供体制強化加算, Is中山間事業所, Is中山間利用者, スケジュール.対象_13_初回加算, スケジュール.czh, スケジュール.対象_13_看護体制強化加算, スケジュール.対象_13_一日での２回超, スケジュール.対象_13_強制でリハビリ2超,
                スケジュール.対象_XX_同一建物居住減算_20人以上or50人以上, スケジュール.対象_13_介護連携強化加算_出席日, スケジュール.FK_サテライト, Nothing)

                Dim is提供票_日付リスト() As Boolean = 表示用処理.make提供票_日付リスト(日付リスト)

                ' Receives the same lists as the type 03 factory, including the initial-addition
                ' offices.
                Dim frm吹出_月間_13_訪問看護 As New c吹き出し_月間_13_訪問看護(スケジュール2_訪問看護, m請求計算情報, is提供票_日付リスト, 中山間地域事業所リスト, 中山間地域利用者リスト, 表示用処理.make初回加算スケジュール実施事業所リスト(m請求計算情報.DB月間実績_リスト, サービス種類), 月間スケジュール事業所リスト, m請求計算情報_医療, 月間スケジュール_リスト, Nothing)

                With frm吹出_月間_13_訪問看護.クライアントForm

                    .Panel11.Enabled = False
                    .chkサービス提供体制強化加算.Enabled = False
                    .Panel3.Enabled = False
                    .Panel4.Enabled = False
                    .panelターミナルケア.Enabled = False
                End With
                Run.Showサービス種類吹き出し(frm吹出_月間_13_訪問看護)
            End If
        End With

        Return True
    End Function


End Class


