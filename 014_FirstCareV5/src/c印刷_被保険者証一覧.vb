' Builds the printed list of users' long-term care insurance certificates as pages of print cells.
' Exec被保険者証一覧印刷 first calls makeRiyosyaList. That method filters the cached users by the shared
' option fields and stamps each kept user with print-only values: sort key, validity period, care
' level, co-payment, previous care level and expiry mark. The users are then sorted with the
' nested comparer. The sorted users are walked to emit a header per page, one detail row per user
' and a footer, and each finished page is appended to m印刷処理.PrintDataListOfList. The shared fields
' must be set before the call, since filtering, sorting and header text all read them.
Imports FCLib
Imports FCLib.fc
Imports FCLib.fc.d日付関係
Imports FCLib.fc.s文字関係


Public Class c印刷_被保険者証一覧
	Inherits cデータ_基本

	''' <summary>
	''' Read by the nested comparer and the header title; True sorts by kana name, False by the
	''' padded insurer and insured-number key.
	''' </summary>
	Public Shared Isソート順_氏名 As Boolean = True
	Public Shared 印刷日付 As Date '利用者一覧印刷_印刷基準日'
	Public Shared Is開始日付指定 As Boolean = False
	Public Shared Is終了日付指定 As Boolean = False
	Public Shared 指定年月日 As Date
	Public Shared Is無効の利用者を印刷しない As Boolean = False
	Public Shared Is死亡した利用者を印刷しない As Boolean = False
	Public Shared Is3ヶ月後以内に終了する利用者のみ印刷する As Boolean = False

	Public Overrides Function GetDataClassType() As System.Type
		Return Me.GetType
	End Function
	''' <summary>
	''' A page breaks on the first user, on a full page of 24 rows, or when a user's expiry mark
	''' differs from the previous user's; because the comparer groups users by mark, each mark group
	''' starts on its own page.
	''' </summary>
	Public Sub Exec被保険者証一覧印刷()
		Dim riyosyaList_済 = makeRiyosyaList()
		riyosyaList_済.Sort(New cソート_利用者データ)
		Dim pdListCurrentOrgPage As List(Of c印刷_Cell) = Nothing	'印刷原点が変わってからは「0」からの相対位置として扱う'
		Dim rno As Integer = 0
		Dim iRiyosyaInPage As Integer = 0 : Dim iPage As Integer = 0
		Dim endOfTop As Integer = 0 : Const ListCountPerPage As Integer = 24
		Dim iRiyosya As Integer
		Dim Is改ページ期限について As Boolean = False
		Dim Ｒ_i3ヶ月以内の期限切れ利用者 As Integer = 0
		For iRiyosya = 0 To riyosyaList_済.Count - 1
			With riyosyaList_済(iRiyosya)
				' A differing mark forces a page break even when the current page is not full.
				If 0 < iRiyosya _
							AndAlso riyosyaList_済(iRiyosya).印刷用_終了期限_マーク <> riyosyaList_済(iRiyosya - 1).印刷用_終了期限_マーク Then
					Is改ページ期限について = True
				End If

				If rno = 0 OrElse ListCountPerPage = rno OrElse Is改ページ期限について Then
					If 0 < rno Then '改ページ'
						' isLast is true only when the break is not mark-driven and this is the
						' final user; is改ページ makes the footer print the count of the group just
						' finished.
						print被保険者証一覧_フッタ(pdListCurrentOrgPage, riyosyaList_済.Count, iPage,
																Not (Is改ページ期限について OrElse riyosyaList_済.Count - 1 <> iRiyosya),
																Is改ページ期限について, Ｒ_i3ヶ月以内の期限切れ利用者)
						m印刷処理.PrintDataListOfList.Add(pdListCurrentOrgPage)
					End If
					pdListCurrentOrgPage = New List(Of c印刷_Cell)
					print被保険者証一覧_ヘッダ(pdListCurrentOrgPage, endOfTop, riyosyaList_済(iRiyosya).印刷用_終了期限_マーク)
					rno = 0
					iPage += 1
					' The group counter resets only on a mark break, so it keeps counting across
					' ordinary 24-row breaks; e.g. 30 users sharing one mark show 30 in the footer
					' of the group's second page.
					If Is改ページ期限について Then
						Ｒ_i3ヶ月以内の期限切れ利用者 = 0 ' 3ヶ月以内に期限が切れる利用者
					End If
					Is改ページ期限について = False
				End If
				rno += 1
				Ｒ_i3ヶ月以内の期限切れ利用者 += 1 ' 3ヶ月以内に期限が切れる利用者
				' endOfTop is passed ByRef and each detail row advances it by its height, so the
				' next row is placed below.
				print被保険者証一覧_明細(riyosyaList_済(iRiyosya), pdListCurrentOrgPage, endOfTop)
			End With
		Next
		' Closes the last page; the group count is shown only when the last user carries a
		' non-empty mark.
		If 0 < rno Then
			print被保険者証一覧_フッタ(pdListCurrentOrgPage, riyosyaList_済.Count, iPage, True, Not "" = riyosyaList_済(riyosyaList_済.Count - 1).印刷用_終了期限_マーク, Ｒ_i3ヶ月以内の期限切れ利用者)
			m印刷処理.PrintDataListOfList.Add(pdListCurrentOrgPage)
		End If
	End Sub


	''' <summary>
	''' 印刷対象の利用者を抜き出し、ソート用キーの設定も行う
	''' </summary>
	Private Function makeRiyosyaList() As List(Of cCashRiyosya)
		Dim rList As New List(Of cCashRiyosya)
		For Each cr As cCashRiyosya In mCashManager.mRiyosya

			' Users with no key are skipped before any option filter or certificate lookup.
			If cr Is Nothing OrElse "" = cr.PK_Key Then Continue For
			Dim hk As cCashHokensyo = Nothing
			If Is無効の利用者を印刷しない AndAlso cr.IsYuko = False Then Continue For
			' With this option set, users whose end reason starts with "4" are left out.
			If Is死亡した利用者を印刷しない AndAlso "4" = Mid(cr.serviceSyuryoRiyu, 1, 1) Then Continue For
			' Cleared for every examined user so a mark from an earlier run cannot affect sorting
			' or paging.
			cr.印刷用_終了期限_マーク = ""
			Dim Ryo1 As cデータ_利用者_医療保険_被保 = Nothing
			If Is3ヶ月後以内に終了する利用者のみ印刷する Then
				' Uses the certificate in effect today, falling back to the latest one (looked up
				' at 12/31/2099) when none is in effect.
				hk = cr.GetHokensyoInf(FCLib.fc.d日付関係.当日(False), False, "")
				If "" = hk.HihoNo Then hk = cr.GetHokensyoInf(#12/31/2099#, False, "")
				Dim clr As Color = Color.Black : Dim hantei As String = ""
				m利用者リスト_大信田担当分.Set保険証期限切れ情報(clr, hantei, hk.syuryoBi(False), New Date())
				' Set保険証期限切れ情報 fills hantei from the certificate end date; a blank result drops
				' the user, otherwise the trimmed text becomes the mark whose length drives sort
				' order and the header label.
				If "" = Trim(hantei) Then Continue For
				cr.印刷用_終了期限_マーク = Trim(hantei)
			Else
				Dim hasYukoKikanKabu As Boolean = False
				If Is開始日付指定 Then
					'有効期間指定中'
					For Each hk In cr.hokensyoData
						If hk Is Nothing Then Continue For
						' Keeps the user when any certificate starts between the first of the
						' specified month and the specified day; after Exit For, hk still holds
						' that certificate and feeds the print fields below.
						If 月初(指定年月日) <= hk(False) AndAlso hk(False) <= 指定年月日 Then
							hasYukoKikanKabu = True
							Exit For
						End If
					Next
				ElseIf Is終了日付指定 Then
					hk = cr.GetHokensyoInf(指定年月日, False, "")
					'有効期間指定中'
					If 指定年月日 = hk.syuryoBi(False) Then
						Dim hk直近 = cr.GetHokensyoInf(#12/31/2099#, False, "")
						If hk.syuryoBi(False) >= hk直近(False) Then
							hasYukoKikanKabu = True
						End If
					End If
				Else
					Dim ryokyufuHiList As List(Of cデータ_利用者_医療保険_被保) = Nothing
					' Default mode keeps every user; Ryo1 is looked up only on the fallback path
					' and otherwise stays Nothing for the co-payment call.
					hk = cr.GetHokensyoInf(FCLib.fc.d日付関係.当日(False), False, "")
					If "" = hk.HihoNo Then
						'直近の有効な被保険者情報'
						hk = cr.GetHokensyoInf(#12/31/2099#, False, "")
						ryokyufuHiList = cr.GetHokensyoInf_IryoN(#12/31/2099#)
					End If
					If Not ryokyufuHiList Is Nothing AndAlso 0 < ryokyufuHiList.Count Then
						Ryo1 = ryokyufuHiList(0)
					End If
					hasYukoKikanKabu = True
				End If

				If Not hasYukoKikanKabu Then Continue For
			End If

			'ソート用'
			cr.印刷ソート用_保険者_被保番号 = Right("000000" & hk.HokensyaNo, 6) & Right("0000000000" & hk.HihoNo, 10)
			cr.印刷用_有効期間_開始 = hk(False)
			cr.印刷用_有効期間_終了 = hk.syuryoBi(False)
			' The long label is shortened before printing; the same mapping is repeated for the
			' previous care level.
			If hk.Yokaigodo = "事業対象者" Then
				cr.印刷用_要介護度 = "事業対象"
			Else
				cr.印刷用_要介護度 = hk.Yokaigodo
			End If
			cr.印刷用_負担割 = c利用者_一覧.getSiteikyufuSeigen_Futanritu(cr, hk, Ryo1, FCLib.fc.d日付関係.当日(False))

			' DateSerial with day 0 gives the last day of the month before the start month, e.g. a
			' start in April looks up the certificate in effect on the last day of March; none
			' there leaves the previous level blank.
			hk = cr.GetHokensyoInf(DateSerial(西暦Y_Int(hk(False)), 西暦M_Int(hk(False)), 0), False, "")
			If "" <> hk.HihoNo Then
				If hk.Yokaigodo = "事業対象者" Then
					cr.直前の要介護度 = "事業対象"
				Else
					cr.直前の要介護度 = hk.Yokaigodo
				End If
			Else
				cr.直前の要介護度 = ""
			End If
			rList.Add(cr)
			' Lets the UI process messages during the loop over all cached users.
			FCLib.fc._DoEvents()
		Next
		Return rList
	End Function
	''' <summary>
	''' Adds the title, print date, a mode label, a grey bar, the column headings and a bold rule,
	''' and returns through endOfTop the y where detail rows start; column x positions here must
	''' match those in print被保険者証一覧_明細.
	''' </summary>
	Private Sub print被保険者証一覧_ヘッダ(ByVal pdList As List(Of c印刷_Cell), ByRef endOfTop As Integer, ByVal i3ヶ月以内の期限切れ利用者マーク As String)
		Dim Backcol1 As Color = Color.FromArgb(212, 212, 212)
		Dim 罫線Width = 2690
		Dim 上余白 = 50
		Dim 左余白 = 20
		Dim X1 = 30
		Dim XX_保険者番号 = 1530
		Dim XX_保険者名 = 1570

		Dim Y_枠_上端 = 200
		Dim XX_被保険者番号 = 580
		Dim XX_氏名 = XX_被保険者番号 + 250
		Dim XX_生年月日 = XX_氏名 + 300
		Dim XX_性別 = XX_生年月日 + 330
		Dim XX_有効 = XX_性別 + 80
		Dim XX_認定の有効期間 = XX_有効 + 40
		Dim XX_要介護度 = 2420
		Dim XX_担当者 = XX_要介護度 + 170 - 20

		Dim prevCell As c印刷_Cell
		Dim fcell As c印刷_Cell
		fcell = New c印刷_Cell
		pdList.Add(fcell)
		With fcell
			.FontName = "ＭＳ ゴシック"
			.Fontsize = 13
			.FontBold = True
			.WithUnderLine = 4
			If c印刷_被保険者証一覧.Isソート順_氏名 Then
				.Text1 = "   被 保 険 者 証 一 覧 (名前順)   "
			Else
				.Text1 = "   被 保 険 者 証 一 覧 (保険者番号・被保険者番号順)   "
			End If
			.TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央揃え
			.TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.中央寄せ
			.NoFrame = True

			.left = 0
			.top = 170 '上半分は表示されないため、所定よりも上から印刷開始'
			.height = 0
			.width = 罫線Width
		End With
		fcell = New c印刷_Cell
		pdList.Add(fcell)
		With fcell
			.FontName = "ＭＳ ゴシック"
			.Fontsize = 10
			.FontBold = False
			.Text1 = FCLib.fc.d日付関係.__和暦YMD_MyDate内部用(印刷日付, "")
			.TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左寄せ
			.TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.中央寄せ
			.NoFrame = True

			.left = 罫線Width - 450
			.top = 70
			.height = 50 : .width = 0
		End With
		prevCell = fcell
		fcell = New c印刷_Cell
		pdList.Add(fcell)
		' A non-empty mark means expiry mode; lengths 1, 2 and 3 select the one-, two- and
		' three-month labels, other lengths leave the text empty.
		If 0 < Len(i3ヶ月以内の期限切れ利用者マーク) Then
			With fcell
				.FontName = "ＭＳ ゴシック"
				.Fontsize = 10
				.FontBold = False
				Dim x As String = "有効期間切れ："
				If 1 = Len(i3ヶ月以内の期限切れ利用者マーク) Then
					.Text1 = x & "一ヶ月以内"
				ElseIf 2 = Len(i3ヶ月以内の期限切れ利用者マーク) Then
					.Text1 = x & "二ヶ月以内"

				ElseIf 3 = Len(i3ヶ月以内の期限切れ利用者マーク) Then
					.Text1 = x & "三ヶ月以内"

				End If
				.TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左寄せ
				.TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.中央寄せ
				.NoFrame = True

				.left = 50
				.top = 70
				.height = 50 : .width = 0
			End With
		Else
			With fcell
				.FontName = "ＭＳ ゴシック"
				.Fontsize = 10
				.FontBold = False
				' Without a mark, the label names the specified month only in start- or end-month
				' mode.
				If Not FCLib.mAdo.isNullDate(指定年月日) Then
					If Is開始日付指定 Then
						.Text1 = "開始月指定：" & FCLib.fc.d日付関係.和暦YM(指定年月日, False)
					ElseIf Is終了日付指定 Then
						.Text1 = "終了月指定：" & FCLib.fc.d日付関係.和暦YM(指定年月日, False)
					End If
				End If
				.TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左寄せ
				.TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.中央寄せ
				.NoFrame = True

				.left = 50
				.top = 70
				.height = 50 : .width = 0
			End With
		End If


		Dim bar_width = 罫線Width - 左余白
		fcell = New c印刷_Cell
		pdList.Add(fcell)
		With fcell
			.NoFrame = True
			.BackColor = Backcol1
			.left = 左余白
			.top = Y_枠_上端
			.height = 20
			.width = bar_width + 50
		End With

		fcell = New c印刷_Cell
		pdList.Add(fcell)
		With fcell
			.FontName = "ＭＳ ゴシック"
			.Fontsize = 10
			.FontBold = False
			.Text1 = "　　保険者番号・保険者名"
			.TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左寄せ
			.NoFrame = True

			.left = X1 + 20
			.top = Y_枠_上端 + 40
			.height = 55 : .width = 0
		End With
		prevCell = fcell
		' Each sideways CellCopy clones the previous heading cell into pdList, so only changed
		' properties are set and earlier settings carry forward.
		prevCell = prevCell.CellCopy(prevCell, pdList, FCLib.en.印刷セル_コピー方向.横方向, 1)
		With prevCell
			.FontName = "ＭＳ ゴシック"
			.Fontsize = 7
			.left = XX_要介護度 - 140 - 60
			.Text1 = "直前の"
			.Text2 = "要介護度"
		End With
		prevCell = prevCell.CellCopy(prevCell, pdList, FCLib.en.印刷セル_コピー方向.横方向, 1)
		With prevCell
			.FontName = "ＭＳ ゴシック"
			.Fontsize = 10
			.left = XX_被保険者番号
			.Text1 = "被保険者番号"
		End With
		prevCell = prevCell.CellCopy(prevCell, pdList, FCLib.en.印刷セル_コピー方向.横方向, 1)
		With prevCell
			.left = XX_氏名 + 10
			.Text1 = "氏名"
		End With
		prevCell = prevCell.CellCopy(prevCell, pdList, FCLib.en.印刷セル_コピー方向.横方向, 1)
		With prevCell
			.left = XX_生年月日
			.Text1 = "生年月日"

		End With
		prevCell = prevCell.CellCopy(prevCell, pdList, FCLib.en.印刷セル_コピー方向.横方向, 1)
		With prevCell
			.left = XX_性別 - 15 - 40
			.Text1 = "性別"
		End With
		prevCell = prevCell.CellCopy(prevCell, pdList, FCLib.en.印刷セル_コピー方向.横方向, 1)
		With prevCell
			.left = XX_有効 - 5 - 40
			.Text1 = "有効"
		End With
		prevCell = prevCell.CellCopy(prevCell, pdList, FCLib.en.印刷セル_コピー方向.横方向, 1)
		With prevCell
			.left = XX_認定の有効期間 + 200 - 40
			.Text1 = "認定の有効期間"
		End With
		prevCell = prevCell.CellCopy(prevCell, pdList, FCLib.en.印刷セル_コピー方向.横方向, 1)
		With prevCell
			.left = XX_要介護度 - 60
			.Text1 = "要介護度"
		End With
		prevCell = prevCell.CellCopy(prevCell, pdList, FCLib.en.印刷セル_コピー方向.横方向, 1)
		With prevCell
			.left = XX_要介護度 + 95
			.Text1 = "割"
		End With
		prevCell = prevCell.CellCopy(prevCell, pdList, FCLib.en.印刷セル_コピー方向.横方向, 1)
		With prevCell
			.left = XX_担当者
			.Text1 = "担当者"
		End With
		' Detail rows begin one heading height (55) below the heading line.
		endOfTop = prevCell.Top + 55
		' Copied downward to become the bold rule under the headings.
		prevCell = prevCell.CellCopy(prevCell, pdList, FCLib.en.印刷セル_コピー方向.縦方向, 1)
		With prevCell
			.left = 左余白
			.AttrLine = True
			.FrameBold = 2
			.width = 罫線Width - .left + 50
			.top = .top + .height
			.height = 0
		End With
	End Sub
	''' <summary>
	''' Adds one row of cells at TopOfDetail and advances it by the row height of 55, so consecutive
	''' calls stack rows.
	''' </summary>
	Private Sub print被保険者証一覧_明細(ByVal cr As cCashRiyosya, ByVal pdList As List(Of c印刷_Cell), ByRef TopOfDetail As Integer)
		Dim 罫線Width = 2690

		Dim 左余白 = 20
		Dim X1 = 30
		Dim XX_保険者番号 = 1530
		Dim XX_保険者名 = 1570

		Dim Y_枠_上端 = 200
		Dim XX_被保険者番号 = 580
		Dim XX_氏名 = XX_被保険者番号 + 250
		Dim XX_生年月日 = XX_氏名 + 300
		Dim XX_性別 = XX_生年月日 + 330
		Dim XX_有効 = XX_性別 + 80
		Dim XX_認定の有効期間 = XX_有効 + 40

		Dim prevCell As c印刷_Cell
		Dim fcell As c印刷_Cell


		Dim XX_要介護度 = 2420
		Dim XX_担当者 = XX_要介護度 + 170 - 20

		fcell = New c印刷_Cell
		pdList.Add(fcell)
		With fcell
			.NoFrame = True
			.FontName = "ＭＳ ゴシック"
			.Fontsize = 8
			.top = TopOfDetail + 30
			.left = XX_要介護度 - 80 - 60
			' Padding with four full-width spaces and cutting to four characters gives the
			' bracketed previous care level a fixed width.
			.Text1 = "(" & Mid(cr.直前の要介護度 & "　　　　", 1, 4) & ")"
			.TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央揃え
		End With

		fcell = New c印刷_Cell
		pdList.Add(fcell)
		With fcell
			.FontName = "ＭＳ ゴシック"
			.Fontsize = 10
			.FontBold = False
			.TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左寄せ
			.TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.中央揃え
			.NoFrame = True
			.left = X1


			Dim hk As cデータ_保険者

			' The insurer is looked up from the first six characters of the key built in
			' makeRiyosyaList.
			hk = mCashManager.Get保険者情報(Mid(cr.印刷ソート用_保険者_被保番号, 1, 6))
			.Text1 = hk.保険者番号 & " " & Mid(hk.保険者名, 1, 15)
			.top = TopOfDetail
			.width = 0 : .height = 55
			TopOfDetail = fcell.top + .height
		End With

		prevCell = fcell
		prevCell = prevCell.CellCopy(prevCell, pdList, FCLib.en.印刷セル_コピー方向.横方向, 1)
		With prevCell
			.left = XX_被保険者番号
			.Text1 = Mid(cr.印刷ソート用_保険者_被保番号, 7)
			' An empty insured number padded to 10 digits becomes all zeros, so it prints blank.
			If "0000000000" = .Text1 Then
				.Text1 = ""
			End If
		End With
		prevCell = prevCell.CellCopy(prevCell, pdList, FCLib.en.印刷セル_コピー方向.横方向, 1)
		With prevCell
			.left = XX_氏名 - 20
			.Text1 = FCLib.fc.s文字関係.Mid_半角文字数指定(cr.simei, 15, False)
		End With
		prevCell = prevCell.CellCopy(prevCell, pdList, FCLib.en.印刷セル_コピー方向.横方向, 1)
		With prevCell
			.left = XX_生年月日 - 30
			.Text1 = FCLib.fc.d日付関係.__和暦YMD_印刷用_年号の後に空白無し(cr.birth, "", "　　  年  月  日")
		End With
		prevCell = prevCell.CellCopy(prevCell, pdList, FCLib.en.印刷セル_コピー方向.横方向, 1)
		With prevCell
			.left = XX_性別 - 40
			.Text1 = Mid(cr.seibetu, 1, 1)
		End With
		prevCell = prevCell.CellCopy(prevCell, pdList, FCLib.en.印刷セル_コピー方向.横方向, 1)
		With prevCell
			.left = XX_有効 - 40
			' The mark prints only when the validity end is after the print date.
			If cr.印刷用_有効期間_終了 > 印刷日付 Then
				.Text1 = "●"
			End If
		End With

		Dim kikanStart_, kikanEnd_ As String

		kikanStart_ = FCLib.fc.d日付関係.__和暦YMD_印刷用_年号の後に空白無し(cr.印刷用_有効期間_開始, "", "　　  年  月  日")
		kikanEnd_ = FCLib.fc.d日付関係.__和暦YMD_印刷用_年号の後に空白無し_無期限対応(cr.印刷用_有効期間_終了, "", "　　  年  月  日")
		prevCell = prevCell.CellCopy(prevCell, pdList, FCLib.en.印刷セル_コピー方向.横方向, 1)
		With prevCell
			.left = XX_認定の有効期間 - 40
			.Text1 = Trim(kikanStart_) & " ～ " & kikanEnd_
		End With

		prevCell = prevCell.CellCopy(prevCell, pdList, FCLib.en.印刷セル_コピー方向.横方向, 1)
		With prevCell
			.left = XX_要介護度 - 60
			.Text1 = cr.印刷用_要介護度
		End With

		prevCell = prevCell.CellCopy(prevCell, pdList, FCLib.en.印刷セル_コピー方向.横方向, 1)
		With prevCell
			.left = XX_要介護度 + 95 : .width = 45
			.TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右寄せ
			.Text1 = cr.印刷用_負担割
		End With
		prevCell = prevCell.CellCopy(prevCell, pdList, FCLib.en.印刷セル_コピー方向.横方向, 1)
		With prevCell
			.left = XX_担当者 : .width = 0
			.TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左寄せ
			.Text1 = Mid(cr.TantosyaMei, 1, 4)
		End With
		' A thin rule under each row, against the bold one under the headings.
		prevCell = prevCell.CellCopy(prevCell, pdList, FCLib.en.印刷セル_コピー方向.縦方向, 1)
		With prevCell
			.AttrLine = True
			.FrameBold = 1
			.top = .top + .height
			.left = 左余白
			.width = 罫線Width - .left + 50
			.height = 0
		End With

	End Sub
	''' <summary>
	''' Continues below the page's last cell: the group count when is改ページ, the total when isLast,
	''' then the page number at a fixed spot near the bottom.
	''' </summary>
	Private Sub print被保険者証一覧_フッタ(ByVal pdList As List(Of c印刷_Cell), ByVal riyosyaCnt As Integer, ByVal pageNo As Integer, ByVal isLast As Boolean, ByVal is改ページ As Boolean, ByVal i3ヶ月以内オプション_期限別Count As Integer)
		Dim 罫線Width = 2690
		Dim 左余白 = 20
		Dim X1 = 30
		Dim prevCell As c印刷_Cell
		Dim fcell As c印刷_Cell
		prevCell = pdList(pdList.Count - 1).CellCopy(pdList(pdList.Count - 1), pdList, FCLib.en.印刷セル_コピー方向.縦方向, 1)
		fcell = prevCell
		'改ページ時は、期限切れの人数を表示'
		If is改ページ Then
			prevCell = prevCell.CellCopy(fcell, pdList, FCLib.en.印刷セル_コピー方向.下方向, 1)
			With prevCell
				.AttrLine = False : .NoFrame = True : .top = .top + 10 + 10 + 10 : .left = X1
				.Fontsize = 11
				.Text1 = i3ヶ月以内オプション_期限別Count & "名"
			End With
			fcell = prevCell
		End If

		If isLast Then
			prevCell = prevCell.CellCopy(fcell, pdList, FCLib.en.印刷セル_コピー方向.下方向, 1)
			With prevCell
				.AttrLine = False : .NoFrame = True : .top = .top + 10 + 10 + 20 : .left = X1
				.Fontsize = 11
				.Text1 = "全" & riyosyaCnt & "名"
			End With
		End If
		' The page number always prints, copied from the group-count cell when one was added, else
		' from the first copy.
		prevCell = prevCell.CellCopy(fcell, pdList, FCLib.en.印刷セル_コピー方向.横方向, 1)
		With prevCell
			.AttrLine = False : .NoFrame = True : .top = 1750 + 0 : .left = 1350
			.width = 100 : .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央揃え
			.Text1 = "- " & pageNo & " -"
		End With
	End Sub


#Region "nested"
	''' <summary>
	''' Null entries sort first; a mark of length N adds prefix "0N_" and no mark adds "99", so
	''' one-month marks come first and unmarked users last. Within a prefix, the shared choice
	''' compares kana names or the insurer key, and equal keys return 0.
	''' </summary>
	Private Class cソート_利用者データ
		Implements IComparer(Of cCashRiyosya)

		Public Function Compare(ByVal x As cCashRiyosya, ByVal y As cCashRiyosya) As Integer Implements System.Collections.Generic.IComparer(Of cCashRiyosya).Compare
			If x Is Nothing AndAlso y Is Nothing Then
				Return 0
			ElseIf x Is Nothing AndAlso Not y Is Nothing Then
				Return -1
			ElseIf Not x Is Nothing AndAlso y Is Nothing Then
				Return 1
			Else
				Dim xx As String = "99" : Dim yx As String = "99"
				If 0 < Len(x.印刷用_終了期限_マーク) Then
					xx = Format(Len(x.印刷用_終了期限_マーク), "00") & "_"
				End If
				If 0 < Len(y.印刷用_終了期限_マーク) Then
					yx = Format(Len(y.印刷用_終了期限_マーク), "00") & "_"
				End If

				If c印刷_被保険者証一覧.Isソート順_氏名 Then

					Dim x1 As String = xx & cCashComparer(Of cCashRiyosya).f_Adjustソート用_姓名(x.KanaSei & " " & x.KanaMei)
					Dim y1 As String = yx & cCashComparer(Of cCashRiyosya).f_Adjustソート用_姓名(y.KanaSei & " " & y.KanaMei)

					If StrComp(x1, y1) < 0 Then
						Return -1
					ElseIf StrComp(x1, y1) > 0 Then
						Return 1
					End If
				Else
					Dim x1 As String = xx & x.印刷ソート用_保険者_被保番号
					Dim y1 As String = yx & y.印刷ソート用_保険者_被保番号

					If x1 < y1 Then Return -1
					If x1 > y1 Then Return 1
				End If
				Return 0
			End If
		End Function
	End Class
#End Region

End Class
