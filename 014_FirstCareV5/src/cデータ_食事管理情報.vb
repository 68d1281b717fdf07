' Holds one meal-management record for a care-service user: the meal period, staff confirmations,
' diet and texture settings, and billing add-on types. It also resolves which record applies to a
' given date and meal, and prints a single record as a half-page form. Get日付_範囲内 sorts the
' candidates with the nested descending comparer and returns a clone of the first record whose
' period covers the date and meal. Records whose ID is not "1" can then take several fields from a
' covering ID "1" record further down that order. Get日付_請求用食事情報 uses this lookup for breakfast,
' lunch and dinner to pick one billing code per day, and the print routine reads user details
' through a lazily loaded cache object.
Imports FCLib

Public Class cデータ_食事管理情報
	Inherits cデータ_基本

	Public Overrides Function GetDataClassType() As Type
		Return Me.GetType
	End Function

	Public 食事管理ID As String
	Public FK_利用者 As String
	Public 利用者名 As String
	Public 非表示フラグ As Boolean
	''' <summary>
	''' The start and end meal strings are compared against "朝", "昼" and "夕" by the range lookup and
	''' the comparer, so other values get no special treatment at period boundaries.
	''' </summary>
	Public 期間_開始_年月日 As Date
	Public 期間_開始_食事 As String
	Public 期間_終了_年月日 As Date
	Public 期間_終了_食事 As String

	Public 確認_医師_担当者コード As String
	Public 確認_医師_年月日 As Date
	Public 確認_介護員_担当者コード As String
	Public 確認_介護員_年月日 As Date
	Public 確認_管理栄養士_担当者コード As String
	Public 確認_管理栄養士_年月日 As Date
	Public 確認_看護師_担当者コード As String
	Public 確認_看護師_年月日 As Date
	Public 確認_提供者_担当者コード As String
	Public 確認_提供者_年月日 As Date
	Public 確認_相談員_担当者コード As String
	Public 確認_相談員_年月日 As Date

	Public 利用サービス As String
	Public 区分 As String
	Public 区分_理由 As String
	Public 区分_変更_理由 As String
	Public 病名 As String
	Public 備考 As String
	Public 注意事項 As String

	Public 食種区分 As String
	Public 食種区分_経管用濃厚流動食_備考 As String
	Public 食種区分_糖尿病食_備考 As String
	Public 食種区分_その他_備考 As String
	Public 食種区分_その他_療養食加算対象 As Boolean
	Public 使用道具 As String

	'主食区分、他備考
	Public 主食区分 As String
	Public 主食区分_主食量 As String
	Public 主食区分_他_備考 As String
	'パン時
	Public 主食区分_パン食時 As String
	Public 主食区分_パン食時_他_備考 As String

	'副食区分、他備考
	Public 副食形態 As String
	Public 副食形態_他_備考 As String

	''' <summary>
	''' Searched by substring. The billing lookup tests it for "療養食", "経口移行", "Ⅰ" and "Ⅱ", and the
	''' print form tests it for "療養" and "経口", so one value can satisfy several tests.
	''' </summary>
	Public 請求加算対象_種類 As String

#Region "食事管理以外のデータをここに独立保存しているが、今後整理が必要な項目"
	Dim m作成日時 As Date
	Public Property 作成日時 As Date
		Get
			Return m作成日時
		End Get
		Set(ByVal value As Date)
			m作成日時 = value
		End Set
	End Property
	Dim mCashRiyosya As cCashRiyosya
	''' <summary>
	''' Loaded on first read from mCashManager by FK_利用者, then kept. Assigning Nothing makes the
	''' next read fetch it again, so FK_利用者 must be set before this or the names below are first
	''' read.
	''' </summary>
	Public Property 利用者キャッシュデータ As cCashRiyosya
		Get
			If mCashRiyosya Is Nothing Then
				mCashRiyosya = mCashManager.Get利用者情報(Me.FK_利用者)
			End If
			Return mCashRiyosya
		End Get
		Set(ByVal value As cCashRiyosya)
			mCashRiyosya = value
		End Set
	End Property
	''' <summary>
	''' Both name properties go through 利用者キャッシュデータ, so reading them can trigger the cache lookup.
	''' </summary>
	Public ReadOnly Property 本人_氏名 As String
		Get
			Return Me.利用者キャッシュデータ.simei
		End Get
	End Property
	Public ReadOnly Property 本人_フリガナ As String
		Get
			Return Me.利用者キャッシュデータ.simeiKana
		End Get
	End Property

	Dim mIs日常業務_利用サービス_通所 As Boolean
	Public Property Is日常業務_利用サービス_通所 As Boolean
		Get
			Return Me.mIs日常業務_利用サービス_通所
		End Get
		Set(ByVal value As Boolean)
			Me.mIs日常業務_利用サービス_通所 = value
		End Set
	End Property
	Dim mIs日常業務_利用サービス_短期 As Boolean
	Public Property Is日常業務_利用サービス_短期 As Boolean
		Get
			Return Me.mIs日常業務_利用サービス_短期
		End Get
		Set(ByVal value As Boolean)
			Me.mIs日常業務_利用サービス_短期 = value
		End Set
	End Property
	Dim mIs日常業務_利用サービス_入所 As Boolean
	Public Property Is日常業務_利用サービス_入所 As Boolean
		Get
			Return Me.mIs日常業務_利用サービス_入所
		End Get
		Set(ByVal value As Boolean)
			Me.mIs日常業務_利用サービス_入所 = value
		End Set
	End Property
	Dim m日常業務_フロア情報 As String
	Public Property 日常業務_フロア情報 As String
		Get
			Return Me.m日常業務_フロア情報
		End Get
		Set(ByVal value As String)
			Me.m日常業務_フロア情報 = value
		End Set
	End Property

	Dim m外出外泊情報からの状態 As String
	Public Property 外出外泊情報からの状態 As String
		Get
			Return Me.m外出外泊情報からの状態
		End Get
		Set(ByVal value As String)
			Me.m外出外泊情報からの状態 = value
		End Set
	End Property

