' Shows the monthly balloon for a visit-nursing schedule under service type 03, after the base
' class execute has succeeded. The override first works out which office holds the once-a-month
' emergency, special-management and terminal flags. When there is no pre-edit data, it fills some
' fields from the month's actual records. The display helper then prepares a medical-insurance
' record, and everything is packed into a c月間スケジュール13_訪問看護. The factory below turns that into the
' H30 medical nursing balloon with its monthly-addition controls disabled, and the balloon is
' shown.
Imports FirstCareV5.FcExtensions
Imports FirstCareV5
Public Class cサービス種類03_月間吹き出し表示
    Inherits c吹き出し表示_基本

    Public Overrides Function execute(ByVal 表示用スケジュール As c表示用スケジュール_共通, ByVal m請求計算情報 As c請求_利用者情報, ByVal m請求計算情報_医療 As c医療_請求_利用者情報,
                                      ByVal サービス種類 As String, ByVal 利用者キー As String, ByVal メイン更新キー As String, ByVal 対象年月SelectedIndex As Integer) As Boolean


        ' A False from the base step ends the display at once and is passed back to the caller.
        ' The inherited fields used below, such as 月間データ, メインデータ and 事業所情報, are only read after
        ' this call returns True.
        If MyBase.execute(表示用スケジュール, m請求計算情報, m請求計算情報_医療, サービス種類, 利用者キー, メイン更新キー, 対象年月SelectedIndex) = False Then
            Return False
        End If

        Dim スケジュール = 月間データ
        Dim day13資格者 As String = スケジュール.対象_13_資格者区分
        ' Without a pre-edit copy of the month's data, the qualification class comes from the
        ' cached initial settings instead of the schedule.
        If 月間データ_編集前 Is Nothing Then
            day13資格者 = mCashManager.m初期値情報.val対象_13_資格者区分
        End If
        Dim is緊急訪問看護加算 As String = ""
        Dim is緊急訪問看護加算_精神 As String = ""

        Dim is退院支援 As String = ""
        Dim termcare As String = ""

        ' The four flags from メインデータ are each compared below with the literal 該当 and with this
        ' schedule's office key. An empty flag is skipped.
        With メインデータ
            is緊急訪問看護加算 = .対象_13_緊急時訪問
            is緊急訪問看護加算_精神 = .対象_13_特別管理
            is退院支援 = .対象_13_退院時共同
            termcare = .対象_13_ターミナル

            '　緊急訪問看護加算
            If "" <> is緊急訪問看護加算 Then

                ' Applies when the flag is 該当 or already names this schedule's office. The office
                ' key is written into the schedule's once-a-month emergency field and also
                ' replaces the local flag. Example: flag 該当 with office key K leaves both values
                ' as K. A flag naming another office is left as it is, and the schedule field is
                ' not touched.
                If "該当" = is緊急訪問看護加算 OrElse スケジュール.FK_サービス事業所 = is緊急訪問看護加算 Then

                    スケジュール.対象_13_月１回_緊急時訪問 = スケジュール.FK_サービス事業所
                    is緊急訪問看護加算 = スケジュール.FK_サービス事業所
                End If
            End If

            ' Same resolution for the special-management flag, written into 対象_13_月１回_特別管理.
            If "" <> is緊急訪問看護加算_精神 Then
                If "該当" = is緊急訪問看護加算_精神 OrElse スケジュール.FK_サービス事業所 = is緊急訪問看護加算_精神 Then


                    スケジュール.対象_13_月１回_特別管理 = スケジュール.FK_サービス事業所
                    is緊急訪問看護加算_精神 = スケジュール.FK_サービス事業所
                End If
            End If

            ' The terminal flag is only resolved into the local termcare value; no schedule field
            ' is set for it.
            If "" <> termcare Then
                If "該当" = termcare OrElse スケジュール.FK_サービス事業所 = termcare Then
                    termcare = スケジュール.FK_サービス事業所
                End If
            End If

            ' Without pre-edit data, the nursing-system strengthening addition first takes the
            ' office setting for the billing month. The loop below may then replace it.
            If 月間データ_編集前 Is Nothing Then

                With スケジュール
                    Dim day_DB月間実績_リスト As List(Of c月間DB_データ) = m請求計算情報.DB月間実績_リスト

                    スケジュール.対象_13_看護体制強化加算 = 事業所情報.f_Get事象優先_事業所体制_訪問看護_看護体制強化加算(int種類, FCLib.fc.d日付関係.西暦YM_Int(m請求計算情報.請求年月_月初))

                    ' Scans the month's actual records in list order, counting only type 13 or 63
                    ' records of the same office. The first match supplies czh, the care-liaison
                    ' attendance day and the strengthening addition, then the loop stops. With no
                    ' match, the office-setting value stays.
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

            ' Medical mode sets is介護_スケジュール作成可能 to False and care mode sets it to True. Any other
            ' mode keeps the inherited value.
            If 表示用スケジュール._p吹き出し_訪問看護_サービス別 = c表示用スケジュール_共通.en吹き出し_訪問看護_サービス別.医療保険用 Then
                is介護_スケジュール作成可能 = False

            ElseIf 表示用スケジュール._p吹き出し_訪問看護_サービス別 = c表示用スケジュール_共通.en吹き出し_訪問看護_サービス別.介護保険用 Then
                is介護_スケジュール作成可能 = True
            End If


            ' Starts as Nothing and is handed to the display helper together with the schedule
            ' data, the creation flags and both office records.
            Dim 訪問看護情報2_医療 As c医療_月間DB_データ = Nothing '　新規フォームを抽出して加工する用

            表示用処理.Show吹き出し_月間スケジュールExtractedFor医療(訪問看護情報2_医療, 表示用スケジュール,
                                            月間データ, 月間データ_編集前, is介護_スケジュール作成可能, is医療_訪問看護スケジュール作成可能, 事業所情報, 医療_事業所情報, Nothing, 月間データリスト_実績
                                            )

            ' In medical mode, a record that is still Nothing after the helper is replaced by an
            ' empty one, so the nursing schedule below receives an object.
            If 表示用スケジュール._p吹き出し_訪問看護_サービス別 = c表示用スケジュール_共通.en吹き出し_訪問看護_サービス別.医療保険用 Then

                If 訪問看護情報2_医療 Is Nothing = True Then
                    訪問看護情報2_医療 = New c医療_月間DB_データ
                End If
            End If

            ' When the schedule has no start date-time and the mode is medical, the inherited
            ' 事業所情報 field is overwritten with the medical office data. The constructor below then
            ' receives that data.
            If FCLib.mAdo.isNullDate(表示用スケジュール.サービス開始日時) Then
                If 表示用スケジュール._p吹き出し_訪問看護_サービス別 = c表示用スケジュール_共通.en吹き出し_訪問看護_サービス別.医療保険用 Then
                    事業所情報 = 医療_事業所情報
                End If
            End If

            ' Combines the schedule fields with the values resolved above. The emergency argument
            ' becomes 2.該当 when the once-a-month emergency field holds any office, and 1.非該当 when
            ' it is empty. The prepared medical record is passed last.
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
                スケジュール.対象_XX_同一建物居住減算_20人以上or50人以上, スケジュール.対象_13_介護連携強化加算_出席日, スケジュール.FK_サテライト, 訪問看護情報2_医療)

            ' Converts the inherited date list into the per-day Boolean array the balloon expects.
            Dim is提供票_日付リスト() As Boolean = 表示用処理.make提供票_日付リスト(日付リスト)

            ' Also passes the offices that carried out an initial-addition visit, derived from the
            ' month's actual records for this service type. No weekly list is given.
            Dim frm吹出し_週間_03 = cサービス種類03_月間吹き出し表示_Factory.createInstance月間(スケジュール2_訪問看護, m請求計算情報, is提供票_日付リスト, 中山間地域事業所リスト, 中山間地域利用者リスト, 表示用処理.make初回加算スケジュール実施事業所リスト(m請求計算情報.DB月間実績_リスト, サービス種類), 月間スケジュール事業所リスト, m請求計算情報_医療, 月間スケジュール_リスト, Nothing)

            Run.Showサービス種類吹き出し(frm吹出し_週間_03)

        End With

        Return True
    End Function


