''' <summary>
''' Builds one billing schedule entry for a day-service visit from the facility cache, the care
''' level, start and end times, and the selected additions and deductions. The constructor checks
''' the input, looks up the base service code, name and unit count, and fills in the main row's
''' remarks, dates and keys. It then adds one child billing row to _オプション行リスト for each selected
''' addition or deduction, in a fixed order. Getオプション行リスト reads those rows back by index. The two
''' Set overrides copy the stored selection flags into new weekly or monthly DB records, so the
''' entry can be saved and rebuilt later.
''' </summary>
Public Class c月間スケジュール78_地域密着型通所介護

    Inherits c請求_基本

    ''' <summary>
    ''' Shared item codes for the option rows. The constructor reads them when it builds each row,
    ''' so they must hold their values before any instance is created; an unset code gives a row
    ''' with an empty item code.
    ''' </summary>
    Public Shared Code入浴介助加算 As String
    Public Shared Code個別機能訓練加算Ⅰ As String
    Public Shared Code個別機能訓練加算Ⅱ As String
    Public Shared Code栄養改善加算 As String
    Public Shared Code口腔機能向上加算 As String

    Public Shared Code若年性認知症利用者受入加算 As String
    Public Shared Codeサービス提供体制加算Ⅰイ As String

    Public Shared Codeサービス提供体制加算Ⅰロ As String
    Public Shared Codeサービス提供体制加算Ⅱ As String
    Public Shared Codeサービス提供体制加算Ⅲ As String
    Public Shared Code中山間地域利用者加算 As String
    Public Shared Code同一建物減算 As String
    Public Shared Code送迎減算 As String
    Public Shared Code認知症加算 As String
    Public Shared Code中重度者ケア体制加算 As String
    Public Shared Code個別送迎体制強化加算 As String
    Public Shared Code入浴介助体制強化加算 As String

    Public Shared Code処遇改善加算Ⅰ As String
    Public Shared Code処遇改善加算Ⅱ As String
    Public Shared Code処遇改善加算Ⅲ As String
    Public Shared Code処遇改善加算Ⅳ As String
    Public Shared Code処遇改善加算Ⅴ As String
    Public Shared Code処遇改善加算Ⅰ_H2903 As String
    Public Shared Code処遇改善加算Ⅱ_H2903 As String
    Public Shared Code処遇改善加算Ⅲ_H2903 As String
    Public Shared Code処遇改善加算Ⅳ_H2903 As String
    Public Shared Code生活相談員配置等加算 As String
    Public Shared Code生活機能向上連携加算 As String
    Public Shared Code生活機能向上連携加算２ As String
    Public Shared Code栄養スクリーニング加算 As String
    Public Shared CodeADL維持等加算Ⅰ As String
    Public Shared CodeADL維持等加算Ⅱ As String

    Public Shared Code共生型サービス生活 As String
    Public Shared Code共生型サービス自立 As String
    Public Shared Code共生型サービス児童 As String
    Public Shared Code共生型サービスデイ As String

    Public Shared Code特定処遇改善加算Ⅰ As String
    Public Shared Code特定処遇改善加算Ⅱ As String

    ''' <summary>
    ''' Raw selection strings as the caller passed them. Most are tested only by their first
    ''' character (for example "2" means the addition is taken); the 認知症, 中重度者, 個別送迎 and 入浴介助体制
    ''' flags go through cVal.Isあり instead.
    ''' </summary>
    Public _s有無_日常生活上の世話 As String = ""

    Public _s有無_入浴介助 As String = ""
    Public _s有無_機能訓練 As String = ""
    Public _s有無_栄養マネジメント As String = ""
    Public _s有無_口腔機能向上 As String = ""
    Public _s有無_認知症加算 As String = ""
    Public _s有無_中重度者ケア体制加算 As String = ""
    Public _s有無_個別送迎体制強化加算 As String = ""
    Public _s有無_入浴介助体制強化加算 As String = ""

    Public _s生活機能向上連携加算 As String = ""

    Public _s生活相談員配置等加算 As String = ""
    Public _s栄養スクリーニング加算 As String = ""
    Public _sADL維持等加算 As String = ""
    ''' <summary>
    ''' The ADL value text goes into the 摘要 (remarks) of either the main row or the ADL Ⅱ row,
    ''' depending on the ADL flag. Both it and the measured date are copied into monthly records.
    ''' </summary>
    Public _sADL維持等加算_摘要_ADL値 As String = ""
    Public _sADL維持等加算_摘要_ADL値測定日 As Date = Nothing

    Public _週間データ用_曜日 As String = ""

    ''' <summary>
    ''' Child billing rows for additions and deductions, in the order the constructor checks them.
    ''' Getオプション行リスト indexes into this list.
    ''' </summary>
    Public _オプション行リスト As New List(Of c請求_基本)

    Public Sub New(ByVal iサービス種類_番号 As Integer, ByVal isErrAssertなし As Boolean, ByVal i更新キー As String,
                   iCash事業所情報 As cCashJigyosyo, ByVal i公費リスト As List(Of c請求_公費情報), ByVal iサービス開始_日時 As Date, ByVal iサービス終了_日時 As Date, ByVal i対象日_要介護度 As String,
                   ByVal i有無_日常生活上の世話 As String, ByVal i有無_入浴介助 As String, ByVal i有無_機能訓練 As String, ByVal i有無_栄養マネジメント As String, ByVal i有無_口腔機能向上 As String,
                   ByVal i認知症加算 As String, ByVal i中重度者ケア体制加算 As String, ByVal i個別送迎体制強化加算 As String, ByVal i入浴介助体制強化加算 As String,
                   ByVal i減算区分 As String, ByVal iサービス提供体制強化加算 As String, ByVal iIs中山間地域利用者 As Boolean, ByVal iIs若年性認知症受入加算 As Boolean, ByVal i送迎減算 As en.送迎減算, ByVal i処遇改善加算 As String,
                   ByVal i生活相談員配置等加算 As String, ByVal i生活機能向上連携加算 As String, ByVal i栄養スクリーニング加算 As String, ByVal iADL維持等加算 As String, ByVal iADL値 As String, ByVal iADL値測定日 As Date, ByVal i共生型 As String,
                  ByVal iIs同一建物居住減算 As Boolean, ByVal iFK_利用者 As String, ByVal i特定処遇改善加算 As String, Optional ByVal iList月間DB_データ As List(Of c月間DB_データ) = Nothing)


        ' Most base fields come straight from the facility cache. The address is the four address
        ' parts joined with no separator. The discount and the special-area addition are looked up
        ' by service-type number.
        MyBase.New(i更新キー, iCash事業所情報.PK_サービス事業者, iCash事業所情報.事業所番号, iCash事業所情報.地域区分, iCash事業所情報.事業区分, iCash事業所情報.GetMeisyoByService, iCash事業所情報.GetKobetuMeisyo(iサービス種類_番号), iCash事業所情報.名称, iCash事業所情報.住所_郵便番号, iCash事業所情報.住所_都道府県 & iCash事業所情報.住所_市区町村 & iCash事業所情報.住所_その他 & iCash事業所情報.住所_その他2, iCash事業所情報.TEL, iCash事業所情報.FAX, iCash事業所情報.GetKobetuWaribiki(iサービス種類_番号), i減算区分, iCash事業所情報.GetKobetuTokutiKasan(iサービス種類_番号), False, iIs中山間地域利用者, iサービス提供体制強化加算, iIs若年性認知症受入加算, i処遇改善加算, i特定処遇改善加算, iIs同一建物居住減算, i送迎減算, "", CStr(iサービス種類_番号), iFK_利用者, iサービス開始_日時, "", Date.MinValue, Nothing, -2147483648)



        Dim サービス種類名称01 As String = c請求_基本.Getサービス種類名称(iサービス種類_番号, en.Getサービス種類名称_オプション.番号つき, False)

        ' Start and end times, like the flags below, are stored before any validation. Even when
        ' the constructor exits early, the weekly and monthly conversion methods still have this
        ' data.
        Me.サービス開始_日時 = iサービス開始_日時
        Me.サービス終了_日時 = iサービス終了_日時

        Dim サービス名称 As String = ""
        Dim サービスコード As String = ""

        Dim wore As String = ""
        Dim s単位数 As Integer = 0
        Dim si As String = ""


        Me._s有無_日常生活上の世話 = i有無_日常生活上の世話
        Me._s有無_入浴介助 = i有無_入浴介助
        Me._s有無_機能訓練 = i有無_機能訓練
        Me._s有無_栄養マネジメント = i有無_栄養マネジメント
        Me._s有無_口腔機能向上 = i有無_口腔機能向上
        Me._s有無_認知症加算 = i認知症加算
        Me._s有無_中重度者ケア体制加算 = i中重度者ケア体制加算
        Me._s有無_個別送迎体制強化加算 = i個別送迎体制強化加算
        Me._s有無_入浴介助体制強化加算 = i入浴介助体制強化加算

        Me._s生活相談員配置等加算 = i生活相談員配置等加算
        Me._s生活機能向上連携加算 = i生活機能向上連携加算
        Me._s栄養スクリーニング加算 = i栄養スクリーニング加算
        Me._sADL維持等加算 = iADL維持等加算
        Me._sADL維持等加算_摘要_ADL値 = iADL値
        Me._sADL維持等加算_摘要_ADL値測定日 = iADL値測定日

        Me._s共生型 = i共生型

        Me.ErrMsg = ""

        '要介護度
        If i対象日_要介護度 <> "要介護１" And i対象日_要介護度 <> "要介護２" And i対象日_要介護度 <> "要介護３" And i対象日_要介護度 <> "要介護４" And i対象日_要介護度 <> "要介護５" Then
            ' Only the five exact strings 要介護１ to 要介護５ (full-width digits) pass this check. Any
            ' other value sets an error code but construction goes on.
            Me.Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_要介護度)
        End If

        ' The facility counts as unspecified when its key is the empty string. The end time counts
        ' as missing when it is null or is not later than the start.
        Dim is事業所未指定 As Boolean = "" = iCash事業所情報.PK_サービス事業者
        Dim is開始時間未入力 As Boolean = FCLib.mAdo.isNullDate(iサービス開始_日時)
        Dim is終了時間未入力 As Boolean = FCLib.mAdo.isNullDate(iサービス終了_日時) OrElse iサービス開始_日時 >= iサービス終了_日時
        ' With isErrAssertなし set, the first failed check writes ErrMsg and leaves the constructor,
        ' so no code, units or option rows are built. Otherwise every failure only records an
        ' error code and construction continues.
        If isErrAssertなし Then
            If is事業所未指定 Then
                Me.ErrMsg = "事業所を指定してください"
                Exit Sub
            End If
            If is開始時間未入力 Then
                Me.ErrMsg = "開始時間を指定してください"
                Exit Sub
            End If
            If is終了時間未入力 Then
                Me.ErrMsg = "終了時間を指定してください"
                Exit Sub
            End If
        Else
            If is事業所未指定 Then Me.Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_事業所未指定)
            If is開始時間未入力 Then Me.Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス開始_日時)
            If is終了時間未入力 Then Me.Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス終了_日時)
        End If


        ' Fetches the cached facility record again by its key, here only to pass its facility-type
        ' value to the service-code lookup.
        Dim si事業所情報 As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(iCash事業所情報.PK_サービス事業者)


        ' The second argument is True when the daily-care flag is empty or starts with "2". The
        ' call fills サービス名称, サービスコード and the message si, which are all read right after.
        Ver4対応_サービスコード.Get_78_ServiceCode(Me.対象_XX_減算指定, "" = Me._s有無_日常生活上の世話 OrElse "2" = Mid(Me._s有無_日常生活上の世話, 1, 1), i対象日_要介護度, Me.サービス開始_日時, Me.サービス終了_日時,
                                                  サービス名称, サービスコード, si, si事業所情報.詳細_78_通所介護_施設区分())

        ' A message from the code lookup stops construction only in assert mode. Otherwise an
        ' empty code is caught just below as an error code.
        If isErrAssertなし And si <> "" Then
            Me.ErrMsg = si
            Exit Sub
        End If

        If "" = サービスコード Then
            Me.Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービスコード)
        End If
        Me.サービス名称 = サービス名称
        Me.サービスコード = サービスコード

        ' Looks up the master name and unit count by service type plus code, using the start date.
        ' Me.サービス名称 was already set from the earlier lookup, so this name is used only for the
        ' missing-name check.
        Ver4対応_サービスコード.GetKaigoMasterNameAndTanniSu(Me.サービス開始_日時, Me.サービス種類 & サービスコード, サービス名称, s単位数, Nothing)
        If "" = サービス名称 Then Me.Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス名称取得不可)
        If 0 = s単位数 Then Me.Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス単位数取得不可)
        Me.サービス単位数 = s単位数

        '摘要
        Me.摘要 = ""
        ' When the ADL flag starts with "3", the ADL value goes on the ADL Ⅱ option row below
        ' instead of the main row.
        If "3" <> Mid(Me._sADL維持等加算, 1, 1) AndAlso Not String.IsNullOrEmpty(Me._sADL維持等加算_摘要_ADL値) Then
            Me.摘要 = Me._sADL維持等加算_摘要_ADL値
        End If
        Dim s割引率 As String = ""
        ' A nonzero discount is added to the remarks as a percentage, after a "/" if text is
        ' already there. For example, ADL value "X" and a discount of 10 give "X/10%"; with no ADL
        ' value the remarks are just "10%".
        If Not iCash事業所情報.GetKobetuWaribiki(iサービス種類_番号) = 0 Then
            s割引率 = iCash事業所情報.GetKobetuWaribiki(iサービス種類_番号) & "%"
            If Not String.IsNullOrEmpty(s割引率) Then
                Me.摘要 = Me.摘要 & If(String.IsNullOrEmpty(Me.摘要), String.Empty, "/") & s割引率
            End If
        End If
        '公費を使って請求するか              給付率を換算して単位数に反映

        Dim si公費リスト2 As List(Of c請求_公費情報) = c請求_基本.Adj公費リスト(iサービス種類_番号, i公費リスト)


        c請求_基本.Add明細行_日付リスト(Me, Me.サービス開始_日時, サービス終了_日時, -2147483648, si公費リスト2)
        ' The aggregation key is facility number, ".1.1.", service type, code, then start and end
        ' times. Option rows use ".2.5." in the same position, so main and option rows never share
        ' a key.
        Me.利用提供票用集計キー = Me.事業所番号 & ".1.1." & Me.サービス種類 & "." & Me.サービスコード & "." & FCLib.fc.d日付関係.時間HM(サービス開始_日時) & "." & FCLib.fc.d日付関係.時間HM(サービス終了_日時)
        Me.画面表示用ソートキー = "1." & FCLib.fc.d日付関係.時間HM(サービス開始_日時) & "." & FCLib.fc.d日付関係.時間HM(サービス終了_日時) & "." & iサービス種類_番号 & "." & Me.FK_事業所 & "." & Me.サービスコード

        ' Each option row below follows the same steps. A child row is made with this entry as its
        ' parent, its item code, the key facility number & ".2.5." & service type & "." & code,
        ' and a counting unit. Then detail dates are added to the row just appended, and its
        ' remarks are set to the discount text.
        Dim ck_sゴメ As String = ".2.5."
        Dim sHimoku01 = ""


        '個別機能訓練加算
        If "3" = Mid(Me._s有無_機能訓練, 1, 1) OrElse "5" = Mid(Me._s有無_機能訓練, 1, 1) Then
            sHimoku01 = Code個別機能訓練加算Ⅰ
            Me._オプション行リスト.Add(New c請求_基本(Me, sHimoku01, Me.事業所番号 & ck_sゴメ & Me.サービス種類 & "." & sHimoku01, en.スケジュール_算定単位.一回につき))
            c請求_基本.Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, -2147483648, si公費リスト2)
            Me._オプション行リスト(Me._オプション行リスト.Count - 1).摘要 = s割引率

        End If
        If "4" = Mid(Me._s有無_機能訓練, 1, 1) OrElse "5" = Mid(Me._s有無_機能訓練, 1, 1) Then
            sHimoku01 = Code個別機能訓練加算Ⅱ
            Me._オプション行リスト.Add(New c請求_基本(Me, sHimoku01, Me.事業所番号 & ck_sゴメ & Me.サービス種類 & "." & sHimoku01, en.スケジュール_算定単位.一回につき))
            c請求_基本.Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, -2147483648, si公費リスト2)
            Me._オプション行リスト(Me._オプション行リスト.Count - 1).摘要 = s割引率

        End If
        If "2" = Mid(Me._s有無_入浴介助, 1, 1) Then
            sHimoku01 = Code入浴介助加算
            Me._オプション行リスト.Add(New c請求_基本(Me, sHimoku01, Me.事業所番号 & ck_sゴメ & Me.サービス種類 & "." & sHimoku01, en.スケジュール_算定単位.一回につき))
            c請求_基本.Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, -2147483648, si公費リスト2)
            Me._オプション行リスト(Me._オプション行リスト.Count - 1).摘要 = s割引率

        End If
        If "2" = Mid(Me._s有無_栄養マネジメント, 1, 1) Then
            sHimoku01 = Code栄養改善加算
            ' Nutrition improvement and, below, oral function are counted as at most twice a
            ' month, not once per visit.
            Me._オプション行リスト.Add(New c請求_基本(Me, sHimoku01, Me.事業所番号 & ck_sゴメ & Me.サービス種類 & "." & sHimoku01, en.スケジュール_算定単位.月2回限度))
            c請求_基本.Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, -2147483648, si公費リスト2)
            Me._オプション行リスト(Me._オプション行リスト.Count - 1).摘要 = s割引率

        End If
        If "2" = Mid(Me._s有無_口腔機能向上, 1, 1) Then
            sHimoku01 = Code口腔機能向上加算
            Me._オプション行リスト.Add(New c請求_基本(Me, sHimoku01, Me.事業所番号 & ck_sゴメ & Me.サービス種類 & "." & sHimoku01, en.スケジュール_算定単位.月2回限度))
            c請求_基本.Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, -2147483648, si公費リスト2)
            Me._オプション行リスト(Me._オプション行リスト.Count - 1).摘要 = s割引率

        End If

        '若年性認知症利用者受入加算
        If "2" = Mid(Me.対象_XX_若年性認知症利用者受入加算, 1, 1) Then
            sHimoku01 = Code若年性認知症利用者受入加算
            Me._オプション行リスト.Add(New c請求_基本(Me, sHimoku01, Me.事業所番号 & ck_sゴメ & Me.サービス種類 & "." & sHimoku01, en.スケジュール_算定単位.一回につき))
            c請求_基本.Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, -2147483648, si公費リスト2)
            Me._オプション行リスト(Me._オプション行リスト.Count - 1).摘要 = s割引率

        End If

        If "2" = Mid(Me._s生活相談員配置等加算, 1, 1) Then
            sHimoku01 = Code生活相談員配置等加算
            Me._オプション行リスト.Add(New c請求_基本(Me, sHimoku01, Me.事業所番号 & ck_sゴメ & Me.サービス種類 & "." & sHimoku01, en.スケジュール_算定単位.一回につき))
            c請求_基本.Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, -2147483648, si公費リスト2)
            Me._オプション行リスト(Me._オプション行リスト.Count - 1).摘要 = s割引率

        End If

        If "2" = Mid(Me._s生活機能向上連携加算, 1, 1) Then
            sHimoku01 = Code生活機能向上連携加算
            ' The second code is used when any monthly record has the first two characters of this
            ' service type, the same facility, and a training flag whose integer value is at least
            ' 2. With no monthly list, the first code is kept.
            If Not iList月間DB_データ Is Nothing AndAlso iList月間DB_データ.Any(Function(d As c月間DB_データ)
                                                                           Return d.サービス種類 = Left(Me.サービス種類, 2) AndAlso
                                                                                  d.FK_サービス事業所 = Me.FK_事業所 AndAlso
                                                                             FCLib.fc.ToInt(d.対象_78_機能訓練) >= 2
                                                                       End Function) Then
                sHimoku01 = Code生活機能向上連携加算２
            End If
            ' This row is counted once a month.
            Me._オプション行リスト.Add(New c請求_基本(Me, sHimoku01, Me.事業所番号 & ck_sゴメ & Me.サービス種類 & "." & sHimoku01, en.スケジュール_算定単位.一月につき))
            c請求_基本.Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, -2147483648, si公費リスト2)
            Me._オプション行リスト(Me._オプション行リスト.Count - 1).摘要 = s割引率

        End If
        If "2" = Mid(Me._s栄養スクリーニング加算, 1, 1) Then
            sHimoku01 = Code栄養スクリーニング加算
            ' Nutrition screening is counted at most once a month.
            Me._オプション行リスト.Add(New c請求_基本(Me, sHimoku01, Me.事業所番号 & ck_sゴメ & Me.サービス種類 & "." & sHimoku01, en.スケジュール_算定単位.月1回限度))
            c請求_基本.Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, -2147483648, si公費リスト2)
            Me._オプション行リスト(Me._オプション行リスト.Count - 1).摘要 = s割引率

        End If
        If "2" = Mid(Me._sADL維持等加算, 1, 1) Then
            sHimoku01 = CodeADL維持等加算Ⅰ
            Me._オプション行リスト.Add(New c請求_基本(Me, sHimoku01, Me.事業所番号 & ck_sゴメ & Me.サービス種類 & "." & sHimoku01, en.スケジュール_算定単位.一月につき))
            c請求_基本.Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, -2147483648, si公費リスト2)
            Me._オプション行リスト(Me._オプション行リスト.Count - 1).摘要 = s割引率

        End If
        ' ADL Ⅱ sets its remarks to the ADL value, if there is one, then adds the discount after a
        ' "/". For example, value "A" and a discount of 5 give "A/5%".
        If "3" = Mid(Me._sADL維持等加算, 1, 1) Then
            sHimoku01 = CodeADL維持等加算Ⅱ
            Me._オプション行リスト.Add(New c請求_基本(Me, sHimoku01, Me.事業所番号 & ck_sゴメ & Me.サービス種類 & "." & sHimoku01, en.スケジュール_算定単位.一月につき))
            c請求_基本.Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, -2147483648, si公費リスト2)
            If Not String.IsNullOrEmpty(Me._sADL維持等加算_摘要_ADL値) Then
                Me._オプション行リスト(Me._オプション行リスト.Count - 1).摘要 = Me._sADL維持等加算_摘要_ADL値
            End If
            If Not String.IsNullOrEmpty(s割引率) Then
                Me._オプション行リスト(Me._オプション行リスト.Count - 1).摘要 = Me._オプション行リスト(Me._オプション行リスト.Count - 1).摘要 & If(String.IsNullOrEmpty(Me._オプション行リスト(Me._オプション行リスト.Count - 1).摘要), String.Empty, "/") & s割引率
            End If
        End If

        'サービス提供体制強化_
        '1)なし     -
        '2)加算Ⅰロ  Codeサービス提供体制加算Ⅰロ
        '3)加算Ⅱ    Codeサービス提供体制加算Ⅱ
        '4)加算Ⅲ    Codeサービス提供体制加算Ⅲ
        '5)加算Ⅰイ  Codeサービス提供体制加算Ⅰイ

        'サービス提供体制強化加算 加算Ⅰイ
        If "5" = Mid(Me.対象_XX_サービス提供体制強化, 1, 1) Then
            ' The ADL rows are monthly, but each service-provision level produces a per-visit row.
            ' Only one level can match, because a single first character is tested.
            sHimoku01 = Codeサービス提供体制加算Ⅰイ
            Me._オプション行リスト.Add(New c請求_基本(Me, sHimoku01, Me.事業所番号 & ck_sゴメ & Me.サービス種類 & "." & sHimoku01, en.スケジュール_算定単位.一回につき))
            c請求_基本.Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, -2147483648, si公費リスト2)
            Me._オプション行リスト(Me._オプション行リスト.Count - 1).摘要 = s割引率


        End If

        'サービス提供体制強化加算 加算Ⅰロ
        If "2" = Mid(Me.対象_XX_サービス提供体制強化, 1, 1) Then
            sHimoku01 = Codeサービス提供体制加算Ⅰロ
            Me._オプション行リスト.Add(New c請求_基本(Me, sHimoku01, Me.事業所番号 & ck_sゴメ & Me.サービス種類 & "." & sHimoku01, en.スケジュール_算定単位.一回につき))
            c請求_基本.Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, -2147483648, si公費リスト2)
            Me._オプション行リスト(Me._オプション行リスト.Count - 1).摘要 = s割引率

        End If

        If "3" = Mid(Me.対象_XX_サービス提供体制強化, 1, 1) Then
            sHimoku01 = Codeサービス提供体制加算Ⅱ
            Me._オプション行リスト.Add(New c請求_基本(Me, sHimoku01, Me.事業所番号 & ck_sゴメ & Me.サービス種類 & "." & sHimoku01, en.スケジュール_算定単位.一回につき))
            c請求_基本.Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, -2147483648, si公費リスト2)
            Me._オプション行リスト(Me._オプション行リスト.Count - 1).摘要 = s割引率

        End If
        If "4" = Mid(Me.対象_XX_サービス提供体制強化, 1, 1) Then
            sHimoku01 = Codeサービス提供体制加算Ⅲ
            Me._オプション行リスト.Add(New c請求_基本(Me, sHimoku01, Me.事業所番号 & ck_sゴメ & Me.サービス種類 & "." & sHimoku01, en.スケジュール_算定単位.一回につき))
            c請求_基本.Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, -2147483648, si公費リスト2)
            Me._オプション行リスト(Me._オプション行リスト.Count - 1).摘要 = s割引率

        End If

        ' These four flags are tested with cVal.Isあり rather than a first-character code.
        If cVal.Isあり(Me._s有無_認知症加算) Then
            sHimoku01 = Code認知症加算
            Me._オプション行リスト.Add(New c請求_基本(Me, sHimoku01, Me.事業所番号 & ck_sゴメ & Me.サービス種類 & "." & sHimoku01, en.スケジュール_算定単位.一回につき))
            c請求_基本.Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, -2147483648, si公費リスト2)
            Me._オプション行リスト(Me._オプション行リスト.Count - 1).摘要 = s割引率
        End If

        If cVal.Isあり(Me._s有無_中重度者ケア体制加算) Then
            sHimoku01 = Code中重度者ケア体制加算
            Me._オプション行リスト.Add(New c請求_基本(Me, sHimoku01, Me.事業所番号 & ck_sゴメ & Me.サービス種類 & "." & sHimoku01, en.スケジュール_算定単位.一回につき))
            c請求_基本.Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, -2147483648, si公費リスト2)
            Me._オプション行リスト(Me._オプション行リスト.Count - 1).摘要 = s割引率
        End If

        If cVal.Isあり(Me._s有無_個別送迎体制強化加算) Then
            sHimoku01 = Code個別送迎体制強化加算
            Me._オプション行リスト.Add(New c請求_基本(Me, sHimoku01, Me.事業所番号 & ck_sゴメ & Me.サービス種類 & "." & sHimoku01, en.スケジュール_算定単位.一回につき))
            c請求_基本.Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, -2147483648, si公費リスト2)
            Me._オプション行リスト(Me._オプション行リスト.Count - 1).摘要 = s割引率
        End If

        If cVal.Isあり(Me._s有無_入浴介助体制強化加算) Then
            sHimoku01 = Code入浴介助体制強化加算
            Me._オプション行リスト.Add(New c請求_基本(Me, sHimoku01, Me.事業所番号 & ck_sゴメ & Me.サービス種類 & "." & sHimoku01, en.スケジュール_算定単位.一回につき))
            c請求_基本.Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, -2147483648, si公費リスト2)
            Me._オプション行リスト(Me._オプション行リスト.Count - 1).摘要 = s割引率
        End If

        ' All three transport cases share this code. Their rows get no discount in the remarks.
        sHimoku01 = Code送迎減算


        ' For both pickup and drop-off, detail dates are added twice to the same row, once per
        ' direction. Pickup only or drop-off only adds them once.
        If en.送迎減算.送迎 = Me.val通所_送迎減算 Then
            Me._オプション行リスト.Add(New c請求_基本(Me, sHimoku01, Me.事業所番号 & ck_sゴメ & Me.サービス種類 & "." & sHimoku01, en.スケジュール_算定単位.一回につき))
            c請求_基本.Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, -2147483648, si公費リスト2)
            c請求_基本.Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, -2147483648, si公費リスト2)
        End If
        If en.送迎減算.迎えのみ = Me.val通所_送迎減算 Then
            Me._オプション行リスト.Add(New c請求_基本(Me, sHimoku01, Me.事業所番号 & ck_sゴメ & Me.サービス種類 & "." & sHimoku01, en.スケジュール_算定単位.一回につき))
            c請求_基本.Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, -2147483648, si公費リスト2)
        End If
        If en.送迎減算.送りのみ = Me.val通所_送迎減算 Then
            Me._オプション行リスト.Add(New c請求_基本(Me, sHimoku01, Me.事業所番号 & ck_sゴメ & Me.サービス種類 & "." & sHimoku01, en.スケジュール_算定単位.一回につき))
            c請求_基本.Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, -2147483648, si公費リスト2)
        End If

        ' The same-building deduction keeps a direct reference to its row instead of indexing the
        ' list's last element. It also gets no discount in the remarks.
        If "2" = Mid(Me.対象_XX_同一建物居住減算, 1, 1) Then
            sHimoku01 = Code同一建物減算
            Dim wk As c請求_基本 = New c請求_基本(Me, sHimoku01, Me.事業所番号 & ck_sゴメ & Me.サービス種類 & "." & sHimoku01, en.スケジュール_算定単位.一回につき)
            Me._オプション行リスト.Add(wk)
            c請求_基本.Add明細行_日付リスト(wk, Me.サービス開始_日時, Me.サービス終了_日時, -2147483648, si公費リスト2)
        End If

    End Sub

    ''' <summary>
    ''' Index 0 is the first option row the constructor added. A negative or past-end index returns
    ''' Nothing instead of throwing.
    ''' </summary>
    Public Overrides Function Getオプション行リスト(ByVal i行番号 As Integer) As c請求_基本
        If 0 <= i行番号 AndAlso i行番号 < Me._オプション行リスト.Count Then
            Return Me._オプション行リスト(i行番号)
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Copies the selection flags into a new weekly record. Unlike the monthly version, it carries
    ''' no times, ADL value or measured date.
    ''' </summary>
    Public Overrides Function スケジュールから週間DBデータ設定() As c週間DB_データ
        Dim week As New c週間DB_データ
        week.対象_サービス種類 = Me.サービス種類

        With Me
            week.対象_XX_同一建物居住減算 = .対象_XX_同一建物居住減算
            week.対象_通所_入浴 = ._s有無_入浴介助
            week.対象_78_機能訓練 = ._s有無_機能訓練
            week.対象_通所_栄養改善サービス = ._s有無_栄養マネジメント
            week.対象_通所_口腔機能向上 = ._s有無_口腔機能向上
            week.対象_78_認知症加算 = ._s有無_認知症加算
            week.対象_78_中重度者ケア体制加算 = ._s有無_中重度者ケア体制加算
            week.対象_78_個別送迎体制強化加算 = ._s有無_個別送迎体制強化加算
            week.対象_78_入浴介助体制強化加算 = ._s有無_入浴介助体制強化加算
            week.対象_XX_サービス提供体制強化加算 = .対象_XX_サービス提供体制強化
            week.対象_XX_若年性認知症利用者受入加算 = .対象_XX_若年性認知症利用者受入加算

            week.対象_XX_中山間地域利用者加算 = .対象_XX_中山間地域利用者
            week.対象_78_生活相談員配置等加算 = ._s生活相談員配置等加算
            week.対象_XX_生活機能向上連携加算 = ._s生活機能向上連携加算
            week.対象_XX_栄養スクリーニング加算 = ._s栄養スクリーニング加算
            week.対象_78_ADL維持等加算 = ._sADL維持等加算
            week.対象_78_共生型 = ._s共生型
        End With
        Return week
    End Function
    ''' <summary>
    ''' Rebuilds this entry as a monthly record for day i日付 of the start time's year and month,
    ''' keeping the start and end times of day. DateSerial rolls an overflowing day forward, so day
    ''' 31 in a 30-day month becomes the 1st of the next month.
    ''' </summary>
    Public Overrides Function スケジュールから月間DBデータ設定(ByVal i日付 As Integer) As c月間DB_データ
        Dim db_month As New c月間DB_データ

        db_month.対象_サービス種類 = Me.サービス種類
        With db_month
            Dim nendo As Integer = FCLib.fc.d日付関係.西暦Y_Int(Me.サービス開始_日時)
            Dim Tuki As Integer = FCLib.fc.d日付関係.西暦M_Int(Me.サービス開始_日時)
            Dim Jikan As String = ""

            Jikan = FCLib.fc.d日付関係.時間HM(Me.サービス開始_日時)
            .サービス開始日時 = FCLib.DateJp.CDate(DateSerial(nendo, Tuki, i日付) & " " & Jikan)

            Jikan = FCLib.fc.d日付関係.時間HM(Me.サービス終了_日時)
            .サービス終了日時 = FCLib.DateJp.CDate(DateSerial(nendo, Tuki, i日付) & " " & Jikan)

            .対象_XX_同一建物居住減算 = Me.対象_XX_同一建物居住減算
            .対象_通所_入浴 = Me._s有無_入浴介助
            .対象_78_機能訓練 = Me._s有無_機能訓練
            .対象_通所_栄養改善サービス = Me._s有無_栄養マネジメント
            .対象_通所_口腔機能向上 = Me._s有無_口腔機能向上
            .対象_78_認知症加算 = Me._s有無_認知症加算
            .対象_78_中重度者ケア体制加算 = Me._s有無_中重度者ケア体制加算
            .対象_78_個別送迎体制強化加算 = Me._s有無_個別送迎体制強化加算
            .対象_78_入浴介助体制強化加算 = Me._s有無_入浴介助体制強化加算
            .対象_XX_サービス提供体制強化加算 = Me.対象_XX_サービス提供体制強化
            .対象_XX_若年性認知症利用者受入加算 = Me.対象_XX_若年性認知症利用者受入加算

            .対象_XX_中山間地域利用者加算 = Me.対象_XX_中山間地域利用者
            .対象_78_生活相談員配置等加算 = Me._s生活相談員配置等加算
            .対象_XX_生活機能向上連携加算 = Me._s生活機能向上連携加算
            .対象_XX_栄養スクリーニング加算 = Me._s栄養スクリーニング加算
            .対象_78_ADL維持等加算 = Me._sADL維持等加算
            ' The ADL value and measured date are stored here so the remarks can be rebuilt from
            ' the monthly record.
            .対象_通所_ADL値 = Me._sADL維持等加算_摘要_ADL値
            .対象_通所_ADL値測定日 = Me._sADL維持等加算_摘要_ADL値測定日
            .対象_78_共生型 = Me._s共生型
        End With
        Return db_month
    End Function


End Class
