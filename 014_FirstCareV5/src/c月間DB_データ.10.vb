' Fills fields of a monthly schedule record from other data. Setヘルパーアサイン情報 either copies the
' helper-assignment fields (担当者 IDs and HA_ values) from another record or clears them when given
' Nothing. Set付帯サービス情報 picks a billing-setting string from mCashManager.m初期値情報 by service-type
' code and by whether the target month is before 201910. It splits that string into entries, looks
' up each one as a non-insurance service, filters them by service type, and stores the survivors
' in 課金情報_リスト. The two methods share no state beyond the record's own fields and can be called in
' either order.
Imports FCLib

Partial Public Class c月間DB_データ
    Implements System.IComparable
    Implements I介護スケジュール_初回加算


    ''' <summary>
    ''' Passing Nothing resets the assignment to an unassigned state, while a record copies its
    ''' assignment over this one, so the same call serves both clearing and transferring.
    ''' </summary>
    Public Sub Setヘルパーアサイン情報(ByVal i設定用_月間スケジュール As c月間DB_データ)
        With Me
            If i設定用_月間スケジュール Is Nothing Then
                '変更後担当者はそのままにしておく
                If .アサインPro実績_確認済フラグ <> "1" Then
                    .担当者_ID1 = ""
                    .担当者_ID2 = ""
                    .担当者_ID3 = ""
                    .担当者_ID4 = ""
                End If
                ' The HA_ values are cleared whatever the confirmed flag says.
                .HA_合成単位数 = 0
                .HA_実績フラグ = ""
                .HA_割当メッセージ = ""
                .HA_割当済みフラグ = ""
                .HA_個別展開済みフラグ = ""
                .HA_サービス提供記録簿有り = ""
                .HA_コメント = ""
                .HA_実績管理でデータ更新済 = ""
                .HA_追加サービスフラグ = ""
                ' HA_初期ヘルパー１id and ２id are not reset here, so the initial helpers survive a clear
                ' even though the copy branch overwrites them.
                .HA_変更直前ヘルパー１id = ""
                .HA_変更直前ヘルパー２id = ""
                .HA_交通費 = 0
                .HA_ヘルパー２id_交通費 = 0
            Else
                ' The copy ignores this record's アサインPro実績_確認済フラグ, so confirmed 担当者 IDs are
                ' replaced as well.
                .担当者_ID1 = i設定用_月間スケジュール.担当者_ID1
                .担当者_ID2 = i設定用_月間スケジュール.担当者_ID2
                .担当者_ID3 = i設定用_月間スケジュール.担当者_ID3
                .担当者_ID4 = i設定用_月間スケジュール.担当者_ID4
                .HA_合成単位数 = i設定用_月間スケジュール.HA_合成単位数
                .HA_実績フラグ = i設定用_月間スケジュール.HA_実績フラグ
                .HA_割当メッセージ = i設定用_月間スケジュール.HA_割当メッセージ
                .HA_割当済みフラグ = i設定用_月間スケジュール.HA_割当済みフラグ
                .HA_個別展開済みフラグ = i設定用_月間スケジュール.HA_個別展開済みフラグ
                .HA_サービス提供記録簿有り = i設定用_月間スケジュール.HA_サービス提供記録簿有り
                .HA_コメント = i設定用_月間スケジュール.HA_コメント
                .HA_実績管理でデータ更新済 = i設定用_月間スケジュール.HA_実績管理でデータ更新済
                .HA_追加サービスフラグ = i設定用_月間スケジュール.HA_追加サービスフラグ
                .HA_初期ヘルパー１id = i設定用_月間スケジュール.HA_初期ヘルパー１id
                .HA_初期ヘルパー２id = i設定用_月間スケジュール.HA_初期ヘルパー２id
                .HA_変更直前ヘルパー１id = i設定用_月間スケジュール.HA_変更直前ヘルパー１id
                .HA_変更直前ヘルパー２id = i設定用_月間スケジュール.HA_変更直前ヘルパー２id
                .HA_交通費 = i設定用_月間スケジュール.HA_交通費
                .HA_ヘルパー２id_交通費 = i設定用_月間スケジュール.HA_ヘルパー２id_交通費
            End If
        End With
    End Sub
    ''' <summary>
    ''' i対象年月 is compared as a yyyymm integer, and the result replaces 課金情報_リスト, an empty string
    ''' when nothing qualifies.
    ''' </summary>
    Public Sub Set付帯サービス情報(i対象年月 As Integer)
        Dim 情報() As String
        Dim サービス種類_登録 As Integer
        ' The flag chooses both the billing-setting set (plain or _201910 fields) and the lookup
        ' function used later. For example, 201909 gives True and 201910 gives False.
        Dim 旧法 As Boolean
        旧法 = (i対象年月 < 201910)

        ' The numeric code drives the Select Case, while the "A1"–"A8" codes are matched on their
        ' first two characters by the If lines.
        With Me
            サービス種類_登録 = fc.ToInt(.対象_サービス種類, False)
            '課金情報_リストを構成
            Dim 課金情報 As String
            ' The built list holds one "分類<Tab>課金コード<CR>" line per accepted entry.
            Dim 課金情報_リスト As String
            課金情報 = ""
            ' The old-law and new-law branches have the same case structure and differ only in
            ' which m初期値情報 field each case reads.
            If 旧法 Then
                ' The prefix checks run before the Select Case, so if the numeric code also hits a
                ' Case, that later assignment wins. A code matching nothing leaves 課金情報 as "".
                If "A1" = Mid(.対象_サービス種類, 1, 2) Then 課金情報 = mCashManager.m初期値情報.介護_A1_課金情報
                If "A2" = Mid(.対象_サービス種類, 1, 2) Then 課金情報 = mCashManager.m初期値情報.介護_A2_課金情報
                If "A3" = Mid(.対象_サービス種類, 1, 2) Then 課金情報 = mCashManager.m初期値情報.介護_A3_課金情報
                If "A4" = Mid(.対象_サービス種類, 1, 2) Then 課金情報 = mCashManager.m初期値情報.介護_A4_課金情報
                If "A5" = Mid(.対象_サービス種類, 1, 2) Then 課金情報 = mCashManager.m初期値情報.通所_A5_課金情報
                If "A6" = Mid(.対象_サービス種類, 1, 2) Then 課金情報 = mCashManager.m初期値情報.通所_A6_課金情報
                If "A7" = Mid(.対象_サービス種類, 1, 2) Then 課金情報 = mCashManager.m初期値情報.通所_A7_課金情報
                If "A8" = Mid(.対象_サービス種類, 1, 2) Then 課金情報 = mCashManager.m初期値情報.通所_A8_課金情報
                ' There is no Case Else, so an unlisted code keeps whatever the prefix checks set,
                ' or "".
                Select Case サービス種類_登録
                    Case 11
                        'サービス種類_登録
                        課金情報 = mCashManager.m初期値情報.介護_11_課金情報
                    Case 12
                        'サービス種類_登録
                        課金情報 = mCashManager.m初期値情報.入浴_12_課金情報
                    ' When Is地域密着型_7X_減算独立行 is true, the value is left as it was, which is ""
                    ' unless a prefix check matched.
                    Case 13
                        'サービス種類_登録
                        If Is地域密着型_7X_減算独立行 Then
                            '何も入れない
                        Else
                            課金情報 = mCashManager.m初期値情報.看護_13_課金情報
                        End If
                    ' A schedule that can be billed on its own gets no attached charges, because
                    ' the empty string later yields no entries that pass the lookup.
                    Case 14
                        'サービス種類_登録
                        If Is単独算定可能スケジュール Then
                            課金情報 = String.Empty
                        Else
                            課金情報 = mCashManager.m初期値情報.訪問_14_課金情報
                        End If
                    Case 15
                        'サービス種類_登録
                        課金情報 = mCashManager.m初期値情報.通所_課金情報
                    ' This case uses the same standalone rule as code 14.
                    Case 16
                        If Is単独算定可能スケジュール Then
                            課金情報 = String.Empty
                        Else
                            課金情報 = mCashManager.m初期値情報.通所_16_課金情報
                        End If
                    Case 17
                        'サービス種類_登録
                        課金情報 = mCashManager.m初期値情報.用具_17_課金情報
                    Case 71
                        'サービス種類_登録
                        課金情報 = mCashManager.m初期値情報.地域_71_課金情報
                    Case 72
                        'サービス種類_登録
                        課金情報 = mCashManager.m初期値情報.通所_72_課金情報
                    Case 31
                        'サービス種類_登録
                        課金情報 = mCashManager.m初期値情報.療養_31_課金情報
                    ' The sub-kind selects the setting: 3 selects the main setting, 2 the visit
                    ' setting, 1 the day-visit setting and 6 the nursing setting. Any other
                    ' sub-kind leaves the value unchanged.
                    Case 73, 77
                        'サービス種類_登録
                        If 3 = fc.ToInt(Me.対象_7X_小規模多機能_サービス種別, False) Then
                            課金情報 = mCashManager.m初期値情報.地域_73_課金情報
                        ElseIf 2 = fc.ToInt(Me.対象_7X_小規模多機能_サービス種別, False) Then
                            課金情報 = mCashManager.m初期値情報.地域_73_課金情報_訪問
                        ElseIf 1 = fc.ToInt(Me.対象_7X_小規模多機能_サービス種別, False) Then
                            課金情報 = mCashManager.m初期値情報.地域_73_課金情報_通い
                        ElseIf 6 = fc.ToInt(Me.対象_7X_小規模多機能_サービス種別, False) Then
                            課金情報 = mCashManager.m初期値情報.地域_77_課金情報_看護
                        End If
                    Case 61
                        'サービス種類_登録
                        課金情報 = mCashManager.m初期値情報.介護_61_課金情報
                    Case 62
                        'サービス種類_登録
                        課金情報 = mCashManager.m初期値情報.入浴_62_課金情報
                    Case 63
                        'サービス種類_登録
                        課金情報 = mCashManager.m初期値情報.看護_63_課金情報
                    Case 64
                        'サービス種類_登録
                        課金情報 = mCashManager.m初期値情報.訪問_64_課金情報
                    Case 65
                        'サービス種類_登録
                        課金情報 = mCashManager.m初期値情報.通所_65_課金情報
                    Case 66
                        'サービス種類_登録
                        課金情報 = mCashManager.m初期値情報.通所_66_課金情報
                    Case 67
                        'サービス種類_登録
                        課金情報 = mCashManager.m初期値情報.用具_67_課金情報
                    Case 74
                        'サービス種類_登録
                        課金情報 = mCashManager.m初期値情報.通所_74_課金情報
                    Case 34
                        'サービス種類_登録
                        課金情報 = mCashManager.m初期値情報.療養_34_課金情報
                    ' Unlike 73/77, this case has no branch for sub-kind 6.
                    Case 75
                        'サービス種類_登録
                        If 3 = fc.ToInt(Me.対象_7X_小規模多機能_サービス種別, False) Then
                            課金情報 = mCashManager.m初期値情報.地域_75_課金情報
                        ElseIf 2 = fc.ToInt(Me.対象_7X_小規模多機能_サービス種別, False) Then
                            課金情報 = mCashManager.m初期値情報.地域_75_課金情報_訪問
                        ElseIf 1 = fc.ToInt(Me.対象_7X_小規模多機能_サービス種別, False) Then
                            課金情報 = mCashManager.m初期値情報.地域_75_課金情報_通い
                        End If
                    ' This case has the same exclusion as code 13 for independent reduction rows.
                    Case 76
                        'サービス種類_登録
                        If Is地域密着型_7X_減算独立行 Then
                            '何も入れない
                        Else
                            課金情報 = mCashManager.m初期値情報.地域_76_課金情報
                        End If
                    ' Codes 68 and 79 share the short-term setting of 73, and code 69 uses that of
                    ' 75.
                    Case 68, 79
                        'サービス種類_登録
                        課金情報 = mCashManager.m初期値情報.地域_73_課金情報_短期利用
                    Case 69
                        'サービス種類_登録
                        課金情報 = mCashManager.m初期値情報.地域_75_課金情報_短期利用
                    Case 78
                        'サービス種類_登録
                        課金情報 = mCashManager.m初期値情報.通所_78_課金情報
                End Select
            Else
                ' These are the same prefix checks, reading the _201910 settings.
                If "A1" = Mid(.対象_サービス種類, 1, 2) Then 課金情報 = mCashManager.m初期値情報.介護_A1_課金情報_201910
                If "A2" = Mid(.対象_サービス種類, 1, 2) Then 課金情報 = mCashManager.m初期値情報.介護_A2_課金情報_201910
                If "A3" = Mid(.対象_サービス種類, 1, 2) Then 課金情報 = mCashManager.m初期値情報.介護_A3_課金情報_201910
                If "A4" = Mid(.対象_サービス種類, 1, 2) Then 課金情報 = mCashManager.m初期値情報.介護_A4_課金情報_201910
                If "A5" = Mid(.対象_サービス種類, 1, 2) Then 課金情報 = mCashManager.m初期値情報.通所_A5_課金情報_201910
                If "A6" = Mid(.対象_サービス種類, 1, 2) Then 課金情報 = mCashManager.m初期値情報.通所_A6_課金情報_201910
                If "A7" = Mid(.対象_サービス種類, 1, 2) Then 課金情報 = mCashManager.m初期値情報.通所_A7_課金情報_201910
                If "A8" = Mid(.対象_サービス種類, 1, 2) Then 課金情報 = mCashManager.m初期値情報.通所_A8_課金情報_201910
                ' The mapping mirrors the old-law table case for case, including the 13, 14, 16
                ' and 76 exclusions and the 73/77 and 75 sub-kind branches.
                Select Case サービス種類_登録
                    Case 11
                        'サービス種類_登録
                        課金情報 = mCashManager.m初期値情報.介護_11_課金情報_201910
                    Case 12
                        'サービス種類_登録
                        課金情報 = mCashManager.m初期値情報.入浴_12_課金情報_201910
                    Case 13
                        'サービス種類_登録
                        If Is地域密着型_7X_減算独立行 Then
                            '何も入れない
                        Else
                            課金情報 = mCashManager.m初期値情報.看護_13_課金情報_201910
                        End If
                    ' A standalone schedule gets an empty string here, as in the old-law branch.
                    Case 14
                        'サービス種類_登録
                        If Is単独算定可能スケジュール Then
                            課金情報 = String.Empty
                        Else
                            課金情報 = mCashManager.m初期値情報.訪問_14_課金情報_201910
                        End If
                    Case 15
                        'サービス種類_登録
                        課金情報 = mCashManager.m初期値情報.通所_課金情報_201910
                    Case 16
                        If Is単独算定可能スケジュール Then
                            課金情報 = String.Empty
                        Else
                            課金情報 = mCashManager.m初期値情報.通所_16_課金情報_201910
                        End If
                    Case 17
                        'サービス種類_登録
                        課金情報 = mCashManager.m初期値情報.用具_17_課金情報_201910
                    Case 71
                        'サービス種類_登録
                        課金情報 = mCashManager.m初期値情報.地域_71_課金情報_201910
                    Case 72
                        'サービス種類_登録
                        課金情報 = mCashManager.m初期値情報.通所_72_課金情報_201910
                    Case 31
                        'サービス種類_登録
                        課金情報 = mCashManager.m初期値情報.療養_31_課金情報_201910
                    ' Sub-kinds 3, 2, 1 and 6 map as before, now to the _201910 settings.
                    Case 73, 77
                        'サービス種類_登録
                        If 3 = fc.ToInt(Me.対象_7X_小規模多機能_サービス種別, False) Then
                            課金情報 = mCashManager.m初期値情報.地域_73_課金情報_201910
                        ElseIf 2 = fc.ToInt(Me.対象_7X_小規模多機能_サービス種別, False) Then
                            課金情報 = mCashManager.m初期値情報.地域_73_課金情報_訪問_201910
                        ElseIf 1 = fc.ToInt(Me.対象_7X_小規模多機能_サービス種別, False) Then
                            課金情報 = mCashManager.m初期値情報.地域_73_課金情報_通い_201910
                        ElseIf 6 = fc.ToInt(Me.対象_7X_小規模多機能_サービス種別, False) Then
                            課金情報 = mCashManager.m初期値情報.地域_77_課金情報_看護_201910
                        End If
                    Case 61
                        'サービス種類_登録
                        課金情報 = mCashManager.m初期値情報.介護_61_課金情報_201910
                    Case 62
                        'サービス種類_登録
                        課金情報 = mCashManager.m初期値情報.入浴_62_課金情報_201910
                    Case 63
                        'サービス種類_登録
                        課金情報 = mCashManager.m初期値情報.看護_63_課金情報_201910
                    Case 64
                        'サービス種類_登録
                        課金情報 = mCashManager.m初期値情報.訪問_64_課金情報_201910
                    Case 65
                        'サービス種類_登録
                        課金情報 = mCashManager.m初期値情報.通所_65_課金情報_201910
                    Case 66
                        'サービス種類_登録
                        課金情報 = mCashManager.m初期値情報.通所_66_課金情報_201910
                    Case 67
                        'サービス種類_登録
                        課金情報 = mCashManager.m初期値情報.用具_67_課金情報_201910
                    Case 74
                        'サービス種類_登録
                        課金情報 = mCashManager.m初期値情報.通所_74_課金情報_201910
                    Case 34
                        'サービス種類_登録
                        課金情報 = mCashManager.m初期値情報.療養_34_課金情報_201910
                    ' As in the old-law branch, sub-kind 6 is not handled for code 75.
                    Case 75
                        'サービス種類_登録
                        If 3 = fc.ToInt(Me.対象_7X_小規模多機能_サービス種別, False) Then
                            課金情報 = mCashManager.m初期値情報.地域_75_課金情報_201910
                        ElseIf 2 = fc.ToInt(Me.対象_7X_小規模多機能_サービス種別, False) Then
                            課金情報 = mCashManager.m初期値情報.地域_75_課金情報_訪問_201910
                        ElseIf 1 = fc.ToInt(Me.対象_7X_小規模多機能_サービス種別, False) Then
                            課金情報 = mCashManager.m初期値情報.地域_75_課金情報_通い_201910
                        End If
                    Case 76
                        'サービス種類_登録
                        If Is地域密着型_7X_減算独立行 Then
                            '何も入れない
                        Else
                            課金情報 = mCashManager.m初期値情報.地域_76_課金情報_201910
                        End If
                    ' The short-term mapping is the same as in the old-law branch.
                    Case 68, 79
                        'サービス種類_登録
                        課金情報 = mCashManager.m初期値情報.地域_73_課金情報_短期利用_201910
                    Case 69
                        'サービス種類_登録
                        課金情報 = mCashManager.m初期値情報.地域_75_課金情報_短期利用_201910
                    Case 78
                        'サービス種類_登録
                        課金情報 = mCashManager.m初期値情報.通所_78_課金情報_201910
                End Select
            End If
            課金情報_リスト = ""
            '課金情報を配列にする

            情報 = Split(Replace(課金情報, "&r_", vbCr), vbCr)
            情報 = fc.s文字関係.RedimPreserve(情報, 5)
            ' "&r_" separates entries, so "X<Tab>C1&r_Y<Tab>C2" becomes the entries "X<Tab>C1" and
            ' "Y<Tab>C2". The array is then passed through RedimPreserve with bound 5 before the
            ' loop, which reuses 課金情報 as its variable.
            For Each 課金情報 In 情報
                Dim 課金情報2() As String
                Dim 保険外 As cデータ_登録_保険外サービスBase
                課金情報2 = Split(課金情報, vbTab)
                課金情報2 = fc.s文字関係.RedimPreserve(課金情報2, 1)
                ' The lookup function follows the same 旧法 flag as the setting string, so an entry
                ' is resolved against the master of its own period.
                If 旧法 Then
                    保険外 = mCashManager.Get保険外サービス情報(課金情報2(1))
                Else
                    保険外 = mCashManager.Get保険外サービス情報_201910(課金情報2(1))
                End If
                ' An entry survives only if the found service has a non-empty 課金コード and its
                ' relation value parses to 2. Anything else is dropped without reaching the
                ' filters below.
                If "" <> 保険外.課金コード AndAlso 2 = fc.ToInt(保険外.介護保険サービス種類との関連, False) Then
                    ' Day-service codes 15, 65 and A5–A8 keep the entry only when 種類15_通所介護 is
                    ' set.
                    If (15 = サービス種類_登録) OrElse (65 = サービス種類_登録) _
                        OrElse ("A5" = Mid(.対象_サービス種類, 1, 2)) _
                        OrElse ("A6" = Mid(.対象_サービス種類, 1, 2)) _
                        OrElse ("A7" = Mid(.対象_サービス種類, 1, 2)) _
                        OrElse ("A8" = Mid(.対象_サービス種類, 1, 2)) Then
                        '通所
                        If 保険外.種類15_通所介護 = False Then
                            '対象外
                            Continue For
                        End If
                    End If
                    ' For day rehabilitation, codes 16 and 66, 種類16_通所リハ must be set.
                    If ((16 = サービス種類_登録) OrElse (66 = サービス種類_登録)) AndAlso 保険外.種類16_通所リハ = False Then
                        '対象外
                        Continue For
                    End If
                    ' Codes 72 and 74 are checked against 種類72_地域密着通所介護.
                    If ((72 = サービス種類_登録) OrElse (74 = サービス種類_登録)) AndAlso 保険外.種類72_地域密着通所介護 = False Then
                        '対象外
                        Continue For
                    End If
                    ' Code 78 is checked against its own flag, 種類78_地域密着型通所介護. Codes not named in
                    ' these filters pass whenever the relation check above passed.
                    If (78 = サービス種類_登録) AndAlso 保険外.種類78_地域密着型通所介護 = False Then
                        '対象外
                        Continue For
                    End If
                    課金情報_リスト &= 保険外.分類 & vbTab & 保険外.課金コード & vbCr
                End If
            Next
            ' For example, two accepted entries give "分類1<Tab>コード1<CR>分類2<Tab>コード2<CR>", with a
            ' trailing CR after the last entry.
            .課金情報_リスト = 課金情報_リスト
        End With
    End Sub

End Class
