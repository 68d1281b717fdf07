''' <summary>
''' Drives a monthly schedule screen that keeps one record per day and a few free-text memo records
''' for the selected month, loads them from the schedule table, lets the user edit them inline and
''' writes back only the changed ones. Run.PageNo picks the mode: on page 2 the records belong to
''' the logged-in staff member, have only two memo slots and carry a publication mode; otherwise
''' they are rows with no staff code, and on page 0 only administrators may select a day. Choosing a
''' month calls create予定表 and then show予定表_月間と日付ごとの行. Click handlers position one shared editor
''' textbox over the clicked row, and the TextChanged and radio handlers write into the array slot
''' named by mクリック日付_行Index. InvokeSaveData runs dbUpdateProc under a lock, then clears the change
''' flags.
''' </summary>
Public Class c予定表_事業所と自己行動
    Inherits c画面_基本

    Private クライアントForm As fOrg_V4_日常業務_予定表_事業所と自己行動
    Private mData As cデータ_予定表
    Private m対象年月_1日 As Date '共通


    ''開始 (月単位編集) 日数
    Private m日付別_予定表データ(31) As cデータ_予定表
    ''' <summary>
    ''' Stays at -1 after a month is loaded, until a day is clicked. Every edit handler checks for 1
    ''' or more, so edits made before a day is chosen are dropped.
    ''' </summary>
    Private mクリック日付_行Index As Integer '日付。クリックした時に選択された一日の行インデックス。(1～)

    ''開始 (月単位編集) 日数
    ''' <summary>
    ''' ５個を固定で使う
    ''' </summary>
    ''' <remarks></remarks>
    Private m月間_予定表データ(4) As cデータ_予定表
    ''終了 (月単位編集) 

    Public Overrides Function Getデータ_基本() As cデータ_基本
        Return mData
    End Function
    Public Overrides Function Getフォーム_クライアント() As System.Windows.Forms.Form
        Return クライアントForm
    End Function
    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub

    Public Overrides Function IsDataOK(isNew As Boolean) As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Set while the month combo's previous selection is put back, so that re-selection does not
    ''' reload the month.
    ''' </summary>
    Private mIsCmbイベント無視 As Boolean
    ''' <summary>
    ''' Set while show fills the memo textboxes, so that loading text does not mark records as
    ''' changed.
    ''' </summary>
    Private mIs_txt月間予定表TextChangedイベント無視 As Boolean = False

    Public Sub New()
        ' Reads Run.PageNo, which decides every mode-dependent branch in this class.
        FCLib.PropIni.画面_予定表_前回表示していたページ番号 = Run.PageNo '内部的にアルゴリズム等しいのでこれを使う

        クライアントForm = New FirstCareV5.fOrg_V4_日常業務_予定表_事業所と自己行動

        Dim list As System.Collections.Generic.List(Of cItemData) = CreateControlList()
        mData = New FirstCareV5.cデータ_予定表(list, "")
        mData.更新キー = Guid.NewGuid.ToString '新規

        With クライアントForm
            If Run.PageNo = 2 Then
                .lbl予定内容1.Text = "自己行動予定内容"
                .lbl予定内容2.Text = .lbl予定内容1.Text
                Const co As Integer = 2
                ' co - 1 = 1 gives indices 0 and 1, so create予定表 and show both handle only two
                ' memo records.
                ReDim m月間_予定表データ(co - 1)
                .grp月間予定表.Text = "【ｍｅｍｏ 当月個人用】"

                'フォームデザイン.大きさ調整。どうも見えていないものは、codeモードじゃデザインできないらしい
                .txtお知らせ1.Parent.Controls.Remove(.txtお知らせ3)
                ' On page 2 memo boxes 3 to 5 are taken off the form, and their TextChanged
                ' handlers are never attached.
                .txtお知らせ1.Parent.Controls.Remove(.txtお知らせ4)
                .txtお知らせ1.Parent.Controls.Remove(.txtお知らせ5)
                .txtお知らせ1.Width = 453
                .txtお知らせ2.Width = .txtお知らせ1.Width
                ' Places box 2 two pixels right of box 1. With width 453, it starts at box 1's
                ' Left + 455.
                .txtお知らせ2.Left = .txtお知らせ1.Left + .txtお知らせ1.Width + 2
            Else
                ' Hides the publication radio group, which is used only on page 2.
                .radio公開する.Parent.Visible = False
            End If

            c統計情報.MakeCombo基準年月(.cmb表示対象月, FCLib.fc.d日付関係.西暦YM_Int(FCLib.fc.d日付関係.当日(False)), Nothing)
            .cmb表示対象月.DropDownHeight = 92 '4行表示

            If .cmb表示対象月.SelectedItem IsNot Nothing Then
                ' Reads the first day of the initially selected month from the combo item's key.
                m対象年月_1日 = FCLib.DateJp.CDate(DirectCast(.cmb表示対象月.SelectedItem, FCLib.cComboData).内部キー)
                ' Called directly because addHandler_Sub runs only at the end of the constructor,
                ' so the combo's selection events have no handler yet.
                Me.クライアントForm_cmb表示対象月Click(.cmb表示対象月, EventArgs.Empty)
            End If
            .txt内容入力行.Visible = False
            If Run.PageNo = 2 Then
                .txt内容入力行.Width = 340
            Else
                .txt内容入力行.Width = 382
            End If
            .btn色変更.Visible = False
        End With

        Run.クライアントForm = クライアントForm
        ' The wait cursor set next is restored in クライアントForm_Myプログラム開始.
        Run.クライアントFormLoadCompeted = True '画面で直接初期データを読み込む
        クライアントForm.Cursor = Cursors.WaitCursor
        addHandler_Sub()
    End Sub
    Private Sub addHandler_Sub()
        With クライアントForm
            ' Both date lists use three events. Clicking runs first and can cancel the selection;
            ' Click opens the inline editor; DoubleClick is acted on only on page 2.
            AddHandler .cmb表示対象月.SelectedIndexChanged, AddressOf クライアントForm_cmb表示対象月Click
            AddHandler .lst日付_15日まで._MyListClicking, AddressOf クライアントForm_lst日付_15日までClicking
            AddHandler .lst日付_16日以降._MyListClicking, AddressOf クライアントForm_lst日付_16日以降Clicking


            AddHandler .lst日付_15日まで._MyListDoubleClick, AddressOf クライアントForm_lst日付_15日までDoubleClick
            AddHandler .lst日付_16日以降._MyListDoubleClick, AddressOf クライアントForm_lst日付_16日以降DoubleClick

            AddHandler .lst日付_15日まで._MyListClick, AddressOf クライアントForm_lst日付_15日までClick
            AddHandler .lst日付_16日以降._MyListClick, AddressOf クライアントForm_lst日付_16日からClick

            ' Every colour radio shares one handler, which applies the colour through the hidden
            ' 色変更 button's logic.
            AddHandler .radio黒色.CheckedChanged, AddressOf クライアントForm_色Click
            AddHandler .radio青色.CheckedChanged, AddressOf クライアントForm_色Click
            AddHandler .radio緑色.CheckedChanged, AddressOf クライアントForm_色Click
            AddHandler .radio赤色.CheckedChanged, AddressOf クライアントForm_色Click
            AddHandler .btn色変更.Click, AddressOf クライアントForm_btn色変更Click
            AddHandler .txt内容入力行.TextChanged, AddressOf クライアントForm_txt内容入力行TextChanged

            AddHandler .txtお知らせ1.TextChanged, AddressOf クライアントForm_txt月間予定表TextChanged
            AddHandler .txtお知らせ2.TextChanged, AddressOf クライアントForm_txt月間予定表TextChanged

            If Run.PageNo = 2 Then
                '公開モード
                AddHandler .radio公開する.CheckedChanged, AddressOf クライアントForm_radio公開モード関係Click
                AddHandler .radio指定グループ限定.CheckedChanged, AddressOf クライアントForm_radio公開モード関係Click
                AddHandler .radio非公開.CheckedChanged, AddressOf クライアントForm_radio公開モード関係Click
            Else
                AddHandler .txtお知らせ3.TextChanged, AddressOf クライアントForm_txt月間予定表TextChanged
                AddHandler .txtお知らせ4.TextChanged, AddressOf クライアントForm_txt月間予定表TextChanged
                AddHandler .txtお知らせ5.TextChanged, AddressOf クライアントForm_txt月間予定表TextChanged
            End If
        End With
    End Sub

#Region "★メニューからの操作"

    Public Overrides Sub クライアントForm_Myプログラム開始()
        クライアントForm.Cursor = Cursors.Default
        クライアントForm.PictureBox1.Focus()
    End Sub

    ''' <summary>
    ''' Loads and shows the month picked in the combo. If edits are pending, it first asks
    ''' カテゴリ別共通リスト_Clicking; when that cancels, the combo is set back to the month still shown and
    ''' nothing reloads.
    ''' </summary>
    Private Sub クライアントForm_cmb表示対象月Click(sender As Object, e As EventArgs)
        If mIsCmbイベント無視 Then Exit Sub
        Dim d As Date = FCLib.DateJp.CDate(DirectCast(DirectCast(sender, ComboBox).SelectedItem, FCLib.cComboData).内部キー)

        If Me.IsUpdate Then
            Dim isCancel As Boolean = False
            カテゴリ別共通リスト_Clicking(isCancel)
            If isCancel Then
                mIsCmbイベント無視 = True
                Dim iCombo As FCLib.cComboData
                For Each iCombo In Me.クライアントForm.cmb表示対象月.Items
                    ' Finds the combo item for m対象年月_1日, which still holds the month on screen
                    ' because it is updated only after a successful reload below.
                    If m対象年月_1日 = FCLib.DateJp.CDate(iCombo.内部キー) Then
                        クライアントForm.cmb表示対象月.SelectedItem = iCombo
                        Exit For
                    End If
                Next
                mIsCmbイベント無視 = False
                Exit Sub
            End If
        End If

        ' Builds the records before show, because show reads every day slot and memo slot.
        create予定表(d)
        m対象年月_1日 = d
        show予定表_月間と日付ごとの行(d)

        クライアントForm.txt内容入力行.Visible = False '重要 date設定したときに呼ばれるから
        ''終了 (月単位編集) 

        Me.IsUpdate = False '内部でTrue

    End Sub


    ''' <summary>
    ''' After dbUpdateProc succeeds, clears Is更新あり and sets IsDBLoad on each changed record.
    ''' edit一日分の行 shows content when either flag is set, so saved rows keep their text.
    ''' </summary>
    Public Overrides Function InvokeSaveData(isNew As Boolean) As Boolean
        Dim rtn As Boolean = False
        If FCLib.fc.AdoObj_Upd.LockありのDB更新(AddressOf dbUpdateProc) Then
            Dim wData As cデータ_予定表
            ''開始 (月単位編集) 
            For Each wData In m日付別_予定表データ
                If wData IsNot Nothing Then
                    If wData.Is更新あり Then
                        wData.Is更新あり = False
                        wData.IsDBLoad = True
                    End If
                End If
            Next
            Dim wData2 As cデータ_予定表
            For Each wData2 In m月間_予定表データ
                If wData2 IsNot Nothing Then
                    If wData2.Is更新あり Then
                        wData2.Is更新あり = False
                        wData2.IsDBLoad = True
                    End If
                End If
            Next
            ''終了 (月単位編集) 
            Me.IsUpdate = False

            rtn = True

        End If
        Return rtn
    End Function
    ''' <summary>
    ''' Splits changed day and memo records into new ones and existing ones. Existing rows are
    ''' updated by matching 更新キー, and new rows are appended. 内容 is encoded only while it is written,
    ''' then restored, so the in-memory record keeps plain text for display.
    ''' </summary>
    Private Function dbUpdateProc(adoObj As FCLib.cAdo) As Boolean
        Dim rtn As Boolean = False
        Dim buf追加されたレコード一覧 As New System.Collections.Generic.List(Of cデータ_予定表)
        Dim buf既存レコード一覧 As New System.Collections.Generic.List(Of cデータ_予定表)
        Dim make更新キーFilterObj As New FCLib.cSqlString
        Dim data As FirstCareV5.cデータ_予定表
        Dim i As Integer

        For i = 1 To 31
            data = m日付別_予定表データ(i)
            If data IsNot Nothing Then
                With data
                    If .Is更新あり Then
                        If .Is新規 Then
                            buf追加されたレコード一覧.Add(data)
                        Else
                            ' Collects the keys of existing changed records into the filter that
                            ' the SelectUpdate loop below uses.
                            make更新キーFilterObj.Add(.更新キー, True, "'", ",", "")
                            buf既存レコード一覧.Add(data)
                        End If
                    End If
                End With
            End If
        Next
        ''開始 (月単位編集) 
        For Each data In m月間_予定表データ
            If data IsNot Nothing Then
                With data
                    If .Is更新あり Then
                        If .Is新規 Then
                            buf追加されたレコード一覧.Add(data)
                        Else
                            make更新キーFilterObj.Add(.更新キー, True, "'", ",", "")
                            buf既存レコード一覧.Add(data)
                        End If
                    End If
                End With
            End If
        Next
        ''終了 (月単位編集) 
        Dim adoRow As FCLib.cAdo


        Dim 更新data As FirstCareV5.cデータ_予定表
        Dim laid_Name As String
        '既存を更新する
        For Each adoRow In New FCLib.SelectUpdate(cデータ_予定表._TBL名,
                                               make更新キーFilterObj.Text("更新キー", False, False),
                                               adoObj)

            For Each 更新data In buf既存レコード一覧
                With adoRow
                    ' Pairs each fetched row with the buffered record that has the same 更新キー. Exit
                    ' For stops at the first match.
                    If 更新data.更新キー = .GetString("更新キー") Then

                        laid_Name = 更新data.内容
                        更新data.内容 = FCLib.fc.s文字関係.EncodeChar(laid_Name, True)
                        更新data.Saveデータ(adoRow)
                        更新data.内容 = laid_Name

                        Exit For
                    End If

                End With

            Next

        Next
        Dim adoObj2 As FCLib.cAdo
        Dim data2 As FirstCareV5.cデータ_予定表
        If 0 < buf追加されたレコード一覧.Count Then
            adoObj2 = adoObj
            adoObj2.GetRs_Update(cデータ_予定表._TBL名, "")
            For Each data2 In buf追加されたレコード一覧
                adoObj2.Append()
                ' A new record with an empty key gets a fresh GUID before it is written, so it can
                ' be found by key on later saves.
                If "" = data2.更新キー Then data2.更新キー = Guid.NewGuid.ToString '新規
                laid_Name = data2.内容
                data2.内容 = FCLib.fc.s文字関係.EncodeChar(laid_Name, True)
                data2.Saveデータ(adoObj)
                data2.内容 = laid_Name
            Next
            adoObj2 = Nothing
        End If
        rtn = True
        Return rtn

    End Function

    Public Overrides Sub Click_削除ボタン(sender As Object, e As EventArgs)
        MyBase.Click_削除ボタン(sender, e)
    End Sub

#End Region 'メニューからの操作

#Region "いわゆる work"

    ''' <summary>
    ''' Formats a day as a two-character day number, 日 and the weekday text. Day 5 becomes " 5日"
    ''' followed by the weekday, because Right(" 5", 2) keeps the padding space. It also picks the
    ''' text colour: holidays are tested first, so a Saturday holiday is red rather than blue.
    ''' </summary>
    Private Sub edit日付と曜日(i年月日 As Date, ByRef o日付と曜日 As String, ByRef o色 As System.Drawing.Color)

        o日付と曜日 = Right(" " & FCLib.fc.d日付関係.日付D_Int(i年月日), 2) & "日" & FCLib.fc.d日付関係.曜日_カッコつき1文字(i年月日)

        '開始 (色関係) 
        o色 = Drawing.Color.Black
        If mCashManager.Holiday.IsHoliday(i年月日) Then
            o色 = Drawing.Color.FromArgb(192, 0, 0) '赤
        ElseIf 0 < InStr(FCLib.fc.d日付関係.曜日_カッコつき1文字(i年月日), "日") Then
            o色 = Drawing.Color.FromArgb(192, 0, 0) '赤
        ElseIf 0 < InStr(FCLib.fc.d日付関係.曜日_カッコつき1文字(i年月日), "土") Then
            o色 = Drawing.Color.Blue
        End If
        '終了 (色関係)
    End Sub

    ''' <summary>
    ''' Builds one list row keyed by the day number: a date column, the content column and, on page
    ''' 2, a publication column. Content appears only when the record was loaded or edited, cut to
    ''' 56 half-width characters, or 50 on page 2 to leave room for that column.
    ''' </summary>
    Private Function edit一日分の行(item As cデータ_予定表) As FCLib.cComboData
        Dim ido As Integer
        ido = FCLib.fc.d日付関係.日付D_Int(item.対象年月日)
        Dim rtn As New FCLib.cComboData("", CStr(ido))

        Dim temp As String
        Dim MaxLen As Integer
        Dim w_color As System.Drawing.Color

        '開始 (色関係) 
        Dim ymd As Date = item.対象年月日
        temp = ""
        w_color = Drawing.Color.Black
        edit日付と曜日(ymd, temp, w_color)
        rtn._MyAddItem(temp, True, w_color, 2)

        MaxLen = 56
        If Run.PageNo = 2 Then MaxLen = 50

        w_color = Drawing.Color.Black
        If item.IsDBLoad OrElse item.Is更新あり Then

            '開始 (色関係) 
            If "赤" = item.色 Then
                w_color = Drawing.Color.FromArgb(192, 0, 0) '赤
            ElseIf "青" = item.色 Then
                w_color = Drawing.Color.Blue
            ElseIf "緑" = item.色 Then
                w_color = Drawing.Color.Green
            End If
            '終了 (色関係)

            rtn._MyAddItem(FCLib.fc.s文字関係.Mid_半角文字数指定(item.内容, MaxLen, True), True, w_color, 60)
        End If

        If Run.PageNo = 2 Then
            Dim temp2 As String = ""
            w_color = Drawing.Color.Black
            ' Matches substrings of the stored mode. "グループ限定" shows as Ｇ限定, "非公開" shows in light
            ' grey, and anything else, including an empty mode, shows as 公開.
            If 0 < InStr(item.公開モード, "グループ") Then
                temp2 = "Ｇ限定"
            ElseIf 0 < InStr(item.公開モード, "非公開") Then
                temp2 = item.公開モード
                w_color = Drawing.Color.FromArgb(222, 222, 222)
            Else
                temp2 = "　公開"
            End If
            rtn._MyAddItem(temp2, True, w_color, 399)

        End If
        Return rtn
    End Function
    ''' <summary>
    ''' 
    ''' </summary>
    ''' <param name="i年月日"></param>
    ''' <remarks></remarks>
    Private Sub show予定表_月間と日付ごとの行(i年月日 As Date)

        クライアントForm.My日付表示パネル1._My日付 = i年月日
        Dim i As Integer
        Dim tempNote As String = ""
        Dim 内容テキストボックス() As TextBox
        Dim w_color As System.Drawing.Color = Drawing.Color.Black

        ' Show一日ごとの行
        i = 0
        '開始 (色関係) 
        With クライアントForm.lst日付_15日まで 'listbox-2列のテーブル
            .ListClear()
            For i = 1 To 15
                .ListAdd(edit一日分の行(m日付別_予定表データ(i)))
            Next
            .Refresh()
        End With

        With クライアントForm.lst日付_16日以降 'listbox-2列のテーブル
            .ListClear()
            ' The second list stops at the month's last day. For a 30-day month it shows days 16
            ' to 30, and slot 31 stays unshown.
            For i = 16 To FCLib.fc.d日付関係.日付D_Int(FCLib.fc.d日付関係.月末(i年月日))
                .ListAdd(edit一日分の行(m日付別_予定表データ(i)))
            Next
            .Refresh()
        End With

        ''開始 (月単位編集) 
        '' ユーザメモタグから入力情報(複数)へ変更する。
        If Run.PageNo = 2 Then
            内容テキストボックス = New TextBox() {クライアントForm.txtお知らせ1, クライアントForm.txtお知らせ2}
        Else
            内容テキストボックス = New TextBox() {クライアントForm.txtお知らせ1, クライアントForm.txtお知らせ2, クライアントForm.txtお知らせ3, クライアントForm.txtお知らせ4, クライアントForm.txtお知らせ5}
        End If
        mIs_txt月間予定表TextChangedイベント無視 = True
        ' Only slots whose 更新キー is non-empty show their 内容; the others are cleared to blank.
        For i = 0 To 内容テキストボックス.Length - 1
            内容テキストボックス(i).Text = ""
            If "" <> m月間_予定表データ(i).更新キー Then
                内容テキストボックス(i).Text = m月間_予定表データ(i).内容
            End If
        Next
        mIs_txt月間予定表TextChangedイベント無視 = False
        クライアントForm.PictureBox1.Focus() 'テキストボックスからフォーカスを奪った。
        ''終了 (月単位編集) 

    End Sub
    ''' <summary>
    ''' Applies the checked colour to the selected day. The day number comes from the 内部キー of
    ''' whichever list has a selection. The Clicking handlers clear the other list's ListIndex, so
    ''' only one list can hold a selection.
    ''' </summary>
    Private Sub クライアントForm_btn色変更Click(sender As Object, e As EventArgs)
        With クライアントForm
            Dim i As Integer = -1
            If 0 <= .lst日付_15日まで.ListIndex Then
                i = FCLib.fc.ToInt(.lst日付_15日まで.List(.lst日付_15日まで.ListIndex).内部キー, False)
            ElseIf 0 <= .lst日付_16日以降.ListIndex Then
                i = FCLib.fc.ToInt(.lst日付_16日以降.List(.lst日付_16日以降.ListIndex).内部キー, False)
            End If
            If 1 <= i Then
                Dim w_color As Drawing.Color = Drawing.Color.Black
                If .radio赤色.Checked Then
                    m日付別_予定表データ(i).色 = "赤"
                    w_color = Drawing.Color.FromArgb(192, 0, 0)
                ElseIf .radio青色.Checked Then
                    m日付別_予定表データ(i).色 = "青"
                    w_color = Drawing.Color.Blue
                ElseIf .radio緑色.Checked Then
                    m日付別_予定表データ(i).色 = "緑"
                    w_color = Drawing.Color.Green
                ElseIf .radio黒色.Checked Then
                    m日付別_予定表データ(i).色 = "黒"
                Else
                    MsgBox("色を選択してください")
                    Exit Sub
                End If
                If .txt内容入力行.Visible Then
                    .txt内容入力行.ForeColor = w_color
                End If
                m日付別_予定表データ(i).Is更新あり = True
                '開始 (色関係)

                Dim c As FCLib.cComboData = edit一日分の行(m日付別_予定表データ(i))
                ' Maps the day back to its list row. Day 18 is row 2 of the second list, and day 3
                ' is row 2 of the first.
                If 16 <= i Then
                    .lst日付_16日以降.List(i - 16) = c
                    .lst日付_16日以降.Refresh()

                Else
                    .lst日付_15日まで.List(i - 1) = c
                    .lst日付_15日まで.Refresh()
                End If

                ' IsUpdate is raised only while the colour panel is visible. set色情報 hides the
                ' panel while it sets radios for display.
                If .radio黒色.Parent.Visible Then
                    IsUpdate = True
                End If
            Else
                MsgBox("日付が選択されていません")
            End If

        End With

    End Sub
    Private Sub クライアントForm_色Click(sender As Object, e As EventArgs)
        Dim rdo As RadioButton = DirectCast(sender, RadioButton)
        ' CheckedChanged fires for the radio losing its check as well as the one gaining it. Only
        ' the newly checked radio goes on.
        If rdo.Checked = False Then Exit Sub '2重に呼ばれる
        ' Visible is false while set色情報 hides the parent panel. This skips radio changes made only
        ' to display a record's colour.
        If Not rdo.Visible Then Exit Sub
        With クライアントForm
            Call クライアントForm_btn色変更Click(.btn色変更, EventArgs.Empty)
        End With
    End Sub
    ''' <summary>
    ''' Returns True for the user id admin, compared without regard to case, or for a staff record
    ''' with a non-empty code and either the Admin right or the office-schedule update right.
    ''' Otherwise it shows a message and returns False.
    ''' </summary>
    Private Function isログインユーザは管理者権限あり() As Boolean
        If LCase("admin") = LCase(FCLib.PropRes.LoginUserId) Then
            Return True
        End If

        Dim ドメインDB As cデータ_ログイン = mCashManager.Get職員情報(FCLib.PropRes.LoginUserId)
        If "" <> ドメインDB.SyokuinCode Then
            If ドメインDB.Is権限_Admin OrElse ドメインDB.Is権限_事業所予定表更新機能 Then
                Return True
            End If
        End If
        MsgBox("管理者ユーザーのみ設定できます")
        Return False
    End Function
    '' ''開始 (月単位編集) 日数
    Private Sub クライアントForm_lst日付_15日までClicking(sender As MyButton, ByRef isCancel As Boolean, ByRef cd As FCLib.cComboData)
        クライアントForm.lst日付_16日以降.ListIndex = -1
        With クライアントForm.lst日付_15日まで
            ' On page 0, only users passing the admin check may select a day; cancelling stops the
            ' click from going through.
            If Run.PageNo = 0 Then
                If Not isログインユーザは管理者権限あり() Then
                    isCancel = True
                End If
            End If
        End With
    End Sub
    Private Sub クライアントForm_lst日付_16日以降Clicking(sender As MyButton, ByRef isCancel As Boolean, ByRef cd As FCLib.cComboData)
        クライアントForm.lst日付_15日まで.ListIndex = -1
        With クライアントForm.lst日付_16日以降
            If Run.PageNo = 0 Then
                If Not isログインユーザは管理者権限あり() Then
                    isCancel = True
                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' Hides the radio panel while it checks the radio for the record's colour, so the colour
    ''' handler ignores these changes. An empty colour maps to black, and an unknown value leaves
    ''' the current radio as it is.
    ''' </summary>
    Private Sub set色情報(item As cデータ_予定表)
        With クライアントForm
            .radio黒色.Parent.Visible = False

            .btn色変更.Enabled = True
            .radio黒色.Parent.Enabled = True

            Dim wStr As String = item.色
            If "" = wStr OrElse "黒" = wStr Then
                .radio黒色.Checked = True
            ElseIf "青" = wStr Then
                .radio青色.Checked = True
            ElseIf "緑" = wStr Then
                .radio緑色.Checked = True
            ElseIf "赤" = wStr Then
                .radio赤色.Checked = True
            End If

            .radio黒色.Parent.Visible = True
        End With

    End Sub
    Private Sub クライアントForm_lst日付_15日までClick(Index As Integer, ByRef cd As FCLib.cComboData)
        ' Row Index 0 is day 1.
        mクリック日付_行Index = Index + 1 '1から16へ

        set色情報(m日付別_予定表データ(mクリック日付_行Index))
        set公開モード情報(m日付別_予定表データ(mクリック日付_行Index))

        Dim col As Integer
        Dim Row As Integer

        With クライアントForm
            ' Places the editor over the clicked row, 54 pixels below the list's top plus one row
            ' height per row. For example, Top 100, row height 20 and Index 2 give a top of 194.
            Row = 54 + .lst日付_15日まで.Top + Index * .lst日付_15日まで._My行の高さ
            col = 70 + .lst日付_15日まで.Left

            ' Hidden before Text is set, so the TextChanged handler ignores loading the existing
            ' content and does not mark the day as changed.
            .txt内容入力行.Visible = False

            .txt内容入力行.Location = New Drawing.Point(col, Row)
            .txt内容入力行.Text = m日付別_予定表データ(mクリック日付_行Index).内容


            '開始 (色関係) 
            If "赤" = m日付別_予定表データ(mクリック日付_行Index).色 Then
                .txt内容入力行.ForeColor = Drawing.Color.FromArgb(192, 0, 0) '赤
            ElseIf "青" = m日付別_予定表データ(mクリック日付_行Index).色 Then
                .txt内容入力行.ForeColor = Drawing.Color.Blue
            ElseIf "緑" = m日付別_予定表データ(mクリック日付_行Index).色 Then
                .txt内容入力行.ForeColor = Drawing.Color.Green
            Else
                .txt内容入力行.ForeColor = Drawing.Color.Black
            End If
            .txt内容入力行.Visible = True
            .txt内容入力行.Focus()
            .txt内容入力行.SelectAll()
            '終了 (色関係)
        End With
    End Sub
    Private Sub クライアントForm_lst日付_16日からClick(Index As Integer, ByRef cd As FCLib.cComboData)
        ' Row Index 0 of the second list is day 16, so Index 2 is day 18.
        mクリック日付_行Index = Index + 16 'mクリック日付_行Indexは1からだから。

        set色情報(m日付別_予定表データ(mクリック日付_行Index))
        set公開モード情報(m日付別_予定表データ(mクリック日付_行Index))

        Dim col As Integer
        Dim Row As Integer

        With クライアントForm
            Row = 54 + .lst日付_16日以降.Top + Index * .lst日付_16日以降._My行の高さ
            ' Uses a 532-pixel column offset instead of 70, because this list sits in the right
            ' half.
            col = 532 + .lst日付_16日以降.Left


            .txt内容入力行.Visible = False

            .txt内容入力行.Location = New Drawing.Point(col, Row)

            .txt内容入力行.Text = m日付別_予定表データ(mクリック日付_行Index).内容
            '開始 (色関係) 
            If "赤" = m日付別_予定表データ(mクリック日付_行Index).色 Then
                .txt内容入力行.ForeColor = Drawing.Color.FromArgb(192, 0, 0) '赤
            ElseIf "青" = m日付別_予定表データ(mクリック日付_行Index).色 Then
                .txt内容入力行.ForeColor = Drawing.Color.Blue
            ElseIf "緑" = m日付別_予定表データ(mクリック日付_行Index).色 Then
                .txt内容入力行.ForeColor = Drawing.Color.Green
            Else
                .txt内容入力行.ForeColor = Drawing.Color.Black
            End If
            '終了 (色関係)

            .txt内容入力行.Visible = True
            .txt内容入力行.Focus()
            .txt内容入力行.SelectAll()
        End With
    End Sub

    ''' <summary>
    ''' Copies editor text into the clicked day's record, marks it changed and redraws that list row
    ''' so the new text shows at once.
    ''' </summary>
    Private Sub クライアントForm_txt内容入力行TextChanged(sender As Object, e As EventArgs)

        With クライアントForm
            ' The click handlers and the month load hide the editor while they set its text, so
            ' only typing by the user gets past this check.
            If Not .txt内容入力行.Visible Then Exit Sub '正しいのだ
            If 1 <= mクリック日付_行Index Then
                Dim i As Integer = mクリック日付_行Index
                Dim t As TextBox = DirectCast(sender, TextBox)
                m日付別_予定表データ(i).内容 = t.Text
                m日付別_予定表データ(i).Is更新あり = True
                Me.IsUpdate = True
                Rem --開始 (色関係) 
                Dim c As FCLib.cComboData = edit一日分の行(m日付別_予定表データ(i))

                If 16 <= mクリック日付_行Index Then
                    .lst日付_16日以降.List(mクリック日付_行Index - 16) = c
                    .lst日付_16日以降.Refresh()
                Else
                    .lst日付_15日まで.List(mクリック日付_行Index - 1) = c
                    .lst日付_15日まで.Refresh()
                End If
                Rem --終了 (色関係)
            End If
        End With

    End Sub

    ''' <summary>
    ''' Maps each memo textbox to its memo slot by position: box 1 is slot 0, and so on up to box 5
    ''' and slot 4. On page 2 only boxes 1 and 2 are wired.
    ''' </summary>
    Private Sub クライアントForm_txt月間予定表TextChanged(sender As Object, e As EventArgs)
        If mIs_txt月間予定表TextChangedイベント無視 Then Exit Sub

        With クライアントForm
            Dim tempData As cデータ_予定表 = Nothing
            Dim tempNote As String = ""
            If sender.Equals(.txtお知らせ1) Then
                tempData = m月間_予定表データ(0)
                tempNote = .txtお知らせ1.Text
            ElseIf sender.Equals(.txtお知らせ2) Then
                tempData = m月間_予定表データ(1)
                tempNote = .txtお知らせ2.Text
            ElseIf sender.Equals(.txtお知らせ3) Then
                tempData = m月間_予定表データ(2)
                tempNote = .txtお知らせ3.Text
            ElseIf sender.Equals(.txtお知らせ4) Then
                tempData = m月間_予定表データ(3)
                tempNote = .txtお知らせ4.Text
            ElseIf sender.Equals(.txtお知らせ5) Then
                tempData = m月間_予定表データ(4)
                tempNote = .txtお知らせ5.Text
            End If
            If tempData IsNot Nothing Then
                tempData.内容 = tempNote
                tempData.Is更新あり = True
                Me.IsUpdate = True
            End If
        End With
    End Sub


    Private Sub クライアントForm_lst日付_15日までDoubleClick(Index As Integer, ByRef cd As FCLib.cComboData)
        If Not Run.PageNo = 2 Then Exit Sub

        mクリック日付_行Index = Index + 1 '1から16へ
        showDig自己行動予定表の設定(mクリック日付_行Index)
    End Sub
    Private Sub クライアントForm_lst日付_16日以降DoubleClick(Index As Integer, ByRef cd As FCLib.cComboData)
        If Not Run.PageNo = 2 Then Exit Sub

        mクリック日付_行Index = Index + 16 'mクリック日付_行Indexは1からだから。
        showDig自己行動予定表の設定(mクリック日付_行Index)
    End Sub
    Private Sub showDig自己行動予定表の設定(i日付 As Integer)
    End Sub

    ''' <summary>
    ''' Makes a fresh record for every day slot and memo slot of the month, then overlays the
    ''' matching table rows. A row with a null 対象年月日 goes to the memo slot given by its display
    ''' number; any other row goes to the slot for its day of month.
    ''' </summary>
    Private Overloads Sub create予定表(i年月日 As Date)

        With クライアントForm

            ' Resets the selection so that edits are not written into the previous month's slot
            ' before a day is clicked.
            mクリック日付_行Index = -1

            Dim i As Integer
            For i = 1 To m日付別_予定表データ.Length - 1
                m日付別_予定表データ(i) = New cデータ_予定表
                Dim d As cデータ_予定表 = m日付別_予定表データ(i)
                With d
                    .対象年月 = FCLib.fc.d日付関係.西暦YM_Int(i年月日)
                    .対象年月日 = FCLib.fc.d日付関係.西暦YMD_Date日指定(i年月日, i)
                    If Run.PageNo = 2 Then
                        .FK_職員コード = FCLib.PropRes.LoginUserId
                        .職員名 = FCLib.PropRes.LoginUserName
                    End If

                End With
            Next

            ' ''開始 (月単位編集) 
            Dim i2 As Integer = 0
            For i2 = 0 To m月間_予定表データ.Length - 1
                m月間_予定表データ(i2) = New cデータ_予定表
                Dim d2 As cデータ_予定表 = m月間_予定表データ(i2)
                With d2
                    .対象年月 = FCLib.fc.d日付関係.西暦YM_Int(i年月日)
                    ' Memo records have no day; they are told apart from day records by display
                    ' number instead.
                    .対象年月日 = #12:00:00 AM#
                    .お知らせ_個人メモ_表示番号 = CStr(i2 + 1)
                    If Run.PageNo = 2 Then
                        .FK_職員コード = FCLib.PropRes.LoginUserId
                        .職員名 = FCLib.PropRes.LoginUserName
                    End If
                End With
            Next
            ''終了 (月単位編集) 
        End With

        ' Office-wide rows have no staff code. On page 2 only the logged-in user's rows are read,
        ' with single quotes doubled inside the SQL literal.
        Dim wStrFilter As String = "[FK_職員コード] Is Null"
        If Run.PageNo = 2 Then
            wStrFilter = String.Format("[FK_職員コード] = '{0}'",
                                           Replace(FCLib.PropRes.LoginUserId, "'", "''"))
        End If

        Dim adoRow As FCLib.cAdo
        For Each adoRow In New FCLib.SelectAll(cデータ_予定表._TBL名,
                                       String.Format("[対象年月] = '{0}' And {1}",
                                                        FCLib.fc.d日付関係.西暦YM_Int(i年月日),
                                                        wStrFilter),
                                       "お知らせ_個人メモ_表示番号", FCLib.fc.AdoObj_Seq)
            With adoRow
                Dim workYMD As Date = .GetDate("対象年月日")
                If FCLib.mAdo.isNullDate(workYMD) Then
                    ''開始 (月単位編集) 
                    '日付を跨がないデータは、 
                    Dim v As Integer = .GetInt("お知らせ_個人メモ_表示番号")
                    ' Memo rows whose display number is outside 1 to the number of slots are
                    ' ignored. On page 2 that is any number above 2.
                    If 1 <= v AndAlso v <= m月間_予定表データ.Length Then
                        v -= 1
                        .Load_1レコード(m月間_予定表データ(v), cデータ_予定表.MyPublicFieldList)
                        With m月間_予定表データ(v)
                            ' Decodes content stored by dbUpdateProc's EncodeChar. The flags mark
                            ' the record as loaded but unchanged.
                            .内容 = FCLib.fc.s文字関係.DecodeChar(.内容, True)
                            .IsDBLoad = True
                            .Is更新あり = False
                        End With
                    End If
                    ''終了 (月単位編集) 
                Else
                    Dim v1 As Integer = FCLib.fc.d日付関係.日付D_Int(workYMD)
                    If 1 <= v1 Then
                        .Load_1レコード(m日付別_予定表データ(v1), cデータ_予定表.MyPublicFieldList)
                        With m日付別_予定表データ(v1)
                            .内容 = FCLib.fc.s文字関係.DecodeChar(.内容, True)
                            .IsDBLoad = True
                            .Is更新あり = False
                        End With

                    End If
                End If
            End With

        Next

    End Sub

    ''' <summary>
    ''' Checks the radio for the record's publication mode with the group hidden, so the publication
    ''' handler skips these changes. It does nothing outside page 2.
    ''' </summary>
    Private Sub set公開モード情報(item As cデータ_予定表)
        If Not Run.PageNo = 2 Then Exit Sub

        Dim w As cデータ_予定表 = item
        With クライアントForm
            .radio公開する.Parent.Visible = False

            If 0 < InStr(item.公開モード, "グループ") Then
                .radio指定グループ限定.Checked = True
                .radio指定グループ限定.Enabled = True
            ElseIf 0 < InStr(item.公開モード, "非公開") Then
                .radio非公開.Checked = True
            Else
                .radio公開する.Checked = True
            End If

            .radio公開する.Parent.Visible = True
        End With
    End Sub
    ''' <summary>
    ''' Writes the checked publication mode into the selected day, using "", "グループ限定" or "非公開",
    ''' which edit一日分の行 then matches by substring. It keeps the editor's text colour and redraws the
    ''' row.
    ''' </summary>
    Private Sub クライアントForm_radio公開モード関係Click(sender As Object, e As EventArgs)
        Dim rdo As RadioButton = DirectCast(sender, RadioButton)

        If rdo.Checked = False Then Exit Sub '2重に呼ばれる

        If Not rdo.Visible Then Exit Sub
        With クライアントForm
            Dim i As Integer = mクリック日付_行Index
            If 1 <= i Then
                Rem --開始 (色関係) （テキストは更新するけど、表示用は差異確認の結果変更する。)

                Dim wColor As Drawing.Color = .txt内容入力行.ForeColor

                '開始 (公開関係)
                If .radio公開する.Checked Then
                    m日付別_予定表データ(i).公開モード = ""
                ElseIf .radio指定グループ限定.Checked Then
                    m日付別_予定表データ(i).公開モード = "グループ限定"
                ElseIf .radio非公開.Checked Then
                    m日付別_予定表データ(i).公開モード = "非公開"
                End If
                '終了 (公開関係)

                If .txt内容入力行.Visible Then
                    .txt内容入力行.ForeColor = wColor
                End If

                m日付別_予定表データ(i).Is更新あり = True

                Rem --開始 (色関係) （一覧表示に戻す）
                Dim c As FCLib.cComboData = edit一日分の行(m日付別_予定表データ(i))
                If 16 <= i Then
                    .lst日付_16日以降.List(i - 16) = c
                    .lst日付_16日以降.Refresh()
                Else
                    .lst日付_15日まで.List(i - 1) = c
                    .lst日付_15日まで.Refresh()
                End If
                Rem --終了 (色関係)

                m日付別_予定表データ(i).Is更新あり = True

                Me.IsUpdate = True
            Else
                MsgBox("日付が選択されていません")
            End If

        End With
    End Sub

#End Region 'いわゆるwork

    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        Return en.XXリスト表示.リスト表示なし
    End Function
End Class
