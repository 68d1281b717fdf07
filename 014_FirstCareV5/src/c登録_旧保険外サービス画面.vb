''' <summary>
''' Drives the registration screen for one non-insurance service record: it builds the form, binds
''' mData to the form's controls, and loads the record whose 更新キー is held in
''' mFirstCare_共通情報.Selected旧保険外_更新Key. クライアントForm_Myプログラム開始 is the single reload path. It loads the
''' record, pushes it to the screen with radio events suppressed, then reapplies the layout rules
''' that radio料金計算単位_Changed owns. Saving goes through IsDataOK, which checks the fields and may
''' overwrite 金額. Deleting first checks schedule and result tables for references to the code.
''' mIs画面切替え直前 and mIsIgnoreEvent are flags shared between these paths so that reloads and handlers
''' do not fire at the wrong moment.
''' </summary>
Public Class c登録_旧保険外サービス画面
    Inherits FirstCareV5.c画面_基本

    ''' <summary>
    ''' Table name used both to build mData and in the raw SQL of IsDataOK and bc保存時に二重登録の可否確認.
    ''' </summary>
    Public Const DB_TBL_NAME As String = "M_登録情報_保険外サービス"

    ''' <summary>
    ''' String.Format template for the where clause given to mData.LoadData; by default only {0} is
    ''' used, filled with the first key argument of InvokeLoadData.
    ''' </summary>
    Private mFindStr As String = "[更新キー] = '{0}'"
    ''' <summary>
    ''' These keep the last non-empty arguments passed to InvokeLoadData; the query itself is
    ''' formatted from the arguments of the current call.
    ''' </summary>
    Private mKey1 As String = ""
    Private mKey2 As String = ""
    Private mKey3 As String = ""
    Private mKey4 As String = ""
    Private mOrderStr As String = ""

    ''' <summary>
    ''' Record bound to the form through CreateControlList; validation, save, delete and the title
    ''' labels all read from it.
    ''' </summary>
    Private mData As cデータ_登録_保険外サービス
    ''' <summary>
    ''' True only while InvokeData2Screen runs, so that values set on the radios by the load do not
    ''' re-run radio料金計算単位_Changed.
    ''' </summary>
    Private mIsIgnoreEvent As Boolean

    Private mViewList() As cCashRiyosya

#Region "必須データクラス継承処理"

    ''' <summary>
    ''' The form must exist before the handlers, Run and mData, because each of them references its
    ''' controls. mData is built last from the base class's control list.
    ''' </summary>
    Sub New()
        MyBase.New()
        クライアントForm = New f登録_旧保険外サービス画面()

        初期処理前_コントロール非表示()

        ' Read once here; the journal-account fields keep this visibility for the life of the
        ' screen.
        Dim isUseShiwake As Boolean = K_管理情報Provider.Is仕訳機能利用()
        With Me.クライアントForm
            .lbl仕訳科目ID.Visible = isUseShiwake
            .txt仕訳科目ID.Visible = isUseShiwake
        End With

        ' Wraps txt名称; its Converted event (mふりがな_Converted) appends the reading to the kana box.
        mふりがな = New FirstCareV5.IMEComp.Furigana(Me.クライアントForm.txt名称)
        Me.AddHandler_Sub()

        Run.クライアントForm = クライアントForm
        Run.クライアントFormLoadCompeted = True
        Me.mData = New cデータ_登録_保険外サービス(MyBase.CreateControlList, _
                                        DB_TBL_NAME)

        ' The title labels are moved down one pixel and blanked here; bcShow利用者パネル and the
        ' name/kana TextChanged handlers fill them later.
        With Me.クライアントForm
            .lbl_タイトル_課金コード.Top += 1
            .lbl_タイトル_課金名称.Top += 1
            .lbl_タイトル_課金単位.Top += 1
            .lbl_タイトル_課金コード.Text = ""
            .lbl_タイトル_課金名称.Text = ""
            .lbl_タイトル_課金名称_かな.Text = ""
            .lbl_タイトル_課金単位.Text = ""
        End With
    End Sub

    ''' <summary>
    ''' Declared WithEvents so the Handles clause on mふりがな_Converted binds to it.
    ''' </summary>
    Private WithEvents mふりがな As FirstCareV5.IMEComp.Furigana

    ''' <summary>
    ''' Guard flag for txt名称_かな_Changed so that it is not entered again while it is already running.
    ''' </summary>
    Dim mIsEnter As Boolean

#End Region


    ''' <summary>
    ''' True only during the base call in カテゴリ別共通リスト_Clicking; bc保存成功 reads it to skip the reload
    ''' when a save happens while switching records.
    ''' </summary>
    Private mIs画面切替え直前 As Boolean = False

#Region "イベント処理"

    ''' <summary>
    ''' Full (re)load, called at start, after a save succeeds and on a list click. The order
    ''' matters: load, push to screen with events off, fill the titles, apply visibility, then
    ''' enable controls and kick the radio handler last so that its layout wins.
    ''' </summary>
    Public Overrides Sub クライアントForm_Myプログラム開始()
        ' The selected key becomes key1, so with the default template key K1 yields the filter
        ' [更新キー] = 'K1'.
        Me.InvokeLoadData(, mFirstCare_共通情報.Selected旧保険外_更新Key)

        Me.クライアントForm.lbl分類.Text = "" ' VSが機種依存文字を分解して表示してしまう為

        ' Without this, the radios set by the base load would fire the handler mid-load; for
        ' example, checking あり would reset cmb提供者.SelectedIndex to -1 and discard the loaded
        ' provider.
        Me.mIsIgnoreEvent = True
        Me.InvokeData2Screen()
        Me.mIsIgnoreEvent = False

        Me.bcShow利用者パネル(mFirstCare_共通情報.Selected旧保険外_更新Key)

        ' These three controls are shown only when the debug ini flag is set, and they are passed
        ' as exclusions so that the show-all call below leaves that choice intact.
        Dim debugCtrls As Control() = New Control() {Me.クライアントForm.My登録情報_保険外サービスPageButton1, _
                                                    Me.クライアントForm.radio計算単位_金額不定, _
                                                    Me.クライアントForm.CheckBox3}
        For Each ctrl As Control In debugCtrls
            ctrl.Visible = FCLib.PropIni.IsDebug_保険外随時単価設定可能
        Next
        Me.初期処理前_コントロール全表示(debugCtrls)
        Me.s_showサービス種類チェックボックス()

        ' Controls are enabled only when a record key is selected; GroupBox10 and the page button
        ' are left out of this toggle.
        Me.初期状態_コントロール全有効化(mFirstCare_共通情報.Selected旧保険外_更新Key <> "", _
            New Control() {Me.クライアントForm.GroupBox10, _
                           Me.クライアントForm.My登録情報_保険外サービスPageButton1})

        Me.Notifyカテゴリ別共通リスト_Refresh()
        ' Only a first character of "3" re-runs the handler, which was suppressed during the load,
        ' so that its layout is applied now; "1" and "2" leave the layout as the load left it.
        If "1" = Mid(mData.料金計算単位, 1, 1) OrElse "2" = Mid(mData.料金計算単位, 1, 1) Then
        ElseIf "3" = Mid(mData.料金計算単位, 1, 1) Then
            'キック
            radio料金計算単位_Changed(Nothing, Nothing)
        End If
        '置き場所に困ったので、ここに。
        With Me.クライアントForm.chk通所日付別で表示対象とする
            ' Visible when any of the seven listed service-kind codes has a non-empty office FK
            ' after authorization; enabled only while the なし relation radio is checked.
            .Visible = "" <> mCashManager.認証適用後のサービス種類別自社FK_事業所List(15) OrElse _
                       "" <> mCashManager.認証適用後のサービス種類別自社FK_事業所List(65) OrElse _
                       "" <> mCashManager.認証適用後のサービス種類別自社FK_事業所List(72) OrElse _
                       "" <> mCashManager.認証適用後のサービス種類別自社FK_事業所List(74) OrElse _
                       "" <> mCashManager.認証適用後のサービス種類別自社FK_事業所List(16) OrElse _
                       "" <> mCashManager.認証適用後のサービス種類別自社FK_事業所List(66) OrElse _
                       "" <> mCashManager.認証適用後のサービス種類別自社FK_事業所List(78)
            .Enabled = Me.クライアントForm.radio介護保険サービス種類との関連_なし.Checked
        End With
    End Sub
    ''' <summary>
    ''' Decides which checkboxes in GroupBox7 are visible by the licensed edition. In the 複合型
    ''' edition only CheckBox5 and CheckBox7 show. Otherwise, in the 小規模多機能 edition, only CheckBox4
    ''' and CheckBox6 show. In any other edition all checkboxes except those four show.
    ''' </summary>
    Private Sub s_showサービス種類チェックボックス()
        Dim fccp, fccj As System.Windows.Forms.CheckBox()
        With Me.クライアントForm
            fccp = New System.Windows.Forms.CheckBox() {.CheckBox4, .CheckBox6}
            fccj = New System.Windows.Forms.CheckBox() {.CheckBox5, .CheckBox7}

            ' Controls in the group that are not checkboxes are skipped, so their visibility is
            ' untouched.
            For Each chk As Object In .GroupBox7.Controls
                If TypeOf chk Is System.Windows.Forms.CheckBox = False Then
                    Continue For
                End If
                Dim isShow As Boolean = False
                ' 複合型 is tested first, so an installation licensed for both editions gets the 複合型
                ' pair.
                If fc_.Is複合型サービス版_認証済み = True Then
                    For Each fcc As System.Windows.Forms.CheckBox In fccj
                        If fcc.Equals(chk) = True Then
                            isShow = True
                            ' The first checkbox of the pair takes CheckBox22's position. The
                            ' second sits to its right; for example, with CheckBox22 at Left 10
                            ' and Width 80, it lands at x = 140 here (gap 50) or x = 190 in the
                            ' 小規模 branch (gap 100).
                            If fccj(0).Equals(fcc) = True Then
                                '通所系の位置に複合型が入るのをさけるため、先にとある場所に配置しておいて
                                '上書きさせる仕様のため。
                                fcc.Location = .CheckBox22.Location
                            Else
                                fcc.Location = New System.Drawing.Point(.CheckBox22.Left + .CheckBox22.Width + 50, _
                                                                        .CheckBox22.Top)
                            End If
                            Exit For
                        End If
                    Next
                ElseIf FCLib.fc.Is小規模多機能版_認証済み = True Then
                    For Each fcc As System.Windows.Forms.CheckBox In fccp
                        If fcc.Equals(chk) = True Then
                            isShow = True
                            If fccp(0).Equals(fcc) = True Then
                                '通所系の位置に複合型が入るのをさけるため、先にとある場所に配置しておいて
                                '上書きさせる仕様のため。
                                fcc.Location = .CheckBox22.Location
                            Else
                                fcc.Location = New System.Drawing.Point(.CheckBox22.Left + .CheckBox22.Width + 100, _
                                                                        .CheckBox22.Top)
                            End If
                            Exit For
                        End If
                    Next
                Else
                    isShow = True
                    For Each fcc As System.Windows.Forms.CheckBox In fccj
                        If fcc.Equals(chk) = True Then
                            isShow = False
                            Exit For
                        End If
                    Next
                    For Each fcc As System.Windows.Forms.CheckBox In fccp
                        If fcc.Equals(chk) = True Then
                            isShow = False
                            Exit For
                        End If
                    Next
                End If

                DirectCast(chk, System.Windows.Forms.Control).Visible = isShow
            Next
        End With
    End Sub
#End Region

    ''' <summary>
    ''' Always False for this screen.
    ''' </summary>
    Public Overrides ReadOnly Property Is新規作成時の複写あり() As Boolean
        Get
            Return False
        End Get
    End Property
    Public Overrides Sub 初期状態_コントロール全有効化(isEnable As Boolean, Optional i無視するコントロールリスト As Control() = Nothing)
        MyBase.初期状態_コントロール全有効化(isEnable, i無視するコントロールリスト)

    End Sub

    Public Overrides Sub クライアントForm_Nothing()
        Me.クライアントForm = Nothing
    End Sub

    Public Overrides Function Getデータ_基本() As cデータ_基本
        Return Me.mData
    End Function

    Public Overrides Function Getフォーム_クライアント() As System.Windows.Forms.Form
        Return Me.クライアントForm
    End Function

    ''' <summary>
    ''' Checks the fields in a fixed order. The first failure shows a message, focuses the offending
    ''' control where one is known, and returns False. For relation "3" the method also changes
    ''' mData.
    ''' </summary>
    Public Overrides Function IsDataOK(ByVal isNew As Boolean) As Boolean
        With mData
            If .課金コード = "" Then
                PropMsg.Show("6201", MsgBoxStyle.OkOnly, "保険外サービスコード")
                Me.クライアントForm.txt課金コード.Focus()
                Return False
            End If

            ' Looks up the cached record with the same code. A non-empty 更新キー that differs from
            ' the one being edited means the code belongs to another record; for example, editing
            ' K1 with code A01 while the cache returns K2 is rejected, and K1 passes.
            Dim registered As cデータ_登録_保険外サービス = mCashManager.Get保険外サービス情報(.課金コード)
            If "" <> registered.更新キー AndAlso registered.更新キー <> .更新キー Then
                PropMsg.Show("8101", MsgBoxStyle.OkOnly, "名称[" & registered.課金名称 & "]")
                Me.クライアントForm.txt課金コード.Focus()
                Return False
            End If

            ' Only new records are checked against soft-deleted rows, so a code whose row has
            ' レコード削除情報 set is refused for reuse.
            If isNew = True Then
                Dim ado As FCLib.cAdo = FCLib.fc.AdoObj_Seq
                With ado
                    ' Single quotes are doubled for the SQL literal, so a code of O'X is sent as
                    ' O''X.
                    .GetRs(String.Format("Select Count(*) as Cnt From [{0}] Where [レコード削除情報] Is Not Null And [課金コード] = '{1}'", _
                                         DB_TBL_NAME, _
                                         Replace(mData.課金コード, "'", "''")))
                    If 0 < .GetInt("Cnt") Then
                        Microsoft.VisualBasic.MsgBox(String.Format("コード[{0}]は、再使用できません", mData.課金コード))
                        ' The refusal can be overridden only while Shift is held, and then only
                        ' after a Yes to the second prompt.
                        If My.Computer.Keyboard.ShiftKeyDown = False Then
                            Return False
                        End If
                        If Microsoft.VisualBasic.MsgBox("登録を強行しますか？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                            Return False
                        End If
                    End If
                End With
            End If

            If .名称カナ = "" Then
                PropMsg.Show("6201", MsgBoxStyle.OkOnly, "ふりがな")
                Me.クライアントForm.txt名称_かな.Focus()
                Return False
            End If
            If .課金名称 = "" Then
                PropMsg.Show("6201", MsgBoxStyle.OkOnly, "課金名称")
                Me.クライアントForm.txt名称.Focus()
                Return False
            End If
            If .分類 = "" Then
                PropMsg.Show("6201", MsgBoxStyle.OkOnly, "分類")
                Me.クライアントForm.hist分類.Focus()
                Return False
            End If
            If .介護保険サービス種類との関連 = "" Then
                PropMsg.Show("6202", MsgBoxStyle.OkOnly, "介護保険サービス種類との関連")
                Return False
            End If
            ' Relation "1" requires a provider (FK_サービス事業者).
            If "1" = Mid(.介護保険サービス種類との関連, 1, 1) AndAlso "" = .FK_サービス事業者 Then
                PropMsg.Show("6202", MsgBoxStyle.OkOnly, "保険外提供者")
                Return False
            End If
            ' Relation "2" requires at least one checked checkbox in GroupBox7, whether it is
            ' visible or not, and a non-negative amount.
            If "2" = Mid(.介護保険サービス種類との関連, 1, 1) Then
                Dim isChecked As Boolean = False
                For Each ctrl As Object In Me.クライアントForm.GroupBox7.Controls
                    If TypeOf ctrl Is System.Windows.Forms.CheckBox Then
                        If DirectCast(ctrl, System.Windows.Forms.CheckBox).Checked = True Then
                            isChecked = True
                            Exit For
                        End If
                    End If
                Next
                If isChecked = False Then
                    PropMsg.Show("6202", MsgBoxStyle.OkOnly, "該当介護保険サービス")
                    Return False
                End If
                If .金額 < 0 Then
                    Microsoft.VisualBasic.MsgBox("付帯サービスの時、金額にマイナスは設定できません")
                    Return False
                End If
            End If
            ' Relation "3" replaces the amount with Integer.MinValue, so whatever was typed is not
            ' kept; this happens even if a later check fails.
            If "3" = Mid(.介護保険サービス種類との関連, 1, 1) Then
                .金額 = Integer.MinValue
            End If
            If "" = .料金計算単位 Then
                PropMsg.Show("6202", MsgBoxStyle.OkOnly, "料金計算単位")
                Return False
            End If
            ' A calculation unit of 2 (per time) needs a minute step.
            If 2 = FCLib.fc.ToInt(.料金計算単位, False) Then
                If "" = .刻み単位 Then
                    PropMsg.Show("6202", MsgBoxStyle.OkOnly, "時間毎の計算単位(分)")
                    Return False
                End If
            End If
            ' For relation "1" with the per-day display flag on, the standalone service kind must
            ' be 15, 16, 72 or 78.
            If 1 = FCLib.fc.ToInt(.介護保険サービス種類との関連, False) Then
                If .通所日付別で表示対象とする = True Then
                    If Not (15 = FCLib.fc.ToInt(.保険外単独専用_サービス種類, False) OrElse _
                            16 = FCLib.fc.ToInt(.保険外単独専用_サービス種類, False) OrElse _
                            72 = FCLib.fc.ToInt(.保険外単独専用_サービス種類, False) OrElse _
                            78 = FCLib.fc.ToInt(.保険外単独専用_サービス種類, False)) Then
                        Microsoft.VisualBasic.MsgBox("単独サービスの対象サービス種類は「通所介護」「通所リハ」「認知症対応型通所介護」「地域密着型通所介護」のいずれかを選択してください。")
                        Me.クライアントForm.ComboBox1.Focus()
                        Return False
                    End If
                End If
            End If
        End With
        Return True
    End Function

    ''' <summary>
    ''' Bound to VisibleChanged: the shared list is shown normally while the form is visible and
    ''' hidden otherwise. It does nothing once クライアントForm_Nothing has released the form.
    ''' </summary>
    Private Sub クライアントForm_最小化(ByVal sender As Object, ByVal e As System.EventArgs)
        If Me.クライアントForm Is Nothing = True Then
            Return
        ElseIf Me.クライアントForm.Visible = True Then
            Me.カテゴリ別共通リスト_通常表示()
        Else
            Me.カテゴリ別共通リスト_非表示()
        End If
    End Sub
    ''' <summary>
    ''' Must run after the form is created. Every relation, unit and step radio shares one handler,
    ''' so any change re-evaluates the whole layout.
    ''' </summary>
    Private Sub AddHandler_Sub()
        AddHandler Me.クライアントForm.VisibleChanged, AddressOf クライアントForm_最小化
        AddHandler Me.クライアントForm.txt名称.TextChanged, AddressOf txt名称_Changed
        AddHandler Me.クライアントForm.txt名称_かな.TextChanged, AddressOf txt名称_かな_Changed
        AddHandler Me.クライアントForm.txt金額.TextBox1.GotFocus, AddressOf txt金額_GotFocus
        AddHandler Me.クライアントForm.txt金額.TextBox1.MouseMove, AddressOf txt金額_MouseMove
        AddHandler Me.クライアントForm.txt金額.TextBox1.MouseUp, AddressOf txt金額_MouseUp
        AddHandler Me.クライアントForm.cmb提供者.SelectedIndexChanged, AddressOf cmb提供者_Changed
        AddHandler Me.クライアントForm.hist分類._MyTextChanged, AddressOf hist分類_Changed

        AddHandler Me.クライアントForm.radio介護保険サービス種類との関連_なし.CheckedChanged, AddressOf radio料金計算単位_Changed
        AddHandler Me.クライアントForm.radio介護保険サービス種類との関連_あり.CheckedChanged, AddressOf radio料金計算単位_Changed
        AddHandler Me.クライアントForm.radio計算単位_１回毎.CheckedChanged, AddressOf radio料金計算単位_Changed
        AddHandler Me.クライアントForm.radio計算単位_時間毎.CheckedChanged, AddressOf radio料金計算単位_Changed
        AddHandler Me.クライアントForm.radio計算単位_金額不定.CheckedChanged, AddressOf radio料金計算単位_Changed
        AddHandler Me.クライアントForm.radio刻み単位_10分.CheckedChanged, AddressOf radio料金計算単位_Changed
        AddHandler Me.クライアントForm.radio刻み単位_15分.CheckedChanged, AddressOf radio料金計算単位_Changed
        AddHandler Me.クライアントForm.radio刻み単位_30分.CheckedChanged, AddressOf radio料金計算単位_Changed
        AddHandler Me.クライアントForm.radio刻み単位_60分.CheckedChanged, AddressOf radio料金計算単位_Changed
    End Sub

    ''' <summary>
    ''' Copies the kana to its title label, then reuses txt名称_Changed to refresh the name, code and
    ''' class labels.
    ''' </summary>
    Private Sub txt名称_かな_Changed(sender As Object, e As EventArgs)
        If mIsEnter = True Then Return

        mIsEnter = True
        Me.クライアントForm.lbl_タイトル_課金名称_かな.Text = Me.クライアントForm.txt名称_かな.Text
        txt名称_Changed(sender, e)
        mIsEnter = False
    End Sub

    ''' <summary>
    ''' The code title is refreshed only here and in bcShow利用者パネル, so editing txt課金コード alone does
    ''' not update it until the name or kana changes.
    ''' </summary>
    Private Sub txt名称_Changed(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.クライアントForm.lbl_タイトル_課金名称.Text = Me.クライアントForm.txt名称.Text
        Me.クライアントForm.lbl_タイトル_課金コード.Text = Me.クライアントForm.txt課金コード.Text

        Me.クライアントForm.lbl分類.Text = Me.クライアントForm.hist分類._Myデータ取得または設定
    End Sub
    Private Sub cmb提供者_Changed(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub hist分類_Changed(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.クライアントForm.lbl分類.Text = Me.クライアントForm.hist分類._Myデータ取得または設定
    End Sub

    ''' <summary>
    ''' Recomputes the dependent layout from the radio states: the print-exclusion checkbox, the
    ''' unit restriction for new records, the amount fields, the minute steps, GroupBox7, the
    ''' provider, and the standalone-service panel. It is skipped while mIsIgnoreEvent is set.
    ''' </summary>
    Private Sub radio料金計算単位_Changed(ByVal sender As Object, ByVal e As System.EventArgs)
        If mIsIgnoreEvent Then Return

        With Me.クライアントForm

            '介護保険サービス種類との関連 の変更時に消える
            '保険外単独サービスによる請求を行う為、【「請求」上の】を消すため
            If .radio介護保険サービス種類との関連_あり.Checked = True Then
                .chk印刷除外_カレンダーおよび予定表.Enabled = False
                .chk印刷除外_カレンダーおよび予定表.Checked = False
            ElseIf .radio介護保険サービス種類との関連_なし.Checked = True Then
                .chk印刷除外_カレンダーおよび予定表.Enabled = True
            End If

            ' An empty code means a new record (the same test as in InvokeData2Screen). Only then
            ' are the units limited to per-use while あり is chosen.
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
            .lbl金額.Visible = True
            .txt金額.Visible = True
            .lbl税込み.Visible = True
            ' The label, box and tax label move as one group, keeping offsets of +55/+35 and +81.
            ' Per time puts them at x 384/439/520 and titles the label 単位金額; per use puts them at
            ' 91/126/207.
            If .radio計算単位_時間毎.Checked = True Then
                .lbl金額.Location = New System.Drawing.Point(384, 102)
                .lbl金額.Text = "単位金額"
                .txt金額.Location = New System.Drawing.Point(439, 98)
                .lbl税込み.Location = New System.Drawing.Point(520, 104)
            ElseIf .radio計算単位_１回毎.Checked = True Then
                .lbl金額.Location = New System.Drawing.Point(91, 34)
                .lbl金額.Text = "金額"
                .txt金額.Location = New System.Drawing.Point(126, 30)
                .lbl税込み.Location = New System.Drawing.Point(207, 36)
            Else
                '金額は不要
                .lbl金額.Visible = False
                .txt金額.Visible = False
                .lbl税込み.Visible = False
            End If


            Dim rbtns As RadioButton() = New RadioButton() {.radio刻み単位_10分, .radio刻み単位_15分, .radio刻み単位_30分, .radio刻み単位_60分}
            For Each rbtn As RadioButton In rbtns
                ' The steps are enabled only when per time is both enabled and checked. For an
                ' existing record InvokeData2Screen disables the unit radios, so the steps stay
                ' locked.
                rbtn.Enabled = (.radio計算単位_時間毎.Enabled And _
                                .radio計算単位_時間毎.Checked)
            Next

            ' These are the twelve checkboxes cleared when the なし relation is chosen.
            Dim chks As CheckBox() = {.CheckBox4, .CheckBox9, .CheckBox14, .CheckBox16, .CheckBox17, .CheckBox18, .CheckBox19, .CheckBox20, .CheckBox21, _
            .CheckBox22, .CheckBox5, .CheckBox8}
            ' Both branches also require the radio to be enabled. InvokeData2Screen disables these
            ' radios for existing records, so a kicked call never rewrites a saved record's
            ' checkboxes or provider.
            If .radio介護保険サービス種類との関連_あり.Checked = True AndAlso _
               .radio介護保険サービス種類との関連_あり.Enabled = True Then
                .GroupBox7.Enabled = True
                ' In the 小規模多機能 edition a default service checkbox is pre-checked: CheckBox5 under
                ' 複合型, CheckBox4 otherwise.
                If FCLib.fc.Is小規模多機能版_認証済み = True Then
                    If fc_.Is複合型サービス版_認証済み = True Then
                        .CheckBox5.Checked = True
                    Else
                        .CheckBox4.Checked = True
                    End If

                End If
                .cmb提供者.SelectedIndex = -1
                .chk通所日付別で表示対象とする.Enabled = False : .chk通所日付別で表示対象とする.Checked = False
            ElseIf .radio介護保険サービス種類との関連_なし.Checked = True AndAlso _
                   .radio介護保険サービス種類との関連_なし.Enabled = True Then
                .chk印刷除外_カレンダーおよび予定表.Enabled = True
                .GroupBox7.Enabled = False
                For Each chk In chks
                    chk.Checked = False
                Next
                .chk通所日付別で表示対象とする.Enabled = True
            End If
            ' The standalone-service panel is usable only for the なし relation.
            .zBase保険外単独サービス.Enabled = .radio介護保険サービス種類との関連_なし.Checked


            ' If per use was not already checked, this raises CheckedChanged, and the handler runs
            ' again, nested, with the new unit.
            If .radio介護保険サービス種類との関連_あり.Checked = True Then
                .radio計算単位_１回毎.Checked = True
            End If
        End With
    End Sub

    ''' <summary>
    ''' Used with GotFocus/MouseUp so that clicking into the amount box still selects all of it. A
    ''' MouseMove before the release clears the flag and leaves the mouse's own selection.
    ''' </summary>
    Private mFocusFlag As Boolean = False
    Private Sub txt金額_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        mFocusFlag = True
        With Me.クライアントForm
            ' The length limit of 7 is reapplied on every focus.
            .txt金額.TextBox1.MaxLength = 7
            .txt金額.TextBox1.SelectAll()
        End With
    End Sub
    Private Sub txt金額_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        mFocusFlag = False
    End Sub
    Private Sub txt金額_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        With Me.クライアントForm
            If mFocusFlag Then
                mFocusFlag = False
                .txt金額.TextBox1.SelectAll()
            End If
        End With
    End Sub

    ''' <summary>
    ''' Fills a combo according to its Tag. An FK_ tag gets a blank first item followed by active
    ''' offices that handle 予防サービス計画, each shown as "number name" with the office PK as its value. A
    ''' 保険外単独 tag appends the company's own service kinds and selects the first item.
    ''' </summary>
    Public Overrides Sub bcInitCombo(ByVal combo As System.Windows.Forms.ComboBox)
        If Not combo.Tag Is Nothing Then
            If InStr(CType(combo.Tag, String), "FK_") > 0 Then
                Dim orderStr() As String = Nothing
                With combo
                    .Items.Clear()
                    .Items.Add(New FCLib.cComboData("", ""))
                    Dim d As cCashJigyosyo
                    For Each d In mCashManager.mJigyosyoJoho_V2
                        ' Null entries and offices whose 有効フラグ is empty are skipped.
                        If d Is Nothing Then Continue For

                        If d.有効フラグ = "" Then Continue For
                        If d.GetTantoService(en.E_サービス種類.予防サービス計画) = True Then
                            .Items.Add(New FCLib.cComboData(d.事業所番号 & " " & d.名称, d.PK_サービス事業者))
                        End If
                    Next

                    If FCLib.PropIni.IsDebug_保険外サービス事業所名_入力あり = True Then
                        .Items.Add(New FCLib.cComboData("(スケジュール作成時に事業所名を指定)", "000000000000_0"))
                    End If
                End With
            End If
        End If

        If combo.Tag Is Nothing = False AndAlso
               0 < InStr(CType(combo.Tag, String), "保険外単独") Then

            combo.Items.Add(New FCLib.cComboData("(自社の提供サービス種類を指定可能)", ""))

            If FCLib.fc.Is高齢者住宅版_認証済み = True Then
                combo.Items.Add(New FCLib.cComboData("高齢者住宅", CInt(en.E_サービス種類.高齢者住宅)))
            End If
            Dim scj As KeyValuePair(Of String, cCashJigyosyo.cサービス種類別_事業所情報)
            Dim sss As String
            ' Kinds with no authorized office and prevention kinds are skipped; each remaining
            ' kind is listed by name without its number, with the kind code as the value.
            For Each scj In mCashManager.mJisyaJoho.GetList_サービス提供分のみ自社事業所_保険外サービスを含まない()
                sss = scj.Key

                If mCashManager.認証適用後のサービス種類別自社FK_事業所List(sss) = "" Then
                    Continue For
                ElseIf c請求_基本.Is予防サービス種類(sss) = True Then
                    Continue For
                Else
                    combo.Items.Add(New FCLib.cComboData(c請求_基本.Getサービス種類名称(sss, en.Getサービス種類名称_オプション.番号なし, False), sss))
                End If
            Next

            ' The 医療保険 entry is added only when kind 13 has an authorized office.
            If mCashManager.認証適用後のサービス種類別自社FK_事業所List(13) <> String.Empty Then
                combo.Items.Add(New FCLib.cComboData("医療保険", "03"))
            End If
            combo.SelectedIndex = 0

        End If

    End Sub
    ''' <summary>
    ''' After the base clears the data, focus goes to the code box, the list selection is dropped,
    ''' and GroupBox10 is unlocked for entry.
    ''' </summary>
    Public Overrides Function InvokeClearData() As Boolean
        InvokeClearData = MyBase.InvokeClearData()
        Me.クライアントForm.txt課金コード.Focus()

        Notifyカテゴリ別共通リスト_非選択状態()

        'VS の点滅カーソルに時間がかかるため
        Me.クライアントForm.lbl_タイトル_課金コード.Text = ""

        Me.クライアントForm.GroupBox10.Enabled = True

    End Function

    ''' <summary>
    ''' Non-empty arguments are remembered in the fields, but the filter is built from this call's
    ''' arguments with mFindStr as the template.
    ''' </summary>
    Sub InvokeLoadData(Optional ByVal findStr As String = "", Optional ByVal key1 As String = "", Optional ByVal key2 As String = "", Optional ByVal key3 As String = "", Optional ByVal key4 As String = "", Optional ByVal orderStr As String = "")

        If findStr <> "" Then
            Me.mFindStr = findStr
        End If
        If key1 <> "" Then
            mKey1 = key1
        End If
        If key2 <> "" Then
            mKey2 = key2
        End If
        If key3 <> "" Then
            mKey3 = key3
        End If
        If key4 <> "" Then
            mKey4 = key4
        End If
        If orderStr <> "" Then
            mOrderStr = orderStr
        End If

        ' String.Format ignores surplus arguments, so the default template uses only key1.
        mData.LoadData("", _
                       String.Format(Me.mFindStr, key1, key2, key3, key4), "")

    End Sub

    ''' <summary>
    ''' The labels come from mData rather than the key argument, so this must follow a load.
    ''' </summary>
    Public Overrides Sub bcShow利用者パネル(ByVal 更新キー As String)

        With Me.クライアントForm
            .lbl_タイトル_課金コード.Text = Me.mData.課金コード
            .lbl_タイトル_課金名称.Text = Me.mData.課金名称
            .lbl_タイトル_課金名称_かな.Text = Me.mData.名称カナ
            .lbl_タイトル_課金単位.Text = ""
            .lbl分類.Text = mData.分類
        End With
    End Sub
    ''' <summary>
    ''' After the base handles a new record, RadioButton1 is checked.
    ''' </summary>
    Public Overrides Sub Click_新規ボタン(sender As Object, e As EventArgs)
        MyBase.Click_新規ボタン(sender, e)
        Me.クライアントForm.RadioButton1.Checked = True
    End Sub
    Public Overrides Sub Click_保存ボタン(sender As Object, e As EventArgs)
        MyBase.Click_保存ボタン(sender, e)
    End Sub
    ''' <summary>
    ''' Reloads the whole screen after a save. While switching records through the list the flag is
    ''' set and nothing reloads here; the list's Click override loads the chosen record.
    ''' </summary>
    Public Overrides Sub bc保存成功()
        With mData
            If mIs画面切替え直前 = False Then
                Me.クライアントForm_Myプログラム開始()
            Else
                Debug.Print("bc保存成功(): 別利用者のクリック時は、利用者リストのリフレッシュは最低必要なはず")

            End If

        End With
    End Sub
    ''' <summary>
    ''' Always returns True, so a duplicate name never blocks saving from here.
    ''' </summary>
    Public Overrides Function bc保存時に二重登録の可否確認() As Boolean
        With mData
            Dim ado As FCLib.cAdo = FCLib.fc.AdoObj_Seq
            ado.GetRs(String.Format("select * From {0} {1} [課金コード] <> '{2}' And ([課金名称] = '{3}')", _
                                    DB_TBL_NAME, _
                                    FCLib.mAdo.AdoMakeSqlWhere("", False), _
                                    Replace(.課金コード, "'", "''"), _
                                    Replace(.課金名称, "'", "''")))
        End With
        Return True
    End Function

    Public Overrides Function InvokeSaveData(ByVal isNew As Boolean) As Boolean
        ' On success the key of the saved record is stored, so a later クライアントForm_Myプログラム開始
        ' reloads this same record, including a new one.
        InvokeSaveData = MyBase.InvokeSaveData(isNew)
        If InvokeSaveData = True Then
            mFirstCare_共通情報.Selected旧保険外_更新Key = Me.mData.更新キー
        End If
    End Function

    ''' <summary>
    ''' Checks for references before deleting. Relation "1" checks weekly schedules, monthly
    ''' schedules and monthly results, where the service type starts with 99 and the code matches.
    ''' Relation "2" checks results whose charge list contains the code, and asks for confirmation.
    ''' </summary>
    Public Overrides Function InvokeDeleteData() As Boolean
        If "1" = Mid(mData.介護保険サービス種類との関連, 1, 1) Then
            Dim ado As FCLib.cAdo = FCLib.fc.AdoObj_Seq
            Dim cnt As Integer

            cnt = ado.GetRs_SelectCount("T_予定管理_居宅週間", "SubString([対象_サービス種類], 1, 2) = '99' And [対象_サービスコード] = '" & Replace(mData.課金コード, "'", "''") & "'", "", False)
            If 0 < cnt Then
                Microsoft.VisualBasic.MsgBox("指定の保険外サービスがすでに、週間スケジュールとして作成されています。" & vbCr & _
                                             "削除できません。")
                ' Each hit blocks the delete unless Shift is held; with Shift held the message
                ' still shows and the next check runs.
                If My.Computer.Keyboard.ShiftKeyDown = False Then
                    Return False
                End If
            End If

            cnt = ado.GetRs_SelectCount("T_予定管理_居宅月間", "SubString([対象_サービス種類], 1, 2) = '99' And [対象_サービスコード] = '" & Replace(mData.課金コード, "'", "''") & "'", "", False)
            If 0 < cnt Then
                Microsoft.VisualBasic.MsgBox("指定の保険外サービスがすでに、月間スケジュールとして作成されています。" & vbCr & _
                                             "削除できません。")
                If My.Computer.Keyboard.ShiftKeyDown = False Then
                    Return False
                End If
            End If
            cnt = ado.GetRs_SelectCount("T_実績管理_居宅_月間", "SubString([対象_サービス種類], 1, 2) = '99' And [対象_サービスコード] = '" & Replace(mData.課金コード, "'", "''") & "'", "", False)
            If 0 < cnt Then
                Microsoft.VisualBasic.MsgBox("指定の保険外サービスがすでに、スケジュール実績として作成されています。" & vbCr & _
                                             "削除できません。")
                If My.Computer.Keyboard.ShiftKeyDown = False Then
                    Return False
                End If
            End If
        ElseIf "2" = Mid(mData.介護保険サービス種類との関連, 1, 1) Then
            Dim ado As FCLib.cAdo = FCLib.fc.AdoObj_Seq
            Dim cnt As Integer

            cnt = ado.GetRs_SelectCount("T_実績管理_居宅_月間", "[課金情報_リスト] Like '%" & Replace(mData.課金コード, "'", "''") & "%'", "", False)
            If 0 < cnt Then
                If Microsoft.VisualBasic.MsgBox("指定の付帯サービスがすでに、スケジュール実績に指定されています。それでも削除しますか？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    Return False
                End If
            End If
        End If

        ' After a successful base delete the code is blanked, so the screen treats the record as
        ' new, and the list selection is cleared.
        InvokeDeleteData = MyBase.InvokeDeleteData

        If InvokeDeleteData = True Then
            mData.課金コード = ""
            m旧保険外サービスリスト.UnSelectHokengaiList()
        End If
    End Function

    Private Sub mふりがな_Converted(ByVal sender As Object, ByVal e As FirstCareV5.IMEComp.ConvertedEventArgs) Handles mふりがな.Converted
        Me.クライアントForm.txt名称_かな.Text &= e.FuriganaString
    End Sub

    ''' <summary>
    ''' After the base fills the controls, a non-empty code locks the code, the units, the relation
    ''' radios, the provider and GroupBox7, unless あり is checked. The print-exclusion state is
    ''' reapplied here because the radio handler is suppressed during this call.
    ''' </summary>
    Public Overrides Sub InvokeData2Screen()
        MyBase.InvokeData2Screen()

        With Me.クライアントForm
            Dim isNew As Boolean = False
            If mData.課金コード = "" Then
                isNew = True
            End If

            .txt課金コード.Enabled = isNew
            .radio計算単位_１回毎.Enabled = isNew
            .radio計算単位_時間毎.Enabled = isNew
            .radio計算単位_金額不定.Enabled = isNew
            '利用支払能力の指定漏れの為
            .GroupBox10.Enabled = True
            .radio介護保険サービス種類との関連_なし.Enabled = isNew
            .cmb提供者.Enabled = isNew

            .radio介護保険サービス種類との関連_あり.Enabled = isNew
            .GroupBox7.Enabled = isNew
            If .radio介護保険サービス種類との関連_あり.Checked = True Then
                .GroupBox7.Enabled = True
            End If
            ' The single-service kind combo is locked only for an existing record that already has
            ' a kind.
            .ComboBox1.Enabled = If(mData.保険外単独専用_サービス種類 <> "" AndAlso isNew = False, False, True)


            If .radio介護保険サービス種類との関連_あり.Checked = True Then
                .chk印刷除外_カレンダーおよび予定表.Enabled = False : .chk印刷除外_カレンダーおよび予定表.Checked = False
            ElseIf .radio介護保険サービス種類との関連_なし.Checked = True Then
                .chk印刷除外_カレンダーおよび予定表.Enabled = True
            End If
        End With
    End Sub

    Public Overloads Overrides Sub bcカテゴリ別共通リスト_Refresh()
        MyBase.bcカテゴリ別共通リスト_Refresh()
        Me.Notifyカテゴリ別共通リスト_Refresh()
    End Sub
    ''' <summary>
    ''' The flag brackets the base call so that a save triggered inside it skips the reload in
    ''' bc保存成功.
    ''' </summary>
    Public Overrides Sub カテゴリ別共通リスト_Clicking(ByRef isCancel As Boolean)
        mIs画面切替え直前 = True

        MyBase.カテゴリ別共通リスト_Clicking(isCancel)

        mIs画面切替え直前 = False
    End Sub
    ''' <summary>
    ''' An empty key is ignored; otherwise the key is stored and the screen is fully reloaded for
    ''' it.
    ''' </summary>
    Public Overrides Sub カテゴリ別共通リスト_Click(ByVal 更新キー As String)
        If 更新キー = "" Then Return
        mFirstCare_共通情報.Selected旧保険外_更新Key = 更新キー
        Me.クライアントForm_Myプログラム開始()
    End Sub

    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        Return en.XXリスト表示.旧保険外サービス情報リスト
    End Function

    ''' <summary>
    ''' Declared WithEvents. Nearly every member uses this form, and クライアントForm_Nothing sets it to
    ''' Nothing.
    ''' </summary>
    Private WithEvents クライアントForm As f登録_旧保険外サービス画面


End Class
