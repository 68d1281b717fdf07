''' <summary>
''' Drives the support plan table screen. It creates the form, wires its events, and loads the plan
''' record together with a basic checklist record, whose counts appear as labels. When the
''' assessment, goal or point panel has no rows, it fills that panel with four blank rows. Saving
''' reads back each panel's current rows and deleted rows. The add, delete and move buttons act on
''' whichever panel is selected, and clicking one panel deselects the other two.
''' </summary>
Public Class c予防計画書_支援計画表
    Inherits Abstract画面_基本_計画書関連
    ''' <summary>
    ''' Table name shared by the context menu setup and the data object built in the constructor.
    ''' </summary>
    Public Const DB_TBL_NAME As String = "T_サービス計画_予防_支援計画表01_基本"

    ''' <summary>
    ''' Shown when a row button is pressed while no panel is selected.
    ''' </summary>
    Dim Message As String = "編集したい行ブロックを選択してください。"
#Region "プロパティー"
    '画面-----------------------------------------------------------------------------
    Private WithEvents クライアントForm As f予防計画書_支援計画表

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

    'データークラス----------------------------------------------------------------------
    Dim mData As cデータ_予防計画書_支援計画表
    Dim mCheckListData As cデータ_予防_基本チェックリスト

    '印刷クラス---- ----------------------------------------------------------------
    Dim m印刷処理クラス As c印刷_サービス計画_予防サービス計画
    Public Overrides ReadOnly Property PropData() As cデータ_基本
        Get
            Return mData
        End Get
    End Property
#End Region

    ''' <summary>
    ''' The form must exist before handlers are attached. The control list built from it goes to
    ''' both SetContextMenu and the data object. The {0} in mFindKey takes a plan key value.
    ''' mSelIndex starts from m予防計画書SelectedIndex, which DataListSelected writes back, so the chosen
    ''' index carries over to the next instance.
    ''' </summary>
    Public Sub New()
        クライアントForm = New f予防計画書_支援計画表

        m無視するコントロール = New Control() {クライアントForm.My予防_計画書PageButton1}

        AddHandler_Sub()
        Run.クライアントForm = クライアントForm
        Run.クライアントFormLoadCompeted = True
        Dim cList As List(Of cItemData) = CreateControlList()
        SetContextMenu(DB_TBL_NAME, cList, "")
        mData = New cデータ_予防計画書_支援計画表(cList, DB_TBL_NAME)
        mFindKey = "[FK_計画_基準] = '{0}'"
        mCheckListData = New cデータ_予防_基本チェックリスト
        mSelIndex = m予防計画書SelectedIndex


    End Sub

    ''' <summary>
    ''' TextChanged on every panel goes to Event_値変更. Each panel's Click deselects the other panels,
    ''' and the four buttons dispatch to the selected panel.
    ''' </summary>
    Overrides Sub AddHandler_Sub()
        MyBase.AddHandler_Sub()

        AddHandler クライアントForm.My予防_計画書PageButton1._MyButtonsClicking, AddressOf クライアントForm_計画書PageButtonsCliking
        AddHandler クライアントForm.My予防支援計画_アセスメントパネル1.TextChanged, AddressOf Me.Event_値変更
        AddHandler クライアントForm.My予防支援計画_アセスメントパネル1.Click, AddressOf Me.クライアントForm_My予防支援計画_アセスメントパネルClick
        AddHandler クライアントForm.My予防支援計画_目標パネル1.TextChanged, AddressOf Me.Event_値変更
        AddHandler クライアントForm.My予防支援計画_目標パネル1.Click, AddressOf Me.クライアントForm_My予防支援計画_目標パネルClick
        AddHandler クライアントForm.My予防支援計画_ポイントパネル1.TextChanged, AddressOf Me.Event_値変更
        AddHandler クライアントForm.My予防支援計画_ポイントパネル1.Click, AddressOf Me.クライアントForm_My予防支援計画_ポイントパネルClick
        AddHandler クライアントForm.btn行追加.Click, AddressOf Me.クライアントForm_行追加Click
        AddHandler クライアントForm.btn行削除.Click, AddressOf Me.クライアントForm_行削除Click
        AddHandler クライアントForm.btn上移動.Click, AddressOf Me.クライアントForm_上移動Click
        AddHandler クライアントForm.btn下移動.Click, AddressOf Me.クライアントForm_下移動Click

    End Sub

    ''' <summary>
    ''' Clears the selected row and the selection of all three panels before another record loads,
    ''' so the row buttons cannot act on a row left from the previous record.
    ''' </summary>
    Public Overrides Sub InvokeDataSelectListChanged_Load前()
        With クライアントForm
            .My予防支援計画_アセスメントパネル1.選択行 = Nothing
            .My予防支援計画_アセスメントパネル1.Selected = False

            .My予防支援計画_目標パネル1.選択行 = Nothing
            .My予防支援計画_目標パネル1.Selected = False

            .My予防支援計画_ポイントパネル1.選択行 = Nothing
            .My予防支援計画_ポイントパネル1.Selected = False

        End With
    End Sub
    ''' <summary>
    ''' Runs the base handling first, then copies the resulting mSelIndex back to
    ''' m予防計画書SelectedIndex for later instances.
    ''' </summary>
    Public Overrides Sub クライアントForm_DataListSelected(sender As Object, e As System.EventArgs)
        MyBase.クライアントForm_DataListSelected(sender, e)
        m予防計画書SelectedIndex = mSelIndex
    End Sub
    ''' <summary>
    ''' Blanks the seven checklist labels and all panel rows, then returns the base result.
    ''' </summary>
    Public Overrides Function InvokeClearData() As Boolean
        With クライアントForm

            .lbl生活管理.Text = ""
            .lbl運動不足.Text = ""
            .lbl栄養不足.Text = ""
            .lbl口腔内ケア.Text = ""
            .lbl閉じこもり予防.Text = ""
            .lbl物忘れ予防.Text = ""
            .lblうつ予防.Text = ""

            .My予防支援計画_アセスメントパネル1.行ClearData()
            .My予防支援計画_目標パネル1.行ClearData()
            .My予防支援計画_ポイントパネル1.行ClearData()

        End With
        Return MyBase.InvokeClearData()
    End Function

