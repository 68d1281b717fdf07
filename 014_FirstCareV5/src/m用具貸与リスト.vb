' Builds and maintains a floating, owner-drawn list window of welfare equipment rental records
' taken from the mCashManager cache, filtered by validity, kind, provider and reading row. Filter
' options live in public module fields, each shadowed by an old copy, and isNeedRenew compares and
' then syncs them so each change causes one rebuild. Renew用具貸与リスト is the central path: it creates
' the form on first use through 用具貸与リスト_Init, rebuilds the filter combos, has make用具貸与リスト produce
' 用具貸与List (real records mixed with tab-keyed row headers), and pushes that into the name list.
' Disp行情報 paints each row by its position in 用具貸与List. Clicks pass through MyClicking, which
' records a pending key, and MyClick, which publishes it to mFirstCare_共通情報 and the client class,
' while キャッシュ自動更新 reacts to the cache's change flag.
Imports FCLib

Module m用具貸与リスト
    ''' <summary>
    ''' Selected reading row: 1 shows every row with headers, and any n above 1 shows only row n-1
    ''' (2 = あ行 up to 11 = わ行, 12 = その他).
    ''' </summary>
    Public 用具貸与ListOptionYomi As Integer = 1
    ''' <summary>
    ''' Each old… field holds the option value seen at the last isNeedRenew call, and comparing
    ''' against it is how changes are detected; -1 here makes the very first call report a change.
    ''' </summary>
    Private old用具貸与ListOptionYomi As Integer = -1
    Public 用具貸与ListOptionNengetu As Date = Nothing
    Private old用具貸与ListOptionNengetu As Date = Nothing

    ''' <summary>
    ''' True lists only records whose 有効フラグ is True and False lists only invalid ones; the 無効
    ''' checkbox sets it to the inverse of its check state.
    ''' </summary>
    Public 用具貸与ListOptionYuko As Boolean = True
    Private old用具貸与ListOptionYuko As Boolean = True
    ''' <summary>
    ''' Kind code filter as text, 1001 to 1013; empty means every kind.
    ''' </summary>
    Public 用具貸与ListOption種類 As String = ""
    Private old用具貸与ListOption種類 As String = ""
    ''' <summary>
    ''' Provider primary key filter; empty means every provider.
    ''' </summary>
    Public 用具貸与ListOption事業所 As String = ""
    Private old用具貸与ListOption事業所 As String = ""
    Public 用具貸与ListOptionSyurui99 As Boolean = True
    Private old用具貸与ListOptionSyurui99 As Boolean
    ''' <summary>
    ''' Holds Run.MajorNo at the last rebuild, so switching the main tab forces a rebuild.
    ''' </summary>
    Public 用具貸与ListOptionRunNo As Integer = 0
    Private old用具貸与ListOptionRunNo As Integer
    ''' <summary>
    ''' Holds the inverse of chkコード順 only for change detection; make用具貸与リスト reads the checkbox
    ''' directly.
    ''' </summary>
    Public 用具貸与ListOptionCodeJun As Boolean = True
    Private old用具貸与ListOptionCodeJun As Boolean

    ''' <summary>
    ''' Key accepted in MyClicking. Disp行情報 draws that row as pressed, and Renew用具貸与リスト moves it
    ''' into Selected福祉用具Key and then clears it.
    ''' </summary>
    Public Click用具貸与_内部キー As String
    Private YOMI_KANA As String = "　あかさたなはまやらわ"

    ''' <summary>
    ''' 用具貸与リストのキャッシュ.
    ''' </summary>
    ''' <remarks></remarks>
    Public 用具貸与List() As cデータ_登録_用具貸与
    ''' <summary>
    ''' 重複した利用者情報が含まれる場合があるので、実数カウント
    ''' </summary>
    ''' <remarks></remarks>
    Public 用具貸与List全用具貸与数 As Integer


    'リストの先頭部分(99 or よみがなのINDEX)に持たせる用の個別リスト.
    Public 優先用具貸与List() As List(Of cデータ_登録_用具貸与)


    ''' <summary>
    ''' 再帰呼び出しを防ぐフラグ
    ''' </summary>
    ''' <remarks></remarks>
    Private mIs再帰呼び出し回避 As Boolean = False

    ''' <summary>
    ''' Creates the list form on first call: sets its icon and tag, wires its events, and registers
    ''' it with Run's form list and show-callback list. On every call it rebuilds both filter combos
    ''' from the current cache.
    ''' </summary>
    Public Sub 用具貸与リスト_Init(ByVal cmb貸与品の種類 As ComboBox)
        If Run.用具貸与リストForm Is Nothing Then
            Run.用具貸与リストForm = New f用具貸与リスト
            Run.用具貸与リストForm.Icon = fc_.iアイコン関係.Getアイコン
            Run.用具貸与リストForm.Tag = en.XXリスト表示.福祉用具貸与リスト.ToString 'cDirectCastクラスでの分岐用.XXリスト or cBaseクラスで利用する.
            AddHandlerSub_用具貸与リストForm()
            'ListFormにも含める処理が必要.
            Run.XXリストForm_リスト.Add(Run.用具貸与リストForm)
            Run.XXリストForm_Show_リスト.Add(AddressOf Show用具貸与リスト)
        End If
        ' The argument is replaced by the form's own combo, which is why Renew用具貸与リスト can pass
        ' Nothing.
        cmb貸与品の種類 = Run.用具貸与リストForm.cmb貸与品の種類
        make貸与品の種類コンボ(cmb貸与品の種類)

        Dim cmb提供事業所 = Run.用具貸与リストForm.cmb提供事業所
        make提供事業所コンボ(cmb提供事業所)
    End Sub
    ''' <summary>
    ''' Thirteen kind names; the index is the kind code minus 1001.
    ''' </summary>
    Private ReadOnly Property 貸与品の種類() As String()
        Get
            Dim s() As String
            ReDim s(12)
            s(0) = "車いす"
            s(1) = "車いす付属品"
            s(2) = "特殊寝台"
            s(3) = "特殊寝台付属品"
            s(4) = "床ずれ防止用具"
            s(5) = "体位変換器"
            s(6) = "手すり"

            s(7) = "スロープ"
            s(8) = "歩行器"
            s(9) = "歩行補助つえ"
            s(10) = "徘徊感知機器"
            s(11) = "移動用リフト"
            s(12) = "自動排泄処理装置"

            Return s
        End Get
    End Property
    ''' <summary>
    ''' Converts the code and uses the offset into 貸与品の種類. For example, "1003" gives index 2, which
    ''' is 特殊寝台. Anything outside 1001 to 1013 returns "".
    ''' </summary>
    Public Function get貸与品の種類_名称(ByVal 貸与品の種類コード As String) As String
        Dim i As Integer = fc.ToInt(貸与品の種類コード, False)
        If 1001 <= i AndAlso i <= 1013 Then
            Return 貸与品の種類(i - 1001)
        End If
        Return ""
    End Function

    ''' <summary>
    ''' Lists only the kinds that occur in valid cache records, always in code order and not in the
    ''' order found, and keeps the user's previous choice where it still exists.
    ''' </summary>
    Private Sub make貸与品の種類コンボ(combo As System.Windows.Forms.ComboBox)
        ' The current choice is captured before Items.Clear wipes it.
        Dim rcd As cComboData = TryCast(combo.SelectedItem, cComboData)
        '--------------------------------------
        Dim all貸与品 As New cSqlString
        For i As Integer = 0 To mCashManager.m用具貸与List.Length - 1
            If mCashManager.m用具貸与List(i) IsNot Nothing AndAlso _
               mCashManager.m用具貸与List(i).有効フラグ Then
                all貸与品.Add(mCashManager.m用具貸与List(i).貸与品の種類, True, "", ",", "")
            End If
        Next
        ' The collected codes come back as one comma-joined string and are split into separate
        ' codes here.
        Dim lst() As String = Split(all貸与品.Text("", True, False), ",")
        '--------------------------------------
        '種類IDを文字からNoに変換して名前順でソートする.
        combo.Items.Clear()
        combo.Items.Add(New cComboData("(全ての貸与品の種類)", ""))

        Dim syu() As String = _
            { _
              "車いす", _
              "車いす付属品", _
              "特殊寝台", _
              "特殊寝台付属品", _
              "床ずれ防止用具", _
              "体位変換器", _
              "手すり", _
              "スロープ", _
              "歩行器", _
              "歩行補助つえ", _
              "徘徊感知機器", _
              "移動用リフト", _
              "自動排泄処理装置" _
            }
        Dim cd As cComboData
        ' The outer loop runs over code order 1001 to 1013 and the inner loop checks which codes
        ' are present. This is what sorts the combo by code, whatever order the cache had.
        For i As Integer = 0 To syu.Length - 1
            Dim no As Integer = 1001 + i
            For Each item As String In lst
                If 1001 <= fc.ToInt(item, False) AndAlso fc.ToInt(item, False) <= 1013 Then
                    If fc.ToInt(item, False) = no Then
                        cd = New cComboData(syu(i), item)
                        combo.Items.Add(cd)
                    End If
                End If
            Next
        Next
        '--------------------------------------
        If rcd IsNot Nothing Then
            For Each tmp_cd As cComboData In combo.Items
                If tmp_cd.内部キー = rcd.内部キー Then
                    combo.SelectedItem = tmp_cd
                    Exit For
                End If
            Next
        Else
            combo.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Lists the providers that appear in valid cache records and have a provider number, sorted by
    ''' the reading kept beside each ID, and restores the previous choice.
    ''' </summary>
    Private Sub make提供事業所コンボ(combo As System.Windows.Forms.ComboBox)
        Dim rcd As cComboData = TryCast(combo.SelectedItem, cComboData)
        '--------------------------------------
        Dim all事業所IDs As New cSqlString
        For i As Integer = 0 To mCashManager.m用具貸与List.Length - 1
            If mCashManager.m用具貸与List(i) IsNot Nothing AndAlso _
               mCashManager.m用具貸与List(i).有効フラグ Then
                Dim jigyosyo As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(mCashManager.m用具貸与List(i).FK_サービス事業者)
                ' Providers whose 事業所番号 is empty are skipped here and again when items are added.
                If "" <> jigyosyo.事業所番号 Then
                    all事業所IDs.Add(mCashManager.m用具貸与List(i).FK_サービス事業者, True, "'", ",", jigyosyo.名称_フリガナ)
                End If
            End If
        Next
        Dim lst() As String
        If all事業所IDs.IsEmpty Then
            lst = Nothing
        Else
            ' The readings are copied into lst, and Array.Sort then reorders all事業所IDs.List in
            ' step with those keys. The loop below therefore visits IDs in reading order.
            ReDim lst(UBound(all事業所IDs.ExtraList))
            For i As Integer = 0 To all事業所IDs.ExtraList.Length - 1
                lst(i) = all事業所IDs.ExtraList(i)
            Next
            '名前順でソートする.
            Array.Sort(Of String, String)(lst, all事業所IDs.List, New wソート_提供事業所コンボ用)
        End If
        '--------------------------------------
        combo.Items.Clear()
        combo.Items.Add(New cComboData("(全ての提供事業所)", ""))
        For Each id As String In all事業所IDs.List
            Dim jigyosyo As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(id)
            If "" = jigyosyo.事業所番号 Then
                Continue For
            End If
            ' Display text is GetKobetuMeisyo(17), and the key is the provider's primary key,
            ' which the filter compares against FK_サービス事業者.
            combo.Items.Add(New cComboData(jigyosyo.GetKobetuMeisyo(17), jigyosyo.PK_サービス事業者))
        Next
        If rcd IsNot Nothing Then
            For Each cd As cComboData In combo.Items
                If cd.内部キー = rcd.内部キー Then
                    combo.SelectedItem = cd
                    Exit For
                End If
            Next
        Else
            combo.SelectedIndex = 0
        End If
        ' A wider drop-down keeps long provider names readable while the combo itself stays
        ' narrow.
        combo.DropDownWidth = 300
    End Sub

    ''' <summary>
    ''' Orders provider readings: Nothing sorts before any string, and other values are compared
    ''' after normalisation by f_Adjustソート用_姓名.
    ''' </summary>
    Private Class wソート_提供事業所コンボ用
        Implements IComparer(Of String)

        Public Function Compare(ByVal x As String, ByVal y As String) As Integer Implements IComparer(Of String).Compare
            If x Is Nothing AndAlso y Is Nothing Then
                Return 0
            ElseIf x IsNot Nothing AndAlso y Is Nothing Then
                Return 1
            ElseIf x Is Nothing AndAlso y IsNot Nothing Then
                Return -1
            End If
            Dim strX As String = cCashComparer(Of String).f_Adjustソート用_姓名(x)
            Dim strY As String = cCashComparer(Of String).f_Adjustソート用_姓名(y)
            If (strX < strY) Then
                Return -1
            ElseIf (strX > strY) Then
                Return 1
            Else
                Return 0
            End If
        End Function
    End Class

    ''' <summary>
    ''' Shows or hides the list window after a forced rebuild, so the contents are current before it
    ''' appears. On its first visible show it sizes and places the window next to the main frame.
    ''' </summary>
    Public Sub Show用具貸与リスト(ByVal isVisible As Boolean, Optional ByVal is閉じるボタン有効 As Boolean = False)
        If Run.用具貸与リストForm Is Nothing Then
            Exit Sub
        End If
        '事前描画.
        Renew用具貸与リスト(, , , True)

        ' Controls are hidden while size, position and visibility change. Only some are shown
        ' again at the end, so the arrow buttons and chkコード順 stay hidden.
        With Run.用具貸与リストForm
            .MyBtnLeft.Visible = False
            .MyBtnRight.Visible = False
            .chk無効.Visible = False
            .chkコード順.Visible = False
            .cmb貸与品の種類.Visible = False
            .lbl貸与品の種類.Visible = False
            .MyNameList1.Visible = False

            .Is閉じるボタン有効 = is閉じるボタン有効

            .Visible = isVisible
            If Not isVisible Then
                ' A hidden window drops TopMost so it cannot sit over other windows while
                ' invisible.
                .TopMost = False
            Else
                .Icon = fc_.iアイコン関係.Getアイコン

                'フラグが未設定の場合にのみ.
                If Run.Is用具貸与リスト座標初期化済み = False Then
                    Run.Is用具貸与リスト座標初期化済み = True
                    .ClientSize = New Size(240, 631)
                    Dim xx As Point
                    With Run.メインフレームForm
                        xx.X = Math.Min(.Left + .Width + SystemInformation.FrameBorderSize.Width + Run.用具貸与リストForm.Width, My.Computer.Screen.WorkingArea.Left + My.Computer.Screen.WorkingArea.Width) - Run.用具貸与リストForm.Width
                        xx.Y = .Top + 70 - My.Computer.Screen.WorkingArea.Top
                    End With
                    .Location = xx
                End If
            End If
        End With

        ' The 無効 checkbox, kind combo, label and name list come back. Because chkコード順 stays
        ' hidden, its Click handler returns at once.
        With Run.用具貸与リストForm
            .chk無効.Visible = True
            .cmb貸与品の種類.Visible = True
            .lbl貸与品の種類.Visible = True

            .MyNameList1.Visible = True
        End With
    End Sub
    ''' <summary>
    ''' Paints one name-list row. Keys starting with a tab are reading-row headers made by
    ''' make用具貸与リスト; other rows are drawn from 用具貸与List at the same index, so that array must line
    ''' up one-to-one with the list.
    ''' </summary>
    Public Sub Disp行情報(ByVal sender As MyButton, ByVal Index As Integer, ByVal g As Graphics, ByVal Status As en.ボタン_表示状態, ByRef cd As FCLib.cComboData, ByRef isNoDisp As Boolean)
        isNoDisp = True
        With cd
            If vbTab = Mid(.内部キー, 1, 1) Then
                isNoDisp = True
                Dim tmp As String = Mid(.内部キー, 2)
                ' The last row's header key is a tab followed by just "行", because Mid of the
                ' ten-character row string at position 11 is empty, so it is shown as "その他".
                If "行" = Mid(tmp, 1, 1) Then
                    tmp = "その他" & Mid(tmp, 2)
                End If
                Dim miniYomi As String = ""
                ' The text is split at the first space into a label and a count. For example, "か行
                ' 3件" becomes "か行 " drawn bold at x 10 and " 3件" drawn at x 60.
                If 0 < InStr(tmp, " ") Then
                    miniYomi = Mid(tmp, InStr(tmp, " "))
                    tmp = Mid(tmp, 1, InStr(tmp, " "))
                End If
                fc.gグラフィック関係.draw四角形_グラデーション(g, _
                                          0, _
                                          0, _
                                          sender.Width, _
                                          sender.Height - 1, _
                                          Color.FromArgb(212, 216, 220), _
                                          Color.FromArgb(228, 230, 233) _
                                          )
                fc.gグラフィック関係.draw直線(g, _
                           0, _
                           sender.Height - 1, _
                           sender.Width, _
                           sender.Height - 1, _
                           Color.FromArgb(0, 153, 255), _
                           1)
                fc.gグラフィック関係.draw文字列(g, _
                                            10, _
                                            2, _
                                            tmp, _
                                            Color.Black, "ＭＳ ゴシック", 9, True)
                fc.gグラフィック関係.draw文字列(g, _
                                            60, _
                                            2, _
                                            miniYomi, _
                                            Color.Black, "ＭＳ ゴシック", 9, False)
            Else
                Dim row As cデータ_登録_用具貸与 = 用具貸与List(Index + 0)

                Dim stat As en.ボタン_表示状態 = Status
                ' The row matching the pending click key is drawn pressed even before the list's
                ' own selection moves.
                If Click用具貸与_内部キー = cd.内部キー Then
                    stat = en.ボタン_表示状態.押されている状態
                End If
                Dim bg_c As Color = Color.FromArgb(247, 250, 254), fg_c As Color = Color.Black
                Select Case stat
                    Case en.ボタン_表示状態.非表示
                    Case en.ボタン_表示状態.押されている状態
                        bg_c = Color.FromArgb(192, 192, 192)
                        fg_c = Color.White
                    Case en.ボタン_表示状態.マウスが上にある
                        bg_c = Color.FromArgb(225, 241, 253)
                End Select
                fc.gグラフィック関係.draw四角形_塗りつぶし(g, 0, 0, sender.Width, sender.Height, bg_c, bg_c, 1)

                Dim _x As Integer
                Dim _y As Integer = 2
                Dim _color As New Color
                _color = Color.Black
                Dim txt As String = row.商品名
                fc.gグラフィック関係.draw文字列(g, 2, _y, txt, _color, "ＭＳ ゴシック", 9, False)

                _x = 0
                Dim str1 As String = ""
                _color = Color.Black
                If Status <> en.ボタン_表示状態.押されている状態 Then
                    _color = Run.Get背景色と枠色(Run.MajorNo)
                End If
                fc.gグラフィック関係.draw文字列(g, _x, _y, str1, _color, "ＭＳ ゴシック", 9, False)
            End If
        End With
    End Sub

    '追加
    Public Sub AddHandlerSub_用具貸与リストForm()
        ' Wires the name list's click, click-veto and reading-selector events and every filter
        ' control to the handlers below; it is called once, when the form is created.
        AddHandler Run.用具貸与リストForm.MyNameList1._MyClicking, AddressOf 用具貸与リストForm_MyClicking
        AddHandler Run.用具貸与リストForm.MyNameList1._MyClick, AddressOf 用具貸与リストForm_MyClick

        AddHandler Run.用具貸与リストForm.MyNameList1._MySelectYomi, AddressOf 用具貸与リストForm_MySelectYomi

        AddHandler Run.用具貸与リストForm.chk無効.Click, AddressOf 用具貸与リストForm_無効_Click
        AddHandler Run.用具貸与リストForm.cmb貸与品の種類.SelectedIndexChanged, AddressOf 用具貸与リストForm_cmb分類_Click
        AddHandler Run.用具貸与リストForm.cmb提供事業所.SelectedIndexChanged, AddressOf 用具貸与リストForm_cmb提供事業所_Click
        AddHandler Run.用具貸与リストForm.chkコード順.Click, AddressOf 用具貸与リストForm_コード順_Click
    End Sub

    ''' <summary>
    ''' Veto step before a click takes effect. Header rows can never be selected, and otherwise the
    ''' client class decides; an accepted click stores the key for pressed drawing and for the next
    ''' rebuild.
    ''' </summary>
    Private Sub 用具貸与リストForm_MyClicking( _
    ByVal sender As MyButton, _
    ByRef isCancel As Boolean, _
    ByRef obj As cComboData, _
    ByRef クリック直前のObj As cComboData, ByRef クリックされようとしているObj As cComboData)

        If Run.クライアントClass Is Nothing Then
            Exit Sub
        End If

        If vbTab = Mid(クリックされようとしているObj.内部キー, 1, 1) Then
            isCancel = True
        Else

            '定型処理(クリックする項目を選択できるかどうか.)
            Run.クライアントClass.カテゴリ別共通リスト_Clicking(isCancel)
            If Not isCancel Then
                If obj IsNot Nothing Then
                    Click用具貸与_内部キー = obj.内部キー
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Publishes a clicked record as the shared selection and notifies the client class, but only
    ''' when the key actually changed.
    ''' </summary>
    Private Sub 用具貸与リストForm_MyClick(ByVal Index As Integer, ByRef obj As cComboData)
        If Run.クライアントClass Is Nothing Then
            Exit Sub
        End If

        '再帰呼び出しを回避
        If mIs再帰呼び出し回避 Then
            Exit Sub
        End If
        mIs再帰呼び出し回避 = True

        If mFirstCare_共通情報.Selected福祉用具Key <> obj.内部キー Then
            'このタイミングで強制的に書き込む.
            mFirstCare_共通情報.Selected福祉用具Key = obj.内部キー

            Run.クライアントClass.カテゴリ別共通リスト_Click(obj.内部キー)
        End If

        mIs再帰呼び出し回避 = False
    End Sub
    ''' <summary>
    ''' The selector index is stored as-is, so index 1 means all rows and n means row n-1; the
    ''' rebuild is forced.
    ''' </summary>
    Private Sub 用具貸与リストForm_MySelectYomi(ByVal Index As Integer)
        用具貸与ListOptionYomi = Index
        Renew用具貸与リスト(, , , True)
    End Sub

    Private m選択済_分類データ As cComboData

    ''' <summary>
    ''' Applies the kind filter when the selection changes. Hidden or empty combos are ignored, so
    ''' rebuilding the combo while hidden triggers nothing.
    ''' </summary>
    Private Sub 用具貸与リストForm_cmb分類_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim cmb As ComboBox = CType(sender, ComboBox)
        If cmb.Visible = False Or cmb.SelectedIndex < 0 Then
            Exit Sub
        End If
        '変数に格納.
        m選択済_分類データ = CType(cmb.SelectedItem, cComboData)

        ' The constant always selects case 0, so the filter value is the item's 内部キー.
        Const i内部キー As Integer = 0
        Select Case i内部キー
            Case 0 'cComboDataの内部キーであれば.
                Dim k As String = m選択済_分類データ.内部キー
                If k <> 用具貸与ListOption種類 Then
                    用具貸与ListOption種類 = k
                    Renew用具貸与リスト(, , , True)
                End If
        End Select
    End Sub

    Private m選択済_提供事業所データ As cComboData

    ''' <summary>
    ''' Same pattern for the provider filter: an empty key means every provider.
    ''' </summary>
    Private Sub 用具貸与リストForm_cmb提供事業所_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim cmb As ComboBox = CType(sender, ComboBox)
        If cmb.Visible = False Or cmb.SelectedIndex < 0 Then
            Exit Sub
        End If
        '変数に格納.
        m選択済_提供事業所データ = CType(cmb.SelectedItem, cComboData)

        Const i内部キー As Integer = 0
        Select Case i内部キー
            Case 0 'cComboDataの内部キーであれば.
                Dim k As String = m選択済_提供事業所データ.内部キー
                If k <> 用具貸与ListOption事業所 Then
                    用具貸与ListOption事業所 = k
                    Renew用具貸与リスト(, , , True)
                End If
        End Select
    End Sub


    ''' <summary>
    ''' Stores the inverse of the check state and forces a rebuild only on a real change;
    ''' make用具貸与リスト itself reads chkコード順.Checked.
    ''' </summary>
    Public Sub 用具貸与リストForm_コード順_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim obj As CheckBox = CType(sender, CheckBox)
        If obj.Visible = False Then
            Exit Sub
        End If
        Dim tmp用具貸与ListOption_コード順ソート As Boolean = Not obj.Checked
        If tmp用具貸与ListOption_コード順ソート <> 用具貸与ListOptionCodeJun Then
            用具貸与ListOptionCodeJun = tmp用具貸与ListOption_コード順ソート
            Renew用具貸与リスト(, , , True)
        End If
    End Sub

    ''' <summary>
    ''' A checked box means show invalid records. Since isNeedRenew does not compare
    ''' 用具貸与ListOptionYuko, the rebuild is forced here.
    ''' </summary>
    Private Sub 用具貸与リストForm_無効_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim obj As CheckBox = CType(sender, CheckBox)
        If obj.Visible = False Then
            Exit Sub
        End If
        Dim tmp用具貸与ListOptionYuko As Boolean = Not obj.Checked
        If tmp用具貸与ListOptionYuko <> 用具貸与ListOptionYuko Then
            用具貸与ListOptionYuko = tmp用具貸与ListOptionYuko
            Renew用具貸与リスト(, , , True)
            Return
        End If
    End Sub

