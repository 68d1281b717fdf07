''' <summary>
''' 週間サービス計画票にて、パターン情報未設定で設定可となり、印刷できなくなる事象の修正バッチ
''' </summary>
''' <remarks></remarks>
Public Class MentenanceBatchA2_初回加算_パターン値未設定_修正
    Inherits FCLib.AbstractMentenanceBatch

#Region "メンテナンスバッチ実行メイン処理"

	''' <summary>
	''' メンテナンスバッチ実行メイン処理
	''' </summary>
	Protected Overrides Sub execute(Optional lblMsg As Label = Nothing, Optional pbar As ProgressBar = Nothing)

		' The AUTO lock returns the connection that every query, row update and index change in
		' this method goes through, and it stays held until UnLockDB at the end.
		Const _DB As FCLib.en.LOCK_TYPE = FCLib.en.LOCK_TYPE.AUTO
		Dim cAdoObj As FCLib.cAdo = FCLib.mLock.LockDB(_DB)

		'処理速度向上のため過去メンテナンスでつくったインデックスを外す
		dropIndexOldMentenance(cAdoObj)

		'処理速度向上のためインデックスを作る
		Me.createIndex(cAdoObj)

		' Picks only A2 rows whose first-visit item is 'あり' and whose pattern column is still
		' NULL; each loop fills that column, so a second run skips every row already set.
		' createIndex indexes the columns of the first two conditions.
		Const SEARCH_WHERE_TEXT As String = _
			  "[対象_サービス種類] = 'A2.訪問型サービス(独自)'" & _
				" And [対象_個別項目03] = '初回：2.あり'" & _
				" And [対象_訪問_初回加算_パターン] Is NULL"


		' Plan pass: each monthly plan row is loaded into c月間DB_データ as plan data, and the pattern
		' that object works out is written back into the same row with fresh update info.
		For Each cAdoObj_Plan In New FCLib.SelectUpdate("T_予定管理_居宅月間", SEARCH_WHERE_TEXT, cAdoObj)

			Dim 月間DB As New c月間DB_データ
			Call 月間DB.LoadData_Ado(cAdoObj_Plan, FCLib.en.プランまたは実績.プラン)

			cAdoObj_Plan.SetInt("対象_訪問_初回加算_パターン", 月間DB.GetA2A6訪問型通所型サービス独自_パターン)

			'レコード更新情報を更新
			Call cデータ_基本.s_Putログ更新情報_ログ情報に直接書込み(cAdoObj_Plan, "")

		Next
		cAdoObj.Update()

		' The results pass repeats the plan pass on the results table with the same filter, but
		' loads each row as results data (実績) instead of plan data.
		For Each cAdoObj_Jisseki In New FCLib.SelectUpdate("T_実績管理_居宅_月間", SEARCH_WHERE_TEXT, cAdoObj)

			Dim 月間DB As New c月間DB_データ
			Call 月間DB.LoadData_Ado(cAdoObj_Jisseki, FCLib.en.プランまたは実績.実績)
			cAdoObj_Jisseki.SetInt("対象_訪問_初回加算_パターン", 月間DB.GetA2A6訪問型通所型サービス独自_パターン)

			'レコード更新情報を更新
			Call cデータ_基本.s_Putログ更新情報_ログ情報に直接書込み(cAdoObj_Jisseki, "")

		Next
		cAdoObj.Update()

		'更新した後に処理速度向上のため作ったインデックスを取り除く
		dropIndex(cAdoObj)
		' The temporary indexes are dropped before the lock is released, so they exist only while
		' this batch holds the DB.
		FCLib.mLock.UnLockDB(cAdoObj, "", Nothing)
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
			Return "データ更新情報_A2_初回加算_パターン値未設定_修正"
		End Get
	End Property
#End Region

#Region "以前作成したインデックス削除"
	''' <summary>
	''' 以前作成したインデックスを削除する
	''' </summary>
	''' <param name="adoObj"></param>
	''' <remarks></remarks>
	Private Sub dropIndexOldMentenance(adoObj As FCLib.cAdo)
		' Removes IdxFK_Plan_Main and IdxUpdateKey where present, the names the 平成29年4月 batch's
		' createIndex uses. IdxUpdateKey has to be gone from T_予定管理_居宅月間 and T_実績管理_居宅_月間 before
		' createIndex runs, because SQL Server rejects a second index with the same name on one
		' table. Each IF EXISTS guard turns a missing index into a no-op.
		Dim sql As New System.Text.StringBuilder


		'スケジュール
		sql.AppendLine("IF EXISTS(SELECT * FROM sys.indexes WHERE object_id = object_id('T_予定管理_居宅週間') AND NAME ='IdxFK_Plan_Main')")
		sql.AppendLine("DROP INDEX IdxFK_Plan_Main ON T_予定管理_居宅週間")
		sql.AppendLine("IF EXISTS(SELECT * FROM sys.indexes WHERE object_id = object_id('T_予定管理_居宅週間') AND NAME ='IdxUpdateKey')")
		sql.AppendLine("DROP INDEX IdxUpdateKey ON T_予定管理_居宅週間")
		sql.AppendLine("IF EXISTS(SELECT * FROM sys.indexes WHERE object_id = object_id('T_予定管理_居宅月間') AND NAME ='IdxFK_Plan_Main')")
		sql.AppendLine("DROP INDEX IdxFK_Plan_Main ON T_予定管理_居宅月間")
		sql.AppendLine("IF EXISTS(SELECT * FROM sys.indexes WHERE object_id = object_id('T_予定管理_居宅月間') AND NAME ='IdxUpdateKey')")
		sql.AppendLine("DROP INDEX IdxUpdateKey ON T_予定管理_居宅月間")
		sql.AppendLine("IF EXISTS(SELECT * FROM sys.indexes WHERE object_id = object_id('T_実績管理_居宅_月間') AND NAME ='IdxFK_Plan_Main')")
		sql.AppendLine("DROP INDEX IdxFK_Plan_Main ON T_実績管理_居宅_月間")
		sql.AppendLine("IF EXISTS(SELECT * FROM sys.indexes WHERE object_id = object_id('T_実績管理_居宅_月間') AND NAME ='IdxUpdateKey')")
		sql.AppendLine("DROP INDEX IdxUpdateKey ON T_実績管理_居宅_月間")

		adoObj.ExecCmd(sql.ToString, False)

	End Sub
