''' <summary>
''' Turns one scheduled short-term stay into billing rows: a main row for the stay plus one option
''' row for each add-on or deduction selected. The constructor first checks the inputs. When
''' isErrAssertなし is True, the first failure sets ErrMsg and stops construction; otherwise each
''' failure is recorded with Set請求_基本_エラーコード and building goes on. It then resolves the main service
''' code and unit count, adds date details, and appends option rows to _オプション行リスト, reading the
''' Shared Code fields as their service codes. Getオプション行リスト returns those rows by index, and
''' スケジュールから月間DBデータ設定 copies the stored selection strings into a monthly record.
''' </summary>
Public Class c月間スケジュール21_短期生活
    Inherits FirstCareV5.c請求_基本

    ''' <summary>
    ''' 機能訓練体制加算
    ''' </summary>
    Public Shared Code機能訓練体制加算 As String
    ''' <summary>
    ''' 認知症行動心理症状緊急対応
    ''' </summary>
    Public Shared Code認知症緊急対応加算 As String
    ''' <summary>
    ''' 若年性認知症利用者受入加算
    ''' </summary>
    Public Shared Code若年性認知症利用者受入加算 As String
    ''' <summary>
    ''' 送迎加算
    ''' </summary>
    Public Shared Code送迎加算 As String
    ''' <summary>
    ''' 療養食加算
    ''' </summary>
    Public Shared Code療養食加算 As String
    ''' <summary>
    ''' 看護体制加算Ⅰイ
    ''' </summary>
    Public Shared Code看護体制加算Ⅰ As String
    ''' <summary>
    ''' 看護体制加算Ⅱイ
    ''' </summary>
    Public Shared Code看護体制加算Ⅱ As String
    ''' <summary>
    ''' 看護体制加算Ⅰロ
    ''' </summary>
    Public Shared Code看護体制加算Ⅲ１ As String
    ''' <summary>
    ''' 看護体制加算Ⅱロ
    ''' </summary>
    Public Shared Code看護体制加算Ⅲ２ As String
    ''' <summary>
    ''' 看護体制加算Ⅰハ
    ''' </summary>
    Public Shared Code看護体制加算Ⅳ１ As String
    ''' <summary>
    ''' 看護体制加算Ⅱハ
    ''' </summary>
    Public Shared Code看護体制加算Ⅳ２ As String
    ''' <summary>
    ''' 夜勤職員配置加算Ⅰ
    ''' </summary>
    Public Shared Code夜勤職員配置加算Ⅰ As String
    ''' <summary>
    ''' 夜勤職員配置加算Ⅱ
    ''' </summary>
    Public Shared Code夜勤職員配置加算Ⅱ As String
    ''' <summary>
    ''' 夜勤職員配置加算Ⅲ
    ''' </summary>
    Public Shared Code夜勤職員配置加算Ⅲ As String
    ''' <summary>
    ''' 夜勤職員配置加算Ⅳ
    ''' </summary>
    Public Shared Code夜勤職員配置加算Ⅳ As String

    ''' <summary>
    ''' 在宅重度系 Ｈ27.4から （該当者多数の場合は、2番目から）
    ''' </summary>
    Public Shared Code在宅中重度受入加算１ As String
    ''' <summary>
    ''' 在宅重度系 Ｈ27.4から （該当者多数の場合は、2番目から）
    ''' </summary>
    Public Shared Code在宅中重度受入加算２ As String
    ''' <summary>
    ''' 在宅重度系 Ｈ27.4から （該当者多数の場合は、2番目から）
    ''' </summary>
    Public Shared Code在宅中重度受入加算３ As String
    ''' <summary>
    ''' 在宅重度系 Ｈ27.4から （該当者多数の場合は、2番目から）
    ''' </summary>
    Public Shared Code在宅中重度受入加算４ As String

    ''' <summary>
    ''' サービス提供体制強化加算 Ｈ30.4から
    ''' </summary>
    Public Shared Codeサービス提供体制加算Ⅰイ As String
    ''' <summary>
    ''' サービス提供体制強化加算 Ｈ30.4から
    ''' </summary>
    Public Shared Codeサービス提供体制加算Ⅰロ As String
    ''' <summary>
    ''' サービス提供体制強化加算　Ｈ30.4から
    ''' </summary>
    Public Shared Codeサービス提供体制加算Ⅱ As String
    ''' <summary>
    ''' サービス提供体制強化加算　Ｈ30.4から
    ''' </summary>
    Public Shared Codeサービス提供体制加算Ⅲ As String


    ''' <summary>
    ''' 緊急短期入所体制確保加算
    ''' </summary>
    Public Shared Code緊急短期入所体制確保加算 As String
    ''' <summary>
    ''' 緊急短期入所受入加算
    ''' </summary>
    Public Shared Code緊急短期入所受入加算 As String

    ''' <summary>
    ''' 個別機能訓練加算
    ''' </summary>
    Public Shared Code個別機能訓練加算 As String

    ''' <summary>
    ''' 医療連携強化加算
    ''' </summary>
    Public Shared Code医療連携強化加算 As String
    ''' <summary>
    ''' 長期利用減算
    ''' </summary>
    Public Shared Code長期利用減算 As String
    ''' <summary>
    ''' 処遇改善加算Ⅰ
    ''' </summary>
    Public Shared Code処遇改善加算Ⅰ As String
    ''' <summary>
    ''' 処遇改善加算Ⅱ
    ''' </summary>
    Public Shared Code処遇改善加算Ⅱ As String
    ''' <summary>
    ''' 処遇改善加算Ⅲ
    ''' </summary>
    Public Shared Code処遇改善加算Ⅲ As String
    ''' <summary>
    ''' 処遇改善加算Ⅳ
    ''' </summary>
    Public Shared Code処遇改善加算Ⅳ As String
    ''' <summary>
    ''' 処遇改善加算Ⅴ
    ''' </summary>
    Public Shared Code処遇改善加算Ⅴ As String

    ''' <summary>
    ''' 処遇改善加算Ⅰ
    ''' </summary>
    Public Shared Code処遇改善加算Ⅰ_H2903 As String
    ''' <summary>
    ''' 処遇改善加算Ⅱ
    ''' </summary>
    Public Shared Code処遇改善加算Ⅱ_H2903 As String
    ''' <summary>
    ''' 処遇改善加算Ⅲ
    ''' </summary>
    Public Shared Code処遇改善加算Ⅲ_H2903 As String
    ''' <summary>
    ''' 処遇改善加算Ⅳ
    ''' </summary>
    Public Shared Code処遇改善加算Ⅳ_H2903 As String

    ''' <summary>
    ''' 短期生活共生型サービス
    ''' </summary>
    Public Shared Code短期生活共生型サービス As String
    ''' <summary>
    ''' 生活相談員配置等加算
    ''' </summary>
    Public Shared Code生活相談員配置等加算 As String
    ''' <summary>
    ''' 生活機能向上連携加算Ⅰ
    ''' </summary>
    Public Shared Code生活機能向上連携加算１ As String
    ''' <summary>
    ''' 生活機能向上連携加算Ⅱ
    ''' </summary>
    Public Shared Code生活機能向上連携加算２ As String
    ''' <summary>
    ''' 認知症専門ケア加算（Ⅰ）
    ''' </summary>
    Public Shared Code認知症専門ケア加算Ⅰ As String
    ''' <summary>
    ''' 認知症専門ケア加算（Ⅱ）
    ''' </summary>
    Public Shared Code認知症専門ケア加算Ⅱ As String

