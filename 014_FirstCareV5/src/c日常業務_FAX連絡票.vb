' Drives a screen for FAX contact sheets stored in table T_日常業務_FAX連絡票. It hands the form's
' controls to the base record-screen class through the overridden properties. It loads rows,
' limited to the login user's own rows unless the login is "admin", copies each row between data
' objects and row controls in both directions, and saves through mData. A separate search panel
' reads the whole table, filters it in memory against six conditions and lays out result rows. The
' chosen display order is kept in PropIni.FAX連絡票_表示順, written by the radio handlers and read back
' at program start; IsPrint and IsSaved are flags shared between printing, saving and list clicks.
Imports FCLib

Public Class c日常業務_FAX連絡票
    Inherits FirstCareV5.Abstract画面_記録系クラス

    '起動時の設定
    Dim WithEvents クライアントForm As f日常業務_FAX連絡票
    Dim my詳細行 As My日常業務_FAX連絡票_行
    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub
    Public Overrides ReadOnly Property 画面_クライアントForm As Form
        Get
            Return クライアントForm
        End Get
    End Property
    ''' <summary>
    ''' Each read creates a new My利用者パネル, so nothing set on one returned panel carries over to the
    ''' next read.
    ''' </summary>
    Public Overrides ReadOnly Property 画面_利用者パネル As My利用者パネル
        Get
            Return New My利用者パネル
        End Get
    End Property
    Public Overrides ReadOnly Property DB_TBL_NAME() As String
        Get
            Return "T_日常業務_FAX連絡票"
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_My検索パネル As My記録系_検索パネル
        Get
            Return New My記録系_検索パネル
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_Pnl追加行 As Panel
        Get
            Return クライアントForm.Panel追加行
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_Pnl追加行ベース As Panel
        Get
            Return クライアントForm.Panel追加行ベース
        End Get
    End Property
    '以下形式固定(コントロール名だけが異なる)
    Public Overrides ReadOnly Property 画面_btn先頭 As Button
        Get
            Return クライアントForm.btn先頭
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_btn前ページ表示 As Button
        Get
            Return クライアントForm.btn前10件
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_btn次ページ表示 As Button
        Get
            Return クライアントForm.btn次10件
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_btn末尾 As Button
        Get
            Return クライアントForm.btn末尾
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_lbl現在表示件数 As Label
        Get
            Return クライアントForm.lbl現在表示件数
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_rb昇順 As RadioButton
        Get
            Return クライアントForm.rb昇順
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_rb降順 As RadioButton
        Get
            Return クライアントForm.rb降順
        End Get
    End Property
    ''' <summary>
    ''' The form has no number-order radio, so a new detached control is returned on every read, and
    ''' Enabled or Checked set on it (as the constructor and InvokeEnabledControls do) is not kept.
    ''' </summary>
    Public Overrides ReadOnly Property 画面_rb番号順 As RadioButton
        Get
            Return New RadioButton
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_lbl登録件数 As Label
        Get
            Return クライアントForm.lbl登録件数
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_btn行追加 As Button
        Get
            Return クライアントForm.btn行追加
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_btn行削除 As Button
        Get
            Return クライアントForm.btn行削除
        End Get
    End Property
    ''' <summary>
    ''' Same as 画面_rb番号順: up and down moves have no form control, so each read yields a new,
    ''' detached button.
    ''' </summary>
    Public Overrides ReadOnly Property 画面_btn上移動 As Button
        Get
            Return New Button
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_btn下移動 As Button
        Get
            Return New Button
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_cmb対象年月 As ComboBox
        Get
            Return クライアントForm.cmb対象年月
        End Get
    End Property
    Public Sub New()
        クライアントForm = New f日常業務_FAX連絡票
        Call Init画面Cntrls()
        AddHandler_Sub()
        Run.クライアントForm = クライアントForm
        Run.クライアントFormLoadCompeted = True
        Dim ctlList As List(Of cItemData) = MyBase.CreateControlList()
        ' mData returns Nothing until this assignment, so nothing before this line may touch
        ' mData.
        myData = New cデータ_日常業務_FAX連絡票
        '項目数
        Dim I As Integer
        Dim m行 As My日常業務_FAX連絡票_行
        ' Creates 表示行数 row controls with indices 0 to 表示行数 - 1; for example 10 gives rows 0 to 9.
        For I = 0 To 表示行数 - 1
            m行 = New My日常業務_FAX連絡票_行
            行Init(m行, I)
        Next
        ' With no user selected the sort radios are disabled; the number-order one is a detached
        ' control, so only ascending and descending visibly change.
        If Selected利用者Key = "" Then
            Me.画面_rb昇順.Enabled = False
            Me.画面_rb降順.Enabled = False
            Me.画面_rb番号順.Enabled = False
        End If
        Call dlg日常業務_FAX連絡票_ロゴ設定.Set設定状況(クライアントForm.lblロゴ設定)
        Call カテゴリ別共通リスト_非表示()
    End Sub

    Public Overrides Sub クライアントForm_Myプログラム開始()
        ' Setting Checked to False and then True makes CheckedChanged fire even when the radio is
        ' already checked, so rb更新日降順_Click runs and the base descending handler applies the
        ' order.
        If FCLib.PropIni.FAX連絡票_表示順 = "更新日降順" Then
            クライアントForm.rb更新日降順.Checked = False
            クライアントForm.rb更新日降順.Checked = True
        Else
            ' An empty setting falls back to descending; any value other than those handled here
            ' leaves the radios as they are.
            If FCLib.PropIni.FAX連絡票_表示順 = "" Or FCLib.PropIni.FAX連絡票_表示順 = "降順" Then
                Me.画面_rb降順.Checked = True
            ElseIf FCLib.PropIni.FAX連絡票_表示順 = "昇順" Then
                Me.画面_rb昇順.Checked = True
            End If
        End If
        MyBase.クライアントForm_Myプログラム開始()
        ' Clears IsUpdate on every row after the base start has loaded them, so the values just
        ' displayed are not counted as edits.
        For Each GyoCtl As My記録系_行_基本 In Me.画面_Pnl追加行.Controls
            GyoCtl.IsUpdate = False
        Next
        IsSaved = False
    End Sub

    Private myData As cデータ_日常業務_FAX連絡票
    Public Overrides ReadOnly Property mData() As cデータ_記録系クラス_基本
        Get
            Return myData
        End Get
    End Property
    ''' <summary>
    ''' 常に真を返す
    ''' </summary>
    Public Overrides Function IsDataOK(isNew As Boolean) As Boolean
        ' No row is ever rejected, so saving always reaches ClsSaveData.
        Return True
    End Function

    Public Overrides Sub InvokeEnabledControls(ByRef itemList As List(Of cItemData), isEnabled As Boolean)
        MyBase.InvokeEnabledControls(itemList, isEnabled)
        クライアントForm.btn印刷.Enabled = True
        Me.画面_cmb対象年月.Enabled = True
        Me.画面_btn行追加.Enabled = True
        Me.画面_btn行削除.Enabled = True
        Me.画面_btn上移動.Enabled = True
        Me.画面_btn下移動.Enabled = True
    End Sub

    Public Overrides Sub InvokeLoadData()
        MyBase.InvokeLoadData()
        Dim whereStr As String
        Dim othChk = ""
        ' "admin" loads every row; any other login gets only rows whose [作成者] is its own id.
        If PropRes.LoginUserId = "admin" Then
            whereStr = ""
        Else
            ' Single quotes are doubled to stay inside the SQL literal; a login id O'Neil becomes
            ' [作成者] = 'O''Neil'.
            whereStr = String.Format("[作成者] = '{0}'", PropRes.LoginUserId.Replace("'", "''"))
        End If
        mData.LoadInf(Me.DB_TBL_NAME, whereStr, othChk)
        ' Sort uses the row type's default comparison; Reverse then turns it into descending order
        ' for both the descending and the update-date-descending radio.
        Me.mData.詳細行リスト.Sort()
        If Me.画面_rb降順.Checked Or クライアントForm.rb更新日降順.Checked Then
            Me.mData.詳細行リスト.Reverse()
        End If
    End Sub

    Public Overrides Sub Invoke行Data2Screen(n As Integer, GyoCtl As My記録系_行_基本)
        MyBase.Invoke行Data2Screen(n, GyoCtl)
        Dim ctl As My日常業務_FAX連絡票_行 = CType(GyoCtl, My日常業務_FAX連絡票_行)
        ' Fields are read through a cast to c記録系_基本 from entry n of the filtered list, the same
        ' list that Invoke行Screen2Data writes into.
        ctl.cmb区分.Text = CType(行データ検索後リスト(n), c記録系_基本).区分
        ctl.Date作成日._My日付 = 行データ検索後リスト(n).年月日
        Dim RadioButton1 As RadioButton
        ' The destination type is matched to a radio button by its caption. When no caption
        ' matches, all the buttons are unchecked.
        For Each RadioButton1 In New RadioButton() {ctl.rb宛先_事業所, ctl.rb宛先_利用者, ctl.rb宛先_その他}
            RadioButton1.Checked = (RadioButton1.Text = CType(行データ検索後リスト(n), c記録系_基本).宛先_種類)
        Next
        ctl.txt表題.Text = 行データ検索後リスト(n).表題
        ctl.txt内容._MyText = 行データ検索後リスト(n).内容
        ctl.txt送信先.Text = CType(行データ検索後リスト(n), c記録系_基本).送信先
        ctl.txt担当者1.Text = CType(行データ検索後リスト(n), c記録系_基本).担当者1
        ctl.txt担当者2.Text = CType(行データ検索後リスト(n), c記録系_基本).担当者2
        ctl.txtTEL._My電話番号 = CType(行データ検索後リスト(n), c記録系_基本).TEL
        ctl.txtFAX._My電話番号 = CType(行データ検索後リスト(n), c記録系_基本).FAX
        ctl.txt送信枚数.Text = CType(行データ検索後リスト(n), c記録系_基本).送信枚数
        ' Assigned after every field, so the row's flag ends as the stored value whatever the
        ' assignments above did to it.
        ctl.IsUpdate = CType(行データ検索後リスト(n), c記録系_基本).IsUpdate
    End Sub

    Public Overrides Function ClsSaveData() As Boolean
        ' Returns True once SaveInf returns; an exception from SaveInf propagates out instead of
        ' yielding False.
        mData.SaveInf(DB_TBL_NAME)
        Return True
    End Function

    Public Overrides Sub 利用者リスト更新()
        MyBase.利用者リスト更新()
    End Sub

    Public Overrides Sub Invoke行Screen2Data(ByRef GyoData As c記録系_基本, GyoCtl As My記録系_行_基本)
        MyBase.Invoke行Screen2Data(GyoData, GyoCtl)
        With GyoData
            Dim ctl As My日常業務_FAX連絡票_行 = CType(GyoCtl, My日常業務_FAX連絡票_行)
            .区分 = ctl.cmb区分.Text
            .年月日 = ctl.Date作成日._My日付
            Dim RadioButton1 As RadioButton
            ' Writes the caption of a checked button; if none is checked, 宛先_種類 keeps its previous
            ' value, and if several were, the last in this order wins.
            For Each RadioButton1 In New RadioButton() {ctl.rb宛先_事業所, ctl.rb宛先_利用者, ctl.rb宛先_その他}
                If RadioButton1.Checked Then
                    .宛先_種類 = RadioButton1.Text
                End If
            Next
            .送信先 = ctl.txt送信先.Text
            .担当者1 = ctl.txt担当者1.Text
            .担当者2 = ctl.txt担当者2.Text
            .TEL = ctl.txtTEL._My電話番号
            .FAX = ctl.txtFAX._My電話番号
            .送信枚数 = ctl.txt送信枚数.Text
            .表題 = ctl.txt表題.Text
            .内容 = ctl.txt内容._MyText
        End With

    End Sub

    ''' <summary>
    ''' イベントハンドラを設定する。基本部分に追加する
    ''' </summary>
    Public Overrides Sub AddHandler_Sub()
        MyBase.AddHandler_Sub()
        With クライアントForm
            ' The search button and the update-date radio are wired here; every other handler
            ' comes from the base class.
            AddHandler .btn検索.Click, AddressOf クライアントForm_検索
            AddHandler .rb更新日降順.CheckedChanged, AddressOf rb更新日降順_Click
        End With
    End Sub

    ''' <summary>
    ''' 共通初期化処理
    ''' </summary>
    Public Overrides Sub Init画面Cntrls()
        ' Set before MyBase.Init画面Cntrls so the value is already in place when the base
        ' initialization runs.
        cmb対象年月開始月 = FCLib.fc.d日付関係.和暦YMD(#4/1/2018#, False)
        MyBase.Init画面Cntrls()
        Dim bln登録者選択 As Boolean
        With クライアントForm
            .cmb検索_宛先.Items.Add("")
            .cmb検索_宛先.Items.Add("事業者")
            .cmb検索_宛先.Items.Add("利用者")
            .cmb検索_宛先.Items.Add("その他")
            .cmb検索_作成者.Items.Clear()
            ' The first item has key "なし", which the search treats as no author filter.
            .cmb検索_作成者.Items.Add(New cComboData("", "なし"))
            Dim Syokuin As cデータ_ログイン
            For Each Syokuin In mCashManager.mSyokuinJoho
                ' Nothing entries are skipped and only staff with IsYuko set are listed, keyed by
                ' SyokuinCode.
                If Syokuin Is Nothing Then Continue For
                If Syokuin.IsYuko Then
                    .cmb検索_作成者.Items.Add(New cComboData(Syokuin.Sei & " " & Syokuin.Mei, Syokuin.SyokuinCode))
                End If
            Next
            'デフォルトのユーザーを選択
            Dim 作成者Index As Integer = 0
            ' 作成者Index tracks the item index. If the login user is not among the active staff, nothing
            ' is selected and the author filter is skipped.
            For Each ComboData As cComboData In .cmb検索_作成者.Items
                ' Matches the login id against item keys; 作成者Index counts from the "なし" item, so
                ' the first staff member is index 1.
                If ComboData.内部キー = FCLib.PropRes.LoginUserId Then
                    .cmb検索_作成者.SelectedIndex = 作成者Index
                    bln登録者選択 = True
                    Exit For
                End If
                作成者Index = 作成者Index + 1
            Next
            If bln登録者選択 = False Then
                .cmb検索_作成者.SelectedIndex = -1
            End If
            Dim clm As New List(Of String())

            ' Fixed order: empty (no filter), なし, 重要, 至急; the search compares the displayed text
            ' with each row's 区分.
            .cmb検索_区分.Items.Insert(0, New cComboData("", ""))
            .cmb検索_区分.Items.Insert(1, New cComboData("なし", "なし"))
            .cmb検索_区分.Items.Insert(2, New cComboData("重要", "重要"))
            .cmb検索_区分.Items.Insert(3, New cComboData("至急", "至急"))
            ' Both combos keep a history under the given item names, loaded here and extended
            ' after each search with hits.
            .cmb検索_送信先._Myヒストリ項目名 = "連絡票_検索_送信先"
            .cmb検索_送信先._Myデータ読込み("")
            .cmb検索_文字列._Myヒストリ項目名 = "連絡票_検索_内容文字列"
            .cmb検索_文字列._Myデータ読込み("")

        End With

    End Sub
    Overridable Sub クライアントForm_検索(sender As Object, e As EventArgs)
        ' The order check applies only when both dates are set; with one or none, the date filter
        ' below handles the open ends.
        If Not FCLib.mAdo.isNullDate(クライアントForm.Date検索_開始日._My日付) _
                    AndAlso Not FCLib.mAdo.isNullDate(クライアントForm.Date検索_終了日._My日付) Then
            If クライアントForm.Date検索_開始日._My日付 > クライアントForm.Date検索_終了日._My日付 Then
                MsgBox("開始日が終了日よりも未来の日付です。")
                Return
            End If
        End If

        ' Reads the entire table with no where clause, so the login restriction of InvokeLoadData
        ' does not apply; the author combo filters instead.
        Dim ZenkenD() As cデータ_日常業務_FAX連絡票_検索印刷用 = cデータ_基本.MakeList(Of cデータ_日常業務_FAX連絡票_検索印刷用)(DB_TBL_NAME, "", "[年月日]", "", Nothing)
        Dim clm As New List(Of cデータ_日常業務_FAX連絡票_検索印刷用)
        For Each d As cデータ_日常業務_FAX連絡票_検索印刷用 In ZenkenD
            ' Six flags, indices 0 to 5, one per condition: 区分, text, 宛先, 送信先, date range and
            ' author. A row is kept only when all six are True, and each condition counts as met
            ' when its search field is empty.
            Dim is条件一致(5) As Boolean
            For Each is一致 As Boolean In is条件一致
                is一致 = False
            Next
            With クライアントForm
                If クライアントForm.cmb検索_区分.Text <> "" Then
                    If .cmb検索_区分.Text = d.区分 Then is条件一致(0) = True
                Else
                    is条件一致(0) = True
                End If

                ' The text search looks in 表題 or 内容 depending on the radio; with neither checked,
                ' the text condition always passes.
                If .rb検索_表題.Checked Then
                    If .cmb検索_文字列._Myデータ取得または設定 <> "" Then
                        If InStr(d.表題, .cmb検索_文字列._Myデータ取得または設定) > 0 Then is条件一致(1) = True
                    Else
                        is条件一致(1) = True
                    End If
                ElseIf .rb検索_本文.Checked Then
                    If .cmb検索_文字列._Myデータ取得または設定 <> "" Then
                        If InStr(d.内容, .cmb検索_文字列._Myデータ取得または設定) > 0 Then is条件一致(1) = True
                    Else
                        is条件一致(1) = True
                    End If
                Else
                    is条件一致(1) = True
                End If
                If .cmb検索_宛先.Text <> "" Then
                    If .cmb検索_宛先.Text = d.宛先_種類 Then is条件一致(2) = True
                Else
                    is条件一致(2) = True
                End If

                If .cmb検索_送信先._Myデータ取得または設定 <> "" Then
                    If InStr(d.送信先, .cmb検索_送信先._Myデータ取得または設定) > 0 Then is条件一致(3) = True
                Else
                    is条件一致(3) = True
                End If

                If Not FCLib.mAdo.isNullDate(.Date検索_開始日._My日付) And Not FCLib.mAdo.isNullDate(.Date検索_終了日._My日付) Then
                    ' With start S and end E both set, rows with S <= 年月日 <= E pass; both ends are
                    ' inclusive.
                    If .Date検索_開始日._My日付 <= d.年月日 And .Date検索_終了日._My日付 >= d.年月日 Then is条件一致(4) = True
                ElseIf FCLib.mAdo.isNullDate(.Date検索_開始日._My日付) And Not FCLib.mAdo.isNullDate(.Date検索_終了日._My日付) Then
                    If .Date検索_終了日._My日付 >= d.年月日 Then is条件一致(4) = True
                ElseIf Not FCLib.mAdo.isNullDate(.Date検索_開始日._My日付) And FCLib.mAdo.isNullDate(.Date検索_終了日._My日付) Then
                    If .Date検索_開始日._My日付 <= d.年月日 Then is条件一致(4) = True
                Else
                    is条件一致(4) = True
                End If
                ' SelectedItem is Nothing when the login user was not among active staff, and then
                ' every author passes; the "なし" item also lets every author pass.
                If .cmb検索_作成者.SelectedItem IsNot Nothing Then
                    If CType(.cmb検索_作成者.SelectedItem, cComboData).内部キー = "なし" _
                            Or CType(.cmb検索_作成者.SelectedItem, cComboData).内部キー = d.作成者 Then is条件一致(5) = True
                Else
                    is条件一致(5) = True
                End If

                Dim Add可 As Boolean = True
                For Each is一致 As Boolean In is条件一致
                    If is一致 = False Then Add可 = False
                Next
                If Add可 Then clm.Add(d)
            End With
        Next
        Dim 次の行Top As Integer = 0
        ' Controls are disposed before Clear, since Clear only detaches them; a copied array is
        ' iterated because disposing removes each control from the collection.
        For Each HuyoC As Control In クライアントForm.Panel検索行.Controls.Cast(Of Control)().ToArray()
            HuyoC.Dispose()
        Next
        クライアントForm.Panel検索行.Controls.Clear()

        ' Result rows are stacked from the top: each row starts where the previous one ended,
        ' tracked in 次の行Top.
        For Each D As cデータ_日常業務_FAX連絡票_検索印刷用 In clm
            Dim DellGyo As New My日常業務_FAX連絡票_検索結果行
            With クライアントForm
                DellGyo.Top = 次の行Top
                DellGyo.lbl年月日.Text = FCLib.fc.d日付関係.和暦YMD(D.年月日, False)
                DellGyo.lbl作成者.Text = mCashManager.Get職員情報(D.作成者).氏名
                DellGyo.lbl区分.Text = D.区分
                ' 至急 is shown red and 重要 blue; any other 区分 keeps the default color.
                Select Case D.区分
                    Case "至急"
                        DellGyo.lbl区分.ForeColor = Color.Red
                    Case "重要"
                        DellGyo.lbl区分.ForeColor = Color.Blue
                End Select
                DellGyo.lbl宛先.Text = D.宛先_種類
                DellGyo.lbl送信先.Text = D.送信先
                DellGyo.lbl担当者1.Text = D.担当者1
                DellGyo.lbl担当者2.Text = D.担当者2
                DellGyo.lblTEL.Text = D.TEL
                DellGyo.lblFAX.Text = D.FAX
                DellGyo.lbl送信枚数.Text = D.送信枚数
                DellGyo.lbl表題.Top = DellGyo.Label4.Top
                DellGyo.lbl表題.Text = D.表題
                ' Example: title Top 40 and Height 20 put the rich text at 65 and make Panel1 63
                ' high; a rich text 100 high makes the row 65 + 100 + 5 = 170.
                DellGyo.Trtb.Top = DellGyo.lbl表題.Top + DellGyo.lbl表題.Height + 5
                DellGyo.Panel1.Height = DellGyo.Trtb.Top - 2
                DellGyo.Trtb._Text = D.内容
                DellGyo.Height = DellGyo.Trtb.Top + DellGyo.Trtb.Height + 5
                If .rb検索_本文.Checked Then
                    ' When searching the body, occurrences of the search string are highlighted in
                    ' the row's rich text.
                    Call RichTextSetColor(DellGyo.Trtb.RichTextBox1, .cmb検索_文字列._Myデータ取得または設定)
                End If
                .Panel検索行.Controls.Add(DellGyo)
                次の行Top = DellGyo.Top + DellGyo.Height
                ' Saved inside the loop, so the history gains entries only when at least one row
                ' matched.
                .cmb検索_文字列._Myデータ保存(.cmb検索_文字列.ComboBox1.Text)
                .cmb検索_送信先._Myデータ保存(.cmb検索_送信先.ComboBox1.Text)
            End With
        Next
        クライアントForm.lbl検索結果.Text = "該当件数 " & クライアントForm.Panel検索行.Controls.Count & " 件"
    End Sub

    Public Overrides Sub bcShow利用者パネル(Selected職員Key As String)
        ' The argument is not used: the panel always shows the login user, and the "admin" account
        ' is shown as Admin ユーザー.
        Dim sy As cデータ_ログイン = mCashManager.Get職員情報(PropRes.LoginUserId)
        If sy.SyokuinCode = "admin" Then
            sy.Sei = "Admin"
            sy.Mei = "ユーザー"
        End If
        With クライアントForm
            m利用者パネル情報.Set利用者パネル情報_職員(sy, .lbl姓_かな, .lbl名_かな, .lbl姓, .lbl名, .lbl性別, .lbl年齢)
        End With
    End Sub

    Public Overrides Sub カテゴリ別共通リスト_Click(PK_Riyosya As String)
        m利用者リスト.Show利用者リスト(False)
        m事業所リスト.Show事業所リスト(False)
        ' Every row with _Selected set gets the clicked entry's contact data.
        For Each gyo As My日常業務_FAX連絡票_行 In クライアントForm.Panel追加行.Controls
            If gyo._Selected Then
                ' Keys starting with "KY" are looked up as users and clear both contact names; any
                ' other key is looked up as a service office with two contact names.
                If Mid(PK_Riyosya, 1, 2) = "KY" Then
                    Dim Kyotaku As cCashRiyosya = mCashManager.Get利用者情報(PK_Riyosya)
                    gyo.txt送信先.Text = Kyotaku.simei
                    gyo.txt担当者1.Text = ""
                    gyo.txt担当者2.Text = ""
                    gyo.txtTEL._My電話番号 = Kyotaku.TEL
                    gyo.txtFAX._My電話番号 = Kyotaku.FAX
                Else
                    Dim Kyotaku As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(PK_Riyosya)
                    gyo.txt送信先.Text = Kyotaku.名称
                    gyo.txt担当者1.Text = Kyotaku.担当_1_氏名
                    gyo.txt担当者2.Text = Kyotaku.担当_2_氏名
                    gyo.txtTEL._My電話番号 = Kyotaku.TEL
                    gyo.txtFAX._My電話番号 = Kyotaku.FAX
                End If
            End If
        Next

    End Sub

    Public Overrides Sub カテゴリ別共通リスト_Clicking(ByRef isCancel As Boolean)
        ' The base handler, which can set isCancel, runs only when leaving the screen or printing;
        ' otherwise isCancel is left unchanged and the click proceeds.
        If Is他の画面へ移ろうとしているとき Or IsPrint Then
            MyBase.カテゴリ別共通リスト_Clicking(isCancel)
        End If
    End Sub
    Protected Overrides Sub Create印刷処理クラスインスタンス()
        Dim pDat As New c記録系_基本
        ' Picks the record whose 更新キー equals the selected row's; if several match the last wins,
        ' and if none match an empty record is printed.
        For Each D As c記録系_基本 In mData.詳細行リスト
            If D.更新キー = Me._選択行._更新キー Then
                pDat = D
            End If
        Next
        m印刷処理クラス = New c印刷_日常業務_FAX連絡票(クライアントForm, pDat)
    End Sub
    Dim m印刷処理クラス As c印刷_日常業務_FAX連絡票
    Protected Overrides ReadOnly Property 印刷処理クラス As I印刷_計画書系_基本
        Get
            Return m印刷処理クラス
        End Get
    End Property
    Dim IsPrint As Boolean = False
    Public Overrides Function InvokePrintData() As Boolean
        ' Printing needs a selected row and at least one row in the list.
        If _選択行 Is Nothing Or 行データリスト.Count = 0 Then
            MsgBox("連絡票が選択されていません。")
            Return False
        Else
            ' IsPrint stays True during the base print so カテゴリ別共通リスト_Clicking defers to the base
            ' class while printing.
            IsPrint = True
            InvokePrintData = MyBase.InvokePrintData()
            ' Re-selects and focuses the printed row after the base print.
            For Each gyo As My日常業務_FAX連絡票_行 In クライアントForm.Panel追加行.Controls
                If Not gyo Is Me._選択行 Then Continue For
                gyo._Selected = True
                gyo.Focus()
            Next
            IsPrint = False
        End If
    End Function
    Public IsSaved As Boolean = False
    Public Overrides Function InvokeSaveData(isNew As Boolean) As Boolean
        If ClsSaveData() Then
            利用者リスト更新()
            ' Read by Click_印刷ボタン, which reloads only after a save.
            IsSaved = True
            Return True
        Else
            Return False
        End If
    End Function

    Public Overrides Sub Click_印刷ボタン(sender As Object, e As EventArgs)
        MyBase.Click_印刷ボタン(sender, e)
        ' In update-date-descending order, a save may move the edited row, so the start routine is
        ' rerun to reload and re-sort; the flag is cleared either way.
        If クライアントForm.rb更新日降順.Checked And IsSaved Then クライアントForm_Myプログラム開始()
        IsSaved = False
    End Sub

    Public Overrides Sub btn行追加Click(sender As Object, e As EventArgs)
        MyBase.btn行追加Click(sender, e)
        ' The row the base class just added and selected is emptied before the user fills it in.
        _選択行._ClearControls()
    End Sub

    Sub クライアントForm_btnlogoClick(sender As Object, e As EventArgs)
        Dim myLogoSetting As New dlg日常業務_FAX連絡票_ロゴ設定
        ' Shown modally, so the screen waits until the logo dialog closes.
        myLogoSetting.ShowDialog()
    End Sub

    Public Overrides Sub rb降順_Click(sender As Object, e As EventArgs)
        ' The order is stored before the base handler runs, so the next start reselects the same
        ' radio.
        FCLib.PropIni.FAX連絡票_表示順 = "降順"
        MyBase.rb降順_Click(sender, e)

    End Sub

    Public Overrides Sub rb昇順_Click(sender As Object, e As EventArgs)
        FCLib.PropIni.FAX連絡票_表示順 = "昇順"
        MyBase.rb昇順_Click(sender, e)

    End Sub
    Private Sub rb更新日降順_Click(sender As Object, e As EventArgs)
        FCLib.PropIni.FAX連絡票_表示順 = "更新日降順"
        ' Shares the base descending handler; only the stored order value differs, and
        ' InvokeLoadData reverses for either radio.
        MyBase.rb降順_Click(sender, e)
    End Sub

    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        ' No category list is shown on this screen.
        Return en.XXリスト表示.リスト表示なし
    End Function
End Class
