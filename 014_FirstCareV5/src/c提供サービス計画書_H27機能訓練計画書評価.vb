' Drives the evaluation screen of a functional-training plan on the form it creates. It fills
' three linked combo lists from the database: day-care plans, the training plans under them, and
' the evaluations under those. It moves one evaluation between `mData` and the form's controls,
' checks the data before saving, and builds the print class. The training and evaluation labels
' are built by searching the lists loaded earlier, so `mViewList` must be filled before the
' training list, and both before the evaluation list. Shared fields keep the last combo choices
' and the choices made when a new evaluation is created, so they outlive this instance and a later
' one can use them.
Option Strict Off
Option Explicit On

Public Class c提供サービス計画書_H27機能訓練計画書評価
    Inherits Abstract画面_基本_H27機能訓練計画書評価関連
    ''' <summary>
    ''' Key of the training plan chosen when a new evaluation is created. The evaluation-selection
    ''' handler passes it to `Get評価No` to rebuild the new row's label.
    ''' </summary>
    Private Shared _評価_新規作成時選択_PK機能訓練 As Integer
    ''' <summary>
    ''' Evaluation date chosen for a new evaluation, also refreshed from the saved data in
    ''' `InvokeScreen2Data`. It becomes the date part of the label searched for after creation.
    ''' </summary>
    Private Shared _評価_新規作成時_評価日 As Date

    ''' <summary>
    ''' The day-care plan table feeds `mViewList`. The training table (`DB_TBL_NAME_TRAINING`) feeds
    ''' `mData` and the context menus, and the evaluation table feeds the evaluation list and the
    ''' menu of `tb実施後の変化`.
    ''' </summary>
    Public Const DB_TBL_NAME_FUND As String = "T_サービス計画_提供_通所介護計画書H27_01_基本"
    Public Const DB_TBL_NAME_USE As String = "T_サービス計画_提供_通所介護計画書H27_02_利用"
    Public Const DB_TBL_NAME_TRAINING As String = "T_サービス計画_提供_機能訓練計画書01_基本"
    Public Const DB_TBL_NAME_APPRAISAL As String = "T_サービス計画_提供_機能訓練計画書04_評価"

    ''' <summary>
    ''' Training plan record with its `評価データ` and `目標データ` parts; it is returned as `PropData` and
    ''' handed to the print class.
    ''' </summary>
    Private mData As cデータ_提供サービス計画_H27機能訓練計画01_基本
    Private Myページ切り替えボタン As Abstract提供サービス計画書ページ切り替えボタン

    ''' <summary>
    ''' Tooltip shown on `tb実施後の変化` only; it is set in the constructor.
    ''' </summary>
    Private Const ToolTipStr As String = _
     "・複数行入力可" & vbCrLf & _
     "・右クリックで「履歴」「文例」等表示"

    Private m印刷処理クラス As c提供サービス計画書_印刷_H27機能訓練

    ''' <summary>
    ''' Win32 call used by the `GotFocus` handlers at the end of the class, so the four goal text
    ''' boxes show no caret while focused.
    ''' </summary>
    <System.Runtime.InteropServices.DllImport("USER32.DLL", CharSet:=System.Runtime.InteropServices.CharSet.Auto)>
    Private Shared Function HideCaret(ByVal hwnd As IntPtr) As Integer
    End Function


    ''' <summary>
    ''' Shared, so the last evaluation choice carries over to the next instance of this screen; -1
    ''' is stored when nothing is selected.
    ''' </summary>
    Private Shared _機能訓練計画書_評価ComboLastSelectedIndex As Integer = 0
    Public Shared Property 機能訓練計画書_評価ComboLastSelectedIndex() As Integer
        Get
            Return _機能訓練計画書_評価ComboLastSelectedIndex
        End Get
        Set(ByVal value As Integer)
            _機能訓練計画書_評価ComboLastSelectedIndex = value
        End Set
    End Property

    ''' <summary>
    ''' Display text of the training plan chosen when the new evaluation was made. The selection
    ''' handler appends " - No.NN date" to it to find the new row by exact text, so it must match
    ''' the training combo's label format.
    ''' </summary>
    Private Shared _機能訓練計画書_評価_新規作成時選択_計画書No As String = ""
    Public Shared Property 機能訓練計画書_評価_新規作成時選択_計画書No() As String
        Get
            Return _機能訓練計画書_評価_新規作成時選択_計画書No
        End Get
        Set(ByVal value As String)
            _機能訓練計画書_評価_新規作成時選択_計画書No = value
        End Set
    End Property


    ''' <summary>
    ''' Day-care plan key of the new evaluation, stored by `Invoke新規作成時DataSet` together with the
    ''' training key.
    ''' </summary>
    Private Shared _評価_新規作成時選択_PK通所介護 As String = ""
    Public Shared Property 評価_新規作成時選択_PK通所介護() As String
        Get
            Return _評価_新規作成時選択_PK通所介護
        End Get
        Set(ByVal value As String)
            _評価_新規作成時選択_PK通所介護 = value
        End Set
    End Property

    Public Shared Property 評価_新規作成時選択_PK機能訓練() As Integer
        Get
            Return _評価_新規作成時選択_PK機能訓練
        End Get
        Set(ByVal value As Integer)
            _評価_新規作成時選択_PK機能訓練 = value
        End Set
    End Property

    Public Shared Property 評価_新規作成時_評価日() As Date
        Get
            Return _評価_新規作成時_評価日
        End Get
        Set(ByVal value As Date)
            _評価_新規作成時_評価日 = value
        End Set
    End Property


    ''' <summary>
    ''' Reset to False by the constructor. While it is True, every evaluation selection tries to
    ''' point `mSelIndex_機能訓練_評価` at the newly created evaluation.
    ''' </summary>
    Private Shared _IsMake評価Dialog As Boolean = False
    Public Shared Property IsMake評価Dialog() As Boolean
        Get
            Return _IsMake評価Dialog
        End Get
        Set(ByVal value As Boolean)
            _IsMake評価Dialog = value
        End Set
    End Property

    ''' <summary>
    ''' `WithEvents` binds the form's events to this class for as long as the field holds it;
    ''' `クライアントForm_Nothing` releases it.
    ''' </summary>
    Private WithEvents クライアントForm As f提供サービス計画書_H27機能訓練計画書評価
    Public Overrides ReadOnly Property PropData() As cデータ_基本
        Get
            Return mData
        End Get
    End Property

    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub

    ''' <summary>
    ''' The base class's main list is the day-care plan combo, even though the constructor hides it.
    ''' </summary>
    Public Overrides ReadOnly Property 画面_DataSelectList() As System.Windows.Forms.ComboBox
        Get
            Return クライアントForm.cmb通所介護計画書
        End Get
    End Property

    '20150120
    Public Overrides ReadOnly Property 画面_DataSelectList_H27機能訓練計画書() As System.Windows.Forms.ComboBox
        Get
            Return クライアントForm.cmb機能訓練計画書
        End Get
    End Property


    '20150331
    Public Overrides ReadOnly Property 画面_DataSelectList_H27機能訓練計画書_評価() As System.Windows.Forms.ComboBox
        Get
            Return クライアントForm.cmb機能訓練計画書_評価
        End Get
    End Property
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

    ''' <summary>
    ''' `ReDim` with upper bound `plusCount` = 2 makes three slots: the page buttons and the two
    ''' plan combos. This must happen before the base start-up call, because
    ''' `InvokeMakeList_H27機能訓練計画書_評価` later passes this array to `初期状態_コントロール全有効化`.
    ''' </summary>
    Public Overrides Sub クライアントForm_Myプログラム開始()
        Const plusCount As Integer = 2
        ReDim mH27機能訓練ボタン制御(plusCount)
        mH27機能訓練ボタン制御(0) = クライアントForm.My提供サービス_H27計画書ページ切り替えボタン1
        mH27機能訓練ボタン制御(1) = クライアントForm.cmb通所介護計画書
        mH27機能訓練ボタン制御(2) = クライアントForm.cmb機能訓練計画書

        MyBase.クライアントForm_Myプログラム開始()
    End Sub

    ''' <summary>
    ''' Order matters here. The form is created first because every later step reads its controls.
    ''' Handlers are attached before the control list and `mData` are built. The saved combo indexes
    ''' are read last so the lists can reopen on the previous choices.
    ''' </summary>
    Public Sub New()

        クライアントForm = New f提供サービス計画書_H27機能訓練計画書評価

        '20150110
        ReDim m無視するコントロール(0)
        ' The page-switch buttons go into the ignore array, which the base class reads.
        m無視するコントロール(0) = クライアントForm.My提供サービス_H27計画書ページ切り替えボタン1

        '利用者リスト作成処理ダイアログを作成したかの判定フラグを初期化
        c提供サービス計画書_H27機能訓練計画書.IsMakeDialog = False 'H27機能訓練計画書仮 20150223

        '評価の新規作成ダイアログを作成したかの判定フラグを初期化
        IsMake評価Dialog = False

        ' Attaches the value-change handlers. `cmb評価者` is left out here and is wired in
        ' `InvokeData2Screen`.
        Call AddHandler_Sub()

        ' Registers this form with `Run` and marks loading as complete before the lists and data
        ' are built.
        Run.クライアントForm = クライアントForm '20150916
        Run.クライアントFormLoadCompeted = True

        'ControlListの作成
        Dim cl As List(Of cItemData) = MyBase.CreateControlList

        ' Context menus and `mData` are built from the same control list and training table, so
        ' both work on the same set of controls.
        mBrivariaModule.SetContextMenu(DB_TBL_NAME_TRAINING, cl, "")
        ' `mData` is tied to the training table here, while the lists use their own tables.
        mData = New cデータ_提供サービス計画_H27機能訓練計画01_基本(cl, DB_TBL_NAME_TRAINING)

        '20150220
        mFindKey = "[PK_機能訓練計画書_基本] = '{0}' AND H27フォーマット = '1'"

        ' Takes the day-care choice from the day-care plan screen's shared index, so switching
        ' pages keeps the same plan.
        mSelIndex = c提供サービス計画書_H27通所介護計画書.通所介護計画書ComboLastSelectedIndex

        '20150629
        If c提供サービス計画書_H27機能訓練計画書.機能訓練計画書ComboLastSelectedIndex > -1 Then
            ' A stored index of -1 means "no selection"; in that case the first item, index 0, is
            ' used instead.
            mSelIndex_機能訓練 = c提供サービス計画書_H27機能訓練計画書.機能訓練計画書ComboLastSelectedIndex
        Else
            mSelIndex_機能訓練 = 0
        End If


        '訓練内容の辞書を作る
        c提供サービス計画書_H27機能訓練計画書.s_CreateDictionary訓練内容マスター()

        With クライアントForm
            ' Marks the evaluation page button as the current page and blocks double-clicking it
            ' while selected.
            .My提供サービス_H27計画書ページ切り替えボタン1.btn機能訓練計画書評価._MyIs選択状態 = True
            .My提供サービス_H27計画書ページ切り替えボタン1.btn機能訓練計画書評価._MyIs選択中ダブルクリック不可 = True

            ' Hidden because each training and evaluation label already shows the day-care plan
            ' number and date.
            .cmb通所介護計画書.Visible = False

            ' Loads the saved history items into the co-evaluator history combo.
            .MyHcmb機能訓練共同評価者._Myデータ読込み(.MyHcmb機能訓練共同評価者._Myヒストリ項目名)

            .ToolTip1.SetToolTip(.tb実施後の変化, ToolTipStr)

            ' Right-click menu bound to the evaluation table's "プログラム実施後の変化" column, matching the
            ' tooltip text.
            .tb実施後の変化.ContextMenuStrip = New cMyContextMenu(DB_TBL_NAME_APPRAISAL, "プログラム実施後の変化", "", Nothing, Nothing)

        End With


    End Sub


    ''' <summary>
    ''' One factory per list decides the record type used for each level. The casts in the label
    ''' builders depend on these exact types: day-care plan here, training plan and evaluation
    ''' below.
    ''' </summary>
    Protected Overrides Function Createデータ_基本インスタンス() As cデータ_基本
        Return New cデータ_提供サービス計画書_H27通所介護計画書
    End Function

    '2015427
    Protected Overrides Function Createデータ_基本インスタンス_H27機能訓練計画書() As cデータ_基本
        Return New cデータ_提供サービス計画_H27機能訓練計画01_基本
    End Function

    '2015428
    Protected Overrides Function Createデータ_基本インスタンス_H27機能訓練計画書_評価() As cデータ_基本
        Return New cデータ_提供サービス計画_H27機能訓練計画04_評価
    End Function


    ''' <summary>
    ''' Ignores its arguments. It loads only the selected user's day-care plans, highest plan number
    ''' first, then lets the base fill the combo.
    ''' </summary>
    Public Overrides Sub InvokeMakeList(Optional ByVal findStr As String = "", Optional ByVal key1 As String = "", Optional ByVal key2 As String = "", Optional ByVal key3 As String = "", Optional ByVal key4 As String = "", Optional ByVal orderStr As String = "")
        mViewList = MakeListOfNew(DB_TBL_NAME_FUND, String.Format("[FK_利用者] = '{0}'", mFirstCare_共通情報.Selected利用者Key), "[計画書番号] desc")
        MyBase.InvokeMakeList("", "", "", "", "", "")
    End Sub

    ''' <summary>
    ''' Label example: plan number 3 gives "No.03", a full-width space, then the creation date in
    ''' Japanese era form. Format "0#" pads to at least two digits, so 123 stays "123". The key is
    ''' the plan's primary key.
    ''' </summary>
    Public Overrides Function InvokeMakeListData(ByVal d As cデータ_基本) As FCLib.cComboData
        Dim data As cデータ_提供サービス計画書_H27通所介護計画書 = CType(d, cデータ_提供サービス計画書_H27通所介護計画書)
        Return New FCLib.cComboData("No." & Format(data.計画書番号, "0#") & "　" & FCLib.fc.d日付関係.和暦YMD(data.作成日, False), data.PK_通所介護計画書)
    End Function

    '20150115 
    Public Overrides Sub InvokeMakeList_H27機能訓練計画書(Optional ByVal findStr As String = "", Optional ByVal key1 As String = "", Optional ByVal key2 As String = "", Optional ByVal key3 As String = "", Optional ByVal key4 As String = "", Optional ByVal orderStr As String = "")

        ' Without a selected day-care plan no training list is built, and the shared day-care
        ' index becomes -1 so the next screen starts unselected.
        If クライアントForm.cmb通所介護計画書.SelectedItem IsNot Nothing Then
            Dim 内部キー As String = CType(クライアントForm.cmb通所介護計画書.SelectedItem, FCLib.cComboData).内部キー
            ' Sorts by the number before the first "_" in `FK_通所介護計画書`, cast to int, so "10_…"
            ' comes before "9_…" as a number rather than as text. Ties fall back to plan number,
            ' then primary key, all descending. Only rows with `H27フォーマット` = '1' are kept.
            mViewList_H27機能訓練計画書 = MakeListOfNew_H27機能訓練計画書(DB_TBL_NAME_TRAINING, String.Format("[FK_利用者] = '{0}' AND [H27フォーマット] = '{1}'", mFirstCare_共通情報.Selected利用者Key, "1"), "CAST(SUBSTRING([FK_通所介護計画書], 1, CHARINDEX('_', [FK_通所介護計画書]) - 1) AS int) desc, [計画書番号] desc, [PK_機能訓練計画書_基本] desc")
            MyBase.InvokeMakeList_H27機能訓練計画書("", "", "", "", "", "")
        Else
            クライアントForm.cmb通所介護計画書.SelectedItem = -1 '20150707

            '20150629
            c提供サービス計画書_H27通所介護計画書.通所介護計画書ComboLastSelectedIndex = -1
        End If

    End Sub

    '20150115
    ''' <summary>
    ''' 機能訓練計画書 項目
    ''' </summary>
    ''' <param name="d"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overrides Function InvokeMakeListData_H27機能訓練計画書(ByVal d As cデータ_基本) As FCLib.cComboData

        ' Finds the parent day-care plan by a linear scan of `mViewList`. If none matches, the
        ' label shows "No.00" with a default Date, and the key starts with "___".
        Dim data As cデータ_提供サービス計画_H27機能訓練計画01_基本 = CType(d, cデータ_提供サービス計画_H27機能訓練計画01_基本)

        Dim data_計画Tmp As cデータ_基本 '20150811

        Dim 通所介護計画書番号_int As Integer = 0
        Dim 通所介護計画書作成日 As New Date
        Dim 通所介護計画書PK As String = ""

        For Each data_計画Tmp In mViewList

            ' Skips day-care entries whose own label key is empty before casting them.
            If InvokeMakeListData(data_計画Tmp).内部キー = "" Then Continue For

            Dim data_計画 As cデータ_提供サービス計画書_H27通所介護計画書 = CType(data_計画Tmp, cデータ_提供サービス計画書_H27通所介護計画書)

            ' The key built from this match is "<day-care PK>___<training PK>", and the evaluation
            ' list later splits it on "___".
            If data_計画.PK_通所介護計画書 = data.FK_通所介護計画書 Then
                通所介護計画書番号_int = data_計画.計画書番号
                通所介護計画書作成日 = data_計画.作成日
                通所介護計画書PK = data_計画.PK_通所介護計画書
                Exit For
            End If
        Next

        '20150720
        Return New FCLib.cComboData("No." & Format(通所介護計画書番号_int, "0#") & " " & FCLib.fc.d日付関係.和暦YMD(通所介護計画書作成日, False) & " - No." & Format(data.計画書番号, "0#") & " " & FCLib.fc.d日付関係.和暦YMD(data.作成日, False), 通所介護計画書PK & "___" & data.PK_機能訓練計画書_基本)
    End Function


    Public Overrides Sub InvokeMakeList_H27機能訓練計画書_評価(Optional ByVal findStr As String = "", Optional ByVal key1 As String = "", Optional ByVal key2 As String = "", Optional ByVal key3 As String = "", Optional ByVal key4 As String = "", Optional ByVal orderStr As String = "")
        If クライアントForm.cmb機能訓練計画書.SelectedItem IsNot Nothing Then

            Dim tmp_機能訓練計画書_内部キー As String = CType(クライアントForm.cmb機能訓練計画書.SelectedItem, FCLib.cComboData).内部キー '20150725
            Dim vals() As String = {}

            If tmp_機能訓練計画書_内部キー <> "" Then
                vals = Split(tmp_機能訓練計画書_内部キー, "___")
            End If

            ' The query filters by user only, so all of the user's evaluations are listed,
            ' whichever training plan is selected. Order: day-care plan number from the FK prefix,
            ' then training plan key, then evaluation number, all descending.
            mViewList_H27機能訓練計画書_評価 = MakeListOfNew_H27機能訓練計画書_評価(DB_TBL_NAME_APPRAISAL, String.Format("[FK_利用者] = '{0}'", mFirstCare_共通情報.Selected利用者Key), "CAST(SUBSTRING([FK_通所介護計画書], 1, CHARINDEX('_', [FK_通所介護計画書]) - 1) AS int) desc, [FK_機能訓練計画書_基本] desc, [評価No] desc")

            ' The base fills the evaluation combo from `mViewList_H27機能訓練計画書_評価`, so its length
            ' checked next reflects the loaded rows.
            MyBase.InvokeMakeList_H27機能訓練計画書_評価("", "", "", "", "", "")

            '初期状態の設定
            If mViewList_H27機能訓練計画書_評価.Length = 0 Then
                '20150409
                Me.InvokeClearData()
                ' With no evaluations the screen is cleared and the base gets False with the three
                ' page controls; otherwise it gets True.
                MyBase.初期状態_コントロール全有効化(False, mH27機能訓練ボタン制御)
            Else
                MyBase.初期状態_コントロール全有効化(True, mH27機能訓練ボタン制御)
            End If
        Else
            クライアントForm.cmb機能訓練計画書_評価.SelectedIndex = -1 '20150707

            '20150629
            機能訓練計画書_評価ComboLastSelectedIndex = -1
        End If
    End Sub

    ''' <summary>
    ''' For each evaluation, scans every day-care plan against every training plan, rebuilding each
    ''' one's label as it goes, so the cost grows with the product of both list sizes. A match needs
    ''' the training plan's day-care FK to equal the evaluation's day-care FK, and its training key
    ''' to equal the evaluation's training FK.
    ''' </summary>
    Public Overrides Function InvokeMakeListData_H27機能訓練計画書_評価(ByVal d As cデータ_基本) As FCLib.cComboData
        Dim H27機能訓練計画書評価データ As cデータ_提供サービス計画_H27機能訓練計画04_評価
        H27機能訓練計画書評価データ = CType(d, cデータ_提供サービス計画_H27機能訓練計画04_評価)

        '20150115
        Dim data_計画Tmp As cデータ_基本
        Dim data_計画_見本Tmp As cデータ_基本

        Dim 通所介護計画書番号_int As Integer = 0
        Dim 通所介護計画書作成日 As New Date
        Dim 通所介護計画書PK As String = ""

        Dim 機能訓練計画書番号_int As Integer = 0
        Dim 機能訓練計画書作成日 As New Date

        Dim 評価日_String As String = ""
        Dim PK機能訓練計画書 As Integer = 0

        For Each data_計画Tmp In mViewList

            If InvokeMakeListData(data_計画Tmp).内部キー = "" Then Continue For
            Dim data_計画 As cデータ_提供サービス計画書_H27通所介護計画書 = CType(data_計画Tmp, cデータ_提供サービス計画書_H27通所介護計画書)

            For Each data_計画_見本Tmp In mViewList_H27機能訓練計画書
                If InvokeMakeListData_H27機能訓練計画書(data_計画_見本Tmp).内部キー = "" Then Continue For
                Dim data_計画_見本 As cデータ_提供サービス計画_H27機能訓練計画01_基本 = CType(data_計画_見本Tmp, cデータ_提供サービス計画_H27機能訓練計画01_基本)

                If data_計画.PK_通所介護計画書 = data_計画_見本.FK_通所介護計画書 Then
                    If data_計画_見本.FK_通所介護計画書 = H27機能訓練計画書評価データ.FK_通所介護計画書 AndAlso _
                        data_計画_見本.PK_機能訓練計画書_基本 = H27機能訓練計画書評価データ.FK_機能訓練計画書_基本 Then

                        '20150409
                        '通所介護計画書 項目
                        通所介護計画書番号_int = data_計画.計画書番号
                        通所介護計画書作成日 = data_計画.作成日
                        通所介護計画書PK = data_計画.PK_通所介護計画書
                        '機能訓練計画書 項目
                        機能訓練計画書番号_int = data_計画_見本.計画書番号
                        機能訓練計画書作成日 = data_計画_見本.作成日

                        ' `Exit For` leaves only the inner loop. The outer loop continues, but
                        ' only the day-care plan whose key matches can satisfy the test again.
                        PK機能訓練計画書 = data_計画_見本.PK_機能訓練計画書_基本
                        Exit For
                    End If
                End If
            Next
        Next

        '評価 項目
        If H27機能訓練計画書評価データ.評価日 <> System.DateTime.MinValue Then
            評価日_String = FCLib.fc.d日付関係.和暦YMD(H27機能訓練計画書評価データ.評価日, False)
        End If

        ' An evaluation date of `DateTime.MinValue` leaves the date text empty, e.g. "No.02 d1 -
        ' No.01 d2 - No.03 ". The key has five "___"-separated parts: day-care PK, training PK,
        ' evaluation PK, evaluation number, and update key.
        Return New FCLib.cComboData("No." & Format(通所介護計画書番号_int, "0#") & " " & FCLib.fc.d日付関係.和暦YMD(通所介護計画書作成日, False) & " - No." & Format(機能訓練計画書番号_int, "0#") & " " & FCLib.fc.d日付関係.和暦YMD(機能訓練計画書作成日, False) & " - No." & Format(H27機能訓練計画書評価データ.評価No, "0#") & " " & 評価日_String, 通所介護計画書PK & "___" & PK機能訓練計画書 & "___" & H27機能訓練計画書評価データ.PK_機能訓練計画書_評価 & "___" & H27機能訓練計画書評価データ.評価No & "___" & H27機能訓練計画書評価データ.更新キー)
    End Function


    ''' <summary>
    ''' Only records the day-care choice, in the day-care plan screen's shared property, so every
    ''' page sees the same index.
    ''' </summary>
    Public Overrides Sub クライアントForm_DataListSelected(sender As Object, e As EventArgs)

        If クライアントForm.cmb通所介護計画書.SelectedItem IsNot Nothing Then


            c提供サービス計画書_H27通所介護計画書.通所介護計画書ComboLastSelectedIndex = クライアントForm.cmb通所介護計画書.SelectedIndex

        Else
            c提供サービス計画書_H27通所介護計画書.通所介護計画書ComboLastSelectedIndex = -1
        End If

    End Sub


    ''' <summary>
    ''' Runs the base handling first, then saves the index in the training plan screen's shared
    ''' property, or -1 when nothing is selected.
    ''' </summary>
    Public Overrides Sub クライアントForm_DataListSelected_H27機能訓練計画書(sender As Object, e As EventArgs)

        MyBase.クライアントForm_DataListSelected_H27機能訓練計画書(sender, e)

        If クライアントForm.cmb機能訓練計画書.SelectedItem IsNot Nothing Then
            c提供サービス計画書_H27機能訓練計画書.機能訓練計画書ComboLastSelectedIndex = クライアントForm.cmb機能訓練計画書.SelectedIndex

        Else
            c提供サービス計画書_H27機能訓練計画書.機能訓練計画書ComboLastSelectedIndex = -1
        End If

    End Sub

    ''' <summary>
    ''' After a new evaluation is made, rebuilds the row's expected label and looks it up by exact
    ''' text. Example: training text "No.02 d1 - No.01 d2", evaluation number 3, date d3 gives
    ''' "No.02 d1 - No.01 d2 - No.03 d3". This must match `InvokeMakeListData_H27機能訓練計画書_評価`
    ''' character for character, or nothing is found.
    ''' </summary>
    Public Overrides Sub クライアントForm_DataListSelected_H27機能訓練計画書_評価(sender As Object, e As EventArgs)

        MyBase.クライアントForm_DataListSelected_H27機能訓練計画書_評価(sender, e)


        If IsMake評価Dialog Then

            '.newFormするための、機能訓練計画書との連動
            If Not _機能訓練計画書_評価_新規作成時選択_計画書No = "" Then
                Dim 介護計画書番号_日付 As String
                Dim 評価日 As String
                Dim db As FCLib.cAdo = FCLib.fc.AdoObj_Seq
                Dim index1 As Integer
                Dim tmpSelIndex As Integer

                '評価No
                Dim 評価No As Integer
                評価No = cデータ_提供サービス計画_H27機能訓練計画01_基本.Get評価No(db, _評価_新規作成時選択_PK機能訓練, mFirstCare_共通情報.Selected利用者Key, False)

                評価日 = FCLib.fc.d日付関係.和暦YMD(_評価_新規作成時_評価日, False)
                介護計画書番号_日付 = _機能訓練計画書_評価_新規作成時選択_計画書No & " - No." & Format(評価No, "0#") & " " & 評価日

                ' `FindStringExact` returns -1 when no item matches. In that case
                ' `mSelIndex_機能訓練_評価` keeps its previous value.
                index1 = Me.クライアントForm.cmb機能訓練計画書_評価.FindStringExact(介護計画書番号_日付)

                If index1 > -1 Then
                    tmpSelIndex = index1
                    Me.mSelIndex_機能訓練_評価 = tmpSelIndex
                End If
            End If
        End If

        'イベント
        If Me.クライアントForm.cmb機能訓練計画書_評価.SelectedItem IsNot Nothing Then

            機能訓練計画書_評価ComboLastSelectedIndex = Me.クライアントForm.cmb機能訓練計画書_評価.SelectedIndex
        Else
            機能訓練計画書_評価ComboLastSelectedIndex = -1
        End If


    End Sub

    ''' <summary>
    ''' `SetPrintData_機能訓練` replaces `mData` before the print class is built. The print class
    ''' receives the user key, that data, the current day-care and evaluation combo texts, and a
    ''' fixed title.
    ''' </summary>
    Protected Overrides Sub Create印刷処理クラスインスタンス()
        mData = SetPrintData_機能訓練(mData)
        m印刷処理クラス = New c提供サービス計画書_印刷_H27機能訓練(クライアントForm, mFirstCare_共通情報.Selected利用者Key, mData, en.サービス種類.通所介護, 0, クライアントForm.cmb通所介護計画書.Text, クライアントForm.cmb機能訓練計画書_評価.Text, "個別機能訓練計画評価書", True)
    End Sub
    Protected Overrides ReadOnly Property 印刷処理クラス() As I印刷_計画書系_基本
        Get
            Return m印刷処理クラス
        End Get
    End Property
    Protected Overrides Sub 印刷処理クラス_ダイアログLoad(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' After the base handlers, every input routes its change event to `Event_値変更`. Each of the
    ''' twelve achievement radios also gets a Click handler for Shift-clear, and the four goal boxes
    ''' get caret hiding.
    ''' </summary>
    Public Overrides Sub AddHandler_Sub()
        MyBase.AddHandler_Sub()

        With クライアントForm
            AddHandler .My提供サービス_H27計画書ページ切り替えボタン1._MyButtonsClicking, AddressOf クライアントForm_ページ切り替えボタンClicking
            AddHandler .MyHcmb機能訓練共同評価者._MyTextChanged, AddressOf Event_値変更

            AddHandler .SMyDate再評価日._MyTextChanged, AddressOf Event_値変更
            AddHandler .tb実施後の変化.TextChanged, AddressOf Event_値変更

            AddHandler .rdo加算1長期一部.CheckedChanged, AddressOf Event_値変更
            AddHandler .rdo加算1長期達成.CheckedChanged, AddressOf Event_値変更
            AddHandler .rdo加算1長期未達成.CheckedChanged, AddressOf Event_値変更
            AddHandler .rdo加算1短期一部.CheckedChanged, AddressOf Event_値変更
            AddHandler .rdo加算1短期達成.CheckedChanged, AddressOf Event_値変更
            AddHandler .rdo加算1短期未達成.CheckedChanged, AddressOf Event_値変更
            AddHandler .rdo加算2長期一部.CheckedChanged, AddressOf Event_値変更
            AddHandler .rdo加算2長期達成.CheckedChanged, AddressOf Event_値変更
            AddHandler .rdo加算2長期未達成.CheckedChanged, AddressOf Event_値変更
            AddHandler .rdo加算2短期一部.CheckedChanged, AddressOf Event_値変更
            AddHandler .rdo加算2短期達成.CheckedChanged, AddressOf Event_値変更
            AddHandler .rdo加算2短期未達成.CheckedChanged, AddressOf Event_値変更

            ' WinForms checks an auto-check radio before raising Click. So Shift+click always ends
            ' with the clicked radio cleared, leaving its group with no achievement level.
            AddHandler .rdo加算1長期一部.Click, AddressOf Event_RadioButtonCheckedClear
            AddHandler .rdo加算1長期達成.Click, AddressOf Event_RadioButtonCheckedClear
            AddHandler .rdo加算1長期未達成.Click, AddressOf Event_RadioButtonCheckedClear
            AddHandler .rdo加算1短期一部.Click, AddressOf Event_RadioButtonCheckedClear
            AddHandler .rdo加算1短期達成.Click, AddressOf Event_RadioButtonCheckedClear
            AddHandler .rdo加算1短期未達成.Click, AddressOf Event_RadioButtonCheckedClear
            AddHandler .rdo加算2長期一部.Click, AddressOf Event_RadioButtonCheckedClear
            AddHandler .rdo加算2長期達成.Click, AddressOf Event_RadioButtonCheckedClear
            AddHandler .rdo加算2長期未達成.Click, AddressOf Event_RadioButtonCheckedClear
            AddHandler .rdo加算2短期一部.Click, AddressOf Event_RadioButtonCheckedClear
            AddHandler .rdo加算2短期達成.Click, AddressOf Event_RadioButtonCheckedClear
            AddHandler .rdo加算2短期未達成.Click, AddressOf Event_RadioButtonCheckedClear

            AddHandler .tb加算1長期目標.GotFocus, AddressOf _MyGotFocus_tb加算1長期目標
            AddHandler .tb加算1短期目標.GotFocus, AddressOf _MyGotFocus_tb加算1短期目標
            AddHandler .tb加算2長期目標.GotFocus, AddressOf _MyGotFocus_tb加算2長期目標
            AddHandler .tb加算2短期目標.GotFocus, AddressOf _MyGotFocus_tb加算2短期目標

        End With

    End Sub

    ''' <summary>
    ''' The evaluation date is the only required field, and `isNew` is not used. When FCLib treats
    ''' the date as null, a message is shown, focus moves to the date control, and saving stops.
    ''' </summary>
    Public Overrides Function IsDataOK(ByVal isNew As Boolean) As Boolean
        '必須項目チェック
        If FCLib.mAdo.isNullDate(mData.評価データ.評価日) Then
            MsgBox("「評価日」を指定してください。")
            クライアントForm.SMyDate再評価日.Focus()
            Return False
        Else
            Return True
        End If
    End Function
    ''' <summary>
    ''' Passes the change state from `カテゴリ別共通リスト_Clicking` to the page buttons; `isCancel` is not
    ''' touched here.
    ''' </summary>
    Private Sub クライアントForm_ページ切り替えボタンClicking(ByVal sender As MyButton, ByRef isCancel As Boolean)
        Dim is変更 As Boolean
        カテゴリ別共通リスト_Clicking(is変更)
        クライアントForm.My提供サービス_H27計画書ページ切り替えボタン1.変更フラグ = is変更

    End Sub

    ''' <summary>
    ''' After the base setup, only combos whose `Tag` contains "評価者" are refilled: with active staff
    ''' from the cache, showing "Sei Mei" with `SyokuinCode` as key. Nothing entries and inactive
    ''' staff are skipped.
    ''' </summary>
    Public Overrides Sub bcInitCombo(ByVal combo As System.Windows.Forms.ComboBox)
        MyBase.bcInitCombo(combo)

        If combo Is Nothing OrElse combo.Tag Is Nothing Then
            Exit Sub
        End If

        Dim f As String = CType(combo.Tag, String)

        Dim cComboName As String = combo.Name

        Dim splitNm() As String = Nothing

        With combo
            If InStr(f, "評価者") > 0 Then
                .Items.Clear()
                Dim data As cデータ_ログイン
                For Each data In mCashManager.mSyokuinJoho
                    If Not (data Is Nothing) AndAlso data.IsYuko Then
                        .Items.Add(New FCLib.cComboData(data.Sei & " " & data.Mei, data.SyokuinCode))
                    End If
                Next
            End If
        End With

    End Sub

    Public Overrides Sub InvokeEnabledControls(ByRef itemList As List(Of cItemData), ByVal isEnabled As Boolean)
        MyBase.InvokeEnabledControls(itemList, isEnabled)
    End Sub

    ''' <summary>
    ''' Prepares a new evaluation. It links it to the chosen day-care and training plans and sets
    ''' the date. The choices are kept in the shared fields so the new row can be reselected after
    ''' creation.
    ''' </summary>
    Public Overrides Sub Invoke新規作成時DataSet(ByVal NewDate As Date, ByVal PK通所介護計画書 As String, _
                                                ByVal PK機能訓練計画書 As Integer, ByVal 機能訓練計画書SelectedText As String)  '20150707 機能訓練計画書 ComboBoxの表示

        ' These two FKs must match the chosen plans, because the evaluation label is built by
        ' matching them against the loaded lists.
        mData.評価データ.FK_通所介護計画書 = PK通所介護計画書  '20150707 通所介護計画書 ComboBoxの表示
        mData.評価データ.FK_機能訓練計画書_基本 = PK機能訓練計画書 '20150707 機能訓練計画書 ComboBoxの表示
        mData.評価データ.評価日 = NewDate  '20150707
        _機能訓練計画書_評価_新規作成時選択_計画書No = 機能訓練計画書SelectedText  '20150707

        _評価_新規作成時選択_PK通所介護 = PK通所介護計画書
        _評価_新規作成時選択_PK機能訓練 = PK機能訓練計画書

        '評価者
        mData.評価データ.評価者 = FCLib.PropRes.LoginUserName

        ' The evaluator defaults to the login name, but the "admin" login gets a blank evaluator;
        ' `LCase` makes this case-insensitive.
        If LCase(FCLib.PropRes.LoginUserId) = "admin" Then
            mData.評価データ.評価者 = ""
        End If

        ' Shows the plan's goals, then enables each achievement group only when its goal text is
        ' non-empty, so no level can be picked for a missing goal.
        With クライアントForm

            .SMyDate再評価日._My日付 = mData.評価データ.評価日
            .cmb評価者.Text = mData.評価データ.評価者
            .tb加算1長期目標.Text = mData.目標データ.加算1_長期_目標
            .tb加算1短期目標.Text = mData.目標データ.加算1_短期_目標
            .tb加算2長期目標.Text = mData.目標データ.加算2_長期_目標
            .tb加算2短期目標.Text = mData.目標データ.加算2_短期_目標

            '目標が空白の場合、目標達成度を編集できないようにする    
            If .tb加算1長期目標.Text = "" Then
                .rdo加算1長期達成.Enabled = False
                .rdo加算1長期一部.Enabled = False
                .rdo加算1長期未達成.Enabled = False
            Else
                .rdo加算1長期達成.Enabled = True
                .rdo加算1長期一部.Enabled = True
                .rdo加算1長期未達成.Enabled = True
            End If

            If .tb加算1短期目標.Text = "" Then
                .rdo加算1短期達成.Enabled = False
                .rdo加算1短期一部.Enabled = False
                .rdo加算1短期未達成.Enabled = False
            Else
                .rdo加算1短期達成.Enabled = True
                .rdo加算1短期一部.Enabled = True
                .rdo加算1短期未達成.Enabled = True
            End If

            If .tb加算2長期目標.Text = "" Then
                .rdo加算2長期達成.Enabled = False
                .rdo加算2長期一部.Enabled = False
                .rdo加算2長期未達成.Enabled = False
            Else
                .rdo加算2長期達成.Enabled = True
                .rdo加算2長期一部.Enabled = True
                .rdo加算2長期未達成.Enabled = True
            End If

            If .tb加算2短期目標.Text = "" Then
                .rdo加算2短期達成.Enabled = False
                .rdo加算2短期一部.Enabled = False
                .rdo加算2短期未達成.Enabled = False
            Else
                .rdo加算2短期達成.Enabled = True
                .rdo加算2短期一部.Enabled = True
                .rdo加算2短期未達成.Enabled = True
            End If

        End With

        '2015428
        cデータ_提供サービス計画_H27機能訓練計画01_基本.Is機能訓練計画書_評価 = True
        ' These shared flags on the training data class mark the current work as a new evaluation.
        cデータ_提供サービス計画_H27機能訓練計画01_基本.IsNew_機能訓練計画書_評価 = True

        ' Cleared so the freshly filled fields are not treated as an update.
        Me.IsUpdate = False


    End Sub
    Public Sub データ複写後の処理_H27計画書(ByVal NewDate As Date)

    End Sub


    ''' <summary>
    ''' Clears evaluator, co-evaluator, goals, achievement radios, date and change text, then
    ''' returns whatever the base clear returns.
    ''' </summary>
    Public Overrides Function InvokeClearData() As Boolean
        With クライアントForm
            .cmb評価者.Text = ""

            .MyHcmb機能訓練共同評価者._Myデータ取得または設定 = "" '20150507


            .tb加算1長期目標.Text = ""
            .tb加算1短期目標.Text = ""

            .rdo加算1長期達成.Checked = False
            .rdo加算1長期一部.Checked = False
            .rdo加算1長期未達成.Checked = False
            .rdo加算1短期達成.Checked = False
            .rdo加算1短期一部.Checked = False
            .rdo加算1短期未達成.Checked = False

            .tb加算2長期目標.Text = ""
            .tb加算2短期目標.Text = ""
            .rdo加算2長期達成.Checked = False
            .rdo加算2長期一部.Checked = False
            .rdo加算2長期未達成.Checked = False
            .rdo加算2短期達成.Checked = False
            .rdo加算2短期一部.Checked = False
            .rdo加算2短期未達成.Checked = False

            .SMyDate再評価日._My日付 = Nothing '20150525 追加
            .tb実施後の変化.Text = ""

        End With


        If MyBase.InvokeClearData() Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' `IsUpdate` is reset whenever any of the three combos has a selection. A blank evaluator
    ''' stays blank for "admin" and becomes the login name for anyone else.
    ''' </summary>
    Public Overrides Sub InvokeData2Screen()

        With クライアントForm
            If Not IsNothing(.cmb通所介護計画書) Then
                If .cmb通所介護計画書.SelectedItem IsNot Nothing Then
                    Me.IsUpdate = False
                End If
            End If


            If Not IsNothing(.cmb機能訓練計画書) Then
                If .cmb機能訓練計画書.SelectedItem IsNot Nothing Then
                    Me.IsUpdate = False
                End If
            End If


            If Not IsNothing(.cmb機能訓練計画書_評価) Then
                If .cmb機能訓練計画書_評価.SelectedItem IsNot Nothing Then
                    Me.IsUpdate = False
                End If
            End If


            If mData.評価データ.評価者 = "" AndAlso LCase(FCLib.PropRes.LoginUserId) = "admin" Then
                mData.評価データ.評価者 = ""
            ElseIf mData.評価データ.評価者 = "" Then
                mData.評価データ.評価者 = FCLib.PropRes.LoginUserName
            End If

            .MyHcmb機能訓練共同評価者._Myデータ取得または設定 = mData.評価データ.共同評価者

            .tb加算1長期目標.Text = mData.目標データ.加算1_長期_目標
            .tb加算1短期目標.Text = mData.目標データ.加算1_短期_目標

            ' Stored values "達成", "一部" and "未達" pick a radio. `InvokeScreen2Data` saves the
            ' radio's `Text`, so a caption different from these words would not be reselected on
            ' reload.
            Select Case mData.評価データ.加算1_長期_目標達成度
                Case "達成"
                    .rdo加算1長期達成.Checked = True
                Case "一部"
                    .rdo加算1長期一部.Checked = True
                Case "未達"
                    .rdo加算1長期未達成.Checked = True
                Case Else
                    .rdo加算1長期達成.Checked = False
                    .rdo加算1長期一部.Checked = False
                    .rdo加算1長期未達成.Checked = False
            End Select

            ' A blank goal overrides any stored level: all three radios are unchecked and
            ' disabled. The same rule repeats for the other three goals below.
            If mData.目標データ.加算1_長期_目標 = "" Then
                .rdo加算1長期達成.Checked = False
                .rdo加算1長期一部.Checked = False
                .rdo加算1長期未達成.Checked = False

                .rdo加算1長期達成.Enabled = False
                .rdo加算1長期一部.Enabled = False
                .rdo加算1長期未達成.Enabled = False

            Else
                .rdo加算1長期達成.Enabled = True
                .rdo加算1長期一部.Enabled = True
                .rdo加算1長期未達成.Enabled = True
            End If


            ' Same mapping for the short-term goal of 加算1, followed by the same blank-goal rule.
            Select Case mData.評価データ.加算1_短期_目標達成度
                Case "達成"
                    .rdo加算1短期達成.Checked = True
                Case "一部"
                    .rdo加算1短期一部.Checked = True
                Case "未達"
                    .rdo加算1短期未達成.Checked = True
                Case Else
                    .rdo加算1短期達成.Checked = False
                    .rdo加算1短期一部.Checked = False
                    .rdo加算1短期未達成.Checked = False
            End Select

            If mData.目標データ.加算1_短期_目標 = "" Then
                .rdo加算1短期達成.Checked = False
                .rdo加算1短期一部.Checked = False
                .rdo加算1短期未達成.Checked = False

                .rdo加算1短期達成.Enabled = False
                .rdo加算1短期一部.Enabled = False
                .rdo加算1短期未達成.Enabled = False

            Else
                .rdo加算1短期達成.Enabled = True
                .rdo加算1短期一部.Enabled = True
                .rdo加算1短期未達成.Enabled = True
            End If


            .tb加算2長期目標.Text = mData.目標データ.加算2_長期_目標
            .tb加算2短期目標.Text = mData.目標データ.加算2_短期_目標

            ' Same mapping for the long-term goal of 加算2.
            Select Case mData.評価データ.加算2_長期_目標達成度
                Case "達成"
                    .rdo加算2長期達成.Checked = True
                Case "一部"
                    .rdo加算2長期一部.Checked = True
                Case "未達"
                    .rdo加算2長期未達成.Checked = True
                Case Else
                    .rdo加算2長期達成.Checked = False
                    .rdo加算2長期一部.Checked = False
                    .rdo加算2長期未達成.Checked = False
            End Select

            If mData.目標データ.加算2_長期_目標 = "" Then
                .rdo加算2長期達成.Checked = False
                .rdo加算2長期一部.Checked = False
                .rdo加算2長期未達成.Checked = False

                .rdo加算2長期達成.Enabled = False
                .rdo加算2長期一部.Enabled = False
                .rdo加算2長期未達成.Enabled = False
            Else
                .rdo加算2長期達成.Enabled = True
                .rdo加算2長期一部.Enabled = True
                .rdo加算2長期未達成.Enabled = True
            End If


            ' Same mapping for the short-term goal of 加算2.
            Select Case mData.評価データ.加算2_短期_目標達成度
                Case "達成"
                    .rdo加算2短期達成.Checked = True
                Case "一部"
                    .rdo加算2短期一部.Checked = True
                Case "未達"
                    .rdo加算2短期未達成.Checked = True
                Case Else
                    .rdo加算2短期達成.Checked = False
                    .rdo加算2短期一部.Checked = False
                    .rdo加算2短期未達成.Checked = False
            End Select

            If mData.目標データ.加算2_短期_目標 = "" Then
                .rdo加算2短期達成.Checked = False
                .rdo加算2短期一部.Checked = False
                .rdo加算2短期未達成.Checked = False

                .rdo加算2短期達成.Enabled = False
                .rdo加算2短期一部.Enabled = False
                .rdo加算2短期未達成.Enabled = False
            Else
                .rdo加算2短期達成.Enabled = True
                .rdo加算2短期一部.Enabled = True
                .rdo加算2短期未達成.Enabled = True
            End If


            ' Date and change text are loaded last inside the `With` block, before the base call.
            .SMyDate再評価日._My日付 = mData.評価データ.評価日
            .tb実施後の変化.Text = mData.評価データ.プログラム実施後の変化

        End With


        ' The evaluator is set after the base call, so its text is what stays on screen.
        MyBase.InvokeData2Screen()

        ' The handler is detached around the assignment, so loading the evaluator does not reach
        ' `Event_値変更` as an edit. Reattaching also wires `cmb評価者` the first time.
        RemoveHandler クライアントForm.cmb評価者.TextChanged, AddressOf Event_値変更
        クライアントForm.cmb評価者.Text = mData.評価データ.評価者
        AddHandler クライアントForm.cmb評価者.TextChanged, AddressOf Event_値変更

    End Sub
    ''' <summary>
    ''' Copies the screen into `mData.評価データ` and sets the shared values the reselection uses, then
    ''' returns the base result.
    ''' </summary>
    Public Overrides Function InvokeScreen2Data() As Boolean
        With クライアントForm

            ' Ties the evaluation to the training plan currently held in `mData`, whatever FK it
            ' had before.
            mData.評価データ.FK_機能訓練計画書_基本 = mData.PK_機能訓練計画書_基本
            mData.評価データ.評価者 = .cmb評価者.Text
            mData.評価データ.共同評価者 = .MyHcmb機能訓練共同評価者._Myデータ取得または設定
            ' Saves the co-evaluator history right away, before the base save runs.
            .MyHcmb機能訓練共同評価者._Myデータ保存("")


            ' The first checked radio's `Text` is stored; an empty string means no level was
            ' chosen.
            If .rdo加算1長期達成.Checked = True Then
                mData.評価データ.加算1_長期_目標達成度 = .rdo加算1長期達成.Text
            ElseIf .rdo加算1長期一部.Checked = True Then
                mData.評価データ.加算1_長期_目標達成度 = .rdo加算1長期一部.Text
            ElseIf .rdo加算1長期未達成.Checked = True Then
                mData.評価データ.加算1_長期_目標達成度 = .rdo加算1長期未達成.Text
            Else : mData.評価データ.加算1_長期_目標達成度 = ""
            End If

            If .rdo加算1短期達成.Checked = True Then
                mData.評価データ.加算1_短期_目標達成度 = .rdo加算1短期達成.Text
            ElseIf .rdo加算1短期一部.Checked = True Then
                mData.評価データ.加算1_短期_目標達成度 = .rdo加算1短期一部.Text
            ElseIf .rdo加算1短期未達成.Checked = True Then
                mData.評価データ.加算1_短期_目標達成度 = .rdo加算1短期未達成.Text
            Else : mData.評価データ.加算1_短期_目標達成度 = ""
            End If

            If .rdo加算2長期達成.Checked = True Then
                mData.評価データ.加算2_長期_目標達成度 = .rdo加算2長期達成.Text
            ElseIf .rdo加算2長期一部.Checked = True Then
                mData.評価データ.加算2_長期_目標達成度 = .rdo加算2長期一部.Text
            ElseIf .rdo加算2長期未達成.Checked = True Then
                mData.評価データ.加算2_長期_目標達成度 = .rdo加算2長期未達成.Text
            Else : mData.評価データ.加算2_長期_目標達成度 = ""
            End If

            If .rdo加算2短期達成.Checked = True Then
                mData.評価データ.加算2_短期_目標達成度 = .rdo加算2短期達成.Text
            ElseIf .rdo加算2短期一部.Checked = True Then
                mData.評価データ.加算2_短期_目標達成度 = .rdo加算2短期一部.Text
            ElseIf .rdo加算2短期未達成.Checked = True Then
                mData.評価データ.加算2_短期_目標達成度 = .rdo加算2短期未達成.Text
            Else : mData.評価データ.加算2_短期_目標達成度 = ""
            End If

            ' Read after the radios; `IsDataOK` later rejects this date if it is null.
            mData.評価データ.評価日 = .SMyDate再評価日._My日付
            mData.評価データ.プログラム実施後の変化 = .tb実施後の変化.Text

        End With

        '2015428
        cデータ_提供サービス計画_H27機能訓練計画01_基本.Is機能訓練計画書_評価 = True
        ' The evaluation number and date are shared so the selection handler can rebuild the saved
        ' row's label.
        cデータ_提供サービス計画_H27機能訓練計画01_基本.w機能訓練計画書_評価No = mData.評価データ.評価No
        評価_新規作成時_評価日 = mData.評価データ.評価日


        If MyBase.InvokeScreen2Data Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Updates the user's stored evaluation date for this training plan before the base refreshes
    ''' the user list.
    ''' </summary>
    Public Overrides Sub 利用者リスト更新()
        Call 利用者個人_H27機能訓練計画書評価日_update(mFirstCare_共通情報.Selected利用者Key)

        MyBase.利用者リスト更新()
    End Sub


    ''' <summary>
    ''' ラジオボタンのチェックを外す関数
    ''' </summary>
    ''' <param name="sender">shiftキーを押しながらラジオボタンをクリックしたオブジェクト</param>
    ''' <param name="e"><see cref="system.eventargs"/></param>
    ''' <remarks></remarks>
    Private Sub Event_RadioButtonCheckedClear(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' `DirectCast` would throw for a non-radio sender. It is attached only to the twelve
        ' achievement radios.
        Dim rdo As System.Windows.Forms.RadioButton = DirectCast(sender, System.Windows.Forms.RadioButton)

        If rdo.Checked = True Then

            If My.Computer.Keyboard.ShiftKeyDown = True Then

                rdo.Checked = False

            End If

        End If

    End Sub


    ''' <summary>
    ''' The four `GotFocus` handlers each hide the caret of their own goal box through the form's
    ''' handle.
    ''' </summary>
    Private Sub _MyGotFocus_tb加算1長期目標(sender As Object, e As EventArgs)
        Call HideCaret(クライアントForm.tb加算1長期目標.Handle)
    End Sub


    Private Sub _MyGotFocus_tb加算1短期目標(sender As Object, e As EventArgs)
        Call HideCaret(クライアントForm.tb加算1短期目標.Handle)
    End Sub

    Private Sub _MyGotFocus_tb加算2長期目標(sender As Object, e As EventArgs)
        Call HideCaret(クライアントForm.tb加算2長期目標.Handle)
    End Sub

    Private Sub _MyGotFocus_tb加算2短期目標(sender As Object, e As EventArgs)
        Call HideCaret(クライアントForm.tb加算2短期目標.Handle)
    End Sub


End Class
