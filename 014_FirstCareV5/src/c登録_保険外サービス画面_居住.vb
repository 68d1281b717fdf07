' Drives the registration screen for non-insurance (residential) paid services, using one edit
' record bound to the form and a filtered, sorted view of the cached service records. The
' constructor loads the cache, builds the form and a map from each net-amount control to its
' tax-included display, then attaches the event handlers. Starting the screen clears the record,
' rebuilds the list and leaves only the list, the filters and the new button usable. Clicking a
' row copies that record from the cache into mData and onto the screen. Saving runs
' InvokeScreen2Data, IsDataOK and the base save, then bc保存成功 updates mViewList and the list row,
' while the up and down buttons swap display sequence numbers in the table.
Imports FCLib

Public Class c登録_保険外サービス画面_居住
    Inherits c画面_基本_XXリストなし

    ''' <summary>
    ''' Table used for the base save, the reserved-code check in IsDataOK and the sequence swap in
    ''' db表示順SEQ番号_入れ替え.
    ''' </summary>
    Public Const DB_TBL_NAME As String = "M_登録情報_居住サービス_201910"
    ''' <summary>
    ''' Set to Nothing by クライアントForm_Nothing, so handlers that may run afterwards, such as
    ''' クライアントForm_最小化, test it first.
    ''' </summary>
    Private WithEvents クライアントForm As f登録_保険外サービス画面_居住

    Private mFindStr As String = "[更新キー] = '{0}'"
    Private mKey1 As String = ""
    Private mKey2 As String = ""
    Private mKey3 As String = ""
    Private mKey4 As String = ""
    Private mOrderStr As String = "Order By [表示順SEQ番号]"
    ''' <summary>
    ''' The single record being edited; it is built over the control list, and Getデータ_基本 hands it to
    ''' the base class for binding, loading and saving.
    ''' </summary>
    Private mData As cデータ_登録_有料サービス_201910
    ''' <summary>
    ''' Parallel to the list rows: row i of lst有料サービス shows mViewList(i). InvokeMakeList rebuilds it
    ''' and bc保存成功 appends to it or updates it in place.
    ''' </summary>
    Private mViewList() As cデータ_登録_有料サービス_201910
    ''' <summary>
    ''' 課金コード of the last clicked or saved record; List2MySelectList reselects the row with this
    ''' code after a rebuild, and an empty value means no reselection.
    ''' </summary>
    Private mクリック直前の内部キー値 As String = ""
    ''' <summary>
    ''' Top visible row to restore after a rebuild, so a reorder keeps the scroll position; -1 after
    ''' clear or delete.
    ''' </summary>
    Private mクリック直前のリスト行頭Index As Integer
    ''' <summary>
    ''' Copies of the three filter check boxes, read by InvokeMakeList.
    ''' </summary>
    Private m検索条件_月単位を表示 As Boolean
    Private m検索条件_日_随時を表示 As Boolean
    Private m検索条件_無効も表示 As Boolean
    '===============================================================
    Sub New()

        ' The cache must exist before Find or SortedArray is called; the swap handler calls this
        ' again with True after changing the table.
        cデータ_登録_有料サービス_201910.CreateCash(False)
        クライアントForm = New f登録_保険外サービス画面_居住

        ' Filled before AddHandler_Sub because クライアントForm_本体金額TextChanged looks up the
        ' tax-included control by the net control as key.
        m税込Numerics = New Dictionary(Of MyNumeric, MyNumeric)
        m税込Numerics.Add(クライアントForm.num金額_本体, クライアントForm.num金額)
        m税込Numerics.Add(クライアントForm.num単価_28日_本体, クライアントForm.num単価_28日)
        m税込Numerics.Add(クライアントForm.num単価_29日_本体, クライアントForm.num単価_29日)
        m税込Numerics.Add(クライアントForm.num単価_30日_本体, クライアントForm.num単価_30日)
        m税込Numerics.Add(クライアントForm.num単価_31日_本体, クライアントForm.num単価_31日)
        m税込Numerics.Add(クライアントForm.numデフォルト金額_本体, クライアントForm.numデフォルト金額)

        初期処理前_コントロール非表示()
        ' The journal account field is shown only when the journal feature is in use.
        Dim is仕訳機能利用 As Boolean = K_管理情報Provider.Is仕訳機能利用()
        With クライアントForm
            .lbl仕訳科目ID.Visible = is仕訳機能利用
            .txt仕訳科目ID.Visible = is仕訳機能利用
        End With

        ' The furigana helper watches txt名称, and its Converted event is handled by
        ' m名称フリガナ_Converted.
        m名称フリガナ = New FirstCareV5.IMEComp.Furigana(クライアントForm.txt名称)

        ' Run only after the form, the furigana helper and the net-to-tax map exist, since the
        ' handlers use all three.
        AddHandler_Sub()
        Run.クライアントForm = クライアントForm
        Run.クライアントFormLoadCompeted = True


        ' mData is built over the controls returned by CreateControlList, which is how the base
        ' class moves values between screen and record.
        Dim List As List(Of cItemData) = CreateControlList()
        mData = New cデータ_登録_有料サービス_201910(List, DB_TBL_NAME)

        With クライアントForm
            .lbl_タイトル_課金コード.Text = ""
            .lbl_タイトル_課金名称.Text = ""
            .lbl_タイトル_課金名称_かな.Text = ""
            .lbl_タイトル_課金単位.Text = ""

            ' Negative amounts are allowed here; editLine shows a negative 金額 in dark red.
            .num金額_本体.Isマイナスを許可する = True
            .numデフォルト金額_本体.Isマイナスを許可する = True

            ' In the licensed small multi-function edition both copy check boxes are relabelled
            ' and shown only when the ini debug flag is on. Residential mode leaves them as
            ' designed, and every other edition hides them.
            If fc.Is小規模多機能版_認証済み Then
                .chk前月から複写の対象とする.Text = "一括展開初期値"
                .chk前月から複写の対象とする.Visible = PropIni.IsDebug_小規模多機能版で毎月繰り返しの居住サービスに対応済み
                .chk日単位の翌月以降への一括複写対象とする.Text = "一括展開初期値"
                .chk日単位の翌月以降への一括複写対象とする.Visible = PropIni.IsDebug_小規模多機能版で毎月繰り返しの居住サービスに対応済み
            ElseIf fc.Is居住モード Then

            Else
                .chk前月から複写の対象とする.Visible = False
                .chk日単位の翌月以降への一括複写対象とする.Visible = False
            End If

            ' The per-month-end-day price group exists only in residential mode.
            .grp月単位で日数による金額.Visible = fc.Is居住モード
        End With

    End Sub


    ''' <summary>
    ''' Resets the screen to its browse state. MyBase.InvokeClearData is called rather than this
    ''' class's override, because that override calls back into this method.
    ''' </summary>
    Public Overrides Sub クライアントForm_Myプログラム開始()

        MyBase.InvokeClearData()
        クライアントForm.lst有料サービス.ListIndex = -1
        ' Bound controls stay disabled until a row is clicked or the new button is pressed.
        InvokeEnabledControls(mData.ItemList, False)
        Me.InvokeMakeList()
        初期処理前_コントロール全表示()

        If fc.Is居住モード Then
            クライアントForm.My登録情報_保険外サービスPageButton1.Visible = False
        End If
        初期状態_コントロール全有効化(False, New Control() {クライアントForm.My登録情報_保険外サービスPageButton1,
                                    クライアントForm.lst有料サービス, クライアントForm.chk無効も表示, クライアントForm.chk月単位を表示, クライアントForm.chk日_随時を表示})
        MyBase.SetForm新規ボタン(True)

        bcShow利用者パネル("")
        Me.Notifyカテゴリ別共通リスト_Refresh()

        ' Warns when no office is assigned to the non-insurance service type; the message says
        ' user invoices will not be calculated without one.
        If mCashManager.認証適用後のサービス種類別自社FK_事業所List(en_サービス種類_親.サービス種類_保険外サービス) = "" Then
            MsgBox("各種登録情報の自社情報画面で「保険外サービス」の事業所を指定" + vbCr +
                    "して下さい。指定しないと、利用者請求書で計算されません。")
        End If

    End Sub

    Public Overrides ReadOnly Property Is新規作成の許可あり As Boolean
        Get
            Return True
        End Get
    End Property

    Public Overrides ReadOnly Property Is新規作成時の複写あり As Boolean
        Get
            Return True
        End Get
    End Property

    ''' <summary>
    ''' Copying in the new-record dialog is offered only when a row is selected, since the copy
    ''' source is the loaded record.
    ''' </summary>
    Public Overrides ReadOnly Property Is新規作成時のダイアログで複写を有効にする As Boolean
        Get
            Return クライアントForm.lst有料サービス.ListIndex >= 0
        End Get
    End Property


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
    ''' Checks run in a fixed order, and the first failure shows its message, moves focus where one
    ''' is given and returns False. The order is code, furigana, name, billing unit, service type,
    ''' tax class, price rules, duplicate code, then reserved code.
    ''' </summary>
    Public Overrides Function IsDataOK(isNew As Boolean) As Boolean
        With mData
            If "" = .課金コード Then
                PropMsg.Show("6201", MsgBoxStyle.OkOnly, "課金コード")
                クライアントForm.txt課金コード.Focus()
                Return False
            End If

            ' The code must be all digits: "0012" passes and "A12" fails.
            If False = fc.s文字関係.Is全部数字(.課金コード) Then
                MsgBox("課金コードが数字ではありません")
                クライアントForm.txt課金コード.Focus()
                Return False
            End If

            If "" = .名称カナ Then
                PropMsg.Show("6201", MsgBoxStyle.OkOnly, "名称フリガナ")
                クライアントForm.txt名称_かな.Focus()
                Return False

            ElseIf "" = .課金名称 Then
                PropMsg.Show("6201", MsgBoxStyle.OkOnly, "課金名称")
                クライアントForm.txt名称.Focus()
                Return False
            End If

            ' The billing unit must be one of 月単位, 日単位 or 随時.
            If ._p課金単位 <> cデータ_登録_有料サービスBase.en課金単位.月単位 _
                AndAlso ._p課金単位 <> cデータ_登録_有料サービスBase.en課金単位.日単位 _
                AndAlso Not ._p課金単位 = cデータ_登録_有料サービスBase.en課金単位.随時 Then

                PropMsg.Show("6202", MsgBoxStyle.OkOnly, "課金単位")
                Return False

            ElseIf "" = .対象_サービス種類 Then
                PropMsg.Show("6202", MsgBoxStyle.OkOnly, "対象サービス種類")
                Return False

            ElseIf .税区分 = "" Then
                MsgBox("税区分が選択されていません。")
                Return False
            End If

            ' For a fixed price, a zero 金額 needs confirmation. The four month-end-day prices must
            ' be either all unset or all set.
            If ._p料金計算単位 = cデータ_登録_有料サービスBase.en料金計算単位.固定 Then
                If 0 = .金額 Then
                    If vbNo = MsgBox("金額を「０円」で登録しますか？", MsgBoxStyle.YesNo) Then
                        クライアントForm.num金額_本体.Focus()
                        Return False
                    End If
                End If
                If 0 = mAdo.Null2Int(.月単位_月末が28日のときの金額) _
                    AndAlso 0 = mAdo.Null2Int(.月単位_月末が29日のときの金額) _
                    AndAlso 0 = mAdo.Null2Int(.月単位_月末が30日のときの金額) _
                    AndAlso 0 = mAdo.Null2Int(.月単位_月末が31日のときの金額) Then
                Else
                    ' Later checks overwrite earlier ones, so the message names the highest unset
                    ' day. With 28 and 30 set and 29 and 31 unset, err_day ends at 31.
                    Dim err_day As Integer = 0
                    If 0 = mAdo.Null2Int(.月単位_月末が28日のときの金額) Then err_day = 28
                    If 0 = mAdo.Null2Int(.月単位_月末が29日のときの金額) Then err_day = 29
                    If 0 = mAdo.Null2Int(.月単位_月末が30日のときの金額) Then err_day = 30
                    If 0 = mAdo.Null2Int(.月単位_月末が31日のときの金額) Then err_day = 31
                    If 0 < err_day Then
                        MsgBox(err_day & "日の日割り単価を設定してください")
                        Return False
                    End If
                End If

            ' Any price mode other than 固定 must be 指定.
            ElseIf ._p料金計算単位 <> cデータ_登録_有料サービスBase.en料金計算単位.指定 Then
                PropMsg.Show("6202", MsgBoxStyle.OkOnly, "料金単位")
                Return False
            End If

            ' A record whose 課金コード is empty counts as not found. An empty 更新キー marks a new record,
            ' so only new records are tested for a duplicate code.
            Dim その課金コードのデータ As cデータ_登録_有料サービス_201910 =
                cデータ_登録_有料サービス_201910.Find(.課金コード)
            If "" <> その課金コードのデータ.課金コード _
                    AndAlso "" = .更新キー Then
                MsgBox("課金コード[ " & .課金コード & " ] は、すでに登録済みです - 【" &
                           その課金コードのデータ.課金名称 & "】")

                If クライアントForm.txt課金コード.Enabled Then
                    クライアントForm.txt課金コード.Focus()
                End If
                Return False
            End If

            ''============================
            '' 使用済みならばエラー
            ''============================
            Dim Ado As cAdo = fc.AdoObj_Seq
            With Ado

                ' Rows with a deletion mark keep their code reserved, so a code that was once
                ' deleted is refused on every save.
                .GetRs(String.Format(
                                    "Select Count(*) as Cnt" _
                                & " From [{0}]" _
                                & " Where [レコード削除情報] Is Not Null And [課金コード] = '{1}'", _
                                     DB_TBL_NAME, mData.課金コード))

                If 0 < .GetInt("Cnt") Then
                    MsgBox(String.Format("コード[{0}]は、再使用できません", mData.課金コード))
                    Return False
                End If

            End With
        End With
        Return True


    End Function

    ''' <summary>
    ''' Keeps the category list in step with the form's visibility, for example hiding it when the
    ''' form is hidden.
    ''' </summary>
    Private Sub クライアントForm_最小化(sender As Object, e As EventArgs)

        If クライアントForm Is Nothing Then
            Return

        ElseIf クライアントForm.Visible Then
            カテゴリ別共通リスト_通常表示()
        Else
            カテゴリ別共通リスト_非表示()
        End If
    End Sub

    ''' <summary>
    ''' The copied record becomes a new one: clearing the selection makes bc保存成功 append a row, and
    ''' clearing the code reopens it for input.
    ''' </summary>
    Public Overrides Sub 新規作成のデータ複写後の処理()
        With クライアントForm
            .lst有料サービス.ListIndex = -1
            mData.課金コード = ""

            .txt課金コード.Enabled = True
            .txt課金コード.Text = ""

            Call set上へ_下へボタン()
        End With
    End Sub

    ''' <summary>
    ''' The radio, check box and price-unit handlers share one method each, which tells the controls
    ''' apart by sender.
    ''' </summary>
    Private Sub AddHandler_Sub()
        With クライアントForm


            AddHandler .VisibleChanged, AddressOf クライアントForm_最小化

            AddHandler .lst有料サービス.MyGradSelectList1._MyListClicking, AddressOf クライアントForm_lst有料サービスClicking
            AddHandler .lst有料サービス.MyGradSelectList1._MyListClick, AddressOf クライアントForm_lst有料サービスClick

            AddHandler .radio課金単位_月単位.CheckedChanged, AddressOf クライアントForm_radioValueChanged
            AddHandler .radio課金単位_日単位.CheckedChanged, AddressOf クライアントForm_radioValueChanged
            AddHandler .radio課金単位_随時.CheckedChanged, AddressOf クライアントForm_radioValueChanged
            AddHandler .radio料金_固定.CheckedChanged, AddressOf クライアントForm_radioValueChanged
            AddHandler .radio料金_指定.CheckedChanged, AddressOf クライアントForm_radioValueChanged
            AddHandler .chk初期値あり.CheckedChanged, AddressOf クライアントForm_radioValueChanged

            AddHandler .chk月単位を表示.CheckedChanged, AddressOf クライアントForm_chk検索条件Changed
            AddHandler .chk日_随時を表示.CheckedChanged, AddressOf クライアントForm_chk検索条件Changed
            AddHandler .chk無効も表示.CheckedChanged, AddressOf クライアントForm_chk検索条件Changed

            AddHandler .btn上へ移動.Click, AddressOf クライアントForm_btn上へ_下へClick
            AddHandler .btn下へ移動.Click, AddressOf クライアントForm_btn上へ_下へClick

            AddHandler .chk日単位の翌月以降への一括複写対象とする.CheckedChanged, AddressOf クライアントForm_radioValueChanged

            AddHandler .txt名称_かな.TextChanged, AddressOf txt名称_かな_Changed
            AddHandler .txt名称.TextChanged, AddressOf txt名称_Changed

            '共通イベントの追加(保存ボタン_ステータス変更と削除ボタン_ステータス変更をサポート)
            AddHandler .hist課金単位名_月単位._MyTextChanged, AddressOf Event_値変更
            AddHandler .hist課金単位名_日単位._MyTextChanged, AddressOf Event_値変更
            AddHandler .hist課金単位名_随時._MyTextChanged, AddressOf Event_値変更
            AddHandler .chk回数_単価を印刷しない_月単位.CheckedChanged, AddressOf Event_値変更
            AddHandler .chk回数_単価を印刷しない_日単位.CheckedChanged, AddressOf Event_値変更
            AddHandler .chk回数_単価を印刷しない_随時.CheckedChanged, AddressOf Event_値変更

            ' Each tax radio and each net amount recomputes the tax-included displays through
            ' Fill税込金額.
            AddHandler .radio税区分_非課税.CheckedChanged, AddressOf クライアントForm_radio税区分CheckedChanged
            AddHandler .radio税区分_課税.CheckedChanged, AddressOf クライアントForm_radio税区分CheckedChanged
            AddHandler .radio税区分_軽減税率.CheckedChanged, AddressOf クライアントForm_radio税区分CheckedChanged
            AddHandler .radio税区分_対象外.CheckedChanged, AddressOf クライアントForm_radio税区分CheckedChanged
            AddHandler .num金額_本体._MyTextChanged, AddressOf クライアントForm_本体金額TextChanged
            AddHandler .num単価_28日_本体._MyTextChanged, AddressOf クライアントForm_本体金額TextChanged
            AddHandler .num単価_29日_本体._MyTextChanged, AddressOf クライアントForm_本体金額TextChanged
            AddHandler .num単価_30日_本体._MyTextChanged, AddressOf クライアントForm_本体金額TextChanged
            AddHandler .num単価_31日_本体._MyTextChanged, AddressOf クライアントForm_本体金額TextChanged
            AddHandler .numデフォルト金額_本体._MyTextChanged, AddressOf クライアントForm_本体金額TextChanged

        End With

    End Sub
    ''' <summary>
    ''' Guards txt名称_かな_Changed against running again while it is already running.
    ''' </summary>
    Dim mIsEnter As Boolean
    Private Sub txt名称_かな_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If mIsEnter Then Return
        mIsEnter = True

        クライアントForm.lbl_タイトル_課金名称_かな.Text = クライアントForm.txt名称_かな.Text
        クライアントForm.lbl_タイトル_課金コード.Text = クライアントForm.txt課金コード.Text
        mIsEnter = False
    End Sub

    Private Sub txt名称_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs)
        クライアントForm.lbl_タイトル_課金名称.Text = クライアントForm.txt名称.Text
        クライアントForm.lbl_タイトル_課金コード.Text = クライアントForm.txt課金コード.Text

    End Sub


    ''' <summary>
    ''' chk初期値あり only toggles the default amount. A radio enables its own dependent controls
    ''' according to its Checked state, and since each change fires for both the radio being
    ''' unchecked and the one being checked, the dependents of both end up correct.
    ''' </summary>
    Private Sub クライアントForm_radioValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If sender.Equals(クライアントForm.chk初期値あり) Then
            クライアントForm.numデフォルト金額_本体.Enabled = TryCast(sender, CheckBox).Checked
            Exit Sub
        End If

        If Not TypeOf (sender) Is RadioButton Then Exit Sub

        Dim rbutton As RadioButton = DirectCast(sender, RadioButton)

        With クライアントForm
            If rbutton.Equals(.radio課金単位_月単位) Then
                .hist課金単位名_月単位.Enabled = rbutton.Checked
                .chk回数_単価を印刷しない_月単位.Enabled = rbutton.Checked
                .chk前月から複写の対象とする.Enabled = rbutton.Checked

            ElseIf rbutton.Equals(.radio課金単位_日単位) Then
                .hist課金単位名_日単位.Enabled = rbutton.Checked
                .chk回数_単価を印刷しない_日単位.Enabled = rbutton.Checked
                .chk日単位の翌月以降への一括複写対象とする.Enabled = rbutton.Checked

            ElseIf rbutton.Equals(.radio課金単位_随時) Then
                .hist課金単位名_随時.Enabled = rbutton.Checked
                .chk回数_単価を印刷しない_随時.Enabled = rbutton.Checked

            ElseIf rbutton.Equals(.radio料金_固定) Then
                .num金額_本体.Enabled = rbutton.Checked
                .chk金額を表示しない.Enabled = rbutton.Checked

            ElseIf rbutton.Equals(.radio料金_指定) Then
                .chk初期値あり.Enabled = rbutton.Checked
                .numデフォルト金額_本体.Enabled = (rbutton.Checked AndAlso .chk初期値あり.Checked)
            End If

            ' The month-end-day prices apply only to monthly fixed prices: monthly plus fixed
            ' enables them, while daily plus fixed disables them.
            Dim isEnabled As Boolean = (.radio課金単位_月単位.Checked AndAlso .radio料金_固定.Checked)

            .num単価_28日_本体.Enabled = isEnabled
            .num単価_29日_本体.Enabled = isEnabled
            .num単価_30日_本体.Enabled = isEnabled
            .num単価_31日_本体.Enabled = isEnabled
        End With

    End Sub

    ''' <summary>
    ''' Re-reads all three boxes rather than only the sender, so the flags always match the screen
    ''' before the list is rebuilt.
    ''' </summary>
    Private Sub クライアントForm_chk検索条件Changed(ByVal sender As System.Object, ByVal e As System.EventArgs)
        With クライアントForm
            m検索条件_月単位を表示 = .chk月単位を表示.Checked
            m検索条件_日_随時を表示 = .chk日_随時を表示.Checked
            m検索条件_無効も表示 = .chk無効も表示.Checked
        End With

        Me.InvokeMakeList()
    End Sub

    ''' <summary>
    ''' Always swaps rows SelectIndex and SelectIndex + 1: with row 3 selected, up swaps rows 2 and
    ''' 3 and down swaps rows 3 and 4. set上へ_下へボタン disables the buttons where no neighbour exists.
    ''' </summary>
    Private Sub クライアントForm_btn上へ_下へClick(sender As Object, e As EventArgs)

        With クライアントForm.lst有料サービス
            Dim SelectIndex As Integer = .ListIndex
            If sender.Equals(クライアントForm.btn上へ移動) Then
                SelectIndex -= 1
            End If

            Dim 選択A As c一覧ComboData = .List(SelectIndex)
            Dim 選択B As c一覧ComboData = .List(SelectIndex + 1)

            Dim 上のデータ As cデータ_登録_有料サービス_201910 = cデータ_登録_有料サービス_201910.Find(選択A.内部キー)
            If "" = 上のデータ.課金コード Then Exit Sub

            ' The codes and sequence numbers are kept in fields because the locked update passes
            ' only the database object to db表示順SEQ番号_入れ替え.
            m上の課金コード = 上のデータ.課金コード
            m上のSEQ番号 = 上のデータ.表示順SEQ番号

            Dim 下のデータ As cデータ_登録_有料サービス_201910 = cデータ_登録_有料サービス_201910.Find(選択B.内部キー)

            If "" = 下のデータ.課金コード Then Exit Sub

            m下の課金コード = 下のデータ.課金コード
            m下のSEQ番号 = 下のデータ.表示順SEQ番号

            Try
                ' After a successful swap the cache is rebuilt from the table. The list is rebuilt
                ' keeping the scroll position, and reselection by mクリック直前の内部キー値 makes the
                ' selection follow the moved record.
                If fc.AdoObj_Upd.LockありのDB更新(AddressOf db表示順SEQ番号_入れ替え) Then
                    'キャッシュデータの作成し直し 一度すべてのFalsh
                    cデータ_登録_有料サービス_201910.CreateCash(True)

                    Dim datas() As cデータ_登録_有料サービス_201910 =
                        cデータ_登録_有料サービス_201910.SortedArray(cデータ_登録_有料サービスBase.enサービス種類による絞込み.全てが対象, False)


                    ' Pairwise check that no two records share a sequence number; it only stops
                    ' execution in debug mode.
                    For i As Integer = 0 To datas.Length - 1
                        For j As Integer = i + 1 To datas.Length - 1
                            If datas(i).表示順SEQ番号 = datas(j).表示順SEQ番号 Then
                                If fc._IsDebug Then
                                    MsgBox("SEQ番号が重複？")
                                    Stop
                                End If

                            End If
                        Next
                    Next

                    mクリック直前のリスト行頭Index = クライアントForm.lst有料サービス.MyGradSelectList1._My行頭Index
                    Me.InvokeMakeList()

                Else
                    ' The locked update swallows a database error and returns False.
                    MsgBox("表示順の入れ替えに失敗しました。")
                End If
            Catch ex As Exception
                Return
            End Try
        End With

    End Sub
    ''' <summary>
    ''' Values handed from the up and down handler to db表示順SEQ番号_入れ替え.
    ''' </summary>
    Private m上の課金コード As String
    Private m上のSEQ番号 As Integer
    Private m下の課金コード As String
    Private m下のSEQ番号 As Integer

    ''' <summary>
    ''' Swaps display sequence numbers by code: if code 0010 has 5 and code 0020 has 6, 0010 gets 6
    ''' and 0020 gets 5. Every row matching each code is updated.
    ''' </summary>
    Private Function db表示順SEQ番号_入れ替え(ByVal adoObj As cAdo) As Boolean

        ''============================
        ''キーまどわし
        ''============================
        For Each Ado As cAdo In New SelectUpdate(DB_TBL_NAME, _
                            String.Format("[課金コード] = '{0}'", m上の課金コード), _
                            adoObj)
            With Ado
                .SetInt("表示順SEQ番号", m下のSEQ番号)
                .Update()
            End With
        Next

        For Each Ado As cAdo In New SelectUpdate(DB_TBL_NAME,
                            String.Format("[課金コード] = '{0}'", m下の課金コード),
                            adoObj)
            With Ado
                .SetInt("表示順SEQ番号", m上のSEQ番号)
                .Update()
            End With
        Next
        Return True
    End Function

    Private WithEvents m名称フリガナ As FirstCareV5.IMEComp.Furigana

    ''' <summary>
    ''' Appends each converted reading, so readings build up as the name is typed in stages.
    ''' </summary>
    Private Sub m名称フリガナ_Converted(ByVal sender As Object, ByVal e As FirstCareV5.IMEComp.ConvertedEventArgs) _
                        Handles m名称フリガナ.Converted

        With クライアントForm.txt名称_かな
            .Text &= e.FuriganaString
        End With
    End Sub

    ''' <summary>
    ''' Only combos whose Tag contains "サービス種類" are filled. The list starts with an empty-key entry,
    ''' adds 03 medical insurance when a visiting-nursing office exists and elderly housing when
    ''' licensed, then each own office's service type, skipping preventive types and types without
    ''' an office. The first entry is selected.
    ''' </summary>
    Public Overrides Sub bcInitCombo(ByVal combo As ComboBox)

        If combo Is Nothing OrElse combo.Tag Is Nothing Then
            Return
        End If

        If 0 < InStr(combo.Tag, "サービス種類") Then
            combo.Items.Add(New cComboData("(自社の提供サービス種類を指定可能)", ""))

            If mCashManager.認証適用後のサービス種類別自社FK_事業所List(en_サービス種類_親.サービス種類_訪問看護) = String.Empty Then
            Else
                combo.Items.Add(New cComboData("03:医療保険", "03"))
            End If

            If fc.Is高齢者住宅版_認証済み Then
                ' Shown as the two-digit number followed by ".高齢者住宅", while the key is the enum
                ' value.
                combo.Items.Add(New cComboData(Format(en_サービス種類_親.サービス種類_高齢者住宅, "00") + ".高齢者住宅", en_サービス種類_親.サービス種類_高齢者住宅))
            End If


            Dim 事業所FK As String
            For Each x As KeyValuePair(Of String, cCashJigyosyo.cサービス種類別_事業所情報) In mCashManager.mJisyaJoho.GetList_サービス提供分のみ自社事業所_保険外サービスを含まない()
                事業所FK = x.Key
                If "" = mCashManager.認証適用後のサービス種類別自社FK_事業所List(事業所FK) Then
                    Continue For
                End If
                If c請求_基本.Is予防サービス種類(事業所FK) Then Continue For
                combo.Items.Add(New cComboData(c請求_基本.Getサービス種類名称(事業所FK, en.Getサービス種類名称_オプション.番号つき, False), 事業所FK))
            Next
            combo.SelectedIndex = 0

        End If
    End Sub


    ''' <summary>
    ''' The parameters are ignored and only the filter flags matter. With both boxes checked or both
    ''' unchecked every record is listed, with only 月単位を表示 only monthly records, and with only
    ''' 日_随時を表示 only non-monthly ones. Inactive records appear only when 無効も表示 is checked.
    ''' </summary>
    Public Overrides Sub InvokeMakeList(Optional ByVal findStr As String = "", Optional ByVal key1 As String = "", Optional ByVal key2 As String = "", Optional ByVal key3 As String = "", Optional ByVal key4 As String = "", Optional ByVal orderStr As String = "")

        If (False = m検索条件_月単位を表示 AndAlso False = m検索条件_日_随時を表示) _
            OrElse (m検索条件_月単位を表示 AndAlso m検索条件_日_随時を表示) Then
            mViewList = cデータ_登録_有料サービス_201910.SortedArray(cデータ_登録_有料サービスBase.enサービス種類による絞込み.全てが対象, m検索条件_無効も表示)
        Else
            ' An empty array, so UBound + 1 gives 0 for the first append.
            ReDim mViewList(-1)
            For Each o As cデータ_登録_有料サービス_201910 In
                cデータ_登録_有料サービス_201910.SortedArray(cデータ_登録_有料サービスBase.enサービス種類による絞込み.全てが対象, m検索条件_無効も表示)

                If m検索条件_月単位を表示 AndAlso o._p課金単位 <> cデータ_登録_有料サービスBase.en課金単位.月単位 Then
                    Continue For
                End If
                If m検索条件_日_随時を表示 AndAlso o._p課金単位 = cデータ_登録_有料サービスBase.en課金単位.月単位 Then
                    Continue For
                End If

                Dim len As Integer = UBound(mViewList) + 1
                ReDim Preserve mViewList(len)
                mViewList(len) = o
            Next
        End If

        List2MySelectList()

    End Sub


    ''' <summary>
    ''' Builds one list row of columns: service type, code, name, billing unit, price, a "(指定)"
    ''' marker and tax class. The constants are the offsets passed to _MyAddItem, and inactive
    ''' records are drawn in grey.
    ''' </summary>
    Private Function editLine(ByVal data As cデータ_登録_有料サービス_201910) As c一覧ComboData
        Dim Taisyou As String = ""
        Const TaisyouSize As Integer = 2

        Const KadanCode As Integer = 4

        Const KadanName As Integer = 47

        Const KadanTanni As Integer = 176

        Const Kakaku1 As Integer = 213 + 14
        Const Kakaku1Size As Integer = 12

        Const Riyosaki1 As Integer = 269 + 37

        Const Zei As Integer = 333 + 16 + 7

        Dim Kadan_Tanni As String = ""
        Dim Kakaku1_String As String = ""
        Dim Riyosaki1_String As String = ""
        Dim Zei_String As String = ""

        With data
            Dim KadanOffset As Integer = 15
            Dim List As c一覧ComboData = New c一覧ComboData(False, "", "", .課金コード)

            Dim col As Color = Color.Black
            If Not .有効フラグ Then col = Color.FromArgb(168, 168, 168)

            ' Only the first two characters of the service type are shown; elderly housing is
            ' padded to two digits, and "00" or empty shows as "--".
            Taisyou = Mid(.対象_サービス種類, 1, 2)
            If Taisyou = Convert.ToString(en_サービス種類_親.サービス種類_高齢者住宅) Then
                Taisyou = Format(en_サービス種類_親.サービス種類_高齢者住宅, "00")
            End If
            If "00" = Taisyou OrElse "" = Taisyou Then
                Taisyou = "--"
            End If
            List._MyAddItem(Taisyou, True, col, TaisyouSize)

            List._MyAddItem(.課金コード, True, col, KadanCode + KadanOffset + 18)
            List._MyAddItem(.課金名称, True, col, KadanName + KadanOffset + 18)

            Kadan_Tanni = CType(._p課金単位, cデータ_登録_有料サービスBase.en課金単位).ToString
            ' A two-character unit name such as 随時 gets a leading space so it lines up with 月単位
            ' and 日単位.
            If 2 = Len(Kadan_Tanni) Then Kadan_Tanni = " " & Kadan_Tanni

            Dim c As Color = col
            ' A unit drawn in blue marks a record that takes part in either bulk copy.
            If .前月から複写の対象とする OrElse _
                    .日単位の翌月以降への一括複写対象とする _
            Then
                c = Color.Blue
            End If
            List._MyAddItem(Kadan_Tanni, True, c, KadanTanni + KadanOffset)

            ' Right-aligned in 12 characters: 12000 becomes "\12,000-" with four leading spaces.
            Kakaku1_String = "\" + Format(.金額, "##,##0")
            Kakaku1_String = Right("          " + Kakaku1_String + "-", Kakaku1Size)

            ' For a 指定 price the default amount is shown, or dashes when there is no default.
            If ._p料金計算単位 = cデータ_登録_有料サービスBase.en料金計算単位.指定 Then
                If Not .初期値あり Then
                    Kakaku1_String = "    --------"
                Else
                    Kakaku1_String = "\" + Format(.デフォルト金額, "##,##0")
                    Kakaku1_String = Right("          " + Kakaku1_String + "-", Kakaku1Size)
                End If
            End If

            Dim fontColor As Color = col

            ' The colour follows 金額 even when the column shows the default amount.
            If 0 > .金額 Then
                fontColor = Color.FromArgb(192, 0, 0)
            End If
            List._MyAddItem(Kakaku1_String, True, fontColor, Kakaku1)

            Riyosaki1_String = ""
            If ._p料金計算単位 = cデータ_登録_有料サービスBase.en料金計算単位.指定 Then
                Riyosaki1_String = "(指定)"
            End If
            List._MyAddItem(Riyosaki1_String, True, col, Riyosaki1)

            ' Any tax class other than 課税, 軽減税率 or 対象外, including 非課税, shows as "非".
            If .税区分 = "課税" Then
                Zei_String = "課"
            ElseIf .税区分 = "軽減税率" Then
                Zei_String = "軽"
            ElseIf .税区分 = "対象外" Then
                Zei_String = "―"
            Else
                Zei_String = "非"
            End If
            List._MyAddItem(Zei_String, True, col, Zei)

            Return List

        End With
    End Function

    ''' <summary>
    ''' Adds a row for each mViewList entry and finds the row whose code matches mクリック直前の内部キー値. If
    ''' one matches, it restores the selection and the top row, then updates the count and the move
    ''' buttons.
    ''' </summary>
    Private Sub List2MySelectList()

        With クライアントForm
            Dim ListIndex As Integer = -1
            Dim List As My一覧SelectList = .lst有料サービス

            List.BeginUpdate()

            For i As Integer = 0 To mViewList.Length - 1
                List.ListAdd(editLine(mViewList(i)))

                If mViewList(i).課金コード = mクリック直前の内部キー値 Then
                    ListIndex = i
                End If
            Next

            List.EndUpdate()

            If 0 <= ListIndex Then
                List.ListIndex = ListIndex
                List.MyGradSelectList1._My行頭Index = mクリック直前のリスト行頭Index
            End If

            ' When no row matched, ListIndex becomes -1 and nothing is selected.
            List.ListIndex = ListIndex
            .lbl件数.Text = Format(mViewList.Length, "##0") + " 件"
            Call set上へ_下へボタン()

        End With

    End Sub

    ''' <summary>
    ''' With no selection both buttons are off, the first row disables up, and the last row disables
    ''' down. With 5 rows and index 4 selected, up is on and down is off.
    ''' </summary>
    Private Sub set上へ_下へボタン()
        Dim idx As Integer

        With クライアントForm
            idx = .lst有料サービス.ListIndex
            ' An index past the end of the list is treated as no selection.
            If idx >= .lst有料サービス.MyGradSelectList1.List.Count Then
                idx = -1
            End If

            If 0 > idx Then
                .btn下へ移動.Enabled = False
                .btn上へ移動.Enabled = False

            Else

                If 0 = idx Then
                    .btn上へ移動.Enabled = False
                Else
                    .btn上へ移動.Enabled = True
                End If

                If idx + 1 = mViewList.Length Then
                    .btn下へ移動.Enabled = False
                Else
                    .btn下へ移動.Enabled = True
                End If
            End If
        End With

    End Sub


    ''' <summary>
    ''' The parameters are ignored. The selected row's code is looked up in the freshly loaded cache
    ''' and cloned into mData, and with no selection mData is left unchanged.
    ''' </summary>
    Public Overloads Sub InvokeLoadData(Optional ByVal findStr As String = "", Optional ByVal key1 As String = "", Optional ByVal key2 As String = "", Optional ByVal key3 As String = "", Optional ByVal key4 As String = "", Optional ByVal orderStr As String = "")


        cデータ_登録_有料サービス_201910.CreateCash(False)

        If 0 <= クライアントForm.lst有料サービス.ListIndex Then

            Dim data As cデータ_登録_有料サービス_201910
            Dim 内部キー As String = クライアントForm.lst有料サービス.List(クライアントForm.lst有料サービス.ListIndex).内部キー
            data = cデータ_登録_有料サービス_201910.Find(内部キー)

            Me.mData.Clone(data)
        End If

    End Sub

    ''' <summary>
    ''' Bound controls are enabled except the tax-included displays, which are only computed. Unit
    ''' names and no-print flags are reset to defaults, then set from mData for its unit. Once a
    ''' record has a code, its code, billing unit radios and price radios are locked.
    ''' </summary>
    Public Overrides Sub InvokeData2Screen()
        MyBase.InvokeData2Screen()

        With クライアントForm
            Dim canEdit As Boolean = False

            canEdit = True

            For Each item As cItemData In mData.ItemList
                If item.画面_コントロール IsNot Nothing Then
                    If m税込Numerics.Values.Contains(TryCast(item.画面_コントロール, MyNumeric)) Then
                        item.画面_コントロール.Enabled = False
                    Else
                        item.画面_コントロール.Enabled = canEdit
                    End If
                End If
            Next

            FillManualControlsWithDefault()

            ' From here canEdit means a new record, one without a code yet.
            canEdit = ("" = mData.課金コード)

            .txt課金コード.Enabled = canEdit
            .radio課金単位_月単位.Enabled = canEdit
            .hist課金単位名_月単位.Enabled = .radio課金単位_月単位.Checked
            .chk回数_単価を印刷しない_月単位.Enabled = .radio課金単位_月単位.Checked
            .chk前月から複写の対象とする.Enabled = .radio課金単位_月単位.Checked
            .radio課金単位_日単位.Enabled = canEdit
            .hist課金単位名_日単位.Enabled = .radio課金単位_日単位.Checked
            .chk回数_単価を印刷しない_日単位.Enabled = .radio課金単位_日単位.Checked
            .chk日単位の翌月以降への一括複写対象とする.Enabled = .radio課金単位_日単位.Checked
            .radio課金単位_随時.Enabled = canEdit
            .hist課金単位名_随時.Enabled = .radio課金単位_随時.Checked
            .chk回数_単価を印刷しない_随時.Enabled = .radio課金単位_随時.Checked

            If mData._p課金単位 = cデータ_登録_有料サービスBase.en課金単位.月単位 Then
                .hist課金単位名_月単位._Myデータ取得または設定 = mData.課金単位名称
                .chk回数_単価を印刷しない_月単位.Checked = mData.回数を印刷しない
            ElseIf mData._p課金単位 = cデータ_登録_有料サービスBase.en課金単位.日単位 Then
                .hist課金単位名_日単位._Myデータ取得または設定 = mData.課金単位名称
                .chk回数_単価を印刷しない_日単位.Checked = mData.回数を印刷しない
            ElseIf mData._p課金単位 = cデータ_登録_有料サービスBase.en課金単位.随時 Then
                .hist課金単位名_随時._Myデータ取得または設定 = mData.課金単位名称
                .chk回数_単価を印刷しない_随時.Checked = mData.回数を印刷しない
            End If

            .grp税区分.Enabled = True

            .radio税区分_軽減税率.Enabled = True
            If fc.Is居住モード Then
                .chk税区分_軽減税率_食事関連項目.Enabled = .radio税区分_軽減税率.Checked
            Else
                .chk税区分_軽減税率_食事関連項目.Enabled = False
            End If

            .radio料金_固定.Enabled = canEdit
            .num金額_本体.Enabled = .radio料金_固定.Checked
            .chk金額を表示しない.Enabled = .radio料金_固定.Checked

            .radio料金_指定.Enabled = canEdit
            .chk初期値あり.Enabled = .radio料金_指定.Checked
            .numデフォルト金額_本体.Enabled = (.chk初期値あり.Checked AndAlso .radio料金_指定.Checked)
            .num単価_28日_本体.Enabled = .radio課金単位_月単位.Checked
            .num単価_29日_本体.Enabled = .radio課金単位_月単位.Checked
            .num単価_30日_本体.Enabled = .radio課金単位_月単位.Checked
            .num単価_31日_本体.Enabled = .radio課金単位_月単位.Checked


            ' The service type combo is locked only for an existing record that already has a
            ' type.
            .ComboBox1.Enabled = Not ("" <> mData.対象_サービス種類 AndAlso Not canEdit)
        End With

        ' Marks the just-loaded screen as unchanged.
        IsUpdate = False

    End Sub

    ''' <summary>
    ''' An empty key clears the title labels; any other key shows the code, reading, name and unit
    ''' of mData.
    ''' </summary>
    Public Overrides Sub bcShow利用者パネル(PK_Key As String)

        With クライアントForm
            .lbl_タイトル_課金コード.Text = ""
            .lbl_タイトル_課金名称.Text = ""
            .lbl_タイトル_課金名称_かな.Text = ""
            .lbl_タイトル_課金単位.Text = ""

            If "" = PK_Key Then
            Else
                .lbl_タイトル_課金コード.Text = mData.課金コード
                .lbl_タイトル_課金名称_かな.Text = mData.名称カナ
                .lbl_タイトル_課金名称.Text = mData.課金名称
                .lbl_タイトル_課金単位.Text = "【" + CType(mData._p課金単位, cデータ_登録_有料サービスBase.en課金単位).ToString + "】"
            End If
        End With

    End Sub

    Private mIs画面切替え直前 As Boolean = False

    ''' <summary>
    ''' When no row is selected the saved record is new, so a new instance is appended to mViewList
    ''' and a row is added and selected at the end. Otherwise the selected entry and its row are
    ''' updated in place.
    ''' </summary>
    Public Overrides Sub bc保存成功()
        With クライアントForm

            If -1 = .lst有料サービス.ListIndex Then

                Dim data As New cデータ_登録_有料サービス_201910
                data.Clone(mData)

                Dim len As Integer = UBound(mViewList) + 1
                ReDim Preserve mViewList(len)
                mViewList(len) = data
                .lst有料サービス.ListAdd(editLine(mData))
                .lst有料サービス.MyGradSelectList1.ListAdd(editLine(mData))
                .lst有料サービス.ListIndex = .lst有料サービス.Items.Count - 1
                .lst有料サービス.MyGradSelectList1.Refresh()

            Else

                mViewList(.lst有料サービス.ListIndex).Clone(mData)

                .lst有料サービス.ListUpd(editLine(mData), .lst有料サービス.ListIndex)
                .lst有料サービス.MyGradSelectList1.Refresh()

            End If

            .lbl件数.Text = Format(mViewList.Length, "##0") + " 件"

        End With

        Return
    End Sub

    ''' <summary>
    ''' Runs after the base copies bound controls into mData. It clears flags that do not apply to
    ''' the chosen unit and reads the unit name and no-print flag from that unit's controls, saving
    ''' the name history.
    ''' </summary>
    Public Overloads Overrides Function InvokeScreen2Data() As Boolean
        If False = MyBase.InvokeScreen2Data() Then Return False

        With クライアントForm
            If mData._p課金単位 = cデータ_登録_有料サービスBase.en課金単位.月単位 Then
                mData.日単位の翌月以降への一括複写対象とする = False
                mData.回数を印刷しない = False

                mData.課金単位名称 = .hist課金単位名_月単位._Myデータ取得または設定
                mData.回数を印刷しない = .chk回数_単価を印刷しない_月単位.Checked
                .hist課金単位名_月単位._Myデータ保存("")
            ElseIf mData._p課金単位 = cデータ_登録_有料サービスBase.en課金単位.日単位 Then
                mData.前月から複写の対象とする = False
                mData.回数を印刷しない = False

                mData.課金単位名称 = .hist課金単位名_日単位._Myデータ取得または設定
                mData.回数を印刷しない = .chk回数_単価を印刷しない_日単位.Checked
                .hist課金単位名_日単位._Myデータ保存("")
            ElseIf mData._p課金単位 = cデータ_登録_有料サービスBase.en課金単位.随時 Then
                mData.前月から複写の対象とする = False
                mData.日単位の翌月以降への一括複写対象とする = False
                mData.課金単位名称 = .hist課金単位名_随時._Myデータ取得または設定
                mData.回数を印刷しない = .chk回数_単価を印刷しない_随時.Checked
                .hist課金単位名_随時._Myデータ保存("")
            End If

            ' A blank month-end-day price is stored as Int32.MinValue in both the tax-included and
            ' net fields.
            If "" = .num単価_28日.Text Then
                mData.月単位_月末が28日のときの金額 = Int32.MinValue
                mData.月単位_月末が28日のときの金額_本体 = Int32.MinValue
            End If
            If "" = .num単価_29日.Text Then
                mData.月単位_月末が29日のときの金額 = Int32.MinValue
                mData.月単位_月末が29日のときの金額_本体 = Int32.MinValue
            End If
            If "" = .num単価_30日.Text Then
                mData.月単位_月末が30日のときの金額 = Int32.MinValue
                mData.月単位_月末が30日のときの金額_本体 = Int32.MinValue
            End If
            If "" = .num単価_31日.Text Then
                mData.月単位_月末が31日のときの金額 = Int32.MinValue
                mData.月単位_月末が31日のときの金額_本体 = Int32.MinValue
            End If

        End With

        Return True
    End Function

    ''' <summary>
    ''' Remembering the code lets the next list rebuild reselect the saved record.
    ''' </summary>
    Public Overloads Overrides Function InvokeSaveData(ByVal isNew As Boolean) As Boolean
        Dim isOK As Boolean = MyBase.InvokeSaveData(isNew)
        If isOK Then
            mクリック直前の内部キー値 = mData.課金コード
        End If
        Return isOK
    End Function

    ''' <summary>
    ''' Deletion is refused while any row in T_実績管理_居住サービス割当 uses this code.
    ''' </summary>
    Public Overrides Function InvokeDeleteData() As Boolean

        With fc.AdoObj_Seq
            Dim count As Integer = .GetRs_SelectCount("T_実績管理_居住サービス割当", _
                                        String.Format("[課金コード] = '{0}'", mData.課金コード))
            If 0 < count Then
                MsgBox("この有料サービスは、使用中です。削除できません。")
                Return False

            End If
        End With

        ' After a delete the screen restarts and the remembered selection is dropped, so nothing
        ' is reselected.
        Dim isOK As Boolean = MyBase.InvokeDeleteData()
        If isOK Then
            クライアントForm_Myプログラム開始()

            mクリック直前の内部キー値 = ""
            mクリック直前のリスト行頭Index = -1
        End If
        Return isOK
    End Function

    ''' <summary>
    ''' After the base new-record setup, residential mode preselects the service type whose key is
    ''' 5. Other editions pick the only real entry when the combo has two items, or the third entry
    ''' when elderly housing is licensed and there are three.
    ''' </summary>
    Public Overrides Sub Click_新規ボタン(sender As Object, e As EventArgs)
        Call MyBase.Click_新規ボタン(sender, e)

        If クライアントForm.txt課金コード.Enabled Then
            クライアントForm.txt課金コード.Focus()
        End If

        クライアントForm.RadioButton1.Checked = True

        '新規で作成した場合、指定既定選択

        If fc.Is居住モード Then
            For Each obj As cComboData In クライアントForm.ComboBox1.Items
                If 5 = fc.ToInt(obj.内部キー) Then
                    クライアントForm.ComboBox1.SelectedItem = obj
                    Exit For
                End If
            Next

        End If

        If fc.Is居住モード Then
        ElseIf 2 = クライアントForm.ComboBox1.Items.Count Then
            クライアントForm.ComboBox1.SelectedIndex = 1
        ElseIf fc.Is高齢者住宅版_認証済み Then
            If 3 = クライアントForm.ComboBox1.Items.Count Then
                クライアントForm.ComboBox1.SelectedIndex = 2
            End If
        End If

        FillManualControlsWithDefault()

    End Sub

    ''' <summary>
    ''' Forgets the selection before restarting, because the restart rebuilds the list and would
    ''' otherwise reselect the old record.
    ''' </summary>
    Public Overloads Overrides Function InvokeClearData() As Boolean

        mクリック直前の内部キー値 = ""
        mクリック直前のリスト行頭Index = -1

        クライアントForm_Myプログラム開始()
    End Function

    Public Overrides Sub bcカテゴリ別共通リスト_Refresh()
        MyBase.bcカテゴリ別共通リスト_Refresh()
        Me.Notifyカテゴリ別共通リスト_Refresh()
    End Sub


    Public Overrides Sub カテゴリ別共通リスト_Clicking(ByRef isCancel As Boolean)
        mIs画面切替え直前 = True
        MyBase.カテゴリ別共通リスト_Clicking(isCancel)
        mIs画面切替え直前 = False

    End Sub

    ''' <summary>
    ''' This screen does nothing on a category list click.
    ''' </summary>
    Public Overrides Sub カテゴリ別共通リスト_Click(ByVal PK_Riyosya As String)
    End Sub

    ''' <summary>
    ''' The base handler may set isCancel. When the save button status allows a new record and a row
    ''' is selected, bc保存成功 rewrites that row from mData before the selection moves.
    ''' </summary>
    Private Sub クライアントForm_lst有料サービスClicking(ByVal sender As MyButton, ByRef isCancel As Boolean, ByRef obj As cComboData)

        With クライアントForm
            mIs画面切替え直前 = True
            MyBase.カテゴリ別共通リスト_Clicking(isCancel)
            mIs画面切替え直前 = False

            If mClick保存ボタン_ステータス = en.保存ボタン_ステータス.新規ボタンは押せる AndAlso _
                0 <= .lst有料サービス.ListIndex Then

                bc保存成功()
            End If

            .lst有料サービス.Refresh()

        End With
    End Sub

    ''' <summary>
    ''' Ignored while data is being written to the screen, so that step cannot start a nested load.
    ''' </summary>
    Private Sub クライアントForm_lst有料サービスClick(ByVal Index As Integer, ByRef obj As cComboData)
        If IsData2Screen処理中 Then Exit Sub

        With クライアントForm
            Call Me.InvokeLoadData()
            Call Me.InvokeData2Screen()

            mクリック直前の内部キー値 = mData.課金コード

            bcShow利用者パネル(mクリック直前の内部キー値)

            MyBase.初期状態_コントロール全有効化(True, Nothing)
            Call set上へ_下へボタン()
        End With
    End Sub

    ''' <summary>
    ''' Reloads each unit-name history and sets the default names 月, 日 and 回 with no-print
    ''' unchecked; InvokeData2Screen then overwrites the set for the record's unit.
    ''' </summary>
    Private Sub FillManualControlsWithDefault()

        With クライアントForm
            .hist課金単位名_月単位._Myデータ読込み(.hist課金単位名_月単位._Myヒストリ項目名)
            .hist課金単位名_日単位._Myデータ読込み(.hist課金単位名_日単位._Myヒストリ項目名)
            .hist課金単位名_随時._Myデータ読込み(.hist課金単位名_随時._Myヒストリ項目名)

            .hist課金単位名_月単位._Myデータ取得または設定 = "月"
            .hist課金単位名_日単位._Myデータ取得または設定 = "日"
            .hist課金単位名_随時._Myデータ取得または設定 = "回"
            .chk回数_単価を印刷しない_月単位.Checked = False
            .chk回数_単価を印刷しない_日単位.Checked = False
            .chk回数_単価を印刷しない_随時.Checked = False

        End With
    End Sub

    ''' <summary>
    ''' A net text that is not an integer blanks the tax-included field. 課税 and 軽減税率 use their rate
    ''' calculations, and any other class copies the net value, so 非課税 with 1000 shows 1000.
    ''' </summary>
    Private Sub Fill税込金額(ByVal txt本体金額 As MyNumeric, ByVal txt税込金額 As MyNumeric)
        Dim intValue As Integer

        If Not Integer.TryParse(txt本体金額.Text, intValue) Then
            txt税込金額.Text = ""
        Else

            With クライアントForm
                If .radio税区分_課税.Checked Then
                    txt税込金額.Text = mCashManager.m初期値情報.Calc税込金額(intValue).ToString

                ElseIf .radio税区分_軽減税率.Checked Then
                    txt税込金額.Text = mCashManager.m初期値情報.Calc軽減税込金額(intValue).ToString

                Else
                    txt税込金額.Text = txt本体金額.Text
                End If

            End With

        End If
    End Sub

    ''' <summary>
    ''' Only the radio becoming checked recomputes all six amount pairs, because unchecking the
    ''' previous radio fires this handler too. The food-related check box is usable only in
    ''' residential mode with the reduced rate, and it is cleared whenever the reduced rate is
    ''' turned off.
    ''' </summary>
    Private Sub クライアントForm_radio税区分CheckedChanged(sender As Object, e As EventArgs)
        Dim rbt As RadioButton = DirectCast(sender, RadioButton)

        With クライアントForm
            If rbt.Checked Then
                For Each m As KeyValuePair(Of MyNumeric, MyNumeric) In m税込Numerics
                    Call Fill税込金額(m.Key, m.Value)
                Next

            End If

            If sender Is .radio税区分_軽減税率 Then
                If fc.Is居住モード Then
                    .chk税区分_軽減税率_食事関連項目.Enabled = .radio税区分_軽減税率.Checked
                    If Not .radio税区分_軽減税率.Checked Then
                        .chk税区分_軽減税率_食事関連項目.Checked = False
                    End If
                Else
                    .chk税区分_軽減税率_食事関連項目.Enabled = False
                    If Not .radio税区分_軽減税率.Checked Then
                        .chk税区分_軽減税率_食事関連項目.Checked = False
                    End If
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' The event comes from the inner control of a MyNumeric, so its Parent is the net control used
    ''' as the map key.
    ''' </summary>
    Private Sub クライアントForm_本体金額TextChanged(sender As Object, e As EventArgs)
        Dim txt本体金額 As MyNumeric = DirectCast(DirectCast(sender, Control).Parent, MyNumeric)
        Dim txt税込金額 As MyNumeric = m税込Numerics(txt本体金額)

        Call Fill税込金額(txt本体金額, txt税込金額)
    End Sub

    ''' <summary>
    ''' KEY=本体金額 Value=税込金額のListを保持
    ''' </summary>
    ''' <remarks></remarks>
    Private m税込Numerics As Dictionary(Of MyNumeric, MyNumeric)
End Class
