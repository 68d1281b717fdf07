' Expands one weekly schedule entry into dated monthly entries for a user's billing month. A
' template monthly record is filled from the weekly record, taking only the add-on and reduction
' fields that belong to the entry's service kind. If a mid-month care-level change calls for
' proration, the span of support-level days is found and written into the user's monthly plan
' data. Each day of the month whose weekday matches the weekly entry, and whose care level suits
' the service kind, then gets start and end times and a service code. The template is copied into
' the result list for that day, and its record key is cleared so the next day gets a new key.
Option Strict Off
Option Explicit On

Imports FirstCareV5
Imports FCLib
Imports FirstCareV5.FLib
Imports FCLib.fc
Imports FirstCareV5.Ver4対応_基本
Imports FirstCareV5.Ver4対応_介護保険
Imports TelmeVik

Partial Public Class c月間DB_データ
    Implements IComparable

    Implements I介護スケジュール_初回加算
    ''' <summary>
    ''' Returns one monthly record per qualifying day of the billing month in i請求_利用者情報. It may also
    ''' change that object's DB月単位情報_プラン as a side effect. The list is empty when no day passes the
    ''' weekday and care-level filters.
    ''' </summary>
    Public Shared Function Do週月展開(ByVal i元となる週間_データ As c週間DB_データ, ByVal i請求_利用者情報 As c請求_利用者情報) As List(Of c月間DB_データ)
        Dim rc As New List(Of c月間DB_データ)
        ' A single template is reused for every generated day. Fields set on one day stay set for
        ' the next day unless a later step overwrites them, so only the clone taken at the end of
        ' each pass is a per-day snapshot.
        Dim mca月間 As New c月間DB_データ
        ' The weekly record's plan key goes into FK_XXメイン. Facility, user and the base service
        ' code and name are copied for every kind. For kinds that get no code lookup in the daily
        ' loop, such as 12 or 14, these copied code and name values are the ones that end up in
        ' the output.
        mca月間.FK_サテライト = i元となる週間_データ.FK_サテライト
        mca月間.FK_XXメイン = i元となる週間_データ.FK_プラン_メイン
        mca月間.FK_利用者 = i元となる週間_データ.FK_利用者

        mca月間.対象_サービス種類 = i元となる週間_データ.対象_サービス種類
        mca月間.対象_サービスコード = i元となる週間_データ.対象_サービスコード
        mca月間.対象_サービスコード名称 = i元となる週間_データ.対象_サービスコード名称
        mca月間.対象_総合事業_保険者番号 = i元となる週間_データ.対象_総合事業_保険者番号

        ' The billing month as an integer year-month. It is passed to the office-structure lookups
        ' in the daily loop so the office settings valid for that month are used.
        Dim i_年月 As Integer = FCLib.fc.d日付関係.西暦YM_Int(i請求_利用者情報.請求年月_月初)

        mca月間.FK_サービス事業所 = i元となる週間_データ.FK_サービス事業所
        ' Cached office data for the entry's service office. Only the daily lookups for kinds 11,
        ' 61, 15, 16, 66, 72, 74 and 78 read from it.
        Dim ca_ジギョウショ As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(mca月間.FK_サービス事業所)

        ' These general add-on flags are copied for every service kind, before any kind-specific
        ' filtering happens.
        mca月間.対象_XX_介護職員処遇改善加算 = i元となる週間_データ.対象_XX_介護職員処遇改善加算
        mca月間.対象_XX_通所_送迎減算 = i元となる週間_データ.対象_XX_通所_送迎減算
        mca月間.対象_XX_介護職員等特定処遇改善加算 = i元となる週間_データ.対象_XX_介護職員等特定処遇改善加算
        mca月間.対象_XX_サービス提供体制強化加算 = i元となる週間_データ.対象_XX_サービス提供体制強化加算
        mca月間.対象_XX_若年性認知症利用者受入加算 = i元となる週間_データ.対象_XX_若年性認知症利用者受入加算
        mca月間.対象_XX_中山間地域事業所加算 = i元となる週間_データ.対象_XX_中山間地域事業所加算
        mca月間.対象_XX_中山間地域利用者加算 = i元となる週間_データ.対象_XX_中山間地域利用者加算

        ' The numeric form of the service kind drives the integer tests below. Kinds starting with
        ' "A" are always tested by comparing the first two characters of the original string.
        Dim サービス種類 As Integer = FCLib.fc.ToInt(i元となる週間_データ.対象_サービス種類)

        If 11 = サービス種類 Then
            mca月間.対象_11_介護内容区分 = i元となる週間_データ.対象_11_介護内容区分
            mca月間.対象_11_生活機能向上連携加算 = i元となる週間_データ.対象_11_生活機能向上連携加算
            mca月間.対象_11_実サービス時間数 = i元となる週間_データ.対象_11_実サービス時間数
            mca月間.対象_11_共生型 = i元となる週間_データ.対象_11_共生型
        End If

        ' Kinds 13 and 63 share this block, so each of them receives both the 13 and the 63
        ' special-management fields.
        If 13 = サービス種類 OrElse 63 = サービス種類 Then
            mca月間.対象_13_看護体制強化加算 = i元となる週間_データ.対象_13_看護体制強化加算
            mca月間.対象_13_資格者区分 = i元となる週間_データ.対象_13_資格者区分

            mca月間.対象_13_月１回_特別管理 = i元となる週間_データ.対象_13_月１回_特別管理
            mca月間.対象_13_区分_特別管理 = i元となる週間_データ.対象_13_区分_特別管理

            mca月間.対象_63_月１回_特別管理 = i元となる週間_データ.対象_63_月１回_特別管理
            mca月間.対象_63_区分_特別管理 = i元となる週間_データ.対象_63_区分_特別管理

            mca月間.対象_13_夜朝_深夜加算 = i元となる週間_データ.対象_13_夜朝_深夜加算
            mca月間.対象_13_強制でリハビリ2超 = i元となる週間_データ.対象_13_強制でリハビリ2超
        End If

        If 14 = サービス種類 Then
            mca月間.対象_14_リハビリマネジメント加算 = i元となる週間_データ.対象_14_リハビリマネジメント加算
            mca月間.対象_14_社会参加支援加算 = i元となる週間_データ.対象_14_社会参加支援加算
            mca月間.対象_14_短期集中 = i元となる週間_データ.対象_14_短期集中
            mca月間.対象_14_医師が計画作成に関わっていない減算 = i元となる週間_データ.対象_14_医師が計画作成に関わっていない減算
            mca月間.VISIT登録番号 = i元となる週間_データ.VISIT登録番号
        End If

        ' Kind 15 copies bathing, nutrition and oral fields that are stored under shared 通所 names.
        ' Kinds 72, 74 and 78 copy the same shared fields in their own blocks further down.
        If 15 = サービス種類 Then

            mca月間.対象_15_認知症加算 = i元となる週間_データ.対象_15_認知症加算
            mca月間.対象_15_中重度者ケア体制加算 = i元となる週間_データ.対象_15_中重度者ケア体制加算

            mca月間.対象_15_個別送迎体制強化加算 = i元となる週間_データ.対象_15_個別送迎体制強化加算
            mca月間.対象_15_入浴介助体制強化加算 = i元となる週間_データ.対象_15_入浴介助体制強化加算

            mca月間.対象_通所_入浴 = i元となる週間_データ.対象_通所_入浴

            mca月間.対象_15_機能訓練 = i元となる週間_データ.対象_15_機能訓練
            mca月間.対象_通所_栄養改善サービス = i元となる週間_データ.対象_通所_栄養改善サービス
            mca月間.対象_通所_口腔機能向上 = i元となる週間_データ.対象_通所_口腔機能向上

            mca月間.対象_XX_生活機能向上連携加算 = i元となる週間_データ.対象_XX_生活機能向上連携加算

            mca月間.対象_15_生活相談員配置等加算 = i元となる週間_データ.対象_15_生活相談員配置等加算

            mca月間.対象_15_ADL維持等加算 = i元となる週間_データ.対象_15_ADL維持等加算

            mca月間.対象_XX_同一建物居住減算 = i元となる週間_データ.対象_XX_同一建物居住減算

            mca月間.対象_15_共生型 = i元となる週間_データ.対象_15_共生型
        End If

        If 16 = サービス種類 Then
            mca月間.対象_16_生活行為向上リハ加算 = i元となる週間_データ.対象_16_生活行為向上リハ加算
            mca月間.対象_16_生活リハ後の継続減算 = i元となる週間_データ.対象_16_生活リハ後の継続減算
            mca月間.対象_16_中重度者ケア体制加算 = i元となる週間_データ.対象_16_中重度者ケア体制加算
            mca月間.対象_16_社会参加支援加算 = i元となる週間_データ.対象_16_社会参加支援加算
            mca月間.対象_16_リハ提供体制加算 = i元となる週間_データ.対象_16_リハ提供体制加算
            mca月間.対象_XX_同一建物居住減算 = i元となる週間_データ.対象_XX_同一建物居住減算
            mca月間.VISIT登録番号 = i元となる週間_データ.VISIT登録番号
        End If

        ' Kinds 72 and 74 reuse the kind 15 functional-training field rather than having a field
        ' of their own.
        If 72 = サービス種類 OrElse 74 = サービス種類 Then

            mca月間.対象_通所_入浴 = i元となる週間_データ.対象_通所_入浴

            mca月間.対象_15_機能訓練 = i元となる週間_データ.対象_15_機能訓練
            mca月間.対象_通所_栄養改善サービス = i元となる週間_データ.対象_通所_栄養改善サービス
            mca月間.対象_通所_口腔機能向上 = i元となる週間_データ.対象_通所_口腔機能向上

            mca月間.対象_XX_生活機能向上連携加算 = i元となる週間_データ.対象_XX_生活機能向上連携加算

            mca月間.対象_XX_同一建物居住減算 = i元となる週間_データ.対象_XX_同一建物居住減算

        End If
        If 16 = サービス種類 Then
            mca月間.対象_通所_入浴 = i元となる週間_データ.対象_通所_入浴
            mca月間.対象_通所_栄養改善サービス = i元となる週間_データ.対象_通所_栄養改善サービス
            mca月間.対象_通所_口腔機能向上 = i元となる週間_データ.対象_通所_口腔機能向上

            mca月間.対象_16_リハビリマネジメント加算 = i元となる週間_データ.対象_16_リハビリマネジメント加算
            mca月間.対象_16_短期集中リハ = i元となる週間_データ.対象_16_短期集中リハ
            mca月間.対象_16_認知症短期集中 = i元となる週間_データ.対象_16_認知症短期集中リハ
            mca月間.対象_16_療法士体制強化 = i元となる週間_データ.対象_16_療法士体制強化
            mca月間.対象_16_重度療養管理加算 = i元となる週間_データ.対象_16_重度療養管理加算
            mca月間.対象_16_重度療養加算_摘要_利用者の状態 = i元となる週間_データ.対象_16_重度療養加算_摘要_利用者の状態
            mca月間.対象_16_生活行為向上リハ加算 = i元となる週間_データ.対象_16_生活行為向上リハ加算
            mca月間.対象_16_生活リハ後の継続減算 = i元となる週間_データ.対象_16_生活リハ後の継続減算
            mca月間.対象_16_中重度者ケア体制加算 = i元となる週間_データ.対象_16_中重度者ケア体制加算
            mca月間.対象_16_社会参加支援加算 = i元となる週間_データ.対象_16_社会参加支援加算
            mca月間.対象_16_リハ提供体制加算 = i元となる週間_データ.対象_16_リハ提供体制加算

        End If


        If 61 = サービス種類 Then
            mca月間.対象_61_予防訪問介護_介護費区分 = i元となる週間_データ.対象_61_予防訪問介護_介護費区分
            mca月間.対象_11_生活機能向上連携加算 = i元となる週間_データ.対象_11_生活機能向上連携加算
        End If

        ' Only the first two characters are compared, so a kind such as "A1xx" also matches. The
        ' weekly and monthly field names differ here (訪問型サービス versus みなし or 独自), but the value
        ' moves across unchanged.
        If "A1" = Mid(i元となる週間_データ.対象_サービス種類, 1, 2) Then
            mca月間.対象_A1_訪問型サービスみなし_介護費区分 = i元となる週間_データ.対象_A1_訪問型サービス_介護費区分
            mca月間.対象_11_生活機能向上連携加算 = i元となる週間_データ.対象_11_生活機能向上連携加算
        End If

        If "A2" = Mid(i元となる週間_データ.対象_サービス種類, 1, 2) Then
            mca月間.対象_A2_訪問型サービス独自_介護費区分 = i元となる週間_データ.対象_A2_訪問型サービス_介護費区分
            mca月間.対象_11_生活機能向上連携加算 = i元となる週間_データ.対象_11_生活機能向上連携加算
        End If

        If "A5" = Mid(i元となる週間_データ.対象_サービス種類, 1, 2) Then
            mca月間.対象_XX_生活機能向上連携加算 = i元となる週間_データ.対象_XX_生活機能向上連携加算
        End If


        If "A6" = Mid(i元となる週間_データ.対象_サービス種類, 1, 2) Then
            mca月間.対象_XX_生活機能向上連携加算 = i元となる週間_データ.対象_XX_生活機能向上連携加算
        End If


        If 64 = サービス種類 Then
            mca月間.対象_64_集中リハビリ = i元となる週間_データ.対象_64_集中リハビリ
            mca月間.対象_6X_事業所評価 = i元となる週間_データ.対象_6X_事業所評価
            mca月間.対象_64_リハビリマネジメント加算 = i元となる週間_データ.対象_64_リハビリマネジメント加算
            mca月間.対象_64_医師が計画作成に関わっていない減算 = i元となる週間_データ.対象_64_医師が計画作成に関わっていない減算
        End If

        If 65 = サービス種類 OrElse 66 = サービス種類 OrElse "A5" = Mid(i元となる週間_データ.対象_サービス種類, 1, 2) OrElse "A6" = Mid(i元となる週間_データ.対象_サービス種類, 1, 2) Then

        Else
            GoTo LABEL_CHECK_AFTER_SERVICE_通所リハ
        End If


        mca月間.対象_6X_運動器機能 = i元となる週間_データ.対象_6X_運動器機能
        mca月間.対象_6X_栄養改善 = i元となる週間_データ.対象_6X_栄養改善
        mca月間.対象_6X_口腔機能向上 = i元となる週間_データ.対象_6X_口腔機能向上
        mca月間.対象_65_生活機能向上グループ活動加算 = i元となる週間_データ.対象_65_生活機能向上グループ活動加算

        mca月間.対象_A5_生活機能向上グループ活動加算 = i元となる週間_データ.対象_A5_生活機能向上グループ活動加算
        mca月間.対象_A6_生活機能向上グループ活動加算 = i元となる週間_データ.対象_A6_生活機能向上グループ活動加算

        mca月間.対象_6X_事業所評価 = i元となる週間_データ.対象_6X_事業所評価
        mca月間.対象_6X_選択的サービス複数実施加算 = i元となる週間_データ.対象_6X_選択的サービス複数実施加算
        mca月間.対象_XX_同一建物居住減算 = i元となる週間_データ.対象_XX_同一建物居住減算


LABEL_CHECK_AFTER_SERVICE_通所リハ:
        If 66 = サービス種類 Then
            mca月間.対象_66_リハビリマネジメント加算 = i元となる週間_データ.対象_66_リハビリマネジメント加算
            mca月間.対象_66_生活行為向上リハ実施加算 = i元となる週間_データ.対象_66_生活行為向上リハ実施加算
            mca月間.対象_66_生活行為向上リハの実施後にリハを継続した場合の減算 = i元となる週間_データ.対象_66_生活行為向上リハの実施後にリハを継続した場合の減算
        End If

        ' A6 entries copy their pattern fields for day-service add-ons, and A2 entries copy their
        ' visit pattern fields. The two branches are mutually exclusive because they test
        ' different prefixes.
        If "A6" = Mid(i元となる週間_データ.対象_サービス種類, 1, 2) Then
            mca月間.対象_通所_同一建物減算_パターン = i元となる週間_データ.対象_通所_同一建物減算_パターン
            mca月間.対象_通所_運動器機能向上_パターン = i元となる週間_データ.対象_通所_運動器機能向上_パターン
            mca月間.対象_通所_栄養改善_パターン = i元となる週間_データ.対象_通所_栄養改善_パターン
            mca月間.対象_通所_口腔機能向上_パターン = i元となる週間_データ.対象_通所_口腔機能向上_パターン
            mca月間.対象_通所_事業所評価_パターン = i元となる週間_データ.対象_通所_事業所評価_パターン
            mca月間.対象_通所_生活機能向上加算_パターン = i元となる週間_データ.対象_通所_生活機能向上加算_パターン
            mca月間.対象_通所_栄養スクリーニング加算_パターン = i元となる週間_データ.対象_通所_栄養スクリーニング加算_パターン
            mca月間.対象_通所_サービス提供体制強化加算_パターン = i元となる週間_データ.対象_通所_サービス提供体制強化加算_パターン
            mca月間.対象_通所_若年性認知症利用者受入加算_パターン = i元となる週間_データ.対象_通所_若年性認知症利用者受入加算_パターン
            mca月間.対象_通所_生活向上グループ活動加算_パターン = i元となる週間_データ.対象_通所_生活向上グループ活動加算_パターン
            mca月間.対象_通所_選択的サービス複数実施_パターン = i元となる週間_データ.対象_通所_選択的サービス複数実施_パターン
        ElseIf "A2" = Mid(i元となる週間_データ.対象_サービス種類, 1, 2) Then
            mca月間.対象_訪問_初回加算_パターン = i元となる週間_データ.対象_訪問_初回加算_パターン
            mca月間.対象_訪問_生活機能向上加算_パターン = i元となる週間_データ.対象_訪問_生活機能向上加算_パターン

        End If

        If c請求_基本.is総合事業_独自A2A6サービス(Left(i元となる週間_データ.対象_サービス種類, 2)) _
        OrElse c請求_基本.is総合事業_独自定率サービス(Left(i元となる週間_データ.対象_サービス種類, 2)) _
        OrElse c請求_基本.is総合事業_独自定額サービス(Left(i元となる週間_データ.対象_サービス種類, 2)) _
        Then
            mca月間.対象_総合事業_適用開始年月 = i元となる週間_データ.対象_総合事業_適用開始年月
        End If

        If 73 = サービス種類 OrElse 75 = サービス種類 OrElse 77 = サービス種類 Then
            '小規模多機能
            mca月間.対象_73_小規模多機能_訪問体制強化加算 = i元となる週間_データ.対象_73_小規模多機能_訪問体制強化加算
            mca月間.対象_77_複合型サービス_訪問看護体制強化加算 = i元となる週間_データ.対象_77_複合型サービス_訪問看護体制強化加算
            mca月間.対象_77_複合型サービス_訪問看護体制減算 = i元となる週間_データ.対象_77_複合型サービス_訪問看護体制減算

            mca月間.対象_7X_総合マネジメント体制強化加算 = i元となる週間_データ.対象_7X_総合マネジメント体制強化加算

            mca月間.対象_7X_小規模多機能_サービス種別 = i元となる週間_データ.対象_7X_小規模多機能_サービス種別
            mca月間.対象_7X_小規模多機能_認知症加算 = i元となる週間_データ.対象_7X_小規模多機能_認知症加算
            mca月間.対象_7X_小規模多機能_事業開始時支援加算 = i元となる週間_データ.対象_7X_小規模多機能_事業開始時支援加算
            mca月間.対象_7X_小規模多機能_看護職員配置加算 = i元となる週間_データ.対象_7X_小規模多機能_看護職員配置加算
            mca月間.対象_7X_小規模多機能_市町村独自加算 = i元となる週間_データ.対象_7X_小規模多機能_市町村独自加算
        End If


        If 73 = サービス種類 OrElse 75 = サービス種類 Then
            '小規模多機能
            mca月間.対象_XX_生活機能向上連携加算 = i元となる週間_データ.対象_XX_生活機能向上連携加算
        End If


        If 77 = サービス種類 Then
            '複合型
            mca月間.対象_77_複合型サービス_訪問看護特別指示減算 = i元となる週間_データ.対象_77_複合型サービス_訪問看護特別指示減算
            mca月間.対象_77_複合型サービス_サテライト体制未整備減算 = i元となる週間_データ.対象_77_複合型サービス_サテライト体制未整備減算
            mca月間.対象_77_複合型サービス_訪問体制強化加算 = i元となる週間_データ.対象_77_複合型サービス_訪問体制強化加算
        End If

        If c請求_基本.is総合事業_独自定率サービス(Left(i元となる週間_データ.対象_サービス種類, 2)) OrElse c請求_基本.is総合事業_独自定額サービス(Left(i元となる週間_データ.対象_サービス種類, 2)) Then
            mca月間.対象_総合事業_適用開始年月 = i元となる週間_データ.対象_総合事業_適用開始年月
            mca月間.対象_総合事業_オプションサービスコード = i元となる週間_データ.対象_総合事業_オプションサービスコード
        End If

        If 71 = サービス種類 Then '夜間対応
            mca月間.対象_71_夜間訪問_市町村独自加算 = i元となる週間_データ.対象_71_夜間訪問_市町村独自加算
            mca月間.対象_71_夜間訪問_２４時間通報対応加算 = i元となる週間_データ.対象_71_夜間訪問_２４時間通報対応加算
        End If

        ' Kind 76 copies its own 7X subset, not the full set used by 73, 75 and 77, along with its
        ' own 76 fields.
        If 76 = サービス種類 Then '訪問介護看護
            mca月間.対象_7X_総合マネジメント体制強化加算 = i元となる週間_データ.対象_7X_総合マネジメント体制強化加算

            mca月間.対象_7X_小規模多機能_サービス種別 = i元となる週間_データ.対象_7X_小規模多機能_サービス種別
            mca月間.対象_7X_小規模多機能_市町村独自加算 = i元となる週間_データ.対象_7X_小規模多機能_市町村独自加算

            mca月間.対象_7X_区分_特別管理 = i元となる週間_データ.対象_7X_区分_特別管理
            mca月間.対象_76_訪問介護看護_訪問介護看護費区分 = i元となる週間_データ.対象_76_訪問介護看護_訪問介護看護費区分
            mca月間.対象_76_訪問介護看護_資格者区分 = i元となる週間_データ.対象_76_訪問介護看護_資格者区分
            mca月間.対象_76_訪問介護看護_看護サービス = i元となる週間_データ.対象_76_訪問介護看護_看護サービス
            mca月間.対象_76_訪問介護看護_通所利用減算 = i元となる週間_データ.対象_76_訪問介護看護_通所利用減算

            mca月間.対象_XX_生活機能向上連携加算 = i元となる週間_データ.対象_XX_生活機能向上連携加算

            mca月間.対象_XX_同一建物居住減算 = i元となる週間_データ.対象_XX_同一建物居住減算
        End If

        If 77 = サービス種類 Then '複合型
            mca月間.対象_7X_小規模多機能_市町村独自加算 = i元となる週間_データ.対象_7X_小規模多機能_市町村独自加算
        End If

        If 78 = サービス種類 Then
            mca月間.対象_78_認知症加算 = i元となる週間_データ.対象_78_認知症加算
            mca月間.対象_78_中重度者ケア体制加算 = i元となる週間_データ.対象_78_中重度者ケア体制加算

            mca月間.対象_78_個別送迎体制強化加算 = i元となる週間_データ.対象_78_個別送迎体制強化加算
            mca月間.対象_78_入浴介助体制強化加算 = i元となる週間_データ.対象_78_入浴介助体制強化加算

            mca月間.対象_通所_入浴 = i元となる週間_データ.対象_通所_入浴

            mca月間.対象_78_機能訓練 = i元となる週間_データ.対象_78_機能訓練
            mca月間.対象_通所_栄養改善サービス = i元となる週間_データ.対象_通所_栄養改善サービス
            mca月間.対象_通所_口腔機能向上 = i元となる週間_データ.対象_通所_口腔機能向上

            mca月間.対象_XX_生活機能向上連携加算 = i元となる週間_データ.対象_XX_生活機能向上連携加算

            mca月間.対象_78_生活相談員配置等加算 = i元となる週間_データ.対象_78_生活相談員配置等加算

            mca月間.対象_78_ADL維持等加算 = i元となる週間_データ.対象_78_ADL維持等加算

            mca月間.対象_XX_同一建物居住減算 = i元となる週間_データ.対象_XX_同一建物居住減算

            mca月間.対象_78_共生型 = i元となる週間_データ.対象_78_共生型
        End If


        ' The chain of empty branches is a membership test. The listed kinds (11, 12, 62, 13, 63,
        ' 14, 64, 31, 34, 71, 76) fall through and copy the 20-or-50 same-building field, while
        ' any other kind jumps past it. For example, kind 14 copies the field and kind 15 does
        ' not.
        If 11 = サービス種類 OrElse 12 = サービス種類 OrElse 62 = サービス種類 Then
        ElseIf 13 = サービス種類 OrElse 63 = サービス種類 Then
        ElseIf 14 = サービス種類 Then
        ElseIf 64 = サービス種類 Then
        ElseIf 31 = サービス種類 Then
        ElseIf 34 = サービス種類 Then
        ElseIf 71 = サービス種類 Then '夜間対応
        ElseIf 76 = サービス種類 Then '訪問介護看護型
        Else
            GoTo LABEL_CAHCEK_同一建物
        End If
        '小規模多機能以外
        mca月間.対象_XX_同一建物居住減算_20人以上or50人以上 = i元となる週間_データ.対象_XX_同一建物居住減算_20人以上or50人以上

LABEL_CAHCEK_同一建物:
        ' The non-insurance kind 99 copies its own information, price and time-check fields.
        If 99 = サービス種類 Then
            mca月間.対象_99_情報1 = i元となる週間_データ.対象_99_情報1
            mca月間.対象_99_情報2 = i元となる週間_データ.対象_99_情報2
            mca月間.対象_99_情報3 = i元となる週間_データ.対象_99_情報3
            mca月間.対象_99_保険外コード = i元となる週間_データ.対象_99_保険外コード
            mca月間.対象_99_サービス単位 = i元となる週間_データ.対象_99_サービス単位
            mca月間.対象_99_時間指定区分 = i元となる週間_データ.対象_99_時間指定区分
            mca月間.対象_99_時間重複チェック = i元となる週間_データ.対象_99_時間重複チェック
            mca月間.対象_99_単価本体 = i元となる週間_データ.対象_99_単価本体
            mca月間.対象_99_単価 = i元となる週間_データ.対象_99_単価

            mca月間.対象_99_保険外事業所名 = i元となる週間_データ.対象_99_保険外事業所名
        End If

        ' This stays Integer.MinValue unless the mid-month level-change check below passes. In that case the
        ' lookups for 65, 66, 71, A1, A2, A5 and A6 receive MinValue as the day count.
        Dim i給付単位_日割数 As Integer = Integer.MinValue

        '月内最後の要介護度        
        If i請求_利用者情報.保険証情報.Is月途中の区分変更による日割が必要(i元となる週間_データ.対象_サービス種類, (71 = サービス種類 AndAlso "Ⅱ" = Mid(mca月間.対象_71_夜間訪問_介護費区分, 2, 1))) Then
            ' The days scanned here set the proration span. n開始 is the first day and n終了 the last
            ' day whose care level starts with 要支援 or 事業対象者.
            Dim n開始, n終了 As Integer
            n開始 = 0 : n終了 = 0
            ' All 31 slots are read whatever the month's length. The span counts every day between
            ' the first and last match, including any non-matching days in between. For example,
            ' 要介護 on days 1–10 and 要支援 on days 11–30 gives 11 to 30, so 20 days. If no day
            ' matches, both stay 0 and the count becomes 1.
            For i_Day As Integer = 1 To 31
                If Mid(i請求_利用者情報.保険証情報.要介護リスト(i_Day), 1, 3) = "要支援" _
                OrElse Mid(i請求_利用者情報.保険証情報.要介護リスト(i_Day), 1, 5) = "事業対象者" Then
                    If n開始 = 0 Then n開始 = i_Day
                    n終了 = i_Day
                End If
            Next
            i給付単位_日割数 = n終了 - n開始 + 1

            ' The proration flag, start day and end day are written onto the user's monthly plan
            ' object, so they last beyond this call. Another weekly entry of the same kind in the
            ' same month writes the same values again.
            With i請求_利用者情報.DB月単位情報_プラン
                Select Case サービス種類
                    Case 61 : .対象_61_給付単位_日割有無 = True : .対象_61_給付単位_日割1_開始日 = n開始 : .対象_61_給付単位_日割1_終了日 = n終了
                    Case 65 : .対象_65_給付単位_日割有無 = True : .対象_65_給付単位_日割1_開始日 = n開始 : .対象_65_給付単位_日割1_終了日 = n終了
                    Case 66 : .対象_66_給付単位_日割有無 = True : .対象_66_給付単位_日割1_開始日 = n開始 : .対象_66_給付単位_日割1_終了日 = n終了
                    Case 71 : .対象_71_給付単位_日割有無 = True : .対象_71_給付単位_日割1_開始日 = n開始 : .対象_71_給付単位_日割1_終了日 = n終了
                    Case 73 : .対象_73_給付単位_日割有無 = True : .対象_73_給付単位_日割1_開始日 = n開始 : .対象_73_給付単位_日割1_終了日 = n終了
                    Case 75 : .対象_75_給付単位_日割有無 = True : .対象_75_給付単位_日割1_開始日 = n開始 : .対象_75_給付単位_日割1_終了日 = n終了
                    Case 77 : .対象_77_給付単位_日割有無 = True : .対象_77_給付単位_日割1_開始日 = n開始 : .対象_77_給付単位_日割1_終了日 = n終了
                    Case 76 : .対象_76_給付単位_日割有無 = True : .対象_76_給付単位_日割1_開始日 = n開始 : .対象_76_給付単位_日割1_終了日 = n終了
                End Select

                ' The A-prefixed kinds are recorded separately by their first two characters. A7
                ' and A8 get proration data here but have no per-day code lookup in this method.
                If "A5" = Mid(i元となる週間_データ.対象_サービス種類, 1, 2) Then
                    .対象_A5_給付単位_日割有無 = True : .対象_A5_給付単位_日割1_開始日 = n開始 : .対象_A5_給付単位_日割1_終了日 = n終了
                ElseIf "A6" = Mid(i元となる週間_データ.対象_サービス種類, 1, 2) Then
                    .対象_A6_給付単位_日割有無 = True : .対象_A6_給付単位_日割1_開始日 = n開始 : .対象_A6_給付単位_日割1_終了日 = n終了
                ElseIf "A7" = Mid(i元となる週間_データ.対象_サービス種類, 1, 2) Then
                    .対象_A7_給付単位_日割有無 = True : .対象_A7_給付単位_日割1_開始日 = n開始 : .対象_A7_給付単位_日割1_終了日 = n終了
                ElseIf "A8" = Mid(i元となる週間_データ.対象_サービス種類, 1, 2) Then
                    .対象_A8_給付単位_日割有無 = True : .対象_A8_給付単位_日割1_開始日 = n開始 : .対象_A8_給付単位_日割1_終了日 = n終了
                End If
            End With
        End If
        ' The day number of the month's last day, for example 30 for a 30-day month. It is the
        ' upper bound of the daily loop.
        Dim n最終日 As Integer = fc.d日付関係.日付D_Int(fc.d日付関係.月末(i請求_利用者情報.請求年月_月初))

        ' The loop starts at the day number of 請求年月_月初 and builds each date from that month's year
        ' and month.
        For i日 As Integer = fc.d日付関係.日付D_Int(i請求_利用者情報.請求年月_月初) To n最終日
            Dim d日 As Date = DateSerial(fc.d日付関係.西暦Y_Int(i請求_利用者情報.請求年月_月初), fc.d日付関係.西暦M_Int(i請求_利用者情報.請求年月_月初), i日)
            Dim s日付 As String = fc.d日付関係.西暦YMD(d日)
            ' Only the first character of the weekly entry's weekday and of the day's weekday name
            ' are compared. Each day that does not match is skipped, so one weekly entry usually
            ' yields four or five monthly entries.
            If Mid(i元となる週間_データ.対象_曜日, 1, 1) = Mid(fc.d日付関係.曜日_String(d日), 1, 1) Then
            Else
                Continue For
            End If

            ' Non-insurance schedules skip the care-level filter and are generated on every
            ' matching weekday.
            If mca月間.Is保険外_スケジュール Then
                '保険外は別
            Else
                ' Preventive kinds keep only days whose level is 要支援 or 事業対象者, and non-A
                ' preventive kinds also drop 事業対象者 days. Every other kind drops both. For example,
                ' a user who is 要支援 until the 15th and 要介護 afterwards gets preventive entries up
                ' to the 15th and care entries only after it.
                If c請求_基本.Is予防サービス種類(Mid(i元となる週間_データ.対象_サービス種類, 1, 2)) Then

                    '要支援者、対象者のみ
                    If Not (Mid(i請求_利用者情報.保険証情報.要介護リスト(i日), 1, 3) = "要支援" OrElse Mid(i請求_利用者情報.保険証情報.要介護リスト(i日), 1, 5) = "事業対象者") Then
                        Continue For
                    End If

                    If Not (Mid(i元となる週間_データ.対象_サービス種類, 1, 1) = "A") Then
                        '事業に対象者は適用しない(A以外)
                        If Mid(i請求_利用者情報.保険証情報.要介護リスト(i日), 1, 5) = "事業対象者" Then
                            Continue For
                        End If
                    End If
                Else
                    If Mid(i請求_利用者情報.保険証情報.要介護リスト(i日), 1, 3) = "要支援" OrElse Mid(i請求_利用者情報.保険証情報.要介護リスト(i日), 1, 5) = "事業対象者" Then
                        Continue For
                    End If
                End If
            End If

            ' The start is the current day's date joined with the hour and minute of the weekly
            ' start time. Any date part of the weekly value is ignored.
            mca月間.サービス開始日時 = FCLib.DateJp.CDate(s日付 & " " & fc.d日付関係.時間HM(i元となる週間_データ.サービス開始日時))

            If "" = mca月間.PK_XX居宅月間 Then
                mca月間.PK_XX居宅月間 = mca月間.Getレコード名(i請求_利用者情報.氏名)
            End If

            mca月間.サービス終了日時 = FCLib.DateJp.CDate(s日付 & " " & fc.d日付関係.時間HM(i元となる週間_データ.サービス終了日時))

            ' An end time earlier than the start time means the service runs past midnight. For
            ' example, 22:00 to 06:00 on the 10th ends at 06:00 on the 11th.
            If mca月間.サービス開始日時 > mca月間.サービス終了日時 Then
                mca月間.サービス終了日時 = FCLib.DateJp.CDate(fc.d日付関係.西暦YMD(fc.d日付関係.翌日または前日(d日, 1)) & " " & fc.d日付関係.時間HM(i元となる週間_データ.サービス終了日時))
            End If
            Dim s_エラー情報 As String = ""

            ' Each numeric kind has its own lookup, called with the template's code and name
            ' fields and the day's times. For kinds 15, 16, 65, 66, 72, 74 and 78 the day's care
            ' level from 要介護リスト is also passed, so the resulting code can differ from one day to
            ' the next.
            Select Case サービス種類
                Case 11

                    Ver4対応_サービスコード.Get_11_ServiceCode(d日 _
                                    , i元となる週間_データ.対象_11_介護内容区分, i元となる週間_データ.対象_サービスコード名称, i元となる週間_データ.対象_11_二人訪問, i元となる週間_データ.対象_XX_夜朝_深夜加算, i元となる週間_データ.対象_11_事業所加算 _
                                    , ca_ジギョウショ.f_Get事象優先_事業所体制_訪問介護_サービス提供責任者体制(サービス種類, i_年月) _
                                    , mca月間.対象_サービスコード名称, mca月間.対象_サービスコード, s_エラー情報)
                Case 61
                    ' The proration argument is 1 when the weekly code name contains "日割", and
                    ' Integer.MinValue otherwise.
                    Ver4対応_サービスコード.Get_61_ServiceCode(i元となる週間_データ.対象_61_予防訪問介護_介護費区分, IIf(InStr(i元となる週間_データ.対象_サービスコード名称, "日割") > 0, 1, Integer.MinValue) _
                                , ca_ジギョウショ.f_Get事象優先_事業所体制_訪問介護_サービス提供責任者体制(サービス種類, i_年月) _
                                         , mca月間.サービス開始日時, mca月間.サービス終了日時 _
                                    , mca月間.対象_サービスコード名称, mca月間.対象_サービスコード, s_エラー情報)
                Case 15
                    ' The boolean is True only when the daily-life-care field converts to 2. The
                    ' office's facility category is looked up for the actual start time, not just
                    ' for the month.
                    Ver4対応_サービスコード.Get_15_ServiceCode(i元となる週間_データ.対象_XX_減算指定, (2 = fc.ToInt(i元となる週間_データ.対象_通所_日常生活上の世話)), i請求_利用者情報.保険証情報.要介護リスト(i日) _
                                            , mca月間.サービス開始日時, mca月間.サービス終了日時 _
                                    , mca月間.対象_サービスコード名称, mca月間.対象_サービスコード, s_エラー情報, ca_ジギョウショ.f_Get事象優先_事業所体制_施設区分(サービス種類, i_年月, mca月間.サービス開始日時), ca_ジギョウショ.詳細_通所介護_大規模事業所(mca月間.サービス開始日時) _
                                            , fc.d日付関係.西暦YM_Int(i請求_利用者情報.請求年月_月初))
                Case 16
                    Ver4対応_サービスコード.Get_16_ServiceCode( _
                                    i元となる週間_データ.対象_XX_減算指定 _
                                    , (2 = fc.ToInt(i元となる週間_データ.対象_通所_日常生活上の世話)) _
                                    , i元となる週間_データ.対象_16_生活リハ後の継続減算 _
                                    , i請求_利用者情報.保険証情報.要介護リスト(i日) _
                                    , mca月間.サービス開始日時 _
                                    , mca月間.サービス終了日時 _
                                    , mca月間.対象_サービスコード名称 _
                                    , mca月間.対象_サービスコード _
                                    , s_エラー情報 _
                                    , ca_ジギョウショ.f_Get事象優先_事業所体制_施設区分(サービス種類, i_年月) _
                                    , ca_ジギョウショ.f_Get事象優先_事業所体制_通所リハ_施設区分_病院または老健(サービス種類, i_年月), i元となる週間_データ.対象_16_リハビリマネジメント加算)
                Case 65
                    Ver4対応_サービスコード.Get_65_ServiceCode(i請求_利用者情報.保険証情報.要介護リスト(i日) _
                                    , i元となる週間_データ.対象_XX_減算指定 _
                                    , i給付単位_日割数 _
                                    , mca月間.サービス開始日時 _
                                    , mca月間.サービス終了日時 _
                                     , mca月間.対象_サービスコード名称 _
                                    , mca月間.対象_サービスコード _
                                    , s_エラー情報 _
                          )
                Case 66
                    Ver4対応_サービスコード.Get_66_ServiceCode(i請求_利用者情報.保険証情報.要介護リスト(i日) _
                                    , i元となる週間_データ.対象_XX_減算指定 _
                                    , i給付単位_日割数 _
                                    , mca月間.サービス開始日時 _
                                    , mca月間.サービス終了日時 _
                                    , mca月間.対象_サービスコード名称 _
                                    , mca月間.対象_サービスコード _
                                    , s_エラー情報 _
                                    , ca_ジギョウショ.f_Get事象優先_事業所体制_通所リハ_施設区分_病院または老健(サービス種類, i_年月) _
                                    , i元となる週間_データ.対象_66_生活行為向上リハの実施後にリハを継続した場合の減算 _
                                    )
                Case 71
                    Ver4対応_サービスコード.Get_71_ServiceCode(i元となる週間_データ.対象_71_夜間訪問_介護費区分 _
                                    , i元となる週間_データ.対象_71_夜間訪問_サービス区分 _
                                    , i給付単位_日割数 _
                                    , mca月間.サービス開始日時 _
                                    , mca月間.サービス終了日時 _
                                    , mca月間.対象_サービスコード名称 _
                                    , mca月間.対象_サービスコード _
                                    , s_エラー情報 _
                          )



                Case 72
                    Ver4対応_サービスコード.Get_72_ServiceCode( _
                                    i元となる週間_データ.対象_XX_減算指定 _
                                    , (2 = fc.ToInt(i元となる週間_データ.対象_通所_日常生活上の世話)) _
                                    , i請求_利用者情報.保険証情報.要介護リスト(i日) _
                                    , mca月間.サービス開始日時 _
                                    , mca月間.サービス終了日時 _
                                    , mca月間.対象_サービスコード名称 _
                                    , mca月間.対象_サービスコード _
                                    , s_エラー情報 _
                                    , ca_ジギョウショ.f_Get事象優先_事業所体制_施設区分(サービス種類, i_年月) _
                                    )
                Case 74
                    Ver4対応_サービスコード.Get_74_ServiceCode( _
                                    i元となる週間_データ.対象_XX_減算指定 _
                                    , (2 = fc.ToInt(i元となる週間_データ.対象_通所_日常生活上の世話)) _
                                    , i請求_利用者情報.保険証情報.要介護リスト(i日) _
                                    , mca月間.サービス開始日時 _
                                    , mca月間.サービス終了日時 _
                                    , mca月間.対象_サービスコード名称 _
                                    , mca月間.対象_サービスコード _
                                    , s_エラー情報 _
                                    , ca_ジギョウショ.f_Get事象優先_事業所体制_施設区分(サービス種類, i_年月) _
                                    )
                Case 73
                    ' Kind 73 builds a per-day care-level array from the user's insurance card,
                    ' one date at a time across the plan month. Days whose card has an empty
                    ' insured number are left unset, and slot 0 is never used. The code and name
                    ' then come from the master lookup on that input object.
                    Dim 手入力 As New c介護保険_73小規模多機能
                    Dim s73_事業体制(31) As String
                    Dim caRiyosya As cCashRiyosya = mCashManager.Get利用者情報(mca月間.FK_利用者)
                    For index日 As Integer = 1 To fc.d日付関係.日付D_Int(fc.d日付関係.月末(i請求_利用者情報.DB月単位情報_プラン.XX_対象年月_Date))
                        Dim caHosensyo As cCashHokensyo = caRiyosya.GetHokensyoInf(fc.d日付関係.西暦YMD_Date日指定(i請求_利用者情報.DB月単位情報_プラン.XX_対象年月_Date, index日), True, "")
                        If "" <> caHosensyo.HihoNo Then
                            s73_事業体制(index日) = caHosensyo.Yokaigodo
                        End If
                    Next
                    手入力.s_set週間スケジュール等To介護保険情報(caRiyosya.PK_Key, True, s73_事業体制, New List(Of c週間DB_データ)(New c週間DB_データ() {i元となる週間_データ}), i元となる週間_データ, i請求_利用者情報.DB月単位情報_プラン)

                    c介護保険_マスター情報取得.s_Get介護保険情報_コードと名称(手入力)
                    mca月間.対象_サービスコード = 手入力.dbMサービスコード
                    mca月間.対象_サービスコード名称 = 手入力.dbMサービス名称

                Case 75
                    ' Kind 75 follows the same steps as kind 73, using the preventive
                    ' multi-function input class.
                    Dim 手入力 As New c介護保険_75介護予防小規模多機能
                    Dim s75_事業体制(31) As String
                    Dim caRiyosya As cCashRiyosya = mCashManager.Get利用者情報(mca月間.FK_利用者)
                    For index日 As Integer = 1 To fc.d日付関係.日付D_Int(fc.d日付関係.月末(i請求_利用者情報.DB月単位情報_プラン.XX_対象年月_Date))
                        Dim caHosensyo As cCashHokensyo = caRiyosya.GetHokensyoInf(fc.d日付関係.西暦YMD_Date日指定(i請求_利用者情報.DB月単位情報_プラン.XX_対象年月_Date, index日), True, "")
                        If "" <> caHosensyo.HihoNo Then
                            s75_事業体制(index日) = caHosensyo.Yokaigodo
                        End If
                    Next
                    手入力.s_set週間スケジュール等To介護保険情報(caRiyosya.PK_Key, True, s75_事業体制, New List(Of c週間DB_データ)(New c週間DB_データ() {i元となる週間_データ}), i元となる週間_データ, i請求_利用者情報.DB月単位情報_プラン)
                    c介護保険_マスター情報取得.s_Get介護保険情報_コードと名称(手入力)
                    mca月間.対象_サービスコード = 手入力.dbMサービスコード
                    mca月間.対象_サービスコード名称 = 手入力.dbMサービス名称

                ' Kind 13 only copies its service type on each day. Its code and name stay as they
                ' were copied from the weekly record.
                Case 13
                    ' 看護訪問
                    mca月間.対象_13_サービス種別 = i元となる週間_データ.対象_13_サービス種別
                Case 78
                    Ver4対応_サービスコード.Get_78_ServiceCode( _
                                            i元となる週間_データ.対象_XX_減算指定 _
                                            , (2 = fc.ToInt(i元となる週間_データ.対象_通所_日常生活上の世話)) _
                                            , i請求_利用者情報.保険証情報.要介護リスト(i日) _
                                            , mca月間.サービス開始日時 _
                                            , mca月間.サービス終了日時 _
                                            , mca月間.対象_サービスコード名称 _
                                            , mca月間.対象_サービスコード _
                                            , s_エラー情報 _
                                            , ca_ジギョウショ.f_Get事象優先_事業所体制_施設区分(サービス種類, i_年月) _
                                            )
            End Select

            ' The A-prefixed kinds are handled after the numeric Select by testing their
            ' two-character prefix. A1, A2, A5 and A6 also receive the proration day count.
            If "A1" = Mid(i元となる週間_データ.対象_サービス種類, 1, 2) Then
                Ver4対応_サービスコード.Get_A1_ServiceCode( _
                                i元となる週間_データ.対象_A1_訪問型サービス_介護費区分 _
                                , i給付単位_日割数 _
                                , i元となる週間_データ.対象_11_サービス提供責任者減算 _
                                , i元となる週間_データ.Is同一建物居住減算 _
                                , mca月間.サービス開始日時 _
                                , mca月間.サービス終了日時 _
                                , mca月間.対象_サービスコード名称 _
                                 , mca月間.対象_サービスコード _
                                , s_エラー情報)

            End If
            If "A2" = Mid(i元となる週間_データ.対象_サービス種類, 1, 2) Then
                Ver4対応_サービスコード.Get_A2_ServiceCode( _
                                i元となる週間_データ.対象_A2_訪問型サービス_介護費区分 _
                                , i給付単位_日割数 _
                                , i元となる週間_データ.GetA2A6訪問型通所型サービス独自_パターン _
                                , i元となる週間_データ.対象_11_サービス提供責任者減算 _
                                , i元となる週間_データ.Is同一建物居住減算 _
                                , mca月間.サービス開始日時 _
                                , mca月間.サービス終了日時 _
                                 , mca月間.対象_サービスコード名称 _
                                , mca月間.対象_サービスコード _
                                , s_エラー情報 _
                                , mca月間.対象_総合事業_保険者番号 _
                                )
            End If
            If "A5" = Mid(i元となる週間_データ.対象_サービス種類, 1, 2) Then

                Dim nサービス区分 As Integer = 0
                Dim b行政指導対応経過措置 As Boolean = False
                Dim s対象_サービスコード As String = i元となる週間_データ.対象_サービスコード


                ' Codes whose first two characters are not 11, 80 or 90 skip the character checks
                ' and go straight to the lookup.
                Select Case Left(s対象_サービスコード, 2)
                    Case "11", "80", "90"
                    Case Else : GoTo LABEL_SKIP_A5
                End Select

                If "1" = Mid(s対象_サービスコード, 3, 1) Then
                    nサービス区分 = 1
                ElseIf "2" = Mid(s対象_サービスコード, 3, 1) Then
                    nサービス区分 = 2
                End If
                If "3" = Mid(s対象_サービスコード, 4, 1) Then
                    b行政指導対応経過措置 = True

                End If
LABEL_SKIP_A5:

                Ver4対応_サービスコード.Get_A5_ServiceCode( _
                            i請求_利用者情報.保険証情報.要介護リスト(i日) _
                            , i元となる週間_データ.対象_XX_減算指定 _
                            , i給付単位_日割数 _
                            , mca月間.サービス開始日時 _
                            , mca月間.サービス終了日時 _
                            , i元となる週間_データ.get通所型サービス_区分 _
                            , i元となる週間_データ.Is通所型サービス_回数 _
                            , mca月間.対象_サービスコード名称 _
                            , mca月間.対象_サービスコード _
                            , s_エラー情報 _
                            )
            End If


            If "A6" = Mid(i元となる週間_データ.対象_サービス種類, 1, 2) Then
                Dim b行政指導対応経過措置 As Boolean = False

                Dim s対象_サービスコード As String = i元となる週間_データ.対象_サービスコード

                Ver4対応_サービスコード.Get_A6_ServiceCode( _
                            i請求_利用者情報.保険証情報.要介護リスト(i日) _
                            , i元となる週間_データ.対象_XX_減算指定 _
                            , i元となる週間_データ.GetA2A6訪問型通所型サービス独自_パターン _
                            , i給付単位_日割数 _
                            , mca月間.サービス開始日時 _
                            , mca月間.サービス終了日時 _
                            , i元となる週間_データ.get通所型サービス_区分 _
                            , i元となる週間_データ.Is通所型サービス_回数 _
                            , mca月間.対象_サービスコード名称 _
                            , mca月間.対象_サービスコード _
                            , s_エラー情報 _
                            , mca月間.対象_総合事業_保険者番号 _
                           )

            End If


            ' A fresh object is filled from the template for each day, so the list never holds
            ' several references to the one template that keeps changing on later days.
            Dim ca月間 As New c月間DB_データ
            ca月間.Clone(mca月間)
            rc.Add(ca月間)


            mca月間.PK_XX居宅月間 = ""
        Next

        ' Entries are in date order, because days are visited in ascending order.
        Return rc
    End Function

End Class
