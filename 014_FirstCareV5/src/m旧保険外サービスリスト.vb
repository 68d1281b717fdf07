' Builds and shows a floating list window of non-insurance service records taken from the cached
' array mHokengaiService. make保険外サービスリスト filters that array by validity, category, tab and kana
' row, inserts tab-prefixed kana group header rows with item counts, and stores the result in
' HokengaiList. Renew保険外サービスリスト then copies HokengaiList into MyNameList1 one item per entry, so
' the row index handed to Disp行情報 indexes straight into HokengaiList. Option fields set by the
' form's controls are compared with private old* snapshots to decide whether a rebuild is needed.
' Click handlers keep Click保険外サービス_内部キー and Selected旧保険外_更新Key in step and defer to クライアントClass
' for veto and action, while キャッシュ自動更新 consumes the cache-changed flag and picks either a full
' rebuild or an in-place refresh.
Imports FCLib
Imports FCLib.fc
Imports FCLib.fc.gグラフィック関係
Imports FCLib.fc.s文字関係

Module m旧保険外サービスリスト
    Private oldHokengaiListOptionSyurui99 As Boolean
    Private oldHokengaiListOptionRunNo As Integer

    ''' <summary>
    ''' Starts at -1 so that it differs from HokengaiListOptionYomi's default of 1, and the first
    ''' isNeedRenew call reports a rebuild.
    ''' </summary>
    Private oldHokengaiListOptionYomi As Integer = -1
    Private oldHokengaiListOptionCodeJun As Boolean
    Private YOMI_KANA As String = "　あかさたなはまやらわ"
    ''' <summary>
    ''' A value of 1 (or below) applies no kana filter and adds every group header. A value k above
    ''' 1 keeps only entries whose kana group index is k-1; for example, 3 keeps the か group.
    ''' </summary>
    Public HokengaiListOptionYomi As Integer = 1
    Public HokengaiListOptionNengetu As Date = Nothing
    Private oldHokengaiListOptionNengetu As Date = Nothing
    ''' <summary>
    ''' A row passes only when its 有効フラグ equals this value, so False lists only invalid entries. The
    ''' 無効 checkbox stores the inverse of its checked state here.
    ''' </summary>
    Public HokengaiListOptionYuko As Boolean = True
    Private oldHokengaiListOptionYuko As Boolean = True
    ''' <summary>
    ''' An empty string applies no category filter and matches the blank first item of the category
    ''' combo.
    ''' </summary>
    Public HokengaiListOptionBunrui As String = ""
    Private oldHokengaiListOptionBunrui As String = ""
    ''' <summary>
    ''' After make保険外サービスリスト runs, every slot is filled. Kana header rows are dummy records whose
    ''' 更新キー starts with a tab, followed by the group kana, "行", and a " N件" count.
    ''' </summary>
    Public HokengaiList() As cデータ_登録_保険外サービス
    ''' <summary>
    ''' Counts entries that pass the validity, category and tab filters but not the kana filter, so
    ''' the footer total ignores the selected kana row.
    ''' </summary>
    Public HokengaiList全保険外サービス数 As Integer
    Public 優先HokengaiList() As List(Of cデータ_登録_保険外サービス)
    Public HokengaiListOptionSyurui99 As Boolean = True
    Public HokengaiListOptionRunNo As Integer = 0
    Public HokengaiListOptionCodeJun As Boolean = True
    Private m選択済_分類データ As cComboData
    ''' <summary>
    ''' Set in MyClicking before the client is asked whether to allow the click, and cleared in
    ''' MyClick once the selection actually changes.
    ''' </summary>
    Public クリックされようとしている保険外サービスKey As String
    ''' <summary>
    ''' The row with this key is drawn as marking反転. Renew保険外サービスリスト moves the key into
    ''' Selected旧保険外_更新Key and clears it.
    ''' </summary>
    Public Click保険外サービス_内部キー As String
    ''' <summary>
    ''' The form is created only on the first call, so the handlers and the two registry entries are
    ''' added once. The category combo is rebuilt on every call. The argument is overwritten with
    ''' the form's own combo, so whatever the caller passes is ignored.
    ''' </summary>
    Public Sub 保険外サービスリスト_Init(cmb分類 As ComboBox)
        If 旧保険外サービスリストForm Is Nothing Then
            旧保険外サービスリストForm = New f旧保険外サービスリスト
            旧保険外サービスリストForm.Icon = fc_.iアイコン関係.Getアイコン()
            旧保険外サービスリストForm.Tag = en.XXリスト表示.旧保険外サービス情報リスト.ToString
            AddHandlerSub_保険外サービスリストForm()
            XXリストForm_リスト.Add(旧保険外サービスリストForm)
            XXリストForm_Show_リスト.Add(New ShowXXリスト(AddressOf Show保険外サービスリスト))
        End If

        cmb分類 = 旧保険外サービスリストForm.cmb分類
        make分類コンボ(cmb分類)
    End Sub
    ''' <summary>
    ''' Joins the 分類 of every valid cached entry through cSqlString into one comma-separated string
    ''' and splits it back into combo items. The item list is preceded by a blank "no filter" item.
    ''' The previously selected item is captured before the clear so that it can be reselected by
    ''' key.
    ''' </summary>
    Private Sub make分類コンボ(combo As ComboBox)
        Dim myCmbData As cComboData = TryCast(combo.SelectedItem, cComboData)
        Dim CmbSList As New cSqlString
        For i = 0 To mHokengaiService.Length - 1
            If mHokengaiService(i) IsNot Nothing Then
                If mHokengaiService(i).有効フラグ Then
                    CmbSList.Add(mHokengaiService(i).分類, True, "", ",", "")
                End If
            End If
        Next

        Dim ct() As String = Split(CmbSList.Text("", True, False), ",")
        Dim cd As cComboData
        '--------------------------------------------
        combo.Items.Clear()
        combo.Items.Add(New cComboData("", ""))
        '--------------------------------------------
        For Each s As String In ct
            cd = New cComboData(s, s)
            combo.Items.Add(cd)
        Next s
        ' Reselecting an item with the same key leaves HokengaiListOptionBunrui unchanged, so the
        ' handler does not trigger a rebuild.
        If myCmbData IsNot Nothing Then
            For Each cd In combo.Items
                If cd.内部キー = myCmbData.内部キー Then
                    combo.SelectedItem = cd
                    Exit For
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Hides the filter controls and the list while the form's visibility changes, then shows them
    ''' again afterwards. The While True block only serves as a breakable block: hiding clears
    ''' TopMost, and the size and position are set only on the first show.
    ''' </summary>
    Public Sub Show保険外サービスリスト(isVisible As Boolean)
        If 旧保険外サービスリストForm Is Nothing Then Return

        With 旧保険外サービスリストForm
            .MyBtnLeft.Visible = False
            .MyBtnRight.Visible = False
            .chk無効.Visible = False
            .chkコード順.Visible = False
            .cmb分類.Visible = False
            .lbl分類.Visible = False
            .MyNameList1.Visible = False
            .Visible = isVisible
            While True
                If isVisible = False Then
                    .TopMost = False
                    Exit While
                End If
                .Icon = fc_.iアイコン関係.Getアイコン()
                If Is旧保険外サービスリスト座標初期化済み Then Exit While
                Is旧保険外サービスリスト座標初期化済み = True
                旧保険外サービスリストForm.ClientSize = New Size(240, 631)
                With メインフレームForm
                    Dim new座標 As New Point
                    ' Places the form just right of the main frame but clamped to the working
                    ' area's right edge. For example, with main Left 100, Width 800, border 4,
                    ' form width 250 and a work area of 0 to 1920: Min(1154, 1920) - 250 gives X =
                    ' 904.
                    new座標.X = Math.Min(.Left + .Width + SystemInformation.FrameBorderSize.Width + 旧保険外サービスリストForm.Width, _
                                    My.Computer.Screen.WorkingArea.Left + My.Computer.Screen.WorkingArea.Width) - 旧保険外サービスリストForm.Width
                    new座標.Y = .Top + 70 - My.Computer.Screen.WorkingArea.Top
                    旧保険外サービスリストForm.Location = new座標
                End With
                Exit While
            End While

            .chk無効.Visible = True
            .cmb分類.Visible = True
            .lbl分類.Visible = True
            .chkコード順.Visible = True
            .MyNameList1.Visible = True

        End With

    End Sub

    ''' <summary>
    ''' Owner-draw callback for one row. Header rows (内部キー beginning with a tab) get a gradient band
    ''' with group name and count. Ordinary rows are looked up in HokengaiList by the same index and
    ''' drawn with code, category and name.
    ''' </summary>
    Public Sub Disp行情報(sender As MyButton, Index As Integer, g As Graphics, _
                          Status As FCLib.en.ボタン_表示状態, ByRef cd As cComboData, ByRef isNoDisp As Boolean)
        isNoDisp = True
        sender._Myツールチップ = ""
        With cd
            If vbTab = Mid(.内部キー, 1, 1) Then
                isNoDisp = True
                Dim txt分類ヘッド As String = Mid(.内部キー, 2)
                Dim txt分類 As String = txt分類ヘッド
                ' Group 11 produces a key of just a tab plus "行", because Mid of the ten-kana
                ' string at position 11 is empty. That header is therefore shown as "その他行".
                If "行" = Mid(txt分類, 1, 1) Then
                    txt分類 = "その他" & Mid(txt分類, 2)
                End If
                Dim txt分類読みカナ As String = ""
                ' Splits at the first space, so "か行 3件" yields "か行 " drawn bold at x 10 and " 3件"
                ' drawn at x 60.
                Dim p位置 As Integer = InStr(txt分類, " ")
                If p位置 > 0 Then
                    txt分類読みカナ = Mid(txt分類, InStr(txt分類, " "))
                    txt分類 = Mid(txt分類, 1, InStr(txt分類, " "))
                End If

                draw四角形_グラデーション(g, 0, 0, sender.Width, sender.Height - 1, Color.FromArgb(212, 216, 220), Color.FromArgb(228, 230, 233))
                draw直線(g, 0, sender.Height - 1, sender.Width, sender.Height - 1, Color.FromArgb(0, 153, 255), 1)
                draw文字列(g, 10, 2, txt分類, Color.Black, "ＭＳ ゴシック", 9, True)
                draw文字列(g, 60, 2, txt分類読みカナ, Color.Black, "ＭＳ ゴシック", 9, False)
                Return
            End If
        End With

        ' Valid only because Renew保険外サービスリスト adds one list item per HokengaiList entry, in the
        ' same order.
        Dim hs As cデータ_登録_保険外サービス = HokengaiList(Index + 0)
        Dim tmpStatus As FCLib.en.ボタン_表示状態 = Status
        ' The row just accepted in MyClicking is drawn highlighted even before the list's own
        ' selection moves.
        If Click保険外サービス_内部キー = cd.内部キー Then
            tmpStatus = FCLib.en.ボタン_表示状態.marking反転
        End If

        Dim cBack As Color = Color.FromArgb(247, 250, 254)
        Dim cLine As Color = Color.Black

        Select Case tmpStatus
            Case FCLib.en.ボタン_表示状態.norml
            Case FCLib.en.ボタン_表示状態.marking反転
                cBack = Color.FromArgb(192, 192, 192)
                cLine = Color.White
            Case FCLib.en.ボタン_表示状態.範囲終端
                cBack = Color.FromArgb(225, 241, 253)
        End Select

        draw四角形_塗りつぶし(g, 0, 0, sender.Width, sender.Height, cBack, cBack, 1)

        Dim x As Integer
        Dim y As Integer = 2
        Dim Col As Color = Color.Black
        Dim Txt As String

        ' Widths 6 and 10 are passed for code and category so that the name starts in the same
        ' column on every row, under the header's captions.
        Txt = To文字列_半角文字数桁固定(hs.分類, 10, True) & " " & hs.課金名称
        Txt = To文字列_半角文字数桁固定(hs.課金コード, 6, True) & " " & Txt
        draw文字列(g, 2, y, Txt, Col, "ＭＳ ゴシック", 9, False)

        '-----------------------------------------------
        x = 0
        Txt = ""
        Dim drawCol As Color = Color.Black
        If Status <> FCLib.en.ボタン_表示状態.marking反転 Then drawCol = Run.Get背景色と枠色(MajorNo)
        draw文字列(g, x, y, Txt, drawCol, "ＭＳ ゴシック", 9, False)
        ' The tooltip is rebuilt each time the row is painted, so it follows the current cached
        ' record.
        sender._Myツールチップ = edit保険外サービス情報ツールチップ(hs)
    End Sub

    ''' <summary>
    ''' Produces name, "(付帯)" when 介護保険サービス種類との関連 contains "2." and "(単独)" otherwise, the amount
    ''' with thousands separators, then on a new line the charge unit from its third character and
    ''' the first 8 characters of the decoded remark, cut at its first line break.
    ''' </summary>
    Private Function edit保険外サービス情報ツールチップ(i保険外サービス_データ As cデータ_登録_保険外サービス, _
                                                 Optional i基準年月YYYYMM_Int As Integer = 0) As String
        Dim rtn As String = ""

        Dim u As cデータ_登録_保険外サービス = i保険外サービス_データ
        If 1 = 1 Then
            Dim Etc As String = Mid(Mid_指定文字直前まで(DecodeChar(u.備考, True), vbCrLf), 1, 8)
            rtn &= u.課金名称 & _
                "(" & IIf(0 < InStr(u.介護保険サービス種類との関連, "2."), "付帯", "単独") & ") " & _
                Format(u.金額, "#,##0") & "円 " & vbCrLf & _
                "<" & Mid(u.料金計算単位, 3) & ">  " & Etc
        End If


        u = Nothing

        ' Converts the whole text to full-width; for example, "1,500円" becomes "１，５００円".
        Return StrConv(rtn, VbStrConv.Wide)
    End Function

    ''' <summary>
    ''' Called only from 保険外サービスリスト_Init when the form is first created, so each handler is attached
    ''' once.
    ''' </summary>
    Public Sub AddHandlerSub_保険外サービスリストForm()
        With 旧保険外サービスリストForm
            AddHandler .MyNameList1._MyClicking, AddressOf 保険外サービスリストForm_MyClicking
            AddHandler .MyNameList1._MyClick, AddressOf 保険外サービスリストForm_MyClick
            AddHandler .MyNameList1._MySelectYomi, AddressOf 保険外サービスリストForm_MySelectYomi
            AddHandler .chk無効.Click, AddressOf 保険外サービスリストForm_無効_Click
            AddHandler .cmb分類.SelectedIndexChanged, AddressOf 保険外サービスリストForm_cmb分類_Click
            AddHandler .chkコード順.Click, AddressOf 保険外サービスリストForm_コード順_Click
        End With
    End Sub
    ''' <summary>
    ''' Set while MyClick is notifying the client, so a nested MyClick raised by that handling
    ''' returns at once.
    ''' </summary>
    Private mIs再帰呼び出し回避 As Boolean = False
    ''' <summary>
    ''' Runs before a row click takes effect. Header rows are always rejected. Otherwise the client
    ''' may veto through isCancel, and an accepted click records obj's key for highlighting.
    ''' </summary>
    Private Sub 保険外サービスリストForm_MyClicking(sender As MyButton, ByRef isCancel As Boolean, ByRef obj As cComboData, ByRef クリック直前のObj As cComboData, ByRef クリックされようとしているObj As cComboData)
        If クライアントClass Is Nothing Then Exit Sub

        ' Header rows carry a tab-prefixed key and stand for no record, so they can never be
        ' clicked.
        If vbTab = Mid(クリックされようとしているObj.内部キー, 1, 1) Then
            isCancel = True
            Return
        End If
        クリックされようとしている保険外サービスKey = クリックされようとしているObj.内部キー
        クライアントClass.カテゴリ別共通リスト_Clicking(isCancel)

        If isCancel = False AndAlso obj IsNot Nothing Then
            Click保険外サービス_内部キー = obj.内部キー
        End If
    End Sub
    ''' <summary>
    ''' Tells the client about the click only when the key differs from the current selection, so
    ''' re-clicking the selected row does nothing.
    ''' </summary>
    Private Sub 保険外サービスリストForm_MyClick(Index As Integer, ByRef obj As cComboData)
        If クライアントClass Is Nothing Then Exit Sub
        If mIs再帰呼び出し回避 Then Return
        mIs再帰呼び出し回避 = True
        If Selected旧保険外_更新Key <> obj.内部キー Then
            クリックされようとしている保険外サービスKey = ""
            Selected旧保険外_更新Key = obj.内部キー
            クライアントClass.カテゴリ別共通リスト_Click(obj.内部キー)
        End If
        mIs再帰呼び出し回避 = False
    End Sub
    ''' <summary>
    ''' Any kana tab change forces a full rebuild, which also resets the list selection state.
    ''' </summary>
    Private Sub 保険外サービスリストForm_MySelectYomi(Index As Integer)

        HokengaiListOptionYomi = Index
        Renew保険外サービスリスト(isRenew:=True)
    End Sub
    Private Sub 保険外サービスリストForm_cmb分類_Click(sender As Object, e As EventArgs)
        With DirectCast(sender, ComboBox)
            ' Skips events raised while the combo is hidden by Show保険外サービスリスト, and the -1 index
            ' raised when its items are cleared.
            If .Visible = False Or .SelectedIndex < 0 Then Exit Sub
            m選択済_分類データ = DirectCast(.SelectedItem, cComboData)
            Dim changeTo As String = m選択済_分類データ.内部キー
            If changeTo <> HokengaiListOptionBunrui Then
                HokengaiListOptionBunrui = changeTo
                Renew保険外サービスリスト(isRenew:=True)
            End If
        End With
    End Sub
    ''' <summary>
    ''' The option stores the inverse of the checkbox. make保険外サービスリスト reads the checkbox itself, and
    ''' the option serves only to detect a change in isNeedRenew.
    ''' </summary>
    Public Sub 保険外サービスリストForm_コード順_Click(sender As Object, e As EventArgs)
        With DirectCast(sender, CheckBox)
            If .Visible = False Then Exit Sub
            Dim val As Boolean = Not .Checked
            If val <> HokengaiListOptionCodeJun Then
                HokengaiListOptionCodeJun = val
                Renew保険外サービスリスト(isRenew:=True)
            End If
        End With
    End Sub
    ''' <summary>
    ''' Checking 無効 sets HokengaiListOptionYuko to False, so only entries with 有効フラグ False are
    ''' listed.
    ''' </summary>
    Private Sub 保険外サービスリストForm_無効_Click(sender As Object, e As EventArgs)
        With DirectCast(sender, CheckBox)
            If .Visible = False Then Exit Sub
            Dim val As Boolean = Not .Checked
            If val <> HokengaiListOptionYuko Then
                HokengaiListOptionYuko = val
                Renew保険外サービスリスト(isRenew:=True)
            End If
        End With
    End Sub
    ''' <summary>
    ''' Searches the list items by key. On a hit it selects that row and records it as
    ''' Selected旧保険外_更新Key; when the key is not in the current list, it clears all selection state
    ''' instead.
    ''' </summary>
    Public Sub SelectHokengaiList(i保険外サービス_更新キー As String)
        Dim Index As Integer
        Dim cd As cComboData
        For Index = 0 To 旧保険外サービスリストForm.MyNameList1.MySelectList1.List.Count - 1
            cd = 旧保険外サービスリストForm.MyNameList1.MySelectList1.List(Index)
            If cd.内部キー = i保険外サービス_更新キー Then
                旧保険外サービスリストForm.MyNameList1.MySelectList1.ListIndex = Index
                Selected旧保険外_更新Key = i保険外サービス_更新キー
                Exit Sub
            End If
        Next
        UnSelectHokengaiList()
    End Sub
    Public Sub UnSelectHokengaiList()
        Click保険外サービス_内部キー = ""
        旧保険外サービスリストForm.MyNameList1.MySelectList1.ListIndex = -1
        Selected旧保険外_更新Key = ""
    End Sub
    ''' <summary>
    ''' Re-reads each entry from the cache by 課金コード and repaints, keeping row positions. This is
    ''' meant for the case where only record contents changed.
    ''' </summary>
    Public Sub RefreshHokengaiList()
        For Index As Integer = 0 To HokengaiList.Length - 1
            If HokengaiList(Index) Is Nothing Then Continue For
            HokengaiList(Index) = mCashManager.Get保険外サービス情報(HokengaiList(Index).課金コード)
        Next
        旧保険外サービスリストForm.MyNameList1.Refresh()
    End Sub

    ''' <summary>
    ''' Consumes the cache-changed flag. 選択変更 rebuilds HokengaiList and then chooses a full list
    ''' rebuild if the length or any row's key changed, or an in-place refresh otherwise. Renew後選択変更
    ''' always rebuilds. Returns True for both states, even when isNoUpdate suppresses the redraw.
    ''' </summary>
    Public Function キャッシュ自動更新(isNoUpdate As Boolean) As Boolean
        Dim rtn As Boolean = False
        Dim 状態 As FCLib.en.キャッシュ更新状態 = mCashManager.IsCash更新あり_旧課金情報
        ' The flag is cleared before any handling, so each change is acted on once, even when
        ' isNoUpdate skips the redraw.
        mCashManager.IsCash更新あり_旧課金情報 = 0    'フラグを戻す
        If 状態 = FCLib.en.キャッシュ更新状態.選択変更 Then
            If isNoUpdate = False Then
                Dim i As Integer = HokengaiList.Length
                make保険外サービスリスト()
                If i <> HokengaiList.Length Then
                    Renew保険外サービスリスト(isRenew:=True)
                Else
                    Dim isDiff As Boolean = False
                    Dim no As Integer = -1
                    ' no counts only non-Nothing entries, so it follows list-item positions. Items
                    ' beyond the current list length are skipped rather than treated as different.
                    For idx As Integer = 0 To HokengaiList.Length - 1
                        If HokengaiList(idx) Is Nothing Then Continue For
                        no += 1
                        If 旧保険外サービスリストForm Is Nothing OrElse no >= 旧保険外サービスリストForm.MyNameList1.MySelectList1.List.Count Then Continue For
                        If HokengaiList(idx).課金コード <> 旧保険外サービスリストForm.MyNameList1.MySelectList1.List(no).内部キー Then
                            isDiff = True
                            Exit For
                        End If
                    Next
                    If isDiff Then
                        '行位置が異なった場合、キャッシュ更新に伴い非表示となり行順がずれた
                        Renew保険外サービスリスト(isRenew:=True)
                    Else
                        RefreshHokengaiList()
                    End If
                End If
            End If
            rtn = True
        ElseIf 状態 = FCLib.en.キャッシュ更新状態.Renew後選択変更 Then
            If isNoUpdate = False Then
                Renew保険外サービスリスト(isRenew:=True)
            End If
            rtn = True
        End If

        Return rtn
    End Function

    '---------------------------------------------------------------


    ''' <summary>
    '''   キャッシュを更新し、更新が必要であればリストをRenewしフォーカスもセット
    ''' </summary>
    ''' <param name="isRenew">フォーカスしなおす場合trueで指定する</param>
    Public Sub RenewCashAndHokengaiList(Optional isRenew As Boolean = False)

        キャッシュ自動更新(isRenew)

        ' isRenew is passed to キャッシュ自動更新 as isNoUpdate, so when a full rebuild follows here, the
        ' cache step only consumes the flag without redrawing twice.
        If isRenew Then Renew保険外サービスリスト(isRenew:=isRenew)
    End Sub

    ''' <summary>
    ''' Ensures the form exists, promotes a pending click key to the selection, and returns early
    ''' unless isRenew is set or an option changed. It then rebuilds HokengaiList and copies it into
    ''' MyNameList1, either clearing and adding or updating items in place by position.
    ''' </summary>
    Public Sub Renew保険外サービスリスト(Optional iMajorNo As en.タブボタン_番号 = en.タブボタン_番号.非初期化, _
                                Optional iMinorNo As en.タブシート_番号 = en.タブシート_番号.非初期化, _
                                Optional iPageNo As Integer = -1, _
                                Optional isRenew As Boolean = False)

        保険外サービスリスト_Init(Nothing)

        HokengaiListOptionRunNo = CInt(Run.MajorNo)
        If Click保険外サービス_内部キー <> "" Then
            Selected旧保険外_更新Key = Click保険外サービス_内部キー
            Click保険外サービス_内部キー = ""
        End If

        If 旧保険外サービスリストForm Is Nothing Then Return

        ' isNeedRenew also stores the current options as the new snapshot, so it must run on every
        ' call even when no rebuild follows.
        If isNeedRenew(isRenew) = False Then Exit Sub

        Dim My As MyNameList = 旧保険外サービスリストForm.MyNameList1
        If My Is Nothing Then
            MsgBox("MyNameListのインスタンスがNothing")
            If fc._IsDebug Then Stop
        End If

        ' Only non-negative arguments are applied; the defaults leave MajorNo, MinorNo and PageNo
        ' unchanged.
        If iMajorNo >= 0 Then MajorNo = iMajorNo
        If iMinorNo >= 0 Then MinorNo = iMinorNo
        If iPageNo >= 0 Then PageNo = iPageNo

        With My
            Dim CMBD As cComboData
            Dim List_No As Integer = 0
            Dim sel_no As Integer = -1
            Dim List_Cnt As Integer
            List_Cnt = .ListCount		'   現在のリストの数

            '..キャッシュデータより該当リストを作成する
            Call make保険外サービスリスト()

            ' Rebuilding from an empty list also counts as a full renew, so the selection is
            ' restored afterwards.
            If .ListCount = 0 Or isRenew = True Then
                isRenew = True
                .ListClear()	'   一旦クリアする(行追加処理を早くする為)
            End If
            '-----------------------------------------------------------------------
            .BeginUpdate()	'   画面再描画OFF
            Dim Index As Integer
            Dim cData As cデータ_登録_保険外サービス
            Dim Txt As String
            Dim COL_TXT As Color, COL_BOX As Color

            For Each cData In HokengaiList
                If cData Is Nothing Then Continue For
                Txt = cData.課金名称
                COL_TXT = Color.Black
                COL_BOX = Run.Get背景色と枠色(MajorNo)

                CMBD = New cComboData(" ", cData.更新キー)
                CMBD.表示テキスト情報 = New List(Of cComboData.ComboTextItem)
                Dim info As cComboData.ComboTextItem
                info = New cComboData.ComboTextItem
                info.表示位置 = 2
                info.表示色 = COL_TXT
                info.表示テキスト = String.Format("{0} {1}", "", Mid(Txt, 1, 15))
                CMBD.表示テキスト情報.Add(info)

                ' Without a full renew, existing items are overwritten position by position, and
                ' only rows beyond the old count are appended.
                If isRenew = True Or List_No >= List_Cnt Then
                    .ListAdd(CMBD)
                Else
                    .ListUpd(List_No, CMBD)
                End If
                If cData.更新キー = Selected旧保険外_更新Key Then sel_no = List_No
                List_No += 1
            Next
            ' Drops leftover rows from the end backwards so the indices still to delete stay
            ' valid. For example, with 20 old rows and 12 new ones, List_No is 12 and rows 19 down
            ' to 12 are deleted.
            If UBound(HokengaiList) - 1 < .ListCount Then
                For Index = .ListCount - 1 To List_No Step -1
                    .ListDel(Index)
                Next Index
            End If

            .EndUpdate()    '  画面再描画ON
            ' The remembered row is reselected only after a full rebuild; an in-place update keeps
            ' the list's existing index.
            If isRenew = True Then
                If sel_no >= 0 Then
                    .ListIndex = sel_no
                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' Returns True when isRenew is set or when kana row, category, code order, year-month or tab
    ''' number differ from the last snapshot. HokengaiListOptionYuko is copied into the snapshot but
    ''' not compared, so a change to it alone needs isRenew.
    ''' </summary>
    Private Function isNeedRenew(isRenew As Boolean) As Boolean
        Dim rtn As Boolean = False
        If isRenew Then rtn = True

        If (HokengaiListOptionYomi = oldHokengaiListOptionYomi) AndAlso (HokengaiListOptionBunrui = oldHokengaiListOptionBunrui) _
            AndAlso (HokengaiListOptionCodeJun = oldHokengaiListOptionCodeJun) _
            AndAlso (HokengaiListOptionNengetu = oldHokengaiListOptionNengetu) _
            AndAlso (HokengaiListOptionRunNo = oldHokengaiListOptionRunNo) Then
        Else
            rtn = True
        End If

        oldHokengaiListOptionYomi = HokengaiListOptionYomi

        oldHokengaiListOptionBunrui = HokengaiListOptionBunrui
        oldHokengaiListOptionCodeJun = HokengaiListOptionCodeJun
        oldHokengaiListOptionNengetu = HokengaiListOptionNengetu
        oldHokengaiListOptionYuko = HokengaiListOptionYuko
        oldHokengaiListOptionRunNo = HokengaiListOptionRunNo
        Return rtn

    End Function
    ''' <summary>
    ''' Filters mHokengaiService into a working array, adds kana group headers unless code order is
    ''' checked, sorts by code when it is checked, trims the array, appends item counts to the
    ''' headers, and copies the result into HokengaiList.
    ''' </summary>
    Private Sub make保険外サービスリスト()

        ' With every kana row shown, the array needs room for every service plus the 11 possible
        ' headers, which is why one extra is added to UBound in the ReDim.
        Dim List(UBound(mHokengaiService) + 2) As cデータ_登録_保険外サービス
        If 1 = HokengaiListOptionYomi Then
            ReDim List(UBound(mHokengaiService) + 11)
        End If

        Dim Index As Integer = -1
        Dim tmpIndex As Integer
        ' Twelve flags, one per group index from 0 to 11, mark which headers have already been
        ' inserted. Index 0 is never used for a header.
        Dim yomiBase() As Boolean = {False, False, False, False, False, _
                                     False, False, False, False, False, False, False}
        Dim YomiKana_No() As Boolean = yomiBase

        Dim YomiKana() As String = {"", "あいうえお", _
                                    "かきくけこがぎぐげご", "さしすせそざじずぜぞ", "たちつてとだぢづでど", _
                                    "なにぬねの", "はひふへほばびぶべぼぱぴぷぺぽ", "まみむめも", _
                                    "やゆよ", "らりるれろ", "わ"}
        Dim Yomi_Index As Integer
        HokengaiList全保険外サービス数 = 0

        For idx As Integer = 0 To mHokengaiService.Length - 1
            Dim hs As cデータ_登録_保険外サービス = mHokengaiService(idx)
            If hs Is Nothing Then Continue For

            ' Searches the groups from わ (10) down to あ (1) for the first character of 名称カナ,
            ' converted to full-width hiragana. For example, "カイゴ" matches か at index 2.
            Yomi_Index = 10
            Do
                If "" = hs.名称カナ Then
                    Yomi_Index = 0
                    Exit Do
                End If

                If InStr(YomiKana(Yomi_Index), To全角ひらがな(Mid(hs.名称カナ, 1, 1))) > 0 Then
                    Exit Do
                Else
                    Yomi_Index -= 1
                End If
            Loop While Yomi_Index >= 1
            ' Entries with an empty kana name, or whose first character matches no group (such as
            ' "ン"), fall into group 11, which is shown as "その他".
            If Yomi_Index = 0 Then
                Yomi_Index = 11   '念のため
            End If

            Dim hList As Boolean = True
            If hs.有効フラグ <> HokengaiListOptionYuko Then hList = False
            If "" <> HokengaiListOptionBunrui AndAlso hs.分類 <> HokengaiListOptionBunrui Then hList = False
            ' Outside the 各種登録情報 tab, the first character of 介護保険サービス種類との関連 must be "1" when
            ' HokengaiListOptionSyurui99 is set, and "2" otherwise.
            If MajorNo <> en.タブボタン_番号.各種登録情報 Then
                If HokengaiListOptionSyurui99 Then
                    If "1" <> Mid(hs.介護保険サービス種類との関連, 1, 1) Then
                        hList = False
                    Else
                        ' In service-provision mode, a "1" entry also needs an FK_サービス事業者 equal to
                        ' the own office registered under key 99.
                        If Isサービス提供モード Then
                            'サービス提供モード時は介護保険単独サービスは自社のもの以外非表示
                            If "" = hs.FK_サービス事業者 OrElse
                            hs.FK_サービス事業者 <> mCashManager.認証適用後のサービス種類別自社FK_事業所List(99) Then
                                hList = False
                            End If
                        End If
                    End If
                Else
                    If "2" <> Mid(hs.介護保険サービス種類との関連, 1, 1) Then
                        hList = False   '保険外サービスタブ時
                    End If
                End If
            End If
            ' Counted before the kana-row filter, so the footer total stays the same whichever
            ' kana tab is selected.
            If hList Then
                HokengaiList全保険外サービス数 += 1
            End If
            ' For example, HokengaiListOptionYomi 3 keeps only entries in group 2 (か); group 11
            ' would need 12.
            If 1 < HokengaiListOptionYomi Then
                If Yomi_Index > 0 Then
                    If HokengaiListOptionYomi = 1 Or _
                    (HokengaiListOptionYomi) = Yomi_Index + 1 Then Else hList = False
                Else
                    hList = False
                End If
            End If
            If hList Then
                ' Headers are inserted the first time a group is met. The groups come out
                ' contiguous only when mHokengaiService is already ordered by kana.
                If 旧保険外サービスリストForm.chkコード順.Checked = False Then
                    If YomiKana_No(Yomi_Index) = False Then
                        Dim kugiriDm As New cデータ_登録_保険外サービス
                        Dim Yomi_Wk_Int As Integer
                        If HokengaiListOptionYomi = 1 Then
                            Yomi_Wk_Int = 1
                        Else
                            Yomi_Wk_Int = Yomi_Index
                        End If
                        ' With all rows shown, meeting a さ entry first inserts the あ, か and さ
                        ' headers in order, so the empty groups before it still get headers.
                        For tmpIndex = Yomi_Wk_Int To Yomi_Index
                            If YomiKana_No(tmpIndex) = False Then
                                YomiKana_No(tmpIndex) = True
                                Index += 1
                                kugiriDm = New cデータ_登録_保険外サービス
                                With kugiriDm
                                    .更新キー = vbTab & Mid("あかさたなはまやらわ", tmpIndex, 1) & "行"
                                End With
                                List(Index) = kugiriDm
                            End If
                        Next tmpIndex
                    End If
                End If
                Index += 1
                List(Index) = hs
            End If
        Next idx

        ' Code order uses no headers. The array is trimmed to the filled slots and sorted by
        ' 課金コード, with Array.Sort moving the records along with their keys.
        If 旧保険外サービスリストForm.chkコード順.Checked Then
            ReDim Preserve List(Index)
            Dim ksOp(UBound(List)) As String
            For i = 0 To List.Length - 1
                If List(i) Is Nothing Then Continue For

                If "" = List(i).課金コード Then
                    ksOp(i) = ""
                Else
                    ksOp(i) = List(i).課金コード
                End If
            Next i
            Array.Sort(ksOp, List)

        Else
            ' Headers for groups that had no entries are appended at the end, so all 11 groups
            ' appear when every row is shown.
            If 1 = HokengaiListOptionYomi Then
                For tmpIndex = 1 To YomiKana_No.Length - 1
                    If YomiKana_No(tmpIndex) = False Then
                        Index += 1
                        Dim kugiriDm As New cデータ_登録_保険外サービス
                        With kugiriDm
                            .更新キー = vbTab & Mid("あかさたなはまやらわ", tmpIndex, 1) & "行"
                        End With
                        List(Index) = kugiriDm
                    End If
                Next tmpIndex
            End If
        End If

        ReDim Preserve List(Index)    'トータルのList数確定
        Index = 0
        ' Walks backwards, counting records until a header and appending that count. For example,
        ' [あ行, A, B, か行, C] gives "か行 1件" and "あ行 2件", and a trailing empty header gets " 0件".
        For tmpIndex = UBound(List) To 0 Step -1
            If Mid(List(tmpIndex).更新キー, 1, 1) = vbTab Then
                CType(List(tmpIndex), cデータ_登録_保険外サービス).更新キー &= " " & CStr(Index) & "件"
                Index = 0
            Else
                Index += 1
            End If
        Next tmpIndex
        'ここからHokengaiListを作成する
        Dim no As Integer = 0

        ' HokengaiList is replaced by a fresh array of exactly the filled length, so it holds no
        ' Nothing slots.
        ReDim HokengaiList(List.Length - 1)
        For tmpIndex = 0 To List.Length - 1
            HokengaiList(no + tmpIndex) = List(tmpIndex)
        Next

    End Sub

    Private YomiHeader() As String = {"　", "あ", "か", "さ", "た", "な", "は", "ま", "や", "ら", "わ"}
    ''' <summary>
    ''' Paints the gradient caption band with a 2-pixel strip in the surface color along the bottom,
    ''' and places the column captions at x 2 and 90.
    ''' </summary>
    Public Sub 保険外サービスリスト_ヘッダ描画(sender As My3Dパネル, ByVal g As Graphics, i表面色 As Color)

        draw四角形_グラデーション(g, 0, 0, sender.Width, sender.Height, Color.FromArgb(212, 216, 220), Color.FromArgb(228, 230, 233))
        draw四角形_塗りつぶし(g, 0, sender.Height - 2, sender.Width, sender.Height, i表面色, i表面色, 1)
        draw文字列(g, 2, 4, "コード", Color.Black, "ＭＳ ゴシック", 9, True)
        draw文字列(g, 90, 4, "保険外サービス名称", Color.Black, "ＭＳ ゴシック", 9, True)

    End Sub
    ''' <summary>
    ''' Right-aligns the total with an 8-pixel margin by measuring the text first. For example, a
    ''' 240-pixel panel and 150-pixel text give x = 82.
    ''' </summary>
    Public Sub 保険外サービスリスト_フッタ描画(sender As My3Dパネル, ByVal g As Graphics, i表面色 As Color)

        draw四角形_塗りつぶし(g, _
                0, 0, _
                sender.Width, sender.Height, _
                i表面色, i表面色, 1)


        Dim Txt As String = ""
        '===========================================================================
        Dim ft As New Font("ＭＳ ゴシック", 9, FontStyle.Regular)
        Dim s As SizeF
        Txt = "全保険外サービス数：" & Format(HokengaiList全保険外サービス数, "##,##0") & "件"
        s = g.MeasureString(Txt, ft)
        draw文字列(g, sender.Width - CInt(s.Width) - 8, 4, Txt, Color.Black, ft)


        ' The Font is created on every paint, so it is disposed here.
        ft.Dispose()

    End Sub
End Module
