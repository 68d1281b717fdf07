''' <summary>
''' Controls the print-options dialog for rental item information. The constructor saves the
''' selected user key and installs its form as Run.クライアントForm, keeping the previous form. The
''' preview button writes the sort order and per-office flag into c印刷_用具貸与情報's shared fields, sets
''' the return value to OK, and then reuses the cancel path. That path closes the form, restores the
''' saved user key and reports the close to Run.
''' </summary>
Public Class c印刷ダイアログ_用具貸与情報
    Inherits c画面_基本

    Public WithEvents クライアントForm As Dlg印刷_用具貸与情報
    Public mData As c印刷_用具貸与情報
    Private mSave利用者Key As String
    Private mIs初期化中 As Boolean

    Public Sub New()
        mIs初期化中 = True
        ' The key is kept so that closing the dialog can put the selection back.
        mSave利用者Key = mFirstCare_共通情報.Selected利用者Key
        クライアントForm = New Dlg印刷_用具貸与情報()
        With クライアントForm
        End With
        ' The previous client form is stored before this form replaces it.
        Run.SaveクライアントForm = Run.クライアントForm
        Run.クライアントForm = クライアントForm
        AddHandler_Sub()
        Dim ctrlList As List(Of cItemData) = MyBase.CreateControlList()
        mData = New c印刷_用具貸与情報()
    End Sub

    Public Overrides Function Getデータ_基本() As cデータ_基本
        Return mData
    End Function

    Public Overrides Function Getフォーム_クライアント() As System.Windows.Forms.Form
        Return クライアントForm
    End Function

    Public Overrides Function IsDataOK(ByVal isNew As Boolean) As Boolean
        With mData
        End With
        Run.利用者一覧リスト付き_ダイアログ_戻り値 = FCLib.en.吹き出し_戻り値.OK
        Return True
    End Function

    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub

    Public Overrides Sub クライアントForm_Myプログラム開始()
        With クライアントForm
            InitContorols()
        End With
    End Sub

    Private Sub AddHandler_Sub()
        AddHandler クライアントForm.Cancel_Button.Click, AddressOf クライアントForm_キャンセルボタンClick
        AddHandler クライアントForm.OK_Button.Click, AddressOf クライアントForm_プレビューボタンClick
    End Sub

    Private Sub クライアントForm_プレビューボタンClick(ByVal sender As Object, ByVal e As System.EventArgs)
        With クライアントForm
            ' Radio buttons map to 0 for name order, 1 for code order and 2 for type order. If
            ' none is checked, the earlier shared value stays.
            If .rb商品名順.Checked Then
                c印刷_用具貸与情報.Int印刷_用具貸与_印刷順 = 0
            ElseIf .rb商品コード順.Checked Then
                c印刷_用具貸与情報.Int印刷_用具貸与_印刷順 = 1
            ElseIf .rb種類順.Checked Then
                c印刷_用具貸与情報.Int印刷_用具貸与_印刷順 = 2
            End If
            c印刷_用具貸与情報.Is印刷_提供事業所毎 = .chk事業所ごと.Checked
        End With
        ' OK is set before the shared close handler runs, and the cancel handler itself does not
        ' change this value.
        Run.利用者一覧リスト付き_ダイアログ_戻り値 = FCLib.en.吹き出し_戻り値.OK
        クライアントForm_キャンセルボタンClick(Nothing, Nothing)
    End Sub

    Private Sub クライアントForm_キャンセルボタンClick(ByVal sender As Object, ByVal e As System.EventArgs)
        クライアントForm.Close()
        mFirstCare_共通情報.Selected利用者Key = mSave利用者Key
        ' False is passed to the close notification on every close, whether it came from preview
        ' or from cancel.
        Run.Closed利用者一覧リスト付き_ダイアログ(False)
    End Sub

    Public Sub InitContorols()
        With クライアントForm
            mIs初期化中 = False
        End With
    End Sub

    Private Sub btnCheckFalse_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        With クライアントForm
        End With
    End Sub

    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        ' This dialog shows no common list.
        Return en.XXリスト表示.リスト表示なし
    End Function

End Class
