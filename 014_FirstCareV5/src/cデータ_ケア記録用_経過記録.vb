' Holds one progress-record row and presents it through both the care-record list interface and
' the report interface. The constructor registers column names with the base class, and the public
' fields carry the row values. The read-only properties turn those raw values into display
' strings, sort keys and images, with staff and resident details looked up through mCashManager.
' Several properties build on others: the recorder name and the staff type both derive from 報告者,
' and the charge-record category name prefixes GetString分類番号. Row display and dialog creation hand
' this instance to the row control or the edit dialog.
Imports FCLib
Imports FCLib.fc

''' <summary>ケア記録用Xデータクラス</summary>
Public Class cデータ_ケア記録用_経過記録
	Inherits cデータ_基本
	Implements Iデータ_ケア記録, Iデータ_レポート


#Region "Xデータプロパティー(DBから取得)"
	Public 設定画面ID As String
	Public サービス名称 As String
	Public Seq番号 As Integer
	Public 姓名 As String
	Public FK_利用者 As String
	Public 年月日 As Date
	Public 時刻 As Date
	Public 強調印字オプション As String
	Public 印刷オプション As String
	Public 場所 As String
	Public 分類 As String
	Public 報告者 As String
	Public 支援経過内容 As String
	Public 写真あり As String
	Public 写真バイナリキー As String
	Public 情報公開 As String
	''' <summary>
	''' The constructor does not pass this property, 姓名, 掲載期限日 or 期間_選択項目 to ModifyList; only the
	''' other fields are registered there.
	''' </summary>
	Public Property 写真バイナリデータ As Byte()
	Public サービス種類 As String
	Public 期間_選択項目 As Integer
	Public 掲載期限日 As Date

#End Region

#Region "Xデータプロパティー(表示用)"

	Public ReadOnly Property 表示用Decoded支援経過内容 As String
		Get
			' GetString内容 uses this decoded text rather than the raw 支援経過内容 field.
			Return s文字関係.DecodeChar(支援経過内容)
		End Get
	End Property
#End Region

#Region "Publicメソッド"

	''' <summary>クラスの新しいインスタンスを初期化するメソッド</summary>
	Public Sub New(ByVal itemList As List(Of cItemData), ByVal tblName As String)
		' The base always receives the progress-record table constant, whatever tblName holds.
		MyBase.New(itemList, mAdo.TBL_KAIGOSHIENKEIKA)

		' テーブルのアイテムを追加
		ModifyList("設定画面ID")
		' Each call passes a column name spelled exactly like one of the public fields above;
		' サービス種類 is registered before Seq番号 even though it is declared later.
		ModifyList("サービス名称")
		ModifyList("サービス種類")
		ModifyList("Seq番号")
		ModifyList("FK_利用者")
		ModifyList("年月日")
		ModifyList("時刻")
		ModifyList("強調印字オプション")
		ModifyList("印刷オプション")
		ModifyList("場所")
		ModifyList("分類")
		ModifyList("報告者")
		ModifyList("支援経過内容")
		ModifyList("写真あり")
		ModifyList("写真バイナリキー")
		ModifyList("情報公開")

	End Sub

	''' <summary>クラスの新しいインスタンスを初期化するメソッド</summary>
	Public Sub New()
		' Passes Nothing as the item list and defers to the main constructor, so the same column
		' registration runs.
		MyClass.New(Nothing, mAdo.TBL_KAIGOSHIENKEIKA)
	End Sub

	''' <summary>クラスタイプを取得するメソッド</summary>
	Public Overrides Function GetDataClassType() As System.Type
		Return MyClass.GetType
	End Function

	Public ReadOnly Property GetString記録者 As String Implements Iデータ_ケア記録.GetString記録者, Iデータ_レポート.GetString記録者
		Get
			' Resolves the staff code stored in 報告者 to a name; GetString職員名 returns this same
			' value.
			Return mCashManager.Get職員情報(報告者).氏名
		End Get
	End Property

	Public ReadOnly Property Get課金記録用_経過記録_記録分類名() As String
		Get
			' Because GetString分類番号 is fixed at 1, this always yields "1.経過記録".
			Return GetString分類番号 & ".経過記録"
		End Get
	End Property

	Public ReadOnly Property GetString職員情報() As String Implements Iデータ_ケア記録.GetString職員情報, Iデータ_レポート.GetString職員情報
		Get
			Return 報告者
		End Get
	End Property

	Public ReadOnly Property GetString記録日時() As String Implements Iデータ_ケア記録.GetString記録日時, Iデータ_レポート.GetString記録日時
		Get
			Dim TimeStr As String = ""
			' The time is appended only when 時刻 is not the null date, so a record without a time
			' shows just the era date and the bracketed weekday.
			If mAdo.isNullDate(時刻) = False Then
				TimeStr = fc.d日付関係.時間HM(時刻, False)
			End If
			Return fc.d日付関係.和暦YMD(年月日) & fc.d日付関係.曜日_カッコつき1文字(年月日) & TimeStr
		End Get
	End Property

	Public ReadOnly Property GetString内容() As String Implements Iデータ_ケア記録.GetString内容, Iデータ_レポート.GetString内容
		Get
			' A non-empty 場所 becomes a decoded 【場所】 line passed through SenteceToString with width
			' 26 and followed by a blank line; the content is then added the same way. An empty
			' place gives the content alone. IIf returns Object, hence ToString before
			' concatenating.
			Return IIf(場所 <> "", m印刷処理.SenteceToString("【場所】" & fc.s文字関係.DecodeChar(場所, True), 26) & vbCrLf & vbCrLf, "").ToString() & m印刷処理.SenteceToString(表示用Decoded支援経過内容, 26)
		End Get
	End Property

	''' <summary>ケア記録行ユーザーコントールにデータをセットするメソッド</summary>
	Public Sub Showデータtoケア記録行Ctl(ByVal Ctl As ケア記録行表示Ctl, ByVal m検索_職種 As String) Implements Iデータ_ケア記録.Showデータtoケア記録行Ctl

		' The control fills itself from this instance first; the photo block below then overrides
		' its default layout.
		Ctl.ShowDataToScreen(Me, m検索_職種)

		With Ctl
			' A non-empty photo key shows the image at x=290 and moves the content box to x=440
			' with width 313, so the text starts to the right of the image.
			If 写真バイナリキー <> "" Then
				.MyImage1.Visible = True
				.MyImage1.Location = New Point(290, 1)
				.MyImage1._LoadData(写真バイナリキー)

				.rtxt内容.Location = New Point(440, 1)
				.rtxt内容.Width = 313
			End If
		End With
	End Sub

	''' <summary>ケア記録登録・編集ダイアログを生成するメソッド</summary>
	Public Function CreateDlgケア記録(ByVal IsNew As Boolean, ByVal 設定画面ID As String) As Form Implements Iデータ_レポート.CreateDlgケア記録, Iデータ_ケア記録.CreateDlgケア記録
		' The dialog gets the screen ID, the new/edit flag and this instance as its data, and is
		' returned as a Form without being shown.
		Dim dlg経過記録 As New dケア記録_経過記録(設定画面ID)
		dlg経過記録.Is新規 = IsNew
		dlg経過記録.mdata = Me
		Return dlg経過記録
	End Function

	Public ReadOnly Property GetString職種(arg検索中の職種 As String) As String Implements Iデータ_ケア記録.GetString職種
		Get
			' An empty search value falls back to the reporter's own staff type from the cache;
			' any other value is returned unchanged, e.g. "" gives the reporter's 職種(True) while
			' "看護" gives "看護".
			Return IIf("" = arg検索中の職種, mCashManager.Get職員情報(GetString職員情報).職種(True), arg検索中の職種)
		End Get
	End Property

	Public ReadOnly Property Getサービス種類() As String Implements Iデータ_レポート.Getサービス種類, Iデータ_ケア記録.Getサービス種類
		Get
			Return サービス種類
		End Get
	End Property

	Public ReadOnly Property GetIntソート用番号() As Integer Implements Iデータ_ケア記録.GetIntソート用番号
		Get
			' Constant, so every progress record has the same sort number.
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

	Public ReadOnly Property GetString利用者キー() As String Implements Iデータ_レポート.GetString利用者キー, Iデータ_ケア記録.GetString利用者キー
		Get
			Return FK_利用者
		End Get
	End Property

	Public ReadOnly Property GetStringソート用利用者氏名カナ() As String Implements Iデータ_ケア記録.GetStringソート用利用者氏名カナ
		Get
			' The sort key is the cached resident kana name after f_Adjustソート用_姓名;
			' GetStringソート用利用者名 computes the same value for the report interface.
			Return cCashComparer(Of Object).f_Adjustソート用_姓名(mCashManager.Get利用者情報(GetString利用者キー).simeiKana)
		End Get
	End Property

	Public ReadOnly Property Getサービス種類名称() As String Implements Iデータ_ケア記録.Getサービス種類名称, Iデータ_レポート.Getサービス種類名称
		Get
			' An empty or Nothing value gives an empty string. Otherwise each comma-separated code
			' becomes its short name on its own line, e.g. "a,b" gives name(a), NewLine, name(b).
			If Getサービス種類 Is Nothing OrElse Getサービス種類.Length = 0 Then
				Return String.Empty
			Else
				Dim retv As String = ""
				For Each d As String In Split(Getサービス種類, ",")
					If retv <> "" Then
						retv &= Environment.NewLine
					End If
					Dim stype As String = d
					' Codes that Is小規模系短期利用スケジュール accepts are replaced by 短期利用 before the enum
					' lookup.
					If c請求_基本.Is小規模系短期利用スケジュール(ToInt(stype, False)) Then stype = en.サービス種類.短期利用
					retv &= KaigoSeriveTypeInfos.getサービス種類情報(en.StringToenum(Of en.サービス種類)(stype, True)).短縮名称
				Next
				Return retv
			End If
		End Get
	End Property

	Public ReadOnly Property GetStringソート用利用者名() As String Implements Iデータ_レポート.GetStringソート用利用者名
		Get
			Return cCashComparer(Of Object).f_Adjustソート用_姓名(mCashManager.Get利用者情報(GetString利用者キー).simeiKana)
		End Get
	End Property

	Public ReadOnly Property GetString利用者名() As String Implements Iデータ_レポート.GetString利用者名
		Get
			Return 姓名
		End Get
	End Property

