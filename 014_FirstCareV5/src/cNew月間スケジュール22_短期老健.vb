' Builds one monthly schedule billing row for a short-stay 老健 service, plus its list of add-on
' rows. Service type 22 takes the care-level path, and any other type number takes the
' support-level path. The constructor validates the inputs and looks up the base service code and
' unit count for the start date. It then records detail lines over the stay and appends one child
' c請求_基本 for each selected add-on, in a fixed order. Callers read the add-ons back by position
' through Getオプション行リスト, and the two DB methods copy the stored selection strings into weekly and
' monthly records.
Imports FirstCareV5.FcExtensions
Public Class cNew月間スケジュール22_短期老健 : Inherits c請求_基本
    '短期入所系　「居住の種類」の指定項目
    '(I)　「単独型(1)」 「併設型(2)」 「空床型(3)」 　・・・問題ない
    '(II)　 「診療所(4)」  ・・・問題ない
    '********************* 変数 *******************************************************************
#Region "総合事業指定項目"　'********************************************************************
    ''' <summary>
    ''' These Shared fields are common to all instances and are not assigned in this class. The
    ''' constructor reads them as the codes of the add-on rows, so they must be loaded before any
    ''' instance is built, or the rows get Nothing as their code.
    ''' </summary>
    Public Shared Code夜勤職員配置加算 As String
    Public Shared Code個別リハビリ加算 As String
    Public Shared Code認知症ケア加算 As String
    Public Shared Code緊急短期入所ネットワーク加算 As String
    Public Shared Code認知症緊急対応加算 As String
    Public Shared Code若年性認知症利用者受入加算 As String
    Public Shared Code日帰り若年性認知症利用者受入加算 As String
    Public Shared Code送迎加算 As String
    Public Shared Code療養体制維持特別加算Ⅰ As String
    Public Shared Code療養体制維持特別加算Ⅱ As String
    Public Shared Code療養食加算 As String
    Public Shared Codeサービス提供体制加算Ⅰイ As String
    Public Shared Codeサービス提供体制加算Ⅰロ As String
    Public Shared Codeサービス提供体制加算Ⅱ As String
    Public Shared Codeサービス提供体制加算Ⅲ As String
    Public Shared Code緊急短期入所受入加算 As String
    Public Shared Code重度療養管理加算 As String
    Public Shared Code日帰り重度療養管理加算 As String
    Public Shared Code処遇改善加算Ⅰ As String
    Public Shared Code処遇改善加算Ⅱ As String
    Public Shared Code処遇改善加算Ⅲ As String
    Public Shared Code処遇改善加算Ⅳ As String
    Public Shared Code処遇改善加算Ⅴ As String
    Public Shared Code処遇改善加算Ⅰ_H2903 As String
    Public Shared Code処遇改善加算Ⅱ_H2903 As String
    Public Shared Code処遇改善加算Ⅲ_H2903 As String
    Public Shared Code処遇改善加算Ⅳ_H2903 As String
    Public Shared Code緊急時治療管理１ As String
    Public Shared Code緊急時治療管理２ As String
    Public Shared Code在宅復帰在宅療養支援機能加算Ⅰ As String
    Public Shared Code在宅復帰在宅療養支援機能加算Ⅱ As String
    Public Shared Code認知症専門ケア加算Ⅰ As String
    Public Shared Code認知症専門ケア加算Ⅱ As String
    Public Shared Code特定処遇改善加算Ⅰ As String
    Public Shared Code特定処遇改善加算Ⅱ As String

#End Region '*****************************************************************************************
    Public _要介護度 As String
    ''' <summary>
    ''' The _s fields keep the option strings exactly as passed in; the constructor tests only their
    ''' first character, while the monthly conversion copies them whole.
    ''' </summary>
    Public _s有無_日帰りショート As String = ""
    Public _s有無_30日超過 As String = ""
    Public _s居住の種類 As String = ""
    Public _s個別リハ As String = ""
    Public _s個別リハ_日付リスト As String
    Public _s認知症ケア As String = ""
    Public _s認知症行動心理症状緊急対応 As String = ""
    Public _s夜勤職員配置加算 As String
    Public _s栄養管理の評価 As String = ""
    Public _s療養食 As String = ""
    Public _s送迎 As String = ""
    Public _s夜勤勤務条件基準外 As String = ""
    Public _sユニットケア体制未整備 As String = ""
    Public _s療養体制維持特別加算Ⅰ As String = ""
    Public _s療養体制維持特別加算Ⅱ As String = ""
    Public _s緊急短期入所受入加算 As String = ""
    Public _s重度療養管理加算 As String = ""
    Public _s認知症専門ケア加算 As String
    Public _s在宅復帰在宅療養支援機能加算 As String

    ''' <summary>
    ''' Add-on rows are held in the order the constructor appends them. Getオプション行リスト exposes them by
    ''' that index, so reordering the appends changes what callers find at each position.
    ''' </summary>
    Public _オプション行リスト As New List(Of c請求_基本)

    '■■■■■■■■■■■■■■■■■■■■初期処理■■■■■■■■■■■■■■■■■■■■■
    Sub New(ByVal iサービス種類_番号 As Integer, ByVal isErrAssertなし As Boolean, ByVal i更新キー As String,
            ByVal iCash事業所情報 As cCashJigyosyo, ByRef i公費リスト As List(Of c請求_公費情報), ByVal iサービス開始_日時 As Date, ByVal iサービス終了_日時 As Date, 'サービス期間
            ByVal i対象日_要介護度 As String, ByVal i居住の種類 As String, ByVal i個別リハ As String, ByVal i個別リハ_日付リスト As String, ByVal i認知症ケア As String,
            ByVal i有無_日帰りショート As String, ByVal i療養食 As String, ByVal i送迎 As String,
            ByVal i夜勤職員配置加算 As String, ByVal i認知症行動心理症状緊急対応 As String, ByVal i30日超過 As String,
            ByVal i減算指定 As String, ByVal i夜勤勤務条件基準外 As String, ByVal iユニットケア体制未整備 As String, ByVal i体制維持Ⅰ As String, ByVal iサービス提供体制強化加算 As String, ByVal iIs若年性認知症受入加算 As Boolean,
            ByVal i緊急短期入所受入加算 As String, ByVal i重度療養管理加算 As String, ByVal i処遇改善加算 As String,
            ByVal i認知症専門ケア加算 As String, ByVal i体制維持Ⅱ As String, ByVal i在宅復帰在宅療養支援機能加算 As String, ByVal i療養食加算日付 As String, ByVal i特定処遇改善加算 As String)
        MyBase.New(i更新キー, iCash事業所情報.PK_サービス事業者, iCash事業所情報.事業所番号, iCash事業所情報.地域区分, iCash事業所情報.事業区分,
                   iCash事業所情報.GetMeisyoByService(), iCash事業所情報.GetKobetuMeisyo(iサービス種類_番号),
                   iCash事業所情報.名称, iCash事業所情報.住所_郵便番号, iCash事業所情報.住所_都道府県 & iCash事業所情報.住所_市区町村 & iCash事業所情報.住所_その他 & iCash事業所情報.住所_その他2, iCash事業所情報.TEL, iCash事業所情報.FAX,
                   iCash事業所情報.GetKobetuWaribiki(iサービス種類_番号), i減算指定, iCash事業所情報.GetKobetuTokutiKasan(iサービス種類_番号), False, False, iサービス提供体制強化加算, iIs若年性認知症受入加算, i処遇改善加算, i特定処遇改善加算, False, en.送迎減算.不明, "", CStr(iサービス種類_番号), "", Nothing, "", Nothing, Nothing, Integer.MinValue)
        Dim ri_サービス種類名称 As String = c請求_基本.Getサービス種類名称(iサービス種類_番号, en.Getサービス種類名称_オプション.番号つき, False)
        ' Only service type number 22 takes the care-level path. Every other number is treated as
        ' support level, which changes the accepted care levels, the service-code lookup and the
        ' add-ons allowed.
        Dim ri_要支援 As Boolean = Not (22 = iサービス種類_番号)
        _要介護度 = i対象日_要介護度
        サービス開始_日時 = iサービス開始_日時 : サービス終了_日時 = iサービス終了_日時
        _s居住の種類 = i居住の種類
        _s個別リハ = i個別リハ : _s個別リハ_日付リスト = i個別リハ_日付リスト : _s夜勤職員配置加算 = i夜勤職員配置加算 : _s認知症行動心理症状緊急対応 = i認知症行動心理症状緊急対応 : _s認知症ケア = i認知症ケア
        _s有無_日帰りショート = i有無_日帰りショート : _s療養食 = i療養食 : _s療養食_日付リスト = i療養食加算日付 : _s送迎 = i送迎 : _s有無_30日超過 = i30日超過
        ' Is30日超スケジュール is True only when the 30-day option starts with "2". It picks the "8" tier
        ' in the keys below and is passed to every add-on row.
        Is30日超スケジュール = ("2" = Mid(_s有無_30日超過, 1, 1))
        _s夜勤勤務条件基準外 = i夜勤勤務条件基準外
        _sユニットケア体制未整備 = iユニットケア体制未整備
        _s療養体制維持特別加算Ⅰ = i体制維持Ⅰ : _s療養体制維持特別加算Ⅱ = i体制維持Ⅱ
        _s緊急短期入所受入加算 = i緊急短期入所受入加算
        _s重度療養管理加算 = i重度療養管理加算
        _s認知症専門ケア加算 = i認知症専門ケア加算
        _s在宅復帰在宅療養支援機能加算 = i在宅復帰在宅療養支援機能加算

        ErrMsg = ""
        ' Not binds tighter than And, so this reads (Not (no start date OrElse 要支援１)) And (not
        ' 要支援２), and a missing start date never counts as a mismatch. For example, a set start
        ' date with "要介護１" gives True And True, which is a mismatch.
        Dim r_要介護度_不一致 As Boolean = Not (FCLib.mAdo.isNullDate(iサービス開始_日時) OrElse i対象日_要介護度 = "要支援１") And
                                            (i対象日_要介護度 <> "要支援２")
        If Not ri_要支援 Then
            ' Type 22 uses the same shape: with a start date, only 要介護１ to ５ pass. For example,
            ' "要支援２" gives Not(False) = True and all four inequalities True, so it is a mismatch.
            r_要介護度_不一致 = Not (FCLib.mAdo.isNullDate(iサービス開始_日時) OrElse i対象日_要介護度 = "要介護１") And
                                            (i対象日_要介護度 <> "要介護２") And
                                            (i対象日_要介護度 <> "要介護３") And
                                            (i対象日_要介護度 <> "要介護４") And
                                            (i対象日_要介護度 <> "要介護５")
        End If

        Dim r_事業所が未指定 As Boolean = ("" = iCash事業所情報.PK_サービス事業者)
        Dim r_開始日_未指定 As Boolean = FCLib.mAdo.isNullDate(iサービス開始_日時)
        ' An end that is not strictly after the start also counts as unspecified, so a zero-length
        ' or reversed stay is flagged.
        Dim r_終了日_未指定 As Boolean = FCLib.mAdo.isNullDate(iサービス終了_日時) OrElse iサービス開始_日時 >= iサービス終了_日時

        ' The 日帰り option is flagged whenever it starts with "2"; the message below lists the hour
        ' ranges to choose from.
        Dim r_有無_日帰りショート_未指定 As Boolean = ("2" = Mid(i有無_日帰りショート, 1, 1))
        ' The residence type must start with 1 to 4, but only while the 日帰り value is below 4. At 4
        ' or more, any residence value passes.
        Dim r_居住の種類_未指定 As Boolean = ("1" <> Mid(i居住の種類, 1, 1) And
                                              "2" <> Mid(i居住の種類, 1, 1) And
                                              "3" <> Mid(i居住の種類, 1, 1) And
                                              "4" <> Mid(i居住の種類, 1, 1)) AndAlso
                                             Not (4 <= i有無_日帰りショート.ToInt) 'ショートスティなし
        Dim r_個別リハ_未指定 As Boolean = False
        ' Mid of an empty string is "", so an empty 療養食 value is accepted along with values
        ' starting "1" or "2".
        Dim r_療養食_未指定 As Boolean = ("" <> Mid(i療養食, 1, 1) And
                                        "2" <> Mid(i療養食, 1, 1) And
                                        "1" <> Mid(i療養食, 1, 1))
        Dim r_送迎_未指定 As Boolean = ("1" <> Mid(i送迎, 1, 1) And
                                        "2" <> Mid(i送迎, 1, 1) And
                                        "3" <> Mid(i送迎, 1, 1) And
                                        "4" <> Mid(i送迎, 1, 1))
        Dim r_認知症ケア_未指定 As Boolean = ("1" <> Mid(i認知症ケア, 1, 1) And
                                              "2" <> Mid(i認知症ケア, 1, 1))
        Dim r_庭入利用者_未指定 As Boolean = ("1" <> Mid(i緊急短期入所受入加算, 1, 1) And
                                              "2" <> Mid(i緊急短期入所受入加算, 1, 1))
        Dim r_重度療養管理加算条件_未指定 As Boolean = ("1" <> Mid(i重度療養管理加算, 1, 1) And
                                                      "2" <> Mid(i重度療養管理加算, 1, 1))
        ' Checks run in this order and the first hit wins, so a care-level mismatch hides a
        ' missing facility. The 療養食, 認知症ケア, 30-day and reduction checks are reported only in the
        ' other branch.
        If isErrAssertなし Then
            If r_要介護度_不一致 Then
                ErrMsg = "指定の日付は、要介護度が異なるため「" & c請求_基本.Getサービス種類名称(iサービス種類_番号, en.Getサービス種類名称_オプション.番号なし, False) & "」をスケジュールできません"
                Exit Sub
            ElseIf r_事業所が未指定 Then
                ErrMsg = "事業所を指定してください"
                Exit Sub
            ElseIf r_開始日_未指定 Then
                ErrMsg = "開始日を指定してください"
                Exit Sub
            ElseIf r_終了日_未指定 Then
                ErrMsg = "終了日を指定してください"
                Exit Sub
            ElseIf r_有無_日帰りショート_未指定 Then
                ErrMsg = "3H以上4H未満、4H以上6H未満、6H以上8H未満 のいずれかを指定してください"
                Exit Sub
            ElseIf r_居住の種類_未指定 Then
                ErrMsg = "居住の種類を指定してください"
                Exit Sub
            ElseIf r_送迎_未指定 Then
                ErrMsg = "送迎を指定してください"
                Exit Sub
            End If
        Else
            If r_要介護度_不一致 Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_要介護度)
            If r_開始日_未指定 Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス開始_日時)
            If r_終了日_未指定 Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス終了_日時)
            If r_個別リハ_未指定 Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_短期系_個別リハビリ)
            If Not ri_要支援 Then
                If r_認知症ケア_未指定 Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_短期系_認知症ケア)
            End If
            If r_居住の種類_未指定 Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_短期系_居住の種類)
            If r_療養食_未指定 Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_短期系_療養食)
            If r_送迎_未指定 Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_短期系_送迎)
            ' The reduction text passes when it is empty or contains "なし", "超" or "欠" anywhere.
            ' Any other non-empty text is flagged.
            If i減算指定 <> "" And (InStr(i減算指定, "なし") = 0 And InStr(i減算指定, "超") = 0 And InStr(i減算指定, "欠") = 0) Then
                Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_職員欠員または定員超過)
            End If
            If Not ri_要支援 Then
                If r_庭入利用者_未指定 Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_短期系_緊急短期入所受入加算)
                If r_重度療養管理加算条件_未指定 Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_短期系_重度療養管理加算)
            End If
            ' The accepted 30-day values start with "2" or "1", or are empty, which matches the
            ' "2" test that set Is30日超スケジュール.
            If "2" <> Mid(i30日超過, 1, 1) And
                  "1" <> Mid(i30日超過, 1, 1) And
                  "" <> Mid(i30日超過, 1, 1) Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_短期系_30日超過)
        End If

        Dim ri_サービス名称 As String = ""
        Dim ri_サービスコード As String = ""
        Dim ri_err_message As String = ""
        Dim ri_単位数 As Integer = 0
        Dim ri_短期_発生頻度 As String = ""
        ' r_オーバーサービス compares the whole 日帰り value as an integer. The 若年性 and 重度療養 branches below
        ' compare only its first character.
        Dim r_オーバーサービス As Boolean = (4 <= _s有無_日帰りショート.ToInt)
        ' Facility details are fetched again from the cache by primary key rather than read from
        ' iCash事業所情報. They feed the facility-class arguments of the code lookup.
        Dim ri_事業所 As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(iCash事業所情報.PK_サービス事業者)
        If Not ri_要支援 Then
            ' For type 22, the day-trip flag is True when the 日帰り value is 2 or more. The name,
            ' code and error text are read from the ri_ variables afterwards.
            Ver4対応_サービスコード.Get_22_ServiceCode(
                                サービス開始_日時,
                                _s居住の種類,
                                対象_XX_減算指定,
                                _要介護度,
                                2 <= _s有無_日帰りショート.ToInt, _s有無_日帰りショート, _s夜勤勤務条件基準外, _sユニットケア体制未整備,
                                ri_サービス名称,
                                ri_サービスコード,
                                ri_err_message,
                                ri_事業所.詳細_短期老健_施設区分,
                                ri_事業所.詳細_短期老健_人員区分,
                                ri_事業所.詳細_短期老健_ユニットケア体制,
                                ri_事業所.詳細_短期老健_職員欠員,
                                ri_事業所.詳細_短期老健_夜間勤務条件)
        Else
            ' The support-level lookup gets no day-trip arguments and uses the facility's 介護予防
            ' detail fields.
            Ver4対応_サービスコード.Get_25_ServiceCode(
                                サービス開始_日時,
                                _s居住の種類,
                                対象_XX_減算指定,
                                _要介護度,
                                _s夜勤勤務条件基準外, _sユニットケア体制未整備,
                                ri_サービス名称,
                                ri_サービスコード,
                                ri_err_message,
                                ri_事業所.詳細_介護予防短期老健_施設区分,
                                ri_事業所.詳細_介護予防短期老健_人員区分,
                                ri_事業所.詳細_介護予防短期老健_ユニットケア体制,
                                ri_事業所.詳細_介護予防短期老健_職員欠員,
                                ri_事業所.詳細_介護予防短期老健_夜間勤務条件)
        End If
        ' A lookup error message aborts only in asserting mode. Otherwise it is dropped, and an
        ' error is recorded only if the code came back empty.
        If (isErrAssertなし) And (Not ri_err_message = "") Then
            ErrMsg = ri_err_message
            Exit Sub
        ElseIf "" = ri_サービスコード Then
            Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービスコード)
        End If
        サービスコード = ri_サービスコード
        サービス名称 = Convertサービス名称(ri_サービス名称)
        ' その時点の情報を取得
        Ver4対応_サービスコード.GetKaigoMasterNameAndTanniSu(サービス開始_日時, サービス種類 & サービスコード, ri_サービス名称, ri_単位数, )
        If ("" = ri_サービス名称) Then
            Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス名称取得不可)
        End If
        If 0 = ri_単位数 Then
            Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス単位数取得不可)
        End If
        サービス単位数 = ri_単位数

        Dim ri_公費リスト As List(Of c請求_公費情報) = Adj公費リスト(iサービス種類_番号, i公費リスト)
        ' The base row gets detail lines across the whole stay with a count of 1.
        Call Add明細行_日付リスト(Me, サービス開始_日時, サービス終了_日時, , ri_公費リスト, True, 1) '### 回数は、この時点!!

        ' The tier is "2" for normal stays and "8" for 30-day-over schedules, and it leads both
        ' keys. For example, 事業所番号 "1234567890", type "22" and code "2111" give the summary key
        ' "1234567890.2.1.22.2111", or "1234567890.8.1.22.2111" when over 30 days.
        Dim ri_設定段 As String = "2"
        If Me.Is30日超スケジュール Then ri_設定段 = "8"

        利用提供票用集計キー = 事業所番号 & "." & ri_設定段 & ".1." & サービス種類 & "." & サービスコード
        画面表示用ソートキー = ri_設定段 & ".23:59." & iサービス種類_番号 & "." & Me.FK_事業所 & "." & サービスコード

        ' Add-on keys use ".5." where the base row uses ".1.", for example "1234567890.2.5.22."
        ' followed by the add-on code, so they total apart from the base row.
        Dim ri_集計単位キー As String = "." & ri_設定段 & ".5."
        Dim ri_オプション項目 As String = ""
        ' Every add-on follows two steps: append a child row built from Me, then add detail lines
        ' to the last list entry. The append must therefore come first.
        If Not r_オーバーサービス Then
            If "2" = Mid(_s夜勤職員配置加算, 1, 1) Then
                ri_オプション項目 = Code夜勤職員配置加算
                _オプション行リスト.Add(New c請求_基本(Me, ri_オプション項目, 事業所番号 & ri_集計単位キー & サービス種類 & "." & ri_オプション項目, Me.Is30日超スケジュール, en.スケジュール_算定単位.一回につき))
                Add明細行_日付リスト(_オプション行リスト(_オプション行リスト.Count - 1), サービス開始_日時, サービス終了_日時, , ri_公費リスト, True, 1)
            End If
        End If
        ' This count is read after _s療養食_日付リスト was set above, so that assignment must stay ahead
        ' of it.
        If (Me.Get療養食加算_合計数 > 0) Then
            ri_オプション項目 = Code療養食加算
            _オプション行リスト.Add(New c請求_基本(Me, ri_オプション項目, 事業所番号 & ri_集計単位キー & サービス種類 & "." & ri_オプション項目, Me.Is30日超スケジュール, en.スケジュール_算定単位.一回につき))
            Add明細行_日付リスト(_オプション行リスト(_オプション行リスト.Count - 1), サービス開始_日時, サービス終了_日時, , ri_公費リスト, True, 1)
        End If
        If Not ri_要支援 Then
            ' This add-on is skipped for 日帰り values of 4 or more, as the night-staff and dementia
            ' emergency add-ons are.
            If Not r_オーバーサービス Then
                If "2" = Mid(_s認知症ケア, 1, 1) Then
                    ri_オプション項目 = Code認知症ケア加算
                    _オプション行リスト.Add(New c請求_基本(Me, ri_オプション項目, 事業所番号 & ri_集計単位キー & サービス種類 & "." & ri_オプション項目, Me.Is30日超スケジュール, en.スケジュール_算定単位.一回につき))
                    Add明細行_日付リスト(_オプション行リスト(_オプション行リスト.Count - 1), サービス開始_日時, サービス終了_日時, , ri_公費リスト, True, 1)
                End If
            End If
        End If
        If "2" = Mid(_s療養体制維持特別加算Ⅰ, 1, 1) Then
            ri_オプション項目 = Code療養体制維持特別加算Ⅰ
            _オプション行リスト.Add(New c請求_基本(Me, ri_オプション項目, 事業所番号 & ri_集計単位キー & サービス種類 & "." & ri_オプション項目, Me.Is30日超スケジュール, en.スケジュール_算定単位.一回につき))
            Add明細行_日付リスト(_オプション行リスト(_オプション行リスト.Count - 1), サービス開始_日時, サービス終了_日時, , ri_公費リスト, True, 1)
        End If
        If "2" = Mid(_s療養体制維持特別加算Ⅱ, 1, 1) Then
            ri_オプション項目 = Code療養体制維持特別加算Ⅱ
            _オプション行リスト.Add(New c請求_基本(Me, ri_オプション項目, 事業所番号 & ri_集計単位キー & サービス種類 & "." & ri_オプション項目, Me.Is30日超スケジュール, en.スケジュール_算定単位.一回につき))
            Add明細行_日付リスト(_オプション行リスト(_オプション行リスト.Count - 1), サービス開始_日時, サービス終了_日時, , ri_公費リスト, True, 1)
        End If
        ' The transport row is always appended, even when no transport is chosen. "2" bills the
        ' start date, "3" the end date and "4" both, while "1" leaves the row with no detail
        ' lines.
        ri_オプション項目 = Code送迎加算
        _オプション行リスト.Add(New c請求_基本(Me, ri_オプション項目, 事業所番号 & ri_集計単位キー & サービス種類 & "." & ri_オプション項目, Me.Is30日超スケジュール, en.スケジュール_算定単位.一回につき, _s送迎))
        If "2" = Mid(_s送迎, 1, 1) Or "4" = Mid(_s送迎, 1, 1) Then
            Add明細行_日付リスト(_オプション行リスト(_オプション行リスト.Count - 1), サービス開始_日時, サービス開始_日時, , ri_公費リスト, True, 1)
        End If
        If "3" = Mid(_s送迎, 1, 1) Or "4" = Mid(_s送迎, 1, 1) Then
            Add明細行_日付リスト(_オプション行リスト(_オプション行リスト.Count - 1), サービス終了_日時, サービス終了_日時, , ri_公費リスト, True, 1)
        End If
        ' The full stay dates are set on the transport row so it carries the whole period even
        ' when its detail lines cover one day or none.
        _オプション行リスト(_オプション行リスト.Count - 1).サービス開始_日時 = サービス開始_日時
        _オプション行リスト(_オプション行リスト.Count - 1).サービス終了_日時 = サービス終了_日時

        Dim ri_個別リハ指定 As String = Mid(_s個別リハ, 1, 1)
        ' Any non-empty date list forces this add-on on, whatever the flag says, and the list
        ' itself is handed to Add明細行_日付リスト.
        If Not _s個別リハ_日付リスト = "" Then ri_個別リハ指定 = "2"
        If "2" = ri_個別リハ指定 Then
            ri_オプション項目 = Code個別リハビリ加算
            _オプション行リスト.Add(New c請求_基本(Me, ri_オプション項目, 事業所番号 & ri_集計単位キー & サービス種類 & "." & ri_オプション項目, Me.Is30日超スケジュール, en.スケジュール_算定単位.一回につき))
            Add明細行_日付リスト(_オプション行リスト(_オプション行リスト.Count - 1), サービス開始_日時, サービス終了_日時, , ri_公費リスト, True, 1, , , _s個別リハ_日付リスト)
        End If
        If Not r_オーバーサービス Then
            If "2" = Mid(_s認知症行動心理症状緊急対応, 1, 1) Then
                ri_オプション項目 = Code認知症緊急対応加算
                ' Unlike the other add-ons, this row uses the monthly limit unit 月7回限度 instead of
                ' per occasion.
                _オプション行リスト.Add(New c請求_基本(Me, ri_オプション項目, 事業所番号 & ri_集計単位キー & サービス種類 & "." & ri_オプション項目, Me.Is30日超スケジュール, en.スケジュール_算定単位.月7回限度))
                Add明細行_日付リスト(_オプション行リスト(_オプション行リスト.Count - 1), サービス開始_日時, サービス終了_日時, , ri_公費リスト, True, 1)
            End If
        End If
        ' When the first 日帰り digit is 4 or more, the day-trip code replaces the normal one.
        If "2" = Mid(対象_XX_若年性認知症利用者受入加算, 1, 1) Then
            ri_オプション項目 = Code若年性認知症利用者受入加算
            If 4 <= Mid(_s有無_日帰りショート, 1, 1).ToInt Then
                ri_オプション項目 = Code日帰り若年性認知症利用者受入加算
            End If
            _オプション行リスト.Add(New c請求_基本(Me, ri_オプション項目, 事業所番号 & ri_集計単位キー & サービス種類 & "." & ri_オプション項目, Me.Is30日超スケジュール, en.スケジュール_算定単位.一回につき))
            Add明細行_日付リスト(_オプション行リスト(_オプション行リスト.Count - 1), サービス開始_日時, サービス終了_日時, , ri_公費リスト, True, 1)
        End If

        ' At most one of these four tiers can match, since each tests the same first character:
        ' "5" gives Ⅰイ, "2" Ⅰロ, "3" Ⅱ and "4" Ⅲ.
        If "5" = Mid(対象_XX_サービス提供体制強化, 1, 1) Then
            ri_オプション項目 = Codeサービス提供体制加算Ⅰイ
            _オプション行リスト.Add(New c請求_基本(Me, ri_オプション項目, 事業所番号 & ri_集計単位キー & サービス種類 & "." & ri_オプション項目, Me.Is30日超スケジュール, en.スケジュール_算定単位.一回につき))
            Add明細行_日付リスト(_オプション行リスト(_オプション行リスト.Count - 1), サービス開始_日時, サービス終了_日時, , ri_公費リスト, True, 1)
        End If
        If "2" = Mid(対象_XX_サービス提供体制強化, 1, 1) Then
            ri_オプション項目 = Codeサービス提供体制加算Ⅰロ
            _オプション行リスト.Add(New c請求_基本(Me, ri_オプション項目, 事業所番号 & ri_集計単位キー & サービス種類 & "." & ri_オプション項目, Me.Is30日超スケジュール, en.スケジュール_算定単位.一回につき))
            Add明細行_日付リスト(_オプション行リスト(_オプション行リスト.Count - 1), サービス開始_日時, サービス終了_日時, , ri_公費リスト, True, 1)
        End If
        If "3" = Mid(対象_XX_サービス提供体制強化, 1, 1) Then
            ri_オプション項目 = Codeサービス提供体制加算Ⅱ
            _オプション行リスト.Add(New c請求_基本(Me, ri_オプション項目, 事業所番号 & ri_集計単位キー & サービス種類 & "." & ri_オプション項目, Me.Is30日超スケジュール, en.スケジュール_算定単位.一回につき))
            Add明細行_日付リスト(_オプション行リスト(_オプション行リスト.Count - 1), サービス開始_日時, サービス終了_日時, , ri_公費リスト, True, 1)
        End If
        If "4" = Mid(対象_XX_サービス提供体制強化, 1, 1) Then
            ri_オプション項目 = Codeサービス提供体制加算Ⅲ
            _オプション行リスト.Add(New c請求_基本(Me, ri_オプション項目, 事業所番号 & ri_集計単位キー & サービス種類 & "." & ri_オプション項目, Me.Is30日超スケジュール, en.スケジュール_算定単位.一回につき))
            Add明細行_日付リスト(_オプション行リスト(_オプション行リスト.Count - 1), サービス開始_日時, サービス終了_日時, , ri_公費リスト, True, 1)
        End If

        ' Emergency admission and 重度療養 apply only to type 22. 重度療養 is counted per day rather than
        ' per occasion, and it also switches to the day-trip code at a first 日帰り digit of 4 or
        ' more.
        If Not ri_要支援 Then
            If "2" = Mid(_s緊急短期入所受入加算, 1, 1) Then
                ri_オプション項目 = Code緊急短期入所受入加算
                _オプション行リスト.Add(New c請求_基本(Me, ri_オプション項目, 事業所番号 & ri_集計単位キー & サービス種類 & "." & ri_オプション項目, Me.Is30日超スケジュール, en.スケジュール_算定単位.一回につき))
                Add明細行_日付リスト(_オプション行リスト(_オプション行リスト.Count - 1), サービス開始_日時, サービス終了_日時, , ri_公費リスト, True, 1)
            End If
            If "2" = Mid(_s重度療養管理加算, 1, 1) Then
                ri_オプション項目 = Code重度療養管理加算
                If 4 <= Mid(_s有無_日帰りショート, 1, 1).ToInt Then
                    ri_オプション項目 = Code日帰り重度療養管理加算
                End If
                _オプション行リスト.Add(New c請求_基本(Me, ri_オプション項目, 事業所番号 & ri_集計単位キー & サービス種類 & "." & ri_オプション項目, Me.Is30日超スケジュール, en.スケジュール_算定単位.一日につき))
                Add明細行_日付リスト(_オプション行リスト(_オプション行リスト.Count - 1), サービス開始_日時, サービス終了_日時, , ri_公費リスト, True, 1)
            End If
        End If
        ' A first character of "2" picks tier Ⅰ and "3" picks tier Ⅱ; any other value adds no row.
        If "2" = Mid(_s認知症専門ケア加算, 1, 1) Then
            ri_オプション項目 = Code認知症専門ケア加算Ⅰ
            _オプション行リスト.Add(New c請求_基本(Me, ri_オプション項目, 事業所番号 & ri_集計単位キー & サービス種類 & "." & ri_オプション項目, Me.Is30日超スケジュール, en.スケジュール_算定単位.一回につき))
            Add明細行_日付リスト(_オプション行リスト(_オプション行リスト.Count - 1), サービス開始_日時, サービス終了_日時, , ri_公費リスト, True, 1)
        End If
        If "3" = Mid(_s認知症専門ケア加算, 1, 1) Then
            ri_オプション項目 = Code認知症専門ケア加算Ⅱ
            _オプション行リスト.Add(New c請求_基本(Me, ri_オプション項目, 事業所番号 & ri_集計単位キー & サービス種類 & "." & ri_オプション項目, Me.Is30日超スケジュール, en.スケジュール_算定単位.一回につき))
            Add明細行_日付リスト(_オプション行リスト(_オプション行リスト.Count - 1), サービス開始_日時, サービス終了_日時, , ri_公費リスト, True, 1)
        End If

        ' This uses the same pattern as 認知症専門ケア: "2" adds tier Ⅰ, "3" adds tier Ⅱ, and any other
        ' value adds nothing.
        If "2" = Mid(_s在宅復帰在宅療養支援機能加算, 1, 1) Then
            ri_オプション項目 = Code在宅復帰在宅療養支援機能加算Ⅰ
            _オプション行リスト.Add(New c請求_基本(Me, ri_オプション項目, 事業所番号 & ri_集計単位キー & サービス種類 & "." & ri_オプション項目, Me.Is30日超スケジュール, en.スケジュール_算定単位.一回につき))
            Add明細行_日付リスト(_オプション行リスト(_オプション行リスト.Count - 1), サービス開始_日時, サービス終了_日時, , ri_公費リスト, True, 1)
        End If
        If "3" = Mid(_s在宅復帰在宅療養支援機能加算, 1, 1) Then
            ri_オプション項目 = Code在宅復帰在宅療養支援機能加算Ⅱ
            _オプション行リスト.Add(New c請求_基本(Me, ri_オプション項目, 事業所番号 & ri_集計単位キー & サービス種類 & "." & ri_オプション項目, Me.Is30日超スケジュール, en.スケジュール_算定単位.一回につき))
            Add明細行_日付リスト(_オプション行リスト(_オプション行リスト.Count - 1), サービス開始_日時, サービス終了_日時, , ri_公費リスト, True, 1)
        End If

    End Sub
    ''' <summary>
    ''' Any index outside 0 to Count-1 returns Nothing, so a caller can step the index upward until
    ''' Nothing comes back.
    ''' </summary>
    Public Overrides Function Getオプション行リスト(ByVal i行番号 As Integer) As c請求_基本
        If 0 <= i行番号 AndAlso i行番号 < _オプション行リスト.Count Then
            Return _オプション行リスト(i行番号)
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' The weekly record carries only the service type and none of the add-on selections.
    ''' </summary>
    Public Overrides Function スケジュールから週間DBデータ設定() As c週間DB_データ
        Dim r_週間 As New c週間DB_データ
        With r_週間
            .対象_サービス種類 = サービス種類
        End With

        Return r_週間
    End Function '---------------------------------------------

    ''' <summary>
    ''' The stored selection strings, not the built rows, are copied into the monthly record.
    ''' </summary>
    Public Overrides Function スケジュールから月間DBデータ設定(ByVal i日付 As Integer) As c月間DB_データ
        Dim r_月間 As New c月間DB_データ
        With r_月間
            .対象_サービス種類 = サービス種類
            ' Care-only selections are copied only for type 22, so support-level records leave
            ' those fields unset. The remaining selections are copied for every type.
            Select Case サービス種類.ToInt
                Case 22
                    .対象_22_認知症ケア = _s認知症ケア
                    .対象_短期_緊急短期入所受入加算 = _s緊急短期入所受入加算
                    .対象_22_重度療養管理加算 = _s重度療養管理加算
            End Select
            .対象_22_療養体制維持特別加算Ⅰ = _s療養体制維持特別加算Ⅰ
            .対象_22_療養体制維持特別加算Ⅱ = _s療養体制維持特別加算Ⅱ
            .対象_短期_夜勤職員配置 = _s夜勤職員配置加算
            .対象_短期_療養食 = _s療養食
            .対象_短期XX_療養食加算日付情報 = _s療養食_日付リスト
            .対象_短期_送迎 = _s送迎 : .対象_短期_認知症行動心理症状緊急対応 = _s認知症行動心理症状緊急対応
            .対象_XX_サービス提供体制強化加算 = Me.対象_XX_サービス提供体制強化
            .対象_XX_若年性認知症利用者受入加算 = Me.対象_XX_若年性認知症利用者受入加算
            .対象_短期老健_個別リハ日付情報 = _s個別リハ_日付リスト
            .対象_短期_認知症専門ケア加算 = _s認知症専門ケア加算
            .対象_22_在宅復帰在宅療養支援機能加算 = _s在宅復帰在宅療養支援機能加算
        End With

        Return r_月間
    End Function
End Class