#Region "R3.4から"
    ''特定処遇改善加算
    Public Shared Code特定処遇改善加算Ⅰ As String
    Public Shared Code特定処遇改善加算Ⅱ As String
#End Region

#Region "クラス変数"
    ''' <summary>
    ''' Care level for the target day as text. The constructor compares it with exact strings such
    ''' as "要介護１" and passes it to the service-code lookup.
    ''' </summary>
    Public _要介護度 As String

    ''' <summary>
    ''' The option fields below keep the raw selection strings, and only their first character is
    ''' tested. In most cases "2" means the add-on applies. Fields without an initializer stay
    ''' Nothing until the constructor assigns them.
    ''' </summary>
    Public _s有無_30日超過 As String = ""
    Public _s居住の種類 As String = ""
    Public _s機能訓練 As String = ""
    Public _s在宅中重度者受入 As String = ""
    Public _s療養食 As String = ""
    Public _s送迎 As String = ""
    Public _s夜勤勤務条件基準外 As String = ""
    Public _sユニットケア体制未整備 As String = ""
    Public _s看護体制加算ⅠorⅢ As String = ""
    Public _s看護体制加算ⅡorⅣ As String = ""
    Public _s夜勤職員配置加算 As String = ""
    ''' <summary>
    ''' A first character of "2" adds the dementia emergency response row, counted with the monthly
    ''' seven-time limit unit.
    ''' </summary>
    Public _s認知症行動心理症状緊急対応 As String
    Public _s緊急短期入所受入加算 As String
    Public _s個別機能訓練加算 As String

    ''' <summary>
    ''' This date list is passed to the detail builder only for the 個別機能訓練加算 row, in the slot the
    ''' other rows leave empty.
    ''' </summary>
    Public _s個別機能訓練_日付リスト As String
    Public _s医療連携強化加算 As String
    Public _s長期利用減算 As String
    Public _s生活機能向上連携加算 As String


    ''' <summary>
    ''' "2" selects 認知症専門ケア加算Ⅰ and "3" selects Ⅱ. "1" passes validation but adds no row.
    ''' </summary>
    Public _s認知症専門ケア加算 As String '' 30.3から　3020
    Public _s生活相談員配置等加算 As String 'H30.4
    ''' <summary>
    ''' When this converts to 2, the 看護体制 Ⅲ and Ⅳ tiers use their "２" codes. Any other value uses
    ''' the "１" codes.
    ''' </summary>
    Public _s定員数区分 As String
