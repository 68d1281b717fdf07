' Holds one service provider's settings as a flat set of public and private fields, with no
' methods or logic in this declaration. The fields fall into groups by prefix: identity and
' contact data, four service areas, 詳細_<service>_<item> settings for each service kind, per-year
' facility categories, day-service time slots and care plan fee amounts. Each value lives only in
' its own field. No field is derived from another or kept in step with one, so any rule that links
' two fields has to be applied by whoever writes them. Option Strict Off lets assignments convert
' types at run time, so a bad value fails when it is assigned rather than at compile time.
Option Strict Off
Option Explicit On

Imports FirstCareV5.ModUtil
Imports FcLib

Partial Public Class cCashJigyosyo

    ''' <summary>
    ''' Every member is a plain field with no property wrapper, so writes are not validated or
    ''' observed. Until a field is set, a String holds Nothing, a Boolean holds False, an Integer
    ''' holds 0 and a Date holds Date.MinValue.
    ''' </summary>
    Public PK_サービス事業者 As String                                                                              '主キー
    ''' <summary>
    ''' Declared as a plain String beside the primary key, and nothing here ties the two together.
    ''' Changing PK_サービス事業者 leaves this value as it was.
    ''' </summary>
    Public 更新キー As String

#Region "基本情報"

    ''' <summary>
    ''' A private Integer that starts at 0, so a stored 0 and an index that was never set look the
    ''' same. Only code inside this class can read or change it.
    ''' </summary>
    Private mYomiIndex As Integer

    ''' <summary>
    ''' VB's = operator treats a String that is Nothing as equal to "". A check such as 有効フラグ = ""
    ''' is therefore true for both an unset and an empty value. Calling a member such as Length on
    ''' an unset field throws NullReferenceException.
    ''' </summary>
    Public 有効フラグ As String

    ''' <summary>
    ''' Held apart from 旧地域区分 further down. Assigning one never updates the other, so code that
    ''' needs both values must set both.
    ''' </summary>
    Public 地域区分 As String

    Public 事業区分 As String

    ''' <summary>
    ''' The reading, the display name, the formal name and the schedule abbreviation are four
    ''' independent Strings. None is filled from another, so a record can have a name with no
    ''' reading and no abbreviation.
    ''' </summary>
    Public 名称_フリガナ As String

    Public 名称 As String

    Public 正式名称 As String
    ''' <summary>
    ''' The identifier uses half-width katakana. Reflection matches field names character for
    ''' character, so a lookup spelled with full-width スケジュール finds no field and returns Nothing.
    ''' </summary>
    Public 略称_表示_ｽｹｼﾞｭｰﾙ As String

    ''' <summary>
    ''' Phone and fax numbers are Strings, so hyphens, spaces and leading zeros are kept exactly as
    ''' entered, and no format is checked on assignment.
    ''' </summary>
    Public TEL As String

    Public FAX As String

    ''' <summary>
    ''' False is both the default and an explicit "no", so this field alone cannot tell an unset
    ''' value from a cleared one.
    ''' </summary>
    Public FAX送信対象フラグ As Boolean

    Public 詳細_生活保護法指定 As String

    ''' <summary>
    ''' This number is stored as a String, which keeps leading zeros. Converting it to a numeric
    ''' type would turn "0123" into 123.
    ''' </summary>
    Public 事業所番号 As String

    ''' <summary>
    ''' As a String the postal code keeps leading zeros and any separator. A numeric conversion
    ''' would drop them.
    ''' </summary>
    Public 住所_郵便番号 As String

    ''' <summary>
    ''' Two free-form address lines that follow the city. How an address is split between them is up
    ''' to the writer, and either line may be Nothing while the other is set.
    ''' </summary>
    Public 住所_その他 As String

    Public 住所_その他2 As String

    Public 住所_市区町村 As String

    Public 住所_都道府県 As String

    Public HomePage As String

    Public eメール As String

    Public 備考 As String

    ''' <summary>
    ''' The two contacts are parallel, fixed sets of five fields each (name, TEL, FAX, mobile and
    ''' title) rather than a collection. A third contact would need five new fields.
    ''' </summary>
    Public 担当_1_氏名 As String

    Public 担当_1_TEL As String

    Public 担当_1_FAX As String

    Public 担当_1_携帯 As String

    Public 担当_1_肩書き As String

    Public 担当_2_氏名 As String

    Public 担当_2_TEL As String

    Public 担当_2_FAX As String

    Public 担当_2_携帯 As String

    Public 担当_2_肩書き As String

#End Region


    ''' <summary>
    ''' Four numbered service area slots rather than a list. Code that walks them has to name each
    ''' of the four, and a fifth area has no field to go in.
    ''' </summary>
    Public サービス提供地域1 As String

    Public サービス提供地域2 As String

    Public サービス提供地域3 As String

    Public サービス提供地域4 As String


    ''' <summary>
    ''' An unset value is Date.MinValue, so it sorts before every real timestamp.
    ''' </summary>
    Public レコード更新情報 As Date

    '訪問系_介護
    Public 詳細_H15_訪問介護_身体介護 As String                                                                     '介護予防には適用されていないプロパティ
    Public 詳細_H15_訪問介護_生活援助 As String                                                                     '介護予防には適用されていないプロパティ
    Public 詳細_H15_訪問介護_通院等乗降介助 As String                                                               '介護予防には適用されていないプロパティ
    Public 詳細_訪問介護_事業所加算 As String
    Public 詳細_訪問介護_特別地域 As String
    ''' <summary>
    ''' These private 中山間地域加算 pairs can be reached only from code inside this class. The matching
    ''' pairs for 訪問リハ, 介護予防訪問リハ, 定期巡回, 療養指導 and 訪問型サービスA1/A2 are Public, so reflection limited to
    ''' public fields lists those pairs but not these.
    ''' </summary>
    Private 詳細_訪問介護_中山間地域加算_地域 As String                        '更新用の変数です
    Private 詳細_訪問介護_中山間地域加算_規模 As String                        '更新用の変数です
    '訪問系_入浴

    Public 詳細_訪問入浴_特別地域 As String
    Private 詳細_訪問入浴_中山間地域加算_地域 As String                        '更新用の変数です
    Private 詳細_訪問入浴_中山間地域加算_規模 As String                        '更新用の変数です
    Public 詳細_訪問入浴_サービス提供体制強化加算 As String

    '訪問系_看護
    Public 詳細_訪問看護_緊急時訪問看護加算 As String
    Public 詳細_訪問看護_施設区分 As String
    ''' <summary>
    ''' A Boolean, unlike the String settings around it. Under Option Strict Off, an assigned String
    ''' converts only if it reads as True, False or a number, where any nonzero number gives True.
    ''' Any other text throws InvalidCastException.
    ''' </summary>
    Public 詳細_訪問看護_施設区分_定期巡回随時訪問介護看護事業所と連携 As Boolean

    Public 詳細_訪問看護_特別管理体制 As String
    Public 詳細_訪問看護_特別地域 As String
    Private 詳細_訪問看護_中山間地域加算_地域 As String                        '更新用の変数です
    Private 詳細_訪問看護_中山間地域加算_規模 As String                        '更新用の変数です
    Public 詳細_訪問看護_サービス提供体制強化加算 As String
    Public 詳細_訪問看護_ターミナルケア体制 As String
    '訪問系_リハビリ

    Public 詳細_訪問リハ_中山間地域加算_地域 As String                        '更新用の変数です
    Public 詳細_訪問リハ_中山間地域加算_規模 As String                        '更新用の変数です
    Public 詳細_訪問リハ_特別地域 As String

    '訪問系_定期巡回
    Public 詳細_定期巡回随時訪問介護看護_施設区分 As String
    Public 詳細_定期巡回随時訪問介護看護_特別地域 As String
    Public 詳細_定期巡回随時訪問介護看護_中山間地域加算_地域 As String
    Public 詳細_定期巡回随時訪問介護看護_中山間地域加算_規模 As String
    Public 詳細_定期巡回随時訪問介護看護_緊急時訪問看護加算 As String
    Public 詳細_定期巡回随時訪問介護看護_特別管理体制 As String
    Public 詳細_定期巡回随時訪問介護看護_ターミナルケア体制 As String
    Public 詳細_定期巡回随時訪問介護看護_サービス提供体制強化加算 As String
    Public 詳細_定期巡回随時訪問介護看護_介護職員処遇改善加算 As String
    Public 詳細_定期巡回随時訪問介護看護_市町村独自加算 As String
    '訪問系_複合型
    Public 詳細_複合型サービス_職員欠員 As String
    ''' <summary>
    ''' An unset start date is Date.MinValue, which is earlier than every real date. A test such as
    ''' 事業開始日 &lt;= someDate is then true for any date.
    ''' </summary>
    Public 詳細_複合型サービス_事業開始日 As Date
    Public 詳細_複合型サービス_緊急時訪問看護加算 As String
    Public 詳細_複合型サービス_特別管理体制 As String
    Public 詳細_複合型サービス_ターミナルケア体制 As String
    Public 詳細_複合型サービス_サービス提供体制強化加算 As String
    Public 詳細_複合型サービス_介護職員処遇改善加算 As String
    Public 詳細_複合型サービス_市町村独自加算 As String

    ''' <summary>
    ''' Declared apart from the other 訪問リハ fields. Where a field sits in the class changes nothing,
    ''' and reflection over fields does not promise declaration order either.
    ''' </summary>
    Public 詳細_訪問リハ_施設区分 As String
    Public 詳細_訪問リハ_サービス提供体制強化加算 As String