#Region "印刷処理"


#End Region

#Region "印刷"
    ''' <summary>
    ''' The print class receives the selected user key, the plan list, the current combo index, the
    ''' data object and its plan key at creation time.
    ''' </summary>
    Protected Overrides Sub Create印刷処理クラスインスタンス()
        m印刷処理クラス = New c印刷_サービス計画_予防サービス計画(クライアントForm, _
                            mFirstCare_共通情報.Selected利用者Key, mViewList, 画面_DataSelectList.SelectedIndex, mData, mData.FK_計画_基準)
    End Sub
    Protected Overrides ReadOnly Property 印刷処理クラス() As I印刷_計画書系_基本
        Get
            Return m印刷処理クラス
        End Get
    End Property

    ''' <summary>
    ''' The dialog arrives as sender. This screen checks and enables the support plan output and
    ''' enables its related options.
    ''' </summary>
    Protected Overrides Sub 印刷処理クラス_ダイアログLoad(sender As System.Object, e As System.EventArgs)

        Dim mDlg As Dlg印刷_サービス計画_予防サービス計画 = sender

        With mDlg

            .chk支援計画表.Checked = True
            .chk支援計画表.Enabled = True
            .chk支援計画表_包括確認印に名称なし.Enabled = True
            .gb支援計画印刷形式.Enabled = True
            .txt同意欄文章.Enabled = True
            .chk原案として印刷.Enabled = True
            .chk原案作成日を印刷.Enabled = True
        End With

    End Sub