#End Region

#Region "Iデータ_レポート - Publicメソッド"

	''' <summary>レポートの１行目のタイトルを返すメソッド</summary>
	Public ReadOnly Property GetString分類() As String Implements Iデータ_レポート.GetString分類, Iデータ_ケア記録.GetString分類
		Get
			Return fc.s文字関係.DecodeChar(分類)
		End Get
	End Property

	''' <summary>レポートの１行目のタイトルデータで使用する値を返すメソッド</summary>
	Public ReadOnly Property GetString分類番号() As Integer Implements Iデータ_ケア記録.GetString分類番号
		Get
			Return 1
		End Get
	End Property

	Public ReadOnly Property GetDateソート用日付() As Date Implements Iデータ_ケア記録.GetDateソート用日付, Iデータ_レポート.GetDateソート用日付
		Get
			' Joins the slash-form Western date with the HM time and parses the result with
			' DateJp.CDate, so records order by date and then by time of day.
			Return DateJp.CDate(fc.d日付関係.西暦YMD_SQL形式111_Slash(年月日) & " " & fc.d日付関係.時間HM(時刻, False))
		End Get
	End Property
	Public ReadOnly Property GetImage掲載() As Image Implements Iデータ_レポート.GetImage掲載
		Get
			Return cレポート一覧.Get掲載イメージ(期間_選択項目, True)
		End Get
	End Property
	Public ReadOnly Property GetImage内容() As Image Implements Iデータ_レポート.GetImage内容
		Get
			' A new MyImage is made on each call; its flags are set and the photo is loaded by key
			' only when 写真あり is "1". The result always goes through createThumbnail at 106 by 76.
			Dim img As New MyImage
			If 写真あり = "1" Then
				img.Visible = True
				img._Isコンテクスト非表示 = True
				img._Isサイズ変換 = True
				img._IsThumbnail = True
				img._LoadData(写真バイナリキー)
			End If

			Return img.createThumbnail(img._MyOrgImage, 106, 76, True)
		End Get
	End Property
	Public ReadOnly Property GetDateソート用掲載期限日() As Date Implements Iデータ_レポート.GetDateソート用掲載期限日
		Get
			Return 掲載期限日
		End Get
	End Property
	Public ReadOnly Property GetInteger掲載期間() As Integer Implements Iデータ_レポート.GetInteger掲載期間
		Get
			Return 期間_選択項目
		End Get
	End Property

#End Region

End Class
