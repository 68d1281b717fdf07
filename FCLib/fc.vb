Imports System.Text

' fc: the helpers every part calls as fc.X (VB: Imports FCLib / FCLib.fc; C#: using FCLib.fc; fc.X).
' Data access (fc.AdoObj_*) lives beside this in FCLib/Data.
Namespace fc
    Partial Public Module fc

#Region "edition and mode flags (set by the program at start-up, login and mode switches)"
        ' The three work modes are one state: setting one switches to it (the mode-switch buttons rely on
        ' this), so at most one is True. Is居宅支援モード is the start state.
        Private m提供モード As en.en提供モード = en.en提供モード.居宅支援モード

        Private Function SetMode(mode As en.en提供モード, value As Boolean) As Boolean
            If value Then
                m提供モード = mode
            ElseIf m提供モード = mode Then
                m提供モード = en.en提供モード.居宅支援モード
            End If
            Return value
        End Function

        Public Property Is居宅支援モード As Boolean
            Get
                Return m提供モード = en.en提供モード.居宅支援モード
            End Get
            Set(value As Boolean)
                SetMode(en.en提供モード.居宅支援モード, value)
            End Set
        End Property
        Public Property Isサービス提供モード As Boolean
            Get
                Return m提供モード = en.en提供モード.サービス提供モード
            End Get
            Set(value As Boolean)
                SetMode(en.en提供モード.サービス提供モード, value)
            End Set
        End Property
        Public Property Is居住モード As Boolean
            Get
                Return m提供モード = en.en提供モード.居住モード
            End Get
            Set(value As Boolean)
                SetMode(en.en提供モード.居住モード, value)
            End Set
        End Property

        ' Editions: set from the licence at login (or by the start switches -4, -5, -6, -9).
        Public Property Is小規模多機能版_認証済み As Boolean
        Public Property Is高齢者住宅版_認証済み As Boolean
        Public Property Is生活介護版 As Boolean
        Public Property Is特養版 As Boolean
        Public Property Is小規模特養版 As Boolean
        Public Property Is老健版 As Boolean
        Public Property Is介護医療院版 As Boolean
        Public Property Is居宅版固定 As Boolean
        Public Property Is訪問介護12モード As Boolean
        Public Property Is体験版ボタン押下による体験版モード As Boolean
        Public Property Isスプラッシュスクリーン消去 As Boolean
        Public Property User_Updaterからの自動起動 As String = ""
        Public Property _メール着信モード As en.メール着信モード = en.メール着信モード.非初期化

        ''' <summary>The facility editions (特養, 老健, 生活介護, 介護医療院).</summary>
        Public ReadOnly Property Is施設系 As Boolean
            Get
                Return Is特養版 OrElse Is小規模特養版 OrElse Is老健版 OrElse Is生活介護版 OrElse Is介護医療院版
            End Get
        End Property

        ''' <summary>The home-care edition: neither a facility edition nor 小規模多機能/高齢者住宅.</summary>
        Public ReadOnly Property Is居宅版 As Boolean
            Get
                If Is居宅版固定 Then Return True
                Return Not (Is施設系 OrElse Is小規模多機能版_認証済み OrElse Is高齢者住宅版_認証済み)
            End Get
        End Property
#End Region

#Region "program state"
        ''' <summary>The command line as the program saw it (filled at start-up).</summary>
        Public コマンドライン() As String = New String() {}
        Public _印刷ビットマップ_データ As Bitmap
        Private mIniFc, mIniMsg, mIniColor As cIniFile
        ''' <summary>FirstCare.ini beside the EXE (the program sets it at start-up; read from there until then).</summary>
        Public Property IniFc As cIniFile
            Get
                If mIniFc Is Nothing Then mIniFc = New cIniFile(aシステム関係.実行時のEXEパスを追加した完全パスを作成("FirstCare.ini"))
                Return mIniFc
            End Get
            Set(value As cIniFile)
                mIniFc = value
            End Set
        End Property
        ''' <summary>Message.Ini beside the EXE: the texts of the message codes.</summary>
        Public Property IniMsg As cIniFile
            Get
                If mIniMsg Is Nothing Then mIniMsg = New cIniFile(aシステム関係.実行時のEXEパスを追加した完全パスを作成("Message.Ini"))
                Return mIniMsg
            End Get
            Set(value As cIniFile)
                mIniMsg = value
            End Set
        End Property
        ''' <summary>Color.Ini beside the EXE: the screen colours.</summary>
        Public Property IniColor As cIniFile
            Get
                If mIniColor Is Nothing Then mIniColor = New cIniFile(aシステム関係.実行時のEXEパスを追加した完全パスを作成("Color.Ini"))
                Return mIniColor
            End Get
            Set(value As cIniFile)
                mIniColor = value
            End Set
        End Property
