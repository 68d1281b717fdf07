' Drives the daily work-log screen for staff in one of three modes: browsing another staff
' member's logs, entering the logged-in user's own log, and building reusable templates. Each mode
' button sets the shared mode values in mBrivariaModule, lays out the form's panels and then
' restarts the screen through クライアントForm_Myプログラム開始, which reloads the record list. Loading, saving
' and printing go through the base class's Invoke… overrides, which all read and write the single
' mData object. The target date and the selected staff key are kept in step through mOld_Date and
' mFirstCare_共通情報.Selected職員Key. Templates are rows without a staff code, and a new log copies its
' header and rows from one.
Imports FCLib
Imports FCLib.mAdo
Imports FCLib.en

Partial Public Class c日常業務_業務日誌
    Inherits Abstract画面_基本_計画書関連


    ''' <summary>
    ''' Table that holds both the logs and the templates; it is used for the record lists and for
    ''' the latest-date query in 利用者リスト更新.
    ''' </summary>
    Public Const DB_TBL_NAME As String = "T_日常業務_業務日誌_基本"
    'ActiveForm
    Private WithEvents クライアントForm As f日常業務_日誌
    ''' <summary>
    ''' Original location of the creation-status panel, used in browse and input modes.
    ''' </summary>
    Private m対象日上段位置 As Point
    ''' <summary>
    ''' Same left edge, moved down to the row-edit panel's top; template mode uses this spot because
    ''' the target-date panel is hidden there.
    ''' </summary>
    Private m対象日下段位置 As Point

    ''' <summary>
    ''' The one record bound to the form's controls; every load, save and print works on this
    ''' instance.
    ''' </summary>
    Private mData As cデータ_日常業務_日誌_基本

    ''' <summary>
    ''' Logged-in user's staff data, read from the cache once; input and template modes reset
    ''' Selected職員Key to its code.
    ''' </summary>
    Private m現在選択ユーザデータ As cデータ_ログイン

    ''' <summary>
    ''' Staff key restored when browse mode is entered again, so switching away and back keeps the
    ''' staff member who was being viewed.
    ''' </summary>
    Private m日誌参照時Selected職員Key As String

    Private m印刷処理クラス As c印刷_日常業務_業務日誌

    ''' <summary>
    ''' Wires the buttons before registering the form with Run, then builds the control list and
    ''' mData, records the panel positions and finally enters input mode with New時 = True, so the
    ''' screen is not restarted from inside the constructor.
    ''' </summary>
    Public Sub New()
        クライアントForm = New f日常業務_日誌

        AddHandler_Sub()
        AddHandler クライアントForm.btn日誌参照._MyClick, AddressOf btn日誌参照Click
        ' The lambda leaves New時 at False, so a real click on this button restarts the screen.
        AddHandler クライアントForm.btn日誌作成._MyClick, Sub(sender, e) btn日誌入力Click(sender, e)
        AddHandler クライアントForm.btnひな型作成._MyClick, AddressOf btnひな型作成Click
        ' All three mode buttons share one Clicking handler, which can cancel the switch when the
        ' current record must not be left.
        AddHandler クライアントForm.btn日誌参照._MyClicking, AddressOf btn作成モードClicking
        AddHandler クライアントForm.btn日誌作成._MyClicking, AddressOf btn作成モードClicking
        AddHandler クライアントForm.btnひな型作成._MyClicking, AddressOf btn作成モードClicking
        AddHandler クライアントForm.Date対象年月日._MyTextChanged, AddressOf クライアントForm_Data対象日Changed
        Run.クライアントForm = クライアントForm
        Run.クライアントFormLoadCompeted = True

        Dim cItems As List(Of cItemData) = CreateControlList()
        SetContextMenu(DB_TBL_NAME, cItems, "")
        mData = New cデータ_日常業務_日誌_基本(cItems, DB_TBL_NAME)

        m対象日上段位置 = クライアントForm.pnl作成状況.Location
        m対象日下段位置 = New Point(クライアントForm.pnl作成状況.Left, クライアントForm.Pnl行編集.Top)
        m現在選択ユーザデータ = mCashManager.Get職員情報(PropRes.LoginUserId)
        m日誌参照時Selected職員Key = m現在選択ユーザデータ.SyokuinCode
        ' Armed so that the restricted-browsing notice shows on the first browse click only.
        p閲覧許可MsgFlg = True
        ' The screen opens in input mode.
        btn日誌入力Click(Nothing, Nothing, True)
    End Sub


    ''' <summary> 印刷中かどうかのフラグ</summary>
    Private IsPrint As Boolean

    '--------------------------------------------------

    Private Old_Selected職員Key As String
    ''' <summary>
    ''' True until the restricted-browsing message has been shown once.
    ''' </summary>
    Private p閲覧許可MsgFlg As Boolean
    ''' <summary>
    ''' Last accepted target date, used to revert a cancelled date change and to decide which date
    ''' InvokeScreen2Data stores.
    ''' </summary>
    Private mOld_Date As Date
    ''' <summary>
    ''' Copy of the current target date, refreshed on every date change.
    ''' </summary>
    Public Shared Shared対象日 As Date


    ''' <summary>
    ''' Set by the new-record paths just before they write NewDate, so the next date change does not
    ''' restart the screen; it is cleared after every date change.
    ''' </summary>
    Private mIs初回日付変更 As Boolean
    ''' <summary> 「日誌参照」ボタンクリック→＝True 「日誌入力」ボタンクリック時→＝False</summary>
    Private mIs職員参照モード As Boolean


    '======================================================================
    'クライアントに依存する処理
    '
    '（１）Loadイベント
    '（２）MDI関連
    '（３）Clo関連
    '
    '======================================================================
    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub

    Public Overrides ReadOnly Property 画面_クライアントForm As System.Windows.Forms.Form
        Get
            Return クライアントForm
        End Get
    End Property
    ''' <summary>
    ''' No user panel here; staff details go to the form's own labels in bcShow利用者パネル.
    ''' </summary>
    Public Overrides ReadOnly Property 画面_利用者パネル As My利用者パネル
        Get
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' The creation-status combo serves as the record selector list.
    ''' </summary>
    Public Overrides ReadOnly Property 画面_DataSelectList As System.Windows.Forms.ComboBox
        Get
            Return クライアントForm.cmb作成状況
        End Get
    End Property


    '======================================================================
    'データの保存・読込み
    '
    '
    '======================================================================
    Public Overrides Function IsDataOK(isNew As Boolean) As Boolean
        ' Every failing check adds its own message, so one call can show several messages.
        Dim ans As Boolean = True

        Dim curData As cデータ_日常業務_日誌_基本
        curData = mData
        ' Templates need a name and an 項目 on every row; logs need a target date and a creation
        ' date.
        If mIs日誌_ひな型作成モード = True Then
            If curData.ひな型名 = "" Then
                PropMsg.Show("6201", , "ひな型名称")
                クライアントForm.txtひな形名称.Focus()
                ans = False
            End If

            Dim mess As String = ""
            If ans = True Then
                Dim j As Integer = 0
                For Each d詳細 As cデータ_日常業務_日誌_詳細 In curData.詳細_日常業務_日誌行データ
                    j += 1
                    If d詳細.項目 = "" Then
                        mess &= j & "行目　"
                        If j Mod 5 = 0 Then
                            mess &= vbCrLf
                        End If
                    End If
                Next
            End If
            If mess <> "" Then
                MsgBox("「ひな型作成」では「項目」は必須入力です。" & vbCrLf & "以下の行で「項目」が未入力です。" & vbCrLf & vbCrLf & mess)
                ans = False
            End If


        Else
            ' Both date checks run, so both messages can appear.
            If mAdo.isNullDate(curData.年月日) Then
                MessageBox.Show("対象日が空欄です。")
                ans = False
            End If

            If mAdo.isNullDate(curData.作成年月日) Then
                PropMsg.Show("8301")
                ans = False
            End If
        End If
        curData = Nothing

        Return ans


    End Function
    Public Overrides ReadOnly Property PropData As cデータ_基本
        Get
            Return mData
        End Get
    End Property
    ''' <summary>
    ''' The base start runs first; then controls are enabled and narrowed again by list contents and
    ''' by mode.
    ''' </summary>
    Public Overrides Sub クライアントForm_Myプログラム開始()
        MyBase.クライアントForm_Myプログラム開始()

        bcShow利用者パネル(mFirstCare_共通情報.Selected職員Key)

        初期状態_コントロール全有効化(True, m無視するコントロール)
        '操作ロックコントロール以外を使用可能にする。

        クライアントForm.txtひな形名称.Enabled = True
        クライアントForm.MyHistoryCombo1.Enabled = True
        クライアントForm.MyHistoryCombo2.Enabled = True
        クライアントForm.MyHistoryCombo3.Enabled = True


        ' With an empty list there is nothing to print or delete.
        If Me.画面_DataSelectList.Items.Count = 0 Then
            mBtn印刷.Enabled = False
            mBtn削除.Enabled = False
        End If

        Select Case m日誌作成モード
            Case en日誌作成モード.参照モード
                mBtn新規.Enabled = False
                mBtn削除.Enabled = False
            Case en日誌作成モード.ひな型作成モード
                mBtn印刷.Enabled = False
            Case en日誌作成モード.入力モード
                ' A creation date still at Date.MinValue means no record is loaded, so that field
                ' stays locked.
                If クライアントForm.Date作成日._My日付.Date = Date.MinValue Then
                    クライアントForm.Date作成日.Enabled = False
                Else

                    '===============================================
                    '2018/02/07 Update
                    '_________________________________________________
                    クライアントForm.Pnl作成日.Enabled = True
                    クライアントForm.Date作成日.Enabled = True
                    '_________________________________________________
                    '===============================================

                End If
        End Select

    End Sub
    ''' <summary>
    ''' Clears the row selection before another record is loaded into the panel.
    ''' </summary>
    Public Overrides Sub InvokeDataSelectListChanged_Load前()
        クライアントForm.My日常業務_日誌_パネル1.選択行 = Nothing
    End Sub
#Region "データ読込時の処理"

    Protected Overrides Sub Create印刷処理クラスインスタンス()
        m印刷処理クラス = New c印刷_日常業務_業務日誌(クライアントForm, mData)
    End Sub
    Protected Overrides ReadOnly Property 印刷処理クラス As I印刷_計画書系_基本
        Get
            Return m印刷処理クラス
        End Get
    End Property
    Protected Overrides Sub 印刷処理クラス_ダイアログLoad(sender As Object, e As EventArgs)
    End Sub

    ''' <summary>
    ''' IsPrint is true only while the base print runs.
    ''' </summary>
    Public Overrides Function InvokePrintData() As Boolean
        'ダイアログ表示 > False:キャンセル true:了解
        IsPrint = True

        Dim ans As Boolean : ans = MyBase.InvokePrintData
        IsPrint = False
        Return ans

    End Function
    Public Overrides Function InvokeClearData() As Boolean

        ' Rows are cleared before the base clears the bound controls.
        With クライアントForm
            .My日常業務_日誌_パネル1.行ClearData()
        End With
        MyBase.InvokeClearData()
    End Function
    Public Overrides Sub InvokeEnabledControls(ByRef itemList As List(Of cItemData), isEnabled As Boolean)
        MyBase.InvokeEnabledControls(itemList, isEnabled)
        クライアントForm.btn印刷.Enabled = isEnabled
    End Sub
    Public Overrides Sub InvokeMakeList(Optional findStr As String = "", Optional key1 As String = "", Optional key2 As String = "", Optional key3 As String = "", Optional key4 As String = "", Optional orderStr As String = "")
        ' Template mode lists rows with no staff code and a template number, highest number first.
        ' Otherwise it lists the selected staff member's records for the target date, newest
        ' creation number first. 作成状況 is empty, so it adds nothing to the filter.
        If mIs日誌_ひな型作成モード = True Then
            findStr = "[職員コード] is null And [ひな型番号] is not null"
            orderStr = "[ひな型番号] desc"
        Else
            Dim 作成状況 As String = ""
            findStr = String.Format("[職員コード] = '{0}' And [年月日] = '{1}' {2}", Replace(mFirstCare_共通情報.Selected職員Key, "'", "''"), クライアントForm.Date対象年月日._My日付, 作成状況)
            orderStr = "[作成番号] desc"
        End If

        MyBase.mViewList = cデータ_基本.MakeList(Of cデータ_日常業務_日誌_基本)(DB_TBL_NAME, findStr, orderStr, "", Nothing)

        共有_日誌LoadData = cデータ_基本.MakeList(Of cデータ_日常業務_日誌_基本)(DB_TBL_NAME, String.Format("[職員コード] = '{0}'", Replace(mFirstCare_共通情報.Selected職員Key, "'", "''")), orderStr, "", Nothing)
        MyBase.InvokeMakeList()
    End Sub
    Public Overrides Function InvokeMakeListData(d As cデータ_基本) As cComboData
        Dim sourceData As cデータ_日常業務_日誌_基本
        sourceData = d
        If mIs日誌_ひな型作成モード = True Then
            Return New cComboData("No." & Format(Null2Int(sourceData.ひな型番号), "0#") & "　" & sourceData.ひな型名, sourceData.更新キー)
        Else
            Return New cComboData("No." & Format(Null2Int(sourceData.作成番号), "0#") & "　" & sourceData.ひな型名, sourceData.更新キー)
        End If
    End Function

    ''' <summary>
    ''' Seeds a new log from the chosen template's header and from the form's target date and
    ''' selected staff; templates themselves are not seeded.
    ''' </summary>
    Public Overrides Sub Invoke新規作成時DataSet(NewDate As Date, NewK1Data As cデータ_計画書_計画書1, NewService As String, Newひな型 As cデータ_日常業務_日誌_基本)
        If mIs日誌_ひな型作成モード = True Then
            Return
        End If
        mData.ひな型名 = Newひな型.ひな型名
        mData.ひな型番号 = Newひな型.ひな型番号
        mData.認証欄名1 = Newひな型.認証欄名1
        mData.認証欄名2 = Newひな型.認証欄名2
        mData.認証欄名3 = Newひな型.認証欄名3


        mData.年月日 = クライアントForm.Date対象年月日._My日付

        '現在選択されてるユーザ情報を利用する
        mData.姓名 = mCashManager.Get職員情報(mFirstCare_共通情報.Selected職員Key).Sei & " " & mCashManager.Get職員情報(mFirstCare_共通情報.Selected職員Key).Mei
        mData.職員コード = mFirstCare_共通情報.Selected職員Key

        ' Marks the new record as changed.
        IsUpdate = True

    End Sub
    Public Overrides Sub 新規作成のデータ複写後の処理()

        With クライアントForm
            ' Set before NewDate is written so the date-change handler does not reload the list
            ' over the new record.
            mIs初回日付変更 = True
            .cmb作成状況.SelectedIndex = -1
            .Date対象年月日._My日付 = NewDate
            .Date作成日._My日付 = Now()

            '===============================================
            '2018/02/07 Update
            '_________________________________________________
            .Pnl作成日.Enabled = True
            .Date作成日.Enabled = True
            '_________________________________________________
            '===============================================

        End With
    End Sub
    ''' <summary>
    ''' Same form setup as after a copy, followed by the base new-record handling.
    ''' </summary>
    Public Overrides Sub 新規作成時の処理()

        With クライアントForm
            mIs初回日付変更 = True
            .cmb作成状況.SelectedIndex = -1
            .Date対象年月日._My日付 = NewDate
            .Date作成日._My日付 = Now()

            '===============================================
            '2018/02/07 Update
            '_________________________________________________
            .Pnl作成日.Enabled = True
            .Date作成日.Enabled = True
            '_________________________________________________
            '===============================================

        End With
        MyBase.新規作成時の処理()
    End Sub
    Public Overrides Sub InvokeLoadData(Optional findStr As String = "")
        MyBase.InvokeLoadData(findStr)
    End Sub
    ''' <summary>
    ''' In input mode a record that is not a copy gets its rows replaced by the rows of its
    ''' template, read again by template number.
    ''' </summary>
    Public Overrides Sub InvokeData2Screen()
        MyBase.InvokeData2Screen()
        Dim th As Boolean = False
        With クライアントForm
            Dim flg As Boolean = False
            If mBrivariaModule.m日誌作成モード = en日誌作成モード.参照モード Then
                flg = True
            End If

            '入力の場合
            If mBrivariaModule.m日誌作成モード = en日誌作成モード.入力モード Then

                If Is複写 = False Then
                    Dim hinaGata As cデータ_日常業務_日誌_基本 = New cデータ_日常業務_日誌_基本()

                    ' The template flag is true only during this load and is turned back off at
                    ' once, so later code still sees input mode.
                    mBrivariaModule.mIs日誌_ひな型作成モード = True
                    hinaGata.LoadData("", String.Format("[ひな型番号] ='{0}'", mData.ひな型番号))
                    mBrivariaModule.mIs日誌_ひな型作成モード = False

                    ' ReDim Preserve sets the upper bound to i on each pass. After the loop the
                    ' array has exactly as many rows as the template, each a new row with only 項目
                    ' and 内容 copied.
                    For i As Integer = 0 To hinaGata.詳細_日常業務_日誌行データ.Length - 1
                        'mData.詳細_日常業務_日誌行データの要素を増やす処理 start

                        ReDim Preserve mData.詳細_日常業務_日誌行データ(i)
                        mData.詳細_日常業務_日誌行データ(i) = New cデータ_日常業務_日誌_詳細
                        mData.詳細_日常業務_日誌行データ(i).項目 = hinaGata.詳細_日常業務_日誌行データ(i).項目
                        mData.詳細_日常業務_日誌行データ(i).内容 = hinaGata.詳細_日常業務_日誌行データ(i).内容
                        'end

                    Next i
                    th = True
                End If

            End If

            .My日常業務_日誌_パネル1.行Data2Screen(mData.詳細_日常業務_日誌行データ, False)

            If mBrivariaModule.m日誌作成モード = en日誌作成モード.参照モード Then
                ' Browse mode makes every row control read-only.
                For Each c As Control In .My日常業務_日誌_パネル1.画面_Pnl追加行.Controls
                    Dim newDRow As My日常業務_日誌_行 = TryCast(c, My日常業務_日誌_行)
                    If newDRow Is Nothing = False Then
                        newDRow._MyReadOnly = True
                    End If
                Next
            End If

            ' Writes the template text straight into the row controls by position. This relies on
            ' the panel holding one row control per detail element, in the same order.
            If th = True And Is複写 = False Then

                Dim i As Integer = 0
                For Each c As Control In .My日常業務_日誌_パネル1.画面_Pnl追加行.Controls
                    Dim newDRow As My日常業務_日誌_行 = TryCast(c, My日常業務_日誌_行)

                    newDRow.項目.ComboBox1.Text = mData.詳細_日常業務_日誌行データ(i).項目
                    newDRow.内容._MyText = mData.詳細_日常業務_日誌行データ(i).内容

                    i += 1
                Next
                ' The template prefill is not counted as an unsaved change.
                IsUpdate = False
            End If

        End With

    End Sub
    Public Overrides Function InvokeScreen2Data() As Boolean

        ' Rows and deleted rows are taken only after the base accepts the screen.
        If MyBase.InvokeScreen2Data = False Then Return False
        With クライアントForm
            mData.詳細_日常業務_日誌行データ = クライアントForm.My日常業務_日誌_パネル1.行Screen2Data(Of cデータ_日常業務_日誌_詳細)()
            mData.削除行データ = クライアントForm.My日常業務_日誌_パネル1.削除行データ


            ' An empty date is stored as it is. Otherwise, if the control's date differs from
            ' mOld_Date by calendar day, mOld_Date is stored instead.
            If mAdo.isNullDate(クライアントForm.Date対象年月日._My日付) Then
                mData.年月日 = クライアントForm.Date対象年月日._My日付
            Else

                If mOld_Date.ToShortDateString <> クライアントForm.Date対象年月日._My日付.ToShortDateString Then

                    mData.年月日 = mOld_Date

                Else

                    mData.年月日 = クライアントForm.Date対象年月日._My日付

                End If
            End If


            ' Templates are saved without a creation date.
            If mIs日誌_ひな型作成モード = True Then
                mData.作成年月日 = Nothing
            End If

        End With
        Return True
    End Function


    Public Overrides Function InvokeSaveData(isNew As Boolean) As Boolean
        InvokeSaveData = MyBase.InvokeSaveData(isNew)

        If InvokeSaveData = True Then
        End If
    End Function

#End Region
#Region "一覧画面の操作・ボタンクリック"

#Region "クリア"


#End Region


    ''' <summary>
    ''' The staff code "admin" gets a fixed display name. The mode label depends on the admin
    ''' permission, not on that code.
    ''' </summary>
    Public Overrides Sub bcShow利用者パネル(Selected職員Key As String)
        Dim 職員 As cデータ_ログイン
        職員 = mCashManager.Get職員情報(Selected職員Key)
        If 職員.SyokuinCode = "admin" Then
            '職員マスタは[あどみん　さぽーとせんたー]なので表示名を上書き
            職員.Sei = "Admin"
            職員.Mei = "ユーザー"
        End If

        With クライアントForm
            Call m利用者パネル情報.Set利用者パネル情報_職員(職員, _
                                                        .lbl姓_かな, .lbl名_かな, _
                                                        .lbl姓, .lbl名, .lbl性別, _
                                                        .lbl年齢)

            If 職員.Is権限_Admin = True Then
                .lblモード.Text = "【管理者】"
            Else

                If Selected職員Key = "" Then
                    .lblモード.Text = "職員情報リストから、職員を選択してください。"
                Else
                    .lblモード.Text = "【一般】"
                End If
            End If
        End With
    End Sub


    ''' <summary>
    ''' True means the new-record action is blocked; it is blocked in browse mode.
    ''' </summary>
    Public Overrides Function 新規ボタンClick時_判定() As Boolean
        If mBrivariaModule.m日誌作成モード = en日誌作成モード.参照モード Then
            MsgBox("「職員日誌参照」時は、編集できません。")
            Return True
        Else
            Return False
        End If
    End Function

    Public Overrides Sub Click_削除ボタン(sender As System.Object, e As System.EventArgs)
        If mBrivariaModule.m日誌作成モード = en日誌作成モード.参照モード Then
            MsgBox("「職員日誌参照」時は、削除できません。")
            Return
        End If
        MyBase.Click_削除ボタン(sender, e)
    End Sub

