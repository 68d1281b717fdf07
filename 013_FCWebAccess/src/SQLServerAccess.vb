' Reads and writes a SQL Server database for a care-records program. It exports changed rows of
' the user, staff, progress-record, binary-data and selection-history tables as one quoted CSV
' record per file, and it writes imported CSV rows back by inserting or updating them on 更新キー. The
' constructor first reads the server settings from an INI file, optionally checks that the server
' can be reached, and then chooses the progress-record table. Every query runs on one connection
' that the Cn property opens on first use, and Dispose closes it. The class also reads the service
' flags and management data, and it detects and unpacks an update package for the resident program
' that is stored in the database.
Option Strict Off
Option Explicit On

Imports System.IO
Imports FCLib.FileAccess
Imports FCLib
Imports FcBackup.WebBackup

''' <summary>
''' Implements IDisposable only to close the shared connection held in mCn, so callers should wrap
''' an instance in Using or call Dispose when they are done with it.
''' </summary>
Public Class SQLServerAccess
    Implements IDisposable
    ''' <summary>
    ''' Table names are public, writable fields and are concatenated directly into SQL text, so
    ''' changing one redirects every query that uses it.
    ''' </summary>
    Public TBL_KANRI As String = "K_管理情報" ' V2.1 追加
    Public TBL_TEISU As String = "M_初期値情報"
    Public TBL_RIYOSYA As String = "M_利用者_個人"
    Public TBL_SYOKUIN As String = "M_登録情報_職員"
    Public TBL_BINARY As String = "T_バイナリ" '2.1.4.0
    Public TBL_BINARY_FS As String = "T_バイナリ_FS"
    ''' <summary>
    ''' The constructor always overwrites this starting value according to fc.Is居宅版, so
    ''' GetAndMakeFiles_KeikaKiroku and the join condition it builds read whichever table New
    ''' selected.
    ''' </summary>
    Public TBL_KEIKA As String = "T_サービス計画_介護支援経過"
    Public TBL_UPLOAD As String = "K_アップロード_常駐ソフト" ' V2.1 追加
    Public TBL_UPLOAD_FS As String = "K_アップロード_常駐ソフト_FS" ' V2.1 追加

    Public TBL_HISTORY As String = "M_履歴"
    Public TBL_SELECTION As String = "M_記録設定_選択項目"

    ' 項目名称の移管用定数
    Private Const NAME_BUNRUI_OLD As String = "支援経過（分類）"
    ''' <summary>
    ''' Item names are converted in both directions: the history export maps the new names to the
    ''' old ones through convertNewName2Old, and the history import maps the old names back through
    ''' convertOldName2New.
    ''' </summary>
    Private Const NAME_BASYO_OLD As String = "支援経過（場所）"
    Private Const NAME_BUNRUI_NEW As String = "経過記録_分類"
    Private Const NAME_BASYO_NEW As String = "経過記録_場所"

    Private Const INIfile As String = "FirstCare.ini"

    ''' <summary>
    ''' Serves two purposes: it is the base name of the package file written to the current
    ''' directory, and it is the name of the extraction folder created under the application
    ''' directory.
    ''' </summary>
    Private Const UPDATE_EXPANTION As String = "Web_Download" '2.4.0.0 

    ''' <summary>
    ''' Each export method names its files with one of these extensions and adds 更新キー plus the same
    ''' extension to the caller's key list. The import methods test 更新キー &amp; 拡張子 against their key
    ''' lists, so the strings on both sides must be identical.
    ''' </summary>
    Public Const EXT_BINARY As String = ".bif"
    Public Const EXT_KEIKA As String = ".kif"
    Public Const EXT_SYOKUIN As String = ".sif"
    Public Const EXT_RIYOSYA As String = ".cif"
    Public Const EXT_HISTORY As String = ".hif"

    ''' <summary>
    ''' ReadINIFile replaces the server, instance and database defaults. isNetwork接続OK can later
    ''' rewrite the server name to the upper-cased computer name, and the connection string then
    ''' uses that name.
    ''' </summary>
    Private SQLServer_ServerName As String = "(local)"
    Private SQLServer_Instance As String = "FIRSTCAREV6"
    Private SQLServer_DatabaseName As String = "FIRSTCAREV7"
    Private SQLServer_UserID As String = "sa"
    Private SQLServer_Password As String = "<DB_PASSWORD>"
    ''' <summary>
    ''' The connection is created and opened lazily by Cn and shared by every command in the class.
    ''' No Multiple Active Result Sets option is set in the connection string, so only one reader
    ''' can be open at a time; each method closes its reader before the next query runs on Cn.
    ''' </summary>
    Private mCn As SqlClient.SqlConnection = Nothing
    ''' <summary>
    ''' In this class the flag is only ever set to True, both in New and in Cn, just before the
    ''' exception is rethrown, so it records that some connection step has failed at least once.
    ''' </summary>
    Public isDB接続エラー As Boolean

    Const WAIT_TIMEOUT = 258

    ''' <summary>
    ''' Reads the INI settings, runs an optional reachability check, looks up the edition from the
    ''' licence number, and picks TBL_KEIKA. Any exception sets isDB接続エラー and is rethrown, so a
    ''' failed check makes the constructor itself fail. Passing サーバ稼働チェック = False skips the network
    ''' and service check.
    ''' </summary>
    Sub New(Optional サーバ稼働チェック As Boolean = True, Optional Isエディション判定 As Boolean = False)

        Dim 認証番号 As String
        Dim エディション As String
        Dim 導入モジュール() As Boolean

        Try

            ' This must run before isNetwork接続OK, because the check reads SQLServer_ServerName and
            ' SQLServer_Instance as they were loaded here.
            ReadINIFile()

            If サーバ稼働チェック Then
                If Not isNetwork接続OK() Then
                    isDB接続エラー = True
                    Throw New Exception("SQL Serverが稼働していません。")
                End If
            End If


            認証番号 = PropDB.FC_認証番号

            エディション = m認証.Getエディション名(認証番号, 導入モジュール)
            ' When fc.Is居宅版 is true the service-plan progress table is used, otherwise T_経過記録; the
            ' progress-record export and its join both depend on this choice.
            If fc.Is居宅版 Then
                TBL_KEIKA = "T_サービス計画_介護支援経過"
            Else
                TBL_KEIKA = "T_経過記録"
            End If

        Catch ex As Exception
            ' The flag is set before the rethrow so that a caller holding a reference to a
            ' half-built object can still see that the connection step failed.
            isDB接続エラー = True
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' The first access builds the connection string from the current fields, clears the connection
    ''' pools and opens the connection. Later accesses return the same object without checking its
    ''' state, so settings changed after the first access have no effect on it.
    ''' </summary>
    Public ReadOnly Property Cn() As SqlClient.SqlConnection
        Get
            Dim db接続文字列 As String
            Try
                If mCn Is Nothing Then
                    mCn = New SqlClient.SqlConnection
                    db接続文字列 = Getdb接続文字列()
                    ' ClearAllPools empties every SqlClient pool in the process, so the Open below
                    ' always creates a new physical connection instead of reusing a pooled one.
                    SqlClient.SqlConnection.ClearAllPools()
                    mCn.ConnectionString = db接続文字列
                    mCn.Open()
                End If

                Return mCn
            Catch ex As Exception
                isDB接続エラー = True
                Throw ex
            End Try

        End Get
    End Property

    ''' <summary>
    ''' Loads the server name (key ds), the instance and the database from section MSEE of the INI
    ''' file in the application directory. The user ID and the password are not read from the file.
    ''' The function always returns True.
    ''' </summary>
    Public Function ReadINIFile() As Boolean
        Dim strINIPATH As String
        Dim strFormerINIPATH As String
        Dim strCurPath As String

        ReadINIFile = True
        strCurPath = My.Application.Info.DirectoryPath
        ' Adds a trailing backslash so that the INI file name can be appended directly, whatever
        ' form DirectoryPath returns.
        If Not strCurPath.EndsWith("\") Then strCurPath = strCurPath & "\"
        strINIPATH = strCurPath & INIfile

        Dim strBufA As New System.Text.StringBuilder
        strBufA.Capacity = 256

        ' An empty ds value is mapped to "(local)" here, and isNetwork接続OK later resolves that
        ' value to the computer name.
        SQLServer_ServerName = GetIni("MSEE", "ds", "(local)", strINIPATH)
        If SQLServer_ServerName = "" Then SQLServer_ServerName = "(local)"
        SQLServer_Instance = GetIni("MSEE", "instance", "", strINIPATH)
        SQLServer_DatabaseName = GetIni("MSEE", "db", "", strINIPATH)

    End Function

    ''' <summary>
    ''' Returns 事業所番号 from the first row that K_管理情報 returns, or "" when that value is NULL.
    ''' ExecuteScalar runs once for the NULL test and a second time to read the value. The table is
    ''' expected to hold at least one row.
    ''' </summary>
    Public Function GetJigyoshoNum() As String
        Dim cmd As SqlClient.SqlCommand
        GetJigyoshoNum = ""
        cmd = Cn.CreateCommand

        cmd.CommandText = "SELECT 事業所番号 FROM " & TBL_KANRI
        If IsDBNull(cmd.ExecuteScalar) Then
            GetJigyoshoNum = ""
        Else
            GetJigyoshoNum = cmd.ExecuteScalar.ToString
        End If
        cmd.Dispose()
    End Function

    ''' <summary>
    ''' Same pattern as GetJigyoshoNum, applied to the クラウドID column of K_管理情報: NULL becomes "", and
    ''' any other value is returned as text.
    ''' </summary>
    Public Function GetCloudId() As String
        Dim cmd As SqlClient.SqlCommand
        GetCloudId = ""
        cmd = Cn.CreateCommand

        cmd.CommandText = "SELECT クラウドID FROM " & TBL_KANRI
        If IsDBNull(cmd.ExecuteScalar) Then
            GetCloudId = ""
        Else
            GetCloudId = cmd.ExecuteScalar.ToString
        End If
        cmd.Dispose()
    End Function

    ' V2.1 追加　K_管理情報:更新キー取得
    Public Function Get管理情報更新キー() As String
        ' Reads 更新キー of K_管理情報 in the same way as GetJigyoshoNum, running the scalar query twice
        ' and mapping NULL to "".
        Dim cmd As SqlClient.SqlCommand
        Get管理情報更新キー = ""
        cmd = Cn.CreateCommand

        cmd.CommandText = "SELECT 更新キー FROM " & TBL_KANRI
        If IsDBNull(cmd.ExecuteScalar) Then
            Get管理情報更新キー = ""
        Else
            Get管理情報更新キー = cmd.ExecuteScalar.ToString
        End If
        cmd.Dispose()
    End Function

    ' V2.1 追加　M_初期値情報:Web認証フラグ
    Function SetServiceFlags(ByVal flg_userinfoservice As String, ByVal flg_processservice As String, ByVal flg_autobkup As String) As Boolean
        ' VB's And evaluates both sides, which is harmless here; the test is true only when the
        ' value is neither "1" nor "0", for example "" or "2".
        If ("1" <> flg_userinfoservice And "0" <> flg_userinfoservice) Then Return False
        If ("1" <> flg_processservice And "0" <> flg_processservice) Then Return False
        If ("1" <> flg_autobkup And "0" <> flg_autobkup) Then Return False

        Dim sqlCmd As SqlClient.SqlCommand
        sqlCmd = New SqlClient.SqlCommand
        sqlCmd.Connection = Cn
        sqlCmd.CommandText = "UPDATE " & TBL_TEISU & " set [レコード更新情報] = '" & Now & "', 利用者状況提供サービスフラグ = '" & flg_userinfoservice & "', 経過記録提供サービスフラグ = '" & flg_processservice & "', 自動WEBバックアップサービスフラグ = '" & flg_autobkup & "', 更新ユーザー情報 = '" & "Web FCWebAccess" & "' " ' V2.2
        sqlCmd.ExecuteNonQuery()
        sqlCmd.Dispose()
        Return True
    End Function


    ' V2.1 追加　M_初期値情報:Web認証フラグ
    Function GetServiceFlags(ByRef flg_userinfoservice As String, ByRef flg_processservice As String, ByRef flg_autobkup As String) As Boolean
        Dim sqlCmd As SqlClient.SqlCommand
        Dim sqlReader As SqlClient.SqlDataReader

        Dim isAllRightAll As Boolean
        Dim jouken As String
        Dim intOk As Integer = 0

        isAllRightAll = True

        sqlCmd = Cn.CreateCommand
        sqlCmd.CommandText = "SELECT 利用者状況提供サービスフラグ, 経過記録提供サービスフラグ,自動WEBバックアップサービスフラグ FROM " & TBL_TEISU

        sqlReader = sqlCmd.ExecuteReader()
        ' Disposing the command does not close the reader, which stays readable through the loop
        ' and is closed at the end of the method.
        sqlCmd.Dispose()
        While sqlReader.Read()
            ' Only text exactly equal to "1" yields "1". NULL, "0", "2" or any other text all
            ' yield "0"; the same rule applies to the other two flags.
            If IsDBNull(sqlReader("利用者状況提供サービスフラグ")) Then
                flg_userinfoservice = "0"
            ElseIf "1" = sqlReader("利用者状況提供サービスフラグ").ToString Then
                flg_userinfoservice = "1"
            Else
                flg_userinfoservice = "0"
            End If

            If IsDBNull(sqlReader("経過記録提供サービスフラグ")) Then
                flg_processservice = "0"
            ElseIf "1" = sqlReader("経過記録提供サービスフラグ").ToString Then
                flg_processservice = "1"
            Else
                flg_processservice = "0"
            End If

            If IsDBNull(sqlReader("自動WEBバックアップサービスフラグ")) Then
                flg_autobkup = "0"
            ElseIf "1" = sqlReader("自動WEBバックアップサービスフラグ").ToString Then
                flg_autobkup = "1"
            Else
                flg_autobkup = "0"
            End If
        End While

        sqlReader.Close()
        Return isAllRightAll
    End Function

    ''' <summary>
    ''' Builds a SQL-authentication string in the form data source=server\instance;Initial
    ''' Catalog=db;user id=...;password=...; For example, server PC1, instance INST and database DB
    ''' give data source=PC1\INST;Initial Catalog=DB;... The backslash is always present, even when
    ''' the instance is empty.
    ''' </summary>
    Function Getdb接続文字列(Optional isLog As Boolean = True) As String

        Getdb接続文字列 = ""
        Dim 基本データベース As String = "data source={0}\{1};Initial Catalog={2};user id={3};password={4};"
        Getdb接続文字列 = String.Format(基本データベース, SQLServer_ServerName, SQLServer_Instance, SQLServer_DatabaseName, SQLServer_UserID, SQLServer_Password)

    End Function

    ''' <summary>
    ''' Exports rows of the binary table changed after luDate, writing one file per row and adding
    ''' 更新キー + ".bif" to 更新キーリスト. sending selects the key prefix and the file prefix: 1 gives 利用者_
    ''' and u, 2 gives 支援経過_ and k, 3 gives 職員_ and s. Any other value leaves CommandText empty, so
    ''' ExecuteReader throws. The result is True unless an exception escapes.
    ''' </summary>
    Public Function GetAndMakeFiles_BinaryData(ByVal sending As Integer, ByVal luDate As String, Optional ByRef 更新キーリスト As List(Of String) = Nothing) As Boolean
        If 更新キーリスト Is Nothing Then 更新キーリスト = New List(Of String)

        Dim db接続文字列 As String
        Dim cnSQL As SqlClient.SqlConnection
        Dim cmd As SqlClient.SqlCommand
        Dim drs As SqlClient.SqlDataReader
        Dim volume As Integer
        Dim csvData As String = String.Empty
        Dim strFileName As String = String.Empty

        Const COMMA = ","
        Const DM_ = """"

        GetAndMakeFiles_BinaryData = True
        volume = 0

        ' After the FILESTREAM migration the _FS table is read and its データ column is converted
        ' from bytes to text. Otherwise the データ column of the old table is written with ToString.
        Dim Is整理移行実施済み As Boolean = IsMigratedToFilestream()

        Dim バイナリテーブル = If(Is整理移行実施済み, TBL_BINARY_FS, TBL_BINARY)

        db接続文字列 = Getdb接続文字列()
        cmd = Cn.CreateCommand

        Dim レコード削除情報 As String = ""
        ' A luDate that starts with "1" drops deleted rows. Any other value keeps deleted rows but
        ' drops rows whose 更新ユーザー情報 starts with FCC-. For example, "1..." adds the Is Null test,
        ' and "2..." adds the NOT LIKE 'FCC-%' test.
        If luDate Like "1*" Then
            レコード削除情報 = " AND [レコード削除情報] Is Null"
        Else
            レコード削除情報 = " AND (NOT [更新ユーザー情報] LIKE 'FCC-%' )"
        End If

        Select Case (sending)
            Case 1
                ' [_] escapes the underscore, which LIKE otherwise treats as a one-character
                ' wildcard, so the prefix 利用者_ is matched literally.
                cmd.CommandText = "SELECT * FROM " & バイナリテーブル & " Where キー LIKE '利用者[_]%'" & レコード削除情報 & " And [レコード更新情報] > @luDate"
            Case 2
                cmd.CommandText = "SELECT * FROM " & バイナリテーブル & " Where キー LIKE '支援経過[_]%'" & レコード削除情報 & " And [レコード更新情報] > @luDate"
            Case 3
                cmd.CommandText = "SELECT * FROM " & バイナリテーブル & " Where キー LIKE '職員[_]%'" & レコード削除情報 & " And [レコード更新情報] > @luDate"

        End Select
        ' luDate is passed as a parameter, not concatenated, so its text is compared with レコード更新情報
        ' by the server's own type rules.
        cmd.Parameters.AddWithValue("@luDate", luDate)

        Dim KeyWord As String

        drs = cmd.ExecuteReader
        cmd.Dispose()
        Do While drs.Read

            ' volume counts the rows written so far, starting at 1, and supplies the sequence
            ' number in the file name.
            volume = volume + 1
            更新キーリスト.Add(drs("更新キー").ToString & EXT_BINARY)
            KeyWord = String.Empty

            ' Fields are written as double-quoted values in this order: 削除情報, 更新情報, 更新キー, ファイル名,
            ' 更新ユーザー情報, 作成情報, キー, データ. The import pairs values with TableSchema columns by
            ' position, so this order matters to whatever reads the files back in.
            csvData = csvData & DM_ & drs("レコード削除情報").ToString & DM_ & COMMA
            csvData = csvData & DM_ & drs("レコード更新情報").ToString & DM_ & COMMA
            csvData = csvData & DM_ & drs("更新キー").ToString & DM_ & COMMA
            csvData = csvData & DM_ & drs("ファイル名").ToString & DM_ & COMMA
            csvData = csvData & DM_ & drs("更新ユーザー情報").ToString & DM_ & COMMA
            csvData = csvData & DM_ & drs("レコード作成情報").ToString & DM_ & COMMA
            csvData = csvData & DM_ & drs("キー").ToString & DM_ & COMMA

            If Is整理移行実施済み Then
                csvData = csvData & DM_ & GetBinaryDataAsFcString(drs) & DM_
            Else
                csvData = csvData & DM_ & drs("データ").ToString & DM_
            End If

            Select Case (sending)
                Case 1
                    ' D6 pads the counter to six digits, so the 12th row becomes u000012.bif.
                    ' Numbering restarts at 1 on every call, and FileSave overwrites an existing
                    ' file of the same name.
                    strFileName = "u" & volume.ToString("D6") & EXT_BINARY
                Case 2
                    strFileName = "k" & volume.ToString("D6") & EXT_BINARY
                Case 3
                    strFileName = "s" & volume.ToString("D6") & EXT_BINARY
            End Select
            ' csvData is cleared after each save, so every file holds exactly one record with no
            ' trailing newline.
            FileSave(strFileName, csvData)
            csvData = String.Empty
            strFileName = String.Empty
        Loop
        drs.Close()

        Return GetAndMakeFiles_BinaryData

    End Function

    ''' <summary>
    ''' Reads the データ column of the current row as bytes and converts them with
    ''' mAdo.ConvertBytesToString. A NULL value becomes "". The import side decodes Byte() columns
    ''' with mAdo.ConvertStringToBytes.
    ''' </summary>
    Private Shared Function GetBinaryDataAsFcString(reader As SqlClient.SqlDataReader) As String
        Dim dataIndex = reader.GetOrdinal("データ")
        If reader.IsDBNull(dataIndex) Then Return ""
        Return mAdo.ConvertBytesToString(reader.GetSqlBytes(dataIndex).Value)
    End Function

    ''' <summary>
    ''' Exports selection-item rows whose 項目名 is one of the two new progress-record names and that
    ''' changed after luDate, writing one six-digit numbered .hif file per row. Unlike the other
    ''' exports, it never filters on FCC- users; a luDate starting with "1" only adds the filter on
    ''' deleted rows.
    ''' </summary>
    Public Function GetAndMakeFiles_history(ByVal luDate As String, Optional ByRef 更新キーリスト As List(Of String) = Nothing) As Boolean
        If 更新キーリスト Is Nothing Then 更新キーリスト = New List(Of String)

        Dim db接続文字列 As String
        Dim cnSQL As SqlClient.SqlConnection
        Dim cmd As SqlClient.SqlCommand
        Dim drs As SqlClient.SqlDataReader
        Dim volume As Integer
        Dim csvData As String = String.Empty
        Dim strFileName As String = String.Empty
        Const COMMA = ","
        Const DM_ = """"

        GetAndMakeFiles_history = True
        volume = 0

        db接続文字列 = Getdb接続文字列()
        cmd = Cn.CreateCommand
        Dim 履歴情報 As String = ""
        If luDate Like "1*" Then
            履歴情報 = " AND [レコード削除情報] Is Null"
        End If
        ' 2015.04.17 経過記録_分類、経過記録_場所は履歴情報を除外
        cmd.CommandText = "SELECT * FROM " & TBL_SELECTION & " WHERE 項目名 IN ('経過記録_分類','経過記録_場所') " & 履歴情報 & " And [レコード更新情報] > @luDate"
        ' The same luDate text is used for every export, so the "1*" rule and the comparison with
        ' レコード更新情報 behave the same way in each of them.
        cmd.Parameters.AddWithValue("@luDate", luDate)

        Dim KeyWord As String
        drs = cmd.ExecuteReader
        cmd.Dispose()
        Do While drs.Read

            KeyWord = String.Empty
            volume = volume + 1
            更新キーリスト.Add(drs("更新キー").ToString & EXT_HISTORY)

            ' Field order: 削除情報, 更新情報, 更新キー, 項目名 written under its old name, 登録Seq番号, 値, 更新ユーザー情報,
            ' 作成情報. The file names carry no prefix, for example 000001.hif.
            csvData = csvData & DM_ & drs("レコード削除情報").ToString & DM_ & COMMA
            csvData = csvData & DM_ & drs("レコード更新情報").ToString & DM_ & COMMA
            csvData = csvData & DM_ & drs("更新キー").ToString & DM_ & COMMA
            '20181119 V3.1.1 Web閲覧の履歴処理対応
            csvData = csvData & DM_ & convertNewName2Old(drs("項目名").ToString) & DM_ & COMMA
            csvData = csvData & DM_ & drs("登録Seq番号").ToString & DM_ & COMMA
            csvData = csvData & DM_ & drs("値").ToString & DM_ & COMMA
            csvData = csvData & DM_ & drs("更新ユーザー情報").ToString & DM_ & COMMA
            csvData = csvData & DM_ & drs("レコード作成情報").ToString & DM_

            strFileName = volume.ToString("D6") & EXT_HISTORY
            FileSave(strFileName, csvData)
            csvData = String.Empty
            strFileName = String.Empty
        Loop
        drs.Close()

        Return GetAndMakeFiles_history

    End Function

    ''' <summary>
    ''' Exact-match mapping: 経過記録_分類 becomes 支援経過（分類）, 経過記録_場所 becomes 支援経過（場所）, and every other
    ''' name is returned unchanged.
    ''' </summary>
    Private Function convertNewName2Old(NewName As String) As String
        If NewName = NAME_BUNRUI_NEW Then
            Return NAME_BUNRUI_OLD
        End If
        If NewName = NAME_BASYO_NEW Then
            Return NAME_BASYO_OLD
        End If
        Return NewName
    End Function

    ''' <summary>
    ''' Exports progress records changed after luDate, joined to the staff table for the reporter's
    ''' name, with one .kif file per row. When isFull is False, only rows with 情報公開 = '1' are
    ''' included. The function returns True unless an exception escapes.
    ''' </summary>
    Public Function GetAndMakeFiles_KeikaKiroku(ByVal isFull As Boolean, ByVal luDate As String, Optional ByRef 更新キーリスト As List(Of String) = Nothing) As Boolean
        If 更新キーリスト Is Nothing Then 更新キーリスト = New List(Of String)

        Dim db接続文字列 As String
        Dim cnSQL As SqlClient.SqlConnection
        Dim cmd As SqlClient.SqlCommand
        Dim drs As SqlClient.SqlDataReader
        Dim volume As Integer
        Dim csvData As String = String.Empty
        Dim strFileName As String = String.Empty
        Const COMMA = ","
        Const DM_ = """"

        GetAndMakeFiles_KeikaKiroku = True
        volume = 0


        cmd = Cn.CreateCommand
        Dim レコード削除情報 As String = ""
        ' The staff deletion test sits in WHERE after a LEFT JOIN. A record with no matching staff
        ' row has NULL staff columns and still passes, while a record whose staff row is marked
        ' deleted is excluded.
        Dim レコード削除情報K As String = " AND " & TBL_SYOKUIN & ".[レコード削除情報] Is Null"


        If luDate Like "1*" Then
            レコード削除情報 = " AND " & TBL_KEIKA & ".[レコード削除情報] Is Null" & レコード削除情報K
        Else
            レコード削除情報 = " AND (NOT " & TBL_KEIKA & ".[更新ユーザー情報] LIKE 'FCC-%' )" & レコード削除情報K
        End If

        If isFull Then
            ' SELECT * over the join returns both tables' columns, and names they share, such as
            ' レコード削除情報 or 更新キー, resolve in drs(name) to the first such column, which comes from
            ' TBL_KEIKA.
            cmd.CommandText = "SELECT * FROM " & TBL_KEIKA & " LEFT JOIN " & TBL_SYOKUIN & " On " & TBL_KEIKA & ".[報告者] = " & TBL_SYOKUIN & ".[職員コード]" & " Where " & TBL_KEIKA & ".[レコード更新情報] > @luDate" & レコード削除情報
        Else
            cmd.CommandText = "SELECT * FROM " & TBL_KEIKA & " LEFT JOIN " & TBL_SYOKUIN & " On " & TBL_KEIKA & ".[報告者] = " & TBL_SYOKUIN & ".[職員コード]" & " Where " & TBL_KEIKA & ".[レコード更新情報] > @luDate" & レコード削除情報 & " AND " & TBL_KEIKA & ".[情報公開] = '1'"
        End If
        cmd.Parameters.AddWithValue("@luDate", luDate)


        drs = cmd.ExecuteReader
        cmd.Dispose()
        Do While drs.Read

            volume = volume + 1
            strFileName = String.Empty
            更新キーリスト.Add(drs("更新キー").ToString & EXT_KEIKA)

            ' The file holds 26 quoted fields. The reporter's family name and given name are
            ' joined with one space, so a record with no staff match yields a single space in both
            ' name fields.
            csvData = csvData & DM_ & drs("レコード削除情報").ToString & DM_ & COMMA
            csvData = csvData & DM_ & drs("更新ユーザー情報").ToString & DM_ & COMMA
            csvData = csvData & DM_ & drs("更新キー").ToString & DM_ & COMMA
            csvData = csvData & DM_ & drs("設定画面ID").ToString & DM_ & COMMA
            csvData = csvData & DM_ & drs("サービス名称").ToString & DM_ & COMMA
            csvData = csvData & DM_ & drs("Seq番号").ToString & DM_ & COMMA
            csvData = csvData & DM_ & drs("姓名").ToString & DM_ & COMMA
            csvData = csvData & DM_ & drs("FK_利用者").ToString & DM_ & COMMA
            csvData = csvData & DM_ & drs("年月日").ToString & DM_ & COMMA
            csvData = csvData & DM_ & drs("時刻").ToString & DM_ & COMMA
            csvData = csvData & DM_ & drs("強調印字オプション").ToString & DM_ & COMMA
            csvData = csvData & DM_ & drs("印刷オプション").ToString & DM_ & COMMA
            csvData = csvData & DM_ & drs("場所").ToString & DM_ & COMMA
            csvData = csvData & DM_ & drs("分類").ToString & DM_ & COMMA
            csvData = csvData & DM_ & drs("報告者").ToString & DM_ & COMMA
            csvData = csvData & DM_ & drs("職員名称_姓").ToString & " " & drs("職員名称_名").ToString & DM_ & COMMA
            csvData = csvData & DM_ & drs("職員名称_姓F").ToString & " " & drs("職員名称_名F").ToString & DM_ & COMMA
            csvData = csvData & DM_ & drs("支援経過内容").ToString & DM_ & COMMA
            csvData = csvData & DM_ & drs("Is入所").ToString & DM_ & COMMA
            csvData = csvData & DM_ & drs("Is短期").ToString & DM_ & COMMA
            csvData = csvData & DM_ & drs("Is通所").ToString & DM_ & COMMA

            csvData = csvData & DM_ & drs("写真あり").ToString & DM_ & COMMA
            csvData = csvData & DM_ & drs("写真バイナリキー").ToString & DM_ & COMMA
            csvData = csvData & DM_ & drs("情報公開").ToString & DM_ & COMMA
            csvData = csvData & DM_ & drs("ソート用作成時刻").ToString & DM_ & COMMA
            csvData = csvData & DM_ & drs("レコード更新情報").ToString & DM_ & COMMA
            csvData = csvData & DM_ & drs("レコード作成情報").ToString & DM_

            ' Numbering restarts at 000001 on every call and shares the Temp folder with the other
            ' exports, which differ only by extension.
            strFileName = volume.ToString("D6") & EXT_KEIKA
            FileSave(strFileName, csvData)
            csvData = String.Empty
            strFileName = String.Empty
        Loop
        drs.Close()

    End Function

    ''' <summary>
    ''' Exports changed rows of the user table. lstColumns drives both the SELECT list and the order
    ''' of fields in each .cif file, so adding a field needs only one Add line, and a name missing
    ''' from the table makes the query fail. The function returns True unless an exception escapes.
    ''' </summary>
    Public Function GetAndMakeFiles_UserInfo(ByVal luDate As String) As Boolean

        Dim lstColumns As ArrayList
        Dim SelectFields As Integer
        Dim cmd As SqlClient.SqlCommand
        Dim maxFields As Integer
        Dim drs As SqlClient.SqlDataReader
        Dim volume As Integer
        Const TABLE = "M_利用者_個人"
        Dim csvData As String = String.Empty
        Dim strFileName As String = String.Empty
        Dim sqlString As String = String.Empty
        Const COMMA = ","
        Const DM_ = """"

        GetAndMakeFiles_UserInfo = True
        sqlString = String.Empty
        strFileName = String.Empty
        volume = 0


        ' The order of these Add calls is the order of fields in every exported user file.
        lstColumns = New ArrayList
        lstColumns.Add("レコード削除情報")
        lstColumns.Add("PK_利用者")
        lstColumns.Add("姓_ﾌﾘｶﾞﾅ")
        lstColumns.Add("名_ﾌﾘｶﾞﾅ")
        lstColumns.Add("姓")
        lstColumns.Add("名")
        lstColumns.Add("姓_16進文字列")
        lstColumns.Add("名_16進文字列")
        lstColumns.Add("担当者コード_利用者")
        lstColumns.Add("旧措置入所者")
        lstColumns.Add("生年月日")
        lstColumns.Add("性別")
        lstColumns.Add("独居高齢者")
        lstColumns.Add("住所_郵便番号")
        lstColumns.Add("電話番号")
        lstColumns.Add("携帯番号")
        lstColumns.Add("FAX番号")
        lstColumns.Add("世帯類型")
        lstColumns.Add("中山間地域に居住")
        lstColumns.Add("住所_都道府県")
        lstColumns.Add("住所_市区町村")
        lstColumns.Add("住所_その他")
        lstColumns.Add("住所_その他2")
        lstColumns.Add("高齢者住宅版_入居の利用者")
        lstColumns.Add("Email")
        lstColumns.Add("サービス開始日")
        lstColumns.Add("サービス終了日")
        lstColumns.Add("サービス終了理由")
        lstColumns.Add("施設入所_年月日")
        lstColumns.Add("施設退所_年月日")
        lstColumns.Add("退所後の状況")
        lstColumns.Add("写真データKey")
        lstColumns.Add("備考")
        lstColumns.Add("有効フラグ")
        lstColumns.Add("レコード更新情報")
        lstColumns.Add("更新キー")
        lstColumns.Add("ベンダーID")
        lstColumns.Add("ベンダーKEY")
        lstColumns.Add("無効理由")

        lstColumns.Add("認知症")
        lstColumns.Add("計画書作成フラグ") '2015.08.03
        lstColumns.Add("支払方法")
        lstColumns.Add("支払方法_その他")
        lstColumns.Add("口座振替区分")
        lstColumns.Add("口座振替_開始日")
        lstColumns.Add("口座振替_終了日")
        lstColumns.Add("引落とし銀行番号")
        lstColumns.Add("引落とし銀行名")
        lstColumns.Add("引落とし銀行名_カナ")
        lstColumns.Add("引落とし銀行支店番号")
        lstColumns.Add("引落とし銀行支店名")
        lstColumns.Add("引落とし銀行支店名_カナ")
        lstColumns.Add("預金科目")
        lstColumns.Add("口座番号")
        lstColumns.Add("預金者名")
        lstColumns.Add("預金者名_カナ")
        lstColumns.Add("新規コード")
        lstColumns.Add("顧客番号")
        lstColumns.Add("種類00_自社提供なし")
        lstColumns.Add("種類11_訪問介護")
        lstColumns.Add("種類12_訪問入浴")
        lstColumns.Add("種類13_訪問看護")
        lstColumns.Add("種類14_訪問リハ")
        lstColumns.Add("種類15_通所介護")
        lstColumns.Add("種類16_通所リハ")
        lstColumns.Add("種類17_用具貸与")
        lstColumns.Add("種類21_短期生活")
        lstColumns.Add("種類22_短期老健")
        lstColumns.Add("種類23_短期医療")
        lstColumns.Add("種類31_療養指導")
        lstColumns.Add("種類32_痴呆共同")
        lstColumns.Add("種類33_特定施設")
        lstColumns.Add("種類43_サービス計画")
        lstColumns.Add("種類51_老人福祉施設")
        lstColumns.Add("種類52_老人保健施設")
        lstColumns.Add("種類53_療養医療施設")
        lstColumns.Add("種類71_地域密着夜間対応訪問介護")
        lstColumns.Add("種類72_地域密着通所介護")
        lstColumns.Add("詳細_老人福祉施設_居住の種類")
        lstColumns.Add("連絡先1_関係")
        lstColumns.Add("連絡先2_関係")
        lstColumns.Add("連絡先1_氏名")
        lstColumns.Add("連絡先2_氏名")
        lstColumns.Add("連絡先1_郵便番号")
        lstColumns.Add("連絡先2_郵便番号")
        lstColumns.Add("連絡先1_都道府県")
        lstColumns.Add("連絡先2_都道府県")
        lstColumns.Add("連絡先1_市区町村")
        lstColumns.Add("連絡先2_市区町村")
        lstColumns.Add("連絡先1_住所")
        lstColumns.Add("連絡先1_住所2")
        lstColumns.Add("連絡先2_住所")
        lstColumns.Add("連絡先2_住所2")
        lstColumns.Add("連絡先1_TEL")
        lstColumns.Add("連絡先2_TEL")
        lstColumns.Add("連絡先1_FAX")
        lstColumns.Add("連絡先2_FAX")
        lstColumns.Add("連絡先1_携帯")
        lstColumns.Add("連絡先2_携帯")
        lstColumns.Add("連絡先1_EMail")
        lstColumns.Add("連絡先2_EMail")
        lstColumns.Add("連絡先3_関係")
        lstColumns.Add("連絡先3_氏名")
        lstColumns.Add("連絡先3_郵便番号")
        lstColumns.Add("連絡先3_都道府県")
        lstColumns.Add("連絡先3_市区町村")
        lstColumns.Add("連絡先3_住所")
        lstColumns.Add("連絡先3_住所2")
        lstColumns.Add("連絡先3_TEL")
        lstColumns.Add("連絡先3_FAX")
        lstColumns.Add("連絡先3_携帯")
        lstColumns.Add("連絡先3_EMail")
        lstColumns.Add("主治医_病院名")
        lstColumns.Add("主治医_科名")
        lstColumns.Add("主治医_郵便番号")
        lstColumns.Add("主治医_都道府県")
        lstColumns.Add("主治医_市区町村")
        lstColumns.Add("主治医_住所")
        lstColumns.Add("主治医_住所2")
        lstColumns.Add("主治医_TEL")
        lstColumns.Add("主治医_FAX")
        lstColumns.Add("主治医_携帯")
        lstColumns.Add("主治医_EMail")
        lstColumns.Add("主治医_HP")
        lstColumns.Add("主治医_氏名")
        lstColumns.Add("歯科医_病院名")
        lstColumns.Add("歯科医_科名")
        lstColumns.Add("歯科医_郵便番号")
        lstColumns.Add("歯科医_都道府県")
        lstColumns.Add("歯科医_市区町村")
        lstColumns.Add("歯科医_住所")
        lstColumns.Add("歯科医_TEL")
        lstColumns.Add("歯科医_FAX")
        lstColumns.Add("歯科医_氏名")
        lstColumns.Add("薬局_担当者名")
        lstColumns.Add("薬局_薬局名")
        lstColumns.Add("薬局_郵便番号")
        lstColumns.Add("薬局_都道府県")
        lstColumns.Add("薬局_市区町村")
        lstColumns.Add("薬局_住所")
        lstColumns.Add("薬局_TEL")
        lstColumns.Add("薬局_FAX")

        ' 2015.02.13 追加 Rev 1.4.0.0


        lstColumns.Add("医療情報3_病院名")
        lstColumns.Add("医療情報3_科名")
        lstColumns.Add("医療情報3_郵便番号")
        lstColumns.Add("医療情報3_都道府県")
        lstColumns.Add("医療情報3_市区町村")
        lstColumns.Add("医療情報3_住所")
        lstColumns.Add("医療情報3_住所2")
        lstColumns.Add("医療情報3_TEL")
        lstColumns.Add("医療情報3_FAX")
        lstColumns.Add("医療情報3_氏名")
        lstColumns.Add("住居の状況")
        lstColumns.Add("住居周辺の状況")
        lstColumns.Add("生活保護者")
        lstColumns.Add("被爆者健康手帳所持者")
        lstColumns.Add("利用者コード")
        lstColumns.Add("個人コード")
        lstColumns.Add("主傷病")
        lstColumns.Add("傷病１")
        lstColumns.Add("傷病２")
        lstColumns.Add("入所前の状況")
        lstColumns.Add("認定調査_前回申請日")
        lstColumns.Add("認定調査_申請有効日")
        lstColumns.Add("サービス_初回実施日")
        lstColumns.Add("サービス_前回実施日")
        lstColumns.Add("サービス_次回実施予定日")
        lstColumns.Add("サービス_終了実施日")
        lstColumns.Add("空き待ち_申請日")
        lstColumns.Add("実績14_退院日")
        lstColumns.Add("実績16_退院日")
        lstColumns.Add("制度改正直前の短期入所利用_日数")
        lstColumns.Add("最新_保険者証_番号")
        lstColumns.Add("最新_公費_番号")
        lstColumns.Add("最新_利用者負担額_番号")
        lstColumns.Add("最新_プラン_メイン_番号")
        lstColumns.Add("保険者番号")
        lstColumns.Add("被保険者番号")
        lstColumns.Add("要介護状態区分等")
        lstColumns.Add("変更前要介護状態区分等")
        lstColumns.Add("認定の有効期間_開始")
        lstColumns.Add("認定の有効期間_終了")
        lstColumns.Add("申請区分")
        lstColumns.Add("認定年月日")
        lstColumns.Add("居宅介護支援事業者_番号")
        lstColumns.Add("公費_有効期間_開始")
        lstColumns.Add("公費_有効期間_終了")
        lstColumns.Add("利用者負担額_有効期間_開始")
        lstColumns.Add("利用者負担額_有効期間_終了")
        lstColumns.Add("認定調査_最新作成番号")
        lstColumns.Add("認定調査_最新作成日")
        lstColumns.Add("簡易アセスメント_最新作成番号")
        lstColumns.Add("簡易アセスメント_最新作成日")
        lstColumns.Add("ガイドライン_最新作成番号")
        lstColumns.Add("ガイドライン_最新作成日")
        lstColumns.Add("ガイドライン_認定調査作成番号")
        lstColumns.Add("ガイドライン_認定調査実施日")
        lstColumns.Add("基本調査票_最新作成番号")
        lstColumns.Add("基本調査票_最終更新日")
        lstColumns.Add("サービス計画書_最新作成番号")
        lstColumns.Add("サービス計画書_最新作成日")
        lstColumns.Add("会議要点_回数")
        lstColumns.Add("会議要点_最新作成日")
        lstColumns.Add("照会内容_回数")
        lstColumns.Add("照会内容_最新作成日")
        lstColumns.Add("サービス計画書_モニタリング_回数")
        lstColumns.Add("サービス計画書_モニタリング_最終更新日")
        lstColumns.Add("サービス計画書_予防_作成番号")
        lstColumns.Add("サービス計画書_予防_作成日")
        lstColumns.Add("利用申し込み_回数")
        lstColumns.Add("利用申し込み_最新作成日")
        lstColumns.Add("サービス計画書_支援経過_回数")
        lstColumns.Add("サービス計画書_支援経過_最終更新日")
        lstColumns.Add("注意事項_回数")
        lstColumns.Add("注意事項_最新作成日")
        lstColumns.Add("報告連絡_回数")
        lstColumns.Add("報告連絡_最新作成日")
        lstColumns.Add("サービス計画書_評価_最終更新日")
        lstColumns.Add("サービス計画書_予防_1_最終更新日")
        lstColumns.Add("サービス計画書_予防_6_最終更新日")
        lstColumns.Add("サービス計画書_予防_7_最終更新日")
        lstColumns.Add("サービス計画書_1_2_最終更新日")
        lstColumns.Add("サービス計画書_4_最終更新日")
        lstColumns.Add("サービス計画書_5_最終更新日")
        lstColumns.Add("サービス計画書_5_詳細_最終更新日")
        lstColumns.Add("アセスメント_最終更新日")
        lstColumns.Add("訪問介護計画書_最新作成番号")
        lstColumns.Add("訪問介護計画書_最終更新日")
        lstColumns.Add("訪問看護計画書_最新作成番号")
        lstColumns.Add("訪問看護計画書_最終更新日")
        lstColumns.Add("訪問看護報告書_最終更新日")
        lstColumns.Add("通所介護計画書_最新作成番号")
        lstColumns.Add("通所介護計画書_最終更新日")
        lstColumns.Add("提供介護経過記録_最終更新日")
        lstColumns.Add("提供_支援経過_回数")
        lstColumns.Add("提供_支援経過_最終更新日")
        lstColumns.Add("居住_経過記録_回数")
        lstColumns.Add("居住_経過記録_最新作成日")
        lstColumns.Add("包括的自立支援プログラム_最新作成番号")
        lstColumns.Add("包括的自立支援プログラム_最終更新日")
        lstColumns.Add("リハビリ計画_最新作成番号")
        lstColumns.Add("リハビリ計画_最終更新日")
        lstColumns.Add("栄養ケア計画_最新作成番号")
        lstColumns.Add("栄養ケア計画_最終更新日")
        lstColumns.Add("栄養ケアモニタリング_最新作成番号")
        lstColumns.Add("栄養ケアモニタリング_最終更新日")
        lstColumns.Add("主治医意見書_最新作成番号")
        lstColumns.Add("主治医意見書_最新作成日")
        lstColumns.Add("ケアプラン_対象年月")
        lstColumns.Add("ケアプラン_状態")
        lstColumns.Add("ケアプラン_確定_最終更新日")
        lstColumns.Add("週間プラン_サービス種類数")
        lstColumns.Add("週間プラン_最終更新日")
        lstColumns.Add("月間プラン_サービス種類数")
        lstColumns.Add("月間プラン_最終更新日")
        lstColumns.Add("実績_対象年月")
        lstColumns.Add("実績_状態")
        lstColumns.Add("実績_確定_最終更新日")
        lstColumns.Add("月間実績_サービス種類数")
        lstColumns.Add("月間実績_最終更新日")
        lstColumns.Add("請求書住所区分")
        lstColumns.Add("家族図")
        lstColumns.Add("食事箋_最終更新日")
        lstColumns.Add("食事摂取_最終更新日")
        lstColumns.Add("バイタル_最終更新日")
        lstColumns.Add("排泄記録_最終更新日")

        lstColumns.Add("HA_担当者名_利用者")
        lstColumns.Add("HA_担当ヘルパーＩＤ")
        lstColumns.Add("HA_サービス除外ヘルパーＩＤ")
        lstColumns.Add("HA_グループ")
        lstColumns.Add("HA_地域")
        lstColumns.Add("HA_サービス")


        lstColumns.Add("更新ユーザー情報") '2015.06.25 Rev-2.1.0.0 Web 側で書き込まれていなかったバグを改修

        lstColumns.Add("レコード作成情報")

        cmd = Cn.CreateCommand()

        ' Commas go only between names, so three columns give SELECT レコード削除情報, PK_利用者, 姓_ﾌﾘｶﾞﾅ
        ' with no trailing comma.
        SelectFields = 0
        cmd.CommandText = "SELECT "
        For Each LocColumn As String In lstColumns
            If SelectFields > 0 Then
                cmd.CommandText &= ", "
            End If
            cmd.CommandText &= LocColumn
            SelectFields += 1
        Next

        Dim レコード削除情報 As String = ""
        ' This fragment has no leading space; the space after @luDate in the next line is what
        ' separates it from the parameter.
        If luDate Like "1*" Then
            レコード削除情報 = "AND [レコード削除情報] Is Null"
        End If
        cmd.CommandText &= " FROM " & TBL_RIYOSYA & " Where [レコード更新情報] > @luDate " & レコード削除情報
        cmd.Parameters.AddWithValue("@luDate", luDate)

        drs = cmd.ExecuteReader
        cmd.Dispose()
        Do While drs.Read

            volume = volume + 1
            ' SelectFields is reused as a per-row field counter so that the comma goes before
            ' every value except the first.
            SelectFields = 0
            For Each LocColumn As String In lstColumns

                If SelectFields > 0 Then
                    csvData = csvData & COMMA
                End If
                ' drs(LocColumn) looks the value up by name, which works because the SELECT list
                ' was built from the same lstColumns.
                csvData = csvData & DM_ & drs(LocColumn).ToString & DM_
                SelectFields += 1
            Next

            ' Files are named 000001.cif, 000002.cif and so on, restarting at 1 on every call.
            strFileName = volume.ToString("D6") & EXT_RIYOSYA
            FileSave(strFileName, csvData)
            csvData = String.Empty
            strFileName = String.Empty
        Loop
        drs.Close()

    End Function

    ''' <summary>
    ''' Works exactly like GetAndMakeFiles_UserInfo but reads the staff table with its own column
    ''' list, writing .sif files. Deleted rows are dropped only when luDate starts with "1", and
    ''' there is no filter on FCC- users.
    ''' </summary>
    Function GetAndMakeFiles_StaffInfo(ByVal luDate As String) As Boolean

        Dim lstColumns As ArrayList
        Dim db接続文字列 As String
        Dim cmd As SqlClient.SqlCommand
        Dim drs As SqlClient.SqlDataReader
        Dim SelectFields As Integer
        Dim volume As Integer
        Dim csvData As String = String.Empty
        Dim strFileName As String = String.Empty
        Const COMMA = ","
        Const DM_ = """"

        GetAndMakeFiles_StaffInfo = True
        strFileName = String.Empty
        volume = 0

        ' The order of these names is both the SELECT order and the field order of each exported
        ' staff file.
        lstColumns = New ArrayList         ' 新しいArrayList オブジェクトの生成
        lstColumns.Add("レコード削除情報")
        lstColumns.Add("レコード更新情報")
        lstColumns.Add("更新キー")
        lstColumns.Add("職員コード")
        lstColumns.Add("職員名称_姓")
        lstColumns.Add("職員名称_名")
        lstColumns.Add("職員名称_姓F")
        lstColumns.Add("職員名称_名F")
        lstColumns.Add("有効フラグ")
        lstColumns.Add("性別")
        lstColumns.Add("生年月日")
        lstColumns.Add("郵便番号")
        lstColumns.Add("都道府県")
        lstColumns.Add("市区町村")
        lstColumns.Add("住所")
        lstColumns.Add("住所その他2")
        lstColumns.Add("自宅電話番号")
        lstColumns.Add("携帯電話番号")
        lstColumns.Add("FAX番号")
        lstColumns.Add("eメール")
        lstColumns.Add("携帯メール")
        lstColumns.Add("採用年月日")
        lstColumns.Add("写真データKey")
        lstColumns.Add("種類11_訪問介護")
        lstColumns.Add("種類12_訪問入浴")
        lstColumns.Add("種類13_訪問看護")
        lstColumns.Add("種類14_訪問リハ")
        lstColumns.Add("種類15_通所介護")
        lstColumns.Add("種類16_通所リハ")
        lstColumns.Add("種類17_用具貸与")
        lstColumns.Add("種類21_短期生活")
        lstColumns.Add("種類22_短期老健")
        lstColumns.Add("種類23_短期医療")
        lstColumns.Add("種類31_療養指導")
        lstColumns.Add("種類32_痴呆共同")
        lstColumns.Add("種類33_特定施設")
        lstColumns.Add("種類43_サービス計画")
        lstColumns.Add("種類51_老人福祉施設")
        lstColumns.Add("種類52_老人保健施設")
        lstColumns.Add("種類53_療養医療施設")
        lstColumns.Add("種類46_介護予防支援")
        lstColumns.Add("種類61_介護予防訪問介護")
        lstColumns.Add("種類62_介護予防訪問入浴")
        lstColumns.Add("種類63_介護予防訪問看護")
        lstColumns.Add("種類64_介護予防訪問リハ")
        lstColumns.Add("種類65_介護予防通所介護")
        lstColumns.Add("種類66_介護予防通所リハ")
        lstColumns.Add("種類67_介護予防用具貸与")
        lstColumns.Add("種類24_介護予防短期生活")
        lstColumns.Add("種類25_介護予防短期老健")
        lstColumns.Add("種類26_介護予防短期医療")
        lstColumns.Add("種類34_介護予防療養指導")
        lstColumns.Add("種類71_夜間対応型訪問介護")
        lstColumns.Add("種類72_地域密着通所介護")
        lstColumns.Add("種類73_小規模多機能")
        lstColumns.Add("種類74_介護予防地域密着通所介護")
        lstColumns.Add("種類75_介護予防小規模多機能")


        db接続文字列 = Getdb接続文字列()
        cmd = Cn.CreateCommand()

        SelectFields = 0
        cmd.CommandText = "SELECT "
        For Each LocColumn As String In lstColumns
            If SelectFields > 0 Then
                cmd.CommandText &= ", "
            End If
            cmd.CommandText &= LocColumn
            SelectFields += 1
        Next

        Dim レコード削除情報 As String = ""
        If luDate Like "1*" Then
            レコード削除情報 = "AND [レコード削除情報] Is Null"
        End If
        ' The same rules apply as in the user export: rows strictly newer than luDate, and the
        ' deletion filter only for luDate values starting with "1".
        cmd.CommandText &= " FROM " & TBL_SYOKUIN & " Where [レコード更新情報] > @luDate " & レコード削除情報
        cmd.Parameters.AddWithValue("@luDate", luDate)
        drs = cmd.ExecuteReader
        cmd.Dispose()
        Do While drs.Read

            volume = volume + 1
            SelectFields = 0
            For Each LocColumn As String In lstColumns

                If SelectFields > 0 Then
                    csvData = csvData & COMMA
                End If
                csvData = csvData & DM_ & drs(LocColumn).ToString & DM_
                SelectFields += 1
            Next

            strFileName = volume.ToString("D6") & EXT_SYOKUIN
            FileSave(strFileName, csvData)
            csvData = String.Empty
            strFileName = String.Empty
        Loop
        drs.Close()

    End Function

    ' データベースを使わずにＨＤに書き込む
    Public Sub FileSave(ByVal strFileName As String, ByVal strData As String)
        Const vbDirSep = "\"

        Dim strFilePath As String
        Dim strFolderPath As String
        Dim strFullPath As String
        Dim sw As System.IO.StreamWriter

        ' Every export file goes to the Temp subfolder of the application directory. That folder
        ' must already exist, because StreamWriter throws DirectoryNotFoundException and the
        ' exception reaches the export method's caller.
        strFolderPath = My.Application.Info.DirectoryPath
        If Not strFolderPath.EndsWith("\") Then strFolderPath = strFolderPath & "\"
        strFullPath = strFolderPath & "Temp\" & strFileName

        ' Passing False for append truncates any existing file, so a later export overwrites
        ' earlier files that have the same number.
        sw = New System.IO.StreamWriter(strFullPath, False, System.Text.Encoding.GetEncoding("utf-8"))
        sw.Write(strData)
        sw.Close()

    End Sub

    ' ver 4.1.1 追加:常駐ソフトV2.1用に新規作成
    Public Function GetIsUpdateBySQLServer(ByVal lastUpdateDate As Date) As Boolean
        Dim reader As SqlClient.SqlDataReader
        Dim db接続文字列 As String


        ' Returns True only when the first K_管理情報 row has a non-NULL, non-empty
        ' 常駐ソフト_最新プログラムアップロード日付 that is later than lastUpdateDate. A stored value one second later
        ' gives True; an equal value gives False. No row also gives False.
        GetIsUpdateBySQLServer = True
        Dim volume As Integer = 0

        db接続文字列 = Getdb接続文字列()
        Dim cmd As SqlClient.SqlCommand = Cn.CreateCommand
        cmd.CommandText = "SELECT * FROM " & TBL_KANRI

        reader = cmd.ExecuteReader
        cmd.Dispose()

        If reader.Read = False Then
            GetIsUpdateBySQLServer = False
        Else
            If IsDBNull(reader("常駐ソフト_最新プログラムアップロード日付")) Then
                GetIsUpdateBySQLServer = False
            Else

                Dim 常駐ソフト_最新プログラムアップロード日付 As String = reader("常駐ソフト_最新プログラムアップロード日付").ToString

                If "" = 常駐ソフト_最新プログラムアップロード日付 Then
                    GetIsUpdateBySQLServer = False
                Else
                    ' Option Strict Off lets the text convert implicitly to Date using the current
                    ' culture, and text that cannot be parsed throws InvalidCastException.
                    Dim 常駐ソフト_最新プログラムアップロード日付_dt As Date = 常駐ソフト_最新プログラムアップロード日付
                    If 常駐ソフト_最新プログラムアップロード日付_dt <= lastUpdateDate Then
                        GetIsUpdateBySQLServer = False
                    Else
                        GetIsUpdateBySQLServer = True
                    End If
                End If
            End If
        End If

        reader.Close()

    End Function

    ' V2.1 一時フォルダをＨＤ内に作成する
    Public Function ExtractUpdateFromSQLServer() As Boolean

        '   常駐ソフトのモジュールをデータベースから取出し、解凍する

        Dim blobImageData As Byte()
        ' Writes the stored update package to <current directory>\Web_Download.yz2a6, empties the
        ' Web_Download folder under the application directory, runs yz2.exe with -d and that
        ' folder while waiting for it to exit, and then deletes the package. With FILESTREAM the
        ' package is the bytes of one row, and no row returns False. Otherwise the package is
        ' rebuilt from hex-text rows, and no rows returns True without extracting anything.
        Dim 解凍出力フォルダ As String

        Dim zipFileName As String
        Dim exeFile As String
        Dim 解凍フォルダ As String

        ' ０　初期設定
        ExtractUpdateFromSQLServer = True

        ' １　zip開始
        zipFileName = String.Format("{0}\{1}.yz2a6", CurDir, UPDATE_EXPANTION)

        Dim db接続文字列 As String = Getdb接続文字列()

        If IsMigratedToFilestream() Then
            '' データテーブルのデータにFileStreamを使用したテーブルに
            Using cmd = Cn.CreateCommand
                ' Only the first row's [データ情報] is read; the whole package is taken from that
                ' single value.
                cmd.CommandText = $"Select [データ情報] From [{TBL_UPLOAD_FS}]"
                Using reader = cmd.ExecuteReader
                    If reader.Read = False Then Return False
                    blobImageData = reader.GetSqlBytes(0).Value
                End Using
            End Using
            File.WriteAllBytes(zipFileName, blobImageData)
        Else
            '' 旧バージョンのデータテーブル
            Using cmd = Cn.CreateCommand
                ' Rows are read in Seq番号 order because each row holds the next slice of the file,
                ' and the slices are appended in that order.
                cmd.CommandText = String.Format("Select * From " & TBL_UPLOAD & " order by Seq番号")
                Using drs = cmd.ExecuteReader
                    ' This returns True before the package file is created and before the
                    ' extraction folder is touched.
                    If drs.HasRows = False Then Return True
                    Using fs = File.Open(zipFileName, FileMode.Create, IO.FileAccess.Write)
                        Using bw = New BinaryWriter(fs, System.Text.Encoding.ASCII)
                            Do While drs.Read
                                Dim bytes(2047) As Byte
                                Dim pos As Integer = -1
                                Dim data = drs("データ情報").ToString

                                ' Each byte is two hex characters, so the array gets length / 2
                                ' bytes. For example, the text 4A0F becomes the two bytes 0x4A and
                                ' 0x0F.
                                ReDim bytes(CInt(Fix(data.Length / 2)) - 1)
                                For i = 0 To data.Length - 1 Step 2
                                    pos = pos + 1
                                    bytes(pos) = Convert.ToByte(Mid(data, i + 1, 2), 16)
                                Next i
                                bw.Write(bytes)
                            Loop
                        End Using
                    End Using
                End Using
            End Using
        End If

        ' １[1]　解凍フォルダの設定 
        解凍フォルダ = Path.Combine(My.Application.Info.DirectoryPath, UPDATE_EXPANTION)

        ' １[1.1]　解凍フォルダがない場合は作成する
        Directory.CreateDirectory(解凍フォルダ)

        ' １[1.2]　解凍フォルダは中を空にしておきたい
        Dim di As DirectoryInfo = New DirectoryInfo(解凍フォルダ)

        ' Only files directly inside the folder are deleted; GetFiles("*") does not descend, so
        ' subfolders and their contents stay.
        For Each targetFile As FileInfo In di.GetFiles("*")
            targetFile.Delete()
        Next

        ' １[2]　解凍

        exeFile = String.Format("{0} -d {1}", IO.Path.Combine(実行時のEXEパス(), "yz2.exe"), Path.Combine(実行時のEXEパス(), UPDATE_EXPANTION))

        ' The default is_終了するまで待つ = True makes this block until yz2.exe exits, so the package file
        ' is still present while the extraction runs and is deleted only afterwards.
        If Not プログラムの起動(exeFile, , AppWinStyle.Hide) Then
            logger.WriteTraceLog("プログラムの起動に失敗しました。", Nothing, "", False)
            Return False

        End If

        ' The path contains no * or ?, so Isファイルが存在 falls through to File.Exists.
        If Isファイルが存在(zipFileName) Then
            ファイルを削除(zipFileName)


        End If


        Return True

    End Function

    ''' <summary>
    ''' End stops the whole process at once. The helper methods below call it after logging any
    ''' error instead of returning a failure to their caller.
    ''' </summary>
    Private Sub 強制終了()
        End
    End Sub

    ''' <summary>
    ''' The application directory, used to find yz2.exe and to place the extraction folder.
    ''' </summary>
    Private Function 実行時のEXEパス() As String
        Return My.Application.Info.DirectoryPath
    End Function

    ''' <summary>
    ''' Starts a command line through Shell and, when asked, waits for it to exit. Any failure other
    ''' than the process already having exited is logged and ends the process, so the method returns
    ''' True whenever it returns at all.
    ''' </summary>
    Private Function プログラムの起動(ByVal プログラム名_フルパス As String,
                            Optional ByVal is終了するまで待つ As Boolean = True,
                            Optional ByVal 起動後のウィンドウスタイル As AppWinStyle = AppWinStyle.NormalFocus) As Boolean

        Try
            If is終了するまで待つ Then
                Dim iTaskID As Integer

                ' Shell returns the process ID of the program it started, and GetProcessById uses
                ' that ID to wait on the process.
                iTaskID = Shell(プログラム名_フルパス, 起動後のウィンドウスタイル)

                ' Waits for the started program to end (a program already ended has no process left to wait for).
                Try
                    ' GetProcessById throws ArgumentException when no process has that ID any
                    ' more; that is caught and treated as already finished.
                    Process.GetProcessById(iTaskID).WaitForExit()
                Catch ex As ArgumentException
                End Try

            Else
                Shell(プログラム名_フルパス, 起動後のウィンドウスタイル)
            End If

        Catch ex As Exception
            logger.WriteTraceLog("プログラムの起動:" & ex.Message, Nothing, "", False)
            強制終了()
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Paths whose file-name part contains * or ? are checked by listing matches in the folder;
    ''' other paths use File.Exists. A path without a backslash is resolved by File.Exists against
    ''' the current directory. Any exception is logged and ends the process.
    ''' </summary>
    Private Function Isファイルが存在(ByVal ファイルフルパス As String) As Boolean

        Try
            Dim フォルダパス As String = ""
            Dim ファイル名 As String = ""
            If InStrRev(ファイルフルパス, "\") > 0 Then
                Dim ret() As String
                フォルダパス = Mid(ファイルフルパス, 1, InStrRev(ファイルフルパス, "\") - 1)
                ファイル名 = Mid(ファイルフルパス, InStrRev(ファイルフルパス, "\") + 1)
                If InStr(ファイル名, "*") > 0 OrElse InStr(ファイル名, "?") > 0 Then
                    '================================================================================
                    ret = ファイル名の全取得(フォルダパス, ファイル名)
                    ' ファイル名の全取得 always puts an empty string at index 0, so UBound > 0 means at
                    ' least one real match. Two matches give UBound 2 and True; no match gives
                    ' {""}, UBound 0 and False.
                    If UBound(ret) > 0 Then '1個以上ある
                        Return True
                    Else
                        Return False
                    End If
                    '================================================================================
                Else
                    Return File.Exists(ファイルフルパス)
                End If
            Else
                Return File.Exists(ファイルフルパス)
            End If
        Catch ex As Exception
            logger.WriteTraceLog("Isファイルが存在:" & ex.Message, Nothing, "", False)
            強制終了()
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Deletes the file and returns True. File.Delete does not throw for a file that does not
    ''' exist, while errors such as access denied are logged and end the process.
    ''' </summary>
    Private Function ファイルを削除(ByVal ファイルフルパス As String) As Boolean
        Try
            File.Delete(ファイルフルパス)
            Return True
        Catch ex As Exception
            logger.WriteTraceLog("ファイルを削除:" & ex.Message, Nothing, "", False)
            強制終了()
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Returns the matching paths in the top folder shifted up by one slot, with an empty string
    ''' always at index 0. Two files give {"", f1, f2}, and no match gives {""}. Errors are logged
    ''' and end the process.
    ''' </summary>
    Private Function ファイル名の全取得(ByVal フォルダフルパス As String, Optional ByVal ワイルドカード As String = "*.*") As String()
        Dim files() As String = New String() {""}
        Try
            Dim ret() As String = Directory.GetFiles(フォルダフルパス, ワイルドカード)
            ' UBound of an empty array is -1, which is why the no-match case returns the
            ' single-element {""} array.
            If UBound(ret) < 0 Then
                Return files
            End If
            ReDim files(UBound(ret) + 1) '0オリジンなので+1 先頭一本追加
            files(0) = ""
            Dim i As Integer
            For i = 0 To UBound(ret)
                files(i + 1) = ret(i)
            Next
        Catch ex As Exception
            logger.WriteTraceLog("ファイル名の全取得:" & ex.Message, Nothing, "", False)
            強制終了()
        End Try
        Return files
    End Function

    ' ver 4.1.1 追加 WEB用にバージョン番号の比較をする必要あり

    Public Function GetIsUpdateBySQLServer_Ver(ByVal lastUpdateVar As String, ByRef nextUpdateVar As String) As Boolean
        ' Compares lastUpdateVar with 常駐ソフト_最新バージョン番号 from the first K_管理情報 row, part by part
        ' after splitting on dots. It returns True and sets nextUpdateVar at the first part where
        ' the local number is smaller, and it stops with False at the first part where the local
        ' number is larger. Equal versions give False, and nextUpdateVar is only written when the
        ' result is True.
        Dim reader As SqlClient.SqlDataReader

        Dim isAllRightAll As Boolean
        Dim jouken As String
        Dim intOk As Integer = 0

        GetIsUpdateBySQLServer_Ver = False
        Dim volume As Integer = 0

        Dim cmd As SqlClient.SqlCommand = Cn.CreateCommand
        cmd.CommandText = "SELECT * FROM " & TBL_KANRI

        reader = cmd.ExecuteReader
        cmd.Dispose()

        If reader.Read = False Then
            GetIsUpdateBySQLServer_Ver = False
        Else
            If IsDBNull(reader("常駐ソフト_最新バージョン番号")) Then
                GetIsUpdateBySQLServer_Ver = False
            Else

                Dim 常駐ソフト_最新バージョン番号 As String = reader("常駐ソフト_最新バージョン番号").ToString

                If "" = 常駐ソフト_最新バージョン番号 Then
                    GetIsUpdateBySQLServer_Ver = False
                Else
                    ' バージョン番号を「.」で分割
                    Dim sql_bk() As String = Split(lastUpdateVar, ".")
                    ' For example, a local 1.2.3 against a stored 1.3.0 goes 1 = 1, then 2 < 3,
                    ' giving True. A local 1.4.0 against 1.3.9 stops at 4 > 3, giving False.
                    Dim sql_cd() As String = Split(常駐ソフト_最新バージョン番号, ".")
                    Dim i As Integer
                    ' The loop runs over the stored version's parts, so lastUpdateVar needs at
                    ' least as many numeric parts whenever the leading parts are equal. CInt
                    ' throws on a part that is not numeric.
                    For i = 0 To sql_cd.Length - 1

                        If (CInt(sql_bk(i)) = CInt(sql_cd(i))) Then
                            'まだ確定しないので継続
                        Else
                            ' 小さい場合のみ
                            If (CInt(sql_bk(i)) < CInt(sql_cd(i))) Then
                                nextUpdateVar = 常駐ソフト_最新バージョン番号
                                GetIsUpdateBySQLServer_Ver = True
                                Exit For
                            Else
                                Exit For
                            End If

                        End If

                    Next
                End If

            End If
        End If

        reader.Close()

    End Function

    ''' <summary>
    ''' For a remote server, the method returns True once the network is connected. For the local
    ''' machine, it requires an installation folder from PropDB and running services for MSSQL$ plus
    ''' the instance and for SQLBrowser. Any failure is logged and returns False. As a side effect,
    ''' it rewrites SQLServer_ServerName, which changes the connection string that Cn builds later.
    ''' </summary>
    Public Function isNetwork接続OK() As Boolean

        Dim fSQLServerの起動は許可しない As Boolean
        Dim ServerName As String
        Dim isWEBネットワーク内にサーバーは見つからない As Boolean
        Dim isTryLogon As Boolean

        isNetwork接続OK = False
        isWEBネットワーク内にサーバーは見つからない = False

        fSQLServerの起動は許可しない = False

        Try

            ' An empty server name or (local), in any letter case, is replaced by the computer
            ' name, so the comparison below decides whether the server is this machine.
            If "" = SQLServer_ServerName OrElse "(LOCAL)" = SQLServer_ServerName.ToUpper Then
                SQLServer_ServerName = fc.nネットワーク関係.コンピュータ名
            End If

            ' 大文字変換
            SQLServer_ServerName = UCase(SQLServer_ServerName)

            ' Both sides are upper-cased, so the comparison ignores letter case. A different name
            ' means a remote server.
            If UCase(fc.nネットワーク関係.コンピュータ名) <> SQLServer_ServerName Then

                ' A remote server needs a connected network. Without one, the method logs the
                ' problem and returns False without pinging.
                If Not fc.nネットワーク関係.Isネットワークに接続済み Then
                    logger.WriteTraceLog("別のコンピュータ( " & SQLServer_ServerName & " )に接続しようとしていますが、ネットワークが使用できません。" & vbCr & _
                                          "FirstCare Ver4 をご使用前に LAN の構築を行う必要があります。", Nothing, "", False)

                    Return False
                End If

                If Not fSQLServerの起動は許可しない Then
                    isWEBネットワーク内にサーバーは見つからない = True
                    If Not fc.nネットワーク関係.IsPing成功(SQLServer_ServerName) Then
                    End If
                    isWEBネットワーク内にサーバーは見つからない = False
                End If

            Else

                Dim インストールフォルダ As String
                インストールフォルダ = PropDB.MSEE_インストールフォルダ
                ' An empty installation folder means no local database install, so the service
                ' checks are skipped and the method returns False.
                If "" = インストールフォルダ Then
                    logger.WriteTraceLog("このPCには、ファーストケアVer7のデータベースがインストールされていません。", Nothing, "", False)
                    Return False
                End If

                Dim sqlInstanceName As String
                ' Mid takes the text up to and including $, giving MSSQL$. With instance ABC the
                ' service name becomes MSSQL$ABC.
                sqlInstanceName = Mid("MSSQL$FIRSTCAREV6", 1, InStr("MSSQL$FIRSTCAREV6", "$"))
                sqlInstanceName = sqlInstanceName & SQLServer_Instance
                ' SQL Server サービスの準備ができるのを待つ関数
                If Not mSQLServerサービス開始確認.IsSQL_Serverサービス中(sqlInstanceName, True) Then
                    logger.WriteTraceLog("SQL Serverサービス停止中", Nothing, "", False)
                    Return False
                End If

                ' The Browser service is required in addition to the instance's own service before
                ' the local server counts as reachable.
                If Not mSQLServerサービス開始確認.IsSQL_Serverサービス中("SQLBrowser", True) Then
                    logger.WriteTraceLog("SQL Server Browser サービス停止中", Nothing, "", False)
                    Return False
                End If

                isNetwork接続OK = True
            End If

            Return True

        Catch ex As Exception
            ' The flag is True only between its two assignments above, so this message is chosen
            ' when the exception comes from the ping call.
            If isWEBネットワーク内にサーバーは見つからない Then
                logger.WriteTraceLog("サーバー( " & SQLServer_Instance & " )が見つかりませんでした。" & vbCr & _
                                      " LAN内に上記のコンピュータが接続されているか確認してください。", Nothing, "", False)

            Else
                logger.WriteTraceLog("サーバー( " & SQLServer_Instance & "に接続できません。" & vbCr & _
                                       " LAN内に上記のコンピュータが接続されているか確認してください。", Nothing, "", False)
            End If
            Return False
        End Try

    End Function

    ' 2015.05.01 Rev-2.0.2.0 書込み処理
    Public Function CSVリストToDB書き込み(ByVal csvList As List(Of String()), ByVal TableSchema As DataTable,
                                  ByVal 無効更新キーリスト As List(Of String),
                                  ByRef 更新済み更新キーリスト As List(Of String),
                                  ByVal 拡張子 As String) As Integer

        ' Writes each CSV row into TableSchema's table by position: data(i) belongs to Columns(i),
        ' with the surrounding quotes still present. Keys in 無効更新キーリスト are logged and counted as
        ' done without writing. Other rows are inserted or updated on 更新キー. Successes add 更新キー &
        ' 拡張子 to 更新済み更新キーリスト, which must already exist. The method returns how many rows failed,
        ' and a failure never stops the loop.
        Dim sqlCmd As SqlClient.SqlCommand
        sqlCmd = Cn.CreateCommand

        Dim err As Integer = 0

        For Each data() As String In csvList
            Dim fields As String = ""
            Dim values As String = ""
            Dim updates As String = ""
            Dim insert As String = ""
            Dim update As String = ""
            Dim select_ As String = ""
            Dim wk As String = ""
            Dim 更新キー As String = ""
            sqlCmd.CommandText = ""
            ' The same command object is reused for every row, so its parameters must be cleared;
            ' otherwise the second row would add @column names a second time.
            sqlCmd.Parameters.Clear()

            ' SQLValue removes the outer CSV quotes and returns a quoted literal, and Replace
            ' removes the SQL quotes again. For example, "ABC" becomes 'ABC' and then ABC.
            Try
                With TableSchema
                    更新キー = SQLValue(data(.Columns.IndexOf("更新キー")), GetType(String)).Replace("'", "")


                    ' 2015.05.02 無効更新キーなら更新済みとする
                    If 無効更新キーリスト.Contains(更新キー & 拡張子) Then
                        ' 更新済み更新キーリストには追加する
                        更新済み更新キーリスト.Add(更新キー & 拡張子)
                        logger.WriteTraceLog($"【重複更新のため無効】更新キー：{更新キー}　Data：{String.Join(",", data)}", Nothing, "", False)
                        Continue For
                    End If
                    Dim targetValue As String
                    For i As Integer = 0 To TableSchema.Columns.Count - 1
                        Dim c = .Columns(i)
                        If i <> 0 Then
                            fields &= ","
                            values &= ","
                            updates &= ","
                        End If

                        fields &= "[" & c.ColumnName & "]"

                        ' Byte() columns are sent as Binary parameters named after the column,
                        ' holding the text decoded by mAdo.ConvertStringToBytes. Every other
                        ' column is inlined as a literal built by SQLValue.
                        If c.DataType Is GetType(Byte()) Then
                            Dim パラメータ名 As String = "@" & c.ColumnName
                            Dim targetData As String = data(i).Trim(""""c)
                            sqlCmd.Parameters.Add(パラメータ名, SqlDbType.Binary).Value = mAdo.ConvertStringToBytes(targetData)

                            values &= パラメータ名
                            updates &= c.ColumnName & "=" & パラメータ名
                        Else
                            ' SQLValue returns null, a quoted string or a bare number, so the same
                            ' text works in both the VALUES list and the SET list.
                            targetValue = SQLValue(data(i), c.DataType)
                            values &= targetValue
                            updates &= c.ColumnName & "=" & targetValue
                        End If
                    Next
                    insert = String.Format("INSERT INTO {0} ({1}) VALUES ({2})", .TableName, fields, values)
                    ' UPDATE replaces every column, 更新キー included, in every row that has this key.
                    update = String.Format("UPDATE {0} SET {1} WHERE [更新キー]='{2}'", .TableName, updates, 更新キー)
                    select_ = String.Format("SELECT COUNT(*) FROM {0} WHERE [更新キー]='{1}'", .TableName, 更新キー)

                    Dim sqlExists As Integer
                    sqlCmd.CommandText = select_

                    sqlExists = DBGetInt(sqlCmd.ExecuteScalar)

                    ' A zero count from the COUNT(*) query selects INSERT; one or more matching
                    ' rows select UPDATE.
                    If sqlExists = 0 Then
                        sqlCmd.CommandText = insert
                    Else
                        sqlCmd.CommandText = update
                    End If
                    ' デバッグ用
                    logger.WriteTraceLog(vbCrLf & sqlCmd.CommandText, Nothing, .TableName, True)

                    ' Zero affected rows are treated as a failure: the Throw goes to the Catch
                    ' below, which counts and logs the row instead of marking it done.
                    If 0 < sqlCmd.ExecuteNonQuery() Then  '2.1.5.0
                        ' 更新済み更新キーリストに追加する
                        更新済み更新キーリスト.Add(更新キー & 拡張子)
                    Else
                        Throw New Exception
                    End If
                End With
            Catch ex As Exception

                ' err counts only rows that failed; rows skipped as invalid keys are counted as
                ' done, not as errors.
                err = err + 1
                logger.WriteTraceLog($"書き込み処理に失敗しました。更新キー:{更新キー}  SQL文:{sqlCmd.CommandText}", ex, "", False)

            End Try
        Next

        Return err

    End Function

    ' 2015.05.04 Rev-2.0.2.0 書込み処理
    Public Function 履歴CSVリストToDB書き込み(ByVal csvList As List(Of String()), ByVal TableSchema As DataTable,
                                      ByVal 無効更新キーリスト As List(Of String),
                                      ByRef 更新済み更新キーリスト As List(Of String),
                                      ByVal 拡張子 As String) As Integer

        ' Imports selection-item history rows. It maps old item names to new ones, gives each row
        ' the next 登録Seq番号 for its 項目名, stamps レコード更新情報 with the current time, and then inserts a
        ' new row or updates the live rows that match on 項目名 and 値. The key lists and the error
        ' count work as in CSVリストToDB書き込み.
        Dim sqlCmd As SqlClient.SqlCommand
        sqlCmd = Cn.CreateCommand

        Dim err As Integer = 0

        For Each data() As String In csvList
            Dim fields As String = ""
            Dim values As String = ""
            Dim updates As String = ""
            Dim insert As String = ""
            Dim update As String = ""
            Dim select_ As String = ""
            Dim wk As String = ""
            Dim 項目名 As String = ""
            Dim value As String = ""
            Dim cnt As Integer
            Dim 更新キー As String = ""
            Dim 履歴情報 As String
            Dim 登録Seq番号 As Integer

            sqlCmd.CommandText = ""
            Try
                ' 項目名 is converted to its new name before the lookups below, so the counts and the
                ' Seq number are computed under the name that will be stored.
                With TableSchema
                    更新キー = SQLValue(data(.Columns.IndexOf("更新キー")), GetType(String)).Replace("'", "")
                    項目名 = convertOldName2New(SQLValue(data(.Columns.IndexOf("項目名")), GetType(String)).Replace("'", ""))

                    value = SQLValue(data(.Columns.IndexOf("値")), GetType(String)).Replace("'", "")

                    ' 2015.05.02 無効更新キーなら更新済みとする
                    If 無効更新キーリスト.Contains(更新キー & 拡張子) Then
                        ' 更新済み更新キーリストには追加する
                        更新済み更新キーリスト.Add(更新キー & 拡張子)
                        logger.WriteTraceLog($"【重複更新のため無効】更新キー：{更新キー}　Data：{String.Join(",", data)}", Nothing, "", False)
                        Continue For
                    End If

                    ' Web版　2015.05.09 更新キーをチェック(選択項目:因所以外)

                    select_ = $"SELECT COUNT(*) AS [Count] FROM {TBL_SELECTION} WHERE [項目名] = '{項目名}' AND [値] LIKE '{value}' COLLATE Japanese_CS_AS_KS_WS AND 履歴情報 = 0  And レコード削除情報 Is Null"
                    ' cnt counts live rows (履歴情報 = 0 and not deleted) that already hold this value
                    ' under this name. The collation makes the match sensitive to case, kana type
                    ' and character width.
                    sqlCmd.CommandText = select_

                    cnt = DBGetInt(sqlCmd.ExecuteScalar)

                    ' 2015.05.16 既に項目名(選択項目)が存在すれば登録Seq番号(項目名)から＋１
                    select_ = $"SELECT ISNULL(MAX([登録Seq番号]), 0) AS [MaxKey] FROM {TBL_SELECTION} WHERE [項目名] = '{項目名}'"
                    ' The next 登録Seq番号 is MAX + 1 within the same 項目名. ISNULL turns the empty case
                    ' into 0, so the first row gets 1; an existing maximum of 7 gives 8.
                    sqlCmd.CommandText = select_
                    登録Seq番号 = DBGetInt(sqlCmd.ExecuteScalar) + 1
                    ' The computed number and the current timestamp are written back into the row
                    ' with quotes, because the loop below runs every value through SQLValue, which
                    ' strips one character from each end.
                    data(.Columns.IndexOf("登録Seq番号")) = """" & 登録Seq番号.ToString & """"

                    data(.Columns.IndexOf("レコード更新情報")) = """" & fc.d日付関係.西暦YMDHMS(Now) & """"
                    For i As Integer = 0 To TableSchema.Columns.Count - 1
                        Dim c = .Columns(i)
                        wk = SQLValue(data(i), c.DataType)

                        If i <> 0 Then
                            fields &= ","
                            values &= ","
                            updates &= ","
                        End If
                        ' 2015.05.21　コピー処理　カラム項目名置き換え
                        Dim vl As String = ""
                        ' wk comes from the untouched row, so the 項目名 column is converted again
                        ' here to match the converted name used in the lookups.
                        If c.ColumnName = "項目名" Then
                            vl = convertOldName2New(wk)
                        Else
                            vl = wk
                        End If

                        fields &= "[" & c.ColumnName & "]"
                        values &= vl
                        updates &= c.ColumnName & "=" & vl

                    Next
                    ' An INSERT always stores 履歴情報 = 1. An UPDATE stores 0 when cnt found a live
                    ' row with this value, otherwise 1.
                    Dim 履歴情報Str As String = "1"
                    If cnt > 0 Then 履歴情報Str = "0"
                    fields &= ",[履歴情報]"
                    values &= ",1"
                    updates &= ",履歴情報 = " & 履歴情報Str

                    insert = String.Format("INSERT INTO {0} ({1}) VALUES ({2})", TBL_SELECTION, fields, values)
                    ' The UPDATE and the existence check both escape LIKE wildcards in 値 with
                    ' Replace_Like文_WildCard and skip deleted rows, so they match the same set of
                    ' rows.
                    update = String.Format("UPDATE {0} SET {1} WHERE ([値] LIKE '{2}' COLLATE Japanese_CS_AS_KS_WS AND [項目名] = '{3}' ) And レコード削除情報 Is Null",
                                           TBL_SELECTION, updates, fc.s文字関係.Replace_Like文_WildCard(value), 項目名)
                    select_ = $"SELECT COUNT(*) FROM {TBL_SELECTION} WHERE ([値] LIKE '{FCLib.fc.s文字関係.Replace_Like文_WildCard(value)}' COLLATE Japanese_CS_AS_KS_WS AND [項目名] = '{項目名}' )  And レコード削除情報 Is Null"

                    Dim sqlExists As Integer

                    sqlCmd.CommandText = select_

                    sqlExists = DBGetInt(sqlCmd.ExecuteScalar)

                    ' A zero count means no live row holds this value under this name, so a new
                    ' row is inserted; otherwise every matching row is updated.
                    If sqlExists = 0 Then
                        sqlCmd.CommandText = insert
                    Else
                        sqlCmd.CommandText = update
                    End If
                    ' デバッグ用
                    logger.WriteTraceLog(sqlCmd.CommandText, Nothing, "", False)

                    logger.WriteTraceLog(vbCrLf & sqlCmd.CommandText, Nothing, .TableName, True)

                    If 0 < sqlCmd.ExecuteNonQuery() Then
                        ' 更新済み更新キーリストに追加する
                        更新済み更新キーリスト.Add(更新キー & 拡張子)
                    Else
                        Throw New Exception
                    End If
                End With
            Catch ex As Exception
                err = err + 1

                logger.WriteTraceLog($"書き込み処理に失敗しました。更新キー:{更新キー}  SQL文:{sqlCmd.CommandText}", ex, "", False)

            End Try
        Next

        Return err

    End Function

    ''' <summary>
    ''' Uses Replace, so the old names are converted wherever they appear inside the text. The
    ''' export mapping only converts exact matches.
    ''' </summary>
    Private Function convertOldName2New(ByVal oldName As String) As String
        Return oldName.Replace(NAME_BUNRUI_OLD, NAME_BUNRUI_NEW).Replace(NAME_BASYO_OLD, NAME_BASYO_NEW)
    End Function

    ' 2015.05.05 Rev-2.0.2.0
    Public Sub M_利用者_個人_更新処理(ByVal csvList As List(Of String()), ByVal TableSchema As DataTable)

        ' 2015.06.15 SQL Server 管理情報_最終更新日を書き換える
        Const KEY_USER_ID As String = "更新ユーザー情報"
        ' TableSchema must have FK_利用者, サービス名称, レコード更新情報 and 更新ユーザー情報 columns, because the lookups
        ' below find them by name in each CSV row.
        Const KEY_RCID As String = "FK_利用者"
        Const KEY_UPDATES As String = "レコード更新情報"
        Const KEY_SERVICE As String = "サービス名称"

        ' サービス名称と利用者ごとに最新のデータを取得する
        Dim inp As Dictionary(Of String, String()) = New Dictionary(Of String, String())
        ' Keeps one row per service name and user, keyed as service & "_" & user; for example 居住
        ' and U1 give 居住_U1. The row with the greatest レコード更新情報 wins.
        For Each data() As String In csvList
            Dim rcid = SQLValue(data(TableSchema.Columns.IndexOf(KEY_RCID)), GetType(String)).Replace("'", "")
            Dim service As String = SQLValue(data(TableSchema.Columns.IndexOf(KEY_SERVICE)), GetType(String)).Replace("'", "")

            Dim key As String
            key = service & "_" & rcid
            If inp.ContainsKey(key) Then
                Dim newdate = SQLValue(data(TableSchema.Columns.IndexOf(KEY_UPDATES)), GetType(Date)).Replace("'", "")
                Dim olddate = SQLValue(inp.Item(key)(TableSchema.Columns.IndexOf(KEY_UPDATES)), GetType(Date)).Replace("'", "")
                ' Both dates are compared as text after SQLValue and quote removal, so the newest
                ' row is found correctly only for formats that sort by text, such as
                ' year-month-day hour:minute:second.
                If newdate > olddate Then
                    '   新しい項目だったらデータを入れ替える。
                    inp.Item(key) = data
                End If

            Else
                inp.Item(key) = data
            End If
        Next
        ' For each kept row, this recomputes the record count and the latest date for that user's
        ' service in the user table, using the field pair chosen below.
        For Each udata In inp
            Dim sWhere As String
            Dim 更新回数F As String
            Dim 最新日付F As String

            Dim 利用者Key = SQLValue(udata.Value(TableSchema.Columns.IndexOf(KEY_RCID)), GetType(String)).Replace("'", "")
            Dim sService As String = SQLValue(udata.Value(TableSchema.Columns.IndexOf(KEY_SERVICE)), GetType(String)).Replace("'", "")
            Dim 更新ユーザー = SQLValue(udata.Value(TableSchema.Columns.IndexOf(KEY_USER_ID)), GetType(String)).Replace("'", "")

            sWhere = ""
            最新日付F = ""
            更新回数F = ""
            ' When fc.Is居宅版 is false, no service condition is applied and the service-plan
            ' progress fields are updated.
            If Not fc.Is居宅版 Then
                sWhere = ""
                最新日付F = "サービス計画書_支援経過_最終更新日"

                更新回数F = "サービス計画書_支援経過_回数"

            Else
                ' 居住 and 提供 each update their own count and date fields, restricted to rows of
                ' that service. Every other service name is treated as service 43 or an empty
                ' name.
                If sService = "居住" Then
                    sWhere = "[サービス名称] = '居住'"
                    最新日付F = "居住_経過記録_最新作成日"
                    更新回数F = "居住_経過記録_回数"
                ElseIf sService = "提供" Then
                    sWhere = "[サービス名称] = '提供'"
                    最新日付F = "提供_支援経過_最終更新日"

                    更新回数F = "提供_支援経過_回数"
                Else
                    sWhere = "([サービス名称] = '43' Or [サービス名称] = '')"
                    最新日付F = "サービス計画書_支援経過_最終更新日"

                    更新回数F = "サービス計画書_支援経過_回数"

                End If
            End If

            ' i回数 = True makes the update store a row count rather than a MAX number; FindNo is
            ' empty because it is not used in that case.
            Call 利用者個人_計画書作成日_update(TableSchema.TableName, "", 更新回数F, "年月日", 最新日付F, 利用者Key, 更新ユーザー, True, sWhere)

        Next

        '    書き込みレコードがあった場合、管理情報の利用者_基本_更新日を更新する。

        If 0 < inp.Count Then
            ' Runs only when at least one row was processed. It stamps 利用者_基本_更新日 in every K_管理情報
            ' row with the current time minus one second. Failure is logged, not thrown.
            Dim sqlCmd As SqlClient.SqlCommand = Cn.CreateCommand
            sqlCmd.CommandText = String.Format("UPDATE {0} SET [利用者_基本_更新日] = '{1}'", TBL_KANRI, fc.d日付関係.西暦YMDHMS(Now.AddSeconds(-1)))

            logger.WriteTraceLog(vbCrLf & sqlCmd.CommandText, Nothing, TBL_KANRI, True)

            If 0 < sqlCmd.ExecuteNonQuery() Then

            Else
                logger.WriteTraceLog($"K_管理情報への書き込み処理に失敗しました。SQL文:{sqlCmd.CommandText}", Nothing, "", False)
            End If
        End If

    End Sub

    ' 2015.06.15 利用者管理情報の　計画書作成日を更新する。
    Public Sub 利用者個人_計画書作成日_update(ByVal TBLName As String,
                                       ByVal FindNo As String,
                                       ByVal SetNoField As String,
                                       ByVal FindDate As String,
                                       ByVal SetDateField As String,
                ByVal 利用者Key As String,
                                       ByVal 更新ユーザー As String,
                                       Optional ByVal i回数 As Boolean = False,
                                       Optional ByVal i条件 As String = "")

        ' Adds the leading And that the SQL expects, because AdoMakeSqlWhere already ends the
        ' WHERE clause with And before the user condition.
        If i条件 <> "" Then i条件 = "And " & i条件
        Dim cmd As SqlClient.SqlCommand = Cn.CreateCommand()
        Try

            ' For example, with i条件 [サービス名称] = '居住' the query is Select Max([年月日]) ... Where
            ' [レコード削除情報] Is Null And [FK_利用者] = 'X' And [サービス名称] = '居住'.
            cmd.CommandText = String.Format("Select Max([{0}]) As [最新計画書基準日] From [{1}] {2} [FK_利用者] = '{3}' {4}", FindDate, TBLName, AdoMakeSqlWhere(), 利用者Key, i条件)
            Dim saisin As Date = DBGetDate(cmd.ExecuteScalar)
            Dim 最大番号 As Integer
            ' Either counts the matching live rows or takes MAX of FindNo. DBGetInt turns a NULL
            ' MAX into Integer.MinValue.
            If i回数 = True Then
                cmd.CommandText = String.Format("Select Count(*) As [最大番号]  From [{0}] {1} [FK_利用者] = '{2}' {3}", TBLName, AdoMakeSqlWhere(), 利用者Key, i条件)
            Else
                cmd.CommandText = String.Format("Select Max([{0}]) As [最大番号]  From [{1}] {2} [FK_利用者] = '{3}' {4}", FindNo, TBLName, AdoMakeSqlWhere(), 利用者Key, i条件)
            End If

            最大番号 = DBGetInt(cmd.ExecuteScalar)
            Dim sqlUPset As String = String.Format("{0} = {1} , {2} = '{3}' , [レコード更新情報] = '{4}' ,[更新ユーザー情報] ='{5}'", SetNoField, 最大番号, SetDateField, fc.d日付関係.西暦YMDHMS(saisin), fc.d日付関係.西暦YMDHMS(Now), 更新ユーザー)
            ' A positive number stores the number and the formatted latest date. Zero or
            ' Integer.MinValue, meaning no rows, clears both fields to NULL. Either way, the
            ' update time and the user are stamped.
            If 最大番号 > 0 Then
                sqlUPset = String.Format("{0} = {1} , {2} = '{3}' , [レコード更新情報] = '{4}' ,[更新ユーザー情報] ='{5}'", SetNoField, 最大番号, SetDateField, fc.d日付関係.西暦YMDHMS(saisin), fc.d日付関係.西暦YMDHMS(Now), 更新ユーザー)
            Else
                ' Format arguments 1 and 3 are empty because this string uses only placeholders 0,
                ' 2, 4 and 5.
                sqlUPset = String.Format("{0} = NULL , {2} = NULL , [レコード更新情報] = '{4}' ,[更新ユーザー情報] ='{5}'", SetNoField, "", SetDateField, "", fc.d日付関係.西暦YMDHMS(Now), 更新ユーザー)
            End If

            ' The result is always written to TBL_RIYOSYA on PK_利用者, whichever table TBLName
            ' pointed to.
            cmd.CommandText = String.Format("UPDATE {0} SET {1} WHERE [PK_利用者]='{2}'", TBL_RIYOSYA, sqlUPset, 利用者Key)
            logger.WriteTraceLog(vbCrLf & cmd.CommandText, Nothing, TBL_RIYOSYA, True)

            ' No matching user row is treated as a failure. It is logged in the Catch and not
            ' rethrown, so the caller goes on with the next user.
            If 0 >= cmd.ExecuteNonQuery() Then

                Throw New Exception()

            End If
        Catch ex As Exception
            logger.WriteTraceLog($"書き込み処理に失敗しました。FK_利用者:{利用者Key}  SQL文:{cmd.CommandText}", ex, "", False)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the WHERE clause start that skips deleted rows. For example, prefix T gives " Where
    ''' T.[レコード削除情報] Is Null And ". isSingle = True leaves out the trailing And for callers that add
    ''' no further condition.
    ''' </summary>
    Public Function AdoMakeSqlWhere(Optional ByVal prefix As String = "", Optional ByVal isSingle As Boolean = False) As String
        Dim sqlAND As String = ""
        If isSingle = False Then
            sqlAND = "And "
        End If
        If prefix <> "" Then
            prefix = prefix & "."
        End If
        Return String.Format(" Where {0}[レコード削除情報] Is Null {1}", prefix, sqlAND)
    End Function

    ''' <summary>
    ''' Turns one quoted CSV field into a SQL literal for the given column type. Callers rely on its
    ''' outputs: null, a quoted string with ' doubled, or an unquoted validated number.
    ''' </summary>
    Private Function SQLValue(ByVal value As String, ByVal DataType As Type) As String
        ' Removes the first and last characters, the CSV quotes, without checking them. A field
        ' shorter than two characters makes Remove throw.
        value = value.Remove(value.Length - 1, 1).Remove(0, 1)
        ' An empty value inside the quotes becomes the SQL keyword null, whatever the column type.
        If value = "" Then
            Return "null"
        ElseIf DataType Is GetType(Date) Then
            ' The all-zero timestamp text is stored as NULL; every other date is passed through as
            ' quoted text for the server to convert.
            If value = "0000-00-00 00:00:00" Then
                Return "null"
            Else
                Return "'" & value.Replace("'", "''") & "'"
            End If
        ElseIf DataType Is GetType(Integer) OrElse DataType Is GetType(Double) Then
            Dim number As Double
            ' Integer and Double values are checked with the invariant culture and returned
            ' unquoted; for example, "12.5" gives 12.5, and "1,5" throws FormatException.
            If Not Double.TryParse(value, Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, number) Then
                Throw New FormatException("数値の形式が正しくありません。:" & value)
            End If
            Return value
        End If
        ' Every other type, for example Decimal or Boolean, is sent as quoted text. CRLF is
        ' replaced by a vertical tab and quotes are doubled, so "a'b" becomes 'a''b'.
        Return "'" & value.Replace(vbCrLf, vbVerticalTab).Replace("'", "''") & "'"
    End Function

    ''' <summary>
    ''' Returns Integer.MinValue for DBNull, so callers testing &gt; 0 treat NULL like zero rows. A
    ''' value of Nothing becomes 0 through CInt.
    ''' </summary>
    Public Function DBGetInt(ByVal obj As Object) As Integer
        Return If(IsDBNull(obj), Integer.MinValue, CInt(obj))
    End Function

    ''' <summary>
    ''' Returns Date.MinValue for DBNull; otherwise CDate converts the value.
    ''' </summary>
    Public Function DBGetDate(ByVal obj As Object) As Date
        Return If(IsDBNull(obj), Date.MinValue, CDate(obj))
    End Function

    ''' <summary>
    ''' Overridable, so a subclass can replace this check. The binary export and the update
    ''' extraction use it to choose between the _FS tables and the older ones.
    ''' </summary>
    Public Overridable Function IsMigratedToFilestream() As Boolean
        Return mAdo.DatabaseIsMigratedToFilestream()
    End Function

#Region "IDisposable Support"
    ''' <summary>
    ''' Closes and disposes the shared connection if one was opened. mCn is not set back to Nothing,
    ''' so Cn returns the disposed object afterwards and the instance should not be used again.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        If Not mCn Is Nothing Then
            If mCn.State = ConnectionState.Open Then
                mCn.Close()
            End If
            mCn.Dispose()
        End If
    End Sub
#End Region

End Class
