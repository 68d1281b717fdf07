' Collects the settings for a send sheet (comment, sending office, sender, detail output) printed
' with the usage/provision forms, for the target month shown in the header. OnLoad restores saved
' INI options and reads the comment from K_管理情報, choosing the column by service-provision mode.
' SaveSettings validates the input, writes it back to the INI options and the table, and copies
' the values into shared members of c印刷_利用提供票_別表. OnFormClosing runs SaveSettings only when
' DialogResult is OK, and sets Run.利用者一覧リスト付き_ダイアログ_戻り値 to 続ける or 戻る for the calling dialog.
Imports FCLib

Public Class dlg利用提供票_送信票

    ''' <summary>
    ''' These sender properties pass straight through to ucFaX送信元Selector; SaveSettings reads them
    ''' for validation, for saving, and for publishing to c印刷_利用提供票_別表.
    ''' </summary>
    Public ReadOnly Property 送信元事業所情報() As cCashJigyosyo
        Get
            Return Me.ucFaX送信元Selector.送信元事業所情報
        End Get
    End Property

    Public ReadOnly Property 送信元事業所名() As String
        Get
            Return Me.ucFaX送信元Selector.送信元事業所名
        End Get
    End Property

    Public ReadOnly Property 送信元Is施設() As Boolean
        Get
            Return Me.ucFaX送信元Selector.送信元Is施設
        End Get
    End Property

    Public ReadOnly Property 送信者キー() As String
        Get
            Return Me.ucFaX送信元Selector.送信者キー
        End Get
    End Property

    Public ReadOnly Property 送信者名() As String
        Get
            Return Me.ucFaX送信元Selector.送信者名
        End Get
    End Property

    Public ReadOnly Property コメント() As String
        Get
            Return txtコメント.Text
        End Get
    End Property

    Public ReadOnly Property 明細出力() As Boolean
        Get
            Return chk明細出力.Checked()
        End Get
    End Property

    Public Sub New(ByVal 対象年月 As Date)

        ' この呼び出しはデザイナーで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        Me.lbl対象年月.Text = StrConv(FCLib.fc.d日付関係.和暦YM(対象年月, False), VbStrConv.Wide)
    End Sub

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        MyBase.OnLoad(e)

        ' ウィンドウの項目をクリア
        For Each obj As Object In Me.Controls
            Dim t As System.Windows.Forms.TextBoxBase = TryCast(obj, System.Windows.Forms.TextBoxBase)
            If t IsNot Nothing Then
                t.Text = ""
            End If
        Next

        Me.chk送信票出力.Checked = PropIni_.PrintOption利用提供票別表_送信票出力

        Dim login職員 As cデータ_ログイン = mCashManager.Get職員情報(PropRes.LoginUserId)

        ' Only admins get the saved sender restored, matching SaveSettings, which only stores the
        ' sender key for admins.
        If login職員.Is権限_Admin = True Then
            Dim 送信者キー As String = PropIni_.PrintOption利用提供票別表_送信票_送信者キー
            If Not String.IsNullOrEmpty(送信者キー) Then
                Me.ucFaX送信元Selector.Select送信者(送信者キー)
            End If
        End If

        Dim 送信元事業所PK_Key As String = PropIni_.PrintOption利用提供票別表_送信票_送信元事業所PK_Key
        Dim 送信元事業所名 As String = PropIni_.PrintOption利用提供票別表_送信票_送信元事業所名
        Dim 送信元Is施設 As Boolean = PropIni_.PrintOption利用提供票別表_送信票_送信元Is施設

        ' A facility sender can be selected with an empty key, so the facility flag alone is
        ' enough to trigger the selection.
        If 送信元Is施設 Or Not String.IsNullOrEmpty(送信元事業所PK_Key) Then
            Me.ucFaX送信元Selector.cbo自社事業所.SelectItemBy事業所PK_Key(送信元事業所PK_Key, 送信元Is施設, 送信元事業所名)
        End If
        ' This runs after the selection step, so a saved name replaces whatever name the selection
        ' produced.
        If Not String.IsNullOrEmpty(送信元事業所名) Then
            Me.ucFaX送信元Selector.送信元事業所名 = 送信元事業所名
        End If

        ' The INI option stores the inverse flag ("no details"), so it is negated here and again
        ' when saving.
        Me.chk明細出力.Checked = Not PropIni_.PrintOption利用提供票別表_送信票_明細出力なし

        With fc.AdoObj_Seq
            If FCLib.fc.Isサービス提供モード Then
                ' In service-provision mode, when no name was saved, the default name comes from
                ' the サービス提供票用名称 column of M_登録情報_自社.
                If String.IsNullOrEmpty(送信元事業所名) Then
                    .GetRs(String.Format("select * From {0}", "M_登録情報_自社"))
                    Me.ucFaX送信元Selector.送信元事業所名 = .GetString("サービス提供票用名称")
                End If

                .GetRs(String.Format("select * From {0}", "K_管理情報"))
                ' Vertical tabs stored in the column are turned into CRLF line breaks so the text
                ' box shows multiple lines.
                Me.txtコメント.Text = Replace(.GetString("実績報告FAX送信票コメント"), vbVerticalTab, vbCrLf)
                Me.txtコメント.SelectionStart = 0
            Else
                .GetRs(String.Format("select * From {0}", "K_管理情報"))
                Me.txtコメント.Text = Replace(.GetString("提供票別表FAX送信票コメント"), vbVerticalTab, vbCrLf)
                Me.txtコメント.SelectionStart = 0
            End If
        End With

        Me.txtコメント.ContextMenuStrip = New cMyContextMenu("K_管理情報", "実績報告FAX送信票コメント", "", Nothing, Nothing)

        ' This call is needed because CheckedChanged does not fire when the restored value equals
        ' the current one.
        Me.SetEnabled()
    End Sub

    Private Sub btn印刷詳細設定_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn印刷詳細設定.Click
        ' Settings are validated and published before the detail print dialog opens; if validation
        ' fails, nothing opens.
        If SaveSettings() = False Then
            Return
        End If

        Dim clientForm As New c印刷ダイアログ_一括_提供票や別表など(True)
        clientForm.モーダルダイアログから起動 = True
        ' After a preview, the result is marked 戻る and this dialog closes without OK, so
        ' OnFormClosing also records 戻る.
        AddHandler clientForm.Afterプレビュー, Sub()
                                                   Run.利用者一覧リスト付き_ダイアログ_戻り値 = en.吹き出し_戻り値.戻る
                                                   Me.Close()
                                               End Sub
        AddHandler clientForm.クライアントForm.FormClosed, Sub()
                                                               Me.Enabled = True
                                                           End Sub
        ' This form stays disabled until the detail dialog's client form closes and the FormClosed
        ' handler re-enables it.
        Me.Enabled = False
        Run.Show利用者一覧リスト付き_ダイアログ(clientForm, True, False, False)
    End Sub

    Private Sub OK_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Using dlg As New dlg利用提供票別表印刷()
            dlg.InitControls(True)
            dlg.ApplySettings()

            ' If the bulk print is cancelled, DialogResult is never set, so the dialog stays open.
            If dlg.Is一括印刷_取消し = True Then Return
        End Using

        ' Setting DialogResult closes the modal form, and OnFormClosing then saves the settings.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel

    End Sub

    Protected Overrides Sub OnFormClosing(ByVal e As System.Windows.Forms.FormClosingEventArgs)
        MyBase.OnFormClosing(e)

        If Me.DialogResult = DialogResult.OK Then
            If SaveSettings() = False Then
                ' A validation failure cancels the close, so the user can correct the focused
                ' field.
                e.Cancel = True
            Else
                Run.利用者一覧リスト付き_ダイアログ_戻り値 = en.吹き出し_戻り値.続ける
            End If

        Else
            Run.利用者一覧リスト付き_ダイアログ_戻り値 = en.吹き出し_戻り値.戻る
        End If

    End Sub

    Private Function SaveSettings() As Boolean
        ' Validation applies only when sheet output is checked: a comment is always required, and
        ' an office is required unless the sender is a facility.
        If Me.chk送信票出力.Checked = True Then
            If String.IsNullOrEmpty(Me.txtコメント.Text) Then
                MsgBox("コメントが入力されていません。")
                Me.txtコメント.Focus()
                Return False
            End If


            If 送信元Is施設 = False Then
                If Me.送信元事業所情報 Is Nothing Then
                    MsgBox("送信元事業所が選択されていません。")
                    Me.ucFaX送信元Selector.cbo自社事業所.Focus()
                    Return False
                End If
            End If
        End If

        PropIni_.PrintOption利用提供票別表_送信票出力 = Me.chk送信票出力.Checked

        Dim login職員 As cデータ_ログイン = mCashManager.Get職員情報(PropRes.LoginUserId)
        If login職員.Is権限_Admin = True Then
            PropIni_.PrintOption利用提供票別表_送信票_送信者キー = Me.送信者キー
        End If

        If Me.送信元事業所情報 Is Nothing Then
            ' Storing an empty key means the next load skips office selection unless the facility
            ' flag is set.
            PropIni_.PrintOption利用提供票別表_送信票_送信元事業所PK_Key = ""
        Else
            PropIni_.PrintOption利用提供票別表_送信票_送信元事業所PK_Key = Me.送信元事業所情報.PK_サービス事業者
        End If
        PropIni_.PrintOption利用提供票別表_送信票_送信元事業所名 = Me.送信元事業所名
        PropIni_.PrintOption利用提供票別表_送信票_送信元Is施設 = Me.送信元Is施設

        PropIni_.PrintOption利用提供票別表_送信票_明細出力なし = Not chk明細出力.Checked

        ' The comment column depends on the mode, the same way it does in OnLoad.
        With fc.AdoObj_Upd
            If FCLib.fc.Isサービス提供モード Then
                .GetRs_Update("K_管理情報", "")
                .SetString("実績報告FAX送信票コメント", Me.コメント)
                .Update()
            Else
                .GetRs_Update("K_管理情報", "")
                .SetString("提供票別表FAX送信票コメント", Me.コメント)
                .Update()
            End If
        End With

        ' These values are published to shared members of c印刷_利用提供票_別表.
        c印刷_利用提供票_別表.送信票出力 = Me.chk送信票出力.Checked
        c印刷_利用提供票_別表.送信票_送信元事業所情報 = Me.送信元事業所情報
        c印刷_利用提供票_別表.送信票_送信元事業所名 = Me.送信元事業所名
        c印刷_利用提供票_別表.送信票_送信元Is施設 = Me.送信元Is施設
        c印刷_利用提供票_別表.送信票_送信者名 = Me.送信者名
        c印刷_利用提供票_別表.送信票_コメント = Me.コメント
        c印刷_利用提供票_別表.送信票_明細出力 = Me.明細出力

        Return True
    End Function

    Private Sub SetEnabled()
        ' The comment and sender controls are enabled only while send sheet output is checked.
        Dim isEnabled As Boolean = Me.chk送信票出力.Checked
        Me.lblコメント.Enabled = isEnabled
        Me.txtコメント.Enabled = isEnabled
        Me.ucFaX送信元Selector.Enabled = isEnabled

    End Sub

    Private Sub chk送信票出力_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk送信票出力.CheckedChanged
        SetEnabled()
    End Sub
End Class
