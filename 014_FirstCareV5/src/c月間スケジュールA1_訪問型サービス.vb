' Builds one schedule row for the A1 visit-type service from the office cache, care level, fee
' class and add-on choices, and turns it back into weekly and monthly DB records. The constructor
' hands office data to the c請求_基本 base. It then sets the billing unit and pro-rating from the fee
' class, checks the inputs, and looks up the service code, name and units. Last, it adds dated
' detail lines for the main row and for each billed add-on row. Add-on rows are kept in _オプション行リスト
' and read back by index through Getオプション行リスト. The two DB methods copy the fee class and add-on
' flags into c週間DB_データ and c月間DB_データ objects.
Imports FCLib

Public Class c月間スケジュールA1_訪問型サービス
    Inherits c請求_基本

    ''' <summary>
    ''' Shared by every instance, so a code assigned once applies to all A1 rows; the constructor
    ''' reads Code初回加算 and the two 生活機能向上連携加算 codes when it builds add-on rows.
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
    Public _s訪問介護費区分 As String = ""    ' DB用
    ''' <summary>
    ''' Only the first character is tested: "2" means the first-visit add-on is billed.
    ''' </summary>
    Public _s有無_初回加算 As String = ""
    Public _s有無_サービス提供責任者減算 As String = ""
    ''' <summary>
    ''' Read as an integer: 2 adds the Ⅱ add-on row, 3 the Ⅰ row, and anything below 2 adds none.
    ''' </summary>
    Public _s生活機能向上連携加算 As String
    Public _週間データ用_曜日 As String = ""
    ''' <summary>
    ''' Filled by the constructor, with the first-visit row ahead of the function-improvement row
    ''' when both are billed; Getオプション行リスト indexes into this list.
    ''' </summary>
    Public _オプション行リスト As New List(Of c請求_基本)

    Public Sub New(ByVal iサービス種類_番号 As String,
                   ByVal isErrAssertなし As Boolean,
                   ByVal i更新キー As String,
                   ByVal iCash事業所情報 As cCashJigyosyo,
                   ByVal i公費リスト As List(Of c請求_公費情報),
                   ByVal i要介護度 As String,
                   ByVal iサービス開始_日時 As Date,
                   ByVal iサービス終了_日時 As Date,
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
                   ByVal iFK_利用者 As String,
                   ByVal i特定処遇改善加算 As String
    )
        ' The service category is fixed to "6.総合事業" and the address is joined from prefecture,
        ' city and two further parts with no separator; the last three arguments are empty here,
        ' where the A2 constructor passes the insurer number, application month and office cache.
        MyBase.New(i更新キー, iCash事業所情報.PK_サービス事業者, iCash事業所情報.事業所番号, iCash事業所情報.地域区分, "6.総合事業", iCash事業所情報.GetMeisyoByService _
        , iCash事業所情報.GetKobetuMeisyo(iサービス種類_番号), iCash事業所情報.名称, iCash事業所情報.住所_郵便番号, iCash事業所情報.住所_都道府県 & iCash事業所情報.住所_市区町村 & iCash事業所情報.住所_その他 & iCash事業所情報.住所_その他2, iCash事業所情報.TEL, iCash事業所情報.FAX _
        , iCash事業所情報.GetKobetuWaribiki(iサービス種類_番号), "", iCash事業所情報.GetKobetuTokutiKasan(iサービス種類_番号) _
        , iIs中山間地域事業所, iIs中山間地域利用者, "", False _
        , i処遇改善加算, i特定処遇改善加算, iIs同一建物居住減算, en.送迎減算.不明 _
        , "", iサービス種類_番号, iFK_利用者, iサービス開始_日時, "", Nothing, Nothing)

        Dim strサービス名称 As String = Getサービス種類名称(iサービス種類_番号, en.Getサービス種類名称_オプション.番号つき)

        With Me

            .サービス開始_日時 = iサービス開始_日時
            .サービス終了_日時 = iサービス終了_日時

            Dim _strサービス名称 As String = ""
            Dim _strサービスコード As String = ""
            Dim ErrMsg4 As String = ""
            Dim intサービス単位数 As Integer = 0
            Dim strErrMsg As String = ""

            '基本
            ._s訪問介護費区分 = i訪問介護費区分
            ._要介護度 = i要介護度

            ' The second character of the fee class picks the billing unit: a class whose second
            ' character is Ⅴ gives 月8回限度 and a count type, and "短時間" in characters two to four
            ' gives 月22回限度. A class matching none of these leaves the base defaults.
            If Mid(._s訪問介護費区分, 2, 1) = "Ⅰ" Then
                .算定単位 = en.スケジュール_算定単位.月1回限度
            ElseIf Mid(._s訪問介護費区分, 2, 1) = "Ⅱ" Then
                .算定単位 = en.スケジュール_算定単位.月1回限度
            ElseIf Mid(._s訪問介護費区分, 2, 1) = "Ⅲ" Then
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

            ' Pro-rating is honoured only with no fee class or with classes Ⅰ to Ⅲ; the count
            ' types Ⅳ, Ⅴ, Ⅵ and 短時間 always end up not pro-rated.
            If i訪問介護費区分 Is Nothing _
                OrElse Mid(i訪問介護費区分, 2, 1) = "Ⅰ" _
                OrElse Mid(i訪問介護費区分, 2, 1) = "Ⅱ" _
                OrElse Mid(i訪問介護費区分, 2, 1) = "Ⅲ" _
                Then
                .Is日割タイプ = i有無_給付単位_日割り
            Else
                If i訪問介護費区分 Is Nothing AndAlso i日割_開始日 > 0 Then
                    .Is日割タイプ = i有無_給付単位_日割り
                Else
                    i有無_給付単位_日割り = False
                    .Is日割タイプ = False
                End If
            End If
            If .Is日割タイプ Then
                ' Days are counted inclusively, so start 10 and end 31 give 22 days; a start day
                ' of 0 means no pro-rating range and forces the count to 0.
                .日割_日数 = i日割_終了日 - i日割_開始日 + 1
                If i日割_開始日 = 0 Then
                    .日割_日数 = 0
                End If
                .日割_サービス開始日付 = i日割_開始日
                .日割_サービス終了日付 = i日割_終了日
            End If
            ' The monthly day list is stored whether or not the row is pro-rated.
            .日割_月間リスト = i日割_月間リスト

            ' check 
            ErrMsg = ""
            ' All checks are worked out before the mode is chosen; the end check also fails when
            ' the end is not strictly after the start, so equal times are an error.
            Dim bエラー_事業所未指定 As Boolean = "" = iCash事業所情報.PK_サービス事業者
            Dim bErrサービス開始日時 As Boolean = mAdo.isNullDate(iサービス開始_日時)
            Dim bErrサービス終了日時 As Boolean = mAdo.isNullDate(iサービス終了_日時) OrElse Date.Compare(iサービス開始_日時, iサービス終了_日時) >= 0
            Dim bErr_訪問介護費区分 As Boolean = "" = i訪問介護費区分
            ' Care level 要支援１ may not use a class whose second character is Ⅲ or Ⅵ.
            Dim bErr_訪問介護費_I_IIと要介護度不一致 As Boolean = (i要介護度 = "要支援１" AndAlso Mid(i訪問介護費区分, 2, 1) = "Ⅲ") _
                                                                OrElse (i要介護度 = "要支援１" AndAlso Mid(i訪問介護費区分, 2, 1) = "Ⅵ")

            ' With isErrAssertなし set, the first failing check writes a message to ErrMsg and the
            ' constructor returns, leaving the row with no code or detail lines; otherwise each
            ' failing check records an error code and construction goes on.
            If isErrAssertなし Then
                If bエラー_事業所未指定 Then
                    ErrMsg = "事業所を指定してください"
                    Exit Sub
                End If
                If bErrサービス開始日時 Then
                    ErrMsg = "開始時間を指定してください"
                    Exit Sub
                End If
                If bErrサービス終了日時 Then
                    ErrMsg = "終了時間を指定してください"
                    Exit Sub
                End If
                If bErr_訪問介護費区分 Then
                    ErrMsg = "訪問介護費区分を選択してください"
                    Exit Sub
                End If
                If bErr_訪問介護費_I_IIと要介護度不一致 Then
                    ErrMsg = "訪問介護費区分と要介護度の関係が不正です"
                    Exit Sub
                End If
            Else
                If bエラー_事業所未指定 Then
                    Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_事業所未指定)
                End If
                If bErrサービス開始日時 Then
                    Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス開始_日時)
                End If
                If bErrサービス終了日時 Then
                    Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス終了_日時)
                End If
                If bErr_訪問介護費区分 Then
                    Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_予防訪問_訪問介護費区分と要介護度の関連)
                End If
                If bErr_訪問介護費_I_IIと要介護度不一致 Then
                    Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_予防訪問_訪問介護費区分と要介護度の関連)
                End If
            End If

            ' ver4
            Ver4対応_サービスコード.Get_A1_ServiceCode(._s訪問介護費区分, .日割_日数, ._s有無_サービス提供責任者減算, iIs同一建物居住減算, .サービス開始_日時, .サービス終了_日時 _
                                                        , _strサービス名称 _
                                                        , _strサービスコード _
                                                        , ErrMsg4 _
                                               )
            ' The lookup's message stops construction only in message mode; in error-code mode an
            ' empty code is flagged just below instead.
            If isErrAssertなし And ErrMsg4 <> "" Then
                ErrMsg = ErrMsg4
                Exit Sub
            End If

            If "" = _strサービスコード Then
                Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービスコード)
            End If

            .サービス名称 = _strサービス名称
            .サービスコード = _strサービスコード     ' Debugの事後作成にて 2012.1.24

            Dim dtサービス開始中止日 As Date = Date.MinValue

            ' The master key is the first two characters of the service type plus the code, read
            ' on the service start date. The row's name was already set above, so the name read
            ' here only feeds the emptiness check, while the unit count becomes the row's units.
            Ver4対応_サービスコード.GetKaigoMasterNameAndTanniSu(.サービス開始_日時, Mid(.サービス種類, 1, 2) & _strサービスコード, _strサービス名称, intサービス単位数, dtサービス開始中止日)
            If "" = _strサービス名称 Then
                Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス名称取得不可)
            End If
            If 0 = intサービス単位数 Then
                Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス単位数取得不可)
            End If
            .サービス単位数 = intサービス単位数

            ' A non-zero office discount becomes the remark; for example, 5 gives "5%".
            If 0.0 <> iCash事業所情報.GetKobetuWaribiki(iサービス種類_番号) Then
                .摘要 = iCash事業所情報.GetKobetuWaribiki(iサービス種類_番号) & "%"        ' 摘要=事業所の割引率（個別　or  全サービス）
            End If

            '-----------------------------------------------------------------------------------------------
            '公費情報
            Dim 公費リスト調整済み As List(Of c請求_公費情報) = Adj公費リスト(iサービス種類_番号, i公費リスト)

            ' grid表示用集計キー（月間統計データ）
            Dim iNen As Integer = fc.d日付関係.西暦Y_Int(.サービス開始_日時)
            Dim iTuki As Integer = fc.d日付関係.西暦M_Int(.サービス開始_日時)
            Dim _日割_開始_日時 As Date = .サービス開始_日時
            Dim _日割_終了_日時 As Date = .サービス終了_日時

            ' For a pro-rated row the detail range is rebuilt from the service start's year and
            ' month and the given days, and day 0 leaves the date empty; otherwise the full
            ' service start and end are used.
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
            ' The main row's detail lines use the adjusted public-funding list, and the add-on
            ' rows below share that list.
            Call Add明細行_日付リスト(Me, _日割_開始_日時, _日割_終了_日時, , 公費リスト調整済み)
            ' The usage-form key groups rows by office, type, code and start and end time; ".1.1."
            ' marks a main row, while add-on keys use ".1.2.".
            .利用提供票用集計キー = .事業所番号 & ".1.1." & .サービス種類 & "." & .サービスコード & "." & fc.d日付関係.時間HM(サービス開始_日時, False) & "." & fc.d日付関係.時間HM(サービス終了_日時, False)
            ' The sort key puts the start and end time first and pads the pro-rating start day to
            ' two digits (day 5 becomes "05"), so rows order by time, then type number, then start
            ' day.
            .画面表示用ソートキー = "1." & fc.d日付関係.時間HM(サービス開始_日時, False) & "." & fc.d日付関係.時間HM(サービス終了_日時, False) _
                & "." & iサービス種類_番号 & "." & Format(mAdo.Null2Int(i日割_開始日), "00") & "." & .FK_事業所
            Dim strSvcCodeKubetu As String = ".1.2."

            '----------------------------------------------
            ' オプション行
            ' Obsolete この位置ではcounterなし
            Dim strオプションサービス名称 As String = ""
            '----------------------------------------------
            '新規独自オプション
            ' 初回加算
            If "2" = Mid(i有無_初回加算, 1, 1) Then                 '.s有無_初回加算=算定
                ' An add-on row uses the shared code as both name and code; its key has no time
                ' part, so rows with the same office, type and code share one key.
                strオプションサービス名称 = Code初回加算
                Me._オプション行リスト.Add(New c請求_基本(Me, strオプションサービス名称, .事業所番号 & strSvcCodeKubetu & .サービス種類 & "." & strオプションサービス名称, en.スケジュール_算定単位.月1回限度))
                ' The newest row gets detail lines over the full service dates even when the main
                ' row is pro-rated.
                Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), .サービス開始_日時, .サービス終了_日時, , 公費リスト調整済み, True)
            End If
            ' 生活機能向上
            If fc.ToInt(i生活機能向上連携加算) >= 2 Then
                strオプションサービス名称 = Code生活機能向上連携加算Ⅱ
                ' A value of 3 selects Ⅰ, while 2 or any value above 3 stays on Ⅱ; this row bills
                ' once per month.
                If fc.ToInt(i生活機能向上連携加算) = 3 Then
                    strオプションサービス名称 = Code生活機能向上連携加算Ⅰ
                End If
                Me._オプション行リスト.Add(New c請求_基本(Me, strオプションサービス名称, .事業所番号 & strSvcCodeKubetu & .サービス種類 & "." & strオプションサービス名称, en.スケジュール_算定単位.一月につき))
                Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), .サービス開始_日時, .サービス終了_日時, , 公費リスト調整済み, True)
            End If
        End With

    End Sub
    ''' <summary>
    ''' An index below zero or at or past the list size gives Nothing rather than an exception, so
    ''' with one add-on row, index 1 returns Nothing.
    ''' </summary>
    Public Overrides Function Getオプション行リスト(i行番号 As Integer) As c請求_基本
        If 0 <= i行番号 AndAlso i行番号 < _オプション行リスト.Count Then
            Return _オプション行リスト(i行番号)
        Else
            Return Nothing
        End If
    End Function
    ''' <summary>
    ''' Only the target month, service type, fee class and add-on flags are copied; the pro-rating
    ''' fields appear only in the monthly record.
    ''' </summary>
    Public Overrides Function スケジュールから週間DBデータ設定() As c週間DB_データ
        Dim _週間DB_データ As New c週間DB_データ
        _週間DB_データ._対象年月 = fc.d日付関係.西暦YM_Int(Me.サービス開始_日時)
        _週間DB_データ.対象_サービス種類 = Me.サービス種類
        With _週間DB_データ
            .対象_A1_訪問型サービス_介護費区分 = Me._s訪問介護費区分
            .対象_11_初回加算 = Me._s有無_初回加算
            .対象_XX_中山間地域事業所加算 = Me.対象_XX_中山間地域事業所
            .対象_XX_中山間地域利用者加算 = Me.対象_XX_中山間地域利用者
            .対象_11_生活機能向上連携加算 = Me._s生活機能向上連携加算
        End With
        Return _週間DB_データ
    End Function
    ''' <summary>
    ''' Places the row's start and end times of day on day i日付 of the service start's month, so a
    ''' 09:00 to 10:00 row with day 12 gives those times on the 12th; DateSerial rolls a day past
    ''' the month's end into the next month. The fee class fills both 61 fields.
    ''' </summary>
    Public Overrides Function スケジュールから月間DBデータ設定(ByVal i日付 As Integer) As c月間DB_データ
        Dim _月間DB_データ As New c月間DB_データ
        _月間DB_データ.対象_サービス種類 = Me.サービス種類
        With _月間DB_データ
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

            .対象_XX_中山間地域事業所加算 = Me.対象_XX_中山間地域事業所
            .対象_XX_中山間地域利用者加算 = Me.対象_XX_中山間地域利用者
            .対象_11_生活機能向上連携加算 = Me._s生活機能向上連携加算
        End With
        Return _月間DB_データ
    End Function

End Class
