' Builds one billing schedule entry for a short-term stay at a care medical facility, along with
' the add-on and deduction rows that go with it. The constructor checks the inputs and then looks
' up the base service code and its unit count. It creates the detail lines for each day, then
' appends an option row to _オプション行リスト for each add-on that applies. Option rows are built from the
' shared Code* fields. Getオプション行リスト exposes those rows by index. The two DB-data methods copy the
' stored option strings back into weekly and monthly records.
Imports System.Data.SqlClient
Imports FCLib
Imports FirstCareV5.mCmn
Imports GrapeCity.ActiveReports.PageReportModel

Public Class c月間スケジュール2A_短期介護院
    Inherits c請求_基本
    ''' <summary>
    ''' Takes each schedule option as a string whose first character holds the selection.
    ''' isErrAssertなし chooses between stopping at the first error with a message in ErrMsg, or
    ''' recording error codes and still building the rows.
    ''' </summary>
    Public Sub New(iサービス種類_番号 As String, isErrAssertなし As Boolean, i更新キー As String, iCash事業所情報 As cCashJigyosyo, ByRef i公費リスト As List(Of c請求_公費情報), i短期医療_施設区分 As String,
                   iサービス開始_日時 As Date, iサービス終了_日時 As Date, i対象日_要介護度 As String, i居住の種類 As String, i認知症緊急対応 As String,
                   i有無_日帰りショート As String, i療養食 As String, i送迎 As String,
                   i30日超過 As String, i減算指定 As String, i夜勤勤務条件基準外 As String,
                   iユニットケア体制未整備 As String, iサービス提供体制強化加算 As String, iIs若年性認知症受入加算 As Boolean, i緊急短期入所受入加算 As String,
                   i処遇改善加算 As String, i認知症専門ケア加算 As String, i重度認知症疾患療養体制加算 As String, i療養食加算日付 As String, i特定処遇改善加算 As String)

        ' Flattens the office record into the base constructor's arguments. The address parts are
        ' joined into one string. The care-level-related flags are passed as False, and the
        ' transport deduction as en.送迎減算.不明.
        MyBase.New(i更新キー, iCash事業所情報.PK_サービス事業者, iCash事業所情報.事業所番号, iCash事業所情報.地域区分, iCash事業所情報.事業区分,
                   iCash事業所情報.GetMeisyoByService, iCash事業所情報.GetKobetuMeisyo(iサービス種類_番号), iCash事業所情報.名称, iCash事業所情報.住所_郵便番号, iCash事業所情報.住所_都道府県 & iCash事業所情報.住所_市区町村 & iCash事業所情報.住所_その他 & iCash事業所情報.住所_その他2, iCash事業所情報.TEL, iCash事業所情報.FAX,
                   iCash事業所情報.GetKobetuWaribiki(iサービス種類_番号), i減算指定, iCash事業所情報.GetKobetuTokutiKasan(iサービス種類_番号), False, False, iサービス提供体制強化加算, iIs若年性認知症受入加算, i処遇改善加算, i特定処遇改善加算, False,
                   en.送迎減算.不明, i短期医療_施設区分, iサービス種類_番号)
        Dim sMeisyo As String


        sMeisyo = c請求_基本.Getサービス種類名称(iサービス種類_番号, en.Getサービス種類名称_オプション.番号つき, False)
        'オプションサービスも来る
        Dim Is2A As Boolean = "2A" <> Mid(iサービス種類_番号, 1, 2)
        Me._要介護度 = i対象日_要介護度
        Me.サービス開始_日時 = iサービス開始_日時
        Me.サービス終了_日時 = iサービス終了_日時
        Me._s居住の種類 = i居住の種類
        Me._s認知症行動心理症状緊急対応 = i認知症緊急対応
        Me._s有無_日帰りショート = i有無_日帰りショート

        ' Only the first character of the office's corridor and room environment settings is kept.
        ' A value of "2" adds deduction rows further down.
        Dim c廊下 As String = ""
        Dim c療養室 As String = ""
        If Is2A = False Then
            Me._s施設区分 = iCash事業所情報.詳細_短期介護医療院_施設区分
            c廊下 = Mid(iCash事業所情報.詳細_短期介護医療院_療養環境廊下, 1, 1)
            c療養室 = Mid(iCash事業所情報.詳細_短期介護医療院_療養環境療養室, 1, 1)
        Else
            Me._s施設区分 = iCash事業所情報.詳細_介護予防短期介護医療院_施設区分
            c廊下 = Mid(iCash事業所情報.詳細_介護予防短期介護医療院_療養環境廊下, 1, 1)
            c療養室 = Mid(iCash事業所情報.詳細_介護予防短期介護医療院_療養環境療養室, 1, 1)
        End If
        Me._s療養食 = i療養食
        Me._s療養食_日付リスト = i療養食加算日付
        Me._s送迎 = i送迎
        Me._s有無_30日超過 = i30日超過
        ' A first character of "2" marks the entry as over 30 days. This changes the type segment
        ' of the keys from "2" to "8".
        Me.Is30日超スケジュール = Mid(Me._s有無_30日超過, 1, 1) = "2"


        Me._s夜勤勤務条件基準外 = i夜勤勤務条件基準外
        Me._sユニットケア体制未整備 = iユニットケア体制未整備

        Me._s緊急短期入所受入加算 = i緊急短期入所受入加算
        Me._s認知症専門ケア加算 = i認知症専門ケア加算
        ' The severe-dementia setting is stored only for the "2A" service. For other services the
        ' field stays Nothing, so the monthly copy and the Select further down see no value.
        If Is2A = False Then
            Me._s重度認知症疾患療養体制加算 = i重度認知症疾患療養体制加算
        End If

        ' ｴﾗー処理
        ErrMsg = ""

        Dim is要介護度エラー As Boolean
        Dim is開始日エラー As Boolean
        Dim is終了日エラー As Boolean
        Dim is日帰りショート有無エラー As Boolean
        Dim is居住の種類指定エラー As Boolean
        Dim is緊急短期入所受入加算有無エラー As Boolean
        Dim is緊急連絡体制確保加算有無エラー As Boolean
        Dim is療養食エラー As Boolean
        Dim is送迎エラー As Boolean

        Dim is認知症専門ケア加算_エラー As Boolean
        Dim is重度認知症疾患療養体制加算_エラー As Boolean

        ' For non-"2A" services, the care level passes when it is 要支援１ or 要支援２, or when the start
        ' date is null. For "2A" services, the next statement replaces this result: the level
        ' passes for 要介護１ through 要介護５, or when the start is null.
        is要介護度エラー = If(FCLib.mAdo.isNullDate(iサービス開始_日時) OrElse i対象日_要介護度 = "要支援１", False, True) And i対象日_要介護度 <> "要支援２"
        If Is2A = False Then
            is要介護度エラー = If(FCLib.mAdo.isNullDate(iサービス開始_日時) OrElse i対象日_要介護度 = "要介護１", False, True) And
                                              i対象日_要介護度 <> "要介護２" And i対象日_要介護度 <> "要介護３" And i対象日_要介護度 <> "要介護４" And i対象日_要介護度 <> "要介護５"
        End If

        Dim is事業者エラー As Boolean = "" = iCash事業所情報.PK_サービス事業者
        is開始日エラー = FCLib.mAdo.isNullDate(iサービス開始_日時)
        ' A null end date is an error. So is an end that is not strictly later than the start; for
        ' example, start and end at the same moment fails.
        is終了日エラー = If(FCLib.mAdo.isNullDate(iサービス終了_日時), True, iサービス開始_日時 >= iサービス終了_日時)

        ' Day-use short stay is rejected when its first character is "2".
        is日帰りショート有無エラー = Mid(i有無_日帰りショート, 1, 1) = "2"
        ' The residence type passes when its first character is 1 to 4. It also passes when the
        ' day-use value converts to 4 or more, so the check is skipped in that case.
        is居住の種類指定エラー = If(Not ((Mid(i居住の種類, 1, 1) <> "1") And (Mid(i居住の種類, 1, 1) <> "2") And (Mid(i居住の種類, 1, 1) <> "3") And (Mid(i居住の種類, 1, 1) <> "4")) OrElse 4 <= FCLib.fc.ToInt(i有無_日帰りショート), False, True)
        ' This error is computed for every service but is reported only in non-assert mode and
        ' only for the "2A" service.
        is緊急短期入所受入加算有無エラー = Mid(i緊急短期入所受入加算, 1, 1) <> "1" And Mid(i緊急短期入所受入加算, 1, 1) <> "2"
        is緊急連絡体制確保加算有無エラー = Mid(i認知症緊急対応, 1, 1) <> "1" And Mid(i認知症緊急対応, 1, 1) <> "2"
        ' An empty therapeutic-meal value is accepted, as are "1" and "2".
        is療養食エラー = Mid(i療養食, 1, 1) <> "" And Mid(i療養食, 1, 1) <> "2" And Mid(i療養食, 1, 1) <> "1"
        is送迎エラー = Mid(i送迎, 1, 1) <> "2" And Mid(i送迎, 1, 1) <> "3" And Mid(i送迎, 1, 1) <> "4" And Mid(i送迎, 1, 1) <> "1"


        is認知症専門ケア加算_エラー = Mid(i認知症専門ケア加算, 1, 1) <> "1" And Mid(i認知症専門ケア加算, 1, 1) <> "2" And Mid(i認知症専門ケア加算, 1, 1) <> "3"
        If Is2A = False Then
            is重度認知症疾患療養体制加算_エラー = Mid(i重度認知症疾患療養体制加算, 1, 1) <> "1" And Mid(i重度認知症疾患療養体制加算, 1, 1) <> "2" And Mid(i重度認知症疾患療養体制加算, 1, 1) <> "3"
        End If

        ' Assert mode reports only the first failing check, in the order below, and then leaves
        ' the constructor. In that case no service code, detail lines or option rows are built.
        If isErrAssertなし Then
            If is要介護度エラー Then
                ErrMsg = "指定の日付は、要介護度が異なるため「" & c請求_基本.Getサービス種類名称(iサービス種類_番号, en.Getサービス種類名称_オプション.番号なし, False) & "」をスケジュールできません"
                Exit Sub

            ElseIf is事業者エラー Then
                ErrMsg = "事業所を指定してください"
                Exit Sub


            ElseIf is開始日エラー Then
                ErrMsg = "開始日を指定してください"
                Exit Sub

            ElseIf is終了日エラー Then
                ErrMsg = "終了日を指定してください"
                Exit Sub

            ElseIf is日帰りショート有無エラー Then
                ErrMsg = "3H以上4H未満、4H以上6H未満、6H以上8H未満 のいずれかを指定してください"
                Exit Sub

            ElseIf is居住の種類指定エラー Then
                ErrMsg = "居住の種類を指定してください"
                Exit Sub

            ElseIf is送迎エラー Then
                ErrMsg = "送迎を指定してください"
                Exit Sub
            ElseIf is認知症専門ケア加算_エラー Then
                ErrMsg = "認知症専門ケア加算を指定してください"
                Exit Sub

            ElseIf is重度認知症疾患療養体制加算_エラー Then
                ErrMsg = "重度認知症疾患療養体制加算を指定してください"
                Exit Sub
            End If


        Else ' isErrAssertなし=Falseの場合

            If is要介護度エラー Then
                Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_要介護度)
            End If
            If is開始日エラー Then
                Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス開始_日時)

            End If

            If is終了日エラー Then
                Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス終了_日時)
            End If

            If is居住の種類指定エラー Then
                Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_短期系_居住の種類)
            End If

            If Is2A = False Then
                If is緊急短期入所受入加算有無エラー Then
                    Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_短期系_緊急短期入所受入加算)
                End If
            End If
            If is緊急連絡体制確保加算有無エラー Then
                Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_短期系_認知症緊急対応)
            End If
            If is療養食エラー Then
                Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_短期系_療養食)
            End If
            If is送迎エラー Then
                Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_短期系_送迎)
            End If

            ' A deduction value starting with "a" is never flagged. Otherwise, a non-empty value
            ' is flagged only if it contains none of "なし", "超" or "欠".
            If Mid(i減算指定, 1, 1) = "a" Then
            Else
                If i減算指定 <> "" And InStr(i減算指定, "なし") = 0 And InStr(i減算指定, "超") = 0 And InStr(i減算指定, "欠") = 0 Then
                    Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_職員欠員または定員超過)

                End If
            End If
            If Mid(i30日超過, 1, 1) <> "2" And Mid(i30日超過, 1, 1) <> "1" And Mid(i30日超過, 1, 1) <> "" Then
                Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_短期系_30日超過)
            End If
        End If

        Dim sServiceCode As String = "", sServiceName As String = "", sErrMsg As String = ""
        Dim i単位数 As Integer
        ' A day-use value that converts to 4 or more suppresses the dementia emergency add-on
        ' below.
        Dim is日帰りショート_停止中_ As Boolean = FCLib.fc.ToInt(Me._s有無_日帰りショート) >= 4

        Dim cJigyosyoInfo As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(iCash事業所情報.PK_サービス事業者)

        ' The lookup fills sServiceName, sServiceCode and sErrMsg through its by-reference
        ' arguments. The "2A" lookup also receives whether the day-use value converts to 2 or
        ' more, and it uses the short-term care medical facility settings. The other lookup uses
        ' the preventive facility settings.
        If Is2A = False Then

            Call Ver4対応_サービスコード.Get_2A_ServiceCode(Me.サービス開始_日時, Me._s居住の種類, Me.対象_XX_減算指定, Me._要介護度, FCLib.fc.ToInt(Me._s有無_日帰りショート) >= 2, Me._s有無_日帰りショート, Me._s夜勤勤務条件基準外, Me._sユニットケア体制未整備,
                                                            sServiceName, sServiceCode, sErrMsg, cJigyosyoInfo.詳細_短期介護医療院_施設区分, cJigyosyoInfo.詳細_短期介護医療院_人員区分 _
                                                            , cJigyosyoInfo.詳細_短期介護医療院_ユニットケア体制, cJigyosyoInfo.詳細_短期介護医療院_職員欠員, cJigyosyoInfo.詳細_短期介護医療院_夜間勤務条件)
        Else
            Call Ver4対応_サービスコード.Get_2B_ServiceCode(Me.サービス開始_日時, Me._s居住の種類, Me.対象_XX_減算指定, Me._要介護度, Me._s夜勤勤務条件基準外, Me._sユニットケア体制未整備,
                                                            sServiceName, sServiceCode, sErrMsg, cJigyosyoInfo.詳細_介護予防短期介護医療院_施設区分, cJigyosyoInfo.詳細_介護予防短期介護医療院_人員区分 _
                                                            , cJigyosyoInfo.詳細_介護予防短期介護医療院_ユニットケア体制, cJigyosyoInfo.詳細_介護予防短期介護医療院_職員欠員, cJigyosyoInfo.詳細_介護予防短期介護医療院_夜間勤務条件)
        End If
        ' A lookup message stops construction only in assert mode. Otherwise an empty code is
        ' recorded as an error, and the code and name are still stored.
        If isErrAssertなし And sErrMsg <> "" Then
            ErrMsg = sErrMsg
            Exit Sub
        End If
        If "" = sServiceCode Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービスコード)

        Me.サービスコード = sServiceCode
        Me.サービス名称 = Convertサービス名称(sServiceName)

        '取得したサービスコードで、サービス名称を取得し直す
        Ver4対応_サービスコード.GetKaigoMasterNameAndTanniSu(サービス開始_日時, サービス種類 & サービスコード, sServiceName, i単位数)
        If "" = sServiceName Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス名称取得不可) Else Me.サービス名称 = Convertサービス名称(sServiceName)
        If 0 = i単位数 Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス単位数取得不可)
        Me.サービス単位数 = i単位数


        Dim c公費リスト2 As List(Of c請求_公費情報)
        ' The public-expense list is adjusted for this service number, and the same adjusted list
        ' is passed to every detail line of the main row and its option rows.
        c公費リスト2 = c請求_基本.Adj公費リスト(iサービス種類_番号, i公費リスト)
        c請求_基本.Add明細行_日付リスト(Me, サービス開始_日時, サービス終了_日時, Integer.MinValue, c公費リスト2, True, 1)


        ' Example: for a normal stay the aggregation key is office number & ".2.1." & type & "." &
        ' code. Option rows use ".2.5." in the same position. For an over-30-day stay both keys
        ' use "8" instead of "2".
        Dim sSyubetu As String = "2"
        If Me.Is30日超スケジュール Then
            sSyubetu = "8"
        End If
        Me.利用提供票用集計キー = Me.事業所番号 & "." & sSyubetu & "." & "1." & Me.サービス種類 & "." & Me.サービスコード
        Me.画面表示用ソートキー = sSyubetu & "." & "23:59." & iサービス種類_番号 & "." & Me.FK_事業所 & "." & Me.サービスコード

        Dim str行種別オフセット As String = "." & sSyubetu & "." & "5" & "."
        Dim str緊急 As String = ""
        Dim str送迎加算 As String = ""
        Dim str療養食加算 As String = ""
        Dim str緊急加算 As String = ""
        Dim str認知症 As String = Code認知症緊急対応加算
        Dim str若年性認知症受入加算１ As String = Code若年性認知症受入加算１
        Dim str若年性認知症受入加算２ As String = Code若年性認知症受入加算２
        Dim strサービス提供体制強化加算_イ As String = Codeサービス提供体制加算Ⅰイ
        Dim strサービス提供体制強化加算_ロ As String = Codeサービス提供体制加算Ⅰロ
        Dim strサービス提供体制強化加算_Ⅱ As String = Codeサービス提供体制加算Ⅱ
        Dim strサービス提供体制強化加算_Ⅲ As String = Codeサービス提供体制加算Ⅲ
        Dim str認知症専門ケア加算1 As String = Code認知症専門ケア加算Ⅰ
        Dim str認知症専門ケア加算2 As String = Code認知症専門ケア加算Ⅱ
        Dim str重度１２ As String = Code重度認知症疾患療養体制加算Ⅰ１
        Dim str重度２２ As String = Code重度認知症疾患療養体制加算Ⅰ２
        Dim str重度３１ As String = Code重度認知症疾患療養体制加算Ⅱ１
        Dim str重度３２ As String = Code重度認知症疾患療養体制加算Ⅱ２

        ' Each add-on follows the same pattern. First it appends a row built from Me with the
        ' add-on code and its aggregation key. Then it fills detail lines on that newly added last
        ' row for each day from start to end.
        If "2" = c廊下 Then
            str緊急 = Code療養環境基準減算１
            Me._オプション行リスト.Add(New c請求_基本(Me, str緊急, Me.事業所番号 & str行種別オフセット & Me.サービス種類 & "." & str緊急, Me.Is30日超スケジュール))

            Call c請求_基本.Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), サービス開始_日時, サービス終了_日時, Integer.MinValue, c公費リスト2, True, 1)

        End If
        If "2" = c療養室 Then
            str緊急 = Code療養環境基準減算２
            Me._オプション行リスト.Add(New c請求_基本(Me, str緊急, Me.事業所番号 & str行種別オフセット & Me.サービス種類 & "." & str緊急, Me.Is30日超スケジュール))

            Call c請求_基本.Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), サービス開始_日時, サービス終了_日時, Integer.MinValue, c公費リスト2, True, 1)

        End If

        ' The first character of the night-shift value selects at most one nursing add-on: "2",
        ' "3", "7" and "5" map to Ⅰ, Ⅱ, Ⅲ and Ⅳ. Any other value adds no row.
        If Mid(Me._s夜勤勤務条件基準外, 1, 1) = "2" Then
            str緊急 = Code夜間勤務等看護加算Ⅰ
            Me._オプション行リスト.Add(New c請求_基本(Me, str緊急, Me.事業所番号 & str行種別オフセット & Me.サービス種類 & "." & str緊急, Me.Is30日超スケジュール))

            Call c請求_基本.Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), サービス開始_日時, サービス終了_日時, Integer.MinValue, c公費リスト2, True, 1)
        End If
        If Mid(Me._s夜勤勤務条件基準外, 1, 1) = "3" Then
            str緊急 = Code夜間勤務等看護加算Ⅱ
            Me._オプション行リスト.Add(New c請求_基本(Me, str緊急, Me.事業所番号 & str行種別オフセット & Me.サービス種類 & "." & str緊急, Me.Is30日超スケジュール))

            Call c請求_基本.Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), サービス開始_日時, サービス終了_日時, Integer.MinValue, c公費リスト2, True, 1)
        End If
        If Mid(Me._s夜勤勤務条件基準外, 1, 1) = "7" Then
            str緊急 = Code夜間勤務等看護加算Ⅲ
            Me._オプション行リスト.Add(New c請求_基本(Me, str緊急, Me.事業所番号 & str行種別オフセット & Me.サービス種類 & "." & str緊急, Me.Is30日超スケジュール))

            Call c請求_基本.Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), サービス開始_日時, サービス終了_日時, Integer.MinValue, c公費リスト2, True, 1)
        End If
        If Mid(Me._s夜勤勤務条件基準外, 1, 1) = "5" Then
            str緊急 = Code夜間勤務等看護加算Ⅳ
            Me._オプション行リスト.Add(New c請求_基本(Me, str緊急, Me.事業所番号 & str行種別オフセット & Me.サービス種類 & "." & str緊急, Me.Is30日超スケジュール))

            Call c請求_基本.Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), サービス開始_日時, サービス終了_日時, Integer.MinValue, c公費リスト2, True, 1)
        End If

        str送迎加算 = Code送迎加算
        str療養食加算 = Code療養食加算
        str緊急加算 = Code緊急短期入所受入加算
        str認知症 = Code認知症緊急対応加算
        str若年性認知症受入加算１ = Code若年性認知症受入加算１
        str若年性認知症受入加算２ = Code若年性認知症受入加算２

        ' The therapeutic-meal row is added only when the count from get療養食加算_合計数 is positive.
        If Me.get療養食加算_合計数 > 0 Then
            str緊急 = str療養食加算
            Me._オプション行リスト.Add(New c請求_基本(Me, str緊急, Me.事業所番号 & str行種別オフセット & Me.サービス種類 & "." & str緊急, Me.Is30日超スケジュール))

            Call c請求_基本.Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), サービス開始_日時, サービス終了_日時, Integer.MinValue, c公費リスト2, True, 1)

        End If


        ' The emergency-admission row is added whenever its code is non-empty. It gets detail
        ' lines only when the option starts with "2", so otherwise the row exists with no dates.
        If Is2A = False Then
            '介護医療のみ
            str緊急 = str緊急加算
            If str緊急 <> "" Then
                Me._オプション行リスト.Add(New c請求_基本(Me, str緊急, Me.事業所番号 & str行種別オフセット & Me.サービス種類 & "." & str緊急, Me.Is30日超スケジュール))
                If Mid(Me._s緊急短期入所受入加算, 1, 1) = "2" Then

                    Call c請求_基本.Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), サービス開始_日時, サービス終了_日時, Integer.MinValue, c公費リスト2, True, 1)
                End If
            End If

        End If
        ' The transport row is always added, per-occurrence, with the raw transport option. "2"
        ' bills the start day, "3" bills the end day, and "4" bills both. "1" leaves the row
        ' without detail lines.
        str緊急 = str送迎加算
        Me._オプション行リスト.Add(New c請求_基本(Me, str緊急, Me.事業所番号 & str行種別オフセット & Me.サービス種類 & "." & str緊急, Me.Is30日超スケジュール, en.スケジュール_算定単位.一回につき, Me._s送迎))

        If Mid(Me._s送迎, 1, 1) = "2" Or Mid(Me._s送迎, 1, 1) = "4" Then

            Call c請求_基本.Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), サービス開始_日時, サービス開始_日時, Integer.MinValue, c公費リスト2, True, 1)
        End If
        If Mid(Me._s送迎, 1, 1) = "3" Or Mid(Me._s送迎, 1, 1) = "4" Then

            Call c請求_基本.Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), サービス終了_日時, サービス終了_日時, Integer.MinValue, c公費リスト2, True, 1)
        End If
        ' After the single-day detail lines are added, the transport row's own start and end are
        ' reset to the whole stay.
        Me._オプション行リスト(Me._オプション行リスト.Count - 1).サービス開始_日時 = Me.サービス開始_日時
        Me._オプション行リスト(Me._オプション行リスト.Count - 1).サービス終了_日時 = Me.サービス終了_日時

        If str認知症 <> "" Then

            ' The dementia emergency add-on needs a non-empty code, an active day-use setting and
            ' an option starting with "2". It is capped per month through en.スケジュール_算定単位.月7回限度.
            If is日帰りショート_停止中_ = False Then
                If Mid(Me._s認知症行動心理症状緊急対応, 1, 1) = "2" Then
                    str緊急 = str認知症
                    Me._オプション行リスト.Add(New c請求_基本(Me, str緊急, Me.事業所番号 & str行種別オフセット & Me.サービス種類 & "." & str緊急, Me.Is30日超スケジュール, en.スケジュール_算定単位.月7回限度))

                    Call c請求_基本.Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), サービス開始_日時, サービス終了_日時, Integer.MinValue, c公費リスト2, True, 1)
                End If
            End If
        End If
        ' Dementia specialist care uses "2" for Ⅰ and "3" for Ⅱ. Any other value adds nothing.
        If Mid(Me._s認知症専門ケア加算, 1, 1) = "2" Then
            str緊急 = str認知症専門ケア加算1
            Me._オプション行リスト.Add(New c請求_基本(Me, str緊急, Me.事業所番号 & str行種別オフセット & Me.サービス種類 & "." & str緊急, Me.Is30日超スケジュール))

            Call c請求_基本.Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), サービス開始_日時, サービス終了_日時, Integer.MinValue, c公費リスト2, True, 1)
        End If
        If Mid(Me._s認知症専門ケア加算, 1, 1) = "3" Then
            str緊急 = str認知症専門ケア加算2
            Me._オプション行リスト.Add(New c請求_基本(Me, str緊急, Me.事業所番号 & str行種別オフセット & Me.サービス種類 & "." & str緊急, Me.Is30日超スケジュール))

            Call c請求_基本.Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), サービス開始_日時, サービス終了_日時, Integer.MinValue, c公費リスト2, True, 1)
        End If

        If Is2A = False Then

            '重度認知症疾患療養体制加算
            '（Ⅰ１：2 ・要介護度１～２	Ⅰ２：2 ・要介護度３～５		Ⅱ１：3 ・要介護度１～２	Ⅱ２：3 ・要介護度３～５ 
            str緊急 = ""
            ' The option picks the tier and the care level picks the code. For example, option "3"
            ' with 要介護４ selects the Ⅱ２ code. A care level outside 要介護１ to ５ leaves str緊急 empty, so
            ' no row is added.
            Select Case Mid(Me._s重度認知症疾患療養体制加算, 1, 1)
                Case "2", "3"
                    If Mid(Me._s重度認知症疾患療養体制加算, 1, 1) = "2" Then
                        If i対象日_要介護度 = "要介護１" OrElse i対象日_要介護度 = "要介護２" Then
                            str緊急 = str重度１２
                        ElseIf i対象日_要介護度 = "要介護３" OrElse i対象日_要介護度 = "要介護４" OrElse i対象日_要介護度 = "要介護５" Then
                            str緊急 = str重度２２
                        End If
                    ElseIf Mid(Me._s重度認知症疾患療養体制加算, 1, 1) = "3" Then

                        If i対象日_要介護度 = "要介護１" OrElse i対象日_要介護度 = "要介護２" Then
                            str緊急 = str重度３１
                        ElseIf i対象日_要介護度 = "要介護３" OrElse i対象日_要介護度 = "要介護４" OrElse i対象日_要介護度 = "要介護５" Then
                            str緊急 = str重度３２
                        End If
                    End If
                    If str緊急 <> "" Then
                        Me._オプション行リスト.Add(New c請求_基本(Me, str緊急, Me.事業所番号 & str行種別オフセット & Me.サービス種類 & "." & str緊急, Me.Is30日超スケジュール))

                        Call c請求_基本.Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), サービス開始_日時, サービス終了_日時, Integer.MinValue, c公費リスト2, True, 1)
                    End If

            End Select
        End If
        If str若年性認知症受入加算１ <> "" Then

            ' The young-onset add-on uses code 2 when the first day-use character converts to 4 or
            ' more, and code 1 otherwise.
            If Mid(Me.対象_XX_若年性認知症利用者受入加算, 1, 1) = "2" Then
                str緊急 = str若年性認知症受入加算１
                If 4 <= FCLib.fc.ToInt(Mid(_s有無_日帰りショート, 1, 1)) Then
                    str緊急 = str若年性認知症受入加算２
                End If

                Me._オプション行リスト.Add(New c請求_基本(Me, str緊急, Me.事業所番号 & str行種別オフセット & Me.サービス種類 & "." & str緊急, Me.Is30日超スケジュール))

                Call c請求_基本.Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), サービス開始_日時, サービス終了_日時, Integer.MinValue, c公費リスト2, True, 1)

            End If
        End If

        ' Service provision strengthening maps "5" to Ⅰイ, "2" to Ⅰロ, "3" to Ⅱ and "4" to Ⅲ. At
        ' most one row is added.
        If Mid(Me.対象_XX_サービス提供体制強化, 1, 1) = "5" Then
            str緊急 = strサービス提供体制強化加算_イ
            Me._オプション行リスト.Add(New c請求_基本(Me, str緊急, Me.事業所番号 & str行種別オフセット & Me.サービス種類 & "." & str緊急, Me.Is30日超スケジュール))

            Call c請求_基本.Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), サービス開始_日時, サービス終了_日時, Integer.MinValue, c公費リスト2, True, 1)
        End If
        If Mid(Me.対象_XX_サービス提供体制強化, 1, 1) = "2" Then
            str緊急 = strサービス提供体制強化加算_ロ
            Me._オプション行リスト.Add(New c請求_基本(Me, str緊急, Me.事業所番号 & str行種別オフセット & Me.サービス種類 & "." & str緊急, Me.Is30日超スケジュール))

            Call c請求_基本.Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), サービス開始_日時, サービス終了_日時, Integer.MinValue, c公費リスト2, True, 1)
        End If
        If Mid(Me.対象_XX_サービス提供体制強化, 1, 1) = "3" Then
            str緊急 = strサービス提供体制強化加算_Ⅱ
            Me._オプション行リスト.Add(New c請求_基本(Me, str緊急, Me.事業所番号 & str行種別オフセット & Me.サービス種類 & "." & str緊急, Me.Is30日超スケジュール))

            Call c請求_基本.Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), サービス開始_日時, サービス終了_日時, Integer.MinValue, c公費リスト2, True, 1)
        End If
        If Mid(Me.対象_XX_サービス提供体制強化, 1, 1) = "4" Then
            str緊急 = strサービス提供体制強化加算_Ⅲ
            Me._オプション行リスト.Add(New c請求_基本(Me, str緊急, Me.事業所番号 & str行種別オフセット & Me.サービス種類 & "." & str緊急, Me.Is30日超スケジュール))

            Call c請求_基本.Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), サービス開始_日時, サービス終了_日時, Integer.MinValue, c公費リスト2, True, 1)
        End If

    End Sub
    ''' <summary>
    ''' Returns the option row at the given index, or Nothing for any index outside the list,
    ''' including negative ones.
    ''' </summary>
    Public Overrides Function Getオプション行リスト(i行番号 As Integer) As c請求_基本
        If 0 <= i行番号 AndAlso i行番号 < Me._オプション行リスト.Count Then
            Return Me._オプション行リスト(i行番号)
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' The weekly record carries only the service type. No option values are copied into it.
    ''' </summary>
    Public Overrides Function スケジュールから週間DBデータ設定() As c週間DB_データ
        Dim c As New c週間DB_データ


        c.対象_サービス種類 = Me.サービス種類
        With c
        End With

        Return c
    End Function
    ''' <summary>
    ''' Copies the stored option strings so the monthly record can rebuild this entry. Emergency
    ''' admission and severe dementia are copied only for "2A"-prefixed types. The i日付 parameter is
    ''' not used.
    ''' </summary>
    Public Overrides Function スケジュールから月間DBデータ設定(i日付 As Integer) As c月間DB_データ
        Dim c As New c月間DB_データ


        c.対象_サービス種類 = Me.サービス種類
        With c
            Select Case Mid(Me.サービス種類, 1, 2)
                Case "2A"
                    .対象_短期_緊急短期入所受入加算 = Me._s緊急短期入所受入加算
                    .対象_短期_重度認知症疾患療養体制加算 = Me._s重度認知症疾患療養体制加算

                Case Else

            End Select

            .対象_短期_療養食 = Me._s療養食
            .対象_短期XX_療養食加算日付情報 = Me._s療養食_日付リスト

            .対象_短期_送迎 = Me._s送迎

            .対象_短期_夜勤勤務条件基準外 = Me._s夜勤勤務条件基準外
            .対象_短期_認知症行動心理症状緊急対応 = Me._s認知症行動心理症状緊急対応
            .対象_短期_認知症専門ケア加算 = Me._s認知症専門ケア加算

            .対象_XX_サービス提供体制強化加算 = Me.対象_XX_サービス提供体制強化
            .対象_XX_若年性認知症利用者受入加算 = Me.対象_XX_若年性認知症利用者受入加算
        End With

        Return c
    End Function



    ''' <summary>
    ''' These shared add-on codes are read when the constructor builds option rows. For emergency
    ''' admission, dementia emergency and young-onset, an empty code causes the row to be skipped.
    ''' </summary>
    Public Shared Code療養環境基準減算１ As String
    Public Shared Code療養環境基準減算２ As String
    Public Shared Code夜間勤務等看護加算Ⅰ As String
    Public Shared Code夜間勤務等看護加算Ⅱ As String
    Public Shared Code夜間勤務等看護加算Ⅲ As String
    Public Shared Code夜間勤務等看護加算Ⅳ As String
    Public Shared Code認知症緊急対応加算 As String
    Public Shared Code緊急短期入所受入加算 As String

    Public Shared Code若年性認知症受入加算１ As String
    Public Shared Code若年性認知症受入加算２ As String
    Public Shared Code送迎加算 As String

    Public Shared Code療養食加算 As String
    Public Shared Code緊急時治療管理 As String
    Public Shared Code認知症専門ケア加算Ⅰ As String
    Public Shared Code認知症専門ケア加算Ⅱ As String
    Public Shared Code重度認知症疾患療養体制加算Ⅰ１ As String
    Public Shared Code重度認知症疾患療養体制加算Ⅰ２ As String
    Public Shared Code重度認知症疾患療養体制加算Ⅱ１ As String
    Public Shared Code重度認知症疾患療養体制加算Ⅱ２ As String
    Public Shared Codeサービス提供体制加算Ⅰイ As String
    Public Shared Codeサービス提供体制加算Ⅰロ As String
    Public Shared Codeサービス提供体制加算Ⅱ As String
    Public Shared Codeサービス提供体制加算Ⅲ As String
    Public Shared Code処遇改善加算Ⅰ As String
    Public Shared Code処遇改善加算Ⅱ As String
    Public Shared Code処遇改善加算Ⅲ As String
    Public Shared Code処遇改善加算Ⅳ As String
    Public Shared Code処遇改善加算Ⅴ As String
    Public Shared Code特定処遇改善加算Ⅰ As String
    Public Shared Code特定処遇改善加算Ⅱ As String




    ''' <summary>
    ''' Care level for the target day, compared directly against labels such as 要介護３ when choosing
    ''' the severe-dementia code.
    ''' </summary>
    Public _要介護度 As String
    ''' <summary>
    ''' The first character selects the day-use option. The numeric value also turns off the
    ''' dementia emergency add-on and switches the young-onset code when it is 4 or more.
    ''' </summary>
    Public _s有無_日帰りショート As String = ""    'ショート 日帰り利用の有無
    Public _s有無_30日超過 As String = ""

    Public _s居住の種類 As String = "" '入力チェック

    Public _s認知症行動心理症状緊急対応 As String = "" '入力チェック
    Public _s栄養管理の評価 As String = "" '入力チェック
    Public _s療養食 As String = "" '入力チェック
    Public _s送迎 As String = "" '入力チェック
    Public _s夜勤勤務条件基準外 As String = "" '入力チェック
    Public _sユニットケア体制未整備 As String = "" '入力チェック
    Public _s施設区分 As String = "" '入力チェック
    Public _s緊急短期入所受入加算 As String '入力チェック

    Public _s認知症専門ケア加算 As String '入力チェック
    Public _s重度認知症疾患療養体制加算 As String

    Public mMeisyo As String
    Public mServiceCode As String
    Public mMsg As String
    ''' <summary>
    ''' Holds the add-on and deduction rows in the order they were added. Each row is filled right
    ''' after it is appended by indexing Count - 1, so nothing else may be inserted between those
    ''' two steps.
    ''' </summary>
    Public _オプション行リスト As New List(Of c請求_基本)

End Class
