''' <summary>
''' H27修正の際の通所用機能訓練程計画書04評価への移行データ作成
''' </summary>
''' <remarks></remarks>
Public Class MentenanceBatchH27機能訓練計画書評価_評価データ移行
	Inherits FCLib.AbstractMentenanceBatch

#Region "メンテナンスバッチ実行メイン処理"

	''' <summary>
	''' メンテナンスバッチ実行メイン処理
	''' </summary>
	Protected Overrides Sub execute(Optional lblMsg As Label = Nothing, Optional pbar As ProgressBar = Nothing)

		' One lock spans both statements, so the copy and the phrase-setting change run on the
		' same connection.
		Const _DB As FCLib.en.LOCK_TYPE = FCLib.en.LOCK_TYPE.AUTO
		Dim cAdoObj As FCLib.cAdo = FCLib.mLock.LockDB(_DB)
		Dim sql As New System.Text.StringBuilder

		' Copies each live H27-format base plan, joined to its live goal row, into the evaluation
		' table as evaluation No 1. A base row that matches two goal rows yields two evaluation
		' rows.
		sql.Append(" INSERT INTO T_サービス計画_提供_機能訓練計画書04_評価 ")
		sql.Append("     SELECT")
		sql.Append("         NULL レコード削除情報,")
		sql.Append("         FORMAT(SYSDATETIME(), 'yyyy-MM-dd HH:mm:ss') レコード更新情報,")
		sql.Append("         NEWID() 更新キー,")
		sql.Append("         @UpdateUser 更新ユーザー情報,")
		sql.Append("         FORMAT(SYSDATETIME(), 'yyyy-MM-dd HH:mm:ss') レコード作成情報,")
		' The new key is a running number over the whole result, ordered by base PK and starting
		' at 1 on every run: base rows 'A', 'B' and 'C' get 1, 2 and 3.
		sql.Append("         ROW_NUMBER() OVER (PARTITION BY NULL ORDER BY a.PK_機能訓練計画書_基本) PK_機能訓練計画書_評価,")
		sql.Append("         a.FK_通所介護計画書 FK_通所介護計画書,")
		sql.Append("         a.PK_機能訓練計画書_基本 FK_機能訓練計画書_基本,")
		sql.Append("         a.FK_利用者 FK_利用者,")
		sql.Append("         1 評価No,")
		sql.Append("         a.評価者 評価者,")
		sql.Append("         a.共同評価者 共同評価者,")
		sql.Append("         a.再評価日 再評価日,")
		sql.Append("         a.プログラム実施後の変化 プログラム実施後の変化,")
		sql.Append("         b.加算1_長期_目標達成度 加算1_長期_目標達成度,")
		sql.Append("         b.加算1_短期_目標達成度 加算1_短期_目標達成度,")
		sql.Append("         b.加算2_長期_目標達成度 加算2_長期_目標達成度,")
		sql.Append("         b.加算2_短期_目標達成度 加算2_短期_目標達成度")
		sql.Append(" " & vbTab & "FROM")
		sql.Append(" " & vbTab & vbTab & "T_サービス計画_提供_機能訓練計画書01_基本 AS a ")
		sql.Append(" " & vbTab & "       INNER JOIN T_サービス計画_提供_機能訓練計画書03_目標 AS b")
		' The join needs the same user on both sides as well as the base key.
		sql.Append("                 ON a.PK_機能訓練計画書_基本  = b.FK_機能訓練計画書_基本 ")
		sql.Append("                     AND a.FK_利用者 = b.FK_利用者")
		sql.Append("                 WHERE ")
		sql.Append("                     a.H27フォーマット = '1'")
		sql.Append("                     AND a.レコード削除情報 IS NULL")
		sql.Append("                     AND b.レコード削除情報 IS NULL")

		' The updating user goes in as the @UpdateUser parameter rather than being concatenated
		' into the SQL.
		cAdoObj.ExecCmd(sql.ToString, False, False, False, New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@UpdateUser", cAdoObj.Get更新ユーザー情報)})

		' Points the phrase settings for プログラム実施後の変化 away from the base table and at the
		' evaluation table, where that column's values were just copied.
		sql = New System.Text.StringBuilder
		sql.Append(" UPDATE ")
		sql.Append("     M_文例設定")
		sql.Append(" SET ")
		sql.Append("     テーブル名 = 'T_サービス計画_提供_機能訓練計画書04_評価'")
		sql.Append(" WHERE")
		sql.Append("     項目名 = 'プログラム実施後の変化'")
		sql.Append("     AND テーブル名 = 'T_サービス計画_提供_機能訓練計画書01_基本'")

		cAdoObj.ExecCmd(sql.ToString, False, False, False, Nothing)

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
			Return "データ更新情報_H27機能訓練計画書_評価_データ移行"
		End Get
	End Property
#End Region

End Class
