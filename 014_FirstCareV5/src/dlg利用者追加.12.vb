' Generates test recipients and their plan data for two service types, writing each record
' straight to the tables through cAdo. Each routine first checks find利用者By氏名, and a name already
' present is skipped with an assertion. Otherwise it creates the recipient's basic record,
' advances the caller's ByRef counter io利用者連続登録時の基数 by 13 before the insurance card is written,
' and stores the new key in mFK_利用者_新規追加後. Only then does it write a monthly plan header keyed
' "<recipient>_<yyyymm>_0", which is the parent key for the schedule rows. Each service code name
' is resolved to a code for the month's first day, and an empty result raises an assertion; the
' optional progress dialog is reset at the start and stepped once per created recipient.
Imports FCLib

Partial Public Class dlg利用者追加
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Creates one type-62 recipient named i姓 二郎 with a 要支援２ card, then eight weekly rows, one for
    ''' each on/off mix of the 職員, 部分浴 and 同一 additions. It needs mデータ_職員 set, because its codes
    ''' fill the recipient and the plan header. It also needs at least one entry in i事業所情報List,
    ''' whose first entry supplies the office key and the 処遇改善 setting.
    ''' </summary>
    Private Sub create62_予防訪問入浴スケジュール(ByVal adoObj As cAdo, ByVal i作成年月 As Integer, _
ByVal i事業所情報List() As cデータ_登録_事業所, ByRef io利用者連続登録時の基数 As Integer, ByVal i居宅介護支援事業所キャッシュ As cCashJigyosyo, _
ByVal i姓 As String, ByVal i姓_カナ As String, ByVal dlg As d請求計算_進行状況)

        ' Step added to the caller's running counter for each recipient created.
        Dim i基数 As Integer = 13

        ' Each pair is off/on for one addition, and the empty entry means the addition is absent,
        ' so the three nested loops below visit 2×2×2 = 8 combinations.
        Dim s加算_職員() As String = {"", "職員"}
        Dim s加算_部分浴() As String = {"", "部分浴"}
        Dim s加算_同一() As String = {"", "同一"}

        Dim iサービス種類 As Integer
        Dim iサービスコード名称 As String

        Dim o利用者 As cデータ_利用者_基本

        Dim oDB As c請求_月単位情報

        Dim s加算_同() As String = {"", "同"}
        Dim s加算_21() As String = {"", "21"}

        ' Only one recipient is made here, so the bar's maximum is 1.
        If dlg IsNot Nothing Then
            dlg.pbar進行状況.Value = 0
            dlg.Total利用者数 = 1
            dlg.pbar進行状況.Maximum = dlg.Total利用者数
        End If
        iサービス種類 = 62
        ' Numbered type name; it is stored on each row and, through fc.ToInt, also supplies the
        ' type number for the service code lookup.
        Dim sサービス種類名称 As String = c請求_基本.Getサービス種類名称(iサービス種類, en.Getサービス種類名称_オプション.番号つき, False)

        ' o利用者 is assigned only when no recipient with this surname and given name exists yet. The
        ' code below reads o利用者.PK_利用者, so an existing recipient ends this routine.
        o利用者 = Nothing
        Dim i名_秒速_特定利用者専用 As String = "二郎"
        If find利用者By氏名(i姓, i名_秒速_特定利用者専用) Is Nothing Then
            o利用者 = New cデータ_利用者_基本()
            With o利用者
                .姓 = i姓
                .名 = i名_秒速_特定利用者専用
                .姓_ﾌﾘｶﾞﾅ = i姓_カナ
                .名_ﾌﾘｶﾞﾅ = "ｼﾞﾛｳ"""
                .性別 = "男性"
                .生年月日 = DateJp.CDate("昭和5年5月12日")
                .担当者コード_利用者 = mデータ_職員.SyokuinCode
                ' Service start is the first day of the month before i作成年月, e.g. 202404 gives the
                ' first of March 2024.
                .サービス開始日 = fc.d日付関係.翌月または前月(fc.d日付関係.西暦YM_Int2Date月初(i作成年月), -1)
            End With
            s_create利用者基本情報(adoObj, o利用者)
            ' The counter is advanced before the insurance card is written, so s_create被保険者証情報
            ' receives the already-incremented value.
            io利用者連続登録時の基数 = io利用者連続登録時の基数 + i基数

            s_create被保険者証情報(adoObj, o利用者.PK_利用者, False, "要支援２", _
            i居宅介護支援事業所キャッシュ, False, False, io利用者連続登録時の基数, False, False)

            Me.mFK_利用者_新規追加後 = o利用者.PK_利用者

            If dlg IsNot Nothing Then
                With dlg
                    .pbar進行状況.Value += 1
                    .Refresh()
                    .lblMsg.Text = sサービス種類名称 & "　" & o利用者.姓 & " " & o利用者.名 & " を作成中..."
                    .lblMsg.Refresh()
                    fc._DoEvents()
                End With
            End If
        Else
            fc._Assert(False, "同一利用者が存在 - " & i姓 & " " & i名_秒速_特定利用者専用)
            Exit Sub
        End If

        ' Plan header for this recipient and month; its key, e.g. "<PK>_202404_0", becomes
        ' FK_プラン_メイン of every weekly row below.
        oDB = New c請求_月単位情報(o利用者.PK_利用者, i作成年月)
        With oDB
            .PK_XXメイン = o利用者.PK_利用者 & "_" & i作成年月 & "_0"
            .XX_状態 = "暫定"
            .ケアプラン_担当者コード = mデータ_職員.SyokuinCode
            .ケアプラン_担当者名 = mデータ_職員.氏名
            .ケアプラン_専門員番号 = mデータ_職員.SenmonCode
            ' Appends a row in T_予定管理_月単位情報 and writes the header through SaveData_Ado with the
            ' plan (計画) flag.
            For Each oADO As cAdo In New SelectAppend("T_予定管理_月単位情報", adoObj)
                oADO.Append()
                .SaveData_Ado(adoObj, FCLib.en.プランまたは実績.計画)
            Next
        End With

        Dim oSyobunta As c週間DB_データ

        ' Numbers the weekly rows 1 to 8; Format pads it to four digits, so keys end _0001 through
        ' _0008.
        Dim iDts As Integer = 0

        For Each tl As String In New cFor(Of String)(s加算_職員, cFor(Of String).en処理順.先頭から)
            For Each t曜日 As String In New cFor(Of String)(s加算_部分浴, cFor(Of String).en処理順.先頭から)
                For Each t学科 As String In New cFor(Of String)(s加算_同一, cFor(Of String).en処理順.先頭から)

                    Dim s加算 As String = ""

                    ' Builds the suffix in the fixed order tl, t曜日, t学科, e.g. tl and t学科 set give
                    ' "・職員・同一".
                    If tl <> "" Then s加算 &= "・" & tl
                    If t曜日 <> "" Then s加算 &= "・" & t曜日
                    If t学科 <> "" Then s加算 &= "・" & t学科

                    '-----------------
                    '１．スケジュール
                    oSyobunta = New c週間DB_データ
                    With oSyobunta
                        ._対象年月 = i作成年月
                        .更新キー = Guid.NewGuid.ToString

                        iDts += 1
                        .FK_利用者 = o利用者.PK_利用者
                        .FK_プラン_メイン = oDB.PK_XXメイン
                        .PK_プラン_居宅週間 = .FK_プラン_メイン & "_" & Format(iDts, "0000")

                        .FK_サービス事業所 = i事業所情報List(0).PK_サービス事業者

                        .対象_XX_介護職員処遇改善加算 = i事業所情報List(0).詳細_介護予防訪問入浴_介護職員処遇改善加算

                        .対象_サービス種類 = sサービス種類名称

                        ' The weekday follows the first addition that is on, in the order tl, t曜日,
                        ' t学科; with none on it stays Monday.
                        .対象_曜日 = "月曜日"
                        If tl <> "" Then
                            .対象_曜日 = "火曜日"
                            .サービス開始日時 = DateAdd(DateInterval.Hour, 2, .サービス開始日時)
                        ElseIf t曜日 <> "" Then
                            .対象_曜日 = "水曜日"
                        ElseIf t学科 <> "" Then
                            .対象_曜日 = "木曜日"
                        End If

                        ' Start is fixed at 9:00 on a placeholder date and pushed 2 hours for each
                        ' addition that is on, so all three on gives 15:00; the end is one hour
                        ' later.
                        .サービス開始日時 = DateJp.CDate("2099-01-01 9:00")
                        If tl <> "" Then
                            .サービス開始日時 = DateAdd(DateInterval.Hour, 2, .サービス開始日時)
                        End If
                        If t曜日 <> "" Then
                            .サービス開始日時 = DateAdd(DateInterval.Hour, 2, .サービス開始日時)
                        End If
                        If t学科 <> "" Then
                            .サービス開始日時 = DateAdd(DateInterval.Hour, 2, .サービス開始日時)
                        End If

                        .サービス終了日時 = DateAdd(DateInterval.Hour, 1, .サービス開始日時)

                        ' Code name is the base name plus the suffix, e.g. "予防訪問入浴・部分浴". It must
                        ' match a name known to Getサービス名称からサービスコード for that month, or the code
                        ' comes back empty and an assertion fires.
                        iサービスコード名称 = "予防訪問入浴"
                        iサービスコード名称 &= s加算

                        .対象_サービスコード名称 = iサービスコード名称

                        .対象_サービスコード = Ver4対応_サービスコード.Getサービス名称からサービスコード _
                        (fc.d日付関係.西暦YM_Int2Date月初(i作成年月), fc.ToInt(.対象_サービス種類, False), .対象_サービスコード名称)

                        If .対象_サービスコード = "" Then
                            fc._Assert(False, .対象_サービス種類 & "　サービスコード取得不可 - " & .対象_サービスコード名称)
                        End If

                    End With

                    ' Each row is copied into a fresh object before being written; Append,
                    ' SaveData_Ado, Update is the insert order used here.
                    For Each oADO As cAdo In New SelectAppend("T_予定管理_居宅週間", adoObj)

                        Dim oSyobunta2 As New c週間DB_データ
                        oSyobunta2.Clone(oSyobunta)

                        oADO.Append()
                        oSyobunta2.SaveData_Ado(oADO)
                        oADO.Update()
                    Next

                Next
            Next
        Next

        Exit Sub


    End Sub

    ''' <summary>
    ''' Creates eight 定期巡回 visiting-nursing recipients, one per mix of three choices: nurse grade
    ''' (blank or 准), care level (１ or ５), and option (blank for a weekly row, 日割 for a one-day
    ''' monthly block). It has the same preconditions as the type-62 routine: mデータ_職員 set and a
    ''' first entry in i事業所情報List.
    ''' </summary>
    Private Sub create13_訪問看護_定期巡回専用(ByVal adoObj As cAdo, ByVal i作成年月 As Integer, _
ByVal i事業所情報List() As cデータ_登録_事業所, ByRef io利用者連続登録時の基数 As Integer, ByVal i居宅介護支援事業所キャッシュ As cCashJigyosyo, _
ByVal i姓 As String, ByVal i姓_カナ As String, ByVal dlg As d請求計算_進行状況)

        Dim s13_基本() As String = {"", "准"}
        Dim s13_状態() As String = {"１", "５"}

        Dim i基数 As Integer = 13

        Dim o利用者 As cデータ_利用者_基本

        Dim oSyobunta As c週間DB_データ
        Dim o月間Block As c月間DB_データ

        Dim oDB As c請求_月単位情報

        Dim s13_基本名称() As String = {"", "准"}
        Dim s13_状態名称() As String = {"１", "５"}
        Dim s13_オプション() As String = {"", "日割"}

        ' Both prorating days are 1, so a 日割 block covers only the first day of the month.
        Dim i日割開始日 As Integer = 1
        Dim i日割終了日 As Integer = 1

        If dlg IsNot Nothing Then
            dlg.pbar進行状況.Value = 0
            ' Product of the three array lengths, 8, one per recipient.
            dlg.Total利用者数 = s13_基本.Length * s13_状態.Length * s13_オプション.Length '個別作成利用者数
            dlg.pbar進行状況.Maximum = dlg.Total利用者数
        End If


        ' Running number for weekly keys, shared across all recipients and incremented before use.
        ' The first weekly row ends _2001, and the four weekly combinations get 2001 to 2004 when
        ' none is skipped.
        Dim iCount As Integer = 2000
        Dim iサービス種類Int As Integer = 13
        Dim iサービス種類String As String = c請求_基本.Getサービス種類名称(iサービス種類Int, en.Getサービス種類名称_オプション.番号つき, False)
        Dim o基本For As New cFor(Of String)(s13_基本, cFor(Of String).en処理順.先頭から)
        For Each s_基本 As String In o基本For
            Dim o状態For As New cFor(Of String)(s13_状態, cFor(Of String).en処理順.先頭から)
            For Each s_状態 As String In o状態For
                Dim oオプションFor As New cFor(Of String)(s13_オプション, cFor(Of String).en処理順.先頭から)
                For Each s_オプション As String In oオプションFor
                    ' Given name and kana both encode the combination. The kana uses the loop
                    ' positions: 日割, 准 and ５ give "ﾜﾋ1ｼﾞ1ｶ1". The name appends 日, 准 and the level
                    ' after 定, giving "定日准５", while the all-first mix gives "ﾜﾋ0ｼﾞ0ｶ0" and "定１".
                    Dim s利用者名_末尾 As String = ""
                    Dim s利用者名_前 As String = "ﾜ"
                    s利用者名_前 &= "ﾋ" & oオプションFor._pInt処理中Index
                    s利用者名_前 &= "ｼﾞ" & o基本For._pInt処理中Index
                    s利用者名_前 &= "ｶ" & o状態For._pInt処理中Index
                    If s_オプション <> "" Then s利用者名_末尾 &= (New String() {"", "日"})(oオプションFor._pInt処理中Index)
                    If s_基本 <> "" Then s利用者名_末尾 &= s13_基本名称(o基本For._pInt処理中Index)
                    If s_状態 <> "" Then s利用者名_末尾 &= s13_状態名称(o状態For._pInt処理中Index)

                    s利用者名_末尾 = "定" & s利用者名_末尾

                    o利用者 = Nothing

                    If find利用者By氏名(i姓, s利用者名_末尾) Is Nothing Then

                        o利用者 = New cデータ_利用者_基本()
                        With o利用者
                            .姓 = i姓
                            .名 = s利用者名_末尾
                            .姓_ﾌﾘｶﾞﾅ = i姓_カナ
                            .名_ﾌﾘｶﾞﾅ = s利用者名_前
                            .性別 = "男性"
                            .生年月日 = DateJp.CDate("昭和5年3月1日")
                            .担当者コード_利用者 = mデータ_職員.SyokuinCode
                            .サービス開始日 = fc.d日付関係.翌月または前月(fc.d日付関係.西暦YM_Int2Date月初(i作成年月), -1)
                            .定期巡回の利用者 = True
                        End With
                        s_create利用者基本情報(adoObj, o利用者)
                        io利用者連続登録時の基数 = io利用者連続登録時の基数 + i基数

                        ' Care level on the card follows the state: 要介護１ or 要介護５.
                        s_create被保険者証情報(adoObj, o利用者.PK_利用者, False, "要介護" & s_状態, _
                        i居宅介護支援事業所キャッシュ, False, False, io利用者連続登録時の基数, False, False)

                        Me.mFK_利用者_新規追加後 = o利用者.PK_利用者

                        If dlg IsNot Nothing Then
                            With dlg
                                ' Guard keeps the bar within its maximum of 8; an extra step
                                ' raises an assertion instead of setting an out-of-range value.
                                If .pbar進行状況.Value + 1 > .pbar進行状況.Maximum Then
                                    fc._Assert(False, "利用者カウンタ オーバー？")
                                Else
                                    .pbar進行状況.Value += 1
                                End If
                                .Refresh()
                                .lblMsg.Text = _
                                iサービス種類String & _
                                "(定期巡回)　" & o利用者.姓 & " " & o利用者.名 & " を作成中..."
                                .lblMsg.Refresh()
                                fc._DoEvents()
                            End With
                        End If
                    Else
                        ' An existing name skips only this combination; the loops move to the next
                        ' one and no plan data is written for it.
                        fc._Assert(False, "同一利用者が存在 - " & i姓 & " " & s利用者名_末尾)
                        Continue For
                    End If

                    ' Same plan header as in the type-62 routine, one per created recipient.
                    oDB = New c請求_月単位情報(o利用者.PK_利用者, i作成年月)
                    With oDB
                        .PK_XXメイン = o利用者.PK_利用者 & "_" & i作成年月 & "_0"
                        .XX_状態 = "暫定"
                        .ケアプラン_担当者コード = mデータ_職員.SyokuinCode
                        .ケアプラン_担当者名 = mデータ_職員.氏名
                        .ケアプラン_専門員番号 = mデータ_職員.SenmonCode
                        For Each oADO As cAdo In New SelectAppend("T_予定管理_月単位情報", adoObj)
                            oADO.Append()
                            .SaveData_Ado(adoObj, FCLib.en.プランまたは実績.計画)
                        Next
                    End With

                    ' 日割 combinations get a monthly block instead of a weekly row.
                    If s_オプション <> "" Then
                        '月間作成
                        o月間Block = New c月間DB_データ
                        With o月間Block
                            .更新キー = Guid.NewGuid.ToString
                            .FK_XXメイン = oDB.PK_XXメイン
                            .FK_利用者 = o利用者.PK_利用者

                            .FK_サービス事業所 = i事業所情報List(0).PK_サービス事業者
                            .対象_サービス種類 = iサービス種類String

                            .対象_XX_日割開始日 = i日割開始日
                            .対象_XX_日割終了日 = i日割終了日
                            .FK_サービス事業所 = i事業所情報List(0).PK_サービス事業者

                            .対象_XX_サービス提供体制強化加算 = i事業所情報List(0).詳細_訪問看護_サービス提供体制強化加算

                            ' Runs from 9:00 to 11:00 on the first day of i作成年月.
                            .サービス開始日時 = DateJp.CDate(fc.d日付関係.西暦YMD(fc.d日付関係.西暦YM_Int2Date月初(i作成年月)) & " 9:00")
                            .サービス終了日時 = DateAdd(DateInterval.Hour, 2, .サービス開始日時)

                            ' Name grows as 定期巡回訪看, then ・准１ for 准, then ・介５ for level ５ (level １
                            ' adds nothing), then ・日割; e.g. 准 with ５ gives 定期巡回訪看・准１・介５・日割.
                            .対象_サービスコード名称 = "定期巡回訪看"

                            If s_基本 <> "" Then .対象_サービスコード名称 &= "・" & s_基本 & "１"
                            If s_状態 = "５" Then .対象_サービスコード名称 &= "・介５"
                            .対象_サービスコード名称 &= "・日割"

                            .対象_サービスコード = Ver4対応_サービスコード.Getサービス名称からサービスコード _
                            (fc.d日付関係.西暦YM_Int2Date月初(i作成年月), fc.ToInt(.対象_サービス種類, False), .対象_サービスコード名称)
                            If .対象_サービスコード = "" Then
                                fc._Assert(False, .対象_サービス種類 & "　サービスコード取得不可 - " & .対象_サービスコード名称)
                            End If

                            .対象_13_サービス種別 = en.enumToString(en.訪問看護_定期巡回用サービス種別.訪問, True)

                            ' Qualification follows the grade: blank gives 00.正看護師 and 准 gives
                            ' 01.准看護師.
                            .対象_13_資格者区分 = "00.正看護師"
                            If s_基本 <> "" Then
                                .対象_13_資格者区分 = "01.准看護師"
                            End If

                            ' Monthly blocks go to T_予定管理_居宅月間 with the plan flag; weekly rows
                            ' below go to T_予定管理_居宅週間.
                            For Each oADO As cAdo In New SelectAppend("T_予定管理_居宅月間", adoObj)
                                oADO.Append()
                                o月間Block.SaveData_Ado(oADO, FCLib.en.プランまたは実績.計画)
                                oADO.Update()
                            Next
                        End With

                    Else
                        '週間作成
                        oSyobunta = New c週間DB_データ()
                        With oSyobunta
                            ._対象年月 = i作成年月
                            .更新キー = Guid.NewGuid.ToString

                            iCount += 1
                            .FK_利用者 = o利用者.PK_利用者
                            .FK_プラン_メイン = oDB.PK_XXメイン
                            .PK_プラン_居宅週間 = .FK_プラン_メイン & "_" & Format(iCount, "0000")

                            .FK_サービス事業所 = i事業所情報List(0).PK_サービス事業者

                            .対象_XX_サービス提供体制強化加算 = i事業所情報List(0).詳細_訪問看護_サービス提供体制強化加算

                            .対象_サービス種類 = iサービス種類String

                            ' Same naming rule as the monthly block without ・日割, so the 正看護師 row
                            ' at level １ uses plain 定期巡回訪看.
                            Dim s項目 As String = "定期巡回訪看"
                            Dim S加算サービス名変換 As String = ""
                            If s_基本 <> "" Then
                                S加算サービス名変換 &= "・" & s_基本 & "１"
                            End If
                            If s_状態 = "５" Then
                                S加算サービス名変換 &= "・介５"
                            End If

                            ' Weekly rows sit on Monday, 9:00 to 10:00 of the fixed placeholder
                            ' date.
                            .対象_曜日 = "月曜日"
                            .サービス開始日時 = DateJp.CDate("2099-01-01 9:00")
                            .サービス終了日時 = DateAdd(DateInterval.Hour, 1, .サービス開始日時)

                            .対象_サービスコード名称 = s項目 & S加算サービス名変換
                            .対象_サービスコード = Ver4対応_サービスコード.Getサービス名称からサービスコード _
                            (fc.d日付関係.西暦YM_Int2Date月初(i作成年月), fc.ToInt(.対象_サービス種類, False), .対象_サービスコード名称)
                            If .対象_サービスコード = "" Then
                                fc._Assert(False, .対象_サービス種類 & "(定期巡回)　サービスコード取得不可 - " & .対象_サービスコード名称)
                            End If

                            .対象_13_サービス種別 = en.enumToString(en.訪問看護_定期巡回用サービス種別.訪問, True)

                            .対象_13_資格者区分 = "00.正看護師"
                            If s_基本 <> "" Then
                                .対象_13_資格者区分 = "01.准看護師"
                            End If

                            For Each oADO As cAdo In New SelectAppend("T_予定管理_居宅週間", adoObj)
                                oADO.Append()
                                oSyobunta.SaveData_Ado(oADO)
                                oADO.Update()
                            Next

                        End With

                    End If
                Next
            Next
        Next


        Exit Sub

    End Sub
End Class
