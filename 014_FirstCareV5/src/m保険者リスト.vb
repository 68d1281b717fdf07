' Builds and paints the insurer list in a side form. make保険者リスト reads the cached insurer records
' from mCashManager, filters them by validity and kana row, and inserts tab-prefixed header
' entries, leaving the result in HokensyaList. RenewHokensyaList then copies that array into the
' MyNameList control, either updating rows in place or rebuilding them. Disp行情報 and the header and
' footer drawers paint from HokensyaList and the shared MajorNo, MinorNo and PageNo, so control
' row indexes must stay aligned with the array. The form's click, kana, validity and month
' handlers change the option fields and call RenewHokensyaList, while キャッシュ自動更新 reconciles the
' list after the cache reports changes.
Imports FCLib

Module m保険者リスト
    ''--------------------------------------
    ''-- 保険者リスト
    ''--------------------------------------

    ''' <summary>
    ''' 保険者リストフォームに表示されているデータ(配列）
    ''' </summary>
    Public HokensyaList() As cデータ_保険者

    ''' <summary> 
    ''' 全保険者数
    ''' </summary>
    Public HokensyaList全保険者数 As Integer

    ''' <summary>
    ''' 優先保険者リスト ダウンロードおよび後期高齢設定の優先保険者が表示されます
    ''' </summary>
    Public 優先HokensyaList() As List(Of cデータ_保険者)


    ''--------------------------------------
    ''-- 保険者リスト MyNameList
    ''--------------------------------------
    Public HokensyaListOptionYomi As Integer = 1
    ''' <summary>
    ''' isNeedRenew overwrites the old* snapshots after every check. This one starts at -1 while
    ''' HokensyaListOptionYomi starts at 1, so the first RenewHokensyaList call always sees a change
    ''' and rebuilds. For the kana option, 1 shows every kana row, and a value n above 1 keeps only
    ''' row n-1.
    ''' </summary>
    Private oldHokensyaListOptionYomi As Integer = -1
    Private YOMI_KANA As String = "　あかさたなはまやらわ"
    ''' <summary>
    ''' Nothing gives Date.MinValue. The month is compared with its snapshot in isNeedRenew and is
    ''' changed only by the 基準年月 combo handler.
    ''' </summary>
    Public HokensyaListOptionNengetu As Date = Nothing
    Private oldHokensyaListOptionNengetu As Date = Nothing


    ''' <summary>
    ''' True keeps only records whose IsYuko is True, and False keeps only those whose IsYuko is
    ''' False. isNeedRenew stores its snapshot but does not compare it, so a change rebuilds the
    ''' list only through the isRenew flag the checkbox handler passes.
    ''' </summary>
    Public HokensyaListOptionYuko As Boolean = True
    Private oldHokensyaListOptionYuko As Boolean = True
    ''' <summary>
    ''' Compared with its snapshot in isNeedRenew, so giving it a new value forces a full rebuild on
    ''' the next RenewHokensyaList call.
    ''' </summary>
    Public HokensyaListOptionSyurui As Integer = 0
    Private oldHokensyaListOptionSyurui As Integer = 0


    ''' <summary>
    ''' 保険者リストフォームに対応する、選択済み内部キー
    ''' </summary>
    Public Click保険者_内部キー As String

    ''' <summary>
    ''' Holds the last combo item accepted by the 基準年月 handler; when the client cancels a change,
    ''' the combo is set back to this item.
    ''' </summary>
    Private m選択済_基準年月データ As FCLib.cComboData
    ''' <summary>
    ''' 再帰呼び出し回避処理
    ''' </summary>
    Private mIs再帰呼び出し回避 As Boolean = False

    ''' <summary>
    ''' 保険者リストフォーム関係の初期化を行います。
    ''' </summary>
    ''' <param name="cmb基準年月"></param>
    Public Sub 保険者リスト_Init(cmb基準年月 As ComboBox)
        ' The form is created and wired only once. Its registration in the shared XXリスト lists
        ' happens together with creation, so repeated Init calls, such as the one at the start of
        ' every RenewHokensyaList, add no duplicate entries.
        If (保険者リストForm Is Nothing) Then
            保険者リストForm = New f保険者リスト()
            保険者リストForm.Icon = fc_.iアイコン関係.Getアイコン()
            保険者リストForm.Tag = en.XXリスト表示.保険者情報リスト.ToString()

            'イベント処理の追加
            AddHandlerSub_保険者リストForm()

            XXリストForm_リスト.Add(保険者リストForm)
            XXリストForm_Show_リスト.Add(AddressOf Show保険者リスト)
        End If
        ' RenewHokensyaList passes Nothing, so the month combo is filled only when a caller
        ' supplies one, using the m利用者リスト helper with Date.MinValue.
        If cmb基準年月 IsNot Nothing Then
            m利用者リスト.利用者リスト_make基準年月コンボ(cmb基準年月, Date.MinValue)
        End If
        ' The month combo and its label are hidden on every call whatever the argument, which also
        ' keeps 保険者リストForm_基準年月_Click returning at its visibility check.
        If (True) Then
            保険者リストForm.cmb基準年月.Visible = False
            保険者リストForm.lbl基準年月.Visible = False
        End If
    End Sub
    Public Sub Show保険者リスト(isVisible As Boolean)
        If (保険者リストForm Is Nothing) Then
            Return
        End If
        ' Child controls are hidden first, then the form's visibility is applied, and then chk無効
        ' and MyNameList1 are made visible again; the month combo stays hidden throughout.
        With 保険者リストForm
            'リスト「保険者リスト」
            .MyBtnLeft.Visible = False
            .MyBtnRight.Visible = False
            .chk無効.Visible = False
            .cmb基準年月.Visible = False
            .lbl基準年月.Visible = False


            .MyNameList1.Visible = False


            .Visible = isVisible
            If (isVisible = False) Then
                .TopMost = False
            Else


                .Icon = fc_.iアイコン関係.Getアイコン()

                ' Size and position are set only on the first show; later shows keep the form's
                ' current location.
                If Is保険者リスト座標初期化済み = False Then
                    Is保険者リスト座標初期化済み = True
                    保険者リストForm.ClientSize = New System.Drawing.Size(240, 631)
                    Dim pos As New System.Drawing.Point
                    With メインフレームForm
                        ' Places the form just right of the main frame, pulled left so its right
                        ' edge stays inside the working area. With the frame at Left 0, Width
                        ' 1000, border 4, form width 256 and a 1920-wide area, X is Min(1260,
                        ' 1920) - 256 = 1004. With the frame's right edge at 1800, X is Min(2060,
                        ' 1920) - 256 = 1664, overlapping the frame.
                        pos.X = Math.Min(.Left + .Width +
                                             System.Windows.Forms.SystemInformation.FrameBorderSize.Width +
                                             保険者リストForm.Width,
                                         My.Computer.Screen.WorkingArea.Left + My.Computer.Screen.WorkingArea.Width) -
                                保険者リストForm.Width
                        ' Y is 70 pixels below the main frame's top, offset by the working area's
                        ' top.
                        pos.Y = .Top + 70 - My.Computer.Screen.WorkingArea.Top
                    End With
                    .Location = pos
                End If

            End If

            'ウィンドウタブ「保険者リスト」用
            .chk無効.Visible = True

            .cmb基準年月.Visible = False
            .lbl基準年月.Visible = False


            .chk無効.Visible = True
            .MyNameList1.Visible = True

        End With
    End Sub

    ''' <summary>
    ''' 描画処理（保険者リスト）
    ''' </summary>
    Sub Disp行情報(ByVal sender As MyButton, ByVal Index As Integer, ByVal g As System.Drawing.Graphics, ByVal Status As FCLib.en.ボタン_表示状態, ByRef cd As FCLib.cComboData, ByRef isNoDisp As Boolean)
        ' isNoDisp is set True before either branch, so both header rows and insurer rows return
        ' with it True.
        isNoDisp = True
        With cd
            ' Header rows from make保険者リスト get a gradient band with a blue bottom line instead of
            ' insurer data.
            If (vbTab = Mid(.内部キー, 1, 1)) Then
                isNoDisp = True

                'あいうえお等の行ヘッダ表示（先頭が"\t"という文字のデータが入ってきます。
                '本来は保険者名，保険者かな、が入っていない空のcデータ_保険者を入れてある予定でしたが、
                '面倒なので"\t"で始めて特殊データとしてありますが）
                Dim strMajor As String, strMinor As String
                strMajor = Mid(.内部キー, 2)
                ' The その他 header has no kana character, because Mid of the ten-character string
                ' あかさたなはまやらわ at position 11 is empty. Its text therefore starts with 行, which is
                ' rewritten here as その他.
                If ("行" = Mid(strMajor, 1, 1)) Then
                    strMajor = "その他" & Mid(strMajor, 2)
                End If
                strMinor = ""
                ' Splits at the first space. For a header text of か行 3名, the major part is か行 plus
                ' its trailing space, drawn bold at x 10, and the minor part is the rest starting
                ' at the space, drawn plain at x 60.
                If (InStr(strMajor, " ") > 0) Then
                    strMinor = Mid(strMajor, InStr(strMajor, " "))
                    strMajor = Mid(strMajor, 1, InStr(strMajor, " "))
                End If


                fc.gグラフィック関係.draw四角形_グラデーション(g, 0, 0, sender.Width, sender.Height - 1, Color.FromArgb(212, 216, 220), Color.FromArgb(228, 230, 233))
                fc.gグラフィック関係.draw直線(g, 0, sender.Height - 1, sender.Width, sender.Height - 1, Color.FromArgb(0, 153, 255))

                fc.gグラフィック関係.draw文字列(g, 10, 2, strMajor, Color.Black, "ＭＳ ゴシック", 9, True)
                fc.gグラフィック関係.draw文字列(g, 60, 2, strMinor, Color.Black, "ＭＳ ゴシック", 9, False)

                Return
            End If

        End With
        ' Index is used directly on HokensyaList. This depends on RenewHokensyaList adding one row
        ' per array entry in the same order; a Nothing entry is skipped there and would put the
        ' two out of step.
        Dim h As cデータ_保険者 = HokensyaList(Index + 0)


        Dim need選択済変更 As FCLib.en.ボタン_表示状態 = Status
        ' The row last accepted by MyClicking is forced to status 1, so it paints as selected even
        ' when the control reports another state.
        If (Click保険者_内部キー = cd.内部キー) Then
            need選択済変更 = 1
        End If


        Dim col背景色 As Color = Color.FromArgb(247, 250, 254)
        Dim col前景色 As Color = Color.Black
        ' Status 0 keeps the default pale background, 1 paints grey with white text, and 2 paints
        ' light blue; any other value also keeps the default.
        Select Case need選択済変更
            Case 0
            Case 1
                col背景色 = Color.FromArgb(192, 192, 192)
                col前景色 = Color.White
            Case 2
                col背景色 = Color.FromArgb(225, 241, 253)
        End Select
        fc.gグラフィック関係.draw四角形_塗りつぶし(g, 0, 0, sender.Width, sender.Height, col背景色, col背景色)

        Dim str塗り As String

        Dim y As Integer = 2

        Dim x As Integer
        Dim col As System.Drawing.Color = Color.Black

        col = Color.Black

        ''-- 保険者番号
        str塗り = h.保険者番号 & " " & IIf(MinorNo = en.タブシート_番号.各種登録情報_総合事業サービス AndAlso
                                                PageNo = 0,
                                                                                    Mid(h.保険者名, 1, 10),
                                                                                    Mid(h.保険者名, 1, 14)).ToString

        ' Number and name share one string. On page 0 of the 総合事業サービス sheet the name is cut to 10
        ' characters instead of 14, leaving room for the date column drawn at x 168.
        fc.gグラフィック関係.draw文字列(g, 2, y, str塗り, col, "ＭＳ ゴシック", 9, False)

        x = 0
        str塗り = ""
        col = Color.Black
        ' Status 1 keeps black; other states take the colour Run.Get背景色と枠色 returns for the current
        ' MajorNo.
        If (Status <> 1) Then
            col = Run.Get背景色と枠色(MajorNo)
        End If
        fc.gグラフィック関係.draw文字列(g, x, y, str塗り, col, "ＭＳ ゴシック", 9, False)


        ' The extra column is drawn only on page 0 of the 総合事業サービス sheet under 各種登録情報, the same
        ' condition under which 保険者リスト_ヘッダ描画 draws the 最終更新日 title.
        Select Case MajorNo
            Case en.タブボタン_番号.各種登録情報
                Select Case MinorNo
                    Case en.タブシート_番号.各種登録情報_総合事業サービス
                        Select Case PageNo
                            Case 0
                                ' Filters the cached service code list to entries whose 証記載保険者番号
                                ' equals this row's insurer number. The first match's 最終更新日 is
                                ' drawn in blue as formatted by 和暦簡略Dot表示YMD; with no match the
                                ' column stays blank.
                                Dim infolist = From lm In cデータ_登録情報_総合事業サービスコード.事業サービスコードListキャッシュ Where lm.証記載保険者番号 = h.保険者番号
                                If (infolist Is Nothing) = False AndAlso infolist.Count > 0 Then
                                    fc.gグラフィック関係.draw文字列(g, 168, y, fc.d日付関係.和暦簡略Dot表示YMD(infolist(0).最終更新日), Color.Blue, "ＭＳ ゴシック", 9, False)
                                End If
                        End Select
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' 保険者リストフォームに関するイベント処理を実行する関数
    ''' </summary>
    Public Sub AddHandlerSub_保険者リストForm()

        '保険者リスト（別デザイン）の「（検索ボタン）」には何も設定しません

        AddHandler 保険者リストForm.MyNameList1._MyClicking, AddressOf 保険者リストForm_MyClicking '項目選択前イベント 

        ' Handlers are added each time this runs, so it must run once per form; 保険者リスト_Init calls
        ' it right after creating the form.
        AddHandler 保険者リストForm.MyNameList1._MyClick, AddressOf 保険者リストForm_MyClick '項目選択イベント 
        AddHandler 保険者リストForm.MyNameList1._MySelectYomi, AddressOf 保険者リストForm_MySelectYomi '読みがな選択

        AddHandler 保険者リストForm.chk無効.Click, AddressOf 保険者リストForm_無効_Click '有効・無効チェックボックス（共通）

        AddHandler 保険者リストForm.cmb基準年月.SelectedIndexChanged, AddressOf 保険者リストForm_基準年月_Click '基準年月コンボボックス（保険者コンボ）


    End Sub

    ''' <summary>
    ''' 保険者リストフォームの「保険者名リスト」全体の項目をクリックされようとしているイベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="isCancel"></param>
    ''' <param name="obj"></param>
    ''' <param name="クリック直前のObj"></param>
    ''' <param name="クリックされようとしているObj"></param>
    Private Sub 保険者リストForm_MyClicking(ByVal sender As MyButton, ByRef isCancel As Boolean, ByRef obj As FCLib.cComboData,
                                        ByRef クリック直前のObj As FCLib.cComboData, ByRef クリックされようとしているObj As FCLib.cComboData)


        ' Without a client object, this returns leaving isCancel and Click保険者_内部キー untouched.
        If (クライアントClass Is Nothing) Then
            Exit Sub
        End If
        '保険者名リストの「あいうえお」などの行ヘッダ表示をクリックしたとき（"\t"という文字のデータが入ってきます。
        '本来は保険者名，保険者かな、が入っていない空のcデータ_保険者を入れてある予定でしたが、
        '面倒なので"\t"で始めて特殊データとしてありますが）
        If (vbTab = Mid(クリックされようとしているObj.内部キー, 1, 1)) Then
            ' Cancelling here keeps header rows from ever becoming the recorded selection.
            isCancel = True
            Exit Sub
        End If
        '保険者名リストのを選択したとき（一覧をクリック時）
        クライアントClass.カテゴリ別共通リスト_Clicking(isCancel)
        ' カテゴリ別共通リスト_Clicking may set isCancel. Only when it does not is obj's key stored; Disp行情報
        ' highlights that key, and RenewHokensyaList later moves it into Selected保険者Key.
        If (isCancel = False) Then
            If (obj Is Nothing) = False Then
                Click保険者_内部キー = obj.内部キー
            End If
        End If
    End Sub


    ''' <summary>
    ''' 保険者リストフォームの「保険者名リスト」全体をクリック時に発生するイベント
    ''' </summary>
    ''' <param name="Index"></param>
    ''' <param name="obj"></param>
    Private Sub 保険者リストForm_MyClick(ByVal Index As Integer, ByRef obj As FCLib.cComboData)
        If (クライアントClass Is Nothing) Then
            Exit Sub
        End If
        '再帰呼び出し回避処理
        If (mIs再帰呼び出し回避 = True) Then
            Exit Sub
        End If
        ' The flag makes any MyClick that arrives while the previous one is still inside
        ' カテゴリ別共通リスト_Click return at once; it is cleared after the call.
        mIs再帰呼び出し回避 = True

        ' Clicking the row that is already the shared selection does nothing, so the client is
        ' notified only on an actual change.
        If mFirstCare_共通情報.Selected保険者Key <> obj.内部キー Then
            mFirstCare_共通情報.Selected保険者Key = obj.内部キー
            クライアントClass.カテゴリ別共通リスト_Click(obj.内部キー)
        End If
        mIs再帰呼び出し回避 = False
        Exit Sub
    End Sub


    Private Sub 保険者リストForm_MySelectYomi(ByVal Index As Integer)
        ' The index is stored as the kana option (1 for all rows, n above 1 for row n-1), and the
        ' list is rebuilt in full.
        HokensyaListOptionYomi = Index
        RenewHokensyaList(en.タブボタン_番号.非初期化, en.タブシート_番号.非初期化, -1, True)
    End Sub


    ''' <summary>
    ''' 保険者リストフォームの「基準年月」コンボ
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub 保険者リストForm_基準年月_Click(sender As Object, e As EventArgs)
        Dim cmb As System.Windows.Forms.ComboBox = sender
        ' Events raised while the combo is hidden or has no selection are ignored.
        If cmb.Visible = False Or cmb.SelectedIndex < 0 Then
            Exit Sub
        End If
        Dim isCancel As Boolean = False
        クライアントClass.カテゴリ別共通リスト_Clicking(isCancel)
        If (isCancel = True) Then
            ' On cancel, the previously accepted item is put back and the stored month is left
            ' unchanged.
            cmb.SelectedItem = m選択済_基準年月データ
            Exit Sub
        End If
        m選択済_基準年月データ = cmb.SelectedItem

        Dim tmp基準年月 As Date
        ' The item's 内部キー is parsed as a date by DateJp.CDate, and the list is rebuilt only when
        ' the month actually differs.
        tmp基準年月 = DateJp.CDate(m選択済_基準年月データ.内部キー)
        If tmp基準年月 <> HokensyaListOptionNengetu Then
            HokensyaListOptionNengetu = tmp基準年月
            RenewHokensyaList(en.タブボタン_番号.非初期化, en.タブシート_番号.非初期化, -1, True)
        End If
    End Sub

    ''' <summary>
    ''' 保険者リストフォームの「無効を含む」チェックボックス
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub 保険者リストForm_無効_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim chk As CheckBox = sender
        If chk.Visible = False Then
            Exit Sub
        End If

        ' Checked means 無効 records are wanted, so the option becomes False and make保険者リスト keeps
        ' only records whose IsYuko is False; unchecked keeps only valid ones. A rebuild runs only
        ' on an actual change.
        Dim tmp有効 As Boolean = chk.Checked = False
        If tmp有効 <> HokensyaListOptionYuko Then
            HokensyaListOptionYuko = tmp有効
            RenewHokensyaList(en.タブボタン_番号.非初期化, en.タブシート_番号.非初期化, -1, True)
        End If
    End Sub

    ''' <summary>
    ''' 保険者リストで指定の保険者を選択し、メインフレームの保険者コンボも変更します。
    ''' </summary>
    ''' <param name="保険者コード">選択したい保険者コード</param>
    Public Sub SelectHokensyaList(ByVal 保険者コード As String)
        '保険者リストから該当データを探して選択、なければ選択解除
        Dim data As FCLib.cComboData
        ' Rows are searched linearly by 内部キー. The first match sets the control index and the
        ' shared key; no match clears both through UnSelectHokensyaList.
        For idx As Integer = 0 To 保険者リストForm.MyNameList1.MySelectList1.List.Count - 1
            data = 保険者リストForm.MyNameList1.MySelectList1.List(idx)
            If data.内部キー = 保険者コード Then
                保険者リストForm.MyNameList1.MySelectList1.ListIndex = idx
                mFirstCare_共通情報.Selected保険者Key = 保険者コード
                Exit Sub
            End If
        Next idx
        UnSelectHokensyaList()
    End Sub

    ''' <summary>
    ''' 保険者リストの選択状態を未選択にして、メインフレームの保険者コンボも未選択にします
    ''' </summary>
    Public Sub UnSelectHokensyaList()
        ' Clears all three selection holders together: the pending click key, the control index
        ' (-1) and the shared key.
        Click保険者_内部キー = ""
        保険者リストForm.MyNameList1.MySelectList1.ListIndex = -1
        mFirstCare_共通情報.Selected保険者Key = ""
    End Sub

    ''' <summary>
    ''' HokensyaListの全データについて、hashキャッシュから再取得します
    ''' </summary>
    Public Sub RefreshHokensyaList()
        ' Each non-Nothing entry is replaced in place by the cache's current record for its 保険者番号,
        ' so the rows themselves are not rebuilt. The control is then repainted, because Disp行情報
        ' reads from HokensyaList.
        For idx As Integer = 0 To HokensyaList.Length - 1
            If HokensyaList(idx) Is Nothing Then
                Continue For
            End If
            HokensyaList(idx) = mCashManager.Get保険者情報(HokensyaList(idx).保険者番号)    'キャッシュ中の保険者情報で上書き
        Next idx
        保険者リストForm.MyNameList1.Refresh()
    End Sub


    ''' <summary>
    ''' hash不整合がある場合、自動キャッシュ更新を行う
    ''' 引き数falseだとhash不整合時に描画更新する
    ''' 戻り値trueだとhash不整合があった
    ''' </summary>
    Public Function キャッシュ自動更新(ByVal isNoUpdate As Boolean) As Boolean
        Dim retBool As Boolean = False
        '保険者情報
        If (mCashManager.IsCash更新あり_保険者情報 = FCLib.en.キャッシュ更新状態.更新あり) Then
            If isNoUpdate = False Then
                ' The length is taken before the rebuild and compared with the rebuilt list.
                ' A different length means a full renew.
                Dim Index As Integer = If(HokensyaList Is Nothing, -1, HokensyaList.Length)
                ' make保険者リスト is called on both sides of RefreshHokensyaList, which also repaints;
                ' the length compared below is the one left by the second call.
                make保険者リスト()    '一覧再作成
                RefreshHokensyaList()
                make保険者リスト()    '一覧再作成
                If (Index <> HokensyaList.Length) Then  'リストの内容が変わっていた
                    RenewHokensyaList(en.タブボタン_番号.非初期化, en.タブシート_番号.非初期化, -1, True)
                Else    'リストの内容が変わっていない
                    Dim resetFlg As Boolean = False
                    Dim idx As Integer = -1
                    ' With equal lengths, rows are compared by position: the n-th non-Nothing
                    ' entry's 保険者番号 against the n-th control row's 内部キー. The first difference
                    ' forces a full renew; otherwise entries are refreshed from the cache and
                    ' repainted.
                    For i As Integer = 0 To HokensyaList.Length - 1
                        If (HokensyaList(i) Is Nothing) = False Then
                            idx += 1
                            If (保険者リストForm Is Nothing = False) AndAlso (idx < 保険者リストForm.MyNameList1.MySelectList1.List.Count) Then
                                If (HokensyaList(i).保険者番号 <> 保険者リストForm.MyNameList1.MySelectList1.List(idx).内部キー) Then
                                    resetFlg = True
                                    Exit For
                                End If
                            End If
                        End If
                    Next
                    If (resetFlg) Then  'リストの内容が変わっていた
                        RenewHokensyaList(en.タブボタン_番号.非初期化, en.タブシート_番号.非初期化, -1, True)
                    Else
                        RefreshHokensyaList()
                    End If
                End If
            End If
            ' True is returned for both changed states, even when isNoUpdate suppressed the
            ' redraw.
            retBool = True
        ElseIf mCashManager.IsCash更新あり_保険者情報 = FCLib.en.キャッシュ更新状態.キャッシュ不整合 Then
            If isNoUpdate = False Then
                RenewHokensyaList(en.タブボタン_番号.非初期化, en.タブシート_番号.非初期化, -1, True)
            End If
            retBool = True
        End If

        ' The cache flag is reset on every call, including when isNoUpdate skipped the update, so
        ' a skipped change is not reported again.
        mCashManager.IsCash更新あり_保険者情報 = FCLib.en.キャッシュ更新状態.更新なし
        Return retBool
    End Function
    ''' <summary>
    ''' isRenew doubles as the isNoUpdate argument. With True, the cache check only clears the flag
    ''' and the forced RenewHokensyaList below rebuilds everything. With False, any pending cache
    ''' change is applied by キャッシュ自動更新 itself.
    ''' </summary>
    Public Sub RenewCashAndHokensyaList(Optional isRenew As Boolean = False)
        キャッシュ自動更新(isRenew)
        If (isRenew) Then
            RenewHokensyaList(en.タブボタン_番号.非初期化, en.タブシート_番号.非初期化, -1, isRenew)
        End If
    End Sub

    ''' <summary>
    ''' 保険者リスト表示処理
    ''' </summary>
    ''' <param name="iMajorNo">タブボタン番号</param>
    ''' <param name="iMinorNo">タブシート番号</param>
    ''' <param name="iPageNo">ページ番号</param>
    ''' <param name="isRenew">全データを再設定するかどうか</param>
    Public Sub RenewHokensyaList(Optional iMajorNo As en.タブボタン_番号 = en.タブボタン_番号.非初期化, _
                                 Optional iMinorNo As en.タブシート_番号 = en.タブシート_番号.非初期化, _
                                 Optional iPageNo As Integer = -1,
                           Optional isRenew As Boolean = False)

        保険者リスト_Init(Nothing)

        ' A key recorded by MyClicking is moved into the shared selection and cleared before any
        ' other check, so idx_select below follows the last click.
        If Click保険者_内部キー <> "" Then
            mFirstCare_共通情報.Selected保険者Key = Click保険者_内部キー
            Click保険者_内部キー = ""
        End If

        If 保険者リストForm Is Nothing Then
            Return
        End If
        ' Without isRenew, and with the kana, type and month options unchanged, the list is left
        ' as it is.
        If (isNeedRenew(isRenew) = False) Then
            Return
        End If
        Dim lst As MyNameList = 保険者リストForm.MyNameList1
        ' A missing MyNameList only raises a message box, plus a debugger stop in debug builds;
        ' execution continues into the With block.
        If lst Is Nothing Then
            Dim a As String
            a = "MyNameListのインスタンスがNothing"
            MsgBox(a)
            If (fc._IsDebug()) Then
                Stop
            End If

        End If
        ' Non-negative arguments overwrite the shared MajorNo, MinorNo and PageNo, which decide
        ' the colours and the extra date column; negative ones keep the current values.
        If iMajorNo >= 0 Then
            MajorNo = iMajorNo
        End If
        If iMinorNo >= 0 Then
            MinorNo = iMinorNo
        End If
        If iPageNo >= 0 Then
            PageNo = iPageNo
        End If
        With lst
            Dim objx As FCLib.cComboData
            Dim idx_row As Integer
            Dim idx_objs As Integer
            Dim idx_select As Integer
            make保険者リスト()    '一覧再作成
            ' An empty control or an explicit renew clears all rows and sets isRenew. Every entry
            ' is then appended below, and the selection is restored at the end.
            If (.ListCount = 0) Or isRenew = True Then        'データがないものとして扱う
                isRenew = True
                .ListClear()
            End If
            .BeginUpdate()

            Dim str保険者名 As String
            Dim col文字色 As Color
            Dim col背景 As Color
            idx_objs = 0
            idx_select = -1
            Dim list_count = .ListCount
            For Each zz As cデータ_保険者 In HokensyaList
                If zz Is Nothing Then
                    Continue For
                End If

                str保険者名 = zz.保険者名
                col文字色 = Color.Black
                col背景 = Run.Get背景色と枠色(MajorNo)


                ' Each row carries a blank base text and one text item at x 2. That item holds the
                ' first 8 characters of the name, preceded by the space from the format string.
                objx = New FCLib.cComboData(" ", zz.更新キー)
                objx.表示テキスト情報 = New List(Of FCLib.cComboData.ComboTextItem)
                Dim textItem As FCLib.cComboData.ComboTextItem
                textItem = New FCLib.cComboData.ComboTextItem
                textItem.表示位置 = 2
                textItem.表示色 = col文字色
                textItem.表示テキスト = String.Format("{0} {1}", "", Mid(str保険者名, 1, 8))
                objx.表示テキスト情報.Add(textItem)


                ' Rows are updated in place while old rows remain and appended past the previous
                ' count. idx_objs counts only non-Nothing entries, so it is both the row index and
                ' the number of rows written.
                If isRenew Or idx_objs >= list_count Then    'データがないか、データ件数が合わないときはすべてをデータ設定
                    .ListAdd(objx)
                Else
                    .ListUpd(idx_objs, objx)
                End If
                ' The row whose 更新キー equals the shared selected key is remembered for
                ' re-selection.
                If zz.更新キー = mFirstCare_共通情報.Selected保険者Key Then
                    idx_select = idx_objs
                End If

                idx_objs += 1
            Next

            ' When the guard holds, rows from the last one down to idx_objs are removed, walking
            ' backwards so deletions do not shift the rows still to be removed.
            If (UBound(HokensyaList) - 1) < .ListCount Then 'データの方が件数が少ない→削除する必要あり
                For idx_row = .ListCount - 1 To idx_objs Step -1
                    .ListDel(idx_row)
                Next
            End If

            .EndUpdate()
            ' The control index is set only after a full renew; in-place updates do not touch it.
            If isRenew Then
                If idx_select >= 0 Then
                    .ListIndex = idx_select
                End If
            End If
        End With
    End Sub
    Private Function isNeedRenew(isRenew As Boolean) As Boolean
        Dim isNeed大 As Boolean = False
        If isRenew Then
            isNeed大 = True
        End If
        ' Kana, type and month changes since the last call force a rebuild. All four snapshots,
        ' validity included, are then refreshed, so a second call with the same options returns
        ' False unless isRenew is set.
        If (HokensyaListOptionYomi <> oldHokensyaListOptionYomi) OrElse
           (HokensyaListOptionSyurui <> oldHokensyaListOptionSyurui) OrElse
           (HokensyaListOptionNengetu <> oldHokensyaListOptionNengetu) Then
            isNeed大 = True
        End If

        oldHokensyaListOptionYomi = HokensyaListOptionYomi
        oldHokensyaListOptionSyurui = HokensyaListOptionSyurui
        oldHokensyaListOptionNengetu = HokensyaListOptionNengetu
        oldHokensyaListOptionYuko = HokensyaListOptionYuko
        Return isNeed大

    End Function

    Private Sub make保険者リスト()
        Dim data保険者() As cデータ_保険者
        Dim idx保険者 As Integer
        Dim idx_int As Integer
        Dim tmp As cデータ_保険者
        ' Sized for every cached record plus the header rows that can be added: one when a single
        ' kana row is shown, and up to eleven (あ to わ plus その他) when all rows are shown. ReDim
        ' Preserve later trims the array to what was used.
        ReDim data保険者(UBound(mCashManager.mHokensyaJoho) + 2) 'かな筆頭まで
        If HokensyaListOptionYomi = 1 Then
            ReDim data保険者(UBound(mCashManager.mHokensyaJoho) + 11) 'すべてかな筆頭まで
        End If
        idx保険者 = -1
        Dim hit As Boolean
        Dim YomiKanaJoukenA_Z(11) As Boolean
        YomiKanaJoukenA_Z(0) = False
        YomiKanaJoukenA_Z(1) = False
        YomiKanaJoukenA_Z(2) = False
        YomiKanaJoukenA_Z(3) = False
        YomiKanaJoukenA_Z(4) = False
        YomiKanaJoukenA_Z(5) = False
        YomiKanaJoukenA_Z(6) = False
        YomiKanaJoukenA_Z(7) = False
        YomiKanaJoukenA_Z(8) = False
        YomiKanaJoukenA_Z(9) = False
        YomiKanaJoukenA_Z(10) = False
        YomiKanaJoukenA_Z(11) = False

        Dim YomiA_Z(10) As String
        YomiA_Z(0) = ""
        YomiA_Z(1) = "あいうえお"
        YomiA_Z(2) = "かきくけこがぎぐげご"
        YomiA_Z(3) = "さしすせそざじずぜぞ"
        YomiA_Z(4) = "たちつてとだぢづでど"
        YomiA_Z(5) = "なにぬねの"
        YomiA_Z(6) = "はひふへほばびぶべぼぱぴぷぺぽ"
        YomiA_Z(7) = "まみむめも"
        YomiA_Z(8) = "やゆよ"
        YomiA_Z(9) = "らりるれろ"
        YomiA_Z(10) = "わ"
        HokensyaList全保険者数 = 0

        Dim a_iロー As Integer = 0
        ' Nothing entries in the cache are skipped.
        For Each tmp In mCashManager.mHokensyaJoho
            If tmp Is Nothing Then
                Continue For
            End If
            ' Tries rows from わ (10) down to あ (1), searching for the first character of 保険者名かな,
            ' after To全角ひらがな, in that row's kana; for さとう it is found in row 3. An empty reading
            ' or no match ends at 0, which becomes 11, the その他 row.
            a_iロー = 10
            Do While a_iロー >= 1
                If "" = tmp.保険者名かな Then
                    a_iロー = 0 '空の場合
                    Exit Do
                End If
                If InStr(YomiA_Z(a_iロー), fc.s文字関係.To全角ひらがな(Mid(tmp.保険者名かな, 1, 1))) > 0 Then
                    Exit Do
                End If
                a_iロー -= 1
            Loop
            If a_iロー = 0 Then a_iロー = 11    'その他行

            hit = True

            ' Records whose IsYuko differs from the validity option are dropped. The footer count
            ' is taken right after this test, before the kana filter, so it counts every record of
            ' the chosen validity.
            If tmp.IsYuko <> HokensyaListOptionYuko Then
                hit = False
            End If

            '--------------------------------
            '有効ボタン処理を優先して処理
            '段落間は有効利用者の数をカウント用
            If (hit) Then
                HokensyaList全保険者数 += 1
            End If


            ' With the option above 1, only the row equal to the option minus 1 is kept; for
            ' example, option 3 keeps row 2, the か group. Option 1 keeps every row.
            If 1 < HokensyaListOptionYomi Then
                If a_iロー <= 0 OrElse HokensyaListOptionYomi <> 1 And HokensyaListOptionYomi - 1 <> a_iロー Then
                    hit = False
                End If
            End If
            If hit Then
                ' The first record of a row brings its header in first. In all-rows mode, headers
                ' for every earlier row not yet written are added too; in single-row mode, only
                ' this row's header is added. The key is a tab, the row's kana and 行.
                If YomiKanaJoukenA_Z(a_iロー) = False Then
                    Dim tmp_a As New cデータ_保険者
                    Dim i As Integer
                    If 1 = HokensyaListOptionYomi Then


                        i = 1
                    Else
                        i = a_iロー
                    End If


                    For i = i To a_iロー
                        If YomiKanaJoukenA_Z(i) = False Then
                            YomiKanaJoukenA_Z(i) = True
                            idx保険者 += 1
                            ''データの追加
                            tmp_a = New cデータ_保険者
                            With tmp_a
                                .更新キー = vbTab & Mid("あかさたなはまやらわ", i, 1) & "行"
                            End With
                            data保険者(idx保険者) = tmp_a
                        End If
                    Next
                End If
                idx保険者 += 1
                data保険者(idx保険者) = tmp
            End If

        Next


        ' In all-rows mode, headers for rows that received no records are appended after the
        ' records, so every row from あ to その他 has a header; index 0 is skipped.
        If 1 = HokensyaListOptionYomi Then
            For idx_int = 1 To UBound(YomiKanaJoukenA_Z)   '空(空白)行はいらない
                If YomiKanaJoukenA_Z(idx_int) = False Then
                    idx保険者 += 1
                    Dim tmp_a As New cデータ_保険者
                    With tmp_a
                        .更新キー = vbTab & Mid("あかさたなはまやらわ", idx_int, 1) & "行"
                    End With
                    data保険者(idx保険者) = tmp_a
                End If

            Next
        End If
        '見つからなかったデータを削除
        ReDim Preserve data保険者(idx保険者)

        '人数追加処理

        idx_int = 0
        ' Walks backwards, counting records until a header is reached; an entry counts as a header
        ' when its 保険者番号 starts with a tab. The count is appended to that header's 保険者番号 as a
        ' space, the number and 名, and the counter is reset.
        For idx As Integer = UBound(data保険者) To 0 Step -1
            If vbTab = Mid(data保険者(idx).保険者番号, 1, 1) Then
                data保険者(idx).保険者番号 += " " & idx_int & "名"   '合計人数取得
                idx_int = 0
            Else
                idx_int += 1
            End If
        Next
        '保険者リスト用にcデータ_保険者全データをHokensyaListに移し変え
        idx_int = 0
        ' HokensyaList is replaced by a new array of the used length and filled in the same order;
        ' with no hits it becomes empty.
        ReDim HokensyaList(data保険者.Length - 1)


        idx_int = 0
        For idx As Integer = 0 To data保険者.Length - 1
            HokensyaList(idx_int + idx) = data保険者(idx)
        Next


    End Sub

    Public Sub 保険者リスト_ヘッダ描画(ByVal sender As My3Dパネル, ByVal g As System.Drawing.Graphics, ByVal i表面色 As System.Drawing.Color)
        ' Paints the column titles; the 最終更新日 title appears under the same tab, sheet and page
        ' condition that makes Disp行情報 draw the date column.
        fc.gグラフィック関係.draw四角形_グラデーション(g, 0, 0, sender.Width, sender.Height, Color.FromArgb(212, 216, 220), Color.FromArgb(228, 230, 233))
        fc.gグラフィック関係.draw四角形_塗りつぶし(g, 0, sender.Height - 2, sender.Width, sender.Height, i表面色, i表面色)

        fc.gグラフィック関係.draw文字列(g, 2, 4, "保険者番号", Color.Black, "ＭＳ ゴシック", 9, True)
        fc.gグラフィック関係.draw文字列(g, 90, 4, "保険者名", Color.Black, "ＭＳ ゴシック", 9, True)

        Select Case MajorNo
            Case en.タブボタン_番号.各種登録情報
                Select Case MinorNo
                    Case en.タブシート_番号.各種登録情報_総合事業サービス
                        Select Case PageNo
                            Case 0
                                fc.gグラフィック関係.draw文字列(g, 160, 4, "最終更新日", Color.Black, "ＭＳ ゴシック", 9, True)
                        End Select
                End Select
        End Select
    End Sub

    Public Sub 保険者リスト_フッタ描画(ByVal sender As My3Dパネル, ByVal g As System.Drawing.Graphics, ByVal i表面色 As System.Drawing.Color)
        'グラフィック
        fc.gグラフィック関係.draw四角形_塗りつぶし(g, 0, 0, sender.Width, sender.Height, i表面色, i表面色)

        '保険者数の表示
        Dim msg As String = ""
        Dim font全保険者数 As Font = New Font("ＭＳ ゴシック", 9, FontStyle.Regular)
        Dim SizeF全保険者数 As SizeF = Nothing
        ' Shows HokensyaList全保険者数 with thousands separators (1234 as 1,234), right-aligned 8
        ' pixels from the panel edge using the measured text width. The font is created on each
        ' paint and disposed after drawing.
        msg = "全保険者数：" & Format(HokensyaList全保険者数, "##,##0") & "件"
        SizeF全保険者数 = g.MeasureString(msg, font全保険者数)
        fc.gグラフィック関係.draw文字列(g, sender.Width - CInt(SizeF全保険者数.Width) - 8, 4, msg, Color.Black, font全保険者数)
        font全保険者数.Dispose()
    End Sub
End Module
