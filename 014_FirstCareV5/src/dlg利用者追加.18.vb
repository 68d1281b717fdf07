' Creates test users and one-day short-stay schedules for a target month, one user per combination
' of care level, role markers and addition pair, for service types 27, 28 and 38/39. Each
' combination composes a given name and, unless a user with that surname and name already exists,
' saves basic user info, insurance card info, a provisional monthly record keyed userPK_month_0
' and one monthly schedule row. The schedule's service code is looked up from a composed
' service-code name. The optional progress dialog is reset at the start of each generator and
' stepped once per new user. The ByRef base counter carries over between calls and grows by 13 per
' created user.
Option Strict Off
Option Explicit On

Partial Public Class dlg利用者追加
	Inherits System.Windows.Forms.Form

	' データ
	'================================================================================
	'　2018.08.28
	'================================================================================
#Region "介護予防短期入所生活介護（特定施設）"
	''' <summary>
	''' Builds type-27 users for 5 care levels × 2 roles ("" and 人欠) × each entry of
	''' w処遇改善_提供体制加算_特定施設リスト. Element 0 of an entry feeds the treatment-improvement addition and
	''' element 1 the provision-system addition. Every schedule goes to the first office in
	''' i事業所情報List, so the list must not be empty.
	''' </summary>
	Private Sub create27_特定施設ショートスケジュール(ByVal adoObj As FCLib.cAdo, ByVal i作成年月 As Integer, _
		ByVal i事業所情報List() As cデータ_登録_事業所, ByRef io利用者連続登録時の基数 As Integer, _
		ByVal i居宅介護支援事業所キャッシュ As cCashJigyosyo, _
		ByVal i姓 As String, ByVal i姓_カナ As String, _
		ByVal dlg As d請求計算_進行状況)
		'--------------------------------------------------------------------------------
		' サービスの定員は　18名
		' 生活相談員　3名　→　常勤換算2.5　→　4人に一人　
		' 介護・看護＝　15名
		'--------------------------------------------------------------------------------
		' 事業所に合わせて調整する　利用者を全てnewしてから　サービス提供事業所を選択する ...
		Dim 新規利用者基数 As Integer = 13

		'　事業所
		Dim サービス項目一覧 As String() = {"１", "２", "３", "４", "５"}
		'　要介護者
		Dim 配役_要介護者 As String() = {"", "人欠"}
		' Indexed by the service-item index and holding the same characters as サービス項目一覧, so the
		' name's first character equals the care level being scheduled.
		Dim 要介護者 As String() = {"１", "２", "３", "４", "５"}
		' Indexed by the role index: role 0 adds nothing, role 1 (人欠) adds "欠" to the given name.
		Dim 配役_人 As String() = {"", "欠"}
		' 利用者
		'　ループ開始
		'-------------------------------------------------------------------------------
		If Not dlg Is Nothing Then
			' Reset so the bar counts only this generator's users even when the same dialog served
			' an earlier one.
			dlg.pbar進行状況.Value = 0
			' The total counts care levels × roles (5 × 2 = 10) but not addition entries, so with
			' several entries the bar can reach Maximum before the loops finish.
			dlg.Total利用者数 = サービス項目一覧.Length * 配役_要介護者.Length
			dlg.pbar進行状況.Maximum = dlg.Total利用者数
		End If
		Dim cサービス種類 As Integer = 27
		Dim サービス種類名 As String = c請求_基本.Getサービス種類名称(cサービス種類, en.Getサービス種類名称_オプション.番号つき, False)
		' mini_counter is not changed in this method, so every schedule PK ends in "_0000"; the
		' user PK in front keeps rows apart.
		Dim mini_counter As Integer = 0
		' _pInt処理中Index is read as the current item's position and indexes arrays of the same
		' length, so it runs from 0 to Length - 1.
		Dim forサービス項目 As New cFor(Of String)(サービス項目一覧, cFor(Of String).en処理順.先頭から)
		For Each サービス項目 As String In forサービス項目
			Dim for要介護者区分 As New cFor(Of String)(配役_要介護者, cFor(Of String).en処理順.先頭から)
			For Each 要介護者区分 As String In for要介護者区分
				' ｶｯｺ作り started
				'----------------------------------------------------
				For Each 加算情報 As String() In w処遇改善_提供体制加算_特定施設リスト
