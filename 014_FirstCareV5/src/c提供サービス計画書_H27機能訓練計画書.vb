' Drives the edit screen for an individual functional training plan that belongs to a day-care
' plan. The constructor builds the form, the shared control list, `mData` and two multi-row
' managers for the 加算1 and 加算2 program rows, then wires change, scroll and row-delete events.
' `InvokeMakeList` fills the day-care list `mViewList`. `InvokeMakeList_H27機能訓練計画書` lists the
' user's training plans, and each label is built by searching `mViewList`, so the day-care list
' must be built first. `InvokeData2Screen` and `InvokeScreen2Data` copy goals and rows between the
' form and `mData`, while `IsDataOK` validates dates, overlapping periods and program rows before
' saving. `開始日_変更前` and `終了日_変更前` hold the period as last loaded or saved, and `IsDataOK` compares
' against them.
Imports FCLib
Imports FCLib.Cns利用者リスト_提供サービス
Imports FCLib.c計画書_Util
Imports FCLib.fc
Imports FCLib.mAdo
Imports FCLib.PropRes

Public Class c提供サービス計画書_H27機能訓練計画書
    Inherits Abstract画面_基本_H27機能訓練計画書関連

    ''' <summary>
    ''' Table names used by this screen: the day-care plan basic table feeds the first combo, the
    ''' training plan basic table is the main record, and the aim table backs the goal text boxes'
    ''' context menus.
    ''' </summary>
    Public Const DB_TBL_NAME_FUND As String = "T_サービス計画_提供_通所介護計画書H27_01_基本"
    Public Const DB_TBL_NAME_USE As String = "T_サービス計画_提供_通所介護計画書H27_02_利用"
    Public Const DB_TBL_NAME_TRAINING As String = "T_サービス計画_提供_機能訓練計画書01_基本"
    Public Const DB_TBL_NAME_TRAINING_AIM As String = "T_サービス計画_提供_機能訓練計画書03_目標"

    ''' <summary>
    ''' クライアント Form
    ''' </summary>
    ''' <remarks></remarks>
    Private WithEvents クライアントForm As f提供サービス計画書_H27機能訓練計画書

    ''' <summary>
    ''' 機能訓練計画書データ
    ''' </summary>
    ''' <remarks></remarks>
    Private mData As cデータ_提供サービス計画_H27機能訓練計画01_基本

    ''' <summary>
    ''' 加算1訓練内容
    ''' </summary>
    ''' <remarks></remarks>
    Private myMultiRowControlsManager_加算1 As H27機能訓練計画書_プログラム内容_MultiRowControlsManager

    ''' <summary>
    ''' 加算2訓練内容
    ''' </summary>
    ''' <remarks></remarks>
    Private myMultiRowControlsManager_加算2 As H27機能訓練計画書_プログラム内容_MultiRowControlsManager

    ''' <summary>
    ''' 計画期間開始日_変更前
    ''' </summary>
    ''' <remarks></remarks>
    Private Property 開始日_変更前 As Date

    ''' <summary>
    ''' 計画期間終了日_変更前
    ''' </summary>
    ''' <remarks></remarks>
    Private Property 終了日_変更前 As Date

    ''' <summary>
    ''' Tooltip text applied to every multi-line free-text box in the constructor.
    ''' </summary>
    Private Const ToolTipStr As String = "・複数行入力可" & vbCrLf & "・右クリックで「履歴」「文例」等表示"
    Private Myページ切り替えボタン As Abstract提供サービス計画書ページ切り替えボタン

    ''' <summary>
    ''' Shared across instances, so the last selected training-plan index survives closing and
    ''' reopening the screen; the constructor copies it into `mSelIndex_機能訓練`.
    ''' </summary>
    Private Shared _機能訓練計画書ComboLastSelectedIndex As Integer = 0
    ''' <summary>
    ''' Read when a training plan is selected: while True, the selection jumps to the newest
    ''' training plan of the chosen day-care plan.
    ''' </summary>
    Private Shared _IsMakeDialog As Boolean = False

    Public Shared Property 機能訓練計画書ComboLastSelectedIndex As Integer
        Get
            Return _機能訓練計画書ComboLastSelectedIndex
        End Get
        Set(value As Integer)
            _機能訓練計画書ComboLastSelectedIndex = value
        End Set
    End Property

    Public Shared Property IsMakeDialog As Boolean
        Get
            Return _IsMakeDialog
        End Get
        Set(value As Boolean)
            _IsMakeDialog = value
        End Set
    End Property

    ''' <summary>
    ''' Exposes `mData` to the base class through its base type, so base load, save and list code
    ''' works on the training plan record.
    ''' </summary>
    Overrides ReadOnly Property PropData As cデータ_基本
        Get
            Return mData
        End Get
    End Property

    ''' <summary>
    ''' Shared lookup of training content master rows keyed by `PK_訓練内容`; rebuilt from the database
    ''' by every constructor call.
    ''' </summary>
    Public Shared dict訓練内容 As Dictionary(Of Integer, cデータ_登録情報_機能訓練_訓練内容)

    ''' <summary>
    ''' Replaces the dictionary with a fresh instance and loads every master row in category and
    ''' name order; `Dictionary.Add` throws if two rows share the same `PK_訓練内容`.
    ''' </summary>
    Public Shared Sub s_CreateDictionary訓練内容マスター()
        dict訓練内容 = New Dictionary(Of Integer, cデータ_登録情報_機能訓練_訓練内容)
        Dim ado As cAdo = fc.AdoObj_Seq
        For Each dr As cAdo In New SelectAll(cデータ_登録情報_機能訓練_訓練内容.TBL_NAME, , "カテゴリ1,カテゴリ2,訓練内容名")
            Dim rec As New cデータ_登録情報_機能訓練_訓練内容
            dr.Load_1レコード(rec, rec.GetType.GetFields)
            dict訓練内容.Add(rec.PK_訓練内容, rec)
        Next
    End Sub

    ''' <summary>
    ''' 印刷処理クラス
    ''' </summary>
    ''' <remarks></remarks>
    Private m印刷処理クラス As c提供サービス計画書_印刷_H27機能訓練

    ''' <summary>
    ''' Drops the form reference so the base class can release the screen.
    ''' </summary>
    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub

    ''' <summary>
    ''' The day-care plan combo; the base class uses it as the first-level selection list.
    ''' </summary>
    Public Overrides ReadOnly Property 画面_DataSelectList As System.Windows.Forms.ComboBox
        Get
            Return クライアントForm.cmb通所介護計画書
        End Get
    End Property

    ''' <summary>
    ''' The training plan combo; it is the second-level list, filled by `InvokeMakeList_H27機能訓練計画書`.
    ''' </summary>
    Public Overrides ReadOnly Property 画面_DataSelectList_H27機能訓練計画書 As System.Windows.Forms.ComboBox
        Get
            Return クライアントForm.cmb機能訓練計画書
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_クライアントForm As System.Windows.Forms.Form
        Get
            Return クライアントForm
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_利用者パネル As My利用者パネル
        Get
            Return クライアントForm.My利用者パネル1
        End Get
    End Property

    ''' <summary>
    ''' Fills `mH27機能訓練ボタン制御` with the page switch button and the day-care combo before the base
    ''' startup runs; `InvokeMakeList_H27機能訓練計画書` enables or disables these controls depending on
    ''' whether any plan exists.
    ''' </summary>
    Public Overrides Sub クライアントForm_Myプログラム開始()
        ReDim mH27機能訓練ボタン制御(1)
        mH27機能訓練ボタン制御(0) = クライアントForm.My提供サービス_H27計画書ページ切り替えボタン1
        mH27機能訓練ボタン制御(1) = クライアントForm.cmb通所介護計画書

        ' After the base startup, the row buttons are re-evaluated for the loaded rows, and both
        ' header strips are reset to scroll offset 0 to match freshly shown panels.
        MyBase.クライアントForm_Myプログラム開始()
        myMultiRowControlsManager_加算1.changeButtonEnableState()
        myMultiRowControlsManager_加算2.changeButtonEnableState()

        クライアントForm.tlp内容メニュー1Header.Left = 0
        クライアントForm.tlp内容メニュー2Header.Left = 0

    End Sub

    ''' <summary>
    ''' Order matters here: the form must exist before handlers, the control list, `mData` and the
    ''' row managers are created, because each of them reads the form's controls.
    ''' </summary>
    Public Sub New()

        クライアントForm = New f提供サービス計画書_H27機能訓練計画書()
        ' The page switch button is the single entry in `m無視するコントロール`.
        ReDim m無視するコントロール(0)
        m無視するコントロール(0) = クライアントForm.My提供サービス_H27計画書ページ切り替えボタン1
        Me.AddHandler_Sub()
        Run.クライアントForm = クライアントForm
        Run.クライアントFormLoadCompeted = True

        ' One control list is built once and shared by the context menus and the data object, so
        ' both map the same controls to columns of `DB_TBL_NAME_TRAINING`.
        Dim controlList As List(Of cItemData) = CreateControlList()
        SetContextMenu(DB_TBL_NAME_TRAINING, controlList, "")
        mData = New cデータ_提供サービス計画_H27機能訓練計画01_基本(controlList, DB_TBL_NAME_TRAINING)

        'プログラム内容 複数行制御コントロール
        myMultiRowControlsManager_加算1 = New H27機能訓練計画書_プログラム内容_MultiRowControlsManager( _
            クライアントForm.panel提供内容, _
            クライアントForm.tableLayoutH27内容1, _
            クライアントForm.btn行追加, _
            クライアントForm.btn行削除, _
            クライアントForm.btn上移動, _
            クライアントForm.btn下移動, _
            New MultiRowCreaterH27機能訓練計画_加算1_行() _
         )
        ' Row text edits and row add/remove mark the screen as changed through the same handler as
        ' ordinary fields; the delete hook can cancel a row removal when training records refer to
        ' it.
        AddHandler myMultiRowControlsManager_加算1.TextChanged, AddressOf Event_値変更        '計画書新規作成用
        AddHandler myMultiRowControlsManager_加算1.RowCountChanged, AddressOf myMultiRowControlsManager_加算1_RowCountChanged        '計画書新規作成用
        AddHandler myMultiRowControlsManager_加算1.ev行削除前の確認, AddressOf evMultiRowControl加算1行削除Click       '計画書新規作成用

        'スクロール同期
        AddHandler myMultiRowControlsManager_加算1.RowSelectChanged, AddressOf row_select_changed
        AddHandler myMultiRowControlsManager_加算1.RowGotFocus, AddressOf row_select_changed

        'プログラム内容 複数行制御コントロール
        myMultiRowControlsManager_加算2 = New H27機能訓練計画書_プログラム内容_MultiRowControlsManager( _
            クライアントForm.panel提供内容2, _
            クライアントForm.tableLayoutH27内容2, _
            クライアントForm.btn行追加2, _
            クライアントForm.btn行削除2, _
            クライアントForm.btn上移動2, _
            クライアントForm.btn下移動2, _
            New MultiRowCreaterH27機能訓練計画_加算2_行() _
         )
        AddHandler myMultiRowControlsManager_加算2.TextChanged, AddressOf Event_値変更        '計画書新規作成用
        AddHandler myMultiRowControlsManager_加算2.RowCountChanged, AddressOf myMultiRowControlsManager_加算2_RowCountChanged        '計画書新規作成用
        AddHandler myMultiRowControlsManager_加算2.ev行削除前の確認, AddressOf evMultiRowControl加算2行削除Click       '計画書新規作成用
        'スクロール同期
        AddHandler myMultiRowControlsManager_加算2.RowSelectChanged, AddressOf row_select_changed_2
        AddHandler myMultiRowControlsManager_加算2.RowGotFocus, AddressOf row_select_changed_2

        ' Format string whose `{0}` takes the training plan key; it also limits matches to
        ' H27-format records (`H27フォーマット` = '1').
        mFindKey = "[PK_機能訓練計画書_基本] = '{0}' AND H27フォーマット = '1'"
        ' Both combo positions are restored from the shared "last selected" indexes kept by this
        ' class and by the day-care plan screen.
        mSelIndex = c提供サービス計画書_H27通所介護計画書.通所介護計画書ComboLastSelectedIndex
        mSelIndex_機能訓練 = _機能訓練計画書ComboLastSelectedIndex

        s_CreateDictionary訓練内容マスター()

        Dim cc As f提供サービス計画書_H27機能訓練計画書 = クライアントForm
        ' The training plan page button is shown as the current page and cannot be double-clicked
        ' while selected; the day-care combo is hidden, although it still drives the lists.
        cc.My提供サービス_H27計画書ページ切り替えボタン1.btn機能訓練計画書._MyIs選択状態 = True
        cc.My提供サービス_H27計画書ページ切り替えボタン1.btn機能訓練計画書._MyIs選択中ダブルクリック不可 = True
        cc.cmb通所介護計画書.Visible = False
        ' Loads the co-author history combo using its own history item name.
        cc.MyHcmb機能訓練共同作成者._Myデータ読込み(cc.MyHcmb機能訓練共同作成者._Myヒストリ項目名)


        cc.ToolTip1.SetToolTip(cc.tb本人の希望, ToolTipStr)
        cc.ToolTip1.SetToolTip(cc.tb家族の希望, ToolTipStr)
        cc.ToolTip1.SetToolTip(cc.tb病名合併症, ToolTipStr)
        cc.ToolTip1.SetToolTip(cc.tb運動時のリスク, ToolTipStr)
        cc.ToolTip1.SetToolTip(cc.tb生活課題, ToolTipStr)
        cc.ToolTip1.SetToolTip(cc.tb在宅環境, ToolTipStr)
        cc.ToolTip1.SetToolTip(cc.tb加算1長期目標, ToolTipStr)
        cc.ToolTip1.SetToolTip(cc.tb加算1短期目標, ToolTipStr)
        cc.ToolTip1.SetToolTip(cc.tb加算2長期目標, ToolTipStr)
        cc.ToolTip1.SetToolTip(cc.tb加算2短期目標, ToolTipStr)
        cc.ToolTip1.SetToolTip(cc.tb特記事項, ToolTipStr)
        ' Each goal box gets a context menu bound to the aim table and the column that stores that
        ' goal.
        cc.tb加算1長期目標.ContextMenuStrip = New cMyContextMenu(DB_TBL_NAME_TRAINING_AIM, "加算1_長期_目標")
        cc.tb加算1短期目標.ContextMenuStrip = New cMyContextMenu(DB_TBL_NAME_TRAINING_AIM, "加算1_短期_目標")
        cc.tb加算2長期目標.ContextMenuStrip = New cMyContextMenu(DB_TBL_NAME_TRAINING_AIM, "加算2_長期_目標")
        cc.tb加算2短期目標.ContextMenuStrip = New cMyContextMenu(DB_TBL_NAME_TRAINING_AIM, "加算2_短期_目標")

    End Sub

    ''' <summary>
    ''' サービス推移データのデータクラスインスタンス生成
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Protected Overrides Function Createデータ_基本インスタンス() As cデータ_基本
        ' Data class for the first-level list: each `mViewList` entry is a day-care plan record.
        Return New cデータ_提供サービス計画書_H27通所介護計画書()
    End Function

    ''' <summary>
    ''' サービス推移データのデータクラスインスタンス生成
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Protected Overrides Function Createデータ_基本インスタンス_H27機能訓練計画書() As cデータ_基本
        ' Data class for the second-level list: each entry is an H27 training plan basic record.
        Return New cデータ_提供サービス計画_H27機能訓練計画01_基本
    End Function

    ''' <summary>
    ''' 画面遷移時の一覧リスト更新
    ''' </summary>
    ''' <param name="findStr"></param>
    ''' <param name="key1"></param>
    ''' <param name="key2"></param>
    ''' <param name="key3"></param>
    ''' <param name="key4"></param>
    ''' <param name="orderStr"></param>
    ''' <remarks></remarks>
    Public Overrides Sub InvokeMakeList(Optional ByVal findStr As String = "", Optional ByVal key1 As String = "", Optional ByVal key2 As String = "", Optional ByVal key3 As String = "", Optional ByVal key4 As String = "", Optional ByVal orderStr As String = "")

        ' Lists the selected user's day-care plans, highest `計画書番号` first, before the base class
        ' fills the combo.
        mViewList = MakeListOfNew(DB_TBL_NAME_FUND, String.Format("[FK_利用者] = '{0}'", mFirstCare_共通情報.Selected利用者Key), "[計画書番号] desc")
        MyBase.InvokeMakeList()

    End Sub

    ''' <summary>
    ''' 画面遷移時の一覧リストItemのDataItemを生成
    ''' </summary>
    ''' <param name="d"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overrides Function InvokeMakeListData(ByVal d As cデータ_基本) As cComboData
        'MakeListの時に使います
        Dim rec As cデータ_提供サービス計画書_H27通所介護計画書 = d
        ' Label is "No." plus the number padded to at least two digits, then the era-style
        ' creation date; for example, 3 becomes "No.03 ". The combo key is the day-care plan PK.
        Return New cComboData("No." & Format(rec.計画書番号, "0#") & " " & fc.d日付関係.和暦YMD(rec.作成日, False), rec.PK_通所介護計画書)
    End Function

    ''' <summary>
    ''' 画面遷移時の一覧リスト更新H27機能訓練計画書
    ''' </summary>
    ''' <param name="findStr"></param>
    ''' <param name="key1"></param>
    ''' <param name="key2"></param>
    ''' <param name="key3"></param>
    ''' <param name="key4"></param>
    ''' <param name="orderStr"></param>
    ''' <remarks></remarks>
    Public Overrides Sub InvokeMakeList_H27機能訓練計画書(Optional ByVal findStr As String = "", Optional ByVal key1 As String = "", Optional ByVal key2 As String = "", Optional ByVal key3 As String = "", Optional ByVal key4 As String = "", Optional ByVal orderStr As String = "")

        Dim 通所計画書key As String = If(クライアントForm.cmb通所介護計画書.SelectedItem Is Nothing, "", CType(クライアントForm.cmb通所介護計画書.SelectedItem, cComboData).内部キー)

        ''該当通所計画書の機能訓練計画書を計画２回目から計画１回目の順で降順にする
        mViewList_H27機能訓練計画書 = MakeListOfNew_H27機能訓練計画書(DB_TBL_NAME_TRAINING, String.Format("[FK_利用者] = '{0}' AND [H27フォーマット] = '{1}'", mFirstCare_共通情報.Selected利用者Key, "1"), "CAST(SUBSTRING([FK_通所介護計画書], 1, CHARINDEX('_', [FK_通所介護計画書]) - 1) AS int) desc, [計画書番号] desc, [PK_機能訓練計画書_基本] desc")
        MyBase.InvokeMakeList_H27機能訓練計画書()

        ' With no training plan, the screen is cleared and the controls in `mH27機能訓練ボタン制御` are
        ' disabled; otherwise they are enabled.
        If mViewList_H27機能訓練計画書.Length = 0 Then
            InvokeClearData()
            初期状態_コントロール全有効化(False, mH27機能訓練ボタン制御)
        Else
            初期状態_コントロール全有効化(True, mH27機能訓練ボタン制御)
        End If
    End Sub


    ''' <summary>
    ''' 画面遷移時の一覧リストItemのDataItemを生成H27機能訓練計画書
    ''' </summary>
    ''' <param name="d"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overrides Function InvokeMakeListData_H27機能訓練計画書(ByVal d As cデータ_基本) As cComboData
        'MakeListの時に使います
        Dim rec As cデータ_提供サービス計画_H27機能訓練計画01_基本 = d


        ' Finds the parent day-care plan by scanning `mViewList` for a PK equal to this record's
        ' `FK_通所介護計画書`. Entries whose list key is empty are skipped. When nothing matches, the
        ' number stays 0 and the key prefix stays empty.
        Dim fk_通所計画書key As String = ""
        Dim 計画書番号 As Int32 = 0
        Dim 通所作成日 As DateTime
        For Each d通所 As cデータ_基本 In mViewList
            If InvokeMakeListData(d通所).内部キー = "" Then
                Continue For
            End If
            Dim recT通所 As cデータ_提供サービス計画書_H27通所介護計画書 = d通所

            If recT通所.PK_通所介護計画書 = rec.FK_通所介護計画書 Then
                計画書番号 = recT通所.計画書番号
                通所作成日 = recT通所.作成日
                fk_通所計画書key = recT通所.PK_通所介護計画書
                Exit For
            End If
        Next

        ' Label joins the parent's and this plan's number and date, for example "No.02 <date> -
        ' No.01 <date>". The key is "<day-care PK>___<training PK>" with three underscores.
        Return New cComboData( _
            "No." & Format(計画書番号, "0#") & " " & fc.d日付関係.和暦YMD(通所作成日, False) & " - No." & Format(rec.計画書番号, "0#") & " " & fc.d日付関係.和暦YMD(rec.作成日, False), _
            fk_通所計画書key & "___" & rec.PK_機能訓練計画書_基本 _
        )


    End Function

    Public Overrides Sub クライアントForm_DataListSelected(ByVal sender As Object, ByVal e As EventArgs)
        ' Remembers the day-care combo position in the shared property of the day-care plan
        ' screen, so both screens reopen on the same plan.
        c提供サービス計画書_H27通所介護計画書.通所介護計画書ComboLastSelectedIndex = クライアントForm.cmb通所介護計画書.SelectedIndex
    End Sub

    Public Overrides Sub クライアントForm_DataListSelected_H27機能訓練計画書(ByVal sender As Object, ByVal e As System.EventArgs)

        MyBase.クライアントForm_DataListSelected_H27機能訓練計画書(sender, e)

        ' Rebuilds the exact label that `InvokeMakeListData_H27機能訓練計画書` produces for the newest
        ' training plan under the chosen day-care plan. This only works while both label formats
        ' stay identical. When the label is not found, `FindStringExact` returns -1 and the
        ' previous index is kept.
        If IsMakeDialog AndAlso クライアントForm.cmb通所介護計画書.SelectedItem IsNot Nothing Then
            Dim 通所計画書key As String = CType(クライアントForm.cmb通所介護計画書.SelectedItem, cComboData).内部キー

            Dim rec通所 As cデータ_提供サービス計画書_H27通所介護計画書 = Get_通所介護計画書_計画書番号_作成日(通所計画書key)
            Dim rec機能 As cデータ_提供サービス計画_H27機能訓練計画01_基本 = Get_機能訓練計画書_最大計画書番号_作成日(通所計画書key)
            Dim str検索 As String = "No." & Format(rec通所.計画書番号, "0#") & " " & fc.d日付関係.和暦YMD(rec通所.作成日, False) & " - No." & Format(rec機能.計画書番号, "0#") & " " & fc.d日付関係.和暦YMD(rec機能.作成日, False)
            Dim indexx As Integer = クライアントForm.cmb機能訓練計画書.FindStringExact(str検索)
            If indexx > -1 Then
                mSelIndex_機能訓練 = indexx
            End If
        End If

        ' Stores the current training combo position in the shared field that the constructor
        ' reads.
        _機能訓練計画書ComboLastSelectedIndex = クライアントForm.cmb機能訓練計画書.SelectedIndex
    End Sub


    Protected Overrides Sub Create印刷処理クラスインスタンス()
        ' The print class receives the selected user, `mData`, the day-care service type, the
        ' current text of both combos and the fixed document title.
        m印刷処理クラス = New c提供サービス計画書_印刷_H27機能訓練(クライアントForm, mFirstCare_共通情報.Selected利用者Key, mData, en.サービス種類.通所介護, 0, クライアントForm.cmb通所介護計画書.Text, クライアントForm.cmb機能訓練計画書.Text, "個別機能訓練計画書", False)
    End Sub

    Protected Overrides ReadOnly Property 印刷処理クラス As I印刷_計画書系_基本
        Get
            Return m印刷処理クラス
        End Get
    End Property

    ''' <summary>
    ''' Does nothing when the print dialog loads.
    ''' </summary>
    Protected Overrides Sub 印刷処理クラス_ダイアログLoad(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Base handlers come first. Goal dates, goal texts and the co-author combo all report edits
    ''' through `Event_値変更`.
    ''' </summary>
    Public Overrides Sub AddHandler_Sub()

        MyBase.AddHandler_Sub()

        Dim cc As f提供サービス計画書_H27機能訓練計画書 = クライアントForm
        AddHandler cc.My提供サービス_H27計画書ページ切り替えボタン1._MyButtonsClicking, AddressOf クライアントForm_ページ切り替えボタンClicking
        AddHandler cc.MyHcmb機能訓練共同作成者._MyTextChanged, AddressOf Event_値変更

        AddHandler cc.SMyDate加算1長期設定日._MyTextChanged, AddressOf Event_値変更
        AddHandler cc.SMyDate加算1長期達成日._MyTextChanged, AddressOf Event_値変更
        AddHandler cc.tb加算1長期目標.TextChanged, AddressOf Event_値変更
        AddHandler cc.SMyDate加算1短期設定日._MyTextChanged, AddressOf Event_値変更
        AddHandler cc.SMyDate加算1短期達成日._MyTextChanged, AddressOf Event_値変更
        AddHandler cc.tb加算1短期目標.TextChanged, AddressOf Event_値変更

        AddHandler cc.SMyDate加算2長期設定日._MyTextChanged, AddressOf Event_値変更
        AddHandler cc.SMyDate加算2長期達成日._MyTextChanged, AddressOf Event_値変更
        AddHandler cc.tb加算2長期目標.TextChanged, AddressOf Event_値変更
        AddHandler cc.SMyDate加算2短期設定日._MyTextChanged, AddressOf Event_値変更
        AddHandler cc.SMyDate加算2短期達成日._MyTextChanged, AddressOf Event_値変更
        AddHandler cc.tb加算2短期目標.TextChanged, AddressOf Event_値変更

        ' Horizontal scrolling of each row panel moves its header strip by the same amount.
        AddHandler cc.panel提供内容.Scroll, AddressOf クライアントForm_pnl個別メニューHeader_Scroll
        AddHandler cc.panel提供内容2.Scroll, AddressOf クライアントForm_pnl2個別メニューHeader_Scroll

        '日付変更
        AddHandler cc.MyDate開始日._MyTextChanged, AddressOf クライアントForm_date開始日Changed
        AddHandler cc.MyDate終了日._MyTextChanged, AddressOf Event_値変更
    End Sub

    ''' <summary>
    ''' データチェック
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overrides Function IsDataOK(ByVal isNew As Boolean) As Boolean

        ' Checks run in order and the first failure shows a message and returns False: creation
        ' date present, creation date not before the previous creation date, start and end
        ' present, start not after end. A start equal to the end passes.
        If isNullDate(mData.作成日) Then
            MsgBox("「作成日」を指定してください。")
            Return False
        End If

        If isNullDate(mData.作成日) = False And isNullDate(mData.前回作成日) = False Then
            If mData.作成日 < mData.前回作成日 Then
                MsgBox("「前回作成日」が「作成日」よりも未来の日付を指定しています。")
                Return False
            End If
        End If
        If isNullDate(mData.開始日) Then
            PropMsg.Show("6201", , "開始日")
            Return False
        End If
        If isNullDate(mData.終了日) Then
            PropMsg.Show("6201", , "終了日")
            Return False
        End If
        If mData.開始日 > mData.終了日 Then
            MsgBox("「開始日」が「終了日」よりも未来の日付を指定しています。")
            Return False
        End If

        'Check重複
        Dim w終了 As String = ""
        ' When editing, the record's own `更新キー` is excluded so it does not overlap with itself;
        ' for a new record the key is empty and no exclusion is added.
        If "" <> mData.更新キー Then
            w終了 = String.Format("[更新キー] <> '{0}' And ", mData.更新キー)
        End If

        Dim wFK_利用者 As String = mData.FK_利用者
        ' A new record may not yet carry the user key, so the currently selected user is used
        ' instead.
        If "" = wFK_利用者 Then
            wFK_利用者 = mFirstCare_共通情報.Selected利用者Key
        End If

        ' A period conflicts when the new start or end falls inside an existing period, or an
        ' existing start falls inside the new one. For example, existing 4/1–6/30 against new
        ' 6/15–9/14 conflicts through the start date. BETWEEN is inclusive, so sharing a single
        ' boundary day also conflicts. Only the first conflict found is reported.
        For Each dr As cAdo In New SelectAll(cデータ_提供サービス計画_機能訓練計画01_基本.TBL_NAME, String.Format("{0} [FK_利用者] = '{3}' And (('{1}' Between [開始日] And [終了日]) Or ('{2}' Between [開始日] And [終了日]) Or ([開始日] Between '{1}' And '{2}'))", w終了, fc.d日付関係.西暦YMD(mData.開始日), fc.d日付関係.西暦YMD(mData.終了日), wFK_利用者))
            Dim rec As New cデータ_提供サービス計画_機能訓練計画01_基本(dr)
            MsgBox(String.Format("既存の機能訓練計画書と重複しない期間を指定してください。 " & vbCr & "既存の計画書(番号：{2:00} {0} ～ {1})", fc.d日付関係.和暦YMD(rec.開始日, False), fc.d日付関係.和暦YMD(rec.終了日, False), rec.計画書番号))
            Return False
        Next

        ' Blocks saving if the period was narrowed over days that already hold training records
        ' and the user does not confirm.
        If is登録不可_has期間変更で対象の計画書が無くなる記録(wFK_利用者) Then
            Return False
        End If

        'プログラム内容確認
        Dim msg1 As String = ""
        ' A program row whose `FK_訓練内容` is 0 has no content chosen; the 1-based numbers of such
        ' 加算1 rows are collected into one message.
        For i As Integer = 0 To mData.mList加算1データ_詳細.Count - 1
            If mData.mList加算1データ_詳細.Item(i).FK_訓練内容 = 0 Then
                msg1 += CType(i + 1, String)
                If i < mData.mList加算1データ_詳細.Count - 1 Then msg1 += ","
            End If
        Next
        If msg1 <> "" Then
            MsgBox(String.Format("プログラム：{0}行目の「内容」が選択されていません。", msg1))
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' 変更後の開始日と終了日に機能訓練記録がある、変更する場合、
    ''' 変更確認のメッセージを表示し[はい]を選択した場合：False, [いいえ]を選択した場合：Trueを返す
    ''' </summary>
    ''' <param name="wFK_利用者">機能訓練計画対象の利用者キー</param>
    ''' <conditon>変更後の日数 &lt; 変更前の日数</conditon>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function is登録不可_has期間変更で対象の計画書が無くなる記録(ByVal wFK_利用者 As String) As Boolean
        Dim sb As New Text.StringBuilder()

        Dim is開始_登録済み記録有 As Boolean = False
        Dim is終了_登録済み記録有 As Boolean = False
        ' Only a start moved later is checked, covering the old start to the day before the new
        ' start; for example, 4/1 moved to 4/15 checks 4/1–4/14. For new or copied plans the
        ' baseline start is 2100/1/1, so this branch does not run for them.
        If 開始日_変更前 < mData.開始日 Then
            is開始_登録済み記録有 = has期間変更で対象の計画書が無くなる記録(wFK_利用者, 開始日_変更前, mData.開始日.AddDays(-1))
            If is開始_登録済み記録有 Then
                sb.AppendLine(String.Format("【開始日】変更前：{0}～変更後：{1}", d日付関係.和暦YMD(開始日_変更前, False), d日付関係.和暦YMD(mData.開始日, False)))
            End If
        End If
        ' Only an end moved earlier is checked, covering the day after the new end to the old end.
        ' The baseline end for new plans is `Nothing` (Date.MinValue), so this branch does not run
        ' for them.
        If mData.終了日 < 終了日_変更前 Then
            is終了_登録済み記録有 = has期間変更で対象の計画書が無くなる記録(wFK_利用者, mData.終了日.AddDays(1), 終了日_変更前)
            If is終了_登録済み記録有 Then
                sb.AppendLine(String.Format("【終了日】変更前：{0}～変更後：{1}", d日付関係.和暦YMD(終了日_変更前, False), d日付関係.和暦YMD(mData.終了日, False)))
            End If
        End If
        If String.IsNullOrEmpty(sb.ToString()) = False Then
            sb.AppendLine("上記の期間には機能訓練記録が登録されています。")
            sb.AppendLine("期間の変更を行ってよろしいですか？")
            ' `DefaultButton2` makes No the default answer.
            If MsgBox(sb.ToString(), MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2) <> MsgBoxResult.Yes Then
                Return True
            End If
        End If
        Return False
    End Function
    ''' <summary>
    ''' 機能訓練計画の開始と終了の間に機能訓練記録があるかチェック
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function has期間変更で対象の計画書が無くなる記録(ByVal wFK_利用者 As String, ByVal startDate As Date, ByVal endDate As Date) As Boolean
        Dim sb As New Text.StringBuilder
        sb.Append(String.Format("[FK_利用者] = '{0}'", wFK_利用者))
        sb.Append(" And (")
        sb.Append(String.Format("[対象年月日] Between '{0}' And '{1}'", startDate, endDate))
        sb.Append(")")

        Dim ado As cAdo = fc.AdoObj_Seq
        Return ado.GetRs_SelectCount("T_日常業務_機能訓練記録01_基本", sb.ToString) > 0
    End Function

    ''' <summary>
    ''' 計画期間の開始日の3カ月後を自動計算
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub クライアントForm_date開始日Changed(ByVal sender As Object, ByVal e As System.EventArgs)
        ' An empty start date does nothing. Otherwise the user is offered the value of
        ' `d日付関係.三ヶ月後の前日` for the start date, and only when the end is empty or differs from it;
        ' answering No keeps the current end.
        If isNullDate(クライアントForm.MyDate開始日._My日付) Then
            '処理なし
        Else
            If isNullDate(クライアントForm.MyDate終了日._My日付) OrElse クライアントForm.MyDate終了日._My日付 <> d日付関係.三ヶ月後の前日(クライアントForm.MyDate開始日._My日付) Then
                If MsgBox("開始日「" & d日付関係.和暦YMD(クライアントForm.MyDate開始日._My日付, False) & "」の3ヶ月後を終了日にセットしますか？", MsgBoxStyle.Information Or MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    クライアントForm.MyDate終了日._My日付 = d日付関係.三ヶ月後の前日(クライアントForm.MyDate開始日._My日付)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' カテゴリ毎にまとめた文例リストを表示
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="isCancel"></param>
    ''' <remarks></remarks>
    Private Sub クライアントForm_ページ切り替えボタンClicking(ByVal sender As MyButton, ByRef isCancel As Boolean)
        'ダイヤログ表示
        Dim isサービス内容変更 As Boolean
        カテゴリ別共通リスト_Clicking(isサービス内容変更)
        クライアントForm.My提供サービス_H27計画書ページ切り替えボタン1.変更フラグ = isサービス内容変更
    End Sub

    ''' <summary>
    ''' Runs the base initialisation first; combos with no Tag stop there.
    ''' </summary>
    Public Overrides Sub bcInitCombo(ByVal combo As System.Windows.Forms.ComboBox)
        MyBase.bcInitCombo(combo)

        Dim tag As String
        Dim 名 As String
        Dim wc() As String = Nothing

        If combo Is Nothing Then Exit Sub
        If combo.Tag Is Nothing Then Exit Sub
        tag = CType(combo.Tag, String)
        名 = combo.Name

        With combo
            ' For tags containing "作成者", "加算1_プログラム立案者" or "加算2_プログラム立案者", the combo is refilled
            ' with active staff only (`IsYuko`). Each item shows "Sei Mei" and uses `SyokuinCode`
            ' as its key. Null cache entries are skipped.
            If InStr(tag, "作成者") > 0 Then
                .Items.Clear()
                For Each dr As cデータ_ログイン In mCashManager.mSyokuinJoho
                    If dr IsNot Nothing Then
                        If dr.IsYuko = True Then
                            .Items.Add(New cComboData(dr.Sei & " " & dr.Mei, dr.SyokuinCode))
                        End If
                    End If
                Next
            End If
        End With

        With combo
            If InStr(tag, "加算1_プログラム立案者") > 0 Then
                .Items.Clear()
                For Each dr As cデータ_ログイン In mCashManager.mSyokuinJoho
                    If dr IsNot Nothing Then
                        If dr.IsYuko = True Then
                            .Items.Add(New cComboData(dr.Sei & " " & dr.Mei, dr.SyokuinCode))
                        End If
                    End If
                Next
            End If
        End With

        With combo
            If InStr(tag, "加算2_プログラム立案者") > 0 Then
                .Items.Clear()
                For Each dr As cデータ_ログイン In mCashManager.mSyokuinJoho
                    If dr IsNot Nothing Then
                        If dr.IsYuko = True Then
                            .Items.Add(New cComboData(dr.Sei & " " & dr.Mei, dr.SyokuinCode))
                        End If
                    End If
                Next
            End If
        End With

    End Sub

    ''' <summary>
    ''' Adds nothing beyond the base behaviour.
    ''' </summary>
    Public Overrides Sub InvokeEnabledControls(ByRef itemList As System.Collections.Generic.List(Of cItemData), ByVal isEnabled As Boolean)
        MyBase.InvokeEnabledControls(itemList, isEnabled)
    End Sub

    ''' <summary>
    ''' 機能訓練計画書新規登録時のデータセット
    ''' </summary>
    ''' <param name="NewDate">作成日</param>
    ''' <param name="通所介護SelectedIndex">通所介護計画書選択インデックス</param>
    ''' <remarks></remarks>
    Public Overrides Sub Invoke新規作成時DataSet(ByVal NewDate As Date, ByVal PK通所介護計画書 As String, ByVal 通所介護SelectedIndex As Int32)

        ' Prepares a brand-new plan. It sets the creation date, the parent day-care plan, the
        ' user, the previous creation date looked up for that parent, the user's name, and
        ' defaults author and planners to the login user.
        mData.作成日 = NewDate
        Dim ado As cAdo = fc.AdoObj_Seq

        mData.FK_通所介護計画書 = PK通所介護計画書
        mSelIndex = 通所介護SelectedIndex
        mData.FK_利用者 = mFirstCare_共通情報.Selected利用者Key
        mData.前回作成日 = Abstract画面_基本_H27機能訓練計画書関連.Get機能訓練計画書_前回作成日(ado, mFirstCare_共通情報.Selected利用者Key, mData.FK_通所介護計画書)
        mData.利用者_氏名 = mCashManager.Get利用者情報(mFirstCare_共通情報.Selected利用者Key).simei
        mData.作成者 = PropRes.LoginUserName
        mData.加算1_プログラム立案者 = PropRes.LoginUserName
        mData.加算2_プログラム立案者 = PropRes.LoginUserName

        ' An "admin" login, compared case-insensitively, leaves author and planners blank.
        If LCase(PropRes.LoginUserId) = "admin" Then
            mData.作成者 = ""
            mData.加算1_プログラム立案者 = ""
            mData.加算2_プログラム立案者 = ""
        End If

        'データをセット
        クライアントForm.SMyDate作成日._My日付 = mData.作成日
        クライアントForm.SMyDate前回作成日._My日付 = mData.前回作成日
        クライアントForm.cmb計画作成者.Text = mData.作成者
        クライアントForm.cmb加算1立案者.Text = mData.加算1_プログラム立案者
        クライアントForm.cmb加算2立案者.Text = mData.加算2_プログラム立案者

        ' When the ini flag is "1", wishes, independence levels, health, risk and special notes
        ' are pre-filled from the parent day-care plan.
        If PropIni_.Is通所介護_データ取り込み = "1" Then
            'データコピー有り
            Dim data通所介護 As cデータ_提供サービス計画書_H27通所介護計画書 = Get_通所介護計画書_基本データ_For機能訓練計画書(mData.FK_利用者, mData.FK_通所介護計画書)
            DataCopyFrom通所介護To機能訓練(data通所介護)
        End If

        ' Marks the record as H27 format, matching the filter in `mFindKey` and the list query.
        mData.H27フォーマット = "1"

        ' Flags a new record. `IsCopyH27` = False keeps the record-existence check when rows are
        ' deleted. The two period baselines set next (2100/1/1 and `Nothing`) make the narrowing
        ' check in `is登録不可_has期間変更で対象の計画書が無くなる記録` find nothing.
        Me.IsUpdate = False
        cデータ_提供サービス計画_H27機能訓練計画01_基本.IsCopyH27 = False
        cデータ_提供サービス計画_H27機能訓練計画01_基本.Is機能訓練計画書_評価 = False
        開始日_変更前 = #1/1/2100#
        終了日_変更前 = Nothing

    End Sub

    ''' <summary>
    ''' 機能訓練計画書複写登録時のデータセット
    ''' </summary>
    ''' <param name="NewDate">作成日</param>
    ''' <param name="通所介護SelectedIndex">通所介護計画書選択インデックス</param>
    ''' <remarks></remarks>
    Public Overrides Sub データ複写後の処理_H27機能訓練計画書(ByVal NewDate As Date, ByVal PK通所介護計画書 As String, ByVal 通所介護SelectedIndex As Int32)

        '前回をコピーし新規にするときの処理


        mData.作成日 = NewDate
        Dim ado As cAdo = fc.AdoObj_Seq

        mData.FK_通所介護計画書 = PK通所介護計画書
        クライアントForm.cmb通所介護計画書.SelectedIndex = 通所介護SelectedIndex
        mSelIndex = 通所介護SelectedIndex
        mData.前回作成日 = Abstract画面_基本_H27機能訓練計画書関連.Get機能訓練計画書_前回作成日(ado, mFirstCare_共通情報.Selected利用者Key, mData.FK_通所介護計画書)

        'データをセット
        クライアントForm.SMyDate作成日._My日付 = mData.作成日
        クライアントForm.SMyDate前回作成日._My日付 = mData.前回作成日

        mData.H27フォーマット = "1"

        ' `IsCopyH27` = True makes the row-delete handlers skip their record checks, and the
        ' period baselines get the same sentinel values as a new plan.
        cデータ_提供サービス計画_H27機能訓練計画01_基本.IsCopyH27 = True
        cデータ_提供サービス計画_H27機能訓練計画01_基本.Is機能訓練計画書_評価 = False
        開始日_変更前 = #1/1/2100#
        終了日_変更前 = Nothing

        ' The start date handler is detached so setting the dates in code does not raise the "set
        ' end date" prompt; it is attached again at the end.
        RemoveHandler クライアントForm.MyDate開始日._MyTextChanged, AddressOf クライアントForm_date開始日Changed
        Dim 計画書_最新_開始日 As Date = Nothing
        ' The first row ordered by `[終了日]` descending gives the latest end date of any of the
        ' user's plans in that table; despite the variable name it holds that end date.
        For Each dr As cAdo In New SelectAll(cデータ_提供サービス計画_H27機能訓練計画01_基本.TBL_NAME, String.Format("[FK_利用者] = '{0}'", mFirstCare_共通情報.Selected利用者Key), "[終了日] desc", fc.AdoObj_Seq)
            計画書_最新_開始日 = dr.GetDate("終了日")
            Exit For
        Next
        ' With no earlier plan, the new start is the day after the copied `mData.終了日`. Otherwise
        ' it is the day after the latest end date. In both cases the end is computed from the new
        ' start with `三ヶ月後の前日`.
        If isNullDate(計画書_最新_開始日) = True Then   'データがなかった場合
            mData.開始日 = d日付関係.翌日または前日(mData.終了日, 1)
            mData.終了日 = d日付関係.三ヶ月後の前日(mData.開始日)
        Else
            mData.開始日 = d日付関係.翌日または前日(計画書_最新_開始日, 1)
            mData.終了日 = d日付関係.三ヶ月後の前日(mData.開始日)
        End If
        クライアントForm.MyDate開始日._My日付 = mData.開始日
        クライアントForm.MyDate終了日._My日付 = mData.終了日
        AddHandler クライアントForm.MyDate開始日._MyTextChanged, AddressOf クライアントForm_date開始日Changed

    End Sub

    ''' <summary>
    ''' Clears the free-text and goal date controls. The row tables and their "0 件" counters are
    ''' reset only if the base clear succeeds, and the base result is returned.
    ''' </summary>
    Public Overrides Function InvokeClearData() As Boolean

        Dim cc As f提供サービス計画書_H27機能訓練計画書

        cc = クライアントForm

        cc.tb本人の希望.Text = ""
        cc.tb家族の希望.Text = ""
        cc.tb病名合併症.Text = ""
        cc.tb運動時のリスク.Text = ""
        cc.tb生活課題.Text = ""
        cc.tb在宅環境.Text = ""
        cc.SMyDate加算1長期設定日._My日付 = Nothing
        cc.SMyDate加算1長期達成日._My日付 = Nothing
        cc.tb加算1長期目標.Text = ""
        cc.SMyDate加算1短期設定日._My日付 = Nothing
        cc.SMyDate加算1短期達成日._My日付 = Nothing
        cc.tb加算1短期目標.Text = ""

        cc.SMyDate加算2長期設定日._My日付 = Nothing
        cc.SMyDate加算2長期達成日._My日付 = Nothing
        cc.tb加算2長期目標.Text = ""
        cc.SMyDate加算2短期設定日._My日付 = Nothing
        cc.SMyDate加算2短期達成日._My日付 = Nothing
        cc.tb加算2短期目標.Text = ""

        cc.tb特記事項.Text = ""

        If MyBase.InvokeClearData Then
            'プログラムレイアウト初期化
            myMultiRowControlsManager_加算1.initTableLayout()
            クライアントForm.lbl内容1件数.Text = "0 件"

            myMultiRowControlsManager_加算2.initTableLayout()
            クライアントForm.lbl内容2件数.Text = "0 件"

            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Detached while loading so that showing a stored start date does not prompt for the end date.
    ''' </summary>
    Public Overrides Sub InvokeData2Screen()

        RemoveHandler クライアントForm.MyDate開始日._MyTextChanged, AddressOf クライアントForm_date開始日Changed

        With クライアントForm
            If IsNothing(.cmb通所介護計画書) Then
                If .cmb通所介護計画書.SelectedItem IsNot Nothing Then
                    .SMyDate作成日._My日付 = NewDate
                    .SMyDate前回作成日._My日付 = Nothing
                    IsUpdate = False
                End If
            End If

            If IsNothing(.cmb機能訓練計画書) Then
                If .cmb機能訓練計画書.SelectedItem IsNot Nothing Then
                    .SMyDate作成日._My日付 = NewDate
                    .SMyDate前回作成日._My日付 = Nothing
                    IsUpdate = False
                End If
            End If

            ' A stored record without an author shows the login user, except for "admin", which
            ' stays blank.
            If mData.作成者 = "" Then
                If LCase(PropRes.LoginUserId) = "admin" Then
                    mData.作成者 = ""
                Else
                    mData.作成者 = PropRes.LoginUserName
                End If
            End If

            .cmb計画作成者.Text = mData.作成者
            .MyHcmb機能訓練共同作成者._Myデータ取得または設定 = mData.共同作成者

            .SMyDate加算1長期設定日._My日付 = mData.目標データ.加算1_長期_設定日
            .SMyDate加算1長期達成日._My日付 = mData.目標データ.加算1_長期_達成予定日
            .tb加算1長期目標.Text = mData.目標データ.加算1_長期_目標
            .SMyDate加算1短期設定日._My日付 = mData.目標データ.加算1_短期_設定日
            .SMyDate加算1短期達成日._My日付 = mData.目標データ.加算1_短期_達成予定日
            .tb加算1短期目標.Text = mData.目標データ.加算1_短期_目標

            .SMyDate加算2長期設定日._My日付 = mData.目標データ.加算2_長期_設定日
            .SMyDate加算2長期達成日._My日付 = mData.目標データ.加算2_長期_達成予定日
            .tb加算2長期目標.Text = mData.目標データ.加算2_長期_目標
            .SMyDate加算2短期設定日._My日付 = mData.目標データ.加算2_短期_設定日
            .SMyDate加算2短期達成日._My日付 = mData.目標データ.加算2_短期_達成予定日
            .tb加算2短期目標.Text = mData.目標データ.加算2_短期_目標
        End With

        ' The base fills the remaining bound controls. Each row manager is then pointed at
        ' `mData`'s current and deleted row lists before drawing, because `mData` may have been
        ' reloaded.
        MyBase.InvokeData2Screen()

        myMultiRowControlsManager_加算1.SetTargetDataLists(mData.mList加算1データ_詳細, mData.mList加算1削除データ_詳細)
        myMultiRowControlsManager_加算1.Data2Screen()
        myMultiRowControlsManager_加算2.SetTargetDataLists(mData.mList加算2データ_詳細, mData.mList加算2削除データ_詳細)
        myMultiRowControlsManager_加算2.Data2Screen()

        ' After the handler is restored, the period just shown becomes the baseline that
        ' `IsDataOK` compares against when the dates are later narrowed.
        AddHandler クライアントForm.MyDate開始日._MyTextChanged, AddressOf クライアントForm_date開始日Changed

        開始日_変更前 = mData.開始日
        終了日_変更前 = mData.終了日
    End Sub

    ''' <summary>
    ''' The baseline moves to the saved period only when the base save succeeds, so a failed save
    ''' keeps comparing against the old stored period.
    ''' </summary>
    Public Overrides Function InvokeSaveData(ByVal isNew As Boolean) As Boolean
        If MyBase.InvokeSaveData(isNew) Then
            開始日_変更前 = mData.開始日
            終了日_変更前 = mData.終了日
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Goal data is linked to the basic record's PK and filled from the goal controls before the
    ''' base copies the bound fields.
    ''' </summary>
    Public Overrides Function InvokeScreen2Data() As Boolean
        With クライアントForm
            mData.目標データ.FK_機能訓練計画書_基本 = mData.PK_機能訓練計画書_基本

            mData.共同作成者 = .MyHcmb機能訓練共同作成者._Myデータ取得または設定
            .MyHcmb機能訓練共同作成者._Myデータ保存("")

            mData.目標データ.加算1_長期_設定日 = .SMyDate加算1長期設定日._My日付
            mData.目標データ.加算1_長期_達成予定日 = .SMyDate加算1長期達成日._My日付
            mData.目標データ.加算1_長期_目標 = .tb加算1長期目標.Text
            mData.目標データ.加算1_短期_設定日 = .SMyDate加算1短期設定日._My日付
            mData.目標データ.加算1_短期_達成予定日 = .SMyDate加算1短期達成日._My日付
            mData.目標データ.加算1_短期_目標 = .tb加算1短期目標.Text
            mData.目標データ.加算2_長期_設定日 = .SMyDate加算2長期設定日._My日付
            mData.目標データ.加算2_長期_達成予定日 = .SMyDate加算2長期達成日._My日付
            mData.目標データ.加算2_長期_目標 = .tb加算2長期目標.Text
            mData.目標データ.加算2_短期_設定日 = .SMyDate加算2短期設定日._My日付
            mData.目標データ.加算2_短期_達成予定日 = .SMyDate加算2短期達成日._My日付
            mData.目標データ.加算2_短期_目標 = .tb加算2短期目標.Text
        End With

        ' Row data is written back into the current and deleted lists only if the base copy
        ' succeeded; the base result is returned.
        If MyBase.InvokeScreen2Data() Then
            myMultiRowControlsManager_加算1.SetTargetDataLists(mData.mList加算1データ_詳細, mData.mList加算1削除データ_詳細)
            myMultiRowControlsManager_加算1.Screen2Data()
            myMultiRowControlsManager_加算2.SetTargetDataLists(mData.mList加算2データ_詳細, mData.mList加算2削除データ_詳細)
            myMultiRowControlsManager_加算2.Screen2Data()

            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Fetches the user's training plan update data and passes it to `利用者個人_H27機能訓練計画書作成日_update`
    ''' before the base refreshes the user list.
    ''' </summary>
    Public Overrides Sub 利用者リスト更新()
        Dim wdata As cデータ_提供サービス計画_H27機能訓練計画01_基本 = Get更新用利用者データ_機能訓練計画書(mFirstCare_共通情報.Selected利用者Key)
        利用者個人_H27機能訓練計画書作成日_update(mFirstCare_共通情報.Selected利用者Key, wdata, Nothing)
        MyBase.利用者リスト更新()
    End Sub

    ''' <summary>
    ''' Shows the row count as "n 件" and realigns the header, since adding or removing rows can
    ''' change the scroll range.
    ''' </summary>
    Private Sub myMultiRowControlsManager_加算1_RowCountChanged(sender As Object, e As EventArgs)
        クライアントForm.lbl内容1件数.Text = myMultiRowControlsManager_加算1.RowCount & " 件"
        row_select_changed(sender, e)
    End Sub

    Private Sub myMultiRowControlsManager_加算2_RowCountChanged(sender As Object, e As EventArgs)
        クライアントForm.lbl内容2件数.Text = myMultiRowControlsManager_加算2.RowCount & " 件"
        row_select_changed_2(sender, e)
    End Sub

    ''' <summary>
    ''' 加算1行『-』ボタン ButtonClick
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="i行Index"></param>
    ''' <remarks></remarks>
    Private Sub evMultiRowControl加算1行削除Click(sender As Object, i行Index As Integer, ByRef isCancel As Boolean)
        myMultiRowControlsManager_加算1.SetTargetDataLists(mData.mList加算1データ_詳細, mData.mList加算1削除データ_詳細)
        If mData Is Nothing OrElse mData.mList加算1データ_詳細 Is Nothing Then
            _Assert(False, "データなし mData Is Nothing または 詳細データリスト Is Nothing")
            Return
        End If
        ' An index past the stored rows belongs to a row not yet in the data, so it is removed
        ' without any check.
        If mData.mList加算1データ_詳細.Count <= i行Index Then
            Return
        End If
        ' Copied plans skip the check entirely.
        If cデータ_提供サービス計画_H27機能訓練計画01_基本.IsCopyH27() Then
        Else
            ' Takes only the first training record basic row of this plan, then looks for its
            ' detail rows that point to the row being deleted. Each match asks once, and No
            ' cancels the deletion.
            For Each dr In New SelectAll(cデータ_機能訓練記録01_基本._TBL名, String.Format("[FK_利用者] = '{0}' And [FK_機能訓練計画書_基本] = '{1}'", mData.FK_利用者, mData.mList加算1データ_詳細(i行Index).FK_機能訓練計画書_基本), , fc.AdoObj_Seq)
                Dim rec基本 As cAdo = dr
                Dim PK As Integer = rec基本.GetInt("PK_機能訓練記録_基本")
                For Each dr2 In New SelectAll(cデータ_機能訓練記録02_詳細._TBL名, String.Format("[FK_利用者] = '{0}' And [FK_機能訓練記録_基本] = '{1}' And [FK_機能訓練計画書_詳細] = '{2}'", mData.FK_利用者, PK, mData.mList加算1データ_詳細(i行Index).PK_機能訓練計画書_詳細), , rec基本)
                    If MsgBox("削除しようとしている行に対する記録が存在します。続行しますか？", MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                        isCancel = True
                        Exit Sub
                    End If
                Next
                Exit For
            Next
            ' Searches again across all of the user's detail records that point to this plan row,
            ' whatever their basic record, prompting once per match.
            For Each dr2 In New SelectAll(cデータ_機能訓練記録02_詳細._TBL名, String.Format("[FK_利用者] = '{0}' And [FK_機能訓練計画書_詳細] = '{1}'", mData.FK_利用者, mData.mList加算1データ_詳細(i行Index).PK_機能訓練計画書_詳細), , fc.AdoObj_Seq)
                If MsgBox("削除しようとしている行に対する記録が存在します。続行しますか？", MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    isCancel = True
                    Exit Sub
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' 加算2行『-』ボタン ButtonClick
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="i行Index"></param>
    ''' <remarks></remarks>
    Private Sub evMultiRowControl加算2行削除Click(sender As Object, i行Index As Integer, ByRef isCancel As Boolean)
        myMultiRowControlsManager_加算2.SetTargetDataLists(mData.mList加算2データ_詳細, mData.mList加算2削除データ_詳細)
        If mData Is Nothing OrElse mData.mList加算2データ_詳細 Is Nothing Then
            Return
        End If
        If mData.mList加算2データ_詳細.Count <= i行Index Then
            Return
        End If
        If cデータ_提供サービス計画_H27機能訓練計画01_基本.IsCopyH27() Then
        Else
            For Each dr In New SelectAll(cデータ_機能訓練記録01_基本._TBL名, String.Format("[FK_利用者] = '{0}' And [FK_機能訓練計画書_基本] = '{1}'", mData.FK_利用者, mData.mList加算2データ_詳細(i行Index).FK_機能訓練計画書_基本), , fc.AdoObj_Seq)
                Dim rec基本 As cAdo = dr
                Dim PK As Integer = rec基本.GetInt("PK_機能訓練記録_基本")
                For Each dr2 In New SelectAll(cデータ_機能訓練記録02_詳細._TBL名, String.Format("[FK_利用者] = '{0}' And [FK_機能訓練記録_基本] = '{1}' And [FK_機能訓練計画書_詳細] = '{2}'", mData.FK_利用者, PK, mData.mList加算2データ_詳細(i行Index).PK_機能訓練計画書_詳細), , rec基本)
                    If MsgBox("削除しようとしている行に対する記録が存在します。続行しますか？", MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                        isCancel = True
                        Exit Sub
                    End If
                Next
                Exit For
            Next
            For Each dr2 In New SelectAll(cデータ_機能訓練記録02_詳細._TBL名, String.Format("[FK_利用者] = '{0}' And [FK_機能訓練計画書_詳細] = '{1}'", mData.FK_利用者, mData.mList加算2データ_詳細(i行Index).PK_機能訓練計画書_詳細), , fc.AdoObj_Seq)
                If MsgBox("削除しようとしている行に対する記録が存在します。続行しますか？", MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    isCancel = True
                    Exit Sub
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' プログラム内容項目スクロールに同期してヘッダーも移動
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub クライアントForm_pnl個別メニューHeader_Scroll(ByVal sender As Object, ByVal e As ScrollEventArgs)
        ' Only horizontal scrolling moves the header: a scroll value of 120 sets the header's Left
        ' to -120.
        If e.ScrollOrientation = ScrollOrientation.VerticalScroll Then
            Return
        End If
        クライアントForm.tlp内容メニュー1Header.Left = -e.NewValue
    End Sub

    ''' <summary>
    ''' プログラム内容項目スクロールに同期してヘッダーも移動
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub クライアントForm_pnl2個別メニューHeader_Scroll(ByVal sender As Object, ByVal e As ScrollEventArgs)
        If e.ScrollOrientation = ScrollOrientation.VerticalScroll Then
            Return
        End If
        クライアントForm.tlp内容メニュー2Header.Left = -e.NewValue
    End Sub

    ''' <summary>
    ''' Realigns the 加算1 header to the panel's current horizontal scroll value; used on row
    ''' selection, row focus and row count changes.
    ''' </summary>
    Private Sub row_select_changed(ByVal sender As Object, ByVal e As System.EventArgs)

        クライアントForm.tlp内容メニュー1Header.Left = -クライアントForm.panel提供内容.HorizontalScroll.Value
    End Sub

    ''' <summary>
    ''' Same alignment for the 加算2 panel and header.
    ''' </summary>
    Private Sub row_select_changed_2(ByVal sender As Object, ByVal e As System.EventArgs)

        クライアントForm.tlp内容メニュー2Header.Left = -クライアントForm.panel提供内容2.HorizontalScroll.Value
    End Sub

    ''' <summary>
    ''' 通所介護のデータからコピー
    ''' </summary>
    ''' <param name="pData">通所介護計画書Data</param>
    ''' <remarks></remarks>
    Private Sub DataCopyFrom通所介護To機能訓練(pData As cデータ_提供サービス計画書_H27通所介護計画書)

        With クライアントForm
            .tb本人の希望.Text = s文字関係.DecodeChar(pData.本人の希望, True)
            .tb家族の希望.Text = s文字関係.DecodeChar(pData.家族の希望, True)
            ' A value outside the listed codes unchecks every button in the group, so no level
            ' appears selected.
            Select Case pData.障害老人の日常生活自立度
                Case "正常" : .rdo障害正常.Checked = True
                Case "J1" : .rdoJ1.Checked = True
                Case "J2" : .rdoJ2.Checked = True
                Case "A1" : .rdoA1.Checked = True
                Case "A2" : .rdoA2.Checked = True
                Case "B1" : .rdoB1.Checked = True
                Case "B2" : .rdoB2.Checked = True
                Case "C1" : .rdoC1.Checked = True
                Case "C2" : .rdoC2.Checked = True
                Case Else
                    .rdo障害正常.Checked = False
                    .rdoJ1.Checked = False
                    .rdoJ2.Checked = False
                    .rdoA1.Checked = False
                    .rdoA2.Checked = False
                    .rdoB1.Checked = False
                    .rdoB2.Checked = False
                    .rdoC1.Checked = False
                    .rdoC2.Checked = False
            End Select
            Select Case pData.認知症老人の日常生活自立度
                Case "正常" : .rdo認知症正常.Checked = True
                Case "Ⅰ" : .rdoⅠ.Checked = True
                Case "Ⅱa" : .rdoⅡa.Checked = True
                Case "Ⅱb" : .rdoⅡb.Checked = True
                Case "Ⅲa" : .rdoⅢa.Checked = True
                Case "Ⅲb" : .rdoⅢb.Checked = True
                Case "Ⅳ" : .rdoⅣ.Checked = True
                Case "M" : .rdoM.Checked = True
                Case Else
                    .rdo認知症正常.Checked = False
                    .rdoⅠ.Checked = False
                    .rdoⅡa.Checked = False
                    .rdoⅡb.Checked = False
                    .rdoⅢa.Checked = False
                    .rdoⅢb.Checked = False
                    .rdoⅣ.Checked = False
                    .rdoM.Checked = False
            End Select
            .tb病名合併症.Text = s文字関係.DecodeChar(pData.健康状態, True)
            .tb運動時のリスク.Text = s文字関係.DecodeChar(pData.ケアの上での医学的リスク_留意事項, True)
            .tb特記事項.Text = s文字関係.DecodeChar(pData.特記事項, True)
        End With

    End Sub

    ''' <summary>
    ''' 削除ボタン前第一関門
    ''' </summary>
    ''' <param name="sender">削除ボタン</param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Public Overrides Sub Click_削除ボタン(sender As Object, e As EventArgs)
        If IsExists機能訓練計画書評価(mData.PK_機能訓練計画書_基本, mFirstCare_共通情報.Selected利用者Key) Then
            MsgBox(
                 "対象の機能訓練計画書には、評価が作成されています。" & vbCr &
                 "関連する評価を全て削除した後に、削除可能となります。")
            Exit Sub
        End If

        If isExist機能訓練計画書_AND_記録() Then
            If MsgBox("機能訓練記録が存在します。続行しますか？", MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Exit Sub
            End If
        End If

        MyBase.Click_削除ボタン(sender, e)
    End Sub

    ''' <summary>
    ''' Scans every training plan sharing this plan's `FK_計画基準`. It returns True at the first
    ''' training record linked to one of those plans whose `対象年月日` lies within that plan's own
    ''' start–end period.
    ''' </summary>
    Private Function isExist機能訓練計画書_AND_記録() As Boolean
        With mData
            For Each dr機能 In New SelectAll(cデータ_提供サービス計画_H27機能訓練計画01_基本.TBL_NAME, String.Format("[FK_計画基準] = '{0}'", .FK_計画基準), , fc.AdoObj_Seq)
                Dim rec基本 As cデータ_提供サービス計画_H27機能訓練計画01_基本 = New cデータ_提供サービス計画_H27機能訓練計画01_基本(dr機能)
                For Each drR In New SelectAll(cデータ_機能訓練記録01_基本._TBL名, String.Format("[FK_機能訓練計画書_基本] = '{0}' And [対象年月日] Between '{1}' And '{2}'", rec基本.PK_機能訓練計画書_基本, rec基本.開始日, rec基本.終了日), , dr機能)
                    Return True
                Next
            Next
        End With
        Return False
    End Function

End Class
