' Presents one meal or fluid-intake entry, with stored values inherited from cデータ_食事摂取, through
' both the care-record list interface and the report interface. The 食事摂取_区分 text, compared against
' the labels in 食事摂取記録_定数, decides how the sort time, the date heading and the content text are
' built. Main meals, snacks and other fluid intake each take their own branch. Get食事摂取量From内部キー
' turns stored internal keys into amount text using the inherited combo lists, and staff and
' resident details come from mCashManager.
Imports FCLib
Imports FCLib.fc

Public MustInherit Class 食事摂取記録_定数

	''' <summary>
	''' These are the labels that 食事摂取_区分 is compared with. They are Shared but not ReadOnly, so
	''' reassigning one changes every comparison below.
	''' </summary>
	Public Shared ASA_SYOKU As String = "朝食"
	Public Shared AM_OYATSU As String = "amおやつ"
	Public Shared HIRU_SYOKU As String = "昼食"
	Public Shared PM_OYATSU As String = "pmおやつ"
	Public Shared YORU_SYOKU As String = "夕食"
	Public Shared SUIBUN As String = "その他水分摂取"
End Class
''' <summary>ケア記録用Xデータクラス</summary>
Public Class cデータ_ケア記録用_食事摂取記録
	Inherits cデータ_食事摂取
	Implements Iデータ_ケア記録, Iデータ_レポート


#Region "Xデータプロパティー"

	'cデータ_食事摂取に入っている

#End Region

#Region "Xデータプロパティー(表示用)"

#End Region

#Region "Publicメソッド"

	Public ReadOnly Property GetDateソート用日付() As Date Implements Iデータ_ケア記録.GetDateソート用日付, Iデータ_レポート.GetDateソート用日付
		Get
			' Starts from the slash-form date, then appends a time and parses the result with
			' DateJp.CDate.
			Dim r = fc.d日付関係.西暦YMD_SQL形式111_Slash(対象年月日)

			' A non-fluid entry with its own time uses that time. Otherwise the category picks the
			' time: the configured default for that meal or snack, or その他水分摂取_時刻 for fluid intake.
			' E.g. 昼食 with a null time gets the default lunch time, and an unmatched category
			' parses the date alone.
			If 食事摂取_区分 <> 食事摂取記録_定数.SUIBUN And Not mAdo.isNullDate(食事摂取_時刻) Then
				r &= " " & 食事摂取_時刻.ToShortTimeString
				Return DateJp.CDate(r)
			Else

				Select Case 食事摂取_区分
					Case 食事摂取記録_定数.ASA_SYOKU : r &= " " & mCashManager.m初期値情報.食事時間_朝食.ToShortTimeString
					Case 食事摂取記録_定数.AM_OYATSU : r &= " " & mCashManager.m初期値情報.食事時間_amおやつ.ToShortTimeString
					Case 食事摂取記録_定数.HIRU_SYOKU : r &= " " & mCashManager.m初期値情報.食事時間_昼食.ToShortTimeString
					Case 食事摂取記録_定数.PM_OYATSU : r &= " " & mCashManager.m初期値情報.食事時間_pmおやつ.ToShortTimeString
					Case 食事摂取記録_定数.YORU_SYOKU : r &= " " & mCashManager.m初期値情報.食事時間_夕食.ToShortTimeString
					Case 食事摂取記録_定数.SUIBUN : r &= " " & fc.d日付関係.時間HM(その他水分摂取_時刻, False)
				End Select

				Return DateJp.CDate(r)

			End If
		End Get
	End Property

	Public ReadOnly Property GetString記録者() As String Implements Iデータ_ケア記録.GetString記録者, Iデータ_レポート.GetString記録者
		Get
			Return mCashManager.Get職員情報(職員コード).氏名
		End Get
	End Property

	Public ReadOnly Property GetString職員情報() As String Implements Iデータ_ケア記録.GetString職員情報, Iデータ_レポート.GetString職員情報
		Get
			Return 職員コード
		End Get
	End Property

	Public ReadOnly Property GetString記録日時() As String Implements Iデータ_ケア記録.GetString記録日時, Iデータ_レポート.GetString記録日時
		Get
			' The heading is the era date plus weekday. Fluid intake appends its own time, snacks
			' move the category onto a new indented line, and main meals append the category
			' directly.
			Dim retv = fc.d日付関係.和暦YMD(対象年月日, False) & fc.d日付関係.曜日_カッコつき1文字(対象年月日)
			If 食事摂取_区分 = 食事摂取記録_定数.SUIBUN Then
				retv &= fc.d日付関係.時間HM(その他水分摂取_時刻, False)
			ElseIf 食事摂取_区分 = 食事摂取記録_定数.AM_OYATSU OrElse
					食事摂取_区分 = 食事摂取記録_定数.PM_OYATSU Then
				retv &= vbCrLf
				retv &= "                 " & 食事摂取_区分
			Else
				retv &= 食事摂取_区分
			End If

			Return retv
		End Get
	End Property

	Public ReadOnly Property GetString内容() As String Implements Iデータ_ケア記録.GetString内容, Iデータ_レポート.GetString内容
		Get
			Dim msg = ""
			Dim data As String

			data = ""

			' Labels are concatenated with no separator. A category matching no case adds no
			' intake text, leaving only the memo block if there is one.
			Select Case 食事摂取_区分
				Case 食事摂取記録_定数.ASA_SYOKU, 食事摂取記録_定数.HIRU_SYOKU,
						 食事摂取記録_定数.YORU_SYOKU
					'【食事用】
					msg &= String.Format("【主食】{0}", Get食事摂取量From内部キー(cデータ_食事摂取.ComboData_食事_主食, 食事_主食))
					msg &= String.Format("【副食】{0}", Get食事摂取量From内部キー(cデータ_食事摂取.ComboData_食事_副食, 食事_副食))

					data = Get食事摂取量From内部キー(cデータ_食事摂取.ComboData_食事_汁物, 食事_汁物)
					msg &= String.Format("【汁物】{0}", data)

					data = Get食事摂取量From内部キー(cデータ_食事摂取.ComboData_食事_お茶類, 食事_お茶類)
					msg &= String.Format("【お茶類】{0}", data)


				Case 食事摂取記録_定数.AM_OYATSU, 食事摂取記録_定数.PM_OYATSU
					'【おやつ用】
					msg &= String.Format("【おやつ】{0}", Get食事摂取量From内部キー(cデータ_食事摂取.ComboData_おやつ_おやつ, おやつ_おやつ))

					data = Get食事摂取量From内部キー(cデータ_食事摂取.ComboData_おやつ_飲み物, おやつ_飲み物)
					msg &= String.Format("【飲み物】{0}", data)

				Case 食事摂取記録_定数.SUIBUN
					'【その他水分摂取用】
					msg &= "【区分】" & 食事摂取_区分 & vbCrLf

					data = Get食事摂取量From内部キー(cデータ_食事摂取.ComboData_その他_水分摂取, その他水分摂取_水分)
					msg &= String.Format("【水分】{0}", data)

					' Decoded content that is empty becomes two spaces through fun空文字ならスペース返却.
					msg &= String.Format("【内容】{0}", fun空文字ならスペース返却(fc.s文字関係.DecodeChar(その他水分摂取_内容, True), 2))
			End Select

			' The memo block appears only for a non-empty メモ, with the text passed through
			' SenteceToString at width 20.
			If メモ <> "" Then
				msg &= vbCrLf
				msg &= vbCrLf & "メモ："
				msg &= vbCrLf & " -------------------------------------------------------"
				msg &= vbCrLf & m印刷処理.SenteceToString(メモ, 20)
			End If

			Return msg
		End Get
	End Property

	''' <summary>レポートの１行目のタイトルを返すメソッド</summary>
	Public ReadOnly Property GetString分類() As String Implements Iデータ_レポート.GetString分類, Iデータ_ケア記録.GetString分類
		Get
			Return "食事/水分摂取記録"
		End Get
	End Property

	''' <summary>レポートの１行目のタイトルデータで使用する値を返すメソッド</summary>
	Public ReadOnly Property GetString分類番号() As Integer Implements Iデータ_ケア記録.GetString分類番号
		Get
			' 2 marks meal records; the charge and progress classes here use 0 and 1.
			Return 2 ' 食事　の情報区分
		End Get
	End Property
	Public ReadOnly Property GetString職種(ByVal arg検索中の職種 As String) As String Implements Iデータ_ケア記録.GetString職種
		Get
			Return IIf("" = arg検索中の職種, mCashManager.Get職員情報(GetString職員情報).職種(True), arg検索中の職種)
		End Get
	End Property

	''' <summary>ケア記録行ユーザーコントールにデータをセットするメソッド</summary>
	Public Sub Showデータtoケア記録行Ctl(ByVal Ctl As ケア記録行表示Ctl, ByVal m検索_職種 As String) Implements Iデータ_ケア記録.Showデータtoケア記録行Ctl
		Ctl.ShowDataToScreen(Me, m検索_職種)

	End Sub

	''' <summary>ケア記録登録・編集ダイアログを生成するメソッド</summary>
	Public Function CreateDlgケア記録(ByVal IsNew As Boolean, ByVal 設定画面ID As String) As Form Implements Iデータ_レポート.CreateDlgケア記録, Iデータ_ケア記録.CreateDlgケア記録
		Dim VBT As New dケア記録_食事水分(設定画面ID)
		VBT.Is新規 = IsNew
		VBT.mdata = Me
		Return VBT

	End Function

#End Region

	''' <summary>
	''' Returns the first display text of the item whose 内部キー matches. An empty key, or a missing or
	''' empty list, gives "".
	''' </summary>
	Public Function Get食事摂取量From内部キー(ByVal comboList() As cComboData, ByVal i内部キー As String) As String
		Dim strMaxVal As String
		Dim i As cComboData

		If comboList Is Nothing OrElse comboList.Length = 0 OrElse
				i内部キー = "" Then
			Return ""
		End If

		For Each i In comboList
			If i.内部キー = i内部キー Then
				Return i.表示テキスト情報(0).表示テキスト
			End If
		Next
		' すべて不一致の場合
		'　暫定コード ２００残り　からはじまるcomboDataは「０個」データなので余分な空白を削除する
		strMaxVal = comboList(0).表示テキスト情報(0).表示テキスト
		' On no match, the stored key is kept and the first item's text from its last space onward
		' is appended, e.g. key "7" with first text "A B" gives "7 B". If that text has no space,
		' the key alone is returned.
		If 0 < InStr(strMaxVal, " ") Then
			strMaxVal = Mid(strMaxVal, InStrRev(strMaxVal, " "))
		Else
			strMaxVal = ""
		End If

		strMaxVal = i内部キー & strMaxVal

		Return strMaxVal

	End Function


	Public Function fun空文字ならスペース返却(ByVal iStr As String, ByVal iSpaces As Integer) As String

		' An empty string is replaced by iSpaces spaces, e.g. "" with 2 gives "  "; any other text
		' is returned unchanged.
		If iStr.Length = 0 Then
			Return Space(iSpaces)
		Else
			Return iStr
		End If

	End Function

#Region "個別に実装"

	Public ReadOnly Property Getサービス種類() As String Implements Iデータ_ケア記録.Getサービス種類, Iデータ_レポート.Getサービス種類
		Get
			Return サービス種類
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
			' The other classes return an empty string here, but meal records return the category
			' text itself.
			Return 食事摂取_区分
		End Get
	End Property

	Public ReadOnly Property GetString利用者キー() As String Implements Iデータ_ケア記録.GetString利用者キー, Iデータ_レポート.GetString利用者キー
		Get
			Return FK_利用者
		End Get
	End Property

	Public ReadOnly Property GetStringソート用利用者氏名カナ() As String Implements Iデータ_ケア記録.GetStringソート用利用者氏名カナ
		Get
			Return cCashComparer(Of Object).f_Adjustソート用_姓名(mCashManager.Get利用者情報(GetString利用者キー).simeiKana)
		End Get
	End Property

	Public ReadOnly Property Getサービス種類名称() As String Implements Iデータ_ケア記録.Getサービス種類名称, Iデータ_レポート.Getサービス種類名称
		Get
			' An empty or Nothing value gives ""; otherwise each comma-separated code maps to its
			' short name on its own line, with small-scale short-stay codes mapped to 短期利用 first.
			If Getサービス種類 Is Nothing OrElse Getサービス種類.Length = 0 Then
				Return String.Empty
			Else
				Dim retv As String = ""
				For Each d As String In Split(Getサービス種類, ",")
					If retv <> "" Then
						retv &= Environment.NewLine
					End If
					Dim stype As String = d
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
			' Returns the inherited 利用者名 field, while the sort name comes from the cached kana
			' name.
			Return 利用者名
		End Get
	End Property

	Public ReadOnly Property GetImage掲載() As Image Implements Iデータ_レポート.GetImage掲載
		Get
			Return cレポート一覧.Get掲載イメージ(期間_選択項目, True)
		End Get
	End Property

	Public ReadOnly Property GetImage内容() As Image Implements Iデータ_レポート.GetImage内容
		Get
			' Intake records have no content image, so report consumers receive Nothing.
			Return Nothing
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