#Region "利用者ごと..."
					' Example: service item "３" (index 2) with role "人欠" (index 1) gives "３欠処" +
					' first char of element 0 + "提" + first char of element 1, and 生成PK "ｹﾞﾝ1ｶ2".
					Dim サービスコード名称 As String = "" ' この中で作成する
					Dim 生成PK As String = ""

					生成PK &= "ｹﾞﾝ" & for要介護者区分._pInt処理中Index
					生成PK &= "ｶ" & forサービス項目._pInt処理中Index

					サービスコード名称 &= 要介護者(forサービス項目._pInt処理中Index)
					' Role 0 is the empty string, so only the non-empty role appends its marker.
					If "" <> 要介護者区分 Then
						サービスコード名称 &= 配役_人(for要介護者区分._pInt処理中Index)
					End If

					サービスコード名称 &= "処" & Mid(加算情報(0), 1, 1)
					サービスコード名称 &= "提" & Mid(加算情報(1), 1, 1)

					'------------------------------------------------------------------------------------------------
					' 利用者基本情報
					'------------------------------------------------------------------------------------------------
					Dim m利用者 As cデータ_利用者_基本 = Nothing
					' Surname plus generated name is the uniqueness key; a match means the
					' combination already exists, and it is reported and skipped without advancing
					' the counter or writing records.
					If Me.find利用者By氏名(i姓, サービスコード名称) Is Nothing Then
						m利用者 = New cデータ_利用者_基本
						With m利用者
							.姓 = i姓
							.名 = サービスコード名称
							.姓_ﾌﾘｶﾞﾅ = i姓_カナ
							' The index-based 生成PK is stored as the given-name reading, so each
							' combination also gets a distinct reading.
							.名_ﾌﾘｶﾞﾅ = 生成PK
							.性別 = "女性"
							.生年月日 = FCLib.DateJp.CDate("昭和5年6月1日")
							.担当者コード_利用者 = Me.mデータ_職員.SyokuinCode
							.サービス開始日 = FCLib.fc.d日付関係.翌月または前月(FCLib.fc.d日付関係.西暦YM_Int2Date月初(i作成年月), -1)
						End With
						'------------------------------------------------------------------------
						' 利用者　基本情報作成
						s_create利用者基本情報(adoObj, m利用者)
						' Advanced before the insurance card is created, so each new user's card
						' call receives a value 13 higher than the previous user's; being ByRef,
						' the next generator continues from here.
						io利用者連続登録時の基数 += 新規利用者基数

						' 被保険者証情報作成
						s_create被保険者証情報(adoObj, m利用者.PK_利用者, False, "要介護" & サービス項目, i居宅介護支援事業所キャッシュ, False, False, io利用者連続登録時の基数, False, False)

						' Overwritten per new user, so after the loops the form holds the PK of
						' the last user created.
						Me.mFK_利用者_新規追加後 = m利用者.PK_利用者

						If dlg Is Nothing = False Then

							With dlg
								'////////////////////////////////////////////////////////////////
								'ログ1　利用者作成中
								'////////////////////////////////////////////////////////////////
								'Value変更が正常に行われるためには2つの条件がある。
								If (.pbar進行状況.Value + 1 <= .pbar進行状況.Maximum) Then
									' Setting Value above Maximum would throw
									' ArgumentOutOfRangeException, so the bar steps only while
									' there is room.
									.pbar進行状況.Value += 1
								Else
									'この場合は、ユーザーのクリックによるｷｬﾝｾﾙと考えられる。
									'キャンセルによる終了の場合、Processを抜けてUnloadする必要があります。
								End If
								.Refresh()
								.lblMsg.Text = サービス種類名 & "　" & m利用者.姓 & " " & m利用者.名 & " を作成中..."
								.lblMsg.Refresh()
								' Lets pending window messages run so the label repaint and dialog
								' input are handled inside the long loop.
								FCLib.fc._DoEvents()

							End With

						End If
					Else
						' m利用者 is still Nothing on this branch, so Continue For must move on to
						' the next addition entry before the code below dereferences it.
						FCLib.fc._Assert(False, "同一利用者が存在 - " & i姓 & " " & サービスコード名称)
						Continue For
					End If
					'------------------------------------------------------------------------
					' 月間情報　作成
					Dim m請求_月間情報 As New c請求_月単位情報(m利用者.PK_利用者, i作成年月)
					'------------------------------------------------------------------------
					' メイン　
					With m請求_月間情報
						' Fixed branch 0 gives one main record per user and month; the schedule
						' row's FK is built from the same string.
						.PK_XXメイン = m利用者.PK_利用者 & "_" & i作成年月 & "_0" ' 月内の枝番は0
						.XX_状態 = "暫定"
						.ケアプラン_担当者コード = Me.mデータ_職員.SyokuinCode
						.ケアプラン_担当者名 = Me.mデータ_職員.氏名
						.ケアプラン_専門員番号 = Me.mデータ_職員.SenmonCode
						For Each ado As FCLib.cAdo In New FCLib.SelectAppend("T_予定管理_月単位情報", adoObj)
							ado.Append()
							.SaveData_Ado(adoObj, FCLib.en.プランまたは実績.プラン)
						Next
					End With

					'------------------------------------------------------------------------
					' 居宅月間　スケジュール作成
					Dim m月間DB As New c月間DB_データ
					With m月間DB
						' A fresh GUID per row, so every schedule row gets its own update key.
						.更新キー = System.Guid.NewGuid.ToString
						.FK_XXメイン = m利用者.PK_利用者 & "_" & i作成年月 & "_0"
						.PK_XX居宅月間 = .FK_XXメイン & "_" & Format(mini_counter, "0000")
						.FK_利用者 = m利用者.PK_利用者
						.FK_サービス事業所 = i事業所情報List(0).PK_サービス事業者
						' Night nursing is set to none on every row; only the two additions taken
						' from 加算情報 vary.
						.対象_27_夜間看護体制加算 = cVal._1なし()
						.対象_XX_介護職員処遇改善加算 = 加算情報(0)
						.対象_XX_サービス提供体制強化加算 = 加算情報(1)

						' The numbered type name is stored here and later parsed back to an
						' integer for the service-code lookup.
						.対象_サービス種類 = サービス種類名

						Dim 朝 As Integer = 1
						Dim 夕 As Integer = 1
						Dim 増分 As Integer = 5
						' Rows with the 人欠 role are placed on day 6, others on day 1; start and
						' end share the day, so each schedule covers a single day ending at
						' 23:59:59.
						If "" <> 要介護者区分 Then

							朝 += 増分
							夕 += 増分

						End If
						.サービス開始日時 = FCLib.fc.d日付関係.西暦YM_Int2Date日指定(i作成年月, 朝)
						.サービス終了日時 = Me.set指定日を23時59分59秒付きにする(FCLib.fc.d日付関係.西暦YM_Int2Date日指定(i作成年月, 夕))

						' Example: care level "３" with role "人欠" becomes "短期特定施設生活介護３・人欠".
						.対象_サービスコード名称 = "短期特定施設生活介護" & サービス項目
						If "" <> 要介護者区分 Then .対象_サービスコード名称 &= "・" & 要介護者区分
						' The lookup uses the first day of the target month as its effective date;
						' an empty result only raises an assertion, and the row is still saved.
						.対象_サービスコード = Ver4対応_サービスコード.Getサービス名称からサービスコード(FCLib.fc.d日付関係.西暦YM_Int2Date月初(i作成年月), FCLib.fc.ToInt(.対象_サービス種類, False), .対象_サービスコード名称)
						If "" = .対象_サービスコード Then FCLib.fc._Assert(False, .対象_サービス種類 & "　サービスコード取得不可 - " & .対象_サービスコード名称)

						For Each ado As FCLib.cAdo In New FCLib.SelectAppend("T_予定管理_居宅月間", adoObj)
							ado.Append()
							m月間DB.SaveData_Ado(ado, FCLib.en.プランまたは実績.プラン)
							ado.Update()
						Next
					End With
