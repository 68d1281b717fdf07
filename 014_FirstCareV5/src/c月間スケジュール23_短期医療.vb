' Builds one billing schedule entry for a short-term medical stay. Service kind 23 is the standard
' variant and any other number is treated as preventive (予防). The constructor checks the raw
' selections, then looks up the base service code and unit count and adds one detail row per day
' of the stay. It then appends addition and reduction rows to _オプション行リスト, choosing their codes by
' the first character of the facility category. Getオプション行リスト exposes those rows by index, and the
' two DB functions copy the stored selections back into weekly and monthly records.
Option Strict Off
Option Explicit On

Imports FCLib

Public Class c月間スケジュール23_短期医療

    Inherits c請求_基本

    ''' <summary>
    ''' Shared codes for addition and reduction rows, one set for each facility family. Nothing in
    ''' this class assigns them. They must be set before any instance is built, or the option rows
    ''' the constructor adds carry no code.
    ''' </summary>
    Public Shared Code病院療養_療養環境減算 As String
    Public Shared Code病院療養_医師配置減算 As String
    Public Shared Code病院療養_サービス提供体制加算Ⅰイ As String
    Public Shared Code予防_病院療養_サービス提供体制加算Ⅰイ As String
    Public Shared Code病院療養_サービス提供体制加算Ⅰロ As String
    Public Shared Code病院療養_サービス提供体制加算Ⅱ As String
    Public Shared Code病院療養_サービス提供体制加算Ⅲ As String
    Public Shared Code病院療養_若年性認知症受入加算１ As String
    Public Shared Code病院療養_若年性認知症受入加算２ As String
    Public Shared Code病院療養_認知症緊急対応加算 As String
    Public Shared Code病院療養_処遇改善加算Ⅰ As String
    Public Shared Code病院療養_処遇改善加算Ⅱ As String
    Public Shared Code病院療養_処遇改善加算Ⅲ As String
    Public Shared Code病院療養_処遇改善加算Ⅳ As String
    Public Shared Code病院療養_処遇改善加算Ⅴ As String
    Public Shared Code病院療養_処遇改善加算Ⅰ_H2903 As String
    Public Shared Code病院療養_処遇改善加算Ⅱ_H2903 As String
    Public Shared Code病院療養_処遇改善加算Ⅲ_H2903 As String
    Public Shared Code病院療養_処遇改善加算Ⅳ_H2903 As String
    Public Shared Code病院療養_療養食加算 As String
    Public Shared Code病院療養_緊急短期入所受入加算 As String
    Public Shared Code病院療養_送迎加算 As String
    Public Shared Code病院療養_認知症専門ケア加算Ⅰ As String
    Public Shared Code病院療養_認知症専門ケア加算Ⅱ As String
    Public Shared Code予防_病院療養_認知症専門ケア加算Ⅰ As String
    Public Shared Code予防_病院療養_認知症専門ケア加算Ⅱ As String
    Public Shared Code病院療養_夜間勤務等看護加算Ⅰ As String
    Public Shared Code病院療養_夜間勤務等看護加算Ⅱ As String
    Public Shared Code病院療養_夜間勤務等看護加算Ⅲ As String
    Public Shared Code病院療養_夜間勤務等看護加算Ⅳ As String
    Public Shared Code病院療養_特定処遇改善加算Ⅰ As String
    Public Shared Code病院療養_特定処遇改善加算Ⅱ As String

    Public Shared Code診療所_設備基準減算 As String
    Public Shared Code診療所_サービス提供体制加算Ⅰイ As String
    Public Shared Code診療所_サービス提供体制加算Ⅰロ As String
    Public Shared Code診療所_サービス提供体制加算Ⅱ As String
    Public Shared Code診療所_サービス提供体制加算Ⅲ As String
    Public Shared Code診療所_若年性認知症受入加算１ As String
    Public Shared Code診療所_若年性認知症受入加算２ As String
    Public Shared Code診療所_認知症緊急対応加算 As String
    Public Shared Code診療所_処遇改善加算Ⅰ As String
    Public Shared Code診療所_処遇改善加算Ⅱ As String
    Public Shared Code診療所_処遇改善加算Ⅲ As String
    Public Shared Code診療所_処遇改善加算Ⅳ As String
    Public Shared Code診療所_処遇改善加算Ⅴ As String
    Public Shared Code診療所_処遇改善加算Ⅰ_H2903 As String
    Public Shared Code診療所_処遇改善加算Ⅱ_H2903 As String
    Public Shared Code診療所_処遇改善加算Ⅲ_H2903 As String
    Public Shared Code診療所_処遇改善加算Ⅳ_H2903 As String
    Public Shared Code診療所_緊急短期入所受入加算 As String
    Public Shared Code診療所_療養食加算 As String
    Public Shared Code診療所_送迎加算 As String
    Public Shared Code診療所_食事体制減算 As String
    Public Shared Code診療所_認知症専門ケア加算Ⅰ As String
    Public Shared Code診療所_認知症専門ケア加算Ⅱ As String
    Public Shared Code予防_診療所_認知症専門ケア加算Ⅰ As String
    Public Shared Code予防_診療所_認知症専門ケア加算Ⅱ As String
    Public Shared Code診療所_特定処遇改善加算Ⅰ As String
    Public Shared Code診療所_特定処遇改善加算Ⅱ As String

    Public Shared Code認知症_サービス提供体制加算Ⅰイ As String
    Public Shared Code認知症_サービス提供体制加算Ⅰロ As String
    Public Shared Code認知症_サービス提供体制加算Ⅱ As String
    Public Shared Code認知症_サービス提供体制加算Ⅲ As String
    Public Shared Code認知症_処遇改善加算Ⅰ As String
    Public Shared Code認知症_処遇改善加算Ⅱ As String
    Public Shared Code認知症_処遇改善加算Ⅲ As String
    Public Shared Code認知症_処遇改善加算Ⅳ As String
    Public Shared Code認知症_処遇改善加算Ⅴ As String
    Public Shared Code認知症_処遇改善加算Ⅰ_H2903 As String
    Public Shared Code認知症_処遇改善加算Ⅱ_H2903 As String
    Public Shared Code認知症_処遇改善加算Ⅲ_H2903 As String
    Public Shared Code認知症_処遇改善加算Ⅳ_H2903 As String
    Public Shared Code認知症_緊急短期入所受入加算 As String
    Public Shared Code認知症_療養食加算 As String
    Public Shared Code認知症_送迎加算 As String
    Public Shared Code認知症_特定処遇改善加算Ⅰ As String
    Public Shared Code認知症_特定処遇改善加算Ⅱ As String

    ''' <summary>
    ''' Raw selection strings for this schedule. Almost every check and branch reads only their
    ''' first character.
    ''' </summary>
    Public _要介護度 As String
    Public _s有無_日帰りショート As String = ""
    Public _s有無_30日超過 As String = ""
    Public _s居住の種類 As String = ""
    Public _s認知症行動心理症状緊急対応 As String = ""
    Public _s栄養管理の評価 As String = ""
    Public _s療養食 As String = ""
    Public _s送迎 As String = ""
    Public _s夜勤勤務条件基準外 As String = ""
    Public _sユニットケア体制未整備 As String = ""
    Public _s施設区分 As String = ""
    Public _s緊急短期入所受入加算 As String
    Public _s認知症専門ケア加算 As String
    Public mMeisyo As String
    Public mServiceCode As String
    Public mMsg As String
    ''' <summary>
    ''' Works in four steps: validate, resolve the base code and units, add daily base rows, then
    ''' add option rows. When isErrAssertなし is True, the first failing check writes ErrMsg and
    ''' returns before any row exists. Otherwise every problem is recorded as an error code and the
    ''' rows are still built.
    ''' </summary>
    Sub New(iサービス種類_番号 As Integer, isErrAssertなし As Boolean, i更新キー As String, iCash事業所情報 As cCashJigyosyo,
            ByRef i公費リスト As List(Of c請求_公費情報),
            i短期医療_施設区分 As String,
            iサービス開始_日時 As Date, iサービス終了_日時 As Date,
            i対象日_要介護度 As String, i居住の種類 As String,
            i認知症緊急対応 As String,
            i有無_日帰りショート As String, i療養食 As String,
            i送迎 As String, i30日超過 As String, i減算指定 As String,
            i夜勤勤務条件基準外 As String, iユニットケア体制未整備 As String,
            iサービス提供体制強化加算 As String,
            iIs若年性認知症受入加算 As Boolean,
            i緊急短期入所受入加算 As String,
            i処遇改善加算 As String,
            i認知症専門ケア加算 As String,
            i療養食加算日付 As String,
            i特定処遇改善加算 As String
            )

        ' Office-level data comes from the cached office record. The constructor passes constant
        ' False, Date.MinValue, Integer.MinValue and empty strings for the options that do not
        ' apply to this service.
        MyBase.New(i更新キー, iCash事業所情報.PK_サービス事業者, iCash事業所情報.事業所番号, iCash事業所情報.地域区分, iCash事業所情報.事業区分,
                   iCash事業所情報.GetMeisyoByService(),
                   iCash事業所情報.GetKobetuMeisyo(iサービス種類_番号),
                   iCash事業所情報.名称, iCash事業所情報.住所_郵便番号, iCash事業所情報.住所_都道府県 & iCash事業所情報.住所_市区町村 & iCash事業所情報.住所_その他 & iCash事業所情報.住所_その他2, iCash事業所情報.TEL, iCash事業所情報.FAX, iCash事業所情報.GetKobetuWaribiki(iサービス種類_番号),
                   i減算指定, iCash事業所情報.GetKobetuTokutiKasan(iサービス種類_番号), False, False, iサービス提供体制強化加算, iIs若年性認知症受入加算, i処遇改善加算, i特定処遇改善加算, False, en.送迎減算.不明, i短期医療_施設区分, CStr(iサービス種類_番号),
                   "", Date.MinValue, "", Date.MinValue, Nothing, Integer.MinValue)

        Dim wサービス種類名称 As String = c請求_基本.Getサービス種類名称(iサービス種類_番号, en.Getサービス種類名称_オプション.番号つき, False)
        Dim Is予防 As Boolean
        ' Only 23 counts as the standard variant. Any other service number selects the preventive
        ' codes, checks and office details.
        Is予防 = Not (23 = iサービス種類_番号)

        Dim IsErrExists As Boolean
        Dim Is要介護度_Err As Boolean
        Dim Is事業所指定 As Boolean
        Dim Isサービス開始日 As Boolean
        Dim Isサービス終了日 As Boolean
        Dim Is居住の種類_Err As Boolean
        Dim Is送迎 As Boolean
        Dim Is緊急短期 As Boolean
        Dim Is短期医療_緊急時 As Boolean
        Dim Is療養食 As Boolean
        Dim Is日帰りショート As Boolean

        Dim mサービス名称 As String
        Dim wサービスコード As String
        Dim wエラーメッセージ As String


        '事業所に相当する項目のセット
        Me._要介護度 = i対象日_要介護度
        Me.サービス開始_日時 = iサービス開始_日時
        Me.サービス終了_日時 = iサービス終了_日時
        Me._s居住の種類 = i居住の種類
        Me._s認知症行動心理症状緊急対応 = i認知症緊急対応
        Me._s有無_日帰りショート = i有無_日帰りショート

        '栄養管理の評価・療養環境・配置医師緊急時対応加算
        Dim w栄養管理の評価 As String = ""
        Dim w療養環境 As String = ""
        Dim w配置医師緊急時対応加算 As String = ""
        If Not Is予防 Then
            ' Standard and preventive offices keep separate detail fields, and only the first
            ' character of each is kept. w栄養管理の評価 actually holds the doctor-placement flag and
            ' later drives 医師配置減算. w配置医師緊急時対応加算 holds the dining-room flag and later drives
            ' 食事体制減算.
            Me._s施設区分 = iCash事業所情報.詳細_短期医療_施設区分
            w栄養管理の評価 = Mid(iCash事業所情報.詳細_短期医療_医師の配置, 1, 1)
            w療養環境 = Mid(iCash事業所情報.詳細_短期医療_療養環境, 1, 1)
            w配置医師緊急時対応加算 = Mid(iCash事業所情報.詳細_短期医療_食堂の有無, 1, 1)
        Else
            Me._s施設区分 = iCash事業所情報.詳細_介護予防短期医療_施設区分
            w栄養管理の評価 = Mid(iCash事業所情報.詳細_介護予防短期医療_医師の配置, 1, 1)
            w療養環境 = Mid(iCash事業所情報.詳細_介護予防短期医療_療養環境, 1, 1)
            w配置医師緊急時対応加算 = Mid(iCash事業所情報.詳細_介護予防短期医療_食堂の有無, 1, 1)
        End If


        '療養食
        Me._s療養食 = i療養食

        '療養食加算日付
        _s療養食_日付リスト = i療養食加算日付


        Me._s送迎 = i送迎
        Me._s有無_30日超過 = i30日超過
        ' A first character of "2" marks a schedule running past 30 days. This later switches the
        ' account code from "2" to "8".
        Me.Is30日超スケジュール = ("2" = Mid(Me._s有無_30日超過, 1, 1))

        '減算要素
        Me._s夜勤勤務条件基準外 = i夜勤勤務条件基準外
        Me._sユニットケア体制未整備 = iユニットケア体制未整備
        Me._s緊急短期入所受入加算 = i緊急短期入所受入加算
        Me._s認知症専門ケア加算 = i認知症専門ケア加算

        ErrMsg = ""

        ' The care-level check is skipped when the start date is null. The preventive variant
        ' accepts only 要支援１ or 要支援２.
        Is要介護度_Err = ((Not mAdo.IsNullDate(iサービス開始_日時)) AndAlso (i対象日_要介護度 <> "要支援１") And (i対象日_要介護度 <> "要支援２"))

        If Not Is予防 Then
            ' The standard variant replaces the preventive check and accepts only 要介護１ to 要介護５.
            Is要介護度_Err = ((Not mAdo.IsNullDate(iサービス開始_日時)) AndAlso (i対象日_要介護度 <> "要介護１") And (i対象日_要介護度 <> "要介護２") And (i対象日_要介護度 <> "要介護３") And (i対象日_要介護度 <> "要介護４") And (i対象日_要介護度 <> "要介護５"))
        End If

        ' True means no office has been chosen, because the office key is empty.
        Is事業所指定 = ("" = iCash事業所情報.PK_サービス事業者)
        Isサービス開始日 = mAdo.IsNullDate(iサービス開始_日時)
        ' The end date is an error when it is null or not strictly after the start. For example,
        ' equal start and end times fail.
        Isサービス終了日 = Not ((Not mAdo.IsNullDate(iサービス終了_日時)) AndAlso (iサービス開始_日時 < iサービス終了_日時))
        ' In this block, a day-short first character of "2" is treated as an error. The variable
        ' is reassigned with a different meaning before the rows are built.
        Is日帰りショート = ("2" = Mid(i有無_日帰りショート, 1, 1))
        ' Residence type must start with 1 to 4. It is not required when the day-short value is 4
        ' or more.
        Is居住の種類_Err = ((Mid(i居住の種類, 1, 1) <> "1") And (Mid(i居住の種類, 1, 1) <> "2") And (Mid(i居住の種類, 1, 1) <> "3") And (Mid(i居住の種類, 1, 1) <> "4")) AndAlso Not (4 <= fc.ToInt(i有無_日帰りショート, False))

        ' These flags mean "invalid". Emergency short-stay and dementia emergency must start with
        ' 1 or 2. Meals may be empty, 1 or 2. Transport must start with 1 to 4.
        Is緊急短期 = (Mid(i緊急短期入所受入加算, 1, 1) <> "1") And (Mid(i緊急短期入所受入加算, 1, 1) <> "2")
        Is短期医療_緊急時 = (Mid(i認知症緊急対応, 1, 1) <> "1") And (Mid(i認知症緊急対応, 1, 1) <> "2")
        Is療養食 = (Mid(i療養食, 1, 1) <> "") And (Mid(i療養食, 1, 1) <> "2") And (Mid(i療養食, 1, 1) <> "1")
        Is送迎 = (Mid(i送迎, 1, 1) <> "2") And (Mid(i送迎, 1, 1) <> "3") And (Mid(i送迎, 1, 1) <> "4") And (Mid(i送迎, 1, 1) <> "1")

        ' The stop-at-first-error order is care level, office, start, end, day-short, residence,
        ' transport. The emergency, meal, reduction and 30-day checks run only in the error-code
        ' branch below.
        If isErrAssertなし = True Then
            If Is要介護度_Err Then
                ErrMsg = "指定の日付は、要介護度が異なるため「" & c請求_基本.Getサービス種類名称(iサービス種類_番号, en.Getサービス種類名称_オプション.番号なし, False) & "」をスケジュールできません"
                Exit Sub
            ElseIf Is事業所指定 Then
                ErrMsg = "事業所を指定してください"
                Exit Sub
            ElseIf Isサービス開始日 Then
                ErrMsg = "開始日を指定してください"
                Exit Sub
            ElseIf Isサービス終了日 Then
                ErrMsg = "終了日を指定してください"
                Exit Sub
            ElseIf Is日帰りショート Then
                ErrMsg = "3H以上4H未満、4H以上6H未満、6H以上8H未満 のいずれかを指定してください"
                Exit Sub
            ElseIf Is居住の種類_Err Then
                ErrMsg = "居住の種類を指定してください"
                Exit Sub
            ElseIf Is送迎 Then
                ErrMsg = "送迎を指定してください"
                Exit Sub
            End If
        Else
            If Is要介護度_Err Then
                Call Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_要介護度)
            End If

            If Isサービス開始日 Then
                Call Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス開始_日時)
            End If
            If Isサービス終了日 Then
                Call Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス終了_日時)
            End If


            '居住の種類  
            If Is居住の種類_Err Then
                Call Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_短期系_居住の種類)
            End If

            '緊急短期入所受入加算（居宅として算定する場合）
            If Not Is予防 Then
                If Is緊急短期 Then
                    Call Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_短期系_緊急短期入所受入加算)
                End If
            End If

            '緊急対応加算_短期医療
            If Is短期医療_緊急時 Then
                Call Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_短期系_認知症緊急対応)
            End If

            '療養食
            If Is療養食 Then
                Call Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_短期系_療養食)
            End If

            '送迎
            If Is送迎 Then
                Call Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_短期系_送迎)
            End If


            ' A reduction setting starting with a, b or c is accepted as is. Any other non-empty
            ' value must contain なし, 超 or 欠. For example, "定員超過" passes, while "x" is flagged.
            If Mid(i減算指定, 1, 1) = "a" OrElse
                Mid(i減算指定, 1, 1) = "b" OrElse
                    Mid(i減算指定, 1, 1) = "c" Then
            Else
                If i減算指定 <> "" And InStr(i減算指定, "なし") = 0 And InStr(i減算指定, "超") = 0 And InStr(i減算指定, "欠") = 0 Then
                    Call Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_職員欠員または定員超過)
                End If
            End If


            '１ヶ月超過スケジュール
            If Mid(i30日超過, 1, 1) <> "2" And Mid(i30日超過, 1, 1) <> "1" And Mid(i30日超過, 1, 1) <> "" Then
                Call Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_短期系_30日超過)

            End If

        End If

        '********************************************************************************************************************
        '基本サービス行
        mサービス名称 = ""
        wサービスコード = ""
        wエラーメッセージ = ""
        Dim w料金単位数 As Integer = 0
        Dim w期限 As String = ""
        ' From here on, Is日帰りショート means a day-short value of 4 or more. It suppresses the dementia
        ' emergency addition.
        Is日帰りショート = (4 <= fc.ToInt(Me._s有無_日帰りショート, False))

        ' The office is fetched again from the cache by its key. Its detail fields feed the
        ' service code lookup.
        Dim kaigoMasterRecord As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(iCash事業所情報.PK_サービス事業者)
        If Not Is予防 Then
            ' Returns the service name, service code and error text through the three variables
            ' passed in. The following lines read them. The standard variant also passes whether
            ' the day-short value is 2 or more.
            Ver4対応_サービスコード.Get_23_ServiceCode(Me.サービス開始_日時,
                         Me._s居住の種類,
                         Me.対象_XX_減算指定,
                         Me._要介護度,
                         2 <= fc.ToInt(Me._s有無_日帰りショート, False),
                         Me._s有無_日帰りショート,
                         Me._s夜勤勤務条件基準外,
                         Me._sユニットケア体制未整備,
                         mサービス名称, wサービスコード, wエラーメッセージ,
                         kaigoMasterRecord.詳細_短期医療_施設区分,
                         kaigoMasterRecord.詳細_短期医療_人員区分,
                         kaigoMasterRecord.詳細_短期医療_ユニットケア体制,
                         kaigoMasterRecord.詳細_短期医療_職員欠員,
                         kaigoMasterRecord.詳細_短期医療_夜間勤務条件)
        Else
            Ver4対応_サービスコード.Get_26_ServiceCode(Me.サービス開始_日時,
                                                       Me._s居住の種類,
                                                       Me.対象_XX_減算指定,
                                                       Me._要介護度,
                                                       Me._s夜勤勤務条件基準外,
                                                       Me._sユニットケア体制未整備,
                                                       mサービス名称, wサービスコード, wエラーメッセージ,
                                                       kaigoMasterRecord.詳細_介護予防短期医療_施設区分,
                                                       kaigoMasterRecord.詳細_介護予防短期医療_人員区分,
                                                       kaigoMasterRecord.詳細_介護予防短期医療_ユニットケア体制,
                                                       kaigoMasterRecord.詳細_介護予防短期医療_職員欠員,
                                                       kaigoMasterRecord.詳細_介護予防短期医療_夜間勤務条件)
        End If

        '行なし
        If isErrAssertなし And (wエラーメッセージ <> "") Then
            ErrMsg = wエラーメッセージ
            Exit Sub
        End If

        '主たるエラーチェック（マスター系）
        If "" = wサービスコード Then
            Call Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービスコード)
        End If

        Me.サービスコード = wサービスコード
        Me.サービス名称 = Me.Convertサービス名称(mサービス名称)

        '単位数
        Call Ver4対応_サービスコード.GetKaigoMasterNameAndTanniSu(Me.サービス開始_日時,
                                             Me.サービス種類 & Me.サービスコード,
                                             mサービス名称, w料金単位数, Nothing, "")
        If ("" = mサービス名称) Then
            Call Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス名称取得不可)
        End If

        If (0 = w料金単位数) Then
            Call Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス単位数取得不可)
        End If

        Me.サービス単位数 = w料金単位数

        '公費
        Dim wLstKouhi As List(Of c請求_公費情報) = c請求_基本.Adj公費リスト(iサービス種類_番号, i公費リスト)

        '一日に一行
        Call Add明細行_日付リスト(Me, Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, wLstKouhi, True, 1, False, Nothing, "", "")

        ' The account code is "2", or "8" past 30 days. It appears in the summary key, the sort
        ' key and every option row key. For example, the summary key is 事業所番号 & ".8.1." & サービス種類 &
        ' "." & コード.
        Dim sAccountCode As String = "2"
        If Me.Is30日超スケジュール Then
            sAccountCode = "8"
        End If
        '画面表示用利用提供票根拠（基本料金行のみセット）
        Me.利用提供票用集計キー = Me.事業所番号 & "." & sAccountCode & ".1." &
                                                Me.サービス種類 & "." & Me.サービスコード

        ' With service number 23 and account code 2, the sort key starts with "2.23:59.23.".
        Me.画面表示用ソートキー = sAccountCode & ".23:59." & iサービス種類_番号 & "." & Me.FK_事業所 & "." & Me.サービスコード

        ' Option rows use the segment ".5." where the base row uses ".1.". This keeps their
        ' summary keys apart.
        Dim sAccountCode2 As String = "." & sAccountCode & ".5."

        Dim wコードメモ As String = ""
        Dim w送迎加算 As String = ""
        Dim w療養食加算 As String = ""
        Dim w緊急短期入所受入加算 As String = ""

        Dim w認知症緊急対応加算 As String
        Dim w若年性認知症受入加算１ As String
        Dim w若年性認知症受入加算２ As String
        Dim wサービス提供体制加算Ⅰイ As String
        Dim wサービス提供体制加算Ⅰロ As String
        Dim wサービス提供体制加算Ⅱ As String
        Dim wサービス提供体制加算Ⅲ As String
        Dim w認知症専門ケア加算Ⅰ As String
        Dim w認知症専門ケア加算Ⅱ As String

        ' Defaults come from the hospital codes. Only the first Ⅰイ code has a preventive twin. The
        ' facility-category Select below may overwrite any of these.
        w認知症緊急対応加算 = Me.Code病院療養_認知症緊急対応加算
        w若年性認知症受入加算１ = Me.Code病院療養_若年性認知症受入加算１
        w若年性認知症受入加算２ = Me.Code病院療養_若年性認知症受入加算２
        wサービス提供体制加算Ⅰイ = Me.Code病院療養_サービス提供体制加算Ⅰイ '予防は以下に記載
        If Is予防 Then
            wサービス提供体制加算Ⅰイ = Me.Code予防_病院療養_サービス提供体制加算Ⅰイ
        End If
        wサービス提供体制加算Ⅰロ = Me.Code病院療養_サービス提供体制加算Ⅰロ
        wサービス提供体制加算Ⅱ = Me.Code病院療養_サービス提供体制加算Ⅱ
        wサービス提供体制加算Ⅲ = Me.Code病院療養_サービス提供体制加算Ⅲ


        w認知症専門ケア加算Ⅰ = ""
        w認知症専門ケア加算Ⅱ = ""

        ' "1", "6", "A" and "C" use hospital codes, "2" and "7" use clinic codes, and "3", "8" and
        ' "B" use dementia codes. With any other character no case runs. Transport, meal and
        ' emergency short-stay codes then stay empty, and the hospital defaults above remain.
        Select Case Mid(Me._s施設区分, 1, 1)
            Case "1", "6", "A", "C"

                '#######################################################################################################################################################
                If "2" = w療養環境 Then
                    wコードメモ = Me.Code病院療養_療養環境減算

                    Me._オプション行リスト.Add(New c請求_基本(Me, wコードメモ, Me.事業所番号 & sAccountCode2 & Me.サービス種類 & "." & wコードメモ, Me.Is30日超スケジュール, en.スケジュール_算定単位.一回につき, ""))
                    Call Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, wLstKouhi, True, 1, False, Nothing, "", "")
                End If
                '#######################################################################################################################################################
                '医師配置減算
                If "2" = w栄養管理の評価 Then
                    wコードメモ = Me.Code病院療養_医師配置減算

                    Me._オプション行リスト.Add(New c請求_基本(Me, wコードメモ, Me.事業所番号 & sAccountCode2 & Me.サービス種類 & "." & wコードメモ, Me.Is30日超スケジュール, en.スケジュール_算定単位.一回につき, ""))
                    Call Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, wLstKouhi, True, 1, False, Nothing, "", "")
                End If


                Dim w加算コード As String = String.Empty
                ' The night-duty value is read as a whole number. 2, 3, 7 and 5 select additions
                ' Ⅰ, Ⅱ, Ⅲ and Ⅳ. Any other value adds no row.
                Select Case fc.ToInt(i夜勤勤務条件基準外, False)
                    Case 2 : w加算コード = Me.Code病院療養_夜間勤務等看護加算Ⅰ
                    Case 3 : w加算コード = Me.Code病院療養_夜間勤務等看護加算Ⅱ
                    Case 7 : w加算コード = Me.Code病院療養_夜間勤務等看護加算Ⅲ
                    Case 5 : w加算コード = Me.Code病院療養_夜間勤務等看護加算Ⅳ
                    Case Else
                End Select
                '加算コード
                If Not String.IsNullOrEmpty(w加算コード) Then
                    wコードメモ = w加算コード
                    Me._オプション行リスト.Add(New c請求_基本(Me, wコードメモ, Me.事業所番号 & sAccountCode2 & Me.サービス種類 & "." & wコードメモ, Me.Is30日超スケジュール, en.スケジュール_算定単位.一回につき, ""))
                    Call Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, wLstKouhi, True, 1, False, Nothing, "", "")
                End If

                w送迎加算 = Me.Code病院療養_送迎加算
                w療養食加算 = Me.Code病院療養_療養食加算
                w緊急短期入所受入加算 = Me.Code病院療養_緊急短期入所受入加算

                w認知症専門ケア加算Ⅰ = If(Is予防, Me.Code予防_病院療養_認知症専門ケア加算Ⅰ, Me.Code病院療養_認知症専門ケア加算Ⅰ)
                w認知症専門ケア加算Ⅱ = If(Is予防, Me.Code予防_病院療養_認知症専門ケア加算Ⅱ, Me.Code病院療養_認知症専門ケア加算Ⅱ)


            Case "2", "7"

                '#######################################################################################################################################################
                If "2" = w療養環境 Then
                    ' Stays starting before the given date use a fixed literal code instead of the
                    ' shared clinic code.
                    If DateJp.CDate("平成20年5月1日") <= Me.サービス開始_日時 Then
                        wコードメモ = Me.Code診療所_設備基準減算
                    Else
                        wコードメモ = "3601"
                    End If

                    Me._オプション行リスト.Add(New c請求_基本(Me, wコードメモ, Me.事業所番号 & sAccountCode2 & Me.サービス種類 & "." & wコードメモ, Me.Is30日超スケジュール, en.スケジュール_算定単位.一回につき, ""))
                    Call Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, wLstKouhi, True, 1, False, Nothing, "", "")
                End If
                '#######################################################################################################################################################
                If "2" = w配置医師緊急時対応加算 Then
                    wコードメモ = Me.Code診療所_食事体制減算

                    Me._オプション行リスト.Add(New c請求_基本(Me, wコードメモ, Me.事業所番号 & sAccountCode2 & Me.サービス種類 & "." & wコードメモ, Me.Is30日超スケジュール, en.スケジュール_算定単位.一回につき, ""))
                    Call Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, wLstKouhi, True, 1, False, Nothing, "", "")
                End If


                '送迎
                w送迎加算 = Me.Code診療所_送迎加算
                w療養食加算 = Me.Code診療所_療養食加算
                w緊急短期入所受入加算 = Me.Code診療所_緊急短期入所受入加算

                w認知症専門ケア加算Ⅰ = If(Is予防, Me.Code予防_診療所_認知症専門ケア加算Ⅰ, Me.Code診療所_認知症専門ケア加算Ⅰ)
                w認知症専門ケア加算Ⅱ = If(Is予防, Me.Code予防_診療所_認知症専門ケア加算Ⅱ, Me.Code診療所_認知症専門ケア加算Ⅱ)


                w認知症緊急対応加算 = Me.Code診療所_認知症緊急対応加算

                w若年性認知症受入加算１ = Me.Code診療所_若年性認知症受入加算１
                w若年性認知症受入加算２ = Me.Code診療所_若年性認知症受入加算２

                wサービス提供体制加算Ⅰイ = Me.Code診療所_サービス提供体制加算Ⅰイ
                wサービス提供体制加算Ⅰロ = Me.Code診療所_サービス提供体制加算Ⅰロ
                wサービス提供体制加算Ⅱ = Me.Code診療所_サービス提供体制加算Ⅱ
                wサービス提供体制加算Ⅲ = Me.Code診療所_サービス提供体制加算Ⅲ

            ' Dementia-category facilities clear the dementia emergency, young-onset and
            ' specialist care codes. The empty checks further down then skip those rows.
            Case "3", "8", "B"

                w送迎加算 = Me.Code認知症_送迎加算
                w療養食加算 = Me.Code認知症_療養食加算
                w緊急短期入所受入加算 = Me.Code認知症_緊急短期入所受入加算

                w認知症緊急対応加算 = ""
                w若年性認知症受入加算１ = ""
                w若年性認知症受入加算２ = ""
                w認知症専門ケア加算Ⅰ = ""
                w認知症専門ケア加算Ⅱ = ""
                wサービス提供体制加算Ⅰイ = Me.Code認知症_サービス提供体制加算Ⅰイ
                wサービス提供体制加算Ⅰロ = Me.Code認知症_サービス提供体制加算Ⅰロ
                wサービス提供体制加算Ⅱ = Me.Code認知症_サービス提供体制加算Ⅱ
                wサービス提供体制加算Ⅲ = Me.Code認知症_サービス提供体制加算Ⅲ
        End Select

        '#######################################################################################################################################################
        If Me.get療養食加算_合計数() > 0 Then
            wコードメモ = w療養食加算

            Me._オプション行リスト.Add(New c請求_基本(Me, wコードメモ, Me.事業所番号 & sAccountCode2 & Me.サービス種類 & "." & wコードメモ, Me.Is30日超スケジュール, en.スケジュール_算定単位.一回につき, ""))
            Call Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, wLstKouhi, True, 1, False, Nothing, "", "")
        End If

        '#######################################################################################################################################################
        If Not Is予防 Then
            wコードメモ = w緊急短期入所受入加算
            If wコードメモ <> "" Then

                Me._オプション行リスト.Add(New c請求_基本(Me, wコードメモ, Me.事業所番号 & sAccountCode2 & Me.サービス種類 & "." & wコードメモ, Me.Is30日超スケジュール, en.スケジュール_算定単位.一回につき, ""))
                If "2" = Mid(Me._s緊急短期入所受入加算, 1, 1) Then
                    Call Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, wLstKouhi, True, 1, False, Nothing, "", "")
                End If
            End If
        End If

        '送迎加算
        wコードメモ = w送迎加算
        ' The transport row is always added, even with an empty code, and it carries the raw
        ' transport selection. "2" dates it on the start day, "3" on the end day, and "4" on both.
        ' For example, a stay from the 5th to the 8th with "4" gets the 5th and the 8th.
        Me._オプション行リスト.Add(New c請求_基本(Me, wコードメモ, Me.事業所番号 & sAccountCode2 & Me.サービス種類 & "." & wコードメモ, Me.Is30日超スケジュール, en.スケジュール_算定単位.一回につき, Me._s送迎))
        If ("2" = Mid(Me._s送迎, 1, 1)) Or ("4" = Mid(Me._s送迎, 1, 1)) Then
            Call Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス開始_日時, Integer.MinValue, wLstKouhi, True, 1, False, Nothing, "", "")
        End If
        '帰り送迎加算
        If ("3" = Mid(Me._s送迎, 1, 1)) Or ("4" = Mid(Me._s送迎, 1, 1)) Then
            Call Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス終了_日時, Me.サービス終了_日時, Integer.MinValue, wLstKouhi, True, 1, False, Nothing, "", "")
        End If

        ' This sets the full stay period on the transport row, which is the last row here. These
        ' lines must stay directly after the transport row is added.
        Me._オプション行リスト(Me._オプション行リスト.Count - 1).サービス開始_日時 = Me.サービス開始_日時
        Me._オプション行リスト(Me._オプション行リスト.Count - 1).サービス終了_日時 = Me.サービス終了_日時

        '認知症緊急対応加算
        If ("" <> w認知症緊急対応加算) AndAlso (Is日帰りショート = False) Then
            If "2" = Mid(Me._s認知症行動心理症状緊急対応, 1, 1) Then
                wコードメモ = w認知症緊急対応加算

                Me._オプション行リスト.Add(New c請求_基本(Me, wコードメモ, Me.事業所番号 & sAccountCode2 & Me.サービス種類 & "." & wコードメモ, Me.Is30日超スケジュール, en.スケジュール_算定単位.月7回限度, ""))
                Call Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, wLstKouhi, True, 1, False, Nothing, "", "")
            End If
        End If

        '若年性認知症利用者受入加算
        If ("" <> w若年性認知症受入加算１) AndAlso ("2" = Mid(Me.対象_XX_若年性認知症利用者受入加算, 1, 1)) Then
            wコードメモ = w若年性認知症受入加算１

            ' Here only the first character of the day-short value is tested. Four or more selects
            ' the second young-onset code.
            If 4 <= fc.ToInt(Mid(Me._s有無_日帰りショート, 1, 1), False) Then
                wコードメモ = w若年性認知症受入加算２
            End If

            Me._オプション行リスト.Add(New c請求_基本(Me, wコードメモ, Me.事業所番号 & sAccountCode2 & Me.サービス種類 & "." & wコードメモ, Me.Is30日超スケジュール, en.スケジュール_算定単位.一回につき, ""))
            Call Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, wLstKouhi, True, 1, False, Nothing, "", "")
        End If

        'サービス提供体制加算
        If ("5" = Mid(Me.対象_XX_サービス提供体制強化, 1, 1)) Then
            wコードメモ = wサービス提供体制加算Ⅰイ

            Me._オプション行リスト.Add(New c請求_基本(Me, wコードメモ, Me.事業所番号 & sAccountCode2 & Me.サービス種類 & "." & wコードメモ, Me.Is30日超スケジュール, en.スケジュール_算定単位.一回につき, ""))
            Call Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, wLstKouhi, True, 1, False, Nothing, "", "")
        End If
        If ("2" = Mid(Me.対象_XX_サービス提供体制強化, 1, 1)) Then
            wコードメモ = wサービス提供体制加算Ⅰロ

            Me._オプション行リスト.Add(New c請求_基本(Me, wコードメモ, Me.事業所番号 & sAccountCode2 & Me.サービス種類 & "." & wコードメモ, Me.Is30日超スケジュール, en.スケジュール_算定単位.一回につき, ""))
            Call Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, wLstKouhi, True, 1, False, Nothing, "", "")
        End If
        If ("3" = Mid(Me.対象_XX_サービス提供体制強化, 1, 1)) Then
            wコードメモ = wサービス提供体制加算Ⅱ

            Me._オプション行リスト.Add(New c請求_基本(Me, wコードメモ, Me.事業所番号 & sAccountCode2 & Me.サービス種類 & "." & wコードメモ, Me.Is30日超スケジュール, en.スケジュール_算定単位.一回につき, ""))
            Call Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, wLstKouhi, True, 1, False, Nothing, "", "")
        End If
        If ("4" = Mid(Me.対象_XX_サービス提供体制強化, 1, 1)) Then
            wコードメモ = wサービス提供体制加算Ⅲ

            Me._オプション行リスト.Add(New c請求_基本(Me, wコードメモ, Me.事業所番号 & sAccountCode2 & Me.サービス種類 & "." & wコードメモ, Me.Is30日超スケジュール, en.スケジュール_算定単位.一回につき, ""))
            Call Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, wLstKouhi, True, 1, False, Nothing, "", "")
        End If


        '認知症専門ケア加算
        If ("" <> w認知症専門ケア加算Ⅰ) AndAlso ("2" = Mid(Me._s認知症専門ケア加算, 1, 1)) Then
            wコードメモ = w認知症専門ケア加算Ⅰ

            Me._オプション行リスト.Add(New c請求_基本(Me, wコードメモ, Me.事業所番号 & sAccountCode2 & Me.サービス種類 & "." & wコードメモ, Me.Is30日超スケジュール, en.スケジュール_算定単位.一回につき, ""))
            Call Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, wLstKouhi, True, 1, False, Nothing, "", "")
        End If
        If ("" <> w認知症専門ケア加算Ⅱ) AndAlso ("3" = Mid(Me._s認知症専門ケア加算, 1, 1)) Then
            wコードメモ = w認知症専門ケア加算Ⅱ

            Me._オプション行リスト.Add(New c請求_基本(Me, wコードメモ, Me.事業所番号 & sAccountCode2 & Me.サービス種類 & "." & wコードメモ, Me.Is30日超スケジュール, en.スケジュール_算定単位.一回につき, ""))
            Call Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, wLstKouhi, True, 1, False, Nothing, "", "")
        End If
        '********************************************************************************************************************
    End Sub

    ''' <summary>
    ''' Returns Nothing for an index outside the list, for example -1 or Count, rather than
    ''' throwing.
    ''' </summary>
    Public Overrides Function Getオプション行リスト(i行番号 As Integer) As c請求_基本

        If (0 <= i行番号) AndAlso (i行番号 < Me._オプション行リスト.Count) Then
            Getオプション行リスト = Me._オプション行リスト(i行番号)
        Else
            Getオプション行リスト = Nothing
        End If
    End Function


    ''' <summary>
    ''' Although declared after the constructor, the field initializer runs before the constructor
    ''' body. The list therefore exists when the rows are added.
    ''' </summary>
    Public _オプション行リスト As New List(Of c請求_基本)
    ''' <summary>
    '''スケジュールから　週間DBデータ設定
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overrides Function スケジュールから週間DBデータ設定() As c週間DB_データ
        ' The weekly record carries only the service kind.
        Dim ret As New c週間DB_データ
        ret.対象_サービス種類 = Me.サービス種類

        Return ret
    End Function

    Public Overrides Function スケジュールから月間DBデータ設定(i日付 As Integer) As c月間DB_データ
        Dim ret As New c月間DB_データ

        ret.対象_サービス種類 = Me.サービス種類
        ' The emergency short-stay selection is copied only for service kind 23, matching the
        ' standard-only row above.
        Select Case fc.ToInt(Me.サービス種類, False)
            Case 23
                ret.対象_短期_緊急短期入所受入加算 = Me._s緊急短期入所受入加算
            Case Else
        End Select

        ret.対象_短期_療養食 = Me._s療養食
        ret.対象_短期XX_療養食加算日付情報 = Me._s療養食_日付リスト
        ret.対象_短期_送迎 = Me._s送迎
        ret.対象_短期_認知症行動心理症状緊急対応 = Me._s認知症行動心理症状緊急対応

        ret.対象_XX_サービス提供体制強化加算 = Me.対象_XX_サービス提供体制強化
        ret.対象_XX_若年性認知症利用者受入加算 = Me.対象_XX_若年性認知症利用者受入加算
        ret.対象_短期_認知症専門ケア加算 = Me._s認知症専門ケア加算
        ret.対象_短期_夜勤勤務条件基準外 = Me._s夜勤勤務条件基準外

        Return ret
    End Function
End Class
