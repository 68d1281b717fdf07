' Backs the editing screen for non-insurance (保険外) service master records, which are saved in the
' table named by DB_TBL_NAME. The constructor builds the form, wires handlers and creates mData
' from the control list. クライアントForm_Myプログラム開始 then loads the record for
' mFirstCare_共通情報.Selected保険外_更新Key, copies it to the screen with mIsIgnoreEvent set, and lays out
' the controls that depend on edition and data. Radio and checkbox handlers keep dependent
' controls consistent: the service-type relation drives the calculation unit, checkbox group,
' print exclusion and tax options. IsDataOK gates saving. Save, delete and list-click overrides
' update the shared selected key and rerun the startup routine.
Option Explicit On

Imports FCLib

Public Class c登録_保険外サービス画面
    Inherits c画面_基本

    ''' <summary>
    ''' Used both as the data module's table and in the duplicate-name query in bc保存時に二重登録の可否確認.
    ''' </summary>
    Public Const DB_TBL_NAME As String = "M_登録情報_保険外サービス_201910"

    Private WithEvents クライアントForm As f登録_保険外サービス画面

    ''' <summary>
    ''' Filter template for InvokeLoadData. With the default, key1 "ABC" gives "[更新キー] = 'ABC'".
    ''' </summary>
    Private mFindStr As String = "[更新キー] = '{0}'"
    ''' <summary>
    ''' mKey1 to mKey4 and mOrderStr keep the last non-empty values passed to InvokeLoadData.
    ''' </summary>
    Private mKey1 As String = ""
    Private mKey2 As String = ""
    Private mKey3 As String = ""
    Private mKey4 As String = ""
    Private mOrderStr As String = ""

    Private mData As cデータ_登録_保険外サービス_201910

    ''' <summary>
    ''' Set while InvokeData2Screen pushes data into controls, so radio料金計算単位_Changed does not force
    ''' radio values or clear checkboxes during the load.
    ''' </summary>
    Private mIsIgnoreEvent As Boolean
    Private mViewList() As cCashRiyosya
    Private WithEvents mふりがな As IMEComp.Furigana
    ''' <summary>
    ''' Re-entrancy guard for txt名称_かな_Changed.
    ''' </summary>
    Private mIsEnter As Boolean

