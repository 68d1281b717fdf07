' Builds one monthly schedule row for the A6 通所型 service of the 総合事業 and attaches a child billing
' row for each add-on or 減算 that is selected. The constructor validates its input and then takes
' one of two paths. In assert mode it stops with ErrMsg; otherwise it records error codes and
' keeps going. After that it looks up the service code and units, sets the dates and keys, and
' appends add-on rows to _オプション行リスト in a fixed order. getサービスコードエラー repeats the same code choices
' without building rows, to report codes missing from the master.
Imports FCLib

''' <summary>
''' Fills the inherited c請求_基本 fields for the main row. Each add-on becomes its own c請求_基本, created
''' with this row passed in as the first argument.
''' </summary>
Public Class c月間スケジュールA6_通所型サービス独自
    Inherits c請求_基本

    Public _要介護度 As String = ""
    ''' <summary>
    ''' Caller's pattern number. Add-on lookups use it minus one as a list index, and assert mode
    ''' rejects 0 as a pattern that was not chosen.
    ''' </summary>
    Public _sパターン As Integer = 0

    ''' <summary>
    ''' Copied from i区分 after the service code lookup. A value of 1 selects 月4回限度 for 回数 rows and
    ''' the １ lists for 同一建物 and for 事業対象者 サービス提供体制. Any other value selects 月8回限度 and the ２ lists.
    ''' </summary>
    Public _s通所介護費区分 As Integer = 0 '1=2060 2=2180

    ''' <summary>
    ''' Acted on only when the row is not 回数. In that case it turns on Is日割タイプ and the 日割 day
    ''' fields.
    ''' </summary>
    Public _s有無_給付単位_日割り As Boolean = False

    ''' <summary>
    ''' Flag strings are read by their first character. "2" adds the matching option row, "1" is
    ''' accepted without a row, and any other start raises an error code in non-assert mode,
    ''' including an empty string.
    ''' </summary>
    Public _s有無_運動器機能向上 As String = ""
    Public _s有無_栄養改善 As String = ""
    Public _s有無_口腔機能向上 As String = ""
    Public _s有無_事業所評価 As String = ""

    '新2018年4月改正仕様_訪問介護
    Public _s有無_生活機能向上グループ活動加算 As String = ""
    ''' <summary>
    ''' Read the same way, but the constructor does not validate these two. Each adds a row only
    ''' when it starts with "2".
    ''' </summary>
    Public _s生活機能向上連携加算 As String = ""
    Public _s栄養スクリーニング加算 As String = ""


    ''' <summary>
    ''' Pattern fields default to Integer.MinValue. Each is passed to Searchオプション行 with its add-on
    ''' and later copied into weekly and monthly DB records. getサービスコードエラー treats MinValue as unset
    ''' for several add-ons.
    ''' </summary>
    Public _sパターン_運動器機能向上 As Integer = Integer.MinValue
    Public _sパターン_栄養改善 As Integer = Integer.MinValue
    Public _sパターン_口腔機能向上 As Integer = Integer.MinValue
    Public _sパターン_事業所評価 As Integer = Integer.MinValue

    Public _sパターン_生活向上グループ活動加算 As Integer = Integer.MinValue
    Public _sパターン_若年性認知症利用者受入加算 As Integer = Integer.MinValue
    Public _sパターン_同一建物減算 As Integer = Integer.MinValue
    Public _sパターン_選択的サービス複数実施 As Integer = Integer.MinValue

    ''' <summary>
    ''' Taken from the optional iサービス提供体制強化加算のためのパターン, so it stays MinValue when that argument is
    ''' omitted.
    ''' </summary>
    Public _sパターン_サービス提供加算 As Integer = Integer.MinValue

    '新2018年4月改正仕様_訪問介護
    Public _sパターン_生活機能向上連携加算 As Integer = Integer.MinValue
    Public _sパターン_栄養スクリーニング加算 As Integer = Integer.MinValue

    Public _週間データ用_曜日 As String = ""

    ''' <summary>
    ''' Filled in this order: 運動器, 栄養改善, 口腔, 事業所評価, 若年性, サービス提供体制, グループ活動, 選択的, 同一建物, 連携, 栄養スクリーニング.
    ''' Only the selected add-ons get a row, so a given index means different add-ons on different
    ''' rows.
    ''' </summary>
    Public _オプション行リスト As New List(Of c請求_基本)

    Public Sub New(
            ByVal iサービス種類_番号 As String,
            ByVal isErrAssertなし As Boolean,
            ByVal i更新キー As String,
            ByVal iCash事業所情報 As cCashJigyosyo,
            ByVal i公費リスト As List(Of c請求_公費情報),
            ByVal i要介護度 As String,
            ByVal iサービス開始_日時 As Date,
            ByVal iサービス終了_日時 As Date,
            ByVal iパターン As Integer,
            ByVal i減算指定 As String,
            ByVal i有無_運動器機能向上 As String,
            ByVal i有無_栄養改善 As String,
            ByVal i有無_口腔機能向上 As String,
            ByVal i有無_事業所評価 As String,
            ByVal i有無_給付単位_日割り As Boolean,
            ByVal i日割_開始日 As Integer,
            ByVal i日割_終了日 As Integer,
            ByRef i日割_月間リスト() As String,
            ByVal iIs中山間地域利用者 As Boolean,
            ByVal iサービス提供体制強化加算 As String,
            ByVal iIs若年性認知症受入加算 As Boolean,
            ByVal i生活機能向上グループ活動加算 As String,
            ByVal i選択的サービス As String,
            ByVal is同一建物減算 As Boolean,
            ByVal i処遇改善加算 As String,
            ByVal i生活機能向上連携加算 As String,
            ByVal i栄養スクリーニング加算 As String,
            ByVal i区分 As Integer,
            ByVal iIs回数 As Boolean,
            ByVal i対象_総合事業_保険者番号 As String,
            ByVal i対象_総合事業_適用開始年月 As Date,
            ByVal iFK_利用者 As String,
            ByVal i特定処遇改善加算 As String,
            Optional ByVal iサービス提供体制強化加算のための要介護度 As String = "",
            Optional ByVal iサービス提供体制強化加算のためのパターン As Integer = Integer.MinValue,
            Optional ByVal iList月間DB_データ As List(Of c月間DB_データ) = Nothing)

        ' The base constructor receives the facility's name, its address parts joined into one
        ' string, the discount, the 減算 and add-on settings, the category label "6.総合事業", and 送迎減算
        ' fixed to なし.
        MyBase.New(i更新キー,
                   iCash事業所情報.PK_サービス事業者,
                   iCash事業所情報.事業所番号, iCash事業所情報.地域区分, "6.総合事業",
                   iCash事業所情報.GetMeisyoByService(),
                   iCash事業所情報.GetKobetuMeisyo(iサービス種類_番号),
                   iCash事業所情報.名称, iCash事業所情報.住所_郵便番号,
                   iCash事業所情報.住所_都道府県 &
                   iCash事業所情報.住所_市区町村 &
                   iCash事業所情報.住所_その他 &
                   iCash事業所情報.住所_その他2, iCash事業所情報.TEL,
                   iCash事業所情報.FAX, iCash事業所情報.GetKobetuWaribiki(iサービス種類_番号), i減算指定,
                   iCash事業所情報.GetKobetuTokutiKasan(iサービス種類_番号), False, iIs中山間地域利用者,
                   iサービス提供体制強化加算, iIs若年性認知症受入加算, i処遇改善加算, i特定処遇改善加算, is同一建物減算, en.送迎減算.なし,
                   "", iサービス種類_番号, iFK_利用者, iサービス開始_日時,
                   i対象_総合事業_保険者番号, i対象_総合事業_適用開始年月, iCash事業所情報)

        'エラーの為判断必要
        Dim サービス名称オプション As String = c請求_基本.Getサービス種類名称(iサービス種類_番号, en.Getサービス種類名称_オプション.番号つき)
        ' These flags are computed before any branching, so both validation modes test the same
        ' conditions.
        Dim is事業所指定IsNothing As Boolean
        Dim isサービス開始IsNothing As Boolean
        Dim isサービス終了IsNothing As Boolean
        Dim is順番誤りIsNothing As Boolean
        Dim is生活機能向上グループ活動加算 As Boolean
        Dim is運動器機能向上加算 As Boolean
        Dim is栄養改善加算 As Boolean
        Dim is口腔機能向上加算 As Boolean
        Dim is事業所評価加算 As Boolean
        Dim isゼロ欠員定員超過 As Boolean
        With Me
            ._要介護度 = i要介護度
            ._sパターン = iパターン

            .サービス開始_日時 = iサービス開始_日時
            .サービス終了_日時 = iサービス終了_日時

            ._s有無_給付単位_日割り = i有無_給付単位_日割り
            ' 日割 settings apply only to non-回数 rows. For a 回数 row, the 日割 day fields are never set
            ' even if 日割 is requested.
            If iIs回数 = False Then
                If ._s有無_給付単位_日割り = True Then
                    .Is日割タイプ = True
                    .日割_サービス開始日付 = i日割_開始日
                    .日割_サービス終了日付 = i日割_終了日
                    ' The count is inclusive: days 10 to 20 give 11. A start day of 0 then forces
                    ' the count to 0.
                    .日割_日数 = i日割_終了日 - i日割_開始日 + 1
                    If i日割_開始日 = 0 Then .日割_日数 = 0
                End If
            End If
            ' Stored for every row, whether it is 日割 or not.
            .日割_月間リスト = i日割_月間リスト

            ._s有無_運動器機能向上 = i有無_運動器機能向上
            ._s有無_栄養改善 = i有無_栄養改善
            ._s有無_口腔機能向上 = i有無_口腔機能向上
            ._s有無_事業所評価 = i有無_事業所評価
            '新2018年4月改正仕様_訪問介護
            ._s有無_生活機能向上グループ活動加算 = i生活機能向上グループ活動加算

            '新2021年度改正改正対応
            .対象_XX_通所_選択的サービス複数実施加算 = i選択的サービス

            '新2024年度6月改正対応
            ._s生活機能向上連携加算 = i生活機能向上連携加算
            ._s栄養スクリーニング加算 = i栄養スクリーニング加算

            ._sパターン_サービス提供加算 = iサービス提供体制強化加算のためのパターン

            ' ErrMsg is cleared before Check総合事業単価AndSetエラーメッセージ runs, so any message it leaves
            ' belongs to this row.
            .ErrMsg = ""
            Check総合事業単価AndSetエラーメッセージ(iサービス開始_日時)

            ' An empty PK_サービス事業者 counts as no facility selected.
            is事業所指定IsNothing = (iCash事業所情報.PK_サービス事業者 = "")
            isサービス開始IsNothing = (mAdo.isNullDate(iサービス開始_日時))
            ' True when the end is null or not strictly later than the start, so equal start and
            ' end times count as missing.
            isサービス終了IsNothing = Not (Not mAdo.isNullDate(iサービス終了_日時) _
                AndAlso iサービス開始_日時 < iサービス終了_日時)
            ' Each add-on flag is an error unless it starts with "1" or "2", so an empty flag is
            ' an error here.
            is生活機能向上グループ活動加算 = (Left(i生活機能向上グループ活動加算, 1) <> "2" _
                                    AndAlso Left(i生活機能向上グループ活動加算, 1) <> "1")
            is運動器機能向上加算 = (Left(i有無_運動器機能向上, 1) <> "2" _
                            AndAlso Left(i有無_運動器機能向上, 1) <> "1")
            is栄養改善加算 = (Left(i有無_栄養改善, 1) <> "2" _
                                    AndAlso Left(i有無_栄養改善, 1) <> "1")
            is口腔機能向上加算 = (Left(i有無_口腔機能向上, 1) <> "2" _
                                    AndAlso Left(i有無_口腔機能向上, 1) <> "1")
            is事業所評価加算 = (Left(i有無_事業所評価, 1) <> "2" _
                                    AndAlso Left(i有無_事業所評価, 1) <> "1")

            ' Flags a non-empty 減算 that contains none of なし, 超 or 欠. For example, "定員超過" and ""
            ' both pass.
            isゼロ欠員定員超過 = (i減算指定 <> "" AndAlso InStr(i減算指定, "なし") = 0 _
                        AndAlso InStr(i減算指定, "超") = 0 AndAlso InStr(i減算指定, "欠") = 0)
            ' Pattern 0 is flagged here, but only assert mode acts on it.
            is順番誤りIsNothing = (iパターン = 0)

            ' Assert mode stops at the first failing basic check and leaves the row without a
            ' service code or option rows. This mode does not check the add-on or 減算 flags.
            If isErrAssertなし = True Then
                If is事業所指定IsNothing = True Then
                    .ErrMsg = "事業所を指定してください"
                    Exit Sub
                End If
                If isサービス開始IsNothing = True Then
                    .ErrMsg = "開始時間を指定してください"
                    Exit Sub
                End If
                If isサービス終了IsNothing = True Then
                    .ErrMsg = "終了時間を指定してください"
                    Exit Sub
                End If
                If is順番誤りIsNothing = True Then
                    .ErrMsg = "パターンを選択してください"
                    Exit Sub
                End If
            Else
                ' Non-assert mode records every failing condition as an error code and carries on
                ' building the row.
                If is事業所指定IsNothing = True Then
                    .Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_事業所未指定)
                End If
                If isサービス開始IsNothing = True Then
                    .Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス開始_日時)
                End If
                If isサービス終了IsNothing = True Then
                    .Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス終了_日時)
                End If
                If is生活機能向上グループ活動加算 = True Then
                    .Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_予防通所_生活機能向上グループ活動加算)
                End If
                If is運動器機能向上加算 = True Then
                    .Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_予防通所_運動器機能向上加算)
                End If
                If is栄養改善加算 = True Then
                    .Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_予防通所_栄養改善加算)
                End If
                If is口腔機能向上加算 = True Then
                    .Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_予防通所_口腔機能向上加算)
                End If
                If is事業所評価加算 = True Then
                    .Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_予防通所_事業所評価加算)
                End If
                If isゼロ欠員定員超過 = True Then
                    .Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_職員欠員または定員超過) '201907orスケジュール欠員定員超過チェック追加対応
                End If

            End If

            ' These receive the results of the service-code lookup below.
            Dim サービスコード As String = ""
            Dim サービス名称 As String = ""
            Dim 単位 As String = ""
            Dim args_単位 As Integer = 0
            Dim args_対象_総合事業_適用開始年月 As Date = New System.DateTime
            Dim s単位取得不可メッセージ As String = ""

            '2019年8月改正対応
            Ver4対応_サービスコード.Get_A6_ServiceCode(._要介護度, .対象_XX_減算指定, ._sパターン, .日割_日数, .サービス開始_日時, .サービス終了_日時,
                                                       i区分, iIs回数,
                                              サービス名称,
                                              サービスコード,
                                              s単位取得不可メッセージ,
                                              ._対象_総合事業_保険者番号)

            ' The lookup fills サービス名称, サービスコード and s単位取得不可メッセージ from 要介護度, 減算, pattern, 日割 day
            ' count, times, 区分 and 回数. In assert mode any message aborts the constructor;
            ' otherwise an empty code becomes an error code and building continues.
            If isErrAssertなし = True And s単位取得不可メッセージ <> "" Then
                .ErrMsg = s単位取得不可メッセージ
                Exit Sub
            End If
            If "" = サービスコード Then
                .Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービスコード)
            End If

            ._s通所介護費区分 = i区分
            ' Set after the lookup, so the lookup receives 区分 and 回数 as arguments rather than
            ' through these fields.
            .Is回数タイプ = iIs回数

            ' 回数 rows are capped per month by 区分: 1 gives 月4回限度 and any other value gives 月8回限度.
            ' All other rows use 月1回限度.
            If iIs回数 = True Then
                If 1 = ._s通所介護費区分 Then
                    .算定単位 = en.スケジュール_算定単位.月4回限度
                Else
                    .算定単位 = en.スケジュール_算定単位.月8回限度
                End If

            Else
                .算定単位 = en.スケジュール_算定単位.月1回限度
            End If


            .サービスコード = サービスコード
            .サービス名称 = サービス名称

            ' The master key is the first two characters of サービス種類 followed by the code, dated by
            ' the service start. The call also fills the 適用開始年月 that is stored next.
            Ver4対応_サービスコード.GetKaigoMasterNameAndTanniSu(.サービス開始_日時, Left(.サービス種類, 2) & .サービスコード,
                                 サービス名称, args_単位, args_対象_総合事業_適用開始年月, i対象_総合事業_保険者番号)

            ._対象_総合事業_適用開始年月 = args_対象_総合事業_適用開始年月
            If "" = サービス名称 Then
                .Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス名称取得不可)
            End If
            ' A unit count of 0 is treated as not found, but the 0 is still stored as サービス単位数.
            If args_単位 = 0 Then '未入力
                .Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス単位数取得不可)
            End If
            .サービス単位数 = args_単位

            ' A nonzero discount of 10 gives 摘要 "10%". Every option row built below copies this
            ' 摘要.
            If iCash事業所情報.GetKobetuWaribiki(iサービス種類_番号) <> 0D Then
                .摘要 = iCash事業所情報.GetKobetuWaribiki(iサービス種類_番号) & "%"
            End If

            Dim kohi_list As List(Of c請求_公費情報) = c請求_基本.Adj公費リスト(iサービス種類_番号, i公費リスト)

            Dim nen As Integer = fc.d日付関係.西暦Y_Int(.サービス開始_日時)
            Dim tuki As Integer = fc.d日付関係.西暦M_Int(.サービス開始_日時)
            Dim d1 As Date = .サービス開始_日時
            Dim d2 As Date = .サービス終了_日時
            ' For 日割 rows the detail range is rebuilt inside the start's month. Days 5 and 20 give
            ' the 5th and the 20th of that month, and a day of 0 becomes Nothing.
            If .Is日割タイプ = True Then
                If mAdo.Null2Int(i日割_開始日) = 0 Then
                    d1 = Nothing
                Else
                    d1 = DateSerial(nen, tuki, i日割_開始日)
                End If

                If mAdo.Null2Int(i日割_終了日) = 0 Then
                    d2 = Nothing
                Else
                    d2 = DateSerial(nen, tuki, i日割_終了日)
                End If
            End If

            ' The main row uses d1/d2. Every option row below uses the unmodified start and end
            ' times instead.
            c請求_基本.Add明細行_日付リスト(Me, d1, d2, , kohi_list)

            ' Aggregation key: facility number, ".1.1.", service kind, code, and the start and end
            ' HM values, joined with dots. Option rows put ".1.2." in the same position.
            .利用提供票用集計キー = .事業所番号 & ".1.1." & _
                        .サービス種類 & "." & _
                        .サービスコード & "." & _
                        fc.d日付関係.時間HM(サービス開始_日時) & "." & _
                        fc.d日付関係.時間HM(サービス終了_日時)

            ' The 日割 start day is zero-padded, so day 5 becomes "05" and sorts before day 12.
            .画面表示用ソートキー = "1." & _
                fc.d日付関係.時間HM(サービス開始_日時) & "." & _
                fc.d日付関係.時間HM(サービス終了_日時) & "." & _
                iサービス種類_番号 & "." & Format(mAdo.Null2Int(i日割_開始日), "00") & "." & .FK_事業所

            'コピー中山間追加
            If .Is中山間地域_利用者加算 = True Then

                Dim tmp中山間code As String = ""

                ' When choosing the 中山間 code, 日割 takes precedence over 回数, and the plain code is
                ' the fallback.
                If .Is日割タイプ Then
                    tmp中山間code = Code中山間地域利用者加算_日割
                Else
                    If .Is回数タイプ Then
                        tmp中山間code = Code中山間地域利用者加算_回数
                    Else
                        tmp中山間code = Code中山間地域利用者加算
                    End If
                End If

                ' The 中山間 and 処遇 codes go through set総合事業オプション行エラー and are not appended to
                ' _オプション行リスト.
                set総合事業オプション行エラー("A6", tmp中山間code)

            End If

            '処遇コードセット
            If fc.ToInt(.対象_XX_介護職員処遇改善加算) > 1 Then

                ' Only settings whose integer form exceeds 1 reach this point. The code is chosen
                ' by service kind, setting and service start.
                Dim 処遇code As String = c介護職員処遇改善_加算率.f_Getサービス区分指定_介護職員処遇改善加算コード(サービス種類, .対象_XX_介護職員処遇改善加算, iサービス開始_日時)

                set総合事業オプション行エラー("A6", 処遇code)

            End If

            ' Key segment shared by every option row, which separates them from the main row's
            ' ".1.1.".
            Dim cd As String = ".1.2."

            Dim ptnCode As String = ""
            ' Converts the pattern to a zero-based index: パターン 3 gives 2, while 1, 0 or a negative
            ' value all give 0.
            Dim Ipattern As Integer = Math.Max(Me._sパターン - 1, 0)
            ' Holds the pattern-indexed code lists for each add-on.
            Dim cpcl As New cA6通所型サービス_パターン別コード

            '運動器機能向上加算
            If "2" = Left(Me._s有無_運動器機能向上, 1) Then
                ' Searchオプション行 yields ptnCode from the given list at Ipattern. Each add-on below
                ' repeats the same steps: add a row with key facility.1.2.kind.code, attach dates
                ' and 公費, and copy 摘要.
                Searchオプション行("A6", cpcl.運動器機能向上加算List, Ipattern, ptnCode, Me._sパターン_運動器機能向上)

                Me._オプション行リスト.Add(New c請求_基本(Me, ptnCode,
                       Me.事業所番号 & cd & Me.サービス種類 & "." & ptnCode, en.スケジュール_算定単位.月1回限度, Nothing, Nothing, True))

                ' Count - 1 is the row added just above, so these two lines must stay directly
                ' after the Add.
                c請求_基本.Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, , kohi_list, True)

                Me._オプション行リスト(Me._オプション行リスト.Count - 1).摘要 = Me.摘要
            End If

            '栄養改善加算
            If "2" = Left(Me._s有無_栄養改善, 1) Then
                Searchオプション行("A6", cpcl.栄養改善加算List, Ipattern, ptnCode, Me._sパターン_栄養改善)

                Me._オプション行リスト.Add(New c請求_基本(Me, ptnCode,
                       Me.事業所番号 & cd & Me.サービス種類 & "." & ptnCode, en.スケジュール_算定単位.月1回限度, Nothing, Nothing, True))

                c請求_基本.Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, , kohi_list, True)

                Me._オプション行リスト(Me._オプション行リスト.Count - 1).摘要 = Me.摘要
            End If

            '口腔機能向上加算
            If "2" = Left(Me._s有無_口腔機能向上, 1) Then
                Searchオプション行("A6", cpcl.口腔機能向上加算List, Ipattern, ptnCode, Me._sパターン_口腔機能向上)

                Me._オプション行リスト.Add(New c請求_基本(Me, ptnCode,
                       Me.事業所番号 & cd & Me.サービス種類 & "." & ptnCode, en.スケジュール_算定単位.月1回限度, Nothing, Nothing, True))

                c請求_基本.Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, , kohi_list, True)

                Me._オプション行リスト(Me._オプション行リスト.Count - 1).摘要 = Me.摘要
            End If

            '事業所評価加算
            If "2" = Left(Me._s有無_事業所評価, 1) Then
                Searchオプション行("A6", cpcl.事業所評価加算List, Ipattern, ptnCode, Me._sパターン_事業所評価)

                Me._オプション行リスト.Add(New c請求_基本(Me, ptnCode,
                       Me.事業所番号 & cd & Me.サービス種類 & "." & ptnCode, en.スケジュール_算定単位.月1回限度, Nothing, Nothing, True))

                c請求_基本.Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, , kohi_list, True)

                Me._オプション行リスト(Me._オプション行リスト.Count - 1).摘要 = Me.摘要
            End If


            '2018 若年性認知症利用者受入加算
            If "2" = Left(Me.対象_XX_若年性認知症利用者受入加算, 1) Then
                ' Driven by the inherited 対象_XX_若年性認知症利用者受入加算 string rather than by a field of
                ' this class.
                Searchオプション行("A6", cpcl.若年性認知症利用者受入加算List, Ipattern, ptnCode, Me._sパターン_若年性認知症利用者受入加算)

                Me._オプション行リスト.Add(New c請求_基本(Me, ptnCode,
                       Me.事業所番号 & cd & Me.サービス種類 & "." & ptnCode, en.スケジュール_算定単位.月1回限度, Nothing, Nothing, True))

                c請求_基本.Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, , kohi_list, True)

                Me._オプション行リスト(Me._オプション行リスト.Count - 1).摘要 = Me.摘要
            End If


            'サービス提供体制加算
            If iサービス提供体制強化加算のための要介護度 = "" Then iサービス提供体制強化加算のための要介護度 = Me._要介護度
            ' An explicit pattern is shifted to zero-based without clamping, so 3 gives 2. When it
            ' is omitted, the main row's Ipattern is reused. 要介護度 likewise falls back to the row's
            ' own value.
            Dim pattern As Integer = Integer.MinValue
            If Integer.MinValue = iサービス提供体制強化加算のためのパターン Then
                pattern = Ipattern
            Else
                pattern = iサービス提供体制強化加算のためのパターン - 1
            End If

            ' Level 4 picks ⅠXイ, level 2 picks ⅠXロ and level 3 picks ⅡX. Within each level, 要支援１
            ' uses list １, 事業対象者 uses list １ only when 区分 is 1, and anything else uses list ２. Any
            ' other level adds no row.
            If "4" = Left(Me.対象_XX_サービス提供体制強化, 1) Then
                If "要支援１" = iサービス提供体制強化加算のための要介護度 Then
                    Searchオプション行("A6", cpcl.サービス提供体制強化加算ⅠXイ１_List, pattern, ptnCode, Me._sパターン_サービス提供加算)
                ElseIf "事業対象者" = iサービス提供体制強化加算のための要介護度 Then
                    If 1 = ._s通所介護費区分 Then
                        Searchオプション行("A6", cpcl.サービス提供体制強化加算ⅠXイ１_List, pattern, ptnCode, Me._sパターン_サービス提供加算)
                    Else
                        Searchオプション行("A6", cpcl.サービス提供体制強化加算ⅠXイ２_List, pattern, ptnCode, Me._sパターン_サービス提供加算)
                    End If
                Else
                    Searchオプション行("A6", cpcl.サービス提供体制強化加算ⅠXイ２_List, pattern, ptnCode, Me._sパターン_サービス提供加算)
                End If
                Me._オプション行リスト.Add(New c請求_基本(Me, ptnCode,
                   Me.事業所番号 & cd & Me.サービス種類 & "." & ptnCode, en.スケジュール_算定単位.月1回限度, Nothing, Nothing, True))
                c請求_基本.Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, , kohi_list, True)
                Me._オプション行リスト(Me._オプション行リスト.Count - 1).摘要 = Me.摘要
            ElseIf "2" = Left(Me.対象_XX_サービス提供体制強化, 1) Then
                If "要支援１" = iサービス提供体制強化加算のための要介護度 Then
                    Searchオプション行("A6", cpcl.サービス提供体制強化加算ⅠXロ１_List, pattern, ptnCode, Me._sパターン_サービス提供加算)
                ElseIf "事業対象者" = iサービス提供体制強化加算のための要介護度 Then
                    If 1 = ._s通所介護費区分 Then
                        Searchオプション行("A6", cpcl.サービス提供体制強化加算ⅠXロ１_List, pattern, ptnCode, Me._sパターン_サービス提供加算)
                    Else
                        Searchオプション行("A6", cpcl.サービス提供体制強化加算ⅠXロ２_List, pattern, ptnCode, Me._sパターン_サービス提供加算)
                    End If
                Else
                    Searchオプション行("A6", cpcl.サービス提供体制強化加算ⅠXロ２_List, pattern, ptnCode, Me._sパターン_サービス提供加算)
                End If
                Me._オプション行リスト.Add(New c請求_基本(Me, ptnCode,
                  Me.事業所番号 & cd & Me.サービス種類 & "." & ptnCode, en.スケジュール_算定単位.月1回限度, Nothing, Nothing, True))
                c請求_基本.Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, , kohi_list, True)
                Me._オプション行リスト(Me._オプション行リスト.Count - 1).摘要 = Me.摘要
            ElseIf "3" = Left(Me.対象_XX_サービス提供体制強化, 1) Then
                If "要支援１" = iサービス提供体制強化加算のための要介護度 Then
                    Searchオプション行("A6", cpcl.サービス提供体制強化加算ⅡX１_List, pattern, ptnCode, Me._sパターン_サービス提供加算)
                ElseIf "事業対象者" = iサービス提供体制強化加算のための要介護度 Then
                    If 1 = ._s通所介護費区分 Then
                        Searchオプション行("A6", cpcl.サービス提供体制強化加算ⅡX１_List, pattern, ptnCode, Me._sパターン_サービス提供加算)
                    Else
                        Searchオプション行("A6", cpcl.サービス提供体制強化加算ⅡX２_List, pattern, ptnCode, Me._sパターン_サービス提供加算)
                    End If
                Else
                    Searchオプション行("A6", cpcl.サービス提供体制強化加算ⅡX２_List, pattern, ptnCode, Me._sパターン_サービス提供加算)
                End If
                Me._オプション行リスト.Add(New c請求_基本(Me, ptnCode,
                   Me.事業所番号 & cd & Me.サービス種類 & "." & ptnCode, en.スケジュール_算定単位.月1回限度, Nothing, Nothing, True))
                c請求_基本.Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, , kohi_list, True)
                Me._オプション行リスト(Me._オプション行リスト.Count - 1).摘要 = Me.摘要
            End If

            '生活向上グループ活動加算
            If "2" = Left(Me._s有無_生活機能向上グループ活動加算, 1) Then
                Searchオプション行("A6", cpcl.生活機能向上グループ活動加算List, Ipattern, ptnCode, Me._sパターン_生活向上グループ活動加算)

                Me._オプション行リスト.Add(New c請求_基本(Me, ptnCode,
                       Me.事業所番号 & cd & Me.サービス種類 & "." & ptnCode, en.スケジュール_算定単位.月1回限度, Nothing, Nothing, True))

                c請求_基本.Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, , kohi_list, True)

                Me._オプション行リスト(Me._オプション行リスト.Count - 1).摘要 = Me.摘要
            End If

            '新2021年通所介護_選択的サービス複数実施加算
            If 2 = fc.ToInt(Me.対象_XX_通所_選択的サービス複数実施加算) Then

                ' 選択的 values 2, 3, 4 and 5 map to ⅠX１, ⅠX２, ⅠX３ and ⅡX. Any other value adds no
                ' row.
                Searchオプション行("A6", cpcl.選択的サービス複数実施加算ⅠX１_List, Ipattern, ptnCode, Me._sパターン_選択的サービス複数実施)  '1人

                Me._オプション行リスト.Add(New c請求_基本(Me, ptnCode,
                    Me.事業所番号 & cd & Me.サービス種類 & "." & ptnCode, en.スケジュール_算定単位.月1回限度, Nothing, Nothing, True))

                c請求_基本.Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, , kohi_list, True)

                Me._オプション行リスト(Me._オプション行リスト.Count - 1).摘要 = Me.摘要

            ElseIf 3 = fc.ToInt(Me.対象_XX_通所_選択的サービス複数実施加算) Then
                Searchオプション行("A6", cpcl.選択的サービス複数実施加算ⅠX２_List, Ipattern, ptnCode, Me._sパターン_選択的サービス複数実施)  '2人

                Me._オプション行リスト.Add(New c請求_基本(Me, ptnCode,
                    Me.事業所番号 & cd & Me.サービス種類 & "." & ptnCode, en.スケジュール_算定単位.月1回限度, Nothing, Nothing, True))

                c請求_基本.Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, , kohi_list, True)

                Me._オプション行リスト(Me._オプション行リスト.Count - 1).摘要 = Me.摘要

            ElseIf 4 = fc.ToInt(Me.対象_XX_通所_選択的サービス複数実施加算) Then
                Searchオプション行("A6", cpcl.選択的サービス複数実施加算ⅠX３_List, Ipattern, ptnCode, Me._sパターン_選択的サービス複数実施)

                Me._オプション行リスト.Add(New c請求_基本(Me, ptnCode,
                    Me.事業所番号 & cd & Me.サービス種類 & "." & ptnCode, en.スケジュール_算定単位.月1回限度, Nothing, Nothing, True))

                c請求_基本.Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, , kohi_list, True)

                Me._オプション行リスト(Me._オプション行リスト.Count - 1).摘要 = Me.摘要

            ElseIf 5 = fc.ToInt(Me.対象_XX_通所_選択的サービス複数実施加算) Then
                Searchオプション行("A6", cpcl.選択的サービス複数実施加算ⅡX_List, Ipattern, ptnCode, Me._sパターン_選択的サービス複数実施)

                Me._オプション行リスト.Add(New c請求_基本(Me, ptnCode,
                 Me.事業所番号 & cd & Me.サービス種類 & "." & ptnCode, en.スケジュール_算定単位.月1回限度, Nothing, Nothing, True))

                c請求_基本.Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, , kohi_list, True)

                Me._オプション行リスト(Me._オプション行リスト.Count - 1).摘要 = Me.摘要

            End If

            ' Added when the inherited 同一建物 value converts to 2. 区分 1 chooses list １, and any
            ' other 区分 chooses list ２.
            If 2 = fc.ToInt(Me.対象_XX_同一建物居住減算) Then
                If 1 = Me._s通所介護費区分 Then
                    Searchオプション行("A6", cpcl.同一建物減算１List, Ipattern, ptnCode, Me._sパターン_同一建物減算)
                Else
                    Searchオプション行("A6", cpcl.同一建物減算２List, Ipattern, ptnCode, Me._sパターン_同一建物減算)
                End If

                Me._オプション行リスト.Add(New c請求_基本(Me, ptnCode,
                            Me.事業所番号 & cd & Me.サービス種類 & "." & ptnCode, en.スケジュール_算定単位.月1回限度, Nothing, Nothing, True))

                c請求_基本.Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, , kohi_list, True)

                Me._オプション行リスト(Me._オプション行リスト.Count - 1).摘要 = Me.摘要
            End If

            If "2" = Left(Me._s生活機能向上連携加算, 1) Then
                Dim add生活機能向上連携加算２ As Boolean = False

                ' Without monthly data, the list ２ choice rests on this row alone. With monthly
                ' data, one record of the same two-character kind and facility is enough to switch
                ' to list ２: its 運動器 converts to 2 or more, or its 選択的 is 2, 3 or 5.
                If iList月間DB_データ Is Nothing Then
                    If "2" = Left(Me._s有無_運動器機能向上, 1) OrElse 2 = fc.ToInt(Me.対象_XX_通所_選択的サービス複数実施加算) OrElse 3 = fc.ToInt(Me.対象_XX_通所_選択的サービス複数実施加算) OrElse 5 = fc.ToInt(Me.対象_XX_通所_選択的サービス複数実施加算) Then
                        add生活機能向上連携加算２ = True
                    End If
                Else
                    If iList月間DB_データ.Any(Function(d) d.サービス種類 = Left(Me.サービス種類, 2) _
                                            AndAlso d.FK_サービス事業所 = Me.FK_事業所 _
                                            AndAlso (fc.ToInt(d.対象_6X_運動器機能) >= 2 _
                                                OrElse 2 = fc.ToInt(d.対象_6X_選択的サービス複数実施加算) _
                                                OrElse 3 = fc.ToInt(d.対象_6X_選択的サービス複数実施加算) _
                                                OrElse 5 = fc.ToInt(d.対象_6X_選択的サービス複数実施加算) _
                                                )) Then
                        add生活機能向上連携加算２ = True
                    End If
                End If

                If add生活機能向上連携加算２ = True Then
                    Searchオプション行("A6", cpcl.生活機能向上連携加算２List, Ipattern, ptnCode, Me._sパターン_生活機能向上連携加算)
                Else
                    Searchオプション行("A6", cpcl.生活機能向上連携加算１List, Ipattern, ptnCode, Me._sパターン_生活機能向上連携加算)
                End If

                ' Unlike the other add-ons, this row uses 一月につき as its 算定単位.
                Me._オプション行リスト.Add(New c請求_基本(Me, ptnCode, Me.事業所番号 & cd & Me.サービス種類 & "." & ptnCode, en.スケジュール_算定単位.一月につき, Nothing, Nothing, True))
                c請求_基本.Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, , kohi_list, True)
                Me._オプション行リスト(Me._オプション行リスト.Count - 1).摘要 = Me.摘要
            End If

            ' Has no validation and no alternative lists: a flag starting with "2" always adds the
            ' single 栄養スクリーニング row.
            If "2" = Left(Me._s栄養スクリーニング加算, 1) Then
                Searchオプション行("A6", cpcl.栄養スクリーニング加算List, Ipattern, ptnCode, Me._sパターン_栄養スクリーニング加算)
                Me._オプション行リスト.Add(New c請求_基本(Me, ptnCode, Me.事業所番号 & cd & Me.サービス種類 & "." & ptnCode, en.スケジュール_算定単位.月1回限度, Nothing, Nothing, True))
                c請求_基本.Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, , kohi_list, True)
                Me._オプション行リスト(Me._オプション行リスト.Count - 1).摘要 = Me.摘要
            End If

        End With

    End Sub

    ''' <summary>
    ''' Collects the main code plus each selected add-on code, then returns the master names of
    ''' those codes that isサービスマスタ存在 cannot find for 基準年月 and 保険者番号. チェックコードList is replaced with a
    ''' new list, so the caller receives every code that was checked.
    ''' </summary>
    Public Shared Function getサービスコードエラー(ByVal i基準年月 As Date,
                                 ByVal iサービスコード As String,
                                 ByVal i保険者番号 As String,
                                 ByVal i減算指定 As String,
                                 ByVal i有無_運動器機能向上 As String,
                                 ByVal iパターン_運動器機能向上 As Integer,
                                 ByVal i有無_栄養改善 As String,
                                 ByVal iパターン_栄養改善 As Integer,
                                 ByVal i有無_口腔機能向上 As String,
                                 ByVal iパターン_口腔機能向上 As Integer,
                                 ByVal i有無_事業所評価 As String,
                                 ByVal iパターン_事業所評価 As Integer,
                                 ByVal iIs中山間地域利用者 As Boolean,
                                 ByVal iサービス提供体制強化加算 As String,
                                 ByVal iパターン_サービス提供体制強化加算 As Integer,
                                 ByVal iIs若年性認知症受入加算 As Boolean,
                                 ByVal iパターン_若年性認知症受入加算 As Integer,
                                 ByVal i生活機能向上グループ活動加算 As String,
                                 ByVal iパターン_生活機能向上グループ活動加算 As Integer,
                                 ByVal i選択的サービス As String,
                                 ByVal iパターン_選択的サービス As Integer,
                                 ByVal is同一建物減算 As Boolean,
                                 ByVal iパターン_同一建物減算 As Integer,
                                 ByVal i処遇改善加算 As String,
                                 ByVal i生活機能向上連携加算 As String,
                                 ByVal iパターン_生活機能向上加算 As Integer,
                                 ByVal i栄養スクリーニング加算 As String,
                                 ByVal iパターン_栄養スクリーニング加算 As Integer,
                                 ByVal i区分 As Integer,
                                 ByVal iIs回数 As Boolean,
                                  Optional ByRef チェックコードList As List(Of String) = Nothing) As List(Of String)

        チェックコードList = New List(Of String)
        Dim Retlist As New List(Of String)
        Dim cpcl As New cA6通所型サービス_パターン別コード

        チェックコードList.Add(iサービスコード)

        '中山間_BEGIN
        Dim args_対象_XX_中山間地域利用者 As String
        ' Only the plain and 回数 中山間 codes are checked; there is no 日割 variant here.
        If iIs中山間地域利用者 = True Then
            args_対象_XX_中山間地域利用者 = ""

            If iIs回数 Then
                args_対象_XX_中山間地域利用者 = Code中山間地域利用者加算_回数
            Else
                args_対象_XX_中山間地域利用者 = Code中山間地域利用者加算
            End If
            チェックコードList.Add(args_対象_XX_中山間地域利用者)
        End If
        '中山間_END

        If 1 < fc.ToInt(i処遇改善加算) Then

            ' For a 基準年月 at or after the threshold, the 処遇 value is converted before its code is
            ' looked up.
            If fc.d日付関係.西暦YM_Int(i基準年月) >= 201704 Then
                i処遇改善加算 = c介護職員処遇改善加算_算定値.convert処遇改善加算算定値_H2904以降(i処遇改善加算)
            End If

            Dim 処遇code As String = c介護職員処遇改善_加算率.f_Getサービス区分指定_介護職員処遇改善加算コード("A6", i処遇改善加算, i基準年月)
            チェックコードList.Add(処遇code)
        End If

        ' The index is Math.Max(pattern, 1) - 1, so an unset MinValue pattern checks index 0 and
        ' pattern 3 checks index 2.
        If "2" = Left(i有無_運動器機能向上, 1) Then
            チェックコードList.Add(cpcl.運動器機能向上加算List(Math.Max(iパターン_運動器機能向上, 1) - 1))
        End If

        If "2" = Left(i有無_栄養改善, 1) Then
            チェックコードList.Add(cpcl.栄養改善加算List(Math.Max(iパターン_栄養改善, 1) - 1))
        End If

        If "2" = Left(i有無_口腔機能向上, 1) Then
            チェックコードList.Add(cpcl.口腔機能向上加算List(Math.Max(iパターン_口腔機能向上, 1) - 1))
        End If

        If "2" = Left(i有無_事業所評価, 1) Then
            チェックコードList.Add(cpcl.事業所評価加算List(Math.Max(iパターン_事業所評価, 1) - 1))
        End If

        '入力文字4-5_若年性認知症利用者受入加算
        If iIs若年性認知症受入加算 = True Then
            チェックコードList.Add(cpcl.若年性認知症利用者受入加算List(Math.Max(iパターン_若年性認知症受入加算, 1) - 1))
        End If

        '－－－サービス提供体制強化加算－－－BEGIN
        Dim pattern_サービス提供体制強化_Index As Integer
        ' An unset pattern skips this check entirely. The list variant here depends on 区分 alone,
        ' without the 要介護度 test the constructor applies.
        If iパターン_サービス提供体制強化加算 <> Integer.MinValue Then
            pattern_サービス提供体制強化_Index = Math.Max(iパターン_サービス提供体制強化加算 - 1, 0)
            If "4" = Left(iサービス提供体制強化加算, 1) Then
                If 1 = i区分 Then
                    チェックコードList.Add(cpcl.サービス提供体制強化加算ⅠXイ１_List(pattern_サービス提供体制強化_Index))
                Else
                    チェックコードList.Add(cpcl.サービス提供体制強化加算ⅠXイ２_List(pattern_サービス提供体制強化_Index))
                End If
            ElseIf "2" = Left(iサービス提供体制強化加算, 1) Then
                If 1 = i区分 Then
                    チェックコードList.Add(cpcl.サービス提供体制強化加算ⅠXロ１_List(pattern_サービス提供体制強化_Index))
                Else
                    チェックコードList.Add(cpcl.サービス提供体制強化加算ⅠXロ２_List(pattern_サービス提供体制強化_Index))
                End If
            ElseIf "3" = Left(iサービス提供体制強化加算, 1) Then
                If 1 = i区分 Then
                    チェックコードList.Add(cpcl.サービス提供体制強化加算ⅡX１_List(pattern_サービス提供体制強化_Index))
                Else
                    チェックコードList.Add(cpcl.サービス提供体制強化加算ⅡX２_List(pattern_サービス提供体制強化_Index))
                End If
            End If
        End If
        '－－－サービス提供体制強化加算－－－END

        If "2" = Left(i生活機能向上グループ活動加算, 1) Then
            チェックコードList.Add(cpcl.生活機能向上グループ活動加算List(Math.Max(iパターン_生活機能向上グループ活動加算, 1) - 1))
        End If

        '－－－選択的サービス複数実施加算－－－BEGIN
        Dim pattern_選択的サービス複数_Index As Integer
        ' As with サービス提供体制, an unset pattern skips the 選択的 check, and values outside 2 to 5 add
        ' nothing.
        If iパターン_選択的サービス <> Integer.MinValue Then
            pattern_選択的サービス複数_Index = Math.Max(iパターン_選択的サービス - 1, 0)

            If 2 = fc.ToInt(i選択的サービス) Then
                チェックコードList.Add(cpcl.選択的サービス複数実施加算ⅠX１_List(pattern_選択的サービス複数_Index))  '1人
            ElseIf 3 = fc.ToInt(i選択的サービス) Then
                チェックコードList.Add(cpcl.選択的サービス複数実施加算ⅠX２_List(pattern_選択的サービス複数_Index))  '2人
            ElseIf 4 = fc.ToInt(i選択的サービス) Then
                チェックコードList.Add(cpcl.選択的サービス複数実施加算ⅠX３_List(pattern_選択的サービス複数_Index))
            ElseIf 5 = fc.ToInt(i選択的サービス) Then
                チェックコードList.Add(cpcl.選択的サービス複数実施加算ⅡX_List(pattern_選択的サービス複数_Index))
            End If
        End If
        '－－－選択的サービス複数実施加算－－－END

        Dim pattern_同一建物減算_Index As Integer
        ' Driven by the Boolean is同一建物減算 together with 区分.
        If is同一建物減算 Then
            pattern_同一建物減算_Index = Math.Max(iパターン_同一建物減算, 1) - 1
            If 1 = i区分 Then
                チェックコードList.Add(cpcl.同一建物減算１List(pattern_同一建物減算_Index))
            Else
                チェックコードList.Add(cpcl.同一建物減算２List(pattern_同一建物減算_Index))
            End If
        End If

        ' 連携 and 栄養スクリーニング are only checked from 201810 on. Here the ２ list is chosen by 運動器
        ' starting with "2", or 選択的 2, 3 or 5, as the constructor does for a single row.
        If fc.d日付関係.西暦YM_Int(i基準年月) >= 201810 Then
            ' An unset pattern skips each of these two checks independently.
            If iパターン_生活機能向上加算 <> Integer.MinValue Then
                If "2" = Left(i生活機能向上連携加算, 1) Then
                    If "2" = Left(i有無_運動器機能向上, 1) OrElse 2 = fc.ToInt(i選択的サービス) OrElse 3 = fc.ToInt(i選択的サービス) OrElse 5 = fc.ToInt(i選択的サービス) Then
                        チェックコードList.Add(cpcl.生活機能向上連携加算２List(Math.Max(iパターン_生活機能向上加算 - 1, 0)))
                    Else
                        チェックコードList.Add(cpcl.生活機能向上連携加算１List(Math.Max(iパターン_生活機能向上加算 - 1, 0)))
                    End If
                End If
            End If

            If iパターン_栄養スクリーニング加算 <> Integer.MinValue Then
                If "2" = Left(i栄養スクリーニング加算, 1) Then
                    チェックコードList.Add(cpcl.栄養スクリーニング加算List(Math.Max(iパターン_栄養スクリーニング加算 - 1, 0)))
                End If
            End If
        End If

        ' Every missing code contributes its master name, so a code listed twice can produce the
        ' same name twice.
        For Each s As String In チェックコードList
            If isサービスマスタ存在(i基準年月, "A6", s, i保険者番号) = False Then
                Retlist.Add(getサービス名称(i基準年月, "A6", s))
            End If
        Next

        Return Retlist

    End Function

    Public Overrides Function Getオプション行リスト(ByVal i行番号 As Integer) As c請求_基本

        ' Indexes out of range, including negatives, return Nothing instead of throwing.
        If 0 <= i行番号 AndAlso i行番号 < _オプション行リスト.Count Then
            Return _オプション行リスト(i行番号)
        Else
            Return Nothing
        End If
    End Function

    Public Overrides Function スケジュールから週間DBデータ設定() As c週間DB_データ
        ' Copies this row's add-on flags, patterns and 総合事業 insurer fields into a weekly record.
        ' Unlike the monthly version it carries no times, 減算 or 日割 fields.
        Dim cWDB As New c週間DB_データ
        ' Stores the start's year-month as an integer.
        cWDB._対象年月 = fc.d日付関係.西暦YM_Int(サービス開始_日時)
        cWDB.対象_サービス種類 = サービス種類
        With cWDB

            .対象_XX_同一建物居住減算 = 対象_XX_同一建物居住減算
            .対象_6X_運動器機能 = _s有無_運動器機能向上
            .対象_6X_栄養改善 = _s有無_栄養改善
            .対象_6X_口腔機能向上 = _s有無_口腔機能向上
            .対象_6X_事業所評価 = _s有無_事業所評価
            .対象_XX_サービス提供体制強化加算 = 対象_XX_サービス提供体制強化
            .対象_XX_若年性認知症利用者受入加算 = 対象_XX_若年性認知症利用者受入加算
            .対象_XX_中山間地域利用者加算 = 対象_XX_中山間地域利用者
            .対象_A6_生活機能向上グループ活動加算 = _s有無_生活機能向上グループ活動加算
            .対象_6X_選択的サービス複数実施加算 = 対象_XX_通所_選択的サービス複数実施加算
            .対象_XX_生活機能向上連携加算 = _s生活機能向上連携加算
            .対象_XX_栄養スクリーニング加算 = _s栄養スクリーニング加算
            .対象_総合事業_保険者番号 = _対象_総合事業_保険者番号
            .対象_総合事業_適用開始年月 = _対象_総合事業_適用開始年月
            .対象_通所_同一建物減算_パターン = _sパターン_同一建物減算
            .対象_通所_運動器機能向上_パターン = _sパターン_運動器機能向上
            .対象_通所_栄養改善_パターン = _sパターン_栄養改善
            .対象_通所_口腔機能向上_パターン = _sパターン_口腔機能向上
            .対象_通所_事業所評価_パターン = _sパターン_事業所評価
            .対象_通所_サービス提供体制強化加算_パターン = _sパターン_サービス提供加算
            .対象_通所_若年性認知症利用者受入加算_パターン = _sパターン_若年性認知症利用者受入加算
            .対象_通所_生活向上グループ活動加算_パターン = _sパターン_生活向上グループ活動加算
            .対象_通所_選択的サービス複数実施_パターン = _sパターン_選択的サービス複数実施
            .対象_通所_生活機能向上加算_パターン = _sパターン_生活機能向上連携加算
            .対象_通所_栄養スクリーニング加算_パターン = _sパターン_栄養スクリーニング加算

        End With
        Return cWDB
    End Function

    ''' <summary>
    ''' Builds the monthly record for day i日付 of the start's month, pairing that day with the start
    ''' and end clock times.
    ''' </summary>
    Public Overrides Function スケジュールから月間DBデータ設定(i日付 As Integer) As c月間DB_データ
        Dim c月間DB As New c月間DB_データ
        c月間DB.対象_サービス種類 = サービス種類
        With c月間DB

            .対象_XX_同一建物居住減算 = 対象_XX_同一建物居住減算
            .対象_通所_同一建物減算_パターン = _sパターン_同一建物減算

            Dim nen As Integer = fc.d日付関係.西暦Y_Int(サービス開始_日時)
            Dim tuki As Integer = fc.d日付関係.西暦M_Int(サービス開始_日時)
            Dim jik As String = ""

            jik = fc.d日付関係.時間HM(サービス開始_日時)
            ' Example: start 10:00, end 15:00 and i日付 12 give the 12th of the start month at 10:00
            ' and at 15:00. DateSerial rolls an out-of-range day into the following month.
            .サービス開始日時 = DateJp.CDate(DateSerial(nen, tuki, i日付) & " " & jik)

            jik = fc.d日付関係.時間HM(サービス終了_日時)
            .サービス終了日時 = DateJp.CDate(DateSerial(nen, tuki, i日付) & " " & jik)

            .対象_6X_運動器機能 = _s有無_運動器機能向上
            .対象_6X_栄養改善 = _s有無_栄養改善
            .対象_6X_口腔機能向上 = _s有無_口腔機能向上
            .対象_6X_事業所評価 = _s有無_事業所評価
            .対象_XX_サービス提供体制強化加算 = 対象_XX_サービス提供体制強化
            .対象_XX_若年性認知症利用者受入加算 = 対象_XX_若年性認知症利用者受入加算
            .対象_XX_中山間地域利用者加算 = 対象_XX_中山間地域利用者

            .対象_通所_運動器機能向上_パターン = _sパターン_運動器機能向上
            .対象_通所_栄養改善_パターン = _sパターン_栄養改善
            .対象_通所_口腔機能向上_パターン = _sパターン_口腔機能向上
            .対象_通所_事業所評価_パターン = _sパターン_事業所評価
            .対象_通所_サービス提供体制強化加算_パターン = _sパターン_サービス提供加算
            .対象_通所_若年性認知症利用者受入加算_パターン = _sパターン_若年性認知症利用者受入加算

            .対象_A6_月単位_減算指定 = 対象_XX_減算指定

            ' Carries the 日割 status and its start and end days, alongside the 減算 set above.
            .対象_A6_月単位_給付単位_日割有無 = Is日割タイプ
            .対象_XX_日割開始日 = 日割_サービス開始日付
            .対象_XX_日割終了日 = 日割_サービス終了日付

            .対象_A6_生活機能向上グループ活動加算 = _s有無_生活機能向上グループ活動加算

            .対象_6X_選択的サービス複数実施加算 = 対象_XX_通所_選択的サービス複数実施加算

            .対象_XX_生活機能向上連携加算 = _s生活機能向上連携加算

            .対象_XX_栄養スクリーニング加算 = _s栄養スクリーニング加算

            .対象_通所_生活向上グループ活動加算_パターン = _sパターン_生活向上グループ活動加算
            .対象_通所_選択的サービス複数実施_パターン = _sパターン_選択的サービス複数実施

            .対象_総合事業_保険者番号 = _対象_総合事業_保険者番号
            .対象_総合事業_適用開始年月 = _対象_総合事業_適用開始年月

            .対象_通所_生活機能向上加算_パターン = _sパターン_生活機能向上連携加算
            .対象_通所_栄養スクリーニング加算_パターン = _sパターン_栄養スクリーニング加算

        End With
        Return c月間DB

    End Function

    ''' <summary>
    ''' Finds the A6 master entries whose first four characters match the code's, then reads the
    ''' first entry's text from the 12th character on.
    ''' </summary>
    Public Shared Function get対象_XX_減算指定_A6(ByVal argサービス開始日時 As Date, ByVal argサービスコード As String) As String

        Dim ritu As IEnumerable(Of String) = Ver4対応_サービスコード.Get介護保険マスタ(argサービス開始日時, "A6").Where(Function(f) Left(f, 4) = Left(argサービスコード, 4))

        Dim str減算なし_超過なし_欠員なし_中山間_ As String = String.Empty
        If ritu.FirstOrDefault IsNot Nothing Then
            str減算なし_超過なし_欠員なし_中山間_ = Mid(ritu.FirstOrDefault, 12)
        End If

        ' 欠 markers are tested before 超 markers, so text containing both returns 職員欠員. Text with
        ' neither, or no matching entry, returns Nothing.
        If str減算なし_超過なし_欠員なし_中山間_.Contains("・人欠") _
            OrElse str減算なし_超過なし_欠員なし_中山間_.Contains("・欠") Then
            Return enum減算指定_パターン.職員欠員.ToString
        End If

        If str減算なし_超過なし_欠員なし_中山間_.Contains("・定超") _
            OrElse str減算なし_超過なし_欠員なし_中山間_.Contains("・超") Then
            Return enum減算指定_パターン.定員超過.ToString
        End If

        Return Nothing

    End Function

End Class
