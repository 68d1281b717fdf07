' Hosts the bulk print dialog for statements and their annexes as the client form of a screen.
' Construction creates the form, saves the previous Run.クライアントForm, installs this one, and wires
' OK to preview and Cancel to close. At program start it remembers the selected user key, clears
' the list selection, and initialises the controls in fax or normal mode. OK clears Is一括印刷_取消し if
' it is set. Otherwise it records OK as the dialog result, closes, and raises Afterプレビュー.
Imports FCLib

Public Class c印刷ダイアログ_一括_提供票や別表など
    Inherits c画面_基本

    Public WithEvents クライアントForm As dlg利用提供票別表印刷
    Private mSave利用者Key As String
    Private mIs初期化中 As Boolean
    Private ReadOnly isFax送信モード As Boolean

    Public Event Afterプレビュー As EventHandler

    Public Sub New()
        mIs初期化中 = True
        クライアントForm = New dlg利用提供票別表印刷
        Run.SaveクライアントForm = Run.クライアントForm
        Run.クライアントForm = クライアントForm
        AddHandler_Sub()
    End Sub

    Public Sub New(isFax送信モード As Boolean)
        ' Me.New runs first, so the form and handlers exist before the read-only fax flag is
        ' assigned.
        Me.New()
        Me.isFax送信モード = isFax送信モード
    End Sub

    Public Overrides Function Getデータ_基本() As cデータ_基本
        Return Nothing
    End Function

    Public Overrides Function Getフォーム_クライアント() As Form
        Return クライアントForm
    End Function

    Public Overrides Function IsDataOK(isNew As Boolean) As Boolean
        Run.利用者一覧リスト付き_ダイアログ_戻り値 = FCLib.en.吹き出し_戻り値.OK
        Return True
    End Function

    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub

    ''' <summary>
    ''' Choosing a user in the shared list shows that name and switches the dialog to single-user
    ''' printing.
    ''' </summary>
    Public Overrides Sub カテゴリ別共通リスト_Click(PK_Key As String)
        MyBase.カテゴリ別共通リスト_Click(PK_Key)
        Dim aRiyosya As cCashRiyosya = mCashManager.Get利用者情報(PK_Key)
        With クライアントForm
            .lbl利用者.Text = aRiyosya.simei
            .lbl利用者.Refresh()
            .radio利用者指定印刷.Checked = True
        End With
    End Sub

    Public Overrides Sub クライアントForm_Myプログラム開始()
        mSave利用者Key = mFirstCare_共通情報.Selected利用者Key
        m利用者リスト.UnSelectRiyosyaList()
        With クライアントForm
            InitContorols()
        End With
    End Sub

    Private Sub AddHandler_Sub()
        AddHandler クライアントForm.Cancel_Button.Click, AddressOf クライアントForm_キャンセルボタンClick
        AddHandler クライアントForm.OK_Button.Click, AddressOf クライアントForm_プレビューボタンClick
    End Sub

    Private Sub クライアントForm_プレビューボタンClick(sender As Object, e As EventArgs)
        If クライアントForm.Is一括印刷_取消し Then
            クライアントForm.Is一括印刷_取消し = False
        Else
            Run.利用者一覧リスト付き_ダイアログ_戻り値 = FCLib.en.吹き出し_戻り値.OK
            クライアントForm_キャンセルボタンClick(Nothing, Nothing)
            RaiseEvent Afterプレビュー(Me, EventArgs.Empty)
        End If
    End Sub

    Private Sub クライアントForm_キャンセルボタンClick(sender As Object, e As EventArgs)
        クライアントForm.Close()
        Run.Closed利用者一覧リスト付き_ダイアログ(モーダルダイアログから起動)
    End Sub

    Public Sub InitContorols()
        With クライアントForm
            mIs初期化中 = False
            .InitControls(isFax送信モード)
        End With
    End Sub

    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        Return en.XXリスト表示.利用者情報リスト
    End Function
End Class
