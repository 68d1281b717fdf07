' Wraps the user-list print dialog. The constructor creates the form, wires its OK and Cancel
' buttons, creates the print data and applies defaults. OK copies the chosen sort order, base date
' and filter options into c印刷_利用者一覧's shared fields and FCLib option properties, sets the dialog
' result to save-and-next, and closes the form. Cancel only closes it.
Imports FCLib
Imports System.Windows.Forms
Public Class c印刷ダイアログ_利用者一覧
	Inherits c画面_基本
	Public WithEvents クライアントForm As d利用者一覧印刷
	Public mData As c印刷_利用者一覧
	Private mIs初期化中 As Boolean

	Public Sub New()
		mIs初期化中 = True
		クライアントForm = New d利用者一覧印刷
		' The handlers need the form created on the previous line.
		AddHandler_Sub()
		mData = New c印刷_利用者一覧
		クライアントForm_Myプログラム開始()
	End Sub

	Public Overrides Function Getデータ_基本() As cデータ_基本
		Return mData		'データへの代入'
	End Function
	Public Overrides Function Getフォーム_クライアント() As Form
		Return クライアントForm				'Form インスタンスが返る'
	End Function

	Public Overrides Function IsDataOK(ByVal isNew As Boolean) As Boolean
		With mData
		End With
		Run.利用者一覧リスト付き_ダイアログ_戻り値 = FCLib.en.吹き出し_戻り値.保存して次へ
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
			InitContorols()
		End With
	End Sub
	Private Sub AddHandler_Sub()
		AddHandler クライアントForm.Cancel_Button.Click, AddressOf クライアントForm_キャンセルボタンClick
		AddHandler クライアントForm.OK_Button.Click, AddressOf クライアントForm_プレビューボタンClick
	End Sub
	Private Sub クライアントForm_プレビューボタンClick(ByVal sender As Object, ByVal e As System.EventArgs)
		With クライアントForm
			If .RadioButton1.Checked Then
				' With none of the three radio buttons checked, the previous sort order stays.
				c印刷_利用者一覧.利用者一覧印刷_ソート順 = c印刷_利用者一覧.en印刷順.氏名順
			ElseIf .RadioButton2.Checked Then
				c印刷_利用者一覧.利用者一覧印刷_ソート順 = c印刷_利用者一覧.en印刷順.保険者_被保険者番号順
			ElseIf .RadioButton5.Checked Then
				c印刷_利用者一覧.利用者一覧印刷_ソート順 = c印刷_利用者一覧.en印刷順.担当者_要介護度順
			End If
			c印刷_利用者一覧.印刷日付 = .MyDate1._My日付
			' The zero-based index is stored one-based, so index 0 gives 1.
			FCLib.PropRes.DlgPrintBusu = .ComboBox1.SelectedIndex + 1
			FCLib.PropIni.PrintOption利用者台帳_自社サービス提供なし = .chk自社サービス提供なし.Checked
			FCLib.PropIni.PrintOption利用者一覧_対象月が誕生月の利用者のみ印刷する = .chk当月が誕生日の利用者のみ.Checked
			FCLib.PropIni.PrintOption利用者一覧_対象年月 = FCLib.fc.ToInt(CType(.cmb対象年月.SelectedItem, FCLib.cComboData).内部キー, False)
			' Only the first two characters of the selected service key are kept.
			PropIni_.PrintOption利用者一覧_サービス種類str = Mid(CType(.cmbサービス種類.SelectedItem, FCLib.cComboData).内部キー, 1, 2)
		End With

		' The result is set before the form closes; closing reuses the Cancel handler.
		Run.利用者一覧リスト付き_ダイアログ_戻り値 = FCLib.en.吹き出し_戻り値.保存して次へ
		クライアントForm_キャンセルボタンClick(Nothing, Nothing)
	End Sub

	Private Sub クライアントForm_キャンセルボタンClick(ByVal sender As Object, ByVal e As System.EventArgs)
		クライアントForm.Close()
	End Sub
	Public Sub InitContorols()
		mIs初期化中 = False

		With クライアントForm
			' Defaults are the first combo entry and today's date as the base date.
			.ComboBox1.SelectedIndex = 0
			Dim now_ As Date = FCLib.fc.d日付関係.当日(False)
			.MyDate1._My日付 = now_        '基準日のデフォルト →　印刷する時点が対象'
		End With
	End Sub


	Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
		Return en.XXリスト表示.リスト表示なし
	End Function
End Class
