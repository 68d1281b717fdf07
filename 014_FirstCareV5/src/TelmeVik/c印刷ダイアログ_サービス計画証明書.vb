' Runs the dialog where the user picks a service recipient and a target month before previewing a
' service plan certificate. The constructor builds the form, makes it Run's active form after
' saving the previous one, and hooks the OK and Cancel buttons. Clicking a recipient in the shared
' list stores the key and turns OK on. Preview stores the chosen month and then closes through the
' cancel path. The caller reads the result from the Shared fields and from Run's return value.
Imports FirstCareV5
Imports FCLib

Public Class c印刷ダイアログ_サービス計画証明書
    Inherits c画面_基本

    ''' <summary>
    ''' Shared, so the caller can still read the selection after the dialog closes. New clears the
    ''' key to "", a list click sets it, and preview sets the month.
    ''' </summary>
    Public Shared 選択済み利用者Key As String
    Public Shared 選択済み対象年月_1日 As DateTime


    Public Overrides Function Getデータ_基本() As cデータ_基本
        Return Nothing
    End Function

    Public Overrides Function Getフォーム_クライアント() As System.Windows.Forms.Form
        Return クライアントForm
    End Function

    Public Overrides Function IsDataOK(ByVal isNew As Boolean) As Boolean
        ' Always reports preview as the result and accepts; no input is checked here.
        Run.利用者一覧リスト付き_ダイアログ_戻り値 = en.吹き出し_戻り値.ok_プレビュー
        Return True
    End Function

    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub


    Public Overrides Sub カテゴリ別共通リスト_Click(ByVal PK_Key As String)
        ' The recipient is taken from the cache by the clicked key. This is the only place that
        ' enables OK, which InitContorols turns off.
        MyBase.カテゴリ別共通リスト_Click(PK_Key)
        Dim refC_RiyosyaKihonJyouhou As cCashRiyosya = mCashManager.Get利用者情報(PK_Key)
        With クライアントForm
            .lbl利用者.Text = refC_RiyosyaKihonJyouhou.simei
            .lbl利用者.Refresh()

            選択済み利用者Key = refC_RiyosyaKihonJyouhou.PK_Key
            .OK_Button.Enabled = True
        End With
    End Sub

    Public Overrides Sub クライアントForm_Myプログラム開始()
        mSave利用者Key = mFirstCare_共通情報.Selected利用者Key

        ' Clears any previous list selection, so OK stays off until the user clicks a recipient.
        m利用者リスト.UnSelectRiyosyaList()

        With クライアントForm
            InitContorols()
        End With
    End Sub
#Region "コントロール処理"
    Private Sub AddHandler_Sub()
        With クライアントForm
            AddHandler .Cancel_Button.Click, AddressOf クライアントForm_キャンセルボタンClick
            '下のイベントをClass化はむりのよう（[2friend にしたら可能かも]）
            AddHandler .OK_Button.Click, AddressOf クライアントForm_プレビューボタンClick
        End With
    End Sub


    Private Sub クライアントForm_プレビューボタンClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Run.利用者一覧リスト付き_ダイアログ_戻り値 = en.吹き出し_戻り値.ok_プレビュー '請求２
        選択済み対象年月_1日 = DateJp.CDate(CType(クライアントForm.cmb対象年月.SelectedItem, cComboData).内部キー)
        ' Closing through the cancel handler keeps both buttons on one close path. Only the return
        ' value set above marks the preview case.
        Call クライアントForm_キャンセルボタンClick(Nothing, Nothing)
    End Sub

    Private Sub クライアントForm_キャンセルボタンClick(ByVal sender As Object, ByVal e As System.EventArgs)

        クライアントForm.Close()
        Run.Closed利用者一覧リスト付き_ダイアログ(False)
    End Sub

    Private mIs初期化中 As Boolean = True
    Private mSave利用者Key As String
    Public Sub InitContorols()
        With クライアントForm
            ' Restores the designer size captured in New, 15 wider; mHeight already has 30 added.
            .Width = mWidth + 15

            .Height = mHeight

            fc_.センタリング_ウィンドウ(CType(クライアントForm, Form))

            mIs初期化中 = False
            c統計情報.MakeCombo基準年月(.cmb対象年月, 0, DateTime.MinValue)

            .OK_Button.Enabled = False
        End With
    End Sub

    Public WithEvents クライアントForm As dlgサービス計画証明書
    Dim mWidth As Integer
    Dim mHeight As Integer
    Public Sub New()
        クライアントForm = New dlgサービス計画証明書()
        With クライアントForm

            mWidth = .Width
            mHeight = .Height + 30

            If fc.Isサービス提供モード Then .Text = "サービス提供証明書"

        End With
        ' Keeps the previously active form in Run before this dialog replaces it.
        Run.SaveクライアントForm = Run.クライアントForm
        Run.クライアントForm = クライアントForm
        Call AddHandler_Sub()

        選択済み利用者Key = ""
    End Sub

    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        Return en.XXリスト表示.利用者情報リスト
    End Function
#End Region

End Class

