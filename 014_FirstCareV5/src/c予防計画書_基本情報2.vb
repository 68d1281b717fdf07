' Drives the screen for the second basic-information page of a preventive care plan by binding a
' client form to a data object for the `T_サービス計画_予防_基本情報2` table. The constructor builds the form,
' wires its events, builds the control mapping and creates the data object keyed by `FK_計画_基準`.
' The plan-date combo is filled from the first basic-information table for the selected user. A
' saved selection index is restored after each list selection, and printing opens the preventive
' plan print dialog.
Imports FCLib

Public Class c予防計画書_基本情報2
    Inherits Abstract画面_基本_計画書関連

#Region "固有宣言"
    ''' <summary>
    ''' Used both to build the context-menu mapping and to create the data object, so both read the
    ''' same table.
    ''' </summary>
    Public Const DB_TBL_NAME As String = "T_サービス計画_予防_基本情報2"
    '''<summary>データクラス</summary>
    Private mData As cデータ_予防計画書_基本情報2
    '''<summary>印刷処理クラス</summary>
    Private m印刷処理クラス As c印刷_サービス計画_予防サービス計画
    '''<summary>クライアントフォーム</summary>
    Private WithEvents クライアントForm As f予防計画書_基本情報2
    'クライアントフォームの設定、取得(ListViewを無視するコントロールに加える)
    'オーバーライドしたときにクライアントフォームを加えること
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
#End Region

#Region "コンストラクタ"
    Public Sub New()
        クライアントForm = New f予防計画書_基本情報2

        '無視するコントロールを追加
        ReDim m無視するコントロール(0)
        ' The array is resized to exactly one slot, so the page button is the only excluded
        ' control.
        m無視するコントロール(0) = クライアントForm.My予防_計画書PageButton1


        'クライアントのフォームにイベントハンドラーを追加
        AddHandler_Sub()

        Run.クライアントForm = クライアントForm
        Run.クライアントFormLoadCompeted = True

        'DataGridViewのテキスト用のマッピングを作成
        Dim controlList = MyBase.CreateControlList()
        'コントロールの選択時用のマッピングデータを作成
        SetContextMenu(DB_TBL_NAME, controlList, "")
        'データ受け渡し用のクラス作成
        mData = New cデータ_予防計画書_基本情報2(controlList, DB_TBL_NAME)

        'データの検索式
        mFindKey = "[FK_計画_基準] = '{0}'"
        '保持しておく
        mSelIndex = m予防計画書SelectedIndex
    End Sub



    Public Overrides ReadOnly Property PropData() As cデータ_基本
        Get
            Return mData
        End Get
    End Property

    ' ''' <summary>
    ' ''' クライアントフォームのデリゲートの設定(派生先でのオーバーライド用)
    ' ''' </summary>
    ' ''' <remarks></remarks>
    Public Overrides Sub AddHandler_Sub()
        'デリゲートの設定
        MyBase.AddHandler_Sub()

        AddHandler クライアントForm.My予防_計画書PageButton1._MyButtonsClicking, _
            New My予防_計画書PageButton._MyButtonsClickingEventHandler(AddressOf クライアントForm_計画書PageButtonsCliking)
    End Sub


#End Region

    Protected Overrides Sub Create印刷処理クラスインスタンス()
        ' Takes the user key, view list, combo index and plan key as they are at call time.
        m印刷処理クラス = New c印刷_サービス計画_予防サービス計画(クライアントForm, mFirstCare_共通情報.Selected利用者Key, mViewList, 画面_DataSelectList.SelectedIndex, mData, mData.FK_計画_基準)
    End Sub

    Protected Overrides ReadOnly Property 印刷処理クラス() As I印刷_計画書系_基本
        Get
            Return m印刷処理クラス
        End Get
    End Property

    Protected Overrides Sub 印刷処理クラス_ダイアログLoad(ByVal sender As System.Object, ByVal e As System.EventArgs)
        With DirectCast(sender, Dlg印刷_サービス計画_予防サービス計画)
            ' The dialog always opens with the basic-information-2 section checked and enabled.
            .chk基本情報2.Checked = True
            .chk基本情報2.Enabled = True
        End With
    End Sub

    Public Overrides Sub InvokeEnabledControls(ByRef itemList As System.Collections.Generic.List(Of cItemData), ByVal isEnabled As Boolean)
        '親の関数を必ず呼ぶこと
        MyBase.InvokeEnabledControls(itemList, isEnabled)

        '個別コントロール設定
        With クライアントForm
            ' The print button follows the same enabled state that the base class applies to the
            ' item controls.
            .btn印刷.Enabled = isEnabled
        End With

    End Sub

    Public Overrides Sub クライアントForm_DataListSelected(ByVal sender As Object, ByVal e As EventArgs)

        MyBase.クライアントForm_DataListSelected(sender, e)

        ' The index saved in the constructor is written back after the base class has handled the
        ' selection.
        m予防計画書SelectedIndex = mSelIndex


    End Sub

    Public Overrides Sub InvokeMakeList(Optional ByVal findStr As String = "", Optional ByVal key1 As String = "", Optional ByVal key2 As String = "", Optional ByVal key3 As String = "", Optional ByVal key4 As String = "", Optional ByVal orderStr As String = "")
        ' Rows come from the basic-information-1 table, filtered by the selected user and ordered
        ' by plan number with the highest first. The base call then runs with empty arguments.
        mViewList = cデータ_基本.MakeList(Of cデータ_予防計画書_基本情報1)("T_サービス計画_予防_基本情報1",
                                    String.Format("[FK_利用者] = '{0}'", mFirstCare_共通情報.Selected利用者Key), "[計画書番号] desc", "", Nothing)
        MyBase.InvokeMakeList("", "", "", "", "", "")
    End Sub

    Public Overrides Function InvokeMakeListData(ByVal d As cデータ_基本) As cComboData
        ' The implicit conversion assumes every list item is first-basic-information data.
        Dim w予防計画書_基本情報1 As cデータ_予防計画書_基本情報1 = d
        ' For example, plan number 3 is shown as "03", then a full-width space and the era-style
        ' base date, with the plan's primary key as the value.
        Return New cComboData(Format(w予防計画書_基本情報1.計画書番号, "0#") & "　" & fc.d日付関係.和暦YMD(w予防計画書_基本情報1.計画基準日, False), w予防計画書_基本情報1.PK_計画_基準)
    End Function


    ''' <summary>
    ''' `isCancel` is never set, so a page change is never cancelled here.
    ''' </summary>
    Private Sub クライアントForm_計画書PageButtonsCliking(ByVal sender As MyButton, ByRef isCancel As Boolean)
        Dim w全廃 As Boolean
        カテゴリ別共通リスト_Clicking(w全廃)
        クライアントForm.My予防_計画書PageButton1.変更フラグ = w全廃
    End Sub

    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        ' Always returns the user-information list, whatever tab is selected.
        Return en.XXリスト表示.利用者情報リスト
    End Function


End Class
