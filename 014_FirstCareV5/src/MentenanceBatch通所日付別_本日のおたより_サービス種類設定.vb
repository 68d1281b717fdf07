''' <summary>
''' 通所日付別_本日のおたより_サービス種類設定
''' </summary>
''' <remarks></remarks>
Public Class MentenanceBatch通所日付別_本日のおたより_サービス種類設定
	Inherits FCLib.AbstractMentenanceBatch

#Region "メンテナンスバッチ実行メイン処理"

	''' <summary>
	''' メンテナンスバッチ実行メイン処理
	''' </summary>
	Protected Overrides Sub execute(Optional lblMsg As Label = Nothing, Optional pbar As ProgressBar = Nothing)

		Const _DB As FCLib.en.LOCK_TYPE = FCLib.en.LOCK_TYPE.AUTO
		Dim cAdoObj As FCLib.cAdo = FCLib.mLock.LockDB(_DB)
		' Clears サービス種類 on every おたより帳 row that has no FK_利用者. Rows with a user keep their value,
		' and a rerun only rewrites NULL to NULL.
		Dim sql As String = _
			  "UPDATE " + cデータ_おたより帳._TBL名 + " SET サービス種類 = NULL " + _
			  "WHERE FK_利用者 IS NULL"

		cAdoObj.ExecCmd(sql, False, False, False, Nothing)

		' The lock is held only for this single UPDATE.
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
			Return "データ更新情報_通所日付別_本日のおたより_サービス種類設定"
		End Get
	End Property
#End Region

End Class
