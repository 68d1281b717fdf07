' Builds the monthly billing schedule row for preventive outpatient rehabilitation, checking the
' inputs and then the option rows for each selected addition or reduction. The constructor
' validates its inputs and looks up the main service code and its units. It then adds the main
' row's dates and appends one option row per selected addition or reduction to _オプション行リスト. The
' base class reads those rows by index through Getオプション行リスト. The two DB-setting functions copy the
' stored flags back into weekly or per-day monthly records, so the constructor must have run
' first.
Option Strict Off
Option Explicit On
Imports System
Imports FCLib
Imports System.Collections.Generic

Public Class c月間スケジュール66_予防通所リハ
    Inherits c請求_基本

    '定数指定はパブリック変数にしておく　990808
    Public Shared Code運動器機能向上加算 As String
    Public Shared Code栄養改善加算 As String
    Public Shared Code口腔機能向上加算 As String
    Public Shared Code事業所評価加算 As String
    Public Shared Code若年性認知症利用者受入加算 As String
    ''' <summary>
    ''' The constructor chooses among these six codes by the first character of 対象_XX_サービス提供体制強化 and
    ''' by whether the care level is "要支援１". The value each holds when the constructor runs becomes
    ''' the option row's code.
    ''' </summary>
    Public Shared Codeサービス提供体制加算Ⅰイ１ As String
    Public Shared Codeサービス提供体制加算Ⅰイ２ As String
    Public Shared Codeサービス提供体制加算Ⅰロ１ As String
    Public Shared Codeサービス提供体制加算Ⅰロ２ As String
    Public Shared Codeサービス提供体制加算Ⅱ１ As String
    Public Shared Codeサービス提供体制加算Ⅱ２ As String
    Public Shared Code中山間地域利用者加算 As String
    Public Shared Code中山間地域利用者加算_日割 As String
    ''' <summary>
    ''' The constructor picks one of these six by the facility class (1 to 3) returned for the
    ''' service type, and by whether _要介護度 is "要支援１".
    ''' </summary>
    Public Shared Code同一建物減算１１ As String
    Public Shared Code同一建物減算１２ As String
    Public Shared Code同一建物減算２１ As String
    Public Shared Code同一建物減算２２ As String
    Public Shared Code同一建物減算３１ As String
    Public Shared Code同一建物減算３２ As String
    ''' <summary>
    ''' The integer value of the selective-service setting picks one of these: 2, 3 and 4 give Ⅰ１ to
    ''' Ⅰ３, 5 gives Ⅱ, and any other value adds no row.
    ''' </summary>
    Public Shared Code複数サービス実施加算Ⅰ１ As String
    Public Shared Code複数サービス実施加算Ⅰ２ As String
    Public Shared Code複数サービス実施加算Ⅰ３ As String
    Public Shared Code複数サービス実施加算Ⅱ As String


    Public Shared Code処遇改善加算Ⅰ As String
    Public Shared Code処遇改善加算Ⅱ As String
    Public Shared Code処遇改善加算Ⅲ As String
    Public Shared Code処遇改善加算Ⅳ As String
    Public Shared Code処遇改善加算Ⅴ As String

    Public Shared Code処遇改善加算Ⅰ_H2903 As String
    Public Shared Code処遇改善加算Ⅱ_H2903 As String
    Public Shared Code処遇改善加算Ⅲ_H2903 As String
    Public Shared Code処遇改善加算Ⅳ_H2903 As String
    Public Shared Code栄養スクリーニング加算 As String
    Public Shared Codeリハビリマネジメント加算 As String
    Public Shared Code生活行為向上リハ実施加算Ⅰ As String
    Public Shared Code生活行為向上リハ実施加算Ⅱ As String
    Public Shared Code特定処遇改善加算Ⅰ As String
    Public Shared Code特定処遇改善加算Ⅱ As String


    ''' <summary>
    ''' The constructor compares this against "要支援１" and "要支援２", both when validating and when
    ''' choosing the code variant for several additions.
    ''' </summary>
    Public _要介護度 As String = "" '予防通所用に変更　920316

    ''' <summary>
    ''' When True, the constructor fills the base class's day-rate fields and builds the main row
    ''' from the given start and end days instead of the full dates.
    ''' </summary>
    Public _s有無_給付単位_日割り As Boolean = False
    Public _s減算指定 As String = ""
    ''' <summary>
    ''' Only the first character of these flags is read. "1" and "2" pass validation, and only "2"
    ''' adds an option row.
    ''' </summary>
    Public _s有無_運動器機能向上 As String = ""
    Public _s有無_栄養改善 As String = ""
    Public _s有無_口腔機能向上 As String = ""
    Public _s有無_事業所評価 As String = ""
    '20140401 改正対応
    Public _s栄養スクリーニング加算 As String = ""
    ''' <summary>
    ''' These three flags take no default, so they may be Nothing. Mid on Nothing yields an empty
    ''' string, which adds no row.
    ''' </summary>
    Public _sリハビリマネジメント加算 As String
    Public _s生活行為向上リハ実施加算 As String
    Public _s生活行為向上リハの実施後にリハを継続した場合の減算 As String

    Public _週間データ用_曜日 As String = "" ' 1:月 2:火 ... 8:月2 9:火2 ...
    ''' <summary>
    ''' Filled only by the constructor, in a fixed order; the main row itself is not in this list.
    ''' </summary>
    Public _オプション行リスト As List(Of c請求_基本) = New List(Of c請求_基本)


    ''' <summary>
    ''' Constructor parameters named i有無_* and the later addition strings hold first-character
    ''' flags. i日割_開始日 and i日割_終了日 are day-of-month numbers, with 0 meaning unset.
    ''' </summary>
    Public Sub New(iサービス種類_番号 As Integer, isErrAssertなし As Boolean, i更新キー As String, iCash事業所情報 As cCashJigyosyo, i公費リスト As List(Of c請求_公費情報), i要介護度 As String, iサービス開始_日時 As Date, iサービス終了_日時 As Date, i減算指定 As String, i有無_運動器機能向上 As String, i有無_栄養改善 As String, i有無_口腔機能向上 As String, i有無_事業所評価 As String, i有無_給付単位_日割り As Boolean, i日割_開始日 As Integer, i日割_終了日 As Integer, ByRef i日割_月間リスト() As String, iIs中山間地域利用者 As Boolean, iサービス提供体制強化加算 As String, iIs若年性認知症受入加算 As Boolean, i選択的サービス As String, is同一建物減算 As Boolean, i処遇改善加算 As String, i栄養スクリーニング加算 As String, iリハビリマネジメント加算 As String, i生活行為向上リハ実施加算 As String, i生活行為向上リハの実施後にリハを継続した場合の減算 As String, i特定処遇改善加算 As String,
        Optional iサービス提供体制強化加算のための要介護度 As String = "")
        ' The address is passed as one string joined from prefecture, city and the two other
        ' parts. The transport reduction is fixed to none and the trailing dates are fixed to
        ' Date.MinValue.
        MyBase.New(i更新キー, iCash事業所情報.PK_サービス事業者, iCash事業所情報.事業所番号, iCash事業所情報.地域区分, iCash事業所情報.事業区分, iCash事業所情報.GetMeisyoByService, iCash事業所情報.GetKobetuMeisyo(iサービス種類_番号), iCash事業所情報.名称, iCash事業所情報.住所_郵便番号, iCash事業所情報.住所_都道府県 & iCash事業所情報.住所_市区町村 & iCash事業所情報.住所_その他 & iCash事業所情報.住所_その他2, iCash事業所情報.TEL, iCash事業所情報.FAX, iCash事業所情報.GetKobetuWaribiki(iサービス種類_番号), i減算指定, iCash事業所情報.GetKobetuTokutiKasan(iサービス種類_番号), False, iIs中山間地域利用者, iサービス提供体制強化加算, iIs若年性認知症受入加算, i処遇改善加算, i特定処遇改善加算, is同一建物減算, en.送迎減算.なし, "", CStr(iサービス種類_番号), "", Date.MinValue, "", Date.MinValue, Nothing, Integer.MinValue)

        ' This numbered service-type name is used only in the assertion message when no service
        ' code is found.
        Dim sサービス種類名称 As String = c請求_基本.Getサービス種類名称(iサービス種類_番号, en.Getサービス種類名称_オプション.番号つき, False)

        With Me
            ' This sets the main row's calculation unit; every option row passes its own unit to
            ' the c請求_基本 constructor.
            .算定単位 = en.スケジュール_算定単位.月1回限度

            ._要介護度 = i要介護度

            .サービス開始_日時 = iサービス開始_日時
            .サービス終了_日時 = iサービス終了_日時
            ._s有無_給付単位_日割り = i有無_給付単位_日割り


            '/////////////////////////////日割り給付/////////////////////////////////////
            If ._s有無_給付単位_日割り = True Then

                .Is日割タイプ = True
                .日割_サービス開始日付 = i日割_開始日
                .日割_サービス終了日付 = i日割_終了日
                ' The count is inclusive, so start day 5 and end day 20 give 20 - 5 + 1 = 16 days.
                ' A start day of 0 forces the count to 0 whatever the end day.
                .日割_日数 = i日割_終了日 - i日割_開始日 + 1
                If i日割_開始日 = 0 Then .日割_日数 = 0

            End If
            ' The month list is stored whether or not day-rating is on.
            .日割_月間リスト = i日割_月間リスト
            '//////////////////////////////////////////////////////////////////////////////////////////////////////

            ._s有無_運動器機能向上 = i有無_運動器機能向上
            ._s有無_栄養改善 = i有無_栄養改善
            ._s有無_口腔機能向上 = i有無_口腔機能向上
            ._s有無_事業所評価 = i有無_事業所評価
            '20140401 改正対応
            ._s栄養スクリーニング加算 = i栄養スクリーニング加算
            ._sリハビリマネジメント加算 = iリハビリマネジメント加算
            ._s生活行為向上リハ実施加算 = i生活行為向上リハ実施加算
            ._s生活行為向上リハの実施後にリハを継続した場合の減算 = i生活行為向上リハの実施後にリハを継続した場合の減算
            '------------------------
            .対象_XX_通所_選択的サービス複数実施加算 = i選択的サービス

            ErrMsg = ""

            Dim is要介護度エラー As Boolean, is事業所未指定 As Boolean, is開始時間未指定 As Boolean, is終了時間エラー As Boolean
            Dim is運動器エラー As Boolean, is栄養改善エラー As Boolean, is口腔機能エラー As Boolean, is事業所評価エラー As Boolean
            Dim is減算指定エラー As Boolean

            '要介護度不一致
            is要介護度エラー = Not (FCLib.mAdo.isNullDate(iサービス開始_日時) OrElse i要介護度 = "要支援１") And i要介護度 <> "要支援２"

            is事業所未指定 = ("" = iCash事業所情報.PK_サービス事業者)
            is開始時間未指定 = FCLib.mAdo.isNullDate(iサービス開始_日時)
            ' The end must be set and strictly later than the start, so an end equal to the start
            ' is an error.
            is終了時間エラー = Not (Not FCLib.mAdo.isNullDate(iサービス終了_日時) AndAlso iサービス開始_日時 < iサービス終了_日時)
            ' If the flag is empty, Mid returns an empty string, which fails both comparisons and
            ' counts as an error.
            is運動器エラー = Mid$(i有無_運動器機能向上, 1, 1) <> "2" And Mid$(i有無_運動器機能向上, 1, 1) <> "1"
            is栄養改善エラー = Mid$(i有無_栄養改善, 1, 1) <> "2" And Mid$(i有無_栄養改善, 1, 1) <> "1"
            is口腔機能エラー = Mid$(i有無_口腔機能向上, 1, 1) <> "2" And Mid$(i有無_口腔機能向上, 1, 1) <> "1"
            is事業所評価エラー = Mid$(i有無_事業所評価, 1, 1) <> "2" And Mid$(i有無_事業所評価, 1, 1) <> "1"
            ' An empty reduction spec is accepted. A non-empty one must contain at least one of
            ' "なし", "超" or "欠".
            is減算指定エラー = i減算指定 <> "" And (0 = InStr(i減算指定, "なし") And 0 = InStr(i減算指定, "超") And 0 = InStr(i減算指定, "欠"))


            ' In this mode only four checks are applied, in the order level, facility, start, end.
            ' The first failure sets ErrMsg and leaves the constructor, so no service code or rows
            ' are built. The other branch records every failing flag as an error code and carries
            ' on.
            If isErrAssertなし = True Then

                If is要介護度エラー = True Then
                    ErrMsg = "指定の日付は、要介護度が異なるため「" & c請求_基本.Getサービス種類名称(iサービス種類_番号, en.Getサービス種類名称_オプション.番号なし, False) & "」をスケジュールできません"
                    Exit Sub
                End If

                '----------------事業所未入力の場合---------------
                If is事業所未指定 = True Then
                    ErrMsg = "事業所を指定してください"
                    Exit Sub
                End If

                '----------------開始時間未入力の場合---------------
                If is開始時間未指定 = True Then
                    ErrMsg = "開始時間を指定してください"
                    Exit Sub
                End If
                '-----------------終了時間未入力の場合----------------
                If is終了時間エラー = True Then
                    ErrMsg = "終了時間を指定してください"
                    Exit Sub
                End If

            Else

                If is要介護度エラー = True Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_要介護度)
                If is事業所未指定 = True Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_事業所未指定)
                If is開始時間未指定 = True Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス開始_日時)
                If is終了時間エラー = True Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス終了_日時)

                If is運動器エラー = True Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_予防通所_運動器機能向上加算)
                If is栄養改善エラー = True Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_予防通所_栄養改善加算)      '栄養改善体制加算
                If is口腔機能エラー = True Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_予防通所_口腔機能向上加算) '口腔機能向上体制加算
                If is事業所評価エラー = True Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_予防通所_事業所評価加算) '事業所評価体制加算

                If is減算指定エラー = True Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_職員欠員または定員超過)

            End If

            Dim ss名称 As String = ""
            Dim ssコード As String = ""
            Dim sEx_ErrMsg As String = ""
            Dim sEx_Ret単位 As Integer = 0
            Dim iRet As Integer
            Dim sEx As String = ""

            ' The service code is chosen from care level, reduction spec, day-rate day count,
            ' start and end times, facility class and the continuing-rehab reduction flag. The
            ' call returns the name, the code and any error text through its ByRef arguments.
            Call Ver4対応_サービスコード.Get_66_ServiceCode(._要介護度, .対象_XX_減算指定, .日割_日数, .サービス開始_日時, .サービス終了_日時,
                    ss名称, ssコード, sEx_ErrMsg, iCash事業所情報.詳細_介護予防通所リハ_施設区分_病院または老健, i生活行為向上リハの実施後にリハを継続した場合の減算)

            ' In the no-assert mode a lookup error ends construction with that message. Otherwise
            ' the code continues and asserts that a code was found.
            If (isErrAssertなし = True And sEx_ErrMsg <> "") Then
                ErrMsg = sEx_ErrMsg
                Exit Sub

            Else
                fc._Assert(ssコード <> "", sサービス種類名称 & " サービスコード取得エラー:" & sEx_ErrMsg)

                .サービスコード = ssコード
                .サービス名称 = ss名称


                '最大単位数、加算単位数を取得
                Call Ver4対応_サービスコード.GetKaigoMasterNameAndTanniSu(.サービス開始_日時, .サービス種類 & .サービスコード, ss名称, sEx_Ret単位, Date.MinValue, "")

                ' An empty name or zero units is only recorded as an error code, and the row is
                ' still built with those values.
                If "" = ss名称 Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス名称取得不可)
                If 0 = sEx_Ret単位 Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス単位数取得不可)

                '単位数を取得
                .サービス単位数 = sEx_Ret単位
                ' The list returned here is passed to the main row and to every option row.
                Dim tKohiList As List(Of c請求_公費情報) = Adj公費リスト(iサービス種類_番号, i公費リスト)
                Dim i年 As Integer = fc.d日付関係.西暦Y_Int(.サービス開始_日時)
                Dim i月 As Integer = fc.d日付関係.西暦M_Int(.サービス開始_日時)

                Dim sStart作成 As DateTime = .サービス開始_日時
                Dim sEnd作成 As DateTime = .サービス終了_日時

                ' For day-rated rows, the year and month come from the service start and the dates
                ' are rebuilt from the day numbers. A day of 0 becomes Nothing, which for DateTime
                ' is its default value. Non-day-rated rows keep the full start and end.
                If .Is日割タイプ Then
                    If 0 = FCLib.mAdo.Null2Int(i日割_開始日) Then
                        sStart作成 = Nothing

                    Else
                        sStart作成 = DateSerial(i年, i月, i日割_開始日)
                    End If

                    If 0 = FCLib.mAdo.Null2Int(i日割_終了日) Then
                        sEnd作成 = Nothing
                    Else
                        sEnd作成 = DateSerial(i年, i月, i日割_終了日)
                    End If
                End If

                ' Only the main row uses the possibly day-rated dates. Every option row below uses
                ' the full start and end dates.
                .Add明細行_日付リスト(sStart作成, sEnd作成, Integer.MinValue, tKohiList, False, 1, False, FCLib.en.送迎加算_タイプ.なし, "", "")

                '----------------------------------

                .利用提供票用集計キー = .事業所番号 & ".1.1." & .サービス種類 & "." & .サービスコード & "." & FCLib.fc.d日付関係.時間HM(サービス開始_日時, False) & "." & FCLib.fc.d日付関係.時間HM(サービス終了_日時, False)
                ' The aggregation key above uses the ".1.1." segment, and option rows use ".1.2.".
                ' In the sort key the start day is padded with Format, so day 5 becomes "05".
                .画面表示用ソートキー = "1." & FCLib.fc.d日付関係.時間HM(サービス開始_日時, False) & "." & FCLib.fc.d日付関係.時間HM(サービス終了_日時, False) & "." & iサービス種類_番号 & "." & Format(FCLib.mAdo.Null2Int(i日割_開始日), "00") & "." & .FK_事業所

                ' Option row keys are office number & ".1.2." & service type & "." & option code,
                ' so each option code gets its own key per office and service type.
                Dim sKey As String = ".1.2."

                Dim sOptionコード As String = ""


                '運動器、栄養の状態取得　

                If "2" = Mid(._s有無_運動器機能向上, 1, 1) Then
                    ' Each option row is built from this row and the option code. Its detail dates
                    ' are added with True where the main row passes False, and it copies this
                    ' row's 摘要. sOptionコード is reused across all the blocks below.
                    sOptionコード = Code運動器機能向上加算
                    _オプション行リスト.Add(New c請求_基本(Me, sOptionコード, .事業所番号 & sKey & .サービス種類 & "." & sOptionコード, en.スケジュール_算定単位.月1回限度))
                    _オプション行リスト(_オプション行リスト.Count - 1).Add明細行_日付リスト(.サービス開始_日時, .サービス終了_日時, Integer.MinValue, tKohiList, True, 1, False, FCLib.en.送迎加算_タイプ.なし, "", "")
                    _オプション行リスト(_オプション行リスト.Count - 1).摘要 = .摘要
                End If
                If "2" = Mid(._s有無_栄養改善, 1, 1) Then
                    sOptionコード = Code栄養改善加算
                    _オプション行リスト.Add(New c請求_基本(Me, sOptionコード, .事業所番号 & sKey & .サービス種類 & "." & sOptionコード, en.スケジュール_算定単位.月1回限度))
                    _オプション行リスト(_オプション行リスト.Count - 1).Add明細行_日付リスト(.サービス開始_日時, .サービス終了_日時, Integer.MinValue, tKohiList, True, 1, False, FCLib.en.送迎加算_タイプ.なし, "", "")
                    _オプション行リスト(_オプション行リスト.Count - 1).摘要 = .摘要
                End If
                If "2" = Mid(._s有無_口腔機能向上, 1, 1) Then
                    sOptionコード = Code口腔機能向上加算
                    _オプション行リスト.Add(New c請求_基本(Me, sOptionコード, .事業所番号 & sKey & .サービス種類 & "." & sOptionコード, en.スケジュール_算定単位.月1回限度))
                    _オプション行リスト(_オプション行リスト.Count - 1).Add明細行_日付リスト(.サービス開始_日時, .サービス終了_日時, Integer.MinValue, tKohiList, True, 1, False, FCLib.en.送迎加算_タイプ.なし, "", "")
                    _オプション行リスト(_オプション行リスト.Count - 1).摘要 = .摘要
                End If
                If "2" = Mid(._s有無_事業所評価, 1, 1) Then
                    sOptionコード = Code事業所評価加算
                    _オプション行リスト.Add(New c請求_基本(Me, sOptionコード, .事業所番号 & sKey & .サービス種類 & "." & sOptionコード, en.スケジュール_算定単位.月1回限度))
                    _オプション行リスト(_オプション行リスト.Count - 1).Add明細行_日付リスト(.サービス開始_日時, .サービス終了_日時, Integer.MinValue, tKohiList, True, 1, False, FCLib.en.送迎加算_タイプ.なし, "", "")
                    _オプション行リスト(_オプション行リスト.Count - 1).摘要 = .摘要
                End If


                '////////////若年性認知症利用者受入加算の場合の処理
                If "2" = Mid(.対象_XX_若年性認知症利用者受入加算, 1, 1) Then
                    ' This reads the flag the base constructor stored from iIs若年性認知症受入加算. The row
                    ' is added only when its first character is "2".
                    sOptionコード = Code若年性認知症利用者受入加算
                    _オプション行リスト.Add(New c請求_基本(Me, sOptionコード, .事業所番号 & sKey & .サービス種類 & "." & sOptionコード, en.スケジュール_算定単位.月1回限度))
                    _オプション行リスト(_オプション行リスト.Count - 1).Add明細行_日付リスト(.サービス開始_日時, .サービス終了_日時, Integer.MinValue, tKohiList, True, 1, False, FCLib.en.送迎加算_タイプ.なし, "", "")
                    _オプション行リスト(_オプション行リスト.Count - 1).摘要 = .摘要
                End If

                '////////////サービス提供体制強化加算の場合の処理
                If "" = iサービス提供体制強化加算のための要介護度 Then iサービス提供体制強化加算のための要介護度 = _要介護度
                ' These three checks test separate first-character values ("4", "2", "3"), so at
                ' most one of these rows is added.
                If "4" = Mid(.対象_XX_サービス提供体制強化, 1, 1) Then
                    If "要支援１" = iサービス提供体制強化加算のための要介護度 Then sOptionコード = Codeサービス提供体制加算Ⅰイ１ Else sOptionコード = Codeサービス提供体制加算Ⅰイ２
                    _オプション行リスト.Add(New c請求_基本(Me, sOptionコード, .事業所番号 & sKey & .サービス種類 & "." & sOptionコード, en.スケジュール_算定単位.月1回限度))
                    _オプション行リスト(_オプション行リスト.Count - 1).Add明細行_日付リスト(.サービス開始_日時, .サービス終了_日時, Integer.MinValue, tKohiList, True, 1, False, FCLib.en.送迎加算_タイプ.なし, "", "")
                    _オプション行リスト(_オプション行リスト.Count - 1).摘要 = .摘要
                End If
                If "2" = Mid(.対象_XX_サービス提供体制強化, 1, 1) Then
                    If "要支援１" = iサービス提供体制強化加算のための要介護度 Then sOptionコード = Codeサービス提供体制加算Ⅰロ１ Else sOptionコード = Codeサービス提供体制加算Ⅰロ２
                    _オプション行リスト.Add(New c請求_基本(Me, sOptionコード, .事業所番号 & sKey & .サービス種類 & "." & sOptionコード, en.スケジュール_算定単位.月1回限度))
                    _オプション行リスト(_オプション行リスト.Count - 1).Add明細行_日付リスト(.サービス開始_日時, .サービス終了_日時, Integer.MinValue, tKohiList, True, 1, False, FCLib.en.送迎加算_タイプ.なし, "", "")
                    _オプション行リスト(_オプション行リスト.Count - 1).摘要 = .摘要
                End If
                If "3" = Mid(.対象_XX_サービス提供体制強化, 1, 1) Then
                    If "要支援１" = iサービス提供体制強化加算のための要介護度 Then sOptionコード = Codeサービス提供体制加算Ⅱ１ Else sOptionコード = Codeサービス提供体制加算Ⅱ２
                    _オプション行リスト.Add(New c請求_基本(Me, sOptionコード, .事業所番号 & sKey & .サービス種類 & "." & sOptionコード, en.スケジュール_算定単位.月1回限度))
                    _オプション行リスト(_オプション行リスト.Count - 1).Add明細行_日付リスト(.サービス開始_日時, .サービス終了_日時, Integer.MinValue, tKohiList, True, 1, False, FCLib.en.送迎加算_タイプ.なし, "", "")
                    _オプション行リスト(_オプション行リスト.Count - 1).摘要 = .摘要
                End If


                '//////////////選択的サービス複数実施加算の場合の処理

                If 2 = FCLib.fc.ToInt(.対象_XX_通所_選択的サービス複数実施加算, False) Then
                    sOptionコード = Code複数サービス実施加算Ⅰ１
                    _オプション行リスト.Add(New c請求_基本(Me, sOptionコード, .事業所番号 & sKey & .サービス種類 & "." & sOptionコード, en.スケジュール_算定単位.月1回限度))
                    _オプション行リスト(_オプション行リスト.Count - 1).Add明細行_日付リスト(.サービス開始_日時, .サービス終了_日時, Integer.MinValue, tKohiList, True, 1, False, FCLib.en.送迎加算_タイプ.なし, "", "")
                    _オプション行リスト(_オプション行リスト.Count - 1).摘要 = .摘要
                End If

                If 3 = FCLib.fc.ToInt(.対象_XX_通所_選択的サービス複数実施加算, False) Then
                    sOptionコード = Code複数サービス実施加算Ⅰ２
                    _オプション行リスト.Add(New c請求_基本(Me, sOptionコード, .事業所番号 & sKey & .サービス種類 & "." & sOptionコード, en.スケジュール_算定単位.月1回限度))
                    _オプション行リスト(_オプション行リスト.Count - 1).Add明細行_日付リスト(.サービス開始_日時, .サービス終了_日時, Integer.MinValue, tKohiList, True, 1, False, FCLib.en.送迎加算_タイプ.なし, "", "")
                    _オプション行リスト(_オプション行リスト.Count - 1).摘要 = .摘要
                End If

                If 4 = FCLib.fc.ToInt(.対象_XX_通所_選択的サービス複数実施加算, False) Then
                    sOptionコード = Code複数サービス実施加算Ⅰ３
                    _オプション行リスト.Add(New c請求_基本(Me, sOptionコード, .事業所番号 & sKey & .サービス種類 & "." & sOptionコード, en.スケジュール_算定単位.月1回限度))
                    _オプション行リスト(_オプション行リスト.Count - 1).Add明細行_日付リスト(.サービス開始_日時, .サービス終了_日時, Integer.MinValue, tKohiList, True, 1, False, FCLib.en.送迎加算_タイプ.なし, "", "")
                    _オプション行リスト(_オプション行リスト.Count - 1).摘要 = .摘要
                End If

                If 5 = FCLib.fc.ToInt(.対象_XX_通所_選択的サービス複数実施加算, False) Then
                    sOptionコード = Code複数サービス実施加算Ⅱ
                    _オプション行リスト.Add(New c請求_基本(Me, sOptionコード, .事業所番号 & sKey & .サービス種類 & "." & sOptionコード, en.スケジュール_算定単位.月1回限度))
                    _オプション行リスト(_オプション行リスト.Count - 1).Add明細行_日付リスト(.サービス開始_日時, .サービス終了_日時, Integer.MinValue, tKohiList, True, 1, False, FCLib.en.送迎加算_タイプ.なし, "", "")
                    _オプション行リスト(_オプション行リスト.Count - 1).摘要 = .摘要
                End If


                '//////////////同一建物減算の場合の処理

                If 2 = FCLib.fc.ToInt(.対象_XX_同一建物居住減算, False) Then

                    ' The facility class is fetched only when this reduction is selected. A result
                    ' outside 1 to 3 leaves sOptionコード unchanged from an earlier block, so the
                    ' range check below is what keeps a stale code from being added.
                    iRet = FCLib.fc.ToInt(iCash事業所情報.f_Get事象優先_事業所体制_通所リハ_施設区分_病院または老健(iサービス種類_番号, 0), False)

                    If 1 = iRet Then
                        If "要支援１" = ._要介護度 Then sOptionコード = Code同一建物減算１１ Else sOptionコード = Code同一建物減算１２
                    ElseIf 2 = iRet Then
                        If "要支援１" = ._要介護度 Then sOptionコード = Code同一建物減算２１ Else sOptionコード = Code同一建物減算２２
                    ElseIf 3 = iRet Then
                        If "要支援１" = ._要介護度 Then sOptionコード = Code同一建物減算３１ Else sOptionコード = Code同一建物減算３２
                    End If
                    If 1 <= iRet AndAlso iRet <= 3 Then
                        _オプション行リスト.Add(New c請求_基本(Me, sOptionコード, .事業所番号 & sKey & .サービス種類 & "." & sOptionコード, en.スケジュール_算定単位.月1回限度))
                        _オプション行リスト(_オプション行リスト.Count - 1).Add明細行_日付リスト(.サービス開始_日時, .サービス終了_日時, Integer.MinValue, tKohiList, True, 1, False, FCLib.en.送迎加算_タイプ.なし, "", "")
                        _オプション行リスト(_オプション行リスト.Count - 1).摘要 = .摘要
                    End If
                End If

                '20140401 改正対応
                '//////////////栄養スクリーニング加算の場合の処理
                If "2" = Mid(._s栄養スクリーニング加算, 1, 1) Then
                    sOptionコード = Code栄養スクリーニング加算
                    _オプション行リスト.Add(New c請求_基本(Me, sOptionコード, .事業所番号 & sKey & .サービス種類 & "." & sOptionコード, en.スケジュール_算定単位.月1回限度))
                    _オプション行リスト(_オプション行リスト.Count - 1).Add明細行_日付リスト(.サービス開始_日時, .サービス終了_日時, Integer.MinValue, tKohiList, True, 1, False, FCLib.en.送迎加算_タイプ.なし, "", "")
                End If

                '//////////////リハビリマネジメント加算の場合の処理
                If "2" = Mid(._sリハビリマネジメント加算, 1, 1) Then
                    ' Unlike the earlier additions, this row uses the 一月につき calculation unit.
                    sOptionコード = Codeリハビリマネジメント加算
                    _オプション行リスト.Add(New c請求_基本(Me, sOptionコード, .事業所番号 & sKey & .サービス種類 & "." & sOptionコード, en.スケジュール_算定単位.一月につき))
                    _オプション行リスト(_オプション行リスト.Count - 1).Add明細行_日付リスト(.サービス開始_日時, .サービス終了_日時, Integer.MinValue, tKohiList, True, 1, False, FCLib.en.送迎加算_タイプ.なし, "", "")
                End If

                '//////////////生活行為向上リハ実施加算の場合の処理
                Dim sBuff As String = Mid(._s生活行為向上リハ実施加算, 1, 1)

                ' "1" and any unrecognised character both leave the code empty, so no row is
                ' added. "2" and "3" choose the Ⅰ and Ⅱ codes.
                Select Case sBuff
                    Case "1"
                        '加算なし
                        sOptionコード = String.Empty
                    Case "2"
                        sOptionコード = Code生活行為向上リハ実施加算Ⅰ
                    Case "3"
                        sOptionコード = Code生活行為向上リハ実施加算Ⅱ
                    Case Else
                        sOptionコード = String.Empty
                End Select
                If (Not String.IsNullOrEmpty(sOptionコード)) Then

                    _オプション行リスト.Add(New c請求_基本(Me, sOptionコード, .事業所番号 & sKey & .サービス種類 & "." & sOptionコード, en.スケジュール_算定単位.一月につき))
                    _オプション行リスト(_オプション行リスト.Count - 1).Add明細行_日付リスト(.サービス開始_日時, .サービス終了_日時, Integer.MinValue, tKohiList, True, 1, False, FCLib.en.送迎加算_タイプ.なし, "", "")
                End If

            End If
        End With

    End Sub

    ''' <summary>
    ''' Returns Nothing for any index outside the list, including negatives, so callers can step
    ''' through indexes until they get Nothing.
    ''' </summary>
    Overrides Function Getオプション行リスト(ByVal i行番号 As Integer) As c請求_基本
        If 0 <= i行番号 AndAlso i行番号 < _オプション行リスト.Count Then
            Return _オプション行リスト(i行番号)
        Else
            Return Nothing
        End If

    End Function

    ''' <summary>
    ''' The weekly record gets the service type and the addition and reduction flags as stored on
    ''' this row. No dates or day-rate fields are copied.
    ''' </summary>
    Overrides Function スケジュールから週間DBデータ設定() As c週間DB_データ
        Dim dat As c週間DB_データ = New c週間DB_データ
        dat.対象_サービス種類 = サービス種類

        ' //////////////////////////////////////////////
        ' START OF 月間総時間数周り以外　
        ' //////////////////////////////////////////////
        With dat

            .対象_XX_同一建物居住減算 = 対象_XX_同一建物居住減算
            .対象_6X_運動器機能 = Me._s有無_運動器機能向上
            .対象_6X_栄養改善 = Me._s有無_栄養改善
            .対象_6X_口腔機能向上 = Me._s有無_口腔機能向上
            .対象_6X_事業所評価 = Me._s有無_事業所評価
            .対象_XX_サービス提供体制強化加算 = 対象_XX_サービス提供体制強化
            .対象_XX_中山間地域利用者加算 = 対象_XX_中山間地域利用者
            .対象_XX_若年性認知症利用者受入加算 = 対象_XX_若年性認知症利用者受入加算
            .対象_6X_選択的サービス複数実施加算 = 対象_XX_通所_選択的サービス複数実施加算

            .対象_XX_栄養スクリーニング加算 = Me._s栄養スクリーニング加算
            .対象_66_リハビリマネジメント加算 = Me._sリハビリマネジメント加算
            .対象_66_生活行為向上リハ実施加算 = Me._s生活行為向上リハ実施加算
            .対象_66_生活行為向上リハの実施後にリハを継続した場合の減算 = Me._s生活行為向上リハの実施後にリハを継続した場合の減算

        End With
        ' //////////////////////////////////////////////
        ' END OF 月間総時間数周り以外　
        ' //////////////////////////////////////////////

        Return dat
    End Function


    ''' <summary>
    ''' i日付 is a day of the month whose year and month come from サービス開始_日時.
    ''' </summary>
    Public Overrides Function スケジュールから月間DBデータ設定(ByVal i日付 As Integer) As c月間DB_データ
        Dim dat As c月間DB_データ = New c月間DB_データ
        dat.対象_サービス種類 = サービス種類
        With dat
            .対象_XX_同一建物居住減算 = 対象_XX_同一建物居住減算
            Dim i年 As Integer = fc.d日付関係.西暦Y_Int(サービス開始_日時)
            Dim i月 As Integer = fc.d日付関係.西暦M_Int(サービス開始_日時)

            Dim s時分 As String = ""
            s時分 = fc.d日付関係.時間HM(サービス開始_日時, False)
            ' The date is rebuilt from the start year and month, the given day and the start time
            ' of day. With a March start and i日付 15, it gives March 15 at that time. DateSerial
            ' rolls an out-of-range day into the next month.
            .サービス開始日時 = FCLib.DateJp.CDate(DateSerial(i年, i月, i日付) & " " & s時分)

            s時分 = fc.d日付関係.時間HM(サービス終了_日時, False)
            ' The end uses the same day, so only the time of day is taken from サービス終了_日時.
            .サービス終了日時 = FCLib.DateJp.CDate(DateSerial(i年, i月, i日付) & " " & s時分)

            .対象_6X_運動器機能 = Me._s有無_運動器機能向上
            .対象_6X_栄養改善 = Me._s有無_栄養改善
            .対象_6X_口腔機能向上 = Me._s有無_口腔機能向上
            .対象_6X_事業所評価 = Me._s有無_事業所評価
            .対象_XX_サービス提供体制強化加算 = 対象_XX_サービス提供体制強化
            .対象_XX_中山間地域利用者加算 = 対象_XX_中山間地域利用者
            .対象_XX_若年性認知症利用者受入加算 = 対象_XX_若年性認知症利用者受入加算
            ' The reduction spec and the day-rate flag and day numbers are copied only into the
            ' monthly record, not the weekly one. The day numbers stay as the integers the
            ' constructor stored.
            .対象_66_月単位_減算指定 = 対象_XX_減算指定
            .対象_66_月単位_給付単位_日割有無 = Is日割タイプ
            .対象_XX_日割開始日 = 日割_サービス開始日付  '数値の形で来ている
            .対象_XX_日割終了日 = 日割_サービス終了日付
            .対象_6X_選択的サービス複数実施加算 = 対象_XX_通所_選択的サービス複数実施加算

            .対象_XX_栄養スクリーニング加算 = Me._s栄養スクリーニング加算
            .対象_66_リハビリマネジメント加算 = Me._sリハビリマネジメント加算
            .対象_66_生活行為向上リハ実施加算 = Me._s生活行為向上リハ実施加算
            .対象_66_生活行為向上リハの実施後にリハを継続した場合の減算 = Me._s生活行為向上リハの実施後にリハを継続した場合の減算

        End With

        Return dat
    End Function

End Class
