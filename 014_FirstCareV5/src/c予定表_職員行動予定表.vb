''' <summary>
''' Shows a three-column daily schedule of staff actions (previous day, target day, next day) in the
''' form's list, with light-gray divider lines drawn over it. The constructor builds the form and
''' the dividers, fills the group combo for the logged-in user, and then loads the target date
''' before attaching the form's event handlers, so the initial radio and combo settings trigger no
''' handler. A date change reloads staff and schedule records through create職員行動予定表. Reading-index,
''' radio and group changes only refilter and redraw through make表示用_職員データ and show予定表. The group
''' name does not filter rows; it is passed as the key when each row's day contents are read.
''' </summary>
Public Class c予定表_職員行動予定表
    Inherits c画面_基本

	' クライアントForm
	'------------------------------------------------------------------------------------------
	Private クライアントForm As fV4_日常業務_職員行動予定表
	Public Overrides Function Getフォーム_クライアント() As System.Windows.Forms.Form
		Return クライアントForm
	End Function
	Public Overrides Sub クライアントForm_Nothing()
		クライアントForm = Nothing
	End Sub
	Public Overrides Function Getデータ_基本() As cデータ_基本
		Return mData
	End Function
	Private mData As cデータ_予定表_職員行動
	Public Overrides Function IsDataOK(IsNew As Boolean) As Boolean
		Return True	'データチェック不要
	End Function

	'==========================================================================================
	Public Sub New()
		'前回表示していたページ番号取得
		FCLib.PropIni.画面_予定表_前回表示していたページ番号 = Run.PageNo
		クライアントForm = New fV4_日常業務_職員行動予定表

		'データ作成 
		Dim lstItem = MyBase.CreateControlList()
		' mData is a fresh, empty record returned by Getデータ_基本; the schedule rows themselves live
		' in the two list fields.
		mData = New cデータ_予定表_職員行動

		'画面初期化
		Dim frm = Me.クライアントForm
		Dim 項目上値, 項目幅, top, height As Integer
		項目上値 = 92
		項目幅 = 254
		top = 3
		' Dividers start 3px down and run 18px past the list height, so they cover the column
		' headers as well as the list.
		height = frm.lst行動予定.Height + 18
		Dim color仕切り線 = Color.FromArgb(220, 220, 220)

		' These x positions also anchor the text columns in edit行データ, which starts each column 4px
		' right of its divider.
		m仕切り線Left(0) = 89
		m仕切り線Left(1) = 293
		m仕切り線Left(2) = 650

		' Dividers are added to the list's parent, not the list itself, and brought to front so
		' they stay visible over it.
		m仕切り線コントロール(0) = New PictureBox
		frm.lst行動予定.Parent.Controls.Add(m仕切り線コントロール(0))
		With m仕切り線コントロール(0)
			.BringToFront()
			.Top = top
			.Width = 1
			.Height = height
			.Left = m仕切り線Left(0)
			.BackColor = color仕切り線
			.Visible = True
		End With

		m仕切り線コントロール(1) = New PictureBox
		frm.lst行動予定.Parent.Controls.Add(m仕切り線コントロール(1))
		With m仕切り線コントロール(1)
			.BringToFront()
			.Top = top
			.Width = 1
			.Height = height
			.Left = m仕切り線Left(1)
			.BackColor = color仕切り線
			.Visible = True
		End With

		m仕切り線コントロール(2) = New PictureBox
		frm.lst行動予定.Parent.Controls.Add(m仕切り線コントロール(2))
		With m仕切り線コントロール(2)
			.BringToFront()
			.Top = top
			.Width = 1
			.Height = height
			.Left = m仕切り線Left(2)
			.BackColor = color仕切り線
			.Visible = True
		End With

		'ラベル位置再調整
		With frm.lbl前日 : .Left += 4 : End With
		With frm.lbl当日行動予定 : .Left += 20 : End With
		With frm.lbl翌日 : .Left += 8 : End With

		'日付表示パネル - Item Source 設定
		frm.My日付表示パネル1._My表示パターン = My日付表示パネル.en日付表示パネル_表示パターン.日常業務_予定表_年月日_本日表示あり
		frm.date対象年月日._My日付 = FCLib.fc.d日付関係.当日()

		frm.radio全員.Checked = True
		frm.cmb職員グループ.Enabled = False
		' Starts empty, so the name saved by the combo handler on the last group change becomes
		' the preferred selection.
		Dim 処理グループ名 = ""
		If 処理グループ名 = "" Then 処理グループ名 = FCLib.PropIni.予定表_グループ名

		Dim lstRenrakuMailGroup = cデータ_連絡メール_グループ.Get連絡メール_グループ_リスト(Nothing, FCLib.PropRes.LoginUserId)
		cデータ_連絡メール_グループ.MakeメールグループCombo(frm.cmb職員グループ, lstRenrakuMailGroup, 処理グループ名, False)
		' Groups exist but the saved name matched none, so the first group is selected.
		If 0 < lstRenrakuMailGroup.Count AndAlso (frm.cmb職員グループ.SelectedItem Is Nothing) Then
			frm.cmb職員グループ.SelectedIndex = 0
		ElseIf lstRenrakuMailGroup.Count = 0 Then
			' 連絡メールグループ未設定 
			frm.radio職員グループ指定.Enabled = False
			' With no groups, a placeholder item with an empty key is added and selected so the
			' combo still shows a selection.
			frm.cmb職員グループ.Items.Add(New FCLib.cComboData("(所属するグループなし)", ""))
			frm.cmb職員グループ.SelectedIndex = 0
			frm.cmb職員グループ.Enabled = False
		End If
		' Loads the initial day before handlers are attached, so none of the settings above fire
		' クライアントForm_検索条件Changed.
		Call Me.クライアントForm_date対象年月日Click(frm.date対象年月日, System.EventArgs.Empty)
		Run.クライアントForm = クライアントForm
		Run.クライアントFormLoadCompeted = True
		クライアントForm.Cursor = System.Windows.Forms.Cursors.WaitCursor

		'クライアントFormのイベント設定
		Call Me.addHandler_Sub()

	End Sub

	Public Overrides Sub クライアントForm_Myプログラム開始()
		クライアントForm.Cursor = System.Windows.Forms.Cursors.Default
		'初期化イベント
		クライアントForm.My日付表示パネル1._My日付 = m対象年月日
	End Sub
	'==========================================================================================

	'クライアントFormイベント
	'------------------------------------------------------------------------------------------
	Private Sub addHandler_Sub()
		Dim frm = Me.クライアントForm
		AddHandler frm.date対象年月日._MyTextChanged, AddressOf クライアントForm_date対象年月日Click
		AddHandler frm.MySelectYomi1._MySelectYomi, AddressOf クライアントForm_MyよみChanged
		AddHandler frm.radio全員.CheckedChanged, AddressOf クライアントForm_検索条件Changed
		AddHandler frm.radio職員グループ指定.CheckedChanged, AddressOf クライアントForm_検索条件Changed
		AddHandler frm.cmb職員グループ.SelectedIndexChanged, AddressOf クライアントForm_検索条件Changed
		AddHandler frm.btn前日へ.Click, AddressOf クライアントForm_btn前日へClick
		AddHandler frm.btn翌日へ.Click, AddressOf クライアントForm_btn翌日へClick
	End Sub
	'------------------------------------------------------------------------------------------
	Private Sub クライアントForm_date対象年月日Click(sender As Object, e As System.EventArgs)
		' Each run rebuilds both row lists from the staff cache and the database, then redraws.
		m対象年月日 = クライアントForm.date対象年月日._My日付
		Me.create職員行動予定表()
		Me.make表示用_職員データ()
		Me.show予定表()
	End Sub
	'------------------------------------------------------------------------------------------
	Private Sub クライアントForm_btn前日へClick(sender As Object, e As System.EventArgs)
		クライアントForm.date対象年月日._My日付 = FCLib.fc.d日付関係.翌日または前日(m対象年月日, -1)
	End Sub
	'------------------------------------------------------------------------------------------
	Private Sub クライアントForm_btn翌日へClick(sender As Object, e As System.EventArgs)
		クライアントForm.date対象年月日._My日付 = FCLib.fc.d日付関係.翌日または前日(m対象年月日, +1)
	End Sub

	'==========================================================================================
	Private Sub create職員行動予定表()

		'm全職員データ_リスト作成
		m日別_全職員データ_リスト = New List(Of cデータ_予定表_職員行動)
		' One placeholder row per cached staff member; null entries, invalid staff and staff with
		' none of the three permissions are skipped.
		For Each mSyokuin In mCashManager.mSyokuinJoho

			If mSyokuin Is Nothing Then Continue For
			If mSyokuin.IsYuko = False Then Continue For

			If mSyokuin.Is権限_居宅介護支援 OrElse mSyokuin.Is権限_サービス提供 Then
			ElseIf mSyokuin.Is権限_居住 Then
			Else
				'権限なし
				Continue For
			End If

			Dim data = New cデータ_予定表_職員行動
			data.FK_職員コード = mSyokuin.SyokuinCode
			data.職員名 = mSyokuin.氏名
			data.カナ職員 = mSyokuin.氏名_フリガナ
			m日別_全職員データ_リスト.Add(data)
		Next
		' 前日〜翌日のデータベース取得
		Dim beforeDate = FCLib.fc.d日付関係.翌日または前日(m対象年月日, -1)
		Dim afterDate = FCLib.fc.d日付関係.翌日または前日(m対象年月日, +1)

		' One query fetches every schedule record with a staff code from the day before to the day
		' after the target date, feeding all three columns.
		For Each ado In New FCLib.SelectAll(cデータ_予定表._TBL名, String.Format("([対象年月日] Between '{0}' And '{1}') And [FK_職員コード] Is Not Null", beforeDate, afterDate), "レコード作成情報", FCLib.fc.AdoObj_Seq)
			Dim data As New cデータ_予定表_職員行動
			data.LoadData_Ado(ado)
			' Records whose staff code matches no placeholder are dropped; only the first matching
			' row is updated.
			For idx = 0 To Me.m日別_全職員データ_リスト.Count - 1
				If Me.m日別_全職員データ_リスト(idx).FK_職員コード = data.FK_職員コード Then
					' The first record found for a staff member replaces the placeholder object
					' itself, so the row becomes that loaded record; later records for the same
					' staff are merged into it.
					If FCLib.mAdo.isNullDate(Me.m日別_全職員データ_リスト(idx).対象年月日) Then
						Me.m日別_全職員データ_リスト(idx) = data
					End If
					' A previous-day record moves its colour, content and mode into the 前日 fields
					' and clears them on itself. Example: target 10th, records for the 9th then
					' the 10th. The 9th becomes the row, its content moves to 前日 and is blanked,
					' and the 10th then fills 色, 内容 and 公開モード.
					If data.対象年月日 < m対象年月日 Then
						Me.m日別_全職員データ_リスト(idx).前日_色("") = data.色 : data.色 = ""
						Me.m日別_全職員データ_リスト(idx).前日_行動内容("") = data.内容 : data.内容 = ""
						Me.m日別_全職員データ_リスト(idx).前日_公開モード = data.公開モード : data.公開モード = ""
					ElseIf m対象年月日 < data.対象年月日 Then
						Me.m日別_全職員データ_リスト(idx).翌日_色("") = data.色 : data.色 = ""
						Me.m日別_全職員データ_リスト(idx).翌日_行動内容("") = data.内容 : data.内容 = ""
						Me.m日別_全職員データ_リスト(idx).翌日_公開モード = data.公開モード : data.公開モード = ""
					Else
						Me.m日別_全職員データ_リスト(idx).色 = data.色
						Me.m日別_全職員データ_リスト(idx).内容 = data.内容
						Me.m日別_全職員データ_リスト(idx).公開モード = data.公開モード
					End If
					Exit For
				End If
			Next
		Next

	End Sub
	'------------------------------------------------------------------------------------------
	Private Sub make表示用_職員データ()
		m表示用_職員データ_リスト = New List(Of cデータ_予定表_職員行動)
		'職員基本
		For Each r In m日別_全職員データ_リスト
			' Rows are shared with the day list, not copied.
			If Me.Is検索条件_一致(r) Then m表示用_職員データ_リスト.Add(r)
		Next
		m表示用_職員データ_リスト.Sort((New cソート_職員あかさたな順))
	End Sub
	'------------------------------------------------------------------------------------------
	Private Function Is検索条件_一致(ByVal item As cデータ_予定表) As Boolean
		Dim Is一致 = True
		' Index 1, the default, means no reading filter. Otherwise index N keeps staff whose kana
		' reading index is N-1; for example, index 3 keeps reading index 2.
		If 1 < m検索条件_フリガナ_Index Then
			If FCLib.fc.get__よみインデックス(item.カナ職員) <> m検索条件_フリガナ_Index - 1 Then Is一致 = False
		End If
		Return Is一致

	End Function
	' 検索条件が変われば、リスト内容も書き替える
	Private Sub クライアントForm_検索条件Changed(ByVal sender As Object, ByVal e As EventArgs)
		If TypeOf (sender) Is RadioButton Then
			' Switching radios raises CheckedChanged on both buttons; the one being unchecked is
			' ignored so the list redraws once.
			If CType(sender, RadioButton).Checked = False Then Return
			If sender.Equals(クライアントForm.radio全員) Then
				m検索条件_グループ名 = "" : クライアントForm.cmb職員グループ.Enabled = False
				Call Me.クライアントForm_MyよみChanged(Me.m検索条件_フリガナ_Index)
			Else
				' Choosing group mode with no group selected only enables the combo and prompts;
				' the previous group name stays in effect.
				If クライアントForm.cmb職員グループ.SelectedItem Is Nothing Then
					クライアントForm.cmb職員グループ.Enabled = True
					MsgBox("グループ名を選択してください")
					Exit Sub
				End If
				クライアントForm.cmb職員グループ.Enabled = True
				If クライアントForm.cmb職員グループ.SelectedItem IsNot Nothing _
					Then m検索条件_グループ名 = CType(クライアントForm.cmb職員グループ.SelectedItem, FCLib.cComboData).内部キー _
					: Call Me.クライアントForm_MyよみChanged(Me.m検索条件_フリガナ_Index)
			End If
		ElseIf TypeOf (sender) Is ComboBox Then
			' The chosen key is saved to the ini so the next construction preselects this group.
			m検索条件_グループ名 = CType(クライアントForm.cmb職員グループ.SelectedItem, FCLib.cComboData).内部キー
			FCLib.PropIni.予定表_グループ名 = m検索条件_グループ名
			Call Me.クライアントForm_MyよみChanged(Me.m検索条件_フリガナ_Index)
		End If

	End Sub
	'------------------------------------------------------------------------------------------
	Private Sub クライアントForm_MyよみChanged(ByVal Index As Integer)
		' Refilters and redraws from the rows already loaded; no database read happens here.
		m検索条件_フリガナ_Index = Index
		Me.make表示用_職員データ()
		Call Me.show予定表()
	End Sub
	'------------------------------------------------------------------------------------------
	Private Sub setLbl見出し_月日(ByVal iLbl見出し As Label, ByVal iDate As Date)
		Dim s = FCLib.fc.d日付関係.和暦MD(iDate)
		' Takes the second character of the parenthesised weekday, e.g. "(月)" gives "月", which is
		' then wrapped as "(... 月曜日)".
		s &= " " & Mid(FCLib.fc.d日付関係.曜日_カッコつき1文字(iDate), 2, 1)
		s = "(" & s & "曜日)"
		iLbl見出し.Text = s
		' Holidays are checked first, so a Saturday holiday gets the Sunday red rather than blue.
		If mCashManager.Holiday.IsHoliday(iDate) Then
			iLbl見出し.ForeColor = Color.FromArgb(&HC0, 0, 0)
		ElseIf 0 < InStr(FCLib.fc.d日付関係.曜日_カッコつき1文字(iDate), "日") Then
			iLbl見出し.ForeColor = Color.FromArgb(&HC0, 0, 0)
		ElseIf 0 < InStr(FCLib.fc.d日付関係.曜日_カッコつき1文字(iDate), "土") Then
			iLbl見出し.ForeColor = Color.Blue
		Else
			iLbl見出し.ForeColor = Color.Black
		End If
	End Sub
	'------------------------------------------------------------------------------------------
	Private Sub show予定表()

		Dim frm = Me.クライアントForm
		Dim combo As FCLib.cComboData
		With frm
			.My日付表示パネル1._My日付 = m対象年月日
			.My日付表示パネル1.Refresh()
			Call Me.setLbl見出し_月日(.lbl前日, FCLib.fc.d日付関係.翌日または前日(m対象年月日, -1))
			' An offset of 0 yields the target date itself.
			Call Me.setLbl見出し_月日(.lbl当日行動予定, FCLib.fc.d日付関係.翌日または前日(m対象年月日, 0))
			Call Me.setLbl見出し_月日(.lbl翌日, FCLib.fc.d日付関係.翌日または前日(m対象年月日, +1))
		End With

		With frm.lst行動予定
			' The list is cleared and its selection reset before rows are re-added, so nothing
			' stays selected after a redraw.
			.ListClear()
			.ListIndex = -1
			For Each r In m表示用_職員データ_リスト
				combo = Me.edit行データ(r)
				.ListAdd(combo)
			Next
			.Refresh()
		End With

		frm.lbl対象者_合計.Text = "対象者：" & m表示用_職員データ_リスト.Count & "名"

	End Sub
	'------------------------------------------------------------------------------------------
	Private Function edit行データ(ByVal item As cデータ_予定表_職員行動) As FCLib.cComboData

		'list.ListのComboデータ
		Dim combo = New FCLib.cComboData

		Dim fore行両端文字色 = System.Drawing.Color.Black
		Dim back前日和暦位置色 = System.Drawing.Color.Gray
		' The logged-in user's row is blue, with lighter blue in the neighbouring-day columns;
		' other rows are black with gray neighbours.
		If item.FK_職員コード = FCLib.PropRes.LoginUserId Then
			fore行両端文字色 = System.Drawing.Color.Blue
			back前日和暦位置色 = System.Drawing.Color.FromArgb(128, 128, 255)
		End If

		combo._MyAddItem(FCLib.fc.s文字関係.Mid_半角文字数指定(item.職員名, 13, False), True, fore行両端文字色, 2)

		' 高さ調節区切り用文字半角数
		Dim harfCount前日_当日_翌日 = 30
		' The target-day column sits between the dividers at 293 and 650, so it is wider and gets
		' 54 half-width characters against 30 for each side column.
		Dim harfCount当日 = 54

		' Columns start at 93, 297 and 654, each 4px right of its divider, and the current group
		' name is the key used to read each day's content.
		combo._MyAddItem(FCLib.fc.s文字関係.Mid_半角文字数指定(item.前日_行動内容(m検索条件_グループ名), harfCount前日_当日_翌日), True, back前日和暦位置色, m仕切り線Left(0) + 4)
		combo._MyAddItem(FCLib.fc.s文字関係.Mid_半角文字数指定(item.本日_行動内容(m検索条件_グループ名), harfCount当日), True, fore行両端文字色, m仕切り線Left(1) + 4)
		combo._MyAddItem(FCLib.fc.s文字関係.Mid_半角文字数指定(item.翌日_行動内容(m検索条件_グループ名), harfCount前日_当日_翌日), True, back前日和暦位置色, m仕切り線Left(2) + 4)
		Return combo
	End Function
	'------------------------------------------------------------------------------------------

	Private m対象年月日 As Date
	Private m検索条件_グループ名 As String = ""
	Private m検索条件_フリガナ_Index As Integer = 1
	''' <summary>
	''' Upper bound 2 gives three dividers, indexed 0 to 2.
	''' </summary>
	Private m仕切り線コントロール(2) As PictureBox
	Private m仕切り線Left(2) As Integer
	''' <summary>
	''' All eligible staff with their three days of data, rebuilt on each date change.
	''' </summary>
	Private m日別_全職員データ_リスト As List(Of cデータ_予定表_職員行動)
	''' <summary>
	''' The filtered, kana-sorted subset shown in the list.
	''' </summary>
	Private m表示用_職員データ_リスト As List(Of cデータ_予定表_職員行動)
	Private Class cソート_職員あかさたな順
		Implements IComparer(Of cデータ_予定表_職員行動)
		Public Function Compare(ByVal x As cデータ_予定表_職員行動, ByVal y As cデータ_予定表_職員行動) As Integer Implements IComparer(Of cデータ_予定表_職員行動).Compare
			' Null rows sort first; otherwise rows are ordered by kana reading using Visual Basic
			' string comparison.
			If x Is Nothing AndAlso y Is Nothing Then
				Return 0
			ElseIf x Is Nothing AndAlso Not (y Is Nothing) Then
				Return -1
			ElseIf Not (x Is Nothing) AndAlso y Is Nothing Then
				Return 1
			ElseIf x.カナ職員 < y.カナ職員 Then
				Return -1
			ElseIf x.カナ職員 > y.カナ職員 Then
				Return 1
			Else
				Return 0
			End If
		End Function
	End Class

	Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
		Return en.XXリスト表示.リスト表示なし
	End Function


End Class
'------------------------------------------------------------------------------------------
