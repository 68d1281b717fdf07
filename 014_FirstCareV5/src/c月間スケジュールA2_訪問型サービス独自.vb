' Builds one schedule row for the A2 visit-type service, which follows the A1 row but adds a
' pattern number and the 総合事業 insurer number and application month. The constructor checks the
' inputs, gets the code from the insurer-aware lookup and reads the master. It then adds dated
' lines for the main row and for add-on rows whose codes come from cA2訪問型サービス_パターン別コード, chosen by
' pattern. The shared getサービスコードエラー gathers the same set of codes for a month and reports those
' the service master lacks. The DB methods copy the fee class, add-on flags, patterns and insurer
' data into the weekly and monthly records.
Imports FCLib

Public Class c月間スケジュールA2_訪問型サービス独自
    Inherits c請求_基本
    ''' <summary>
    ''' Shared by every instance; the numbered 初回加算 and 生活機能向上連携加算 codes 2 to 5 fill the pattern
    ''' lists, one code per pattern.
    ''' </summary>
    Public Shared Code特別地域加算 As String               '特別地域加算 15% 
    Public Shared Code特別地域加算_日割 As String '特別地域加算 日割り計算を行う場合 15%
    Public Shared Code特別地域加算_回数 As String '特別地域加算 日割り計算を行う場合 15%
    Public Shared Code中山間地域事業所加算 As String             '中山間地域等における小規模事業所加算 10%
    Public Shared Code中山間地域事業所加算_日割 As String
    Public Shared Code中山間地域事業所加算_回数 As String    '中山間地域等における小規模事業所加算 10%
    Public Shared Code中山間地域利用者加算 As String             '中山間地域等に居住する者へのサービス提供加算 5%
    Public Shared Code中山間地域利用者加算_日割 As String
    Public Shared Code中山間地域利用者加算_回数 As String    '中山間地域等に居住する者へのサービス提供加算 5%

    Public Shared Code初回加算 As String
    Public Shared Code生活機能向上連携加算Ⅰ As String
    Public Shared Code生活機能向上連携加算Ⅱ As String
    Public Shared Code初回加算2 As String
    Public Shared Code生活機能向上連携加算Ⅰ2 As String
    Public Shared Code生活機能向上連携加算Ⅱ2 As String
    Public Shared Code初回加算3 As String
    Public Shared Code生活機能向上連携加算Ⅰ3 As String
    Public Shared Code生活機能向上連携加算Ⅱ3 As String
    Public Shared Code初回加算4 As String
    Public Shared Code生活機能向上連携加算Ⅰ4 As String
    Public Shared Code生活機能向上連携加算Ⅱ4 As String
    Public Shared Code初回加算5 As String
    Public Shared Code生活機能向上連携加算Ⅰ5 As String
    Public Shared Code生活機能向上連携加算Ⅱ5 As String

    Public Shared Code処遇改善加算Ⅰ As String        '次のサービスコードに加算率計をかける。
    Public Shared Code処遇改善加算Ⅱ As String
    Public Shared Code処遇改善加算Ⅲ As String
    Public Shared Code処遇改善加算Ⅳ As String
    Public Shared Code処遇改善加算Ⅴ As String
    Public Shared Code処遇改善加算Ⅰ_H2903 As String
    Public Shared Code処遇改善加算Ⅱ_H2903 As String
    Public Shared Code処遇改善加算Ⅲ_H2903 As String
    Public Shared Code処遇改善加算Ⅳ_H2903 As String
    Public Shared Code特定処遇改善加算Ⅰ As String
    Public Shared Code特定処遇改善加算Ⅱ As String

    Public _要介護度 As String = ""    ' DB用
    ''' <summary>
    ''' Pattern chosen for the row; a value of 0 or less fails the pattern check in the constructor.
    ''' </summary>
    Public _sパターン As Integer
    Public _s訪問介護費区分 As String = ""    ' DB用
    Public _s有無_初回加算 As String = ""
    Public _s生活機能向上連携加算 As String
    Public _s有無_サービス提供責任者減算 As String = ""


    ''' <summary>
    ''' Both start equal to the row's pattern, are passed to Searchオプション行 along with the code it
    ''' looks up, and are written into the weekly and monthly records.
    ''' </summary>
    Public _sパターン_初回加算 As Integer
    Public _sパターン_生活機能向上加算 As Integer
    Public _週間データ用_曜日 As String = ""
    Public _オプション行リスト As New List(Of c請求_基本)

    ''' <summary>
    ''' Gathers every code that a row with these settings would bill in the base month and returns
    ''' getサービス名称 for each one the master lacks for "A2" and the insurer, so an empty result means
    ''' all were found. The ByRef list is always replaced with the codes that were checked.
    ''' </summary>
    Public Shared Function getサービスコードエラー(ByVal i基準年月 As Date _
                                                    , ByVal iサービスコード As String _
                                                    , ByVal i保険者番号 As String _
                                                    , ByVal iIs特別地域_事業所加算 As Boolean _
                                                    , ByVal iIs中山間地域_事業所加算 As Boolean _
                                                    , ByVal iIs中山間地域_利用者加算 As Boolean _
                                                    , ByVal i訪問介護費区分 As String _
                                                    , ByVal i対象_XX_介護職員処遇改善加算 As String _
                                                    , ByVal i有無_初回加算 As String _
                                                    , ByVal iパターン_初回加算 As Integer _
                                                    , ByVal i生活機能向上連携加算 As String _
                                                    , ByVal iパターン_生活機能向上連携加算 As Integer _
                                                    , Optional ByRef チェックコードList As List(Of String) = Nothing
                                                    ) As List(Of String)
        チェックコードList = New List(Of String)
        Dim errMsgList As New List(Of String)
        ' Classes Ⅰ to Ⅲ check the plain area add-on codes and every other class checks the _回数
        ' codes: class Ⅳ with the special-area flag adds Code特別地域加算_回数, while class Ⅱ adds
        ' Code特別地域加算.
        Dim in月間ソース As Boolean = True
        If Mid(i訪問介護費区分, 2, 1) = "Ⅰ" _
                        OrElse Mid(i訪問介護費区分, 2, 1) = "Ⅱ" _
                        OrElse Mid(i訪問介護費区分, 2, 1) = "Ⅲ" _
                        Then
            in月間ソース = False 'スケジュールA1_訪問型サービス.vbと同じ
        End If
        チェックコードList.Add(iサービスコード)
        If iIs特別地域_事業所加算 Then
            Dim in日割 As String = ""
            If in月間ソース Then
                チェックコードList.Add(Code特別地域加算_回数)
            Else
                チェックコードList.Add(Code特別地域加算)
            End If
        End If
        If iIs中山間地域_事業所加算 Then
            If in月間ソース Then
                チェックコードList.Add(Code中山間地域事業所加算_回数)
            Else
                チェックコードList.Add(Code中山間地域事業所加算)
            End If
        End If
        If iIs中山間地域_利用者加算 Then
            If in月間ソース Then
                チェックコードList.Add(Code中山間地域利用者加算_回数)
            Else
                チェックコードList.Add(Code中山間地域利用者加算)
            End If
        End If
        ' The treatment-improvement code is checked only for values above 1; for base months at or
        ' after the cut-off in the code, the value is converted first, and then the A2 code for
        ' the base month is looked up.
        If 1 < fc.ToInt(i対象_XX_介護職員処遇改善加算) Then
            If fc.d日付関係.西暦YM_Int(i基準年月) >= 201704 Then
                i対象_XX_介護職員処遇改善加算 = c介護職員処遇改善加算_算定値.convert処遇改善加算算定値_H2904以降(i対象_XX_介護職員処遇改善加算)
            End If
            チェックコードList.Add(c介護職員処遇改善_加算率.f_Getサービス区分指定_介護職員処遇改善加算コード("A2", i対象_XX_介護職員処遇改善加算, i基準年月))
        End If
        ' Pattern n maps to list index n−1, and a pattern of 0 or less falls back to index 0;
        ' pattern 3, for example, checks Code初回加算3.
        Dim py訪問型サービス独自パターンコード As New cA2訪問型サービス_パターン別コード
        If "2" = Mid(i有無_初回加算, 1, 1) Then
            チェックコードList.Add(py訪問型サービス独自パターンコード.初回加算List(Math.Max(0, iパターン_初回加算 - 1)))
        End If
        ' As in the constructor, 3 checks the Ⅰ list, and 2 or anything above 3 checks the Ⅱ list.
        If fc.ToInt(i生活機能向上連携加算) >= 2 Then
            If fc.ToInt(i生活機能向上連携加算) = 3 Then
                チェックコードList.Add(py訪問型サービス独自パターンコード.生活機能向上加算ListⅠ(Math.Max(0, iパターン_生活機能向上連携加算 - 1)))
            Else
                チェックコードList.Add(py訪問型サービス独自パターンコード.生活機能向上加算ListⅡ(Math.Max(0, iパターン_生活機能向上連携加算 - 1)))
            End If
        End If
        ' Each gathered code, the main code included, is looked up by base month, "A2" and
        ' insurer; a code listed twice is reported twice.
        For Each s As String In チェックコードList
            If Not isサービスマスタ存在(i基準年月, "A2", s, i保険者番号) Then
                errMsgList.Add(getサービス名称(i基準年月, "A2", s))
            End If
        Next
        Return errMsgList

    End Function


    ''' <summary>
    ''' Built like A1's constructor, with the A2 differences: the pattern number picks the first-visit and
    ''' function-improvement code sets (searched from the pattern down, as A6 does), the code comes from
    ''' Get_A2_ServiceCode with the insurer number, and the master is read on i基準日 when one is given
    ''' (weekly rows carry a placeholder date, so their callers pass the billing month's end).
    ''' </summary>
    Public Sub New(ByVal iサービス種類_番号 As String,
                   ByVal isErrAssertなし As Boolean,
                   ByVal i更新キー As String,
                   ByVal iCash事業所情報 As cCashJigyosyo,
                   ByVal i公費リスト As List(Of c請求_公費情報),
                   ByVal i要介護度 As String,
                   ByVal iサービス開始_日時 As Date,
                   ByVal iサービス終了_日時 As Date,
                   ByVal iパターン As Integer,
                   ByVal i訪問介護費区分 As String,
                   ByVal i有無_初回加算 As String,
                   ByVal i有無_給付単位_日割り As Boolean,
                   ByVal i日割_開始日 As Integer,
                   ByVal i日割_終了日 As Integer,
                   ByRef i日割_月間リスト() As String,
                   ByVal iIs中山間地域事業所 As Boolean,
                   ByVal iIs中山間地域利用者 As Boolean,
                   ByVal iサービス提供責任者減算 As String,
                   ByVal i生活機能向上連携加算 As String,
                   ByVal i処遇改善加算 As String,
                   ByVal iIs同一建物居住減算 As Boolean,
                   ByVal i対象_総合事業_保険者番号 As String,
                   ByVal i対象_総合事業_適用開始年月 As Date,
                   ByVal iFK_利用者 As String,
                   ByVal i特定処遇改善加算 As String,
                   ByVal i基準日 As Date)
        ' Same base call as A1, except that the last three arguments carry the 総合事業 insurer
        ' number, the application month and the office cache.
        MyBase.New(i更新キー, iCash事業所情報.PK_サービス事業者, iCash事業所情報.事業所番号, iCash事業所情報.地域区分, "6.総合事業", iCash事業所情報.GetMeisyoByService _
        , iCash事業所情報.GetKobetuMeisyo(iサービス種類_番号), iCash事業所情報.名称, iCash事業所情報.住所_郵便番号, iCash事業所情報.住所_都道府県 & iCash事業所情報.住所_市区町村 & iCash事業所情報.住所_その他 & iCash事業所情報.住所_その他2, iCash事業所情報.TEL, iCash事業所情報.FAX _
        , iCash事業所情報.GetKobetuWaribiki(iサービス種類_番号), "", iCash事業所情報.GetKobetuTokutiKasan(iサービス種類_番号) _
        , iIs中山間地域事業所, iIs中山間地域利用者, "", False _
        , i処遇改善加算, i特定処遇改善加算, iIs同一建物居住減算, en.送迎減算.不明 _
        , "", iサービス種類_番号, iFK_利用者, iサービス開始_日時, i対象_総合事業_保険者番号, i対象_総合事業_適用開始年月, iCash事業所情報)

        ' The master and the add-on codes are read on the reference date when one is given.
        Dim d基準日 As Date = If(mAdo.isNullDate(i基準日), iサービス開始_日時, i基準日)

        With Me
            .サービス開始_日時 = iサービス開始_日時
            .サービス終了_日時 = iサービス終了_日時

            Dim _strサービス名称 As String = ""
            Dim _strサービスコード As String = ""
            Dim ErrMsg4 As String = ""
            Dim intサービス単位数 As Integer = 0

            ._s訪問介護費区分 = i訪問介護費区分
            ._要介護度 = i要介護度
            ' The pattern is copied into both add-on pattern fields before any lookup, so both
            ' start equal to iパターン.
            ._sパターン = iパターン
            ._sパターン_初回加算 = iパターン
            ._sパターン_生活機能向上加算 = iパターン
            ' These are base fields; the application month may be replaced below by the one the
            ' master returns.
            ._対象_総合事業_保険者番号 = i対象_総合事業_保険者番号
            ._対象_総合事業_適用開始年月 = i対象_総合事業_適用開始年月

            ' As in A1: Ⅰ to Ⅲ bill once a month, Ⅳ, Ⅴ, Ⅵ and 短時間 are count types.
            If Mid(._s訪問介護費区分, 2, 1) = "Ⅰ" OrElse Mid(._s訪問介護費区分, 2, 1) = "Ⅱ" OrElse Mid(._s訪問介護費区分, 2, 1) = "Ⅲ" Then
                .算定単位 = en.スケジュール_算定単位.月1回限度
            ElseIf Mid(._s訪問介護費区分, 2, 1) = "Ⅳ" Then
                .算定単位 = en.スケジュール_算定単位.月4回限度
                .Is回数タイプ = True
            ElseIf Mid(._s訪問介護費区分, 2, 1) = "Ⅴ" Then
                .算定単位 = en.スケジュール_算定単位.月8回限度
                .Is回数タイプ = True
            ElseIf Mid(._s訪問介護費区分, 2, 1) = "Ⅵ" Then
                .算定単位 = en.スケジュール_算定単位.月12回限度
                .Is回数タイプ = True
            ElseIf Mid(._s訪問介護費区分, 2, 3) = "短時間" Then
                .算定単位 = en.スケジュール_算定単位.月22回限度
                .Is回数タイプ = True
            End If

            ._s有無_初回加算 = i有無_初回加算
            ._s生活機能向上連携加算 = i生活機能向上連携加算
            ._s有無_サービス提供責任者減算 = iサービス提供責任者減算

            ' Pro-rating is kept only for Ⅰ to Ⅲ or when there is no fee class, as in A1.
            If i訪問介護費区分 Is Nothing _
                OrElse Mid(i訪問介護費区分, 2, 1) = "Ⅰ" _
                OrElse Mid(i訪問介護費区分, 2, 1) = "Ⅱ" _
                OrElse Mid(i訪問介護費区分, 2, 1) = "Ⅲ" Then
                .Is日割タイプ = i有無_給付単位_日割り
            Else
                .Is日割タイプ = False
            End If
            If .Is日割タイプ Then
                ' Inclusive count as in A1: start 1 and end 15 give 15 days, and a start day of 0
                ' gives 0.
                .日割_日数 = i日割_終了日 - i日割_開始日 + 1
                If i日割_開始日 = 0 Then .日割_日数 = 0
                .日割_サービス開始日付 = i日割_開始日
                .日割_サービス終了日付 = i日割_終了日
            End If
            .日割_月間リスト = i日割_月間リスト

            ErrMsg = ""
            Dim bエラー_事業所未指定 As Boolean = "" = iCash事業所情報.PK_サービス事業者
            Dim bErrサービス開始日時 As Boolean = mAdo.isNullDate(iサービス開始_日時)
            ' The end must be strictly after the start, so equal times fail.
            Dim bErrサービス終了日時 As Boolean = mAdo.isNullDate(iサービス終了_日時) OrElse Date.Compare(iサービス開始_日時, iサービス終了_日時) >= 0
            Dim bErr_訪問介護費区分 As Boolean = "" = i訪問介護費区分
            Dim bErr_訪問介護費_I_IIと要介護度不一致 As Boolean = (i要介護度 = "要支援１" AndAlso Mid(i訪問介護費区分, 2, 1) = "Ⅲ") _
                                                                OrElse (i要介護度 = "要支援１" AndAlso Mid(i訪問介護費区分, 2, 1) = "Ⅵ")
            ' A pattern of 0 or less is invalid here; the add-on index further down clamps it to
            ' 0.
            Dim bErrパターン As Boolean = (iパターン <= 0)

            ' In message mode the first failure sets ErrMsg and returns before any code, units or
            ' detail lines exist; in error-code mode the failures are recorded and construction
            ' goes on.
            If isErrAssertなし Then
                If bエラー_事業所未指定 Then ErrMsg = "事業所を指定してください" : Exit Sub
                If bErrサービス開始日時 Then ErrMsg = "開始時間を指定してください" : Exit Sub
                If bErrサービス終了日時 Then ErrMsg = "終了時間を指定してください" : Exit Sub
                If bErr_訪問介護費区分 Then ErrMsg = "訪問介護費区分を選択してください" : Exit Sub
                If bErr_訪問介護費_I_IIと要介護度不一致 Then ErrMsg = "訪問介護費区分と要介護度の関係が不正です" : Exit Sub
                If bErrパターン Then ErrMsg = "パターンを選択してください" : Exit Sub
            Else
                If bエラー_事業所未指定 Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_事業所未指定)
                If bErrサービス開始日時 Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス開始_日時)
                If bErrサービス終了日時 Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス終了_日時)
                If bErr_訪問介護費区分 Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_予防訪問_訪問介護費区分と要介護度の関連)
            End If

            ' The pattern and insurer number are passed along with A1's inputs; in message mode
            ' the lookup's message stops construction, otherwise only an empty code is flagged.
            Ver4対応_サービスコード.Get_A2_ServiceCode(._s訪問介護費区分, .日割_日数, iパターン, ._s有無_サービス提供責任者減算, iIs同一建物居住減算, .サービス開始_日時, .サービス終了_日時 _
                                                        , _strサービス名称, _strサービスコード, ErrMsg4, i対象_総合事業_保険者番号)
            If isErrAssertなし And ErrMsg4 <> "" Then
                ErrMsg = ErrMsg4
                Exit Sub
            End If
            If "" = _strサービスコード Then
                Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービスコード)
            End If

            .サービス名称 = _strサービス名称
            .サービスコード = _strサービスコード

            Dim d適用開始年月 As Date = Nothing
            ' The master is read on the reference date, keyed by the two-character type prefix
            ' plus the code and the insurer number; its name only feeds the emptiness check,
            ' because the row keeps the lookup's name.
            Ver4対応_サービスコード.GetKaigoMasterNameAndTanniSu(d基準日, Mid(.サービス種類, 1, 2) & _strサービスコード, _strサービス名称, intサービス単位数, d適用開始年月, i対象_総合事業_保険者番号)
            ' A non-null application month from the master replaces the constructor's argument,
            ' and this is the value the DB records save.
            If Not mAdo.isNullDate(d適用開始年月) Then ._対象_総合事業_適用開始年月 = d適用開始年月
            If "" = _strサービス名称 Then
                Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス名称取得不可)
            End If
            If 0 = intサービス単位数 Then
                Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス単位数取得不可)
            End If
            .サービス単位数 = intサービス単位数

            ' Discount remark as in A1 (10 gives "10%"); here it is also copied onto each add-on
            ' row.
            If 0.0 <> iCash事業所情報.GetKobetuWaribiki(iサービス種類_番号) Then
                .摘要 = iCash事業所情報.GetKobetuWaribiki(iサービス種類_番号) & "%"
            End If

            Dim 公費リスト調整済み As List(Of c請求_公費情報) = Adj公費リスト(iサービス種類_番号, i公費リスト)

            Dim iNen As Integer = fc.d日付関係.西暦Y_Int(.サービス開始_日時)
            Dim iTuki As Integer = fc.d日付関係.西暦M_Int(.サービス開始_日時)
            Dim _日割_開始_日時 As Date = .サービス開始_日時
            Dim _日割_終了_日時 As Date = .サービス終了_日時
            ' Pro-rated rows build their dates from the service start's year and month, and day 0
            ' leaves the date empty.
            If .Is日割タイプ Then
                If 0 = mAdo.Null2Int(i日割_開始日) Then
                    _日割_開始_日時 = Nothing
                Else
                    _日割_開始_日時 = DateSerial(iNen, iTuki, i日割_開始日)
                End If
                If 0 = mAdo.Null2Int(i日割_終了日) Then
                    _日割_終了_日時 = Nothing
                Else
                    _日割_終了_日時 = DateSerial(iNen, iTuki, i日割_終了日)
                End If
            End If
            ' The main row's detail lines and both keys follow A1: ".1.1." for the main row,
            ' ".1.2." for add-ons, and a sort key of time, type number, padded start day and
            ' office.
            Call Add明細行_日付リスト(Me, _日割_開始_日時, _日割_終了_日時, , 公費リスト調整済み)
            .利用提供票用集計キー = .事業所番号 & ".1.1." & .サービス種類 & "." & .サービスコード & "." & fc.d日付関係.時間HM(サービス開始_日時, False) & "." & fc.d日付関係.時間HM(サービス終了_日時, False)
            .画面表示用ソートキー = "1." & fc.d日付関係.時間HM(サービス開始_日時, False) & "." & fc.d日付関係.時間HM(サービス終了_日時, False) _
                & "." & iサービス種類_番号 & "." & Format(mAdo.Null2Int(i日割_開始日), "00") & "." & .FK_事業所
            Dim strSvcCodeKubetu As String = ".1.2."

            ' オプション行（パターン別コード）
            Dim cpcl As New cA2訪問型サービス_パターン別コード
            ' Pattern 1 gives index 0 and pattern 5 gives index 4; anything above 5 is capped at 4
            ' and 0 or less becomes 0, so the five-entry lists are never overrun by this index.
            Dim Ipattern As Integer = Math.Min(Math.Max(iパターン - 1, 0), 4)
            Dim ptnCode As String = ""
            ' 初回加算: a first character of "2" means billed.
            If "2" = Mid(i有無_初回加算, 1, 1) Then
                ' The code at the index is read first and then passed to Searchオプション行 with the
                ' whole list, the index and the pattern field; the row is built from ptnCode
                ' afterwards.
                ptnCode = cpcl.初回加算List(Ipattern)
                Searchオプション行("A2", cpcl.初回加算List, Ipattern, ptnCode, ._sパターン_初回加算)
                ' First-visit rows bill at most once a month, and their key has no time part.
                Me._オプション行リスト.Add(New c請求_基本(Me, ptnCode, .事業所番号 & strSvcCodeKubetu & .サービス種類 & "." & ptnCode, en.スケジュール_算定単位.月1回限度, Nothing, Nothing, True))
                Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), .サービス開始_日時, .サービス終了_日時, , 公費リスト調整済み, True)
                ' The new row gets the same discount remark as the main row.
                Me._オプション行リスト(Me._オプション行リスト.Count - 1).摘要 = .摘要
            End If
            ' 生活機能向上連携加算: 2 selects Ⅱ and 3 selects Ⅰ; below 2 adds no row.
            If fc.ToInt(i生活機能向上連携加算) >= 2 Then
                ' A value of 4 or more also picks the Ⅱ list.
                Dim list生活 As String() = If(fc.ToInt(i生活機能向上連携加算) = 3, cpcl.生活機能向上加算ListⅠ, cpcl.生活機能向上加算ListⅡ)
                ptnCode = list生活(Ipattern)
                Searchオプション行("A2", list生活, Ipattern, ptnCode, ._sパターン_生活機能向上加算)
                ' This row bills once per month.
                Me._オプション行リスト.Add(New c請求_基本(Me, ptnCode, .事業所番号 & strSvcCodeKubetu & .サービス種類 & "." & ptnCode, en.スケジュール_算定単位.一月につき, Nothing, Nothing, True))
                Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), .サービス開始_日時, .サービス終了_日時, , 公費リスト調整済み, True)
                Me._オプション行リスト(Me._オプション行リスト.Count - 1).摘要 = .摘要
            End If
        End With

    End Sub

    ''' <summary>
    ''' Out-of-range indexes return Nothing; with two add-on rows, for example, index 2 or −1 gives
    ''' Nothing.
    ''' </summary>
    Public Overrides Function Getオプション行リスト(i行番号 As Integer) As c請求_基本
        If 0 <= i行番号 AndAlso i行番号 < _オプション行リスト.Count Then
            Return _オプション行リスト(i行番号)
        Else
            Return Nothing
        End If
    End Function
    ''' <summary>
    ''' On top of A1's fields, the weekly record gets the insurer number, the application month and
    ''' both add-on patterns.
    ''' </summary>
    Public Overrides Function スケジュールから週間DBデータ設定() As c週間DB_データ
        Dim _週間_データ As New c週間DB_データ
        _週間_データ._対象年月 = fc.d日付関係.西暦YM_Int(Me.サービス開始_日時)
        _週間_データ.対象_サービス種類 = Me.サービス種類
        With _週間_データ
            .対象_A2_訪問型サービス_介護費区分 = Me._s訪問介護費区分
            .対象_11_初回加算 = Me._s有無_初回加算
            .対象_XX_中山間地域事業所加算 = Me.対象_XX_中山間地域事業所
            .対象_XX_中山間地域利用者加算 = Me.対象_XX_中山間地域利用者
            .対象_11_生活機能向上連携加算 = Me._s生活機能向上連携加算
            .対象_総合事業_保険者番号 = Me._対象_総合事業_保険者番号
            .対象_総合事業_適用開始年月 = Me._対象_総合事業_適用開始年月
            .対象_訪問_初回加算_パターン = _sパターン_初回加算
            .対象_訪問_生活機能向上加算_パターン = _sパターン_生活機能向上加算
        End With
        Return _週間_データ
    End Function
    ''' <summary>
    ''' Each call puts the row's start and end times of day on day i日付 of the service start's month,
    ''' and DateSerial rolls a day past the month's end into the next month; on top of A1's fields
    ''' it saves the patterns and insurer data.
    ''' </summary>
    Public Overrides Function スケジュールから月間DBデータ設定(ByVal i日付 As Integer) As c月間DB_データ
        Dim _月間_データ As New c月間DB_データ
        _月間_データ.対象_サービス種類 = Me.サービス種類
        With _月間_データ
            Dim iNen = fc.d日付関係.西暦Y_Int(Me.サービス開始_日時)
            Dim iTuki = fc.d日付関係.西暦M_Int(Me.サービス開始_日時)
            Dim strHHMMSS = ""
            strHHMMSS = fc.d日付関係.時間HM(Me.サービス開始_日時, False)
            .サービス開始日時 = DateJp.CDate(DateSerial(iNen, iTuki, i日付) & " " & strHHMMSS)
            strHHMMSS = fc.d日付関係.時間HM(Me.サービス終了_日時, False)
            .サービス終了日時 = DateJp.CDate(DateSerial(iNen, iTuki, i日付) & " " & strHHMMSS)

            .対象_61_予防訪問介護_介護費区分 = Me._s訪問介護費区分
            .対象_61_月単位_訪問介護費区分 = Me._s訪問介護費区分
            .対象_61_月単位_給付単位_日割有無 = Me.Is日割タイプ
            .対象_XX_日割開始日 = Me.日割_サービス開始日付
            .対象_XX_日割終了日 = Me.日割_サービス終了日付
            .対象_11_初回加算 = Me._s有無_初回加算
            .対象_訪問_初回加算_パターン = _sパターン_初回加算
            .対象_XX_中山間地域事業所加算 = Me.対象_XX_中山間地域事業所
            .対象_XX_中山間地域利用者加算 = Me.対象_XX_中山間地域利用者
            .対象_11_生活機能向上連携加算 = Me._s生活機能向上連携加算
            .対象_訪問_生活機能向上加算_パターン = _sパターン_生活機能向上加算

            .対象_総合事業_保険者番号 = Me._対象_総合事業_保険者番号
            .対象_総合事業_適用開始年月 = Me._対象_総合事業_適用開始年月
        End With
        Return _月間_データ
    End Function

End Class
''' <summary>
''' Each list holds the five shared codes in pattern order, read when the instance is created, so
''' codes assigned to the shared fields later do not reach an existing instance.
''' </summary>
Public Class cA2訪問型サービス_パターン別コード
    Public 初回加算List As String() = New String() {c月間スケジュールA2_訪問型サービス独自.Code初回加算, c月間スケジュールA2_訪問型サービス独自.Code初回加算2, c月間スケジュールA2_訪問型サービス独自.Code初回加算3, c月間スケジュールA2_訪問型サービス独自.Code初回加算4, c月間スケジュールA2_訪問型サービス独自.Code初回加算5}
    Public 生活機能向上加算ListⅠ As String() = New String() {c月間スケジュールA2_訪問型サービス独自.Code生活機能向上連携加算Ⅰ, c月間スケジュールA2_訪問型サービス独自.Code生活機能向上連携加算Ⅰ2, c月間スケジュールA2_訪問型サービス独自.Code生活機能向上連携加算Ⅰ3, c月間スケジュールA2_訪問型サービス独自.Code生活機能向上連携加算Ⅰ4, c月間スケジュールA2_訪問型サービス独自.Code生活機能向上連携加算Ⅰ5}
    Public 生活機能向上加算ListⅡ As String() = New String() {c月間スケジュールA2_訪問型サービス独自.Code生活機能向上連携加算Ⅱ, c月間スケジュールA2_訪問型サービス独自.Code生活機能向上連携加算Ⅱ2, c月間スケジュールA2_訪問型サービス独自.Code生活機能向上連携加算Ⅱ3, c月間スケジュールA2_訪問型サービス独自.Code生活機能向上連携加算Ⅱ4, c月間スケジュールA2_訪問型サービス独自.Code生活機能向上連携加算Ⅱ5}
End Class
