' Presents a charge record, whose stored values come from the inherited cデータ_居住利用, through the
' care-record list interface. Each property reshapes those inherited values: 記録日時 for the date
' heading and sorting, 職員コード for staff lookups through mCashManager, and 課金名称, 単価, 個数 and コメント for
' the content text. Row display passes the instance unchanged to the control, and CreateDlgケア記録
' binds it to the charge-record dialog.
Imports FCLib
Imports FCLib.fc

''' <summary>ケア記録用Xデータクラス</summary>
Public Class cデータ_ケア記録用_課金記録
	Inherits cデータ_居住利用
	Implements Iデータ_ケア記録

	' Xデータプロパティー(DBから取得)は cデータ_居住利用　を、参照する


#Region "Publicメソッド"

	Public ReadOnly Property GetDateソート用日付() As Date Implements Iデータ_ケア記録.GetDateソート用日付
		Get
			' Sorts on the stored timestamp directly; there is no separate time field to merge.
			Return 記録日時
		End Get
	End Property
	Public ReadOnly Property GetString記録者() As String Implements Iデータ_ケア記録.GetString記録者
		Get
			Return mCashManager.Get職員情報(職員コード).氏名
		End Get
	End Property

	Public ReadOnly Property GetString職員情報() As String Implements Iデータ_ケア記録.GetString職員情報
		Get
			Return 職員コード
		End Get
	End Property

	Public ReadOnly Property GetString記録日時() As String Implements Iデータ_ケア記録.GetString記録日時
		Get
			' The time is always appended here, because 記録日時 holds both the date and the time.
			Return fc.d日付関係.和暦YMD(記録日時) & fc.d日付関係.曜日_カッコつき1文字(記録日時) & fc.d日付関係.時間HM(記録日時, False)
		End Get
	End Property

	Public ReadOnly Property GetString内容() As String Implements Iデータ_ケア記録.GetString内容
		Get
			Dim msg = ""

			' Content order is the target-date line, a blank line, then the calculation line. The
			' comment block follows only when コメント is non-empty, and its text goes through
			' SenteceToString with width 20.
			msg &= "【対象年月日】" & fc.d日付関係.和暦YMD(_対象年月日) & vbCrLf
			msg &= vbCrLf
			msg &= Me.Get計算式String

			If "" <> コメント Then
				msg &= vbCrLf
				msg &= vbCrLf & "【コメント】"
				msg &= vbCrLf & " -------------------------------------------------------"
				msg &= vbCrLf & m印刷処理.SenteceToString(コメント, 20)
			End If

			Return msg
		End Get
	End Property

	Private Function Get計算式String() As String

		' An empty 課金名称 gives an empty string and skips the calculation.
		If "" <> 課金名称 Then
			Dim msg = ""

			Dim 金額 As Integer
			金額 = 単価 * 個数
			' The amount is unit price times quantity; e.g. 単価 300 and 個数 2 give the name followed
			' by " \300×2 = \600".
			msg = 課金名称 & " \" & 単価 & "×" & 個数 & " = \" & 金額

			Return msg
		Else
			Return ""
		End If
	End Function


	Public Function get課金サービス名称() As String
		' Integer.Parse throws on an empty, non-numeric or comma-separated value. The value 5 maps
		' to 居住サービス, and every other number maps to 有料サービス.
		If Integer.Parse(_サービス種類) = 5 Then
			Return "居住サービス"
		Else
			Return "有料サービス"
		End If
	End Function

	''' <summary>レポートの１行目のタイトルを返すメソッド</summary>
	Public ReadOnly Property GetString分類() As String Implements Iデータ_ケア記録.GetString分類
		Get
			'ケア記録で使用する
			Return xConst.Get居住サービス_名称 & vbCrLf & make課金記録表示用_記録名称(ケア記録分類)
		End Get
	End Property

	''' <summary>レポートの１行目のタイトルデータで使用する値を返すメソッド</summary>
	Public ReadOnly Property GetString分類番号() As Integer Implements Iデータ_ケア記録.GetString分類番号
		Get
			' 0 marks charge records, while the progress and meal classes here use 1 and 2.
			Return 0 ' 居住の情報区分
		End Get
	End Property
	Public ReadOnly Property GetString職種(ByVal arg検索中の職種 As String) As String Implements Iデータ_ケア記録.GetString職種
		Get
			' Same fallback as the other record classes: an empty search value gives the staff
			' member's own 職種(True).
			Return IIf("" = arg検索中の職種, mCashManager.Get職員情報(GetString職員情報).職種(True), arg検索中の職種)
		End Get
	End Property

	''' <summary>ケア記録行ユーザーコントールにデータをセットするメソッド</summary>
	Public Sub Showデータtoケア記録行Ctl(ByVal Ctl As ケア記録行表示Ctl, ByVal m検索_職種 As String) Implements Iデータ_ケア記録.Showデータtoケア記録行Ctl
		Ctl.ShowDataToScreen(Me, m検索_職種)

	End Sub

	''' <summary>ケア記録登録・編集ダイアログを生成するメソッド</summary>
	Public Function CreateDlgケア記録(ByVal IsNew As Boolean, ByVal 設定画面ID As String) As Form Implements Iデータ_ケア記録.CreateDlgケア記録
		Dim VBT As New dケア記録_課金記録(設定画面ID)
		VBT.Is新規 = IsNew
		VBT.mdata = Me
		Return VBT
	End Function

	Public ReadOnly Property Getサービス種類() As String Implements Iデータ_ケア記録.Getサービス種類
		Get
			Return _サービス種類
		End Get
	End Property

	Public ReadOnly Property GetIntソート用番号() As Integer Implements Iデータ_ケア記録.GetIntソート用番号
		Get
			Return 1
		End Get
	End Property

	Public ReadOnly Property GetString職員名() As String Implements Iデータ_ケア記録.GetString職員名
		Get
			Return GetString記録者
		End Get
	End Property

	Public ReadOnly Property GetString分類補助情報() As String Implements Iデータ_ケア記録.GetString分類補助情報
		Get
			Return String.Empty
		End Get
	End Property

	Public ReadOnly Property GetString利用者キー() As String Implements Iデータ_ケア記録.GetString利用者キー
		Get
			Return FK_利用者
		End Get
	End Property

	Public ReadOnly Property GetStringソート用利用者氏名カナ() As String Implements Iデータ_ケア記録.GetStringソート用利用者氏名カナ
		Get
			Return cCashComparer(Of Object).f_Adjustソート用_姓名(mCashManager.Get利用者情報(GetString利用者キー).simeiKana)
		End Get
	End Property

	Public ReadOnly Property Getサービス種類名称() As String Implements Iデータ_ケア記録.Getサービス種類名称
		Get
			Dim retv As String = ""
			' Unlike the progress and meal versions, this does not check for an empty value before
			' splitting. An empty _サービス種類 therefore yields one empty element, which still goes
			' through the lookup.
			For Each d As String In Split(_サービス種類, ",")
				If retv <> "" Then
					retv &= Environment.NewLine
				End If
				Dim stype As String = d
				If c請求_基本.Is小規模系短期利用スケジュール(ToInt(stype, False)) Then stype = en.サービス種類.短期利用
				retv &= KaigoSeriveTypeInfos.getサービス種類情報(en.StringToenum(Of en.サービス種類)(stype, True)).短縮名称
			Next
			Return retv
		End Get
	End Property

#End Region

#Region "個別に実装"

#End Region

End Class
