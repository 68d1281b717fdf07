' Drives a 福祉用具 plan screen. The constructor creates the form, wires its events, builds mData from
' the form's control list, seeds 文例 and 履歴 rows, and fills the 基準年月 list. A new plan either clears
' the screen or copies the current plan; a copy re-prices each 提案福祉用具 row for the chosen 基準年月 and
' reports rows whose price could not be set. Saving and deleting first pull the four row panels
' (選定福祉用具, 課題と目標, 必要な理由, 提案福祉用具) into mData before the base class acts. After a successful save,
' the plan list for the selected user is rebuilt.
Imports FCLib

Partial Public Class cサービス計画_提供サービス計画書_福祉用具
    Inherits Abstract画面_基本_計画書関連

#Region "ウィンドウフォーム"
    ''' <summary>
    ''' Shown as a tooltip only on text boxes whose Tag has a non-empty fourth comma-separated
    ''' field; see setToolTip.
    ''' </summary>
    Private toolTipString As String = "・複数行入力可" & Environment.NewLine & _
                                      "・右クリックで「履歴」「文例」等表示"
    Dim tt As New ToolTip

    Private Const Const_Pnl課題と目標一覧_Width As Integer = 946
    Private Const Const_Pnl課題と目標一覧_Height As Integer = 303
    Private Const Const_Pnl選定福祉用具一覧_Width As Integer = 946
    Private Const Const_Pnl必要な理由一覧_Height As Integer = 303
    Private Const Const_Pnl提案福祉用具一覧_Width As Integer = 946
    Private Const Const_Pnl提案福祉用具一覧_Height As Integer = 262

    '▼********************************************************操作履歴(2017/11/09)ここから()*****************************
    Private mKeyDownイベント発生時の範囲選択の文字列 As String
    ''' <summary>
    ''' Shared, so all instances of this screen read and write one flag. It is passed by reference
    ''' into the TextChanged line-limit helper together with the selection text captured on KeyDown.
    ''' </summary>
    Private Shared mIs文字削除中 As Boolean
    '▲********************************************************操作履歴(2017/11/09)ここまで()*****************************

    ' テーブル名
    Private 必要な理由TBL As String = "T_サービス計画_提供_福祉用具貸与個別援助計画書_必要な理由"
    Private 提案福祉用具TBL As String = "T_サービス計画_提供_福祉用具貸与個別援助計画書_提案福祉用具"
    Private 選定福祉用具TBL As String = "T_サービス計画_提供_福祉用具貸与個別援助計画書_選定福祉用具"
    Private 課題と目標TBL As String = "T_サービス計画_提供_福祉用具貸与個別援助計画書_課題と目標"

#Region " プロパティ"
    Public ReadOnly Property DB_TBL_NAME() As String
        Get
            Return "T_サービス計画_提供_福祉用具貸与個別援助計画書"
        End Get
    End Property

    Public Overrides ReadOnly Property PropData() As cデータ_基本
        Get
            Return mData
        End Get
    End Property

    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub

    Public Overrides ReadOnly Property 画面_クライアントForm() As System.Windows.Forms.Form
        Get
            Return クライアントForm
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_利用者パネル() As My利用者パネル
        Get
            Return クライアントForm.My利用者パネル1
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_DataSelectList() As System.Windows.Forms.ComboBox
        Get
            Return クライアントForm.cmb計画作成日
        End Get
    End Property

