' Generates batches of test care recipients for two day-service families: code 72, or 74 when
' preventive, and code 16. Each recipient comes from one combination of three lists and gets a
' basic record, an insurance-card record, a monthly plan header and one weekly schedule row per
' entry in the day list. Each row's service-code name is built from the list values and then
' resolved to a service code for the creation month. The caller's ByRef base counter grows by 13
' per created recipient, and mFK_利用者_新規追加後 ends up holding the last one created. find利用者By氏名 stops
' a name from being created twice.
Imports FirstCareV5
Imports FCLib
Imports FcCom
Imports FcCom.XmlAccessClass
Imports jp.or.med.orca.qkan

Partial Public Class dlg利用者追加
  Inherits Form

#Region "メンバー変数定義"

#End Region

  ''' <summary>
  ''' Loops over staffing level, then office state, then care level, creating one recipient per
  ''' combination. Each recipient gets seven weekly rows, so the non-preventive run writes 45 × 7 =
  ''' 315 rows.
  ''' </summary>
  Private Sub create72_74_認知通所スケジュール(adoObj As cAdo, i作成年月 As Integer, i事業所情報List() As cデータ_登録_事業所,
                         ByRef io利用者連続登録時の基数 As Integer,
                         i居宅介護支援事業所キャッシュ As cCashJigyosyo,
                         is予防 As Boolean,
                         i姓 As String, i姓_カナ As String,
                         dlg As d請求計算_進行状況)
    Dim aKaigoDO As c週間DB_データ


    ' The index of the current entry also picks the office from i事業所情報List, so that array needs at
    ' least three entries.
    Dim w担当者List = {"Ⅰⅰ", "Ⅰⅱ", "Ⅱ"}

    ' Added to the caller's base counter before each insurance card is created, so consecutive
    ' recipients get values 13 apart.
    Dim jigyosyus As Integer = 13
    Dim s事業所List = {"", "定超", "人欠"}
    Dim s552番 As String() = {"１", "２", "３", "４", "５"}
    Dim s曜日 As String()
    ' Each entry yields one weekly row with its own weekday and duration: 時減 on Monday, １ to ３ on
    ' Tuesday to Thursday, and 延１ to 延３ on Friday to Sunday.
    s曜日 = {"時減", "１", "２", "３", "延１", "延２", "延３"}
    Dim 担当者 = {"Ⅰ", "ⅱ", "Ⅱ"}
    Dim 担当者Kana = {"11", "12", "13"}
    Dim 事業所_名前 = {"", "超", "欠"}
    Dim s552番_名前 = {"１", "２", "３", "４", "５"}
    If dlg IsNot Nothing Then
      dlg.pbar進行状況.Value = 0
      ' 3 staffing levels × 3 office states × 5 levels = 45 recipients. The preventive branch
      ' below recounts this with its shorter level list.
      dlg.Total利用者数 = w担当者List.Length *
                            s事業所List.Length *
                            s552番.Length

      dlg.pbar進行状況.Maximum = dlg.Total利用者数
    End If

    Dim サービスコード7x = 72
    Dim サービス種類_要支援 = "要介護"
    Dim サービス種類 = "認知症通所介護"
    If is予防 Then
      サービスコード7x = 74
      サービス種類_要支援 = "要支援"
      ' Preventive mode keeps only levels １ and ２, so 3 × 3 × 2 = 18 recipients, and the progress
      ' maximum is reset to match.
      s552番 = {"１", "２"}
      If dlg IsNot Nothing Then
        dlg.Total利用者数 = w担当者List.Length * s事業所List.Length * s552番.Length
        dlg.pbar進行状況.Maximum = dlg.Total利用者数
      End If
      サービス種類 = "予防認知通所介護"
    End If
    ' The numbered service type name serves as each row's service type, is parsed by fc.ToInt for
    ' the code lookup, and appears in the progress label.
    Dim 短いｻｰﾋﾞｽ種類 = c請求_基本.Getサービス種類名称(サービスコード7x, en.Getサービス種類名称_オプション.番号つき, False)


    ' Not reset per recipient, so the weekly-row key suffixes keep counting across the whole call.
    Dim i以降0から始まる連番 As Integer = 0

    Dim for担当者 = New cFor(Of String)(w担当者List, cFor(Of String).en処理順.先頭から)
    For Each w担当者 In for担当者
      Dim for事業所 = New cFor(Of String)(s事業所List, cFor(Of String).en処理順.先頭から)
      For Each s事業所 In for事業所
        Dim for552番 = New cFor(Of String)(s552番, cFor(Of String).en処理順.先頭から)
        For Each s552 In for552番
          Dim str新名前 As String = ""
          Dim str新名前かな As String = ""

          ' Example: staffing index 0, office index 1 (定超) and level index 2 (３) give the reading
          ' ｹﾞﾝ111ｶ2 and the given name Ⅰ３超.
          str新名前かな += "ｹﾞﾝ" & for事業所._pInt処理中Index
          str新名前かな += 担当者Kana(for担当者._pInt処理中Index)
          str新名前かな += "ｶ" & for552番._pInt処理中Index

          str新名前 += 担当者(for担当者._pInt処理中Index)
          If s552 <> "" Then
            str新名前 += s552番_名前(for552番._pInt処理中Index)
          End If
          If s事業所 <> "" Then
            str新名前 += 事業所_名前(for事業所._pInt処理中Index)
          End If
          Dim r As cデータ_利用者_基本 = Nothing

          ' Looks up "姓 名" in the cached recipients; a match is asserted and skipped further down.
          If find利用者By氏名(i姓, str新名前) Is Nothing Then
            r = New cデータ_利用者_基本
            With r
              .姓 = i姓
              .名 = str新名前
              .姓_ﾌﾘｶﾞﾅ = i姓_カナ
              .名_ﾌﾘｶﾞﾅ = str新名前かな
              .性別 = "女性"
              .生年月日 = fcLib.DateJp.CDate("昭和5年8月1日")
              .担当者コード_利用者 = mデータ_職員.SyokuinCode
              ' Set to the first day of the month before the creation month.
              .サービス開始日 = fc.d日付関係.翌月または前月(d日付関係.西暦YM_Int2Date月初(i作成年月), -1)
            End With
            s_create利用者基本情報(adoObj, r)
            ' Incremented before the call, so the first recipient already receives the caller's
            ' value plus 13.
            io利用者連続登録時の基数 += jigyosyus

            s_create被保険者証情報(adoObj, r.PK_利用者,
                        False, サービス種類_要支援 & s552, i居宅介護支援事業所キャッシュ,
                        False, False,
                        io利用者連続登録時の基数,
                        False,
                        False)

            ' Overwritten on each pass, so after the loops it holds the last recipient created.
            mFK_利用者_新規追加後 = r.PK_利用者

            If dlg IsNot Nothing Then
              With dlg
                ' If the bar is already full, this asserts instead of overflowing the control's
                ' maximum.
                If (.pbar進行状況.Value + 1) > .pbar進行状況.Maximum Then
                  _Assert(False, "利用者カウンタ オーバー？")
                Else
                  .pbar進行状況.Value += 1
                End If
                .Refresh()

                .lblMsg.Text = 短いｻｰﾋﾞｽ種類 & "　" & r.姓 & " " & r.名 & " を作成中..."
                .lblMsg.Refresh()
                _DoEvents()
              End With
            End If
          Else
            ' A skipped recipient consumes no base value or row numbers and does not advance the
            ' progress bar.
            _Assert(False, "同一利用者が存在 - " & i姓 & " " & str新名前)
            Continue For
          End If

          Dim a請求月single = New c請求_月単位情報(r.PK_利用者, i作成年月)
          With a請求月single
            ' Plan header key of the form <利用者>_<作成年月>_0. Every weekly row of this recipient
            ' points to it through FK_プラン_メイン.
            .PK_XXメイン = r.PK_利用者 & "_" & i作成年月 & "_0"
            .XX_状態 = "暫定"
            .ケアプラン_担当者コード = mデータ_職員.SyokuinCode
            .ケアプラン_担当者名 = mデータ_職員.氏名
            .ケアプラン_専門員番号 = mデータ_職員.SenmonCode
            For Each xAdo As cAdo In New SelectAppend("T_予定管理_月単位情報", adoObj)
              xAdo.Append()
              .SaveData_Ado(adoObj, FCLib.en.プランまたは実績.プラン)
            Next
          End With

          For Each str新曜日 In New cFor(Of String)(s曜日, cFor(Of String).en処理順.先頭から)

            aKaigoDO = New c週間DB_データ()
            With aKaigoDO
              ._対象年月 = i作成年月
              .更新キー = Guid.NewGuid.ToString
              ' Incremented before formatting, so the first row of the call ends in _0001.
              i以降0から始まる連番 += 1
              .FK_利用者 = r.PK_利用者
              .FK_プラン_メイン = a請求月single.PK_XXメイン
              .PK_プラン_居宅週間 = .FK_プラン_メイン & "_" & Format(i以降0から始まる連番, "0000")

              ' The same office for all rows of a recipient, chosen by staffing level only.
              .FK_サービス事業所 = i事業所情報List(for担当者._pInt処理中Index).PK_サービス事業者

              If is予防 Then
                .対象_XX_サービス提供体制強化加算 = i事業所情報List(for担当者._pInt処理中Index).詳細_介護予防地域密着通所介護_サービス提供体制強化加算
                .対象_XX_介護職員処遇改善加算 = i事業所情報List(for担当者._pInt処理中Index).詳細_介護予防地域密着通所介護_介護職員処遇改善加算
              Else
                .対象_XX_サービス提供体制強化加算 = i事業所情報List(for担当者._pInt処理中Index).詳細_地域密着通所介護_サービス提供体制強化加算
                .対象_XX_介護職員処遇改善加算 = i事業所情報List(for担当者._pInt処理中Index).詳細_地域密着通所介護_介護職員処遇改善加算
              End If

              .対象_サービス種類 = 短いｻｰﾋﾞｽ種類

              ' Example, non-preventive with Ⅰⅰ, 定超, 延１ and level ３: 認知症通所介護Ⅰⅰ becomes 認知通所介護Ⅰⅰ,
              ' then gains ３ for the day and ３ for the level. With ・定超・延１ appended, the name is
              ' 認知通所介護Ⅰⅰ３３・定超・延１.
              Dim 数字 = サービス種類 & w担当者
              Dim ttt = ""

              .対象_曜日 = "月曜日"

              .サービス開始日時 = DateJp.CDate("2099-01-01 9:00")


              ' The shortened prefixes apply only when an office state is present. The first
              ' Replace never matches the preventive name, so only the second one affects it.
              If s事業所 <> "" Then
                ttt += "・" & s事業所
                数字 = Replace(数字, "認知症通所介護", "認知通所介護")
                数字 = Replace(数字, "予防認知通所介護", "予認通所介護")
              End If
              ' End times are the fixed 9:00 start plus the minutes given, for example 175 minutes
              ' ending at 11:55. Only 時減 and the 延 entries add a suffix after the office state.
              If str新曜日 = "時減" Then
                数字 += "１"
                ttt += "・時減"

                .対象_曜日 = "月曜日"
                .サービス終了日時 = DateAdd(DateInterval.Minute, 175, .サービス開始日時)
              ElseIf str新曜日 = "延１" Then
                数字 += "３"
                ttt += "・延１"

                .対象_曜日 = "金曜日"
                .サービス終了日時 = DateAdd(DateInterval.Minute, 595, .サービス開始日時)
              ElseIf str新曜日 = "延２" Then
                数字 += "３"
                ttt += "・延２"

                .対象_曜日 = "土曜日"
                .サービス終了日時 = DateAdd(DateInterval.Minute, 655, .サービス開始日時)
              ElseIf str新曜日 = "延３" Then
                数字 += "３"
                ttt += "・延３"

                .対象_曜日 = "日曜日"
                .サービス終了日時 = DateAdd(DateInterval.Minute, 715, .サービス開始日時)
              ElseIf str新曜日 = "１" Then
                数字 += str新曜日

                .対象_曜日 = "火曜日"
                .サービス終了日時 = DateAdd(DateInterval.Minute, 295, .サービス開始日時)
              ElseIf str新曜日 = "２" Then
                数字 += str新曜日

                .対象_曜日 = "水曜日"
                .サービス終了日時 = DateAdd(DateInterval.Minute, 415, .サービス開始日時)
              ElseIf str新曜日 = "３" Then
                数字 += str新曜日

                .対象_曜日 = "木曜日"
                .サービス終了日時 = DateAdd(DateInterval.Minute, 535, .サービス開始日時)
              End If
              数字 += s552

              .対象_サービスコード名称 = 数字 & ttt

              ' An empty result only triggers the assert. The row is still saved with an empty
              ' code.
              .対象_サービスコード = Ver4対応_サービスコード.Getサービス名称からサービスコード(d日付関係.西暦YM_Int2Date月初(i作成年月),
                                                                 fc.ToInt(.対象_サービス種類, False), .対象_サービスコード名称)
              If .対象_サービスコード = "" Then
                _Assert(False, .対象_サービス種類 & "　サービスコード取得不可 - " & .対象_サービスコード名称)
              End If
            End With

            ' Each weekly row is written through its own append on T_予定管理_居宅週間.
            For Each xAdo As cAdo In New SelectAppend("T_予定管理_居宅週間", adoObj)
              xAdo.Append()
              aKaigoDO.SaveData_Ado(xAdo)
              xAdo.Update()
            Next

          Next
        Next
      Next
    Next

  End Sub
  ''' <summary>
  ''' Same scheme for code 16, with six staffing levels and seven day entries, so 90 recipients and
  ''' 630 weekly rows. i事業所情報List needs at least six entries, and every recipient is 要介護.
  ''' </summary>
  Private Sub create16_通所リハスケジュール(adoObj As cAdo, i作成年月 As Integer, i事業所情報List() As cデータ_登録_事業所,
                         ByRef io利用者連続登録時の基数 As Integer,
                         i居宅介護支援事業所キャッシュ As cCashJigyosyo,
                         i姓 As String, i姓_カナ As String,
                         dlg As d請求計算_進行状況)
    Dim aKaigoDO As c週間DB_データ


    Dim w担当者List = {"Ⅰ１", "Ⅱ１", "Ⅲ１", "Ⅰ２", "Ⅱ２", "Ⅲ２"}

    Dim jigyosyus As Integer = 13
    Dim s事業所List = {"", "定超", "人欠"}
    Dim s552番 As String() = {"１", "２", "３", "４", "５"}
    ' Entries １ to ５ map to Monday to Friday with durations from 115 to 475 minutes. 延１ and 延２ map
    ' to Saturday and Sunday and use the suffix ５.
    Dim s曜日 = {"１", "２", "３", "４", "５", "延１", "延２"}
    Dim 担当者_JirituKatei = {"Ⅰ", "Ⅱ", "Ⅲ", "Ⅳ", "Ⅴ", "Ⅵ"}
    Dim 担当者Kana_JirituKatei = {"11", "12", "13", "14", "15", "16"}
    Dim 事業所_名前 = {"", "超", "欠"}
    Dim s552番_名前 = {"１", "２", "３", "４", "５"}
    If dlg IsNot Nothing Then
      dlg.pbar進行状況.Value = 0
      ' 6 × 3 × 5 = 90 recipients.
      dlg.Total利用者数 = w担当者List.Length *
                            s事業所List.Length *
                            s552番.Length

      dlg.pbar進行状況.Maximum = dlg.Total利用者数
    End If


    Dim i以降0から始まる連番 As Integer = 0

    Dim サービスコード = 16
    Dim サービス種類 = c請求_基本.Getサービス種類名称(サービスコード, en.Getサービス種類名称_オプション.番号つき, False)


    Dim for担当者 = New cFor(Of String)(w担当者List, cFor(Of String).en処理順.先頭から)
    For Each w担当者 In for担当者
      Dim for事業所 = New cFor(Of String)(s事業所List, cFor(Of String).en処理順.先頭から)
      For Each s事業所 In for事業所
        Dim for552番 = New cFor(Of String)(s552番, cFor(Of String).en処理順.先頭から)
        For Each s552 In for552番
          Dim str新名前 = ""
          Dim str新名前かな = ""

          str新名前かな += "ｹﾞﾝ" & for事業所._pInt処理中Index
          str新名前かな += 担当者Kana_JirituKatei(for担当者._pInt処理中Index)
          str新名前かな += "ｶ" & for552番._pInt処理中Index

          str新名前 += 担当者_JirituKatei(for担当者._pInt処理中Index)
          If s552 <> "" Then
            str新名前 += s552番_名前(for552番._pInt処理中Index)
          End If
          If s事業所 <> "" Then
            str新名前 += 事業所_名前(for事業所._pInt処理中Index)
          End If

          Dim r As cデータ_利用者_基本 = Nothing
          If find利用者By氏名(i姓, str新名前) Is Nothing Then
            r = New cデータ_利用者_基本
            With r
              .姓 = i姓
              .名 = str新名前
              .姓_ﾌﾘｶﾞﾅ = i姓_カナ
              .名_ﾌﾘｶﾞﾅ = str新名前かな
              .性別 = "女性"
              .生年月日 = fcLib.DateJp.CDate("昭和5年8月1日")
              .担当者コード_利用者 = mデータ_職員.SyokuinCode
              .サービス開始日 = fc.d日付関係.翌月または前月(d日付関係.西暦YM_Int2Date月初(i作成年月), -1)
            End With
            s_create利用者基本情報(adoObj, r)
            io利用者連続登録時の基数 += jigyosyus

            s_create被保険者証情報(adoObj, r.PK_利用者,
                        False, "要介護" & s552, i居宅介護支援事業所キャッシュ,
                        False, False,
                        io利用者連続登録時の基数,
                        False,
                        False)

            mFK_利用者_新規追加後 = r.PK_利用者

            If dlg IsNot Nothing Then
              With dlg
                If (.pbar進行状況.Value + 1) > .pbar進行状況.Maximum Then
                  _Assert(False, "利用者カウンタ オーバー？")
                Else
                  .pbar進行状況.Value += 1
                End If
                .Refresh()

                .lblMsg.Text = サービス種類 & "　" & r.姓 & " " & r.名 & " を作成中..."
                .lblMsg.Refresh()
                _DoEvents()
              End With
            End If
          Else
            _Assert(False, "同一利用者が存在 - " & i姓 & " " & str新名前)
            Continue For
          End If

          Dim a請求月single = New c請求_月単位情報(r.PK_利用者, i作成年月)
          With a請求月single
            .PK_XXメイン = r.PK_利用者 & "_" & i作成年月 & "_0"
            .XX_状態 = "暫定"
            .ケアプラン_担当者コード = mデータ_職員.SyokuinCode
            .ケアプラン_担当者名 = mデータ_職員.氏名
            .ケアプラン_専門員番号 = mデータ_職員.SenmonCode
            For Each xAdo As cAdo In New SelectAppend("T_予定管理_月単位情報", adoObj)
              xAdo.Append()
              .SaveData_Ado(adoObj, FCLib.en.プランまたは実績.プラン)
            Next
          End With

          For Each str新曜日 In New cFor(Of String)(s曜日, cFor(Of String).en処理順.先頭から)

            aKaigoDO = New c週間DB_データ()
            With aKaigoDO
              ._対象年月 = i作成年月
              .更新キー = Guid.NewGuid.ToString
              i以降0から始まる連番 += 1
              .FK_利用者 = r.PK_利用者
              .FK_プラン_メイン = a請求月single.PK_XXメイン
              .PK_プラン_居宅週間 = .FK_プラン_メイン & "_" & Format(i以降0から始まる連番, "0000")

              .FK_サービス事業所 = i事業所情報List(for担当者._pInt処理中Index).PK_サービス事業者

              .対象_XX_サービス提供体制強化加算 = i事業所情報List(for担当者._pInt処理中Index).詳細_通所リハ_サービス提供体制強化加算
              .対象_XX_介護職員処遇改善加算 = i事業所情報List(for担当者._pInt処理中Index).詳細_通所リハ_介護職員処遇改善加算

              .対象_サービス種類 = サービス種類

              ' Example: Ⅱ２, day ４, level １ and 人欠 give the name 通所リハⅡ２４１・人欠. Unlike the 72/74
              ' method, the prefix is never shortened.
              Dim 数字 = "通所リハ" & w担当者
              Dim ttt = ""

              .対象_曜日 = "月曜日"

              .サービス開始日時 = DateJp.CDate("2099-01-01 9:00")


              If s事業所 <> "" Then
                ttt = ttt & "・" & s事業所
              End If
              If str新曜日 = "延１" Then
                数字 += "５"
                ttt += "・延１"

                .対象_曜日 = "土曜日"
                .サービス終了日時 = DateAdd(DateInterval.Minute, 535, .サービス開始日時)
              ElseIf str新曜日 = "延２" Then
                数字 += "５"
                ttt += "・延２"

                .対象_曜日 = "日曜日"
                .サービス終了日時 = DateAdd(DateInterval.Minute, 595, .サービス開始日時)
              ElseIf str新曜日 = "１" Then
                数字 += str新曜日

                .対象_曜日 = "月曜日"
                .サービス終了日時 = DateAdd(DateInterval.Minute, 115, .サービス開始日時)
              ElseIf str新曜日 = "２" Then
                数字 += str新曜日

                .対象_曜日 = "火曜日"
                .サービス終了日時 = DateAdd(DateInterval.Minute, 175, .サービス開始日時)
              ElseIf str新曜日 = "３" Then
                数字 += str新曜日

                .対象_曜日 = "水曜日"
                .サービス終了日時 = DateAdd(DateInterval.Minute, 235, .サービス開始日時)
              ElseIf str新曜日 = "４" Then
                数字 += str新曜日

                .対象_曜日 = "木曜日"
                .サービス終了日時 = DateAdd(DateInterval.Minute, 355, .サービス開始日時)
              ElseIf str新曜日 = "５" Then
                数字 += str新曜日

                .対象_曜日 = "金曜日"
                .サービス終了日時 = DateAdd(DateInterval.Minute, 475, .サービス開始日時)
              End If
              数字 += s552

              .対象_サービスコード名称 = 数字 & ttt

              .対象_サービスコード = Ver4対応_サービスコード.Getサービス名称からサービスコード(d日付関係.西暦YM_Int2Date月初(i作成年月),
                                                                 fc.ToInt(.対象_サービス種類, False), .対象_サービスコード名称)
              If .対象_サービスコード = "" Then
                _Assert(False, .対象_サービス種類 & "　サービスコード取得不可 - " & .対象_サービスコード名称)
              End If
            End With

            For Each xAdo As cAdo In New SelectAppend("T_予定管理_居宅週間", adoObj)
              xAdo.Append()
              aKaigoDO.SaveData_Ado(xAdo)
              xAdo.Update()
            Next

          Next
        Next
      Next
    Next

  End Sub
  ''' <summary>
  ''' Scans the cached recipient list linearly, skipping Nothing entries, and returns the first
  ''' match or Nothing if none is found.
  ''' </summary>
  Private Function find利用者By氏名(i姓 As String, i名 As String) As cCashRiyosya
    For Each w1 As cCashRiyosya In mCashManager.mRiyosya
      If w1 Is Nothing Then Continue For
      ' A match needs the family name, a single half-width space and the given name to equal simei
      ' exactly.
      If w1.simei = i姓 & " " & i名 Then
        Return w1
      End If
    Next

    Return Nothing
  End Function

End Class
