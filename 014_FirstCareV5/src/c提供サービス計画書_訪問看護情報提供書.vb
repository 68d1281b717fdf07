' Drives the visiting-nursing information-provision screen on top of the shared plan-screen base
' class. It builds one data object (mData) from the form's control list and lists the selected
' user's records, keeping only those tied to an instruction record in mShizisyoList. It switches
' the form among five addressee layouts: 市町村宛 uses pnl市町村宛_情報提供書, and the other four share
' pnl保健所宛_情報提供書. Shared group boxes and text boxes are moved between the two panels and their
' headings renumbered. mData.m情報提供書区分 is the shared state that picks the layout, the vertical
' restacking on text resize and the year-month handling, so it must be set before any layout
' routine runs.
Option Explicit On
Imports FirstCareV5Clib
Imports FCLib

Public Class c提供サービス計画書_訪問看護情報提供書
	Inherits c提供サービス計画_訪問看護Renew_画面_基本Class

	''' <summary>
	''' Stays Nothing until Create印刷処理クラスインスタンス builds it; the 印刷処理クラス property returns it.
	''' </summary>
	Private m印刷処理クラス As Abstract提供サービス計画書_印刷_訪問看護_指示書以降
	''' <summary>
	''' Scratch list that Create印刷処理クラスインスタンス clears and refills from mViewList each time, then
	''' hands to the print class as an array.
	''' </summary>
	Private MyList As List(Of cデータ_提供サービス計画書_訪問看護情報提供書)

	''' <summary>
	''' Table name used for the record query, the context menu setup and the data object's field
	''' mapping.
	''' </summary>
	Public Const DB_TBL_NAME As String = "T_サービス計画_提供_訪問看護情報提供書"
	''' <summary>
	''' The one record bound to the screen; its m情報提供書区分 decides which panel and which sections are
	''' shown.
	''' </summary>
	Private mData As cデータ_提供サービス計画書_訪問看護情報提供書

	''' <summary>
	''' The form must exist before AddHandler_Sub runs, because every handler attaches to one of its
	''' controls.
	''' </summary>
	Sub New()
		MyList = New List(Of cデータ_提供サービス計画書_訪問看護情報提供書)
		' Restores the index saved by クライアントForm_DataListSelected, so reopening the screen returns
		' to the same entry.
		mSelIndex = mBrivariaModule.m提供計画書_情報提供書SelectedIndex
		クライアントForm = New f提供サービス計画書_訪問看護情報提供書
		' Holds exactly one entry, the page-switch control, for the base class.
		ReDim m無視するコントロール(0)
		m無視するコントロール(0) = Me.画面_提供_Pagebuttons
		Me.AddHandler_Sub()
		Run.クライアントForm = Me.クライアントForm
		Run.クライアントFormLoadCompeted = True
		' allList is used for the context menu and for the data object, with a reorder in between.
		Dim allList As List(Of cItemData) = MyBase.CreateControlList()
		bcInitCombo(Me.クライアントForm.cmb対象年月)

		Dim insertList = New List(Of cItemData)
		' Walks backward so RemoveAt does not shift items not yet visited. Items whose DB_項目名
		' contains 回数_一月の or 日数_一月の are taken out before SetContextMenu and appended again
		' afterwards. For example, with items at 2 and 5 matching, 5 is removed first, then 2.
		' They return at the end of the list in the order 5, 2.
		For i As Integer = allList.Count - 1 To 0 Step -1

			If (InStr(allList(i).DB_項目名, "回数_一月の") > 0 OrElse
				InStr(allList(i).DB_項目名, "日数_一月の") > 0) Then

				insertList.Add(allList(i))
				allList.RemoveAt(i)

			End If

		Next
		' Runs while the per-month count and day items are out of the list, so the context menu is
		' set only on the remaining items.
		Call mBrivariaModule.SetContextMenu(DB_TBL_NAME, allList, "")

		For Each tmp In insertList
			allList.Add(tmp)
		Next
		' Built from the full list, so the data object still maps the count and day fields.
		mData = New cデータ_提供サービス計画書_訪問看護情報提供書(allList, DB_TBL_NAME)

		CType(クライアントForm, f提供サービス計画書_訪問看護情報提供書).My提供サービス計画書ページ切り替え_訪問看護1.タブシート_番号 = Run.MinorNo
		CType(クライアントForm, f提供サービス計画書_訪問看護情報提供書).My医療主たる傷病_情報提供書.grp主たる傷病名.Text = "１．主たる傷病名"
		' Hides the four addressee buttons and shows lbl区分; the next line hides the label again,
		' so after construction neither is visible.
		s_Disable区分s()
		クライアントForm.lbl区分.Visible = False
	End Sub

	''' <summary>
	''' After the base start-up, the click handler matching the stored 区分 is replayed to build the
	''' layout. Any value not matched, 市町村宛 included, falls to the 市町村宛 layout. 学校等宛 is sent with
	''' btn学校宛 because both school variants share that button.
	''' </summary>
	Public Overrides Sub クライアントForm_Myプログラム開始()

		MyBase.クライアントForm_Myプログラム開始()
		Dim mainForm As f提供サービス計画書_訪問看護情報提供書 = CType(クライアントForm, f提供サービス計画書_訪問看護情報提供書)

		If mData.m情報提供書区分 = cデータ_提供サービス計画書_訪問看護情報提供書.en訪問看護情報提供書区分.保健所宛 Then
			Me.クライアントForm_保健所宛Click(mainForm.btn保健所宛, Nothing)
		ElseIf mData.m情報提供書区分 = cデータ_提供サービス計画書_訪問看護情報提供書.en訪問看護情報提供書区分.学校宛 Then
			Me.クライアントForm_学校宛Click(mainForm.btn学校宛, Nothing)
		ElseIf mData.m情報提供書区分 = cデータ_提供サービス計画書_訪問看護情報提供書.en訪問看護情報提供書区分.学校等宛 Then
			Me.クライアントForm_学校等宛Click(mainForm.btn学校宛, Nothing)
		ElseIf mData.m情報提供書区分 = cデータ_提供サービス計画書_訪問看護情報提供書.en訪問看護情報提供書区分.医療機関宛 Then
			Me.クライアントForm_医療機関宛Click(mainForm.btn医療機関宛, Nothing)
		Else
			Me.クライアントForm_市町村宛Click(mainForm.btn市町村宛, Nothing)
		End If

		' With no records in the selector, both panels are disabled so nothing can be typed before
		' a record exists.
		If 画面_DataSelectList.Items.Count = 0 Then
			mainForm.pnl市町村宛_情報提供書.Enabled = False
			mainForm.pnl保健所宛_情報提供書.Enabled = False
			mainForm.lbl区分.Text = ""
		End If

	End Sub
	Public Overrides ReadOnly Property PropData() As cデータ_基本
		Get
			Return mData
		End Get
	End Property
	''' <summary>
	''' Handlers attach in statement order, so on cmb対象年月Data Event_値変更 runs before the 区分 switch in
	''' クライアントForm_cmb対象年月DataChanged.
	''' </summary>
	Public Overrides Sub AddHandler_Sub()
		MyBase.AddHandler_Sub()
		With CType(クライアントForm, f提供サービス計画書_訪問看護情報提供書)
			AddHandler .btn市町村宛._MyClick, AddressOf Me.クライアントForm_市町村宛Click
			AddHandler .btn保健所宛._MyClick, AddressOf Me.クライアントForm_保健所宛Click
			AddHandler .btn学校宛._MyClick, AddressOf Me.クライアントForm_学校宛Click
			AddHandler .btn医療機関宛._MyClick, AddressOf Me.クライアントForm_医療機関宛Click

			' Ttxt3病状 is the only text box that resizes the 市町村宛 left column; the Right and
			' Left_保健所 groups below restack the other columns.
			AddHandler .Ttxt3病状.SizeChanged, AddressOf Me.クライアントForm_TextSizeChanged_Left_市町村

			AddHandler .Ttxt5看護の内容.SizeChanged, AddressOf Me.クライアントForm_TextSizeChanged_Right
			AddHandler .Ttxt6必要なサービス.SizeChanged, AddressOf Me.クライアントForm_TextSizeChanged_Right
			AddHandler .Ttxt7その他.SizeChanged, AddressOf Me.クライアントForm_TextSizeChanged_Right

			AddHandler .Ttxt2_1食生活他.SizeChanged, AddressOf Me.クライアントForm_TextSizeChanged_Left_保健所
			AddHandler .Ttxt2_2服薬.SizeChanged, AddressOf Me.クライアントForm_TextSizeChanged_Left_保健所
			AddHandler .Ttxt2_3作業.SizeChanged, AddressOf Me.クライアントForm_TextSizeChanged_Left_保健所
			AddHandler .Ttxt2_3家族等.SizeChanged, AddressOf Me.クライアントForm_TextSizeChanged_Left_保健所
			AddHandler .Ttxt傷病の経過.SizeChanged, AddressOf Me.クライアントForm_TextSizeChanged_Left_保健所
			AddHandler .Ttxt既往歴.SizeChanged, AddressOf Me.クライアントForm_TextSizeChanged_Left_保健所
			AddHandler .Ttxt要介護認定等.SizeChanged, AddressOf Me.クライアントForm_TextSizeChanged_Left_保健所

			AddHandler .Ttxt家族等及び介護者の情報.SizeChanged, AddressOf Me.クライアントForm_TextSizeChanged_Right
			AddHandler .Ttxt医療的ケア等の実施方法及び留意事項.SizeChanged, AddressOf Me.クライアントForm_TextSizeChanged_Right
			AddHandler .Ttxt看護情報_問題.SizeChanged, AddressOf Me.クライアントForm_TextSizeChanged_Right
			AddHandler .Ttxt看護情報_具体的ケア.SizeChanged, AddressOf Me.クライアントForm_TextSizeChanged_Right


			AddHandler .My医療主たる傷病_情報提供書.hist主たる傷病名１._MyTextChanged, AddressOf Me.Event_値変更
			AddHandler .My医療主たる傷病_情報提供書.hist主たる傷病名２._MyTextChanged, AddressOf Me.Event_値変更
			AddHandler .My医療主たる傷病_情報提供書.hist主たる傷病名３._MyTextChanged, AddressOf Me.Event_値変更
			AddHandler .My医療主たる傷病_情報提供書.txt主たる傷病名_別途.TextChanged, AddressOf Me.Event_値変更

			AddHandler .hist宛先_情報提供._MyTextChanged, AddressOf Me.Event_値変更

			'主治医情報取得ボタン
			AddHandler .btn主治医情報取得.Click, AddressOf Me.クライアントForm_主治医情報取得Click
			AddHandler .cmb対象年月Data.TextChanged, AddressOf Me.Event_値変更
			'対象年月が変更された場合の区分変更処理
			AddHandler .cmb対象年月Data.TextChanged, AddressOf Me.クライアントForm_cmb対象年月DataChanged
		End With
	End Sub
	''' <summary>
	''' Lists the records for the selected user and keeps only those whose FK_指示書基準 matches an
	''' instruction in mShizisyoList.
	''' </summary>
	Public Overrides Sub InvokeMakeList(Optional ByVal findStr As String = "",
											   Optional ByVal key1 As String = "",
											   Optional ByVal key2 As String = "",
											   Optional ByVal key3 As String = "",
											   Optional ByVal key4 As String = "",
											   Optional ByVal orderStr As String = "")

		' The user key has single quotes doubled before it is placed in the SQL literal; findStr
		' is passed through ToInt, so only its integer value reaches the filter.
		Dim swhere As String = String.Format("[FK_利用者] = '{0}'", Replace(mFirstCare_共通情報.Selected利用者Key, "'", "''"))
		If findStr IsNot Nothing AndAlso "" <> findStr Then
			swhere &= String.Format("and [報告対象年月_情報提供] = '{0}'", FCLib.fc.ToInt(findStr, False))
		End If
		mViewList = cデータ_基本.MakeList(Of cデータ_提供サービス計画書_訪問看護情報提供書)(DB_TBL_NAME, _
																  swhere, "[FK_指示書基準] desc, [情報提供書番号] desc", "", Nothing)

		' The query result is held in tmpLists while mViewList is rebuilt from empty.
		Dim tmpLists As cデータ_基本() = mViewList
		ReDim mViewList(-1)
		Dim linkCnt As Integer = 0
		' The outer loop over mShizisyoList fixes the final order: records are grouped in
		' instruction-list order, and within a group they keep the query order. A record matching
		' no instruction is dropped. For example, with instructions A and B and records b1, a1,
		' a2, the result is a1, a2, b1.
		For Each mShizisyo In mShizisyoList
			For Each tmp In tmpLists
				Dim tmpInfo As cデータ_提供サービス計画書_訪問看護情報提供書 = CType(tmp, cデータ_提供サービス計画書_訪問看護情報提供書)
				If mShizisyo.PK_指示書基準 = tmpInfo.FK_指示書基準 Then
					ReDim Preserve mViewList(linkCnt)
					mViewList(linkCnt) = tmp
					linkCnt += 1
				End If
			Next
		Next
		' Trims to the matched count; with no matches this is ReDim Preserve to -1, which leaves
		' an empty array, not Nothing.
		ReDim Preserve mViewList(linkCnt - 1)
		Call List2MySelectList()

	End Sub
	''' <summary>
	''' After the base load, the string 区分 of the loaded record picks the layout, hides the
	''' addressee buttons and shows the form label. A 区分 matching no Case leaves the layout and
	''' label unchanged.
	''' </summary>
	Public Overrides Sub InvokeLoadData(Optional ByVal findStr As String = "")
		Dim saveItem As FCLib.cComboData = CType(クライアントForm.cmb情報提供書作成日.SelectedItem, FCLib.cComboData)
		Call MyBase.InvokeLoadData(findStr)

		With CType(Me.クライアントForm, f提供サービス計画書_訪問看護情報提供書)
			Select Case mData.区分

				Case "市町村宛"
					Call クライアントForm_市町村宛Click(.btn市町村宛, Nothing)
					s_Disable区分s()
					.lbl区分.Text = "様式１（市町村宛）"
					.lbl区分.Refresh()
					.pnl市町村宛_情報提供書.Focus()
				Case "保健所宛"
					Call クライアントForm_保健所宛Click(.btn保健所宛, Nothing)
					s_Disable区分s()
					.lbl区分.Text = "様式２（保健所宛）"
					.lbl区分.Refresh()
					.pnl保健所宛_情報提供書.Focus()
				Case "学校宛"
					Call クライアントForm_学校宛Click(.btn学校宛, Nothing)
					s_Disable区分s()
					.lbl区分.Text = "様式３（学校宛）"
					.lbl区分.Refresh()
					.pnl保健所宛_情報提供書.Focus()
				Case "学校等宛"
					Call クライアントForm_学校等宛Click(.btn学校宛, Nothing)
					s_Disable区分s()
					.lbl区分.Text = "様式３（学校等宛）"
					.lbl区分.Refresh()
					.pnl保健所宛_情報提供書.Focus()
				Case "医療機関宛"
					Call クライアントForm_医療機関宛Click(.btn医療機関宛, Nothing)
					s_Disable区分s()
					.lbl区分.Text = "様式４（医療機関宛）"
					.lbl区分.Refresh()
					.pnl保健所宛_情報提供書.Focus()

			End Select
		End With
		' The sub-control loads its own data after the layout has moved it into the right panel.
		CType(Me.クライアントForm, f提供サービス計画書_訪問看護情報提供書).My医療主たる傷病_情報提供書.s_LoadData()
		s_Set指示期間Label(mData.FK_指示書基準, False, False)
	End Sub

	''' <summary>
	''' Returns PK_情報提供書基準 of every listed record whose 報告対象年月_情報提供 equals the integer value of
	''' iStr対象年月. If mViewList is Nothing, it loads the base list when needed and builds the list
	''' first. The result is an empty array when nothing matches.
	''' </summary>
	Public Overloads Function f_GetDataBelong対象年月(ByVal iStr対象年月 As String) As Integer()

		If Me.mViewList Is Nothing Then
			If mKihonList Is Nothing Then
				Call m_LoadKihonList()
			End If
			InvokeMakeList()
		End If

		Dim retList As New List(Of Integer)
		Dim tmpData As cデータ_提供サービス計画書_訪問看護情報提供書
		For Each tmp As cデータ_基本 In Me.mViewList
			If TypeOf tmp Is cデータ_提供サービス計画書_訪問看護情報提供書 Then
				tmpData = CType(tmp, cデータ_提供サービス計画書_訪問看護情報提供書)
				If tmpData.報告対象年月_情報提供 = FCLib.fc.ToInt(iStr対象年月, False) Then
					retList.Add(tmpData.PK_情報提供書基準)
				End If

			End If
		Next
		Return retList.ToArray
	End Function

	''' <summary>
	''' Form-specific fields are cleared and IsUpdate reset before the base clear; the return value
	''' is the base result.
	''' </summary>
	Public Overrides Function InvokeClearData() As Boolean

		With CType(クライアントForm, f提供サービス計画書_訪問看護情報提供書)
			.cmb対象年月Data.SelectedIndex = -1
			.My医療主たる傷病_情報提供書.ClearData()
			.hist宛先_情報提供._Myデータ取得または設定 = ""
		End With
		IsUpdate = False

		If Not MyBase.InvokeClearData() Then
			Return False
		End If
		Return True
	End Function

	''' <summary>
	''' The sub-control and the addressee history are saved only after the base save succeeds; on
	''' failure the method returns False without touching them.
	''' </summary>
	Public Overrides Function InvokeSaveData(ByVal isNew As Boolean) As Boolean

		If Not MyBase.InvokeSaveData(isNew) Then
			Return False
		End If

		With CType(クライアントForm, f提供サービス計画書_訪問看護情報提供書)
			.My医療主たる傷病_情報提供書.SaveData()
			.hist宛先_情報提供._Myデータ保存("")
		End With

		Return True
	End Function
	''' <summary>
	''' After the base fills mapped controls, copies the fields the mapping does not cover, rebuilds
	''' the manager and year-month combos, blanks zero visit counts and restacks the layout for the
	''' current 区分.
	''' </summary>
	Public Overrides Sub InvokeData2Screen()

		Call MyBase.InvokeData2Screen()

		With CType(クライアントForm, f提供サービス計画書_訪問看護情報提供書)
			.My医療主たる傷病_情報提供書.hist主たる傷病名１._Myデータ取得または設定 = mData.主たる傷病名１
			.My医療主たる傷病_情報提供書.hist主たる傷病名２._Myデータ取得または設定 = mData.主たる傷病名２
			.My医療主たる傷病_情報提供書.hist主たる傷病名３._Myデータ取得または設定 = mData.主たる傷病名３
			.My医療主たる傷病_情報提供書.txt主たる傷病名_別途.Text = mData.主たる傷病名他
			.hist宛先_情報提供._Myデータ取得または設定 = mData.宛先
			Call Me.s_Init管理者コンボ()
			' If the stored manager is not among the current managers, it is appended and selected
			' so the saved value still shows. For example, with a blank item plus two staff, a
			' stored name "X Y" becomes item 3 and SelectedIndex 3.
			If "" <> mData.管理者 Then
				For Each mItem As FCLib.cComboData In .cmb管理者.Items
					If mData.管理者 = mItem.ToString Then
						.cmb管理者.SelectedItem = mItem
						Exit For
					End If
				Next
				If .cmb管理者.SelectedItem Is Nothing Then
					.cmb管理者.Items.Add(New FCLib.cComboData(mData.管理者, mData.管理者))
					.cmb管理者.SelectedIndex = .cmb管理者.Items.Count - 1
				End If
			End If
			' Rebuilding the year-month combo changes its selection, which may fire handlers that
			' touch IsUpdate, so the flag is saved here and restored after.
			Dim mIsUpdate As Boolean = IsUpdate
			With .cmb対象年月Data
				.Items.Clear()
				Dim nengetuItem As FCLib.cComboData
				' A blank first item lets a record with no target month show nothing selected; the
				' item whose 内部キー converts to the stored month is selected.
				.Items.Add(New FCLib.cComboData("", ""))
				For Each nengetuItem In _nengetuList
					.Items.Add(nengetuItem)
					If fc.ToInt(nengetuItem.内部キー, False) = mData.報告対象年月_情報提供 Then
						.SelectedItem = nengetuItem
					End If
				Next
			End With
			IsUpdate = mIsUpdate

			' A count that converts to 0 is shown as an empty box.
			If 0 = FCLib.fc.ToInt(.txt4_1訪問日数_日数.Text, False) Then .txt4_1訪問日数_日数.Text = ""
			If 0 = FCLib.fc.ToInt(.txt4_2訪問日数_回数.Text, False) Then .txt4_2訪問日数_回数.Text = ""


			' 市町村宛 and any unmatched value use the 市町村 left column; the other four share the 保健所
			' left stacking.
			Select Case mData.m情報提供書区分
				Case cデータ_提供サービス計画書_訪問看護情報提供書.en訪問看護情報提供書区分.保健所宛 _
					, cデータ_提供サービス計画書_訪問看護情報提供書.en訪問看護情報提供書区分.学校宛 _
					, cデータ_提供サービス計画書_訪問看護情報提供書.en訪問看護情報提供書区分.学校等宛 _
					, cデータ_提供サービス計画書_訪問看護情報提供書.en訪問看護情報提供書区分.医療機関宛
					クライアントForm_TextSizeChanged_Left_保健所(Nothing, Nothing)
				Case Else
					クライアントForm_TextSizeChanged_Left_市町村(Nothing, Nothing)
			End Select
			クライアントForm_TextSizeChanged_Right(Nothing, Nothing)

		End With

		SetForm新規ボタン((mFirstCare_共通情報.Selected利用者Key <> ""))
	End Sub
	''' <summary>
	''' The three disease names are trimmed but 主たる傷病名他 is copied as is. The target month is
	''' overwritten only when an item is selected. 作成日 is set before the base runs its own copying
	''' and its result is returned.
	''' </summary>
	Public Overrides Function InvokeScreen2Data() As Boolean
		With CType(クライアントForm, f提供サービス計画書_訪問看護情報提供書)
			mData.主たる傷病名１ = Trim(.My医療主たる傷病_情報提供書.hist主たる傷病名１._Myデータ取得または設定)
			mData.主たる傷病名２ = Trim(.My医療主たる傷病_情報提供書.hist主たる傷病名２._Myデータ取得または設定)
			mData.主たる傷病名３ = Trim(.My医療主たる傷病_情報提供書.hist主たる傷病名３._Myデータ取得または設定)
			mData.主たる傷病名他 = .My医療主たる傷病_情報提供書.txt主たる傷病名_別途.Text
			mData.宛先 = .hist宛先_情報提供._Myデータ取得または設定

			Dim nengetuItem As FCLib.cComboData = CType(.cmb対象年月Data.SelectedItem, FCLib.cComboData)
			If (Not nengetuItem Is Nothing) Then
				mData.報告対象年月_情報提供 = fc.ToInt(nengetuItem.内部キー, False)
			End If

		End With
		Me.mData.作成日 = NewDate
		Return MyBase.InvokeScreen2Data
	End Function
	''' <summary>
	''' Fills the manager combo with a blank item, then one item per non-Nothing staff entry that is
	''' IsYuko and has 担当業務13_管理者. "Sei Mei" is used as both text and key, which is what
	''' InvokeData2Screen matches on.
	''' </summary>
	Private Sub s_Init管理者コンボ()
		With クライアントForm.cmb管理者
			.Items.Clear()
			.Items.Add(New FCLib.cComboData("", ""))
			For Each staff As cデータ_ログイン In mCashManager.mSyokuinJoho
				If Not staff Is Nothing Then
					If staff.IsYuko AndAlso staff.担当業務13_管理者 Then
						.Items.Add(New FCLib.cComboData(staff.Sei & " " & staff.Mei, staff.Sei & " " & staff.Mei))
					End If
				End If
			Next
		End With
	End Sub

	Public Overrides Sub bcInitCombo(ByVal combo As System.Windows.Forms.ComboBox)
		Call MyBase.bcInitCombo(combo)
	End Sub

	Public Overrides Sub InvokeEnabledControls(ByRef itemList As System.Collections.Generic.List(Of cItemData), ByVal isEnabled As Boolean)
		Call MyBase.InvokeEnabledControls(itemList, isEnabled)
	End Sub

	''' <summary>
	''' Saves mSelIndex for the constructor to restore, and copies the selected key into both the
	''' info-provision key and the delete key.
	''' </summary>
	Public Overrides Sub クライアントForm_DataListSelected(ByVal sender As Object, ByVal e As System.EventArgs)
		MyBase.クライアントForm_DataListSelected(sender, e)
		mBrivariaModule.m提供計画書_情報提供書SelectedIndex = mSelIndex
		If 画面_DataSelectList.SelectedItem IsNot Nothing Then
			mTelriviaModule.m提供計画書_情報提供書SelectedKey = CType(画面_DataSelectList.SelectedItem, FCLib.cComboData).内部キー
			mTelriviaModule.m提供計画書_削除用SelectedKey = mTelriviaModule.m提供計画書_情報提供書SelectedKey
		End If
	End Sub

	''' <summary>
	''' Returns at once, so this screen does nothing on print dialog load.
	''' </summary>
	Protected Overrides Sub 印刷処理クラス_ダイアログLoad(ByVal sender As Object, ByVal e As System.EventArgs)
		Return
	End Sub

	''' <summary>
	''' Needs a non-Nothing mViewList, since For Each over Nothing throws. Every item must be the
	''' info-provision data type or the cast throws.
	''' </summary>
	Protected Overrides Sub Create印刷処理クラスインスタンス()

		MyList.Clear()
		For Each Data As cデータ_基本 In mViewList
			MyList.Add(CType(Data, cデータ_提供サービス計画書_訪問看護情報提供書))
		Next

		m印刷処理クラス = New c提供サービス計画書_印刷_訪問看護_指示書以降_情報提供書(クライアントForm, mFirstCare_共通情報.Selected利用者Key, MyBase.mKihonList, mSelIndex, _
														   mData, _
														   mData.情報提供書番号, _
														   "訪問看護情報提供書", _
														   MyBase.mShizisyoList, _
														   MyList.ToArray, _
														   mTelriviaModule.m提供計画書_情報提供書SelectedKey)
	End Sub
	Protected Overrides ReadOnly Property 印刷処理クラス() As I印刷_計画書系_基本
		Get
			Return m印刷処理クラス
		End Get
	End Property
	Private WithEvents クライアントForm As f提供サービス計画書_訪問看護情報提供書
	Public Overrides Sub クライアントForm_Nothing()
		クライアントForm = Nothing
	End Sub
	Public Overrides ReadOnly Property 画面_提供_Form() As System.Windows.Forms.Form
		Get
			Return クライアントForm
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_提供_利用者パネル() As My利用者パネル
		Get
			Return クライアントForm.My利用者パネル1
		End Get
	End Property

	Public Overrides ReadOnly Property 画面_提供_DataSelectList() As System.Windows.Forms.ComboBox
		Get
			Return クライアントForm.cmb情報提供書作成日
		End Get
	End Property

	Public Overrides ReadOnly Property 画面_提供_Pagebuttons() As My提供サービス計画書ページ切り替え_訪問看護
		Get
			Return クライアントForm.My提供サービス計画書ページ切り替え_訪問看護1
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_cmb対象年月() As System.Windows.Forms.ComboBox
		Get
			Return CType(クライアントForm, f提供サービス計画書_訪問看護情報提供書).cmb対象年月
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_指示期間ラベル() As System.Windows.Forms.Label
		Get
			Return CType(クライアントForm, f提供サービス計画書_訪問看護情報提供書).lbl指示期間_表示用
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_指示書種類ラベル() As System.Windows.Forms.Label
		Get
			Return CType(クライアントForm, f提供サービス計画書_訪問看護情報提供書).lbl指示書種類_表示用
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_区分ラベル() As System.Windows.Forms.Label
		Get
			Return CType(クライアントForm, f提供サービス計画書_訪問看護情報提供書).lbl区分
		End Get
	End Property
	''' <summary>
	''' This screen has no creator combos, so both properties return Nothing.
	''' </summary>
	Public Overrides ReadOnly Property 作成者1コンボボックス() As System.Windows.Forms.ComboBox
		Get
			Return Nothing
		End Get
	End Property

	Public Overrides ReadOnly Property 作成者2コンボボックス() As System.Windows.Forms.ComboBox
		Get
			Return Nothing
		End Get
	End Property

	''' <summary>
	''' The 市町村 panel stays hidden while controls are moved and is shown only at the end. 区分 is set
	''' only after the moves but before the two layout calls, because the right-column layout
	''' branches on it.
	''' </summary>
	Private Sub クライアントForm_市町村宛Click(ByVal sender As Object, ByVal e As System.EventArgs)
		With Me.クライアントForm
			.btn市町村宛._MyIs選択状態 = True
			.pnl市町村宛_情報提供書.Visible = False
			.pnl市町村宛_情報提供書.Enabled = True
			.pnl保健所宛_情報提供書.Visible = False
			.pnl保健所宛_情報提供書.Enabled = False
			.btn保健所宛._MyIs選択状態 = False
			.btn学校宛._MyIs選択状態 = False
			.btn医療機関宛._MyIs選択状態 = False
			.btn市町村宛.Refresh()
			.btn保健所宛.Refresh()
			.btn学校宛.Refresh()
			.btn医療機関宛.Refresh()

			' Whether grp4訪問日数 is already in the 市町村 panel tells if the shared controls were moved
			' here earlier, so repeat clicks skip the whole move.
			If Not .pnl市町村宛_情報提供書.Controls.Contains(.grp4訪問日数) Then

				.pnl保健所宛_情報提供書.Controls.Remove(.My医療主たる傷病_情報提供書)
				.pnl市町村宛_情報提供書.Controls.Add(.My医療主たる傷病_情報提供書)
				.My医療主たる傷病_情報提供書.BringToFront()
				.pnl保健所宛_情報提供書.Controls.Remove(.grp4訪問日数)
				.pnl保健所宛_情報提供書.Controls.Remove(.grp家族等及び介護者の情報)
				.pnl保健所宛_情報提供書.Controls.Remove(.grp5看護の内容)
				.pnl保健所宛_情報提供書.Controls.Remove(.grp6必要なサービス)
				.pnl保健所宛_情報提供書.Controls.Remove(.grp7その他)
				.pnl市町村宛_情報提供書.Controls.Add(.grp4訪問日数)
				.pnl市町村宛_情報提供書.Controls.Add(.grp家族等及び介護者の情報)
				.pnl市町村宛_情報提供書.Controls.Add(.grp5看護の内容)
				.pnl市町村宛_情報提供書.Controls.Add(.grp6必要なサービス)
				.pnl市町村宛_情報提供書.Controls.Add(.grp7その他)

				' Ttxt5看護の内容 is reparented from whichever group held it and takes its width,
				' position and 行数 from Ttxt家族等及び介護者の情報, so it matches that box.
				CType(.Ttxt5看護の内容.Parent, GroupBox).Controls.Remove(.Ttxt5看護の内容)
				.grp5看護の内容.Controls.Add(.Ttxt5看護の内容)
				.Ttxt5看護の内容.Width = .Ttxt家族等及び介護者の情報.Width
				.Ttxt5看護の内容.Location = .Ttxt家族等及び介護者の情報.Location
				.Ttxt5看護の内容.行数 = .Ttxt家族等及び介護者の情報.行数

				' The honorific box is placed right after its heading label, on the addressee row.
				CType(.txt宛先_敬称.Parent, GroupBox).Controls.Remove(.txt宛先_敬称)
				.grp宛先.Controls.Add(.txt宛先_敬称)
				.txt宛先_敬称.Left = .lbl宛先_敬称_見出し.Left + .lbl宛先_敬称_見出し.Width
				.txt宛先_敬称.Top = .hist宛先_情報提供.Top
				' Headings are renumbered for this layout; the same groups carry other numbers in
				' Invoke保健所宛Panel.
				.grp4訪問日数.Text = "４"
				.grp家族等及び介護者の情報.Text = "５．家族等及び主な介護者に係る情報"
				.grp5看護の内容.Text = "６．看護の内容"
				.grp6必要なサービス.Text = "７．必要と考えられる保健福祉サービス"
				.grp7その他.Text = "８．その他特記すべき事項"
				.grp4訪問日数.BringToFront()
				.grp家族等及び介護者の情報.BringToFront()
				.grp5看護の内容.BringToFront()
				.grp6必要なサービス.BringToFront()
				.grp7その他.BringToFront()
				.Ttxt5看護の内容.BringToFront()
				.txt宛先_敬称.BringToFront()
				.pnl保健所宛_情報提供書.Controls.Remove(.grp宛先)
				.pnl市町村宛_情報提供書.Controls.Add(.grp宛先)
				.grp宛先.BringToFront()
				.grp4訪問日数.Visible = True
				.grp家族等及び介護者の情報.Visible = True
				.grp5看護の内容.Visible = True
				.grp6必要なサービス.Visible = True
				.grp宛先.Visible = True

				.grp宛先_医療機関.Visible = False
				.grp宛先_学校.Visible = False
			End If
		End With

		mData.m情報提供書区分 = cデータ_提供サービス計画書_訪問看護情報提供書.en訪問看護情報提供書区分.市町村宛
		クライアントForm_TextSizeChanged_Right(Nothing, Nothing)
		クライアントForm_TextSizeChanged_Left_市町村(Nothing, Nothing)
		クライアントForm.pnl市町村宛_情報提供書.Visible = True
	End Sub

	''' <summary>
	''' Each of the four handlers sets 区分 first, because Invoke保健所宛Panel branches on it twice.
	''' </summary>
	Private Sub クライアントForm_保健所宛Click(ByVal sender As Object, ByVal e As System.EventArgs)
		mData.m情報提供書区分 = cデータ_提供サービス計画書_訪問看護情報提供書.en訪問看護情報提供書区分.保健所宛
		Me.Invoke保健所宛Panel()
	End Sub
	Private Sub クライアントForm_学校宛Click(ByVal sender As Object, ByVal e As System.EventArgs)
		mData.m情報提供書区分 = cデータ_提供サービス計画書_訪問看護情報提供書.en訪問看護情報提供書区分.学校宛
		Me.Invoke保健所宛Panel()
	End Sub
	Private Sub クライアントForm_学校等宛Click(ByVal sender As Object, ByVal e As System.EventArgs)
		mData.m情報提供書区分 = cデータ_提供サービス計画書_訪問看護情報提供書.en訪問看護情報提供書区分.学校等宛
		Me.Invoke保健所宛Panel()
	End Sub

	Private Sub クライアントForm_医療機関宛Click(ByVal sender As Object, ByVal e As System.EventArgs)
		mData.m情報提供書区分 = cデータ_提供サービス計画書_訪問看護情報提供書.en訪問看護情報提供書区分.医療機関宛
		Me.Invoke保健所宛Panel()
	End Sub

	''' <summary>
	''' Unlike the 市町村 handler, this moves the shared controls every time without a guard, then sets
	''' headings, visibility and reparenting per 区分. If 区分 is 市町村宛, both Select blocks match nothing
	''' and only the common moves run.
	''' </summary>
	Private Sub Invoke保健所宛Panel()

		With Me.クライアントForm
			Select Case mData.m情報提供書区分
				Case cデータ_提供サービス計画書_訪問看護情報提供書.en訪問看護情報提供書区分.保健所宛
					.btn保健所宛._MyIs選択状態 = True
					.btn学校宛._MyIs選択状態 = False
					.btn医療機関宛._MyIs選択状態 = False

				Case cデータ_提供サービス計画書_訪問看護情報提供書.en訪問看護情報提供書区分.学校宛, cデータ_提供サービス計画書_訪問看護情報提供書.en訪問看護情報提供書区分.学校等宛
					.btn保健所宛._MyIs選択状態 = False
					.btn学校宛._MyIs選択状態 = True
					.btn医療機関宛._MyIs選択状態 = False
				Case cデータ_提供サービス計画書_訪問看護情報提供書.en訪問看護情報提供書区分.医療機関宛
					.btn保健所宛._MyIs選択状態 = False
					.btn学校宛._MyIs選択状態 = False
					.btn医療機関宛._MyIs選択状態 = True
			End Select
			.pnl保健所宛_情報提供書.Visible = True
			.pnl保健所宛_情報提供書.Enabled = True
			.pnl市町村宛_情報提供書.Visible = False
			.pnl市町村宛_情報提供書.Enabled = False
			.btn市町村宛._MyIs選択状態 = False
			' Both panels take the same position, so either layout shows in one spot.
			.pnl保健所宛_情報提供書.Location = .pnl市町村宛_情報提供書.Location

			.btn市町村宛.Refresh()
			.btn保健所宛.Refresh()
			.btn学校宛.Refresh()
			.btn医療機関宛.Refresh()
			.pnl市町村宛_情報提供書.Controls.Remove(.My医療主たる傷病_情報提供書)
			.pnl保健所宛_情報提供書.Controls.Add(.My医療主たる傷病_情報提供書)
			.My医療主たる傷病_情報提供書.BringToFront()
			.pnl市町村宛_情報提供書.Controls.Remove(.grp4訪問日数)
			.pnl市町村宛_情報提供書.Controls.Remove(.grp家族等及び介護者の情報)
			.pnl市町村宛_情報提供書.Controls.Remove(.grp5看護の内容)
			.pnl市町村宛_情報提供書.Controls.Remove(.grp6必要なサービス)
			.pnl市町村宛_情報提供書.Controls.Remove(.grp7その他)
			.pnl保健所宛_情報提供書.Controls.Add(.grp4訪問日数)
			.pnl保健所宛_情報提供書.Controls.Add(.grp家族等及び介護者の情報)
			.pnl保健所宛_情報提供書.Controls.Add(.grp5看護の内容)
			.pnl保健所宛_情報提供書.Controls.Add(.grp6必要なサービス)
			.pnl保健所宛_情報提供書.Controls.Add(.grp7その他)

			Select Case mData.m情報提供書区分



				Case cデータ_提供サービス計画書_訪問看護情報提供書.en訪問看護情報提供書区分.保健所宛
					.grp2日常生活.Text = "２．日常生活等の状況"
					.grp2_1食生活他.Text = "１．食生活、清潔、排泄、睡眠、生活リズム等について"
					.grp2_2服薬.Text = "２．服薬等の状況について"
					.grp4訪問日数.Text = "３"
					.grp家族等及び介護者の情報.Text = "４．家族等及び主な介護者に係る情報"

					.grp5看護の内容.Text = "５．看護の内容"
					.grp6必要なサービス.Text = "６．必要と考えられる保健福祉サービス"
					.grp7その他.Text = "７．その他特記すべき事項"

					.grp傷病の経過.Visible = False
					.grp既往歴.Visible = False
					.grp要介護認定等.Visible = False
					.grp2_3作業.Visible = True
					.grp2_3家族等.Visible = False
					.grp4訪問日数.Visible = True
					.grp家族等及び介護者の情報.Visible = True
					.grp5看護の内容.Visible = True
					.grp看護に関する情報.Visible = False
					.grp6必要なサービス.Visible = True
					.grp医療的ケア等の実施方法及び留意事項.Visible = False
					.grp宛先.Visible = True

					.grp宛先_医療機関.Visible = False
					.grp宛先_学校.Visible = False

					' In the 保健所 layout the nursing-content box copies Ttxt家族等及び介護者の情報. In the
					' school layouts it copies Ttxt医療的ケア等の実施方法及び留意事項. In the 医療機関 layout it moves
					' into grp看護情報_内容 and copies Ttxt看護情報_具体的ケア.
					CType(.Ttxt5看護の内容.Parent, GroupBox).Controls.Remove(.Ttxt5看護の内容)
					.grp5看護の内容.Controls.Add(.Ttxt5看護の内容)
					.Ttxt5看護の内容.Width = .Ttxt家族等及び介護者の情報.Width
					.Ttxt5看護の内容.Location = .Ttxt家族等及び介護者の情報.Location
					.Ttxt5看護の内容.行数 = .Ttxt家族等及び介護者の情報.行数

					CType(.txt宛先_敬称.Parent, GroupBox).Controls.Remove(.txt宛先_敬称)
					.grp宛先.Controls.Add(.txt宛先_敬称)
					.txt宛先_敬称.Left = .lbl宛先_敬称_見出し.Left + .lbl宛先_敬称_見出し.Width
					.txt宛先_敬称.Top = .hist宛先_情報提供.Top

				Case cデータ_提供サービス計画書_訪問看護情報提供書.en訪問看護情報提供書区分.学校宛, cデータ_提供サービス計画書_訪問看護情報提供書.en訪問看護情報提供書区分.学校等宛
					.grp傷病の経過.Text = "２．傷病の経過"
					.grp2日常生活.Text = "３．日常生活等の状況"
					.grp2_1食生活他.Text = "１．食生活、清潔、排泄、睡眠、生活リズム等について"
					.grp2_2服薬.Text = "２．服薬等の状況について"
					.grp2_3家族等.Text = "３．家族等について"
					.grp4訪問日数.Text = "４"
					.grp5看護の内容.Text = "５．看護の内容"
					.grp医療的ケア等の実施方法及び留意事項.Text = "６．医療的ケア等の実施方法及び留意事項"
					.grp7その他.Text = "７．その他特記すべき事項"

					.grp傷病の経過.Visible = True
					.grp既往歴.Visible = False
					.grp要介護認定等.Visible = False
					.grp2_3作業.Visible = False
					.grp2_3家族等.Visible = True
					.grp4訪問日数.Visible = True
					.grp家族等及び介護者の情報.Visible = False
					.grp5看護の内容.Visible = True
					.grp看護に関する情報.Visible = False
					.grp6必要なサービス.Visible = False
					.grp医療的ケア等の実施方法及び留意事項.Visible = True
					.grp宛先.Visible = False

					.grp宛先_医療機関.Visible = False
					.grp宛先_学校.Visible = True

					CType(.Ttxt5看護の内容.Parent, GroupBox).Controls.Remove(.Ttxt5看護の内容)
					.grp5看護の内容.Controls.Add(.Ttxt5看護の内容)
					.Ttxt5看護の内容.Width = .Ttxt医療的ケア等の実施方法及び留意事項.Width
					.Ttxt5看護の内容.Location = .Ttxt医療的ケア等の実施方法及び留意事項.Location
					.Ttxt5看護の内容.行数 = .Ttxt医療的ケア等の実施方法及び留意事項.行数

					' The honorific box follows into the addressee group visible for this 区分,
					' aligned under the shared-recipient honorific box.
					CType(.txt宛先_敬称.Parent, GroupBox).Controls.Remove(.txt宛先_敬称)
					.grp宛先_学校.Controls.Add(.txt宛先_敬称)
					.txt宛先_敬称.Left = .txt宛先_共有先_敬称.Left
					.txt宛先_敬称.Top = .txt宛先_学校担当者.Top

				Case cデータ_提供サービス計画書_訪問看護情報提供書.en訪問看護情報提供書区分.医療機関宛
					.grp既往歴.Text = "２．既往歴"
					.grp要介護認定等.Text = "３．要介護認定等（利用しているサービス等）"
					.grp2日常生活.Text = "４．日常生活等の状況"
					.grp2_1食生活他.Text = "１．食生活、清潔、排泄、睡眠、生活リズム等"
					.grp2_2服薬.Text = "２．服薬等の状況"
					.grp2_3家族等.Text = "３．家族、主な介護者等"
					.grp看護に関する情報.Text = "５．看護に関する情報"
					.grp7その他.Text = "６．その他"

					.grp傷病の経過.Visible = False
					.grp既往歴.Visible = True
					.grp要介護認定等.Visible = True
					.grp2_3作業.Visible = False
					.grp2_3家族等.Visible = True
					.grp4訪問日数.Visible = False
					.grp家族等及び介護者の情報.Visible = False
					.grp5看護の内容.Visible = False
					.grp看護に関する情報.Visible = True
					.grp6必要なサービス.Visible = False
					.grp医療的ケア等の実施方法及び留意事項.Visible = False
					.grp宛先.Visible = False

					.grp宛先_医療機関.Visible = True
					.grp宛先_学校.Visible = False

					CType(.Ttxt5看護の内容.Parent, GroupBox).Controls.Remove(.Ttxt5看護の内容)
					.grp看護情報_内容.Controls.Add(.Ttxt5看護の内容)
					.Ttxt5看護の内容.Width = .Ttxt看護情報_具体的ケア.Width
					.Ttxt5看護の内容.Location = .Ttxt看護情報_具体的ケア.Location
					.Ttxt5看護の内容.行数 = .Ttxt看護情報_具体的ケア.行数

					CType(.txt宛先_敬称.Parent, GroupBox).Controls.Remove(.txt宛先_敬称)
					.grp宛先_医療機関.Controls.Add(.txt宛先_敬称)
					.txt宛先_敬称.Left = .txt宛先_共有先_敬称.Left
					.txt宛先_敬称.Top = .txt宛先_主治医.Top

			End Select
			.grp4訪問日数.BringToFront()
			.grp家族等及び介護者の情報.BringToFront()
			.grp5看護の内容.BringToFront()
			.grp6必要なサービス.BringToFront()
			.grp7その他.BringToFront()
			.Ttxt5看護の内容.BringToFront()
			.txt宛先_敬称.BringToFront()

			.pnl市町村宛_情報提供書.Controls.Remove(.grp宛先)
			.pnl保健所宛_情報提供書.Controls.Add(.grp宛先)
			.grp宛先.BringToFront()

			' Tab order chains every group, visible or not, one past the previous. For example, if
			' the sub-control has TabIndex 5, the chain runs 6 for grp傷病の経過 through 16 for
			' grp7その他.
			.grp傷病の経過.TabIndex = .My医療主たる傷病_情報提供書.TabIndex + 1
			.grp既往歴.TabIndex = .grp傷病の経過.TabIndex + 1
			.grp要介護認定等.TabIndex = .grp既往歴.TabIndex + 1
			.grp2日常生活.TabIndex = .grp要介護認定等.TabIndex + 1
			.grp4訪問日数.TabIndex = .grp2日常生活.TabIndex + 1
			.grp家族等及び介護者の情報.TabIndex = .grp4訪問日数.TabIndex + 1
			.grp5看護の内容.TabIndex = .grp家族等及び介護者の情報.TabIndex + 1
			.grp6必要なサービス.TabIndex = .grp5看護の内容.TabIndex + 1
			.grp看護に関する情報.TabIndex = .grp6必要なサービス.TabIndex + 1
			.grp医療的ケア等の実施方法及び留意事項.TabIndex = .grp看護に関する情報.TabIndex + 1
			.grp7その他.TabIndex = .grp医療的ケア等の実施方法及び留意事項.TabIndex + 1

		End With

		クライアントForm_TextSizeChanged_Right(Nothing, Nothing)
		クライアントForm_TextSizeChanged_Left_保健所(Nothing, Nothing)


	End Sub
	''' <summary>
	''' Stacks the 市町村 left column. It is skipped while the base clear or data-to-screen flags are
	''' set.
	''' </summary>
	Private Sub クライアントForm_TextSizeChanged_Left_市町村(ByVal sender As System.Object, ByVal e As System.EventArgs)

		If mIsInvokeClearDataの処理中 OrElse mIsInvokeData2Screenの処理中 Then
			Return
		End If
		With Me.クライアントForm
			' Tops are set in the panel's scrolled coordinates; with the panel scrolled by 100,
			' the first item's Top is 8 - 100 = -92.
			.My医療主たる傷病_情報提供書.Top = 8 - .pnl市町村宛_情報提供書.VerticalScroll.Value
			.grp2ADL.Top = .My医療主たる傷病_情報提供書.Top + .My医療主たる傷病_情報提供書.Height

			' Each group is sized to end 10 pixels below its text box; a box at Top 20 with Height
			' 50 gives a group Height of 80.
			.grp3病状.Height = .Ttxt3病状.Top + .Ttxt3病状.Height + 10
		End With
	End Sub

	''' <summary>
	''' Restacks the right column for the current 区分, with each group starting 10 pixels below the
	''' one above. For example, grp4訪問日数 at Top 68 with Height 40 puts grp家族等及び介護者の情報 at 118. It is
	''' skipped while the base clear or data-to-screen flags are set.
	''' </summary>
	Private Sub クライアントForm_TextSizeChanged_Right(ByVal sender As System.Object, ByVal e As System.EventArgs)

		If mIsInvokeClearDataの処理中 OrElse mIsInvokeData2Screenの処理中 Then
			Return
		End If
		With Me.クライアントForm
			If cデータ_提供サービス計画書_訪問看護情報提供書.en訪問看護情報提供書区分.市町村宛 = mData.m情報提供書区分 Or
					  cデータ_提供サービス計画書_訪問看護情報提供書.en訪問看護情報提供書区分.保健所宛 = mData.m情報提供書区分 Then
				' Only 保健所宛 is stacked within the 保健所 panel here; 市町村宛 uses its own panel's scroll
				' value.
				If cデータ_提供サービス計画書_訪問看護情報提供書.en訪問看護情報提供書区分.保健所宛 = mData.m情報提供書区分 Then
					.grp宛先.Top = 8 - .pnl保健所宛_情報提供書.VerticalScroll.Value
				Else
					.grp宛先.Top = 8 - .pnl市町村宛_情報提供書.VerticalScroll.Value
				End If
				.grp4訪問日数.Top = .grp宛先.Top + .grp宛先.Height
				.grp家族等及び介護者の情報.Top = .grp4訪問日数.Top + .grp4訪問日数.Height + 10
				.grp家族等及び介護者の情報.Height = .Ttxt家族等及び介護者の情報.Top + .Ttxt家族等及び介護者の情報.Height + 10
				.grp5看護の内容.Top = .grp家族等及び介護者の情報.Top + .grp家族等及び介護者の情報.Height + 10
				.grp5看護の内容.Height = .Ttxt5看護の内容.Top + .Ttxt5看護の内容.Height + 10
				.grp6必要なサービス.Top = .grp5看護の内容.Top + .grp5看護の内容.Height + 10
				.grp6必要なサービス.Height = .Ttxt6必要なサービス.Top + .Ttxt6必要なサービス.Height + 10
				.grp7その他.Top = .grp6必要なサービス.Top + .grp6必要なサービス.Height + 10
				.grp7その他.Height = .Ttxt7その他.Top + .Ttxt7その他.Height + 10
			ElseIf cデータ_提供サービス計画書_訪問看護情報提供書.en訪問看護情報提供書区分.学校宛 = mData.m情報提供書区分 OrElse _
					cデータ_提供サービス計画書_訪問看護情報提供書.en訪問看護情報提供書区分.学校等宛 = mData.m情報提供書区分 Then
				' The school addressee group is aligned to grp宛先 and the stack below starts 20
				' pixels under it.
				.grp宛先.Top = 8 - .pnl保健所宛_情報提供書.VerticalScroll.Value
				.grp宛先_学校.Top = .grp宛先.Top

				.grp4訪問日数.Top = .grp宛先_学校.Top + .grp宛先_学校.Height + 20
				.grp5看護の内容.Top = .grp4訪問日数.Top + .grp4訪問日数.Height + 10
				.grp5看護の内容.Height = .Ttxt5看護の内容.Top + .Ttxt5看護の内容.Height + 10
				.grp医療的ケア等の実施方法及び留意事項.Top = .grp5看護の内容.Top + .grp5看護の内容.Height + 10
				.grp医療的ケア等の実施方法及び留意事項.Height = .Ttxt医療的ケア等の実施方法及び留意事項.Top + .Ttxt医療的ケア等の実施方法及び留意事項.Height + 10
				.grp7その他.Top = .grp医療的ケア等の実施方法及び留意事項.Top + .grp医療的ケア等の実施方法及び留意事項.Height + 10
				.grp7その他.Height = .Ttxt7その他.Top + .Ttxt7その他.Height + 10
			ElseIf cデータ_提供サービス計画書_訪問看護情報提供書.en訪問看護情報提供書区分.医療機関宛 = mData.m情報提供書区分 Then
				' 医療機関宛 stacks the three nursing-info sub-groups inside grp看護に関する情報, then places
				' grp7その他 below it.
				.grp宛先.Top = 8 - .pnl保健所宛_情報提供書.VerticalScroll.Value

				.grp宛先_医療機関.Top = .grp宛先.Top
				.grp看護に関する情報.Top = .grp宛先_医療機関.Top + .grp宛先_医療機関.Height + 20
				.grp看護情報_問題.Height = .Ttxt看護情報_問題.Top + .Ttxt看護情報_問題.Height + 10
				.grp看護情報_内容.Top = .grp看護情報_問題.Top + .grp看護情報_問題.Height + 10
				.grp看護情報_内容.Height = .Ttxt5看護の内容.Top + .Ttxt5看護の内容.Height + 10
				.grp看護情報_具体的ケア.Top = .grp看護情報_内容.Top + .grp看護情報_内容.Height + 10
				.grp看護情報_具体的ケア.Height = .Ttxt看護情報_具体的ケア.Top + .Ttxt看護情報_具体的ケア.Height + 10
				.grp看護に関する情報.Height = .grp看護情報_問題.Top + .grp看護情報_具体的ケア.Top + .grp看護情報_具体的ケア.Height
				.grp7その他.Top = .grp看護に関する情報.Top + .grp看護に関する情報.Height + 10
				.grp7その他.Height = .Ttxt7その他.Top + .Ttxt7その他.Height + 10

			End If

		End With

	End Sub

	''' <summary>
	''' Restacks the left column of the shared panel per 区分. 保健所宛 places 日常生活 below the disease
	''' control. The school variants put 傷病の経過 in between, and 医療機関宛 puts 既往歴 and 要介護認定等 in between.
	''' It is skipped while the base clear or data-to-screen flags are set.
	''' </summary>
	Private Sub クライアントForm_TextSizeChanged_Left_保健所(ByVal sender As System.Object, ByVal e As System.EventArgs)


		If mIsInvokeClearDataの処理中 OrElse mIsInvokeData2Screenの処理中 = True Then
			Return
		End If

		With Me.クライアントForm
			Select Case mData.m情報提供書区分
				Case cデータ_提供サービス計画書_訪問看護情報提供書.en訪問看護情報提供書区分.保健所宛
					.My医療主たる傷病_情報提供書.Top = 8 - .pnl保健所宛_情報提供書.VerticalScroll.Value
					.grp2日常生活.Top = .My医療主たる傷病_情報提供書.Top + .My医療主たる傷病_情報提供書.Height

					.grp2_1食生活他.Height = .Ttxt2_1食生活他.Top + .Ttxt2_1食生活他.Height + 10
					.grp2_2服薬.Top = .grp2_1食生活他.Top + .grp2_1食生活他.Height + 10
					.grp2_2服薬.Height = .Ttxt2_2服薬.Top + .Ttxt2_2服薬.Height + 10
					.grp2_3作業.Top = .grp2_2服薬.Top + .grp2_2服薬.Height + 10
					.grp2_3作業.Height = .Ttxt2_3作業.Top + .Ttxt2_3作業.Height + 10
					.grp2日常生活.Height = .grp2_1食生活他.Top + .grp2_3作業.Top + .grp2_3作業.Height + 10

				Case cデータ_提供サービス計画書_訪問看護情報提供書.en訪問看護情報提供書区分.学校宛, cデータ_提供サービス計画書_訪問看護情報提供書.en訪問看護情報提供書区分.学校等宛
					.My医療主たる傷病_情報提供書.Top = 8 - .pnl保健所宛_情報提供書.VerticalScroll.Value

					.grp傷病の経過.Top = .My医療主たる傷病_情報提供書.Top + .My医療主たる傷病_情報提供書.Height
					.grp傷病の経過.Height = .Ttxt傷病の経過.Top + .Ttxt傷病の経過.Height + 10
					.grp2日常生活.Top = .grp傷病の経過.Top + .grp傷病の経過.Height + 10
					.grp2_1食生活他.Height = .Ttxt2_1食生活他.Top + .Ttxt2_1食生活他.Height + 10
					.grp2_2服薬.Top = .grp2_1食生活他.Top + .grp2_1食生活他.Height + 10
					.grp2_2服薬.Height = .Ttxt2_2服薬.Top + .Ttxt2_2服薬.Height + 10
					.grp2_3家族等.Top = .grp2_2服薬.Top + .grp2_2服薬.Height + 10
					.grp2_3家族等.Height = .Ttxt2_3家族等.Top + .Ttxt2_3家族等.Height + 10
					.grp2日常生活.Height = .grp2_1食生活他.Top + .grp2_3家族等.Top + .grp2_3家族等.Height + 1

				Case cデータ_提供サービス計画書_訪問看護情報提供書.en訪問看護情報提供書区分.医療機関宛
					.My医療主たる傷病_情報提供書.Top = 8 - .pnl保健所宛_情報提供書.VerticalScroll.Value
					.grp既往歴.Top = .My医療主たる傷病_情報提供書.Top + .My医療主たる傷病_情報提供書.Height
					.grp既往歴.Height = .Ttxt既往歴.Top + .Ttxt既往歴.Height + 10
					.grp要介護認定等.Top = .grp既往歴.Top + .grp既往歴.Height + 10
					.grp要介護認定等.Height = .Ttxt要介護認定等.Top + .Ttxt要介護認定等.Height + 10
					.grp2日常生活.Top = .grp要介護認定等.Top + .grp要介護認定等.Height + 10

					.grp2_1食生活他.Height = .Ttxt2_1食生活他.Top + .Ttxt2_1食生活他.Height + 10
					.grp2_2服薬.Top = .grp2_1食生活他.Top + .grp2_1食生活他.Height + 10
					.grp2_2服薬.Height = .Ttxt2_2服薬.Top + .Ttxt2_2服薬.Height + 10
					.grp2_3家族等.Top = .grp2_2服薬.Top + .grp2_2服薬.Height + 10
					.grp2_3家族等.Height = .Ttxt2_3家族等.Top + .Ttxt2_3家族等.Height + 10
					.grp2日常生活.Height = .grp2_1食生活他.Top + .grp2_3家族等.Top + .grp2_3家族等.Height + 10

			End Select

		End With

	End Sub


	''' <summary>
	''' Maps m新規作成時の区分指定 to a layout: 0 to 市町村宛, 1 to 保健所宛, 4 to 学校等宛 and 3 to 医療機関宛. A value of 2,
	''' or any other, matches no Case and leaves the layout and label unchanged.
	''' </summary>
	Public Overrides Sub Invoke新規ボタンクリック後の処理()
		MyBase.Invoke新規ボタンクリック後の処理()
		クライアントForm.DateS計画変更日._My日付 = Today

		With Me.クライアントForm
			Select Case m新規作成時の区分指定
				Case 0
					Call クライアントForm_市町村宛Click(.btn市町村宛, Nothing)
					s_Disable区分s()
					.lbl区分.Text = "様式１（市町村宛）"
				Case 1
					Call クライアントForm_保健所宛Click(.btn保健所宛, Nothing)
					s_Disable区分s()
					.lbl区分.Text = "様式２（保健所宛）"
				Case 4
					Call クライアントForm_学校等宛Click(.btn学校宛, Nothing)
					s_Disable区分s()
					.lbl区分.Text = "様式３（学校等宛）"
				Case 3
					Call クライアントForm_医療機関宛Click(.btn医療機関宛, Nothing)
					s_Disable区分s()
					.lbl区分.Text = "様式４（医療機関宛）"
			End Select
			' Default honorifics are looked up by the label text just set, so the Select must run
			' first; a copied record keeps its own honorifics.
			If Is複写 = False Then
				.txt宛先_敬称.Text = mCashManager.m初期値情報.get_医療看護_情報提供書_宛先_敬称(.lbl区分.Text, False)
				.txt宛先_共有先_敬称.Text = mCashManager.m初期値情報.get_医療看護_情報提供書_宛先_敬称(.lbl区分.Text, True)
			End If
		End With

		' Stored on the data object so クライアントForm_主治医情報取得Click prefers this instruction over the
		' record's FK_指示書基準.
		mData._pBase指示書情報 = Me.pBase指示書情報

		With CType(Me.クライアントForm, f提供サービス計画書_訪問看護情報提供書)
			.My医療主たる傷病_情報提供書.hist主たる傷病名１._Myデータ取得または設定 = pBase指示書情報.主たる傷病名１
			.My医療主たる傷病_情報提供書.hist主たる傷病名２._Myデータ取得または設定 = pBase指示書情報.主たる傷病名２
			.My医療主たる傷病_情報提供書.hist主たる傷病名３._Myデータ取得または設定 = pBase指示書情報.主たる傷病名３
			.My医療主たる傷病_情報提供書.txt主たる傷病名_別途.Text = pBase指示書情報.主たる傷病名他
		End With
		s_Set指示期間Label(mData._pBase指示書情報.PK_指示書基準, False, False)

	End Sub

	''' <summary>
	''' Once a 区分 is fixed, all four addressee buttons are disabled and hidden and only the label
	''' shows it.
	''' </summary>
	Private Sub s_Disable区分s()
		With Me.クライアントForm
			.btn市町村宛.Enabled = False
			.btn保健所宛.Enabled = False
			.btn学校宛.Enabled = False
			.btn医療機関宛.Enabled = False
			.btn市町村宛.Visible = False
			.btn保健所宛.Visible = False
			.btn学校宛.Visible = False
			.btn医療機関宛.Visible = False
			.lbl区分.Visible = True
			.lbl区分.Refresh()
		End With
	End Sub


	Public Overrides Sub クライアントform_対象年月MouseUp(ByVal sender As Object, e As System.EventArgs)
		With Me.クライアントForm
			Dim sTx As String = "情報提供対象年月" & vbCrLf & "を対象に絞り込みます"
			' The tooltip stays up for 10000 ms.
			.ToolTip1.Show(sTx, 画面_cmb対象年月, 10000)
		End With
	End Sub
	Public Overrides Sub クライアントform_年月SelectedChanged(ByVal sender As Object, e As System.EventArgs)
		MyBase.クライアントform_年月SelectedChanged(sender, e)

		' Both panels are editable only when a record is selected, that is when mSelIndex is not
		' -1.
		Me.クライアントForm.pnl市町村宛_情報提供書.Enabled = Not (-1 = mSelIndex)
		Me.クライアントForm.pnl保健所宛_情報提供書.Enabled = Not (-1 = mSelIndex)

	End Sub


	Public Overrides Sub カテゴリ別共通リスト_Click後_利用者Change()
		MyBase.カテゴリ別共通リスト_Click後_利用者Change()
		With Me.クライアントForm
			' Clears the year-month selection after a user change so no filter carries over from
			' the previous user.
			.cmb対象年月Data.SelectedIndex = -1
		End With
	End Sub

	''' <summary>
	''' 『主治医情報取得』ｸﾘｯｸ
	''' </summary>
	''' <remarks></remarks>
	Private Sub クライアントForm_主治医情報取得Click(sender As Object, e As EventArgs)
		' Fills the hospital and doctor address boxes from the first instruction in mShizisyoList
		' matching the key. If none matches, both boxes keep their text.
		Dim sStr主治医_病院名 As String = ""
		Dim sStr主治医_医師名 As String = ""
		' The key comes from the instruction set on a new record, or otherwise from the record's
		' stored FK_指示書基準.
		Dim shishoId = 0

		'紐づく指示書基準キー取得
		If mData._pBase指示書情報 IsNot Nothing Then
			shishoId = mData._pBase指示書情報.PK_指示書基準
		Else
			shishoId = mData.FK_指示書基準
		End If

		'指示書情報、『主治医』データ取得
		For Each data As cデータ_提供サービス計画書_訪問看護指示書 In mShizisyoList
			If data.PK_指示書基準 = shishoId Then
				With Me.クライアントForm
					'『病院名１』、『病院名２』が記載されている場合、規定サイズまで2つつなげる事を試みます
					'『医師名』が記載されている場合、つなげた事により改行される病院名の最終行に連結します
					If String.IsNullOrEmpty(data.主治医_病院名2) = False Then
						' Length is measured by ByteLengthFromString, with ChrW(12288) as the
						' joiner. For example, if 30 bytes of name 1 plus the joiner plus 16 bytes
						' of name 2 total at most 50, they share one line. If not, name 2 moves to
						' the front of the doctor line.
						If fc.s文字関係.ByteLengthFromString($"{data.主治医_病院名1}{ChrW(12288)}{data.主治医_病院名2}") <= 50 Then
							'合計値が50バイト以下の場合
							sStr主治医_病院名 = $"{data.主治医_病院名1}{ChrW(12288)}{data.主治医_病院名2}"
							sStr主治医_医師名 = data.主治医_医師名
						Else
							'合計値が50バイト超過の場合
							sStr主治医_病院名 = data.主治医_病院名1
							sStr主治医_医師名 = $"{data.主治医_病院名2}{ChrW(12288)}{data.主治医_医師名}"
						End If
					Else
						sStr主治医_病院名 = data.主治医_病院名1
						sStr主治医_医師名 = data.主治医_医師名
					End If

					.txt宛先_医療機関.Text = sStr主治医_病院名
					.txt宛先_主治医.Text = sStr主治医_医師名

				End With

				' Only the first matching instruction is used.
				Exit For
			End If
		Next

	End Sub

	''' <summary>
	''' 『対象年月』変更ｲﾍﾞﾝﾄ
	''' </summary>
	''' <remarks></remarks>
	Private Sub クライアントForm_cmb対象年月DataChanged(sender As Object, e As EventArgs)

		' Only the two school variants react to a month change; every other 区分 returns at once.
		If mData.m情報提供書区分 <> cデータ_提供サービス計画書_訪問看護情報提供書.en訪問看護情報提供書区分.学校宛 AndAlso
			mData.m情報提供書区分 <> cデータ_提供サービス計画書_訪問看護情報提供書.en訪問看護情報提供書区分.学校等宛 Then
			Exit Sub
		End If

		If TypeOf sender Is ComboBox Then
			Dim tCmbObj As ComboBox = TryCast(sender, ComboBox)

			'対象年月

			Dim tSelObj As FCLib.cComboData = CType(tCmbObj.SelectedItem, FCLib.cComboData)

			If Not tSelObj Is Nothing Then
				' Worked cases: key "" or "202004" gives 学校等宛, and key "202003" converts to
				' 202003, below 202004, so it gives 学校宛. No relayout is needed because both school
				' variants share one layout in Invoke保健所宛Panel.
				Dim tKeyInt As Integer = fc.ToInt(tSelObj.内部キー, False)
				'なし OR 2020年4月以降は「学校等宛」とする
				If tSelObj.内部キー = "" OrElse 202004 <= tKeyInt Then
					mData.m情報提供書区分 = cデータ_提供サービス計画書_訪問看護情報提供書.en訪問看護情報提供書区分.学校等宛
					クライアントForm.lbl区分.Text = "様式３（学校等宛）"
					クライアントForm.lbl区分.Refresh()
				Else
					'2020年3月以前は「学校宛」
					mData.m情報提供書区分 = cデータ_提供サービス計画書_訪問看護情報提供書.en訪問看護情報提供書区分.学校宛
					クライアントForm.lbl区分.Text = "様式３（学校宛）"
					クライアントForm.lbl区分.Refresh()
				End If

			End If

		End If

	End Sub
End Class