End Class


Public Class cサービス種類03_月間吹き出し表示_Factory


    ''' <summary>
    ''' Builds the H30 medical visit-nursing balloon from the given data; the optional lists are
    ''' forwarded as received, Nothing by default. Before returning, it sets the title and disables
    ''' the controls for medical care fees, information provision, the emergency and discharge
    ''' additions, the special management-fee option and its panel, so these cannot be changed in
    ''' this balloon.
    ''' </summary>
    Public Shared Function createInstance月間(
                                     ByRef iスケジュールデータ As FirstCareV5.c月間スケジュール13_訪問看護,
                                     ByRef riyosyaInf As c請求_利用者情報,
                                     ByRef i提供票_日付リスト() As Boolean,
                                     ByVal i中山間地域事業所リスト As System.Collections.Generic.List(Of String),
                                     ByVal i中山間地域利用者リスト As System.Collections.Generic.List(Of String),
                                     ByVal i初回加算事業所リスト As System.Collections.Generic.List(Of String),
                                     ByVal iスケジュール内全事業所リスト As List(Of String),
                                     Optional ByVal i医療_請求_利用者情報 As c医療_請求_利用者情報 = Nothing,
                                     Optional ByVal i月間スケジュール_リスト As List(Of c月間DB_データ) = Nothing,
                                     Optional ByVal i週間スケジュール_リスト As List(Of c週間DB_データ) = Nothing
                                     ) As c吹き出し_画面_共通

        Dim frm吹出し_月間_03_介護保険_訪問看護 = New c吹き出し_月間_03_医療訪問看護_H30(
                iスケジュールデータ, riyosyaInf, i提供票_日付リスト, i中山間地域事業所リスト,
                i中山間地域利用者リスト, i初回加算事業所リスト, iスケジュール内全事業所リスト,
                i医療_請求_利用者情報, i月間スケジュール_リスト, i週間スケジュール_リスト)

        With frm吹出し_月間_03_介護保険_訪問看護.クライアントForm
            .lblサービス種類タイトル.Text = "訪問看護サービス（医療）"
            .radio医療_ターミナルケア療養費.Enabled = False
            .radio医療_情報提供療養費.Enabled = False
            .radio緊急訪問看護加算.Enabled = False
            .radio緊急訪問看護加算_精神科.Enabled = False
            .radio退院支援指導加算.Enabled = False
            .radio管理療養費_特例.Enabled = False
            .btn医療_死亡の状況.Enabled = False
            .btn医療_情報提供.Enabled = False
            .btn詳細_緊急訪問加算.Enabled = False
            .btn詳細_緊急訪問加算_精神科.Enabled = False
            .Pnl管理療養費.Enabled = False

        End With
        Return frm吹出し_月間_03_介護保険_訪問看護

    End Function

End Class