#End Region

    ''' <summary>
    ''' Only a change of staff resets the target date to today and the selection index and restarts
    ''' the screen; clicking the same staff again does nothing more.
    ''' </summary>
    Public Overrides Sub カテゴリ別共通リスト_Click(更新キー As String)

        Dim d As cデータ_ログイン
        d = mCashManager.Get職員情報(更新キー)
        mFirstCare_共通情報.Selected職員Key = d.SyokuinCode

        If mFirstCare_共通情報.Selected職員Key = "" Then
            Return
        End If
        If Old_Selected職員Key <> mFirstCare_共通情報.Selected職員Key Then
            Old_Selected職員Key = mFirstCare_共通情報.Selected職員Key
            最新作成日Set()
            mSelIndex = 0
            クライアントForm_Myプログラム開始()
        End If


        With クライアントForm

            If mBrivariaModule.m日誌作成モード = en日誌作成モード.参照モード Then
                .btn新規.Enabled = False
            End If

        End With

    End Sub


    ''' <summary>
    ''' mOld_Date is set first, so the date change that follows matches it by day and the change
    ''' handler neither asks to cancel nor reloads; callers restart the screen themselves.
    ''' </summary>
    Private Sub 最新作成日Set()
        mOld_Date = Now
        クライアントForm.Date対象年月日._My日付 = Now

    End Sub
    ''' <summary>
    ''' Browse mode: restores the staff member last viewed, shows the staff list, and shows the
    ''' creation date without letting it be edited.
    ''' </summary>
    Private Sub btn日誌参照Click(sender As Object, e As EventArgs)

        If mBrivariaModule.m日誌閲覧モード = en日誌閲覧モード.制限あり_項目が行動予定のもの Then

            If p閲覧許可MsgFlg = True Then
                MsgBox("「職員日誌参照」は「項目」が「行動予定」のもののみ、閲覧が許可されています。")
                p閲覧許可MsgFlg = False
            End If
        End If

        mIs職員参照モード = True
        mFirstCare_共通情報.Selected職員Key = m日誌参照時Selected職員Key

        mBrivariaModule.m日誌作成モード = en日誌作成モード.参照モード
        mBrivariaModule.mIs日誌_ひな型作成モード = False

        With クライアントForm

            .My日常業務_日誌_パネル1.行ClearData()

            .btn日誌参照._MyIs選択状態 = True
            .btn日誌参照.Refresh()
            .btn日誌作成._MyIs選択状態 = False
            .btn日誌作成.Refresh()
            .btnひな型作成._MyIs選択状態 = False
            .btnひな型作成.Refresh()


            .gb作成ボックス.Text = "職員日誌参照"
            .Pnl対象日.Visible = True
            .Pnl行編集.Visible = False
            .Pnlひな型名称.Visible = False

            .Pnl作成日.Visible = True
            .pnl作成状況.Location = m対象日上段位置
            .cmb作成状況.Visible = True

            .Pnl作成日.Enabled = False
            .Date作成日.Enabled = False

            .gb認証欄名.Visible = False

            .My日常業務_日誌_パネル1.Top = 180
            .My日常業務_日誌_パネル1._MyHeight = 460


            カテゴリ別共通リスト_通常表示()

            最新作成日Set()

            クライアントForm_Myプログラム開始()

            ' The new button is disabled again after the restart.
            .btn新規.Enabled = False

        End With

    End Sub

    ''' <summary>
    ''' Input mode: the form layout matches browse mode, but the creation date can be edited, the
    ''' staff list is hidden and the user's own code is selected.
    ''' </summary>
    Private Sub btn日誌入力Click(sender As Object, e As EventArgs, Optional New時 As Boolean = False)
        mIs職員参照モード = False
        ' Remembers the viewed staff member when leaving browse mode; input and template modes
        ' then work on the logged-in user's own code.
        If mBrivariaModule.m日誌作成モード = en日誌作成モード.参照モード Then
            m日誌参照時Selected職員Key = mFirstCare_共通情報.Selected職員Key
        End If
        mBrivariaModule.mIs日誌_ひな型作成モード = False
        mBrivariaModule.m日誌作成モード = en日誌作成モード.入力モード

        With クライアントForm
            .My日常業務_日誌_パネル1.行ClearData()

            .btn日誌参照._MyIs選択状態 = False
            .btn日誌参照.Refresh()
            .btn日誌作成._MyIs選択状態 = True
            .btn日誌作成.Refresh()
            .btnひな型作成._MyIs選択状態 = False
            .btnひな型作成.Refresh()


            .gb作成ボックス.Text = "日誌作成"
            .Pnl対象日.Visible = True
            .Pnl行編集.Visible = False
            .Pnlひな型名称.Visible = False


            .Pnl作成日.Visible = True
            .pnl作成状況.Location = m対象日上段位置

            '===============================================
            '2018/02/07 Update
            '_________________________________________________
            .Pnl作成日.Enabled = True
            .Date作成日.Enabled = True
            '_________________________________________________
            '===============================================

            .gb認証欄名.Visible = False

            .My日常業務_日誌_パネル1.Top = 180
            .My日常業務_日誌_パネル1._MyHeight = 460

            'カテゴリ(職員情報リスト)の表示を隠す
            カテゴリ別共通リスト_非表示()


            ' mOld_Date is not updated first here, unlike 最新作成日Set, so a different day passes
            ' through the date-change handler's check.
            .Date対象年月日._My日付 = Now()
        End With

        mFirstCare_共通情報.Selected職員Key = m現在選択ユーザデータ.SyokuinCode

        If New時 = False Then
            Me.クライアントForm_Myプログラム開始()
        End If

    End Sub

    ''' <summary>
    ''' Template mode hides the target and creation dates and shows the template name, row editing
    ''' and the approval-label group.
    ''' </summary>
    Private Sub btnひな型作成Click(sender As Object, e As EventArgs)
        mIs職員参照モード = False
        If mBrivariaModule.m日誌作成モード = en日誌作成モード.参照モード Then
            m日誌参照時Selected職員Key = mFirstCare_共通情報.Selected職員Key
        End If
        mBrivariaModule.m日誌作成モード = en日誌作成モード.ひな型作成モード
        mBrivariaModule.mIs日誌_ひな型作成モード = True

        With クライアントForm
            .My日常業務_日誌_パネル1.行ClearData()

            .btn日誌参照._MyIs選択状態 = False
            .btn日誌参照.Refresh()
            .btn日誌作成._MyIs選択状態 = False
            .btn日誌作成.Refresh()
            .btnひな型作成._MyIs選択状態 = True
            .btnひな型作成.Refresh()

            .gb作成ボックス.Text = "ひな型作成"
            .Pnl対象日.Visible = False
            .Pnl行編集.Visible = True
            .Pnlひな型名称.Visible = True


            .gb認証欄名.Visible = True

            .Pnl作成日.Visible = False
            .pnl作成状況.Location = m対象日下段位置

            ' The row panel moves down and shrinks by the group's height plus 5, so its bottom
            ' stays at 640. A 60-pixel group gives top 245 and height 395.
            .My日常業務_日誌_パネル1.Top = 180 + .gb認証欄名.Height + 5
            .My日常業務_日誌_パネル1._MyHeight = 460 - (.gb認証欄名.Height + 5)

            'カテゴリ(職員情報リスト)の表示を隠す
            カテゴリ別共通リスト_非表示()

        End With

        mFirstCare_共通情報.Selected職員Key = m現在選択ユーザデータ.SyokuinCode

        Me.クライアントForm_Myプログラム開始()

        With クライアントForm
            ' Re-applied after the restart, which changes control states.
            .txtひな形名称.Enabled = True
            .btn印刷.Enabled = False
        End With

    End Sub

    ''' <summary>
    ''' A True result from カテゴリ別共通リスト_Clicking cancels the switch, as it reverts the date in the
    ''' date-change handler. isCancel is only ever set to True here, never cleared.
    ''' </summary>
    Private Sub btn作成モードClicking(sender As Object, ByRef isCancel As Boolean)
        Dim isNotCancel As Boolean = False
        カテゴリ別共通リスト_Clicking(isNotCancel)
        If isNotCancel = True Then
            isCancel = True
        End If
    End Sub

    Public Overrides Sub Invoke新規ボタンクリック後の処理()
        ' A copy cannot be deleted yet; a fresh record is marked as changed.
        If Is複写 = True Then
            クライアントForm.btn削除.Enabled = False
        Else
            IsUpdate = True
        End If

    End Sub

    ''' <summary>
    ''' Dates are compared by calendar day only, so writing Now again later on the same day counts
    ''' as no change.
    ''' </summary>
    Private Sub クライアントForm_Data対象日Changed(sender As Object, e As EventArgs)


        '職員を変更せず、【対象日】を変更した場合、データを読み込む。

        Dim ans As Boolean

        If mOld_Date.ToShortDateString <> クライアントForm.Date対象年月日._My日付.ToShortDateString Then
            ans = False
            カテゴリ別共通リスト_Clicking(ans)
            ' On cancel the old date is written back. Because it equals mOld_Date, the nested
            ' change event only refreshes the copies.
            If ans = True Then
                クライアントForm.Date対象年月日._My日付 = mOld_Date
            Else
                ' A change made by the new-record paths does not reload; any other change restarts
                ' the screen for the new day.
                If mIs初回日付変更 = True Then
                Else
                    クライアントForm_Myプログラム開始()
                End If
            End If
        End If
        mIs初回日付変更 = False

        Shared対象日 = クライアントForm.Date対象年月日._My日付
        mOld_Date = クライアントForm.Date対象年月日._My日付
    End Sub

    Public Overrides Sub bc保存成功()
        ' The base success handling can change Selected職員Key, so it is saved and restored around
        ' that call.
        Dim tmpKeepSyokuinKey As String = mFirstCare_共通情報.Selected職員Key
        MyBase.bc保存成功()
        mFirstCare_共通情報.Selected職員Key = tmpKeepSyokuinKey

    End Sub

    ''' <summary>
    ''' "M_登録情報_職員"[業務日誌_最新作成日]の更新・キャッシュを更新します
    ''' </summary>
    Public Overrides Sub 利用者リスト更新()

        ' Stays at Date.MinValue if the query returns no row.
        Dim mDate As Date : mDate = Nothing         '初期値='1/1/0001 12:00:00 AM'

        ' This local mAdo hides the FCLib.mAdo module, which is why the where-helper below uses
        ' its full name.
        Dim mAdo As cAdo = mLock.LockDB()
        mAdo.GetRs(String.Format("Select Max([年月日]) As [最新作成日] From {0} {1} [職員コード] = '{2}'", _
                                 DB_TBL_NAME, FCLib.mAdo.AdoMakeSqlWhere("", False), Replace(mData.職員コード, "'", "''")))
        If mAdo.EOF = False Then
            mDate = mAdo.GetDate("最新作成日")
        End If


        '**********************************************************************
        'M_登録情報_職員の更新
        '**********************************************************************
        mAdo.GetRs_Update("M_登録情報_職員", String.Format("[職員コード] = '{0}'", Replace(mData.職員コード, "'", "''")))

        If mAdo.EOF = False Then
            mAdo.SetDate("業務日誌_最新作成日", mDate)
            mAdo.Update()
        End If

        mLock.UnLockDB(mAdo)

        ' The cache and staff list are refreshed after the lock is released.
        m職員リスト.RenewCashAndSyokuinList(False)

    End Sub


    ''' <summary>
    ''' True moves the selected row up and False moves it down.
    ''' </summary>
    Private Sub クライアントForm_btn上移動Click(sender As System.Object, e As System.EventArgs)
        クライアントForm.My日常業務_日誌_パネル1.上下移動(sender, e, True)
    End Sub
    Private Sub クライアントForm_btn下移動Click(sender As System.Object, e As System.EventArgs)
        クライアントForm.My日常業務_日誌_パネル1.上下移動(sender, e, False)
    End Sub

    ''' <summary>
    ''' The staff list and its tab button are shown in browse mode only.
    ''' </summary>
    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        If mIs職員参照モード = True Then

            Runサイドボタン.選択タブボタン.Visible = mIs職員参照モード

            Return en.XXリスト表示.職員情報リスト

        Else

            Runサイドボタン.選択タブボタン.Visible = mIs職員参照モード

            Return en.XXリスト表示.リスト表示なし

        End If
    End Function

    Public Overrides Sub Click_新規ボタン(sender As Object, e As EventArgs)

        ' The target date becomes the default creation date in the new-record dialog.
        date新規作成Dlg_作成日_初期値 = クライアントForm.Date対象年月日._My日付

        MyBase.Click_新規ボタン(sender, e)

    End Sub

    ''' <summary>
    ''' Checks the dates on the form itself rather than in mData, before the base print starts.
    ''' </summary>
    Public Overrides Sub Click_印刷ボタン(sender As Object, e As EventArgs)

        If mAdo.isNullDate(クライアントForm.Date対象年月日._My日付) Then
            MessageBox.Show("対象日が空欄です。")
            Exit Sub
        End If

        If mAdo.isNullDate(クライアントForm.Date作成日._My日付) Then
            PropMsg.Show("8301")
            Exit Sub
        End If

        MyBase.Click_印刷ボタン(sender, e)

    End Sub

End Class


''' <summary>
''' Adds nothing to its base; all dialog behaviour comes from AbstractDlg印刷_日常業務.
''' </summary>
Public Class Dlg印刷_日常業務_業務日誌
    Inherits AbstractDlg印刷_日常業務

End Class
