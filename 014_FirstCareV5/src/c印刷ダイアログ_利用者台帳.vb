''' <summary>
''' Runs the print dialog for the user ledger. The constructor builds the form and makes it the
''' run's current client form, keeping the previous one in SaveクライアントForm. It then wires the button
''' and radio handlers and creates the print data object. Choosing "all users" clears the list
''' selection and enables OK. Choosing a single user disables OK until a row is clicked in the
''' shared user list. On OK, the sort order, date, copy count and own-service option are copied into
''' shared print settings before the dialog closes.
''' </summary>
Public Class c印刷ダイアログ_利用者台帳
    Inherits c画面_基本

    Public WithEvents クライアントForm As d利用者台帳印刷
    Public mData As c印刷_利用者台帳
    Private mIs初期化中 As Boolean = True

    Public Sub New()
        クライアントForm = New d利用者台帳印刷
        With クライアントForm
        End With
        Run.SaveクライアントForm = Run.クライアントForm
        Run.クライアントForm = クライアントForm
        AddHandler_Sub()

        Dim c = CreateControlList()

        mData = New c印刷_利用者台帳
    End Sub

    Public Overrides Function Getデータ_基本() As cデータ_基本
        Return mData
    End Function

    Public Overrides Function Getフォーム_クライアント() As Form
        クライアントForm.Height = 400
        Return クライアントForm
    End Function


    Public Overrides Function IsDataOK(isNew As Boolean) As Boolean
        With mData
        End With
        Run.利用者一覧リスト付き_ダイアログ_戻り値 = FCLib.en.吹き出し_戻り値.OK
        Return True
    End Function


    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub


    Public Overrides Sub カテゴリ別共通リスト_Click(PK_Key As String)
        MyBase.カテゴリ別共通リスト_Click(PK_Key)

        Dim riyosyaData As cCashRiyosya = mCashManager.Get利用者情報(PK_Key)
        With クライアントForm
            .lbl利用者.Text = riyosyaData.simei
            .lbl利用者.Refresh()

            ' The handler is detached while Checked is set, because rdoUserSel_Click would
            ' otherwise replace the user's name with the prompt text and disable OK again.
            RemoveHandler .rdoUserSel.CheckedChanged, AddressOf rdoUserSel_Click
            .rdoUserSel.Checked = True
            AddHandler .rdoUserSel.CheckedChanged, AddressOf rdoUserSel_Click

            .OK_Button.Enabled = True

        End With      '利用者名表示
    End Sub

    Public Overrides Sub クライアントForm_Myプログラム開始()
        m利用者リスト.UnSelectRiyosyaList()
        With クライアントForm
            Me.InitContorols()

        End With
    End Sub

    Private Sub AddHandler_Sub()
        AddHandler クライアントForm.Cancel_Button.Click, AddressOf クライアントForm_キャンセルボタンClick
        AddHandler クライアントForm.OK_Button.Click, AddressOf クライアントForm_プレビューボタンClick
        AddHandler クライアントForm.rdoUserAll.CheckedChanged, AddressOf rdoUserALL_Click
        AddHandler クライアントForm.rdoUserSel.CheckedChanged, AddressOf rdoUserSel_Click
    End Sub

    Private Sub クライアントForm_プレビューボタンClick(sender As Object, e As EventArgs)
        With クライアントForm
            c印刷_利用者台帳.選択利用者Key = mFirstCare_共通情報.Selected利用者Key

            c印刷_利用者台帳.Isソート順_氏名 = .RadioButton1.Checked
            c印刷_利用者台帳.印刷日付 = .MyDate1._My日付

            ' SelectedIndex is zero-based, so index 0 prints one copy and index 2 prints three.
            FCLib.PropRes.DlgPrintBusu = .ComboBox1.SelectedIndex + 1
            FCLib.PropIni.PrintOption利用者台帳_自社サービス提供なし = .chk自社サービス提供なし.Checked
        End With
        Run.利用者一覧リスト付き_ダイアログ_戻り値 = FCLib.en.吹き出し_戻り値.OK
        クライアントForm_キャンセルボタンClick(Nothing, Nothing)
    End Sub

    Private Sub クライアントForm_キャンセルボタンClick(sender As Object, e As EventArgs)
        クライアントForm.Close()
        Run.Closed利用者一覧リスト付き_ダイアログ(False)
    End Sub


    Sub InitContorols()
        With クライアントForm
            fc_.センタリング_ウィンドウ(クライアントForm)

            mIs初期化中 = False

            .ComboBox1.SelectedIndex = 0

            ' If this changes the check state, rdoUserALL_Click runs too, which clears the list
            ' selection and enables OK.
            .rdoUserAll.Checked = True
            .lbl利用者.Text = "すべての利用者"
        End With
    End Sub
    ''' <summary>
    ''' Asks for the user information list, so that its clicks arrive at カテゴリ別共通リスト_Click with a
    ''' user key.
    ''' </summary>
    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        Return en.XXリスト表示.利用者情報リスト
    End Function

    Private Sub rdoUserALL_Click(sender As Object, e As EventArgs)
        With クライアントForm
            If .rdoUserAll.Checked Then
                m利用者リスト.UnSelectRiyosyaList()
                .lbl利用者.Text = "すべての利用者"
                .OK_Button.Enabled = True
            End If
        End With
    End Sub

    Private Sub rdoUserSel_Click(sender As Object, e As EventArgs)

        With クライアントForm

            If .rdoUserSel.Checked Then
                .lbl利用者.Text = "（利用者リストから指定してください）"
                .OK_Button.Enabled = False
            End If
        End With
    End Sub

End Class
