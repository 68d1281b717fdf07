''' <summary>
''' Converts stored 介護職員処遇改善加算 settings to their H2904以降 values in three passes, which execute runs
''' in a fixed order between two progress updates. The first pass rewrites every provider master row
''' across all listed fields with convert処遇改善加算算定値_H2904以降. The second collects plan IDs for months
''' from 201704 onward and converts the per-service field in the weekly plan, monthly plan and
''' monthly result tables for those IDs, with temporary indexes in place. The third caches each
''' provider's two service settings and derives the terminal-care field for month rows of service
''' types 76 and 77. Each pass takes and releases its own DB lock.
''' </summary>
Public Class MentenanceBatch平成29年4月_処遇改善加算設定値_更新
	Inherits FCLib.AbstractMentenanceBatch

#Region "処遇改善加算フィールド名一覧"

	''' <summary>
	''' 事業所情報の介護職員処遇改善加算フィールド名一覧
	''' </summary>
	Private Function list処遇改善加算FieldName() As String()
		' An upper bound of 32 gives 33 slots, indexes 0 to 32, one per provider field. Adding a
		' name without raising the bound throws IndexOutOfRangeException.
		Dim fieldNames(32) As String
		fieldNames(0) = "詳細_訪問介護_介護職員処遇改善加算"
		fieldNames(1) = "詳細_訪問入浴_介護職員処遇改善加算"
		fieldNames(2) = "詳細_通所介護_介護職員処遇改善加算"
		fieldNames(3) = "詳細_通所リハ_介護職員処遇改善加算"
		fieldNames(4) = "詳細_短期生活_介護職員処遇改善加算"
		fieldNames(5) = "詳細_短期老健_介護職員処遇改善加算"
		fieldNames(6) = "詳細_短期医療_介護職員処遇改善加算"
		fieldNames(7) = "詳細_短期痴呆共同_介護職員処遇改善加算"
		fieldNames(8) = "詳細_短期特定施設_介護職員処遇改善加算"
		fieldNames(9) = "詳細_短期地域密着型特定施設_介護職員処遇改善加算"
		fieldNames(10) = "詳細_介護予防短期痴呆共同_介護職員処遇改善加算"
		fieldNames(11) = "詳細_介護予防訪問介護_介護職員処遇改善加算"
		fieldNames(12) = "詳細_介護予防訪問入浴_介護職員処遇改善加算"
		fieldNames(13) = "詳細_介護予防通所介護_介護職員処遇改善加算"
		fieldNames(14) = "詳細_介護予防通所リハ_介護職員処遇改善加算"
		fieldNames(15) = "詳細_介護予防短期生活_介護職員処遇改善加算"
		fieldNames(16) = "詳細_介護予防短期老健_介護職員処遇改善加算"
		fieldNames(17) = "詳細_介護予防短期医療_介護職員処遇改善加算"
		fieldNames(18) = "詳細_夜間対応型訪問介護_介護職員処遇改善加算"
		fieldNames(19) = "詳細_地域密着通所介護_介護職員処遇改善加算"
		fieldNames(20) = "詳細_介護予防地域密着通所介護_介護職員処遇改善加算"
		fieldNames(21) = "詳細_小規模多機能_介護職員処遇改善加算"
		fieldNames(22) = "詳細_介護予防小規模多機能_介護職員処遇改善加算"
		fieldNames(23) = "詳細_定期巡回随時訪問介護看護_介護職員処遇改善加算"
		fieldNames(24) = "詳細_複合型サービス_介護職員処遇改善加算"
		fieldNames(25) = "詳細_短期小規模_介護職員処遇改善加算"
		fieldNames(26) = "詳細_介護予防短期小規模_介護職員処遇改善加算"
		fieldNames(27) = "詳細_短期看護小規模_介護職員処遇改善加算"
		fieldNames(28) = "詳細_訪問型サービスA1_介護職員処遇改善加算"
		fieldNames(29) = "詳細_訪問型サービスA2_介護職員処遇改善加算"
		fieldNames(30) = "詳細_通所型サービスA5_介護職員処遇改善加算"
		fieldNames(31) = "詳細_通所型サービスA6_介護職員処遇改善加算"
		fieldNames(32) = "詳細_78_地域密着型通所介護_介護職員処遇改善加算"
		Return fieldNames
	End Function
