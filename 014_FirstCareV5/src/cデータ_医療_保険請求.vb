' Holds one user's monthly home-visit nursing claim under medical insurance and derives the
' amounts and printed strings that the claim forms and the user's invoice need. Fee items are flat
' public Integer fields in families sharing a stem, with one part for insurance and up to two for
' public funds (公費), and _aDebug re-adds them by matching name suffixes through reflection.
' create特別指示書_開始終了日 must run before is特別指示書期間内, because the six period objects it reads stay
' Nothing until then. pArr限度金額_公費繰越 is filled in New and may be overwritten by m_Set限度金額_公費繰越_医療
' from the previous record of the same user and month. It is then read by m_Fix公費負担金額_医療 and by
' the _利用者請求書用_利用者負担額 getter, and reading that getter also rewrites several _利用者請求書用_ properties
' as a side effect.
Imports FCLib.fc
Imports FCLib.mAdo
Imports BelriTix
Imports FCLib

Public Class cデータ_医療_保険請求

	''' <summary>
	''' Plain holder for the visited address; 印刷_訪問した住所 joins 都道府県, 市区町村, 住所_1 and 住所_2 in that
	''' order and leaves 郵便番号 out.
	''' </summary>
	Class 住所
		Public 郵便番号 As String
		Public 都道府県 As String
		Public 市区町村 As String
		Public 住所_1 As String
		Public 住所_2 As String
	End Class

