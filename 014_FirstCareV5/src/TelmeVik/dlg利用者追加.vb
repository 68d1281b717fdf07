' Generates batches of test care recipients with weekly visiting-nursing plans for one target
' month, one recipient per combination of option strings. Both methods follow the same path. They
' build a unique given name and kana from the loop positions, and assert and skip if that surname
' and given name already exist. Otherwise they create the recipient and insurance record, save a
' provisional monthly plan header, then save weekly rows whose service code name is assembled from
' a base name plus "・"-joined options and resolved to a code. The caller's io利用者連続登録時の基数 grows by
' 13 per recipient created, and mFK_利用者_新規追加後 is overwritten with each new recipient. When dlg is
' given, its progress bar and message advance once per recipient.
Option Strict Off
Option Explicit On

Imports FirstCareV5
Imports FCLib

Partial Public Class dlg利用者追加
    Inherits Form


    ''' <summary>
    ''' Builds rehabilitation-only plans. It creates one recipient per pair of 同 flag and 夜/深 flag
    ''' (2×3 = 6). Under each recipient it saves one row set per pair of ２超 flag and 複 duration (2×3
    ''' = 6). is予防 switches the service type, care level and base name prefix. Only the first entry
    ''' of i事業所情報List is read, so it needs at least one.
    ''' </summary>
    Private Sub create13_63_訪問看護_リハビリ専用(adoObj As cAdo, i作成年月 As Integer, i事業所情報List() As cデータ_登録_事業所, ByRef io利用者連続登録時の基数 As Integer, i居宅介護支援事業所キャッシュ As cCashJigyosyo _
        , is予防 As Boolean, i姓 As String, i姓_カナ As String, dlg As d請求計算_進行状況)

        ' Added to the caller's counter just before each insurance record is created, so skipped
        ' combinations do not advance it.
        Dim あたり利用者数 = 13
        Dim aryHanteiList() As String = New String() {"", "２超"}
        Dim aryWeekちょっとずつずらすList() As String = New String() {"", "同"}
        Dim ary深夜フラグList() As String = New String() {"", "夜", "深"}
        Dim aryサービス時間List() As String = New String() {"", "複１", "複２"}
        ' The _2 lists supply the text placed in given names; the plain lists supply the text
        ' placed in service code names and decide which options are set.
        Dim aryWeekちょっとずつずらすList_2() As String = New String() {"", "同"}
        Dim ary深夜フラグList_2() As String = New String() {"", "夜", "深"}

        ' dlg is optional; both progress blocks in this method are guarded by a null check.
        If dlg IsNot Nothing Then
            dlg.pbar進行状況.Value = 0
            ' Maximum is the product of all four list lengths, 2×2×3×3 = 36, while the bar
            ' advances only once per recipient created.
            dlg.Total利用者数 = aryHanteiList.Length * aryWeekちょっとずつずらすList.Length * ary深夜フラグList.Length * aryサービス時間List.Length
            dlg.pbar進行状況.Maximum = dlg.Total利用者数
        End If

        ' 13, or 63 when is予防, is passed to Getサービス種類名称 to get the service type text stored on
        ' every row and shown in the progress message.
        Dim def利用者数 As Integer = 13
        Dim str要介護度 As String = "要介護２"
        Dim temp基準 As String = "訪看Ⅰ５"
        If is予防 Then
            def利用者数 = 63
            str要介護度 = "要支援２"
            temp基準 = "予" & temp基準
        End If

        ' fc.ToInt later turns this same text back into the integer handed to the service code
        ' lookup.
        Dim serv種類 = c請求_基本.Getサービス種類名称(def利用者数, en.Getサービス種類名称_オプション.番号つき, False)

        ' Row sequence for weekly plan keys starts at 1000 and is shared by all recipients of this
        ' call, so the first row key ends in _1001 and keys keep ascending across recipients.
        Dim iホンバン = 1000

        Dim loopちょっとずつずらす As New cFor(Of String)(aryWeekちょっとずつずらすList, cFor(Of String).en処理順.先頭から)
        For Each str曜日ちょっとずつなじませる As String In loopちょっとずつずらす

            Dim loop夜深 As New cFor(Of String)(ary深夜フラグList, cFor(Of String).en処理順.先頭から)
            For Each str夜深 As String In loop夜深

                ' Given name starts with "リ" and kana with "ﾘ". The kana also carries both loop
                ' indices, so 同 plus 深 gives 名 "リ同深" and kana "ﾘﾄﾞｳ1ｼﾞ2深".
                Dim strタイトル曜日 As String = ""
                Dim str利用者名曜 As String = ""
                strタイトル曜日 &= "リ"
                str利用者名曜 &= "ﾘ"
                str利用者名曜 &= "ﾄﾞｳ" & loopちょっとずつずらす._pInt処理中Index
                str利用者名曜 &= "ｼﾞ" & loop夜深._pInt処理中Index
                If "" <> str曜日ちょっとずつなじませる Then strタイトル曜日 &= aryWeekちょっとずつずらすList_2(loopちょっとずつずらす._pInt処理中Index)
                If "" <> str夜深 Then
                    strタイトル曜日 &= ary深夜フラグList_2(loop夜深._pInt処理中Index)
                    str利用者名曜 &= ary深夜フラグList_2(loop夜深._pInt処理中Index)
                End If

                Dim sel利用者 As cデータ_利用者_基本 = Nothing

                ' Each option combination must give a distinct given name for this surname. An
                ' existing match trips the assertion and the combination is skipped.
                If find利用者By氏名(i姓, strタイトル曜日) Is Nothing Then
                    sel利用者 = New cデータ_利用者_基本
                    With sel利用者
                        .姓 = i姓
                        .名 = strタイトル曜日
                        .姓_ﾌﾘｶﾞﾅ = i姓_カナ
                        .名_ﾌﾘｶﾞﾅ = str利用者名曜
                        .性別 = "男性"
                        .生年月日 = DateJp.CDate("昭和5年5月5日")
                        .担当者コード_利用者 = mデータ_職員.SyokuinCode
                        ' Start date comes from passing the first day of i作成年月 with -1 to 翌月または前月.
                        .サービス開始日 = fc.d日付関係.翌月または前月(fc.d日付関係.西暦YM_Int2Date月初(i作成年月), -1)
                    End With
                    s_create利用者基本情報(adoObj, sel利用者)

                    io利用者連続登録時の基数 += あたり利用者数
                    ' Receives the already advanced counter, so the first recipient gets the
                    ' caller's incoming value plus 13.
                    s_create被保険者証情報(adoObj, sel利用者.PK_利用者, False, str要介護度, i居宅介護支援事業所キャッシュ, False, False, io利用者連続登録時の基数, False, False)
                    ' Overwritten per recipient, so after the loops it holds the last one created.
                    mFK_利用者_新規追加後 = sel利用者.PK_利用者

                    If dlg IsNot Nothing Then
                        With dlg
                            ' Keeps Value within Maximum; an overflow only asserts and leaves the
                            ' bar unchanged.
                            If .pbar進行状況.Value + 1 > .pbar進行状況.Maximum Then
                                _Assert(False, "利用者カウンタ オーバー？")
                            Else
                                .pbar進行状況.Value += 1
                            End If
                            .Refresh()

                            .lblMsg.Text = serv種類 & "(リハビリ)　" & sel利用者.姓 & " " & sel利用者.名 & " を作成中..."
                            .lblMsg.Refresh()
                            ' Lets the dialog repaint between recipients during the long
                            ' generation loop.
                            Call _DoEvents()

                        End With
                    End If

                Else
                    _Assert(False, "同一利用者が存在 - " & i姓 & " " & strタイトル曜日)
                    ' Continue For resumes the 夜/深 loop, so only this recipient and its rows are
                    ' skipped. The code below therefore always runs with sel利用者 set.
                    Continue For
                End If
                ' Monthly plan header keyed as user PK, month and suffix 0 with status 暫定. Every
                ' weekly row below points to it through FK_プラン_メイン.
                Dim sel請求情報 As New c請求_月単位情報(sel利用者.PK_利用者, i作成年月)
                With sel請求情報
                    .PK_XXメイン = sel利用者.PK_利用者 & "_" & i作成年月 & "_" & 0
                    .XX_状態 = "暫定"
                    .ケアプラン_担当者コード = mデータ_職員.SyokuinCode
                    .ケアプラン_担当者名 = mデータ_職員.氏名
                    .ケアプラン_専門員番号 = mデータ_職員.SenmonCode
                    For Each ado As cAdo In New SelectAppend("T_予定管理_月単位情報", adoObj)
                        ado.Append()
                        .SaveData_Ado(adoObj, FCLib.en.プランまたは実績.プラン)
                    Next
                End With

                ' The six pairs of ２超 flag and 複 duration each map to a different weekday, Monday
                ' through Saturday, below.
                Dim loop曜日列 As New cFor(Of String)(aryHanteiList, cFor(Of String).en処理順.先頭から)
                For Each str曜日列 As String In loop曜日列

                    Dim loopサービス時間 As New cFor(Of String)(aryサービス時間List, cFor(Of String).en処理順.先頭から)
                    For Each strサービス時間 As String In loopサービス時間
                        Dim l As New c週間DB_データ
                        With l
                            ._対象年月 = i作成年月
                            .更新キー = Guid.NewGuid.ToString()
                            iホンバン += 1
                            .FK_利用者 = sel利用者.PK_利用者
                            .FK_プラン_メイン = sel請求情報.PK_XXメイン
                            ' Plan key plus the sequence formatted as at least four digits.
                            .PK_プラン_居宅週間 = .FK_プラン_メイン & "_" & Format(iホンバン, "0000")
                            .FK_サービス事業所 = i事業所情報List(0).PK_サービス事業者
                            If is予防 Then
                                .対象_XX_サービス提供体制強化加算 = i事業所情報List(0).詳細_介護予防訪問看護_サービス提供体制強化加算
                            Else
                                .対象_XX_サービス提供体制強化加算 = i事業所情報List(0).詳細_訪問看護_サービス提供体制強化加算
                            End If
                            .対象_サービス種類 = serv種類

                            Dim str基準 = temp基準

                            Dim str詳細 As String = ""
                            If "" <> str曜日列 Then str詳細 &= "・" & str曜日列
                            If "" <> str曜日ちょっとずつなじませる Then str詳細 &= "・" & str曜日ちょっとずつなじませる
                            If "" <> str夜深 Then str詳細 &= "・" & str夜深
                            If "" <> strサービス時間 Then str詳細 &= "・" & strサービス時間
                            ' Base name plus each set option joined by "・" in the fixed order ２超,
                            ' 同, 夜/深, 複. For example, non-preventive with ２超, 夜 and 複１ gives
                            ' "訪看Ⅰ５・２超・夜・複１".
                            .対象_サービスコード名称 = str基準 & str詳細
                            .対象_サービスコード = Ver4対応_サービスコード.Getサービス名称からサービスコード( _
                                fc.d日付関係.西暦YM_Int2Date月初(i作成年月), fc.ToInt(.対象_サービス種類, False), .対象_サービスコード名称)
                            ' An unresolved name only asserts; the row is still saved below with
                            ' an empty code.
                            If "" = .対象_サービスコード Then
                                _Assert(False, .対象_サービス種類 & "(リハビリ)　サービスコード取得不可 - " & .対象_サービスコード名称)
                            End If

                            Dim sub分 As Integer = 0
                            .対象_曜日 = ""
                            If str曜日列 = "" AndAlso strサービス時間 = "" Then
                                .対象_曜日 = "月曜日"
                            ElseIf str曜日列 = "" AndAlso strサービス時間 = "複１" Then
                                .対象_曜日 = "火曜日"
                            ElseIf str曜日列 = "" AndAlso strサービス時間 = "複２" Then
                                .対象_曜日 = "水曜日"
                            ElseIf str曜日列 <> "" AndAlso strサービス時間 = "" Then
                                .対象_曜日 = "木曜日"
                            ElseIf str曜日列 <> "" AndAlso strサービス時間 = "複１" Then
                                .対象_曜日 = "金曜日"
                            ElseIf str曜日列 <> "" AndAlso strサービス時間 = "複２" Then
                                .対象_曜日 = "土曜日"
                            End If

                            ' Only the time of day varies: 9:00 by default, 18:00 for 夜, 3:00 for
                            ' 深.
                            .サービス開始日時 = DateJp.CDate("2099-01-01 9:00")
                            If str夜深 = "夜" Then
                                .サービス開始日時 = DateJp.CDate("2099-01-01 18:00")
                            ElseIf str夜深 = "深" Then
                                .サービス開始日時 = DateJp.CDate("2099-01-01 3:00")
                            End If

                            ' Durations are 20 minutes with no 複, 25 for 複１ and 55 for 複２; the end
                            ' time is start plus this.
                            If strサービス時間 = "" Then
                                sub分 = 20
                            ElseIf strサービス時間 = "複１" Then
                                sub分 = 25
                            ElseIf strサービス時間 = "複２" Then
                                sub分 = 55
                            End If
                            .サービス終了日時 = DateAdd(DateInterval.Minute, sub分, .サービス開始日時)
                            ' Every row in this method carries the therapist qualification,
                            ' whatever the options.
                            .対象_13_資格者区分 = "02.理学/作業療法士 又は 言語聴覚士"

                            For Each ado As cAdo In New SelectAppend("T_予定管理_居宅週間", adoObj)
                                ado.Append()
                                l.SaveData_Ado(ado)
                                ado.Update()
                                ' With ２超 the same object is saved twice more. Each copy gets a
                                ' fresh update key and sequence and starts 60 minutes after the
                                ' previous one with the same duration, for example 9:00–9:20,
                                ' 10:00–10:20, 11:00–11:20. A recipient thus gets 3 + 9 = 12 rows.
                                If "" <> str曜日列 Then
                                    ado.Append()
                                    .更新キー = Guid.NewGuid.ToString()
                                    iホンバン += 1
                                    .PK_プラン_居宅週間 = .FK_プラン_メイン & "_" & Format(iホンバン, "0000")
                                    .サービス開始日時 = DateAdd(DateInterval.Minute, 60, .サービス開始日時)
                                    .サービス終了日時 = DateAdd(DateInterval.Minute, sub分, .サービス開始日時)
                                    l.SaveData_Ado(ado)
                                    ado.Update()
                                    ado.Append()
                                    .更新キー = Guid.NewGuid.ToString()
                                    iホンバン += 1
                                    .PK_プラン_居宅週間 = .FK_プラン_メイン & "_" & Format(iホンバン, "0000")
                                    .サービス開始日時 = DateAdd(DateInterval.Minute, 60, .サービス開始日時)
                                    .サービス終了日時 = DateAdd(DateInterval.Minute, sub分, .サービス開始日時)
                                    l.SaveData_Ado(ado)
                                    ado.Update()
                                End If

                            Next
                        End With
                    Next

                Next
            Next
        Next

    End Sub

    ''' <summary>
    ''' Builds ordinary visiting nursing plans. It creates one recipient per combination of Ⅰ/Ⅱ, 同
    ''' flag and 複 duration (2×2×3 = 12). Under each recipient, rows cover the 准 flag, visit length
    ''' １–４, 長 and 夜/深. The Ⅰ/Ⅱ index also selects the office entry, so i事業所情報List needs at least
    ''' two entries.
    ''' </summary>
    Private Sub create13_63_訪問看護スケジュール(adoObj As cAdo, i作成年月 As Integer, i事業所情報List() As cデータ_登録_事業所, ByRef io利用者連続登録時の基数 As Integer, i居宅介護支援事業所キャッシュ As cCashJigyosyo _
        , is予防 As Boolean, i姓 As String, i姓_カナ As String, dlg As d請求計算_進行状況)

        Dim あたり利用者数 = 13
        Dim arysyubetu() As String = New String() {"Ⅰ", "Ⅱ"}
        Dim aryjikan() As String = New String() {"１", "２", "３", "４"}
        Dim aryShun() As String = New String() {"", "准"}
        Dim aryちょっとずつずらす() As String = New String() {"", "同"}
        Dim ary深夜フラグ() As String = New String() {"", "夜", "深"}
        Dim aryjikan追加() As String = New String() {"", "複１", "複２"}
        Dim sub_sub訪看() As String = New String() {"", "長"}
        Dim arysyubetu_2() As String = New String() {"Ⅰ", "Ⅱ"}
        Dim arynum() As String = New String() {"ｱ", "ｲ"}
        Dim aryちょっとずつずらす_2() As String = New String() {"", "同"}
        Dim aryjikan追加_2() As String = New String() {"", "一", "ニ"}

        If dlg IsNot Nothing Then
            dlg.pbar進行状況.Value = 0
            ' Maximum is the product of all seven list lengths, 576, though the bar advances only
            ' once per recipient.
            dlg.Total利用者数 = arysyubetu.Length * aryjikan.Length * aryShun.Length * aryちょっとずつずらす.Length * ary深夜フラグ.Length * aryjikan追加.Length * sub_sub訪看.Length
            dlg.pbar進行状況.Maximum = dlg.Total利用者数
        End If

        Dim def利用者数 As Integer = 13
        Dim str要介護度 As String = "要介護３"
        Dim temp基準 As String = "訪看"
        If is予防 Then
            def利用者数 = 63
            str要介護度 = "要支援１"
            temp基準 = "予訪看"
        End If

        Dim serv種類 = c請求_基本.Getサービス種類名称(def利用者数, en.Getサービス種類名称_オプション.番号つき, False)

        ' Sequence starts at 0 here, so the first row key ends in _0001; it is shared across all
        ' recipients of this call.
        Dim iホンバン = 0


        Dim loop手順回数 As New cFor(Of String)(arysyubetu, cFor(Of String).en処理順.先頭から)
        For Each str手順回数 As String In loop手順回数

            Dim loop時間 As New cFor(Of String)(aryちょっとずつずらす, cFor(Of String).en処理順.先頭から)
            For Each strちょっとずつずらす As String In loop時間

                Dim loop時間追加 As New cFor(Of String)(aryjikan追加, cFor(Of String).en処理順.先頭から)
                For Each str時間追加 As String In loop時間追加

                    Dim strタイトル曜日 = ""
                    Dim str利用者名曜日 = ""

                    ' Kana is ｱ or ｲ by Ⅰ/Ⅱ position, then both remaining indices. For example, Ⅱ,
                    ' 同 and 複２ give 名 "Ⅱ同ニ" and kana "ｲﾄﾞｳ122".
                    str利用者名曜日 &= arynum(loop手順回数._pInt処理中Index)
                    str利用者名曜日 &= "ﾄﾞｳ" & loop時間._pInt処理中Index
                    str利用者名曜日 &= "2" & loop時間追加._pInt処理中Index

                    strタイトル曜日 &= arysyubetu_2(loop手順回数._pInt処理中Index)
                    If "" <> strちょっとずつずらす Then strタイトル曜日 &= aryちょっとずつずらす_2(loop時間._pInt処理中Index)
                    If "" <> str時間追加 Then strタイトル曜日 &= aryjikan追加_2(loop時間追加._pInt処理中Index)

                    Dim sel利用者 As cデータ_利用者_基本 = Nothing

                    If find利用者By氏名(i姓, strタイトル曜日) Is Nothing Then
                        sel利用者 = New cデータ_利用者_基本
                        With sel利用者
                            .姓 = i姓
                            .名 = strタイトル曜日
                            .姓_ﾌﾘｶﾞﾅ = i姓_カナ
                            .名_ﾌﾘｶﾞﾅ = str利用者名曜日
                            .性別 = "女性"
                            .生年月日 = DateJp.CDate("昭和5年5月1日")
                            .担当者コード_利用者 = mデータ_職員.SyokuinCode
                            .サービス開始日 = fc.d日付関係.翌月または前月(fc.d日付関係.西暦YM_Int2Date月初(i作成年月), -1)
                        End With
                        s_create利用者基本情報(adoObj, sel利用者)

                        io利用者連続登録時の基数 += あたり利用者数
                        s_create被保険者証情報(adoObj, sel利用者.PK_利用者, False, str要介護度, i居宅介護支援事業所キャッシュ, False, False, io利用者連続登録時の基数, False, False)
                        ' Overwritten per recipient, so after the loops it holds the last one
                        ' created.
                        mFK_利用者_新規追加後 = sel利用者.PK_利用者

                        If dlg IsNot Nothing Then
                            With dlg
                                If .pbar進行状況.Value + 1 > .pbar進行状況.Maximum Then
                                    _Assert(False, "利用者カウンタ オーバー？")
                                Else
                                    .pbar進行状況.Value += 1
                                End If
                                .Refresh()

                                .lblMsg.Text = serv種類 & "　" & sel利用者.姓 & " " & sel利用者.名 & " を作成中..."
                                .lblMsg.Refresh()
                                Call _DoEvents()

                            End With
                        End If

                    Else
                        _Assert(False, "同一利用者が存在 - " & i姓 & " " & strタイトル曜日)
                        ' Continue For resumes the 複 loop, skipping only this recipient.
                        Continue For
                    End If
                    Dim sel請求情報 As New c請求_月単位情報(sel利用者.PK_利用者, i作成年月)
                    With sel請求情報
                        .PK_XXメイン = sel利用者.PK_利用者 & "_" & i作成年月 & "_" & 0
                        .XX_状態 = "暫定"
                        .ケアプラン_担当者コード = mデータ_職員.SyokuinCode
                        .ケアプラン_担当者名 = mデータ_職員.氏名
                        .ケアプラン_専門員番号 = mデータ_職員.SenmonCode
                        For Each ado As cAdo In New SelectAppend("T_予定管理_月単位情報", adoObj)
                            ado.Append()
                            .SaveData_Ado(adoObj, FCLib.en.プランまたは実績.プラン)
                        Next
                    End With

                    ' Per recipient the loops cover 准 × length × 長 × 夜/深. With the skips below
                    ' this yields 30 rows, or 18 when 複２ is set.
                    Dim loop曜日列 As New cFor(Of String)(aryShun, cFor(Of String).en処理順.先頭から)
                    For Each str曜日列 As String In loop曜日列

                        Dim loop訪看 As New cFor(Of String)(aryjikan, cFor(Of String).en処理順.先頭から)
                        For Each strsub訪看 As String In loop訪看

                            ' 複２ is never combined with lengths １ and ２; Continue For moves to the
                            ' next length.
                            If "複２" = str時間追加 AndAlso ("１" = strsub訪看 OrElse "２" = strsub訪看) Then
                                Continue For
                            End If
                            Dim loopsub訪看 As New cFor(Of String)(sub_sub訪看, cFor(Of String).en処理順.先頭から)
                            For Each strsub訪看_sub As String In loopsub訪看

                                ' "長" is the last sub option, so Exit For only drops the 長 pass;
                                ' lengths other than ４ get just the plain pass.
                                If "長" = strsub訪看_sub AndAlso "４" <> strsub訪看 Then
                                    Exit For
                                End If


                                Dim loop夜深 As New cFor(Of String)(ary深夜フラグ, cFor(Of String).en処理順.先頭から)
                                For Each strs夜深 As String In loop夜深

                                    Dim l As New c週間DB_データ
                                    With l
                                        ._対象年月 = i作成年月
                                        .更新キー = Guid.NewGuid.ToString()
                                        iホンバン += 1
                                        .FK_利用者 = sel利用者.PK_利用者
                                        .FK_プラン_メイン = sel請求情報.PK_XXメイン
                                        .PK_プラン_居宅週間 = .FK_プラン_メイン & "_" & Format(iホンバン, "0000")
                                        ' Ⅰ uses entry 0 and Ⅱ uses entry 1.
                                        .FK_サービス事業所 = i事業所情報List(loop手順回数._pInt処理中Index).PK_サービス事業者
                                        If is予防 Then
                                            .対象_XX_サービス提供体制強化加算 = i事業所情報List(loop手順回数._pInt処理中Index).詳細_介護予防訪問看護_サービス提供体制強化加算
                                        Else
                                            .対象_XX_サービス提供体制強化加算 = i事業所情報List(loop手順回数._pInt処理中Index).詳細_訪問看護_サービス提供体制強化加算
                                        End If
                                        .対象_サービス種類 = serv種類

                                        ' Base such as "訪看Ⅱ３", followed by set options in the
                                        ' order 准, 同, 夜/深, 複, 長.
                                        Dim str基準 = temp基準 & str手順回数 & strsub訪看

                                        Dim str詳細 As String = ""
                                        If "" <> str曜日列 Then str詳細 &= "・" & str曜日列
                                        If "" <> strちょっとずつずらす Then str詳細 &= "・" & strちょっとずつずらす
                                        If "" <> strs夜深 Then str詳細 &= "・" & strs夜深
                                        If "" <> str時間追加 Then str詳細 &= "・" & str時間追加
                                        If "" <> strsub訪看_sub Then str詳細 &= "・" & strsub訪看_sub
                                        Dim sub分 As Integer = 0
                                        .対象_曜日 = ""
                                        ' Weekday only separates 准 rows (Tuesday) from the rest
                                        ' (Monday); other options share the day and differ by
                                        ' time.
                                        If str曜日列 = "" Then
                                            .対象_曜日 = "月曜日"
                                        Else
                                            .対象_曜日 = "火曜日"
                                        End If
                                        ' By length: １ at 9:00 for 15 minutes, ２ at 9:30 for 25, ３
                                        ' at 10:00 for 55, ４ at 11:00 for 85, and ４ with 長 at
                                        ' 12:30 for 115.
                                        .サービス開始日時 = DateJp.CDate("2099-01-01 9:00")
                                        If strsub訪看 = "１" Then
                                            .サービス開始日時 = DateJp.CDate("2099-01-01 9:00")
                                            sub分 = 15
                                        ElseIf strsub訪看 = "２" Then
                                            .サービス開始日時 = DateJp.CDate("2099-01-01  9:30")
                                            sub分 = 15 + 10
                                        ElseIf strsub訪看 = "３" Then
                                            .サービス開始日時 = DateJp.CDate("2099-01-01 10:00")
                                            sub分 = 25 + 30
                                        ElseIf strsub訪看 = "４" Then

                                            .サービス開始日時 = DateJp.CDate("2099-01-01 11:00")
                                            sub分 = 25 + 60

                                            If "長" = strsub訪看_sub Then
                                                .サービス開始日時 = DateJp.CDate("2099-01-01 12:30")
                                                sub分 += 30
                                            End If
                                        End If
                                        ' 夜 moves the start 9 hours later and 深 9 hours earlier,
                                        ' keeping the duration. For example, ４長 with 深 runs
                                        ' 3:30–5:25, and ３ with 夜 runs 19:00–19:55.
                                        If strs夜深 = "夜" Then
                                            .サービス開始日時 = DateAdd(DateInterval.Hour, 9, .サービス開始日時)

                                        ElseIf strs夜深 = "深" Then
                                            .サービス開始日時 = DateAdd(DateInterval.Hour, -9, .サービス開始日時)
                                        End If
                                        .サービス終了日時 = DateAdd(DateInterval.Minute, sub分, .サービス開始日時)
                                        .対象_サービスコード名称 = str基準 & str詳細
                                        .対象_サービスコード = Ver4対応_サービスコード.Getサービス名称からサービスコード( _
                                            fc.d日付関係.西暦YM_Int2Date月初(i作成年月), fc.ToInt(.対象_サービス種類, False), .対象_サービスコード名称)
                                        ' An unresolved name only asserts; the row is still saved
                                        ' with an empty code.
                                        If "" = .対象_サービスコード Then
                                            _Assert(False, .対象_サービス種類 & "　サービスコード取得不可 - " & .対象_サービスコード名称)
                                        End If
                                        ' 准 rows carry the assistant nurse qualification; all
                                        ' others carry the registered nurse one.
                                        .対象_13_資格者区分 = "00.正看護師"
                                        If "" <> str曜日列 Then .対象_13_資格者区分 = "01.准看護師"

                                        ' Each combination is saved as a single row here, unlike
                                        ' the rehabilitation method, which repeats ２超 rows.
                                        For Each ado As cAdo In New SelectAppend("T_予定管理_居宅週間", adoObj)
                                            ado.Append()
                                            l.SaveData_Ado(ado)
                                            ado.Update()
                                        Next
                                    End With

                                Next

                            Next
                        Next
                    Next

                Next
            Next

        Next

    End Sub
End Class
