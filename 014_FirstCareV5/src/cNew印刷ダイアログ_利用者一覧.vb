''' <summary>
''' Runs the user list print dialog. The constructor creates the form, wires its two buttons,
''' creates the data object and then initializes the controls. Preview copies the chosen sort order,
''' print date and copy count into shared settings and closes the form; cancel only closes it.
''' IsDataOK sets the return value to 0 and returns true.
''' </summary>
Public Class cNew印刷ダイアログ_利用者一覧
    Inherits c画面_基本_XXリストなし

    Public mData As cNew印刷_利用者一覧
    Public WithEvents クライアントForm As dNew利用者一覧印刷

#Region "コンストラクタとオーバーライドメソッド"
    Sub New()
        MyBase.New()
        mIs初期化中 = True

        クライアントForm = New dNew利用者一覧印刷

        ' ｲﾍﾞﾝﾄを設定する(任意の個所で使用する)
        '   書き込み単位ごとに呼ばれる
        Call AddHandler_Sub()
        mData = New cNew印刷_利用者一覧

        クライアントForm_Myプログラム開始()
    End Sub
    Public Overrides Function Getデータ_基本() As cデータ_基本
        Return mData
    End Function
    Public Overrides Function Getフォーム_クライアント() As Form
        Return クライアントForm
    End Function
    Public Overrides Function IsDataOK(isNew As Boolean) As Boolean

        With mData
        End With

        Run.利用者一覧リスト付き_ダイアログ_戻り値 = CType(0, FCLib.en.吹き出し_戻り値)

        Return True
    End Function

    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub
    Public Overrides Sub カテゴリ別共通リスト_Click(ByVal PK_Key As String)

        MyBase.カテゴリ別共通リスト_Click(PK_Key)

    End Sub
    Public Overrides Sub クライアントForm_Myプログラム開始()
        With クライアントForm
            Call InitContorols()
        End With
    End Sub

    Private Sub AddHandler_Sub()
        AddHandler クライアントForm.Cancel_Button.Click, AddressOf クライアントForm_キャンセルボタンClick
        AddHandler クライアントForm.OK_Button.Click, AddressOf クライアントForm_プレビューボタンClick
    End Sub
    ''' <summary>
    ''' Radio buttons 1, 2 and 5 are checked in that order, and if none is checked the previous sort
    ''' order stays.
    ''' </summary>
    Private Sub クライアントForm_プレビューボタンClick(sender As Object, e As EventArgs)
        Dim frm As dNew利用者一覧印刷 = クライアントForm
        With frm
            If .RadioButton1.Checked Then
                c印刷_利用者一覧.利用者一覧印刷_ソート順 = c印刷_利用者一覧.en印刷順.氏名順
            ElseIf .RadioButton2.Checked Then
                c印刷_利用者一覧.利用者一覧印刷_ソート順 = c印刷_利用者一覧.en印刷順.保険者_被保険者番号順
            ElseIf .RadioButton5.Checked Then
                c印刷_利用者一覧.利用者一覧印刷_ソート順 = c印刷_利用者一覧.en印刷順.担当者_要介護度順
            End If

            c印刷_利用者一覧.印刷日付 = .MyDate1._My日付
            ' Combo index 0 means one copy, so the default set in InitContorols prints one copy.
            FCLib.PropRes.DlgPrintBusu = .ComboBox1.SelectedIndex + 1
        End With

        ' Closing through the cancel handler makes both buttons end the dialog the same way.
        Run.利用者一覧リスト付き_ダイアログ_戻り値 = CType(0, FCLib.en.吹き出し_戻り値)
        クライアントForm_キャンセルボタンClick(Nothing, Nothing)
    End Sub
    Private Sub クライアントForm_キャンセルボタンClick(sender As Object, e As EventArgs)
        クライアントForm.Close()
    End Sub
#End Region

#Region "メンバー変数"

    Private mIs初期化中 As Boolean

#End Region

#Region "コントロールの初期化"
    ''' <summary>
    ''' Defaults are the first copy-count item and today's date.
    ''' </summary>
    Public Sub InitContorols()
        Dim date当日 As Date
        With クライアントForm

            mIs初期化中 = False
            .ComboBox1.SelectedIndex = 0

            date当日 = FCLib.fc.d日付関係.当日(False)
            .MyDate1._My日付 = date当日

        End With
    End Sub
#End Region

End Class