#Region " 事業所リスト定型部分 "
    '----------------------------------------------------------------------------------
    '定型部分.


    ''' <summary>
    ''' キャッシュの値に応じてリストを更新する.
    ''' </summary>
    ''' <remarks></remarks>
    Public Function キャッシュ自動更新(ByVal isNoUpdate As Boolean) As Boolean
        ' Consumes the cache's change flag and updates the list accordingly. It returns True when
        ' the flag was 上書き or 追加, even if isNoUpdate suppressed the update.
        Dim is再描画 As Boolean = False

        Dim 更新状態 As en.キャッシュ更新状態 = mCashManager.IsCash更新あり_用具貸与
        ' The flag is reset before acting, so a later call does not repeat the work, including
        ' when isNoUpdate skips it.
        mCashManager.IsCash更新あり_用具貸与 = en.キャッシュ更新状態.更新なし
        Select Case 更新状態
            Case en.キャッシュ更新状態.上書き
                If Not isNoUpdate Then
                    Dim 元の数 As Integer = 用具貸与List.Length
                    make用具貸与リスト()
                    ' A different entry count means items were added or removed, so positions
                    ' shift and a full rebuild is needed.
                    If 元の数 <> 用具貸与List.Length Then
                        '数が異なる場合は完全再描画.
                        Renew用具貸与リスト(, , , True)
                    Else
                        Dim isやり直し As Boolean = False
                        Dim リストカウンタ As Integer = -1
                        ' With equal counts, the non-Nothing entries are compared position by
                        ' position with the list's keys; any mismatch means the order changed and
                        ' forces a rebuild.
                        For i As Integer = 0 To 用具貸与List.Length - 1
                            If 用具貸与List(i) Is Nothing Then
                                Continue For
                            End If
                            リストカウンタ += 1
                            If Not (Run.用具貸与リストForm Is Nothing) AndAlso _
                                リストカウンタ < Run.用具貸与リストForm.MyNameList1.MySelectList1.List.Count Then
                                If 用具貸与List(i).登録コード <> Run.用具貸与リストForm.MyNameList1.MySelectList1.List(リストカウンタ).内部キー Then
                                    isやり直し = True
                                    Exit For
                                End If
                            End If
                        Next
                        If isやり直し Then
                            Renew用具貸与リスト(, , , True)
                        Else
                            ' Same keys in the same order, so only the record objects are
                            ' refreshed and repainted.
                            Refresh用具貸与List()
                        End If
                    End If
                End If

                is再描画 = True
            Case en.キャッシュ更新状態.追加
                If Not isNoUpdate Then
                    Renew用具貸与リスト(, , , True)
                End If

                is再描画 = True
            Case Else
        End Select

        Return is再描画
    End Function
    ''' <summary>
    ''' Selects the row whose key matches and makes it the shared selection; if no row matches,
    ''' everything is unselected.
    ''' </summary>
    Public Sub Select用具貸与List(ByVal i用具貸与_更新キー As String)
        For i As Integer = 0 To Run.用具貸与リストForm.MyNameList1.MySelectList1.List.Count - 1
            Dim tmp As FCLib.cComboData = Run.用具貸与リストForm.MyNameList1.MySelectList1.List(i)
            If tmp.内部キー = i用具貸与_更新キー Then
                Run.用具貸与リストForm.MyNameList1.MySelectList1.ListIndex = i
                mFirstCare_共通情報.Selected福祉用具Key = i用具貸与_更新キー
                Exit Sub
            End If
        Next
        UnSelect用具貸与List()
    End Sub
    ''' <summary>
    ''' Clears the pending click key, the list's selection and the shared selected key together, so
    ''' none of them points at a stale row.
    ''' </summary>
    Public Sub UnSelect用具貸与List()
        Click用具貸与_内部キー = ""
        Run.用具貸与リストForm.MyNameList1.MySelectList1.ListIndex = -1
        mFirstCare_共通情報.Selected福祉用具Key = ""
    End Sub
    ''' <summary>
    ''' Swaps each entry for the cache's current object with the same 登録コード, then repaints without
    ''' changing rows.
    ''' </summary>
    Public Sub Refresh用具貸与List()
        For i As Integer = 0 To 用具貸与List.Length - 1
            If 用具貸与List(i) Is Nothing Then
                Continue For
            End If
            用具貸与List(i) = mCashManager.Get用具貸与情報(用具貸与List(i).登録コード)
        Next
        Run.用具貸与リストForm.MyNameList1.Refresh()
    End Sub
    ''' <summary>
    ''' 削除や新規追加された場合のみリストを再描画する.
    ''' それ以外の場合は個々のキャッシューデータを更新する.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub RenewCashAnd用具貸与List(Optional ByVal isRenew As Boolean = False)
        キャッシュ自動更新(isRenew)
        ' isRenew is passed to キャッシュ自動更新 as isNoUpdate. A forced call therefore only consumes the
        ' cache flag there and rebuilds fully here, while an unforced call takes the incremental
        ' path.
        If isRenew Then
            Renew用具貸与リスト(, , , isRenew)
        End If
    End Sub

    ''' <summary>
    ''' Central rebuild. It ensures the form exists, promotes a pending click to the shared
    ''' selection, returns early when nothing changed and the call is not forced, then rebuilds
    ''' 用具貸与List and writes it into the name list, either replacing everything or updating rows in
    ''' place.
    ''' </summary>
    Public Sub Renew用具貸与リスト( _
    Optional ByVal iMajorNo As en.タブボタン_番号 = en.タブボタン_番号.非初期化, _
    Optional ByVal iMinorNo As en.タブシート_番号 = en.タブシート_番号.非初期化, _
    Optional ByVal iPageNo As Integer = -1, _
    Optional ByVal isRenew As Boolean = False)
        用具貸与リスト_Init(Nothing)
        用具貸与ListOptionRunNo = Run.MajorNo
        If Click用具貸与_内部キー <> "" Then
            mFirstCare_共通情報.Selected福祉用具Key = Click用具貸与_内部キー
            Click用具貸与_内部キー = "" '初期化.
        End If

        If Run.用具貸与リストForm Is Nothing Then
            Exit Sub
        End If

        'リスト更新が不要な場合はreturn.
        If isNeedRenew(isRenew) = False Then
            Exit Sub
        End If

        'MyNameListをLock
        Dim nameList As MyNameList = Run.用具貸与リストForm.MyNameList1
        ' Reports a missing name list, and in debug builds also stops in the debugger.
        If nameList Is Nothing Then
            MsgBox("MyNameListのインスタンスがNothing")
            If fc._IsDebug Then
                Stop
            End If
        End If

        ' Negative tab or page values mean "leave unchanged", so the defaults keep Run's current
        ' numbers.
        If 0 <= CInt(iMajorNo) Then Run.MajorNo = iMajorNo
        If 0 <= CInt(iMinorNo) Then Run.MinorNo = iMinorNo
        If 0 <= iPageNo Then Run.PageNo = iPageNo

        With nameList
            Dim rc As cComboData
            '=====================================================
            '=====================================================
            'Listを表示する用のデータを作る.

            make用具貸与リスト()

            ' An empty list is treated like a forced rebuild, so rows are appended and the
            ' selection is restored below.
            If (.ListCount = 0) Or (isRenew) Then
                isRenew = True
                .ListClear()
            End If
            '並び順は異なるので、Renewは常時行う.
            '(Removeされた場合の位置の指定をしていない.)
            .BeginUpdate()
            Dim listItemCounter As Integer = 0
            Dim selectedListIndex As Integer = -1
            Dim iC As Integer = .ListCount

            ' Header pseudo-records pass through here too; their display text is built the same
            ' way, but Disp行情報 draws them specially.
            For Each k As cデータ_登録_用具貸与 In 用具貸与List
                If k Is Nothing Then
                    Continue For
                End If

                Dim tmpName As String = k.商品名

                Dim fc1__New As Color = Color.Black
                Dim fc2__New As Color = Run.Get背景色と枠色(Run.MajorNo)

                rc = New cComboData(" ", k.登録コード)
                rc.表示テキスト情報 = New List(Of cComboData.ComboTextItem)
                Dim rs As New cComboData.ComboTextItem
                rs.表示位置 = 2
                rs.表示色 = fc1__New
                ' Only the first 15 characters of the product name are put in the display text.
                rs.表示テキスト = " " & Mid(tmpName, 1, 15)
                rc.表示テキスト情報.Add(rs)

                '残り
                If (isRenew) Or (listItemCounter >= iC) Then
                    'リストに追加する場合は、以下の処理を行う.
                    .ListAdd(rc)

                Else
                    'リストを更新する場合は、以下の処理を行う.
                    .ListUpd(listItemCounter, rc)

                End If
                ' Records which position holds the shared selection, so it can be selected again
                ' after a full rebuild.
                If k.登録コード = mFirstCare_共通情報.Selected福祉用具Key Then

                    '選択肢を更新
                    selectedListIndex = listItemCounter
                End If
                listItemCounter += 1
            Next

            ' Trailing rows left over from a longer previous list are deleted from the end
            ' backwards, so the indices still to be deleted stay valid. For example, 20 old rows
            ' and 15 new rows delete indices 19 down to 15; with equal counts the loop runs zero
            ' times.
            If (UBound(用具貸与List) - 1) < .ListCount Then
                '要素の数が減った場合(検索結果が表示されている時に新規追加ボタンが押された場合行う.)
                For i As Integer = .ListCount - 1 To listItemCounter Step -1
                    .ListDel(i)
                Next
            Else
                '要素の数が変わらない場合、あるいは増えた場合
            End If
            .EndUpdate()
            'リストを更新する場合は、上記関数にてindexの位置を捜し、
            'それに該当する位置にアイテムのインデックスを設定する.
            '↓
            If isRenew Then
                ' The selection is set only after a full rebuild; in-place updates keep the list's
                ' own index.
                If selectedListIndex >= 0 Then
                    .ListIndex = selectedListIndex
                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' Returns True when forced or when the reading row, kind, provider, order, month or main tab
    ''' differs from the old copy, then copies every current option into its old copy. Each change
    ''' therefore yields exactly one True.
    ''' </summary>
    Private Function isNeedRenew(ByVal isRenew As Boolean) As Boolean
        Dim r As Boolean = False
        If isRenew Then
            r = True
            '=======================================================================
        End If
        If _
        (用具貸与ListOptionYomi <> old用具貸与ListOptionYomi) OrElse _
        (用具貸与ListOption種類 <> old用具貸与ListOption種類) OrElse _
        (用具貸与ListOption事業所 <> old用具貸与ListOption事業所) OrElse _
            (用具貸与ListOptionCodeJun <> old用具貸与ListOptionCodeJun) OrElse _
        (用具貸与ListOptionNengetu <> old用具貸与ListOptionNengetu) OrElse _
        (用具貸与ListOptionRunNo <> old用具貸与ListOptionRunNo) _
        Then
            r = True
        End If

        old用具貸与ListOptionYomi = 用具貸与ListOptionYomi
        old用具貸与ListOption種類 = 用具貸与ListOption種類
        old用具貸与ListOption事業所 = 用具貸与ListOption事業所
        old用具貸与ListOptionCodeJun = 用具貸与ListOptionCodeJun
        old用具貸与ListOptionNengetu = 用具貸与ListOptionNengetu
        old用具貸与ListOptionYuko = 用具貸与ListOptionYuko
        old用具貸与ListOptionRunNo = 用具貸与ListOptionRunNo

        Return r
    End Function
    ''' <summary>
    ''' Fills 用具貸与List from the cache. It sorts each record into a reading row, applies the filters,
    ''' counts the visible records, and either sorts by 登録コード or inserts tab-keyed header records
    ''' before each row's items, with per-row counts.
    ''' </summary>
    Private Sub make用具貸与リスト()
        Dim j As Integer
        ' Room for every cache entry plus spare slots; option 1 needs up to 11 headers, one per
        ' row.
        Dim s(UBound(mCashManager.m用具貸与List) + 2) As cデータ_登録_用具貸与
        If 1 = 用具貸与ListOptionYomi Then
            ReDim s(UBound(mCashManager.m用具貸与List) + 11)
        End If
        Dim iC As Integer = -1

        ' iDEF(n) becomes True once the header for row n (1 = あ to 11 = その他) has been emitted, so
        ' each header appears only once.
        Dim iDEF(11) As Boolean '<--(行)の描画をフラグで制御.
        iDEF(0) = False
        iDEF(1) = False
        iDEF(2) = False
        iDEF(3) = False
        iDEF(4) = False
        iDEF(5) = False
        iDEF(6) = False
        iDEF(7) = False
        iDEF(8) = False
        iDEF(9) = False
        iDEF(10) = False
        iDEF(11) = False

        ' Row n's initial hiragana, including voiced forms; index 0 is empty and is never
        ' searched.
        Dim 頭文字() As String = New String() _
        {"", _
        "あいうえお", _
        "かきくけこがぎぐげご", _
        "さしすせそざじずぜぞ", _
        "たちつてとだぢづでど", _
        "なにぬねの", _
        "はひふへほばびぶべぼぱぴぷぺぽ", _
        "まみむめも", _
        "やゆよ", _
        "らりるれろ", _
        "わ"}

        用具貸与List全用具貸与数 = 0

        Dim iYomiLineNo As Integer = 0
        For i As Integer = 0 To mCashManager.m用具貸与List.Length - 1
            Dim itm As cデータ_登録_用具貸与 = mCashManager.m用具貸与List(i)
            If itm Is Nothing Then
                Continue For
            End If
            ' Rows are searched from わ down to あ. The first kana, converted to full-width
            ' hiragana, picks the row. For example, "ガ" gives "が", which is found in row 2. An
            ' empty reading or an unmatched character such as "ン" ends at 0, which becomes row 11,
            ' その他.
            iYomiLineNo = 10
            Do
                If "" = itm.商品名_カナ Then
                    iYomiLineNo = 0
                    Exit Do
                End If
                If 0 < InStr(頭文字(iYomiLineNo), fc.s文字関係.To全角ひらがな(Mid(itm.商品名_カナ, 1, 1))) Then
                    Exit Do
                End If
                iYomiLineNo -= 1
            Loop While 0 < iYomiLineNo

            If iYomiLineNo = 0 Then
                iYomiLineNo = 11
            End If

            Dim isDisp As Boolean = True
            '種類が事業所のサービス事業所と異なる場合は表示しない.
            If en.タブシート_番号.提供サービス計画書_福祉用具 = Run.MinorNo Then
                ' On the 福祉用具 plan tab, only records supplied by the user's own provider are
                ' listed.
                If itm.FK_サービス事業者 <> mCashManager.Get自社情報.自己_PK_事業所_17 Then
                    isDisp = False
                End If
            End If
            ' Validity, kind and provider filters all have to pass. The total counted just below
            ' is taken before the reading-row filter, so the footer shows the count across all
            ' rows.
            If itm.有効フラグ <> 用具貸与ListOptionYuko Then
                isDisp = False
            End If
            If "" <> 用具貸与ListOption種類 Then
                If itm.貸与品の種類 <> 用具貸与ListOption種類 Then
                    isDisp = False
                End If
            End If
            If "" <> 用具貸与ListOption事業所 Then
                If itm.FK_サービス事業者 <> 用具貸与ListOption事業所 Then
                    isDisp = False
                End If
            End If

            If isDisp Then
                用具貸与List全用具貸与数 += 1
            End If

            If 1 < 用具貸与ListOptionYomi Then
                '事業所よみがな(頭文字-頭文字の子音)
                If 0 < iYomiLineNo AndAlso _
                   (用具貸与ListOptionYomi = 1 Or _
                   iYomiLineNo = 用具貸与ListOptionYomi - 1) Then
                Else
                    ' With a specific row selected, records from every other row are dropped.
                    isDisp = False
                End If
            End If

            If isDisp Then
                ' Headers exist only in reading order; code order gets none.
                If Run.用具貸与リストForm.chkコード順.Checked = False Then
                    If iDEF(iYomiLineNo) = False Then
                        Dim itm1 As New cデータ_登録_用具貸与
                        Dim 開始行 As Integer = 1
                        If 1 = 用具貸与ListOptionYomi Then
                            開始行 = 1
                        Else
                            開始行 = iYomiLineNo
                        End If
                        ' With option 1, reaching row j emits headers for every earlier row not
                        ' yet emitted, so empty rows before it still get a header with a count of
                        ' 0. With a single row selected, only that row's header is added.
                        For j = 開始行 To iYomiLineNo
                            If iDEF(j) = False Then
                                iDEF(j) = True
                                iC += 1
                                itm1 = New cデータ_登録_用具貸与
                                With itm1
                                    ' The header key is a tab, the row's kana and "行"; row 11 gets
                                    ' an empty kana. The count is appended later.
                                    .登録コード = vbTab & Mid("あかさたなはまやらわ", j, 1) & "行"
                                End With
                                s(iC) = itm1
                            End If
                        Next
                    End If
                End If
                iC += 1
                s(iC) = itm
            End If

        Next

        If Run.用具貸与リストForm.chkコード順.Checked Then
            ReDim Preserve s(0 To iC)
            Dim vskey(UBound(s)) As String
            For i As Integer = 0 To s.Length - 1
                If s(i) Is Nothing Then
                    Continue For
                End If
                If "" = s(i).登録コード Then
                    vskey(i) = ""
                Else
                    vskey(i) = s(i).登録コード
                End If
            Next
            ' Array.Sort reorders the records in step with their 登録コード keys.
            Array.Sort(Of String, cデータ_登録_用具貸与)(vskey, s)
        Else
            If 1 = 用具貸与ListOptionYomi Then
                ' Rows never reached get their headers appended at the end, so all eleven appear
                ' in order with 0 件.
                For i As Integer = 1 To iDEF.Length - 1
                    If iDEF(i) = False Then
                        iC += 1
                        Dim itm1 As New cデータ_登録_用具貸与
                        With itm1
                            .登録コード = vbTab & Mid("あかさたなはまやらわ", i, 1) & "行"
                        End With
                        s(iC) = itm1
                    End If
                Next
            End If
        End If
        ' Trims the unused spare slots, so the array holds no Nothing entries.
        ReDim Preserve s(0 To iC)

        '各行の件数を行見出しに付ける.
        iC = 0
        ' Walks backwards, counting the records since the last header and appending the count to
        ' each header. For example, [あ行, A, B, か行, C] gives "か行 1件" and "あ行 2件".
        For i As Integer = UBound(s) To 0 Step -1
            If Mid(s(i).登録コード, 1, 1) = vbTab Then
                s(i).登録コード = s(i).登録コード & " " & CStr(iC) & "件"
                iC = 0
            Else
                iC = iC + 1
            End If
        Next

        Dim count As Integer = 0
        ReDim 用具貸与List(0 To s.Length - 1)


        ' Copies into a fresh 用具貸与List; count is always 0, so the indices match one-to-one.
        For i As Integer = 0 To s.Length - 1
            用具貸与List(count + i) = s(i)
        Next
    End Sub

    ''' <summary>
    ''' Header panel: a grey gradient, a two-pixel bottom strip in the surface colour, and a bold
    ''' column title.
    ''' </summary>
    Public Sub 用具貸与リスト_ヘッダ描画(sender As My3Dパネル, g As Graphics, i表面色 As Color)
        fc.gグラフィック関係.draw四角形_グラデーション(g, _
                                  0, _
                                  0, _
                                  sender.Width, _
                                  sender.Height, _
                                  Color.FromArgb(212, 216, 220), _
                                  Color.FromArgb(228, 230, 233) _
                                  )
        fc.gグラフィック関係.draw四角形_塗りつぶし(g, 0, sender.Height - 2, sender.Width, sender.Height, i表面色, i表面色, 1)

        fc.gグラフィック関係.draw文字列(g, _
                       2, _
                       4, _
                       "用具貸与名称", _
                       Color.Black, "ＭＳ ゴシック", 9, True)
    End Sub

    ''' <summary>
    ''' Footer panel: the total of filtered records, right-aligned with an 8-pixel margin using the
    ''' measured text width; the font is disposed after drawing.
    ''' </summary>
    Public Sub 用具貸与リスト_フッタ描画(sender As My3Dパネル, g As Graphics, i表面色 As Color)
        fc.gグラフィック関係.draw四角形_塗りつぶし(g, 0, 0, sender.Width, sender.Height, i表面色, i表面色, 1)

        Dim strA As String = ""
        Dim _font1 As New Font("ＭＳ ゴシック", 9, FontStyle.Regular)

        Dim _size0 As New SizeF
        ' The "##,##0" format groups thousands, so 1234 is shown as "1,234件".
        strA = "全用具貸与数：" & Format(用具貸与List全用具貸与数, "##,##0") & "件"
        _size0 = g.MeasureString(strA, _font1)
        fc.gグラフィック関係.draw文字列(g, sender.Width - CInt(_size0.Width) - 8, 4, strA, Color.Black, _font1)

        _font1.Dispose()
    End Sub

#End Region

End Module