#Region "フィールド 　※ フィールド名にはソート順を含んでいます"

	Public Const _フィールド名_単価 = "_単価"
	Public Const _フィールド名_日数 = "_日数"
	''' <summary>
	''' _aDebug compares these two suffixes with the last three characters of each public field
	''' name, so fields ending in _合計 (per-day items) and _金額 (month-level items) feed the
	''' recomputed claim total; both are exactly three characters long, and changing that length
	''' would break the Mid cut there.
	''' </summary>
	Public Const _フィールド名_日単位_金額 = "_合計"
	Public Const _フィールド名_月単位_金額 = "_金額"

	''' <summary>
	''' The public-fund suffixes are six characters long and are matched against the last six
	''' characters of a field name in _aDebug, which sums fields ending in _公費金額１ and _公費金額２
	''' separately from the claim total.
	''' </summary>
	Public Const _フィールド名_公費１ = "_公費金額１"
	Public Const _フィールド名_公費２ = "_公費金額２"

	''' <summary>
	''' Whole claim amount in yen; the insurance-only period amount is derived from it by
	''' subtracting the public-fund portions, and get様式四_公費金額表示判定 requires it to be positive.
	''' </summary>
	Public 請求金額 As Integer
	''' <summary>
	''' Year and month as an integer; _aDebug converts it with 西暦YM_Int2Date月初, and
	''' m_Set限度金額_公費繰越_医療 only carries a limit over from a record whose value and FK_利用者 both equal
	''' this one's.
	''' </summary>
	Public 出力対象年月 As Integer

	Public 都道府県番号 As String
	Public 訪問看護ステーションコード As String
	Public 保険者番号 As String
	Public 保険者名 As String
	''' <summary>
	''' Matched as text: 印刷_保険_種類 maps 社保, 国保, 公費, 後期 and 退職者 to printed codes, _保険者番号_ソート用 tests it
	''' against 国保, and _代表保険者番号_政令指定都市 special-cases 退職者.
	''' </summary>
	Public 保険種類 As String
	Public 本人_家族 As String
	''' <summary>
	''' Written by setValue単独併用 as a digit, a space and a label; the _Is公費１_保険優先 and _Is公費２_保険優先
	''' properties compare ToInt of this text with 1.
	''' </summary>
	Public 単独併用 As String '1 単独 2 ２併 3 ３併

	''' <summary>
	''' Arrays declared with upper bound 2, so each has three slots; slot 0 belongs to public fund 1
	''' and slot 1 to public fund 2 in every shown use, and an empty string in slot 1 means there is
	''' no second fund. m_Set限度金額_公費繰越_医療 compares only the first two characters of these numbers.
	''' </summary>
	Public 公費負担者番号(2) As String
	Public 公費負担医療の受給者番号(2) As String
	''' <summary>
	''' Insurance benefit in tenths: the code takes 給付割合 / 10 of an amount as the insurer's share
	''' and compares 給付割合 * 10 with the percentage rates 給付率_公費１/２. A value of 7 means the insurer
	''' pays 70%, and _aDebug shows 3割; a value of 10 makes m_Fix公費負担金額_医療 set both public-fund
	''' burdens to zero.
	''' </summary>
	Public 給付割合 As Integer

	Public 記号_番号 As String
	Public 枝番 As String
	Public 氏名 As String
	Public 性別 As String
	Public 生年月日 As Date
	''' <summary>
	''' Not created by New, so it stays Nothing until assigned; 印刷_訪問した住所 reads its members and
	''' needs it set first.
	''' </summary>
	Public 訪問した住所 As cデータ_医療_保険請求.住所

	Public 職務上の理由 As String
	''' <summary>
	''' Special-note flags; 印刷_特記 emits their codes in declaration order and keeps at most three
	''' lines, counting 特記_その他 as one of them.
	''' </summary>
	Public 特記_01公 As Boolean
	Public 特記_02長 As Boolean
	Public 特記_04後保 As Boolean
	Public 特記_10第三 As Boolean
	Public 特記_16長２ As Boolean
	Public 特記_17上位 As Boolean
	Public 特記_18一般 As Boolean
	Public 特記_19低所 As Boolean
	Public 特記_20二割 As Boolean
	Public 特記_21高半 As Boolean
	Public 特記_26区ア As Boolean
	Public 特記_27区イ As Boolean
	Public 特記_28区ウ As Boolean
	Public 特記_29区エ As Boolean
	Public 特記_30区オ As Boolean
	Public 特記_その他 As String
	Public 法人名 As String
	Public 訪問看護ステーションの住所地 As String
	Public 訪問看護ステーションの住所地2 As String
	Public 訪問看護ステーションの名称 As String
	Public 訪問看護ステーションのTEL As String
	Public 事業者氏名 As String
	Public 心身の状態 As String
	Public 主たる傷病名１ As String
	Public 主たる傷病名２ As String
	Public 主たる傷病名３ As String
	Public 主たる傷病名_別途 As String
	Public 基準告示第２の１に規定する疾病等の有無 As String
	Public 人工呼吸器使用の状態 As Boolean
	Public 気管カニューレ使用の状態 As Boolean
	Public 真皮を超える褥瘡の状態 As Boolean
	Public 超重症児 As Boolean
	Public 準超重症児 As Boolean
	Public 該当する疾病等 As String

	''' <summary>
	''' Instruction periods for the month. Only the three special ranges and the three psychiatric
	''' special ranges are turned into 特別指示書期間 objects by create特別指示書_開始終了日; a date that isNullDate
	''' reports as null makes its range never match.
	''' </summary>
	Public 指示期間_開始 As Date
	Public 指示期間_終了 As Date
	Public 指示期間２_開始 As Date
	Public 指示期間２_終了 As Date
	Public 特別指示１_開始 As Date
	Public 特別指示１_終了 As Date
	Public 特別指示２_開始 As Date
	Public 特別指示２_終了 As Date
	Public 特別指示３_開始 As Date
	Public 特別指示３_終了 As Date

	Public 精神指示期間_開始 As Date
	Public 精神指示期間_終了 As Date
	Public 精神指示期間２_開始 As Date
	Public 精神指示期間２_終了 As Date
	Public 精神特別指示１_開始 As Date
	Public 精神特別指示１_終了 As Date
	Public 精神特別指示２_開始 As Date
	Public 精神特別指示２_終了 As Date
	Public 精神特別指示３_開始 As Date
	Public 精神特別指示３_終了 As Date

	Public 訪問開始年月日 As Date
	Public 訪問終了年月日 As Date
	Public 訪問終了時刻 As Date

	Public 実日数_保険 As Integer
	Public 実日数_公費１ As Integer
	Public 実日数_公費２ As Integer

	Public 訪問終了の状況 As String
	Public 訪問終了の状況_その他 As String
	Public 死亡の状況_年月日 As Date
	Public 死亡の状況_時刻 As Date
	Public 死亡の状況_場所 As String
	Public 死亡の状況_場所_その他 As String
	Public 主治医の属する医療機関の名称 As String
	Public 主治医の氏名 As String

	Public 訪問看護ステーションの住所地_郵便番号 As String
	Public 訪問看護ステーションの住所地_都道府県 As String
	Public 訪問看護ステーションの住所地_市区町村 As String

	''' <summary>
	''' Every fee item follows one pattern: _単価 for the unit price, _日数 for the count, _合計 for the
	''' insurance total, and _公費金額１/_公費金額２ for the two public-fund parts. Month-level items such as
	''' 体制加算 or 情報提供療養費 use _金額 instead of 単価/日数/合計. _aDebug finds these fields only by suffix, so a
	''' new item must keep the same suffixes to be counted in the check total.
	''' </summary>
	Public 基本療養費Ⅰ_看護師等３日まで_単価 As Integer
	Public 基本療養費Ⅰ_看護師等３日まで_日数 As Integer
	Public 基本療養費Ⅰ_看護師等３日まで_合計 As Integer
	Public 基本療養費Ⅰ_看護師等３日まで_公費金額１ As Integer
	Public 基本療養費Ⅰ_看護師等３日まで_公費金額２ As Integer

	Public 基本療養費Ⅰ_看護師等４日以降_単価 As Integer
	Public 基本療養費Ⅰ_看護師等４日以降_日数 As Integer
	Public 基本療養費Ⅰ_看護師等４日以降_合計 As Integer
	Public 基本療養費Ⅰ_看護師等４日以降_公費金額１ As Integer
	Public 基本療養費Ⅰ_看護師等４日以降_公費金額２ As Integer

	Public 基本療養費Ⅰ_理学療法士等３日まで_単価 As Integer
	Public 基本療養費Ⅰ_理学療法士等３日まで_日数 As Integer
	Public 基本療養費Ⅰ_理学療法士等３日まで_合計 As Integer
	Public 基本療養費Ⅰ_理学療法士等３日まで_公費金額１ As Integer
	Public 基本療養費Ⅰ_理学療法士等３日まで_公費金額２ As Integer

	Public 基本療養費Ⅰ_理学療法士等４日以降_単価 As Integer
	Public 基本療養費Ⅰ_理学療法士等４日以降_日数 As Integer
	Public 基本療養費Ⅰ_理学療法士等４日以降_合計 As Integer
	Public 基本療養費Ⅰ_理学療法士等４日以降_公費金額１ As Integer
	Public 基本療養費Ⅰ_理学療法士等４日以降_公費金額２ As Integer

	Public 基本療養費Ⅰ_准看護師３日まで_単価 As Integer
	Public 基本療養費Ⅰ_准看護師３日まで_日数 As Integer
	Public 基本療養費Ⅰ_准看護師３日まで_合計 As Integer
	Public 基本療養費Ⅰ_准看護師３日まで_公費金額１ As Integer
	Public 基本療養費Ⅰ_准看護師３日まで_公費金額２ As Integer

	Public 基本療養費Ⅰ_准看護師４日以降_単価 As Integer
	Public 基本療養費Ⅰ_准看護師４日以降_日数 As Integer
	Public 基本療養費Ⅰ_准看護師４日以降_合計 As Integer
	Public 基本療養費Ⅰ_准看護師４日以降_公費金額１ As Integer
	Public 基本療養費Ⅰ_准看護師４日以降_公費金額２ As Integer

	Public 基本療養費Ⅰ_がん緩和ケア専門看護師_単価 As Integer
	Public 基本療養費Ⅰ_がん緩和ケア専門看護師_日数 As Integer
	Public 基本療養費Ⅰ_がん緩和ケア専門看護師_合計 As Integer
	Public 基本療養費Ⅰ_がん緩和ケア専門看護師_公費金額１ As Integer
	Public 基本療養費Ⅰ_がん緩和ケア専門看護師_公費金額２ As Integer

	Public 基本療養費Ⅰ_褥瘡ケア専門看護師_単価 As Integer
	Public 基本療養費Ⅰ_褥瘡ケア専門看護師_日数 As Integer
	Public 基本療養費Ⅰ_褥瘡ケア専門看護師_合計 As Integer
	Public 基本療養費Ⅰ_褥瘡ケア専門看護師_公費金額１ As Integer
	Public 基本療養費Ⅰ_褥瘡ケア専門看護師_公費金額２ As Integer

	Public 基本療養費Ⅰ_人工肛門膀胱ケア専門看護師_単価 As Integer
	Public 基本療養費Ⅰ_人工肛門膀胱ケア専門看護師_日数 As Integer
	Public 基本療養費Ⅰ_人工肛門膀胱ケア専門看護師_合計 As Integer
	Public 基本療養費Ⅰ_人工肛門膀胱ケア専門看護師_公費金額１ As Integer
	Public 基本療養費Ⅰ_人工肛門膀胱ケア専門看護師_公費金額２ As Integer

	Public 基本療養費Ⅱ_看護師等３日まで_単価 As Integer
	Public 基本療養費Ⅱ_看護師等３日まで_日数 As Integer
	Public 基本療養費Ⅱ_看護師等３日まで_合計 As Integer
	Public 基本療養費Ⅱ_看護師等３日まで_公費金額１ As Integer
	Public 基本療養費Ⅱ_看護師等３日まで_公費金額２ As Integer

	Public 基本療養費Ⅱ_看護師等４日以降_単価 As Integer
	Public 基本療養費Ⅱ_看護師等４日以降_日数 As Integer
	Public 基本療養費Ⅱ_看護師等４日以降_合計 As Integer
	Public 基本療養費Ⅱ_看護師等４日以降_公費金額１ As Integer
	Public 基本療養費Ⅱ_看護師等４日以降_公費金額２ As Integer

	Public 基本療養費Ⅱ_看護師等３日まで_３人以上_単価 As Integer
	Public 基本療養費Ⅱ_看護師等３日まで_３人以上_日数 As Integer
	Public 基本療養費Ⅱ_看護師等３日まで_３人以上_合計 As Integer
	Public 基本療養費Ⅱ_看護師等３日まで_３人以上_公費金額１ As Integer
	Public 基本療養費Ⅱ_看護師等３日まで_３人以上_公費金額２ As Integer

	''' <summary>
	''' Declared with _合計 before _日数; the suffix matching in _aDebug does not depend on declaration
	''' order.
	''' </summary>
	Public 基本療養費Ⅱ_看護師等４日以降_３人以上_単価 As Integer
	Public 基本療養費Ⅱ_看護師等４日以降_３人以上_合計 As Integer
	Public 基本療養費Ⅱ_看護師等４日以降_３人以上_日数 As Integer
	Public 基本療養費Ⅱ_看護師等４日以降_３人以上_公費金額１ As Integer
	Public 基本療養費Ⅱ_看護師等４日以降_３人以上_公費金額２ As Integer

	Public 基本療養費Ⅱ_理学療法士等３日まで_単価 As Integer
	Public 基本療養費Ⅱ_理学療法士等３日まで_日数 As Integer
	Public 基本療養費Ⅱ_理学療法士等３日まで_合計 As Integer
	Public 基本療養費Ⅱ_理学療法士等３日まで_公費金額１ As Integer
	Public 基本療養費Ⅱ_理学療法士等３日まで_公費金額２ As Integer

	Public 基本療養費Ⅱ_理学療法士等４日以降_単価 As Integer
	Public 基本療養費Ⅱ_理学療法士等４日以降_日数 As Integer
	Public 基本療養費Ⅱ_理学療法士等４日以降_合計 As Integer
	Public 基本療養費Ⅱ_理学療法士等４日以降_公費金額１ As Integer
	Public 基本療養費Ⅱ_理学療法士等４日以降_公費金額２ As Integer

	Public 基本療養費Ⅱ_理学療法士等３日まで_３人以上_単価 As Integer
	Public 基本療養費Ⅱ_理学療法士等３日まで_３人以上_日数 As Integer
	Public 基本療養費Ⅱ_理学療法士等３日まで_３人以上_合計 As Integer
	Public 基本療養費Ⅱ_理学療法士等３日まで_３人以上_公費金額１ As Integer
	Public 基本療養費Ⅱ_理学療法士等３日まで_３人以上_公費金額２ As Integer

	Public 基本療養費Ⅱ_理学療法士等４日以降_３人以上_単価 As Integer
	Public 基本療養費Ⅱ_理学療法士等４日以降_３人以上_日数 As Integer
	Public 基本療養費Ⅱ_理学療法士等４日以降_３人以上_合計 As Integer
	Public 基本療養費Ⅱ_理学療法士等４日以降_３人以上_公費金額１ As Integer
	Public 基本療養費Ⅱ_理学療法士等４日以降_３人以上_公費金額２ As Integer

	Public 基本療養費Ⅱ_准看護師３日まで_単価 As Integer
	Public 基本療養費Ⅱ_准看護師３日まで_日数 As Integer
	Public 基本療養費Ⅱ_准看護師３日まで_合計 As Integer
	Public 基本療養費Ⅱ_准看護師３日まで_公費金額１ As Integer
	Public 基本療養費Ⅱ_准看護師３日まで_公費金額２ As Integer

	Public 基本療養費Ⅱ_准看護師４日以降_単価 As Integer
	Public 基本療養費Ⅱ_准看護師４日以降_日数 As Integer
	Public 基本療養費Ⅱ_准看護師４日以降_合計 As Integer
	Public 基本療養費Ⅱ_准看護師４日以降_公費金額１ As Integer
	Public 基本療養費Ⅱ_准看護師４日以降_公費金額２ As Integer

	Public 基本療養費Ⅱ_准看護師３日まで_３人以上_単価 As Integer
	Public 基本療養費Ⅱ_准看護師３日まで_３人以上_日数 As Integer
	Public 基本療養費Ⅱ_准看護師３日まで_３人以上_合計 As Integer
	Public 基本療養費Ⅱ_准看護師３日まで_３人以上_公費金額１ As Integer
	Public 基本療養費Ⅱ_准看護師３日まで_３人以上_公費金額２ As Integer

	Public 基本療養費Ⅱ_准看護師４日以降_３人以上_単価 As Integer
	Public 基本療養費Ⅱ_准看護師４日以降_３人以上_日数 As Integer
	Public 基本療養費Ⅱ_准看護師４日以降_３人以上_合計 As Integer
	Public 基本療養費Ⅱ_准看護師４日以降_３人以上_公費金額１ As Integer
	Public 基本療養費Ⅱ_准看護師４日以降_３人以上_公費金額２ As Integer

	Public 基本療養費Ⅱ_がん緩和ケア専門看護師_単価 As Integer
	Public 基本療養費Ⅱ_がん緩和ケア専門看護師_日数 As Integer
	Public 基本療養費Ⅱ_がん緩和ケア専門看護師_合計 As Integer
	Public 基本療養費Ⅱ_がん緩和ケア専門看護師_公費金額１ As Integer
	Public 基本療養費Ⅱ_がん緩和ケア専門看護師_公費金額２ As Integer

	Public 基本療養費Ⅱ_褥瘡ケア専門看護師_単価 As Integer
	Public 基本療養費Ⅱ_褥瘡ケア専門看護師_日数 As Integer
	Public 基本療養費Ⅱ_褥瘡ケア専門看護師_合計 As Integer
	Public 基本療養費Ⅱ_褥瘡ケア専門看護師_公費金額１ As Integer
	Public 基本療養費Ⅱ_褥瘡ケア専門看護師_公費金額２ As Integer

	Public 基本療養費Ⅱ_人工肛門膀胱ケア専門看護師_単価 As Integer
	Public 基本療養費Ⅱ_人工肛門膀胱ケア専門看護師_日数 As Integer
	Public 基本療養費Ⅱ_人工肛門膀胱ケア専門看護師_合計 As Integer
	Public 基本療養費Ⅱ_人工肛門膀胱ケア専門看護師_公費金額１ As Integer
	Public 基本療養費Ⅱ_人工肛門膀胱ケア専門看護師_公費金額２ As Integer

	Public 基本療養費Ⅲ_看護師等_単価 As Integer
	Public 基本療養費Ⅲ_看護師等_日数 As Integer
	Public 基本療養費Ⅲ_看護師等_合計 As Integer
	Public 基本療養費Ⅲ_看護師等_公費金額１ As Integer
	Public 基本療養費Ⅲ_看護師等_公費金額２ As Integer

	Public 基本療養費Ⅲ_理学療法士等_単価 As Integer
	Public 基本療養費Ⅲ_理学療法士等_日数 As Integer
	Public 基本療養費Ⅲ_理学療法士等_合計 As Integer
	Public 基本療養費Ⅲ_理学療法士等_公費金額１ As Integer
	Public 基本療養費Ⅲ_理学療法士等_公費金額２ As Integer

	Public 精神基本療養費Ⅰ_看護師等３日まで_30分未満_単価 As Integer
	Public 精神基本療養費Ⅰ_看護師等３日まで_30分未満_日数 As Integer
	Public 精神基本療養費Ⅰ_看護師等３日まで_30分未満_合計 As Integer
	Public 精神基本療養費Ⅰ_看護師等３日まで_30分未満_公費金額１ As Integer
	Public 精神基本療養費Ⅰ_看護師等３日まで_30分未満_公費金額２ As Integer

	Public 精神基本療養費Ⅰ_看護師等３日まで_30分以上_単価 As Integer
	Public 精神基本療養費Ⅰ_看護師等３日まで_30分以上_日数 As Integer
	Public 精神基本療養費Ⅰ_看護師等３日まで_30分以上_合計 As Integer
	Public 精神基本療養費Ⅰ_看護師等３日まで_30分以上_公費金額１ As Integer
	Public 精神基本療養費Ⅰ_看護師等３日まで_30分以上_公費金額２ As Integer

	Public 精神基本療養費Ⅰ_看護師等４日以降_30分未満_単価 As Integer
	Public 精神基本療養費Ⅰ_看護師等４日以降_30分未満_日数 As Integer
	Public 精神基本療養費Ⅰ_看護師等４日以降_30分未満_合計 As Integer
	Public 精神基本療養費Ⅰ_看護師等４日以降_30分未満_公費金額１ As Integer
	Public 精神基本療養費Ⅰ_看護師等４日以降_30分未満_公費金額２ As Integer

	Public 精神基本療養費Ⅰ_看護師等４日以降_30分以上_単価 As Integer
	Public 精神基本療養費Ⅰ_看護師等４日以降_30分以上_日数 As Integer
	Public 精神基本療養費Ⅰ_看護師等４日以降_30分以上_合計 As Integer
	Public 精神基本療養費Ⅰ_看護師等４日以降_30分以上_公費金額１ As Integer
	Public 精神基本療養費Ⅰ_看護師等４日以降_30分以上_公費金額２ As Integer

	Public 精神基本療養費Ⅰ_作業療法士３日まで_30分未満_単価 As Integer
	Public 精神基本療養費Ⅰ_作業療法士３日まで_30分未満_日数 As Integer
	Public 精神基本療養費Ⅰ_作業療法士３日まで_30分未満_合計 As Integer
	Public 精神基本療養費Ⅰ_作業療法士３日まで_30分未満_公費金額１ As Integer
	Public 精神基本療養費Ⅰ_作業療法士３日まで_30分未満_公費金額２ As Integer

	Public 精神基本療養費Ⅰ_作業療法士３日まで_30分以上_単価 As Integer
	Public 精神基本療養費Ⅰ_作業療法士３日まで_30分以上_日数 As Integer
	Public 精神基本療養費Ⅰ_作業療法士３日まで_30分以上_合計 As Integer
	Public 精神基本療養費Ⅰ_作業療法士３日まで_30分以上_公費金額１ As Integer
	Public 精神基本療養費Ⅰ_作業療法士３日まで_30分以上_公費金額２ As Integer

	Public 精神基本療養費Ⅰ_作業療法士４日以降_30分未満_単価 As Integer
	Public 精神基本療養費Ⅰ_作業療法士４日以降_30分未満_日数 As Integer
	Public 精神基本療養費Ⅰ_作業療法士４日以降_30分未満_合計 As Integer
	Public 精神基本療養費Ⅰ_作業療法士４日以降_30分未満_公費金額１ As Integer
	Public 精神基本療養費Ⅰ_作業療法士４日以降_30分未満_公費金額２ As Integer

	Public 精神基本療養費Ⅰ_作業療法士４日以降_30分以上_単価 As Integer
	Public 精神基本療養費Ⅰ_作業療法士４日以降_30分以上_日数 As Integer
	Public 精神基本療養費Ⅰ_作業療法士４日以降_30分以上_合計 As Integer
	Public 精神基本療養費Ⅰ_作業療法士４日以降_30分以上_公費金額１ As Integer
	Public 精神基本療養費Ⅰ_作業療法士４日以降_30分以上_公費金額２ As Integer

	Public 精神基本療養費Ⅰ_准看護師３日まで_30分未満_単価 As Integer
	Public 精神基本療養費Ⅰ_准看護師３日まで_30分未満_日数 As Integer
	Public 精神基本療養費Ⅰ_准看護師３日まで_30分未満_合計 As Integer
	Public 精神基本療養費Ⅰ_准看護師３日まで_30分未満_公費金額１ As Integer
	Public 精神基本療養費Ⅰ_准看護師３日まで_30分未満_公費金額２ As Integer

	Public 精神基本療養費Ⅰ_准看護師３日まで_30分以上_単価 As Integer
	Public 精神基本療養費Ⅰ_准看護師３日まで_30分以上_日数 As Integer
	Public 精神基本療養費Ⅰ_准看護師３日まで_30分以上_合計 As Integer
	Public 精神基本療養費Ⅰ_准看護師３日まで_30分以上_公費金額１ As Integer
	Public 精神基本療養費Ⅰ_准看護師３日まで_30分以上_公費金額２ As Integer

	Public 精神基本療養費Ⅰ_准看護師４日以降_30分未満_単価 As Integer
	Public 精神基本療養費Ⅰ_准看護師４日以降_30分未満_日数 As Integer
	Public 精神基本療養費Ⅰ_准看護師４日以降_30分未満_合計 As Integer
	Public 精神基本療養費Ⅰ_准看護師４日以降_30分未満_公費金額１ As Integer
	Public 精神基本療養費Ⅰ_准看護師４日以降_30分未満_公費金額２ As Integer

	Public 精神基本療養費Ⅰ_准看護師４日以降_30分以上_単価 As Integer
	Public 精神基本療養費Ⅰ_准看護師４日以降_30分以上_日数 As Integer
	Public 精神基本療養費Ⅰ_准看護師４日以降_30分以上_合計 As Integer
	Public 精神基本療養費Ⅰ_准看護師４日以降_30分以上_公費金額１ As Integer
	Public 精神基本療養費Ⅰ_准看護師４日以降_30分以上_公費金額２ As Integer

	Public 精神基本療養費Ⅲ_看護師等３日まで_30分未満_単価 As Integer
	Public 精神基本療養費Ⅲ_看護師等３日まで_30分未満_日数 As Integer
	Public 精神基本療養費Ⅲ_看護師等３日まで_30分未満_合計 As Integer
	Public 精神基本療養費Ⅲ_看護師等３日まで_30分未満_公費金額１ As Integer
	Public 精神基本療養費Ⅲ_看護師等３日まで_30分未満_公費金額２ As Integer

	Public 精神基本療養費Ⅲ_看護師等３日まで_30分以上_単価 As Integer
	Public 精神基本療養費Ⅲ_看護師等３日まで_30分以上_日数 As Integer
	Public 精神基本療養費Ⅲ_看護師等３日まで_30分以上_合計 As Integer
	Public 精神基本療養費Ⅲ_看護師等３日まで_30分以上_公費金額１ As Integer
	Public 精神基本療養費Ⅲ_看護師等３日まで_30分以上_公費金額２ As Integer

	Public 精神基本療養費Ⅲ_看護師等４日以降_30分未満_単価 As Integer
	Public 精神基本療養費Ⅲ_看護師等４日以降_30分未満_日数 As Integer
	Public 精神基本療養費Ⅲ_看護師等４日以降_30分未満_合計 As Integer
	Public 精神基本療養費Ⅲ_看護師等４日以降_30分未満_公費金額１ As Integer
	Public 精神基本療養費Ⅲ_看護師等４日以降_30分未満_公費金額２ As Integer

	Public 精神基本療養費Ⅲ_看護師等４日以降_30分以上_単価 As Integer
	Public 精神基本療養費Ⅲ_看護師等４日以降_30分以上_日数 As Integer
	Public 精神基本療養費Ⅲ_看護師等４日以降_30分以上_合計 As Integer
	Public 精神基本療養費Ⅲ_看護師等４日以降_30分以上_公費金額１ As Integer
	Public 精神基本療養費Ⅲ_看護師等４日以降_30分以上_公費金額２ As Integer

	Public 精神基本療養費Ⅲ_看護師等３日まで_30分未満_３人以上_単価 As Integer
	Public 精神基本療養費Ⅲ_看護師等３日まで_30分未満_３人以上_日数 As Integer
	Public 精神基本療養費Ⅲ_看護師等３日まで_30分未満_３人以上_合計 As Integer
	Public 精神基本療養費Ⅲ_看護師等３日まで_30分未満_３人以上_公費金額１ As Integer
	Public 精神基本療養費Ⅲ_看護師等３日まで_30分未満_３人以上_公費金額２ As Integer
	Public 精神基本療養費Ⅲ_看護師等３日まで_30分以上_３人以上_単価 As Integer
	Public 精神基本療養費Ⅲ_看護師等３日まで_30分以上_３人以上_日数 As Integer
	Public 精神基本療養費Ⅲ_看護師等３日まで_30分以上_３人以上_合計 As Integer
	Public 精神基本療養費Ⅲ_看護師等３日まで_30分以上_３人以上_公費金額１ As Integer
	Public 精神基本療養費Ⅲ_看護師等３日まで_30分以上_３人以上_公費金額２ As Integer

	Public 精神基本療養費Ⅲ_看護師等４日以降_30分未満_３人以上_単価 As Integer
	Public 精神基本療養費Ⅲ_看護師等４日以降_30分未満_３人以上_日数 As Integer
	Public 精神基本療養費Ⅲ_看護師等４日以降_30分未満_３人以上_合計 As Integer
	Public 精神基本療養費Ⅲ_看護師等４日以降_30分未満_３人以上_公費金額１ As Integer
	Public 精神基本療養費Ⅲ_看護師等４日以降_30分未満_３人以上_公費金額２ As Integer
	Public 精神基本療養費Ⅲ_看護師等４日以降_30分以上_３人以上_単価 As Integer
	Public 精神基本療養費Ⅲ_看護師等４日以降_30分以上_３人以上_日数 As Integer
	Public 精神基本療養費Ⅲ_看護師等４日以降_30分以上_３人以上_合計 As Integer
	Public 精神基本療養費Ⅲ_看護師等４日以降_30分以上_３人以上_公費金額１ As Integer
	Public 精神基本療養費Ⅲ_看護師等４日以降_30分以上_３人以上_公費金額２ As Integer

	Public 精神基本療養費Ⅲ_作業療法士３日まで_30分未満_単価 As Integer
	Public 精神基本療養費Ⅲ_作業療法士３日まで_30分未満_日数 As Integer
	Public 精神基本療養費Ⅲ_作業療法士３日まで_30分未満_合計 As Integer
	Public 精神基本療養費Ⅲ_作業療法士３日まで_30分未満_公費金額１ As Integer
	Public 精神基本療養費Ⅲ_作業療法士３日まで_30分未満_公費金額２ As Integer

	Public 精神基本療養費Ⅲ_作業療法士３日まで_30分以上_単価 As Integer
	Public 精神基本療養費Ⅲ_作業療法士３日まで_30分以上_日数 As Integer
	Public 精神基本療養費Ⅲ_作業療法士３日まで_30分以上_合計 As Integer
	Public 精神基本療養費Ⅲ_作業療法士３日まで_30分以上_公費金額１ As Integer
	Public 精神基本療養費Ⅲ_作業療法士３日まで_30分以上_公費金額２ As Integer

	Public 精神基本療養費Ⅲ_作業療法士４日以降_30分未満_単価 As Integer
	Public 精神基本療養費Ⅲ_作業療法士４日以降_30分未満_日数 As Integer
	Public 精神基本療養費Ⅲ_作業療法士４日以降_30分未満_合計 As Integer
	Public 精神基本療養費Ⅲ_作業療法士４日以降_30分未満_公費金額１ As Integer
	Public 精神基本療養費Ⅲ_作業療法士４日以降_30分未満_公費金額２ As Integer

	Public 精神基本療養費Ⅲ_作業療法士４日以降_30分以上_単価 As Integer
	Public 精神基本療養費Ⅲ_作業療法士４日以降_30分以上_日数 As Integer
	Public 精神基本療養費Ⅲ_作業療法士４日以降_30分以上_合計 As Integer
	Public 精神基本療養費Ⅲ_作業療法士４日以降_30分以上_公費金額１ As Integer
	Public 精神基本療養費Ⅲ_作業療法士４日以降_30分以上_公費金額２ As Integer

	Public 精神基本療養費Ⅲ_作業療法士３日まで_30分未満_３人以上_単価 As Integer
	Public 精神基本療養費Ⅲ_作業療法士３日まで_30分未満_３人以上_日数 As Integer
	Public 精神基本療養費Ⅲ_作業療法士３日まで_30分未満_３人以上_合計 As Integer
	Public 精神基本療養費Ⅲ_作業療法士３日まで_30分未満_３人以上_公費金額１ As Integer
	Public 精神基本療養費Ⅲ_作業療法士３日まで_30分未満_３人以上_公費金額２ As Integer
	Public 精神基本療養費Ⅲ_作業療法士３日まで_30分以上_３人以上_単価 As Integer
	Public 精神基本療養費Ⅲ_作業療法士３日まで_30分以上_３人以上_日数 As Integer
	Public 精神基本療養費Ⅲ_作業療法士３日まで_30分以上_３人以上_合計 As Integer
	Public 精神基本療養費Ⅲ_作業療法士３日まで_30分以上_３人以上_公費金額１ As Integer
	Public 精神基本療養費Ⅲ_作業療法士３日まで_30分以上_３人以上_公費金額２ As Integer

	Public 精神基本療養費Ⅲ_作業療法士４日以降_30分未満_３人以上_単価 As Integer
	Public 精神基本療養費Ⅲ_作業療法士４日以降_30分未満_３人以上_日数 As Integer
	Public 精神基本療養費Ⅲ_作業療法士４日以降_30分未満_３人以上_合計 As Integer
	Public 精神基本療養費Ⅲ_作業療法士４日以降_30分未満_３人以上_公費金額１ As Integer
	Public 精神基本療養費Ⅲ_作業療法士４日以降_30分未満_３人以上_公費金額２ As Integer
	Public 精神基本療養費Ⅲ_作業療法士４日以降_30分以上_３人以上_単価 As Integer
	Public 精神基本療養費Ⅲ_作業療法士４日以降_30分以上_３人以上_日数 As Integer
	Public 精神基本療養費Ⅲ_作業療法士４日以降_30分以上_３人以上_合計 As Integer
	Public 精神基本療養費Ⅲ_作業療法士４日以降_30分以上_３人以上_公費金額１ As Integer
	Public 精神基本療養費Ⅲ_作業療法士４日以降_30分以上_３人以上_公費金額２ As Integer

	Public 精神基本療養費Ⅲ_准看護師３日まで_30分未満_単価 As Integer
	Public 精神基本療養費Ⅲ_准看護師３日まで_30分未満_日数 As Integer
	Public 精神基本療養費Ⅲ_准看護師３日まで_30分未満_合計 As Integer
	Public 精神基本療養費Ⅲ_准看護師３日まで_30分未満_公費金額１ As Integer
	Public 精神基本療養費Ⅲ_准看護師３日まで_30分未満_公費金額２ As Integer

	Public 精神基本療養費Ⅲ_准看護師３日まで_30分以上_単価 As Integer
	Public 精神基本療養費Ⅲ_准看護師３日まで_30分以上_日数 As Integer
	Public 精神基本療養費Ⅲ_准看護師３日まで_30分以上_合計 As Integer
	Public 精神基本療養費Ⅲ_准看護師３日まで_30分以上_公費金額１ As Integer
	Public 精神基本療養費Ⅲ_准看護師３日まで_30分以上_公費金額２ As Integer

	Public 精神基本療養費Ⅲ_准看護師４日以降_30分未満_単価 As Integer
	Public 精神基本療養費Ⅲ_准看護師４日以降_30分未満_日数 As Integer
	Public 精神基本療養費Ⅲ_准看護師４日以降_30分未満_合計 As Integer
	Public 精神基本療養費Ⅲ_准看護師４日以降_30分未満_公費金額１ As Integer
	Public 精神基本療養費Ⅲ_准看護師４日以降_30分未満_公費金額２ As Integer

	Public 精神基本療養費Ⅲ_准看護師４日以降_30分以上_単価 As Integer
	Public 精神基本療養費Ⅲ_准看護師４日以降_30分以上_日数 As Integer
	Public 精神基本療養費Ⅲ_准看護師４日以降_30分以上_合計 As Integer
	Public 精神基本療養費Ⅲ_准看護師４日以降_30分以上_公費金額１ As Integer
	Public 精神基本療養費Ⅲ_准看護師４日以降_30分以上_公費金額２ As Integer

	Public 精神基本療養費Ⅲ_准看護師３日まで_30分未満_３人以上_単価 As Integer
	Public 精神基本療養費Ⅲ_准看護師３日まで_30分未満_３人以上_日数 As Integer
	Public 精神基本療養費Ⅲ_准看護師３日まで_30分未満_３人以上_合計 As Integer
	Public 精神基本療養費Ⅲ_准看護師３日まで_30分未満_３人以上_公費金額１ As Integer
	Public 精神基本療養費Ⅲ_准看護師３日まで_30分未満_３人以上_公費金額２ As Integer
	Public 精神基本療養費Ⅲ_准看護師３日まで_30分以上_３人以上_単価 As Integer
	Public 精神基本療養費Ⅲ_准看護師３日まで_30分以上_３人以上_日数 As Integer
	Public 精神基本療養費Ⅲ_准看護師３日まで_30分以上_３人以上_合計 As Integer
	Public 精神基本療養費Ⅲ_准看護師３日まで_30分以上_３人以上_公費金額１ As Integer
	Public 精神基本療養費Ⅲ_准看護師３日まで_30分以上_３人以上_公費金額２ As Integer

	Public 精神基本療養費Ⅲ_准看護師４日以降_30分未満_３人以上_単価 As Integer
	Public 精神基本療養費Ⅲ_准看護師４日以降_30分未満_３人以上_日数 As Integer
	Public 精神基本療養費Ⅲ_准看護師４日以降_30分未満_３人以上_合計 As Integer
	Public 精神基本療養費Ⅲ_准看護師４日以降_30分未満_３人以上_公費金額１ As Integer
	Public 精神基本療養費Ⅲ_准看護師４日以降_30分未満_３人以上_公費金額２ As Integer
	Public 精神基本療養費Ⅲ_准看護師４日以降_30分以上_３人以上_単価 As Integer
	Public 精神基本療養費Ⅲ_准看護師４日以降_30分以上_３人以上_日数 As Integer
	Public 精神基本療養費Ⅲ_准看護師４日以降_30分以上_３人以上_合計 As Integer
	Public 精神基本療養費Ⅲ_准看護師４日以降_30分以上_３人以上_公費金額１ As Integer
	Public 精神基本療養費Ⅲ_准看護師４日以降_30分以上_３人以上_公費金額２ As Integer

	Public 精神基本療養費Ⅳ_看護師等_単価 As Integer
	Public 精神基本療養費Ⅳ_看護師等_日数 As Integer
	Public 精神基本療養費Ⅳ_看護師等_合計 As Integer
	Public 精神基本療養費Ⅳ_看護師等_公費金額１ As Integer
	Public 精神基本療養費Ⅳ_看護師等_公費金額２ As Integer

	Public 精神基本療養費Ⅳ_作業療法士_単価 As Integer
	Public 精神基本療養費Ⅳ_作業療法士_日数 As Integer
	Public 精神基本療養費Ⅳ_作業療法士_合計 As Integer
	Public 精神基本療養費Ⅳ_作業療法士_公費金額１ As Integer
	Public 精神基本療養費Ⅳ_作業療法士_公費金額２ As Integer

	Public 夜間早朝加算_単価 As Integer
	Public 夜間早朝加算_日数 As Integer
	Public 夜間早朝加算_合計 As Integer
	Public 夜間早朝加算_公費金額１ As Integer
	Public 夜間早朝加算_公費金額２ As Integer

	Public 深夜加算_単価 As Integer
	Public 深夜加算_日数 As Integer
	Public 深夜加算_合計 As Integer
	Public 深夜加算_公費金額１ As Integer
	Public 深夜加算_公費金額２ As Integer

	Public 夜間早朝加算_精神_単価 As Integer
	Public 夜間早朝加算_精神_日数 As Integer
	Public 夜間早朝加算_精神_合計 As Integer
	Public 夜間早朝加算_精神_公費金額１ As Integer
	Public 夜間早朝加算_精神_公費金額２ As Integer

	Public 深夜加算_精神_単価 As Integer
	Public 深夜加算_精神_日数 As Integer
	Public 深夜加算_精神_合計 As Integer
	Public 深夜加算_精神_公費金額１ As Integer
	Public 深夜加算_精神_公費金額２ As Integer

	Public 難病等複数回訪問加算２回_単価 As Integer
	Public 難病等複数回訪問加算２回_日数 As Integer
	Public 難病等複数回訪問加算２回_合計 As Integer
	Public 難病等複数回訪問加算２回_公費金額１ As Integer
	Public 難病等複数回訪問加算２回_公費金額２ As Integer

	Public 難病等複数回訪問加算３回以上_単価 As Integer
	Public 難病等複数回訪問加算３回以上_日数 As Integer
	Public 難病等複数回訪問加算３回以上_合計 As Integer
	Public 難病等複数回訪問加算３回以上_公費金額１ As Integer
	Public 難病等複数回訪問加算３回以上_公費金額２ As Integer

	Public 緊急訪問看護加算_単価 As Integer
	Public 緊急訪問看護加算_日数 As Integer
	Public 緊急訪問看護加算_合計 As Integer
	Public 緊急訪問看護加算_公費金額１ As Integer
	Public 緊急訪問看護加算_公費金額２ As Integer

	Public 長時間訪問看護加算_単価 As Integer
	Public 長時間訪問看護加算_日数 As Integer
	Public 長時間訪問看護加算_合計 As Integer
	Public 長時間訪問看護加算_公費金額１ As Integer
	Public 長時間訪問看護加算_公費金額２ As Integer

	Public 緊急訪問看護加算_精神_単価 As Integer
	Public 緊急訪問看護加算_精神_日数 As Integer
	Public 緊急訪問看護加算_精神_合計 As Integer
	Public 緊急訪問看護加算_精神_公費金額１ As Integer
	Public 緊急訪問看護加算_精神_公費金額２ As Integer

	Public 長時間訪問看護加算_精神_単価 As Integer
	Public 長時間訪問看護加算_精神_日数 As Integer
	Public 長時間訪問看護加算_精神_合計 As Integer
	Public 長時間訪問看護加算_精神_公費金額１ As Integer
	Public 長時間訪問看護加算_精神_公費金額２ As Integer

	Public 乳幼児加算_単価 As Integer
	Public 乳幼児加算_日数 As Integer
	Public 乳幼児加算_合計 As Integer
	Public 乳幼児加算_公費金額１ As Integer
	Public 乳幼児加算_公費金額２ As Integer

	Public 複数名訪問看護加算_看護師等_単価 As Integer
	Public 複数名訪問看護加算_看護師等_日数 As Integer
	Public 複数名訪問看護加算_看護師等_合計 As Integer
	Public 複数名訪問看護加算_看護師等_公費金額１ As Integer
	Public 複数名訪問看護加算_看護師等_公費金額２ As Integer

	Public 複数名訪問看護加算_理学療法士等_単価 As Integer
	Public 複数名訪問看護加算_理学療法士等_日数 As Integer
	Public 複数名訪問看護加算_理学療法士等_合計 As Integer
	Public 複数名訪問看護加算_理学療法士等_公費金額１ As Integer
	Public 複数名訪問看護加算_理学療法士等_公費金額２ As Integer

	Public 複数名訪問看護加算_准看護師_単価 As Integer
	Public 複数名訪問看護加算_准看護師_日数 As Integer
	Public 複数名訪問看護加算_准看護師_合計 As Integer
	Public 複数名訪問看護加算_准看護師_公費金額１ As Integer
	Public 複数名訪問看護加算_准看護師_公費金額２ As Integer

	Public 複数名訪問看護加算_看護補助者_単価 As Integer
	Public 複数名訪問看護加算_看護補助者_日数 As Integer
	Public 複数名訪問看護加算_看護補助者_合計 As Integer
	Public 複数名訪問看護加算_看護補助者_公費金額１ As Integer
	Public 複数名訪問看護加算_看護補助者_公費金額２ As Integer

	Public 複数名訪問看護加算_精神_看護師等_単価 As Integer
	Public 複数名訪問看護加算_精神_看護師等_日数 As Integer
	Public 複数名訪問看護加算_精神_看護師等_合計 As Integer
	Public 複数名訪問看護加算_精神_看護師等_公費金額１ As Integer
	Public 複数名訪問看護加算_精神_看護師等_公費金額２ As Integer

	Public 複数名訪問看護加算_精神_作業療法士_単価 As Integer
	Public 複数名訪問看護加算_精神_作業療法士_日数 As Integer
	Public 複数名訪問看護加算_精神_作業療法士_合計 As Integer
	Public 複数名訪問看護加算_精神_作業療法士_公費金額１ As Integer
	Public 複数名訪問看護加算_精神_作業療法士_公費金額２ As Integer

	Public 複数名訪問看護加算_精神_准看護師_単価 As Integer
	Public 複数名訪問看護加算_精神_准看護師_日数 As Integer
	Public 複数名訪問看護加算_精神_准看護師_合計 As Integer
	Public 複数名訪問看護加算_精神_准看護師_公費金額１ As Integer
	Public 複数名訪問看護加算_精神_准看護師_公費金額２ As Integer

	Public 複数名訪問看護加算_精神_看護補助者_単価 As Integer
	Public 複数名訪問看護加算_精神_看護補助者_日数 As Integer
	Public 複数名訪問看護加算_精神_看護補助者_合計 As Integer
	Public 複数名訪問看護加算_精神_看護補助者_公費金額１ As Integer
	Public 複数名訪問看護加算_精神_看護補助者_公費金額２ As Integer

	Public 複数名訪問看護加算_精神_精神保健福祉士_単価 As Integer
	Public 複数名訪問看護加算_精神_精神保健福祉士_日数 As Integer
	Public 複数名訪問看護加算_精神_精神保健福祉士_合計 As Integer
	Public 複数名訪問看護加算_精神_精神保健福祉士_公費金額１ As Integer
	Public 複数名訪問看護加算_精神_精神保健福祉士_公費金額２ As Integer

	''' <summary>
	''' This item counts hours in _時間 rather than days; only _合計 and the two public-fund fields are
	''' picked up by the suffix sum in _aDebug.
	''' </summary>
	Public 延長時間加算_単価 As Integer
	Public 延長時間加算_合計 As Integer
	Public 延長時間加算_時間 As Integer
	Public 延長時間加算_公費金額１ As Integer
	Public 延長時間加算_公費金額２ As Integer

	''' <summary>
	''' Two unit prices, one for the first day and one for later days, but only one day count and
	''' one combined total.
	''' </summary>
	Public 管理療養費初日_単価 As Integer
	Public 管理療養費２日以降_単価 As Integer
	Public 管理療養費２日以降_日数 As Integer
	Public 管理療養費_合計 As Integer
	Public 管理療養費_公費金額１ As Integer
	Public 管理療養費_公費金額２ As Integer

	''' <summary>
	''' 体制加算_２４時間 is a String that sits beside the amount fields; only the Integer _金額 and
	''' public-fund fields take part in the suffix sum.
	''' </summary>
	Public 体制加算_２４時間 As String
	Public 体制加算_２４時間_金額 As Integer
	Public 体制加算_２４時間_公費金額１ As Integer
	Public 体制加算_２４時間_公費金額２ As Integer

	Public 特別管理加算_金額 As Integer
	Public 特別管理加算_公費金額１ As Integer
	Public 特別管理加算_公費金額２ As Integer

	Public 退院時共同指導加算_単価 As Integer
	Public 退院時共同指導加算_日数 As Integer
	Public 退院時共同指導加算_合計 As Integer
	Public 退院時共同指導加算_公費金額１ As Integer
	Public 退院時共同指導加算_公費金額２ As Integer

	Public 退院支援指導加算_単価 As Integer
	Public 退院支援指導加算_日数 As Integer
	Public 退院支援指導加算_合計 As Integer
	Public 退院支援指導加算_公費金額１ As Integer
	Public 退院支援指導加算_公費金額２ As Integer

	Public 特別管理指導加算_単価 As Integer
	Public 特別管理指導加算_日数 As Integer
	Public 特別管理指導加算_合計 As Integer
	Public 特別管理指導加算_公費金額１ As Integer
	Public 特別管理指導加算_公費金額２ As Integer

	Public 在宅患者連携指導加算_金額 As Integer
	Public 在宅患者連携指導加算_公費金額１ As Integer
	Public 在宅患者連携指導加算_公費金額２ As Integer

	Public 在宅患者緊急時等カンファレンス加算_単価 As Integer
	Public 在宅患者緊急時等カンファレンス加算_日数 As Integer
	Public 在宅患者緊急時等カンファレンス加算_合計 As Integer
	Public 在宅患者緊急時等カンファレンス加算_公費金額１ As Integer
	Public 在宅患者緊急時等カンファレンス加算_公費金額２ As Integer

	Public 情報提供療養費_金額 As Integer
	Public 情報提供療養費_公費金額１ As Integer
	Public 情報提供療養費_公費金額２ As Integer

	Public 情報提供療養費1_金額 As Integer
	Public 情報提供療養費1_公費金額１ As Integer
	Public 情報提供療養費1_公費金額２ As Integer

	Public 情報提供療養費2_単価 As Integer
	Public 情報提供療養費2_日数 As Integer
	Public 情報提供療養費2_合計 As Integer
	Public 情報提供療養費2_公費金額１ As Integer
	Public 情報提供療養費2_公費金額２ As Integer

	Public 情報提供療養費3_金額 As Integer
	Public 情報提供療養費3_公費金額１ As Integer
	Public 情報提供療養費3_公費金額２ As Integer

	Public 訪問看護ターミナルケア療養費_金額 As Integer
	Public 訪問看護ターミナルケア療養費_公費金額１ As Integer
	Public 訪問看護ターミナルケア療養費_公費金額２ As Integer

	Public 精神科複数回訪問加算２回_単価 As Integer
	Public 精神科複数回訪問加算２回_日数 As Integer
	Public 精神科複数回訪問加算２回_合計 As Integer
	Public 精神科複数回訪問加算２回_公費金額１ As Integer
	Public 精神科複数回訪問加算２回_公費金額２ As Integer

	Public 精神科複数回訪問加算３回以上_単価 As Integer
	Public 精神科複数回訪問加算３回以上_日数 As Integer
	Public 精神科複数回訪問加算３回以上_合計 As Integer
	Public 精神科複数回訪問加算３回以上_公費金額１ As Integer
	Public 精神科複数回訪問加算３回以上_公費金額２ As Integer

	Public 精神科重症患者支援管理連携加算_金額 As Integer
	Public 精神科重症患者支援管理連携加算_公費金額１ As Integer
	Public 精神科重症患者支援管理連携加算_公費金額２ As Integer

	Public 難病等複数回訪問加算２回_同一建物１人_単価 As Integer
	Public 難病等複数回訪問加算２回_同一建物１人_日数 As Integer
	Public 難病等複数回訪問加算２回_同一建物１人_合計 As Integer
	Public 難病等複数回訪問加算２回_同一建物１人_公費金額１ As Integer
	Public 難病等複数回訪問加算２回_同一建物１人_公費金額２ As Integer

	Public 難病等複数回訪問加算２回_同一建物２人_単価 As Integer
	Public 難病等複数回訪問加算２回_同一建物２人_日数 As Integer
	Public 難病等複数回訪問加算２回_同一建物２人_合計 As Integer
	Public 難病等複数回訪問加算２回_同一建物２人_公費金額１ As Integer
	Public 難病等複数回訪問加算２回_同一建物２人_公費金額２ As Integer

	Public 難病等複数回訪問加算２回_同一建物３人以上_単価 As Integer
	Public 難病等複数回訪問加算２回_同一建物３人以上_日数 As Integer
	Public 難病等複数回訪問加算２回_同一建物３人以上_合計 As Integer
	Public 難病等複数回訪問加算２回_同一建物３人以上_公費金額１ As Integer
	Public 難病等複数回訪問加算２回_同一建物３人以上_公費金額２ As Integer

	Public 難病等複数回訪問加算３回以上_同一建物１人_単価 As Integer
	Public 難病等複数回訪問加算３回以上_同一建物１人_日数 As Integer
	Public 難病等複数回訪問加算３回以上_同一建物１人_合計 As Integer
	Public 難病等複数回訪問加算３回以上_同一建物１人_公費金額１ As Integer
	Public 難病等複数回訪問加算３回以上_同一建物１人_公費金額２ As Integer

	Public 難病等複数回訪問加算３回以上_同一建物２人_単価 As Integer
	Public 難病等複数回訪問加算３回以上_同一建物２人_日数 As Integer
	Public 難病等複数回訪問加算３回以上_同一建物２人_合計 As Integer
	Public 難病等複数回訪問加算３回以上_同一建物２人_公費金額１ As Integer
	Public 難病等複数回訪問加算３回以上_同一建物２人_公費金額２ As Integer

	Public 難病等複数回訪問加算３回以上_同一建物３人以上_単価 As Integer
	Public 難病等複数回訪問加算３回以上_同一建物３人以上_日数 As Integer
	Public 難病等複数回訪問加算３回以上_同一建物３人以上_合計 As Integer
	Public 難病等複数回訪問加算３回以上_同一建物３人以上_公費金額１ As Integer
	Public 難病等複数回訪問加算３回以上_同一建物３人以上_公費金額２ As Integer

	Public 精神科複数回訪問加算２回_同一建物１人_単価 As Integer
	Public 精神科複数回訪問加算２回_同一建物１人_日数 As Integer
	Public 精神科複数回訪問加算２回_同一建物１人_合計 As Integer
	Public 精神科複数回訪問加算２回_同一建物１人_公費金額１ As Integer
	Public 精神科複数回訪問加算２回_同一建物１人_公費金額２ As Integer

	Public 精神科複数回訪問加算２回_同一建物２人_単価 As Integer
	Public 精神科複数回訪問加算２回_同一建物２人_日数 As Integer
	Public 精神科複数回訪問加算２回_同一建物２人_合計 As Integer
	Public 精神科複数回訪問加算２回_同一建物２人_公費金額１ As Integer
	Public 精神科複数回訪問加算２回_同一建物２人_公費金額２ As Integer

	Public 精神科複数回訪問加算２回_同一建物３人以上_単価 As Integer
	Public 精神科複数回訪問加算２回_同一建物３人以上_日数 As Integer
	Public 精神科複数回訪問加算２回_同一建物３人以上_合計 As Integer
	Public 精神科複数回訪問加算２回_同一建物３人以上_公費金額１ As Integer
	Public 精神科複数回訪問加算２回_同一建物３人以上_公費金額２ As Integer

	Public 精神科複数回訪問加算３回_同一建物１人_単価 As Integer
	Public 精神科複数回訪問加算３回_同一建物１人_日数 As Integer
	Public 精神科複数回訪問加算３回_同一建物１人_合計 As Integer
	Public 精神科複数回訪問加算３回_同一建物１人_公費金額１ As Integer
	Public 精神科複数回訪問加算３回_同一建物１人_公費金額２ As Integer

	Public 精神科複数回訪問加算３回_同一建物２人_単価 As Integer
	Public 精神科複数回訪問加算３回_同一建物２人_日数 As Integer
	Public 精神科複数回訪問加算３回_同一建物２人_合計 As Integer
	Public 精神科複数回訪問加算３回_同一建物２人_公費金額１ As Integer
	Public 精神科複数回訪問加算３回_同一建物２人_公費金額２ As Integer

	Public 精神科複数回訪問加算３回_同一建物３人以上_単価 As Integer
	Public 精神科複数回訪問加算３回_同一建物３人以上_日数 As Integer
	Public 精神科複数回訪問加算３回_同一建物３人以上_合計 As Integer
	Public 精神科複数回訪問加算３回_同一建物３人以上_公費金額１ As Integer
	Public 精神科複数回訪問加算３回_同一建物３人以上_公費金額２ As Integer

	Public 複数名訪問看護加算_精神_看護師等_同一建物１人_単価 As Integer
	Public 複数名訪問看護加算_精神_看護師等_同一建物１人_日数 As Integer
	Public 複数名訪問看護加算_精神_看護師等_同一建物１人_合計 As Integer
	Public 複数名訪問看護加算_精神_看護師等_同一建物１人_公費金額１ As Integer
	Public 複数名訪問看護加算_精神_看護師等_同一建物１人_公費金額２ As Integer

	Public 複数名訪問看護加算_精神_看護師等_同一建物２人_単価 As Integer
	Public 複数名訪問看護加算_精神_看護師等_同一建物２人_日数 As Integer
	Public 複数名訪問看護加算_精神_看護師等_同一建物２人_合計 As Integer
	Public 複数名訪問看護加算_精神_看護師等_同一建物２人_公費金額１ As Integer
	Public 複数名訪問看護加算_精神_看護師等_同一建物２人_公費金額２ As Integer

	Public 複数名訪問看護加算_精神_看護師等_同一建物３人以上_単価 As Integer
	Public 複数名訪問看護加算_精神_看護師等_同一建物３人以上_日数 As Integer
	Public 複数名訪問看護加算_精神_看護師等_同一建物３人以上_合計 As Integer
	Public 複数名訪問看護加算_精神_看護師等_同一建物３人以上_公費金額１ As Integer
	Public 複数名訪問看護加算_精神_看護師等_同一建物３人以上_公費金額２ As Integer

	Public 複数名訪問看護加算_精神_看護師等_１日２回_同一建物１人_単価 As Integer
	Public 複数名訪問看護加算_精神_看護師等_１日２回_同一建物１人_日数 As Integer
	Public 複数名訪問看護加算_精神_看護師等_１日２回_同一建物１人_合計 As Integer
	Public 複数名訪問看護加算_精神_看護師等_１日２回_同一建物１人_公費金額１ As Integer
	Public 複数名訪問看護加算_精神_看護師等_１日２回_同一建物１人_公費金額２ As Integer

	Public 複数名訪問看護加算_精神_看護師等_１日２回_同一建物２人_単価 As Integer
	Public 複数名訪問看護加算_精神_看護師等_１日２回_同一建物２人_日数 As Integer
	Public 複数名訪問看護加算_精神_看護師等_１日２回_同一建物２人_合計 As Integer
	Public 複数名訪問看護加算_精神_看護師等_１日２回_同一建物２人_公費金額１ As Integer
	Public 複数名訪問看護加算_精神_看護師等_１日２回_同一建物２人_公費金額２ As Integer

	Public 複数名訪問看護加算_精神_看護師等_１日２回_同一建物３人以上_単価 As Integer
	Public 複数名訪問看護加算_精神_看護師等_１日２回_同一建物３人以上_日数 As Integer
	Public 複数名訪問看護加算_精神_看護師等_１日２回_同一建物３人以上_合計 As Integer
	Public 複数名訪問看護加算_精神_看護師等_１日２回_同一建物３人以上_公費金額１ As Integer
	Public 複数名訪問看護加算_精神_看護師等_１日２回_同一建物３人以上_公費金額２ As Integer

	Public 複数名訪問看護加算_精神_看護師等_１日３回以上_同一建物１人_単価 As Integer
	Public 複数名訪問看護加算_精神_看護師等_１日３回以上_同一建物１人_日数 As Integer
	Public 複数名訪問看護加算_精神_看護師等_１日３回以上_同一建物１人_合計 As Integer
	Public 複数名訪問看護加算_精神_看護師等_１日３回以上_同一建物１人_公費金額１ As Integer
	Public 複数名訪問看護加算_精神_看護師等_１日３回以上_同一建物１人_公費金額２ As Integer

	Public 複数名訪問看護加算_精神_看護師等_１日３回以上_同一建物２人_単価 As Integer
	Public 複数名訪問看護加算_精神_看護師等_１日３回以上_同一建物２人_日数 As Integer
	Public 複数名訪問看護加算_精神_看護師等_１日３回以上_同一建物２人_合計 As Integer
	Public 複数名訪問看護加算_精神_看護師等_１日３回以上_同一建物２人_公費金額１ As Integer
	Public 複数名訪問看護加算_精神_看護師等_１日３回以上_同一建物２人_公費金額２ As Integer

	Public 複数名訪問看護加算_精神_看護師等_１日３回以上_同一建物３人以上_単価 As Integer
	Public 複数名訪問看護加算_精神_看護師等_１日３回以上_同一建物３人以上_日数 As Integer
	Public 複数名訪問看護加算_精神_看護師等_１日３回以上_同一建物３人以上_合計 As Integer
	Public 複数名訪問看護加算_精神_看護師等_１日３回以上_同一建物３人以上_公費金額１ As Integer
	Public 複数名訪問看護加算_精神_看護師等_１日３回以上_同一建物３人以上_公費金額２ As Integer

	Public 複数名訪問看護加算_看護師等_同一建物１人_単価 As Integer
	Public 複数名訪問看護加算_看護師等_同一建物１人_日数 As Integer
	Public 複数名訪問看護加算_看護師等_同一建物１人_合計 As Integer
	Public 複数名訪問看護加算_看護師等_同一建物１人_公費金額１ As Integer
	Public 複数名訪問看護加算_看護師等_同一建物１人_公費金額２ As Integer

	Public 複数名訪問看護加算_看護師等_同一建物２人_単価 As Integer
	Public 複数名訪問看護加算_看護師等_同一建物２人_日数 As Integer
	Public 複数名訪問看護加算_看護師等_同一建物２人_合計 As Integer
	Public 複数名訪問看護加算_看護師等_同一建物２人_公費金額１ As Integer
	Public 複数名訪問看護加算_看護師等_同一建物２人_公費金額２ As Integer

	Public 複数名訪問看護加算_看護師等_同一建物３人以上_単価 As Integer
	Public 複数名訪問看護加算_看護師等_同一建物３人以上_日数 As Integer
	Public 複数名訪問看護加算_看護師等_同一建物３人以上_合計 As Integer
	Public 複数名訪問看護加算_看護師等_同一建物３人以上_公費金額１ As Integer
	Public 複数名訪問看護加算_看護師等_同一建物３人以上_公費金額２ As Integer

	Public 複数名訪問看護加算_理学療法士等_同一建物１人_単価 As Integer
	Public 複数名訪問看護加算_理学療法士等_同一建物１人_日数 As Integer
	Public 複数名訪問看護加算_理学療法士等_同一建物１人_合計 As Integer
	Public 複数名訪問看護加算_理学療法士等_同一建物１人_公費金額１ As Integer
	Public 複数名訪問看護加算_理学療法士等_同一建物１人_公費金額２ As Integer

	Public 複数名訪問看護加算_理学療法士等_同一建物２人_単価 As Integer
	Public 複数名訪問看護加算_理学療法士等_同一建物２人_日数 As Integer
	Public 複数名訪問看護加算_理学療法士等_同一建物２人_合計 As Integer
	Public 複数名訪問看護加算_理学療法士等_同一建物２人_公費金額１ As Integer
	Public 複数名訪問看護加算_理学療法士等_同一建物２人_公費金額２ As Integer

	Public 複数名訪問看護加算_理学療法士等_同一建物３人以上_単価 As Integer
	Public 複数名訪問看護加算_理学療法士等_同一建物３人以上_日数 As Integer
	Public 複数名訪問看護加算_理学療法士等_同一建物３人以上_合計 As Integer
	Public 複数名訪問看護加算_理学療法士等_同一建物３人以上_公費金額１ As Integer
	Public 複数名訪問看護加算_理学療法士等_同一建物３人以上_公費金額２ As Integer

	Public 複数名訪問看護加算_准看護師_同一建物１人_単価 As Integer
	Public 複数名訪問看護加算_准看護師_同一建物１人_日数 As Integer
	Public 複数名訪問看護加算_准看護師_同一建物１人_合計 As Integer
	Public 複数名訪問看護加算_准看護師_同一建物１人_公費金額１ As Integer
	Public 複数名訪問看護加算_准看護師_同一建物１人_公費金額２ As Integer

	Public 複数名訪問看護加算_准看護師_同一建物２人_単価 As Integer
	Public 複数名訪問看護加算_准看護師_同一建物２人_日数 As Integer
	Public 複数名訪問看護加算_准看護師_同一建物２人_合計 As Integer
	Public 複数名訪問看護加算_准看護師_同一建物２人_公費金額１ As Integer
	Public 複数名訪問看護加算_准看護師_同一建物２人_公費金額２ As Integer

	Public 複数名訪問看護加算_准看護師_同一建物３人以上_単価 As Integer
	Public 複数名訪問看護加算_准看護師_同一建物３人以上_日数 As Integer
	Public 複数名訪問看護加算_准看護師_同一建物３人以上_合計 As Integer
	Public 複数名訪問看護加算_准看護師_同一建物３人以上_公費金額１ As Integer
	Public 複数名訪問看護加算_准看護師_同一建物３人以上_公費金額２ As Integer

	Public 複数名訪問看護加算_看護補助者_同一建物１人_単価 As Integer
	Public 複数名訪問看護加算_看護補助者_同一建物１人_日数 As Integer
	Public 複数名訪問看護加算_看護補助者_同一建物１人_合計 As Integer
	Public 複数名訪問看護加算_看護補助者_同一建物１人_公費金額１ As Integer
	Public 複数名訪問看護加算_看護補助者_同一建物１人_公費金額２ As Integer

	Public 複数名訪問看護加算_看護補助者_同一建物２人_単価 As Integer
	Public 複数名訪問看護加算_看護補助者_同一建物２人_日数 As Integer
	Public 複数名訪問看護加算_看護補助者_同一建物２人_合計 As Integer
	Public 複数名訪問看護加算_看護補助者_同一建物２人_公費金額１ As Integer
	Public 複数名訪問看護加算_看護補助者_同一建物２人_公費金額２ As Integer

	Public 複数名訪問看護加算_看護補助者_同一建物３人以上_単価 As Integer
	Public 複数名訪問看護加算_看護補助者_同一建物３人以上_日数 As Integer
	Public 複数名訪問看護加算_看護補助者_同一建物３人以上_合計 As Integer
	Public 複数名訪問看護加算_看護補助者_同一建物３人以上_公費金額１ As Integer
	Public 複数名訪問看護加算_看護補助者_同一建物３人以上_公費金額２ As Integer

	Public 複数名訪問看護加算_看護補助者ニ_１日１回_同一建物１人_単価 As Integer
	Public 複数名訪問看護加算_看護補助者ニ_１日１回_同一建物１人_日数 As Integer
	Public 複数名訪問看護加算_看護補助者ニ_１日１回_同一建物１人_合計 As Integer
	Public 複数名訪問看護加算_看護補助者ニ_１日１回_同一建物１人_公費金額１ As Integer
	Public 複数名訪問看護加算_看護補助者ニ_１日１回_同一建物１人_公費金額２ As Integer

	Public 複数名訪問看護加算_看護補助者ニ_１日１回_同一建物２人_単価 As Integer
	Public 複数名訪問看護加算_看護補助者ニ_１日１回_同一建物２人_日数 As Integer
	Public 複数名訪問看護加算_看護補助者ニ_１日１回_同一建物２人_合計 As Integer
	Public 複数名訪問看護加算_看護補助者ニ_１日１回_同一建物２人_公費金額１ As Integer
	Public 複数名訪問看護加算_看護補助者ニ_１日１回_同一建物２人_公費金額２ As Integer

	Public 複数名訪問看護加算_看護補助者ニ_１日１回_同一建物３人以上_単価 As Integer
	Public 複数名訪問看護加算_看護補助者ニ_１日１回_同一建物３人以上_日数 As Integer
	Public 複数名訪問看護加算_看護補助者ニ_１日１回_同一建物３人以上_合計 As Integer
	Public 複数名訪問看護加算_看護補助者ニ_１日１回_同一建物３人以上_公費金額１ As Integer
	Public 複数名訪問看護加算_看護補助者ニ_１日１回_同一建物３人以上_公費金額２ As Integer

	Public 複数名訪問看護加算_看護補助者ニ_１日２回_同一建物１人_単価 As Integer
	Public 複数名訪問看護加算_看護補助者ニ_１日２回_同一建物１人_日数 As Integer
	Public 複数名訪問看護加算_看護補助者ニ_１日２回_同一建物１人_合計 As Integer
	Public 複数名訪問看護加算_看護補助者ニ_１日２回_同一建物１人_公費金額１ As Integer
	Public 複数名訪問看護加算_看護補助者ニ_１日２回_同一建物１人_公費金額２ As Integer

	Public 複数名訪問看護加算_看護補助者ニ_１日２回_同一建物２人_単価 As Integer
	Public 複数名訪問看護加算_看護補助者ニ_１日２回_同一建物２人_日数 As Integer
	Public 複数名訪問看護加算_看護補助者ニ_１日２回_同一建物２人_合計 As Integer
	Public 複数名訪問看護加算_看護補助者ニ_１日２回_同一建物２人_公費金額１ As Integer
	Public 複数名訪問看護加算_看護補助者ニ_１日２回_同一建物２人_公費金額２ As Integer

	Public 複数名訪問看護加算_看護補助者ニ_１日２回_同一建物３人以上_単価 As Integer
	Public 複数名訪問看護加算_看護補助者ニ_１日２回_同一建物３人以上_日数 As Integer
	Public 複数名訪問看護加算_看護補助者ニ_１日２回_同一建物３人以上_合計 As Integer
	Public 複数名訪問看護加算_看護補助者ニ_１日２回_同一建物３人以上_公費金額１ As Integer
	Public 複数名訪問看護加算_看護補助者ニ_１日２回_同一建物３人以上_公費金額２ As Integer

	Public 複数名訪問看護加算_看護補助者ニ_１日３回以上_同一建物１人_単価 As Integer
	Public 複数名訪問看護加算_看護補助者ニ_１日３回以上_同一建物１人_日数 As Integer
	Public 複数名訪問看護加算_看護補助者ニ_１日３回以上_同一建物１人_合計 As Integer
	Public 複数名訪問看護加算_看護補助者ニ_１日３回以上_同一建物１人_公費金額１ As Integer
	Public 複数名訪問看護加算_看護補助者ニ_１日３回以上_同一建物１人_公費金額２ As Integer

	Public 複数名訪問看護加算_看護補助者ニ_１日３回以上_同一建物２人_単価 As Integer
	Public 複数名訪問看護加算_看護補助者ニ_１日３回以上_同一建物２人_日数 As Integer
	Public 複数名訪問看護加算_看護補助者ニ_１日３回以上_同一建物２人_合計 As Integer
	Public 複数名訪問看護加算_看護補助者ニ_１日３回以上_同一建物２人_公費金額１ As Integer
	Public 複数名訪問看護加算_看護補助者ニ_１日３回以上_同一建物２人_公費金額２ As Integer

	Public 複数名訪問看護加算_看護補助者ニ_１日３回以上_同一建物３人以上_単価 As Integer
	Public 複数名訪問看護加算_看護補助者ニ_１日３回以上_同一建物３人以上_日数 As Integer
	Public 複数名訪問看護加算_看護補助者ニ_１日３回以上_同一建物３人以上_合計 As Integer
	Public 複数名訪問看護加算_看護補助者ニ_１日３回以上_同一建物３人以上_公費金額１ As Integer
	Public 複数名訪問看護加算_看護補助者ニ_１日３回以上_同一建物３人以上_公費金額２ As Integer

	Public 複数名訪問看護加算_精神_作業療法士_同一建物１人_単価 As Integer
	Public 複数名訪問看護加算_精神_作業療法士_同一建物１人_日数 As Integer
	Public 複数名訪問看護加算_精神_作業療法士_同一建物１人_合計 As Integer
	Public 複数名訪問看護加算_精神_作業療法士_同一建物１人_公費金額１ As Integer
	Public 複数名訪問看護加算_精神_作業療法士_同一建物１人_公費金額２ As Integer

	Public 複数名訪問看護加算_精神_作業療法士_同一建物２人_単価 As Integer
	Public 複数名訪問看護加算_精神_作業療法士_同一建物２人_日数 As Integer
	Public 複数名訪問看護加算_精神_作業療法士_同一建物２人_合計 As Integer
	Public 複数名訪問看護加算_精神_作業療法士_同一建物２人_公費金額１ As Integer
	Public 複数名訪問看護加算_精神_作業療法士_同一建物２人_公費金額２ As Integer

	Public 複数名訪問看護加算_精神_作業療法士_同一建物３人以上_単価 As Integer
	Public 複数名訪問看護加算_精神_作業療法士_同一建物３人以上_日数 As Integer
	Public 複数名訪問看護加算_精神_作業療法士_同一建物３人以上_合計 As Integer
	Public 複数名訪問看護加算_精神_作業療法士_同一建物３人以上_公費金額１ As Integer
	Public 複数名訪問看護加算_精神_作業療法士_同一建物３人以上_公費金額２ As Integer

	Public 複数名訪問看護加算_精神_作業療法士_１日２回_同一建物１人_単価 As Integer
	Public 複数名訪問看護加算_精神_作業療法士_１日２回_同一建物１人_日数 As Integer
	Public 複数名訪問看護加算_精神_作業療法士_１日２回_同一建物１人_合計 As Integer
	Public 複数名訪問看護加算_精神_作業療法士_１日２回_同一建物１人_公費金額１ As Integer
	Public 複数名訪問看護加算_精神_作業療法士_１日２回_同一建物１人_公費金額２ As Integer

	Public 複数名訪問看護加算_精神_作業療法士_１日２回_同一建物２人_単価 As Integer
	Public 複数名訪問看護加算_精神_作業療法士_１日２回_同一建物２人_日数 As Integer
	Public 複数名訪問看護加算_精神_作業療法士_１日２回_同一建物２人_合計 As Integer
	Public 複数名訪問看護加算_精神_作業療法士_１日２回_同一建物２人_公費金額１ As Integer
	Public 複数名訪問看護加算_精神_作業療法士_１日２回_同一建物２人_公費金額２ As Integer

	Public 複数名訪問看護加算_精神_作業療法士_１日２回_同一建物３人以上_単価 As Integer
	Public 複数名訪問看護加算_精神_作業療法士_１日２回_同一建物３人以上_日数 As Integer
	Public 複数名訪問看護加算_精神_作業療法士_１日２回_同一建物３人以上_合計 As Integer
	Public 複数名訪問看護加算_精神_作業療法士_１日２回_同一建物３人以上_公費金額１ As Integer
	Public 複数名訪問看護加算_精神_作業療法士_１日２回_同一建物３人以上_公費金額２ As Integer

	Public 複数名訪問看護加算_精神_作業療法士_１日３回以上_同一建物１人_単価 As Integer
	Public 複数名訪問看護加算_精神_作業療法士_１日３回以上_同一建物１人_日数 As Integer
	Public 複数名訪問看護加算_精神_作業療法士_１日３回以上_同一建物１人_合計 As Integer
	Public 複数名訪問看護加算_精神_作業療法士_１日３回以上_同一建物１人_公費金額１ As Integer
	Public 複数名訪問看護加算_精神_作業療法士_１日３回以上_同一建物１人_公費金額２ As Integer

	Public 複数名訪問看護加算_精神_作業療法士_１日３回以上_同一建物２人_単価 As Integer
	Public 複数名訪問看護加算_精神_作業療法士_１日３回以上_同一建物２人_日数 As Integer
	Public 複数名訪問看護加算_精神_作業療法士_１日３回以上_同一建物２人_合計 As Integer
	Public 複数名訪問看護加算_精神_作業療法士_１日３回以上_同一建物２人_公費金額１ As Integer
	Public 複数名訪問看護加算_精神_作業療法士_１日３回以上_同一建物２人_公費金額２ As Integer

	Public 複数名訪問看護加算_精神_作業療法士_１日３回以上_同一建物３人以上_単価 As Integer
	Public 複数名訪問看護加算_精神_作業療法士_１日３回以上_同一建物３人以上_日数 As Integer
	Public 複数名訪問看護加算_精神_作業療法士_１日３回以上_同一建物３人以上_合計 As Integer
	Public 複数名訪問看護加算_精神_作業療法士_１日３回以上_同一建物３人以上_公費金額１ As Integer
	Public 複数名訪問看護加算_精神_作業療法士_１日３回以上_同一建物３人以上_公費金額２ As Integer

	Public 複数名訪問看護加算_精神_准看護師_同一建物１人_単価 As Integer
	Public 複数名訪問看護加算_精神_准看護師_同一建物１人_日数 As Integer
	Public 複数名訪問看護加算_精神_准看護師_同一建物１人_合計 As Integer
	Public 複数名訪問看護加算_精神_准看護師_同一建物１人_公費金額１ As Integer
	Public 複数名訪問看護加算_精神_准看護師_同一建物１人_公費金額２ As Integer

	Public 複数名訪問看護加算_精神_准看護師_同一建物２人_単価 As Integer
	Public 複数名訪問看護加算_精神_准看護師_同一建物２人_日数 As Integer
	Public 複数名訪問看護加算_精神_准看護師_同一建物２人_合計 As Integer
	Public 複数名訪問看護加算_精神_准看護師_同一建物２人_公費金額１ As Integer
	Public 複数名訪問看護加算_精神_准看護師_同一建物２人_公費金額２ As Integer

	Public 複数名訪問看護加算_精神_准看護師_同一建物３人以上_単価 As Integer
	Public 複数名訪問看護加算_精神_准看護師_同一建物３人以上_日数 As Integer
	Public 複数名訪問看護加算_精神_准看護師_同一建物３人以上_合計 As Integer
	Public 複数名訪問看護加算_精神_准看護師_同一建物３人以上_公費金額１ As Integer
	Public 複数名訪問看護加算_精神_准看護師_同一建物３人以上_公費金額２ As Integer

	Public 複数名訪問看護加算_精神_准看護師_１日２回_同一建物１人_単価 As Integer
	Public 複数名訪問看護加算_精神_准看護師_１日２回_同一建物１人_日数 As Integer
	Public 複数名訪問看護加算_精神_准看護師_１日２回_同一建物１人_合計 As Integer
	Public 複数名訪問看護加算_精神_准看護師_１日２回_同一建物１人_公費金額１ As Integer
	Public 複数名訪問看護加算_精神_准看護師_１日２回_同一建物１人_公費金額２ As Integer

	Public 複数名訪問看護加算_精神_准看護師_１日２回_同一建物２人_単価 As Integer
	Public 複数名訪問看護加算_精神_准看護師_１日２回_同一建物２人_日数 As Integer
	Public 複数名訪問看護加算_精神_准看護師_１日２回_同一建物２人_合計 As Integer
	Public 複数名訪問看護加算_精神_准看護師_１日２回_同一建物２人_公費金額１ As Integer
	Public 複数名訪問看護加算_精神_准看護師_１日２回_同一建物２人_公費金額２ As Integer

	Public 複数名訪問看護加算_精神_准看護師_１日２回_同一建物３人以上_単価 As Integer
	Public 複数名訪問看護加算_精神_准看護師_１日２回_同一建物３人以上_日数 As Integer
	Public 複数名訪問看護加算_精神_准看護師_１日２回_同一建物３人以上_合計 As Integer
	Public 複数名訪問看護加算_精神_准看護師_１日２回_同一建物３人以上_公費金額１ As Integer
	Public 複数名訪問看護加算_精神_准看護師_１日２回_同一建物３人以上_公費金額２ As Integer

	Public 複数名訪問看護加算_精神_准看護師_１日３回以上_同一建物１人_単価 As Integer
	Public 複数名訪問看護加算_精神_准看護師_１日３回以上_同一建物１人_日数 As Integer
	Public 複数名訪問看護加算_精神_准看護師_１日３回以上_同一建物１人_合計 As Integer
	Public 複数名訪問看護加算_精神_准看護師_１日３回以上_同一建物１人_公費金額１ As Integer
	Public 複数名訪問看護加算_精神_准看護師_１日３回以上_同一建物１人_公費金額２ As Integer

	Public 複数名訪問看護加算_精神_准看護師_１日３回以上_同一建物２人_単価 As Integer
	Public 複数名訪問看護加算_精神_准看護師_１日３回以上_同一建物２人_日数 As Integer
	Public 複数名訪問看護加算_精神_准看護師_１日３回以上_同一建物２人_合計 As Integer
	Public 複数名訪問看護加算_精神_准看護師_１日３回以上_同一建物２人_公費金額１ As Integer
	Public 複数名訪問看護加算_精神_准看護師_１日３回以上_同一建物２人_公費金額２ As Integer

	Public 複数名訪問看護加算_精神_准看護師_１日３回以上_同一建物３人以上_単価 As Integer
	Public 複数名訪問看護加算_精神_准看護師_１日３回以上_同一建物３人以上_日数 As Integer
	Public 複数名訪問看護加算_精神_准看護師_１日３回以上_同一建物３人以上_合計 As Integer
	Public 複数名訪問看護加算_精神_准看護師_１日３回以上_同一建物３人以上_公費金額１ As Integer
	Public 複数名訪問看護加算_精神_准看護師_１日３回以上_同一建物３人以上_公費金額２ As Integer

	Public 複数名訪問看護加算_精神_精神保健福祉士_同一建物１人_単価 As Integer
	Public 複数名訪問看護加算_精神_精神保健福祉士_同一建物１人_日数 As Integer
	Public 複数名訪問看護加算_精神_精神保健福祉士_同一建物１人_合計 As Integer
	Public 複数名訪問看護加算_精神_精神保健福祉士_同一建物１人_公費金額１ As Integer
	Public 複数名訪問看護加算_精神_精神保健福祉士_同一建物１人_公費金額２ As Integer

	Public 複数名訪問看護加算_精神_精神保健福祉士_同一建物２人_単価 As Integer
	Public 複数名訪問看護加算_精神_精神保健福祉士_同一建物２人_日数 As Integer
	Public 複数名訪問看護加算_精神_精神保健福祉士_同一建物２人_合計 As Integer
	Public 複数名訪問看護加算_精神_精神保健福祉士_同一建物２人_公費金額１ As Integer
	Public 複数名訪問看護加算_精神_精神保健福祉士_同一建物２人_公費金額２ As Integer

	Public 複数名訪問看護加算_精神_精神保健福祉士_同一建物３人以上_単価 As Integer
	Public 複数名訪問看護加算_精神_精神保健福祉士_同一建物３人以上_日数 As Integer
	Public 複数名訪問看護加算_精神_精神保健福祉士_同一建物３人以上_合計 As Integer
	Public 複数名訪問看護加算_精神_精神保健福祉士_同一建物３人以上_公費金額１ As Integer
	Public 複数名訪問看護加算_精神_精神保健福祉士_同一建物３人以上_公費金額２ As Integer

	Public 複数名訪問看護加算_精神_看護補助者_同一建物１人_単価 As Integer
	Public 複数名訪問看護加算_精神_看護補助者_同一建物１人_日数 As Integer
	Public 複数名訪問看護加算_精神_看護補助者_同一建物１人_合計 As Integer
	Public 複数名訪問看護加算_精神_看護補助者_同一建物１人_公費金額１ As Integer
	Public 複数名訪問看護加算_精神_看護補助者_同一建物１人_公費金額２ As Integer

	Public 複数名訪問看護加算_精神_看護補助者_同一建物２人_単価 As Integer
	Public 複数名訪問看護加算_精神_看護補助者_同一建物２人_日数 As Integer
	Public 複数名訪問看護加算_精神_看護補助者_同一建物２人_合計 As Integer
	Public 複数名訪問看護加算_精神_看護補助者_同一建物２人_公費金額１ As Integer
	Public 複数名訪問看護加算_精神_看護補助者_同一建物２人_公費金額２ As Integer

	Public 複数名訪問看護加算_精神_看護補助者_同一建物３人以上_単価 As Integer
	Public 複数名訪問看護加算_精神_看護補助者_同一建物３人以上_日数 As Integer
	Public 複数名訪問看護加算_精神_看護補助者_同一建物３人以上_合計 As Integer
	Public 複数名訪問看護加算_精神_看護補助者_同一建物３人以上_公費金額１ As Integer
	Public 複数名訪問看護加算_精神_看護補助者_同一建物３人以上_公費金額２ As Integer

	Public 複数名訪問看護加算_看護補助者_１日１回_単価 As Integer
	Public 複数名訪問看護加算_看護補助者_１日１回_日数 As Integer
	Public 複数名訪問看護加算_看護補助者_１日１回_合計 As Integer
	Public 複数名訪問看護加算_看護補助者_１日１回_公費金額１ As Integer
	Public 複数名訪問看護加算_看護補助者_１日１回_公費金額２ As Integer

	Public 複数名訪問看護加算_看護補助者_１日２回_単価 As Integer
	Public 複数名訪問看護加算_看護補助者_１日２回_日数 As Integer
	Public 複数名訪問看護加算_看護補助者_１日２回_合計 As Integer
	Public 複数名訪問看護加算_看護補助者_１日２回_公費金額１ As Integer
	Public 複数名訪問看護加算_看護補助者_１日２回_公費金額２ As Integer

	Public 複数名訪問看護加算_看護補助者_１日３回以上_単価 As Integer
	Public 複数名訪問看護加算_看護補助者_１日３回以上_日数 As Integer
	Public 複数名訪問看護加算_看護補助者_１日３回以上_合計 As Integer
	Public 複数名訪問看護加算_看護補助者_１日３回以上_公費金額１ As Integer
	Public 複数名訪問看護加算_看護補助者_１日３回以上_公費金額２ As Integer

	Public 複数名訪問看護加算_精神_看護師等_１日２回_単価 As Integer
	Public 複数名訪問看護加算_精神_看護師等_１日２回_日数 As Integer
	Public 複数名訪問看護加算_精神_看護師等_１日２回_合計 As Integer
	Public 複数名訪問看護加算_精神_看護師等_１日２回_公費金額１ As Integer
	Public 複数名訪問看護加算_精神_看護師等_１日２回_公費金額２ As Integer

	Public 複数名訪問看護加算_精神_看護師等_１日３回以上_単価 As Integer
	Public 複数名訪問看護加算_精神_看護師等_１日３回以上_日数 As Integer
	Public 複数名訪問看護加算_精神_看護師等_１日３回以上_合計 As Integer
	Public 複数名訪問看護加算_精神_看護師等_１日３回以上_公費金額１ As Integer
	Public 複数名訪問看護加算_精神_看護師等_１日３回以上_公費金額２ As Integer

	Public 複数名訪問看護加算_精神_准看護師_１日２回_単価 As Integer
	Public 複数名訪問看護加算_精神_准看護師_１日２回_日数 As Integer
	Public 複数名訪問看護加算_精神_准看護師_１日２回_合計 As Integer
	Public 複数名訪問看護加算_精神_准看護師_１日２回_公費金額１ As Integer
	Public 複数名訪問看護加算_精神_准看護師_１日２回_公費金額２ As Integer

	Public 複数名訪問看護加算_精神_准看護師_１日３回以上_単価 As Integer
	Public 複数名訪問看護加算_精神_准看護師_１日３回以上_日数 As Integer
	Public 複数名訪問看護加算_精神_准看護師_１日３回以上_合計 As Integer
	Public 複数名訪問看護加算_精神_准看護師_１日３回以上_公費金額１ As Integer
	Public 複数名訪問看護加算_精神_准看護師_１日３回以上_公費金額２ As Integer

	Public 複数名訪問看護加算_精神_作業療法士_１日２回_単価 As Integer
	Public 複数名訪問看護加算_精神_作業療法士_１日２回_日数 As Integer
	Public 複数名訪問看護加算_精神_作業療法士_１日２回_合計 As Integer
	Public 複数名訪問看護加算_精神_作業療法士_１日２回_公費金額１ As Integer
	Public 複数名訪問看護加算_精神_作業療法士_１日２回_公費金額２ As Integer

	Public 複数名訪問看護加算_精神_作業療法士_１日３回以上_単価 As Integer
	Public 複数名訪問看護加算_精神_作業療法士_１日３回以上_日数 As Integer
	Public 複数名訪問看護加算_精神_作業療法士_１日３回以上_合計 As Integer
	Public 複数名訪問看護加算_精神_作業療法士_１日３回以上_公費金額１ As Integer
	Public 複数名訪問看護加算_精神_作業療法士_１日３回以上_公費金額２ As Integer

	Public 看護介護職員連携強化加算_金額 As Integer
	Public 看護介護職員連携強化加算_公費金額１ As Integer
	Public 看護介護職員連携強化加算_公費金額２ As Integer

	''' <summary>
	''' Flags for whether each information-provision item applies, kept separate from the amounts
	''' tested by the has情報提供療養費n_金額ゼロ properties.
	''' </summary>
	Public 情報提供療養費1 As Boolean
	Public 情報提供療養費2 As Boolean
	Public 情報提供療養費3 As Boolean

	''' <summary>
	''' Created together with the instance by As New, in triplets for the insurance part and public
	''' funds 1 and 2; the 同一建物 objects below have one instance each.
	''' </summary>
	Public WithEvents 基本Ⅱ_精神Ⅲ_同一日に３人以上 As New c医療_単価と日数.基本Ⅱ_精神Ⅲ_同一日に３人以上
	Public WithEvents 基本Ⅱ_精神Ⅲ_同一日に３人以上_公費１ As New c医療_単価と日数.基本Ⅱ_精神Ⅲ_同一日に３人以上
	Public WithEvents 基本Ⅱ_精神Ⅲ_同一日に３人以上_公費２ As New c医療_単価と日数.基本Ⅱ_精神Ⅲ_同一日に３人以上

	Public WithEvents 精神科重症患者支援管理連携加算 As New c医療_単価と日数.精神科重症患者支援管理連携加算
	Public WithEvents 精神科重症患者支援管理連携加算_公費１ As New c医療_単価と日数.精神科重症患者支援管理連携加算
	Public WithEvents 精神科重症患者支援管理連携加算_公費２ As New c医療_単価と日数.精神科重症患者支援管理連携加算

	Public WithEvents 精神科複数回訪問加算２回 As New c医療_単価と日数.精神科複数回訪問加算２回
	Public WithEvents 精神科複数回訪問加算２回_公費１ As New c医療_単価と日数.精神科複数回訪問加算２回
	Public WithEvents 精神科複数回訪問加算２回_公費２ As New c医療_単価と日数.精神科複数回訪問加算２回

	Public WithEvents 精神科複数回訪問加算３回以上 As New c医療_単価と日数.精神科複数回訪問加算３回以上
	Public WithEvents 精神科複数回訪問加算３回以上_公費１ As New c医療_単価と日数.精神科複数回訪問加算３回以上
	Public WithEvents 精神科複数回訪問加算３回以上_公費２ As New c医療_単価と日数.精神科複数回訪問加算３回以上

	Public WithEvents 複数名訪問看護加算_看護補助者_１日１回 As New c医療_単価と日数.複数名訪問看護加算_看護補助者_１日１回
	Public WithEvents 複数名訪問看護加算_看護補助者_１日１回_公費１ As New c医療_単価と日数.複数名訪問看護加算_看護補助者_１日１回
	Public WithEvents 複数名訪問看護加算_看護補助者_１日１回_公費２ As New c医療_単価と日数.複数名訪問看護加算_看護補助者_１日１回

	Public WithEvents 複数名訪問看護加算_看護補助者_１日２回 As New c医療_単価と日数.複数名訪問看護加算_看護補助者_１日２回
	Public WithEvents 複数名訪問看護加算_看護補助者_１日２回_公費１ As New c医療_単価と日数.複数名訪問看護加算_看護補助者_１日２回
	Public WithEvents 複数名訪問看護加算_看護補助者_１日２回_公費２ As New c医療_単価と日数.複数名訪問看護加算_看護補助者_１日２回

	Public WithEvents 複数名訪問看護加算_看護補助者_１日３回以上 As New c医療_単価と日数.複数名訪問看護加算_看護補助者_１日３回以上
	Public WithEvents 複数名訪問看護加算_看護補助者_１日３回以上_公費１ As New c医療_単価と日数.複数名訪問看護加算_看護補助者_１日３回以上
	Public WithEvents 複数名訪問看護加算_看護補助者_１日３回以上_公費２ As New c医療_単価と日数.複数名訪問看護加算_看護補助者_１日３回以上

	Public WithEvents 複数名訪問看護加算_精神_看護師等_１日２回 As New c医療_単価と日数.複数名訪問看護加算_精神_看護師等_１日２回
	Public WithEvents 複数名訪問看護加算_精神_看護師等_１日２回_公費１ As New c医療_単価と日数.複数名訪問看護加算_精神_看護師等_１日２回
	Public WithEvents 複数名訪問看護加算_精神_看護師等_１日２回_公費２ As New c医療_単価と日数.複数名訪問看護加算_精神_看護師等_１日２回

	Public WithEvents 複数名訪問看護加算_精神_看護師等_１日３回以上 As New c医療_単価と日数.複数名訪問看護加算_精神_看護師等_１日３回以上
	Public WithEvents 複数名訪問看護加算_精神_看護師等_１日３回以上_公費１ As New c医療_単価と日数.複数名訪問看護加算_精神_看護師等_１日３回以上
	Public WithEvents 複数名訪問看護加算_精神_看護師等_１日３回以上_公費２ As New c医療_単価と日数.複数名訪問看護加算_精神_看護師等_１日３回以上

	Public WithEvents 複数名訪問看護加算_精神_准看護師_１日２回 As New c医療_単価と日数.複数名訪問看護加算_精神_准看護師_１日２回
	Public WithEvents 複数名訪問看護加算_精神_准看護師_１日２回_公費１ As New c医療_単価と日数.複数名訪問看護加算_精神_准看護師_１日２回
	Public WithEvents 複数名訪問看護加算_精神_准看護師_１日２回_公費２ As New c医療_単価と日数.複数名訪問看護加算_精神_准看護師_１日２回

	Public WithEvents 複数名訪問看護加算_精神_准看護師_１日３回以上 As New c医療_単価と日数.複数名訪問看護加算_精神_准看護師_１日３回以上
	Public WithEvents 複数名訪問看護加算_精神_准看護師_１日３回以上_公費１ As New c医療_単価と日数.複数名訪問看護加算_精神_准看護師_１日３回以上
	Public WithEvents 複数名訪問看護加算_精神_准看護師_１日３回以上_公費２ As New c医療_単価と日数.複数名訪問看護加算_精神_准看護師_１日３回以上

	Public WithEvents 複数名訪問看護加算_精神_作業療法士_１日２回 As New c医療_単価と日数.複数名訪問看護加算_精神_作業療法士_１日２回
	Public WithEvents 複数名訪問看護加算_精神_作業療法士_１日２回_公費１ As New c医療_単価と日数.複数名訪問看護加算_精神_作業療法士_１日２回
	Public WithEvents 複数名訪問看護加算_精神_作業療法士_１日２回_公費２ As New c医療_単価と日数.複数名訪問看護加算_精神_作業療法士_１日２回

	Public WithEvents 複数名訪問看護加算_精神_作業療法士_１日３回以上 As New c医療_単価と日数.複数名訪問看護加算_精神_作業療法士_１日３回以上
	Public WithEvents 複数名訪問看護加算_精神_作業療法士_１日３回以上_公費１ As New c医療_単価と日数.複数名訪問看護加算_精神_作業療法士_１日３回以上
	Public WithEvents 複数名訪問看護加算_精神_作業療法士_１日３回以上_公費２ As New c医療_単価と日数.複数名訪問看護加算_精神_作業療法士_１日３回以上

	Public WithEvents 難病等複数回訪問加算_同一建物 As New c医療_単価と日数.難病等複数回訪問加算

	Public WithEvents 精神科複数回訪問加算_同一建物 As New c医療_単価と日数.精神科複数回訪問加算

	Public WithEvents 複数名訪問看護加算_精神_看護師等_同一建物 As New c医療_単価と日数.複数名訪問看護加算_精神_看護師等

	Public WithEvents 複数名訪問看護加算_看護師等_同一建物 As New c医療_単価と日数.複数名訪問看護加算_看護師等

	Public WithEvents 複数名訪問看護加算_理学療法士等_同一建物 As New c医療_単価と日数.複数名訪問看護加算_理学療法士等

	Public WithEvents 複数名訪問看護加算_准看護師_同一建物 As New c医療_単価と日数.複数名訪問看護加算_准看護師

	Public WithEvents 複数名訪問看護加算_看護補助者_同一建物 As New c医療_単価と日数.複数名訪問看護加算_看護補助者

	Public WithEvents 複数名訪問看護加算_看護補助者ニ_同一建物 As New c医療_単価と日数.複数名訪問看護加算_看護補助者ニ

	Public WithEvents 複数名訪問看護加算_精神_作業療法士_同一建物 As New c医療_単価と日数.複数名訪問看護加算_精神_作業療法士

	Public WithEvents 複数名訪問看護加算_精神_准看護師_同一建物 As New c医療_単価と日数.複数名訪問看護加算_精神_准看護師

	Public WithEvents 複数名訪問看護加算_精神_精神保健福祉士_同一建物 As New c医療_単価と日数.複数名訪問看護加算_精神_精神保健福祉士

	Public WithEvents 複数名訪問看護加算_精神_看護補助者_同一建物 As New c医療_単価と日数.複数名訪問看護加算_精神_看護補助者

	''' <summary>
	''' Per-day marker arrays; New allocates each one with upper bound 31, which gives slots 0 to
	''' 31, so a day-of-month number can be used directly as the index.
	''' </summary>
	Public 訪問日_実施日 As String()
	Public 訪問日_特別 As String()
	Public 訪問日_２回 As String()
	Public 訪問日_３回 As String()
	Public 訪問日_長時間 As String()
	Public 訪問日_複数名 As String()
	Public 訪問日_特別複数回 As String()
	Public 訪問日_緊急訪問 As String()
	Public 訪問日_精神30分未満 As String()
	Public 訪問日_同一建物 As String()
	Public 訪問日_同一緊急 As String()

	Public 主治医への直近報告年月日 As Date
	Public 提供した情報の概要 As String
	Public 情報提供先の市区町村の名称 As String
	Public 提供した情報の概要_学校 As String
	Public 情報提供先の学校の名称 As String
	Public 提供した情報の概要_医療機関 As String
	Public 情報提供先の医療機関の名称 As String
	Public 情報提供療養費2_入園入学 As Boolean
	Public 情報提供療養費2_転園転学 As Boolean
	Public 情報提供療養費2_前回算定年月日 As Date
	Public 情報提供療養費2_転園転学回数 As Integer

	Public 特記事項 As String
	Public 特記事項１_他１ As Boolean
	Public 特記事項１_他１_所在地及び名称 As String
	Public 特記事項２_他２ As Boolean
	Public 特記事項２_他２_所在地及び名称 As String
	Public 特記事項３_従 As Boolean
	Public 特記事項４_特地 As Boolean
	Public 特記事項４_特地_利用者の住所及び片道等 As String
	Public 特記事項４_特地_片道時間 As String
	Public 特記事項５_介 As Boolean
	Public 特記事項６_支援 As Boolean
	Public 特記事項７_同一日 As Boolean
	Public 特記事項７_同一日_算定日List As List(Of String)
	Public 特記事項８_同一緊急 As Boolean
	Public 特記事項８_同一緊急_所在地及び名称 As String
	Public 特記事項８_同一緊急_直近の訪問日 As Date
	''' <summary>
	''' Created empty in New; generate特記事項８_緊急時訪問加算 clears it and then replaces it with the
	''' day-of-month strings of emergency visits, sorted by service start.
	''' </summary>
	Public 特記事項８_同一緊急_加算算定日List As List(Of String)
	Public 特記事項９_退支_死亡日または再入院日 As Date
	Public 特記事項１０_連_同行訪問日 As Date
	Public 特記事項１０_GAF As Boolean
	Public 特記事項１０_GAF判定日 As Date
	Public 特記事項１０_GAF判定値 As String

	''' <summary>
	''' Claim portions billed to public funds 1 and 2; 請求金額_重複時期有の公費 holds the amount of the period
	''' that both funds cover, and every invoice calculation branches on whether these three values
	''' are zero, equal or different.
	''' </summary>
	Public 請求金額_保険 As Integer
	Public 請求金額_公費１ As Integer
	Public 請求金額_公費２ As Integer
	Public 負担金額_保険 As Integer
	Public 負担金額_減額_有無 As String
	Public 負担金額_減額_値 As Integer
	Public 負担金額_減額_単位 As String
	Public 負担金額_減額_状態 As String
	Public 負担金額_公費１ As Integer
	Public 負担金額_公費２ As Integer
	''' <summary>
	''' Public-fund benefit rates in percent, where 100 means the fund covers the whole remainder.
	''' 支払い額_公費１/２ are passed to m_Calc公費を適用した利用者負担額 as the payment cap, and a value of 0 or less
	''' applies no cap unless a carry-over is in force.
	''' </summary>
	Public 給付率_公費１ As Integer
	Public 給付率_公費２ As Integer
	Public 支払い額_公費１ As Integer
	Public 支払い額_公費２ As Integer
	Public 請求金額_重複時期有の公費 As Integer
	''' <summary>
	''' True when the insurance benefit is applied before the public fund; _Is公費１_保険優先 and
	''' _Is公費２_保険優先 force it off for a single-insurance record.
	''' </summary>
	Public Is保険優先_公費１ As Boolean
	Public Is保険優先_公費２ As Boolean
	Public 氏名_カナ As String
	Public 金額_重複分のみ_公費 As Integer
	''' <summary>
	''' 様式記載用_負担額 reports this amount only when it is positive.
	''' </summary>
	Public 一部負担金 As Integer
	Public 一部負担金_公費分 As Integer
	Public 備考 As String
#End Region

#Region "介護保険_請求データ_フィールドへの代理アクセス"
	''' <summary>
	''' Built by create特別指示書_開始終了日 and Nothing before that, so calling is特別指示書期間内 first raises a
	''' NullReferenceException.
	''' </summary>
	Dim 指示書期間1 As 特別指示書期間
	Dim 指示書期間2 As 特別指示書期間
	Dim 指示書期間3 As 特別指示書期間

	Dim 精神特別指示書期間1 As 特別指示書期間
	Dim 精神特別指示書期間2 As 特別指示書期間
	Dim 精神特別指示書期間3 As 特別指示書期間

	''' <summary>
	''' Holds one instruction period clipped to the target month as integer day codes from 日付D_Int;
	''' a 0 at either end marks a missing date.
	''' </summary>
	Private Class 特別指示書期間
		Dim m開始日 As Integer
		Dim m終了日 As Integer

		Public Overrides Function ToString() As String
			Return String.Format("開始日：{0} ～ 終了日：{1}", m開始日, m終了日)
		End Function

		''' <summary>
		''' A null start or end gives 0, and is期間内 then returns False for every day, so a
		''' half-filled period never matches.
		''' </summary>
		Public Sub New(w月初 As Date, date開始日 As Date, date終了日 As Date)

			If isNullDate(date開始日) = True Then
				m開始日 = 0
			Else
				m開始日 = Get期間内の開始日(w月初, date開始日)
			End If
			If isNullDate(date終了日) = True Then
				m終了日 = 0
			Else
				m終了日 = Get期間内の終了日(w月初, date終了日)
			End If
		End Sub

		''' <summary>
		''' A start on or before the first of the month is raised to the first, so a period that
		''' began in the previous month counts from day 1; later starts are kept as they are.
		''' </summary>
		Private Function Get期間内の開始日(i対象年月 As Date, i開始日 As Date) As Integer
			Dim w月初日 As Date = d日付関係.月初(i対象年月)
			If i開始日 <= w月初日 Then
				Return d日付関係.日付D_Int(w月初日)
			Else
				Return d日付関係.日付D_Int(i開始日)
			End If
		End Function

		''' <summary>
		''' An end on or after the last day of the month is lowered to the month end, so a period
		''' running into the next month stops at the last day; earlier ends are kept as they are.
		''' </summary>
		Private Function Get期間内の終了日(i対象年月 As Date, i終了日 As Date) As Integer
			Dim w月末日 As Date = d日付関係.月末(i対象年月)
			If i終了日 >= w月末日 Then
				Return d日付関係.日付D_Int(w月末日)
			Else
				Return d日付関係.日付D_Int(i終了日)
			End If
		End Function

		''' <summary>
		''' Inclusive at both ends: a day equal to m開始日 or m終了日 counts as inside the period.
		''' </summary>
		Public Function is期間内(w当日 As Integer) As Boolean
			If m開始日 = 0 OrElse m終了日 = 0 Then
				Return False
			End If
			Return (w当日 >= m開始日) And (w当日 <= m終了日)
		End Function
	End Class
