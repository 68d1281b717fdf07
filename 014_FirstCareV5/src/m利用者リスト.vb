''' <summary>
''' Keeps the floating user list window in step with the active tab. It builds the filtered,
''' kana-grouped RiyosyaList array from the user cache, writes it into the MyNameList1 rows, paints
''' each row and its tooltip, and vets clicks before passing them to Run.クライアントClass. Filter
''' controls on the form write into the RiyosyaListOption* and 利用者リスト* fields and then call
''' RenewRiyosyaList, which runs make利用者リスト and rewrites the rows. A click first goes through
''' 利用者リストForm_MyClicking, which can cancel it and records the key in mClick直前の利用者Key, and then
''' through 利用者リストForm_MyClick, which refreshes the cache and settles Selected利用者Key. Header rows
''' share the array with users and are told apart by a key that starts with a tab character, while
''' user keys start with "KY".
''' </summary>
Module m利用者リスト
#Region "メソッド"
    ''' <summary>
    ''' Marks a user as selected without repainting; 利用者リストForm_MyClick follows it with
    ''' RefreshRiyosyaList to move the visible selection. The key must be non-empty and begin with
    ''' "KY", so header rows can never be selected this way.
    ''' </summary>
    Public Sub s_利用者リスト_行を選択(ByVal iFK_利用者 As String)
        fc._Assert("" <> iFK_利用者 AndAlso Mid(iFK_利用者, 1, 2) = "KY", "利用者の行選択が不正")
        ' Clearing first also drops mClick直前の利用者Key and the list index, so a pending click key
        ' cannot later overwrite this selection inside RenewRiyosyaList.
        UnSelectRiyosyaList()
        Selected利用者Key = iFK_利用者
    End Sub
#End Region
#Region "利用者リスト用プロパティ"
    ''' <summary>
    ''' Filter flag behind the card-check checkbox; when True, make利用者リスト keeps only users flagged
    ''' by Is被保険者証_要確認利用者 who also hold no medical card or medical public fund on the base date.
    ''' </summary>
    Private 利用者リスト_被保険者証要確認者 As Boolean
    Private old被利用者リスト_保険者証要確認者 As Boolean

    ''' <summary>
    ''' Rows in display order, mixing users and synthetic header rows whose PK_Key starts with a
    ''' tab; entries can be Nothing, so every loop over it skips them.
    ''' </summary>
    Public RiyosyaList() As cCashRiyosya
    ''' <summary>
    ''' Counts users who pass every filter except the kana-row filter, so it does not change when a
    ''' different kana row is chosen.
    ''' </summary>
    Public RiyosyaList全利用者数 As Integer
    Private mIs基準年月Click中 As Boolean
    ''' <summary>
    ''' True only while the base-month combo asks the client screen whether the change may go ahead,
    ''' so the client can tell that call apart from a row click.
    ''' </summary>
    Public Property Is基準年月Click中() As Boolean
        Set(ByVal value As Boolean)
            mIs基準年月Click中 = value
        End Set
        Get
            Return mIs基準年月Click中
        End Get
    End Property

    Private YOMI_KANA As String = "　あかさたなはまやらわ"
    ''' <summary>
    ''' Last base-month combo item that was accepted; a cancelled change restores it, and Disp行情報
    ''' takes the tooltip month from it, using the current month while it is Nothing.
    ''' </summary>
    Private m選択済_基準年月データ As FCLib.cComboData

    '   RiyosyaListのソート順序用
    '--------------------------------------------------
    '   YomiIndex = 変換後あかさたな順
    '--------------------------------------------------
    Public RiyosyaListOptionYomi As Integer = 1
    ''' <summary>
    ''' The old* fields are snapshots that isNeedRenew compares with the live options and then
    ''' overwrites; the -1 start makes the first comparison report a change.
    ''' </summary>
    Private oldRiyosyaListOptionYomi As Integer = -1
    Public RiyosyaListOptionTanto As String = ""
    Private oldRiyosyaListOptionTanto As String = ""
    Public 利用者リスト_居住のみ As Boolean = False
    Public old利用者リスト_居住のみ As Boolean = False
    Public 利用者リストサービス種類 As String = ""
    Private old利用者リストサービス種類 As String = ""


    ''' <summary>
    ''' Base date for card lookups outside the TOP and user-info tabs; it is set from the base-month
    ''' combo by 利用者リスト_make基準年月コンボ, Select基準年月 and the combo's change handler.
    ''' </summary>
    Public RiyosyaListOptionNengetu As Date
    Private oldRiyosyaListOptionNengetu As Date
    Public RiyosyaListOptionKyotakuYobo As Integer = 0          '   0=指定なし, 1=居宅支援のみ　,2=予防支援のみ
    Private oldRiyosyaListOptionKyotakuYobo As Integer = 0
    ''' <summary>
    ''' make利用者リスト shows only users whose IsYuko equals this value, so False lists only invalid
    ''' users rather than adding them to the valid ones.
    ''' </summary>
    Public RiyosyaListOptionYuko As Boolean = True          '   true=有効のみ
    Private oldRiyosyaListOptionYuko As Boolean = True
    Public RiyosyaListOptionSakuseibiJun As Boolean = True    '   true=作成日順
    Private oldRiyosyaListOptionSakuseibiJun As Boolean = True

    ''' <summary>
    ''' Tooltip public-fund lists keyed by user key and YYYYMM integer; GetOrAdd computes each entry
    ''' once, and キャッシュ自動更新 swaps in a new empty dictionary when user data changes, so stale lists
    ''' are dropped together.
    ''' </summary>
    Private m公費リストキャッシュ As New System.Collections.Concurrent.ConcurrentDictionary(Of Tuple(Of String, Integer), List(Of cデータ_利用者_公費))
#End Region
#Region "利用者リストコントロール用処理"
    ''' <summary>
    ''' Re-entry guard for 利用者リストForm_MyClick, whose cache refresh and page dispatch can raise list
    ''' events again.
    ''' </summary>
    Private mIs再帰呼び出し回避 As Boolean = False
    ''' <summary>
    ''' Lets Select基準年月 push a selection through 利用者リストForm_基準年月_Click even while the combo is
    ''' hidden or has no selection.
    ''' </summary>
    Private mIs強制クリックイベント As Boolean = False
    Public Is利用者リストRefresh中 As Boolean = False
#End Region
#Region "利用者リストForm.MyNameList/MyButton コントロール表示設定 etc."
    ''' <summary>
    ''' Every filter control is hidden first, and the ones used in all modes are shown again at the
    ''' end, so mode-specific controls reappear only when their condition holds. The base-month
    ''' combo and the date-order checkbox stay hidden here and are shown per tab by Disp行情報.
    ''' </summary>
    Public Sub Show利用者リスト(ByVal isVisible As Boolean)
        If Run.利用者リストForm Is Nothing Then Exit Sub

        With Run.利用者リストForm

            .chk無効.Visible = False
            .chk日付順.Visible = False
            .cmb基準年月.Visible = False
            .cmb担当者.Visible = False
            .MyBtn居宅.Visible = False
            .MyBtn予防.Visible = False
            .lbl基準年月.Visible = False
            .lbl担当者.Visible = False
            .MyNameList1.Visible = False
            .lblサービス種類.Visible = False
            .cmbサービス種類.Visible = False
            .chk居住のみ.Visible = False
            .chk被保証要確認者.Visible = False

            .Visible = isVisible

            If isVisible = False Then
                .TopMost = False
            Else
                .Icon = fc_.iアイコン関係.Getアイコン()
                '　初期位置設定
                If Not Run.Is利用者リスト座標初期化済み Then
                    ' The position is computed only on the first show; later calls leave Location
                    ' where it is.
                    Run.Is利用者リスト座標初期化済み = True
                    Const sTop調整係数 = 23
                    ' The client size is fixed before Width is read below, so the position uses
                    ' the final outer width.
                    .ClientSize = New Size(240, 668)
                    '------
                    With Run.メインフレームForm
                        ' Places the list just right of the main frame, clamped so its right edge
                        ' stays inside the working area. Example: main Left 0, Width 1000, border
                        ' 4, list Width 256, working area 0 to 1280: Min(1260, 1280) - 256 = 1004.
                        Run.利用者リスト_表示座標.X = Math.Min((.Left + .Width) + SystemInformation.FrameBorderSize.Width + Run.利用者リストForm.Width _
                                                                          , My.Computer.Screen.WorkingArea.Left + My.Computer.Screen.WorkingArea.Width) _
                                                      - Run.利用者リストForm.Width
                        ' Top sits 70 pixels below the main frame's top, shifted by the
                        ' working-area top and the fixed 23-pixel adjustment.
                        Run.利用者リスト_表示座標.Y = (.Top + 70) - My.Computer.Screen.WorkingArea.Top - sTop調整係数
                    End With
                    .Location = Run.利用者リスト_表示座標
                End If
            End If

            .chk無効.Visible = True
            .cmb担当者.Visible = True
            .MyBtn居宅.Visible = True
            .MyBtn予防.Visible = True
            .lbl担当者.Visible = True
            .MyNameList1.Visible = True
            .chk被保証要確認者.Visible = True

            ' The service-kind label and combo take the staff controls' left edge, so the two rows
            ' line up.
            .lblサービス種類.Left = .lbl担当者.Left
            .cmbサービス種類.Left = .cmb担当者.Left

            ' The service-kind filter is offered only when neither 生活介護版 nor 居宅支援モード holds; in
            ' 居宅支援モード make利用者リスト ignores that filter in any case.
            If fc.Is生活介護版 Then
            Else
                If fc.Is居宅支援モード Then
                Else
                    .lblサービス種類.Visible = True
                    .cmbサービス種類.Visible = True
                End If
            End If

            ' The residence-only checkbox appears only in the authorised 高齢者住宅版.
            If fc.Is高齢者住宅版_認証済み Then
                .chk居住のみ.Visible = True
            End If
        End With
    End Sub