#Region "Option"


    ''' <summary>
    ''' Twelve private per-year 施設区分 fields, one for each year label from 平成21年度 to 平成32年度. Each
    ''' year is its own slot, so a year outside that span has no field, and the 履歴管理 list below is
    ''' filled separately from them.
    ''' </summary>
    Private 詳細_通所介護_平成21年度_施設区分 As String                        '更新用の変数です
    Private 詳細_通所介護_平成22年度_施設区分 As String                        '更新用の変数です
    Private 詳細_通所介護_平成23年度_施設区分 As String                        '更新用の変数です
    Private 詳細_通所介護_平成24年度_施設区分 As String                        '更新用の変数です
    Private 詳細_通所介護_平成25年度_施設区分 As String                        '更新用の変数です
    Private 詳細_通所介護_平成26年度_施設区分 As String                        '更新用の変数です
    Private 詳細_通所介護_平成27年度_施設区分 As String                        '更新用の変数です
    Private 詳細_通所介護_平成28年度_施設区分 As String                        '更新用の変数です
    Private 詳細_通所介護_平成29年度_施設区分 As String                        '更新用の変数です
    Private 詳細_通所介護_平成30年度_施設区分 As String                        '更新用の変数です
    Private 詳細_通所介護_平成31年度_施設区分 As String                        '更新用の変数です
    Private 詳細_通所介護_平成32年度_施設区分 As String                        '更新用の変数です
    ''' <summary>
    ''' The list stays Nothing until one is assigned. For Each or Count on it before that throws
    ''' NullReferenceException.
    ''' </summary>
    Private 詳細_通所介護_施設区分_履歴管理 As List(Of cデータ_登録_事業所_履歴管理)
    ''' <summary>
    ''' This starts as False until it is set. The same default applies to
    ''' 詳細_78_地域密着型通所介護_施設区分_優先_療養型通所介護.
    ''' </summary>
    Public 詳細_通所介護_施設区分_優先_療養型通所介護 As Boolean
    ''' <summary>
    ''' This 時間延長 and 詳細_H15_通所介護_時間延長 below are two independent Strings. Setting one leaves the
    ''' other unchanged.
    ''' </summary>
    Public 詳細_通所介護_時間延長 As String
    Public 詳細_通所介護_機能訓練体制 As String
    Public 詳細_通所介護_入浴介助 As String
    Public 詳細_通所介護_栄養マネジメント体制 As String
    Public 詳細_通所介護_口腔機能 As String
    Public 詳細_通所介護_若年性認知症利用者受入加算 As String

#End Region

    ''' <summary>
    ''' A time of day is held in a Date. An unset field holds Date.MinValue, whose time part is
    ''' 00:00, so an unset time reads the same as a real midnight.
    ''' </summary>
    Public 詳細_通所介護_開始時間 As Date
    ''' <summary>
    ''' Under Option Strict Off, a String assigned to a Date field is parsed at run time with the
    ''' current culture. Text that is not a valid time, such as "25:00", throws
    ''' InvalidCastException. Nothing here stops an end time that is earlier than the start time.
    ''' </summary>
    Public 詳細_通所介護_終了時間 As Date

    Public 詳細_H15_通所介護_時間延長 As String                                '介護予防には適用されていないプロパティ
    Public 詳細_H15_通所介護_職員欠員 As String
    Public 詳細_通所介護_サービス提供体制強化加算 As String
    ''' <summary>
    ''' Units 1 to 3 each have their own start and end pair. A pair that was never set reads as
    ''' 00:00 to 00:00, and end minus start gives a zero-length span.
    ''' </summary>
    Public 詳細_通所介護_単位1_開始時間 As Date
    Public 詳細_通所介護_単位1_終了時間 As Date
    Public 詳細_通所介護_単位2_開始時間 As Date
    Public 詳細_通所介護_単位2_終了時間 As Date
    Public 詳細_通所介護_単位3_開始時間 As Date
    Public 詳細_通所介護_単位3_終了時間 As Date
    ''' <summary>
    ''' The 介護予防 unit times are a separate set from the 通所介護 unit times above. The two services can
    ''' hold different slots, and writing one set never changes the other.
    ''' </summary>
    Public 詳細_介護予防通所介護_単位1_開始時間 As Date
    Public 詳細_介護予防通所介護_単位1_終了時間 As Date
    Public 詳細_介護予防通所介護_単位2_開始時間 As Date
    Public 詳細_介護予防通所介護_単位2_終了時間 As Date
    Public 詳細_介護予防通所介護_単位3_開始時間 As Date
    Public 詳細_介護予防通所介護_単位3_終了時間 As Date


    ''' <summary>
    ''' These are the same three units, laid out for 通所リハ. For a set unit the span is end minus
    ''' start: 09:30 to 12:45 gives a TimeSpan of 3 hours 15 minutes. Both values also carry a date
    ''' part, so the subtraction gives only the time of day when the two share the same date.
    ''' </summary>
    Public 詳細_通所リハ_単位1_開始時間 As Date
    Public 詳細_通所リハ_単位1_終了時間 As Date
    Public 詳細_通所リハ_単位2_開始時間 As Date
    Public 詳細_通所リハ_単位2_終了時間 As Date
    Public 詳細_通所リハ_単位3_開始時間 As Date
    Public 詳細_通所リハ_単位3_終了時間 As Date
    Public 詳細_介護予防通所リハ_単位1_開始時間 As Date
    Public 詳細_介護予防通所リハ_単位1_終了時間 As Date
    Public 詳細_介護予防通所リハ_単位2_開始時間 As Date
    Public 詳細_介護予防通所リハ_単位2_終了時間 As Date
    Public 詳細_介護予防通所リハ_単位3_開始時間 As Date
    Public 詳細_介護予防通所リハ_単位3_終了時間 As Date

#Region "Option"

    ''' <summary>
    ''' Unlike the private 通所介護 year fields, these twelve are Public, so any caller can assign them
    ''' directly.
    ''' </summary>
    Public 詳細_通所リハ_平成21年度_施設区分 As String                        '更新用の変数です
    Public 詳細_通所リハ_平成22年度_施設区分 As String                        '更新用の変数です
    Public 詳細_通所リハ_平成23年度_施設区分 As String                        '更新用の変数です
    Public 詳細_通所リハ_平成24年度_施設区分 As String                        '更新用の変数です
    Public 詳細_通所リハ_平成25年度_施設区分 As String                        '更新用の変数です
    Public 詳細_通所リハ_平成26年度_施設区分 As String                        '更新用の変数です
    Public 詳細_通所リハ_平成27年度_施設区分 As String                        '更新用の変数です
    Public 詳細_通所リハ_平成28年度_施設区分 As String                        '更新用の変数です
    Public 詳細_通所リハ_平成29年度_施設区分 As String                        '更新用の変数です
    Public 詳細_通所リハ_平成30年度_施設区分 As String                        '更新用の変数です
    Public 詳細_通所リハ_平成31年度_施設区分 As String                        '更新用の変数です
    Public 詳細_通所リハ_平成32年度_施設区分 As String                        '更新用の変数です
    Public 詳細_通所リハ_入浴介助 As String
    Public 詳細_通所リハ_栄養マネジメント体制 As String
    Public 詳細_通所リハ_口腔機能 As String
    Public 詳細_通所リハ_時間延長 As String

#End Region


    ''' <summary>
    ''' The overall start and end for 通所リハ are separate from its unit 1 to 3 times. Nothing keeps
    ''' the overall range covering the units: with units set to 09:00 to 12:00, these two still read
    ''' 00:00 until they are assigned.
    ''' </summary>
    Public 詳細_通所リハ_開始時間 As Date
    Public 詳細_通所リハ_終了時間 As Date

    Public 詳細_H15_通所リハ_時間延長 As String                                                                    '全種類に適用
    Public 詳細_H15_通所リハ_職員欠員 As String
    Public 詳細_通所リハ_認知症短期集中リハビリテーション加算 As String
    Public 詳細_通所リハ_若年性認知症利用者受入加算 As String
    Public 詳細_通所リハ_サービス提供体制強化加算 As String
    Public 詳細_通所リハ_リハ提供体制加算 As String

    Public 詳細_福祉用具_特別地域 As String
    Private 詳細_福祉用具_中山間地域加算_地域 As String                        '更新用の変数です
    Private 詳細_福祉用具_中山間地域加算_規模 As String                        '更新用の変数です
    Public 詳細_短期生活_職員欠員 As String                                        '全種類に適用
    Public 詳細_短期生活_ユニットケア体制 As String
    ''' <summary>
    ''' 短期生活 has five independent 看護体制加算 fields: this String, the two Boolean defaults below and the
    ''' Ⅰ又はⅢ and Ⅱ又はⅣ Strings declared later. Each can hold a different answer.
    ''' </summary>
    Public 詳細_短期生活_看護体制加算 As String                                                                     '全種類に適用
    ''' <summary>
    ''' This flag and the next are independent Booleans, so both may be True at once. Both start as
    ''' False.
    ''' </summary>
    Public 詳細_短期生活_看護体制加算_デフォルト値_加算1 As Boolean                                                 '全種類に適用
    Public 詳細_短期生活_看護体制加算_デフォルト値_加算2 As Boolean                                                 '全種類に適用
    Public 詳細_短期生活_施設区分 As String                                                                         '全種類に適用
    Public 詳細_短期生活_機能訓練体制 As String                                                                     '全種類に適用
    Public 詳細_短期生活_夜間勤務条件 As String                                                                     '全種類に適用
    Public 詳細_短期生活_緊急受入体制 As String                                                                     '全種類に適用
    Public 詳細_短期生活_送迎体制 As String                                                                         '全種類に適用
    Public 詳細_短期生活_夜勤職員配置加算 As String
    Public 詳細_短期生活_若年性認知症利用者受入加算 As String
    Public 詳細_短期生活_療養食加算 As String
    Public 詳細_短期生活_サービス提供体制強化加算 As String

    Public 詳細_短期老健_ユニットケア体制 As String
    Public 詳細_短期老健_施設区分 As String                                                                         '全種類に適用
    Public 詳細_短期老健_夜間勤務条件 As String                                                                     '全種類に適用
    Public 詳細_短期老健_職員欠員 As String
    Public 詳細_短期老健_緊急受入体制 As String                                                                     '全種類に適用
    Public 詳細_短期老健_送迎体制 As String                                                                         '全種類に適用
    Public 詳細_短期老健_認知症ケア加算 As String
    Public 詳細_短期老健_療養体制維持特別加算 As String                                                             '全種類に適用
    Public 詳細_短期老健_夜勤職員配置加算 As String
    Public 詳細_短期老健_療養食加算 As String
    Public 詳細_短期老健_若年性認知症利用者受入加算 As String
    Public 詳細_短期老健_サービス提供体制強化加算 As String

    Public 詳細_短期医療_ユニットケア体制 As String
    Public 詳細_短期医療_医師の配置 As String
    Public 詳細_短期医療_施設区分 As String                                                                         '全種類に適用
    Public 詳細_短期医療_人員区分 As String                                                                         '全種類に適用
    Public 詳細_短期医療_緊急受入体制 As String                                                                     '全種類に適用
    Public 詳細_短期医療_夜間勤務条件 As String                                                                     '全種類に適用
    ''' <summary>
    ''' 短期医療 keeps 療養環境 as a single String, whereas the 短期介護医療院 groups split it into 療養環境廊下 and
    ''' 療養環境療養室.
    ''' </summary>
    Public 詳細_短期医療_療養環境 As String
    Public 詳細_短期医療_職員欠員 As String
    Public 詳細_短期医療_送迎体制 As String
    Public 詳細_短期医療_療養食加算 As String
    Public 詳細_短期医療_若年性認知症利用者受入加算 As String
    Public 詳細_短期医療_サービス提供体制強化加算 As String

    Public 詳細_認知共同_医療連携体制 As String
    Public 詳細_認知共同_夜間勤務条件 As String                                                                     '全種類に適用
    Public 詳細_認知共同_職員欠員 As String

    Public 詳細_特定施設_夜間看護体制 As String
    Public 詳細_特定施設_機能訓練体制 As String
    Public 詳細_特定施設_職員欠員 As String

    Public 詳細_短期痴呆共同_職員欠員 As String
    Public 詳細_短期痴呆共同_夜間勤務条件 As String
    Public 詳細_短期痴呆共同_医療連携体制 As String
    Public 詳細_短期痴呆共同_夜間ケア加算 As String
    Public 詳細_短期痴呆共同_若年性認知症利用者受入加算 As String
    Public 詳細_短期痴呆共同_サービス提供体制強化加算 As String

    Public 詳細_サービス計画_特定事業所加算 As String
    ''' <summary>
    ''' 特定事業所加算 and 特定事業所加算Ⅳ are two separate Strings. The Ⅳ in the name is a single Roman-numeral
    ''' character, which a lookup by name must match exactly.
    ''' </summary>
    Public 詳細_サービス計画_特定事業所加算Ⅳ As String
    Public 詳細_サービス計画_特別地域 As String
    Private 詳細_サービス計画_中山間地域加算_地域 As String                        '更新用の変数です
    Private 詳細_サービス計画_中山間地域加算_規模 As String                        '更新用の変数です
    ''' <summary>
    ''' False is the default, so an office that was never set reads the same as one explicitly
    ''' marked not applicable.
    ''' </summary>
    Public 詳細_介護予防居宅介護支援_委託先 As Boolean
    ''' <summary>
    ''' The 介護予防 groups below repeat many of the service settings above, but as separate fields. A
    ''' value set for a service is not carried over to its 介護予防 counterpart.
    ''' </summary>
    Public 詳細_介護予防訪問介護_特別地域 As String
    Private 詳細_介護予防訪問介護_中山間地域加算_地域 As String                        '更新用の変数です
    Private 詳細_介護予防訪問介護_中山間地域加算_規模 As String                        '更新用の変数です
    Public 詳細_介護予防訪問入浴_特別地域 As String
    Private 詳細_介護予防訪問入浴_中山間地域加算_地域 As String                        '更新用の変数です
    Private 詳細_介護予防訪問入浴_中山間地域加算_規模 As String                        '更新用の変数です
    Public 詳細_介護予防訪問入浴_サービス提供体制強化加算 As String
    Public 詳細_介護予防訪問看護_施設区分 As String
    Public 詳細_介護予防訪問看護_特別管理 As String
    Public 詳細_介護予防訪問看護_緊急時訪問看護加算 As String
    Public 詳細_介護予防訪問看護_特別地域 As String
    Private 詳細_介護予防訪問看護_中山間地域加算_地域 As String                        '更新用の変数です
    Private 詳細_介護予防訪問看護_中山間地域加算_規模 As String                        '更新用の変数です
    Public 詳細_介護予防訪問看護_サービス提供体制強化加算 As String
    Public 詳細_介護予防訪問リハ_施設区分 As String
    Public 詳細_介護予防訪問リハ_サービス提供体制強化加算 As String
    Public 詳細_介護予防訪問リハ_中山間地域加算_地域 As String                        '更新用の変数です
    Public 詳細_介護予防訪問リハ_中山間地域加算_規模 As String                        '更新用の変数です
    Public 詳細_介護予防訪問リハ_リハビリマネジメント加算 As String
    Public 詳細_介護予防訪問リハ_事業所評価 As String
    Public 詳細_介護予防訪問リハ_特別地域 As String
    ''' <summary>
    ''' The overall start and end for 介護予防通所介護 stand apart from its unit 1 to 3 times declared
    ''' earlier, the same split as for 通所介護.
    ''' </summary>
    Public 詳細_介護予防通所介護_開始時間 As Date
    Public 詳細_介護予防通所介護_終了時間 As Date
    Public 詳細_介護予防通所介護_職員欠員 As String
    Public 詳細_介護予防通所介護_運動器機能 As String                                                              '介護予防には適用されていないプロパティ
    Public 詳細_介護予防通所介護_栄養改善体制 As String                                                            '通所リハ、地域密着通所介護、介護予防通所リハ、介護予防地域密着通所介護に適用
    Public 詳細_介護予防通所介護_口腔機能 As String
    Public 詳細_介護予防通所介護_事業所評価 As String
    Public 詳細_介護予防通所介護_若年性認知症利用者受入加算 As String
    Public 詳細_介護予防通所介護_サービス提供体制強化加算 As String
    Public 詳細_介護予防通所リハ_開始時間 As Date
    Public 詳細_介護予防通所リハ_終了時間 As Date
    Public 詳細_介護予防通所リハ_職員欠員 As String
    Public 詳細_介護予防通所リハ_運動器機能 As String                                                              '介護予防には適用されていないプロパティ
    Public 詳細_介護予防通所リハ_栄養改善体制 As String                                                            '通所リハ、地域密着通所介護、介護予防通所介護、介護予防地域密着通所介護に適用
    Public 詳細_介護予防通所リハ_口腔機能 As String
    Public 詳細_介護予防通所リハ_事業所評価 As String
    Public 詳細_介護予防通所リハ_若年性認知症利用者受入加算 As String
    Public 詳細_介護予防通所リハ_サービス提供体制強化加算 As String
    Public 詳細_介護予防福祉用具_特別地域 As String
    Private 詳細_介護予防福祉用具_中山間地域加算_地域 As String                        '更新用の変数です
    Private 詳細_介護予防福祉用具_中山間地域加算_規模 As String                        '更新用の変数です
    Public 詳細_介護予防短期生活_施設区分 As String
    Public 詳細_介護予防短期生活_ユニットケア体制 As String
    Public 詳細_介護予防短期生活_職員欠員 As String
    Public 詳細_介護予防短期生活_夜間勤務条件 As String
    Public 詳細_介護予防短期生活_機能訓練体制 As String
    Public 詳細_介護予防短期生活_送迎体制 As String
    Public 詳細_介護予防短期生活_夜勤職員配置加算 As String
    Public 詳細_介護予防短期生活_若年性認知症利用者受入加算 As String
    Public 詳細_介護予防短期生活_療養食加算 As String
    Public 詳細_介護予防短期生活_サービス提供体制強化加算 As String
    Public 詳細_介護予防短期老健_ユニットケア体制 As String
    Public 詳細_介護予防短期老健_施設区分 As String
    Public 詳細_介護予防短期老健_職員欠員 As String
    Public 詳細_介護予防短期老健_夜間勤務条件 As String                                                            '全種類に適用
    Public 詳細_介護予防短期老健_送迎体制 As String
    Public 詳細_介護予防短期老健_夜勤職員配置加算 As String
    Public 詳細_介護予防短期老健_療養体制維持特別加算 As String
    Public 詳細_介護予防短期老健_療養食加算 As String
    Public 詳細_介護予防短期老健_若年性認知症利用者受入加算 As String
    Public 詳細_介護予防短期老健_サービス提供体制強化加算 As String
    Public 詳細_介護予防短期医療_ユニットケア体制 As String                                                        '全種類に適用
    Public 詳細_介護予防短期医療_医師の配置 As String
    Public 詳細_介護予防短期医療_施設区分 As String
    Public 詳細_介護予防短期医療_職員欠員 As String
    Public 詳細_介護予防短期医療_人員区分 As String
    Public 詳細_介護予防短期医療_夜間勤務条件 As String
    Public 詳細_介護予防短期医療_送迎体制 As String
    Public 詳細_介護予防短期医療_療養環境 As String

    Public 詳細_介護予防短期医療_療養食加算 As String                                                              '全種類に適用
    Public 詳細_介護予防短期医療_若年性認知症利用者受入加算 As String                                              '全種類に適用
    Public 詳細_介護予防短期医療_サービス提供体制強化加算 As String
    ''' <summary>
    ''' The 介護予防地域密着通所介護 group has a single 開始時間/終了時間 pair and no unit 1 to 3 times, unlike 通所介護 and
    ''' the 78 group.
    ''' </summary>
    Public 詳細_介護予防地域密着通所介護_施設区分 As String
    Public 詳細_介護予防地域密着通所介護_時間延長 As String
    Public 詳細_介護予防地域密着通所介護_職員欠員 As String
    Public 詳細_介護予防地域密着通所介護_機能訓練体制 As String
    Public 詳細_介護予防地域密着通所介護_入浴介助 As String
    Public 詳細_介護予防地域密着通所介護_栄養マネジメント体制 As String
    Public 詳細_介護予防地域密着通所介護_口腔機能 As String
    Public 詳細_介護予防地域密着通所介護_開始時間 As Date
    Public 詳細_介護予防地域密着通所介護_終了時間 As Date
    Public 詳細_介護予防地域密着通所介護_若年性認知症利用者受入加算 As String
    Public 詳細_介護予防地域密着通所介護_サービス提供体制強化加算 As String                                      '全種類に適用


    Public 詳細_介護予防認知共同_職員欠員 As String                                                                '全種類に適用
    Public 詳細_介護予防認知共同_夜間勤務条件 As String
    Public 詳細_介護予防特定施設_機能訓練体制 As String
    Public 詳細_介護予防特定施設_職員欠員 As String                                                                '全種類に適用
    Public 詳細_介護予防短期痴呆共同_職員欠員 As String
    Public 詳細_介護予防短期痴呆共同_夜間勤務条件 As String
    Public 詳細_介護予防短期痴呆共同_夜間ケア加算 As String
    Public 詳細_介護予防短期痴呆共同_若年性認知症利用者受入加算 As String
    Public 詳細_介護予防短期痴呆共同_サービス提供体制強化加算 As String

