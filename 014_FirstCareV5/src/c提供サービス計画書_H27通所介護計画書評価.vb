' Runs the evaluation screen for an H27 day-care (通所介護) plan, reading and writing the same plan
' data as the plan screen. InvokeMakeList lists the selected user's plans, newest plan number
' first. Choosing one loads mData, and InvokeData2Screen copies the long- and short-term goal
' results and the selected service-content row into radio buttons and text boxes. A multi-row
' manager shows the service-content rows and raises RowSelected, which Row_Clicked_評価List handles
' to reload the row editor. Edits return to mData through Event_DispLineValue2Data and
' InvokeScreen2Data. The shared 提供内容評価行_選択番号 is a 1-based row number where 0 means no row, so row
' n is list index n − 1.
Option Strict Off

Imports FCLib
''' <summary> 通所介護計画書画面クラス </summary>
Public Class c提供サービス計画書_H27通所介護計画書評価
    Inherits FirstCareV5.Abstract画面_基本_H27通書介護計画書関連

#Region "コンストラクタ"
    ''' <summary> 画面クラスコンストラクタ </summary>
    Sub New()
        クライアントForm = New f提供サービス計画書_H27通所介護計画書評価
        ' The ignore list holds exactly one control, the page-switch button bar, so that bar is
        ' not treated like the form's data-entry controls.
        ReDim m無視するコントロール(0)
        m無視するコントロール(0) = Me.クライアントForm.My提供サービス_H27計画書ページ切り替えボタン1

        ' Handlers are attached before the multi-row manager exists, because AddHandler_Sub only
        ' touches controls on クライアントForm. The manager's own events are wired further down, once it
        ' is constructed.
        AddHandler_Sub()

        'クラスの処理の為の初期化
        c提供サービス計画書_H27機能訓練計画書.IsMakeDialog = False
        ' Clears the dialog flags that live on the function-training plan screens, so nothing
        ' opened there carries over into this screen.
        c提供サービス計画書_H27機能訓練計画書評価.IsMake評価Dialog = False
        ' Publishes this form on Run and marks it as loaded, for code that reaches the active
        ' screen through Run.
        Run.クライアントForm = Me.クライアントForm
        Run.クライアントFormLoadCompeted = True
        '------------------------------------------------------------------------------------------------------------------------------------------------

        '基本情報コントロール一覧作成
        Dim colBasic As List(Of cItemData) = MyBase.CreateControlList() '基本情報コントロール一覧作成

        'コントロールに履歴格納する項目名を設定
        mBrivariaModule.SetContextMenu(DB_TBL_NAME_FUND, colBasic, "")

        'データクラスの生成
        mData = New cデータ_提供サービス計画書_H27通所介護計画書(colBasic, DB_TBL_NAME_FUND)
#Region "計画書評価情報"
        ' The manager builds the service-content rows inside panel提供内容評価 and tableLayoutH27方針評価,
        ' using the given row creator for each row. It holds no data until SetTargetDataLists
        ' hands it mData's lists.
        myMultiRowControlsManager_提供内容評価 = New H27通所介護計画書_提供内容_評価_MultiRowControlsManager( _
             Me.クライアントForm.panel提供内容評価, _
             Me.クライアントForm.tableLayoutH27方針評価, _
             New MultiRowCreaterH27通書介護計画書_提供内容_評価_行())
        ' Any text edit inside a row marks the screen as changed, through the same handler the
        ' fixed controls use.
        AddHandler myMultiRowControlsManager_提供内容評価.TextChanged, AddressOf Event_値変更
        ' Keeps the row-count label in step whenever rows are added or removed.
        AddHandler myMultiRowControlsManager_提供内容評価.RowCountChanged, AddressOf myMultiRowControlsManager_RowCountChanged
        ' A click on a row makes that row the one edited by the radio buttons and tb提供内容評価 below
        ' the grid.
        AddHandler myMultiRowControlsManager_提供内容評価.RowSelected, AddressOf Row_Clicked_評価List
#End Region

        ' Format pattern for finding a record by key. For example, key "K1" becomes [PK_通所介護計画書] =
        ' 'K1'.
        mFindKey = "[PK_通所介護計画書] = '{0}'"
        ' Starts on the plan index last chosen on the plan screen, so both screens open the same
        ' plan. クライアントForm_DataListSelected writes the index back.
        mSelIndex = c提供サービス計画書_H27通所介護計画書.通所介護計画書ComboLastSelectedIndex


        ' Keeps this screen's page button highlighted, and ignores a double-click on it while it
        ' is the active page.
        With クライアントForm
            With .My提供サービス_H27計画書ページ切り替えボタン1
                .btn通所介護計画書評価._MyIs選択状態 = True             '常時着色（計画書別）
                .btn通所介護計画書評価._MyIs選択中ダブルクリック不可 = True
            End With
        End With

        '------------------------------------------------------------------------------------------
        '　計画担当者項目値の設定
        '------------------------------------------------------------------------------------------
        クライアントForm.MyHcmb通所介護共同評価者._Myデータ読込み(クライアントForm.MyHcmb通所介護共同評価者._Myヒストリ項目名)

        クライアントForm.ToolTip1.SetToolTip(クライアントForm.tb実施後の変化, ToolTipStr)
        クライアントForm.ToolTip1.SetToolTip(クライアントForm.tb提供内容評価, ToolTipStr)

        クライアントForm.tb提供内容評価.ContextMenuStrip = New cMyContextMenu(DB_TBL_NAME_PROVIDE, "評価_効果満足度", "", Nothing, Nothing)
    End Sub

