' Packages a set of resident helper executables from the download folder into one compressed
' archive, uploads that archive into database tables, and manages the helpers' startup shortcut
' and running processes. The create function must run before the upload function in the same
' session. It records the first executable's file version in a shared module field that the upload
' later writes to the management table. It also leaves the archive beside the EXE, where the
' upload reads it and then deletes it. The upload stores the archive either as one binary row or,
' when the database is not on filestream, as numbered hex-text rows, and the private IO helpers
' report failures with a message box and then end the whole application instead of returning.
Option Strict Off
Option Explicit On
Imports System.Runtime.InteropServices
Imports FCLib
Imports FCLib.fc

Module m常駐ソフト関連
    ''' <summary>
    ''' Extension of the archive produced beside the EXE; the create and upload functions both build
    ''' the archive path as the web folder name plus this extension.
    ''' </summary>
    Private Const CompressExt As String = ".yz2a6"
    ''' <summary>
    ''' Value WaitForSingleObject returns when the wait interval elapses with the process still
    ''' running; the launch loop keeps polling while it sees it.
    ''' </summary>
    Private Const WAIT_TIMEOUT = 258

    'ｺｰﾄﾞ内で使用するフォルダ名（EXEの直下）
    Private FC_ダウンロードフォルダ名 As String = "download"
    Private FC_圧縮EXE名 As String = "yz2.exe"
    Public Webダウンロードフォルダ名 As String = "Web_Download"

    Public Web常駐ソフト名1 As String = "FCTool.exe"
    Public Web常駐ソフト名2 As String = "FCWebAccess.exe"
    Public Web常駐ソフト名3 As String = "FCtoolUpdater.exe"
    Public Web常駐ソフト名_FCLib As String = "FCLib.dll"
    ''' <summary>
    ''' Starts empty and is filled only by the create function from the first executable's file
    ''' version; the upload writes whatever value it holds, so uploading without creating first in
    ''' the same run stores an empty version.
    ''' </summary>
    Public 常駐ソフト_最新バージョン番号 As String = ""
    Public Web常駐ソフト専用アップロードTBL名 As String = "K_アップロード_常駐ソフト"
    Public Web常駐ソフト専用アップロードTBL名_FS As String = "K_アップロード_常駐ソフト_FS"
    Public Web常駐ソフト専用管理情報TBL名 As String = "K_管理情報"
    Public Web常駐ソフト専用アップロード日付フィールド名 As String = "常駐ソフト_最新プログラムアップロード日付"

    ''' <summary>
    ''' FCToolの圧縮ファイルを作成する
    ''' </summary>
    ''' <returns></returns>
    Public Function _Web常駐ソフト専用圧縮ファイル作成() As Boolean
        Dim FC_ダウンロードフォルダ As String
        Dim Web_ダウンロードフォルダ As String
        Dim Web常駐ソフトファイル1 As String
        Dim Web常駐ソフトファイル2 As String
        Dim Web常駐ソフトファイル3 As String
        Dim comapct_ダウンロードダイレクト完全名 As String
        Dim コマンドライン As String

        FC_ダウンロードフォルダ = 実行時のEXEパスを追加した完全パスを作成(FC_ダウンロードフォルダ名)
        ' Return Nothing in a Boolean function yields False, so each early exit here reports
        ' failure without any message.
        If Not Isフォルダが存在(FC_ダウンロードフォルダ) Then Return Nothing
        If Not Isファイルが存在(FC_ダウンロードフォルダ & "\" & Web常駐ソフト名1) Then Return Nothing

        ' The version comes from the first executable only; the versions of the other files are
        ' not read.
        Dim info As FileVersionInfo = FileVersionInfo.GetVersionInfo(FC_ダウンロードフォルダ & "\" & Web常駐ソフト名1)
        常駐ソフト_最新バージョン番号 = info.FileVersion

        Web常駐ソフトファイル1 = FC_ダウンロードフォルダ & "\" & Web常駐ソフト名1
        Web常駐ソフトファイル2 = FC_ダウンロードフォルダ & "\" & Web常駐ソフト名2
        Web常駐ソフトファイル3 = FC_ダウンロードフォルダ & "\" & Web常駐ソフト名3
        Dim Web常駐ソフトFCLib = FC_ダウンロードフォルダ & "\" & Web常駐ソフト名_FCLib

        If Not Isファイルが存在(Web常駐ソフトファイル1) Then Return Nothing
        If Not Isファイルが存在(Web常駐ソフトファイル2) Then Return Nothing
        If Not Isファイルが存在(Web常駐ソフトファイル3) Then Return Nothing
        ' The three executables are required, but the library is optional and is copied only when
        ' present.
        Dim FCLibあり As Boolean = Isファイルが存在(Web常駐ソフトFCLib)

        '作業用フォルダに移動する
        Web_ダウンロードフォルダ = 実行時のEXEパスを追加した完全パスを作成(Webダウンロードフォルダ名)
        ' The work folder is emptied so that stale files from an earlier run do not end up in the
        ' archive; the listing helper puts a blank entry at index 0, which the loop skips.
        If Isフォルダが存在(Web_ダウンロードフォルダ) Then
            Dim Web_ダウンロードフォルダ内のファイル() As String
            Web_ダウンロードフォルダ内のファイル = ファイル名の全取得(Web_ダウンロードフォルダ)
            For Each wkファイルフルパス As String In Web_ダウンロードフォルダ内のファイル
                If "" = wkファイルフルパス Then Continue For
                If Not ファイルを削除(wkファイルフルパス) Then Return Nothing
            Next
        Else
            フォルダを作成(Web_ダウンロードフォルダ)
        End If

        Dim Web_Webファイル1 = Web_ダウンロードフォルダ & "\" & Web常駐ソフト名1
        Dim Web_Webファイル2 = Web_ダウンロードフォルダ & "\" & Web常駐ソフト名2
        Dim Web_Webファイル3 = Web_ダウンロードフォルダ & "\" & Web常駐ソフト名3
        ファイルを複写(Web常駐ソフトファイル1, Web_Webファイル1)
        ファイルを複写(Web常駐ソフトファイル2, Web_Webファイル2)
        ファイルを複写(Web常駐ソフトファイル3, Web_Webファイル3)
        If FCLibあり Then
            Dim Web_Webファイル4 = Web_ダウンロードフォルダ & "\" & Web常駐ソフト名_FCLib
            ファイルを複写(Web常駐ソフトFCLib, Web_Webファイル4)
        End If

        ' The archive sits next to the EXE and is named after the work folder, e.g. Web_Download
        ' becomes Web_Download.yz2a6.
        comapct_ダウンロードダイレクト完全名 = System.IO.Path.Combine(fc.aシステム関係.実行時のEXEパス, Webダウンロードフォルダ名 & CompressExt)

        ' An old archive is deleted first, so the existence check after compression proves that a
        ' fresh file was produced.
        If Isファイルが存在(comapct_ダウンロードダイレクト完全名) Then
            If Not ファイルを削除(comapct_ダウンロードダイレクト完全名) Then Return Nothing
        End If

        コマンドライン = [String].Format("""{0}\yz2.exe"" -e ""{0}\{1}""", fc.aシステム関係.実行時のEXEパス, Webダウンロードフォルダ名)
        ' The compressor runs hidden and this call blocks until it exits, because the archive is
        ' checked for right afterwards.
        If Not プログラムの起動(コマンドライン, True, AppWinStyle.Hide) Then
            MsgBox("プログラムの起動に失敗しました。")
            Return Nothing

        End If
        'コンペクト化する。
        If Not Isファイルが存在(comapct_ダウンロードダイレクト完全名) Then
            ' Only the presence of the archive is checked, not its size or content.
            MsgBox("Web共通のアップロードファイルが作成できませんでした - " & comapct_ダウンロードダイレクト完全名)
            Return Nothing

        End If

        Return True
    End Function

    ''' <summary>
    ''' Web用FCToolの圧縮ファイルをWebのデータベースへアップロードする。
    ''' </summary>
    ''' <returns></returns>
    Public Function _Web最新のEXEをサーバーにアップロード() As Boolean
        ' Filled only when an exception is caught; it is shown in the Finally block when the
        ' upload did not succeed.
        Dim warnMessage As String = ""

        Dim comapct_ダウンロードダイレクト完全名 As String
        comapct_ダウンロードダイレクト完全名 = 実行時のEXEパスを追加した完全パスを作成(Webダウンロードフォルダ名 & CompressExt)

        If Not Isファイルが存在(comapct_ダウンロードダイレクト完全名) Then
            MsgBox("ファイルが存在しません。- " & comapct_ダウンロードダイレクト完全名)
            Return Nothing
        End If
        ' Chooses the storage layout: filestream databases get the whole archive in one binary
        ' row, others get hex text split across numbered rows.
        Dim FS As Boolean = mAdo.DatabaseIsMigratedToFilestream

        Dim アップロード成功 As Boolean = False
        ' The lock is always closed in Finally, by UnLockDB when the archive was written and then
        ' deleted, and by CancelLockDB otherwise.
        Dim Tbl As cAdo = mLock.LockDB(CType(0, en.LOCK_TYPE))
        Try

            With Tbl
                .GetRs_Update(Web常駐ソフト専用管理情報TBL名, "[更新キー] Is Not Null")
                ' Marks the program as being updated before any rows are removed; the flag is set
                ' back to done only after the new data is fully written.
                .SetString("プログラム更新中フラグ", "更新中")
                .Update()
                If FS Then
                    ' The filestream table is emptied completely, so after the insert it holds
                    ' exactly one archive row.
                    .ExecCmd([String].Format("Delete From [{0}]", Web常駐ソフト専用アップロードTBL名_FS), False)
                    Dim bin() As Byte = System.IO.File.ReadAllBytes(comapct_ダウンロードダイレクト完全名)
                    .GetRs_Update(Web常駐ソフト専用アップロードTBL名_FS, "[更新キー] Is Not Null")
                    .Append()
                    .SetString("更新キー", Guid.NewGuid.ToString)
                    .SetBytes("データ情報", bin)
                    .Update()

                Else

                    ' Old rows are removed in Seq ranges of 1000, and the loop stops at the first
                    ' range that deletes nothing. With 2500 rows written by this function (Seq 0
                    ' to 2499), the ranges 0-999, 1000-1999 and 2000-2999 remove them, and
                    ' 3000-3999 ends the loop.
                    For i As Integer = 0 To 100000 Step 1000
                        .ExecCmd([String].Format("Delete From [{0}] Where [Seq番号] Between '{1}' And '{2}'", _
                                Web常駐ソフト専用アップロードTBL名, i, i + 999), False)
                        If 0 = .ExecCmd後の処理件数 Then Exit For
                    Next i
                    .GetRs_Update(Web常駐ソフト専用アップロードTBL名, "[更新キー] Is Not Null")

                    Dim seq As Integer = 0
                    '実際バイナリ型で分割したので、バイナリ型のまま、アップロードする。
                    Const READ_BLOCK_SIZE As Integer = 2048
                    Dim 分割数 As Integer = ファイルのサイズを取得(comapct_ダウンロードダイレクト完全名)
                    Dim ファイル As System.IO.FileStream = System.IO.File.Open(comapct_ダウンロードダイレクト完全名, IO.FileMode.Open, IO.FileAccess.Read)
                    Using reader As IO.BinaryReader = New IO.BinaryReader(ファイル, System.Text.Encoding.ASCII)
                        Dim bin() As Byte
                        ' Reads the archive in blocks of up to READ_BLOCK_SIZE bytes; each block
                        ' becomes hex text twice its length in bytes.
                        While (reader.PeekChar <> -1)

                            ReDim bin(READ_BLOCK_SIZE - 1)
                            ' i is the index of the last byte placed in this block; it starts at
                            ' -1, so a pass that reads nothing leaves it at -1 and ends the outer
                            ' loop.
                            Dim i As Integer = -1
                            While (reader.PeekChar <> -1)
                                i = i + 1
                                bin(i) = reader.ReadByte()
                                If i = bin.Length - 1 Then 'バイトデータをすべて詰めた時点で離脱 100でも1024でも同じ結果
                                    Exit While
                                End If

                            End While
                            If i < 0 Then Exit While
                            ' Trims the last, short block to the bytes actually read; a 5000-byte
                            ' file gives blocks of 2048, 2048 and 904 bytes.
                            ReDim Preserve bin(i)


                            ' A 2048-byte block becomes 4096 hex characters, exactly the
                            ' converter's chunk limit, so each block yields one row.
                            Dim sts As List(Of String) = ConvertByte2String(bin)
                            For Each st As String In sts
                                .Append()
                                .SetString("更新キー", Guid.NewGuid.ToString)
                                ' seq runs from 0 across all blocks, giving the order in which the
                                ' rows rebuild the file.
                                .SetInt("Seq番号", seq)
                                seq = seq + 1
                                .SetString("データ情報", st)
                                .Update()

                            Next st

                        End While

                    End Using

                End If


                ' The upload date is taken from the database server's clock, not the local one.
                .GetRs("Select GetDate() as SysDate")
                Dim SysDate As Date = .GetDate("SysDate")

                .GetRs_Update(Web常駐ソフト専用管理情報TBL名, "[更新キー] Is Not Null")

                ' Clears the in-progress flag and records the server date and the version captured
                ' by the create function.
                .SetString("プログラム更新中フラグ", "完")
                Dim アップロードされた情報 As String = Web常駐ソフト専用アップロード日付フィールド名
                .SetDate(アップロードされた情報, SysDate)
                .SetString("常駐ソフト_最新バージョン番号", 常駐ソフト_最新バージョン番号)
                .Update()

            End With

            '最後に圧縮ファイルを削除する。
            If fc.fファイル関係.ファイルを削除(comapct_ダウンロードダイレクト完全名) Then アップロード成功 = True


        Catch ex As Exception
            warnMessage = "プログラムアップロード中にエラーが発生しました。- " & ex.Message & vbCr & ex.StackTrace
        Finally
            ' Success needs both the database writes and the deletion of the local archive;
            ' otherwise the lock is cancelled and the message is shown.
            If アップロード成功 Then
                mLock.UnLockDB(Tbl, "", Date.MinValue)

            Else
                mLock.CancelLockDB(Tbl)
                MsgBox(warnMessage)

            End If
        End Try

        Return アップロード成功


    End Function

    ''' <summary>
    ''' End stops the whole application immediately; the launcher and every private IO helper call
    ''' this after showing their error.
    ''' </summary>
    Private Sub 強制終了()
        End
    End Sub

#Region "プログラムの起動関連"

    Private Function 実行時のEXEパス() As String

        Return My.Application.Info.DirectoryPath

    End Function
    ''' <summary>
    ''' Adds a backslash only when the argument lacks a leading one, so download and \download both
    ''' become &lt;exe folder&gt;\download.
    ''' </summary>
    Friend Function 実行時のEXEパスを追加した完全パスを作成(ByVal inPath As String) As String
        Dim w As String = 実行時のEXEパス()
        If "\" <> Mid(inPath, 1, 1) Then
            w = w & "\"
        End If
        w = w & inPath

        Return w

    End Function
    ''' <summary>
    ''' When waiting, the process id returned by Shell is opened and polled every 500 ms, with
    ''' events pumped between polls so the UI stays responsive. The function returns True whenever
    ''' it returns, since an exception ends the application.
    ''' </summary>
    Friend Function プログラムの起動(ByVal プログラム名_フルパス As String, Optional ByVal is終了するまで待つ As Boolean = True, Optional ByVal 起動後のウィンドウスタイル As AppWinStyle = AppWinStyle.NormalFocus) As Boolean

        Try
            If is終了するまで待つ Then
                Dim プロセス番号 As Integer
                プロセス番号 = Shell(プログラム名_フルパス, 起動後のウィンドウスタイル, False)

                Dim lngHnd As Integer
                ' The handle is opened only so the process can be waited on, and it is closed once
                ' the wait ends.
                lngHnd = OpenProcess(&H100000, -1, プロセス番号)

                Dim i As Integer
                Do
                    i = WaitForSingleObject(lngHnd, 500)
                    _DoEvents()
                Loop Until i <> WAIT_TIMEOUT
                CloseHandle(lngHnd)
            Else
                Shell(プログラム名_フルパス, 起動後のウィンドウスタイル, False)
            End If
        Catch ex As Exception
            MsgBox("プログラムの起動:" & ex.Message)
            強制終了()
        End Try
        Return True
    End Function
    Private Declare Function OpenProcess Lib "kernel32" (ByVal dwDesiredAccess As Integer, ByVal bInheritHandle As Integer, ByVal dwProcessId As Integer) As Integer
    Private Declare Function WaitForSingleObject Lib "kernel32" (ByVal hHandle As Integer, ByVal dwMilliseconds As Integer) As Integer
    Private Declare Function CloseHandle Lib "kernel32" (ByVal hObject As Integer) As Integer

