' Builds, filters and draws the list window of non-insurance services taken from the service cache
' in mCashManager. make保険外サービスリスト filters the cached services by the HokengaiListOption* settings
' into HokengaiList, inserting tab-keyed kana-row header entries unless code order is checked.
' Renew保険外サービスリスト then copies that array into the form's MyNameList as cComboData rows keyed by
' 更新キー, and Disp行情報 paints each row from HokengaiList at the same index. The checkbox, combo and
' kana-row handlers each change one option and force a renew, while isNeedRenew compares the
' options with the old* snapshot so that unforced renews run only after a change. Clicks pass
' through MyClicking, which blocks header rows, and MyClick to クライアントClass, with the pending and
' selected keys kept in module fields.
Option Explicit On
Option Strict On

Module m保険外サービスリスト
    ''' <summary>
    ''' Display rows in list order, rebuilt by make保険外サービスリスト. Besides cached services it may hold
    ''' header entries whose 更新キー starts with a tab, so a row index here always matches the
    ''' MyNameList row index.
    ''' </summary>
    Public HokengaiList() As FirstCareV5.cデータ_登録_保険外サービス_201910
    ''' <summary>
    ''' Count of services that pass the valid-flag, classification and service-kind filters, taken
    ''' before the kana-row filter; only the footer shows it.
    ''' </summary>
    Public HokengaiList全保険外サービス数 As Integer
    Public 優先HokengaiList() As System.Collections.Generic.List(Of cデータ_登録_保険外サービス_201910)
    Private YOMI_KANA As String = "　あかさたなはまやらわ"
    ''' <summary>
    ''' Kana-row filter: 1 shows every row, and a value N above 1 keeps only rows whose kana-row
    ''' index is N-1, so 2 keeps あ行 and 12 keeps the その他 group.
    ''' </summary>
    Public HokengaiListOptionYomi As Integer = 1
    Public HokengaiListOptionNengetu As Date = Nothing
    ''' <summary>
    ''' Services are kept only when their 有効フラグ equals this value; the 無効 checkbox stores the
    ''' inverse of its Checked state here.
    ''' </summary>
    Public HokengaiListOptionYuko As Boolean = True
    ''' <summary>
    ''' Empty means no classification filter; otherwise only services whose 分類 equals it exactly are
    ''' kept.
    ''' </summary>
    Public HokengaiListOptionBunrui As String = ""
    ''' <summary>
    ''' Outside the 各種登録情報 tab, True keeps services whose kind relation starts with "1" and False
    ''' keeps those starting with "2".
    ''' </summary>
    Public HokengaiListOptionSyurui99 As Boolean = True
    ''' <summary>
    ''' Copied from MajorNo on every renew so that a tab change counts as an option change in
    ''' isNeedRenew.
    ''' </summary>
    Public HokengaiListOptionRunNo As Integer = 0
    Public HokengaiListOptionCodeJun As Boolean = True

    ''' <summary>
    ''' Snapshot of the options at the last isNeedRenew call; starting at -1, unlike any real
    ''' kana-row value, makes the first call always report a change.
    ''' </summary>
    Private oldHokengaiListOptionYomi As Integer = -1
    Private oldHokengaiListOptionNengetu As Date = Nothing
    Private oldHokengaiListOptionYuko As Boolean = True
    Private oldHokengaiListOptionBunrui As String = ""
    Private oldHokengaiListOptionSyurui99 As Boolean
    Private oldHokengaiListOptionRunNo As Integer
    Private oldHokengaiListOptionCodeJun As Boolean
    Private m選択済_分類データ As FCLib.cComboData
    ''' <summary>
    ''' Key of the row that is about to be clicked, passed on for display only; it is cleared once
    ''' the click is accepted as a new selection.
    ''' </summary>
    Public クリックされようとしている保険外サービスKey As String
    ''' <summary>
    ''' Key of the last accepted click; Disp行情報 paints the matching row in the clicked colours, and
    ''' Renew保険外サービスリスト moves it into Selected保険外_更新Key.
    ''' </summary>
    Public Click保険外サービス_内部キー As String


    ''' <summary>
    ''' Creates the form once, registers its handlers and adds it to the shared list-form and
    ''' show-delegate lists, then rebuilds the classification combo. The parameter is passed by
    ''' value and is replaced by the form's own combo, so callers may pass Nothing, as
    ''' Renew保険外サービスリスト does.
    ''' </summary>
    Public Sub 保険外サービスリスト_Init(cmb分類 As ComboBox)
        If 保険外サービスリストForm Is Nothing Then
            保険外サービスリストForm = New f保険外サービスリスト
            保険外サービスリストForm.Icon = fc_.iアイコン関係.Getアイコン
            保険外サービスリストForm.Tag = en.XXリスト表示.保険外サービス情報リスト.ToString()
            AddHandlerSub_保険外サービスリストForm()
            XXリストForm_リスト.Add(保険外サービスリストForm)
            XXリストForm_Show_リスト.Add(New ShowXXリスト(AddressOf Show保険外サービスリスト))
        End If
        ' Only the local copy changes here; the caller's variable keeps its value.
        cmb分類 = 保険外サービスリストForm.cmb分類
        make分類コンボ(cmb分類)
    End Sub

    ''' <summary>
    ''' Refills the combo with an empty entry followed by the classifications of valid cached
    ''' services, then selects again the entry whose key equals the one that was selected before.
    ''' </summary>
    Private Sub make分類コンボ(combo As ComboBox)
        ' Read before Items.Clear, which drops the selection.
        Dim selected_AS_cd As FCLib.cComboData = TryCast(combo.SelectedItem, FCLib.cComboData)

        Dim s_buf As New FCLib.cSqlString
        For i As Integer = 0 To mCashManager.mHokengaiService_201910.Length - 1
            If mCashManager.mHokengaiService_201910(i) IsNot Nothing Then
                If mCashManager.mHokengaiService_201910(i).有効フラグ = True Then
                    s_buf.Add(mCashManager.mHokengaiService_201910(i).分類, True, "", ",", "")
                End If
            End If
        Next
        ' The collected classifications come back as one comma-joined text, and splitting it
        ' yields one combo entry per value.
        Dim sitei_buf() As String = Split(s_buf.Text("", True, False), ",")

        combo.Items.Clear()
        ' The empty-key first entry means no filter, since an empty HokengaiListOptionBunrui skips
        ' the classification check.
        combo.Items.Add(New FCLib.cComboData("", ""))
        Dim data As FCLib.cComboData
        For Each sitei As String In sitei_buf
            data = New FCLib.cComboData(sitei, sitei)
            combo.Items.Add(data)
        Next
        If (selected_AS_cd IsNot Nothing) Then
            For Each it As FCLib.cComboData In combo.Items
                If (it.内部キー = selected_AS_cd.内部キー) Then
                    ' Setting SelectedItem raises SelectedIndexChanged; the handler returns early
                    ' when the key equals the current option, so restoring the same value does not
                    ' renew the list.
                    combo.SelectedItem = it
                    Exit For
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Shows or hides the list form. The filter controls and name list stay hidden while visibility
    ''' and position change, and are shown again at the end whatever isVisible is.
    ''' </summary>
    Public Sub Show保険外サービスリスト(isVisible As Boolean)
        Dim p As New Point

        If 保険外サービスリストForm Is Nothing Then Exit Sub

        With 保険外サービスリストForm
            .MyBtnLeft.Visible = False
            .MyBtnRight.Visible = False
            .chk無効.Visible = False
            .chkコード順.Visible = False
            .cmb分類.Visible = False
            .lbl分類.Visible = False
            .MyNameList1.Visible = False
            .Visible = isVisible
            If isVisible = False Then
                .TopMost = False
            Else
                'スパークル選択申請後、最小化すると×になるため、ここでアイコン指定しておく
                .Icon = fc_.iアイコン関係.Getアイコン

                ' Size and position are set only on the first visible show; later shows keep
                ' wherever the user moved the window.
                If Is保険外サービスリスト座標初期化済み = False Then
                    Is保険外サービスリスト座標初期化済み = True
                    .ClientSize = New System.Drawing.Size(240, 631)
                    With メインフレームForm
                        ' Places the list just right of the main frame but no further right than
                        ' the working area. Example: main Left 100, Width 800, border 4, list
                        ' Width 256, work area right edge 1920 gives Min(1160, 1920) - 256 = 904.
                        p.X = Math.Min(.Left + .Width + SystemInformation.FrameBorderSize.Width + 保険外サービスリストForm.Width, My.Computer.Screen.WorkingArea.Left + My.Computer.Screen.WorkingArea.Width) - 保険外サービスリストForm.Width
                        p.Y = .Top + 70 - My.Computer.Screen.WorkingArea.Top
                    End With
                    .Location = p
                End If
            End If
            .chk無効.Visible = True
            .cmb分類.Visible = True
            .lbl分類.Visible = True
            .chkコード順.Visible = True
            .MyNameList1.Visible = True
        End With
    End Sub

    ''' <summary>
    ''' Row painter called by the name list. Rows whose key starts with a tab are drawn as group
    ''' headers; all other rows are drawn from HokengaiList at the same index, and only they get a
    ''' tooltip. isNoDisp stays True on both paths here.
    ''' </summary>
    Public Sub Disp行情報(sender As MyButton, ByVal Index As Integer, _
               ByVal g As System.Drawing.Graphics, ByVal Status As FCLib.en.ボタン_表示状態, _
               ByRef cd As FCLib.cComboData, ByRef isNoDisp As Boolean)
        '① isNoDispのデフォルト値を、True にセットしておく。
        '② 呼び出されたサブで、This行情報を印刷する場合、isNoDisp = False　にセットする。
        '　※必ず、isNoDisp = False　にセット。isNoDisp = True にする場合もあるため。
        isNoDisp = True
        sender._Myツールチップ = ""
        With cd
            ' Header rows get their tab-prefixed key in make保険外サービスリスト, and a click on one is
            ' cancelled in MyClicking.
            If vbTab = Mid(.内部キー, 1, 1) Then     '分類見出し
                isNoDisp = True         'この呼び出しでは、印刷しない
                Dim t As String = Mid(.内部キー, 2)
                ' The catch-all group has nothing between the tab and "行", because index 11 is
                ' past the end of the kana string; it is shown as その他.
                If "行" = Mid(t, 1, 1) Then
                    t = "その他" & Mid(t, 2)
                End If
                Dim k As String = ""
                ' Splits the label at its first space: for "か行 3件" t becomes "か行 " and k " 3件",
                ' drawn at x 10 in bold and at x 60 in plain text.
                If InStr(t, " ") > 0 Then
                    k = Mid(t, InStr(t, " "))
                    t = Mid(t, 1, InStr(t, " "))
                End If
                fc.gグラフィック関係.draw四角形_グラデーション(g, 0, 0, sender.Width, sender.Height - 1, _
                                            Color.FromArgb(212, 216, 220), Color.FromArgb(228, 230, 233))
                fc.gグラフィック関係.draw直線(g, 0, sender.Height - 1, sender.Width, sender.Height - 1, Color.FromArgb(0, 153, 255), 1)
                fc.gグラフィック関係.draw文字列(g, 10, 2, t, Color.Black, "ＭＳ ゴシック", 9, True)
                fc.gグラフィック関係.draw文字列(g, 60, 2, k, Color.Black, "ＭＳ ゴシック", 9, False)
                Exit Sub
            End If
        End With       '.内部キーの判断


        '2行以降の通常行情報印刷

        With HokengaiList(Index + 0)
            Dim s_status As FCLib.en.ボタン_表示状態 = Status

            ' A row whose key matches the last accepted click is always painted as clicked,
            ' whatever state the button reports.
            If Click保険外サービス_内部キー = cd.内部キー Then
                s_status = FCLib.en.ボタン_表示状態.Click
            End If

            '背景色と枠色と文字色
            Dim 背景色 As System.Drawing.Color = Color.FromArgb(247, 250, 254)
            Dim 文字色 As System.Drawing.Color = Color.Black
            Select Case s_status
                Case FCLib.en.ボタン_表示状態.DisabledAndUnPushed
                Case FCLib.en.ボタン_表示状態.Click
                    背景色 = System.Drawing.Color.FromArgb(&HC0, &HC0, &HC0)
                    文字色 = Color.White
                Case FCLib.en.ボタン_表示状態.MouseOver
                    背景色 = System.Drawing.Color.FromArgb(&HE1, &HF1, &HFD)
            End Select
            fc.gグラフィック関係.draw四角形_塗りつぶし(g, 0, 0, sender.Width, sender.Height, 背景色, 背景色, 1)

            Dim y As Integer = 2

            '色を指定するための1回。
            Dim paint色 As System.Drawing.Color = Color.Black

            Dim t As String

            ' Builds "code(6) classification(10) name", each field padded to a fixed number of
            ' half-width characters so that columns line up under the header titles.
            t = fc.s文字関係.To文字列_半角文字数桁固定(.分類, 10, True) & " " & .課金名称
            t = fc.s文字関係.To文字列_半角文字数桁固定(.課金コード, 6, True) & " " & t

            fc.gグラフィック関係.draw文字列(g, 2, y, t, paint色, "ＭＳ ゴシック", 9, False)

            '右寄せ文字列の表示

            Dim x As Integer = 0
            Dim s右寄せ文字列 As String = ""

            '文字色
            Dim fore色 As Color = Color.Black

            ' Decided by the reported Status, not by the click override above.
            If Status <> FCLib.en.ボタン_表示状態.Click Then
                fore色 = Run.Get背景色と枠色(MajorNo)   '契約情報の種類別色
            End If

            fc.gグラフィック関係.draw文字列(g, x, y, s右寄せ文字列, fore色, "ＭＳ ゴシック", 9, False)

            'ツールチップ（MyNameList1_MyMouseMove の中で表示）
            sender._Myツールチップ = edit保険外サービス情報ツールチップ(HokengaiList(Index))


        End With

    End Sub

    ''' <summary>
    ''' Builds a two-line tooltip: the name, 付帯 if the kind relation contains "2." and 単独 otherwise,
    ''' and the amount with thousands separators, then the charge unit from its third character on
    ''' and up to 8 characters of the decoded note before its first line break. The whole text is
    ''' turned into full-width characters.
    ''' </summary>
    Private Function edit保険外サービス情報ツールチップ(i保険外サービス_データ As cデータ_登録_保険外サービス_201910, Optional i基準年月YYYYMM_Int As Integer = 0) As String
        Dim t As String = ""

        With i保険外サービス_データ
            Dim s備考 = Mid(fc.s文字関係.Mid_指定文字直前まで(fc.s文字関係.DecodeChar(.備考, True), vbCrLf), 1, 8)
            t = t & .課金名称 & "(" & CStr(IIf(0 < InStr(.介護保険サービス種類との関連, "2."), "付帯", "単独")) & ") " & Format(.金額, "#,##0") & "円 " & vbCrLf & _
                "<" & Mid(.料金計算単位, 3) & ">  " & s備考

        End With
        Return StrConv(t, VbStrConv.Wide)
    End Function
    ''' <summary>
    ''' Called once, when the form is created in 保険外サービスリスト_Init, so each handler is attached only
    ''' once.
    ''' </summary>
    Public Sub AddHandlerSub_保険外サービスリストForm()
        AddHandler 保険外サービスリストForm.MyNameList1._MyClicking, AddressOf 保険外サービスリストForm_MyClicking
        AddHandler 保険外サービスリストForm.MyNameList1._MyClick, AddressOf 保険外サービスリストForm_MyClick
        AddHandler 保険外サービスリストForm.MyNameList1._MySelectYomi, AddressOf 保険外サービスリストForm_MySelectYomi
        AddHandler 保険外サービスリストForm.chk無効.Click, AddressOf 保険外サービスリストForm_無効_Click
        AddHandler 保険外サービスリストForm.cmb分類.SelectedIndexChanged, AddressOf 保険外サービスリストForm_cmb分類_Click
        AddHandler 保険外サービスリストForm.chkコード順.Click, AddressOf 保険外サービスリストForm_コード順_Click
    End Sub

    ''' <summary>
    ''' Runs before a click is accepted. Header rows are always cancelled; otherwise the target key
    ''' is stored and the client may cancel, for example after a save prompt, in which case the
    ''' clicked key is left unchanged.
    ''' </summary>
    Private Sub 保険外サービスリストForm_MyClicking(sender As MyButton, ByRef isCancel As Boolean, ByRef obj As FCLib.cComboData, ByRef クリック直前のObj As FCLib.cComboData, ByRef クリックされようとしているObj As FCLib.cComboData)
        If クライアントClass Is Nothing Then Exit Sub
        If vbTab = Mid(クリックされようとしているObj.内部キー, 1, 1) Then
            isCancel = True
            Exit Sub
        End If
        クリックされようとしている保険外サービスKey = クリックされようとしているObj.内部キー   '更新処理ではなく画面表示だけのために、データを渡す
        クライアントClass.カテゴリ別共通リスト_Clicking(isCancel)
        '// プロパティ変更などの原因で保存確認メッセージでイベントキャンセルされた場合
        If (isCancel) Then Exit Sub
        If obj IsNot Nothing Then   '検索処理の都合上、新規クリアした場合、Nothingになる。
            Click保険外サービス_内部キー = obj.内部キー
        End If
    End Sub

    ''' <summary>
    ''' Set while MyClick notifies the client, so a click raised again during that call is ignored.
    ''' </summary>
    Private mIs再帰呼び出し回避 As Boolean = False

    Private Sub 保険外サービスリストForm_MyClick(Index As Integer, ByRef obj As FCLib.cComboData)
        'クリック時処理
        If クライアントClass Is Nothing Then Exit Sub
        If (mIs再帰呼び出し回避 = True) Then Exit Sub

        mIs再帰呼び出し回避 = True
        ' Notifies the client only when the key differs from the current selection, so clicking
        ' the selected row again does nothing.
        If (Selected保険外_更新Key <> obj.内部キー) Then
            クリックされようとしている保険外サービスKey = ""
            Selected保険外_更新Key = obj.内部キー
            クライアントClass.カテゴリ別共通リスト_Click(obj.内部キー)
        End If
        mIs再帰呼び出し回避 = False
    End Sub

    ''' <summary>
    ''' Index comes from the name list's kana-row selector; see HokengaiListOptionYomi for how it
    ''' filters.
    ''' </summary>
    Private Sub 保険外サービスリストForm_MySelectYomi(Index As Integer)
        HokengaiListOptionYomi = Index
        Renew保険外サービスリスト(, , , True)
    End Sub

    Private Sub 保険外サービスリストForm_cmb分類_Click(sender As Object, e As EventArgs)
        Dim cmb分類 As ComboBox = CType(sender, ComboBox)
        ' Events raised while Show保険外サービスリスト hides the combo, or while Items.Clear leaves no
        ' selection, are ignored.
        If Not cmb分類.Visible Or cmb分類.SelectedIndex < 0 Then Exit Sub
        '選択された分類
        m選択済_分類データ = CType(cmb分類.SelectedItem, FCLib.cComboData)
        Dim s分類 = m選択済_分類データ.内部キー
        ' Returning on an unchanged value stops a renew when make分類コンボ restores the previous
        ' selection.
        If s分類 = HokengaiListOptionBunrui Then Exit Sub
        HokengaiListOptionBunrui = s分類
        Renew保険外サービスリスト(, , , True)
    End Sub

    Public Sub 保険外サービスリストForm_コード順_Click(sender As Object, e As EventArgs)
        Dim chkコード順 As CheckBox = CType(sender, CheckBox)
        If Not chkコード順.Visible Then Exit Sub
        ' Stored inverted from Checked; make保険外サービスリスト itself reads chkコード順.Checked directly when
        ' choosing between code sort and kana headers.
        Dim newValueCodeJun As Boolean = Not chkコード順.Checked
        If newValueCodeJun = HokengaiListOptionCodeJun Then Exit Sub
        HokengaiListOptionCodeJun = newValueCodeJun
        Renew保険外サービスリスト(, , , True)
    End Sub


    Private Sub 保険外サービスリストForm_無効_Click(sender As Object, e As EventArgs)
        Dim chk無効 As CheckBox = CType(sender, CheckBox)
        If Not chk無効.Visible Then Exit Sub
        ' A checked 無効 box sets Yuko to False, so the list then shows only invalid services.
        Dim newValueYuko As Boolean = Not chk無効.Checked
        If newValueYuko = HokengaiListOptionYuko Then Exit Sub
        HokengaiListOptionYuko = newValueYuko
        Renew保険外サービスリスト(, , , True)
    End Sub

    ''' <summary>
    ''' Selects the list row whose key equals the given key and records it as the selected key; if
    ''' no row matches, every selection key is cleared.
    ''' </summary>
    Public Sub SelectHokengaiList(ByVal i保険外サービス_更新キー As String)
        Dim obj As FCLib.cComboData
        For iRow As Integer = 0 To 保険外サービスリストForm.MyNameList1.MySelectList1.List.Count - 1
            obj = 保険外サービスリストForm.MyNameList1.MySelectList1.List(iRow)
            If obj.内部キー = i保険外サービス_更新キー Then
                保険外サービスリストForm.MyNameList1.MySelectList1.ListIndex = iRow
                Selected保険外_更新Key = i保険外サービス_更新キー
                Exit Sub
            End If
        Next

        UnSelectHokengaiList()
    End Sub

    Public Sub UnSelectHokengaiList()
        Click保険外サービス_内部キー = ""

        保険外サービスリストForm.MyNameList1.MySelectList1.ListIndex = -1
        Selected保険外_更新Key = ""
    End Sub

    ''' <summary>
    ''' Replaces each non-empty entry in place with a fresh cache lookup by 課金コード and repaints,
    ''' without changing the row count or order.
    ''' </summary>
    Public Sub RefreshHokengaiList()
        For i As Integer = 0 To HokengaiList.Length - 1
            If HokengaiList(i) Is Nothing Then Continue For
            HokengaiList(i) = mCashManager.Get保険外サービス情報_201910(HokengaiList(i).課金コード)        'SELECT
        Next
        保険外サービスリストForm.MyNameList1.Refresh()
    End Sub

    ''' <summary>
    ''' Consumes the cache-changed flag (reset to なし before acting) and returns True when it was
    ''' set, even if isNoUpdate stopped the list update. On new data the list is rebuilt: a change
    ''' in entry count or a code that no longer matches the list row at the same position forces a
    ''' full renew, otherwise the rows are refreshed in place.
    ''' </summary>
    Public Function キャッシュ自動更新(isNoUpdate As Boolean) As Boolean
        Dim isキャッシュ自動更新 As Boolean = False

        Dim s_Is更新あり_課金情報 As FCLib.en.キャッシュ更新状態 = IsCash更新あり_課金情報
        IsCash更新あり_課金情報 = FCLib.en.キャッシュ更新状態.なし

        Select Case s_Is更新あり_課金情報

            Case FCLib.en.キャッシュ更新状態.更新データあり

                If isNoUpdate = False Then
                    Dim n As Integer = HokengaiList.Length
                    make保険外サービスリスト()
                    If n <> HokengaiList.Length Then
                        '件数が異なってる場合
                        Renew保険外サービスリスト(, , , True)
                    Else
                        Dim isRenew As Boolean = False
                        ' f counts only non-empty entries so it tracks the list row index, which
                        ' skips empty slots.
                        Dim f As Integer = -1
                        For i As Integer = 0 To HokengaiList.Length - 1
                            If HokengaiList(i) Is Nothing Then Continue For
                            f += 1
                            If (保険外サービスリストForm IsNot Nothing) Then
                                If f < 保険外サービスリストForm.MyNameList1.MySelectList1.List.Count Then
                                    If HokengaiList(i).課金コード <> 保険外サービスリストForm.MyNameList1.MySelectList1.List(f).内部キー Then
                                        isRenew = True
                                        Exit For
                                    End If
                                End If
                            End If
                        Next
                        If isRenew Then
                            '内部キーが異なってる場合
                            Renew保険外サービスリスト(, , , True)
                        Else
                            RefreshHokengaiList()
                        End If
                    End If
                End If
                isキャッシュ自動更新 = True

            Case FCLib.en.キャッシュ更新状態.全件データ取得済み

                ' When every row was fetched again, the list is always renewed in full unless
                ' isNoUpdate is set.
                If isNoUpdate = False Then
                    Renew保険外サービスリスト(, , , True)
                End If
                isキャッシュ自動更新 = True

        End Select
        Return (isキャッシュ自動更新)
    End Function

    ''' <summary>
    ''' With isRenew True the cache step consumes the flag without touching the list, and a single
    ''' forced renew follows; with False only the cache step runs.
    ''' </summary>
    Public Sub RenewCashAndHokengaiList(Optional isRenew As Boolean = False)
        キャッシュ自動更新(isRenew) ' オリジナル処理
        If (isRenew) Then Renew保険外サービスリスト(, , , isRenew)      ' キャッシュ更新されていなくても、データモデルの変更だけでRenewできる。
    End Sub

    ''' <summary>
    ''' Rebuilds HokengaiList and loads it into the name list. It returns early when no option
    ''' changed and isRenew is False. Otherwise the list is cleared and refilled when forced or
    ''' empty, and updated row by row, with extra rows removed, in all other cases. Negative tab,
    ''' sheet and page arguments leave MajorNo, MinorNo and PageNo unchanged.
    ''' </summary>
    Public Sub Renew保険外サービスリスト(Optional ByVal iMajorNo As en.タブボタン_番号 = en.タブボタン_番号.非初期化, Optional ByVal iMinorNo As en.タブシート_番号 = en.タブシート_番号.非初期化, Optional ByVal iPageNo As Integer = -1, Optional ByVal isRenew As Boolean = False)
        保険外サービスリスト_Init(Nothing)

        ' Read before iMajorNo is applied below, so it holds the MajorNo in effect when this call
        ' began.
        HokengaiListOptionRunNo = CInt(MajorNo)

        If Click保険外サービス_内部キー <> "" Then
            Selected保険外_更新Key = Click保険外サービス_内部キー
            Click保険外サービス_内部キー = ""     'クリック中ではない場合もあるけど、とりあえずの対応
        End If

        If 保険外サービスリストForm Is Nothing Then Exit Sub

        ' isNeedRenew also stores the current options as the new snapshot, so calling it is what
        ' records them.
        If isNeedRenew(isRenew) = False Then Exit Sub
        Dim nameList As MyNameList = 保険外サービスリストForm.MyNameList1

        If nameList Is Nothing Then
            MsgBox("MyNameListのインスタンスがNothing")
            If fc._IsDebug Then Stop
        End If

        If iMajorNo >= 0 Then MajorNo = iMajorNo
        If iMinorNo >= 0 Then MinorNo = iMinorNo                 '各デフォルト非初期化
        If iPageNo >= 0 Then PageNo = iPageNo
        With nameList

            make保険外サービスリスト()

            ' A list with no rows is treated like a forced renew, so the first fill always
            ' appends.
            If .ListCount = 0 Or isRenew = True Then
                isRenew = True
                .ListClear()
            End If
            .BeginUpdate()
            Dim obj As FCLib.cComboData
            Dim h As Integer
            Dim n, ListCount As Integer

            Dim Index列 As Integer
            Dim i課金名称 As String
            Dim s_文字色 As System.Drawing.Color
            Dim s_背景色 As System.Drawing.Color

            n = 0 : Index列 = -1
            ListCount = .ListCount

            For Each kV In HokengaiList
                If kV IsNot Nothing Then
                    i課金名称 = kV.課金名称
                    s_文字色 = Color.Black
                    s_背景色 = Run.Get背景色と枠色(MajorNo)
                    ' The row key is the service's 更新キー, which is what Disp行情報, the click handlers
                    ' and SelectHokengaiList compare against; only the first 15 characters of the
                    ' name go into the stored text.
                    obj = New FCLib.cComboData(Space(1), kV.更新キー)

                    obj.表示テキスト情報 = New List(Of FCLib.cComboData.ComboTextItem)
                    Dim i1 As New FCLib.cComboData.ComboTextItem
                    i1.表示位置 = 2
                    i1.表示色 = s_文字色
                    i1.表示テキスト = Space(0) & " " & Mid(i課金名称, 1, 15)
                    obj.表示テキスト情報.Add(i1)

                    ' In update mode, rows beyond the current count are appended and rows within
                    ' it are overwritten at the same index.
                    If isRenew Or n >= ListCount Then
                        .ListAdd(obj)
                    Else
                        .ListUpd(n, obj)
                    End If

                    If kV.更新キー = Selected保険外_更新Key Then
                        Index列 = n
                    End If
                    n += 1
                End If
            Next
            ' Deletes from the end back down to n so that lower indexes stay valid while removing
            ' rows left over from a longer list.
            If (UBound(HokengaiList) - 1) < .ListCount Then
                For h = .ListCount - 1 To n Step -1
                    .ListDel(h)
                Next
            End If
            .EndUpdate()
            ' The selected row is set again only after a full refill, because clearing the list
            ' dropped it.
            If isRenew Then
                If Index列 >= 0 Then .ListIndex = Index列
            End If
        End With
    End Sub

    ''' <summary>
    ''' Returns True when forced or when kana row, classification, code order, year-month or tab
    ''' number differ from the snapshot, and then always overwrites the snapshot. The valid-flag and
    ''' service-kind options are not compared, so their handlers must force the renew.
    ''' </summary>
    Private Function isNeedRenew(ByVal isRenew As Boolean) As Boolean
        Dim isNeed As Boolean = False
        If isRenew Then isNeed = True
        If HokengaiListOptionYomi <> oldHokengaiListOptionYomi OrElse _
           HokengaiListOptionBunrui <> oldHokengaiListOptionBunrui OrElse _
           HokengaiListOptionCodeJun <> oldHokengaiListOptionCodeJun OrElse _
           HokengaiListOptionNengetu <> oldHokengaiListOptionNengetu OrElse _
           HokengaiListOptionRunNo <> oldHokengaiListOptionRunNo Then isNeed = True

        oldHokengaiListOptionYomi = HokengaiListOptionYomi
        oldHokengaiListOptionBunrui = HokengaiListOptionBunrui
        oldHokengaiListOptionCodeJun = HokengaiListOptionCodeJun
        oldHokengaiListOptionNengetu = HokengaiListOptionNengetu
        oldHokengaiListOptionYuko = HokengaiListOptionYuko
        oldHokengaiListOptionRunNo = HokengaiListOptionRunNo

        Return (isNeed)

    End Function

    ''' <summary>
    ''' Fills HokengaiList from the cache in four steps: filter each service, insert kana-row
    ''' headers unless code order is checked, either sort by charge code or append headers for empty
    ''' rows, and then write each header's row count.
    ''' </summary>
    Private Sub make保険外サービスリスト()
        ' One slot per cached service plus spare; in all-rows mode 11 spare slots leave room for
        ' the header of every kana row from 1 to 11.
        Dim hit_count(
            UBound(mCashManager.mHokengaiService_201910, 1) + 2) As cデータ_登録_保険外サービス_201910

        If 1 = HokengaiListOptionYomi Then
            ReDim hit_count(UBound(mCashManager.mHokengaiService_201910, 1) + 11)
        End If
        Dim h As Integer = -1

        ' Indexes 1 to 11 mark kana rows whose header is already inserted; index 11 is the その他
        ' group.
        Dim On_Off() As Boolean = {False, False, False, False, False, False, False, False, False, False, False, False}

        Dim GyouArray() As String = {"", "あいうえお", "かきくけこがぎぐげご", _
                                     "さしすせそざじずぜぞ", "たちつてとだぢづでど", "なにぬねの", _
                                     "はひふへほばびぶべぼぱぴぷぺぽ", "まみむめも", "やゆよ", "らりるれろ", "わ"}

        HokengaiList全保険外サービス数 = 0
        Dim data As cデータ_登録_保険外サービス_201910 = Nothing
        Dim iYoMI_index As Integer = 0

        For i1 As Integer = 0 To mCashManager.mHokengaiService_201910.Length - 1
            data = mCashManager.mHokengaiService_201910(i1)
            If data Is Nothing Then Continue For

            '50音順　または　それ以外の頭
            iYoMI_index = 10
            Do
                If "" = data.名称カナ Then
                    iYoMI_index = 0
                    Exit Do
                End If
                If InStr(GyouArray(iYoMI_index), fc.s文字関係.To全角ひらがな(Mid(data.名称カナ, 1, 1))) > 0 Then
                    Exit Do
                End If
                iYoMI_index -= 1
            Loop While iYoMI_index >= 1
            If iYoMI_index = 0 Then
                iYoMI_index = 11
            End If

            Dim o As Boolean = True

            If data.有効フラグ <> HokengaiListOptionYuko Then
                o = False
            End If
            If "" <> HokengaiListOptionBunrui Then
                '種類で絞る場合
                If data.分類 <> HokengaiListOptionBunrui Then
                    o = False
                End If
            End If

            ' The service-kind filter applies on every tab except 各種登録情報. In service-provision
            ' mode, kind "1" services must also belong to this company's office for service kind
            ' 99.
            If MajorNo <> en.タブボタン_番号.各種登録情報 Then
                If HokengaiListOptionSyurui99 = True Then
                    If "1" <> Mid(data.介護保険サービス種類との関連, 1, 1) Then
                        o = False
                    Else
                        If fc.Isサービス提供モード Then
                            If "" = data.FK_サービス事業者 OrElse _
                            data.FK_サービス事業者 <> mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(99) Then
                                o = False
                            End If
                        End If
                    End If
                Else
                    If "2" <> Mid(data.介護保険サービス種類との関連, 1, 1) Then
                        o = False
                    End If
                End If
            End If

            ' Counted before the kana-row filter, so the footer total does not change when a kana
            ' row is chosen.
            If o Then
                HokengaiList全保険外サービス数 = HokengaiList全保険外サービス数 + 1
            End If

            If 1 < HokengaiListOptionYomi Then
                If 0 >= iYoMI_index Then
                    o = False
                Else
                    If HokengaiListOptionYomi = 1 Or iYoMI_index = HokengaiListOptionYomi - 1 Then
                        'OK
                    Else
                        o = False
                    End If
                End If
            End If

            If o = True Then
                ' In kana mode the first service of a row inserts headers for every row from idx
                ' up to its own that has none yet. In all-rows mode idx is 1: a first service in
                ' さ行 inserts あ行, か行 and さ行 headers in that order before itself.
                If Not Run.保険外サービスリストForm.chkコード順.Checked Then
                    If On_Off(iYoMI_index) = False Then
                        Dim it As New cデータ_登録_保険外サービス_201910

                        Dim idx As Integer = 1
                        If 1 = HokengaiListOptionYomi Then
                            idx = 1
                        Else
                            idx = iYoMI_index
                        End If

                        Dim Index As Integer
                        For Index = idx To iYoMI_index
                            If On_Off(Index) = False Then
                                On_Off(Index) = True
                                h += 1
                                it = New cデータ_登録_保険外サービス_201910
                                With it
                                    ' Index 11 is past the end of the kana string, so the その他
                                    ' header gets just a tab followed by "行".
                                    .更新キー = Chr(9) & Mid("あかさたなはまやらわ", Index, 1) & "行"
                                End With
                                hit_count(h) = it
                            End If
                        Next Index
                    End If
                End If
                h += 1

                hit_count(h) = data

            End If

        Next

        If Run.保険外サービスリストForm.chkコード順.Checked Then
            ReDim Preserve hit_count(h)

            ' Sort keys run parallel to hit_count, so Array.Sort reorders the entries by 課金コード; no
            ' header rows exist in this mode.
            Dim Sort_ARR(UBound(hit_count, 1)) As String

            For MTU_count As Integer = 0 To hit_count.Length - 1
                If hit_count(MTU_count) Is Nothing Then Continue For
                If "" = hit_count(MTU_count).課金コード Then
                    Sort_ARR(MTU_count) = ""
                Else
                    Sort_ARR(MTU_count) = hit_count(MTU_count).課金コード
                End If
            Next MTU_count

            Array.Sort(Sort_ARR, hit_count)
        Else
            ' In all-rows mode, kana rows that had no service still get a header at the end of the
            ' list so every row is listed.
            If 1 = HokengaiListOptionYomi Then
                '頭待ち部分作成
                For GyouNo As Integer = 1 To On_Off.Length - 1
                    If On_Off(GyouNo) = False Then
                        h += 1
                        Dim it As New cデータ_登録_保険外サービス_201910
                        it.更新キー = Chr(9) & Mid("あかさたなはまやらわ", GyouNo, 1) & "行"

                        hit_count(h) = it
                    End If
                Next
            End If
        End If

        ReDim Preserve hit_count(h)

        ' Walks backwards counting services until a header is reached, appends " N件" to that
        ' header's 課金コード and restarts the count. [あ行, A, B, か行, C] gives か行 1件 and あ行 2件.
        h = 0
        For cnt As Integer = UBound(hit_count, 1) To 0 Step -1
            If vbTab = Mid(hit_count(cnt).課金コード, 1, 1) Then
                hit_count(cnt).課金コード = hit_count(cnt).課金コード & " " & h & "件"
                h = 0
            Else
                h += 1
            End If
        Next

        Dim loopA As Integer = 0

        ReDim HokengaiList(hit_count.Length - 1)

        loopA = 0
        For loop1 As Integer = 0 To hit_count.Length - 1
            HokengaiList(loopA + loop1) = hit_count(loop1)
        Next
    End Sub

    ''' <summary>
    ''' Paints the list header: a grey gradient, a 2-pixel strip in the panel colour along the
    ''' bottom edge, and the code and name column titles.
    ''' </summary>
    Public Sub 保険外サービスリスト_ヘッダ描画(sender As My3Dパネル, ByVal g As System.Drawing.Graphics, ByVal i表面色 As System.Drawing.Color)
        fc.gグラフィック関係.draw四角形_グラデーション(g, 0, 0, sender.Width, sender.Height, _
                                    Color.FromArgb(212, 216, 220), Color.FromArgb(228, 230, 233))

        fc.gグラフィック関係.draw四角形_塗りつぶし(g, 0, sender.Height - 2, sender.Width, sender.Height, i表面色, i表面色, 1)

        fc.gグラフィック関係.draw文字列(g, 2, 4, "コード", Color.Black, "ＭＳ ゴシック", 9, True)
        fc.gグラフィック関係.draw文字列(g, 90, 4, "保険外サービス名称", Color.Black, "ＭＳ ゴシック", 9, True)

    End Sub

    ''' <summary>
    ''' Paints the footer with the total from the last list build, right-aligned by measuring the
    ''' text and leaving an 8-pixel margin; the font created here is disposed at the end.
    ''' </summary>
    Public Sub 保険外サービスリスト_フッタ描画(sender As My3Dパネル, ByVal g As System.Drawing.Graphics, ByVal i表面色 As System.Drawing.Color)
        fc.gグラフィック関係.draw四角形_塗りつぶし(g, 0, 0, sender.Width, sender.Height, i表面色, i表面色, 1)
        Dim s右寄せ文字列 As String = ""

        Dim Font右 As System.Drawing.Font
        Font右 = New Font("ＭＳ ゴシック", 9#, FontStyle.Regular)

        Dim sSize As New SizeF

        s右寄せ文字列 = "全保険外サービス数：" & Format(HokengaiList全保険外サービス数, "##,##0") & "件"

        sSize = g.MeasureString(s右寄せ文字列, Font右)

        fc.gグラフィック関係.draw文字列(g, sender.Width - CInt(sSize.Width) - 8, 4, s右寄せ文字列, Color.Black, Font右)

        Font右.Dispose()
    End Sub

End Module