#End Region

#Region "より高度な項目"

	''' <summary>
	''' Copies the three special and three psychiatric special instruction ranges from the monthly
	''' information and builds one clipped period object per range for w月初's month; the regular 指示期間
	''' fields are not touched here.
	''' </summary>
	Public Sub create特別指示書_開始終了日(w月単位情報 As c医療_請求_月単位情報, w月初 As Date)
		特別指示１_開始 = w月単位情報.特別指示１_開始
		特別指示１_終了 = w月単位情報.特別指示１_終了

		特別指示２_開始 = w月単位情報.特別指示２_開始
		特別指示２_終了 = w月単位情報.特別指示２_終了

		特別指示３_開始 = w月単位情報.特別指示３_開始
		特別指示３_終了 = w月単位情報.特別指示３_終了

		指示書期間1 = New 特別指示書期間(w月初, 特別指示１_開始, 特別指示１_終了)
		指示書期間2 = New 特別指示書期間(w月初, 特別指示２_開始, 特別指示２_終了)
		指示書期間3 = New 特別指示書期間(w月初, 特別指示３_開始, 特別指示３_終了)

		精神特別指示１_開始 = w月単位情報.精神特別指示１_開始
		精神特別指示１_終了 = w月単位情報.精神特別指示１_終了

		精神特別指示２_開始 = w月単位情報.精神特別指示２_開始
		精神特別指示２_終了 = w月単位情報.精神特別指示２_終了

		精神特別指示３_開始 = w月単位情報.精神特別指示３_開始
		精神特別指示３_終了 = w月単位情報.精神特別指示３_終了

		精神特別指示書期間1 = New 特別指示書期間(w月初, 精神特別指示１_開始, 精神特別指示１_終了)
		精神特別指示書期間2 = New 特別指示書期間(w月初, 精神特別指示２_開始, 精神特別指示２_終了)
		精神特別指示書期間3 = New 特別指示書期間(w月初, 精神特別指示３_開始, 精神特別指示３_終了)
	End Sub

	'************************************************************************************
	'  b第二号様式の日付で、当日がどちらか一方の期間内に含まれているならば、True
	'  それ以外ならば、False を返す
	'************************************************************************************
	Public Function is特別指示書期間内(wサービス開始日時 As Date) As Boolean
		' All six periods are checked with Or, so every is期間内 call runs; the result is True if any
		' one of them contains the day.
		Dim w当日 = d日付関係.西暦D_Int(wサービス開始日時)
		Return _
			指示書期間1.is期間内(w当日) Or
			指示書期間2.is期間内(w当日) Or
			指示書期間3.is期間内(w当日) Or
			精神特別指示書期間1.is期間内(w当日) Or
			精神特別指示書期間2.is期間内(w当日) Or
			精神特別指示書期間3.is期間内(w当日)
	End Function

	''' <summary>
	''' A count of 1 or 2 gives the single or two-fund label, any count above 2 gives the three-fund
	''' label, and 0 or a negative count leaves the empty string set first.
	''' </summary>
	Public Sub setValue単独併用(count_単独併用 As Integer)
		単独併用 = ""
		If count_単独併用 = 1 Then
			単独併用 = "1 単独"
		ElseIf count_単独併用 = 2 Then
			単独併用 = "2 ２併"
		Else
			If count_単独併用 > 2 Then
				単独併用 = "3 ３併"
			End If
		End If
	End Sub

	''' <summary>
	''' 社保 and 国保 share the printed code 1; any other value, including Nothing, prints as an empty
	''' string.
	''' </summary>
	Public ReadOnly Property 印刷_保険_種類 As String
		Get
			Select Case 保険種類
				Case "社保"
					印刷_保険_種類 = "1 社・国"
				Case "国保"
					印刷_保険_種類 = "1 社・国"
				Case "公費"
					印刷_保険_種類 = "2 公費"
				Case "後期"
					印刷_保険_種類 = "3 後期"
				Case "退職者"
					印刷_保険_種類 = "4 退職"
				Case Else
					印刷_保険_種類 = ""
			End Select
		End Get
	End Property

	''' <summary>
	''' Maps the relation to its printed code and label; values it does not recognize print as an
	''' empty string.
	''' </summary>
	Public ReadOnly Property 印刷_本人_家族 As String
		Get
			Select Case 本人_家族
				Case "本人"
					印刷_本人_家族 = "2 本人"
				Case "６歳"
					印刷_本人_家族 = "4 六歳"
				Case "家族"
					印刷_本人_家族 = "6 家族"
				Case "高齢"
					印刷_本人_家族 = "8 高齢一"
				Case "高齢７"
					印刷_本人_家族 = "0 高齢７"
				Case Else
					印刷_本人_家族 = ""
			End Select
		End Get
	End Property

	Public ReadOnly Property 印刷_訪問した住所 As String
		Get
			印刷_訪問した住所 = 訪問した住所.都道府県 + 訪問した住所.市区町村 + 訪問した住所.住所_1 + 訪問した住所.住所_2
		End Get
	End Property

	''' <summary>
	''' Collects the codes of set flags in a fixed order, always appends 特記_その他, then forces the
	''' array to exactly three elements. For example, 01公 and 04後保 with 特記_その他 "X" give three lines.
	''' With four flags set, only the first three codes print and 特記_その他 is dropped. With no flag
	''' set, 特記_その他 is followed by two empty lines.
	''' </summary>
	Public Function 印刷_特記() As String
		Dim lst As New List(Of String)
		If 特記_01公 Then lst.Add("01公")
		If 特記_02長 Then lst.Add("02長")
		If 特記_04後保 Then lst.Add("04後保")
		If 特記_10第三 Then lst.Add("10第三")
		If 特記_16長２ Then lst.Add("16長２")
		If 特記_17上位 Then lst.Add("17上位")
		If 特記_18一般 Then lst.Add("18一般")
		If 特記_19低所 Then lst.Add("19低所")
		If 特記_20二割 Then lst.Add("20二割")
		If 特記_21高半 Then lst.Add("21高半")
		If 特記_26区ア Then lst.Add("26区ア")
		If 特記_27区イ Then lst.Add("27区イ")
		If 特記_28区ウ Then lst.Add("28区ウ")
		If 特記_29区エ Then lst.Add("29区エ")
		If 特記_30区オ Then lst.Add("30区オ")
		lst.Add(特記_その他)
		Dim rtn() As String = lst.ToArray()
		' ReDim Preserve truncates or pads with Nothing, so rtn(1) and rtn(2) always exist, and &
		' turns Nothing into empty text.
		ReDim Preserve rtn(2)
		Return rtn(0) & vbCrLf & rtn(1) & vbCrLf & rtn(2)

	End Function

	''' <summary>
	''' Builds the station block for the form: address lines, corporate name, station name and, if
	''' present, a TEL line, each cut to oステーション_文字数 characters with Mid. With a second address
	''' line, the combined first line is cut, and the second line prints as given unless
	''' oIs所在地2も最大文字数まで is True.
	''' </summary>
	Public Function 印刷_訪問看護ステーションの住所地及び名称(
			oステーション_文字数 As Integer, Optional oIs所在地2も最大文字数まで As Boolean = False) As System.Text.StringBuilder
		Dim rtn As New System.Text.StringBuilder
		' Prefecture, city and street part are joined first; the postal code field is not used
		' here.
		Dim w住所 As String = 訪問看護ステーションの住所地_都道府県 +
				訪問看護ステーションの住所地_市区町村 +
				訪問看護ステーションの住所地
		If 訪問看護ステーションの住所地2 <> "" Then
			rtn.Append(Mid(w住所, 1, oステーション_文字数))
			rtn.AppendLine()
			If oIs所在地2も最大文字数まで Then
				rtn.Append(Mid(訪問看護ステーションの住所地2, 1, oステーション_文字数))
			Else
				rtn.Append(訪問看護ステーションの住所地2)
			End If
		Else
			' Without a second address line, the address length is measured with LenB against
			' twice the character limit, and only when it exceeds that is the address split into
			' lines by MakeSentence.
			If fc.s文字関係.LenB(w住所) > oステーション_文字数 * 2 Then
				Dim w対象 As String() = m印刷処理.MakeSentence(w住所, oステーション_文字数, vbCrLf, False)
				' Elements 1 and 2 of the split are printed; ReDim Preserve makes sure both
				' indexes exist even if the split returned fewer elements.
				ReDim Preserve w対象(2)
				rtn.Append(w対象(1))
				rtn.AppendLine()
				rtn.Append(w対象(2))
			Else
				rtn.Append(w住所)
			End If
		End If

		' Each later field is preceded by a line break, so the returned block never ends with one.
		rtn.AppendLine()
		rtn.Append(Mid(法人名, 1, oステーション_文字数))
		rtn.AppendLine()
		rtn.Append(Mid(訪問看護ステーションの名称, 1, oステーション_文字数))
		If 訪問看護ステーションのTEL <> "" Then
			rtn.AppendLine()
			rtn.Append("TEL ")
			rtn.Append(Mid(訪問看護ステーションのTEL, 1, oステーション_文字数))
		End If
		Return rtn

	End Function

	Public Function 印刷_主たる傷病名(lineMax_body1 As Integer) As String
		Dim w傷病名 As New System.Text.StringBuilder
		Dim ArrStr() As String
		ArrStr = New String() {主たる傷病名１, 主たる傷病名２, 主たる傷病名３, 主たる傷病名_別途}
		Dim ix As Integer
		For ix = 0 To UBound(ArrStr)
			If ix < UBound(ArrStr) Then
				w傷病名.Append("　" & CStr(ix + 1) & "." & Mid(Trim(ArrStr(ix)), 1, lineMax_body1 - 1))
				w傷病名.AppendLine()
			Else
				w傷病名.Append(Mid(Trim(ArrStr(ix)), 1, lineMax_body1))
			End If
		Next

		Return w傷病名.ToString

	End Function

	''' <summary>
	''' True when the insurance amount and both public-fund amounts add up to zero.
	''' </summary>
	Public ReadOnly Property hasターミナルケア療養費_金額ゼロ As Boolean
		Get
			Return 訪問看護ターミナルケア療養費_金額 + 訪問看護ターミナルケア療養費_公費金額１ + 訪問看護ターミナルケア療養費_公費金額２ = 0
		End Get
	End Property

	Public ReadOnly Property has情報提供療養費_金額ゼロ As Boolean
		Get
			Return 情報提供療養費_金額 + 情報提供療養費_公費金額１ + 情報提供療養費_公費金額２ = 0
		End Get
	End Property

	Public ReadOnly Property has情報提供療養費1_金額ゼロ As Boolean
		Get
			Return 情報提供療養費1_金額 + 情報提供療養費1_公費金額１ + 情報提供療養費1_公費金額２ = 0
		End Get
	End Property

	Public ReadOnly Property has情報提供療養費2_金額ゼロ As Boolean
		Get
			' This item keeps its insurance part in 情報提供療養費2_合計 because it is a per-day item with
			' 単価 and 日数, unlike the other information-provision items, which use _金額.
			Return 情報提供療養費2_合計 + 情報提供療養費2_公費金額１ + 情報提供療養費2_公費金額２ = 0
		End Get
	End Property

	Public ReadOnly Property has情報提供療養費3_金額ゼロ As Boolean
		Get
			Return 情報提供療養費3_金額 + 情報提供療養費3_公費金額１ + 情報提供療養費3_公費金額２ = 0
		End Get
	End Property

	''' <summary>
	''' DB月単位情報を元に項目を作成
	''' </summary>
	Public Sub generate特記事項８_緊急時訪問加算(seikyuRiyosya As c医療_請求_利用者情報)
		特記事項８_同一緊急 =
				(From md As c医療_月間DB_データ In seikyuRiyosya.DB月間実績_リスト
				 Where md._療養費区分 = c医療_月間DB_データ.en療養費区分.緊急訪問看護加算 OrElse md._療養費区分 = c医療_月間DB_データ.en療養費区分.精神科緊急訪問看護加算).Count > 0
		特記事項８_同一緊急_所在地及び名称 = seikyuRiyosya.DB月単位情報_実績.特記事項８_同一緊急_所在地及び名称
		特記事項８_同一緊急_直近の訪問日 = seikyuRiyosya.DB月単位情報_実績.特記事項８_同一緊急_直近の訪問日

		特記事項８_同一緊急_加算算定日List.Clear()
		'集計
		特記事項８_同一緊急_加算算定日List =
			(From md As c医療_月間DB_データ In seikyuRiyosya.DB月間実績_リスト
			 Where md._療養費区分 = c医療_月間DB_データ.en療養費区分.緊急訪問看護加算 OrElse md._療養費区分 = c医療_月間DB_データ.en療養費区分.精神科緊急訪問看護加算
			 Order By md.サービス開始日時
			 Select CStr(md.サービス開始日時.Day)
				  ).ToList
	End Sub


#End Region

#Region "Sort"
	''' <summary>
	''' Allocates the day arrays and the two 特記事項 lists; MyPublicFields also calls this constructor
	''' to obtain the type.
	''' </summary>
	Sub New()
		訪問日_実施日 = New String(31) {}
		訪問日_特別 = New String(31) {}
		訪問日_２回 = New String(31) {}
		訪問日_３回 = New String(31) {}
		訪問日_長時間 = New String(31) {}
		訪問日_複数名 = New String(31) {}
		訪問日_特別複数回 = New String(31) {}
		訪問日_緊急訪問 = New String(31) {}
		訪問日_精神30分未満 = New String(31) {}
		訪問日_同一建物 = New String(31) {}
		訪問日_同一緊急 = New String(31) {}

		特記事項７_同一日_算定日List = New List(Of String)
		特記事項８_同一緊急_加算算定日List = New List(Of String)

		' Every carry-over slot starts at Integer.MinValue. Limits are applied only where
		' isNullInt reports a slot as not null, and m_Set限度金額_公費繰越_医療 overwrites slot 0 or 1 only
		' when a matching previous record paid something.
		pArr限度金額_公費繰越 = New Integer() {Integer.MinValue, Integer.MinValue, Integer.MinValue}

	End Sub

	''' <summary>
	''' Orders the records with cCashComparer and breaks ties by original position, so equal records
	''' keep their input order. The query is deferred, so original is enumerated again each time the
	''' result is enumerated.
	''' </summary>
	Public Shared Function Sort(original As IEnumerable(Of cデータ_医療_保険請求)) As IEnumerable(Of cデータ_医療_保険請求)
		Dim cc As New cCashComparer(Of cデータ_医療_保険請求)(en.ソート順.単位要素に含まない)
		Dim rtn As IEnumerable(Of cデータ_医療_保険請求) =
			original.Select(Function(item, index) New With {.Index = index, .Item = item}) _
				.OrderBy(Function(o) o.Item, cc) _
				.ThenBy(Function(o) o.Index) _
				.Select(Function(o) o.Item)
		Return rtn
	End Function

