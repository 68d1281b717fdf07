' Creates test users for service type 71 (night-visit care), one for each mix of plan (Ⅰ/Ⅱ),
' proration flag and same-visitor flag, so eight users in all. For each new user it writes basic
' and insurance data, then a provisional monthly record. That record's key links the monthly and
' weekly plan rows saved after it. Which of those rows are written depends on the plan and the
' proration flag. Each row's service code is looked up from a service name built from the loop
' values.
Imports FirstCareV5
Partial Public Class dlg利用者追加
    Inherits Form

    ''' <summary>
    ''' Nested loops over plan, proration and visitor build each user. The progress dialog is
    ''' optional: every dialog step is skipped when dlg is Nothing.
    ''' </summary>
    Private Sub create71_夜間訪問スケジュール(adoObj As FCLib.cAdo, i作成年月 As Integer,
        i事業所情報List() As cデータ_登録_事業所, ByRef io利用者連続登録時の基数 As Integer,
        i居宅介護支援事業所キャッシュ As cCashJigyosyo, i姓 As String, i姓_カナ As String, dlg As d請求計算_進行状況)

        Dim arrプランList() As String = {"Ⅰ", "Ⅱ"}
        Dim arr日割りList() As String = {"", "日割"}

        ' Resizing keeps indices 0 to 3 valid. Because the plan loop's index selects the office,
        ' plan Ⅱ (index 1) falls back to the first office when none was given.
        ReDim Preserve i事業所情報List(3)
        If i事業所情報List(1) Is Nothing Then i事業所情報List(1) = i事業所情報List(0)

        ' Drives the weekly loop below; the empty entry and the "定期巡回" entry are each kept for
        ' only one plan.
        Dim arr複数同時訪問者() As String = {"", "定期巡回"}
        Dim arr相手方 As String() = {"", "同一"}

        ' ByRef counter io利用者連続登録時の基数 is advanced by this amount for every user actually created.
        Dim intデータ件数基束 As Integer = 13
        Dim arr姓_プラン As String() = {"Ⅰ", "Ⅱ"}
        Dim arr名_プラン As String() = {"11", "12"}
        Dim arr名_日割り As String() = {"", "日"}
        Dim arr名_定期巡回 As String() = {"", "同"}

        If dlg IsNot Nothing Then
            dlg.pbar進行状況.Value = 0
            ' 2 plans × 2 proration options × 2 visitor options = 8, the maximum the progress bar
            ' may reach.
            dlg.Total利用者数 = arrプランList.Length * arr日割りList.Length * arr相手方.Length
            dlg.pbar進行状況.Maximum = dlg.Total利用者数
        End If

        Dim int対象サービス種類コード As Integer = 71
        Dim str対象サービス種類 As String = c請求_基本.Getサービス種類名称(int対象サービス種類コード, en.Getサービス種類名称_オプション.番号つき, False)

        Dim def週間_居宅ID As Integer = 0

        Dim int日割り開始日 As Integer = 1
        Dim int日割り終了日 As Integer = 1

        Dim cForプラン As cFor(Of String) = New cFor(Of String)(arrプランList, cFor(Of String).en処理順.先頭から)
        For Each strプラン As String In cForプラン

            Dim cFor日割り As cFor(Of String) = New cFor(Of String)(arr日割りList, cFor(Of String).en処理順.先頭から)
            For Each str日割り As String In cFor日割り

                Dim cFor訪問者 As cFor(Of String) = New cFor(Of String)(arr相手方, cFor(Of String).en処理順.先頭から)
                For Each str訪問者 As String In cFor訪問者

                    ' Names come from the loop indices. Example: plan Ⅰ, prorated, same visitor
                    ' gives reading "ﾋ1ﾄﾞｳ111" and given name "Ⅰ日同"; plan Ⅱ with neither gives
                    ' "ﾋ0ﾄﾞｳ012" and "Ⅱ".
                    Dim i名_名 As String = ""
                    Dim i名_姓 As String = ""
                    i名_姓 &= "ﾋ" & cFor日割り._pInt処理中Index
                    i名_姓 &= "ﾄﾞｳ" & cFor訪問者._pInt処理中Index

                    i名_名 &= arr姓_プラン(cForプラン._pInt処理中Index)
                    i名_姓 &= arr名_プラン(cForプラン._pInt処理中Index)
                    If "" <> str日割り Then
                        i名_名 &= arr名_日割り(cFor日割り._pInt処理中Index)
                    End If
                    If "" <> str訪問者 Then
                        i名_名 &= arr名_定期巡回(cFor訪問者._pInt処理中Index)
                    End If

                    '利用者基本を作成＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝
                    Dim b利用者 As cデータ_利用者_基本 = Nothing

                    ' The duplicate check is by surname plus the composed given name, so rerunning
                    ' with the same surname creates nothing new.
                    If Me.find利用者By氏名(i姓, i名_名) Is Nothing Then
                        b利用者 = New cデータ_利用者_基本()
                        With b利用者
                            .姓 = i姓
                            .名 = i名_名
                            .姓_ﾌﾘｶﾞﾅ = i姓_カナ
                            .名_ﾌﾘｶﾞﾅ = i名_姓
                            .性別 = "女性"
                            .生年月日 = FCLib.DateJp.CDate("昭和5年6月1日")
                            .担当者コード_利用者 = Me.mデータ_職員.SyokuinCode
                            ' Service start is the first day of the month before i作成年月.
                            .サービス開始日 = FCLib.fc.d日付関係.翌月または前月(FCLib.fc.d日付関係.西暦YM_Int2Date月初(i作成年月), -1)
                        End With

                        '利用者基本情報テーブル作成
                        Call s_create利用者基本情報(adoObj, b利用者)

                        ' Advanced before the insurance call so that call receives the updated
                        ' base value.
                        io利用者連続登録時の基数 += intデータ件数基束

                        '被保険者-----------------------------------------------------------
                        Call s_create被保険者証情報(adoObj, b利用者.PK_利用者,
                                                False,
                                                "要介護１",
                                                i居宅介護支援事業所キャッシュ, False, False,
                                                io利用者連続登録時の基数, False, False)

                        ' Overwritten per user, so after the loops it holds the last user created.
                        Me.mFK_利用者_新規追加後 = b利用者.PK_利用者

                        If dlg IsNot Nothing Then
                            With dlg
                                ' Guards against exceeding Maximum (8); an overrun only triggers
                                ' the assertion and the bar stays at its maximum.
                                If .pbar進行状況.Value + 1 > .pbar進行状況.Maximum Then
                                    FCLib.fc._Assert(False, "利用者カウンタ オーバー？")
                                Else
                                    .pbar進行状況.Value += 1
                                End If
                                .Refresh()
                                .lblMsg.Text = str対象サービス種類 & "　" & b利用者.姓 & " " & b利用者.名 & " を作成中..."
                                .lblMsg.Refresh()

                                ' Lets the dialog repaint while the long-running creation
                                ' continues.
                                FCLib.fc._DoEvents()
                            End With
                        End If

                    Else
                        FCLib.fc._Assert(False, "同一利用者が存在 - " & i姓 & " " & i名_名)
                        ' Skips every plan row for this combination; the visitor loop moves on to
                        ' its next value.
                        Continue For
                    End If

                    'もとになる月末DBを作成＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝
                    Dim MD As c請求_月単位情報 = New c請求_月単位情報(b利用者.PK_利用者, i作成年月)

                    With MD
                        ' Key is user PK, year-month and "0", e.g. "<PK>_<年月>_0". The monthly and
                        ' weekly rows below copy it as their foreign key.
                        .PK_XXメイン = b利用者.PK_利用者 & "_" & i作成年月 & "_" & "0"
                        .XX_状態 = "暫定"
                        .ケアプラン_担当者コード = Me.mデータ_職員.SyokuinCode
                        .ケアプラン_担当者名 = Me.mデータ_職員.氏名
                        .ケアプラン_専門員番号 = Me.mデータ_職員.SenmonCode    '2020/02/08 漏れていたものを追加
                        ' Both proration days are 1, so the prorated period is only the first day
                        ' of the month.
                        If "" <> str日割り Then
                            .対象_71_給付単位_日割有無 = True
                            .対象_71_給付単位_日割1_開始日 = int日割り開始日
                            .対象_71_給付単位_日割1_終了日 = int日割り終了日

                        End If

                        For Each def As FCLib.cAdo In New FCLib.SelectAppend("T_予定管理_月単位情報", adoObj)
                            def.Append()
                            .SaveData_Ado(adoObj, FCLib.en.プランまたは実績.プラン)
                        Next

                    End With

                    '＝＝月間(Ⅰ)＝＝'同じにする必要はないが作成はしなければならない

                    If "Ⅰ" = strプラン Then

                        ' Every plan Ⅰ user gets one monthly row, prorated or not: "夜間訪問介護Ⅰ基本" or
                        ' "夜間訪問介護Ⅰ基本・日割".
                        Dim MK As c月間DB_データ = New c月間DB_データ

                        With MK

                            .更新キー = Guid.NewGuid.ToString
                            .FK_XXメイン = MD.PK_XXメイン
                            .FK_利用者 = b利用者.PK_利用者
                            ' The office is chosen by plan index, matching the fallback set up
                            ' after the array resize.
                            .FK_サービス事業所 = i事業所情報List(cForプラン._pInt処理中Index).PK_サービス事業者

                            .対象_サービス種類 = str対象サービス種類
                            .サービス開始日時 = FCLib.fc.d日付関係.西暦YM_Int2Date月初(i作成年月)
                            .サービス終了日時 = FCLib.fc.d日付関係.月末_最終時間(FCLib.fc.d日付関係.西暦YM_Int2Date月末(i作成年月))

                            .対象_サービスコード名称 = "夜間訪問介護Ⅰ基本"

                            If "" <> str日割り Then
                                .対象_サービスコード名称 &= "・" & str日割り
                                .対象_XX_日割開始日 = 1
                                .対象_XX_日割終了日 = int日割り終了日

                                ' For proration the end date moves to day int日割り終了日 (1) of the
                                ' month, keeping the time of day from the month-end value set
                                ' above.
                                .サービス終了日時 = FCLib.DateJp.CDate(FCLib.fc.d日付関係.西暦YMD(FCLib.fc.d日付関係.西暦YM_Int2Date日指定(i作成年月, .対象_XX_日割終了日)) & " " & FCLib.fc.d日付関係.時間HMS(.サービス終了日時))

                            End If

                            .対象_サービスコード = Ver4対応_サービスコード.Getサービス名称からサービスコード(FCLib.fc.d日付関係.西暦YM_Int2Date月初(i作成年月),
                                                                            FCLib.fc.ToInt(.対象_サービス種類), .対象_サービスコード名称)
                            ' An empty code only raises the assertion; the row is still saved
                            ' below.
                            If "" = .対象_サービスコード Then FCLib.fc._Assert(False, .対象_サービス種類 & "　サービスコード取得不可 - " & .対象_サービスコード名称)

                            .対象_71_夜間訪問_市町村独自加算 = FCLib.fc.ToInt(i事業所情報List(cForプラン._pInt処理中Index).詳細_夜間対応型訪問介護_市町村独自加算)
                            .対象_XX_サービス提供体制強化加算 = i事業所情報List(cForプラン._pInt処理中Index).詳細_夜間対応型訪問介護_サービス提供体制強化加算
                            .対象_XX_介護職員処遇改善加算 = i事業所情報List(cForプラン._pInt処理中Index).詳細_夜間対応型訪問介護_介護職員処遇改善加算

                            ' Each row is appended, filled from MK, then written by Update.
                            For Each def As FCLib.cAdo In New FCLib.SelectAppend("T_予定管理_居宅月間", adoObj)
                                def.Append()
                                MK.SaveData_Ado(def, FCLib.en.プランまたは実績.プラン)
                                def.Update()
                            Next

                        End With


                    End If

                    '＝＝月間(Ⅱ)＝＝

                    If "" <> str日割り AndAlso "Ⅱ" = strプラン Then

                        ' Plan Ⅱ gets a monthly row only when prorated; the unprorated plan Ⅱ user
                        ' relies on the weekly row instead.
                        Dim MK As c月間DB_データ = New c月間DB_データ

                        With MK

                            .更新キー = Guid.NewGuid.ToString
                            .FK_XXメイン = MD.PK_XXメイン
                            .FK_利用者 = b利用者.PK_利用者
                            .FK_サービス事業所 = i事業所情報List(cForプラン._pInt処理中Index).PK_サービス事業者

                            .対象_サービス種類 = str対象サービス種類

                            .対象_XX_日割開始日 = int日割り開始日
                            .対象_XX_日割終了日 = int日割り終了日

                            ' Runs 9:00 to 11:00 on the first of the month.
                            .サービス開始日時 = FCLib.DateJp.CDate(FCLib.fc.d日付関係.西暦YMD(FCLib.fc.d日付関係.西暦YM_Int2Date月初(i作成年月)) & " 9:00")
                            .サービス終了日時 = DateAdd(DateInterval.Hour, 2, .サービス開始日時)

                            ' Yields "夜間訪問介護Ⅱ・日割" or, with the same-visitor option,
                            ' "夜間訪問介護Ⅱ・同一・日割".
                            .対象_サービスコード名称 = "夜間訪問介護" & strプラン

                            If "" <> str訪問者 Then .対象_サービスコード名称 &= "・" & str訪問者

                            .対象_サービスコード名称 &= "・" & "日割"

                            .対象_サービスコード = Ver4対応_サービスコード.Getサービス名称からサービスコード(FCLib.fc.d日付関係.西暦YM_Int2Date月初(i作成年月),
                                                                            FCLib.fc.ToInt(.対象_サービス種類), .対象_サービスコード名称)
                            If "" = .対象_サービスコード Then FCLib.fc._Assert(False, .対象_サービス種類 & "　サービスコード取得不可 - " & .対象_サービスコード名称)

                            .対象_71_夜間訪問_市町村独自加算 = FCLib.fc.ToInt(i事業所情報List(cForプラン._pInt処理中Index).詳細_夜間対応型訪問介護_市町村独自加算)
                            .対象_XX_サービス提供体制強化加算 = i事業所情報List(cForプラン._pInt処理中Index).詳細_夜間対応型訪問介護_サービス提供体制強化加算
                            .対象_XX_介護職員処遇改善加算 = i事業所情報List(cForプラン._pInt処理中Index).詳細_夜間対応型訪問介護_介護職員処遇改善加算

                            For Each def As FCLib.cAdo In New FCLib.SelectAppend("T_予定管理_居宅月間", adoObj)
                                def.Append()
                                MK.SaveData_Ado(def, FCLib.en.プランまたは実績.プラン)
                                def.Update()
                            Next

                        End With

                    End If

                    '権限担当者毎のループ
                    Dim cFor確認担当者 As cFor(Of String) = New cFor(Of String)(arr複数同時訪問者, cFor(Of String).en処理順.先頭から)
                    ' The skips leave plan Ⅰ with only the "定期巡回" weekly row and plan Ⅱ with only
                    ' the empty one. Example names: "夜間訪問介護Ⅰ定期巡回・同一", "夜間訪問介護Ⅱ".
                    For Each str確認担当者 As String In cFor確認担当者

                        Dim m週 As c週間DB_データ

                        'プラン確認過程が「なし」のみ作成
                        If "" <> str確認担当者 Then
                            If "Ⅱ" = strプラン Then
                                Continue For
                            End If
                        ElseIf "Ⅰ" = strプラン Then
                            Continue For
                        End If

                        ' Prorated plan Ⅱ users get no weekly row; their plan is the monthly row
                        ' written above.
                        If "" <> str日割り AndAlso "Ⅱ" = strプラン Then

                        Else

                            m週 = New c週間DB_データ()
                            With m週
                                ._対象年月 = i作成年月   '2020/1以前は必須

                                .更新キー = Guid.NewGuid.ToString
                                ' The counter is declared outside all loops, so suffixes keep
                                ' rising across users in one call: the first weekly row ends
                                ' "_0001", the next "_0002".
                                def週間_居宅ID += 1
                                .FK_利用者 = b利用者.PK_利用者
                                .FK_プラン_メイン = MD.PK_XXメイン
                                .PK_プラン_居宅週間 = .FK_プラン_メイン & "_" & Format(def週間_居宅ID, "0000")

                                .FK_サービス事業所 = i事業所情報List(cForプラン._pInt処理中Index).PK_サービス事業者
                                .対象_71_夜間訪問_市町村独自加算 = FCLib.fc.ToInt(i事業所情報List(cForプラン._pInt処理中Index).詳細_夜間対応型訪問介護_市町村独自加算)
                                .対象_XX_サービス提供体制強化加算 = i事業所情報List(cForプラン._pInt処理中Index).詳細_夜間対応型訪問介護_サービス提供体制強化加算
                                .対象_XX_介護職員処遇改善加算 = i事業所情報List(cForプラン._pInt処理中Index).詳細_夜間対応型訪問介護_介護職員処遇改善加算
                                .対象_サービス種類 = str対象サービス種類

                                Dim str週単位_サービスコード名称 As String = "夜間訪問介護" & strプラン
                                Dim str週単位_サービスコード名称_オプション As String = ""
                                str週単位_サービスコード名称_オプション &= str確認担当者


                                If "" <> str訪問者 Then str週単位_サービスコード名称_オプション &= "・" & str訪問者

                                'サービスコード作成---------------------------------------------------------------
                                .対象_曜日 = "月曜日"

                                ' Only the Monday 9:00 to 10:00 slot is set here; the date part is
                                ' fixed at 2099-01-01.
                                .サービス開始日時 = FCLib.DateJp.CDate("2099-01-01 9:00")
                                .サービス終了日時 = DateAdd(DateInterval.Minute, 60, .サービス開始日時)

                                .対象_サービスコード名称 = str週単位_サービスコード名称 & str週単位_サービスコード名称_オプション
                                .対象_サービスコード = Ver4対応_サービスコード.Getサービス名称からサービスコード(FCLib.fc.d日付関係.西暦YM_Int2Date月初(i作成年月),
                                                                            FCLib.fc.ToInt(.対象_サービス種類), .対象_サービスコード名称)
                                If "" = .対象_サービスコード Then FCLib.fc._Assert(False, .対象_サービス種類 & "　サービスコード取得不可 - " & .対象_サービスコード名称)

                                ' Same append, save and Update pattern as the monthly rows, but
                                ' into the weekly table.
                                For Each def As FCLib.cAdo In New FCLib.SelectAppend("T_予定管理_居宅週間", adoObj)
                                    def.Append()
                                    m週.SaveData_Ado(def)
                                    def.Update()
                                Next

                            End With
                        End If

                    Next

                Next

            Next
        Next
    End Sub

End Class
