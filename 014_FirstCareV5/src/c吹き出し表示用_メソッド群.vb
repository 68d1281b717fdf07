''' <summary>
''' Works with a care-billing per-user calculation object and its medical counterpart, both given to
''' the constructor and read or changed in place by the balloon-related methods. A schedule edited
''' in a balloon is merged into the actual monthly record list. The billing recalculation clears the
''' schedules, can re-link medical records, runs the plan pass before the actual pass, merges the
''' provision sheets and copies appendix totals onto add-on rows. Public helpers pick the care level
''' and date range, the nursing insurance, whether a service type may be created, and which offices
''' hold given add-ons.
''' </summary>
Public Class c吹き出し表示用_メソッド群

    ''' <summary>
    ''' Care-side calculation state: user key, insurance-card data, monthly plan and actual lists,
    ''' and the provision-sheet lists that the recalculation rebuilds.
    ''' </summary>
    Private m請求計算情報 As c請求_利用者情報
    ''' <summary>
    ''' Medical-side calculation state; the recalculation and the balloon merge read its actual
    ''' monthly list and match it to care records by update key.
    ''' </summary>
    Private m請求計算情報_医療 As c医療_請求_利用者情報
    ''' <summary>
    ''' Both arguments are kept as given, and every later method works on these two objects rather
    ''' than on anything loaded here.
    ''' </summary>
    Public Sub New(ByVal 請求_利用者情報 As c請求_利用者情報,
                   ByVal 請求_利用者情報_医療 As c医療_請求_利用者情報)
        Me.m請求計算情報 = 請求_利用者情報
        Me.m請求計算情報_医療 = 請求_利用者情報_医療
    End Sub
    ''' <summary>
    ''' サービス種類吹き出しから呼ばれる
    ''' スケジュールから月間情報リストから、月間情報とリンクする医療スケジュールを追加する
    ''' スケジュールから月間情報リストの更新・追加
    ''' 月単位情報再設定
    ''' 月間プランリスト・月間実績リスト　サービス種類別リストに追加
    ''' </summary>
    ''' <param name="iスケジュールデータ_基本">サービス種類吹き出しクリック直後のスケジュール</param>
    Private Sub サービス種類吹き出し_期間ありスケジュールの更新(ByRef iスケジュールデータ_基本 As c請求_基本)

        ' The shared flag is consumed: its value is taken and it is set back to False so that it
        ' only affects the one balloon call that set it.
        Dim jその他_期間重複排除 As Boolean = Run.サービス種類吹き出し_短期系_期間重複スケジュールの削除
        Run.サービス種類吹き出し_短期系_期間重複スケジュールの削除 = False

        ' Same one-shot handling as the flag above: read once, then reset to False.
        Dim isスライス53事後処理_月割サービス単位数_初日と末日の値が異なる As Boolean = Run.サービス種類吹き出し_短期系_期間重複スケジュールの初日と最終日オプション
        Run.サービス種類吹き出し_短期系_期間重複スケジュールの初日と最終日オプション = False

        ' The user key and main key of the actual month-unit record are passed to each schedule's
        ' builder, so the new records belong to the same user and month.
        Dim w月単位情報_実績 As c請求_月単位情報 = Me.m請求計算情報.DB月単位情報_実績
        Dim isその他サービス種類 As Boolean

        Dim intサービス種類 As Integer = FCLib.fc.ToInt(iスケジュールデータ_基本.サービス種類, False)
        Dim w新規_月間レコードリスト As List(Of c月間DB_データ)
        Dim w更新キー As String
        ' This is the actual monthly list itself, so replacing or adding elements below changes
        ' m請求計算情報.DB月間実績_リスト directly.
        Dim wGrid_月間レコードリスト As List(Of c月間DB_データ) = Me.m請求計算情報.DB月間実績_リスト
        Dim w新規_同一更新キーチェック As String = ""

        Dim wMonthPlan As c月間DB_データ
        Dim wSch99 As c月間スケジュール99_保険外
        Dim wSch63 As c月間スケジュール63_予防訪問看護
        Dim wSch13 As c月間スケジュール13_訪問看護
        Dim i予定月間レコードに追加 As Integer
        ' First pass: if an existing record already has the incoming schedule's update key, that
        ' key becomes the match key; otherwise the key stays empty and is filled from the first
        ' built record below.
        For Each wMonthPlan In wGrid_月間レコードリスト
            If wMonthPlan.更新キー = iスケジュールデータ_基本.更新キー Then
                w新規_同一更新キーチェック = iスケジュールデータ_基本.更新キー
                Exit For
            End If
        Next
        w新規_月間レコードリスト = Nothing
        w更新キー = ""
        ' Type 99 builds its record list from the out-of-insurance schedule; the first record's
        ' key becomes the match key when the first pass found none.
        If 99 = intサービス種類 Then

            wSch99 = TryCast(iスケジュールデータ_基本, c月間スケジュール99_保険外)
            w新規_月間レコードリスト = wSch99.スケジュールから月間DBデータリスト作成(w月単位情報_実績.FK_利用者, w月単位情報_実績.PK_XXメイン)
            ' Everything below reads element 0 of the built list, so the build has to return at
            ' least one record.
            FCLib.fc._Assert(w新規_月間レコードリスト(0) IsNot Nothing, "期間スケジュールなし<必ず存在する必要あり>")
            If "" = w新規_同一更新キーチェック Then
                w新規_同一更新キーチェック = w新規_月間レコードリスト(0).更新キー
            End If
            Debug.Print("Catch サービス種類：99.保険外サービス 更新キー=" & w新規_月間レコードリスト(0).更新キー)
        End If
        ' Types 63 and 13 differ from 99 in that element 0 is linked to the medical nursing
        ' schedule and takes its service code and its day.
        If 63 = intサービス種類 Then
            wSch63 = TryCast(iスケジュールデータ_基本, c月間スケジュール63_予防訪問看護)
            If wSch63 IsNot Nothing Then
                w新規_月間レコードリスト = wSch63.スケジュールから月間DBデータリスト作成(w月単位情報_実績.FK_利用者, w月単位情報_実績.PK_XXメイン)
                w新規_月間レコードリスト(0)._医療_月間DB_データ = wSch63._医療_訪問看護スケジュール
                w新規_月間レコードリスト(0).対象_サービスコード = wSch63._医療_訪問看護スケジュール.対象_サービスコード
                ' The start is set from the medical schedule's start through 西暦YMD_Date. The end
                ' is that start's date string with " 23:59:59" appended, so the record covers the
                ' rest of that day.
                w新規_月間レコードリスト(0).サービス開始日時 = FCLib.fc.d日付関係.西暦YMD_Date(wSch63._医療_訪問看護スケジュール.サービス開始日時)
                w新規_月間レコードリスト(0).サービス終了日時 = FCLib.DateJp.CDate(FCLib.fc.d日付関係.西暦YMD(wSch63._医療_訪問看護スケジュール.サービス開始日時) & " 23:59:59")
                If "" = w新規_同一更新キーチェック Then
                    w新規_同一更新キーチェック = w新規_月間レコードリスト(0).更新キー
                End If

            End If
        End If

        ' Same handling as type 63, using the visit-nursing schedule class; a failed cast leaves
        ' the record list unset.
        If 13 = intサービス種類 Then
            wSch13 = TryCast(iスケジュールデータ_基本, c月間スケジュール13_訪問看護)
            If wSch13 IsNot Nothing Then
                w新規_月間レコードリスト = wSch13.スケジュールから月間DBデータリスト作成(w月単位情報_実績.FK_利用者, w月単位情報_実績.PK_XXメイン)
                w新規_月間レコードリスト(0)._医療_月間DB_データ = wSch13._医療_訪問看護スケジュール
                w新規_月間レコードリスト(0).対象_サービスコード = wSch13._医療_訪問看護スケジュール.対象_サービスコード
                w新規_月間レコードリスト(0).サービス開始日時 = FCLib.fc.d日付関係.西暦YMD_Date(wSch13._医療_訪問看護スケジュール.サービス開始日時)
                w新規_月間レコードリスト(0).サービス終了日時 = FCLib.DateJp.CDate(FCLib.fc.d日付関係.西暦YMD(wSch13._医療_訪問看護スケジュール.サービス開始日時) & " 23:59:59")
                If "" = w新規_同一更新キーチェック Then
                    w新規_同一更新キーチェック = w新規_月間レコードリスト(0).更新キー
                End If
            End If
        End If

        ' Second pass. Reaching it needs one of the branches above to have built the list, because
        ' element 0 of that list is what gets merged or appended.
        isその他サービス種類 = False
        For i予定月間レコードに追加 = 0 To wGrid_月間レコードリスト.Count - 1
            ' Night-visit base records from the same office are replaced whatever their update
            ' key. In that case the old record's load flag, its PK_XX居宅月間 and its key are not
            ' carried over.
            If wGrid_月間レコードリスト(i予定月間レコードに追加).Is夜間訪問_基本 AndAlso w新規_月間レコードリスト(0).Is夜間訪問_基本 _
                                AndAlso w新規_月間レコードリスト(0).FK_サービス事業所 = wGrid_月間レコードリスト(i予定月間レコードに追加).FK_サービス事業所 Then
                Debug.Print("Found Orginal <71.kihon> Schedule")
                isその他サービス種類 = True
                wGrid_月間レコードリスト(i予定月間レコードに追加) = w新規_月間レコードリスト(0)
                Exit For
            Else
                ' A key match replaces the record but restores the old load flag, PK_XX居宅月間 and
                ' the match key onto the new object. Without this, the saved row identity would be
                ' lost.
                If wGrid_月間レコードリスト(i予定月間レコードに追加).更新キー = w新規_同一更新キーチェック Then
                    Debug.Print("Found Orginal Schedule")
                    Dim islz As Boolean = wGrid_月間レコードリスト(i予定月間レコードに追加).IsLoad
                    Dim PK_XX居宅月間 As String = wGrid_月間レコードリスト(i予定月間レコードに追加).PK_XX居宅月間
                    wGrid_月間レコードリスト(i予定月間レコードに追加) = w新規_月間レコードリスト(0)
                    wGrid_月間レコードリスト(i予定月間レコードに追加).IsLoad = islz
                    wGrid_月間レコードリスト(i予定月間レコードに追加).PK_XX居宅月間 = PK_XX居宅月間
                    wGrid_月間レコードリスト(i予定月間レコードに追加).更新キー = w新規_同一更新キーチェック
                    isその他サービス種類 = True
                    Exit For
                End If
            End If
        Next

        ' When neither kind of match was found, the new record is appended to the end of the
        ' actual list.
        If Not isその他サービス種類 Then
            wGrid_月間レコードリスト.Add(w新規_月間レコードリスト(0))
        End If

    End Sub
    ''' <summary>
    ''' 訪問看護加算の種類ごとに重複チェック 20140922
    ''' 前提：同一スケジュールに医療・介護の２回以上加算はなし
    ''' </summary>
    ''' <returns>True=算定可</returns>
    ''' <remarks></remarks>
    Private Shared Function f_Check加算重複_訪問看護(ByVal i月単位情報 As c請求_月単位情報, ByVal i月単位情報_医療 As c医療_請求_月単位情報) As Boolean
        Dim ret重複解消 As Boolean = True

        ' The column order here must match the order of the add-on names and flags passed in each
        ' call below; index 0 is the medical column.
        Dim サービス種類 = { _
                         "医療保険", _
                         "13.訪問看護", _
                         "63.予防訪問看護", _
                         "76.定期巡回", _
                         "77.複合型サービス"}
        Dim チェック加算名 As String() = Nothing
        Dim 加算値 As Boolean() = Nothing

        If ret重複解消 Then
            '２４時間対応（連絡）体制加算
            ret重複解消 = f_check医療系_加算別重複算定(サービス種類, { _
                         "２４時間対応（連絡）体制加算", _
                         "緊急時訪問看護加算", _
                         "緊急時訪問看護加算", _
                         "緊急時訪問看護加算", _
                         "緊急時訪問看護加算"}, { _
                        i月単位情報_医療._Is24時間体制算定済, _
                        i月単位情報._13_Is緊急時訪問算定済, _
                        i月単位情報._63_Is緊急時訪問算定済, _
                        i月単位情報._76_Is緊急時訪問算定済, _
                        i月単位情報._77_Is緊急時訪問算定済})
        End If

        If ret重複解消 Then
            '特別管理加算
            ret重複解消 = f_check医療系_加算別重複算定(サービス種類, { _
                         "特別管理加算", _
                         "特別管理加算", _
                         "特別管理加算", _
                         "特別管理加算", _
                         "特別管理加算"}, { _
                        i月単位情報_医療._flg特別管理加算, _
                        i月単位情報._13_Is特別管理算定済, _
                        i月単位情報._63_Is特別管理算定済, _
                        i月単位情報._76_Is特別管理算定済, _
                        i月単位情報._77_Is特別管理算定済})
        End If

        ' For terminal care, the 63 column is passed as a constant False, so a 63 setting never
        ' takes part in a conflict for this group.
        If ret重複解消 Then
            'ターミナルケア
            ret重複解消 = f_check医療系_加算別重複算定(サービス種類, {
                         "ターミナルケア療養費", _
                         "ターミナルケア加算", _
                         "ターミナルケア加算", _
                         "ターミナルケア加算", _
                         "ターミナルケア加算"}, { _
                        i月単位情報_医療._Isターミナル算定済, _
                        i月単位情報._13_Isターミナル算定済, _
                        False, _
                        i月単位情報._76_Isターミナル算定済, _
                        i月単位情報._77_Isターミナル算定済})
        End If
        ' When the ini setting is on, the discharge joint guidance check is skipped and the result
        ' from the earlier groups stands.
        If ret重複解消 Then
            '退院時共同
            If FCLib.PropIni.Is予定実績画面で退院時共同指導加算チェックなし Then
            Else

                ' The trailing True switches the helper to medical-versus-care mode: only pairs
                ' with the medical column are looked at, and a conflict only warns, so this call
                ' always returns True.
                ret重複解消 = f_check医療系_加算別重複算定(サービス種類, { _
                             "退院時共同指導加算", _
                             "退院時共同指導加算", _
                             "退院時共同指導加算", _
                             "退院時共同指導加算", _
                             "退院時共同指導加算"}, { _
                            i月単位情報_医療._Is退院時共同算定済, _
                            i月単位情報._13_Is退院時共同算定済, _
                            i月単位情報._63_Is退院時共同算定済, _
                            i月単位情報._76_Is退院時共同算定済, _
                            i月単位情報._77_Is退院時共同算定済}, True)

            End If
        End If

        Return ret重複解消

    End Function

    ''' <summary>
    ''' Checks every pair of columns in which both flags are set and shows one message per pair, so
    ''' three set flags give three messages. In normal mode any pair makes the result False. The
    ''' three arrays must have the same length, because the name arrays are indexed by the flag
    ''' positions.
    ''' </summary>
    Private Shared Function f_check医療系_加算別重複算定(ByVal wサービス種類List() As String, _
                                                          ByVal wチェック加算名List() As String, _
                                                          ByVal w加算値List() As Boolean, _
                                                          Optional ByVal is医療に対し介護のチェックのみ As Boolean = False) As Boolean
        Dim ret重複解消 As Boolean = True

        Dim i As Integer = 0
        Dim j As Integer = 0

        ' Example: flags {True, False, True, False, False}. Then i=0 meets j=2, and a message
        ' names "医療保険" and "63.予防訪問看護". The result is False in normal mode and True in
        ' medical-only mode.
        For i = 0 To wサービス種類List.Length - 1
            ' In medical-only mode the outer loop stops after index 0, so care-against-care pairs
            ' are never compared.
            If is医療に対し介護のチェックのみ AndAlso 0 < i Then
                Exit For
            End If
            If w加算値List(i) Then
                For j = i + 1 To wサービス種類List.Length - 1
                    If w加算値List(j) Then
                        '重複あり
                        If is医療に対し介護のチェックのみ Then
                            MsgBox("【医療系】" & vbNewLine & _
                                   wサービス種類List(i) & "の「" & wチェック加算名List(i) & "」と" & vbNewLine & _
                                   wサービス種類List(j) & "の「" & wチェック加算名List(j) & "」が、両方設定されています。" & vbNewLine & _
                                   "通常は同時に算定できないため再確認してください。")
                        Else
                            MsgBox("【医療系】" & vbNewLine & _
                                   wサービス種類List(i) & "の「" & wチェック加算名List(i) & "」と" & vbNewLine & _
                                   wサービス種類List(j) & "の「" & wチェック加算名List(j) & "」が、両方設定されています。" & vbNewLine & _
                                   "同月に両方算定することはできません。")
                            ret重複解消 = False
                        End If
                    End If
                Next
            End If
        Next


        Return ret重複解消
    End Function

    ''' <summary>
    ''' Rebuilds the whole month for the current user. Steps: clear schedules, optionally recompute
    ''' the medical side and prune care records with dead medical links, run the plan pass, run the
    ''' actual pass, merge the provision sheets, and copy appendix totals onto the add-on rows of
    ''' both sheets.
    ''' </summary>
    Private Sub calc請求計算(Optional ByVal isメッセージ表示可能 As Boolean = True)
        With Me.m請求計算情報

            Dim 新_予定提供票リスト As New List(Of c請求_基本)
            Dim 新_実績提供票リスト As New List(Of c請求_基本)

            Dim isクリア成功 As Boolean
            Dim is変更チェック必要_医療 As Boolean
            Dim is変更チェック必要_介護 As Boolean
            Dim isすべてクリア As _SS(Of Integer)

            ' With no user key the method returns before clearing anything, so the previous lists
            ' remain as they were.
            If .FK_利用者 = "" Then
                Exit Sub
            End If

            ' The schedule information is cleared first because every list below is rebuilt by
            ' appending to it.
            .Clearスケジュール情報()


            ' Only under this ini debug flag is the medical side recalculated, and then care
            ' records are re-linked to the fresh medical records.
            If mWelnolio_PropIni.IsDebug_訪問看護_医療保険 Then
                Me.m請求計算情報_医療.Calc医療_請求計算_利用者請求書など(FCLib.en.プランまたは実績.実績)
                Me.m請求計算情報_医療.make予定スケジュール画面_指示期間表示_開始終了日(True)
                Me.m請求計算情報_医療.kouhiTyouseigakuCollector.make公費負担額調整list()

                '↓ここで不必要な（現実には無い医療スケジュールnull）を除外する
                Dim 介護_月間DB_データ As c月間DB_データ = Nothing
                Dim 介護_月間DB_リスト As List(Of c月間DB_データ) = .DB月間実績_リスト
                Dim 医療_月間DB_データ As c医療_月間DB_データ = Nothing
                Dim 医療_月間DB_リスト As List(Of c医療_月間DB_データ) = Me.m請求計算情報_医療.DB月間実績_リスト
                ' Walks backwards so RemoveAt does not shift records that are still to be visited.
                ' Example: with 3 records, removing index 2 leaves indexes 0 and 1 unchanged for
                ' the next steps.
                For i As Integer = 介護_月間DB_リスト.Count - 1 To 0 Step -1
                    Dim isあり As Boolean = False
                    ' Only care records that carry a medical link are checked; records without one
                    ' are left untouched.
                    If 介護_月間DB_リスト(i)._医療_月間DB_データ IsNot Nothing Then
                        介護_月間DB_データ = 介護_月間DB_リスト(i)
                        For Each 医療_月間DB_データ In 医療_月間DB_リスト
                            ' A non-empty equal update key ties the pair. The care record is
                            ' pointed at the newly computed medical object. When no medical record
                            ' matches, the care record is removed from the actual list.
                            If "" <> 医療_月間DB_データ.更新キー AndAlso 医療_月間DB_データ.更新キー = 介護_月間DB_データ.更新キー Then
                                介護_月間DB_リスト(i)._医療_月間DB_データ = 医療_月間DB_データ

                                isあり = True
                                Exit For
                            End If
                        Next
                        '↓一件なければ除外する
                        If Not isあり Then
                            介護_月間DB_リスト.RemoveAt(i)
                        End If
                    End If
                Next
            End If

            ' Both flags are set to True here, so the plan pass and the actual pass below both run
            ' on every call.
            is変更チェック必要_医療 = True
            is変更チェック必要_介護 = True
            isすべてクリア = New _SS(Of Integer)(True)


            If is変更チェック必要_介護 Then
            End If

            If is変更チェック必要_医療 Then
            End If


            Dim is変更チェック必要 As Boolean = False

            ' Plan pass. Its order matters: marking, daily split, per-type schedules, code
            ' write-back, month-unit reset, unit lists, provision sheet, then appendix. Each step
            ' reads what the one before it built.
            If is変更チェック必要_介護 Then
                is変更チェック必要_介護 = False


                ' The over-twice nursing marking is applied to both the weekly plan list and the
                ' monthly plan list; the actual pass marks only its monthly list.
                c請求_月単位情報.s_Set訪問看護_２回超スケジュール(.DB週間プラン_リスト)
                c請求_月単位情報.s_Set訪問看護_２回超スケジュール(.DB月間プラン_リスト)


                ' The initial daily-split data has to exist in the plan month-unit record before
                ' the per-type schedule lists are filled from it.
                .Make初期_日割情報(.DB月間プラン_リスト, .DB月単位情報_プラン)

                Dim wMonthPlan As c月間DB_データ
                For Each wMonthPlan In .DB月間プラン_リスト
                    .Makeサービス種類別スケジュール_リスト追加(.DB月単位情報_プラン, wMonthPlan, FCLib.en.プランまたは実績.プラン, False, False)

                Next

                ' Writes the computed service code and name back onto the monthly plan record with
                ' the same update key; only the first matching record gets them.
                For Each 予定_月間スケジュール As c請求_基本 In m請求計算情報.予定_月間スケジュールリスト
                    For Each 予定_月間 As c月間DB_データ In .DB月間プラン_リスト
                        If 予定_月間スケジュール.更新キー = 予定_月間.更新キー Then
                            予定_月間.対象_サービスコード = 予定_月間スケジュール.サービスコード
                            予定_月間.対象_サービスコード名称 = 予定_月間スケジュール.サービス名称
                            Exit For
                        End If
                    Next
                Next


                .DB月単位情報_プラン.Set月単位情報_再設定(.DB月間プラン_リスト)

                .Makeサービス種類別単位数リスト初期化(.DB月間プラン_リスト, .DB月単位情報_プラン, .DB単位数管理プラン_リスト)

                ' The provision sheet is built in the display order, and the small-scale
                ' multifunction authorization flag decides the variant.
                .Make提供票リスト(en.ソート_請求_基本.画面表示用_時間順_短期系_用具_特地加算, FCLib.en.プランまたは実績.プラン, FCLib.fc.Is小規模多機能版_認証済み)

                ' The medical body insured count is computed on the plan provision sheet just
                ' built. After that, the appendix list for the plan side is built fresh.
                c画面_請求_医療保険請求.Calc_医療_本体の保険分回数(m請求計算情報.予定_提供票リスト, .DB月単位情報_プラン)

                新_予定提供票リスト = .Make別表リスト(FCLib.en.プランまたは実績.プラン, True, False, False)

                ' For each special-region, mountain-area or treatment-improvement add-on row, the
                ' code looks for a total row in the fresh appendix. It must have the same first
                ' two characters of service type, the same office, the same satellite and the same
                ' add-on kind.
                For Each wスケジュール As c請求_基本 In .予定_提供票リスト
                    If wスケジュール.Is特地加算行や中山間地域行 OrElse _
                       wスケジュール.Is介護職員処遇改善加算行 Or wスケジュール.Is介護職員等特定処遇改善加算行 Then

                        For Each w別表スケジュール As c請求_基本 In 新_予定提供票リスト
                            If w別表スケジュール.Is合計行 AndAlso _
                              Left(wスケジュール.サービス種類, 2) = Left(w別表スケジュール.サービス種類, 2) AndAlso _
                              wスケジュール.FK_事業所 = w別表スケジュール.FK_事業所 AndAlso _
                              wスケジュール.FK_サテライト = w別表スケジュール.FK_サテライト Then

                                ' The empty branches mean "same add-on kind, go on". Any other
                                ' combination skips to the next appendix row with Continue For.
                                If wスケジュール.Is特地加算行 AndAlso w別表スケジュール.Is特地加算行 Then
                                ElseIf wスケジュール.Is中山間地域_事業所加算行 AndAlso w別表スケジュール.Is中山間地域_事業所加算行 Then
                                ElseIf wスケジュール.Is中山間地域_利用者加算行 AndAlso w別表スケジュール.Is中山間地域_利用者加算行 Then
                                ElseIf wスケジュール.Is介護職員処遇改善加算行 AndAlso w別表スケジュール.Is介護職員処遇改善加算行 Then
                                ElseIf wスケジュール.Is介護職員等特定処遇改善加算行 AndAlso w別表スケジュール.Is介護職員等特定処遇改善加算行 Then
                                Else
                                    Continue For
                                End If

                                ' Rows flagged as over 30 days get nothing added here; their value
                                ' is set in the final copy step instead.
                                If wスケジュール.Is30日超スケジュール Then
                                Else

                                    ' The appendix excess units are added onto the row's current
                                    ' value. For example, 0 plus a total row of 120 gives 120.
                                    wスケジュール.区分支給限度基準を超える単位数 += w別表スケジュール.区分支給限度基準を超える単位数
                                End If
                                ' Only the first matching total row is used for each add-on row.
                                Exit For

                            End If
                        Next

                    End If
                Next

            End If
            ' Actual pass. It follows the same order as the plan pass, but it marks only the
            ' monthly actual list and builds the appendix with its count list left in place.
            If is変更チェック必要_医療 Then
                is変更チェック必要_医療 = False


                ' The over-twice nursing marking runs on the monthly actual list only.
                c請求_月単位情報.s_Set訪問看護_２回超スケジュール(.DB月間実績_リスト)


                .Make初期_日割情報(.DB月間実績_リスト, .DB月単位情報_実績)

                Dim wMonthJissekiList As c月間DB_データ
                For Each wMonthJissekiList In .DB月間実績_リスト
                    .Makeサービス種類別スケジュール_リスト追加(.DB月単位情報_実績, wMonthJissekiList, FCLib.en.プランまたは実績.実績, False, False)
                Next

                ' Writes the computed service code and name back onto the monthly actual record
                ' with the same update key; only the first match gets them.
                For Each 実績_月間スケジュール As c請求_基本 In .実績_月間スケジュールリスト
                    For Each 実績_月間 As c月間DB_データ In .DB月間実績_リスト
                        If 実績_月間スケジュール.更新キー = 実績_月間.更新キー Then
                            実績_月間.対象_サービスコード = 実績_月間スケジュール.サービスコード
                            実績_月間.対象_サービスコード名称 = 実績_月間スケジュール.サービス名称
                            Exit For
                        End If
                    Next
                Next


                Dim 実績加算別表類回数管理リストをクリアする As Boolean = False   '前作業で再計算済み
                .DB月単位情報_実績.Set月単位情報_再設定(.DB月間実績_リスト)

                .Makeサービス種類別単位数リスト初期化(.DB月間実績_リスト, .DB月単位情報_実績, .DB単位数管理実績_リスト)

                .Make提供票リスト(en.ソート_請求_基本.画面表示用_時間順_短期系_用具_特地加算, FCLib.en.プランまたは実績.実績, FCLib.fc.Is小規模多機能版_認証済み)

                m請求計算情報.実績_提供票リスト = m請求計算情報.実績_提供票リスト
                ' The medical body insured count is computed on the actual provision sheet before
                ' the actual appendix is built.
                c画面_請求_医療保険請求.Calc_医療_本体の保険分回数(m請求計算情報.実績_提供票リスト, .DB月単位情報_実績)


                新_実績提供票リスト = .Make別表リスト(FCLib.en.プランまたは実績.実績, 実績加算別表類回数管理リストをクリアする, False, False)

                ' Rows that are not special-region, mountain-area or treatment-improvement add-ons
                ' are skipped first. The matching loop below then follows the same rules as the
                ' plan pass.
                For Each wスケジュール As c請求_基本 In .実績_提供票リスト
                    If wスケジュール.Is特地加算行や中山間地域行 Then
                    ElseIf wスケジュール.Is介護職員処遇改善加算行 Then
                    ElseIf wスケジュール.Is介護職員等特定処遇改善加算行 Then
                    Else
                        Continue For
                    End If


                    For Each w別表スケジュール As c請求_基本 In 新_実績提供票リスト
                        If w別表スケジュール.Is合計行 AndAlso _
                          Left(wスケジュール.サービス種類, 2) = Left(w別表スケジュール.サービス種類, 2) AndAlso _
                          wスケジュール.FK_事業所 = w別表スケジュール.FK_事業所 AndAlso _
                          wスケジュール.FK_サテライト = w別表スケジュール.FK_サテライト Then

                            If wスケジュール.Is特地加算行 AndAlso w別表スケジュール.Is特地加算行 Then
                            ElseIf wスケジュール.Is中山間地域_事業所加算行 AndAlso w別表スケジュール.Is中山間地域_事業所加算行 Then
                            ElseIf wスケジュール.Is中山間地域_利用者加算行 AndAlso w別表スケジュール.Is中山間地域_利用者加算行 Then
                            ElseIf wスケジュール.Is介護職員処遇改善加算行 AndAlso w別表スケジュール.Is介護職員処遇改善加算行 Then
                            ElseIf wスケジュール.Is介護職員等特定処遇改善加算行 AndAlso w別表スケジュール.Is介護職員等特定処遇改善加算行 Then
                            Else
                                Continue For
                            End If


                            ' As in the plan pass, rows over 30 days are not accumulated here.
                            If wスケジュール.Is30日超スケジュール Then
                            Else
                                wスケジュール.区分支給限度基準を超える単位数 += w別表スケジュール.区分支給限度基準を超える単位数
                            End If
                            Exit For

                        End If
                    Next
                Next

            End If

            ' The two provision sheets are merged before the final copy step, which reads both of
            ' them.
            .提供票データリスト_マージ()

            ' Index 0 pairs the plan sheet with the plan appendix, and index 1 pairs the actual
            ' sheet with the actual appendix, so sheet i is only matched against appendix i.
            Dim w提供票リストList(1) As List(Of c請求_基本)
            w提供票リストList(0) = .予定_提供票リスト
            w提供票リストList(1) = .実績_提供票リスト

            Dim i30日超 As Integer
            Dim w別表リストList(1) As List(Of c請求_基本)
            w別表リストList(0) = 新_予定提供票リスト
            w別表リストList(1) = 新_実績提供票リスト

            '別表=30日超 サービスの確認
            For i30日超 = 0 To w提供票リストList.Length - 1

                ' The final step fills amount slot 0 of each add-on row from the matching appendix
                ' total row.
                For Each w提供票 As c請求_基本 In w提供票リストList(i30日超)

                    With w提供票
                        If .Is特地加算行や中山間地域行 Then
                        ElseIf .Is介護職員処遇改善加算行 Then
                        ElseIf .Is介護職員等特定処遇改善加算行 Then
                        Else
                            ' This Continue For moves on to the next provision row, because With
                            ' is not a loop.
                            Continue For
                        End If
                        '↓福祉用具の場合は下記の処理を行わない
                        If .Is福祉用具 Then
                            ' Welfare equipment rows jump past the appendix search, so their
                            ' amounts are left as they are.
                            GoTo 次の行へ
                        End If
                        If .Is中山間地域_利用者加算行 Then
                            i30日超 = i30日超
                        End If

                        '最新の別表を検索
                        For Each w別表スケジュール As c請求_基本 In w別表リストList(i30日超)
                            If .Is特地加算行 AndAlso _
                               w別表スケジュール.Is特地加算行 Then
                            ElseIf .Is中山間地域_事業所加算行 AndAlso _
                                   w別表スケジュール.Is中山間地域_事業所加算行 Then
                            ElseIf .Is中山間地域_利用者加算行 AndAlso _
                                   w別表スケジュール.Is中山間地域_利用者加算行 Then
                            ElseIf .Is介護職員処遇改善加算行 AndAlso _
                                      w別表スケジュール.Is介護職員処遇改善加算行 Then
                            ElseIf .Is介護職員等特定処遇改善加算行 AndAlso _
                          w別表スケジュール.Is介護職員等特定処遇改善加算行 Then
                            Else
                                Continue For
                            End If

                            ' Unlike the accumulation passes, the match here also requires the
                            ' same over-30-day flag, so regular rows and over-30-day rows each
                            ' take their own total row.
                            If w別表スケジュール.Is合計行 AndAlso Left(w別表スケジュール.サービス種類, 2) = Left(.サービス種類, 2) AndAlso .FK_事業所 = w別表スケジュール.FK_事業所 AndAlso .FK_サテライト = w別表スケジュール.FK_サテライト _
                                AndAlso .Is30日超スケジュール = w別表スケジュール.Is30日超スケジュール Then
                                ' Slot 0 takes the total row's slot 0. For over-30-day rows it is
                                ' replaced by the total's excess units. For example, a total of
                                ' 500 with 80 excess gives 80.
                                .公費含むサービス単位数_金額(0) = w別表スケジュール.公費含むサービス単位数_金額(0)
                                If .Is30日超スケジュール Then
                                    .公費含むサービス単位数_金額(0) = w別表スケジュール.区分支給限度基準を超える単位数
                                End If
                                Exit For
                            End If

                        Next

                    End With

次の行へ:

                Next
            Next

        End With
    End Sub


    ''' <summary>
    ''' Prepares the medical nursing schedule and the office before a balloon opens; both are
    ''' written back through the ByRef arguments. Which branch runs depends on monthPlan, but the
    ''' data for an existing schedule is read from wMonthPlan.
    ''' </summary>
    Public Sub Show吹き出し_月間スケジュールExtractedFor医療(ByRef w医療_訪問看護スケジュール As c医療_月間DB_データ, _
                                                  ByVal clickObj As c表示用スケジュール_共通, _
                                                  ByVal wMonthPlan As c月間DB_データ, _
                                                  ByVal monthPlan As c月間DB_データ, _
                                                  ByVal is介護_スケジュール作成可能 As Boolean, _
                                                  ByVal is医療_訪問看護スケジュール作成可能 As Boolean, _
                                                  ByRef jjV2 As cCashJigyosyo, _
                                                  ByVal jjV2_医療事業所 As cCashJigyosyo, _
                                                  ByVal w日付リスト() As Integer, _
                                                  ByVal wList As List(Of c月間DB_データ))

        With clickObj

            ' A new schedule gets a fresh medical record only when care schedules cannot be
            ' created. The office switches to the medical one only when medical nursing can be
            ' created.
            If monthPlan Is Nothing Then
                '新規スケジュール
                If Not is介護_スケジュール作成可能 Then
                    w医療_訪問看護スケジュール = New c医療_月間DB_データ(wMonthPlan.FK_利用者, wMonthPlan.FK_XXメイン)
                End If


                '新規プランスケジュール
                If is医療_訪問看護スケジュール作成可能 Then
                    jjV2 = jjV2_医療事業所
                End If
            Else
                ' An existing record without a medical link leaves both ByRef outputs as the
                ' caller passed them.
                If wMonthPlan._医療_月間DB_データ Is Nothing Then

                Else

                    w医療_訪問看護スケジュール = wMonthPlan._医療_月間DB_データ

                    jjV2 = jjV2_医療事業所

                    ' Each index i with a positive value is treated as a day of the month and
                    ' compared with the day of each listed record's start. The monthly add-ons of
                    ' every matching linked record are copied into the schedule.
                    If w日付リスト IsNot Nothing Then
                        Dim i As Integer
                        Dim w日付レコード As c月間DB_データ
                        For i = 0 To UBound(w日付リスト)
                            If 0 < w日付リスト(i) Then
                                For Each w日付レコード In wList
                                    If i = FCLib.fc.d日付関係.西暦D_Int(w日付レコード.サービス開始日時) AndAlso _
                                        w日付レコード._医療_月間DB_データ IsNot Nothing Then
                                        Me.s_SetOn医療_月単位加算(w医療_訪問看護スケジュール, w日付レコード._医療_月間DB_データ)
                                    End If
                                Next
                            End If
                        Next
                    End If
                End If
            End If
        End With

    End Sub

    ''' <summary>
    ''' Copies monthly add-ons from one medical record to another, but only those set in the source;
    ''' the target is never cleared. Numeric ones count as set when ToInt gives more than 0, flags
    ''' when True. For example, a source value "2" overwrites the target, while "0" leaves the
    ''' target unchanged.
    ''' </summary>
    Private Sub s_SetOn医療_月単位加算(ByVal toSd As c医療_月間DB_データ, ByVal fromSd As c医療_月間DB_データ)
        If 0 < FCLib.fc.ToInt(fromSd.体制加算_２４時間, False) Then
            toSd.体制加算_２４時間 = fromSd.体制加算_２４時間
        End If
        If 0 < FCLib.fc.ToInt(fromSd.特別管理加算, False) Then
            toSd.特別管理加算 = fromSd.特別管理加算
        End If
        If 0 < FCLib.fc.ToInt(fromSd.退院時共同指導加算, False) Then
            toSd.退院時共同指導加算 = fromSd.退院時共同指導加算
        End If
        If fromSd.特別管理指導加算 Then
            toSd.特別管理指導加算 = fromSd.特別管理指導加算
        End If
        If fromSd.在宅患者連携指導加算 Then
            toSd.在宅患者連携指導加算 = fromSd.在宅患者連携指導加算
        End If
        If fromSd.退院支援指導加算 Then
            toSd.退院支援指導加算 = fromSd.退院支援指導加算
        End If
        If fromSd.在宅患者緊急時カンファレンス加算 Then
            toSd.在宅患者緊急時カンファレンス加算 = fromSd.在宅患者緊急時カンファレンス加算
        End If
        If 0 < FCLib.fc.ToInt(fromSd.精神科重症患者早期集中支援管理連携加算, False) Then
            toSd.精神科重症患者早期集中支援管理連携加算 = fromSd.精神科重症患者早期集中支援管理連携加算
        End If
        If fromSd.看護介護職員連携強化加算 Then
            toSd.看護介護職員連携強化加算 = fromSd.看護介護職員連携強化加算
        End If

    End Sub

    ''' <summary>
    ''' Tells whether a schedule cannot be made for a business-target user. Examples: "A1" gives
    ''' False, "63" without medical creation gives True, "63" with it gives False, and "13" gives
    ''' True only when the balloon is set to care insurance.
    ''' </summary>
    Public Function is事業対象者_作成不可スケジュール(ByVal serviceNo As String, ByVal isJigyoTaiysyo As Boolean, ByVal canIryoCreate As Boolean, ByVal _p吹き出し_訪問看護_サービス別 As c表示用スケジュール_共通.en吹き出し_訪問看護_サービス別) As Boolean
        ' For users who are not business targets the answer is False whatever the service.
        If isJigyoTaiysyo = False Then
            Return False
        End If

        '介護でも医療でもないサービス種類　サービス種類を変更する必要なし
        If Left(serviceNo, 2) = "99" Then
            Return False
        End If
        ' Codes starting with neither "A" nor "13" are blocked unless medical creation is allowed.
        If Left(serviceNo, 1) <> "A" AndAlso Left(serviceNo, 2) <> "13" AndAlso canIryoCreate = False Then
            Return True
        End If
        Return Left(serviceNo, 2) = "13" AndAlso _p吹き出し_訪問看護_サービス別 = c表示用スケジュール_共通.en吹き出し_訪問看護_サービス別.介護保険用
    End Function

    ''' <summary>
    ''' Sets the care level, the start day and the end day that a balloon uses, and may switch the
    ''' target service type to its preventive form. The care level starts as the month-end level. A
    ''' given day or start date uses that day's level; a top base row goes through per-type rules,
    ''' some of which ask the user in a dialog.
    ''' </summary>
    Public Sub set吹き出し直前のサービス種類と要介護度決定(ByVal i週間のとき最初の日付 As Integer, _
                                                 ByVal clickObj As c表示用スケジュール_共通, _
                                                 ByRef o要介護度 As String, _
                                                 ByRef o開始日付 As Integer, _
                                                 ByRef o終了日付 As Integer, _
                                                 ByVal 利用者キー As String)
        With clickObj
            o要介護度 = m請求計算情報.保険証情報.月末の要介護度
            ' A weekly first day or a set start date selects that day's level; the weekly day
            ' takes priority. Otherwise the row is treated as the top base row.
            If 0 < i週間のとき最初の日付 OrElse Not FCLib.mAdo.isNullDate(.サービス開始日時) Then
                If 0 < i週間のとき最初の日付 Then
                    o要介護度 = m請求計算情報.保険証情報.要介護リスト(i週間のとき最初の日付)
                Else
                    o要介護度 = m請求計算情報.保険証情報.要介護リスト(FCLib.fc.d日付関係.日付D_Int(.サービス開始日時))
                End If
                ' With a mid-month change day, the range is found by scanning days 1 to 31. The
                ' start is the first day with any level, and the end is the month-end day.
                If 0 < m請求計算情報.保険証情報.月途中_変更日 Then
                    '要介護度変更日と要介護度から範囲の算出
                    Dim i開始日付 As Integer
                    Dim i終了日付 As Integer
                    Dim i判明済み開始日付 As Integer
                    i開始日付 = 0
                    i終了日付 = FCLib.fc.d日付関係.日付D_Int(m請求計算情報.請求年月_月末)
                    For i月間走査 As Integer = 1 To 31
                        If "" = m請求計算情報.保険証情報.要介護リスト(i月間走査) Then
                        Else
                            If 0 = i開始日付 Then
                                i開始日付 = i月間走査
                            End If
                        End If
                        ' At the first day carrying the chosen level, days before the change day
                        ' give first day to change day minus one; otherwise change day to month
                        ' end. Example: change day 15, chosen level first seen on day 15, 30-day
                        ' month gives days 15 to 30.
                        If o要介護度 = m請求計算情報.保険証情報.要介護リスト(i月間走査) Then

                            If (1 <= i月間走査) AndAlso _
                               (i月間走査 < m請求計算情報.保険証情報.月途中_変更日) Then
                                o開始日付 = i開始日付
                                o終了日付 = m請求計算情報.保険証情報.月途中_変更日 - 1
                            Else
                                o開始日付 = m請求計算情報.保険証情報.月途中_変更日
                                o終了日付 = i終了日付
                            End If

                            ' If no day carries the chosen level, the date outputs keep the values
                            ' the caller passed in.
                            Exit For
                        End If
                    Next
                End If
            Else
                '上段土台にある場合

                If 71 = clickObj.intサービス種類 Then
                    '途中計算なし
                Else
                    ' Pattern-expansion base: types 73, 75 and 77 qualify when the month's change
                    ' stays within care or within prevention. Under the small-scale version, 11,
                    ' 15 and 21 also qualify, and so does 13 when the composite version is
                    ' authorized.
                    Dim isパターン展開の土台 As Boolean = False
                    If _
                    73 = clickObj.intサービス種類 OrElse _
                       75 = clickObj.intサービス種類 OrElse
                       77 = clickObj.intサービス種類 Then
                        If m請求計算情報.保険証情報.Is月途中_居宅_居宅 OrElse _
                           m請求計算情報.保険証情報.Is月途中_予防_予防 Then
                            isパターン展開の土台 = True
                        End If
                    End If
                    If FCLib.fc.Is小規模多機能版_認証済み Then
                        If _
                           (fc_.Is複合型サービス版_認証済み AndAlso 13 = clickObj.intサービス種類) OrElse _
                            11 = clickObj.intサービス種類 OrElse
                           15 = clickObj.intサービス種類 OrElse
                            21 = clickObj.intサービス種類 Then
                            If m請求計算情報.保険証情報.Is月途中_居宅_居宅 OrElse _
                               m請求計算情報.保険証情報.Is月途中_予防_予防 Then
                                isパターン展開の土台 = True
                            End If
                        End If
                    End If
                    ' For 76 and 77 this second flag follows only the care-to-care change.
                    Dim isパターン展開の土台_給管のFAXS As Boolean = False
                    If 76 = clickObj.intサービス種類 OrElse 77 = clickObj.intサービス種類 Then
                        '76.定期巡回、、77.複合型サービス
                        isパターン展開の土台_給管のFAXS = m請求計算情報.保険証情報.Is月途中_居宅_居宅
                    End If
                    ' Confirmation is needed by default. It is switched off for the listed types
                    ' on a same-category change, and for 73, 75 and 77 under the two small-scale
                    ' reduction subtypes.
                    Dim is複数の要介護度のとき要確認 As Boolean = True
                    If m請求計算情報.保険証情報.Is月途中_居宅_居宅 OrElse _
                       m請求計算情報.保険証情報.Is月途中_予防_予防 Then
                        If 12 = clickObj.intサービス種類 OrElse
                           62 = clickObj.intサービス種類 OrElse
                           (Not fc_.Is複合型サービス版_認証済み AndAlso 13 = clickObj.intサービス種類) OrElse
                            63 = clickObj.intサービス種類 OrElse
                           14 = clickObj.intサービス種類 OrElse
                           64 = clickObj.intサービス種類 OrElse
                           17 = clickObj.intサービス種類 OrElse
                           67 = clickObj.intサービス種類 OrElse
                           31 = clickObj.intサービス種類 OrElse
                           34 = clickObj.intサービス種類 OrElse
                           71 = clickObj.intサービス種類 OrElse
                           72 = clickObj.intサービス種類 OrElse
                           74 = clickObj.intサービス種類 OrElse
                           78 = clickObj.intサービス種類 Then
                            'may2014
                            is複数の要介護度のとき要確認 = False
                        End If
                    End If
                    If _
                        73 = clickObj.intサービス種類 OrElse _
                        75 = clickObj.intサービス種類 OrElse
                        77 = clickObj.intサービス種類 Then

                        If .小規模多機能_サービス種別 = en.小規模多機能サービス種別.訪問看護特別指示減算 OrElse _
                           .小規模多機能_サービス種別 = en.小規模多機能サービス種別.医療訪問看護減算日割 Then
                            is複数の要介護度のとき要確認 = False
                        End If
                    End If
                    Dim is複数の要介護度のとき要確認_複数の要介護度あり As Boolean = False
                    Dim is複数の要介護度のとき要確認_要支援 As Boolean = False
                    Dim is複数の要介護度のとき要確認_要介護 As Boolean = False
                    Dim is複数の要介護度のとき要確認_要介護５ As Boolean = False

                    ' For 13 with a regular-patrol user, the daily levels are sorted into support,
                    ' care level 5 and other care. "要介護５" is tested before "要介護" because the first
                    ' contains the second.
                    If 13 = clickObj.intサービス種類 Then
                        Dim w利用者 As cCashRiyosya = mCashManager.Get利用者情報(利用者キー)

                        If w利用者.Is定期巡回の利用者 Then

                            For i列間走査 As Integer = 1 To 31

                                If InStr(m請求計算情報.保険証情報.要介護リスト(i列間走査), "要支援") > 0 Then
                                    is複数の要介護度のとき要確認_要支援 = True
                                ElseIf InStr(m請求計算情報.保険証情報.要介護リスト(i列間走査), "要介護５") > 0 Then
                                    is複数の要介護度のとき要確認_要介護５ = True
                                ElseIf InStr(m請求計算情報.保険証情報.要介護リスト(i列間走査), "要介護") > 0 Then
                                    is複数の要介護度のとき要確認_要介護 = True
                                End If
                            Next

                            Dim _below2種目Count As Integer = 0
                            _below2種目Count += CInt(IIf(is複数の要介護度のとき要確認_要支援, 1, 0))
                            _below2種目Count += CInt(IIf(is複数の要介護度のとき要確認_要介護, 1, 0))
                            _below2種目Count += CInt(IIf(is複数の要介護度のとき要確認_要介護５, 1, 0))
                            ' Two or more of the three groups forces confirmation. Example: "要支援２"
                            ' and "要介護３" in one month gives 2. "要介護１" and "要介護３" both fall in the
                            ' same group and give 1.
                            If _below2種目Count >= 2 Then
                                is複数の要介護度のとき要確認 = True
                                is複数の要介護度のとき要確認_複数の要介護度あり = True
                            End If
                        End If
                    End If

                    ' The change-handling block runs only when confirmation is needed and the
                    ' month has a relevant change or one of the flags computed above.
                    If is複数の要介護度のとき要確認 AndAlso _
                       (m請求計算情報.保険証情報.Is月途中_居宅_予防 OrElse _
                        m請求計算情報.保険証情報.Is月途中_予防_居宅 OrElse _
                        m請求計算情報.保険証情報.Is月途中_予防_予防 OrElse _
                        (m請求計算情報.保険証情報.Is月途中_事業_予防 AndAlso _
                         c請求_基本.Is総合事業サービス種類(Mid(clickObj.対象_サービス種類, 1, 2))) OrElse _
                        (m請求計算情報.保険証情報.Is月途中_事業_居宅 AndAlso _
                         c請求_基本.Is総合事業サービス種類(Mid(clickObj.対象_サービス種類, 1, 2))) OrElse _
                        isパターン展開の土台 OrElse _
                        isパターン展開の土台_給管のFAXS OrElse _
                        is複数の要介護度のとき要確認_複数の要介護度あり) Then
                        ' The earlier level is the level of the first day that has any level, and
                        ' that day becomes the earlier start.
                        Dim w_before As String = ""
                        Dim iBefore_変更日start As Integer = 0
                        Dim i月末walk As Integer = 1
                        For i月末walk = 1 To 31
                            If "" = m請求計算情報.保険証情報.要介護リスト(i月末walk) Then
                            Else
                                iBefore_変更日start = i月末walk
                                w_before = m請求計算情報.保険証情報.要介護リスト(i月末walk)
                                Exit For
                            End If
                        Next

                        ' For 71, 76 and 77 across a care and prevention change: care to
                        ' prevention takes the earlier level from its first day to the change day
                        ' minus one. Prevention to care keeps the current level from the change
                        ' day to month end.
                        If (71 = clickObj.intサービス種類 OrElse _
                            76 = clickObj.intサービス種類 OrElse _
                            77 = clickObj.intサービス種類) AndAlso _
                           (m請求計算情報.保険証情報.Is月途中_居宅_予防 OrElse _
                            m請求計算情報.保険証情報.Is月途中_予防_居宅) Then
                            '介護度が複数存在するスケジュール

                            '月途中居宅→予防 の時の処理
                            If m請求計算情報.保険証情報.Is月途中_居宅_予防 Then
                                o要介護度 = w_before
                                o開始日付 = iBefore_変更日start
                                o終了日付 = m請求計算情報.保険証情報.月途中_変更日 - 1
                            ElseIf m請求計算情報.保険証情報.Is月途中_予防_居宅 Then
                                '月途中予防→居宅の時の処理

                                o開始日付 = m請求計算情報.保険証情報.月途中_変更日
                                o終了日付 = FCLib.fc.d日付関係.日付D_Int(m請求計算情報.請求年月_月末)
                            End If
                        ElseIf 27 = clickObj.intサービス種類 OrElse 28 = clickObj.intサービス種類 OrElse 79 = clickObj.intサービス種類 OrElse (fc_.Is複合型サービス版_認証済み) Then
                            If m請求計算情報.保険証情報.Is月途中_予防_居宅 Then
                                '四角ができないため予防のときの状態にしてある
                                'に予防には複合型がないので月途中前後の区別なし
                                o開始日付 = m請求計算情報.保険証情報.月途中_変更日
                                o終了日付 = FCLib.fc.d日付関係.日付D_Int(m請求計算情報.請求年月_月末)
                                o要介護度 = m請求計算情報.保険証情報.要介護リスト(o終了日付)
                            End If
                        Else
                            ' The remaining rules look at the first two characters of the target
                            ' service type.
                            Dim sub支給限度基準表示_判定用事業所 As String
                            sub支給限度基準表示_判定用事業所 = Mid(clickObj.対象_サービス種類, 1, 2)

                            ' Without a comprehensive-program setting and with a care and
                            ' prevention change, the first branch does nothing and control falls
                            ' through. Types containing "11" or "61", and comprehensive-program
                            ' types, jump to the shared handling further down.
                            If is自社情報で総合事業の設定あり(sub支給限度基準表示_判定用事業所) = False AndAlso (m請求計算情報.保険証情報.Is月途中_居宅_予防 OrElse _
                               m請求計算情報.保険証情報.Is月途中_予防_居宅) Then

                            ElseIf sub支給限度基準表示_判定用事業所.Contains("11") OrElse sub支給限度基準表示_判定用事業所.Contains("61") OrElse c請求_基本.Is総合事業サービス種類(sub支給限度基準表示_判定用事業所) Then
                                GoTo サブ総合事業担当追加
                            End If
                            ' Outside the small-scale version, 15, 65 and 78 are handled here. A
                            ' 15 row with no weekly day or no start date returns at once, which
                            ' also skips the preventive conversion at the end.
                            If Not FCLib.fc.Is小規模多機能版_認証済み AndAlso (sub支給限度基準表示_判定用事業所.Contains("15") OrElse sub支給限度基準表示_判定用事業所.Contains("65") OrElse sub支給限度基準表示_判定用事業所.Contains("78")) Then
                                If sub支給限度基準表示_判定用事業所.Contains("15") AndAlso _
                                   (i週間のとき最初の日付 = 0 OrElse FCLib.mAdo.isNullDate(.サービス開始日時)) Then
                                    Return
                                End If
                                ' For 65, preventive types take the earlier range on
                                ' business-to-care or prevention-to-care changes and the later
                                ' range on care-to-prevention. Same-category prevention asks the
                                ' user. A non-preventive 65 on care-to-prevention only takes the
                                ' earlier level.
                                If sub支給限度基準表示_判定用事業所.Contains("65") Then
                                    Dim is予防訪問 As Boolean = c請求_基本.Is予防サービス種類(sub支給限度基準表示_判定用事業所)
                                    If is予防訪問 AndAlso m請求計算情報.保険証情報.Is月途中_事業_居宅 Then
                                        o要介護度 = w_before
                                        o開始日付 = iBefore_変更日start
                                        o終了日付 = m請求計算情報.保険証情報.月途中_変更日 - 1
                                    ElseIf is予防訪問 AndAlso m請求計算情報.保険証情報.Is月途中_予防_居宅 Then
                                        '予防なのに四角ができない人のとき
                                        o要介護度 = w_before
                                        o開始日付 = iBefore_変更日start
                                        o終了日付 = m請求計算情報.保険証情報.月途中_変更日 - 1
                                    ElseIf is予防訪問 = False AndAlso m請求計算情報.保険証情報.Is月途中_居宅_予防 Then
                                        o要介護度 = w_before
                                    ElseIf is予防訪問 AndAlso m請求計算情報.保険証情報.Is月途中_居宅_予防 Then
                                        o開始日付 = m請求計算情報.保険証情報.月途中_変更日
                                        o終了日付 = FCLib.fc.d日付関係.日付D_Int(m請求計算情報.請求年月_月末)
                                    ElseIf is予防訪問 AndAlso m請求計算情報.保険証情報.Is月途中_予防_予防 Then
                                        ' The dialog shows the earlier level with its days and the
                                        ' current level from the change day, and it preselects the
                                        ' current level. On Cancel the outputs stay as they were.
                                        Dim dlg介護度確認 As New dlg要介護度確認
                                        With dlg介護度確認
                                            .RadioButton1.Text = w_before & " (" & iBefore_変更日start & "日～" & _
                                                                 m請求計算情報.保険証情報.月途中_変更日 - 1 & "日)"
                                            .RadioButton2.Text = o要介護度 & " (" & m請求計算情報.保険証情報.月途中_変更日 & "日～月末)"
                                            .RadioButton2.Checked = True
                                            If (.ShowDialog = DialogResult.OK) Then
                                                If .RadioButton1.Checked Then
                                                    o要介護度 = w_before
                                                    o開始日付 = iBefore_変更日start
                                                    o終了日付 = m請求計算情報.保険証情報.月途中_変更日 - 1
                                                Else
                                                    o開始日付 = m請求計算情報.保険証情報.月途中_変更日
                                                    o終了日付 = FCLib.fc.d日付関係.日付D_Int(m請求計算情報.請求年月_月末)
                                                End If
                                            End If
                                        End With
                                    End If
                                End If
                            Else
                                ' All other types reaching this point always ask the user through
                                ' the same two-choice dialog.
                                Dim dlg介護度確認 As New dlg要介護度確認
                                With dlg介護度確認

                                    .RadioButton1.Text = w_before & " (" & iBefore_変更日start & "日～" & _
                                                               m請求計算情報.保険証情報.月途中_変更日 - 1 & "日)"
                                    .RadioButton2.Text = o要介護度 & " (" & _
                                    m請求計算情報.保険証情報.月途中_変更日 & "日～月末)"
                                    .RadioButton2.Checked = True
                                    If (.ShowDialog = DialogResult.OK) Then
                                        If .RadioButton1.Checked Then
                                            o要介護度 = w_before
                                            o開始日付 = iBefore_変更日start
                                            o終了日付 = m請求計算情報.保険証情報.月途中_変更日 - 1
                                        Else
                                            o開始日付 = m請求計算情報.保険証情報.月途中_変更日
                                            o終了日付 = FCLib.fc.d日付関係.日付D_Int(m請求計算情報.請求年月_月末)
                                        End If
                                    End If
                                End With
                            End If
                            ' The non-comprehensive path ends here, jumping over the shared 11, 61
                            ' and comprehensive-program handling.
                            GoTo サブ総合事業担当終了

サブ総合事業担当追加:
                            '11,15, 61,65, 総合事業
                            If (m請求計算情報.保険証情報.Is月途中_事業_予防 AndAlso c請求_基本.Is総合事業サービス種類(sub支給限度基準表示_判定用事業所)) OrElse _
                                m請求計算情報.保険証情報.Is月途中_居宅_居宅 OrElse _
                                m請求計算情報.保険証情報.Is月途中_予防_予防 Then
                                If Not c請求_基本.is総合事業_独自定率サービス(sub支給限度基準表示_判定用事業所) AndAlso Not c請求_基本.is総合事業_独自定額サービス(sub支給限度基準表示_判定用事業所) Then
                                    Dim dlg介護度確認 As New dlg要介護度確認
                                    With dlg介護度確認

                                        .RadioButton1.Text = w_before & " (" & iBefore_変更日start & "日～" & _
                                                   m請求計算情報.保険証情報.月途中_変更日 - 1 & "日)"
                                        .RadioButton2.Text = o要介護度 & " (" & _
                                        m請求計算情報.保険証情報.月途中_変更日 & "日～月末)"
                                        .RadioButton2.Checked = True
                                        If (.ShowDialog = DialogResult.OK) Then
                                            If .RadioButton1.Checked Then
                                                o要介護度 = w_before
                                                o開始日付 = iBefore_変更日start
                                                o終了日付 = m請求計算情報.保険証情報.月途中_変更日 - 1
                                            Else
                                                o開始日付 = m請求計算情報.保険証情報.月途中_変更日
                                                o終了日付 = FCLib.fc.d日付関係.日付D_Int(m請求計算情報.請求年月_月末)
                                            End If
                                        End If
                                    End With
                                End If
                            Else
                                Dim is予防訪問_2 As Boolean = c請求_基本.Is予防サービス種類(sub支給限度基準表示_判定用事業所)
                                If is予防訪問_2 AndAlso m請求計算情報.保険証情報.Is月途中_事業_居宅 Then
                                    o要介護度 = w_before
                                    o開始日付 = iBefore_変更日start
                                    o終了日付 = m請求計算情報.保険証情報.月途中_変更日 - 1
                                ElseIf is予防訪問_2 AndAlso m請求計算情報.保険証情報.Is月途中_予防_居宅 Then
                                    '予防なのに四角ができない人のとき
                                    o要介護度 = w_before
                                    o開始日付 = iBefore_変更日start
                                    o終了日付 = m請求計算情報.保険証情報.月途中_変更日 - 1
                                ElseIf is予防訪問_2 = False AndAlso m請求計算情報.保険証情報.Is月途中_居宅_予防 Then
                                    o要介護度 = w_before
                                ElseIf is予防訪問_2 AndAlso m請求計算情報.保険証情報.Is月途中_居宅_予防 Then
                                    o開始日付 = m請求計算情報.保険証情報.月途中_変更日
                                    o終了日付 = FCLib.fc.d日付関係.日付D_Int(m請求計算情報.請求年月_月末)
                                End If
                            End If
サブ総合事業担当終了:
                        End If
                    ElseIf is複数の要介護度のとき要確認 Then
                        ' Confirmation is needed, but none of the listed changes apply.
                        ' Business-to-prevention or business-to-care with a preventive service
                        ' type then takes the change day to month end.
                        If (m請求計算情報.保険証情報.Is月途中_事業_予防 AndAlso c請求_基本.Is予防サービス種類(Mid(clickObj.対象_サービス種類, 1, 2))) OrElse _
                           (m請求計算情報.保険証情報.Is月途中_事業_居宅 AndAlso c請求_基本.Is予防サービス種類(Mid(clickObj.対象_サービス種類, 1, 2))) Then
                            o開始日付 = m請求計算情報.保険証情報.月途中_変更日
                            o終了日付 = FCLib.fc.d日付関係.日付D_Int(m請求計算情報.請求年月_月末)
                        End If
                    End If
                End If
            End If

            ' Outside the comprehensive program, a level containing "支援" turns the target service
            ' type into its preventive form, for example a care code chosen for a "要支援１" day. An
            ' empty level never converts.
            If Not c請求_基本.Is総合事業サービス種類(.対象_サービス種類) Then
                If "" <> o要介護度 AndAlso InStr(o要介護度, "支援") > 0 Then
                    .対象_サービス種類 = c請求_基本.Get居宅To予防_サービス種類(.対象_サービス種類)
                End If
            End If

        End With
    End Sub



    ''' <summary>
    ''' A closing record on the date blocks registration only when a stop or cancel record is also
    ''' found for that date. A closing record alone still returns True.
    ''' </summary>
    Public Function is通所系サービス登録可(ByVal i対象年月日 As Date, Optional ByVal isメッセージあり As Boolean = True) As Boolean
        Dim rec As cデータ_サービス開始終了記録 = Me.m請求計算情報.f_Findサービス〆記録(i対象年月日)
        If rec IsNot Nothing Then
            'これ以前に終了済
            rec = Me.m請求計算情報.f_Findサービス中止かキャンセル記録(i対象年月日)
            If rec IsNot Nothing Then
                If isメッセージあり Then
                    MsgBox(String.Format("「〆({0})」記録があるので、登録できません。({1})", _
                                         rec._p記録区分.ToString, FCLib.fc.d日付関係.和暦MD(i対象年月日, False)), _
                           MsgBoxStyle.Exclamation)
                End If
                Return False
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' Picks the insurance for a visit-nursing balloon. Medical counts as available when the own
    ''' office for type 13 has a medical station code and the user has medical insurance or public
    ''' expense at month end. Clear cases return directly, and the rest go to a dialog.
    ''' </summary>
    Private Function f_select訪問看護サービスBy選択ダイアログ(ByVal argスケジュール As c表示用スケジュール_共通, ByVal riyousyaKey As String) As c表示用スケジュール_共通.en吹き出し_訪問看護_サービス別
        Dim w医療_auth済み = Not ("" = mCashManager.Get_サービス事業所情報_PK_Key(mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(13)).詳細_訪問看護_医療_ステーションコード)
        Dim w医療_介護連携あり As Boolean
        ' The patrol link found globally is overridden by the own type-13 office's setting
        ' whenever that office key is not empty.
        w医療_介護連携あり = Not mCashManager.f_Find訪問看護_定期巡回連携あり() Is Nothing
        If "" <> mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(13) Then
            Dim img As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(13))
            '会社情報の設定と連携
            w医療_介護連携あり = img.詳細_訪問看護_施設区分_定期巡回随時訪問介護看護事業所と連携
        End If
        Dim w利用者 As cCashRiyosya = mCashManager.Get利用者情報(riyousyaKey)
        With w利用者

            Dim w医療保険 As List(Of cデータ_利用者_医療保険_被保) = .GetHokensyoInf_IryoN(Me.m請求計算情報.請求年月_月末)
            ' A user with neither medical insurance nor medical public expense at month end is
            ' treated as having no medical option.
            If w医療保険 Is Nothing OrElse w医療保険.Count = 0 Then
                Dim w公費 As List(Of cデータ_利用者_医療保険_公費) = .GetKohiInf_IryoN(Me.m請求計算情報.請求年月_月末, Date.MinValue, 190001)
                If w公費 Is Nothing OrElse w公費.Count = 0 Then
                    w医療_auth済み = False
                End If
            End If
        End With

        Dim xt定期巡回_介護決定 As Boolean
        xt定期巡回_介護決定 = w医療_介護連携あり And w利用者.Is定期巡回の利用者

        ' Holding Shift skips the automatic rules, so the dialog is always shown.
        If My.Computer.Keyboard.ShiftKeyDown Then

        Else
            ' The rules are checked in order. Patrol, no medical and a valid card give 定期巡回用. No
            ' patrol with an expired card gives 医療保険用 when medical is available or the medical
            ' card starts mid-month. No patrol, no medical and a valid card give 介護保険用. Anything
            ' else goes to the dialog.
            If xt定期巡回_介護決定 And (w医療_auth済み = False And Me.m請求計算情報.Is保険証期限切れ = False) Then
                Return c表示用スケジュール_共通.en吹き出し_訪問看護_サービス別.定期巡回用
            End If
            If xt定期巡回_介護決定 = False And (w医療_auth済み And Me.m請求計算情報.Is保険証期限切れ) Then
                Return c表示用スケジュール_共通.en吹き出し_訪問看護_サービス別.医療保険用
            End If
            If xt定期巡回_介護決定 = False And m請求計算情報_医療._医療保険証開始状態 = c医療_請求_利用者情報.医療保険証開始状態.月途中開始 And Me.m請求計算情報.Is保険証期限切れ Then
                Return c表示用スケジュール_共通.en吹き出し_訪問看護_サービス別.医療保険用
            End If
            If xt定期巡回_介護決定 = False And _
                w医療_auth済み = False And _
                Me.m請求計算情報.Is保険証期限切れ = False Then
                Return c表示用スケジュール_共通.en吹き出し_訪問看護_サービス別.介護保険用
            End If
        End If
        Dim dlg訪問看護サービス選択_介護と医療 As New dlg訪問看護サービス選択_介護と医療
        With dlg訪問看護サービス選択_介護と医療
            .is定期巡回 = xt定期巡回_介護決定
            If (.ShowDialog(Run.クライアントForm) = DialogResult.Cancel) Then
                Return c表示用スケジュール_共通.en吹き出し_訪問看護_サービス別.キャンセル
            ElseIf .selected選択サービス = dlg訪問看護サービス選択_介護と医療.選択サービス.医療 Then
                Return c表示用スケジュール_共通.en吹き出し_訪問看護_サービス別.医療保険用
            ElseIf .selected選択サービス = dlg訪問看護サービス選択_介護と医療.選択サービス.介護 Then
                ' Choosing care for a patrol user is refused with a message when the user is on
                ' support level. The level is taken from the schedule's day, or from the
                ' month-level preventive flag when no date is set.
                If xt定期巡回_介護決定 Then
                    Dim isReturn As Boolean = False
                    If FCLib.mAdo.isNullDate(argスケジュール.サービス開始日時) Then
                        isReturn = Me.m請求計算情報.保険証情報.Is予防
                    Else
                        isReturn = InStr(Me.m請求計算情報.保険証情報.要介護リスト(argスケジュール.サービス開始日時.Day), "要支援") > 0
                    End If
                    If isReturn Then
                        MsgBox("要支援利用者は定期巡回型訪問看護は利用できません。" & vbNewLine & "利用者基本情報のご利用サービスを見直してください。")
                        Return c表示用スケジュール_共通.en吹き出し_訪問看護_サービス別.キャンセル
                    End If
                    Return c表示用スケジュール_共通.en吹き出し_訪問看護_サービス別.定期巡回用
                Else
                    Return c表示用スケジュール_共通.en吹き出し_訪問看護_サービス別.介護保険用
                End If
            Else
                ' Any other dialog result counts as care insurance.
                Return c表示用スケジュール_共通.en吹き出し_訪問看護_サービス別.介護保険用
            End If
        End With
    End Function
    ''' <summary>
    ''' Decides whether the preventive or business selection dialog is shown. Nothing is shown
    ''' without a comprehensive-program setting. A change day, a support level or business-target
    ''' status can show it. A drag into the view shows it only when that day's level does not begin
    ''' with "要介護". A care-to-care change without a drag never shows it.
    ''' </summary>
    Private Function is予防_事業_選択ダイアログ表示DraggedInView(ByVal serviceNo As String, ByVal yokaigo As String, ByVal isDragInView As Boolean, ByVal 介護度_指定した日付 As String) As Boolean
        '予防訪問使用時ダイアログ表示
        If is自社情報で総合事業の設定あり(serviceNo) = False Then
            Return False
        End If

        If 0 < m請求計算情報.保険証情報.月途中_変更日 OrElse 0 < InStr(yokaigo, "要支援") OrElse 0 < InStr(yokaigo, "事業対象者") Then
            If isDragInView AndAlso Mid(介護度_指定した日付, 1, 3) <> "要介護" Then
                Return True
            End If

            If isDragInView OrElse m請求計算情報.保険証情報.Is月途中_居宅_居宅 Then
                Return False
            End If

            Return True
        End If


        Return False
    End Function

    ''' <summary>
    ''' In care-support mode, a missing own "AF" office key means no setting. Codes "11" and "61"
    ''' also need at least one own A1 to A4 office key. The codes are compared exactly, so callers
    ''' pass two-character codes.
    ''' </summary>
    Private Function is自社情報で総合事業の設定あり(ByVal serviceNo As String) _
                        As Boolean
        If FCLib.fc.Is居宅支援モード AndAlso _
            mCashManager.Get自社情報().自己_PK_事業者リスト("AF") = "" Then
            Return False
        End If

        If serviceNo = "11" OrElse serviceNo = "61" Then
            If mCashManager.Get自社情報().自己_PK_事業者リスト("A1") = "" AndAlso _
                mCashManager.Get自社情報().自己_PK_事業者リスト("A2") = "" AndAlso _
                mCashManager.Get自社情報().自己_PK_事業者リスト("A3") = "" AndAlso _
                mCashManager.Get自社情報().自己_PK_事業者リスト("A4") = "" Then
                Return False
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' Turns a day array into flags for days 1 to 31; index 0 of the 32-element result is left
    ''' False. The input must reach index 31. Nothing gives Nothing.
    ''' </summary>
    Public Function make提供票_日付リスト(ByRef dayList() As Integer) As Boolean()
        If dayList Is Nothing Then
            Return Nothing
        Else
            Dim ri(31) As Boolean
            For i As Integer = 1 To 31
                ri(i) = dayList(i) > 0
            Next
            Return ri
        End If
    End Function

    ''' <summary>
    ''' Each list item is read through the first-visit add-on interface. Items with the same
    ''' two-character service type whose first-visit add-on value is 2 contribute their office key.
    ''' A1, A2, 11 and 61 read the home-help field, and 13 and 63 read the nursing field.
    ''' </summary>
    Public Function make初回加算スケジュール実施事業所リスト(Of T)(ByVal listスケジュール As List(Of T), ByVal 選択_サービス種類 As String) As List(Of String)
        選択_サービス種類 = Mid(選択_サービス種類, 1, 2)

        Dim wSql As New FCLib.cSqlString
        Dim iスケジュール As I介護スケジュール_初回加算
        For Each iスケジュール In listスケジュール
            If 選択_サービス種類 = Mid(iスケジュール.I初回加算用_対象_サービス種類, 1, 2) Then
                Dim w初回加算 As String = ""
                If "A1" = 選択_サービス種類 OrElse "A2" = 選択_サービス種類 Then
                    w初回加算 = iスケジュール.I初回加算用_訪問介護_初回加算
                Else
                    Select Case FCLib.fc.ToInt(選択_サービス種類, False)
                        Case 11, 61
                            w初回加算 = iスケジュール.I初回加算用_訪問介護_初回加算
                        Case 13, 63
                            w初回加算 = iスケジュール.I初回加算用_訪問看護_初回加算
                    End Select
                End If
                If 2 = FCLib.fc.ToInt(w初回加算, False) Then
                    wSql.Add(iスケジュール.I初回加算用_FK_サービス事業所, True, "", ",", "")
                End If

            End If
        Next

        ' Only non-empty entries collected in the string builder's list are returned.
        Dim ri As New List(Of String)
        For Each w As String In wSql.List
            If "" <> w Then
                ri.Add(w)
            End If
        Next
        Return ri
    End Function

    ''' <summary>
    ''' Collects the offices of actual monthly records with the same two-character service type
    ''' whose mountain-area office add-on value is 2.
    ''' </summary>
    Public Function make中山間地域事業所リスト(ByVal 選択_サービス種類 As String) As List(Of String)
        選択_サービス種類 = Mid(選択_サービス種類, 1, 2)
        Dim retリスト As New List(Of String)

        Dim w月間リスト As List(Of c月間DB_データ) = Me.m請求計算情報.DB月間実績_リスト
        Dim wSql As New FCLib.cSqlString
        For Each w月間レコード As c月間DB_データ In w月間リスト
            With w月間レコード
                If 選択_サービス種類 = Mid(.対象_サービス種類, 1, 2) Then
                    If 2 = FCLib.fc.ToInt(.対象_XX_中山間地域事業所加算, False) Then
                        wSql.Add(.FK_サービス事業所, True, "", ",", "")
                    End If
                End If
            End With
        Next

        For Each w As String In wSql.List
            If "" <> w Then
                retリスト.Add(w)
            End If
        Next

        Return retリスト
    End Function

    ''' <summary>
    ''' Same as the office version, but it tests the mountain-area user add-on value instead.
    ''' </summary>
    Public Function make中山間地域利用者リスト(ByVal 選択_サービス種類 As String) As List(Of String)
        選択_サービス種類 = Mid(選択_サービス種類, 1, 2)
        Dim retリスト As New List(Of String)

        Dim w月間リスト As List(Of c月間DB_データ) = Me.m請求計算情報.DB月間実績_リスト
        Dim wSql As New FCLib.cSqlString
        For Each w月間レコード As c月間DB_データ In w月間リスト
            With w月間レコード
                If 選択_サービス種類 = Mid(.対象_サービス種類, 1, 2) Then
                    If 2 = FCLib.fc.ToInt(.対象_XX_中山間地域利用者加算, False) Then
                        wSql.Add(.FK_サービス事業所, True, "", ",", "")
                    End If
                End If
            End With
        Next

        For Each w As String In wSql.List
            If "" <> w Then
                retリスト.Add(w)
            End If
        Next

        Return retリスト
    End Function

    ''' <summary>
    ''' Collects the offices of every actual monthly record with the same two-character service
    ''' type, whatever its add-ons.
    ''' </summary>
    Public Function make月間スケジュール事業所リスト(ByVal 選択_サービス種類 As String) As List(Of String)
        選択_サービス種類 = Mid(選択_サービス種類, 1, 2)
        Dim retリスト As New List(Of String)

        Dim w月間リスト As List(Of c月間DB_データ) = Me.m請求計算情報.DB月間実績_リスト
        Dim wSql As New FCLib.cSqlString
        For Each w月間レコード As c月間DB_データ In w月間リスト
            With w月間レコード
                If 選択_サービス種類 = Mid(.対象_サービス種類, 1, 2) Then
                    wSql.Add(.FK_サービス事業所, True, "", ",", "")
                End If
            End With
        Next

        For Each w As String In wSql.List
            If "" <> w Then
                retリスト.Add(w)
            End If
        Next

        Return retリスト
    End Function

    ''' <summary>
    ''' Checks are made in order: no service code, an expired card, preventive level, business
    ''' target, then care level. Codes are compared exactly. Example: a preventive user with "61"
    ''' can create it, while a care-level user with "61" cannot.
    ''' </summary>
    Public Function Is作成できないサービスのスケジュール(ByVal 請求情報 As c請求_利用者情報, ByVal サービス種類 As String) As Boolean
        'Is作成できないサービスのスケジュールか？Return True。作成できるサービスならばFalse
        Dim ret作成できないサービス As Boolean = False
        If サービス種類 Is Nothing Then
            ret作成できないサービス = True
        ElseIf 請求情報.Is保険証期限切れ Then
            ret作成できないサービス = True
        ElseIf 請求情報.保険証情報.Is予防 Then
            If サービス種類.Equals("11") OrElse サービス種類.Equals("13") Then
                ret作成できないサービス = True
            End If
        ElseIf 請求情報.保険証情報.Is事業対象者 Then
            If サービス種類.Equals("11") OrElse サービス種類.Equals("61") OrElse _
                               サービス種類.Equals("13") OrElse サービス種類.Equals("63") Then
                ret作成できないサービス = True
            End If
        Else
            '要支援でない　訪問介護　or　訪問看護
            If サービス種類.Equals("61") OrElse サービス種類.Equals("A1") OrElse _
               サービス種類.Equals("A2") OrElse サービス種類.Equals("A3") OrElse _
               サービス種類.Equals("A4") OrElse _
               サービス種類.Equals("63") Then
                ret作成できないサービス = True
            End If
        End If
        Return ret作成できないサービス
    End Function