#End Region

    ''' <summary>
    ''' オプション行リスト
    ''' </summary>
    Public _オプション行リスト As New List(Of c請求_基本)

    ''' <summary>
    ''' Bounds-checked access to the option rows built by the constructor. A negative index, or one
    ''' at or past Count, returns Nothing instead of throwing, so callers can loop until they get
    ''' Nothing.
    ''' </summary>
    Public Overrides Function Getオプション行リスト(ByVal i行番号 As Integer) As c請求_基本
        If 0 <= i行番号 AndAlso i行番号 < Me._オプション行リスト.Count Then
            Return Me._オプション行リスト(i行番号)
        End If
        Return Nothing
    End Function


    ''' <summary>
    ''' Only the service type is copied into the weekly record. The With block sets nothing, so
    ''' every other weekly field keeps its default.
    ''' </summary>
    Public Overrides Function スケジュールから週間DBデータ設定() As c週間DB_データ

        Dim week_db As New c週間DB_データ

        week_db.対象_サービス種類 = Me.サービス種類


        With week_db

        End With


        Return week_db
    End Function

    ''' <summary>
    ''' Builds the monthly record from this row's stored selections. The i日付 argument is not read,
    ''' so the result is the same for every day.
    ''' </summary>
    Public Overrides Function スケジュールから月間DBデータ設定(ByVal i日付 As Integer) As c月間DB_データ
        Dim MONTHli_db As New c月間DB_データ
        MONTHli_db.対象_サービス種類 = Me.サービス種類
        ' Nursing, night-staff, heavy-care, emergency-admission, medical-link and long-stay
        ' selections are copied only when the service type converts to 21. For other types those
        ' monthly fields keep their defaults.
        Select Case FCLib.fc.ToInt(Me.サービス種類, False)
            Case 21
                With MONTHli_db
                    .対象_短期_夜勤職員配置 = _s夜勤職員配置加算
                    .対象_21_看護体制ⅠorⅢ = _s看護体制加算ⅠorⅢ
                    .対象_21_看護体制ⅡorⅣ = _s看護体制加算ⅡorⅣ
                    .対象_21_在宅中重度者受入 = _s在宅中重度者受入
                    .対象_短期_緊急短期入所受入加算 = _s緊急短期入所受入加算
                    .対象_21_医療連携強化加算 = _s医療連携強化加算
                    .対象_21_長期利用減算 = _s長期利用減算
                End With
        End Select
        ' These fields are copied for every service type, including the date lists for 療養食 and
        ' 個別機能訓練, so the monthly data can rebuild the same option rows.
        With MONTHli_db
            .対象_短期_送迎 = Me._s送迎
            .対象_21_機能訓練 = Me._s機能訓練
            .対象_短期_療養食 = Me._s療養食
            .対象_短期XX_療養食加算日付情報 = Me._s療養食_日付リスト
            .対象_短期_認知症行動心理症状緊急対応 = _s認知症行動心理症状緊急対応
            .対象_XX_サービス提供体制強化加算 = Me.対象_XX_サービス提供体制強化
            .対象_XX_若年性認知症利用者受入加算 = Me.対象_XX_若年性認知症利用者受入加算

            .対象_21_個別機能訓練加算 = _s個別機能訓練加算
            .対象_XX_個別機能訓練加算日付情報 = _s個別機能訓練_日付リスト

            .対象_短期_共生型 = Me._s共生型
            .対象_短期_認知症専門ケア加算 = Me._s認知症専門ケア加算 '3020
            .対象_短期_生活相談員配置等加算 = _s生活相談員配置等加算
            .対象_XX_生活機能向上連携加算 = _s生活機能向上連携加算

            .対象_短期_定員数区分 = _s定員数区分
        End With

        Return MONTHli_db
    End Function

    ''' <summary>
    ''' The parameters are the raw selection strings from the schedule screen. iList月間DB_データ is used
    ''' only to choose between the two 生活機能向上連携加算 codes, and it may be Nothing.
    ''' </summary>
    Public Sub New(ByVal iサービス種類_番号 As Integer, ByVal isErrAssertなし As Boolean,
                    ByVal i更新キー As String, ByVal iCash事業所情報 As cCashJigyosyo,
                    ByRef i公費リスト As List(Of c請求_公費情報),
                    ByVal iサービス開始_日時 As DateTime, ByVal iサービス終了_日時 As DateTime,
                    ByVal i対象日_要介護度 As String,
                    ByVal i居住の種類 As String,
                    ByVal i機能訓練 As String, ByVal i在宅中重度者受入 As String, ByVal i療養食 As String, ByVal i送迎 As String,
                    ByVal i看護体制加算1 As String, ByVal i看護体制加算2 As String, ByVal i夜勤職員配置加算 As String, ByVal i認知症行動心理症状緊急対応 As String,
                    i30日超過 As String, i減算指定 As String,
                    ByVal i夜勤勤務条件基準外 As String, ByVal iユニットケア体制未整備 As String, ByVal iサービス提供体制強化加算 As String, ByVal iIs若年性認知症受入加算 As Boolean,
                    ByVal i緊急短期入所受入加算 As String,
                    ByVal i個別機能訓練加算 As String, ByVal i個別機能訓練_日付リスト As String, ByVal i医療連携強化加算 As String, ByVal i長期利用減算 As String,
                    ByVal i処遇改善加算 As String,
                    ByVal i認知症専門ケア加算 As String, '' H30.3まで短生
                    ByVal i生活相談員配置等加算 As String, ByVal i生活機能向上連携加算 As String, ByVal i共生型 As String,
                    ByVal i療養食加算日付 As String,
                    ByVal i定員数区分 As String,
                    ByVal i特定処遇改善加算 As String,
                    Optional ByVal iList月間DB_データ As List(Of c月間DB_データ) = Nothing)


        ' The base row takes its office identity, names, address and discount settings from the
        ' cached office record. The address is the four address parts joined with no separator,
        ' and the service type number is passed as its string form.
        MyBase.New(i更新キー, iCash事業所情報.PK_サービス事業者,
            iCash事業所情報.事業所番号, iCash事業所情報.地域区分, iCash事業所情報.事業区分,
            iCash事業所情報.GetMeisyoByService, iCash事業所情報.GetKobetuMeisyo(iサービス種類_番号),
            iCash事業所情報.名称,
            iCash事業所情報.住所_郵便番号,
            iCash事業所情報.住所_都道府県 & iCash事業所情報.住所_市区町村 & iCash事業所情報.住所_その他 & iCash事業所情報.住所_その他2,
            iCash事業所情報.TEL, iCash事業所情報.FAX,
            iCash事業所情報.GetKobetuWaribiki(iサービス種類_番号),
            i減算指定, iCash事業所情報.GetKobetuTokutiKasan(iサービス種類_番号),
            False, False, iサービス提供体制強化加算, iIs若年性認知症受入加算, i処遇改善加算, i特定処遇改善加算,
            False, en.送迎減算.不明, "", CStr(iサービス種類_番号), "", DateTime.MinValue, "", DateTime.MinValue, Nothing, Int32.MinValue
            )

        Dim サービス種類表示区分_21_ As String = Getサービス種類名称(iサービス種類_番号, en.Getサービス種類名称_オプション.番号つき, False)
        ' Ho杉 is True for every service type number other than 21. It selects the 24 service-code
        ' lookup, the care-level rule for 要支援, and skips the options that only type 21 adds.
        Dim Ho杉 As Boolean = (21 <> iサービス種類_番号)

        With Me
            ._要介護度 = i対象日_要介護度
            .サービス開始_日時 = iサービス開始_日時
            .サービス終了_日時 = iサービス終了_日時

            ._s居住の種類 = i居住の種類
            ._s機能訓練 = i機能訓練
            ._s在宅中重度者受入 = i在宅中重度者受入
            ._s療養食 = i療養食
            ._s療養食_日付リスト = i療養食加算日付
            ._s送迎 = i送迎
            ._s看護体制加算ⅠorⅢ = i看護体制加算1
            ._s看護体制加算ⅡorⅣ = i看護体制加算2
            ._s夜勤職員配置加算 = i夜勤職員配置加算
            ._s認知症行動心理症状緊急対応 = i認知症行動心理症状緊急対応

            ._s有無_30日超過 = i30日超過

            ' Is30日超スケジュール is True only when the first character is "2". It later switches the
            ' aggregation unit in both keys from "2" to "8".
            Me.Is30日超スケジュール = ("2" = Mid(._s有無_30日超過, 1, 1))  ''30日超えスケジュール用区分として使用 '' スケジュールID 1:通常、2:30日超

            ._s夜勤勤務条件基準外 = i夜勤勤務条件基準外
            ._sユニットケア体制未整備 = iユニットケア体制未整備

            ._s緊急短期入所受入加算 = i緊急短期入所受入加算
            ._s個別機能訓練加算 = i個別機能訓練加算
            ._s個別機能訓練_日付リスト = i個別機能訓練_日付リスト
            ._s医療連携強化加算 = i医療連携強化加算
            ._s長期利用減算 = i長期利用減算
            ._s共生型 = i共生型 '短期生活のみ 7月から
            ._s認知症専門ケア加算 = i認知症専門ケア加算 '' ３０．３まで短生
            ._s生活相談員配置等加算 = i生活相談員配置等加算
            ._s生活機能向上連携加算 = i生活機能向上連携加算
            ._s定員数区分 = i定員数区分

            Me.ErrMsg = ""

            Dim sエラーメッセージ要因_要介護度 As String
            ' For non-21 types the check fails only when a start date exists and the level is
            ' neither 要支援１ nor 要支援２. A null start date never sets this flag, because the
            ' start-date check reports it instead.
            Dim IsError_サービス介護度区分 As Boolean = (Not (FCLib.mAdo.isNullDate(iサービス開始_日時) OrElse (i対象日_要介護度 = "要支援１"))) And (Not (i対象日_要介護度 = "要支援２"))
            ' For type 21 the same rule applies, but the accepted levels are 要介護１ through 要介護５.
            ' For example, 要支援２ with a valid start date sets the error.
            If Not Ho杉 Then IsError_サービス介護度区分 = (Not (FCLib.mAdo.isNullDate(iサービス開始_日時) OrElse (i対象日_要介護度 = "要介護１"))) And (Not (i対象日_要介護度 = "要介護２")) And (Not (i対象日_要介護度 = "要介護３")) And (Not (i対象日_要介護度 = "要介護４")) And (Not (i対象日_要介護度 = "要介護５"))
            Dim IsErrEmpty_事業所 As Boolean = "" = iCash事業所情報.PK_サービス事業者
            Dim IsError_サービス開始 As Boolean = FCLib.mAdo.isNullDate(iサービス開始_日時)
            ' The end check fails when the end date is null or is not strictly after the start. A
            ' stay that starts and ends at the same moment counts as an error.
            Dim IsError_サービス終了 As Boolean = Not (Not (FCLib.mAdo.isNullDate(iサービス終了_日時)) AndAlso (iサービス開始_日時 < iサービス終了_日時))
            ' The residence type must begin with "1" to "4". An empty string fails, because Left
            ' returns "" and that matches none of them.
            Dim IsErrEmpty_居住の種類 As Boolean = ((Not ("1" = Left(i居住の種類, 1))) And (Not ("2" = Left(i居住の種類, 1))) And (Not ("3" = Left(i居住の種類, 1))) And (Not ("4" = Left(i居住の種類, 1))))
            Dim IsError機能訓練 As Boolean = (Not ("1" = Left(i機能訓練, 1))) And (Not ("2" = Left(i機能訓練, 1)))
            Dim IsError_緊急短期入所受入加算 As Boolean = (Not ("1" = Left(i緊急短期入所受入加算, 1))) And (Not ("2" = Left(i緊急短期入所受入加算, 1)))
            ' Unlike the other checks, meal therapy also accepts an empty value. Only a first
            ' character other than "", "1" or "2" is an error.
            Dim IsError_療養食 As Boolean = (Not ("" = Left(i療養食, 1))) And (Not ("2" = Left(i療養食, 1))) And (Not ("1" = Left(i療養食, 1)))
            Dim IsError_送迎 As Boolean = (Not ("1" = Left(i送迎, 1))) And (Not ("2" = Left(i送迎, 1))) And (Not ("3" = Left(i送迎, 1))) And (Not ("4" = Left(i送迎, 1)))
            Dim IsError_在宅中重度者受入 As Boolean = (Not ("1" = Left(i在宅中重度者受入, 1))) And (Not ("2" = Left(i在宅中重度者受入, 1)))
            Dim IsError_認知症専門ケア加算 As Boolean = (Not ("1" = Left(i認知症専門ケア加算, 1))) And (Not ("2" = Left(i認知症専門ケア加算, 1))) And (Not ("3" = Left(i認知症専門ケア加算, 1)))
            ' In this branch the checks run in a fixed priority order, and the first one that
            ' fails sets ErrMsg and returns before any service code is resolved. 機能訓練, 療養食 and the
            ' other flag checks are not tested in this branch.
            If isErrAssertなし Then

                If IsError_サービス介護度区分 Then
                    sエラーメッセージ要因_要介護度 = "要介護度が異なる"
                    ' An empty care level means no insured card was found for the day, so the
                    ' message names that cause instead of a level mismatch.
                    If i対象日_要介護度 = "" Then
                        sエラーメッセージ要因_要介護度 = "被保険者証が存在しない"
                    End If
                    ErrMsg = "指定の日付は、" & sエラーメッセージ要因_要介護度 & "ため「" & Getサービス種類名称(iサービス種類_番号, en.Getサービス種類名称_オプション.番号なし, False) & "」をスケジュールできません"
                    Return
                ElseIf IsErrEmpty_事業所 Then
                    ErrMsg = "事業所を指定してください" : Return
                ElseIf IsError_サービス開始 Then
                    ErrMsg = "開始日を指定してください" : Return
                ElseIf IsError_サービス終了 Then
                    ErrMsg = "終了日を指定してください" : Return
                ElseIf IsErrEmpty_居住の種類 Then
                    ErrMsg = "居住の種類を指定してください" : Return
                ElseIf IsError_送迎 Then
                    ErrMsg = "送迎を指定してください" : Return
                ElseIf IsError_認知症専門ケア加算 Then
                    ErrMsg = "認知症専門ケア加算を指定してください" : Return
                End If

            Else

                ' Without assertion every failing check is recorded and construction continues.
                ' One row can therefore carry several error codes and still get its details and
                ' options.
                If IsError_サービス介護度区分 Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_要介護度)
                If IsError_サービス開始 Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス開始_日時)
                If IsError_サービス終了 Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス終了_日時)
                If IsErrEmpty_居住の種類 Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_短期系_居住の種類)

                If IsError機能訓練 Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_短期系_機能訓練)
                ' 緊急短期入所受入加算 and 在宅中重度者受入 are validated only for type 21, matching the options
                ' that only type 21 adds.
                If Not Ho杉 Then
                    If IsError_緊急短期入所受入加算 Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_短期系_緊急短期入所受入加算)
                End If

                If IsError_療養食 Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_短期系_療養食)
                If IsError_送迎 Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_短期系_送迎)

                ' A non-empty reduction setting must contain "なし", "超" or "欠". For example, "欠員"
                ' passes, while any other non-empty text records the staff-shortage or
                ' over-capacity error.
                If (i減算指定 <> "") And (0 = InStr(i減算指定, "なし") And 0 = InStr(i減算指定, "超") And 0 = InStr(i減算指定, "欠")) Then
                    Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_職員欠員または定員超過)
                End If

                If Not Ho杉 Then
                    If IsError_在宅中重度者受入 Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_短期系_在宅中重度者受入)
                End If

                ' The 30-day-over marker may be empty or begin with "1" or "2". Any other first
                ' character records an error, but Is30日超スケジュール was already set to False above.
                If (("2" <> Left(i30日超過, 1)) And ("1" <> Left(i30日超過, 1)) And ("" <> Left(i30日超過, 1))) Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_短期系_30日超過)

            End If

            '== サービス詳細内容 =================================================
            Dim sサービス単位_内容 As String = ""
            Dim sサービスコード_内容 As String = ""
            Dim s内容警告 As String = ""
            Dim iサービス単位数_内容 As Integer = 0
            Dim sサービス詳細内容_内容 As String = ""
            ' The office is fetched again from the cache by its key, so the short-stay detail
            ' settings passed to the code lookup come from the cached record, not from iCash事業所情報.
            Dim c_サービス事業所 As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(iCash事業所情報.PK_サービス事業者)

            ' The unit name, service code and warning variables are passed in empty. After the
            ' call the code reads them as the lookup's results, with type 21 using the short-stay
            ' detail settings and other types the preventive ones.
            If Not Ho杉 Then
                Ver4対応_サービスコード.Get_21_ServiceCode(.サービス開始_日時, ._s居住の種類, .対象_XX_減算指定, ._要介護度, ._s夜勤勤務条件基準外, ._sユニットケア体制未整備, sサービス単位_内容, sサービスコード_内容, s内容警告,
                                                            c_サービス事業所.詳細_短期生活_施設区分, c_サービス事業所.詳細_短期生活_ユニットケア体制, c_サービス事業所.詳細_短期生活_職員欠員, c_サービス事業所.詳細_短期生活_夜間勤務条件)
            Else
                Ver4対応_サービスコード.Get_24_ServiceCode(.サービス開始_日時, ._s居住の種類, .対象_XX_減算指定, ._要介護度, ._s夜勤勤務条件基準外, ._sユニットケア体制未整備, sサービス単位_内容, sサービスコード_内容, s内容警告,
                                                        c_サービス事業所.詳細_介護予防短期生活_施設区分, c_サービス事業所.詳細_介護予防短期生活_ユニットケア体制, c_サービス事業所.詳細_介護予防短期生活_職員欠員, c_サービス事業所.詳細_介護予防短期生活_夜間勤務条件)
            End If


            ' A lookup warning stops construction only when assertion is on. Otherwise the warning
            ' is ignored and the row is built from whatever code came back.
            If isErrAssertなし And (Not ("" = s内容警告)) Then
                ErrMsg = s内容警告
                Exit Sub
            Else
                ' An empty service code records an error, but the row is still filled with that
                ' empty code and its details are still added.
                If ("" = sサービスコード_内容) Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービスコード)
                Me.サービスコード = sサービスコード_内容
                ' The name is taken from the first lookup's unit text. The master lookup below
                ' then overwrites sサービス単位_内容, and that newer value is what the night-staff check
                ' later searches for "ユ".
                Me.サービス名称 = Convertサービス名称(sサービス単位_内容)
                ' The master is keyed by service type followed by service code, for example "21" &
                ' "<code>". A missing name or a zero unit count is recorded as an error but does
                ' not stop construction.
                Ver4対応_サービスコード.GetKaigoMasterNameAndTanniSu((Me.サービス開始_日時), Me.サービス種類 & Me.サービスコード, sサービス単位_内容, iサービス単位数_内容, DateTime.MinValue, "")
                If ("" = sサービス単位_内容) Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス名称取得不可)
                If (0 = iサービス単位数_内容) Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス単位数取得不可)
                Me.サービス単位数 = iサービス単位数_内容
                ' The public-expense list is adjusted for this service type once, and the same
                ' list is passed to the main row and to every option row.
                Dim 公費リスト As List(Of c請求_公費情報) = Adj公費リスト(iサービス種類_番号, i公費リスト)
                ' Adds the detail lines for the main row over the whole stay, from start to end.
                Add明細行_日付リスト(Me, Me.サービス開始_日時, Me.サービス終了_日時, Int32.MinValue, 公費リスト, True, 1, False, , "", "")
                ' Main-row aggregation key: office number, unit, "1", service type and code. For
                ' example, office A, type 21 and code C give "A.2.1.21.C", or "A.8.1.21.C" for a
                ' 30-day-over schedule.
                Dim i利用票用集計単位 As String = "2"
                If (Me.Is30日超スケジュール) Then i利用票用集計単位 = "8"
                Me.利用提供票用集計キー = Me.事業所番号 & "." & i利用票用集計単位 & "." & 1 & "." & Me.サービス種類 & "." & Me.サービスコード
                ' The screen sort key starts with the same unit and a fixed "23:59", then the type
                ' number, office key and code, so rows sort by unit before office.
                Me.画面表示用ソートキー = i利用票用集計単位 & ".23:59." & iサービス種類_番号 & "." & Me.FK_事業所 & "." & Me.サービスコード      ' DB順
                ' Option keys use "5" in the third position where the main row uses "1", so option
                ' rows aggregate separately and sort after their main row.
                Dim sオプション利用票用集計キー_共通 As String = "." & i利用票用集計単位 & "." & 5 & "."
                '____________________________________________________________________________________________________
                Dim sオプション_サービスコード As String = ""
                ' Every option block follows the same order: add a new c請求_基本 derived from this
                ' row, then add details to the last list element. Reversing those steps would
                ' attach the details to the previously added row.
                If "2" = Mid(Me._s機能訓練, 1, 1) Then
                    sオプション_サービスコード = Code機能訓練体制加算
                    Me._オプション行リスト.Add(New c請求_基本(Me, sオプション_サービスコード, Me.事業所番号 & sオプション利用票用集計キー_共通 & Me.サービス種類 & "." & sオプション_サービスコード, Me.Is30日超スケジュール, en.スケジュール_算定単位.一回につき, "", vbNullString, #12:00:00 AM#, True))
                    Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Int32.MinValue, 公費リスト, True, 1, False, , "", "")
                End If
                '____________________________________________________________________________________________________
                If cVal.Isあり(Me._s個別機能訓練加算) Then
                    sオプション_サービスコード = Code個別機能訓練加算
                    Me._オプション行リスト.Add(New c請求_基本(Me, sオプション_サービスコード, Me.事業所番号 & sオプション利用票用集計キー_共通 & Me.サービス種類 & "." & sオプション_サービスコード, Me.Is30日超スケジュール, en.スケジュール_算定単位.一回につき, "", vbNullString, #12:00:00 AM#, True))
                    ' Unlike the other options, the 個別機能訓練 row passes its stored date list to the
                    ' detail builder.
                    Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Int32.MinValue, 公費リスト, True, 1, False, , Me._s個別機能訓練_日付リスト, "")
                End If
                '____________________________________________________________________________________________________

                '＊20170401 短生以外終了
                If (Ho杉) Then
                Else
                    ' 医療連携強化加算 and 長期利用減算 are added only for type 21, each over the full stay.
                    If cVal.Isあり(Me._s医療連携強化加算) Then
                        sオプション_サービスコード = Code医療連携強化加算
                        Me._オプション行リスト.Add(New c請求_基本(Me, sオプション_サービスコード, Me.事業所番号 & sオプション利用票用集計キー_共通 & Me.サービス種類 & "." & sオプション_サービスコード, Me.Is30日超スケジュール, en.スケジュール_算定単位.一回につき, "", vbNullString, #12:00:00 AM#, True))
                        Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Int32.MinValue, 公費リスト, True, 1, False, , "", "")
                    End If
                    '____________________________________________________________________________________________________
                    If cVal.Isあり(Me._s長期利用減算) Then
                        sオプション_サービスコード = Code長期利用減算
                        Me._オプション行リスト.Add(New c請求_基本(Me, sオプション_サービスコード, Me.事業所番号 & sオプション利用票用集計キー_共通 & Me.サービス種類 & "." & sオプション_サービスコード, Me.Is30日超スケジュール, en.スケジュール_算定単位.一回につき, "", vbNullString, #12:00:00 AM#, True))
                        Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Int32.MinValue, 公費リスト, True, 1, False, , "", "")
                    End If

                End If

                '____________________________________________________________________________________________________

                If get療養食加算_合計数() > 0 Then
                    ' The meal therapy row is added only when get療養食加算_合計数 is above zero, and its
                    ' detail call passes the 療養食 date list in the last argument.
                    sオプション_サービスコード = Code療養食加算
                    Me._オプション行リスト.Add(New c請求_基本(Me, sオプション_サービスコード, Me.事業所番号 & sオプション利用票用集計キー_共通 & Me.サービス種類 & "." & sオプション_サービスコード, Me.Is30日超スケジュール, en.スケジュール_算定単位.一回につき, "", vbNullString, #12:00:00 AM#, True))
                    Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Int32.MinValue, 公費リスト, True, 1, False, , "", Me._s療養食_日付リスト)
                End If

                If (Ho杉) Then
                Else
                    '____________________________________________________________________________________________________
                    If FCLib.fc.ToInt(Me._s看護体制加算ⅠorⅢ, False) >= 2 Then
                        sオプション_サービスコード = Code看護体制加算Ⅰ
                        If (FCLib.fc.ToInt(Me._s看護体制加算ⅠorⅢ, False) >= 3) Then sオプション_サービスコード = If(FCLib.fc.ToInt(_s定員数区分, False) = 2, Code看護体制加算Ⅲ２, Code看護体制加算Ⅲ１)
                        Me._オプション行リスト.Add(New c請求_基本(Me, sオプション_サービスコード, Me.事業所番号 & sオプション利用票用集計キー_共通 & Me.サービス種類 & "." & sオプション_サービスコード, Me.Is30日超スケジュール, en.スケジュール_算定単位.一回につき, "", vbNullString, #12:00:00 AM#, True))
                        Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Int32.MinValue, 公費リスト, True, 1, False, , "", "")
                    End If
                    ' Same tier rule for the second nursing field: 2 selects Ⅱ, and 3 or more
                    ' selects Ⅳ２ or Ⅳ１ by 定員数区分.
                    If FCLib.fc.ToInt(Me._s看護体制加算ⅡorⅣ, False) >= 2 Then
                        sオプション_サービスコード = Code看護体制加算Ⅱ
                        If (FCLib.fc.ToInt(Me._s看護体制加算ⅡorⅣ, False) >= 3) Then sオプション_サービスコード = If(FCLib.fc.ToInt(_s定員数区分, False) = 2, Code看護体制加算Ⅳ２, Code看護体制加算Ⅳ１)
                        Me._オプション行リスト.Add(New c請求_基本(Me, sオプション_サービスコード, Me.事業所番号 & sオプション利用票用集計キー_共通 & Me.サービス種類 & "." & sオプション_サービスコード, Me.Is30日超スケジュール, en.スケジュール_算定単位.一回につき, "", vbNullString, #12:00:00 AM#, True))
                        Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Int32.MinValue, 公費リスト, True, 1, False, , "", "")
                    End If
                    ' A value of 2 gives Ⅰ, or Ⅱ when the unit name from the master contains "ユ".
                    ' Exactly 3 gives Ⅲ, or Ⅳ with "ユ".
                    If FCLib.fc.ToInt(Me._s夜勤職員配置加算, False) >= 2 Then
                        sオプション_サービスコード = Code夜勤職員配置加算Ⅰ
                        If (0 < InStr(sサービス単位_内容, "ユ")) Then sオプション_サービスコード = Code夜勤職員配置加算Ⅱ
                        If (FCLib.fc.ToInt(Me._s夜勤職員配置加算, False) = 3) Then
                            sオプション_サービスコード = Code夜勤職員配置加算Ⅲ
                            If (0 < InStr(sサービス単位_内容, "ユ")) Then sオプション_サービスコード = Code夜勤職員配置加算Ⅳ
                        End If
                        Me._オプション行リスト.Add(New c請求_基本(Me, sオプション_サービスコード, Me.事業所番号 & sオプション利用票用集計キー_共通 & Me.サービス種類 & "." & sオプション_サービスコード, Me.Is30日超スケジュール, en.スケジュール_算定単位.一回につき, "", vbNullString, #12:00:00 AM#, True))
                        Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Int32.MinValue, 公費リスト, True, 1, False, , "", "")
                    End If
                    If ("2" = Mid(Me._s在宅中重度者受入, 1, 1)) Then
                        ' These flags accept only the values 2 or 3 and pick among the four codes.
                        ' For example, ⅠorⅢ = 3 with ⅡorⅣ = 0 gives 在宅中重度受入加算１, and neither flag
                        ' set gives ４.
                        Dim b看護1 As Boolean = (FCLib.fc.ToInt(Me._s看護体制加算ⅠorⅢ, False) = 2 OrElse FCLib.fc.ToInt(Me._s看護体制加算ⅠorⅢ, False) = 3)
                        Dim b看護2 As Boolean = (FCLib.fc.ToInt(Me._s看護体制加算ⅡorⅣ, False) = 2 OrElse FCLib.fc.ToInt(Me._s看護体制加算ⅡorⅣ, False) = 3)
                        If (b看護1 AndAlso Not (b看護2)) Then
                            sオプション_サービスコード = Code在宅中重度受入加算１
                        ElseIf (Not (b看護1) AndAlso b看護2) Then
                            sオプション_サービスコード = Code在宅中重度受入加算２
                        ElseIf (b看護1 AndAlso b看護2) Then
                            sオプション_サービスコード = Code在宅中重度受入加算３
                        Else
                            sオプション_サービスコード = Code在宅中重度受入加算４
                        End If
                        Me._オプション行リスト.Add(New c請求_基本(Me, sオプション_サービスコード, Me.事業所番号 & sオプション利用票用集計キー_共通 & Me.サービス種類 & "." & sオプション_サービスコード, Me.Is30日超スケジュール, en.スケジュール_算定単位.一回につき, "", vbNullString, #12:00:00 AM#, True))
                        Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Int32.MinValue, 公費リスト, True, 1, False, , "", "")
                    End If
                End If '' ＊20170401 ほぼ終了

                '____________________________________________________________________________________________________
                sオプション_サービスコード = Code送迎加算   ''送迎減算はサービス単位にて内部処理
                ' The transport row is always added, whatever the selection, and it carries the
                ' selection string. Transport reductions are handled in the main service unit, not
                ' here.
                Me._オプション行リスト.Add(New c請求_基本(Me, sオプション_サービスコード, Me.事業所番号 & sオプション利用票用集計キー_共通 & Me.サービス種類 & "." & sオプション_サービスコード, Me.Is30日超スケジュール, en.スケジュール_算定単位.一回につき, Me._s送迎, vbNullString, #12:00:00 AM#, True))
                ' "2" adds one detail on the start day only, "3" on the end day only, and "4"
                ' both. "1" leaves the row with no details.
                If "2" = Mid(Me._s送迎, 1, 1) Or "4" = Mid(Me._s送迎, 1, 1) Then
                    Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス開始_日時, Int32.MinValue, 公費リスト, True, 1, False, , "", "")
                End If
                If "3" = Mid(Me._s送迎, 1, 1) Or "4" = Mid(Me._s送迎, 1, 1) Then
                    Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス終了_日時, Me.サービス終了_日時, Int32.MinValue, 公費リスト, True, 1, False, , "", "")
                End If

                ' At this point the last list element is still the transport row. Its start and
                ' end are reset to the whole stay after details were placed on single days only.
                Me._オプション行リスト.Item(Me._オプション行リスト.Count - 1).サービス開始_日時 = Me.サービス開始_日時
                Me._オプション行リスト.Item(Me._オプション行リスト.Count - 1).サービス終了_日時 = Me.サービス終了_日時

                '____________________________________________________________________________________________________ '' 地域密着型( 短期入所上に継続)
                If "2" = Mid(Me._s認知症行動心理症状緊急対応, 1, 1) Then
                    sオプション_サービスコード = Code認知症緊急対応加算
                    ' This is the only option counted with the monthly seven-time limit unit. Its
                    ' details still cover the full stay.
                    Me._オプション行リスト.Add(New c請求_基本(Me, sオプション_サービスコード, Me.事業所番号 & sオプション利用票用集計キー_共通 & Me.サービス種類 & "." & sオプション_サービスコード, Me.Is30日超スケジュール, en.スケジュール_算定単位.月7回限度, "", vbNullString, #12:00:00 AM#, True))
                    Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Int32.MinValue, 公費リスト, True, 1, False, , "", "")
                End If

                ' Reads the base-class 若年性 property, which is set from the flag given to the base
                ' constructor, rather than a field of this class.
                If "2" = Mid(Me.対象_XX_若年性認知症利用者受入加算, 1, 1) Then
                    sオプション_サービスコード = Code若年性認知症利用者受入加算
                    Me._オプション行リスト.Add(New c請求_基本(Me, sオプション_サービスコード, Me.事業所番号 & sオプション利用票用集計キー_共通 & Me.サービス種類 & "." & sオプション_サービスコード, Me.Is30日超スケジュール, en.スケジュール_算定単位.一回につき, "", vbNullString, #12:00:00 AM#, True))
                    Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Int32.MinValue, 公費リスト, True, 1, False, , "", "")
                End If

                ' The base-class 体制強化 value picks at most one tier by its first character: "5"
                ' gives Ⅰイ, "2" gives Ⅰロ, "3" gives Ⅱ and "4" gives Ⅲ. Any other value adds
                ' nothing.
                If ("5" = Mid(Me.対象_XX_サービス提供体制強化, 1, 1)) Then
                    sオプション_サービスコード = Codeサービス提供体制加算Ⅰイ
                    Me._オプション行リスト.Add(New c請求_基本(Me, sオプション_サービスコード, Me.事業所番号 & sオプション利用票用集計キー_共通 & Me.サービス種類 & "." & sオプション_サービスコード, Me.Is30日超スケジュール, en.スケジュール_算定単位.一回につき, "", vbNullString, #12:00:00 AM#, True))
                    Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Int32.MinValue, 公費リスト, True, 1, False, , "", "")
                End If
                If ("2" = Mid(Me.対象_XX_サービス提供体制強化, 1, 1)) Then
                    sオプション_サービスコード = Codeサービス提供体制加算Ⅰロ
                    Me._オプション行リスト.Add(New c請求_基本(Me, sオプション_サービスコード, Me.事業所番号 & sオプション利用票用集計キー_共通 & Me.サービス種類 & "." & sオプション_サービスコード, Me.Is30日超スケジュール, en.スケジュール_算定単位.一回につき, "", vbNullString, #12:00:00 AM#, True))
                    Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Int32.MinValue, 公費リスト, True, 1, False, , "", "")
                End If
                If ("3" = Mid(Me.対象_XX_サービス提供体制強化, 1, 1)) Then
                    sオプション_サービスコード = Codeサービス提供体制加算Ⅱ
                    Me._オプション行リスト.Add(New c請求_基本(Me, sオプション_サービスコード, Me.事業所番号 & sオプション利用票用集計キー_共通 & Me.サービス種類 & "." & sオプション_サービスコード, Me.Is30日超スケジュール, en.スケジュール_算定単位.一回につき, "", vbNullString, #12:00:00 AM#, True))
                    Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Int32.MinValue, 公費リスト, True, 1, False, , "", "")
                End If
                If ("4" = Mid(Me.対象_XX_サービス提供体制強化, 1, 1)) Then
                    sオプション_サービスコード = Codeサービス提供体制加算Ⅲ
                    Me._オプション行リスト.Add(New c請求_基本(Me, sオプション_サービスコード, Me.事業所番号 & sオプション利用票用集計キー_共通 & Me.サービス種類 & "." & sオプション_サービスコード, Me.Is30日超スケジュール, en.スケジュール_算定単位.一回につき, "", vbNullString, #12:00:00 AM#, True))
                    Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Int32.MinValue, 公費リスト, True, 1, False, , "", "")
                End If

                If (Ho杉) Then
                Else
                    '___________________________________________________________________________________________________
                    If "2" = Mid(Me._s緊急短期入所受入加算, 1, 1) Then
                        ' The emergency admission add-on is reached only for type 21 and only when
                        ' the first character is "2".
                        sオプション_サービスコード = Code緊急短期入所受入加算
                        Me._オプション行リスト.Add(New c請求_基本(Me, sオプション_サービスコード, Me.事業所番号 & sオプション利用票用集計キー_共通 & Me.サービス種類 & "." & sオプション_サービスコード, Me.Is30日超スケジュール, en.スケジュール_算定単位.一回につき, "", vbNullString, #12:00:00 AM#, True))
                        Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Int32.MinValue, 公費リスト, True, 1, False, , "", "")
                    End If
                End If
                '____________________________________________________________________________________________________
                If "2" = Mid(Me._s認知症専門ケア加算, 1, 1) Then
                    ' Tier Ⅰ for "2". The next block adds tier Ⅱ for "3", so the two can never
                    ' both be added.
                    sオプション_サービスコード = Code認知症専門ケア加算Ⅰ ' 短生30.3まで
                    Me._オプション行リスト.Add(New c請求_基本(Me, sオプション_サービスコード, Me.事業所番号 & sオプション利用票用集計キー_共通 & Me.サービス種類 & "." & sオプション_サービスコード, Me.Is30日超スケジュール, en.スケジュール_算定単位.一回につき, "", vbNullString, #12:00:00 AM#, True))
                    Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Int32.MinValue, 公費リスト, True, 1, False, , "", "")
                End If
                If "3" = Mid(Me._s認知症専門ケア加算, 1, 1) Then
                    sオプション_サービスコード = Code認知症専門ケア加算Ⅱ ' 短生30.3まで
                    Me._オプション行リスト.Add(New c請求_基本(Me, sオプション_サービスコード, Me.事業所番号 & sオプション利用票用集計キー_共通 & Me.サービス種類 & "." & sオプション_サービスコード, Me.Is30日超スケジュール, en.スケジュール_算定単位.一回につき, "", vbNullString, #12:00:00 AM#, True))
                    Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Int32.MinValue, 公費リスト, True, 1, False, , "", "")
                End If

                '____________________________________________________________________________________________________

                If ("2" = Mid(Me._s生活機能向上連携加算, 1, 1)) Then
                    sオプション_サービスコード = Code生活機能向上連携加算１
                    ' Tier ２ is chosen when the optional monthly list holds a record with the same
                    ' two-character service type and office whose 個別機能訓練加算 converts to 2 or more.
                    ' With no list, tier １ is used.
                    If (Not iList月間DB_データ Is Nothing) AndAlso
                   (iList月間DB_データ.Any(Function(d) d.サービス種類 = Left(Me.サービス種類, 2) AndAlso d.FK_サービス事業所 = Me.FK_事業所 AndAlso FCLib.fc.ToInt(d.対象_21_個別機能訓練加算, False) >= 2)) Then
                        sオプション_サービスコード = Code生活機能向上連携加算２
                    End If
                    ' This row is counted once per month, unlike the per-time unit used by most
                    ' other options.
                    Me._オプション行リスト.Add(New c請求_基本(Me, sオプション_サービスコード, Me.事業所番号 & sオプション利用票用集計キー_共通 & Me.サービス種類 & "." & sオプション_サービスコード, Me.Is30日超スケジュール, en.スケジュール_算定単位.一月につき, "", vbNullString, #12:00:00 AM#, True))
                    Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Int32.MinValue, 公費リスト, True, 1, False, , "", "")
                End If
                '____________________________________________________________________________________________________

                If ("2" = Mid(Me._s生活相談員配置等加算, 1, 1)) Then
                    ' The last option: a first character of "2" adds 生活相談員配置等加算 over the full
                    ' stay, after every other option row.
                    sオプション_サービスコード = Code生活相談員配置等加算
                    Me._オプション行リスト.Add(New c請求_基本(Me, sオプション_サービスコード, Me.事業所番号 & sオプション利用票用集計キー_共通 & Me.サービス種類 & "." & sオプション_サービスコード, Me.Is30日超スケジュール, en.スケジュール_算定単位.一回につき, "", vbNullString, #12:00:00 AM#, True))
                    Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Int32.MinValue, 公費リスト, True, 1, False, , "", "")
                End If
            End If
        End With
    End Sub

End Class
