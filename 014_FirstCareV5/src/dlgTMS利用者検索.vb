' Searches the TMS user list and, when no one matches, registers a new TMS user from the entered
' details. The form opens in search mode, and ChangeMode clears the status labels and shows either
' the result grid group or the registration group. btnCopy_Click moves the search inputs into the
' registration fields and fills the address from the postal code. btnTMS登録_Click gets the cloud
' codes, builds the registration parameter and posts it. On a zero code it stores the returned id
' in mTmsCsuId and closes with Yes.
Imports FCLib
Imports FcTmgProvider

Public Class dlgTMS利用者検索

    ''' <summary>
    ''' Attached to txt姓 and txt名 in Load; their Converted events append each reading to the
    ''' matching kana box.
    ''' </summary>
    Private WithEvents m姓ふりがな As IMEComp.Furigana
    Private WithEvents m名ふりがな As IMEComp.Furigana
    Private mTmgRenkei As New RenkeiRiyosha
    Private mTmgConvert As New RenkeiCodeConvert
    ''' <summary>
    ''' Holds the postal code as it was on entering the field, so Validated can skip the address
    ''' lookup when nothing changed.
    ''' </summary>
    Private mPreZip As String

    ''' <summary>
    ''' Cleared on Load and when no cloud code is found; set only by a registration that returns
    ''' code 0.
    ''' </summary>
    Public mTmsCsuId As String = String.Empty

    ''' <summary>
    ''' Mode names passed to ChangeMode; any other string leaves both the result and registration
    ''' groups hidden.
    ''' </summary>
    Private Const MODE_SEARCH As String = "検索"
    Private Const MODE_RESULT As String = "抽出"
    Private Const MODE_REGIST As String = "登録"

    Private Const MSG_ID_SELECT_USER As String = "3500"
    Private Const MSG_RESPONSE_NULL As String = "レスポンスオブジェクトがNULLです。"
    Private Const MSG_CLOUD_CODE_NULL As String = "クラウドコードを取得することができませんでした。"

    Private Sub dlgTMS利用者検索_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        mTmsCsuId = String.Empty

        m姓ふりがな = New IMEComp.Furigana(txt姓)
        m名ふりがな = New IMEComp.Furigana(txt名)

        ' The birth date control's inner text box is hooked here so the era label is redrawn on
        ' every edit of the registration date.
        AddHandler date生年月日_登録.TextBox1.TextChanged, AddressOf date生年月日_登録_TextChanged
        ChangeMode(MODE_SEARCH)

        ' These three address inputs are the ones Set_登録Address fills from the postal lookup.
        zip本人_登録.TextBox1.BackColor = Color.FromArgb(232, 255, 232)
        hist都道府県_本人_登録.ComboBox1.BackColor = Color.FromArgb(232, 255, 232)
        hist市区町村_本人_登録.ComboBox1.BackColor = Color.FromArgb(232, 255, 232)
    End Sub

    Private Sub dlgTMS利用者検索_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        txt姓.Focus()
    End Sub

    ' Older search by the list call; the search button runs btnSearch_ClickAsync, whose result columns the
    ' caller reads, so this one is not wired to it.
    Private Async Sub btn検索_Click(sender As Object, e As EventArgs)

        Dim hBase As FcTmgModel.DataModel.TMSModel.V1000000.Renkei.OutRange_Get

        ' Sex is sent as "1" or "2", or an empty string when neither radio is checked; hyphens are
        ' removed from the zip, so "123-4567" becomes "1234567".
        hBase = Await mTmgRenkei.lget_利用者一覧_検索(
                    txt姓.Text,
                    txt名.Text,
                    date生年月日.TextBox1.Text,
                    If(RadioButton1.Checked, "1", If(RadioButton2.Checked, "2", "")),
                    Replace(zip本人.Text, "-", ""))

        If hBase Is Nothing Then
            MsgBox("取得に失敗のため画面表示を中止します。")
            Me.Close()
            Exit Sub
        End If

        '取得できたのは空か1件なので、最初の件で判断可能
        If hBase.Response IsNot Nothing AndAlso 0 < hBase.Response.Count Then
            ' A missing first item or info makes this comparison Nothing, which If treats as
            ' false, so the dialog closes without a message as it does for a non-zero ErrNo.
            If hBase.Response.First?.info?.ErrNo = 0 Then
                '正常取得データあり
            Else
                Me.Close()
                Exit Sub
            End If
        Else
            'データなし
        End If

        ChangeMode(MODE_RESULT)
        ' The whole response list is wrapped into a single grid row; an empty or missing response
        ' binds an empty list, so the grid shows no rows.
        Dim hOut As New OutRange_Custom With {.Response = hBase.Response}
        dgv.DataSource = If(hBase.Response IsNot Nothing AndAlso 0 < hBase.Response.Count,
                            New List(Of OutRange_Custom) From {hOut},
                            New List(Of OutRange_Custom))

        With dgv

            .Enabled = True
            .MultiSelect = False
            .AllowUserToResizeRows = False
            .RowHeadersVisible = False
            .MultiSelect = False
            .AllowUserToResizeColumns = False

            ' Columns are set by position, so the first three bound properties of OutRange_Custom
            ' get these widths and headers.
            .Columns.Item(0).Width = 200
            .Columns.Item(0).HeaderText = "住所"
            .Columns.Item(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            .Columns.Item(1).Width = 150
            .Columns.Item(1).HeaderText = "tms_csu_id"
            .Columns.Item(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            .Columns.Item(2).Width = 150
            .Columns.Item(2).HeaderText = "fc_csu_no"
            .Columns.Item(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        End With

        txt姓.Focus()
    End Sub

    Private Async Sub btnTMS登録_Click(sender As Object, e As EventArgs) Handles btnTMS登録.Click

        Dim input_code As https.apis.RenkeiRiyoshaRegister.CsuRegister_Param = Nothing
        Dim hBase As FcTmgModel.DataModel.TMSModel.V1000000.Renkei.OutRange_Register

        input_code = New https.apis.RenkeiRiyoshaRegister.CsuRegister_Param
        ' TMG環境の現システムIDを自動取得
        Task.Run(Sub()
                     mTmgConvert.Initialize()
                     input_code.cloud_code = mTmgConvert.cloudcode
                     input_code.cloud_subcode = mTmgConvert.cloud_subcode
                 End Sub).Wait()

        If Not String.IsNullOrEmpty(input_code.cloud_code) Then
            '正常
        Else
            PropMsg.Show(input_code.cloud_code, MSG_CLOUD_CODE_NULL)
            mTmsCsuId = String.Empty
            Exit Sub
        End If

        input_code.name_l = txt姓_登録.Text.Trim
        input_code.name_f = txt名_登録.Text.Trim
        input_code.kana_l = txt姓_かな_登録.Text.Trim
        input_code.kana_f = txt名_かな_登録.Text.Trim

        input_code.birthday = date生年月日_登録.TextBox1.Text
        ' Unlike the search, registration sends "0" when neither sex radio is checked.
        input_code.sex_cd = If(RadioButton1_登録.Checked, "1", If(RadioButton2_登録.Checked, "2", "0"))

        input_code.zip = Replace(zip本人_登録.Text, "-", "")
        input_code.pref = hist都道府県_本人_登録.ComboBox1.Text.Trim
        ' City and street line are joined with no separator, for example "A市" and "1-2" give
        ' "A市1-2".
        input_code.addr1 = hist市区町村_本人_登録.ComboBox1.Text.Trim & txt住所1_本人_登録.Text.Trim
        input_code.addr2 = txt住所2_本人_登録.Text.Trim

        hBase = Await mTmgRenkei.lget_利用者一覧_新規追加(input_code)

        If hBase Is Nothing Then
            MsgBox("取得に失敗のため画面表示を中止します。")
            Me.Close()
            Exit Sub
        End If

        ' Code 0 returns Yes with the new id, and any other code returns Cancel and leaves
        ' mTmsCsuId unchanged. An empty response keeps the dialog open and shows the message with
        ' action_name in place of "レスポンス".
        If hBase.Response IsNot Nothing AndAlso 0 < hBase.Response.Count Then
            If hBase.Response.First?.code = 0 Then
                mTmsCsuId = hBase.Response.First?.tms_csu_id
                DialogResult = System.Windows.Forms.DialogResult.Yes
                Me.Close()
            Else
                DialogResult = System.Windows.Forms.DialogResult.Cancel
                Me.Close()
            End If
        Else
            PropMsg.Show(hBase.result_cd, Replace(MSG_RESPONSE_NULL, "レスポンス", hBase.action_name))
            Exit Sub
        End If

    End Sub

    Private Sub btn選択_Click(sender As Object, e As EventArgs) Handles btn選択.Click

        ' Only checks that a row is current; mTmsCsuId is not set here.
        If dgv.CurrentRow Is Nothing Then
            PropMsg.Show(MSG_ID_SELECT_USER, MsgBoxStyle.OkOnly, "")
        Else
            'ok
            Me.DialogResult = Windows.Forms.DialogResult.Yes
            Me.Close()
        End If

    End Sub

    Private Sub btnCopy_Click(sender As Object, e As EventArgs) Handles btnCopy.Click
        ' ChangeMode runs first because it clears the era and sex labels that Show元号 and
        ' Rdo性別_CheckedChanged redraw below.
        ChangeMode(MODE_REGIST)
        txt姓_登録.Text = txt姓.Text
        txt姓_かな_登録.Text = txt姓_かな.Text
        txt名_登録.Text = txt名.Text
        txt名_かな_登録.Text = txt名_かな.Text
        date生年月日_登録.TextBox1.Text = date生年月日.TextBox1.Text
        Show元号()
        If RadioButton1.Checked Then
            RadioButton1_登録.Checked = True
            ' Called directly because CheckedChanged does not fire when the registration radio was
            ' already checked.
            Rdo性別_CheckedChanged(RadioButton1_登録, Nothing)
        ElseIf RadioButton2.Checked Then
            RadioButton2_登録.Checked = True
            Rdo性別_CheckedChanged(RadioButton2_登録, Nothing)
        End If
        zip本人_登録.Text = zip本人.Text
        ' Setting Text does not pass through the Enter and Validated handlers, so the address
        ' lookup is run here.
        Set_登録Address()
    End Sub

    Private Sub btn閉じる_Click(sender As Object, e As EventArgs) Handles btn閉じる.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    Private Sub m姓ふりがな_Converted(sender As Object, e As IMEComp.ConvertedEventArgs) Handles m姓ふりがな.Converted
        ' Each reading is appended and then cut to MaxLength, e.g. with MaxLength 10, 8 existing
        ' characters plus 4 new keep the first 10.
        txt姓_かな.Text += e.FuriganaString
        If txt姓_かな.Text.Length > txt姓_かな.MaxLength Then
            txt姓_かな.Text = txt姓_かな.Text.Substring(0, txt姓_かな.MaxLength)
        End If
    End Sub
    Private Sub m名ふりがな_Converted(sender As Object, e As IMEComp.ConvertedEventArgs) Handles m名ふりがな.Converted
        txt名_かな.Text += e.FuriganaString
        If txt名_かな.Text.Length > txt名_かな.MaxLength Then
            txt名_かな.Text = txt名_かな.Text.Substring(0, txt名_かな.MaxLength)
        End If
    End Sub

    Private Sub Rdo性別_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1_登録.CheckedChanged,
        RadioButton2_登録.CheckedChanged

        Dim rdo As RadioButton = DirectCast(sender, RadioButton)

        lblSex.Text = String.Empty
        lblSex.BackColor = Nothing
        lblSex.Visible = True

        ' Keyed on the radio's caption, so renaming the radios changes which label colour appears.
        If rdo.Text = "男性" Then
            lblSex.Text = "男"
            lblSex.BackColor = Color.Blue
        ElseIf rdo.Text = "女性" Then
            lblSex.Text = "女"
            lblSex.BackColor = Color.Red
        Else
            lblSex.Visible = False
        End If

    End Sub

    Private Sub date生年月日_登録_TextChanged(sender As Object, e As EventArgs)
        Show元号()
    End Sub


    Private Sub zip本人_登録_Enter(sender As Object, e As EventArgs) Handles zip本人_登録.Enter
        mPreZip = zip本人_登録.Text
    End Sub

    Private Sub zip本人_登録_Validated(sender As Object, e As EventArgs) Handles zip本人_登録.Validated
        ' Only a changed postal code triggers the lookup, so manual address edits survive leaving
        ' an unchanged zip field.
        If mPreZip = zip本人_登録.Text Then
            '変化がない場合　特に何もしない
        Else
            Set_登録Address()
        End If
    End Sub

    Private Sub ChangeMode(mode As String)

        ' Every mode starts from the same reset: labels cleared and hidden, both groups hidden and
        ' the grid made read-only with full-row selection.
        lblErrorMes.Text = String.Empty
        lblErrorMes.Visible = False

        lbl年号.Text = String.Empty
        lbl年号.BackColor = Color.DarkGreen
        lbl年号.Visible = False

        lblSex.Text = String.Empty
        lblSex.BackColor = Nothing
        lblSex.Visible = False

        grpResult.Visible = False
        grpRegist.Visible = False

        dgv.EditMode = DataGridViewEditMode.EditProgrammatically
        dgv.ColumnHeadersDefaultCellStyle.BackColor = Color.Green
        dgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        dgv.AllowUserToAddRows = False

        lblYajirushi.Visible = False

        Select Case mode
            Case MODE_SEARCH
            Case MODE_RESULT
                grpResult.Visible = True
            Case MODE_REGIST
                grpRegist.Visible = True
                lblYajirushi.Visible = True
        End Select

    End Sub

    Private Sub Show元号()
        lbl年号.Text = String.Empty
        lbl年号.Visible = True

        Dim boEnd As Boolean = False
        ' The first era name found in the date text wins, in the order the dictionary enumerates;
        ' with no match the label stays hidden.
        For Each EnraDic As KeyValuePair(Of Date, String) In FCLib.fc.d日付関係.GetJapanaseEras
            If date生年月日_登録.TextBox1.Text.Contains(EnraDic.Value) Then
                lbl年号.Text = EnraDic.Value
                boEnd = True
                Exit For
            End If
        Next
        If boEnd = False Then
            lbl年号.Visible = False
        End If

    End Sub
    Private Sub Set_登録Address()

        ' GetJusyo's result is split on tabs into prefecture, city and street, and is passed
        ' through RedimPreserve with 2 before indexes 0 to 2 are read.
        Dim strArr() As String = Split(fc_.fcDll郵便番号辞書.GetJusyo(zip本人_登録._My郵便番号, ""), vbTab)
        strArr = FCLib.fc.s文字関係.RedimPreserve(strArr, 2)


        ' When all three parts are empty, the existing address fields are left as they are.
        If strArr(0) & strArr(1) & strArr(2) = String.Empty Then
            Exit Sub
        End If

        hist都道府県_本人_登録._Myデータ取得または設定 = strArr(0)
        hist市区町村_本人_登録._Myデータ取得または設定 = strArr(1)
        txt住所1_本人_登録.Text = strArr(2)
        txt住所2_本人_登録.Text = String.Empty

    End Sub

    Private Function MakeParmValue(beforeValue As String) As String
        ' Doubles each single quote and wraps the value in quotes, so O'Neil becomes 'O''Neil'.
        Dim ret As String = beforeValue.Replace("'", "''")
        ret = "'" & ret & "'"
        Return ret
    End Function


End Class
