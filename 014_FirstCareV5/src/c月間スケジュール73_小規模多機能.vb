' Builds one monthly-schedule billing row for the 小規模多機能 service from a c介護保険_73小規模多機能 record. It
' also builds a child c請求_基本 row for each add-on that the record switches on. The constructor
' checks care level, office, service kind and times. With isErrAssertなし True it stops at the first
' problem and sets ErrMsg; otherwise it records error codes and carries on. It then looks up code,
' name and units, sets the calculation unit, builds grouping and sort keys, and registers date
' rows for the main row and each row in _オプション行リスト. The Shared Code fields hold add-on codes read
' during construction, and the overrides below expose add-on rows and refill weekly or monthly DB
' data from the stored record.
Option Strict Off
Option Explicit On

Imports FCLib

Public Class c月間スケジュール73_小規模多機能
    Inherits c請求_基本

    ''' <summary>
    ''' Add-on service codes shared by every instance and read only inside the constructor, so they
    ''' must be filled before any schedule is built; an unset field is Nothing and turns into an
    ''' empty code and key segment.
    ''' </summary>
    Public Shared Code初期加算 As String
    Public Shared Code総合マネジメント体制強化加算 As String
    Public Shared Code看取り連携体制加算 As String
    Public Shared Code訪問体制強化加算 As String
    Public Shared Code認知症加算Ⅰ As String
    Public Shared Code認知症加算Ⅱ As String
    Public Shared Code看護職員配置加算Ⅰ As String
    Public Shared Code看護職員配置加算Ⅱ As String
    Public Shared Code看護職員配置加算Ⅲ As String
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
    Public Shared Code若年性認知症利用者受入加算 As String
    Public Shared Code生活機能向上連携加算Ⅰ As String
    Public Shared Code生活機能向上連携加算Ⅱ As String
    Public Shared Code栄養スクリーニング加算 As String

    Public Shared Code特定処遇改善加算Ⅰ As String
    Public Shared Code特定処遇改善加算Ⅱ As String

    ''' <summary>
    ''' Only Code市町村独自加算１ is read by the constructor, as the base from which the selected municipal
    ''' add-on code is computed.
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
    Public Shared Code市町村独自加算１１ As String
    Public Shared Code市町村独自加算１２ As String
    Public Shared Code市町村独自加算１３ As String
    Public Shared Code市町村独自加算１４ As String
    Public Shared Code市町村独自加算１５ As String
    Public Shared Code市町村独自加算１６ As String
    Public Shared Code市町村独自加算１７ As String
    Public Shared Code市町村独自加算１８ As String
    Public Shared Code市町村独自加算１９ As String
    Public Shared Code市町村独自加算２０ As String
    Public Shared Code中山間地域利用者加算 As String
    Public Shared Code中山間地域利用者加算日割 As String


    Public _要介護度 As String = ""
    Public _sサービス種別 As String = ""
    Public _sIsサービス種別固定 As Boolean
    Public _週間データ用_曜日 As String = ""

    ''' <summary>
    ''' Add-on rows created by the constructor, in the order the checks below run; each one is built
    ''' with Me as its parent and gets its own date row.
    ''' </summary>
    Public _オプション行リスト As New List(Of c請求_基本)
    ''' <summary>
    ''' Typed copy of the insurance record passed to the constructor, kept so the weekly and monthly
    ''' DB setters can hand it back.
    ''' </summary>
    Public _s介護保険情報_73小規模多機能 As c介護保険_73小規模多機能

    ''' <summary>
    ''' The caller must pass a c介護保険_73小規模多機能 as i介護保険情報, because both the base call and the field
    ''' assignment DirectCast it and would throw InvalidCastException for any other subtype.
    ''' </summary>
    Public Sub New(ByVal isErrAssertなし As Boolean, ByVal i更新キー As String, ByVal i公費リスト As List(Of c請求_公費情報), ByVal i介護保険情報 As c介護保険_00基本)

        ' The base row takes office identity, address (prefecture, city and the two other parts
        ' joined), discount and reduction settings, plus flags turned into Booleans by cVal.Is該当
        ' and cVal.Isあり; the pickup reduction is passed as 不明 and the trailing slots as empty,
        ' Nothing or Integer.MinValue.
        MyBase.New(i更新キー, i介護保険情報.dbFK_サービス事業所, i介護保険情報._pCash事業所情報.事業所番号, i介護保険情報._pCash事業所情報.地域区分, i介護保険情報._pCash事業所情報.事業区分,
            i介護保険情報._pCash事業所情報.GetMeisyoByService(), i介護保険情報._pCash事業所情報.GetKobetuMeisyo(i介護保険情報._pサービス種類),
            i介護保険情報._pCash事業所情報.名称, i介護保険情報._pCash事業所情報.住所_郵便番号, i介護保険情報._pCash事業所情報.住所_都道府県 & i介護保険情報._pCash事業所情報.住所_市区町村 & i介護保険情報._pCash事業所情報.住所_その他 & i介護保険情報._pCash事業所情報.住所_その他2,
            i介護保険情報._pCash事業所情報.TEL, i介護保険情報._pCash事業所情報.FAX, i介護保険情報._pCash事業所情報.GetKobetuWaribiki(i介護保険情報._pサービス種類),
            i介護保険情報.dbM減算区分, i介護保険情報._pCash事業所情報.GetKobetuTokutiKasan(i介護保険情報._pサービス種類),
            cVal.Is該当(i介護保険情報.db中山間事業所加算), cVal.Is該当(i介護保険情報.db中山間利用者加算),
            i介護保険情報.dbサービス提供体制加算, cVal.Isあり(DirectCast(i介護保険情報, c介護保険_73小規模多機能).db若年性認知症利用者受入加算), i介護保険情報.db処遇改善加算, i介護保険情報.db特定処遇改善加算, cVal.Is該当(i介護保険情報.dbM同一居住減算), en.送迎減算.不明,
            "", CStr(i介護保険情報._pサービス種類), i介護保険情報.dbFK_利用者, i介護保険情報.dbサービス開始日時, "", Nothing, Nothing, Integer.MinValue _
        )

        _s介護保険情報_73小規模多機能 = DirectCast(i介護保険情報, c介護保険_73小規模多機能)

        With _s介護保険情報_73小規模多機能

            Dim IsエラーErrAssert以外 As Boolean
            Dim Is_サービス事業所未指定エラーのみErrかどうか判定用 As Boolean

            Dim is要支援区分種類Err As Boolean
            Dim is事業所未指定 As Boolean
            Dim is時間帯未設定 As Boolean
            Dim is開始_終了時間Err As Boolean
            Dim is職員欠員減算Err As Boolean

            ' True when the service kind is not 小規模多; the care-level check below then uses the 要支援
            ' levels in place of the 要介護 ones.
            Is_サービス事業所未指定エラーのみErrかどうか判定用 = en.サービス種類.小規模多 <> ._pサービス種類

            サービス開始_日時 = .dbサービス開始日時
            サービス終了_日時 = .dbサービス終了日時

            Dim s小規模多_サービス種別 As en.小規模多機能サービス種別 = ._t小規模多機能系_サービス種別

            ' Proration applies only when a start day above zero is stored; the type flag is set
            ' only for 訪問, 通所 and 宿泊, and the day count is inclusive, so days 10 through 20 give
            ' 11.
            If 0 < .dbM日割_開始日付 Then
                Me.Is日割タイプ = (en.小規模多機能サービス種別.訪問 = s小規模多_サービス種別 OrElse en.小規模多機能サービス種別.通所 = s小規模多_サービス種別 OrElse en.小規模多機能サービス種別.宿泊 = s小規模多_サービス種別)
                日割_サービス開始日付 = .dbM日割_開始日付
                日割_サービス終了日付 = .dbM日割_終了日付
                日割_日数 = 0
                If ._pIs日割タイプ Then
                    日割_日数 = .dbM日割_終了日付 - .dbM日割_開始日付 + 1
                End If
            End If

            日割_月間リスト = ._p日割_月間スケジュールList

            Dim sサービス種類名称 As String = c請求_基本.Getサービス種類名称(i介護保険情報._pサービス種類, en.Getサービス種類名称_オプション.番号つき, False)
            算定単位 = en.スケジュール_算定単位.月1回限度

            Dim i要介護度コード As Integer = 0
            If "" <> ._pM要介護度 Then
                ' Takes the last character of the care-level text and narrows it to half-width
                ' before parsing, so "要介護３" yields 3.
                i要介護度コード = fc.ToInt(StrConv(Mid(._pM要介護度, Len(._pM要介護度)), vbNarrow), False)
            End If

            ' Cleared first so that, in the stop-on-first-error mode, an empty ErrMsg after
            ' construction means every check passed.
            ErrMsg = ""

            ' Because Not binds tighter than And, this is an error only when a start datetime
            ' exists and the level is none of 要介護１ to 要介護５; a missing start date never raises it
            ' here.
            is要支援区分種類Err = Not (mAdo.isNullDate(.dbサービス開始日時) OrElse ._pM要介護度 = "要介護１") _
                                And ._pM要介護度 <> "要介護２" And ._pM要介護度 <> "要介護３" And ._pM要介護度 <> "要介護４" And ._pM要介護度 <> "要介護５"

            If Is_サービス事業所未指定エラーのみErrかどうか判定用 Then
                ' Same rule for the non-小規模多 kind: error when a start exists and the level is
                ' neither 要支援１ nor 要支援２.
                is要支援区分種類Err = Not (mAdo.isNullDate(サービス開始_日時) OrElse ._pM要介護度 = "要支援１") _
                            And ._pM要介護度 <> "要支援２"
            End If

            If is要支援区分種類Err Then
                Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_要介護度)
            End If

            is事業所未指定 = "" = ._pCash事業所情報.PK_サービス事業者
            is時間帯未設定 = (mAdo.isNullDate(.dbサービス開始日時))
            ' An error when the end is missing or does not come after the start, so equal start
            ' and end times count as an error.
            is開始_終了時間Err = Not (Not mAdo.isNullDate(.dbサービス終了日時) AndAlso .dbサービス開始日時 < .dbサービス終了日時)

            ' True for any service kind other than 通所, 訪問, 宿泊, 初期加算 and 看取り, which includes
            ' 訪問看護特別指示減算.
            is職員欠員減算Err = (en.小規模多機能サービス種別.通所 <> s小規模多_サービス種別 AndAlso
                                en.小規模多機能サービス種別.訪問 <> s小規模多_サービス種別 AndAlso
                                en.小規模多機能サービス種別.宿泊 <> s小規模多_サービス種別 AndAlso
                                en.小規模多機能サービス種別.初期加算 <> s小規模多_サービス種別 AndAlso
                                en.小規模多機能サービス種別.看取り <> s小規模多_サービス種別)


            ' True when the reduction class is set but contains none of "なし", "超" or "欠"; it is
            ' only acted on in the error-code branch.
            IsエラーErrAssert以外 = .dbM減算区分 <> "" And (0 = InStr(.dbM減算区分, "なし") And 0 = InStr(.dbM減算区分, "超") And 0 = InStr(.dbM減算区分, "欠"))

            ' Interactive mode: the first failing check sets ErrMsg and leaves the constructor, so
            ' no service code, keys or date rows are set after that point.
            If isErrAssertなし Then
                If is要支援区分種類Err Then
                    ErrMsg = "指定の日付は、要介護度が異なるため「" & c請求_基本.Getサービス種類名称(._pサービス種類, en.Getサービス種類名称_オプション.番号なし, False) & "」をスケジュールできません"
                    Exit Sub
                End If
                If is事業所未指定 Then
                    ErrMsg = "事業所を指定してください"
                    Exit Sub
                End If
                If is職員欠員減算Err Then
                    ErrMsg = "指定区分を選択し、利用サービスを選択してください"
                    Exit Sub
                End If
                ' 初期加算, 訪問看護特別指示減算, 看取り and 宿泊 need no times; every other kind needs a start time
                ' and an end after it.
                Select Case s小規模多_サービス種別
                    Case en.小規模多機能サービス種別.初期加算
                    Case en.小規模多機能サービス種別.訪問看護特別指示減算
                    Case en.小規模多機能サービス種別.看取り
                    Case en.小規模多機能サービス種別.宿泊
                    Case Else
                        If is時間帯未設定 Then
                            ErrMsg = "開始時間を指定してください"
                            Exit Sub
                        End If
                        If is開始_終了時間Err Then
                            ErrMsg = "終了時間を指定してください"
                            Exit Sub
                        End If
                End Select
            Else
                ' Batch mode: each problem becomes an error code on the row instead of an exit,
                ' and building goes on so the row still appears.
                If is事業所未指定 Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_事業所未指定)
                If is時間帯未設定 Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス開始_日時)
                If is開始_終了時間Err Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス終了_日時)
                If is職員欠員減算Err Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_小規模多_サービス種別)

                If IsエラーErrAssert以外 Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_職員欠員または定員超過)
            End If


            Dim sサービス名称 As String = ""
            Dim s地域密着_加算摘要 As String = ""
            Dim ss加算_減算_単位数_Err As String = ""
            Dim i加算_減算_3_単位数 As Integer = 0

            ' The master lookup fills the service code and name on the record and leaves any
            ' failure text in ._pエラーメッセージ.
            Call c介護保険_マスター情報取得.s_Get介護保険情報_コードと名称(_s介護保険情報_73小規模多機能)
            ss加算_減算_単位数_Err = ._pエラーメッセージ

            ' In interactive mode a lookup failure becomes ErrMsg and the whole row-building block
            ' is skipped; in batch mode building goes on and gaps are flagged as error codes.
            If isErrAssertなし And ss加算_減算_単位数_Err <> "" Then
                ErrMsg = ss加算_減算_単位数_Err
            Else
                If "" = .dbMサービスコード Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービスコード)
                サービスコード = .dbMサービスコード
                サービス名称 = .dbMサービス名称
                ' The name and unit count checked next come from this lookup, keyed by the service
                ' kind text followed by the service code, together with the office's municipal
                ' add-on setting.
                Call Ver4対応_サービスコード.GetKaigoMasterNameAndTanniSu_73(.dbサービス開始日時, CStr(._pサービス種類) & サービスコード, sサービス名称, i加算_減算_3_単位数, ._pCash事業所情報.詳細_複合型サービス_市町村独自加算)
                If "" = sサービス名称 Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス名称取得不可)
                If 0 = i加算_減算_3_単位数 Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス単位数取得不可)

                サービス単位数 = i加算_減算_3_単位数
                ' A nonzero per-kind discount is appended to the memo as a percentage, so a rate
                ' of 10 adds "10%"; add-on rows later copy this memo.
                If 0.0# <> ._pCash事業所情報.GetKobetuWaribiki((._pサービス種類)) Then 摘要 &= ._pCash事業所情報.GetKobetuWaribiki((._pサービス種類)) & "%"
                Is小規模多機能_提供票ビュー用_サービス種別_訪問_介護 = (en.小規模多機能サービス種別.訪問 = s小規模多_サービス種別)
                Is小規模多機能_提供票ビュー用_サービス種別_通い = (en.小規模多機能サービス種別.通所 = s小規模多_サービス種別)
                Is小規模多機能_提供票ビュー用_サービス種別_宿泊 = (en.小規模多機能サービス種別.宿泊 = s小規模多_サービス種別)
                Is小規模多機能_提供票ビュー用_サービス種別_看取り = (en.小規模多機能サービス種別.看取り = s小規模多_サービス種別)


                ' Chooses the calculation unit per kind. 初期加算 becomes a period schedule whose
                ' final unit is 月30日限度. For 看取り the row is moved to the single death date, and
                ' that date is appended to the memo in YYYYMMDD form.
                Select Case s小規模多_サービス種別
                    Case en.小規模多機能サービス種別.初期加算
                        Is小規模多機能_期間_スケジュール = True
                        算定単位 = en.スケジュール_算定単位.一回につき
                        算定単位 = en.スケジュール_算定単位.月30日限度
                    Case en.小規模多機能サービス種別.訪問看護特別指示減算
                        算定単位 = en.スケジュール_算定単位.一日につき
                    Case en.小規模多機能サービス種別.看取り
                        算定単位 = en.スケジュール_算定単位.一日につき
                        サービス開始_日時 = .db看取り連携体制加算_死亡日
                        サービス終了_日時 = サービス開始_日時
                        摘要 &= fc.d日付関係.__西暦YYYYMMDD_内部用(.db看取り連携体制加算_死亡日)
                End Select

                ' This adjusted public-funding list is passed to every date row below, for the
                ' main row and for each add-on alike.
                Dim l公費リスト As List(Of c請求_公費情報) = Adj公費リスト(CInt(._pサービス種類), i公費リスト)

                Dim d日割_開始_日付 As Date = Nothing
                Dim d日割_終了_日付 As Date = Nothing

                ' The prorated range is built from the service start and end datetimes combined
                ' with the stored start and end day numbers, and is used only by a prorated
                ' municipal add-on.
                If ._pIs日割タイプ Then
                    d日割_開始_日付 = fc.d日付関係.西暦YMD_Date日指定(.dbサービス開始日時, .dbM日割_開始日付)
                    d日割_終了_日付 = fc.d日付関係.西暦YMD_Date日指定(.dbサービス終了日時, .dbM日割_終了日付)
                End If

                ' A 看取り row spans only the death date and uses the stored day count; every other
                ' main row covers the service period with a count of 1.
                If en.小規模多機能サービス種別.看取り = s小規模多_サービス種別 Then
                    Add明細行_日付リスト(Me, サービス開始_日時, サービス終了_日時, Integer.MinValue, l公費リスト, False, .db看取り連携体制加算_日数, False, Nothing, "", "")
                Else
                    Add明細行_日付リスト(Me, .dbサービス開始日時, .dbサービス終了日時, Integer.MinValue, l公費リスト, False, 1, False, Nothing, "", "")
                End If


                ' Grouping key for the usage sheet: office number, class code, service kind,
                ' service code, then start and end times. Ordinary rows use ".1.1.", so 初期加算
                ' (".2.8"), 訪問看護特別指示減算 (".2.7") and 看取り (".2.6") group apart from them.
                Dim s分類コード As String = ".1.1."

                Select Case s小規模多_サービス種別
                    Case en.小規模多機能サービス種別.初期加算
                        s分類コード = ".2.8"
                    Case en.小規模多機能サービス種別.訪問看護特別指示減算
                        s分類コード = ".2.7"
                    Case en.小規模多機能サービス種別.看取り
                        s分類コード = ".2.6"
                End Select
                利用提供票用集計キー = ._pCash事業所情報.事業所番号 & s分類コード & CStr(._pサービス種類) & "." & サービスコード & "." _
                                        & fc.d日付関係.時間HM(サービス開始_日時, False) & "." & fc.d日付関係.時間HM(サービス終了_日時, False)

                ' Ordinary rows start their sort key with "1." followed by the start time. The
                ' three special kinds start with "1.23:59.", which places them after rows whose
                ' start-time text sorts lower.
                Dim s時刻 As String = "1."
                Select Case s小規模多_サービス種別
                    Case en.小規模多機能サービス種別.初期加算
                        s時刻 = "1.23:59."
                    Case en.小規模多機能サービス種別.訪問看護特別指示減算
                        s時刻 = "1.23:59."
                    Case en.小規模多機能サービス種別.看取り
                        s時刻 = "1.23:59."
                End Select
                画面表示用ソートキー = s時刻 & fc.d日付関係.時間HM(サービス開始_日時, False) & "." & fc.d日付関係.時間HM(サービス終了_日時, False) & "." & ._intサービス種類 _
                                    & "." & Mid(.dbサービス種別, 1, 1) & "." & .dbFK_サービス事業所

                ' Add-on rows use class ".1.2." in their grouping key so they collect apart from
                ' ordinary ".1.1." main rows; the key ends in the add-on code with no times.
                Dim s加算コード As String = ".1.2."
                Dim sオプションサービスコード As String = ""

                ' Rows flagged as 初期加算 rows, separate reduction rows or 看取り rows get no add-on
                ' rows; only other rows reach the Else branch.
                If Me.Is地域密着型_7X_初期加算行 OrElse Me.Is地域密着型_7X_減算独立行 Then

                ElseIf Me.Is小規模多機能_73_看取り連携体制加算 Then

                Else
                    ' The first character of each setting picks the level; here "2" gives level Ⅰ
                    ' and "3" gives level Ⅱ. Each add-on is added, then given a date row over the
                    ' main row's period with flag True and count 1, then handed the main row's
                    ' memo.
                    If "2" = Mid(.db認知症加算, 1, 1) Then
                        sオプションサービスコード = Code認知症加算Ⅰ
                        _オプション行リスト.Add(New c請求_基本(Me, sオプションサービスコード, _
                                                             ._pCash事業所情報.事業所番号 & s加算コード & CStr(._pサービス種類) & "." & sオプションサービスコード, en.スケジュール_算定単位.一月につき))
                        Add明細行_日付リスト(_オプション行リスト(_オプション行リスト.Count - 1), サービス開始_日時, サービス終了_日時, Integer.MinValue, l公費リスト, True, 1, False, Nothing, "", "")
                        _オプション行リスト(_オプション行リスト.Count - 1).摘要 = 摘要
                    End If
                    If "3" = Mid(.db認知症加算, 1, 1) Then
                        sオプションサービスコード = Code認知症加算Ⅱ
                        _オプション行リスト.Add(New c請求_基本(Me, sオプションサービスコード, _
                                                             ._pCash事業所情報.事業所番号 & s加算コード & CStr(._pサービス種類) & "." & sオプションサービスコード, en.スケジュール_算定単位.一月につき))
                        Add明細行_日付リスト(_オプション行リスト(_オプション行リスト.Count - 1), サービス開始_日時, サービス終了_日時, Integer.MinValue, l公費リスト, True, 1, False, Nothing, "", "")
                        _オプション行リスト(_オプション行リスト.Count - 1).摘要 = 摘要
                    End If

                    ' The 若年性認知症 add-on is taken whenever cVal.Isあり accepts the stored value.
                    If cVal.Isあり(.db若年性認知症利用者受入加算) Then
                        sオプションサービスコード = Code若年性認知症利用者受入加算
                        _オプション行リスト.Add(New c請求_基本(Me, sオプションサービスコード, _
                                                             ._pCash事業所情報.事業所番号 & s加算コード & CStr(._pサービス種類) & "." & sオプションサービスコード, en.スケジュール_算定単位.一月につき))
                        Add明細行_日付リスト(_オプション行リスト(_オプション行リスト.Count - 1), サービス開始_日時, サービス終了_日時, Integer.MinValue, l公費リスト, True, 1, False, Nothing, "", "")
                        _オプション行リスト(_オプション行リスト.Count - 1).摘要 = 摘要
                    End If

                    ' A municipal add-on is chosen when the stored number is above 1, so 0 and 1
                    ' add nothing.
                    If 1 < fc.ToInt(.db市町村独自加算, False) Then

                        ' The add-on is prorated when the main row is, unless the insurer setting
                        ' for this user at the service start says municipal add-ons are not
                        ' prorated.
                        Dim is日割_有効な市単Is日割り As Boolean = Me.Is日割タイプ
                        If Me.Is日割タイプ Then
                            If get市町村独自加算の日割算定無From保険者(サービス開始_日時, i介護保険情報.dbFK_利用者) Then
                                is日割_有効な市単Is日割り = False
                            End If
                        End If

                        ' Codes come in pairs after the base: base + (n − 2) × 2, plus 1 when
                        ' prorated. A base of 100 with n = 3 gives 102, or 103 when prorated.
                        sオプションサービスコード = CStr(fc.ToInt(Code市町村独自加算１, False) + (fc.ToInt(.db市町村独自加算, False) - 1 - 1) * 2 + CInt(IIf(is日割_有効な市単Is日割り, 1, 0)))
                        Dim r市単 As c請求_基本 = New c請求_基本(Me, sオプションサービスコード, _
                                                             ._pCash事業所情報.事業所番号 & s加算コード & CStr(._pサービス種類) & "." & sオプションサービスコード, en.スケジュール_算定単位.一月につき)
                        _オプション行リスト.Add(r市単)

                        ' A prorated add-on covers only the prorated day range with flag False,
                        ' like the main row; otherwise it covers the full service period with flag
                        ' True, as the other add-ons do.
                        If is日割_有効な市単Is日割り Then
                            r市単.Is日割タイプ = Me.Is日割タイプ
                            Add明細行_日付リスト(r市単, d日割_開始_日付, d日割_終了_日付, Integer.MinValue, l公費リスト, False, 1, False, Nothing, "", "")
                        Else
                            Add明細行_日付リスト(r市単, サービス開始_日時, サービス終了_日時, Integer.MinValue, l公費リスト, True, 1, False, Nothing, "", "")
                        End If

                        _オプション行リスト(_オプション行リスト.Count - 1).摘要 = 摘要
                    End If

                    If cVal.Isあり(.db総合マネジメント体制強化加算) Then
                        sオプションサービスコード = Code総合マネジメント体制強化加算
                        _オプション行リスト.Add(New c請求_基本(Me, sオプションサービスコード, _
                                                             ._pCash事業所情報.事業所番号 & s加算コード & CStr(._pサービス種類) & "." & sオプションサービスコード, en.スケジュール_算定単位.一月につき))
                        Add明細行_日付リスト(_オプション行リスト(_オプション行リスト.Count - 1), サービス開始_日時, サービス終了_日時, Integer.MinValue, l公費リスト, True, 1, False, Nothing, "", "")
                        _オプション行リスト(_オプション行リスト.Count - 1).摘要 = 摘要
                    End If

                    ' Nurse staffing level from the first character: "2" gives Ⅰ, "3" gives Ⅱ, "4"
                    ' gives Ⅲ.
                    If "2" = Mid(.db看護職員配置加算, 1, 1) Then
                        sオプションサービスコード = Code看護職員配置加算Ⅰ
                        _オプション行リスト.Add(New c請求_基本(Me, sオプションサービスコード, _
                                                             ._pCash事業所情報.事業所番号 & s加算コード & CStr(._pサービス種類) & "." & sオプションサービスコード, en.スケジュール_算定単位.一月につき))
                        Add明細行_日付リスト(_オプション行リスト(_オプション行リスト.Count - 1), サービス開始_日時, サービス終了_日時, Integer.MinValue, l公費リスト, True, 1, False, Nothing, "", "")
                        _オプション行リスト(_オプション行リスト.Count - 1).摘要 = 摘要
                    End If

                    If "3" = Mid(.db看護職員配置加算, 1, 1) Then
                        sオプションサービスコード = Code看護職員配置加算Ⅱ
                        _オプション行リスト.Add(New c請求_基本(Me, sオプションサービスコード, _
                                                             ._pCash事業所情報.事業所番号 & s加算コード & CStr(._pサービス種類) & "." & sオプションサービスコード, en.スケジュール_算定単位.一月につき))
                        Add明細行_日付リスト(_オプション行リスト(_オプション行リスト.Count - 1), サービス開始_日時, サービス終了_日時, Integer.MinValue, l公費リスト, True, 1, False, Nothing, "", "")
                        _オプション行リスト(_オプション行リスト.Count - 1).摘要 = 摘要
                    End If

                    If "4" = Mid(.db看護職員配置加算, 1, 1) Then
                        sオプションサービスコード = Code看護職員配置加算Ⅲ
                        _オプション行リスト.Add(New c請求_基本(Me, sオプションサービスコード, _
                                                             ._pCash事業所情報.事業所番号 & s加算コード & CStr(._pサービス種類) & "." & sオプションサービスコード, en.スケジュール_算定単位.一月につき))
                        Add明細行_日付リスト(_オプション行リスト(_オプション行リスト.Count - 1), サービス開始_日時, サービス終了_日時, Integer.MinValue, l公費リスト, True, 1, False, Nothing, "", "")
                        _オプション行リスト(_オプション行リスト.Count - 1).摘要 = 摘要
                    End If

                    If cVal.Isあり(.db訪問体制強化加算) Then
                        sオプションサービスコード = Code訪問体制強化加算
                        _オプション行リスト.Add(New c請求_基本(Me, sオプションサービスコード, _
                                                             ._pCash事業所情報.事業所番号 & s加算コード & CStr(._pサービス種類) & "." & sオプションサービスコード, en.スケジュール_算定単位.一月につき))
                        Add明細行_日付リスト(_オプション行リスト(_オプション行リスト.Count - 1), サービス開始_日時, サービス終了_日時, Integer.MinValue, l公費リスト, True, 1, False, Nothing, "", "")
                        _オプション行リスト(_オプション行リスト.Count - 1).摘要 = 摘要
                    End If

                    ' Life-function link level: "2" gives Ⅰ, "3" gives Ⅱ.
                    If "2" = Mid(.db生活機能向上連携加算, 1, 1) Then
                        sオプションサービスコード = Code生活機能向上連携加算Ⅰ
                        _オプション行リスト.Add(New c請求_基本(Me, sオプションサービスコード, _
                                                             ._pCash事業所情報.事業所番号 & s加算コード & CStr(._pサービス種類) & "." & sオプションサービスコード, en.スケジュール_算定単位.一月につき))
                        Add明細行_日付リスト(_オプション行リスト(_オプション行リスト.Count - 1), サービス開始_日時, サービス終了_日時, Integer.MinValue, l公費リスト, True, 1, False, Nothing, "", "")
                        _オプション行リスト(_オプション行リスト.Count - 1).摘要 = 摘要
                    End If
                    If "3" = Mid(.db生活機能向上連携加算, 1, 1) Then
                        sオプションサービスコード = Code生活機能向上連携加算Ⅱ
                        _オプション行リスト.Add(New c請求_基本(Me, sオプションサービスコード, _
                                                             ._pCash事業所情報.事業所番号 & s加算コード & CStr(._pサービス種類) & "." & sオプションサービスコード, en.スケジュール_算定単位.一月につき))
                        Add明細行_日付リスト(_オプション行リスト(_オプション行リスト.Count - 1), サービス開始_日時, サービス終了_日時, Integer.MinValue, l公費リスト, True, 1, False, Nothing, "", "")
                        _オプション行リスト(_オプション行リスト.Count - 1).摘要 = 摘要
                    End If


                    ' Unlike the other add-ons, this one is created with the 月1回限度 unit instead of
                    ' 一月につき.
                    If cVal.Isあり(.db栄養スクリーニング加算) Then
                        sオプションサービスコード = Code栄養スクリーニング加算
                        _オプション行リスト.Add(New c請求_基本(Me, sオプションサービスコード, _
                                                             ._pCash事業所情報.事業所番号 & s加算コード & CStr(._pサービス種類) & "." & sオプションサービスコード, en.スケジュール_算定単位.月1回限度))
                        Add明細行_日付リスト(_オプション行リスト(_オプション行リスト.Count - 1), サービス開始_日時, サービス終了_日時, Integer.MinValue, l公費リスト, True, 1, False, Nothing, "", "")
                        _オプション行リスト(_オプション行リスト.Count - 1).摘要 = 摘要
                    End If

                    ' Service-provision level from the first character: "5" gives Ⅰイ, "2" gives
                    ' Ⅰロ, "3" gives Ⅱ, "4" gives Ⅲ; any other value adds nothing.
                    If "5" = Mid(.dbサービス提供体制加算, 1, 1) Then
                        sオプションサービスコード = Codeサービス提供体制加算Ⅰイ
                        _オプション行リスト.Add(New c請求_基本(Me, sオプションサービスコード, _
                                                             ._pCash事業所情報.事業所番号 & s加算コード & CStr(._pサービス種類) & "." & sオプションサービスコード, en.スケジュール_算定単位.一月につき))
                        Add明細行_日付リスト(_オプション行リスト(_オプション行リスト.Count - 1), サービス開始_日時, サービス終了_日時, Integer.MinValue, l公費リスト, True, 1, False, Nothing, "", "")
                        _オプション行リスト(_オプション行リスト.Count - 1).摘要 = 摘要
                    End If

                    If "2" = Mid(.dbサービス提供体制加算, 1, 1) Then
                        sオプションサービスコード = Codeサービス提供体制加算Ⅰロ
                        _オプション行リスト.Add(New c請求_基本(Me, sオプションサービスコード, _
                                                             ._pCash事業所情報.事業所番号 & s加算コード & CStr(._pサービス種類) & "." & sオプションサービスコード, en.スケジュール_算定単位.一月につき))
                        Add明細行_日付リスト(_オプション行リスト(_オプション行リスト.Count - 1), サービス開始_日時, サービス終了_日時, Integer.MinValue, l公費リスト, True, 1, False, Nothing, "", "")
                        _オプション行リスト(_オプション行リスト.Count - 1).摘要 = 摘要
                    End If

                    If "3" = Mid(.dbサービス提供体制加算, 1, 1) Then
                        sオプションサービスコード = Codeサービス提供体制加算Ⅱ
                        _オプション行リスト.Add(New c請求_基本(Me, sオプションサービスコード, _
                                                             ._pCash事業所情報.事業所番号 & s加算コード & CStr(._pサービス種類) & "." & sオプションサービスコード, en.スケジュール_算定単位.一月につき))
                        Add明細行_日付リスト(_オプション行リスト(_オプション行リスト.Count - 1), サービス開始_日時, サービス終了_日時, Integer.MinValue, l公費リスト, True, 1, False, Nothing, "", "")
                        _オプション行リスト(_オプション行リスト.Count - 1).摘要 = 摘要
                    End If

                    If "4" = Mid(.dbサービス提供体制加算, 1, 1) Then
                        sオプションサービスコード = Codeサービス提供体制加算Ⅲ
                        _オプション行リスト.Add(New c請求_基本(Me, sオプションサービスコード, _
                                                             ._pCash事業所情報.事業所番号 & s加算コード & CStr(._pサービス種類) & "." & sオプションサービスコード, en.スケジュール_算定単位.一月につき))
                        Add明細行_日付リスト(_オプション行リスト(_オプション行リスト.Count - 1), サービス開始_日時, サービス終了_日時, Integer.MinValue, l公費リスト, True, 1, False, Nothing, "", "")
                        _オプション行リスト(_オプション行リスト.Count - 1).摘要 = 摘要
                    End If

                End If
            End If
        End With

    End Sub

    ''' <summary>
    ''' Returns the add-on row at the given index, or Nothing for any index outside 0 to Count − 1,
    ''' so a caller can walk from 0 until it gets Nothing.
    ''' </summary>
    Public Overrides Function Getオプション行リスト(ByVal i行番号 As Integer) As c請求_基本
        If 0 <= i行番号 AndAlso i行番号 < _オプション行リスト.Count Then
            Return (_オプション行リスト(i行番号))
        End If
        Return Nothing
    End Function


    ''' <summary>
    ''' Creates fresh weekly data and lets the stored insurance record fill it, so the output
    ''' reflects the record kept by the constructor, not this row's computed fields.
    ''' </summary>
    Public Overrides Function スケジュールから週間DBデータ設定() As c週間DB_データ


        スケジュールから週間DBデータ設定 = New c週間DB_データ

        Dim s小規模多_保険情報 As c介護保険_73小規模多機能
        ' The record is set in the constructor before any early exit, so this holds for every
        ' constructed instance.
        fc._Assert(Not _s介護保険情報_73小規模多機能 Is Nothing, "<小規模多機能.月間DB設定()>介護保険情報が Nothing")

        s小規模多_保険情報 = _s介護保険情報_73小規模多機能
        s小規模多_保険情報.s_Set介護保険情報To週間スケジュール等(スケジュールから週間DBデータ設定)

    End Function

    ''' <summary>
    ''' Creates fresh monthly data and fills it from the stored insurance record in the same way as
    ''' the weekly version; the day argument is not used here.
    ''' </summary>
    Public Overrides Function スケジュールから月間DBデータ設定(ByVal i日付 As Integer) As c月間DB_データ

        スケジュールから月間DBデータ設定 = New c月間DB_データ

        Dim s小規模多_保険情報 As c介護保険_73小規模多機能

        fc._Assert(Not _s介護保険情報_73小規模多機能 Is Nothing, "<小規模多機能.月間DB設定()>介護保険情報が Nothing")

        s小規模多_保険情報 = _s介護保険情報_73小規模多機能
        s小規模多_保険情報.s_Set介護保険情報To月間スケジュール等(スケジュールから月間DBデータ設定)

    End Function

End Class
