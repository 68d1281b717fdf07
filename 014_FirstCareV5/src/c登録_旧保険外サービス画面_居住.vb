' Maintains the master list of non-insurance paid services for residential care, keyed by a
' numeric billing code, on top of the shared registration-screen base class. The constructor
' builds the form, binds its controls to one working record (mData) and wires the event handlers.
' Clicking a list row loads that record from the service cache into mData and then onto the
' screen. Saving runs IsDataOK and the base save, then patches the matching row through bc保存成功.
' mViewList holds the displayed records in list order, so a list index doubles as an index into
' it; filter changes and display-order swaps rebuild it through InvokeMakeList.
Option Strict Off
Option Explicit On 
Imports FCLib
Imports System.Collections.Generic
Imports FirstCareV5.TableDef
Imports FirstCareV5.IMEComp
Imports FirstCareV5.c登録_契約情報Base

Public Class c登録_旧保険外サービス画面_居住
    Inherits c画面_基本_XXリストなし


    ''' <summary>
    ''' The screen's form, created once in the constructor and released through クライアントForm_Nothing.
    ''' </summary>
    Private WithEvents クライアントForm As f登録_旧保険外サービス画面_居住

    '------------------------------------------------------------------------------
    '　固有情報
    '------------------------------------------------------------------------------
    Public Const DB_TBL_NAME As String = "M_登録情報_居住サービス"
    Private mFindStr As String = "[更新キー] = '{0}'"
    Private mKey1 As String = ""
    Private mKey2 As String = ""
    Private mKey3 As String = ""
    Private mKey4 As String = ""
    Private mOrderStr As String = "Order By [表示順SEQ番号]"

    ''' <summary>
    ''' Working record bound to the form's controls; loading, validation, saving and deletion all
    ''' read or write this one object.
    ''' </summary>
    Private mData As cデータ_登録_有料サービス
    ''' <summary>
    ''' Records currently shown, in the same order as the list rows; bc保存成功 and set上へ_下へボタン rely on
    ''' that index match.
    ''' </summary>
    Private mViewList() As cデータ_登録_有料サービス

    ''' <summary>
    ''' The order below matters: the form must exist before controls are hidden, handlers attached
    ''' and the control list built, and mData can only be created from that control list.
    ''' </summary>
    Public Sub New()
        'コストのかかる処理でもないが
        '通常の Formオープンは廃止（タイポする）し、すべて キャッシュマネージャーから取得してもらいます。
        cデータ_登録_有料サービス.CreateCash(False)

        'この下２行は、ヘビー。
        クライアントForm = New f登録_旧保険外サービス画面_居住
        ' Controls stay hidden until クライアントForm_Myプログラム開始 calls 初期処理前_コントロール全表示.
        Me.初期処理前_コントロール非表示()

        ' The journal account ID label and box are shown only when the journal feature is enabled
        ' in the management settings.
        Dim isMyVisible As Boolean
        isMyVisible = K_管理情報Provider.Is仕訳機能利用()
        With クライアントForm
            .lbl仕訳科目ID.Visible = isMyVisible
            .txt仕訳科目ID.Visible = isMyVisible
        End With

        '可変長コントロールの特例の生成
        m名称フリガナ = New Furigana(クライアントForm.txt名称)

        ' Attached before the control list is built, so checkbox and radio changes made while
        ' loading a record also update dependent controls.
        Me.AddHandler_Sub()

        RUN.クライアントForm = クライアントForm
        RUN.クライアントFormLoadCompeted = True
        ' Builds the item list that ties each screen control to a field of mData.
        Dim w_items As List(Of cItemData) = Me.CreateControlList

        mData = New cデータ_登録_有料サービス(w_items, DB_TBL_NAME)
        With クライアントForm
            ' Nudges the header title labels down one pixel and blanks them; bcShow利用者パネル fills
            ' them in later.
            .lbl_タイトル_課金コード.Top += 1
            .lbl_タイトル_課金名称.Top += 1
            .lbl_タイトル_課金単位.Top += 1

            .lbl_タイトル_課金コード.Text = ""
            .lbl_タイトル_課金名称.Text = ""
            .lbl_タイトル_課金名称_かな.Text = ""
            .lbl_タイトル_課金単位.Text = ""

            ' With the new residential spec flag on, negative amounts are allowed and the copy
            ' checkboxes depend on edition and mode. With it off, negatives are refused and the
            ' day-count price group is hidden.
            If PropIni.IsDebug_New居住サービス仕様 = True Then
                .txt金額.Isマイナスを許可する = True
                .txtデフォルト金額.Isマイナスを許可する = True

                ' In the small multi-function edition both copy checkboxes are relabelled and
                ' shown only when that edition's monthly-repeat setting is on; outside residential
                ' mode they are hidden.
                If fc.Is小規模多機能版_認証済み Then
                    .chk前月から複写の対象とする.Text = "一括展開時の初期値とする"
                    .chk前月から複写の対象とする.Visible = PropIni.IsDebug_小規模多機能版で毎月繰り返しの居住サービスに対応済み()
                    .chk日単位の翌月以降への一括複写対象とする.Text = "一括展開時の初期値とする"
                    .chk日単位の翌月以降への一括複写対象とする.Visible = PropIni.IsDebug_小規模多機能版で毎月繰り返しの居住サービスに対応済み()
                Else
                    If fc.Is居住モード Then
                    Else
                        .chk前月から複写の対象とする.Visible = False
                        .chk日単位の翌月以降への一括複写対象とする.Visible = False
                    End If
                End If

                .grp月単位で日数による金額.Visible = fc.Is居住モード
            Else
                .txt金額.Isマイナスを許可する = False
                .txtデフォルト金額.Isマイナスを許可する = False
                .chk日単位の翌月以降への一括複写対象とする.Visible = False
                .grp月単位で日数による金額.Visible = False

                ' Removes the space of the hidden day-count price group. The fee panel shrinks and
                ' every control below moves up by the group height plus 10; a group 80 pixels high
                ' moves them up 90 pixels.
                Dim I金額欄高さ As Integer
                I金額欄高さ = .grp月単位で日数による金額.Height + 10
                .radio料金_固定.Parent.Height -= I金額欄高さ
                .lbl仕切り線.Top -= I金額欄高さ
                .radio料金_指定.Top -= I金額欄高さ
                .chk初期値あり.Top -= I金額欄高さ
                .txtデフォルト金額.Top -= I金額欄高さ
                .lbl初期値_税込み.Top -= I金額欄高さ
                .txt備考.Parent.Top -= I金額欄高さ
            End If
        End With
    End Sub
    ''' <summary>
    ''' Resets the screen to its idle state: record cleared, no row selected, bound controls
    ''' disabled and the list rebuilt. Only the list, its filter checkboxes and the page button stay
    ''' usable until a row is clicked or 新規 is pressed.
    ''' </summary>
    Public Overrides Sub クライアントForm_Myプログラム開始()
        ' Calls the base InvokeClearData directly; the override in this class calls back into this
        ' method, so using it here would loop.
        MyBase.InvokeClearData()
        クライアントForm.lst有料サービス.ListIndex = -1
        Me.InvokeEnabledControls(mData.ItemList, False)
        Me.InvokeMakeList(, , , , , )

        Me.初期処理前_コントロール全表示()
        If fc.Is居住モード = True Then
            クライアントForm.My登録情報_保険外サービスPageButton1.Visible = False
        End If

        Me.初期状態_コントロール全有効化(False, New Control() {クライアントForm.My登録情報_保険外サービスPageButton1, クライアントForm.lst有料サービス, クライアントForm.chk無効も表示, クライアントForm.chk月単位を表示, クライアントForm.chk日_随時を表示})
        MyBase.SetForm新規ボタン(True)

        Me.bcShow利用者パネル("")
        Notifyカテゴリ別共通リスト_Refresh() '利用者パネルの件数カウントを更新


        ' Warns when no company office is set for service type 99, because without one the user
        ' invoice does not calculate these charges.
        If "" = mCashManager.認証適用後のサービス種類別自社FK_事業所List(99) Then
            MsgBox("各種登録情報の自社情報画面で「保険外サービス」の事業所を指定" & vbCr & _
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
    ''' Copy-on-create is offered only when a row is selected to copy from.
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
    Public Overrides Function Getフォーム_クライアント() As System.Windows.Forms.Form
        Return Me.クライアントForm
    End Function
    ''' <summary>
    ''' Checks the fields in a fixed order and stops at the first failure, focusing the offending
    ''' box where there is one. Each failure returns False and the save does not go ahead.
    ''' </summary>
    Public Overrides Function IsDataOK(ByVal isNew As Boolean) As Boolean
        With Me.mData
            Dim w_DbAdo As cAdo
            Dim w_Data As cデータ_登録_有料サービス
            If "" = .課金コード Then
                PropMsg.Show("6201", vbOKOnly, "課金コード")
                Me.クライアントForm.txt課金コード.Focus()
                Return False
            End If
            ' The billing code must be digits only; an empty code has already been caught above.
            If Not fc.s文字関係.Is全部数字(.課金コード) Then
                MsgBox("課金コードが数字ではありません")
                Me.クライアントForm.txt課金コード.Focus()
                Return False
            End If
            If "" = .名称カナ Then
                PropMsg.Show("6201", vbOKOnly, "名称フリガナ")
                Me.クライアントForm.txt名称_かな.Focus()
                Return False
            End If
            If "" = .課金名称 Then
                PropMsg.Show("6201", vbOKOnly, "課金名称")
                Me.クライアントForm.txt名称.Focus()
                Return False
            End If
            ' Only monthly, daily or as-needed billing units are accepted; any other value means
            ' no unit radio was chosen.
            Select Case ._p課金単位
                Case cデータ_登録_有料サービスBase.en課金単位.月単位, cデータ_登録_有料サービスBase.en課金単位.日単位, cデータ_登録_有料サービスBase.en課金単位.随時
                Case Else
                    PropMsg.Show("6202", vbOKOnly, "課金単位")
                    Return False
            End Select
            If "" = .対象_サービス種類 Then
                PropMsg.Show("6202", vbOKOnly, "対象サービス種類")
                Return False
            End If
            ' Fixed pricing asks for confirmation of a zero amount and checks the month-end day
            ' prices; specified pricing needs no further checks here.
            Select Case ._p料金計算単位
                Case cデータ_登録_有料サービスBase.en料金計算単位.固定
                    If .金額 = 0 Then
                        If vbNo = MsgBox("金額を「０円」で登録しますか？", MsgBoxStyle.YesNo) Then
                            Me.クライアントForm.txt金額.Focus()
                            Return False
                        End If
                    End If

                    Dim w_日割り単価未入力の日数 As Integer

                    ' The four month-end prices (28, 29, 30 and 31 days) are all-or-none. When
                    ' every one reads 0 after Null2Int the record passes.
                    If 0 = mAdo.Null2Int(.月単位_月末が28日のときの金額) AndAlso _
                       0 = mAdo.Null2Int(.月単位_月末が29日のときの金額) AndAlso _
                       0 = mAdo.Null2Int(.月単位_月末が30日のときの金額) AndAlso _
                       0 = mAdo.Null2Int(.月単位_月末が31日のときの金額) Then
                        'ok、すべての 月末が 28,29,30,31 日のときの金額の入力がない
                    Else
                        ' Each missing price overwrites the day count, so the message names the
                        ' largest missing month length. With 28 and 29 filled in and 30 and 31
                        ' empty, the message asks for 31.
                        w_日割り単価未入力の日数 = 0

                        If 0 = mAdo.Null2Int(.月単位_月末が28日のときの金額) Then
                            w_日割り単価未入力の日数 = 28
                        End If
                        If 0 = mAdo.Null2Int(.月単位_月末が29日のときの金額) Then
                            w_日割り単価未入力の日数 = 29
                        End If
                        If 0 = mAdo.Null2Int(.月単位_月末が30日のときの金額) Then
                            w_日割り単価未入力の日数 = 30
                        End If
                        If 0 = mAdo.Null2Int(.月単位_月末が31日のときの金額) Then
                            w_日割り単価未入力の日数 = 31
                        End If
                        If 0 < w_日割り単価未入力の日数 Then
                            MsgBox(w_日割り単価未入力の日数 & "日の日割り単価を設定してください")
                            Return False
                        End If
                    End If


                Case cデータ_登録_有料サービスBase.en料金計算単位.指定
                Case Else
                    PropMsg.Show("6202", vbOKOnly, "料金単位")
                    Return False
            End Select
            ' A record found with this code while 更新キー is empty means a new record would duplicate
            ' an existing code.
            w_Data = cデータ_登録_有料サービス.Find(.課金コード)
            If "" <> w_Data.課金コード AndAlso "" = .更新キー Then
                MsgBox("課金コード[ " & .課金コード & " ] は、すでに登録済みです - 【" & w_Data.課金名称 & "】")
                If Me.クライアントForm.txt課金コード.Enabled Then
                    Me.クライアントForm.txt課金コード.Focus()
                End If
                Return False
            End If

            ' Codes that belong to deleted rows, those with deletion info set, are refused as
            ' well. Single quotes in the code are doubled before it goes into the SQL text.
            w_DbAdo = fc.AdoObj_Seq
            With w_DbAdo
                .GetRs(String.Format("Select Count(*) as Cnt From [{0}] Where [レコード削除情報] Is Not Null And [課金コード] = '{1}'", DB_TBL_NAME, Replace(Me.mData.課金コード, "'", "''")))
                If 0 < .GetInt("Cnt") Then
                    MsgBox(String.Format("コード[{0}]は、再使用できません", Me.mData.課金コード))
                    Return False
                End If
            End With

            Return True
        End With
    End Function

    '　表示 / 最小化に対応
    Private Sub クライアントForm_最小化(ByVal sender As Object, ByVal e As System.EventArgs)
        If Me.クライアントForm Is Nothing Then Exit Sub
        If Me.クライアントForm.Visible Then
            カテゴリ別共通リスト_通常表示()
        Else
            カテゴリ別共通リスト_非表示()
        End If
    End Sub
    ''' <summary>
    ''' After copying a record for a new entry, the code is blanked and deselected so the copy saves
    ''' as a new record and bc保存成功 appends a row instead of overwriting the source row.
    ''' </summary>
    Public Overrides Sub 新規作成のデータ複写後の処理()
        With Me.クライアントForm
            .lst有料サービス.ListIndex = -1
            Me.mData.課金コード = ""
            .txt課金コード.Enabled = True
            .txt課金コード.Text = ""
            Me.set上へ_下へボタン()
        End With
    End Sub
    ''' <summary>
    ''' Several controls share クライアントForm_radioValueChanged, which tells them apart by sender; the
    ''' three filter checkboxes share one handler, and so do the two move buttons.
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
            '個人的な対応
            AddHandler .chk日単位の翌月以降への一括複写対象とする.CheckedChanged, AddressOf クライアントForm_radioValueChanged
            AddHandler .txt名称_かな.TextChanged, AddressOf txt名称_かな_Changed

            AddHandler .txt名称.TextChanged, AddressOf txt名称_Changed
        End With
    End Sub

    ''' <summary>
    ''' Re-entry guard for the kana box handler, so nested TextChanged events skip the body.
    ''' </summary>
    Private mIsEnter As Boolean
    ''' <summary>
    ''' Mirrors the kana name and the billing code into the header labels as the user types.
    ''' </summary>
    Private Sub txt名称_かな_Changed(sender As Object, e As EventArgs)
        If mIsEnter Then Exit Sub
        mIsEnter = True
        Me.クライアントForm.lbl_タイトル_課金名称_かな.Text = Me.クライアントForm.txt名称_かな.Text
        Me.クライアントForm.lbl_タイトル_課金コード.Text = Me.クライアントForm.txt課金コード.Text
        mIsEnter = False
    End Sub

    Private Sub txt名称_Changed(sender As Object, e As EventArgs)
        Me.クライアントForm.lbl_タイトル_課金名称.Text = Me.クライアントForm.txt名称.Text
        Me.クライアントForm.lbl_タイトル_課金コード.Text = Me.クライアントForm.txt課金コード.Text
    End Sub

    ''' <summary>
    ''' Keeps dependent controls in step with the choices. 初期値あり toggles the default amount box.
    ''' Each unit radio enables its own option checkbox, and fixed or specified pricing enables its
    ''' own amount controls.
    ''' </summary>
    Private Sub クライアントForm_radioValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If sender.Equals(Me.クライアントForm.chk初期値あり) Then
            Me.クライアントForm.txtデフォルト金額.Enabled = CType(sender, CheckBox).Checked
        ElseIf TypeOf sender Is RadioButton Then
            Dim w_sender As RadioButton = CType(sender, RadioButton)
            With クライアントForm
                If w_sender.Equals(.radio課金単位_月単位) Then
                    .chk前月から複写の対象とする.Enabled = w_sender.Checked
                ElseIf w_sender.Equals(.radio課金単位_日単位) Then
                    .chk日単位の翌月以降への一括複写対象とする.Enabled = w_sender.Checked
                ElseIf w_sender.Equals(.radio課金単位_随時) Then
                    .chk回数_単価を印刷しない.Enabled = w_sender.Checked
                ElseIf w_sender.Equals(.radio料金_固定) Then
                    .txt金額.Enabled = w_sender.Checked
                    .chk金額を表示しない.Enabled = w_sender.Checked
                ElseIf w_sender.Equals(.radio料金_指定) Then
                    .chk初期値あり.Enabled = w_sender.Checked
                    ' With Option Strict Off, the 1 or 0 from If converts to True or False for
                    ' Enabled.
                    .txtデフォルト金額.Enabled = If(w_sender.Checked AndAlso _
                                                                .chk初期値あり.Checked, 1, 0)
                End If

                ' The four month-end price boxes are usable only for a monthly unit with fixed
                ' pricing, and this is recomputed on every radio change.
                Dim Is日割り金額の入力を許可 As Boolean
                Is日割り金額の入力を許可 = If(.radio課金単位_月単位.Checked AndAlso .radio料金_固定.Checked, 1, 0)
                .MyNumeric1.Enabled = Is日割り金額の入力を許可
                .MyNumeric2.Enabled = Is日割り金額の入力を許可
                .MyNumeric3.Enabled = Is日割り金額の入力を許可
                .MyNumeric4.Enabled = Is日割り金額の入力を許可
            End With
        End If
    End Sub

    ''' <summary>
    ''' Filter state copied from the checkboxes; InvokeMakeList reads these fields, not the
    ''' checkboxes.
    ''' </summary>
    Private m検索条件_月単位を表示 As Boolean
    Private m検索条件_日_随時を表示 As Boolean
    Private m検索条件_無効も表示 As Boolean
    Private Sub クライアントForm_chk検索条件Changed(ByVal sender As System.Object, ByVal e As System.EventArgs)
        With Me.クライアントForm
            m検索条件_月単位を表示 = .chk月単位を表示.Checked
            m検索条件_日_随時を表示 = .chk日_随時を表示.Checked
            m検索条件_無効も表示 = .chk無効も表示.Checked
        End With
        Me.InvokeMakeList(, , , , , )
    End Sub
    ''' <summary>
    ''' Swaps the display order of the selected row with its neighbour. For 上へ the pair is the row
    ''' above plus the selected row; for 下へ it is the selected row plus the row below. The buttons
    ''' are disabled at the list ends by set上へ_下へボタン.
    ''' </summary>
    Private Sub クライアントForm_btn上へ_下へClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim w_DbAdo As cAdo

        With Me.クライアントForm.lst有料サービス
            Dim w_index As Integer = .ListIndex
            If sender.Equals(Me.クライアントForm.btn上へ移動) Then
                w_index -= 1
            End If

            Dim w_ItemData_Up As c一覧ComboData
            w_ItemData_Up = .List.Item(w_index)
            Dim w_ItemData_Dn As c一覧ComboData = .List.Item(w_index + 1)

            Dim w_Data上 As cデータ_登録_有料サービス
            w_Data上 = cデータ_登録_有料サービス.Find(w_ItemData_Up.内部キー)
            If "" = w_Data上.課金コード Then Exit Sub
            ' The codes and sequence numbers are kept in fields because db表示順SEQ番号_入れ替え runs as a
            ' callback and reads them from there.
            m上の課金コード = w_Data上.課金コード
            m上のSEQ番号 = w_Data上.表示順SEQ番号

            Dim w_Data下 As cデータ_登録_有料サービス
            w_Data下 = cデータ_登録_有料サービス.Find(w_ItemData_Dn.内部キー)
            If "" = w_Data下.課金コード Then Exit Sub
            m下の課金コード = w_Data下.課金コード
            m下のSEQ番号 = w_Data下.表示順SEQ番号

            Try
                w_DbAdo = fc.AdoObj_Upd

                ' The swap runs inside the lock-protected update, which calls db表示順SEQ番号_入れ替え with
                ' its own database object.
                If w_DbAdo.LockありのDB更新(AddressOf db表示順SEQ番号_入れ替え) Then

                    '再度データを取得する
                    cデータ_登録_有料サービス.CreateCash(True)
                    Dim w_DataList() As cデータ_登録_有料サービス
                    w_DataList = cデータ_登録_有料サービス.SortedArray(cデータ_登録_有料サービスBase.enサービス種類による絞込み.全てが対象, False)
                    Dim i1 As Integer
                    Dim i2 As Integer
                    ' Debug-only check that no two records share a display sequence number after
                    ' the swap.
                    For i1 = 0 To w_DataList.Length - 1 '選択レコード
                        For i2 = i1 + 1 To w_DataList.Length - 1 'それ以降のレコード
                            If w_DataList(i1).表示順SEQ番号 = w_DataList(i2).表示順SEQ番号 Then
                                If fc._IsDebug Then
                                    MsgBox("SEQ番号が重複？")
                                    Stop
                                End If
                            End If
                        Next
                    Next
                    ' Keeps the list's top visible row so the rebuilt list does not scroll;
                    ' List2MySelectList restores it.
                    Me.mクリック直前のリスト行頭Index = Me.クライアントForm.lst有料サービス.MyGradSelectList1._My行頭Index
                    Me.InvokeMakeList(, , , , , )
                Else
                    ' The locked update swallows a database error and returns False.
                    MsgBox("表示順の入れ替えに失敗しました。")
                End If
            Catch ex As Exception
                ' Any failure during the swap is shown to the user; the list is not rebuilt.
                MsgBox("表示順の入れ替えに失敗しました。" + vbCr + ex.Message)
                Return
            End Try

        End With
    End Sub
    ''' <summary>
    ''' Gives the upper record the lower one's sequence number and the lower record the upper one's.
    ''' Upper at 10 and lower at 20 become 20 and 10. Returns True so the locked update treats the
    ''' callback as successful.
    ''' </summary>
    Private Function db表示順SEQ番号_入れ替え(adoObj As cAdo) As Boolean

        Dim wAdo As cAdo
        For Each wAdo In New SelectUpdate(DB_TBL_NAME, String.Format("[課金コード] = '{0}'", Replace(m上の課金コード, "'", "''")), adoObj)
            wAdo.SetInt("表示順SEQ番号", m下のSEQ番号)
            wAdo.Update()
        Next
        For Each wAdo In New SelectUpdate(DB_TBL_NAME, String.Format("[課金コード] = '{0}'", Replace(m下の課金コード, "'", "''")), adoObj)
            wAdo.SetInt("表示順SEQ番号", m上のSEQ番号)
            wAdo.Update()
        Next

        Return True
    End Function
    Private m上の課金コード As String
    Private m上のSEQ番号 As Integer
    Private m下の課金コード As String
    Private m下のSEQ番号 As Integer
    ''' <summary>
    ''' Reading helper tied to the name box; each conversion raises Converted.
    ''' </summary>
    Private WithEvents m名称フリガナ As Furigana
    ''' <summary>
    ''' Appends each converted reading to the kana box instead of replacing it, so the kana builds
    ''' up as the name is typed.
    ''' </summary>
    Private Sub m名称フリガナ_Converted(ByVal sender As Object, ByVal e As ConvertedEventArgs) Handles m名称フリガナ.Converted
        Me.クライアントForm.txt名称_かな.Text &= e.FuriganaString
    End Sub

    '各画面に合わせてカスタマイズ
    Public Overrides Sub bcInitCombo(ByVal combo As System.Windows.Forms.ComboBox)
        If combo Is Nothing OrElse combo.Tag Is Nothing Then Exit Sub

        Dim w_事業所List As KeyValuePair(Of String, cCashJigyosyo.cサービス種類別_事業所情報)
        Dim w_サービス種類 As String
        If 0 < InStr(CType(combo.Tag, String), "サービス種類") Then
            combo.Items.Add(New cComboData("(自社の提供サービス種類を指定可能)"))
            If "" <> mCashManager.認証適用後のサービス種類別自社FK_事業所List(13) Then
                combo.Items.Add(New cComboData("03:医療保険", "03"))
            End If
            If fc.Is高齢者住宅版_認証済み Then
                combo.Items.Add(New cComboData(Format(5, "00") & ".高齢者住宅", 5))
            End If

            For Each w_事業所List In mCashManager.mJisyaJoho.GetList_サービス提供分のみ自社事業所_保険外サービスを含まない()
                w_サービス種類 = w_事業所List.Key
                If "" = mCashManager.認証適用後のサービス種類別自社FK_事業所List(w_サービス種類) Then
                ElseIf c請求_基本.Is予防サービス種類(w_サービス種類) Then
                Else
                    combo.Items.Add(New cComboData(c請求_基本.Getサービス種類名称(w_サービス種類, en.Getサービス種類名称_オプション.番号つき, False), w_サービス種類))
                End If
            Next
            ' Starts on the placeholder, index 0; Click_新規ボタン may move the selection later.
            combo.SelectedIndex = 0
        End If
    End Sub


    ''' <summary>
    ''' Rebuilds mViewList from the cache according to the filters, then redraws the list; the
    ''' optional arguments play no part. With both unit filters off or both on, every record is
    ''' shown. With exactly one on, the list is narrowed to that kind.
    ''' </summary>
    Public Overrides Sub InvokeMakeList(Optional ByVal findStr As String = "", Optional ByVal key1 As String = "", Optional ByVal key2 As String = "", _
                                        Optional ByVal key3 As String = "", Optional ByVal key4 As String = "", Optional ByVal orderStr As String = "")
        If m検索条件_月単位を表示 = False AndAlso m検索条件_日_随時を表示 = False Then
            'すべて表示
        ElseIf m検索条件_月単位を表示 = False OrElse m検索条件_日_随時を表示 = False Then
            GoTo 絞込み
        End If
        'すべて表示
        mViewList = cデータ_登録_有料サービス.SortedArray(cデータ_登録_有料サービスBase.enサービス種類による絞込み.全てが対象, m検索条件_無効も表示)
        GoTo すべて表示題得ド
絞込み:
        ' Starts from an empty array and grows it one element per kept record.
        ReDim mViewList(-1)
        Dim i As Integer
        Dim w_Data1 As cデータ_登録_有料サービス
        For Each w_Data1 In cデータ_登録_有料サービス.SortedArray(cデータ_登録_有料サービスBase.enサービス種類による絞込み.全てが対象, m検索条件_無効も表示)
            ' 月単位を表示 keeps monthly records only, while 日_随時を表示 keeps everything except monthly, so
            ' daily and as-needed records show together.
            If m検索条件_月単位を表示 AndAlso w_Data1._p課金単位 <> cデータ_登録_有料サービスBase.en課金単位.月単位 Then
                Continue For
            End If
            If m検索条件_日_随時を表示 AndAlso w_Data1._p課金単位 = cデータ_登録_有料サービスBase.en課金単位.月単位 Then
                Continue For
            End If
            i = UBound(mViewList) + 1
            ReDim Preserve mViewList(i)
            Me.mViewList(i) = w_Data1
        Next
すべて表示題得ド:
        List2MySelectList()
    End Sub
    ''' <summary>
    ''' Builds one list row as coloured text columns at fixed pixel offsets: service type, code,
    ''' name, unit, amount and a 指定 marker. Inactive records are drawn in grey.
    ''' </summary>
    Private Function editLine(ByVal data As cデータ_登録_有料サービス) As c一覧ComboData
        Dim mainStr As String = ""
        Dim w_種名 As Integer = 325
        Dim w_科目 As Integer = w_種名 + 105
        Dim w_単位 As Integer = w_科目 + 137
        Dim w_金額 As Integer = w_単位 + 200
        Dim w_指定表示 As String = ""
        Dim w_単位表示 As String = ""
        Dim w_金額表示 As String = ""
        With data
            Const STEP_INT As Integer = 15
            'データへの応答
            Dim w_ItemData As New c一覧ComboData(False, "", "", .課金コード)
            Dim w_Color As Color = Color.Black
            If Not .有効フラグ Then
                w_Color = Color.FromArgb(168, 168, 168)
            End If

            ' The type column uses the first two characters of the target type. "5" is padded to
            ' "05", and "00" or an empty value shows as "--".
            Dim w_サービス種類 As String = Mid(.対象_サービス種類, 1, 2)
            If w_サービス種類 = CType(5, String) Then w_サービス種類 = Format(5, "00")
            If "00" = w_サービス種類 OrElse "" = w_サービス種類 Then
                w_サービス種類 = "--"
            End If
            w_ItemData._MyAddItem(w_サービス種類, True, w_Color, 2)

            'w_金額長に合わせて、課金コードは固定位置からずらす
            w_ItemData._MyAddItem(.課金コード, True, w_Color, 04 + STEP_INT + 18)
            w_ItemData._MyAddItem(.課金名称, True, w_Color, 47 + STEP_INT + 18)

            w_単位表示 = ._p課金単位.ToString

            ' A two-character unit name such as 随時 gets a leading space so it lines up with
            ' three-character names such as 月単位.
            If 2 = Len(w_単位表示) Then
                w_単位表示 = " " & w_単位表示
            End If
            Dim w_cor単位 As System.Drawing.Color = w_Color
            ' The unit text turns blue when either copy flag is set.
            If .前月から複写の対象とする = True OrElse .日単位の翌月以降への一括複写対象とする Then
                w_cor単位 = Color.Blue
            End If
            w_ItemData._MyAddItem(w_単位表示, True, w_cor単位, 176 + STEP_INT)


            ' Amount text is the yen sign, a grouped number and a trailing dash, cut to its
            ' rightmost 12 characters. An amount of 1234 becomes "\1,234-", padded on the left to
            ' 12.
            Dim w_金額文字 As String = "\" & Format(.金額, "##,##0")
            w_金額表示 = Right("          " & w_金額文字 & "-", 12)
            ' For specified pricing the default amount is shown when there is one, otherwise
            ' dashes.
            If ._p料金計算単位 = cデータ_登録_有料サービスBase.en料金計算単位.指定 Then
                If .初期値あり = False Then
                    w_金額表示 = "    --------" 'すべては入らないが、あえて。
                Else
                    w_金額文字 = "\" & Format(.デフォルト金額, "##,##0")
                    w_金額表示 = Right("          " & w_金額文字 & "-", 12)
                End If
            End If
            Dim w_cor金額 As System.Drawing.Color = w_Color
            ' A negative fixed amount is drawn in dark red.
            If .金額 < 0 Then
                w_cor金額 = Color.FromArgb(192, 0, 0)
            End If
            w_ItemData._MyAddItem(w_金額表示, True, w_cor金額, 227)

            w_指定表示 = ""
            If ._p料金計算単位 = cデータ_登録_有料サービスBase.en料金計算単位.指定 Then
                w_指定表示 = "(指定)"
            End If
            w_ItemData._MyAddItem(w_指定表示, True, w_Color, 227 + 79)

            Return w_ItemData
        End With

    End Function
    ''' <summary>
    ''' Adds every mViewList record to the list and reselects the row whose code matches the last
    ''' clicked or saved code. When that code is found it also restores the remembered top row, then
    ''' sets the item count and the move buttons.
    ''' </summary>
    Private Sub List2MySelectList()
        Dim maxLen As String = ""
        Dim i As Integer
        Dim selectIndex As Integer = -1
        With クライアントForm
            selectIndex = -1
            With .lst有料サービス
                .BeginUpdate()
                For i = 0 To Me.mViewList.Length - 1
                    .ListAdd(editLine(Me.mViewList(i)))

                    If mViewList(i).課金コード = mクリック直前の内部キー値 Then
                        selectIndex = i
                    End If
                Next
                .EndUpdate()
                If 0 <= selectIndex Then
                    .ListIndex = selectIndex
                    .MyGradSelectList1._My行頭Index = Me.mクリック直前のリスト行頭Index
                End If
                ' Also runs when nothing matched, leaving the list with no selection (-1).
                .ListIndex = selectIndex
            End With
            .lbl件数.Text = Format(Me.mViewList.Length, "##0") & " 件"
            Me.set上へ_下へボタン()
        End With
    End Sub
    ''' <summary>
    ''' Disables both move buttons with no valid selection; otherwise it disables 上へ on the first
    ''' row and 下へ on the last row of mViewList.
    ''' </summary>
    Private Sub set上へ_下へボタン()
        'ボタンセット
        With クライアントForm
            Dim row As Integer = .lst有料サービス.ListIndex
            ' A selection index beyond the inner list's item count counts as no selection.
            If row >= .lst有料サービス.MyGradSelectList1.List.Count Then
                row = -1
            End If

            If 0 > row Then
                .btn下へ移動.Enabled = False
                .btn上へ移動.Enabled = False
            Else
                If 0 = row Then
                    .btn上へ移動.Enabled = False
                Else
                    .btn上へ移動.Enabled = True
                End If
                If (row + 1) = Me.mViewList.Length Then
                    .btn下へ移動.Enabled = False
                Else
                    .btn下へ移動.Enabled = True
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Copies the cached record for the selected row into mData; the optional arguments play no
    ''' part. With no row selected, mData is left unchanged.
    ''' </summary>
    Public Sub InvokeLoadData(Optional ByVal findStr As String = "", Optional ByVal key1 As String = "", Optional ByVal key2 As String = "", _
                                        Optional ByVal key3 As String = "", Optional ByVal key4 As String = "", Optional ByVal orderStr As String = "")
        cデータ_登録_有料サービス.CreateCash(False)
        If 0 <= クライアントForm.lst有料サービス.ListIndex Then
            Dim w_Data As cデータ_登録_有料サービス
            Dim w_内部キー As String
            w_内部キー = クライアントForm.lst有料サービス.List.Item(クライアントForm.lst有料サービス.ListIndex).内部キー
            w_Data = cデータ_登録_有料サービス.Find(w_内部キー)
            Me.mData.Clone(w_Data)
        End If
    End Sub
    ''' <summary>
    ''' After the base fills the controls, every bound control is enabled. For an existing record
    ''' (non-empty code) the code and the unit and pricing radios are then locked, so only new
    ''' records can change them.
    ''' </summary>
    Public Overrides Sub InvokeData2Screen()
        MyBase.InvokeData2Screen()
        With クライアントForm
            Dim isEnabled As Boolean = False
            Dim w_Item As cItemData
            isEnabled = True
            For Each w_Item In Me.mData.ItemList
                If Not w_Item.画面_コントロール Is Nothing Then
                    w_Item.画面_コントロール.Enabled = isEnabled
                End If
            Next
            isEnabled = ("" = Me.mData.課金コード)
            .txt課金コード.Enabled = isEnabled
            .radio課金単位_月単位.Enabled = isEnabled
            ' Each option control follows its radio's checked state, the same rules as
            ' クライアントForm_radioValueChanged, because loading a record may not raise those change
            ' events in a useful order.
            .chk前月から複写の対象とする.Enabled = .radio課金単位_月単位.Checked
            .radio課金単位_日単位.Enabled = isEnabled
            .radio課金単位_随時.Enabled = isEnabled
            .chk回数_単価を印刷しない.Enabled = .radio課金単位_随時.Checked
            .radio料金_固定.Enabled = isEnabled
            .txt金額.Enabled = .radio料金_固定.Checked
            .chk金額を表示しない.Enabled = .radio料金_固定.Checked
            .radio料金_指定.Enabled = isEnabled
            .chk初期値あり.Enabled = .radio料金_指定.Checked
            .txtデフォルト金額.Enabled = If(.chk初期値あり.Checked AndAlso .radio料金_指定.Checked, 1, 0)

            .chk日単位の翌月以降への一括複写対象とする.Enabled = .radio課金単位_日単位.Checked
            .MyNumeric1.Enabled = .radio課金単位_月単位.Checked AndAlso .radio料金_固定.Checked
            .MyNumeric2.Enabled = .radio課金単位_月単位.Checked AndAlso .radio料金_固定.Checked
            .MyNumeric3.Enabled = .radio課金単位_月単位.Checked AndAlso .radio料金_固定.Checked
            .MyNumeric4.Enabled = .radio課金単位_月単位.Checked AndAlso .radio料金_固定.Checked

            ' The service type combo is locked only for an existing record that already has a
            ' type; a new record or one with no type can still choose.
            .ComboBox1.Enabled = If((Me.mData.対象_サービス種類 <> "" AndAlso isEnabled = False), 0, 1)
        End With
    End Sub

    ''' <summary>
    ''' Clears the header labels and fills them from mData only when a key is passed; an empty key
    ''' leaves them blank.
    ''' </summary>
    Public Overrides Sub bcShow利用者パネル(ByVal PK_Key As String)
        With クライアントForm
            .lbl_タイトル_課金コード.Text = ""
            .lbl_タイトル_課金名称.Text = ""
            .lbl_タイトル_課金名称_かな.Text = ""
            .lbl_タイトル_課金単位.Text = ""
            If "" <> PK_Key Then
                .lbl_タイトル_課金コード.Text = Me.mData.課金コード
                .lbl_タイトル_課金名称_かな.Text = Me.mData.名称カナ
                .lbl_タイトル_課金名称.Text = Me.mData.課金名称
                .lbl_タイトル_課金単位.Text = "【" & Me.mData._p課金単位.ToString & "】"
            End If
        End With
    End Sub
    ''' <summary>
    ''' Brings the list in line with mData after a save. With no selection the record was new, so a
    ''' copy is appended to mViewList and to both list controls and selected. Otherwise the selected
    ''' row and its mViewList entry are overwritten.
    ''' </summary>
    Public Overrides Sub bc保存成功()
        Dim index As Integer
        Dim w_Data作成 As cデータ_登録_有料サービス
        With クライアントForm
            If -1 = .lst有料サービス.ListIndex Then
                ' A separate copy is stored so later edits to mData do not change the list entry.
                w_Data作成 = New cデータ_登録_有料サービス
                w_Data作成.Clone(Me.mData)
                index = UBound(Me.mViewList) + 1
                ReDim Preserve Me.mViewList(index)
                Me.mViewList(index) = w_Data作成
                .lst有料サービス.ListAdd(editLine(Me.mData))
                .lst有料サービス.MyGradSelectList1.ListAdd(editLine(Me.mData))
                .lst有料サービス.ListIndex = .lst有料サービス.Items.Count - 1
                .lst有料サービス.MyGradSelectList1.Refresh()
            Else
                Me.mViewList(.lst有料サービス.ListIndex).Clone(Me.mData)
                .lst有料サービス.ListUpd(editLine(Me.mData), .lst有料サービス.ListIndex)
                .lst有料サービス.MyGradSelectList1.Refresh()
            End If
            .lbl件数.Text = Format(Me.mViewList.Length, "##0") & " 件"
        End With
    End Sub
    ''' <summary>
    ''' Clears the flags that belong to the other billing units, so a record keeps only the option
    ''' of its own unit. For example, a monthly record drops the daily copy flag and the print flag.
    ''' </summary>
    Public Overrides Function InvokeScreen2Data() As Boolean
        If Not MyBase.InvokeScreen2Data() Then Return False
        With Me.クライアントForm
            If Me.mData._p課金単位 = cデータ_登録_有料サービスBase.en課金単位.月単位 Then
                Me.mData.日単位の翌月以降への一括複写対象とする = False
                Me.mData.回数を印刷しない = False
            ElseIf Me.mData._p課金単位 = cデータ_登録_有料サービスBase.en課金単位.日単位 Then
                Me.mData.前月から複写の対象とする = False
                Me.mData.回数を印刷しない = False
            ElseIf Me.mData._p課金単位 = cデータ_登録_有料サービスBase.en課金単位.随時 Then
                Me.mData.前月から複写の対象とする = False
                Me.mData.日単位の翌月以降への一括複写対象とする = False
            End If

            ' An empty month-end price box stores Integer.MinValue in place of the value the base
            ' read from the screen.
            If "" = .MyNumeric1.Text Then
                Me.mData.月単位_月末が28日のときの金額 = Integer.MinValue
            End If
            If "" = .MyNumeric2.Text Then
                Me.mData.月単位_月末が29日のときの金額 = Integer.MinValue
            End If
            If "" = .MyNumeric3.Text Then
                Me.mData.月単位_月末が30日のときの金額 = Integer.MinValue
            End If
            If "" = .MyNumeric4.Text Then
                Me.mData.月単位_月末が31日のときの金額 = Integer.MinValue
            End If

        End With

        Return True
    End Function
    ''' <summary>
    ''' Remembers the saved code so the next list rebuild reselects this record.
    ''' </summary>
    Public Overrides Function InvokeSaveData(ByVal isNew As Boolean) As Boolean
        Dim w_Ret As Boolean = MyBase.InvokeSaveData(isNew)
        If w_Ret Then
            mクリック直前の内部キー値 = Me.mData.課金コード
        End If
        Return w_Ret
    End Function

    ''' <summary>
    ''' Refuses to delete a service code that still has rows in the residential service allocation
    ''' table; only a count of zero lets the base delete run.
    ''' </summary>
    Public Overrides Function InvokeDeleteData() As Boolean
        '居住登録の場合、削除できるかを判断しないといけない
        Dim w_DbAdo As cAdo
        w_DbAdo = fc.AdoObj_Seq
        Dim w_Digits As Integer
        With w_DbAdo
            w_Digits = .GetRs_SelectCount("T_実績管理_居住サービス割当", String.Format("[課金コード] = '{0}'", Replace(Me.mData.課金コード, "'", "''")), "", False)
            If 0 < w_Digits Then
                MsgBox("この有料サービスは、使用中です。削除できません。")
                Return False
            End If
        End With
        ' After a successful delete the screen goes back to its idle state and the remembered
        ' selection is dropped, so the next rebuild selects nothing.
        Dim w_Ret As Boolean = MyBase.InvokeDeleteData
        If w_Ret Then
            クライアントForm_Myプログラム開始()
            mクリック直前の内部キー値 = ""
            mクリック直前のリスト行頭Index = -1
        End If

        Return w_Ret
    End Function

    ''' <summary>
    ''' After the base sets up a new entry, the first radio is selected and a default service type
    ''' is chosen.
    ''' </summary>
    Public Overrides Sub Click_新規ボタン(ByVal sender As Object, ByVal e As System.EventArgs)

        MyBase.Click_新規ボタン(sender, e)
        If Me.クライアントForm.txt課金コード.Enabled Then Me.クライアントForm.txt課金コード.Focus()

        Me.クライアントForm.RadioButton1.Checked = True
        ' In residential mode the combo item with key 5 is chosen.
        If fc.Is居住モード Then
            Dim w_co As FCLib.cComboData
            For Each w_co In Me.クライアントForm.ComboBox1.Items
                If 5 = fc.ToInt(w_co.内部キー, False) Then
                    Me.クライアントForm.ComboBox1.SelectedItem = w_co
                    Exit For
                End If
            Next
        End If


        If fc.Is居住モード Then
        ElseIf 2 = Me.クライアントForm.ComboBox1.Items.Count Then
            Me.クライアントForm.ComboBox1.SelectedIndex = 1
        ElseIf fc.Is高齢者住宅版_認証済み Then
            If 3 = Me.クライアントForm.ComboBox1.Items.Count Then
                Me.クライアントForm.ComboBox1.SelectedIndex = 2
            End If
        End If
    End Sub
    ''' <summary>
    ''' Clears the remembered selection and the top row before restarting the screen, so the rebuilt
    ''' list comes up with nothing selected.
    ''' </summary>
    Public Overrides Function InvokeClearData() As Boolean
        mクリック直前の内部キー値 = ""
        mクリック直前のリスト行頭Index = -1
        クライアントForm_Myプログラム開始()
    End Function
    ''' <summary>
    ''' Code of the record last clicked or saved, matched against rows in List2MySelectList to
    ''' restore the selection.
    ''' </summary>
    Private mクリック直前の内部キー値 As String = ""
    Private mクリック直前のリスト行頭Index As Integer
    '他のカテゴリに切り替えのために、保存した時/否に対応
    Public Overrides Sub bcカテゴリ別共通リスト_Refresh()
        MyBase.bcカテゴリ別共通リスト_Refresh()
        Notifyカテゴリ別共通リスト_Refresh()
    End Sub

    Private mIs画面切替え直前 As Boolean
    ''' <summary>
    ''' 画面切替え直前 is raised only while the base decides whether the screen may be left.
    ''' </summary>
    Public Overrides Sub カテゴリ別共通リスト_Clicking(ByRef isCancel As Boolean)
        Me.mIs画面切替え直前 = True
        Call MyBase.カテゴリ別共通リスト_Clicking(isCancel)
        Me.mIs画面切替え直前 = False
    End Sub

    ''' <summary>
    ''' Left empty, so a click on the shared category list loads nothing on this screen.
    ''' </summary>
    Public Overrides Sub カテゴリ別共通リスト_Click(ByVal PK_Riyosya As String)

    End Sub

    ''' <summary>
    ''' Before the selection moves, the base may cancel or handle unsaved changes. If the save
    ''' status is normal and a row is selected, that row is redrawn from mData through bc保存成功.
    ''' </summary>
    Private Sub クライアントForm_lst有料サービスClicking(ByVal sender As MyButton, ByRef isCancel As Boolean, ByRef obj As FCLib.cComboData)
        With クライアントForm
            Me.mIs画面切替え直前 = True
            Call MyBase.カテゴリ別共通リスト_Clicking(isCancel)
            Me.mIs画面切替え直前 = False
            If Me.mClick保存ボタン_ステータス = en.保存ボタン_ステータス.通常 AndAlso 0 <= .lst有料サービス.ListIndex Then
                Me.bc保存成功()
            End If
            .lst有料サービス.Refresh()
        End With


    End Sub
    ''' <summary>
    ''' Skipped while data is being written to the screen, so selection changes made during that
    ''' step do not reload it. Otherwise it loads the clicked record, shows it, remembers its code,
    ''' fills the header, enables the controls and updates the move buttons.
    ''' </summary>
    Private Sub クライアントForm_lst有料サービスClick(ByVal Index As Integer, ByRef obj As FCLib.cComboData)
        If Me.IsData2Screen処理中 Then
            Exit Sub
        End If
        With クライアントForm
            Me.InvokeLoadData()
            Me.InvokeData2Screen()
            mクリック直前の内部キー値 = Me.mData.課金コード
            Me.bcShow利用者パネル(mクリック直前の内部キー値)
            Me.初期状態_コントロール全有効化(True, Nothing)
            Me.set上へ_下へボタン()
        End With
    End Sub


End Class
