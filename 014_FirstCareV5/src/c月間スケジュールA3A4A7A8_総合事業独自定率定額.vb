''' <summary>
''' Builds one billing schedule row for a comprehensive-program service whose code comes from the
''' insurer's own master. The constructor hands the office details to the base class and validates
''' the input. It decides day proration from the master's 算定単位 and adds the row's detail lines. It
''' then parses the packed addition list into child c請求_基本 rows kept in _オプション行リスト, which
''' Getオプション行リスト reads by index. The two overrides turn the row back into weekly or monthly DB
''' records, carrying the raw addition list so the row can be rebuilt.
''' </summary>
Public Class c月間スケジュールA3A4A7A8_総合事業独自定率定額
    Inherits c請求_基本
    Public _要介護度 As String = ""
    Public _週間データ用_曜日 As String = ""
    ''' <summary>
    ''' Child rows for each non-empty segment of the addition list, in segment order. They are
    ''' filled only if the constructor reaches the loop at its end.
    ''' </summary>
    Public _オプション行リスト As New List(Of c請求_基本)


    Sub New(ByVal iサービス種類_番号 As String, ByVal iサービスコード As String, ByVal iサービス名称 As String,
            ByVal isErrAssertなし As Boolean,
            ByVal i更新キー As String,
            ByVal iCash事業所情報 As cCashJigyosyo,
            ByVal i公費リスト As List(Of c請求_公費情報),
            ByVal i要介護度 As String,
            ByVal iサービス開始_日時 As DateTime,
            ByVal iサービス終了_日時 As DateTime,
            ByVal i有無_給付単位_日割り As Boolean,
            ByVal i日割_開始日 As Integer,
            ByVal i日割_終了日 As Integer,
            ByRef i日割_月間リスト As String(),
            ByVal iIs中山間地域利用者 As Boolean,
            ByVal 対象_総合事業_算定コード_適用開始年月_リスト As String,
            ByVal i対象_総合事業_保険者番号 As String,
            ByVal i対象_総合事業_適用開始年月 As Date,
            ByVal iFK_利用者 As String
        )
        MyBase.New(i更新キー,
                   iCash事業所情報.PK_サービス事業者, 'ByVal i法人区分 As String,
                   iCash事業所情報.事業所番号, 'ByVal i事業所番号 As String,
                   iCash事業所情報.地域区分, 'ByVal i地域区分 As String,
                   "6.総合事業", 'ByVal iサービス種類_種類 As String,
                   iCash事業所情報.GetMeisyoByService(), 'ByVal iサービス種類_名称 As String,
                   iCash事業所情報.GetKobetuMeisyo(iサービス種類_番号), 'ByVal iサービス区分 As String,
                   iCash事業所情報.名称, 'ByVal i事業所名称 As String,
                   iCash事業所情報.住所_郵便番号, 'ByVal i事業所郵便番号 As String,
                   iCash事業所情報.住所_都道府県 & iCash事業所情報.住所_市区町村 & iCash事業所情報.住所_その他 & iCash事業所情報.住所_その他2, 'ByVal i事業所住所 As String,
                   iCash事業所情報.TEL, 'ByVal i事業所電話番号 As String,
                   iCash事業所情報.FAX, 'ByVal i事業所FAX番号 As String,
                   iCash事業所情報.GetKobetuWaribiki(iサービス種類_番号), 'ByVal i事業所割引設定 As String,
                   "", 'ByVal i営業所情報 As String,
                   iCash事業所情報.GetKobetuTokutiKasan(iサービス種類_番号), 'ByVal i事業所特定事業所加算 As String,
                   False, 'ByVal i事業所所在保険者内 As Boolean,
                   iIs中山間地域利用者,
                   "",
                   False, 'ByVal i事業所該当抑制 As Boolean,
                   "", 'ByVal i事業所特記事項 As String, 
                   False, 'ByVal i事業所抑制 As Boolean
                   en.送迎減算.なし, 'ByVal i送迎減算 As en.送迎減算,
                   "", 'ByVal i単位数共通の端数処理方法 As String,
                   iサービス種類_番号, 'ByVal iサービス種類_番号 As String,
                   iFK_利用者, 'ByVal iFK_利用者 As String,
                   iサービス開始_日時,          'ByVal iサービス開始_日時 As DateTime,
                   i対象_総合事業_保険者番号,
                   i対象_総合事業_適用開始年月,
                   iCash事業所情報,
                   Integer.MinValue
                  )
        Dim a_サービス種類名称 As String = Getサービス種類名称(iサービス種類_番号, en.Getサービス種類名称_オプション.番号つき, False)
        _要介護度 = i要介護度
        サービス開始_日時 = iサービス開始_日時
        サービス終了_日時 = iサービス終了_日時
        _対象_総合事業_加算行_算定コード_適用開始年月_リスト = 対象_総合事業_算定コード_適用開始年月_リスト
        サービスコード = iサービスコード
        サービス名称 = iサービス名称
        算定単位 = en.スケジュール_算定単位.総合事業独自

        Dim a_総合サービスマスタ As cデータ_登録情報_総合事業サービスコード = Ver4対応_サービスコード.get総合事業サービス_独自サービスコード(_対象_総合事業_保険者番号, サービス開始_日時, Mid(サービス種類, 1, 2), サービスコード)
        If a_総合サービスマスタ Is Nothing = False Then
            ' Proration is switched on only when the master's 算定単位 is 2. If the master has no
            ' entry or holds any other value, Is日割タイプ stays False.
            If FCLib.fc.ToInt(a_総合サービスマスタ.算定単位, False) = 2 Then
                Is日割タイプ = i有無_給付単位_日割り
                日割_日数 = i日割_終了日 - i日割_開始日 + 1
                ' For proration from day 5 to day 20, 日割_日数 is 20 - 5 + 1 = 16. A start day of 0
                ' means no period, so the count is forced to 0 instead of end + 1.
                If i日割_開始日 = 0 Then
                    日割_日数 = 0
                End If
                日割_サービス開始日付 = i日割_開始日
                日割_サービス終了日付 = i日割_終了日
            Else
                i有無_給付単位_日割り = False
                Is日割タイプ = False
            End If
        Else
            i有無_給付単位_日割り = False
            Is日割タイプ = False
        End If
        日割_月間リスト = i日割_月間リスト

        ' ErrMsg is cleared here, so only messages set below survive. Each early Exit Sub leaves
        ' the row without detail lines and without addition rows.
        ErrMsg = ""
        If a_総合サービスマスタ Is Nothing = False Then
            If FCLib.fc.ToInt(a_総合サービスマスタ.算定単位, False) = 2 Then
                If 日割_サービス開始日付 < 1 Then
                    ErrMsg = "日割り期間の開始日を指定してください。"
                    Exit Sub
                End If
                If 日割_サービス終了日付 < 1 Then
                    ErrMsg = "日割り期間の終了日を指定してください。"
                    Exit Sub
                End If
            End If
        End If

        Check総合事業単価AndSetエラーメッセージ(iサービス開始_日時)

        Dim a_is未指定_事業所 As Boolean = iCash事業所情報.PK_サービス事業者 = "",
            a_is設定_開始時間 As Boolean = FCLib.mAdo.isNullDate(iサービス開始_日時) = False,
            a_is設定_終了時間 As Boolean = FCLib.mAdo.isNullDate(iサービス終了_日時) = False AndAlso iサービス開始_日時 < iサービス終了_日時,
            a_is未指定_保険者 As Boolean = _対象_総合事業_保険者番号 = "",
            a_is未指定_基本報酬オプションコード As Boolean = サービスコード = ""
        ' With isErrAssertなし, the first failed check sets a message and stops construction.
        ' Otherwise the office and time faults become error codes and construction goes on. The
        ' insurer and service-code checks apply only in the first mode.
        If isErrAssertなし Then
            If a_is未指定_事業所 Then
                ErrMsg = "事業所を指定してください"
                Exit Sub
            End If
            If a_is設定_開始時間 = False Then
                ErrMsg = "開始時間を指定してください"
                Exit Sub
            End If
            If a_is設定_終了時間 = False Then
                ErrMsg = "終了時間を指定してください"
                Exit Sub
            End If
            If a_is未指定_保険者 Then
                ErrMsg = "保険者を指定してください"
                Exit Sub

            End If
            If a_is未指定_基本報酬オプションコード Then
                ErrMsg = "基本報酬を指定してください"
                Exit Sub
            End If
        Else
            If a_is未指定_事業所 Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_事業所未指定)
            If a_is設定_開始時間 = False Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス開始_日時)
            If a_is設定_終了時間 = False Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス終了_日時)
        End If

        Dim a_要介護度 As String = "", a_サービス名称 As String = "", a_サービス単価 As String = "", a_上限単位 As Integer = 0, a_実施地域 As String = ""

        Dim a_適用開始年月 As Date = Nothing
        ' Fills the service name and upper unit count from the master. The applicable start month
        ' is replaced by the month the lookup reports back.
        Ver4対応_サービスコード.GetKaigoMasterNameAndTanniSu(_対象_総合事業_適用開始年月, Mid(サービス種類, 1, 2) & サービスコード, a_サービス名称, a_上限単位, a_適用開始年月, _対象_総合事業_保険者番号)
        _対象_総合事業_適用開始年月 = a_適用開始年月
        サービス単位数 = a_上限単位

        Dim a_公費リスト As List(Of c請求_公費情報) = Adj公費リスト(iサービス種類_番号, i公費リスト)

        Dim wY = FCLib.fc.d日付関係.西暦Y_Int(Me.サービス開始_日時)
        Dim wM = FCLib.fc.d日付関係.西暦M_Int(Me.サービス開始_日時)

        Dim wSTART = Me.サービス開始_日時
        Dim wEXIT = Me.サービス終了_日時
        ' Proration days are turned into dates in the month of the start date. With a start in
        ' month M, day 5 gives DateSerial(Y, M, 5). A day of 0 leaves that end of the range as
        ' Nothing.
        If Me.Is日割タイプ = True Then
            If FCLib.mAdo.Null2Int(i日割_開始日) = 0 Then
                wSTART = Nothing
            Else
                wSTART = DateSerial(wY, wM, i日割_開始日)
            End If
            If FCLib.mAdo.Null2Int(i日割_終了日) = 0 Then
                wEXIT = Nothing
            Else
                wEXIT = DateSerial(wY, wM, i日割_終了日)
            End If
        End If
        Add明細行_日付リスト(Me, wSTART, wEXIT, Integer.MinValue, a_公費リスト)

        ' The key groups rows by office, first two characters of サービス種類, code and HM start and end
        ' times. The middle part ".1.1." separates base rows from addition rows, which use
        ' ".1.2.".
        Me.利用提供票用集計キー = Me.事業所番号 & ".1.1." & Mid(Me.サービス種類, 1, 2) & "." & Me.サービスコード & "." & FCLib.fc.d日付関係.時間HM(サービス開始_日時) & "." & FCLib.fc.d日付関係.時間HM(サービス終了_日時)
        ' The start day is zero-padded to two digits, so rows with the same times sort by
        ' proration start day as text.
        Me.画面表示用ソートキー = "1." & FCLib.fc.d日付関係.時間HM(サービス開始_日時) & "." & FCLib.fc.d日付関係.時間HM(サービス終了_日時) & "." & iサービス種類_番号 & "." & Format(FCLib.mAdo.Null2Int(i日割_開始日), "00") & "." & Me.FK_事業所

        Dim wTokki = ".1.2."
        Dim a_サービスコード = ""
        ' Each "/"-separated segment is fixed-width. Characters 1–4 are the code, 5–10 the YYYYMM
        ' start month, 11–12 a flag that is true only for "01", and 13–14 a count. For example,
        ' "ABCD" + YYYYMM + "01" + "03" gives code ABCD, a true flag and a count of 3. Empty
        ' segments, such as one after a trailing "/", are skipped.
        Dim wOpts() As String = Split(_対象_総合事業_加算行_算定コード_適用開始年月_リスト, "/")
        For Each wOpt In wOpts
            If "" = wOpt Then
                Continue For
            End If

            a_サービスコード = Mid(wOpt, 1, 4)
            Dim a_適用開始年月_タイトル As String = Mid(wOpt, 5, 6)
            Dim wIs日割なし_加算行 As Boolean = Mid(wOpt, 11, 2) = "01"
            Dim a_回数 = FCLib.fc.ToInt(Mid(wOpt, 13, 2), False)

            Dim a_加算_適用開始年月 As Date = Nothing
            FCLib.DateJp.TryParse(Mid(a_適用開始年月_タイトル, 1, 4) & "/" & Mid(a_適用開始年月_タイトル, 5, 2) & "/01", a_加算_適用開始年月)

            ' The loop keeps going after an error. A later segment that fails a check overwrites
            ' ErrMsg, so only the last message remains.
            If iサービスコード = a_サービスコード AndAlso i対象_総合事業_適用開始年月 = a_加算_適用開始年月 Then
                ErrMsg = "加算は基本報酬と同じサービスを選択できません"
            End If

            ' This check applies only when the base row is not 算定単位 2. It is raised when the
            ' addition's own master entry is 算定単位 2 and the segment's flag is "01".
            If a_総合サービスマスタ Is Nothing = False AndAlso FCLib.fc.ToInt(a_総合サービスマスタ.算定単位, False) <> 2 Then
                Dim a_総合サービスマスタ_加算 As cデータ_登録情報_総合事業サービスコード = Ver4対応_サービスコード.get総合事業サービス_独自サービスコード(_対象_総合事業_保険者番号, a_加算_適用開始年月, Mid(サービス種類, 1, 2), a_サービスコード)
                If a_総合サービスマスタ_加算 Is Nothing = False AndAlso FCLib.fc.ToInt(a_総合サービスマスタ_加算.算定単位, False) = 2 Then
                    If wIs日割なし_加算行 Then
                        ErrMsg = "基本報酬が算定単位：「１日につき」になっていない場合は、加算で日割を適用することはできません"
                    End If
                End If
            End If

            Dim a_総合サービスマスタ_個別サービス As cデータ_登録情報_総合事業サービスコード = Ver4対応_サービスコード.get総合事業サービス_独自サービスコード(_対象_総合事業_保険者番号, a_加算_適用開始年月, Mid(サービス種類, 1, 2), a_サービスコード)
            If (a_総合サービスマスタ_個別サービス Is Nothing = False) Then
                ' An addition with 算定単位 1 needs a nonzero count from its segment. Any other unit,
                ' or an addition missing from the master, is billed once.
                If FCLib.fc.ToInt(a_総合サービスマスタ_個別サービス.算定単位, False) = 1 Then
                    If a_回数 = 0 Then
                        ErrMsg = a_総合サービスマスタ_個別サービス.サービス種類コード & a_総合サービスマスタ_個別サービス.サービス項目コード & ":" & a_総合サービスマスタ_個別サービス.サービス名称.Trim & " に算定回数が設定されていません"
                    End If
                Else
                    a_回数 = 1
                End If
            Else
                a_回数 = 1
            End If

            ' The child row's aggregation key uses the ".1.2." marker plus the addition code, so
            ' additions total separately from the base row with the same code.
            Dim wOption As New c請求_基本(Me, a_サービスコード, Me.事業所番号 & wTokki & Mid(サービス種類, 1, 2) & "." & a_サービスコード, en.スケジュール_算定単位.総合事業独自, _対象_総合事業_保険者番号, a_加算_適用開始年月, wIs日割なし_加算行)
            _オプション行リスト.Add(wOption)


            wY = FCLib.fc.d日付関係.西暦Y_Int(サービス開始_日時)
            wM = FCLib.fc.d日付関係.西暦M_Int(サービス開始_日時)

            wSTART = サービス開始_日時
            wEXIT = サービス終了_日時
            If wOption.Is日割タイプ = True Then
                If FCLib.mAdo.Null2Int(wOption.日割_サービス開始日付) = 0 Then
                    wSTART = Nothing
                Else
                    wSTART = DateSerial(wY, wM, wOption.日割_サービス開始日付)
                End If
                If FCLib.mAdo.Null2Int(wOption.日割_サービス終了日付) = 0 Then
                    wEXIT = Nothing
                Else
                    wEXIT = DateSerial(wY, wM, wOption.日割_サービス終了日付)
                End If
            End If
            ' Each addition gets its detail lines through the same helper as the base row. The
            ' count a_回数 and an extra True flag are passed along.
            Add明細行_日付リスト(wOption, サービス開始_日時, サービス開始_日時, Integer.MinValue, a_公費リスト, True, a_回数)
        Next
    End Sub

    Public Overrides Function Getオプション行リスト(i行番号 As Integer) As c請求_基本
        ' Any index outside 0 to Count - 1, including negatives, returns Nothing.
        If 0 <= i行番号 AndAlso i行番号 < _オプション行リスト.Count Then
            Return _オプション行リスト(i行番号)
        End If
        Return Nothing
    End Function
    Public Overrides Function スケジュールから週間DBデータ設定() As c週間DB_データ
        Dim wDT As New c週間DB_データ
        ' The target year-month comes from the start date alone. The addition list is stored as
        ' the raw packed string, not as parsed rows.
        wDT._対象年月 = FCLib.fc.d日付関係.西暦YM_Int(Me.サービス開始_日時)
        wDT.対象_サービス種類 = Me.サービス種類

        With wDT
            .対象_サービスコード = Me.サービスコード
            .対象_サービスコード名称 = Me.サービス名称
            .対象_総合事業_オプションサービスコード = Me._対象_総合事業_加算行_算定コード_適用開始年月_リスト
            .対象_総合事業_保険者番号 = Me._対象_総合事業_保険者番号
            .対象_総合事業_適用開始年月 = Me._対象_総合事業_適用開始年月
        End With

        Return wDT

    End Function
    Public Overrides Function スケジュールから月間DBデータ設定(i日付 As Integer) As c月間DB_データ
        Dim wDT As New c月間DB_データ
        wDT.対象_サービス種類 = Me.サービス種類

        With wDT
            .対象_サービスコード = Me.サービスコード
            .対象_サービスコード名称 = Me.サービス名称
            Dim wY = FCLib.fc.d日付関係.西暦Y_Int(Me.サービス開始_日時)
            Dim wM = FCLib.fc.d日付関係.西暦M_Int(Me.サービス開始_日時)
            Dim wTime As String = ""
            wTime = FCLib.fc.d日付関係.時間HM(Me.サービス開始_日時)
            ' Puts the given day of the start date's month together with this row's HM times. With
            ' day 12 and a start time of 09:30, the result is Y/M/12 09:30. DateSerial rolls a day
            ' past the month's end into the next month.
            .サービス開始日時 = FCLib.DateJp.CDate(DateSerial(wY, wM, i日付) & " " & wTime)
            wTime = FCLib.fc.d日付関係.時間HM(Me.サービス終了_日時)
            .サービス終了日時 = FCLib.DateJp.CDate(DateSerial(wY, wM, i日付) & " " & wTime)
            .対象_総合事業_オプションサービスコード = Me._対象_総合事業_加算行_算定コード_適用開始年月_リスト
            .対象_総合事業_保険者番号 = Me._対象_総合事業_保険者番号
            .対象_総合事業_適用開始年月 = Me._対象_総合事業_適用開始年月
            ' The proration start and end days are copied as-is, so a row without proration passes
            ' on whatever the base class holds.
            .対象_XX_日割開始日 = Me.日割_サービス開始日付
            .対象_XX_日割終了日 = Me.日割_サービス終了日付
        End With

        Return wDT

    End Function
End Class
