' Builds and shows a staff list grouped by the first kana of each staff member's surname reading,
' using the cache manager's staff and client data, and keeps it in step with the cache and the
' filter options. make職員リスト fills SyokuinList with header rows and staff, plus an optional
' priority section in front. RenewSyokuinList then adds, updates or deletes items in the form's
' name list so they match that array by position, and Disp行情報 draws each row by looking up the
' same index. The form's events change the module-level filter options and force a renew. Clicks
' pass through the client class's Clicking and Click hooks before the chosen key is stored in
' mFirstCare_共通情報.Selected職員Key.
Imports FirstCareV5
Module m職員リスト
    ''' <summary>
    ''' Rows for the name list, in display order. Header rows have a SyokuinCode that starts with a
    ''' tab. Non-Nothing entries run contiguously from index 0, so a list row index is also the
    ''' array index.
    ''' </summary>
    Public SyokuinList() As cデータ_ログイン

    '全職員数
    Public SyokuinList全職員数 As Integer

    ''' <summary>
    ''' Priority lists indexed by SyokuinListOptionSyurui. They are only read when that option is
    ''' above 0.
    ''' </summary>
    Public 優先SyokuinList() As List(Of cデータ_ログイン)

    Public SyokuinListOptionYomi As Integer = 1        ' 0:未初期化 1:空白 2:あ行 3:か行 4:さ行 5:た行 6:な行 7:は行 8:ま行 9:や行 10:ら行 11:わ行 - 50音フィルタータブ
    ''' <summary>
    ''' Snapshots of the options as of the last renew check. isNeedRenew compares against them and
    ''' then overwrites them.
    ''' </summary>
    Dim oldSyokuinListOptionYomi As Integer = -1        ' SyokuinListOptionが未初期化設定状態のときとする'
    Public SyokuinListOptionNengetu As DateTime = Nothing    '基準年月(施設)'
    Dim oldSyokuinListOptionNengetu As DateTime = Nothing    '基準年月(施設)'
    Public SyokuinListOptionYuko As Boolean = True

    Dim oldSyokuinListOptionYuko As Boolean = True

    Public SyokuinListOptionSyurui As Integer = 0      ' 0:すべて(50音順のデータを表示)'
    Dim oldSyokuinListOptionSyurui As Integer = 0

    ''' <summary>
    ''' The combo item last accepted for the base month, restored when the client cancels a change.
    ''' </summary>
    Dim m選択済_基準年月データ As FCLib.cComboData

    Dim mmClick職員_内部キー As String          ' 現在選択中のcSyokuinJoho.リストキー値(*対象は姓名データ)'

    ''' <summary>
    ''' Key of a row whose click was allowed but not yet applied. RenewSyokuinList moves it into
    ''' Selected職員Key, and UnSelectSyokuinList clears it.
    ''' </summary>
    Dim mClick直前の職員Key As String

    Private YOMI_KANA As String = "　あかさたなはまやらわ"

    ''' <summary>
    ''' Guards 職員リストForm_MyClick against running again while the client's Click handler is still
    ''' running.
    ''' </summary>
    Private mIs再帰呼び出し回避 As Boolean = False

    ''' <summary>
    ''' Creates the list form only once, wiring its handlers and registering it and Show職員リスト in the
    ''' shared form lists. Later calls only rebuild the base-month combo (when one is passed) and
    ''' hide that combo again.
    ''' </summary>
    Public Sub 職員リスト_Init(ByVal cmb基準年月 As System.Windows.Forms.ComboBox)

        If IsNothing(職員リストForm) Then
            職員リストForm = New f職員リスト()
            職員リストForm.Icon = fc_.iアイコン関係.Getアイコン()
            職員リストForm.Tag = en.XXリスト表示.職員情報リスト.ToString

            AddHandlerSub_職員リストForm()
            XXリストForm_リスト.Add(職員リストForm)
            XXリストForm_Show_リスト.Add(AddressOf Show職員リスト)
        End If

        ' A Nothing argument, as RenewSyokuinList passes, skips the combo rebuild.
        If Not cmb基準年月 Is Nothing Then m利用者リスト.利用者リスト_make基準年月コンボ(cmb基準年月, DateTime.MinValue)

        ' 日常業務等で表示を許可する'
        職員リストForm.cmb基準年月.Visible = False
        職員リストForm.lbl基準年月.Visible = False

    End Sub
    ''' <summary>
    ''' Hides the buttons and the list while visibility and position change, then shows the checkbox
    ''' and the list again. The base-month combo and its label stay hidden.
    ''' </summary>
    Public Sub Show職員リスト(ByVal isVisible As Boolean)

        If IsNothing(職員リストForm) Then Exit Sub
        With 職員リストForm
            .MyBtnLeft.Visible = False
            .MyBtnRight.Visible = False

            .chk無効.Visible = False
            .cmb基準年月.Visible = False
            .lbl基準年月.Visible = False
            .MyNameList1.Visible = False

            .Visible = isVisible
            If isVisible = False Then
                .TopMost = False
            Else
                .Icon = fc_.iアイコン関係.Getアイコン

                ' Position and size are set only on the first show, so later moves by the user are
                ' kept.
                If Not Is職員リスト座標初期化済み Then
                    Is職員リスト座標初期化済み = True
                    .ClientSize = New Size(240, 631)

                    Dim frm As _fプログラム開始 = メインフレームForm
                    Dim p As Point
                    ' Places the form just right of the main frame, but clamps its right edge to
                    ' the working area. For example, a main frame at Left 0, Width 1000, border 4
                    ' and form width 256 on a 1920-wide area gives min(1260, 1920) - 256 = 1004.
                    p.X = Math.Min(frm.Left + frm.Width + SystemInformation.FrameBorderSize.Width + 職員リストForm.Width, My.Computer.Screen.WorkingArea.Left + My.Computer.Screen.WorkingArea.Width) - 職員リストForm.Width
                    ' Puts the form 70 pixels below the main frame's top, offset by the working
                    ' area's top.
                    p.Y = (frm.Top + 70) - My.Computer.Screen.WorkingArea.Top
                    frm = Nothing

                    .Location = p
                End If
            End If
            .chk無効.Visible = True
            .cmb基準年月.Visible = False
            .lbl基準年月.Visible = False

            .chk無効.Visible = True
            .MyNameList1.Visible = True

        End With

    End Sub

    ''' <summary>
    ''' リストの行を描画する'
    ''' </summary>
    ''' <param name="sender">ボタンコントロール</param>
    ''' <param name="Index">配列番号</param>
    ''' <param name="g">Graphicsオブジェクト</param>
    ''' <param name="Status">表示状態</param>
    ''' <param name="cd">表示用情報</param>
    ''' <param name="isNoDisp">表示しない場合True</param>
    ''' <remarks></remarks>
    Public Sub Disp行情報(ByVal sender As MyButton, ByVal Index As Integer, ByVal g As System.Drawing.Graphics, ByVal Status As FCLib.en.ボタン_表示状態, ByRef cd As FCLib.cComboData, ByRef isNoDisp As Boolean)
        ' isNoDisp comes back True on every path.
        isNoDisp = True
        With cd
            ' Header rows carry a tab plus text such as "あ行 2名". The part up to and including the
            ' first space is drawn bold at x=10, and the count from that space on is drawn at
            ' x=60. A key that starts with "行" is the catch-all block, shown as "その他".
            If "" & vbTab = Mid(.内部キー, 1, 1) Then
                isNoDisp = True

                Dim str行 As String = Mid(.内部キー, 2)
                If "行" = Mid(str行, 1, 1) Then str行 = "その他" & Mid(str行, 2)
                Dim str行数 As String = ""
                If 0 < InStr(str行, " ") Then
                    str行数 = Mid(str行, InStr(str行, " "))
                    ' For "あ行 2名" the space is at position 3, so str行 becomes "あ行 " and str行数
                    ' becomes " 2名".
                    str行 = Mid(str行, 1, InStr(str行, " "))
                End If
                FCLib.fc.gグラフィック関係.draw四角形_グラデーション(g, 0, 0, sender.Width, sender.Height - 1, Color.FromArgb(212, 216, 220), Color.FromArgb(228, 230, 233))
                FCLib.fc.gグラフィック関係.draw直線(g, 0, sender.Height - 1, sender.Width, sender.Height - 1, Color.FromArgb(0, 153, 255), 1)
                FCLib.fc.gグラフィック関係.draw文字列(g, 10, 2, str行, Color.Black, "ＭＳ ゴシック", 9, True)
                FCLib.fc.gグラフィック関係.draw文字列(g, 60, 2, str行数, Color.Black, "ＭＳ ゴシック", 9, False)
            Else
                '各種共通行'
                '-------------------------------------'
                '* 行共通        '
                '-------------------------------------'
                Dim syokuininf As cデータ_ログイン = SyokuinList(Index + 0)

                '描画するのに使いたい値'
                Dim status2 As FCLib.en.ボタン_表示状態 = Status

                If Click職員_内部キー = cd.内部キー Then status2 = FCLib.en.ボタン_表示状態.選択中

                Dim 背景色 As Color = Color.FromArgb(247, 250, 254)
                Dim 文字色 As Color = Color.Black

                ' Colours follow the state passed in: grey with white text when selected, light
                ' blue on mouse-over, and the pale default otherwise.
                Select Case Status
                    Case FCLib.en.ボタン_表示状態.通常
                    Case FCLib.en.ボタン_表示状態.選択中
                        背景色 = Color.FromArgb(192, 192, 192)
                        文字色 = Color.White
                    Case FCLib.en.ボタン_表示状態.マウスオーバー
                        背景色 = Color.FromArgb(225, 241, 253)
                End Select
                '背景を描画'
                FCLib.fc.gグラフィック関係.draw四角形_塗りつぶし(g, 0, 0, sender.Width, sender.Height, 背景色, 背景色, 1)

                '文字列'
                Dim 文字色_Syokuin As Color = Color.Black
                ' On the daily-work tab or the other-info sheet, staff with no user login set up
                ' are drawn in grey.
                If MajorNo = en.タブボタン_番号.日常業務 OrElse MinorNo = en.タブシート_番号.各種登録情報_その他情報 Then
                    If syokuininf.Isユーザログイン設定済み = False Then 文字色_Syokuin = Color.Gray
                End If

                Dim y As Integer = 2
                '　コード'
                FCLib.fc.gグラフィック関係.draw文字列(g, 2, y, syokuininf.SyokuinCode, 文字色_Syokuin, "ＭＳ ゴシック", 9, False)

                '　氏名(姓 + 名)'
                Dim s氏名 As String = syokuininf.Sei & " " & syokuininf.Mei
                FCLib.fc.gグラフィック関係.draw文字列(g, 52, y, s氏名, 文字色_Syokuin, "ＭＳ ゴシック", 9, False)

                '-------------------------------------'
                '* 画面毎の表示に従うパターン(↓)    '
                '-------------------------------------'
                Dim X座標 As Integer = 0
                Dim strユーザIDs As String = ""

                X座標 = 110

                ' On the maintenance tab, staff with a login show "登録" at x=160, with "(*)" added
                ' for admin rights.
                If MajorNo = en.タブボタン_番号.維持管理 Then
                    'そのほか情報(ユーザID)'
                    X座標 = 160
                    文字色 = Color.Black
                    strユーザIDs = ""

                    If syokuininf.Isユーザログイン設定済み Then
                        strユーザIDs = "登録"
                        If syokuininf.Is権限_Admin Then strユーザIDs &= "(*)"
                        FCLib.fc.gグラフィック関係.draw文字列(g, X座標, y, strユーザIDs, 文字色, "ＭＳ ゴシック", 9, False)
                    End If
                End If

                ' Further per-screen columns are drawn by the other module's routine after the
                ' common columns.
                m職員リスト_島村担当分.職員リスト_Extra表示処理(syokuininf, g, sender.Width, sender.Height, Status)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Each handler is added once, from the first 職員リスト_Init call that creates the form.
    ''' </summary>
    Public Sub AddHandlerSub_職員リストForm()
        AddHandler 職員リストForm.MyNameList1._MyClicking, AddressOf 職員リストForm_MyClicking
        AddHandler 職員リストForm.MyNameList1._MyClick, AddressOf 職員リストForm_MyClick
        AddHandler 職員リストForm.MyNameList1._MySelectYomi, AddressOf 職員リストForm_MySelectYomi
        AddHandler 職員リストForm.chk無効.Click, AddressOf 職員リストForm_無効_Click
        AddHandler 職員リストForm.cmb基準年月.SelectedIndexChanged, AddressOf 職員リストForm_基準年月_Click
    End Sub

    Public Property Click職員_内部キー() As String
        Get
            Return mmClick職員_内部キー
        End Get
        Set(ByVal value As String)
            mmClick職員_内部キー = value
        End Set
    End Property

    ''' <summary>
    ''' Runs before a row is selected and can veto it. The target key is only recorded as pending
    ''' once the client has not cancelled.
    ''' </summary>
    Private Sub 職員リストForm_MyClicking(sender As MyButton, ByRef isCancel As Boolean, ByRef obj As FCLib.cComboData, ByRef クリック直前のObj As FCLib.cComboData, ByRef クリックされようとしているObj As FCLib.cComboData)
        '-----------------------------------------------------------------'
        '
        '   クライアント'
        '    ｜　'
        '    ↓　'
        'クリックされようとしているObj --→ クリック直前のObj'
        '                           ｜　'
        '                           ↑　'
        '                          Me　'
        '                         ＜---- Focusセル (Focusセル=Meとは限らない)'
        '                                                                     '
        '-----------------------------------------------------------------'

        If クライアントClass Is Nothing Then Exit Sub

        '50音区切りの行はキャンセル'
        If InStr(クリックされようとしているObj.内部キー, "行") > 0 Then
            isCancel = True

            Exit Sub
        End If

        クライアントClass.カテゴリ別共通リスト_Clicking(isCancel)
        ' The key is held as pending rather than applied, and is applied on the next
        ' RenewSyokuinList.
        If isCancel = False AndAlso Not クリックされようとしているObj Is Nothing Then mClick直前の職員Key = クリックされようとしているObj.内部キー
    End Sub

    Private Sub 職員リストForm_MyClick(ByVal Index As Integer, ByRef obj As FCLib.cComboData)

        If クライアントClass Is Nothing Then Exit Sub

        If mIs再帰呼び出し回避 Then Exit Sub

        mIs再帰呼び出し回避 = True

        ' The shared key is set before calling the client, and the client is only notified when
        ' the key actually changes.
        If mFirstCare_共通情報.Selected職員Key <> obj.内部キー Then
            mFirstCare_共通情報.Selected職員Key = obj.内部キー
            クライアントClass.カテゴリ別共通リスト_Click(obj.内部キー)
        End If

        mIs再帰呼び出し回避 = False
    End Sub
    Private Sub 職員リストForm_MySelectYomi(ByVal Index As Integer)
        ' The tab index is stored as the yomi option as it is: 1 shows all blocks, and n above 1
        ' shows block n-1.
        SyokuinListOptionYomi = Index
        RenewSyokuinList(, , , True)
    End Sub

    Private Sub 職員リストForm_基準年月_Click(sender As Object, e As System.EventArgs)
        Dim cmb As ComboBox = sender
        ' Returns at once while the combo is hidden, which is how Init and Show leave it, or when
        ' nothing is selected.
        If Not cmb.Visible Or cmb.SelectedIndex < 0 Then Exit Sub
        Dim isCancel As Boolean = False
        クライアントClass.カテゴリ別共通リスト_Clicking(isCancel)
        If isCancel = True Then
            'キャンセル'
            cmb.SelectedItem = m選択済_基準年月データ
        Else
            m選択済_基準年月データ = cmb.SelectedItem

            ' The item's internal key is parsed as the month, and the list is rebuilt only when
            ' that month differs from the current option.
            Dim 基準年月 As DateTime = FCLib.DateJp.CDate(m選択済_基準年月データ.内部キー)

            If 基準年月 <> SyokuinListOptionNengetu Then
                'データ更新の必要有り'
                SyokuinListOptionNengetu = 基準年月
                RenewSyokuinList(, , , True)
            End If
        End If
    End Sub

    Private Sub 職員リストForm_無効_Click(sender As Object, e As System.EventArgs)
        Dim chk As CheckBox = sender
        If Not chk.Visible Then Exit Sub
        ' Checking the box means listing invalid staff, so the valid-only option is the inverse of
        ' Checked.
        Dim b As Boolean = Not chk.Checked
        If b <> SyokuinListOptionYuko Then
            SyokuinListOptionYuko = b
            RenewSyokuinList(, , , True)
        End If
    End Sub

    ''' <summary>
    ''' Searches the list items for a matching internal key and selects the first match. If none
    ''' matches, the whole selection is cleared.
    ''' </summary>
    Public Sub SelectSyokuinList(ByVal 職員情報_更新キー As String)
        For i = 0 To 職員リストForm.MyNameList1.MySelectList1.List.Count - 1
            Dim cd As FCLib.cComboData = 職員リストForm.MyNameList1.MySelectList1.List(i)
            If cd.内部キー = 職員情報_更新キー Then
                職員リストForm.MyNameList1.MySelectList1.ListIndex = i
                mFirstCare_共通情報.Selected職員Key = 職員情報_更新キー
                Exit Sub
            End If
        Next
        UnSelectSyokuinList()
    End Sub

    Public Sub UnSelectSyokuinList()
        mClick直前の職員Key = ""
        mFirstCare_共通情報.Selected職員Key = ""
        職員リストForm.MyNameList1.MySelectList1.ListIndex = -1
    End Sub

    ''' <summary>
    ''' キャッシュの値をリスト側に反映'
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub RefreshSyokuinList()
        ' Replaces each entry with the cache's current object for the same code, then redraws
        ' without rebuilding items.
        For i As Integer = 0 To SyokuinList.Length - 1
            If SyokuinList(i) Is Nothing Then Continue For
            SyokuinList(i) = mCashManager.Get職員情報(SyokuinList(i).SyokuinCode)
        Next

        職員リストForm.MyNameList1.Refresh()
    End Sub

    ''' <summary>
    ''' Reads the cache's staff update flag and resets it to 更新なし before acting, so each change is
    ''' handled once. It returns True whenever a change was seen, even when isNoUpdate skipped the
    ''' list update.
    ''' </summary>
    Public Function キャッシュ自動更新(isNoUpdate As Boolean) As Boolean
        Dim isCashUpd As Boolean = False
        Dim syokuin更新状態 As FCLib.en.キャッシュ更新状態 = mCashManager.IsCash更新あり_職員情報
        mCashManager.IsCash更新あり_職員情報 = FCLib.en.キャッシュ更新状態.更新なし
        If syokuin更新状態 = FCLib.en.キャッシュ更新状態.更新あり_並び順に変更なし Then
            If Not isNoUpdate Then
                Dim oldCount As Integer = SyokuinList.Length
                make職員リスト()
                ' A changed row count forces a full renew. Otherwise the rows are compared
                ' position by position before choosing between a renew and a simple redraw.
                If oldCount <> SyokuinList.Length Then
                    RenewSyokuinList(, , , True)
                Else
                    Dim isNeedRenew As Boolean = False
                    Dim iSyokuinCash As Integer = -1
                    For i = 0 To SyokuinList.Length - 1
                        If SyokuinList(i) Is Nothing Then Continue For
                        ' Counts only non-Nothing entries, matching how RenewSyokuinList numbers
                        ' the list items.
                        iSyokuinCash += 1
                        If Not 職員リストForm Is Nothing Then
                            If iSyokuinCash < 職員リストForm.MyNameList1.MySelectList1.List.Count Then
                                If SyokuinList(i).SyokuinCode <> 職員リストForm.MyNameList1.MySelectList1.List(iSyokuinCash).内部キー Then
                                    isNeedRenew = True
                                    Exit For
                                End If
                            End If
                        End If
                    Next
                    If isNeedRenew Then
                        RenewSyokuinList(, , , True)
                    Else
                        RefreshSyokuinList()
                    End If
                End If
            End If
            isCashUpd = True
        ElseIf syokuin更新状態 = FCLib.en.キャッシュ更新状態.更新あり_並び順に変更あり Then
            ' When the cache reports a changed order, the only choice is a full renew.
            If Not isNoUpdate Then
                RenewSyokuinList(, , , True)
            End If
            isCashUpd = True
        End If
        Return isCashUpd
    End Function
    ''' <summary>
    ''' isRenew is passed to キャッシュ自動更新 as isNoUpdate. True skips the cache-driven update there and
    ''' runs a forced renew here instead, while False lets the cache flag decide.
    ''' </summary>
    Public Sub RenewCashAndSyokuinList(Optional ByVal isRenew As Boolean = False)
        キャッシュ自動更新(isRenew)
        If isRenew Then
            RenewSyokuinList(, , , isRenew)
        End If
    End Sub

    ''' <summary>
    ''' Optional arguments below 0 (the 非初期化 defaults and -1) leave MajorNo, MinorNo and PageNo
    ''' unchanged.
    ''' </summary>
    Public Sub RenewSyokuinList(Optional ByVal iMajorNo As en.タブボタン_番号 = en.タブボタン_番号.非初期化, _
        Optional ByVal iMinorNo As en.タブシート_番号 = en.タブシート_番号.非初期化, _
        Optional ByVal iPageNo As Integer = -1, _
        Optional ByVal isRenew As Boolean = False)

        職員リスト_Init(Nothing)

        ' A click that was approved in MyClicking becomes the shared selection here.
        If mClick直前の職員Key <> "" Then
            mFirstCare_共通情報.Selected職員Key = mClick直前の職員Key
            mClick直前の職員Key = ""
        End If
        If 職員リストForm Is Nothing Then Exit Sub
        ' Returns when isRenew is False and the yomi, kind and month options match the last
        ' snapshot. The valid-only option is not compared, so its handler passes isRenew True.
        If isNeedRenew(isRenew) = False Then Exit Sub
        Dim lst As MyNameList = 職員リストForm.MyNameList1

        If lst Is Nothing Then
            'List未フォーム設定'
            MsgBox("MyNameListのインスタンスがNothing")
            If FCLib.fc._IsDebug Then Stop
        End If

        If iMajorNo >= 0 Then MajorNo = iMajorNo
        If iMinorNo >= 0 Then MinorNo = iMinorNo
        If iPageNo >= 0 Then PageNo = iPageNo

        With lst
            make職員リスト()

            ' An empty list or a forced renew clears all items and re-adds them. Otherwise items
            ' are updated in place by position and appended past the old count.
            If .ListCount = 0 Or isRenew Then
                isRenew = True

                .ListClear()
            End If
            .BeginUpdate()

            Dim ixx As Integer = 0
            Dim iFocus As Integer = -1
            Dim iCount As Integer = .ListCount
            For Each syokuin As cデータ_ログイン In SyokuinList
                If syokuin Is Nothing Then Continue For

                Dim s氏名 As String = syokuin.Sei & " " & syokuin.Mei
                Dim i文字色 As Color = Color.Black
                Dim i背景色 As Color = Run.Get背景色と枠色(MajorNo)
                ' The item's internal key is the staff code, which for header rows starts with a
                ' tab. The text item shows up to 8 characters of "surname given-name" after a
                ' leading space.
                Dim cdSyokuin As New FCLib.cComboData(" ", syokuin.SyokuinCode)
                cdSyokuin.表示テキスト情報 = New List(Of FCLib.cComboData.ComboTextItem)
                Dim ctiText As New FCLib.cComboData.ComboTextItem
                With ctiText
                    .表示位置 = 2
                    .表示色 = i文字色
                    .表示テキスト = String.Format("{0} {1}", "", Mid(s氏名, 1, 8))
                End With
                cdSyokuin.表示テキスト情報.Add(ctiText)

                If isRenew Or ixx >= iCount Then
                    .ListAdd(cdSyokuin)
                Else
                    .ListUpd(ixx, cdSyokuin)
                End If
                ' Records the row of the currently selected staff. It is only applied after a full
                ' renew.
                If syokuin.SyokuinCode = mFirstCare_共通情報.Selected職員Key Then iFocus = ixx

                ixx += 1
            Next

            If UBound(SyokuinList) - 1 < .ListCount Then
                ' Surplus items are deleted from the end down to ixx, so earlier indexes do not
                ' shift while deleting.
                For i As Integer = .ListCount - 1 To ixx Step -1
                    .ListDel(i)
                Next
            End If

            .EndUpdate()
            If isRenew Then
                If iFocus >= 0 Then .ListIndex = iFocus
            End If

        End With

        ' After a rebuild, the 担当者 combo on the client list form is rebuilt too.
        If Not 利用者リストForm Is Nothing Then
            利用者リスト_make担当者コンボ(利用者リストForm.cmb担当者)
        End If
    End Sub
    ''' <summary>
    ''' Returns True when forced or when the yomi, kind or month option changed. It always updates
    ''' all four snapshots, so a second call with the same options returns False unless forced.
    ''' </summary>
    Private Function isNeedRenew(ByVal isRenew As Boolean) As Boolean
        isNeedRenew = False
        If isRenew Then isNeedRenew = True
        If SyokuinListOptionYomi <> oldSyokuinListOptionYomi Or _
            SyokuinListOptionSyurui <> oldSyokuinListOptionSyurui Or _
            SyokuinListOptionNengetu <> oldSyokuinListOptionNengetu Then
            isNeedRenew = True
        End If
        oldSyokuinListOptionYomi = SyokuinListOptionYomi
        oldSyokuinListOptionSyurui = SyokuinListOptionSyurui
        oldSyokuinListOptionNengetu = SyokuinListOptionNengetu
        oldSyokuinListOptionYuko = SyokuinListOptionYuko
    End Function
    Private Sub make職員リスト()

        ' Holds two spare slots for staff and headers. When all blocks are shown (yomi option 1),
        ' it holds one slot per staff plus 11 for headers.
        Dim wkSyokuinList(UBound(mCashManager.mSyokuinJoho) + 2) As cデータ_ログイン
        If 1 = SyokuinListOptionYomi Then
            '全ての行見出しを含める'
            ReDim wkSyokuinList(UBound(mCashManager.mSyokuinJoho) + 11)
        End If

        Dim ownIndex As Integer = -1

        ' Tracks which blocks already have a header row, for blocks 1 to 11. Index 0 is never
        ' used.
        Dim is行書込 As Boolean() = New Boolean(11) {False, False, False, False, False, False, False, False, False, False, False, False}

        Dim YOMI_IROHA_BLOCK As String() = New String(10) {"", "あいうえお", "かきくけこがぎぐげご", "さしすせそざじずぜぞ", "たちつてとだぢづでど", "なにぬねの", "はひふへほばびぶべぼぱぴぷぺぽ", "まみむめも", "やゆよ", "らりるれろ", "わ"}

        SyokuinList全職員数 = 0

        Dim iBlock As Integer = 0

        For i As Integer = 0 To UBound(mCashManager.mSyokuinJoho)
            Dim syokuin As cデータ_ログイン = mCashManager.mSyokuinJoho(i)
            If syokuin Is Nothing Then Continue For

            ' Finds the block by testing the reading's first character, converted to full-width
            ' hiragana, from block 10 down to 1. An empty reading or no match ends at 0 and goes
            ' to block 11, whose header becomes "行", drawn as "その他".
            iBlock = 10
            Do While iBlock >= 1
                If Mid(syokuin.SeiFurigana, 1, 1) <> "" AndAlso InStr(YOMI_IROHA_BLOCK(iBlock), FCLib.fc.s文字関係.To全角ひらがな(Mid(syokuin.SeiFurigana, 1, 1))) > 0 Then
                    'あ行block->1・か行block->2・・・'
                    Exit Do
                End If

                iBlock -= 1
            Loop
            If iBlock = 0 Then
                iBlock = 11

            End If

            Dim isAdd As Boolean = True
            If syokuin.IsYuko <> SyokuinListOptionYuko Then isAdd = False
            ' The total counts staff matching the valid-only option before the yomi filter, so the
            ' footer total does not change with the tab.
            If isAdd Then SyokuinList全職員数 += 1

            If 1 < SyokuinListOptionYomi Then
                ' With a yomi option above 1, only staff in block (option - 1) are kept. For
                ' example, option 3 keeps block 2, the か row.
                If iBlock <= 0 OrElse Not (SyokuinListOptionYomi = 1 Or iBlock = SyokuinListOptionYomi - 1) Then
                    isAdd = False
                End If
            End If

            If isAdd Then
                If is行書込(iBlock) = False Then
                    Dim sy As New cデータ_ログイン
                    'ダミーデータ(行)'

                    Dim iStart As Integer = 1
                    ' When all blocks are shown, headers for every unwritten block from 1 up to
                    ' this one are written first, so a block with no staff still gets its header
                    ' before later blocks. A filtered view writes only its own header.
                    If 1 = SyokuinListOptionYomi Then
                        iStart = 1  '行タイプが未作成の場合'
                    Else
                        iStart = iBlock
                    End If
                    For iX As Integer = iStart To iBlock
                        If is行書込(iX) = False Then
                            is行書込(iX) = True
                            ownIndex += 1
                            sy = New cデータ_ログイン
                            With sy
                                .SyokuinCode = vbTab & Mid("あかさたなはまやらわ", iX, 1) & "行"
                            End With
                            wkSyokuinList(ownIndex) = sy
                        End If
                    Next
                End If

                ownIndex += 1

                ' Stores the block number on the shared cached staff object.
                syokuin.YomiIndex = iBlock

                wkSyokuinList(ownIndex) = syokuin
            End If
        Next

        ' Headers for blocks that received no staff are added at the end, so all 11 headers appear
        ' when the yomi option is 1.
        If 1 = SyokuinListOptionYomi Then
            '  行のデータを表示する場合'
            For iX As Integer = 1 To UBound(is行書込)
                If is行書込(iX) = False Then
                    ownIndex += 1
                    Dim sy As New cデータ_ログイン
                    With sy
                        .SyokuinCode = vbTab & Mid("あかさたなはまやらわ", iX, 1) & "行"
                    End With
                    wkSyokuinList(ownIndex) = sy
                End If
            Next
        End If

        ' Trims to the rows written. With nothing written, ownIndex is -1 and the array becomes
        ' empty.
        ReDim Preserve wkSyokuinList(ownIndex)

        ownIndex = 0
        ' Walks backwards, counting staff until a header, then appends that count. For example, [あ
        ' header, A, B, か header, C] gives "あ行 2名" and "か行 1名".
        For iX As Integer = UBound(wkSyokuinList) To 0 Step -1
            If vbTab = Mid(wkSyokuinList(iX).SyokuinCode, 1, 1) Then
                'ヘッダー(行見出し)に件数情報を付加'
                wkSyokuinList(iX).SyokuinCode += " " & ownIndex & "名"

                ownIndex = 0
            Else
                ownIndex += 1
            End If
        Next

        Dim iNextBlockCount As Integer = 0
        '優先setセクション処理'
        If SyokuinListOptionYomi <= 1 AndAlso SyokuinListOptionYuko AndAlso SyokuinListOptionSyurui > 0 AndAlso _
            Not 優先SyokuinList(SyokuinListOptionSyurui) Is Nothing AndAlso 優先SyokuinList(SyokuinListOptionSyurui).Count > 0 Then
            Dim al As List(Of cデータ_ログイン) = 優先SyokuinList(SyokuinListOptionSyurui)

            ReDim SyokuinList(-1)
            Dim isAdd As Boolean = True
            ' Copies the priority list in order, skipping codes already added. A staff member here
            ' still appears again under their kana block below.
            For iX As Integer = 0 To al.Count - 1
                isAdd = True
                If SyokuinList Is Nothing = False Then
                    For Each syokuin As cデータ_ログイン In SyokuinList
                        ' A staff entry with an empty code ends the duplicate scan for that
                        ' candidate.
                        If Not syokuin Is Nothing AndAlso "" = syokuin.SyokuinCode Then
                            'ループラストを示唆'
                            Exit For
                        End If
                        If syokuin.SyokuinCode = al(iX).SyokuinCode Then
                            isAdd = False
                            Exit For
                        End If
                    Next
                End If
                If isAdd Then
                    ReDim Preserve SyokuinList(UBound(SyokuinList) + 1)
                    SyokuinList(UBound(SyokuinList)) = al(iX)
                End If
            Next

            iNextBlockCount = SyokuinList.Length

            ' Grows the array so the block rows fit right after the priority rows, leaving no
            ' empty slots.
            ReDim Preserve SyokuinList(UBound(SyokuinList) + wkSyokuinList.Length)
            al = Nothing
        Else
            '優先セットなしの場合'
            ReDim SyokuinList(wkSyokuinList.Length)
            iNextBlockCount = 0
        End If

        For iX As Integer = 0 To wkSyokuinList.Length - 1
            SyokuinList(iNextBlockCount + iX) = wkSyokuinList(iX)
        Next

        ' Client counts are reset on every row and then recounted from scratch on each rebuild.
        For Each syokuin As cデータ_ログイン In SyokuinList
            If syokuin Is Nothing Then Continue For
            With syokuin
                .居宅_担当人数 = 0
                .予防_担当人数 = 0
            End With
        Next
        ' Each valid client with a key is counted once, against the first row whose code equals
        ' the client's TantosyaId.
        For Each ria As cCashRiyosya In mCashManager.mRiyosya
            If ria Is Nothing OrElse "" = ria.PK_Key Then Continue For
            With ria
                If .IsYuko = False Then Continue For
            End With

            For Each s As cデータ_ログイン In SyokuinList
                If s Is Nothing Then Continue For
                With s
                    If .SyokuinCode = ria.TantosyaId Then
                        '　担当者が一致'
                        Dim p As cCashHokensyo = ria.GetHokensyoInf(#12/31/2099#, False, "")
                        ' A client with an insured-person number counts as prevention when IsYobo
                        ' is set, and as home care otherwise. A client without that number counts
                        ' as home care.
                        If "" <> p.HihoNo Then
                            '　被保険者番号有り(担当者等が登録されている場合)'
                            If p.IsYobo = True Then
                                .予防_担当人数 += 1
                            Else
                                .居宅_担当人数 += 1
                            End If
                        Else
                            .居宅_担当人数 += 1
                        End If
                        Exit For
                    End If
                End With
            Next
        Next

    End Sub

    ''' <summary>
    ''' Paints the header: a gradient background, a 2-pixel strip in the surface colour along the
    ''' bottom, and the bold title at x=50. Any per-screen header columns come after.
    ''' </summary>
    Public Sub 職員リスト_ヘッダ描画(ByVal sender As My3Dパネル, ByVal g As System.Drawing.Graphics, ByVal i表面色 As Color)
        'ヘッダー描画'

        FCLib.fc.gグラフィック関係.draw四角形_グラデーション(g, 0, 0, sender.Width, sender.Height, Color.FromArgb(212, 216, 220), Color.FromArgb(228, 230, 233))

        ' The strip starts 2 pixels above the bottom edge.
        FCLib.fc.gグラフィック関係.draw四角形_塗りつぶし(g, 0, sender.Height - 2, sender.Width, sender.Height, i表面色, i表面色, 1)

        FCLib.fc.gグラフィック関係.draw文字列(g, 50, 4, "職員名", Color.Black, "ＭＳ ゴシック", 9, True)


        '-------------------------------------'
        '* 画面毎の表示に従うパターン(↓)    '
        '-------------------------------------'
        m職員リスト_島村担当分.職員リスト_ヘッダ表示処理(g, sender.Width, sender.Height, i表面色)

    End Sub

    'フッタ項目描画'
    Public Sub 職員リスト_フッタ描画(ByVal sender As My3Dパネル, ByVal g As System.Drawing.Graphics, ByVal i表面色 As Color)

        FCLib.fc.gグラフィック関係.draw四角形_塗りつぶし(g, 0, 0, sender.Width, sender.Height, i表面色, i表面色, 1)

        Dim str As String = ""
        Dim hFont As New Font("ＭＳ ゴシック", 9, FontStyle.Regular)
        Dim hFontSize As New SizeF
        ' For example, 1234 staff shows "全職員数：1,234名". The text is measured so its right edge sits
        ' 8 pixels inside the panel.
        str = "全職員数：" & Format(SyokuinList全職員数, "##,##0") & "名"
        hFontSize = g.MeasureString(str, hFont)
        FCLib.fc.gグラフィック関係.draw文字列(g, (sender.Width - CInt(hFontSize.Width) - 8), 4, str, Color.Black, hFont)
        hFont.Dispose()
    End Sub
End Module