#End Region

#Region "処理で必要なインデックスを作る"
	''' <summary>
	''' Indexes both filter columns of SEARCH_WHERE_TEXT and 更新キー on the plan and results tables.
	''' There are no IF EXISTS guards here, so the statement needs these names to be free on both
	''' tables.
	''' </summary>
	Private Sub createIndex(adoObj As FCLib.cAdo)
		Dim sql As New System.Text.StringBuilder

		'スケジュール
		sql.AppendLine("CREATE NONCLUSTERED INDEX [IdxServiceNo] ON [dbo].[T_予定管理_居宅月間] ([対象_サービス種類])")
		sql.AppendLine("CREATE NONCLUSTERED INDEX [IdxKoumoku03] ON [dbo].[T_予定管理_居宅月間] ([対象_個別項目03])")
		sql.AppendLine("CREATE NONCLUSTERED INDEX [IdxUpdateKey] ON [dbo].[T_予定管理_居宅月間] ([更新キー])")
		'実績
		sql.AppendLine("CREATE NONCLUSTERED INDEX [IdxServiceNo] ON [dbo].[T_実績管理_居宅_月間] ([対象_サービス種類])")
		sql.AppendLine("CREATE NONCLUSTERED INDEX [IdxKoumoku03] ON [dbo].[T_実績管理_居宅_月間] ([対象_個別項目03])")
		sql.AppendLine("CREATE NONCLUSTERED INDEX [IdxUpdateKey] ON [dbo].[T_実績管理_居宅_月間] ([更新キー])")

		adoObj.ExecCmd(sql.ToString, False)

	End Sub
#End Region

#Region "インデックス削除"
	''' <summary>
	''' Drops exactly the six indexes createIndex made, using the table.index form, so it relies on
	''' createIndex having succeeded in this run.
	''' </summary>
	Private Sub dropIndex(adoObj As FCLib.cAdo)
		Dim sql As New System.Text.StringBuilder

		sql.AppendLine()
		'スケジュール
		sql.AppendLine("DROP INDEX T_予定管理_居宅月間.IdxServiceNo")
		sql.AppendLine("DROP INDEX T_予定管理_居宅月間.IdxKoumoku03")
		sql.AppendLine("DROP INDEX T_予定管理_居宅月間.IdxUpdateKey")
		'実績
		sql.AppendLine("DROP INDEX T_実績管理_居宅_月間.IdxServiceNo")
		sql.AppendLine("DROP INDEX T_実績管理_居宅_月間.IdxKoumoku03")
		sql.AppendLine("DROP INDEX T_実績管理_居宅_月間.IdxUpdateKey")

		adoObj.ExecCmd(sql.ToString, False)

	End Sub
#End Region

End Class
