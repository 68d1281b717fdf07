' Backs up the database by writing each table to a file in a Backup folder beside the executable,
' then zipping that folder to the chosen path. DoExtBackup stamps the running executable's version
' into K_管理情報, calls DoBackup to write the table files, compresses them with FastZip while
' updating the label and progress bar, and empties the folder before and after. DoBackup walks the
' shared ado object's table list, skipping upload tables, "_FS" tables and optionally T_バイナリ,
' counts rows into mRecordCount and writes each table through cCsvFile. The is強制終了 callback can
' cancel between tables, but only when a label is supplied.
Imports System.IO
Imports FCLib
Imports FCLib.aシステム関係_DATA
Imports Microsoft.VisualBasic.FileIO
Imports ICSharpCode.SharpZipLib
Imports ICSharpCode.SharpZipLib.Zip
Imports ICSharpCode.SharpZipLib.Core

Friend Class LegacyBackup

    Friend Overridable Property LoggerHelper As LoggerHelper = LoggerHelper.Instance
    Friend Overridable Property FileService As New FileService

    Private Const TBL_バイナリ管理 As String = "T_バイナリ"
    ''' <summary>
    ''' Holds the row count of the most recently counted table and is overwritten for each table, so
    ''' after a run RecordCount reports the last table only.
    ''' </summary>
    Private mRecordCount As Integer = 0

    Public ReadOnly Property RecordCount As Integer
        Get
            Return Me.mRecordCount
        End Get
    End Property

    ''' <summary>
    ''' When True, DoBackup skips T_バイナリ; the four-argument DoExtBackup leaves whatever value was
    ''' set earlier.
    ''' </summary>
    Public Property ExcludeOldBinary As Boolean

    ''' <summary>
    ''' Builds a path under 復旧前のバックアップ next to the executable, named from the current time via
    ''' 和暦YMDHMS; the folder itself is not created here.
    ''' </summary>
    Public Shared Function Get復旧前の強制バックアップパス() As String
        Dim folder As String = Path.Combine(fc.aシステム関係.実行時のEXEパス(), "復旧前のバックアップ")
        Return Path.Combine(folder, fc.d日付関係.和暦YMDHMS(Date.Now) & "_強制バックアップ.TB_")
    End Function

    Public Sub New()
    End Sub

    Friend Sub New(instanceName As String, databaseName As String)
        ' Open ADO objects are closed before the server, instance and database settings are
        ' changed.
        Call fc._AdoObj_CloseAll()
        PropRes.SQL_ServerName = fc.nネットワーク関係.コンピュータ名()
        PropRes.SQL_Instance = instanceName
        PropRes.SQL_DbName = databaseName
    End Sub

    ''' <summary>
    ''' includeOldBinary が False なら旧バイナリテーブル (T_バイナリ) を除いてバックアップする
    ''' </summary>
    Public Function DoExtBackup(backupFullPath As String, lblMsg As System.Windows.Forms.Label, pbar進行状況 As System.Windows.Forms.ProgressBar, is強制終了 As Func(Of Boolean), includeOldBinary As Boolean) As Boolean
        ' The flag is stored on the instance, so it also applies to later calls of the other
        ' overload.
        ExcludeOldBinary = Not includeOldBinary
        Return DoExtBackup(backupFullPath, lblMsg, pbar進行状況, is強制終了)
    End Function

    Public Function DoExtBackup(backupFullPath As String, lblMsg As System.Windows.Forms.Label, pbar進行状況 As System.Windows.Forms.ProgressBar, is強制終了 As Func(Of Boolean)) As Boolean
        LoggerHelper.WriteInfo("バックアップを開始します。")
        ' The file and folder are split at "\" below; the save dialog gives "/" under Mono (MONO_IOMAP maps "\" back).
        backupFullPath = backupFullPath.Replace("/"c, "\"c)

        '拡張子分割
        Dim ext As String = ""
        If 0 < InStrRev(backupFullPath, ".") Then
            ext = UCase(Mid(backupFullPath, InStrRev(backupFullPath, ".")))
        End If

        'バックアップフォルダ作成
        Dim exePath As String = fc.aシステム関係.実行時のEXEパス & "\Backup"
        If Not fc.fファイル関係.Isフォルダが存在(exePath) Then
            fc.fファイル関係.フォルダを作成(exePath)
        End If
        'バックアッププロセス前にbackupフォルダを空にする（前のバックアップが残っていたら取り除く）
        cleanupFiles(exePath)

        'バックアップファイル名
        Dim backupName As String = Mid(backupFullPath, InStrRev(backupFullPath, "\") + 1)

        'バックアップ時のバージョンを記録
        Dim version As String
        ' Every row of K_管理情報 gets the version of the 居宅版 or 施設版 executable before the tables are
        ' dumped, so the dumped copy of that table carries it.
        For Each row As cAdo In New SelectUpdate("K_管理情報", "", Nothing)
            If fc.Is居宅版 Then
                version = FileService.GetVersion(fc.aシステム関係.実行時のEXEパス & "\" & FCLibAccess.ファーストケアExe名_居宅版)
            Else
                version = FileService.GetVersion(fc.aシステム関係.実行時のEXEパス & "\" & FCLibAccess.ファーストケアExe名_施設版)
            End If
            row.SetString("バックアップ時のバージョン", version)
            row.Update()
        Next

        'バックアップテーブル作成
        Select Case DoBackup(exePath, lblMsg, pbar進行状況, is強制終了)
            Case True
                'You may create backup.
            Case Else
                ' チェックに失敗したバックアップファイルはバックアップフォルダに残しておく。
                Return False
        End Select

        ' Takes everything before the last backslash, e.g. "D:\bk\a.zip" gives "D:\bk".
        Dim backupFolder As String = Mid(backupFullPath, 1, InStrRev(backupFullPath, "\") - 1)
        If Not fc.fファイル関係.Isフォルダが存在(backupFolder) Then
            fc.fファイル関係.フォルダを作成(backupFolder)
        End If

        Dim backupName2 As String = ""
        backupName2 = String.Format("{0}\{1}", backupFolder, backupName)
        'バックアップファイルを同じフォルダへコピー
        Dim iFileCnt As Integer = IO.Directory.GetFiles(exePath).Length
        Dim iProcessedfileCnt As Integer = 0
        Dim backupInfo As String = "ファイルを圧縮しています..."

        If lblMsg IsNot Nothing Then
            lblMsg.Text = backupInfo
            lblMsg.Refresh()
        End If
        'ファイル圧縮
        If pbar進行状況 IsNot Nothing Then
            pbar進行状況.Maximum = iFileCnt
            pbar進行状況.Value = 0
            pbar進行状況.Refresh()
        End If

        Dim events As FastZipEvents = New FastZipEvents()
        ' Throttles label updates: Progress events are ignored until e.Processed reaches this
        ' threshold, which starts at 1 so a first event with 0 bytes is skipped; an update at
        ' 1,200,000 bytes moves the next one to 2,200,000.
        Dim lastUpdateProcessing As Long = 1
        events.Progress = New ProgressHandler(Sub(sende As Object, e As ICSharpCode.SharpZipLib.Core.ProgressEventArgs)
                                                  If lastUpdateProcessing > e.Processed Then
                                                      Return
                                                  End If
                                                  If lblMsg IsNot Nothing Then
                                                      lblMsg.Text = backupInfo & String.Format(" [{0}] ({1:0}%)", IO.Path.GetFileNameWithoutExtension(e.Name), e.PercentComplete)
                                                      lblMsg.Refresh()
                                                  End If
                                                  fc._DoEvents()
                                                  '1MByte単位でメッセージを更新
                                                  lastUpdateProcessing = e.Processed + 1000000
                                              End Sub)
        events.CompletedFile = New CompletedFileHandler(Sub(sender As Object, e As ScanEventArgs)
                                                            If pbar進行状況 IsNot Nothing Then
                                                                pbar進行状況.Value += 1
                                                                pbar進行状況.Refresh()
                                                            End If
                                                            fc._DoEvents()
                                                            ' Resetting the threshold lets the next file's first
                                                            ' progress event update the label.
                                                            lastUpdateProcessing = 1
                                                        End Sub)

        Dim zip As New FastZip(events)
        ' Dynamic lets entries switch to Zip64 only when their size requires it.
        zip.UseZip64 = UseZip64.Dynamic
        ' False means no recursion and both filters are Nothing, so only the files directly in the
        ' Backup folder go into the archive.
        zip.CreateZip(backupName2, exePath, False, Nothing, Nothing)

        If lblMsg IsNot Nothing Then
            lblMsg.Text = ""
            lblMsg.Refresh()
        End If

        'Backupフォルダを掃除(念のため)
        cleanupFiles(exePath)

        ' The last standard backup date is recorded only after the zip has been written.
        PropDB.FC_前回標準バックアップ日時 = fc.d日付関係.当日(False)
        LoggerHelper.WriteInfo("バックアップが完了しました。")
        Return True
    End Function

    Private Function DoBackup(backupFolderName As String, lblMsg As System.Windows.Forms.Label, pbar進行状況 As System.Windows.Forms.ProgressBar, is強制終了 As Func(Of Boolean)) As Boolean
        Try
            Dim rlt As Boolean = True
            ' Holding Shift with TBL_ output and answering Yes sets rlt to False, which only lifts
            ' the upload-table skip; "_FS" and T_バイナリ exclusion still apply.
            If _アウトプット_出力形式 = _アウトプット_出力形式_enum.TBL_ Then
                If My.Computer.Keyboard.ShiftKeyDown = True Then
                    If MsgBox("全てのテーブルをバックアップしますか？", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        rlt = False
                    End If
                End If
            End If
            'バックアップフォルダを作成
            If Not fc.fファイル関係.Isフォルダが存在(backupFolderName) Then
                fc.fファイル関係.フォルダを作成(backupFolderName)
            End If
            'バックアッププロセス前にbackupフォルダを空にする（前のバックアップが残っていたら取り除く）
            cleanupFiles(backupFolderName)

            'アクセスオブジェクトのテーブルリストを取得する
            Dim ado As cAdo = fc.AdoObj_Seq
            With ado
                Dim aryList() As String = .GetTableList()
                For I As Integer = 0 To aryList.Length - 1
                    Dim tblName As String = aryList(I)
                    ' Nothing entries in the table list are skipped.
                    If tblName Is Nothing Then
                        Continue For
                    End If
                    If rlt = True Then
                        'アップロード、常駐、履歴系は無視
                        If tblName = "K_アップロード" OrElse tblName = "K_アップロード_施設系" OrElse tblName = "Z_アップロード_施設系" OrElse tblName = "K_アップロード_常駐ソフト" Then
                            Continue For
                        End If
                    End If

                    '旧バージョンのバイナリテーブルを除く
                    If (tblName.EndsWith("_FS")) Then Continue For

                    If ExcludeOldBinary AndAlso tblName = TBL_バイナリ管理 Then
                        Continue For
                    End If

                    'バックアップレポート
                    If lblMsg IsNot Nothing Then
                        lblMsg.Text = String.Format("{0}を読込んでいます...", tblName)
                        fc._DoEvents()
                        ' Cancellation is checked before each table is read and returns False,
                        ' leaving already written files in the folder.
                        If is強制終了() Then
                            Return False
                        End If

                    End If

                    .TableName = tblName
                    Dim fList() As String = .GetColumnList(tblName)

                    'レコード数カウント
                    If tblName = "M_履歴" Then
                    End If
                    ' The row count is read first because it sets the progress maximum and is
                    ' passed to WriteAll_NoBuffering.
                    .GetRs(String.Format("Select Count(*) As Cnt From [{0}]", tblName))
                    mRecordCount = .GetInt("Cnt")

                    If lblMsg IsNot Nothing Then
                        '進行状況表示
                        pbar進行状況.Maximum = mRecordCount
                    End If

                    .GetRs(String.Format("Select * From [{0}]", tblName))

                    'テーブル保存
                    Dim backupFileName As String = String.Format("{0}\{1}.TBL", backupFolderName, "{0}")
                    If cCsvFile.WriteAll_NoBuffering(ado, fList, backupFileName, tblName, mRecordCount, lblMsg, pbar進行状況) Then
                        Debug.Print("テーブル(" & tblName & ")バックアップ成功")
                    Else
                        Debug.Print("テーブル(" & tblName & ")バックアップ失敗")
                        ' A single failed table aborts the whole backup.
                        Return False
                    End If
                Next I
                ' The SQL definition file is copied in after all tables so it is zipped with them.
                mSchema.CopySQL定義体ToBackupFolder(backupFolderName & "\" & xConst.SQL_DEFINE_TEXT)
            End With
        Catch ex As Exception
            ' Any exception is shown to the user with its message and edited stack trace, and the
            ' backup reports failure.
            fc.aシステム関係._アウトプット("データのバックアップに失敗しました。" & vbCr & vbCr & ex.Message & vbCr & vbCr & fc.aシステム関係.Editスタックトレース(ex.StackTrace), MsgBoxStyle.OkOnly, Nothing)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Deletes every non-empty file name returned for the folder and always returns True.
    ''' </summary>
    Private Function cleanupFiles(path As String) As Boolean
        Dim files() As String = fc.fファイル関係.ファイル名の全取得(path, "*.*")
        Dim file As String = ""

        For Each file In files
            If file <> "" Then
                fc.fファイル関係.ファイルを削除(file)
            End If
        Next
        Return True
    End Function

End Class
