' Recomputes a weekly schedule entry's bonus and structure fields from its service office's
' settings for the billing month, changing only fields on this object. The office record is looked
' up once from the entry's office key. The service is identified in two ways: by the numeric
' Intサービス種類, and by the first two characters of 対象_サービス種類, which also covers codes such as "A5"
' and "A6". For each matching service, a field is either copied straight from the office value or
' reset to "none" (or to an empty string) when the office does not offer that item. Blocks run top
' to bottom, and several write the same shared 通所 and XX fields, so a later block can override an
' earlier one.
Imports FCLib
Imports FirstCareV5.FcExtensions

Partial Public Class c週間DB_データ
    Implements I介護スケジュール_初回加算

#Region "　サービス体制項目"

#End Region


    ''' <summary>
    ''' Only the target month is read from mainData. The entry's service type, 共生型 codes and 選択的サービス
    ''' code must already be set before the call, because the checks below compare against them.
    ''' </summary>
    Public Sub s_再Setサービス事業所体制加算(mainData As c請求_月単位情報)
        Dim W_対象年月 As Integer = mainData.XX_対象年月
        ' 追加処理
        Dim w_事業所情報 As cCashJigyosyo
        ' Every later step reads from this office record, so the entry's FK_サービス事業所 must resolve
        ' to a cached office.
        w_事業所情報 = mCashManager.Get_サービス事業所情報_PK_Key(Me.FK_サービス事業所)

        ' These four fields are set for every service type, keyed by the two-character service
        ' prefix and the month. Whatever the entry held before is replaced.
        Me.対象_XX_介護職員処遇改善加算 = _
            w_事業所情報.f_Get事象優先_事業所体制_介護職員処遇改善加算(Mid(Me.対象_サービス種類, 1, 2), W_対象年月)
        Me.対象_XX_介護職員等特定処遇改善加算 = _
            w_事業所情報.f_Get事象優先_事業所体制_介護職員等特定処遇改善加算(Mid(Me.対象_サービス種類, 1, 2), W_対象年月)
        Me.対象_XX_サービス提供体制強化加算 = _
            w_事業所情報.f_Get事象優先_事業所体制_サービス提供体制加算(Mid(Me.対象_サービス種類, 1, 2), W_対象年月)
        Me.対象_XX_中山間地域事業所加算 = _
            w_事業所情報.f_Get事象優先_事業所体制_中山間小規模事業所加算(Mid(Me.対象_サービス種類, 1, 2), W_対象年月)
        ' For type 11, the entry's 共生型 code picks which office detail to check. Codes 2 and 3
        ' check 居宅 and code 4 checks 重度訪問. If that detail's code is 1 or less, the entry is reset
        ' to none. For example, entry code 4 with a 重度訪問 detail of 1 is cleared.
        If 11 = Me.Intサービス種類 Then
            If (2 = 対象_11_共生型.ToInt AndAlso w_事業所情報.詳細_訪問介護_共生型サービス_居宅.ToInt <= 1) OrElse _
               (3 = 対象_11_共生型.ToInt AndAlso w_事業所情報.詳細_訪問介護_共生型サービス_居宅.ToInt <= 1) OrElse _
               (4 = 対象_11_共生型.ToInt AndAlso w_事業所情報.詳細_訪問介護_共生型サービス_重度訪問.ToInt <= 1) Then
                Me.対象_11_共生型 = cVal._1なし
            End If
        End If

        ' The nursing-structure bonus is refreshed only when the entry's 対象_13_サービス種別 code is 0.
        ' Any other code leaves the current value untouched.
        If 13 = Me.Intサービス種類 OrElse 63 = Me.Intサービス種類 Then
            If 対象_13_サービス種別.ToInt = 0 Then
                Me.対象_13_看護体制強化加算 = w_事業所情報.f_Get事象優先_事業所体制_訪問看護_看護体制強化加算(Me.Intサービス種類, W_対象年月)
            End If
        End If

        If 15 = Me.Intサービス種類 Then
            ' The empty Then branch is deliberate: the entry's own choice is kept when the office
            ' offers the item, and cleared only when it does not.
            If cVal.Isあり(w_事業所情報.f_Get事象優先_事業所体制_通所介護_認知症加算(
                   Me.Intサービス種類, W_対象年月, True)) Then
            Else
                Me.対象_15_認知症加算 = cVal._1なし
            End If

            ' These items are copied outright from the office, so the entry's previous selection
            ' is overwritten.
            Me.対象_15_中重度者ケア体制加算 = w_事業所情報.f_Get事象優先_事業所体制_通所系_中重度者ケア体制加算(Me.Intサービス種類, W_対象年月, True)
            Me.対象_15_個別送迎体制強化加算 = w_事業所情報.f_Get事象優先_事業所体制_通所介護_個別送迎体制強化加算(Me.Intサービス種類, W_対象年月, True)
            Me.対象_15_入浴介助体制強化加算 = w_事業所情報.f_Get事象優先_事業所体制_通所介護_入浴介助体制強化加算(Me.Intサービス種類, W_対象年月, True)
            Me.対象_15_生活相談員配置等加算 = w_事業所情報.f_Get事象優先_事業所体制_生活相談員配置等加算(Mid(Me.対象_サービス種類, 1, 2))
            Me.対象_XX_生活機能向上連携加算 = w_事業所情報.f_Get事象優先_事業所体制_生活機能向上連携加算(Mid(Me.対象_サービス種類, 1, 2), W_対象年月)

            ' When the office reports the ADL item as present, the entry keeps its value.
            ' Otherwise the entry receives the office's value.
            If cVal.Isあり(w_事業所情報.f_Get事象優先_事業所体制_ＡＤＬ維持等加算(Mid(Me.対象_サービス種類, 1, 2))) Then
            Else
                Me.対象_15_ADL維持等加算 = w_事業所情報.f_Get事象優先_事業所体制_ＡＤＬ維持等加算(Mid(Me.対象_サービス種類, 1, 2))
            End If
            ' This must follow the assignments above, so that for this facility category the
            ' clears win over the values just copied. The Else branch clears the transport and
            ' bathing-structure items instead, so each category keeps only one of the two groups.
            If w_事業所情報.詳細_通所介護_施設区分_優先_療養型通所介護 Then
                Me.対象_通所_入浴 = cVal._1なし
                Me.対象_15_中重度者ケア体制加算 = cVal._1なし
                Me.対象_15_機能訓練 = cVal._1なし
                Me.対象_15_認知症加算 = cVal._1なし
                Me.対象_XX_若年性認知症利用者受入加算 = cVal._1なし
                Me.対象_通所_栄養改善サービス = cVal._1なし
                Me.対象_通所_口腔機能向上 = cVal._1なし
                Me.対象_15_生活相談員配置等加算 = cVal._1なし
                Me.対象_XX_生活機能向上連携加算 = cVal._1なし
                Me.対象_15_ADL維持等加算 = cVal._1なし
            Else
                Me.対象_15_個別送迎体制強化加算 = cVal._1なし
                Me.対象_15_入浴介助体制強化加算 = cVal._1なし
            End If
            ' Entry 共生型 codes map to office details as follows: 2 to 生活, 3 to 自立, 4 to 児童 and 5 to
            ' デイ. A mapped detail of 1 or less resets the entry to none. An entry code outside 2–5
            ' is never cleared.
            If (2 = 対象_15_共生型.ToInt AndAlso w_事業所情報.詳細_通所介護_共生型サービス_生活.ToInt <= 1) OrElse _
               (3 = 対象_15_共生型.ToInt AndAlso w_事業所情報.詳細_通所介護_共生型サービス_自立.ToInt <= 1) OrElse _
               (4 = 対象_15_共生型.ToInt AndAlso w_事業所情報.詳細_通所介護_共生型サービス_児童.ToInt <= 1) OrElse _
               (5 = 対象_15_共生型.ToInt AndAlso w_事業所情報.詳細_通所介護_共生型サービス_デイ.ToInt <= 1) Then
                Me.対象_15_共生型 = cVal._1なし
            End If
        End If

        ' Type 78 follows the same steps as type 15, using the 78-specific entry fields and office
        ' details. The 通所 and XX fields it clears are shared with type 15.
        If 78 = Me.Intサービス種類 Then
            If cVal.Isあり(w_事業所情報.f_Get事象優先_事業所体制_通所介護_認知症加算(
                   Me.Intサービス種類, W_対象年月, True)) Then
            Else
                Me.対象_78_認知症加算 = cVal._1なし
            End If

            Me.対象_78_中重度者ケア体制加算 = w_事業所情報.f_Get事象優先_事業所体制_通所系_中重度者ケア体制加算(Me.Intサービス種類, W_対象年月, True)
            Me.対象_78_個別送迎体制強化加算 = w_事業所情報.f_Get事象優先_事業所体制_通所介護_個別送迎体制強化加算(Me.Intサービス種類, W_対象年月, True)
            Me.対象_78_入浴介助体制強化加算 = w_事業所情報.f_Get事象優先_事業所体制_通所介護_入浴介助体制強化加算(Me.Intサービス種類, W_対象年月, True)
            Me.対象_78_生活相談員配置等加算 = w_事業所情報.f_Get事象優先_事業所体制_生活相談員配置等加算(Mid(Me.対象_サービス種類, 1, 2))
            Me.対象_XX_生活機能向上連携加算 = w_事業所情報.f_Get事象優先_事業所体制_生活機能向上連携加算(Mid(Me.対象_サービス種類, 1, 2), W_対象年月)

            If cVal.Isあり(w_事業所情報.f_Get事象優先_事業所体制_ＡＤＬ維持等加算(Mid(Me.対象_サービス種類, 1, 2))) Then
            Else
                Me.対象_78_ADL維持等加算 = w_事業所情報.f_Get事象優先_事業所体制_ＡＤＬ維持等加算(Mid(Me.対象_サービス種類, 1, 2))
            End If
            If w_事業所情報.詳細_78_地域密着型通所介護_施設区分_優先_療養型通所介護 Then
                Me.対象_通所_入浴 = cVal._1なし
                Me.対象_78_中重度者ケア体制加算 = cVal._1なし
                Me.対象_78_機能訓練 = cVal._1なし
                Me.対象_78_認知症加算 = cVal._1なし
                Me.対象_XX_若年性認知症利用者受入加算 = cVal._1なし
                Me.対象_通所_栄養改善サービス = cVal._1なし
                Me.対象_通所_口腔機能向上 = cVal._1なし
                Me.対象_78_生活相談員配置等加算 = cVal._1なし
                Me.対象_XX_生活機能向上連携加算 = cVal._1なし
                Me.対象_78_ADL維持等加算 = cVal._1なし
            Else
                Me.対象_78_個別送迎体制強化加算 = cVal._1なし
                Me.対象_78_入浴介助体制強化加算 = cVal._1なし
            End If
            If (2 = 対象_78_共生型.ToInt AndAlso w_事業所情報.詳細_78_地域密着型通所介護_共生型サービス_生活.ToInt <= 1) OrElse _
               (3 = 対象_78_共生型.ToInt AndAlso w_事業所情報.詳細_78_地域密着型通所介護_共生型サービス_自立.ToInt <= 1) OrElse _
               (4 = 対象_78_共生型.ToInt AndAlso w_事業所情報.詳細_78_地域密着型通所介護_共生型サービス_児童.ToInt <= 1) OrElse _
               (5 = 対象_78_共生型.ToInt AndAlso w_事業所情報.詳細_78_地域密着型通所介護_共生型サービス_デイ.ToInt <= 1) Then
                Me.対象_78_共生型 = cVal._1なし
            End If
        End If

        ' The 24-hour item is only cleared, never set, so an existing selection survives whenever
        ' the office offers it.
        If 71 = Me.Intサービス種類 Then
            If cVal.Isなし(w_事業所情報.f_Get事象優先_事業所体制_夜間訪問_２４時間通報対応加算(Me.Intサービス種類, W_対象年月)) Then
                Me.対象_71_夜間訪問_２４時間通報対応加算 = cVal._1なし
            End If
            ' This field holds an integer. Both branches therefore convert with ToInt: the "none"
            ' code when the office lacks the item, and the office's own value otherwise.
            If cVal.Isなし(w_事業所情報.f_Get事象優先_事業所体制_地域密着_市町村独自加算(Me.Intサービス種類, W_対象年月)) Then
                Me.対象_71_夜間訪問_市町村独自加算 = cVal._1なし.ToInt
            Else
                Me.対象_71_夜間訪問_市町村独自加算 = w_事業所情報.f_Get事象優先_事業所体制_地域密着_市町村独自加算(Me.Intサービス種類, W_対象年月).ToInt
            End If
        End If

        ' For types 73, 75 and 77, these office values are copied without condition. The start-up
        ' support item is only cleared.
        If 73 = Me.Intサービス種類 OrElse 75 = Me.Intサービス種類 OrElse 77 = Me.Intサービス種類 Then
            Me.対象_73_小規模多機能_訪問体制強化加算 = w_事業所情報.f_Get事象優先_事業所体制_小規模多機能_訪問体制強化加算(Me.Intサービス種類, W_対象年月)
            Me.対象_77_複合型サービス_訪問看護体制強化加算 = w_事業所情報.f_Get事象優先_事業所体制_複合型サービス_訪問看護体制強化加算(Me.Intサービス種類, W_対象年月)
            Me.対象_77_複合型サービス_訪問看護体制減算 = w_事業所情報.f_Get事象優先_事業所体制_複合型サービス_訪問看護体制減算(Me.Intサービス種類, W_対象年月)
            Me.対象_7X_小規模多機能_看護職員配置加算 = w_事業所情報.f_Get事象優先_事業所体制_小規模多機能_看護職員配置加算(Me.Intサービス種類, W_対象年月)
            If cVal.Isなし(w_事業所情報.f_Get事象優先_事業所体制_小規模多機能_事業開始時支援加算(
                Me.Intサービス種類, W_対象年月)) Then
                Me.対象_7X_小規模多機能_事業開始時支援加算 = cVal._1なし
            End If
            Me.対象_7X_小規模多機能_市町村独自加算 = w_事業所情報.f_Get事象優先_事業所体制_地域密着_市町村独自加算(Me.Intサービス種類, W_対象年月).ToInt
        End If
        ' Type 76 uses the nursing-visit emergency and special-management settings. An office code
        ' below 2 blanks the monthly fields to an empty string rather than to a "none" code.
        If 76 = Me.Intサービス種類 Then
            Me.対象_7X_小規模多機能_市町村独自加算 = w_事業所情報.f_Get事象優先_事業所体制_地域密着_市町村独自加算(Me.Intサービス種類, W_対象年月).ToInt
            ' Threshold example: an office code of 1 or 0 fails 2 <= x, so the emergency-visit
            ' field is emptied. Codes of 2 or more leave the field as it is.
            If 2 <= w_事業所情報.f_Get事象優先_事業所体制_訪問看護_緊急時加算(Me.Intサービス種類, W_対象年月).ToInt Then
            Else
                Me.対象_7X_月１回_緊急時訪問 = ""
            End If

            If 2 <= w_事業所情報.f_Get事象優先_事業所体制_訪問看護_特別管理加算(Me.Intサービス種類, W_対象年月).ToInt Then
            Else
                Me.対象_7X_月１回_特別管理 = ""
                Me.対象_7X_区分_特別管理 = ""
            End If
        End If

        ' The comprehensive-management item applies to all four community types. The 77-only block
        ' also copies the satellite and visit-structure items.
        If 73 = Me.Intサービス種類 OrElse 75 = Me.Intサービス種類 OrElse 76 = Me.Intサービス種類 OrElse 77 = Me.Intサービス種類 Then
            Me.対象_7X_総合マネジメント体制強化加算 = w_事業所情報.f_Get事象優先_事業所体制_地域密着_総合マネジメント体制強化加算(Me.Intサービス種類, W_対象年月)
            If 73 = Me.Intサービス種類 Then Me.対象_73_小規模多機能_訪問体制強化加算 = w_事業所情報.f_Get事象優先_事業所体制_小規模多機能_訪問体制強化加算(Me.Intサービス種類, W_対象年月)
            If 77 = Me.Intサービス種類 Then
                Me.対象_77_複合型サービス_訪問看護体制強化加算 = w_事業所情報.f_Get事象優先_事業所体制_複合型サービス_訪問看護体制強化加算(Me.Intサービス種類, W_対象年月)
                Me.対象_77_複合型サービス_訪問看護体制減算 = w_事業所情報.f_Get事象優先_事業所体制_複合型サービス_訪問看護体制減算(Me.Intサービス種類, W_対象年月)
                Me.対象_77_複合型サービス_サテライト体制未整備減算 = w_事業所情報.f_Get事象優先_事業所体制_複合型サービス_サテライト体制(Me.Intサービス種類, W_対象年月)
                Me.対象_77_複合型サービス_訪問体制強化加算 = w_事業所情報.f_Get事象優先_事業所体制_複合型サービス_訪問体制強化加算(Me.Intサービス種類, W_対象年月)
            End If
        End If

        ' For rehab type 14, the management and short-term items are cleared when the office lacks
        ' them, while social participation is always copied.
        If 14 = Me.Intサービス種類 Then
            If cVal.Isあり(w_事業所情報.f_Get事象優先_事業所体制_リハ系_リハビリマネジメント加算(Me.Intサービス種類, W_対象年月)) Then
            Else
                Me.対象_14_リハビリマネジメント加算 = cVal._1なし
            End If
            If cVal.Isあり(w_事業所情報.f_Get事象優先_事業所体制_リハ系_短期集中個別リハビリ実施加算(Me.Intサービス種類, W_対象年月)) Then
            Else
                Me.対象_14_短期集中 = cVal._1なし
            End If
            Me.対象_14_社会参加支援加算 = w_事業所情報.f_Get事象優先_事業所体制_リハ系_社会参加支援加算(Me.Intサービス種類, W_対象年月)
        End If

        ' Type 16 prunes four rehab items against the office and copies two. The rehab-provision
        ' check takes only the service type, with no month.
        If 16 = Me.Intサービス種類 Then
            If cVal.Isあり(w_事業所情報.f_Get事象優先_事業所体制_リハ系_リハビリマネジメント加算(Me.Intサービス種類, W_対象年月)) Then
            Else
                Me.対象_16_リハビリマネジメント加算 = cVal._1なし
            End If

            If cVal.Isあり(w_事業所情報.f_Get事象優先_事業所体制_リハ系_短期集中個別リハビリ実施加算(Me.Intサービス種類, W_対象年月)) Then
            Else
                Me.対象_16_短期集中リハ = cVal._1なし
            End If

            If cVal.Isあり(w_事業所情報.f_Get事象優先_事業所体制_通所リハ_認知症短期集中リハビリテーション加算(Me.Intサービス種類, W_対象年月, True)) Then
            Else
                Me.対象_16_認知症短期集中リハ = cVal._1なし
            End If
            If cVal.Isあり(w_事業所情報.f_Get事象優先_事業所体制_通所リハ_生活行為向上リハビリ実施加算(Me.Intサービス種類, W_対象年月)) Then
            Else
                Me.対象_16_生活行為向上リハ加算 = cVal._1なし
            End If
            Me.対象_16_社会参加支援加算 = w_事業所情報.f_Get事象優先_事業所体制_リハ系_社会参加支援加算(Me.Intサービス種類, W_対象年月)
            Me.対象_16_中重度者ケア体制加算 = w_事業所情報.f_Get事象優先_事業所体制_通所系_中重度者ケア体制加算(Me.Intサービス種類, W_対象年月, True)

            If cVal.Isあり(w_事業所情報.f_Get事象優先_事業所体制_通所リハ_リハ提供体制加算(Me.Intサービス種類)) Then
            Else
                Me.対象_16_リハ提供体制加算 = cVal._1なし
            End If
        End If

        ' Types 64 and 66 apply the same management-bonus pruning as types 14 and 16, using their
        ' own fields.
        If 64 = Me.Intサービス種類 Then
            If cVal.Isあり(w_事業所情報.f_Get事象優先_事業所体制_リハ系_リハビリマネジメント加算(Me.Intサービス種類, W_対象年月)) Then
            Else
                Me.対象_64_リハビリマネジメント加算 = cVal._1なし
            End If
        End If
        If 66 = Me.Intサービス種類 Then
            If cVal.Isあり(w_事業所情報.f_Get事象優先_事業所体制_リハ系_リハビリマネジメント加算(Me.Intサービス種類, W_対象年月)) Then
            Else
                Me.対象_66_リハビリマネジメント加算 = cVal._1なし
            End If
            If cVal.Isあり(w_事業所情報.f_Get事象優先_事業所体制_通所リハ_生活行為向上リハビリ実施加算(Me.Intサービス種類, W_対象年月)) Then
            Else
                Me.対象_66_生活行為向上リハ実施加算 = cVal._1なし
            End If
        End If

        ' For types 72 and 74, the collaboration bonus is refreshed from the office by service
        ' prefix and month.
        If 72 = Me.Intサービス種類 OrElse 74 = Me.Intサービス種類 Then
            Me.対象_XX_生活機能向上連携加算 = _
                    w_事業所情報.f_Get事象優先_事業所体制_生活機能向上連携加算(Mid(Me.対象_サービス種類, 1, 2), W_対象年月)
        End If

        ' The evaluation bonus is kept only when the office code is 2 or higher. Prefix matching
        ' lets the string codes A5 and A6 share this rule with 64–66.
        If 64 = Me.Intサービス種類 OrElse 65 = Me.Intサービス種類 OrElse 66 = Me.Intサービス種類 OrElse _
             "A5" = Mid(Me.対象_サービス種類, 1, 2) OrElse "A6" = Mid(Me.対象_サービス種類, 1, 2) Then
            If 2 <= w_事業所情報.f_Get事象優先_事業所体制_通所系_事業所評価加算(Mid(Me.対象_サービス種類, 1, 2), W_対象年月, False).ToInt Then
            Else
                Me.対象_6X_事業所評価 = "1.なし"
            End If
        End If

        ' This check runs for every service type. It can clear the young-onset dementia item even
        ' after earlier blocks have set it.
        If 2 <= w_事業所情報.f_Get事象優先_事業所体制_若年性認知症利用者受入加算(Mid(Me.対象_サービス種類, 1, 2), W_対象年月, False).ToInt Then
        Else
            Me.対象_XX_若年性認知症利用者受入加算 = "1.なし"
        End If

        ' Types 13 and 63 use the same threshold rule as type 76. Office codes below 2 blank the
        ' monthly and category fields to empty strings.
        If 13 = Me.Intサービス種類 Then
            If 2 <= w_事業所情報.f_Get事象優先_事業所体制_訪問看護_緊急時加算(Me.Intサービス種類, W_対象年月).ToInt Then
            Else
                Me.対象_13_月１回_緊急時訪問 = ""
            End If

            If 2 <= w_事業所情報.f_Get事象優先_事業所体制_訪問看護_特別管理加算(Me.Intサービス種類, W_対象年月).ToInt Then
            Else
                Me.対象_13_月１回_特別管理 = ""
                Me.対象_13_区分_特別管理 = ""
            End If
        End If

        If 63 = Me.Intサービス種類 Then
            If 2 <= w_事業所情報.f_Get事象優先_事業所体制_訪問看護_緊急時加算(Me.Intサービス種類, W_対象年月).ToInt Then
            Else
                Me.対象_63_月１回_緊急時訪問 = ""
            End If

            If 2 <= w_事業所情報.f_Get事象優先_事業所体制_訪問看護_特別管理加算(Me.Intサービス種類, W_対象年月).ToInt Then
            Else
                Me.対象_63_月１回_特別管理 = ""
                Me.対象_63_区分_特別管理 = ""
            End If
        End If

        ' The day-service types share these checks. The functional-training result for types 15,
        ' 72 and 74 is written to the 対象_15_ field, while type 78 uses its own field.
        If 15 = Me.Intサービス種類 OrElse 16 = Me.Intサービス種類 OrElse _
            72 = Me.Intサービス種類 OrElse 78 = Me.Intサービス種類 OrElse 74 = Me.Intサービス種類 Then
            If 15 = Me.Intサービス種類 OrElse 72 = Me.Intサービス種類 OrElse 74 = Me.Intサービス種類 Then
                If 2 <= w_事業所情報.f_Get事象優先_事業所体制_通所介護_個別機能訓練体制(Me.Intサービス種類, W_対象年月, False).ToInt Then
                Else
                    Me.対象_15_機能訓練 = "1.なし"
                End If
            End If
            If 78 = Me.Intサービス種類 Then
                If 2 <= w_事業所情報.f_Get事象優先_事業所体制_通所介護_個別機能訓練体制(Me.Intサービス種類, W_対象年月, False).ToInt Then
                Else
                    Me.対象_78_機能訓練 = "1.なし"
                End If
            End If

            ' Bathing, nutrition and oral-care fields are shared by all five types here. Each is
            ' cleared when the office's code is below 2.
            If 2 <= w_事業所情報.f_Get事象優先_事業所体制_通所系_入浴介助体制(Me.Intサービス種類, W_対象年月, False).ToInt Then
            Else
                Me.対象_通所_入浴 = "1.なし"
            End If

            If 2 <= w_事業所情報.f_Get事象優先_事業所体制_通所系_栄養改善体制(Me.Intサービス種類, W_対象年月, False).ToInt Then
            Else
                Me.対象_通所_栄養改善サービス = "1.なし"
            End If

            If 2 <= w_事業所情報.f_Get事象優先_事業所体制_通所系_口腔機能改善体制(Me.Intサービス種類, W_対象年月, False).ToInt Then
            Else
                Me.対象_通所_口腔機能向上 = "1.なし"
            End If

            If 2 <= w_事業所情報.f_Get事象優先_事業所体制_通所リハ_認知症短期集中リハビリテーション加算(Me.Intサービス種類, W_対象年月, False).ToInt Then
            Else
                Me.対象_16_認知症短期集中リハ = "1.なし"
            End If
        End If

        ' For 65, A5 and A6, the group-activity item is pruned. The collaboration bonus is then
        ' re-read, replacing any value set earlier in this method.
        If 65 = Me.Intサービス種類 OrElse "A5" = Mid(Me.対象_サービス種類, 1, 2) OrElse
            "A6" = Mid(Me.対象_サービス種類, 1, 2) Then
            If 2 <= w_事業所情報.f_Get事象優先_事業所体制_介護予防通所介護_生活機能向上グループ活動加算(Mid(Me.対象_サービス種類, 1, 2), W_対象年月, False).ToInt Then
            Else
                Me.対象_65_生活機能向上グループ活動加算 = "1.なし"
            End If

            ' This assignment always replaces the collaboration bonus with the office value,
            ' whatever the entry held.
            Me.対象_XX_生活機能向上連携加算 = _
                w_事業所情報.f_Get事象優先_事業所体制_生活機能向上連携加算(Mid(Me.対象_サービス種類, 1, 2), W_対象年月)
        End If
        ' Each preventive day-service item is kept only when its office structure code is 2 or
        ' higher.
        If 65 = Me.Intサービス種類 OrElse 66 = Me.Intサービス種類 OrElse _
            "A5" = Mid(Me.対象_サービス種類, 1, 2) OrElse "A6" = Mid(Me.対象_サービス種類, 1, 2) Then
            If 2 <= w_事業所情報.f_Get事象優先_事業所体制_介護予防通所系_運動器機能向上体制(Mid(Me.対象_サービス種類, 1, 2), W_対象年月, False).ToInt Then
            Else
                Me.対象_6X_運動器機能 = "1.なし"
            End If

            If 2 <= w_事業所情報.f_Get事象優先_事業所体制_通所系_栄養改善体制(Mid(Me.対象_サービス種類, 1, 2), W_対象年月, False).ToInt Then
            Else
                Me.対象_6X_栄養改善 = "1.なし"
            End If

            If 2 <= w_事業所情報.f_Get事象優先_事業所体制_通所系_口腔機能改善体制(Mid(Me.対象_サービス種類, 1, 2), W_対象年月, False).ToInt Then
            Else
                Me.対象_6X_口腔機能向上 = "1.なし"
            End If

            If 2 <= w_事業所情報.f_Get事象優先_事業所体制_通所系_選択的サービス複数実施加算(Mid(Me.対象_サービス種類, 1, 2), W_対象年月, False).ToInt Then
            Else
                Me.対象_6X_選択的サービス複数実施加算 = "1.なし"
            End If
            If 2 <> w_事業所情報.f_Get事象優先_事業所体制_介護予防通所系_運動器機能向上体制(Mid(Me.対象_サービス種類, 1, 2), W_対象年月, False).ToInt Then
                If 4 <> Me.対象_6X_選択的サービス複数実施加算.ToInt Then
                    Me.対象_6X_選択的サービス複数実施加算 = "1.なし"
                End If
            End If
            If 2 <> w_事業所情報.f_Get事象優先_事業所体制_通所系_栄養改善体制(Mid(Me.対象_サービス種類, 1, 2), W_対象年月, False).ToInt Then
                If 3 <> Me.対象_6X_選択的サービス複数実施加算.ToInt Then
                    Me.対象_6X_選択的サービス複数実施加算 = "1.なし"
                End If
            End If
            If 2 <> w_事業所情報.f_Get事象優先_事業所体制_通所系_口腔機能改善体制(Mid(Me.対象_サービス種類, 1, 2), W_対象年月, False).ToInt Then
                If 2 <> Me.対象_6X_選択的サービス複数実施加算.ToInt Then
                    Me.対象_6X_選択的サービス複数実施加算 = "1.なし"
                End If
            End If
        End If
        If 66 = Me.Intサービス種類 Then
            If cVal.Isあり(w_事業所情報.f_Get事象優先_事業所体制_生活行為向上リハビリテーション実施加算(Me.Intサービス種類)) Then
            Else
            End If
        End If
    End Sub

End Class
