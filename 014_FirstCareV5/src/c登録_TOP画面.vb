' Drives the registration top screen. It builds the f登録_TOP画面 form, fills a service-type combo
' from the mSyuruiList codes that have an own office in mCashManager, and switches between two
' overlapping panels, an explanation page and a statistics page, chosen by the shared Run.PageNo.
' The statistics page counts staff, insurers, offices, holidays or rooms, own services and
' extra-cost services from mCashManager caches, and the combo selection drives the staff pie chart
' and the qualification list. Handlers wired in AddHandler_Sub export tables to CSV through
' SaveFileDialog1, open fax dialogs after a licence check, and open a bulk copy tool. The
' constructor must run before クライアントForm_Myプログラム開始, which fills the combo before the first page is
' drawn because showPage does nothing without a selected item.
Imports FCLib

Public Class c登録_TOP画面
	Inherits c画面_基本
	''' <summary>
	''' Owned form that every handler reads. クライアントForm_Nothing clears it, and after that
	''' クライアントForm_最小化 exits early.
	''' </summary>
	Private WithEvents クライアントForm As f登録_TOP画面
	''' <summary>
	''' Service-type codes laid out in pairs. make自社サービスリスト skips a code equal to the one just
	''' before it, so "71","71" yields one entry. For the combo it keeps only codes at even
	''' positions: "43" at position 0 is used and "46" at position 1 is not. "78" sits at odd
	''' position 47 and is kept by a special case. Codes "A1" to "AF" occupy positions 38 to 46, and
	''' initCombo drops those beginning with "A".
	''' </summary>
	Private mSyuruiList() As String = {"43", "46",
												 "11", "61",
												 "12", "62",
												 "13", "63",
												 "14", "64",
												 "15", "65",
												 "16", "66",
												 "17", "67",
												 "72", "74",
												 "73", "75",
												 "71", "71",
												 "31", "34",
												 "32", "37",
												 "33", "35",
												 "21", "24",
												 "76", "76",
												 "77", "77",
												 "68", "69",
												 "79", "79",
												 "A1", "A2", "A3", "A4", "A5", "A6", "A7", "A8",
												 "AF",
												 "78", "78"}
	Private mBtn職員情報_CSV出力 As Button
	Private mBtn事業所情報_CSV出力 As Button

	''' <summary>
	''' Builds and lays out the form and wires its events. This must finish before
	''' クライアントForm_Myプログラム開始 runs.
	''' </summary>
	Public Sub New()
		'クライアントFormの生成
		クライアントForm = New f登録_TOP画面
		'コントロールの初期状態設定(表示←→非表示)
		初期処理前_コントロール非表示()

		'-------
		'ボタン
		'-------
		With クライアントForm
			' Images are picked from Run.MajorNo and Run.MinorNo only here, so changing those
			' values later does not redraw these pictures.
			.PictureBox1.Image = RunNew_タブボタン_タブシート.GetTOP画面背景Image(Run.MajorNo)
			.pic背景_機能説明.Image = RunNew_タブボタン_タブシート.Get機能説明Image(Run.MinorNo)

			'----------
			'統計情報_機能説明
			'----------
			'項目クリア
			c統計情報.Clear数値項目_デザイン値(.zBase統計情報)
			'サイズ調整
			.zBase統計情報.Width = 1020 : .zBase統計情報.Height = 667
			.zBase統計情報.Top = 0 : .zBase統計情報.Left = 0
			'機能説明ベース設定
			.zBase機能説明.Width = .zBase統計情報.Width
			' The explanation panel gets exactly the statistics panel's bounds, 1020 by 667 at the
			' origin. Because the two overlap, dispPage switches pages only by sending the unused
			' panel to the back.
			.zBase機能説明.Height = .zBase統計情報.Height
			.zBase機能説明.Top = .zBase統計情報.Top
			.zBase機能説明.Left = .zBase統計情報.Left

			' Relabels match showPage. In residence mode it counts cached rooms into the holiday
			' labels and counts cデータ_登録_有料サービス_201910 entries for the extra-cost labels.
			If FCLib.fc.Is居住モード Then
				.grpその他情報.Text = "部屋情報"
				.Label9.Text = "件"
				.grp保険外サービス情報.Text = "料金情報"
			End If

			' dispPage disables the button of the page being shown. Its disabled colours are
			' therefore copied from its selected colours, so the active page's button looks
			' selected rather than greyed.
			With .btn表示内容_機能説明
				._My無効_文字色 = ._My選択中_文字色
				._My無効_表面色 = ._My選択中_表面色
				._My無効_左上枠色 = ._My選択中_左上枠色
				._My無効_右下枠色 = ._My選択中_右下枠色
			End With

			With .btn表示内容_統計情報
				' Without the 統計情報 permission the statistics button stays disabled and the shared
				' page number is forced to 1, so the first dispPage opens the explanation page.
				' dispPage re-checks the permission whenever it re-enables this button.
				If PropRes.IsUser統計情報_登録情報 Then
					._My無効_文字色 = ._My選択中_文字色
					._My無効_表面色 = ._My選択中_表面色
					._My無効_左上枠色 = ._My選択中_左上枠色
					._My無効_右下枠色 = ._My選択中_右下枠色
				Else
					.Enabled = False
					Run.PageNo = 1
				End If
			End With

		End With

		' Handlers must be attached before クライアントForm_Myプログラム開始. There, selecting the first combo
		' item in initCombo raises SelectedIndexChanged, which fills the qualification list
		' through クライアントForm_cmbサービス種類Click.
		AddHandler_Sub()

		' Publishes the form through the shared Run object and flags that loading has completed.
		Run.クライアントForm = Me.クライアントForm
		Run.クライアントFormLoadCompeted = True
		'コントロールリストを作成します
		Dim listCon As List(Of cItemData) = MyBase.CreateControlList
	End Sub
	''' <summary>
	''' Start-up order matters. initCombo sets a selected item first because showPage exits when the
	''' combo has none. The page drawn is whatever Run.PageNo already holds, which is 1 if the
	''' constructor forced it.
	''' </summary>
	Public Overrides Sub クライアントForm_Myプログラム開始()
		initCombo()
		calc統計情報()
		dispPage(Run.PageNo)
		Dim listCon As List(Of Control) = Nothing
		初期処理前_コントロール全表示(listCon)

		'保険外サービスの更新権限がある場合にだけ、ボタンを使えるようにする
		If PropRes_.Is権限_各種登録情報_保険外サービスの更新権限() Then
			Me.クライアントForm.btn保険外サービス一括複写.Enabled = True
		Else
			Me.クライアントForm.btn保険外サービス一括複写.Enabled = False
		End If

		'楽々インポート追加に伴い、専用のメニューを非表示にする
		Me.クライアントForm.btn保険外サービス一括複写.Visible = False
	End Sub
	''' <summary>
	''' Fills the service-type combo from make自社サービスリスト(False), whose 内部キー is the bare service-type
	''' code. Clearing first makes repeated calls replace the items rather than append to them.
	''' </summary>
	Private Sub initCombo()
		'クライアントFormでの基本項目の初期化を行って下さい
		Dim mList As List(Of FCLib.cComboData) = make自社サービスリスト(False)

		With クライアントForm.cmbサービス種類
			With .Items
				.Clear() '未設定の状態が存在しないために、必ずアイテムは存在する
				For Each cmbデータ As FCLib.cComboData In mList
					' Only the first character is tested, so "A1" to "AF" are excluded while every
					' numeric code passes. Any key containing "76" widens the drop-down to 200
					' pixels.
					If Mid(cmbデータ.内部キー, 1, 1) = "A" Then Continue For
					.Add(cmbデータ)
					If 0 < InStr(cmbデータ.内部キー, "76") Then
						Me.クライアントForm.cmbサービス種類.DropDownWidth = 200
					End If
				Next
			End With
			' Selecting mList(0) fires SelectedIndexChanged. The guard skips this when no code has
			' an own office and the list is empty.
			If .Items.Count > 0 Then .SelectedItem = mList(0)
		End With
	End Sub
	''' <summary>
	''' Returns one entry per distinct mSyuruiList code for which mCashManager gives a non-empty
	''' own-office key. With the default True, each such code becomes a display row carrying the
	''' office number and PK, as the statistics page lists them. With False, only combo candidates
	''' are kept, each holding the numbered name and the bare code.
	''' </summary>
	Private Function make自社サービスリスト(Optional ByVal is自社サービス種類リスト用 As Boolean = True) As List(Of FCLib.cComboData)
		Dim mList As New List(Of FCLib.cComboData)

		'サービス種類単位でのイテレーション
		For i As Integer = 0 To mSyuruiList.Length - 1
			' Only neighbouring duplicates are caught, and in mSyuruiList every repeated code is
			' adjacent to its twin.
			If 0 < i Then
				If mSyuruiList(i) = mSyuruiList(i - 1) Then Continue For
			End If
			Dim サービス種類 As String = mSyuruiList(i)

			' Codes with no own office after authorisation are skipped, so the result depends on
			' mCashManager's cached office list at call time.
			If "" = mCashManager.認証適用後のサービス種類別自社FK_事業所List(サービス種類) Then Continue For
			Dim sj As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(mCashManager.認証適用後のサービス種類別自社FK_事業所List(サービス種類))

			Dim cmbData As FCLib.cComboData
			If is自社サービス種類リスト用 Then
				Dim name As String = ""
				' Code 76 gets a fixed label. Every other code shows as "code:short name", with
				' the name cut to at most 13 characters by Mid.
				If "76" = サービス種類 Then
					name = "76:定期巡回"
				Else
					name = サービス種類 & ":" & Mid(c請求_基本.Getサービス種類名称(サービス種類, en.Getサービス種類名称_オプション.短縮名), 1, 13)
				End If
				cmbData = New FCLib.cComboData(name, sj.事業所番号, 176, sj.PK_サービス事業者)
			Else
				' Mid(name, 4, 100) drops the first three characters of the 番号つき name before it
				' becomes the combo text.
				Dim name As String = c請求_基本.Getサービス種類名称(サービス種類, en.Getサービス種類名称_オプション.番号つき)
				cmbData = New FCLib.cComboData(Mid(name, 4, 100), サービス種類)
			End If

			' AndAlso binds tighter than OrElse, so an entry is kept when building the statistics
			' list, when i is even, or when the code is "78". For the combo, "11" at position 2 is
			' kept, "61" at position 3 is skipped, and "78" at position 47 survives only through
			' the last clause; its twin at 48 was already skipped as a duplicate.
			If is自社サービス種類リスト用 OrElse 0 = i Mod 2 OrElse サービス種類.Contains("A") = False AndAlso サービス種類 = "78" Then
			Else
				Continue For
			End If

			mList.Add(cmbData)
		Next i

		Return mList
	End Function
	''' <summary>
	''' Rebuilds the qualification list for the selected service type from Sum職員資格人数_サービス種類別. Rows
	''' without a name are skipped, the first three characters of each name are removed, and three
	''' names are swapped for their display labels before the counts are laid out.
	''' </summary>
	Private Sub show資格リスト()
		Dim sel_cd As FCLib.cComboData = CType(クライアントForm.cmbサービス種類.SelectedItem, FCLib.cComboData)
		' With nothing selected, the method returns before ListClear, so the list keeps its
		' previous rows.
		If sel_cd Is Nothing Then Exit Sub

		With クライアントForm.Myサービス種類別資格リスト
			.ListClear()

			'資格ごとに、ユーザが異なるために、OriginKey1の再定義は必要
			Dim e1 As List(Of c統計情報.c職員資格_Data) = c統計情報.c職員資格_Data.Sum職員資格人数_サービス種類別(sel_cd.内部キー)
			For Each cs As c統計情報.c職員資格_Data In e1
				If "" = cs.資格_名称 Then Continue For

				Dim 資格の名称 = Mid(cs.資格_名称, 4)

				Select Case 資格の名称
					Case "訪問介護員１級"
						資格の名称 = "実務者研修修了者"
					Case "訪問介護員２級"
						資格の名称 = "介護職員初任者研修修了者"
					Case "訪問介護員３級"
						資格の名称 = "訪問介護員３級（廃止）"
				End Select

				' The row text carries a leading space, and the key is empty.
				Dim cmbData As New FCLib.cComboData(" " & 資格の名称, "")

				Dim X As Integer = 0
				Dim ForeColor As Color
				X = 0 : ForeColor = System.Drawing.Color.Maroon
				'カウント
				X = 160
				' Each count is drawn at a fixed x position with "名" 14 pixels to its right: the
				' total at 160, then the four staff categories at 230, 280, 325 and 372. For
				' category counts 2, 1, 1 and 3, the total cell gets 7 formatted with "#0". Counts
				' are drawn in Maroon and "名" in black.
				cmbData._MyAddItem(c統計情報.EditNum(cs.人数_職員区分_常勤専従 + cs.人数_職員区分_常勤非専従 + cs.人数_職員区分_非常勤専従 + cs.人数_職員区分_非常勤非専従, "#0", ""), True, ForeColor, X)
				cmbData._MyAddItem("名", True, System.Drawing.Color.Black, X + 14)
				'常勤専従
				X = 230
				cmbData._MyAddItem(c統計情報.EditNum(cs.人数_職員区分_常勤専従, "#0", ""), True, ForeColor, X)
				cmbData._MyAddItem("名", True, System.Drawing.Color.Black, X + 14)
				'常勤非専従
				X = 280
				cmbData._MyAddItem(c統計情報.EditNum(cs.人数_職員区分_常勤非専従, "#0", ""), True, ForeColor, X)
				cmbData._MyAddItem("名", True, System.Drawing.Color.Black, X + 14)
				'非常勤専従
				X = 325
				cmbData._MyAddItem(c統計情報.EditNum(cs.人数_職員区分_非常勤専従, "#0", ""), True, ForeColor, X)
				cmbData._MyAddItem("名", True, System.Drawing.Color.Black, X + 14)
				'非常勤非専従
				X = 372
				cmbData._MyAddItem(c統計情報.EditNum(cs.人数_職員区分_非常勤非専従, "#0", ""), True, ForeColor, X)
				cmbData._MyAddItem("名", True, System.Drawing.Color.Black, X + 14)

				.ListAdd(cmbData)
			Next
			.Refresh()
		End With
	End Sub
	''' <summary>
	''' Left empty; the statistics are computed in showPage each time page 0 is shown.
	''' </summary>
	Private Sub calc統計情報()
	End Sub
	''' <summary>
	''' クライアントForm_Nothing();
	''' </summary>
	Public Overrides Sub クライアントForm_Nothing()
		クライアントForm = Nothing
	End Sub
	''' <summary>
	''' データオブジェクトを返す関数をオーバーライド
	''' </summary>
	''' <returns></returns>
	Public Overrides Function Getデータ_基本() As cデータ_基本
		' No data object belongs to this screen, so Nothing is returned.
		Return Nothing
	End Function
	''' <summary>
	''' クライアントフォームを返す関数のオーバーライド
	''' </summary>
	''' <returns>クライアントフォームを返します</returns>
	Public Overrides Function Getフォーム_クライアント() As Form
		Return クライアントForm
	End Function
	''' <summary>
	''' Nothing on this screen is validated, so every call returns True.
	''' </summary>
	Public Overrides Function IsDataOK(ByVal isNew As Boolean) As Boolean
		Return True
	End Function

	''' <summary>
	''' Runs on VisibleChanged. It shows the category common list while the form is visible and
	''' hides it otherwise.
	''' </summary>
	Private Sub クライアントForm_最小化(ByVal sender As Object, ByVal e As System.EventArgs)
		If クライアントForm Is Nothing Then Exit Sub
		If クライアントForm.Visible Then
			カテゴリ別共通リスト_通常表示()
		Else
			カテゴリ別共通リスト_非表示()
		End If

	End Sub
	''' <summary>
	''' Attaches every form event to this class. It is called only from the constructor; a second
	''' call would attach each handler twice.
	''' </summary>
	Private Sub AddHandler_Sub()
		With クライアントForm
			AddHandler .VisibleChanged, AddressOf クライアントForm_最小化
			AddHandler .btn表示内容_機能説明._MyClick, AddressOf クライアントForm_btn機能説明Click
			AddHandler .btn表示内容_統計情報._MyClick, AddressOf クライアントForm_btn統計情報Click
			AddHandler .cmbサービス種類.SelectedIndexChanged, AddressOf クライアントForm_cmbサービス種類Click
			AddHandler .btn職員情報CSV出力.Click, AddressOf クライアントForm_btn職員情報_CSV出力Click
			AddHandler .btn保険者情報CSV出力.Click, AddressOf クライアントForm_btn保険者情報_CSV出力Click
			AddHandler .btn事業所情報CSV出力.Click, AddressOf クライアントForm_btn事業所情報_CSV出力Click
			AddHandler .btn同報FAX送信._MyClick, AddressOf クライアントForm_btn同報FAX送信_Click
			AddHandler .btnFAX送信履歴._MyClick, AddressOf クライアントForm_btnFAX送信履歴_Click
			AddHandler .btn保険外サービスCSV出力.Click, AddressOf クライアントForm_btn保険外サービスCSV出力Click
			AddHandler .btn福祉用具情報CSV出力.Click, AddressOf クライアントForm_btn福祉用具情報CSV出力Click
			AddHandler .btn保険外サービス一括複写.Click, AddressOf クライアントForm_btn保険外サービス一括複写Click
		End With
	End Sub
	'----------------------------------------------
	Private Sub クライアントForm_btn福祉用具情報CSV出力Click(sender As Object, e As EventArgs)

		' Exports welfare equipment rental items. The options dialog picks filtering and sort
		' order, the save dialog picks the file, and each query row becomes one quoted CSV line.
		' The header string serves both as the first line and as the list of column names read
		' from the recordset, so each name in it must match a SELECT alias exactly.
		Dim basename As String = "福祉用具貸与品情報" & "_" & Now.ToString("yyyyMMdd")
		Dim header As String = "レコード作成情報,レコード更新情報,登録コード,有効区分,商品名カナ,商品名,貸与品の種類コード,貸与品の種類,商品コード,提供事業所番号,提供事業所名称,価格_令和元年9月以前,上限一覧年月_令和元年9月以前,全国平均貸与価格_令和元年9月以前,貸与価格の上限_令和元年9月以前,価格_令和元年10月以降,上限一覧年月_令和元年10月以降,全国平均貸与価格_令和元年10月以降,貸与価格の上限_令和元年10月以降,税区分,備考,会社名1,会社_担当者名1,会社_TEL1,会社_FAX1,会社_コメント1,会社名2,会社_担当者名2,会社_TEL2,会社_FAX2,会社_コメント2,会社名3,会社_担当者名3,会社_TEL3,会社_FAX3,会社_コメント3"
		Dim fname As String = ""

		Dim dlg As New dlg福祉用具貸与品CSV出力オプション

		'出力オプション指定
		With dlg
			' Cancelling the options dialog ends the export before any query runs or any file
			' dialog opens.
			If .ShowDialog(クライアントForm) = DialogResult.Cancel Then Return
		End With

		'SQL
		Dim sql As String = "SELECT "
		sql &= " FM.レコード作成情報 "
		sql &= " ,FM.レコード更新情報 "
		sql &= " ,FM.登録コード "
		sql &= " ,FM.有効フラグ 有効区分 "
		sql &= " ,FM.商品名_カナ 商品名カナ "
		sql &= " ,FM.商品名 "
		sql &= "	,FM.貸与品の種類 貸与品の種類コード "
		' The category code is kept raw as 貸与品の種類コード and also mapped to a numbered label. Codes
		' outside 1001 to 1013 map to an empty string.
		sql &= "	,CASE FM.貸与品の種類 "
		sql &= "		WHEN '1001' THEN '01.車いす' "
		sql &= "		WHEN '1002' THEN '02.車いす付属品' "
		sql &= "		WHEN '1003' THEN '03.特殊寝台' "
		sql &= "		WHEN '1004' THEN '04.特殊寝台付属品' "
		sql &= "		WHEN '1005' THEN '05.床ずれ防止用具' "
		sql &= "		WHEN '1006' THEN '06.体位変換器' "
		sql &= "		WHEN '1007' THEN '07.手すり' "
		sql &= "		WHEN '1008' THEN '08.スロープ' "
		sql &= "		WHEN '1009' THEN '09.歩行器' "
		sql &= "		WHEN '1010' THEN '10.歩行補助つえ' "
		sql &= "		WHEN '1011' THEN '11.徘徊感知機器' "
		sql &= "		WHEN '1012' THEN '12.移動用リフト' "
		sql &= "		WHEN '1013' THEN '13.自動排泄処理装置' "
		sql &= "		ELSE '' "
		sql &= "	END 貸与品の種類 "
		sql &= "	,FM.商品コード "
		sql &= "	,SJ.事業所番号 提供事業所番号 "
		sql &= "	,SJ.名称 提供事業所名称 "
		sql &= "	,FM.価格 価格_令和元年9月以前 "
		sql &= "	,FM.価格適用開始年月 上限一覧年月_令和元年9月以前 "
		sql &= "	,FJPTO.全国平均貸与価格_円 '全国平均貸与価格_令和元年9月以前' "
		sql &= "	,FJPTO.貸与価格の上限_円 貸与価格の上限_令和元年9月以前 "
		sql &= "	,FM.価格_201910 価格_令和元年10月以降 "
		sql &= "	,FM.価格適用開始年月_201910 上限一覧年月_令和元年10月以降 "
		sql &= "	,FJPFROM.全国平均貸与価格_円 '全国平均貸与価格_令和元年10月以降' "
		sql &= "	,FJPFROM.貸与価格の上限_円 貸与価格の上限_令和元年10月以降 "
		sql &= "	,CASE FM.税区分 "
		sql &= "		WHEN '課税' THEN '課税（内税）' "
		sql &= "		ELSE FM.税区分 "
		sql &= "	END 税区分 "
		sql &= " ,FM.備考 "
		sql &= " ,FM.会社名1 "
		sql &= " ,FM.会社_担当者名1 "
		sql &= " ,FM.会社_TEL1 "
		sql &= " ,FM.会社_FAX1 "
		sql &= " ,FM.会社_コメント1 "
		sql &= " ,FM.会社名2 "
		sql &= " ,FM.会社_担当者名2 "
		sql &= " ,FM.会社_TEL2 "
		sql &= " ,FM.会社_FAX2 "
		sql &= " ,FM.会社_コメント2 "
		sql &= " ,FM.会社名3 "
		sql &= " ,FM.会社_担当者名3 "
		sql &= " ,FM.会社_TEL3 "
		sql &= " ,FM.会社_FAX3 "
		sql &= " ,FM.会社_コメント3 "
		sql &= "FROM M_登録情報_福祉用具 FM "
		sql &= "	LEFT OUTER JOIN M_登録情報_サービス事業者 SJ ON "
		sql &= "     FM.FK_サービス事業者 = SJ.PK_サービス事業者 "
		' The ministry table is joined twice under two aliases. FJPTO matches on the first six
		' characters of the pre-October-2019 price month and FJPFROM on those of the later one, so
		' both price periods appear side by side in one row. LEFT joins keep items with no
		' ministry match, leaving those columns NULL.
		sql &= "	LEFT OUTER JOIN M_登録情報_福祉用具_厚労省 FJPTO ON "
		sql &= "     FM.商品コード = FJPTO.商品コード "
		sql &= "		AND LEFT(FM.価格適用開始年月, 6) = FJPTO.価格適用開始年月 "
		sql &= "		AND FJPTO.レコード削除情報 IS NULL "
		sql &= "	LEFT OUTER JOIN M_登録情報_福祉用具_厚労省 FJPFROM ON "
		sql &= "     FM.商品コード = FJPFROM.商品コード "
		sql &= "		AND LEFT(FM.価格適用開始年月_201910, 6) = FJPFROM.価格適用開始年月 "
		sql &= "		AND FJPFROM.レコード削除情報 IS NULL "
		sql &= "WHERE FM.レコード削除情報 IS NULL "
		' With the box ticked, only rows whose 有効フラグ is '1' are exported. Otherwise every row not
		' marked deleted is included.
		If dlg.ckbInvalid.Checked Then
			sql &= "	AND FM.有効フラグ = '1' "
		End If
		sql &= "ORDER BY "
		' Select Case True runs the branch of the first checked radio button. ORDER BY can use the
		' SELECT aliases here because it is evaluated after the select list.
		Select Case True
			Case dlg.rbtSortItemCd.Checked
				sql &= "	商品コード, 商品名カナ, 貸与品の種類コード, 上限一覧年月_令和元年9月以前, 上限一覧年月_令和元年10月以降 "
			Case dlg.rbtSortItemKana.Checked
				sql &= "	商品名カナ, 商品コード, 貸与品の種類コード, 上限一覧年月_令和元年9月以前, 上限一覧年月_令和元年10月以降 "
			Case dlg.rbtSortItemType.Checked
				sql &= "	貸与品の種類コード, 商品コード, 商品名カナ, 上限一覧年月_令和元年9月以前, 上限一覧年月_令和元年10月以降 "
		End Select

		'データの取得
		Try
			With クライアントForm.SaveFileDialog1
				.Title = "福祉用具貸与品のCSVデータを保存するフォルダとファイル名を指定してください。"
				.CheckPathExists = True
				.FileName = basename
				.InitialDirectory = ""
				.Filter = "CSVファイル(*.CSV)|*.CSV|全てのファイル(*.*)|*.*"
				'ダイアログを表示する
				If .ShowDialog() = DialogResult.Cancel Then Exit Sub

				fname = .FileName

				' The query runs only after a file name is chosen. An empty result shows message
				' 1003 and writes nothing.
				Dim ado As New cAdo(True)
				ado.GetRs(sql)
				If ado.EOF Then
					PropMsg.Show("1003", MsgBoxStyle.OkOnly, "")
					Return
				End If

				Dim arr() As String = Split(header, ",")

				Dim listCsv As New List(Of String)
				listCsv.Add(header)

				' Each field is wrapped in double quotes. 備考 first passes through DecodeChar with
				' True; the other columns are written as GetString returns them.
				While Not ado.EOF
					Dim rowData As String = ""
					For Each colName As String In arr
						If rowData <> "" Then
							rowData &= ","
						End If
						Select Case colName
							Case "備考"
								rowData &= """" & fc.s文字関係.DecodeChar(ado.GetString(colName), True) & """"
							Case Else
								rowData &= """" & ado.GetString(colName) & """"
						End Select
					Next
					listCsv.Add(rowData)
					ado.MoveNext()
				End While

				' When WriteAll returns False, the failure text names the base file name.
				' Exceptions from the query or the write are caught below and shown with their
				' message.
				If cCsvFile.WriteAll(listCsv.ToArray(), fname, Nothing) Then
					PropMsg.Show("3950", MsgBoxStyle.OkOnly, basename)
				Else
					MsgBox(basename & "のCSV出力に失敗しました。" & vbCrLf & "ファイルを開いている場合は閉じてから操作してください。")
				End If

			End With
		Catch ex As Exception
			MsgBox("CSVファイルの書き出しに失敗しました。" & ex.Message)
		End Try
	End Sub
	'----------------------------------------------
	Private Sub クライアントForm_btn保険外サービスCSV出力Click(sender As Object, e As EventArgs)
		'１．画面からオプションを指定
		Using hokengaiOpt As New dlg保険外サービスCSV出力オプション
		' Cancelling the options dialog ends the method. The Using block disposes the dialog once
		' all chosen exports are done.
		If hokengaiOpt.ShowDialog(クライアントForm) = DialogResult.Cancel Then Exit Sub

		'----旧保険外サービス----
		Dim basename1 As String = hokengaiOpt.RadioButton1.Text
		' Rows whose 介護保険サービス種類との関連 starts with '2' go to the first set, and those starting with
		' '1' go to the second. The second set uses the TableA alias because its FROM clause joins
		' the provider table.
		Dim wkey1 As String = FCLib.mAdo.AdoMakeSqlWhere("", False) _
	 & "SubString([介護保険サービス種類との関連], 1, 1) = '2'"

		Dim basename2 As String = hokengaiOpt.RadioButton2.Text
		Dim wkey2 As String = FCLib.mAdo.AdoMakeSqlWhere("TableA", False) _
	 & "SubString([介護保険サービス種類との関連], 1, 1) = '1'"

		'----居住保険外サービス----
		'おおもとのタグにサービス種類が設定されている
		Dim basename3 As String = hokengaiOpt.RadioButton3.Tag.ToString
		' Residence services are split by 対象_サービス種類. One set takes NULL or anything other than '5'
		' and '05', the other takes '5' or '05', so both spellings of that code are matched.
		Dim wkey3 As String = FCLib.mAdo.AdoMakeSqlWhere("", False) _
	 & "([対象_サービス種類] Is Null Or ([対象_サービス種類] <> '5' And [対象_サービス種類] <> '05'))"

		Dim basename4 As String = hokengaiOpt.RadioButton3.Text
		Dim wkey4 As String = FCLib.mAdo.AdoMakeSqlWhere("", False) _
	 & "([対象_サービス種類] = '5' Or [対象_サービス種類] = '05')"

		'----保険外サービス201910----
		'旧保険外サービス
		Dim header1 As String = "旧保険外_" & hokengaiOpt.RadioButton7.Text
		' The older-table sets reuse the same filters. Only their titles differ, each prefixed
		' with "旧保険外_".
		Dim wkey1_201910 As String = wkey1
		'旧保険外サービス(保険内単独)
		Dim header2 As String = "旧保険外_" & hokengaiOpt.RadioButton8.Text
		Dim wkey2_201910 As String = wkey2
		'居住保険外サービス
		Dim header3 As String = "旧保険外_" & hokengaiOpt.RadioButton9.Tag.ToString
		Dim wkey3_201910 As String = wkey3
		'居住保険外サービス（訪問介護用）
		Dim header4 As String = "旧保険外_" & hokengaiOpt.RadioButton9.Text
		Dim wkey4_201910 As String = wkey4
		'月単位か日単位
		Dim timeunit As Boolean = (hokengaiOpt.RadioButton7.Checked OrElse hokengaiOpt.RadioButton8.Checked OrElse hokengaiOpt.RadioButton9.Checked) OrElse hokengaiOpt.RadioButton11.Checked
		'使用停止分を含めるか否か　デフォルは含めない
		Dim where_routin As String = String.Empty
		Dim where_routin2 As String = String.Empty
		' Ticking CheckBox1 limits rows to 有効フラグ '1'. The text starts with " And" so it can follow
		' the type filter, and the joined sets use the TableA-qualified form.
		If hokengaiOpt.CheckBox1.Checked Then
			where_routin = " And 有効フラグ = '1'"
			where_routin2 = " And TableA.有効フラグ = '1'"
		End If

		Dim orderby_routin As String
		orderby_routin = " order by "

		' The sort column comes from RadioButton6, 5 or 4, whichever is found checked first in
		' that order of testing.
		Select Case True
			Case hokengaiOpt.RadioButton6.Checked
				orderby_routin &= "名称カナ"
			Case hokengaiOpt.RadioButton5.Checked
				orderby_routin &= "課金コード"
			Case hokengaiOpt.RadioButton4.Checked
				orderby_routin &= "表示順SEQ番号"
		End Select

		' Each export is described by a list of strings: [0] the default file name and title, [1]
		' the FROM clause, [2] the comma-separated column list, and [3] the WHERE plus ORDER BY
		' text. The loop below reads only these four indexes.
		Dim aa_info As New List(Of String)
		aa_info.Add(basename1)
		aa_info.Add("M_登録情報_保険外サービス_201910")
		aa_info.Add("有効フラグ,無効理由,課金コード,名称カナ,課金名称,分類,金額_本体,税区分,金額,料金計算単位,課金単位名称,刻み単位,医療費控除の対象とする,回数を印刷しない,介護保険の対象とする,社会福祉法人軽減の対象とする,カレンダー・予定表には印刷しない,備考,種類11_訪問介護,種類12_訪問入浴,種類13_訪問看護,種類14_訪問リハ,種類15_通所介護,種類16_通所リハ,種類17_用具貸与,種類31_療養指導,種類72_地域密着通所介護,種類73_小規模多機能,種類77_複合型サービス,種類76_定期巡回,種類78_地域密着型通所介護")
		aa_info.Add(wkey1 & where_routin & orderby_routin)
		Dim aa_info2 As New List(Of String)
		aa_info2.Add(basename2)
		' Joining the provider table adds TableB.事業所番号 and 名称; the title row later relabels both.
		aa_info2.Add("M_登録情報_保険外サービス_201910 as TableA left join M_登録情報_サービス事業者 as TableB on PK_サービス事業者 = FK_サービス事業者")
		aa_info2.Add("TableA.有効フラグ,TableA.無効理由,課金コード,名称カナ,課金名称,分類,TableB.事業所番号,名称,金額_本体,税区分,金額,料金計算単位,課金単位名称,刻み単位,医療費控除の対象とする,回数を印刷しない,介護保険の対象とする,社会福祉法人軽減の対象とする,カレンダー・予定表には印刷しない,TableA.備考,保険外単独専用_サービス種類")
		aa_info2.Add(wkey2 & where_routin2 & orderby_routin)
		Dim aa_info3 As New List(Of String)
		aa_info3.Add(basename3)
		aa_info3.Add("M_登録情報_居住サービス_201910")
		aa_info3.Add("有効フラグ,無効理由,表示順SEQ番号,課金コード,名称カナ,課金名称,利用者請求書用課金名称,課金単位,料金計算単位,課金単位名称,回数を印刷しない,社会福祉法人軽減の対象とする,金額_本体,税区分,金額,初期値あり,デフォルト金額_本体,デフォルト金額,備考,対象_サービス種類")
		aa_info3.Add(wkey3 & where_routin & orderby_routin)
		aa_info3.Add("有効フラグ,無効理由,表示順SEQ番号,課金コード,名称カナ,課金名称,利用者請求書用課金名称,課金単位,前月から複写の対象とする,日単位の翌月以降への一括複写対象とする,料金計算単位,課金単位名称,回数を印刷しない,社会福祉法人軽減の対象とする,金額_本体,税区分,税区分_軽減税率_食事関連項目,金額,初期値あり,デフォルト金額_本体,デフォルト金額,月単位_月末が28日のときの金額_本体,月単位_月末が28日のときの金額,月単位_月末が29日のときの金額_本体,月単位_月末が29日のときの金額,月単位_月末が30日のときの金額_本体,月単位_月末が30日のときの金額,月単位_月末が31日のときの金額_本体,月単位_月末が31日のときの金額,備考,対象_サービス種類")
		aa_info3.Add(wkey4 & where_routin & orderby_routin)

		'新年度用　居住単独サービスのうちの一つ
		Dim aa_info4_d As New List(Of String)
		aa_info4_d.Add(basename4)
		aa_info4_d.Add("M_登録情報_居住サービス_201910")
		aa_info4_d.Add("有効フラグ,無効理由,表示順SEQ番号,課金コード,名称カナ,課金名称,利用者請求書用課金名称,課金単位,前月から複写の対象とする,日単位の翌月以降への一括複写対象とする,料金計算単位,課金単位名称,回数を印刷しない,社会福祉法人軽減の対象とする,金額_本体,税区分,税区分_軽減税率_食事関連項目,金額,初期値あり,デフォルト金額_本体,デフォルト金額,月単位_月末が28日のときの金額_本体,月単位_月末が28日のときの金額,月単位_月末が29日のときの金額_本体,月単位_月末が29日のときの金額,月単位_月末が30日のときの金額_本体,月単位_月末が30日のときの金額,月単位_月末が31日のときの金額_本体,月単位_月末が31日のときの金額,備考,対象_サービス種類")
		aa_info4_d.Add(wkey4 & where_routin & orderby_routin)

		'保険外サービス旧(201910)から過去に属するもの（1つ）と、古い保険外サービス（既存で3つ)を、同一のＣＳＶファイルに書き込み
		Dim aa_info5 As New List(Of String)
		aa_info5.Add(header1)
		aa_info5.Add("M_登録情報_保険外サービス")
		aa_info5.Add("有効フラグ,無効理由,課金コード,名称カナ,課金名称,分類,金額,料金計算単位,刻み単位,医療費控除の対象とする,回数を印刷しない,介護保険の対象とする,社会福祉法人軽減の対象とする,カレンダー・予定表には印刷しない,備考,種類11_訪問介護,種類12_訪問入浴,種類13_訪問看護,種類14_訪問リハ,種類15_通所介護,種類16_通所リハ,種類17_用具貸与,種類31_療養指導,種類72_地域密着通所介護,種類73_小規模多機能,種類77_複合型サービス,種類76_定期巡回,種類78_地域密着型通所介護")
		aa_info5.Add(wkey1_201910 & where_routin & orderby_routin)
		Dim aa_info6 As New List(Of String)
		aa_info6.Add(header2)
		aa_info6.Add("M_登録情報_保険外サービス as TableA left join M_登録情報_サービス事業者 as TableB on PK_サービス事業者 = FK_サービス事業者")
		aa_info6.Add("TableA.有効フラグ,TableA.無効理由,課金コード,名称カナ,課金名称,分類,TableB.事業所番号,名称,金額,料金計算単位,刻み単位,医療費控除の対象とする,回数を印刷しない,介護保険の対象とする,社会福祉法人軽減の対象とする,カレンダー・予定表には印刷しない,TableA.備考,保険外単独専用_サービス種類")
		aa_info6.Add(wkey2_201910 & where_routin2 & orderby_routin)
		Dim aa_info7 As New List(Of String)
		aa_info7.Add(header3)
		aa_info7.Add("M_登録情報_居住サービス")
		aa_info7.Add("有効フラグ,無効理由,表示順SEQ番号,課金コード,名称カナ,課金名称,利用者請求書用課金名称,課金単位,料金計算単位,回数を印刷しない,社会福祉法人軽減の対象とする,金額,初期値あり,デフォルト金額,備考,対象_サービス種類")
		aa_info7.Add(wkey3_201910 & where_routin & orderby_routin)
		Dim aa_info8 As New List(Of String)
		aa_info8.Add(header4)
		aa_info8.Add("M_登録情報_居住サービス")
		aa_info8.Add("有効フラグ,無効理由,表示順SEQ番号,課金コード,名称カナ,課金名称,利用者請求書用課金名称,課金単位,前月から複写の対象とする,日単位の翌月以降への一括複写対象とする,料金計算単位,回数を印刷しない,社会福祉法人軽減の対象とする,金額,初期値あり,デフォルト金額,月単位_月末が28日のときの金額,月単位_月末が29日のときの金額,月単位_月末が30日のときの金額,月単位_月末が31日のときの金額,備考,対象_サービス種類")
		aa_info8.Add(wkey4_201910 & where_routin & orderby_routin)

		'２．オプションの内容にしたがい、rsをひろげる
		Dim aa_infos As New List(Of List(Of String))
		' Options 1, 2, 3, 7, 8 and 9 export one set each. Option 10 exports the 201910 sets and
		' 11 the older ones. For 3 and 9, residence mode picks the '5'/'05' set with the longer
		' column list; otherwise the set excluding '5' is used. For 10 and 11, residence mode
		' appends the '5'/'05' set after the others.
		Select Case True
			Case hokengaiOpt.RadioButton1.Checked
				aa_infos.Add(aa_info)
			Case hokengaiOpt.RadioButton2.Checked
				aa_infos.Add(aa_info2)
			Case hokengaiOpt.RadioButton3.Checked
				If fc.Is居住モード = True Then
					aa_infos.Add(aa_info4_d)
				Else
					aa_infos.Add(aa_info3)
				End If
			Case hokengaiOpt.RadioButton7.Checked
				aa_infos.Add(aa_info5)
			Case hokengaiOpt.RadioButton8.Checked
				aa_infos.Add(aa_info6)
			Case hokengaiOpt.RadioButton9.Checked
				If fc.Is居住モード = True Then
					aa_infos.Add(aa_info8)
				Else
					aa_infos.Add(aa_info7)
				End If
			Case hokengaiOpt.RadioButton10.Checked
				aa_infos.Add(aa_info)
				aa_infos.Add(aa_info2)
				aa_infos.Add(aa_info3)
				If fc.Is居住モード = True Then
					aa_infos.Add(aa_info4_d)
				End If
			Case hokengaiOpt.RadioButton11.Checked
				aa_infos.Add(aa_info5)
				aa_infos.Add(aa_info6)
				aa_infos.Add(aa_info7)
				If fc.Is居住モード = True Then
					aa_infos.Add(aa_info8)
				End If
		End Select

		'３．ファイル名の指定
		Dim successes As New List(Of String)
		'ただし、いくつrsがあっても、書込み開始は１行目からとなる(header)
		For Each aa_inf As List(Of String) In aa_infos
			' Element order differs from the variable names: fname receives index 1, the FROM
			' clause, and header receives index 2, the column list.
			Dim basename As String = aa_inf(0)
			Dim header As String = aa_inf(2)
			Dim fname As String = aa_inf(1)
			Dim sql As String = "Select " & header & " from " & fname & aa_inf(3)
			'移行用に残していた項目を、見えない場所に移動
			Dim header_ As String = header.Replace("TableA.", "").Replace("TableB.", "")

			Dim hs = Split(header_, ",")
			Dim ado As cAdo = fc.AdoObj_Seq

			'タイトル行
			Dim jhead As New List(Of String)
			' Only the title row is relabelled. ",名称," needs commas on both sides, so 課金名称 and
			' 名称カナ keep their names while the provider 名称 becomes サービス事業者名. Fields are still read
			' through hs under their original names.
			Dim hd = header_.Replace("事業所番号", "サービス事業者").Replace(",名称,", ",サービス事業者名,").Replace("有効フラグ", "有効区分").Replace("表示順SEQ番号", "画面表示順番号")
			If timeunit Then
				hd = hd.Replace("前月から複写の対象とする", "(月単位)一括展開時の初期値とする").Replace("日単位の翌月以降への一括複写対象とする", "(日単位)一括展開時の初期値とする") '集計値の単位を確定させない
			Else
				hd = hd.Replace("前月から複写の対象とする", "(月単位)部屋予約初期値").Replace("日単位の翌月以降への一括複写対象とする", "(日単位)部屋予約初期値") '集計値の単位を確定させない
			End If

			Try
				With クライアントForm.SaveFileDialog1
					.Title = "保険外サービス" & "(" & basename & ")" & "のCSVデータを保存するフォルダとファイル名を指定してください。"
					.CheckPathExists = True
					.FileName = basename
					.InitialDirectory = ""
					.Filter = "CSVファイル(*.CSV)|*.CSV|全てのファイル(*.*)|*.*"
					'ダイアログを表示する
					If .ShowDialog() = DialogResult.Cancel Then Continue For

					'データベ－スに接続(admin)

					ado.GetRs(sql)

					' An empty set shows message 1003 and is skipped. The title row is added only
					' when rows exist, so no file is written for that set.
					If ado.EOF Then
						PropMsg.Show("1003", MsgBoxStyle.OkOnly, "")
						Continue For
					End If
					'レコードがある時は、カラム名の付加
					jhead.Add(hd)

					Dim rowData As String = ""

					While Not ado.EOF
						rowData = ""
						For Each aaa As String In hs
							If rowData <> "" Then rowData &= ","
							Select Case aaa
								Case "備考"
									'レセ電改行除去
									rowData &= """" & fc.s文字関係.DecodeChar(ado.GetString(aaa), True) & """"
								Case Else
									rowData &= """" & ado.GetString(aaa) & """"
							End Select
						Next

						jhead.Add(rowData)
						ado.MoveNext()
					End While


					' Successful base names are collected and announced together after the loop. A
					' failed write reports only its own set.
					If cCsvFile.WriteAll(jhead.ToArray, .FileName, Nothing) Then
						'True:成功
						successes.Add(basename)
					Else
						'False:失敗
						MsgBox(basename & "のCSV出力に失敗しました。ファイルを開いている場合は閉じてから操作してください。")
					End If

				End With
			Catch ex As Exception
				MsgBox("CSVファイルの書き出しに失敗しました。" & ex.Message)
			End Try

		Next

		' One completion message lists all written sets, one per line. If none succeeded, nothing
		' is shown.
		If successes.Count <> 0 Then
			PropMsg.Show("3950", MsgBoxStyle.OkOnly, String.Join(Environment.NewLine, successes.ToArray))
		End If
		End Using


	End Sub
	''' <summary>
	''' Opens the bulk copy tool modally for the logged-in user, with today's date as yyyyMMdd.
	''' Afterwards it refreshes the charge and paid-service caches in mCashManager, but only when
	''' Run reports that a bulk registration took place.
	''' </summary>
	Private Sub クライアントForm_btn保険外サービス一括複写Click(sender As Object, e As EventArgs)


		Dim date_yyyyMMdd As String = DateTime.Now.ToString("yyyyMMdd")

		'保険外サービス一括複写の実行（利用料金の過去算定月のデータがdefaultのものに書き変わります）
		Dim displayer As 一括登録ツール.保険外サービス選択 = New 一括登録ツール.保険外サービス選択(PropRes.LoginUserId, date_yyyyMMdd)
		CType(displayer, Form).StartPosition = FormStartPosition.CenterParent
		CType(displayer, Form).ShowDialog()
		CType(displayer, Form).Dispose()

		'キャッシュの更新
		If Run.Is一括保険外複写一括登録済() Then
			Dim ado_ As cAdo = fc.AdoObj_Upd
			mCashManager.Update管理情報_課金情報(ado_)
			mCashManager.Update管理情報_有料サービス情報(ado_)
		End If

	End Sub
	''' <summary>
	''' Exports staff rows whose 有効フラグ is not NULL, sorted by the two furigana name fields. The file
	''' is chosen first, and then the user decides whether a field-name row comes first.
	''' </summary>
	Private Sub クライアントForm_btn職員情報_CSV出力Click(sender As Object, e As EventArgs) '職員情報
		Try
			Dim basename As String
			With クライアントForm.SaveFileDialog1
				.Title = "職員情報のCSVデータを保存するフォルダとファイル名を指定してください。"
				.CheckPathExists = True
				.FileName = "職員情報"
				.InitialDirectory = ""
				.Filter = "CSVファイル(*.CSV)|*.CSV|全てのファイル(*.*)|*.*"

				basename = ""
				'ダイアログを表示する
				If .ShowDialog() = DialogResult.Cancel Then Exit Sub

				basename = .FileName
				Dim 出力オプション As Boolean = False
				If MsgBox("先頭行に、フィールド名を出力しますか？", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
					出力オプション = True
				End If

				'データベ－スに接続(admin)
				Dim ado As cAdo = fc.AdoObj_Seq
				With ado
					.GetRs_SelectAll("M_登録情報_職員", _
												   "[有効フラグ] Is Not Null", _
												   "[職員名称_姓F], [職員名称_名F]")
					If .EOF Then
						'該当するデータがありません
						PropMsg.Show("1003", MsgBoxStyle.OkOnly, "")
						Exit Sub
					End If

					Dim headerflds() As String = Split("職員コード/職員名称_姓/職員名称_名/職員名称_姓F/職員名称_名F/性別/生年月日/郵便番号/都道府県/市区町村/住所/住所その他2/自宅電話番号/携帯電話番号/携帯メール/担当業務43_介護支援専門員", "/")

					' row starts with 1001 slots, and i marks the last filled one. When i passes
					' the upper bound, the array is resized to i * 2; for example, at i = 1001 it
					' grows to upper bound 2002. The final ReDim trims it to exactly i + 1 lines.
					Dim row(1000) As String
					Dim i As Integer = -1
					If 出力オプション Then
						Dim 項目名行 As New cSqlString
						' Field names stay unchanged for reading but are relabelled in the title
						' row; for example, 担当業務43_介護支援専門員 is written as ケアマネージャ区分.
						For Each colName As String In headerflds
							Select Case colName
								Case "職員名称_姓"
									colName = "姓"
								Case "職員名称_名"
									colName = "名"
								Case "職員名称_姓F"
									colName = "姓フリガナ"
								Case "職員名称_名F"
									colName = "名フリガナ"
								Case "担当業務43_介護支援専門員"
									colName = "ケアマネージャ区分"
							End Select
							項目名行.Add(colName, "", ",", "")
						Next
						i += 1
						row(i) = 項目名行.TextExceptSQL
					End If

					While Not .EOF
						i += 1
						If UBound(row) < i Then ReDim Preserve row(i * 2)
						Dim rowSql As New cSqlString
						For Each colName As String In headerflds
							Select Case colName
								Case "生年月日"
									' 生年月日 is read through GetDate and every other field through
									' GetString, each wrapped in double quotes.
									rowSql.Add("""" & .GetDate(colName) & """", "", ",", "")
								Case Else
									rowSql.Add("""" & .GetString(colName) & """", "", ",", "")
							End Select
						Next
						row(i) = rowSql.TextExceptSQL
						.MoveNext()
					End While
					ReDim Preserve row(i)

					'CSV書き込み
					If Not cCsvFile.WriteAll(row, basename, Nothing) Then Exit Sub
				End With

				' A failed WriteAll exits before this point, so the completion message appears
				' only after a successful write.
				PropMsg.Show("3950", MsgBoxStyle.OkOnly, "職員情報")
			End With
		Catch ex As Exception
			MsgBox("CSVファイルの書き出しに失敗しました。" & ex.Message)
		End Try
	End Sub
	''' <summary>
	''' Follows the staff export flow for M_登録情報_保険者, sorted by 保険者番号, writing three columns under
	''' their own names.
	''' </summary>
	Private Sub クライアントForm_btn保険者情報_CSV出力Click(sender As Object, e As EventArgs) '保険者情報
		Try
			Dim basename As String
			With クライアントForm.SaveFileDialog1
				.Title = "保険者情報のCSVデータを保存するフォルダとファイル名を指定してください。"
				.CheckPathExists = True
				.FileName = "保険者情報"
				.InitialDirectory = ""
				.Filter = "CSVファイル(*.CSV)|*.CSV|全てのファイル(*.*)|*.*"

				basename = ""
				'ダイアログを表示する
				If .ShowDialog() = DialogResult.Cancel Then Exit Sub

				basename = .FileName
				Dim 出力オプション As Boolean = False
				If MsgBox("先頭行に、フィールド名を出力しますか？", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
					出力オプション = True
				End If

				'データベ－スに接続(admin)
				Dim ado As cAdo = fc.AdoObj_Seq
				With ado
					.GetRs_SelectAll("M_登録情報_保険者", _
												   "[有効フラグ] Is Not Null", _
												   "[保険者番号]")
					If .EOF Then
						'該当するデータがありません
						PropMsg.Show("1003", MsgBoxStyle.OkOnly, "")
						Exit Sub
					End If
					Dim headerflds() As String = Split("保険者番号/保険者名/保険者名_フリガナ", "/")

					Dim row(1000) As String
					Dim i As Integer = -1
					If 出力オプション Then
						Dim 項目名行 As New cSqlString
						For Each colName As String In headerflds
							項目名行.Add(colName, "", ",", "")
						Next
						i += 1
						row(i) = 項目名行.TextExceptSQL
					End If

					While Not .EOF
						i += 1
						If UBound(row) < i Then ReDim Preserve row(i * 2)
						Dim rowSql As New cSqlString
						For Each colName As String In headerflds
							Select Case colName
								Case "生年月日"
									rowSql.Add("""" & .GetDate(colName) & """", "", ",", "")
								Case Else
									rowSql.Add("""" & .GetString(colName) & """", "", ",", "")
							End Select
						Next
						row(i) = rowSql.TextExceptSQL
						.MoveNext()
					End While
					ReDim Preserve row(i)

					'CSV書き込み
					If Not cCsvFile.WriteAll(row, basename, Nothing) Then Exit Sub
				End With

				PropMsg.Show("3950", MsgBoxStyle.OkOnly, "保険者情報")
			End With
		Catch ex As Exception
			MsgBox("CSVファイルの書き出しに失敗しました。" & ex.Message)
		End Try
	End Sub
	''' <summary>
	''' Follows the staff export flow for M_登録情報_サービス事業者 sorted by 名称_ﾌﾘｶﾞﾅ. The differences are
	''' that rows are filtered while writing and the title row relabels 正式名称 and 名称_ﾌﾘｶﾞﾅ.
	''' </summary>
	Private Sub クライアントForm_btn事業所情報_CSV出力Click(sender As Object, e As EventArgs) '事業所情報
		Try
			Dim basename As String
			With クライアントForm.SaveFileDialog1
				.Title = "サービス事業所情報のCSVデータを保存するフォルダとファイル名を指定してください。"
				.CheckPathExists = True
				.FileName = "サービス事業所情報"
				.InitialDirectory = ""
				.Filter = "CSVファイル(*.CSV)|*.CSV|全てのファイル(*.*)|*.*"

				basename = ""
				'ダイアログを表示する
				If .ShowDialog() = DialogResult.Cancel Then Exit Sub

				basename = .FileName
				Dim 出力オプション As Boolean = False
				If MsgBox("先頭行に、フィールド名を出力しますか？", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
					出力オプション = True
				End If

				'データベ－スに接続(admin)
				Dim ado As cAdo = fc.AdoObj_Seq
				With ado
					.GetRs_SelectAll("M_登録情報_サービス事業者", _
												   "[有効フラグ] Is Not Null", _
												   "[名称_ﾌﾘｶﾞﾅ]")
					If .EOF Then
						'該当するデータがありません
						PropMsg.Show("1003", MsgBoxStyle.OkOnly, "")
						Exit Sub
					End If
					Dim headerflds() As String = Split("事業所番号/名称/名称_ﾌﾘｶﾞﾅ/住所_郵便番号/住所_都道府県/住所_市区町村/住所_その他/住所_その他2/TEL/FAX/eメール/HomePage/担当_1_氏名/正式名称", "/")

					Dim row(1000) As String
					Dim i As Integer = -1
					If 出力オプション Then
						Dim 項目名行 As New cSqlString
						For Each colName As String In headerflds
							Select Case colName
								Case "正式名称"
									colName = "法人名"
								Case "名称_ﾌﾘｶﾞﾅ"
									colName = "フリガナ"
							End Select

							項目名行.Add(colName, "", ",", "")
						Next
						i += 1
						row(i) = 項目名行.TextExceptSQL
					End If

					While Not .EOF
						' A row is written only when the first two characters of 事業所番号 convert to
						' a number from 1 to 60; "13..." is kept and "87..." is skipped. Skipped
						' rows still advance the recordset but leave i unchanged, so row has no
						' gaps.
						Dim flag_print As Boolean
						'2014/11/20 障害は「87」なので、現在作成中の「各7件」でしか有り得ない
						If fc.ToInt(Mid(.GetString("事業所番号"), 1, 2), False) < 1 OrElse 60 < fc.ToInt(Mid(.GetString("事業所番号"), 1, 2), False) Then
							'7件情報は除外
							flag_print = False
						Else
							flag_print = True
						End If
						If flag_print Then
							i += 1
							If UBound(row) < i Then ReDim Preserve row(i * 2)
							Dim rowSql As New cSqlString
							For Each colName As String In headerflds
								Select Case colName
									Case "生年月日"
										rowSql.Add("""" & .GetDate(colName) & """", "", ",", "")
									Case Else
										rowSql.Add("""" & .GetString(colName) & """", "", ",", "")
								End Select
							Next
							row(i) = rowSql.TextExceptSQL
						End If
						.MoveNext()

					End While
					' If no row qualifies and no title row was requested, i stays -1 and this
					' yields an empty array.
					ReDim Preserve row(i)

					'CSV書き込み
					If Not cCsvFile.WriteAll(row, basename, Nothing) Then Exit Sub
				End With

				PropMsg.Show("3950", MsgBoxStyle.OkOnly, "事業所情報")
			End With
		Catch ex As Exception
			MsgBox("CSVファイルの書き出しに失敗しました。" & ex.Message)
		End Try
	End Sub

	''' <summary>
	''' Checks the fax licence first and does nothing without it. The clicked picture button is
	''' marked selected before the modal dialog opens, and Using disposes the dialog when it closes.
	''' </summary>
	Private Sub クライアントForm_btn同報FAX送信_Click(ByVal sender As Object, ByVal e As EventArgs)
		If m認証.ValidateFaxLicense() = False Then
			Return
		End If
		Dim btn As MyPictureボタン = CType(sender, MyPictureボタン)
		btn._MyIs選択状態 = True
		Using dlg As New dlg同報FAX送信
			dlg.ShowDialog()
		End Using
	End Sub

	Private Sub クライアントForm_btnFAX送信履歴_Click(ByVal sender As Object, ByVal e As EventArgs)
		If m認証.ValidateFaxLicense() = False Then
			Return
		End If
		Dim btn As MyPictureボタン = CType(sender, MyPictureボタン)
		btn._MyIs選択状態 = True
		' The history dialog is created through dlgFAX送信履歴.Create with the broadcast fax type as
		' its type argument.
		Using dlg As dlgFAX送信履歴 = dlgFAX送信履歴.Create(Of dlgFAX送信履歴.FAX種別同報)()
			dlg.ShowDialog()
		End Using
	End Sub

	''' <summary>
	''' Run.PageNo is shared state, so the page chosen here is also the one that
	''' クライアントForm_Myプログラム開始 and the combo handler redraw later.
	''' </summary>
	Private Sub クライアントForm_btn機能説明Click(ByVal sender As Object, ByVal e As EventArgs)
		Run.PageNo = 1
		dispPage(Run.PageNo)
	End Sub
	Private Sub クライアントForm_btn統計情報Click(ByVal sender As Object, ByVal e As EventArgs)
		Run.PageNo = 0
		dispPage(Run.PageNo)
	End Sub
	''' <summary>
	''' Shows page 0 (statistics) or page 1 (explanation). The shown page's button is selected and
	''' disabled, and the other panel is sent behind. showPage then fills the data, and the buttons'
	''' container is brought to the front so it stays above both full-size panels. Any other value
	''' changes no buttons, and showPage fills nothing for it.
	''' </summary>
	Private Sub dispPage(ByVal pNo As Int32)
		With クライアントForm
			Select Case pNo
				Case 0
					With .btn表示内容_統計情報
						._MyIs選択状態 = True
						.Enabled = False
						.Refresh()
					End With
					With .btn表示内容_機能説明
						._MyIs選択状態 = False
						.Enabled = True
						.Refresh()
					End With
					.zBase機能説明.SendToBack()
				Case 1
					With .btn表示内容_統計情報
						._MyIs選択状態 = False
						' Enabling follows the permission again, so a user without it still cannot
						' switch to page 0.
						.Enabled = PropRes.IsUser統計情報_登録情報
						.Refresh()
					End With
					With .btn表示内容_機能説明
						._MyIs選択状態 = True
						.Enabled = False
						.Refresh()
					End With
					.zBase統計情報.SendToBack()
			End Select
			Me.showPage(pNo)
			.btn表示内容_機能説明.Parent.BringToFront()
		End With
	End Sub
	''' <summary>
	''' Only page 0 computes anything. Staff, insurer, office, holiday or room, own-service and
	''' extra-cost counts are all taken from mCashManager each time the page is shown, so they
	''' reflect the cache at that moment.
	''' </summary>
	Private Sub showPage(ByVal pNo As Int32)
		With クライアントForm
			If .cmbサービス種類.SelectedItem Is Nothing Then Exit Sub
			' The selected key is the bare service-type code, converted to a number to pick the
			' staff category column below.
			Dim svIndex As Int32 = fc.ToInt(CType(.cmbサービス種類.SelectedItem, FCLib.cComboData).内部キー, False)
			Select Case pNo
				Case 0 '統計情報
					Dim cCount As Int32 = 0
					Dim s1 As Int32 = 0, s2 As Int32 = 0, s3 As Int32 = 0, s4 As Int32 = 0, s9 As Int32 = 0, sX As Int32 = 0
					'--------------------------------
					'職員情報 
					'--------------------------------
					'カウント 
					If Not mCashManager.mSyokuinJoho Is Nothing Then

						Dim JOKEN As String
						For Each Dt As cデータ_ログイン In mCashManager.mSyokuinJoho

							If Not Dt Is Nothing Then
								With Dt
									'- 有効期間をチェック
									If Not .IsYuko Then Continue For
									'-　ユーザ権限・サービス選択でフィルタリング
									JOKEN = ""
									' Each valid staff member adds one to cCount and is classified
									' by the 職員区分 column for the selected code. Codes with no
									' branch here, such as 21, leave JOKEN empty, so every valid
									' staff member lands in s9.
									If 43 = svIndex Then
										JOKEN = Dt.職員区分43
									ElseIf 11 = svIndex Then
										JOKEN = Dt.職員区分11
									ElseIf 12 = svIndex Then
										JOKEN = Dt.職員区分12
									ElseIf 13 = svIndex Then
										JOKEN = Dt.職員区分13
									ElseIf 14 = svIndex Then
										JOKEN = Dt.職員区分14
									ElseIf 15 = svIndex Then
										JOKEN = Dt.職員区分15
									ElseIf 16 = svIndex Then
										JOKEN = Dt.職員区分16
									ElseIf 71 = svIndex Then
										JOKEN = Dt.職員区分71
									ElseIf 72 = svIndex Then
										JOKEN = Dt.職員区分72
									ElseIf 17 = svIndex Then
										JOKEN = Dt.職員区分17
									ElseIf 31 = svIndex Then
										JOKEN = Dt.職員区分31
									ElseIf 73 = svIndex Then
										JOKEN = Dt.職員区分73
									ElseIf 76 = svIndex Then
										JOKEN = Dt.職員区分76
									ElseIf 77 = svIndex Then
										JOKEN = Dt.職員区分77
									ElseIf 78 = svIndex Then
										JOKEN = Dt.職員区分78
									End If

									cCount += 1
									Select Case JOKEN
										Case "常勤専従" : s1 += 1
										Case "常勤非専従" : s2 += 1
										Case "非常勤専従" : s3 += 1
										Case "非常勤非専従" : s4 += 1
										Case Else : s9 += 1
									End Select
								End With
							End If
						Next
					End If
					With Me.クライアントForm
						' The five counts go to the pie chart together with their labels and
						' colour panels in the same order, with the unset category last.
						Call c統計情報.Draw円グラフと統計情報(.My円グラフ_職員情報, {s1, s2, s3, s4, s9}, New Label() {.Label37, .Label31, .Label19, .Label18, .Label13}, New Color() {.panel色_常勤専従.BackColor, .panel色_常勤非専従.BackColor, .panel色_非常勤専従.BackColor, .panel色_非常勤非専従.BackColor, .panel色_なし.BackColor}, New Label() {.Label39, .Label44, .Label42, .Label51, .Label17}, "", "")

						.lbl件数_職員情報.Text = c統計情報.EditNum(cCount, "#,##0", "")
						' The unset flag shows when no valid staff member was counted.
						.lbl未設定フラグ_職員情報.Visible = (cCount = 0)
						.lbl更新日_職員情報.Text = fc.d日付関係.__和暦YMDHM_年号の後に空白無し(mCashManager.mSyokuinJohoDate, "")

						'--------------------------------
						'保険者情報 
						'--------------------------------
						cCount = 0
						If Not mCashManager.mHokensyaJoho Is Nothing Then
							For Each Dt As cデータ_保険者 In mCashManager.mHokensyaJoho
								If Not Dt Is Nothing Then
									If Not Dt.IsYuko Then Continue For
									cCount += 1
								End If
							Next
						End If

						.lbl件数_保険者情報.Text = c統計情報.EditNum(cCount, "#,##0", "")
						.lbl未設定フラグ_保険者情報.Visible = (cCount = 0)
						.lbl更新日_保険者情報.Text = fc.d日付関係.__和暦YMDHM_年号の後に空白無し(mCashManager.mHokensyaJohoDate, "")

						'--------------------------------
						'事業所情報 
						'--------------------------------
						cCount = 0
						If Not mCashManager.mJigyosyoJoho_V2 Is Nothing Then
							For Each dt As cCashJigyosyo In mCashManager.mJigyosyoJoho_V2
								If Not dt Is Nothing Then
									'- 有効期間をチェック
									If "" = dt.有効フラグ Then Continue For
									' Offices with an empty 有効フラグ and standalone
									' extra-cost-service providers are both left out of the office
									' count.
									If dt.Is保険外サービス提供者_単独 = True Then Continue For
									cCount += 1
								End If
							Next
						End If
						.lbl件数_事業所情報.Text = c統計情報.EditNum(cCount, "#,##0", "")
						.lbl未設定フラグ_事業所情報.Visible = (cCount = 0)
						.lbl更新日_事業所情報.Text = fc.d日付関係.__和暦YMDHM_年号の後に空白無し(mCashManager.mJigyosyoJohoDate, "")

						'--------------------------------
						'祝祭日情報 
						'--------------------------------
						If fc.Is居住モード Then
							' In residence mode, the holiday labels show the number of cached
							' rooms and the room update date.
							cCount = 0
							If Not mCashManager.mRoom Is Nothing Then
								For Each dt As cデータ_NewType_登録_部屋情報 In mCashManager.mRoom
									If Not dt Is Nothing Then
										cCount += 1
									End If
								Next
							End If
							.lbl件数_祝祭日情報.Text = c統計情報.EditNum(cCount, "#,##0", "")
							.lbl更新日_祝祭日情報.Text = fc.d日付関係.__和暦YMDHM_年号の後に空白無し(mCashManager.mRoomDate, "")
						Else
							cCount = 0
							If Not mCashManager.mHoliday Is Nothing Then
								For Each dt As cデータ_登録_祝祭日 In mCashManager.mHoliday
									' Only holidays in the current year are counted; a holiday
									' dated in any other year is skipped.
									If Not dt Is Nothing Then
										'２０ｘｘ年以外は除去
										If Not fc.d日付関係.西暦Y_Int(dt.年月日) = fc.d日付関係.西暦Y_Int(fc.d日付関係.当日(False)) Then Continue For
										cCount += 1
									End If
								Next
							End If
							.lbl件数_祝祭日情報.Text = c統計情報.EditNum(cCount, "#,##0", "")
							.lbl更新日_祝祭日情報.Text = fc.d日付関係.__和暦YMDHM_年号の後に空白無し(mCashManager.mHolidayDate, "")
						End If

						'--------------------------------
						'自社情報 
						'--------------------------------
						.MyList_自社情報.ListClear()
						Dim mJisya As cデータ_登録_自社情報 = mCashManager.Get自社情報()
						' The unset flag shows when own-company data or its office number is
						' missing, except in trial mode. Otherwise the list is filled from
						' make自社サービスリスト with its default argument. Unlike the combo, that includes
						' every code with an own office, including odd positions and "A" codes.
						If Not fc_.Is体験版モード AndAlso (mJisya Is Nothing OrElse "" = mJisya.事業所番号) Then
							.lbl未設定フラグ_自社情報.Visible = True
						Else
							.lbl未設定フラグ_自社情報.Visible = False

							Dim dataList As List(Of FCLib.cComboData) = make自社サービスリスト()

							.lbl自社サービス件数.Text = c統計情報.EditNum(dataList.Count, "#0", "")

							For Each cmbData As FCLib.cComboData In dataList
								.MyList_自社情報.ListAdd(cmbData)
							Next
						End If
						.MyList_自社情報.Refresh()

						.lbl更新日_自社情報.Text = fc.d日付関係.__和暦YMDHM_年号の後に空白無し(mCashManager.mJisyaJohoDate, "")

						'--------------------------------
						'保険外サービス登録 
						'--------------------------------
						If fc.Is居住モード Then
							'表示保険外サービス情報
							'- フラグスト（強制表示）
							cデータ_登録_有料サービス_201910.CreateCash(False)

							' In residence mode the cache is rebuilt first, and then every entry
							' is counted regardless of service type. Other modes count only the
							' entries in mCashManager's 201910 list whose 有効フラグ is set.
							cCount = cデータ_登録_有料サービス_201910.SortedArray(cデータ_登録_有料サービスBase.enサービス種類による絞込み.全てが対象, False).Length
							.lbl件数_保険外サービス登録.Text = c統計情報.EditNum(cCount, "#,##0", "")
							.lbl更新日_保険外サービス登録.Text = fc.d日付関係.__和暦YMDHM_年号の後に空白無し(cデータ_登録_有料サービス_201910.Get最終更新日(), "")
						Else
							cCount = 0
							If Not mCashManager.mHokengaiService_201910 Is Nothing Then
								For Each Dt As cデータ_登録_保険外サービス_201910 In mCashManager.mHokengaiService_201910
									If Not Dt Is Nothing Then
										'- 有効期間をチェック
										If Not Dt.有効フラグ Then Continue For
										cCount += 1
									End If
								Next
							End If
							.lbl件数_保険外サービス登録.Text = c統計情報.EditNum(cCount, "#,##0", "")
							.lbl更新日_保険外サービス登録.Text = fc.d日付関係.__和暦YMDHM_年号の後に空白無し(mCashManager.mKakinJohoDate, "")
						End If

						'-------------
						'初期値情報
						'-------------

						.lbl更新日_初期値情報.Text = fc.d日付関係.__和暦YMDHM_年号の後に空白無し(mCashManager.mSyokitiDate, "")

					End With
			End Select
		End With
	End Sub

	''' <summary>
	''' Changing the service type refreshes the qualification list and redraws the current page, so
	''' the staff pie chart follows the new code.
	''' </summary>
	Private Sub クライアントForm_cmbサービス種類Click(ByVal sender As Object, ByVal e As EventArgs)
		show資格リスト()
		dispPage(Run.PageNo)
	End Sub

	''' <summary>
	''' Empty overrides: this screen does nothing when the category common list is refreshed or
	''' clicked.
	''' </summary>
	Public Overrides Sub bcカテゴリ別共通リスト_Refresh()

	End Sub

	Public Overrides Sub カテゴリ別共通リスト_Clicking(ByRef isCancel As Boolean)

	End Sub

	Public Overrides Sub カテゴリ別共通リスト_Click(ByVal hokensyaNo As String)

	End Sub

	''' <summary>
	''' Returns リスト表示なし, so this screen shows no category common list.
	''' </summary>
	Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
		Return en.XXリスト表示.リスト表示なし
	End Function

End Class