#End Region

#Region "利用者請求書表示に使用する項目"
	''' <summary>
	''' Reports False when 単独併用 converts to 1 through ToInt, even if Is保険優先_公費１ is set; for any
	''' other value the flag passes through unchanged.
	''' </summary>
	Private ReadOnly Property _Is公費１_保険優先 As Boolean
		Get
			If Is保険優先_公費１ AndAlso 1 = ToInt(単独併用, False) Then
				Return False
			Else
				Return Is保険優先_公費１
			End If
		End Get
	End Property

	Private ReadOnly Property _Is公費２_保険優先 As Boolean
		Get
			If Is保険優先_公費２ AndAlso 1 = ToInt(単独併用, False) Then
				Return False
			Else
				Return Is保険優先_公費２
			End If
		End Get
	End Property

	''' <summary>
	''' Adds to the insurance-only benefit the insurer's share of each public-fund portion whose
	''' fund is insurance-priority. With only fund 1, or with two funds and no overlap, each such
	''' fund adds Fix(amount × 給付割合 / 10). With an overlap, only the fund whose amount equals the
	''' overlap adds its share. A record with fund 1 at 0 adds nothing. Example: 請求金額_公費１ 10000,
	''' 給付割合 7, priority on: 7000 is added.
	''' </summary>
	Public ReadOnly Property _利用者請求書用_保険給付分 As Integer
		Get
			Dim rtn As Integer = 0
			rtn += _利用者請求用_保険のみの保険給付金額
			If 0 < 請求金額_公費１ AndAlso 0 = 請求金額_公費２ Then
				If _Is公費１_保険優先 Then
					rtn += Fix(請求金額_公費１ * 給付割合 / 10)
				Else
				End If
			ElseIf 0 < 請求金額_公費１ AndAlso 0 < 請求金額_公費２ AndAlso 0 = 請求金額_重複時期有の公費 Then
				If _Is公費１_保険優先 Then
					rtn += Fix(請求金額_公費１ * 給付割合 / 10)
				Else
				End If
				If _Is公費２_保険優先 Then
					rtn += Fix(請求金額_公費２ * 給付割合 / 10)
				Else
				End If
			ElseIf 0 < 請求金額_公費１ AndAlso 0 < 請求金額_公費２ AndAlso 0 < 請求金額_重複時期有の公費 Then
				' When the overlap equals neither fund amount, no public-fund share is added.
				If 請求金額_公費１ = 請求金額_重複時期有の公費 Then
					If _Is公費１_保険優先 Then
						rtn += Fix(請求金額_公費１ * 給付割合 / 10)
					Else
					End If
				Else
					If 請求金額_公費２ = 請求金額_重複時期有の公費 Then
						If _Is公費２_保険優先 Then
							rtn += Fix(請求金額_公費２ * 給付割合 / 10)
						Else
						End If
					Else

					End If
				End If
			Else

			End If
			Return rtn
		End Get
	End Property

	''' <summary>
	''' Reset and written by the _利用者請求書用_利用者負担額 getter, so they hold meaningful values only after
	''' that getter has been read; 負担額減額単位, 割合 and 方法 are written only when a reduction applies and
	''' keep their earlier values otherwise.
	''' </summary>
	Public Property _利用者請求書用_公費本人負担額_計算後 As Integer
	Public Property _利用者請求書用_負担額減額_計算後 As Integer
	Public Property _利用者請求書用_負担額減額単位 As String
	Public Property _利用者請求書用_負担額減額割合 As Integer
	Public Property _利用者請求書用_負担額減額方法 As String

	Public Property _利用者請求書用_利用者負担額10円未満四捨五入した差分 As Integer
	Public Property _利用者請求書用_請求金額 As Integer
	Public Property _利用者請求書用_保険請求金額 As Integer
	Public Property _利用者請求書用_公費請求金額 As Integer
	''' <summary>
	''' Starts from the insurance-only burden, adds what the user pays on the public-fund portions
	''' according to which funds are present and how they overlap, then applies any reduction or
	''' deferral. Each read recomputes everything and overwrites _公費本人負担額_計算後 and _負担額減額_計算後.
	''' </summary>
	Public ReadOnly Property _利用者請求書用_利用者負担額 As Integer
		Get
			Dim 利用者負担額 As Integer = _利用者請求用_保険のみの利用者負担額
			Dim wTotalSiharaiKagaku As Integer

			' Reset first because the branches below add to them; without the reset, a second read
			' would double the stored values.
			_利用者請求書用_公費本人負担額_計算後 = 0
			_利用者請求書用_負担額減額_計算後 = 0

			'############################################################
			'  最初に処理すること
			'############################################################
			If 0 < 請求金額_公費１ AndAlso 0 = 請求金額_公費２ Then
				Dim w一般負担額 As Integer
				' The fund's own co-payment: for example, 10000 at 給付率_公費１ 90 leaves 1000.
				w一般負担額 = 請求金額_公費１ - Fix(請求金額_公費１ * 給付率_公費１ / 100)

				' A positive 支払い額_公費１ acts as a cap. The burden starts at the whole portion and
				' shrinks to the gap between the fund rate and the insurance rate when insurance
				' comes first (10000 × (100 − 70) / 100 = 3000). A positive co-payment then
				' replaces it, and the result is limited by the cap and by any carry-over in slot
				' 0.
				If 0 < 支払い額_公費１ Then
					Dim w公費負担額 As Integer
					w公費負担額 = 請求金額_公費１
					If _Is公費１_保険優先 Then
						w公費負担額 = Fix(w公費負担額 * (給付率_公費１ - 給付割合 * 10) / 100)
					End If
					If 0 < w一般負担額 Then
						w公費負担額 = w一般負担額
					End If

					wTotalSiharaiKagaku = Math.Min(支払い額_公費１, w公費負担額)
					If isNullInt(pArr限度金額_公費繰越(0)) = False Then
						wTotalSiharaiKagaku = Math.Min(wTotalSiharaiKagaku, pArr限度金額_公費繰越(0))
					End If
					_利用者請求書用_公費本人負担額_計算後 += wTotalSiharaiKagaku
					利用者負担額 += wTotalSiharaiKagaku
				Else
					利用者負担額 += w一般負担額
				End If

			ElseIf 0 = 請求金額_重複時期有の公費 Then
				Dim w一般負担額1, w一般負担額2 As Integer

				w一般負担額1 = 請求金額_公費１ - Fix(請求金額_公費１ * 給付率_公費１ / 100)
				Dim w負担額1 As Integer = 0
				If 0 < 支払い額_公費１ Then
					Dim w公費負担額 As Integer
					w公費負担額 = 請求金額_公費１
					If _Is公費１_保険優先 Then
						w公費負担額 = Fix(w公費負担額 * (給付率_公費１ - 給付割合 * 10) / 100)
					End If
					If 0 < w一般負担額1 Then
						w公費負担額 = w一般負担額1
					End If

					wTotalSiharaiKagaku = Math.Min(支払い額_公費１, w公費負担額)
					If isNullInt(pArr限度金額_公費繰越(0)) = False Then
						wTotalSiharaiKagaku = Math.Min(wTotalSiharaiKagaku, pArr限度金額_公費繰越(0))
					End If
					_利用者請求書用_公費本人負担額_計算後 += wTotalSiharaiKagaku
					w負担額1 = wTotalSiharaiKagaku
				Else
					w負担額1 = w一般負担額1
				End If

				w一般負担額2 = 請求金額_公費２ - Fix(請求金額_公費２ * 給付率_公費２ / 100)
				Dim w負担額2 As Integer = 0
				If 0 < 支払い額_公費２ Then
					Dim w公費負担額 As Integer
					w公費負担額 = 請求金額_公費２
					If _Is公費２_保険優先 Then
						w公費負担額 = Fix(w公費負担額 * (給付率_公費２ - 給付割合 * 10) / 100)
					End If
					If 0 < w一般負担額2 Then
						w公費負担額 = w一般負担額2
					End If

					wTotalSiharaiKagaku = Math.Min(支払い額_公費２, w公費負担額)
					If isNullInt(pArr限度金額_公費繰越(1)) = False Then
						wTotalSiharaiKagaku = Math.Min(wTotalSiharaiKagaku, pArr限度金額_公費繰越(1))
					End If
					_利用者請求書用_公費本人負担額_計算後 += wTotalSiharaiKagaku
					w負担額2 = wTotalSiharaiKagaku
				Else
					w負担額2 = w一般負担額2
				End If
				利用者負担額 += (w負担額1 + w負担額2)
			Else
				' Both funds cover the same whole amount. At 給付率_公費１ 100, only fund 1 is charged,
				' through m_Calc公費を適用した利用者負担額 and the cap. Otherwise both burdens are computed but
				' only fund 2's result is added, and a positive fund 1 burden takes the place of
				' fund 2's rate-gap amount before the cap is applied.
				If 請求金額_公費１ = 請求金額_公費２ AndAlso 請求金額_重複時期有の公費 = 請求金額_公費１ Then
					If 100 = 給付率_公費１ Then
						Dim w負担額 As Integer = 0
						If 0 < 支払い額_公費１ Then
							Dim w公費負担額 As Integer
							w公費負担額 = m_Calc公費を適用した利用者負担額(
									請求金額_公費１,
									給付割合,
									支払い額_公費１,
									pArr限度金額_公費繰越(0),
									給付率_公費１,
									_Is公費１_保険優先)
							wTotalSiharaiKagaku = Math.Min(支払い額_公費１, w公費負担額)

							_利用者請求書用_公費本人負担額_計算後 += wTotalSiharaiKagaku
							利用者負担額 += wTotalSiharaiKagaku
						Else
							利用者負担額 += w負担額
						End If
					Else
						Dim 公費１負担額 As Integer
						Dim 公費２負担額 As Integer
						公費１負担額 = m_Calc公費を適用した利用者負担額(
								請求金額_公費１,
								給付割合,
								支払い額_公費１,
								pArr限度金額_公費繰越(0),
								給付率_公費１,
								_Is公費１_保険優先)
						公費２負担額 = m_Calc公費を適用した利用者負担額(
								請求金額_公費２,
								給付割合,
								支払い額_公費２,
								pArr限度金額_公費繰越(1),
								給付率_公費２,
								_Is公費２_保険優先)

						If 0 < 支払い額_公費２ Then
							Dim w公費負担額 As Integer
							w公費負担額 = 請求金額_公費２
							w公費負担額 = Fix(w公費負担額 * (給付率_公費２ - 給付割合 * 10) / 100)
							If 0 < 公費１負担額 Then
								w公費負担額 = 公費１負担額
							End If
							wTotalSiharaiKagaku = Math.Min(支払い額_公費２, w公費負担額)

							_利用者請求書用_公費本人負担額_計算後 += wTotalSiharaiKagaku
							利用者負担額 += wTotalSiharaiKagaku
						Else
							利用者負担額 += 公費２負担額
						End If
					End If
				Else
					' Fund 2 covers the overlap and more than fund 1. Fund 1's burden is computed
					' first and passed as the extra amount into fund 2's calculation over the
					' excess only. Example: 公費１ 4000 and 公費２ equal to an overlap of 10000 mean
					' fund 2 is calculated on 6000 plus fund 1's burden.
					If 0 < 請求金額_公費２ AndAlso 請求金額_重複時期有の公費 > 請求金額_公費１ AndAlso 請求金額_重複時期有の公費 = 請求金額_公費２ Then
						Dim 公費２が負担する公費１負担金額 As Integer
						公費２が負担する公費１負担金額 = m_Calc公費を適用した利用者負担額(
								請求金額_公費１,
								給付割合,
								支払い額_公費１,
								pArr限度金額_公費繰越(0),
								給付率_公費１,
								_Is公費１_保険優先)

						Dim 公費２の利用者負担額 As Integer
						公費２の利用者負担額 = m_Calc公費を適用した利用者負担額(
								請求金額_重複時期有の公費 - 請求金額_公費１,
								給付割合,
								支払い額_公費２,
								pArr限度金額_公費繰越(1),
								給付率_公費２,
								_Is公費２_保険優先,
								公費２が負担する公費１負担金額)
						' The burden is always added to the user total, but it is counted in
						' _公費本人負担額_計算後 only when fund 2 has a payment cap.
						If 0 < 支払い額_公費２ Then
							_利用者請求書用_公費本人負担額_計算後 += 公費２の利用者負担額
						End If
						利用者負担額 += 公費２の利用者負担額
					Else
						Dim w公費２負担額 As Integer
						' Splits the overlap: part 2 is what exceeds 公費２, and part 1 is the rest,
						' which equals 公費２. For an overlap of 10000 and 公費２ of 7000, part 2 is
						' 3000 and part 1 is 7000.
						Dim w保険のみ給付を除いた金額2 As Integer = 請求金額_重複時期有の公費 - 請求金額_公費２
						Dim w保険のみ給付を除いた金額1 As Integer = 請求金額_重複時期有の公費 - w保険のみ給付を除いた金額2

						'公費１の患者負担額を求める
						w公費２負担額 = w保険のみ給付を除いた金額2 - Fix(w保険のみ給付を除いた金額2 * 給付率_公費１ / 100)
						Dim w909要素 As Integer = 0
						If 0 < 支払い額_公費１ Then
							Dim w公費負担額 As Integer
							w公費負担額 = w保険のみ給付を除いた金額2
							If _Is公費１_保険優先 Then
								w公費負担額 = Fix(w公費負担額 * (給付率_公費１ - 給付割合 * 10) / 100)
							End If
							If 0 < w公費２負担額 Then
								w公費負担額 = w公費２負担額
							End If
							wTotalSiharaiKagaku = Math.Min(支払い額_公費１, w公費負担額)

							_利用者請求書用_公費本人負担額_計算後 += wTotalSiharaiKagaku
							w909要素 += wTotalSiharaiKagaku
						Else
							w909要素 += w公費２負担額
						End If

						'公費２の患者負担額を求める
						w公費２負担額 = w保険のみ給付を除いた金額1 - Fix(w保険のみ給付を除いた金額1 * 給付率_公費２ / 100)
						Dim w公費２の負担額 As Integer = 0
						If 0 < 支払い額_公費２ Then
							Dim w公費負担額 As Integer
							w公費負担額 = w保険のみ給付を除いた金額1
							' With a cap on fund 2, its part starts from the gap between fund 2's
							' and fund 1's rates, and a positive co-payment replaces it before the
							' cap.
							w公費負担額 = Fix(w公費負担額 * (給付率_公費２ - 給付率_公費１) / 100)
							If 0 < w公費２負担額 Then
								w公費負担額 = w公費２負担額
							End If
							wTotalSiharaiKagaku = Math.Min(支払い額_公費２, w公費負担額)

							_利用者請求書用_公費本人負担額_計算後 += wTotalSiharaiKagaku
							w公費２の負担額 += wTotalSiharaiKagaku
						Else
							w公費２の負担額 += w公費２負担額
						End If

						利用者負担額 += (w909要素 + w公費２の負担額)
					End If
				End If
			End If

			' A reduction applies when 負担金額_減額_有無 contains 減額 or 負担金額_減額_状態 contains 猶予, both
			' compared as exact binary text.
			If 0 < InStr(負担金額_減額_有無, "減額", CompareMethod.Binary) OrElse
				0 < InStr(負担金額_減額_状態, "猶予", CompareMethod.Binary) Then
				' In yen, the reduction is capped at the burden, so a non-negative burden does not
				' go below zero.
				If "円" = 負担金額_減額_単位 Then
					_利用者請求書用_負担額減額_計算後 = Math.Min(利用者負担額, 負担金額_減額_値)
					利用者負担額 -= _利用者請求書用_負担額減額_計算後
				Else
					' Otherwise the value is read as tenths: w割 = value × 100, so burden × w割 /
					' 1000 equals burden × value / 10. A value of 2 on a 1500 burden takes 300
					' off, leaving 1200.
					Dim w割 As Integer = 負担金額_減額_値 * 100
					_利用者請求書用_負担額減額_計算後 = Fix(利用者負担額 * w割 / 1000)
					利用者負担額 -= _利用者請求書用_負担額減額_計算後
				End If
				_利用者請求書用_負担額減額方法 = 負担金額_減額_状態
				_利用者請求書用_負担額減額単位 = 負担金額_減額_単位
				_利用者請求書用_負担額減額割合 = 負担金額_減額_値
			End If

			Return 利用者負担額
		End Get
	End Property

	''' <summary>
	''' Returns the user's share of one public-fund portion. It removes the insurance benefit and
	''' the fund benefit, adds any amount fund 2 must carry for fund 1, and limits the result by the
	''' cap, the carry-over and the fund benefit. Example: 10000, 給付割合 7, rate 100, insurance first,
	''' cap 5000, carry-over slot reported null by isNullInt: the fund benefit is 3000 and the
	''' remaining burden 0, so the cap of 5000 is taken and then lowered to 3000.
	''' </summary>
	Private Function m_Calc公費を適用した利用者負担額(i請求金額 As Integer,
			i保険給付割合 As Integer,
			i公費支払い限度額 As Integer,
			i公費支払い限度_繰越額 As Integer,
			i公費給付率 As Integer,
			is保険優先の公費 As Boolean,
			Optional i公費２が負担する公費１負担金額 As Integer = 0) As Integer

		Dim w一般額 As Integer
		Dim w公費１負担額 As Integer
		Dim w利用者負担額 As Integer = 0

		'公費制度優先の算出された保険給付額を控除
		w一般額 = Fix(i請求金額 * i保険給付割合 / 10)
		Dim w公費支払い限度額 As Integer

		Dim w公費給付額 As Integer = 0
		' Insurance first: the fund pays only the part of its rate above the insurance percentage,
		' so rate 100 with 給付割合 7 pays 30% of the portion, and a rate at or below that percentage
		' pays nothing. Fund first: the insurance share is dropped, and the fund benefit is the
		' whole portion.
		If is保険優先の公費 Then
			If i公費給付率 > (i保険給付割合 * 10) Then
				w公費給付額 = Fix(i請求金額 * (i公費給付率 - i保険給付割合 * 10) / 100)
			End If
		Else
			w一般額 = 0
			w公費給付額 = i請求金額
		End If
		w公費１負担額 = i請求金額 - w一般額 - w公費給付額

		' At a 100% rate the fund leaves no remainder of its own, so the burden is cleared here
		' and only the cap logic below can produce one.
		If 100 = i公費給付率 Then
			'定率制度(?)
			w公費１負担額 = 0
		End If

		w公費支払い限度額 = i公費支払い限度額
		If isNullInt(i公費支払い限度_繰越額) = False Then
			w公費支払い限度額 = Math.Min(w公費支払い限度額, i公費支払い限度_繰越額)
		End If

		' An amount that fund 2 carries for fund 1 is added on top; at a 100% rate with a positive
		' cap, the burden is rebuilt from the fund benefit plus that amount.
		If 0 < i公費２が負担する公費１負担金額 Then
			If 100 = i公費給付率 Then
				If 0 < w公費支払い限度額 Then
					w公費１負担額 = w公費給付額
					w公費１負担額 += i公費２が負担する公費１負担金額
				End If
			Else
				w公費１負担額 += i公費２が負担する公費１負担金額
			End If
		End If

		' With a cap or a carry-over in force, a zero burden is replaced by the cap itself, so a
		' fund-first portion costs the user up to the cap, while a positive burden is limited by
		' it. Fund first with 10000 and a cap of 2500 gives 2500.
		If isNullInt(i公費支払い限度_繰越額) = False OrElse
				0 < w公費支払い限度額 Then
			If 0 = w公費１負担額 Then
				w利用者負担額 = w公費支払い限度額
			Else
				w利用者負担額 = Math.Min(w公費１負担額, w公費支払い限度額)
			End If
		Else
			w利用者負担額 = w公費１負担額
		End If
		' When the fund rate equals the insurance percentage, no fund-benefit limit is applied;
		' otherwise the result never exceeds the fund benefit plus any amount carried for fund 1.
		If i公費給付率 = (i保険給付割合 * 10) Then
		Else
			If 0 < i公費２が負担する公費１負担金額 Then
				w利用者負担額 = Math.Min(w利用者負担額, w公費給付額 + i公費２が負担する公費１負担金額)
			Else
				w利用者負担額 = Math.Min(w利用者負担額, w公費給付額)
			End If
		End If

		Return w利用者負担額
	End Function

	''' <summary>
	''' Rounds to the nearest ten using the last decimal digit of the text form, parsed with ToInt:
	''' digits 5 to 9 round up and 0 to 4 round down. 1234 gives 1230 and 1235 gives 1240; a
	''' negative number uses the same digit, so −15 gives −10.
	''' </summary>
	Public Shared ReadOnly Property _p利用者負担額調整_四捨五入(i調整金額 As Integer) As Integer
		Get
			Dim w文字 As String
			Dim w10の位の数値 As Integer
			w文字 = CStr(i調整金額)
			w10の位の数値 = ToInt(Mid(w文字, Len(w文字)), False)
			If w10の位の数値 >= 5 Then
				i調整金額 += (10 - w10の位の数値)
			Else
				i調整金額 -= (w10の位の数値)
			End If
			Return i調整金額
		End Get
	End Property


	''' <summary>
	''' With no public funds this is the whole claim. Without an overlap both fund portions are
	''' removed, and with an overlap only the overlap amount is removed, once. Example: 20000 with
	''' funds of 5000 and 3000 gives 12000 without an overlap and 14000 with an overlap of 6000.
	''' </summary>
	Public ReadOnly Property _利用者請求用_保険のみの期間の請求金額 As Integer
		Get
			Dim rtn As Integer = 0
			If 0 = 請求金額_公費１ AndAlso 0 = 請求金額_公費２ Then
				Return 請求金額
			Else
				If 0 = 請求金額_重複時期有の公費 Then
					Return 請求金額 - (請求金額_公費１ + 請求金額_公費２)
				Else
					Return 請求金額 - 請求金額_重複時期有の公費
				End If
			End If
		End Get
	End Property

	''' <summary>
	''' Example: a 12000 insurance-only period at 給付割合 7 leaves 12000 − 8400 = 3600 for the user.
	''' </summary>
	Public ReadOnly Property _利用者請求用_保険のみの利用者負担額 As Integer
		Get
			Return _利用者請求用_保険のみの期間の請求金額 - _利用者請求用_保険のみの保険給付金額
		End Get
	End Property

	''' <summary>
	''' Fix truncates the insurer's share, so any fraction of a yen falls into the user's part in
	''' _利用者請求用_保険のみの利用者負担額.
	''' </summary>
	Public ReadOnly Property _利用者請求用_保険のみの保険給付金額 As Integer
		Get
			Return Fix(_利用者請求用_保険のみの期間の請求金額 * 給付割合 / 10)
		End Get
	End Property

	''' <summary>
	''' Prefixes 67 when InStr finds 保険種類 inside the text 国保, so those numbers sort under a shared
	''' leading 67 rather than by their own digits.
	''' </summary>
	Public Property _保険者番号_ソート用 As String
		Get
			Dim rtn As String = 保険者番号
			If 0 < InStr("国保", 保険種類, CompareMethod.Binary) Then
				rtn = "67"
				rtn &= 保険者番号
			End If
			Return rtn
		End Get
		Set

		End Set
	End Property

	''' <summary>
	''' For 退職者 with an 8-character number starting with 67, the first two characters are dropped
	''' before the lookup. The result is the representative number from c医療_政令指定都市 when that helper
	''' groups the insurer into one invoice per city; otherwise it is an empty string.
	''' </summary>
	Public ReadOnly Property _代表保険者番号_政令指定都市 As String
		Get
			Dim wHokensha As String = ""
			If 保険種類 = "退職者" AndAlso
					8 = 保険者番号.Length AndAlso
					"67" = Mid(保険者番号, 1, 2) Then
				'退職者の場合を判定
				wHokensha = Mid(保険者番号, 3)
			Else
				wHokensha = 保険者番号
			End If

			If c医療_請求_利用者情報.c医療_政令指定都市.f_Is市で一つの請求書にする政令指定都市(wHokensha) Then
				_代表保険者番号_政令指定都市 = c医療_請求_利用者情報.c医療_政令指定都市.f_Find番号_政令指定都市(wHokensha)
			Else
				_代表保険者番号_政令指定都市 = ""
			End If
		End Get
	End Property
