' Builds one billing and schedule row for service kind 76 from a long list of settings, and can
' turn that row back into weekly or monthly database records. The constructor hands the office
' details to the c請求_基本 base and stores the flags. It then validates the input and looks up the
' service code, name and unit count through Ver4対応_サービスコード. Next it adds the row's dated detail
' lines, builds its aggregation and sort keys, and appends the additions and reductions that apply
' as separate c請求_基本 option rows in _オプション行リスト. Each option row gets its own detail lines and a
' copy of the main row's 摘要. Getオプション行リスト exposes those rows by index, and the two スケジュールから…
' functions copy the stored settings into c週間DB_データ and c月間DB_データ records.
Option Explicit On

Imports FirstCareV5
Imports TelmeVik
Imports FCLib

    ''' <summary>
    ''' [(旧　サービス内容)]
    ''' 
    ''' </summary>
    ''' <remarks>出力編集概要状況
    ''' </remarks>
    Public Class c月間スケジュール76_定期巡回随時訪問介護看護
        Inherits c請求_基本
        ''' <summary>
        ''' The shared Code… fields hold the service codes used for option rows and for a
        ''' terminal-care-only main row. This class never assigns them, so they must hold values
        ''' before any instance is built; otherwise the rows it creates carry Nothing as their code.
        ''' </summary>
        Public Shared Code緊急時訪問看護加算 As String
        Public Shared Code特別管理加算Ⅰ As String
        Public Shared Code特別管理加算Ⅱ As String
        Public Shared Code退院時共同指導加算 As String
        Public Shared Code通所利用減算１１ As String
        Public Shared Code通所利用減算１２ As String
        Public Shared Code通所利用減算１３ As String
        Public Shared Code通所利用減算１４ As String
        Public Shared Code通所利用減算１５ As String
        Public Shared Code通所利用減算２１ As String
        Public Shared Code通所利用減算２２ As String
        Public Shared Code通所利用減算２３ As String
        Public Shared Code通所利用減算２４ As String
        Public Shared Code通所利用減算２５ As String
        ''' <summary>
        ''' The constructor picks one of these by the first character of
        ''' 対象_XX_同一建物居住減算_20人以上or50人以上: "2" selects the …１ code and "3" the …２ code. The 日割
        ''' variants are used when the main row is a prorated type.
        ''' </summary>
        Public Shared Code同一建物減算１ As String
        Public Shared Code同一建物減算２ As String
        Public Shared Code同一建物減算１日割 As String
        Public Shared Code同一建物減算２日割 As String
        ''' <summary>
        ''' Used two ways. When only terminal care is billed, it replaces the main row's own code.
        ''' Otherwise it is appended as a monthly option row.
        ''' </summary>
        Public Shared Codeターミナルケア加算 As String
        ''' <summary>
        ''' Selected by the first character of 対象_XX_サービス提供体制強化: "5" gives Ⅰイ, "2" gives Ⅰロ, "3"
        ''' gives Ⅱ and "4" gives Ⅲ. Any other character adds no row.
        ''' </summary>
        Public Shared Codeサービス提供体制加算Ⅰイ As String
        Public Shared Codeサービス提供体制加算Ⅰロ As String
        Public Shared Codeサービス提供体制加算Ⅱ As String
        Public Shared Codeサービス提供体制加算Ⅲ As String
        Public Shared Code処遇改善加算Ⅰ As String
        Public Shared Code処遇改善加算Ⅱ As String
        Public Shared Code処遇改善加算Ⅲ As String
        Public Shared Code処遇改善加算Ⅳ As String
        Public Shared Code処遇改善加算Ⅴ As String
        Public Shared Code処遇改善加算Ⅰ_H2903 As String
        Public Shared Code処遇改善加算Ⅱ_H2903 As String
        Public Shared Code処遇改善加算Ⅲ_H2903 As String
        Public Shared Code処遇改善加算Ⅳ_H2903 As String
        Public Shared Code初期加算 As String
        Public Shared Code総合マネジメント体制強化加算 As String
        Public Shared Code特別地域訪問看護加算 As String
        Public Shared Code特別地域訪問看護加算日割 As String
        Public Shared Code中山間事業所加算 As String
        Public Shared Code中山間事業所加算日割 As String
        Public Shared Code中山間地域利用者加算 As String
        Public Shared Code中山間地域利用者加算日割 As String
        ''' <summary>
        ''' Indexed by _s市町村独自加算 - 1 into an array whose slot 0 is "?". For example, a value of 2
        ''' selects the １ code and a value of 11 selects the １０ code. A value of 1 adds no row, and
        ''' values above 11 fall outside the array.
        ''' </summary>
        Public Shared Code市町村独自加算１ As String
        Public Shared Code市町村独自加算２ As String
        Public Shared Code市町村独自加算３ As String
        Public Shared Code市町村独自加算４ As String
        Public Shared Code市町村独自加算５ As String
        Public Shared Code市町村独自加算６ As String
        Public Shared Code市町村独自加算７ As String
        Public Shared Code市町村独自加算８ As String
        Public Shared Code市町村独自加算９ As String
        Public Shared Code市町村独自加算１０ As String
        ''' <summary>
        ''' The prorated counterparts, chosen when the municipal addition is billed per day rather
        ''' than per month.
        ''' </summary>
        Public Shared Code市町村独自加算１日割 As String
        Public Shared Code市町村独自加算２日割 As String
        Public Shared Code市町村独自加算３日割 As String
        Public Shared Code市町村独自加算４日割 As String
        Public Shared Code市町村独自加算５日割 As String
        Public Shared Code市町村独自加算６日割 As String
        Public Shared Code市町村独自加算７日割 As String
        Public Shared Code市町村独自加算８日割 As String
        Public Shared Code市町村独自加算９日割 As String
        Public Shared Code市町村独自加算１０日割 As String
        ''' <summary>
        ''' Chosen by the first character of _s生活機能向上連携加算: "2" selects Ⅰ and "3" selects Ⅱ.
        ''' </summary>
        Public Shared Code生活機能向上連携加算Ⅰ As String
        Public Shared Code生活機能向上連携加算Ⅱ As String
        Public Shared Code特定処遇改善加算Ⅰ As String
        Public Shared Code特定処遇改善加算Ⅱ As String
        ''' <summary>
        ''' [(旧　要介護度)]
        ''' 
        ''' </summary>
        ''' <remarks>[(出力編集概要状況)]
        ''' </remarks>
        Public _要介護度 As String = ""
        ''' <summary>
        ''' [(旧　サービス種別_7A_小規模多機能)]
        ''' 
        ''' </summary>
        ''' <remarks>[(出力編集概要状況)]
        ''' </remarks>
        Public _sサービス種別 As en.定期巡回随時訪問介護看護サービス種別
        ''' <summary>
        ''' [(旧　有無_給付単位_日割り)]
        ''' 
        ''' </summary>
        ''' <remarks>[(出力編集概要状況)]
        ''' </remarks>
        Public _s有無_給付単位_日割り As Boolean = False
        ''' <summary>
        ''' [(旧　市町村独自加算)]
        ''' 
        ''' </summary>
        ''' <remarks>[(出力編集概要状況)]
        ''' </remarks>
        Public _s市町村独自加算 As Integer
        ''' <summary>
        ''' [(旧　訪問介護看護費区分)]
        ''' 
        ''' </summary>
        ''' <remarks>[(出力編集概要状況)]
        ''' </remarks>
        Public _s訪問介護看護費区分 As String
        ''' <summary>
        ''' [(旧　資格者区分)]
        ''' 
        ''' </summary>
        ''' <remarks>[(出力編集概要状況)]
        ''' </remarks>
        Public _s資格者区分 As String
        ''' <summary>
        ''' [(旧　有無_看護サービスあり)]
        ''' 
        ''' </summary>
        ''' <remarks>[(出力編集概要状況)]
        ''' </remarks>
        Public _s有無_看護サービスあり As Boolean
        ''' <summary>
        ''' [(旧　有無_ターミナルケア)]
        ''' 
        ''' </summary>
        ''' <remarks>[(出力編集概要状況)]
        ''' </remarks>
        Public _s有無_ターミナルケア As Boolean
        ''' <summary>
        ''' [(旧　有無_ターミナルケア加算のみ算定)]
        ''' 
        ''' </summary>
        ''' <remarks>[(出力編集概要状況)]
        ''' </remarks>
        Public _s有無_ターミナルケア加算のみ算定 As String = ""
        ''' <summary>
        ''' [(旧　死亡日)]
        ''' 
        ''' </summary>
        ''' <remarks>[(出力編集概要状況)]
        ''' </remarks>
        Public _s死亡日 As DateTime = New DateTime()
        ''' <summary>
        ''' [(旧　有無_緊急時訪問看護)]
        ''' 
        ''' </summary>
        ''' <remarks>[(出力編集概要状況)]
        ''' </remarks>
        Public _s有無_緊急時訪問看護 As Boolean
        ''' <summary>
        ''' [(旧　特別管理加算区分)]
        ''' 
        ''' </summary>
        ''' <remarks>[(出力編集概要状況)]
        ''' </remarks>
        Public _s特別管理加算区分 As String = ""
        ''' <summary>
        ''' [(旧　指定済み_緊急時訪問加算_FK_事業所)]
        ''' 
        ''' </summary>
        ''' <remarks>[(出力編集概要状況)]
        ''' </remarks>
        Public _s指定済み_緊急時訪問加算_FK_事業所 As String
        ''' <summary>
        ''' [(旧　指定済み_特別管理加算_FK_事業所)]
        ''' 
        ''' </summary>
        ''' <remarks>[(出力編集概要状況)]
        ''' </remarks>
        Public _s指定済み_特別管理加算_FK_事業所 As String
        ''' <summary>
        ''' [(旧　指定済み_特別管理加算_区分)]
        ''' 
        ''' </summary>
        ''' <remarks>[(出力編集概要状況)]
        ''' </remarks>
        Public _s指定済み_特別管理加算_区分 As String
        ''' <summary>
        ''' [(旧　指定済み_退院時共同指導加算_FK_事業所_1回目)]
        ''' 
        ''' </summary>
        ''' <remarks>[(出力編集概要状況)]
        ''' </remarks>
        Public _s指定済み_退院時共同指導加算_FK_事業所_1回目 As String
        ''' <summary>
        ''' [(旧　指定済み_退院時共同指導加算_サービス種類_1回目)]
        ''' 
        ''' </summary>
        ''' <remarks>[(出力編集概要状況)]
        ''' </remarks>
        Public _s指定済み_退院時共同指導加算_サービス種類_1回目 As Integer
        ''' <summary>
        ''' [(旧　指定済み_退院時共同指導加算_FK_事業所_2回目)]
        ''' 
        ''' </summary>
        ''' <remarks>[(出力編集概要状況)]
        ''' </remarks>
        Public _s指定済み_退院時共同指導加算_FK_事業所_2回目 As String
        ''' <summary>
        ''' [(旧　指定済み_退院時共同指導加算_サービス種類_2回目)]
        ''' 
        ''' </summary>
        ''' <remarks>[(出力編集概要状況)]
        ''' </remarks>
        Public _s指定済み_退院時共同指導加算_サービス種類_2回目 As Integer
        ''' <summary>
        ''' [(旧　指定済み_ターミナルケア加算_FK_事業所)]
        ''' 
        ''' </summary>
        ''' <remarks>[(出力編集概要状況)]
        ''' </remarks>
        Public _s指定済み_ターミナルケア加算_FK_事業所 As String
        ''' <summary>
        ''' [(旧　摘要_指導加算_指導日_1回目)]
        ''' 
        ''' </summary>
        ''' <remarks>[(出力編集概要状況)]
        ''' </remarks>
        Public _s摘要_指導加算_指導日_1回目 As DateTime
        ''' <summary>
        ''' [(旧　摘要_指導加算_指導日_2回目)]
        ''' 
        ''' </summary>
        ''' <remarks>[(出力編集概要状況)]
        ''' </remarks>
        Public _s摘要_指導加算_指導日_2回目 As DateTime
        ''' <summary>
        ''' [(旧　有無_通所利用減算)]
        ''' 
        ''' </summary>
        ''' <remarks>[(出力編集概要状況)]
        ''' </remarks>
        Public _s有無_通所利用減算 As Boolean
        ''' <summary>
        ''' [(旧　有無_総合マネジメント体制強化加算)]
        ''' 
        ''' </summary>
        ''' <remarks>[(出力編集概要状況)]
        ''' </remarks>
        Public _s有無_総合マネジメント体制強化加算 As String
        ''' <summary>
        ''' [(旧　生活機能向上連携加算)]
        ''' 
        ''' </summary>
        ''' <remarks>[(出力編集概要状況)]
        ''' </remarks>
        Public _s生活機能向上連携加算 As String
        ''' <summary>
        ''' [(旧　週間データ用_曜日)]
        ''' 
        ''' </summary>
        ''' <remarks>[(出力編集概要状況)]
        ''' </remarks>
        Public _週間データ用_曜日 As String = ""
        ''' <summary>
        ''' [(旧　オプション行リスト)]
        ''' 
        ''' </summary>
        ''' <remarks>[(出力編集概要状況)]
        ''' </remarks>
        Public _オプション行リスト As List(Of c請求_基本) = New List(Of c請求_基本)()
        '保険者減算との関係で、6X系は、not 減算ではない
        Sub New(
iサービス種類_番号 As Integer, isErrAssertなし As Boolean, i更新キー As String, iCash事業所情報 As cCashJigyosyo, i公費リスト As List(Of c請求_公費情報), i要介護度 As String,
iサービス開始_日時 As DateTime, iサービス終了_日時 As DateTime, i訪問介護看護費区分 As String, iサービス種別 As en.定期巡回随時訪問介護看護サービス種別, is看護サービス As Boolean, i資格者区分 As String, i有無_ターミナルケア As String, i有無_ターミナルケアのみ算定 As String, i死亡日 As DateTime,
i有無_緊急時加算 As String, i特別管理加算区分 As String, i指定済み_緊急時訪問加算_FK_事業所 As String, i指定済み_特別管理加算_FK_事業所 As String, i指定済み_特別管理加算_区分 As String,
i指定済み_退院時共同指導加算_FK_事業所_1回目 As String, i指定済み_退院時共同指導加算_サービス種類_1回目 As Integer, i摘要_指導加算_指導日_1回目 As Date, i指定済み_退院時共同指導加算_FK_事業所_2回目 As String, i指定済み_退院時共同指導加算_サービス種類_2回目 As Integer, i摘要_指導加算_指導日_2回目 As Date, i指定済み_ターミナルケア加算_FK_事業所 As String,
i有無_給付単位_日割り As Boolean, i日割_開始日 As Integer, i日割_終了日 As Integer, ByRef i日割_月間リスト() As String, i市町村独自加算 As Integer, i通所利用減算 As String, i総合マネジメント体制強化加算 As String,
iIs中山間地域事業所 As Boolean, iIs中山間地域利用者 As Boolean, i施設区分 As String, iサービス提供体制強化加算 As String, i処遇改善加算 As String, i生活機能向上連携加算 As String, i同一建物居住減算 As String, iFK_利用者 As String, i特定処遇改善加算 As String
        )
            ' Office identity, the concatenated address, and the per-service discount and regional
            ' addition come from iCash事業所情報. The per-service values are looked up by iサービス種類_番号.
            ' All later checks read office fields such as FK_事業所 and 事業所番号 back through the base
            ' class.
            MyBase.New(i更新キー, iCash事業所情報.PK_サービス事業者, iCash事業所情報.事業所番号, iCash事業所情報.地域区分, iCash事業所情報.事業区分, iCash事業所情報.GetMeisyoByService(), _
                           iCash事業所情報.GetKobetuMeisyo(iサービス種類_番号), iCash事業所情報.名称, iCash事業所情報.住所_郵便番号, iCash事業所情報.住所_都道府県 & iCash事業所情報.住所_市区町村 & iCash事業所情報.住所_その他 & iCash事業所情報.住所_その他2, iCash事業所情報.TEL, iCash事業所情報.FAX, iCash事業所情報.GetKobetuWaribiki(iサービス種類_番号), "", iCash事業所情報.GetKobetuTokutiKasan(iサービス種類_番号), _
                           iIs中山間地域事業所, iIs中山間地域利用者, iサービス提供体制強化加算, False, i処遇改善加算,
                           i特定処遇改善加算,
                           i同一建物居住減算, en.送迎減算.不明, "", CStr(iサービス種類_番号), iFK_利用者, iサービス開始_日時)

            Dim サービス種類 As String = c請求_基本.Getサービス種類名称(iサービス種類_番号, en.Getサービス種類名称_オプション.番号つき)
            _s訪問介護看護費区分 = i訪問介護看護費区分
            _s有無_看護サービスあり = is看護サービス
            Me._sサービス種別 = iサービス種別
            ' Monthly-cap is the default. It is replaced further down for the 初期加算, 通所利用減算 and
            ' 同一建物減算日割 kinds.
            Me.算定単位 = en.スケジュール_算定単位.月1回限度 'あとで上書き1回か回数か。。
            _要介護度 = i要介護度
            Me.サービス開始_日時 = iサービス開始_日時
            Me.サービス終了_日時 = iサービス終了_日時
            _s有無_給付単位_日割り = i有無_給付単位_日割り

            ' Only a prorated row gets day bounds. Its day count is inclusive: start day 10 and
            ' end day 20 give 11 days. A start day of 0 forces the count to 0. The 初期加算 kind is
            ' never marked as a prorated type, even when proration is requested.
            If _s有無_給付単位_日割り Then
                Me.Is日割タイプ = Me._sサービス種別 <> en.定期巡回随時訪問介護看護サービス種別.初期加算
                Me.日割_サービス開始日付 = i日割_開始日
                Me.日割_サービス終了日付 = i日割_終了日
                Me.日割_日数 = i日割_終了日 - i日割_開始日 + 1
                If i日割_開始日 = 0 Then
                    Me.日割_日数 = 0
                End If
            End If
            ' The month list is stored whether or not proration is on.
            Me.日割_月間リスト = i日割_月間リスト

            _s資格者区分 = i資格者区分
            ' The flag counts as on only when its numeric value is 2, as with "2.あり". Terminal
            ' care is also switched off unless this row's office is the designated terminal-care
            ' office, and an empty office key always switches it off.
            _s有無_ターミナルケア = 2 = fc.ToInt(i有無_ターミナルケア)
            _s有無_ターミナルケア加算のみ算定 = i有無_ターミナルケアのみ算定
            If "" = Me.FK_事業所 OrElse Me.FK_事業所 <> i指定済み_ターミナルケア加算_FK_事業所 Then
                _s有無_ターミナルケア = False
            End If
            ' The death date is kept only while terminal care is still on. Later code relies on
            ' this: a non-null _s死亡日 implies the terminal-care flag.
            _s死亡日 = Nothing
            If _s有無_ターミナルケア Then
                _s死亡日 = i死亡日
            End If


            ' Emergency visits follow the same rule: a value of 2, plus a match with the
            ' designated emergency office.
            _s有無_緊急時訪問看護 = 2 = fc.ToInt(i有無_緊急時加算)
            If "" = Me.FK_事業所 OrElse Me.FK_事業所 <> i指定済み_緊急時訪問加算_FK_事業所 Then
                _s有無_緊急時訪問看護 = False
            End If
            ' The class of the special-management addition comes from the designated class. It
            ' falls back to "1.なし" when this office is not the designated one, so no addition row
            ' is built later.
            Me._s特別管理加算区分 = i指定済み_特別管理加算_区分
            If "" = Me.FK_事業所 OrElse Me.FK_事業所 <> i指定済み_特別管理加算_FK_事業所 Then
                Me._s特別管理加算区分 = "1.なし"
            End If
            _s指定済み_特別管理加算_区分 = i指定済み_特別管理加算_区分

            Dim is特管時訪問ok As Boolean = False
            If Me.FK_事業所 = i指定済み_緊急時訪問加算_FK_事業所 Then
                is特管時訪問ok = True
            End If

            _s指定済み_緊急時訪問加算_FK_事業所 = i指定済み_緊急時訪問加算_FK_事業所
            _s指定済み_特別管理加算_FK_事業所 = i指定済み_特別管理加算_FK_事業所
            _s指定済み_退院時共同指導加算_FK_事業所_1回目 = i指定済み_退院時共同指導加算_FK_事業所_1回目
            _s指定済み_退院時共同指導加算_サービス種類_1回目 = i指定済み_退院時共同指導加算_サービス種類_1回目
            Me._s摘要_指導加算_指導日_1回目 = i摘要_指導加算_指導日_1回目
            _s指定済み_退院時共同指導加算_FK_事業所_2回目 = i指定済み_退院時共同指導加算_FK_事業所_2回目
            _s指定済み_退院時共同指導加算_サービス種類_2回目 = i指定済み_退院時共同指導加算_サービス種類_2回目
            Me._s摘要_指導加算_指導日_2回目 = i摘要_指導加算_指導日_2回目

            _s指定済み_ターミナルケア加算_FK_事業所 = i指定済み_ターミナルケア加算_FK_事業所
            Me._s摘要_指導加算_指導日_1回目 = i摘要_指導加算_指導日_1回目
            Me._s摘要_指導加算_指導日_2回目 = i摘要_指導加算_指導日_2回目

            ' Stored as a boolean here. The DB-record functions turn it back into "2.あり" or
            ' "1.なし".
            Me._s有無_通所利用減算 = 2 = fc.ToInt(i通所利用減算)
            Me._s有無_総合マネジメント体制強化加算 = i総合マネジメント体制強化加算
            Me._s生活機能向上連携加算 = i生活機能向上連携加算
            Me._s市町村独自加算 = mAdo.Null2Int(i市町村独自加算)

            ' ErrMsg is reset before validation. In assert mode, the first failing check writes a
            ' message here and returns.
            ErrMsg = ""

            ' Set when a start date exists and the care level is none of 要介護１ to 要介護５; for
            ' example, "要支援２" is flagged. With a null start date this check never fires.
            Dim is要介護度_選択無し As Boolean = Not mAdo.isNullDate(iサービス開始_日時) AndAlso i要介護度 <> "要介護１"
            is要介護度_選択無し = is要介護度_選択無し AndAlso i要介護度 <> "要介護２"
            is要介護度_選択無し = is要介護度_選択無し AndAlso i要介護度 <> "要介護３"
            is要介護度_選択無し = is要介護度_選択無し AndAlso i要介護度 <> "要介護４"
            is要介護度_選択無し = is要介護度_選択無し AndAlso i要介護度 <> "要介護５"

            If is要介護度_選択無し Then
                Call Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_要介護度)
            End If

            Dim isサービス未指定 As Boolean = iCash事業所情報.PK_サービス事業者 = ""
            Dim is開始_未指定 As Boolean = mAdo.isNullDate(iサービス開始_日時)
            ' A missing end time is flagged, and so is an end that precedes the start.
            Dim is終了_未指定 As Boolean = mAdo.isNullDate(iサービス終了_日時) OrElse iサービス開始_日時 > iサービス終了_日時
            ' True only when the argument is present and empty. Nothing is not flagged.
            Dim is特別管理加算区分_未指定 As Boolean = Not (IsNothing(i特別管理加算区分) OrElse i特別管理加算区分 <> "")

            ' Assert mode stops at the first problem with a message, leaving the row without a
            ' service code or option rows. The 初期加算, 通所利用減算 and 同一建物減算日割 kinds skip the time
            ' checks and the special-management check.
            If isErrAssertなし Then
                If is要介護度_選択無し Then
                    ErrMsg = "指定の日付は、要介護度が異なるためスケジュールできません"
                    Exit Sub
                End If
                If isサービス未指定 Then
                    ErrMsg = "事業所を指定してください"
                    Exit Sub
                End If
                If _sサービス種別 = en.定期巡回随時訪問介護看護サービス種別.初期加算 OrElse _sサービス種別 = en.定期巡回随時訪問介護看護サービス種別.通所利用減算 Then
                ElseIf _sサービス種別 = en.定期巡回随時訪問介護看護サービス種別.同一建物減算日割１ OrElse
                _sサービス種別 = en.定期巡回随時訪問介護看護サービス種別.同一建物減算日割２ Then
                Else
                    If is開始_未指定 Then
                        ErrMsg = "開始時間を指定してください"
                        Exit Sub
                    End If
                    If is終了_未指定 Then
                        ErrMsg = "終了時間を指定してください"
                        Exit Sub
                    End If
                    If is特別管理加算区分_未指定 Then
                        ErrMsg = "特別管理加算のⅠかⅡを選択してください"
                        Exit Sub
                    End If
                End If
            Else
                ' Outside assert mode, each problem is recorded as an error code and construction
                ' carries on, so one row can hold several codes.
                If isサービス未指定 Then
                    Call Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_事業所未指定)
                End If
                If is開始_未指定 Then
                    Call Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス開始_日時)
                End If
                If is終了_未指定 Then
                    Call Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス終了_日時)
                End If

            End If
            Dim sCash事業所情報 As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(Me.FK_事業所)

            Dim key_sv As String = ""
            Dim key_service_code As String = ""
            Dim エラーメッセージ As String = ""
            Dim 単位数 As Integer = 0

            ' Fills key_sv with a service name, key_service_code with a code, and エラーメッセージ. These
            ' come from the fee category, kind, care level, qualification, prorated day count,
            ' same-building setting and period.
            Call Ver4対応_サービスコード.Get_76_ServiceCode(_s訪問介護看護費区分, _sサービス種別, _要介護度, _s資格者区分, 日割_日数, i同一建物居住減算, サービス開始_日時, サービス終了_日時, key_sv, key_service_code, エラーメッセージ)
            ' In assert mode, a lookup message ends the work here, so no code, detail lines or
            ' option rows are set. Otherwise the message is ignored, and an empty code is recorded
            ' as an error instead.
            If isErrAssertなし And エラーメッセージ <> "" Then
                ErrMsg = エラーメッセージ
            Else
                If "" = key_service_code Then
                    Call Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービスコード)
                End If
                Me.サービスコード = key_service_code
                Me.サービス名称 = key_sv


                ' The master name and unit count are looked up by the start date and the key
                ' サービス種類 & サービスコード. An empty name or a zero unit count each record their own error
                ' code.
                Call Ver4対応_サービスコード.GetKaigoMasterNameAndTanniSu_73(サービス開始_日時, Me.サービス種類 & Me.サービスコード, key_sv, 単位数, "")
                If "" = key_sv Then
                    Call Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス名称取得不可)
                End If
                If 0 = 単位数 Then
                    Call Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス単位数取得不可)
                End If
                Me.サービス単位数 = 単位数
                ' A nonzero per-service discount is appended to 摘要 as a percentage; a rate of 10
                ' adds "10%". The note is cleared when the unit count is negative.
                If 0.0 <> iCash事業所情報.GetKobetuWaribiki(iサービス種類_番号) Then
                    摘要 &= iCash事業所情報.GetKobetuWaribiki(iサービス種類_番号) & "%"
                    If 0 > Me.サービス単位数 Then
                        Me.摘要 = "" 'ウェヒヒヒヒヒヒ　20120304
                    End If
                End If

                ' Only-terminal-care is read from the first character being "2". The main row then
                ' becomes the terminal-care code with its own name and units, and the death date
                ' is appended to 摘要 after a "/" when 摘要 is not empty.
                Me.Isターミナルケア加算のみ算定 = "2" = Mid(_s有無_ターミナルケア加算のみ算定, 1, 1) 'strケアプラン作成区分から取得
                If Me.Isターミナルケア加算のみ算定 Then
                    Me.サービスコード = Codeターミナルケア加算
                    Call Ver4対応_サービスコード.GetKaigoMasterNameAndTanniSu(Me.サービス開始_日時, iサービス種類_番号 & Codeターミナルケア加算, key_sv, 単位数)
                    Me.サービス名称 = key_sv
                    Me.サービス単位数 = 単位数
                    If "" <> Me.摘要 Then
                        Me.摘要 += "/"
                    End If
                    Me.摘要 += fc.d日付関係.__西暦YYYYMMDD_内部用(_s死亡日)
                End If


                ' Only the 初期加算 kind is marked as a period schedule.
                If _sサービス種別 = en.定期巡回随時訪問介護看護サービス種別.初期加算 Then
                    Me.Is小規模多機能_期間_スケジュール = True
                End If

                ' In the end, 初期加算 is capped at 30 days a month, and the 通所利用減算 and 同一建物減算日割 kinds
                ' are counted per day. Other kinds keep the monthly default set earlier.
                If _sサービス種別 = en.定期巡回随時訪問介護看護サービス種別.初期加算 Then
                    Me.算定単位 = en.スケジュール_算定単位.一回につき
                    Me.算定単位 = en.スケジュール_算定単位.月30日限度
                ElseIf en.定期巡回随時訪問介護看護サービス種別.通所利用減算 = _sサービス種別 Then
                    Me.算定単位 = en.スケジュール_算定単位.一日につき
                ElseIf en.定期巡回随時訪問介護看護サービス種別.同一建物減算日割１ = _sサービス種別 _
                        OrElse en.定期巡回随時訪問介護看護サービス種別.同一建物減算日割２ = _sサービス種別 Then
                    Me.算定単位 = en.スケジュール_算定単位.一日につき
                End If


                ' The public-expense list is adjusted for this service type before any detail
                ' lines are added. The same adjusted list is then shared by the main row and every
                ' option row.
                Dim s公費リスト As List(Of c請求_公費情報) = c請求_基本.Adj公費リスト(iサービス種類_番号, i公費リスト)
                Dim 年, 月 As Integer

                年 = fc.d日付関係.西暦Y_Int(Me.サービス開始_日時)
                月 = fc.d日付関係.西暦M_Int(Me.サービス開始_日時)


                ' The detail-line range defaults to the full service period.
                Dim dt日割開始 As DateTime = サービス開始_日時
                Dim dt日割終了 As DateTime = サービス終了_日時

                ' Rows flagged as 7X initial-addition or standalone reduction rows keep the raw
                ' period even when prorated.
                If Me.Is地域密着型_7X_初期加算行 OrElse Me.Is地域密着型_7X_減算独立行 Then
                Else
                    ' Prorated rows rebuild the range from day numbers within the start month;
                    ' with year Y, month M and start day 5, the start becomes DateSerial(Y, M, 5).
                    ' A day of 0 leaves that end as Nothing.
                    If Me.Is日割タイプ Then '7Xは、ここではまだon
                        If 0 = i日割_開始日 Then
                            dt日割開始 = Nothing
                        Else
                            dt日割開始 = DateSerial(年, 月, i日割_開始日)
                        End If
                        If 0 = i日割_終了日 Then
                            dt日割終了 = Nothing
                        Else

                            dt日割終了 = DateSerial(年, 月, i日割_終了日)
                        End If
                    End If
                End If

                ' The main row's detail lines use the possibly prorated range and pass False for
                ' the final flag. Monthly option rows below pass True with the full period.
                c請求_基本.Add明細行_日付リスト(Me, dt日割開始, dt日割終了, Integer.MinValue, s公費リスト, False) '20151021

                ' key_sv is reused here as the middle segment of the aggregation key. Ordinary
                ' rows use ".1.1.", and the reduction and initial kinds use ".2.7", ".2.8" or
                ' ".2.9". The full key reads 事業所番号, segment, サービス種類, ".", code, ".", start HM,
                ' ".", end HM.
                key_sv = ".1.1."

                If _sサービス種別 = en.定期巡回随時訪問介護看護サービス種別.通所利用減算 Then
                    key_sv = ".2.7"
                ElseIf _sサービス種別 = en.定期巡回随時訪問介護看護サービス種別.初期加算 Then
                    key_sv = ".2.8"
                ElseIf _sサービス種別 = en.定期巡回随時訪問介護看護サービス種別.同一建物減算日割１ OrElse
                    _sサービス種別 = en.定期巡回随時訪問介護看護サービス種別.同一建物減算日割２ Then
                    key_sv = ".2.9"
                End If


                利用提供票用集計キー = Me.事業所番号 & key_sv & Me.サービス種類 & "." & Me.サービスコード & "." & fc.d日付関係.時間HM(Me.サービス開始_日時, False) & "." & fc.d日付関係.時間HM(Me.サービス終了_日時, False)

                ' The initial and reduction kinds get a "1.23:59." prefix. In string order this
                ' places them after timed rows whose start text sorts below "23:59".
                key_sv = "1."
                If _sサービス種別 = en.定期巡回随時訪問介護看護サービス種別.初期加算 OrElse _sサービス種別 = en.定期巡回随時訪問介護看護サービス種別.通所利用減算 Then
                    key_sv = "1.23:59."
                ElseIf _sサービス種別 = en.定期巡回随時訪問介護看護サービス種別.同一建物減算日割１ OrElse
            _sサービス種別 = en.定期巡回随時訪問介護看護サービス種別.同一建物減算日割２ Then
                    key_sv = "1.23:59."
                End If
                画面表示用ソートキー = key_sv & fc.d日付関係.時間HM(Me.サービス開始_日時, False) & "." & fc.d日付関係.時間HM(Me.サービス終了_日時, False) & "." & iサービス種類_番号 & "." & Me.FK_事業所
                'p定期横断項目
                '特段の定義ＩＤなし

                If Me.Is地域密着型_7X_初期加算行 OrElse Me.Is地域密着型_7X_減算独立行 Then
                    'ここでは、摘要は、パラメータ要件で、してる_20150701
                Else

                    ' Option rows share the ".1.2." segment, so their aggregation keys sit right
                    ' after the main row's ".1.1." keys for the same office and service type.
                    Dim sort_key As String = ".1.2."
                    Dim オプションサービスコード As String = ""
                    Dim is市町村独自加算日割 As Boolean
                    ' A value of 1 means none, and 2 or more selects a municipal addition code.
                    If 1 < _s市町村独自加算 Then '1.なし,2.1,3,2,4.3

                        ' The municipal addition is prorated only when the main row is prorated
                        ' and the insurer does not exclude prorating for this user at the start
                        ' date.
                        is市町村独自加算日割 = Is日割タイプ
                        If Is日割タイプ Then

                            If get市町村独自加算の日割算定無From保険者(サービス開始_日時, iFK_利用者) Then
                                is市町村独自加算日割 = False
                            End If
                        Else
                        End If
                        If is市町村独自加算日割 Then '20151126修正
                            オプションサービスコード = (New String() {"?", Code市町村独自加算１日割, Code市町村独自加算２日割, Code市町村独自加算３日割, Code市町村独自加算４日割, Code市町村独自加算５日割, Code市町村独自加算６日割, Code市町村独自加算７日割, Code市町村独自加算８日割, Code市町村独自加算９日割, Code市町村独自加算１０日割})(_s市町村独自加算 - 1)
                        Else
                            オプションサービスコード = (New String() {"?", Code市町村独自加算１, Code市町村独自加算２, Code市町村独自加算３, Code市町村独自加算４, Code市町村独自加算５, Code市町村独自加算６, Code市町村独自加算７, Code市町村独自加算８, Code市町村独自加算９, Code市町村独自加算１０})(_s市町村独自加算 - 1)
                        End If
                        ' Every option row is a child c請求_基本 built from this row, with its own
                        ' code, aggregation key and monthly unit. It is stored in order in
                        ' _オプション行リスト.
                        Dim c As New c請求_基本(Me, オプションサービスコード, Me.事業所番号 & sort_key & Me.サービス種類 & "." & オプションサービスコード, en.スケジュール_算定単位.一月につき)
                        Me._オプション行リスト.Add(c)
                        ' A prorated option row takes the same prorated range and flag as the main
                        ' row. A monthly one spans the full period with True.
                        If is市町村独自加算日割 Then
                            c.Is日割タイプ = Me.Is日割タイプ

                            c請求_基本.Add明細行_日付リスト(c, dt日割開始, dt日割終了, Integer.MinValue, s公費リスト, False) '20151021
                        Else
                            c請求_基本.Add明細行_日付リスト(c, Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, s公費リスト, True) '20151021
                        End If
                        Me._オプション行リスト(_オプション行リスト.Count - 1).摘要 = Me.摘要 'ウェヒッヒヒヒヒヒ　20120304

                    End If

                    ' Emergency visits, special management, terminal care and discharge guidance
                    ' are added only for rows with nursing service. The same-building, management,
                    ' function-linkage and service-system rows further down do not depend on
                    ' nursing.
                    If _s有無_看護サービスあり Then
                        If _s有無_緊急時訪問看護 Then
                            オプションサービスコード = Code緊急時訪問看護加算
                            Me._オプション行リスト.Add(New c請求_基本(Me, オプションサービスコード, Me.事業所番号 & sort_key & Me.サービス種類 & "." & オプションサービスコード, en.スケジュール_算定単位.一月につき))
                            Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, s公費リスト, True)
                            Me._オプション行リスト(_オプション行リスト.Count - 1).摘要 = Me.摘要
                        End If
                        ' The numeric value read from the stored class selects the row: 2 gives Ⅰ,
                        ' 3 gives Ⅱ, and 1, as in "1.なし", gives none.
                        If 2 <= fc.ToInt(Me._s特別管理加算区分) Then
                            オプションサービスコード = Code特別管理加算Ⅰ
                            If 3 = fc.ToInt(Me._s特別管理加算区分) Then
                                オプションサービスコード = Code特別管理加算Ⅱ
                            End If

                            Me._オプション行リスト.Add(New c請求_基本(Me, オプションサービスコード, Me.事業所番号 & sort_key & Me.サービス種類 & "." & オプションサービスコード, en.スケジュール_算定単位.一月につき))
                            Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, s公費リスト, True)
                            Me._オプション行リスト(_オプション行リスト.Count - 1).摘要 = Me.摘要
                        End If

                        ' When only terminal care is billed, the main row already carries that
                        ' code, so no separate terminal-care option row is added.
                        If Not Me.Isターミナルケア加算のみ算定 Then
                            If _s有無_ターミナルケア Then
                                オプションサービスコード = Codeターミナルケア加算



                                Me._オプション行リスト.Add(New c請求_基本(Me, オプションサービスコード, Me.事業所番号 & sort_key & Me.サービス種類 & "." & オプションサービスコード, en.スケジュール_算定単位.一月につき))
                                Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, s公費リスト, True)
                            End If
                            ' A non-null death date implies terminal care stayed on, so the last
                            ' option row at this point is the terminal-care row just added. Its
                            ' note receives the main 摘要 plus "/" and the date.
                            If Not mAdo.isNullDate(Me._s死亡日) Then
                                If 0 < _オプション行リスト.Count Then
                                    '★ターミナルケアの場合　オプションの摘要に死亡日を付加
                                    Me._オプション行リスト(_オプション行リスト.Count - 1).摘要 = Me.摘要
                                    If "" <> Me._オプション行リスト(_オプション行リスト.Count - 1).摘要 Then
                                        Me._オプション行リスト(_オプション行リスト.Count - 1).摘要 &= "/"
                                    End If
                                    Me._オプション行リスト(_オプション行リスト.Count - 1).摘要 &= fc.d日付関係.__西暦YYYYMMDD_内部用(Me._s死亡日)
                                End If
                            End If

                        End If

                        ' Works as a bit flag. It gets 1 when the first guidance record matches
                        ' this service type and office, 2 when the second one matches, and 3 when
                        ' both match.
                        Dim i指導種別 As Integer = 0 '0:なし, 1-A, 2-B, 3-A,B
                        If intサービス種類 = _s指定済み_退院時共同指導加算_サービス種類_1回目 AndAlso FK_事業所 = _s指定済み_退院時共同指導加算_FK_事業所_1回目 Then
                            i指導種別 = 1
                        End If
                        If intサービス種類 = _s指定済み_退院時共同指導加算_サービス種類_2回目 AndAlso FK_事業所 = _s指定済み_退院時共同指導加算_FK_事業所_2回目 Then
                            i指導種別 += 2
                        End If

                        If 1 <= i指導種別 Then
                            Dim 算定単位 As en.スケジュール_算定単位 = en.スケジュール_算定単位.一月につき
                            オプションサービスコード = Code退院時共同指導加算
                            Me._オプション行リスト.Add(New c請求_基本(Me, オプションサービスコード, Me.事業所番号 & sort_key & Me.サービス種類 & "." & オプションサービスコード, 算定単位))

                            ' A single match bills one time and uses that record's date. When both
                            ' match, the row bills twice and lists both dates.
                            Dim i回数 As Integer = 1
                            Dim dt1 As DateTime '20180417 備考としても出す
                            Dim dt2 As DateTime
                            If intサービス種類 = _s指定済み_退院時共同指導加算_サービス種類_1回目 AndAlso FK_事業所 = _s指定済み_退院時共同指導加算_FK_事業所_1回目 Then
                                dt1 = _s摘要_指導加算_指導日_1回目
                            ElseIf intサービス種類 = _s指定済み_退院時共同指導加算_サービス種類_2回目 AndAlso FK_事業所 = _s指定済み_退院時共同指導加算_FK_事業所_2回目 Then
                                dt1 = _s摘要_指導加算_指導日_2回目
                            End If
                            If 3 = i指導種別 Then
                                i回数 = 2

                                dt1 = _s摘要_指導加算_指導日_1回目
                                dt2 = _s摘要_指導加算_指導日_2回目
                            End If
                            ' The count is set on the option row and also passed to Add明細行_日付リスト,
                            ' which receives it as the billing count for the month.
                            Me._オプション行リスト(_オプション行リスト.Count - 1).月単位の算定時の回数 = i回数
                            Call c請求_基本.Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, , s公費リスト, True, i回数)
                            ' The note lists guidance dates as MMDD, separated by ",". The second
                            ' date is added only when it is not null, and the list follows the
                            ' main 摘要 after a "/".
                            Dim str退院時履歴 As String
                            str退院時履歴 = fc.d日付関係.__西暦MMDD_内部用(dt1)
                            If mAdo.isNullDate(dt2) Then
                            Else
                                str退院時履歴 &= "," & fc.d日付関係.__西暦MMDD_内部用(dt2)
                            End If
                            Me._オプション行リスト(_オプション行リスト.Count - 1).摘要 = Me.摘要 'ウェヒッヒヒヒヒヒ　20120304
                            If "" <> Me._オプション行リスト(_オプション行リスト.Count - 1).摘要 Then
                                Me._オプション行リスト(_オプション行リスト.Count - 1).摘要 &= "/"
                            End If
                            Me._オプション行リスト(_オプション行リスト.Count - 1).摘要 &= str退院時履歴

                        End If

                    End If
                    ' The same-building reduction applies when the stored setting starts with "2"
                    ' or "3". It is prorated with the main row when the main row is a prorated
                    ' type.
                    If "2" = Mid(対象_XX_同一建物居住減算_20人以上or50人以上, 1, 1) _
                           OrElse "3" = Mid(対象_XX_同一建物居住減算_20人以上or50人以上, 1, 1) Then
                        Dim 減算行 As c請求_基本
                        If Me.Is日割タイプ Then
                            If "2" = Mid(対象_XX_同一建物居住減算_20人以上or50人以上, 1, 1) Then
                                オプションサービスコード = Code同一建物減算１日割
                            Else
                                オプションサービスコード = Code同一建物減算２日割
                            End If
                        Else
                            If "2" = Mid(対象_XX_同一建物居住減算_20人以上or50人以上, 1, 1) Then
                                オプションサービスコード = Code同一建物減算１
                            Else
                                オプションサービスコード = Code同一建物減算２
                            End If
                        End If
                        減算行 = New c請求_基本(Me, オプションサービスコード, Me.事業所番号 & sort_key & Me.サービス種類 & "." & オプションサービスコード, en.スケジュール_算定単位.一月につき)
                        Me._オプション行リスト.Add(減算行)
                        If Me.Is日割タイプ Then
                            減算行.Is日割タイプ = Me.Is日割タイプ
                            c請求_基本.Add明細行_日付リスト(減算行, dt日割開始, dt日割終了, Integer.MinValue, s公費リスト, False) '20151021
                        Else
                            c請求_基本.Add明細行_日付リスト(減算行, Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, s公費リスト, True) '20151021
                        End If
                        Me._オプション行リスト(_オプション行リスト.Count - 1).摘要 = ""  'ウェヒッヒヒヒヒヒ　20120304
                        Me._オプション行リスト(_オプション行リスト.Count - 1).摘要 = Me.摘要 'ウェヒッヒヒヒヒヒ　20120304
                    End If

                    ' An integrated management addition is added when the setting's first
                    ' character is "2".
                    If "2" = Mid(_s有無_総合マネジメント体制強化加算, 1, 1) Then
                        オプションサービスコード = Code総合マネジメント体制強化加算
                        Me._オプション行リスト.Add(New c請求_基本(Me, オプションサービスコード, Me.事業所番号 & sort_key & Me.サービス種類 & "." & オプションサービスコード, en.スケジュール_算定単位.一月につき))
                        Call c請求_基本.Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, s公費リスト, True)

                        Me._オプション行リスト(_オプション行リスト.Count - 1).摘要 = Me.摘要
                    End If
                    ' A function-linkage addition is added when the setting starts with "2" or
                    ' "3". The first character chooses between the two codes.
                    If "2" = Mid(_s生活機能向上連携加算, 1, 1) _
                       OrElse "3" = Mid(_s生活機能向上連携加算, 1, 1) Then

                        If "2" = Mid(_s生活機能向上連携加算, 1, 1) Then
                            オプションサービスコード = Code生活機能向上連携加算Ⅰ
                        Else
                            オプションサービスコード = Code生活機能向上連携加算Ⅱ
                        End If
                        Me._オプション行リスト.Add(New c請求_基本(Me, オプションサービスコード, Me.事業所番号 & sort_key & Me.サービス種類 & "." & オプションサービスコード, en.スケジュール_算定単位.一月につき))
                        Call c請求_基本.Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, s公費リスト, True)
                        Me._オプション行リスト(_オプション行リスト.Count - 1).摘要 = Me.摘要
                    End If


                    ''★'7Xは、一応、常に、加算日扱い
                    If "5" = Mid(対象_XX_サービス提供体制強化, 1, 1) Then
                        オプションサービスコード = Codeサービス提供体制加算Ⅰイ
                        Me._オプション行リスト.Add(New c請求_基本(Me, オプションサービスコード, Me.事業所番号 & sort_key & Me.サービス種類 & "." & オプションサービスコード, en.スケジュール_算定単位.一月につき))
                        Call c請求_基本.Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, s公費リスト, True)


                        Me._オプション行リスト(_オプション行リスト.Count - 1).摘要 = Me.摘要 'ウェヒッヒヒヒ  20120304
                    End If
                    If "2" = Mid(対象_XX_サービス提供体制強化, 1, 1) Then
                        オプションサービスコード = Codeサービス提供体制加算Ⅰロ
                        Me._オプション行リスト.Add(New c請求_基本(Me, オプションサービスコード, Me.事業所番号 & sort_key & Me.サービス種類 & "." & オプションサービスコード, en.スケジュール_算定単位.一月につき))
                        Call c請求_基本.Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, s公費リスト, True)
                        Me._オプション行リスト(_オプション行リスト.Count - 1).摘要 = Me.摘要 'ウェヒッヒヒヒ  20120304
                    End If
                    If "3" = Mid(対象_XX_サービス提供体制強化, 1, 1) Then
                        オプションサービスコード = Codeサービス提供体制加算Ⅱ
                        Me._オプション行リスト.Add(New c請求_基本(Me, オプションサービスコード, Me.事業所番号 & sort_key & Me.サービス種類 & "." & オプションサービスコード, en.スケジュール_算定単位.一月につき))
                        Call c請求_基本.Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, s公費リスト, True)

                        Me._オプション行リスト(_オプション行リスト.Count - 1).摘要 = Me.摘要 'ウェヒッヒヒヒ  20120304

                    End If
                    If "4" = Mid(対象_XX_サービス提供体制強化, 1, 1) Then
                        オプションサービスコード = Codeサービス提供体制加算Ⅲ
                        Me._オプション行リスト.Add(New c請求_基本(Me, オプションサービスコード, Me.事業所番号 & sort_key & Me.サービス種類 & "." & オプションサービスコード, en.スケジュール_算定単位.一月につき))
                        Call c請求_基本.Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, s公費リスト, True)
                        Me._オプション行リスト(_オプション行リスト.Count - 1).摘要 = Me.摘要 'ウェヒッヒ  20120304
                    End If

                End If

            End If


        End Sub

        ''' <summary>
        ''' Returns the option row at the given index, or Nothing when the index is out of range.
        ''' Callers can therefore read from 0 upward until Nothing comes back.
        ''' </summary>
        Public Overrides Function Getオプション行リスト(i行番号 As Integer) As c請求_基本

            If 0 <= i行番号 AndAlso i行番号 < _オプション行リスト.Count Then
                Return _オプション行リスト(i行番号)
            End If
            Return Nothing
        End Function
        ''' <summary>
        ''' Copies this row's settings into a weekly record. Booleans become "2.あり" or "1.なし", and
        ''' the kind becomes its numeric value, a ".", then its enum name.
        ''' </summary>
        Public Overrides Function スケジュールから週間DBデータ設定() As c週間DB_データ

            Dim curr週間DB_データ作成 As New c週間DB_データ
            With curr週間DB_データ作成
                .対象_サービス種類 = Me.サービス種類
                .対象_XX_同一建物居住減算 = Me.対象_XX_同一建物居住減算
                .対象_76_訪問介護看護_訪問介護看護費区分 = Me._s訪問介護看護費区分
                .対象_76_訪問介護看護_資格者区分 = Me._s資格者区分
                .対象_76_訪問介護看護_看護サービス = Me._s有無_看護サービスあり
                .対象_7X_小規模多機能_サービス種別 = _sサービス種別 & "." & _sサービス種別.ToString()

                .対象_7X_小規模多機能_市町村独自加算 = Me._s市町村独自加算

                .対象_XX_サービス提供体制強化加算 = Me.対象_XX_サービス提供体制強化
                .対象_7X_月１回_緊急時訪問 = IIf(Me._s有無_緊急時訪問看護, "2.あり", "1.なし")
                .対象_7X_月１回_特別管理 = Me._s指定済み_特別管理加算_FK_事業所
                .対象_7X_区分_特別管理 = Me._s特別管理加算区分


                .対象_76_訪問介護看護_通所利用減算 = IIf(Me._s有無_通所利用減算, "2.あり", "1.なし")
                .対象_7X_総合マネジメント体制強化加算 = Me._s有無_総合マネジメント体制強化加算
                .対象_XX_生活機能向上連携加算 = Me._s生活機能向上連携加算
                .対象_XX_同一建物居住減算_20人以上or50人以上 = Me.対象_XX_同一建物居住減算_20人以上or50人以上

            End With
            Return curr週間DB_データ作成

        End Function

        ''' <summary>
        ''' Builds a monthly record for day i日付 of the start month, using the row's start and end
        ''' clock times. Day 15 with a start time of 09:00 gives the 15th of that month at 09:00.
        ''' </summary>
        Public Overrides Function スケジュールから月間DBデータ設定(i日付 As Integer) As c月間DB_データ
            Dim curr月間DB_データ作成 As New c月間DB_データ
            With curr月間DB_データ作成
                .対象_サービス種類 = Me.サービス種類
                Dim i年 As Integer = fc.d日付関係.西暦Y_Int(Me.サービス開始_日時)
                Dim i月 As Integer = fc.d日付関係.西暦M_Int(Me.サービス開始_日時)
                Dim hh時mm分 As String = ""
                hh時mm分 = fc.d日付関係.時間HM(Me.サービス開始_日時, False)
                .サービス開始日時 = DateJp.CDate(DateSerial(i年, i月, i日付) & " " & hh時mm分)
                hh時mm分 = fc.d日付関係.時間HM(Me.サービス終了_日時, False)
                .サービス終了日時 = DateJp.CDate(DateSerial(i年, i月, i日付) & " " & hh時mm分)

                ' The 初期加算 kind keeps only its kind. Every other setting is reset to "1.なし", 0 or
                ' False, so the record carries no additions, reductions or proration.
                If en.定期巡回随時訪問介護看護サービス種別.初期加算 = Me._sサービス種別 Then
                    .対象_XX_同一建物居住減算 = cVal._1なし
                    .対象_XX_同一建物居住減算_20人以上or50人以上 = cVal._1なし
                    .対象_76_訪問介護看護_訪問介護看護費区分 = ""
                    .対象_76_訪問介護看護_資格者区分 = ""
                    .対象_76_訪問介護看護_看護サービス = False
                    .対象_7X_小規模多機能_サービス種別 = _sサービス種別 & "." & _sサービス種別.ToString()

                    .対象_XX_サービス提供体制強化加算 = "1.なし"
                    .対象_7X_月単位_給付単位_日割有無 = False
                    .対象_XX_日割開始日 = 0
                    .対象_XX_日割終了日 = 0
                    .対象_7X_小規模多機能_市町村独自加算 = 0
                    .対象_7X_ターミナルケア = "1.なし"
                    .対象_7X_区分_特別管理 = "1.なし"
                    .対象_7X_月１回_特別管理 = "1.なし"
                    .対象_7X_月１回_緊急時訪問 = "1.なし"
                    .対象_XX_生活機能向上連携加算 = "1.なし"
                Else


                    ' Other kinds copy the stored settings, including the prorated flag, the day
                    ' bounds, terminal care and the death date. The booleans are written back as
                    ' "2.あり" or "1.なし".
                    .対象_XX_同一建物居住減算 = Me.対象_XX_同一建物居住減算
                    .対象_XX_同一建物居住減算_20人以上or50人以上 = Me.対象_XX_同一建物居住減算_20人以上or50人以上
                    .対象_76_訪問介護看護_訪問介護看護費区分 = Me._s訪問介護看護費区分
                    .対象_76_訪問介護看護_資格者区分 = Me._s資格者区分
                    .対象_76_訪問介護看護_看護サービス = Me._s有無_看護サービスあり

                    .対象_XX_サービス提供体制強化加算 = Me.対象_XX_サービス提供体制強化
                    .対象_7X_月単位_給付単位_日割有無 = Me.Is日割タイプ
                    .対象_XX_日割開始日 = Me.日割_サービス開始日付
                    .対象_XX_日割終了日 = Me.日割_サービス終了日付
                    .対象_7X_小規模多機能_市町村独自加算 = Me._s市町村独自加算
                    .対象_7X_小規模多機能_サービス種別 = _sサービス種別 & "." & _sサービス種別.ToString()
                    .対象_7X_月１回_緊急時訪問 = IIf(Me._s有無_緊急時訪問看護, "2.あり", "1.なし")
                    .対象_7X_月１回_特別管理 = Me._s指定済み_特別管理加算_FK_事業所
                    .対象_7X_区分_特別管理 = Me._s特別管理加算区分
                    .対象_7X_ターミナルケア = IIf(Me._s有無_ターミナルケア, "2.あり", "1.なし")
                    .対象_7X_死亡日 = Me._s死亡日
                    .対象_76_訪問介護看護_通所利用減算 = IIf(Me._s有無_通所利用減算, "2.あり", "1.なし")
                    .対象_7X_総合マネジメント体制強化加算 = Me._s有無_総合マネジメント体制強化加算
                    .対象_XX_生活機能向上連携加算 = Me._s生活機能向上連携加算
                End If
            End With
            Return curr月間DB_データ作成
        End Function
    End Class
