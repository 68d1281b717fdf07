' Runs the preventive-care service evaluation screen by wrapping its form and plugging into the
' base plan screen's hooks for listing, loading, displaying, reading back and saving data. The
' plan list comes from the selected user's basic-information records, and each list entry carries
' the plan key that links the evaluation rows. Row buttons hand their work to the evaluation
' panel. A copy button fills an empty table with the goals from the matching support plan.
' Printing reuses the preventive service plan print class, with its dialog limited to the
' evaluation section.
Imports FCLib
Imports FCLib.fc

Public Class c予防計画書_サービス評価表
    Inherits Abstract画面_基本_計画書関連
    ''' <summary>
    ''' Set to Nothing again by クライアントForm_Nothing.
    ''' </summary>
    Private WithEvents クライアントForm As f予防計画書_サービス評価表

    Public Const DB_TBL_NAME As String = "T_サービス計画_予防_サービス評価表01_基本"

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
    Private mData As cデータ_予防計画書_サービス評価表

    Public Sub New()
        クライアントForm = New f予防計画書_サービス評価表

        ' The array holds exactly one element, the plan page button, for the base class to read.
        ReDim m無視するコントロール(0)
        m無視するコントロール(0) = クライアントForm.My予防_計画書PageButton1

        AddHandler_Sub()
        ' The form is registered and marked loaded before the control list is built from it.
        Run.クライアントForm = クライアントForm
        Run.クライアントFormLoadCompeted = True
        Dim itemList As List(Of cItemData) = CreateControlList()
        Call mBrivariaModule.SetContextMenu(DB_TBL_NAME, itemList, "")
        ' The data object gets the same item list that the context menu was set up with, so both
        ' work on one set of controls and columns.
        mData = New cデータ_予防計画書_サービス評価表(itemList, DB_TBL_NAME)

        ' The {0} placeholder is filled with a plan key to select the evaluation record for that
        ' plan.
        mFindKey = "[FK_計画_基準] = '{0}'"
        ' The selected plan index is shared through mBrivariaModule, so this screen opens on the
        ' plan last chosen on another preventive plan screen.
        mSelIndex = mBrivariaModule.m予防計画書SelectedIndex
    End Sub

    Public Overrides ReadOnly Property PropData() As cデータ_基本
        Get
            Return mData
        End Get
    End Property

    Public Overrides Sub AddHandler_Sub()
        MyBase.AddHandler_Sub()
        AddHandler クライアントForm.My予防_計画書PageButton1._MyButtonsClicking, AddressOf クライアントForm_計画書PageButtonsCliking
        AddHandler クライアントForm.Myサービス評価表パネル1.TextChanged, AddressOf Event_値変更
        AddHandler クライアントForm.btn行追加.Click, AddressOf btn行追加Click
        AddHandler クライアントForm.btn行削除.Click, AddressOf btn行削除Click
        AddHandler クライアントForm.btn上移動.Click, AddressOf btn上移動Click
        AddHandler クライアントForm.btn下移動.Click, AddressOf btn下移動Click
        AddHandler クライアントForm.btn目標複写.Click, AddressOf クライアントForm_btn目標複写Click
    End Sub
    Public Overrides Sub InvokeDataSelectListChanged_Load前()
        With クライアントForm
            ' The selected row is cleared before new data loads, so no row from the previous plan
            ' stays selected.
            .Myサービス評価表パネル1.選択行 = Nothing
        End With
    End Sub
    Public Overrides Sub クライアントForm_DataListSelected(ByVal sender As Object, ByVal e As System.EventArgs)
        MyBase.クライアントForm_DataListSelected(sender, e)
        ' The new selection is written back to the shared index, which other preventive plan
        ' screens read when they open.
        mBrivariaModule.m予防計画書SelectedIndex = mSelIndex
    End Sub
    Public Overrides Function InvokeClearData() As Boolean
        MyBase.InvokeClearData()
        With クライアントForm
            .Myサービス評価表パネル1.行ClearData()
        End With
    End Function
    Private m印刷処理クラス As c印刷_サービス計画_予防サービス計画
    Protected Overrides Sub Create印刷処理クラスインスタンス()
        ' The print class gets the current plan list, the selected index and the plan key, so it
        ' prints the plan shown on screen.
        m印刷処理クラス = New c印刷_サービス計画_予防サービス計画(クライアントForm, mFirstCare_共通情報.Selected利用者Key, mViewList, 画面_DataSelectList.SelectedIndex, mData, mData.FK_計画_基準)
    End Sub
    Protected Overrides ReadOnly Property 印刷処理クラス() As I印刷_計画書系_基本
        Get
            Return m印刷処理クラス
        End Get
    End Property
    Protected Overrides Sub 印刷処理クラス_ダイアログLoad(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Only the evaluation section is checked and left enabled; every other section is
        ' unchecked and locked.
        With CType(sender, Dlg印刷_サービス計画_予防サービス計画)
            .chk基本情報1.Checked = False
            .chk基本情報2.Checked = False
            .chk基本チェックリスト.Checked = False
            .chk週間計画表.Checked = False
            .chk支援計画表.Checked = False
            .chkサービス評価表.Checked = True

            .chk基本情報1.Enabled = False
            .chk基本情報2.Enabled = False
            .chk基本チェックリスト.Enabled = False
            .chk週間計画表.Enabled = False
            .chk支援計画表.Enabled = False
            .chkサービス評価表.Enabled = True
        End With
    End Sub
    Public Overrides Sub InvokeEnabledControls(ByRef itemList As List(Of cItemData), ByVal isEnabled As Boolean)
        MyBase.InvokeEnabledControls(itemList, isEnabled)
        With クライアントForm
            ' The print button follows the same enabled state as the data controls.
            .btn印刷.Enabled = isEnabled
        End With
    End Sub
    Public Overrides Sub InvokeMakeList(Optional ByVal findStr As String = "", Optional ByVal key1 As String = "", Optional ByVal key2 As String = "", Optional ByVal key3 As String = "", Optional ByVal key4 As String = "", Optional ByVal orderStr As String = "")
        ' The list is built from the user's basic-information records, newest plan number first;
        ' the filter and key arguments are ignored, and the base is called with empty ones.
        mViewList = cデータ_基本.MakeList(Of cデータ_予防計画書_基本情報1)("T_サービス計画_予防_基本情報1", String.Format("[FK_利用者] = '{0}'", mFirstCare_共通情報.Selected利用者Key), "[計画書番号] desc", "", Nothing)

        MyBase.InvokeMakeList("", "", "", "", "", "")
    End Sub
    Public Overrides Function InvokeMakeListData(ByVal d As cデータ_基本) As cComboData
        Dim d1 As cデータ_予防計画書_基本情報1 = CType(d, cデータ_予防計画書_基本情報1)
        ' For example, plan number 3 becomes "03" under the "0#" format, followed by a full-width
        ' space and the Japanese-era date; the plan key is the entry's value.
        Return New cComboData(Format(d1.計画書番号, "0#") & "　" & fc.d日付関係.和暦YMD(d1.計画基準日, False), CStr(d1.PK_計画_基準))
    End Function
    Public Overrides Sub InvokeLoadData(Optional ByVal findStr As String = "")
        MyBase.InvokeLoadData(findStr)
    End Sub
    Public Overrides Sub InvokeData2Screen()

        MyBase.InvokeData2Screen()
        'データの表示（セット）
        With クライアントForm
            ' Rows are pushed into the panel, and IsUpdate is reset afterwards so that the panel's
            ' text-change events during display do not count as user edits.
            .Myサービス評価表パネル1.行Data2Screen(mData.詳細行データ, False)
        End With
        IsUpdate = False
    End Sub
    Private Sub クライアントForm_btn目標複写Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Copying is refused while the panel holds any row.
        If クライアントForm.Myサービス評価表パネル1.画面_Pnl追加行.Controls.Count <> 0 Then
            MsgBox("行データが存在します。")
            Exit Sub
        End If
        Dim ret As Boolean = False
        Dim r As MsgBoxResult = MsgBox("「支援計画書」より「目標」を複写して、行を作成します。" & vbCrLf & _
                                              "よろしいですか？", MsgBoxStyle.YesNo)
        If r = vbNo Then Exit Sub
        With クライアントForm
            ' Deleted rows still waiting in the panel are removed from the database right away,
            ' and the list is emptied before the rows are rebuilt.
            mData.削除行データ = クライアントForm.Myサービス評価表パネル1.削除行データ
            If mData.削除行データ IsNot Nothing Then
                For Each d As cデータ_基本 In mData.削除行データ
                    d.DeleteData("", "")
                Next
                mData.削除行データ.Clear()
            End If
            Dim c As New cデータ_予防計画書_支援計画表
            ' The support plan is loaded with the same plan key as this evaluation.
            c.LoadData("T_サービス計画_予防_支援計画表01_基本", String.Format("[FK_計画_基準] = '{0}'", mData.FK_計画_基準), "")
            If c.詳細_目標行データ.Length <> 0 Then
                For i As Integer = 0 To c.詳細_目標行データ.Length - 1
                    ' The array grows by one slot on each pass; for three goals it ends with
                    ' indices 0 to 2, each row holding only its goal text.
                    ReDim Preserve mData.詳細行データ(i)
                    mData.詳細行データ(i) = New cデータ_予防サービス評価表_行
                    mData.詳細行データ(i).目標 = c.詳細_目標行データ(i).目標
                Next
                ret = True
            Else
                MsgBox("「支援計画書」で「目標」が入力されていません。")
            End If
            ' The panel is redrawn even when no goals were found.
            .Myサービス評価表パネル1.行Data2Screen(mData.詳細行データ, False)
            If ret Then
                Dim cnt As Integer = 0
                ' Goal text is copied onto the row controls in panel order, which matches the
                ' array only if the panel made one row per element in the same order.
                For Each ctrl As Control In .Myサービス評価表パネル1.画面_Pnl追加行.Controls
                    Dim r1 As New My予防計画書_サービス評価表_行
                    r1 = TryCast(ctrl, My予防計画書_サービス評価表_行)
                    r1.txt1_目標._MyText = mData.詳細行データ(cnt).目標
                    cnt += 1
                Next
            End If
        End With
    End Sub
    Public Overrides Function InvokeScreen2Data() As Boolean
        ' If the base step fails, the function ends and returns the default False.
        If MyBase.InvokeScreen2Data = False Then
            Exit Function
        End If
        With クライアントForm
            ' Both the current rows and the removed rows are captured, so the save can write the
            ' first and delete the second.
            mData.詳細行データ = クライアントForm.Myサービス評価表パネル1.行Screen2Data(Of cデータ_予防サービス評価表_行)()
            mData.削除行データ = クライアントForm.Myサービス評価表パネル1.削除行データ
        End With
        Return True
    End Function
    Public Overrides Function InvokeSaveData(ByVal isNew As Boolean) As Boolean
        Dim ret As Boolean = MyBase.InvokeSaveData(isNew)
        If ret Then

        End If
        Return ret
    End Function
    Private Sub クライアントForm_計画書PageButtonsCliking(ByVal sender As MyButton, ByRef isCancel As Boolean)
        ' The shared handler sets flg through a ByRef argument, and the result becomes the page
        ' button's change flag.
        Dim flg As Boolean
        Call カテゴリ別共通リスト_Clicking(flg)
        クライアントForm.My予防_計画書PageButton1.変更フラグ = flg
    End Sub
    Public Sub btn行追加Click(ByVal sender As Object, ByVal e As System.EventArgs)
        クライアントForm.Myサービス評価表パネル1.行追加(sender, e)
    End Sub
    Public Sub btn行削除Click(ByVal sender As Object, ByVal e As System.EventArgs)
        クライアントForm.Myサービス評価表パネル1.行削除(sender, e)
    End Sub
    Private Sub btn上移動Click(ByVal sender As Object, ByVal e As System.EventArgs)
        クライアントForm.Myサービス評価表パネル1.上下移動(sender, e, True)
    End Sub
    Private Sub btn下移動Click(ByVal sender As Object, ByVal e As System.EventArgs)
        クライアントForm.Myサービス評価表パネル1.上下移動(sender, e, False)
    End Sub
    ''' <summary>
    ''' This screen always shows the user information list.
    ''' </summary>
    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        Return en.XXリスト表示.利用者情報リスト
    End Function
End Class
