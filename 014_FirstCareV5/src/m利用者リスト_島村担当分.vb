' Draws the per-user cells of a user list onto a Graphics surface and builds a sort key for each
' row. The header, footer and cell routines choose their content from the shared Run.MajorNo,
' MinorNo and PageNo values, so those must be set before any drawing call. Most cells show a
' zero-padded record number at x=130 and an era-style date at x=150, and draw them only when the
' number is nonzero and the date is not null. DrawGraphByDate draws a three-bar gauge of days
' until a date. brivariaMakeKeyList turns the same latest date into a fixed-width text key for
' ordering rows.
Imports FirstCareV5.Run

Module m利用者リスト_島村担当分

    ''' <summary>
    ''' Draws the column header for the current tab and returns True when this module handled it;
    ''' the caller can fall back to other drawing on False. The user-name label always sits at
    ''' (10,4). The second label's x position (90, 120 or 130) lines up with where 利用者リスト_Extra表示処理
    ''' draws the number for the same tab.
    ''' </summary>
    Public Function 利用者リスト_ヘッダ表示処理(g As Graphics, width As Integer, height As Integer, i表面色 As Color) As Boolean
        ' The colour parameter is passed by value and replaced here, so every header label is
        ' black whatever colour the caller passes.
        i表面色 = Color.Black
        Dim bRet As Boolean = False
        ' MajorNo picks the tab group and MinorNo picks the sheet inside it. A sheet not listed in
        ' a group leaves only the user-name label.
        Select Case Run.MajorNo
            Case en.タブボタン_番号.利用者情報
                bRet = True
                FCLib.fc.gグラフィック関係.draw文字列(g, 10, 4, "利用者名", Color.Black, "ＭＳ ゴシック", 9, True)
                Select Case Run.MinorNo
                    Case en.タブシート_番号.利用者情報_注意事項
                        FCLib.fc.gグラフィック関係.draw文字列(g, 120, 4, "登録数 最新作成日", i表面色, "ＭＳ ゴシック", 9, True)
                    Case en.タブシート_番号.利用者情報_認定調査
                        FCLib.fc.gグラフィック関係.draw文字列(g, 130, 4, "No 最新作成日", i表面色, "ＭＳ ゴシック", 9, True)
                End Select
            Case en.タブボタン_番号.アセスメント, en.タブボタン_番号.入居状況管理
                bRet = True
                FCLib.fc.gグラフィック関係.draw文字列(g, 10, 4, "利用者名", Color.Black, "ＭＳ ゴシック", 9, True)
                Select Case Run.MinorNo
                    Case en.タブシート_番号.アセスメント_簡易, en.タブシート_番号.アセスメント_包括的自立支援
                        FCLib.fc.gグラフィック関係.draw文字列(g, 130, 4, "No 最新作成日", i表面色, "ＭＳ ゴシック", 9, True)
                    Case en.タブシート_番号.アセスメント_ガイドライン
                        FCLib.fc.gグラフィック関係.draw文字列(g, 90, 4, "No 作成日:認定調査実施日", i表面色, "ＭＳ ゴシック", 9, True)
                End Select
            Case en.タブボタン_番号.居宅サービス計画
                bRet = True
                FCLib.fc.gグラフィック関係.draw文字列(g, 10, 4, "利用者名", Color.Black, "ＭＳ ゴシック", 9, True)
                Select Case Run.MinorNo
                    Case en.タブシート_番号.居宅サービス計画書_TOP
                    Case en.タブシート_番号.居宅サービス計画書_居宅計画書
                        ' Pages 4 to 7 and all other pages draw the same label, so a page-specific
                        ' header only needs a change in one of the two branches.
                        Select Case PageNo
                            Case 4, 5, 6, 7 '会議,照会内容,モニタリング,評価表
                                FCLib.fc.gグラフィック関係.draw文字列(g, 130, 4, "No 最新作成日", i表面色, "ＭＳ ゴシック", 9, True)
                            Case Else
                                FCLib.fc.gグラフィック関係.draw文字列(g, 130, 4, "No 最新作成日", i表面色, "ＭＳ ゴシック", 9, True)
                        End Select
                    Case en.タブシート_番号.居宅サービス計画書_基本調査, _
                         en.タブシート_番号.居宅サービス計画書_予防計画書, _
                         en.タブシート_番号.居宅サービス計画書_サービス利用申込み
                        FCLib.fc.gグラフィック関係.draw文字列(g, 130, 4, "No 最新作成日", i表面色, "ＭＳ ゴシック", 9, True)
                    Case en.タブシート_番号.居宅サービス計画書_介護経過, en.タブシート_番号.提供サービス計画書_経過記録
                        FCLib.fc.gグラフィック関係.draw文字列(g, 120, 4, "登録数 最新作成日", i表面色, "ＭＳ ゴシック", 9, True)
                    Case en.タブシート_番号.アセスメント_簡易, _
                         en.タブシート_番号.提供サービス計画書_訪問介護, _
                         en.タブシート_番号.提供サービス計画書_通所介護, _
                         en.タブシート_番号.提供サービス計画書_通所リハビリ
                        ' Pages 12 and 13 show evaluation rows in the cell routine, so the header
                        ' says evaluation date instead of creation date.
                        Dim ss As String = "No 最新作成日"
                        If PageNo = 13 OrElse PageNo = 12 Then
                            'H27機能訓練計画書 最新評価, H27通所介護計画書 最新評価
                            ss = "No 最新評価日"
                        End If
                        FCLib.fc.gグラフィック関係.draw文字列(g, 130, 4, ss, i表面色, "ＭＳ ゴシック", 9, True)

                    Case en.タブシート_番号.提供サービス計画書_訪問看護
                        Select Case PageNo
                            Case 0, 1 '表題、アセス
                                FCLib.fc.gグラフィック関係.draw文字列(g, 130, 4, "No 最新作成日", i表面色, "ＭＳ ゴシック", 9, True)
                            Case Else
                                FCLib.fc.gグラフィック関係.draw文字列(g, 120, 4, "登録数 最新作成日", i表面色, "ＭＳ ゴシック", 9, True)
                        End Select
                    Case en.タブシート_番号.提供サービス計画書_リハビリ実施計画書
                        FCLib.fc.gグラフィック関係.draw文字列(g, 130, 4, "No 最新作成日", i表面色, "ＭＳ ゴシック", 9, True)
                    Case en.タブシート_番号.提供サービス計画書_福祉用具
                        FCLib.fc.gグラフィック関係.draw文字列(g, 130, 4, "No 最新作成日", i表面色, "ＭＳ ゴシック", 9, True)
                End Select
            ' This group sets no bRet, so it still draws its header but returns False, and the
            ' caller sees it as not handled.
            Case en.タブボタン_番号.健康管理
                Select Case Run.MinorNo
                    Case en.タブシート_番号.健康管理_経過記録
                        FCLib.fc.gグラフィック関係.draw文字列(g, 120, 4, "登録数 最新作成日", i表面色, "ＭＳ ゴシック", 9, True)
                End Select
        End Select
        ' False for any MajorNo outside the listed groups, including 予定管理, which the footer
        ' routine handles instead.
        Return bRet
    End Function
    ''' <summary>
    ''' Draws nothing. It returns True only when the current tab group is 予定管理, which marks the
    ''' footer as handled for that tab alone.
    ''' </summary>
    Public Function 利用者リスト_フッタ表示処理(g As Graphics, width As Integer, height As Integer, i表面色 As Color) As Boolean

        Dim bRet As Boolean = False
        Select Case Run.MajorNo
            Case en.タブボタン_番号.予定管理
                bRet = True
        End Select

        Return bRet
    End Function

    ''' <summary>
    ''' Draws one number-and-date pair with the same rules as drawNumberAndDate. The number is
    ''' always at (130,3) and only the date position comes from x and y. LoadDate and LoadNo are
    ''' ByRef but are only read, so callers can pass record properties directly.
    ''' </summary>
    Private Sub 利用者リスト_Extra表示処理Extracted(g As Graphics, w表示色 As Color, x As Integer, y As Integer, ByRef LoadDate As Date, ByRef LoadNo As Integer)
        ' Both conditions must hold. A record with number 0, or with a null date, leaves the cell
        ' empty.
        If LoadNo <> 0 And (FCLib.mAdo.isNullDate(LoadDate) = False) Then
            Dim s登録日 As String = FCLib.fc.d日付関係.和暦簡略Dot表示YMD(LoadDate)
            ' The "0#" format pads to at least two digits: 7 becomes "07", and 123 stays "123".
            FCLib.fc.gグラフィック関係.draw文字列(g, 130, 3, Format(LoadNo, "0#"), w表示色, "ＭＳ ゴシック", 9, False)
            FCLib.fc.gグラフィック関係.draw文字列(g, x, y, s登録日, w表示色, "ＭＳ ゴシック", 9, False)
        End If
    End Sub

    ''' <summary>
    ''' Draws the per-row detail cell for one user record rd, choosing the source fields from
    ''' MajorNo, MinorNo and PageNo. Most branches read a latest number and date, colour them with
    ''' an expiry-colour function from mBrivariaModule, and draw them at x=130 (number) and x=150
    ''' (date). It always returns True, even when nothing is drawn.
    ''' </summary>
    Public Function 利用者リスト_Extra表示処理(ByRef rd As cCashRiyosya, g As Graphics, width As Integer, height As Integer, ButtonStatus As FCLib.en.ボタン_表示状態) As Boolean

        Dim ado As FCLib.cAdo
        Dim i登録日 As Date
        Dim LoadNo As Integer
        Dim s登録日 As String
        Dim w表示色 As Color
        Dim i白_背景色 As Color = Color.Empty
        w表示色 = Color.Black

        Dim x枠下線 As Integer = 0
        Dim y As Integer = 3
        s登録日 = ""

        w表示色 = Color.Black
        ' The button-state colour is only the default. Most branches below overwrite w表示色 with a
        ' date-based colour, so this default shows only where a branch sets no colour, such as
        ' 利用者情報 and the 療養指導 pages.
        If ButtonStatus <> FCLib.en.ボタン_表示状態.非表示 Then
            w表示色 = Run.Get背景色と枠色(MajorNo)
        End If
        ado = FCLib.fc.AdoObj_Seq
        s登録日 = ""
        ' 150 is the date column for two-digit numbers. Count branches shift it to 155, and the
        ' guideline branch moves it to 105.
        x枠下線 = 150

        Select Case MajorNo
            Case en.タブボタン_番号.利用者情報
                Select Case MinorNo
                    Case en.タブシート_番号.利用者情報_注意事項
                        ' This branch shows a count, not a record number, so it uses "0##": 5
                        ' becomes "005". The date moves 5 pixels right so the wider number does
                        ' not overlap it.
                        LoadNo = rd.K_注意事項_回数
                        i登録日 = rd.K_注意事項_最新作成日
                        If LoadNo <> 0 And FCLib.mAdo.isNullDate(i登録日) = False Then
                            s登録日 = FCLib.fc.d日付関係.和暦簡略Dot表示YMD(i登録日)
                            FCLib.fc.gグラフィック関係.draw文字列(g, 130, 3, Format(LoadNo, "0##"), w表示色, "ＭＳ ゴシック", 9, False)
                            FCLib.fc.gグラフィック関係.draw文字列(g, x枠下線 + 5, y, s登録日, w表示色, "ＭＳ ゴシック", 9, False)
                        End If
                    Case en.タブシート_番号.利用者情報_認定調査
                        LoadNo = rd.A_認定調査_最新作成番号
                        i登録日 = rd.A_認定調査_最新作成日
                        If LoadNo <> 0 And FCLib.mAdo.isNullDate(i登録日) = False Then
                            s登録日 = FCLib.fc.d日付関係.和暦簡略Dot表示YMD(i登録日)
                            FCLib.fc.gグラフィック関係.draw文字列(g, 130, 3, Format(LoadNo, "0#"), w表示色, "ＭＳ ゴシック", 9, False)
                            FCLib.fc.gグラフィック関係.draw文字列(g, x枠下線, y, s登録日, w表示色, "ＭＳ ゴシック", 9, False)
                        End If

                End Select
            Case en.タブボタン_番号.アセスメント, en.タブボタン_番号.入居状況管理
                Select Case MinorNo
                    Case en.タブシート_番号.アセスメント_TOP, en.タブシート_番号.アセスメント_簡易
                        '簡易アセスメント--------------------------------------------------------------
                        drawNumberAndDate(g, x枠下線, y, rd.A_簡易アセスメント_最新作成番号_表示モード別, rd.A_簡易アセスメント_最新作成日_表示モード別, mBrivariaModule.m更新期限カラー設定_アセスand居宅S計画(rd.A_簡易アセスメント_最新作成日_表示モード別))

                    ' Draws three things in a narrower layout: the number at x=90, the creation
                    ' date at 150-45=105, and, after a colon at x=160, the survey date linked to
                    ' this assessment.
                    Case en.タブシート_番号.アセスメント_ガイドライン
                        '改訂前アセスメント--------------------------------------------------------------
                        LoadNo = rd.A_ガイドライン_最新作成番号
                        i登録日 = rd.A_ガイドライン_最新作成日
                        w表示色 = mBrivariaModule.m更新期限カラー設定_アセスand居宅S計画(rd.A_ガイドライン_最新作成日)
                        Dim Loadチェックアセス認定調査 As Integer
                        Dim Loadチェックアセス認定調査日 As Date
                        Loadチェックアセス認定調査 = rd.A_ガイドライン_認定調査作成番号
                        Loadチェックアセス認定調査日 = rd.A_ガイドライン_認定調査実施日

                        ' The survey date is drawn only inside this check, so it never appears
                        ' without the assessment number and date, even when it is set.
                        If LoadNo <> 0 And FCLib.mAdo.isNullDate(i登録日) = False Then
                            s登録日 = FCLib.fc.d日付関係.和暦簡略Dot表示YMD(i登録日)
                            FCLib.fc.gグラフィック関係.draw文字列(g, 90, 3, Format(LoadNo, "0#"), w表示色, "ＭＳ ゴシック", 9, False)
                            FCLib.fc.gグラフィック関係.draw文字列(g, x枠下線 - 45, y, s登録日, w表示色, "ＭＳ ゴシック", 9, False)
                            ' The colon-prefixed survey date is skipped on its own when it is
                            ' null, leaving just the number and creation date.
                            If FCLib.mAdo.isNullDate(Loadチェックアセス認定調査日) = False Then
                                FCLib.fc.gグラフィック関係.draw文字列(g, 160, 3, ":" & FCLib.fc.d日付関係.和暦簡略Dot表示YMD(Loadチェックアセス認定調査日), w表示色, "ＭＳ ゴシック", 9, False)
                            End If
                        End If
                    Case en.タブシート_番号.アセスメント_包括的自立支援
                        LoadNo = rd.A_包括的自立支援プログラム_最新作成番号
                        i登録日 = rd.A_包括的自立支援プログラム_最終更新日
                        ' The colour here comes from the last-update date, the same field that is
                        ' displayed.
                        w表示色 = mBrivariaModule.m更新期限カラー設定_アセスand居宅S計画(rd.A_包括的自立支援プログラム_最終更新日)
                        If LoadNo <> 0 And FCLib.mAdo.isNullDate(i登録日) = False Then
                            s登録日 = FCLib.fc.d日付関係.和暦簡略Dot表示YMD(i登録日)
                            FCLib.fc.gグラフィック関係.draw文字列(g, 130, 3, Format(LoadNo, "0#"), w表示色, "ＭＳ ゴシック", 9, False)
                            FCLib.fc.gグラフィック関係.draw文字列(g, x枠下線, y, s登録日, w表示色, "ＭＳ ゴシック", 9, False)
                        End If
                End Select
            Case en.タブボタン_番号.居宅サービス計画
                Select Case MinorNo
                    ' The TOP sheet has no per-user detail, so its row stays empty apart from the
                    ' name drawn elsewhere.
                    Case en.タブシート_番号.居宅サービス計画書_TOP
                    Case en.タブシート_番号.居宅サービス計画書_基本調査
                        LoadNo = rd.K_基本調査票_最新作成番号
                        i登録日 = rd.K_基本調査票_最新作成日
                        w表示色 = mBrivariaModule.m更新期限カラー設定_アセスand居宅S計画(rd.K_基本調査票_最新作成日)
                        If LoadNo <> 0 And FCLib.mAdo.isNullDate(i登録日) = False Then
                            s登録日 = FCLib.fc.d日付関係.和暦簡略Dot表示YMD(i登録日)
                            FCLib.fc.gグラフィック関係.draw文字列(g, 130, 3, Format(LoadNo, "0#"), w表示色, "ＭＳ ゴシック", 9, False)
                            FCLib.fc.gグラフィック関係.draw文字列(g, x枠下線, y, s登録日, w表示色, "ＭＳ ゴシック", 9, False)
                        End If
                    Case en.タブシート_番号.居宅サービス計画書_居宅計画書
                        ' The page map here must match the one in brivariaKeyFld's matching branch
                        ' (4 meeting, 5 inquiry, 6 monitoring, 7 evaluation, others the plan).
                        ' Otherwise the shown date and the sort key refer to different records.
                        Select Case PageNo
                            Case 4 '会議
                                LoadNo = rd.K_会議要点_回数
                                i登録日 = rd.K_会議要点_最新作成日
                                w表示色 = mBrivariaModule.m更新期限カラー設定_アセスand居宅S計画(rd.K_会議要点_最新作成日)
                                If LoadNo <> 0 And FCLib.mAdo.isNullDate(i登録日) = False Then
                                    s登録日 = FCLib.fc.d日付関係.和暦簡略Dot表示YMD(i登録日)
                                    FCLib.fc.gグラフィック関係.draw文字列(g, 130, 3, Format(LoadNo, "0#"), w表示色, "ＭＳ ゴシック", 9, False)
                                    FCLib.fc.gグラフィック関係.draw文字列(g, x枠下線, y, s登録日, w表示色, "ＭＳ ゴシック", 9, False)
                                End If
                            Case 5 '照会内容
                                LoadNo = rd.K_照会内容_回数
                                i登録日 = rd.K_照会内容_最新作成日
                                w表示色 = mBrivariaModule.m更新期限カラー設定_アセスand居宅S計画(rd.K_照会内容_最新作成日)
                                If LoadNo <> 0 And FCLib.mAdo.isNullDate(i登録日) = False Then
                                    s登録日 = FCLib.fc.d日付関係.和暦簡略Dot表示YMD(i登録日)
                                    FCLib.fc.gグラフィック関係.draw文字列(g, 130, 3, Format(LoadNo, "0#"), w表示色, "ＭＳ ゴシック", 9, False)
                                    FCLib.fc.gグラフィック関係.draw文字列(g, x枠下線, y, s登録日, w表示色, "ＭＳ ゴシック", 9, False)
                                End If
                            Case 6 'モニタリング
                                LoadNo = rd.K_モニタリング_回数
                                i登録日 = rd.K_モニタリング_最新作成日
                                ' Monitoring and evaluation pages use the monitoring colour rule,
                                ' not the assessment rule used by the other pages.
                                w表示色 = mBrivariaModule.m更新期限カラー設定_モニタリングand支援経過(rd.K_モニタリング_最新作成日)
                                If LoadNo <> 0 And FCLib.mAdo.isNullDate(i登録日) = False Then
                                    s登録日 = FCLib.fc.d日付関係.和暦簡略Dot表示YMD(i登録日)
                                    FCLib.fc.gグラフィック関係.draw文字列(g, 130, 3, Format(LoadNo, "0#"), w表示色, "ＭＳ ゴシック", 9, False)
                                    FCLib.fc.gグラフィック関係.draw文字列(g, x枠下線, y, s登録日, w表示色, "ＭＳ ゴシック", 9, False)
                                End If
                            Case 7 '評価表
                                LoadNo = rd.K_評価表_回数
                                i登録日 = rd.K_評価表_最新作成日
                                w表示色 = mBrivariaModule.m更新期限カラー設定_モニタリングand支援経過(rd.K_評価表_最新作成日)
                                If LoadNo <> 0 And FCLib.mAdo.isNullDate(i登録日) = False Then
                                    s登録日 = FCLib.fc.d日付関係.和暦簡略Dot表示YMD(i登録日)
                                    FCLib.fc.gグラフィック関係.draw文字列(g, 130, 3, Format(LoadNo, "0#"), w表示色, "ＭＳ ゴシック", 9, False)
                                    FCLib.fc.gグラフィック関係.draw文字列(g, x枠下線, y, s登録日, w表示色, "ＭＳ ゴシック", 9, False)
                                End If
                            Case Else
                                LoadNo = rd.K_サービス計画書_最新作成番号
                                i登録日 = rd.K_サービス計画書_最新作成日
                                w表示色 = mBrivariaModule.m更新期限カラー設定_アセスand居宅S計画(rd.K_サービス計画書_最新作成日)
                                If LoadNo <> 0 And FCLib.mAdo.isNullDate(i登録日) = False Then
                                    s登録日 = FCLib.fc.d日付関係.和暦簡略Dot表示YMD(i登録日)
                                    FCLib.fc.gグラフィック関係.draw文字列(g, 130, 3, Format(LoadNo, "0#"), w表示色, "ＭＳ ゴシック", 9, False)
                                    FCLib.fc.gグラフィック関係.draw文字列(g, x枠下線, y, s登録日, w表示色, "ＭＳ ゴシック", 9, False)
                                End If
                        End Select
                    Case en.タブシート_番号.居宅サービス計画書_予防計画書
                        '予防S計画書-------------------------------------------------
                        Select Case PageNo
                            ' Only pages 0 to 5 draw anything. Any other page of this sheet leaves
                            ' the cell empty.
                            Case 0, 1, 2, 3, 4, 5
                                LoadNo = rd.K_予防S計画書_最新作成番号
                                i登録日 = rd.K_予防S計画書_最新作成日
                                w表示色 = mBrivariaModule.m更新期限カラー設定_予防S計画(rd.K_予防S計画書_最新作成日)
                                If LoadNo <> 0 And FCLib.mAdo.isNullDate(i登録日) = False Then
                                    s登録日 = FCLib.fc.d日付関係.和暦簡略Dot表示YMD(i登録日)
                                    FCLib.fc.gグラフィック関係.draw文字列(g, 130, 3, Format(LoadNo, "0#"), w表示色, "ＭＳ ゴシック", 9, False)
                                    FCLib.fc.gグラフィック関係.draw文字列(g, x枠下線, y, s登録日, w表示色, "ＭＳ ゴシック", 9, False)
                                End If
                        End Select

                    ' Handled the same way as the matching case in the アセスメント group, so both tab
                    ' groups show the same simple-assessment cell.
                    Case en.タブシート_番号.アセスメント_TOP, en.タブシート_番号.アセスメント_簡易
                        '簡易アセスメント--------------------------------------------------------------
                        drawNumberAndDate(g, x枠下線, y, rd.A_簡易アセスメント_最新作成番号_表示モード別, rd.A_簡易アセスメント_最新作成日_表示モード別, mBrivariaModule.m更新期限カラー設定_アセスand居宅S計画(rd.A_簡易アセスメント_最新作成日_表示モード別))

                    Case en.タブシート_番号.居宅サービス計画書_介護経過
                        '経過記録--------------------------------------------------------------
                        LoadNo = rd.K_経過記録_回数
                        i登録日 = rd.K_経過記録_最新作成日
                        w表示色 = mBrivariaModule.m更新期限カラー設定_予防S計画(rd.K_経過記録_最新作成日)
                        If LoadNo <> 0 And FCLib.mAdo.isNullDate(i登録日) = False Then
                            FCLib.fc.gグラフィック関係.draw文字列(g, 130, 3, Format(LoadNo, "0##"), w表示色, "ＭＳ ゴシック", 9, False)
                            s登録日 = FCLib.fc.d日付関係.和暦簡略Dot表示YMD(i登録日)
                            FCLib.fc.gグラフィック関係.draw文字列(g, x枠下線 + 5, y, s登録日, w表示色, "ＭＳ ゴシック", 9, False)
                        End If

                    Case en.タブシート_番号.居宅サービス計画書_サービス利用申込み
                        '利用申込み--------------------------------------------------------------
                        LoadNo = rd.K_利用申し込み_回数
                        i登録日 = rd.K_利用申し込み_最新作成日
                        w表示色 = mBrivariaModule.m更新期限カラー設定_予防S計画(rd.K_利用申し込み_最新作成日)
                        If LoadNo <> 0 And FCLib.mAdo.isNullDate(i登録日) = False Then
                            s登録日 = FCLib.fc.d日付関係.和暦簡略Dot表示YMD(i登録日)
                            FCLib.fc.gグラフィック関係.draw文字列(g, 130, 3, Format(LoadNo, "0#"), w表示色, "ＭＳ ゴシック", 9, False)
                            FCLib.fc.gグラフィック関係.draw文字列(g, x枠下線, y, s登録日, w表示色, "ＭＳ ゴシック", 9, False)
                        End If
                    Case en.タブシート_番号.提供サービス計画書_訪問介護
                        '訪問介護計画書-------------------------------------------------------------------
                        Select Case PageNo
                            Case 3
                                LoadNo = rd.K_訪問介護指示書_最新作成番号
                                i登録日 = rd.K_訪問介護指示書_最新作成日
                                w表示色 = mBrivariaModule.m更新期限カラー設定_アセスand居宅S計画(rd.K_訪問介護指示書_最新作成日)

                            Case 4
                                LoadNo = rd.K_訪問介護評価書_最新作成番号
                                i登録日 = rd.K_訪問介護評価書_最新作成日
                                w表示色 = mBrivariaModule.m更新期限カラー設定_アセスand居宅S計画(rd.K_訪問介護評価書_最新作成日)
                            Case 2
                                '訪問介護計画書(個別)
                                LoadNo = rd.K_訪問介護計画書_最新作成番号_個別
                                i登録日 = rd.K_訪問介護計画書_最新作成日_個別
                                w表示色 = mBrivariaModule.m更新期限カラー設定_アセスand居宅S計画(rd.K_訪問介護計画書_最新作成日_個別)
                            Case Else
                                LoadNo = rd.K_訪問介護計画書_最新作成番号
                                i登録日 = rd.K_訪問介護計画書_最新作成日
                                w表示色 = mBrivariaModule.m更新期限カラー設定_アセスand居宅S計画(rd.K_訪問介護計画書_最新作成日)

                        End Select

                        ' One draw step for all pages of this sheet, so a page whose number is 0
                        ' shows an empty cell.
                        If LoadNo <> 0 And FCLib.mAdo.isNullDate(i登録日) = False Then
                            s登録日 = FCLib.fc.d日付関係.和暦簡略Dot表示YMD(i登録日)
                            FCLib.fc.gグラフィック関係.draw文字列(g, 130, 3, Format(LoadNo, "0#"), w表示色, "ＭＳ ゴシック", 9, False)
                            FCLib.fc.gグラフィック関係.draw文字列(g, x枠下線, y, s登録日, w表示色, "ＭＳ ゴシック", 9, False)
                        End If
                        ' Writes the user's name and the formatted date to the debug output. The
                        ' date is an empty string when nothing was drawn.
                        Debug.Print(rd.simei & " " & s登録日)
                    Case en.タブシート_番号.提供サービス計画書_訪問看護
                        '訪問看護計画書(計画書>=1)-------------------------------------------------------------------
                        LoadNo = rd.K_訪問看護計画書_最新作成番号
                        i登録日 = rd.K_訪問看護計画書_最新作成日
                        Select Case PageNo
                            Case 2
                                LoadNo = rd.K_訪問看護指示書_登録数
                                i登録日 = rd.K_訪問看護指示書_最新作成日
                            Case 3
                                LoadNo = rd.K_訪問看護計画書Renew_登録数
                                i登録日 = rd.K_訪問看護計画書Renew_最新作成日
                            Case 4
                                LoadNo = rd.K_訪問看護記録書Ⅰ_登録数
                                i登録日 = rd.K_訪問看護記録書Ⅰ_最新作成日
                            Case 5
                                LoadNo = rd.K_訪問看護記録書Ⅱ_登録数
                                i登録日 = rd.K_訪問看護記録書Ⅱ_最新作成日
                            Case 6
                                LoadNo = rd.K_訪問看護報告書_登録数
                                i登録日 = rd.K_訪問看護報告書_最新作成日
                            Case 7
                                LoadNo = rd.K_訪問看護情報提供書_登録数
                                i登録日 = rd.K_訪問看護情報提供書_最新作成日
                        End Select
                        ' Coloured after the page selection, so the colour always follows the date
                        ' that is actually displayed.
                        w表示色 = mBrivariaModule.m更新期限カラー設定_アセスand居宅S計画(i登録日)
                        If LoadNo <> 0 And FCLib.mAdo.isNullDate(i登録日) = False Then
                            s登録日 = FCLib.fc.d日付関係.和暦簡略Dot表示YMD(i登録日)
                            FCLib.fc.gグラフィック関係.draw文字列(g, 130, 3, Format(LoadNo, "0#"), w表示色, "ＭＳ ゴシック", 9, False)
                            FCLib.fc.gグラフィック関係.draw文字列(g, x枠下線, y, s登録日, w表示色, "ＭＳ ゴシック", 9, False)
                        End If
                        ' The missing-instruction mark is drawn independently of the number and
                        ' date, so it can appear even on a row whose cell is otherwise empty.
                        If m利用者リスト.f_サービス計画_訪問看護_エラーチェック(rd) = m利用者リスト.enサービス計画_訪問看護_エラーチェック.指示書未作成 Then
                            Dim wX場所_訪問看護_指示書未作成 As Integer = 100
                            Dim wY場所_訪問看護_指示書未作成 As Integer = 3
                            Dim w幅_枠_訪問看護_指示書未作成 As Integer = 15
                            Dim h高さ_枠_訪問看護_指示書未作成 As Integer = w幅_枠_訪問看護_指示書未作成
                            Dim cl As Color = FCLib.PropIni.Getサービス計画_指示書未作成_マーク表示色()
                            FCLib.fc.gグラフィック関係.draw文字列(g, wX場所_訪問看護_指示書未作成, wY場所_訪問看護_指示書未作成, "指", cl, "ＭＳ ゴシック", 9, False)
                            ' The box arguments work out to 99, 1, 114 and 15, drawn in the
                            ' configured mark colour around the "指" glyph at (100,3).
                            FCLib.fc.gグラフィック関係.draw四角形(g, wX場所_訪問看護_指示書未作成 - 1, wY場所_訪問看護_指示書未作成 - 2, wX場所_訪問看護_指示書未作成 + w幅_枠_訪問看護_指示書未作成 - 1, wY場所_訪問看護_指示書未作成 + h高さ_枠_訪問看護_指示書未作成 - 3, cl, 1)
                        End If

                    Case en.タブシート_番号.提供サービス計画書_療養指導
                        ' Pages 6 and 7 show only a date and page 8 shows number and date. All
                        ' other pages show the arrival marker and a date, and each case has its
                        ' own null check.
                        Select Case PageNo
                            Case 6 '在宅医療計画書
                                ' No colour is set in this branch, so the text uses the black or
                                ' button-state default from the top of the method.
                                If FCLib.mAdo.isNullDate(rd.療養管理_在宅医療計画書_最終更新日) = False Then
                                    FCLib.fc.gグラフィック関係.draw文字列(g, 130, 3, FCLib.fc.d日付関係.和暦簡略Dot表示YMD(rd.療養管理_在宅医療計画書_最終更新日), w表示色, "ＭＳ ゴシック", 9, False)
                                End If
                            Case 7 '情報提供書
                                If FCLib.mAdo.isNullDate(rd.療養管理_支援向け診療情報提供書_最終更新日) = False Then
                                    FCLib.fc.gグラフィック関係.draw文字列(g, 130, 3, FCLib.fc.d日付関係.和暦簡略Dot表示YMD(rd.療養管理_支援向け診療情報提供書_最終更新日), w表示色, "ＭＳ ゴシック", 9, False)
                                End If
                            Case 8 '主治医意見書
                                LoadNo = rd.主治医意見書_最新作成番号
                                i登録日 = rd.主治医意見書_最新作成日
                                If LoadNo <> 0 And FCLib.mAdo.isNullDate(i登録日) = False Then
                                    s登録日 = FCLib.fc.d日付関係.和暦簡略Dot表示YMD(i登録日)
                                    FCLib.fc.gグラフィック関係.draw文字列(g, 130, 3, Format(LoadNo, "0#"), w表示色, "ＭＳ ゴシック", 9, False)
                                    FCLib.fc.gグラフィック関係.draw文字列(g, x枠下線, y, s登録日, w表示色, "ＭＳ ゴシック", 9, False)
                                End If
                            Case Else
                                ' The arrival field is joined to the date with a colon and drawn
                                ' at x=130, the number column, since this case has no record
                                ' number.
                                If FCLib.mAdo.isNullDate(rd.居宅療養計画書_最終更新日) = False Then
                                    FCLib.fc.gグラフィック関係.draw文字列(g, 130, 3, rd.居宅療養計画書_提供書到着 & ":" & FCLib.fc.d日付関係.和暦簡略Dot表示YMD(rd.居宅療養計画書_最終更新日), w表示色, "ＭＳ ゴシック", 9, False)
                                End If
                        End Select
                    Case en.タブシート_番号.提供サービス計画書_通所介護
                        ' Set when the older plan is newer than its replacement, so the row can be
                        ' marked as showing the old format.
                        Dim b旧計画書表示が必要か As Boolean = False
                        Select Case PageNo
                            Case 11
                                ' The comparison is strict, so on equal dates the replacement plan
                                ' wins and no "旧" mark is shown. For example, old 2 days later
                                ' gives True, and the same day gives False.
                                If rd.K_通所介護計画書_最新作成日 > rd.K_H27機能訓練計画書_最新作成日 Then
                                    b旧計画書表示が必要か = True
                                    LoadNo = rd.K_通所介護計画書_最新作成番号
                                    i登録日 = rd.K_通所介護計画書_最新作成日
                                    w表示色 = mBrivariaModule.m更新期限カラー設定_アセスand居宅S計画(rd.K_通所介護計画書_最新作成日)
                                Else
                                    b旧計画書表示が必要か = False
                                    LoadNo = rd.K_H27機能訓練計画書_加算1_計画書番号
                                    i登録日 = rd.K_H27機能訓練計画書_最新作成日
                                    w表示色 = mBrivariaModule.m更新期限カラー設定_アセスand居宅S計画(rd.K_H27機能訓練計画書_最新作成日)
                                End If
                            ' Pages 12 and 13 show evaluations, so they never fall back to the
                            ' older plan.
                            Case 13
                                b旧計画書表示が必要か = False
                                LoadNo = rd.K_H27機能訓練計画書_最新評価番号
                                i登録日 = rd.K_H27機能訓練計画書_最新評価日
                                w表示色 = mBrivariaModule.m更新期限カラー設定_アセスand居宅S計画(rd.K_H27機能訓練計画書_最新評価日)
                            Case 12
                                b旧計画書表示が必要か = False
                                LoadNo = rd.K_H27通所介護計画書_最新評価番号
                                i登録日 = rd.K_H27通所介護計画書_最新評価日
                                w表示色 = mBrivariaModule.m更新期限カラー設定_アセスand居宅S計画(rd.K_H27通所介護計画書_最新評価日)
                            Case Else
                                If rd.K_通所介護計画書_最新作成日 > rd.K_H27通所介護計画書_最新作成日 Then
                                    b旧計画書表示が必要か = True
                                    LoadNo = rd.K_通所介護計画書_最新作成番号
                                    i登録日 = rd.K_通所介護計画書_最新作成日
                                    w表示色 = mBrivariaModule.m更新期限カラー設定_アセスand居宅S計画(rd.K_通所介護計画書_最新作成日)
                                Else
                                    b旧計画書表示が必要か = False
                                    LoadNo = rd.K_H27通所介護計画書_計画書番号
                                    i登録日 = rd.K_H27通所介護計画書_最新作成日
                                    w表示色 = mBrivariaModule.m更新期限カラー設定_アセスand居宅S計画(rd.K_H27通所介護計画書_最新作成日)
                                End If
                        End Select

                        ' One draw step for every page of this sheet, after the branch above has
                        ' chosen the number, date and colour.
                        If LoadNo <> 0 And FCLib.mAdo.isNullDate(i登録日) = False Then
                            s登録日 = FCLib.fc.d日付関係.和暦簡略Dot表示YMD(i登録日)
                            FCLib.fc.gグラフィック関係.draw文字列(g, 130, 3, Format(LoadNo, "0#"), w表示色, "ＭＳ ゴシック", 9, False)
                            FCLib.fc.gグラフィック関係.draw文字列(g, x枠下線, y, s登録日, w表示色, "ＭＳ ゴシック", 9, False)
                        End If
                        ' Draws a grey "旧" glyph boxed at x=115, just left of the number column,
                        ' to flag that the displayed number and date belong to the older plan.
                        If b旧計画書表示が必要か = True Then
                            Dim wX場所_通所介護_旧計画書表示 As Integer = 115
                            Dim wY場所_通所介護_旧計画書表示 As Integer = 3
                            Dim w幅_枠_通所介護_旧計画書表示 As Integer = 15
                            Dim h高さ_枠_通所介護_旧計画書表示 As Integer = w幅_枠_通所介護_旧計画書表示
                            Dim cl As Color = Color.Gray
                            FCLib.fc.gグラフィック関係.draw文字列(g, wX場所_通所介護_旧計画書表示, wY場所_通所介護_旧計画書表示, "旧", cl, "ＭＳ ゴシック", 9, False)
                            FCLib.fc.gグラフィック関係.draw四角形(g, wX場所_通所介護_旧計画書表示 - 1, wY場所_通所介護_旧計画書表示 - 2, wX場所_通所介護_旧計画書表示 + w幅_枠_通所介護_旧計画書表示 - 1, wY場所_通所介護_旧計画書表示 + h高さ_枠_通所介護_旧計画書表示 - 3, cl, 1)

                        End If

                    Case en.タブシート_番号.提供サービス計画書_通所リハビリ
                        LoadNo = rd.K_通所リハビリ計画書_最新作成番号
                        i登録日 = rd.K_通所リハビリ計画書_最新作成日
                        w表示色 = mBrivariaModule.m更新期限カラー設定_アセスand居宅S計画(rd.K_通所リハビリ計画書_最新作成日)
                        If LoadNo <> 0 And FCLib.mAdo.isNullDate(i登録日) = False Then
                            s登録日 = FCLib.fc.d日付関係.和暦簡略Dot表示YMD(i登録日)
                            FCLib.fc.gグラフィック関係.draw文字列(g, 130, 3, Format(LoadNo, "0#"), w表示色, "ＭＳ ゴシック", 9, False)
                            FCLib.fc.gグラフィック関係.draw文字列(g, x枠下線, y, s登録日, w表示色, "ＭＳ ゴシック", 9, False)
                        End If
                    Case en.タブシート_番号.提供サービス計画書_経過記録
                        '経過記録--------------------------------------------------------------
                        LoadNo = rd.K_提供_経過記録_回数
                        i登録日 = rd.K_提供_経過記録_最新作成日
                        w表示色 = mBrivariaModule.m更新期限カラー設定_予防S計画(rd.K_提供_経過記録_最新作成日)
                        If LoadNo <> 0 And FCLib.mAdo.isNullDate(i登録日) = False Then
                            FCLib.fc.gグラフィック関係.draw文字列(g, 130, 3, Format(LoadNo, "0##"), w表示色, "ＭＳ ゴシック", 9, False)
                            s登録日 = FCLib.fc.d日付関係.和暦簡略Dot表示YMD(i登録日)
                            FCLib.fc.gグラフィック関係.draw文字列(g, x枠下線 + 5, y, s登録日, w表示色, "ＭＳ ゴシック", 9, False)
                        End If
                    ' Uses the extracted helper with the monitoring colour rule. The date lands at
                    ' x=150 as in the two-digit branches.
                    Case en.タブシート_番号.提供サービス計画書_リハビリ実施計画書
                        利用者リスト_Extra表示処理Extracted(g, mBrivariaModule.m更新期限カラー設定_モニタリングand支援経過(rd.リハビリ計画_最終更新日), x枠下線, y, rd.リハビリ計画_最終更新日, rd.リハビリ計画_最新作成番号)

                    Case en.タブシート_番号.提供サービス計画書_福祉用具
                        LoadNo = rd.K_福祉用具貸与計画書_最新作成番号
                        i登録日 = rd.K_福祉用具貸与計画書_最新作成日
                        w表示色 = mBrivariaModule.m更新期限カラー設定_アセスand居宅S計画(rd.K_福祉用具貸与計画書_最新作成日)
                        If LoadNo <> 0 And FCLib.mAdo.isNullDate(i登録日) = False Then
                            s登録日 = FCLib.fc.d日付関係.和暦簡略Dot表示YMD(i登録日)
                            FCLib.fc.gグラフィック関係.draw文字列(g, 130, 3, Format(LoadNo, "0#"), w表示色, "ＭＳ ゴシック", 9, False)
                            FCLib.fc.gグラフィック関係.draw文字列(g, x枠下線, y, s登録日, w表示色, "ＭＳ ゴシック", 9, False)
                        End If
                        ' Same debug trace of name and date as the 訪問介護 branch.
                        Debug.Print(rd.simei & " " & s登録日)
                End Select
            ' Count-style cell for the 健康管理 group: three-digit number, and the date at x=155.
            Case en.タブボタン_番号.健康管理
                Select Case MinorNo
                    Case en.タブシート_番号.健康管理_経過記録
                        '経過記録--------------------------------------------------------------
                        LoadNo = rd.K_居住_経過記録_回数
                        i登録日 = rd.K_居住_経過記録_最新作成日
                        w表示色 = mBrivariaModule.m更新期限カラー設定_予防S計画(rd.K_居住_経過記録_最新作成日)
                        If LoadNo <> 0 And FCLib.mAdo.isNullDate(i登録日) = False Then
                            FCLib.fc.gグラフィック関係.draw文字列(g, 130, 3, Format(LoadNo, "0##"), w表示色, "ＭＳ ゴシック", 9, False)
                            s登録日 = FCLib.fc.d日付関係.和暦簡略Dot表示YMD(i登録日)
                            FCLib.fc.gグラフィック関係.draw文字列(g, x枠下線 + 5, y, s登録日, w表示色, "ＭＳ ゴシック", 9, False)
                        End If
                End Select
        End Select
        ' Always True, including when no branch matched or the record had nothing to show.
        Return True
    End Function

    ''' <summary>
    ''' Draws up to three thin filled bars whose count and colour show how far the target date is
    ''' from the base date. The end coordinate top+14 is the same for every bar, so the bars share a
    ''' bottom edge and shrink in height (12, 9, 6) from left to right. NowPage="モニタリング" switches to
    ''' a shorter 30-day scale.
    ''' </summary>
    Public Sub DrawGraphByDate(g As Graphics, left As Integer, top As Integer, i表示色 As Color, i対象年月日 As Date, Optional i基準年月日 As Date = Nothing, Optional NowPage As String = "")
        ' With no target date nothing is drawn. A null base date is replaced with today's date
        ' from 当日(False).
        If FCLib.mAdo.isNullDate(i対象年月日) = True Then Exit Sub
        If FCLib.mAdo.isNullDate(i基準年月日) = True Then i基準年月日 = FCLib.fc.d日付関係.当日(False)

        Dim iDiffDay As Long
        Dim wHeight As Integer
        Dim c表示色 As Color
        c表示色 = i表示色
        Dim iLastDay As Integer
        Dim iNowDay As Integer
        top = top + 2
        wHeight = 12

        ' Default scale: window 90, three-bar threshold 60, two-bar threshold 30.
        iLastDay = 90
        iNowDay = 60
        Dim i標準日 As Integer = 30
        ' Monitoring scale: window 30, with both the three-bar and the red thresholds at 10.
        If NowPage = "モニタリング" Then
            iLastDay = 30
            iNowDay = 10
            i標準日 = 10
        End If

        ' DateDiff returns base minus target in days, which is negative while the target is still
        ' ahead. Adding the window shifts it, so a target 90 days ahead gives 0.
        iDiffDay = DateDiff(DateInterval.Day, i対象年月日, i基準年月日)
        iDiffDay = iDiffDay + iLastDay
        ' The accepted range is fixed at 0 to 90 and does not change with the scale. On the
        ' default scale a target 1 day in the past gives 91 and draws nothing. On the monitoring
        ' scale the target can be up to 60 days past.
        Select Case iDiffDay
            Case 0 To 90
            Case Else
                Exit Sub
        End Select

        ' Worked example on the default scale: a target 10 days ahead gives 80, so all three bars
        ' are drawn. A target 45 days ahead gives 45, which skips this bar.
        If iDiffDay > iNowDay Then
            FCLib.fc.gグラフィック関係.draw四角形_塗りつぶし(g, left, top, left + 2, top + wHeight, c表示色, c表示色, 1)
        End If

        ' Each later bar moves 4 right and 3 down and loses 3 in height, so its bottom stays at
        ' the same y as the first bar.
        left = left + 4
        top = top + 3

        wHeight = wHeight - 3
        ' A value exactly equal to the two-bar threshold skips this bar but does not turn the last
        ' bar red, because both tests are strict.
        If iDiffDay > i標準日 Then
            FCLib.fc.gグラフィック関係.draw四角形_塗りつぶし(g, left, top, left + 2, top + wHeight, c表示色, c表示色, 1)
        End If
        left = left + 4
        top = top + 3
        wHeight = wHeight - 3
        ' Default scale example: a target 70 days ahead gives 20, which is below 30, so only the
        ' last bar is drawn, in red. Monitoring example: a target 25 days ahead gives 5, which is
        ' also red.
        If iDiffDay < i標準日 Then
            c表示色 = Color.Red
        End If
        ' The last bar is drawn for every in-range value, so at least one bar appears whenever the
        ' date passes the range check.
        FCLib.fc.gグラフィック関係.draw四角形_塗りつぶし(g, left, top, left + 2, top + wHeight, c表示色, c表示色, 1)


    End Sub


    ''' <summary>
    ''' Builds a text sort key from the same latest date that the detail cell shows for the current
    ''' sheet and page. The MajorNo parameter shadows Run.MajorNo, while MinorNo and PageNo are
    ''' still read from Run.
    ''' </summary>
    Public Function brivariaMakeKeyList(MajorNo As en.タブボタン_番号, RiyosyaList As cCashRiyosya) As String

        ' Ten zeros for every tab group other than 居宅サービス計画, so rows in those groups all share one
        ' key.
        Dim brivariaKeyFld As String = "0000000000"
        Dim daySaisin As Date
        Dim DiffDay As Long
        ' Sheets not listed below leave daySaisin at the Date default it was declared with, and
        ' the null check further down then decides the key.
        Select Case MajorNo
            Case en.タブボタン_番号.居宅サービス計画
                Select Case MinorNo
                    Case en.タブシート_番号.居宅サービス計画書_基本調査
                        daySaisin = RiyosyaList.K_基本調査票_最新作成日
                    Case en.タブシート_番号.居宅サービス計画書_居宅計画書
                        Select Case PageNo
                            Case 4 '会議
                                daySaisin = RiyosyaList.K_会議要点_最新作成日
                            Case 5 '照会内容
                                daySaisin = RiyosyaList.K_照会内容_最新作成日
                            Case 6 'モニタリング
                                daySaisin = RiyosyaList.K_モニタリング_最新作成日
                            Case 7 '評価表
                                daySaisin = RiyosyaList.K_評価表_最新作成日
                            Case Else
                                daySaisin = RiyosyaList.K_サービス計画書_最新作成日
                        End Select
                    Case en.タブシート_番号.居宅サービス計画書_予防計画書
                        daySaisin = RiyosyaList.K_予防S計画書_最新作成日
                    Case en.タブシート_番号.居宅サービス計画書_サービス利用申込み
                        daySaisin = RiyosyaList.K_利用申し込み_最新作成日
                    Case en.タブシート_番号.居宅サービス計画書_介護経過
                        daySaisin = RiyosyaList.K_経過記録_最新作成日
                    Case en.タブシート_番号.提供サービス計画書_訪問介護
                        Select Case PageNo
                            Case 3
                                ' The date is read only when the record number is nonzero,
                                ' matching the cell, which draws nothing for number 0. Otherwise
                                ' daySaisin keeps its declared default.
                                If RiyosyaList.K_訪問介護指示書_最新作成番号 <> 0 Then
                                    daySaisin = RiyosyaList.K_訪問介護指示書_最新作成日
                                End If
                            Case 4
                                If RiyosyaList.K_訪問介護評価書_最新作成番号 <> 0 Then
                                    daySaisin = RiyosyaList.K_訪問介護評価書_最新作成日
                                End If
                            Case 2
                                '訪問介護計画書(個別)
                                If RiyosyaList.K_訪問介護計画書_最新作成番号_個別 <> 0 Then
                                    daySaisin = RiyosyaList.K_訪問介護計画書_最新作成日_個別
                                End If

                            Case Else
                                If RiyosyaList.K_訪問介護計画書_最新作成番号 <> 0 Then
                                    daySaisin = RiyosyaList.K_訪問介護計画書_最新作成日
                                End If

                        End Select

                    Case en.タブシート_番号.提供サービス計画書_訪問看護
                        Select Case PageNo
                            Case 2
                                daySaisin = RiyosyaList.K_訪問看護指示書_最新作成日
                            Case 3
                                daySaisin = RiyosyaList.K_訪問看護計画書Renew_最新作成日
                            Case 4
                                daySaisin = RiyosyaList.K_訪問看護記録書Ⅰ_最新作成日
                            Case 5
                                daySaisin = RiyosyaList.K_訪問看護記録書Ⅱ_最新作成日
                            Case 6
                                daySaisin = RiyosyaList.K_訪問看護報告書_最新作成日
                            Case 7
                                daySaisin = RiyosyaList.K_訪問看護情報提供書_最新作成日
                            Case Else
                                daySaisin = RiyosyaList.K_訪問看護計画書_最新作成日
                        End Select

                    Case en.タブシート_番号.提供サービス計画書_通所介護
                        ' The pages here are 10 to 13. Like the drawing code, page 11 takes the
                        ' later of the old plan and the H27 training plan. A
                        ' change to one page map needs the same change in the other.
                        Select Case PageNo
                            Case 10
                                daySaisin = RiyosyaList.K_H27通所介護計画書_最新作成日
                                If RiyosyaList.K_通所介護計画書_最新作成日 > daySaisin Then daySaisin = RiyosyaList.K_通所介護計画書_最新作成日
                            Case 12
                                daySaisin = RiyosyaList.K_H27通所介護計画書_最新評価日

                            Case 11
                                daySaisin = RiyosyaList.K_H27機能訓練計画書_最新作成日
                                If RiyosyaList.K_通所介護計画書_最新作成日 > daySaisin Then daySaisin = RiyosyaList.K_通所介護計画書_最新作成日
                            Case 13
                                daySaisin = RiyosyaList.K_H27機能訓練計画書_最新評価日
                            ' Pages 10 and Else both yield the later of the two plan dates. On
                            ' equal dates the value is the same whichever field is chosen, so the
                            ' key matches the cell's tie rule.
                            Case Else
                                daySaisin = RiyosyaList.K_通所介護計画書_最新作成日
                                If RiyosyaList.K_H27通所介護計画書_最新作成日 >= daySaisin Then daySaisin = RiyosyaList.K_H27通所介護計画書_最新作成日
                        End Select

                End Select
                ' A null date becomes all nines, so on an ascending sort users without that record
                ' fall after every dated user.
                If FCLib.mAdo.isNullDate(daySaisin) Then
                    brivariaKeyFld = "9999999999"
                Else
                    ' Days since 1900/1/1, zero-padded to ten digits so that text order equals
                    ' date order. For example, 1900/1/31 gives 30, which becomes "0000000030".
                    DiffDay = DateDiff(DateInterval.Day, FCLib.DateJp.CDate("1900/1/1"), daySaisin)
                    brivariaKeyFld = Format(DiffDay, "0000000000")
                End If
        End Select
        Return brivariaKeyFld
    End Function

    ''' <summary>
    ''' Draws a number at the fixed point (130,3) and its date at (x,y) in one colour. Nothing is
    ''' drawn when the number is 0 or the date is null.
    ''' </summary>
    Public Sub drawNumberAndDate(g As Graphics, x As Integer, y As Integer, displayNumber As Integer, displayDate As Date, displayColor As Color)
        If displayNumber <> 0 And (FCLib.mAdo.isNullDate(displayDate) = False) Then
            FCLib.fc.gグラフィック関係.draw文字列(g, 130, 3, Format(displayNumber, "0#"), displayColor, "ＭＳ ゴシック", 9, False)
            FCLib.fc.gグラフィック関係.draw文字列(g, x, y, FCLib.fc.d日付関係.和暦簡略Dot表示YMD(displayDate), displayColor, "ＭＳ ゴシック", 9, False)
        End If
    End Sub

End Module
