''' <summary>
''' Paints the header, footer and per-row extra area of a user list onto a supplied Graphics,
''' choosing what to draw from the current main tab (Run.MajorNo), the sub-sheet (Run.MinorNo) and
''' sometimes Run.PageNo. Each drawing function returns a Boolean that tells the caller whether the
''' current tab was handled. The row routine draws a strip of small boxed one-character badges, then
''' a status or end-date text at a tab-dependent x position. It uses Set保険証期限切れ情報 to colour an end
''' date and add dots to it according to how much time remains. DrawGraphByDate is a separate
''' three-bar gauge of elapsed days inside a 90-day window. The module keeps no state of its own and
''' reads only shared objects such as Run and m利用者リスト.
''' </summary>
Module m利用者リスト_大信田担当分


    '-------------------------------------------
    '■[Form]利用者リスト
    '■ヘッダ文字列などの表示
    '-------------------------------------------

    Public Function 利用者リスト_ヘッダ表示処理(ByVal g As System.Drawing.Graphics _
                                                , ByVal width As Integer, ByVal height As Integer _
                                                , ByVal i表面色 As System.Drawing.Color) As Boolean

        ' The ByVal colour argument is overwritten here, so every label in this header is drawn in
        ' black whatever the caller passes.
        i表面色 = Color.Black

        Dim bRc As Boolean = False
        Select Case Run.MajorNo
            Case Is = en.タブボタン_番号.利用者情報
                bRc = True
                ' The user-name label at x=10 is drawn before the sub-sheet is examined, so it is
                ' already on screen even for the sub-sheets that return False below.
                Call FCLib.fc.gグラフィック関係.draw文字列(g, 10, 4, "利用者名", Color.Black, "ＭＳ ゴシック", 9, True)

                Select Case Run.MinorNo
                    Case Is = en.タブシート_番号.利用者情報_TOP, en.タブシート_番号.利用者情報_基本
                        Call FCLib.fc.gグラフィック関係.draw文字列(g, 150, 4, "担当者名", i表面色, "ＭＳ ゴシック", 9, True)
                    Case Is = en.タブシート_番号.利用者情報_被保
                        Call FCLib.fc.gグラフィック関係.draw文字列(g, 130, 4, "最新保険証期間", i表面色, "ＭＳ ゴシック", 9, True)
                    Case Is = en.タブシート_番号.利用者情報_公費
                        Call FCLib.fc.gグラフィック関係.draw文字列(g, 140, 4, "最新公費期間", i表面色, "ＭＳ ゴシック", 9, True)

                    Case Is = en.タブシート_番号.利用者情報_医療保険
                        ' On the medical-insurance sheet, page 0 gets the insurance-card period
                        ' label and every other page gets the public-expense label, matching the
                        ' PageNo 0/1 split in 利用者リスト_Extra表示処理.
                        If 0 = Run.PageNo Then
                            Call FCLib.fc.gグラフィック関係.draw文字列(g, 130, 4, "最新保険証期間", i表面色, "ＭＳ ゴシック", 9, True)
                        Else
                            Call FCLib.fc.gグラフィック関係.draw文字列(g, 140, 4, "最新公費期間", i表面色, "ＭＳ ゴシック", 9, True)
                        End If

                    Case Is = en.タブシート_番号.利用者情報_負担額
                        Call FCLib.fc.gグラフィック関係.draw文字列(g, 130, 4, "最新負担額期間", i表面色, "ＭＳ ゴシック", 9, True)
                    Case Is = en.タブシート_番号.利用者情報_認定調査, en.タブシート_番号.利用者情報_注意事項
                        ' These sheets report False to the caller, although the name label has
                        ' already been drawn.
                        Return False

                    Case Is = en.タブシート_番号.利用者情報_住所地特例
                        Call FCLib.fc.gグラフィック関係.draw文字列(g, 130, 4, "最新適用期間", i表面色, "ＭＳ ゴシック", 9, True)

                End Select

            ' The scheduling and results tabs share the name label; only the sub-sheets listed
            ' below also get the confirmation-state label at x=150.
            Case Is = en.タブボタン_番号.予定管理, en.タブボタン_番号.実績管理
                bRc = True
                Call FCLib.fc.gグラフィック関係.draw文字列(g, 10, 4, "利用者名", Color.Black, "ＭＳ ゴシック", 9, True)

                Select Case Run.MinorNo
                    Case Is = en.タブシート_番号.予定管理_TOP, en.タブシート_番号.予定管理_月間個人予定, _
                                en.タブシート_番号.実績管理_TOP, en.タブシート_番号.実績管理_月間個人実績, _
                                en.タブシート_番号.実績管理_推移グラフ, en.タブシート_番号.実績管理_アサインPro実績

                        Call FCLib.fc.gグラフィック関係.draw文字列(g, 150, 4, "確定状態", i表面色, "ＭＳ ゴシック", 9, True)

                    Case Is = en.タブシート_番号.利用管理_居住利用, en.タブシート_番号.実績管理_付帯サービス
                        Call FCLib.fc.gグラフィック関係.draw文字列(g, 150, 4, "確定状態", i表面色, "ＭＳ ゴシック", 9, True)
                End Select

        End Select

        ' False for any other main tab, in which case nothing has been drawn.
        Return bRc
    End Function


    Public Function 利用者リスト_フッタ表示処理(ByVal g As System.Drawing.Graphics _
                                                , ByVal width As Integer, ByVal height As Integer _
                                                , ByVal i表面色 As System.Drawing.Color) As Boolean

        Dim bRc As Boolean = False
        Dim aFont As System.Drawing.Font
        Dim sz As New System.Drawing.SizeF
        Dim strFooter As String = ""

        ' One font object is used for both MeasureString and drawing, so the measured width
        ' matches the drawn text; it is disposed after the Select.
        aFont = New System.Drawing.Font("ＭＳ ゴシック", 9.0F, System.Drawing.FontStyle.Regular)

        Select Case Run.MajorNo
            Case Is = en.タブボタン_番号.利用者情報
                bRc = True
                ' The "##,##0" format groups thousands, so a count of 1234 becomes "全利用者数：1,234名".
                strFooter = "全利用者数：" & Format(m利用者リスト.RiyosyaList全利用者数, "##,##0") & "名"
                sz = g.MeasureString(strFooter, aFont)
                ' Right-aligns the text with an 8 px margin: width 300 and a measured width of
                ' 96.4 give x = 300 − 96 − 8 = 196.
                Call FCLib.fc.gグラフィック関係.draw文字列(g, width - CInt(sz.Width) - 8, 4, strFooter, Color.Black, aFont)


            ' The same footer is drawn for the scheduling, daily-work and results tabs; any other
            ' tab returns False without drawing.
            Case Is = en.タブボタン_番号.予定管理, en.タブボタン_番号.日常業務, en.タブボタン_番号.実績管理
                bRc = True
                strFooter = "全利用者数：" & Format(m利用者リスト.RiyosyaList全利用者数, "##,##0") & "名"
                sz = g.MeasureString(strFooter, aFont)
                Call FCLib.fc.gグラフィック関係.draw文字列(g, width - CInt(sz.Width) - 8, 4, strFooter, Color.Black, aFont)
        End Select

        aFont.Dispose()
        Return bRc

    End Function

    '-------------------------------------------
    '最新期間の右側に追加で表示する情報：
    '介護保険認定区分、保険種別
    '-------------------------------------------

    Public Function 利用者リスト_Extra表示処理(ByRef rd As cCashRiyosya _
                                        , taisyoTuki_hd As cCashHokensyo _
                                        , i医療_被保険者証 As cデータ_利用者_医療保険_被保 _
                                        , i医療_公費 As cデータ_利用者_医療保険_公費 _
                                        , ByVal g As System.Drawing.Graphics _
                                        , ByVal width As Integer, ByVal height As Integer _
                                        , ByVal ButtonStatus As FCLib.en.ボタン_表示状態 _
                                        , ByVal kohiInf As String _
                                        , ByVal futanInf As String _
                                        , ByVal hiho判定日付 As Date) As Boolean

        ' Service-plan screens, the assessment tab, the listed sub-sheets and the residence tab
        ' return False before anything is drawn.
        If Run.Isサービス計画書_全般() Then Return False
        If Run.MajorNo = en.タブボタン_番号.アセスメント Then Return False

        If Run.MinorNo = en.タブシート_番号.利用者情報_注意事項 _
        OrElse Run.MinorNo = en.タブシート_番号.利用者情報_認定調査 _
        OrElse Run.MinorNo = en.タブシート_番号.日常業務_報告や連絡管理 _
        OrElse Run.MinorNo = en.タブシート_番号.日常業務_業務日誌 _
        OrElse Run.MinorNo = en.タブシート_番号.健康管理_経過記録 _
        OrElse Run.MajorNo = en.タブボタン_番号.入居状況管理 Then
            Return False
        End If

        '--- 処理開始 --------------------------------------------------------------
        Dim c色_背景 As Color = Color.FromArgb(255, 196, 136)
        ' Badge layout: x=100 is the care-insurance slot, and each slot is 15 px wide with a 2 px
        ' gap, so slots step by 17 px.
        Dim c色_Waku As Color = Color.FromArgb(166, 166, 166)
        Dim x As Integer = 100
        Dim y As Integer = 3
        Dim wid As Integer = 15
        Dim hei As Integer = wid

        '保険証モデルの有効期間の有無でここは表示する
        Dim 介護被保険者 As Boolean = If(Not FCLib.mAdo.isNullDate(taisyoTuki_hd.syuryoBi(False)) _
                                        AndAlso FCLib.DateJp.CDate(FCLib.fc.d日付関係.西暦YMD(taisyoTuki_hd.syuryoBi(False))) >= hiho判定日付, False, True)

        Dim strKaigo As String = IIf(介護被保険者, "保", "")

        Dim strKohi As String = IIf(kohiInf = "", "", "公")
        Dim strIryoHiho As String = ""
        Dim iryoColor As System.Drawing.Color = Color.FromArgb(185, 122, 87)


        ' Medical badges are computed only under this debug setting. A card with a number and an
        ' end that is null or not before hiho判定日付 gives a brown "医". A medical public-expense
        ' number forces "公", and if there is no card badge it shows "医" in the grey frame colour
        ' instead.
        If mWelnolio_PropIni.IsDebug_訪問看護_医療保険 Then
            If i医療_被保険者証 IsNot Nothing AndAlso "" <> i医療_被保険者証.記号_番号 Then
                If FCLib.mAdo.isNullDate(i医療_被保険者証.有効期間_終了) OrElse hiho判定日付 <= i医療_被保険者証.有効期間_終了 Then
                    strIryoHiho = "医"
                End If
            End If

            If "" <> i医療_公費.公費負担者番号 Then
                strKohi = "公"
                If "" = strIryoHiho Then
                    strIryoHiho = "医"
                    iryoColor = c色_Waku
                End If
            End If
        End If

        If "" <> strIryoHiho Then
            ' The medical badge sits one slot left of the start (100 − 17 = 83), and x is restored
            ' afterwards so the later badges do not shift.
            x = x - (wid + 2)
            Call FCLib.fc.gグラフィック関係.draw文字列(g, x, y, strIryoHiho, iryoColor, "ＭＳ ゴシック", 9, False)
            ' The frame runs from (x−1, y−2) to (x+wid−1, y+hei−3), a 15 × 14 box around the
            ' character.
            Call FCLib.fc.gグラフィック関係.draw四角形(g, x - 1, y - 2, x + wid - 1, y + hei - 3, iryoColor, 1)
            x = x + wid + 2
        End If


        '3. 介護保険認定情報
        If rd.Is自立 Then
            Dim c色_背景_自立 As Color = Color.ForestGreen
            Call FCLib.fc.gグラフィック関係.draw文字列(g, x, y, "自", c色_背景_自立, "ＭＳ ゴシック", 9, False)
            Call FCLib.fc.gグラフィック関係.draw四角形(g, x - 1, y - 2, x + wid - 1, y + hei - 3, c色_背景_自立, 1)
        Else
            Dim today_Log As Date = FCLib.DateJp.CDate(FCLib.fc.d日付関係.西暦YMD(FCLib.fc.d日付関係.当日(False)))
            If m利用者リスト.Is基準年月あり_利用者リスト() Then today_Log = FCLib.fc.d日付関係.西暦YM_Int2Date月末(mFirstCare_共通情報.Selected基準年月)
            ' A null end or an end before that reference gives an orange "保". Otherwise, an
            ' application category containing "中" gives a blue "申"; otherwise the slot stays
            ' empty.
            If FCLib.mAdo.isNullDate(taisyoTuki_hd.syuryoBi(False)) _
                    OrElse FCLib.DateJp.CDate(FCLib.fc.d日付関係.西暦YMD(taisyoTuki_hd.syuryoBi(False))) < today_Log Then
                '期限切れ時には「保」マーク表示
                Call FCLib.fc.gグラフィック関係.draw文字列(g, x, y, "保", c色_背景, "ＭＳ ゴシック", 9, False)
                Call FCLib.fc.gグラフィック関係.draw四角形(g, x - 1, y - 2, x + wid - 1, y + hei - 3, c色_背景, 1)
            ElseIf InStr(taisyoTuki_hd.SinseiKubun, "中") > 0 Then
                Dim c色_要申請 As Color = Color.Blue
                Call FCLib.fc.gグラフィック関係.draw文字列(g, x, y, "申", c色_要申請, "ＭＳ ゴシック", 9, False)
                Call FCLib.fc.gグラフィック関係.draw四角形(g, x - 1, y - 2, x + wid - 1, y + hei - 3, c色_要申請, 1)
            End If
        End If
        ' The slot advances whether or not a badge was drawn, so "公" always lands at x=117.
        x = x + wid + 2


        '公費がある場合には「公」
        If "" <> strKohi Then
            Call FCLib.fc.gグラフィック関係.draw文字列(g, x, y, strKohi, c色_Waku, "ＭＳ ゴシック", 9, False)
            Call FCLib.fc.gグラフィック関係.draw四角形(g, x - 1, y - 2, x + wid - 1, y + hei - 3, c色_Waku, 1)
        End If

        Dim 負担額有無 As String = ""
        If Not futanInf = "" Then
            負担額有無 = "負"
        End If

        If "" <> 負担額有無 Then
            ' "負" goes to 134 even when there is no "公", so each badge keeps a fixed slot.
            x = x + wid + 2
            Call FCLib.fc.gグラフィック関係.draw文字列(g, x, y, 負担額有無, c色_Waku, "ＭＳ ゴシック", 9, False)
            Call FCLib.fc.gグラフィック関係.draw四角形(g, x - 1, y - 2, x + wid - 1, y + hei - 3, c色_Waku, 1)
        End If

        If FCLib.fc._IsDebug Then
            If rd.Is定期巡回の利用者 Then

                Dim 定期巡回の利用者 As String = "定"
                Dim c色_定期巡回 As Color = Color.Pink
                ' The "定" badge is pinned 16 px from the right edge, independent of the other
                ' badges.
                x = width - 16

                Call FCLib.fc.gグラフィック関係.draw文字列(g, x, y, 定期巡回の利用者, c色_定期巡回, "ＭＳ ゴシック", 9, False)
                Call FCLib.fc.gグラフィック関係.draw四角形(g, x - 1, y - 2, x + wid - 1, y + hei - 3, c色_定期巡回, 1)

            End If

        End If


        Dim c表示色 As System.Drawing.Color
        c表示色 = Nothing


        Dim c表面色 As System.Drawing.Color
        c表面色 = Color.Black

        Dim dx As Integer = 0
        Dim dy As Integer = 3

        Dim strExtra As String = ""
        c表面色 = Color.Black
        ' The text is black when the button is disabled; otherwise it takes the tab's colour from
        ' Run.Get背景色と枠色. Some cases below override this.
        If ButtonStatus <> FCLib.en.ボタン_表示状態.disable Then
            c表面色 = Run.Get背景色と枠色(Run.MajorNo)
        End If

        ' x=150 lines the text up under the header's second label; the scheduling and results tabs
        ' move it to 170.
        dx = 150

        Select Case Run.MajorNo
            Case Is = en.タブボタン_番号.利用者情報
                Select Case Run.MinorNo
                    Case Is = en.タブシート_番号.利用者情報_TOP, en.タブシート_番号.利用者情報_基本
                        ' Mid keeps at most the first seven characters; shorter names pass through
                        ' unchanged.
                        strExtra = Mid(rd.TantosyaSimei, 1, 7)

                    Case Is = en.タブシート_番号.利用者情報_被保
                        ' Only the end date of the looked-up insurance record is used. When it is
                        ' not null, Set保険証期限切れ情報 may recolour the text and supply dots to append.
                        Dim tk As cCashHokensyo = rd.GetHokensyoInf(#12/31/2099#, False, "")
                        strExtra = ""
                        If FCLib.mAdo.isNullDate(tk.syuryoBi(False)) = False Then
                            Dim dot文字列 As String = ""
                            Set保険証期限切れ情報(c表面色, dot文字列, tk.syuryoBi(False))
                            strExtra = FCLib.fc.d日付関係.和暦簡略Dot表示YMD_無期限対応(tk.syuryoBi(False)) & dot文字列
                        End If
                    Case Is = en.タブシート_番号.利用者情報_公費
                        strExtra = ""
                        If Not FCLib.mAdo.isNullDate(rd.システム当月_KohiSyuryoBi) Then
                            strExtra = FCLib.fc.d日付関係.和暦簡略Dot表示YMD(rd.システム当月_KohiSyuryoBi)
                        End If

                    Case Is = en.タブシート_番号.利用者情報_負担額
                        strExtra = ""
                        If Not FCLib.mAdo.isNullDate(rd.システム当月_FutanSyuryoBi) Then
                            strExtra = FCLib.fc.d日付関係.和暦簡略Dot表示YMD(rd.システム当月_FutanSyuryoBi)
                        End If


                    Case Is = en.タブシート_番号.利用者情報_医療保険
                        Select Case Run.PageNo
                            Case 0
                                If Not FCLib.mAdo.isNullDate(i医療_被保険者証.有効期間_終了) Then
                                    Dim dot文字列 As String = ""
                                    Set保険証期限切れ情報(c表面色, dot文字列, i医療_被保険者証.有効期間_終了)
                                    strExtra = FCLib.fc.d日付関係.和暦簡略Dot表示YMD(i医療_被保険者証.有効期間_終了) & dot文字列
                                End If
                            Case 1
                                If Not FCLib.mAdo.isNullDate(i医療_公費.有効期間_終了) Then
                                    ' The public-expense end is shown only while the current
                                    ' year-month is not past the end's year-month. The comparison
                                    ' is by month, so an end earlier in the current month is still
                                    ' shown.
                                    If FCLib.fc.d日付関係.西暦YM_Int(FCLib.fc.d日付関係.当日(False)) <= FCLib.fc.d日付関係.西暦YM_Int(i医療_公費.有効期間_終了) Then
                                        strExtra = FCLib.fc.d日付関係.和暦簡略Dot表示YMD(i医療_公費.有効期間_終了)
                                    End If
                                End If

                        End Select

                    Case Is = en.タブシート_番号.利用者情報_住所地特例
                        ' The list is ordered newest first, so element 0 holds the latest period;
                        ' a Nothing or empty list leaves the text blank.
                        Dim リスト As Listデータ_利用者_住所地特例 = Listデータ_利用者_住所地特例.キャッシュList.get利用者_新しい順(rd.PK_Key)
                        strExtra = ""
                        If リスト IsNot Nothing AndAlso リスト.Count > 0 Then
                            strExtra = FCLib.fc.d日付関係.和暦簡略Dot表示YMD_無期限対応(リスト(0).適用期間_終了)
                        End If
                End Select

            Case Is = en.タブボタン_番号.予定管理
                dx = 170
                Select Case Run.MinorNo
                    Case Is = en.タブシート_番号.予定管理_TOP, en.タブシート_番号.予定管理_月間個人予定
                        strExtra = ""
                        Dim cash利用者情報 As cCashRiyosya = mCashManager.Get利用者情報(rd.PK_Key)
                        If "" <> cash利用者情報.PK_Key Then
                            strExtra = cash利用者情報.planJotai
                            ' A "暫定" plan state is displayed as " -- ".
                            If strExtra = "暫定" Then
                                strExtra = " -- "
                            End If
                        End If
                End Select

            Case Is = en.タブボタン_番号.実績管理
                dx = 170
                Select Case Run.MinorNo
                    Case Is = en.タブシート_番号.実績管理_TOP, en.タブシート_番号.実績管理_月間個人実績 _
                                        , en.タブシート_番号.実績管理_推移グラフ, en.タブシート_番号.実績管理_加算と表示 _
                                        , en.タブシート_番号.実績管理_付帯サービス, en.タブシート_番号.実績管理_アサインPro実績 _
                                        , en.タブシート_番号.利用管理_居住利用

                        ' The results tabs use this fixed colour regardless of the button state.
                        c表面色 = Color.FromArgb(222, 211, 133)
                        strExtra = ""
                        Dim cash利用者情報 As cCashRiyosya = mCashManager.Get利用者情報(rd.PK_Key)
                        If "" <> cash利用者情報.PK_Key Then
                            strExtra = cash利用者情報.JissekiJotai
                            If strExtra = "暫定" Then
                                strExtra = " -- "
                            End If

                            If cash利用者情報.Is請求対象外 Then
                                ' "外" is drawn in dark red at dx+30 = 200 when the user is
                                ' excluded from billing; the state text is still drawn at 170.
                                Call FCLib.fc.gグラフィック関係.draw文字列(g, dx + 30, dy, "外", Color.FromArgb(192, 0, 0), "ＭＳ ゴシック", 9, False)
                            End If

                        End If

                End Select

            ' The daily-work tab leaves strExtra empty, so the call below draws an empty string.
            Case Is = en.タブボタン_番号.日常業務

        End Select

        Call FCLib.fc.gグラフィック関係.draw文字列(g, dx, dy, strExtra, c表面色, "ＭＳ ゴシック", 9, False)

        ' Every tab that passes the early exits reports True, even when nothing but badges was
        ' drawn.
        Return True

    End Function

    ''' <summary>
    ''' Sets ioColor and oDot文字列 from the days and calendar months remaining until i保険証_終了日. ioColor
    ''' is left unchanged unless the end date is already past.
    ''' </summary>
    Public Sub Set保険証期限切れ情報(ByRef ioColor As System.Drawing.Color _
                                    , ByRef oDot文字列 As String _
                                    , ByVal i保険証_終了日 As Date _
                                    , Optional i当日または基準日 As Date = Nothing)
        ' A reference date that isNullDate reports as null falls back to today.
        If FCLib.mAdo.isNullDate(i当日または基準日) Then
            i当日または基準日 = FCLib.fc.d日付関係.当日(False)
        End If
        oDot文字列 = ""
        ' End date minus reference date in days; a negative value means the end has already
        ' passed.
        Dim limitDay As Long = DateDiff(DateInterval.Day, FCLib.DateJp.CDate(FCLib.fc.d日付関係.西暦YMD(i当日または基準日)), FCLib.DateJp.CDate(FCLib.fc.d日付関係.西暦YMD(i保険証_終了日))) '残日数の「日」
        ' DateDiff by month counts calendar-month boundaries crossed, not 30-day spans, so an end
        ' a few days into the next month counts as 1.
        Dim limitMonth As Long = DateDiff(DateInterval.Month, FCLib.DateJp.CDate(FCLib.fc.d日付関係.西暦YMD(i当日または基準日)), FCLib.DateJp.CDate(FCLib.fc.d日付関係.西暦YMD(i保険証_終了日))) '残日数の「月」

        ' More than 30 days past the end, e.g. limitDay −40, gives gray with no dots.
        If limitDay < -30 Then
            ioColor = System.Drawing.Color.Gray
            Return

        ElseIf limitDay <= 0 Then
            ' Ending today or up to 30 days ago (−30 to 0) gives dark red with no dots.
            ioColor = System.Drawing.Color.FromArgb(192, 0, 0)
            Return

        ElseIf 0 = limitMonth Then
            ' For a future end, the same, next or second-next calendar month gives ".", ".." or
            ' "..." respectively. For example, 26 days ahead but in the next month gives "..".
            ' Three or more months ahead gives no dots.
            oDot文字列 = "."
        ElseIf 1 = limitMonth Then
            oDot文字列 = ".."
        ElseIf 2 = limitMonth Then
            oDot文字列 = "..."
        End If

    End Sub


    ''' <summary>
    ''' Draws three thin stepped bars at (left, top) showing how far i基準年月日 is past i対象年月日 within 90
    ''' days. In 残り日数方式 the count is inverted to days remaining.
    ''' </summary>
    Public Sub DrawGraphByDate(ByVal g As System.Drawing.Graphics, ByVal left As Integer, ByVal top As Integer _
                                        , ByVal i表示色 As Color _
                                        , ByVal i対象年月日 As Date _
                                        , Optional ByVal i基準年月日 As Date = Nothing _
                                        , Optional ByVal is残り日数方式 As Boolean = False)

        ' A null target date draws nothing.
        If FCLib.mAdo.isNullDate(i対象年月日) Then Return

        If FCLib.mAdo.isNullDate(i基準年月日) Then
            i基準年月日 = FCLib.fc.d日付関係.当日(False)
        End If

        Dim col_通常色 As Color = i表示色
        Dim col_期限切れ色 As Color = Color.Red
        Dim col As Color = col_通常色

        top = top + 2
        Dim len As Integer = 12

        ' The reference date minus the target date in days; anything outside 0 to 90 draws no bars
        ' at all.
        Dim day対象 As Long = DateDiff(DateInterval.Day, i対象年月日, i基準年月日) '残日数の「日」
        If Not (0 <= day対象 And day対象 <= 90) Then
            Return
        End If
        If is残り日数方式 Then
            ' Remaining-days mode inverts the count, so 80 days elapsed becomes 10.
            day対象 = 90 - day対象
        End If

        If day対象 > 60 Then
            ' The first bar spans left to left+2 and is 12 px tall from top+2, drawn only when the
            ' count is over 60.
            Call FCLib.fc.gグラフィック関係.draw四角形_塗りつぶし(g, left, top, left + 2, top + len, col, col, 1)
        End If

        '2月前
        left = left + 4
        ' Each following bar moves 4 px right, starts 3 px lower and is 3 px shorter, giving
        ' heights 12, 9 and 6 that share the bottom edge at top+14.
        top = top + 3
        len = len - 3
        If day対象 > 30 Then
            Call FCLib.fc.gグラフィック関係.draw四角形_塗りつぶし(g, left, top, left + 2, top + len, col, col, 1)
        End If

        '1月前
        left = left + 4
        top = top + 3
        len = len - 3

        ' The third bar is always drawn and turns red below 30. A count of 45 gives bars two and
        ' three in the normal colour; 10 gives only a red third bar; exactly 30 gives only the
        ' third bar, in the normal colour.
        If day対象 < 30 Then
            col = col_期限切れ色
        End If

        Call FCLib.fc.gグラフィック関係.draw四角形_塗りつぶし(g, left, top, left + 2, top + len, col, col, 1)

    End Sub


End Module