#End Region

#Region "デバックに使用する項目"
	''' <summary>
	''' Builds a one-line summary and recomputes the claim by summing every public field whose name
	''' ends in _合計 or _金額, with the public-fund fields summed separately. It then estimates the
	''' user's share as (total − fund 1 − fund 2) × (10 − 給付割合) / 10, truncated. Printing 検証合計
	''' beside 請求金額 lets the two values be compared.
	''' </summary>
	Public ReadOnly Property _aDebug As String
		Get
			_aDebug = fc.d日付関係.和暦YM(d日付関係.西暦YM_Int2Date月初(出力対象年月), False) & " " &
					氏名 & " " &
					保険種類 & "(" & (10 - 給付割合) & "割) " &
					記号_番号

			_aDebug &= " 請求金額：" & Format(請求金額, "#,##0") & "円"

			'検算
			Dim w請求額 As Integer = 0
			Dim w公費１ As Integer = 0
			Dim w公費２ As Integer = 0
			Dim sF As Reflection.FieldInfo

			For Each sF In MyPublicFields
				' Names must be longer than six characters so that the start position Mid gets for
				' the six-character suffix is at least 1; shorter names are skipped altogether.
				If 6 < Len(sF.Name) Then
					If _フィールド名_日単位_金額 = Mid(sF.Name, Len(sF.Name) - 3 + 1) OrElse
							_フィールド名_月単位_金額 = Mid(sF.Name, Len(sF.Name) - 3 + 1) Then
						w請求額 += CInt(sF.GetValue(Me))
					End If
					If _フィールド名_公費１ = Mid(sF.Name, Len(sF.Name) - 6 + 1) Then
						w公費１ += CInt(sF.GetValue(Me))
					End If
					If _フィールド名_公費２ = Mid(sF.Name, Len(sF.Name) - 6 + 1) Then
						w公費２ += CInt(sF.GetValue(Me))
					End If
				End If
			Next

			_aDebug &= " 検証合計=" & Format(w請求額, "#,##0") & "円 公費1=" & Format(w公費１, "#,##0") & "円 公費2=" & Format(w公費２, "#,##0") & "円 "

			'負担額
			_aDebug &= " 利用者負担=" & Format(CInt(Fix((w請求額 - w公費１ - w公費２) * (10 - 給付割合) / 10)), "#,##0") & "円"
		End Get
	End Property

	''' <summary>
	''' Lists the non-zero totals of the basic fee items back to back, each formatted as #,##0円 with
	''' no separator between them; zero totals add nothing.
	''' </summary>
	Public ReadOnly Property _aDebug2 As String
		Get
			Dim rtn As String = ""
			rtn &= add記号_0以外("", 基本療養費Ⅰ_看護師等３日まで_合計)
			rtn &= add記号_0以外("", 基本療養費Ⅰ_看護師等４日以降_合計)

			rtn &= add記号_0以外("", 基本療養費Ⅰ_准看護師３日まで_合計)
			rtn &= add記号_0以外("", 基本療養費Ⅰ_准看護師４日以降_合計)


			rtn &= add記号_0以外("", 基本療養費Ⅰ_がん緩和ケア専門看護師_合計)
			rtn &= add記号_0以外("", 基本療養費Ⅰ_褥瘡ケア専門看護師_合計)
			rtn &= add記号_0以外("", 基本療養費Ⅰ_人工肛門膀胱ケア専門看護師_合計)

			rtn &= add記号_0以外("", 基本療養費Ⅱ_看護師等３日まで_合計)
			rtn &= add記号_0以外("", 基本療養費Ⅱ_看護師等４日以降_合計)
			rtn &= add記号_0以外("", 基本療養費Ⅱ_准看護師３日まで_合計)
			rtn &= add記号_0以外("", 基本療養費Ⅱ_准看護師４日以降_合計)


			rtn &= add記号_0以外("", 基本療養費Ⅱ_がん緩和ケア専門看護師_合計)
			rtn &= add記号_0以外("", 基本療養費Ⅱ_褥瘡ケア専門看護師_合計)
			rtn &= add記号_0以外("", 基本療養費Ⅱ_人工肛門膀胱ケア専門看護師_合計)

			rtn &= add記号_0以外("", 基本療養費Ⅲ_看護師等_合計)

			Return rtn
		End Get
	End Property

	''' <summary>
	''' Same format as _aDebug2, for the per-day add-on items.
	''' </summary>
	Public ReadOnly Property _aDebug3 As String
		Get
			Dim rtn As String = ""
			rtn &= add記号_0以外("", 夜間早朝加算_合計)
			rtn &= add記号_0以外("", 深夜加算_合計)
			rtn &= add記号_0以外("", 難病等複数回訪問加算２回_合計)
			rtn &= add記号_0以外("", 難病等複数回訪問加算３回以上_合計)
			rtn &= add記号_0以外("", 緊急訪問看護加算_合計)
			rtn &= add記号_0以外("", 長時間訪問看護加算_合計)
			rtn &= add記号_0以外("", 複数名訪問看護加算_看護師等_合計)
			rtn &= add記号_0以外("", 複数名訪問看護加算_准看護師_合計)
			rtn &= add記号_0以外("", 複数名訪問看護加算_看護補助者_合計)
			rtn &= add記号_0以外("", 複数名訪問看護加算_精神_精神保健福祉士_合計)
			rtn &= add記号_0以外("", 延長時間加算_合計)
			rtn &= add記号_0以外("", 管理療養費_合計)
			rtn &= add記号_0以外("", 退院時共同指導加算_合計)
			rtn &= add記号_0以外("", 特別管理指導加算_合計)
			rtn &= add記号_0以外("", 在宅患者緊急時等カンファレンス加算_合計)
			rtn &= add記号_0以外("", 乳幼児加算_合計)
			Return rtn
		End Get
	End Property

	''' <summary>
	''' Same format again, for the month-level amounts.
	''' </summary>
	Public ReadOnly Property _aDebug4 As String
		Get
			Dim rtn As String = ""
			rtn &= add記号_0以外("", 体制加算_２４時間_金額)
			rtn &= add記号_0以外("", 特別管理加算_金額)
			rtn &= add記号_0以外("", 退院支援指導加算_合計)
			rtn &= add記号_0以外("", 在宅患者連携指導加算_金額)
			rtn &= add記号_0以外("", 情報提供療養費_金額)
			rtn &= add記号_0以外("", 訪問看護ターミナルケア療養費_金額)
			Return rtn
		End Get
	End Property

	''' <summary>
	''' Same format again, for the psychiatric basic fee items.
	''' </summary>
	Public ReadOnly Property _aDebug5 As String
		Get
			Dim rtn As String = ""
			rtn &= add記号_0以外("", 精神基本療養費Ⅰ_看護師等３日まで_30分未満_合計)
			rtn &= add記号_0以外("", 精神基本療養費Ⅰ_看護師等３日まで_30分以上_合計)
			rtn &= add記号_0以外("", 精神基本療養費Ⅰ_看護師等４日以降_30分未満_合計)
			rtn &= add記号_0以外("", 精神基本療養費Ⅰ_看護師等４日以降_30分以上_合計)

			rtn &= add記号_0以外("", 精神基本療養費Ⅰ_准看護師３日まで_30分未満_合計)
			rtn &= add記号_0以外("", 精神基本療養費Ⅰ_准看護師３日まで_30分以上_合計)
			rtn &= add記号_0以外("", 精神基本療養費Ⅰ_准看護師４日以降_30分未満_合計)
			rtn &= add記号_0以外("", 精神基本療養費Ⅰ_准看護師４日以降_30分以上_合計)

			rtn &= add記号_0以外("", 0)

			rtn &= add記号_0以外("", 精神基本療養費Ⅲ_看護師等３日まで_30分未満_合計)
			rtn &= add記号_0以外("", 精神基本療養費Ⅲ_看護師等３日まで_30分以上_合計)
			rtn &= add記号_0以外("", 精神基本療養費Ⅲ_看護師等４日以降_30分未満_合計)
			rtn &= add記号_0以外("", 精神基本療養費Ⅲ_看護師等４日以降_30分以上_合計)

			rtn &= add記号_0以外("", 精神基本療養費Ⅲ_准看護師３日まで_30分未満_合計)
			rtn &= add記号_0以外("", 精神基本療養費Ⅲ_准看護師３日まで_30分以上_合計)
			rtn &= add記号_0以外("", 精神基本療養費Ⅲ_准看護師４日以降_30分未満_合計)
			rtn &= add記号_0以外("", 精神基本療養費Ⅲ_准看護師４日以降_30分以上_合計)


			rtn &= add記号_0以外("", 精神基本療養費Ⅳ_看護師等_合計)

			Return rtn
		End Get
	End Property

	''' <summary>
	''' Returns empty text for zero so that unused items vanish from the debug strings; otherwise
	''' returns the prefix plus the amount with thousands separators and 円.
	''' </summary>
	Private Function add記号_0以外(iPrefix As String, i金額 As Integer) As String
		If 0 = i金額 Then
			Return ""
		Else
			Return iPrefix & Format(i金額, "#,##0") & "円"
		End If
	End Function

#End Region


#Region "フィールドコレクション"
	''' <summary>
	''' Cached after the first call. The array is built from a throwaway instance, so that first
	''' call runs the constructor once, and GetFields without binding flags returns the public
	''' fields that _aDebug filters by name.
	''' </summary>
	Private Shared mFieldList As Reflection.FieldInfo()
	Public Shared ReadOnly Property MyPublicFields As Reflection.FieldInfo()
		Get
			If mFieldList Is Nothing Then
				mFieldList = (New cデータ_医療_保険請求).GetType.GetFields
			End If
			Return mFieldList
		End Get
	End Property
