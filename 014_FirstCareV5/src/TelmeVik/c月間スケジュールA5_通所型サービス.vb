' Builds one monthly schedule entry for a day-service (通所型) line under "6.総合事業". The constructor
' validates its inputs, looks up the base service code and its unit count, and adds the main
' line's dated detail rows. It then appends one c請求_基本 option row to _オプション行リスト for each add-on or
' reduction whose flag selects it. Option codes are read from the Shared Code* fields, so those
' must hold values before any instance is built. Getオプション行リスト returns the option rows by index in
' the order the constructor added them, and the two 設定 overrides copy the instance's flags back
' into weekly or monthly database records.
Option Explicit On
Imports FirstCareV5
Imports System.Windows.Forms
Imports FCLib
Imports JPStandardMaster

''' <summary>
''' Each instance is a main billing line, and its extra billing lines are the option rows kept in
''' _オプション行リスト, each of which points back to this instance through the c請求_基本(Me, ...) constructor.
''' </summary>
Public Class c月間スケジュールA5_通所型サービス
    Inherits c請求_基本

    ''' <summary>
    ''' Shared by every instance. The constructor uses these as the option-row service codes and as
    ''' the last part of each option row's aggregation key, so they must be assigned before the
    ''' first instance is created.
    ''' </summary>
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
    Public Shared Code中山間地域利用者加算_回数 As String
    Public Shared Code同一建物減算１ As String
    Public Shared Code同一建物減算２ As String
    Public Shared Code生活向上グループ活動加算 As String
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
    Public Shared Code特定処遇改善加算Ⅰ As String
    Public Shared Code特定処遇改善加算Ⅱ As String
    Public Shared Code生活機能向上連携加算１ As String
    Public Shared Code生活機能向上連携加算２ As String
    Public Shared Code栄養スクリーニング加算 As String

    ''' <summary>
    ''' Care level passed to the service-code lookup. It is also the fallback for the
    ''' service-provision-strength level check when the optional care level is empty.
    ''' </summary>
    Public _要介護度 As String = ""
    ''' <summary>
    ''' Fee category given as i区分. Only the value 1 is tested: 1 selects the limit of four counts
    ''' per month, the 区分-1 strength codes and 同一建物減算１, and any other value selects the other
    ''' branch.
    ''' </summary>
    Public _s通所介護費区分 As Integer = Nothing
    ''' <summary>
    ''' Stores i有無_給付単位_日割り. Proration is turned on only when this is True and the line is not
    ''' count-based.
    ''' </summary>
    Public _s有無_給付単位_日割り As Boolean = False
    ''' <summary>
    ''' Add-on flags are strings whose first character must be "1" or "2", or an error code is set.
    ''' Only a first character of "2" creates an option row.
    ''' </summary>
    Public _s有無_運動器機能向上 As String = ""
    Public _s有無_栄養改善 As String = ""
    Public _s有無_口腔機能向上 As String = ""
    Public _s有無_事業所評価 As String = ""
    Public _s有無_生活機能向上グループ活動加算 As String = ""
    Public _s生活機能向上連携加算 As String = ""
    Public _s栄養スクリーニング加算 As String = ""
    Public _週間データ用_曜日 As String = ""

    ''' <summary>
    ''' Option rows in the order the constructor's blocks add them. Getオプション行リスト indexes into this
    ''' list, so reordering the blocks changes which row each index returns.
    ''' </summary>
    Public _オプション行リスト As List(Of c請求_基本) = New List(Of c請求_基本)

    ''' <summary>
    ''' Order matters: the base fields are set first, then the proration fields, then validation.
    ''' When isErrAssertなし is True, the first missing office, start or end stops construction with
    ''' only ErrMsg set. Otherwise every problem is recorded as an error code and the line is still
    ''' built.
    ''' </summary>
    Sub New( _
              ByVal iサービス種類_番号 As String _
            , ByVal isErrAssertなし As Boolean _
            , ByVal i更新キー As String _
            , ByVal iCash事業所情報 As cCashJigyosyo _
            , ByVal i公費リスト As List(Of c請求_公費情報) _
            , ByVal i要介護度 As String _
            , ByVal iサービス開始_日時 As Date _
            , ByVal iサービス終了_日時 As Date _
            , ByVal i減算指定 As String _
            , ByVal i有無_運動器機能向上 As String _
            , ByVal i有無_栄養改善 As String _
            , ByVal i有無_口腔機能向上 As String _
            , ByVal i有無_事業所評価 As String _
            , ByVal i有無_給付単位_日割り As Boolean _
            , ByVal i日割_開始日 As Integer _
            , ByVal i日割_終了日 As Integer _
            , ByRef i日割_月間リスト As String() _
            , ByVal iIs中山間地域利用者 As Boolean _
            , ByVal iサービス提供体制強化加算 As String _
            , ByVal iIs若年性認知症受入加算 As Boolean _
            , ByVal i生活機能向上グループ活動加算 As String _
            , ByVal i選択的サービス As String _
            , ByVal is同一建物減算 As Boolean _
            , ByVal i処遇改善加算 As String _
            , ByVal i生活機能向上連携加算 As String _
            , ByVal i栄養スクリーニング加算 As String _
            , ByVal i区分 As Integer _
            , ByVal iIs回数 As Boolean _
            , ByVal iFK_利用者 As String _
            , ByVal iFK_サテライト As Integer _
            , ByVal i特定処遇改善加算 As String _
            , Optional ByVal iサービス提供体制強化加算のための要介護度 As String = "" _
            , Optional ByVal iList月間DB_データ As List(Of c月間DB_データ) = Nothing _
        )

        ' The category "6.総合事業", the False flag and en.送迎減算.なし are fixed for this service.
        ' Everything else comes from the office cache or the caller, keyed by iサービス種類_番号 where it
        ' differs by service kind.
        MyBase.New( _
                      i更新キー _
                    , iCash事業所情報.PK_サービス事業者 _
                    , iCash事業所情報.事業所番号 _
                    , iCash事業所情報.地域区分 _
                    , "6.総合事業" _
                    , iCash事業所情報.GetMeisyoByService() _
                    , iCash事業所情報.GetKobetuMeisyo(iサービス種類_番号) _
                    , iCash事業所情報.名称 _
                    , iCash事業所情報.住所_郵便番号 _
                    , iCash事業所情報.住所_都道府県 & iCash事業所情報.住所_市区町村 & iCash事業所情報.住所_その他 & iCash事業所情報.住所_その他2 _
                    , iCash事業所情報.TEL _
                    , iCash事業所情報.FAX _
                    , iCash事業所情報.GetKobetuWaribiki(iサービス種類_番号) _
                    , i減算指定 _
                    , iCash事業所情報.GetKobetuTokutiKasan(iサービス種類_番号) _
                    , False _
                    , iIs中山間地域利用者 _
                    , iサービス提供体制強化加算 _
                    , iIs若年性認知症受入加算 _
                    , i処遇改善加算 _
                    , i特定処遇改善加算 _
                    , is同一建物減算 _
                    , en.送迎減算.なし _
                    , "" _
                    , iサービス種類_番号 _
                    , iFK_利用者 _
                    , iサービス開始_日時 _
                    , "" _
                    , Nothing _
                    , Nothing _
                    , iFK_サテライト _
                )

        Dim サービス種類名 As String = c請求_基本.Getサービス種類名称(iサービス種類_番号, en.Getサービス種類名称_オプション.番号つき)

        Me._要介護度 = i要介護度
        Me.サービス開始_日時 = iサービス開始_日時
        Me.サービス終了_日時 = iサービス終了_日時

        Me._s有無_給付単位_日割り = i有無_給付単位_日割り
        ' Count-based lines (iIs回数) never become prorated, even when the proration flag is True.
        ' In that case Is日割タイプ and the 日割 day fields keep their base-class values.
        If iIs回数 = False Then
            If Me._s有無_給付単位_日割り = True Then
                Me.Is日割タイプ = True
                Me.日割_サービス開始日付 = i日割_開始日
                Me.日割_サービス終了日付 = i日割_終了日
                ' The range is inclusive, so start day 10 and end day 20 give 11 days.
                Me.日割_日数 = i日割_終了日 - i日割_開始日 + 1
                ' A start day of 0 means no start was given, so the day count is forced to 0
                ' instead of end + 1.
                If i日割_開始日 = 0 Then
                    Me.日割_日数 = 0
                End If
            End If
        End If
        ' Assigned whether or not proration is on. Because the parameter is ByRef, this stores the
        ' caller's array reference.
        Me.日割_月間リスト = i日割_月間リスト

        Me._s有無_運動器機能向上 = i有無_運動器機能向上
        Me._s有無_栄養改善 = i有無_栄養改善
        Me._s有無_口腔機能向上 = i有無_口腔機能向上
        Me._s有無_事業所評価 = i有無_事業所評価
        Me._s有無_生活機能向上グループ活動加算 = i生活機能向上グループ活動加算
        Me.対象_XX_通所_選択的サービス複数実施加算 = i選択的サービス
        Me._s生活機能向上連携加算 = i生活機能向上連携加算 '◆20200406
        Me._s栄養スクリーニング加算 = i栄養スクリーニング加算 '◆20200406

        ' Starts empty so that any later non-empty ErrMsg means a hard stop in the assert-free
        ' mode.
        Me.ErrMsg = ""

        'エラーチェック
        Dim e運動機能向上加算 As Boolean
        Dim e栄養改善加算 As Boolean
        Dim e口腔機能向上加算 As Boolean
        Dim e事業所評価加算 As Boolean
        Dim e事業所番号 As Boolean
        Dim e開始時間 As Boolean
        Dim e終了時間 As Boolean
        Dim e減算なしまたは超過 As Boolean
        Dim is加算_生活機能向上グループ活動加算 As Boolean
        ' The office counts as unspecified only when its primary key is the empty string.
        e事業所番号 = ("" = iCash事業所情報.PK_サービス事業者)
        e開始時間 = mAdo.isNullDate(iサービス開始_日時)
        ' The end time fails when it is null or not strictly after the start, so an equal start
        ' and end is an error.
        e終了時間 = mAdo.isNullDate(iサービス終了_日時) = True OrElse iサービス開始_日時 >= iサービス終了_日時
        ' Unlike the other flags here, this one is True on error. A value such as "2..." or "1..."
        ' passes, while an empty string yields "" from Mid and is flagged.
        is加算_生活機能向上グループ活動加算 = Mid(i生活機能向上グループ活動加算, 1, 1) <> "2" And Mid(i生活機能向上グループ活動加算, 1, 1) <> "1"
        e運動機能向上加算 = Mid(i有無_運動器機能向上, 1, 1) <> "2" And Mid(i有無_運動器機能向上, 1, 1) <> "1"
        e栄養改善加算 = Mid(i有無_栄養改善, 1, 1) <> "2" And Mid(i有無_栄養改善, 1, 1) <> "1"
        e口腔機能向上加算 = Mid(i有無_口腔機能向上, 1, 1) <> "2" And Mid(i有無_口腔機能向上, 1, 1) <> "1"
        e事業所評価加算 = Mid(i有無_事業所評価, 1, 1) <> "2" And Mid(i有無_事業所評価, 1, 1) <> "1"
        ' An empty reduction setting is accepted. A non-empty one must contain "なし", "超" or "欠",
        ' or it is flagged. For example, a value containing 超 passes.
        e減算なしまたは超過 = (i減算指定 <> "") And (0 = InStr(i減算指定, "なし") And 0 = InStr(i減算指定, "超") And 0 = InStr(i減算指定, "欠"))

        ' In this mode only the office, start and end checks apply, and the add-on flag and
        ' reduction checks are skipped entirely.
        If isErrAssertなし Then
            If e事業所番号 Then
                Me.ErrMsg = "事業所を指定してください"
                Return
            End If
            If e開始時間 Then
                Me.ErrMsg = "開始時間を指定してください"
                Return
            End If
            If e終了時間 Then
                Me.ErrMsg = "終了時間を指定してください"
                Return
            End If
        Else
            ' Every failing check adds its own error code, so one entry can carry several codes
            ' and construction continues.
            If e事業所番号 Then
                Me.Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_事業所未指定)
            End If
            If e開始時間 Then
                Me.Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス開始_日時)
            End If
            If e終了時間 Then
                Me.Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス終了_日時)
            End If
            If is加算_生活機能向上グループ活動加算 Then
                Me.Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_予防通所_生活機能向上グループ活動加算)
            End If
            If e運動機能向上加算 Then
                Me.Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_予防通所_運動器機能向上加算)
            End If
            If e栄養改善加算 Then
                Me.Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_予防通所_栄養改善加算)
            End If
            If e口腔機能向上加算 Then
                Me.Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_予防通所_口腔機能向上加算)
            End If
            If e事業所評価加算 Then
                Me.Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_予防通所_事業所評価加算)
            End If
            If e減算なしまたは超過 Then
                Me.Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_職員欠員または定員超過)
            End If
        End If

        'サービスコード取得
        Dim サービス名 As String = ""
        Dim サービスコード As String = ""
        Dim エラーメッセージ As String = ""
        Dim 単位数 As Integer = Nothing
        Dim 摘要 As String = ""
        ' Returns the display name, the service code and an error message through its ByRef
        ' arguments. It reads 対象_XX_減算指定 and 日割_日数, so the proration setup above must run first.
        Call Ver4対応_サービスコード.Get_A5_ServiceCode(Me._要介護度, Me.対象_XX_減算指定, Me.日割_日数, Me.サービス開始_日時, Me.サービス終了_日時, i区分, iIs回数, サービス名, サービスコード, エラーメッセージ)
        ' In assert-free mode a lookup error stops the build here, leaving no detail rows and no
        ' option rows. In the other mode the lookup's message is ignored, and only an empty code
        ' is recorded.
        If (isErrAssertなし = True) And (エラーメッセージ <> "") Then
            Me.ErrMsg = エラーメッセージ
        Else
            If "" = サービスコード Then
                Me.Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービスコード)
            End If

            '・通所介護費
            Me._s通所介護費区分 = i区分
            Me.Is回数タイプ = iIs回数
            ' Count-based lines are capped at four counts a month for category 1 and at eight for
            ' any other category. Monthly lines are limited to once a month.
            If iIs回数 Then
                If Me._s通所介護費区分 = 1 Then
                    Me.算定単位 = en.スケジュール_算定単位.月4回限度
                Else
                    Me.算定単位 = en.スケジュール_算定単位.月8回限度
                End If
            Else
                Me.算定単位 = en.スケジュール_算定単位.月1回限度
            End If


            ' サービス名称 keeps the name from the code lookup. The master lookup below overwrites only
            ' the local variable, and that result is used only for the empty-name check.
            Me.サービスコード = サービスコード
            Me.サービス名称 = サービス名

            ' The master is keyed by the first two characters of サービス種類 followed by the service
            ' code, as of the start date, which gives both the name and the unit count.
            Call Ver4対応_サービスコード.GetKaigoMasterNameAndTanniSu(Me.サービス開始_日時, Mid(Me.サービス種類, 1, 2) & Me.サービスコード, サービス名, 単位数)

            If "" = サービス名 Then
                Me.Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス名称取得不可)
            End If
            If 0 = 単位数 Then
                Me.Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス単位数取得不可)
            End If

            ' A unit count of 0 is stored as is, after its error code has been set.
            Me.サービス単位数 = 単位数

            ' A non-zero discount becomes the remarks text, so 10 gives "10%". Each option row
            ' copies this same remark.
            If Not (0 = iCash事業所情報.GetKobetuWaribiki(iサービス種類_番号)) Then
                Me.摘要 = iCash事業所情報.GetKobetuWaribiki(iサービス種類_番号) & "%"
            End If

            ' The adjusted public-funding list is used for the main line and for every option row.
            Dim i公費リスト2 As List(Of c請求_公費情報) = Adj公費リスト(iサービス種類_番号, i公費リスト)

            Dim iサービス開始_年int As Integer = fc.d日付関係.西暦Y_Int(Me.サービス開始_日時)
            Dim iサービス開始_月int As Integer = fc.d日付関係.西暦M_Int(Me.サービス開始_日時)
            Dim 日割_サービス開始_日 As Date = Me.サービス開始_日時
            Dim 日割_サービス終了_日 As Date = Me.サービス終了_日時

            ' For prorated lines, the detail range becomes the given days in the start date's year
            ' and month. A day of 0 becomes Nothing, so that end of the range is left open.
            If Me.Is日割タイプ Then
                If 0 = mAdo.Null2Int(i日割_開始日) Then
                    日割_サービス開始_日 = Nothing
                Else
                    日割_サービス開始_日 = DateSerial(iサービス開始_年int, iサービス開始_月int, i日割_開始日)
                End If
                If 0 = mAdo.Null2Int(i日割_終了日) Then
                    日割_サービス終了_日 = Nothing
                Else
                    日割_サービス終了_日 = DateSerial(iサービス開始_年int, iサービス開始_月int, i日割_終了日)
                End If
            End If
            ' The main line passes False where every option row passes True, and it also passes an
            ' extra final 1 that the option rows omit.
            Add明細行_日付リスト(Me, 日割_サービス開始_日, 日割_サービス終了_日, Integer.MinValue, i公費リスト2, False, 1)
            ' The "1.1." segment marks the main line. Option rows use ".1.2." so they group
            ' separately under the same office and service kind.
            Me.利用提供票用集計キー = Me.事業所番号 & ".1.1." _
                                & Me.サービス種類 & "." & Me.サービスコード & "." _
                                & fc.d日付関係.時間HM(サービス開始_日時) & "." _
                                & fc.d日付関係.時間HM(サービス終了_日時)
            ' The proration start day is padded to two digits, so day 5 becomes "05" and keys sort
            ' correctly as text. An unset day sorts as "00".
            Me.画面表示用ソートキー = "1." & fc.d日付関係.時間HM(サービス開始_日時) & "." _
                                         & fc.d日付関係.時間HM(サービス終了_日時) & "." _
                                         & iサービス種類_番号 & "." _
                                         & Format(mAdo.Null2Int(i日割_開始日), "00") & "." _
                                         & Me.FK_事業所
            '---------------------------------------------------------------------------------------------------
            'オプション行（１）

            Dim code = ".1.2."
            ' Every option block follows the same three steps: add a new row, fill the dated
            ' detail rows of the row just added (Count - 1), then copy the remarks. Each step
            ' depends on the row having been appended first.
            Dim オプション行コード As String = ""
            ' Only a first character of "2" creates this row. "1" passes validation but adds
            ' nothing.
            If ("2" = Mid(Me._s有無_運動器機能向上, 1, 1)) Then
                オプション行コード = Code運動器機能向上加算
                ' The key is office number + ".1.2." + service kind + "." + option code. For a
                ' given code the key is fixed, so two rows with the same code share a key.
                _オプション行リスト.Add( _
                                         New c請求_基本(Me _
                                                        , オプション行コード _
                                                        , Me.事業所番号 & code & Me.サービス種類 & "." & オプション行コード _
                                                        , en.スケジュール_算定単位.月1回限度 _
                                                        , Nothing _
                                                        )
                                       )
                ' Option rows always use the full start and end times of the main line, not the
                ' prorated days.
                Add明細行_日付リスト(_オプション行リスト(_オプション行リスト.Count - 1), _
                                     Me.サービス開始_日時 _
                                   , Me.サービス終了_日時 _
                                   , Integer.MinValue _
                                   , i公費リスト2 _
                                   , True _
                                   )
                ' The row takes the parent's discount remark, so it is empty when the office has
                ' no discount.
                _オプション行リスト(_オプション行リスト.Count - 1).摘要 = Me.摘要
            End If

            '---------------------------------------------------------------------------------------------------
            'オプション行（２）

            If ("2" = Mid(Me._s有無_栄養改善, 1, 1)) Then
                オプション行コード = Code栄養改善加算
                _オプション行リスト.Add( _
                                         New c請求_基本(Me _
                                                        , オプション行コード _
                                                        , Me.事業所番号 & code & Me.サービス種類 & "." & オプション行コード _
                                                        , en.スケジュール_算定単位.月1回限度 _
                                                        , Nothing _
                                                        )
                                       )
                Add明細行_日付リスト(_オプション行リスト(_オプション行リスト.Count - 1), _
                                     Me.サービス開始_日時 _
                                   , Me.サービス終了_日時 _
                                   , Integer.MinValue _
                                   , i公費リスト2 _
                                   , True _
                                   )
                _オプション行リスト(_オプション行リスト.Count - 1).摘要 = Me.摘要
            End If

            '---------------------------------------------------------------------------------------------------
            'オプション行（３）

            If ("2" = Mid(Me._s有無_口腔機能向上, 1, 1)) Then
                オプション行コード = Code口腔機能向上加算
                _オプション行リスト.Add( _
                                         New c請求_基本(Me _
                                                        , オプション行コード _
                                                        , Me.事業所番号 & code & Me.サービス種類 & "." & オプション行コード _
                                                        , en.スケジュール_算定単位.月1回限度 _
                                                        , Nothing _
                                                        )
                                       )
                Add明細行_日付リスト(_オプション行リスト(_オプション行リスト.Count - 1), _
                                     Me.サービス開始_日時 _
                                   , Me.サービス終了_日時 _
                                   , Integer.MinValue _
                                   , i公費リスト2 _
                                   , True _
                                   )
                _オプション行リスト(_オプション行リスト.Count - 1).摘要 = Me.摘要
            End If


            '---------------------------------------------------------------------------------------------------
            'オプション行（４）

            If ("2" = Mid(Me._s有無_事業所評価, 1, 1)) Then
                オプション行コード = Code事業所評価加算
                _オプション行リスト.Add( _
                                         New c請求_基本(Me _
                                                        , オプション行コード _
                                                        , Me.事業所番号 & code & Me.サービス種類 & "." & オプション行コード _
                                                        , en.スケジュール_算定単位.月1回限度 _
                                                        , Nothing _
                                                        )
                                       )
                Add明細行_日付リスト(_オプション行リスト(_オプション行リスト.Count - 1), _
                                     Me.サービス開始_日時 _
                                   , Me.サービス終了_日時 _
                                   , Integer.MinValue _
                                   , i公費リスト2 _
                                   , True _
                                   )
                _オプション行リスト(_オプション行リスト.Count - 1).摘要 = Me.摘要
            End If

            '---------------------------------------------------------------------------------------------------
            'オプション行（５）

            If ("2" = Mid(Me.対象_XX_若年性認知症利用者受入加算, 1, 1)) Then
                オプション行コード = Code若年性認知症利用者受入加算
                ' Unlike the flags above, this one is read from the base-class field
                ' 対象_XX_若年性認知症利用者受入加算 rather than from a field set in this class.
                _オプション行リスト.Add( _
                                         New c請求_基本(Me _
                                                        , オプション行コード _
                                                        , Me.事業所番号 & code & Me.サービス種類 & "." & オプション行コード _
                                                        , en.スケジュール_算定単位.月1回限度 _
                                                        , Nothing _
                                                        )
                                       )
                Add明細行_日付リスト(_オプション行リスト(_オプション行リスト.Count - 1), _
                                     Me.サービス開始_日時 _
                                   , Me.サービス終了_日時 _
                                   , Integer.MinValue _
                                   , i公費リスト2 _
                                   , True _
                                   )
                _オプション行リスト(_オプション行リスト.Count - 1).摘要 = Me.摘要
            End If

            '---------------------------------------------------------------------------------------------------
            'オプション行（2020.4.1改定）各サービス提供体制強化加算Ⅰのイ１


            If "" = iサービス提供体制強化加算のための要介護度 Then
                ' The optional care level falls back to the entry's own care level, so all three
                ' strength blocks below compare against the same value.
                iサービス提供体制強化加算のための要介護度 = Me._要介護度
            End If
            ' The strength setting's first character picks the block: "4" gives Ⅰイ, "2" gives Ⅰロ
            ' and "3" gives Ⅱ. Any other value adds no strength row.
            If ("4" = Mid(Me.対象_XX_サービス提供体制強化, 1, 1)) Then
                ' 要支援１ always takes the "１" code. 事業対象者 takes "１" only when the category is 1. Any
                ' other care level takes the "２" code.
                If "要支援１" = iサービス提供体制強化加算のための要介護度 Then
                    オプション行コード = Codeサービス提供体制加算Ⅰイ１
                Else
                    If "事業対象者" = iサービス提供体制強化加算のための要介護度 Then
                        If (Me._s通所介護費区分 = 1) Then
                            オプション行コード = Codeサービス提供体制加算Ⅰイ１
                        Else
                            オプション行コード = Codeサービス提供体制加算Ⅰイ２
                        End If
                    Else
                        '本来ここには入らないが暫定的に
                        オプション行コード = Codeサービス提供体制加算Ⅰイ２
                    End If
                End If
                _オプション行リスト.Add( _
                                         New c請求_基本(Me _
                                                        , オプション行コード _
                                                        , Me.事業所番号 & code & Me.サービス種類 & "." & オプション行コード _
                                                        , en.スケジュール_算定単位.月1回限度 _
                                                        , Nothing _
                                                        )
                                       )
                Add明細行_日付リスト(_オプション行リスト(_オプション行リスト.Count - 1), _
                                     Me.サービス開始_日時 _
                                   , Me.サービス終了_日時 _
                                   , Integer.MinValue _
                                   , i公費リスト2 _
                                   , True _
                                   )
                _オプション行リスト(_オプション行リスト.Count - 1).摘要 = Me.摘要

            End If

            '---------------------------------------------------------------------------------------------------
            'オプション行（2020.4.1改定）各サービス提供体制強化加算Ⅰのロ１

            If ("2" = Mid(Me.対象_XX_サービス提供体制強化, 1, 1)) Then
                ' Same level rule as the Ⅰイ block. For example, 事業対象者 with category 2 selects
                ' Codeサービス提供体制加算Ⅰロ２.
                If "要支援１" = iサービス提供体制強化加算のための要介護度 Then
                    オプション行コード = Codeサービス提供体制加算Ⅰロ１
                Else
                    If "事業対象者" = iサービス提供体制強化加算のための要介護度 Then
                        If (Me._s通所介護費区分 = 1) Then
                            オプション行コード = Codeサービス提供体制加算Ⅰロ１
                        Else
                            オプション行コード = Codeサービス提供体制加算Ⅰロ２
                        End If
                    Else
                        '本来ここには入らないが暫定的に
                        オプション行コード = Codeサービス提供体制加算Ⅰロ２
                    End If

                End If

                _オプション行リスト.Add( _
                                         New c請求_基本(Me _
                                                        , オプション行コード _
                                                        , Me.事業所番号 & code & Me.サービス種類 & "." & オプション行コード _
                                                        , en.スケジュール_算定単位.月1回限度 _
                                                        , Nothing _
                                                        )
                                       )
                Add明細行_日付リスト(_オプション行リスト(_オプション行リスト.Count - 1), _
                                     Me.サービス開始_日時 _
                                   , Me.サービス終了_日時 _
                                   , Integer.MinValue _
                                   , i公費リスト2 _
                                   , True _
                                   )
                _オプション行リスト(_オプション行リスト.Count - 1).摘要 = Me.摘要
            End If

            '---------------------------------------------------------------------------------------------------
            'オプション行（2020.4.1改定）各サービス提供体制強化加算Ⅱ１

            If ("3" = Mid(Me.対象_XX_サービス提供体制強化, 1, 1)) Then

                ' Same level rule again. For example, 要支援１ selects Codeサービス提供体制加算Ⅱ１ whatever the
                ' category.
                If "要支援１" = iサービス提供体制強化加算のための要介護度 Then
                    オプション行コード = Codeサービス提供体制加算Ⅱ１
                Else
                    If "事業対象者" = iサービス提供体制強化加算のための要介護度 Then
                        If (Me._s通所介護費区分 = 1) Then
                            オプション行コード = Codeサービス提供体制加算Ⅱ１
                        Else
                            オプション行コード = Codeサービス提供体制加算Ⅱ２
                        End If
                    Else
                        '本来ここには入らないが暫定的に
                        オプション行コード = Codeサービス提供体制加算Ⅱ２
                    End If
                End If
                _オプション行リスト.Add( _
                                         New c請求_基本(Me _
                                                        , オプション行コード _
                                                        , Me.事業所番号 & code & Me.サービス種類 & "." & オプション行コード _
                                                        , en.スケジュール_算定単位.月1回限度 _
                                                        , Nothing _
                                                        )
                                       )
                Add明細行_日付リスト(_オプション行リスト(_オプション行リスト.Count - 1), _
                                     Me.サービス開始_日時 _
                                   , Me.サービス終了_日時 _
                                   , Integer.MinValue _
                                   , i公費リスト2 _
                                   , True _
                                   )
                _オプション行リスト(_オプション行リスト.Count - 1).摘要 = Me.摘要
            End If


            '---------------------------------------------------------------------------------------------------
            'オプション行（生活機能向上グループ活動加算）

            If ("2" = Mid(Me._s有無_生活機能向上グループ活動加算, 1, 1)) Then
                オプション行コード = Code生活向上グループ活動加算
                ' The code used here is Code生活向上グループ活動加算, and the flag is stored from
                ' i生活機能向上グループ活動加算.
                _オプション行リスト.Add( _
                                         New c請求_基本(Me _
                                                        , オプション行コード _
                                                        , Me.事業所番号 & code & Me.サービス種類 & "." & オプション行コード _
                                                        , en.スケジュール_算定単位.月1回限度 _
                                                        , Nothing _
                                                        )
                                       )
                Add明細行_日付リスト(_オプション行リスト(_オプション行リスト.Count - 1), _
                                     Me.サービス開始_日時 _
                                   , Me.サービス終了_日時 _
                                   , Integer.MinValue _
                                   , i公費リスト2 _
                                   , True _
                                   )
                _オプション行リスト(_オプション行リスト.Count - 1).摘要 = Me.摘要
            End If

            '---------------------------------------------------------------------------------------------------
            'オプション行（複数サービス実施加算）
            If fc.ToInt(Me.対象_XX_通所_選択的サービス複数実施加算) = 2 Then
                オプション行コード = Code複数サービス実施加算Ⅰ１
                ' Each selective-service value maps to one code: 2 gives Ⅰ1, 3 gives Ⅰ2, 4 gives
                ' Ⅰ3 and 5 gives Ⅱ. Other values, including a non-numeric string that fc.ToInt
                ' converts, add nothing.
                _オプション行リスト.Add( _
                                         New c請求_基本(Me _
                                                        , オプション行コード _
                                                        , Me.事業所番号 & code & Me.サービス種類 & "." & オプション行コード _
                                                        , en.スケジュール_算定単位.月1回限度 _
                                                        , Nothing _
                                                        )
                                       )

                Add明細行_日付リスト(_オプション行リスト(_オプション行リスト.Count - 1), _
                                     Me.サービス開始_日時 _
                                   , Me.サービス終了_日時 _
                                   , Integer.MinValue _
                                   , i公費リスト2 _
                                   , True _
                                   )
                _オプション行リスト(_オプション行リスト.Count - 1).摘要 = Me.摘要
            End If


            ' The four checks are separate Ifs, but a single integer can equal only one of them,
            ' so at most one row is added here.
            If fc.ToInt(Me.対象_XX_通所_選択的サービス複数実施加算) = 3 Then
                オプション行コード = Code複数サービス実施加算Ⅰ２
                _オプション行リスト.Add( _
                                         New c請求_基本(Me _
                                                        , オプション行コード _
                                                        , Me.事業所番号 & code & Me.サービス種類 & "." & オプション行コード _
                                                        , en.スケジュール_算定単位.月1回限度 _
                                                        , Nothing _
                                                        )
                                       )

                Add明細行_日付リスト(_オプション行リスト(_オプション行リスト.Count - 1), _
                                     Me.サービス開始_日時 _
                                   , Me.サービス終了_日時 _
                                   , Integer.MinValue _
                                   , i公費リスト2 _
                                   , True _
                                   )
                _オプション行リスト(_オプション行リスト.Count - 1).摘要 = Me.摘要
            End If

            ' Value 4 is the only selective-service code that does not switch the linkage add-on
            ' below to its second code.
            If fc.ToInt(Me.対象_XX_通所_選択的サービス複数実施加算) = 4 Then
                オプション行コード = Code複数サービス実施加算Ⅰ３
                _オプション行リスト.Add( _
                                         New c請求_基本(Me _
                                                        , オプション行コード _
                                                        , Me.事業所番号 & code & Me.サービス種類 & "." & オプション行コード _
                                                        , en.スケジュール_算定単位.月1回限度 _
                                                        , Nothing _
                                                        )
                                       )

                Add明細行_日付リスト(_オプション行リスト(_オプション行リスト.Count - 1), _
                                     Me.サービス開始_日時 _
                                   , Me.サービス終了_日時 _
                                   , Integer.MinValue _
                                   , i公費リスト2 _
                                   , True _
                                   )
                _オプション行リスト(_オプション行リスト.Count - 1).摘要 = Me.摘要
            End If

            ' Value 5 is the last code mapped, and anything higher adds no row.
            If fc.ToInt(Me.対象_XX_通所_選択的サービス複数実施加算) = 5 Then
                オプション行コード = Code複数サービス実施加算Ⅱ
                _オプション行リスト.Add( _
                                         New c請求_基本(Me _
                                                        , オプション行コード _
                                                        , Me.事業所番号 & code & Me.サービス種類 & "." & オプション行コード _
                                                        , en.スケジュール_算定単位.月1回限度 _
                                                        , Nothing _
                                                        )
                                       )

                Add明細行_日付リスト(_オプション行リスト(_オプション行リスト.Count - 1), _
                                     Me.サービス開始_日時 _
                                   , Me.サービス終了_日時 _
                                   , Integer.MinValue _
                                   , i公費リスト2 _
                                   , True _
                                   )
                _オプション行リスト(_オプション行リスト.Count - 1).摘要 = Me.摘要
            End If

            'オプション行（同一建物居住減算）
            If fc.ToInt(Me.対象_XX_同一建物居住減算) = 2 Then
                ' The building reduction follows the category: category 1 takes code 1, and any
                ' other category takes code 2.
                If 1 = Me._s通所介護費区分 Then
                    オプション行コード = Code同一建物減算１
                Else
                    オプション行コード = Code同一建物減算２
                End If
                _オプション行リスト.Add( _
                                         New c請求_基本(Me _
                                                        , オプション行コード _
                                                        , Me.事業所番号 & code & Me.サービス種類 & "." & オプション行コード _
                                                        , en.スケジュール_算定単位.月1回限度 _
                                                        , Nothing _
                                                        )
                                       )
                Add明細行_日付リスト(_オプション行リスト(_オプション行リスト.Count - 1), _
                                     Me.サービス開始_日時 _
                                   , Me.サービス終了_日時 _
                                   , Integer.MinValue _
                                   , i公費リスト2 _
                                   , True _
                                   )
                _オプション行リスト(_オプション行リスト.Count - 1).摘要 = Me.摘要
            End If


            '---------------------------------------------------------------------------------------------------
            'オプション行（生活機能向上連携加算）

            If ("2" = Mid(Me._s生活機能向上連携加算, 1, 1)) Then
                オプション行コード = Code生活機能向上連携加算１

                ' With no monthly data supplied, the linkage add-on always stays at its first
                ' code.
                If Not (iList月間DB_データ Is Nothing) Then
                    ' Switches to the second code when any monthly record has the same first two
                    ' characters of service kind and the same office, and either its
                    ' motor-function value is 2 or more or its selective-service value is 2, 3 or
                    ' 5. Value 4 does not count.
                    If iList月間DB_データ.Any(Function(d) d.サービス種類 = Microsoft.VisualBasic.Left(サービス種類, 2) _
                                                            AndAlso d.FK_サービス事業所 = FK_事業所 _
                                                            AndAlso (fc.ToInt(d.対象_6X_運動器機能) >= 2 OrElse fc.ToInt(d.対象_6X_選択的サービス複数実施加算) = 2 _
                                                            OrElse fc.ToInt(d.対象_6X_選択的サービス複数実施加算) = 3 OrElse fc.ToInt(d.対象_6X_選択的サービス複数実施加算) = 5)) Then
                        オプション行コード = Code生活機能向上連携加算２
                    End If
                End If

                ' This is the only option row that uses en.スケジュール_算定単位.一月につき. Every other option
                ' row uses 月1回限度.
                _オプション行リスト.Add( _
                                                   New c請求_基本(Me _
                                                                  , オプション行コード _
                                                                  , Me.事業所番号 & code & Me.サービス種類 & "." & オプション行コード _
                                                                  , en.スケジュール_算定単位.一月につき _
                                                                  , Nothing _
                                                                  )
                 )
                Add明細行_日付リスト(_オプション行リスト(_オプション行リスト.Count - 1), _
                                     Me.サービス開始_日時 _
                                   , Me.サービス終了_日時 _
                                   , Integer.MinValue _
                                   , i公費リスト2 _
                                   , True _
                                   )
                _オプション行リスト(_オプション行リスト.Count - 1).摘要 = Me.摘要
            End If

            '---------------------------------------------------------------------------------------------------
            'オプション行（栄養スクリーニング加算）

            If ("2" = Mid(Me._s栄養スクリーニング加算, 1, 1)) Then
                オプション行コード = Code栄養スクリーニング加算

                ' This screening block is the last one, so its row, when present, is always the
                ' final element of _オプション行リスト.
                _オプション行リスト.Add( _
                                         New c請求_基本(Me _
                                                        , オプション行コード _
                                                        , Me.事業所番号 & code & Me.サービス種類 & "." & オプション行コード _
                                                        , en.スケジュール_算定単位.月1回限度 _
                                                        , Nothing _
                                                        )
                                       )
                Add明細行_日付リスト(_オプション行リスト(_オプション行リスト.Count - 1), _
                                     Me.サービス開始_日時 _
                                   , Me.サービス終了_日時 _
                                   , Integer.MinValue _
                                   , i公費リスト2 _
                                   , True _
                                   )
                _オプション行リスト(_オプション行リスト.Count - 1).摘要 = Me.摘要
            End If

        End If
    End Sub

    ''' <summary>
    ''' Returns the option row at the given zero-based index. With two rows, indexes 0 and 1 return
    ''' rows, and 2 or -1 return Nothing, so callers can loop until they get Nothing.
    ''' </summary>
    Public Overrides Function Getオプション行リスト(i行番号 As Integer) As c請求_基本
        If 0 <= i行番号 AndAlso i行番号 < _オプション行リスト.Count Then
            Return _オプション行リスト(i行番号)
        Else
            Return Nothing
        End If
    End Function


    ''' <summary>
    ''' 対象年月と同じモデルに必須の情報のみを作成
    ''' </summary>
    Public Overrides Function スケジュールから週間DBデータ設定() As c週間DB_データ
        ' Builds a weekly record holding the target month, the service kind and the add-on flags.
        ' Times, reduction setting, proration fields and satellite are not copied.
        Dim r As New c週間DB_データ
        ' The target month comes from the start date alone, so an entry running past the end of a
        ' month is filed under its starting month.
        r._対象年月 = fc.d日付関係.西暦YM_Int(Me.サービス開始_日時)
        r.対象_サービス種類 = Me.サービス種類
        With r
            .対象_XX_同一建物居住減算 = Me.対象_XX_同一建物居住減算

            .対象_6X_運動器機能 = Me._s有無_運動器機能向上
            .対象_6X_栄養改善 = Me._s有無_栄養改善
            .対象_6X_口腔機能向上 = Me._s有無_口腔機能向上
            .対象_6X_事業所評価 = Me._s有無_事業所評価
            .対象_XX_サービス提供体制強化加算 = Me.対象_XX_サービス提供体制強化
            .対象_XX_若年性認知症利用者受入加算 = Me.対象_XX_若年性認知症利用者受入加算
            .対象_XX_中山間地域利用者加算 = Me.対象_XX_中山間地域利用者
            .対象_A5_生活機能向上グループ活動加算 = Me._s有無_生活機能向上グループ活動加算
            .対象_6X_選択的サービス複数実施加算 = Me.対象_XX_通所_選択的サービス複数実施加算
            .対象_XX_生活機能向上連携加算 = Me._s生活機能向上連携加算
            .対象_XX_栄養スクリーニング加算 = Me._s栄養スクリーニング加算
        End With
        Return r
    End Function

    ''' <summary>
    ''' 対象年月と同じモデルに必須の情報のみを作成。期間は一か月限定
    ''' </summary>
    Public Overrides Function スケジュールから月間DBデータ設定(i日付 As Integer) As c月間DB_データ
        ' Builds a monthly record for one day of the start date's month, carrying the flags,
        ' reduction setting and proration fields that the weekly record leaves out.
        Dim m月間DBデータ As New c月間DB_データ()
        Dim iサービス開始_年int As Integer
        Dim iサービス開始_月int As Integer
        Dim i時間 As String
        m月間DBデータ.対象_サービス種類 = Me.サービス種類
        With m月間DBデータ
            .対象_XX_同一建物居住減算 = Me.対象_XX_同一建物居住減算
            ' Year and month come from the entry's start date, while the day comes from the
            ' argument. This keeps every generated record within one month.
            iサービス開始_年int = fc.d日付関係.西暦Y_Int(Me.サービス開始_日時)
            iサービス開始_月int = fc.d日付関係.西暦M_Int(Me.サービス開始_日時)
            i時間 = ""
            i時間 = fc.d日付関係.時間HM(Me.サービス開始_日時)
            ' The start time-of-day is joined to the given day and parsed back into a date.
            ' DateSerial rolls an out-of-range day into the next month, so day 31 in a 30-day
            ' month becomes the 1st of the following month.
            .サービス開始日時 = DateJp.CDate(DateSerial(iサービス開始_年int, iサービス開始_月int, i日付) & " " & i時間)
            i時間 = fc.d日付関係.時間HM(Me.サービス終了_日時)
            ' The end uses the same day with the end time-of-day, so the monthly record assumes
            ' the service starts and ends on the same calendar day.
            .サービス終了日時 = DateJp.CDate(DateSerial(iサービス開始_年int, iサービス開始_月int, i日付) & " " & i時間)
            .対象_6X_運動器機能 = Me._s有無_運動器機能向上
            .対象_6X_栄養改善 = Me._s有無_栄養改善
            .対象_6X_口腔機能向上 = Me._s有無_口腔機能向上
            .対象_6X_事業所評価 = Me._s有無_事業所評価
            .対象_XX_サービス提供体制強化加算 = Me.対象_XX_サービス提供体制強化
            .対象_XX_若年性認知症利用者受入加算 = Me.対象_XX_若年性認知症利用者受入加算
            .対象_XX_中山間地域利用者加算 = Me.対象_XX_中山間地域利用者
            ' The reduction setting and proration flag are stored here so the monthly record can
            ' rebuild the same service code later. Keep them in step with the constructor's
            ' inputs.
            .対象_A5_月単位_減算指定 = Me.対象_XX_減算指定
            .対象_A5_月単位_給付単位_日割有無 = Me.Is日割タイプ
            .対象_XX_日割開始日 = Me.日割_サービス開始日付
            .対象_XX_日割終了日 = Me.日割_サービス終了日付
            .対象_A5_生活機能向上グループ活動加算 = Me._s有無_生活機能向上グループ活動加算
            .対象_6X_選択的サービス複数実施加算 = Me.対象_XX_通所_選択的サービス複数実施加算
            .対象_XX_生活機能向上連携加算 = Me._s生活機能向上連携加算
            .対象_XX_栄養スクリーニング加算 = Me._s栄養スクリーニング加算
            ' Satellite is copied only into the monthly record, not the weekly one.
            .FK_サテライト = Me.FK_サテライト
        End With
        Return m月間DBデータ
    End Function

End Class
