' Shows the logged-in user's received contact mails in a list, with a detail pane and a display
' colour for each mail. On start, a non-admin user gets renewList, which queries T_日常業務_簡易メール情報
' and fills m送信データ_リスト and lst受信ボックス in the same newest-first order. Clicking a row looks up the
' mail by that shared index, marks it read in the table and fills the detail pane. The colour
' button writes the chosen colour back to the selected row. The tab and send buttons switch pages
' through Run.DispatchPage.
Imports FcBackup
Imports SeltaLor
Imports FcMcsProvider
Imports fcZipCode
Imports FCLib

Public Class cV4_日常業務_TOP_受信メール画面
    Inherits c画面_基本

    ''' <summary>
    ''' Label shown when a mail has no group name, both in the detail pane and, with two leading
    ''' spaces, in the list column.
    ''' </summary>
    Public Shared グループ_未指定_文字列 As String = "---"

    Private WithEvents クライアントForm As fV4_日常業務_TOP_受信メール画面

    ''' <summary>
    ''' The mail last clicked in the list, or Nothing after renewList; btn色変更Click does nothing
    ''' while it is Nothing.
    ''' </summary>
    Private m選択行_送信データ As cデータ_連絡メール
    ''' <summary>
    ''' Row position of the selected mail, valid for both m送信データ_リスト and lst受信ボックス because renewList
    ''' adds to them in step.
    ''' </summary>
    Private m選択行_Index As Integer

    ''' <summary>
    ''' One loaded mail row; renewList fills only 送信データ here.
    ''' </summary>
    Private Class 送信_Data
        Public 送信データ As cデータ_連絡メール
        Public 受信者Idリスト As List(Of String)
        Public 既読Count As Integer
    End Class

    ''' <summary>
    ''' Kept parallel to lst受信ボックス: entry N holds the mail shown on list row N, so any change to one
    ''' list must be made to the other.
    ''' </summary>
    Private m送信データ_リスト As New List(Of 送信_Data)

    Public Sub New()
        クライアントForm = New fV4_日常業務_TOP_受信メール画面
        初期処理前_コントロール非表示()
        ' The form is registered with Run before layout, so the framework can reach it during the
        ' rest of the constructor.
        Run.クライアントForm = クライアントForm
        Run.クライアントFormLoadCompeted = True
        Dim cItemList = Me.CreateControlList()

        With クライアントForm
            .zBase背景_サービス提供.Image = My.Resources.BK_支援_5_日常業務_背景

            .zBase連絡メール.Width = 1020
            .zBase連絡メール.Height = 667
            .zBase連絡メール.Top = 0
            .zBase連絡メール.Left = 0
            With .btn表示内容_機能説明
                .Visible = True
                ' Copying the selected colours into the disabled colours makes the tab look
                ' selected even while disabled.
                ._My無効_文字色 = ._My選択中_文字色
                ._My無効_表面色 = ._My選択中_表面色
                ._My無効_左上枠色 = ._My選択中_左上枠色
                ._My無効_右下枠色 = ._My選択中_右下枠色
            End With

            With .btn表示内容_連絡メール
                .Visible = True
                ._My無効_文字色 = ._My選択中_文字色
                ._My無効_表面色 = ._My選択中_表面色
                ._My無効_左上枠色 = ._My選択中_左上枠色
                ._My無効_右下枠色 = ._My選択中_右下枠色
            End With

            .lbl受信日時.Text = ""
            .lblタイトル.Text = ""
            .lbl職員グループ名.Text = ""
            .lbl送信者名.Text = ""
            .txt内容.Text = ""
            .btn色変更.Enabled = False

            ' The 30-day filter checkbox starts from the saved ini setting, and renewList reads
            ' the checkbox rather than the ini value.
            .chk受信_30日以前のメールを非表示.Checked = PropIni.Is連絡メール_30日以前の受信メールを表示しない
        End With
        クライアントForm.lbl受信ボックス_表示件数.Text = " 0件"

        '======================================================================
        'イベントハンドラーの設定
        Call AddHandler_Sub()
    End Sub

    Public Overrides Sub クライアントForm_Myプログラム開始()
        With クライアントForm
            初期処理前_コントロール全表示()
            .Cursor = System.Windows.Forms.Cursors.Default
        End With
        ' The comparison is case-insensitive, so "Admin" or "ADMIN" also skips loading the list
        ' and gets the message instead.
        If LCase(PropRes.LoginUserId) <> "admin" Then
            renewList()
        Else
            If PropIni.IsDebugメール警告メッセージ抑止 = False Then
                MsgBox("Admin以外のユーザでログインしている場合のみ" & vbCr _
                     & "当画面の連絡メールを利用できます" & vbCr _
                     & vbCr _
                     & "※ ユーザの登録は、維持管理のログインユーザ設定画面で行います")
            End If
        End If
    End Sub

    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub

    Public Overrides Function Getデータ_基本() As cデータ_基本
        Return Nothing
    End Function

    Public Overrides Function Getフォーム_クライアント() As Form
        Return クライアントForm
    End Function

    Public Overrides Function IsDataOK(ByVal isNew As Boolean) As Boolean
        Return True
    End Function

    ''' <summary>
    ''' MyBase.VisibleChanged += new EventHandler(クライアントForm_最小化);
    ''' MyBase = クライアントForm
    ''' </summary>
    Private Sub クライアントForm_最小化(ByVal sender As Object, ByVal e As EventArgs)
        ' Guard for events that arrive after クライアントForm_Nothing has cleared the form reference.
        If クライアントForm Is Nothing Then Exit Sub
        If クライアントForm.Visible Then
            カテゴリ別共通リスト_通常表示()
        Else
            カテゴリ別共通リスト_非表示()
        End If
    End Sub

    Private Sub AddHandler_Sub()
        With クライアントForm
            '======================================================================
            'クライアントフォームのイベント
            AddHandler .VisibleChanged, AddressOf クライアントForm_最小化

            '======================================================================
            'btn...のイベント
            AddHandler .btn連絡メール_受信._MyClicking, AddressOf クライアントForm_btn表示内容_連絡メールClicking
            ' Page indices passed to DispatchPage: 1 for the send button and 2 for the
            ' feature-explanation tab, both within the current major and minor page.
            AddHandler .btn連絡メール_送信._MyClick, AddressOf クライアントForm_btn連絡メール_送信Click
            ' Clicks on the received-mail tabs are cancelled, since this screen is already the one
            ' they would show.
            AddHandler .btn表示内容_連絡メール._MyClicking, AddressOf クライアントForm_btn表示内容_連絡メールClicking
            AddHandler .btn表示内容_機能説明._MyClick, AddressOf クライアントForm_btn表示内容_機能説明Click

            '======================================================================
            'lst...,grd...のイベント
            AddHandler .lst受信ボックス._MyListClick, AddressOf クライアントForm_lst受信ボックスClick

            AddHandler .chk受信_30日以前のメールを非表示.Click, AddressOf クライアントForm_chk受信_30日以前のメールを非表示Click
            AddHandler .btn色変更.Click, AddressOf クライアントForm_btn色変更Click
        End With
    End Sub


    Private Sub クライアントForm_btn連絡メール_受信Clicking(ByVal sender As MyButton, ByRef isCancel As Boolean)
        isCancel = True
    End Sub

    Private Sub クライアントForm_btn連絡メール_送信Click(ByVal sender As Object, ByVal e As EventArgs)
        Call Run.DispatchPage(Run.MajorNo, Run.MinorNo, 1, False)
    End Sub

    Private Sub クライアントForm_btn表示内容_連絡メールClicking(ByVal sender As MyButton, ByRef isCancel As Boolean)
        isCancel = True
    End Sub

    Private Sub クライアントForm_btn表示内容_機能説明Click(ByVal sender As Object, ByVal e As EventArgs)
        Call Run.DispatchPage(Run.MajorNo, Run.MinorNo, 2, False)
    End Sub

    Private Sub クライアントForm_btn色変更Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Without a clicked row there is no mail to recolour.
        If m選択行_送信データ Is Nothing Then Exit Sub
        With クライアントForm
            ' If no radio button is checked, 表示色 keeps its current value and that value is written
            ' back unchanged.
            If .radio黒色.Checked Then
                m選択行_送信データ.表示色 = "黒"
            ElseIf .radio青色.Checked Then
                m選択行_送信データ.表示色 = "青"
            ElseIf .radio緑色.Checked Then
                m選択行_送信データ.表示色 = "緑"
            ElseIf .radio赤色.Checked Then
                m選択行_送信データ.表示色 = "赤"
            End If
            Dim caAdo As cAdo
            ' Only the first row matching 更新キー is updated; single quotes are doubled so the key
            ' cannot end the SQL string literal.
            For Each caAdo In New SelectUpdate("T_日常業務_簡易メール情報", "[更新キー] = '" & Replace(m選択行_送信データ.更新キー, "'", "''") & "'", fc.AdoObj_Upd)
                caAdo.SetString("表示色", m選択行_送信データ.表示色)
                caAdo.Update()
                Exit For
            Next
            ' The list row is rebuilt so the title column takes the new colour, and the selection
            ' is cleared afterwards.
            Dim cc As cComboData = edit1行編集(m選択行_送信データ)
            .lst受信ボックス.List(m選択行_Index) = cc
            .lst受信ボックス.ListIndex = -1
            .lst受信ボックス.Refresh()
        End With
    End Sub

    Private Sub クライアントForm_lst受信ボックスClick(ByVal Index As Integer, ByRef cd As cComboData)
        With クライアントForm
            ' Index is used as-is on the parallel list, so it must come from the list that
            ' renewList last filled.
            m選択行_送信データ = m送信データ_リスト(Index).送信データ
            m選択行_Index = Index
            ' Holding Shift opens a mail without marking it read.
            If My.Computer.Keyboard.ShiftKeyDown = False Then
                Dim caAdo As cAdo
                For Each caAdo In New SelectUpdate("T_日常業務_簡易メール情報", "[更新キー] = '" & Replace(m選択行_送信データ.更新キー, "'", "''") & "'", fc.AdoObj_Upd)
                    ' Each click without Shift overwrites 既読日時 with the current time, even if the
                    ' mail was read before.
                    m選択行_送信データ.既読日時 = fc.d日付関係.当日(False)
                    caAdo.SetDate("既読日時", m選択行_送信データ.既読日時)
                    caAdo.Update()
                    Exit For
                Next
                ' Refreshes the new-mail state after the read flag changes.
                Call mCashManager.メール着信_設定()
            End If
            ' Rebuilding the row turns its 未読 column into 既読.
            cd = edit1行編集(m選択行_送信データ)
            .lst受信ボックス.List(Index) = cd
            .lst受信ボックス.Refresh()
            .lbl受信日時.Text = fc.d日付関係.和暦YMDHM(m選択行_送信データ.送信日時)
            ' The detail title allows 50 half-width characters, against 32 in the list column.
            .lblタイトル.Text = fc.s文字関係.Mid_半角文字数指定(m選択行_送信データ.タイトル, 50, True)
            Dim cり As cデータ_ログイン = mCashManager.Get職員情報(m選択行_送信データ.送信者ID)
            Dim 表示氏名 As String = cり.氏名
            ' An empty SyokuinCode means the sender is no longer in the staff cache, so the name
            ' stored with the mail is shown with a "(削除)" prefix.
            If cり.SyokuinCode = "" Then 表示氏名 = "(削除)" & m選択行_送信データ.送信者名
            .lbl送信者名.Text = 表示氏名
            .lbl職員グループ名.Text = m選択行_送信データ.グループ名
            If .lbl職員グループ名.Text = "" Then .lbl職員グループ名.Text = Trim(グループ_未指定_文字列)
            .txt内容.Text = fc.s文字関係.DecodeChar(m選択行_送信データ.内容, True)
            ' Syncs the radio buttons with the mail's colour; an unknown value leaves the previous
            ' radio checked.
            Select Case m選択行_送信データ.表示色
                Case "黒" : .radio黒色.Checked = True
                Case "青" : .radio青色.Checked = True
                Case "緑" : .radio緑色.Checked = True
                Case "赤" : .radio赤色.Checked = True
            End Select
            .btn色変更.Enabled = True
        End With
    End Sub

    Private Sub クライアントForm_lst受信ボックスDoubleClick(ByVal Index As Integer, ByRef cd As cComboData)
        ' cd.内部キー is the mail's 更新キー, set by edit1行編集, and is passed to the dialog as extra
        ' information.
        Run.利用者一覧リスト付き_ダイアログ_補足情報 = cd.内部キー
        Run.Show利用者一覧リスト付き_ダイアログ(New cV4_日常業務吹き出し_メール_受信ボックス, False, True, False)
    End Sub

    Private Sub クライアントForm_chk受信_30日以前のメールを非表示Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' renewList reads the checkbox's new state directly; the setting is then saved so the next
        ' screen start uses it.
        renewList()
        PropIni.Is連絡メール_30日以前の受信メールを表示しない = クライアントForm.chk受信_30日以前のメールを非表示.Checked
    End Sub


    Private Sub renewList()
        Dim adoSeq As cAdo = fc.AdoObj_Seq
        With adoSeq
            Dim s検索条件 As String
            ' A fresh list and a cleared selection, so a colour change cannot target a mail from
            ' the previous load.
            m送信データ_リスト = New List(Of 送信_Data)
            m選択行_送信データ = Nothing
            Dim d推移表示開始日 As Date = Nothing
            If クライアントForm.chk受信_30日以前のメールを非表示.Checked Then
                ' With the filter on, the start date is today minus 30 days, converted to a date
                ' through its YMD string.
                d推移表示開始日 = DateJp.CDate(fc.d日付関係.西暦YMD(fc.d日付関係.翌日または前日(fc.d日付関係.当日(False), -30)))
            End If
            s検索条件 = "[受信者ID] = '" & Replace(PropRes.LoginUserId, "'", "''") & "'"
            ' A null start date means the filter is off, and only the recipient condition is used.
            If mAdo.isNullDate(d推移表示開始日) = False Then
                s検索条件 &= " And [送信日時] > '" & fc.d日付関係.西暦YMD(d推移表示開始日) & "'"
            End If
            ' For admin the condition is cleared, so every user's mail is loaded.
            If LCase("admin") = LCase(PropRes.LoginUserId) Then s検索条件 = ""
            ' Newest mail first, which fixes the order shared by the list and m送信データ_リスト.
            adoSeq.GetRs_SelectAll("T_日常業務_簡易メール情報", s検索条件, "[送信日時] desc")
            クライアントForm.lst受信ボックス.ListClear()
            Dim cData As 送信_Data
            Do While adoSeq.EOF = False
                cData = New 送信_Data
                cData.送信データ = New cデータ_連絡メール(New List(Of cItemData), "T_日常業務_簡易メール情報")
                cData.送信データ.LoadData_Ado(adoSeq)
                m送信データ_リスト.Add(cData)
                Dim cc As cComboData = edit1行編集(cData.送信データ)
                クライアントForm.lst受信ボックス.ListAdd(cc)
                adoSeq.MoveNext()
            Loop
            クライアントForm.lst受信ボックス.Refresh()
        End With
        クライアントForm.lbl受信ボックス_表示件数.Text = Format(クライアントForm.lst受信ボックス.List.Count, "#,##0") & " 件"
        Call mCashManager.メール着信_設定()
    End Sub

    ''' <summary>
    ''' Builds one list row whose internal key is 更新キー. Its columns sit at x offsets 0, 100, 300,
    ''' 380, 507 and 540: send date and time, coloured title of 32 characters, sender of 11
    ''' characters, group, read state, and the content's first line cut to 52 characters.
    ''' </summary>
    Private Function edit1行編集(ByVal iDB_データ As cデータ_連絡メール) As cComboData
        Dim cc As New cComboData("", iDB_データ.更新キー)
        Dim s表示 As String = ""
        Dim cり As cデータ_ログイン
        Dim d As Date = iDB_データ.送信日時
        cc._MyAddItem(fc.d日付関係.__和暦HYYdotMMdotDD_内部用(d) & " " & fc.d日付関係.時間HM(d, False), False, Color.Black, 0)
        Dim co As Color = Color.Black
        ' 黒 or any unknown value keeps the title black, and 赤 maps to a dark red.
        Select Case iDB_データ.表示色
            Case "青"
                co = Color.Blue
            Case "赤"
                co = Color.FromArgb(192, 0, 0)
            Case "緑"
                co = Color.Green
        End Select
        s表示 = fc.s文字関係.Mid_半角文字数指定(iDB_データ.タイトル, 32, True)
        cc._MyAddItem(s表示, False, co, 100)
        cり = mCashManager.Get職員情報(iDB_データ.送信者ID)
        Dim 表示氏名 As String = cり.氏名
        If cり.SyokuinCode = "" Then 表示氏名 = "(削除)" & iDB_データ.送信者名
        s表示 = fc.s文字関係.Mid_半角文字数指定(表示氏名, 11, False)
        cc._MyAddItem(s表示, False, Color.Black, 300)
        s表示 = iDB_データ.グループ名
        If s表示 = "" Then s表示 = "  " & Trim(グループ_未指定_文字列)
        cc._MyAddItem(s表示, False, Color.Black, 380)
        d = iDB_データ.既読日時
        Dim ss As String = "既読"
        co = Color.Black
        ' A null 既読日時 marks the mail as unread, shown in dark red.
        If mAdo.isNullDate(d) Then
            ss = "未読"
            co = Color.FromArgb(192, 0, 0)
        End If
        cc._MyAddItem(ss, False, co, 507)
        co = Color.Black
        ' Only the text before the first vbCr goes into the list column.
        s表示 = fc.s文字関係.Mid_半角文字数指定(fc.s文字関係.Mid_指定文字直前まで(iDB_データ.内容, vbCr), 52, True)
        cc._MyAddItem(s表示, False, co, 540)
        Return cc
    End Function

    Public Overrides Sub bcカテゴリ別共通リスト_Refresh()
    End Sub
    Public Overrides Sub カテゴリ別共通リスト_Clicking(ByRef isCancel As Boolean)
    End Sub
    Public Overrides Sub カテゴリ別共通リスト_Click(ByVal hokensyaNo As String)
    End Sub
    ''' <summary>
    ''' This screen shows no category common list, so the list overrides above are left empty.
    ''' </summary>
    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        Return en.XXリスト表示.リスト表示なし
    End Function

End Class
