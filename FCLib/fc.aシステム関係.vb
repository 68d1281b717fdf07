Imports System.IO

''' <summary>What the system helpers share: the edition, where _アウトプット sends messages, and the end/log hooks a host sets.</summary>
Public Class aシステム関係_DATA
    Public Enum _アウトプット_出力形式_enum
        MsgBox
        Log4net
        TBL_
    End Enum
    Public Shared __Edition As en.FC_エディション = en.FC_エディション.居宅版_スタンダード
    Public Shared _アウトプット_出力形式 As _アウトプット_出力形式_enum = _アウトプット_出力形式_enum.MsgBox
    ''' <summary>Raised by 強制終了 instead of ending the process when a host handles it.</summary>
    Public Shared Event _evEnd()
    ''' <summary>Raised by _アウトプット when messages go to a log (Log4net).</summary>
    Public Shared Event _evLog(ByVal message As String, ByVal ex As Exception)

    Friend Shared Function RaiseEnd() As Boolean
        If _evEndEvent Is Nothing Then Return False
        RaiseEvent _evEnd()
        Return True
    End Function
    Friend Shared Sub RaiseLog(ByVal message As String, ByVal ex As Exception)
        RaiseEvent _evLog(message, ex)
    End Sub
End Class

Namespace fc
    Partial Public Module fc

        ''' <summary>The program, its files and the machine it runs on.</summary>
        Public Class aシステム関係

            ''' <summary>The folder of the running program (no trailing separator).</summary>
            Public Shared Function 実行時のEXEパス() As String
                Return AppDomain.CurrentDomain.BaseDirectory.TrimEnd("\"c, "/"c)
            End Function
            ''' <summary>A path under the program's folder: "Log" gives "&lt;folder&gt;\Log".</summary>
            Public Shared Function 実行時のEXEパスを追加した完全パスを作成(ByVal inPath As String) As String
                Dim w As String = 実行時のEXEパス()
                If "\" <> Mid(inPath, 1, 1) Then w &= "\"
                Return w & inPath
            End Function
            ''' <summary>The running program's name without extension.</summary>
            Public Shared Function 実行時のEXE名() As String
                Dim asm = If(Reflection.Assembly.GetEntryAssembly(), Reflection.Assembly.GetCallingAssembly())
                Return Path.GetFileNameWithoutExtension(asm.Location)
            End Function

            ''' <summary>Ends the program (a host that handles _evEnd decides instead).</summary>
            Public Shared Sub 強制終了()
                If aシステム関係_DATA.RaiseEnd() Then Exit Sub
                Environment.Exit(0)
            End Sub

            ''' <summary>Starts a program (a command line); is終了するまで待つ waits for it, keeping the window painted. A failed start ends the program.</summary>
            Public Shared Function プログラムの起動(ByVal プログラム名_フルパス As String, Optional ByVal is終了するまで待つ As Boolean = True, Optional ByVal 起動後のウィンドウスタイル As AppWinStyle = AppWinStyle.NormalFocus) As Boolean
                Try
                    ' The callers join the program's folder and name with "\"; elsewhere than Windows the started program
                    ' takes its own folder (where its assemblies are) from that path, so it is given with this system's separator.
                    Dim id As Integer = Shell(プログラム名_フルパス.Replace("\"c, Path.DirectorySeparatorChar), 起動後のウィンドウスタイル, False)
                    If is終了するまで待つ Then
                        Dim p As Process = Nothing
                        Try
                            p = Process.GetProcessById(id)
                        Catch ex As ArgumentException
                            p = Nothing
                        End Try
                        If p IsNot Nothing Then
                            Do Until p.WaitForExit(500)
                                _DoEvents()
                            Loop
                        End If
                    End If
                Catch ex As Exception
                    MsgBox("プログラムの起動:" & ex.Message)
                    強制終了()
                End Try
                Return True
            End Function

            ''' <summary>Opens a URL, mail address (mailto:) or folder with the system's handler.</summary>
            Public Shared Sub URLまたはMailで開く(ByVal url As String)
                Try
                    Process.Start(url)
                Catch ex As Exception
                    _アウトプット("開けませんでした：" & url & vbCr & ex.Message, MsgBoxStyle.OkOnly, Nothing)
                End Try
            End Sub
            ''' <summary>Opens a page in Internet Explorer; where there is none, in the system's browser.</summary>
            Public Shared Sub ブラウザをIE限定で開く(ByVal url As String)
                Dim ie As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles), "Internet Explorer\iexplore.exe")
                Try
                    If File.Exists(ie) Then
                        Process.Start(ie, url)
                    Else
                        Process.Start(url)
                    End If
                Catch ex As Exception
                    _アウトプット("開けませんでした：" & url & vbCr & ex.Message, MsgBoxStyle.OkOnly, Nothing)
                End Try
            End Sub

            ''' <summary>The program's version "major.minor.build.revision".</summary>
            Public Shared Function バージョン番号() As String
                Dim asm = If(Reflection.Assembly.GetEntryAssembly(), Reflection.Assembly.GetCallingAssembly())
                Return asm.GetName().Version.ToString()
            End Function
            ''' <summary>The short version "major.minor.build" (as the update files are numbered).</summary>
            Public Shared Function バージョン番号_簡易() As String
                Dim asm = If(Reflection.Assembly.GetEntryAssembly(), Reflection.Assembly.GetCallingAssembly())
                Return asm.GetName().Version.ToString(3)
            End Function
            ''' <summary>The version of the program file downloaded into the download folder beside the EXE ("" when none).</summary>
            Public Shared Function downloadフォルダ内のexe_バージョン番号() As String
                Dim f As String = Path.Combine(実行時のEXEパスを追加した完全パスを作成("download"), 実行時のEXE名() & ".exe")
                If Not File.Exists(f) Then Return ""
                Dim v = FileVersionInfo.GetVersionInfo(f)
                Return String.Format("{0}.{1}.{2}", v.FileMajorPart, v.FileMinorPart, v.FileBuildPart)
            End Function
            ''' <summary>A dotted version as one comparable number: "5.2.31" gives 50231 (parts after the first take two digits).</summary>
            Public Shared Function GetIntegerVersionNumber(ByVal version As String) As Integer
                Dim p() As String = If(version, "").Split("."c)
                Dim n As Integer = 0
                For i As Integer = 0 To Math.Min(2, p.Length - 1)
                    n = n * If(i = 0, 1, 100) + ToInt(p(i))
                Next
                For i As Integer = p.Length To 2
                    n *= 100
                Next
                Return n
            End Function

            ''' <summary>The operating system's name and version.</summary>
            Public Shared Function GetOS_VersionInfo() As String
                Return My.Computer.Info.OSFullName & " " & Environment.OSVersion.Version.ToString()
            End Function
            Public Shared Function GetCPU種別() As String
                Return If(Environment.Is64BitOperatingSystem, "x64", "x86") & " (" & Environment.ProcessorCount & " cores)"
            End Function
            Public Shared Function Get物理メモリサイズ_MB単位() As Long
                Return CLng(My.Computer.Info.TotalPhysicalMemory \ (1024UL * 1024UL))
            End Function
            ''' <summary>The kind of a drive ("C:"), as Windows numbers them: 2 removable, 3 fixed, 4 network, 5 CD-ROM;
            ''' a drive that does not exist, or of another or unknown kind, is none of these (-1), as Windows answers no drive.</summary>
            Public Shared Function GetDriveType(ByVal drive As String) As en.DriveType
                Dim kind As IO.DriveType = IO.DriveType.NoRootDirectory
                Try
                    kind = New DriveInfo(drive).DriveType
                Catch ex As ArgumentException
                End Try
                Select Case kind
                    Case IO.DriveType.Removable : Return en.DriveType.Removable_2
                    Case IO.DriveType.Network : Return en.DriveType.Network_4
                    Case IO.DriveType.CDRom : Return en.DriveType.CDROM_5
                    Case IO.DriveType.Fixed : Return en.DriveType.HardDisk_3
                    Case Else : Return CType(-1, en.DriveType)
                End Select
            End Function
            Public Shared Function Get通常使うプリンター名() As String
                Return New Drawing.Printing.PrinterSettings().PrinterName
            End Function

            ''' <summary>A stack trace cut to the program's own frames (the lines that name a source file), else as given.</summary>
            Public Shared Function Editスタックトレース(ByVal stackTrace As String) As String
                If stackTrace Is Nothing Then Return ""
                Dim own = stackTrace.Split({vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries).Where(Function(l) l.Contains(":line ") OrElse l.Contains(":行 "))
                If own.Any() Then Return String.Join(vbCrLf, own)
                Return stackTrace
            End Function

            ''' <summary>Shows a message, or with output to a log (a console host) writes it there.</summary>
            Public Shared Function _アウトプット(ByVal message As String, Optional ByVal style As MsgBoxStyle = MsgBoxStyle.OkOnly, Optional ByVal title As Object = Nothing) As MsgBoxResult
                If aシステム関係_DATA._アウトプット_出力形式 = aシステム関係_DATA._アウトプット_出力形式_enum.Log4net Then
                    aシステム関係_DATA.RaiseLog(message, Nothing)
                    Return MsgBoxResult.Ok
                End If
                Return MsgBox(message, style, title)
            End Function
        End Class

        ''' <summary>Files and folders. A failure is shown and ends the program, as the callers expect.</summary>
        Public Class fファイル関係
            Private Shared Function Fail(Of T)(ByVal what As String, ByVal ex As Exception) As T
                MsgBox(what & ":" & ex.Message)
                aシステム関係.強制終了()
                Return Nothing
            End Function

            Public Shared Function Isフォルダが存在(ByVal フォルダフルパス As String) As Boolean
                Return Directory.Exists(フォルダフルパス)
            End Function
            ''' <summary>The file exists; a name with * or ? asks whether any file matches.</summary>
            Public Shared Function Isファイルが存在(ByVal ファイルフルパス As String) As Boolean
                Dim p As Integer = InStrRev(ファイルフルパス, "\")
                If p > 0 Then
                    Dim name As String = Mid(ファイルフルパス, p + 1)
                    If name.Contains("*") OrElse name.Contains("?") Then
                        Dim folder As String = Mid(ファイルフルパス, 1, p - 1)
                        Return Directory.Exists(folder) AndAlso UBound(ファイル名の全取得(folder, name)) > 0
                    End If
                End If
                Return File.Exists(ファイルフルパス)
            End Function
            Public Shared Function ファイルを削除(ByVal ファイルフルパス As String) As Boolean
                Try
                    File.Delete(ファイルフルパス)
                    Return True
                Catch ex As Exception
                    Return Fail(Of Boolean)("ファイルを削除", ex)
                End Try
            End Function
            Public Shared Function ファイルを複写(ByVal から As String, ByVal へ As String) As Boolean
                Try
                    File.Copy(から, へ, True)
                    Return True
                Catch ex As Exception
                    Return Fail(Of Boolean)("ファイルを複写", ex)
                End Try
            End Function
            ''' <summary>Renames (moves) a file; False when it fails.</summary>
            Public Shared Function ファイルの変名(ByVal から As String, ByVal へ As String) As Boolean
                Try
                    If File.Exists(へ) Then File.Delete(へ)
                    File.Move(から, へ)
                    Return True
                Catch ex As IOException
                    Return False
                Catch ex As UnauthorizedAccessException
                    Return False
                End Try
            End Function
            Public Shared Function フォルダを作成(ByVal フォルダフルパス As String) As Boolean
                Try
                    Directory.CreateDirectory(フォルダフルパス)
                    Return True
                Catch ex As Exception
                    Return Fail(Of Boolean)("フォルダを作成", ex)
                End Try
            End Function
            ''' <summary>Deletes a folder with everything in it.</summary>
            Public Shared Function フォルダを削除(ByVal フォルダフルパス As String) As Boolean
                Try
                    If Directory.Exists(フォルダフルパス) Then Directory.Delete(フォルダフルパス, True)
                    Return True
                Catch ex As Exception
                    Return Fail(Of Boolean)("フォルダを削除", ex)
                End Try
            End Function
            Public Shared Function ファイルのサイズを取得(ByVal ファイルフルパス As String) As Long
                Try
                    Return New FileInfo(ファイルフルパス).Length
                Catch ex As Exception
                    Return Fail(Of Long)("ファイルのサイズを取得", ex)
                End Try
            End Function
            ''' <summary>Names are matched without case, as on Windows (DoMaintenance asks for "FirstCareV5.EXE").</summary>
            Public Shared Function ファイルの更新日を取得(ByVal ファイルフルパス As String) As Date
                Dim dir As String = Path.GetDirectoryName(ファイルフルパス)
                If Not File.Exists(ファイルフルパス) AndAlso Directory.Exists(dir) Then ファイルフルパス = If(Directory.GetFiles(dir).FirstOrDefault(Function(f) String.Equals(Path.GetFileName(f), Path.GetFileName(ファイルフルパス), StringComparison.OrdinalIgnoreCase)), ファイルフルパス)
                Return File.GetLastWriteTime(ファイルフルパス)
            End Function
            Public Shared Function ファイルの作成日を取得(ByVal ファイルフルパス As String) As Date
                Return File.GetCreationTime(ファイルフルパス)
            End Function

            ' Index 0 is always an empty placeholder and the paths start at 1; no match gives {""}.
            Private Shared Function WithPlaceholder(ByVal items As String()) As String()
                Dim result(items.Length) As String
                result(0) = ""
                Array.Copy(items, 0, result, 1, items.Length)
                Return result
            End Function
            ''' <summary>The files in a folder matching the pattern, full paths from index 1 (index 0 is "").</summary>
            Public Shared Function ファイル名の全取得(ByVal フォルダフルパス As String, Optional ByVal ワイルドカード As String = "*.*") As String()
                Try
                    Return WithPlaceholder(Directory.GetFiles(フォルダフルパス, ワイルドカード))
                Catch ex As Exception
                    Return Fail(Of String())("ファイル名の全取得", ex)
                End Try
            End Function
            ''' <summary>The folders in a folder matching the pattern, full paths from index 1 (index 0 is "").</summary>
            Public Shared Function フォルダ名の全取得(ByVal フォルダフルパス As String, Optional ByVal ワイルドカード As String = "*.*") As String()
                Try
                    Return WithPlaceholder(Directory.GetDirectories(フォルダフルパス, If(ワイルドカード = "*.*", "*", ワイルドカード)))
                Catch ex As Exception
                    Return Fail(Of String())("フォルダ名の全取得", ex)
                End Try
            End Function
            Public Shared Function デスクトップ_フォルダ名取得() As String
                Return Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
            End Function
            Public Shared Function カレントフォルダを取得() As String
                Return Directory.GetCurrentDirectory()
            End Function
        End Class

        ''' <summary>This computer on the network.</summary>
        Public Class nネットワーク関係
            Public Shared Function コンピュータ名() As String
                Return Environment.MachineName
            End Function
            ''' <summary>The host answers a ping within the time (ms).</summary>
            Public Shared Function IsPing成功(ByVal host As String, Optional ByVal timeout As Integer = 1000) As Boolean
                Try
                    Using p As New Net.NetworkInformation.Ping()
                        Return p.Send(host, timeout).Status = Net.NetworkInformation.IPStatus.Success
                    End Using
                Catch ex As Net.NetworkInformation.PingException
                    Return False
                End Try
            End Function
            Public Shared Function Isネットワークに接続済み() As Boolean
                Return Net.NetworkInformation.NetworkInterface.GetIsNetworkAvailable()
            End Function
            ''' <summary>Each network interface that is up: its name, addresses and MAC, a line each.</summary>
            Public Shared Function GetNetworkInfo() As String
                Dim sb As New Text.StringBuilder
                For Each ni In Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces()
                    If ni.OperationalStatus <> Net.NetworkInformation.OperationalStatus.Up Then Continue For
                    Dim ips = ni.GetIPProperties().UnicastAddresses.Select(Function(a) a.Address.ToString())
                    sb.AppendLine(ni.Name & " " & String.Join(",", ips) & " " & ni.GetPhysicalAddress().ToString())
                Next
                Return sb.ToString()
            End Function
        End Class

        ''' <summary>The wait cursor while work runs.</summary>
        Public Class cカーソル関係
            Public Shared Sub WaitCursor(ByVal f As Control)
                If f IsNot Nothing Then f.Cursor = Cursors.WaitCursor
                Cursor.Current = Cursors.WaitCursor
            End Sub
            Public Shared Sub DefaultCursor(ByVal f As Control)
                If f IsNot Nothing Then f.Cursor = Cursors.Default
                Cursor.Current = Cursors.Default
            End Sub
        End Class
    End Module
End Namespace