#Region "Option"

    Public 詳細_地域密着通所介護_施設区分 As String                                                               '平成28年度より追加. 更新は9コ
    Public 詳細_地域密着通所介護_時間延長 As String                                                               '全種類に適用
    Public 詳細_地域密着通所介護_職員欠員 As String                                                               '全種類に適用
    Public 詳細_地域密着通所介護_機能訓練体制 As String
    Public 詳細_地域密着通所介護_入浴介助 As String
    Public 詳細_地域密着通所介護_栄養マネジメント体制 As String
    Public 詳細_地域密着通所介護_口腔機能 As String

#End Region

    ''' <summary>
    ''' 地域密着通所介護 and the 詳細_78_地域密着型通所介護 group further down are two separate sets of fields. A value
    ''' stored in one set cannot be read through the other.
    ''' </summary>
    Public 詳細_地域密着通所介護_開始時間 As Date
    Public 詳細_地域密着通所介護_終了時間 As Date
    Public 詳細_地域密着通所介護_若年性認知症利用者受入加算 As String
    Public 詳細_地域密着通所介護_サービス提供体制強化加算 As String                                               '全種類に適用
    Public 詳細_夜間対応型訪問介護_施設区分 As String
    ''' <summary>
    ''' These names use full-width digits (２４ and ３). As with the other unusual characters,
    ''' reflection needs the exact characters to find these fields.
    ''' </summary>
    Public 詳細_夜間対応型訪問介護_２４時間通報対応加算 As String
    Public 詳細_夜間対応型訪問介護_３級ヘルパー体制 As String
    Public 詳細_夜間対応型訪問介護_市町村独自加算 As String
    Public 詳細_夜間対応型訪問介護_サービス提供体制強化加算 As String
    Public 詳細_小規模多機能_職員欠員 As String                                                                    '全種類に適用
    Public 詳細_小規模多機能_独自報酬基準 As String
    Public 詳細_小規模多機能_看護職員配置加算 As String
    Public 詳細_小規模多機能_サービス提供体制強化加算 As String
    Public 詳細_小規模多機能_市町村独自加算 As String

    '------------------------------------
    '2007/05/31 追加
    Public 詳細_小規模多機能_事業開始日 As Date
    '------------------------------------
    Public 詳細_介護予防小規模多機能_職員欠員 As String
    Public 詳細_介護予防小規模多機能_サービス提供体制強化加算 As String

    '------------------------------------
    '2007/05/31 追加
    Public 詳細_介護予防小規模多機能_事業開始日 As Date
    '------------------------------------
    Public 種類27_短期特定施設 As String
    Public 詳細_訪問介護_日中の身体介護20分未満体制 As String
    Public 詳細_訪問介護_サービス提供責任者体制 As String
    Public 詳細_訪問介護_介護職員処遇改善加算 As String
    Public 詳細_訪問入浴_介護職員処遇改善加算 As String
    Public 詳細_通所介護_介護職員処遇改善加算 As String
    Public 詳細_通所リハ_介護職員処遇改善加算 As String

    Public 詳細_短期生活_緊急短期入所体制確保加算 As String
    Public 詳細_短期生活_介護職員処遇改善加算 As String
    Public 詳細_短期老健_人員区分 As String
    Public 詳細_短期老健_介護職員処遇改善加算 As String
    Public 詳細_短期医療_介護職員処遇改善加算 As String
    Public 詳細_短期痴呆共同_施設区分 As String
    Public 詳細_短期痴呆共同_介護職員処遇改善加算 As String
    Public 詳細_介護予防短期痴呆共同_施設区分 As String
    Public 詳細_介護予防短期痴呆共同_介護職員処遇改善加算 As String
    Public 詳細_短期特定施設_施設区分 As String
    Public 詳細_短期特定施設_職員欠員 As String
    Public 詳細_短期特定施設_夜間看護体制 As String
    Public 詳細_短期特定施設_介護職員処遇改善加算 As String
    Public 種類28_短期地域密着型特定施設 As String
    Public 詳細_短期地域密着型特定施設_施設区分 As String
    Public 詳細_短期地域密着型特定施設_職員欠員 As String
    Public 詳細_短期地域密着型特定施設_夜間看護体制 As String
    Public 詳細_短期地域密着型特定施設_介護職員処遇改善加算 As String
    Public 種類28_割引_短期地域密着型特定施設 As String
    Public 種類28_コメント_短期地域密着型特定施設 As String

    Public 詳細_介護予防訪問介護_サービス提供責任者体制 As String                                                '全種類に適用
    Public 詳細_介護予防訪問介護_介護職員処遇改善加算 As String
    Public 詳細_介護予防訪問入浴_サービス提供責任者体制 As String                                                  '全種類に適用
    Public 詳細_介護予防訪問入浴_介護職員処遇改善加算 As String                                                    '全種類に適用
    Public 詳細_介護予防通所介護_生活機能向上グループ活動加算 As String
    Public 詳細_介護予防通所介護_介護職員処遇改善加算 As String
    Public 詳細_介護予防通所リハ_介護職員処遇改善加算 As String
    Public 詳細_介護予防短期生活_介護職員処遇改善加算 As String
    Public 詳細_介護予防短期老健_人員区分 As String
    Public 詳細_介護予防短期老健_介護職員処遇改善加算 As String
    Public 詳細_介護予防短期医療_介護職員処遇改善加算 As String                                                    '全種類に適用
    Public 詳細_夜間対応型訪問介護_介護職員処遇改善加算 As String
    Public 詳細_地域密着通所介護_介護職員処遇改善加算 As String
    Public 詳細_介護予防地域密着通所介護_介護職員処遇改善加算 As String
    Public 詳細_小規模多機能_施設区分 As String
    Public 詳細_小規模多機能_介護職員処遇改善加算 As String
    Public 詳細_介護予防小規模多機能_施設区分 As String
    Public 詳細_介護予防小規模多機能_介護職員処遇改善加算 As String
    Public 種類27_名称 As String
    Public 種類27_割引_短期特定施設 As String
    Public 種類27_コメント_短期特定施設 As String
    Public 旧地域区分 As String

    ''' <summary>
    ''' 病院または老健 is its own String, independent of the per-year 施設区分 fields of 通所リハ.
    ''' </summary>
    Public 詳細_通所リハ_施設区分_病院または老健 As String

    Public 詳細_介護予防通所リハ_施設区分_病院または老健 As String

    Public 詳細_訪問看護_看護体制強化加算 As String
    Public 詳細_介護予防訪問看護_看護体制強化加算 As String

    Public 詳細_訪問リハ_短期集中個別リハビリ実施加算 As String
    Public 詳細_訪問リハ_リハビリマネジメント加算 As String
    Public 詳細_訪問リハ_社会参加支援加算 As String
    Public 詳細_介護予防訪問リハ_短期集中個別リハビリ実施加算 As String

    Public 詳細_通所介護_認知症加算 As String
    Public 詳細_通所介護_中重度者ケア体制加算 As String
    Public 詳細_通所介護_個別送迎体制強化加算 As String
    Public 詳細_通所介護_入浴介助体制強化加算 As String
    Public 詳細_介護予防通所介護_選択的サービス複数実施加算 As String

    Public 詳細_通所リハ_リハビリマネジメント加算 As String
    Public 詳細_通所リハ_短期集中個別リハビリ実施加算 As String
    Public 詳細_通所リハ_生活行為向上リハビリ実施加算 As String
    Public 詳細_通所リハ_中重度者ケア体制加算 As String
    Public 詳細_通所リハ_社会参加支援加算 As String
    Public 詳細_介護予防通所リハ_選択的サービス複数実施加算 As String
    Public 詳細_介護予防通所リハ_リハビリマネジメント加算 As String
    Public 詳細_介護予防通所リハ_生活行為向上リハビリ実施加算 As String

    Public 詳細_短期生活_個別機能訓練体制 As String
    Public 詳細_短期生活_医療連携強化加算 As String
    Public 詳細_介護予防短期生活_個別機能訓練体制 As String
    Public 詳細_短期特定施設_サービス提供体制強化加算 As String
    Public 詳細_短期地域密着型特定施設_サービス提供体制強化加算 As String

    Public 詳細_サービス計画_特定事業所集中減算 As String
    ''' <summary>
    ''' This number is kept as a String, so leading zeros survive. The same holds for the other
    ''' 所在地保険者番号 fields.
    ''' </summary>
    Public 詳細_夜間対応型訪問介護_所在地保険者番号 As String

    Public 詳細_定期巡回随時訪問介護看護_総合マネジメント体制強化加算 As String
    Public 詳細_定期巡回随時訪問介護看護_所在地保険者番号 As String
    Public 詳細_地域密着通所介護_所在地保険者番号 As String
    Public 詳細_介護予防地域密着通所介護_所在地保険者番号 As String
    Public 詳細_小規模多機能_看取り連携体制加算 As String
    Public 詳細_小規模多機能_訪問体制強化加算 As String
    Public 詳細_小規模多機能_総合マネジメント体制強化加算 As String
    Public 詳細_小規模多機能_所在地保険者番号 As String
    Public 詳細_介護予防小規模多機能_総合マネジメント体制強化加算 As String
    Public 詳細_介護予防小規模多機能_所在地保険者番号 As String

    Public 詳細_短期痴呆共同_夜間支援体制加算 As String
    Public 詳細_介護予防短期痴呆共同_夜間支援体制加算 As String
    Public 詳細_複合型サービス_訪問看護体制減算 As String
    Public 詳細_複合型サービス_訪問看護体制強化加算 As String
    Public 詳細_複合型サービス_総合マネジメント体制強化加算 As String
    Public 詳細_複合型サービス_所在地保険者番号 As String

    ''' <summary>
    ''' The 短期看護小規模, 短期小規模 and 介護予防短期小規模 groups each declare the same four settings: 職員欠員,
    ''' サービス提供体制強化加算, 介護職員処遇改善加算 and 所在地保険者番号.
    ''' </summary>
    Public 詳細_短期看護小規模_職員欠員 As String
    Public 詳細_短期看護小規模_サービス提供体制強化加算 As String
    Public 詳細_短期看護小規模_介護職員処遇改善加算 As String
    Public 詳細_短期看護小規模_所在地保険者番号 As String

    Public 詳細_短期小規模_職員欠員 As String
    Public 詳細_短期小規模_サービス提供体制強化加算 As String
    Public 詳細_短期小規模_介護職員処遇改善加算 As String
    Public 詳細_短期小規模_所在地保険者番号 As String

    Public 詳細_介護予防短期小規模_職員欠員 As String
    Public 詳細_介護予防短期小規模_サービス提供体制強化加算 As String
    Public 詳細_介護予防短期小規模_介護職員処遇改善加算 As String
    Public 詳細_介護予防短期小規模_所在地保険者番号 As String

    ''' <summary>
    ''' Option Strict Off is in effect, so a non-Integer value assigned here is converted at run
    ''' time. A Double rounds half to even: 1500.5 becomes 1500 and 1501.5 becomes 1502. A String
    ''' that does not parse as a number throws InvalidCastException. An unset fee and a fee of 0
    ''' both read as 0.
    ''' </summary>
    Public ケアプラン委託手数料_予防支援費のみ As Integer
    ''' <summary>
    ''' An Integer holds up to 2,147,483,647. Under Option Strict Off, a larger Long or Double
    ''' assigned here throws OverflowException rather than wrapping around.
    ''' </summary>
    Public ケアプラン委託手数料_予防支援費と初回加算 As Integer
    Public ケアプラン委託手数料_予防支援費と連携加算 As Integer
    Public ケアプラン委託手数料_予防支援費と初回加算と連携加算 As Integer
    Public ケアプラン委託手数料_AF予防ケアマネジメント費のみ As Integer
    Public ケアプラン委託手数料_AF予防ケアマネジメント費と初回加算 As Integer
    Public ケアプラン委託手数料_AF予防ケアマネジメント費と連携加算 As Integer
    Public ケアプラン委託手数料_AF予防ケアマネジメント費と初回加算と連携加算 As Integer

    ''' <summary>
    ''' Each field in this block pairs with the field of the same name without the _201910 suffix.
    ''' The two blocks cover the same eight combinations of base fee and additions.
    ''' </summary>
    Public ケアプラン委託手数料_予防支援費のみ_201910 As Integer
    Public ケアプラン委託手数料_予防支援費と初回加算_201910 As Integer
    Public ケアプラン委託手数料_予防支援費と連携加算_201910 As Integer
    Public ケアプラン委託手数料_予防支援費と初回加算と連携加算_201910 As Integer
    Public ケアプラン委託手数料_AF予防ケアマネジメント費のみ_201910 As Integer
    Public ケアプラン委託手数料_AF予防ケアマネジメント費と初回加算_201910 As Integer
    Public ケアプラン委託手数料_AF予防ケアマネジメント費と連携加算_201910 As Integer
    Public ケアプラン委託手数料_AF予防ケアマネジメント費と初回加算と連携加算_201910 As Integer

    ''' <summary>
    ''' The 短期介護医療院 group declares 15 settings, and its 介護予防 counterpart below has 13. The
    ''' counterpart has no 緊急受入体制 and no 重度認知症疾患療養体制加算, so code that pairs the two groups by suffix
    ''' must allow for the two fields with no partner.
    ''' </summary>
    Public 詳細_短期介護医療院_ユニットケア体制 As String
    Public 詳細_短期介護医療院_施設区分 As String
    Public 詳細_短期介護医療院_人員区分 As String
    Public 詳細_短期介護医療院_緊急受入体制 As String
    Public 詳細_短期介護医療院_夜間勤務条件 As String
    Public 詳細_短期介護医療院_療養環境廊下 As String
    Public 詳細_短期介護医療院_療養環境療養室 As String
    Public 詳細_短期介護医療院_職員欠員 As String
    Public 詳細_短期介護医療院_送迎体制 As String
    Public 詳細_短期介護医療院_療養食加算 As String
    Public 詳細_短期介護医療院_若年性認知症利用者受入加算 As String
    Public 詳細_短期介護医療院_サービス提供体制強化加算 As String
    Public 詳細_短期介護医療院_認知症専門ケア加算 As String
    Public 詳細_短期介護医療院_重度認知症疾患療養体制加算 As String
    Public 詳細_短期介護医療院_介護職員処遇改善加算 As String
    Public 詳細_介護予防短期介護医療院_ユニットケア体制 As String
    Public 詳細_介護予防短期介護医療院_施設区分 As String
    Public 詳細_介護予防短期介護医療院_人員区分 As String
    Public 詳細_介護予防短期介護医療院_夜間勤務条件 As String
    Public 詳細_介護予防短期介護医療院_療養環境廊下 As String
    Public 詳細_介護予防短期介護医療院_療養環境療養室 As String
    Public 詳細_介護予防短期介護医療院_職員欠員 As String
    Public 詳細_介護予防短期介護医療院_送迎体制 As String
    Public 詳細_介護予防短期介護医療院_療養食加算 As String
    Public 詳細_介護予防短期介護医療院_若年性認知症利用者受入加算 As String
    Public 詳細_介護予防短期介護医療院_サービス提供体制強化加算 As String
    Public 詳細_介護予防短期介護医療院_認知症専門ケア加算 As String
    Public 詳細_介護予防短期介護医療院_介護職員処遇改善加算 As String
    Public 詳細_短期特定施設_若年性認知症利用者受入加算 As String
    Public 詳細_短期地域密着型特定施設_若年性認知症利用者受入加算 As String
    Public 詳細_小規模多機能_若年性認知症利用者受入加算 As String
    Public 詳細_介護予防小規模多機能_若年性認知症利用者受入加算 As String
    ''' <summary>
    ''' 訪問体制強化加算 here and 訪問看護体制強化加算 declared earlier differ by one word and are two separate
    ''' fields. A lookup by name picks exactly one of them.
    ''' </summary>
    Public 詳細_複合型サービス_訪問体制強化加算 As String
    Public 詳細_複合型サービス_サテライト体制 As String
    Public 詳細_複合型サービス_若年性認知症利用者受入加算 As String
    Public 詳細_地域密着通所介護_生活機能向上連携加算 As String
    Public 詳細_介護予防地域密着通所介護_生活機能向上連携加算 As String
    Public 詳細_通所介護_生活機能向上連携加算 As String
    Public 詳細_通所介護_生活相談員配置等加算 As String
    ''' <summary>
    ''' ＡＤＬ is written in full-width letters, so a reflection lookup spelled with half-width ADL
    ''' returns Nothing.
    ''' </summary>
    Public 詳細_通所介護_ＡＤＬ維持等加算 As String
    Public 詳細_通所介護_共生型サービス_生活 As String
    Public 詳細_通所介護_共生型サービス_自立 As String
    Public 詳細_通所介護_共生型サービス_児童 As String
    Public 詳細_通所介護_共生型サービス_デイ As String
    Public 詳細_78_地域密着型通所介護_生活機能向上連携加算 As String
    Public 詳細_78_地域密着型通所介護_生活相談員配置等加算 As String
    Public 詳細_78_地域密着型通所介護_ＡＤＬ維持等加算 As String
    Public 詳細_78_地域密着型通所介護_共生型サービス_生活 As String
    Public 詳細_78_地域密着型通所介護_共生型サービス_自立 As String
    Public 詳細_78_地域密着型通所介護_共生型サービス_児童 As String
    Public 詳細_78_地域密着型通所介護_共生型サービス_デイ As String
    Public 詳細_短期生活_生活相談員配置等加算 As String
    Public 詳細_短期生活_生活機能向上連携加算 As String
    Public 詳細_短期生活_看護体制加算Ⅰ又はⅢ As String
    Public 詳細_短期生活_看護体制加算Ⅱ又はⅣ As String
    Public 詳細_短期生活_定員数区分 As String
    Public 詳細_短期生活_認知症専門ケア加算 As String
    Public 詳細_短期生活_共生型サービス_短期 As String
    Public 詳細_介護予防短期生活_生活相談員配置等加算 As String
    Public 詳細_介護予防短期生活_生活機能向上連携加算 As String
    Public 詳細_介護予防短期生活_認知症専門ケア加算 As String
    Public 詳細_介護予防短期生活_共生型サービス_短期 As String
    Public 詳細_短期老健_認知症専門ケア加算 As String
    Public 詳細_介護予防短期老健_認知症専門ケア加算 As String
    ''' <summary>
    ''' The Ⅱ variant is a separate field from 療養体制維持特別加算 declared earlier. Setting one does not set
    ''' the other.
    ''' </summary>
    Public 詳細_短期老健_療養体制維持特別加算Ⅱ As String
    Public 詳細_介護予防短期老健_療養体制維持特別加算Ⅱ As String

    Public 詳細_短期老健_在宅復帰_中黒_在宅療養支援機能加算 As String 'ソート用(今はしてないけど)
    Public 詳細_介護予防短期老健_在宅復帰_中黒_在宅療養支援機能加算 As String 'ソート用(今はしてないけど)

    Public 詳細_短期医療_認知症専門ケア加算 As String
    Public 詳細_介護予防短期医療_認知症専門ケア加算 As String
    Public 詳細_短期医療_食堂の有無 As String
    Public 詳細_介護予防短期医療_食堂の有無 As String

    Public 詳細_療養指導_特別地域 As String                                    'サービス種類 = 7
    Public 詳細_療養指導_中山間地域加算_地域 As String                        'サービス種類 = 7
    Public 詳細_療養指導_中山間地域加算_規模 As String                        'サービス種類 = 7
    Public 詳細_介護予防療養指導_特別地域 As String                            'サービス種類 = 13
    Public 詳細_介護予防療養指導_中山間地域加算_地域 As String                'サービス種類 = 13
    Public 詳細_介護予防療養指導_中山間地域加算_規模 As String                'サービス種類 = 13

    Public 詳細_訪問介護_共生型サービス_居宅 As String
    Public 詳細_訪問介護_共生型サービス_重度訪問 As String
    ''' <summary>
    ''' In this block A1 has a 訪問介護費 field that the A2 group lacks. Otherwise both groups declare
    ''' サービス提供責任者体制, 介護職員処遇改善加算, 特別地域, the 中山間地域加算 pair and 所在地保険者番号.
    ''' </summary>
    Public 詳細_訪問型サービスA1_サービス提供責任者体制 As String
    Public 詳細_訪問型サービスA1_介護職員処遇改善加算 As String
    Public 詳細_訪問型サービスA1_特別地域 As String
    Public 詳細_訪問型サービスA1_訪問介護費 As String
    Public 詳細_訪問型サービスA1_中山間地域加算_地域 As String
    Public 詳細_訪問型サービスA1_中山間地域加算_規模 As String
    Public 詳細_訪問型サービスA1_所在地保険者番号 As String

    Public 詳細_訪問型サービスA2_サービス提供責任者体制 As String
    Public 詳細_訪問型サービスA2_介護職員処遇改善加算 As String
    Public 詳細_訪問型サービスA2_特別地域 As String
    Public 詳細_訪問型サービスA2_中山間地域加算_地域 As String
    Public 詳細_訪問型サービスA2_中山間地域加算_規模 As String
    Public 詳細_訪問型サービスA2_所在地保険者番号 As String

    ''' <summary>
    ''' A5 and A6 each declare the same 21 settings in the same order, including an overall time
    ''' pair and three unit time pairs. Every group has its own separate fields.
    ''' </summary>
    Public 詳細_通所型サービスA5_生活機能向上グループ活動加算 As String
    Public 詳細_通所型サービスA5_介護職員処遇改善加算 As String
    Public 詳細_通所型サービスA5_施設区分 As String
    Public 詳細_通所型サービスA5_開始時間 As Date
    Public 詳細_通所型サービスA5_終了時間 As Date
    Public 詳細_通所型サービスA5_職員欠員 As String
    Public 詳細_通所型サービスA5_運動器機能 As String                                                              '介護予防には適用されていないプロパティ
    Public 詳細_通所型サービスA5_栄養改善体制 As String                                                            '通所リハ、地域密着通所介護、介護予防通所リハ、介護予防地域密着通所介護に適用
    Public 詳細_通所型サービスA5_口腔機能 As String
    Public 詳細_通所型サービスA5_事業所評価 As String
    Public 詳細_通所型サービスA5_若年性認知症利用者受入加算 As String
    Public 詳細_通所型サービスA5_サービス提供体制強化加算 As String
    Public 詳細_通所型サービスA5_選択的サービス複数実施加算 As String
    Public 詳細_通所型サービスA5_単位1_開始時間 As Date
    Public 詳細_通所型サービスA5_単位1_終了時間 As Date
    Public 詳細_通所型サービスA5_単位2_開始時間 As Date
    Public 詳細_通所型サービスA5_単位2_終了時間 As Date
    Public 詳細_通所型サービスA5_単位3_開始時間 As Date
    Public 詳細_通所型サービスA5_単位3_終了時間 As Date
    Public 詳細_通所型サービスA5_所在地保険者番号 As String
    Public 詳細_通所型サービスA5_生活機能向上連携加算 As String
    Public 詳細_通所型サービスA6_生活機能向上グループ活動加算 As String
    Public 詳細_通所型サービスA6_介護職員処遇改善加算 As String
    Public 詳細_通所型サービスA6_施設区分 As String
    Public 詳細_通所型サービスA6_開始時間 As Date
    Public 詳細_通所型サービスA6_終了時間 As Date
    Public 詳細_通所型サービスA6_職員欠員 As String
    Public 詳細_通所型サービスA6_運動器機能 As String                                                              '介護予防には適用されていないプロパティ
    Public 詳細_通所型サービスA6_栄養改善体制 As String                                                            '通所リハ、地域密着通所介護、介護予防通所リハ、介護予防地域密着通所介護に適用
    Public 詳細_通所型サービスA6_口腔機能 As String
    Public 詳細_通所型サービスA6_事業所評価 As String
    Public 詳細_通所型サービスA6_若年性認知症利用者受入加算 As String
    Public 詳細_通所型サービスA6_サービス提供体制強化加算 As String
    Public 詳細_通所型サービスA6_選択的サービス複数実施加算 As String
    Public 詳細_通所型サービスA6_単位1_開始時間 As Date
    Public 詳細_通所型サービスA6_単位1_終了時間 As Date
    Public 詳細_通所型サービスA6_単位2_開始時間 As Date
    Public 詳細_通所型サービスA6_単位2_終了時間 As Date
    Public 詳細_通所型サービスA6_単位3_開始時間 As Date
    Public 詳細_通所型サービスA6_単位3_終了時間 As Date
    Public 詳細_通所型サービスA6_所在地保険者番号 As String
    Public 詳細_通所型サービスA6_生活機能向上連携加算 As String
    Public 詳細_介護予防ケアマネジメントAF_所在地保険者番号 As String
    ''' <summary>
    ''' A7 and A8 carry only time fields: one overall pair and three unit pairs each, which makes
    ''' eight Dates per group.
    ''' </summary>
    Public 詳細_通所型サービスA7_開始時間 As Date
    Public 詳細_通所型サービスA7_終了時間 As Date
    Public 詳細_通所型サービスA7_単位1_開始時間 As Date
    Public 詳細_通所型サービスA7_単位1_終了時間 As Date
    Public 詳細_通所型サービスA7_単位2_開始時間 As Date
    Public 詳細_通所型サービスA7_単位2_終了時間 As Date
    Public 詳細_通所型サービスA7_単位3_開始時間 As Date
    Public 詳細_通所型サービスA7_単位3_終了時間 As Date
    Public 詳細_通所型サービスA8_開始時間 As Date
    Public 詳細_通所型サービスA8_終了時間 As Date
    Public 詳細_通所型サービスA8_単位1_開始時間 As Date
    Public 詳細_通所型サービスA8_単位1_終了時間 As Date
    Public 詳細_通所型サービスA8_単位2_開始時間 As Date
    Public 詳細_通所型サービスA8_単位2_終了時間 As Date
    Public 詳細_通所型サービスA8_単位3_開始時間 As Date
    Public 詳細_通所型サービスA8_単位3_終了時間 As Date
    ''' <summary>
    ''' This flag is independent of 詳細_通所介護_施設区分_優先_療養型通所介護, so the 78 group's flag can be True
    ''' while the 通所介護 flag is False.
    ''' </summary>
    Public 詳細_78_地域密着型通所介護_施設区分_優先_療養型通所介護 As Boolean
    Public 詳細_78_地域密着型通所介護_時間延長 As String
    Public 詳細_78_地域密着型通所介護_職員欠員 As String
    Public 詳細_78_地域密着型通所介護_機能訓練体制 As String
    Public 詳細_78_地域密着型通所介護_入浴介助 As String
    Public 詳細_78_地域密着型通所介護_栄養マネジメント体制 As String
    Public 詳細_78_地域密着型通所介護_口腔機能 As String
    Public 詳細_78_地域密着型通所介護_開始時間 As Date
    Public 詳細_78_地域密着型通所介護_終了時間 As Date
    Public 詳細_78_地域密着型通所介護_認知症加算 As String
    Public 詳細_78_地域密着型通所介護_若年性認知症利用者受入加算 As String
    Public 詳細_78_地域密着型通所介護_サービス提供体制強化加算 As String
    Public 詳細_78_地域密着型通所介護_中重度者ケア体制加算 As String
    Public 詳細_78_地域密着型通所介護_個別送迎体制強化加算 As String
    Public 詳細_78_地域密着型通所介護_入浴介助体制強化加算 As String
    ''' <summary>
    ''' These are the unit times for the 78 group. Together with its overall pair, they follow the
    ''' same layout as 通所介護.
    ''' </summary>
    Public 詳細_78_地域密着型通所介護_単位1_開始時間 As Date
    Public 詳細_78_地域密着型通所介護_単位1_終了時間 As Date
    Public 詳細_78_地域密着型通所介護_単位2_開始時間 As Date
    Public 詳細_78_地域密着型通所介護_単位2_終了時間 As Date
    Public 詳細_78_地域密着型通所介護_単位3_開始時間 As Date
    Public 詳細_78_地域密着型通所介護_単位3_終了時間 As Date
    Public 詳細_78_地域密着型通所介護_介護職員処遇改善加算 As String
    Public 詳細_78_地域密着型通所介護_所在地保険者番号 As String
    ''' <summary>
    ''' Each 介護職員等特定処遇改善加算 String in this run sits beside the same service's 介護職員処遇改善加算 field rather
    ''' than replacing it. 訪問介護, for example, has both fields, and each is written on its own.
    ''' </summary>
    Public 詳細_訪問介護_介護職員等特定処遇改善加算 As String
    Public 詳細_訪問型サービスA1_介護職員等特定処遇改善加算 As String
    Public 詳細_訪問型サービスA2_介護職員等特定処遇改善加算 As String
    Public 詳細_訪問入浴_介護職員等特定処遇改善加算 As String
    Public 詳細_介護予防訪問入浴_介護職員等特定処遇改善加算 As String
    Public 詳細_通所介護_介護職員等特定処遇改善加算 As String
    Public 詳細_通所型サービスA5_介護職員等特定処遇改善加算 As String
    Public 詳細_通所型サービスA6_介護職員等特定処遇改善加算 As String
    Public 詳細_地域密着通所介護_介護職員等特定処遇改善加算 As String
    Public 詳細_介護予防地域密着通所介護_介護職員等特定処遇改善加算 As String
    Public 詳細_78_地域密着型通所介護_介護職員等特定処遇改善加算 As String
    Public 詳細_通所リハ_介護職員等特定処遇改善加算 As String
    Public 詳細_介護予防通所リハ_介護職員等特定処遇改善加算 As String
    Public 詳細_短期生活_介護職員等特定処遇改善加算 As String
    Public 詳細_介護予防短期生活_介護職員等特定処遇改善加算 As String
    Public 詳細_短期老健_介護職員等特定処遇改善加算 As String
    Public 詳細_介護予防短期老健_介護職員等特定処遇改善加算 As String
    Public 詳細_短期医療_介護職員等特定処遇改善加算 As String
    Public 詳細_介護予防短期医療_介護職員等特定処遇改善加算 As String
    Public 詳細_短期特定施設_介護職員等特定処遇改善加算 As String
    Public 詳細_短期地域密着型特定施設_介護職員等特定処遇改善加算 As String
    Public 詳細_短期痴呆共同_介護職員等特定処遇改善加算 As String
    Public 詳細_介護予防短期痴呆共同_介護職員等特定処遇改善加算 As String
    Public 詳細_短期小規模_介護職員等特定処遇改善加算 As String
    Public 詳細_介護予防短期小規模_介護職員等特定処遇改善加算 As String
    Public 詳細_夜間対応型訪問介護_介護職員等特定処遇改善加算 As String
    Public 詳細_小規模多機能_介護職員等特定処遇改善加算 As String
    Public 詳細_介護予防小規模多機能_介護職員等特定処遇改善加算 As String
    Public 詳細_定期巡回随時訪問介護看護_介護職員等特定処遇改善加算 As String
    Public 詳細_複合型サービス_介護職員等特定処遇改善加算 As String
    Public 詳細_短期看護小規模_介護職員等特定処遇改善加算 As String
    Public 詳細_短期介護医療院_介護職員等特定処遇改善加算 As String
    Public 詳細_介護予防短期介護医療院_介護職員等特定処遇改善加算 As String

    ''' <summary>
    ''' Reflection identifies a field by its declared name and type. Renaming or retyping a public
    ''' field here changes what a name-based lookup returns. The array is Nothing until it is
    ''' assigned.
    ''' </summary>
    Private mPublicFieldList As System.Reflection.FieldInfo()

    ''' <summary>
    ''' Private and Nothing until it is assigned. Only code inside this class can reach it.
    ''' </summary>
    Private mDicサービス種類別_事業所情報 As _SS(Of cサービス種類別_事業所情報)

    ''' <summary>
    ''' The 医療 fields for 訪問看護 are a separate set from the 詳細_訪問看護_ settings above. For example,
    ''' 特別地域 and 緊急時訪問看護加算 exist in both sets, and each copy is assigned on its own. The number and
    ''' code fields are Strings, so leading zeros are kept.
    ''' </summary>
    Public 詳細_訪問看護_医療_都道府県番号 As String
    Public 詳細_訪問看護_医療_ステーションコード As String
    Public 詳細_訪問看護_医療_事業者名 As String
    Public 詳細_訪問看護_医療_管理者氏名 As String
    Public 詳細_訪問看護_医療_特別地域 As String
    Public 詳細_訪問看護_医療_緊急時訪問看護加算 As String
    Public 詳細_訪問看護_医療_24時間_対応連絡_体制加算 As String
    Public 詳細_訪問看護_医療_特別管理加算 As String
    Public 詳細_訪問看護_医療_機能強化型_区分 As String
    ''' <summary>
    ''' A long name like this must match exactly in any reflection lookup, because GetField compares
    ''' names case-sensitively by default.
    ''' </summary>
    Public 詳細_訪問看護_医療_精神科重症患者早期集中支援管理連携加算 As String


End Class
