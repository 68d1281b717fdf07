' Builds billing rows for one home-nursing schedule entry, either on the care-insurance path (type
' 13, or any other type number through the 63 lookup) or on the medical path. It also supplies the
' shared helpers that expand, check and adjust medical schedules across a month. The constructor
' validates its arguments, resolves the base code and units, and adds the base row's dates. It
' then appends one option row per applicable addition to _オプション行リスト, which Getオプション行リスト exposes.
' When a medical schedule is passed, New医療 does all of this instead. The shared helpers edit lists
' of c医療_月間DB_データ in place so that month-limited additions and the weekly day limit hold.
Option Strict Off
Option Explicit On
Imports FCLib


''' <summary>
''' Extends c請求_基本 with home-nursing fields. An instance is one base billing row plus the option
''' rows it creates, and callers reach those option rows by index through Getオプション行リスト.
''' </summary>
Public Class c月間スケジュール13_訪問看護
	Inherits c請求_基本

#Region "プロパティ変数"

	''' <summary>
	''' Qualification class text. Only its first two characters are validated, and they must be
	''' "00", "01" or "02". An empty value fails that check because Mid of an empty string gives an
	''' empty string.
	''' </summary>
	Public _s資格者区分 As String = ""
	''' <summary>
	''' Yes/no text read by its first character, where "2" means selected. The constructor forces
	''' "1.非該当" when this row's office key is empty or differs from the designated terminal-care
	''' office.
	''' </summary>
	Public _s有無_ターミナルケア As String = ""
	Public _s有無_ターミナルケア加算のみ算定 As String = ""
	''' <summary>
	''' Set to the service end date only when terminal care is selected. Otherwise it stays at the
	''' time-only literal and no death date is written to any remark.
	''' </summary>
	Public _s死亡日 As Date = #12:00:00 AM#
	Public _s有無_緊急時訪問看護 As String = ""
	''' <summary>
	''' Special management class. Values converting to 2 and 3 choose the (Ⅰ) and (Ⅱ) codes, and it
	''' is forced to "1.なし" for an office other than the designated one.
	''' </summary>
	Public _s特別管理加算区分 As String = ""
	Public _s有無_緊急時夜朝加算 As String = ""
	Public _s有無_二人訪問 As String = ""
	Public _s有無_二人訪問_30分未満 As String = ""
	Public _s複数訪問 As String = ""
	Public _s有無_時間延長 As String = ""
	Public _s有無_一日で２回超 As String = "  "
	Public _s有無_強制でリハビリ2超 As String = ""
	Public _s有無_初回加算 As String = "    "
	''' <summary>
	''' Shared codes are read when option rows are built, so they must be assigned before any
	''' instance is constructed. None of them has an initializer here.
	''' </summary>
	Public Shared Code特別地域加算１ As String
	Public Shared Code特別地域加算２ As String
	Public Shared Code中山間地域事業所加算１ As String
	Public Shared Code中山間地域事業所加算２ As String
	Public Shared Code中山間地域利用者加算１ As String
	Public Shared Code中山間地域利用者加算２ As String

	Public Shared Code緊急時訪問看護加算１ As String
	Public Shared Code緊急時訪問看護加算２ As String
	Public Shared Code特別管理加算Ⅰ As String
	Public Shared Code特別管理加算Ⅱ As String
	Public Shared Codeターミナルケア加算 As String
	Public Shared Codeサービス提供体制強化加算１ As String
	Public Shared Codeサービス提供体制強化加算２ As String

	Public Shared Code特別指示減算 As String


	Public Shared Code初回加算 As String

	Public Shared Code退院時共同指導加算 As String
	Public Shared Code介護連携強化加算 As String
	Public _s有無_介護連携強化加算 As String = ""
	Public Shared Code看護体制強化加算 As String
	Public Shared Code看護体制強化加算Ⅰ As String
	Public Shared Code看護体制強化加算Ⅱ As String
	Public _s有無_看護体制強化加算 As String = ""
	Public Shared Code特別地域加算２日割 As String
	Public Shared Code中山間地域事業所加算２日割 As String

	Public Shared Code中山間地域利用者加算２日割 As String
	Public Shared Code同一建物減算１ As String
	Public Shared Code同一建物減算２ As String

	''' <summary>
	''' Designated office keys, one per month-level addition. The constructor compares each with
	''' FK_事業所 so that only the designated office's row carries that addition.
	''' </summary>
	Public _s指定済み_緊急時訪問加算_FK_事業所 As String
	Public _s指定済み_特別管理加算_FK_事業所 As String
	Public _s指定済み_特別管理加算_区分 As String
	''' <summary>
	''' Discharge guidance has two designation slots. A slot counts only when both its service type
	''' and its office match this row.
	''' </summary>
	Public _s指定済み_退院時共同指導加算_FK_事業所_1回目 As String
	Public _s指定済み_退院時共同指導加算_サービス種類_1回目 As Integer
	Public _s指定済み_退院時共同指導加算_FK_事業所_2回目 As String
	Public _s指定済み_退院時共同指導加算_サービス種類_2回目 As Integer
	Public _s指定済み_ターミナルケア加算_FK_事業所 As String
	''' <summary>
	''' Attendance date, written as a day number into the remark of the care-coordination option
	''' row.
	''' </summary>
	Public _s摘要_連携加算_出席日 As Date
	Public _s摘要_指導加算_指導日_1回目 As Date
	Public _s摘要_指導加算_指導日_2回目 As Date

	Public _週間データ用_曜日 As String = ""

	'2012/05/30  Vn=4 対応で追加
	Public _オプション行リスト As New List(Of c請求_基本)

	''' <summary>
	''' Medical codes without initializers. New医療 reads them when it picks option rows, so they need
	''' values before a medical row is built.
	''' </summary>
	Public Shared Code医療_基本療養費Ⅰ正看３ As String
	Public Shared Code医療_基本療養費Ⅰ正看４ As String
	Public Shared Code医療_基本療養費Ⅰ准看３ As String
	Public Shared Code医療_基本療養費Ⅰ准看４ As String
	Public Shared Code医療_基本療養費Ⅱ As String
	Public Shared Code医療_基本療養費ⅠＰＴ等３ As String
	Public Shared Code医療_基本療養費ⅠＰＴ等４ As String
	Public Shared Code医療_基本療養費Ⅱ正看３ As String
	Public Shared Code医療_基本療養費Ⅱ正看４ As String
	Public Shared Code医療_基本療養費ⅡＰＴ等３ As String
	Public Shared Code医療_基本療養費ⅡＰＴ等４ As String
	Public Shared Code医療_基本療養費Ⅱ准看３ As String
	Public Shared Code医療_基本療養費Ⅱ准看４ As String
	Public Shared Code医療_基本療養費Ⅲ正看 As String
	Public Shared Code医療_基本療養費ⅢＰＴ等 As String
	Public Shared Code医療_基本療養費Ⅰがん看 As String
	Public Shared Code医療_基本療養費Ⅰ褥瘡看 As String
	Public Shared Code医療_基本療養費Ⅱがん看 As String
	Public Shared Code医療_基本療養費Ⅱ褥瘡看 As String
	Public Shared Code医療_精神基本療養費Ⅰ正看３_30分未満 As String
	Public Shared Code医療_精神基本療養費Ⅰ正看３_30分以上 As String
	Public Shared Code医療_精神基本療養費Ⅰ正看４_30分未満 As String
	Public Shared Code医療_精神基本療養費Ⅰ正看４_30分以上 As String
	Public Shared Code医療_精神基本療養費ⅠＯＴ３_30分未満 As String
	Public Shared Code医療_精神基本療養費ⅠＯＴ３_30分以上 As String
	Public Shared Code医療_精神基本療養費ⅠＯＴ４_30分未満 As String
	Public Shared Code医療_精神基本療養費ⅠＯＴ４_30分以上 As String
	Public Shared Code医療_精神基本療養費Ⅰ准看３_30分未満 As String
	Public Shared Code医療_精神基本療養費Ⅰ准看３_30分以上 As String
	Public Shared Code医療_精神基本療養費Ⅰ准看４_30分未満 As String
	Public Shared Code医療_精神基本療養費Ⅰ准看４_30分以上 As String
	Public Shared Code医療_精神基本療養費Ⅲ正看３_30分未満 As String
	Public Shared Code医療_精神基本療養費Ⅲ正看３_30分以上 As String
	Public Shared Code医療_精神基本療養費Ⅲ正看４_30分未満 As String
	Public Shared Code医療_精神基本療養費Ⅲ正看４_30分以上 As String
	Public Shared Code医療_精神基本療養費ⅢＯＴ３_30分未満 As String
	Public Shared Code医療_精神基本療養費ⅢＯＴ３_30分以上 As String
	Public Shared Code医療_精神基本療養費ⅢＯＴ４_30分未満 As String
	Public Shared Code医療_精神基本療養費ⅢＯＴ４_30分以上 As String
	Public Shared Code医療_精神基本療養費Ⅲ准看３_30分未満 As String
	Public Shared Code医療_精神基本療養費Ⅲ准看３_30分以上 As String
	Public Shared Code医療_精神基本療養費Ⅲ准看４_30分未満 As String
	Public Shared Code医療_精神基本療養費Ⅲ准看４_30分以上 As String
	Public Shared Code医療_精神基本療養費Ⅳ正看 As String
	Public Shared Code医療_精神基本療養費ⅣＯＴ As String
	Public Shared Code医療_難病複数回訪問加算２ As String
	Public Shared Code医療_難病複数回訪問加算３ As String
	Public Shared Code医療_延長時間加算１ As String
	Public Shared Code医療_延長時間加算２ As String
	Public Shared Code医療_延長時間加算３ As String
	Public Shared Code医療_延長時間加算４ As String
	Public Shared Code医療_延長時間加算５ As String
	Public Shared Code医療_緊急訪問看護加算 As String
	Public Shared Code医療_長時間訪問看護加算 As String
	Public Shared Code医療_乳幼児加算 As String
	Public Shared Code医療_複数名訪問看護加算看 As String
	Public Shared Code医療_複数名訪問看護加算准看 As String
	Public Shared Code医療_特別地域訪問看護加算 As String
	Public Shared Code医療_訪問看護管理療養費１ As String
	Public Shared Code医療_訪問看護管理療養費２ As String
	Public Shared Code医療_２４時間対応体制加算 As String
	Public Shared Code医療_退院時共同指導加算１ As String
	Public Shared Code医療_退院時共同指導加算２ As String
	Public Shared Code医療_退院支援指導加算 As String
	Public Shared Code医療_在宅患者連携指導加算 As String
	Public Shared Code医療_在宅患者緊急時カンファレンス加算 As String
	Public Shared Code医療_訪問看護情報提供療養費 As String
	Public Shared Code医療_訪問看護ターミナルケア療養費 As String
	Public Shared Code医療_複数名訪問看護加算補助者 As String
	Public Shared Code医療_複数名訪問看護加算精神福祉士 As String
	Public Shared Code医療_複数名訪問看護加算ＰＴ等 As String
	Public Shared Code医療_複数名訪問看護加算ＯＴ As String
	Public Shared Code医療_夜間早朝訪問看護加算 As String
	Public Shared Code医療_深夜訪問看護加算 As String
	Public Shared Code医療_特別管理加算 As String
	Public Shared Code医療_特別管理加算高 As String
	Public Shared Code医療_特別管理指導加算１ As String
	Public Shared Code医療_特別管理指導加算２ As String

	''' <summary>
	''' Fixed medical codes. Of these, this class reads the psychiatric multiple-visit pair, the
	''' severe-patient pair and the staff-coordination code directly.
	''' </summary>
	Public Const Code医療_基本療養費Ⅱ正看３_３人以上 As String = "A311"
	Public Const Code医療_基本療養費Ⅱ正看４_３人以上 As String = "A312"
	Public Const Code医療_基本療養費ⅡＰＴ等３_３人以上 As String = "A313"
	Public Const Code医療_基本療養費ⅡＰＴ等４_３人以上 As String = "A314"
	Public Const Code医療_基本療養費Ⅱ准看３_３人以上 As String = "A315"
	Public Const Code医療_基本療養費Ⅱ准看４_３人以上 As String = "A316"
	Public Const Code医療_精神基本療養費Ⅲ正看３_30分未満_３人以上 As String = "A321"
	Public Const Code医療_精神基本療養費Ⅲ正看３_30分以上_３人以上 As String = "A322"
	Public Const Code医療_精神基本療養費Ⅲ正看４_30分未満_３人以上 As String = "A323"
	Public Const Code医療_精神基本療養費Ⅲ正看４_30分以上_３人以上 As String = "A324"
	Public Const Code医療_精神基本療養費ⅢＯＴ３_30分未満_３人以上 As String = "A331"
	Public Const Code医療_精神基本療養費ⅢＯＴ３_30分以上_３人以上 As String = "A332"
	Public Const Code医療_精神基本療養費ⅢＯＴ４_30分未満_３人以上 As String = "A333"
	Public Const Code医療_精神基本療養費ⅢＯＴ４_30分以上_３人以上 As String = "A334"
	Public Const Code医療_精神基本療養費Ⅲ准看３_30分未満_３人以上 As String = "A341"
	Public Const Code医療_精神基本療養費Ⅲ准看３_30分以上_３人以上 As String = "A342"
	Public Const Code医療_精神基本療養費Ⅲ准看４_30分未満_３人以上 As String = "A343"
	Public Const Code医療_精神基本療養費Ⅲ准看４_30分以上_３人以上 As String = "A344"
	Public Const Code機能強化型訪問看護管理療養費1 As String = "B312"
	Public Const Code機能強化型訪問看護管理療養費2 As String = "B313"
	Public Const Code精神科重症患者支援管理連携加算イ As String = "B601"
	Public Const Code精神科複数回訪問加算１日に２回 As String = "A671"
	Public Const Code精神科複数回訪問加算１日に３回以上 As String = "A672"
	Public Const Code医療_複数名訪問看護加算看１日に２回 As String = "A400"
	Public Const Code医療_複数名訪問看護加算看１日に３回以上 As String = "A401"
	Public Const Code医療_複数名訪問看護加算准看１日に２回 As String = "A402"
	Public Const Code医療_複数名訪問看護加算准看１日に３回以上 As String = "A403"
	Public Const Code医療_複数名訪問看護加算補助者１日に１回 As String = "A404"
	Public Const Code医療_複数名訪問看護加算補助者１日に２回 As String = "A405"
	Public Const Code医療_複数名訪問看護加算補助者１日に３回以上 As String = "A406"
	Public Const Code医療_複数名訪問看護加算ＯＴ１日に２回 As String = "A407"
	Public Const Code医療_複数名訪問看護加算ＯＴ１日に３回以上 As String = "A408"
	Public Const Code機能強化型訪問看護管理療養費3 As String = "B315"
	Public Const Code医療_訪問看護情報提供療養費2 As String = "B402"
	Public Const Code医療_訪問看護情報提供療養費3 As String = "B403"
	Public Const Code医療_訪問看護ターミナルケア療養費2 As String = "B502"
	Public Const Code精神科重症患者支援管理連携加算ロ As String = "B602"
	Public Const Code医療_看護介護職員連携強化加算 As String = "B352"
	Public Const Code医療_難病複数回訪問加算１日に２回_１人 As String = "A153"
	Public Const Code医療_難病複数回訪問加算１日に２回_２人 As String = "A154"
	Public Const Code医療_難病複数回訪問加算１日に２回_３人以上 As String = "A155"
	Public Const Code医療_難病複数回訪問加算１日に３回以上_１人 As String = "A156"
	Public Const Code医療_難病複数回訪問加算１日に３回以上_２人 As String = "A157"
	Public Const Code医療_難病複数回訪問加算１日に３回以上_３人以上 As String = "A158"
	Public Const Code医療_複数名訪問看護加算看_１人 As String = "A411"
	Public Const Code医療_複数名訪問看護加算看_２人 As String = "A412"
	Public Const Code医療_複数名訪問看護加算看_３人以上 As String = "A413"
	Public Const Code医療_複数名訪問看護加算看１日に２回_１人 As String = "A414"
	Public Const Code医療_複数名訪問看護加算看１日に２回_２人 As String = "A415"
	Public Const Code医療_複数名訪問看護加算看１日に２回_３人以上 As String = "A416"
	Public Const Code医療_複数名訪問看護加算看１日に３回以上_１人 As String = "A417"
	Public Const Code医療_複数名訪問看護加算看１日に３回以上_２人 As String = "A418"
	Public Const Code医療_複数名訪問看護加算看１日に３回以上_３人以上 As String = "A419"
	Public Const Code医療_複数名訪問看護加算准看_１人 As String = "A421"
	Public Const Code医療_複数名訪問看護加算准看_２人 As String = "A422"
	Public Const Code医療_複数名訪問看護加算准看_３人以上 As String = "A423"
	Public Const Code医療_複数名訪問看護加算准看１日に２回_１人 As String = "A424"
	Public Const Code医療_複数名訪問看護加算准看１日に２回_２人 As String = "A425"
	Public Const Code医療_複数名訪問看護加算准看１日に２回_３人以上 As String = "A426"
	Public Const Code医療_複数名訪問看護加算准看１日に３回以上_１人 As String = "A427"
	Public Const Code医療_複数名訪問看護加算准看１日に３回以上_２人 As String = "A428"
	Public Const Code医療_複数名訪問看護加算准看１日に３回以上_３人以上 As String = "A429"
	Public Const Code医療_複数名訪問看護加算補助者_１人 As String = "A431"
	Public Const Code医療_複数名訪問看護加算補助者_２人 As String = "A432"
	Public Const Code医療_複数名訪問看護加算補助者_３人以上 As String = "A433"
	Public Const Code医療_複数名訪問看護加算補助者１日に１回_１人 As String = "A441"
	Public Const Code医療_複数名訪問看護加算補助者１日に１回_２人 As String = "A442"
	Public Const Code医療_複数名訪問看護加算補助者１日に１回_３人以上 As String = "A443"
	Public Const Code医療_複数名訪問看護加算補助者１日に２回_１人 As String = "A444"
	Public Const Code医療_複数名訪問看護加算補助者１日に２回_２人 As String = "A445"
	Public Const Code医療_複数名訪問看護加算補助者１日に２回_３人以上 As String = "A446"
	Public Const Code医療_複数名訪問看護加算補助者１日に３回以上_１人 As String = "A447"
	Public Const Code医療_複数名訪問看護加算補助者１日に３回以上_２人 As String = "A448"
	Public Const Code医療_複数名訪問看護加算補助者１日に３回以上_３人以上 As String = "A449"
	Public Const Code医療_複数名訪問看護加算精神福祉士_１人 As String = "A451"
	Public Const Code医療_複数名訪問看護加算精神福祉士_２人 As String = "A452"
	Public Const Code医療_複数名訪問看護加算精神福祉士_３人以上 As String = "A453"
	Public Const Code医療_複数名訪問看護加算ＰＴ等_１人 As String = "A454"
	Public Const Code医療_複数名訪問看護加算ＰＴ等_２人 As String = "A455"
	Public Const Code医療_複数名訪問看護加算ＰＴ等_３人以上 As String = "A456"
	Public Const Code医療_複数名訪問看護加算ＯＴ_１人 As String = "A461"
	Public Const Code医療_複数名訪問看護加算ＯＴ_２人 As String = "A462"
	Public Const Code医療_複数名訪問看護加算ＯＴ_３人以上 As String = "A463"
	Public Const Code医療_複数名訪問看護加算ＯＴ１日に２回_１人 As String = "A464"
	Public Const Code医療_複数名訪問看護加算ＯＴ１日に２回_２人 As String = "A465"
	Public Const Code医療_複数名訪問看護加算ＯＴ１日に２回_３人以上 As String = "A466"
	Public Const Code医療_複数名訪問看護加算ＯＴ１日に３回以上_１人 As String = "A467"
	Public Const Code医療_複数名訪問看護加算ＯＴ１日に３回以上_２人 As String = "A468"
	Public Const Code医療_複数名訪問看護加算ＯＴ１日に３回以上_３人以上 As String = "A469"
	Public Const Code精神科複数回訪問加算１日に２回_１人 As String = "A673"
	Public Const Code精神科複数回訪問加算１日に２回_２人 As String = "A674"
	Public Const Code精神科複数回訪問加算１日に２回_３人以上 As String = "A675"
	Public Const Code精神科複数回訪問加算１日に３回以上_１人 As String = "A676"
	Public Const Code精神科複数回訪問加算１日に３回以上_２人 As String = "A677"
	Public Const Code精神科複数回訪問加算１日に３回以上_３人以上 As String = "A678"
	Public Const Code医療_基本療養費Ⅰ人工肛門膀胱看 As String = "A243"
	Public Const Code医療_基本療養費Ⅱ人工肛門膀胱看 As String = "A253"
	Public Const Code医療_精神科緊急訪問看護加算 As String = "A162"

	''' <summary>
	''' When this field is set, the constructor skips the care-insurance path and New医療 builds the
	''' row from this schedule.
	''' </summary>
	Public _医療_訪問看護スケジュール As c医療_月間DB_データ

