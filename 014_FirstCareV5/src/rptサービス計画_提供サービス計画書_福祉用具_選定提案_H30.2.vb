' Fills the header of a welfare-equipment selection-proposal service plan report from the selected
' user's cached record and the passed plan data, then binds the combined printing table as the
' report's data source. The constructor runs the kana and name text through ConvertSecretString
' with the personal-information suppression flag, then sizes their fonts with setLabel. It also
' sets one of three era circles from the Japanese-calendar birth date.
Imports System.Text
Imports GrapeCity.ActiveReports
Imports FCLib.fc.u帳票関係
Imports FCLib.fc.s文字関係

Partial Public Class rptサービス計画_提供サービス計画書_福祉用具_選定提案_H30
	Inherits GrapeCity.ActiveReports.SectionReport

	Public Sub New(データ As cデータ_サービス計画_提供サービス計画書_福祉用具, 印刷オプション As cデータ_サービス計画_提供サービス計画書_福祉用具_印刷オプション)
		InitializeComponent()

		Dim c As cデータ_サービス計画_提供サービス計画書_福祉用具 = データ
		Dim cashRiyosya As cCashRiyosya = mCashManager.Get利用者情報(mFirstCare_共通情報.Selected利用者Key)
		Dim cashHokensaja As cCashHokensyo = cashRiyosya.GetHokensyoInf(New DateTime(2099, 12, 31), False, "")

		Me.Txtフリガナ.Text = m印刷処理.ConvertSecretString(印刷オプション.Is個人情報印刷抑止, cashRiyosya.simeiKana, 0)
		setLabel(Txtフリガナ, Me.Txtフリガナ.Text, 9.0F, 3.5F, 26)
		Me.Txt氏名.Text = m印刷処理.ConvertSecretString(印刷オプション.Is個人情報印刷抑止, cashRiyosya.simei, 0)
		setLabel(Txt氏名, Me.Txt氏名.Text, 9.0F, 5.0F, 21)
		lbl様.Font = Txt氏名.Font

		'性別
		Me.Txt性別.Text = cashRiyosya.seibetu

		Dim 生年月日, 生年月日色々 As String
		生年月日 = FCLib.fc.d日付関係.和暦YMD(cashRiyosya.birth)
		生年月日色々 = 生年月日.Substring(0, 2)
		' The first two characters of the Japanese-calendar birth date choose which era circle
		' shows, and any era other than these three hides all of them.
		Select Case 生年月日色々
			Case "昭和"
				Lbl生年月日_和暦年号まる1.Visible = False
				Lbl生年月日_和暦年号まる2.Visible = False
				Lbl生年月日_和暦年号まる3.Visible = True
			Case "大正"
				Lbl生年月日_和暦年号まる1.Visible = False
				Lbl生年月日_和暦年号まる2.Visible = True
				Lbl生年月日_和暦年号まる3.Visible = False
			Case "明治"
				Lbl生年月日_和暦年号まる1.Visible = True
				Lbl生年月日_和暦年号まる2.Visible = False
				Lbl生年月日_和暦年号まる3.Visible = False
			Case Else
				Lbl生年月日_和暦年号まる1.Visible = False
				Lbl生年月日_和暦年号まる2.Visible = False
				Lbl生年月日_和暦年号まる3.Visible = False
		End Select
		' These fixed offsets expect two-digit year, month and day fields, each followed by one
		' separator character, so a string like "昭和45年03月07日" gives 45, 03 and 07.
		Lbl生年月日_年.Text = 生年月日.Substring(2, 2)
		Lbl生年月日_月.Text = 生年月日.Substring(5, 2)
		Lbl生年月日_日.Text = 生年月日.Substring(8, 2)

		Txt年齢.Text = FCLib.fc.d日付関係.年齢(cashRiyosya.birth, c.作成日).ToString
		' Splits the long care-level value over two lines so it fits the box.
		Txt介護度.Text = Replace(c.介護度, "事業対象者", "事業" & vbNewLine & "対象者")
		Txt認定期間.Text = FCLib.fc.d日付関係.和暦YMD(c.認定期間_開始_年月日) & " ～ " & FCLib.fc.d日付関係.和暦YMD_無期限対応(c.認定期間_終了_年月日)

		Txt支援事業所.Text = mCashManager.Get_サービス事業所情報_PK_Key(c.支援事業所_PK_事業所キー).GetKobetuMeisyo(43)
		Me.Txt担当ケアマネジャー.Text = c.担当ケアマネジャー
		setLabel(Txt担当ケアマネジャー, Me.Txt担当ケアマネジャー.Text, 8.7F, 3.8F, 24)

		' When the option is off, the designer's text for this box is left as it is.
		If 印刷オプション.Is管理番号印刷 Then
			Txt管理番号.Text = c._管理番号
		End If

		Me.Txt説明日.Text = FCLib.fc.d日付関係.和暦YMD(c.説明日, True)
		Me.Txt説明担当者名.Text = c.説明担当者名

		データ_DataTable = c.Get_Combined印刷データテーブル_必要な理由_提案福祉用具_H30()
		Me.DataSource = データ_DataTable

		c = Nothing
	End Sub

	''' <summary>
	''' Replaces the font, keeping its family, with the smaller size once the byte length passes
	''' splitIndex. For example, a 22-byte name with splitIndex 21 drops to 5.0 points.
	''' </summary>
	Public Sub setLabel(ByRef lbl As GrapeCity.ActiveReports.SectionReportModel.TextBox, checkedText As String, largerSize As Single, smallerSize As Single, splitIndex As Integer)
		Dim byteLen As Integer
		byteLen = ByteLengthFromString(checkedText)
		If (byteLen > splitIndex) Then
			lbl.Font = New System.Drawing.Font(lbl.Font.FontFamily.Name, smallerSize)
		Else
			lbl.Font = New System.Drawing.Font(lbl.Font.FontFamily.Name, largerSize)
		End If
	End Sub

	''' <summary>
	''' Same size rule as the TextBox overload, applied to a Label.
	''' </summary>
	Private Sub setLabel(ByRef lbl As GrapeCity.ActiveReports.SectionReportModel.Label, checkedText As String, largerSize As Single, smallerSize As Single, splitIndex As Integer)
		Dim byteLen As Integer
		byteLen = ByteLengthFromString(checkedText)
		If (byteLen > splitIndex) Then
			lbl.Font = New System.Drawing.Font(lbl.Font.FontFamily.Name, smallerSize)
		Else
			lbl.Font = New System.Drawing.Font(lbl.Font.FontFamily.Name, largerSize)
		End If
	End Sub

	''' <summary>
	''' 文字列をstrLength文字までにして、それ以降に「…」を付加して返す。
	''' </summary>
	''' <param name="value"></param>
	''' <param name="strLength"></param>
	''' <returns></returns>
	Private Function getShortenAddress(value As String, strLength As Integer) As String
		Dim checked As String = value
		' Text within the byte limit is returned unchanged.
		If ByteLengthFromString(checked) <= strLength Then
			Return checked
		End If
		Dim result As StringBuilder = New StringBuilder()
		For i As Integer = 0 To checked.Length - 1
			' The check runs before each append, so a wide character can carry the total past
			' strLength - 3. With strLength 10, copying stops once the result reaches 7 bytes or
			' more, and then "…" is added.
			If ByteLengthFromString(result.ToString()) >= strLength - 3 Then
				Exit For
			End If
			result.Append(checked(i))
		Next
		result.Append("…")
		Return result.ToString
	End Function


End Class