#End Region

    ''' <summary>
    ''' Converts each byte to two lowercase hex digits, padding single digits: 10 becomes 0a and 255
    ''' becomes ff. A new string starts every 4096 characters (2048 bytes), the remainder becomes
    ''' the last string, and an empty array gives an empty list.
    ''' </summary>
    Private Function ConvertByte2String(ByVal byteData() As Byte) As List(Of String)
        Dim reVal As New List(Of String)
        Dim sb As New System.Text.StringBuilder
        For i As Integer = 0 To byteData.Length - 1
            Dim stVal As String = Convert.ToString(byteData(i), 16)
            If 1 = Len(stVal) Then sb.Append("0")
            sb.Append(stVal)
            If 4096 = sb.Length Then
                reVal.Add(sb.ToString)
                sb = New System.Text.StringBuilder
            End If
        Next
        If sb.Length > 0 Then
            reVal.Add(sb.ToString)

        End If
        Return reVal
    End Function


#Region "IOアクセス"
    ''' <summary>
    ''' Like every helper in this region, an exception here shows a message and ends the application
    ''' instead of returning a fallback value.
    ''' </summary>
    Private Function ファイルのサイズを取得(ByVal ファイルフルパス As String) As Long
        Try
            Dim F As System.IO.FileInfo
            F = My.Computer.FileSystem.GetFileInfo(ファイルフルパス)
            Return F.Length

        Catch ex As Exception
            MsgBox("ファイルのサイズを取得:" & ex.Message)
            強制終了()
        End Try

        Return 0
    End Function
    Private Function Isフォルダが存在(ByVal フォルダフルパス As String) As Boolean
        Try
            Return IO.Directory.Exists(フォルダフルパス)
        Catch ex As Exception
            MsgBox("Isフォルダが存在:" & ex.Message)
            強制終了()
        End Try

        Return False
    End Function
    ''' <summary>
    ''' A path with * or ? in its last segment is tested by listing matches in its folder; because
    ''' the listing always has a blank entry at index 0, an upper bound above 0 means at least one
    ''' match. Paths without a backslash fall through to a plain existence check.
    ''' </summary>
    Private Function Isファイルが存在(ByVal ファイルフルパス As String) As Boolean
        Dim path As String

        Try
            path = ""
            If 0 < InStrRev(ファイルフルパス, "\") Then
                Dim wk As String = ""
                wk = Mid(ファイルフルパス, 1, InStrRev(ファイルフルパス, "\") - 1)
                path = Mid(ファイルフルパス, InStrRev(ファイルフルパス, "\") + 1)
                If 0 < InStr(path, "*") OrElse 0 < InStr(path, "?") Then
                    Dim w() As String = ファイル名の全取得(wk, path)
                    If 0 < UBound(w) Then
                        Return True
                    Else
                        Return False
                    End If
                Else
                    Return IO.File.Exists(ファイルフルパス)
                End If

            End If


            Return IO.File.Exists(ファイルフルパス)


        Catch ex As Exception
            MsgBox("Isファイルが存在:" & ex.Message)
            強制終了()
        End Try

        Return False
    End Function
    Private Function ファイルを削除(ByVal ファイルフルパス As String) As Boolean
        Try

            IO.File.Delete(ファイルフルパス)
            Return True
        Catch ex As Exception
            MsgBox("ファイルを削除:" & ex.Message)
            強制終了()
        End Try

        Return False
    End Function
    Private Function ファイルを複写(ByVal ファイルフルパス_から As String, ByVal ファイルフルパス_へ As String) As Boolean
        Try

            ' Overwrites the target if it already exists.
            IO.File.Copy(ファイルフルパス_から, ファイルフルパス_へ, True)
            Return True
        Catch ex As Exception
            MsgBox("ファイルを複写:" & ex.Message)
            強制終了()
        End Try

        Return False
    End Function
    Private Function フォルダを作成(ByVal フォルダフルパス As String) As Boolean
        Try

            IO.Directory.CreateDirectory(フォルダフルパス)
            Return True
        Catch ex As Exception
            MsgBox("ファイルのサイズを取得:" & ex.Message)
            強制終了()
        End Try

        Return False
    End Function
    ''' <summary>
    ''' Returns a one-element array holding a blank when nothing matches; otherwise it returns the
    ''' matches shifted up by one with a blank at index 0, so three files give an array of four.
    ''' Callers must skip the blank entries.
    ''' </summary>
    Private Function ファイル名の全取得(ByVal フォルダフルパス As String, Optional ByVal ワイルドカード As String = "*.*") As String()

        Dim dmy(0) As String
        dmy(0) = ""
        Dim result() As String = dmy

        Try
            Dim files As String() = IO.Directory.GetFiles(フォルダフルパス, ワイルドカード)
            If UBound(files) < 0 Then Return result
            ReDim result(UBound(files) + 1)
            result(0) = ""
            For i As Integer = 0 To UBound(files)
                result(i + 1) = files(i)
            Next
        Catch ex As Exception
            MsgBox("ファイル名の全取得:" & ex.Message)
            強制終了()
        End Try

        Return result
    End Function

#End Region

    ''' <summary>
    ''' CertOffice.exeを実行する
    ''' </summary>
    ''' <param name="i事業所番号">事業所番号</param>
    ''' <param name="iクラウドID">クラウドID</param>
    ''' <returns>CertOffice.exeから返ってきた文字列</returns>
    ''' <remarks></remarks>
    Public Function ExecFCCert(ByVal i事業所番号 As String, ByVal iクラウドID As String) As String
        ' Runs the second resident executable with the fcc command and two quoted arguments, and
        ' reads its whole standard output before disposing the process.
        Dim psi As New ProcessStartInfo
        psi.FileName = Web常駐ソフト名2
        psi.CreateNoWindow = True
        psi.UseShellExecute = False
        psi.RedirectStandardOutput = True   '標準出力もします
        psi.Arguments = "fcc """ & i事業所番号 & """ """ & iクラウドID & """"

        'アプリケーションを起動する
        Dim p As Process = Process.Start(psi)

        '結果を受け取る
        Dim result As String = p.StandardOutput.ReadToEnd()
        p.Dispose()

        ' Collapses a CR followed by CRLF into a single LF before trimming surrounding whitespace.
        result = result.Replace(vbCr & vbCrLf, vbLf)

        '終了
        Return result.Trim
    End Function

    ''' <summary>
    ''' Shows a notice and puts a shortcut into the current user's startup folder, named after the
    ''' first resident executable and the database name. It then starts that executable hidden
    ''' without waiting.
    ''' </summary>
    Public Sub スタートアップ登録_FCTool()
        Dim s1 As String
        Dim sExeName As String = "FCTool(" & PropRes.SQL_DbName & ")"
        Dim s2 As String = "ファーストケアオプション機能です"

        s1 = "「" & sExeName & "」をスタートアップに登録します。" & vbCrLf & vbCrLf & "※「ファーストケアクラウドのサービス」をご利用になるには" & vbCrLf & "スタートアップに登録を行う必要があります。"
        MsgBox(s1, MsgBoxStyle.Information)
        ショートカット作成(Environment.GetFolderPath(Environment.SpecialFolder.Startup), 実行時のEXEパス, sExeName, Web常駐ソフト名1, s2)

        fc.aシステム関係.プログラムの起動(実行時のEXEパスを追加した完全パスを作成(Web常駐ソフト名1), False, AppWinStyle.Hide)
    End Sub

    ''' <summary>
    ''' ショートカットの作成
    ''' </summary>
    ''' <param name="作成先フォルダ">作成先のフォルダ</param>
    ''' <param name="作成元フォルダ">アイコン参照先のEXEファイルのあるフォルダ</param>
    ''' <param name="ショートカットファイル名">作成するショートカットファイル名</param>
    ''' <param name="作成元ファイル名">アイコン参照先のEXEファイル名</param>
    ''' <param name="コメント">コメント</param>
    ''' <remarks></remarks>
    Public Sub ショートカット作成(ByVal 作成先フォルダ As String, ByVal 作成元フォルダ As String, ByVal ショートカットファイル名 As String, ByVal 作成元ファイル名 As String, ByVal コメント As String)
        ' The shortcut is built through the WScript.Shell COM object by late binding; each
        ' property is set by name, and Save writes the .lnk file.
        Dim sShortcutPath As String = 作成先フォルダ & "\" & ショートカットファイル名 & ".lnk"
        Dim sExePath As String = 作成元フォルダ & "\" & 作成元ファイル名

        Dim objWshShell As Object
        Dim objType1 As Type
        Dim objShortcut As Object
        Dim objType2 As Type

        objType1 = Type.GetTypeFromProgID("WScript.Shell")
        objWshShell = Activator.CreateInstance(objType1)

        ' CreateShortcut returns a shortcut object for the path, but nothing is written to disk
        ' until Save is invoked.
        objShortcut = objType1.InvokeMember("CreateShortcut", _
        Reflection.BindingFlags.InvokeMethod, Nothing, objWshShell, New Object() {sShortcutPath})

        ' InvokeMember dispatches by name on the target object passed in, so the shell object's
        ' type is used to set properties on the shortcut object.
        objType2 = objWshShell.GetType()


        '実行するファイル名
        objType2.InvokeMember("TargetPath", Reflection.BindingFlags.SetProperty, Nothing, objShortcut, New Object() {sExePath})
        'コメント
        objType2.InvokeMember("Description", Reflection.BindingFlags.SetProperty, Nothing, objShortcut, New Object() {コメント})


        'アイコンのパスとインデックス
        objType2.InvokeMember("IconLocation", Reflection.BindingFlags.SetProperty, Nothing, objShortcut, New Object() {sExePath & ", 0"})


        '実行するディレクトリ
        objType2.InvokeMember("WorkingDirectory", Reflection.BindingFlags.SetProperty, Nothing, objShortcut, New Object() {作成元フォルダ})


        'ファイルに保存する。
        objType2.InvokeMember("Save", Reflection.BindingFlags.InvokeMethod, Nothing, objShortcut, Nothing)
    End Sub


    ''' <summary>
    ''' スタートアップからの削除
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub スタートアップ削除_FCTool()


        ' Any exception other than a denied shortcut delete is logged and stops the rest of the
        ' cleanup.
        Try

            'プロセス停止
            For Each p As Process In Process.GetProcessesByName("FCTool")
                'PATHの取得
                Dim exePath = GetMainModuleFilePath(p, 1024)
                ' Processes whose image path cannot be read are skipped and left running.
                If exePath Is Nothing Then Continue For
                p.Kill()
                PropLog.WriteTextLog("あずけてねっとのプロセスを停止しました。" & exePath)

            Next

            '共通スタートアップディレクトリのパスを取得
            Dim startupDirs As New List(Of String)
            ' Candidate folders are the all-users startup folder plus one per profile listed in
            ' the registry, so shortcuts belonging to other users are removed too.
            startupDirs.Add(System.IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonStartMenu), "Programs\StartUp"))

            '各ユーザープロファイルのユーザースタートアップディレクトリのパスを取得
            Using regHKLM As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows NT\CurrentVersion\ProfileList")

            For Each stSubKeyName As String In regHKLM.GetSubKeyNames

                Dim profileDir As String
                Using reg As Microsoft.Win32.RegistryKey = regHKLM.OpenSubKey(stSubKeyName)
                    profileDir = DirectCast(reg.GetValue("ProfileImagePath"), String)
                End Using

                ' Profiles without an image path are ignored, and folders that do not exist are
                ' skipped below.
                If String.IsNullOrEmpty(profileDir) Then
                    Continue For
                End If


                Dim startupDir As String = System.IO.Path.Combine(profileDir, "AppData\Roaming\Microsoft\Windows\Start Menu\Programs\Startup")
                startupDirs.Add(startupDir)

            Next
            End Using

            'スタートアップディレクトリにあるショートカットファイルのパスを取得する
            For Each startupDir As String In startupDirs
                If Not System.IO.Directory.Exists(startupDir) Then
                    Continue For
                End If
                ' Matches by file name pattern only; the shortcut's target is not inspected.
                For Each shortcutPath As String In System.IO.Directory.EnumerateFiles(startupDir, "FCTool*.lnk")
                    'ショートカットが指しているファイル名(プログラムのパス)を調べる

                    Try
                        System.IO.File.Delete(shortcutPath)
                        PropLog.WriteTextLog("あずけてねっとのショートカットを削除しました。" & shortcutPath)
                    Catch ex As UnauthorizedAccessException
                        Dim sb As New System.Text.StringBuilder
                        sb.AppendLine("あずけてねっとのショートカットを削除できませんでした。")
                        sb.AppendLine()
                        sb.AppendLine(shortcutPath)

                        MsgBox(sb.ToString)
                    End Try


                Next
            Next
        Catch ex As Exception
            PropLog.WriteTextLog(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Returns the full image path of the process, or Nothing when the query fails or the process
    ''' handle cannot be obtained.
    ''' </summary>
    Private Function GetMainModuleFilePath(ByVal targetProcess As Process, Optional ByVal buffer As Integer = 1024) As String
        Dim fileNameBuilder As New System.Text.StringBuilder(buffer)
        ' The size is passed in and out: it gives the buffer size in characters and receives the
        ' length written.
        Dim bufferLength As UInt32 = CUInt(fileNameBuilder.Capacity + 1)
        Try
            Return If(QueryFullProcessImageName(targetProcess.Handle, 0UI, fileNameBuilder, bufferLength), fileNameBuilder.ToString(), Nothing)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Flag 0 asks for the path in Win32 format.
    ''' </summary>
    <DllImport("Kernel32.dll")>
    Private Function QueryFullProcessImageName(<[In]()> ByVal hProcess As IntPtr, _
    <[In]()> ByVal dwFlags As UInt32, _
    <Out()> ByVal lpExeName As System.Text.StringBuilder, _
    <[In](), Out()> ByRef lpdwSize As UInt32) As Boolean
    End Function

End Module
