' Runs the daily-work sent-mail screen. It lists the mails a staff member has sent, shows the
' recipients and read state of the selected mail, and lets the user recolor or delete that mail or
' start a new one. The constructor prepares the form and wires the handlers, and the start
' override loads the list through renewList. renewList reads one table row per recipient, merges
' rows that share a send time into one 送信_Data through 送信_Data.Add and 受信グループ情報.Add, and renders
' each mail with edit1行編集. m送信データ_リスト and lst送信ボックス keep the same order, so a clicked row index
' picks the matching mail, which is then kept in fields for the color and delete handlers.
Imports FirstCareV5
Imports FCLib
Public Class cV4_日常業務_TOP_送信メール画面
    Inherits c画面_基本

    ''' <summary>
    ''' Held WithEvents and also handed to Run as its client form. クライアントForm_Nothing releases it.
    ''' </summary>
    Private WithEvents クライアントForm As fV4_日常業務_TOP_送信メール画面
    Public Sub New()
        クライアントForm = New fV4_日常業務_TOP_送信メール画面

        ' Controls stay hidden while the form is being set up. クライアントForm_Myプログラム開始 shows them
        ' again through 初期処理前_コントロール全表示.
        Me.初期処理前_コントロール非表示()

        Run.クライアントForm = Me.クライアントForm
        Run.クライアントFormLoadCompeted = True

        Call Me.CreateControlList()

        With Me.クライアントForm
            '■□■ コントロール に デフォルト値 を セット ■□■
            '**********************************************************************
            '******* 日常支援 (共通) ******************************
            '******* 背景 *****************************************
            .zBase背景_サービス提供.Image = My.Resources.BK_支援_5_日常業務_背景
            '******* 基本  ***************************************
            .zBase連絡メール.Width = 1020 : .zBase連絡メール.Height = 667
            .zBase連絡メール.Top = 0 : .zBase連絡メール.Left = 0

            '******* ボタン関連 *******************************
            Dim iBtn選択中 As MyButton = Me.クライアントForm.btn表示内容_機能説明
            ' Copying the selected colors into the disabled colors makes this button keep its
            ' selected look even when disabled.
            iBtn選択中.Visible = True
            iBtn選択中._My無効_文字色 = iBtn選択中._My選択中_文字色
            iBtn選択中._My無効_表面色 = iBtn選択中._My選択中_表面色
            iBtn選択中._My無効_左上枠色 = iBtn選択中._My選択中_左上枠色
            iBtn選択中._My無効_右下枠色 = iBtn選択中._My選択中_右下枠色
            ' The same treatment applies to the 連絡メール button. Its Clicking event goes to a handler
            ' that sets isCancel to True.
            Dim iBtn無効中 As MyButton = Me.クライアントForm.btn表示内容_連絡メール
            iBtn無効中.Visible = True
            iBtn無効中._My無効_文字色 = iBtn無効中._My選択中_文字色
            iBtn無効中._My無効_表面色 = iBtn無効中._My選択中_表面色
            iBtn無効中._My無効_左上枠色 = iBtn無効中._My選択中_左上枠色
            iBtn無効中._My無効_右下枠色 = iBtn無効中._My選択中_右下枠色
            '******* テキストタグ *******************************
            .lbl送信日時.Text = ""
            .lblタイトル.Text = ""
            .txt内容.Text = ""
            ' Recoloring needs a selected mail, so the button stays off until a row in lst送信ボックス
            ' is clicked.
            .btn色変更.Enabled = False

            '******* コンボボックス *******************************
            .cmb職員.Parent.Visible = Not (FCLib.PropRes.IsUserAdmin = False OrElse "admin" = LCase(FCLib.PropRes.LoginUserId))
            ' The combo is filled and preselected here, before AddHandler_Sub runs, so setting its
            ' selection does not trigger a reload yet.
            Call Me.make職員Combo(.cmb職員)

            ' The initial state comes from the ini setting. The checkbox Click handler writes it
            ' back.
            .chk送信_30日以前のメールを非表示.Checked = FCLib.PropIni.Is連絡メール_30日以前の送信メールを表示しない

        End With

        ' This is a placeholder count; renewList overwrites it with the real number of mails.
        Me.クライアントForm.lbl送信ボックス_表示件数.Text = " 0件"
        '■□■ ハンドル を 追加 ■□■
        '**********************************************************************
        Call Me.AddHandler_Sub()

    End Sub
    ''' <summary>
    ''' Lists cached staff that have a login set up, skipping Nothing entries. Each item shows the
    ''' name, with " *無効*" added for inactive staff, and carries SyokuinCode as its key, which
    ''' renewList uses as the sender ID. The item matching the login ID is preselected; if no item
    ''' matches, nothing is selected.
    ''' </summary>
    Private Sub make職員Combo(combo As ComboBox)
        Dim iPickData As FCLib.cComboData = Nothing

        For Each i職員データ As cデータ_ログイン In mCashManager.mSyokuinJoho
            If i職員データ Is Nothing Then Continue For
            If i職員データ.Isユーザログイン設定済み = False Then Continue For
            Dim s表示内容 As String = i職員データ.氏名
            If i職員データ.IsYuko = False Then s表示内容 &= " *無効*"
            Dim iData As New FCLib.cComboData(s表示内容, i職員データ.SyokuinCode)
            If i職員データ.SyokuinCode = FCLib.PropRes.LoginUserId Then
                iPickData = iData
            End If
            combo.Items.Add(iData)
        Next
        If iPickData IsNot Nothing Then combo.SelectedItem = iPickData
    End Sub
    ''' <summary>
    ''' For normal users this shows the controls and loads the list. The literal "admin" login gets
    ''' a notice instead, unless the debug flag in the ini suppresses it, and the new-mail button is
    ''' disabled, so the list stays empty.
    ''' </summary>
    Public Overrides Sub クライアントForm_Myプログラム開始()
        With Me.クライアントForm
            '■□■ Cursor
            Call Me.初期処理前_コントロール全表示(Nothing)

            .Cursor = Cursors.Default
            If "admin" <> LCase(FCLib.PropRes.LoginUserId) Then
                Call renewList()
            Else
                If PropIni.IsDebugメール警告メッセージ抑止 = False Then MsgBox("Admin以外のユーザでログインしている場合のみ" & vbCr &
                                "当画面の連絡メールを利用できます" & vbCr & vbCr &
                                "※ ユーザの登録は、維持管理のログインユーザ設定画面で行います")
                Me.クライアントForm.btn連絡メール_新規作成.Enabled = False
            End If

        End With
    End Sub

    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub

    Public Overrides Function Getデータ_基本() As cデータ_基本
        Return Nothing 'Getデータ_基本は単票Formが必要。ないときはprivateで作り Getデータ_基本 は Nothingを返す
    End Function
    Public Overrides Function Getフォーム_クライアント() As Form
        Return Me.クライアントForm
    End Function
    ''' <summary>
    ''' This screen has no input to validate, so it always reports success.
    ''' </summary>
    Public Overrides Function IsDataOK(ByVal isNew As Boolean) As Boolean
        Return True
    End Function

    Private Sub クライアントForm_最小化(sender As Object, e As EventArgs)
        ' Handles VisibleChanged: the category-wide common list is shown or hidden along with this
        ' form. The empty first branch skips the case where the form has already been released.
        If クライアントForm Is Nothing Then : ElseIf クライアントForm.Visible Then
            Call Me.カテゴリ別共通リスト_通常表示()
        Else
            Call Me.カテゴリ別共通リスト_非表示()
        End If
    End Sub

    ''' <summary>
    ''' Handlers are added here, at the end of construction, after the controls already hold their
    ''' default values.
    ''' </summary>
    Private Sub AddHandler_Sub()
        With Me.クライアントForm

            AddHandler .VisibleChanged, AddressOf クライアントForm_最小化

            ' The 送信 button's Clicking goes to the same handler that cancels clicks on 表示内容_連絡メール.
            ' The 受信 and 機能説明 buttons switch pages through Run.DispatchPage.
            AddHandler .btn連絡メール_送信._MyClicking, AddressOf クライアントForm_btn表示内容_連絡メールClicking

            AddHandler .btn連絡メール_受信._MyClick, AddressOf クライアントForm_btn連絡メール_受信Click
            AddHandler .btn表示内容_連絡メール._MyClicking, AddressOf クライアントForm_btn表示内容_連絡メールClicking
            AddHandler .btn表示内容_機能説明._MyClick, AddressOf クライアントForm_btn表示内容_機能説明Click

            AddHandler .lst送信ボックス._MyListClick, AddressOf クライアントForm_lst送信ボックスClick
            AddHandler .lst送信先._MyListDoubleClick, AddressOf クライアントForm_lst送信先DoubleClick


            AddHandler .chk送信_30日以前のメールを非表示.Click, AddressOf クライアントForm_chk送信_30日以前のメールを非表示Click
            AddHandler .btn色変更.Click, AddressOf クライアントForm_btn色変更Click

            AddHandler .btn連絡メール_新規作成.Click, AddressOf クライアントForm_btn連絡メール_新規作成Click
            AddHandler .cmb職員.SelectedIndexChanged, AddressOf クライアントForm_cmb職員Click

            AddHandler .btn１件削除.Click, AddressOf クライアントForm_btn送信メール削除Click

        End With
    End Sub

    ''' <summary>
    ''' These hold the mail chosen in lst送信ボックス and its row position. renewList clears the mail but
    ''' not the index, so handlers check the mail first.
    ''' </summary>
    Private m選択行_送信データ As 送信_Data
    Private m選択行_Index As Integer

    Private Sub クライアントForm_btn送信メール削除Click(sender As Object, e As EventArgs)
        With Me.クライアントForm
            ' Deletion does nothing unless a mail is selected, and the user can still back out at
            ' the Yes/No prompt.
            If Me.m選択行_送信データ IsNot Nothing Then
                If MsgBox(Me.m選択行_送信データ.送信データ.タイトル & " のメールを削除してもよろしいですか？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
                ' A mail is stored as one row per recipient, all sharing the sender ID and send
                ' time. Selecting on those two keys therefore deletes every recipient row of the
                ' mail. The send time is matched in 西暦YMDHMS form.
                For Each iAdo As cAdo In New SelectUpdate("T_日常業務_簡易メール情報",
                      mV4_Ado.SQL_検索_任意のキー("送信者ID", Me.m選択行_送信データ.送信データ.送信者ID, False) & " And " &
                      mV4_Ado.SQL_検索_任意のキー("送信日時", fc.d日付関係.西暦YMDHMS(Me.m選択行_送信データ.送信データ.送信日時), False),
                      fc.AdoObj_Upd)
                    iAdo.Delete() : iAdo.Update()
                Next
                ' Reloading rebuilds the list without the deleted mail and resets the selection
                ' and detail fields.
                Call Me.renewList()
                MsgBox("削除しました")

            End If
        End With
    End Sub

    ''' <summary>
    ''' Changing the staff picker reloads the list with that staff member as the sender.
    ''' </summary>
    Private Sub クライアントForm_cmb職員Click(sender As Object, e As EventArgs)
        Call renewList()
    End Sub

    Private Sub クライアントForm_btn連絡メール_新規作成Click(sender As Object, e As EventArgs)
        Run.Show利用者一覧リスト付き_ダイアログ(New cV4_日常業務吹き出し_メール_新規作成, False, False, False)
    End Sub
    ''' <summary>
    ''' Runs after the user-list dialog closes, so a mail just created in it shows up in the list.
    ''' </summary>
    Public Overrides Sub 利用者一覧リスト付き_ダイアログ_Closed()
        Call renewList()
    End Sub

    Private Sub クライアントForm_btn連絡メール_受信Clicking(sender As MyButton, ByRef isCancel As Boolean)
        isCancel = True
    End Sub
    Private Sub クライアントForm_btn連絡メール_受信Click(sender As Object, e As EventArgs)
        ' Switches to sub-page 0 of the current major/minor page. The 機能説明 button uses sub-page 2.
        Call Run.DispatchPage(Run.MajorNo, Run.MinorNo, 0, False)
    End Sub
    Private Sub クライアントForm_btn表示内容_連絡メールClicking(sender As MyButton, ByRef isCancel As Boolean)
        isCancel = True
    End Sub
    Private Sub クライアントForm_btn表示内容_機能説明Click(sender As Object, e As EventArgs)
        Call Run.DispatchPage(Run.MajorNo, Run.MinorNo, 2, False)
    End Sub

    Private Sub クライアントForm_btn色変更Click(sender As Object, e As EventArgs)
        ' Both a selected mail and a non-empty list are required. After renewList the selection is
        ' Nothing, so a stale m選択行_Index is never used here.
        If Me.m選択行_送信データ Is Nothing OrElse Me.クライアントForm.lst送信ボックス.List.Count = 0 Then MsgBox("行が選択されていません。") : Exit Sub

        With Me.クライアントForm
            ' If no radio is checked, the stored color is left unchanged. Clicking a mail always
            ' checks exactly one radio.
            If .radio黒色.Checked = True Then
                Me.m選択行_送信データ.送信データ.表示色 = "黒"
            ElseIf .radio青色.Checked = True Then
                Me.m選択行_送信データ.送信データ.表示色 = "青"
            ElseIf .radio緑色.Checked = True Then
                Me.m選択行_送信データ.送信データ.表示色 = "緑"
            ElseIf .radio赤色.Checked = True Then
                Me.m選択行_送信データ.送信データ.表示色 = "赤"
            End If

            'テーブル更新
            For Each iAdo As cAdo In New SelectUpdate("T_日常業務_簡易メール情報", "[更新キー] = '" & Replace(Me.m選択行_送信データ.送信データ.更新キー, "'", "''") & "'", fc.AdoObj_Upd)
                iAdo.SetString("表示色", Me.m選択行_送信データ.送信データ.表示色)
                iAdo.Update()
                Exit For
            Next

            ' Only this row is rebuilt in place from the updated in-memory data instead of
            ' reloading the whole list. The highlight is then cleared.
            Dim iData行 As cComboData = edit1行編集(Me.m選択行_送信データ)
            .lst送信ボックス.List(m選択行_Index) = iData行
            .lst送信ボックス.ListIndex = -1
            .lst送信ボックス.Refresh()
        End With
    End Sub
    ''' <summary>
    ''' Index is valid for m送信データ_リスト because renewList adds the rows in the same order. The title
    ''' is cut to 50 half-width units and the body is passed through DecodeChar before display.
    ''' </summary>
    Private Sub クライアントForm_lst送信ボックスClick(ByVal Index As Integer, ByRef cd As cComboData)
        With Me.クライアントForm
            Me.m選択行_送信データ = Me.m送信データ_リスト(Index)
            Me.m選択行_Index = Index

            .btn１件削除.Enabled = True
            .lbl送信日時.Text = fc.d日付関係.__和暦HYYdotMMdotDD_内部用(Me.m選択行_送信データ.送信データ.送信日時) & " " & fc.d日付関係.時間HM(Me.m選択行_送信データ.送信データ.送信日時, False)
            .lblタイトル.Text = fc.s文字関係.Mid_半角文字数指定(Me.m選択行_送信データ.送信データ.タイトル, 50, True)
            .txt内容.Text = fc.s文字関係.DecodeChar(Me.m選択行_送信データ.送信データ.内容, True)


            ' Empty or unknown color names fall back to black, matching edit1行編集.
            If Me.m選択行_送信データ.送信データ.表示色 = "青" Then
                .radio青色.Checked = True
            ElseIf Me.m選択行_送信データ.送信データ.表示色 = "緑" Then
                .radio緑色.Checked = True
            ElseIf Me.m選択行_送信データ.送信データ.表示色 = "赤" Then
                .radio赤色.Checked = True
            Else
                .radio黒色.Checked = True
            End If

            Dim c職員名 As Color = System.Drawing.Color.Black
            Dim c既読なし As Color = System.Drawing.Color.FromArgb(192, 0, 0)
            Dim iMeiList As New List(Of MyTreeList.TreeView_Data)

            ' Builds the recipient tree. Recipients in the unnamed group ("") become top-level
            ' rows, and each named group becomes an expandable parent with its recipients as
            ' children. A group's three lists are index-aligned, so pn picks the ID, stored name
            ' and read time of the same recipient.
            For gp As Integer = 0 To Me.m選択行_送信データ.受信グループ情報_リスト.Count - 1
                Dim sグループ名 = Me.m選択行_送信データ.受信グループ情報_リスト(gp).グループ名
                If "" = sグループ名 Then
                    For pn As Integer = 0 To Me.m選択行_送信データ.受信グループ情報_リスト(gp).受信者IDリスト.Count - 1
                        Dim s対象ID As String = Me.m選択行_送信データ.受信グループ情報_リスト(gp).受信者IDリスト(pn)
                        Dim i職員 As cデータ_ログイン = mCashManager.Get職員情報(s対象ID)

                        Dim s対象名 As String = i職員.氏名
                        ' An empty SyokuinCode from the cache is shown as deleted staff, using the
                        ' name stored with the mail after the "(削除)" prefix.
                        If "" = i職員.SyokuinCode Then s対象名 = "(削除)" & Me.m選択行_送信データ.受信グループ情報_リスト(gp).参考受信者名リスト(pn)
                        Dim iData As New MyTreeList.TreeView_Data(" " & s対象名, i職員.SyokuinCode)
                        Dim s既読 As String = "既読"
                        Dim c既読 As Color = c職員名
                        ' The read marker sits at X 184 on top-level rows but at 160 on child
                        ' rows.
                        Dim i文字X座標 As Integer = 184
                        ' A null read time means the recipient has not read the mail: "未読" is
                        ' shown in dark red (192,0,0); otherwise "既読" appears in black.
                        If mAdo.isNullDate(Me.m選択行_送信データ.受信グループ情報_リスト(gp).受信既読リスト(pn)) Then
                            s既読 = "未読"
                            c既読 = c既読なし
                        End If
                        iData._MyAddItem(s既読, True, c既読, i文字X座標)
                        iMeiList.Add(iData)
                    Next

                Else
                    ' The parent row uses the group name both as its text and as its key.
                    Dim iOya As New MyTreeList.TreeView_Data(MyTreeList.行_種別_展開行など.展開行, sグループ名, "", Color.Black, 130, sグループ名)

                    For pn As Integer = 0 To Me.m選択行_送信データ.受信グループ情報_リスト(gp).受信者IDリスト.Count - 1
                        Dim s対象ID As String = Me.m選択行_送信データ.受信グループ情報_リスト(gp).受信者IDリスト(pn)
                        Dim i職員 As cデータ_ログイン = mCashManager.Get職員情報(s対象ID)

                        Dim s対象名 As String = i職員.氏名
                        If "" = i職員.SyokuinCode Then s対象名 = "(削除)" & Me.m選択行_送信データ.受信グループ情報_リスト(gp).参考受信者名リスト(pn)
                        iOya.子リスト.Add(New MyTreeList.TreeView_Data(s対象名, i職員.SyokuinCode))

                        Dim s既読 As String = "既読"
                        Dim c既読 As Color = c職員名
                        Dim i文字X座標 As Integer = 160

                        If mAdo.isNullDate(Me.m選択行_送信データ.受信グループ情報_リスト(gp).受信既読リスト(pn)) Then
                            s既読 = "未読"
                            c既読 = c既読なし
                        End If
                        iOya.子リスト(iOya.子リスト.Count - 1)._MyAddItem(s既読, True, c既読, i文字X座標)
                    Next
                    iMeiList.Add(iOya)

                End If
            Next


            ' Assigning Items replaces the whole tree. Recoloring is enabled now that a mail is
            ' selected.
            .lst送信先.Items = iMeiList
            .btn色変更.Enabled = True

        End With

    End Sub
    ''' <summary>
    ''' Passes the row's key, the mail's 更新キー, to the inbox dialog as extra information.
    ''' </summary>
    Private Sub クライアントForm_lst送信ボックスDoubleClick(ByVal Index As Integer, ByRef cd As cComboData)
        Run.利用者一覧リスト付き_ダイアログ_補足情報 = cd.内部キー
        Run.Show利用者一覧リスト付き_ダイアログ(New cV4_日常業務吹き出し_メール_受信ボックス, False, True, False)
    End Sub
    ''' <summary>
    ''' Double-clicking a recipient only clears the highlight.
    ''' </summary>
    Private Sub クライアントForm_lst送信先DoubleClick(ByVal Index As Integer, ByRef cd As cComboData)
        With Me.クライアントForm.lst送信先
            .ListIndex = -1
            .Refresh()
        End With
    End Sub

    '*** DB更新 ***********************************************
    Private Sub クライアントForm_chk送信_30日以前のメールを非表示Click(sender As Object, e As EventArgs)
        ' renewList reads the checkbox directly, so saving the setting afterwards does not affect
        ' this reload. The ini keeps the choice for the next session.
        Call renewList()
        PropIni.Is連絡メール_30日以前の送信メールを表示しない = Me.クライアントForm.chk送信_30日以前のメールを非表示.Checked
    End Sub



    'メール一覧取得================================================================
    Private m送信データ_リスト As New List(Of 送信_Data)

    Private Sub renewList()
        Dim ioAdo As cAdo = fc.AdoObj_Seq
        With ioAdo

            m送信データ_リスト = New List(Of 送信_Data)
            Dim i判定_30日 As New DateTime
            With Me.クライアントForm
                ' When checked, the cutoff is today minus 30 days, reduced to a date through its
                ' YMD string. When unchecked, it stays at DateTime's default, and the date
                ' condition is added only if isNullDate does not treat that cutoff as null.
                If .chk送信_30日以前のメールを非表示.Checked Then i判定_30日 = DateJp.CDate(fc.d日付関係.西暦YMD(fc.d日付関係.翌日または前日(fc.d日付関係.当日(False), -30)))
            End With
            Dim s送信者ID As String = FCLib.PropRes.LoginUserId
            With Me.クライアントForm
                ' cmb職員.Visible is False when its container was hidden in the constructor, so
                ' non-admin users always get their own login ID as the sender.
                If .cmb職員.Visible AndAlso .cmb職員.SelectedItem IsNot Nothing Then
                    Dim iCombData As FCLib.cComboData = .cmb職員.SelectedItem
                    s送信者ID = iCombData.内部キー
                End If
            End With

            ' Single quotes in the ID are doubled so the value stays a valid SQL string literal.
            Dim s_Where As String = "[送信者ID] = '" & Replace(s送信者ID, "'", "''") & "'"
            If Not mAdo.isNullDate(i判定_30日) Then s_Where &= " And [送信日時] > '" & fc.d日付関係.西暦YMD(i判定_30日) & "'"

            ' Sorting by send time descending puts the newest mail first and keeps rows with
            ' identical send times together.
            .GetRs_SelectAll("T_日常業務_簡易メール情報", s_Where, "[送信日時] desc")
            While .EOF = False
                Dim i送信 As New 送信_Data
                ' A new data object is created for each row, and LoadData_Ado fills it from the
                ' current record.
                i送信.送信データ = New cデータ_連絡メール(New List(Of cItemData), "T_日常業務_簡易メール情報")

                i送信.送信データ.LoadData_Ado(ioAdo)
                送信_Data.Add(Me.m送信データ_リスト, i送信)

                .MoveNext()
            End While

            Me.クライアントForm.lst送信ボックス.ListClear()
            Dim i表示Data As 送信_Data
            For Each i表示Data In Me.m送信データ_リスト
                Dim iData As cComboData = edit1行編集(i表示Data)
                Me.クライアントForm.lst送信ボックス.ListAdd(iData)
            Next
            Me.クライアントForm.lst送信ボックス.Refresh()
        End With
        With Me.クライアントForm
            ' The count is of mails, not rows. For example, a mail sent to 3 staff is 3 rows but 1
            ' entry, and "#,##0" formats 1234 as "1,234 件".
            .lbl送信ボックス_表示件数.Text = Format(Me.クライアントForm.lst送信ボックス.List.Count, "#,##0") & " 件"
            .lblタイトル.Text = ""
            .lbl送信日時.Text = ""
            .lst送信先.ListClear()
            .lst送信先.Refresh()
            .txt内容.Text = ""
            .btn１件削除.Enabled = False
            .btn色変更.Enabled = False
            ' Clearing the selection disables the delete and color actions until a new row is
            ' clicked.
            Me.m選択行_送信データ = Nothing
        End With

        mCashManager.メール着信_設定()
    End Sub

    ''' <summary>
    ''' Renders one mail as a multi-column row keyed by 更新キー. Each _MyAddItem places text at a fixed
    ''' X: 0 for date and time, 100 for the title, 300 for the recipient, 492 for read status and
    ''' 540 for the first body line.
    ''' </summary>
    Private Function edit1行編集(ByVal iデータ As 送信_Data) As cComboData
        Dim i連絡メール As cデータ_連絡メール = iデータ.送信データ

        Dim iData行 As New cComboData("", i連絡メール.更新キー)
        Dim tti As New cComboData.ComboTextItem

        Dim s内容 As String = ""
        Dim c色 As System.Drawing.Color
        Dim i送信日時 As DateTime = i連絡メール.送信日時
        iData行._MyAddItem(fc.d日付関係.__和暦HYYdotMMdotDD_内部用(i送信日時) & " " & fc.d日付関係.時間HM(i送信日時, False), False, Color.Black, 0)

        c色 = Color.Black
        ' Maps the stored color name to a display color. 赤 uses the same dark red as unread marks,
        ' and any other value stays black.
        If i連絡メール.表示色 = "青" Then
            c色 = Color.Blue
        ElseIf i連絡メール.表示色 = "赤" Then
            c色 = Color.FromArgb(192, 0, 0)
        ElseIf i連絡メール.表示色 = "緑" Then
            c色 = Color.Green
        End If
        s内容 = fc.s文字関係.Mid_半角文字数指定(i連絡メール.タイトル, 32, True)
        iData行._MyAddItem(s内容, False, c色, 100)

        Dim i送信先グループ数 As Integer = iデータ.Count_グループ数()
        Dim i送信先_人数 As Integer = iデータ.Count_受信者数()

        ' Every entry made by 送信_Data.Add starts with one group holding one ID, so index (0)(0)
        ' exists. It names the first recipient read.
        Dim iData As cデータ_ログイン = mCashManager.Get職員情報(iデータ.受信グループ情報_リスト(0).受信者IDリスト(0)) '背景に応じたデータの再取得　在籍、非在籍
        s内容 = fc.s文字関係.Mid_半角文字数指定(iData.氏名, 20, False)
        ' For one recipient the column shows that recipient's name. When all recipients are in one
        ' named group, for example 3 in "A", it shows just "A". With several groups or an unnamed
        ' first group, for example 2 ungrouped plus "B", " 他" is appended to the first name or
        ' group name.
        If 1 < i送信先_人数 Then
            Dim s_gp名 As String = iデータ.受信グループ情報_リスト(0).グループ名
            If "" <> s_gp名 Then s内容 = fc.s文字関係.Mid_半角文字数指定(s_gp名, 20, False)
            If 1 < i送信先グループ数 OrElse "" = s_gp名 Then
            ElseIf i送信先_人数 = iデータ.受信グループ情報_リスト(0).受信者IDリスト.Count Then
                GoTo skip010
            End If
            s内容 &= " 他"