#End Region

    ''' <summary>
    ''' Decides whether a user's care card needs checking, for the card the caller chose. It is
    ''' flagged when the application category is empty for a non-independent user, contains "中", or
    ''' starts with "N". Otherwise it is flagged only when a non-independent user's card has a null
    ''' end date or one before the base date.
    ''' </summary>
    Public Function Is被保険者証_要確認利用者(ByVal rd As cCashRiyosya, ByVal hd As cCashHokensyo) As Boolean

        If ("" = hd.SinseiKubun AndAlso Not rd.Is自立) OrElse 0 < InStr(hd.SinseiKubun, "中") Then
            Return True
        End If

        If "N" = Mid(hd.SinseiKubun, 1, 1) Then Return True

        ' The base date is today, or the last day of the selected month on tabs that show the
        ' base-month combo; a card that ended in an earlier month is therefore flagged.
        Dim i基準年月 As Date = DateJp.CDate(fc.d日付関係.西暦YMD(fc.d日付関係.当日))
        If Is基準年月あり_利用者リスト() Then
            i基準年月 = fc.d日付関係.西暦YM_Int2Date月末(Selected基準年月)
        End If

        ' When the condition holds, the empty Then branch falls through to Return True; otherwise
        ' the result is False.
        If Not rd.Is自立 AndAlso (mAdo.isNullDate(hd.syuryoBi()) OrElse DateJp.CDate(fc.d日付関係.西暦YMD(hd.syuryoBi())) < i基準年月) Then
        Else
            Return False
        End If

        Return True
    End Function
    ''' <summary>
    ''' True on the tabs that show the base-month combo: planning, daily work, results, usage
    ''' management, and the care-plan tab with its 療養指導 sheet open. Callers use it to choose between
    ''' today and the selected month.
    ''' </summary>
    Public Function Is基準年月あり_利用者リスト() As Boolean
        If Run.MajorNo = en.タブボタン_番号.予定管理 _
          OrElse Run.MajorNo = en.タブボタン_番号.日常業務 _
          OrElse Run.MajorNo = en.タブボタン_番号.実績管理 _
          OrElse Run.MajorNo = en.タブボタン_番号.利用管理 _
          OrElse (Run.MajorNo = en.タブボタン_番号.居宅サービス計画 And Run.MinorNo = en.タブシート_番号.提供サービス計画書_療養指導) Then

            Return True
        End If
        Return False
    End Function
    ''' <summary>
    ''' Owner-draw callback for one row: Index points into RiyosyaList and cd is the row's combo
    ''' data. Header rows are drawn as a grey gradient band and return early. User rows get a
    ''' background by state, a name coloured by care category, extra columns from the extra-display
    ''' handlers, and a tooltip.
    ''' </summary>
    Public Sub Disp行情報(ByVal sender As MyButton _
                                        , ByVal Index As Integer _
                                        , ByVal g As Graphics _
                                        , ByVal Status As FCLib.en.ボタン_表示状態 _
                                        , ByRef cd As FCLib.cComboData _
                                        , ByRef isNoDisp As Boolean)

        isNoDisp = True
        sender._Myツールチップ = ""

        Do
            ' Only header keys start with a tab; the Do/Loop is a block that user rows leave
            ' through Exit Do.
            If vbTab <> Mid(cd.内部キー, 1, 1) Then Exit Do
            isNoDisp = True
            ' Example: key tab+"か行 3名" gives "か行 " drawn bold at x=10 and " 3名" at x=60; the
            ' unmatched-kana key tab+"行 0名" becomes "その他 " and " 0名".
            Dim ToDisp As String = Mid(cd.内部キー, 2)
            If "行" = Mid(ToDisp, 1, 1) Then
                ToDisp = "その他" & Mid(ToDisp, 2)
            End If
            Dim sYomiDisp As String = ""
            If 0 < InStr(ToDisp, " ") Then
                sYomiDisp = Mid(ToDisp, InStr(ToDisp, " "))
                ToDisp = Mid(ToDisp, 1, InStr(ToDisp, " "))
            End If
            fc.gグラフィック関係.draw四角形_グラデーション(g _
                                , 0, 0, sender.Width, sender.Height - 1 _
                                , Color.FromArgb(212, 216, 220) _
                                , Color.FromArgb(228, 230, 233))
            fc.gグラフィック関係.draw直線(g _
                        , 0, sender.Height - 1, sender.Width, sender.Height - 1 _
                        , Color.FromArgb(0, 153, 255) _
                        , 1)
            fc.gグラフィック関係.draw文字列(g _
                        , 10, 2 _
                        , ToDisp _
                        , Color.Black _
                        , "ＭＳ ゴシック" _
                        , 9 _
                        , True)
            fc.gグラフィック関係.draw文字列(g _
                        , 60, 2 _
                        , sYomiDisp _
                        , Color.Black _
                        , "ＭＳ ゴシック" _
                        , 9 _
                        , False)
            Exit Sub
        Loop


        ' User rows use the list's Index directly in RiyosyaList, so the array and the list rows
        ' must stay aligned one to one; a blank key draws nothing.
        Dim rd As cCashRiyosya = RiyosyaList(Index)
        If rd Is Nothing OrElse "" = rd.PK_Key Then Exit Sub
        Dim sSeidoKohi As String = rd.システム当月_KohiSeido
        Dim sSeidoFutan As String = rd.システム当月_FutanSeido
        Dim iKijunNengetu As Date = DateJp.CDate(fc.d日付関係.西暦YMD(fc.d日付関係.当日))
        ' The card at the far-future date is the fallback when the base-month card has no insured
        ' number.
        Dim hd基本 As cCashHokensyo = rd.GetHokensyoInf(#12/31/2099#)
        Dim ih医療 As cデータ_利用者_医療保険_被保 = Nothing
        Dim ik医療 As cデータ_利用者_医療保険_公費 = Nothing

        ' Each paint also adjusts the form's base-month and date-order controls to the current
        ' tab, so they follow tab changes without a separate call.
        Dim isKy基準年月あり As Boolean = Is基準年月あり_利用者リスト()
        Dim iKjFromHi_Date As Date = Nothing
        Dim isKy表示する被保険者情報 As cCashHokensyo = Nothing
        If isKy基準年月あり Then
            ' A Selected基準年月 of 0 leaves the lookup date at Nothing; if that card has no insured
            ' number, the base card is used.
            If 0 < Selected基準年月 Then
                iKjFromHi_Date = fc.d日付関係.月末(Selected基準年月)
            End If
            isKy表示する被保険者情報 = rd.GetHokensyoInf(iKjFromHi_Date)
            If "" = isKy表示する被保険者情報.HihoNo Then isKy表示する被保険者情報 = hd基本
            With Run.利用者リストForm
                .cmb基準年月.Visible = True
                .lbl基準年月.Visible = True
                .chk日付順.Visible = False   'この順序大事
            End With
            ' On base-month tabs the public-fund and burden systems come from the plan month
            ' instead of the system month, and the extra-display handler gets the month end as its
            ' base date.
            sSeidoKohi = rd.プラン対象年月_KohiSeido
            sSeidoFutan = rd.プラン対象年月_FutanSeido
            iKijunNengetu = iKjFromHi_Date
        Else
            iKjFromHi_Date = fc.d日付関係.月末(fc.d日付関係.当日())
            isKy表示する被保険者情報 = rd.GetHokensyoInf(iKjFromHi_Date)
            If "" = isKy表示する被保険者情報.更新キー Then
                isKy表示する被保険者情報 = rd.GetHokensyoInf(#12/31/2099#)
            End If

            With Run.利用者リストForm
                .cmb基準年月.Visible = False   '（前回の基準年月を表示させたままにしない）
                .lbl基準年月.Visible = False

                ' The date-order checkbox takes the hidden base-month label's place. Its caption
                ' is 作成日順 on care-plan screens and 終了日順 on the insured-card sheet, matching the
                ' sort keys that make利用者リスト builds.
                If Run.Isサービス計画書_全般() Or (Run.MajorNo = en.タブボタン_番号.利用者情報 _
                                              AndAlso Run.MinorNo = en.タブシート_番号.利用者情報_被保) Then
                    With .chk日付順
                        .Visible = True
                        .Left = Run.利用者リストForm.lbl基準年月.Left
                        .Top = Run.利用者リストForm.lbl基準年月.Top
                        If Run.Isサービス計画書_全般() Then
                            .Text = "作成日順"
                        Else
                            .Text = "終了日順"
                        End If
                    End With
                    If Run.Isサービス計画書_全般() Then
                        .chk被保証要確認者.Visible = False
                    Else
                        .chk被保証要確認者.Visible = True
                    End If
                Else
                    .chk日付順.Visible = False   'この順序大事
                    .chk被保証要確認者.Visible = True
                End If
            End With
        End If
        ' Medical data is looked up only under the medical-insurance debug flag. On the user-info
        ' tab the medical public-fund range runs from today to the month end, and the base-month
        ' flag is forced True so the all-dates fallback below is skipped.
        If mWelnolio_PropIni.IsDebug_訪問看護_医療保険 Then
            Dim iKjFromIk_Date As Date = iKjFromHi_Date
            Dim iKjFromYip_Date As Date = Nothing

            If Run.MajorNo = en.タブボタン_番号.利用者情報 Then
                isKy基準年月あり = True
                iKjFromIk_Date = fc.d日付関係.西暦YMD_Date(fc.d日付関係.当日)
                iKjFromYip_Date = fc.d日付関係.月末(fc.d日付関係.当日)
            End If

            ih医療 = rd.GetHokensyoInf_Iryo(iKjFromHi_Date)
            If "" = ih医療.記号_番号 Then ih医療 = rd.GetHokensyoInf_Iryo(#12/31/2099#)

            ik医療 = New cデータ_利用者_医療保険_公費
            Dim lstIryoKohi As List(Of cデータ_利用者_医療保険_公費) = rd.Get医療公費_n件分リスト(iKjFromIk_Date, iKjFromYip_Date)
            ' With no base month and no fund in range, any fund in a wide range is accepted so the
            ' row can still show one; only the first entry is used.
            If 0 = lstIryoKohi.Count AndAlso isKy基準年月あり = False Then
                lstIryoKohi = rd.Get医療公費_n件分リスト(#1/1/2000#, #12/31/2099#)
            End If
            If 0 < lstIryoKohi.Count Then
                ik医療 = lstIryoKohi(0)
            End If
        End If

        '   ForeColor と BackColorの設定
        Dim BackColor As Color = Color.White
        Dim ForeColor As Color = Color.Black
        Dim btnStatus As FCLib.en.ボタン_表示状態 = Status
        ' The row waiting on its click, recorded by 利用者リストForm_MyClicking, is painted as selected
        ' before the list moves its own selection.
        If mClick直前の利用者Key = cd.内部キー Then btnStatus = FCLib.en.ボタン_表示状態.選択
        Dim btnBorderColor As Color = BackColor

        Select Case btnStatus
            Case FCLib.en.ボタン_表示状態.通常
                ' Users handled by another office get the other-office background in the normal
                ' state.
                If isKy表示する被保険者情報.IsTajigyosyo Then
                    BackColor = PropIni.Get他事業所_背景色()
                    btnBorderColor = BackColor
                End If

                If mWelnolio_PropIni.IsDebug_訪問看護_医療保険 Then
                    Dim ih定基準条件の医療 As cデータ_利用者_医療保険_被保 = rd.GetHokensyoInf_Iryo(#12/31/2099#)
                    ' When medical coverage exists, a user whose shown card has no insured number
                    ' also gets the other-office background.
                    If "" <> ih定基準条件の医療.記号_番号 OrElse "" <> ik医療.公費負担者番号 Then
                        If "" = isKy表示する被保険者情報.HihoNo Then
                            BackColor = PropIni.Get他事業所_背景色()
                        End If
                        btnBorderColor = mAdo_Welnolio.医療訪問看護_ボタン左上色
                    End If
                End If
            Case FCLib.en.ボタン_表示状態.選択
                BackColor = Color.FromArgb(192, 192, 192)
                btnBorderColor = BackColor
                ForeColor = Color.White
            Case FCLib.en.ボタン_表示状態.マウスオーバー
                BackColor = Color.FromArgb(209, 234, 252)
                btnBorderColor = BackColor
        End Select
        fc.gグラフィック関係.draw四角形_塗りつぶし(g _
                            , 0, 0, sender.Width, sender.Height _
                            , BackColor, BackColor _
                            , 1)

        If mWelnolio_PropIni.IsDebug_訪問看護_医療保険 Then
            If btnBorderColor <> BackColor Then
            End If
        End If

        Dim iDraw_Y As Integer = 2
        Dim iFont色 As Color = Color.Black
        ' An empty 更新キー means no card was found, and the font stays black. Otherwise
        ' preventive-care or 事業対象 users get the preventive-care font colour, judged by the shown
        ' card, or by the base card when the shown one has no insured number.
        If "" = isKy表示する被保険者情報.更新キー Then
        ElseIf isKy表示する被保険者情報.IsYobo _
            OrElse ("" = isKy表示する被保険者情報.HihoNo AndAlso hd基本.IsYobo) _
            OrElse isKy表示する被保険者情報.IsJigyoTaisyo _
            OrElse ("" = isKy表示する被保険者情報.HihoNo AndAlso hd基本.IsYobo) Then
            '　予防対象の時の色
            iFont色 = PropIni.Get介護予防_文字色()

        End If


        '   訪問看護：サービス計画書画面で基本情報未作成の場合は文字色を変える
        If Run.MajorNo = en.タブボタン_番号.居宅サービス計画 AndAlso Run.MinorNo = en.タブシート_番号.提供サービス計画書_訪問看護 Then
            ' On the visiting-nursing plan sheet, page 0 keeps the normal colour; other pages mark
            ' users whose basic information is missing according to f_サービス計画_訪問看護_エラーチェック.
            If Run.PageNo = 0 Then
            Else
                Select Case m利用者リスト.f_サービス計画_訪問看護_エラーチェック(rd)
                    Case enサービス計画_訪問看護_エラーチェック.基本情報未作成
                        iFont色 = PropIni.Getサービス計画_基本情報未作成_文字色()
                    Case Else
                End Select
            End If
        End If

        '    文字切り：全員 半角１３文字
        fc.gグラフィック関係.draw文字列(g _
                        , 0, iDraw_Y _
                        , fc.s文字関係.Mid_半角文字数指定(rd.simei, 13, True) _
                        , iFont色 _
                        , "ＭＳ ゴシック" _
                        , 9 _
                        , False)
        ' The first extra-display handler returns False when it drew nothing, and only then does
        ' the second one draw, so the two never both paint the extra columns.
        If Not m利用者リスト_大信田担当分.利用者リスト_Extra表示処理(rd, isKy表示する被保険者情報, ih医療, ik医療 _
                                                        , g _
                                                        , sender.Width, sender.Height() _
                                                        , Status, sSeidoKohi, sSeidoFutan, iKijunNengetu) Then
            m利用者リスト_島村担当分.利用者リスト_Extra表示処理(rd, g, sender.Width, sender.Height(), Status)
        End If

        '   基準年月は常に取得する
        Dim i取得した基準年月YYYYMM_Int As Integer = fc.d日付関係.西暦YM_Int(fc.d日付関係.当日)
        ' The tooltip month comes from the last accepted base-month combo item, not from
        ' Selected基準年月, and is the current month before any item has been accepted.
        If Not (m選択済_基準年月データ Is Nothing) Then
            i取得した基準年月YYYYMM_Int = fc.d日付関係.西暦YM_Int(DateJp.CDate(m選択済_基準年月データ.内部キー))
        End If

        sender._Myツールチップ = edit利用者情報ツールチップ(rd, i取得した基準年月YYYYMM_Int)

    End Sub
    ''' <summary>
    ''' Builds the hover text: the name with up to 8 characters of the remarks' first line, then
    ''' kana and key, the care card, the registered support office, and the first public fund. Under
    ''' the medical debug flag it adds the medical card and medical funds. Lines are joined with
    ''' vbCr.
    ''' </summary>
    Private Function edit利用者情報ツールチップ( _
                            ByVal i利用者キャッシュ_データ As cCashRiyosya _
                            , Optional ByVal i基準年月YYYYMM_Int As Integer = 0 _
                            ) As String

        '   ※基本情報の契約決定日、契約終了日は考慮しない

        Dim IsTooltipAll As Boolean = True
        Dim listKohi As List(Of cデータ_利用者_公費)
        Dim str公費文字 As String = ""

        If IsTooltipAll Then
            Dim Key As New Tuple(Of String, Integer)(i利用者キャッシュ_データ.PK_Key, i基準年月YYYYMM_Int)
            ' The public-fund list is fetched once per user and month and reused on later paints
            ' until the cache is replaced.
            listKohi = m公費リストキャッシュ.GetOrAdd(Key, Function(t) cCashRiyosya.Get公費_ツールチップ用(t.Item1, t.Item2))
        Else
            listKohi = New List(Of cデータ_利用者_公費)
        End If

        Dim str利用者情報 As String = ""

        Dim rd As cCashRiyosya = i利用者キャッシュ_データ
        ' Remarks are decoded, cut at the first CrLf and limited to 8 characters, then widened to
        ' full-width together with the name.
        Dim s備考の一部 As String = Mid(fc.s文字関係.Mid_指定文字直前まで(fc.s文字関係.DecodeChar(rd.備考, True), vbCrLf), 1, 8)
        str利用者情報 &= StrConv(rd.simei & " " & s備考の一部, VbStrConv.Wide)
        str利用者情報 &= vbCr & rd.simeiKana & "(" & rd.PK_Key & ")"

        Dim s被保険者証 As String = ""
        Dim hd基準日 As cCashHokensyo = rd.GetHokensyoInf(fc.d日付関係.西暦YM_Int2Date月末(i基準年月YYYYMM_Int))

        ' With no card for the month the text says so; if a card exists at the far-future date,
        ' its period is shown instead, marked as out of period.
        If "" = hd基準日.HihoNo Then
            '   基準年月の被保険者証がない場合は、現在有効な被保険者証を表示する
            s被保険者証 = "(被保険者証なし)"
            hd基準日 = rd.GetHokensyoInf(#12/31/2099#)
            If hd基準日.HihoNo <> "" Then
                s被保険者証 = "◆有効期間外の被保険者証 ( " _
                                & fc.d日付関係.和暦YMD(hd基準日.hyojiKaisiBi) _
                                & " ～ " _
                                & fc.d日付関係.和暦YMD(hd基準日.syuryoBi()) _
                                & " )"
            End If
        Else
            ' When the insurer lookup returns Nothing, the card line stays empty.
            Dim hdsk As cデータ_保険者 = mCashManager.Get保険者情報(hd基準日.HokensyaNo)
            If Not (hdsk Is Nothing) Then
                s被保険者証 = hd基準日.HokensyaNo & "(" & hdsk.保険者名 & ") 被保番号：" & hd基準日.HihoNo
            End If
        End If
        str利用者情報 &= vbCr & vbCr & "--------- 介護保険 ---------" & vbCr & s被保険者証

        ' Office type code 46 is passed when the care level contains 要支援, and 43 otherwise.
        If "" <> hd基準日.SiteiJigyosyoNo43_Jno Then
            Dim str届出is事業所名 As String = ""
            Dim str届出is事業所種類 As String = ""
            Dim isSt As Integer = CInt(IIf(0 < InStr(hd基準日.Yokaigodo, "要支援"), 46, 43))
            mCashManager.Get_サービス事業所情報_JigyosyoNo(isSt, hd基準日.SiteiJigyosyoNo43_Jno, str届出is事業所名, str届出is事業所種類, False, "", "", True)
            str利用者情報 &= vbCr & hd基準日.SiteiJigyosyoNo43_Jno _
                                & "(" & str届出is事業所種類 & ") " _
                                & fc.d日付関係.和暦YMD(hd基準日.SiteiJigyosyoNo43_KaisiBi)

        End If

        If IsTooltipAll Then
            If 0 = listKohi.Count Then
                str公費文字 = "(公費なし)"
            Else
                ' Only the first public fund is detailed; the count shows how many there are.
                Dim iSeido As String = listKohi(0).制度
                Dim iKohi有効期間_開始 As Date = listKohi(0).有効期間_開始
                Dim iKohi有効期間_終了 As Date = listKohi(0).有効期間_終了
                Dim iFutan者番号 As String = listKohi(0).公費負担者番号
                Dim i公費受給者番号 As String = listKohi(0).公費受給者番号
                Dim i利用者負担額 As Integer = listKohi(0).利用者負担額
                ' A positive per-service burden total replaces the single burden amount.
                If listKohi(0).getサービス毎利用者負担額_合計() > 0 Then
                    i利用者負担額 = listKohi(0).getサービス毎利用者負担額_合計()
                End If
                Dim s法別番号 As String = listKohi(0).その他公費_法別番号
                Dim tmp As String = listKohi(0).その他公費_名称
                Dim sSeido As String = ""

                str公費文字 &= String.Format("公費{0}件：" _
                                                    , listKohi.Count _
                                                    )
                str公費文字 &= iFutan者番号 & "-" & i公費受給者番号
                sSeido = m公費情報.f_Convert公費制度略称_ツールチップ用(iSeido)
                ' Systems starting with "99" show the law number and name, or "(その他)" when the
                ' name is empty. The {0:C} format uses the current culture's currency.
                If "99" = Mid(iSeido, 1, 2) Then
                    sSeido = s法別番号 & ":" & CStr(IIf("" = tmp, "(その他)", tmp))
                End If
                str公費文字 &= " <" & sSeido & ">"
                str公費文字 &= " " & fc.d日付関係.和暦YMD(iKohi有効期間_開始) _
                            & " ～ " & fc.d日付関係.和暦YMD(iKohi有効期間_終了)
                str公費文字 &= " " & String.Format("本人負担 {0:C}", i利用者負担額)
            End If

            str利用者情報 &= vbCr & vbCr & "--------- 介護保険(その他) ---------" & vbCr & str公費文字
        End If

        If mWelnolio_PropIni.IsDebug_訪問看護_医療保険 Then
            Dim str被保険者証 As String = ""
            ' Medical card: the first card at the month end; otherwise the far-future card, marked
            ' out of period; otherwise a none label.
            Dim lstHokensyo As List(Of cデータ_利用者_医療保険_被保) = rd.GetHokensyoInf_IryoN(fc.d日付関係.西暦YM_Int2Date月末(i基準年月YYYYMM_Int))
            Dim ih現在有効な医療 As cデータ_利用者_医療保険_被保
            If Not (lstHokensyo Is Nothing) AndAlso 0 < lstHokensyo.Count Then
                str被保険者証 &= lstHokensyo(0).保険種類 & " " & lstHokensyo(0).記号_番号
            Else
                str被保険者証 = ""
                ih現在有効な医療 = rd.GetHokensyoInf_Iryo(#12/31/2099#)
                If Not (ih現在有効な医療 Is Nothing) AndAlso "" <> ih現在有効な医療.記号_番号 Then
                    str被保険者証 = "◇有効期間外の医療被保証 ( " _
                                    & fc.d日付関係.和暦YMD(ih現在有効な医療.有効期間_開始) _
                                    & " ～ " _
                                    & fc.d日付関係.和暦YMD(ih現在有効な医療.有効期間_終了) _
                                    & " )"
                Else
                    str被保険者証 = "(医療保険証なし)"
                End If
            End If

            ' Every medical public fund at the month end becomes a numbered line; when there is
            ' none, a far-future fund is appended, marked out of period.
            Dim ikY医療公費 As List(Of cデータ_利用者_医療保険_公費) = rd.GetKohiInf_IryoN(fc.d日付関係.西暦YM_Int2Date月末(i基準年月YYYYMM_Int), Date.MinValue, 190001)
            If Not (ikY医療公費) Is Nothing AndAlso 0 < ikY医療公費.Count Then

                For i As Integer = 0 To ikY医療公費.Count - 1
                    str被保険者証 &= vbCr & "医公" & i + 1 & "：" _
                        & ikY医療公費(i).公費負担者番号 & " " _
                        & ikY医療公費(i).公費受給者番号
                Next
            Else
                Dim icKY_有効期間外医療公費 As cデータ_利用者_医療保険_公費 = rd.GetKohiInf_Iryo(#12/31/2099#)

                If Not (icKY_有効期間外医療公費) Is Nothing AndAlso icKY_有効期間外医療公費.公費負担者番号 <> "" Then
                    str被保険者証 = str被保険者証 & vbCr & "◇有効期間外の医療公費 ( " _
                                    & icKY_有効期間外医療公費.公費負担者番号 & " " _
                                    & icKY_有効期間外医療公費.公費受給者番号 & " )"
                End If
            End If
            str利用者情報 &= vbCr & "--------- 医療保険 ---------" & vbCr & str被保険者証

        End If
        Return str利用者情報
    End Function

#Region "利用者リスト関連処理"
    ''' <summary>
    ''' Wires the form's events to this module's handlers. AddHandler adds another subscription on
    ''' each call, so this must run once per form instance or handlers fire more than once.
    ''' </summary>
    Public Sub AddHandlerSub_利用者リストForm()

        AddHandler Run.利用者リストForm.MyNameList1._MyClicking, AddressOf 利用者リストForm_MyClicking
        AddHandler Run.利用者リストForm.MyNameList1._MyClick, AddressOf 利用者リストForm_MyClick
        AddHandler Run.利用者リストForm.MyNameList1._MySelectYomi, AddressOf 利用者リストForm_MySelectYomi

        AddHandler Run.利用者リストForm.MyBtn居宅._MyClicking, AddressOf 利用者リストForm_居宅ボタン_Clicking
        AddHandler Run.利用者リストForm.MyBtn予防._MyClicking, AddressOf 利用者リストForm_予防ボタン_Clicking
        AddHandler Run.利用者リストForm.chk無効.Click, AddressOf 利用者リストForm_無効_Click
        AddHandler Run.利用者リストForm.chk日付順.Click, AddressOf 利用者リストForm_作成日順_Click
        AddHandler Run.利用者リストForm.cmb担当者.SelectedIndexChanged, AddressOf 利用者リストForm_担当者_Click
        AddHandler Run.利用者リストForm.cmb基準年月.SelectedIndexChanged, AddressOf 利用者リストForm_基準年月_Click
        AddHandler Run.利用者リストForm.cmbサービス種類.SelectedIndexChanged, AddressOf 利用者リストForm_cmbサービス種類_Click
        AddHandler Run.利用者リストForm.chk居住のみ.Click, AddressOf 利用者リストForm_居住のみ_Click
        AddHandler Run.利用者リストForm.chk被保証要確認者.Click, AddressOf 利用者リストForm_被保証要確認者_Click

    End Sub


    Private mmClick利用者_内部キー As String
    Public Property mClick利用者_内部キー() As String
        Set(ByVal value As String)
            mmClick利用者_内部キー = value
        End Set
        Get
            Return mmClick利用者_内部キー
        End Get
    End Property
    ''' <summary>
    ''' True only while MyClicking forwards to the client's Clicking, so the client can tell a row
    ''' click apart from other callers such as the base-month combo.
    ''' </summary>
    Public Is利用者リストの実クリック直前 As Boolean

    ''' <summary>
    ''' Key of the row whose click passed the checks; Disp行情報 paints it as selected, and
    ''' RenewRiyosyaList moves it into Selected利用者Key and clears it.
    ''' </summary>
    Private mClick直前の利用者Key As String
    ''' <summary>
    ''' Set just before the client's Clicking so the client can read the target user; MyClick clears
    ''' it.
    ''' </summary>
    Public クリックされようとしているFK_利用者 As String
    ''' <summary>
    ''' Pre-click check that can set isCancel. Header and blank rows are always cancelled. On the
    ''' planning and results tabs it also rejects a re-click on the current row and users whose
    ''' cards or the current mode do not allow scheduling, with a message for each case.
    ''' </summary>
    Private Sub 利用者リストForm_MyClicking(ByVal sender As MyButton _
                            , ByRef isCancel As Boolean _
                                , ByRef obj As FCLib.cComboData _
                                , ByRef クリック直前のObj As FCLib.cComboData _
                                , ByRef クリックされようとしているObj As FCLib.cComboData _
                            )

        If Run.クライアントClass Is Nothing Then Exit Sub

        If "KY" = Mid(クリックされようとしているObj.内部キー, 1, 2) Then
        Else
            '   ブランク⇒yomi 行への選択は処理なし
            isCancel = True
            Exit Sub
        End If

        '       予定管理：利用者無効時にスケジュール作成の注意を促す
        If Run.MajorNo = en.タブボタン_番号.予定管理 OrElse Run.MajorNo = en.タブボタン_番号.実績管理 Then
            ' A repeat click on the same row is cancelled on these tabs.
            If Not (クリック直前のObj Is Nothing) AndAlso クリック直前のObj.内部キー = クリックされようとしているObj.内部キー Then
                isCancel = True
                Exit Sub
            End If
            Dim rd As cCashRiyosya = mCashManager.Get利用者情報(クリックされようとしているObj.内部キー)
            Dim i現在の介護情報 As cCashHokensyo = rd.GetHokensyoInf(RiyosyaListOptionNengetu)

            Dim ihリスト As New List(Of cデータ_利用者_医療保険_被保)
            Dim b医療あり As Boolean
            Dim b自社 As Boolean
            Dim i現在の医療公費 As New List(Of cデータ_利用者_医療保険_公費)

            ' On the monthly personal plan and result sheets, a user with no care card on the base
            ' date passes only when the medical debug flag is on and a medical card or medical
            ' public fund exists; otherwise message 7343 is shown and the click is cancelled.
            If "" = i現在の介護情報.HihoNo Then
                If Run.MinorNo = en.タブシート_番号.実績管理_月間個人実績 OrElse Run.MinorNo = en.タブシート_番号.予定管理_月間個人予定 Then
                    If mWelnolio_PropIni.IsDebug_訪問看護_医療保険 Then
                        ihリスト = rd.GetHokensyoInf_IryoN(RiyosyaListOptionNengetu)
                        If 0 = ihリスト.Count Then
                            i現在の医療公費 = rd.Get医療公費_n件分リスト(RiyosyaListOptionNengetu, Date.MinValue)
                            If 0 = i現在の医療公費.Count Then
                                PropMsg.Show("7343")   '    「介護・医療保険とも有効な被保険者証がないため、
                                '           この機能を使用できません。」
                                isCancel = True
                                Exit Sub
                            End If
                        End If
                    Else
                        PropMsg.Show("7343")   '    「介護・医療保険とも有効な被保険者証がないため、
                        '           この機能を使用できません。」
                        isCancel = True
                        Exit Sub
                    End If
                End If
            End If
            ' The medical lists are filled only when the care card was missing on those sheets, so
            ' b医療あり stays False for users with a care card.
            b医療あり = False
            If mWelnolio_PropIni.IsDebug_訪問看護_医療保険 Then
                If 0 < ihリスト.Count Then
                    b医療あり = True
                ElseIf 0 < i現在の医療公費.Count Then
                    b医療あり = True
                End If
            End If

            ' The user counts as own-office unless the card is marked other-office. When the card
            ' has no registered support office, the far-future card decides instead, and a missing
            ' far-future card means not own-office.
            b自社 = Not i現在の介護情報.IsTajigyosyo   '   自社である
            If b自社 Then
                If "" = i現在の介護情報.SiteiJigyosyoNo43_Jno Then
                    Dim hdKyotaku As cCashHokensyo = rd.GetHokensyoInf(#12/31/2099#)
                    If hdKyotaku.HihoNo <> "" Then
                        b自社 = Not hdKyotaku.IsTajigyosyo
                    Else
                        b自社 = False
                    End If
                End If
            End If

            ' In provision mode on the planning tab, this blocks own-office users, and users with
            ' neither medical coverage nor a registered support office. Example: own-office with
            ' an office number gives message 7341; no number with medical coverage points to
            ' support mode; no number otherwise names the latest registration date.
            If fc.Isサービス提供モード AndAlso Run.MajorNo = en.タブボタン_番号.予定管理 Then
                If b自社 OrElse (Not b医療あり AndAlso String.IsNullOrEmpty(i現在の介護情報.SiteiJigyosyoNo43_Jno)) Then
                    If "" = i現在の介護情報.SiteiJigyosyoNo43_Jno Then
                        If b自社 AndAlso b医療あり = True Then
                            MsgBox("自社かつ医療保険の利用者は、スケジュールの作成を【居宅支援モード】で行ってください。")
                        Else
                            ' The registration date falls back from the third field to the second
                            ' and then the first while each is null.
                            Dim i居宅支援事業所届出年月日 As Date = i現在の介護情報.JigyosyoNo43_KaisiBi_3

                            If mAdo.isNullDate(i居宅支援事業所届出年月日) Then
                                i居宅支援事業所届出年月日 = i現在の介護情報.JigyosyoNo43_KaisiBi_2
                                If mAdo.isNullDate(i居宅支援事業所届出年月日) Then
                                    i居宅支援事業所届出年月日 = i現在の介護情報.JigyosyoNo43_KaisiBi_1
                                End If
                            End If
                            MsgBox("被保険者証の居宅支援事業所の届出年月日(" _
                                                & fc.d日付関係.和暦YMD(i居宅支援事業所届出年月日) _
                                                & ")が当月でない" & vbCr _
                                            & "ため、スケジュールを作成できません。")
                        End If

                    Else
                        PropMsg.Show("7341") 'スケジュール作成は現提供モードでは行えません
                    End If
                    isCancel = True
                    Exit Sub
                End If
            End If

            ' Provision mode with medical coverage skips the checks below. In support mode,
            ' other-office users get message 7342, and users with medical coverage who are not
            ' own-office are sent to provision mode.
            If fc.Isサービス提供モード AndAlso b医療あり = True Then
            Else
                If fc.Is居宅支援モード AndAlso i現在の介護情報.IsTajigyosyo Then
                    PropMsg.Show("7342")
                    isCancel = True
                    Exit Sub
                End If

                If fc.Is居宅支援モード Then
                    If b医療あり Then
                        If Not b自社 Then
                            MsgBox("医療保険のみの利用者は、スケジュールの作成を【居宅提供モード】で行ってください。")
                            isCancel = True
                            Exit Sub
                        End If
                    End If
                End If
            End If
        End If
        クリックされようとしているFK_利用者 = クリックされようとしているObj.内部キー

        ' The flag brackets the client call only and is reset before the result is checked.
        Is利用者リストの実クリック直前 = True
        Run.クライアントClass.カテゴリ別共通リスト_Clicking(isCancel)
        Is利用者リストの実クリック直前 = False

        ' Only a click that was not cancelled records its key, which makes the row paint as
        ' selected.
        If isCancel Then
            '   クリックイベントキャンセル
        ElseIf Not (クリックされようとしているObj Is Nothing) Then
            mClick直前の利用者Key = クリックされようとしているObj.内部キー
        End If

    End Sub
    ''' <summary>
    ''' Runs after a click has passed MyClicking. When the clicked user differs from the current
    ''' selection, it refreshes the cache and then selects that user. If the refreshed list no
    ''' longer holds them, it explains why and falls back to the earlier selection or redisplays the
    ''' page. Finally it tells the client which user is selected.
    ''' </summary>
    Private Sub 利用者リストForm_MyClick(ByVal Index As Integer, ByRef obj As FCLib.cComboData)

        If Run.クライアントClass Is Nothing Then Exit Sub

        If mIs再帰呼び出し回避 Then Exit Sub
        mIs再帰呼び出し回避 = True

        Dim うちでクリック直前に選択されていた利用者Key As String = Selected利用者Key
        Dim is再表示する選択利用者Key As String = obj.内部キー

        If うちでクリック直前に選択されていた利用者Key = is再表示する選択利用者Key Then
        Else
            Using New cWaitカーソル(Run.クライアントForm, True)


                Using New cWaitカーソル(Run.利用者リストForm, True)
                    クリックされようとしているFK_利用者 = ""
                    ' The name is taken before the cache refresh, which can rebuild RiyosyaList
                    ' without this user; the messages below use it, and show an empty name if the
                    ' user was not found.
                    Dim クリック前に選択されていた利用者 As cCashRiyosya = RiyosyaList.FirstOrDefault(Function(r As cCashRiyosya) r.PK_Key = is再表示する選択利用者Key)
                    Dim s新クリック可能ならユーザー名 As String = Nothing
                    If クリック前に選択されていた利用者 IsNot Nothing Then
                        s新クリック可能ならユーザー名 = クリック前に選択されていた利用者.Sei & " " & クリック前に選択されていた利用者.Mei
                    End If


                    ' The refresh can rebuild RiyosyaList through キャッシュ自動更新, so the membership
                    ' test below sees the refreshed list.
                    mCashManager.自動キャッシュ更新()

                    If RiyosyaList.Any(Function(r As cCashRiyosya) r.PK_Key = is再表示する選択利用者Key) Then
                        '   表示条件に該当するデータが利用者リストの新表示のなかにある
                        s_利用者リスト_行を選択(is再表示する選択利用者Key)
                        RefreshRiyosyaList()

                    Else
                        Dim is選択直後の利用者 As cCashRiyosya = mCashManager.Get利用者情報(is再表示する選択利用者Key)
                        If Not String.IsNullOrWhiteSpace(is選択直後の利用者.PK_Key) Then
                            ' The message depends on the user and the filter: now valid while
                            ' invalid users are listed, now invalid while valid users are listed,
                            ' or changed so the filters no longer match; an empty key from the
                            ' lookup means the user was deleted.
                            If is選択直後の利用者.IsYuko AndAlso Run.利用者リストForm.chk無効.Checked Then
                                MsgBox(String.Format("選択された利用者（{0} さん）の登録は有効になりました。", s新クリック可能ならユーザー名))
                            ElseIf Not is選択直後の利用者.IsYuko AndAlso Not Run.利用者リストForm.chk無効.Checked Then
                                MsgBox(String.Format("選択された利用者（{0} さん）の登録は無効になりました。", s新クリック可能ならユーザー名))
                            Else
                                MsgBox(String.Format("選択された利用者（{0} さん）の登録内容が変更され、現在の抽出条件に該当しなくなりました。", s新クリック可能ならユーザー名))
                            End If
                        Else
                            MsgBox(String.Format("選択された利用者（{0} さん）の登録は削除されました。", s新クリック可能ならユーザー名))
                        End If
                        Dim is現在選択されている利用者 As cCashRiyosya = mCashManager.Get利用者情報(うちでクリック直前に選択されていた利用者Key)
                        ' The earlier selection is restored when it is still listed or still
                        ' valid. Otherwise the selection is cleared, and when the client is an MDI
                        ' child of the main frame with a list shown, the page is redispatched and
                        ' the method returns early after releasing the guard.
                        If RiyosyaList.Any(Function(r As cCashRiyosya) r.PK_Key = うちでクリック直前に選択されていた利用者Key) _
                                OrElse is現在選択されている利用者.IsYuko Then
                            s_利用者リスト_行を選択(うちでクリック直前に選択されていた利用者Key)
                            RefreshRiyosyaList()
                        Else
                            UnSelectRiyosyaList()
                            If Run.クライアントForm IsNot Nothing AndAlso Run.クライアントForm.MdiParent Is Run.メインフレームForm Then

                                If Run.クライアントClass.選択タブとカテゴリ別_共通リスト表示() <> en.XXリスト表示.リスト表示なし Then
                                    Run.DispatchPage(Run.MajorNo, Run.MinorNo, Run.PageNo, False)
                                    mIs再帰呼び出し回避 = False
                                    Exit Sub
                                End If
                            End If
                        End If
                    End If

                    ' The client receives Selected利用者Key, which is now the new user, the restored
                    ' earlier user, or empty.
                    Run.クライアントClass.カテゴリ別共通リスト_Click(Selected利用者Key)

                End Using
            End Using


        End If

        ' Releases the guard on the normal path; the early return above releases it itself.
        mIs再帰呼び出し回避 = False
    End Sub
    ''' <summary>
    ''' Kana button index: 1 shows every row with headers, and n above 1 shows only kana row n-1.
    ''' </summary>
    Private Sub 利用者リストForm_MySelectYomi(ByVal Index As Integer)

        RiyosyaListOptionYomi = Index
        RenewRiyosyaList(, , , True)
    End Sub
    ''' <summary>
    ''' Support-only toggle (value 1) that clears the preventive button, so the two filters exclude
    ''' each other. When it is already selected, the filter resets to 0 and, after the button is
    ''' reset, the click is cancelled so the button's own toggle does not select it again.
    ''' </summary>
    Private Sub 利用者リストForm_居宅ボタン_Clicking(ByVal sender As MyButton, ByRef isCancel As Boolean)

        If sender._MyIs選択状態 Then
            RiyosyaListOptionKyotakuYobo = 0
        Else
            RiyosyaListOptionKyotakuYobo = 1        '   居宅のみ
            Run.利用者リストForm.MyBtn予防._MyIs選択状態 = False
            Run.利用者リストForm.MyBtn予防.Refresh()
        End If

        RenewRiyosyaList(, , , True)

        If sender._MyIs選択状態 Then
            sender._MyIs選択状態 = False
            sender.Refresh()
            isCancel = True
        End If
    End Sub
    ''' <summary>
    ''' Preventive-only toggle (value 2), the mirror of the support button.
    ''' </summary>
    Private Sub 利用者リストForm_予防ボタン_Clicking(ByVal sender As MyButton, ByRef isCancel As Boolean)

        If sender._MyIs選択状態 Then
            RiyosyaListOptionKyotakuYobo = 0
        Else
            RiyosyaListOptionKyotakuYobo = 2        '   予防のみ
            Run.利用者リストForm.MyBtn居宅._MyIs選択状態 = False
            Run.利用者リストForm.MyBtn居宅.Refresh()
        End If

        RenewRiyosyaList(, , , True)

        If sender._MyIs選択状態 Then
            sender._MyIs選択状態 = False
            sender.Refresh()
            isCancel = True
        End If
    End Sub

    ''' <summary>
    ''' Selects the combo item whose key date equals the given first day, with the force flag set so
    ''' the change handler runs even when the combo is hidden; that handler reloads data and renews
    ''' the list if the month changed. The option and shared date are set afterwards whether or not
    ''' an item matched.
    ''' </summary>
    Public Sub Select基準年月(ByVal i基準年月_初日 As Date)
        If Run.利用者リストForm Is Nothing Then Exit Sub
        Dim cc As ComboBox = Run.利用者リストForm.cmb基準年月
        For Each cd As FCLib.cComboData In cc.Items
            If DateJp.CDate(cd.内部キー) = i基準年月_初日 Then
                mIs強制クリックイベント = True
                Run.利用者リストForm.cmb基準年月.SelectedItem = cd
                mIs強制クリックイベント = False
            End If
        Next
        RiyosyaListOptionNengetu = i基準年月_初日
        mFirstCare_共通情報.Selected付帯サービス_基準年月日 = i基準年月_初日
    End Sub
    Private Sub 利用者リストForm_基準年月_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim cc As ComboBox = CType(sender, ComboBox)
        ' Ignored unless forced, or unless the combo is visible with a selection; this also skips
        ' events raised while the combo is rebuilt hidden.
        If Not mIs強制クリックイベント AndAlso (Not cc.Visible Or cc.SelectedIndex < 0) Then Exit Sub

        Dim isCancel As Boolean = False
        If Not (Run.クライアントClass Is Nothing) Then
            Is基準年月Click中 = True
            ' The client can refuse the change; on cancel the last accepted item is put back.
            Run.クライアントClass.カテゴリ別共通リスト_Clicking(isCancel)
            Is基準年月Click中 = False
            If isCancel Then
                cc.SelectedItem = m選択済_基準年月データ
                Exit Sub
            End If
        End If

        m選択済_基準年月データ = CType(cc.SelectedItem, FCLib.cComboData)
        Dim i新基準年月 As Date = DateJp.CDate(m選択済_基準年月データ.内部キー)


        ' Runs only on a real month change. It updates the shared base dates, reloads the
        ' per-month public-fund, burden, plan and related data into the user cache, and then
        ' renews the list, whose filters and paint depend on that data.
        If i新基準年月 <> RiyosyaListOptionNengetu Then
            RiyosyaListOptionNengetu = i新基準年月
            Selected基準年月 = fc.d日付関係.西暦YM_Int(i新基準年月)
            mFirstCare_共通情報.Selected付帯サービス_基準年月日 = RiyosyaListOptionNengetu
            mFirstCare_共通情報.Selected担当職員管理_基準年月日 = RiyosyaListOptionNengetu

            Dim iErrCd_GetCount() As Integer = New Integer(0) {}
            cCashRiyosya.LoadData_Kohi(fc.AdoObj_Upd, iErrCd_GetCount, mCashManager.mRiyosya, i新基準年月)
            cCashRiyosya.LoadData_Futan(fc.AdoObj_Upd, iErrCd_GetCount, mCashManager.mRiyosya, i新基準年月)
            cCashRiyosya.LoadData_プランと実績状態(fc.AdoObj_Upd, iErrCd_GetCount, mCashManager.mRiyosya)
            cCashRiyosya.LoadData_付帯サービスと担当者情報(fc.AdoObj_Upd, iErrCd_GetCount, mCashManager.mRiyosya)
            cCashRiyosya.LoadData_居宅療養管理指導計画書(fc.AdoObj_Upd, iErrCd_GetCount, mCashManager.mRiyosya)
            cCashRiyosya.LoadData_療養管理_在宅医療計画書(fc.AdoObj_Upd, iErrCd_GetCount, mCashManager.mRiyosya)
            cCashRiyosya.LoadData_療養管理_支援向け診療情報提供書(fc.AdoObj_Upd, iErrCd_GetCount, mCashManager.mRiyosya)
            RenewRiyosyaList(, , , True)
        End If
    End Sub
    Private Sub 利用者リストForm_担当者_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim cc As ComboBox = CType(sender, ComboBox)
        ' Hidden or unselected combos are ignored, and the list renews only when the chosen staff
        ' code differs from the current filter.
        If Not cc.Visible Or cc.SelectedIndex < 0 Then Exit Sub

        Dim s新選択可能な取得条件の担当者IDで検索 As String = CType(cc.SelectedItem, FCLib.cComboData).内部キー
        If s新選択可能な取得条件の担当者IDで検索 <> RiyosyaListOptionTanto Then
            RiyosyaListOptionTanto = s新選択可能な取得条件の担当者IDで検索
            RenewRiyosyaList(, , , True)
        End If
    End Sub
    Private Sub 利用者リストForm_cmbサービス種類_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim cc As ComboBox = CType(sender, ComboBox)
        If Not cc.Visible Or cc.SelectedIndex < 0 Then Exit Sub

        ' Holds the chosen service kind's two-digit key; the list renews only when it differs from
        ' the current filter.
        Dim s新選択可能な取得条件の担当者IDで検索 As String = CType(cc.SelectedItem, FCLib.cComboData).内部キー
        If s新選択可能な取得条件の担当者IDで検索 <> 利用者リストサービス種類 Then
            利用者リストサービス種類 = s新選択可能な取得条件の担当者IDで検索
            RenewRiyosyaList(, , , True)
        End If
    End Sub
    ''' <summary>
    ''' Mode-driven counterpart of the residence checkbox. It sets the flag and the checkbox and
    ''' renews only on a change; setting Checked does not raise the checkbox's Click event.
    ''' </summary>
    Public Sub 利用者リストForm_モード変更による居住のみ制御(ByVal isCheck As Boolean)
        If Run.利用者リストForm Is Nothing Then Exit Sub
        If Not (利用者リスト_居住のみ = isCheck) Then
            利用者リスト_居住のみ = isCheck
            Run.利用者リストForm.chk居住のみ.Checked = isCheck
            RenewRiyosyaList(, , , True)
        End If
    End Sub
    Public Sub 利用者リストForm_居住のみ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim cc As CheckBox = CType(sender, CheckBox)
        If Not cc.Visible Then Exit Sub
        Dim is入居絞込み中 As Boolean = cc.Checked
        If Not (is入居絞込み中 = 利用者リスト_居住のみ) Then
            利用者リスト_居住のみ = is入居絞込み中
            RenewRiyosyaList(, , , True)
        End If
    End Sub
    Public Sub 利用者リストForm_被保証要確認者_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim cc As CheckBox = CType(sender, CheckBox)
        If Not cc.Visible Then Exit Sub
        Dim is被保証要確認者 As Boolean = cc.Checked
        If Not (is被保証要確認者 = 利用者リスト_被保険者証要確認者) Then
            利用者リスト_被保険者証要確認者 = is被保証要確認者
            RenewRiyosyaList(, , , True)
        End If
    End Sub
    ''' <summary>
    ''' A checked box means only invalid users are listed, so RiyosyaListOptionYuko is stored as the
    ''' inverse.
    ''' </summary>
    Public Sub 利用者リストForm_無効_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim cc As CheckBox = CType(sender, CheckBox)
        If Not cc.Visible Then Exit Sub
        Dim isInclude無効 As Boolean = Not (cc.Checked)
        If Not (isInclude無効 = RiyosyaListOptionYuko) Then
            RiyosyaListOptionYuko = isInclude無効
            RenewRiyosyaList(, , , True)
        End If
    End Sub
    ''' <summary>
    ''' Stores the inverse of the checkbox, but make利用者リスト reads chk日付順.Checked itself; the stored
    ''' option only feeds the change check in isNeedRenew.
    ''' </summary>
    Public Sub 利用者リストForm_作成日順_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim cc As CheckBox = CType(sender, CheckBox)
        If Not cc.Visible Then Exit Sub
        Dim is日付順 As Boolean = Not (cc.Checked)
        If Not (is日付順 = RiyosyaListOptionSakuseibiJun) Then
            RiyosyaListOptionSakuseibiJun = is日付順
            RenewRiyosyaList(, , , True)
        End If
    End Sub
    ''' <summary>
    ''' Renews only while date order is checked.
    ''' </summary>
    Public Sub s_利用者リスト作成日順再表示_サービス計画()
        If Run.利用者リストForm.chk日付順.Checked = False Then
        Else
            RenewRiyosyaList(, , , True)
        End If
    End Sub
    ''' <summary>
    ''' Clears the pending click key, the selection and the list index together, so no stale row is
    ''' painted as selected.
    ''' </summary>
    Public Sub UnSelectRiyosyaList()
        If (Run.利用者リストForm Is Nothing) Then Exit Sub
        mClick直前の利用者Key = ""
        Selected利用者Key = ""
        Run.利用者リストForm.MyNameList1.MySelectList1.ListIndex = -1
    End Sub
    ''' <summary>
    ''' Replaces each RiyosyaList entry with the cache's current object for the same key, keeping
    ''' the row order. It then moves the list selection to the row holding Selected利用者Key, or to -1
    ''' when absent; an unchanged index only needs a repaint.
    ''' </summary>
    Public Sub RefreshRiyosyaList()
        If Run.利用者リストForm Is Nothing Then Exit Sub

        Is利用者リストRefresh中 = True     '   利用者リストForm::MyNameList1_MySelectChanged(sender, index)の
        '                                       更新処理の一部をスキップ

        Dim ir利用者リストCurListIndex As Integer
        Dim ir利用者リストNewListIndex As Integer
        ir利用者リストCurListIndex = Run.利用者リストForm.MyNameList1.ListIndex
        ir利用者リストNewListIndex = -1

        For i = 0 To RiyosyaList.Length - 1
            If RiyosyaList(i) Is Nothing Then Continue For

            RiyosyaList(i) = mCashManager.Get利用者情報(RiyosyaList(i).PK_Key)

            If "" <> Selected利用者Key Then
                If RiyosyaList(i).PK_Key = Selected利用者Key Then
                    ir利用者リストNewListIndex = i
                End If
            End If
        Next

        If 0 <= ir利用者リストNewListIndex AndAlso ir利用者リストNewListIndex = ir利用者リストCurListIndex Then
            Run.利用者リストForm.MyNameList1.Refresh()
        Else
            Run.利用者リストForm.MyNameList1.ListIndex = ir利用者リストNewListIndex
        End If

        Is利用者リストRefresh中 = False
    End Sub

    ''' <summary>
    ''' Reads and resets the cache's pending-update state, so each update is handled once. A user
    ''' update rebuilds RiyosyaList and compares it with the displayed rows; a changed length or any
    ''' key mismatch forces a full renew, otherwise a refresh is enough. A public-fund recalculation
    ''' renews directly. skipUpdate skips the list work but still clears the tooltip cache. Returns
    ''' True when an update was handled.
    ''' </summary>
    Public Function キャッシュ自動更新(ByVal skipUpdate As Boolean) As Boolean
        Dim btan As Boolean = False
        Dim ie更新状態 As FCLib.en.キャッシュ更新状態 = mCashManager.IsCash更新あり_利用者情報
        mCashManager.IsCash更新あり_利用者情報 = FCLib.en.キャッシュ更新状態._キャッシュ更新なし
        If ie更新状態 = FCLib.en.キャッシュ更新状態.利用者情報を更新 Then
            m公費リストキャッシュ = New System.Collections.Concurrent.ConcurrentDictionary(Of Tuple(Of String, Integer), List(Of cデータ_利用者_公費))
            If Not skipUpdate Then
                Dim iリストCount As Integer = RiyosyaList.Length
                make利用者リスト()
                If iリストCount <> RiyosyaList.Length Then
                    Debug.Print("自動キャッシュ更新：利用者リストReNew")
                    RenewRiyosyaList(, , , True)
                Else
                    Dim isリスト内容が変わった As Boolean = False
                    Dim i表示中のリスト要素 As Integer = -1
                    ' The counter skips Nothing entries so that it indexes the displayed rows.
                    For i = 0 To RiyosyaList.Length - 1
                        If RiyosyaList(i) Is Nothing Then Continue For
                        i表示中のリスト要素 += 1
                        If Not (Run.利用者リストForm Is Nothing) AndAlso i表示中のリスト要素 < Run.利用者リストForm.MyNameList1.MySelectList1.List.Count Then
                            If RiyosyaList(i).PK_Key <> Run.利用者リストForm.MyNameList1.MySelectList1.List(i表示中のリスト要素).内部キー Then
                                isリスト内容が変わった = True
                                Exit For
                            End If
                        End If
                    Next
                    If isリスト内容が変わった Then
                        Debug.Print("自動キャッシュ更新：利用者リストRefresh(実はReNew)")
                        RenewRiyosyaList(, , , True)
                    Else
                        Debug.Print("自動キャッシュ更新：利用者リストRefresh")
                        RefreshRiyosyaList()
                    End If
                End If
            End If
            btan = True
        ElseIf ie更新状態 = FCLib.en.キャッシュ更新状態.公費再計算後の利用者情報を更新 Then
            m公費リストキャッシュ = New System.Collections.Concurrent.ConcurrentDictionary(Of Tuple(Of String, Integer), List(Of cデータ_利用者_公費))
            If Not skipUpdate Then
                RenewRiyosyaList(, , , True)
            End If
            btan = True
        End If
        Return btan
    End Function

    ''' <summary>
    ''' With forceRenewList True, the cache step skips its own list work and the explicit renew
    ''' below does it once.
    ''' </summary>
    Public Sub RenewCashAndRiyosyaList( _
            Optional ByVal forceRenewList As Boolean = False _
            )
        キャッシュ自動更新(forceRenewList)
        If forceRenewList Then
            RenewRiyosyaList(, , , forceRenewList)
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds RiyosyaList and writes it into MyNameList1. Non-negative tab, sheet and page
    ''' arguments update Run first, because filtering depends on them. An empty list or isRenew
    ''' clears and re-adds every row; otherwise rows are overwritten in place and the extra ones
    ''' removed.
    ''' </summary>
    Public Sub RenewRiyosyaList( _
            Optional ByVal iMajorNo As en.タブボタン_番号 = en.タブボタン_番号.非初期化 _
            , Optional ByVal iMinorNo As en.タブシート_番号 = en.タブシート_番号.非初期化 _
            , Optional ByVal iPageNo As Integer = -1 _
            , Optional ByVal isRenew As Boolean = False _
            )
        ' A key recorded by an accepted click becomes the selection here, so a renew during a
        ' click keeps the clicked row.
        If mClick直前の利用者Key <> "" Then
            Selected利用者Key = mClick直前の利用者Key
            mClick直前の利用者Key = ""
        End If

        If (Run.利用者リストForm Is Nothing) Then Exit Sub

        Dim ObjList As MyNameList = Run.利用者リストForm.MyNameList1
        If ObjList Is Nothing Then
            MsgBox("MyNameListのインスタンスがNothing")
            If fc._IsDebug Then Stop
        End If
        If CInt(iMajorNo) >= 0 Then Run.MajorNo = iMajorNo
        If CInt(iMinorNo) >= 0 Then Run.MinorNo = iMinorNo
        If 0 <= iPageNo Then Run.PageNo = iPageNo

        With ObjList

            '   行の更新
            make利用者リスト()

            If .ListCount = 0 Or isRenew Then   '   全数再作成
                isRenew = True
                .ListClear()
            End If

            .BeginUpdate()
            Dim iCount As Integer = 0
            Dim i最大列索引名も選択状態の場合 As Integer = -1
            Dim iCountMax As Integer = .ListCount
            Dim cd As FCLib.cComboData
            Dim sText As String
            Dim forecolor As Color
            Dim backcolor As Color
            Dim sTanto As String
            For Each rd As cCashRiyosya In RiyosyaList
                If rd Is Nothing Then Continue For

                sText = rd.simei
                forecolor = Color.Black
                sTanto = rd.TantosyaSimei
                backcolor = Run.Get背景色と枠色(Run.MajorNo)

                ' Each row's combo data carries the user or header key; its text is the first 8
                ' characters of the name, although Disp行情報 paints the row itself.
                cd = New FCLib.cComboData(" ", rd.PK_Key)
                cd.表示テキスト情報 = New List(Of FCLib.cComboData.ComboTextItem)
                Dim ti As FCLib.cComboData.ComboTextItem
                ti = New FCLib.cComboData.ComboTextItem
                ti.表示位置 = 2
                ti.表示色 = forecolor
                ti.表示テキスト = String.Format("{0} {1}", "", Mid(sText, 1, 8))
                cd.表示テキスト情報.Add(ti)


                ' Rows past the old count are appended, and earlier ones are overwritten.
                If isRenew Or iCount >= iCountMax Then
                    '   新リスト追加
                    .ListAdd(cd)

                Else
                    '   上書き。各列の更新
                    .ListUpd(iCount, cd)

                End If
                ' Keeps the new index of the selected key so a full rebuild can select it again.
                If rd.PK_Key = Selected利用者Key Then i最大列索引名も選択状態の場合 = iCount
                iCount = iCount + 1
            Next

            '   新リストに不要な行を削除（ソートされること前提）
            If UBound(RiyosyaList) - 1 < .ListCount Then
                ' Deletes from the end down to iCount so the remaining indices stay valid.
                For j = .ListCount - 1 To iCount Step -1

                    '   リスト削除
                    .ListDel(j)
                Next
            End If
            .EndUpdate()

            '   再作成で新リストに選択されていた行が存在する場合再選択
            If isRenew Then
                If 0 <= i最大列索引名も選択状態の場合 Then
                    .ListIndex = i最大列索引名も選択状態の場合
                End If
            End If

        End With
    End Sub
    ''' <summary>
    ''' Compares every filter option with its snapshot and stores the current values as the new
    ''' snapshot. It returns True when isRenew was passed or anything changed, so a second call with
    ''' no change returns False.
    ''' </summary>
    Private Function isNeedRenew(ByVal isRenew As Boolean) As Boolean
        Dim btan As Boolean = False
        If isRenew Then btan = True
        If Not (RiyosyaListOptionYomi = oldRiyosyaListOptionYomi) _
            Or Not (RiyosyaListOptionTanto = oldRiyosyaListOptionTanto) _
            Or Not (利用者リストサービス種類 = old利用者リストサービス種類) _
            Or Not (利用者リスト_居住のみ = old利用者リスト_居住のみ) _
            Or Not (RiyosyaListOptionNengetu = oldRiyosyaListOptionNengetu) _
            Or Not (RiyosyaListOptionKyotakuYobo = oldRiyosyaListOptionKyotakuYobo) _
            Or Not (RiyosyaListOptionSakuseibiJun = oldRiyosyaListOptionSakuseibiJun) _
            Or Not (RiyosyaListOptionYuko = oldRiyosyaListOptionYuko) _
            Then
            btan = True
        End If

        '   更新
        oldRiyosyaListOptionYomi = RiyosyaListOptionYomi
        oldRiyosyaListOptionTanto = RiyosyaListOptionTanto
        old利用者リストサービス種類 = 利用者リストサービス種類
        old利用者リスト_居住のみ = 利用者リスト_居住のみ
        oldRiyosyaListOptionNengetu = RiyosyaListOptionNengetu
        oldRiyosyaListOptionKyotakuYobo = RiyosyaListOptionKyotakuYobo
        oldRiyosyaListOptionSakuseibiJun = RiyosyaListOptionSakuseibiJun
        oldRiyosyaListOptionYuko = RiyosyaListOptionYuko

        Return btan '   今回 再作成 要否 変化あり
    End Function
    ''' <summary>
    ''' Builds RiyosyaList from the user cache. It filters each user and gives them a kana row, then
    ''' either inserts header rows or, when date order is on, sorts by date keys. Finally it trims
    ''' the array and appends head counts to the headers.
    ''' </summary>
    Private Sub make利用者リスト()

        '       新リストの要素数を確定
        If (mCashManager.mRiyosya Is Nothing) Then
            ReDim RiyosyaList(-1)
            Exit Sub
        End If

        ' The array length is the user count plus 2, or plus 11 when all 11 header rows may be
        ' added; it is trimmed later with ReDim Preserve.
        ReDim RiyosyaList(UBound(mCashManager.mRiyosya) + 2)
        If 1 = RiyosyaListOptionYomi Then   '   新リストにフリガナあかさたなを挿入
            ReDim RiyosyaList(UBound(mCashManager.mRiyosya) + 11)
        End If

        Dim iIndex As Integer = -1
        ' Index 0 is unused; 1 to 10 are the kana rows, and 11 collects names that match none of
        ' them.
        Dim isYomi行作成済み() As Boolean = {False, False, False, False, False, False, False, False, False, False, False, False}
        Dim sYomiList() As String = {"" _
                                    , "あいうえお" _
                                    , "かきくけこがぎぐげご" _
                                    , "さしすせそざじずぜぞ" _
                                    , "たちつてとだぢづでど" _
                                    , "なにぬねの" _
                                    , "はひふへほばびぶべぼぱぴぷぺぽ" _
                                    , "まみむめも" _
                                    , "やゆよ" _
                                    , "らりるれろ" _
                                    , "わをん"}

        Dim is日付順 As Boolean = False
        ' Date order applies only on the insured-card sheet and on care-plan screens, and only
        ' while the checkbox is checked.
        If Run.MajorNo = en.タブボタン_番号.利用者情報 AndAlso Run.MinorNo = en.タブシート_番号.利用者情報_被保 AndAlso Run.利用者リストForm.chk日付順.Checked Then is日付順 = True
        If Run.Isサービス計画書_全般() AndAlso Run.利用者リストForm.chk日付順.Checked Then is日付順 = True

        '   ----------------------------------------
        '   RiyosyaList に表示対象の利用者をセットする
        '   ----------------------------------------
        RiyosyaList全利用者数 = 0
        Dim iYomi As Integer = 0
        Dim hdYomi行 As cCashRiyosya
        For i As Integer = 0 To mCashManager.mRiyosya.Length - 1
            Dim rd As cCashRiyosya = mCashManager.mRiyosya(i)
            If rd Is Nothing OrElse "" = rd.PK_Key Then Continue For

            ' The row comes from the surname's first kana, converted to full-width hiragana.
            ' Example: a surname starting with "ガ" becomes "が", which is found in row 2. No match
            ' or an empty kana leaves iYomi at 0 after the loop, which then becomes 11.
            Dim sYomi頭 As String = fc.s文字関係.To全角ひらがな(Mid(rd.KanaSei, 1, 1))
            For iYomi = 10 To 1 Step -1
                If "" <> sYomi頭 AndAlso InStr(sYomiList(iYomi), sYomi頭) > 0 Then Exit For
            Next
            If iYomi = 0 Then iYomi = 11

            ' The staff filter uses the plan's main staff on the planning tab and the results'
            ' main staff on the results tab when those are set, and the assigned staff otherwise.
            Dim s担当者ID As String = rd.TantosyaId
            If Run.MajorNo = en.タブボタン_番号.予定管理 Then
                If "" <> rd.プランメインの担当者ID Then s担当者ID = rd.プランメインの担当者ID
            End If
            If Run.MajorNo = en.タブボタン_番号.実績管理 Then
                If "" <> rd.実績メインの担当者ID Then s担当者ID = rd.実績メインの担当者ID
            End If

            ' Users with no service kind flagged are never hidden by the service-kind filter, and
            ' in 居宅支援モード no user is.
            Dim isサービス種類あり As Boolean = False
            For Each kv As KeyValuePair(Of String, Boolean) In rd.対象_サービス種類.GetList_ALL(True)
                Dim sサービス種類 As String = kv.Key
                If rd.対象_サービス種類(sサービス種類) Then
                    isサービス種類あり = True
                    Exit For
                End If
            Next
            If fc.Is居宅支援モード Then isサービス種類あり = False

            Dim is表示 As Boolean = True
            Dim hd As cCashHokensyo = Nothing
            ' TOP and user-info tabs judge the category from the far-future card. Other tabs use
            ' the base-month card, falling back when it lacks an insured number or a registered
            ' support office.
            If en.タブボタン_番号.TOP画面 = Run.MajorNo Or en.タブボタン_番号.利用者情報 = Run.MajorNo Then
                hd = rd.GetHokensyoInf(#12/31/2099#)
            Else
                hd = rd.GetHokensyoInf(RiyosyaListOptionNengetu)
                If "" = hd.HihoNo OrElse "" = hd.SiteiJigyosyoNo43_Jno Then hd = rd.GetHokensyoInf(#12/31/2099#)
            End If

            ' The filters are checked in order and the first one that fails hides the user. A
            ' service-kind value that converts to 9 hides nobody. Support-only hides preventive
            ' and 事業対象 users, and preventive-only keeps only them.
            If rd.IsYuko <> RiyosyaListOptionYuko Then
                is表示 = False
            ElseIf RiyosyaListOptionTanto <> "" AndAlso s担当者ID <> RiyosyaListOptionTanto Then
                is表示 = False
            ElseIf 利用者リスト_居住のみ AndAlso Not rd.Is高齢者住宅版_入居の利用者 Then
                is表示 = False
            ElseIf "" <> 利用者リストサービス種類 AndAlso 9 <> fc.ToInt(利用者リストサービス種類) AndAlso isサービス種類あり AndAlso Not rd.対象_サービス種類(利用者リストサービス種類) Then
                is表示 = False
            ElseIf RiyosyaListOptionKyotakuYobo = 1 AndAlso (hd.IsYobo OrElse hd.IsJigyoTaisyo) Then
                is表示 = False
            ElseIf RiyosyaListOptionKyotakuYobo = 2 AndAlso Not hd.IsYobo AndAlso Not hd.IsJigyoTaisyo Then
                is表示 = False
            End If

            ' The card-check filter can hide a user who passed the other filters but never shows
            ' one they hid.
            If 利用者リスト_被保険者証要確認者 Then
                If Is被保険者証_要確認利用者(rd, hd) Then
                    Dim i基準日 As Date = DateJp.CDate(fc.d日付関係.西暦YMD(fc.d日付関係.当日))
                    If Is基準年月あり_利用者リスト() Then i基準日 = fc.d日付関係.西暦YM_Int2Date月末(Selected基準年月)
                    Dim lst医療 As List(Of cデータ_利用者_医療保険_被保) = rd.GetHokensyoInf_IryoN(i基準日)
                    Dim lst医療公費 As List(Of cデータ_利用者_医療保険_公費) = rd.GetKohiInf_IryoN(i基準日, Date.MinValue, 190001)
                    If (lst医療 IsNot Nothing AndAlso 0 < lst医療.Count) _
                        OrElse (lst医療公費 IsNot Nothing AndAlso 0 < lst医療公費.Count) Then
                        is表示 = False
                    End If
                Else
                    is表示 = False
                End If
            End If

            ' Counted before the kana filter below.
            If is表示 Then RiyosyaList全利用者数 += 1
            ' Example: RiyosyaListOptionYomi 3 keeps only users in row 2.
            If 1 < RiyosyaListOptionYomi Then
                If iYomi <= 0 OrElse Not (RiyosyaListOptionYomi = 1 Or iYomi = RiyosyaListOptionYomi - 1) Then is表示 = False
            End If

            If is表示 Then
                If Not is日付順 Then
                    ' With all rows shown, reaching a new row inserts headers for every earlier
                    ' row not yet created, from row 1 up, so headers stay in kana order even for
                    ' empty rows; with a single row, only that row's header is added.
                    If Not isYomi行作成済み(iYomi) Then
                        hdYomi行 = New cCashRiyosya
                        Dim iYomiFrom As Integer = 1
                        If 1 = RiyosyaListOptionYomi Then
                            iYomiFrom = 1
                        Else
                            iYomiFrom = iYomi
                        End If
                        For t As Integer = iYomiFrom To iYomi
                            If Not isYomi行作成済み(t) Then
                                isYomi行作成済み(t) = True
                                iIndex += 1
                                hdYomi行 = New cCashRiyosya
                                With hdYomi行
                                    .PK_Key = vbTab & Mid("あかさたなはまやらわ", t, 1) & "行"
                                End With
                                RiyosyaList(iIndex) = hdYomi行
                            End If
                        Next
                    End If
                End If
                iIndex += 1
                ' Records the user's kana row on the cached object.
                rd.YomiIndex = iYomi
                RiyosyaList(iIndex) = rd
            End If
        Next

        If is日付順 Then
            ReDim Preserve RiyosyaList(iIndex)
            ' The sort keys run parallel to RiyosyaList, and Array.Sort reorders the list to
            ' follow them.
            Dim sSortKey(UBound(RiyosyaList)) As String
            For w As Integer = 0 To RiyosyaList.Length - 1
                If RiyosyaList(w) Is Nothing Then Continue For
                If Run.Isサービス計画書_全般() Then
                    sSortKey(w) = m利用者リスト_島村担当分.brivariaMakeKeyList(Run.MajorNo, RiyosyaList(w))
                ElseIf Run.MajorNo = en.タブボタン_番号.利用者情報 AndAlso Run.MinorNo = en.タブシート_番号.利用者情報_被保 Then
                    ' Keys are 10-digit day counts from a fixed base, so string order matches date
                    ' order. Cards that have already ended get 9999999990 and open-ended ones
                    ' 9999999999, which puts upcoming end dates first, then ended cards, then
                    ' open-ended ones.
                    Dim hd終了日 As cCashHokensyo = RiyosyaList(w).GetHokensyoInf(#12/31/2099#)
                    If mAdo.isNullDate(hd終了日.syuryoBi()) Then
                        sSortKey(w) = "9999999999"
                    Else
                        Dim lDays As Long = DateDiff(DateInterval.Day, DateJp.CDate("1900/1/1"), hd終了日.syuryoBi())
                        If hd終了日.syuryoBi() < fc.d日付関係.当日 Then lDays = 9999999990
                        sSortKey(w) = Format(lDays, "0000000000")
                    End If
                End If
            Next
            Array.Sort(sSortKey, RiyosyaList)
        Else
            ' Headers still missing, those after the last row reached, are appended in order. This
            ' includes row 11, whose key tab+"行" Disp行情報 shows as "その他".
            If 1 = RiyosyaListOptionYomi Then
                For iYomiNo As Integer = 1 To isYomi行作成済み.Length - 1
                    If Not isYomi行作成済み(iYomiNo) Then
                        iIndex += 1
                        hdYomi行 = New cCashRiyosya
                        With hdYomi行
                            .PK_Key = vbTab & Mid("あかさたなはまやらわ", iYomiNo, 1) & "行"
                        End With
                        RiyosyaList(iIndex) = hdYomi行
                    End If
                Next
            End If
        End If
        ReDim Preserve RiyosyaList(iIndex)

        '   行見出しに人数を付加する
        iIndex = 0
        ' Walks backwards counting users until it meets a header, then appends " n名" to that
        ' header and resets the count. Example: header あ, two users, header か gives tab+"あ行 2名".
        For iRow As Integer = UBound(RiyosyaList) To 0 Step -1
            If RiyosyaList(iRow) Is Nothing Then Continue For
            If vbTab = Mid(RiyosyaList(iRow).PK_Key, 1, 1) Then
                RiyosyaList(iRow).PK_Key &= " " & iIndex & "名"
                iIndex = 0
            Else
                iIndex += 1
            End If
        Next
    End Sub

    ''' <summary>
    ''' Header panel paint: a gradient, a 2-pixel strip of the surface colour at the bottom, then
    ''' the first header handler, with the second used only when the first returns False.
    ''' </summary>
    Public Sub 利用者リスト_ヘッダ描画(ByVal sender As My3Dパネル _
                                    , ByVal g As Graphics _
                                    , ByVal i表面色 As Color _
                                    )
        fc.gグラフィック関係.draw四角形_グラデーション(g, 0, 0, sender.Width, sender.Height _
                        , Drawing.Color.FromArgb(212, 216, 220) _
                        , Drawing.Color.FromArgb(228, 230, 233))

        fc.gグラフィック関係.draw四角形_塗りつぶし(g, 0, sender.Height - 2, sender.Width, sender.Height _
                        , i表面色, i表面色, 1)

        If Not m利用者リスト_大信田担当分.利用者リスト_ヘッダ表示処理(g, sender.Width, sender.Height, i表面色) Then
            m利用者リスト_島村担当分.利用者リスト_ヘッダ表示処理(g, sender.Width, sender.Height, i表面色)
        End If
    End Sub


    ''' <summary>
    ''' Footer panel paint: surface colour fill, then the first footer handler, with the second used
    ''' only when the first returns False.
    ''' </summary>
    Public Sub 利用者リスト_フッタ描画(ByVal sender As My3Dパネル _
                                    , ByVal g As Graphics _
                                    , ByVal i表面色 As Color _
                                    )
        fc.gグラフィック関係.draw四角形_塗りつぶし(g, 0, 0, sender.Width, sender.Height _
                        , i表面色, i表面色, 1)

        If Not m利用者リスト_大信田担当分.利用者リスト_フッタ表示処理(g, sender.Width, sender.Height, i表面色) Then
            m利用者リスト_島村担当分.利用者リスト_フッタ表示処理(g, sender.Width, sender.Height, i表面色)
        End If
    End Sub
#End Region
#Region "利用者リスト表示用プロパティ"
    ''' <summary>
    ''' Fills the staff, base-month and service-kind combos; the service-kind combo selects the
    ''' current filter value.
    ''' </summary>
    Public Sub 利用者リスト_Init( _
                                ByVal cmbサービス種類 As System.Windows.Forms.ComboBox _
                                , ByVal cmb担当者 As System.Windows.Forms.ComboBox _
                                , ByVal cmb基準年月 As System.Windows.Forms.ComboBox)

        利用者リスト_make担当者コンボ(cmb担当者)
        利用者リスト_make基準年月コンボ(cmb基準年月)
        申込み者リスト_makeサービス種類コンボ(cmbサービス種類, , 利用者リストサービス種類)
    End Sub
    Public Sub 利用者リスト_remakeサービス種類コンボ()
        If Run.利用者リストForm Is Nothing Then Exit Sub
        申込み者リスト_makeサービス種類コンボ(Run.利用者リストForm.cmbサービス種類)
    End Sub
    ''' <summary>
    ''' Lists a service kind only where the own-office list for it is non-empty after authorisation,
    ''' keyed by its two-digit code, e.g. "15.通所介護" gives "15". The first entry, with an empty key,
    ''' means no filter. The kept selection is the passed kind cut to 2 characters, or else the
    ''' current item's key; no match selects index 0.
    ''' </summary>
    Private Sub 申込み者リスト_makeサービス種類コンボ( _
                            ByVal cmbサービス種類 As System.Windows.Forms.ComboBox _
                            , Optional ByVal i指定年月日 As Date = Nothing _
                            , Optional ByVal iサービス種類 As String = "" _
                                )

        If fc.Is生活介護版 Then
            '   2008/03: いまだ検討中
        Else
            If cmbサービス種類 Is Nothing Then Exit Sub
            If mAdo.isNullDate(i指定年月日) Then
                i指定年月日 = fc.d日付関係.月初(fc.d日付関係.当日())
            End If
            iサービス種類 = Mid(iサービス種類, 1, 2)
            If Not cmbサービス種類.SelectedItem Is Nothing AndAlso "" = iサービス種類 Then
                iサービス種類 = CType(cmbサービス種類.SelectedItem, FCLib.cComboData).内部キー
            End If
            Dim sSたーびすしゅるい() As String = {"11.訪問介護" _
                                                    , "12.訪問入浴" _
                                                    , "13.訪問看護" _
                                                    , "14.訪問リハビリ" _
                                                    , "15.通所介護" _
                                                    , "16.通所リハビリ" _
                                                    , "17.福祉用具貸与" _
                                                    , "21.短期入所" _
                                                    , "22.短期老健" _
                                                    , "31.療養指導" _
                                                    , "51.老人福祉施設" _
                                                    , "52.老人保健施設" _
                                                    , "71.夜間訪問" _
                                                    , "72.認知通所" _
                                                    , "73.小規模多機能" _
                                                    , "77.複合型サービス" _
                                                    , "76.定期巡回" _
                                                    , "78.地域通所" _
                                                    }
            Dim コンボ内容 As New List(Of FCLib.cComboData)
            コンボ内容.Add(New FCLib.cComboData("(サービス種類)", ""))
            For Each s As String In sSたーびすしゅるい
                If "" = mCashManager.認証適用後のサービス種類別自社FK_事業所List(s) Then
                Else
                    コンボ内容.Add(New FCLib.cComboData(s, Mid(s, 1, 2)))
                End If
            Next

            With cmbサービス種類
                ' Clearing and selecting raise SelectedIndexChanged; its handler ignores these
                ' events while the combo is hidden.
                .Items.Clear()
                Dim newSelectKey As FCLib.cComboData = Nothing
                For Each 年月 As FCLib.cComboData In コンボ内容
                    .Items.Add(年月)
                    If iサービス種類 = 年月.内部キー Then newSelectKey = 年月
                Next
                If newSelectKey Is Nothing Then
                    .SelectedIndex = 0
                Else
                    .SelectedItem = newSelectKey
                End If

            End With
        End If
    End Sub
    ''' <summary>
    ''' Without a date it uses the first day of Selected基準年月, or of the current month when that is
    ''' 0, raised to a fixed floor that a debug setting lowers. The built combo's selected item then
    ''' sets RiyosyaListOptionNengetu.
    ''' </summary>
    Public Sub 利用者リスト_make基準年月コンボ(ByVal cmb基準年月 As System.Windows.Forms.ComboBox _
                                , Optional ByVal i指定年月日 As Date = Nothing _
                                )

        If mAdo.isNullDate(i指定年月日) Then
            If Not 0 = Selected基準年月 Then
                i指定年月日 = fc.d日付関係.西暦YM_Int2Date月初(Selected基準年月)
            Else
                i指定年月日 = fc.d日付関係.月初(fc.d日付関係.当日)
            End If

            Dim newDate暫定措置稼働日 As New Date(2018, 4, 1)
            If PropIni.IsDebug_平成24年1月から表示 Then
                newDate暫定措置稼働日 = New Date(2011, 1, 1)
            End If

            If i指定年月日 < newDate暫定措置稼働日 Then
                i指定年月日 = newDate暫定措置稼働日
            End If
        End If

        c統計情報.MakeCombo基準年月(cmb基準年月, fc.d日付関係.西暦YM_Int(i指定年月日), Date.MinValue)
        If cmb基準年月.SelectedItem IsNot Nothing Then
            RiyosyaListOptionNengetu = DateJp.CDate(CType(cmb基準年月.SelectedItem, FCLib.cComboData).内部キー)
        End If

    End Sub
    ''' <summary>
    ''' "(全員)" with an empty key means no staff filter. Only valid staff are added, and the counter
    ''' matches combo positions because "(全員)" is at 0, so the current filter staff is selected
    ''' again; a staff code that is no longer valid leaves index 0. With no staff data, no selection
    ''' is made.
    ''' </summary>
    Public Sub 利用者リスト_make担当者コンボ(ByVal cmb担当者 As System.Windows.Forms.ComboBox)

        With cmb担当者
            Dim iItemIndex As Integer = 0
            Dim i登録職員有効数 As Integer
            .Items.Clear()

            .Items.Add(New FCLib.cComboData("(全員)", ""))

            If Not mCashManager.mSyokuinJoho Is Nothing Then
                i登録職員有効数 = 0
                For Each rd As cデータ_ログイン In mCashManager.mSyokuinJoho
                    If rd Is Nothing OrElse Not rd.IsYuko Then Continue For
                    .Items.Add(New FCLib.cComboData(rd.Sei & " " & rd.Mei, rd.SyokuinCode))
                    i登録職員有効数 = i登録職員有効数 + 1
                    If rd.SyokuinCode = RiyosyaListOptionTanto Then
                        iItemIndex = i登録職員有効数
                    End If
                Next

                .SelectedIndex = iItemIndex
            End If
        End With
    End Sub




    Public Enum enサービス計画_訪問看護_エラーチェック As Integer
        なし = 0
        指示書未作成 = 1
        基本情報未作成 = 2
    End Enum
    ''' <summary>
    ''' Checks run in order, so missing basic information outranks a missing instruction. The
    ''' instruction counts as missing when none is registered and there is no creation date, or when
    ''' the plan cannot link one. Only 基本情報未作成 changes the name colour in Disp行情報.
    ''' </summary>
    Public Function f_サービス計画_訪問看護_エラーチェック(ByVal rd As cCashRiyosya) As enサービス計画_訪問看護_エラーチェック
        If rd.K_訪問看護計画書_最新作成番号 = 0 AndAlso mAdo.isNullDate(rd.K_訪問看護計画書_最新作成日) Then
            Return enサービス計画_訪問看護_エラーチェック.基本情報未作成
        End If
        If rd.K_訪問看護指示書_登録数 = 0 AndAlso mAdo.isNullDate(rd.K_訪問看護指示書_最新作成日) Then
            Return enサービス計画_訪問看護_エラーチェック.指示書未作成
        End If
        If rd.提供サービス計画_訪問看護_指示書紐付け可能 = False Then
            Return enサービス計画_訪問看護_エラーチェック.指示書未作成
        End If
        Return enサービス計画_訪問看護_エラーチェック.なし
    End Function
#End Region

End Module
