' Seeds the linkage master data for one external record feed as a one-time maintenance batch. It
' adds a single M_連携 row for the key pair ('gcomm', 'blog'), followed by eighteen custom-item rows
' in M_連携_独自項目 under that same key. All nineteen inserts are joined into one T-SQL begin/end batch
' and sent in a single command while the database lock is held. The lock is taken before the SQL
' is built and released after the command returns.
Imports FCLib

Public Class MentenanceBatchデータ更新情報_連携システム記録初期設定_gcommココヘルパ
    Inherits AbstractMentenanceBatch

    ''' <summary>
    ''' Neither the label nor the progress bar parameter is used in the body, so no progress is
    ''' reported while the batch runs.
    ''' </summary>
    Protected Overrides Sub execute(Optional lblMsg As Windows.Forms.Label = Nothing, Optional pbar As Windows.Forms.ProgressBar = Nothing)

        ' The object returned by the lock is the connection that runs the command and is later
        ' passed back to UnLockDB.
        Dim cado = mLock.LockDB()

        Dim sb As New System.Text.StringBuilder
        ' Append inserts no separators, so each fragment starts with a space to keep keywords
        ' apart. Each insert also ends with a semicolon, which lets all the statements travel as
        ' one begin/end block.
        sb.Append(" begin")

        ' 連携
        sb.Append(" insert into M_連携 (連携先ID, 連携ファイルID, 連携機器名称, ソート順, 表示フラグ, レコード作成情報, レコード更新情報) values ('gcomm', 'blog', 'ココヘルパ', 1, '0', CONVERT(varchar, getdate(), 121), CONVERT(varchar, getdate(), 121));")
        ' 独自項目
        sb.Append(" insert into M_連携_独自項目(連携先ID, 連携ファイルID, 独自項目_ID, 独自項目_名称, 独自項目_型, 独自項目_単位, 表示フラグ, レコード作成情報, レコード更新情報) values ('gcomm', 'blog', '01', '職員予備コード', 'string', null, '1', CONVERT(varchar, getdate(), 121), CONVERT(varchar, getdate(), 121));")
        ' The item IDs are zero-padded two-character strings from '01' to '18', with no gaps. Each
        ' unit is null and each display flag is '1', while the parent M_連携 row uses '0'.
        sb.Append(" insert into M_連携_独自項目(連携先ID, 連携ファイルID, 独自項目_ID, 独自項目_名称, 独自項目_型, 独自項目_単位, 表示フラグ, レコード作成情報, レコード更新情報) values ('gcomm', 'blog', '02', '部屋コード', 'string', null, '1', CONVERT(varchar, getdate(), 121), CONVERT(varchar, getdate(), 121));")
        sb.Append(" insert into M_連携_独自項目(連携先ID, 連携ファイルID, 独自項目_ID, 独自項目_名称, 独自項目_型, 独自項目_単位, 表示フラグ, レコード作成情報, レコード更新情報) values ('gcomm', 'blog', '03', '階層', 'string', null, '1', CONVERT(varchar, getdate(), 121), CONVERT(varchar, getdate(), 121));")
        sb.Append(" insert into M_連携_独自項目(連携先ID, 連携ファイルID, 独自項目_ID, 独自項目_名称, 独自項目_型, 独自項目_単位, 表示フラグ, レコード作成情報, レコード更新情報) values ('gcomm', 'blog', '04', '居室名', 'string', null, '1', CONVERT(varchar, getdate(), 121), CONVERT(varchar, getdate(), 121));")
        sb.Append(" insert into M_連携_独自項目(連携先ID, 連携ファイルID, 独自項目_ID, 独自項目_名称, 独自項目_型, 独自項目_単位, 表示フラグ, レコード作成情報, レコード更新情報) values ('gcomm', 'blog', '05', '入居者名', 'string', null, '1', CONVERT(varchar, getdate(), 121), CONVERT(varchar, getdate(), 121));")
        sb.Append(" insert into M_連携_独自項目(連携先ID, 連携ファイルID, 独自項目_ID, 独自項目_名称, 独自項目_型, 独自項目_単位, 表示フラグ, レコード作成情報, レコード更新情報) values ('gcomm', 'blog', '06', 'センサーコード', 'string', null, '1', CONVERT(varchar, getdate(), 121), CONVERT(varchar, getdate(), 121));")
        sb.Append(" insert into M_連携_独自項目(連携先ID, 連携ファイルID, 独自項目_ID, 独自項目_名称, 独自項目_型, 独自項目_単位, 表示フラグ, レコード作成情報, レコード更新情報) values ('gcomm', 'blog', '07', 'センサー設置場所', 'string', null, '1', CONVERT(varchar, getdate(), 121), CONVERT(varchar, getdate(), 121));")
        ' This item, along with '09' and '11', is typed 'int'. All the other items are 'string'.
        sb.Append(" insert into M_連携_独自項目(連携先ID, 連携ファイルID, 独自項目_ID, 独自項目_名称, 独自項目_型, 独自項目_単位, 表示フラグ, レコード作成情報, レコード更新情報) values ('gcomm', 'blog', '08', 'イベントID', 'int', null, '1', CONVERT(varchar, getdate(), 121), CONVERT(varchar, getdate(), 121));")
        sb.Append(" insert into M_連携_独自項目(連携先ID, 連携ファイルID, 独自項目_ID, 独自項目_名称, 独自項目_型, 独自項目_単位, 表示フラグ, レコード作成情報, レコード更新情報) values ('gcomm', 'blog', '09', 'イベントコード', 'int', null, '1', CONVERT(varchar, getdate(), 121), CONVERT(varchar, getdate(), 121));")
        sb.Append(" insert into M_連携_独自項目(連携先ID, 連携ファイルID, 独自項目_ID, 独自項目_名称, 独自項目_型, 独自項目_単位, 表示フラグ, レコード作成情報, レコード更新情報) values ('gcomm', 'blog', '10', 'イベント状態', 'string', null, '1', CONVERT(varchar, getdate(), 121), CONVERT(varchar, getdate(), 121));")
        sb.Append(" insert into M_連携_独自項目(連携先ID, 連携ファイルID, 独自項目_ID, 独自項目_名称, 独自項目_型, 独自項目_単位, 表示フラグ, レコード作成情報, レコード更新情報) values ('gcomm', 'blog', '11', 'スタンプID', 'int', null, '1', CONVERT(varchar, getdate(), 121), CONVERT(varchar, getdate(), 121));")
        sb.Append(" insert into M_連携_独自項目(連携先ID, 連携ファイルID, 独自項目_ID, 独自項目_名称, 独自項目_型, 独自項目_単位, 表示フラグ, レコード作成情報, レコード更新情報) values ('gcomm', 'blog', '12', '区分', 'string', null, '1', CONVERT(varchar, getdate(), 121), CONVERT(varchar, getdate(), 121));")
        sb.Append(" insert into M_連携_独自項目(連携先ID, 連携ファイルID, 独自項目_ID, 独自項目_名称, 独自項目_型, 独自項目_単位, 表示フラグ, レコード作成情報, レコード更新情報) values ('gcomm', 'blog', '13', '大項目', 'string', null, '1', CONVERT(varchar, getdate(), 121), CONVERT(varchar, getdate(), 121));")
        sb.Append(" insert into M_連携_独自項目(連携先ID, 連携ファイルID, 独自項目_ID, 独自項目_名称, 独自項目_型, 独自項目_単位, 表示フラグ, レコード作成情報, レコード更新情報) values ('gcomm', 'blog', '14', '小項目1', 'string', null, '1', CONVERT(varchar, getdate(), 121), CONVERT(varchar, getdate(), 121));")
        sb.Append(" insert into M_連携_独自項目(連携先ID, 連携ファイルID, 独自項目_ID, 独自項目_名称, 独自項目_型, 独自項目_単位, 表示フラグ, レコード作成情報, レコード更新情報) values ('gcomm', 'blog', '15', '小項目2', 'string', null, '1', CONVERT(varchar, getdate(), 121), CONVERT(varchar, getdate(), 121));")
        sb.Append(" insert into M_連携_独自項目(連携先ID, 連携ファイルID, 独自項目_ID, 独自項目_名称, 独自項目_型, 独自項目_単位, 表示フラグ, レコード作成情報, レコード更新情報) values ('gcomm', 'blog', '16', '小項目3', 'string', null, '1', CONVERT(varchar, getdate(), 121), CONVERT(varchar, getdate(), 121));")
        sb.Append(" insert into M_連携_独自項目(連携先ID, 連携ファイルID, 独自項目_ID, 独自項目_名称, 独自項目_型, 独自項目_単位, 表示フラグ, レコード作成情報, レコード更新情報) values ('gcomm', 'blog', '17', '作業時間', 'string', null, '1', CONVERT(varchar, getdate(), 121), CONVERT(varchar, getdate(), 121));")
        ' Both timestamp columns use CONVERT style 121, which gives text such as 2024-01-31
        ' 13:45:00.123. They are evaluated on the server, so the creation and update values come
        ' from the same statement.
        sb.Append(" insert into M_連携_独自項目(連携先ID, 連携ファイルID, 独自項目_ID, 独自項目_名称, 独自項目_型, 独自項目_単位, 表示フラグ, レコード作成情報, レコード更新情報) values ('gcomm', 'blog', '18', '備考', 'string', null, '1', CONVERT(varchar, getdate(), 121), CONVERT(varchar, getdate(), 121));")

        sb.Append(" end;")

        ' The whole string goes to the database as one command rather than one call per row.
        cado.ExecCmd(sb.ToString)

        ' The lock is released with the same object that LockDB returned.
        mLock.UnLockDB(cado)

    End Sub

    ''' <summary>
    ''' The returned text is the same as the class name.
    ''' </summary>
    Protected Overrides ReadOnly Property 管理情報_対象フィールド名 As String
        Get
            Return "データ更新情報_連携システム記録初期設定_gcommココヘルパ"
        End Get
    End Property

End Class
