''' <summary>
''' <para>【移行に伴うデータ不整合の件】※詳細は6月のブートキャンプをご覧ください。</para>
''' <para>①基本調査票のデータにて、以下M_履歴に作成されたはずのレコードの作成が漏れている件</para>
''' <para> ⇒項目名が「基本調査票_午前午後」の場合で、Seq番号1～38の値</para>
''' </summary>
''' <remarks></remarks>
Public Class MentenanceBatch履歴レコード作成_基本調査票_午前午後
	Inherits FCLib.AbstractMentenanceBatch

#Region "メンテナンスバッチ実行メイン処理"

	''' <summary>
	''' メンテナンスバッチ実行メイン処理
	''' </summary>
	Protected Overrides Sub execute(Optional lblMsg As Label = Nothing, Optional pbar As ProgressBar = Nothing)

		' The whole insert is one statement run under the AUTO lock, which is released right after
		' it.
		Const _DB As FCLib.en.LOCK_TYPE = FCLib.en.LOCK_TYPE.AUTO
		Dim cAdoObj As FCLib.cAdo = FCLib.mLock.LockDB(_DB)
		Dim sql As New System.Text.StringBuilder

		' Inserts one M_履歴 row for each distinct non-null value found in any of the fourteen 午前1-7
		' and 午後1-7 columns of the basic survey table, all under the item name 基本調査票_午前午後.
		sql.Append(" INSERT INTO [M_履歴]")
		sql.Append(" SELECT")
		sql.Append("     null レコード削除情報")
		sql.Append(vbTab & ",format(SYSDATETIME(), 'yyyy-MM-dd HH:mm:ss') レコード更新情報")
		sql.Append(vbTab & ",newid() 更新キー")
		sql.Append(vbTab & ",'基本調査票_午前午後' 項目名")
		sql.Append(vbTab & ",b.seq 登録Seq番号")
		sql.Append(vbTab & ",b.gg 値")
		sql.Append(vbTab & ",@UpdateUser 更新ユーザー情報")
		sql.Append(vbTab & ",format(SYSDATETIME(), 'yyyy-MM-dd HH:mm:ss') レコード作成情報")
		sql.Append(" FROM")
		sql.Append(" (")
		sql.Append("  SELECT")
		sql.Append("      gg")
		' Numbering has no real partition and follows the value sort order, so Seq runs from 1 to
		' n with no gaps. For example, values X, Y, X across the columns become X as 1 and Y as 2
		' when X sorts first.
		sql.Append("     ,ROW_NUMBER() OVER (PARTITION BY null ORDER BY gg) AS seq")
		sql.Append("  FROM")
		sql.Append("  (")
		sql.Append("    SELECT [午前1] gg FROM [T_サービス計画_居宅_基本調査]")
		' UNION, not UNION ALL, removes duplicates within one column and across columns, so a
		' value used in several slots is recorded once.
		sql.Append("      union")
		sql.Append("    SELECT [午前2] gg FROM [T_サービス計画_居宅_基本調査]")
		sql.Append("      union")
		sql.Append("    SELECT [午前3] gg FROM [T_サービス計画_居宅_基本調査]")
		sql.Append("      union")
		sql.Append("    SELECT [午前4] gg FROM [T_サービス計画_居宅_基本調査]")
		sql.Append("      union")
		sql.Append("    SELECT [午前5] gg FROM [T_サービス計画_居宅_基本調査]")
		sql.Append("      union")
		sql.Append("    SELECT [午前6] gg FROM [T_サービス計画_居宅_基本調査]")
		sql.Append("      union")
		sql.Append("    SELECT [午前7] gg FROM [T_サービス計画_居宅_基本調査]")
		sql.Append("      union")
		sql.Append("    SELECT [午後1] gg FROM [T_サービス計画_居宅_基本調査]")
		sql.Append("      union")
		sql.Append("    SELECT [午後2] gg FROM [T_サービス計画_居宅_基本調査]")
		sql.Append("      union")
		sql.Append("    SELECT [午後3] gg FROM [T_サービス計画_居宅_基本調査]")
		sql.Append("      union")
		sql.Append("    SELECT [午後4] gg FROM [T_サービス計画_居宅_基本調査]")
		sql.Append("      union")
		sql.Append("    SELECT [午後5] gg FROM [T_サービス計画_居宅_基本調査]")
		sql.Append("      union")
		sql.Append("    SELECT [午後6] gg FROM [T_サービス計画_居宅_基本調査]")
		sql.Append("      union")
		sql.Append("    SELECT [午後7] gg FROM [T_サービス計画_居宅_基本調査]")
		sql.Append("   ) a")
		' NULL slots are removed before numbering, so they take no Seq number.
		sql.Append("   WHERE gg is not null")
		sql.Append(" ) b")

		cAdoObj.ExecCmd(sql.ToString, False, False, False, New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@UpdateUser", cAdoObj.Get更新ユーザー情報)})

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
			Return "データ更新情報_履歴レコード作成_基本調査票_午前午後"
		End Get
	End Property
#End Region

End Class