#End Region

    ''' <summary>
    ''' Drops the form reference so the base class can release the screen.
    ''' </summary>
    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub
    Public Overrides ReadOnly Property 画面_DataSelectList() As System.Windows.Forms.ComboBox
        Get
            Return Me.クライアントForm.cmb通所介護計画書
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_クライアントForm() As System.Windows.Forms.Form
        Get
            Return クライアントForm
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_利用者パネル As My利用者パネル
        Get
            Return Me.クライアントForm.My利用者パネル1
        End Get
    End Property

    Public Overrides Sub クライアントForm_Myプログラム開始()
        MyBase.クライアントForm_Myプログラム開始()
    End Sub

    Protected Overrides Function Createデータ_基本インスタンス() As cデータ_基本
        Return New cデータ_提供サービス計画書_H27通所介護計画書()
    End Function

    Public Overrides Sub InvokeMakeList(Optional ByVal findStr As String = "", Optional ByVal key1 As String = "", Optional ByVal key2 As String = "", Optional ByVal key3 As String = "", Optional ByVal key4 As String = "", Optional ByVal orderStr As String = "")
        ' Builds the plan list from the fund table for the selected user only, with the highest
        ' 計画書番号 first. The base is then called with empty arguments, after mViewList is already
        ' filled.
        mViewList = MakeListOfNew(DB_TBL_NAME_FUND, String.Format("[FK_利用者] = '{0}'", mFirstCare_共通情報.Selected利用者Key), "[計画書番号] desc")
        MyBase.InvokeMakeList("", "", "", "", "", "")
    End Sub

    Public Overrides Function InvokeMakeListData(ByVal d As cデータ_基本) As cComboData
        Dim data As cデータ_提供サービス計画書_H27通所介護計画書 = CType(d, cデータ_提供サービス計画書_H27通所介護計画書)
        ' The display text pads the plan number to two digits with "0#": 5 becomes "No.05" and 12
        ' becomes "No.12". The Japanese-era creation date follows. The combo value is the plan
        ' key.
        Return New cComboData("No." & Format(data.計画書番号, "0#") & " " & fc.d日付関係.和暦YMD(data.作成日, False), data.PK_通所介護計画書)
    End Function

#Region "private メンバー変数/定数"
    Private WithEvents クライアントForm As f提供サービス計画書_H27通所介護計画書評価

    ''' <summary>
    ''' The three table names share one H27 day-care plan: basic data, usage, and service-content
    ''' rows. Only the fund and provide tables are referenced in this class.
    ''' </summary>
    Public Const DB_TBL_NAME_FUND As String = "T_サービス計画_提供_通所介護計画書H27_01_基本"
    Public Const DB_TBL_NAME_USE As String = "T_サービス計画_提供_通所介護計画書H27_02_利用"
    Public Const DB_TBL_NAME_PROVIDE As String = "T_サービス計画_提供_通所介護計画書H27_03_サービス提供内容"

    Private mData As cデータ_提供サービス計画書_H27通所介護計画書
    Private myMultiRowControlsManager_提供内容評価 As H27通所介護計画書_提供内容_評価_MultiRowControlsManager

    Private Const ToolTipStr As String = "・複数行入力可" + vbCrLf + _
                                         "・右クリックで「履歴」「文例」等表示"

    ''' <summary> 評価 行選択番号</summary>
    Public Shared Property 提供内容評価行_選択番号() As Integer = 0
#End Region

