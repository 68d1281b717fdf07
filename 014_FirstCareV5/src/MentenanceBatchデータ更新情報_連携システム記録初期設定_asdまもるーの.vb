Imports FCLib

''' <summary>
''' Registers the link system まもるーの (連携先ID asd) in M_連携, hidden until it is switched on, as
''' the batch beside it does for ココヘルパ. Its custom items come with the system's own data.
''' </summary>
Public Class MentenanceBatchデータ更新情報_連携システム記録初期設定_asdまもるーの
    Inherits AbstractMentenanceBatch

    Protected Overrides Sub execute(Optional lblMsg As Windows.Forms.Label = Nothing, Optional pbar As Windows.Forms.ProgressBar = Nothing)

        Dim cado = mLock.LockDB()

        cado.ExecCmd(" insert into M_連携 (連携先ID, 連携ファイルID, 連携機器名称, ソート順, 表示フラグ, レコード作成情報, レコード更新情報) values (@連携先ID, @連携ファイルID, @連携機器名称, 2, '0', CONVERT(varchar, getdate(), 121), CONVERT(varchar, getdate(), 121));",
                     False, False, False, New System.Data.SqlClient.SqlParameter() {
                         New System.Data.SqlClient.SqlParameter("@連携先ID", "asd"),
                         New System.Data.SqlClient.SqlParameter("@連携ファイルID", "log"),
                         New System.Data.SqlClient.SqlParameter("@連携機器名称", "まもるーの")})

        mLock.UnLockDB(cado)

    End Sub

    Protected Overrides ReadOnly Property 管理情報_対象フィールド名 As String
        Get
            Return "データ更新情報_連携システム記録初期設定_asdまもるーの"
        End Get
    End Property

End Class
