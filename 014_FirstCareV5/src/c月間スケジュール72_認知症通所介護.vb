''' <summary>
''' Builds one billing schedule entry for a day service from the cached facility record, the care
''' level on the target day, start and end times and a set of per-addition flag strings. The
''' constructor checks the care level and required inputs, fetches the base service code (type 72
''' uses one code helper and any other type number the other), takes the name and unit count from
''' the care master and adds the entry's date detail rows. It then appends one option row per
''' selected addition or reduction to _オプション行リスト, which Getオプション行リスト reads by index. With
''' isErrAssertなし the first failed check fills ErrMsg and ends construction early; otherwise
''' failures only set error codes and building goes on. The two DB overrides copy the stored flags
''' back into weekly or monthly record objects.
''' </summary>
Public Class c月間スケジュール72_認知症通所介護
    Inherits c請求_基本
    Public Sub New(ByVal iサービス種類_番号 As Integer, ByVal isErrAssertなし As Boolean, ByVal i更新キー As String, ByVal iCash事業所情報 As cCashJigyosyo, ByVal i公費リスト As List(Of c請求_公費情報), ByVal i対象日_要介護度 As String, ByVal i有無_日常生活上の世話 As String,
                   ByVal iサービス開始_日時 As DateTime, ByVal iサービス終了_日時 As DateTime, ByVal i減算指定 As String, ByVal i入浴介助 As String, ByVal i個別機能訓練 As String, ByVal i栄養改善サービス As String, ByVal i口腔機能向上 As String, ByVal iサービス提供体制強化加算 As String, ByVal iIs若年性認知症受入加算 As Boolean,
                   ByVal i送迎減算 As en.送迎減算, ByVal i処遇改善加算 As String, ByVal i生活機能向上連携加算 As String, ByVal i栄養スクリーニング加算 As String, ByVal iIs同一建物居住減算 As Boolean, ByVal iFK_利用者 As String, ByVal i特定処遇改善加算 As String, Optional iList月間DB_データ As List(Of c月間DB_データ) = Nothing)

        ' Base state comes from the cached facility record; the address parts are joined with no
        ' separator into one string, and the per-type discount and regional addition are looked up
        ' by the service type number.
        MyBase.New(i更新キー, iCash事業所情報.PK_サービス事業者, iCash事業所情報.事業所番号, iCash事業所情報.地域区分, iCash事業所情報.事業区分,
                           iCash事業所情報.GetMeisyoByService(), iCash事業所情報.GetKobetuMeisyo(iサービス種類_番号), iCash事業所情報.名称, iCash事業所情報.住所_郵便番号, iCash事業所情報.住所_都道府県 & iCash事業所情報.住所_市区町村 & iCash事業所情報.住所_その他 & iCash事業所情報.住所_その他2, iCash事業所情報.TEL, iCash事業所情報.FAX,
                           iCash事業所情報.GetKobetuWaribiki(iサービス種類_番号), i減算指定, iCash事業所情報.GetKobetuTokutiKasan(iサービス種類_番号), False, False, iサービス提供体制強化加算, iIs若年性認知症受入加算, i処遇改善加算, i特定処遇改善加算, iIs同一建物居住減算, i送迎減算, "",
                           CStr(iサービス種類_番号), iFK_利用者, iサービス開始_日時)

        Dim sServiceName As String = c請求_基本.Getサービス種類名称(iサービス種類_番号, en.Getサービス種類名称_オプション.番号つき, False)
        ' True for every type number except 72, which switches care-level rules, the code helper,
        ' the facility category field and the nutrition/oral limit below.
        Dim is総合事業総合様式 As Boolean = Not (72 = iサービス種類_番号)

        ' Set before any early return, so even a rejected instance keeps the requested times.
        Me.サービス開始_日時 = iサービス開始_日時
        Me.サービス終了_日時 = iサービス終了_日時

        '----------------------------------------------------------------------
        ' サービスコード取得で必要 
        Dim sName As String = ""         'サービス名 （ヘッダー項目）
        Dim s基本サービスコード As String = ""        ' String(マスタから取得)
        Dim sErrmsg As String = ""        ' サービスコードの取得でエラー有りの場合
        ' Filled by the master lookup further down; a result of 0 is flagged as an error.
        Dim i単位 As Integer = 0        '単位数

        Dim sServiceCode As String = ""         '送迎加算サービスコード
        '----------------------------------------------------------------------

        Me._s有無_日常生活上の世話 = i有無_日常生活上の世話   ''2)サービス提供の有無 1;ある 2;なし
        Me._s有無_入浴介助 = i入浴介助
        Me._s有無_個別機能訓練 = i個別機能訓練
        Me._s有無_栄養マネジメント = i栄養改善サービス
        Me._s有無_口腔機能向上 = i口腔機能向上
        Me._s生活機能向上連携加算 = i生活機能向上連携加算
        Me._s栄養スクリーニング加算 = i栄養スクリーニング加算

        Dim bErr要介護度 As Boolean

        ' Stays empty unless an early return below fills it.
        ErrMsg = ""
        ''要介護度指定 
        bErr要介護度 = Not (FCLib.mAdo.isNullDate(iサービス開始_日時) OrElse i対象日_要介護度 = "要支援１") And
                                            i対象日_要介護度 <> "要支援２"

        If Not is総合事業総合様式 Then
            ' For type 72 the first result is replaced: any level from 要介護１ to 要介護５ passes, so
            ' 要支援１ with a start date counts as an error.
            bErr要介護度 = Not (FCLib.mAdo.isNullDate(iサービス開始_日時) OrElse i対象日_要介護度 = "要介護１") And
                                                i対象日_要介護度 <> "要介護２" And
                                                i対象日_要介護度 <> "要介護３" And
                                                i対象日_要介護度 <> "要介護４" And
                                                i対象日_要介護度 <> "要介護５"
        End If

        If bErr要介護度 Then
            Me.Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_要介護度)
        End If

        Dim bp未指定 As Boolean = ("" = iCash事業所情報.PK_サービス事業者)
        Dim bd未指定 As Boolean = FCLib.mAdo.isNullDate(iサービス開始_日時)
        ' A start equal to or after the end also counts as a missing end, e.g. 10:00 to 10:00.
        Dim be未指定 As Boolean = FCLib.mAdo.isNullDate(iサービス終了_日時) OrElse (iサービス開始_日時 >= iサービス終了_日時)

        ' In message mode the checks stop at the first failure, in this order: care level,
        ' facility, start, end; the rest of the object is left unbuilt.
        If isErrAssertなし Then
            If bErr要介護度 = True Then
                ErrMsg = "指定の日付は、要介護度が異なるため「" & Getサービス種類名称(iサービス種類_番号, en.Getサービス種類名称_オプション.番号なし, False) & "」をスケジュールできません"
                Return
            End If

            If bp未指定 Then
                ErrMsg = "事業所を指定してください"
                Return
            End If
            If bd未指定 Then
                ErrMsg = "開始時間を指定してください"
                Return
            End If
            If be未指定 Then
                ErrMsg = "終了時間を指定してください"
                Return
            End If

        Else
            If bp未指定 Then
                Me.Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_事業所未指定)
            End If
            If bd未指定 Then
                Me.Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス開始_日時)
            End If
            If be未指定 Then
                Me.Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス終了_日時)
            End If
        End If

        ' Fetched again by key to reach the facility-category fields that the code helpers need.
        Dim obj事業所情報 = mCashManager.Get_サービス事業所情報_PK_Key(iCash事業所情報.PK_サービス事業者)

        If Not is総合事業総合様式 Then
            ' The second argument is True when the daily-care flag is empty or begins with "2" and
            ' False for anything else, e.g. "1;ある" gives False.
            Ver4対応_サービスコード.Get_72_ServiceCode(i減算指定, Not ("" <> Me._s有無_日常生活上の世話 AndAlso "2" <> Mid(Me._s有無_日常生活上の世話, 1, 1)),
                                         i対象日_要介護度, Me.サービス開始_日時, Me.サービス終了_日時, sName, s基本サービスコード, sErrmsg, obj事業所情報.詳細_地域密着通所介護_施設区分)
        Else
            Ver4対応_サービスコード.Get_74_ServiceCode(i減算指定, Not ("" <> Me._s有無_日常生活上の世話 AndAlso "2" <> Mid(Me._s有無_日常生活上の世話, 1, 1)),
                                                 i対象日_要介護度, Me.サービス開始_日時, Me.サービス終了_日時, sName, s基本サービスコード, sErrmsg, obj事業所情報.詳細_介護予防地域密着通所介護_施設区分)

        End If

        ' Only message mode stops on the helper's message; error-code mode ignores it and only
        ' flags an empty code, as does message mode when the helper gives no message.
        If isErrAssertなし = True And sErrmsg <> "" Then
            ErrMsg = sErrmsg
            Return
        Else
            If "" = s基本サービスコード Then
                Me.Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービスコード)
            End If
        End If

        Me.サービス名称 = sName
        Me.サービスコード = s基本サービスコード

        ' The master key is the service type text followed by the code; sName is overwritten with
        ' the master's name, so an unknown key leaves it empty.
        Call Ver4対応_サービスコード.GetKaigoMasterNameAndTanniSu(Me.サービス開始_日時, Me.サービス種類 & Me.サービスコード, sName, i単位, DateTime.MinValue, "")
        If sName = "" Then
            Me.Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス名称取得不可)
        End If
        If 0 = i単位 Then
            Me.Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス単位数取得不可)
        End If

        Me.サービス単位数 = i単位

        ''摘要の追加
        If 0.0 <> iCash事業所情報.GetKobetuWaribiki(iサービス種類_番号) Then
            Me.摘要 = iCash事業所情報.GetKobetuWaribiki(iサービス種類_番号) & "%"
        End If
        ' Public-expense entries are adjusted for this service type once and then shared by the
        ' main row and every option row.
        Dim list公費情報 As List(Of c請求_公費情報) = Adj公費リスト(iサービス種類_番号, i公費リスト)

        '明細追加   
        Add明細行_日付リスト(Me, Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, list公費情報, True, 1, False, Nothing, "", "")
        '画面等の利用者毎の集計用に利用、サービス明細には印字されない
        Me.利用提供票用集計キー = Me.事業所番号 & ".1.1." &
            Me.サービス種類 & "." & Me.サービスコード & "." &
             FCLib.fc.d日付関係.時間HM(サービス開始_日時, False) & "." &
             FCLib.fc.d日付関係.時間HM(サービス終了_日時, False)
        ''利用者別の画面用のソート条件
        Me.画面表示用ソートキー = "1." & FCLib.fc.d日付関係.時間HM(サービス開始_日時, False) & "." &
                                FCLib.fc.d日付関係.時間HM(サービス終了_日時, False) & "." &
                                iサービス種類_番号 & "." &
                                Me.FK_事業所 & "." & Me.サービスコード


        Dim pre As String = ".1.2."
        Dim optId As String = ""

        ' Each addition is chosen when the first character of its flag is "2"; the new row is the
        ' list's last element, which then gets its date details and the main row's note.
        If "2" = Mid(Me._s有無_個別機能訓練, 1, 1) Then
            optId = Code個別機能訓練加算
            Me._オプション行リスト.Add(New c請求_基本(Me, optId, 事業所番号 & pre & サービス種類 & "." & optId, en.スケジュール_算定単位.一回につき, Nothing, DateTime.MinValue, True))
            Call Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, list公費情報, True, 1, False, Nothing, "", "")
            Me._オプション行リスト(Me._オプション行リスト.Count - 1).摘要 = Me.摘要
        End If

        ' Nutrition improvement and oral function rows are limited to twice a month for type 72
        ' and once a month otherwise.
        Dim sc栄養マネジメントXXX As en.スケジュール_算定単位 = en.スケジュール_算定単位.月2回限度
        If is総合事業総合様式 Then sc栄養マネジメントXXX = en.スケジュール_算定単位.月1回限度

        If "2" = Mid(Me._s有無_入浴介助, 1, 1) Then
            optId = Code入浴介助加算
            Me._オプション行リスト.Add(New c請求_基本(Me, optId, 事業所番号 & pre & サービス種類 & "." & optId, en.スケジュール_算定単位.一回につき, Nothing, DateTime.MinValue, True))
            Call Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, list公費情報, True, 1, False, Nothing, "", "")
            Me._オプション行リスト(Me._オプション行リスト.Count - 1).摘要 = Me.摘要
        End If

        If "2" = Mid(Me._s有無_栄養マネジメント, 1, 1) Then
            optId = Code栄養改善加算
            Me._オプション行リスト.Add(New c請求_基本(Me, optId, 事業所番号 & pre & サービス種類 & "." & optId, sc栄養マネジメントXXX, Nothing, DateTime.MinValue, True))
            Call Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, list公費情報, True, 1, False, Nothing, "", "")
            Me._オプション行リスト(Me._オプション行リスト.Count - 1).摘要 = Me.摘要
        End If

        If "2" = Mid(Me._s有無_口腔機能向上, 1, 1) Then
            optId = Code口腔機能向上加算
            Me._オプション行リスト.Add(New c請求_基本(Me, optId, 事業所番号 & pre & サービス種類 & "." & optId, sc栄養マネジメントXXX, Nothing, DateTime.MinValue, True))
            Call Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, list公費情報, True, 1, False, Nothing, "", "")
            Me._オプション行リスト(Me._オプション行リスト.Count - 1).摘要 = Me.摘要
        End If

        ' Unlike the flags above, this one is a base-class field.
        If "2" = Mid(Me.対象_XX_若年性認知症利用者受入加算, 1, 1) Then
            optId = Code若年性認知症利用者受入加算
            Me._オプション行リスト.Add(New c請求_基本(Me, optId, 事業所番号 & pre & サービス種類 & "." & optId, en.スケジュール_算定単位.一回につき, Nothing, DateTime.MinValue, True))
            Call Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, list公費情報, True, 1, False, Nothing, "", "")
            Me._オプション行リスト(Me._オプション行リスト.Count - 1).摘要 = Me.摘要
        End If

        If "2" = Mid(Me._s生活機能向上連携加算, 1, 1) Then
            optId = Code生活機能向上連携加算
            ' Upgraded to the second code only when a monthly record is given for the same first
            ' two characters of the service type and the same facility with a training value of 2
            ' or more; a missing list keeps the first code.
            If Not (iList月間DB_データ Is Nothing) AndAlso iList月間DB_データ.Any(Function(d) d.サービス種類 = Left(Me.サービス種類, 2) AndAlso
                                                                                             d.FK_サービス事業所 = Me.FK_事業所 AndAlso
                                                                                             FCLib.fc.ToInt(d.対象_15_機能訓練, False) >= 2) Then
                optId = Code生活機能向上連携加算２
            End If

            ' Charged per month, not per visit.
            Me._オプション行リスト.Add(New c請求_基本(Me, optId, 事業所番号 & pre & サービス種類 & "." & optId, en.スケジュール_算定単位.一月につき, Nothing, DateTime.MinValue, True))
            Call Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, list公費情報, True, 1, False, Nothing, "", "")
            Me._オプション行リスト(Me._オプション行リスト.Count - 1).摘要 = Me.摘要
        End If
        If "2" = Mid(Me._s栄養スクリーニング加算, 1, 1) Then
            optId = Code栄養スクリーニング加算
            Me._オプション行リスト.Add(New c請求_基本(Me, optId, 事業所番号 & pre & サービス種類 & "." & optId, en.スケジュール_算定単位.月1回限度, Nothing, DateTime.MinValue, True))
            Call Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, list公費情報, True, 1, False, Nothing, "", "")
            Me._オプション行リスト(Me._オプション行リスト.Count - 1).摘要 = Me.摘要
        End If


        ' The first character picks at most one service-provision code: "4" gives Ⅰイ, "2" gives Ⅰロ
        ' and "3" gives Ⅱ; other values add no row.
        If "4" = Mid(Me.対象_XX_サービス提供体制強化, 1, 1) Then

            optId = Codeサービス提供体制加算Ⅰイ

            Me._オプション行リスト.Add(New c請求_基本(Me, optId, 事業所番号 & pre & サービス種類 & "." & optId, en.スケジュール_算定単位.一回につき, Nothing, DateTime.MinValue, True))
            Call Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, list公費情報, True, 1, False, Nothing, "", "")
            Me._オプション行リスト(Me._オプション行リスト.Count - 1).摘要 = Me.摘要
        End If

        If "2" = Mid(Me.対象_XX_サービス提供体制強化, 1, 1) Then

            optId = Codeサービス提供体制加算Ⅰロ

            Me._オプション行リスト.Add(New c請求_基本(Me, optId, 事業所番号 & pre & サービス種類 & "." & optId, en.スケジュール_算定単位.一回につき, Nothing, DateTime.MinValue, True))
            Call Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, list公費情報, True, 1, False, Nothing, "", "")
            Me._オプション行リスト(Me._オプション行リスト.Count - 1).摘要 = Me.摘要
        End If

        If "3" = Mid(Me.対象_XX_サービス提供体制強化, 1, 1) Then

            optId = Codeサービス提供体制加算Ⅱ

            Me._オプション行リスト.Add(New c請求_基本(Me, optId, 事業所番号 & pre & サービス種類 & "." & optId, en.スケジュール_算定単位.一回につき, Nothing, DateTime.MinValue, True))
            Call Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, list公費情報, True, 1, False, Nothing, "", "")
            Me._オプション行リスト(Me._オプション行リスト.Count - 1).摘要 = Me.摘要
        End If


        ' Reduction rows take no note, unlike the addition rows above.
        optId = Code送迎減算
        If en.送迎減算.送迎 = Me.val通所_送迎減算 Then
            Me._オプション行リスト.Add(New c請求_基本(Me, optId, 事業所番号 & pre & サービス種類 & "." & optId, en.スケジュール_算定単位.一回につき, Nothing, DateTime.MinValue, True))
            ' For both pickup and drop-off the same row gets the date list twice, while
            ' pickup-only or drop-off-only gets it once.
            Call Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, list公費情報, True, 1, False, Nothing, "", "")
            Call Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, list公費情報, True, 1, False, Nothing, "", "")
        End If

        If en.送迎減算.迎えのみ = Me.val通所_送迎減算 Then
            Me._オプション行リスト.Add(New c請求_基本(Me, optId, 事業所番号 & pre & サービス種類 & "." & optId, en.スケジュール_算定単位.一回につき, Nothing, DateTime.MinValue, True))
            Call Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, list公費情報, True, 1, False, Nothing, "", "")
        End If

        If en.送迎減算.送りのみ = Me.val通所_送迎減算 Then
            Me._オプション行リスト.Add(New c請求_基本(Me, optId, 事業所番号 & pre & サービス種類 & "." & optId, en.スケジュール_算定単位.一回につき, Nothing, DateTime.MinValue, True))
            Call Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, list公費情報, True, 1, False, Nothing, "", "")
        End If

        ' Read from the base-class field, so its value depends on what the base constructor stored
        ' from the Boolean argument.
        If "2" = Mid(Me.対象_XX_同一建物居住減算, 1, 1) Then
            optId = Code同一建物減算
            Dim c同一建物 As New c請求_基本(Me, optId, 事業所番号 & pre & サービス種類 & "." & optId, en.スケジュール_算定単位.一回につき, Nothing, DateTime.MinValue, True)
            Me._オプション行リスト.Add(c同一建物)
            Call Add明細行_日付リスト(c同一建物, Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, list公費情報, True, 1, False, Nothing, "", "")
        End If


    End Sub
    Public Overrides Function Getオプション行リスト(i行番号 As Integer) As c請求_基本
        ' Out-of-range indexes such as -1 or Count give Nothing rather than an exception, so
        ' callers can loop until Nothing.
        If 0 <= i行番号 AndAlso i行番号 < Me._オプション行リスト.Count Then
            Return Me._オプション行リスト(i行番号)
        Else
            Return Nothing
        End If
    End Function


    ''' <summary>
    ''' Copies the flag strings only; no times are set on the weekly record.
    ''' </summary>
    Public Overrides Function スケジュールから週間DBデータ設定() As c週間DB_データ

        Dim iData As New c週間DB_データ
        iData.対象_サービス種類 = Me.サービス種類

        With iData
            .対象_XX_同一建物居住減算 = Me.対象_XX_同一建物居住減算

            .対象_15_機能訓練 = Me._s有無_個別機能訓練
            .対象_通所_入浴 = Me._s有無_入浴介助
            .対象_通所_栄養改善サービス = Me._s有無_栄養マネジメント
            .対象_通所_口腔機能向上 = Me._s有無_口腔機能向上
            .対象_XX_サービス提供体制強化加算 = Me.対象_XX_サービス提供体制強化
            .対象_XX_若年性認知症利用者受入加算 = Me.対象_XX_若年性認知症利用者受入加算
            .対象_XX_生活機能向上連携加算 = Me._s生活機能向上連携加算
            .対象_XX_栄養スクリーニング加算 = Me._s栄養スクリーニング加算

        End With
        Return iData
    End Function
    ''' <summary>
    ''' The date comes from the year and month of this entry's start and the given day, and the
    ''' start and end clock times are joined to it, e.g. day 15 gives the 15th of the start month
    ''' with the same times.
    ''' </summary>
    Public Overrides Function スケジュールから月間DBデータ設定(ByVal i日付 As Integer) As c月間DB_データ

        Dim iData As New c月間DB_データ
        iData.対象_サービス種類 = Me.サービス種類

        With iData

            Dim Y As Integer = FCLib.fc.d日付関係.西暦Y_Int(Me.サービス開始_日時)
            Dim m As Integer = FCLib.fc.d日付関係.西暦M_Int(Me.サービス開始_日時)
            Dim w As String = ""

            ''サービス開始日時・終了日時設定する
            w = FCLib.fc.d日付関係.時間HM(Me.サービス開始_日時, False)
            .対象_XX_同一建物居住減算 = Me.対象_XX_同一建物居住減算
            .サービス開始日時 = FCLib.DateJp.CDate(DateSerial(Y, m, i日付) & " " & w)
            w = FCLib.fc.d日付関係.時間HM(Me.サービス終了_日時, False)
            .サービス終了日時 = FCLib.DateJp.CDate(DateSerial(Y, m, i日付) & " " & w)
            .対象_XX_サービス提供体制強化加算 = Me.対象_XX_サービス提供体制強化
            .対象_XX_若年性認知症利用者受入加算 = Me.対象_XX_若年性認知症利用者受入加算

            .対象_15_機能訓練 = Me._s有無_個別機能訓練
            .対象_通所_入浴 = Me._s有無_入浴介助
            .対象_通所_栄養改善サービス = Me._s有無_栄養マネジメント
            .対象_通所_口腔機能向上 = Me._s有無_口腔機能向上
            .対象_XX_生活機能向上連携加算 = Me._s生活機能向上連携加算
            .対象_XX_栄養スクリーニング加算 = Me._s栄養スクリーニング加算

        End With
        Return iData
    End Function

#Region "生活機能向上連携加算Ⅰ"

    ''' <summary>
    ''' Shared by every instance; the constructor reads them as option row ids and key suffixes, so
    ''' their values at construction decide which codes go on the rows.
    ''' </summary>
    Public Shared Code入浴介助加算 As String
    Public Shared Code個別機能訓練加算 As String
    Public Shared Code栄養改善加算 As String
    Public Shared Code口腔機能向上加算 As String
    Public Shared Code若年性認知症利用者受入加算 As String

    Public Shared Codeサービス提供体制加算Ⅰイ As String
    Public Shared Codeサービス提供体制加算Ⅰロ As String
    Public Shared Codeサービス提供体制加算Ⅱ As String
    Public Shared Code同一建物減算 As String
    Public Shared Code送迎減算 As String

    Public Shared Code処遇改善加算Ⅰ As String
    Public Shared Code処遇改善加算Ⅱ As String
    Public Shared Code処遇改善加算Ⅲ As String
    Public Shared Code処遇改善加算Ⅳ As String
    Public Shared Code処遇改善加算Ⅴ As String
    Public Shared Code処遇改善加算Ⅰ_H2903 As String
    Public Shared Code処遇改善加算Ⅱ_H2903 As String
    Public Shared Code処遇改善加算Ⅲ_H2903 As String
    Public Shared Code処遇改善加算Ⅳ_H2903 As String

    Public Shared Code生活機能向上連携加算 As String
    Public Shared Code生活機能向上連携加算２ As String
    Public Shared Code栄養スクリーニング加算 As String

    Public Shared Code特定処遇改善加算Ⅰ As String
    Public Shared Code特定処遇改善加算Ⅱ As String


    ''' <summary>
    ''' Raw flag strings kept as given; only their first character is tested, and both DB overrides
    ''' copy them back out unchanged.
    ''' </summary>
    Public _s有無_日常生活上の世話 As String = ""
    Public _s有無_入浴介助 As String = ""
    Public _s有無_個別機能訓練 As String = ""
    Public _s有無_栄養マネジメント As String = ""
    Public _s有無_口腔機能向上 As String = ""
    Public _s生活機能向上連携加算 As String = ""
    Public _s栄養スクリーニング加算 As String = ""


    Public _週間データ用_曜日 As String = ""
    ''' <summary>
    ''' Option rows in the order the constructor adds them; Getオプション行リスト indexes this list directly.
    ''' </summary>
    Public _オプション行リスト As New List(Of c請求_基本)

#End Region

End Class