#End Region

#Region "メンテナンスバッチ実行メイン処理"

	''' <summary>
	''' メンテナンスバッチ実行メイン処理
	''' </summary>
	Protected Overrides Sub execute(Optional lblMsg As Label = Nothing, Optional pbar As ProgressBar = Nothing)
		' Progress is reported as step 0 of 1 before the conversions and 1 of 1 after them, with
		' no steps in between.
		SetProgressBarProp(lblMsg, pbar, 0, 1, "平成29年度制度改正対応データ移行中です。しばらくお待ちください。")
		'介護職員処遇改善加算値 変換処理
		Me.convert事業所情報_体制値()
		' The conversions lock and unlock separately, so each one finishes its Update calls before
		' the next one starts.
		Me.convertスケジュール情報_算定値()
		Me.convertターミナルケア加算単独_処遇改善加算_設定値()
		SetProgressBarProp(lblMsg, pbar, 1, 1, "平成29年度制度改正対応データ移行中です。しばらくお待ちください。")
	End Sub
#End Region

#Region "管理者情報対象フィールド名"

	''' <summary>
	''' 管理者情報対象フィールド名
	''' </summary>
	''' <value></value>
	''' <returns></returns>
	''' <remarks></remarks>
	Protected Overrides ReadOnly Property 管理情報_対象フィールド名() As String
		Get
			Return "データ更新情報_平成29年4月_処遇改善加算設定値_更新"
		End Get
	End Property
#End Region

#Region "事業所情報_体制値"
	Private Sub convert事業所情報_体制値()
		Const _DB As FCLib.en.LOCK_TYPE = FCLib.en.LOCK_TYPE.AUTO
		Dim cAdoObj As FCLib.cAdo = FCLib.mLock.LockDB(_DB)

		'事業所情報_体制値の処理
		For Each cAdoObj_Jigyosyo In New FCLib.SelectUpdate("M_登録情報_サービス事業者", "", cAdoObj)

			'事業所の1フィールド毎の処理
			For Each aFieldName As String In Me.list処遇改善加算FieldName()
				'事業所情報の処遇改善加算の値を更新
				cAdoObj.SetString(aFieldName, c介護職員処遇改善加算_算定値.convert処遇改善加算算定値_H2904以降(cAdoObj.GetString(aFieldName)))
			Next

		Next

		cAdoObj.Update()
		'DBロック解除
		FCLib.mLock.UnLockDB(cAdoObj, "", Nothing)

	End Sub

#End Region

#Region "スケジュール情報_算定値"

	Private Sub convertスケジュール情報_算定値()
		Const _DB As FCLib.en.LOCK_TYPE = FCLib.en.LOCK_TYPE.AUTO
		Dim cAdoObj As FCLib.cAdo = FCLib.mLock.LockDB(_DB)

		'更新前にインデックスを作成
		Me.createIndex(cAdoObj)

		' The IDs gathered here drive all three table filters below. When none are found, the
		' method unlocks and returns before building the filters, since an empty IN () list is not
		' valid SQL.
		Dim プランしたIdList As New List(Of String)

		' Format yields [ケアプラン_対象年月] >= '201704', and each plan ID is stored already quoted, so
		' IDs P1 and P2 later join into IN ('P1','P2').
		For Each cAdoObj_GetPlanId In New FCLib.SelectAll("T_予定管理_月単位情報", String.Format("[ケアプラン_対象年月] >= '{0}'", 201704), "", cAdoObj)
			プランしたIdList.Add(String.Format("'{0}'", cAdoObj_GetPlanId.GetString("PK_プラン_メイン")))
		Next

		'該当データが1件もない場合 終了
		If プランしたIdList.Count = 0 Then FCLib.mLock.UnLockDB(cAdoObj, "", Nothing) : Return

		'居宅週間テーブルの更新処理
		For Each cAdoObj_居宅週間 In New FCLib.SelectUpdate("T_予定管理_居宅週間", String.Format("[FK_プラン_メイン] IN ({0})", String.Join(",", プランしたIdList.ToArray)), cAdoObj)
			' Each row's value goes through the same converter as the provider fields and is
			' written back to the same column.
			cAdoObj.SetString("対象_XX_介護職員処遇改善加算", c介護職員処遇改善加算_算定値.convert処遇改善加算算定値_H2904以降(cAdoObj.GetString("対象_XX_介護職員処遇改善加算")))
		Next
		cAdoObj.Update()

		'居宅月間テーブルの更新処理
		For Each cAdoObj_居宅月間 In New FCLib.SelectUpdate("T_予定管理_居宅月間", String.Format("[FK_プラン_メイン] IN ({0})", String.Join(",", プランしたIdList.ToArray)), cAdoObj)
			cAdoObj.SetString("対象_XX_介護職員処遇改善加算", c介護職員処遇改善加算_算定値.convert処遇改善加算算定値_H2904以降(cAdoObj.GetString("対象_XX_介護職員処遇改善加算")))
		Next
		cAdoObj.Update()

		'実績居宅月間テーブルの更新処理
		For Each cAdoObj_居宅月間 In New FCLib.SelectUpdate("T_実績管理_居宅_月間", String.Format("[FK_実績_メイン] IN ({0})", String.Join(",", プランしたIdList.ToArray)), cAdoObj)
			' For the results table, FK_実績_メイン is matched against the same plan ID list.
			cAdoObj.SetString("対象_XX_介護職員処遇改善加算", c介護職員処遇改善加算_算定値.convert処遇改善加算算定値_H2904以降(cAdoObj.GetString("対象_XX_介護職員処遇改善加算")))
		Next
		cAdoObj.Update()

		'更新が完了したらインデックスを削除
		Me.dropIndex(cAdoObj)

		'DBロック解除
		FCLib.mLock.UnLockDB(cAdoObj, "", Nothing)

	End Sub

#End Region

#Region "ターミナルケア_介護職員処遇改善加算"

	Private Sub convertターミナルケア加算単独_処遇改善加算_設定値()

		Const _DB As FCLib.en.LOCK_TYPE = FCLib.en.LOCK_TYPE.AUTO

		Dim cAdoObj As FCLib.cAdo = FCLib.mLock.LockDB(_DB)

		'サービス事業所の項目を取得する
		Dim jigyosyoList As New List(Of cCashJigyosyo)
		' Providers are read into memory once, keeping only the key and the two fields the
		' terminal-care calculation uses, so the month loops below run no per-row provider query.
		For Each cAdoObj_Jigyosyo In New FCLib.SelectAll("M_登録情報_サービス事業者", "", "", Nothing)
			jigyosyoList.Add(New cCashJigyosyo With {
				  .PK_サービス事業者 = cAdoObj_Jigyosyo.GetString("PK_サービス事業者"),
				  .詳細_定期巡回随時訪問介護看護_介護職員処遇改善加算 = cAdoObj_Jigyosyo.GetString("詳細_定期巡回随時訪問介護看護_介護職員処遇改善加算"),
				  .詳細_複合型サービス_介護職員処遇改善加算 = cAdoObj_Jigyosyo.GetString("詳細_複合型サービス_介護職員処遇改善加算")
			  })
		Next

		'サービス種類でフィルター
		For Each cAdoObj_Yotei月単位情報 In New FCLib.SelectUpdate("T_予定管理_月単位情報", "ターミナルケア算定_サービス種類 IN ('76','77')", cAdoObj)
			' FirstOrDefault returns Nothing when the row's provider key has no match, and the
			' setter then leaves that row unchanged. The plan table supplies ケアプラン_対象年月 as the
			' month.
			Me.setターミナルケア_介護職員処遇改善加算(cAdoObj, jigyosyoList.Where( _
																   Function(j) j.PK_サービス事業者 = cAdoObj_Yotei月単位情報.GetString("ターミナルケア算定_FK_事業所")).FirstOrDefault(), _
																   cAdoObj.GetInt("ケアプラン_対象年月"))
		Next

		cAdoObj.Update()

		For Each cAdoObj_Jisseki月単位情報 In New FCLib.SelectUpdate("T_実績管理_月単位情報", "ターミナルケア算定_サービス種類 IN ('76','77')", cAdoObj)
			' The results pass differs only in its table and in taking the month from 実績_対象年月.
			Me.setターミナルケア_介護職員処遇改善加算(cAdoObj, jigyosyoList.Where( _
																   Function(j) j.PK_サービス事業者 = cAdoObj_Jisseki月単位情報.GetString("ターミナルケア算定_FK_事業所")).FirstOrDefault(), _
																   cAdoObj.GetInt("実績_対象年月"))
		Next

		cAdoObj.Update()

		FCLib.mLock.UnLockDB(cAdoObj, "", Nothing)

	End Sub

	''' <summary>
	''' Writes the provider's value for the row's own service type, 76 or 77 given the callers'
	''' filter, and for the given month, as chosen by f_Get事象優先_事業所体制_介護職員処遇改善加算.
	''' </summary>
	Private Sub setターミナルケア_介護職員処遇改善加算(adoObj As FCLib.cAdo, jigyosyo As cCashJigyosyo, yearMonth As Integer)
		If jigyosyo Is Nothing Then Return

		'サービス種類76,77専用の、「ターミナルケア_介護職員処遇改善加算」を更新する
		adoObj.SetString("ターミナルケア_介護職員処遇改善加算", jigyosyo.f_Get事象優先_事業所体制_介護職員処遇改善加算(adoObj.GetString("ターミナルケア算定_サービス種類"), yearMonth))

	End Sub

#End Region

#Region "スケジュール情報_算定値_FKプランIndexを作成"

	''' <summary>
	''' Indexes the FK columns used by the IN filters and 更新キー on all three tables. The A2 batch's
	''' dropIndexOldMentenance removes these same names if they are left behind.
	''' </summary>
	Private Sub createIndex(adoObj As FCLib.cAdo)
		Dim sql As New System.Text.StringBuilder
		sql.AppendLine("CREATE NONCLUSTERED INDEX [IdxFK_Plan_Main] ON [dbo].[T_予定管理_居宅週間] ([FK_プラン_メイン])")
		sql.AppendLine("CREATE NONCLUSTERED INDEX [IdxUpdateKey] ON [dbo].[T_予定管理_居宅週間] ([更新キー])")
		sql.AppendLine("CREATE NONCLUSTERED INDEX [IdxFK_Plan_Main] ON [dbo].[T_予定管理_居宅月間] ([FK_プラン_メイン])")
		sql.AppendLine("CREATE NONCLUSTERED INDEX [IdxUpdateKey] ON [dbo].[T_予定管理_居宅月間] ([更新キー])")
		sql.AppendLine("CREATE NONCLUSTERED INDEX [IdxFK_Plan_Main] ON [dbo].[T_実績管理_居宅_月間] ([FK_実績_メイン])")
		sql.AppendLine("CREATE NONCLUSTERED INDEX [IdxUpdateKey] ON [dbo].[T_実績管理_居宅_月間] ([更新キー])")

		adoObj.ExecCmd(sql.ToString, False)
	End Sub

#End Region

#Region "スケジュール情報_算定値_FKプランIndexを削除"

	''' <summary>
	''' Drops the six indexes createIndex made. Its only caller is the full path of
	''' convertスケジュール情報_算定値.
	''' </summary>
	Private Sub dropIndex(adoObj As FCLib.cAdo)
		Dim sql As New System.Text.StringBuilder
		sql.AppendLine("DROP INDEX T_予定管理_居宅週間.IdxFK_Plan_Main")
		sql.AppendLine("DROP INDEX T_予定管理_居宅週間.IdxUpdateKey")
		sql.AppendLine("DROP INDEX T_予定管理_居宅月間.IdxFK_Plan_Main")
		sql.AppendLine("DROP INDEX T_予定管理_居宅月間.IdxUpdateKey")
		sql.AppendLine("DROP INDEX T_実績管理_居宅_月間.IdxFK_Plan_Main")
		sql.AppendLine("DROP INDEX T_実績管理_居宅_月間.IdxUpdateKey")

		adoObj.ExecCmd(sql.ToString, False)
	End Sub

#End Region

End Class
