' Builds one monthly-schedule billing row for a combined-type service, plus the addition and
' subtraction rows that hang off it. The constructor takes a c介護保険_00基本 that must really be a
' c介護保険_77複合型サービス, checks it, and looks up the service code and unit count. Unless the row is an
' initial-addition, standalone-subtraction or terminal-care-only row, it then appends one child
' c請求_基本 per enabled flag to _オプション行リスト, each child with its own aggregation key and detail dates.
' The shared Code fields supply the names for those children. Getオプション行リスト exposes the children by
' index, and the two DB-data overrides write the stored insurance info back into weekly or monthly
' schedule data.
Option Explicit On
Imports FCLib
Public Class c月間スケジュール77_複合型サービス
    Inherits c請求_基本

    ''' <summary>
    ''' Shared by every instance, so one assignment serves all rows; the constructor reads these
    ''' strings as the service name of each child row and as the tail of its aggregation key. A
    ''' field never assigned stays Nothing.
    ''' </summary>
    Public Shared Codeターミナルケア加算 As String
    Public Shared Code緊急時訪問看護加算 As String
    Public Shared Code特別管理加算Ⅰ As String
    Public Shared Code特別管理加算Ⅱ As String
    Public Shared Code退院時共同指導加算 As String


    ''' <summary>
    ''' The plain and 日割 variants are picked from arrays indexed by the care-level number, so level
    ''' n selects the field ending in n; the 日割 set is used whenever a prorate start day is present.
    ''' </summary>
    Public Shared Code医療訪問看護減算１ As String
    Public Shared Code医療訪問看護減算２ As String
    Public Shared Code医療訪問看護減算３ As String
    Public Shared Code医療訪問看護減算４ As String
    Public Shared Code医療訪問看護減算５ As String
    Public Shared Code医療訪問看護減算１日割 As String
    Public Shared Code医療訪問看護減算２日割 As String
    Public Shared Code医療訪問看護減算３日割 As String
    Public Shared Code医療訪問看護減算４日割 As String
    Public Shared Code医療訪問看護減算５日割 As String

    ''' <summary>
    ''' Five entries laid out like the other level-numbered sets; the constructor shown here does
    ''' not pick any of them by index.
    ''' </summary>
    Public Shared Code訪問看護特別指示減算１ As String
    Public Shared Code訪問看護特別指示減算２ As String
    Public Shared Code訪問看護特別指示減算３ As String
    Public Shared Code訪問看護特別指示減算４ As String
    Public Shared Code訪問看護特別指示減算５ As String

    ''' <summary>
    ''' Picked by the first character of dbサービス提供体制加算: "5" gives Ⅰイ, "2" gives Ⅰロ, "3" gives Ⅱ and
    ''' "4" gives Ⅲ.
    ''' </summary>
    Public Shared Codeサービス提供体制加算Ⅰイ, Codeサービス提供体制加算Ⅰロ, Codeサービス提供体制加算Ⅱ, Codeサービス提供体制加算Ⅲ As String

    Public Shared Code処遇改善加算Ⅰ, Code処遇改善加算Ⅱ, Code処遇改善加算Ⅲ, Code処遇改善加算Ⅳ, Code処遇改善加算Ⅴ As String

    Public Shared Code処遇改善加算Ⅰ_H2903, Code処遇改善加算Ⅱ_H2903, Code処遇改善加算Ⅲ_H2903, Code処遇改善加算Ⅳ_H2903 As String


    Public Shared Code認知症加算Ⅰ As String
    Public Shared Code認知症加算Ⅱ As String

    Public Shared Code初期加算 As String
    Public Shared Code総合マネジメント体制強化加算 As String
    Public Shared Code看護体制強化加算Ⅰ As String
    Public Shared Code看護体制強化加算Ⅱ As String

    ''' <summary>
    ''' Level-indexed like the 医療訪問看護減算 codes, with a 日割 variant chosen when a prorate start day is
    ''' set.
    ''' </summary>
    Public Shared Code看護体制減算１ As String
    Public Shared Code看護体制減算２ As String
    Public Shared Code看護体制減算３ As String
    Public Shared Code看護体制減算４ As String
    Public Shared Code看護体制減算５ As String
    Public Shared Code看護体制減算１日割 As String
    Public Shared Code看護体制減算２日割 As String
    Public Shared Code看護体制減算３日割 As String
    Public Shared Code看護体制減算４日割 As String
    Public Shared Code看護体制減算５日割 As String

    ''' <summary>
    ''' Picked by the numeric value of db市町村独自加算 minus one, inside an array whose index 0 holds "?".
    ''' So a value of 2 selects １ and 21 selects ２０.
    ''' </summary>
    Public Shared Code市町村独自加算１, Code市町村独自加算２, Code市町村独自加算３, Code市町村独自加算４, Code市町村独自加算５, Code市町村独自加算６, Code市町村独自加算７, Code市町村独自加算８, Code市町村独自加算９, Code市町村独自加算１０, Code市町村独自加算１１, Code市町村独自加算１２, Code市町村独自加算１３, Code市町村独自加算１４, Code市町村独自加算１５, Code市町村独自加算１６, Code市町村独自加算１７, Code市町村独自加算１８, Code市町村独自加算１９, Code市町村独自加算２０ As String
    Public Shared Code市町村独自加算１日割, Code市町村独自加算２日割, Code市町村独自加算３日割, Code市町村独自加算４日割, Code市町村独自加算５日割, Code市町村独自加算６日割, Code市町村独自加算７日割, Code市町村独自加算８日割, Code市町村独自加算９日割, Code市町村独自加算１０日割, Code市町村独自加算１１日割, Code市町村独自加算１２日割, Code市町村独自加算１３日割, Code市町村独自加算１４日割, Code市町村独自加算１５日割, Code市町村独自加算１６日割, Code市町村独自加算１７日割, Code市町村独自加算１８日割, Code市町村独自加算１９日割, Code市町村独自加算２０日割 As String

    Public Shared Code若年性認知症利用者受入加算 As String
    Public Shared Code栄養スクリーニング加算 As String
    Public Shared Code訪問体制強化加算 As String
    Public Shared Code中山間地域利用者加算, Code中山間地域利用者加算日割 As String
    Public Shared Code特定処遇改善加算Ⅰ As String
    Public Shared Code特定処遇改善加算Ⅱ As String

    ''' <summary>
    ''' The type comment says the row is distinguished by its type, but the constructor works from
    ''' the local value returned by _t小規模多機能系_サービス種別 instead of this field.
    ''' </summary>
    Public _sサービス種別 As en.小規模多機能サービス種別 '型で区別
    ''' <summary>
    ''' Child rows built by the constructor, in the order the flags are tested. Getオプション行リスト returns
    ''' them by that position, and each child is created with Me as its parent.
    ''' </summary>
    Public _オプション行リスト As List(Of c請求_基本) = New List(Of c請求_基本)

    ''' <summary>
    ''' Assigned by casting the constructor argument. The cast throws InvalidCastException if the
    ''' argument is another c介護保険_00基本 subtype, and the base-constructor call already performs the
    ''' same cast when it reads db若年性認知症利用者受入加算.
    ''' </summary>
    Public _s介護保険情報_77複合型サービス As c介護保険_77複合型サービス

    ''' <summary>
    ''' With isErrAssertなし True, the first blocking problem is put in ErrMsg and the constructor
    ''' returns at once, leaving no service code and no child rows. With False, each problem is
    ''' recorded through Set請求_基本_エラーコード and the row is still built.
    ''' </summary>
    Public Sub New(ByVal isErrAssertなし As Boolean, ByVal i更新キー As String, ByVal i公費リスト As List(Of c請求_公費情報), ByVal i介護保険情報 As c介護保険_00基本)

        ' Passes the office data cached on the insurance info to the base row. The address is the
        ' prefecture, city and two remaining parts joined with no separator, and the transport
        ' subtraction is always passed as 不明.
        MyBase.New(i更新キー, i介護保険情報.dbFK_サービス事業所,
                   i介護保険情報._pCash事業所情報.事業所番号,
                   i介護保険情報._pCash事業所情報.地域区分, i介護保険情報._pCash事業所情報.事業区分, i介護保険情報._pCash事業所情報.GetMeisyoByService(), i介護保険情報._pCash事業所情報.GetKobetuMeisyo(CInt(i介護保険情報._pサービス種類)), i介護保険情報._pCash事業所情報.名称,
                   i介護保険情報._pCash事業所情報.住所_郵便番号,
                   i介護保険情報._pCash事業所情報.住所_都道府県 & i介護保険情報._pCash事業所情報.住所_市区町村 & i介護保険情報._pCash事業所情報.住所_その他 & i介護保険情報._pCash事業所情報.住所_その他2, i介護保険情報._pCash事業所情報.TEL, i介護保険情報._pCash事業所情報.FAX,
                   i介護保険情報._pCash事業所情報.GetKobetuWaribiki(i介護保険情報._pサービス種類),
                   i介護保険情報.dbM減算区分,
                   i介護保険情報._pCash事業所情報.GetKobetuTokutiKasan(i介護保険情報._pサービス種類),
                   cVal.Is該当(i介護保険情報.db中山間事業所加算),
                   cVal.Is該当(i介護保険情報.db中山間利用者加算),
                   i介護保険情報.dbサービス提供体制加算, cVal.Isあり(CType(i介護保険情報, c介護保険_77複合型サービス).db若年性認知症利用者受入加算),
                   i介護保険情報.db処遇改善加算, i介護保険情報.db特定処遇改善加算,
                   cVal.Is該当(i介護保険情報.dbM同一居住減算),
                   en.送迎減算.不明,
                    "",
                   CStr(CInt(i介護保険情報._pサービス種類)),
                   i介護保険情報.dbFK_利用者,
                   i介護保険情報.dbサービス開始日時)

        ' Every later read through cc goes to this same object, so values that s_Get介護保険情報_コードと名称
        ' writes to it further down are visible through cc.
        _s介護保険情報_77複合型サービス = CType(i介護保険情報, c介護保険_77複合型サービス)

        Dim cc As c介護保険_77複合型サービス
        Dim Is要介護度が異なるため表示しない, Is事業所が未指定, Isサービス開始未定, Isサービス終了未定, IsサービスBOX未指定 As Boolean
        Dim code, サービス名, サービスコード外販売用, サービスコード摘要文字, エラー情報 As String
        Dim サービス単位数, 要介護度番号 As Integer
        Dim 小規模多機能サービス種別 As en.小規模多機能サービス種別

        Dim i公費リスト調整済み As List(Of c請求_公費情報)
        Dim d開始日 As DateTime
        Dim d終了日 As DateTime

        Dim b減算あり As Boolean
        cc = _s介護保険情報_77複合型サービス
        サービス開始_日時 = cc.dbサービス開始日時
        サービス終了_日時 = cc.dbサービス終了日時

        小規模多機能サービス種別 = cc._t小規模多機能系_サービス種別()
        ' Prorating applies only when a prorate start day greater than 0 is stored. The row counts
        ' as a prorate type only for the four body service kinds: visit, day, stay and nursing
        ' visit.
        If 0 < cc.dbM日割_開始日付 Then
            Is日割タイプ = en.小規模多機能サービス種別.訪問 = 小規模多機能サービス種別 OrElse en.小規模多機能サービス種別.通所 = 小規模多機能サービス種別 OrElse
                en.小規模多機能サービス種別.宿泊 = 小規模多機能サービス種別 OrElse en.小規模多機能サービス種別.複合型サービス_訪問看護 = 小規模多機能サービス種別
            日割_サービス開始日付 = cc.dbM日割_開始日付
            日割_サービス終了日付 = cc.dbM日割_終了日付
            日割_日数 = 0
            ' The day count is inclusive; for example, start day 10 and end day 20 give 20 - 10 +
            ' 1 = 11. It stays 0 when the info object says it is not a prorate type.
            If cc._pIs日割タイプ Then
                日割_日数 = cc.dbM日割_終了日付 - cc.dbM日割_開始日付 + 1
            End If

        End If
        日割_月間リスト = cc._p日割_月間スケジュールList

        サービス名 = Getサービス種類名称(CInt(i介護保険情報._pサービス種類), en.Getサービス種類名称_オプション.番号つき)
        算定単位 = en.スケジュール_算定単位.月1回限度
        要介護度番号 = 0
        ' The care-level number is taken from the last character, widened text made narrow first:
        ' "要介護３" gives "３", then "3", then 3. Empty text leaves 0, which indexes the "?" entry of
        ' the level arrays.
        If "" <> cc._pM要介護度 Then
            要介護度番号 = fc.ToInt(StrConv(Microsoft.VisualBasic.Mid(cc._pM要介護度, Len(cc._pM要介護度)), VbStrConv.Narrow)) ' 全角１などを半角１に
        End If
        ' Cleared up front so a caller can test ErrMsg for emptiness after construction in both
        ' modes.
        ErrMsg = ""

        '要介護度で事業所で表示しない場合
        Is要介護度が異なるため表示しない = Not FCLib.mAdo.isNullDate(cc.dbサービス開始日時) AndAlso cc._pM要介護度 <> "要介護１" AndAlso
            cc._pM要介護度 <> "要介護２" AndAlso
            cc._pM要介護度 <> "要介護３" AndAlso
            cc._pM要介護度 <> "要介護４" AndAlso
            cc._pM要介護度 <> "要介護５"
        ' This error code is recorded even in assert mode, before ErrMsg is set below. The flag is
        ' only true when a start date exists and the level is none of 要介護１ to 要介護５.
        If Is要介護度が異なるため表示しない Then
            Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_要介護度)
        End If

        '事業所が未設定
        Is事業所が未指定 = "" = cc._pCash事業所情報.PK_サービス事業者
        '開始時間が未設定
        Isサービス開始未定 = FCLib.mAdo.isNullDate(cc.dbサービス開始日時)
        '終了時間が未設定
        Isサービス終了未定 = FCLib.mAdo.isNullDate(cc.dbサービス終了日時) OrElse Not cc.dbサービス開始日時 < cc.dbサービス終了日時
        'サービスBOXが未設定
        IsサービスBOX未指定 = Not en.小規模多機能サービス種別.通所 = 小規模多機能サービス種別 AndAlso Not en.小規模多機能サービス種別.訪問 = 小規模多機能サービス種別 AndAlso
            Not en.小規模多機能サービス種別.宿泊 = 小規模多機能サービス種別 AndAlso
            Not en.小規模多機能サービス種別.初期加算 = 小規模多機能サービス種別 AndAlso
            Not en.小規模多機能サービス種別.複合型サービス_訪問看護 = 小規模多機能サービス種別 AndAlso
            Not en.小規模多機能サービス種別.訪問看護特別指示減算 = 小規模多機能サービス種別 AndAlso Not en.小規模多機能サービス種別.医療訪問看護減算日割 = 小規模多機能サービス種別

        ' A subtraction class counts as present only when it is non-empty and contains none of
        ' "なし", "超" or "欠". For example, a value holding "欠" is treated as no subtraction here.
        b減算あり = "" <> cc.dbM減算区分 AndAlso 0 = InStr(cc.dbM減算区分, "なし") AndAlso 0 = InStr(cc.dbM減算区分, "超") AndAlso 0 = InStr(cc.dbM減算区分, "欠")

        ' The checks run in a fixed priority, and only the first failing one is reported.
        ' Initial-addition and both subtraction-day kinds skip the time checks, and a stay skips
        ' them too, because these rows need no start and end time.
        If isErrAssertなし Then
            If Is要介護度が異なるため表示しない Then
                ErrMsg = "指定の日付は、要介護度が異なるため「" &
                    Getサービス種類名称(CInt(cc._pサービス種類), en.Getサービス種類名称_オプション.番号なし) & "」をスケジュールできません"
                Exit Sub
            ElseIf Is事業所が未指定 Then
                ErrMsg = "事業所を指定してください"
                Exit Sub
            ElseIf IsサービスBOX未指定 Then
                ErrMsg = "指定区分を選択し、利用サービスを選択してください"
                Exit Sub
            ElseIf en.小規模多機能サービス種別.初期加算 = 小規模多機能サービス種別 OrElse en.小規模多機能サービス種別.訪問看護特別指示減算 = 小規模多機能サービス種別 OrElse en.小規模多機能サービス種別.医療訪問看護減算日割 = 小規模多機能サービス種別 Then
            Else
                If Not en.小規模多機能サービス種別.宿泊 = 小規模多機能サービス種別 Then
                    If Isサービス開始未定 Then
                        ErrMsg = "開始時間を指定してください"
                        Exit Sub
                    ElseIf Isサービス終了未定 Then
                        ErrMsg = "終了時間を指定してください"
                        Exit Sub
                    End If
                End If
            End If
        Else
            ' In non-assert mode all matching error codes are recorded, and the
            ' subtraction-present check is made only in this mode.
            If Is事業所が未指定 Then
                Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_事業所未指定)
            End If

            If Isサービス開始未定 Then
                Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス開始_日時)
            End If
            If Isサービス終了未定 Then
                Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス終了_日時)
            End If
            If IsサービスBOX未指定 Then
                Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_小規模多_サービス種別)
            End If
            If b減算あり Then
                Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_職員欠員または定員超過)
            End If
        End If

        サービスコード摘要文字 = ""
        サービスコード外販売用 = ""
        エラー情報 = ""
        サービス単位数 = 0

        ' The master lookup fills dbMサービスコード, dbMサービス名称 and _pエラーメッセージ on the shared info object,
        ' so these must be read after this call and not before.
        Call c介護保険_マスター情報取得.s_Get介護保険情報_コードと名称(Me._s介護保険情報_77複合型サービス)
        エラー情報 = cc._pエラーメッセージ
        ' Uses the non-short-circuit And; in assert mode a lookup message ends processing without
        ' building child rows, otherwise the code continues even if the message is set.
        If isErrAssertなし And "" <> エラー情報 Then
            ErrMsg = エラー情報
        Else
            If "" = cc.dbMサービスコード Then
                Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービスコード)
            End If
            サービスコード = cc.dbMサービスコード
            サービス名称 = cc.dbMサービス名称
            ' The master key is the service type number as text followed immediately by the
            ' service code. The call fills the summary text and the unit count through ByRef-style
            ' arguments, which are then checked for empty and zero.
            Ver4対応_サービスコード.GetKaigoMasterNameAndTanniSu_73(cc.dbサービス開始日時, CStr(CInt(cc._pサービス種類)) & サービスコード, サービスコード摘要文字, サービス単位数, cc._pCash事業所情報.詳細_複合型サービス_市町村独自加算)

            If "" = サービスコード摘要文字 Then
                Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス名称取得不可)
            End If
            If 0 = サービス単位数 Then
                Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス単位数取得不可)
            End If
            Me.サービス単位数 = サービス単位数


            ' A non-zero per-service discount rate is appended to 摘要 with a percent sign, so 10.5
            ' becomes "10.5%". The text is wiped again when the unit count is negative.
            If 0.0 <> cc._pCash事業所情報.GetKobetuWaribiki(CInt(cc._pサービス種類)) Then
                摘要 = 摘要 & CStr(cc._pCash事業所情報.GetKobetuWaribiki(CInt(cc._pサービス種類))) & "%"
                If 0 > Me.サービス単位数 Then
                    摘要 = ""
                End If
            End If

            ' The four view flags are mutually exclusive, because each one compares the same
            ' service kind against a different value.
            Me.Is小規模多機能_提供票ビュー用_サービス種別_訪問_介護 = en.小規模多機能サービス種別.訪問 = 小規模多機能サービス種別
            Me.Is小規模多機能_提供票ビュー用_サービス種別_訪問_看護 = en.小規模多機能サービス種別.複合型サービス_訪問看護 = 小規模多機能サービス種別
            Me.Is小規模多機能_提供票ビュー用_サービス種別_通い = en.小規模多機能サービス種別.通所 = 小規模多機能サービス種別
            Me.Is小規模多機能_提供票ビュー用_サービス種別_宿泊 = en.小規模多機能サービス種別.宿泊 = 小規模多機能サービス種別
            If en.小規模多機能サービス種別.初期加算 = 小規模多機能サービス種別 Then
                Is小規模多機能_期間_スケジュール = True
            End If
            If en.小規模多機能サービス種別.宿泊 = 小規模多機能サービス種別 Then
                '２４時間スケジュール８時
            End If

            ' For the initial addition the unit is assigned twice, and the later value, 月30日限度, is
            ' the one that remains. Both subtraction kinds are counted per day, and every other
            ' kind keeps 月1回限度 from above.
            If en.小規模多機能サービス種別.初期加算 = 小規模多機能サービス種別 Then
                Is小規模多機能_期間_スケジュール = True
                算定単位 = en.スケジュール_算定単位.一回につき
                算定単位 = en.スケジュール_算定単位.月30日限度
            ElseIf en.小規模多機能サービス種別.訪問看護特別指示減算 = 小規模多機能サービス種別 Then
                算定単位 = en.スケジュール_算定単位.一日につき
            ElseIf en.小規模多機能サービス種別.医療訪問看護減算日割 = 小規模多機能サービス種別 Then
                算定単位 = en.スケジュール_算定単位.一日につき
            End If

            ' The adjusted public-expense list is computed once and shared by the main row and
            ' every child row below.
            i公費リスト調整済み = c請求_基本.Adj公費リスト(CInt(cc._pサービス種類), i公費リスト)

            d開始日 = Nothing
            d終了日 = Nothing
            ' The prorate dates keep the year and month of the service start and end but replace
            ' the day with the prorate day numbers. They stay Nothing for non-prorate rows and are
            ' used only by prorated children.
            If cc._pIs日割タイプ Then
                d開始日 = fc.d日付関係.西暦YMD_Date日指定(cc.dbサービス開始日時, cc.dbM日割_開始日付)
                d終了日 = fc.d日付関係.西暦YMD_Date日指定(cc.dbサービス終了日時, cc.dbM日割_終了日付)
            End If

            ' The main row passes False as the last flag, while every non-prorated child passes
            ' True, so this row's dates are laid out differently from those of its monthly
            ' children.
            Add明細行_日付リスト(Me, cc.dbサービス開始日時, cc.dbサービス終了日時, Integer.MinValue, i公費リスト調整済み, False)

            ' The middle segment differs for the initial addition and the two subtraction kinds,
            ' so their aggregation keys never coincide with ordinary service rows that share the
            ' same office, type, code and times.
            code = ".1.1."
            If en.小規模多機能サービス種別.初期加算 = 小規模多機能サービス種別 Then
                code = ".2.9"
            ElseIf en.小規模多機能サービス種別.医療訪問看護減算日割 = 小規模多機能サービス種別 Then
                code = ".2.7"
            ElseIf en.小規模多機能サービス種別.訪問看護特別指示減算 = 小規模多機能サービス種別 Then
                code = ".2.8"
            End If

            利用提供票用集計キー = cc._pCash事業所情報.事業所番号 & code & CInt(cc._pサービス種類) & "." & サービスコード & "." & fc.d日付関係.時間HM(Me.サービス開始_日時) & "." & fc.d日付関係.時間HM(Me.サービス終了_日時)

            ' Period-type rows get "1.23:59." as prefix, so in string order a key such as
            ' "1.09:00.…" sorts before them and they fall after the timed rows.
            code = "1."
            If en.小規模多機能サービス種別.初期加算 = 小規模多機能サービス種別 OrElse en.小規模多機能サービス種別.訪問看護特別指示減算 = 小規模多機能サービス種別 OrElse en.小規模多機能サービス種別.医療訪問看護減算日割 = 小規模多機能サービス種別 Then
                code = "1.23:59."
            End If
            画面表示用ソートキー = code & fc.d日付関係.時間HM(Me.サービス開始_日時) & "." & fc.d日付関係.時間HM(Me.サービス終了_日時) & "." & cc._intサービス種類 & "." & Mid(cc.dbサービス種別, 1, 1) & "." & cc.dbFK_サービス事業所

            ' From here on, every child key is the office number, this segment, the service type,
            ' a dot and the child's service name, so two children with the same name get the same
            ' key.
            code = ".1.2."
            サービス名 = ""

            If Me.Is地域密着型_7X_減算独立行 Then
            Else

                ' Terminal care is added only when the office recorded for it is set and equals
                ' this row's office, so a shared info object cannot add it to another office's
                ' row.
                If "" <> cc._p13看護系_ターミナルケア加算_ボタンまたは吹き出しから算定した_FK_事業所 AndAlso FK_事業所 = cc._p13看護系_ターミナルケア加算_ボタンまたは吹き出しから算定した_FK_事業所 Then

                    サービス名 = Codeターミナルケア加算
                    _オプション行リスト.Add(New c請求_基本(Me, サービス名, cc._pCash事業所情報.事業所番号 & code & CInt(cc._pサービス種類) & "." & サービス名, en.スケジュール_算定単位.一月につき))
                    Add明細行_日付リスト(_オプション行リスト(_オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, i公費リスト調整済み, True)
                End If

                ' The child list is new for this instance, so a non-zero count here can only mean
                ' the terminal-care child just added. That child gets the parent summary, a "/"
                ' separator when needed, and the death date.
                If Not FCLib.mAdo.isNullDate(cc._p13看護系_ターミナルケア加算_ボタンまたは吹き出しから算定した_死亡日) AndAlso 0 < _オプション行リスト.Count Then
                    _オプション行リスト(_オプション行リスト.Count - 1).摘要 = Me.摘要
                    If "" <> _オプション行リスト(_オプション行リスト.Count - 1).摘要 Then
                        _オプション行リスト(_オプション行リスト.Count - 1).摘要 &= "/"
                    End If
                    _オプション行リスト(_オプション行リスト.Count - 1).摘要 &= fc.d日付関係.__西暦YYYYMMDD_内部用(cc._p13看護系_ターミナルケア加算_ボタンまたは吹き出しから算定した_死亡日)
                End If

                If Me.Is地域密着型_7X_初期加算行 Then
                    'メインスケジュールにてセット済み
                Else
                    ' For terminal-care-only billing, the death date is appended to the parent's
                    ' own summary and the row's start and end collapse onto that date. This
                    ' happens after the child above copied 摘要, so the date appears there only
                    ' once.
                    If cc._pIsターミナルケアのみ算定 Then
                        Me.Isターミナルケア加算のみ算定 = cc._pIsターミナルケアのみ算定
                        '死亡日
                        If "" <> 摘要 Then
                            摘要 &= "/"
                        End If
                        摘要 &= fc.d日付関係.__西暦YYYYMMDD_内部用(cc._p13看護系_ターミナルケア加算_ボタンまたは吹き出しから算定した_死亡日)
                        サービス開始_日時 = cc._p13看護系_ターミナルケア加算_ボタンまたは吹き出しから算定した_死亡日
                        サービス終了_日時 = サービス開始_日時
                    End If
                End If
            End If


            ' Initial-addition rows, standalone subtraction rows and terminal-care-only rows get
            ' none of the additions or subtractions below.
            If Me.Is地域密着型_7X_初期加算行 OrElse Me.Is地域密着型_7X_減算独立行 Then
                code = code
            ElseIf cc._pIsターミナルケアのみ算定 Then
            Else
                ' The first character selects the level: "2" gives Ⅰ and "3" gives Ⅱ. Any other
                ' value adds nothing.
                If "2" = Microsoft.VisualBasic.Mid(cc.db認知症加算, 1, 1) Then
                    サービス名 = Code認知症加算Ⅰ
                    _オプション行リスト.Add(New c請求_基本(Me, サービス名, cc._pCash事業所情報.事業所番号 & code & CInt(cc._pサービス種類) & "." & サービス名, en.スケジュール_算定単位.一月につき))
                    Add明細行_日付リスト(_オプション行リスト(_オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, i公費リスト調整済み, True)
                    _オプション行リスト(_オプション行リスト.Count - 1).摘要 = Me.摘要
                End If
                If "3" = Microsoft.VisualBasic.Mid(cc.db認知症加算, 1, 1) Then
                    サービス名 = Code認知症加算Ⅱ
                    _オプション行リスト.Add(New c請求_基本(Me, サービス名, cc._pCash事業所情報.事業所番号 & code & CInt(cc._pサービス種類) & "." & サービス名, en.スケジュール_算定単位.一月につき))
                    Add明細行_日付リスト(_オプション行リスト(_オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, i公費リスト調整済み, True)
                    _オプション行リスト(_オプション行リスト.Count - 1).摘要 = Me.摘要
                End If

                If cVal.Isあり(cc.db若年性認知症利用者受入加算) Then
                    サービス名 = Code若年性認知症利用者受入加算
                    _オプション行リスト.Add(New c請求_基本(Me, サービス名, cc._pCash事業所情報.事業所番号 & code & CInt(cc._pサービス種類) & "." & サービス名, en.スケジュール_算定単位.一月につき))
                    Add明細行_日付リスト(_オプション行リスト(_オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, i公費リスト調整済み, True)
                    _オプション行リスト(_オプション行リスト.Count - 1).摘要 = Me.摘要
                End If

                If cVal.Isあり(cc.db栄養スクリーニング加算) Then
                    サービス名 = Code栄養スクリーニング加算
                    ' Unlike its siblings, this child is limited to once a month rather than
                    ' counted per month.
                    _オプション行リスト.Add(New c請求_基本(Me, サービス名, cc._pCash事業所情報.事業所番号 & code & CInt(cc._pサービス種類) & "." & サービス名, en.スケジュール_算定単位.月1回限度))
                    Add明細行_日付リスト(_オプション行リスト(_オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, i公費リスト調整済み, True)
                    _オプション行リスト(_オプション行リスト.Count - 1).摘要 = Me.摘要
                End If

                If cVal.Isあり(cc.db訪問体制強化加算) Then
                    サービス名 = Code訪問体制強化加算
                    _オプション行リスト.Add(New c請求_基本(Me, サービス名, cc._pCash事業所情報.事業所番号 & code & CInt(cc._pサービス種類) & "." & サービス名, en.スケジュール_算定単位.一月につき))
                    Add明細行_日付リスト(_オプション行リスト(_オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, i公費リスト調整済み, True)
                    _オプション行リスト(_オプション行リスト.Count - 1).摘要 = Me.摘要
                End If

                ' Only values of 2 or more add a municipal child; values 0 and 1 add none.
                If 1 < fc.ToInt(cc.db市町村独自加算) Then
                    Dim b市町村独自加算の日割 As Boolean
                    b市町村独自加算の日割 = 0 < cc.dbM日割_開始日付

                    ' Prorating is dropped when the insurer for this user and start date says the
                    ' municipal addition is not prorated, even though a prorate day is set.
                    If 0 < cc.dbM日割_開始日付 Then
                        If Me.get市町村独自加算の日割算定無From保険者(サービス開始_日時, i介護保険情報.dbFK_利用者) Then
                            b市町村独自加算の日割 = False
                        End If
                    Else
                    End If

                    ' Subtracting one maps value k to the field numbered k-1, so 5 gives the field
                    ' ending in ４. The leading "?" is never reached because the value is at least
                    ' 2 here.
                    If b市町村独自加算の日割 Then
                        サービス名 = {"?", Code市町村独自加算１日割, Code市町村独自加算２日割, Code市町村独自加算３日割, Code市町村独自加算４日割, Code市町村独自加算５日割, Code市町村独自加算６日割,
                              Code市町村独自加算７日割, Code市町村独自加算８日割, Code市町村独自加算９日割, Code市町村独自加算１０日割, Code市町村独自加算１１日割, Code市町村独自加算１２日割, Code市町村独自加算１３日割,
                              Code市町村独自加算１４日割, Code市町村独自加算１５日割, Code市町村独自加算１６日割, Code市町村独自加算１７日割, Code市町村独自加算１８日割, Code市町村独自加算１９日割, Code市町村独自加算２０日割}(fc.ToInt(cc.db市町村独自加算) - 1)
                    Else
                        サービス名 = {"?", Code市町村独自加算１, Code市町村独自加算２, Code市町村独自加算３, Code市町村独自加算４, Code市町村独自加算５, Code市町村独自加算６,
                              Code市町村独自加算７, Code市町村独自加算８, Code市町村独自加算９, Code市町村独自加算１０, Code市町村独自加算１１, Code市町村独自加算１２, Code市町村独自加算１３,
                              Code市町村独自加算１４, Code市町村独自加算１５, Code市町村独自加算１６, Code市町村独自加算１７, Code市町村独自加算１８, Code市町村独自加算１９, Code市町村独自加算２０}(fc.ToInt(cc.db市町村独自加算) - 1)
                    End If

                    Dim oオプション行 As c請求_基本
                    oオプション行 = New c請求_基本(Me, サービス名, cc._pCash事業所情報.事業所番号 & code & CInt(cc._pサービス種類) & "." & サービス名, en.スケジュール_算定単位.一月につき)

                    _オプション行リスト.Add(oオプション行)
                    ' A prorated child copies the parent's prorate type and is laid out over the
                    ' prorate dates with the False flag, like the main row. Otherwise it spans the
                    ' whole service period with the True flag.
                    If b市町村独自加算の日割 Then
                        oオプション行.Is日割タイプ = Me.Is日割タイプ
                        Add明細行_日付リスト(oオプション行, d開始日, d終了日, Integer.MinValue, i公費リスト調整済み, False)
                    Else
                        Add明細行_日付リスト(oオプション行, サービス開始_日時, サービス終了_日時, Integer.MinValue, i公費リスト調整済み, True)
                    End If

                    _オプション行リスト(_オプション行リスト.Count - 1).摘要 = Me.摘要

                End If

                ' Added only when the first character is "2". The care-level number indexes the
                ' code array, and a prorate start day switches to the 日割 set.
                If "2" = Microsoft.VisualBasic.Mid(cc._p月単位_医療訪問看護減算, 1, 1) Then
                    If 0 < cc.dbM日割_開始日付 Then
                        サービス名 = {"?", Code医療訪問看護減算１日割, Code医療訪問看護減算２日割, Code医療訪問看護減算３日割, Code医療訪問看護減算４日割, Code医療訪問看護減算５日割}(要介護度番号)
                    Else
                        サービス名 = {"?", Code医療訪問看護減算１, Code医療訪問看護減算２, Code医療訪問看護減算３, Code医療訪問看護減算４, Code医療訪問看護減算５}(要介護度番号)
                    End If
                    Dim oオプション行 As c請求_基本
                    oオプション行 = New c請求_基本(Me, サービス名, cc._pCash事業所情報.事業所番号 & code & CInt(cc._pサービス種類) & "." & サービス名, en.スケジュール_算定単位.一月につき)

                    _オプション行リスト.Add(oオプション行)
                    ' The date choice follows the info object's own prorate flag, and not the
                    ' municipal-addition rule used above.
                    If cc._pIs日割タイプ Then
                        oオプション行.Is日割タイプ = Me.Is日割タイプ
                        Add明細行_日付リスト(oオプション行, d開始日, d終了日, Integer.MinValue, i公費リスト調整済み, False)
                    Else
                        Add明細行_日付リスト(oオプション行, サービス開始_日時, サービス終了_日時, Integer.MinValue, i公費リスト調整済み, True)
                    End If

                    ' Subtraction children get an empty summary, whereas addition children copy
                    ' the parent's summary, including any discount text.
                    _オプション行リスト(_オプション行リスト.Count - 1).摘要 = ""
                End If

                If cVal.Isあり(cc.db総合マネジメント体制強化加算) Then
                    サービス名 = Code総合マネジメント体制強化加算
                    _オプション行リスト.Add(New c請求_基本(Me, サービス名, cc._pCash事業所情報.事業所番号 & code & CInt(cc._pサービス種類) & "." & サービス名, en.スケジュール_算定単位.一月につき))
                    Add明細行_日付リスト(_オプション行リスト(_オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, i公費リスト調整済み, True)
                    _オプション行リスト(_オプション行リスト.Count - 1).摘要 = Me.摘要
                End If

                ' Here "2" selects Ⅱ and "3" selects Ⅰ, the opposite order from the dementia
                ' addition.
                If "2" = Microsoft.VisualBasic.Mid(cc.db訪問看護体制強化加算, 1, 1) Then
                    サービス名 = Code看護体制強化加算Ⅱ
                    _オプション行リスト.Add(New c請求_基本(Me, サービス名, cc._pCash事業所情報.事業所番号 & code & CInt(cc._pサービス種類) & "." & サービス名, en.スケジュール_算定単位.一月につき))
                    Add明細行_日付リスト(_オプション行リスト(_オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, i公費リスト調整済み, True)
                    _オプション行リスト(_オプション行リスト.Count - 1).摘要 = Me.摘要
                End If
                If "3" = Microsoft.VisualBasic.Mid(cc.db訪問看護体制強化加算, 1, 1) Then
                    サービス名 = Code看護体制強化加算Ⅰ
                    _オプション行リスト.Add(New c請求_基本(Me, サービス名, cc._pCash事業所情報.事業所番号 & code & CInt(cc._pサービス種類) & "." & サービス名, en.スケジュール_算定単位.一月につき))

                    Add明細行_日付リスト(_オプション行リスト(_オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, i公費リスト調整済み, True)
                    _オプション行リスト(_オプション行リスト.Count - 1).摘要 = Me.摘要
                End If
                ' Follows the same pattern as the medical nursing subtraction: level-indexed code,
                ' 日割 variant on a prorate day, and an empty summary.
                If cVal.Isあり(cc.db訪問看護体制減算) Then
                    If 0 < cc.dbM日割_開始日付 Then
                        サービス名 = {"?", Code看護体制減算１日割, Code看護体制減算２日割, Code看護体制減算３日割, Code看護体制減算４日割, Code看護体制減算５日割}(要介護度番号)
                    Else
                        サービス名 = {"?", Code看護体制減算１, Code看護体制減算２, Code看護体制減算３, Code看護体制減算４, Code看護体制減算５}(要介護度番号)
                    End If
                    Dim oオプション行 As c請求_基本
                    oオプション行 = New c請求_基本(Me, サービス名, cc._pCash事業所情報.事業所番号 & code & CInt(cc._pサービス種類) & "." & サービス名, en.スケジュール_算定単位.一月につき)

                    _オプション行リスト.Add(oオプション行)
                    If cc._pIs日割タイプ Then
                        oオプション行.Is日割タイプ = Me.Is日割タイプ
                        Add明細行_日付リスト(oオプション行, d開始日, d終了日, Integer.MinValue, i公費リスト調整済み, False)
                    Else
                        Add明細行_日付リスト(oオプション行, サービス開始_日時, サービス終了_日時, Integer.MinValue, i公費リスト調整済み, True)
                    End If

                    _オプション行リスト(_オプション行リスト.Count - 1).摘要 = ""
                End If

                ' Like terminal care, the urgent-visit addition is tied to the office stored in
                ' the monthly info and is added only when that office is this row's office.
                If "" <> cc._p13看護系_緊急時訪問看護加算_月単位情報_FK_事業所 AndAlso FK_事業所 = cc._p13看護系_緊急時訪問看護加算_月単位情報_FK_事業所 Then
                    サービス名 = Code緊急時訪問看護加算
                    _オプション行リスト.Add(New c請求_基本(Me, サービス名, cc._pCash事業所情報.事業所番号 & code & CInt(cc._pサービス種類) & "." & サービス名, en.スケジュール_算定単位.一月につき))
                    Add明細行_日付リスト(_オプション行リスト(_オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, i公費リスト調整済み, True)
                    _オプション行リスト(_オプション行リスト.Count - 1).摘要 = Me.摘要
                End If
                ' Class 2 gives Ⅰ and class 3 gives Ⅱ. Any class above 3 also passes the test and
                ' keeps Ⅰ.
                If 2 <= fc.ToInt(cc._p13看護系_特別管理加算_区分) AndAlso FK_事業所 = cc._p13看護系_特別管理加算_月単位情報_FK_事業所 Then
                    サービス名 = Code特別管理加算Ⅰ
                    If 3 = fc.ToInt(cc._p13看護系_特別管理加算_区分) Then
                        サービス名 = Code特別管理加算Ⅱ
                    End If
                    _オプション行リスト.Add(New c請求_基本(Me, サービス名, cc._pCash事業所情報.事業所番号 & code & CInt(cc._pサービス種類) & "." & サービス名, en.スケジュール_算定単位.一月につき))
                    Add明細行_日付リスト(_オプション行リスト(_オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, i公費リスト調整済み, True)
                    _オプション行リスト(_オプション行リスト.Count - 1).摘要 = Me.摘要
                End If

                Dim iCnt As Integer
                Dim s指導日リスト As String
                Dim Is退院時共同指導加算月2回 As Boolean
                iCnt = 0
                s指導日リスト = ""
                Is退院時共同指導加算月2回 = False
                ' Each of the two guidance slots counts only when its service type and office
                ' match this row. iCnt ends at 0, 1 or 2, and the date list becomes "MMDD" or
                ' "MMDD,MMDD".
                If intサービス種類 = cc._p13看護系_退院時共同指導加算_月単位情報_サービス種類1 AndAlso "" <> cc._p13看護系_退院時共同指導加算_月単位情報_FK_事業所1 AndAlso FK_事業所 = cc._p13看護系_退院時共同指導加算_月単位情報_FK_事業所1 Then
                    Is退院時共同指導加算月2回 = True
                    iCnt += 1
                    s指導日リスト = fc.d日付関係.__西暦MMDD_内部用(cc._p13看護系_退院時共同指導加算_月単位情報_指導日1)
                End If
                ' When slot 1 did not match, slot 2's date starts the list, so no leading comma is
                ' written.
                If intサービス種類 = cc._p13看護系_退院時共同指導加算_月単位情報_サービス種類2 AndAlso "" <> cc._p13看護系_退院時共同指導加算_月単位情報_FK_事業所2 AndAlso FK_事業所 = cc._p13看護系_退院時共同指導加算_月単位情報_FK_事業所2 Then
                    Is退院時共同指導加算月2回 = True
                    iCnt += 1
                    If 2 <= iCnt Then
                        s指導日リスト &= "," & fc.d日付関係.__西暦MMDD_内部用(cc._p13看護系_退院時共同指導加算_月単位情報_指導日2)
                    Else
                        s指導日リスト = fc.d日付関係.__西暦MMDD_内部用(cc._p13看護系_退院時共同指導加算_月単位情報_指導日2)
                    End If
                End If

                ' Despite its name, the flag is set by a single matching slot. The count is stored
                ' on the child and passed to the detail-row call, and the limit becomes 月2回限度 only
                ' when the ini setting allows two a month.
                If Is退院時共同指導加算月2回 Then
                    Dim e算定単位 As en.スケジュール_算定単位 = en.スケジュール_算定単位.一月につき
                    If PropIni.Is訪問看護_退院時共同指導加算2回 Then
                        e算定単位 = en.スケジュール_算定単位.月2回限度
                    End If
                    サービス名 = Code退院時共同指導加算
                    _オプション行リスト.Add(New c請求_基本(Me, サービス名, cc._pCash事業所情報.事業所番号 & code & CInt(cc._pサービス種類) & "." & サービス名, e算定単位))
                    _オプション行リスト(_オプション行リスト.Count - 1).月単位の算定時の回数 = iCnt
                    Add明細行_日付リスト(_オプション行リスト(_オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, i公費リスト調整済み, True, iCnt)
                    _オプション行リスト(_オプション行リスト.Count - 1).摘要 = Me.摘要
                    If "" <> _オプション行リスト(_オプション行リスト.Count - 1).摘要 Then
                        _オプション行リスト(_オプション行リスト.Count - 1).摘要 &= "/"
                    End If
                    _オプション行リスト(_オプション行リスト.Count - 1).摘要 &= s指導日リスト
                End If

                ' These four tests compare the same first character, so at most one
                ' provision-structure child is added.
                If "5" = Microsoft.VisualBasic.Mid(cc.dbサービス提供体制加算, 1, 1) Then
                    サービス名 = Codeサービス提供体制加算Ⅰイ
                    _オプション行リスト.Add(New c請求_基本(Me, サービス名, cc._pCash事業所情報.事業所番号 & code & CInt(cc._pサービス種類) & "." & サービス名, en.スケジュール_算定単位.一月につき))
                    Add明細行_日付リスト(_オプション行リスト(_オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, i公費リスト調整済み, True)
                    _オプション行リスト(_オプション行リスト.Count - 1).摘要 = Me.摘要
                End If
                If "2" = Microsoft.VisualBasic.Mid(cc.dbサービス提供体制加算, 1, 1) Then
                    サービス名 = Codeサービス提供体制加算Ⅰロ
                    _オプション行リスト.Add(New c請求_基本(Me, サービス名, cc._pCash事業所情報.事業所番号 & code & CInt(cc._pサービス種類) & "." & サービス名, en.スケジュール_算定単位.一月につき))
                    Add明細行_日付リスト(_オプション行リスト(_オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, i公費リスト調整済み, True)
                    _オプション行リスト(_オプション行リスト.Count - 1).摘要 = Me.摘要
                End If
                If "3" = Microsoft.VisualBasic.Mid(cc.dbサービス提供体制加算, 1, 1) Then
                    サービス名 = Codeサービス提供体制加算Ⅱ
                    _オプション行リスト.Add(New c請求_基本(Me, サービス名, cc._pCash事業所情報.事業所番号 & code & CInt(cc._pサービス種類) & "." & サービス名, en.スケジュール_算定単位.一月につき))
                    Add明細行_日付リスト(_オプション行リスト(_オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, i公費リスト調整済み, True)
                    _オプション行リスト(_オプション行リスト.Count - 1).摘要 = Me.摘要
                End If
                If "4" = Microsoft.VisualBasic.Mid(cc.dbサービス提供体制加算, 1, 1) Then
                    サービス名 = Codeサービス提供体制加算Ⅲ
                    _オプション行リスト.Add(New c請求_基本(Me, サービス名, cc._pCash事業所情報.事業所番号 & code & CInt(cc._pサービス種類) & "." & サービス名, en.スケジュール_算定単位.一月につき))
                    Add明細行_日付リスト(_オプション行リスト(_オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, i公費リスト調整済み, True)
                    _オプション行リスト(_オプション行リスト.Count - 1).摘要 = Me.摘要


                End If
            End If


            ' Clears only the local reference; the object is still held by _s介護保険情報_77複合型サービス for
            ' the DB-data methods below.
            cc = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Returns Nothing for any index below 0 or at or past the child count, instead of throwing.
    ''' </summary>
    Public Overrides Function Getオプション行リスト(ByVal i行番号 As Integer) As c請求_基本
        If 0 <= i行番号 AndAlso i行番号 < _オプション行リスト.Count Then
            Return _オプション行リスト(i行番号)
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Requires the stored insurance info set by the constructor. It fills a fresh weekly record
    ''' from that info and returns it.
    ''' </summary>
    Public Overrides Function スケジュールから週間DBデータ設定() As c週間DB_データ
        Dim ow週間 As New c週間DB_データ

        FCLib.fc._Assert(Me._s介護保険情報_77複合型サービス IsNot Nothing, "<複合型サービス.月間DB設定()>介護保険情報が Nothing")

        Me._s介護保険情報_77複合型サービス.s_Set介護保険情報To週間スケジュール等(ow週間)

        Return ow週間
    End Function



    ''' <summary>
    ''' Works the same way as the weekly version, writing the stored info into a fresh monthly
    ''' record. The day argument does not change the result.
    ''' </summary>
    Public Overrides Function スケジュールから月間DBデータ設定(ByVal i日付 As Integer) As c月間DB_データ
        Dim ow月間 As New c月間DB_データ

        FCLib.fc._Assert(Me._s介護保険情報_77複合型サービス IsNot Nothing, "<複合型サービス.月間DB設定()>介護保険情報が Nothing")

        Me._s介護保険情報_77複合型サービス.s_Set介護保険情報To月間スケジュール等(ow月間)

        Return ow月間
    End Function

    ''' <summary>
    ''' True for the same four body kinds that make a row a prorate type in the constructor, and
    ''' False for the addition and subtraction kinds. The service kind is fetched again for each
    ''' comparison.
    ''' </summary>
    Public Function Is複合型サービス_訪問など本体スケジュール() As Boolean

        If en.小規模多機能サービス種別.訪問 = Me._s介護保険情報_77複合型サービス._t小規模多機能系_サービス種別() OrElse
                                                     en.小規模多機能サービス種別.通所 = Me._s介護保険情報_77複合型サービス._t小規模多機能系_サービス種別() OrElse
                                                     en.小規模多機能サービス種別.宿泊 = Me._s介護保険情報_77複合型サービス._t小規模多機能系_サービス種別() OrElse
                                                     en.小規模多機能サービス種別.複合型サービス_訪問看護 = Me._s介護保険情報_77複合型サービス._t小規模多機能系_サービス種別() Then
            Return True
        End If
        Return False
    End Function

End Class
