''' <summary>
''' Holds one complaint-intake record and prints it as an intake sheet. A shared print routine
''' copies the public fields into a nested print-model class. The same routine also fills that model
''' from facility inquiry records, so both record kinds share one layout and differ only in their
''' heading texts. PrintData clears the shared page list in m印刷処理, has the routine append one page
''' of positioned cells, and then opens a portrait preview over all collected pages. Layout is built
''' by chaining CellCopy from earlier cells, so each cell's position depends on the cell it was
''' copied from.
''' </summary>
Public Class cデータ_苦情処理
	Inherits cデータ_基本

	Public 非表示 As Boolean
	Public 処理済 As Boolean
	Public 処理済_年月日 As Date
	Public 要回答 As Boolean

	''' <summary>
	''' Of these flags, the print layout reads only 種類_16, 種類_22 and 種類_52, and only in the 老健 or 特養
	''' editions, where they tick the 通所, ショート and 入所 boxes.
	''' </summary>
	Public 種類_11 As Boolean
	Public 種類_12 As Boolean
	Public 種類_13 As Boolean
	Public 種類_14 As Boolean
	Public 種類_15 As Boolean
	Public 種類_16 As Boolean
	Public 種類_17 As Boolean
	Public 種類_21 As Boolean
	Public 種類_22 As Boolean
	Public 種類_31 As Boolean
	Public 種類_32 As Boolean
	Public 種類_33 As Boolean
	Public 種類_51 As Boolean
	Public 種類_52 As Boolean
	Public 種類_71 As Boolean
	Public 種類_72 As Boolean
	Public 種類_73 As Boolean

	''' <summary>
	''' Held as text but converted with ToInt before the service-type name lookup during printing.
	''' </summary>
	Public 苦情対象サービス種類 As String
	''' <summary>
	''' Printing ticks a box only on an exact match with 電話, 来所 or その他, so any other value leaves
	''' all three boxes empty.
	''' </summary>
	Public 連絡区分 As String
	Public 問合せ_区分 As String
	Public 問合せ_内容 As String
	Public 受付_日付 As Date
	Public 受付_時刻 As Date
	Public 受付_担当者ID As String
	Public 受付_担当者カナ As String
	Public 受付_担当者名 As String
	Public 本人_フリガナ As String
	Public FK_利用者 As String
	Public 本人_氏名 As String
	''' <summary>
	''' Only the first character is compared with 男 or 女 when printing, so a longer value still
	''' circles correctly if it starts with one of them.
	''' </summary>
	Public 本人_性別 As String
	Public 本人_TEL As String
	Public 本人_携帯 As String
	''' <summary>
	''' Printing circles 事業対象者, 要支援１ and 要支援２ only on an exact match with those full-width strings,
	''' but circles 要介護 levels by substring search.
	''' </summary>
	Public 本人_要介護度 As String
	Public 本人_生年月日 As Date
	Public 本人_郵便番号 As String
	Public 本人_都道府県 As String
	Public 本人_市区町村 As String
	Public 本人_住所 As String
	''' <summary>
	''' When True, printing appends the heading-dependent cohabitation label after the postal code
	''' of the person's address.
	''' </summary>
	Public 申立者と同居 As Boolean
	Public 相談者_フリガナ As String
	Public 相談者_氏名 As String
	Public 相談者_性別 As String
	Public 相談者_TEL As String
	Public 相談者_携帯 As String
	Public 相談者_本人との関係 As String
	Public 相談者_郵便番号 As String
	Public 相談者_都道府県 As String
	Public 相談者_市区町村 As String
	Public 相談者_住所 As String

	Public Overrides Function GetDataClassType() As Type
		Return Me.GetType
	End Function
	Sub New()
		' The parameterless form passes no item list and fixes the table name that the print
		' routine later switches on.
		Me.New(Nothing, "Z_日常業務_苦情処理")
	End Sub
	Sub New(ByVal itemList As List(Of cItemData), ByVal tblName As String)
		MyBase.New(itemList, tblName)
		' Runs after the base constructor, so the base state set up from itemList and tblName
		' already exists when FK_利用者 is passed in.
		Me.ModifyList("FK_利用者")
	End Sub
	Public Function Clone() As cデータ_苦情処理
		Dim ret As New cデータ_苦情処理
		' MemberwiseClone gives a shallow copy, so all fields, including the strings and dates,
		' are carried over without running the constructors.
		ret = DirectCast(Me.MemberwiseClone, cデータ_苦情処理)
		' The two base-class values are then set on the copy directly from this instance.
		ret.更新キー = Me.更新キー
		ret.最終更新日 = Me.最終更新日
		Return ret
	End Function
	Public Overrides Function PrintData(Optional defaultTblName As String = "", Optional defaultUniqueKey As String = "") As Boolean
		Dim pv As New c印刷プレビュー(FCLib.en.印刷_方向.縦, "苦情受付票")
		' The page list is shared module state, so it must be replaced before the layout routine
		' appends to it, or pages from an earlier print would show up again.
		m印刷処理.PrintDataListOfList = New List(Of List(Of c印刷_Cell))
		Print問い合わせ_苦情受付票(Me)
		' Shows pages 0 through Count−1. The routine adds exactly one page, so this is a
		' single-page preview.
		pv.Show(0, m印刷処理.PrintDataListOfList.Count - 1)
	End Function
	Public Shared Sub Print問い合わせ_苦情受付票(pd As cデータ_基本)
		' Never assigned, so it stays at the Integer default of 0 and the left column starts at
		' the page's left edge.
		Dim left_margin As Integer
		'
		Dim md As New c印刷用_苦情_問い合わせ
		' The model is chosen by table name, and the runtime type is also checked. If neither case
		' matches, md keeps default values (Nothing strings, zero dates, False flags) and an
		' empty-valued sheet is still laid out.
		Select Case pd.SQL_TblName
			Case FCLib.mV4_Ado.TBL_施設_問合せ
				If TypeOf pd Is cデータ_施設利用管理_問合せ Then
					With DirectCast(pd, cデータ_施設利用管理_問合せ)

						' Inquiry records get inquiry headings. The person block's cohabitation
						' text reads as living with the consultant.
						md.タイトル = "相談受付票（問い合わせ）"
						md.タイトル対象者 = "相談者情報"
						md.タイトル内容 = "問い合わせ内容"
						md.同居内容 = "相談者と同居"
						md.非表示 = .非表示
						md.処理済 = .処理済
						md.処理済_年月日 = .処理済_年月日
						md.要回答 = .要回答
						md.種類_11 = .種類_11
						md.種類_12 = .種類_12
						md.種類_13 = .種類_13
						md.種類_14 = .種類_14
						md.種類_15 = .種類_15
						md.種類_16 = .種類_16
						md.種類_17 = .種類_17
						md.種類_21 = .種類_21
						md.種類_22 = .種類_22
						md.種類_31 = .種類_31
						md.種類_32 = .種類_32
						md.種類_33 = .種類_33
						md.種類_51 = .種類_51
						md.種類_52 = .種類_52
						md.種類_71 = .種類_71
						md.種類_72 = .種類_72
						md.種類_73 = .種類_73
						' The stored code is parsed to an integer and turned into a numbered
						' service-type name. The non-老健/特養 branch later strips or replaces this
						' name.
						md.苦情対象サービス種類 = c請求_基本.Getサービス種類名称(FCLib.fc.ToInt(.苦情対象サービス種類, False), en.Getサービス種類名称_オプション.番号つき, False)
						md.連絡区分 = .連絡区分
						md.問合せ_区分 = .問合せ_区分
						md.問合せ_内容 = .問合せ_内容
						md.受付_日付 = .受付_日付
						md.受付_時刻 = .受付_時刻
						md.受付_担当者ID = .受付_担当者ID
						md.受付_担当者カナ = .受付_担当者カナ
						md.受付_担当者名 = .受付_担当者名
						md.本人_フリガナ = .本人_フリガナ
						md.FK_利用者 = .FK_利用者
						md.本人_氏名 = .本人_氏名
						md.本人_性別 = .本人_性別
						md.本人_TEL = .本人_TEL
						md.本人_携帯 = .本人_携帯
						md.本人_要介護度 = .本人_要介護度
						md.本人_生年月日 = .本人_生年月日
						md.本人_郵便番号 = .本人_郵便番号
						md.本人_都道府県 = .本人_都道府県
						md.本人_市区町村 = .本人_市区町村
						md.本人_住所 = .本人_住所
						md.申立者と同居 = .申立者と同居
						md.相談者_フリガナ = .相談者_フリガナ
						md.相談者_氏名 = .相談者_氏名
						md.相談者_性別 = .相談者_性別
						md.相談者_TEL = .相談者_TEL
						md.相談者_携帯 = .相談者_携帯
						md.相談者_本人との関係 = .相談者_本人との関係
						md.相談者_郵便番号 = .相談者_郵便番号
						md.相談者_都道府県 = .相談者_都道府県
						md.相談者_市区町村 = .相談者_市区町村
						md.相談者_住所 = .相談者_住所

					End With
				End If
			Case "Z_日常業務_苦情処理"
				If TypeOf pd Is cデータ_苦情処理 Then
					With DirectCast(pd, cデータ_苦情処理)
						' Complaint records get the 申立 headings in place of the inquiry ones. All
						' data fields are copied the same way as in the inquiry branch.
						md.タイトル = "申立受付票"
						md.タイトル対象者 = "申立者情報"
						md.タイトル内容 = "申立内容"
						md.同居内容 = "申立者と同居"
						md.非表示 = .非表示
						md.処理済 = .処理済
						md.処理済_年月日 = .処理済_年月日
						md.要回答 = .要回答
						md.種類_11 = .種類_11
						md.種類_12 = .種類_12
						md.種類_13 = .種類_13
						md.種類_14 = .種類_14
						md.種類_15 = .種類_15
						md.種類_16 = .種類_16
						md.種類_17 = .種類_17
						md.種類_21 = .種類_21
						md.種類_22 = .種類_22
						md.種類_31 = .種類_31
						md.種類_32 = .種類_32
						md.種類_33 = .種類_33
						md.種類_51 = .種類_51
						md.種類_52 = .種類_52
						md.種類_71 = .種類_71
						md.種類_72 = .種類_72
						md.種類_73 = .種類_73
						md.連絡区分 = .連絡区分
						md.問合せ_区分 = .問合せ_区分
						md.問合せ_内容 = .問合せ_内容
						md.受付_日付 = .受付_日付
						md.受付_時刻 = .受付_時刻
						md.受付_担当者ID = .受付_担当者ID
						md.受付_担当者カナ = .受付_担当者カナ
						md.受付_担当者名 = .受付_担当者名
						md.本人_フリガナ = .本人_フリガナ
						md.FK_利用者 = .FK_利用者
						md.本人_氏名 = .本人_氏名
						md.本人_性別 = .本人_性別
						md.本人_TEL = .本人_TEL
						md.本人_携帯 = .本人_携帯
						md.本人_要介護度 = .本人_要介護度
						md.本人_生年月日 = .本人_生年月日
						md.本人_郵便番号 = .本人_郵便番号
						md.本人_都道府県 = .本人_都道府県
						md.本人_市区町村 = .本人_市区町村
						md.本人_住所 = .本人_住所
						md.申立者と同居 = .申立者と同居
						md.苦情対象サービス種類 = c請求_基本.Getサービス種類名称(FCLib.fc.ToInt(.苦情対象サービス種類, False), en.Getサービス種類名称_オプション.番号つき, False)
						md.相談者_フリガナ = .相談者_フリガナ
						md.相談者_氏名 = .相談者_氏名
						md.相談者_性別 = .相談者_性別
						md.相談者_TEL = .相談者_TEL
						md.相談者_携帯 = .相談者_携帯
						md.相談者_本人との関係 = .相談者_本人との関係
						md.相談者_郵便番号 = .相談者_郵便番号
						md.相談者_都道府県 = .相談者_都道府県
						md.相談者_市区町村 = .相談者_市区町村
						md.相談者_住所 = .相談者_住所
					End With
				End If
		End Select

		Dim cm_sub As New c印刷_Cell
		Dim cm_base As New c印刷_Cell
		Dim cm_hand As New c印刷_Cell
		Dim cm As c印刷_Cell
		Dim kaigo_project As c印刷_Cell
		Dim list As List(Of c印刷_Cell)
		Dim sl As String()
		Dim tbl As String()
		Dim hand_list As String()
		list = New List(Of c印刷_Cell)
		ReDim sl(0)
		Dim i As Integer
		' Vertical start of the whole sheet. Every later cell is placed relative to the title cell
		' that uses this top.
		Dim last_top As Integer = 100

		cm = New c印刷_Cell
		' Only this first cell is added explicitly. Every later cell comes from CellCopy, which is
		' passed list.
		list.Add(cm)
		With cm
			.FontName = "ＭＳ ゴシック"
			.Fontsize = 12
			.NoFrame = True
			.Text1 = "■" & md.タイトル
			.TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
			.left = left_margin
			.top = last_top
			.height = 60
			.width = m印刷処理.PrintableSize.Width
		End With

		cm = cm.CellCopy(cm, list, FCLib.en.印刷セル_コピー方向.下, 1)
		With cm
			.NoFrame = False
			.Fontsize = 10
			.Text1 = "受付日時"
			.height = 130
			.width = 300
			.TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
		End With

		' A same-position copy widened to the full printable width with FrameBold 5 draws a bold
		' frame around the whole row. The same pattern outlines each later section.
		kaigo_project = cm.CellCopy(cm, list, FCLib.en.印刷セル_コピー方向.同位置, 1)
		With kaigo_project
			.FrameBold = 5
			.width = m印刷処理.PrintableSize.Width
		End With

		cm_base = cm.CellCopy(cm, list, FCLib.en.印刷セル_コピー方向.右, 1)
		With cm_base
			.Text1 = ""
			.width = 920
		End With

		' Overlaid frameless on the blank 920-wide value cell so the date and time sit inside it
		' as two text pieces.
		cm_sub = cm_base.CellCopy(cm_base, list, FCLib.en.印刷セル_コピー方向.同位置, 1)
		With cm_sub
			.NoFrame = True
			If FCLib.mAdo.isNullDate(md.受付_日付) Then
				' A null date prints a blank era-date template, so the field can be filled in by
				' hand.
				.Text1 = "　　　年　月　日（　）"
			Else
				.Text1 = FCLib.fc.d日付関係.和暦YMD(md.受付_日付, False) & FCLib.fc.d日付関係.曜日_カッコつき1文字(md.受付_日付)
			End If
			.TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
			.width = 400
		End With

		cm_sub = cm_sub.CellCopy(cm_sub, list, FCLib.en.印刷セル_コピー方向.右, 1)
		With cm_sub
			.Text1 = FCLib.fc.d日付関係.時間HM(md.受付_時刻, False)
			.width = 300
		End With

		cm_base = cm_base.CellCopy(cm_base, list, FCLib.en.印刷セル_コピー方向.右, 1)
		With cm_base
			.TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
			.Text1 = "受付担当"
			.width = 200
		End With

		cm_base = cm_base.CellCopy(cm_base, list, FCLib.en.印刷セル_コピー方向.右, 1)
		With cm_base
			.TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
			' The name is looked up by staff ID rather than taken from the stored 受付_担当者名, so the
			' printed name follows the current staff data.
			.Text1 = mCashManager.Get職員情報(md.受付_担当者ID).氏名
			' Width = printable width − left makes the last cell in the row reach the right edge.
			' The same expression closes each later row.
			.width = m印刷処理.PrintableSize.Width - .left
		End With
		cm = cm.CellCopy(cm, list, FCLib.en.印刷セル_コピー方向.下, 1)
		With cm
			.Text1 = "連絡区分"
		End With
		' Keeps the 連絡区分 label cell. cm moves right to the service-type label next, and the
		' applicant section must start below this left-column cell instead.
		cm_hand = cm

		kaigo_project = cm.CellCopy(cm, list, FCLib.en.印刷セル_コピー方向.同位置, 1)
		With kaigo_project
			.FrameBold = 5
			.width = m印刷処理.PrintableSize.Width
		End With

		cm_base = cm.CellCopy(cm, list, FCLib.en.印刷セル_コピー方向.右, 1)
		With cm_base
			.width = m印刷処理.PrintableSize.Width - .left
		End With

		hand_list = {"電話", "来所", "その他"}
		' Three 150-wide frameless cells laid out left to right. The first overlays the value cell
		' and the others are chained rightward from it.
		For i = 0 To 2
			If i = 0 Then
				cm_sub = cm_base.CellCopy(cm_base, list, FCLib.en.印刷セル_コピー方向.同位置, 1)
			Else
				cm_sub = cm_sub.CellCopy(cm_sub, list, FCLib.en.印刷セル_コピー方向.右, 1)
			End If

			With cm_sub
				.NoFrame = True
				.TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
				.width = 150
				.Text1 = hand_list(i)
				If hand_list(i) = md.連絡区分 Then
					.Text1 = "■" & .Text1
				Else
					.Text1 = "□" & .Text1
				End If
			End With
		Next

		' Both edition checks are always evaluated because Or does not short-circuit. Either
		' edition prints service-type checkboxes in place of the name text.
		If FCLib.fc.Is老健版 Or FCLib.fc.Is特養版 Then
			cm = cm.CellCopy(cm, list, FCLib.en.印刷セル_コピー方向.右, 1)
			With cm
				' The last contact box is 150 wide, so starting 200 past its left edge leaves a
				' 50-unit gap before the service-type label.
				.left = cm_sub.left + 200
				.Text1 = "サービス種類"
			End With

			cm_base = cm.CellCopy(cm, list, FCLib.en.印刷セル_コピー方向.右, 1)
			With cm_base
				.width = m印刷処理.PrintableSize.Width - .left
			End With


			hand_list = {"通所", "ショート", "入所"}
			For i = 0 To 2
				If i = 0 Then
					cm_sub = cm_base.CellCopy(cm_base, list, FCLib.en.印刷セル_コピー方向.同位置, 1)
				Else
					cm_sub = cm_sub.CellCopy(cm_sub, list, FCLib.en.印刷セル_コピー方向.右, 1)
				End If

				With cm_sub
					.NoFrame = True
					.TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
					.width = 250
					.Text1 = hand_list(i)
					' Each box index is paired with one flag: 0 with 種類_16, 1 with 種類_22 and 2
					' with 種類_52.
					If (i = 0 And md.種類_16 = True) Or (i = 1 And md.種類_22 = True) Or (i = 2 And md.種類_52 = True) Then
						.Text1 = "■" & .Text1
					Else
						.Text1 = "□" & .Text1
					End If
				End With
			Next
		Else
			cm = cm.CellCopy(cm, list, FCLib.en.印刷セル_コピー方向.右, 1)
			With cm
				.left = cm_sub.left + 200
				.Text1 = "サービス種類"
			End With

			cm = cm.CellCopy(cm, list, FCLib.en.印刷セル_コピー方向.右, 1)
			With cm
				.NoFrame = True
				' Val reads the leading number of the numbered name. If it is 9, その他 is printed.
				' Otherwise Mid from position 4 drops the first three characters and prints the
				' rest.
				If Val(md.苦情対象サービス種類) = 9 Then
					.Text1 = "その他"
				Else
					.Text1 = Mid(md.苦情対象サービス種類, 4)
				End If
				.TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
			End With
		End If


		' The source is cm_hand, not cm, so the new section goes below the 連絡区分 label even though
		' cm was moved right to the service-type label.
		cm = cm.CellCopy(cm_hand, list, FCLib.en.印刷セル_コピー方向.下, 1)
		With cm
			.width = 100
			' The section height of 480 is the 280-high name row plus the 200-high address row
			' below it.
			.height = 480
		End With

		kaigo_project = cm.CellCopy(cm, list, FCLib.en.印刷セル_コピー方向.同位置, 1)
		With kaigo_project
			.FrameBold = 5
		End With

		kaigo_project = kaigo_project.CellCopy(kaigo_project, list, FCLib.en.印刷セル_コピー方向.右, 1)
		With kaigo_project
			.width = m印刷処理.PrintableSize.Width - .left
		End With

		' Splitting the heading with width 1 gives one character per line. The loop stacks them 35
		' high to print the label vertically, starting 150 below the section top.
		tbl = m印刷処理.MakeSentence(md.タイトル対象者, 1, vbCrLf, False)
		For i = 0 To tbl.Length - 1
			If i = 0 Then
				cm_sub = cm.CellCopy(cm, list, FCLib.en.印刷セル_コピー方向.同位置, 1)
				cm_sub.top += 150
			Else
				cm_sub = cm_sub.CellCopy(cm_sub, list, FCLib.en.印刷セル_コピー方向.下, 1)
			End If
			cm_sub.height = 35
			cm_sub.NoFrame = True
			cm_sub.Text1 = tbl(i)
		Next


		cm_base = cm.CellCopy(cm, list, FCLib.en.印刷セル_コピー方向.右, 1)
		With cm_base
			.width = 200
			.height = 280
			.Text1 = "フリガナ"
			.Text2 = "氏名"
		End With

		cm_base = cm_base.CellCopy(cm_base, list, FCLib.en.印刷セル_コピー方向.右, 1)
		With cm_base
			.Text1 = md.相談者_フリガナ
			.height = 70
			.width = 770
		End With

		cm_hand = cm_base.CellCopy(cm_base, list, FCLib.en.印刷セル_コピー方向.下, 1)
		With cm_hand
			.height = 210
			.Text1 = md.相談者_氏名
			.Fontsize = 14
		End With

		cm_base = cm_base.CellCopy(cm_base, list, FCLib.en.印刷セル_コピー方向.右, 1)
		With cm_base
			.height = 280
			.width = 70
		End With

		' Blank rows pad the vertical gender column. The row whose text equals the first character
		' of 相談者_性別 gets a circle of size 25.
		tbl = {"　", "男", "　", "女", "　"}
		For i = 0 To 4
			If i = 0 Then
				cm_sub = cm_base.CellCopy(cm_base, list, FCLib.en.印刷セル_コピー方向.同位置, 1)
				cm_sub.top += 45
			Else
				cm_sub = cm_sub.CellCopy(cm_sub, list, FCLib.en.印刷セル_コピー方向.下, 1)
			End If
			With cm_sub
				.height = 35
				.NoFrame = True
				.Text1 = tbl(i)
				If .Text1 = Mid(md.相談者_性別, 1, 1) Then
					.WithCircle = 25
				End If
			End With
		Next

		cm_base = cm_base.CellCopy(cm_base, list, FCLib.en.印刷セル_コピー方向.右, 1)
		With cm_base
			.width = 100
		End With

		tbl = {"本", "人", "と", "の", "関", "係"}
		For i = 0 To 5
			If i = 0 Then
				cm_sub = cm_base.CellCopy(cm_base, list, FCLib.en.印刷セル_コピー方向.同位置, 1)
				' Six 35-high characters fill 210 of the 280-high row. Starting 40 down leaves
				' them ending at 250.
				cm_sub.top += 40
			Else
				cm_sub = cm_sub.CellCopy(cm_sub, list, FCLib.en.印刷セル_コピー方向.下, 1)
			End If
			cm_sub.height = 35
			cm_sub.NoFrame = True
			cm_sub.Text1 = tbl(i)
		Next

		cm_base = cm_base.CellCopy(cm_base, list, FCLib.en.印刷セル_コピー方向.右, 1)
		With cm_base
			.Fontsize = 14
			.Text1 = md.相談者_本人との関係
			.width = m印刷処理.PrintableSize.Width - .left
		End With

		cm_base = cm.CellCopy(cm, list, FCLib.en.印刷セル_コピー方向.右, 1)
		With cm_base
			' Moves the address row below the 280-high name row, inside the 480-high section.
			.top += 280
			.height = 200
			.width = 200
			.Text1 = "住所"
		End With

		cm_base = cm_base.CellCopy(cm_base, list, FCLib.en.印刷セル_コピー方向.右, 1)
		With cm_base
			.width = 840
		End With

		' Wraps at 25 characters per line, with the postal code on its own first line before the
		' prefecture, city and street text.
		sl = m印刷処理.MakeSentence("〒" & md.相談者_郵便番号 & ControlChars.NewLine & md.相談者_都道府県 & md.相談者_市区町村 & md.相談者_住所, 25, ControlChars.NewLine, False)
		' Resizes to indexes 0..4 so sl(1)..sl(4) always exist. Short text leaves Nothing entries,
		' extra lines are dropped, and index 0 is never printed.
		ReDim Preserve sl(4)

		' Four 50-high lines exactly fill the 200-high address row.
		For i = 1 To 4
			If i = 1 Then
				cm_sub = cm_base.CellCopy(cm_base, list, FCLib.en.印刷セル_コピー方向.同位置, 1)
			Else
				cm_sub = cm_sub.CellCopy(cm_sub, list, FCLib.en.印刷セル_コピー方向.下, 1)
			End If
			cm_sub.TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
			cm_sub.height = 50
			cm_sub.NoFrame = True
			cm_sub.Text1 = sl(i)
		Next

		cm_base = cm_base.CellCopy(cm_base, list, FCLib.en.印刷セル_コピー方向.右, 1)
		With cm_base
			.width = 100
		End With

		tbl = {"連", "絡", "先"}
		For i = 0 To 2
			If i = 0 Then
				cm_sub = cm_base.CellCopy(cm_base, list, FCLib.en.印刷セル_コピー方向.同位置, 1)
				cm_sub.top += 40
			Else
				cm_sub = cm_sub.CellCopy(cm_sub, list, FCLib.en.印刷セル_コピー方向.下, 1)
			End If
			cm_sub.height = 35
			cm_sub.NoFrame = True
			cm_sub.Text1 = tbl(i)
		Next

		cm_base = cm_base.CellCopy(cm_base, list, FCLib.en.印刷セル_コピー方向.右, 1)
		With cm_base
			.Fontsize = 12
			.TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
			.Text1 = "（電話）" & md.相談者_TEL
			.Text2 = "（携帯）" & md.相談者_携帯
			.width = m印刷処理.PrintableSize.Width - .left
		End With

		cm = cm.CellCopy(cm, list, FCLib.en.印刷セル_コピー方向.下, 1)
		With cm
			.width = 100
			' 580 = 280 for the name row + 200 for the address row + 100 for the 要介護度 row, which
			' all sit inside this section.
			.height = 580
		End With

		kaigo_project = cm.CellCopy(cm, list, FCLib.en.印刷セル_コピー方向.同位置, 1)
		With kaigo_project
			.FrameBold = 5
		End With

		kaigo_project = kaigo_project.CellCopy(kaigo_project, list, FCLib.en.印刷セル_コピー方向.右, 1)
		With kaigo_project
			.width = m印刷処理.PrintableSize.Width - .left
		End With

		tbl = {"本", "人", "情", "報"}
		For i = 0 To 3
			If i = 0 Then
				cm_sub = cm.CellCopy(cm, list, FCLib.en.印刷セル_コピー方向.同位置, 1)
				cm_sub.top += 200
			Else
				cm_sub = cm_sub.CellCopy(cm_sub, list, FCLib.en.印刷セル_コピー方向.下, 1)
			End If
			cm_sub.height = 35
			cm_sub.NoFrame = True
			cm_sub.Text1 = tbl(i)
		Next

		cm_base = cm.CellCopy(cm, list, FCLib.en.印刷セル_コピー方向.右, 1)
		With cm_base
			.width = 200
			.height = 280
			.Text1 = "フリガナ"
			.Text2 = "氏名"
		End With

		cm_base = cm_base.CellCopy(cm_base, list, FCLib.en.印刷セル_コピー方向.右, 1)
		With cm_base
			.Text1 = md.本人_フリガナ
			.height = 70
			.width = 770
		End With

		cm_hand = cm_base.CellCopy(cm_base, list, FCLib.en.印刷セル_コピー方向.下, 1)
		With cm_hand
			.height = 210
			.Text1 = md.本人_氏名
			.Fontsize = 14
		End With

		cm_base = cm_base.CellCopy(cm_base, list, FCLib.en.印刷セル_コピー方向.右, 1)
		With cm_base
			.height = 280
			.width = 70
		End With

		tbl = {"　", "男", "　", "女", "　"}
		For i = 0 To 4
			If i = 0 Then
				cm_sub = cm_base.CellCopy(cm_base, list, FCLib.en.印刷セル_コピー方向.同位置, 1)
				cm_sub.top += 45
			Else
				cm_sub = cm_sub.CellCopy(cm_sub, list, FCLib.en.印刷セル_コピー方向.下, 1)
			End If
			With cm_sub
				.height = 35
				.NoFrame = True
				.Text1 = tbl(i)
				If .Text1 = Mid(md.本人_性別, 1, 1) Then
					.WithCircle = 25
				End If
			End With
		Next

		cm_base = cm_base.CellCopy(cm_base, list, FCLib.en.印刷セル_コピー方向.右, 1)
		With cm_base
			.width = 100
		End With

		tbl = {"生", "年", "月", "日"}
		For i = 0 To 3
			If i = 0 Then
				cm_sub = cm_base.CellCopy(cm_base, list, FCLib.en.印刷セル_コピー方向.同位置, 1)
				cm_sub.top += 80
			Else
				cm_sub = cm_sub.CellCopy(cm_sub, list, FCLib.en.印刷セル_コピー方向.下, 1)
			End If
			cm_sub.height = 35
			cm_sub.NoFrame = True
			cm_sub.Text1 = tbl(i)
		Next

		cm_base = cm_base.CellCopy(cm_base, list, FCLib.en.印刷セル_コピー方向.右, 1)
		With cm_base
			.Fontsize = 14
			' A null birth date prints nothing, not the handwriting template used for the
			' reception date.
			If FCLib.mAdo.isNullDate(md.本人_生年月日) Then
				.Text1 = ""
			Else
				.Text1 = FCLib.fc.d日付関係.和暦YMD(md.本人_生年月日, False)
			End If
			.width = m印刷処理.PrintableSize.Width - .left
		End With


		cm_base = cm.CellCopy(cm, list, FCLib.en.印刷セル_コピー方向.右, 1)
		With cm_base
			.top += 280
			.height = 200
			.width = 200
			.Text1 = "住所"
		End With

		cm_base = cm_base.CellCopy(cm_base, list, FCLib.en.印刷セル_コピー方向.右, 1)
		With cm_base
			.width = 840
		End With

		Dim same_str As String = ""
		If md.申立者と同居 = True Then
			same_str = md.同居内容
		End If
		' When cohabitation is flagged, the heading-dependent label follows the postal code on the
		' first wrapped line.
		sl = m印刷処理.MakeSentence("〒" & md.本人_郵便番号 & "  " & same_str & ControlChars.NewLine & md.本人_都道府県 & md.本人_市区町村 & md.本人_住所, 25, ControlChars.NewLine, False)
		ReDim Preserve sl(4)

		For i = 1 To 4
			If i = 1 Then
				cm_sub = cm_base.CellCopy(cm_base, list, FCLib.en.印刷セル_コピー方向.同位置, 1)
			Else
				cm_sub = cm_sub.CellCopy(cm_sub, list, FCLib.en.印刷セル_コピー方向.下, 1)
			End If
			cm_sub.TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
			cm_sub.height = 50
			cm_sub.NoFrame = True
			cm_sub.Text1 = sl(i)
		Next

		cm_base = cm_base.CellCopy(cm_base, list, FCLib.en.印刷セル_コピー方向.右, 1)
		With cm_base
			.width = 100
		End With

		tbl = {"連", "絡", "先"}
		For i = 0 To 2
			If i = 0 Then
				cm_sub = cm_base.CellCopy(cm_base, list, FCLib.en.印刷セル_コピー方向.同位置, 1)
				cm_sub.top += 40
			Else
				cm_sub = cm_sub.CellCopy(cm_sub, list, FCLib.en.印刷セル_コピー方向.下, 1)
			End If
			cm_sub.height = 35
			cm_sub.NoFrame = True
			cm_sub.Text1 = tbl(i)
		Next

		cm_base = cm_base.CellCopy(cm_base, list, FCLib.en.印刷セル_コピー方向.右, 1)
		With cm_base
			.Fontsize = 12
			.TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
			.Text1 = "（電話）" & md.本人_TEL
			.Text2 = "（携帯）" & md.本人_携帯
			.width = m印刷処理.PrintableSize.Width - .left
		End With


		cm_base = cm.CellCopy(cm, list, FCLib.en.印刷セル_コピー方向.右, 1)
		With cm_base
			' Placed 480 below the section top, under the name and address rows, filling the last
			' 100 of the 580 height.
			.top += 480
			.height = 100
			.width = 200
			.Text1 = "要介護度"
		End With

		cm_base = cm_base.CellCopy(cm_base, list, FCLib.en.印刷セル_コピー方向.右, 1)
		With cm_base
			.width = m印刷処理.PrintableSize.Width - .left
		End With

		cm_sub = cm_base.CellCopy(cm_base, list, FCLib.en.印刷セル_コピー方向.同位置, 1)
		With cm_sub
			' Exact string match, so a value with other wording or half-width digits leaves the
			' option uncircled.
			If md.本人_要介護度 = "事業対象者" Then
				.WithCircle = 25
			End If
			.NoFrame = True
			.Text1 = "事業対象者"
			.width = 190
			.TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
		End With

		cm_sub = cm_sub.CellCopy(cm_sub, list, FCLib.en.印刷セル_コピー方向.右, 1)
		With cm_sub
			.NoFrame = True
			.Text1 = "要支援"
			.width = 150
			.TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
		End With

		cm_sub = cm_sub.CellCopy(cm_sub, list, FCLib.en.印刷セル_コピー方向.右, 1)
		With cm_sub
			If md.本人_要介護度 = "要支援１" Then
				.WithCircle = 25
			End If
			.Text1 = "１"
			.width = 40
		End With

		cm_sub = cm_sub.CellCopy(cm_sub, list, FCLib.en.印刷セル_コピー方向.右, 1)
		With cm_sub
			.Text1 = "・"
		End With

		cm_sub = cm_sub.CellCopy(cm_sub, list, FCLib.en.印刷セル_コピー方向.右, 1)
		With cm_sub
			If md.本人_要介護度 = "要支援２" Then
				.WithCircle = 25
			End If
			.Text1 = "２"
		End With

		cm_sub = cm_sub.CellCopy(cm_sub, list, FCLib.en.印刷セル_コピー方向.右, 1)
		With cm_sub
			.Text1 = "要介護"
			.width = 150
			.TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
		End With

		tbl = {"１", "・", "２", "・", "３", "・", "４", "・", "５"}
		For i = 0 To 8
			cm_sub = cm_sub.CellCopy(cm_sub, list, FCLib.en.印刷セル_コピー方向.右, 1)
			With cm_sub
				.Text1 = tbl(i)
				' Substring search pairs each digit cell with 要介護 plus that digit. For example
				' 要介護３ circles the cell at index 4, "３". The "・" separators are tested the same
				' way.
				If InStr(md.本人_要介護度, "要介護" & .Text1) > 0 Then
					.WithCircle = 25
				End If
				.width = 40
			End With
		Next
		' The 区分 row gets no bold outer frame, unlike the sections around it.
		cm = cm.CellCopy(cm, list, FCLib.en.印刷セル_コピー方向.下, 1)
		With cm
			.Text1 = "区分"
			.height = 80
		End With

		kaigo_project = cm.CellCopy(cm, list, FCLib.en.印刷セル_コピー方向.右, 1)
		With kaigo_project
			.Text1 = md.問合せ_区分
			.TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
			.width = m印刷処理.PrintableSize.Width - .left
		End With

		cm = cm.CellCopy(cm, list, FCLib.en.印刷セル_コピー方向.下, 1)
		With cm
			.height = 700
		End With

		kaigo_project = cm.CellCopy(cm, list, FCLib.en.印刷セル_コピー方向.同位置, 1)
		With kaigo_project
			.FrameBold = 5
		End With
		kaigo_project = kaigo_project.CellCopy(kaigo_project, list, FCLib.en.印刷セル_コピー方向.右, 1)
		With kaigo_project
			.width = m印刷処理.PrintableSize.Width - .left
		End With

		' The content heading is stacked one character per line, in the same way as the applicant
		' heading, starting 200 below the section top.
		tbl = m印刷処理.MakeSentence(md.タイトル内容, 1, vbCrLf, False)

		For i = 0 To tbl.Length - 1
			If i = 0 Then
				cm_sub = cm.CellCopy(cm, list, FCLib.en.印刷セル_コピー方向.同位置, 1)
				cm_sub.top += 200
			Else
				cm_sub = cm_sub.CellCopy(cm_sub, list, FCLib.en.印刷セル_コピー方向.下, 1)
			End If
			cm_sub.height = 35
			cm_sub.NoFrame = True
			cm_sub.Text1 = tbl(i)
		Next

		cm_base = cm.CellCopy(cm, list, FCLib.en.印刷セル_コピー方向.右, 1)
		With cm_base
			.width = m印刷処理.PrintableSize.Width - .left
		End With

		'苦情内容
		sl = m印刷処理.MakeSentence(md.問合せ_内容, 29, ControlChars.NewLine, False)
		ReDim Preserve sl(14)

		For i = 1 To 14
			If i = 1 Then
				cm_sub = cm_base.CellCopy(cm_base, list, FCLib.en.印刷セル_コピー方向.同位置, 1)
			Else
				cm_sub = cm_sub.CellCopy(cm_sub, list, FCLib.en.印刷セル_コピー方向.下, 1)
			End If
			cm_sub.TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
			cm_sub.height = 50
			cm_sub.NoFrame = True
			cm_sub.Text1 = sl(i)
		Next

		cm = cm.CellCopy(cm, list, FCLib.en.印刷セル_コピー方向.下, 1)
		With cm
			.height = 320
		End With

		kaigo_project = cm.CellCopy(cm, list, FCLib.en.印刷セル_コピー方向.同位置, 1)
		With kaigo_project
			.FrameBold = 5
		End With

		kaigo_project = kaigo_project.CellCopy(kaigo_project, list, FCLib.en.印刷セル_コピー方向.右, 1)
		With kaigo_project
			.width = m印刷処理.PrintableSize.Width - .left
		End With
		tbl = {"対", "　", "応"}
		For i = 0 To tbl.Length - 1
			If i = 0 Then
				cm_sub = cm.CellCopy(cm, list, FCLib.en.印刷セル_コピー方向.同位置, 1)
				cm_sub.top += 100
			Else
				cm_sub = cm_sub.CellCopy(cm_sub, list, FCLib.en.印刷セル_コピー方向.下, 1)
			End If
			cm_sub.height = 35
			cm_sub.NoFrame = True
			cm_sub.Text1 = tbl(i)
		Next

		cm_base = cm.CellCopy(cm, list, FCLib.en.印刷セル_コピー方向.右, 1)
		With cm_base
			.width = m印刷処理.PrintableSize.Width - .left
		End With

		cm_sub = cm_base.CellCopy(cm_base, list, FCLib.en.印刷セル_コピー方向.同位置, 1)
		With cm_sub
			.height = 60
			.NoFrame = True
			.Text1 = "要回答"
			.width = 200
			If md.要回答 Then
				.Text1 = "■" & .Text1
			Else
				.Text1 = "□" & .Text1
			End If
		End With
		' An unset completion date prints empty full-width parentheses, so a date can be written
		' in by hand.
		Dim str_処理済年月日 As String = "（　　　　　　　　）"
		If FCLib.mAdo.isNullDate(md.処理済_年月日) = False Then
			str_処理済年月日 = String.Format("（{0}）", FCLib.fc.d日付関係.和暦YMD(md.処理済_年月日, False))
		End If

		cm_sub = cm_sub.CellCopy(cm_sub, list, FCLib.en.印刷セル_コピー方向.右, 1)
		With cm_sub
			.Text1 = "処理済み"
			.width = 200
			If md.処理済 Then
				.Text1 = "■" & .Text1
			Else
				.Text1 = "□" & .Text1
			End If
			.Text1 = .Text1 & str_処理済年月日
			.TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左

		End With

		' Adds the finished cell list as one page. The caller must have set up PrintDataListOfList
		' first, as PrintData does.
		m印刷処理.PrintDataListOfList.Add(list)

	End Sub
	''' <summary>
	''' Neutral print model that both record kinds are copied into. The four heading fields are set
	''' per table branch, and all the others mirror the record fields of the same names.
	''' </summary>
	Public Class c印刷用_苦情_問い合わせ

		Public タイトル As String
		Public タイトル対象者 As String
		Public タイトル内容 As String
		Public 同居内容 As String
		Public 非表示 As Boolean
		Public 処理済 As Boolean
		Public 処理済_年月日 As Date
		Public 要回答 As Boolean
		Public 種類_11 As Boolean
		Public 種類_12 As Boolean
		Public 種類_13 As Boolean
		Public 種類_14 As Boolean
		Public 種類_15 As Boolean
		Public 種類_16 As Boolean
		Public 種類_17 As Boolean
		Public 種類_21 As Boolean
		Public 種類_22 As Boolean
		Public 種類_31 As Boolean
		Public 種類_32 As Boolean
		Public 種類_33 As Boolean
		Public 種類_51 As Boolean
		Public 種類_52 As Boolean
		Public 種類_71 As Boolean
		Public 種類_72 As Boolean
		Public 種類_73 As Boolean
		Public 苦情対象サービス種類 As String
		Public 連絡区分 As String

		Public 問合せ_区分 As String
		Public 問合せ_内容 As String

		Public 受付_日付 As Date
		Public 受付_時刻 As Date
		Public 受付_担当者ID As String
		Public 受付_担当者カナ As String
		Public 受付_担当者名 As String

		Public 本人_フリガナ As String
		Public FK_利用者 As String
		Public 本人_氏名 As String
		Public 本人_性別 As String
		Public 本人_TEL As String
		Public 本人_携帯 As String
		Public 本人_要介護度 As String
		Public 本人_生年月日 As Date
		Public 本人_郵便番号 As String
		Public 本人_都道府県 As String
		Public 本人_市区町村 As String
		Public 本人_住所 As String
		Public 申立者と同居 As Boolean

		Public 相談者_フリガナ As String
		Public 相談者_氏名 As String
		Public 相談者_性別 As String
		Public 相談者_TEL As String
		Public 相談者_携帯 As String
		Public 相談者_本人との関係 As String
		Public 相談者_郵便番号 As String
		Public 相談者_都道府県 As String
		Public 相談者_市区町村 As String
		Public 相談者_住所 As String
	End Class

End Class
