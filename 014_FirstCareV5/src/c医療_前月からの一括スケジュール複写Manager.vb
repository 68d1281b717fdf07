''' <summary>
''' Copies each eligible client's previous-month medical home-nursing schedule into the target
''' month, as plan records and, optionally, as actual records. check前月のスケジュール runs first: it loads
''' the previous month's monthly-unit, weekly and information-provision records onto each client
''' object and registers copyable clients in the shared expansion dictionary. It then flags clients
''' whose instruction periods do not cover the target month. update対象月のスケジュール is then called once
''' per client: it writes the monthly-unit row, expands weekly entries into dated monthly entries,
''' recalculates additions and saves everything. Clients it copies are collected in List複写した利用者,
''' which showH26年改正_3月から4月複写時の注意メッセージ reads afterwards.
''' </summary>
Public Class c医療_前月からの一括スケジュール複写Manager
	''' <summary>
	''' Target month as a YYYYMM integer; update対象月のスケジュール builds every copied date from it, so it
	''' must be set before that method runs.
	''' </summary>
	Public 対象年月YYYYMM_Int As Integer
	Public is医療スケジュール複写可能の利用者 As Boolean = False
	''' <summary>
	''' Filled by update対象月のスケジュール with each client it finishes writing; only its count is read
	''' here, by the revision message.
	''' </summary>
	Public List複写した利用者 As New List(Of dスケジュールの一括月展開_居宅版専用.c月展開用_利用者)


	''' <summary>
	''' Five queries run in a fixed order: actual monthly units, non-trial plan monthly units,
	''' weekly plans, actual information-provision entries, then plan information-provision entries.
	''' Each later query relies on Is実績_医療 or the plan main key set by an earlier one. A final pass
	''' over w月展開データ_Dic sets the two instruction-period flags. Clients absent from i全利用者_月展開データ_リスト
	''' are skipped by every query.
	''' </summary>
	Public Sub check前月のスケジュール(w前月 As Integer, w前月_月末日 As DateTime, i対象年月YYYYMM_Int As Integer, ByRef adoObj As FCLib.cAdo,
		ByRef i全利用者_月展開データ_リスト As Dictionary(Of String, dスケジュールの一括月展開_居宅版専用.c月展開用_利用者),
		ByRef wFK_利用者リスト As FCLib.cSqlString,
		ByRef w月展開データ_Dic As Dictionary(Of String, dスケジュールの一括月展開_居宅版専用.c月展開用_利用者))

		'---------------------------
		'●手順１ 個別月単位情報の複写
		'---------------------------
		Dim ado As FCLib.cAdo
		Dim raw As dスケジュールの一括月展開_居宅版専用.c月展開用_利用者
		' Actual monthly-unit rows come first so that a client with real data entry is marked
		' Is実績_医療, which later steps use to prefer actuals over plans.
		For Each ado In (New FCLib.SelectAll(c医療_請求_月単位情報._TBL名(FCLib.en.プランまたは実績.実績管理), String.Format("[対象年月] = '{0}'", w前月), "", adoObj))
			'対象利用者のスケジュール（週間・月間）をセット
			Dim FK_利用者 As String = ado.GetString("FK_利用者") : raw = Nothing
			'要注意 全利用者は対象月に介護スケジュールを持つ対象月利用者とは異なる
			If Not i全利用者_月展開データ_リスト.TryGetValue(FK_利用者, raw) Then Continue For
			With raw
				'★前月の予定を複写しない判定★
				If Not raw.is医療の月間スケジュール複写可能() Then Continue For

				raw.前月以前_月単位メイン_医療 = New c医療_請求_月単位情報("", 0)
				raw.前月以前_月単位メイン_医療.LoadData_Ado(ado)  '前月の完成スケジュール
				' A row with no data entry neither marks the client as having actuals nor
				' registers it; the plan query below may still do so.
				If Not raw.前月以前_月単位メイン_医療._Isデータ入力あり Then Continue For
				'★前月にスケジュールがある★
				raw.Is実績_医療 = True
				Me.check医療_月展開可能(raw, w月展開データ_Dic)
			End With
		Next

		' The filter is rebuilt from every client in the full list, so the plan query covers all
		' candidates, not just those registered so far.
		wFK_利用者リスト = New FCLib.cSqlString
		Dim keyvalue As KeyValuePair(Of String, dスケジュールの一括月展開_居宅版専用.c月展開用_利用者)
		For Each keyvalue In i全利用者_月展開データ_リスト
			wFK_利用者リスト.Add(keyvalue.Value.cr.PK_Key, True, "'", ",", "")
		Next
		If Not wFK_利用者リスト.IsEmpty Then
			' Plan rows in the trial state are excluded, so 前月以前_月単位_試算でない予定メイン_医療 always holds a
			' non-trial plan.
			For Each ado In (New FCLib.SelectAll(c医療_請求_月単位情報._TBL名(FCLib.en.プランまたは実績.プラン管理), String.Format("[対象年月] = '{0}' And [状態] <> '試算' {1}", w前月, wFK_利用者リスト.Text("FK_利用者", True, False)), "", adoObj))
				'対象利用者のスケジュール（週間・月間）をセット
				Dim FK_利用者 As String = ado.GetString("FK_利用者") : raw = Nothing
				'要注意 全利用者は対象月に介護スケジュールを持つ対象月利用者とは異なる
				If Not i全利用者_月展開データ_リスト.TryGetValue(FK_利用者, raw) Then Continue For
				With raw
					'★前月の予定を複写しない判定★
					If Not raw.is医療の月間スケジュール複写可能() Then Continue For

					raw.前月以前_月単位_試算でない予定メイン_医療 = New c医療_請求_月単位情報("", 0)
					raw.前月以前_月単位_試算でない予定メイン_医療.LoadData_Ado(ado)

					' When actuals were found they stay as the copy source, and the plan row is
					' kept only for its main key, which the weekly and plan-entry queries match
					' against.
					If Not raw.Is実績_医療 Then
						raw.前月以前_月単位メイン_医療 = raw.前月以前_月単位_試算でない予定メイン_医療
					End If
					Me.check医療_月展開可能(raw, w月展開データ_Dic)
				End With
			Next
		End If

		'前月の週間データをメインキーでセット
		For Each ado In New FCLib.SelectAll(c医療_週間DB_データ._TBL名, String.Format("[FK_メイン] Like '%[_]{0}[_]%'", w前月), "", adoObj)
			'対象利用者のスケジュール（週間・月間）をセット
			Dim FK_利用者 As String = ado.GetString("FK_利用者")
			Dim FK_メイン As String = ado.GetString("FK_メイン")

			raw = Nothing
			'要注意 全利用者は対象月に介護スケジュールを持つ対象月利用者とは異なる
			If Not i全利用者_月展開データ_リスト.TryGetValue(FK_利用者, raw) Then Continue For

			' The LIKE pattern picks weekly rows whose main key embeds the previous month; this
			' check further limits them to the one main key of the client's non-trial plan, so
			' weekly rows under other plans are dropped.
			With raw
				'併設している月間予定メインの人以外はbreak
				If .前月以前_月単位_試算でない予定メイン_医療 Is Nothing OrElse FK_メイン <> .前月以前_月単位_試算でない予定メイン_医療.FK_メイン Then Continue For

				'★前月の予定を複写しない判定★
				If Not raw.is医療の週間スケジュール複写可能() Then Continue For

				Dim c医療_DB As New c医療_週間DB_データ
				c医療_DB.LoadData_Ado(ado)
				' Addition settings are recalculated for the target month rather than kept from
				' the previous month.
				c医療_DB.s_再Setサービス事業所体制加算(i対象年月YYYYMM_Int)
				If .前月以前_週間スケジュール_リスト_医療 Is Nothing Then .前月以前_週間スケジュール_リスト_医療 = New List(Of c医療_週間DB_データ)
				.前月以前_週間スケジュール_リスト_医療.Add(c医療_DB)

				Me.check医療_月展開可能(raw, w月展開データ_Dic)
			End With
		Next
		' The next filter holds only clients marked as having actuals, so information-provision
		' entries are copied from the actual table for them.
		wFK_利用者リスト = New FCLib.cSqlString
		For Each keyvalue In i全利用者_月展開データ_リスト
			If keyvalue.Value.Is実績_医療 Then
				wFK_利用者リスト.Add(keyvalue.Value.cr.PK_Key, "'", ",", "")
			End If
		Next
		'情報提供療養費
		If Not wFK_利用者リスト.IsEmpty Then
			For Each ado In (New FCLib.SelectAll(c医療_月間DB_データ._TBL名(FCLib.en.プランまたは実績.実績管理), String.Format("[サービス開始日時] Between '{0}' And '{1} 23:59:59' {2}", FCLib.fc.d日付関係.西暦YMD(FCLib.fc.d日付関係.月初(w前月)), FCLib.fc.d日付関係.西暦YMD(FCLib.fc.d日付関係.月末(w前月)), wFK_利用者リスト.Text("FK_利用者", True, False)), "", adoObj))
				'対象利用者のスケジュール（週間・月間）をセット
				Dim FK_利用者 As String = ado.GetString("FK_利用者") : raw = Nothing
				'要注意 全利用者は対象月に介護スケジュールを持つ対象月利用者とは異なる
				If Not i全利用者_月展開データ_リスト.TryGetValue(FK_利用者, raw) Then Continue For
				With raw
					'前月の情報提供療養費をセット
					Dim c医療_DB As New c医療_月間DB_データ
					c医療_DB.LoadData_Ado(ado)
					With raw
						'★前月の予定を複写しない判定★
						If Not raw.is医療の月間スケジュール複写可能() Then Continue For

						' Only information-provision entries are copied; other monthly entries are
						' ignored here. Category 2 is skipped when the target month is 202004 or
						' later, and the provider name and summary are cleared so they are not
						' carried into the new month.
						If c医療_DB._療養費区分 = c医療_月間DB_データ.en療養費区分.情報提供療養費 Then
							'本来、4月以降のスケジュールは作れないため
							If i対象年月YYYYMM_Int >= 202004 AndAlso FCLib.fc.ToInt(c医療_DB.訪問看護情報提供療養費_区分, False) = 2 Then Continue For
							c医療_DB.情報提供療養費2_情報提供先の名称 = ""
							c医療_DB.情報提供療養費2_提供した情報の概要 = ""
							.前月以前_情報提供療養費_スケジュール_医療.Add(c医療_DB)
							' A client gaining an information-provision entry from actuals is
							' marked Is実績_医療 even if no actual monthly unit had data entry.
							.Is実績_医療 = True
							Me.check医療_月展開可能(raw, w月展開データ_Dic)
						End If
					End With
				End With
			Next
		End If

		' This filter holds clients that have a non-trial plan but no actuals, so plan-side
		' information-provision entries are copied only when no actual source exists.
		wFK_利用者リスト = New FCLib.cSqlString
		For Each keyvalue In i全利用者_月展開データ_リスト
			If Not keyvalue.Value.前月以前_月単位_試算でない予定メイン_医療 Is Nothing Then
				If Not keyvalue.Value.Is実績_医療 Then
					wFK_利用者リスト.Add(keyvalue.Value.cr.PK_Key, "'", ",", "")
				End If
			End If
		Next


		w前月_月末日 = FCLib.fc.d日付関係.西暦YMD_Date(FCLib.fc.d日付関係.月末(w前月))

		'予定の複写
		For Each ado In (New FCLib.SelectAll(c医療_月間DB_データ._TBL名(FCLib.en.プランまたは実績.プラン管理), String.Format("[サービス開始日時] Between '{0}' And '{1} 23:59:59' {2}", FCLib.fc.d日付関係.西暦YMD(FCLib.fc.d日付関係.月初(w前月)), FCLib.fc.d日付関係.西暦YMD(FCLib.fc.d日付関係.月末(w前月)), wFK_利用者リスト.Text("FK_利用者", True, False)), "", adoObj))
			'対象利用者のスケジュール（週間・月間）をセット
			Dim FK_利用者 As String = ado.GetString("FK_利用者")
			Dim FK_メイン As String = ado.GetString("FK_メイン")
			raw = Nothing
			'要注意 全利用者は対象月に介護スケジュールを持つ対象月利用者とは異なる
			If Not i全利用者_月展開データ_リスト.TryGetValue(FK_利用者, raw) Then Continue For
			With raw
				'メインキーが無い場合は複写しない
				If .前月以前_月単位_試算でない予定メイン_医療 Is Nothing OrElse FK_メイン <> .前月以前_月単位_試算でない予定メイン_医療.FK_メイン Then Continue For

				' Entries are not taken from both the actual and the plan tables for the same
				' client.
				If raw.Is実績_医療 Then Continue For

				'★前月の予定を複写しない判定★
				If Not raw.is医療の月間スケジュール複写可能() Then Continue For

				'前月の予定をメインキーが一致するものをセット
				Dim c医療_DB As New c医療_月間DB_データ
				c医療_DB.LoadData_Ado(ado)
				If c医療_DB._療養費区分 = c医療_月間DB_データ.en療養費区分.情報提供療養費 Then
					'本来、4月以降のスケジュールは作れないため
					If i対象年月YYYYMM_Int >= 202004 AndAlso FCLib.fc.ToInt(c医療_DB.訪問看護情報提供療養費_区分, False) = 2 Then Continue For
					c医療_DB.情報提供療養費2_情報提供先の名称 = ""
					c医療_DB.情報提供療養費2_提供した情報の概要 = ""
					.前月以前_情報提供療養費_スケジュール_医療.Add(c医療_DB)
					Me.check医療_月展開可能(raw, w月展開データ_Dic)
				End If
			End With
		Next

		' Clients registered without a main record, or with neither data entry nor weekly entries,
		' keep both flags unchanged.
		For Each keyvalue In w月展開データ_Dic
			With keyvalue.Value
				If .前月以前_月単位メイン_医療 Is Nothing OrElse "" = .前月以前_月単位メイン_医療.FK_利用者 Then Continue For
				If Not .前月以前_月単位メイン_医療._Isデータ入力あり And .前月以前_週間スケジュール_リスト_医療.Count = 0 Then Continue For

				'指示期間のcheck
				Dim w月展開対象月_月初Date As Date = FCLib.fc.d日付関係.月初(i対象年月YYYYMM_Int)
				Dim w月展開対象月_月末Date As Date = FCLib.fc.d日付関係.月末_最終時間(w月展開対象月_月初Date)
				Dim c指示期間内Checker As New c医療_スケジュール指示期間内Checker

				Dim isOkY As Boolean = True
				' The checker instances retain the periods passed here; isスケジュールが指示期間内 below tests
				' dates against them, so each checker must be called in this order.
				isOkY = c指示期間内Checker.check月展開後の月に指示期間存在(w月展開対象月_月初Date, w月展開対象月_月末Date, .前月以前_月単位メイン_医療.指示期間_開始, .前月以前_月単位メイン_医療.指示期間_終了, .前月以前_月単位メイン_医療.指示期間２_開始, .前月以前_月単位メイン_医療.指示期間２_終了, .前月以前_月単位メイン_医療.特別指示１_開始, .前月以前_月単位メイン_医療.特別指示１_終了, .前月以前_月単位メイン_医療.特別指示２_開始, .前月以前_月単位メイン_医療.特別指示２_終了)

				Dim isOkS As Boolean = True
				Dim c指示期間内Checker2 As New c医療_スケジュール指示期間内Checker
				isOkS = c指示期間内Checker2.check月展開後の月に指示期間存在(w月展開対象月_月初Date, w月展開対象月_月末Date, .前月以前_月単位メイン_医療.精神指示期間_開始, .前月以前_月単位メイン_医療.精神指示期間_終了, .前月以前_月単位メイン_医療.精神指示期間２_開始, .前月以前_月単位メイン_医療.精神指示期間２_終了, .前月以前_月単位メイン_医療.精神特別指示１_開始, .前月以前_月単位メイン_医療.精神特別指示１_終了, .前月以前_月単位メイン_医療.精神特別指示２_開始, .前月以前_月単位メイン_医療.精神特別指示２_終了)

				' The month is blocked only when neither the regular nor the psychiatric periods
				' touch it, e.g. regular periods ending the previous month and no psychiatric
				' periods.
				If isOkY OrElse isOkS Then
				Else
					'両方ともチェックNGならばスケジュールを作らない
					.Is医療_指示書期間なしのため実績作成不可 = True
				End If
				If .Is医療_指示書期間なしのため実績作成不可 Then
				Else
					Dim w週間予定の曜日リスト As New List(Of Date)
					If .前月以前_週間スケジュール_リスト_医療 Is Nothing Then .前月以前_週間スケジュール_リスト_医療 = New List(Of c医療_週間DB_データ)
					For Each w週間 As c医療_週間DB_データ In .前月以前_週間スケジュール_リスト_医療
						' Collects every target-month date whose weekday matches a weekly entry;
						' for example, a Monday entry in a month with four Mondays adds four
						' dates.
						For day As Integer = 1 To FCLib.fc.d日付関係.日付D_Int(w月展開対象月_月末Date)
							Dim i As Date = FCLib.fc.d日付関係.西暦YM_Int2Date日指定(Me.対象年月YYYYMM_Int, day)
							Dim youbi As String = FCLib.fc.d日付関係.曜日_String(i)
							If youbi = w週間.曜日 Then
								w週間予定の曜日リスト.Add(i)
							End If
						Next
					Next
					For Each i As Date In w週間予定の曜日リスト
						' A date passes if either checker's periods contain it; the first date
						' outside both sets the flag and ends the scan.
						If c指示期間内Checker.isスケジュールが指示期間内(i) Then
						ElseIf c指示期間内Checker2.isスケジュールが指示期間内(i) Then
						Else
							'実績作成を許可できない月間スケジュールは作らない
							.Is医療_指示書期間外医療あり実績作成不可 = True
							Exit For
						End If
					Next
				End If
			End With
		Next
	End Sub

	''' <summary>
	''' Registers a client once, keyed by its primary key, so repeated calls from several queries do
	''' not add duplicates; each call still re-marks it as expandable and resets its not-expandable
	''' state.
	''' </summary>
	Private Sub check医療_月展開可能(ByRef value As dスケジュールの一括月展開_居宅版専用.c月展開用_利用者,
	ByRef w月展開データ_Dic As Dictionary(Of String, dスケジュールの一括月展開_居宅版専用.c月展開用_利用者))
		Dim w利用者 As dスケジュールの一括月展開_居宅版専用.c月展開用_利用者 = value, w既存 As dスケジュールの一括月展開_居宅版専用.c月展開用_利用者 = Nothing
		If Not w月展開データ_Dic.TryGetValue(w利用者.cr.PK_Key, w既存) Then w月展開データ_Dic.Add(w利用者.cr.PK_Key, value)
		w利用者.Isデフォルト_月展開可能 = True
		w利用者.s_reset月展開_不可(True)
		w利用者 = Nothing : w既存 = Nothing
	End Sub

	Public Sub update対象月のスケジュール(w請求計算情報 As c請求_利用者情報, w利用者データ As dスケジュールの一括月展開_居宅版専用.c月展開用_利用者, wメインキー値 As String, mIs実績にも反映 As Boolean, ByRef adoObj As FCLib.cAdo)
		' A client whose main monthly record has no client key was never loaded by check前月のスケジュール,
		' so nothing is written for it.
		If "" = w利用者データ.前月以前_月単位メイン_医療.FK_利用者 Then Exit Sub

		'手順１
		'介護スケジュールの月単位情報を複写する
		If w利用者データ.Is介護スケジュール_展開不可 Then
			' The care-side monthly unit is written only when the care schedule itself cannot be
			' expanded.
			Me.save介護スケジュールの月単位情報(w請求計算情報, w利用者データ, wメインキー値, mIs実績にも反映, adoObj)
		End If

		'手順２
		'前月予定がある利用者の医療スケジュールを複写する
		Dim c請求_利用者一人分 As New c医療_請求_利用者情報
		With c請求_利用者一人分
			.DB月単位情報_予定 = w利用者データ.前月以前_月単位メイン_医療
			With .DB月単位情報_予定
				' The previous month's object is reused in place and given a new update key and
				' the target month's main key, client and month, so it is inserted as a new row.
				.更新キー = System.Guid.NewGuid.ToString
				.FK_メイン = wメインキー値
				.FK_利用者 = w利用者データ.cr.PK_Key
				.対象年月 = w利用者データ.月展開_対象年月YYYYMM_Int
				.状態 = "暫定"
				' The plan becomes confirmed only when actuals are also being created and neither
				' instruction-period flag is set; otherwise it stays provisional.
				If mIs実績にも反映 Then
					If w利用者データ.Is医療_指示書期間なしのため実績作成不可 OrElse w利用者データ.Is医療_指示書期間外医療あり実績作成不可 Then
						''指示書期間なしのため実績作成を許可できない月間スケジュールしかない月単位は作らない
						''スルー
					Else
						.状態 = "確定"
					End If
				End If
				.Reset前月からの複写による初期化する項目(Me.対象年月YYYYMM_Int, FCLib.en.プランまたは実績.プラン管理)
			End With

			Dim ado As FCLib.cAdo
			For Each ado In (New FCLib.SelectAppend(c医療_請求_月単位情報._TBL名(FCLib.en.プランまたは実績.プラン管理), adoObj))
				ado.Append()
				.DB月単位情報_予定.ログ更新情報 = cデータ_基本.f_Appendログ更新情報_ログ内容はString型("", "<一括展開の新規>")
				.DB月単位情報_予定.SaveData_Ado(ado, False)
			Next

			If mIs実績にも反映 Then
				If w利用者データ.Is医療_指示書期間なしのため実績作成不可 OrElse w利用者データ.Is医療_指示書期間外医療あり実績作成不可 Then
					'指示書期間なしのため実績作成を許可できない月間スケジュールしかない月単位は作らない
					'スルー
				Else
					If w利用者データ.前月以前_月単位メイン_医療._Isデータ入力あり Then
						' The actual record is the same object as the plan, already saved, and is
						' changed after the plan insert so that the plan row keeps its own key and
						' state.
						.DB月単位情報_実績 = .DB月単位情報_予定
						With .DB月単位情報_実績
							.更新キー = System.Guid.NewGuid.ToString
							.状態 = "確定"
							.請求外フラグ = ""
							If FCLib.fc.Is居宅支援モード Then
								If mCashManager.m初期値情報.実績_初期値_暫定 Then .状態 = "暫定"
							End If
							' The actual state and billing-exclusion flag follow the initial-value
							' settings; in home-care-support mode an actual may stay provisional.
							If mCashManager.m初期値情報.実績_初期値_請求対象外 Then .請求外フラグ = "1"
						End With
						'DB書込み
						For Each ado In (New FCLib.SelectAppend(c医療_請求_月単位情報._TBL名(FCLib.en.プランまたは実績.実績管理), adoObj))
							ado.Append()
							.DB月単位情報_実績.ログ更新情報 = cデータ_基本.f_Appendログ更新情報_ログ内容はString型("", "<一括展開の新規>")
							.DB月単位情報_実績.SaveData_Ado(ado, True)
						Next
					End If
				End If
			End If

			' An empty list is created so the count test and the weekly expansion below work for
			' clients without weekly entries.
			If w利用者データ.前月以前_週間スケジュール_リスト_医療 Is Nothing Then w利用者データ.前月以前_週間スケジュール_リスト_医療 = New List(Of c医療_週間DB_データ)
			.DB週間予定_リスト = w利用者データ.前月以前_週間スケジュール_リスト_医療
			If 0 < .DB週間予定_リスト.Count Then
				'DB書込み
				For Each ado In (New FCLib.SelectAppend(c医療_週間DB_データ._TBL名, adoObj))
					For Each w週間 In .DB週間予定_リスト
						With w週間
							.更新キー = System.Guid.NewGuid.ToString
							.FK_メイン = wメインキー値
						End With
						ado.Append()
						w週間.ログ更新情報 = cデータ_基本.f_Appendログ更新情報_ログ内容はString型("", "<一括展開の新規>")
						w週間.SaveData_Ado(ado)
					Next
				Next
			End If

			If w利用者データ.前月以前_情報提供療養費_スケジュール_医療 Is Nothing Then
			Else
				.DB月間予定_リスト.AddRange(w利用者データ.前月以前_情報提供療養費_スケジュール_医療)
				For Each w月間初期情報 In .DB月間予定_リスト
					With w月間初期情報
						.更新キー = System.Guid.NewGuid.ToString
						.FK_メイン = wメインキー値
						.FK_利用者 = w利用者データ.cr.PK_Key
						If ._療養費区分 = c医療_月間DB_データ.en療養費区分.情報提供療養費 Then
							' The copied day is kept where the target month allows it. An entry on
							' the last day of its month goes to the target month's last day. From
							' Jan 30 into February, day 30 exceeds 28, so it goes to Feb 28. From
							' Jan 15 it goes to Feb 15.
							Dim start_日 As Integer = FCLib.fc.d日付関係.日付D_Int(FCLib.fc.d日付関係.西暦YMD_Date(.サービス開始日時))
							Dim end_日 As Integer = FCLib.fc.d日付関係.日付D_Int(FCLib.fc.d日付関係.月末(.サービス開始日時))
							If start_日 = end_日 Then
								.サービス開始日時 = FCLib.fc.d日付関係.西暦YM_Int2Date月末(Me.対象年月YYYYMM_Int)
								.サービス終了日時 = FCLib.fc.d日付関係.月末_最終時間(FCLib.fc.d日付関係.西暦YM_Int2Date月末(Me.対象年月YYYYMM_Int))
							Else
								If start_日 > FCLib.fc.d日付関係.日付D_Int(FCLib.fc.d日付関係.西暦YM_Int2Date月末(Me.対象年月YYYYMM_Int)) Then
									.サービス開始日時 = FCLib.fc.d日付関係.西暦YM_Int2Date月末(Me.対象年月YYYYMM_Int)
									.サービス終了日時 = FCLib.fc.d日付関係.月末_最終時間(FCLib.fc.d日付関係.西暦YM_Int2Date月末(Me.対象年月YYYYMM_Int))
								Else
									.サービス開始日時 = FCLib.fc.d日付関係.西暦YM_Int2Date日指定(Me.対象年月YYYYMM_Int, start_日)
									.サービス終了日時 = FCLib.DateJp.CDate(FCLib.fc.d日付関係.西暦YMD(.サービス開始日時) & " 23:59:59")
								End If
							End If
							' Times are then fixed to 00:41 to 01:29, and categories 2 and 3 are
							' shifted by one and two minutes, so entries of different categories
							' never share identical times.
							.サービス開始日時 = FCLib.DateJp.CDate(FCLib.fc.d日付関係.西暦YMD(.サービス開始日時) & " 00:41")
							.サービス終了日時 = FCLib.DateJp.CDate(FCLib.fc.d日付関係.西暦YMD(.サービス終了日時) & " 01:29")
							If .訪問看護情報提供療養費_区分 = "2" Then
								.サービス開始日時 = .サービス開始日時.AddMinutes(1)
								.サービス終了日時 = .サービス終了日時.AddMinutes(1)
							ElseIf .訪問看護情報提供療養費_区分 = "3" Then
								.サービス開始日時 = .サービス開始日時.AddMinutes(2)
								.サービス終了日時 = .サービス終了日時.AddMinutes(2)
							End If
						End If
					End With
				Next
			End If

			'日付セット
			Dim w月間日付index As Integer
			' Each weekly entry becomes one monthly entry per matching weekday in the target
			' month.
			For Each w週間予定 As c医療_週間DB_データ In .DB週間予定_リスト
				w月間日付index = FCLib.fc.d日付関係.日付D_Int(FCLib.fc.d日付関係.西暦YM_Int2Date月末(対象年月YYYYMM_Int))
				For day As Integer = 1 To w月間日付index
					Dim i As Date = FCLib.fc.d日付関係.西暦YM_Int2Date日指定(対象年月YYYYMM_Int, day)
					Dim youbi As String = FCLib.fc.d日付関係.曜日_String(i)
					If youbi = w週間予定.曜日 Then
						Dim wDB医療 As New c医療_月間DB_データ

						With wDB医療
							' Public fields are copied by matching names between the weekly and
							' monthly types; fields with no same-named counterpart keep their
							' defaults.
							For Each sfi As System.Reflection.FieldInfo In c医療_週間DB_データ.MyPublicFieldList
								For Each ofi As System.Reflection.FieldInfo In c医療_月間DB_データ.MyPublicFieldList
									If ofi.Name = sfi.Name Then
										ofi.SetValue(wDB医療, sfi.GetValue(w週間予定))
										Exit For
									End If
								Next
							Next
							.更新キー = System.Guid.NewGuid.ToString
							.FK_メイン = wメインキー値
							Dim w時間 As String
							w時間 = FCLib.fc.d日付関係.時間HM(w週間予定.サービス開始日時, False)
							.サービス開始日時 = FCLib.DateJp.CDate(FCLib.fc.d日付関係.西暦YMD(i) & " " & w時間)
							w時間 = FCLib.fc.d日付関係.時間HM(w週間予定.サービス終了日時, False)

							.サービス終了日時 = FCLib.DateJp.CDate(FCLib.fc.d日付関係.西暦YMD(i) & " " & w時間)

							' An end time earlier than the start means the visit crosses midnight,
							' e.g. 23:00 to 00:30, so the end moves to the next day.
							If .サービス開始日時 > .サービス終了日時 Then
								.サービス終了日時 = FCLib.DateJp.CDate(FCLib.fc.d日付関係.西暦YMD(FCLib.fc.d日付関係.翌日または前日(i, 1)) & " " & w時間)
							End If
						End With
						.DB月間予定_リスト.Add(wDB医療)
					End If
				Next
			Next

			c月間スケジュール13_訪問看護.m_Set複数回訪問自動算定(Me.対象年月YYYYMM_Int, .DB月間予定_リスト)

			' The earliest start and latest end over all monthly entries are found; an unset Date
			' is first replaced by the first entry's value.
			Dim w月間予定_保湿除く_開始日時 As Date, w月間予定_保湿除く_終了日時 As Date
			For Each w月間初期情報 As c医療_月間DB_データ In .DB月間予定_リスト
				If FCLib.mAdo.isNullDate(w月間予定_保湿除く_開始日時) Then w月間予定_保湿除く_開始日時 = w月間初期情報.サービス開始日時
				If FCLib.mAdo.isNullDate(w月間予定_保湿除く_終了日時) Then w月間予定_保湿除く_終了日時 = w月間初期情報.サービス終了日時
				If w月間予定_保湿除く_開始日時 > w月間初期情報.サービス開始日時 Then w月間予定_保湿除く_開始日時 = w月間初期情報.サービス開始日時
				If w月間予定_保湿除く_終了日時 < w月間初期情報.サービス終了日時 Then w月間予定_保湿除く_終了日時 = w月間初期情報.サービス終了日時
			Next
			c月間スケジュール13_訪問看護.s_Set退院時共同指導加算(
				.DB月間予定_リスト, w月間予定_保湿除く_開始日時, w月間予定_保湿除く_終了日時, Nothing)
			c月間スケジュール13_訪問看護.m_Set精神基本療養費Ⅱ回数(.DB月間予定_リスト, FCLib.en.プランまたは実績.プラン管理, DateTime.MinValue, DateTime.MinValue)

			' The monthly unit is recalculated from the finished entry list, after the monthly
			' unit row above has already been written.
			.DB月単位情報_予定.Set月単位情報_再設定(.DB月間予定_リスト, FCLib.en.プランまたは実績.プラン管理, Nothing, Nothing, Nothing)

			.m_Set乳幼児_幼児_自動算定(.DB月間予定_リスト)


			For Each ado In New FCLib.SelectAppend(c医療_月間DB_データ._TBL名(FCLib.en.プランまたは実績.プラン管理), adoObj)
				'DB書込み
				For Each w医療_月間DB_データ In .DB月間予定_リスト
					With w医療_月間DB_データ
						ado.Append()
						.ログ更新情報 = cデータ_基本.f_Appendログ更新情報_ログ内容はString型("", "<一括展開の新規>")
						.SaveData_Ado(ado)
					End With
				Next
			Next

			If mIs実績にも反映 Then
				If w利用者データ.Is医療_指示書期間なしのため実績作成不可 OrElse w利用者データ.Is医療_指示書期間外医療あり実績作成不可 Then
					'指示書期間なしのため実績作成を許可できない月間スケジュールしかない月単位は作らない
					'スルー
				Else
					' Actual entries are the same objects as the saved plan entries, given fresh
					' update keys so they insert as separate rows.
					For Each w医療_月間DB_データ In .DB月間予定_リスト
						With w医療_月間DB_データ
							.更新キー = System.Guid.NewGuid.ToString
						End With
						.DB月間実績_リスト.Add(w医療_月間DB_データ)
					Next
					For Each ado In New FCLib.SelectAppend(c医療_月間DB_データ._TBL名(FCLib.en.プランまたは実績.実績管理), adoObj)
						'DB書込み
						For Each w医療_月間DB_データ In .DB月間実績_リスト
							ado.Append()
							w医療_月間DB_データ.ログ更新情報 = cデータ_基本.f_Appendログ更新情報_ログ内容はString型("", "<一括展開の新規>")
							w医療_月間DB_データ.SaveData_Ado(ado)
						Next
					Next
				End If
			End If

			Me.List複写した利用者.Add(w利用者データ)
		End With
	End Sub

	Private Sub save介護スケジュールの月単位情報(w請求計算情報 As c請求_利用者情報, w利用者データ As dスケジュールの一括月展開_居宅版専用.c月展開用_利用者, wメインキー値 As String, mIs実績にも反映 As Boolean, ByRef adoObj As FCLib.cAdo)

		Dim w月単位プラン As c請求_月単位情報
		' The plan record is modified and saved, then the same object is reused as the actual
		' record. The plan's confirm lock follows the initial-value setting, and in
		' home-care-support mode the first-visit and discharge additions are cleared.
		w月単位プラン = w請求計算情報.DB月単位情報_プラン
		With w月単位プラン
			.更新キー = System.Guid.NewGuid.ToString
			.PK_XXメイン = wメインキー値
			.FK_利用者 = w利用者データ.cr.PK_Key
			.XX_対象年月 = w利用者データ.月展開_対象年月YYYYMM_Int
			.XX_状態 = "暫定"
			.確定済フラグ = False
			If mIs実績にも反映 Then
				If w利用者データ.Is医療_指示書期間なしのため実績作成不可 OrElse w利用者データ.Is医療_指示書期間外医療あり実績作成不可 Then
					''指示書期間なしのため実績作成を許可できない月間スケジュールしかない月単位は作らない
					''スルー
				Else
					.XX_状態 = "確定"
					.確定済フラグ = mCashManager.m初期値情報.予定_初期値_確定ロック
				End If
			End If
		End With
		For Each ado As FCLib.cAdo In (New FCLib.SelectAppend("T_予定管理_月単位情報", adoObj))
			ado.Append()
			w請求計算情報.DB月単位情報_プラン.ログ更新情報 = cデータ_基本.f_Appendログ更新情報_ログ内容はString型("", "<一括展開の新規>")
			w請求計算情報.DB月単位情報_プラン.SaveData_Ado(ado, FCLib.en.プランまたは実績.プラン管理)
		Next

		If mIs実績にも反映 Then
			If w利用者データ.Is医療_指示書期間なしのため実績作成不可 OrElse w利用者データ.Is医療_指示書期間外医療あり実績作成不可 Then
				''指示書期間なしのため実績作成を許可できない月間スケジュールしかない月単位は作らない
				''スルー
			Else
				Dim w月単位_実績 As c請求_月単位情報
				w月単位_実績 = w請求計算情報.DB月単位情報_プラン
				With w月単位_実績
					.更新キー = System.Guid.NewGuid.ToString
					.XX_状態 = "確定"
					.請求外フラグ = False
					If FCLib.fc.Is居宅支援モード Then
						If mCashManager.m初期値情報.実績_初期値_暫定 Then .XX_状態 = "暫定"
						.居宅介護支援_初回加算 = ""
						.退院_退所加算 = ""
					End If
					If mCashManager.m初期値情報.実績_初期値_請求対象外 Then .請求外フラグ = True
				End With
				'DB書込み
				For Each ado As FCLib.cAdo In (New FCLib.SelectAppend("T_実績管理_月単位情報", adoObj))
					ado.Append()
					w請求計算情報.DB月単位情報_プラン.ログ更新情報 = cデータ_基本.f_Appendログ更新情報_ログ内容はString型("", "<一括展開の新規>")
					w請求計算情報.DB月単位情報_プラン.SaveData_Ado(ado, FCLib.en.プランまたは実績.実績管理)
				Next
			End If
		End If
	End Sub

	Public Sub showH26年改正_3月から4月複写時の注意メッセージ()
		' Shown only when the target month is 201404 and at least one client was copied.
		If Me.対象年月YYYYMM_Int = 201404 And Me.List複写した利用者.Count > 0 Then
			MsgBox("訪問看護（医療保険）はH26年4月制度改正がありました。 " & vbCrLf & "訪問看護基本療養費Ⅱ、精神科訪問看護基本療養費Ⅲ、訪問看護管理療養費の算定条件が変更になったほか、新しい加算が増えています。 " & vbCrLf & "改正前のH26年3月スケジュールを4月に複写する際、新たな算定条件への自動変換・自動設定はできません。 " & vbCrLf & "複写後、月間個人予定や月間個人実績画面で作成されたスケジュールを確認・変更してください。 ")
		End If
	End Sub

End Class