#End Region


    ''' <summary>
    ''' The print button follows the same enabled state as the other controls.
    ''' </summary>
    Public Overrides Sub InvokeEnabledControls(ByRef itemList As List(Of cItemData), ByVal isEnabled As Boolean)
        MyBase.InvokeEnabledControls(itemList, isEnabled)
        Dim ff = クライアントForm
        With ff
            .btn印刷.Enabled = isEnabled
        End With
    End Sub

    Public Overrides Sub InvokeMakeList(Optional ByVal findStr As String = "", Optional ByVal key1 As String = "", Optional ByVal key2 As String = "", Optional ByVal key3 As String = "", Optional ByVal key4 As String = "", Optional ByVal orderStr As String = "")
        ' Lists the selected user's basic plan records with the highest plan number first; the
        ' base call gets empty arguments.
        mViewList = cデータ_基本.MakeList(Of cデータ_予防計画書_基本情報1)("T_サービス計画_予防_基本情報1", String.Format("[FK_利用者] = '{0}'", mFirstCare_共通情報.Selected利用者Key), "[計画書番号] desc", "", Nothing)
        MyBase.InvokeMakeList("", "", "", "", "", "")
    End Sub
    Public Overrides Function InvokeMakeListData(d As cデータ_基本) As FCLib.cComboData
        Dim mData = CType(d, cデータ_予防計画書_基本情報1)
        ' Shows the plan number padded by "0#" (3 becomes "03"), a full-width space and the era
        ' date; the combo value is the plan key as a string.
        Return New FCLib.cComboData(Format(mData.計画書番号, "0#") + "　" + FCLib.fc.d日付関係.和暦YMD(mData.計画基準日, False), CStr(mData.PK_計画_基準))
    End Function
    Public Overrides Sub InvokeLoadData(Optional ByVal findStr As String = "")
        MyBase.InvokeLoadData(findStr)
        ' The checklist loads with the same filter string, so it follows the same plan key as the
        ' main record.
        mCheckListData.LoadData("T_サービス計画_予防_基本チェックリスト", findStr, "")

    End Sub
    Public Overrides Sub InvokeData2Screen()
        MyBase.InvokeData2Screen()

        With クライアントForm
            ' Each label shows the checklist count over that area's item total; a 生活管理 count of 3
            ' shows as "3 / 5".
            .lbl生活管理.Text = FCLib.mAdo.Null2Int(mCheckListData.生活管理_数) & " / 5"
            .lbl運動不足.Text = FCLib.mAdo.Null2Int(mCheckListData.運動不足_数) & " / 5"
            .lbl栄養不足.Text = FCLib.mAdo.Null2Int(mCheckListData.栄養改善_数) & " / 2"
            .lbl口腔内ケア.Text = FCLib.mAdo.Null2Int(mCheckListData.口腔内_数) & " / 3"
            .lbl閉じこもり予防.Text = FCLib.mAdo.Null2Int(mCheckListData.閉じこもり_数) & " / 2"
            .lbl物忘れ予防.Text = FCLib.mAdo.Null2Int(mCheckListData.物忘れ_数) & " / 3"
            .lblうつ予防.Text = FCLib.mAdo.Null2Int(mCheckListData.うつ_数) & " / 5"

            Dim r As Boolean = False

            ' A record with no assessment rows gets four new rows, plus a preset title for each.
            If mData.詳細_アセスメント行データ.Length = 0 Then
                r = True
                ' Each ReDim Preserve grows the array by one, so the loop ends with four elements,
                ' indices 0 to 3.
                For i = 0 To 3
                    With mData
                        ReDim Preserve .詳細_アセスメント行データ(i)
                    End With
                    mData.詳細_アセスメント行データ(i) = New cデータ_予防支援計画_アセスメント行
                Next

                ' The rows are shown first because the titles are written into the row controls
                ' this call places in 画面_Pnl追加行. Controls(0) to Controls(3) get the titles in the
                ' order of the Select Case.
                .My予防支援計画_アセスメントパネル1.行Data2Screen(mData.詳細_アセスメント行データ, False)

                For v As Integer = 0 To 3

                    Dim a As New My予防支援計画_アセスメント行

                    a = TryCast(.My予防支援計画_アセスメントパネル1.画面_Pnl追加行.Controls(v), My予防支援計画_アセスメント行)

                    Dim n As String = ""
                    Select Case v
                        Case 0
                            n = "運動・移動について"
                        Case 1
                            n = "日常生活（家庭生活）について"
                        Case 2
                            n = "社会参加、対人関係・コミュニケーションについて"
                        Case 3
                            n = "健康管理について"
                    End Select

                    a.cmbアセスメント題名._Myデータ取得または設定 = n
                Next
            Else
                .My予防支援計画_アセスメントパネル1.行Data2Screen(mData.詳細_アセスメント行データ, False)

            End If

            ' Goal and point rows get the same four blank defaults when empty, but no titles.
            If mData.詳細_目標行データ.Length = 0 Then
                r = True
                For i = 0 To 3
                    With mData
                        ReDim Preserve .詳細_目標行データ(i)
                    End With
                    mData.詳細_目標行データ(i) = New cデータ_予防支援計画_目標行

                Next
            End If
            .My予防支援計画_目標パネル1.行Data2Screen(mData.詳細_目標行データ, False)

            If mData.詳細_ポイント行データ.Length = 0 Then
                r = True
                For i = 0 To 3
                    With mData
                        ReDim Preserve .詳細_ポイント行データ(i)
                    End With
                    mData.詳細_ポイント行データ(i) = New cデータ_予防支援計画_ポイント行
                Next
            End If
            .My予防支援計画_ポイントパネル1.行Data2Screen(mData.詳細_ポイント行データ, False)

        End With
        ' Reset last, so the defaults and values filled in above do not count as an unsaved edit.
        IsUpdate = False
    End Sub

    ''' <summary>
    ''' Stops if the base step fails. Each panel returns its current rows and its deleted rows; both
    ''' are kept so the save can handle removals as well as edits.
    ''' </summary>
    Public Overrides Function InvokeScreen2Data() As Boolean
        If Not MyBase.InvokeScreen2Data() Then Return False
        With クライアントForm

            mData.詳細_アセスメント行データ = クライアントForm.My予防支援計画_アセスメントパネル1.行Screen2Data(Of cデータ_予防支援計画_アセスメント行)()
            mData.削除_アセスメント評価行行データ = クライアントForm.My予防支援計画_アセスメントパネル1.削除行データ

            mData.詳細_目標行データ = クライアントForm.My予防支援計画_目標パネル1.行Screen2Data(Of cデータ_予防支援計画_目標行)()
            mData.削除_目標行データ = クライアントForm.My予防支援計画_目標パネル1.削除行データ

            mData.詳細_ポイント行データ = クライアントForm.My予防支援計画_ポイントパネル1.行Screen2Data(Of cデータ_予防支援計画_ポイント行)()
            mData.削除_ポイント行データ = クライアントForm.My予防支援計画_ポイントパネル1.削除行データ

        End With
        Return True
    End Function
    Public Overrides Function InvokeSaveData(ByVal isNew As Boolean) As Boolean
        ' Passes the base save result through unchanged.
        Dim ret As Boolean = MyBase.InvokeSaveData(isNew)
        If ret = True Then
        End If
        Return ret
    End Function

    ''' <summary>
    ''' m is filled ByRef by カテゴリ別共通リスト_Clicking and becomes the page button's change flag; isCancel
    ''' is left untouched.
    ''' </summary>
    Private Sub クライアントForm_計画書PageButtonsCliking(ByVal sender As MyButton, ByRef isCancel As Boolean)
        Dim m As Boolean
        カテゴリ別共通リスト_Clicking(m)
        クライアントForm.My予防_計画書PageButton1.変更フラグ = m
    End Sub

    ''' <summary>
    ''' Clearing the other panels means the row buttons, which test the panels in a fixed order, act
    ''' on the panel clicked last.
    ''' </summary>
    Private Sub クライアントForm_My予防支援計画_アセスメントパネルClick(sender As Object, e As System.EventArgs)
        With クライアントForm
            .My予防支援計画_目標パネル1.Selected = False
            .My予防支援計画_ポイントパネル1.Selected = False
        End With
    End Sub
    Private Sub クライアントForm_My予防支援計画_目標パネルClick(sender As Object, e As System.EventArgs)
        With クライアントForm
            .My予防支援計画_アセスメントパネル1.Selected = False
            .My予防支援計画_ポイントパネル1.Selected = False
        End With
    End Sub
    Private Sub クライアントForm_My予防支援計画_ポイントパネルClick(sender As Object, e As System.EventArgs)
        With クライアントForm
            .My予防支援計画_アセスメントパネル1.Selected = False
            .My予防支援計画_目標パネル1.Selected = False
        End With
    End Sub

    ''' <summary>
    ''' Checks assessment, then goal, then point, so the first selected panel wins. After the row is
    ''' added, the selected row is scrolled into view.
    ''' </summary>
    Private Sub クライアントForm_行追加Click(sender As Object, e As System.EventArgs)
        With クライアントForm
            If .My予防支援計画_アセスメントパネル1.Selected = True Then
                .My予防支援計画_アセスメントパネル1.行追加(sender, e)
                .Panelメイン.ScrollControlIntoView(.My予防支援計画_アセスメントパネル1.選択行)
            ElseIf .My予防支援計画_目標パネル1.Selected = True Then
                .My予防支援計画_目標パネル1.行追加(sender, e)
                .Panelメイン.ScrollControlIntoView(.My予防支援計画_目標パネル1.選択行)
            ElseIf .My予防支援計画_ポイントパネル1.Selected = True Then
                .My予防支援計画_ポイントパネル1.行追加(sender, e)
                .Panelメイン.ScrollControlIntoView(.My予防支援計画_ポイントパネル1.選択行)
            Else
                MsgBox(Message)
            End If

        End With
    End Sub

    ''' <summary>
    ''' Uses the same panel priority as adding, then scrolls to whatever row the panel now marks as
    ''' selected.
    ''' </summary>
    Private Sub クライアントForm_行削除Click(sender As Object, e As System.EventArgs)
        With クライアントForm
            If .My予防支援計画_アセスメントパネル1.Selected = True Then
                .My予防支援計画_アセスメントパネル1.行削除(sender, e)
                .Panelメイン.ScrollControlIntoView(.My予防支援計画_アセスメントパネル1.選択行)
            ElseIf .My予防支援計画_目標パネル1.Selected = True Then
                .My予防支援計画_目標パネル1.行削除(sender, e)
                .Panelメイン.ScrollControlIntoView(.My予防支援計画_目標パネル1.選択行)
            ElseIf .My予防支援計画_ポイントパネル1.Selected = True Then
                .My予防支援計画_ポイントパネル1.行削除(sender, e)
                .Panelメイン.ScrollControlIntoView(.My予防支援計画_ポイントパネル1.選択行)
            Else
                MsgBox(Message)
            End If

        End With
    End Sub
    ''' <summary>
    ''' 上下移動 with True moves the selected row up, and the view follows it.
    ''' </summary>
    Private Sub クライアントForm_上移動Click(sender As Object, e As System.EventArgs)
        With クライアントForm
            If .My予防支援計画_アセスメントパネル1.Selected = True Then
                .My予防支援計画_アセスメントパネル1.上下移動(sender, e, True)
                .Panelメイン.ScrollControlIntoView(.My予防支援計画_アセスメントパネル1.選択行)
            ElseIf .My予防支援計画_目標パネル1.Selected = True Then
                .My予防支援計画_目標パネル1.上下移動(sender, e, True)
                .Panelメイン.ScrollControlIntoView(.My予防支援計画_目標パネル1.選択行)
            ElseIf .My予防支援計画_ポイントパネル1.Selected = True Then
                .My予防支援計画_ポイントパネル1.上下移動(sender, e, True)
                .Panelメイン.ScrollControlIntoView(.My予防支援計画_ポイントパネル1.選択行)
            Else
                MsgBox(Message)
            End If
        End With
    End Sub
    ''' <summary>
    ''' The same dispatch as moving up, but False moves the row down.
    ''' </summary>
    Private Sub クライアントForm_下移動Click(sender As Object, e As System.EventArgs)
        With クライアントForm
            If .My予防支援計画_アセスメントパネル1.Selected = True Then
                .My予防支援計画_アセスメントパネル1.上下移動(sender, e, False)
                .Panelメイン.ScrollControlIntoView(.My予防支援計画_アセスメントパネル1.選択行)
            ElseIf .My予防支援計画_目標パネル1.Selected = True Then
                .My予防支援計画_目標パネル1.上下移動(sender, e, False)
                .Panelメイン.ScrollControlIntoView(.My予防支援計画_目標パネル1.選択行)
            ElseIf .My予防支援計画_ポイントパネル1.Selected = True Then
                .My予防支援計画_ポイントパネル1.上下移動(sender, e, False)
                .Panelメイン.ScrollControlIntoView(.My予防支援計画_ポイントパネル1.選択行)
            Else
                MsgBox(Message)
            End If

        End With
    End Sub
    ''' <summary>
    ''' This screen always uses the user information list.
    ''' </summary>
    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        Return en.XXリスト表示.利用者情報リスト
    End Function
End Class
