Option Strict Off
' Written from its callers (c画面_請求_医療保険請求.7.vb, c医療_請求_利用者情報.6.vb), the statement data class
' cデータ_医療_保険請求, the printers that read it (cデータ_医療_様式四_出力用, rpt訪問看護療養費明細書H26/H30),
' the month's schedule classes (c医療_月間DB_データ, c医療_請求_月単位情報, c月間スケジュール13_訪問看護) and the
' copy helpers beside it (set計算金額Toデータ_医療_保険請求_プロパティ / _R02).
'
' What the builders fill, for one insurance card (or one public-expense-only entry) of one month:
'  - header: month, insurer number/name/kind, card symbol-number and branch, family class, benefit
'    ratio, up to two public-expense payer and recipient numbers (with their benefit rates, monthly
'    self-pay caps and insurance-first flags), single/combined count, patient name/kana/sex/birth,
'    visited address (the patient's registered address), station prefecture number and station code
'    (office details), station name/address/TEL/corporation/operator (the medical print settings);
'  - every field of the month's unit record (c医療_請求_月単位情報) that has the same name and type here:
'    special notes, condition, diagnoses, instruction periods, visit start/end, death, doctor,
'    information-provision details and 特記事項; the five 別表 flags are copied from their numbered names;
'  - visit-day marks (実施日, ２回, ３回以上, 特別指示, 長時間, 複数名) and the real visit days;
'  - the fee lines: each billed schedule row and option row of the month (the code's own service codes
'    and amounts, c月間スケジュール13_訪問看護._医療_金額) is added to the line of its service code, and
'    to the public-expense columns on days a public expense covers; the line objects for 3人以上,
'    同一建物, 複数回 and 精神科重症 are filled and copied by the existing copy helpers;
'  - the totals: 請求金額, 請求金額_保険, 請求金額_公費１/２, 請求金額_重複時期有の公費, 負担金額_保険 and
'    一部負担金 (insurance share by 給付割合 as the data class computes it, rounded to 10 yen).
' Left blank: reduction/exemption (負担金額_減額_*), 職務上の理由 unless the month record has it,
' 訪問日_緊急訪問/_特別複数回/_精神30分未満/_同一建物/_同一緊急, 特記事項７/８ lists, and any service code
' that has no line in the statement (reported with Debug.Print and not added to the totals).
' Public-expense self-pay amounts (負担金額_公費１/２) are left to m_Fix公費負担金額_医療, which the caller runs.
Partial Public Class c医療_請求_利用者情報

    ' Visit-day symbols. The six symbols are the ones the report's symbol settings use (○ △ ◎ ◇ □ ▽, see
    ' rpt訪問看護療養費明細書H26.testCreate訪問日); pairing them in that order with visit day, two visits, three or
    ' more, special instruction period, long visit and multi-person visit is the plainest choice, no file fixes it.
    Private Const 記号_実施日 As String = "○"
    Private Const 記号_２回 As String = "△"
    Private Const 記号_３回 As String = "◎"
    Private Const 記号_特別 As String = "◇"
    Private Const 記号_長時間 As String = "□"
    Private Const 記号_複数名 As String = "▽"

    ''' <summary>Statement data for months before 2020/04.</summary>
    Public Function Make療養費明細書データ(ByVal i請求データ As cデータ_請求手順_利用者別, ByVal i請求年月_月初 As Date, ByVal i予定または実績 As FCLib.en.プランまたは実績) As cデータ_医療_保険請求
        Return make療養費明細書データ_共通(i請求データ, i請求年月_月初, i予定または実績, False)
    End Function

    ''' <summary>Statement data for months from 2020/04 (同一建物 lines included).</summary>
    Public Function Make療養費明細書データ_R02(ByVal i請求データ As cデータ_請求手順_利用者別, ByVal i請求年月_月初 As Date, ByVal i予定または実績 As FCLib.en.プランまたは実績) As cデータ_医療_保険請求
        Return make療養費明細書データ_共通(i請求データ, i請求年月_月初, i予定または実績, True)
    End Function

    Private Function make療養費明細書データ_共通(ByVal i請求データ As cデータ_請求手順_利用者別, ByVal i請求年月_月初 As Date, ByVal i予定または実績 As FCLib.en.プランまたは実績, ByVal isR02 As Boolean) As cデータ_医療_保険請求

        Dim o As New cデータ_医療_保険請求
        Dim w月初 As Date = FCLib.fc.d日付関係.月初(i請求年月_月初)
        Dim w月末 As Date = FCLib.fc.d日付関係.月末(w月初)
        Dim w末日 As Integer = w月末.Day
        Dim is予定 As Boolean = (i予定または実績 = FCLib.en.プランまたは実績.予定 OrElse
                                i予定または実績 = FCLib.en.プランまたは実績.プラン OrElse
                                i予定または実績 = FCLib.en.プランまたは実績.予定プラン)
        Dim w月単位 As c医療_請求_月単位情報 = If(is予定, DB月単位情報_予定, DB月単位情報_実績)
        Dim w利用者 As cCashRiyosya = mCashManager.Get利用者情報(FK_利用者)

        ' The schedule rows are built once per patient; later cards of the same month reuse them.
        If 実績_月間スケジュールリスト Is Nothing OrElse 予定_月間スケジュールリスト Is Nothing Then
            calc請求計算_医療()
        End If

        '--- header: month and patient
        o.FK_利用者 = FK_利用者
        o.出力対象年月 = FCLib.fc.d日付関係.西暦YM_Int(w月初)
        o.氏名 = 氏名
        o.氏名_カナ = 氏名_フリガナ
        o.性別 = 性別
        o.生年月日 = 生年月日
        o.訪問した住所 = New cデータ_医療_保険請求.住所
        With o.訪問した住所
            .郵便番号 = w利用者.yubinNo
            .都道府県 = w利用者.JusyoKen
            .市区町村 = w利用者.JusyoSiku
            .住所_1 = w利用者.JusyoSonota1
            .住所_2 = w利用者.JusyoSonota2
        End With

        '--- header: the month record's fields of the same name and type (notes, diagnoses, periods...)
        copy同名項目(w月単位, o)
        o.人工呼吸器使用の状態 = w月単位.人工呼吸器使用の状態_１
        o.気管カニューレ使用の状態 = w月単位.気管カニューレ使用の状態_２
        o.真皮を超える褥瘡の状態 = w月単位.真皮を超える褥瘡の状態_３
        o.超重症児 = w月単位.超重症児_４
        o.準超重症児 = w月単位.準超重症児_５
        o.create特別指示書_開始終了日(w月単位, w月初)
        ' The caller works out the visit start for a card that changes within the month.
        If Date.MinValue <> i請求データ._医療_訪問開始年月日_月途中変更対応 Then
            o.訪問開始年月日 = i請求データ._医療_訪問開始年月日_月途中変更対応
        End If
        o.FK_利用者 = FK_利用者
        o.氏名 = 氏名

        '--- header: insurance card
        o.保険者番号 = i請求データ.医療_保険者番号
        o.保険者名 = i請求データ.医療_保険者名
        o.記号_番号 = i請求データ.医療_記号番号
        o.保険種類 = i請求データ.医療_保険種類
        If "" = o.保険種類 OrElse "" = o.記号_番号 Then
            ' No card: a public-expense-only statement.
            If "" = o.記号_番号 Then o.保険種類 = "公費"
        End If
        o._保険者番号_ソート用 = o.保険者番号

        ' Covered days of this statement: the days whose card is this card, or for a
        ' public-expense-only entry the days of its public-expense period.
        Dim is対象日(31) As Boolean
        Dim w被保 As cデータ_利用者_医療保険_被保 = Nothing
        For d As Integer = 1 To w末日
            If "" <> o.記号_番号 Then
                Dim s = 保険証情報(d)
                If s IsNot Nothing AndAlso s.記号_番号 = o.記号_番号 AndAlso s.保険者番号 = o.保険者番号 Then
                    is対象日(d) = True
                    If w被保 Is Nothing Then w被保 = s
                End If
            Else
                Dim w日 As Date = FCLib.fc.d日付関係.西暦YMD_Date日指定(w月初, d)
                is対象日(d) = (i請求データ.医療_公費_当月開始日.Date <= w日 AndAlso w日 <= i請求データ.医療_公費_当月終了日.Date)
            End If
        Next
        If w被保 IsNot Nothing Then
            o.本人_家族 = w被保.本人_家族
            o.枝番 = w被保.枝番
            o.給付割合 = w被保.給付割合
        End If

        Dim w期間開始 As Date = w月末
        Dim w期間終了 As Date = w月初
        For d As Integer = 1 To w末日
            If is対象日(d) Then
                Dim w日 As Date = FCLib.fc.d日付関係.西暦YMD_Date日指定(w月初, d)
                If w日 < w期間開始 Then w期間開始 = w日
                If w日 > w期間終了 Then w期間終了 = w日
            End If
        Next

        '--- header: public expense (first two by the patient's priority order)
        For k As Integer = 0 To 2
            o.公費負担者番号(k) = ""
            o.公費負担医療の受給者番号(k) = ""
        Next
        Dim is公費日(1, 31) As Boolean
        Dim w公費件数 As Integer = 0
        If w期間開始 <= w期間終了 Then
            Dim w公費List As List(Of cデータ_利用者_医療保険_公費) = w利用者.GetKohiInf_IryoN(w期間開始, w期間終了, o.出力対象年月)
            If w公費List IsNot Nothing Then
                For Each k In w公費List
                    If 2 <= w公費件数 Then Exit For
                    o.公費負担者番号(w公費件数) = k.公費負担者番号
                    o.公費負担医療の受給者番号(w公費件数) = k.公費受給者番号
                    Dim is保険優先 As Boolean = (c医療_請求_公費情報.優先区分_医療保険 = k._優先_公費or医療保険)
                    If 0 = w公費件数 Then
                        o.給付率_公費１ = k.給付率
                        o.支払い額_公費１ = k.利用者負担額
                        o.Is保険優先_公費１ = is保険優先
                    Else
                        o.給付率_公費２ = k.給付率
                        o.支払い額_公費２ = k.利用者負担額
                        o.Is保険優先_公費２ = is保険優先
                    End If
                    For d As Integer = 1 To w末日
                        Dim w日 As Date = FCLib.fc.d日付関係.西暦YMD_Date日指定(w月初, d)
                        is公費日(w公費件数, d) = is対象日(d) AndAlso k.有効期間_開始.Date <= w日 AndAlso w日 <= k.有効期間_終了.Date
                    Next
                    w公費件数 += 1
                Next
            End If
        End If
        o.setValue単独併用(If("" <> o.記号_番号, 1, 0) + w公費件数)

        '--- header: station
        Dim w事業所 As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(mCashManager.Get自社情報().自己_PK_事業者リスト(13))
        If w事業所 IsNot Nothing Then
            o.都道府県番号 = w事業所.詳細_訪問看護_医療_都道府県番号
            o.訪問看護ステーションコード = w事業所.詳細_訪問看護_医療_ステーションコード
        End If
        Dim s名称 As String = "", s住所 As String = "", s住所2 As String = "", s法人 As String = "", s事業者 As String = "", sTEL As String = ""
        Dim s郵便 As String = "", s都道府県 As String = "", s市区町村 As String = ""
        mCashManager.Get自社情報().Get医療_請求書用_名称や住所など(s名称, s住所, s住所2, s法人, s事業者, sTEL, s郵便, s都道府県, s市区町村)
        o.訪問看護ステーションの名称 = s名称
        o.訪問看護ステーションの住所地 = s住所
        o.訪問看護ステーションの住所地2 = s住所2
        o.法人名 = s法人
        o.事業者氏名 = s事業者
        o.訪問看護ステーションのTEL = sTEL
        o.訪問看護ステーションの住所地_郵便番号 = s郵便
        o.訪問看護ステーションの住所地_都道府県 = s都道府県
        o.訪問看護ステーションの住所地_市区町村 = s市区町村

        '--- fee lines, visit days and totals
        Dim wCode表 As Dictionary(Of String, String()) = make療養費明細_コード表()
        Dim w訪問回数(31) As Integer
        Dim w重複公費金額 As Integer = 0
        Dim has重複 As Boolean = False
        For d As Integer = 1 To w末日
            If is公費日(0, d) AndAlso is公費日(1, d) Then has重複 = True
        Next

        Dim wスケジュール = If(is予定, 予定_月間スケジュールリスト, 実績_月間スケジュールリスト)
        For Each w行 As c請求_基本 In wスケジュール
            Dim v As c月間スケジュール13_訪問看護 = TryCast(w行, c月間スケジュール13_訪問看護)
            If v Is Nothing OrElse v._医療_訪問看護スケジュール Is Nothing Then Continue For
            Dim sch As c医療_月間DB_データ = v._医療_訪問看護スケジュール
            If FCLib.fc.d日付関係.西暦YM_Int(sch.サービス開始日時) <> o.出力対象年月 Then Continue For
            Dim d As Integer = sch.サービス開始日時.Day
            If Not is対象日(d) Then Continue For

            Dim is基本 As Boolean = is基本療養費区分(sch._療養費区分)
            If is基本 Then
                ' Visit-day marks come from the month settings' own counts and flags.
                w訪問回数(d) += 1
                o.訪問日_実施日(d) = 記号_実施日
                Dim w回数 As Integer = Math.Max(sch._複数回訪問加算_回数, sch._精神科複数回訪問加算_回数)
                If 3 <= w回数 Then
                    o.訪問日_３回(d) = 記号_３回
                    o.訪問日_２回(d) = ""
                ElseIf 2 = w回数 AndAlso "" = o.訪問日_３回(d) Then
                    o.訪問日_２回(d) = 記号_２回
                End If
                If o.is特別指示書期間内(sch.サービス開始日時) Then o.訪問日_特別(d) = 記号_特別
                If sch._長時間訪問看護加算 Then o.訪問日_長時間(d) = 記号_長時間
                If "" <> sch._複数名訪問看護加算 Then o.訪問日_複数名(d) = 記号_複数名
            End If

            ' The visit's own row counts only when the month settings billed it.
            If is本体行_算定(sch) Then
                add療養費明細(o, wCode表, v.サービスコード, v._医療_金額, sch, d, is公費日, has重複, w重複公費金額)
            End If
            For Each op As c請求_基本 In v._オプション行リスト
                add療養費明細(o, wCode表, op.サービスコード, op._医療_金額, sch, d, is公費日, has重複, w重複公費金額)
            Next
        Next

        ' Line objects (3人以上, 複数回, 複数名 by count, 精神科重症, and from 2020/04 同一建物) into the fields.
        set計算金額Toデータ_医療_保険請求_プロパティ(o)
        If isR02 Then set計算金額Toデータ_医療_保険請求_プロパティ_R02(o)

        '--- real days
        For d As Integer = 1 To w末日
            If 0 < w訪問回数(d) Then
                If "" <> o.記号_番号 Then o.実日数_保険 += 1
                If is公費日(0, d) Then o.実日数_公費１ += 1
                If is公費日(1, d) Then o.実日数_公費２ += 1
            End If
        Next

        '--- totals
        If has重複 Then o.請求金額_重複時期有の公費 = w重複公費金額
        If "" <> o.記号_番号 AndAlso 0 < o.給付割合 Then
            ' Insurance share as the data class computes it (給付割合 in tenths), the rest is the copay; the
            ' 一部負担金 is rounded to 10 yen (健康保険法 第75条, 10円未満四捨五入) with the data class's own helper.
            o.負担金額_保険 = o.請求金額_保険 - Fix(o.請求金額_保険 * o.給付割合 / 10)
            o.一部負担金 = cデータ_医療_保険請求._p利用者負担額調整_四捨五入(o.負担金額_保険)
        End If

        Return o
    End Function

    ''' <summary>True for the fee kinds that are a visit (basic fees), so the day is a visit day.</summary>
    Private Shared Function is基本療養費区分(ByVal i区分 As c医療_月間DB_データ.en療養費区分) As Boolean
        Select Case i区分
            Case c医療_月間DB_データ.en療養費区分.療養費Ⅰ, c医療_月間DB_データ.en療養費区分.療養費Ⅱ, c医療_月間DB_データ.en療養費区分.療養費Ⅲ,
                 c医療_月間DB_データ.en療養費区分.精神療養費Ⅰ, c医療_月間DB_データ.en療養費区分.精神療養費Ⅱ,
                 c医療_月間DB_データ.en療養費区分.精神療養費Ⅲ, c医療_月間DB_データ.en療養費区分.精神療養費Ⅳ,
                 c医療_月間DB_データ.en療養費区分.療養費Ⅱ３人以上, c医療_月間DB_データ.en療養費区分.精神療養費Ⅲ３人以上
                Return True
        End Select
        Return False
    End Function

    ''' <summary>
    ''' Whether the visit's own row is billed, by the flags 医療_月間スケジュール_月情報等設定 set: the basic fee
    ''' (first visit of the day, limits), the management fee count, and the standalone add-ons.
    ''' </summary>
    Private Shared Function is本体行_算定(ByVal sch As c医療_月間DB_データ) As Boolean
        If sch._基本療養費算定 Then Return True
        Select Case sch._療養費区分
            Case c医療_月間DB_データ.en療養費区分.療養費Ⅱ３人以上, c医療_月間DB_データ.en療養費区分.精神療養費Ⅲ３人以上
                Return True
            Case c医療_月間DB_データ.en療養費区分.管理療養費
                Return 0 < sch._訪問看護管理療養費_回数
            Case c医療_月間DB_データ.en療養費区分.退院支援指導加算
                Return sch._退院支援指導加算
            Case c医療_月間DB_データ.en療養費区分.緊急訪問看護加算, c医療_月間DB_データ.en療養費区分.精神科緊急訪問看護加算
                Return sch._緊急訪問看護加算
        End Select
        Return False
    End Function

    ''' <summary>
    ''' Service code to statement line: {line name, line name for a psychiatric visit}. The codes are
    ''' the ones c月間スケジュール13_訪問看護 bills with (loaded from the service master).
    ''' </summary>
    Private Shared Function make療養費明細_コード表() As Dictionary(Of String, String())
        Dim t As New Dictionary(Of String, String())
        addコード(t, c月間スケジュール13_訪問看護.Code医療_基本療養費Ⅰ正看３, "基本療養費Ⅰ_看護師等３日まで")
        addコード(t, c月間スケジュール13_訪問看護.Code医療_基本療養費Ⅰ正看４, "基本療養費Ⅰ_看護師等４日以降")
        addコード(t, c月間スケジュール13_訪問看護.Code医療_基本療養費ⅠＰＴ等３, "基本療養費Ⅰ_理学療法士等３日まで")
        addコード(t, c月間スケジュール13_訪問看護.Code医療_基本療養費ⅠＰＴ等４, "基本療養費Ⅰ_理学療法士等４日以降")
        addコード(t, c月間スケジュール13_訪問看護.Code医療_基本療養費Ⅰ准看３, "基本療養費Ⅰ_准看護師３日まで")
        addコード(t, c月間スケジュール13_訪問看護.Code医療_基本療養費Ⅰ准看４, "基本療養費Ⅰ_准看護師４日以降")
        addコード(t, c月間スケジュール13_訪問看護.Code医療_基本療養費Ⅰがん看, "基本療養費Ⅰ_がん緩和ケア専門看護師")
        addコード(t, c月間スケジュール13_訪問看護.Code医療_基本療養費Ⅰ褥瘡看, "基本療養費Ⅰ_褥瘡ケア専門看護師")
        addコード(t, c月間スケジュール13_訪問看護.Code医療_基本療養費Ⅰ人工肛門膀胱看, "基本療養費Ⅰ_人工肛門膀胱ケア専門看護師")
        addコード(t, c月間スケジュール13_訪問看護.Code医療_基本療養費Ⅱ正看３, "基本療養費Ⅱ_看護師等３日まで")
        addコード(t, c月間スケジュール13_訪問看護.Code医療_基本療養費Ⅱ正看４, "基本療養費Ⅱ_看護師等４日以降")
        addコード(t, c月間スケジュール13_訪問看護.Code医療_基本療養費ⅡＰＴ等３, "基本療養費Ⅱ_理学療法士等３日まで")
        addコード(t, c月間スケジュール13_訪問看護.Code医療_基本療養費ⅡＰＴ等４, "基本療養費Ⅱ_理学療法士等４日以降")
        addコード(t, c月間スケジュール13_訪問看護.Code医療_基本療養費Ⅱ准看３, "基本療養費Ⅱ_准看護師３日まで")
        addコード(t, c月間スケジュール13_訪問看護.Code医療_基本療養費Ⅱ准看４, "基本療養費Ⅱ_准看護師４日以降")
        addコード(t, c月間スケジュール13_訪問看護.Code医療_基本療養費Ⅱがん看, "基本療養費Ⅱ_がん緩和ケア専門看護師")
        addコード(t, c月間スケジュール13_訪問看護.Code医療_基本療養費Ⅱ褥瘡看, "基本療養費Ⅱ_褥瘡ケア専門看護師")
        addコード(t, c月間スケジュール13_訪問看護.Code医療_基本療養費Ⅱ人工肛門膀胱看, "基本療養費Ⅱ_人工肛門膀胱ケア専門看護師")
        addコード(t, c月間スケジュール13_訪問看護.Code医療_基本療養費Ⅲ正看, "基本療養費Ⅲ_看護師等")
        addコード(t, c月間スケジュール13_訪問看護.Code医療_基本療養費ⅢＰＴ等, "基本療養費Ⅲ_理学療法士等")

        addコード(t, c月間スケジュール13_訪問看護.Code医療_精神基本療養費Ⅰ正看３_30分未満, "精神基本療養費Ⅰ_看護師等３日まで_30分未満")
        addコード(t, c月間スケジュール13_訪問看護.Code医療_精神基本療養費Ⅰ正看３_30分以上, "精神基本療養費Ⅰ_看護師等３日まで_30分以上")
        addコード(t, c月間スケジュール13_訪問看護.Code医療_精神基本療養費Ⅰ正看４_30分未満, "精神基本療養費Ⅰ_看護師等４日以降_30分未満")
        addコード(t, c月間スケジュール13_訪問看護.Code医療_精神基本療養費Ⅰ正看４_30分以上, "精神基本療養費Ⅰ_看護師等４日以降_30分以上")
        addコード(t, c月間スケジュール13_訪問看護.Code医療_精神基本療養費ⅠＯＴ３_30分未満, "精神基本療養費Ⅰ_作業療法士３日まで_30分未満")
        addコード(t, c月間スケジュール13_訪問看護.Code医療_精神基本療養費ⅠＯＴ３_30分以上, "精神基本療養費Ⅰ_作業療法士３日まで_30分以上")
        addコード(t, c月間スケジュール13_訪問看護.Code医療_精神基本療養費ⅠＯＴ４_30分未満, "精神基本療養費Ⅰ_作業療法士４日以降_30分未満")
        addコード(t, c月間スケジュール13_訪問看護.Code医療_精神基本療養費ⅠＯＴ４_30分以上, "精神基本療養費Ⅰ_作業療法士４日以降_30分以上")
        addコード(t, c月間スケジュール13_訪問看護.Code医療_精神基本療養費Ⅰ准看３_30分未満, "精神基本療養費Ⅰ_准看護師３日まで_30分未満")
        addコード(t, c月間スケジュール13_訪問看護.Code医療_精神基本療養費Ⅰ准看３_30分以上, "精神基本療養費Ⅰ_准看護師３日まで_30分以上")
        addコード(t, c月間スケジュール13_訪問看護.Code医療_精神基本療養費Ⅰ准看４_30分未満, "精神基本療養費Ⅰ_准看護師４日以降_30分未満")
        addコード(t, c月間スケジュール13_訪問看護.Code医療_精神基本療養費Ⅰ准看４_30分以上, "精神基本療養費Ⅰ_准看護師４日以降_30分以上")
        addコード(t, c月間スケジュール13_訪問看護.Code医療_精神基本療養費Ⅲ正看３_30分未満, "精神基本療養費Ⅲ_看護師等３日まで_30分未満")
        addコード(t, c月間スケジュール13_訪問看護.Code医療_精神基本療養費Ⅲ正看３_30分以上, "精神基本療養費Ⅲ_看護師等３日まで_30分以上")
        addコード(t, c月間スケジュール13_訪問看護.Code医療_精神基本療養費Ⅲ正看４_30分未満, "精神基本療養費Ⅲ_看護師等４日以降_30分未満")
        addコード(t, c月間スケジュール13_訪問看護.Code医療_精神基本療養費Ⅲ正看４_30分以上, "精神基本療養費Ⅲ_看護師等４日以降_30分以上")
        addコード(t, c月間スケジュール13_訪問看護.Code医療_精神基本療養費ⅢＯＴ３_30分未満, "精神基本療養費Ⅲ_作業療法士３日まで_30分未満")
        addコード(t, c月間スケジュール13_訪問看護.Code医療_精神基本療養費ⅢＯＴ３_30分以上, "精神基本療養費Ⅲ_作業療法士３日まで_30分以上")
        addコード(t, c月間スケジュール13_訪問看護.Code医療_精神基本療養費ⅢＯＴ４_30分未満, "精神基本療養費Ⅲ_作業療法士４日以降_30分未満")
        addコード(t, c月間スケジュール13_訪問看護.Code医療_精神基本療養費ⅢＯＴ４_30分以上, "精神基本療養費Ⅲ_作業療法士４日以降_30分以上")
        addコード(t, c月間スケジュール13_訪問看護.Code医療_精神基本療養費Ⅲ准看３_30分未満, "精神基本療養費Ⅲ_准看護師３日まで_30分未満")
        addコード(t, c月間スケジュール13_訪問看護.Code医療_精神基本療養費Ⅲ准看３_30分以上, "精神基本療養費Ⅲ_准看護師３日まで_30分以上")
        addコード(t, c月間スケジュール13_訪問看護.Code医療_精神基本療養費Ⅲ准看４_30分未満, "精神基本療養費Ⅲ_准看護師４日以降_30分未満")
        addコード(t, c月間スケジュール13_訪問看護.Code医療_精神基本療養費Ⅲ准看４_30分以上, "精神基本療養費Ⅲ_准看護師４日以降_30分以上")
        addコード(t, c月間スケジュール13_訪問看護.Code医療_精神基本療養費Ⅳ正看, "精神基本療養費Ⅳ_看護師等")
        addコード(t, c月間スケジュール13_訪問看護.Code医療_精神基本療養費ⅣＯＴ, "精神基本療養費Ⅳ_作業療法士")

        addコード(t, c月間スケジュール13_訪問看護.Code医療_難病複数回訪問加算２, "難病等複数回訪問加算２回")
        addコード(t, c月間スケジュール13_訪問看護.Code医療_難病複数回訪問加算３, "難病等複数回訪問加算３回以上")
        addコード(t, c月間スケジュール13_訪問看護.Code医療_緊急訪問看護加算, "緊急訪問看護加算", "緊急訪問看護加算_精神")
        addコード(t, c月間スケジュール13_訪問看護.Code医療_精神科緊急訪問看護加算, "緊急訪問看護加算_精神")
        addコード(t, c月間スケジュール13_訪問看護.Code医療_長時間訪問看護加算, "長時間訪問看護加算", "長時間訪問看護加算_精神")
        addコード(t, c月間スケジュール13_訪問看護.Code医療_乳幼児加算, "乳幼児加算")
        addコード(t, c月間スケジュール13_訪問看護.Code医療_夜間早朝訪問看護加算, "夜間早朝加算", "夜間早朝加算_精神")
        addコード(t, c月間スケジュール13_訪問看護.Code医療_深夜訪問看護加算, "深夜加算", "深夜加算_精神")
        addコード(t, c月間スケジュール13_訪問看護.Code医療_複数名訪問看護加算看, "複数名訪問看護加算_看護師等", "複数名訪問看護加算_精神_看護師等")
        addコード(t, c月間スケジュール13_訪問看護.Code医療_複数名訪問看護加算准看, "複数名訪問看護加算_准看護師", "複数名訪問看護加算_精神_准看護師")
        addコード(t, c月間スケジュール13_訪問看護.Code医療_複数名訪問看護加算ＰＴ等, "複数名訪問看護加算_理学療法士等")
        addコード(t, c月間スケジュール13_訪問看護.Code医療_複数名訪問看護加算ＯＴ, "複数名訪問看護加算_精神_作業療法士")
        addコード(t, c月間スケジュール13_訪問看護.Code医療_複数名訪問看護加算補助者, "複数名訪問看護加算_看護補助者", "複数名訪問看護加算_精神_看護補助者")
        addコード(t, c月間スケジュール13_訪問看護.Code医療_複数名訪問看護加算精神福祉士, "複数名訪問看護加算_精神_精神保健福祉士")
        For Each c As String In New String() {c月間スケジュール13_訪問看護.Code医療_延長時間加算１, c月間スケジュール13_訪問看護.Code医療_延長時間加算２,
                       c月間スケジュール13_訪問看護.Code医療_延長時間加算３, c月間スケジュール13_訪問看護.Code医療_延長時間加算４,
                       c月間スケジュール13_訪問看護.Code医療_延長時間加算５}
            addコード(t, c, "延長時間加算")
        Next

        For Each c As String In New String() {c月間スケジュール13_訪問看護.Code医療_訪問看護管理療養費１, c月間スケジュール13_訪問看護.Code機能強化型訪問看護管理療養費1,
                       c月間スケジュール13_訪問看護.Code機能強化型訪問看護管理療養費2, c月間スケジュール13_訪問看護.Code機能強化型訪問看護管理療養費3}
            addコード(t, c, "管理療養費初日")
        Next
        addコード(t, c月間スケジュール13_訪問看護.Code医療_訪問看護管理療養費２, "管理療養費２日以降")
        addコード(t, c月間スケジュール13_訪問看護.Code医療_２４時間対応体制加算, "体制加算_２４時間")
        addコード(t, c月間スケジュール13_訪問看護.Code医療_特別管理加算, "特別管理加算")
        addコード(t, c月間スケジュール13_訪問看護.Code医療_特別管理加算高, "特別管理加算")
        addコード(t, c月間スケジュール13_訪問看護.Code医療_特別管理加算特例, "特別管理加算")
        addコード(t, c月間スケジュール13_訪問看護.Code医療_退院時共同指導加算１, "退院時共同指導加算")
        addコード(t, c月間スケジュール13_訪問看護.Code医療_退院時共同指導加算２, "退院時共同指導加算")
        addコード(t, c月間スケジュール13_訪問看護.Code医療_特別管理指導加算１, "特別管理指導加算")
        addコード(t, c月間スケジュール13_訪問看護.Code医療_特別管理指導加算２, "特別管理指導加算")
        addコード(t, c月間スケジュール13_訪問看護.Code医療_退院支援指導加算, "退院支援指導加算")
        addコード(t, c月間スケジュール13_訪問看護.Code医療_在宅患者連携指導加算, "在宅患者連携指導加算")
        addコード(t, c月間スケジュール13_訪問看護.Code医療_在宅患者緊急時カンファレンス加算, "在宅患者緊急時等カンファレンス加算")
        addコード(t, c月間スケジュール13_訪問看護.Code医療_訪問看護情報提供療養費, "情報提供療養費1")
        addコード(t, c月間スケジュール13_訪問看護.Code医療_訪問看護情報提供療養費2, "情報提供療養費2")
        addコード(t, c月間スケジュール13_訪問看護.Code医療_訪問看護情報提供療養費3, "情報提供療養費3")
        addコード(t, c月間スケジュール13_訪問看護.Code医療_訪問看護ターミナルケア療養費, "訪問看護ターミナルケア療養費")
        addコード(t, c月間スケジュール13_訪問看護.Code医療_訪問看護ターミナルケア療養費2, "訪問看護ターミナルケア療養費")
        addコード(t, c月間スケジュール13_訪問看護.Code医療_看護介護職員連携強化加算, "看護介護職員連携強化加算")
        ' Folded into the basic fee's unit price (×1.5), as c医療_単価と日数.日単位.calculate基本単位 does.
        addコード(t, c月間スケジュール13_訪問看護.Code医療_特別地域訪問看護加算, "")
        Return t
    End Function

    Private Shared Sub addコード(ByVal t As Dictionary(Of String, String()), ByVal iCode As String, ByVal i名 As String, Optional ByVal i精神名 As String = Nothing)
        If String.IsNullOrEmpty(iCode) OrElse t.ContainsKey(iCode) Then Exit Sub
        t.Add(iCode, New String() {i名, If(i精神名, i名)})
    End Sub

    ''' <summary>
    ''' Adds one billed row (service code and amount) to its statement line and to the totals. Rows the
    ''' month settings did not bill (limits per day, week or month) are skipped by their flags.
    ''' </summary>
    Private Sub add療養費明細(ByVal o As cデータ_医療_保険請求, ByVal wCode表 As Dictionary(Of String, String()),
                         ByVal iCode As String, ByVal i金額 As Integer, ByVal sch As c医療_月間DB_データ, ByVal d As Integer,
                         ByVal is公費日 As Boolean(,), ByVal has重複 As Boolean, ByRef w重複公費金額 As Integer)
        If String.IsNullOrEmpty(iCode) OrElse 0 >= i金額 Then Exit Sub
        Dim is公1 As Boolean = is公費日(0, d)
        Dim is公2 As Boolean = is公費日(1, d)
        Dim w金額 As Integer = i金額
        Dim is計上 As Boolean = True

        Select Case iCode
            '--- 3人以上 (A311-A344): the line objects the printers read
            Case "A311", "A312", "A313", "A314", "A315", "A316",
                 "A321", "A322", "A323", "A324", "A331", "A332", "A333", "A334", "A341", "A342", "A343", "A344"
                Dim b As Boolean = False
                Dim w前 As Integer = o.基本Ⅱ_精神Ⅲ_同一日に３人以上.合計
                o.基本Ⅱ_精神Ⅲ_同一日に３人以上.calculate(iCode, sch, i金額, b)
                w金額 = o.基本Ⅱ_精神Ⅲ_同一日に３人以上.合計 - w前
                If is公1 Then o.基本Ⅱ_精神Ⅲ_同一日に３人以上_公費１.calculate(iCode, sch, i金額, b)
                If is公2 Then o.基本Ⅱ_精神Ⅲ_同一日に３人以上_公費２.calculate(iCode, sch, i金額, b)

            '--- per-count lines up to 2019/11 (objects copied by set計算金額Toデータ_医療_保険請求_プロパティ)
            Case c月間スケジュール13_訪問看護.Code精神科複数回訪問加算１日に２回
                add日単位(o.精神科複数回訪問加算２回, o.精神科複数回訪問加算２回_公費１, o.精神科複数回訪問加算２回_公費２, i金額, is公1, is公2)
            Case c月間スケジュール13_訪問看護.Code精神科複数回訪問加算１日に３回以上
                add日単位(o.精神科複数回訪問加算３回以上, o.精神科複数回訪問加算３回以上_公費１, o.精神科複数回訪問加算３回以上_公費２, i金額, is公1, is公2)
            Case c月間スケジュール13_訪問看護.Code医療_複数名訪問看護加算補助者１日に１回
                add日単位(o.複数名訪問看護加算_看護補助者_１日１回, o.複数名訪問看護加算_看護補助者_１日１回_公費１, o.複数名訪問看護加算_看護補助者_１日１回_公費２, i金額, is公1, is公2)
            Case c月間スケジュール13_訪問看護.Code医療_複数名訪問看護加算補助者１日に２回
                add日単位(o.複数名訪問看護加算_看護補助者_１日２回, o.複数名訪問看護加算_看護補助者_１日２回_公費１, o.複数名訪問看護加算_看護補助者_１日２回_公費２, i金額, is公1, is公2)
            Case c月間スケジュール13_訪問看護.Code医療_複数名訪問看護加算補助者１日に３回以上
                add日単位(o.複数名訪問看護加算_看護補助者_１日３回以上, o.複数名訪問看護加算_看護補助者_１日３回以上_公費１, o.複数名訪問看護加算_看護補助者_１日３回以上_公費２, i金額, is公1, is公2)
            Case c月間スケジュール13_訪問看護.Code医療_複数名訪問看護加算看１日に２回
                add日単位(o.複数名訪問看護加算_精神_看護師等_１日２回, o.複数名訪問看護加算_精神_看護師等_１日２回_公費１, o.複数名訪問看護加算_精神_看護師等_１日２回_公費２, i金額, is公1, is公2)
            Case c月間スケジュール13_訪問看護.Code医療_複数名訪問看護加算看１日に３回以上
                add日単位(o.複数名訪問看護加算_精神_看護師等_１日３回以上, o.複数名訪問看護加算_精神_看護師等_１日３回以上_公費１, o.複数名訪問看護加算_精神_看護師等_１日３回以上_公費２, i金額, is公1, is公2)
            Case c月間スケジュール13_訪問看護.Code医療_複数名訪問看護加算准看１日に２回
                add日単位(o.複数名訪問看護加算_精神_准看護師_１日２回, o.複数名訪問看護加算_精神_准看護師_１日２回_公費１, o.複数名訪問看護加算_精神_准看護師_１日２回_公費２, i金額, is公1, is公2)
            Case c月間スケジュール13_訪問看護.Code医療_複数名訪問看護加算准看１日に３回以上
                add日単位(o.複数名訪問看護加算_精神_准看護師_１日３回以上, o.複数名訪問看護加算_精神_准看護師_１日３回以上_公費１, o.複数名訪問看護加算_精神_准看護師_１日３回以上_公費２, i金額, is公1, is公2)
            Case c月間スケジュール13_訪問看護.Code医療_複数名訪問看護加算ＯＴ１日に２回
                add日単位(o.複数名訪問看護加算_精神_作業療法士_１日２回, o.複数名訪問看護加算_精神_作業療法士_１日２回_公費１, o.複数名訪問看護加算_精神_作業療法士_１日２回_公費２, i金額, is公1, is公2)
            Case c月間スケジュール13_訪問看護.Code医療_複数名訪問看護加算ＯＴ１日に３回以上
                add日単位(o.複数名訪問看護加算_精神_作業療法士_１日３回以上, o.複数名訪問看護加算_精神_作業療法士_１日３回以上_公費１, o.複数名訪問看護加算_精神_作業療法士_１日３回以上_公費２, i金額, is公1, is公2)
            Case c月間スケジュール13_訪問看護.Code精神科重症患者支援管理連携加算イ, c月間スケジュール13_訪問看護.Code精神科重症患者支援管理連携加算ロ
                ' Once a month.
                If 0 < o.精神科重症患者支援管理連携加算.金額 Then Exit Sub
                o.精神科重症患者支援管理連携加算.金額 = i金額
                If is公1 Then o.精神科重症患者支援管理連携加算_公費１.金額 = i金額
                If is公2 Then o.精神科重症患者支援管理連携加算_公費２.金額 = i金額

            '--- by visits a day and same-building count (codes from 2019/12, lines from 2020/04)
            Case "A153", "A154", "A155", "A156", "A157", "A158"
                add同一建物(o.難病等複数回訪問加算_同一建物, iCode, "A153", 2, i金額, is公1, is公2)
            Case "A673", "A674", "A675", "A676", "A677", "A678"
                add同一建物(o.精神科複数回訪問加算_同一建物, iCode, "A673", 2, i金額, is公1, is公2)
            Case "A411", "A412", "A413", "A414", "A415", "A416", "A417", "A418", "A419"
                add同一建物(If(sch.is精神基本療養費, CType(o.複数名訪問看護加算_精神_看護師等_同一建物, c医療_単価と日数.回数と同一建物ごと), o.複数名訪問看護加算_看護師等_同一建物), iCode, "A411", 1, i金額, is公1, is公2)
            Case "A421", "A422", "A423", "A424", "A425", "A426", "A427", "A428", "A429"
                add同一建物(If(sch.is精神基本療養費, CType(o.複数名訪問看護加算_精神_准看護師_同一建物, c医療_単価と日数.回数と同一建物ごと), o.複数名訪問看護加算_准看護師_同一建物), iCode, "A421", 1, i金額, is公1, is公2)
            Case "A431", "A432", "A433"
                add同一建物(If(sch.is精神基本療養費, CType(o.複数名訪問看護加算_精神_看護補助者_同一建物, c医療_単価と日数.回数と同一建物ごと), o.複数名訪問看護加算_看護補助者_同一建物), iCode, "A431", 1, i金額, is公1, is公2)
            Case "A441", "A442", "A443", "A444", "A445", "A446", "A447", "A448", "A449"
                add同一建物(o.複数名訪問看護加算_看護補助者ニ_同一建物, iCode, "A441", 1, i金額, is公1, is公2)
            Case "A451", "A452", "A453"
                add同一建物(o.複数名訪問看護加算_精神_精神保健福祉士_同一建物, iCode, "A451", 1, i金額, is公1, is公2)
            Case "A454", "A455", "A456"
                add同一建物(o.複数名訪問看護加算_理学療法士等_同一建物, iCode, "A454", 1, i金額, is公1, is公2)
            Case "A461", "A462", "A463", "A464", "A465", "A466", "A467", "A468", "A469"
                add同一建物(o.複数名訪問看護加算_精神_作業療法士_同一建物, iCode, "A461", 1, i金額, is公1, is公2)

            Case Else
                '--- the statement's own lines, by name
                Dim w名() As String = Nothing
                If iCode = sch.管理療養費_月初日のサービスコードコード Then
                    w名 = New String() {"管理療養費初日", "管理療養費初日"}
                ElseIf Not wCode表.TryGetValue(iCode, w名) Then
                    Debug.Print("療養費明細書: 明細行の無いサービスコード " & iCode & " " & i金額)
                    Exit Sub
                End If
                Dim s名 As String = If(sch.is精神基本療養費, w名(1), w名(0))
                If "" = s名 Then Exit Sub
                If Not is加算_算定(s名, sch) Then Exit Sub
                is計上 = add明細行(o, s名, i金額, sch, is公1, is公2, w金額)
        End Select
        If Not is計上 Then Exit Sub

        o.請求金額 += w金額
        If "" <> o.記号_番号 Then o.請求金額_保険 += w金額
        If is公1 Then o.請求金額_公費１ += w金額
        If is公2 Then o.請求金額_公費２ += w金額
        If has重複 AndAlso (is公1 OrElse is公2) Then w重複公費金額 += w金額
    End Sub

    ''' <summary>
    ''' Per-visit add-ons are billed only where the month settings kept them (once a day, weekly caps);
    ''' c月間スケジュール13_訪問看護 adds the option row from the entered flag.
    ''' </summary>
    Private Shared Function is加算_算定(ByVal s名 As String, ByVal sch As c医療_月間DB_データ) As Boolean
        If s名.StartsWith("緊急訪問看護加算") Then Return sch._緊急訪問看護加算
        If s名.StartsWith("長時間訪問看護加算") Then Return sch._長時間訪問看護加算
        If s名.StartsWith("夜間早朝加算") Then Return sch._夜間早朝加算
        If s名.StartsWith("深夜加算") Then Return sch._深夜加算
        If s名 = "乳幼児加算" Then Return sch._乳幼児加算
        If s名.StartsWith("複数名訪問看護加算") Then Return "" <> sch._複数名訪問看護加算
        If s名 = "在宅患者連携指導加算" Then Return sch._在宅患者連携指導加算
        If s名 = "在宅患者緊急時等カンファレンス加算" Then Return sch._在宅患者緊急時カンファレンス加算
        If s名 = "看護介護職員連携強化加算" Then Return sch._看護介護職員連携強化加算
        Return True
    End Function

    ''' <summary>
    ''' Adds to the line's fields by name: a per-day line (_単価, _日数, _合計) or a monthly line (_金額,
    ''' once a month), with the public-expense columns. Returns False when nothing was added.
    ''' </summary>
    Private Shared Function add明細行(ByVal o As cデータ_医療_保険請求, ByVal s名 As String, ByVal i金額 As Integer, ByVal sch As c医療_月間DB_データ,
                                 ByVal is公1 As Boolean, ByVal is公2 As Boolean, ByRef o金額 As Integer) As Boolean
        Dim t As Type = GetType(cデータ_医療_保険請求)
        Dim s合計名 As String = s名
        ' The management fee has one total and one pair of public-expense columns for both lines.
        If s名.StartsWith("管理療養費") Then s合計名 = "管理療養費"

        Dim w金額 As Integer = i金額
        ' The special-area add-on raises the basic fee's unit price by half (c医療_単価と日数.日単位).
        If sch._特別地域訪問看護加算 AndAlso (s名.StartsWith("基本療養費") OrElse s名.StartsWith("精神基本療養費")) Then
            w金額 = CInt(i金額 * 150 / 100)
        End If

        Dim f単価 = t.GetField(s名 & cデータ_医療_保険請求._フィールド名_単価)
        Dim f日数 = t.GetField(s名 & cデータ_医療_保険請求._フィールド名_日数)
        Dim f合計 = t.GetField(s合計名 & cデータ_医療_保険請求._フィールド名_日単位_金額)
        Dim f金額 = t.GetField(s合計名 & cデータ_医療_保険請求._フィールド名_月単位_金額)
        Dim f公1 = t.GetField(s合計名 & cデータ_医療_保険請求._フィールド名_公費１)
        Dim f公2 = t.GetField(s合計名 & cデータ_医療_保険請求._フィールド名_公費２)

        If f合計 IsNot Nothing Then
            If f単価 IsNot Nothing AndAlso 0 = CInt(f単価.GetValue(o)) Then f単価.SetValue(o, w金額)
            If f日数 IsNot Nothing Then f日数.SetValue(o, CInt(f日数.GetValue(o)) + 1)
            f合計.SetValue(o, CInt(f合計.GetValue(o)) + w金額)
        ElseIf f金額 IsNot Nothing Then
            ' Monthly line: billed once a month.
            If 0 < CInt(f金額.GetValue(o)) Then Return False
            f金額.SetValue(o, w金額)
        Else
            Debug.Print("療養費明細書: 明細行が見つかりません " & s名)
            Return False
        End If
        If is公1 AndAlso f公1 IsNot Nothing Then f公1.SetValue(o, CInt(f公1.GetValue(o)) + w金額)
        If is公2 AndAlso f公2 IsNot Nothing Then f公2.SetValue(o, CInt(f公2.GetValue(o)) + w金額)

        Select Case s名
            Case "情報提供療養費1" : o.情報提供療養費1 = True
            Case "情報提供療養費2" : o.情報提供療養費2 = True
            Case "情報提供療養費3" : o.情報提供療養費3 = True
        End Select
        o金額 = w金額
        Return True
    End Function

    Private Shared Sub add日単位(ByVal w保険 As c医療_単価と日数.日単位, ByVal w公1 As c医療_単価と日数.日単位, ByVal w公2 As c医療_単価と日数.日単位,
                              ByVal i金額 As Integer, ByVal is公1 As Boolean, ByVal is公2 As Boolean)
        add日単位(w保険, i金額)
        If is公1 Then add日単位(w公1, i金額)
        If is公2 Then add日単位(w公2, i金額)
    End Sub

    Private Shared Sub add日単位(ByVal w As c医療_単価と日数.日単位, ByVal i金額 As Integer)
        If 0 = w.単価 Then w.単価 = i金額
        w.日数 += 1
    End Sub

    ''' <summary>
    ''' Codes of a 同一建物 family run in groups of three (1 person, 2, 3 or more) from iCode先頭, and the
    ''' groups go up by visits a day from i先頭回数 (e.g. A153-A155 twice a day, A156-A158 three times).
    ''' </summary>
    Private Shared Sub add同一建物(ByVal w As c医療_単価と日数.回数と同一建物ごと, ByVal iCode As String, ByVal iCode先頭 As String, ByVal i先頭回数 As Integer,
                                ByVal i金額 As Integer, ByVal is公1 As Boolean, ByVal is公2 As Boolean)
        Dim n As Integer = CInt(iCode.Substring(1)) - CInt(iCode先頭.Substring(1))
        Dim w回数 As Integer = i先頭回数 + n \ 3
        Dim w建物 As Integer = 1 + n Mod 3
        add日単位(w.保険分情報(w回数, w建物), i金額)
        If is公1 Then add日単位(w.公費１情報(w回数, w建物), i金額)
        If is公2 Then add日単位(w.公費２情報(w回数, w建物), i金額)
    End Sub

    ''' <summary>
    ''' Copies every public field or property of the month record to the field of the same name and type.
    ''' </summary>
    Private Shared Sub copy同名項目(ByVal i月単位 As c医療_請求_月単位情報, ByVal o As cデータ_医療_保険請求)
        Dim t As Type = GetType(cデータ_医療_保険請求)
        For Each f In GetType(c医療_請求_月単位情報).GetFields(Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance)
            Dim g = t.GetField(f.Name, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance)
            If g Is Nothing OrElse g.FieldType IsNot f.FieldType OrElse g.IsInitOnly Then Continue For
            g.SetValue(o, f.GetValue(i月単位))
        Next
    End Sub

End Class
