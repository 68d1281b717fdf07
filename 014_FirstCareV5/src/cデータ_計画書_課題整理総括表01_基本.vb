' Holds one care plan's issue summary sheet as a header record plus four detail lists (situation
' facts, remarks, outlook, issues) that are loaded, saved and deleted as a unit. LoadData first
' loads the plan-1 record with the caller's filter, then loads the header by that record's
' FK_計画_基準. If no header row exists, it copies the keys and intent from plan-1 and seeds the
' default situation items. SaveData writes the header, then deletes the rows queued in 削除明細リスト,
' then saves every detail stamped with the header's keys, stopping at the first failure.
Imports FCLib

''' <summary>
''' 課題整理総括(表01_基本)
''' </summary>
Public Class cデータ_計画書_課題整理総括表01_基本
	Inherits cデータ_基本

	Public FK_計画_基準 As Integer
	Public FK_利用者 As String
	Public 計画書番号 As Integer
	Public 姓名 As String

	Public 阻害要因1 As String
	Public 阻害要因2 As String
	Public 阻害要因3 As String
	Public 阻害要因4 As String
	Public 阻害要因5 As String
	Public 阻害要因6 As String


	'利用者の意向
	Public 意向 As String

	'詳細データ
	Public Property 状況事実List As New List(Of cデータ_計画書_課題整理総括表02_詳細_状況事実)
	Public Property 備考List As New List(Of cデータ_計画書_課題整理総括表02_詳細_状況事実_備考)
	Public Property 見通しList As New List(Of cデータ_計画書_課題整理総括表03_詳細_見通し)
	Public Property 課題List As New List(Of cデータ_計画書_課題整理総括表04_詳細_課題)
	Public Property 削除明細リスト As New HashSet(Of cデータ_基本)

	'他のデータ
	Public Property 計画書1データ As cデータ_計画書_計画書1

	''' <summary>
	''' True after LoadData when the base load succeeded but found no header row, meaning the sheet
	''' is being created from plan-1 data.
	''' </summary>
	Public Property LoadedDataIsEmpty As Boolean
	
	Public Sub New()
		' Binds the record to the header table with no item list.
		MyClass.New(Nothing, "T_サービス計画_居宅_課題整理総括表01_基本")
	End Sub

	Public Sub New(ByVal itemList As List(Of cItemData), tblName As String)
		MyBase.New(itemList, tblName)
		' Passes the two foreign keys, the plan number and the name field to ModifyList in the
		' base class.
		ModifyList("FK_計画_基準")
		ModifyList("FK_利用者")
		ModifyList("計画書番号")
		ModifyList("姓名")
	End Sub

	Public Overrides Function GetDataClassType() As Type
		Return Me.GetType
	End Function

	''' <summary>
	''' Yields the details of all four lists in a fixed order: facts, remarks, outlook, issues; rows
	''' queued in 削除明細リスト are not included.
	''' </summary>
	Public Function EnumerateChildren() As IEnumerable(Of cデータ_基本)
		Return 状況事実List.Cast(Of cデータ_基本).Concat(備考List).Concat(見通しList).Concat(課題List)
	End Function

	Public Overrides Function LoadData(Optional ByVal defaultTblName As String = "", Optional ByVal defaultFindStr As String = "", Optional ByVal defaultOrderStr As String = "") As Boolean
		計画書1データ = New cデータ_計画書_計画書1
		計画書1データ.LoadData(, defaultFindStr)
		' The header is looked up only by plan-1's FK_計画_基準, not by defaultFindStr, so the header
		' always matches the plan-1 record loaded just before.
		Dim loaded As Boolean = MyBase.LoadData(defaultTblName, $"[FK_計画_基準] = {計画書1データ.FK_計画_基準}")

		'ロードされたデータが空だった場合
		LoadedDataIsEmpty = False
		If loaded Then
			Dim isEmpty As Boolean
			' A base load that returns True while FK_計画_基準 is still 0 or less is taken to mean no
			' header row was found.
			isEmpty = FK_計画_基準 <= 0
			LoadedDataIsEmpty = isEmpty

			If isEmpty Then
				FK_計画_基準 = 計画書1データ.FK_計画_基準
				計画書番号 = 計画書1データ.計画書番号
				意向 = 計画書1データ.意向
			End If


			' New sheets get default details; existing ones read their details from the database.
			LoadDataDetails(isEmpty)
		End If

		Return loaded
	End Function

	Public Sub LoadDataDetails(isNew As  Boolean)
		' Cleared first, so a second call replaces the details instead of appending to them.
		ClearDataDetails()
		If isNew = False Then

			Const tblName2 As String = "T_サービス計画_居宅_課題整理総括表02_詳細_状況事実"
			Const tblName2_1 As String = "T_サービス計画_居宅_課題整理総括表02_詳細_状況事実_備考"
			Const tblName3 As String = "T_サービス計画_居宅_課題整理総括表03_詳細_見通し"
			Const tblName4 As String = "T_サービス計画_居宅_課題整理総括表04_詳細_課題"

			' Single quotes in the user key are doubled so the key stays inside its SQL literal;
			' details are filtered by both the user and the plan key.
			Dim findStr = $"[FK_利用者] = '{Replace(mFirstCare_共通情報.Selected利用者Key, "'", "''")}' AND [FK_計画_基準] = {FK_計画_基準}"

			状況事実List = cデータ_基本.MakeList(Of cデータ_計画書_課題整理総括表02_詳細_状況事実)(tblName2, findStr, "表示順", "", Nothing).ToList
			備考List = cデータ_基本.MakeList(Of cデータ_計画書_課題整理総括表02_詳細_状況事実_備考)(tblName2_1, findStr, "表示順", "", Nothing).ToList
			見通しList = cデータ_基本.MakeList(Of cデータ_計画書_課題整理総括表03_詳細_見通し)(tblName3, findStr, "表示順", "", Nothing).ToList
			課題List = cデータ_基本.MakeList(Of cデータ_計画書_課題整理総括表04_詳細_課題)(tblName4, findStr, "表示順", "", Nothing).ToList

		Else
			AddDefault状況事実Items()

		End If
		' Adds one blank row when there are at most as many rows as item constants. For a new
		' sheet, 24 defaults plus this row gives 25 rows; a loaded sheet with 30 rows gets none.
		If 状況事実List.Count <= cデータ_計画書_課題整理総括表01_基本.状況事実_項目Const.ItemCount Then
			AddNew状況事実(cデータ_計画書_課題整理総括表02_詳細_状況事実.現在_選択肢.未選択)
		End If
	End Sub

#Region "データのセーブ・ロード"

	Public Overrides Sub ClearData()
		MyBase.ClearData()
		' 削除明細リスト is not cleared here.
		ClearDataDetails()
	End Sub

	Public Sub ClearDataDetails()
		状況事実List.Clear()
		備考List.Clear()
		見通しList.Clear()
		課題List.Clear()
	End Sub

	Public Overrides Function SaveData(isNew As Boolean, Optional ByVal defaultTblName As String = "", Optional ByVal defaultUniqueKey As String = "") As Boolean
		If MyBase.SaveData(isNew, defaultTblName, defaultUniqueKey) = False Then
			Return False
		End If

		' Deletions run before detail saves and only after the header saved; the queue is cleared
		' only once every delete has succeeded.
		For Each d In 削除明細リスト
			' A detail with an empty 更新キー was never written to the database, so there is nothing
			' to delete.
			If d.更新キー <> "" Then
				If d.DeleteData = False Then
					Return False
				End If
			End If
		Next
		削除明細リスト.Clear()

		'明細のセーブ・・・FK_利用者, FK_計画_基準 を埋める。
		For i As Integer = 0 To 状況事実List.Count - 1
			With 状況事実List.Item(i)
				.FK_計画_基準 = FK_計画_基準
				.FK_利用者 = FK_利用者
				' An empty 更新キー means the row is inserted; otherwise it is updated.
				If .SaveData(String.IsNullOrEmpty(.更新キー)) = False Then
					Return False
				End If
			End With
		Next

		'明細のセーブ・・・FK_利用者, FK_計画_基準 を埋める。
		For i As Integer = 0 To 備考List.Count - 1
			With 備考List.Item(i)
				.FK_計画_基準 = FK_計画_基準
				.FK_利用者 = FK_利用者
				If .SaveData(String.IsNullOrEmpty(.更新キー)) = False Then
					Return False
				End If
			End With
		Next

		'明細のセーブ・・・FK_利用者, FK_計画_基準 を埋める。
		For i As Integer = 0 To 見通しList.Count - 1
			With 見通しList.Item(i)
				.FK_計画_基準 = FK_計画_基準
				.FK_利用者 = FK_利用者
				If .SaveData(String.IsNullOrEmpty(.更新キー)) = False Then
					Return False
				End If
			End With
		Next

		'明細のセーブ・・・FK_利用者, FK_計画_基準 を埋める。
		For i As Integer = 0 To 課題List.Count - 1
			With 課題List.Item(i)
				.FK_計画_基準 = FK_計画_基準
				.FK_利用者 = FK_利用者
				If .SaveData(String.IsNullOrEmpty(.更新キー)) = False Then
					Return False
				End If
			End With
		Next
		Return True
	End Function

	Public Overrides Function SaveData_Ado(adoObj As cAdo, isNew As Boolean) As Boolean
		' The header is always tied to the currently selected user, and its name is refreshed from
		' the cache before the base write.
		FK_利用者 = mFirstCare_共通情報.Selected利用者Key
		姓名 = mCashManager.Get利用者情報(mFirstCare_共通情報.Selected利用者Key).simei
		If MyBase.SaveData_Ado(adoObj, isNew) = False Then
			Return False
		End If

		' Runs only after the header write succeeded.
		mCashManager.Update管理情報_利用者基本(adoObj, FK_利用者, False)

		Return True
	End Function

	Public Overrides Function DeleteData_Ado(adoObj As cAdo) As Boolean
		If MyBase.DeleteData_Ado(adoObj) = False Then
			Return False
		End If
		For Each tableName As String In {"T_サービス計画_居宅_課題整理総括表02_詳細_状況事実", "T_サービス計画_居宅_課題整理総括表02_詳細_状況事実_備考", "T_サービス計画_居宅_課題整理総括表03_詳細_見通し", "T_サービス計画_居宅_課題整理総括表04_詳細_課題"}
			' Detail rows in all four tables are removed by FK_計画_基準 alone, whichever user they
			' carry.
			If adoObj.ReflectDeleteToDB(tableName, $"[FK_計画_基準] = {FK_計画_基準}") = False Then Return False
		Next

		mCashManager.Update管理情報_利用者基本(adoObj, FK_利用者, False)

		Return True
	End Function

#End Region

#Region "追加"

	Public Class 状況事実_項目Const
		Public Const N01_IDO_SITUNAI As String = "移動：室内移動"
		Public Const N02_IDO_OKUGAI As String = "移動：屋外移動"
		Public Const N03_SYOKUJI_NAIYO As String = "食事：食事内容"
		Public Const N04_SYOKUJI_SESSYU As String = "食事：食事摂取"
		Public Const N05_SYOKUJI_TYOURI As String = "食事：調理"
		Public Const N06_HAISETU_NYO_BEN As String = "排泄：排尿・排便"
		Public Const N07_HAISETU_DOUSA As String = "排泄：排泄動作"
		Public Const N08_KOUKU_EISEI As String = "口腔：口腔衛生"
		Public Const N09_KOUKU_CARE As String = "口腔：口腔ケア"
		Public Const N10_HUKUYAKU As String = "服薬"
		Public Const N11_NYUYOKU As String = "入浴"
		Public Const N12_KOUI As String = "更衣"
		Public Const N13_SOUJI As String = "掃除"
		Public Const N14_SENTAKU As String = "洗濯"
		Public Const N15_SEIRIBUPPINNOKANRI As String = "整理・物品の管理"
		Public Const N16_KINSENANRI As String = "金銭管理"
		Public Const N17_KAIMONO As String = "買物"
		Public Const N18_COMMUNICATION As String = "コミュニケーション能力"
		Public Const N19_NINCHI As String = "認知"
		Public Const N20_SYAKAITONOKAKAWARI As String = "社会との関わり"
		Public Const N21_JYOKUSOU_HIFUNOMONDAI As String = "褥瘡・皮膚の問題"
		Public Const N22_KOUDOU_SHINRISYOJYO_BPSD As String = "行動・心理症状（BPSD）"
		Public Const N23_KAIGORYOKU As String = "介護力（家族関係含む）"
		Public Const N24_KYOJYUKANKYO As String = "居住環境"

		''' <summary>
		''' Computed once by reflection. It counts the 24 string constants; the IsLiteral and
		''' IsInitOnly filter keeps this ReadOnly field out of its own count.
		''' </summary>
		Public Shared ReadOnly ItemCount As Integer = GetFields.Length

		Public Shared Function GetFields() As Reflection.FieldInfo()
			Return GetType(状況事実_項目Const).GetFields(Reflection.BindingFlags.FlattenHierarchy Or Reflection.BindingFlags.Static Or Reflection.BindingFlags.Public).Where(Function(fi) fi.IsLiteral AndAlso Not fi.IsInitOnly).ToArray()
		End Function
	End Class


	Public Function AddNew状況事実(現在選択肢 As cデータ_計画書_課題整理総括表02_詳細_状況事実.現在_選択肢) As cデータ_計画書_課題整理総括表02_詳細_状況事実
		' An index of -1 makes the insert append at the end.
		Return InsertNew状況事実(-1, 現在選択肢)
	End Function
	Public Function InsertNew状況事実(index As Integer, 現在選択肢 As cデータ_計画書_課題整理総括表02_詳細_状況事実.現在_選択肢) As cデータ_計画書_課題整理総括表02_詳細_状況事実
		Dim d As New cデータ_計画書_課題整理総括表02_詳細_状況事実
		d.FK_計画_基準 = Me.FK_計画_基準
		' Numbers are the largest existing number plus one, so gaps are not reused: with numbers
		' 1, 3 and 2 the new row gets 4, and an empty list gives the type's default plus one.
		d.状況事実_詳細番号 = Me.状況事実List.Select(Function(i) i.状況事実_詳細番号).DefaultIfEmpty().Max() + 1
		' Display order copies the new number, so a row inserted mid-list still sorts after all
		' existing rows by 表示順.
		d.表示順 = d.状況事実_詳細番号
		If index < 0 Then
			Me.状況事実List.Add(d)
		Else
			Me.状況事実List.Insert(index, d)
		End If
		' The choice type is set after the row is already in the list.
		d.Bound_現在_選択肢タイプ = 現在選択肢
		Return d
	End Function

	Public Function AddNew備考() As cデータ_計画書_課題整理総括表02_詳細_状況事実_備考
		Return InsertNew備考(-1)
	End Function
	Public Function InsertNew備考(index As Integer) As cデータ_計画書_課題整理総括表02_詳細_状況事実_備考
		Dim d As New cデータ_計画書_課題整理総括表02_詳細_状況事実_備考
		d.FK_計画_基準 = Me.FK_計画_基準
		' Same max-plus-one numbering as for situation facts; remarks get no 表示順 here.
		d.備考_詳細番号 = Me.備考List.Select(Function(i) i.備考_詳細番号).DefaultIfEmpty().Max() + 1
		If index < 0 Then
			Me.備考List.Add(d)
		Else
			Me.備考List.Insert(index, d)
		End If
		Return d
	End Function

	Public Function AddNew見通し() As cデータ_計画書_課題整理総括表03_詳細_見通し
		Return InsertNew見通し(-1)
	End Function
	Public Function InsertNew見通し(index As Integer) As cデータ_計画書_課題整理総括表03_詳細_見通し
		Dim d As New cデータ_計画書_課題整理総括表03_詳細_見通し
		d.FK_計画_基準 = Me.FK_計画_基準
		' Same max-plus-one numbering; the new row takes the sheet's FK_計画_基準.
		d.見通し_詳細番号 = Me.見通しList.Select(Function(i) i.見通し_詳細番号).DefaultIfEmpty().Max() + 1
		If index < 0 Then
			Me.見通しList.Add(d)
		Else
			Me.見通しList.Insert(index, d)
		End If
		Return d
	End Function

	Public Function AddNew課題() As cデータ_計画書_課題整理総括表04_詳細_課題
		Return InsertNew課題(-1)
	End Function
	Public Function InsertNew課題(index As Integer) As cデータ_計画書_課題整理総括表04_詳細_課題
		Dim d As New cデータ_計画書_課題整理総括表04_詳細_課題
		d.FK_計画_基準 = Me.FK_計画_基準
		' Same max-plus-one numbering, without setting 表示順.
		d.課題_詳細番号 = Me.課題List.Select(Function(i) i.課題_詳細番号).DefaultIfEmpty().Max() + 1
		If index < 0 Then
			Me.課題List.Add(d)
		Else
			Me.課題List.Insert(index, d)
		End If
		Return d
	End Function

#End Region

	''' <summary>
	''' Seeds the 24 items in the same order and with the same text as the 状況事実_項目Const constants,
	''' each preset to 自立 or 支障.
	''' </summary>
	Private Sub AddDefault状況事実Items()
		AddDefault状況事実Item(cデータ_計画書_課題整理総括表02_詳細_状況事実.現在_選択肢.自立, "移動：室内移動")
		AddDefault状況事実Item(cデータ_計画書_課題整理総括表02_詳細_状況事実.現在_選択肢.自立, "移動：屋外移動")
		AddDefault状況事実Item(cデータ_計画書_課題整理総括表02_詳細_状況事実.現在_選択肢.支障, "食事：食事内容")
		AddDefault状況事実Item(cデータ_計画書_課題整理総括表02_詳細_状況事実.現在_選択肢.自立, "食事：食事摂取")
		AddDefault状況事実Item(cデータ_計画書_課題整理総括表02_詳細_状況事実.現在_選択肢.自立, "食事：調理")
		AddDefault状況事実Item(cデータ_計画書_課題整理総括表02_詳細_状況事実.現在_選択肢.支障, "排泄：排尿・排便")
		AddDefault状況事実Item(cデータ_計画書_課題整理総括表02_詳細_状況事実.現在_選択肢.自立, "排泄：排泄動作")
		AddDefault状況事実Item(cデータ_計画書_課題整理総括表02_詳細_状況事実.現在_選択肢.支障, "口腔：口腔衛生")
		AddDefault状況事実Item(cデータ_計画書_課題整理総括表02_詳細_状況事実.現在_選択肢.自立, "口腔：口腔ケア")
		AddDefault状況事実Item(cデータ_計画書_課題整理総括表02_詳細_状況事実.現在_選択肢.自立, "服薬")
		AddDefault状況事実Item(cデータ_計画書_課題整理総括表02_詳細_状況事実.現在_選択肢.自立, "入浴")
		AddDefault状況事実Item(cデータ_計画書_課題整理総括表02_詳細_状況事実.現在_選択肢.自立, "更衣")
		AddDefault状況事実Item(cデータ_計画書_課題整理総括表02_詳細_状況事実.現在_選択肢.自立, "掃除")
		AddDefault状況事実Item(cデータ_計画書_課題整理総括表02_詳細_状況事実.現在_選択肢.自立, "洗濯")
		AddDefault状況事実Item(cデータ_計画書_課題整理総括表02_詳細_状況事実.現在_選択肢.自立, "整理・物品の管理")
		AddDefault状況事実Item(cデータ_計画書_課題整理総括表02_詳細_状況事実.現在_選択肢.自立, "金銭管理")
		AddDefault状況事実Item(cデータ_計画書_課題整理総括表02_詳細_状況事実.現在_選択肢.自立, "買物")
		AddDefault状況事実Item(cデータ_計画書_課題整理総括表02_詳細_状況事実.現在_選択肢.支障, "コミュニケーション能力")
		AddDefault状況事実Item(cデータ_計画書_課題整理総括表02_詳細_状況事実.現在_選択肢.支障, "認知")
		AddDefault状況事実Item(cデータ_計画書_課題整理総括表02_詳細_状況事実.現在_選択肢.支障, "社会との関わり")
		AddDefault状況事実Item(cデータ_計画書_課題整理総括表02_詳細_状況事実.現在_選択肢.支障, "褥瘡・皮膚の問題")
		AddDefault状況事実Item(cデータ_計画書_課題整理総括表02_詳細_状況事実.現在_選択肢.支障, "行動・心理症状（BPSD）")
		AddDefault状況事実Item(cデータ_計画書_課題整理総括表02_詳細_状況事実.現在_選択肢.支障, "介護力（家族関係含む）")
		AddDefault状況事実Item(cデータ_計画書_課題整理総括表02_詳細_状況事実.現在_選択肢.支障, "居住環境")
	End Sub
	Private Sub AddDefault状況事実Item(i選択肢 As cデータ_計画書_課題整理総括表02_詳細_状況事実.現在_選択肢, i項目 As String)
		' The label is set after AddNew状況事実 has already numbered the row and placed it in the
		' list.
		With AddNew状況事実(i選択肢)
			.項目 = i項目
		End With
	End Sub
	''' <summary>
	''' Adds one blank outlook row.
	''' </summary>
	Private Sub AddDefault見通しItems()
		AddNew見通し()
	End Sub
	''' <summary>
	''' Adds one blank issue row.
	''' </summary>
	Private Sub AddDefault課題Items()
		AddNew課題()
	End Sub
End Class
