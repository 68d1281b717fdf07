' Generates a batch of test recipients for small-scale multifunctional care, one for each
' combination of care level, service kind, commute time band, visit count and proration option, so
' each service-code variant gets its own recipient. The single method nests five loops over option
' lists and builds each recipient's given name from abbreviations. It skips any combination whose
' name already exists for the surname. For each new recipient it writes basic data and an
' insurance card, then a monthly plan header, then either a prorated monthly service row or a
' weekly service row, depending on the proration option. A progress dialog, when supplied, is
' sized to the combination count up front and advanced once per recipient created.
Option Strict Off
Option Explicit On

Imports FirstCareV5
Imports FCLib


Partial Public Class dlg利用者追加
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes all records through adoObj. i事業所情報List must hold at least one entry because element 0
    ''' alone supplies the office key and addition settings. io利用者連続登録時の基数 is ByRef, so the caller
    ''' receives the value after all increments. is予防 switches service 73 to 75 and narrows the care
    ''' levels to two.
    ''' </summary>
    Private Sub create73_75_小規模多機能スケジュール(ByVal adoObj As cAdo,
                                             ByVal i作成年月 As Integer,
                                             ByVal i事業所情報List() As cデータ_登録_事業所,
                                             ByRef io利用者連続登録時の基数 As Integer,
                                             ByVal i居宅介護支援事業所キャッシュ As cCashJigyosyo,
                                             ByVal is予防 As Boolean,
                                             ByVal i姓 As String, ByVal i姓_カナ As String,
                                             ByVal dlg As d請求計算_進行状況)
        ' Step added to io利用者連続登録時の基数 before each insurance card is created; starting from 0, 120
        ' new recipients leave it at 1560.
        Dim l連番基数 As Integer = 13
        Dim 要介護度List() As String = {"１", "２", "３", "４", "５"}
        ' In each option list the empty first entry means the option is off, and the loop index of
        ' the chosen entry picks the matching abbreviation, so the paired arrays must keep the
        ' same length and order.
        Dim 訪問回数List() As String = {"", "人欠", "定超"}
        Dim サービス種別List() As String = {"", "同一"}
        Dim 通い時間帯List() As String = {"", "過少"}
        ' A non-empty entry here routes a recipient to the prorated monthly row instead of the
        ' weekly row.
        Dim 訪問時間List() As String = {"", "日割"}
        Dim 介護度略称() As String = {"１", "２", "３", "４", "５"}
        Dim 訪問回数略称() As String = {"", "欠", "超"}
        Dim サービス種別略称() As String = {"", "同"}
        Dim 通い時間帯略称() As String = {"", "少"}

        Dim サービスコード As Integer = 73
        Dim 要介護要支援 As String = "要介護"
        Dim サービスコード名称 As String = "小規模多機能"

        ' Preventive plans use only levels 1 and 2; 介護度略称 keeps five entries, which still works
        ' because the level index then never exceeds 1.
        If is予防 Then
            サービスコード = 75
            要介護要支援 = "要支援"
            要介護度List = {"１", "２"}
            サービスコード名称 = "予小規模多機能"
        End If

        If Not dlg Is Nothing Then
            dlg.pbar進行状況.Value = 0
            ' One recipient per combination, using the lists as they stand here: 120, or 48
            ' for preventive plans.
            dlg.Total利用者数 = 要介護度List.Length * サービス種別List.Length * 通い時間帯List.Length * 訪問回数List.Length * 訪問時間List.Length
            ' Maximum is set before any recipient is created, so the check inside the loop can
            ' catch more recipients than combinations.
            dlg.pbar進行状況.Maximum = dlg.Total利用者数
        End If

        Dim サービス種類名称 As String = c請求_基本.Getサービス種類名称(サービスコード, en.Getサービス種類名称_オプション.番号つき, False)
        Dim l利用者数サービス開始曜日 As Integer = 0

        ' Every prorated recipient gets a proration range from day 1 to day 1, copied to both the
        ' monthly header and the monthly row.
        Dim ix日割開始日 As Integer = 1
        Dim ix日割終了日 As Integer = 1

        ' The nesting sets creation order: visit count varies fastest and care level slowest.
        Dim 要介護度 As New cFor(Of String)(要介護度List, cFor(Of String).en処理順.先頭から)
        For Each 介護度 As String In 要介護度
            Dim サービス種別 As New cFor(Of String)(サービス種別List, cFor(Of String).en処理順.先頭から)
            For Each サービス種別_時間 As String In サービス種別
                Dim 訪問時間 As New cFor(Of String)(訪問時間List, cFor(Of String).en処理順.先頭から)
                For Each 訪問_時間 As String In 訪問時間
                    Dim 通い時間帯 As New cFor(Of String)(通い時間帯List, cFor(Of String).en処理順.先頭から)
                    For Each 時間帯 As String In 通い時間帯
                        Dim 訪問回数 As New cFor(Of String)(訪問回数List, cFor(Of String).en処理順.先頭から)
                        For Each 訪問_回数 As String In 訪問回数
                            ' The kana given name is the five loop indexes, each behind a fixed
                            ' half-width prefix; indexes proration 1, visit count 0, care 2, kind
                            ' 1, band 0 give ﾋ1ｹﾞﾝ0ｶ2ﾄﾞｳ1ｶ0.
                            Dim サービスコード名称2 As String = ""
                            Dim 名 As String = ""

                            名 &= "ﾋ" & 訪問時間._pInt処理中Index
                            名 &= "ｹﾞﾝ" & 訪問回数._pInt処理中Index
                            名 &= "ｶ" & 要介護度._pInt処理中Index
                            名 &= "ﾄﾞｳ" & サービス種別._pInt処理中Index
                            名 &= "ｶ" & 通い時間帯._pInt処理中Index


                            サービスコード名称2 &= 介護度略称(要介護度._pInt処理中Index)
                            ' The given name starts with the level abbreviation, then adds
                            ' abbreviations only for options that are on, in the order proration,
                            ' kind, band, count; level ３ with 日割, 同一, 過少 and 人欠 gives ３日同少欠, and
                            ' with all options off just ３.
                            If "" <> 訪問_時間 Then
                                サービスコード名称2 &= {"", "日"}(訪問時間._pInt処理中Index)
                            End If
                            If "" <> サービス種別_時間 Then サービスコード名称2 &= サービス種別略称(サービス種別._pInt処理中Index)
                            If "" <> 時間帯 Then サービスコード名称2 &= 通い時間帯略称(通い時間帯._pInt処理中Index)
                            If "" <> 訪問_回数 Then サービスコード名称2 &= 訪問回数略称(訪問回数._pInt処理中Index)

                            Dim 利用者 As cデータ_利用者_基本 = Nothing
                            ' Surname plus generated given name must be unique: a match raises an
                            ' assertion and Continue For skips only this visit-count iteration, so
                            ' no plan rows are written and the progress bar is not advanced for
                            ' it.
                            If find利用者By氏名(i姓, サービスコード名称2) Is Nothing Then
                                利用者 = New cデータ_利用者_基本
                                With 利用者
                                    .姓 = i姓
                                    .名 = サービスコード名称2
                                    .姓_ﾌﾘｶﾞﾅ = i姓_カナ
                                    .名_ﾌﾘｶﾞﾅ = 名
                                    .性別 = "女性"
                                    .生年月日 = DateJp.CDate("昭和5年6月1日")
                                    .担当者コード_利用者 = mデータ_職員.SyokuinCode
                                    ' Service start is the first day of the creation month shifted
                                    ' by -1 month through the date helper.
                                    .サービス開始日 = fc.d日付関係.翌月または前月(fc.d日付関係.西暦YM_Int2Date月初(i作成年月), -1)
                                End With
                                ' 利用者.PK_利用者 is read right after this call, so this step must come
                                ' before the insurance card and plan records that reference it.
                                s_create利用者基本情報(adoObj, 利用者)

                                '被保険者証の情報
                                io利用者連続登録時の基数 += l連番基数
                                ' The base is bumped before the call, so the first card uses the
                                ' starting value plus 13; the level text is the 要介護 or 要支援 prefix
                                ' plus the digit, e.g. 要支援２.
                                s_create被保険者証情報(adoObj, 利用者.PK_利用者, False, 要介護要支援 & 介護度,
                                                        i居宅介護支援事業所キャッシュ, False, False, io利用者連続登録時の基数, False, False)
                                ' Holds the key of the most recently created recipient, so after
                                ' the loops it refers to the last one written.
                                mFK_利用者_新規追加後 = 利用者.PK_利用者

                                If Not dlg Is Nothing Then
                                    With dlg
                                        ' Asserts instead of incrementing once the bar is full,
                                        ' because a WinForms ProgressBar throws when Value is set
                                        ' above Maximum.
                                        If .pbar進行状況.Value + 1 > .pbar進行状況.Maximum Then
                                            _Assert(False, "利用者カウンタ オーバー？")
                                        Else
                                            .pbar進行状況.Value += 1
                                        End If
                                        .Refresh()
                                        .lblMsg.Text = サービス種類名称 & "　" & 利用者.姓 & " " & 利用者.名 & " を作成中..."
                                        .lblMsg.Refresh()
                                        _DoEvents()
                                    End With
                                End If
                            Else
                                _Assert(False, "同一利用者が存在 - " & i姓 & " " & サービスコード名称2)
                                Continue For
                            End If

                            'XXメイン
                            Dim WK_月単位情報 As c請求_月単位情報 = New c請求_月単位情報(利用者.PK_利用者, i作成年月)

                            With WK_月単位情報
                                ' The header key is the recipient key, the creation year-month and
                                ' a trailing 0 history flag, joined by underscores; the monthly
                                ' and weekly rows link to it through this key.
                                .PK_XXメイン = 利用者.PK_利用者 & "_" & i作成年月 & "_0" '履歴区分
                                .XX_状態 = "暫定"

                                .ケアプラン_担当者コード = mデータ_職員.SyokuinCode
                                .ケアプラン_担当者名 = mデータ_職員.氏名
                                .ケアプラン_専門員番号 = mデータ_職員.SenmonCode

                                ' Only prorated recipients get the proration flag and day range on
                                ' the header, stored in the 75 fields for preventive plans and the
                                ' 73 fields otherwise.
                                If "" <> 訪問_時間 Then
                                    If is予防 Then
                                        .対象_75_給付単位_日割有無 = True
                                        .対象_75_給付単位_日割1_開始日 = ix日割開始日
                                        .対象_75_給付単位_日割1_終了日 = ix日割終了日
                                    Else
                                        .対象_73_給付単位_日割有無 = True
                                        .対象_73_給付単位_日割1_開始日 = ix日割開始日
                                        .対象_73_給付単位_日割1_終了日 = ix日割終了日
                                    End If
                                End If

                                For Each WK_ADO As cAdo In New SelectAppend("T_予定管理_月単位情報", adoObj)
                                    WK_ADO.Append()
                                    .SaveData_Ado(adoObj, en.プランまたは実績.作成中の予定)
                                Next
                            End With

                            ' Prorated recipients get a monthly row; all others get a weekly row.
                            If "" <> 訪問_時間 Then
                                '月間
                                With New c月間DB_データ
                                    .更新キー = System.Guid.NewGuid().ToString()
                                    .FK_XXメイン = WK_月単位情報.PK_XXメイン
                                    .FK_利用者 = 利用者.PK_利用者
                                    ' Addition settings come from the first office only, and the
                                    ' nursing staff addition is copied only on the non-preventive
                                    ' path.
                                    .FK_サービス事業所 = i事業所情報List(0).PK_サービス事業者

                                    '非表示項目 加算  をコピーする
                                    If is予防 Then
                                        .対象_XX_サービス提供体制強化加算 = i事業所情報List(0).詳細_介護予防小規模多機能_サービス提供体制強化加算
                                        .対象_XX_介護職員処遇改善加算 = i事業所情報List(0).詳細_介護予防小規模多機能_介護職員処遇改善加算
                                    Else
                                        .対象_7X_小規模多機能_看護職員配置加算 = i事業所情報List(0).詳細_小規模多機能_看護職員配置加算
                                        .対象_XX_サービス提供体制強化加算 = i事業所情報List(0).詳細_小規模多機能_サービス提供体制強化加算
                                        .対象_XX_介護職員処遇改善加算 = i事業所情報List(0).詳細_小規模多機能_介護職員処遇改善加算
                                    End If

                                    .対象_サービス種類 = サービス種類名称
                                    .対象_XX_日割開始日 = ix日割開始日
                                    .対象_XX_日割終了日 = ix日割終了日
                                    .対象_7X_小規模多機能_サービス種別 = en.enumToString(en.小規模多機能サービス種別.訪問, True)

                                    '↓日時のダミー
                                    .サービス開始日時 = DateJp.CDate(fc.d日付関係.西暦YMD(fc.d日付関係.西暦YM_Int2Date月初(i作成年月)) & " 9:00")
                                    ' The row spans 9:00 to 11:00 on the first day of the creation
                                    ' month.
                                    .サービス終了日時 = DateAdd(DateInterval.Hour, 2, .サービス開始日時)

                                    ' The name is assembled to match the service-code master;
                                    ' non-preventive level ２ with 定超, 同一 and 過少 gives
                                    ' 小規模多機能２・超・同・少・日割, and preventive level １ with 人欠 and 同一
                                    ' gives 予小多機能１・欠・同・日割.
                                    .対象_サービスコード名称 = "小規模多機能" & 介護度
                                    If is予防 Then
                                        .対象_サービスコード名称 = "予" & .対象_サービスコード名称
                                    End If
                                    If "" <> 訪問_回数 Then
                                        .対象_サービスコード名称 &= "・" & Replace(Replace(訪問_回数, "人欠", "欠"), "定超", "超")
                                        If is予防 Then
                                            ' The shortened 小多機能 form is used for preventive names
                                            ' only when a visit-count suffix is present.
                                            .対象_サービスコード名称 = Replace(.対象_サービスコード名称, "小規模多機能", "小多機能")
                                        End If
                                    End If

                                    If "" <> サービス種別_時間 Then
                                        ' Kind is written as 同 when the plan is preventive or a
                                        ' visit-count suffix comes before it, and as 同一 otherwise.
                                        If is予防 OrElse "" <> 訪問_回数 Then
                                            .対象_サービスコード名称 &= "・同"
                                        Else
                                            .対象_サービスコード名称 &= "・" & サービス種別_時間
                                        End If
                                    End If

                                    If "" <> 時間帯 Then
                                        .対象_サービスコード名称 &= "・少"
                                    End If
                                    ' 日割 is always appended because only prorated recipients reach
                                    ' this branch.
                                    .対象_サービスコード名称 &= "・日割"

                                    ' The code is looked up from the assembled name for the
                                    ' creation month and the numeric service type; a miss only
                                    ' asserts, and the row is still saved with an empty code.
                                    .対象_サービスコード = Ver4対応_サービスコード.Getサービス名称からサービスコード(fc.d日付関係.西暦YM_Int2Date月初(i作成年月), fc.ToInt(.対象_サービス種類, False), .対象_サービスコード名称)
                                    If "" = .対象_サービスコード Then
                                        _Assert(False, .対象_サービス種類 & "　サービスコード取得不可 - " & .対象_サービスコード名称)
                                    End If

                                    '月
                                    For Each WK_ADO As cAdo In New SelectAppend("T_予定管理_居宅月間", adoObj)
                                        WK_ADO.Append()
                                        .SaveData_Ado(WK_ADO, en.プランまたは実績.作成中の予定)
                                        WK_ADO.Update()
                                    Next
                                End With
                            Else
                                With New c週間DB_データ
                                    ._対象年月 = i作成年月
                                    .更新キー = System.Guid.NewGuid().ToString()

                                    ' One counter serves every weekly row in this call, so the
                                    ' third weekly row gets its header key plus _0003; prorated
                                    ' recipients do not advance it.
                                    l利用者数サービス開始曜日 += 1
                                    .FK_利用者 = 利用者.PK_利用者
                                    .FK_プラン_メイン = WK_月単位情報.PK_XXメイン
                                    .PK_プラン_居宅週間 = .FK_プラン_メイン & "_" & Format(l利用者数サービス開始曜日, "0000")
                                    .FK_サービス事業所 = i事業所情報List(0).PK_サービス事業者

                                    '非表示項目 加算  をコピーする
                                    If is予防 Then
                                        .対象_XX_サービス提供体制強化加算 = i事業所情報List(0).詳細_介護予防小規模多機能_サービス提供体制強化加算
                                        .対象_XX_介護職員処遇改善加算 = i事業所情報List(0).詳細_介護予防小規模多機能_介護職員処遇改善加算
                                    Else
                                        .対象_7X_小規模多機能_看護職員配置加算 = i事業所情報List(0).詳細_小規模多機能_看護職員配置加算
                                        .対象_XX_サービス提供体制強化加算 = i事業所情報List(0).詳細_小規模多機能_サービス提供体制強化加算
                                        .対象_XX_介護職員処遇改善加算 = i事業所情報List(0).詳細_小規模多機能_介護職員処遇改善加算
                                    End If

                                    .対象_サービス種類 = サービス種類名称
                                    Dim サービス As String = サービスコード名称 & 介護度
                                    Dim 付記 As String = ""

                                    ' The weekday encodes the visit-count option: Monday when it
                                    ' is off, Tuesday for 人欠 (matched on 欠) and Wednesday for 定超.
                                    .対象_曜日 = "月曜日"
                                    .サービス開始日時 = DateJp.CDate("2099-01-01 9:00")

                                    If "" <> 訪問_回数 Then
                                        ' Only preventive plans shorten 人欠 and 定超 to 欠 and 超; the
                                        ' weekly name also keeps 同一 and 過少 in full, unlike the
                                        ' monthly row.
                                        If is予防 Then
                                            付記 &= "・" & Replace(Replace(訪問_回数, "人欠", "欠"), "定超", "超")
                                        Else
                                            付記 &= "・" & 訪問_回数
                                        End If

                                        If 0 < InStr(訪問_回数, "欠") Then
                                            .対象_曜日 = "火曜日"
                                        Else
                                            '超
                                            .対象_曜日 = "水曜日"
                                        End If
                                    End If

                                    If "" <> サービス種別_時間 Then
                                        付記 &= "・" & サービス種別_時間
                                    End If
                                    If "" <> 時間帯 Then
                                        付記 &= "・" & 時間帯
                                    End If

                                    .サービス終了日時 = DateAdd(DateInterval.Minute, 120, .サービス開始日時)

                                    ' Non-preventive level ３ with 人欠, 同一 and 過少 gives
                                    ' 小規模多機能３・人欠・同一・過少; preventive level １ with 定超 gives
                                    ' 予小規模多機能１・超.
                                    .対象_サービスコード名称 = サービス & 付記

                                    ' Same lookup as the monthly row: an empty result asserts, but
                                    ' the weekly row is still written.
                                    .対象_サービスコード = Ver4対応_サービスコード.Getサービス名称からサービスコード(fc.d日付関係.西暦YM_Int2Date月初(i作成年月), fc.ToInt(.対象_サービス種類, False), .対象_サービスコード名称)
                                    If "" = .対象_サービスコード Then
                                        _Assert(False, .対象_サービス種類 & "　サービスコード取得不可 - " & .対象_サービスコード名称)
                                    End If
                                    .対象_7X_小規模多機能_サービス種別 = en.enumToString(en.小規模多機能サービス種別.訪問, True)

                                    For Each WK_ADO As cAdo In New SelectAppend("T_予定管理_居宅週間", adoObj)
                                        WK_ADO.Append()
                                        .SaveData_Ado(WK_ADO)
                                        WK_ADO.Update()
                                    Next
                                End With
                            End If
                        Next
                    Next
                Next
            Next
        Next
    End Sub

End Class

