' Builds a monthly schedule entry for one period of the group-home style short-stay service, or
' its preventive variant. The constructor works in five steps. It validates the inputs, looks up
' the main service code, name and units, and adds date-list detail rows for the main line. It then
' builds aggregation and sort keys and adds one child billing line per selected add-on into an
' option list. Callers read the add-on lines back by index, and the two override functions copy
' the stored selections into weekly and monthly DB records. A subclass reuses the whole
' constructor and passes an empty medical-cooperation value.
Option Strict Off
Option Explicit On

Imports System.Collections.Generic
Imports FCLib

''' <summary>
''' Service type number 38 selects the 要介護 rules, the medical-cooperation add-on and
''' Get_38_ServiceCode. Any other number selects the 要支援 rules and Get_39_ServiceCode.
''' </summary>
Public Class c月間スケジュール38_GH短期

    Inherits FirstCareV5.c請求_基本

    ''' <summary>
    ''' Shared across all instances. The constructor reads these codes when it builds add-on rows,
    ''' so their values at construction time become each add-on row's code and part of its key.
    ''' </summary>
    Public Shared Code夜間支援体制加算Ⅰ As String
    Public Shared Code夜間支援体制加算Ⅱ As String
    Public Shared Code認知症緊急対応加算 As String
    Public Shared Code若年性認知症利用者受入加算 As String
    Public Shared Code医療連携体制加算Ⅰ As String
    Public Shared Code医療連携体制加算Ⅱ As String
    Public Shared Code医療連携体制加算Ⅲ As String

    Public Shared Codeサービス提供体制加算Ⅰイ As String
    Public Shared Codeサービス提供体制加算Ⅰロ As String
    Public Shared Codeサービス提供体制加算Ⅱ As String
    Public Shared Codeサービス提供体制加算Ⅲ As String

    Public Shared Code処遇改善加算Ⅰ As String
    Public Shared Code処遇改善加算Ⅱ As String
    Public Shared Code処遇改善加算Ⅲ As String
    Public Shared Code処遇改善加算Ⅳ As String
    Public Shared Code処遇改善加算Ⅴ As String

    Public Shared Code生活機能向上連携加算 As String   '2019.1.27 R1.10 追加

    Public Shared Code処遇改善加算Ⅰ_H2903 As String '2020.2.20.追加
    Public Shared Code処遇改善加算Ⅱ_H2903 As String '2020.2.20.追加
    Public Shared Code処遇改善加算Ⅲ_H2903 As String '2020.2.20.追加
    Public Shared Code処遇改善加算Ⅳ_H2903 As String '2020.2.20.追加

    Public Shared Code特定処遇改善加算Ⅰ As String   ' 20190830
    Public Shared Code特定処遇改善加算Ⅱ As String   ' 20190830

    ''' <summary>
    ''' Care-level text for the target day. It is checked against the 要支援/要介護 lists and passed to
    ''' the service code lookup.
    ''' </summary>
    Public _要介護度 As String

    ''' <summary>
    ''' Only the first character matters. "2" marks a schedule past 30 days; "1" or empty are also
    ''' accepted without an error code.
    ''' </summary>
    Public _s有無_30日超過 As String = ""
    ''' <summary>
    ''' For type 38 the first character must be "1" to "4". "1" adds nothing, and "2", "3" and "4"
    ''' add 医療連携 Ⅰ, Ⅱ and Ⅲ.
    ''' </summary>
    Public _s医療連携体制加算 As String = ""  'V5.0.2.5

    ''' <summary>
    ''' The first character must be "1" or "6", or error code 夜勤勤務条件基準外 is set in the non-assert
    ''' mode.
    ''' </summary>
    Public _s夜勤勤務条件基準外 As String = ""         'v4.34
    Public _s認知症行動心理症状緊急対応 As String = ""       'V4.44
    Public _s夜間支援体制加算 As String = ""           ' 20200210 追加

    Public _s生活機能向上連携加算 As String   '2019.3.30 R1.10 追加

    ''' <summary>
    ''' Child billing lines, one per selected add-on, in the order the constructor adds them;
    ''' Getオプション行リスト indexes into this list.
    ''' </summary>
    Public _オプション行リスト As New List(Of c請求_基本)

    ''' <summary>
    ''' When isErrAssertなし is True, the first failed check sets ErrMsg and exits, leaving the object
    ''' partly filled. Otherwise each failure is recorded as an error code and construction
    ''' continues, so one object can carry several codes.
    ''' </summary>
    Public Sub New(ByVal iサービス種類_番号 As Integer,
                   ByVal isErrAssertなし As Boolean,
                   ByVal i更新キー As String,
                   ByVal iCash事業所情報 As FirstCareV5.cCashJigyosyo,
                   ByRef i公費リスト As List(Of c請求_公費情報),
                   ByVal iサービス開始_日時 As Date,
                   ByVal iサービス終了_日時 As Date,
                   ByVal i対象日_要介護度 As String,
                   ByVal i医療連携体制加算 As String,
                   ByVal i夜間支援体制加算 As String,
                   ByVal i認知症行動心理症状緊急対応 As String,
                   ByVal i30日超過 As String,
                   ByVal i減算指定 As String,
                   ByVal i夜勤勤務条件基準外 As String,
                   ByVal iサービス提供体制強化加算 As String,
                   ByVal iIs若年性認知症受入加算 As Boolean,
                   ByVal i生活機能向上連携加算 As String,
                   ByVal i処遇改善加算 As String,
                   ByVal i特定処遇改善加算 As String)

        ' The office address passed on is the prefecture, city and two remaining address fields
        ' joined with no separator.
        MyBase.New(i更新キー,
                   iCash事業所情報.PK_サービス事業者,
                   iCash事業所情報.事業所番号,
                   iCash事業所情報.地域区分,
                   iCash事業所情報.事業区分,
                   iCash事業所情報.GetMeisyoByService(),
                   iCash事業所情報.GetKobetuMeisyo(iサービス種類_番号),
                   iCash事業所情報.名称,
                   iCash事業所情報.住所_郵便番号,
                   iCash事業所情報.住所_都道府県 & iCash事業所情報.住所_市区町村 & iCash事業所情報.住所_その他 & iCash事業所情報.住所_その他2,
                   iCash事業所情報.TEL,
                   iCash事業所情報.FAX,
                   iCash事業所情報.GetKobetuWaribiki(iサービス種類_番号),
                   i減算指定,
                   iCash事業所情報.GetKobetuTokutiKasan(iサービス種類_番号),
                   False,
                   False,
                   iサービス提供体制強化加算,
                   iIs若年性認知症受入加算,
                   i処遇改善加算,
                   i特定処遇改善加算,
                   False,
                   en.送迎減算.不明,
                   "",
                   CStr(iサービス種類_番号),
                   "",
                   Nothing,
                   "",
                   Nothing,
                   Nothing,
                   Integer.MinValue)

        Dim サービス名称_オプション As String, b短期 As Boolean
        サービス名称_オプション = Getサービス種類名称(iサービス種類_番号, en.Getサービス種類名称_オプション.番号つき, False)
        ' b短期 is True for every number except 38, so the type-38 branches below are written as
        ' "Not b短期".
        b短期 = Not (38 = iサービス種類_番号)    '23h

        _要介護度 = i対象日_要介護度
        Me.サービス開始_日時 = iサービス開始_日時
        Me.サービス終了_日時 = iサービス終了_日時

        Me._s医療連携体制加算 = i医療連携体制加算      'v5.0.2.5

        Me._s夜間支援体制加算 = i夜間支援体制加算      '20200210 追加

        Me._s認知症行動心理症状緊急対応 = i認知症行動心理症状緊急対応  'V4.44
        Me._s有無_30日超過 = i30日超過     '20211109

        ' Example: i30日超過 = "2..." sets Is30日超スケジュール to True, which later switches the key segment
        ' from "2" to "8".
        Me.Is30日超スケジュール = ("2" = Mid(Me._s有無_30日超過, 1, 1))    '20211109

        Me._s夜勤勤務条件基準外 = i夜勤勤務条件基準外

        Me._s生活機能向上連携加算 = i生活機能向上連携加算    '2019.3.30

        Me.ErrMsg = ""

        Dim isエラーあり_要支援度 As Boolean

        ' The first comparison is joined with AndAlso and the second with And, so a null start
        ' date makes the first part False and the whole result False. With a start date, the
        ' result is True only when the level is neither 要支援１ nor 要支援２.
        isエラーあり_要支援度 = (Not mAdo.IsNullDate(iサービス開始_日時) AndAlso ("要支援１" <> i対象日_要介護度)) And
                                ("要支援２" <> i対象日_要介護度)

        ' Type 38 replaces the rule: with a start date set, any level outside 要介護１ to 要介護５ is an
        ' error.
        If Not b短期 Then
            isエラーあり_要支援度 = (Not mAdo.IsNullDate(iサービス開始_日時) AndAlso ("要介護１" <> i対象日_要介護度)) And
                                      ("要介護２" <> i対象日_要介護度) And
                                      ("要介護３" <> i対象日_要介護度) And
                                      ("要介護４" <> i対象日_要介護度) And
                                      ("要介護５" <> i対象日_要介護度)
        End If

        Dim isエラーあり_事業所未設定, isエラーあり_開始日, isエラーあり_終了日, isエラーあり_夜勤勤務条件基準外, isエラーあり_短期_医療連携 As Boolean

        isエラーあり_事業所未設定 = ("" = iCash事業所情報.PK_サービス事業者)
        ' The end date fails when it is null or not strictly after the start. For example, equal
        ' start and end times count as an error.
        isエラーあり_開始日 = mAdo.IsNullDate(iサービス開始_日時)

        'v5.0.2.1
        isエラーあり_終了日 = Not (Not mAdo.IsNullDate(iサービス終了_日時) AndAlso iサービス開始_日時 < iサービス終了_日時)

        ' True unless the first character is "1" to "4". An empty value therefore counts as an
        ' error, but it is reported only for type 38.
        isエラーあり_短期_医療連携 = Not CBool("1" = Mid(i医療連携体制加算, 1, 1)) And
                                     Not CBool("2" = Mid(i医療連携体制加算, 1, 1)) And
                                     Not CBool("3" = Mid(i医療連携体制加算, 1, 1)) And
                                     Not CBool("4" = Mid(i医療連携体制加算, 1, 1))

        isエラーあり_夜勤勤務条件基準外 = Not CBool("1" = Mid(i夜勤勤務条件基準外, 1, 1)) And
                                          Not CBool("6" = Mid(i夜勤勤務条件基準外, 1, 1))

        ' Assert-mode check order: care level, office, start date, end date, then (type 38 only)
        ' medical cooperation. The night-shift value is not checked in this mode.
        If isErrAssertなし Then
            If isエラーあり_要支援度 Then
                Me.ErrMsg = "指定の日付は、要介護度が異なるため「" + c請求_基本.Getサービス種類名称(iサービス種類_番号, en.Getサービス種類名称_オプション.番号なし, False) + "」をスケジュールできません"
                Exit Sub
            End If
            If isエラーあり_事業所未設定 Then
                Me.ErrMsg = "事業所を指定してください"
                Exit Sub
            End If
            If isエラーあり_開始日 Then
                Me.ErrMsg = "開始日を指定してください"
                Exit Sub
            End If
            If isエラーあり_終了日 Then
                Me.ErrMsg = "終了日を指定してください"
                Exit Sub
            End If
            If Not b短期 Then
                If isエラーあり_短期_医療連携 Then
                    Me.ErrMsg = "医療連携体制加算を指定してください"
                    Exit Sub
                End If
            End If

        Else
            ' This mode sets codes for care level, dates, 減算指定, night shift, type-38 medical
            ' cooperation and a 30日超過 value whose first character is not "2", "1" or empty. The
            ' missing-office check has no error code here.
            If isエラーあり_要支援度 Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_要介護度)    '23g
            If isエラーあり_開始日 Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス開始_日時)
            If isエラーあり_終了日 Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス終了_日時)
            ' Example: "定員超過" contains "超" and passes, while any other non-empty text lacking
            ' "なし", "超" and "欠" is flagged.
            If (i減算指定 <> "") And (InStr(i減算指定, "なし") = 0 And InStr(i減算指定, "超") = 0 And InStr(i減算指定, "欠") = 0) Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_職員欠員または定員超過)

            If isエラーあり_夜勤勤務条件基準外 Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_短期系_夜勤勤務条件基準外)
            If Not b短期 Then
                If isエラーあり_短期_医療連携 Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_短期系_医療連携体制加算)
            End If

            '20211109
            If Not CBool("2" = Mid(i30日超過, 1, 1)) _
                And
                Not CBool("1" = Mid(i30日超過, 1, 1)) _
                And
                Not CBool("" = Mid(i30日超過, 1, 1)) Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_短期系_30日超過)
        End If

        Dim strサービス名称, strサービスコード As String : strサービス名称 = "" : strサービスコード = ""

        Dim iサービス単位数 As Integer : iサービス単位数 = 0

        Dim strErrmsg As String : strErrmsg = ""
        Dim sスケジュール種類 As String : sスケジュール種類 = ""

        ' The lookup fills name, code and error message through its arguments, using the start
        ' date, reduction setting, care level, night-shift value and the facility category for the
        ' matching service.
        If Not b短期 Then
            Ver4対応_サービスコード.Get_38_ServiceCode(Me.サービス開始_日時, Me.対象_XX_減算指定, Me._要介護度, Me._s夜勤勤務条件基準外, strサービス名称, strサービスコード, strErrmsg, iCash事業所情報.詳細_短期痴呆共同_施設区分)
        Else
            Ver4対応_サービスコード.Get_39_ServiceCode(Me.サービス開始_日時, Me.対象_XX_減算指定, Me._要介護度, Me._s夜勤勤務条件基準外, strサービス名称, strサービスコード, strErrmsg, iCash事業所情報.詳細_介護予防短期痴呆共同_施設区分)
        End If
        '
        If isErrAssertなし And (strErrmsg <> "") Then
            ' In assert mode, a lookup message stops construction before the code is stored.
            Me.ErrMsg = strErrmsg
            Exit Sub
        End If
        ' An empty code is only flagged, and construction goes on with the empty code.
        If "" = strサービスコード Then
            Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービスコード)
        End If
        '
        Me.サービスコード = strサービスコード
        ' サービス名称 is set from the first lookup's name. The master lookup below then overwrites the
        ' local name, and that result is used only for the empty-name check.
        Me.サービス名称 = Me.Convertサービス名称(strサービス名称)
        Ver4対応_サービスコード.GetKaigoMasterNameAndTanniSu(Me.サービス開始_日時, Me.サービス種類 & Me.サービスコード, strサービス名称, iサービス単位数, Nothing, "")
        '
        If "" = strサービス名称 Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス名称取得不可)
        If 0 = iサービス単位数 Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス単位数取得不可)
        '
        Me.サービス単位数 = iサービス単位数
        '
        ' 20160729 公費追加処理方法変更. dbu.5.8
        Dim i公費用_公費リスト As List(Of c請求_公費情報) = c請求_基本.Adj公費リスト(iサービス種類_番号, i公費リスト)
        ' Adds the main line's detail rows over the start-to-end range using the adjusted
        ' public-funding list. Every add-on row below reuses this same list and range.
        Add明細行_日付リスト(Me, Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, i公費用_公費リスト, True, 1, False, Nothing, "", "")
        Dim strSC As String
        strSC = "2"
        ' Aggregation key example: 事業所番号 & ".2.1." & サービス種類 & "." & サービスコード, or ".8.1." for a
        ' schedule past 30 days.
        If Me.Is30日超スケジュール Then strSC = "8" '2017-05-21
        '
        Me.利用提供票用集計キー = Me.事業所番号 & "." & strSC & ".1." & Me.サービス種類 & "." & Me.サービスコード

        ' The sort key starts with the same "2"/"8" segment and a fixed "23:59", so entries group
        ' by that segment before service type and office.
        Me.画面表示用ソートキー = strSC & ".23:59." & iサービス種類_番号 & "." & Me.FK_事業所 & "." & Me.サービスコード
        '
        Dim sオプションコード_prefix As String
        ' Add-on keys read 事業所番号 & ".2.5." & サービス種類 & "." & code. The ".5." segment keeps them
        ' apart from the main line's ".1." key.
        sオプションコード_prefix = "." & strSC & ".5."
        Dim sオプションコード_摘要Pfix As String     '20200218 追加
        sオプションコード_摘要Pfix = ""

        ' When the office setting returned for this service type converts to 1, add-on Ⅰ is
        ' chosen; any other value gives Ⅱ.
        If "2" = Mid(Me._s夜間支援体制加算, 1, 1) Then
            If 1 = fc.ToInt(iCash事業所情報.f_Get事象優先_事業所体制_施設区分(iサービス種類_番号, 0, Nothing), False) Then   '20200220
                sオプションコード_摘要Pfix = Code夜間支援体制加算Ⅰ
            Else
                sオプションコード_摘要Pfix = Code夜間支援体制加算Ⅱ
            End If
            ' Each add-on row takes Me as its parent, the shared code and the built key. Only the
            ' counting unit differs between add-ons.
            Me._オプション行リスト.Add(New c請求_基本(Me, sオプションコード_摘要Pfix, Me.事業所番号 & sオプションコード_prefix & Me.サービス種類 & "." & sオプションコード_摘要Pfix, Me.Is30日超スケジュール, en.スケジュール_算定単位.一回につき, ""))

            ' The row just added is the last list element, so detail rows attach to it through
            ' Count - 1.
            c請求_基本.Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, i公費用_公費リスト, True, 1, False, Nothing, "", "")
        End If

        If Not b短期 Then
            ' Values not in "1" to "4" were flagged above and are skipped here. The remaining
            ' values are "2", "3" or "4", so one branch always sets the code.
            If "1" <> Mid(Me._s医療連携体制加算, 1, 1) AndAlso Not isエラーあり_短期_医療連携 Then
                If "2" = Mid(Me._s医療連携体制加算, 1, 1) Then
                    sオプションコード_摘要Pfix = Code医療連携体制加算Ⅰ
                ElseIf "3" = Mid(Me._s医療連携体制加算, 1, 1) Then
                    sオプションコード_摘要Pfix = Code医療連携体制加算Ⅱ
                ElseIf "4" = Mid(Me._s医療連携体制加算, 1, 1) Then
                    sオプションコード_摘要Pfix = Code医療連携体制加算Ⅲ
                End If
                Me._オプション行リスト.Add(New c請求_基本(Me, sオプションコード_摘要Pfix, Me.事業所番号 & sオプションコード_prefix & Me.サービス種類 & "." & sオプションコード_摘要Pfix, Me.Is30日超スケジュール, en.スケジュール_算定単位.一回につき, ""))

                c請求_基本.Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, i公費用_公費リスト, True, 1, False, Nothing, "", "")
            End If
        End If

        ' Counted as 月7回限度, unlike the per-time add-ons.
        If "2" = Mid(Me._s認知症行動心理症状緊急対応, 1, 1) Then
            sオプションコード_摘要Pfix = Code認知症緊急対応加算
            Me._オプション行リスト.Add(New c請求_基本(Me, sオプションコード_摘要Pfix, Me.事業所番号 & sオプションコード_prefix & Me.サービス種類 & "." & sオプションコード_摘要Pfix, Me.Is30日超スケジュール, en.スケジュール_算定単位.月7回限度, ""))

            c請求_基本.Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, i公費用_公費リスト, True, 1, False, Nothing, "", "")
        End If

        ' Reads the inherited young-onset dementia value set by the base constructor, not a field
        ' set in this class.
        If "2" = Mid(Me.対象_XX_若年性認知症利用者受入加算, 1, 1) Then
            sオプションコード_摘要Pfix = Code若年性認知症利用者受入加算
            Me._オプション行リスト.Add(New c請求_基本(Me, sオプションコード_摘要Pfix, Me.事業所番号 & sオプションコード_prefix & Me.サービス種類 & "." & sオプションコード_摘要Pfix, Me.Is30日超スケジュール, en.スケジュール_算定単位.一回につき, ""))

            c請求_基本.Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, i公費用_公費リスト, True, 1, False, Nothing, "", "")
        End If

        '2019.3.30 R1.10 追加
        If "2" = Mid(Me._s生活機能向上連携加算, 1, 1) Then
            ' Counted once per month.
            sオプションコード_摘要Pfix = Code生活機能向上連携加算
            Me._オプション行リスト.Add(New c請求_基本(Me, sオプションコード_摘要Pfix, Me.事業所番号 & sオプションコード_prefix & Me.サービス種類 & "." & sオプションコード_摘要Pfix, Me.Is30日超スケジュール, en.スケジュール_算定単位.一月につき, ""))

            c請求_基本.Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, i公費用_公費リスト, True, 1, False, Nothing, "", "")
        End If

        ' The four checks test the same first character, so at most one 体制強化 row is added. "5"
        ' maps to Ⅰイ, "2" to Ⅰロ, "3" to Ⅱ and "4" to Ⅲ.
        If "5" = Mid(Me.対象_XX_サービス提供体制強化, 1, 1) Then
            sオプションコード_摘要Pfix = Codeサービス提供体制加算Ⅰイ   '2023.6.1. "地域密着サービス" → "サービス提供体制強化加算"
            Me._オプション行リスト.Add(New c請求_基本(Me, sオプションコード_摘要Pfix, Me.事業所番号 & sオプションコード_prefix & Me.サービス種類 & "." & sオプションコード_摘要Pfix, Me.Is30日超スケジュール, en.スケジュール_算定単位.一回につき, ""))

            c請求_基本.Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, i公費用_公費リスト, True, 1, False, Nothing, "", "")
        End If
        If "2" = Mid(Me.対象_XX_サービス提供体制強化, 1, 1) Then
            sオプションコード_摘要Pfix = Codeサービス提供体制加算Ⅰロ   '2023.6.1. "地域密着サービス" → "サービス提供体制強化加算"
            Me._オプション行リスト.Add(New c請求_基本(Me, sオプションコード_摘要Pfix, Me.事業所番号 & sオプションコード_prefix & Me.サービス種類 & "." & sオプションコード_摘要Pfix, Me.Is30日超スケジュール, en.スケジュール_算定単位.一回につき, ""))

            c請求_基本.Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, i公費用_公費リスト, True, 1, False, Nothing, "", "")
        End If
        If "3" = Mid(Me.対象_XX_サービス提供体制強化, 1, 1) Then
            sオプションコード_摘要Pfix = Codeサービス提供体制加算Ⅱ   '2023.6.1. "地域密着サービス" → "サービス提供体制強化加算"
            Me._オプション行リスト.Add(New c請求_基本(Me, sオプションコード_摘要Pfix, Me.事業所番号 & sオプションコード_prefix & Me.サービス種類 & "." & sオプションコード_摘要Pfix, Me.Is30日超スケジュール, en.スケジュール_算定単位.一回につき, ""))

            c請求_基本.Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, i公費用_公費リスト, True, 1, False, Nothing, "", "")
        End If
        If "4" = Mid(Me.対象_XX_サービス提供体制強化, 1, 1) Then
            sオプションコード_摘要Pfix = Codeサービス提供体制加算Ⅲ   '2023.6.1. "地域密着サービス" → "サービス提供体制強化加算"
            Me._オプション行リスト.Add(New c請求_基本(Me, sオプションコード_摘要Pfix, Me.事業所番号 & sオプションコード_prefix & Me.サービス種類 & "." & sオプションコード_摘要Pfix, Me.Is30日超スケジュール, en.スケジュール_算定単位.一回につき, ""))

            c請求_基本.Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, i公費用_公費リスト, True, 1, False, Nothing, "", "")
        End If
    End Sub

    '
    '
    '
    Public Overrides Function Getオプション行リスト(ByVal i行番号 As Integer) As c請求_基本
        ' Out-of-range indexes, including negatives, return Nothing, so callers can loop until
        ' Nothing.
        If 0 <= i行番号 AndAlso i行番号 < Me._オプション行リスト.Count Then
            Return Me._オプション行リスト(i行番号)
        End If
        Return Nothing
    End Function

    '
    '  20150306 追加 dbu.
    '
    Public Overrides Function スケジュールから週間DBデータ設定() As c週間DB_データ
        ' Only the service type is carried into the weekly record.
        Dim wDBData週間 As New c週間DB_データ
        wDBData週間.対象_サービス種類 = Me.サービス種類
        Return wDBData週間
    End Function
    Public Overrides Function スケジュールから月間DBデータ設定(ByVal i日付 As Integer) As c月間DB_データ
        ' Copies the stored add-on selections back into a monthly record, so a rebuilt schedule
        ' can pass the same values to the constructor again.
        Dim wDBData月間 As New c月間DB_データ
        wDBData月間.対象_サービス種類 = Me.サービス種類
        Dim iサービス種類_番号 As Integer
        With wDBData月間
            iサービス種類_番号 = fc.ToInt(Me.サービス種類, False)
            .対象_3X_医療連携 = Me._s医療連携体制加算
            .対象_3X_夜間支援体制加算 = Me._s夜間支援体制加算
            .対象_XX_生活機能向上連携加算 = Me._s生活機能向上連携加算
            .対象_短期_認知症行動心理症状緊急対応 = Me._s認知症行動心理症状緊急対応
            .対象_XX_サービス提供体制強化加算 = Me.対象_XX_サービス提供体制強化
            .対象_XX_若年性認知症利用者受入加算 = Me.対象_XX_若年性認知症利用者受入加算       ''2022.5
        End With
        Return wDBData月間
    End Function
End Class
''' <summary>
''' Preventive variant that reuses the whole base constructor. Its service type number decides which
''' care-level rules and service code lookup apply.
''' </summary>
Public Class c月間スケジュール39_予防GH短期

    Inherits c月間スケジュール38_GH短期

    Public Sub New(ByVal iサービス種類_番号 As Integer,
                   ByVal isErrAssertなし As Boolean,
                   ByVal i更新キー As String,
                   ByVal iCash事業所情報 As FirstCareV5.cCashJigyosyo,
                   ByVal i公費リスト As List(Of c請求_公費情報),
                   ByVal iサービス開始_日時 As Date,
                   ByVal iサービス終了_日時 As Date,
                   ByVal i要介護度 As String,
                   ByVal i夜間支援体制加算 As String,
                   ByVal i認知症行動心理症状緊急対応 As String,
                   ByVal i30日超過 As String,
                   ByVal i減算指定 As String,
                   ByVal i夜間勤務条件基準外 As String,
                   ByVal iサービス提供体制強化加算 As String,
                   ByVal iIs若年性認知症受入加算 As Boolean,
                   ByVal i生活機能向上連携加算 As String,
                    ByVal i処遇改善加算 As String,
                    ByVal i特定処遇改善加算 As String
                   )

        ' An empty medical-cooperation value is passed. The base constructor uses that value only
        ' when the number is 38, where an empty value would be flagged as an error.
        MyBase.New(
                  iサービス種類_番号,
                  isErrAssertなし,
                  i更新キー,
                  iCash事業所情報,
                  i公費リスト,
                  iサービス開始_日時,
                  iサービス終了_日時,
                  i要介護度,
                  "",   '20210831
                  i夜間支援体制加算,
                  i認知症行動心理症状緊急対応,
                  i30日超過,
                  i減算指定,
                  i夜間勤務条件基準外,
                  iサービス提供体制強化加算,
                  iIs若年性認知症受入加算,
                   i生活機能向上連携加算,
                    i処遇改善加算,
                    i特定処遇改善加算)
    End Sub

End Class
