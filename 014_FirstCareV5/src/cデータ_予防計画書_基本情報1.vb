' Holds one row of the table T_サービス計画_予防_基本情報1, which stores the basic information for a
' preventive care plan, and lays out that row's first printed page. On a new save, SaveData_Lock直後
' fills the primary key and a per-user plan number. SaveData_Ado then stamps the selected user's
' key and name, delegates the write to the base class and refreshes the user management info.
' DeleteData_Ado removes the row through the base class, then clears the rows in ten dependent
' plan tables that point at its PK. PrintKeikakusyo turns the public fields into one page of
' c印刷_Cell objects, sending personal text through the print-suppression helper.
Option Strict Off
Option Explicit On
Imports FCLib
Imports FCLib.mAdo
Imports FCLib.fc.d日付関係
''' <summary>
''' tableDefine
''' </summary>
''' <remarks></remarks>
Public Class cデータ_予防計画書_基本情報1
	Inherits cデータ_基本

	''' <summary>
	''' The 郵便番号, 都道府県 and 市区町村 parts are kept apart from the street fields. Printing joins them as
	''' "〒" &amp; code &amp; " " &amp; prefecture &amp; city &amp; street, so an empty part just
	''' drops out of that string.
	''' </summary>
	Public 本人住所_郵便番号 As String
	Public 本人住所_都道府県 As String
	Public 本人住所_市区町村 As String
	Public 来所者住所_郵便番号 As String
	Public 来所者住所_都道府県 As String
	Public 来所者住所_市区町村 As String
	Public 緊急1住所_郵便番号 As String
	Public 緊急1住所_都道府県 As String
	Public 緊急1住所_市区町村 As String
	Public 緊急2住所_郵便番号 As String
	Public 緊急2住所_都道府県 As String
	Public 緊急2住所_市区町村 As String
	Public 緊急3住所_郵便番号 As String
	Public 緊急3住所_都道府県 As String
	Public 緊急3住所_市区町村 As String
	Public 緊急4住所_郵便番号 As String
	Public 緊急4住所_都道府県 As String
	Public 緊急4住所_市区町村 As String
	''' <summary>
	''' On a new record SaveData_Lock直後 assigns this value. DeleteData_Ado uses it as the FK_計画_基準
	''' value when it clears the dependent plan tables.
	''' </summary>
	Public PK_計画_基準 As Integer '--PrimaryKey
	''' <summary>
	''' SaveData_Ado overwrites this on every save with mFirstCare_共通情報.Selected利用者Key, so any value
	''' set earlier is replaced by the currently selected user.
	''' </summary>
	Public FK_利用者 As String '--PrimaryKey
	''' <summary>
	''' Numbered within one user: SaveData_Lock直後 derives it from rows whose FK_利用者 matches the
	''' selected user. The page footer prints it after "No:".
	''' </summary>
	Public 計画書番号 As Integer
	Public 計画基準日 As DateTime
	Public 申請区分 As String
	Public 保険者番号 As String
	Public 被保険者番号 As String
	Public 利用者氏名 As String
	Public フリガナ As String
	Public 利用者生年月日 As DateTime
	''' <summary>
	''' Kept as text and printed as-is between brackets before 歳. An empty string prints empty
	''' brackets instead.
	''' </summary>
	Public 利用者年齢 As String
	Public 利用者住所 As String
	''' <summary>
	''' The print code checks this with InStr for 男 and 女, so any value containing one of those
	''' characters circles that option.
	''' </summary>
	Public 利用者性別 As String
	Public 利用者TEL As String
	Public 利用者FAX As String
	Public 計画作成者コード As String
	Public 計画作成者_職種 As String
	Public 包括_名称 As String
	Public 包括_電話番号 As String
	''' <summary>
	''' Decides which of the two checklist results is circled: True marks 事業対象者の該当あり, False marks
	''' 事業対象者の該当なし, so exactly one of them is always circled.
	''' </summary>
	Public 地域支援事業 As Boolean
	Public 支援事業所_名称 As String
	Public 支援事業所_番号 As String
	Public 支援事業所_住所 As String
	Public 支援事事業所_電話番号 As String
	Public 支援事事業所_FAX As String
	Public 有効アセスメント方式 As String
	Public アセスメント作成更新日 As DateTime
	Public 初回 As Boolean
	Public 紹介 As Boolean
	Public 継続 As Boolean
	Public 初回作成日 As DateTime
	Public 認定日 As DateTime
	Public 相談日 As DateTime
	''' <summary>
	''' Printing circles 来所, 電話 or その他 by exact match. Any other value circles none. 契機_その他 is
	''' printed only when this field is その他.
	''' </summary>
	Public 契機 As String
	Public 契機_その他 As String
	Public 受付 As String
	Public 作成担当者 As String
	Public 本人の現況 As String
	Public 本人の現況_その他 As String
	Public 前回受付日 As DateTime
	''' <summary>
	''' Compared by exact string equality with full-width codes such as "Ｊ１". A stored half-width
	''' "J1" would circle nothing.
	''' </summary>
	Public 障害_自立度 As String
	Public 認知_自立度 As String
	Public 要介護度 As String
	Public 前回介護度 As String
	Public 有効FROM As DateTime
	Public 有効TO As DateTime
	Public 身障_種 As String
	Public 身障_等級 As String
	Public 療育 As String
	Public 精神 As String
	Public 難病 As String
	Public 障害_その他 As String
	Public 住居環境 As String
	Public 住居状況 As String
	Public 自室の有無 As Boolean
	Public 階数 As String
	Public 住宅改修の有無 As Boolean
	Public 国民年金 As Boolean
	Public 厚生年金 As Boolean
	Public 障害年金 As Boolean
	Public 生活保護 As Boolean
	Public 経済状況_その他 As String
	Public 来所者_氏名 As String
	Public 来所者_続柄 As String
	Public 来所者_住所 As String
	Public 来所者_TEL As String
	Public 緊急1_氏名 As String
	Public 緊急1_続柄 As String
	Public 緊急1_住所 As String
	Public 緊急1_TEL As String
	Public 緊急2_氏名 As String
	Public 緊急2_続柄 As String
	Public 緊急2_住所 As String
	Public 緊急2_TEL As String
	Public 緊急3_氏名 As String
	Public 緊急3_続柄 As String
	Public 緊急3_住所 As String
	Public 緊急3_TEL As String
	Public 緊急4_氏名 As String
	Public 緊急4_続柄 As String
	Public 緊急4_住所 As String
	Public 緊急4_TEL As String
	Public 家族関係 As String
	''' <summary>
	''' Handed unchanged to mBrivariaModule.PrintCell家族図 together with a position inside the
	''' family-structure area of the page.
	''' </summary>
	Public 家族図 As String
	Public 複写フラグ As Boolean
	Public 原案作成日 As DateTime


	'--- override ------------------------------
	Public Overrides Function GetDataClassType() As System.Type
		GetDataClassType = Me.GetType()
	End Function


	'--- アクセサ ------------------------------
	Private m新規_作成日 As DateTime
	''' <summary>新規データでは、MinValueを返す。（画面側で新規データか否か判断するため）</summary>
	Public Property 新規_作成日() As DateTime
		Get
			' A date that isNullDate treats as null is reported as DateTime.MinValue. The screen
			' tests for that value to tell a new record from an existing one.
			If isNullDate(m新規_作成日) Then Return DateTime.MinValue
			Return m新規_作成日
		End Get
		Set(ByVal Value As DateTime)
			Me.m新規_作成日 = Value
		End Set
	End Property

	Private m新規_計画_基準 As Integer
	''' <summary>新規データでは、0を返す。（画面側で新規データか否か判断するため）</summary>
	Public Property 新規_計画_基準() As Integer
		Get
			' Zero means no value has been stored yet. The screen reads 0 as the sign of a new
			' record.
			If m新規_計画_基準 = 0 Then Return 0
			Return m新規_計画_基準
		End Get
		Set(ByVal Value As Integer)
			Me.m新規_計画_基準 = Value
		End Set
	End Property

	Private m新規_計画書番号 As Integer
	Public Property 新規_計画書番号() As Integer
		Get
			' Follows the same convention as 新規_計画_基準: an unset value reads as 0.
			If m新規_計画書番号 = 0 Then Return 0
			Return m新規_計画書番号
		End Get
		Set(ByVal Value As Integer)
			Me.m新規_計画書番号 = Value
		End Set
	End Property

	Public Sub New()
		' MyClass.New calls this class's own two-argument constructor with no item list and the
		' default table name. Every instance made this way therefore targets T_サービス計画_予防_基本情報1.
		MyClass.New(Nothing, "T_サービス計画_予防_基本情報1")
	End Sub


	Public Sub New(ByVal itemList As System.Collections.Generic.List(Of cItemData), ByVal tblName As String)
		MyBase.New(itemList, tblName)
		' The base constructor runs first. After it, eleven column names are passed to ModifyList
		' one by one in a fixed order.
		ModifyList("PK_計画_基準")
		ModifyList("FK_利用者")
		ModifyList("計画基準日")
		ModifyList("計画書番号")
		ModifyList("保険者番号")
		ModifyList("利用者氏名")
		ModifyList("計画作成者コード")
		ModifyList("支援事業所_番号")
		ModifyList("支援事業所_住所")
		ModifyList("支援事業所_電話番号")
		ModifyList("支援事業所_FAX")
	End Sub


	Public Overrides Function SaveData_Lock直後(ByVal adoObj As FCLib.cAdo, ByVal isNew As Boolean) As Boolean

		If isNew = True Then

			' Runs only for a new row. The key is taken from Get最大_計画基準番号_改 over the whole table
			' (flag True, no filter). The plan number comes from the same helper with flag False,
			' limited to the selected user.
			Me.PK_計画_基準 = Get最大_計画基準番号_改(adoObj, "T_サービス計画_予防_基本情報1", "PK_計画_基準", True, "")
			' Single quotes in the user key are doubled so the key stays one SQL string literal
			' inside the filter. For example, a key containing O'x becomes 'O''x'.
			Me.計画書番号 = Get最大_計画基準番号_改(adoObj, "T_サービス計画_予防_基本情報1", "計画書番号", False, String.Format("[FK_利用者] = '{0}'", Replace(mFirstCare_共通情報.Selected利用者Key, "'", "''")))

		End If
		' Always returns True, so an existing row keeps its stored PK and plan number.
		Return True
	End Function

	Public Overrides Function SaveData_Ado(ByVal adoObj As FCLib.cAdo, ByVal isNew As Boolean) As Boolean
		' The foreign key and the user name are refreshed from the current selection before the
		' base save. The stored row therefore always reflects the user chosen on screen, and the
		' name is copied from the cached user info.
		Me.FK_利用者 = mFirstCare_共通情報.Selected利用者Key
		Me.利用者氏名 = mCashManager.Get利用者情報(mFirstCare_共通情報.Selected利用者Key).simei

		' If the base write fails, the method returns False at once and the management info is not
		' touched.
		If MyBase.SaveData_Ado(adoObj, isNew) = False Then Return False

		' Runs only after a successful row write, so the cached management info follows the saved
		' data.
		mCashManager.Update管理情報_利用者基本(adoObj, Me.FK_利用者, False)
		Return True
	End Function

	Public Overrides Function DeleteData_Ado(ByVal adoObj As FCLib.cAdo) As Boolean
		' The main row is deleted first. The dependent tables are cleared only when that delete
		' succeeds.
		If MyBase.DeleteData_Ado(adoObj) = False Then Return False

		Dim tbl As String
		' Each of the ten listed tables is cleared of rows whose FK_計画_基準 equals this record's PK.
		' The first failure returns False, which leaves the later tables and the management info
		' untouched.
		For Each tbl In {
			"T_サービス計画_予防_基本情報2",
			"T_サービス計画_予防_基本チェックリスト",
			"T_サービス計画_予防_週間計画表01_基本",
			"T_サービス計画_予防_週間計画表02_スケジュール",
			"T_サービス計画_予防_支援計画表01_基本",
			"T_サービス計画_予防_支援計画表02_詳細_アセスメント",
			"T_サービス計画_予防_支援計画表03_詳細_ポイント",
			"T_サービス計画_予防_支援計画表04_詳細_目標",
			"T_サービス計画_予防_サービス評価表01_基本",
			"T_サービス計画_予防_サービス評価表02_詳細"}


			' The integer PK is inserted inside quotes, so the comparison is written against a
			' string literal.
			If adoObj.ReflectDeleteToDB(tbl, $"[FK_計画_基準] = '{Me.PK_計画_基準}'") = False Then
				Return False
			End If
		Next

		' Reached only when every dependent delete has succeeded.
		mCashManager.Update管理情報_利用者基本(adoObj, Me.FK_利用者, False)
		Return True
	End Function

	Public Sub PrintKeikakusyo(ByVal printType As Integer, ByRef PrintDataListOfList As List(Of List(Of c印刷_Cell)), cチェックリスト As cデータ_予防_基本チェックリスト)
		' The printable width is converted with CShort, so a width above 32767 would raise an
		' overflow. The value then travels as an Integer into the layout code.
		Dim pWidth As Short = CShort(m印刷処理.PrintableSize.Width)
		Dim pdList As List(Of c印刷_Cell)

		''--- 第１面 ------------------------------------------------------------------------------------
		pdList = New List(Of c印刷_Cell)

		' Only the first page is built. Its cells are collected in pdList, which becomes one entry
		' of PrintDataListOfList.
		PrintKeikakusyo1(printType, pdList, pWidth, cチェックリスト)

		PrintDataListOfList.Add(pdList)
	End Sub
	Private Sub PrintKeikakusyo1(printType As Integer, ByRef pdList As List(Of c印刷_Cell), printWidth As Integer, cチェックリスト As cデータ_予防_基本チェックリスト)
		' Reused for every wrapped text block below. Each block is rebuilt by MakeSentence and
		' then resized.
		Dim stemp() As String = New String(0) {}

		Dim hiTate As Integer

		Dim key As Integer
		Dim dStr As String

		' Assigned but not read again in this method.
		Dim colorGray As Long = RGB(212, 212, 212)
		Dim cll As c印刷_Cell


		Dim leftPos As Integer = 0
		' The title starts 50 units from the top. Every later row is placed by copying cells from
		' it, so changing this value shifts the whole page.
		Dim top As Integer = 50

		'  -- 本文 タイトル --


		cll = New c印刷_Cell
		pdList.Add(cll)
		With cll
			.FontName = "ＭＳ ゴシック"
			.Fontsize = 14
			.FontBold = True
			.NoFrame = True
			.Text1 = "利用者基本情報"
			.TextAlignH = en.印刷セル_テキスト印刷位置.中央
			.left = leftPos
			.top = top
			.height = 60
			.width = printWidth

		End With

		' Each CellCopy call takes the source cell, the page list, a direction and a count. The
		' variable then moves on to the copy, so later property changes affect only the new cell.
		cll = cll.CellCopy(cll, pdList, en.印刷セル_コピー方向.下, 1)
		With cll
			.Fontsize = 11
			.height = 50
			' The staff name is looked up in the cache by 計画作成者コード and printed right-aligned below
			' the title.
			.Text1 = "作成担当者：" & mCashManager.Get職員情報(計画作成者コード).氏名
			.TextAlignH = en.印刷セル_テキスト印刷位置.右
		End With


		cll = cll.CellCopy(cll, pdList, en.印刷セル_コピー方向.下, 1)
		With cll
			.Text1 = "<<基本情報>>"
			.TextAlignH = en.印刷セル_テキスト印刷位置.左
		End With


		Dim height As Integer
		' The variable named height is actually the width of the left label column, 240. Every row
		' subtracts it from printWidth to find the space left for its content.
		height = 240


		'相　談　日

		cll = cll.CellCopy(cll, pdList, en.印刷セル_コピー方向.下, 1)
		With cll
			.Fontsize = 11
			.height = 150
			.width = height
			.Text1 = "相　談　日"
			.TextAlignH = en.印刷セル_テキスト印刷位置.左
			.TextAlignV = en.印刷セル_テキスト印刷位置.中央
			.NoFrame = False
		End With


		Dim cll2 As c印刷_Cell

		' The right copy is taken from the label before cll moves down. This keeps cll2 on the
		' current row while cll becomes the label cell of the next row. Every section repeats this
		' order.
		cll2 = cll.CellCopy(cll, pdList, en.印刷セル_コピー方向.右, 1)
		cll = cll.CellCopy(cll, pdList, en.印刷セル_コピー方向.下, 1)

		With cll2
			' The content area is split into thirds. For example, with printWidth 1900: CInt((1900
			' − 240) / 3) = CInt(553.33) = 553.
			.width = CInt((printWidth - height) / 3)
			.FontBold = False
			' A null date prints blank year, month and day slots so the form can be filled in by
			' hand.
			If isNullDate(相談日) = True Then
				.Text1 = "　　" & "年" & "　" & "月" & "　" & "日"
			Else
				.Text1 = 和暦YMD(相談日, False)
			End If
			.TextAlignH = en.印刷セル_テキスト印刷位置.中央
		End With

		Dim cll3 As c印刷_Cell

		cll2 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.右, 1)
		With cll2
			.Text1 = ""
		End With

		Dim cll4 As c印刷_Cell

		' The third column (cll4) is taken before cll2 is reused. Later it carries the 初回/再来
		' options.
		cll4 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.右, 1)
		cll2 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.左, 1)

		'来所
		With cll2
			' Option cells have no frame. A WithCircle value of 30 draws the circle round the
			' chosen option, and 0 leaves the option plain.
			.width = 140
			.NoFrame = True
			.TextAlignH = en.印刷セル_テキスト印刷位置.左
			.height = 75
			.Text1 = "来　所"
			If 契機 = "来所" Then
				.WithCircle = 30
			Else
				.WithCircle = 0
			End If
		End With

		cll2 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.右, 1)
		With cll2
			.Text1 = "・"
			.width = 50
		End With

		cll2 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.右, 1)
		With cll2
			.Text1 = "電　話"
			.width = 160
			If 契機 = "電話" Then
				.WithCircle = 30
			Else
				.WithCircle = 0
			End If
		End With

		cll2 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.下, 1)
		With cll2
			' 190 is the 140 width of 来所 plus the 50 width of the dot. Subtracting it moves その他,
			' copied down from 電話, back under 来所.
			.left = .left - 190
			.width = 110
			.Text1 = "その他"
			If 契機 = "その他" Then
				.WithCircle = 30
			Else
				.WithCircle = 0
			End If
		End With


		cll3 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.右, 1)
		With cll3
			' One point smaller than the option labels, so the bracketed free text fits after その他.
			.Fontsize = .Fontsize - 1
			' The free text is printed only when その他 was chosen and the text is not blank.
			' Otherwise an empty bracket of full-width spaces is printed.
			If 契機 = "その他" AndAlso Not String.IsNullOrWhiteSpace(契機_その他) Then
				.Text1 = "（" & 契機_その他 & "）"
			Else
				.Text1 = "（　　　　　　　　　）"
			End If
		End With

		'新規
		With cll4
			.Text1 = ""
		End With

		cll4 = cll4.CellCopy(cll4, pdList, en.印刷セル_コピー方向.左, 1)
		With cll4
			.width = 100
			.NoFrame = True
			.TextAlignH = en.印刷セル_テキスト印刷位置.左
			.height = 75
			.Text1 = "初　回"
			If 受付 = "初回" Then
				.WithCircle = 30
			Else
				.WithCircle = 0
			End If
		End With

		cll4 = cll4.CellCopy(cll4, pdList, en.印刷セル_コピー方向.下, 1)
		With cll4
			.Text1 = "再来"
			If 受付 = "再来" Then
				.WithCircle = 30
			Else
				.WithCircle = 0
			End If
		End With

		cll4 = cll4.CellCopy(cll4, pdList, en.印刷セル_コピー方向.右, 1)
		With cll4
			' Shifted right by 10 so the previous-date text does not touch the 再来 option to its
			' left.
			.left = .left + 10
			If isNullDate(前回受付日) = True Then
				.Text1 = "（前：  年　月　日）"
			Else
				' The previous reception date is printed in Japanese era format, or as blank slots
				' when null.
				.Text1 = "前：" & 和暦YMD(前回受付日, False)
			End If
		End With

		'本人の現況

		With cll
			.height = 100
			.width = height
			.Text1 = "本人の現況"
		End With

		cll2 = cll.CellCopy(cll, pdList, en.印刷セル_コピー方向.右, 1)
		cll = cll.CellCopy(cll, pdList, en.印刷セル_コピー方向.下, 1)
		With cll2
			' The full content width is framed for this row. The options are then laid into it as
			' frameless cells.
			.width = printWidth - height
			.FontBold = False
			.TextAlignH = en.印刷セル_テキスト印刷位置.中央

		End With

		cll2 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.左, 1)
		With cll2
			.NoFrame = True
			.width = 120
			.Text1 = "在宅"
			If 本人の現況 = "在宅" Then
				.WithCircle = 30
			Else
				.WithCircle = 0
			End If
		End With

		cll2 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.右, 1)
		With cll2
			.width = 75
			.Text1 = "・"
		End With

		cll2 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.右, 1)
		With cll2
			.width = 300
			.TextAlignH = en.印刷セル_テキスト印刷位置.左
			.Text1 = "入院又は入所中"
			If 本人の現況 = "入院又は入所中" Then
				.WithCircle = 30
			Else
				.WithCircle = 0
			End If
		End With

		cll2 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.右, 1)
		With cll2
			' An empty value prints a bracket padded with 25 spaces, which leaves room to write by
			' hand.
			If 本人の現況_その他 <> "" Then
				.Text1 = "（" & 本人の現況_その他 & "）"
			Else
				.Text1 = "（" & Space(25) & "）"
			End If
		End With


		'ふりがな
		Dim hiTate2 As Integer
		' This row is 160 units high. The kana line and the name line each take half of it (80).
		hiTate2 = 160

		With cll
			.height = hiTate2
			.width = height
			.Text1 = "フリガナ"
			.Text2 = "本人氏名"
		End With

		cll2 = cll.CellCopy(cll, pdList, en.印刷セル_コピー方向.右, 1)
		cll = cll.CellCopy(cll, pdList, en.印刷セル_コピー方向.下, 1)
		With cll2
			.width = CInt((printWidth - height) / 3)
			.FontBold = False
			.TextAlignH = en.印刷セル_テキスト印刷位置.中央
		End With

		'氏名
		cll4 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.右, 1)
		cll2 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.左, 1)

		With cll2
			.NoFrame = True
			.height = CInt(hiTate2 / 2)
			'氏名演算部（印刷抑止対策）
			'--------------------

			.Text1 = m印刷処理.ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, mCashManager.Get利用者情報(FK_利用者).KanaSei & "  " & mCashManager.Get利用者情報(FK_利用者).KanaMei, 0)
			'--------------------
		End With
		'表示サイズの調整
		'----------------
		cll2 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.下, 1)
		With cll2
			.Fontsize = 12
			'■■■－印刷抑止対策－■■■――――
			.Text1 = サービス計画_共通_印刷Cell.Get個人情報保護用_利用者名(FK_利用者)
			'――――――――――――――――――――＝■■■
		End With
		'---------------

		With cll4
			' The second third is narrowed to 200 units for the gender options. The remaining
			' width goes to the birth date.
			.width = 200
		End With

		'生年月日
		cll2 = cll4.CellCopy(cll4, pdList, en.印刷セル_コピー方向.右, 1)
		cll4 = cll4.CellCopy(cll4, pdList, en.印刷セル_コピー方向.左, 1)
		With cll4
			.width = 67
			.NoFrame = True
			.height = hiTate2
			.Text1 = "男"

			If InStr(利用者性別, "男") > 0 Then
				.WithCircle = 30
			Else
				.WithCircle = 0
			End If
		End With

		cll4 = cll4.CellCopy(cll4, pdList, en.印刷セル_コピー方向.右, 1)
		With cll4
			.Text1 = "・"
		End With

		cll4 = cll4.CellCopy(cll4, pdList, en.印刷セル_コピー方向.右, 1)
		With cll4
			.Text1 = "女"
			If InStr(利用者性別, "女") > 0 Then
				.WithCircle = 30
			Else
				.WithCircle = 0
			End If
		End With

		With cll2
			' The birth-date area takes whatever width is left. For example, with printWidth 1900:
			' 1900 − (553 + 240 + 200) = 907.
			.width = printWidth - ((CInt((printWidth - height) / 3)) + height + 200)
		End With

		cll2 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.左, 1)
		With cll2
			.Fontsize = 11
			.NoFrame = True
			.Text1 = "Ｍ"
			.width = 40
			' The era is found by searching the Japanese-era text of the birth date. Only 明治, 大正
			' and 昭和 have options, so a birth date in any other era circles none.
			If InStr(和暦YMD(利用者生年月日, False), "明治") > 0 Then
				.WithCircle = 30
			Else
				.WithCircle = 0
			End If
		End With

		cll2 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.右, 1)
		With cll2
			.Text1 = "・"
		End With

		cll2 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.右, 1)
		With cll2
			.Text1 = "Ｔ"
			If InStr(和暦YMD(利用者生年月日, False), "大正") > 0 Then
				.WithCircle = 30
			Else
				.WithCircle = 0
			End If
		End With

		cll2 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.右, 1)
		With cll2
			.Text1 = "・"
		End With

		cll2 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.右, 1)
		With cll2
			.Text1 = "Ｓ"
			If InStr(和暦YMD(利用者生年月日, False), "昭和") > 0 Then
				.WithCircle = 30
			Else
				.WithCircle = 0
			End If
		End With

		cll2 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.右, 1)
		With cll2
			.width = 300
			.TextAlignH = en.印刷セル_テキスト印刷位置.左
			' Mid from position 3 drops the first two characters. When the era text begins with a
			' two-character era such as 昭和, this leaves only the year, month and day after the
			' circled era letter.
			.Text1 = Mid(和暦YMD(利用者生年月日, False), 3)
		End With

		cll2 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.右, 1)
		With cll2
			If 利用者年齢 <> "" Then
				.Text1 = "（" & 利用者年齢 & "）" & "歳"
			Else
				.Text1 = "（　）" & "歳"
			End If
		End With

		'住所
		hiTate = 200

		With cll
			.height = hiTate
			.width = height
			.Text1 = "住所"
		End With

		cll2 = cll.CellCopy(cll, pdList, en.印刷セル_コピー方向.右, 1)
		cll = cll.CellCopy(cll, pdList, en.印刷セル_コピー方向.下, 1)
		With cll2
			' The address and the phone numbers each take half of the content width.
			.width = CInt((printWidth - height) / 2)
			.FontBold = False
			.TextAlignH = en.印刷セル_テキスト印刷位置.左
		End With

		cll4 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.右, 1)

		'住所結合
		stemp = m印刷処理.MakeSentence(m印刷処理.ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, "〒" & 本人住所_郵便番号 & " " & 本人住所_都道府県 & 本人住所_市区町村 & 利用者住所, 0), 19, vbCrLf, False)
		' ReDim Preserve fixes the upper bound at 3: lines after the third are dropped, and
		' missing ones become Nothing. The code reads indexes 1 to 3 only.
		ReDim Preserve stemp(3)

		cll2 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.左, 1)
		With cll2
			.Text1 = stemp(1)
			.Text2 = stemp(2)
			.Text3 = stemp(3)
			' Assigning top to itself changes nothing, and Text1 is set again to the same stemp(1)
			' further down.
			.top = .top
			.NoFrame = True
			.Text1 = stemp(1)
		End With

		'TEL　FAX
		With cll4
			.width = CInt((printWidth - height) / 2)
		End With

		cll4 = cll4.CellCopy(cll4, pdList, en.印刷セル_コピー方向.左, 1)
		With cll4
			.NoFrame = True
			.height = 100
			' The phone and fax numbers go through the same suppression helper as the name and
			' address.
			.Text1 = "TEL:" & m印刷処理.ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, 利用者TEL, 0)
		End With

		cll4 = cll4.CellCopy(cll4, pdList, en.印刷セル_コピー方向.下, 1)
		With cll4
			.NoFrame = True
			.height = 100
			.Text1 = "FAX:" & m印刷処理.ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, 利用者FAX, 0)
		End With

		'日常生活          自立度
		With cll
			.height = 100
			.width = height
			.Text1 = "日常生活"
			.Text2 = "自立度"
		End With

		'障害高齢者の日常生活自立度
		cll2 = cll.CellCopy(cll, pdList, en.印刷セル_コピー方向.右, 1)
		cll = cll.CellCopy(cll, pdList, en.印刷セル_コピー方向.下, 1)
		With cll2
			' 200 is taken off the half width to hold the two labels. For example, with printWidth
			' 1900: 830 − 200 = 630.
			.width = CInt((printWidth - height) / 2) - 200
			.height = 50
			.FontBold = False
			.TextAlignH = en.印刷セル_テキスト印刷位置.左
			.Text1 = "障害高齢者の日常生活自立度"
		End With

		cll4 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.右, 1)

		'まるめ込み
		cll2 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.下, 1)
		With cll2
			.Text1 = "認知症高齢者の日常生活自立度"
		End With

		Dim height2 As Integer

		cll2 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.右, 1)

		height2 = 25

		'1段目
		With cll4
			' The option row fills the rest of the line. For example, with printWidth 1900 and the
			' 630 label: 1900 − (630 + 240) = 1030.
			.width = printWidth - (cll2.width + height)
			.Text1 = ""

		End With

		cll4 = cll4.CellCopy(cll4, pdList, en.印刷セル_コピー方向.左, 1)
		With cll4
			.Text1 = "自立"
			.width = 80
			If 障害_自立度 = "自立" Then
				' In this section height2 is 25, so the circles are smaller than the 30 used in
				' the rows above.
				.WithCircle = height2
			Else
				.WithCircle = 0
			End If
			.NoFrame = True
		End With

		cll4 = cll4.CellCopy(cll4, pdList, en.印刷セル_コピー方向.右, 1)
		With cll4
			.Text1 = "・"
			.width = 40
		End With

		cll4 = cll4.CellCopy(cll4, pdList, en.印刷セル_コピー方向.右, 1)
		With cll4
			.Text1 = "J1"
			If 障害_自立度 = "Ｊ１" Then
				.WithCircle = height2
			Else
				.WithCircle = 0
			End If
		End With


		cll4 = cll4.CellCopy(cll4, pdList, en.印刷セル_コピー方向.右, 1)
		With cll4
			.Text1 = "・"
		End With

		cll4 = cll4.CellCopy(cll4, pdList, en.印刷セル_コピー方向.右, 1)
		With cll4
			.Text1 = "J2"
			If 障害_自立度 = "Ｊ２" Then
				.WithCircle = height2
			Else
				.WithCircle = 0
			End If
		End With

		cll4 = cll4.CellCopy(cll4, pdList, en.印刷セル_コピー方向.右, 1)
		With cll4
			.Text1 = "・"
		End With

		cll4 = cll4.CellCopy(cll4, pdList, en.印刷セル_コピー方向.右, 1)
		With cll4
			.Text1 = "A1"
			If 障害_自立度 = "Ａ１" Then
				.WithCircle = height2
			Else
				.WithCircle = 0
			End If
		End With

		cll4 = cll4.CellCopy(cll4, pdList, en.印刷セル_コピー方向.右, 1)
		With cll4
			.Text1 = "・"
		End With

		cll4 = cll4.CellCopy(cll4, pdList, en.印刷セル_コピー方向.右, 1)
		With cll4
			.Text1 = "A2"
			If 障害_自立度 = "Ａ２" Then
				.WithCircle = height2
			Else
				.WithCircle = 0
			End If
		End With

		cll4 = cll4.CellCopy(cll4, pdList, en.印刷セル_コピー方向.右, 1)
		With cll4
			.Text1 = "・"
		End With

		cll4 = cll4.CellCopy(cll4, pdList, en.印刷セル_コピー方向.右, 1)
		With cll4
			.Text1 = "B1"
			If 障害_自立度 = "Ｂ１" Then
				.WithCircle = height2
			Else
				.WithCircle = 0
			End If
		End With

		cll4 = cll4.CellCopy(cll4, pdList, en.印刷セル_コピー方向.右, 1)
		With cll4
			.Text1 = "・"
		End With

		cll4 = cll4.CellCopy(cll4, pdList, en.印刷セル_コピー方向.右, 1)
		With cll4
			.Text1 = "B2"
			If 障害_自立度 = "Ｂ２" Then
				.WithCircle = height2
			Else
				.WithCircle = 0
			End If
		End With

		cll4 = cll4.CellCopy(cll4, pdList, en.印刷セル_コピー方向.右, 1)
		With cll4
			.Text1 = "・"
		End With

		cll4 = cll4.CellCopy(cll4, pdList, en.印刷セル_コピー方向.右, 1)
		With cll4
			.Text1 = "C1"
			If 障害_自立度 = "Ｃ１" Then
				.WithCircle = height2
			Else
				.WithCircle = 0
			End If
		End With

		cll4 = cll4.CellCopy(cll4, pdList, en.印刷セル_コピー方向.右, 1)
		With cll4
			.Text1 = "・"
		End With

		cll4 = cll4.CellCopy(cll4, pdList, en.印刷セル_コピー方向.右, 1)
		With cll4
			.Text1 = "C2"
			If 障害_自立度 = "Ｃ２" Then
				.WithCircle = height2
			Else
				.WithCircle = 0
			End If
		End With

		'--- 2段目
		With cll2
			' cll2 is the right copy of the 630-wide label, so this row gets the same remaining
			' width as the first rating row.
			.width = printWidth - (cll2.width + height)
			.Text1 = ""

		End With


		cll2 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.左, 1)
		With cll2
			.Text1 = "自立"
			.width = 80
			If 認知_自立度 = "自立" Then
				.WithCircle = height2
			Else
				.WithCircle = 0

			End If
			.NoFrame = True
		End With

		cll2 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.右, 1)
		With cll2
			.Text1 = "・"
			.width = 40
		End With

		cll2 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.右, 1)
		With cll2
			.Text1 = "Ⅰ"
			.width = 40
			' The labels use Roman numerals plus a half-width a or b. The stored 認知_自立度 must equal
			' the exact string in each comparison for that option to be circled.
			If 認知_自立度 = "Ⅰ" Then
				.WithCircle = height2
			Else
				.WithCircle = 0
			End If
		End With


		cll2 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.右, 1)
		With cll2
			.Text1 = "・"
			.width = 40
		End With

		cll2 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.右, 1)
		With cll2
			.Text1 = "Ⅱa"
			.width = 80
			If 認知_自立度 = "Ⅱa" Then
				.WithCircle = height2
			Else
				.WithCircle = 0

			End If
		End With

		cll2 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.右, 1)
		With cll2
			.Text1 = "・"
			.width = 40
		End With

		cll2 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.右, 1)
		With cll2
			.Text1 = "Ⅱb"
			.width = 80
			If 認知_自立度 = "Ⅱb" Then
				.WithCircle = height2
			Else
				.WithCircle = 0
			End If
		End With

		cll2 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.右, 1)
		With cll2
			.Text1 = "・"
			.width = 40
		End With

		cll2 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.右, 1)
		With cll2
			.Text1 = "Ⅲa"
			.width = 80
			If 認知_自立度 = "Ⅲa" Then
				.WithCircle = height2
			Else
				.WithCircle = 0
			End If
		End With


		cll2 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.右, 1)
		With cll2
			.Text1 = "・"
			.width = 40
		End With

		cll2 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.右, 1)
		With cll2
			.Text1 = "Ⅲb"
			.width = 80
			If 認知_自立度 = "Ⅲb" Then
				.WithCircle = height2
			Else
				.WithCircle = 0
			End If
		End With

		cll2 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.右, 1)
		With cll2
			.Text1 = "・"
			.width = 40
		End With

		cll2 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.右, 1)
		With cll2
			.Text1 = "Ⅳ"
			If 認知_自立度 = "Ⅳ" Then
				.WithCircle = height2
			Else
				.WithCircle = 0
			End If
		End With

		cll2 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.右, 1)
		With cll2
			.Text1 = "・"
			.width = 40
		End With

		cll2 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.右, 1)
		With cll2
			' Like the other options, this one is circled only when the stored value exactly
			' equals the string in the If.
			.Text1 = "М"
			If 認知_自立度 = "Ｍ" Then
				.WithCircle = height2
			Else
				.WithCircle = 0
			End If
		End With

		'総合事業　障害高齢者の日常生活自立度
		'まるめ込み

		With cll
			.height = 350
			.width = height
			.Text1 = "認定・"
			.Text2 = "総合事業"
			.Text3 = "情報"
		End With

		cll2 = cll.CellCopy(cll, pdList, en.印刷セル_コピー方向.右, 1)
		cll = cll.CellCopy(cll, pdList, en.印刷セル_コピー方向.下, 1)
		' From here on the circles grow to 50 to match the 85-unit-high option cells.
		height2 = 50
		With cll2
			.width = (printWidth - height)
		End With


		cll2 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.左, 1)
		With cll2
			.width = 120
			.height = 85
			.NoFrame = True
			.FontBold = False
			.TextAlignH = en.印刷セル_テキスト印刷位置.左
			.TextAlignV = en.印刷セル_テキスト印刷位置.中央
			.Text1 = "非該当"
			If 要介護度 = "非該当" Then
				.WithCircle = height2
			Else
				.WithCircle = 0
			End If
		End With


		' The next line (有効期限) is started by copying down from 非該当 before cll2 moves right. This
		' keeps the new line at the row's left edge.
		cll4 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.下, 1)
		cll2 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.右, 1)
		With cll2
			.Text1 = "・"
			.width = 40
		End With

		cll2 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.右, 1)
		With cll2
			.Text1 = "事業対象者"
			.width = 190
			If 要介護度 = "事業対象者" Then
				.WithCircle = height2
			Else
				.WithCircle = 0
			End If
		End With


		cll2 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.右, 1)
		With cll2
			.Text1 = "・"
			.width = 40
		End With

		cll2 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.右, 1)
		With cll2
			.Text1 = "要支１"
			.width = 120
			' The printed labels are shortened (要支１), but the comparison uses the full stored
			' wording such as 要支援１.
			If 要介護度 = "要支援１" Then
				.WithCircle = height2
			Else
				.WithCircle = 0
			End If
		End With

		cll2 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.右, 1)
		With cll2
			.Text1 = "・"
			.width = 40
		End With

		cll2 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.右, 1)
		With cll2
			.Text1 = "要支２"
			.width = 120
			If 要介護度 = "要支援２" Then
				.WithCircle = height2
			Else
				.WithCircle = 0
			End If
		End With

		cll2 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.右, 1)
		With cll2
			.Text1 = "・"
			.width = 40
		End With

		cll2 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.右, 1)
		With cll2
			.Text1 = "要介１"
			.width = 120
			If 要介護度 = "要介護１" Then
				.WithCircle = height2
			Else
				.WithCircle = 0
			End If
		End With


		cll2 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.右, 1)
		With cll2
			.Text1 = "・"
			.width = 40
		End With

		cll2 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.右, 1)
		With cll2
			.Text1 = "要介２"
			.width = 120
			If 要介護度 = "要介護２" Then
				.WithCircle = height2
			Else
				.WithCircle = 0
			End If
		End With

		cll2 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.右, 1)
		With cll2
			.Text1 = "・"
			.width = 40
		End With

		cll2 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.右, 1)
		With cll2
			.Text1 = "要介３"
			.width = 120
			If 要介護度 = "要介護３" Then
				.WithCircle = height2
			Else
				.WithCircle = 0
			End If
		End With

		cll2 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.右, 1)
		With cll2
			.Text1 = "・"
			.width = 40
		End With

		cll2 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.右, 1)
		With cll2
			.Text1 = "要介４"
			.width = 120
			If 要介護度 = "要介護４" Then
				.WithCircle = height2
			Else
				.WithCircle = 0
			End If
		End With

		cll2 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.右, 1)
		With cll2
			.Text1 = "・"
			.width = 40
		End With

		cll2 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.右, 1)
		With cll2
			.Text1 = "要介５"
			.width = 120
			If 要介護度 = "要介護５" Then
				.WithCircle = height2
			Else
				.WithCircle = 0
			End If
		End With


		'有効期限：

		cll2 = cll4.CellCopy(cll4, pdList, en.印刷セル_コピー方向.下, 1)

		With cll4
			' A quarter of the content width minus 200 is left for the caption. The two date cells
			' that follow each take a full quarter.
			.width = CInt((printWidth - height) / 4) - 200
			.Text1 = "有効期限："
		End With

		cll4 = cll4.CellCopy(cll4, pdList, en.印刷セル_コピー方向.右, 1)
		With cll4
			.width = CInt((printWidth - height) / 4)
			If isNullDate(有効FROM) = True Then
				.Text1 = "　　" & "年" & "　" & "月" & "　" & "日" & "～"
			Else
				.Text1 = 和暦YMD(有効FROM, False) & "～"
			End If
		End With

		cll4 = cll4.CellCopy(cll4, pdList, en.印刷セル_コピー方向.右, 1)
		With cll4
			If isNullDate(有効TO) = True Then
				.Text1 = "　　" & "年" & "　" & "月" & "　" & "日"
			Else
				.Text1 = 和暦YMD(有効TO, False)
			End If
		End With

		cll4 = cll4.CellCopy(cll4, pdList, en.印刷セル_コピー方向.右, 1)
		With cll4
			' The previous care level is printed as stored, with no option circles.
			.Text1 = "前回の介護度：" & 前回介護度
		End With


		'基本チェックリスト記入結果

		cll4 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.下, 1)

		With cll2
			.width = 560
			.Text1 = "基本チェックリスト記入結果："
		End With

		cll2 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.右, 1)
		With cll2
			.width = 400
			.Text1 = "事業対象者の該当あり"
			If 地域支援事業 Then
				.WithCircle = height2
			Else
				.WithCircle = 0
			End If
		End With

		cll2 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.右, 1)
		With cll2
			.width = 40
			.Text1 = "・"
		End With

		cll2 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.右, 1)
		With cll2
			.width = 400
			.Text1 = "事業対象者の該当なし"
			If 地域支援事業 = False Then
				.WithCircle = height2
			Else
				.WithCircle = 0
			End If
		End With


		With cll4
			.Text1 = "基本チェックリスト記入日："
			' The entry date comes from the checklist object passed in. When the formatted date is
			' empty, only the caption is printed.
			dStr = 和暦YMD(cチェックリスト.記入日, True)
			If String.IsNullOrEmpty(dStr) = False Then
				.Text1 += dStr
			End If
		End With

		'（１）障害等認定


		With cll
			.height = 50
			.width = height
			.Text1 = "障害等認定"
		End With

		cll2 = cll.CellCopy(cll, pdList, en.印刷セル_コピー方向.右, 1)
		cll = cll.CellCopy(cll, pdList, en.印刷セル_コピー方向.下, 1)
		With cll2
			.width = printWidth - height
		End With


		cll2 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.左, 1)
		With cll2
			.width = CInt((printWidth - height) / 5)
			.height = 50
			.NoFrame = True
			.FontBold = False
			.TextAlignH = en.印刷セル_テキスト印刷位置.左
			.TextAlignV = en.印刷セル_テキスト印刷位置.中央
			' Each value is cut with Left to fit its fifth of the width: category and grade
			' together to 5 characters, the next three to 4, and the last to 3. For example, a
			' 6-character value loses its last 2 characters.
			.Text1 = "身障：" & Left(身障_種 & 身障_等級, 5)
		End With

		cll2 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.右, 1)
		With cll2
			.Text1 = "療育：" & Left(療育, 4)
		End With

		cll2 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.右, 1)
		With cll2
			.Text1 = "精神：" & Left(精神, 4)
		End With

		cll2 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.右, 1)
		With cll2
			.Text1 = "難病：" & Left(難病, 4)
		End With

		cll2 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.右, 1)
		With cll2
			.Text1 = "・・・：" & Left(障害_その他, 3)
		End With


		'（１）住居環境
		With cll
			.height = 180
			.width = height
			.Text1 = "本人の"
			.Text2 = "住居環境"
		End With

		cll2 = cll.CellCopy(cll, pdList, en.印刷セル_コピー方向.右, 1)
		cll = cll.CellCopy(cll, pdList, en.印刷セル_コピー方向.下, 1)
		With cll2
			.width = printWidth - height
		End With


		cll2 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.左, 1)
		With cll2
			.width = 80
			.NoFrame = True
			.FontBold = False
			.TextAlignH = en.印刷セル_テキスト印刷位置.左
			.TextAlignV = en.印刷セル_テキスト印刷位置.中央
			.Text1 = "自宅"
			If 住居環境 = "自宅" Then
				.WithCircle = height2
			Else
				.WithCircle = 0
			End If
		End With

		cll4 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.右, 1)
		With cll4
			.Text1 = "・"
			.width = 40
		End With

		cll4 = cll4.CellCopy(cll4, pdList, en.印刷セル_コピー方向.右, 1)
		With cll4
			.Text1 = "借家"
			.width = 80
			If 住居環境 = "借家" Then
				.WithCircle = height2
			Else
				.WithCircle = 0
			End If
		End With

		'住居状況
		cll4 = cll4.CellCopy(cll4, pdList, en.印刷セル_コピー方向.右, 1)
		With cll4
			.Text1 = "・"
			.width = 40
		End With

		cll4 = cll4.CellCopy(cll4, pdList, en.印刷セル_コピー方向.右, 1)
		With cll4
			.Text1 = "一戸建て"
			.width = 160
			If 住居状況 = "一戸建て" Then
				.WithCircle = height2
			Else
				.WithCircle = 0

			End If

		End With

		cll4 = cll4.CellCopy(cll4, pdList, en.印刷セル_コピー方向.右, 1)
		With cll4
			.Text1 = "・"
			.width = 40
		End With

		cll4 = cll4.CellCopy(cll4, pdList, en.印刷セル_コピー方向.右, 1)
		With cll4
			.Text1 = "集合住宅"
			.width = 160
			If 住居状況 = "集合住宅" Then
				.WithCircle = height2
			Else
				.WithCircle = 0

			End If

		End With

		'自室の有無

		cll4 = cll4.CellCopy(cll4, pdList, en.印刷セル_コピー方向.右, 1)
		With cll4
			.Text1 = "・"
			.width = 40
		End With

		cll4 = cll4.CellCopy(cll4, pdList, en.印刷セル_コピー方向.右, 1)
		With cll4
			.Text1 = "自室の有無"
			.width = 200
			' The Boolean is printed as a circle on the 自室の有無 label. It is not printed as separate
			' yes and no options.
			If 自室の有無 Then
				.WithCircle = height2
			Else
				.WithCircle = 0
			End If
		End With


		cll4 = cll4.CellCopy(cll4, pdList, en.印刷セル_コピー方向.右, 1)
		With cll4
			.width = 240
			' The floor count is printed as stored inside the brackets. An empty value prints
			' blank brackets.
			If 階数 <> "" Then
				.Text1 = "（" & 階数 & "）" & "階"
			Else
				.Text1 = "（　　　）" & "階"
			End If

		End With

		cll4 = cll4.CellCopy(cll4, pdList, en.印刷セル_コピー方向.右, 1)
		With cll4
			.Text1 = "、"
			.width = 40
		End With


		cll4 = cll4.CellCopy(cll4, pdList, en.印刷セル_コピー方向.右, 1)
		With cll4
			.Text1 = "住宅改修の有無"
			.width = 200
			If 住宅改修の有無 Then
				.WithCircle = height2
			Else
				.WithCircle = 0

			End If
		End With

		'経済状況
		With cll
			.height = 150
			.width = height
			.Text1 = "経済状況"
		End With

		'まるめまとめ

		cll2 = cll.CellCopy(cll, pdList, en.印刷セル_コピー方向.右, 1)
		cll = cll.CellCopy(cll, pdList, en.印刷セル_コピー方向.下, 1)
		With cll2
			.width = printWidth - height
		End With


		cll2 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.左, 1)
		With cll2
			.width = 160
			.NoFrame = True
			.FontBold = False
			.TextAlignH = en.印刷セル_テキスト印刷位置.左
			.TextAlignV = en.印刷セル_テキスト印刷位置.中央
			.Text1 = "国民年金"
			If 国民年金 Then
				.WithCircle = height2
			Else
				.WithCircle = 0
			End If
		End With

		cll2 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.右, 1)
		With cll2
			.Text1 = "・"
			.width = 40
		End With

		cll2 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.右, 1)
		With cll2
			.width = 160
			.Text1 = "厚生年金"
			If 厚生年金 Then
				.WithCircle = height2
			Else
				.WithCircle = 0
			End If
		End With

		cll2 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.右, 1)
		With cll2
			.Text1 = "・"
			.width = 40
		End With

		cll2 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.右, 1)
		With cll2
			.width = 160
			.Text1 = "障害年金"
			If 障害年金 Then
				.WithCircle = height2
			Else
				.WithCircle = 0
			End If
		End With

		cll2 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.右, 1)
		With cll2
			.Text1 = "・"
			.width = 40
		End With

		cll2 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.右, 1)
		With cll2
			.width = 160
			.Text1 = "生活保護"
			If 生活保護 Then
				.WithCircle = height2
			Else
				.WithCircle = 0
			End If
		End With

		cll2 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.右, 1)
		With cll2
			.Text1 = ""
			.width = 40
		End With


		cll2 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.右, 1)
		With cll2
			.Text1 = "・・・"
			.width = 130
		End With


		cll2 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.右, 1)
		With cll2
			' The free-text economic note is printed in full in the last cell of the row, with no
			' wrapping.
			.Text1 = 経済状況_その他
		End With


		'■
		'来所者（相談者）
		With cll
			.height = 100
			.width = height
			.Text1 = "来所者"
			.Text2 = "（相談者）"
		End With

		cll2 = cll.CellCopy(cll, pdList, en.印刷セル_コピー方向.右, 1)
		With cll2
			.FontBold = False
			' 800 is the total width of the columns below it: 500 for the address plus 100 for the
			' 続 label plus 200 for the relationship.
			.width = 800
			.Text1 = m印刷処理.ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, 来所者_氏名, 0)
		End With

		cll = cll.CellCopy(cll, pdList, en.印刷セル_コピー方向.下, 1)
		With cll
			.height = 200
			.width = height
			.Text1 = "住　所"
			.Text2 = "連絡先"
		End With

		cll2 = cll.CellCopy(cll, pdList, en.印刷セル_コピー方向.右, 1)
		'居所住所
		With cll2
			.width = 500
		End With

		'居所住所結合
		stemp = m印刷処理.MakeSentence(m印刷処理.ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, "〒" & 来所者住所_郵便番号 & " " & 来所者住所_都道府県 & 来所者住所_市区町村 & 来所者_住所, 0), 12, vbCrLf, False)
		ReDim Preserve stemp(3)

		cll4 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.左, 1)
		With cll4
			.NoFrame = True
			.FontBold = False
			.width = 400
			.height = 50
			.Text1 = stemp(1)

		End With

		cll4 = cll4.CellCopy(cll4, pdList, en.印刷セル_コピー方向.下, 1)
		With cll4
			.Text1 = stemp(2)
		End With

		cll4 = cll4.CellCopy(cll4, pdList, en.印刷セル_コピー方向.下, 1)
		With cll4
			.Text1 = stemp(3)
		End With


		cll4 = cll4.CellCopy(cll4, pdList, en.印刷セル_コピー方向.下, 1)
		With cll4
			.Text1 = "電話　" & m印刷処理.ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, 来所者_TEL, 0)
		End With

		'続柄

		cll2 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.右, 1)
		With cll2
			.width = 100
			.TextAlignH = en.印刷セル_テキスト印刷位置.中央
			.TextAlignV = en.印刷セル_テキスト印刷位置.中央
			.Text1 = "続"
			.Text2 = ""
			.Text3 = "柄"
		End With

		' The relationship text wraps at 5 and is cut to three lines. It does not pass through the
		' suppression helper.
		stemp = m印刷処理.MakeSentence(来所者_続柄, 5, vbCrLf, False)
		ReDim Preserve stemp(3)

		cll2 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.右, 1)
		With cll2
			.width = 200
			.Text1 = ""
		End With

		cll2 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.左, 1)
		With cll2
			.FontBold = False
			.Text1 = stemp(1)
			.Text2 = stemp(2)
			.Text3 = stemp(3)

		End With


		'緊急連絡先
		cll = cll.CellCopy(cll, pdList, en.印刷セル_コピー方向.下, 1)
		With cll
			' 750 units hold the 50-unit header plus four 175-unit contact rows: 50 + 4 × 175 =
			' 750.
			.height = 50 * 15

			.width = height
			.Text1 = "緊急連絡先"
		End With

		'緊急1

		cll2 = cll.CellCopy(cll, pdList, en.印刷セル_コピー方向.右, 1)
		With cll2
			.height = 50
			.width = 250
			.Text1 = "氏名"
		End With

		Dim tArray(3) As String

		tArray(0) = 緊急1_氏名
		tArray(1) = 緊急2_氏名
		tArray(2) = 緊急3_氏名
		tArray(3) = 緊急4_氏名

		' One row is printed per emergency contact. The name wraps at 7 and is cut to three lines.
		' The first row hangs below the header, and each later row hangs below the one before it.
		For key = 0 To 3


			stemp = m印刷処理.MakeSentence(m印刷処理.ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, tArray(key), 0), 7, vbCrLf, False)
			ReDim Preserve stemp(3)

			If key = 0 Then
				cll4 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.下, 1)
				With cll4
					.height = 175
					.FontBold = False
					.Fontsize = 9
				End With
			Else
				cll4 = cll4.CellCopy(cll4, pdList, en.印刷セル_コピー方向.下, 1)
			End If

			With cll4
				.Text1 = stemp(1)
				.Text2 = stemp(2)
				.Text3 = stemp(3)
			End With
		Next

		cll2 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.右, 1)
		With cll2
			.width = 200
			.Text1 = "続柄"
		End With

		tArray(0) = 緊急1_続柄
		tArray(1) = 緊急2_続柄
		tArray(2) = 緊急3_続柄
		tArray(3) = 緊急4_続柄

		Dim stemp3(3) As String

		' After this assignment stemp3 refers to the same array as tArray, so the loop reads the
		' relationship values just stored there.
		stemp3 = tArray

		' Same row pattern as the names, with the relationship wrapped at 5 and not passed through
		' the suppression helper.
		For iii = 0 To 3

			stemp = m印刷処理.MakeSentence(stemp3(iii), 5, vbCrLf, False)
			ReDim Preserve stemp(3)

			If iii = 0 Then
				cll4 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.下, 1)
				With cll4
					.height = 175
					.FontBold = False
					.Fontsize = 9
				End With
			Else
				cll4 = cll4.CellCopy(cll4, pdList, en.印刷セル_コピー方向.下, 1)
			End If

			With cll4
				.Text1 = stemp(1)
				.Text2 = stemp(2)
				.Text3 = stemp(3)
			End With
		Next

		'住所

		cll2 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.右, 1)
		With cll2
			.width = 350
			.Text1 = "住所・連絡先"
		End With

		ReDim stemp(3)


		' Each contact's address is built from its postal code, prefecture, city and street, like
		' the other addresses. The four addresses are kept in stemp4 before stemp is reused for
		' the phone numbers.
		stemp(0) = "〒" & 緊急1住所_郵便番号 & " " & 緊急1住所_都道府県 & 緊急1住所_市区町村 & 緊急1_住所

		stemp(1) = "〒" & 緊急2住所_郵便番号 & " " & 緊急2住所_都道府県 & 緊急2住所_市区町村 & 緊急2_住所
		stemp(2) = "〒" & 緊急3住所_郵便番号 & " " & 緊急3住所_都道府県 & 緊急3住所_市区町村 & 緊急3_住所
		stemp(3) = "〒" & 緊急4住所_郵便番号 & " " & 緊急4住所_都道府県 & 緊急4住所_市区町村 & 緊急4_住所

		Dim stemp4(3) As String
		stemp4 = stemp

		ReDim stemp(3)

		stemp(0) = 緊急1_TEL
		stemp(1) = 緊急2_TEL
		stemp(2) = 緊急3_TEL
		stemp(3) = 緊急4_TEL

		Dim stemp5(3) As String
		stemp5 = stemp


		' Each 175-unit contact row is split into four frameless 44-unit lines: three lines of the
		' address wrapped at 10, then the phone number.
		For iv = 0 To 3

			stemp = m印刷処理.MakeSentence(m印刷処理.ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, stemp4(iv), 0), 10, vbCrLf, False)

			ReDim Preserve stemp(3)

			If iv = 0 Then
				cll4 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.下, 1)
				With cll4
					.height = 175
					.FontBold = False
					.Fontsize = 9

				End With
			Else
				cll4 = cll4.CellCopy(cll4, pdList, en.印刷セル_コピー方向.下, 1)
			End If

			cll3 = cll4.CellCopy(cll4, pdList, en.印刷セル_コピー方向.左, 1)
			With cll3
				.NoFrame = True
				.Text1 = stemp(1)
				.height = 44
			End With
			' The shorter CellCopy overload is used for the lines below the first one.
			cll3 = cll3.CellCopy(pdList, en.印刷セル_コピー方向.下)
			With cll3
				.Text1 = stemp(2)
			End With
			cll3 = cll3.CellCopy(pdList, en.印刷セル_コピー方向.下)
			With cll3
				.Text1 = stemp(3)
			End With

			cll3 = cll3.CellCopy(pdList, en.印刷セル_コピー方向.下)
			With cll3
				.Text1 = "電話　" & m印刷処理.ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, stemp5(iv), 0)
			End With
		Next

		''''|||||||||||||||||||||||||||||||||||||||||||||||||||||||||||||||||||||||||||||||
		cll = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.右, 1)
		With cll

			' The column moves up 300, the height of the 来所者 rows (100 + 200). With a height of
			' 1050 (300 + 750) it spans from the 来所者 row to the bottom of the contact block.
			.top = .top - 300
			.FontBold = True
			.Fontsize = 11
			.height = 1050
			.width = 70
			.Text1 = ""
		End With


		' 家族

		cll2 = cll.CellCopy(cll, pdList, en.印刷セル_コピー方向.左, 1)
		With cll2
			.NoFrame = True

			.Text1 = "家"
			.height = 100
		End With

		cll2 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.下, 1)
		cll2.Text1 = "族"
		cll2 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.下, 1)
		cll2.Text1 = "構"
		cll2 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.下, 1)
		cll2.Text1 = "成"


		cll2 = cll.CellCopy(cll, pdList, en.印刷セル_コピー方向.右, 1)
		With cll2
			' 870 is the 800 width of the contact columns plus the 70-unit vertical label, so the
			' family area fills the rest of the page width.
			.width = printWidth - (height + 870)
		End With

		'家族構成状況

		cll2 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.左, 1)
		With cll2
			.Text1 = "家族構成"
			.NoFrame = True
			.height = 50
			.width = CInt((printWidth - height) / 2)
		End With


		cll4 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.下, 1)

		cll2 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.下, 1)
		With cll2
			' The legend is indented 320 units inside the family area, in 7-point text.
			.left = .left + 320
			.Text1 = "◎=本人、○=女性、□=男性"
			.FontBold = False
			.Fontsize = 7
			.NoFrame = True
			.height = 25
			.width = 200
		End With

		cll2 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.下, 1)
		With cll2
			.Text1 = "●■=死亡、☆=キーパーソン"
		End With

		cll2 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.下, 1)
		With cll2
			.Text1 = "主介護者に「主」"
		End With

		cll2 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.下, 1)
		With cll2
			.Text1 = "副介護者に「副」"
		End With

		cll2 = cll2.CellCopy(cll2, pdList, en.印刷セル_コピー方向.下, 1)
		With cll2
			.Text1 = "（同居家族は○で囲む）"
		End With

		' The diagram is positioned 10 units below the last legend line and 100 units right of the
		' vertical family label's left edge.
		mBrivariaModule.PrintCell家族図(pdList, 家族図, cll2.top + 10, cll.left + 100, 7, 30)

		With cll4
			' Dropped 600 units so the family relationship text starts below the space used by the
			' diagram.
			.top = .top + 600
			.Text1 = "家族関係等の状況"
			.TextAlignH = en.印刷セル_テキスト印刷位置.左
		End With

		'レイアウト無視してごり押し展開（要望による一時的な対応）
		cll4 = cll4.CellCopy(cll4, pdList, en.印刷セル_コピー方向.下, 1)
		' The family relationship text wraps at 18 and is not resized. Every line from index 2 on
		' gets its own 35-unit cell, so long text keeps growing down the page.
		stemp = m印刷処理.MakeSentence(家族関係, 18, vbCrLf, False)

		With cll4
			.left = .left + 40
			.height = 35
			.NoFrame = True
			.Fontsize = 9
			.FontBold = False
			.Text1 = stemp(1)

		End With

		For key = 2 To stemp.Length - 1
			cll4 = cll4.CellCopy(cll4, pdList, en.印刷セル_コピー方向.下, 1)

			With cll4
				.Text1 = stemp(key)
			End With

		Next

		'フッダー
		cll = New c印刷_Cell
		pdList.Add(cll)

		With cll
			.FontName = "ＭＳ ゴシック"
			.Fontsize = 8
			.FontBold = True
			.NoFrame = True
			'２．利用者名
			.Text1 = "基本情報Ⅰ" & Space(2) & サービス計画_共通_印刷Cell.Get個人情報保護用_利用者名(FK_利用者) & " 様" & Space(2) & "No:" & 計画書番号
			.TextAlignH = en.印刷セル_テキスト印刷位置.右
			' The footer is a new cell at fixed coordinates, not a copy, so it stays in the same
			' place however far the rows above extend.
			.left = 1770

			.width = 0
			.top = 2730
			.height = 50
		End With


	End Sub


End Class
