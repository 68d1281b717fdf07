' Builds one monthly billing schedule entry for a single service, and the base record's own detail
' line, from office data, a care level, a date range and several add-on flags. The constructor
' runs in three steps. First it validates its inputs, then it resolves the main service code, name
' and units, and last it appends one child c請求_基本 to _オプション行リスト for each add-on the flags select.
' Callers read those children back through Getオプション行リスト. The two DB methods copy this entry's
' flags back into weekly or monthly storage objects. The shared Code fields supply the service
' code strings for the add-on rows; this class only reads them.
Option Strict Off
Option Explicit On
Public Class c月間スケジュール65_予防通所介護
    Inherits c請求_基本
    '--------------------------   追  加     サービス手入力テスト  -----------------------------
    Public Shared Codeアクティビティ加算 As String
    Public Shared Code運動器機能向上加算 As String
    Public Shared Code栄養改善加算 As String
    Public Shared Code口腔機能向上加算 As String

    Public Shared Code事業所評価加算 As String
    Public Shared Code若年性認知症利用者受入加算 As String


    Public Shared Codeサービス提供体制加算Ⅰイ１ As String
    Public Shared Codeサービス提供体制加算Ⅰイ２ As String
    Public Shared Codeサービス提供体制加算Ⅰロ１ As String
    Public Shared Codeサービス提供体制加算Ⅰロ２ As String
    Public Shared Codeサービス提供体制加算Ⅱ１ As String
    Public Shared Codeサービス提供体制加算Ⅱ２ As String

    Public Shared Code中山間地域利用者加算 As String
    Public Shared Code中山間地域利用者加算_日割 As String

    Public Shared Code同一建物減算１ As String
    Public Shared Code同一建物減算２ As String
    Public Shared Code生活向上グループ活動加算 As String


    '--------------------------   追  加     サービス手入力テスト  -----------------------------

    Public Shared Code複数サービス実施加算Ⅰ１ As String
    Public Shared Code複数サービス実施加算Ⅰ２ As String
    Public Shared Code複数サービス実施加算Ⅰ３ As String
    Public Shared Code複数サービス実施加算Ⅱ As String

    'h23.4.1～
    Public Shared Code処遇改善加算Ⅰ As String
    Public Shared Code処遇改善加算Ⅱ As String
    Public Shared Code処遇改善加算Ⅲ As String
    Public Shared Code処遇改善加算Ⅳ As String
    Public Shared Code処遇改善加算Ⅴ As String
    Public Shared Code処遇改善加算Ⅰ_H2903 As String
    Public Shared Code処遇改善加算Ⅱ_H2903 As String
    Public Shared Code処遇改善加算Ⅲ_H2903 As String
    Public Shared Code処遇改善加算Ⅳ_H2903 As String
    '-----------------------------------------------------------------------------------------
    Public _要介護度 As String = ""

    'h24.1.26 追加
    Public _s有無_給付単位_日割り As Boolean = False '単位の回数は、合計ベース、計下記間隔は日ベースのケース・という事があるので日割り有無 を持つ

    ''' <summary>
    ''' These flags work on their first character. "2" adds an option row, "1" is accepted with no
    ''' row, and anything else, including an empty string, raises the matching error code unless the
    ''' constructor runs in ErrMsg mode.
    ''' </summary>
    Public _s有無_運動器機能向上 As String = ""
    Public _s有無_栄養改善 As String = ""
    Public _s有無_口腔機能向上 As String = ""
    Public _s有無_事業所評価 As String = ""
    Public _s有無_生活機能向上グループ活動加算 As String = ""

    'h24.3.21 追加
    Public _週間データ用_曜日 As String = ""

    '_オプションデータ
    Public _オプション行リスト As New List(Of c請求_基本)

    '--------------------------   追  加     サービス手入力テスト  -----------------------------
    Public Overrides Function Getオプション行リスト(ByVal i行番号 As Integer) As c請求_基本
        ' Returns Nothing for any index outside the list. With three option rows, index 3 or −1
        ' gives Nothing, so callers can loop until they receive Nothing.
        If (0 <= i行番号 AndAlso i行番号 < _オプション行リスト.Count) Then
            Return _オプション行リスト(i行番号)
        End If

        Return Nothing
    End Function
    ''' <summary>
    ''' 呼出し元で、必ずリリースすること****
    ''' </summary>
    Public Sub New(ByVal iサービス種類_番号 As Integer, _
                   ByVal isErrAssertなし As Boolean, _
                   ByVal i更新キー As String, _
                   ByVal iCash事業所情報 As cCashJigyosyo, _
                   ByVal i公費リスト As List(Of c請求_公費情報), _
                   ByVal i要介護度 As String, _
                   ByVal iサービス開始_日時 As DateTime, _
                   ByVal iサービス終了_日時 As DateTime, _
                   ByVal i減算指定 As String, _
                   ByVal i有無_運動器機能向上 As String, _
                   ByVal i有無_栄養改善 As String, _
                   ByVal i有無_口腔機能向上 As String, _
                   ByVal i有無_事業所評価 As String, _
                   ByVal i有無_給付単位_日割り As Boolean, _
                   ByVal i日割_開始日 As Integer, _
                   ByVal i日割_終了日 As Integer, _
                   ByRef i日割_月間リスト() As String, _
                   ByVal iIs中山間地域利用者 As Boolean, _
                   ByVal iサービス提供体制強化加算 As String, _
                   ByVal iIs若年性認知症受入加算 As Boolean, _
                   ByVal i生活機能向上グループ活動加算 As String, _
                   ByVal i選択的サービス As String, _
                   ByVal is同一建物減算 As Boolean, _
                   ByVal i処遇改善加算 As String, _
                   ByVal iFK_サテライト As Integer, _
                   Optional ByVal iサービス提供体制強化加算のための要介護度 As String = "")

        ' Address parts are concatenated with no separator, and 送迎減算 is always なし for this
        ' service. Most of the base record, including 事業所番号, サービス種類 and the 若年性 and サービス提供体制
        ' targets read later, comes from this call.
        MyBase.New(i更新キー, _
                   iCash事業所情報.PK_サービス事業者, _
                   iCash事業所情報.事業所番号, _
                   iCash事業所情報.地域区分, _
                   iCash事業所情報.事業区分, _
                   iCash事業所情報.GetMeisyoByService(), _
                   iCash事業所情報.GetKobetuMeisyo(iサービス種類_番号), _
                   iCash事業所情報.名称, _
                   iCash事業所情報.住所_郵便番号, _
                   iCash事業所情報.住所_都道府県 & _
                        iCash事業所情報.住所_市区町村 & _
                        iCash事業所情報.住所_その他 & _
                        iCash事業所情報.住所_その他2, _
                   iCash事業所情報.TEL, iCash事業所情報.FAX, _
                   iCash事業所情報.GetKobetuWaribiki(iサービス種類_番号), _
                   i減算指定, _
                   iCash事業所情報.GetKobetuTokutiKasan(iサービス種類_番号), _
                   False, _
                   iIs中山間地域利用者, _
                   iサービス提供体制強化加算, iIs若年性認知症受入加算, i処遇改善加算, is同一建物減算, _
                    en.送迎減算.なし, _
                   "", CStr(iサービス種類_番号), "", Nothing, "", Nothing, Nothing, iFK_サテライト)

        Dim サービス種類名 As String = Getサービス種類名称(iサービス種類_番号, en.Getサービス種類名称_オプション.番号つき, False)

        Dim 要介護度エラー As Boolean
        Dim 事業所エラー As Boolean
        Dim サービス開始時間エラー As Boolean
        Dim サービス終了時間エラー As Boolean
        Dim Err生活機能向上グループ活動加算 As Boolean
        Dim Err運動器機能向上加算 As Boolean
        Dim Err栄養改善加算 As Boolean
        Dim Err口腔機能向上加算 As Boolean
        Dim Err事業所評価加算 As Boolean
        Dim err職員の欠員又は定員超過 As Boolean

        With Me
            ' Marks the main row as limited to once per month. Every option row below is created
            ' with the same unit.
            .算定単位 = en.スケジュール_算定単位.月1回限度

            ._要介護度 = i要介護度
            .サービス開始_日時 = iサービス開始_日時
            .サービス終了_日時 = iサービス終了_日時
            '給付単位数
            ._s有無_給付単位_日割り = i有無_給付単位_日割り
            If ._s有無_給付単位_日割り = True Then
                .Is日割タイプ = True
                .日割_サービス開始日付 = i日割_開始日
                '2012/07/31
                .日割_サービス終了日付 = i日割_終了日
                ' Inclusive day count, so start day 10 and end day 20 give 11 days. A start day of
                ' 0 means no proration start, and the count is forced to 0.
                .日割_日数 = i日割_終了日 - i日割_開始日 + 1
                If i日割_開始日 = 0 Then
                    .日割_日数 = 0
                End If
            End If

            .日割_月間リスト = i日割_月間リスト


            '-------  Body部 ----------------

            ._s有無_運動器機能向上 = i有無_運動器機能向上
            ._s有無_栄養改善 = i有無_栄養改善
            ._s有無_口腔機能向上 = i有無_口腔機能向上
            ._s有無_事業所評価 = i有無_事業所評価

            ._s有無_生活機能向上グループ活動加算 = i生活機能向上グループ活動加算

            'h22.9.14 追加
            .対象_XX_通所_選択的サービス複数実施加算 = i選択的サービス


            ErrMsg = "" 'h18.12.17

            要介護度エラー = Not ((FCLib.mAdo.isNullDate(iサービス開始_日時)) OrElse (i要介護度 = "要支援１")) And (i要介護度 <> "要支援２")

            事業所エラー = "" = iCash事業所情報.PK_サービス事業者
            サービス開始時間エラー = FCLib.mAdo.isNullDate(iサービス開始_日時)
            サービス終了時間エラー = FCLib.mAdo.isNullDate(iサービス終了_日時) OrElse (iサービス開始_日時 >= iサービス終了_日時)

            ' Mid returns "" for an empty string, so an unset flag fails both comparisons and is
            ' treated as an error.
            Err生活機能向上グループ活動加算 = (Mid(i生活機能向上グループ活動加算, 1, 1) <> "2") And (Mid(i生活機能向上グループ活動加算, 1, 1) <> "1")
            Err運動器機能向上加算 = (Mid(i有無_運動器機能向上, 1, 1) <> "2") And (Mid(i有無_運動器機能向上, 1, 1) <> "1")
            Err栄養改善加算 = (Mid(i有無_栄養改善, 1, 1) <> "2") And (Mid(i有無_栄養改善, 1, 1) <> "1")
            Err口腔機能向上加算 = (Mid(i有無_口腔機能向上, 1, 1) <> "2") And (Mid(i有無_口腔機能向上, 1, 1) <> "1")
            Err事業所評価加算 = (Mid(i有無_事業所評価, 1, 1) <> "2") And (Mid(i有無_事業所評価, 1, 1) <> "1")
            ' An empty reduction setting passes. A non-empty one must contain なし, 超 or 欠
            ' somewhere, or it is flagged.
            err職員の欠員又は定員超過 = (i減算指定 <> "") And (InStr(i減算指定, "なし") = 0) And (InStr(i減算指定, "超") = 0) And (InStr(i減算指定, "欠") = 0)


            ' In normal mode every detected problem is recorded as an error code, and construction
            ' continues so the record still carries as much data as possible.
            If Not (isErrAssertなし) Then
                If 要介護度エラー Then Me.Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_要介護度)
                If 事業所エラー Then Me.Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_事業所未指定)
                If サービス開始時間エラー Then Me.Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス開始_日時)
                If サービス終了時間エラー Then Me.Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス終了_日時)

                If Err生活機能向上グループ活動加算 Then Me.Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_予防通所_生活機能向上グループ活動加算)
                If Err運動器機能向上加算 Then Me.Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_予防通所_運動器機能向上加算)
                If Err栄養改善加算 Then Me.Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_予防通所_栄養改善加算)
                If Err口腔機能向上加算 Then Me.Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_予防通所_口腔機能向上加算)
                If Err事業所評価加算 Then Me.Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_予防通所_事業所評価加算)
                If err職員の欠員又は定員超過 Then Me.Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_職員欠員または定員超過)
            Else
                ' In ErrMsg mode only the first of the four basic errors is reported, and the
                ' constructor stops before any rows are built. Add-on flag errors and the staffing
                ' check are ignored in this mode.
                If 要介護度エラー Then
                    ErrMsg = "指定の日付は、要介護度が異なるため「" & c請求_基本.Getサービス種類名称(iサービス種類_番号, en.Getサービス種類名称_オプション.番号なし, False) & "」をスケジュールできません"
                    Exit Sub
                ElseIf 事業所エラー Then
                    ErrMsg = "事業所を指定してください"
                    Exit Sub
                ElseIf サービス開始時間エラー Then
                    ErrMsg = "開始時間を指定してください"
                    Exit Sub
                ElseIf サービス終了時間エラー Then
                    ErrMsg = "終了時間を指定してください"
                    Exit Sub
                End If
            End If

            '-------  Body部 ----------------
            Dim work_サービス名 As String = ""
            Dim work_サービスコード As String = ""
            Dim work_ErrMsg As String = ""

            Dim work_サービス単位数 As Integer = Nothing
            Dim work11 As String = ""

            ' The three work variables are read afterwards as this call's results: the service
            ' name, the service code, and a message in work11. Its inputs are the level, the
            ' reduction setting, the prorated day count and the date range.
            Ver4対応_サービスコード.Get_65_ServiceCode(._要介護度, .対象_XX_減算指定, .日割_日数, .サービス開始_日時, .サービス終了_日時, work_サービス名, work_サービスコード, work11)

            ' A message from the code lookup stops row building only in ErrMsg mode. In normal
            ' mode it is ignored, and the empty-code check below records the failure instead.
            If (isErrAssertなし = True) And (work11 <> "") Then
                ErrMsg = work11
            Else
                'h20.4.1 以降 独自サービス含む
                If "" = work_サービスコード Then Me.Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービスコード)
                .サービスコード = work_サービスコード
                .サービス名称 = work_サービス名
                ' Looks up the master name and units by service kind plus service code at the
                ' start date. An empty name or zero units only sets an error code; the row is
                ' still built with whatever came back.
                Ver4対応_サービスコード.GetKaigoMasterNameAndTanniSu(.サービス開始_日時, .サービス種類 & .サービスコード, work_サービス名, work_サービス単位数, Nothing, "")

                If work_サービス名 = "" Then Me.Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス名称取得不可)

                If 0 = work_サービス単位数 Then Me.Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス単位数取得不可)
                .サービス単位数 = work_サービス単位数

                ' A non-zero office discount becomes the remark, for example 5 gives "5%". The
                ' same remark is copied onto every option row, so they show the discount too.
                If 0.0 <> iCash事業所情報.GetKobetuWaribiki(iサービス種類_番号) Then
                    .摘要 = iCash事業所情報.GetKobetuWaribiki(iサービス種類_番号) & "%"
                End If

                '公費
                Dim w_公費リスト As List(Of c請求_公費情報) = Adj公費リスト(iサービス種類_番号, i公費リスト)

                ' Proration days are plain day numbers, and they are placed in the year and month
                ' of サービス開始_日時.
                Dim iY As Integer = FCLib.fc.d日付関係.西暦Y_Int(.サービス開始_日時)
                Dim i月 As Integer = FCLib.fc.d日付関係.西暦M_Int(.サービス開始_日時)

                Dim wk_サービス開始_時間 As DateTime = .サービス開始_日時
                Dim wk_サービス終了_時間 As DateTime = .サービス終了_日時
                If .Is日割タイプ = True Then
                    ' A day of 0 leaves the date unset rather than building an invalid DateSerial.
                    ' Otherwise day 12 becomes the 12th of the start month.
                    If 0 = FCLib.mAdo.Null2Int(i日割_開始日) Then
                        wk_サービス開始_時間 = Nothing '未設定にしておく
                    Else
                        wk_サービス開始_時間 = DateSerial(iY, i月, i日割_開始日)
                    End If

                    If 0 = FCLib.mAdo.Null2Int(i日割_終了日) Then
                        wk_サービス終了_時間 = Nothing '未設定にしておく
                    Else
                        wk_サービス終了_時間 = DateSerial(iY, i月, i日割_終了日)
                    End If
                End If


                ' Only the main row uses the prorated dates. Option rows below always pass the
                ' full サービス開始_日時 to サービス終了_日時 range, and pass True where this call passes False.
                c請求_基本.Add明細行_日付リスト(Me, wk_サービス開始_時間, wk_サービス終了_時間, Integer.MinValue, w_公費リスト, False, 1, False, Nothing, "", "")
                ' The grouping key is 事業所番号.1.1.サービス種類.サービスコード.startHM.endHM. Option rows use
                ' ".1.2." in the same position so they group apart from the main row.
                .利用提供票用集計キー = .事業所番号 & ".1.1." & .サービス種類 & "." & .サービスコード & _
                 "." & FCLib.fc.d日付関係.時間HM(サービス開始_日時, False) & "." & FCLib.fc.d日付関係.時間HM(サービス終了_日時, False)

                '画面表示用ソートキー
                .画面表示用ソートキー = "1." & FCLib.fc.d日付関係.時間HM(サービス開始_日時, False) & "." & FCLib.fc.d日付関係.時間HM(サービス終了_日時, False) & "." & iサービス種類_番号 & "." & Format(FCLib.mAdo.Null2Int(i日割_開始日), "00") & "." & .FK_事業所


                ' Each option row below follows the same pattern: create a child with this record
                ' as parent, then add date details to the last list element, which is the child
                ' just added. It then copies the remark. The order must stay add-then-index, or
                ' the details land on the wrong row.
                Dim sb_key As String = ".1.2."
                'オプション行
                Dim wサービス名 As String = ""
                '--------------------------   追  加     サービス手入力テスト  -----------------------------

                If Mid(._s有無_運動器機能向上, 1, 1) = "2" Then
                    wサービス名 = Code運動器機能向上加算
                    ._オプション行リスト.Add(New c請求_基本(Me, wサービス名, _
                                .事業所番号 & sb_key & .サービス種類 & "." & wサービス名, en.スケジュール_算定単位.月1回限度))
                    c請求_基本.Add明細行_日付リスト(._オプション行リスト(._オプション行リスト.Count - 1), .サービス開始_日時, .サービス終了_日時, _
                        Integer.MinValue, w_公費リスト, True, 1, False, Nothing, "", "")
                    ._オプション行リスト(._オプション行リスト.Count - 1).摘要 = .摘要
                End If
                If Mid(._s有無_栄養改善, 1, 1) = "2" Then
                    wサービス名 = Code栄養改善加算
                    ._オプション行リスト.Add(New c請求_基本(Me, wサービス名, _
                              .事業所番号 & sb_key & .サービス種類 & "." & wサービス名, en.スケジュール_算定単位.月1回限度))

                    c請求_基本.Add明細行_日付リスト(._オプション行リスト(._オプション行リスト.Count - 1), .サービス開始_日時, .サービス終了_日時, _
                        Integer.MinValue, w_公費リスト, True, 1, False, Nothing, "", "")
                    ._オプション行リスト(._オプション行リスト.Count - 1).摘要 = .摘要
                End If
                If Mid(._s有無_口腔機能向上, 1, 1) = "2" Then
                    wサービス名 = Code口腔機能向上加算
                    ._オプション行リスト.Add(New c請求_基本(Me, wサービス名, _
                              .事業所番号 & sb_key & .サービス種類 & "." & wサービス名, en.スケジュール_算定単位.月1回限度))

                    c請求_基本.Add明細行_日付リスト(._オプション行リスト(._オプション行リスト.Count - 1), .サービス開始_日時, .サービス終了_日時, _
                        Integer.MinValue, w_公費リスト, True, 1, False, Nothing, "", "")
                    ._オプション行リスト(._オプション行リスト.Count - 1).摘要 = .摘要
                End If


                If Mid(._s有無_事業所評価, 1, 1) = "2" Then
                    wサービス名 = Code事業所評価加算
                    ._オプション行リスト.Add(New c請求_基本(Me, wサービス名, _
                              .事業所番号 & sb_key & .サービス種類 & "." & wサービス名, en.スケジュール_算定単位.月1回限度))

                    c請求_基本.Add明細行_日付リスト(._オプション行リスト(._オプション行リスト.Count - 1), .サービス開始_日時, .サービス終了_日時, _
                         Integer.MinValue, w_公費リスト, True, 1, False, Nothing, "", "")
                    ._オプション行リスト(._オプション行リスト.Count - 1).摘要 = .摘要
                End If


                '-------------------------------------   若年性認知症利用者受入加算
                If Mid(.対象_XX_若年性認知症利用者受入加算, 1, 1) = "2" Then
                    wサービス名 = Code若年性認知症利用者受入加算
                    ._オプション行リスト.Add(New c請求_基本(Me, wサービス名, _
                              .事業所番号 & sb_key & .サービス種類 & "." & wサービス名, en.スケジュール_算定単位.月1回限度))

                    c請求_基本.Add明細行_日付リスト(._オプション行リスト(._オプション行リスト.Count - 1), .サービス開始_日時, .サービス終了_日時, _
                         Integer.MinValue, w_公費リスト, True, 1, False, Nothing, "", "")
                    ._オプション行リスト(._オプション行リスト.Count - 1).摘要 = .摘要
                End If
                '------------------------------------------------------------------

                'サービス提供体制強化加算
                If iサービス提供体制強化加算のための要介護度 = "" Then iサービス提供体制強化加算のための要介護度 = _要介護度
                With Me
                    'サービス提供体制強化加算  'h25.4.1
                    If Mid(.対象_XX_サービス提供体制強化, 1, 1) = "4" Then
                        '要介護度別　要支援の場合１，要介護１～５加算Ⅰ（２）イと改訂後サービス提供体制加算Ⅰイの単位が異なる設定

                        If (iサービス提供体制強化加算のための要介護度 = "" & "要支援１" & "") Then
                            wサービス名 = Codeサービス提供体制加算Ⅰイ１
                        Else
                            wサービス名 = Codeサービス提供体制加算Ⅰイ２
                        End If

                        ._オプション行リスト.Add(New c請求_基本(Me, wサービス名, _
                                  .事業所番号 & sb_key & .サービス種類 & "." & wサービス名, en.スケジュール_算定単位.月1回限度))

                        c請求_基本.Add明細行_日付リスト(._オプション行リスト(._オプション行リスト.Count - 1), .サービス開始_日時, .サービス終了_日時, _
                             Integer.MinValue, w_公費リスト, True, 1, False, Nothing, "", "")
                        ._オプション行リスト(._オプション行リスト.Count - 1).摘要 = .摘要

                    End If


                End With

                With Me
                    'サービス提供体制強化加算  'h25.4.1
                    If Mid(.対象_XX_サービス提供体制強化, 1, 1) = "2" Then
                        '要介護度別　要支援の場合１，要介護１～５加算Ⅰ（２）イと改訂後サービス提供体制加算Ⅰイの単位が異なる設定

                        If (iサービス提供体制強化加算のための要介護度 = "" & "要支援１" & "") Then
                            wサービス名 = Codeサービス提供体制加算Ⅰロ１
                        Else
                            wサービス名 = Codeサービス提供体制加算Ⅰロ２
                        End If

                        ._オプション行リスト.Add(New c請求_基本(Me, wサービス名, _
                                  .事業所番号 & sb_key & .サービス種類 & "." & wサービス名, en.スケジュール_算定単位.月1回限度))

                        c請求_基本.Add明細行_日付リスト(._オプション行リスト(._オプション行リスト.Count - 1), .サービス開始_日時, .サービス終了_日時, _
                             Integer.MinValue, w_公費リスト, True, 1, False, Nothing, "", "")
                        ._オプション行リスト(._オプション行リスト.Count - 1).摘要 = .摘要

                    End If


                End With

                With Me
                    'サービス提供体制強化加算  'h25.4.1
                    If Mid(.対象_XX_サービス提供体制強化, 1, 1) = "3" Then
                        '要介護度別　要支援の場合１，要介護１～５加算Ⅰ（２）イと改訂後サービス提供体制加算Ⅰイの単位が異なる設定

                        If (iサービス提供体制強化加算のための要介護度 = "" & "要支援１" & "") Then
                            wサービス名 = Codeサービス提供体制加算Ⅱ１
                        Else
                            wサービス名 = Codeサービス提供体制加算Ⅱ２
                        End If

                        ._オプション行リスト.Add(New c請求_基本(Me, wサービス名, _
                                  .事業所番号 & sb_key & .サービス種類 & "." & wサービス名, en.スケジュール_算定単位.月1回限度))

                        c請求_基本.Add明細行_日付リスト(._オプション行リスト(._オプション行リスト.Count - 1), .サービス開始_日時, .サービス終了_日時, _
                             Integer.MinValue, w_公費リスト, True, 1, False, Nothing, "", "")
                        ._オプション行リスト(._オプション行リスト.Count - 1).摘要 = .摘要
                    End If


                End With

                If Mid(._s有無_生活機能向上グループ活動加算, 1, 1) = "2" Then
                    wサービス名 = Code生活向上グループ活動加算
                    ._オプション行リスト.Add(New c請求_基本(Me, wサービス名, _
                              .事業所番号 & sb_key & .サービス種類 & "." & wサービス名, en.スケジュール_算定単位.月1回限度))
                    c請求_基本.Add明細行_日付リスト(._オプション行リスト(._オプション行リスト.Count - 1), .サービス開始_日時, .サービス終了_日時, _
                        Integer.MinValue, w_公費リスト, True, 1, False, Nothing, "", "")
                    ._オプション行リスト(._オプション行リスト.Count - 1).摘要 = .摘要
                End If


                ' The selected-services value is converted to an integer, and 2, 3, 4 and 5 map to
                ' Ⅰ１, Ⅰ２, Ⅰ３ and Ⅱ. Any other value, including one that does not convert, adds no
                ' row, and at most one of these four blocks can match.
                If 2 = FCLib.fc.ToInt(.対象_XX_通所_選択的サービス複数実施加算, False) Then
                    wサービス名 = Code複数サービス実施加算Ⅰ１
                    ._オプション行リスト.Add(New c請求_基本(Me, wサービス名, _
                              .事業所番号 & sb_key & .サービス種類 & "." & wサービス名, en.スケジュール_算定単位.月1回限度))
                    c請求_基本.Add明細行_日付リスト(._オプション行リスト(._オプション行リスト.Count - 1), .サービス開始_日時, .サービス終了_日時, _
                       Integer.MinValue, w_公費リスト, True, 1, False, Nothing, "", "")
                    ._オプション行リスト(._オプション行リスト.Count - 1).摘要 = .摘要
                End If

                If 3 = FCLib.fc.ToInt(.対象_XX_通所_選択的サービス複数実施加算, False) Then
                    wサービス名 = Code複数サービス実施加算Ⅰ２
                    ._オプション行リスト.Add(New c請求_基本(Me, wサービス名, _
                              .事業所番号 & sb_key & .サービス種類 & "." & wサービス名, en.スケジュール_算定単位.月1回限度))

                    c請求_基本.Add明細行_日付リスト(._オプション行リスト(._オプション行リスト.Count - 1), .サービス開始_日時, .サービス終了_日時, _
                         Integer.MinValue, w_公費リスト, True, 1, False, Nothing, "", "")
                    ._オプション行リスト(._オプション行リスト.Count - 1).摘要 = .摘要
                End If

                If 4 = FCLib.fc.ToInt(.対象_XX_通所_選択的サービス複数実施加算, False) Then
                    wサービス名 = Code複数サービス実施加算Ⅰ３
                    ._オプション行リスト.Add(New c請求_基本(Me, wサービス名, _
                              .事業所番号 & sb_key & .サービス種類 & "." & wサービス名, en.スケジュール_算定単位.月1回限度))

                    c請求_基本.Add明細行_日付リスト(._オプション行リスト(._オプション行リスト.Count - 1), .サービス開始_日時, .サービス終了_日時, _
                         Integer.MinValue, w_公費リスト, True, 1, False, Nothing, "", "")
                    ._オプション行リスト(._オプション行リスト.Count - 1).摘要 = .摘要
                End If

                If 5 = FCLib.fc.ToInt(.対象_XX_通所_選択的サービス複数実施加算, False) Then
                    wサービス名 = Code複数サービス実施加算Ⅱ
                    ._オプション行リスト.Add(New c請求_基本(Me, wサービス名, _
                              .事業所番号 & sb_key & .サービス種類 & "." & wサービス名, en.スケジュール_算定単位.月1回限度))

                    c請求_基本.Add明細行_日付リスト(._オプション行リスト(._オプション行リスト.Count - 1), .サービス開始_日時, .サービス終了_日時, _
                        Integer.MinValue, w_公費リスト, True, 1, False, Nothing, "", "")
                    ._オプション行リスト(._オプション行リスト.Count - 1).摘要 = .摘要
                End If

                '同一建物居住減算
                If 2 = FCLib.fc.ToInt(.対象_XX_同一建物居住減算, False) Then
                    If Me._要介護度 = "" & "要支援１" & "" Then
                        wサービス名 = Code同一建物減算１
                    Else
                        wサービス名 = Code同一建物減算２
                    End If
                    ._オプション行リスト.Add(New c請求_基本(Me, wサービス名, _
                              .事業所番号 & sb_key & .サービス種類 & "." & wサービス名, en.スケジュール_算定単位.月1回限度))
                    c請求_基本.Add明細行_日付リスト(._オプション行リスト(._オプション行リスト.Count - 1), .サービス開始_日時, .サービス終了_日時, _
                        Integer.MinValue, w_公費リスト, True, 1, False, Nothing, "", "")
                    ._オプション行リスト(._オプション行リスト.Count - 1).摘要 = .摘要
                End If


            End If

        End With


        '--------------------------   追  加     サービス手入力テスト  -----------------------------

    End Sub
    ''' <summary>
    ''' Copies only the flags and targets into a weekly record. No dates, proration days, reduction
    ''' setting or satellite key are carried over, unlike the monthly version below.
    ''' </summary>
    Public Overrides Function スケジュールから週間DBデータ設定() As c週間DB_データ

        Dim WDB As New c週間DB_データ

        With WDB
            .対象_サービス種類 = Me.サービス種類
            .対象_XX_同一建物居住減算 = Me.対象_XX_同一建物居住減算
            .対象_6X_運動器機能 = Me._s有無_運動器機能向上
            .対象_6X_栄養改善 = Me._s有無_栄養改善
            .対象_6X_口腔機能向上 = Me._s有無_口腔機能向上
            .対象_6X_事業所評価 = Me._s有無_事業所評価

            .対象_XX_サービス提供体制強化加算 = Me.対象_XX_サービス提供体制強化
            .対象_XX_若年性認知症利用者受入加算 = Me.対象_XX_若年性認知症利用者受入加算
            .対象_XX_中山間地域利用者加算 = Me.対象_XX_中山間地域利用者
            '生活機能向上グループ活動加算
            .対象_65_生活機能向上グループ活動加算 = Me._s有無_生活機能向上グループ活動加算

            'h22.9.14
            .対象_6X_選択的サービス複数実施加算 = Me.対象_XX_通所_選択的サービス複数実施加算
        End With
        Return WDB
    End Function
    ''' <summary>
    ''' Builds a monthly record for day i日付 of the month that contains サービス開始_日時, reusing only the
    ''' hour and minute of the stored start and end. A 09:30–16:00 entry with i日付 = 15 becomes the
    ''' 15th of that month, 09:30 to 16:00.
    ''' </summary>
    Public Overrides Function スケジュールから月間DBデータ設定(ByVal i日付 As Integer) As c月間DB_データ
        Dim DB As New c月間DB_データ


        With DB
            .対象_サービス種類 = Me.サービス種類
            .対象_XX_同一建物居住減算 = Me.対象_XX_同一建物居住減算
            Dim iY As Integer
            Dim i月 As Integer
            iY = FCLib.fc.d日付関係.西暦Y_Int(Me.サービス開始_日時)
            i月 = FCLib.fc.d日付関係.西暦M_Int(Me.サービス開始_日時)
            Dim w_時間表示 As String = ""


            '自動スケジュール生成の時は、日をまたぐような中途の時間がある、0時０分で初期化できない
            w_時間表示 = FCLib.fc.d日付関係.時間HM(Me.サービス開始_日時, False)
            .サービス開始日時 = FCLib.DateJp.CDate(DateSerial(iY, i月, i日付) & " " & w_時間表示)

            w_時間表示 = FCLib.fc.d日付関係.時間HM(Me.サービス終了_日時, False)
            .サービス終了日時 = FCLib.DateJp.CDate(DateSerial(iY, i月, i日付) & " " & w_時間表示)


            .対象_6X_運動器機能 = Me._s有無_運動器機能向上
            .対象_6X_栄養改善 = Me._s有無_栄養改善
            .対象_6X_口腔機能向上 = Me._s有無_口腔機能向上
            .対象_6X_事業所評価 = Me._s有無_事業所評価

            .対象_XX_サービス提供体制強化加算 = Me.対象_XX_サービス提供体制強化
            .対象_XX_若年性認知症利用者受入加算 = Me.対象_XX_若年性認知症利用者受入加算
            .対象_XX_中山間地域利用者加算 = Me.対象_XX_中山間地域利用者


            ' The reduction setting, the proration flag and the proration days are stored so the
            ' monthly data can rebuild this entry with the same proration.
            .対象_65_月単位_減算指定 = Me.対象_XX_減算指定
            .対象_65_月単位_給付単位_日割有無 = Me.Is日割タイプ
            .対象_XX_日割開始日 = Me.日割_サービス開始日付
            .対象_XX_日割終了日 = Me.日割_サービス終了日付

            '生活機能向上グループ活動加算
            .対象_65_生活機能向上グループ活動加算 = Me._s有無_生活機能向上グループ活動加算

            'h22.9.14
            .対象_6X_選択的サービス複数実施加算 = Me.対象_XX_通所_選択的サービス複数実施加算
            .FK_サテライト = Me.FK_サテライト

        End With


        Return DB
    End Function


End Class
