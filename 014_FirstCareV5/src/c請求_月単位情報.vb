' Checks the 日割 (daily-proration) periods of a month's monthly-unit service schedules and returns
' problems as user-facing message text, or an empty list when none is found; most checks stop at
' the first problem. The main function first gathers the month's rows of the requested service
' type, noting the offices involved and the periods per office and per 76 fee category. It then
' takes one of two paths: checking a single schedule entered in a balloon against the other rows,
' or checking the month as a whole. Both paths use insurance-card mid-month changes and the
' public-expense switch day, and pass period lookups to c日割フィールド対応情報. A small overload passes a
' numeric service type on to Make日割1_3.
Imports FCLib

Partial Public Class c請求_月単位情報

    ''[Mtd]日割15-1-1 各月単位サービス用　日割期間　重複チェック

    Public Function f_Check日割期間_月単位サービス(ByVal iサービス種類 As String, _
                                             ByVal i月間DBスケジュール_リスト As List(Of c月間DB_データ), _
                                             ByVal i保険証情報 As c請求_保険証情報, _
                                             ByVal i公費_切替日 As Integer, _
                                             ByVal iチェックオプション As enチェックオプション_月単位サービス, _
                                             Optional ByVal i吹き出し_スケジュール As c請求_基本 = Nothing, _
                                             Optional ByVal i続行Msg As Boolean = False _
                                             ) As List(Of String)

        '機能 : 請求単位 月単位サービスに関して 日割フィールドにて　日割期間が異常（重複などしていないか）を確認

        iサービス種類 = Mid(iサービス種類, 1, 2)

        If "A" = Mid(iサービス種類, 1, 1) Then
            MsgBox("A1・A5 の日割期間チェックを追加する")
        End If

        '【１，＊の期間が重なっていたら異常】 '地域密着型  A1.5 A5.1 Cサービス は例外

        Dim msgリスト As New List(Of String)

        '【２，＊途中の区分変更がある場合  or  日割スケジュールがあった場合】     必須日割でスケジュールを

        Dim d有_日割期間 As Boolean = False
        ' Set when a counted row has no proration start, meaning a plain monthly row; together
        ' with the prorated flag it drives the mixing checks and the must-prorate checks. Only the
        ' whole-month path sets it.
        Dim d上下限_保険割 As Boolean = False

        ' Proration period of the entered schedule; these are filled only when a balloon schedule
        ' is passed, so on the whole-month path they stay 0.
        Dim d有_日割_サービス開始日付 As Integer = 0
        Dim D有_日割_サービス終了日付 As Integer = 0

        ' Period the balloon schedule had before it was shown, read from Run on the balloon path;
        ' on the whole-month path these stay 0, so comparisons there are against 0.
        Dim c吹き出し_日割期間_開始日付 As Integer = 0    '月単位の場合も 日付をセット
        Dim c吹き出し_日割期間_終了日付 As Integer = 0

        Dim c吹き出し_事業所 As String = ""

        ' Set after the gathering loop from the number of entries in the office list.
        Dim c訪問系_事業所区分_複数 As Boolean '月単位サービス除く訪問(76)系 複数事業所判定

        '--------------------2015/5/16 訪問(76)は更に訪問介護看護費区分で分類　開始-----------
        Dim c76_訪問介護看護_訪問介護看護費区分 As New List(Of List(Of String))
        ' Indexed by the 76 fee category value; with the list added after the gathering loop,
        ' indexes 0 to 3 exist. Each entry is the "start-end " text of one row's proration period.
        c76_訪問介護看護_訪問介護看護費区分.Add(New List(Of String)) '位_別_開始_終了日（一覧時用）
        c76_訪問介護看護_訪問介護看護費区分.Add(New List(Of String)) '1
        c76_訪問介護看護_訪問介護看護費区分.Add(New List(Of String)) '2
        '--------------------2015/5/16 訪問(76)は更に訪問介護看護費区分で分類　終了-----------

        '【ふたつ以上の事業所で複数事業所として算定する場合、必ず日割 and 残日数調整項目の追加が必須】   in月 and out月 

        Dim cDB76訪問_1 As New List(Of c月間DB_データ)   '定期巡回


        ' Gathers rows of the same two-character service type. For 13, only rows with service kind
        ' 1 are kept; for 71, only basic rows or rows with fee category 2.
        For Each cDB月間ス In i月間DBスケジュール_リスト
            If Mid(cDB月間ス.対象_サービス種類, 1, 2) <> iサービス種類 Then Continue For 'サービス種類が違う為
            If 13 = cDB月間ス.Intサービス種類 AndAlso 1 <> fc.ToInt(cDB月間ス.対象_13_サービス種別, False) Then Continue For  '訪問リハビリテーション & 1ありのもの以外
            If 71 = cDB月間ス.Intサービス種類 AndAlso _
               Not cDB月間ス.Is夜間訪問_基本 AndAlso _
               Not 2 = fc.ToInt(cDB月間ス.対象_71_夜間訪問_介護費区分, False) Then Continue For  '夜間訪問 基本or連携型2が同時算定可

            cDB76訪問_1.Add(cDB月間ス)

        Next cDB月間ス

        ' Adds index 3, so the category lookup below accepts category values up to 3.
        c76_訪問介護看護_訪問介護看護費区分.Add(New List(Of String))

        Dim c条件事業所 As New FCLib.cSqlString
        Dim c日割_開始終了日 As New FCLib.cSqlString
        ' Builds the office list and, for rows whose office equals the first entry of that list,
        ' the period texts used later as that office's proration periods.
        For Each cDB月間ス In cDB76訪問_1
            c条件事業所.Add(cDB月間ス.FK_サービス事業所, True, "", ",", "")
            ' Only the first office's periods are kept, because List(0) is the office added first;
            ' the later duplicate test compares rows of the other offices against these periods.
            If c条件事業所.List(0) = cDB月間ス.FK_サービス事業所 Then c日割_開始終了日.Add(String.Format("{0}-{1}", cDB月間ス.対象_XX_日割開始日, cDB月間ス.対象_XX_日割終了日), True, "", ",", "")

            ' Example: a 76 row with category 2 and period 1 to 15 adds "1-15 " to list 2.
            If "76" = iサービス種類 Then c76_訪問介護看護_訪問介護看護費区分(fc.ToInt(cDB月間ス.対象_76_訪問介護看護_訪問介護看護費区分, False)).Add(String.Format("{0}-{1} ", cDB月間ス.対象_XX_日割開始日, cDB月間ス.対象_XX_日割終了日))
        Next cDB月間ス

        c訪問系_事業所区分_複数 = 1 < c条件事業所.List.Length

        '-------------------------------------------------------------------------------------------------

        If Not i吹き出し_スケジュール Is Nothing Then
            ' Initial-addition rows of community-based services return the empty list at once,
            ' before any check runs.
            If i吹き出し_スケジュール.Is地域密着型_7X_初期加算行 Then Return msgリスト
            d有_日割期間 = i吹き出し_スケジュール.Is日割タイプ
            d有_日割_サービス開始日付 = i吹き出し_スケジュール.日割_サービス開始日付
            D有_日割_サービス終了日付 = i吹き出し_スケジュール.日割_サービス終了日付
            c吹き出し_事業所 = i吹き出し_スケジュール.FK_事業所

            ' When the entered schedule is monthly and IsFind_UnMatch holds for its office against
            ' the listed offices, the multiple-office message is returned.
            If Not c条件事業所.IsEmpty Then '事業所複数
                If Not d有_日割期間 AndAlso Not i吹き出し_スケジュール.Is地域密着型_7X_初期加算行 AndAlso c条件事業所.IsFind_UnMatch(c吹き出し_事業所) Then '月単位の複数事業所追加
                    msgリスト.Add("複数事業所を算定するときは『日割』でスケジュールしてください。")
                    Return msgリスト
                End If
            End If

            '【１，同一サービスで異なり事業所の日割期間が一致していない場合】             '事業所別スケジュールタイハ適用外

            For Each cDB月間ス In cDB76訪問_1
                If Mid(cDB月間ス.対象_サービス種類, 1, 2) <> iサービス種類 Then Continue For
                If cDB月間ス.Is地域密着型_7X_初期加算行 OrElse cVal.Isあり(cDB月間ス.対象_73_小規模多機能_看取り連携体制加算) Then Continue For
                ' A row with exactly the same start and end but a different office is reported
                ' using that office's name for the row's service type.
                If cDB月間ス.対象_XX_日割開始日 = i吹き出し_スケジュール.日割_サービス開始日付 AndAlso cDB月間ス.対象_XX_日割終了日 = i吹き出し_スケジュール.日割_サービス終了日付 Then
                    If cDB月間ス.FK_サービス事業所 <> i吹き出し_スケジュール.FK_事業所 Then
                        With mCashManager.Get_サービス事業所情報_PK_Key(cDB月間ス.FK_サービス事業所)
                            msgリスト.Add(String.Format("日割期間「{0}日～{1}日」の事業所が不一致です。 《{2}》", cDB月間ス.対象_XX_日割開始日, cDB月間ス.対象_XX_日割終了日, .KobetuMeisyo(cDB月間ス.対象_サービス種類)))
                            Return msgリスト  '終了
                        End With
                    End If
                End If
                ''地域密着型 初期加算は 事業所が複数であっても日割でスケジュールする必要はない
                If 0 < cDB月間ス.対象_XX_日割開始日 Then
                    If Not i吹き出し_スケジュール.Is日割タイプ Then
                        msgリスト.Add("『日割』と『月単位』のスケジュールを混在できません。")
                        Return msgリスト
                    End If
                Else
                    If i吹き出し_スケジュール.Is日割タイプ Then
                        msgリスト.Add("『日割』と『月単位』のスケジュールを混在できません。")
                        Return msgリスト
                    End If
                End If
            Next cDB月間ス

            ' Mid-month care-level change: except 居宅 to 居宅 for 61 and 71, the entered period must
            ' not span the change day. Example: period 1 to 20 with the change on day 15 gives 1 <
            ' 15 <= 20, so the message is returned; a change on day 1 passes, because the change
            ' day may start a period.
            If Not i保険証情報 Is Nothing AndAlso _
                   (i保険証情報.Is月途中_居宅_居宅 OrElse i保険証情報.Is月途中_居宅_予防 OrElse _
                    i保険証情報.Is月途中_予防_居宅 OrElse i保険証情報.Is月途中_予防_予防) Then
                Select Case True
                    Case i保険証情報.Is月途中_居宅_居宅 AndAlso ("61" = iサービス種類 OrElse "71" = iサービス種類)
                        'OK 居宅・居宅の場合61系（訪問介護（夜間対応型）と71系（夜間対応訪問看護）は日割りの必要はなし
                    Case Else
                        If Not i吹き出し_スケジュール Is Nothing AndAlso _
                           i吹き出し_スケジュール.日割_サービス開始日付 < i保険証情報.月途中_変更日 AndAlso i保険証情報.月途中_変更日 <= i吹き出し_スケジュール.日割_サービス終了日付 Then
                            msgリスト.Add(String.Format("入力中の日割期間「{0}日～{1}日」途中に区分変更日「{2}日」が存在します。", _
                                                        i吹き出し_スケジュール.日割_サービス開始日付, i吹き出し_スケジュール.日割_サービス終了日付, i保険証情報.月途中_変更日))
                            Return msgリスト

                        End If
                End Select
            End If

            ' Read here so the overlap check receives both the entered period and the period the
            ' schedule had before the balloon opened.
            c吹き出し_日割期間_開始日付 = Run.吹き出し表示直前の_スケジュールデータ_日割開始日
            c吹き出し_日割期間_終了日付 = Run.吹き出し表示直前の_スケジュールデータ_日割終了日

            '月単位 in月日割 の場合 月単位期間が重なることはないので判定する必要はない 日割の場合のみ

            Dim c日割 = c日割フィールド対応情報.f_check日割期間の重なり(Me, iサービス種類, _
                                                                       d有_日割_サービス開始日付, D有_日割_サービス終了日付, c吹き出し_日割期間_開始日付, c吹き出し_日割期間_終了日付)

            ' A returned period means an overlap; that period's own dates are shown as the
            ' existing period.
            If Not c日割 Is Nothing Then
                msgリスト.Add(String.Format("日割期間「{0}日～{1}日」は、既存の日割期間「{2}日～{3}日」と重なっています。", _
                                        d有_日割_サービス開始日付, D有_日割_サービス終了日付, c日割.開始日付, c日割.終了日付))
                Return msgリスト

            Else
                ' For a monthly entry with a public-expense switch day above 0, if no prorated
                ' period is found for that day, the entry must be prorated instead.
                If Not i吹き出し_スケジュール.Is日割タイプ Then
                    '---2012.01.11-------------公費切替がある場合　強制日割----------------
                    '公費切替（公費）は必須日割かにんだが、ここでは月途中で切り替わる場合はすべて必須日割とする
                    If 0 < i公費_切替日 Then
                        Dim c途中 = c日割フィールド対応情報.f_find日割期間途中の日付(Me, iサービス種類, i公費_切替日)
                        If c途中 Is Nothing Then
                            msgリスト.Add(String.Format("月途中の公費がある月は『月単位』ではなく『日割』でスケジュールしてください。"))
                            Return msgリスト
                        End If
                    End If
                    '--------------------------------------------------------
                End If


                ' The balloon path always ends here or earlier, so the whole-month checks below
                ' never run for a single entry.
                Return msgリスト

            End If

        Else    '//////////月単位スケジュール

            ' Starts from the balloon flag, which is False on this path, so only the rows below
            ' can turn it on.
            Dim d訪問_日割 As Boolean = d有_日割期間

            ' Scans each counted row once. Both flags accumulate across rows, so after the first
            ' prorated row, each later row takes the prorated branch.
            For Each cDB月間ス In cDB76訪問_1
                If Mid(cDB月間ス.対象_サービス種類, 1, 2) <> iサービス種類 Then Continue For
                If cDB月間ス.Is地域密着型_7X_初期加算行 OrElse cVal.Isあり(cDB月間ス.対象_73_小規模多機能_看取り連携体制加算) Then Continue For
                ' The flags are set before the mixing test below, so that test reports a row
                ' whose kind differs from one already seen in this loop.
                If 0 < cDB月間ス.対象_XX_日割開始日 Then
                    d訪問_日割 = True
                Else
                    d上下限_保険割 = True
                End If

                If 0 < cDB月間ス.対象_XX_日割開始日 Then
                    If d上下限_保険割 Then
                        msgリスト.Add("『日割』と『月単位』のスケジュールを混在できません。")
                        Return msgリスト
                    End If
                Else
                    If 0 = cDB月間ス.対象_XX_日割開始日 Then
                        If d訪問_日割 Then
                            msgリスト.Add("『日割』と『月単位』のスケジュールを混在できません。")
                            Return msgリスト
                        End If
                    End If
                End If

                ' Once a prorated row has been seen, a mid-month change day that falls inside an
                ' existing prorated period is reported.
                If d訪問_日割 Then '日割
                    Dim c日割月開始 As Integer = c吹き出し_日割期間_開始日付
                    Dim c日割月終了 As Integer = c吹き出し_日割期間_終了日付
                    If cDB月間ス.対象_XX_日割開始日 = c吹き出し_日割期間_開始日付 AndAlso cDB月間ス.対象_XX_日割終了日 = c吹き出し_日割期間_終了日付 Then
                        c日割月開始 = d有_日割_サービス開始日付
                        c日割月終了 = D有_日割_サービス終了日付
                    End If

                    ' f_find日割期間 is asked for the period given by the balloon dates, which are 0
                    ' on this path; only when it finds nothing is the change day checked.
                    If c日割フィールド対応情報.f_find日割期間(Me, iサービス種類, d有_日割_サービス開始日付, D有_日割_サービス終了日付) Is Nothing Then
                        If i吹き出し_スケジュール Is Nothing Then
                            If Not i保険証情報 Is Nothing Then
                                If (i保険証情報.Is月途中_居宅_居宅 OrElse i保険証情報.Is月途中_居宅_予防 OrElse _
                                    i保険証情報.Is月途中_予防_居宅 OrElse i保険証情報.Is月途中_予防_予防) Then


                                    Select Case True
                                        Case i保険証情報.Is月途中_居宅_居宅 AndAlso ("61" = iサービス種類 OrElse "71" = iサービス種類)
                                            'OK 居宅・居宅の場合61系（訪問介護（夜間対応型）と71系（夜間対応訪問看護）は日割りの必要はなし
                                        Case Else
                                            '////////////////////2013.01.11　日割　月単位 統一の有効可
                                            Dim c途中 = c日割フィールド対応情報.f_find日割期間途中の日付(Me, iサービス種類, i保険証情報.月途中_変更日)
                                            If Not c途中 Is Nothing Then
                                                msgリスト.Add(String.Format("既存の日割期間「{0}日～{1}日」途中に区分変更日「{2}日」が存在します。", _
                                                                            c途中.開始日付, c途中.終了日付, i保険証情報.月途中_変更日))
                                                'Next この場合の日割期間は複数 日割期間ごとにチェックし処理を終了する
                                                Return msgリスト

                                            End If

                                    End Select
                                End If
                            End If
                        End If
                    End If

                Else '日割期間なし '月単位の場合 期間が重なることはあり得ない
                    '---2012.01.11-------------公費切替がある場合　強制日割----------------
                    '公費切替（公費）は必須日割かにんだが、ここでは月途中で切り替わる場合はすべて必須日割とする
                    If 0 < i公費_切替日 Then
                        ' While no prorated row has been seen, a public-expense switch day with no
                        ' prorated period around it means the month must be prorated.
                        Dim c途中 = c日割フィールド対応情報.f_find日割期間途中の日付(Me, iサービス種類, i公費_切替日)
                        If c途中 Is Nothing Then
                            msgリスト.Add(String.Format("月途中の公費がある月は『月単位』ではなく『日割』でスケジュールしてください。"))
                            Return msgリスト
                        End If
                    End If
                    '--------------------------------------------------------
                End If

            Next cDB月間ス

            '*************************

            If i吹き出し_スケジュール Is Nothing Then
                ' After the scan, these checks run only when some row was counted, and only for
                ' the tabs the option names.
                If d訪問_日割 OrElse d上下限_保険割 Then
                    If iチェックオプション = enチェックオプション_月単位サービス.被保険者証タブ画面でのチェック _
                   OrElse iチェックオプション = enチェックオプション_月単位サービス.全てをチェック Then
                        If Not i保険証情報 Is Nothing Then
                            If (i保険証情報.Is月途中_居宅_居宅 OrElse i保険証情報.Is月途中_居宅_予防 OrElse _
                                i保険証情報.Is月途中_予防_居宅 OrElse i保険証情報.Is月途中_予防_予防) Then


                                Select Case True
                                    Case i保険証情報.Is月途中_居宅_居宅 AndAlso ("61" = iサービス種類 OrElse "71" = iサービス種類)
                                        'OK 居宅・居宅の場合61系（訪問介護（夜間対応型）と71系（夜間対応訪問看護）は日割りの必要はなし
                                    Case Else

                                        ' When a care-level change exists, any monthly row is
                                        ' refused; with only prorated rows, a period that contains
                                        ' the change day is refused instead.
                                        If d上下限_保険割 Then
                                            msgリスト.Add(String.Format("区分変更「{0}日」がある月は『月単位』ではなく『日割』でスケジュールしてください。", i保険証情報.月途中_変更日))
                                            Return msgリスト
                                        Else
                                            Dim s As c日割_期間 = Nothing
                                            s = c請求_月単位情報.c日割フィールド対応情報.f_find日割期間途中の日付(Me, iサービス種類, i保険証情報.月途中_変更日)
                                            If Not s Is Nothing Then
                                                msgリスト.Add(String.Format("日割期間「{0}日～{1}日」途中に区分変更日「{2}日」が存在します。", s.開始日付, s.終了日付, i保険証情報.月途中_変更日))
                                                Return msgリスト

                                            End If
                                        End If

                                End Select
                            End If
                        End If
                    End If

                    If iチェックオプション = enチェックオプション_月単位サービス.公費情報タブ画面でのチェック _
                       OrElse iチェックオプション = enチェックオプション_月単位サービス.全てをチェック Then
                        If 0 < i公費_切替日 Then
                            ' A public-expense switch day refuses the month when any monthly row
                            ' exists.
                            If d上下限_保険割 Then
                                msgリスト.Add(String.Format("月途中の公費がある月は『月単位』ではなく『日割』でスケジュールしてください。"))
                                Return msgリスト
                            End If
                        End If
                    End If

                End If
            End If
            '-------------------------------------------

            '2.5000
            If i吹き出し_スケジュール Is Nothing Then
                ' With more than one office, monthly rows are refused. For 76, each row of another
                ' office must start outside every proration period of the first office.
                If c訪問系_事業所区分_複数 Then
                    If d上下限_保険割 Then '日割なし
                        msgリスト.Add("複数事業所を算定するときは『日割』でスケジュールしてください。")
                        Return msgリスト
                    End If

                    If "76" = iサービス種類 Then '重複は不可
                        For Each c条件 As c月間DB_データ In cDB76訪問_1
                            If Mid(c条件.対象_サービス種類, 1, 2) <> iサービス種類 Then Continue For
                            If c条件事業所.List(0) <> c条件.FK_サービス事業所 Then
                                ' The row's service start date, converted by 日付D_Int, is compared
                                ' as a day number with the period bounds.
                                Dim c日割開始 As Integer = fc.d日付関係.日付D_Int(c条件.サービス開始日時)
                                For Each d日割界 As String In c日割_開始終了日.List
                                    ' ReDim Preserve keeps two elements even when the text has no
                                    ' "-", leaving the missing end for ToInt to convert. Example:
                                    ' "5-20" and start day 10 give 5 <= 10 <= 20, so a message is
                                    ' added.
                                    Dim d日割() As String = Split(d日割界, "-")
                                    ReDim Preserve d日割(1)

                                    If fc.ToInt(d日割(0), False) <= c日割開始 AndAlso c日割開始 <= fc.ToInt(d日割(1), False) Then
                                        ' With i続行Msg set, the message ends with a new line and a
                                        ' continue prompt.
                                        Dim cmsg = IIf(i続行Msg, String.Format("{0}{1}", vbCrLf, "続行しますか？"), "")
                                        msgリスト.Add(String.Format("「{0}日」は、他事業所の日割期間「{1}日～{2}日」と重複しています。{3}", c日割開始, fc.ToInt(d日割(0), False), fc.ToInt(d日割(1), False), cmsg))
                                        ' Exit For leaves only the period loop. Each row adds at
                                        ' most one message, but several rows can add messages, and
                                        ' the function does not return here.
                                        Exit For
                                    End If

                                Next d日割界

                            End If
                        Next
                    End If

                End If
            End If
            '-------------------------------------------

            '2.5001
            If i吹き出し_スケジュール Is Nothing Then
                ' For 76, unless the option skips this check, a row's start day must not fall
                ' inside a period recorded under a different fee category; category 0 rows are
                ' skipped, and index 0 is never searched.
                If "76" = iサービス種類 Then
                    If iチェックオプション <> enチェックオプション_月単位サービス.定期巡回_訪問介護看護費区分はチェックしない Then

                        For Each d条件 As c月間DB_データ In cDB76訪問_1
                            If Mid(d条件.対象_サービス種類, 1, 2) = iサービス種類 Then
                                '異なる区分の日割期間に存在していたら OUT
                                Dim d区分 As Integer = fc.ToInt(d条件.対象_76_訪問介護看護_訪問介護看護費区分, False)
                                If 0 = d区分 Then Continue For
                                For i区分 As Integer = 1 To c76_訪問介護看護_訪問介護看護費区分.Count - 1
                                    If i区分 = d区分 Then Continue For
                                    Dim c日割開始 As Integer = fc.d日付関係.日付D_Int(d条件.サービス開始日時)
                                    For Each d日割界 As String In c76_訪問介護看護_訪問介護看護費区分.Item(i区分)
                                        Dim d日割() As String = Split(d日割界, "-")
                                        ReDim Preserve d日割(1)
                                        If fc.ToInt(d日割(0), False) <= c日割開始 AndAlso c日割開始 <= fc.ToInt(d日割(1), False) Then
                                            msgリスト.Add(String.Format("「{0}日」は、異なる訪問介護看護費区分の日割期間「{1}日～{2}日」です。", c日割開始, fc.ToInt(d日割(0), False), fc.ToInt(d日割(1), False)))
                                            Exit For
                                        End If
                                    Next d日割界
                                    ' These stops test the whole list count. A message already
                                    ' added by the office check above therefore ends this scan
                                    ' after the first category pass of the first row.
                                    If 0 < msgリスト.Count Then Exit For   '１つを入れたら終了
                                Next i区分
                            End If
                            If 0 < msgリスト.Count Then Exit For   '１つを入れたら終了
                        Next d条件

                    End If
                End If
            End If
        End If


        ' Reached only on the whole-month path; the list is either empty or holds the overlap
        ' messages from the 76 checks.
        Return msgリスト


    End Function

    ''' <summary>
    ''' Integer form of the service type. It is formatted as two digits, so 5 becomes "05", and
    ''' passed on with the same user data and the same list reference.
    ''' </summary>
    Public Sub Make日割1_3(ByVal iサービス種類 As Integer, ByVal i利用者情報 As c請求_利用者情報, ByRef io月間DBリスト As List(Of c月間DB_データ))
        Call Make日割1_3(Format(iサービス種類, "00"), i利用者情報, io月間DBリスト)
    End Sub

End Class