#End Region
				Next
				' ｶｯｺ End
			Next
		Next
	End Sub
	''' <summary>
	''' Same flow as create27 for service type 28, iterating w処遇改善_提供体制加算リスト. Given names carry no
	''' service-type marker, so with the same i姓, a combination create27 already made with matching
	''' first characters is treated as a duplicate and skipped here.
	''' </summary>
	Private Sub create28_地域特定施設ショートスケジュール(ByVal adoObj As FCLib.cAdo, ByVal i作成年月 As Integer, _
		ByVal i事業所情報List() As cデータ_登録_事業所, ByRef io利用者連続登録時の基数 As Integer, _
		ByVal i居宅介護支援事業所キャッシュ As cCashJigyosyo, _
		ByVal i姓 As String, ByVal i姓_カナ As String, _
		ByVal dlg As d請求計算_進行状況)
		'--------------------------------------------------------------------------------
		' サービスの定員は　18名
		' 生活相談員　3名　→　常勤換算2.5　→　4人に一人　
		' 介護・看護＝　15名
		'--------------------------------------------------------------------------------
		' 事業所に合わせて調整する　利用者を全てnewしてから　サービス提供事業所を選択する ...
		Dim 新規利用者基数 As Integer = 13

		'　事業所
		Dim サービス項目一覧 As String() = {"１", "２", "３", "４", "５"}
		'　要介護者
		Dim 配役_要介護者 As String() = {"", "人欠"}
		Dim 要介護者 As String() = {"１", "２", "３", "４", "５"}
		Dim 配役_人 As String() = {"", "欠"}
		' 利用者
		'　ループ開始
		'-------------------------------------------------------------------------------
		If Not dlg Is Nothing Then
			dlg.pbar進行状況.Value = 0
			' 5 care levels × 2 roles = 10, again without counting addition entries.
			dlg.Total利用者数 = サービス項目一覧.Length * 配役_要介護者.Length
			dlg.pbar進行状況.Maximum = dlg.Total利用者数
		End If
		Dim cサービス種類 As Integer = 28
		Dim サービス種類名 As String = c請求_基本.Getサービス種類名称(cサービス種類, en.Getサービス種類名称_オプション.番号つき, False)
		Dim mini_counter As Integer = 0
		Dim forサービス項目 As New cFor(Of String)(サービス項目一覧, cFor(Of String).en処理順.先頭から)
		For Each サービス項目 As String In forサービス項目
			Dim for要介護者区分 As New cFor(Of String)(配役_要介護者, cFor(Of String).en処理順.先頭から)
			For Each 要介護者区分 As String In for要介護者区分
				' ｶｯｺ作り started
				'----------------------------------------------------
				For Each 加算情報 As String() In w処遇改善_提供体制加算リスト
#Region "利用者ごと..."
					Dim サービスコード名称 As String = "" ' この中で作成する
					Dim 生成PK As String = ""

					生成PK &= "ｹﾞﾝ" & for要介護者区分._pInt処理中Index
					生成PK &= "ｶ" & forサービス項目._pInt処理中Index

					サービスコード名称 &= 要介護者(forサービス項目._pInt処理中Index)
					If "" <> 要介護者区分 Then
						サービスコード名称 &= 配役_人(for要介護者区分._pInt処理中Index)
					End If

					サービスコード名称 &= "処" & Mid(加算情報(0), 1, 1)
					サービスコード名称 &= "提" & Mid(加算情報(1), 1, 1)

					'------------------------------------------------------------------------------------------------
					' 利用者基本情報
					'------------------------------------------------------------------------------------------------
					Dim m利用者 As cデータ_利用者_基本 = Nothing
					If Me.find利用者By氏名(i姓, サービスコード名称) Is Nothing Then
						m利用者 = New cデータ_利用者_基本
						With m利用者
							.姓 = i姓
							.名 = サービスコード名称
							.姓_ﾌﾘｶﾞﾅ = i姓_カナ
							.名_ﾌﾘｶﾞﾅ = 生成PK
							.性別 = "女性"
							.生年月日 = FCLib.DateJp.CDate("昭和5年6月1日")
							.担当者コード_利用者 = Me.mデータ_職員.SyokuinCode
							.サービス開始日 = FCLib.fc.d日付関係.翌月または前月(FCLib.fc.d日付関係.西暦YM_Int2Date月初(i作成年月), -1)
						End With
						'------------------------------------------------------------------------
						' 利用者　基本情報作成
						s_create利用者基本情報(adoObj, m利用者)
						io利用者連続登録時の基数 += 新規利用者基数

						' 被保険者証情報作成
						s_create被保険者証情報(adoObj, m利用者.PK_利用者, False, "要介護" & サービス項目, i居宅介護支援事業所キャッシュ, False, False, io利用者連続登録時の基数, False, False)

						Me.mFK_利用者_新規追加後 = m利用者.PK_利用者

						If dlg Is Nothing = False Then

							With dlg
								'////////////////////////////////////////////////////////////////
								'ログ1　利用者作成中
								'////////////////////////////////////////////////////////////////
								'Value変更が正常に行われるためには2つの条件がある。
								If (.pbar進行状況.Value + 1 <= .pbar進行状況.Maximum) Then
									.pbar進行状況.Value += 1
								Else
									'この場合は、ユーザーのクリックによるｷｬﾝｾﾙと考えられる。
									'キャンセルによる終了の場合、Processを抜けてUnloadする必要があります。
								End If
								.Refresh()
								.lblMsg.Text = サービス種類名 & "　" & m利用者.姓 & " " & m利用者.名 & " を作成中..."
								.lblMsg.Refresh()
								FCLib.fc._DoEvents()

							End With

						End If
					Else
						FCLib.fc._Assert(False, "同一利用者が存在 - " & i姓 & " " & サービスコード名称)
						Continue For
					End If
					'------------------------------------------------------------------------
					' 月間情報　作成
					Dim m請求_月間情報 As New c請求_月単位情報(m利用者.PK_利用者, i作成年月)
					'------------------------------------------------------------------------
					' メイン　
					With m請求_月間情報
						.PK_XXメイン = m利用者.PK_利用者 & "_" & i作成年月 & "_0" ' 月内の枝番は0
						.XX_状態 = "暫定"
						.ケアプラン_担当者コード = Me.mデータ_職員.SyokuinCode
						.ケアプラン_担当者名 = Me.mデータ_職員.氏名
						.ケアプラン_専門員番号 = Me.mデータ_職員.SenmonCode
						For Each ado As FCLib.cAdo In New FCLib.SelectAppend("T_予定管理_月単位情報", adoObj)
							ado.Append()
							.SaveData_Ado(adoObj, FCLib.en.プランまたは実績.プラン)
						Next
					End With

					'------------------------------------------------------------------------
					' 居宅月間　スケジュール作成
					Dim m月間DB As New c月間DB_データ
					With m月間DB
						.更新キー = System.Guid.NewGuid.ToString
						.FK_XXメイン = m利用者.PK_利用者 & "_" & i作成年月 & "_0"
						.PK_XX居宅月間 = .FK_XXメイン & "_" & Format(mini_counter, "0000")
						.FK_利用者 = m利用者.PK_利用者
						.FK_サービス事業所 = i事業所情報List(0).PK_サービス事業者
						' The field named for type 27's night nursing addition is also set to none
						' for type 28 rows.
						.対象_27_夜間看護体制加算 = cVal._1なし()
						.対象_XX_介護職員処遇改善加算 = 加算情報(0)
						.対象_XX_サービス提供体制強化加算 = 加算情報(1)

						.対象_サービス種類 = サービス種類名

						Dim 朝 As Integer = 1
						Dim 夕 As Integer = 1
						Dim 増分 As Integer = 5
						If "" <> 要介護者区分 Then

							朝 += 増分
							夕 += 増分

						End If
						.サービス開始日時 = FCLib.fc.d日付関係.西暦YM_Int2Date日指定(i作成年月, 朝)
						.サービス終了日時 = Me.set指定日を23時59分59秒付きにする(FCLib.fc.d日付関係.西暦YM_Int2Date日指定(i作成年月, 夕))

						' Example: care level "５" with no role gives "短期地域特定施設生活介護５".
						.対象_サービスコード名称 = "短期地域特定施設生活介護" & サービス項目
						If "" <> 要介護者区分 Then .対象_サービスコード名称 &= "・" & 要介護者区分
						.対象_サービスコード = Ver4対応_サービスコード.Getサービス名称からサービスコード(FCLib.fc.d日付関係.西暦YM_Int2Date月初(i作成年月), FCLib.fc.ToInt(.対象_サービス種類, False), .対象_サービスコード名称)
						If "" = .対象_サービスコード Then FCLib.fc._Assert(False, .対象_サービス種類 & "　サービスコード取得不可 - " & .対象_サービスコード名称)

						For Each ado As FCLib.cAdo In New FCLib.SelectAppend("T_予定管理_居宅月間", adoObj)
							ado.Append()
							m月間DB.SaveData_Ado(ado, FCLib.en.プランまたは実績.プラン)
							ado.Update()
						Next
					End With
#End Region
				Next
				' ｶｯｺ End
			Next
		Next
	End Sub

	''' <summary>
	''' Builds group-home short-stay users for 2 venues × care levels × 2 night roles × 3 staffing
	''' roles ("", 超, 欠) × addition entries. With is予防 False it uses type 38 and levels 1–5; with
	''' True it uses type 39, only level "２", insurance condition 要支援 and a "予" prefix. The venue
	''' index picks the office too, so i事業所情報List needs at least two entries.
	''' </summary>
	Private Sub create38_39GHショートスケジュール(ByVal adoObj As FCLib.cAdo, ByVal i作成年月 As Integer, _
		ByVal i事業所情報List() As cデータ_登録_事業所, ByRef io利用者連続登録時の基数 As Integer, _
		ByVal i居宅介護支援事業所キャッシュ As cCashJigyosyo, ByVal is予防 As Boolean, _
		ByVal i姓 As String, ByVal i姓_カナ As String, _
		ByVal dlg As d請求計算_進行状況)
		'--------------------------------------------------------------------------------
		' 利用者住所　ラン　＝　8
		'　GH-I	夜勤		利用者数×（1/0.9）>8
		'			定員 18人 × 1 / 0.9 = 20 / 
		'			定員 20人 × 1 / 0.9 = 22 / 
		'						40人　16人で計算可能
		' GH-II 夜勤		利用者数×（1/0.9）>8
		'			定員 27人 × 1 / 0.9 = 30 /
		'			並び　重要　　最上段　9　から書き出し
		' 記録物=38　認知症対応型共同生活介護I 夜間
		' 　営業日=30
		' 　営業日数　=３０
		'　１ー１　＝　2×30=60　事業所数=2　120
		'　１ー２　＝　1×30=30　事業所数=1　30
		'　２　　　　＝　2×30=60　事業所数=1
		'　新規利用者基数=新規利用者登録に16を使用している
		'--------------------------------------------------------------------------------

		' 要介護１　９人　
		' 要介護２　１人　
		' 要介護３　１人　
		' ＧＨ－１　2人 or 3人　１０
		'　GH-II YAKAI 3人　
		' 事業所に合わせて調整する　利用者を全てnewしてから　サービス提供事業所を選択する ...
		Dim 新規利用者基数 As Integer = 13

		'　事業所
		Dim 会場項目一覧 As String() = {"Ⅰ", "Ⅱ"}
		'　要介護者
		Dim 要介護者 As String() = {"１", "２", "３", "４", "５"}
		' Prevention narrows care levels to "２"; 要介護者名一覧 is narrowed the same way so both stay
		' aligned under the one index.
		If is予防 Then
			要介護者 = {"２"}
		End If
		' Service-code names use "夜減" or, for prevention, "夜", while the user-name marker from
		' 配役_要介護者名 is "夜" in both cases.
		Dim 配役_要介護者 As String() = {"", "夜減"}
		If is予防 Then
			配役_要介護者 = {"", "夜"}
		End If
		' Staffing roles: none, 超 and 欠; both the name marker and the day choice depend on this
		' one.
		Dim 配役_人 As String() = {"", "超", "欠"}
		' 利用者名用
		Dim 会場名一覧 As String() = {"Ⅰ", "Ⅱ"}
		' Venue index 0 puts "11" and index 1 puts "12" into 生成PK.
		Dim ｶ項目一覧 As String() = {"11", "12"}
		Dim 要介護者名一覧 As String() = {"１", "２", "３", "４", "５"}
		If is予防 Then
			要介護者名一覧 = {"２"}
		End If
		Dim 配役_要介護者名 As String() = {"", "夜"}
		Dim 配役_人名 As String() = {"", "超", "欠"}
		' 利用者
		'　ループ開始
		'-------------------------------------------------------------------------------
		Const cサービス種類_GH_I = 38
		Const cサービス種類_GH_Ⅱ = 39
		If Not dlg Is Nothing Then
			dlg.pbar進行状況.Value = 0
			' 2 × 5 × 2 × 3 = 60 for care levels and 2 × 1 × 2 × 3 = 12 for prevention; addition
			' entries are not counted.
			dlg.Total利用者数 = 会場項目一覧.Length * 要介護者.Length * 配役_要介護者.Length * 配役_人.Length
			dlg.pbar進行状況.Maximum = dlg.Total利用者数
		End If
		' Starts as 38 and switches to 39 for prevention; the numbered name built from it drives
		' both the message and the code lookup.
		Dim サービス種類活数 As Integer = cサービス種類_GH_I
		Dim sプランナー As String = ""
		Dim s要介護者条件 As String = "要介護"
		If is予防 Then
			サービス種類活数 = cサービス種類_GH_Ⅱ
			sプランナー = "予"
			s要介護者条件 = "要支援"
		End If
		Dim サービス種類名 As String = c請求_基本.Getサービス種類名称(サービス種類活数, en.Getサービス種類名称_オプション.番号つき, False)
		Dim mini_counter As Integer = 0
		Dim for会場項目 As New cFor(Of String)(会場項目一覧, cFor(Of String).en処理順.先頭から)
		For Each 会場項目 As String In for会場項目
			Dim for要介護者 As New cFor(Of String)(要介護者, cFor(Of String).en処理順.先頭から)
			For Each 要介護者項目 As String In for要介護者
				Dim for配役_要介護者 As New cFor(Of String)(配役_要介護者, cFor(Of String).en処理順.先頭から)
				For Each 配役_要介護者項目 As String In for配役_要介護者
					Dim for配役_人 As New cFor(Of String)(配役_人, cFor(Of String).en処理順.先頭から)
					For Each 配役_人項目 As String In for配役_人
						' ｶｯｺ作り started
						'----------------------------------------------------
						For Each 加算情報 As String() In w処遇改善_提供体制加算リスト
#Region "利用者ごと..."
							' Example without prevention: venue Ⅱ (1), care "３" (2), night "夜減"
							' (1), staffing "欠" (2) give PK "ｹﾞﾝ212ｶ2ﾖ1" and name "Ⅱ３夜欠処" + first
							' char of element 0 + "提" + first char of element 1.
							Dim サービスコード名称 As String = "" ' この中で作成する
							Dim 生成PK As String = ""

							生成PK &= "ｹﾞﾝ" & for配役_人._pInt処理中Index
							生成PK &= ｶ項目一覧(for会場項目._pInt処理中Index)
							生成PK &= "ｶ" & for要介護者._pInt処理中Index
							生成PK &= "ﾖ" & for配役_要介護者._pInt処理中Index

							サービスコード名称 &= 会場名一覧(for会場項目._pInt処理中Index)
							サービスコード名称 &= 要介護者名一覧(for要介護者._pInt処理中Index)
							If "" <> 配役_要介護者項目 Then
								サービスコード名称 &= 配役_要介護者名(for配役_要介護者._pInt処理中Index)
							End If
							If "" <> 配役_人項目 Then
								サービスコード名称 &= 配役_人名(for配役_人._pInt処理中Index)
							End If

							サービスコード名称 &= "処" & Mid(加算情報(0), 1, 1)
							サービスコード名称 &= "提" & Mid(加算情報(1), 1, 1)

							'------------------------------------------------------------------------------------------------
							' 利用者基本情報
							'------------------------------------------------------------------------------------------------
							Dim m利用者 As cデータ_利用者_基本 = Nothing
							If Me.find利用者By氏名(i姓, サービスコード名称) Is Nothing Then
								m利用者 = New cデータ_利用者_基本
								With m利用者
									.姓 = i姓
									.名 = サービスコード名称
									.姓_ﾌﾘｶﾞﾅ = i姓_カナ
									.名_ﾌﾘｶﾞﾅ = 生成PK
									.性別 = "女性"
									.生年月日 = FCLib.DateJp.CDate("昭和5年6月1日")
									.担当者コード_利用者 = Me.mデータ_職員.SyokuinCode
									.サービス開始日 = FCLib.fc.d日付関係.翌月または前月(FCLib.fc.d日付関係.西暦YM_Int2Date月初(i作成年月), -1)
								End With
								'------------------------------------------------------------------------
								' 利用者　基本情報作成
								s_create利用者基本情報(adoObj, m利用者)
								io利用者連続登録時の基数 += 新規利用者基数

								' 被保険者証情報作成
								s_create被保険者証情報(adoObj, m利用者.PK_利用者, False, s要介護者条件 & 要介護者項目, i居宅介護支援事業所キャッシュ, False, False, io利用者連続登録時の基数, False, False)

								Me.mFK_利用者_新規追加後 = m利用者.PK_利用者

								If dlg Is Nothing = False Then

									With dlg
										'////////////////////////////////////////////////////////////////
										'ログ1　利用者作成中
										'////////////////////////////////////////////////////////////////
										'Value変更が正常に行われるためには2つの条件がある。
										If (.pbar進行状況.Value + 1 <= .pbar進行状況.Maximum) Then
											.pbar進行状況.Value += 1
										Else
											'この場合は、ユーザーのクリックによるｷｬﾝｾﾙと考えられる。
											'キャンセルによる終了の場合、Processを抜けてUnloadする必要があります。
										End If
										.Refresh()
										.lblMsg.Text = サービス種類名 & "　" & m利用者.姓 & " " & m利用者.名 & " を作成中..."
										.lblMsg.Refresh()
										FCLib.fc._DoEvents()

									End With

								End If
							Else
								FCLib.fc._Assert(False, "同一利用者が存在 - " & i姓 & " " & サービスコード名称)
								Continue For
							End If
							'------------------------------------------------------------------------
							' 月間情報　作成
							Dim m請求_月間情報 As New c請求_月単位情報(m利用者.PK_利用者, i作成年月)
							'------------------------------------------------------------------------
							' メイン　
							With m請求_月間情報
								.PK_XXメイン = m利用者.PK_利用者 & "_" & i作成年月 & "_0" ' 月内の枝番は0
								.XX_状態 = "暫定"
								.ケアプラン_担当者コード = Me.mデータ_職員.SyokuinCode
								.ケアプラン_担当者名 = Me.mデータ_職員.氏名
								.ケアプラン_専門員番号 = Me.mデータ_職員.SenmonCode
								For Each ado As FCLib.cAdo In New FCLib.SelectAppend("T_予定管理_月単位情報", adoObj)
									ado.Append()
									.SaveData_Ado(adoObj, FCLib.en.プランまたは実績.プラン)
								Next
							End With

							'------------------------------------------------------------------------
							' 居宅月間　スケジュール作成
							Dim m月間DB As New c月間DB_データ
							With m月間DB
								.更新キー = System.Guid.NewGuid.ToString
								.FK_XXメイン = m利用者.PK_利用者 & "_" & i作成年月 & "_0"
								.PK_XX居宅月間 = .FK_XXメイン & "_" & Format(mini_counter, "0000")
								.FK_利用者 = m利用者.PK_利用者
								' Venue Ⅰ uses i事業所情報List(0) and venue Ⅱ uses i事業所情報List(1).
								.FK_サービス事業所 = i事業所情報List(for会場項目._pInt処理中Index).PK_サービス事業者
								' Medical cooperation is set to none on every row.
								.対象_3X_医療連携 = cVal._1なし()
								.対象_XX_介護職員処遇改善加算 = 加算情報(0)
								.対象_XX_サービス提供体制強化加算 = 加算情報(1)

								.対象_サービス種類 = サービス種類名

								Dim 朝 As Integer = 1
								Dim 夕 As Integer = 1
								Dim 増分 As Integer = 5
								' Here the day depends on the staffing role (超 or 欠 → day 6), not
								' on the night role.
								If "" <> 配役_人項目 Then
									朝 += 増分
									夕 += 増分
								End If
								.サービス開始日時 = FCLib.fc.d日付関係.西暦YM_Int2Date日指定(i作成年月, 朝)
								.サービス終了日時 = Me.set指定日を23時59分59秒付きにする(FCLib.fc.d日付関係.西暦YM_Int2Date日指定(i作成年月, 夕))

								' Continuing the example: "短期共同生活介護Ⅱ３・夜減・欠". For prevention, venue
								' Ⅰ with night role "夜" and no staffing role gives
								' "予短期共同生活介護Ⅰ２・夜".
								.対象_サービスコード名称 = sプランナー & "短期共同生活介護" & 会場項目 & 要介護者項目
								If "" <> 配役_要介護者項目 Then .対象_サービスコード名称 &= "・" & 配役_要介護者項目
								If "" <> 配役_人項目 Then .対象_サービスコード名称 &= "・" & 配役_人項目
								.対象_サービスコード = Ver4対応_サービスコード.Getサービス名称からサービスコード(FCLib.fc.d日付関係.西暦YM_Int2Date月初(i作成年月), FCLib.fc.ToInt(.対象_サービス種類, False), .対象_サービスコード名称)
								If "" = .対象_サービスコード Then FCLib.fc._Assert(False, .対象_サービス種類 & "　サービスコード取得不可 - " & .対象_サービスコード名称)

								For Each ado As FCLib.cAdo In New FCLib.SelectAppend("T_予定管理_居宅月間", adoObj)
									ado.Append()
									m月間DB.SaveData_Ado(ado, FCLib.en.プランまたは実績.プラン)
									ado.Update()
								Next
							End With
#End Region
						Next
						' ｶｯｺ End
					Next
				Next
			Next
		Next
	End Sub
	''' <summary>
	''' Formats the date part with 西暦YMD, appends " 23:59:59" and parses the result back. Any time
	''' on iDate is replaced by the day's last second, so a schedule that starts and ends on the
	''' same day covers that whole day.
	''' </summary>
	Private Function set指定日を23時59分59秒付きにする(ByVal iDate As Date) As Date
		Return FCLib.DateJp.CDate(FCLib.fc.d日付関係.西暦YMD(iDate) & " 23:59:59")
	End Function
#End Region

End Class
