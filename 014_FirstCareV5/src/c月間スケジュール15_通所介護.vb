''' <summary>
''' Builds one day-service schedule entry: it checks the inputs, resolves the main service code and
''' unit count, and then adds one child billing row to _オプション行リスト for each add-on or reduction that
''' its flags select. The constructor does all of this work, and each option row is created with Me
''' as its first argument and receives the same start and end times and adjusted 公費 list. Most flags
''' are tested only on their first character through Mid(flag, 1, 1), so a value such as "2..." and
''' a bare "2" act the same. The Shared Code fields are read when option rows are built but are
''' never assigned in this class, so they must be filled before any instance is constructed.
''' Getオプション行リスト exposes the built rows by index, and the two Set methods copy the flag strings back
''' into weekly or monthly DB data objects.
''' </summary>
Public Class c月間スケジュール15_通所介護
    Inherits c請求_基本

    ''' <summary>
    ''' Shared add-on codes. Because they are Shared, every instance reads the same values, and a
    ''' String left unassigned is Nothing, which the constructor would pass on as the option row's
    ''' code and key part.
    ''' </summary>
    Public Shared Code入浴介助加算 As String
    Public Shared Code個別機能訓練加算Ⅰ As String
    Public Shared Code個別機能訓練加算Ⅱ As String
    Public Shared Code栄養改善加算 As String
    Public Shared Code口腔機能向上加算 As String
    Public Shared Code若年性認知症利用者受入加算 As String

    ''' <summary>
    ''' Only one of these four can be chosen for an entry, because the constructor selects it from
    ''' the single first character of 対象_XX_サービス提供体制強化.
    ''' </summary>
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
    Public Shared Code生活機能向上連携加算１ As String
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
    ''' Selection flags kept as strings exactly as received. The constructor decides on their first
    ''' character or through cVal.Isあり, and the two Set methods copy them unchanged into DB data.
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
    ''' <summary>
    ''' Unlike the _s有無_ fields above, these three and the ADL field are also copied into the weekly
    ''' and monthly data under 対象_XX_ or 対象_15_ names.
    ''' </summary>
    Public _s生活機能向上連携加算 As String = ""
    Public _s生活相談員配置等加算 As String = ""
    Public _s栄養スクリーニング加算 As String = ""
    Public _sADL維持等加算 As String = ""
    ''' <summary>
    ''' This text becomes the main row's 摘要 unless the ADL flag starts with "3", in which case it
    ''' goes onto the ADL維持等加算Ⅱ option row instead.
    ''' </summary>
    Public _sADL維持等加算_摘要_ADL値 As String = ""
    ''' <summary>
    ''' Only the monthly data copy carries this date; the constructor and the weekly copy never read
    ''' it.
    ''' </summary>
    Public _sADL維持等加算_摘要_ADL値測定日 As Date = Nothing
    Public _週間データ用_曜日 As String = ""
    ''' <summary>
    ''' Child rows in the order the constructor adds them. Callers reach them by position through
    ''' Getオプション行リスト.
    ''' </summary>
    Public _オプション行リスト As New List(Of c請求_基本)

    ''' <summary>
    ''' Start times on or after this constant trigger the 施設区分 check that rejects certain facility
    ''' classes.
    ''' </summary>
    Private Const 地域密着通所_開始年月 As Date = #4/1/2016#

    ''' <summary>
    ''' Fills the base with facility data, then validates and prices the main service. Each flagged
    ''' add-on then becomes its own option row. When isErrAssertなし is True, the first failure sets
    ''' ErrMsg and returns early, which leaves the object only partly built. Otherwise the failures
    ''' are recorded through Set請求_基本_エラーコード and construction continues. iList月間DB_データ matters only
    ''' when choosing between the two 生活機能向上連携 codes.
    ''' </summary>
    Sub New(iサービス種類_番号 As Integer, isErrAssertなし As Boolean, i更新キー As String,
            iCash事業所情報 As cCashJigyosyo, i公費リスト As List(Of c請求_公費情報),
            iサービス開始_日時 As Date, iサービス終了_日時 As Date,
            i対象日_要介護度 As String, i有無_日常生活上の世話 As String,
            i有無_入浴介助 As String, i有無_機能訓練 As String,
            i有無_栄養マネジメント As String, i有無_口腔機能向上 As String, i認知症加算 As String, i中重度者ケア体制加算 As String,
            i個別送迎体制強化加算 As String, i入浴介助体制強化加算 As String,
            i減算区分 As String, iサービス提供体制強化加算 As String,
            iIs中山間地域利用者 As Boolean,
            iIs若年性認知症受入加算 As Boolean,
            i送迎減算 As en.送迎減算,
            i処遇改善加算 As String,
            i生活相談員配置等加算 As String, i生活機能向上連携加算 As String, i栄養スクリーニング加算 As String,
            iADL維持等加算 As String, iADL値 As String, iADL値測定日 As Date,
            i共生型 As String, iIs同一建物居住減算 As Boolean, iFK_サテライト As Integer,
            i特定処遇改善加算 As String,
            Optional iList月間DB_データ As List(Of c月間DB_データ) = Nothing)

        ' The address is passed as one string joined from prefecture, city and the two other
        ' parts, with no separators. Discount and 特地加算 values are looked up per service type
        ' number.
        MyBase.New(i更新キー, iCash事業所情報.PK_サービス事業者,
                   iCash事業所情報.事業所番号, iCash事業所情報.地域区分, iCash事業所情報.事業区分,
                   iCash事業所情報.GetMeisyoByService, iCash事業所情報.GetKobetuMeisyo(iサービス種類_番号), iCash事業所情報.名称,
                   iCash事業所情報.住所_郵便番号, iCash事業所情報.住所_都道府県 & iCash事業所情報.住所_市区町村 & iCash事業所情報.住所_その他 & iCash事業所情報.住所_その他2,
                   iCash事業所情報.TEL, iCash事業所情報.FAX,
                   iCash事業所情報.GetKobetuWaribiki(iサービス種類_番号),
                   i減算区分, iCash事業所情報.GetKobetuTokutiKasan(iサービス種類_番号),
                   False, iIs中山間地域利用者, iサービス提供体制強化加算, iIs若年性認知症受入加算,
                   i処遇改善加算, i特定処遇改善加算, iIs同一建物居住減算, i送迎減算, "", CStr(iサービス種類_番号),
                   "", Date.MinValue, "", Date.MinValue, Nothing, iFK_サテライト)

        Dim sサービス種類名 = c請求_基本.Getサービス種類名称(iサービス種類_番号, en.Getサービス種類名称_オプション.番号つき, False)
        Dim Isエラー_事業所必須なし, Is開始時間なし, Is終了時間なし As Boolean

        With Me

            .サービス開始_日時 = iサービス開始_日時
            .サービス終了_日時 = iサービス終了_日時

            Dim サービス名称 As String = "", ｻｰﾋﾞｽｺｰﾄﾞ As String = ""
            Dim エラーメッセージ As String = ""
            Dim 単位数 As Integer = 0
            Dim 摘要 As String = ""

            ._s有無_日常生活上の世話 = i有無_日常生活上の世話
            ._s有無_入浴介助 = i有無_入浴介助
            ._s有無_機能訓練 = i有無_機能訓練
            ._s有無_栄養マネジメント = i有無_栄養マネジメント
            ._s有無_口腔機能向上 = i有無_口腔機能向上
            ._s有無_認知症加算 = i認知症加算
            ._s有無_中重度者ケア体制加算 = i中重度者ケア体制加算

            ._s有無_個別送迎体制強化加算 = i個別送迎体制強化加算
            ._s有無_入浴介助体制強化加算 = i入浴介助体制強化加算

            ._s生活相談員配置等加算 = i生活相談員配置等加算
            ._s生活機能向上連携加算 = i生活機能向上連携加算
            ._s栄養スクリーニング加算 = i栄養スクリーニング加算

            ._sADL維持等加算 = iADL維持等加算
            ._sADL維持等加算_摘要_ADL値 = iADL値
            ._sADL維持等加算_摘要_ADL値測定日 = iADL値測定日

            ._s共生型 = i共生型

            ErrMsg = ""

            ' Only the five exact strings 要介護１ to 要介護５, written with full-width digits, are
            ' accepted. Any other value, including an empty string or a half-width digit, records
            ' the care-level error, but construction continues in both modes.
            If i対象日_要介護度 <> "要介護１" And
               i対象日_要介護度 <> "要介護２" And
               i対象日_要介護度 <> "要介護３" And
               i対象日_要介護度 <> "要介護４" And
               i対象日_要介護度 <> "要介護５" Then
                Me.Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_要介護度)
            End If


            ' An end time counts as missing when it is null or is not after the start. For
            ' example, a start of 10:00 with an end of 10:00 fails, and so does an end that is
            ' earlier than the start.
            Isエラー_事業所必須なし = (iCash事業所情報.PK_サービス事業者 = "")
            Is開始時間なし = (FCLib.mAdo.isNullDate(iサービス開始_日時))
            Is終了時間なし = (FCLib.mAdo.isNullDate(iサービス終了_日時) OrElse iサービス開始_日時 >= iサービス終了_日時)

            ' The checks run in the order facility, start, then end, so only the first failing one
            ' sets ErrMsg in this branch. The other branch records every failing check.
            If isErrAssertなし Then
                '//mainformで事前処理してみる場合
                If Isエラー_事業所必須なし Then
                    ErrMsg = "事業所を指定してください"
                    Exit Sub
                End If
                If Is開始時間なし Then
                    ErrMsg = "開始時間を指定してください"
                    Exit Sub
                End If
                If Is終了時間なし Then
                    ErrMsg = "終了時間を指定してください"
                    Exit Sub
                End If
            Else
                If Isエラー_事業所必須なし Then .Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_事業所未指定)
                If Is開始時間なし Then .Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス開始_日時)
                If Is終了時間なし Then .Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス終了_日時)
            End If


            ' The facility is fetched again from the cache by its PK, and that entry, not the
            ' passed object, supplies 施設区分 and the large-facility value used below.
            Dim info事業所 As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(iCash事業所情報.PK_サービス事業者)

            If iサービス開始_日時 >= 地域密着通所_開始年月 Then
                Dim str施設区分 As String = info事業所.詳細_通所介護_施設区分(iサービス開始_日時, False)
                ' ToInt is applied to the 施設区分 string, and values 3 and 5 end construction with
                ' the fixed message in both error modes, because this check does not consult
                ' isErrAssertなし.
                If FCLib.fc.ToInt(str施設区分, False) = 3 OrElse FCLib.fc.ToInt(str施設区分, False) = 5 Then
                    ErrMsg = "小規模型通所介護事業所と療養通所介護事業所は利用できません"
                    Exit Sub
                End If
            End If

            ' The daily-life-care argument is True when the flag is empty or starts with "2".
            ' サービス名称, ｻｰﾋﾞｽｺｰﾄﾞ and エラーメッセージ are filled through ByRef parameters, and the last
            ' argument is the start's year and month as an integer.
            Ver4対応_サービスコード.Get_15_ServiceCode(.対象_XX_減算指定,
                                                        If((._s有無_日常生活上の世話 = "" OrElse Mid(._s有無_日常生活上の世話, 1, 1) = "2"), True, False),
                                                        i対象日_要介護度, .サービス開始_日時, .サービス終了_日時,
                                                        サービス名称, ｻｰﾋﾞｽｺｰﾄﾞ, エラーメッセージ,
                                                        info事業所.詳細_通所介護_施設区分(.サービス開始_日時, False),
                                                        info事業所.詳細_通所介護_大規模事業所(.サービス開始_日時),
                                                        FCLib.fc.d日付関係.西暦YM_Int(iサービス開始_日時))

            ' In the non-assert mode the lookup's message is dropped, and only an empty code gets
            ' recorded as an error.
            If isErrAssertなし And エラーメッセージ <> "" Then
                ErrMsg = エラーメッセージ
                Exit Sub
            End If
            If ｻｰﾋﾞｽｺｰﾄﾞ = "" Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービスコード)

            ' .サービス名称 takes the value from the service-code lookup. The master lookup below
            ' overwrites only the local variable, which is then used just for the empty-name
            ' check.
            .サービス名称 = サービス名称
            .サービスコード = ｻｰﾋﾞｽｺｰﾄﾞ

            ' The master key is サービス種類 followed by the service code. A unit count of 0 from this
            ' lookup is treated as a failure below.
            Ver4対応_サービスコード.GetKaigoMasterNameAndTanniSu(.サービス開始_日時, .サービス種類 & ｻｰﾋﾞｽｺｰﾄﾞ, サービス名称, 単位数, Nothing, "")

            If サービス名称 = "" Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス名称取得不可)
            If 単位数 = 0 Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス単位数取得不可)

            .サービス単位数 = 単位数

            .摘要 = ""
            ' Example: ADL flag "2" with ADL値 "25" gives 摘要 "25", while flag "3" leaves it empty
            ' here.
            If Mid(._sADL維持等加算, 1, 1) <> "3" AndAlso String.IsNullOrEmpty(._sADL維持等加算_摘要_ADL値) = False Then .摘要 = ._sADL維持等加算_摘要_ADL値

            Dim str減算摘要 As String = String.Empty
            ' A nonzero discount adds its percentage to 摘要, joined with "/" when 摘要 already has
            ' text. For example, "25" and 5 give "25/5%", and an empty 摘要 with 5 gives "5%". The
            ' same str減算摘要 is later copied onto most option rows.
            If iCash事業所情報.GetKobetuWaribiki(iサービス種類_番号) <> 0 Then
                str減算摘要 = CStr(iCash事業所情報.GetKobetuWaribiki(iサービス種類_番号)) & "%"
                If String.IsNullOrEmpty(str減算摘要) = False Then .摘要 &= If(String.IsNullOrEmpty(.摘要), String.Empty, "/") & str減算摘要
            End If


            ' The adjusted list is computed once and shared by the main row and every option row.
            Dim list公費 As List(Of c請求_公費情報) = c請求_基本.Adj公費リスト(iサービス種類_番号, i公費リスト)

            Add明細行_日付リスト(Me, .サービス開始_日時, .サービス終了_日時, Integer.MinValue, list公費, True, 1, False, Nothing, "", "")

            ' Key made of 事業所番号, ".1.1.", サービス種類, the service code, and the start and end HM,
            ' joined by dots. Two entries with the same facility, code and times therefore produce
            ' the same key.
            .利用提供票用集計キー = .事業所番号 &
                   ".1.1." & .サービス種類 & "." & .サービスコード & "." &
                   FCLib.fc.d日付関係.時間HM(サービス開始_日時, False) & "." &
                   FCLib.fc.d日付関係.時間HM(サービス終了_日時, False)

            ' The leading "1." sorts main rows by start time, then end time, type number, facility
            ' and code.
            .画面表示用ソートキー = "1." &
                        FCLib.fc.d日付関係.時間HM(サービス開始_日時, False) & "." &
                        FCLib.fc.d日付関係.時間HM(サービス終了_日時, False) & "." &
                        iサービス種類_番号 & "." & .FK_事業所 & "." & .サービスコード

            ' code1 marks option-row keys with ".2.5." where main rows use ".1.1.". s上書きコード is
            ' reused by every block below, so each block sets it before use.
            Dim code1 As String = ".2.5.", s上書きコード As String = ""

            ' Example of the first-character rule: "3" adds only 個別機能訓練加算Ⅰ, "4" adds only Ⅱ, and
            ' "5" adds both rows, with Ⅰ first.
            If Mid(._s有無_機能訓練, 1, 1) = "3" OrElse
               Mid(._s有無_機能訓練, 1, 1) = "5" Then
                s上書きコード = Code個別機能訓練加算Ⅰ
                _オプション行リスト.Add(New c請求_基本(Me, s上書きコード, .事業所番号 & code1 & .サービス種類 & "." & s上書きコード, en.スケジュール_算定単位.一回につき, Nothing, Date.MinValue, True))

                ' Count - 1 addresses the row just added. Its 摘要 gets only the discount text,
                ' never the ADL値.
                Add明細行_日付リスト(._オプション行リスト(_オプション行リスト.Count - 1), .サービス開始_日時, .サービス終了_日時, Integer.MinValue, list公費, True, 1, False, Nothing, "", "")
                ._オプション行リスト(_オプション行リスト.Count - 1).摘要 = str減算摘要
            End If
            If Mid(._s有無_機能訓練, 1, 1) = "4" OrElse
               Mid(._s有無_機能訓練, 1, 1) = "5" Then
                s上書きコード = Code個別機能訓練加算Ⅱ
                _オプション行リスト.Add(New c請求_基本(Me, s上書きコード, .事業所番号 & code1 & .サービス種類 & "." & s上書きコード, en.スケジュール_算定単位.一回につき, Nothing, Date.MinValue, True))

                Add明細行_日付リスト(._オプション行リスト(_オプション行リスト.Count - 1), .サービス開始_日時, .サービス終了_日時, Integer.MinValue, list公費, True, 1, False, Nothing, "", "")
                ._オプション行リスト(_オプション行リスト.Count - 1).摘要 = str減算摘要
            End If

            If Mid(._s有無_入浴介助, 1, 1) = "2" Then
                s上書きコード = Code入浴介助加算
                _オプション行リスト.Add(New c請求_基本(Me, s上書きコード, .事業所番号 & code1 & .サービス種類 & "." & s上書きコード, en.スケジュール_算定単位.一回につき, Nothing, Date.MinValue, True))

                Add明細行_日付リスト(._オプション行リスト(_オプション行リスト.Count - 1), .サービス開始_日時, .サービス終了_日時, Integer.MinValue, list公費, True, 1, False, Nothing, "", "")
                ._オプション行リスト(_オプション行リスト.Count - 1).摘要 = str減算摘要
            End If
            ' Nutrition and oral-care rows use the 月2回限度 unit, while most other add-ons here are
            ' 一回につき.
            If Mid(._s有無_栄養マネジメント, 1, 1) = "2" Then
                s上書きコード = Code栄養改善加算
                _オプション行リスト.Add(New c請求_基本(Me, s上書きコード, .事業所番号 & code1 & .サービス種類 & "." & s上書きコード, en.スケジュール_算定単位.月2回限度, Nothing, Date.MinValue, True))

                Add明細行_日付リスト(._オプション行リスト(_オプション行リスト.Count - 1), .サービス開始_日時, .サービス終了_日時, Integer.MinValue, list公費, True, 1, False, Nothing, "", "")
                ._オプション行リスト(_オプション行リスト.Count - 1).摘要 = str減算摘要
            End If
            If Mid(._s有無_口腔機能向上, 1, 1) = "2" Then
                s上書きコード = Code口腔機能向上加算
                _オプション行リスト.Add(New c請求_基本(Me, s上書きコード, .事業所番号 & code1 & .サービス種類 & "." & s上書きコード, en.スケジュール_算定単位.月2回限度, Nothing, Date.MinValue, True))

                Add明細行_日付リスト(._オプション行リスト(_オプション行リスト.Count - 1), .サービス開始_日時, .サービス終了_日時, Integer.MinValue, list公費, True, 1, False, Nothing, "", "")
                ._オプション行リスト(_オプション行リスト.Count - 1).摘要 = str減算摘要
            End If

            ' This check reads the base-class 対象_XX_ value, not a field of this class, so it
            ' depends on what MyBase.New stored from iIs若年性認知症受入加算.
            If Mid(.対象_XX_若年性認知症利用者受入加算, 1, 1) = "2" Then
                s上書きコード = Code若年性認知症利用者受入加算
                _オプション行リスト.Add(New c請求_基本(Me, s上書きコード, .事業所番号 & code1 & .サービス種類 & "." & s上書きコード, en.スケジュール_算定単位.一回につき, Nothing, Date.MinValue, True))

                Add明細行_日付リスト(._オプション行リスト(_オプション行リスト.Count - 1), .サービス開始_日時, .サービス終了_日時, Integer.MinValue, list公費, True, 1, False, Nothing, "", "")
                ._オプション行リスト(_オプション行リスト.Count - 1).摘要 = str減算摘要
            End If

            If Mid(._s生活相談員配置等加算, 1, 1) = "2" Then
                s上書きコード = Code生活相談員配置等加算
                _オプション行リスト.Add(New c請求_基本(Me, s上書きコード, .事業所番号 & code1 & .サービス種類 & "." & s上書きコード, en.スケジュール_算定単位.一回につき, Nothing, Date.MinValue, True))

                Add明細行_日付リスト(._オプション行リスト(_オプション行リスト.Count - 1), .サービス開始_日時, .サービス終了_日時, Integer.MinValue, list公費, True, 1, False, Nothing, "", "")
                ._オプション行リスト(_オプション行リスト.Count - 1).摘要 = str減算摘要
            End If
            If Mid(._s生活機能向上連携加算, 1, 1) = "2" Then
                s上書きコード = Code生活機能向上連携加算１

                ' Code 2 replaces code 1 when any monthly row matches all three tests: the first
                ' two characters of this type, the same facility, and a 対象_15_機能訓練 whose ToInt is
                ' 2 or more. For example, "5" would qualify. With no list, code 1 is always used.
                If iList月間DB_データ IsNot Nothing AndAlso
                   iList月間DB_データ.Any(Function(d As c月間DB_データ) d.サービス種類 = Left(サービス種類, 2) AndAlso
                                                                      d.FK_サービス事業所 = FK_事業所 AndAlso
                                                                      FCLib.fc.ToInt(d.対象_15_機能訓練, False) >= 2) Then

                    s上書きコード = Code生活機能向上連携加算２
                End If
                _オプション行リスト.Add(New c請求_基本(Me, s上書きコード, .事業所番号 & code1 & .サービス種類 & "." & s上書きコード, en.スケジュール_算定単位.一月につき, Nothing, Date.MinValue, True))

                Add明細行_日付リスト(._オプション行リスト(_オプション行リスト.Count - 1), .サービス開始_日時, .サービス終了_日時, Integer.MinValue, list公費, True, 1, False, Nothing, "", "")
                ._オプション行リスト(_オプション行リスト.Count - 1).摘要 = str減算摘要
            End If

            If Mid(._s栄養スクリーニング加算, 1, 1) = "2" Then
                s上書きコード = Code栄養スクリーニング加算
                _オプション行リスト.Add(New c請求_基本(Me, s上書きコード, .事業所番号 & code1 & .サービス種類 & "." & s上書きコード, en.スケジュール_算定単位.月1回限度, Nothing, Date.MinValue, True))

                Add明細行_日付リスト(._オプション行リスト(_オプション行リスト.Count - 1), .サービス開始_日時, .サービス終了_日時, Integer.MinValue, list公費, True, 1, False, Nothing, "", "")
                ._オプション行リスト(_オプション行リスト.Count - 1).摘要 = str減算摘要
            End If

            If Mid(._sADL維持等加算, 1, 1) = "2" Then
                s上書きコード = CodeADL維持等加算Ⅰ
                _オプション行リスト.Add(New c請求_基本(Me, s上書きコード, .事業所番号 & code1 & .サービス種類 & "." & s上書きコード, en.スケジュール_算定単位.一月につき, Nothing, Date.MinValue, True))

                Add明細行_日付リスト(._オプション行リスト(_オプション行リスト.Count - 1), .サービス開始_日時, .サービス終了_日時, Integer.MinValue, list公費, True, 1, False, Nothing, "", "")
                ._オプション行リスト(_オプション行リスト.Count - 1).摘要 = str減算摘要
            End If
            ' The Ⅱ row takes the ADL値 as its 摘要 and appends the discount with "/" if both exist.
            ' If ADL値 is empty, it keeps only the discount text, or nothing at all.
            If Mid(._sADL維持等加算, 1, 1) = "3" Then
                s上書きコード = CodeADL維持等加算Ⅱ
                _オプション行リスト.Add(New c請求_基本(Me, s上書きコード, .事業所番号 & code1 & .サービス種類 & "." & s上書きコード, en.スケジュール_算定単位.一月につき, Nothing, Date.MinValue, True))

                Add明細行_日付リスト(._オプション行リスト(_オプション行リスト.Count - 1), .サービス開始_日時, .サービス終了_日時, Integer.MinValue, list公費, True, 1, False, Nothing, "", "")

                If String.IsNullOrEmpty(._sADL維持等加算_摘要_ADL値) = False Then
                    ._オプション行リスト(_オプション行リスト.Count - 1).摘要 = ._sADL維持等加算_摘要_ADL値
                End If
                If String.IsNullOrEmpty(str減算摘要) = False Then
                    ._オプション行リスト(_オプション行リスト.Count - 1).摘要 &= If(String.IsNullOrEmpty(._オプション行リスト(_オプション行リスト.Count - 1).摘要), String.Empty, "/") & str減算摘要
                End If
            End If

            ' The first character maps as follows: 5 gives Ⅰイ, 2 gives Ⅰロ, 3 gives Ⅱ and 4 gives
            ' Ⅲ. Any other character adds no row.
            If Mid(.対象_XX_サービス提供体制強化, 1, 1) = "5" Then
                s上書きコード = Codeサービス提供体制加算Ⅰイ
                _オプション行リスト.Add(New c請求_基本(Me, s上書きコード, .事業所番号 & code1 & .サービス種類 & "." & s上書きコード, en.スケジュール_算定単位.一回につき, Nothing, Date.MinValue, True))

                Add明細行_日付リスト(._オプション行リスト(_オプション行リスト.Count - 1), .サービス開始_日時, .サービス終了_日時, Integer.MinValue, list公費, True, 1, False, Nothing, "", "")
                ._オプション行リスト(_オプション行リスト.Count - 1).摘要 = str減算摘要
            End If
            If Mid(.対象_XX_サービス提供体制強化, 1, 1) = "2" Then
                s上書きコード = Codeサービス提供体制加算Ⅰロ
                _オプション行リスト.Add(New c請求_基本(Me, s上書きコード, .事業所番号 & code1 & .サービス種類 & "." & s上書きコード, en.スケジュール_算定単位.一回につき, Nothing, Date.MinValue, True))

                Add明細行_日付リスト(._オプション行リスト(_オプション行リスト.Count - 1), .サービス開始_日時, .サービス終了_日時, Integer.MinValue, list公費, True, 1, False, Nothing, "", "")
                ._オプション行リスト(_オプション行リスト.Count - 1).摘要 = str減算摘要
            End If
            If Mid(.対象_XX_サービス提供体制強化, 1, 1) = "3" Then
                s上書きコード = Codeサービス提供体制加算Ⅱ
                _オプション行リスト.Add(New c請求_基本(Me, s上書きコード, .事業所番号 & code1 & .サービス種類 & "." & s上書きコード, en.スケジュール_算定単位.一回につき, Nothing, Date.MinValue, True))

                Add明細行_日付リスト(._オプション行リスト(_オプション行リスト.Count - 1), .サービス開始_日時, .サービス終了_日時, Integer.MinValue, list公費, True, 1, False, Nothing, "", "")
                ._オプション行リスト(_オプション行リスト.Count - 1).摘要 = str減算摘要
            End If
            If Mid(.対象_XX_サービス提供体制強化, 1, 1) = "4" Then
                s上書きコード = Codeサービス提供体制加算Ⅲ
                _オプション行リスト.Add(New c請求_基本(Me, s上書きコード, .事業所番号 & code1 & .サービス種類 & "." & s上書きコード, en.スケジュール_算定単位.一回につき, Nothing, Date.MinValue, True))

                Add明細行_日付リスト(._オプション行リスト(_オプション行リスト.Count - 1), .サービス開始_日時, .サービス終了_日時, Integer.MinValue, list公費, True, 1, False, Nothing, "", "")
                ._オプション行リスト(_オプション行リスト.Count - 1).摘要 = str減算摘要
            End If

            ' These four add-ons are decided by cVal.Isあり on the whole flag, not by the
            ' first-character rule.
            If cVal.Isあり(._s有無_認知症加算) Then
                s上書きコード = Code認知症加算
                _オプション行リスト.Add(New c請求_基本(Me, s上書きコード, .事業所番号 & code1 & .サービス種類 & "." & s上書きコード, en.スケジュール_算定単位.一回につき, Nothing, Date.MinValue, True))

                Add明細行_日付リスト(._オプション行リスト(_オプション行リスト.Count - 1), .サービス開始_日時, .サービス終了_日時, Integer.MinValue, list公費, True, 1, False, Nothing, "", "")
                ._オプション行リスト(_オプション行リスト.Count - 1).摘要 = str減算摘要
            End If

            If cVal.Isあり(._s有無_中重度者ケア体制加算) Then
                s上書きコード = Code中重度者ケア体制加算
                _オプション行リスト.Add(New c請求_基本(Me, s上書きコード, .事業所番号 & code1 & .サービス種類 & "." & s上書きコード, en.スケジュール_算定単位.一回につき, Nothing, Date.MinValue, True))

                Add明細行_日付リスト(._オプション行リスト(_オプション行リスト.Count - 1), .サービス開始_日時, .サービス終了_日時, Integer.MinValue, list公費, True, 1, False, Nothing, "", "")
                ._オプション行リスト(_オプション行リスト.Count - 1).摘要 = str減算摘要
            End If

            If cVal.Isあり(._s有無_個別送迎体制強化加算) Then
                s上書きコード = Code個別送迎体制強化加算
                _オプション行リスト.Add(New c請求_基本(Me, s上書きコード, .事業所番号 & code1 & .サービス種類 & "." & s上書きコード, en.スケジュール_算定単位.一回につき, Nothing, Date.MinValue, True))

                Add明細行_日付リスト(._オプション行リスト(_オプション行リスト.Count - 1), .サービス開始_日時, .サービス終了_日時, Integer.MinValue, list公費, True, 1, False, Nothing, "", "")
                ._オプション行リスト(_オプション行リスト.Count - 1).摘要 = str減算摘要
            End If

            If cVal.Isあり(._s有無_入浴介助体制強化加算) Then
                s上書きコード = Code入浴介助体制強化加算
                _オプション行リスト.Add(New c請求_基本(Me, s上書きコード, .事業所番号 & code1 & .サービス種類 & "." & s上書きコード, en.スケジュール_算定単位.一回につき, Nothing, Date.MinValue, True))

                Add明細行_日付リスト(._オプション行リスト(_オプション行リスト.Count - 1), .サービス開始_日時, .サービス終了_日時, Integer.MinValue, list公費, True, 1, False, Nothing, "", "")
                ._オプション行リスト(_オプション行リスト.Count - 1).摘要 = str減算摘要
            End If


            ' The transport and same-building rows below get no 摘要, unlike the add-on rows above.
            s上書きコード = Code送迎減算
            If .val通所_送迎減算 = en.送迎減算.送迎 Then
                '// 【送迎減算】送迎なしで両方加算
                _オプション行リスト.Add(New c請求_基本(Me, s上書きコード, .事業所番号 & code1 & .サービス種類 & "." & s上書きコード, en.スケジュール_算定単位.一回につき, Nothing, Date.MinValue, True))
                ' For 送迎 the one row receives the date list twice, against once for 迎えのみ and 送りのみ.
                ' Any other value of val通所_送迎減算 adds no row.
                Add明細行_日付リスト(._オプション行リスト(_オプション行リスト.Count - 1), .サービス開始_日時, .サービス終了_日時, Integer.MinValue, list公費, True, 1, False, Nothing, "", "")
                Add明細行_日付リスト(._オプション行リスト(_オプション行リスト.Count - 1), .サービス開始_日時, .サービス終了_日時, Integer.MinValue, list公費, True, 1, False, Nothing, "", "")
            End If
            If .val通所_送迎減算 = en.送迎減算.迎えのみ Then
                '// 【送迎減算】お迎えだけ加算
                _オプション行リスト.Add(New c請求_基本(Me, s上書きコード, .事業所番号 & code1 & .サービス種類 & "." & s上書きコード, en.スケジュール_算定単位.一回につき, Nothing, Date.MinValue, True))
                Add明細行_日付リスト(._オプション行リスト(_オプション行リスト.Count - 1), .サービス開始_日時, .サービス終了_日時, Integer.MinValue, list公費, True, 1, False, Nothing, "", "")
            End If
            If .val通所_送迎減算 = en.送迎減算.送りのみ Then
                '// 【送迎減算】送りだけ加算
                _オプション行リスト.Add(New c請求_基本(Me, s上書きコード, .事業所番号 & code1 & .サービス種類 & "." & s上書きコード, en.スケジュール_算定単位.一回につき, Nothing, Date.MinValue, True))
                Add明細行_日付リスト(._オプション行リスト(_オプション行リスト.Count - 1), .サービス開始_日時, .サービス終了_日時, Integer.MinValue, list公費, True, 1, False, Nothing, "", "")
            End If


            ' Unlike the other blocks, this one keeps the new row in a local variable instead of
            ' indexing Count - 1. Both approaches refer to the same row, because it is the last
            ' one added.
            If Mid(.対象_XX_同一建物居住減算, 1, 1) = "2" Then
                s上書きコード = Code同一建物減算
                Dim c同一建物 As New c請求_基本(Me, s上書きコード, .事業所番号 & code1 & .サービス種類 & "." & s上書きコード, en.スケジュール_算定単位.一回につき, Nothing, Date.MinValue, True)
                _オプション行リスト.Add(c同一建物)
                Add明細行_日付リスト(c同一建物, .サービス開始_日時, .サービス終了_日時, Integer.MinValue, list公費, True, 1, False, Nothing, "", "")
            End If

        End With

    End Sub

    ''' <summary>
    ''' Out-of-range indexes return Nothing instead of throwing. For example, with three rows, index
    ''' 3 or -1 gives Nothing, so callers can loop until they get Nothing.
    ''' </summary>
    Public Overrides Function Getオプション行リスト(i行番号 As Integer) As c請求_基本
        If 0 <= i行番号 AndAlso i行番号 < _オプション行リスト.Count Then
            Return _オプション行リスト(i行番号)
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Copies this entry's flags into a weekly data object, with _対象年月 set to the start's year and
    ''' month as an integer. Unlike the monthly copy, it sets no times, no ADL値 or date, and no
    ''' FK_サテライト.
    ''' </summary>
    Public Overrides Function スケジュールから週間DBデータ設定() As c週間DB_データ
        Dim w As New c週間DB_データ
        w.対象_サービス種類 = サービス種類
        w._対象年月 = FCLib.fc.d日付関係.西暦YM_Int(サービス開始_日時)

        With w
            .対象_XX_同一建物居住減算 = 対象_XX_同一建物居住減算

            .対象_通所_入浴 = _s有無_入浴介助
            .対象_15_機能訓練 = _s有無_機能訓練
            .対象_通所_栄養改善サービス = _s有無_栄養マネジメント
            .対象_通所_口腔機能向上 = _s有無_口腔機能向上
            .対象_15_認知症加算 = _s有無_認知症加算
            .対象_15_中重度者ケア体制加算 = _s有無_中重度者ケア体制加算
            .対象_15_個別送迎体制強化加算 = _s有無_個別送迎体制強化加算
            .対象_15_入浴介助体制強化加算 = _s有無_入浴介助体制強化加算
            .対象_XX_サービス提供体制強化加算 = 対象_XX_サービス提供体制強化
            .対象_XX_若年性認知症利用者受入加算 = 対象_XX_若年性認知症利用者受入加算
            .対象_XX_中山間地域利用者加算 = 対象_XX_中山間地域利用者
            .対象_15_生活相談員配置等加算 = _s生活相談員配置等加算
            .対象_XX_生活機能向上連携加算 = _s生活機能向上連携加算
            .対象_XX_栄養スクリーニング加算 = _s栄養スクリーニング加算
            .対象_15_ADL維持等加算 = _sADL維持等加算
            .対象_15_共生型 = _s共生型

        End With

        Return w

    End Function
    ''' <summary>
    ''' Builds the monthly data for day i日付 of the start's year and month, keeping the original
    ''' start and end clock times. DateSerial rolls a day past month end into the next month, so the
    ''' caller must pass a day that exists.
    ''' </summary>
    Public Overrides Function スケジュールから月間DBデータ設定(i日付 As Integer) As c月間DB_データ

        Dim m As New c月間DB_データ
        m.対象_サービス種類 = サービス種類
        Dim s As String = "", y As Integer, M0 As Integer
        With m
            y = FCLib.fc.d日付関係.西暦Y_Int(サービス開始_日時) : M0 = FCLib.fc.d日付関係.西暦M_Int(サービス開始_日時)

            s = "" : s = FCLib.fc.d日付関係.時間HM(サービス開始_日時, False)
            ' The date and the HM text are joined with a space and parsed again through
            ' FCLib.DateJp.CDate, so the result depends on that parser accepting the format.
            .サービス開始日時 = FCLib.DateJp.CDate(DateSerial(y, M0, i日付) & " " & s)
            s = FCLib.fc.d日付関係.時間HM(サービス終了_日時, False)
            .サービス終了日時 = FCLib.DateJp.CDate(DateSerial(y, M0, i日付) & " " & s)

            .対象_XX_同一建物居住減算 = 対象_XX_同一建物居住減算

            .対象_通所_入浴 = _s有無_入浴介助
            .対象_15_機能訓練 = _s有無_機能訓練
            .対象_通所_栄養改善サービス = _s有無_栄養マネジメント
            .対象_通所_口腔機能向上 = _s有無_口腔機能向上
            .対象_15_認知症加算 = _s有無_認知症加算
            .対象_15_中重度者ケア体制加算 = _s有無_中重度者ケア体制加算
            .対象_15_個別送迎体制強化加算 = _s有無_個別送迎体制強化加算
            .対象_15_入浴介助体制強化加算 = _s有無_入浴介助体制強化加算
            .対象_XX_サービス提供体制強化加算 = 対象_XX_サービス提供体制強化
            .対象_XX_若年性認知症利用者受入加算 = 対象_XX_若年性認知症利用者受入加算
            .対象_XX_中山間地域利用者加算 = 対象_XX_中山間地域利用者
            .対象_15_生活相談員配置等加算 = _s生活相談員配置等加算
            .対象_XX_生活機能向上連携加算 = _s生活機能向上連携加算
            .対象_XX_栄養スクリーニング加算 = _s栄養スクリーニング加算
            .対象_15_ADL維持等加算 = _sADL維持等加算
            .対象_通所_ADL値 = _sADL維持等加算_摘要_ADL値
            .対象_通所_ADL値測定日 = _sADL維持等加算_摘要_ADL値測定日
            .対象_15_共生型 = _s共生型

            ' Only the monthly copy carries FK_サテライト.
            .FK_サテライト = FK_サテライト

        End With

        Return m

    End Function

End Class