#End Region

    ''' <summary>
    ''' Order matters here. Handlers are attached and Run is given the form before the control list
    ''' is built. mData is then created from the same list that just received tooltips and context
    ''' menus.
    ''' </summary>
    Sub New()
        クライアントForm = New fサービス計画_提供サービス計画書_福祉用具

        With クライアントForm.pnl身体状況_ADL_固定
            .Location = New System.Drawing.Point(0, 0)
        End With

        s_InitVitalCmb()

        'イベントを追加する処理（フォーム初期化後の処理)
        AddHandler_Sub()

        Run.クライアントForm = クライアントForm
        Run.クライアントFormLoadCompeted = True

        Dim allControlList As List(Of cItemData)
        allControlList = MyBase.CreateControlList()
        setToolTip(allControlList)
        mData = New cデータ_サービス計画_提供サービス計画書_福祉用具(allControlList, DB_TBL_NAME)

        makeThirdEditionScreen()

        '文例設定関数を使用して共通の文例をデータベース上のM_文例設定テーブルに登録
        文例設定(提案福祉用具TBL, "説明方法", "カタログ")
        文例設定(提案福祉用具TBL, "説明方法", "WEB")
        文例設定(提案福祉用具TBL, "説明方法", "TAISページ")
        文例設定(提案福祉用具TBL, "説明方法", "実物")
        履歴設定("提案福祉用具_補記", "室内")
        履歴設定("提案福祉用具_補記", "屋外")
        履歴設定("提案福祉用具_補記", "玄関")

        With クライアントForm.cmb福祉用具基準年月
            Dim d基準日 As Date
            .Items.Clear()
            .Items.Add(New cComboData("", ""))
            ' Starts six months ahead, at the first of that month, and steps back one month at a
            ' time. The "yyyy/MM" string comparison stops after 2018/04 is added, so the list runs
            ' from six months ahead down to 2018/04 inclusive. Each item shows the 和暦 year-month
            ' and keeps "yyyyMM" as its inner key; the blank first item allows no selection.
            d基準日 = FCLib.DateJp.CDate(Now.AddMonths(6).ToString("yyyy/MM/01"))
            Do Until d基準日.ToString("yyyy/MM") < "2018/04"

                .Items.Add(New cComboData(fc.d日付関係.和暦YM(d基準日, False), d基準日.ToString("yyyyMM")))
                d基準日 = d基準日.AddMonths(-1)
            Loop

        End With

    End Sub

    ''' <summary>
    ''' Every TextBox in the list gets a cMy福祉用具ContextMenu bound to its DB column. Only those whose
    ''' Tag has a fourth comma field that is not empty also get the tooltip. Each TextBox must have
    ''' a Tag, since Tag.ToString is called on it.
    ''' </summary>
    Private Sub setToolTip(ByRef itemList As List(Of cItemData))
        ' Set up the ToolTip text for the object. 
        For Each c As cItemData In itemList
            If TypeOf c.画面_コントロール Is TextBox Then
                Dim wk_tbl As TextBox = DirectCast(c.画面_コントロール, TextBox)

                If wk_tbl.Tag.ToString.Split(",").Length > 3 Then
                    If wk_tbl.Tag.ToString.Split(",")(3) <> "" Then
                        tt.SetToolTip(DirectCast(c.画面_コントロール, TextBox), toolTipString)
                    End If
                End If
                wk_tbl.ContextMenuStrip = New cMy福祉用具ContextMenu(DB_TBL_NAME, c.DB_項目名, "")
            End If
        Next
    End Sub

    ''' <summary>
    ''' Inserts one M_文例設定 row for the given table and item, unless a row with the same 項目名 and 文例
    ''' already exists. テーブル名 is not part of the duplicate check. The sequence number is max + 1,
    ''' read before the lock is taken. The lock is released whether or not a row was added.
    ''' </summary>
    Private Sub 文例設定(ByVal テーブル名 As String, ByVal 項目名 As String, ByVal 文例内容 As String)
        Dim wk_Int新規SEQ番号 As Integer = mBrivariaModule.Get最大_計画基準番号("M_文例設定", "登録Seq番号", "") + 1
        Dim cAdo As cAdo = LockDB(en.LOCK_TYPE.通常)
        Dim intI As Integer = cAdo.GetRs_SelectCount("M_文例設定", String.Format("[項目名] = '{0}' AND [文例] = '{1}'", 項目名, 文例内容), "", False)

        If intI = 0 Then
            ' Opens an updatable recordset on the table so that Append can add the new row to it.
            cAdo.GetRs_Update("M_文例設定", String.Format("[{0}] Is Null", "更新キー"))
            cAdo.Append()
            cAdo.SetInt("登録Seq番号", wk_Int新規SEQ番号)
            cAdo.SetString("文例", 文例内容)
            cAdo.SetString("項目名", 項目名)
            cAdo.SetString("テーブル名", テーブル名)
            cAdo.Update()
        End If

        mLock.UnLockDB(cAdo, "", Date.MinValue)
    End Sub

    ''' <summary>
    ''' Same pattern as 文例設定, but for M_履歴. A row counts as a duplicate when 項目名 and 値 both match,
    ''' and nothing is written for a duplicate.
    ''' </summary>
    Private Sub 履歴設定(ByVal 項目名 As String, ByVal 履歴内容 As String)
        Dim M_履歴テーブル名 As String = "M_履歴"

        Dim wk_Int新規SEQ番号 As Integer = mBrivariaModule.Get最大_計画基準番号(M_履歴テーブル名, "登録Seq番号", "") + 1
        Dim cAdo As cAdo = LockDB(en.LOCK_TYPE.通常)
        Dim intI As Integer = cAdo.GetRs_SelectCount(M_履歴テーブル名, String.Format("[項目名] = '{0}' AND [値] = '{1}'", 項目名, 履歴内容), "", False)

        If intI = 0 Then
            cAdo.GetRs_Update(M_履歴テーブル名, String.Format("[{0}] Is Null", "更新キー"))
            cAdo.Append()
            cAdo.SetInt("登録Seq番号", wk_Int新規SEQ番号)
            cAdo.SetString("値", 履歴内容)
            cAdo.SetString("項目名", 項目名)
            cAdo.Update()
        End If

        mLock.UnLockDB(cAdo, "", Date.MinValue)
    End Sub


    Public Overrides Sub クライアントForm_Myプログラム開始()
        MyBase.クライアントForm_Myプログラム開始()
    End Sub

    ''' <summary>
    ''' Rebuilds the third-edition layout only when the selected user has no plans. If mViewList
    ''' already holds entries, the layout is left as the base call set it.
    ''' </summary>
    Public Overrides Sub カテゴリ別共通リスト_Click(ByVal PK_Riyosya As String)
        MyBase.カテゴリ別共通リスト_Click(PK_Riyosya)
        If mViewList.Length > 0 Then Return
        makeThirdEditionScreen()
    End Sub

    Public Overrides Sub クライアントForm_DataListSelected(sender As Object, e As EventArgs)
        MyBase.クライアントForm_DataListSelected(sender, e)
        ' Editions 2 and 1 take no extra step. For any other edition, the 住環境 floor and elevator
        ' values are copied to the screen. The elevator radios are set from an exact "有" or "無"
        ' match, so any other value leaves both unchecked.
        If mData.エディション = 2 Then
        ElseIf mData.エディション = 1 Then
        Else
            With クライアントForm
                .Txt階数.Text = mData.住環境_階数
                .rdoエレベーター有.Checked = (mData.住環境_エレベーター_有無 = "有")
                .rdoエレベーター無.Checked = (mData.住環境_エレベーター_有無 = "無")
            End With
        End If
        ' Cleared after the screen is filled, so the plan just loaded starts with no pending
        ' changes.
        IsUpdate = False
    End Sub
#End Region

#Region "イベント(ユーザーアクション)"

    Public Overrides Sub AddHandler_Sub()
        MyBase.AddHandler_Sub()
        With クライアントForm
            '▼********************************************************操作履歴(2017/11/09)ここから()*****************************
            AddHandler .btn行追加.Click, AddressOf btn行追加Click
            AddHandler .btn行削除.Click, AddressOf btn行削除Click
            AddHandler .btn上移動.Click, AddressOf btn上移動Click
            AddHandler .btn下移動.Click, AddressOf btn下移動Click
            AddHandler .Btn提案福祉用具取り込み.Click, AddressOf Btn提案福祉用具取り込み_Click
            AddHandler .Btn最新の予定からの複写.Click, AddressOf Btn最新の予定からの複写_Click
            '======2024/11/05 課IT対応======ここから======================================================
            AddHandler .Rdo集合住宅.CheckedChanged, AddressOf Rdo集合住宅_CheckedChanged
            AddHandler .Rdo他.CheckedChanged, AddressOf Rdo他_CheckedChanged
            '======2024/11/05 課IT対応======ここまで======================================================
            '======2024/11/08 課IT対応====ここから======================================================
            AddHandler .btn複写.Click, AddressOf btn複写_Click
            '======2024/11/08 課IT対応====ここまで======================================================

            '======2024/11/06 課IT対応======ここから======================================================
            '課題と目標
            AddHandler .btn課題目標_行追加.Click, AddressOf btn行追加_課題と目標Click
            AddHandler .btn課題目標_行削除.Click, AddressOf btn行削除_課題と目標Click
            AddHandler .btn課題目標_上へ移動.Click, AddressOf btn上移動_課題と目標Click
            AddHandler .btn課題目標_下へ移動.Click, AddressOf btn下移動_課題と目標Click

            '必要な理由
            AddHandler .btn必要な理由_行追加.Click, AddressOf btn行追加_必要な理由Click
            AddHandler .btn必要な理由_行削除.Click, AddressOf btn行削除_必要な理由Click
            AddHandler .btn必要な理由_上へ移動.Click, AddressOf btn上移動_必要な理由Click
            AddHandler .btn必要な理由_下へ移動.Click, AddressOf btn下移動_必要な理由Click

            '提案福祉用具一覧
            AddHandler .btn提案福祉用具_行追加.Click, AddressOf btn行追加_提案福祉用具Click
            AddHandler .btn提案福祉用具_行削除.Click, AddressOf btn行削除_提案福祉用具Click
            AddHandler .btn提案福祉用具_上へ移動.Click, AddressOf btn上移動_提案福祉用具Click
            AddHandler .btn提案福祉用具_下へ移動.Click, AddressOf btn下移動_提案福祉用具Click
            '======2024/11/06 課IT対応======ここまで======================================================

            '======2025/02/24 課IT対応 【課題と目標】縦スクロールバー連動対応 (ここから)======================================================
            '【課題と目標】縦スクロールバー連動対応
            AddHandler .Pnl課題と目標一覧.Scroll, AddressOf クライアントForm_Pnl課題と目標一覧Header_Scroll
            '【選定福祉用具】縦スクロールバー連動対応
            AddHandler .Pnl選定福祉用具一覧.Scroll, AddressOf クライアントForm_Pnl選定福祉用具一覧Header_Scroll
            '【福祉用具が必要な理由】縦スクロールバー連動対応
            AddHandler .Pnl福祉用具が必要な理由一覧.Scroll, AddressOf クライアントForm_Pnl福祉用具が必要な理由Header_Scroll
            '【提案福祉用具】縦スクロールバー連動対応
            AddHandler .Pnl提案福祉用具一覧.Scroll, AddressOf クライアントForm_Pnl提案福祉用具Header_Scroll
            '======2025/02/24 課IT対応 【課題と目標】縦スクロールバー連動対応 (ここまで)======================================================

            AddHandler .txtお話を伺った人他.TextChanged, AddressOf Event_TextBox_値変更
            AddHandler .txt身体状況ADLの変化.TextChanged, AddressOf Event_TextBox_値変更
            AddHandler .txt意欲意向等の変化.TextChanged, AddressOf Event_TextBox_値変更
            AddHandler .txt介護環境1の変化.TextChanged, AddressOf Event_TextBox_値変更
            AddHandler .txt介護環境2の変化.TextChanged, AddressOf Event_TextBox_値変更
            AddHandler .txt見直しの必要性.TextChanged, AddressOf Event_TextBox_値変更

            ' The number given to each KeyDown handler is the maximum line count for that box (1,
            ' 4 or 7). KeyDown stores the selected text, which the TextChanged handler then reads.
            AddHandler .txtお話を伺った人他.KeyDown, AddressOf Event_TextBox_文字入力1
            AddHandler .txt身体状況ADLの変化.KeyDown, AddressOf Event_TextBox_文字入力4
            AddHandler .txt意欲意向等の変化.KeyDown, AddressOf Event_TextBox_文字入力4
            AddHandler .txt介護環境1の変化.KeyDown, AddressOf Event_TextBox_文字入力4
            AddHandler .txt介護環境2の変化.KeyDown, AddressOf Event_TextBox_文字入力4
            AddHandler .txt見直しの必要性.KeyDown, AddressOf Event_TextBox_文字入力7
            '▲********************************************************操作履歴(2017/11/09)ここまで()*****************************

            AddHandler .Tab福祉用具計画書.SelectedIndexChanged, AddressOf Tab福祉用具計画書_SelectedIndexChanged
            ' The height and weight combo boxes, including their decimal parts, report edits
            ' through the shared change handler.
            For Each c As ComboBox In New ComboBox() {.cmb身長, .cmb身長_小数点第一位, .cmb体重, .cmb体重_小数点第一位}

                AddHandler c.TextChanged, AddressOf Event_値変更
                AddHandler c.KeyDown, AddressOf combo_ValueChanged
            Next

        End With
    End Sub

    ''' <summary>
    ''' Collects the flag from every 提案福祉用具 row and resets each one. The message is shown at most
    ''' once per tab change, even when several rows were flagged.
    ''' </summary>
    Private Sub Tab福祉用具計画書_SelectedIndexChanged(sender As Object, e As EventArgs)
        Dim isMsg As Boolean = False
        For Each c As cデータ_サービス計画_提供サービス計画書_福祉用具_提案福祉用具 In mData.提案福祉用具リスト.List

            If c.Is採否をバツに変更 Then
                isMsg = True
            End If
            c.Is採否をバツに変更 = False
        Next

        If isMsg Then
            MsgBox("選定福祉用具が変更されました。内容をご確認ください。")
        End If
    End Sub

    '======2024/11/08 課IT対応======ここから======================================================
    Private Sub btn複写_Click(sender As Object, e As EventArgs)
        Load利用者情報(mFirstCare_共通情報.Selected利用者Key)
    End Sub
    '======2024/11/08 課IT対応======ここまで======================================================

    '======2024/11/05 課IT対応======ここから======================================================
    Private Sub Rdo集合住宅_CheckedChanged(sender As Object, e As EventArgs)
        ' The elevator group and floor box are enabled only while 集合住宅 is checked. Unchecking it
        ' also clears the floor and both elevator radios, so stale values are not kept.
        With クライアントForm
            'エレベーター有無枠の有効化
            .p_エレベーター有無.Enabled = .Rdo集合住宅.Checked
            '用紙種類選択が「集合住宅」ならば「階数」や「エレベーター」の有効化

            If Not .Rdo集合住宅.Checked Then
                .Txt階数.Text = ""
                .rdoエレベーター有.Checked = False
                .rdoエレベーター無.Checked = False
            End If

            .Txt階数.Enabled = .Rdo集合住宅.Checked

        End With
    End Sub

    ''' <summary>
    ''' Leaving 他 clears and disables the free-text field for the person interviewed.
    ''' </summary>
    Private Sub Rdo他_CheckedChanged(sender As Object, e As EventArgs)
        With クライアントForm
            If Not .Rdo他.Checked Then
                .txtお話を伺った人他.Text = ""
            End If
            .txtお話を伺った人他.Enabled = .Rdo他.Checked
        End With
    End Sub
    '======2024/11/05 課IT対応======ここまで======================================================

    '▼********************************************************操作履歴(2017/11/09)ここから()*****************************
    '複数行テキストボックスの行数が多い場合の縦スクロール対応(2017/11/24)
    Private Sub Event_TextBox_値変更(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Shares mIs文字削除中 and the selection text captured on KeyDown. The 0 passed here differs
        ' from the per-box line limits given to the KeyDown handlers.
        f_TextChanged_テキストボックス_行数制限(sender, e, mIs文字削除中, mKeyDownイベント発生時の範囲選択の文字列, 0)
    End Sub

    Private Sub Event_TextBox_文字入力1(sender As System.Object, e As System.Windows.Forms.KeyEventArgs)
        mKeyDownイベント発生時の範囲選択の文字列 = f_KeyDown_テキストボックス_最大行数(sender, e, 1)
    End Sub

    Private Sub Event_TextBox_文字入力4(sender As System.Object, e As System.Windows.Forms.KeyEventArgs)
        mKeyDownイベント発生時の範囲選択の文字列 = f_KeyDown_テキストボックス_最大行数(sender, e, 4)
    End Sub

    Private Sub Event_TextBox_文字入力7(sender As System.Object, e As System.Windows.Forms.KeyEventArgs)
        mKeyDownイベント発生時の範囲選択の文字列 = f_KeyDown_テキストボックス_最大行数(sender, e, 7)
    End Sub
    '▲********************************************************操作履歴(2017/11/09)ここまで()*****************************

    Private Function get基準年月() As String
        If mData.基準年月 <> "" Then
            Return mData.基準年月
        Else
            Return "201909"
        End If
    End Function

    Public Overrides Sub Click_新規ボタン(ByVal sender As Object, ByVal e As EventArgs)
        Dim returnMsg As String = ""
        Dim dlg As Dlg新規作成_サービス計画_福祉用具

        '▼********************************************************操作履歴(2017/12/15)ここから()*****************************
        If 新規ボタンClick時_判定() Then
            Return
        End If
        '▲********************************************************操作履歴(2017/12/15)ここまで()*****************************

        Is複写 = False
        ' The status is reset so that the check below lets the flow continue when no save was
        ' needed. If the save ran, only a successful save lets it continue; a cancelled or failed
        ' save returns.
        mClick保存ボタン_ステータス = en.保存ボタン_ステータス.ステータスチェックなし
        '前の処理を終了しないと新しい処理に進めさせないため追加(2016/09/08)
        '保存されてない情報がある場合は先に保存処理を行う。
        If IsUpdate Then Click_保存ボタン(Nothing, Nothing)
        'キャンセルされた場合、処理を終了(2016/09/29)
        If mClick保存ボタン_ステータス <> en.保存ボタン_ステータス.保存成功 AndAlso mClick保存ボタン_ステータス <> en.保存ボタン_ステータス.ステータスチェックなし Then
            Return
        End If

        '新規作成確認フォーム生成
        dlg = New Dlg新規作成_サービス計画_福祉用具(画面_DataSelectList.Items.Count, mData.基準年月, Date.MinValue)
        Dim isNewDate As Boolean = True

        '新規作成確認フォーム表示
        If dlg.ShowDialog = DialogResult.OK Then

            NewDate = dlg.Date作成日._My日付
            ' Choosing 複写 in the dialog switches to the copy branch, which keeps the on-screen
            ' data instead of clearing it.
            If dlg.rdo複写.Checked Then isNewDate = False
        Else
            Return
        End If

        If isNewDate Then
            '新規作成前の画面クリア
            InvokeClearData()


            InvokeData2Screen()
            '基準年月選択の設定(2020/5/8)
            With クライアントForm

                ' Selects the main combo item whose inner key equals the dialog's choice. If none
                ' matches, the selection is left as it is.
                For intI As Integer = 0 To .cmb福祉用具基準年月.Items.Count - 1
                    If DirectCast(.cmb福祉用具基準年月.Items(intI), FCLib.cComboData).内部キー = dlg.cmb福祉用具基準年月.SelectedValue.ToString Then
                        .cmb福祉用具基準年月.SelectedIndex = intI
                    End If
                Next

            End With

            mData.基準年月 = dlg.cmb福祉用具基準年月.SelectedValue.ToString


            '新規作成時に更新確認メッセージを出さないため(2016/06/12)
            IsUpdate = False
            初期状態_コントロール全有効化(True, m無視するコントロール)
            '新規メニュー(2016/10/28)
            SetForm新規ボタン(False)
            ' Save and delete stay disabled for a fresh blank plan until the user edits it.
            SetForm保存ボタン(False)
            SetForm削除ボタン(False)
        Else
            Is複写 = True

            If mData.エディション = 0 Then
                ' Only edition 0 checks whether the 特記事項 text will be shrunk when printed.
                If is特記事項_縮小(mData.特記事項) Then
                    MsgBox("介護環境 特記事項の字数または行数が多いため、" & Environment.NewLine & "帳票出力時に文字を縮小します。")

                End If
            End If

            ' Cleared so the copied data is not tied to the key of the plan it came from.
            Getデータ_基本.更新キー = ""

            ' Must be read before the next lines overwrite mData.基準年月; otherwise the source month
            ' would equal the target month. The values are "yyyyMM" strings, so <= and >= compare
            ' them as months.
            Dim str複写元 As String = get基準年月()
            Dim str複写先 As String = dlg.cmb福祉用具基準年月.SelectedValue.ToString
            mData.基準年月 = dlg.cmb福祉用具基準年月.SelectedValue.ToString

            If mData.提案福祉用具リスト.List.Count > 0 Then
                Dim str令和元年10月以降の価格がみ設定されていません As String = ""
                Dim str令和元年10月以降の価格を取得できません As String = ""
                For Each c As cデータ_サービス計画_提供サービス計画書_福祉用具_提案福祉用具 In mData.提案福祉用具リスト.List
                    ' Rows without a TAIS code are not re-priced and keep their copied values.
                    If c.機種_型式_TAISコード = "" Then Continue For

                    ' Re-pricing runs only when the copy crosses from "201909" or earlier to
                    ' "201910" or later. For example, copying a "201909" plan into "201910" looks
                    ' up the product price for "201910".
                    If str複写元 <= "201909" And str複写先 >= "201910" Then
                        Dim CCD福祉用具 As List(Of cデータ_福祉用具_商品) = cデータ_福祉用具_商品.getTaisCD福祉用具(str複写先, mCashManager.mJisyaJoho.自己_PK_事業所_17, c.機種_型式_TAISコード)

                        Select Case CCD福祉用具.Count
                            ' No product found: the row is listed as unobtainable. 元貸与価格_円 is
                            ' cleared, but 貸与価格_円 keeps the copied price, as the message later
                            ' tells the user.
                            Case 0
                                str令和元年10月以降の価格を取得できません &= c.機種_型式_TAISコード & " " & c.提案品目_商品名 & vbCrLf
                                c.元貸与価格_円 = ""
                            Case 1
                                If CCD福祉用具(0).価格 = "" Then
                                    str令和元年10月以降の価格がみ設定されていません &= c.機種_型式_TAISコード & " " & c.提案品目_商品名 & vbCrLf
                                    c.元貸与価格_円 = ""

                                Else
                                    c.貸与価格_円 = CCD福祉用具(0).価格
                                    c.元貸与価格_円 = CCD福祉用具(0).価格
                                End If
                            ' With several products, only those that have a price are kept.
                            ' Exactly one priced product is used. Zero priced products, or two or
                            ' more, make the price unobtainable.
                            Case Else
                                Dim List As List(Of cデータ_福祉用具_商品) = CCD福祉用具.FindAll(Function(x)

                                                                                               Return x.価格 <> ""
                                                                                           End Function)
                                If List.Count = 1 Then
                                    If List(0).価格 = "" Then
                                        str令和元年10月以降の価格がみ設定されていません &= c.機種_型式_TAISコード & " " & c.提案品目_商品名 & vbCrLf
                                        c.元貸与価格_円 = ""
                                    Else
                                        c.貸与価格_円 = List(0).価格
                                        c.元貸与価格_円 = List(0).価格
                                    End If
                                Else
                                    str令和元年10月以降の価格を取得できません &= c.機種_型式_TAISコード & " " & c.提案品目_商品名 & vbCrLf
                                    c.元貸与価格_円 = ""
                                End If

                        End Select


                    End If

                    ' The upper-limit lookup runs for every row with a TAIS code, whatever the
                    ' months are. Exactly one match fills both values; zero or several matches
                    ' clear both.
                    Dim 上限価格L As List(Of cデータ_上限価格) = cデータ_上限価格.get上限価格一覧(str複写先, c.機種_型式_TAISコード)
                    If 上限価格L.Count = 1 Then
                        c.全国平均貸与価格_円 = 上限価格L(0).全国平均貸与価格
                        c.貸与価格の上限_円 = 上限価格L(0).貸与価格の上限
                    Else
                        c.全国平均貸与価格_円 = ""
                        c.貸与価格の上限_円 = ""
                    End If

                Next
                ' Builds one message that can hold both lists. It is shown only at the end of this
                ' method, after the screen has been set up.
                If str令和元年10月以降の価格がみ設定されていません <> "" Or str令和元年10月以降の価格を取得できません <> "" Then
                    returnMsg = "【提案福祉用具】" & vbCrLf
                    If str令和元年10月以降の価格がみ設定されていません <> "" Then
                        returnMsg &= "令和元年10月以降の価格が設定されていません。" & vbCrLf
                        returnMsg &= "複写元の提案貸与価格を反映します。" & vbCrLf
                        returnMsg &= "《各種登録情報》〈その他情報〉［福祉用具貸与品情報］から「価格」を設定してください。" & vbCrLf
                        returnMsg &= str令和元年10月以降の価格がみ設定されていません
                        returnMsg &= vbCrLf
                    End If

                    If str令和元年10月以降の価格を取得できません <> "" Then
                        returnMsg &= "令和元年10月以降の価格が取得できません。" & vbCrLf
                        returnMsg &= "複写元の提案貸与価格を反映します。" & vbCrLf
                        returnMsg &= "提案品目を選び直して、「提案貸与価格」の確認をしてください。" & vbCrLf
                        returnMsg &= str令和元年10月以降の価格を取得できません
                    End If

                End If

            End If
            新規作成のデータ複写後の処理()

            SetForm新規ボタン(False)
            SetForm削除ボタン(False)
        End If

        SetForm印刷ボタン(False)

        画面_DataSelectList.Enabled = False
        画面_DataSelectList.SelectedIndex = -1

        ' A copied plan is left marked as changed, so it is saved or the user is prompted. A fresh
        ' plan goes through 新規作成時の処理 instead.
        If Is複写 Then
            IsUpdate = True
        Else
            新規作成時の処理()
        End If
        '新規作成時に常に先頭に設定する
        mSelIndex = 0


        Invoke新規ボタンクリック後の処理()
        If returnMsg <> "" Then
            MsgBox(returnMsg)
        End If
    End Sub

#Region "帳票"
    ''' <summary>
    ''' Estimates printed lines at 21 characters per line. Each line counts 1 plus Floor((Length -
    ''' 1) / 21). A 45-character line gives 1 + 2 = 3, so it shrinks. A 21-character line gives 1.
    ''' An empty line counts 1 like a short one. str must not be Nothing.
    ''' </summary>
    Private Function is特記事項_縮小(ByVal str As String) As Boolean

        Dim strLines() As String = str.Split(New String() {Environment.NewLine}, StringSplitOptions.None)
        Dim IntLines As Integer = strLines.Length
        For i As Integer = 0 To strLines.Length - 1
            IntLines += CInt(Math.Floor((Math.Max(strLines(i).Length, 1) - 1) / 21))
        Next
        ' More than two estimated lines shrinks the text. For example, two lines of 21 characters
        ' give 2 and print normally, while a 22-character line plus a short line gives 1 + 1 + 1 =
        ' 3 and shrinks.
        If IntLines > 2 Then
            Return True
        End If
        Return False
    End Function

#End Region

    Public Overrides Sub Click_保存ボタン(ByVal sender As Object, ByVal e As EventArgs)
        ' The row panels are copied into mData before empty rows are flagged, so the flags reflect
        ' what is on screen. 課題と目標 rows are never flagged as empty.
        Me.選定福祉用具_行InvokeScreen2Data()
        Me.課題と目標_行InvokeScreen2Data()
        Me.必要な理由_行InvokeScreen2Data()
        Me.提案福祉用具_行InvokeScreen2Data()
        Dim EmptySelect As Integer = Me.選定福祉用具_空行に削除フラグを立てる()
        Dim EmptyRiyu As Integer = Me.必要な理由_空行に削除フラグを立てる()
        Dim Emptyteian As Integer = Me.提案福祉用具_空行に削除フラグを立てる()
        Call MyBase.Click_保存ボタン(sender, e)
        ' When the status is still ステータスチェックなし after the base save, each proposal row that is not
        ' deleted also saves its 補記. With any other status, the rows flagged only for being empty
        ' are un-deleted, so they stay editable.
        If mClick保存ボタン_ステータス = en.保存ボタン_ステータス.ステータスチェックなし Then

            With クライアントForm
                For Each row As Myサービス計画_提供サービス計画書_福祉用具_提案福祉用具_行 In .Tbl提案福祉用具一覧.Controls
                    If row.mData._is削除 = True Then Continue For
                    row.補記の保存()
                Next
            End With
        Else
            For Each row As cデータ_サービス計画_提供サービス計画書_福祉用具_選定福祉用具 In mData.選定福祉用具リスト.List
                If row._is空行のため保存前に削除 Then
                    row._is削除 = False
                    row._is空行のため保存前に削除 = False
                End If
            Next
            For Each row As cデータ_サービス計画_提供サービス計画書_福祉用具_必要な理由 In mData.必要な理由リスト.List
                If row._is空行のため保存前に削除 Then
                    row._is削除 = False
                    row._is空行のため保存前に削除 = False
                End If
            Next
            For Each row As cデータ_サービス計画_提供サービス計画書_福祉用具_提案福祉用具 In mData.提案福祉用具リスト.List
                If row._is空行のため保存前に削除 Then
                    row._is削除 = False
                    row._is空行のため保存前に削除 = False
                End If
            Next

        End If
    End Sub

    Public Overrides Sub Click_削除ボタン(ByVal sender As Object, ByVal e As EventArgs)
        ' Rows are pulled from the screen into mData before the base class deletes the plan.
        Me.選定福祉用具_行InvokeScreen2Data()
        Me.課題と目標_行InvokeScreen2Data()
        Me.必要な理由_行InvokeScreen2Data()
        Me.提案福祉用具_行InvokeScreen2Data()
        Call MyBase.Click_削除ボタン(sender, e)
    End Sub

    Public Overrides Sub bc保存成功()
        ' Keeps the previously remembered index when nothing is selected, so the list rebuild can
        ' return to a valid position.
        If 画面_DataSelectList.SelectedIndex > -1 Then
            mSelIndex = 画面_DataSelectList.SelectedIndex
        End If
        InvokeMakeList()
    End Sub

    Public Overrides Sub InvokeMakeList(Optional ByVal findStr As String = "", Optional ByVal key1 As String = "", Optional ByVal key2 As String = "", Optional ByVal key3 As String = "", Optional ByVal key4 As String = "", Optional ByVal orderStr As String = "")
        ' Ignores all the arguments passed in. It lists every plan of the selected user, ordered
        ' by 計画書番号 descending so the newest comes first, then calls the base method with empty
        ' arguments.
        mViewList = cデータ_基本.MakeList(Of cデータ_サービス計画_提供サービス計画書_福祉用具)(DB_TBL_NAME, String.Format("[FK_利用者] = '{0}'", mFirstCare_共通情報.Selected利用者Key), "[計画書番号] desc", "", Nothing)
        MyBase.InvokeMakeList("", "", "", "", "", "")
    End Sub
#End Region
End Class