#End Region


	''' <summary>
	''' Parameterless constructor. It leaves every field at its default and adds no rows.
	''' </summary>
	Public Sub New()

	End Sub

	''' <param name="isErrAssertなし">OPT_Yobo以外は、エラーにしないとあとで修正できないため</param>
	Public Sub New(ByVal iサービス種類_番号 As Integer, _
ByVal isErrAssertなし As Boolean, _
ByVal i更新キー As String, _
ByVal iCash事業所情報 As cCashJigyosyo, _
ByVal i公費リスト As List(Of c請求_公費情報), _
ByVal iサービス開始_日時 As DateTime, _
ByVal iサービス終了_日時 As DateTime, _
ByVal i時間帯 As en.訪問看護_時間帯区分, _
ByVal i資格者区分 As String, _
ByVal i有無_ターミナルケア As String, _
ByVal i有無_ターミナルケア加算のみ算定 As String, _
ByVal iサービス終了日 As DateTime, _
ByVal i有無_二人訪問 As String, _
ByVal i有無_二人訪問_30分未満 As String, _
ByVal i複数訪問 As String, _
ByVal i有無_時間延長 As String, _
ByVal i有無_緊急時加算 As String, _
ByVal i特別管理加算区分 As String, _
ByVal i有無_緊急時夜朝加算 As String, _
ByVal i指定済み_緊急時訪問加算_FK_事業所 As String, _
ByVal i指定済み_特別管理加算_FK_事業所 As String, _
ByVal i指定済み_特別管理加算_区分 As String, _
ByVal i指定済み_退院時共同指導加算_FK_事業所_1回目 As String, _
ByVal i指定済み_退院時共同指導加算_サービス種類_1回目 As Integer, _
ByVal i摘要_指導加算_指導日_1回目 As DateTime, _
ByVal i指定済み_退院時共同指導加算_FK_事業所_2回目 As String, _
ByVal i指定済み_退院時共同指導加算_サービス種類_2回目 As Integer, _
ByVal i摘要_指導加算_指導日_2回目 As DateTime, _
ByVal i指定済み_ターミナルケア加算_FK_事業所 As String, _
ByVal iサービス提供体制強化加算 As String, _
ByVal iIs中山間地域事業所加算 As Boolean, _
ByVal iIs中山間地域利用者加算 As Boolean, _
ByVal i有無_初回加算 As String, _
ByVal i有無_介護連携強化加算 As String, _
ByVal i有無_看護体制強化加算 As String, _
ByVal i有無_一日で２回超 As String, _
ByVal i有無_強制でリハビリ2超 As String, _
ByVal i同一建物居住減算 As String, _
ByVal i摘要_連携加算_出席日 As DateTime, _
    ByVal iFK_サテライト As Integer,
    Optional ByVal i医療_訪問看護スケジュール As c医療_月間DB_データ = Nothing)

		' The base class receives the cached office record's key, number, area, names and address,
		' along with the service type number as text.
		MyBase.New(i更新キー, iCash事業所情報.PK_サービス事業者, iCash事業所情報.事業所番号, iCash事業所情報.地域区分, iCash事業所情報.事業区分, _
				   iCash事業所情報.GetMeisyoByService, iCash事業所情報.GetKobetuMeisyo(iサービス種類_番号), iCash事業所情報.名称, iCash事業所情報.住所_郵便番号, _
				   iCash事業所情報.住所_都道府県 & iCash事業所情報.住所_市区町村 & iCash事業所情報.住所_その他 & _
				   iCash事業所情報.住所_その他2, iCash事業所情報.TEL, iCash事業所情報.FAX, _
				   iCash事業所情報.GetKobetuWaribiki(iサービス種類_番号), "", _
				   iCash事業所情報.GetKobetuTokutiKasan(iサービス種類_番号), iIs中山間地域事業所加算, iIs中山間地域利用者加算, _
				   iサービス提供体制強化加算, False, "", i同一建物居住減算, en.送迎減算.不明, "", _
				   CStr(iサービス種類_番号), "", #12:00:00 AM#, _
				   "", #12:00:00 AM#, Nothing, iFK_サテライト)

		Dim b_is介護予防 As Boolean '新予防訪問看護（１３）対応
		Dim s_is介護予防訪問名 As String = c請求_基本.Getサービス種類名称(iサービス種類_番号, en.Getサービス種類名称_オプション.番号つき, False)

		' Any type number other than 13 takes the other branches below: the 63 code lookup, the
		' other facility class, and the smaller option set without terminal care or care
		' coordination.
		b_is介護予防 = Not (13 = iサービス種類_番号)

		' Start and end are stored before the medical branch because New医療 validates these
		' properties and builds its keys from them.
		Me._医療_訪問看護スケジュール = i医療_訪問看護スケジュール
		Me.サービス開始_日時 = iサービス開始_日時
		Me.サービス終了_日時 = iサービス終了_日時

		' A medical schedule takes over entirely. New医療 validates, looks up the code and adds
		' option rows, and none of the care-insurance steps below run.
		If Me._医療_訪問看護スケジュール IsNot Nothing Then
			New医療(isErrAssertなし, iCash事業所情報)
			Return
		End If

		Dim sTanniSu_今回の単位数 As Integer = 0

		Me._s資格者区分 = i資格者区分
		Me._s有無_ターミナルケア = i有無_ターミナルケア
		Me._s有無_ターミナルケア加算のみ算定 = i有無_ターミナルケア加算のみ算定
		' An empty office key, or a mismatch with the designated terminal-care office, turns off
		' both terminal flags. This way only the designated office's row can carry terminal care.
		If "" = MyBase.FK_事業所 OrElse (MyBase.FK_事業所 <> i指定済み_ターミナルケア加算_FK_事業所) Then
			Me._s有無_ターミナルケア = "1.非該当"
			Me._s有無_ターミナルケア加算のみ算定 = "1.非該当"
		End If

		Me._s死亡日 = #12:00:00 AM#
		' The service end date becomes the death date only when terminal care survives the office
		' check above.
		If Mid(Me._s有無_ターミナルケア, 1, 1) = "2" Then
			Me._s死亡日 = iサービス終了日
		End If
		Me._s有無_緊急時訪問看護 = i有無_緊急時加算

		' The emergency-visit flag follows the same rule: it is off unless this office is the
		' designated one.
		If "" = MyBase.FK_事業所 OrElse (MyBase.FK_事業所 <> i指定済み_緊急時訪問加算_FK_事業所) Then
			Me._s有無_緊急時訪問看護 = "1.非該当"
		End If

		' The stored class comes from the designated-class argument, not from i特別管理加算区分. The
		' latter is used only in the validation below.
		Me._s特別管理加算区分 = i指定済み_特別管理加算_区分
		If "" = MyBase.FK_事業所 OrElse (MyBase.FK_事業所 <> i指定済み_特別管理加算_FK_事業所) Then
			Me._s特別管理加算区分 = "1.なし"
		End If
		Me._s指定済み_特別管理加算_区分 = i指定済み_特別管理加算_区分
		Me._s有無_緊急時夜朝加算 = i有無_緊急時夜朝加算

		Me._s有無_二人訪問 = i有無_二人訪問
		'2013/04/17追加
		Me._s有無_二人訪問_30分未満 = i有無_二人訪問_30分未満
		Me._s複数訪問 = i複数訪問

		Me._s有無_時間延長 = i有無_時間延長

		Me._s有無_一日で２回超 = i有無_一日で２回超
		Me._s有無_初回加算 = i有無_初回加算

		'2012/06/20  文書負担軽減対応 追加
		Me._s有無_介護連携強化加算 = i有無_介護連携強化加算

		'2012/07/24  文書負担軽減対応 追加
		Me._s有無_看護体制強化加算 = i有無_看護体制強化加算

		Me._s有無_強制でリハビリ2超 = i有無_強制でリハビリ2超
		' isErr緊急 is true when this office is the designated emergency office and the
		' night/morning flag is not "2". It is passed to the code lookup, and it lifts the
		' time-band checks below.
		Dim iErr緊急 As Boolean = (Mid(Me._s有無_緊急時夜朝加算, 1, 1) <> "2")
		Dim isErr緊急 As Boolean = (Me.FK_事業所 = i指定済み_緊急時訪問加算_FK_事業所 AndAlso iErr緊急)


		Me._s指定済み_緊急時訪問加算_FK_事業所 = i指定済み_緊急時訪問加算_FK_事業所
		Me._s指定済み_特別管理加算_FK_事業所 = i指定済み_特別管理加算_FK_事業所
		Me._s指定済み_退院時共同指導加算_FK_事業所_1回目 = i指定済み_退院時共同指導加算_FK_事業所_1回目
		Me._s指定済み_退院時共同指導加算_サービス種類_1回目 = i指定済み_退院時共同指導加算_サービス種類_1回目
		Me._s摘要_指導加算_指導日_1回目 = i摘要_指導加算_指導日_1回目

		Me._s指定済み_退院時共同指導加算_FK_事業所_2回目 = i指定済み_退院時共同指導加算_FK_事業所_2回目
		Me._s指定済み_退院時共同指導加算_サービス種類_2回目 = i指定済み_退院時共同指導加算_サービス種類_2回目
		Me._s摘要_指導加算_指導日_2回目 = i摘要_指導加算_指導日_2回目

		Me._s指定済み_ターミナルケア加算_FK_事業所 = i指定済み_ターミナルケア加算_FK_事業所

		Me._s摘要_連携加算_出席日 = i摘要_連携加算_出席日

		Me.ErrMsg = ""
		Dim b_事業所未指定 As Boolean = ("" = iCash事業所情報.PK_サービス事業者)
		Dim is資格者区分未指定 As Boolean
		' Only the first two characters of the qualification are tested.
		Dim s資格者区分 As String = Mid(i資格者区分, 1, 2)
		is資格者区分未指定 = (s資格者区分 = "" Or (s資格者区分 <> "00" And s資格者区分 <> "01" And s資格者区分 <> "02"))

		Dim isサービス開始_日時未指定 As Boolean = mAdo.isNullDate(iサービス開始_日時)
		' The end time counts as missing when it is not after the start, unless the terminal-care
		' value converts to 2.
		Dim is終了時刻未指定 As Boolean = Not (iサービス開始_日時 < iサービス終了_日時 OrElse 2 = fc.ToInt(_s有無_ターミナルケア))

		' Flags the case where this office is the designated special-management office but the
		' chosen class converts to 1 or less.
		Dim is特別管理加算区分未指定 As Boolean = CBool("" <> _s指定済み_特別管理加算_FK_事業所 AndAlso
													 FK_事業所 = _s指定済み_特別管理加算_FK_事業所 AndAlso
													 1 >= fc.ToInt(i特別管理加算区分))

		' With isErrAssertなし, the first failing check writes a user message and stops
		' construction, leaving no rows. Otherwise each failure only records an error code and
		' construction continues to the code lookup.
		If isErrAssertなし Then
			If b_事業所未指定 Then
				ErrMsg = "事業所を指定してください"
				Exit Sub
			End If

			If isサービス開始_日時未指定 Then
				ErrMsg = "開始時間を指定してください"
				Exit Sub
			End If

			If is終了時刻未指定 Then
				ErrMsg = "終了時間を指定してください"
				Exit Sub
			End If

			If is資格者区分未指定 Then
				ErrMsg = "資格者区分を指定してください"
				Exit Sub
			End If

			' Unlike the checks above, this one does not stop construction, and a time-band
			' message set just below replaces it.
			If is特別管理加算区分未指定 Then
				ErrMsg = "特別管理加算のⅠかⅡを選択してください"
			End If
			' Derives the time band from the start time and rejects a requested band the start
			' cannot support. When the start falls in no band, any requested band is rejected;
			' when it falls in night/early morning, only late-night is rejected.
			Dim s時間帯 As en.訪問看護_時間帯区分 = Ver4対応_サービスコード.get訪問看護時間帯区分(fc.d日付関係.時間HM(iサービス開始_日時))
			If s時間帯 = en.訪問看護_時間帯区分.なし AndAlso Not isErr緊急 Then
				If i時間帯 <> en.訪問看護_時間帯区分.なし Then
					ErrMsg = "深夜または夜間・早朝加算の可能な提供時間ではありません"
				End If
			ElseIf s時間帯 = en.訪問看護_時間帯区分.夜間早朝 AndAlso Not isErr緊急 Then
				If i時間帯 = en.訪問看護_時間帯区分.深夜 Then
					ErrMsg = "深夜加算の可能な提供時間ではありません"
				End If
			End If
		Else
			' Without isErrAssertなし, all four checks may record codes on the same row, because
			' none of them exits.
			If b_事業所未指定 Then
				Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_事業所未指定)
			End If
			If is資格者区分未指定 Then
				Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_訪問看護_資格者区分)
			End If
			If isサービス開始_日時未指定 Then
				Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス開始_日時)
			End If

			If is終了時刻未指定 Then
				Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス終了_日時)
			End If
		End If

		' When either the forced-rehab flag or the more-than-twice-a-day flag converts to 2, the
		' lookup is asked for the over-two-visits variant.
		Dim is強制でリハビリ2超 As Boolean = False
		If (2 = fc.ToInt(Me._s有無_強制でリハビリ2超) OrElse
		   (2 = fc.ToInt(Me._s有無_一日で２回超))) Then
			is強制でリハビリ2超 = True
		End If

		' The facility class passed to the code lookup is read from the cached office record,
		' fetched again by key.
		Dim cc事業所情報 As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(iCash事業所情報.PK_サービス事業者)

		Dim sサービス名 As String = ""
		Dim sServiceCodeKey As String = ""
		Dim sComFlg As String = ""

		' Both lookups take the same inputs and return the name, code and a message through ByRef
		' arguments. They differ in facility class and code table.
		If Not b_is介護予防 Then
			Call Ver4対応_サービスコード.Get_13_ServiceCode(_s資格者区分, サービス開始_日時, サービス終了_日時, isErr緊急, i時間帯, _
									Mid(_s有無_二人訪問, 1, 1) = "2", _
									Mid(_s有無_二人訪問_30分未満, 1, 1) = "2", _
									Me._s複数訪問, _
									Mid(Me._s有無_時間延長, 1, 1) = "2", is強制でリハビリ2超, sサービス名, sServiceCodeKey, sComFlg, cc事業所情報.詳細_訪問看護_施設区分)
		Else
			Call Ver4対応_サービスコード.Get_63_ServiceCode(_s資格者区分, サービス開始_日時, サービス終了_日時, isErr緊急, i時間帯, _
									Mid(_s有無_二人訪問, 1, 1) = "2", _
									Mid(_s有無_二人訪問_30分未満, 1, 1) = "2", _
									Me._s複数訪問, _
									Mid(Me._s有無_時間延長, 1, 1) = "2", is強制でリハビリ2超, sサービス名, sServiceCodeKey, sComFlg, cc事業所情報.詳細_介護予防訪問看護_施設区分)
		End If

		' A lookup message stops construction only with isErrAssertなし. In every other case, an
		' empty code records an error code and construction goes on.
		If isErrAssertなし And sComFlg <> "" Then
			ErrMsg = sComFlg
			Exit Sub
		Else
			If "" = sServiceCodeKey Then
				Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービスコード)
			End If
		End If

		Me.サービス名称 = sサービス名
		Me.サービスコード = sServiceCodeKey

		' The master lookup by type-plus-code at the start date refreshes sサービス名 and the unit
		' count. The name from the code lookup stays in サービス名称; the master name is used only to
		' detect a missing entry.
		Call Ver4対応_サービスコード.GetKaigoMasterNameAndTanniSu(Me.サービス開始_日時, Me.サービス種類 & Me.サービスコード, sサービス名, sTanniSu_今回の単位数, #12:00:00 AM#, "")

		If "" = sサービス名 Then
			Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス名称取得不可)
		End If
		If 0 = sTanniSu_今回の単位数 Then
			Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス単位数取得不可)
		End If

		' A zero unit count is still stored after its error code is recorded.
		Me.サービス単位数 = sTanniSu_今回の単位数

		' Terminal-only billing is read from the first character of the terminal-only flag, which
		' the office check above may have reset.
		Me.Isターミナルケア加算のみ算定 = CBool("2" = Mid(_s有無_ターミナルケア加算のみ算定, 1, 1))

		'Vn=3までの公費処理
		Dim iサービス種類のみの公費リスト As List(Of c請求_公費情報) = Adj公費リスト(iサービス種類_番号, i公費リスト)


		'オリジナル行
		Call c請求_基本.Add明細行_日付リスト(Me, サービス開始_日時, サービス終了_日時, Int32.MinValue, iサービス種類のみの公費リスト, True, 1, False, Nothing, "", "")

		' Terminal-only billing swaps this row's code, name and units for the terminal-care entry
		' after the base row's dates were added. The lookup always uses the "13" prefix, and the
		' remark carries the death date.
		If Me.Isターミナルケア加算のみ算定 Then
			Me.サービスコード = Codeターミナルケア加算

			Call Ver4対応_サービスコード.GetKaigoMasterNameAndTanniSu(サービス開始_日時, "13" & Codeターミナルケア加算, sサービス名, sTanniSu_今回の単位数, #12:00:00 AM#, "")
			Me.サービス名称 = sサービス名
			Me.サービス単位数 = sTanniSu_今回の単位数
			Me.摘要 = fc.d日付関係.__西暦YYYYMMDD_内部用(Me._s死亡日)
		End If



		' The key is <office>.1.1.<type>.<code>.<start HM>.<end HM>. Option rows use ".1.2." in
		' the same position, so base keys and option keys for one office differ in that segment.
		Me.利用提供票用集計キー = Me.事業所番号 & ".1.1." & Me.サービス種類 & "." & Me.サービスコード & "." & fc.d日付関係.時間HM(サービス開始_日時) & "." & fc.d日付関係.時間HM(サービス終了_日時)
		' The sort key starts with "1." and orders by start and end time before type, office and
		' code.
		Me.画面表示用ソートキー = "1." & fc.d日付関係.時間HM(サービス開始_日時) & "." & fc.d日付関係.時間HM(サービス終了_日時) & "." & iサービス種類_番号 & "." & Me.FK_事業所 & "." & Me.サービスコード

		Dim s施設区分 As String = ""

		' Each path reads its own facility class from the office record, and the emergency choice
		' below depends on it.
		If Not b_is介護予防 Then
			s施設区分 = iCash事業所情報.詳細_訪問看護_施設区分
		Else
			s施設区分 = iCash事業所情報.詳細_介護予防訪問看護_施設区分
		End If

		Dim sKeyPhase1 As String
		Dim sOptionService As String

		' Every care option row's key is <office>.1.2.<type>.<code>, with no times. Repeats of the
		' same addition in a month therefore share one key.
		sKeyPhase1 = ".1.2."
		sOptionService = ""

		'Vn=4
		If Mid(s施設区分, 1, 1) = "1" Then
			'１．緊急時訪問看護加算(Ⅰ)
			If Mid(Me._s有無_緊急時訪問看護, 1, 1) = "2" Then
				' A facility class starting with "1" picks emergency (Ⅰ), and "2" picks (Ⅱ). Any
				' other class adds no emergency row, even when emergency is selected.
				sOptionService = Me.Code緊急時訪問看護加算１
				' Each option row is created from this row and then given the same start, end and
				' public list. The count is always one, except for discharge guidance.
				Me._オプション行リスト.Add(New c請求_基本(Me, sOptionService, Me.事業所番号 & sKeyPhase1 & Me.サービス種類 & "." & sOptionService, en.スケジュール_算定単位.一月につき, Nothing, #12:00:00 AM#, True))
				c請求_基本.Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Int32.MinValue, iサービス種類のみの公費リスト, True, 1, False, Nothing, "", "")

			End If
		End If

		If Mid(s施設区分, 1, 1) = "2" Then
			'２．緊急時訪問看護加算(Ⅱ)
			If Mid(Me._s有無_緊急時訪問看護, 1, 1) = "2" Then
				sOptionService = Me.Code緊急時訪問看護加算２
				Me._オプション行リスト.Add(New c請求_基本(Me, sOptionService, Me.事業所番号 & sKeyPhase1 & Me.サービス種類 & "." & sOptionService, en.スケジュール_算定単位.一月につき, Nothing, #12:00:00 AM#, True))
				c請求_基本.Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Int32.MinValue, iサービス種類のみの公費リスト, True, 1, False, Nothing, "", "")
			End If
		End If

		'3.特別管理加算(Ⅰ)、(Ⅱ)
		'[Ⅰ] 1 2000 加算対象利用者が特別管理加算対象者(Ⅰ)で
		'   あって、訪問看護に従事する看護師等1人が訪問した場合
		'[Ⅱ] 2 1000 加算対象利用者が特別管理加算対象者(Ⅱ)で
		'   あって、訪問看護に従事する看護師等1人が訪問した場合

		If 2 <= fc.ToInt(Me._s特別管理加算区分) Then
			' A class converting to 2 gives (Ⅰ) and 3 gives (Ⅱ). Values above 3 also fall back to
			' (Ⅰ).
			sOptionService = Me.Code特別管理加算Ⅰ
			If 3 = fc.ToInt(Me._s特別管理加算区分) Then
				sOptionService = Me.Code特別管理加算Ⅱ
			End If
			Me._オプション行リスト.Add(New c請求_基本(Me, sOptionService, Me.事業所番号 & sKeyPhase1 & Me.サービス種類 & "." & sOptionService, en.スケジュール_算定単位.一月につき, Nothing, #12:00:00 AM#, True))
			c請求_基本.Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Int32.MinValue, iサービス種類のみの公費リスト, True, 1, False, Nothing, "", "")

		End If

		' Terminal care as an option row exists only on the type-13 path, and only when this row
		' is not itself the terminal-only row. One schedule therefore never bills terminal care
		' twice.
		If Not b_is介護予防 Then

			'4
			If Not Me.Isターミナルケア加算のみ算定 Then
				If Mid(Me._s有無_ターミナルケア, 1, 1) = "2" Then
					sOptionService = Me.Codeターミナルケア加算
					Me._オプション行リスト.Add(New c請求_基本(Me, sOptionService, Me.事業所番号 & sKeyPhase1 & Me.サービス種類 & "." & sOptionService, en.スケジュール_算定単位.一月につき, Nothing, #12:00:00 AM#, True))
					c請求_基本.Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Int32.MinValue, iサービス種類のみの公費リスト, True, 1, False, Nothing, "", "")
				End If
			End If

			' The death date goes to the terminal-care row, which is the option row added
			' just above when terminal care is not billed alone.
			If Not mAdo.isNullDate(Me._s死亡日) AndAlso Not Me.Isターミナルケア加算のみ算定 Then
				'ターミナルケア加算の処理にサービス名称を作っているため
				If Me._オプション行リスト.Count > 0 Then
					Me._オプション行リスト(Me._オプション行リスト.Count - 1).摘要 = fc.d日付関係.__西暦YYYYMMDD_内部用(Me._s死亡日)
				End If

			End If
		End If '4-3

		'5．サービス提供体制強化加算(Ⅰ)(Ⅱ)
		If Mid(Me.対象_XX_サービス提供体制強化, 1, 1) = "2" Then
			' Only the (Ⅰ) code is ever chosen here, and it is billed per visit rather than per
			' month.
			sOptionService = Me.Codeサービス提供体制強化加算１
			Me._オプション行リスト.Add(New c請求_基本(Me, sOptionService, Me.事業所番号 & sKeyPhase1 & Me.サービス種類 & "." & sOptionService, en.スケジュール_算定単位.一回につき, Nothing, #12:00:00 AM#, True))
			c請求_基本.Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Int32.MinValue, iサービス種類のみの公費リスト, True, 1, False, Nothing, "", "")
		End If

		'初回加算
		If Mid(i有無_初回加算, 1, 1) = "2" Then
			' Reads the constructor argument directly rather than the stored field, and the row is
			' limited to once a month.
			sOptionService = Me.Code初回加算
			Me._オプション行リスト.Add(New c請求_基本(Me, sOptionService, Me.事業所番号 & sKeyPhase1 & Me.サービス種類 & "." & sOptionService, en.スケジュール_算定単位.月1回限度, Nothing, #12:00:00 AM#, True))
			c請求_基本.Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Int32.MinValue, iサービス種類のみの公費リスト, True, 1, False, Nothing, "", "")
		End If

		'7.退院時共同指導加算
		'        ●加算対象とならない訪問看護ステーション。
		'        ●サービス種類の、同時併用不可は不要か。
		'        ●退院時共同指導加算と退院時訪問指導加算の同時併用不可。
		Dim iプラン上ランク As Integer = 0
		' iプラン上ランク works as two bits: 1 when slot one matches this type and office, 2 when slot
		' two does, and 3 when both do. For example, only slot two matching gives 2 and one
		' instance dated from slot two; both matching give 3 and two instances.
		If _s指定済み_退院時共同指導加算_サービス種類_1回目 = intサービス種類 AndAlso
			FK_事業所 = _s指定済み_退院時共同指導加算_FK_事業所_1回目 Then
			iプラン上ランク = 1
		End If
		If _s指定済み_退院時共同指導加算_サービス種類_2回目 = intサービス種類 AndAlso
			FK_事業所 = _s指定済み_退院時共同指導加算_FK_事業所_2回目 Then
			iプラン上ランク = iプラン上ランク + 2
		End If

		If 1 <= iプラン上ランク Then

			Dim b回数_ As en.スケジュール_算定単位 = en.スケジュール_算定単位.一月につき
			sOptionService = Me.Code退院時共同指導加算
			Me._オプション行リスト.Add(New c請求_基本(Me, sOptionService, Me.事業所番号 & sKeyPhase1 & Me.サービス種類 & "." & sOptionService, b回数_, Nothing, #12:00:00 AM#, True))
			Dim iLoopCnt As Integer = 1


			Dim dt指導日1 As Date = Nothing
			Dim dt指導日2 As Date = Nothing

			' With a single match, the remark date comes from the slot that matched. Rank 3
			' overrides this with both dates and a count of two.
			If _s指定済み_退院時共同指導加算_サービス種類_1回目 = intサービス種類 AndAlso
				FK_事業所 = _s指定済み_退院時共同指導加算_FK_事業所_1回目 Then
				dt指導日1 = _s摘要_指導加算_指導日_1回目
			ElseIf _s指定済み_退院時共同指導加算_サービス種類_2回目 = intサービス種類 AndAlso
				FK_事業所 = _s指定済み_退院時共同指導加算_FK_事業所_2回目 Then
				dt指導日1 = _s摘要_指導加算_指導日_2回目
			End If

			If 3 = iプラン上ランク Then
				dt指導日1 = _s摘要_指導加算_指導日_1回目
				dt指導日2 = _s摘要_指導加算_指導日_2回目
				iLoopCnt = 2
			End If

			' The count is stored on the option row and passed to the date-list call, so both
			' instances are billed.
			Me._オプション行リスト(Me._オプション行リスト.Count - 1).月単位の算定時の回数 = iLoopCnt
			c請求_基本.Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Int32.MinValue, iサービス種類のみの公費リスト, True, iLoopCnt, False, Nothing, "", "")

			' The remark is the first guidance date as MMDD, followed by a comma and the second
			' date when that one is set.
			Dim sAdWork As String = fc.d日付関係.__西暦MMDD_内部用(dt指導日1)
			If Not mAdo.isNullDate(dt指導日2) Then

				sAdWork &= ("," & fc.d日付関係.__西暦MMDD_内部用(dt指導日2))

			End If

			Me._オプション行リスト(Me._オプション行リスト.Count - 1).摘要 = sAdWork
		End If '7-1(1)

		'9.介護連携強化加算 --> B352
		If Not b_is介護予防 Then

			' Care coordination applies on the type-13 path only, and its remark is the attendance
			' day number.
			If Mid(i有無_介護連携強化加算, 1, 1) = "2" Then
				sOptionService = Me.Code介護連携強化加算
				Me._オプション行リスト.Add(New c請求_基本(Me, sOptionService, Me.事業所番号 & sKeyPhase1 & Me.サービス種類 & "." & sOptionService, en.スケジュール_算定単位.一月につき, Nothing, #12:00:00 AM#, True))
				c請求_基本.Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Int32.MinValue, iサービス種類のみの公費リスト, True, 1, False, Nothing, "", "")
				Me._オプション行リスト(Me._オプション行リスト.Count - 1).摘要 = fc.d日付関係.日付D(_s摘要_連携加算_出席日)
			End If

			'10.看護体制強化加算
			'①看護体制強化加算（Ⅰ）
			'②看護体制強化加算（Ⅱ）
			If Mid(i有無_看護体制強化加算, 1, 1) = "2" Then
				' On the type-13 path, a first character of "2" maps to the (Ⅱ) code and "3" maps
				' to (Ⅰ). The other path has a single code for "2" and ignores "3".
				sOptionService = Me.Code看護体制強化加算Ⅱ
				Me._オプション行リスト.Add(New c請求_基本(Me, sOptionService, Me.事業所番号 & sKeyPhase1 & Me.サービス種類 & "." & sOptionService, en.スケジュール_算定単位.一月につき, Nothing, #12:00:00 AM#, True))
				c請求_基本.Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Int32.MinValue, iサービス種類のみの公費リスト, True, 1, False, Nothing, "", "")
			End If
			If Mid(i有無_看護体制強化加算, 1, 1) = "3" Then
				sOptionService = Me.Code看護体制強化加算Ⅰ
				Me._オプション行リスト.Add(New c請求_基本(Me, sOptionService, Me.事業所番号 & sKeyPhase1 & Me.サービス種類 & "." & sOptionService, en.スケジュール_算定単位.一月につき, Nothing, #12:00:00 AM#, True))
				c請求_基本.Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Int32.MinValue, iサービス種類のみの公費リスト, True, 1, False, Nothing, "", "")
			End If
		Else
			If Mid(i有無_看護体制強化加算, 1, 1) = "2" Then
				sOptionService = Me.Code看護体制強化加算
				Me._オプション行リスト.Add(New c請求_基本(Me, sOptionService, Me.事業所番号 & sKeyPhase1 & Me.サービス種類 & "." & sOptionService, en.スケジュール_算定単位.一月につき, Nothing, #12:00:00 AM#, True))
				c請求_基本.Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Int32.MinValue, iサービス種類のみの公費リスト, True, 1, False, Nothing, "", "")
			End If
		End If
	End Sub

	''' <summary>
	''' The index is into the option list, from 0 to Count-1. Any other value gives Nothing instead
	''' of throwing.
	''' </summary>
	Public Overrides Function Getオプション行リスト(ByVal i行番号 As Integer) As c請求_基本
		'C月間行の番号ではなく、オプション行リスト(0～要素数-1)の番号
		If (0 <= i行番号) AndAlso (i行番号 < _オプション行リスト.Count) Then
			Return _オプション行リスト(i行番号)
		Else
			Return Nothing
		End If
	End Function

	''' <summary>
	''' Copies the flags a weekly template needs. Emergency and special-management values go to the
	''' 13 fields only when the type converts to 13, and to the 63 fields otherwise. Terminal care
	''' and the death date are not carried.
	''' </summary>
	Public Overrides Function スケジュールから週間DBデータ設定() As c週間DB_データ
		Dim c週間 As New c週間DB_データ

		c週間.対象_サービス種類 = Me.サービス種類 '2012/05/24 Vn=4

		With c週間

			.対象_13_資格者区分 = Me._s資格者区分
			.対象_13_夜朝_深夜加算 = Me._s有無_緊急時夜朝加算

			If 13 = fc.ToInt(Me.サービス種類) Then
				.対象_13_月１回_緊急時訪問 = Me._s有無_緊急時訪問看護
				' The month-once special-management field receives the designated office key, not
				' a yes/no value.
				.対象_13_月１回_特別管理 = Me._s指定済み_特別管理加算_FK_事業所
				.対象_13_区分_特別管理 = Me._s特別管理加算区分
			Else
				.対象_63_月１回_緊急時訪問 = Me._s有無_緊急時訪問看護
				.対象_63_月１回_特別管理 = Me._s指定済み_特別管理加算_FK_事業所
				.対象_63_区分_特別管理 = Me._s特別管理加算区分
			End If
			.対象_13_強制でリハビリ2超 = Me._s有無_強制でリハビリ2超
			.対象_XX_サービス提供体制強化加算 = 対象_XX_サービス提供体制強化
			.対象_XX_中山間地域事業所加算 = 対象_XX_中山間地域事業所
			.対象_XX_中山間地域利用者加算 = 対象_XX_中山間地域利用者
			.対象_XX_同一建物居住減算_20人以上or50人以上 = 対象_XX_同一建物居住減算_20人以上or50人以上
			.対象_13_初回加算 = Me._s有無_初回加算
			' Care coordination is copied only for type 13, while its attendance date is copied
			' for every type.
			If 13 = Me.intサービス種類 Then .対象_13_介護連携強化加算 = Me._s有無_介護連携強化加算
			.対象_13_介護連携強化加算_出席日 = Me._s摘要_連携加算_出席日

			.対象_13_看護体制強化加算 = Me._s有無_看護体制強化加算
		End With

		Return c週間
	End Function

	''' <summary>
	''' Builds the month record for one day. The year and month come from this row's start and the
	''' day from i日付, so start and end both fall on that date with their own times. DateSerial moves
	''' a day past month end into the next month.
	''' </summary>
	Public Overrides Function スケジュールから月間DBデータ設定(ByVal i日付 As Integer) As c月間DB_データ

		Dim c月間 As New c月間DB_データ
		c月間.対象_サービス種類 = Me.サービス種類 '2012/05/24 Vn=4
		With c月間

			Dim i年 As Integer
			Dim i月 As Integer
			Dim i時分 As String


			i年 = fc.d日付関係.西暦Y_Int(Me.サービス開始_日時)
			i月 = fc.d日付関係.西暦M_Int(Me.サービス開始_日時)
			i時分 = ""


			i時分 = fc.d日付関係.時間HM(Me.サービス開始_日時)
			.サービス開始日時 = DateJp.[CDate](DateSerial(i年, i月, i日付) & " " & i時分)

			i時分 = fc.d日付関係.時間HM(Me.サービス終了_日時)
			.サービス終了日時 = DateJp.[CDate](DateSerial(i年, i月, i日付) & " " & i時分)

			.対象_13_資格者区分 = Me._s資格者区分
			.対象_13_夜朝_深夜加算 = Me._s有無_緊急時夜朝加算


			' Only the type-13 branch carries terminal care and the death date into the month
			' record.
			If 13 = fc.ToInt(Me.サービス種類) Then
				.対象_13_月１回_緊急時訪問 = Me._s有無_緊急時訪問看護
				.対象_13_月１回_特別管理 = Me._s指定済み_特別管理加算_FK_事業所
				.対象_13_区分_特別管理 = Me._s特別管理加算区分
				.対象_13_ターミナルケア = Me._s有無_ターミナルケア
				.対象_13_死亡日 = Me._s死亡日
			Else
				.対象_63_月１回_緊急時訪問 = Me._s有無_緊急時訪問看護
				.対象_63_月１回_特別管理 = Me._s指定済み_特別管理加算_FK_事業所
				.対象_63_区分_特別管理 = Me._s特別管理加算区分

			End If
			.対象_13_強制でリハビリ2超 = Me._s有無_強制でリハビリ2超
			.対象_XX_サービス提供体制強化加算 = 対象_XX_サービス提供体制強化
			.対象_XX_中山間地域事業所加算 = 対象_XX_中山間地域事業所
			.対象_XX_中山間地域利用者加算 = 対象_XX_中山間地域利用者
			.対象_XX_同一建物居住減算_20人以上or50人以上 = 対象_XX_同一建物居住減算_20人以上or50人以上
			.対象_13_初回加算 = Me._s有無_初回加算
			If 13 = Me.intサービス種類 Then .対象_13_看護介護連携強化加算 = Me._s有無_介護連携強化加算
			.対象_13_介護連携強化加算_出席日 = Me._s摘要_連携加算_出席日

			.対象_13_看護体制強化加算 = Me._s有無_看護体制強化加算

			' The satellite key set in the base constructor is carried so the monthly record stays
			' tied to it.
			.FK_サテライト = Me.FK_サテライト '2013/12/28

		End With

		Return c月間
	End Function


#Region "医療"

	''' <summary>
	''' Shared and initialized, unlike most medical codes, so this special-case option needs no
	''' outside setup.
	''' </summary>
	Public Shared Code医療_特別管理加算特例 As String = "B335"

	''' <summary>
	''' Builds the medical row from _医療_訪問看護スケジュール, using the start and end the constructor stored.
	''' It either exits at the first blocking error or ends with the base row and its option rows
	''' added.
	''' </summary>
	Private Sub New医療(ByVal isErrAssertなし As Boolean, ByVal iCash事業所情報 As cCashJigyosyo)
		' An empty office key is replaced by the own office for medical home nursing taken from
		' the cache, so the checks below use that office.
		If "" = iCash事業所情報.PK_サービス事業者 Then
			'無いときに呼ばれることはないが、WS複数着手時
			iCash事業所情報 = mCashManager.Get_サービス事業所情報_PK_Key(mCashManager.認証適用後のサービス種類別自社FK_事業所List(en.w3Service.医療_訪問看護))
		End If
		Me.ErrMsg = ""
		Dim b_事業所未指定 As Boolean = ("" = iCash事業所情報.PK_サービス事業者)
		Dim is療養費区分_未指定 As Boolean = Me._医療_訪問看護スケジュール._療養費区分 = c医療_月間DB_データ.en療養費区分.未指定
		Dim isサービス開始_日時未指定 As Boolean = mAdo.isNullDate(Me.サービス開始_日時)
		' The end counts as missing when it is not after the start, which includes the case where
		' neither is set.
		Dim isサービス終了_日時未指定 As Boolean = (Me.サービス開始_日時 >= Me.サービス終了_日時)

		If isErrAssertなし Then
			If b_事業所未指定 Then
				ErrMsg = "事業所を指定してください"
				Exit Sub
			End If


			' Missing times are tolerated for standalone-billable schedules and for an unset fee
			' class; the unset fee class gets its own message further down.
			If isサービス開始_日時未指定 Then
				If Not Me._医療_訪問看護スケジュール.is単独算定可能スケジュール Then
					If Me._医療_訪問看護スケジュール._療養費区分 <> c医療_月間DB_データ.en療養費区分.未指定 Then
						ErrMsg = "開始時間を指定してください"
						Exit Sub
					End If
				End If
			End If
			If isサービス終了_日時未指定 Then
				If Not Me._医療_訪問看護スケジュール.is単独算定可能スケジュール Then
					If Me._医療_訪問看護スケジュール._療養費区分 <> c医療_月間DB_データ.en療養費区分.未指定 Then
						ErrMsg = "終了時間を指定してください"
						Exit Sub
					End If
				End If
			End If

			' The elapsed time between start and end is compared with 12 hours.
			If 12 < (Me.サービス終了_日時 - Me.サービス開始_日時).TotalHours Then
				ErrMsg = "サービス時間が12時間を超えています"
				Exit Sub
			End If
			If is療養費区分_未指定 Then
				ErrMsg = "療養費区分を指定してください"
				Exit Sub
			End If
		Else
			If b_事業所未指定 Then
				Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_事業所未指定)
			End If

			'資格者区分はエラーにしていない

			If is療養費区分_未指定 Then
				Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_医療_訪問看護_療養費区分)

			End If
			If isサービス開始_日時未指定 Then
				Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス開始_日時)
			End If

			If isサービス終了_日時未指定 Then
				Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス終了_日時)
			End If
		End If

		' The code lookup fills サービス名称, サービスコード and ErrMsg through ByRef arguments. It works from
		' the schedule's fee class, qualification, count, minutes, management-fee count and
		' reinforced-type class.
		Call Ver4対応_サービスコード.Get_03_ServiceCode_医療(Me._医療_訪問看護スケジュール.サービス開始日時, Me._医療_訪問看護スケジュール.療養費区分, Me._医療_訪問看護スケジュール.資格者区分, Me._医療_訪問看護スケジュール._回数,
												Me._医療_訪問看護スケジュール.訪問看護情報提供療養費_区分, Me._医療_訪問看護スケジュール.ターミナルケア療養費_区分, _
												Me.サービス名称, Me.サービスコード, Me.ErrMsg, Me._医療_訪問看護スケジュール._Minute提供時間, Me._医療_訪問看護スケジュール._訪問看護管理療養費_回数, Me._医療_訪問看護スケジュール._機能強化型_区分)
		' Once the code is known, codes that cannot stand alone need both times. This catches
		' schedules that passed the earlier schedule-based checks.
		If isErrAssertなし AndAlso Not Lib医療訪問看護.is医療_単独算定可能スケジュールコード(Me.サービスコード) Then
			If isサービス開始_日時未指定 Then
				ErrMsg = "開始時間を指定してください"
				Exit Sub
			End If

			If isサービス終了_日時未指定 Then
				ErrMsg = "終了時間を指定してください"
				Exit Sub
			End If
		End If

		' Without isErrAssertなし, a message from the lookup does not stop construction; only an
		' empty code does.
		If isErrAssertなし And Me.ErrMsg <> "" Then
			Exit Sub

		Else
			If "" = Me.サービスコード.Trim Then
				Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービスコード)
				Exit Sub
			End If
		End If


		Dim ansTanniSu As Integer

		ansTanniSu = 0
		' The lookup key is always "13" plus the medical code. A missing name or zero units stops
		' here, before any row is added.
		Call Ver4対応_サービスコード.GetKaigoMasterNameAndTanniSu(Me.サービス開始_日時, Mid("13", 1, 2) & Me.サービスコード, Me.サービス名称, ansTanniSu, #12:00:00 AM#, "")
		If "" = Me.サービス名称 Then
			Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス名称取得不可)
			Exit Sub
		End If

		If CDbl(ansTanniSu) = 0 Then
			Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス単位数取得不可)
			Exit Sub
		End If

		' The unit count is kept as the medical amount on both the schedule and this row. Option
		' rows read the parent amount later.
		Me._医療_訪問看護スケジュール._金額 = ansTanniSu
		Me._医療_金額 = ansTanniSu 'Vn=4'WS

		' Medical rows are added with an empty public-expense list.
		Dim iサービス種類のみの公費リスト As New List(Of c請求_公費情報)

		'オリジナル行
		Call c請求_基本.Add明細行_日付リスト(Me, Me.サービス開始_日時, Me.サービス終了_日時, Int32.MinValue, iサービス種類のみの公費リスト, True, 1, False, Nothing, "", "")
		Me.利用提供票用集計キー = Me.事業所番号 & ".1.1." & Me.サービス種類 & "." & Me.サービスコード & "." & fc.d日付関係.時間HM(サービス開始_日時) & "." & fc.d日付関係.時間HM(サービス終了_日時)

		' The sort key uses the medical service enum where the care path uses the type number.
		Me.画面表示用ソートキー = "1." & fc.d日付関係.時間HM(Me.サービス開始_日時) & "." & fc.d日付関係.時間HM(Me.サービス終了_日時) & "." & en.w3Service.医療_訪問看護 & "." & Me.FK_事業所 & "." & Me.サービスコード

		Dim dt訪問看護_開始時間 As Date = Me.サービス開始_日時
		Dim dt訪問看護_終了時間 As Date = Me.サービス終了_日時

		Dim sKeyPhase1 As String = ".1.2." '.1.3.13.

		With Me._医療_訪問看護スケジュール

			' Standalone schedules get no extension row. For 精神療養費Ⅱ with an extension value from 1
			' to 5, the value indexes the array, whose blank first slot makes the value equal the
			' index. For example, 3 picks Code医療_延長時間加算３.
			If .is単独算定可能スケジュール Then

			ElseIf ._療養費区分 = c医療_月間DB_データ.en療養費区分.精神療養費Ⅱ Then
				'1 - 5 = "A315" - "A319" '
				'6 -10 = "A325" - "A329" '
				If fc.ToInt(.延長時間加算) > 0 AndAlso fc.ToInt(.延長時間加算) <= 5 Then
					Dim s() As String = {"", _
										  Code医療_延長時間加算１, _
										  Code医療_延長時間加算２, _
										  Code医療_延長時間加算３, _
										  Code医療_延長時間加算４, _
										  Code医療_延長時間加算５}
					addオプション行_日付情報(s(fc.ToInt(.延長時間加算)), iCash事業所情報.事業所番号, en.スケジュール_算定単位.一回につき, iサービス種類のみの公費リスト)
				End If
			End If


			' Visit-level additions apply only to these five fee classes. Other classes skip
			' straight to the management and month-level additions below.
			If (._療養費区分 = c医療_月間DB_データ.en療養費区分.療養費Ⅰ) OrElse
				(._療養費区分 = c医療_月間DB_データ.en療養費区分.療養費Ⅱ) OrElse
				(._療養費区分 = c医療_月間DB_データ.en療養費区分.精神療養費Ⅰ) OrElse
				(._療養費区分 = c医療_月間DB_データ.en療養費区分.精神療養費Ⅱ) OrElse
				(._療養費区分 = c医療_月間DB_データ.en療養費区分.精神療養費Ⅲ) Then

				' Rare-disease multiple visits and the infant addition apply only to fee classes Ⅰ
				' and Ⅱ.
				If (._療養費区分 = c医療_月間DB_データ.en療養費区分.療養費Ⅰ) OrElse (._療養費区分 = c医療_月間DB_データ.en療養費区分.療養費Ⅱ) Then

					'5.難病複数名訪問看護加算(※)
					If .難病複数回訪問加算 Then

						' From the year-month constant on, the code comes from the schedule's
						' helper, using the visit count and same-building class; an empty result
						' adds nothing. Earlier months use the fixed two-visit and three-or-more
						' codes. A count of 0 or 1 adds nothing either way.
						If 201912 <= fc.d日付関係.西暦YM_Int(dt訪問看護_開始時間) Then

							If (3 <= ._複数回訪問加算_回数) OrElse (2 = ._複数回訪問加算_回数) Then
								Dim key As String = .get複数回訪問加算コード(._複数回訪問加算_回数, .複数回訪問_同一建物区分, .is精神基本療養費)
								If key <> "" Then
									addオプション行_日付情報(key, iCash事業所情報.事業所番号, en.スケジュール_算定単位.一回につき, iサービス種類のみの公費リスト)
								End If
							End If

						Else
							If 3 <= ._複数回訪問加算_回数 Then
								addオプション行_日付情報(Code医療_難病複数回訪問加算３, iCash事業所情報.事業所番号, en.スケジュール_算定単位.一回につき, iサービス種類のみの公費リスト)
							ElseIf 2 = ._複数回訪問加算_回数 Then
								addオプション行_日付情報(Code医療_難病複数回訪問加算２, iCash事業所情報.事業所番号, en.スケジュール_算定単位.一回につき, iサービス種類のみの公費リスト)
							End If
						End If
					End If

					'9.乳幼児加算
					If .乳幼児加算 Then
						addオプション行_日付情報(Code医療_乳幼児加算, iCash事業所情報.事業所番号, en.スケジュール_算定単位.一日につき, iサービス種類のみの公費リスト)
					End If
				End If


				'2.緊急訪問看護加算
				If .緊急訪問看護加算 Then
					addオプション行_日付情報(Code医療_緊急訪問看護加算, iCash事業所情報.事業所番号, en.スケジュール_算定単位.一回につき, iサービス種類のみの公費リスト)
				End If

				'3.長時間訪問看護加算
				If .長時間訪問看護加算 Then
					addオプション行_日付情報(Code医療_長時間訪問看護加算, iCash事業所情報.事業所番号, en.スケジュール_算定単位.一回につき, iサービス種類のみの公費リスト)
				End If

				'4.複数名訪問看護加算
				If "" <> .複数名訪問看護加算 Then
					' The same year-month split applies to multiple-person additions. The newer
					' path leaves the code entirely to the schedule's helper.
					If 201912 <= fc.d日付関係.西暦YM_Int(dt訪問看護_開始時間) Then
						Dim key As String = .get複数名訪問加算コード(.is精神基本療養費, .複数名訪問看護加算, ._複数名訪問_同一建物区分)
						If key <> "" Then
							addオプション行_日付情報(key, iCash事業所情報.事業所番号, en.スケジュール_算定単位.一回につき, iサービス種類のみの公費リスト)
						End If
					Else
						' Earlier months match the staff text by the first hit in this order: 正,
						' 理, 作, 准, exact 補, exact 二, then 精. Psychiatric basic rows swap the
						' nurse, OT and assistant-nurse codes for count-based ones from the
						' schedule.
						If 0 < InStr(.複数名訪問看護加算, "正") Then
							Dim s As String = Code医療_複数名訪問看護加算看
							If .is精神基本療養費 Then
								s = .get複数名訪問加算コードby回数_正看護師
							End If
							addオプション行_日付情報(s, iCash事業所情報.事業所番号, en.スケジュール_算定単位.一回につき, iサービス種類のみの公費リスト)

						ElseIf 0 < InStr(.複数名訪問看護加算, "理") Then	  '		 PT OT ST
							addオプション行_日付情報(Code医療_複数名訪問看護加算ＰＴ等, iCash事業所情報.事業所番号, en.スケジュール_算定単位.一回につき, iサービス種類のみの公費リスト)

						ElseIf 0 < InStr(.複数名訪問看護加算, "作") Then
							Dim s As String = Code医療_複数名訪問看護加算ＯＴ
							If .is精神基本療養費 Then
								s = .get複数名訪問加算コードby回数_ＯＴ
							End If
							addオプション行_日付情報(s, iCash事業所情報.事業所番号, en.スケジュール_算定単位.一回につき, iサービス種類のみの公費リスト)


						ElseIf 0 < InStr(.複数名訪問看護加算, "准") Then
							Dim s As String = Code医療_複数名訪問看護加算准看
							If .is精神基本療養費 Then
								s = .get複数名訪問加算コードby回数_准看護師
							End If
							addオプション行_日付情報(s, iCash事業所情報.事業所番号, en.スケジュール_算定単位.一回につき, iサービス種類のみの公費リスト)
						ElseIf .複数名訪問看護加算 = "補" Then
							addオプション行_日付情報(Code医療_複数名訪問看護加算補助者, iCash事業所情報.事業所番号, en.スケジュール_算定単位.一回につき, iサービス種類のみの公費リスト)
						ElseIf .複数名訪問看護加算 = "二" Then
							addオプション行_日付情報(.get複数名訪問加算コードby回数_看護補助者(), iCash事業所情報.事業所番号, en.スケジュール_算定単位.一回につき, iサービス種類のみの公費リスト)
						ElseIf 0 < InStr(.複数名訪問看護加算, "精") Then
							addオプション行_日付情報(Code医療_複数名訪問看護加算精神福祉士, iCash事業所情報.事業所番号, en.スケジュール_算定単位.一回につき, iサービス種類のみの公費リスト)
						End If
					End If
				End If

				'5.夜間・早朝訪問看護加算
				If .夜間早朝加算 Then
					' Night/early-morning and late-night are per-day additions, so repeated visits
					' in one day share them.
					addオプション行_日付情報(Code医療_夜間早朝訪問看護加算, iCash事業所情報.事業所番号, en.スケジュール_算定単位.一日につき, iサービス種類のみの公費リスト)
				End If

				'6.深夜訪問看護加算
				If .深夜加算 Then
					addオプション行_日付情報(Code医療_深夜訪問看護加算, iCash事業所情報.事業所番号, en.スケジュール_算定単位.一日につき, iサービス種類のみの公費リスト)
				End If
			End If '基本

			' Psychiatric multiple visits follow the same year-month split as the rare-disease
			' case, reading the psychiatric visit count instead.
			If .is精神基本療養費 Then
				'7.精神科複数回訪問加算
				If .精神科複数回訪問加算 Then
					If 201912 <= fc.d日付関係.西暦YM_Int(dt訪問看護_開始時間) Then
						If (3 <= ._精神科複数回訪問加算_回数) OrElse (2 = ._精神科複数回訪問加算_回数) Then
							Dim key As String = .get複数回訪問加算コード(._精神科複数回訪問加算_回数, .複数回訪問_同一建物区分, .is精神基本療養費)
							If key <> "" Then
								addオプション行_日付情報(key, iCash事業所情報.事業所番号, en.スケジュール_算定単位.一回につき, iサービス種類のみの公費リスト)
							End If
						End If
					Else
						If 3 <= ._精神科複数回訪問加算_回数 Then
							addオプション行_日付情報(Code精神科複数回訪問加算１日に３回以上, iCash事業所情報.事業所番号, en.スケジュール_算定単位.一回につき, iサービス種類のみの公費リスト)

						ElseIf 2 = ._精神科複数回訪問加算_回数 Then
							addオプション行_日付情報(Code精神科複数回訪問加算１日に２回, iCash事業所情報.事業所番号, en.スケジュール_算定単位.一回につき, iサービス種類のみの公費リスト)

						End If
					End If
				End If
			End If


			'8.訪問看護管理療養費
			If ._療養費区分 <> c医療_月間DB_データ.en療養費区分.管理療養費 AndAlso
				0 < ._訪問看護管理療養費_回数 AndAlso Me._医療_訪問看護スケジュール._回数 = 1 Then
				' The management fee is added only when the schedule's _回数 is 1 and the schedule
				' is not management-only. A management count of 1 uses the schedule's first-day
				' code, limited to once a month; any higher count uses code 2 per visit.
				If 1 = ._訪問看護管理療養費_回数 Then
					addオプション行_日付情報(Me._医療_訪問看護スケジュール.管理療養費_月初日のサービスコードコード, iCash事業所情報.事業所番号, en.スケジュール_算定単位.月1回限度, iサービス種類のみの公費リスト)
				Else
					addオプション行_日付情報(Code医療_訪問看護管理療養費２, iCash事業所情報.事業所番号, en.スケジュール_算定単位.一回につき, iサービス種類のみの公費リスト)
				End If

			End If


			'14
			If fc.ToInt(.体制加算_２４時間) = 2 Then
				' A 24-hour system value converting to 2 adds a once-a-month row; other values add
				' nothing.
				addオプション行_日付情報(Code医療_２４時間対応体制加算, iCash事業所情報.事業所番号, en.スケジュール_算定単位.月1回限度, iサービス種類のみの公費リスト)
			End If

			'15.特別管理加算
			If 1 < fc.ToInt(.特別管理加算) Then
				' Values above 1 select an addition: 3 gives the higher code, and 2 or any other
				' value above 1 gives the normal code. The discharge and special-guidance blocks
				' below follow the same rule.
				If 3 = fc.ToInt(.特別管理加算) Then
					addオプション行_日付情報(Code医療_特別管理加算高, iCash事業所情報.事業所番号, en.スケジュール_算定単位.月1回限度, iサービス種類のみの公費リスト)
				Else
					addオプション行_日付情報(Code医療_特別管理加算, iCash事業所情報.事業所番号, en.スケジュール_算定単位.月1回限度, iサービス種類のみの公費リスト)
				End If
			End If

			If 1 < fc.ToInt(.特別管理加算特例) Then
				' The special-case addition has a single code, used for any value above 1.
				addオプション行_日付情報(Code医療_特別管理加算特例, iCash事業所情報.事業所番号, en.スケジュール_算定単位.月1回限度, iサービス種類のみの公費リスト)
			End If


			'16.退院時共同指導加算
			If 1 < ._退院時共同指導加算_区分 Then
				If 3 = ._退院時共同指導加算_区分 Then
					addオプション行_日付情報(Code医療_退院時共同指導加算２, iCash事業所情報.事業所番号, en.スケジュール_算定単位.月1回限度, iサービス種類のみの公費リスト)
				Else
					addオプション行_日付情報(Code医療_退院時共同指導加算１, iCash事業所情報.事業所番号, en.スケジュール_算定単位.月1回限度, iサービス種類のみの公費リスト)
				End If
			End If

			'17.特別管理指導加算
			If 1 < ._特別管理指導加算_区分 Then
				If 3 = ._特別管理指導加算_区分 Then
					addオプション行_日付情報(Code医療_特別管理指導加算２, iCash事業所情報.事業所番号, en.スケジュール_算定単位.月1回限度, iサービス種類のみの公費リスト)
				Else
					addオプション行_日付情報(Code医療_特別管理指導加算１, iCash事業所情報.事業所番号, en.スケジュール_算定単位.月1回限度, iサービス種類のみの公費リスト)
				End If
			End If

			'18.退院支援指導加算
			If .退院支援指導加算 Then
				addオプション行_日付情報(Code医療_退院支援指導加算, iCash事業所情報.事業所番号, en.スケジュール_算定単位.一回につき, iサービス種類のみの公費リスト)
			End If

			'19.在宅患者連携指導加算
			If .在宅患者連携指導加算 Then
				addオプション行_日付情報(Code医療_在宅患者連携指導加算, iCash事業所情報.事業所番号, en.スケジュール_算定単位.月1回限度, iサービス種類のみの公費リスト)
			End If

			'非表示
			'20.在宅患者緊急時カンファレンス加算
			If .在宅患者緊急時カンファレンス加算 Then
				' The conference allows two per month, unlike the once-a-month rows around it.
				addオプション行_日付情報(Code医療_在宅患者緊急時カンファレンス加算, iCash事業所情報.事業所番号, en.スケジュール_算定単位.月2回限度, iサービス種類のみの公費リスト)
			End If

			'21.特別地域訪問看護加算
			If ._特別地域訪問看護加算 Then
				' A per-day row whose amount addオプション行_日付情報 sets to half the parent's medical
				' amount.
				addオプション行_日付情報(Code医療_特別地域訪問看護加算, iCash事業所情報.事業所番号, en.スケジュール_算定単位.一日につき, iサービス種類のみの公費リスト)
			End If

			'精神科重症患者支援管理連携加算
			'注7  精神科重症患者支援管理連携加算
			'イ 指定訪問看護事業所の保健師、看護師又は准看護師が訪問した場合  510単位／回
			'ロ 指定訪問看護事業所の理学療法士等が訪問した場合  250単位／回
			If .精神科重症患者早期集中支援管理連携加算 = "1" Then
				' Text "1" picks イ and "2" picks ロ. Any other text adds nothing.
				addオプション行_日付情報(Code精神科重症患者支援管理連携加算イ, iCash事業所情報.事業所番号, en.スケジュール_算定単位.月1回限度, iサービス種類のみの公費リスト)
			ElseIf .精神科重症患者早期集中支援管理連携加算 = "2" Then
				addオプション行_日付情報(Code精神科重症患者支援管理連携加算ロ, iCash事業所情報.事業所番号, en.スケジュール_算定単位.月1回限度, iサービス種類のみの公費リスト)
			End If

			'２２．看護・介護職員連携強化加算
			If .看護介護職員連携強化加算 Then
				addオプション行_日付情報(Code医療_看護介護職員連携強化加算, iCash事業所情報.事業所番号, en.スケジュール_算定単位.月1回限度, iサービス種類のみの公費リスト)
			End If

		End With
	End Sub

	''' <summary>
	''' Creates one medical option row, sets its amount, and gives it the parent's dates with a
	''' count of one.
	''' </summary>
	Private Sub addオプション行_日付情報(iCode As String, i事業所番号 As String, i算定単位 As en.スケジュール_算定単位, iサービス種類のみの公費リスト As List(Of c請求_公費情報))
		' Medical option keys always use the segment "03" where the care path puts the type
		' number.
		Dim cオプション As New c請求_基本(Me, iCode, i事業所番号 & ".1.2.03." & iCode, i算定単位, Nothing, #12:00:00 AM#, True)
		Me._オプション行リスト.Add(cオプション)
		' Units are copied into the medical amount and then zeroed, so the amount travels only in
		' _医療_金額.
		cオプション._医療_金額 = cオプション.サービス単位数
		If Code医療_特別地域訪問看護加算 = iCode Then
			' The special-area addition is half of the parent row's medical amount instead of its
			' own units. For example, a parent of 5550 gives 2775.
			cオプション._医療_金額 = CDbl(cオプション.親データ._医療_金額) * 0.5
		End If
		cオプション.サービス単位数 = 0
		c請求_基本.Add明細行_日付リスト(cオプション, Me.サービス開始_日時, Me.サービス終了_日時, Int32.MinValue, iサービス種類のみの公費リスト, True, 1, False, Nothing, "", "")
	End Sub

	''' <summary>
	''' Expands one medical schedule into one monthly record per day marked in the date list.
	''' </summary>
	Public Shared Function 医療訪問看護_月間スケジュール_リスト作成(ByVal i医療_訪問看護スケジュール As c医療_月間DB_データ, ByVal i更新キー As String, ByVal iFK_利用者 As String, ByVal iFK_XXメイン As String, ByVal iサービス開始日時 As Date, ByVal iサービス終了日時 As Date, ByVal i日付リスト As c請求_基本.c請求_日付) As List(Of c月間DB_データ)
		Dim l月間 As New List(Of c月間DB_データ)
		Dim is新規スケジュール As Boolean = False
		Dim is既存スケジュール As Boolean = False
		Dim c月間 As c月間DB_データ
		Dim s終了時分 As String
		Dim s開始時分 As String
		Dim dt翌日 As Date

		With i医療_訪問看護スケジュール
			' Stamps the caller's keys on the source schedule before copying, so every day's copy
			' carries them.
			.更新キー = i更新キー
			.FK_利用者 = iFK_利用者
			.FK_メイン = iFK_XXメイン
			is新規スケジュール = .Is新規スケジュール
			is既存スケジュール = .Is既存スケジュール
		End With

		' Days 1 to 31 are tested against row 0 of the date list, and only days with a positive
		' value produce a record.
		For i日 As Integer = 1 To 31
			If i日付リスト.サービス日(0, i日) > 0 Then
				c月間 = c医療_月間DB_データ.Make仮の介護訪問看護スケジュール(i医療_訪問看護スケジュール)
				With c月間
					s開始時分 = fc.d日付関係.時間HM(iサービス開始日時)
					' Each copy takes the marked day with the original start time.
					.サービス開始日時 = DateJp.[CDate](fc.d日付関係.西暦YMD(fc.d日付関係.西暦YMD_Date日指定(iサービス開始日時, i日)) & " " & s開始時分)
					s終了時分 = fc.d日付関係.時間HM(iサービス終了日時)
					' A standalone schedule whose end time reads as null gets 23:59:59, so that
					' day's copy ends at the last second of the day.
					If i医療_訪問看護スケジュール.is単独算定可能スケジュール Then
						If mAdo.isNullDate(DateJp.[CDate](s終了時分)) Then
							s終了時分 = "23:59:59"
						End If
					End If
					.サービス終了日時 = DateJp.[CDate](fc.d日付関係.西暦YMD(fc.d日付関係.西暦YMD_Date日指定(iサービス終了日時, i日)) & " " & s終了時分)
					' An end time that sorts before the start time means an overnight visit, so
					' the end moves to the next day. DateSerial carries a day past month end into
					' the next month.
					If s開始時分 > s終了時分 Then
						'日付をまたぐ場合は翌日の終了時刻とする
						dt翌日 = DateSerial(fc.d日付関係.西暦Y_Int(DateJp.[CDate](.サービス開始日時)), fc.d日付関係.西暦M_Int(DateJp.[CDate](.サービス開始日時)), fc.d日付関係.日付D_Int(.サービス開始日時) + 1)
						.サービス終了日時 = DateJp.[CDate](fc.d日付関係.西暦YMD(dt翌日) & " " & s終了時分)
					End If
					' Copies whose start differs from the original get a fresh GUID key on both
					' the record and its medical data. Only the copy on the original start keeps
					' the caller's key.
					If iサービス開始日時 <> .サービス開始日時 Then
						._医療_月間DB_データ.更新キー = Guid.NewGuid().ToString()
						.更新キー = ._医療_月間DB_データ.更新キー
					End If
					._医療_月間DB_データ.サービス開始日時 = .サービス開始日時
					._医療_月間DB_データ.サービス終了日時 = .サービス終了日時
					.Is新規スケジュール = is新規スケジュール
				End With
				l月間.Add(c月間)
			End If
		Next

		Return l月間
	End Function

	Public Shared Sub m_Set複数回訪問自動算定(ByVal 対象年月 As Integer, ByVal i医療スケジュール_リスト As List(Of c医療_月間DB_データ))
		' Rare-disease flags are always recomputed. Psychiatric flags are recomputed only from the
		' year-month constant on.
		m_Set難病複数回訪問自動算定(i医療スケジュール_リスト, Nothing)
		If 対象年月 >= 201404 Then
			m_Set精神科複数回訪問自動算定(i医療スケジュール_リスト, Nothing)
		End If
	End Sub

	''' <summary>
	''' 該当するスケジュールリストがあれば、その資格者区分が、准看護師以下であれば、難病複数回訪問加算をtrueに設定します。 
	''' </summary>
	''' <param name="i医療スケジュール_リスト"></param>
	''' <param name="i算定対象_スケジュール">追加算定対象の単一スケジュール</param>
	''' <remarks></remarks>
	Public Shared Sub m_Set難病複数回訪問自動算定(ByVal i医療スケジュール_リスト As List(Of c医療_月間DB_データ), Optional ByVal i算定対象_スケジュール As c医療_月間DB_データ = Nothing)
		' Without a target, each schedule becomes the target in turn through a recursive call, so
		' the list is scanned once per schedule. With a target, its flag is cleared and set again
		' only when an earlier same-day visit is found.
		If i医療スケジュール_リスト Is Nothing Then
			Exit Sub
		End If

		If i算定対象_スケジュール IsNot Nothing Then
			'算定対象_スケジュールは、数が多い可能性があるため、開始指定された場合は、リセットしない。
			i算定対象_スケジュール.難病複数回訪問加算 = False
		End If
		For Each wk_医療スケジュール In i医療スケジュール_リスト
			If i算定対象_スケジュール Is Nothing Then
				m_Set難病複数回訪問自動算定(i医療スケジュール_リスト, wk_医療スケジュール)
			Else
				' On reaching the target itself, 正, 理 or 准 keeps scanning later rows. Any other
				' class stops, leaving the flag false.
				If wk_医療スケジュール.更新キー = i算定対象_スケジュール.更新キー Then
					If "正" = i算定対象_スケジュール.資格者区分 OrElse
					   "理" = i算定対象_スケジュール.資格者区分 OrElse
					   "准" = i算定対象_スケジュール.資格者区分 Then
						Continue For
					Else
						'i算定対象_スケジュールが、正・理・准以外（つまり、作・看補・その他・介護）のとき
						'元コードは、Unknown区分は別処理していて、先行する自己以外のスケジュールに該当資格者区分がある場合に、はじめて難病加算が算定される処理だった
						Exit Sub
					End If
				End If
				' Only schedules on the same date count. A standalone one neither sets the flag
				' nor stops the scan, and a psychiatric-basic target is skipped.
				If fc.d日付関係.西暦YMD(wk_医療スケジュール.サービス開始日時) = fc.d日付関係.西暦YMD(i算定対象_スケジュール.サービス開始日時) Then
					If wk_医療スケジュール.is単独算定可能スケジュール Then
						'精神科訪問看護基本療養費Ⅰ、Ⅱは、複数回訪問は、自動算定しない
					ElseIf i算定対象_スケジュール.is精神基本療養費 Then
						Continue For
					Else
						' The flag is set at the first schedule found that starts earlier that
						' day, provided the target is 正, 理 or 准. For example, visits at 09:00 and
						' 14:00 by 正 flag only the 14:00 one, because nothing starts before 09:00.
						If DateJp.[CDate](fc.d日付関係.時間HM(wk_医療スケジュール.サービス開始日時)) < DateJp.[CDate](fc.d日付関係.時間HM(i算定対象_スケジュール.サービス開始日時)) Then
							'この番 wk_医療スケジュールより先行方向に、該当するものが存在した場合は、i算定対象_スケジュール複数回訪問加算がtrue
							If "正" = i算定対象_スケジュール.資格者区分 OrElse
								"理" = i算定対象_スケジュール.資格者区分 OrElse
								"准" = i算定対象_スケジュール.資格者区分 Then
								'デフォルトは存在しないためfalseのまま
							Else
								Continue For
							End If
							i算定対象_スケジュール.難病複数回訪問加算 = True
							Exit Sub
						End If
					End If
				End If
			End If
		Next
	End Sub

	''' <summary>
	''' 該当するスケジュールリストがあれば、その資格者区分が、准看護師以下であれば、訪問看護精神複数回数をtrueに設定します。 
	''' </summary>
	''' <param name="i医療スケジュール_リスト"></param>
	''' <param name="i算定対象_スケジュール">追加算定対象の単一スケジュール</param>
	''' <remarks></remarks>
	Public Shared Sub m_Set精神科複数回訪問自動算定(ByVal i医療スケジュール_リスト As List(Of c医療_月間DB_データ), Optional ByVal i算定対象_スケジュール As c医療_月間DB_データ = Nothing)
		' Same scan as the rare-disease routine, with 作 in place of 理, plain string comparison of
		' the times, and no skip for psychiatric targets. The flag is set only for a
		' psychiatric-basic target, but the first earlier visit ends the scan either way.
		If i医療スケジュール_リスト Is Nothing Then
			Exit Sub
		End If

		If i算定対象_スケジュール IsNot Nothing Then
			'算定対象_スケジュールは、数が多い可能性があるため、開始指定された場合は、リセットしない。
			i算定対象_スケジュール.精神科複数回訪問加算 = False
		End If
		For Each wk_医療スケジュール In i医療スケジュール_リスト
			If i算定対象_スケジュール Is Nothing Then
				m_Set精神科複数回訪問自動算定(i医療スケジュール_リスト, wk_医療スケジュール)
			Else
				If wk_医療スケジュール.更新キー = i算定対象_スケジュール.更新キー Then
					If "正" = i算定対象_スケジュール.資格者区分 OrElse
					   "作" = i算定対象_スケジュール.資格者区分 OrElse
					   "准" = i算定対象_スケジュール.資格者区分 Then
						Continue For
					Else
						'i算定対象_スケジュールが、正・作・准以外（つまり、理・看補・その他・介護）のとき
						'元コードは、Unknown区分は別処理していて、先行する自己以外のスケジュールに該当資格者区分がある場合に、はじめて精神科複数回訪問加算が算定される処理だった
						Exit Sub
					End If
				End If
				If fc.d日付関係.西暦YMD(wk_医療スケジュール.サービス開始日時) = fc.d日付関係.西暦YMD(i算定対象_スケジュール.サービス開始日時) Then
					If wk_医療スケジュール.is単独算定可能スケジュール Then
						'精神科訪問看護基本療養費Ⅰ、Ⅱは、複数回訪問は、自動算定しない
					Else
						If fc.d日付関係.時間HM(wk_医療スケジュール.サービス開始日時) < fc.d日付関係.時間HM(i算定対象_スケジュール.サービス開始日時) Then
							'この番 wk_医療スケジュールより先行方向に、該当するものが存在した場合は、i算定対象_スケジュール精神科複数回訪問加算がtrue
							If "正" = i算定対象_スケジュール.資格者区分 OrElse
								"作" = i算定対象_スケジュール.資格者区分 OrElse
								"准" = i算定対象_スケジュール.資格者区分 Then
								'デフォルトは存在しないためfalseのまま
							Else
								Continue For
							End If
							If i算定対象_スケジュール.is精神基本療養費 Then
								i算定対象_スケジュール.精神科複数回訪問加算 = True
							End If

							Exit Sub
						End If
					End If
				End If
			End If
		Next
	End Sub


	''' <summary>
	''' 精神科訪問看護基本療養費Ⅱ（一週間のサービス時間が３０分以上５時間に達しない場合） 
	''' 　「週３日限度」は回数ではなく、日数です。
	''' </summary>
	''' <param name="i医療スケジュール_リスト">対象月の医療スケジュールリスト</param>
	''' <param name="i予定or実績">月間スケジュールの遷移</param>
	''' <param name="i開始日時_最新スケジュール">スケジュール修正・追加時に、該当スケジュールの開始日時</param>
	''' <param name="i終了日時_最新スケジュール">スケジュール修正・追加時に、該当スケジュールの終了日時</param>
	''' <remarks>実績⇒予定を作成するとき</remarks>
	Public Shared Sub m_Set精神基本療養費Ⅱ回数(ByRef i医療スケジュール_リスト As List(Of c医療_月間DB_データ), ByVal i予定or実績 As FCLib.en.プランまたは実績, Optional ByVal i開始日時_最新スケジュール As Date = Nothing, Optional ByVal i終了日時_最新スケジュール As Date = Nothing)
		' Reports when the limit check removed rows. The list argument comes back sorted and
		' possibly shorter.
		If calculate精神基本療養費Ⅱ回数(i医療スケジュール_リスト, i予定or実績, i開始日時_最新スケジュール, i終了日時_最新スケジュール) Then
			MsgBox("(医療訪問看護)" & vbCrLf &
			   "精神基本療養費Ⅱは週３日限度のため、週４日目以降は算定されません")
		End If

	End Sub
	''' <summary>
	''' 精神科訪問看護基本療養費Ⅱ（一週間のサービス時間が３０分以上５時間に達しない場合） 
	''' 　「週３日限度」は回数ではなく、日数です。
	''' </summary>
	''' <param name="i医療スケジュール_リスト">対象月の医療スケジュールリスト</param>
	''' <param name="i予定or実績">月間スケジュールの遷移</param>
	''' <param name="i開始日時_最新スケジュール">スケジュール修正・追加時に、該当スケジュールの開始日時</param>
	''' <param name="i終了日時_最新スケジュール">スケジュール修正・追加時に、該当スケジュールの終了日時</param>
	''' <remarks>実績⇒予定を作成するとき</remarks>
	Public Shared Function calculate精神基本療養費Ⅱ回数(ByRef i医療スケジュール_リスト As List(Of c医療_月間DB_データ), ByVal i予定or実績 As FCLib.en.プランまたは実績, Optional ByVal i開始日時_最新スケジュール As Date = Nothing, Optional ByVal i終了日時_最新スケジュール As Date = Nothing) As Boolean

		' A missing or empty list returns False. Otherwise the list is sorted by date and the
		' ByRef argument is replaced with the sorted copy, so the caller's variable points at a
		' new list afterwards.
		If i医療スケジュール_リスト Is Nothing OrElse 0 = i医療スケジュール_リスト.Count Then
			Return False
		End If

		Dim l As New List(Of c医療_月間DB_データ)
		Dim wk_医療スケジュール As c医療_月間DB_データ()
		wk_医療スケジュール = i医療スケジュール_リスト.ToArray
		Array.Sort(wk_医療スケジュール, New cCashComparer(Of c医療_月間DB_データ)(en.ソート順.日付))
		i医療スケジュール_リスト = New List(Of c医療_月間DB_データ)(wk_医療スケジュール)

		Dim iカウント As Integer = 0
		Dim dt週 As Date = Nothing 'デフォルトとして、開始日時とすればいいだろう
		Dim s前回算定日 As String = ""
		For Each wk医療月間DBデータ In i医療スケジュール_リスト
			If wk医療月間DBデータ._療養費区分 <> c医療_月間DB_データ.en療養費区分.精神療養費Ⅱ Then
			Else
				' The count restarts whenever the week start changes. dt週 begins as Nothing, which
				' equals Date.MinValue.
				If dt週 = Nothing OrElse dt週 <> fc.d日付関係.週初日(wk医療月間DBデータ.サービス開始日時) Then
					dt週 = fc.d日付関係.西暦YMD_Date(fc.d日付関係.週初日(wk医療月間DBデータ.サービス開始日時))
					iカウント = 0

					' When the week began in the previous month, that month's 精神療養費Ⅱ days in its
					' final week are counted first, so the weekly limit spans the month boundary.
					If fc.d日付関係.西暦YM_Int(dt週) <> fc.d日付関係.西暦YM_Int(wk医療月間DBデータ.サービス開始日時) Then
						'前月の最後の週のデータ（少なくない可能性はある）チェック
						'前月の月終わりの週からカウント
						Dim l前月分 As List(Of c医療_月間DB_データ) = wk医療月間DBデータ.f_Get医療_前月最終週データ(wk医療月間DBデータ, i予定or実績)
						' Prior-month rows of the same fee class count once per distinct date,
						' matching the day-based counting below.
						Dim l前月算定日 As New List(Of String)
						For Each kvp In l前月分
							If kvp._療養費区分 = c医療_月間DB_データ.en療養費区分.精神療養費Ⅱ AndAlso Not l前月算定日.Contains(fc.d日付関係.西暦YMD(kvp.サービス開始日時)) Then
								l前月算定日.Add(fc.d日付関係.西暦YMD(kvp.サービス開始日時))
								iカウント += 1
							End If
						Next

					End If
				End If

				If wk医療月間DBデータ._療養費区分 = c医療_月間DB_データ.en療養費区分.精神療養費Ⅱ Then
					' Counts days, not visits. Because the list is sorted, rows on the same date
					' arrive together and only the first raises the count. For example, two visits
					' on the fourth day are both collected, since the count stays at 4.
					If s前回算定日 <> fc.d日付関係.西暦YMD(wk医療月間DBデータ.サービス開始日時) Then
						s前回算定日 = fc.d日付関係.西暦YMD(wk医療月間DBデータ.サービス開始日時)
						iカウント += 1
					End If
				End If
				' Counts the 精神療養費Ⅱ days of the week, adding the days from the previous month's
				' part of that week, and collects each row from the fourth day on. Example: two days
				' in the previous month's part plus two days here gives 4, so the rows on the
				' second day here are collected.
				If 3 < iカウント Then
					l.Add(wk医療月間DBデータ)
				End If
			End If
		Next

		' Rows past the limit are removed. When the latest schedule's start and end are given,
		' only that schedule is removed, and only if a collected row's week fully contains it;
		' otherwise every collected row is removed.
		If 0 < l.Count Then
			'回数上、追加処理をすべき項目が存在した場合、既存が存在するときは、一つ減らすための処理

			Dim iCountげんじつ As Integer
			iCountげんじつ = 0
			Dim c削除対象 As c医療_月間DB_データ = Nothing
			' Omitted optional dates are Nothing, which is Date.MinValue, so this test detects
			' that both were passed.
			If Date.MinValue <> i開始日時_最新スケジュール AndAlso Date.MinValue <> i終了日時_最新スケジュール Then

				For Each wk対象 In i医療スケジュール_リスト
					If wk対象.サービス開始日時 = i開始日時_最新スケジュール AndAlso wk対象.サービス終了日時 = i終了日時_最新スケジュール Then
						'上でも実行しているので、下に入り込む処理は不要だが、このスケジュールは、重視する（回数ではなく、日数のため）
						For Each kvp In l
							If fc.d日付関係.Is期間の中に完全に含まれる(fc.d日付関係.週初日(kvp.サービス開始日時), fc.d日付関係.週末(kvp.サービス開始日時), i開始日時_最新スケジュール, i終了日時_最新スケジュール) Then
								c削除対象 = wk対象
								iCountげんじつ += 1
								Exit For

							End If
						Next
					End If
				Next

				' The removed schedule is the one matching the latest start and end, not the
				' collected row, so earlier days keep their place.
				If c削除対象 IsNot Nothing Then
					'実績既存   たしかに、単純減算
					i医療スケジュール_リスト.Remove(c削除対象)
				End If
			Else
				'実績全体
				For Each kvp In l
					i医療スケジュール_リスト.Remove(kvp)
					iCountげんじつ += 1
				Next
			End If

			'すでに、実績から単純減算した後の、予定をつくるときの数を返す
			Return 0 < iCountげんじつ

		End If


		Return False
	End Function

	''' <summary>
	''' 精神科訪問看護基本療養費Ⅱ（一週間のサービス時間が３０分以上５時間に達しない場合） 
	''' 　「週３日限度」は回数ではなく、日数です。
	''' </summary>
	''' <param name="i週間リスト"></param>
	''' <param name="i月間リスト"></param>
	''' <remarks></remarks>
	Public Shared Sub m_Set精神基本療養費Ⅱ回数_週間(ByRef i週間リスト As List(Of c週間DB_データ), ByVal i月間リスト As List(Of c医療_月間DB_データ))
		' The base year-month is parsed from six characters of the first row's FK_プラン_メイン,
		' starting at position 10.
		If i週間リスト Is Nothing Then Exit Sub

		Dim dt基準月 As Integer = CInt(Mid(i週間リスト(0).FK_プラン_メイン, 10, 6))
		Dim l不足日 As New List(Of Integer)

		' Collects every day of the base month whose weekday matches a 精神療養費Ⅱ weekly row. Days
		' above the previous month's last day are left out and only reported in debug mode.
		For i日 As Integer = 1 To 31

			For Each kvp In i週間リスト
				If kvp._医療_週間DB_データ Is Nothing OrElse kvp._医療_週間DB_データ._療養費区分 <> c医療_月間DB_データ.en療養費区分.精神療養費Ⅱ Then
					Continue For
				End If

				If kvp._医療_週間DB_データ.曜日 = fc.d日付関係.曜日_String(fc.d日付関係.西暦YM_Int2Date日指定(dt基準月, i日)) Then
					If l不足日.Contains(i日) Then
						Continue For
					End If
					If i日 > fc.d日付関係.日付D_Int(fc.d日付関係.月末(fc.d日付関係.翌月または前月(fc.d日付関係.西暦YM_Int2Date月初(dt基準月), -1))) Then
						If fc._IsDebug Then
							MsgBox(i日 & "日は前月には存在しない日のためチェック対象から除外。")
						End If
					Else
						l不足日.Add(i日)
					End If

				End If
			Next
		Next

		If l不足日.Count = 0 Then

		Else

			'実績に存在する場合は、予定に作成しない
			Dim l週間展開_不足日 As New List(Of String)
			Dim b実績に存在する As Boolean = False
			' A day that already has any monthly schedule is skipped. The remaining days are
			' reduced to their weekday names, each kept once.
			For Each kvp In l不足日
				b実績に存在する = False
				For Each wk医療スケジュール In i月間リスト
					If kvp = fc.d日付関係.日付D_Int(wk医療スケジュール.サービス開始日時) Then
						b実績に存在する = True
						Exit For
					End If
				Next
				If b実績に存在する Then
					Continue For
				End If
				If l週間展開_不足日.Contains(fc.d日付関係.曜日_String(fc.d日付関係.西暦YM_Int2Date日指定(dt基準月, kvp))) Then

				Else
					l週間展開_不足日.Add(fc.d日付関係.曜日_String(fc.d日付関係.西暦YM_Int2Date日指定(dt基準月, kvp)))
				End If
			Next

			If 0 < l週間展開_不足日.Count Then

				Dim l削除対象 As New List(Of c週間DB_データ)

				' Every weekly row with medical data on a collected weekday is removed, whatever
				' its fee class. Removal runs after the scan, so the list is not changed while it
				' is being iterated.
				For Each kvp In l週間展開_不足日

					For Each wk週間DBデータ In i週間リスト
						If wk週間DBデータ._医療_週間DB_データ Is Nothing Then
							Continue For
						End If
						If wk週間DBデータ._医療_週間DB_データ.曜日 = kvp Then

							l削除対象.Add(wk週間DBデータ)
						End If
					Next

				Next
				For Each kvp In l削除対象
					i週間リスト.Remove(kvp)
				Next

			End If
		End If

	End Sub

	Public Shared Sub s_Set医療_提供票での月単位加算調整(ByRef i医療スケジュール_リスト As List(Of c医療_月間DB_データ), ByVal newMd As c月間DB_データ)
		' Each month-level addition set on the new record triggers its own check against the list,
		' using the new record's start and end to find it.
		If "" <> newMd._医療_月間DB_データ.退院時共同指導加算 Then
			s_Set退院時共同指導加算(i医療スケジュール_リスト, newMd._医療_月間DB_データ.サービス開始日時, newMd._医療_月間DB_データ.サービス終了日時)
		End If

		If "" <> newMd._医療_月間DB_データ.体制加算_２４時間 Then
			s_Set24時間体制加算(i医療スケジュール_リスト, newMd._医療_月間DB_データ.サービス開始日時, newMd._医療_月間DB_データ.サービス終了日時)
		End If

		If "" <> newMd._医療_月間DB_データ.特別管理加算 Then
			s_Set特別管理加算(i医療スケジュール_リスト, newMd._医療_月間DB_データ.サービス開始日時, newMd._医療_月間DB_データ.サービス終了日時)
		End If
		If "" <> newMd._医療_月間DB_データ.特別管理加算特例 Then
			s_Set特別管理加算特例(i医療スケジュール_リスト, newMd._医療_月間DB_データ.サービス開始日時, newMd._医療_月間DB_データ.サービス終了日時)
		End If

		If newMd._医療_月間DB_データ.在宅患者連携指導加算 Then
			s_Set在宅患者連携指導加算(i医療スケジュール_リスト, newMd._医療_月間DB_データ.サービス開始日時, newMd._医療_月間DB_データ.サービス終了日時)
		End If


		'adjust月単位算定日
		If Not String.IsNullOrEmpty(newMd._医療_月間DB_データ.精神科重症患者早期集中支援管理連携加算) Then
			' The severe-patient addition goes through the generic routine, with delegates that
			' test and clear its field.
			adjust月単位算定日(i医療スケジュール_リスト, newMd._医療_月間DB_データ.サービス開始日時, newMd._医療_月間DB_データ.サービス終了日時, AddressOf is対象の加算_精神科重症患者早期集中支援管理連携加算, AddressOf clear体制加算_精神科重症患者早期集中支援管理連携加算)
		End If
	End Sub

	''' <summary>
	''' Counts the addition as present for any non-empty value.
	''' </summary>
	Public Shared Function is対象の加算_精神科重症患者早期集中支援管理連携加算(ByVal target月間DBデータ As c医療_月間DB_データ) As Boolean
		Return Not (String.IsNullOrEmpty(target月間DBデータ.精神科重症患者早期集中支援管理連携加算))
	End Function
	Public Shared Sub clear体制加算_精神科重症患者早期集中支援管理連携加算(ByVal target月間DBデータ As c医療_月間DB_データ)
		' Clears by writing an empty string, which the test above then reads as absent.
		target月間DBデータ.精神科重症患者早期集中支援管理連携加算 = String.Empty
	End Sub


	''' <summary>
	''' If any other schedule, one with a different start or end, already carries the addition, the
	''' addition is cleared from the first schedule matching the given start and end. For example,
	''' if a row on the 3rd carries it and a new row on the 10th adds it, the 10th loses it and the
	''' 3rd keeps it.
	''' </summary>
	Public Shared Sub adjust月単位算定日(ByRef i医療スケジュール_リスト As List(Of c医療_月間DB_データ), ByVal i開始日時_最新スケジュール As Date, ByVal i終了日時_最新スケジュール As Date, delegateIs対象の加算 As DelegateIs対象の加算, delegateClear対象の加算値 As DelegateClear対象の加算値)
		If i医療スケジュール_リスト Is Nothing Then
			Exit Sub
		End If

		Dim b既存あり As Boolean = False
		For Each wk月間医療 In i医療スケジュール_リスト
			If delegateIs対象の加算(wk月間医療) Then
				If i開始日時_最新スケジュール <> wk月間医療.サービス開始日時 OrElse
					i終了日時_最新スケジュール <> wk月間医療.サービス終了日時 Then
					b既存あり = True
					Exit For
				End If
			End If

		Next

		If Not b既存あり Then
			Exit Sub
		End If

		For Each kvp In i医療スケジュール_リスト
			If kvp.サービス開始日時 = i開始日時_最新スケジュール AndAlso kvp.サービス終了日時 = i終了日時_最新スケジュール Then
				delegateClear対象の加算値(kvp)
				Exit For
			End If
		Next

	End Sub

	''' <summary>
	''' 指定された期間内のサービス終了日時を見て、スケジュールリストの退院時共同指導加算を削除（なし設定）する
	''' </summary>
	''' <param name="i医療スケジュール_リスト"></param>
	''' <param name="i開始日時_最新スケジュール">スケジュール修正・追加時に、該当スケジュールの開始日時</param>
	''' <param name="i終了日時_最新スケジュール">スケジュール修正・追加時に、該当スケジュールの終了日時</param>
	''' <remarks></remarks>
	Public Shared Sub s_Set退院時共同指導加算(ByRef i医療スケジュール_リスト As List(Of c医療_月間DB_データ), ByVal i開始日時_最新スケジュール As Date, ByVal i終了日時_最新スケジュール As Date, Optional ByRef i最新スケジュール As c医療_月間DB_データ = Nothing)
		' When i最新スケジュール is passed, it is cleared directly and the list is not searched. Otherwise
		' the matching list row loses both discharge guidance and the special-guidance flag.
		If i医療スケジュール_リスト Is Nothing Then
			Exit Sub
		End If

		Dim b既存あり As Boolean = False
		For Each wk月間医療 In i医療スケジュール_リスト
			If "" <> wk月間医療.退院時共同指導加算 Then
				If i開始日時_最新スケジュール <> wk月間医療.サービス開始日時 OrElse
					i終了日時_最新スケジュール <> wk月間医療.サービス終了日時 Then
					b既存あり = True
					Exit For
				End If
			End If

		Next

		If Not b既存あり Then
			Exit Sub
		End If
		If Not i最新スケジュール Is Nothing Then
			i最新スケジュール.退院時共同指導加算 = "" 'スケジュール修正・追加時に使用
			Exit Sub
		End If
		For Each kvp In i医療スケジュール_リスト
			If kvp.サービス開始日時 = i開始日時_最新スケジュール AndAlso kvp.サービス終了日時 = i終了日時_最新スケジュール Then
				kvp.退院時共同指導加算 = ""
				kvp.特別管理指導加算 = False
				Exit For
			End If
		Next

	End Sub

	''' <summary>
	''' Same rule for the 24-hour system addition: it is kept on the existing row and cleared from
	''' the latest one.
	''' </summary>
	Public Shared Sub s_Set24時間体制加算(ByRef i医療スケジュール_リスト As List(Of c医療_月間DB_データ), ByVal i開始日時_最新スケジュール As Date, ByVal i終了日時_最新スケジュール As Date, Optional ByRef i最新スケジュール As c医療_月間DB_データ = Nothing)
		If i医療スケジュール_リスト Is Nothing Then
			Exit Sub
		End If

		Dim b既存あり As Boolean = False
		For Each wk月間医療 In i医療スケジュール_リスト
			If "" <> wk月間医療.体制加算_２４時間 Then
				If i開始日時_最新スケジュール <> wk月間医療.サービス開始日時 OrElse
					i終了日時_最新スケジュール <> wk月間医療.サービス終了日時 Then
					b既存あり = True
					Exit For
				End If
			End If

		Next

		If Not b既存あり Then
			Exit Sub
		End If
		If Not i最新スケジュール Is Nothing Then
			i最新スケジュール.体制加算_２４時間 = "" 'スケジュール修正・追加時に使用
			Exit Sub
		End If
		For Each kvp In i医療スケジュール_リスト
			If kvp.サービス開始日時 = i開始日時_最新スケジュール AndAlso kvp.サービス終了日時 = i終了日時_最新スケジュール Then
				kvp.体制加算_２４時間 = ""
				Exit For
			End If
		Next

	End Sub

	''' <summary>
	''' Same rule for special management, so only one schedule in the list carries it.
	''' </summary>
	Public Shared Sub s_Set特別管理加算(ByRef i医療スケジュール_リスト As List(Of c医療_月間DB_データ), ByVal i開始日時_最新スケジュール As Date, ByVal i終了日時_最新スケジュール As Date, Optional ByRef i最新スケジュール As c医療_月間DB_データ = Nothing)
		If i医療スケジュール_リスト Is Nothing Then
			Exit Sub
		End If

		Dim b既存あり As Boolean = False
		For Each wk月間医療 In i医療スケジュール_リスト
			If "" <> wk月間医療.特別管理加算 Then
				If i開始日時_最新スケジュール <> wk月間医療.サービス開始日時 OrElse
					i終了日時_最新スケジュール <> wk月間医療.サービス終了日時 Then
					b既存あり = True
					Exit For
				End If
			End If

		Next

		If Not b既存あり Then
			Exit Sub
		End If
		If Not i最新スケジュール Is Nothing Then
			i最新スケジュール.特別管理加算 = "" 'スケジュール修正・追加時に使用
			Exit Sub
		End If
		For Each kvp In i医療スケジュール_リスト
			If kvp.サービス開始日時 = i開始日時_最新スケジュール AndAlso kvp.サービス終了日時 = i終了日時_最新スケジュール Then
				kvp.特別管理加算 = ""
				Exit For
			End If
		Next

	End Sub

	''' <summary>
	''' Same rule for the special-case addition.
	''' </summary>
	Public Shared Sub s_Set特別管理加算特例(ByRef i医療スケジュール_リスト As List(Of c医療_月間DB_データ), ByVal i開始日時_最新スケジュール As Date, ByVal i終了日時_最新スケジュール As Date, Optional ByRef i最新スケジュール As c医療_月間DB_データ = Nothing)
		If i医療スケジュール_リスト Is Nothing Then
			Exit Sub
		End If

		Dim b既存あり As Boolean = False
		For Each wk月間医療 In i医療スケジュール_リスト
			If "" <> wk月間医療.特別管理加算特例 Then
				If i開始日時_最新スケジュール <> wk月間医療.サービス開始日時 OrElse
					i終了日時_最新スケジュール <> wk月間医療.サービス終了日時 Then
					b既存あり = True
					Exit For
				End If
			End If

		Next

		If Not b既存あり Then
			Exit Sub
		End If
		If Not i最新スケジュール Is Nothing Then
			i最新スケジュール.特別管理加算特例 = "" 'スケジュール修正・追加時に使用
			Exit Sub
		End If
		For Each kvp In i医療スケジュール_リスト
			If kvp.サービス開始日時 = i開始日時_最新スケジュール AndAlso kvp.サービス終了日時 = i終了日時_最新スケジュール Then
				kvp.特別管理加算特例 = ""
				Exit For
			End If
		Next

	End Sub

	''' <summary>
	''' Same rule for home-patient coordination guidance, which is a Boolean and is cleared to
	''' False.
	''' </summary>
	Public Shared Sub s_Set在宅患者連携指導加算(ByRef i医療スケジュール_リスト As List(Of c医療_月間DB_データ), ByVal i開始日時_最新スケジュール As Date, ByVal i終了日時_最新スケジュール As Date, Optional ByRef i最新スケジュール As c医療_月間DB_データ = Nothing)
		If i医療スケジュール_リスト Is Nothing Then
			Exit Sub
		End If

		Dim b既存あり As Boolean = False
		For Each wk月間医療 In i医療スケジュール_リスト
			If wk月間医療.在宅患者連携指導加算 Then
				If i開始日時_最新スケジュール <> wk月間医療.サービス開始日時 OrElse
					i終了日時_最新スケジュール <> wk月間医療.サービス終了日時 Then
					b既存あり = True
					Exit For
				End If
			End If

		Next

		If Not b既存あり Then
			Exit Sub
		End If
		If Not i最新スケジュール Is Nothing Then
			i最新スケジュール.在宅患者連携指導加算 = False 'スケジュール修正・追加時に使用
			Exit Sub
		End If
		For Each kvp In i医療スケジュール_リスト
			If kvp.サービス開始日時 = i開始日時_最新スケジュール AndAlso kvp.サービス終了日時 = i終了日時_最新スケジュール Then
				kvp.在宅患者連携指導加算 = False
				Exit For
			End If
		Next

	End Sub


	''' <summary>
	''' Keeps care and medical home nursing off the same day. Each other type-13 or 63 monthly row's
	''' start day is cleared from the new row's date list when one side is medical and the other is
	''' not, and a message is shown.
	''' </summary>
	Public Sub s_Set訪問看護_介護と医療_同日算定不可(ByVal i月間スケジュール As List(Of c月間DB_データ), ByRef iNewData As c請求_基本)
		If i月間スケジュール Is Nothing OrElse iNewData Is Nothing Then
			Exit Sub
		End If
		If Not (TypeOf iNewData Is c月間スケジュール13_訪問看護) Then
			Exit Sub
		End If
		' b_is医療 is true when the new row has no medical schedule. So a medical existing row
		' blocks a new row without one, and an existing row without medical data blocks a new
		' medical row.
		Dim b_is医療 As Boolean = CType(iNewData, c月間スケジュール13_訪問看護)._医療_訪問看護スケジュール Is Nothing

		For Each kvp In i月間スケジュール
			If 13 = kvp.Intサービス種類 OrElse 63 = kvp.Intサービス種類 Then
				If iNewData.更新キー <> kvp.更新キー Then
					' Only the day of the month is compared, so the other row's start day is the
					' index cleared in row 0 of the date list.
					Dim i = fc.d日付関係.日付D_Int(kvp.サービス開始日時)
					If kvp._医療_月間DB_データ IsNot Nothing Then
						If iNewData.日付リスト.サービス日(0, i) > 0 Then
							If b_is医療 Then
								MsgBox(String.Format("{0}日は、医療保険の訪問看護を算定済みです。" & vbCrLf &
				   "同日に介護保険の訪問看護は算定できません。", fc.d日付関係.日付D_Int(kvp.サービス開始日時)))
								iNewData.日付リスト.サービス日(0, i) = 0
							End If


						End If
					Else
						If iNewData.日付リスト.サービス日(0, i) > 0 Then
							If Not b_is医療 Then
								MsgBox(String.Format("{0}日は、介護保険の訪問看護を算定済みです。" & vbCrLf &
											   "同日に医療保険の訪問看護は算定できません。", fc.d日付関係.日付D_Int(kvp.サービス開始日時)))
								iNewData.日付リスト.サービス日(0, i) = 0
							End If

						End If
					End If
				Else
					'処理不要
				End If
			End If

		Next


	End Sub

	''' <summary>
	''' スケジュールリストをもとに、該当する月単位健在の加算が存在している場合、最新開始、終了日と異なる開始・終了日時のスケジュールに該当する加算算定項目を除去する
	''' </summary>
	''' <param name="target月間DBデータ"></param>
	''' <remarks></remarks>
	Public Delegate Function DelegateIs対象の加算(ByVal target月間DBデータ As c医療_月間DB_データ) As Boolean
	''' <summary>
	''' スケジュールリストをもとに、該当する月単位健在の加算が存在している場合、最新開始、終了日と異なる開始・終了日時のスケジュールに該当する加算算定項目を除去する
	''' </summary>
	''' <param name="target月間DBデータ"></param>
	''' <remarks></remarks>
	Public Delegate Sub DelegateClear対象の加算値(ByVal target月間DBデータ As c医療_月間DB_データ)

#End Region

End Class