#End Region
	''' <summary>
	''' The parameterless form passes no item list and an empty table name to the base.
	''' </summary>
	Public Sub New()
		Me.New(Nothing, "")
	End Sub

	Public Sub New(ByVal itemList As List(Of cItemData), ByVal tblName As String)
		MyBase.New(itemList, tblName)
		' Runs after the base constructor, so these calls see the item list and table name already
		' passed to it.
		ModifyList("食事管理ID")

		ModifyList("FK_利用者")
		ModifyList("利用者名")

	End Sub

	''' <summary>
	''' Every call throws. Records of this type are not loaded through this path.
	''' </summary>
	Public Overrides Function LoadData_Ado(ByVal adoObj As cAdo) As Boolean
		Throw New Exception("cデータ_食事管理情報 は、Load不可！")
	End Function

	Public Overrides Function SaveData_Lock直後(adoObj As FCLib.cAdo, ByVal isNew As Boolean) As Boolean
		Dim result As Boolean
		result = MyBase.SaveData_Lock直後(adoObj, isNew)
		Return result
	End Function

	''' <summary>
	''' Starts as an empty array so that UBound returns -1 and the first read of MyPublicFieldList
	''' fills it.
	''' </summary>
	Shared mPublicFieldList() As System.Reflection.FieldInfo = New System.Reflection.FieldInfo() {}
	Shared ReadOnly Property MyPublicFieldList As System.Reflection.FieldInfo()
		Get
			Dim FIList As System.Reflection.FieldInfo()

			' Reflection runs only while the cache is empty. Later reads return the same array of
			' public fields, which covers fields only and not the properties.
			If UBound(mPublicFieldList) < 0 Then
				FIList = New cデータ_食事管理情報().GetType.GetFields
				mPublicFieldList = FIList
			End If
			Return mPublicFieldList
		End Get
	End Property
	''' <summary>
	''' Removes null entries from an array and then defers to the list overload, which does not skip
	''' nulls itself.
	''' </summary>
	Shared Function Get日付_範囲内(ByVal iList() As cデータ_食事管理情報, ByVal i日付 As Date, ByVal i食事 As String) As cデータ_食事管理情報
		If iList Is Nothing Then Return Nothing

		Dim tmpList As New List(Of cデータ_食事管理情報)
		For Each data As cデータ_食事管理情報 In iList
			If data Is Nothing Then Continue For
			tmpList.Add(data)
		Next

		Return Get日付_範囲内(tmpList, i日付, i食事)
	End Function
	'''<summary>食事管理を利用者+期間でまとめる（やっつけ）</summary>
	Shared Function Make食事管理情報リスト(ByVal iFK_利用者 As String, ByVal i開始年月_YYYYMM As Integer, ByVal i終了年月_YYYYMM As Integer) As List(Of cデータ_食事管理情報)
		Dim resultList As New List(Of cデータ_食事管理情報)

		Return resultList
	End Function
	''' <summary>
	''' Returns the first add-on code found, or "" when no meal qualifies.
	''' </summary>
	Shared Function Get日付_請求用食事情報(iリスト As List(Of cデータ_食事管理情報), ByVal i日付 As Date) As String

		Dim d朝 As cデータ_食事管理情報 = Get日付_範囲内(iリスト, i日付, "朝")
		Dim d昼 As cデータ_食事管理情報 = Get日付_範囲内(iリスト, i日付, "昼")
		Dim d夕 As cデータ_食事管理情報 = Get日付_範囲内(iリスト, i日付, "夕")

		' Dinner is checked first, then lunch, then breakfast, and the loop returns on the first
		' hit, so a dinner record's add-on beats a different one on breakfast.
		Dim 対象リスト As cデータ_食事管理情報() = New cデータ_食事管理情報() {d夕, d昼, d朝}
		' The order matters: each record is tested for 療養食 before 経口移行 and the two roman numerals.
		' For example, a type text containing both "療養食" and "Ⅱ" yields Code療養食加算.
		Dim 加算種類 As String() = New String() {"療養食", "経口移行", "Ⅰ", "Ⅱ"}
		Dim 加算コード As String() = New String() {cV4_月間スケジュール51_福祉施設.Code療養食加算, _
			cV4_月間スケジュール51_福祉施設.Code経口移行加算, cV4_月間スケジュール51_福祉施設.Code経口維持加算1, cV4_月間スケジュール51_福祉施設.Code経口維持加算2}

		For Each d As cデータ_食事管理情報 In 対象リスト
			If d Is Nothing Then Continue For '朝昼夕のすべてが対象外はNG.
			' A stopped meal contributes no add-on, even when its type text would match.
			If "中止" = d.区分 Then Continue For
			For idx As Integer = 0 To 加算種類.Length - 1
				' InStr returns 0 for a Nothing or empty type string, so such records never match.
				If 0 < InStr(d.請求加算対象_種類, 加算種類(idx)) Then
					Return 加算コード(idx)
				End If
			Next idx
		Next d

		Return ""
	End Function

	'''<summary>
	'''１日数回食事する場合、それを時系列の食事と考える。
	'''同じ時間に複数の食事管理がある場合、最後の1件を採用する
	'''</summary>
	'''<remarks></remarks>
	Shared Function Get日付_範囲内(ByVal iリスト As List(Of cデータ_食事管理情報), ByVal i日付 As Date, ByVal i食事 As String) As cデータ_食事管理情報
		' The caller's list is copied before sorting, so its order is left unchanged.
		If iリスト Is Nothing Then Return Nothing

		Dim tmpList As New List(Of cデータ_食事管理情報)
		For Each data As cデータ_食事管理情報 In iリスト
			tmpList.Add(data)
		Next
		' 日付を降順にソート
		tmpList.Sort(New cソート_食事管理_開始日_終了日_作成日を降順)

		' The query date is normalised through its year-month-day form before it is compared with
		' the stored period dates.
		Dim iDate期間範囲index As Date = FCLib.DateJp.CDate(fc.d日付関係.西暦YMD(i日付))
		Dim index As Integer
		Dim 期間開始 As Date
		Dim 期間終了 As Date
		Dim d As cデータ_食事管理情報

		'すべての食事管理情報から検索しcDate範囲に入っている期間を取得。範囲内が複数の場合は、後勝ちとする
		For index = 0 To tmpList.Count - 1 Step 1
			d = tmpList(index)
			期間開始 = d.期間_開始_年月日
			期間終了 = d.期間_終了_年月日
			' A null end date means the period is open, so it is replaced by 2099/12/31 and any
			' later date falls inside it.
			If FCLib.mAdo.isNullDate(期間終了) Then
				期間終了 = FCLib.DateJp.CDate("2099/12/31")
			End If
			' Because the list is sorted newest first, the first covering record found is the one
			' returned.
			If (期間開始 <= iDate期間範囲index) AndAlso (iDate期間範囲index <= 期間終了) Then
				' On the start day, breakfast is covered only if the period starts at breakfast.
				' For example, a period starting on 4/1 at lunch skips the 4/1 breakfast query but
				' matches the 4/1 lunch query.
				If 期間開始 = iDate期間範囲index AndAlso "朝" = i食事 AndAlso "朝" <> d.期間_開始_食事 Then Continue For
				' On the start day, lunch and the morning snack are excluded when the period
				' starts at dinner.
				If 期間開始 = iDate期間範囲index AndAlso ("昼" = i食事 OrElse "amおやつ" = i食事) AndAlso "夕" = d.期間_開始_食事 Then Continue For
				' On the end day, dinner and the afternoon snack are covered only if the period
				' ends at dinner.
				If 期間終了 = iDate期間範囲index AndAlso ("夕" = i食事 OrElse "pmおやつ" = i食事) AndAlso "夕" <> d.期間_終了_食事 Then Continue For
				' On the end day, lunch and the morning snack are excluded when the period ends at
				' breakfast.
				If 期間終了 = iDate期間範囲index AndAlso ("昼" = i食事 OrElse "amおやつ" = i食事) AndAlso "朝" = d.期間_終了_食事 Then Continue For

				' The clone is needed because the fields copied below would otherwise overwrite a
				' record shared with the caller's list.
				Dim result As cデータ_食事管理情報 = DirectCast(tmpList(index).MemberwiseClone, cデータ_食事管理情報) 'Clone必須
				' For a record other than ID "1", the first later record in sort order with ID "1"
				' whose period covers the date supplies its diet, disease, service, billing,
				' remarks and caution fields. This inner match checks dates only, without the
				' meal-boundary rules.
				If "1" <> result.食事管理ID Then
					'管理栄養士が変更し、看護職が残りの食事の栄養指示を完成するまでの間、
					'食事管理IDが1の場合、同日時の後ろに存在する最新の食事管理を表示する
					For j As Integer = index + 1 To tmpList.Count - 1
						If "1" <> tmpList(j).食事管理ID Then Continue For
						期間開始 = tmpList(j).期間_開始_年月日
						期間終了 = tmpList(j).期間_終了_年月日
						If FCLib.mAdo.isNullDate(期間終了) Then
							期間終了 = FCLib.DateJp.CDate("2099/12/31")
						End If
						If (期間開始 <= iDate期間範囲index) AndAlso (iDate期間範囲index <= 期間終了) Then
							result.食種区分 = tmpList(j).食種区分
							result.食種区分_その他_備考 = tmpList(j).食種区分_その他_備考
							result.病名 = tmpList(j).病名
							result.利用サービス = tmpList(j).利用サービス
							result.請求加算対象_種類 = tmpList(j).請求加算対象_種類
							result.備考 = tmpList(j).備考
							result.注意事項 = tmpList(j).注意事項
							Exit For
						End If
					Next
				End If
				Return result
			End If
		Next

		' Nothing is returned when no period covers the date and meal, or when every covering
		' period is excluded at its boundary.
		Return Nothing
	End Function

	''' <summary>
	''' Gives a descending order. The keys are start date, then numeric ID, then start meal, then
	''' end date with an open end treated as 2099/12/31, then creation time. The largest value comes
	''' first, so the list is scanned from the newest record.
	''' </summary>
	Public Class cソート_食事管理_開始日_終了日_作成日を降順
		Implements IComparer(Of cデータ_食事管理情報)
		Public Function Compare(ByVal x As cデータ_食事管理情報, _
														ByVal y As cデータ_食事管理情報) As Integer Implements System.Collections.Generic.IComparer(Of cデータ_食事管理情報).Compare

			' Null entries sort before every real record.
			If x Is Nothing AndAlso y Is Nothing Then
				Return 0
			End If
			If x Is Nothing AndAlso y IsNot Nothing Then
				Return -1
			End If
			If x IsNot Nothing AndAlso y Is Nothing Then
				Return 1
			End If

			If x.期間_開始_年月日 < y.期間_開始_年月日 Then
				Return 1
			End If
			If x.期間_開始_年月日 > y.期間_開始_年月日 Then
				Return -1
			End If

			'開始年月日が同じ場合、食事管理IDを優先
			If fc.ToInt(x.食事管理ID, False) < fc.ToInt(y.食事管理ID, False) Then
				' With equal start dates, the higher ID sorts first.
				Return 1
			End If
			If fc.ToInt(x.食事管理ID, False) > fc.ToInt(y.食事管理ID, False) Then
				Return -1
			End If

			'食事管理IDが同じ場合、食事を優先
			Dim x開始は午前か午後か As Integer = 0
			Dim x終了は午前か午後か As Integer = 0
			If "昼" = x.期間_開始_食事 Then
				x開始は午前か午後か += 3
			End If
			If "夕" = x.期間_開始_食事 Then
				x開始は午前か午後か += 5
			End If
			If "昼" = y.期間_開始_食事 Then
				x終了は午前か午後か += 3
			End If
			If "夕" = y.期間_開始_食事 Then
				x終了は午前か午後か += 5
			End If

			If x開始は午前か午後か < x終了は午前か午後か Then
				Return 1
			End If
			If x開始は午前か午後か > x終了は午前か午後か Then
				Return -1
			End If


			'中止日は開始日より後に実施される
			Dim x終了日 As Date = x.期間_終了_年月日
			Dim y終了日 As Date = y.期間_終了_年月日
			' An open end date sorts ahead of any real end date.
			If mAdo.isNullDate(x終了日) Then
				x終了日 = FCLib.DateJp.CDate(#12/31/2099#)
			End If
			If mAdo.isNullDate(y終了日) Then
				y終了日 = FCLib.DateJp.CDate(#12/31/2099#)
			End If

			If x終了日 < y終了日 Then
				Return 1
			End If
			If x終了日 > y終了日 Then
				Return -1
			End If


			'それぞれの、時刻を同じくする最大変更日を採用する。
			If x.作成日時 < y.作成日時 Then
				' The last tie-break puts the most recently created record first. Records equal on
				' every key compare as 0 and keep no guaranteed order.
				Return 1
			End If
			If x.作成日時 > y.作成日時 Then
				Return -1
			End If
			Return 0
		End Function
	End Class
	''' <summary>
	''' Orders per-user groups of records by the reading of the first record in each group, with
	''' empty groups first.
	''' </summary>
	Public Class cソート_食事管理_利用者_あかさたな順
		Implements IComparer(Of List(Of cデータ_食事管理情報))
		Public Function Compare(ByVal x As List(Of cデータ_食事管理情報), _
																	ByVal y As List(Of cデータ_食事管理情報)) As Integer Implements System.Collections.Generic.IComparer(Of List(Of cデータ_食事管理情報)).Compare

			If 0 = x.Count AndAlso 0 = y.Count Then
				Return 0
			End If
			If 0 = x.Count AndAlso 0 < y.Count Then
				Return -1
			End If
			If 0 < x.Count AndAlso 0 = y.Count Then
				Return 1
			End If

			' The first element's 本人_フリガナ may trigger a cache lookup for that user, and the
			' comparison follows the project's VB string comparison setting.
			If x(0).本人_フリガナ < y(0).本人_フリガナ Then
				Return -1
			End If
			If x(0).本人_フリガナ > y(0).本人_フリガナ Then
				Return 1
			End If
			Return 0
		End Function
	End Class
	''' <summary>
	''' The list is sorted in place. The returned reference is the same list that was passed in.
	''' </summary>
	Shared Function Sort食事管理_利用者_あかさたな順(ByVal iリスト As List(Of List(Of cデータ_食事管理情報))) As List(Of List(Of cデータ_食事管理情報))

		Dim cmp As New cソート_食事管理_利用者_あかさたな順
		iリスト.Sort(cmp)
		Return iリスト
	End Function

	Sub Print個別_食事箋または連絡票(ByVal is食事箋 As Boolean)
		' The shared print page list is replaced on each call, so any earlier print data in it is
		' discarded.
		m印刷処理.PrintDataListOfList = New List(Of List(Of c印刷_Cell))
		Dim tmpList As List(Of c印刷_Cell)

		tmpList = New List(Of c印刷_Cell)
		Me.print個別_A4半分に印刷(tmpList, is食事箋, 0)
		m印刷処理.PrintDataListOfList.Add(tmpList)

		Dim title As String = "食事箋"
		If Not is食事箋 Then
			title = "食事連絡票"
		End If
		Dim print As New c印刷プレビュー(FCLib.en.印刷_方向.Portrait, title)
		' Previews pages 0 to Count-1, which here is the single page built above.
		print.Show(0, m印刷処理.PrintDataListOfList.Count - 1)

	End Sub
	Private Sub print個別_A4半分に印刷(ByVal pdList As List(Of c印刷_Cell), _
																				ByVal is食事箋 As Boolean, _
																				ByVal top As Integer)
		Dim indentRight As Integer = 1700
		Dim indent As Integer = 10
		' Shifts every row down by 120 from the given top. The layout tracks top on its own and
		' moves it at each framed block.
		top = top + 120

		Dim cell As New c印刷_Cell(pdList)
		With cell
			.left = indent
			.top = top
			.height = 0
			.TextAlignH = en.印刷セル_テキスト印刷位置.左
			.TextAlignV = en.印刷セル_テキスト印刷位置.下
			.FontName = "ＭＳ ゴシック"
			.Fontsize = 15
			.FontBold = True
			.Text1 = IIf(is食事箋, "食事箋", "連絡票")
			.NoFrame = True
		End With

		cell = cell.CellCopy(pdList, en.印刷セル_コピー方向.同位置)
		With cell
			.left = indentRight
			' Right alignment with width 1 makes the print date end at indentRight.
			.width = 1
			.Fontsize = 11
			.FontBold = False
			.TextAlignH = en.印刷セル_テキスト印刷位置.右
			.Text1 = fc.d日付関係.和暦YMD(fc.d日付関係.当日(False), False) & " 印刷"
		End With

		Dim row1Height As Integer = 220
		Dim width見出し As Integer = 190
		Dim width氏名 As Integer = 60
		' Leaves 220 - 60 - 60 = 100 for the name row, so the reading, name and birth rows
		' together fill the 220 header height.
		Dim height性別 As Integer = row1Height - width氏名 - width氏名
		Dim 行間隔_国語 As Integer = 13
		Dim fontSizeMain As Integer = 12


		'利用者名
		cell = New c印刷_Cell(pdList)
		With cell
			.left = indent
			.top = top
			.height = row1Height
			.width = width見出し
			.Text1 = "利用者名"
			.FontName = "ＭＳ ゴシック"
			.Fontsize = fontSizeMain
			.FrameBold = 4
		End With
		cell = cell.CellCopy(pdList, en.印刷セル_コピー方向.右)
		With cell
			.FontName = "ＭＳ ゴシック"
			.Fontsize = 9
			.height = width氏名
			.width = 800
			.Text1 = Me.本人_フリガナ
		End With
		cell = cell.CellCopy(pdList, en.印刷セル_コピー方向.下)
		With cell
			.FontName = "ＭＳ ゴシック"
			.Fontsize = fontSizeMain
			.height = height性別
			.Text1 = Me.本人_氏名
		End With
		cell = cell.CellCopy(pdList, en.印刷セル_コピー方向.下)
		With cell
			.FontName = "ＭＳ ゴシック"
			.Fontsize = fontSizeMain - 1
			.height = width氏名
			.width = 800
			.Text1 = fc.d日付関係.和暦YMD(Me.利用者キャッシュデータ.birth, False) & "生" & "  (" & fc.d日付関係.年齢(Me.利用者キャッシュデータ.birth, Date.MinValue) & "才)"
		End With
		cell = cell.CellCopy(pdList, en.印刷セル_コピー方向.右)
		With cell
			.top = top
			.height = row1Height
			.width = 100
			' Only the first character of the stored sex text is printed, in a column spanning the
			' full header height.
			.Text1 = Mid(Me.利用者キャッシュデータ.seibetu, 1, 1)
			.TextAlignH = en.印刷セル_テキスト印刷位置.中央

		End With

		Dim xRowTates_x2 As Integer = 0
		Dim tateX_TateSyu As c印刷_Cell = cell.CellCopy(pdList, en.印刷セル_コピー方向.右)
		With tateX_TateSyu
			.top = top
			.height = row1Height / 3
			.width = 600
			' The right edge of the physician column is saved here. Later rows stretch their last
			' cell to this x so every block ends at the same edge.
			xRowTates_x2 = (.left + .width)
			.Fontsize = fontSizeMain
			.Text1 = "主治医"
			.TextAlignH = en.印刷セル_テキスト印刷位置.左
		End With
		Dim cell看護師 As c印刷_Cell = tateX_TateSyu.CellCopy(pdList, en.印刷セル_コピー方向.下)
		With cell看護師
			.Text1 = "看護師"
			.TextAlignH = en.印刷セル_テキスト印刷位置.左
		End With
		cell = cell看護師.CellCopy(pdList, en.印刷セル_コピー方向.下)
		With cell
			' The third cell takes the remainder: 220 - CInt(220/3)*2 = 220 - 146 = 74, so the
			' three stacked cells sum to 220.
			.height = row1Height - CInt(row1Height / 3) * 2
			.Text1 = "入所"
			' Short stay takes priority over day service, and 入所 is the default when neither flag
			' is set. The floor text is appended in every case.
			If Is日常業務_利用サービス_短期 Then
				.Text1 = "ショート"
			ElseIf Is日常業務_利用サービス_通所 Then
				.Text1 = "通所"
			End If
			.Text1 &= "　" & 日常業務_フロア情報
		End With

		cell = cell.CellCopy(pdList, en.印刷セル_コピー方向.下)
		With cell
			.NoFrame = True
			.top += 50
			.left = indent
			.height = 60
			.FontName = "ＭＳ ゴシック"
			.Fontsize = 行間隔_国語
			.Text1 = "指示内容"
			.TextAlignH = en.印刷セル_テキスト印刷位置.左
			.TextAlignV = en.印刷セル_テキスト印刷位置.下
		End With

		'期間
		Dim rowShoku1Height As Integer = 180
		cell = cell.CellCopy(pdList, en.印刷セル_コピー方向.下)
		With cell
			' top is reset at each framed block so that cells positioned with .top = top align
			' with its first row.
			top = .top
			.NoFrame = False
			.width = width見出し
			.height = rowShoku1Height
			.TextAlignH = en.印刷セル_テキスト印刷位置.中央
			.TextAlignV = en.印刷セル_テキスト印刷位置.中央
			.Text1 = "期間"
		End With
		'期間の開始
		cell = cell.CellCopy(pdList, en.印刷セル_コピー方向.右)
		With cell
			' The start and end dates each take half of the 180 block, so each gets 90.
			.height /= 2
			.width = 800
			.Text1 = fc.d日付関係.和暦YMD(Me.期間_開始_年月日, False) & "　" & Me.期間_開始_食事 & " より"
			.TextAlignH = en.印刷セル_テキスト印刷位置.中央
		End With
		'期間の終了
		cell = cell.CellCopy(pdList, en.印刷セル_コピー方向.下)
		With cell
			' An open period leaves the end cell blank.
			If Not mAdo.isNullDate(Me.期間_終了_年月日) Then
				.Text1 = fc.d日付関係.和暦YMD(Me.期間_終了_年月日, False) & "　" & Me.期間_終了_食事 & " まで"
			End If
			.TextAlignH = en.印刷セル_テキスト印刷位置.中央
		End With

		' The framed cell and the frameless text copy placed at the same position let the category
		' text print without a second border.
		cell = cell.CellCopy(pdList, en.印刷セル_コピー方向.右)
		With cell
			.top = top
			.height = rowShoku1Height
			.width = xRowTates_x2 - .left
			.Text1 = ""
		End With
		'食事管理内容
		cell = cell.CellCopy(pdList, en.印刷セル_コピー方向.同位置)
		With cell
			.height = rowShoku1Height
			.NoFrame = True
			' A 開始 or 変更 category prints the matching reason. A 中止 category prints a stop notice,
			' and its reason only when that reason is not itself "食止め". Any other category leaves
			' the cell empty.
			If "開始" = Me.区分 Then
				.Text1 = "食開始　( " & Me.区分_理由 & " )"
			ElseIf "変更" = Me.区分 Then
				.Text1 = "食開始　( " & Me.区分_変更_理由 & " )"
			ElseIf "中止" = Me.区分 Then
				.Text1 = "食止め　"
				If "食止め" <> Me.区分_理由 Then
					.Text1 &= "( " & Me.区分_理由 & " )"
				End If
			End If
		End With

		cell = cell.CellCopy(pdList, en.印刷セル_コピー方向.下)
		With cell
			.NoFrame = True
			.top += 50
			.left = indent
			.height = 60
			.FontName = "ＭＳ ゴシック"
			.Fontsize = 行間隔_国語
			.Text1 = "食事形態"
			.TextAlignH = en.印刷セル_テキスト印刷位置.左
			.TextAlignV = en.印刷セル_テキスト印刷位置.下
		End With
		'食形態、ミキサー食、きざみ食、刻み、一口大、その他. 主食、副食
		Dim rowDimensions_height1 As Integer = 100
		Dim rowDimensions_height2 As Integer = 600
		cell = cell.CellCopy(pdList, en.印刷セル_コピー方向.下)
		With cell
			top = .top
			.NoFrame = False
			.width = width見出し
			.height = rowDimensions_height1
			.TextAlignH = en.印刷セル_テキスト印刷位置.中央
			.TextAlignV = en.印刷セル_テキスト印刷位置.中央
			.Text1 = "主食"
		End With

		' The staple label cell is kept so that the side-dish row can be placed directly below it,
		' rather than below the bread cells to its right.
		Dim cell主食 As c印刷_Cell = cell
		cell = cell.CellCopy(pdList, en.印刷セル_コピー方向.右)
		With cell
			.width = rowDimensions_height2
			.Text1 = Me.主食区分
			.TextAlignH = en.印刷セル_テキスト印刷位置.中央
		End With
		cell = cell.CellCopy(pdList, en.印刷セル_コピー方向.右)
		With cell
			top = .top
			.NoFrame = False
			.width = width見出し
			.TextAlignH = en.印刷セル_テキスト印刷位置.中央
			.TextAlignV = en.印刷セル_テキスト印刷位置.中央
			.Text1 = "パン"
		End With
		cell = cell.CellCopy(pdList, en.印刷セル_コピー方向.右)
		With cell
			.width = xRowTates_x2 - .left
			.Text1 = Me.主食区分_パン食時
			.TextAlignH = en.印刷セル_テキスト印刷位置.中央
		End With

		cell = cell主食.CellCopy(pdList, en.印刷セル_コピー方向.下)
		With cell
			top = .top
			.NoFrame = False
			.width = width見出し
			.height = rowDimensions_height1
			.TextAlignH = en.印刷セル_テキスト印刷位置.中央
			.TextAlignV = en.印刷セル_テキスト印刷位置.中央
			.Text1 = "副食"
		End With
		cell = cell.CellCopy(pdList, en.印刷セル_コピー方向.右)
		With cell
			.width = rowDimensions_height2
			.Text1 = Me.副食形態
			' The free-text note is appended only when the side-dish form contains "他" and the
			' note is not empty.
			If 0 < InStr(Me.副食形態, "他") Then
				If "" <> Me.副食形態_他_備考 Then
					.Text1 &= " ( " & Me.副食形態_他_備考 & " ) "
				End If
			End If
			.TextAlignH = en.印刷セル_テキスト印刷位置.中央
		End With

		cell = cell.CellCopy(pdList, en.印刷セル_コピー方向.下)
		With cell
			.NoFrame = True
			.top += 50
			.left = indent
			.height = rowDimensions_height1
			.FontName = "ＭＳ ゴシック"
			.Fontsize = 行間隔_国語
			.Text1 = "療養食加算"
			.TextAlignH = en.印刷セル_テキスト印刷位置.左
			.TextAlignV = en.印刷セル_テキスト印刷位置.下
		End With
		Dim isRyouyou As Boolean = False
		cell = cell.CellCopy(pdList, en.印刷セル_コピー方向.下)
		With cell
			top = .top
			.NoFrame = False
			.width = width見出し
			.height = 70
			.TextAlignH = en.印刷セル_テキスト印刷位置.中央
			.TextAlignV = en.印刷セル_テキスト印刷位置.中央
			.Text1 = "無"
			' The 有/無 mark depends only on the billing type text, not on the diet category.
			If 0 < InStr(Me.請求加算対象_種類, "療養") Then
				isRyouyou = True
				.Text1 = "有"
			End If
		End With
		cell = cell.CellCopy(pdList, en.印刷セル_コピー方向.右)
		With cell
			.width = xRowTates_x2 - .left
			.Text1 = "　" & Me.食種区分
			' Which note is appended depends on the 有/無 mark above. With the add-on, a diabetic or
			' other note is shown; without it, a tube-feeding or other note is shown.
			If isRyouyou Then
				If 0 < InStr(Me.食種区分, "糖尿") Then
					If "" <> Me.食種区分_糖尿病食_備考 Then
						.Text1 &= " ( " & Me.食種区分_糖尿病食_備考 & " ) "
					End If
				ElseIf 0 < InStr(Me.食種区分, "他") Then
					If "" <> Me.食種区分_その他_備考 Then
						.Text1 &= " ( " & Me.食種区分_その他_備考 & " ) "
					End If
				End If
			Else
				If 0 < InStr(Me.食種区分, "流動") Then
					If "" <> Me.食種区分_経管用濃厚流動食_備考 Then
						.Text1 &= " ( " & Me.食種区分_経管用濃厚流動食_備考 & " ) "
					End If
				ElseIf 0 < InStr(Me.食種区分, "他") Then
					If "" <> Me.食種区分_その他_備考 Then
						.Text1 &= " ( " & Me.食種区分_その他_備考 & " ) "
					End If
				End If
			End If
			.TextAlignH = en.印刷セル_テキスト印刷位置.左
		End With

		'摂食・嚥下障害
		cell = cell.CellCopy(pdList, en.印刷セル_コピー方向.下)
		With cell
			.NoFrame = True
			.left = indent
			.top += 50
			.height = 60
			.FontName = "ＭＳ ゴシック"
			.Fontsize = 行間隔_国語
			.Text1 = "摂食・嚥下障害"
			.TextAlignH = en.印刷セル_テキスト印刷位置.左
			.TextAlignV = en.印刷セル_テキスト印刷位置.下
		End With
		Dim isゼ実施 As Boolean = False
		cell = cell.CellCopy(pdList, en.印刷セル_コピー方向.下)
		With cell
			top = .top
			.NoFrame = False
			.width = width見出し
			.height = rowDimensions_height1
			.TextAlignH = en.印刷セル_テキスト印刷位置.中央
			.TextAlignV = en.印刷セル_テキスト印刷位置.中央
			.Text1 = "無"
			' The swallowing row is marked 有 when the billing type text contains "経口", and the
			' full type text is then printed beside it.
			If 0 < InStr(Me.請求加算対象_種類, "経口") Then
				isゼ実施 = True
				.Text1 = "有"
			End If
		End With
		cell = cell.CellCopy(pdList, en.印刷セル_コピー方向.右)
		With cell
			.width = xRowTates_x2 - .left
			If isゼ実施 Then
				.Text1 = "　" & Me.請求加算対象_種類
			End If
			.TextAlignH = en.印刷セル_テキスト印刷位置.左
		End With
		'中備考､病名、注意事項
		Dim rowMemo_height備考 As Integer = 200
		Dim rowMemoTabTategaki_height1 As Integer = 35
		Dim cellBikouX2 As Integer = 0
		cell = cell.CellCopy(pdList, en.印刷セル_コピー方向.下)
		With cell
			.NoFrame = True
			.left = indent
			.top += 50
			.height = 60
			.FontName = "ＭＳ ゴシック"
			.Fontsize = 行間隔_国語
			.Text1 = "備考"
			.TextAlignH = en.印刷セル_テキスト印刷位置.左
			.TextAlignV = en.印刷セル_テキスト印刷位置.下
		End With
		cell = cell.CellCopy(pdList, en.印刷セル_コピー方向.下)
		With cell
			top = .top
			.NoFrame = False
			' Each memo box takes half the width up to the shared right edge, plus 100. The same
			' width is reused for the disease and caution boxes.
			.width = CInt((xRowTates_x2 - .left) / 2) + 100
			cellBikouX2 = .width
			.height = rowMemo_height備考
		End With
		Dim cellBikou As c印刷_Cell = cell
		cell = cell.CellCopy(pdList, en.印刷セル_コピー方向.同位置)
		With cell
			.NoFrame = True
			.height = rowMemoTabTategaki_height1
			' A frameless strip is placed just above the box as an anchor, so that copying
			' downward puts the first text line at the box's top edge.
			.top -= .height
			.TextAlignH = en.印刷セル_テキスト印刷位置.左
		End With

		Dim journaliMemo As Integer = 30
		Dim jp_x2 As Integer = indent + journaliMemo
		' The text is split into lines and then resized to a fixed count, and each line is copied
		' one below the previous, indented by 30 from the margin.
		Dim flds_備考 As String() = fc.s文字関係.MakeSentence(fc.s文字関係.DecodeChar(Me.備考, True), 21, vbCrLf, False, False)
		flds_備考 = fc.s文字関係.RedimPreserve(flds_備考, 3)
		Dim i_備考 As Integer
		For i_備考 = 0 To flds_備考.Length - 1
			cell = cell.CellCopy(pdList, en.印刷セル_コピー方向.下)
			With cell
				.left = jp_x2
				.Fontsize = 11
				.Text1 = flds_備考(i_備考)
			End With
		Next


		' Each next heading is placed below the framed box rather than below the last text line.
		cell = cellBikou.CellCopy(pdList, en.印刷セル_コピー方向.下)
		With cell
			.NoFrame = True
			.left = indent
			.top += 50
			.height = 60
			.FontName = "ＭＳ ゴシック"
			.Fontsize = 行間隔_国語
			.Text1 = "病名"
			.TextAlignH = en.印刷セル_テキスト印刷位置.左
			.TextAlignV = en.印刷セル_テキスト印刷位置.下
		End With
		cell = cell.CellCopy(pdList, en.印刷セル_コピー方向.下)
		With cell
			top = .top
			.NoFrame = False
			.width = cellBikouX2
			.height = rowMemo_height備考
		End With

		Dim cell病名 As c印刷_Cell = cell
		cell = cell.CellCopy(pdList, en.印刷セル_コピー方向.同位置)
		With cell
			.NoFrame = True
			.height = rowMemoTabTategaki_height1
			.top -= .height
			.TextAlignH = en.印刷セル_テキスト印刷位置.左
		End With
		Dim flds_病名 As String() = fc.s文字関係.MakeSentence(fc.s文字関係.DecodeChar(Me.病名, True), 21, vbCrLf, False, False)
		flds_病名 = fc.s文字関係.RedimPreserve(flds_病名, 3)
		Dim i_病名 As Integer
		For i_病名 = 0 To flds_病名.Length - 1
			cell = cell.CellCopy(pdList, en.印刷セル_コピー方向.下)
			With cell
				.left = jp_x2
				.Fontsize = 11
				.Text1 = flds_病名(i_病名)
			End With
		Next

		cell = cell病名.CellCopy(pdList, en.印刷セル_コピー方向.下)
		With cell
			.NoFrame = True
			.left = indent
			.top += 50
			.height = 60
			.FontName = "ＭＳ ゴシック"
			.Fontsize = 行間隔_国語
			.Text1 = "注意事項"
			.TextAlignH = en.印刷セル_テキスト印刷位置.左
			.TextAlignV = en.印刷セル_テキスト印刷位置.下
		End With
		cell = cell.CellCopy(pdList, en.印刷セル_コピー方向.下)
		With cell
			top = .top
			.NoFrame = False
			.width = cellBikouX2
			.height = rowMemo_height備考
		End With

		Dim cellKansatu2 As c印刷_Cell = cell
		cell = cell.CellCopy(pdList, en.印刷セル_コピー方向.同位置)
		With cell
			.NoFrame = True
			.height = rowMemoTabTategaki_height1
			.top -= .height
			.TextAlignH = en.印刷セル_テキスト印刷位置.左
		End With
		Dim flds_注意 As String() = fc.s文字関係.MakeSentence(fc.s文字関係.DecodeChar(Me.注意事項, True), 21, vbCrLf, False, False)
		flds_注意 = fc.s文字関係.RedimPreserve(flds_注意, 3)
		Dim i_注意 As Integer
		For i_注意 = 0 To flds_注意.Length - 1
			cell = cell.CellCopy(pdList, en.印刷セル_コピー方向.下)
			With cell
				.left = jp_x2
				.Fontsize = 11
				.Text1 = flds_注意(i_注意)
			End With
		Next

		'確認印 
		Dim noSubscr As Integer = 750
		' Splits the space between the seal label column and the right edge into three columns.
		' For instance, a right edge of 2000 gives ((2000-190)-750)/3 = 353.3, stored as 353.
		Dim 備考欄左祥の_幅 As Integer = ((xRowTates_x2 - width見出し) - noSubscr) / 3

		cell = cellKansatu2.CellCopy(pdList, en.印刷セル_コピー方向.下)
		With cell
			.left = noSubscr
			' The seal row sits at a fixed top of 2500, independent of how far the text sections
			' above extend.
			.top = 2500
			.width = width見出し
			.height = 200
			.Text1 = ""
		End With
		Dim cell確認印 As c印刷_Cell = cell
		cell = cell.CellCopy(pdList, en.印刷セル_コピー方向.同位置)
		With cell
			.top += 30
			.NoFrame = True
			.height = 50
			.Text1 = "確"
			.TextAlignH = en.印刷セル_テキスト印刷位置.中央
		End With
		cell = cell.CellCopy(pdList, en.印刷セル_コピー方向.下)
		cell.Text1 = "認"
		cell = cell.CellCopy(pdList, en.印刷セル_コピー方向.下)
		cell.Text1 = "印"

		' The 管理栄養士 cell sets the width that the 相談員 cell copies to its right.
		cell = cell確認印.CellCopy(pdList, en.印刷セル_コピー方向.右)
		Dim cell管理栄養士 As c印刷_Cell = cell
		With cell
			.width = 備考欄左祥の_幅
		End With
		cell = cell.CellCopy(pdList, en.印刷セル_コピー方向.同位置)
		With cell
			.height = 50
			.Fontsize = 11
			.Text1 = "管理栄養士"
			.TextAlignH = en.印刷セル_テキスト印刷位置.中央
		End With
		cell = cell管理栄養士.CellCopy(pdList, en.印刷セル_コピー方向.右)
		Dim cell相談員 As c印刷_Cell = cell
		cell = cell.CellCopy(pdList, en.印刷セル_コピー方向.同位置)
		With cell
			.height = 50
			.Fontsize = 11
			.Text1 = "相談員"
			.TextAlignH = en.印刷セル_テキスト印刷位置.中央
		End With
		cell = cell相談員.CellCopy(pdList, en.印刷セル_コピー方向.右)
		' The last column is stretched to the shared right edge, which absorbs any rounding left
		' over from the three-way split.
		cell.width = xRowTates_x2 - cell.left
		cell = cell.CellCopy(pdList, en.印刷セル_コピー方向.同位置)
		With cell
			.height = 50
			.Fontsize = 11
			.Text1 = "事務"
			.TextAlignH = en.印刷セル_テキスト印刷位置.中央
		End With
	End Sub

End Class
