' Lays out a one-page FAX contact form as a list of print cells and appends it to the caller's
' page list. When asked, it also appends a second page holding a screen-capture bitmap. The form
' has a header band, then a left column of office and PC environment facts taken from settings,
' the database and system queries, then a right column of boxes for the customer to fill in. Most
' cells come from CellCopy of the previous cell or of KoumokuCell, the label cell of the current
' row, so the order of the copies fixes where each cell lands.
Option Strict On
'**********************************************
'::[共通クラス]********************************
'* クラス名        ：　mFAX連絡票
'**********************************************

Imports FCLib

Module mFAX連絡票


	''' <summary>
	''' pageAllDataList receives one cell list per page: the form first, then the bitmap page only
	''' when is画面ハードコピー添付あり is True. Coordinates are absolute units, and the form is 2750 wide
	''' starting at x=10.
	''' </summary>
	Public Sub 印刷_FAX連絡票(ByRef pageAllDataList As List(Of List(Of c印刷_Cell)), ByVal is画面ハードコピー添付あり As Boolean)

		' Light gray shared by the header band and the separator bar under the header.
		Dim col背景色 As Color = Color.FromArgb(204, 204, 204)

		' Dates is reused as scratch storage, first for drive lines and later for function-name
		' lines; each use resizes it with ReDim.
		Dim Dates(0) As String

		Dim Row As Integer							'添字
		Dim AdoObj As cAdo
		Dim PrintCell As c印刷_Cell				'印刷情報クラス
		Dim PrintRowCells As List(Of c印刷_Cell)		'１行分情報全て（セルﾃｰﾌﾞﾙ）
		Dim LineWidth As Integer						'罫線セル用の幅
		Dim BoxFullSize_Width As Integer
		Dim Koumoku_Left As Integer
		Dim KoumokuCell As c印刷_Cell

		' BoxFullSize_Width is the right edge of the whole form. LineWidth is the boundary between
		' the left and right columns. Koumoku_Left is the left edge of the current column and is
		' moved to LineWidth before the right column is built.
		BoxFullSize_Width = 2750
		PrintRowCells = New List(Of c印刷_Cell)
		LineWidth = 1370
		Koumoku_Left = 10
		' Top is the header's base position. It is reset to 410 for the body and not changed after
		' that, so the right column starts level with the 事業所名称 row.
		Dim Top As Integer = 60
		Dim workAppList() As String

		Dim ApVer As Version = My.Application.Info.Version


		'***ここからヘッダー***

		'タイトル
		PrintCell = New c印刷_Cell()
		PrintRowCells.Add(PrintCell)
		With PrintCell
			.FontName = "ＭＳ ゴシック"
			.FontSize = 16
			.FontBold = True
			.Text1 = "ファーストケア Ver" & ApVer.Major & "　ＦＡＸ連絡票"

			' Only the title wording changes in this debug mode.
			If PropIni.IsDebug_連絡票タブ表示 Then
				.Text1 = Replace(.Text1, "連絡票", "お問い合わせ票")
			End If

			.WithUnderLine = 4
			.TextAlignH = en.印刷セル_テキスト印刷位置.Center
			.TextAlignV = en.印刷セル_テキスト印刷位置.Bottom
			.NoFrame = True

			.Left = Koumoku_Left
			.Top = Top
			.Height = 0
			.Width = BoxFullSize_Width
		End With

		'背景色
		PrintCell = New c印刷_Cell()
		PrintRowCells.Add(PrintCell)
		With PrintCell
			.BackColor = col背景色
			.NoFrame = True
			.Left = Koumoku_Left
			.Top = Top + 15
			.Width = BoxFullSize_Width
			.Height = 20
		End With

		'印刷日付
		PrintCell = New c印刷_Cell()
		PrintRowCells.Add(PrintCell)
		With PrintCell
			.FontName = "ＭＳ ゴシック"
			.FontSize = 10
			.FontBold = False
			.Text1 = fc.d日付関係.__和暦YMD_印刷用_年号の後に空白無し(fc.d日付関係.当日(False), "印刷日付：", "　　  年  月  日")
			.TextAlignH = en.印刷セル_テキスト印刷位置.Right
			.TextAlignV = en.印刷セル_テキスト印刷位置.Bottom
			.Width = 0
			' The text is right-aligned against a Left placed 20 units inside the form's right
			' edge, which gives 2730.
			.Left = BoxFullSize_Width - 20
			.Top = Top
			.Height = 0
		End With

		'送付先企業名
		PrintCell = New c印刷_Cell()
		PrintRowCells.Add(PrintCell)
		With PrintCell
			.FontName = "ＭＳ ゴシック"
			.FontSize = 10
			.FontBold = False
			.Text1 = "送付先"
			.TextAlignH = en.印刷セル_テキスト印刷位置.Left
			.NoFrame = True
			.Width = 0
			.Left = Koumoku_Left
			.Top = Top + 100
			.Height = 30
		End With

		' CellCopy takes a source cell, the page list and a direction. This Right copy of the 送付先
		' label gets the destination name and then has its Left set explicitly.
		PrintCell = PrintCell.CellCopy(PrintCell, PrintRowCells, en.印刷セル_コピー方向.Right, 1)
		With PrintCell
			.FontSize = 12
			.FontBold = False
			.Text1 = PropIni.FAX連絡票_送付先

			.TextAlignH = en.印刷セル_テキスト印刷位置.Left

			.Left = Koumoku_Left + 240
		End With

		'住所１
		PrintCell = New c印刷_Cell()
		PrintRowCells.Add(PrintCell)
		With PrintCell
			.FontSize = 10
			.Text1 = PropIni.FAX連絡票_住所
			.TextAlignH = en.印刷セル_テキスト印刷位置.Left
			.NoFrame = True
			.Top = Top + 190
			.Left = Koumoku_Left + 250
		End With

		'住所２
		PrintCell = New c印刷_Cell()
		PrintRowCells.Add(PrintCell)
		With PrintCell
			.FontSize = 10
			.Text1 = "ＴＥＬ (製品版マニュアルに記載)"
			.TextAlignH = en.印刷セル_テキスト印刷位置.Left
			.NoFrame = True
			.Top = Top + 230
			.Left = Koumoku_Left + 250
			.Height = 90
		End With

		'FAXのセルをコピー
		PrintCell = PrintCell.CellCopy(PrintCell, PrintRowCells, en.印刷セル_コピー方向.Right, 1)
		With PrintCell
			.Text1 = "ＦＡＸ"
			.TextAlignH = en.印刷セル_テキスト印刷位置.Left

			.Left = Koumoku_Left + 750 + 20
			.Width = 130
		End With

		'FAX
		PrintCell = PrintCell.CellCopy(PrintCell, PrintRowCells, en.印刷セル_コピー方向.Right, 1)
		With PrintCell
			.FontSize = 16
			.FontBold = True
			.FontName = "Times New Roman"
			.Text1 = " " & PropIni_.FAX連絡票_FAX
			.TextAlignH = en.印刷セル_テキスト印刷位置.Left
			.FrameBold = 6
			.NoFrame = False
			.Width = 400
		End With

		'FAXの送付先注意
		PrintCell = PrintCell.CellCopy(PrintCell, PrintRowCells, en.印刷セル_コピー方向.Right, 1)

		With PrintCell
			.FontSize = 8
			.FontBold = False
			.FontName = "ＭＳ ゴシック"
			.Text1 = " ※FAXの送付先をお間違えのないようお気をつけください。"
			.TextAlignH = en.印刷セル_テキスト印刷位置.Left
			.NoFrame = True
		End With

		'区切り線
		PrintCell = New c印刷_Cell()
		PrintRowCells.Add(PrintCell)

		With PrintCell
			.BackColor = col背景色
			.NoFrame = True
			.Left = Koumoku_Left
			.Top = Top + 330
			.Width = BoxFullSize_Width
			.Height = 10
		End With

		'***ここまでヘッダー***


		'***ここから事業所名***
		Dim Jigyosyo As cCashJigyosyo = Nothing
		Dim JID As String = ""
		Dim JigyosyoCode As String = ""
		Dim JigyosyoName As String = ""
		' Looks up the own-office ID first. JID then loads the full office record into Jigyosyo,
		' which later supplies the address, TEL and FAX.
		Get自社情報_JigyosyoNo("", JID, JigyosyoCode, JigyosyoName, False, False, "", "")
		Get_サービス事業所情報_PK_Key(JID, Jigyosyo)

		Top = 410

		'事業所名称
		PrintCell = New c印刷_Cell()
		PrintRowCells.Add(PrintCell)
		With PrintCell
			.FontName = "ＭＳ ゴシック"
			.FontSize = 10
			.Left = Koumoku_Left
			.Top = Top
			.Width = 195
			.Height = 75
			.Text1 = "事業所名称"
		End With

		'事業所名称セル
		KoumokuCell = PrintCell
		PrintCell = PrintCell.CellCopy(PrintCell, PrintRowCells, en.印刷セル_コピー方向.Right, 1)
		With PrintCell
			.FontSize = 9

			' MakeSentence wraps the code-plus-name string at 35. The loop reads the result from
			' index 1 and joins the pieces with vbNewLine, with no newline after the last piece.
			' The plan office uses 29 and the address uses 37 instead.
			workAppList = fc.s文字関係.MakeSentence(fc.s文字関係.DecodeChar("(" & JigyosyoCode & ") " & JigyosyoName, True), 35, vbNewLine, False, False)
			For Row = 1 To workAppList.Count - 1
				.Text1 &= workAppList(Row)
				If Row <> workAppList.Count - 1 Then
					.Text1 &= vbNewLine
				End If
			Next
			.TextAlignH = en.印刷セル_テキスト印刷位置.Left
			' Stretches the value cell so its right edge lands on LineWidth (1370) whatever Left
			' the copy received; for example, Left 205 gives Width 1165.
			.Width = LineWidth - .Left
		End With

		'項目名セルコピー
		PrintCell = PrintCell.CellCopy(KoumokuCell, PrintRowCells, en.印刷セル_コピー方向.Down, 1)
		With PrintCell
			.Text1 = "サービス計画事業所名"
			.TextAlignH = en.印刷セル_テキスト印刷位置.Center
			.Width = 370
		End With

		'計画事業所名セル
		KoumokuCell = PrintCell
		PrintCell = PrintCell.CellCopy(PrintCell, PrintRowCells, en.印刷セル_コピー方向.Right, 1)
		With PrintCell
			.FontSize = 9
			Dim wk居宅事業所番号 As String = get自社_居宅介護支援事業者().事業所番号
			' Without an own care-support office number, the name lookup and the wrapping are
			' skipped.
			If wk居宅事業所番号 <> "" Then
				Dim 居宅事業所名 As String = "(" & wk居宅事業所番号 & ") " & get居宅介護支援_自社事業所名称()

				workAppList = fc.s文字関係.MakeSentence(fc.s文字関係.DecodeChar(居宅事業所名, True), 29, vbNewLine, False, False)

				For Row = 1 To workAppList.Count - 1
					.Text1 &= workAppList(Row)
					If Row <> workAppList.Count - 1 Then
						.Text1 &= vbNewLine
					End If
				Next
			End If

			.TextAlignH = en.印刷セル_テキスト印刷位置.Left
			.Width = LineWidth - .Left

		End With

		'項目名セルコピー
		PrintCell = PrintCell.CellCopy(KoumokuCell, PrintRowCells, en.印刷セル_コピー方向.Down, 1)

		With PrintCell
			.Text1 = "住　所"
			.TextAlignH = en.印刷セル_テキスト印刷位置.Center
			.Width = 120
			.Height = 135
		End With

		'住所セル
		KoumokuCell = PrintCell
		PrintCell = PrintCell.CellCopy(PrintCell, PrintRowCells, en.印刷セル_コピー方向.Right, 1)
		With PrintCell
			.FontSize = 9
			Dim wk住所 As String = ""
			With Jigyosyo
				' Adds the postal mark only when a postal code exists. The address parts are then
				' joined with no separators.
				If .住所_郵便番号 <> "" Then wk住所 = "〒" & .住所_郵便番号 & " "
				wk住所 = wk住所 & .住所_都道府県 & .住所_市区町村 & .住所_その他 & .住所_その他2
			End With
			workAppList = fc.s文字関係.MakeSentence(fc.s文字関係.DecodeChar(wk住所, True), 37, vbNewLine, False, False)

			For Row = 1 To workAppList.Count - 1
				.Text1 &= workAppList(Row)
				If Row <> workAppList.Count - 1 Then
					.Text1 &= vbNewLine
				End If
			Next
			.TextAlignH = en.印刷セル_テキスト印刷位置.Left
			.Width = LineWidth - .Left

		End With

		'ＴＥＬ項目名
		PrintCell = PrintCell.CellCopy(KoumokuCell, PrintRowCells, en.印刷セル_コピー方向.Down, 1)
		With PrintCell
			.Text1 = "ＴＥＬ"
			.TextAlignH = en.印刷セル_テキスト印刷位置.Center
			.Height = 50
		End With

		'ＴＥＬ
		KoumokuCell = PrintCell
		PrintCell = PrintCell.CellCopy(PrintCell, PrintRowCells, en.印刷セル_コピー方向.Right, 1)
		With PrintCell
			.Text1 = Jigyosyo.TEL
			.TextAlignH = en.印刷セル_テキスト印刷位置.Left
			.Width = 550
		End With

		'ＦＡＸ項目名
		PrintCell = PrintCell.CellCopy(PrintCell, PrintRowCells, en.印刷セル_コピー方向.Right, 1)
		With PrintCell
			.Text1 = "ＦＡＸ"
			.Width = 120
			.Height = 50
			.TextAlignH = en.印刷セル_テキスト印刷位置.Center

		End With

		'ＦＡＸ
		PrintCell = PrintCell.CellCopy(PrintCell, PrintRowCells, en.印刷セル_コピー方向.Right, 1)
		With PrintCell
			.Text1 = Jigyosyo.FAX
			.TextAlignH = en.印刷セル_テキスト印刷位置.Left

			.Width = LineWidth - .Left
		End With

		'担当者名項目名
		PrintCell = PrintCell.CellCopy(KoumokuCell, PrintRowCells, en.印刷セル_コピー方向.Down, 1)
		With PrintCell
			.Text1 = "担当者名"
			.TextAlignH = en.印刷セル_テキスト印刷位置.Center
			.Width = 150
			.Height = 75
		End With

		'担当者名
		KoumokuCell = PrintCell
		PrintCell = PrintCell.CellCopy(PrintCell, PrintRowCells, en.印刷セル_コピー方向.Right, 1)
		With PrintCell
			Dim loginID As String = PropRes.LoginUserId
			' An empty login ID, or the admin account compared case-insensitively, leaves the name
			' blank. Otherwise the staff record's Sei is printed after two spaces.
			If "" <> loginID Then
				If LCase("admin") <> LCase(loginID) Then  '管理者の時は職員名を『""』にする
					Dim LoginUser As cデータ_ログイン = Get職員情報(loginID)
					.Text1 = "  " & LoginUser.Sei
				End If
			End If
			.TextAlignH = en.印刷セル_テキスト印刷位置.Left
			.FrameBold = 6
			.Width = 480
		End With

		'利用者数
		AdoObj = fc.AdoObj_Seq
		' Counts personal user records whose 有効フラグ is not null, with the condition appended after
		' the prefix built by AdoMakeSqlWhere. An empty result leaves the count at 0.
		AdoObj.GetRs("Select Count(*) as Cnt From [M_利用者_個人]" & AdoMakeSqlWhere("", False) & "[有効フラグ] is not null")
		Dim _cntUser As Integer = 0
		With AdoObj
			If Not .EOF Then
				_cntUser = Null2Int(.GetInt("Cnt"))
			End If
		End With
		' Puts the user count to the right of the staff name on the same row. FrameBold drops back
		' to 1 so that only the name box is bold.
		PrintCell = PrintCell.CellCopy(PrintCell, PrintRowCells, en.印刷セル_コピー方向.Right, 1)
		With PrintCell
			.TextAlignH = en.印刷セル_テキスト印刷位置.Left
			.Text1 = "利用者数：" & _cntUser & "名"
			.FrameBold = 1
			.Width = LineWidth - .Left
			.Height = 75
		End With

		'ＯＳ種別項目名
		PrintCell = PrintCell.CellCopy(KoumokuCell, PrintRowCells, en.印刷セル_コピー方向.Down, 1)
		With PrintCell
			.Text1 = "Ｏ　Ｓ種別"
			.TextAlignH = en.印刷セル_テキスト印刷位置.Center
			.Width = 190
		End With

		'ＯＳ種別
		KoumokuCell = PrintCell
		PrintCell = PrintCell.CellCopy(PrintCell, PrintRowCells, en.印刷セル_コピー方向.Right, 1)
		With PrintCell
			.Text1 = fc.aシステム関係.GetOS_VersionInfo()
			.TextAlignH = en.印刷セル_テキスト印刷位置.Left

			.Width = LineWidth - .Left
		End With

		'ＣＰＵ種別項目名
		PrintCell = PrintCell.CellCopy(KoumokuCell, PrintRowCells, en.印刷セル_コピー方向.Down, 1)
		With PrintCell
			.Text1 = "ＣＰＵ種別"
			.TextAlignH = en.印刷セル_テキスト印刷位置.Center
			.Width = 190
		End With

		'ＣＰＵ種別
		KoumokuCell = PrintCell
		PrintCell = PrintCell.CellCopy(PrintCell, PrintRowCells, en.印刷セル_コピー方向.Right, 1)
		With PrintCell
			.Text1 = fc.aシステム関係.GetCPU種別()
			.TextAlignH = en.印刷セル_テキスト印刷位置.Left

			.Width = LineWidth - .Left
		End With

		'画面解像度項目名
		PrintCell = PrintCell.CellCopy(KoumokuCell, PrintRowCells, en.印刷セル_コピー方向.Down, 1)
		With PrintCell
			.Text1 = "画面解像度"
			.TextAlignH = en.印刷セル_テキスト印刷位置.Center
			.Width = 190
		End With

		'画面解像度
		KoumokuCell = PrintCell
		PrintCell = PrintCell.CellCopy(PrintCell, PrintRowCells, en.印刷セル_コピー方向.Right, 1)
		With PrintCell
			' Shows the bounds of the screen reported by My.Computer.Screen, as width × height.
			.Text1 = " " & My.Computer.Screen.Bounds.Width & "×" & My.Computer.Screen.Bounds.Height
			.TextAlignH = en.印刷セル_テキスト印刷位置.Left

			.Width = 450
		End With

		'搭載メモリ容量項目名
		PrintCell = PrintCell.CellCopy(PrintCell, PrintRowCells, en.印刷セル_コピー方向.Right, 1)
		With PrintCell
			.Text1 = "搭載メモリ容量"
			.TextAlignH = en.印刷セル_テキスト印刷位置.Center
			.Width = 450
		End With

		'搭載メモリ容量
		PrintCell = PrintCell.CellCopy(PrintCell, PrintRowCells, en.印刷セル_コピー方向.Right, 1)
		With PrintCell
			.Text1 = "約 " & fc.aシステム関係.Get物理メモリサイズ_MB単位() & " MB "
			.TextAlignH = en.印刷セル_テキスト印刷位置.Left

			.Width = LineWidth - .Left
		End With

		'ドライブ情報項目名
		PrintCell = PrintCell.CellCopy(KoumokuCell, PrintRowCells, en.印刷セル_コピー方向.Down, 1)
		With PrintCell
			.Text1 = "ドライブ情報"
			.TextAlignH = en.印刷セル_テキスト印刷位置.Center
			.Width = 230
		End With

		Dim cntRow As Integer = 1
		Dim cntDrv As Integer = 0
		Dim drv As String
		'ドライブ情報
		KoumokuCell = PrintCell
		PrintCell = PrintCell.CellCopy(PrintCell, PrintRowCells, en.印刷セル_コピー方向.Right, 1)
		With PrintCell
			' ReDim gives indices 0 to 3 and clears earlier content. Lines are collected in 1 to
			' 3, and index 0 is unused here.
			ReDim Dates(3)
			' Scans drive letters A: to Z:. A removable drive on A (Row 1) is labelled FD and any
			' other removable drive REM. CD and network drives get their own suffix, hard drives
			' get the bare letter, and other types are left out.
			For Row = 1 To 26
				drv = Mid("ABCDEFGHIJKLMNOPQRSTUVWXYZ", Row, 1)
				Select Case fc.aシステム関係.GetDriveType(drv & ":")
					Case en.DriveType.Removable_2 'FDD
						If Row = 1 Then
							Dates(cntRow) &= " " & drv & ":FD"
						Else
							Dates(cntRow) &= " " & drv & ":REM"
						End If
					Case en.DriveType.CDROM_5 'CD
						Dates(cntRow) &= " " & drv & ":CD"
					Case en.DriveType.Network_4 'NW
						Dates(cntRow) &= " " & drv & ":NET"
					Case en.DriveType.HardDisk_3 'HD
						Dates(cntRow) &= " " & drv & ":"
				End Select

				If Len(Dates(cntRow)) >= 60 Then
					cntRow += 1
				End If
			Next
			'最大3行
			.Text1 = Dates(1)
			.Text2 = Dates(2)
			.Text3 = Dates(3)
			.TextAlignH = en.印刷セル_テキスト印刷位置.Left

			.Width = LineWidth - .Left
		End With

		'パソコン区分項目名
		PrintCell = PrintCell.CellCopy(KoumokuCell, PrintRowCells, en.印刷セル_コピー方向.Down, 1)
		With PrintCell
			.Text1 = "パソコン区分"
		End With

		'パソコン区分
		KoumokuCell = PrintCell
		PrintCell = PrintCell.CellCopy(PrintCell, PrintRowCells, en.印刷セル_コピー方向.Right, 1)
		With PrintCell
			.Text1 = "デスクトップ・ノート"
			.FrameBold = 6
			.TextAlignH = en.印刷セル_テキスト印刷位置.Left

			.Width = LineWidth - .Left
		End With

		'プリンター名項目名
		PrintCell = PrintCell.CellCopy(KoumokuCell, PrintRowCells, en.印刷セル_コピー方向.Down, 1)
		With PrintCell
			.Text1 = "プリンター名"

		End With

		'プリンター名
		KoumokuCell = PrintCell
		PrintCell = PrintCell.CellCopy(PrintCell, PrintRowCells, en.印刷セル_コピー方向.Right, 1)
		With PrintCell
			.Text1 = fc.aシステム関係.Get通常使うプリンター名()
			.TextAlignH = en.印刷セル_テキスト印刷位置.Left

			.Width = LineWidth - .Left
		End With

		'外部バックアップ項目名
		PrintCell = PrintCell.CellCopy(KoumokuCell, PrintRowCells, en.印刷セル_コピー方向.Down, 1)
		With PrintCell
			.Text1 = "外部バックアップの手段**"
			.Width = 460
			.Height = 120
		End With

		'外部バックアップの手段
		KoumokuCell = PrintCell
		PrintCell = PrintCell.CellCopy(PrintCell, PrintRowCells, en.印刷セル_コピー方向.Right, 1)
		With PrintCell
			.Text1 = "無し ・ USBメモリ ・ MO ・ CD-R(W) ・ DVD"
			.Text2 = "その他（　　　　　　　　）"
			.FrameBold = 6
			.TextAlignH = en.印刷セル_テキスト印刷位置.Left

			.Width = LineWidth - .Left
		End With

		'インストール先項目名
		PrintCell = PrintCell.CellCopy(KoumokuCell, PrintRowCells, en.印刷セル_コピー方向.Down, 1)
		With PrintCell
			.Text1 = "インス　"
			.Text2 = "トール先"
			.Width = 160
			.Height = 170
		End With

		'インストール先フォルダ
		KoumokuCell = PrintCell
		PrintCell = PrintCell.CellCopy(PrintCell, PrintRowCells, en.印刷セル_コピー方向.Right, 1)
		With PrintCell
			.Width = LineWidth - .Left
		End With

		' This Same-direction copy overlays an unframed text cell on the framed box just made. The
		' box draws the border, and the overlay carries the EXE path, a spacer line and the DB
		' install folder.
		PrintCell = PrintCell.CellCopy(PrintCell, PrintRowCells, en.印刷セル_コピー方向.Same, 1)
		With PrintCell
			.NoFrame = True
			.TextAlignH = en.印刷セル_テキスト印刷位置.Left
			.Text1 = fc.aシステム関係.実行時のEXEパス()
			.Text2 = " "
			.Text3 = " (DB) " & PropDB.MSEE_インストールフォルダ
			.Top = .Top + 0
		End With

		'バージョン項目名
		PrintCell = PrintCell.CellCopy(KoumokuCell, PrintRowCells, en.印刷セル_コピー方向.Down, 1)
		With PrintCell
			.Text1 = "Ｖｅｒ"
			.Width = 120
			.Height = 130
		End With

		'バージョン番号
		KoumokuCell = PrintCell
		PrintCell = PrintCell.CellCopy(PrintCell, PrintRowCells, en.印刷セル_コピー方向.Right, 1)
		With PrintCell
			.Width = LineWidth - .Left
		End With

		PrintCell = PrintCell.CellCopy(PrintCell, PrintRowCells, en.印刷セル_コピー方向.Same, 1)
		With PrintCell
			.NoFrame = True
			.Top -= 20
			.Text1 = " " & fc.aシステム関係.バージョン番号()
			.Text1 &= " " & fc.d日付関係.西暦YMDHMS(fc.fファイル関係.ファイルの更新日を取得(fc.aシステム関係.実行時のEXEパスを追加した完全パスを作成(fc.aシステム関係.実行時のEXE名() & ".Exe")))

			Dim SvName As String = PropRes.SQL_ServerName
			If SvName = fc.nネットワーク関係.コンピュータ名() Then
				SvName = "(自PC)"
			End If

			.Text3 = " PC名：" & fc.nネットワーク関係.コンピュータ名() & " Server名：" & SvName & " Client:" & m認証.Calc認証番号からクライアント数_計算("", "")
			.TextAlignH = en.印刷セル_テキスト印刷位置.Left
		End With

		'注記
		PrintCell = PrintCell.CellCopy(KoumokuCell, PrintRowCells, en.印刷セル_コピー方向.Down, 1)
		With PrintCell
			.TextAlignH = en.印刷セル_テキスト印刷位置.Left
			.NoFrame = True
			.FontSize = 8
			.Text1 = "** 該当する項目を○で囲んでください。"
			.Left = 50
			.Top = .Top + 50
			.Width = 0
			.Height = 30
		End With

		'注記
		PrintCell = PrintCell.CellCopy(PrintCell, PrintRowCells, en.印刷セル_コピー方向.Down, 1)
		With PrintCell
			.FontSize = 8
			.Text1 = "※ お手数ですが、太枠内はお客さまがご記入ください。"
		End With

		' From here on, rows start at x=1370 and value cells stretch to the form's right edge.
		Koumoku_Left = LineWidth

		'１行目
		PrintCell = New c印刷_Cell()
		PrintRowCells.Add(PrintCell)

		With PrintCell
			.FontName = "ＭＳ ゴシック"
			.FontSize = 10
			.Left = Koumoku_Left
			.Top = Top
			.Width = 240
			.Height = 100
			.Text1 = "連絡区分**"
		End With

		'連絡区分
		KoumokuCell = PrintCell
		PrintCell = PrintCell.CellCopy(PrintCell, PrintRowCells, en.印刷セル_コピー方向.Right, 1)
		With PrintCell
			.Text1 = " 要望　・　質問　・　トラブル"
			.FrameBold = 6
			.TextAlignH = en.印刷セル_テキスト印刷位置.Left

			' Width is chosen so the right edge lands at 2750 for every right-column value cell.
			.Width = BoxFullSize_Width - .Left
		End With
		'標題項目名
		PrintCell = PrintCell.CellCopy(KoumokuCell, PrintRowCells, en.印刷セル_コピー方向.Down, 1)
		With PrintCell
			.Text1 = "標　　　　題"

		End With


		'標題
		KoumokuCell = PrintCell
		PrintCell = PrintCell.CellCopy(PrintCell, PrintRowCells, en.印刷セル_コピー方向.Right, 1)
		With PrintCell
			.FrameBold = 6
			.Width = BoxFullSize_Width - .Left
		End With
		'機能名項目名
		PrintCell = PrintCell.CellCopy(KoumokuCell, PrintRowCells, en.印刷セル_コピー方向.Down, 1)
		With PrintCell
			.Text1 = "機能名**"
			.Height = 140
		End With

		'機能名
		KoumokuCell = PrintCell
		PrintCell = PrintCell.CellCopy(PrintCell, PrintRowCells, en.印刷セル_コピー方向.Right, 1)
		With PrintCell
			.Text1 = ""
			' ReDim without Preserve discards the drive lines, so the function-name lines start
			' empty, and it allows indices up to 10.
			ReDim Dates(10)

			' The leading slash makes element 0 empty, so the nine function names are items 1 to
			' 9.
			Dim App1() As String = Split("/利用者情報　　　/アセスメント　　/サービス計画　　/月間スケジュール/日常業務　　　　/スケジュール実績/請求　　　　　　/登録情報　　　　/維持管理　　　　", "/")

			Dim ColNo As Integer = 1
			For Row = 1 To App1.Length - 1
				Dates(0) = App1(Row)
				' When IsSisetu_32_33_51 is set, item 3 is blanked, but the separator before it is
				' still added.
				If PropRes.IsSisetu_32_33_51 And Row = 3 Then
					Dates(0) = ""
				End If
				If Not (Row = 1 Or Row = 4 Or Row = 7) Then
					Dates(ColNo) &= "　・　 "
				End If
				Dates(ColNo) &= Dates(0)

				If Row = 3 Or Row = 6 Then
					ColNo += 1
				End If
			Next

			.Text1 = Dates(1)
			.Text2 = Dates(2)
			.Text3 = Dates(3)
			.FrameBold = 6
			.TextAlignH = en.印刷セル_テキスト印刷位置.Left

			.Width = BoxFullSize_Width - .Left
		End With

		'内容欄
		PrintCell = PrintCell.CellCopy(KoumokuCell, PrintRowCells, en.印刷セル_コピー方向.Down, 1)
		With PrintCell
			.FrameBold = 6
			.Width = BoxFullSize_Width - .Left

			' Large bold-framed box left blank for the customer's written description.
			.Height = 1050

		End With

		'内容見出し
		PrintCell = PrintCell.CellCopy(PrintCell, PrintRowCells, en.印刷セル_コピー方向.Same, 1)
		With PrintCell
			.NoFrame = True
			.TextAlignH = en.印刷セル_テキスト印刷位置.Left
			.Text1 = "内　　容"
			.Width = BoxFullSize_Width - .Left
			.Height = 60
		End With

		' The form list goes into pageAllDataList before the optional bitmap page, so it always
		' comes first.
		pageAllDataList.Add(PrintRowCells)

		'画面ハードコピー情報を追加
		If is画面ハードコピー添付あり = True Then
			PrintRowCells = New List(Of c印刷_Cell)
			' The bitmap cell is built with the new list and fc._印刷ビットマップ_データ at 0,0 with size
			' 2760×1810. That list is then added as its own page.
			PrintCell = New c印刷_Cell(PrintRowCells, fc._印刷ビットマップ_データ, 0, 0, 2760, 1810, True)
			pageAllDataList.Add(PrintRowCells)
		End If

	End Sub

End Module