skip010:
        End If
        iData行._MyAddItem(s内容, False, Color.Black, 300)

        i送信日時 = i連絡メール.既読日時
        Dim s既読 As String = "既読"
        c色 = Color.Black
        ' With several recipients the column shows read/total, for example "2/3" in dark red;
        ' "3/3" appears in black. A single recipient uses that row's own 既読日時.
        If 1 < i送信先_人数 Then
            s既読 = String.Format("{0}/{1}", iデータ.既読Count, i送信先_人数)
            If iデータ.既読Count <> i送信先_人数 Then c色 = Color.FromArgb(192, 0, 0)
        Else
            If mAdo.isNullDate(i送信日時) Then
                s既読 = "未読"
                c色 = Color.FromArgb(192, 0, 0)
            End If
        End If
        iData行._MyAddItem(s既読, False, c色, 492)

        '内容1行目
        c色 = Color.Black
        ' Shows the body text up to the first vbCr, cut to 52 half-width units.
        s内容 = fc.s文字関係.Mid_半角文字数指定(fc.s文字関係.Mid_指定文字直前まで(i連絡メール.内容, vbCr), 52, True)
        iData行._MyAddItem(s内容, False, c色, 540)

        Return iData行
    End Function

#Region " 送信データのグループ化関連 "

    ''' <summary>
    ''' One recipient group of a mail, where an empty name means the recipients were addressed
    ''' individually. The ID, name and read-time lists stay parallel: index n in each refers to the
    ''' same recipient.
    ''' </summary>
    Public Class 受信グループ情報
        Public グループ名 As String
        Public 受信者IDリスト As List(Of String)
        Public 参考受信者名リスト As List(Of String)
        Public 受信既読リスト As List(Of DateTime)

        ''' <summary>
        ''' Looks for a group with the same name, where "" matches only "". A recipient ID already
        ''' in that group is ignored; otherwise its ID, name and read time are appended at the same
        ''' index. If no group matches, a new one-recipient group is added at the end. The same ID
        ''' may still appear in two different groups.
        ''' </summary>
        Public Shared Sub Add(ByVal ioリスト As List(Of 受信グループ情報),
                                    ByVal iグループ名 As String, ByVal i受信者ID As String, ByVal i受信者名 As String, ByVal i既読日時 As DateTime)
            For Each i受信グループ情報 As cV4_日常業務_TOP_送信メール画面.受信グループ情報 In ioリスト
                If "" = i受信グループ情報.グループ名 Then
                    If "" = iグループ名 Then
                        For Each 受信者ID As String In i受信グループ情報.受信者IDリスト
                            If 受信者ID = i受信者ID Then
                                '既にリスト済み
                                Exit Sub
                            End If
                        Next
                        i受信グループ情報.受信者IDリスト.Add(i受信者ID)
                        i受信グループ情報.参考受信者名リスト.Add(i受信者名)
                        i受信グループ情報.受信既読リスト.Add(i既読日時)
                        Exit Sub
                    End If
                ElseIf i受信グループ情報.グループ名 = iグループ名 Then
                    For Each 受信者ID As String In i受信グループ情報.受信者IDリスト
                        If 受信者ID = i受信者ID Then
                            '既にリスト済み
                            Exit Sub
                        End If
                    Next
                    i受信グループ情報.受信者IDリスト.Add(i受信者ID)
                    i受信グループ情報.参考受信者名リスト.Add(i受信者名)
                    i受信グループ情報.受信既読リスト.Add(i既読日時)
                    Exit Sub
                End If
            Next

            Dim iGP As New 受信グループ情報
            iGP.グループ名 = iグループ名
            iGP.受信者IDリスト = New List(Of String)
            iGP.受信者IDリスト.Add(i受信者ID)
            iGP.参考受信者名リスト = New List(Of String)
            iGP.参考受信者名リスト.Add(i受信者名)
            iGP.受信既読リスト = New List(Of DateTime)
            iGP.受信既読リスト.Add(i既読日時)
            ioリスト.Add(iGP)
        End Sub

    End Class

    ''' <summary>
    ''' One sent mail merged from its per-recipient rows. 送信データ holds the first row loaded, and
    ''' 既読Count counts merged rows that carry a read time.
    ''' </summary>
    Private Class 送信_Data
        Public 受信グループ情報_リスト As List(Of 受信グループ情報)
        Public 既読Count As Integer
        Public 送信データ As cデータ_連絡メール

        ''' <summary>
        ''' Rows belong to the same mail only when their send times are exactly equal. Each call
        ''' scans the whole list.
        ''' </summary>
        Public Shared Sub Add(ByVal ioリスト As List(Of 送信_Data), i追加する_送信データ As 送信_Data)
            Dim b追加済み As Boolean = False
            For Each iData As 送信_Data In ioリスト
                If i追加する_送信データ.送信データ.送信日時 = iData.送信データ.送信日時 Then
                    b追加済み = True
                    受信グループ情報.Add(iData.受信グループ情報_リスト, i追加する_送信データ.送信データ.グループ名,
                                         i追加する_送信データ.送信データ.受信者ID, i追加する_送信データ.送信データ.受信者名,
                                         i追加する_送信データ.送信データ.既読日時
                                         )
                    If Not mAdo.isNullDate(i追加する_送信データ.送信データ.既読日時) Then iData.既読Count += 1
                    Exit For
                End If
            Next
            If Not b追加済み Then
                '**  無かった場合、追加処理
                i追加する_送信データ.受信グループ情報_リスト = New List(Of 受信グループ情報)
                受信グループ情報.Add(i追加する_送信データ.受信グループ情報_リスト, i追加する_送信データ.送信データ.グループ名,
                                     i追加する_送信データ.送信データ.受信者ID, i追加する_送信データ.送信データ.受信者名,
                                     i追加する_送信データ.送信データ.既読日時
                                     )
                If Not mAdo.isNullDate(i追加する_送信データ.送信データ.既読日時) Then i追加する_送信データ.既読Count += 1
                ioリスト.Add(i追加する_送信データ)
            End If
        End Sub

        ''' <summary>
        ''' Returns how many entries cSqlString holds after each group name is added. edit1行編集 uses
        ''' this to choose the recipient label.
        ''' </summary>
        Public Function Count_グループ数() As Integer
            Dim iSqlStr As New cSqlString
            For Each i受信グループ情報 As 受信グループ情報 In Me.受信グループ情報_リスト
                iSqlStr.Add(i受信グループ情報.グループ名, True, "", ",", "")
            Next
            Return iSqlStr.List.Length
        End Function
        ''' <summary>
        ''' Totals the recipient IDs over all groups; IDs repeated within one group were already
        ''' dropped by 受信グループ情報.Add.
        ''' </summary>
        Public Function Count_受信者数() As Integer
            Dim i受信者数 As Integer = 0
            For Each i受信グループ情報 As 受信グループ情報 In Me.受信グループ情報_リスト
                i受信者数 += i受信グループ情報.受信者IDリスト.Count
            Next
            Return i受信者数
        End Function
    End Class

#End Region

#Region " 使わない関数 "
    Public Overrides Sub bcカテゴリ別共通リスト_Refresh()
    End Sub
    Public Overrides Sub カテゴリ別共通リスト_Clicking(ByRef isCancel As Boolean)
    End Sub
    Public Overrides Sub カテゴリ別共通リスト_Click(ByVal hokensyaNo As String)
    End Sub
    ''' <summary>
    ''' Reports リスト表示なし to the base class. The category-list refresh and click overrides above are
    ''' empty.
    ''' </summary>
    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        Return en.XXリスト表示.リスト表示なし
    End Function

#End Region



End Class