#Region "基本情報コントロール出力用後処理"
    Private m印刷処理クラス As c提供サービス計画書_印刷_H27通所介護
    ''' <summary> データクラスをセット/ゲットする事により、データベースとの連携を実現</summary>
    ''' <remarks></remarks>
    Public Overrides ReadOnly Property PropData() As cデータ_基本
        Get
            Return mData
        End Get
    End Property

    ''' <summary>DataList選択時処理</summary>
    ''' <param name="sender"></param><param name="e"></param>
    Public Overrides Sub クライアントForm_DataListSelected(ByVal sender As Object, ByVal e As System.EventArgs)
        MyBase.クライアントForm_DataListSelected(sender, e)
        ' Saves the chosen index on the plan screen's shared field, so the plan screen opens on
        ' the same plan later.
        c提供サービス計画書_H27通所介護計画書.通所介護計画書ComboLastSelectedIndex = クライアントForm.cmb通所介護計画書.SelectedIndex
    End Sub

    Protected Overrides Sub Create印刷処理クラスインスタンス()
        'H27通所介護計画書　サービス提供内容にデータをセット
        mData = SetPrintData_通所介護(mData)

        ' mData is first passed through SetPrintData_通所介護, which fills in the service-content data
        ' for printing. The result becomes the print data, along with the user key, the plan combo
        ' text as label, and the title of the evaluation document.
        m印刷処理クラス = New c提供サービス計画書_印刷_H27通所介護(クライアントForm, mFirstCare_共通情報.Selected利用者Key, mData, _
                                                                     en.サービス種類.通所介護, 0, クライアントForm.cmb通所介護計画書.Text, "通所介護サービス計画評価書", _
                                                                      True)
    End Sub

    Protected Overrides ReadOnly Property 印刷処理クラス() As FirstCareV5.I印刷_計画書系_基本
        Get
            Return m印刷処理クラス
        End Get
    End Property

    Protected Overrides Sub 印刷処理クラス_ダイアログLoad(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary> 基本の留守した上で自身のサブルーチン呼び出し </summary>
    ''' <remarks></remarks>
    Public Overrides Sub AddHandler_Sub()
        ' The base handlers are attached first. The lines below add this screen's own controls.
        MyBase.AddHandler_Sub()

        With クライアントForm
            AddHandler .My提供サービス_H27計画書ページ切り替えボタン1._MyButtonsClicking, AddressOf クライアントForm_ページ切り替えボタンClicking
            AddHandler .MyHcmb通所介護共同評価者._MyTextChanged, AddressOf Event_値変更
            AddHandler .SMyDate再評価日._MyTextChanged, AddressOf Event_値変更

            AddHandler .tb実施後の変化.TextChanged, AddressOf Event_値変更

            ' Each change to a goal radio or row radio marks the data as changed.
            AddHandler .rdo長期達成.CheckedChanged, AddressOf Event_値変更
            AddHandler .rdo長期一部.CheckedChanged, AddressOf Event_値変更
            AddHandler .rdo長期未達成.CheckedChanged, AddressOf Event_値変更
            AddHandler .rdo短期達成.CheckedChanged, AddressOf Event_値変更
            AddHandler .rdo短期一部.CheckedChanged, AddressOf Event_値変更
            AddHandler .rdo短期未達成.CheckedChanged, AddressOf Event_値変更

            AddHandler .rdo実施.CheckedChanged, AddressOf Event_値変更
            AddHandler .rdo実施一部.CheckedChanged, AddressOf Event_値変更
            AddHandler .rdo未実施.CheckedChanged, AddressOf Event_値変更
            AddHandler .rdo達成.CheckedChanged, AddressOf Event_値変更
            AddHandler .rdo達成一部.CheckedChanged, AddressOf Event_値変更
            AddHandler .rdo未達成.CheckedChanged, AddressOf Event_値変更
            AddHandler .tb提供内容評価.TextChanged, AddressOf Event_値変更

            ' Row controls also write straight into the selected row's data on every change. rdo実施
            ' is attached twice here, and Row_Clicked_評価List removes and re-adds it twice, so the
            ' counts must stay matched when this list is edited.
            AddHandler .rdo実施.CheckedChanged, AddressOf Event_DispLineValue2Data
            AddHandler .rdo実施.CheckedChanged, AddressOf Event_DispLineValue2Data
            AddHandler .rdo実施一部.CheckedChanged, AddressOf Event_DispLineValue2Data
            AddHandler .rdo未実施.CheckedChanged, AddressOf Event_DispLineValue2Data
            AddHandler .rdo達成.CheckedChanged, AddressOf Event_DispLineValue2Data
            AddHandler .rdo達成一部.CheckedChanged, AddressOf Event_DispLineValue2Data
            AddHandler .rdo未達成.CheckedChanged, AddressOf Event_DispLineValue2Data
            AddHandler .tb提供内容評価.TextChanged, AddressOf Event_DispLineValue2Data

            ' Click handlers let the user uncheck a radio with Shift, so a group can return to "no
            ' answer".
            AddHandler .rdo長期達成.Click, AddressOf Event_RadioButtonCheckedClear
            AddHandler .rdo長期一部.Click, AddressOf Event_RadioButtonCheckedClear
            AddHandler .rdo長期未達成.Click, AddressOf Event_RadioButtonCheckedClear
            AddHandler .rdo短期達成.Click, AddressOf Event_RadioButtonCheckedClear
            AddHandler .rdo短期一部.Click, AddressOf Event_RadioButtonCheckedClear
            AddHandler .rdo短期未達成.Click, AddressOf Event_RadioButtonCheckedClear

            AddHandler .rdo実施.Click, AddressOf Event_RadioButtonCheckedClear
            AddHandler .rdo実施一部.Click, AddressOf Event_RadioButtonCheckedClear
            AddHandler .rdo未実施.Click, AddressOf Event_RadioButtonCheckedClear
            AddHandler .rdo達成.Click, AddressOf Event_RadioButtonCheckedClear
            AddHandler .rdo達成一部.Click, AddressOf Event_RadioButtonCheckedClear
            AddHandler .rdo未達成.Click, AddressOf Event_RadioButtonCheckedClear

            ' The goal text boxes only display goal text from the plan. InvokeScreen2Data never
            ' reads them back, and focusing them hides the caret.
            AddHandler .tb長期目標.GotFocus, AddressOf _MyGotFocus_tb長期目標
            AddHandler .tb短期目標.GotFocus, AddressOf _MyGotFocus_tb短期目標
        End With
    End Sub

    ''' <summary>データをセーブする前にデータをチェックする</summary>
    ''' <param name="isNew"></param>
    ''' <returns>OKの時TRUE</returns>
    ''' <remarks></remarks>
    Public Overrides Function IsDataOK(ByVal isNew As Boolean) As Boolean
        ' Only the re-evaluation date is required, whatever isNew says. With no date, the user is
        ' told, focus moves to the date control, and the save stops.
        If IsNullDate(mData.再評価日) Then
            MsgBox("「評価日」を指定してください。")
            Me.クライアントForm.SMyDate再評価日.Focus()
            Return False
        End If

        Return True
    End Function

    ''' <summary>ページクリック時</summary>
    Private Sub クライアントForm_ページ切り替えボタンClicking(ByVal sender As MyButton, ByRef isCancel As Boolean)

        ' b is whatever the shared category-list routine leaves after the call. It becomes the
        ' page bar's change flag, and isCancel is not set here.
        Dim b As Boolean
        カテゴリ別共通リスト_Clicking(b)
        Me.クライアントForm.My提供サービス_H27計画書ページ切り替えボタン1.変更フラグ = b

    End Sub
#End Region

#Region "コンボボックス関連"
    ''' <summary>Combo 初期化時、形式に合わせたデータの配置（T_extensions）</summary>
    ''' <param name="combo"></param>
    ''' <remarks></remarks>
    Public Overrides Sub bcInitCombo(ByVal combo As ComboBox)
        ' The base fills the combo first. The code below only changes combos whose Tag names an
        ' evaluator.
        MyBase.bcInitCombo(combo)
        ' A combo without a Tag has no format to follow, so the base result stays as it is.
        If combo Is Nothing OrElse combo.Tag Is Nothing Then Exit Sub
        'MyBase.bcInitCombo内でSetComboデータ内で変更できない場合対応

        Dim strTag As String = CStr(combo.Tag)
        'detailStr は combo入力されたデータをtagの文字列で分割しDB向けに１項目にまとめる際に使用。
        Dim comboName As String = combo.Name
        Dim detailStr() As String = Nothing

        With combo

            Select Case True
                ' InStr returns a 1-based position, or 0 when the text is absent, so any Tag
                ' containing 評価者 matches.
                Case 0 < InStr(strTag, "評価者")
                    .Items.Clear()
                    For Each d As cデータ_ログイン In mCashManager.mSyokuinJoho
                        ' Only staff marked valid are offered, shown as family name and given name
                        ' with the staff code as value. Empty entries in the cache are skipped.
                        If d IsNot Nothing AndAlso d.IsYuko Then
                            .Items.Add(New cComboData(d.Sei & " " & d.Mei, d.SyokuinCode))
                        End If
                    Next
            End Select

        End With
    End Sub

#End Region

#Region "消去・表示処理"
    ''' <summary> 画面クリア </summary>
    ''' <remarks>DB読込み前クリアしないとデータ残る</remarks>
    Public Overrides Function InvokeClearData() As Boolean
        ' A cleared plan has no rows, so no row stays selected.
        c提供サービス計画書_H27通所介護計画書評価.提供内容評価行_選択番号 = 0
        ' With no row selected, the row editor's radios and text box are cleared and disabled
        ' until a row is clicked.
        With クライアントForm
            .tb長期目標.Text = ""
            .tb短期目標.Text = ""

            .rdo長期達成.Checked = False
            .rdo長期一部.Checked = False
            .rdo長期未達成.Checked = False
            .rdo短期達成.Checked = False
            .rdo短期一部.Checked = False
            .rdo短期未達成.Checked = False

            .rdo実施.Checked = False
            .rdo実施.Enabled = False
            .rdo実施一部.Checked = False
            .rdo実施一部.Enabled = False
            .rdo未実施.Checked = False
            .rdo未実施.Enabled = False
            .rdo達成.Checked = False
            .rdo達成.Enabled = False
            .rdo達成一部.Checked = False
            .rdo達成一部.Enabled = False
            .rdo未達成.Checked = False
            .rdo未達成.Enabled = False
            .tb提供内容評価.Text = ""
            .tb提供内容評価.Enabled = False

            ' Empties the multi-row table itself. The count label is reset by hand on the next
            ' lines.
            myMultiRowControlsManager_提供内容評価.initTableLayout()

            .lbl提供内容件数.Text = "0 件"

            .SMyDate再評価日._My日付 = Nothing

            .tb実施後の変化.Text = ""
        End With

        ' The base clear runs last, after this screen's own controls are empty.
        Return MyBase.InvokeClearData()
    End Function

    ''' <summary> 画面表示 </summary>
    ''' <remarks>データリストを表示する内容に置き換える</remarks>
    Public Overrides Sub InvokeData2Screen()

        With クライアントForm
            ' An empty evaluator defaults to the signed-in user's name. The "admin" login,
            ' compared in lower case, is left empty so it is never stored as evaluator.
            If mData.評価者 = "" Then
                'サインイン情報
                If LCase(PropRes.LoginUserId) = "admin" Then
                    mData.評価者 = ""
                Else
                    mData.評価者 = PropRes.LoginUserName
                End If

            End If

            .cmb評価者.Text = mData.評価者
            .MyHcmb通所介護共同評価者._Myデータ取得または設定 = mData.共同評価者
            .tb長期目標.Text = mData.利用目標データ.長期目標_内容
            .tb短期目標.Text = mData.利用目標データ.短期目標_内容

            ' Stored results map to radios: "達成", "一部" and "未達" check one radio. Any other value,
            ' including "", leaves all three unchecked.
            Select Case mData.利用目標データ.長期目標_目標達成度   '長期・短期
                Case "達成" : .rdo長期達成.Checked = True
                Case "一部" : .rdo長期一部.Checked = True
                Case "未達" : .rdo長期未達成.Checked = True
                Case Else : .rdo長期達成.Checked = False : .rdo長期一部.Checked = False : .rdo長期未達成.Checked = False
            End Select

            ' A goal with no text can't be rated, so its radios are disabled and unchecked even if
            ' a stored result checked one just above.
            If mData.利用目標データ.長期目標_内容 = "" Then
                .rdo長期達成.Enabled = False
                .rdo長期一部.Enabled = False
                .rdo長期未達成.Enabled = False
                .rdo長期達成.Checked = False
                .rdo長期一部.Checked = False
                .rdo長期未達成.Checked = False
            Else
                .rdo長期達成.Enabled = True
                .rdo長期一部.Enabled = True
                .rdo長期未達成.Enabled = True
            End If

            Select Case mData.利用目標データ.短期目標_目標達成度   '短期
                Case "達成" : .rdo短期達成.Checked = True
                Case "一部" : .rdo短期一部.Checked = True
                Case "未達" : .rdo短期未達成.Checked = True
                Case Else : .rdo短期達成.Checked = False : .rdo短期一部.Checked = False : .rdo短期未達成.Checked = False
            End Select

            If mData.利用目標データ.短期目標_内容 = "" Then
                .rdo短期達成.Enabled = False
                .rdo短期一部.Enabled = False
                .rdo短期未達成.Enabled = False
                .rdo短期達成.Checked = False
                .rdo短期一部.Checked = False
                .rdo短期未達成.Checked = False
            Else
                .rdo短期達成.Enabled = True
                .rdo短期一部.Enabled = True
                .rdo短期未達成.Enabled = True
            End If

            ' Row controls load only when a row is selected. For example, number 3 reads list
            ' index 2, and 0 disables them.
            If c提供サービス計画書_H27通所介護計画書評価.提供内容評価行_選択番号 = 0 Then
                .rdo実施.Checked = False : .rdo実施.Enabled = False
                .rdo実施一部.Checked = False : .rdo実施一部.Enabled = False
                .rdo未実施.Checked = False : .rdo未実施.Enabled = False
                .rdo達成.Checked = False : .rdo達成.Enabled = False
                .rdo達成一部.Checked = False : .rdo達成一部.Enabled = False
                .rdo未達成.Checked = False : .rdo未達成.Enabled = False
                .tb提供内容評価.Text = "" : .tb提供内容評価.Enabled = False
            Else
                .rdo実施.Enabled = True
                .rdo実施一部.Enabled = True
                .rdo未実施.Enabled = True
                .rdo達成.Enabled = True
                .rdo達成一部.Enabled = True
                .rdo未達成.Enabled = True
                .tb提供内容評価.Enabled = True
                ' Row radios use "実施"/"一部"/"未実施" for implementation and "達成"/"一部"/"未達成" for
                ' achievement. Both spell "not done" differently from the goal radios' "未達".
                Select Case mData.mListデータ_提供内容(c提供サービス計画書_H27通所介護計画書評価.提供内容評価行_選択番号 - 1).評価_実施       '計画目標(FlexCell)実施状況
                    Case "実施" : .rdo実施.Checked = True
                    Case "一部" : .rdo実施一部.Checked = True
                    Case "未実施" : .rdo未実施.Checked = True
                    Case Else : .rdo実施.Checked = False : .rdo実施一部.Checked = False : .rdo未実施.Checked = False
                End Select
                Select Case mData.mListデータ_提供内容(c提供サービス計画書_H27通所介護計画書評価.提供内容評価行_選択番号 - 1).評価_達成     '計画目標(FlexCell)達成度
                    Case "達成" : .rdo達成.Checked = True
                    Case "一部" : .rdo達成一部.Checked = True
                    Case "未達成" : .rdo未達成.Checked = True
                    Case Else : .rdo達成.Checked = False : .rdo達成一部.Checked = False : .rdo未達成.Checked = False
                End Select
                .tb提供内容評価.Text = mData.mListデータ_提供内容(c提供サービス計画書_H27通所介護計画書評価.提供内容評価行_選択番号 - 1).評価_効果満足度
            End If

            .SMyDate再評価日._My日付 = mData.再評価日

            .tb実施後の変化.Text = mData.実施後の変化

        End With

        ' The base display runs before the manager gets the lists. The rows are then drawn from
        ' mData's current and deleted lists, with the selected row passed in.
        MyBase.InvokeData2Screen()

        myMultiRowControlsManager_提供内容評価.SetTargetDataLists( _
           mData.mListデータ_提供内容, mData.mList削除データ_提供内容)
        myMultiRowControlsManager_提供内容評価.Data2Screen(_提供内容評価行_選択番号)

    End Sub

    ''' <summary> 画面保存 </summary>
    ''' <remarks>表示したデータに必要書面を書き込む</remarks>
    Public Overrides Function InvokeScreen2Data() As Boolean
        ' The manager is pointed at mData's lists again before saving, in case mData changed since
        ' the last display.
        myMultiRowControlsManager_提供内容評価.SetTargetDataLists( _
           mData.mListデータ_提供内容, mData.mList削除データ_提供内容)
        With クライアントForm
            '　目標情報  
            mData.利用目標データ.PK_通所介護計画書 = mData.PK_通所介護計画書
            ' Stores the co-evaluator value and then calls its history save with an empty
            ' argument.
            mData.共同評価者 = .MyHcmb通所介護共同評価者._Myデータ取得または設定 : .MyHcmb通所介護共同評価者._Myデータ保存("")
            ' Each group stores the Text of its checked radio, or "" when none is checked. A
            ' Shift-cleared group therefore saves as empty.
            If .rdo長期達成.Checked Then
                mData.利用目標データ.長期目標_目標達成度 = .rdo長期達成.Text
            ElseIf .rdo長期一部.Checked Then
                mData.利用目標データ.長期目標_目標達成度 = .rdo長期一部.Text
            ElseIf .rdo長期未達成.Checked Then
                mData.利用目標データ.長期目標_目標達成度 = .rdo長期未達成.Text
            Else
                mData.利用目標データ.長期目標_目標達成度 = ""
            End If

            If .rdo短期達成.Checked Then
                mData.利用目標データ.短期目標_目標達成度 = .rdo短期達成.Text
            ElseIf .rdo短期一部.Checked Then
                mData.利用目標データ.短期目標_目標達成度 = .rdo短期一部.Text
            ElseIf .rdo短期未達成.Checked Then
                mData.利用目標データ.短期目標_目標達成度 = .rdo短期未達成.Text
            Else
                mData.利用目標データ.短期目標_目標達成度 = ""
            End If

            ' Row results are written only while a row is selected. The comment text is encoded
            ' with EncodeChar before it is stored.
            If c提供サービス計画書_H27通所介護計画書評価.提供内容評価行_選択番号 > 0 Then
                If .rdo実施.Checked Then
                    mData.mListデータ_提供内容(c提供サービス計画書_H27通所介護計画書評価.提供内容評価行_選択番号 - 1).評価_実施 = .rdo実施.Text
                ElseIf .rdo実施一部.Checked Then
                    mData.mListデータ_提供内容(c提供サービス計画書_H27通所介護計画書評価.提供内容評価行_選択番号 - 1).評価_実施 = .rdo実施一部.Text
                ElseIf .rdo未実施.Checked Then
                    mData.mListデータ_提供内容(c提供サービス計画書_H27通所介護計画書評価.提供内容評価行_選択番号 - 1).評価_実施 = .rdo未実施.Text
                Else
                    mData.mListデータ_提供内容(c提供サービス計画書_H27通所介護計画書評価.提供内容評価行_選択番号 - 1).評価_実施 = ""
                End If

                If .rdo達成.Checked Then
                    mData.mListデータ_提供内容(c提供サービス計画書_H27通所介護計画書評価.提供内容評価行_選択番号 - 1).評価_達成 = .rdo達成.Text
                ElseIf .rdo達成一部.Checked Then
                    mData.mListデータ_提供内容(c提供サービス計画書_H27通所介護計画書評価.提供内容評価行_選択番号 - 1).評価_達成 = .rdo達成一部.Text
                ElseIf .rdo未達成.Checked Then
                    mData.mListデータ_提供内容(c提供サービス計画書_H27通所介護計画書評価.提供内容評価行_選択番号 - 1).評価_達成 = .rdo未達成.Text
                Else
                    mData.mListデータ_提供内容(c提供サービス計画書_H27通所介護計画書評価.提供内容評価行_選択番号 - 1).評価_達成 = ""
                End If

                mData.mListデータ_提供内容(c提供サービス計画書_H27通所介護計画書評価.提供内容評価行_選択番号 - 1).評価_効果満足度 = fc.s文字関係.EncodeChar(.tb提供内容評価.Text, True)
            End If

            mData.再評価日 = .SMyDate再評価日._My日付

            mData.実施後の変化 = .tb実施後の変化.Text

        End With

        ' The save succeeds only if the base save succeeds.
        If MyBase.InvokeScreen2Data() Then
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub Row_Clicked_評価List(ByVal sender As cデータ_基本, ByVal No As Integer)
        ' The row object from the manager replaces list element No − 1, so the list holds the
        ' instance the row shows.
        mData.mListデータ_提供内容(No - 1) = CType(sender, cデータ_提供サービス計画書_H27通所介護_サービス提供内容)
        _提供内容評価行_選択番号 = No

        ' Detaching the write-back handlers first stops the loading below from firing them.
        ' Without this, checking the first radio would write the new row using the old text box
        ' and radio state.
        RemoveHandler クライアントForm.rdo実施.CheckedChanged, AddressOf Event_DispLineValue2Data
        RemoveHandler クライアントForm.rdo実施.CheckedChanged, AddressOf Event_DispLineValue2Data
        RemoveHandler クライアントForm.rdo実施一部.CheckedChanged, AddressOf Event_DispLineValue2Data
        RemoveHandler クライアントForm.rdo未実施.CheckedChanged, AddressOf Event_DispLineValue2Data
        RemoveHandler クライアントForm.rdo達成.CheckedChanged, AddressOf Event_DispLineValue2Data
        RemoveHandler クライアントForm.rdo達成一部.CheckedChanged, AddressOf Event_DispLineValue2Data
        RemoveHandler クライアントForm.rdo未達成.CheckedChanged, AddressOf Event_DispLineValue2Data
        RemoveHandler クライアントForm.tb提供内容評価.TextChanged, AddressOf Event_DispLineValue2Data

        ' Captures the save button state before the controls change and hands it to the base
        ' redisplay below.
        Dim bol As Boolean = クライアントForm.btn保存.Enabled

        With クライアントForm
            If c提供サービス計画書_H27通所介護計画書評価.提供内容評価行_選択番号 = 0 Then
                .rdo実施.Checked = False : .rdo実施.Enabled = False
                .rdo実施一部.Checked = False : .rdo実施一部.Enabled = False
                .rdo未実施.Checked = False : .rdo未実施.Enabled = False
                .rdo達成.Checked = False : .rdo達成.Enabled = False
                .rdo達成一部.Checked = False : .rdo達成一部.Enabled = False
                .rdo未達成.Checked = False : .rdo未達成.Enabled = False
                .tb提供内容評価.Text = "" : .tb提供内容評価.Enabled = False
            Else
                .rdo実施.Enabled = True
                .rdo実施一部.Enabled = True
                .rdo未実施.Enabled = True
                .rdo達成.Enabled = True
                .rdo達成一部.Enabled = True
                .rdo未達成.Enabled = True
                .tb提供内容評価.Enabled = True
                Select Case mData.mListデータ_提供内容(c提供サービス計画書_H27通所介護計画書評価.提供内容評価行_選択番号 - 1).評価_実施     '計画目標(FlexCell)実施状況
                    Case "実施" : .rdo実施.Checked = True
                    Case "一部" : .rdo実施一部.Checked = True
                    Case "未実施" : .rdo未実施.Checked = True
                    Case Else : .rdo実施.Checked = False : .rdo実施一部.Checked = False : .rdo未実施.Checked = False
                End Select
                Select Case mData.mListデータ_提供内容(c提供サービス計画書_H27通所介護計画書評価.提供内容評価行_選択番号 - 1).評価_達成   '計画目標(FlexCell)達成度
                    Case "達成" : .rdo達成.Checked = True
                    Case "一部" : .rdo達成一部.Checked = True
                    Case "未達成" : .rdo未達成.Checked = True
                    Case Else : .rdo達成.Checked = False : .rdo達成一部.Checked = False : .rdo未達成.Checked = False
                End Select
                ' Row comment text is decoded with DecodeChar for display.
                .tb提供内容評価.Text = fc.s文字関係.DecodeChar(mData.mListデータ_提供内容(c提供サービス計画書_H27通所介護計画書評価.提供内容評価行_選択番号 - 1).評価_効果満足度, True)
            End If

            ' The header fields go from screen to mData before the base redisplay, so pending
            ' edits to evaluator, co-evaluator, date and change notes survive it.
            mData.評価者 = .cmb評価者.Text
            mData.共同評価者 = .MyHcmb通所介護共同評価者._Myデータ取得または設定
            mData.再評価日 = .SMyDate再評価日._My日付
            mData.実施後の変化 = .tb実施後の変化.Text

        End With

        MyBase.InvokeData2ScreenForH27評価(bol)


        ' Handlers are re-attached in the same count they were removed, including rdo実施 twice.
        AddHandler クライアントForm.rdo実施.CheckedChanged, AddressOf Event_DispLineValue2Data
        AddHandler クライアントForm.rdo実施.CheckedChanged, AddressOf Event_DispLineValue2Data
        AddHandler クライアントForm.rdo実施一部.CheckedChanged, AddressOf Event_DispLineValue2Data
        AddHandler クライアントForm.rdo未実施.CheckedChanged, AddressOf Event_DispLineValue2Data
        AddHandler クライアントForm.rdo達成.CheckedChanged, AddressOf Event_DispLineValue2Data
        AddHandler クライアントForm.rdo達成一部.CheckedChanged, AddressOf Event_DispLineValue2Data
        AddHandler クライアントForm.rdo未達成.CheckedChanged, AddressOf Event_DispLineValue2Data
        AddHandler クライアントForm.tb提供内容評価.TextChanged, AddressOf Event_DispLineValue2Data
    End Sub

    Private Sub myMultiRowControlsManager_RowCountChanged( _
       ByVal sender As Object, ByVal e As System.EventArgs)
        クライアントForm.lbl提供内容件数.Text = CStr(myMultiRowControlsManager_提供内容評価.RowCount) + " 件"
        Call row_select_changed(sender, e)
    End Sub

    Private Sub row_select_changed(ByVal sender As Object, ByVal e As EventArgs)

    End Sub

    ''' <summary>拡張画面の表示内容を対応するデータインスタンスに設定する。</summary>
    Private Sub Event_DispLineValue2Data(ByVal sender As Object, ByVal e As EventArgs)

        ' Does nothing until a row is chosen. Any number of 1 or more writes list element number −
        ' 1.
        If c提供サービス計画書_H27通所介護計画書評価.提供内容評価行_選択番号 < 1 Then Exit Sub
        With クライアントForm

            ' Copies the checked radio's Text into the selected row at once, or "" when none is
            ' checked. Rows keep their edits when the user moves between rows.
            If .rdo実施.Checked Then '計画目標(FlexCell)実施状況
                mData.mListデータ_提供内容(c提供サービス計画書_H27通所介護計画書評価.提供内容評価行_選択番号 - 1).評価_実施 = .rdo実施.Text
            ElseIf .rdo実施一部.Checked Then
                mData.mListデータ_提供内容(c提供サービス計画書_H27通所介護計画書評価.提供内容評価行_選択番号 - 1).評価_実施 = .rdo実施一部.Text
            ElseIf .rdo未実施.Checked Then
                mData.mListデータ_提供内容(c提供サービス計画書_H27通所介護計画書評価.提供内容評価行_選択番号 - 1).評価_実施 = .rdo未実施.Text
            Else
                mData.mListデータ_提供内容(c提供サービス計画書_H27通所介護計画書評価.提供内容評価行_選択番号 - 1).評価_実施 = ""
            End If

            If .rdo達成.Checked Then '計画目標(FlexCell)達成度
                mData.mListデータ_提供内容(c提供サービス計画書_H27通所介護計画書評価.提供内容評価行_選択番号 - 1).評価_達成 = .rdo達成.Text
            ElseIf .rdo達成一部.Checked Then
                mData.mListデータ_提供内容(c提供サービス計画書_H27通所介護計画書評価.提供内容評価行_選択番号 - 1).評価_達成 = .rdo達成一部.Text
            ElseIf .rdo未達成.Checked Then
                mData.mListデータ_提供内容(c提供サービス計画書_H27通所介護計画書評価.提供内容評価行_選択番号 - 1).評価_達成 = .rdo未達成.Text
            Else
                mData.mListデータ_提供内容(c提供サービス計画書_H27通所介護計画書評価.提供内容評価行_選択番号 - 1).評価_達成 = ""
            End If

            ' The text box content is passed through DecodeChar before it is stored in the row.
            mData.mListデータ_提供内容(c提供サービス計画書_H27通所介護計画書評価.提供内容評価行_選択番号 - 1).評価_効果満足度 = fc.s文字関係.DecodeChar(.tb提供内容評価.Text, True)
        End With


    End Sub
    Private Sub Event_RadioButtonCheckedClear(ByVal sender As Object, ByVal e As EventArgs)
        Dim rdo As RadioButton = CType(sender, RadioButton)
        ' Plain clicks keep the normal radio behaviour. Only Shift plus a click on an already
        ' checked radio clears it.
        If rdo.Checked Then
            If My.Computer.Keyboard.ShiftKeyDown Then
                rdo.Checked = False
            End If
        End If
    End Sub

    Private Sub _MyGotFocus_tb長期目標(ByVal sender As Object, ByVal e As EventArgs)
        Dim tb As TextBox
        tb = クライアントForm.tb長期目標
        ' Calls the Win32 HideCaret on the box's window handle each time it gets focus.
        HideCaret(tb.Handle)
    End Sub
    Private Sub _MyGotFocus_tb短期目標(ByVal sender As Object, ByVal e As EventArgs)
        Dim tb As TextBox
        tb = クライアントForm.tb短期目標
        HideCaret(tb.Handle)
    End Sub
    Public Overrides Sub 利用者リスト更新()
        'T_利用者_通所計画書H27更新処理
        Dim d As cデータ_提供サービス計画書_H27通所介護計画書 = Get更新用利用者データ_通所介護計画書(mFirstCare_共通情報.Selected利用者Key)
        利用者個人_H27計画書作成日_update_評価(mFirstCare_共通情報.Selected利用者Key)
        ' Refreshes the user's H27 plan-date record for evaluation before the base refreshes the
        ' user list.
        MyBase.利用者リスト更新()
    End Sub
    ''' <summary>
    ''' Declaration of user32's HideCaret. It returns nonzero on success, and the result is not
    ''' checked by the callers.
    ''' </summary>
    <System.Runtime.InteropServices.DllImport("USER32.DLL", EntryPoint:="HideCaret", CharSet:=System.Runtime.InteropServices.CharSet.Auto)> _
    Private Shared Function HideCaret(ByVal hwnd As IntPtr) As Integer
    End Function
#End Region

End Class
