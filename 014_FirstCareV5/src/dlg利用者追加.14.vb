' Generates batches of care recipients, each with insured-person data, a provisional monthly plan
' record and weekly schedule rows, for home rehabilitation (service type 14, or 64 when
' preventive) and for day care (service type 15). Each method nests cFor loops over fixed label
' arrays and builds a given name and its kana from the current loop indices. A name already found
' by find利用者By氏名 raises an assert and is skipped. Otherwise the recipient's records are written in
' order: basic record, insured-person info, monthly row, weekly rows. The ByRef base counter rises
' by 13 per created recipient and carries over from one call to the next. The progress dialog is
' optional.
Imports FCLib

Partial Public Class dlg利用者追加
    Inherits Form

    ''' <summary>
    ''' Creates 2×2 = 4 recipients. With for1 index 0 and for2 index 0 the given name is "１" with
    ''' kana "1ﾄﾞｳ0". Indices 0 and 1 give "１同" with kana "1ﾄﾞｳ1". Each recipient gets one 30-minute
    ''' Monday schedule row.
    ''' </summary>
    Private Sub create14_64_訪問リハスケジュール(ByVal adoObj As cAdo, ByVal i作成年月 As Integer,
                                               ByVal i事業所情報List() As cデータ_登録_事業所, ByRef io利用者連続登録時の基数 As Integer,
                                               ByVal i居宅介護支援事業所キャッシュ As cCashJigyosyo, ByVal is予防 As Boolean,
                                               ByVal i姓 As String, ByVal i姓_カナ As String, ByVal dlg As d請求計算_進行状況)

        ' Added to the ByRef base counter for each recipient actually created, so four new
        ' recipients advance it by 52.
        Dim サービス種類来たら増やす As Integer = 13
        Dim sv As Integer = 14 : If is予防 Then sv = 64
        Dim サービス名 As String = c請求_基本.Getサービス種類名称(sv, en.Getサービス種類名称_オプション.番号つき, False)

        ' kan数 and kana数 are read by the for1 index and sufKan数 by the for2 index, so they must
        ' match psn数 and suf数 in length. i事業所情報List is also read by the for1 index and needs at
        ' least two entries.
        Dim psn数 = New String() {"１", "２"}
        Dim suf数 = New String() {"", "同一"}
        Dim kan数 = New String() {"１", "２"}
        Dim kana数 = New String() {"1", "2"}
        Dim sufKan数 = New String() {"", "同"}

        If dlg IsNot Nothing Then
            dlg.pbar進行状況.Value = 0
            ' The progress maximum is the full product of the two loops, 2 × 2 = 4.
            dlg.Total利用者数 = psn数.Length * suf数.Length
            dlg.pbar進行状況.Maximum = dlg.Total利用者数
        End If

        '----------------------------------------------------------------------
        Dim ix = 0
        Dim for1 As New cFor(Of String)(psn数, cFor(Of String).en処理順.先頭から)
        For Each p As String In for1         '--------------------------------------
            '----------------------------------------------------------------------
            Dim for2 As New cFor(Of String)(suf数, cFor(Of String).en処理順.先頭から)
            For Each s1 As String In for2
                Dim s姓 As String = "", ka姓 As String = ""
                s姓 &= kan数(for1._pInt処理中Index)
                ka姓 &= kana数(for1._pInt処理中Index)
                If s1 <> "" Then s姓 &= sufKan数(for2._pInt処理中Index)
                ' Unlike the kanji name, the kana always gets "ﾄﾞｳ" plus the for2 index, even when
                ' the suffix label is empty.
                ka姓 &= "ﾄﾞｳ" & Format(for2._pInt処理中Index, "0")
                Dim r As cデータ_利用者_基本 = Nothing

                ' Only a name with no existing match is created; the Else branch skips the whole
                ' iteration.
                If find利用者By氏名(i姓, s姓) Is Nothing Then

                    r = New cデータ_利用者_基本
                    With r
                        .姓 = i姓
                        .名 = s姓
                        .姓_ﾌﾘｶﾞﾅ = i姓_カナ
                        .名_ﾌﾘｶﾞﾅ = ka姓
                        .性別 = "女性"
                        .生年月日 = DateJp.CDate("昭和5年6月1日")
                        .担当者コード_利用者 = mデータ_職員.SyokuinCode
                        ' The start date is the first of the target month shifted by -1 month
                        ' through 翌月または前月.
                        .サービス開始日 = fc.d日付関係.翌月または前月(fc.d日付関係.西暦YM_Int2Date月初(i作成年月), -1)
                    End With
                    s_create利用者基本情報(adoObj, r)
                    ' The counter is raised before it is passed on, so the first new recipient
                    ' receives the incoming base plus 13.
                    io利用者連続登録時の基数 += サービス種類来たら増やす

                    ' The care level depends only on is予防: "要支援２" for preventive, otherwise
                    ' "要介護２".
                    s_create被保険者証情報(adoObj, r.PK_利用者, False, IIf(is予防, "要支援２", "要介護２"),
                                        i居宅介護支援事業所キャッシュ, False, False,
                                        io利用者連続登録時の基数,
                                        False, False)
                    ' After the loops this field holds the key of the last recipient created, not
                    ' of every one.
                    mFK_利用者_新規追加後 = r.PK_利用者

                    If dlg IsNot Nothing Then
                        With dlg
                            ' Keeps the bar value from exceeding Maximum; an overrun only asserts.
                            If .pbar進行状況.Value + 1 > .pbar進行状況.Maximum Then
                                fc._Assert(False, "利用者カウンタ オーバー？")
                            Else
                                .pbar進行状況.Value += 1
                            End If
                            .Refresh()

                            .lblMsg.Text = サービス名 & "　" & r.姓 & " " & r.名 & " を作成中..."
                            .lblMsg.Refresh()
                            fc._DoEvents()
                        End With
                    End If
                Else
                    ' A skipped recipient advances neither the counter nor the progress bar, so
                    ' the bar can end below its maximum.
                    fc._Assert(False, "同一利用者が存在 - " & i姓 & " " & s姓)
                    Continue For
                End If

                ' The main key is "<recipient key>_<i作成年月>_0", so each recipient has exactly one
                ' monthly plan key for the month.
                Dim c月単位情報 = New c請求_月単位情報(r.PK_利用者, i作成年月)
                With c月単位情報
                    .PK_XXメイン = r.PK_利用者 & "_" & i作成年月 & "_0"
                    .XX_状態 = "暫定"
                    .ケアプラン_担当者コード = mデータ_職員.SyokuinCode
                    .ケアプラン_担当者名 = mデータ_職員.氏名
                    .ケアプラン_専門員番号 = mデータ_職員.SenmonCode

                    ' The monthly record is written in the appended row through adoObj, as a
                    ' planned plan.
                    For Each a As cAdo In New SelectAppend("T_予定管理_月単位情報", adoObj)
                        a.Append()
                        .SaveData_Ado(adoObj, en.プランまたは実績.予定プラン)
                    Next            '－－－－－－－－－－－－－－－－－－－－－－－－－
                End With

                Dim c週間 = New c週間DB_データ
                With c週間
                    ._対象年月 = i作成年月
                    .更新キー = Guid.NewGuid.ToString
                    ' ix is not reset per recipient, so weekly keys keep counting across the whole
                    ' call: 0001 for the first recipient, 0002 for the second, and so on.
                    ix += 1
                    .FK_利用者 = r.PK_利用者
                    .FK_プラン_メイン = c月単位情報.PK_XXメイン
                    .PK_プラン_居宅週間 = .FK_プラン_メイン & "_" & Format(ix, "0000")
                    ' Recipients under psn数 "１" use office 0 and those under "２" use office 1.
                    .FK_サービス事業所 = i事業所情報List(for1._pInt処理中Index).PK_サービス事業者
                    .対象_サービス種類 = サービス名

                    Dim サービス提供の名称 As String = "訪問リハビリ" & p

                    ' The code name becomes, for example, "訪問リハビリ２・同一" or, when preventive,
                    ' "予防訪問リハ２・同一".
                    If is予防 Then サービス提供の名称 = "予防訪問リハ" & p
                    Dim sub名 As String = ""
                    If s1 <> "" Then sub名 &= "・" & s1

                    Dim 身体は後で変えるかも As Integer = 0
                    .対象_曜日 = "月曜日"
                    .サービス開始日時 = DateJp.CDate("2099-01-01 9:00")
                    ' The end time is the start plus 30 minutes, so the slot runs 9:00–9:30.
                    .サービス終了日時 = DateAdd(DateInterval.Minute, 30, .サービス開始日時)
                    .対象_サービスコード名称 = サービス提供の名称 & sub名
                    ' The service code is looked up by the first day of the target month, the
                    ' numeric service type parsed from サービス名, and the composed name.
                    .対象_サービスコード = Ver4対応_サービスコード.Getサービス名称からサービスコード(fc.d日付関係.西暦YM_Int2Date月初(i作成年月), fc.ToInt(.対象_サービス種類, False), .対象_サービスコード名称)
                    ' An empty code only asserts; the row is still saved with an empty code.
                    If .対象_サービスコード = "" Then fc._Assert(False, .対象_サービス種類 & "　サービスコード取得不可 - " & .対象_サービスコード名称)
                    ' Unlike the monthly save, this row is filled from the appended cAdo and
                    ' committed with Update.
                    For Each a As cAdo In New SelectAppend("T_予定管理_居宅週間", adoObj)
                        a.Append()
                        .SaveData_Ado(a)
                        a.Update()
                    Next
                End With
                '----------------------------------------------------------------------
            Next
        Next
    End Sub
    ''' <summary>
    ''' Creates day-care recipients for every combination of 5 types, 3 prefixes and 5 levels. The
    ''' type "療" is limited to level "１", giving 4×3×5 + 3 = 63 recipients. Each gets 7 weekly rows,
    ''' or 2 for "療".
    ''' </summary>
    Private Sub create15_通所介護スケジュール(ByVal adoObj As cAdo, ByVal i作成年月 As Integer,
                                               ByVal i事業所情報List() As cデータ_登録_事業所, ByRef io利用者連続登録時の基数 As Integer,
                                               ByVal i居宅介護支援事業所キャッシュ As cCashJigyosyo,
                                               ByVal i姓 As String, ByVal i姓_カナ As String, ByVal dlg As d請求計算_進行状況)
        Dim サービス種類来たら増やす As Integer = 13

        ' syu数/syu漢数/shiKaigo数 share the for1 index, pref数/pref漢数 share the for2 index, and
        ' rome数/rome漢数 share the for3 index. i事業所情報List must hold five entries for the for1 index.
        Dim syu数 = New String() {"Ⅰ", "Ⅱ", "Ⅲ", "Ⅳ", "療"}
        Dim pref数 = New String() {"", "定超", "人欠"}
        Dim rome数 = New String() {"１", "２", "３", "４", "５"}
        Dim weekNo数 = New String() {"時減", "１", "２", "３", "延１", "延２", "延３"}

        Dim syu漢数 = New String() {"Ⅰ", "Ⅱ", "Ⅲ", "Ⅳ", "療"}
        Dim shiKaigo数 = New String() {"11", "12", "13", "14", "15"}
        Dim pref漢数 = New String() {"", "超", "欠"}
        Dim rome漢数 = New String() {"１", "２", "３", "４", "５"}

        If dlg IsNot Nothing Then
            dlg.pbar進行状況.Value = 0
            ' Matches the skip rule below: only one level per prefix counts for the last type,
            ' "療".
            dlg.Total利用者数 = (syu数.Length - 1) * pref数.Length * rome数.Length + pref数.Length
            dlg.pbar進行状況.Maximum = dlg.Total利用者数
        End If

        '----------------------------------------------------------------------
        Dim ix As Integer = 0
        Dim sv As Integer = 15
        Dim サービス名 As String = c請求_基本.Getサービス種類名称(sv, en.Getサービス種類名称_オプション.番号つき, False)

        Dim for1 As New cFor(Of String)(syu数, cFor(Of String).en処理順.先頭から)
        For Each s1 As String In for1
            '--------------------------------------
            Dim for2 As New cFor(Of String)(pref数, cFor(Of String).en処理順.先頭から)
            For Each s2 As String In for2
                '--------------------------------------
                Dim for3 As New cFor(Of String)(rome数, cFor(Of String).en処理順.先頭から)
                For Each s3 As String In for3
                    ' For "療" only level "１" is kept, so three "療" recipients are created, one per
                    ' prefix.
                    If s1 = "療" AndAlso s3 <> "１" Then
                        Continue For
                    End If

                    Dim kana, kan As String
                    kan = "" : kana = ""
                    ' Example: for1 index 0, for2 index 1, for3 index 2 gives kana "ｹﾞﾝ111ｶ2" and
                    ' name "Ⅰ３超".
                    kana &= "ｹﾞﾝ" & for2._pInt処理中Index : kana &= shiKaigo数(for1._pInt処理中Index)
                    kana &= "ｶ" & for3._pInt処理中Index : kan &= syu漢数(for1._pInt処理中Index)
                    ' rome数 holds no empty entry, so the level is always appended; the prefix is
                    ' appended only when non-empty.
                    If s3 <> "" Then kan &= rome漢数(for3._pInt処理中Index)
                    If s2 <> "" Then kan &= pref漢数(for2._pInt処理中Index)

                    Dim r As cデータ_利用者_基本 = Nothing

                    If find利用者By氏名(i姓, kan) Is Nothing Then

                        r = New cデータ_利用者_基本
                        With r
                            .姓 = i姓
                            .名 = kan
                            .姓_ﾌﾘｶﾞﾅ = i姓_カナ
                            .名_ﾌﾘｶﾞﾅ = kana
                            .性別 = "女性"
                            .生年月日 = DateJp.CDate("昭和5年6月1日")
                            .担当者コード_利用者 = mデータ_職員.SyokuinCode
                            .サービス開始日 = fc.d日付関係.翌月または前月(fc.d日付関係.西暦YM_Int2Date月初(i作成年月), -1)
                        End With
                        s_create利用者基本情報(adoObj, r)
                        io利用者連続登録時の基数 += サービス種類来たら増やす

                        ' The care level follows the level label, e.g. "要介護３", so every "療"
                        ' recipient is "要介護１".
                        s_create被保険者証情報(adoObj, r.PK_利用者, False, "要介護" & s3,
                                            i居宅介護支援事業所キャッシュ, False, False,
                                            io利用者連続登録時の基数,
                                            False, False)
                        mFK_利用者_新規追加後 = r.PK_利用者

                        If dlg IsNot Nothing Then
                            With dlg
                                If .pbar進行状況.Value + 1 > .pbar進行状況.Maximum Then
                                    fc._Assert(False, "利用者カウンタ オーバー？")
                                Else
                                    .pbar進行状況.Value += 1
                                End If
                                .Refresh()

                                .lblMsg.Text = サービス名 & "　" & r.姓 & " " & r.名 & " を作成中..."
                                .lblMsg.Refresh()
                                fc._DoEvents()
                            End With
                        End If
                    Else
                        fc._Assert(False, "同一利用者が存在 - " & i姓 & " " & kan)
                        Continue For
                    End If

                    Dim c月単位情報 = New c請求_月単位情報(r.PK_利用者, i作成年月)
                    With c月単位情報
                        .PK_XXメイン = r.PK_利用者 & "_" & i作成年月 & "_0"
                        .XX_状態 = "暫定"
                        .ケアプラン_担当者コード = mデータ_職員.SyokuinCode
                        .ケアプラン_担当者名 = mデータ_職員.氏名
                        .ケアプラン_専門員番号 = mデータ_職員.SenmonCode

                        For Each a As cAdo In New SelectAppend("T_予定管理_月単位情報", adoObj)
                            a.Append()
                            .SaveData_Ado(adoObj, en.プランまたは実績.予定プラン)
                        Next            '－－－－－－－－－－－－－－－－－－－－－－－－－
                    End With

                    ' For ordinary types all seven labels produce rows; "療" keeps only "１" and
                    ' "２". Over the full run ix reaches 60×7 + 3×2 = 426.
                    Dim for4 As New cFor(Of String)(weekNo数, cFor(Of String).en処理順.先頭から)
                    For Each s4 As String In for4      '--------------------------------------
                        If s1 = "療" Then
                            If s4 <> "１" AndAlso s4 <> "２" Then
                                Continue For
                            End If
                        End If
                        '--------------------------------------
                        Dim c週間 = New c週間DB_データ
                        With c週間
                            ._対象年月 = i作成年月
                            .更新キー = Guid.NewGuid.ToString
                            ix += 1
                            .FK_利用者 = r.PK_利用者
                            .FK_プラン_メイン = c月単位情報.PK_XXメイン
                            .PK_プラン_居宅週間 = .FK_プラン_メイン & "_" & Format(ix, "0000")
                            .FK_サービス事業所 = i事業所情報List(for1._pInt処理中Index).PK_サービス事業者
                            ' Both additions are copied from the office chosen by the type index,
                            ' so each type is tied to one office's settings.
                            .対象_XX_サービス提供体制強化加算 = i事業所情報List(for1._pInt処理中Index).詳細_通所介護_サービス提供体制強化加算
                            .対象_XX_介護職員処遇改善加算 = i事業所情報List(for1._pInt処理中Index).詳細_通所介護_介護職員処遇改善加算

                            .対象_サービス種類 = サービス名

                            Dim サービス提供の名称 As String = "通所介護" & s1
                            Dim sub名 As String = ""

                            '--------------------------------------
                            .対象_曜日 = "月曜日"
                            .サービス開始日時 = DateJp.CDate("2099-01-01 9:00")
                            ' The prefix suffix is added before any length suffix, so sub名 reads
                            ' e.g. "・定超・延２".
                            If s2 <> "" Then sub名 &= "・" & s2
                            ' "療" rows ignore the level: "療養通所介護１" runs Monday for 355 minutes
                            ' (9:00–14:55), and "療養通所介護２" runs Tuesday for 475 minutes
                            ' (9:00–16:55).
                            If s1 = "療" Then
                                サービス提供の名称 = "療養通所介護" & s4
                                If s4 = "１" Then
                                    .対象_曜日 = "月曜日"
                                    .サービス終了日時 = DateAdd(DateInterval.Minute, 355, .サービス開始日時)
                                ElseIf s4 = "２" Then
                                    .対象_曜日 = "火曜日"
                                    .サービス終了日時 = DateAdd(DateInterval.Minute, 475, .サービス開始日時)
                                End If
                            Else
                                ' Ordinary rows take a length digit and then the level. Example:
                                ' type Ⅱ, prefix "定超", level ４, label "延２" gives "通所介護Ⅱ３４・定超・延２",
                                ' on Saturday from 9:00 to 19:55 (655 minutes).
                                If s4 = "時減" Then
                                    サービス提供の名称 &= "１"
                                    sub名 &= "・" & s4
                                    .対象_曜日 = "月曜日"
                                    .サービス終了日時 = DateAdd(DateInterval.Minute, 175, .サービス開始日時)
                                ElseIf s4 = "延１" Then
                                    サービス提供の名称 &= "３"
                                    sub名 &= "・" & s4
                                    .対象_曜日 = "金曜日"
                                    .サービス終了日時 = DateAdd(DateInterval.Minute, 595, .サービス開始日時)
                                ElseIf s4 = "延２" Then
                                    サービス提供の名称 &= "３"
                                    sub名 &= "・" & s4
                                    .対象_曜日 = "土曜日"
                                    .サービス終了日時 = DateAdd(DateInterval.Minute, 655, .サービス開始日時)
                                ElseIf s4 = "延３" Then
                                    サービス提供の名称 &= "３"
                                    sub名 &= "・" & s4
                                    .対象_曜日 = "日曜日"
                                    .サービス終了日時 = DateAdd(DateInterval.Minute, 715, .サービス開始日時)
                                ElseIf s4 = "１" Then
                                    サービス提供の名称 &= s4
                                    .対象_曜日 = "火曜日"
                                    .サービス終了日時 = DateAdd(DateInterval.Minute, 295, .サービス開始日時)
                                ElseIf s4 = "２" Then
                                    サービス提供の名称 &= s4
                                    .対象_曜日 = "水曜日"
                                    .サービス終了日時 = DateAdd(DateInterval.Minute, 415, .サービス開始日時)
                                ElseIf s4 = "３" Then
                                    サービス提供の名称 &= s4
                                    .対象_曜日 = "木曜日"
                                    .サービス終了日時 = DateAdd(DateInterval.Minute, 535, .サービス開始日時)
                                End If
                                サービス提供の名称 &= s3
                            End If

                            ' The full code name is what the service code lookup below must match;
                            ' an unmatched name leaves the code empty.
                            .対象_サービスコード名称 = サービス提供の名称 & sub名
                            .対象_サービスコード = Ver4対応_サービスコード.Getサービス名称からサービスコード(fc.d日付関係.西暦YM_Int2Date月初(i作成年月), fc.ToInt(.対象_サービス種類, False), .対象_サービスコード名称)
                            If .対象_サービスコード = "" Then fc._Assert(False, .対象_サービス種類 & "　サービスコード取得不可 - " & .対象_サービスコード名称)
                            ' Each label pass appends and commits one weekly row with its own
                            ' ix-based key.
                            For Each a As cAdo In New SelectAppend("T_予定管理_居宅週間", adoObj)
                                a.Append()
                                .SaveData_Ado(a)
                                a.Update()
                            Next
                        End With
                        '----------------------------------------------------------------------
                    Next
                Next
            Next
        Next

    End Sub

End Class
