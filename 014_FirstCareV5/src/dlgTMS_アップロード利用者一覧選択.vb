' Lets the user choose which users, for a billing month picked in the combo, go into a billing
' calculation run. Loading fills the month combo, builds the full user list for that month and
' shows it as checkbox rows. In bulk mode every user without an error is pre-checked; in
' individual mode the user checks rows one by one, filtered by the kana-row selector. m選択済み_利用者リスト
' keeps the checked users across refilters, and m表示用_利用者リスト mirrors the visible rows index for
' index so row events can find their user. OK collects the checked rows, and only after that can
' execute請求計算 run the calculation for the chosen month.
Imports FCLib

Public Class dlgTMS_アップロード利用者一覧選択
    ''' <summary>
    ''' Holds the combo's internal key, which is the western year-month integer built in
    ''' makeCmb対象年月; set only by execute請求計算.
    ''' </summary>
    Public 請求対象年月YYYYMM_Int As Integer

    ''' <summary>
    ''' Private so callers must pass outputOnly explicitly; it delegates with False.
    ''' </summary>
    Private Sub New()
        '引数なしはコンパイルエラーにする
        MyClass.New(False)
    End Sub
    ''' <summary>
    ''' Only used to choose the OK button caption in initProc.
    ''' </summary>
    Private ReadOnly outputOnly As Boolean
    Public Sub New(outputOnly As Boolean)
        ' この呼び出しは、Windows フォーム デザイナーで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        Me.outputOnly = outputOnly
    End Sub
    Private m全体_利用者リスト As New List(Of cデータ_請求手順_利用者別)
    ''' <summary>
    ''' Kept in the same order as the rows of My一覧SelectList1, because the checkbox handler and the
    ''' select-all button look up users by row index.
    ''' </summary>
    Private m表示用_利用者リスト As New List(Of cデータ_請求手順_利用者別)
    ''' <summary>
    ''' Recomputed from the selection list on every pass through the checkbox handler and shown in
    ''' lbl件数.
    ''' </summary>
    Private m選択対象件数 As Integer
    ''' <summary>
    ''' Outlives refiltering by reading, so individual-mode checks persist when the visible rows
    ''' change; it is cleared by make初期_利用者リスト and when switching from bulk to individual mode.
    ''' </summary>
    Private m選択済み_利用者リスト As New List(Of cデータ_請求手順_利用者別)

    ''' <summary>
    ''' Passed to s_Calc請求計算 by execute請求計算.
    ''' </summary>
    Public 請求計算結果_利用者リスト As New List(Of cデータ_請求_利用者請求書)

    ''' <summary>
    ''' Discards the old selection along with the full list; if no month is selected, the Date
    ''' default is passed on.
    ''' </summary>
    Private Sub make初期_利用者リスト(Optional i請求JOB登録済みリスト() As cデータ_請求手順_利用者別 = Nothing)
        m全体_利用者リスト = New List(Of cデータ_請求手順_利用者別)
        m選択済み_利用者リスト = New List(Of cデータ_請求手順_利用者別)

        Dim w対象年月 As Date = Nothing
        If cmb請求対象年月.SelectedItem IsNot Nothing Then
            w対象年月 = fc.d日付関係.西暦YM_Int2Date月初(fc.ToInt(CType(cmb請求対象年月.SelectedItem, cComboData).内部キー, False))
        End If
        m全体_利用者リスト = cTMS_請求計算.f_Create請求計算_対象利用者_全員のリスト(w対象年月)
    End Sub

    ''' <summary>
    ''' Bulk mode or selector index 0 shows everyone; otherwise the first furigana letter, converted
    ''' to full-width hiragana, is mapped to a row index. For example, "ガ" becomes "が", which is
    ''' found in entry 2, so that user shows only when the selector index is 2.
    ''' </summary>
    Private Function f_is絞込み条件に一致する(i請求_利用者 As cデータ_請求手順_利用者別) As Boolean
        If Me.radio一括.Checked OrElse Me.MySelectYomi1._よみIndex = 0 Then
        Else
            '指定の「よみ」ではない場合
            Dim i_よみ_行頭() As String = New String() {"", "あいうえお", "かきくけこがぎぐげご", "さしすせそざじずぜぞ", "たちつてとだぢづでど", "なにぬねの", "はひふへほばびぶべぼぱぴぷぺぽ", "まみむめも", "やゆよ", "らりるれろ", "わをん"}
            Dim i行頭_Index As Integer = 0
            i行頭_Index = 10
            ' Do Until 0 only ends through Exit Do; the scan runs from 10 down to 1, so entry 0 is
            ' never tested. A letter in no entry gets index 0, which cannot match because index 0
            ' was already handled above. An empty furigana makes InStr return 1 at once, so it
            ' lands in entry 10.
            Do Until 0
                If 0 < InStr(i_よみ_行頭(i行頭_Index), fc.s文字関係.To全角ひらがな(Mid(i請求_利用者.氏名_フリガナ, 1, 1))) Then Exit Do
                i行頭_Index -= 1
                If i行頭_Index < 1 Then
                    i行頭_Index = 0
                    Exit Do
                End If
            Loop

            If Me.MySelectYomi1._よみIndex = i行頭_Index Then
            Else
                Return False
            End If
        End If
        Return True

    End Function
    ''' <summary>
    ''' Only users whose エラー要因 is エラー_なし may be checked, whether by default, by click or by
    ''' select-all.
    ''' </summary>
    Private Function isデフォルト選択可能(i請求_利用者 As cデータ_請求手順_利用者別) As Boolean
        If i請求_利用者.エラー要因 = en.請求_利用者JOB_定義.エラー_なし Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Linear scan using Equals; callers use it to avoid adding the same user twice.
    ''' </summary>
    Private Function is選択済みリストに存在する(i行データ As cデータ_請求手順_利用者別) As Boolean
        Dim w選択済み As Boolean = False
        For Each w As cデータ_請求手順_利用者別 In Me.m選択済み_利用者リスト
            If w.Equals(i行データ) Then
                w選択済み = True
                Exit For
            End If
        Next
        Return w選択済み
    End Function

    ''' <summary>
    ''' Rebuilds every row from m全体_利用者リスト. The check state comes from the error state in bulk mode
    ''' and from the selection list in individual mode, and any checked user is added to the
    ''' selection once.
    ''' </summary>
    Private Sub s_show一覧_利用者リスト()
        With My一覧SelectList1
            .Isチェックされたら選択行とみなす = True
            If .List IsNot Nothing Then
                .ListClear()
            End If
            Me.m表示用_利用者リスト.Clear()

            Dim w行Color As Color = Color.Black

            .BeginUpdate()
            For Each w利用者 In Me.m全体_利用者リスト
                If f_is絞込み条件に一致する(w利用者) Then
                Else
                    Continue For

                End If
                Dim w選択Flg As Boolean = False
                If Me.radio一括.Checked Then
                    w選択Flg = Me.isデフォルト選択可能(w利用者)
                Else
                    w選択Flg = Me.is選択済みリストに存在する(w利用者)
                End If

                If w選択Flg Then
                    Dim w既に選択済みか As Boolean = False
                    For Each w In Me.m選択済み_利用者リスト
                        If w.Equals(w利用者) Then
                            w既に選択済みか = True
                            Exit For
                        End If
                    Next
                    If Me.is選択済みリストに存在する(w利用者) Then
                    Else
                        Me.m選択済み_利用者リスト.Add(w利用者)
                    End If
                End If
                ' The row's internal key is FK_利用者, which OK_Button_Click uses to map checked rows
                ' back to users.
                Dim w行 As New c一覧ComboData(w選択Flg, "", "", w利用者.FK_利用者)
                Dim w印刷対象外 As String = ""
                Dim w文字Color = w行Color

                ' The width and hiragana conversion makes the leading letter match the form used
                ' by the reading filter; it is cut to 2 half-width columns.
                w行._MyAddItem(fc.s文字関係.Mid_半角文字数指定(Mid(StrConv(StrConv(w利用者.氏名_フリガナ, VbStrConv.Wide), VbStrConv.Hiragana), 1, 1), 2, True), False, w行Color, lbl氏名.Left - 20)
                w行._MyAddItem(fc.s文字関係.Mid_半角文字数指定(w利用者.氏名, 13, True), False, w行Color, lbl氏名.Left)
                w行._MyAddItem(w利用者.被保険者番号, False, w行Color, lbl被保険者番号.Left)
                ' Drops the first two characters of the application category.
                w行._MyAddItem(Mid(w利用者._p申請区分, 3), False, w行Color, lbl申請区分.Left)
                If w利用者.エラー要因 = en.請求_利用者JOB_定義.エラー_なし Then
                Else
                    ' Starts from the user's own ErrMsg and replaces it with fixed text for the
                    ' three known error kinds.
                    Dim w非表示 As String = w利用者.ErrMsg

                    If w利用者.エラー要因 = en.請求_利用者JOB_定義.エラー_実績データ_なし Then
                        w非表示 = "実績が作成されていません"
                    ElseIf w利用者.エラー要因 = en.請求_利用者JOB_定義.エラー_実績が暫定 Then
                        w非表示 = "実績が「暫定」です"
                    ElseIf w利用者.エラー要因 = en.請求_利用者JOB_定義.エラー_実績が請求対象外 Then
                        w非表示 = "実績が「請求対象外」です"
                    End If
                    w行._MyAddItem(w非表示, False, w行Color, lbl請求対象外_事由.Left)
                End If

                .Items.Add(w行)
                ' Added in the same pass as the row so the two lists stay aligned by index.
                Me.m表示用_利用者リスト.Add(w利用者)
            Next
            .EndUpdate()

        End With
        ' Index -1 skips the per-row logic and only refreshes the count label and the button
        ' caption.
        Me.My一覧SelectList1_MyCheckBoxClick(-1, Nothing)
    End Sub
    ''' <summary>
    ''' For a real row click, the checkbox is reset from the selection list in bulk mode or when the
    ''' radio buttons are hidden. Otherwise checking adds a selectable user or undoes the check, and
    ''' unchecking removes the user. Every call ends by recounting.
    ''' </summary>
    Private Sub My一覧SelectList1_MyCheckBoxClick(Index As Integer, ByRef obj As c一覧ComboData) Handles My一覧SelectList1._MyCheckBoxClick
        Dim isデフォルト選択 As Boolean


        If 0 <= Index Then
            Dim w利用者 = Me.m表示用_利用者リスト(Index)


            If Me.radio一括.Visible AndAlso Me.radio一括.Checked Then
                MsgBox("「一括」なのでクリックできません。")
                isデフォルト選択 = Me.is選択済みリストに存在する(w利用者)

                Me.My一覧SelectList1.List(Index).IsChecked = isデフォルト選択
                Return

            ElseIf Me.radio一括.Visible Then
            Else
                MsgBox("" & w利用者.氏名 & " さんはクリックできません。")
                isデフォルト選択 = Me.is選択済みリストに存在する(w利用者)
                Me.My一覧SelectList1.List(Index).IsChecked = isデフォルト選択
                Return
            End If

            If Me.My一覧SelectList1.List(Index).IsChecked Then
                'パスしたのでチェックＯＫ
                If Me.isデフォルト選択可能(w利用者) Then
                    If Me.is選択済みリストに存在する(w利用者) Then
                    Else
                        Me.m選択済み_利用者リスト.Add(w利用者)
                    End If

                Else
                    MsgBox("" & w利用者.氏名 & " さんは選択できません。")
                    Me.My一覧SelectList1.List(Index).IsChecked = False
                    Return
                End If

            Else
                If Me.is選択済みリストに存在する(w利用者) Then
                    Me.m選択済み_利用者リスト.Remove(w利用者)
                End If
            End If

        End If
        '全域処理
        Me.m選択対象件数 = Me.m選択済み_利用者リスト.Count

        ' Counts checked rows, which can differ from the selection count: with 3 users selected
        ' under "あ" and the filter moved to "か" with 1 checked, the label reads 3 targets and, in
        ' debug, 1 selected.
        Dim wコンボ選択件数 As Integer = 0
        For Each obj利用者 As c一覧ComboData In My一覧SelectList1.Items
            If obj利用者.IsChecked Then wコンボ選択件数 += 1
        Next
        Dim w表示件数 As New System.Text.StringBuilder

        ' Only the label wording depends on m認証.IsTMSアップロード; the number is the same.
        If m認証.IsTMSアップロード Then
            w表示件数.AppendFormat("アップロード対象者 {0}名", Me.m選択対象件数)
        Else
            w表示件数.AppendFormat("出力対象者 {0}名", Me.m選択対象件数)
        End If


        If fc._IsDebug Then
            w表示件数.AppendFormat(" 選択中 {0} 名", wコンボ選択件数)
        End If
        w表示件数.AppendFormat(" / 全 {0}名", Me.My一覧SelectList1.Items.Count)

        Me.lbl件数.Text = w表示件数.ToString
        ' evBtn全員を選択Click reads this caption to decide whether to select or clear, so the caption
        ' must track the real check state.
        Dim isチェックがある As Boolean = False
        For Each obj利用者 As c一覧ComboData In My一覧SelectList1.List
            If obj利用者.IsChecked Then
                isチェックがある = True
                Exit For
            End If
        Next
        If isチェックがある Then
            Me.btn全員を選択.Text = "チェックをはずす"
        Else
            Me.btn全員を選択.Text = "全員を選択"
        End If

    End Sub
    Private Sub dlg請求対象計算対象利用者一覧_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call initProc()
    End Sub
    ''' <summary>
    ''' Fills the combo before the event handlers are attached, so choosing the default month does
    ''' not trigger a reload. The handlers are attached before the first display, because that
    ''' display depends on the radio CheckedChanged event.
    ''' </summary>
    Private Sub initProc()
        OK_Button.Text = If(outputOnly, "次へ(保存)", "次へ(アップロード)")
        m請求JOBリスト = New cデータ_請求手順定義() {}

        With Me
            If fc._IsDebug Then
            Else
                .Panel3.Enabled = False
                .Panel3.Visible = False
                Me.MySelectYomi1.Visible = False
                Me.btn全員を選択.Visible = False
                Me.btn最初に戻す.Visible = False


            End If

            Dim w対象年月コンボ As cComboData() = Me.makeCmb対象年月()

            ' The default is the previous month. A month stored from an earlier calculation takes
            ' priority; otherwise, when 日付D_Int of today exceeds 11, the current month is used
            ' instead.
            Dim w対象年月Int As Integer = fc.d日付関係.西暦YM_Int(fc.d日付関係.翌月または前月(fc.d日付関係.当日(False), -1))

            If Not mAdo.isNullDate(mFirstCare_共通情報.Selected利用者請求_対象年月日) Then

                ' execute請求計算 writes this value, so reopening the dialog returns to the last
                ' calculated month.
                w対象年月Int = fc.d日付関係.西暦YM_Int(mFirstCare_共通情報.Selected利用者請求_対象年月日)
            Else
                '2012/11/28上記式で１２月になるため。１２月は来年までうるさくいわれるから。
                If 11 < fc.d日付関係.日付D_Int(fc.d日付関係.当日(False)) Then
                    w対象年月Int = fc.d日付関係.西暦YM_Int(fc.d日付関係.月初(fc.d日付関係.当日(False)))
                End If

            End If
            Dim w選択コンボ As cComboData = Nothing
            With Me.cmb請求対象年月.Items
                .Clear()
                For Each w In w対象年月コンボ
                    .Add(w)
                    If fc.ToInt(w.内部キー, False) = w対象年月Int Then
                        w選択コンボ = w
                    End If
                Next

            End With
            Me.cmb請求対象年月.SelectedItem = w選択コンボ
            ' The combo is built newest first, so the fallback is the oldest month.
            If w選択コンボ Is Nothing Then
                Me.cmb請求対象年月.SelectedIndex = Me.cmb請求対象年月.Items.Count - 1
            End If
            Me.cmb請求対象年月.DropDownHeight += 6

            Me.btn最初に戻す.Visible = False
            Me.btn全員を選択.Enabled = False
            Me.MySelectYomi1.Enabled = False

            Me.My一覧SelectList1._Myチェックボックスを非表示にする = True
            Me.My一覧SelectList1._CheckBox_X = 1
            Me.My一覧SelectList1._CreateCheckBox()

            AddHandler cmb請求対象年月.SelectedIndexChanged, AddressOf evCmb対象年月Click
            AddHandler Me.MySelectYomi1._MySelectYomi, AddressOf evMySelectよみClick
            ' Both radios share one handler, which ignores the event from the button being
            ' unchecked.
            AddHandler Me.radio一括.CheckedChanged, AddressOf evRadio一括_個別Click
            AddHandler Me.radio個別.CheckedChanged, AddressOf evRadio一括_個別Click

            Me.s_disp最初から利用者一覧_表示()


        End With

    End Sub
    ''' <summary>
    ''' Builds month entries from newest to oldest, starting 3 months ahead, 6 or a debug count, or
    ''' the month after the expiry date when authorization has expired. The start is capped at the
    ''' month start of w月末 and can then be moved forward again by the debug extension.
    ''' </summary>
    Private Shared Function makeCmb対象年月() As cComboData()
        ' Has 101 slots, but the loop stops once i reaches 99, so at most 100 entries are
        ' returned.
        Dim wTemp_ComboList(100) As cComboData
        Dim i As Integer = -1
        Dim w As Date
        Dim w初期表示月数 As Integer = 3
        If PropIni.IsDebugVer4請求対象年月6月分 Then
            w初期表示月数 = 6
        End If
        If 0 < PropIni.IsDebug_各種年月コンボ延長月数 Then
            w初期表示月数 = PropIni.IsDebug_各種年月コンボ延長月数
        End If

        w = DateSerial(fc.d日付関係.西暦Y_Int(fc.d日付関係.当日(False)), fc.d日付関係.西暦M_Int(fc.d日付関係.当日(False)) + w初期表示月数, 1)

        If m認証.Is認証期限切れ_機能制限中 Then
            w = fc.d日付関係.翌月または前月(PropDB.FC_認証期限日付, 1)

        ElseIf fc_.Is体験版モード Then
            If fc_.Is期間限定の体験版 Then
            End If
        End If
        Dim w月末 As Date = New Date(2021, 3, 31)

        If w > w月末 Then
            w = fc.d日付関係.月初(w月末)
        End If

        If 0 <> PropIni.IsDebug_各種年月コンボ延長月数 Then
            w = fc.d日付関係.翌月または前月(w, PropIni.IsDebug_各種年月コンボ延長月数)
        End If

        Dim w平成26年2月末まで As Date = New Date(2018, 4, 1)

        If PropIni.IsDebug_平成24年1月から表示 Then
            w平成26年2月末まで = New Date(2011, 1, 1)

        End If
        ' Stops once a month falls before w平成26年2月末まで, so a lower bound that is a month start is
        ' still included. Starting 3 months above it gives 4 entries, with i ending at 3.
        i = 0
        Do

            'コンボ項目作成
            Dim w_Data As New cComboData(fc.d日付関係.和暦YM(w, False), CStr(fc.d日付関係.西暦YM_Int(w)))
            wTemp_ComboList(i) = w_Data

            '月減算
            w = DateSerial(fc.d日付関係.西暦Y_Int(w), fc.d日付関係.西暦M_Int(w) - 1, 1)
            'ループの継続判定
            If w平成26年2月末まで > w Then
                Exit Do

            End If
            If 99 <= i Then Exit Do
            i += 1
        Loop

        ' Trims the array to the i+1 entries actually filled.
        ReDim Preserve wTemp_ComboList(i)
        Return wTemp_ComboList
    End Function
    ''' <summary>
    ''' Starts over for the selected month: rebuilds the list, redisplays it and prepares the
    ''' exclusion message for OK.
    ''' </summary>
    Private Sub s_disp最初から利用者一覧_表示()

        Me.make初期_利用者リスト()

        ' Setting False and then True makes CheckedChanged fire even when bulk mode is already
        ' selected, and that event triggers the display.
        Me.radio一括.Checked = False
        Me.radio一括.Checked = True


        Dim w請求対象外 As New cSqlString
        For Each w行データ As cデータ_請求手順_利用者別 In Me.m全体_利用者リスト
            If w行データ.エラー要因 = en.請求_利用者JOB_定義.エラー_なし Then

            Else
                w請求対象外.Add(w行データ.氏名, False, "'", ",", "")
            End If

        Next
        Me.m請求対象外_利用者_メッセージ = ""
        If w請求対象外.IsEmpty Then
        Else
            ' Lists at most 10 excluded names; with 13 excluded it shows 10 and appends "以下、3 名".
            Dim w記載利用者数 As Integer = 10
            Dim w記載 As String = ""
            For ix As Integer = 0 To Math.Min(w記載利用者数 - 1, w請求対象外.List.Length - 1)
                Dim w氏名 As String = w請求対象外.List(ix)
                If "" <> w記載 Then
                    w記載 &= vbCr
                End If
                w記載 &= "　" & w氏名 & " さん"
            Next
            w記載 = "下記の利用者が請求計算から除外されました。" & vbCr & vbCr & w記載
            If w記載利用者数 < w請求対象外.List.Length Then
                w記載 &= vbCr & vbCr & "　　　・・・以下、" & (w請求対象外.List.Length - w記載利用者数) & " 名"
            End If
            Me.m請求対象外_利用者_メッセージ = w記載
        End If

    End Sub
    Private Sub s_disp条件変更による利用者一覧_表示()

        Me.lbl件数.Text = ""
        Me.s_show一覧_利用者リスト()

    End Sub
    Private Sub evCmb対象年月Click(sender As Object, e As EventArgs)
        Call Me.s_disp最初から利用者一覧_表示()
    End Sub
    Private Sub evMySelectよみClick(よみIndex As Integer)
        Call Me.s_disp条件変更による利用者一覧_表示()
    End Sub
    ''' <summary>
    ''' Bulk mode disables the reading selector and redisplays with default checks. The first switch
    ''' to individual mode clears the selection and enables the selector, and then all visible rows
    ''' are unchecked and recounted.
    ''' </summary>
    Private Sub evRadio一括_個別Click(sender As Object, e As EventArgs)
        If CType(sender, RadioButton).Checked Then
        Else
            Exit Sub
        End If


        If sender.Equals(radio一括) Then
            Me.MySelectYomi1.Enabled = False
            Call Me.s_disp条件変更による利用者一覧_表示()

        ElseIf sender.Equals(radio個別) Then
            If Me.MySelectYomi1.Enabled Then
            Else
                Me.m選択済み_利用者リスト.Clear()
                Me.MySelectYomi1.Enabled = True
                Me.MySelectYomi1.SelectYomi(1)
            End If
            For Each obj利用者 As c一覧ComboData In My一覧SelectList1.Items
                obj利用者.IsChecked = False
            Next
            Me.My一覧SelectList1.Refresh()
            Me.My一覧SelectList1_MyCheckBoxClick(-1, Nothing)
        End If
        ' Select-all is only usable in individual mode.
        Me.btn全員を選択.Enabled = Me.radio個別.Checked


    End Sub

    ''' <summary>
    ''' Selecting checks only the visible selectable rows and unchecks the rest. Clearing removes
    ''' only visible rows, so users selected under another reading stay selected. Both rely on the
    ''' row and list index alignment.
    ''' </summary>
    Private Sub evBtn全員を選択Click(sender As Object, e As EventArgs) Handles btn全員を選択.Click
        Dim s As Button = CType(sender, Button)
        Dim isすべて選択_Flg As Boolean = False
        If "全員を選択" = s.Text Then
            isすべて選択_Flg = True
            s.Text = "チェックをはずす"
        Else
            s.Text = "全員を選択"
        End If
        For i行 As Integer = 0 To Me.My一覧SelectList1.Items.Count - 1
            Dim w行 As c一覧ComboData = Me.My一覧SelectList1.Items(i行)
            Dim w利用者データ As cデータ_請求手順_利用者別 = Me.m表示用_利用者リスト(i行)

            If isすべて選択_Flg Then
                If Me.isデフォルト選択可能(w利用者データ) Then
                    w行.IsChecked = isすべて選択_Flg
                    If Me.is選択済みリストに存在する(w利用者データ) Then
                    Else
                        Me.m選択済み_利用者リスト.Add(w利用者データ)
                    End If
                Else
                    w行.IsChecked = False
                    Me.m選択済み_利用者リスト.Remove(w利用者データ)
                End If
            Else
                w行.IsChecked = isすべて選択_Flg
                Me.m選択済み_利用者リスト.Remove(w利用者データ)
            End If
        Next
        ' The recount also resets the caption from the actual check state.
        Me.My一覧SelectList1_MyCheckBoxClick(-1, Nothing)
        Me.My一覧SelectList1.Refresh()
    End Sub

    Private Sub Cancel_Button_Click(sender As System.Object, e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Outside debug, asks for confirmation and includes the exclusion list when there is one. Only
    ''' rows currently in the list count, matched by key against m全体_利用者リスト.
    ''' </summary>
    Private Sub OK_Button_Click(sender As System.Object, e As System.EventArgs) Handles OK_Button.Click
        If fc._IsDebug Then
        Else
            Dim w確認メッセージ As String = Me.m請求対象外_利用者_メッセージ
            If "" = w確認メッセージ Then
                w確認メッセージ = "請求計算を行いますか？"
            Else
                w確認メッセージ &= vbCr & vbCr & "このまま請求計算を行いますか？"
            End If
            If MsgBoxResult.No = MsgBox(w確認メッセージ, MsgBoxStyle.YesNo Or MsgBoxStyle.Information) Then
                Exit Sub
            End If

        End If
        Me.w選択利用者_リスト = New List(Of cデータ_請求手順_利用者別)
        For Each li As c一覧ComboData In Me.My一覧SelectList1.Items
            If li.IsChecked Then
                For Each row利用者 As cデータ_請求手順_利用者別 In Me.m全体_利用者リスト
                    If li.内部キー = row利用者.FK_利用者 Then
                        w選択利用者_リスト.Add(row利用者)
                        Exit For
                    End If
                Next

            End If
        Next
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    Private mIsよみ_強制リフレッシュ As Boolean = True
    Private mOldYomiIndex As Integer = -1

    Private m請求JOBリスト() As cデータ_請求手順定義

    ''' <summary>
    ''' Empty when no user was excluded, which selects the shorter confirmation text.
    ''' </summary>
    Private m請求対象外_利用者_メッセージ As String
    ''' <summary>
    ''' Filled only by OK_Button_Click and read by execute請求計算.
    ''' </summary>
    Private w選択利用者_リスト As New List(Of cデータ_請求手順_利用者別)

    ''' <summary>
    ''' Must follow a successful OK, since it reads the list built there and needs a month selected
    ''' in the combo. It stores the month start in shared info so the next opening preselects that
    ''' month.
    ''' </summary>
    Public Sub execute請求計算()

        Me.請求対象年月YYYYMM_Int = fc.ToInt(CType(Me.cmb請求対象年月.SelectedItem, cComboData).内部キー, False)

        cTMS_請求計算.s_Calc請求計算(Me.w選択利用者_リスト, Me.請求対象年月YYYYMM_Int, Me.請求計算結果_利用者リスト, False)
        mFirstCare_共通情報.Selected利用者請求_対象年月日 = fc.d日付関係.西暦YM_Int2Date月初(Me.請求対象年月YYYYMM_Int)

    End Sub
End Class
