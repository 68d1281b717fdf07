' Shows the monthly balloon for preventive visit nursing, service type 63, once the base execute
' succeeds. It resolves the emergency, special-management and terminal flags the same way as the
' type 13 display, but reads the type 63 fields of メインデータ and the schedule. It then builds a
' c月間スケジュール63_予防訪問看護 and shows a c吹き出し_月間_63_予防訪問看護 with most addition controls disabled.
Imports FirstCareV5.FcExtensions
Imports FirstCareV5
Public Class cサービス種類63_月間吹き出し表示
    Inherits c吹き出し表示_基本

    Public Overrides Function execute(表示用スケジュール As c表示用スケジュール_共通, m請求計算情報 As c請求_利用者情報, m請求計算情報_医療 As c医療_請求_利用者情報, サービス種類 As String, 利用者キー As String, メイン更新キー As String, 対象年月SelectedIndex As Integer) As Boolean
        If MyBase.execute(表示用スケジュール, m請求計算情報, m請求計算情報_医療, サービス種類, 利用者キー, メイン更新キー, 対象年月SelectedIndex) = False Then Return False


        Dim スケジュール = 月間データ
        Dim day13資格者 As String = スケジュール.対象_13_資格者区分
        ' Without pre-edit data, the qualification class comes from the type 63 cached default.
        ' The strengthening addition comes from the office setting for the billing month; there is
        ' no lookup in the actual records here.
        If 月間データ_編集前 Is Nothing Then
            day13資格者 = mCashManager.m初期値情報.val対象_63_資格者区分
            スケジュール.対象_13_看護体制強化加算 = 事業所情報.f_Get事象優先_事業所体制_訪問看護_看護体制強化加算(int種類, FCLib.fc.d日付関係.西暦YM_Int(m請求計算情報.請求年月_月初))
        End If

        Dim is緊急訪問看護加算 As String = ""
        Dim is緊急訪問看護加算_精神 As String = ""
        Dim is退院支援 As String = ""
        Dim termcare As String = ""

        ' Flags are read from the type 63 fields of メインデータ. Each non-empty one is compared below
        ' with 該当 and with this schedule's office key.
        With メインデータ
            is緊急訪問看護加算 = .対象_63_緊急時訪問
            is緊急訪問看護加算_精神 = .対象_63_特別管理
            is退院支援 = .対象_63_退院時共同
            termcare = .対象_63_ターミナル

            '　緊急訪問看護加算
            If "" <> is緊急訪問看護加算 Then

                ' A match writes this office into the type 63 once-a-month emergency field and the
                ' local flag. A flag naming another office is kept.
                If "該当" = is緊急訪問看護加算 OrElse スケジュール.FK_サービス事業所 = is緊急訪問看護加算 Then

                    スケジュール.対象_63_月１回_緊急時訪問 = スケジュール.FK_サービス事業所
                    is緊急訪問看護加算 = スケジュール.FK_サービス事業所
                End If
            End If

            If "" <> is緊急訪問看護加算_精神 Then

                ' Same rule for special management, written into 対象_63_月１回_特別管理.
                If "該当" = is緊急訪問看護加算_精神 OrElse スケジュール.FK_サービス事業所 = is緊急訪問看護加算_精神 Then
                    スケジュール.対象_63_月１回_特別管理 = スケジュール.FK_サービス事業所
                    is緊急訪問看護加算_精神 = スケジュール.FK_サービス事業所
                End If
            End If

            ' The terminal value is resolved only locally and is not passed to the constructor
            ' below.
            If "" <> termcare Then
                If "該当" = termcare OrElse スケジュール.FK_サービス事業所 = termcare Then
                    termcare = スケジュール.FK_サービス事業所
                End If
            End If

            ' Unlike types 03 and 13, no mode check is made; a care-insurance schedule is always
            ' allowed.
            is介護_スケジュール作成可能 = True

            ' The emergency argument is 2.該当 when the type 63 emergency field holds any office,
            ' otherwise 1.非該当. Two-person, overtime and night fields are still read from the type
            ' 13 fields.
            Dim スケジュール2_予防訪問看護 As New c月間スケジュール63_予防訪問看護(
                スケジュール.対象_サービス種類.ToInt,
                True,
                スケジュール.更新キー, 事業所情報, m請求計算情報.公費リスト,
                スケジュール.サービス開始日時, スケジュール.サービス終了日時,
                Ver4対応_サービスコード.get訪問看護時間帯区分(スケジュール.サービスコード名称, スケジュール.サービス開始日時), day13資格者,
                スケジュール.対象_13_二人訪問, スケジュール.対象_13_二人訪問_複１, スケジュール.対象_13_複数訪問, スケジュール.対象_13_時間延長,
                IIf("" <> スケジュール.対象_63_月１回_緊急時訪問, "2.該当", "1.非該当"), スケジュール.対象_63_区分_特別管理, スケジュール.対象_13_夜朝_深夜加算,
                is緊急訪問看護加算, is緊急訪問看護加算_精神, メインデータ.対象_63_特別管理加算区分,
                メインデータ.対象_XX_退院時共同指導加算_FK_事業所_1回目, メインデータ.対象_XX_退院時共同指導加算_サービス種類_1回目, メインデータ.対象_XX_退院時共同指導加算_摘要_指導日_1回目,
                メインデータ.対象_XX_退院時共同指導加算_FK_事業所_2回目, メインデータ.対象_XX_退院時共同指導加算_サービス種類_2回目, メインデータ.対象_XX_退院時共同指導加算_摘要_指導日_2回目,
                 サービス提供体制強化加算, Is中山間事業所, Is中山間利用者, スケジュール.対象_13_初回加算, スケジュール.対象_13_看護体制強化加算, スケジュール.対象_13_一日での２回超, スケジュール.対象_13_強制でリハビリ2超,
                 スケジュール.対象_XX_同一建物居住減算_20人以上or50人以上, スケジュール.FK_サテライト, Nothing)


            Dim is提供票_日付リスト() As Boolean = 表示用処理.make提供票_日付リスト(日付リスト)

            ' This balloon also receives the monthly unit data.
            Dim frm吹出し_63_予防訪問看護_月間 As New c吹き出し_月間_63_予防訪問看護(スケジュール2_予防訪問看護, m請求計算情報, is提供票_日付リスト, 中山間地域事業所リスト, 中山間地域利用者リスト, 表示用処理.make初回加算スケジュール実施事業所リスト(m請求計算情報.DB月間実績_リスト, サービス種類), 月間スケジュール事業所リスト, m請求計算情報_医療, 月単位情報, 月間スケジュール_リスト)

            ' Disables the initial, emergency, discharge, special-management and strengthening
            ' additions and their panels before the balloon is shown.
            With frm吹出し_63_予防訪問看護_月間.クライアントForm
                .chk初回加算.Enabled = False
                .Label22.Enabled = False
                .chk緊急時訪問加算.Enabled = False
                .chk退院時共同指導加算.Enabled = False
                .Label16.Enabled = False
                .zBase退院時共同指導加算_回数など.Enabled = False
                .chk特別管理加算.Enabled = False
                .Panel5.Enabled = False
                .chkサービス提供体制強化加算.Enabled = False
                .chk看護体制強化加算.Enabled = False
                .Panel4.Enabled = False

            End With

            Run.Showサービス種類吹き出し(frm吹出し_63_予防訪問看護_月間)

        End With

        Return True
    End Function


End Class