#End Region

#Region "限度額認定_A or B or ..を取得する(公費を優先する請求用)"
	''' <summary>
	''' Identifies the user; together with 出力対象年月, it decides whether the previous record may pass a
	''' limit over.
	''' </summary>
	Public FK_利用者 As String
	''' <summary>
	''' Per-fund carry-over of the remaining payment cap, with slot 0 for fund 1 and slot 1 for fund
	''' 2.
	''' </summary>
	Public pArr限度金額_公費繰越 As Integer()

	''' <summary>
	''' Carries over what is left of a public-fund payment cap from the previous record of the same
	''' user and month. A previous fund matches a current fund when the first two characters of
	''' their numbers are equal. When the previous fund paid something, its 支払い額 minus its 負担金額 goes
	''' into the matching slot and caps the current burden. Example: 支払い額 5000 and 負担金額 3000 leave
	''' 2000, so a current burden of 2500 becomes 2000.
	''' </summary>
	Public Sub m_Set限度金額_公費繰越_医療(iCls直前Data As cデータ_医療_保険請求)

		'━━━━━━━━━━━━━━━━━━━━━━━━━━[0]に継続して[1]の処理を継続
		'事例１ [0]の繰越金　≧　[0]の保険金額  の場合
		'事例２ [0]の繰越金　＜　[0]の保険金額  かつ　[0]の繰越金＞0 の場合
		'事例３ [0]の繰越金　＜　[0]の保険金額  かつ　[0]の繰越金＝ 0 の場合
		'━━━━━━━━━━━━━━━━━━━━━━━━━━
		If iCls直前Data.出力対象年月 = Me.出力対象年月 AndAlso
				iCls直前Data.FK_利用者 = FK_利用者 Then
			'対象月が違う場合もある
		Else
			' A different month or user leaves the slots and burdens unchanged.
			Exit Sub
		End If

		If "" = iCls直前Data.公費負担者番号(1) Then
			'0が公費の場合
			If "" = iCls直前Data.公費負担者番号(0) Then
				'公費なし
			Else
				' The previous single fund is compared first with current fund 1 and then with
				' current fund 2.
				If Mid(iCls直前Data.公費負担者番号(0), 1, 2) = Mid(公費負担者番号(0), 1, 2) Then
					If 0 < iCls直前Data.支払い額_公費１ Then
						pArr限度金額_公費繰越(0) = iCls直前Data.支払い額_公費１ - iCls直前Data.負担金額_公費１
						'本来ならば[0]を計算した後に[1]をすべき
						負担金額_公費１ = Math.Min(負担金額_公費１, pArr限度金額_公費繰越(0))
						' When the current record has a second fund, that fund's burden is also
						' held to fund 1's capped burden.
						If "" <> 公費負担者番号(1) Then
							負担金額_公費２ = Math.Min(負担金額_公費１, 負担金額_公費２)
						End If
					End If
				ElseIf "" <> 公費負担者番号(1) AndAlso
						Mid(iCls直前Data.公費負担者番号(0), 1, 2) = Mid(公費負担者番号(1), 1, 2) Then
					If 0 < iCls直前Data.支払い額_公費１ Then
						pArr限度金額_公費繰越(1) = iCls直前Data.支払い額_公費１ - iCls直前Data.負担金額_公費１
						負担金額_公費２ = Math.Min(負担金額_公費２, pArr限度金額_公費繰越(1))
					End If
				End If
			End If
		Else
			'2つある場合
			If Mid(iCls直前Data.公費負担者番号(0), 1, 2) = Mid(公費負担者番号(0), 1, 2) Then
				'[0]に対して[0]
				If 0 < iCls直前Data.支払い額_公費１ Then
					' Previous fund 1 matches current fund 1, so its remainder goes to slot 0.
					pArr限度金額_公費繰越(0) = iCls直前Data.支払い額_公費１ - iCls直前Data.負担金額_公費１
					負担金額_公費１ = Math.Min(負担金額_公費１, pArr限度金額_公費繰越(0))
				End If
				' When the current record has a second fund, it may carry over from previous fund
				' 2, and in either case its burden is then held to fund 1's.
				If "" <> 公費負担者番号(1) Then
					'2つのケースがある。同じか異なるかのケース
					If Mid(iCls直前Data.公費負担者番号(1), 1, 2) = Mid(公費負担者番号(1), 1, 2) Then
						If 0 < iCls直前Data.支払い額_公費２ Then
							pArr限度金額_公費繰越(1) = iCls直前Data.支払い額_公費２ - iCls直前Data.負担金額_公費２
							負担金額_公費２ = Math.Min(負担金額_公費２, pArr限度金額_公費繰越(1))
						End If
					End If
					負担金額_公費２ = Math.Min(負担金額_公費１, 負担金額_公費２)
				End If

			ElseIf "" <> 公費負担者番号(1) AndAlso
					Mid(iCls直前Data.公費負担者番号(0), 1, 2) = Mid(公費負担者番号(1), 1, 2) Then
				' Previous fund 1 matches current fund 2, so the remainder goes to slot 1.
				If 0 < iCls直前Data.支払い額_公費１ Then
					pArr限度金額_公費繰越(1) = iCls直前Data.支払い額_公費１ - iCls直前Data.負担金額_公費１
					負担金額_公費２ = Math.Min(負担金額_公費２, pArr限度金額_公費繰越(1))
				End If

			ElseIf Mid(iCls直前Data.公費負担者番号(1), 1, 2) = Mid(公費負担者番号(0), 1, 2) Then
				' Cross match: previous fund 2 feeds slot 0 for current fund 1.
				If 0 < iCls直前Data.支払い額_公費２ Then
					pArr限度金額_公費繰越(0) = iCls直前Data.支払い額_公費２ - iCls直前Data.負担金額_公費２
					負担金額_公費１ = Math.Min(負担金額_公費１, pArr限度金額_公費繰越(0))
				End If
				If "" <> 公費負担者番号(1) Then
					負担金額_公費２ = Math.Min(負担金額_公費１, 負担金額_公費２)
				End If
			ElseIf "" <> 公費負担者番号(1) AndAlso
					Mid(iCls直前Data.公費負担者番号(1), 1, 2) = Mid(公費負担者番号(1), 1, 2) Then
				' Previous fund 2 to current fund 2, reached only when previous fund 1 matched
				' neither current fund and previous fund 2 did not match current fund 1.
				If 0 < iCls直前Data.支払い額_公費２ Then
					pArr限度金額_公費繰越(1) = iCls直前Data.支払い額_公費２ - iCls直前Data.負担金額_公費２
					負担金額_公費２ = Math.Min(負担金額_公費２, pArr限度金額_公費繰越(1))
				End If
			End If
		End If
	End Sub

	''' <summary>
	''' Recomputes both public-fund burdens with m_Calc公費を適用した利用者負担額. It reads the carry-over slots
	''' and the 負担金額_公費２ that m_Set限度金額_公費繰越_医療 leaves, so that method runs first for its caps to
	''' take effect. A 給付割合 of 10 means the insurer pays everything, so both burdens are zero.
	''' </summary>
	Public Sub m_Fix公費負担金額_医療()
		'[0],[1]が公費の場合にのみ計算の必要がある
		If 給付割合 = 10 Then
			負担金額_公費１ = 0
			負担金額_公費２ = 0
		Else
			負担金額_公費１ = m_Calc公費を適用した利用者負担額(
					請求金額_公費１,
					給付割合,
					支払い額_公費１,
					pArr限度金額_公費繰越(0),
					給付率_公費１,
					Is保険優先_公費１)

			If "" <> 公費負担者番号(1) Then
				'[1]が公費の場合
				Dim w支払い額_公費２ As Integer
				w支払い額_公費２ = 支払い額_公費２
				' Fund 2's cap is lowered to the burden already stored for it when that burden is
				' smaller, so a cap set earlier by a carry-over is kept.
				If 0 < 支払い額_公費２ Then
					If 支払い額_公費２ > 負担金額_公費２ Then
						w支払い額_公費２ = 負担金額_公費２
					Else
					End If
				End If
				Dim w負担額 As Integer = 0
				Dim w請求額 As Integer = 請求金額_公費２
				' When fund 2 covers the overlap and more than fund 1, fund 2 is calculated on the
				' excess with fund 1's burden added and its full cap restored. The exception is a
				' 100% rate with no cap, where the plain values stay.
				If 0 < 請求金額_公費２ AndAlso
						請求金額_重複時期有の公費 > 請求金額_公費１ AndAlso
						請求金額_重複時期有の公費 = 請求金額_公費２ Then
					If 100 = 給付率_公費２ AndAlso 0 >= 支払い額_公費２ Then
					Else
						w負担額 = 負担金額_公費１
						w請求額 = 請求金額_重複時期有の公費 - 請求金額_公費１
						w支払い額_公費２ = 支払い額_公費２
					End If

				End If

				負担金額_公費２ = m_Calc公費を適用した利用者負担額(
					 w請求額,
					 給付割合,
					 w支払い額_公費２,
					 pArr限度金額_公費繰越(1),
					 給付率_公費２,
					 Is保険優先_公費２,
					 w負担額)
			End If
		End If
	End Sub

	''' <summary>
	''' Zero and negative amounts print as 0.
	''' </summary>
	Public ReadOnly Property 様式記載用_負担額 As Integer
		Get
			Return If(一部負担金 > 0, 一部負担金, 0)
		End Get
	End Property

#End Region

	Public ReadOnly Property CanPrint様式四_公費1金額 As Boolean
		Get
			Return get様式四_公費金額表示判定(請求金額_公費１)
		End Get
	End Property
	Public ReadOnly Property CanPrint様式四_公費2金額 As Boolean
		Get
			Return get様式四_公費金額表示判定(請求金額_公費２)

		End Get
	End Property
	''' <summary>
	''' The fund column prints only when the claim is positive and the fund portion differs from it,
	''' so a fund that covers the whole claim is not printed separately.
	''' </summary>
	Private Function get様式四_公費金額表示判定(arg請求金額_公費 As Integer) As Boolean
		Return 0 < 請求金額 And (請求金額 <> arg請求金額_公費)
	End Function

	''' <summary>
	''' Numeric codes for insurance types; the printed codes from 印刷_保険_種類 follow a different
	''' scheme.
	''' </summary>
	Public Enum en請求区分 As Integer
		社保 = 0
		国保 = 1
		後期 = 2
		退職者 = 3
	End Enum

End Class
