''' <summary>
''' Drives the print dialog for the user management sheet. The constructor makes its form the active
''' client form in Run and wires the OK and Cancel buttons. Program start preselects any staff
''' member chosen in the user-list options. Staff clicks and the Preview button write their settings
''' into shared members of c印刷_利用者管理表, not into mData. Both buttons end in the cancel handler, which
''' closes the form, writes the saved staff key back to the shared selection and reports the closing
''' to Run.
''' </summary>
Public Class c印刷ダイアログ_利用者管理表
    Inherits c画面_基本

    Public WithEvents クライアントForm As dlg利用者管理表印刷
    Public mData As c印刷_利用者管理表
    Dim mSave職員Key As String
    Dim mIs初期化中 As Boolean = True
    Dim mClick職員コード As String

    Public Sub New()

        ' このクラスは最上位の継承点のために コンストラクタの定義が必要です。
        クライアントForm = New dlg利用者管理表印刷
        Dim lst As List(Of cItemData)
        With クライアントForm
        End With
        Run.SaveクライアントForm = Run.クライアントForm
        Run.クライアントForm = クライアントForm
        AddHandler_Sub()
        lst = CreateControlList()
        mData = New c印刷_利用者管理表

        ' Cleared on every construction, so a care manager picked in an earlier dialog does not
        ' carry over into this print.
        c印刷_利用者管理表.ケアマネージャ_Key = ""
    End Sub

    Public Overrides Function Getデータ_基本() As cデータ_基本
        Return mData
    End Function

    ''' <summary>親フォームを返す</summary>
    Public Overrides Function Getフォーム_クライアント() As Form
        Return クライアントForm
    End Function

    Public Overrides Function IsDataOK(isNew As Boolean) As Boolean
        With mData
        End With
        ' Always accepts the data; its only effect is to reset the dialog's return value to 0.
        Run.利用者一覧リスト付き_ダイアログ_戻り値 = 0
        Return True
    End Function
    ''' <summary>
    ''' フォームを破棄する（クリアする）
    ''' </summary>
    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub

    Public Overrides Sub カテゴリ別共通リスト_Click(PK_Key As String)
        MyBase.カテゴリ別共通リスト_Click(PK_Key)
        Dim データ = mCashManager.Get職員情報(PK_Key)
        With クライアントForm
            .My3Dパネル1._My文字列 = データ.Sei + " " + データ.Mei
            .My3Dパネル1.Refresh()
            ' The code is kept both in the shared print setting and locally; the local copy lets
            ' the Preview handler tell whether any staff member was clicked.
            c印刷_利用者管理表.ケアマネージャ_Key = データ.SyokuinCode
            mClick職員コード = データ.SyokuinCode
        End With
    End Sub

    Public Overrides Sub クライアントForm_Myプログラム開始()
        ' Remembered so that closing the dialog can restore the staff selection that was active
        ' before it opened.
        mSave職員Key = mFirstCare_共通情報.Selected職員Key
        If "" <> m利用者リスト.RiyosyaListOptionTanto Then 'オプションで選択した職員のみ
            m職員リスト.SelectSyokuinList(m利用者リスト.RiyosyaListOptionTanto)
            カテゴリ別共通リスト_Click(m利用者リスト.RiyosyaListOptionTanto)
        Else
            m職員リスト.UnSelectSyokuinList()
        End If
        With クライアントForm
            InitContorols()
        End With
    End Sub
    Private Sub AddHandler_Sub()
        AddHandler クライアントForm.Cancel_Button.Click, AddressOf クライアントForm_キャンセルボタンClick
        AddHandler クライアントForm.OK_Button.Click, AddressOf クライアントForm_プレビューボタンClick
    End Sub
    Private Sub クライアントForm_プレビューボタンClick(sender As Object, e As EventArgs)
        With クライアントForm
            c印刷_利用者管理表.Isソート順_氏名 = .RadioButton1.Checked
            c印刷_利用者管理表.印刷日付 = .MyDate印刷日付._My日付
            c印刷_利用者管理表.指定年月日 = .MyDateタイトル年月._My日付
        End With

        FCLib.PropRes.DlgPrintBusu = 1
        Run.利用者一覧リスト付き_ダイアログ_戻り値 = 0
        ' While no staff member has been clicked, the field is Nothing, and VB string comparison
        ' treats Nothing as equal to "". The saved key then stays unchanged and closing restores
        ' the original selection.
        If "" <> mClick職員コード Then
            mSave職員Key = mClick職員コード
        End If
        クライアントForm_キャンセルボタンClick(Nothing, Nothing)
    End Sub

    Private Sub クライアントForm_キャンセルボタンClick(sender As Object, e As EventArgs)
        クライアントForm.Close()
        mFirstCare_共通情報.Selected職員Key = mSave職員Key
        Run.Closed利用者一覧リスト付き_ダイアログ(False)
    End Sub
    '初期化はMyContorolsで
    Public Sub InitContorols()
        Dim Ctrls = クライアントForm
        mIs初期化中 = False '初期化
        ' Both dates default to today each time the program starts.
        Ctrls.MyDateタイトル年月._My日付 = FCLib.fc.d日付関係.当日()
        Ctrls.MyDate印刷日付._My日付 = FCLib.fc.d日付関係.当日()
    End Sub

    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        Return en.XXリスト表示.リスト表示なし
    End Function
End Class