#Region "初期化"
    ''' <summary>
    ''' Controls are hidden before setup. The journal-account ID label and box are shown only when
    ''' K_管理情報Provider reports that the feature is in use. The furigana helper is attached to the
    ''' name box so conversions feed the kana box.
    ''' </summary>
    Public Sub New()
        クライアントForm = New f登録_保険外サービス画面
        初期処理前_コントロール非表示()

        Dim isInstalled仕訳機能 As Boolean = K_管理情報Provider.Is仕訳機能利用()

        With クライアントForm
            .lbl仕訳科目ID.Visible = isInstalled仕訳機能
            .txt仕訳科目ID.Visible = isInstalled仕訳機能
        End With

        mふりがな = New IMEComp.Furigana(クライアントForm.txt名称)
        AddHandler_Sub()
        'RunにClientFormを設定


        Run.クライアントForm = クライアントForm
        ' The form is registered with Run and marked as loaded before mData is built from the
        ' form's control list.
        Run.クライアントFormLoadCompeted = True

        'DataModuleの作成
        Dim cAList As List(Of cItemData) = CreateControlList()
        mData = New cデータ_登録_保険外サービス_201910(cAList, DB_TBL_NAME)

        With クライアントForm
            .lbl_タイトル_課金コード.Text = ""
            .lbl_タイトル_課金名称.Text = ""
            .lbl_タイトル_課金名称_かな.Text = ""
            .lbl_タイトル_課金単位.Text = ""
        End With
    End Sub
#End Region

#Region "基本処理"

    ''' <summary>
    ''' Runs at startup and again after a successful save or a list click. It reloads the record for
    ''' the currently selected key and rebuilds all derived control state.
    ''' </summary>
    Public Overrides Sub クライアントForm_Myプログラム開始()
        'データを取得
        InvokeLoadData(key1:=mFirstCare_共通情報.Selected保険外_更新Key)

        クライアントForm.lbl分類.Text = ""

        ' The flag suppresses the radio handler while data is copied to the screen. Clearing it
        ' afterwards lets the explicit call below recompute the layout once, from the final
        ' values.
        mIsIgnoreEvent = True
        InvokeData2Screen()
        mIsIgnoreEvent = False
        '利用者リストの表示
        bcShow利用者パネル(mFirstCare_共通情報.Selected保険外_更新Key)

        '随時単価設定コントロール
        Dim cs() As Control = {クライアントForm.My登録情報_保険外サービスPageButton1, クライアントForm.radio計算単位_金額不定, クライアントForm.CheckBox3}
        ' These on-demand price controls are shown only when the IsDebug_保険外随時単価設定可能 setting is
        ' on.
        For Each c1 As Control In cs
            c1.Visible = PropIni.IsDebug_保険外随時単価設定可能
        Next
        Call 初期処理前_コントロール全表示(cs)

        'サービス種類の表示
        Call s_showサービス種類チェックボックス()

        ' Passes True only when a record key is selected, along with GroupBox10 and the page
        ' button as the control-list argument.
        Call 初期状態_コントロール全有効化(mFirstCare_共通情報.Selected保険外_更新Key <> "", {クライアントForm.GroupBox10, クライアントForm.My登録情報_保険外サービスPageButton1})
        'データの有無によってコントロールの制御
        If mFirstCare_共通情報.Selected保険外_更新Key <> "" Then
            '//すでに存在する場合の処理
        End If
        Notifyカテゴリ別共通リスト_Refresh()

        '料金計算単位が設定されている場合にイベント実行
        If Mid(mData.料金計算単位, 1, 1) = "1" OrElse Mid(mData.料金計算単位, 1, 1) = "2" OrElse Mid(mData.料金計算単位, 1, 1) = "3" Then
            radio料金計算単位_Changed(Nothing, Nothing)
        End If

        With クライアントForm.chk通所日付別で表示対象とする
            ' The If yields 1 or 0, which is converted to the Boolean Visible. The checkbox is
            ' shown when any of service-type keys 15, 65, 72, 74, 16, 66 or 78 has a non-empty
            ' authorized office FK.
            .Visible = If(mCashManager.認証適用後のサービス種類別自社FK_事業所List(15) <> "" OrElse
                mCashManager.認証適用後のサービス種類別自社FK_事業所List(65) <> "" OrElse
                mCashManager.認証適用後のサービス種類別自社FK_事業所List(72) <> "" OrElse
                mCashManager.認証適用後のサービス種類別自社FK_事業所List(74) <> "" OrElse
                mCashManager.認証適用後のサービス種類別自社FK_事業所List(16) <> "" OrElse
                mCashManager.認証適用後のサービス種類別自社FK_事業所List(66) <> "" OrElse
                mCashManager.認証適用後のサービス種類別自社FK_事業所List(78) <> "", 1, 0)

            クライアントForm.chk通所日付別で表示対象とする.Enabled = クライアントForm.radio介護保険サービス種類との関連_なし.Checked
        End With
    End Sub

    ''' <summary>
    ''' Decides which service-type checkboxes in GroupBox7 are visible, by licensed edition. When
    ''' the composite edition is licensed, only CheckBox5 and CheckBox7 are shown. Otherwise, when
    ''' the small multi-function edition is licensed, only CheckBox4 and CheckBox6 are shown. In all
    ''' other cases, every checkbox except those four is shown. The composite check comes first, so
    ''' it wins when both editions are licensed.
    ''' </summary>
    Private Sub s_showサービス種類チェックボックス()
        Dim cb1() As CheckBox = New CheckBox() {クライアントForm.CheckBox4, クライアントForm.CheckBox6}
        Dim cb2() As CheckBox = New CheckBox() {クライアントForm.CheckBox5, クライアントForm.CheckBox7}

        With クライアントForm
            For Each obj In .GroupBox7.Controls
                If TypeOf obj Is CheckBox Then
                    '複合型や多機能でない場合は非表示
                    Dim is表示 As Boolean = False
                    If fc_.Is複合型サービス版_認証済み Then
                        For Each cb In cb2
                            If cb.Equals(obj) Then
                                is表示 = True
                                ' The first box of the pair takes CheckBox22's spot, and the
                                ' second sits to its right. For example, with Left 10 and Width
                                ' 80, the second box goes to x = 140 (10 + 80 + 50).
                                If cb2(0).Equals(cb) Then
                                    cb.Location = クライアントForm.CheckBox22.Location
                                Else
                                    cb.Location = New Point(クライアントForm.CheckBox22.Left + クライアントForm.CheckBox22.Width + 50, クライアントForm.CheckBox22.Top)
                                End If
                                Exit For
                            End If
                        Next
                    ElseIf fc.Is小規模多機能版_認証済み Then
                        For Each cb In cb1
                            If cb.Equals(obj) Then
                                is表示 = True
                                If cb1(0).Equals(cb) Then
                                    cb.Location = クライアントForm.CheckBox22.Location
                                Else
                                    ' Same placement as the composite branch, but with a 100-pixel
                                    ' gap instead of 50.
                                    cb.Location = New Point(クライアントForm.CheckBox22.Left + クライアントForm.CheckBox22.Width + 100, クライアントForm.CheckBox22.Top)
                                End If
                                Exit For
                            End If
                        Next
                    Else
                        ' Default edition: visible unless the box belongs to either
                        ' edition-specific pair.
                        is表示 = True
                        For Each cb In cb2
                            If cb.Equals(obj) Then
                                is表示 = False
                                Exit For
                            End If
                        Next
                        For Each cb In cb1
                            If cb.Equals(obj) Then
                                is表示 = False
                                Exit For
                            End If
                        Next
                    End If
                    ' Only CheckBox controls in GroupBox7 are touched; other children keep their
                    ' visibility.
                    DirectCast(obj, Control).Visible = is表示
                End If
            Next
        End With
    End Sub

    Public Overrides ReadOnly Property Is新規作成時の複写あり As Boolean
        Get
            Return False
        End Get
    End Property


    Public Overrides Sub 初期状態_コントロール全有効化(isEnable As Boolean, Optional i無視するコントロールリスト() As Control = Nothing)
        MyBase.初期状態_コントロール全有効化(isEnable, i無視するコントロールリスト)
    End Sub

    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub

    Public Overrides Function Getデータ_基本() As cデータ_基本
        Return mData
    End Function

    Public Overrides Function Getフォーム_クライアント() As Form
        Return クライアントForm
    End Function

    ''' <summary>
    ''' Validates mData in order and stops at the first failure, showing a message and usually
    ''' focusing the offending control. The order is: code present, code not held by another record,
    ''' and for a new record, code not previously deleted. Then come the required fields, the
    ''' relation-specific rules, the tax class and the calculation unit. It also writes to mData:
    ''' relation "3" has its amount replaced before saving.
    ''' </summary>
    Public Overrides Function IsDataOK(isNew As Boolean) As Boolean
        With mData

            If .課金コード = "" Then
                PropMsg.Show("6201", MsgBoxStyle.OkOnly, "保険外サービスコード")
                クライアントForm.txt課金コード.Focus()
                Return False
            End If


            ' A code already stored under a different 更新キー is rejected. An existing record keeps
            ' its own key, so re-saving it passes this check.
            Dim exdata As cデータ_登録_保険外サービス_201910 = mCashManager.Get保険外サービス情報_201910(.課金コード)
            If exdata.更新キー <> "" AndAlso exdata.更新キー <> .更新キー Then
                PropMsg.Show("8101", MsgBoxStyle.OkOnly, "名称[" & exdata.課金名称 & "]")
                クライアントForm.txt課金コード.Focus()
                Return False
            End If

            If isNew = True Then
                With fc.AdoObj_Seq
                    ' Counts soft-deleted rows with the same code in the M_登録情報_保険外サービス table.
                    ' Single quotes are doubled so the code stays inside the SQL literal.
                    .GetRs(String.Format("Select Count(*) as Cnt From [{0}] Where [レコード削除情報] Is Not Null And [課金コード] = '{1}'", "M_登録情報_保険外サービス", Replace(mData.課金コード, "'", "''")))
                    If 0 < .GetInt("Cnt") Then
                        MsgBox(String.Format("コード[{0}]は、再使用できません", mData.課金コード))
                        ' Holding Shift lets the user confirm and reuse a deleted code. Without
                        ' Shift the save is refused.
                        If My.Computer.Keyboard.ShiftKeyDown = False Then
                            Return False
                        Else
                            If MsgBox("登録を強行しますか？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                                Return False
                            End If
                        End If
                    End If
                End With
            End If

            If .名称カナ = "" Then
                PropMsg.Show("6201", MsgBoxStyle.OkOnly, "ふりがな")
                クライアントForm.txt名称_かな.Focus()
                Return False
            ElseIf .課金名称 = "" Then
                PropMsg.Show("6201", MsgBoxStyle.OkOnly, "課金名称")
                クライアントForm.txt名称.Focus()
                Return False
            ElseIf .分類 = "" Then
                PropMsg.Show("6201", MsgBoxStyle.OkOnly, "分類")
                クライアントForm.hist分類.Focus()
                Return False
            ElseIf .介護保険サービス種類との関連 = "" Then
                PropMsg.Show("6202", MsgBoxStyle.OkOnly, "介護保険サービス種類との関連")
                Return False
            ' This Substring is reached only after the empty check above, so the string has at
            ' least one character.
            ElseIf .介護保険サービス種類との関連.Substring(0, 1) = "1" AndAlso .FK_サービス事業者 = "" Then
                PropMsg.Show("6202", MsgBoxStyle.OkOnly, "保険外提供者")
                Return False
            ElseIf .介護保険サービス種類との関連.Substring(0, 1) = "2" Then
                Dim isExistCheck As Boolean = False
                ' For relation "2", at least one checkbox in GroupBox7 must be ticked, and the
                ' amount must not be negative.
                For Each obj In クライアントForm.GroupBox7.Controls
                    If TypeOf obj Is CheckBox Then
                        If CType(obj, CheckBox).Checked Then
                            isExistCheck = True
                            Exit For
                        End If
                    End If
                Next
                If isExistCheck = False Then
                    PropMsg.Show("6202", MsgBoxStyle.OkOnly, "該当介護保険サービス")
                    Return False
                End If
                If .金額 < 0 Then
                    MsgBox("付帯サービスの時、金額にマイナスは設定できません")
                    Return False
                End If
            End If


            '税区分の設定
            If .税区分 = "" Then
                MsgBox("税区分が選択されていません。")
                Return False
            End If

            If Mid(.介護保険サービス種類との関連, 1, 1) = "3" Then
                ' The amount is stored as Integer.MinValue when relation "3" is chosen, so the
                ' column always receives a value.
                .金額 = Integer.MinValue  '負の無限を入れておきます。（空文字や空値ではNOT NULL制約、初期値があり、保存できないパターンがあるため）
            End If
            If .料金計算単位 = "" Then
                PropMsg.Show("6202", MsgBoxStyle.OkOnly, "料金計算単位")
                Return False
            ElseIf fc.ToInt(.料金計算単位, False) = 2 Then
                If .刻み単位 = "" Then
                    PropMsg.Show("6202", MsgBoxStyle.OkOnly, "時間毎の計算単位(分)")
                    Return False
                End If
            End If

            ' ToInt reads the whole relation string. For relation 1 with the by-date flag on, the
            ' standalone service type must be 15, 16, 72 or 78; anything else is refused and focus
            ' moves to ComboBox1.
            If fc.ToInt(.介護保険サービス種類との関連, False) = 1 Then
                If .通所日付別で表示対象とする = True Then
                    If fc.ToInt(.保険外単独専用_サービス種類, False) = 15 OrElse
                    fc.ToInt(.保険外単独専用_サービス種類, False) = 16 OrElse
                    fc.ToInt(.保険外単独専用_サービス種類, False) = 72 Then
                        '問題ない
                    ElseIf fc.ToInt(.保険外単独専用_サービス種類, False) = 78 Then
                        '問題ない
                    Else
                        MsgBox("単独サービスの対象サービス種類は「通所介護」「通所リハ」「認知症対応型通所介護」「地域密着型通所介護」のいずれかを選択してください。")
                        クライアントForm.ComboBox1.Focus()
                        Return False
                    End If
                End If
            End If
            Return True
        End With
    End Function

    ''' <summary>
    ''' Shows the shared category list when the form becomes visible and hides it otherwise. After
    ''' クライアントForm_Nothing clears the form, it does nothing.
    ''' </summary>
    Private Sub クライアントForm_最小化(sender As Object, e As EventArgs)
        If クライアントForm Is Nothing Then
            Return
        ElseIf クライアントForm.Visible = True Then
            カテゴリ別共通リスト_通常表示()
        Else
            カテゴリ別共通リスト_非表示()
        End If
    End Sub

    Private Sub AddHandler_Sub()
        With クライアントForm
            AddHandler .VisibleChanged, AddressOf クライアントForm_最小化
            AddHandler .txt名称.TextChanged, AddressOf txt名称_Changed
            AddHandler .txt名称_かな.TextChanged, AddressOf txt名称_かな_Changed
            AddHandler .num金額_本体.TextBox1.GotFocus, AddressOf num金額_本体_GotFocus
            AddHandler .num金額_本体.TextBox1.MouseMove, AddressOf num金額_本体_MouseMove
            AddHandler .num金額_本体.TextBox1.MouseUp, AddressOf num金額_本体_MouseUp
            AddHandler .cmb提供者.SelectedIndexChanged, AddressOf cmb提供者_Changed
            AddHandler .hist分類._MyTextChanged, AddressOf hist分類_Changed

            AddHandler .radio介護保険サービス種類との関連_なし.CheckedChanged, AddressOf radio料金計算単位_Changed
            AddHandler .radio介護保険サービス種類との関連_あり.CheckedChanged, AddressOf radio料金計算単位_Changed
            AddHandler .radio計算単位_１回毎.CheckedChanged, AddressOf radio料金計算単位_Changed
            AddHandler .radio計算単位_時間毎.CheckedChanged, AddressOf radio料金計算単位_Changed

            AddHandler .radio計算単位_金額不定.CheckedChanged, AddressOf radio料金計算単位_Changed
            AddHandler .radio刻み単位_10分.CheckedChanged, AddressOf radio料金計算単位_Changed
            AddHandler .radio刻み単位_15分.CheckedChanged, AddressOf radio料金計算単位_Changed
            AddHandler .radio刻み単位_30分.CheckedChanged, AddressOf radio料金計算単位_Changed
            AddHandler .radio刻み単位_60分.CheckedChanged, AddressOf radio料金計算単位_Changed
            AddHandler .hist課金単位名._MyTextChanged, AddressOf Event_値変更
            AddHandler .radio税区分_非課税.CheckedChanged, AddressOf クライアントForm_radio税区分CheckedChanged
            AddHandler .radio税区分_課税.CheckedChanged, AddressOf クライアントForm_radio税区分CheckedChanged
            AddHandler .radio税区分_軽減税率.CheckedChanged, AddressOf クライアントForm_radio税区分CheckedChanged
            AddHandler .radio税区分_対象外.CheckedChanged, AddressOf クライアントForm_radio税区分CheckedChanged
            AddHandler .num金額_本体._MyTextChanged, AddressOf クライアントForm_本体金額TextChanged
        End With
    End Sub

    ''' <summary>
    ''' Copies the kana text to its title label, then refreshes the other title labels. mIsEnter
    ''' blocks nested re-entry while this runs.
    ''' </summary>
    Private Sub txt名称_かな_Changed(sender As Object, e As EventArgs)
        If mIsEnter = True Then Return

        mIsEnter = True
        クライアントForm.lbl_タイトル_課金名称_かな.Text = クライアントForm.txt名称_かな.Text

        txt名称_Changed(sender, e)

        mIsEnter = False
    End Sub

    ''' <summary>
    ''' Mirrors name, code and category into the title labels.
    ''' </summary>
    Private Sub txt名称_Changed(sender As Object, e As EventArgs)
        クライアントForm.lbl_タイトル_課金名称.Text = クライアントForm.txt名称.Text
        クライアントForm.lbl_タイトル_課金コード.Text = クライアントForm.txt課金コード.Text
        クライアントForm.lbl分類.Text = クライアントForm.hist分類._Myデータ取得または設定
    End Sub

    Private Sub cmb提供者_Changed(sender As Object, e As EventArgs)
    End Sub
    Private Sub hist分類_Changed(sender As Object, e As EventArgs)
        クライアントForm.lbl分類.Text = クライアントForm.hist分類._Myデータ取得または設定
    End Sub


    ''' <summary>
    ''' Handler shared by the relation, calculation-unit and time-step radios. It re-derives
    ''' enabled, checked and position state from the current radio selection. The order matters,
    ''' because the final block can re-check 1回毎 after the unit controls have been laid out.
    ''' </summary>
    Private Sub radio料金計算単位_Changed(sender As Object, e As EventArgs)
        If mIsIgnoreEvent = True Then Exit Sub

        With クライアントForm
            '付帯サービスを除く保険外サービスで、料金計算単位が「回毎」以外のものは
            '印刷除外することができない。
            '保険外サービスで「回毎」以外の料金計算単位があることは、
            'ほとんど運用でカバーされているので、概ね以下の運用で問題ないだろう。
            '　保険外サービスの設定で「介護保険サービス種類との関連」で
            '　「あり」を選択し、そのグループ中にある、サービス情報が存在するならば、おそらく
            '　毎月の費用として固定費を賄うことになるので、「料金計算単位」を従量にしている
            '　はず。=>「介護保険サービス種類との関連」と「料金計算単位」は連動させてよい。
            If .radio介護保険サービス種類との関連_あり.Checked = True Then
                ' With "あり", print exclusion is unavailable and is forced off.
                .chk印刷除外_カレンダーおよび予定表.Enabled = False
                .chk印刷除外_カレンダーおよび予定表.Checked = False
                '単位判別不可能な保険外サービスは認めない
            ElseIf .radio介護保険サービス種類との関連_なし.Checked = True Then
                .chk印刷除外_カレンダーおよび予定表.Enabled = True
            End If
            ' Only for a new record (empty code): "あり" forces per-visit and disables the other two
            ' units. For existing records, InvokeData2Screen has already locked these radios.
            If mData.課金コード = "" Then
                If .radio介護保険サービス種類との関連_あり.Checked = True Then
                    .radio計算単位_１回毎.Checked = True
                    .radio計算単位_時間毎.Enabled = False
                    .radio計算単位_金額不定.Enabled = False
                Else
                    .radio計算単位_時間毎.Enabled = True
                    .radio計算単位_金額不定.Enabled = True
                End If
            End If

            .pnl単位金額.Visible = True
            ' Per-time puts the amount panel beside the unit panel, labelled as a unit price.
            ' Per-visit puts it next to the per-visit radio. Any other unit hides it.
            If .radio計算単位_時間毎.Checked = True Then
                .lbl金額.Text = "単位金額"
                .pnl単位金額.Location = New Point(.pnl計算単位.Right + 15, .pnl計算単位.Top)
            ElseIf .radio計算単位_１回毎.Checked = True Then
                .lbl金額.Text = "金額"
                .pnl単位金額.Location = New Point(.radio計算単位_１回毎.Right, .radio計算単位_１回毎.Top - 4)
            Else
                .pnl単位金額.Visible = False
            End If

            '刻み単位の制御
            Dim radios() As RadioButton = {.radio刻み単位_10分, .radio刻み単位_15分, .radio刻み単位_30分, .radio刻み単位_60分}
            For Each radio In radios
                ' Time-step radios are usable only when per-time is both enabled and checked.
                radio.Enabled = (.radio計算単位_時間毎.Enabled And .radio計算単位_時間毎.Checked)
            Next


            'GroupBox7の制御
            Dim checks() As CheckBox = {.CheckBox4, .CheckBox9, .CheckBox14, .CheckBox16, .CheckBox17, .CheckBox18, .CheckBox19, .CheckBox20, .CheckBox21, .CheckBox22, .CheckBox5, .CheckBox8}
            ' These blocks run only while the chosen relation radio is enabled, which
            ' InvokeData2Screen allows for new records only. Loading an existing record therefore
            ' never clears its checkboxes.
            If .radio介護保険サービス種類との関連_あり.Checked = True AndAlso .radio介護保険サービス種類との関連_あり.Enabled = True Then
                .GroupBox7.Enabled = True
                ' With the small multi-function edition, one service box is pre-ticked: CheckBox5
                ' when the composite edition is also licensed, otherwise CheckBox4. The provider
                ' selection is cleared.
                If fc.Is小規模多機能版_認証済み Then
                    If fc_.Is複合型サービス版_認証済み Then
                        .CheckBox5.Checked = True
                    Else
                        .CheckBox4.Checked = True
                    End If
                End If
                .cmb提供者.SelectedIndex = -1
                .chk通所日付別で表示対象とする.Enabled = False
                .chk通所日付別で表示対象とする.Checked = False
            ElseIf .radio介護保険サービス種類との関連_なし.Checked = True AndAlso .radio介護保険サービス種類との関連_なし.Enabled = True Then
                .chk印刷除外_カレンダーおよび予定表.Enabled = True
                .GroupBox7.Enabled = False
                ' With "なし", the group is disabled and the 12 listed checkboxes are all unticked,
                ' so no stale selections are saved.
                For Each check In checks
                    check.Checked = False
                Next
                .chk通所日付別で表示対象とする.Enabled = True
            End If

            ' The standalone-service area is usable only with "なし".
            .zBase保険外単独サービス.Enabled = .radio介護保険サービス種類との関連_なし.Checked

            If .radio介護保険サービス種類との関連_なし.Checked = True Then
                '軽減税率(税率8%)ON
                .radio税区分_軽減税率.Enabled = True
            ElseIf .radio介護保険サービス種類との関連_あり.Checked = True Then
                ' The reduced tax rate is not allowed with "あり". A checked reduced-rate radio is
                ' unchecked after a warning, so the user must choose again.
                If .radio税区分_軽減税率.Checked = True Then
                    MessageBox.Show("付帯サービスでは税区分「課税（軽減税率）」は扱えません。" & vbCr & "再度、税区分より選び直してください。", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    .radio税区分_軽減税率.Checked = False
                End If
                .radio税区分_軽減税率.Enabled = False  '付帯サービスでは軽減税率は扱わない
            End If

            ' "あり" always ends on per-visit, even for existing records.
            If .radio介護保険サービス種類との関連_あり.Checked Then
                .radio計算単位_１回毎.Checked = True
            End If
        End With
    End Sub

    ''' <summary>
    ''' Set on focus and cleared by any mouse move, so a plain click that gives focus keeps the
    ''' whole text selected, while a drag keeps the user's own selection.
    ''' </summary>
    Private mFocusFlag As Boolean = False
    Private Sub num金額_本体_GotFocus(sender As Object, e As EventArgs)
        mFocusFlag = True
        With クライアントForm
            ' The amount box accepts at most 7 characters while focused.
            .num金額_本体.TextBox1.MaxLength = 7
            .num金額_本体.TextBox1.SelectAll()
        End With
    End Sub

    Private Sub num金額_本体_MouseMove(sender As Object, e As MouseEventArgs)
        mFocusFlag = False
    End Sub

    ''' <summary>
    ''' The mouse-up that follows a focusing click would otherwise drop the SelectAll from GotFocus,
    ''' so it is repeated here.
    ''' </summary>
    Private Sub num金額_本体_MouseUp(sender As Object, e As MouseEventArgs)
        With クライアントForm
            If mFocusFlag = True Then
                mFocusFlag = False
                .num金額_本体.TextBox1.SelectAll()
            End If
        End With
    End Sub

    ''' <summary>
    ''' コンボボックスの初期化
    ''' </summary>
    ''' <param name="combo"></param>
    Public Overrides Sub bcInitCombo(combo As ComboBox)
        '提供者
        If combo.Tag IsNot Nothing AndAlso InStr(CStr(combo.Tag), "FK_") > 0 Then
            '事業所
            Dim aryJigyosyo() As String = Nothing

            ' Provider combo (tag contains "FK_"): a blank first item, then each office with a
            ' non-empty 有効フラグ for which GetTantoService(99) is true. Each item is shown as number
            ' plus name, with PK_サービス事業者 as its value.
            With combo
                .Items.Clear()
                .Items.Add(New cComboData("", ""))

                For Each jigyosyo As cCashJigyosyo In mCashManager.mJigyosyoJoho_V2
                    If jigyosyo IsNot Nothing AndAlso jigyosyo.有効フラグ <> "" Then
                        If jigyosyo.GetTantoService(99) Then
                            .Items.Add(New cComboData(jigyosyo.事業所番号 & " " & jigyosyo.名称, jigyosyo.PK_サービス事業者))
                        End If
                    End If
                Next
                If PropIni.IsDebug_保険外サービス事業所名_入力あり Then  '経過的なメニュー対応。事業所名はスケジュール作成時に指定します
                    ' Added only when the IsDebug_保険外サービス事業所名_入力あり setting is on.
                    .Items.Add(New cComboData("(スケジュール作成時に事業所名を指定)", "000000000000_0"))
                End If
            End With
        End If


        ' Standalone-service combo (tag contains "保険外単独"). The first item has an empty value, then
        ' 高齢者住宅 ("5") when that edition is licensed. Next come own service types that have an
        ' authorized office and are not prevention types, then 医療保険 ("03") when key 13 has an
        ' office. The first item is selected.
        If combo.Tag IsNot Nothing AndAlso 0 < InStr(CStr(combo.Tag), "保険外単独") Then
            combo.Items.Add(New cComboData("(自社の提供サービス種類を指定可能)", ""))
            If fc.Is高齢者住宅版_認証済み Then
                combo.Items.Add(New cComboData("高齢者住宅", "5"))
            End If
            For Each obj In mCashManager.mJisyaJoho.GetList_サービス提供分のみ自社事業所_保険外サービスを含まない
                Dim keySvTitle As String = obj.Key

                If mCashManager.認証適用後のサービス種類別自社FK_事業所List(keySvTitle) <> "" Then
                    If c請求_基本.Is予防サービス種類(keySvTitle) Then
                    Else
                        combo.Items.Add(New cComboData(c請求_基本.Getサービス種類名称(keySvTitle, en.Getサービス種類名称_オプション.番号なし, False), keySvTitle))    'あくまでサービスそのものなので予防や総合事業を含めない
                    End If
                End If
            Next

            Select Case mCashManager.認証適用後のサービス種類別自社FK_事業所List(13)
                Case Is <> String.Empty
                    combo.Items.Add(New cComboData("医療保険", "03"))
            End Select

            combo.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Runs the base clear, moves focus to the code box, deselects the shared list, blanks the code
    ''' title label and re-enables GroupBox10.
    ''' </summary>
    Public Overrides Function InvokeClearData() As Boolean
        MyBase.InvokeClearData()

        クライアントForm.txt課金コード.Focus()

        Notifyカテゴリ別共通リスト_非選択状態()
        With クライアントForm
            .lbl_タイトル_課金コード.Text = ""
            .GroupBox10.Enabled = True
        End With
    End Function

    ''' <summary>
    ''' Non-empty arguments overwrite the stored filter pieces. The filter passed to mData.LoadData
    ''' is built by String.Format from mFindStr and the key arguments of this call.
    ''' </summary>
    Public Sub InvokeLoadData(Optional findStr As String = "", Optional key1 As String = "", Optional key2 As String = "", Optional key3 As String = "", Optional key4 As String = "", Optional orderStr As String = "")
        If findStr <> "" Then mFindStr = findStr
        If key1 <> "" Then mKey1 = key1
        If key2 <> "" Then mKey2 = key2
        If key3 <> "" Then mKey3 = key3
        If key4 <> "" Then mKey4 = key4
        If orderStr <> "" Then mOrderStr = orderStr
        mData.LoadData("", String.Format(mFindStr, key1, key2, key3, key4), "")

    End Sub

    ''' <summary>
    ''' Fills the header labels from mData. The 更新キー parameter is not read here.
    ''' </summary>
    Public Overrides Sub bcShow利用者パネル(更新キー As String)
        With クライアントForm
            .lbl_タイトル_課金コード.Text = mData.課金コード
            .lbl_タイトル_課金名称.Text = mData.課金名称
            .lbl_タイトル_課金名称_かな.Text = mData.名称カナ
            .lbl_タイトル_課金単位.Text = ""
            .lbl分類.Text = mData.分類
        End With
    End Sub


    ''' <summary>
    ''' A new record starts with RadioButton1 checked and the unit name "回".
    ''' </summary>
    Public Overrides Sub Click_新規ボタン(sender As Object, e As EventArgs)
        MyBase.Click_新規ボタン(sender, e)

        クライアントForm.RadioButton1.Checked = True
        クライアントForm.hist課金単位名._Myデータ取得または設定 = "回"
    End Sub


    Public Overrides Sub Click_保存ボタン(sender As Object, e As EventArgs)
        MyBase.Click_保存ボタン(sender, e)
    End Sub

    ''' <summary>
    ''' Reloads the screen after saving, except while a list-driven screen switch is in progress
    ''' (mIs画面切替え直前).
    ''' </summary>
    Public Overrides Sub bc保存成功()
        With mData
            If mIs画面切替え直前 = False Then
                クライアントForm_Myプログラム開始()
            Else
                Debug.Print("bc保存成功(): 別利用者のクリック時は、利用者リストのリフレッシュは最低必要なはず")
            End If
        End With
    End Sub
    ''' <summary>
    ''' Queries for rows with a different code but the same name, using the where clause from mAdo,
    ''' then returns True.
    ''' </summary>
    Public Overrides Function bc保存時に二重登録の可否確認() As Boolean
        With mData
            With fc.AdoObj_Seq
                .GetRs(String.Format("select * From {0} {1} [課金コード] <> '{2}' And ([課金名称] = '{3}')", DB_TBL_NAME, mAdo.AdoMakeSqlWhere("", False), Replace(mData.課金コード, "'", "''"), Replace(mData.課金名称, "'", "''")))
                If .EOF = False Then
                End If
            End With
        End With
        Return True
    End Function

    ''' <summary>
    ''' On success, the saved record's 更新キー becomes the selected key, so the next startup reloads
    ''' it.
    ''' </summary>
    Public Overrides Function InvokeSaveData(isNew As Boolean) As Boolean
        Dim rtn As Boolean
        rtn = MyBase.InvokeSaveData(isNew)

        If rtn = True Then
            mFirstCare_共通情報.Selected保険外_更新Key = mData.更新キー
        End If
        Return rtn
    End Function

    ''' <summary>
    ''' 削除
    ''' </summary>
    ''' <returns></returns>
    Public Overrides Function InvokeDeleteData() As Boolean
        ' For relation "1", deletion is refused when the code appears, under service type prefix
        ' '99', in the weekly plan, monthly plan or monthly results table. Holding Shift skips
        ' each refusal.
        If Mid(mData.介護保険サービス種類との関連, 1, 1) = "1" Then
            'スケジュールで利用している場合は削除できない
            With fc.AdoObj_Seq
                Dim cnt As Integer
                cnt = .GetRs_SelectCount("T_予定管理_居宅週間", "SubString([対象_サービス種類], 1, 2) = '99' And [対象_サービスコード] = '" & Replace(mData.課金コード, "'", "''") & "'", "", False)
                If 0 < cnt Then
                    MsgBox("指定の保険外サービスがすでに、週間スケジュールとして作成されています。" & vbCr &
                           "削除できません。")
                    If My.Computer.Keyboard.ShiftKeyDown = False Then
                        Return False
                    End If
                End If
                cnt = .GetRs_SelectCount("T_予定管理_居宅月間", "SubString([対象_サービス種類], 1, 2) = '99' And [対象_サービスコード] = '" & Replace(mData.課金コード, "'", "''") & "'", "", False)
                If 0 < cnt Then
                    MsgBox("指定の保険外サービスがすでに、月間スケジュールとして作成されています。" & vbCr &
                           "削除できません。")
                    If My.Computer.Keyboard.ShiftKeyDown = False Then
                        Return False
                    End If
                End If
                cnt = .GetRs_SelectCount("T_実績管理_居宅_月間", "SubString([対象_サービス種類], 1, 2) = '99' And [対象_サービスコード] = '" & Replace(mData.課金コード, "'", "''") & "'", "", False)
                If 0 < cnt Then
                    MsgBox("指定の保険外サービスがすでに、スケジュール実績として作成されています。" & vbCr &
                           "削除できません。")
                    If My.Computer.Keyboard.ShiftKeyDown = False Then
                        Return False
                    End If
                End If
            End With
        ElseIf Mid(mData.介護保険サービス種類との関連, 1, 1) = "2" Then
            With fc.AdoObj_Seq
                Dim cnt As Integer
                ' For relation "2", any results row whose 課金情報_リスト contains the code triggers a
                ' Yes/No confirmation before deleting.
                cnt = .GetRs_SelectCount("T_実績管理_居宅_月間", "[課金情報_リスト] Like '%" + Replace(mData.課金コード, "'", "''") + "%'", "", False)
                If 0 < cnt Then
                    If MsgBox("指定の付帯サービスがすでに、スケジュール実績に指定されています。それでも削除しますか？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                        Return False
                    End If
                End If
            End With
        End If

        ' After a successful base delete, the code is cleared and the shared list selection is
        ' dropped.
        Dim isOK As Boolean = MyBase.InvokeDeleteData()
        If isOK = True Then
            mData.課金コード = ""
            m保険外サービスリスト.UnSelectHokengaiList()
        End If
        Return isOK
    End Function

    ''' <summary>
    ''' Each IME conversion appends its reading to the kana box, which builds the kana name as the
    ''' user types the name.
    ''' </summary>
    Private Sub mふりがな_Converted(sender As Object, e As IMEComp.ConvertedEventArgs) Handles mふりがな.Converted
        クライアントForm.txt名称_かな.Text &= e.FuriganaString
    End Sub

    ''' <summary>
    ''' After the base copy, bl is True only for a new record (empty code). For existing records
    ''' this locks the code, calculation units, relation radios, provider and service checkboxes.
    ''' </summary>
    Public Overrides Sub InvokeData2Screen()
        MyBase.InvokeData2Screen()

        With クライアントForm
            Dim bl As Boolean = False
            If mData.課金コード = "" Then bl = True
            .txt課金コード.Enabled = bl
            .radio計算単位_１回毎.Enabled = bl
            .radio計算単位_時間毎.Enabled = bl
            .radio計算単位_金額不定.Enabled = bl

            .GroupBox10.Enabled = True

            .radio介護保険サービス種類との関連_なし.Enabled = bl
            .cmb提供者.Enabled = bl
            .radio介護保険サービス種類との関連_あり.Enabled = bl
            .GroupBox7.Enabled = bl
            ' GroupBox7 stays enabled for "あり" records so their service checkboxes remain
            ' editable.
            If .radio介護保険サービス種類との関連_あり.Checked = True Then
                .GroupBox7.Enabled = True
            End If

            ' ComboBox1 is locked only for an existing record that already has a standalone
            ' service type.
            .ComboBox1.Enabled = If(mData.保険外単独専用_サービス種類 <> "" AndAlso bl = False, False, True)

            If .radio介護保険サービス種類との関連_あり.Checked = True Then
                .chk印刷除外_カレンダーおよび予定表.Enabled = False
                .chk印刷除外_カレンダーおよび予定表.Checked = False
            ElseIf .radio介護保険サービス種類との関連_なし.Checked = True Then
                .chk印刷除外_カレンダーおよび予定表.Enabled = True
            End If
        End With
    End Sub

    Public Overrides Sub bcカテゴリ別共通リスト_Refresh()
        MyBase.bcカテゴリ別共通リスト_Refresh()
        Notifyカテゴリ別共通リスト_Refresh()
    End Sub

    Private mIs画面切替え直前 As Boolean = False
    ''' <summary>
    ''' The flag is True only during the base call, so bc保存成功 reached within it skips the reload.
    ''' </summary>
    Public Overrides Sub カテゴリ別共通リスト_Clicking(ByRef isCancel As Boolean)
        mIs画面切替え直前 = True
        MyBase.カテゴリ別共通リスト_Clicking(isCancel)
        mIs画面切替え直前 = False
    End Sub
    ''' <summary>
    ''' An empty key is ignored. Otherwise the key becomes the selection and the startup routine
    ''' loads that record.
    ''' </summary>
    Public Overrides Sub カテゴリ別共通リスト_Click(更新キー As String)
        If 更新キー = "" Then
            Return
        End If
        mFirstCare_共通情報.Selected保険外_更新Key = 更新キー


        クライアントForm_Myプログラム開始()
    End Sub

    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        Return en.XXリスト表示.保険外サービス情報リスト
    End Function

    ''' <summary>
    ''' Computes the tax-included amount from the base amount. Text that does not parse as an
    ''' Integer blanks the result. 課税 and 軽減税率 use the two calculators on m初期値情報. Any other tax
    ''' class copies the base amount unchanged.
    ''' </summary>
    Private Sub Fill税込金額(txt本体金額 As MyNumeric, txt税込金額 As MyNumeric)

        Dim num1 As Integer
        If Integer.TryParse(txt本体金額.Text, num1) = False Then
            txt税込金額.Text = ""
        Else
            With クライアントForm
                If .radio税区分_課税.Checked = True Then
                    txt税込金額.Text = mCashManager.m初期値情報.Calc税込金額(num1).ToString
                ElseIf .radio税区分_軽減税率.Checked = True Then
                    txt税込金額.Text = mCashManager.m初期値情報.Calc軽減税込金額(num1).ToString
                Else
                    txt税込金額.Text = txt本体金額.Text
                End If
            End With
        End If

    End Sub
    Private Sub クライアントForm_radio税区分CheckedChanged(sender As Object, e As EventArgs)
        Dim rb As RadioButton = DirectCast(sender, RadioButton)
        With クライアントForm
            ' CheckedChanged also fires on the radio being unchecked, so only the newly checked
            ' radio recalculates.
            If rb.Checked = True Then
                Fill税込金額(.num金額_本体, .num金額)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Keeps the tax-included amount in step with every edit of the base amount.
    ''' </summary>
    Private Sub クライアントForm_本体金額TextChanged(sender As Object, e As EventArgs)

        With クライアントForm
            Fill税込金額(.num金額_本体, .num金額)
        End With

    End Sub
#End Region
End Class