#Region "IComparer(Of c医療_月間DB_データ) 実装"
    ''' <summary>
    ''' Orders medical monthly records by start date and time, then by service type.
    ''' </summary>
    Private Class cソート_医療_月間_値比較
        Implements Generic.IComparer(Of c医療_月間DB_データ)

        Public Function Compare(o1 As c医療_月間DB_データ, o2 As c医療_月間DB_データ) As Integer Implements Generic.IComparer(Of c医療_月間DB_データ).Compare
            ' Nothing sorts before any record, and two Nothing values are equal.
            If o1 Is Nothing Then
                If o2 Is Nothing Then
                    Return 0
                End If
                Return -1
            Else
                If o2 Is Nothing Then
                    Return 1
                End If
            End If

            ' The key is the start date and time text, a dot and the service type. With equal
            ' starts, "13" sorts before "63" under Visual Basic string comparison.
            Dim s_o1 As String = FCLib.fc.d日付関係.西暦YMDHMS(o1.サービス開始日時) & "." & o1.対象_サービス種類
            Dim s_o2 As String = FCLib.fc.d日付関係.西暦YMDHMS(o2.サービス開始日時) & "." & o2.対象_サービス種類

            If s_o1 > s_o2 Then
                Return 1
            ElseIf s_o1 = s_o2 Then
                Return 0
            Else
                Return -1
            End If

        End Function

    End Class
#End Region

End Class