#End Region

#Region "debug and run-time helpers"
        ''' <summary>True when built for debugging or started with a debugger.</summary>
        Public Function _IsDebug() As Boolean
#If DEBUG Then
            Return True
#Else
            Return Debugger.IsAttached
#End If
        End Function

        ''' <summary>True while a designer hosts the control (no program has started).</summary>
        Public Function _Isデザインモード() As Boolean
            Return System.ComponentModel.LicenseManager.UsageMode = System.ComponentModel.LicenseUsageMode.Designtime _
                OrElse Process.GetCurrentProcess().ProcessName.Equals("devenv", StringComparison.OrdinalIgnoreCase)
        End Function

        ''' <summary>True when a test runner (xunit, nunit, mstest) hosts the code.</summary>
        Public ReadOnly Property IsUnitTesting As Boolean
            Get
                Static result As Boolean? = Nothing
                If result Is Nothing Then
                    result = AppDomain.CurrentDomain.GetAssemblies().Any(Function(a) a.FullName.StartsWith("xunit", StringComparison.OrdinalIgnoreCase) _
                        OrElse a.FullName.StartsWith("nunit", StringComparison.OrdinalIgnoreCase) _
                        OrElse a.FullName.StartsWith("Microsoft.VisualStudio.TestPlatform", StringComparison.OrdinalIgnoreCase))
                End If
                Return result.Value
            End Get
        End Property

        ''' <summary>A check the program expects to hold: when it fails the message is logged, and shown in a debug run.</summary>
        Public Sub _Assert(ByVal 条件 As Boolean, Optional ByVal メッセージ As String = "")
            If 条件 Then Exit Sub
            Global.FCLib.PropLog.Debugログ出力("Assert: " & メッセージ & vbCrLf & Environment.StackTrace)
            If _IsDebug() AndAlso Not IsUnitTesting AndAlso Environment.UserInteractive Then
                MsgBox("Assert: " & メッセージ, MsgBoxStyle.Exclamation)
            End If
        End Sub

        ''' <summary>Reports an exception the program raised itself (logged and thrown).</summary>
        Public Sub _Exception(ByVal メッセージ As String)
            Global.FCLib.PropLog.Debugログ出力("Exception: " & メッセージ)
            Throw New ApplicationException(メッセージ)
        End Sub

        Public Sub _DoEvents()
            Application.DoEvents()
        End Sub

        Public Sub _Sleep(ByVal ミリ秒 As Integer)
            Threading.Thread.Sleep(ミリ秒)
        End Sub

        Public Function _MinValue(ByVal a As Integer, ByVal b As Integer) As Integer
            Return Math.Min(a, b)
        End Function
        Public Function _MaxValue(ByVal a As Integer, ByVal b As Integer) As Integer
            Return Math.Max(a, b)
        End Function
#End Region

#Region "conversions"
        ''' <summary>
        ''' A number from text or a value: blanks, Nothing, DBNull and text that is no number give 0; a
        ''' fraction is cut ("12.9" gives 12). Full-width digits count. With is警告 a value that is no
        ''' number is written to the debug log.
        ''' </summary>
        Public Function ToInt(ByVal 値 As Object, Optional ByVal is警告 As Boolean = False) As Integer
            If 値 Is Nothing OrElse TypeOf 値 Is DBNull Then Return 0
            If TypeOf 値 Is Boolean Then Return If(CBool(値), 1, 0)
            If TypeOf 値 Is [Enum] Then Return Convert.ToInt32(値)
            If TypeOf 値 Is Date Then Return 0
            Dim s As String = StrConv(値.ToString(), VbStrConv.Narrow).Trim()
            If s = "" Then Return 0
            Dim d As Double
            If Double.TryParse(s, Globalization.NumberStyles.Any, Globalization.CultureInfo.InvariantCulture, d) Then
                If d > Integer.MaxValue OrElse d < Integer.MinValue Then Return 0
                Return CInt(Math.Truncate(d))
            End If
            ' A coded value ("2.あり", "3.Ⅰ") counts by its leading number, as Val reads it.
            Dim m As Text.RegularExpressions.Match = Text.RegularExpressions.Regex.Match(s, "^[+-]?\d+")
            If m.Success AndAlso Double.TryParse(m.Value, Globalization.NumberStyles.Any, Globalization.CultureInfo.InvariantCulture, d) Then
                If d > Integer.MaxValue OrElse d < Integer.MinValue Then Return 0
                Return CInt(d)
            End If
            If is警告 Then Global.FCLib.PropLog.Debugログ出力("ToInt: not a number [" & s & "]")
            Return 0
        End Function

        Public Function ToStr(ByVal 値 As Object) As String
            If 値 Is Nothing OrElse TypeOf 値 Is DBNull Then Return ""
            Return 値.ToString()
        End Function

        ''' <summary>Bytes as hexadecimal text, two upper-case digits a byte: {&amp;H41, &amp;H0A} gives "410A".</summary>
        <System.Runtime.CompilerServices.Extension()>
        Public Function To16進数文字列FromByteArray(ByVal bytes As Byte()) As String
            If bytes Is Nothing Then Return ""
            Dim sb As New StringBuilder(bytes.Length * 2)
            For Each b As Byte In bytes
                sb.Append(b.ToString("X2"))
            Next
            Return sb.ToString()
        End Function

        ''' <summary>Back from To16進数文字列FromByteArray; an odd last digit is dropped.</summary>
        Public Function ToByteArrayFrom16進数文字列(ByVal s As String) As Byte()
            If s Is Nothing Then Return New Byte() {}
            Dim n As Integer = s.Length \ 2
            Dim bytes(n - 1) As Byte
            For i As Integer = 0 To n - 1
                bytes(i) = Convert.ToByte(s.Substring(i * 2, 2), 16)
            Next
            Return bytes
        End Function

        ''' <summary>The row of the kana table (あ=0, か=1, ... わ=9) that a reading starts in; -1 when it starts in none.</summary>
        Public Function get__よみインデックス(ByVal よみ As String) As Integer
            Return s文字関係.よみIndex(よみ)
        End Function

        ''' <summary>The last day of d's month.</summary>
        Public Function Get月の末日(ByVal d As Date) As Integer
            Return Date.DaysInMonth(d.Year, d.Month)
        End Function

        ''' <summary>
        ''' A monthly schedule row (対象_サービスコード, 対象_総合事業_適用開始年月) carries the key built from a
        ''' service code and the yyyymm of its start month ("A21001" &amp; "202404").
        ''' </summary>
        Public Function IsEqual_サービス年月(ByVal サービス年月キー As String, ByVal 月間行 As Object) As Boolean
            Return サービス年月キー = CStr(月間行.対象_サービスコード) & d日付関係.西暦YM_Int(CDate(月間行.対象_総合事業_適用開始年月)).ToString()
        End Function

        ''' <summary>
        ''' A unit-management row (総合事業 own service) and an office display row are the same entry: same
        ''' office, same service type (its first two characters), same service code, start month and insurer.
        ''' </summary>
        Public Function IsEqual_総合事業_独自サービスコードとサービスコード(ByVal 単位数管理行 As Object, ByVal 表示行 As Object) As Boolean
            Return Left(CStr(単位数管理行.サービス種類コード), 2) = Left(CStr(表示行.サービス種類), 2) _
                AndAlso CStr(単位数管理行.FK_サービス提供事業所番号) = CStr(表示行.FK_事業所番号) _
                AndAlso CStr(単位数管理行.サービスコード) = CStr(表示行.サービスコード) _
                AndAlso CDate(単位数管理行.適用開始年月) = CDate(表示行.適用開始年月) _
                AndAlso CStr(単位数管理行.証記載保険者番号) = CStr(表示行.証記載保険者番号)
        End Function
#End Region

        ''' <summary>Writes the schema script to SQL.ini beside the EXE (start switch -mig).</summary>
        Public Sub writeSQL_Ini_Text(ByVal text As String)
            IO.File.WriteAllText(aシステム関係.実行時のEXEパスを追加した完全パスを作成("SQL.ini"), text, Encoding.Default)
        End Sub

    End Module
End Namespace
