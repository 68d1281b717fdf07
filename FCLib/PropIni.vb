Imports System.Collections.Concurrent

''' <summary>
''' The settings kept in INI files beside the EXE: FirstCare.ini unless a caller names another file
''' (color.ini, ...). Each named setting reads and writes one key: PrintOption* and Print* settings
''' in [印刷オプション], IsDebug* switches in [Debug] (as FirstCare.ini's [Debug] 多重起動許可=1),
''' the database in [MSEE] (ds, instance, db), colours in color.ini; a switch is on when its value is
''' 1 (or True).
''' </summary>
Public Module PropIni
    Public Const FirstCareIni As String = "FirstCare.ini"
    Private ReadOnly mFiles As New ConcurrentDictionary(Of String, cIniFile)(StringComparer.OrdinalIgnoreCase)

    Private Function IniOf(ByVal file As String) As cIniFile
        If String.IsNullOrEmpty(file) Then file = FirstCareIni
        Dim full As String = If(IO.Path.IsPathRooted(file), file, Global.FCLib.fc.fc.aシステム関係.実行時のEXEパスを追加した完全パスを作成(file))
        Return mFiles.GetOrAdd(full, Function(p) New cIniFile(p))
    End Function

    Public Function GetString(ByVal section As String, ByVal key As String, Optional ByVal file As String = FirstCareIni) As String
        Return IniOf(file).GetString(section, key)
    End Function
    Public Sub SetString(ByVal section As String, ByVal key As String, ByVal value As String, Optional ByVal file As String = FirstCareIni)
        IniOf(file).PutString(section, key, If(value, ""))
    End Sub
    Public Function GetInt(ByVal section As String, ByVal key As String, Optional ByVal file As String = FirstCareIni) As Integer
        Return Global.FCLib.fc.fc.ToInt(GetString(section, key, file))
    End Function
    Private Function GetBool(ByVal section As String, ByVal key As String) As Boolean
        Dim s As String = GetString(section, key)
        Return s = "1" OrElse s.Equals("True", StringComparison.OrdinalIgnoreCase)
    End Function
    Private Sub SetBool(ByVal section As String, ByVal key As String, ByVal value As Boolean)
        SetString(section, key, If(value, "1", "0"))
    End Sub
    Private Function GetColor(ByVal section As String, ByVal key As String, ByVal defaultColor As Color) As Color
        Dim s As String = GetString(section, key, "color.ini")
        If s = "" Then Return defaultColor
        Return ToRGB(s, 255)
    End Function

    ''' <summary>"R,G,B" as a colour with the given alpha: ("164,203,247", 255) gives that opaque colour.</summary>
    Public Function ToRGB(ByVal rgb As String, Optional ByVal alpha As Integer = 255) As Color
        Dim p() As String = If(rgb, "").Split(","c)
        Dim v(2) As Integer
        For i As Integer = 0 To Math.Min(2, p.Length - 1)
            v(i) = Math.Max(0, Math.Min(255, Global.FCLib.fc.fc.ToInt(p(i))))
        Next
        Return Color.FromArgb(alpha, v(0), v(1), v(2))
    End Function

    ''' <summary>The SQL Server named in [MSEE] ds (blank: this computer).</summary>
    Public Property MSEE_ServerName As String
        Get
            Return GetString("MSEE", "ds")
        End Get
        Set(value As String)
            SetString("MSEE", "ds", value)
        End Set
    End Property
    Public Property MSEE_InstanceName As String
        Get
            Return GetString("MSEE", "instance")
        End Get
        Set(value As String)
            SetString("MSEE", "instance", value)
        End Set
    End Property
    Public Property MSEE_DbName As String
        Get
            Return GetString("MSEE", "db")
        End Get
        Set(value As String)
            SetString("MSEE", "db", value)
        End Set
    End Property
    ''' <summary>The server is this computer: ds blank, ".", "(local)", localhost or this computer's name.</summary>
    Public ReadOnly Property MSEE_ServerIsLocal As Boolean
        Get
            Dim s As String = MSEE_ServerName.Trim()
            Return s = "" OrElse s = "." OrElse s.Equals("(local)", StringComparison.OrdinalIgnoreCase) _
                OrElse s.Equals("localhost", StringComparison.OrdinalIgnoreCase) OrElse s = "127.0.0.1" _
                OrElse s.Equals(Environment.MachineName, StringComparison.OrdinalIgnoreCase)
        End Get
    End Property

    ''' <summary>The support page the main frame opens.</summary>
    Public ReadOnly Property GetNavigateUrl As String
        Get
            Return GetString("URL", "NavigateUrl")
        End Get
    End Property

    ''' <summary>Where the main frame stood when it was last closed ("x,y").</summary>
    Public Property 起動時の座標 As Point
        Get
            Dim p() As String = GetString("画面", "起動時の座標").Split(","c)
            If p.Length < 2 Then Return Point.Empty
            Return New Point(Global.FCLib.fc.fc.ToInt(p(0)), Global.FCLib.fc.fc.ToInt(p(1)))
        End Get
        Set(value As Point)
            SetString("画面", "起動時の座標", value.X & "," & value.Y)
        End Set
    End Property

        Public Property PrintOption個人情報印刷抑止_計画書_アセスメント等 As en.印刷_セキュリティ考慮
            Get
                Return CType(GetInt("印刷オプション", "個人情報印刷抑止_計画書_アセスメント等"), en.印刷_セキュリティ考慮)
            End Get
            Set(value As en.印刷_セキュリティ考慮)
                SetString("印刷オプション", "個人情報印刷抑止_計画書_アセスメント等", CInt(value).ToString())
            End Set
        End Property
        Public Property 計画書_居宅_署名欄 As Integer
            Get
                Return GetInt("計画書", "居宅_署名欄")
            End Get
            Set(value As Integer)
                SetString("計画書", "居宅_署名欄", value.ToString())
            End Set
        End Property
        Public Property IsDebug_中山間利用者加算設定ダイアログ表示 As Boolean
            Get
                Return GetBool("Debug", "中山間利用者加算設定ダイアログ表示")
            End Get
            Set(value As Boolean)
                SetBool("Debug", "中山間利用者加算設定ダイアログ表示", value)
            End Set
        End Property
        Public Function Get介護予防_文字色() As Color
            Return GetColor("色", "介護予防_文字色", Color.Black)
        End Function
        Public Property 計画書_予防_支援計画フォント大 As Boolean
            Get
                Return GetBool("計画書", "予防_支援計画フォント大")
            End Get
            Set(value As Boolean)
                SetBool("計画書", "予防_支援計画フォント大", value)
            End Set
        End Property
        Public Property PrintOption個人情報印刷抑止 As en.印刷_セキュリティ考慮
            Get
                Return CType(GetInt("印刷オプション", "個人情報印刷抑止"), en.印刷_セキュリティ考慮)
            End Get
            Set(value As en.印刷_セキュリティ考慮)
                SetString("印刷オプション", "個人情報印刷抑止", CInt(value).ToString())
            End Set
        End Property
        Public Property IsDebug_各種年月コンボ延長月数 As Integer
            Get
                Return GetInt("Debug", "各種年月コンボ延長月数")
            End Get
            Set(value As Integer)
                SetString("Debug", "各種年月コンボ延長月数", value.ToString())
            End Set
        End Property
        Public Property IsDebug_小規模多機能版で毎月繰り返しの居住サービスに対応済み As Boolean
            Get
                Return GetBool("Debug", "小規模多機能版で毎月繰り返しの居住サービスに対応済み")
            End Get
            Set(value As Boolean)
                SetBool("Debug", "小規模多機能版で毎月繰り返しの居住サービスに対応済み", value)
            End Set
        End Property
        Public Property PrintOption医療保険請求_様式四_Is公費の負担金額を記載_0円でも記載 As Boolean
            Get
                Return GetBool("印刷オプション", "医療保険請求_様式四_Is公費の負担金額を記載_0円でも記載")
            End Get
            Set(value As Boolean)
                SetBool("印刷オプション", "医療保険請求_様式四_Is公費の負担金額を記載_0円でも記載", value)
            End Set
        End Property
        Public Property 計画書_療養管理指導_控印刷 As String
            Get
                Return GetString("計画書", "療養管理指導_控印刷")
            End Get
            Set(value As String)
                SetString("計画書", "療養管理指導_控印刷", value)
            End Set
        End Property
        Public Property Is印刷_週間計画書_サービス事業所名なし As Boolean
            Get
                Return GetBool("印刷", "週間計画書_サービス事業所名なし")
            End Get
            Set(value As Boolean)
                SetBool("印刷", "週間計画書_サービス事業所名なし", value)
            End Set
        End Property
        Public Property Is印刷_週間計画書_サービス提供時間あり As Boolean
            Get
                Return GetBool("印刷", "週間計画書_サービス提供時間あり")
            End Get
            Set(value As Boolean)
                SetBool("印刷", "週間計画書_サービス提供時間あり", value)
            End Set
        End Property
        Public Property 訪問看護計画報告_指示書の発行元医師情報は印刷しない As Boolean
            Get
                Return GetBool("訪問看護計画報告", "指示書の発行元医師情報は印刷しない")
            End Get
            Set(value As Boolean)
                SetBool("訪問看護計画報告", "指示書の発行元医師情報は印刷しない", value)
            End Set
        End Property
        Public Property PrintOption医療保険請求_様式四_Is公費の負担金額を記載 As Boolean
            Get
                Return GetBool("印刷オプション", "医療保険請求_様式四_Is公費の負担金額を記載")
            End Get
            Set(value As Boolean)
                SetBool("印刷オプション", "医療保険請求_様式四_Is公費の負担金額を記載", value)
            End Set
        End Property
        Public Property IsDebug_平成24年1月から表示 As Boolean
            Get
                Return GetBool("Debug", "平成24年1月から表示")
            End Get
            Set(value As Boolean)
                SetBool("Debug", "平成24年1月から表示", value)
            End Set
        End Property
        Public Property 提供経過記録_表示順 As String
            Get
                Return GetString("提供経過記録", "表示順")
            End Get
            Set(value As String)
                SetString("提供経過記録", "表示順", value)
            End Set
        End Property
        Public Property Is保存確認メッセージなし As Boolean
            Get
                Return GetBool("設定", "保存確認メッセージなし")
            End Get
            Set(value As Boolean)
                SetBool("設定", "保存確認メッセージなし", value)
            End Set
        End Property
        Public Property 計画書_居宅_担当者会議出席者捺印 As Boolean
            Get
                Return GetBool("計画書", "居宅_担当者会議出席者捺印")
            End Get
            Set(value As Boolean)
                SetBool("計画書", "居宅_担当者会議出席者捺印", value)
            End Set
        End Property
        Public Property FAX連絡票_表示順 As String
            Get
                Return GetString("FAX連絡票", "表示順")
            End Get
            Set(value As String)
                SetString("FAX連絡票", "表示順", value)
            End Set
        End Property
        Public Function Get他社スケジュール_明影色() As Color
            Return GetColor("色", "他社スケジュール_明影色", Color.White)
        End Function
        Public Property IsDebug_その他情報タブ表示 As Boolean
            Get
                Return GetBool("Debug", "その他情報タブ表示")
            End Get
            Set(value As Boolean)
                SetBool("Debug", "その他情報タブ表示", value)
            End Set
        End Property
        Public Property CSV出力_実績データ_要介護度_文字 As String
            Get
                Return GetString("CSV出力", "実績データ_要介護度_文字")
            End Get
            Set(value As String)
                SetString("CSV出力", "実績データ_要介護度_文字", value)
            End Set
        End Property
        Public Property 支援経過記録_表示順 As String
            Get
                Return GetString("支援経過記録", "表示順")
            End Get
            Set(value As String)
                SetString("支援経過記録", "表示順", value)
            End Set
        End Property
        Public Property Print月一サービス_実回数印刷 As Boolean
            Get
                Return GetBool("印刷オプション", "月一サービス_実回数印刷")
            End Get
            Set(value As Boolean)
                SetBool("印刷オプション", "月一サービス_実回数印刷", value)
            End Set
        End Property
        Public Property PrintOption利用者請求書_ご利用日カレンダーを印刷する As Boolean
            Get
                Return GetBool("印刷オプション", "利用者請求書_ご利用日カレンダーを印刷する")
            End Get
            Set(value As Boolean)
                SetBool("印刷オプション", "利用者請求書_ご利用日カレンダーを印刷する", value)
            End Set
        End Property
        Public Property 売掛入金管理_自動引落しText書出しフォルダ名 As String
            Get
                Return GetString("売掛入金管理", "自動引落しText書出しフォルダ名")
            End Get
            Set(value As String)
                SetString("売掛入金管理", "自動引落しText書出しフォルダ名", value)
            End Set
        End Property
        Public Property 予防支援計画表_確認印印刷しない As Boolean
            Get
                Return GetBool("予防支援計画表", "確認印印刷しない")
            End Get
            Set(value As Boolean)
                SetBool("予防支援計画表", "確認印印刷しない", value)
            End Set
        End Property
        Public Function Get他社スケジュール_表面色() As Color
            Return GetColor("色", "他社スケジュール_表面色", Color.Gainsboro)
        End Function
        Public Function Get他社スケジュール_暗影色() As Color
            Return GetColor("色", "他社スケジュール_暗影色", Color.Gray)
        End Function
        Public Property PrintOption利用者一覧_対象年月 As Integer
            Get
                Return GetInt("印刷オプション", "利用者一覧_対象年月")
            End Get
            Set(value As Integer)
                SetString("印刷オプション", "利用者一覧_対象年月", value.ToString())
            End Set
        End Property
        Public Property 計画書_居宅_事業所用 As Boolean
            Get
                Return GetBool("計画書", "居宅_事業所用")
            End Get
            Set(value As Boolean)
                SetBool("計画書", "居宅_事業所用", value)
            End Set
        End Property
        Public Property 計画書_予防_利用者同意欄印刷 As Boolean
            Get
                Return GetBool("計画書", "予防_利用者同意欄印刷")
            End Get
            Set(value As Boolean)
                SetBool("計画書", "予防_利用者同意欄印刷", value)
            End Set
        End Property
        Public Property 訪問看護計画報告_代筆者の続柄 As String
            Get
                Return GetString("訪問看護計画報告", "代筆者の続柄")
            End Get
            Set(value As String)
                SetString("訪問看護計画報告", "代筆者の続柄", value)
            End Set
        End Property
        Public Property Print請求_五十音ソート As Boolean
            Get
                Return GetBool("印刷オプション", "請求_五十音ソート")
            End Get
            Set(value As Boolean)
                SetBool("印刷オプション", "請求_五十音ソート", value)
            End Set
        End Property
        Public Function Get他事業所_背景色() As Color
            Return GetColor("色", "他事業所_背景色", Color.White)
        End Function
        Public Property PrintOption利用提供票_福祉用具で商品名を印刷 As Boolean
            Get
                Return GetBool("印刷オプション", "利用提供票_福祉用具で商品名を印刷")
            End Get
            Set(value As Boolean)
                SetBool("印刷オプション", "利用提供票_福祉用具で商品名を印刷", value)
            End Set
        End Property
        Public Property 日常業務_報告連絡_表示順 As String
            Get
                Return GetString("日常業務", "報告連絡_表示順")
            End Get
            Set(value As String)
                SetString("日常業務", "報告連絡_表示順", value)
            End Set
        End Property
        Public Property 請求オプション_CD_R出力フォルダ As String
            Get
                Return GetString("請求オプション", "CD_R出力フォルダ")
            End Get
            Set(value As String)
                SetString("請求オプション", "CD_R出力フォルダ", value)
            End Set
        End Property
        Public Property PrintOption利用者台帳_自社サービス提供なし As Boolean
            Get
                Return GetBool("印刷オプション", "利用者台帳_自社サービス提供なし")
            End Get
            Set(value As Boolean)
                SetBool("印刷オプション", "利用者台帳_自社サービス提供なし", value)
            End Set
        End Property
        Public Property PrintOption売掛入金管理印刷_一覧表を連続印刷 As Boolean
            Get
                Return GetBool("印刷オプション", "売掛入金管理印刷_一覧表を連続印刷")
            End Get
            Set(value As Boolean)
                SetBool("印刷オプション", "売掛入金管理印刷_一覧表を連続印刷", value)
            End Set
        End Property
        Public Property PrintOptionJigyosyaSuSitei As Boolean
            Get
                Return GetBool("印刷オプション", "JigyosyaSuSitei")
            End Get
            Set(value As Boolean)
                SetBool("印刷オプション", "JigyosyaSuSitei", value)
            End Set
        End Property
        Public Property PrintOptionJigyosyaOrderSitei As Boolean
            Get
                Return GetBool("印刷オプション", "JigyosyaOrderSitei")
            End Get
            Set(value As Boolean)
                SetBool("印刷オプション", "JigyosyaOrderSitei", value)
            End Set
        End Property
        Public Property 訪問看護計画報告_計画書に何月分かを印刷する As Boolean
            Get
                Return GetBool("訪問看護計画報告", "計画書に何月分かを印刷する")
            End Get
            Set(value As Boolean)
                SetBool("訪問看護計画報告", "計画書に何月分かを印刷する", value)
            End Set
        End Property
        Public Property 訪問看護計画報告_利用者の同意日署名捺印欄を設ける As Boolean
            Get
                Return GetBool("訪問看護計画報告", "利用者の同意日署名捺印欄を設ける")
            End Get
            Set(value As Boolean)
                SetBool("訪問看護計画報告", "利用者の同意日署名捺印欄を設ける", value)
            End Set
        End Property
        Public Property IsDebug_訪問介護_初回加算_新対応 As Boolean
            Get
                Return GetBool("Debug", "訪問介護_初回加算_新対応")
            End Get
            Set(value As Boolean)
                SetBool("Debug", "訪問介護_初回加算_新対応", value)
            End Set
        End Property
        Public Property Print請求_様式番号位置_右 As Boolean
            Get
                Return GetBool("印刷オプション", "請求_様式番号位置_右")
            End Get
            Set(value As Boolean)
                SetBool("印刷オプション", "請求_様式番号位置_右", value)
            End Set
        End Property
        Public Property Print請求_様式二一覧分割 As Boolean
            Get
                Return GetBool("印刷オプション", "請求_様式二一覧分割")
            End Get
            Set(value As Boolean)
                SetBool("印刷オプション", "請求_様式二一覧分割", value)
            End Set
        End Property
        Public Property IsDebug_DB共有あり As Boolean
            Get
                Return GetBool("Debug", "DB共有あり")
            End Get
            Set(value As Boolean)
                SetBool("Debug", "DB共有あり", value)
            End Set
        End Property
        Public Property PrintOptionSenmon As Boolean
            Get
                Return GetBool("印刷オプション", "Senmon")
            End Get
            Set(value As Boolean)
                SetBool("印刷オプション", "Senmon", value)
            End Set
        End Property
        Public Property Is印刷_実績報告記入欄あり As Boolean
            Get
                Return GetBool("印刷", "実績報告記入欄あり")
            End Get
            Set(value As Boolean)
                SetBool("印刷", "実績報告記入欄あり", value)
            End Set
        End Property
        Public Property 画面_予定表_前回表示していたページ番号 As Integer
            Get
                Return GetInt("画面", "予定表_前回表示していたページ番号")
            End Get
            Set(value As Integer)
                SetString("画面", "予定表_前回表示していたページ番号", value.ToString())
            End Set
        End Property
        Public Property 予定表_グループ名 As String
            Get
                Return GetString("予定表", "グループ名")
            End Get
            Set(value As String)
                SetString("予定表", "グループ名", value)
            End Set
        End Property
        Public Property PrintOption利用者請求書_保険外のご利用日を印刷する As Boolean
            Get
                Return GetBool("印刷オプション", "利用者請求書_保険外のご利用日を印刷する")
            End Get
            Set(value As Boolean)
                SetBool("印刷オプション", "利用者請求書_保険外のご利用日を印刷する", value)
            End Set
        End Property
        Public Function Get他社スケジュール_文字色() As Color
            Return GetColor("色", "他社スケジュール_文字色", Color.Black)
        End Function
        Public Property 通所介護サービス計画_帳票種類_通所介護 As String
            Get
                Return GetString("通所介護サービス計画", "帳票種類_通所介護")
            End Get
            Set(value As String)
                SetString("通所介護サービス計画", "帳票種類_通所介護", value)
            End Set
        End Property
        Public Property 通所介護サービス計画_帳票種類_地域通所 As String
            Get
                Return GetString("通所介護サービス計画", "帳票種類_地域通所")
            End Get
            Set(value As String)
                SetString("通所介護サービス計画", "帳票種類_地域通所", value)
            End Set
        End Property
        Public Property Printカレンダ_認知症印刷抑止 As Boolean
            Get
                Return GetBool("印刷オプション", "カレンダ_認知症印刷抑止")
            End Get
            Set(value As Boolean)
                SetBool("印刷オプション", "カレンダ_認知症印刷抑止", value)
            End Set
        End Property
        Public Property ケア記録サービス種類 As String
            Get
                Return GetString("設定", "ケア記録サービス種類")
            End Get
            Set(value As String)
                SetString("設定", "ケア記録サービス種類", value)
            End Set
        End Property
        Public Property PrintOption利用者一覧_対象月が誕生月の利用者のみ印刷する As Boolean
            Get
                Return GetBool("印刷オプション", "利用者一覧_対象月が誕生月の利用者のみ印刷する")
            End Get
            Set(value As Boolean)
                SetBool("印刷オプション", "利用者一覧_対象月が誕生月の利用者のみ印刷する", value)
            End Set
        End Property
        Public Property Isタブボタンのデフォルト移動先は一覧表示 As Boolean
            Get
                Return GetBool("設定", "タブボタンのデフォルト移動先は一覧表示")
            End Get
            Set(value As Boolean)
                SetBool("設定", "タブボタンのデフォルト移動先は一覧表示", value)
            End Set
        End Property
        Public Property Is自動バージョンアップ確認しない As Boolean
            Get
                Return GetBool("設定", "自動バージョンアップ確認しない")
            End Get
            Set(value As Boolean)
                SetBool("設定", "自動バージョンアップ確認しない", value)
            End Set
        End Property
        Public Property 計画書_代筆者名_続柄欄を設ける As Boolean
            Get
                Return GetBool("計画書", "代筆者名_続柄欄を設ける")
            End Get
            Set(value As Boolean)
                SetBool("計画書", "代筆者名_続柄欄を設ける", value)
            End Set
        End Property
        Public Property IsFTPによる自動バージョンアップを行わない As Boolean
            Get
                Return GetBool("設定", "FTPによる自動バージョンアップを行わない")
            End Get
            Set(value As Boolean)
                SetBool("設定", "FTPによる自動バージョンアップを行わない", value)
            End Set
        End Property
        Public Property PrintOption利用者一覧_フリガナのかわりに独居などを印刷する As Boolean
            Get
                Return GetBool("印刷オプション", "利用者一覧_フリガナのかわりに独居などを印刷する")
            End Get
            Set(value As Boolean)
                SetBool("印刷オプション", "利用者一覧_フリガナのかわりに独居などを印刷する", value)
            End Set
        End Property
        Public Property PrintOptionAmikake As String
            Get
                Dim s As String = GetString("印刷オプション", "Amikake")
                Return If(s = "", "0", s)
            End Get
            Set(value As String)
                SetString("印刷オプション", "Amikake", value)
            End Set
        End Property
        ''' <summary>The report date last chosen in the print dialog, kept for the session like 014's 計画日.</summary>
        Public Property 訪問看護計画報告_報告日 As Date
        Public Property 訪問看護計画報告_窓付き封筒_主治医宛敬称 As String
            Get
                Return GetString("訪問看護計画報告", "窓付き封筒_主治医宛敬称")
            End Get
            Set(value As String)
                SetString("訪問看護計画報告", "窓付き封筒_主治医宛敬称", value)
            End Set
        End Property
        Public Property IsDebug_吹き出しで自社の事業所体制を無効にする As Boolean
            Get
                Return GetBool("Debug", "吹き出しで自社の事業所体制を無効にする")
            End Get
            Set(value As Boolean)
                SetBool("Debug", "吹き出しで自社の事業所体制を無効にする", value)
            End Set
        End Property
        Public Property 予防支援計画表_A3行整列 As Boolean
            Get
                Return GetBool("予防支援計画表", "A3行整列")
            End Get
            Set(value As Boolean)
                SetBool("予防支援計画表", "A3行整列", value)
            End Set
        End Property
        Public Property IniLoginUserName As String
            Get
                Return GetString("Login", "UserName")
            End Get
            Set(value As String)
                SetString("Login", "UserName", value)
            End Set
        End Property
        Public Property IsDebug_高齢者専用住宅版_認証済み As Boolean
            Get
                Return GetBool("Debug", "高齢者専用住宅版_認証済み")
            End Get
            Set(value As Boolean)
                SetBool("Debug", "高齢者専用住宅版_認証済み", value)
            End Set
        End Property
        Public Property IsDebug提供モード_他社スケジュール表示 As Boolean
            Get
                Return GetBool("Debug", "提供モード_他社スケジュール表示")
            End Get
            Set(value As Boolean)
                SetBool("Debug", "提供モード_他社スケジュール表示", value)
            End Set
        End Property
        Public Property PrintOption利用者請求書_ご利用日カレンダーを領収書にも印刷する As Boolean
            Get
                Return GetBool("印刷オプション", "利用者請求書_ご利用日カレンダーを領収書にも印刷する")
            End Get
            Set(value As Boolean)
                SetBool("印刷オプション", "利用者請求書_ご利用日カレンダーを領収書にも印刷する", value)
            End Set
        End Property
        Public Property PrintOption利用者請求書_税区分を印刷しない As Boolean
            Get
                Return GetBool("印刷オプション", "利用者請求書_税区分を印刷しない")
            End Get
            Set(value As Boolean)
                SetBool("印刷オプション", "利用者請求書_税区分を印刷しない", value)
            End Set
        End Property
        Public Property IsDebug提供票画面_指定事業所優先表示 As Boolean
            Get
                Return GetBool("Debug", "提供票画面_指定事業所優先表示")
            End Get
            Set(value As Boolean)
                SetBool("Debug", "提供票画面_指定事業所優先表示", value)
            End Set
        End Property
        Public Property 請求オプション_MOに出力 As Boolean
            Get
                Return GetBool("請求オプション", "MOに出力")
            End Get
            Set(value As Boolean)
                SetBool("請求オプション", "MOに出力", value)
            End Set
        End Property
        Public Property Is利用者情報CSV出力_無効の利用者も出力する As Boolean
            Get
                Return GetBool("利用者情報CSV出力", "無効の利用者も出力する")
            End Get
            Set(value As Boolean)
                SetBool("利用者情報CSV出力", "無効の利用者も出力する", value)
            End Set
        End Property
        Public Property Is利用者情報CSV出力_UTF8 As Boolean
            Get
                Return GetBool("利用者情報CSV出力", "UTF8")
            End Get
            Set(value As Boolean)
                SetBool("利用者情報CSV出力", "UTF8", value)
            End Set
        End Property
        Public Property IsDebug_保険外サービス事業所名_入力あり As Boolean
            Get
                Return GetBool("Debug", "保険外サービス事業所名_入力あり")
            End Get
            Set(value As Boolean)
                SetBool("Debug", "保険外サービス事業所名_入力あり", value)
            End Set
        End Property
        Public Property 印刷倍率 As String
            Get
                Return GetString("設定", "印刷倍率")
            End Get
            Set(value As String)
                SetString("設定", "印刷倍率", value)
            End Set
        End Property
        Public Property PrintOption売掛入金管理印刷_一覧表で0円は印刷する As Boolean
            Get
                Return GetBool("印刷オプション", "売掛入金管理印刷_一覧表で0円は印刷する")
            End Get
            Set(value As Boolean)
                SetBool("印刷オプション", "売掛入金管理印刷_一覧表で0円は印刷する", value)
            End Set
        End Property
        Public Property 訪問看護帳票_ヘッダーなし As Boolean
            Get
                Return GetBool("訪問看護帳票", "ヘッダーなし")
            End Get
            Set(value As Boolean)
                SetBool("訪問看護帳票", "ヘッダーなし", value)
            End Set
        End Property
        Public Property 訪問看護計画報告_代筆者名続柄代筆理由を設ける As Boolean
            Get
                Return GetBool("訪問看護計画報告", "代筆者名続柄代筆理由を設ける")
            End Get
            Set(value As Boolean)
                SetBool("訪問看護計画報告", "代筆者名続柄代筆理由を設ける", value)
            End Set
        End Property
        Public Property 訪問看護計画報告_代筆理由 As String
            Get
                Return GetString("訪問看護計画報告", "代筆理由")
            End Get
            Set(value As String)
                SetString("訪問看護計画報告", "代筆理由", value)
            End Set
        End Property
        Public Property 画面_居宅療養管理計画書_初期表示 As String
            Get
                Return GetString("画面", "居宅療養管理計画書_初期表示")
            End Get
            Set(value As String)
                SetString("画面", "居宅療養管理計画書_初期表示", value)
            End Set
        End Property
        Public Property Is提供票画面の実績回数の表示 As Boolean
            Get
                Return GetBool("設定", "提供票画面の実績回数の表示")
            End Get
            Set(value As Boolean)
                SetBool("設定", "提供票画面の実績回数の表示", value)
            End Set
        End Property
        Public Property IsDebugVer4請求対象年月6月分 As Boolean
            Get
                Return GetBool("Debug", "Ver4請求対象年月6月分")
            End Get
            Set(value As Boolean)
                SetBool("Debug", "Ver4請求対象年月6月分", value)
            End Set
        End Property
        Public Property IsDebug_複数公費で利用者負担1円を公費請求する As Integer
            Get
                Return GetInt("Debug", "複数公費で利用者負担1円を公費請求する")
            End Get
            Set(value As Integer)
                SetString("Debug", "複数公費で利用者負担1円を公費請求する", value.ToString())
            End Set
        End Property
        Public Property Is予定一覧_前月からの一括月展開 As Boolean
            Get
                Return GetBool("予定一覧", "前月からの一括月展開")
            End Get
            Set(value As Boolean)
                SetBool("予定一覧", "前月からの一括月展開", value)
            End Set
        End Property
        Public Property IsDebug提供票印刷_サービス事業所_時間順 As Boolean
            Get
                Return GetBool("Debug", "提供票印刷_サービス事業所_時間順")
            End Get
            Set(value As Boolean)
                SetBool("Debug", "提供票印刷_サービス事業所_時間順", value)
            End Set
        End Property
        Public Property IniLoginUserOption As String
            Get
                Return GetString("Login", "UserOption")
            End Get
            Set(value As String)
                SetString("Login", "UserOption", value)
            End Set
        End Property
        Public Property 計画書_計画書2行中改ページしない As Boolean
            Get
                Return GetBool("計画書", "計画書2行中改ページしない")
            End Get
            Set(value As Boolean)
                SetBool("計画書", "計画書2行中改ページしない", value)
            End Set
        End Property
        Public Property PrintOption医療利用者請求書_保険請求額を印刷する As Boolean
            Get
                Return GetBool("印刷オプション", "医療利用者請求書_保険請求額を印刷する")
            End Get
            Set(value As Boolean)
                SetBool("印刷オプション", "医療利用者請求書_保険請求額を印刷する", value)
            End Set
        End Property
        Public Property 請求オプション_小規模多機能版_医療系サービスと併用の時のみ医療費控除対象額を印刷 As Boolean
            Get
                Return GetBool("請求オプション", "小規模多機能版_医療系サービスと併用の時のみ医療費控除対象額を印刷")
            End Get
            Set(value As Boolean)
                SetBool("請求オプション", "小規模多機能版_医療系サービスと併用の時のみ医療費控除対象額を印刷", value)
            End Set
        End Property
        Public Property 計画書_居宅_モニタリング記録者 As Boolean
            Get
                Return GetBool("計画書", "居宅_モニタリング記録者")
            End Get
            Set(value As Boolean)
                SetBool("計画書", "居宅_モニタリング記録者", value)
            End Set
        End Property
        Public Property 計画書_居宅_署名欄計画書1のみ As Boolean
            Get
                Return GetBool("計画書", "居宅_署名欄計画書1のみ")
            End Get
            Set(value As Boolean)
                SetBool("計画書", "居宅_署名欄計画書1のみ", value)
            End Set
        End Property
        Public Property Print請求_様式十一一覧_包括ソート As Boolean
            Get
                Return GetBool("印刷オプション", "請求_様式十一一覧_包括ソート")
            End Get
            Set(value As Boolean)
                SetBool("印刷オプション", "請求_様式十一一覧_包括ソート", value)
            End Set
        End Property
        Public Property Print請求_様式二事業所分割 As Boolean
            Get
                Return GetBool("印刷オプション", "請求_様式二事業所分割")
            End Get
            Set(value As Boolean)
                SetBool("印刷オプション", "請求_様式二事業所分割", value)
            End Set
        End Property
        Public Property Is訪問看護_退院時共同指導加算2回 As Boolean
            Get
                Return GetBool("訪問看護", "退院時共同指導加算2回")
            End Get
            Set(value As Boolean)
                SetBool("訪問看護", "退院時共同指導加算2回", value)
            End Set
        End Property
        Public Property IsDebug_経過記録_全表示 As Boolean
            Get
                Return GetBool("Debug", "経過記録_全表示")
            End Get
            Set(value As Boolean)
                SetBool("Debug", "経過記録_全表示", value)
            End Set
        End Property
        Public Property IsDebug_ログ出力 As Boolean
            Get
                Return GetBool("Debug", "ログ出力")
            End Get
            Set(value As Boolean)
                SetBool("Debug", "ログ出力", value)
            End Set
        End Property
        Public Property Is公費_中国残留邦人 As Boolean
            Get
                Return GetBool("公費", "中国残留邦人")
            End Get
            Set(value As Boolean)
                SetBool("公費", "中国残留邦人", value)
            End Set
        End Property
        Public Property IsDebug_連絡票タブ表示 As Boolean
            Get
                Return GetBool("Debug", "連絡票タブ表示")
            End Get
            Set(value As Boolean)
                SetBool("Debug", "連絡票タブ表示", value)
            End Set
        End Property
        Public Property 通所介護サービス計画_帳票種類_第一号通所事業 As String
            Get
                Return GetString("通所介護サービス計画", "帳票種類_第一号通所事業")
            End Get
            Set(value As String)
                SetString("通所介護サービス計画", "帳票種類_第一号通所事業", value)
            End Set
        End Property
        Public Property 請求オプション_伝送による請求 As Boolean
            Get
                Return GetBool("請求オプション", "伝送による請求")
            End Get
            Set(value As Boolean)
                SetBool("請求オプション", "伝送による請求", value)
            End Set
        End Property
        Public Property 請求オプション_インターネット請求 As Boolean
            Get
                Return GetBool("請求オプション", "インターネット請求")
            End Get
            Set(value As Boolean)
                SetBool("請求オプション", "インターネット請求", value)
            End Set
        End Property
        Public Property 請求オプション_ファーストケア伝送へ引継ぎ As Boolean
            Get
                Return GetBool("請求オプション", "ファーストケア伝送へ引継ぎ")
            End Get
            Set(value As Boolean)
                SetBool("請求オプション", "ファーストケア伝送へ引継ぎ", value)
            End Set
        End Property
        Public Property 請求オプション_TMSへ引継ぎ As Boolean
            Get
                Return GetBool("請求オプション", "TMSへ引継ぎ")
            End Get
            Set(value As Boolean)
                SetBool("請求オプション", "TMSへ引継ぎ", value)
            End Set
        End Property
        Public Property 請求オプション_FDまたはMO As String
            Get
                Return GetString("請求オプション", "FDまたはMO")
            End Get
            Set(value As String)
                SetString("請求オプション", "FDまたはMO", value)
            End Set
        End Property
        Public Property 請求オプション_CD_Rに出力 As Boolean
            Get
                Return GetBool("請求オプション", "CD_Rに出力")
            End Get
            Set(value As Boolean)
                SetBool("請求オプション", "CD_Rに出力", value)
            End Set
        End Property
        Public Property Is印刷_被保険者証_無効利用者を印刷しない As Boolean
            Get
                Return GetBool("印刷", "被保険者証_無効利用者を印刷しない")
            End Get
            Set(value As Boolean)
                SetBool("印刷", "被保険者証_無効利用者を印刷しない", value)
            End Set
        End Property
        Public Property Is印刷_被保険者証_死亡した利用者を印刷しない As Boolean
            Get
                Return GetBool("印刷", "被保険者証_死亡した利用者を印刷しない")
            End Get
            Set(value As Boolean)
                SetBool("印刷", "被保険者証_死亡した利用者を印刷しない", value)
            End Set
        End Property
        Public Property PrintOption福祉用具個別援助計画_管理番号印刷 As Boolean
            Get
                Return GetBool("印刷オプション", "福祉用具個別援助計画_管理番号印刷")
            End Get
            Set(value As Boolean)
                SetBool("印刷オプション", "福祉用具個別援助計画_管理番号印刷", value)
            End Set
        End Property
        Public Property PrintOption福祉用具個別援助計画_自社情報印刷 As Boolean
            Get
                Return GetBool("印刷オプション", "福祉用具個別援助計画_自社情報印刷")
            End Get
            Set(value As Boolean)
                SetBool("印刷オプション", "福祉用具個別援助計画_自社情報印刷", value)
            End Set
        End Property
        Public Property IsDebug_保険外随時単価設定可能 As Boolean
            Get
                Return GetBool("Debug", "保険外随時単価設定可能")
            End Get
            Set(value As Boolean)
                SetBool("Debug", "保険外随時単価設定可能", value)
            End Set
        End Property
        Public Property IsDebug_日常業務_TOP画面は予定表 As Boolean
            Get
                Return GetBool("Debug", "日常業務_TOP画面は予定表")
            End Get
            Set(value As Boolean)
                SetBool("Debug", "日常業務_TOP画面は予定表", value)
            End Set
        End Property
        Public Property IsDebug請求_再計算あり As Boolean
            Get
                Return GetBool("Debug", "請求_再計算あり")
            End Get
            Set(value As Boolean)
                SetBool("Debug", "請求_再計算あり", value)
            End Set
        End Property
        Public Property 計画書_予防_週間計画表の作成日は当日 As Boolean
            Get
                Return GetBool("計画書", "予防_週間計画表の作成日は当日")
            End Get
            Set(value As Boolean)
                SetBool("計画書", "予防_週間計画表の作成日は当日", value)
            End Set
        End Property
        Public Property IsDebug_訪問看護_定期巡回 As Boolean
            Get
                Return GetBool("Debug", "訪問看護_定期巡回")
            End Get
            Set(value As Boolean)
                SetBool("Debug", "訪問看護_定期巡回", value)
            End Set
        End Property
        Public Property PrintSakuseibi As Boolean
            Get
                Return GetBool("印刷オプション", "Sakuseibi")
            End Get
            Set(value As Boolean)
                SetBool("印刷オプション", "Sakuseibi", value)
            End Set
        End Property
        Public Property PrintWakugaiSakuseibi As Boolean
            Get
                Return GetBool("印刷オプション", "WakugaiSakuseibi")
            End Get
            Set(value As Boolean)
                SetBool("印刷オプション", "WakugaiSakuseibi", value)
            End Set
        End Property
        Public Property PrintOptionCalendar As String
            Get
                Dim s As String = GetString("印刷オプション", "Calendar")
                Return If(s = "", "False", s)
            End Get
            Set(value As String)
                SetString("印刷オプション", "Calendar", value)
            End Set
        End Property
        Public Property PrintOption月間予定表印刷 As Boolean
            Get
                Return GetBool("印刷オプション", "月間予定表印刷")
            End Get
            Set(value As Boolean)
                SetBool("印刷オプション", "月間予定表印刷", value)
            End Set
        End Property
        Public Property Print性別表示しない As Boolean
            Get
                Return GetBool("印刷オプション", "性別表示しない")
            End Get
            Set(value As Boolean)
                SetBool("印刷オプション", "性別表示しない", value)
            End Set
        End Property
        Public Property Print小多機能サービス種別表示 As Boolean
            Get
                Return GetBool("印刷オプション", "小多機能サービス種別表示")
            End Get
            Set(value As Boolean)
                SetBool("印刷オプション", "小多機能サービス種別表示", value)
            End Set
        End Property
        Public Property Is印刷_提供票_事業所_時間順 As Boolean
            Get
                Return GetBool("印刷", "提供票_事業所_時間順")
            End Get
            Set(value As Boolean)
                SetBool("印刷", "提供票_事業所_時間順", value)
            End Set
        End Property
        Public Property PrintOptionJigyosyaSuCopies As Boolean
            Get
                Return GetBool("印刷オプション", "JigyosyaSuCopies")
            End Get
            Set(value As Boolean)
                SetBool("印刷オプション", "JigyosyaSuCopies", value)
            End Set
        End Property
        Public Property PrintOptionNotSyurui99 As String
            Get
                Dim s As String = GetString("印刷オプション", "NotSyurui99")
                Return If(s = "", "False", s)
            End Get
            Set(value As String)
                SetString("印刷オプション", "NotSyurui99", value)
            End Set
        End Property
        Public Property PrintOptionStamp As Boolean
            Get
                Return GetBool("印刷オプション", "Stamp")
            End Get
            Set(value As Boolean)
                SetBool("印刷オプション", "Stamp", value)
            End Set
        End Property
        Public Property PrintOptionKohi As Boolean
            Get
                Return GetBool("印刷オプション", "Kohi")
            End Get
            Set(value As Boolean)
                SetBool("印刷オプション", "Kohi", value)
            End Set
        End Property
        Public Property Is予定実績画面で退院時共同指導加算チェックなし As Boolean
            Get
                Return GetBool("設定", "予定実績画面で退院時共同指導加算チェックなし")
            End Get
            Set(value As Boolean)
                SetBool("設定", "予定実績画面で退院時共同指導加算チェックなし", value)
            End Set
        End Property
        Public Property サーバーからのEXE最新更新日 As Date
            Get
                Dim d As Date
                If Date.TryParse(GetString("設定", "サーバーからのEXE最新更新日"), d) Then Return d
                Return Date.MinValue
            End Get
            Set(value As Date)
                SetString("設定", "サーバーからのEXE最新更新日", value.ToString("yyyy/MM/dd HH:mm:ss"))
            End Set
        End Property
        Public Property 売掛入金管理_年額レポート_開始年月1日 As Date
            Get
                Dim d As Date
                If Date.TryParse(GetString("売掛入金管理", "年額レポート_開始年月1日"), d) Then Return d
                Return Date.MinValue
            End Get
            Set(value As Date)
                SetString("売掛入金管理", "年額レポート_開始年月1日", value.ToString("yyyy/MM/dd HH:mm:ss"))
            End Set
        End Property
        Public Property 訪問看護計画報告_国書式印刷 As Boolean
            Get
                Return GetBool("訪問看護計画報告", "国書式印刷")
            End Get
            Set(value As Boolean)
                SetBool("訪問看護計画報告", "国書式印刷", value)
            End Set
        End Property
        Public Property 訪問看護計画報告_事業所控え印刷 As Boolean
            Get
                Return GetBool("訪問看護計画報告", "事業所控え印刷")
            End Get
            Set(value As Boolean)
                SetBool("訪問看護計画報告", "事業所控え印刷", value)
            End Set
        End Property
        Public Property 訪問看護計画書_医師宛 As Boolean
            Get
                Return GetBool("訪問看護計画書", "医師宛")
            End Get
            Set(value As Boolean)
                SetBool("訪問看護計画書", "医師宛", value)
            End Set
        End Property
        Public Property 訪問看護計画書_ケアマネ宛 As Boolean
            Get
                Return GetBool("訪問看護計画書", "ケアマネ宛")
            End Get
            Set(value As Boolean)
                SetBool("訪問看護計画書", "ケアマネ宛", value)
            End Set
        End Property
        Public Property 訪問看護計画書_利用者宛 As Boolean
            Get
                Return GetBool("訪問看護計画書", "利用者宛")
            End Get
            Set(value As Boolean)
                SetBool("訪問看護計画書", "利用者宛", value)
            End Set
        End Property
        Public Property Is居宅サービス計画書_AR印刷 As Boolean
            Get
                Return GetString("居宅サービス計画書", "AR印刷") = "" OrElse GetBool("居宅サービス計画書", "AR印刷")
            End Get
            Set(value As Boolean)
                SetBool("居宅サービス計画書", "AR印刷", value)
            End Set
        End Property
        Public Property Is居宅サービス計画書_通常印刷 As Boolean
            Get
                Return GetBool("居宅サービス計画書", "通常印刷")
            End Get
            Set(value As Boolean)
                SetBool("居宅サービス計画書", "通常印刷", value)
            End Set
        End Property
        Public Property 通所介護サービス計画_帳票種類_機能訓練 As Boolean
            Get
                Return GetBool("通所介護サービス計画", "帳票種類_機能訓練")
            End Get
            Set(value As Boolean)
                SetBool("通所介護サービス計画", "帳票種類_機能訓練", value)
            End Set
        End Property
        Public Property 通所介護サービス計画_帳票種類_機能訓練その他 As Boolean
            Get
                Return GetBool("通所介護サービス計画", "帳票種類_機能訓練その他")
            End Get
            Set(value As Boolean)
                SetBool("通所介護サービス計画", "帳票種類_機能訓練その他", value)
            End Set
        End Property
        Public Property CSV出力_実績データ_利用者有効性_文字 As String
            Get
                Return GetString("CSV出力", "実績データ_利用者有効性_文字")
            End Get
            Set(value As String)
                SetString("CSV出力", "実績データ_利用者有効性_文字", value)
            End Set
        End Property
        Public Property CSV出力_実績データ_性別_文字 As String
            Get
                Return GetString("CSV出力", "実績データ_性別_文字")
            End Get
            Set(value As String)
                SetString("CSV出力", "実績データ_性別_文字", value)
            End Set
        End Property
        Public Property CSV出力_実績データ_ソート1_ソート順 As en.ソート順
            Get
                Return CType(GetInt("CSV出力", "実績データ_ソート1_ソート順"), en.ソート順)
            End Get
            Set(value As en.ソート順)
                SetString("CSV出力", "実績データ_ソート1_ソート順", CInt(value).ToString())
            End Set
        End Property
        Public Property CSV出力_実績データ_ソート2_ソート順 As en.ソート順
            Get
                Return CType(GetInt("CSV出力", "実績データ_ソート2_ソート順"), en.ソート順)
            End Get
            Set(value As en.ソート順)
                SetString("CSV出力", "実績データ_ソート2_ソート順", CInt(value).ToString())
            End Set
        End Property
        Public Property CSV出力_実績データ_ソート3_ソート順 As en.ソート順
            Get
                Return CType(GetInt("CSV出力", "実績データ_ソート3_ソート順"), en.ソート順)
            End Get
            Set(value As en.ソート順)
                SetString("CSV出力", "実績データ_ソート3_ソート順", CInt(value).ToString())
            End Set
        End Property
        Public Property IsDebug_週間プランから週間計画 As Boolean
            Get
                Return GetBool("Debug", "週間プランから週間計画")
            End Get
            Set(value As Boolean)
                SetBool("Debug", "週間プランから週間計画", value)
            End Set
        End Property
        Public Property PrintOption医療保険請求_様式四_Is保険種別が同じでも訪問開始年月日を区別する As Boolean
            Get
                Return GetBool("印刷オプション", "医療保険請求_様式四_Is保険種別が同じでも訪問開始年月日を区別する")
            End Get
            Set(value As Boolean)
                SetBool("印刷オプション", "医療保険請求_様式四_Is保険種別が同じでも訪問開始年月日を区別する", value)
            End Set
        End Property
        Public Property PrintOption医療保険請求_様式四_Is訪問開始年月日変更時は変更後の訪問初日を記載する As Boolean
            Get
                Return GetBool("印刷オプション", "医療保険請求_様式四_Is訪問開始年月日変更時は変更後の訪問初日を記載する")
            End Get
            Set(value As Boolean)
                SetBool("印刷オプション", "医療保険請求_様式四_Is訪問開始年月日変更時は変更後の訪問初日を記載する", value)
            End Set
        End Property
        Public Property PrintOption医療保険請求_様式四_Is公費の実日数を強制記載 As Boolean
            Get
                Return GetBool("印刷オプション", "医療保険請求_様式四_Is公費の実日数を強制記載")
            End Get
            Set(value As Boolean)
                SetBool("印刷オプション", "医療保険請求_様式四_Is公費の実日数を強制記載", value)
            End Set
        End Property
        Public Property PrintOption医療保険請求_様式四_Is訪問日に特殊記号を使用 As Boolean
            Get
                Return GetBool("印刷オプション", "医療保険請求_様式四_Is訪問日に特殊記号を使用")
            End Get
            Set(value As Boolean)
                SetBool("印刷オプション", "医療保険請求_様式四_Is訪問日に特殊記号を使用", value)
            End Set
        End Property
        Public Property PrintOption医療保険請求_様式四_Is公費単独で10割給付 As Boolean
            Get
                Return GetBool("印刷オプション", "医療保険請求_様式四_Is公費単独で10割給付")
            End Get
            Set(value As Boolean)
                SetBool("印刷オプション", "医療保険請求_様式四_Is公費単独で10割給付", value)
            End Set
        End Property
        Public Property PrintOption医療保険請求_様式四_Is自県分の給付割合を省略 As Boolean
            Get
                Return GetBool("印刷オプション", "医療保険請求_様式四_Is自県分の給付割合を省略")
            End Get
            Set(value As Boolean)
                SetBool("印刷オプション", "医療保険請求_様式四_Is自県分の給付割合を省略", value)
            End Set
        End Property
        Public Property サービス提供証明書印刷_利用者負担10割 As Boolean
            Get
                Return GetBool("サービス提供証明書印刷", "利用者負担10割")
            End Get
            Set(value As Boolean)
                SetBool("サービス提供証明書印刷", "利用者負担10割", value)
            End Set
        End Property
        Public Property PrintOption通所日付別_お便りノート_タイトル As String
            Get
                Return GetString("印刷オプション", "通所日付別_お便りノート_タイトル")
            End Get
            Set(value As String)
                SetString("印刷オプション", "通所日付別_お便りノート_タイトル", value)
            End Set
        End Property
        Public Property PrintOption利用者台帳_被保険者情報を印刷しない As Boolean
            Get
                Return GetBool("印刷オプション", "利用者台帳_被保険者情報を印刷しない")
            End Get
            Set(value As Boolean)
                SetBool("印刷オプション", "利用者台帳_被保険者情報を印刷しない", value)
            End Set
        End Property
        Public Property PrintOption利用者台帳_備考を画面の1行に合わせて印刷する As Boolean
            Get
                Return GetBool("印刷オプション", "利用者台帳_備考を画面の1行に合わせて印刷する")
            End Get
            Set(value As Boolean)
                SetBool("印刷オプション", "利用者台帳_備考を画面の1行に合わせて印刷する", value)
            End Set
        End Property
        Public Property IsDebug_提供_加減算設定画面を保留 As Boolean
            Get
                Return GetBool("Debug", "提供_加減算設定画面を保留")
            End Get
            Set(value As Boolean)
                SetBool("Debug", "提供_加減算設定画面を保留", value)
            End Set
        End Property
        Public Property IniLoginUserSimei As String
            Get
                Return GetString("Login", "UserSimei")
            End Get
            Set(value As String)
                SetString("Login", "UserSimei", value)
            End Set
        End Property
        Public Property Is連絡メール_30日以前の受信メールを表示しない As Boolean
            Get
                Return GetBool("連絡メール", "30日以前の受信メールを表示しない")
            End Get
            Set(value As Boolean)
                SetBool("連絡メール", "30日以前の受信メールを表示しない", value)
            End Set
        End Property
        Public Property IsDebugメール警告メッセージ抑止 As Boolean
            Get
                Return GetBool("Debug", "メール警告メッセージ抑止")
            End Get
            Set(value As Boolean)
                SetBool("Debug", "メール警告メッセージ抑止", value)
            End Set
        End Property
        Public Property PrintOption利用者請求書_領収日空欄元号印字 As Boolean
            Get
                Return GetBool("印刷オプション", "利用者請求書_領収日空欄元号印字")
            End Get
            Set(value As Boolean)
                SetBool("印刷オプション", "利用者請求書_領収日空欄元号印字", value)
            End Set
        End Property
        Public Property PrintOption日常業務_デイスケジュール_印刷開始時間 As String
            Get
                Return GetString("印刷オプション", "日常業務_デイスケジュール_印刷開始時間")
            End Get
            Set(value As String)
                SetString("印刷オプション", "日常業務_デイスケジュール_印刷開始時間", value)
            End Set
        End Property
        Public Property 画面_日常業務_デイスケジュール_表示順 As String
            Get
                Return GetString("画面", "日常業務_デイスケジュール_表示順")
            End Get
            Set(value As String)
                SetString("画面", "日常業務_デイスケジュール_表示順", value)
            End Set
        End Property
        Public Property PrintOption日常業務_デイスケジュール_タイトル As String
            Get
                Return GetString("印刷オプション", "日常業務_デイスケジュール_タイトル")
            End Get
            Set(value As String)
                SetString("印刷オプション", "日常業務_デイスケジュール_タイトル", value)
            End Set
        End Property
        Public Property IsDebug_利用管理_居住利用画面印刷 As Boolean
            Get
                Return GetBool("Debug", "利用管理_居住利用画面印刷")
            End Get
            Set(value As Boolean)
                SetBool("Debug", "利用管理_居住利用画面印刷", value)
            End Set
        End Property
        Public Property IsDebug実績集計票印刷ボタン As Boolean
            Get
                Return GetBool("Debug", "実績集計票印刷ボタン")
            End Get
            Set(value As Boolean)
                SetBool("Debug", "実績集計票印刷ボタン", value)
            End Set
        End Property
        Public Property IsDebug_実績一覧完全印刷対応 As Boolean
            Get
                Return GetBool("Debug", "実績一覧完全印刷対応")
            End Get
            Set(value As Boolean)
                SetBool("Debug", "実績一覧完全印刷対応", value)
            End Set
        End Property
        Public Property 日常業務_FAX連絡票_都道府県出力 As String
            Get
                Return GetString("日常業務", "FAX連絡票_都道府県出力")
            End Get
            Set(value As String)
                SetString("日常業務", "FAX連絡票_都道府県出力", value)
            End Set
        End Property
        Public Function Get請求_選択色() As Color
            Return GetColor("色", "請求_選択色", Color.LightSkyBlue)
        End Function
        ''' <summary>A debug end month for the 医療費控除 check; Date.MinValue (no date) when not set.</summary>
        Public Property IsDebug_利用者請求書_医療費控除対象者チェック_最終対象年月 As Date
            Get
                Dim d As Date
                If Date.TryParse(GetString("Debug", "利用者請求書_医療費控除対象者チェック_最終対象年月"), d) Then Return d
                Return Date.MinValue
            End Get
            Set(value As Date)
                SetString("Debug", "利用者請求書_医療費控除対象者チェック_最終対象年月", If(mAdo.isNullDate(value), "", value.ToString("yyyy/MM/dd")))
            End Set
        End Property
        Public Property Is連絡メール_30日以前の送信メールを表示しない As Boolean
            Get
                Return GetBool("連絡メール", "30日以前の送信メールを表示しない")
            End Get
            Set(value As Boolean)
                SetBool("連絡メール", "30日以前の送信メールを表示しない", value)
            End Set
        End Property
        Public Property Print請求_ページ数が１枚のときページ数を表記しない As Boolean
            Get
                Return GetBool("印刷オプション", "請求_ページ数が１枚のときページ数を表記しない")
            End Get
            Set(value As Boolean)
                SetBool("印刷オプション", "請求_ページ数が１枚のときページ数を表記しない", value)
            End Set
        End Property
        Public Function Getサービス計画_基本情報未作成_文字色() As Color
            Return GetColor("色", "サービス計画_基本情報未作成_文字色", Color.Black)
        End Function
        Public Function GetSideBar1() As String
            Return GetString("サイドバー", "SideBar1")
        End Function
        Public Function GetSideBar2() As String
            Return GetString("サイドバー", "SideBar2")
        End Function
        Public Function GetSideBar3() As String
            Return GetString("サイドバー", "SideBar3")
        End Function
        Public Function GetSideBar4() As String
            Return GetString("サイドバー", "SideBar4")
        End Function
        Public Function GetSideBar5() As String
            Return GetString("サイドバー", "SideBar5")
        End Function
        Public Function GetSideBar6() As String
            Return GetString("サイドバー", "SideBar6")
        End Function
        Public Sub SetSideBar1(ByVal s As String)
            SetString("サイドバー", "SideBar1", s)
        End Sub
        Public Sub SetSideBar2(ByVal s As String)
            SetString("サイドバー", "SideBar2", s)
        End Sub
        Public Sub SetSideBar3(ByVal s As String)
            SetString("サイドバー", "SideBar3", s)
        End Sub
        Public Sub SetSideBar4(ByVal s As String)
            SetString("サイドバー", "SideBar4", s)
        End Sub
        Public Sub SetSideBar5(ByVal s As String)
            SetString("サイドバー", "SideBar5", s)
        End Sub
        Public Sub SetSideBar6(ByVal s As String)
            SetString("サイドバー", "SideBar6", s)
        End Sub
        Public Property IsDebug_経過記録重複作成チェック As Boolean
            Get
                Return GetBool("Debug", "経過記録重複作成チェック")
            End Get
            Set(value As Boolean)
                SetBool("Debug", "経過記録重複作成チェック", value)
            End Set
        End Property
        Public Property FAX連絡票_送付先 As String
            Get
                Return GetString("FAX連絡票", "送付先")
            End Get
            Set(value As String)
                SetString("FAX連絡票", "送付先", value)
            End Set
        End Property
        Public Property FAX連絡票_住所 As String
            Get
                Return GetString("FAX連絡票", "住所")
            End Get
            Set(value As String)
                SetString("FAX連絡票", "住所", value)
            End Set
        End Property
        Public Property IsDebug_医療_情報提供療養費_時間なし As Boolean
            Get
                Return GetBool("Debug", "医療_情報提供療養費_時間なし")
            End Get
            Set(value As Boolean)
                SetBool("Debug", "医療_情報提供療養費_時間なし", value)
            End Set
        End Property
        Public Property IsDebug_医療_ターミナルケア療養費_時間なし As Boolean
            Get
                Return GetBool("Debug", "医療_ターミナルケア療養費_時間なし")
            End Get
            Set(value As Boolean)
                SetBool("Debug", "医療_ターミナルケア療養費_時間なし", value)
            End Set
        End Property
        Public Property IsDebug_ログイン後_利用者情報TOPを表示 As Boolean
            Get
                Return GetBool("Debug", "ログイン後_利用者情報TOPを表示")
            End Get
            Set(value As Boolean)
                SetBool("Debug", "ログイン後_利用者情報TOPを表示", value)
            End Set
        End Property
        Public Property Is印刷_提供モード_カレンダー事業所名印刷 As Boolean
            Get
                Return GetBool("印刷", "提供モード_カレンダー事業所名印刷")
            End Get
            Set(value As Boolean)
                SetBool("印刷", "提供モード_カレンダー事業所名印刷", value)
            End Set
        End Property
        Public Property Is開発モード As Boolean
            Get
                Return GetBool("設定", "開発モード")
            End Get
            Set(value As Boolean)
                SetBool("設定", "開発モード", value)
            End Set
        End Property
        Public Property Is印刷_通所日付別_機能訓練記録の達成度を印刷 As Boolean
            Get
                Return GetBool("印刷", "通所日付別_機能訓練記録の達成度を印刷")
            End Get
            Set(value As Boolean)
                SetBool("印刷", "通所日付別_機能訓練記録の達成度を印刷", value)
            End Set
        End Property
        Public Property IsDeug枠内文字列自動調整印刷時の赤枠表示 As Boolean
            Get
                Return GetBool("Debug", "枠内文字列自動調整印刷時の赤枠表示")
            End Get
            Set(value As Boolean)
                SetBool("Debug", "枠内文字列自動調整印刷時の赤枠表示", value)
            End Set
        End Property
        Public Property IsDebug_部屋情報_家賃を常に印刷する As Boolean
            Get
                Return GetBool("Debug", "部屋情報_家賃を常に印刷する")
            End Get
            Set(value As Boolean)
                SetBool("Debug", "部屋情報_家賃を常に印刷する", value)
            End Set
        End Property
        Public Property IsDebugVer4初期値画面制限中 As Boolean
            Get
                Return GetBool("Debug", "Ver4初期値画面制限中")
            End Get
            Set(value As Boolean)
                SetBool("Debug", "Ver4初期値画面制限中", value)
            End Set
        End Property
        Public Property CSV出力_実績データ_期間指定 As Boolean
            Get
                Return GetBool("CSV出力", "実績データ_期間指定")
            End Get
            Set(value As Boolean)
                SetBool("CSV出力", "実績データ_期間指定", value)
            End Set
        End Property
        Public Property CSV出力_実績データ_指定年月 As Boolean
            Get
                Return GetBool("CSV出力", "実績データ_指定年月")
            End Get
            Set(value As Boolean)
                SetBool("CSV出力", "実績データ_指定年月", value)
            End Set
        End Property
        Public Property CSV出力_実績データ_指定期日 As Boolean
            Get
                Return GetBool("CSV出力", "実績データ_指定期日")
            End Get
            Set(value As Boolean)
                SetBool("CSV出力", "実績データ_指定期日", value)
            End Set
        End Property
        Public Property CSV出力_実績データ_利用者有効性_有無 As Boolean
            Get
                Return GetBool("CSV出力", "実績データ_利用者有効性_有無")
            End Get
            Set(value As Boolean)
                SetBool("CSV出力", "実績データ_利用者有効性_有無", value)
            End Set
        End Property
        Public Property CSV出力_実績データ_要介護度_有無 As Boolean
            Get
                Return GetBool("CSV出力", "実績データ_要介護度_有無")
            End Get
            Set(value As Boolean)
                SetBool("CSV出力", "実績データ_要介護度_有無", value)
            End Set
        End Property
        Public Property CSV出力_実績データ_保険者_有無 As Boolean
            Get
                Return GetBool("CSV出力", "実績データ_保険者_有無")
            End Get
            Set(value As Boolean)
                SetBool("CSV出力", "実績データ_保険者_有無", value)
            End Set
        End Property
        Public Property CSV出力_実績データ_保険者_文字 As String
            Get
                Return GetString("CSV出力", "実績データ_保険者_文字")
            End Get
            Set(value As String)
                SetString("CSV出力", "実績データ_保険者_文字", value)
            End Set
        End Property
        Public Property CSV出力_実績データ_利用者_有無 As Boolean
            Get
                Return GetBool("CSV出力", "実績データ_利用者_有無")
            End Get
            Set(value As Boolean)
                SetBool("CSV出力", "実績データ_利用者_有無", value)
            End Set
        End Property
        Public Property CSV出力_実績データ_利用者_文字 As String
            Get
                Return GetString("CSV出力", "実績データ_利用者_文字")
            End Get
            Set(value As String)
                SetString("CSV出力", "実績データ_利用者_文字", value)
            End Set
        End Property
        Public Property CSV出力_実績データ_性別_有無 As Boolean
            Get
                Return GetBool("CSV出力", "実績データ_性別_有無")
            End Get
            Set(value As Boolean)
                SetBool("CSV出力", "実績データ_性別_有無", value)
            End Set
        End Property
        Public Property CSV出力_実績データ_事業所_有無 As Boolean
            Get
                Return GetBool("CSV出力", "実績データ_事業所_有無")
            End Get
            Set(value As Boolean)
                SetBool("CSV出力", "実績データ_事業所_有無", value)
            End Set
        End Property
        Public Property CSV出力_実績データ_事業所_文字 As String
            Get
                Return GetString("CSV出力", "実績データ_事業所_文字")
            End Get
            Set(value As String)
                SetString("CSV出力", "実績データ_事業所_文字", value)
            End Set
        End Property
        Public Property CSV出力_実績データ_ソート1_フィールド名 As String
            Get
                Return GetString("CSV出力", "実績データ_ソート1_フィールド名")
            End Get
            Set(value As String)
                SetString("CSV出力", "実績データ_ソート1_フィールド名", value)
            End Set
        End Property
        Public Property CSV出力_実績データ_ソート2_フィールド名 As String
            Get
                Return GetString("CSV出力", "実績データ_ソート2_フィールド名")
            End Get
            Set(value As String)
                SetString("CSV出力", "実績データ_ソート2_フィールド名", value)
            End Set
        End Property
        Public Property CSV出力_実績データ_ソート3_フィールド名 As String
            Get
                Return GetString("CSV出力", "実績データ_ソート3_フィールド名")
            End Get
            Set(value As String)
                SetString("CSV出力", "実績データ_ソート3_フィールド名", value)
            End Set
        End Property
        Public Property IsDebug_New居住サービス仕様 As Boolean
            Get
                Return GetBool("Debug", "New居住サービス仕様")
            End Get
            Set(value As Boolean)
                SetBool("Debug", "New居住サービス仕様", value)
            End Set
        End Property
        Public Property IsDebug_被保険者証_印刷対応 As Boolean
            Get
                Return GetBool("Debug", "被保険者証_印刷対応")
            End Get
            Set(value As Boolean)
                SetBool("Debug", "被保険者証_印刷対応", value)
            End Set
        End Property
        Public Property Is開発中EXE As Boolean
            Get
                Return GetBool("設定", "開発中EXE")
            End Get
            Set(value As Boolean)
                SetBool("設定", "開発中EXE", value)
            End Set
        End Property
        Public Property IsCSV出力_利用者情報CSV出力_連絡先3は最後に追加 As Boolean
            Get
                Return GetBool("CSV出力", "利用者情報CSV出力_連絡先3は最後に追加")
            End Get
            Set(value As Boolean)
                SetBool("CSV出力", "利用者情報CSV出力_連絡先3は最後に追加", value)
            End Set
        End Property
        Public Property IsDebug保存直前に他のユーザ更新チェック As Boolean
            Get
                Return GetBool("Debug", "保存直前に他のユーザ更新チェック")
            End Get
            Set(value As Boolean)
                SetBool("Debug", "保存直前に他のユーザ更新チェック", value)
            End Set
        End Property
        Public Property IsDebug_サービス提供証明書_利用者全額負担で計算 As Boolean
            Get
                Return GetBool("Debug", "サービス提供証明書_利用者全額負担で計算")
            End Get
            Set(value As Boolean)
                SetBool("Debug", "サービス提供証明書_利用者全額負担で計算", value)
            End Set
        End Property
        Public Property IsDebug_システム日付形式チェックなし As Boolean
            Get
                Return GetBool("Debug", "システム日付形式チェックなし")
            End Get
            Set(value As Boolean)
                SetBool("Debug", "システム日付形式チェックなし", value)
            End Set
        End Property
        Public Property IsDebug多重起動許可 As Boolean
            Get
                Return GetBool("Debug", "多重起動許可")
            End Get
            Set(value As Boolean)
                SetBool("Debug", "多重起動許可", value)
            End Set
        End Property
        Public Property Is特定集中減算_申請中を含む As Boolean
            Get
                Return GetBool("特定集中減算", "申請中を含む")
            End Get
            Set(value As Boolean)
                SetBool("特定集中減算", "申請中を含む", value)
            End Set
        End Property
        Public Property IsDebug_医療_精神科療養費表示 As Boolean
            Get
                Return GetBool("Debug", "医療_精神科療養費表示")
            End Get
            Set(value As Boolean)
                SetBool("Debug", "医療_精神科療養費表示", value)
            End Set
        End Property
        Public Property IsDebug利用者請求書CSV出力ボタン表示_個別 As Boolean
            Get
                Return GetBool("Debug", "利用者請求書CSV出力ボタン表示_個別")
            End Get
            Set(value As Boolean)
                SetBool("Debug", "利用者請求書CSV出力ボタン表示_個別", value)
            End Set
        End Property
        Public Function Getサービス計画_指示書未作成_マーク表示色() As Color
            Return GetColor("色", "サービス計画_指示書未作成_マーク表示色", Color.Red)
        End Function
        Public Property IsDebug_月間予定表印刷 As Boolean
            Get
                Return GetBool("Debug", "月間予定表印刷")
            End Get
            Set(value As Boolean)
                SetBool("Debug", "月間予定表印刷", value)
            End Set
        End Property
        Public Property 日常業務_レポート_保存フォルダ As String
            Get
                Return GetString("日常業務", "レポート_保存フォルダ")
            End Get
            Set(value As String)
                SetString("日常業務", "レポート_保存フォルダ", value)
            End Set
        End Property
        Public Property IsDebug付帯サービスコンボ表示 As Boolean
            Get
                Return GetBool("Debug", "付帯サービスコンボ表示")
            End Get
            Set(value As Boolean)
                SetBool("Debug", "付帯サービスコンボ表示", value)
            End Set
        End Property
        Public Property IsDebug請求_摘要理由エラーメッセージ抑止 As Boolean
            Get
                Return GetBool("Debug", "請求_摘要理由エラーメッセージ抑止")
            End Get
            Set(value As Boolean)
                SetBool("Debug", "請求_摘要理由エラーメッセージ抑止", value)
            End Set
        End Property
        Public Property IsSQLServer起動確認なし As Boolean
            Get
                Return GetBool("設定", "SQLServer起動確認なし")
            End Get
            Set(value As Boolean)
                SetBool("設定", "SQLServer起動確認なし", value)
            End Set
        End Property
        Public Property IsDebug_実績からプラン As Boolean
            Get
                Return GetBool("Debug", "実績からプラン")
            End Get
            Set(value As Boolean)
                SetBool("Debug", "実績からプラン", value)
            End Set
        End Property
        Public Property IsDebug_食事摂取_完食一括設定 As Boolean
            Get
                Return GetBool("Debug", "食事摂取_完食一括設定")
            End Get
            Set(value As Boolean)
                SetBool("Debug", "食事摂取_完食一括設定", value)
            End Set
        End Property
        Public Property IsDebug_サーバーの時刻を参照しない As Boolean
            Get
                Return GetBool("Debug", "サーバーの時刻を参照しない")
            End Get
            Set(value As Boolean)
                SetBool("Debug", "サーバーの時刻を参照しない", value)
            End Set
        End Property
        Public Property Is印刷_通所日付別_右側にお便りノートを印刷 As Boolean
            Get
                Return GetBool("印刷", "通所日付別_右側にお便りノートを印刷")
            End Get
            Set(value As Boolean)
                SetBool("印刷", "通所日付別_右側にお便りノートを印刷", value)
            End Set
        End Property
        Public Property IsDebug_利用者請求書_訪問介護初回加算対象者チェック As Boolean
            Get
                Return GetBool("Debug", "利用者請求書_訪問介護初回加算対象者チェック")
            End Get
            Set(value As Boolean)
                SetBool("Debug", "利用者請求書_訪問介護初回加算対象者チェック", value)
            End Set
        End Property
        Public Property IsDebug_New利用者請求書一覧印刷 As Boolean
            Get
                Return GetBool("Debug", "New利用者請求書一覧印刷")
            End Get
            Set(value As Boolean)
                SetBool("Debug", "New利用者請求書一覧印刷", value)
            End Set
        End Property
        Public Property IsDebug利用者請求書_計算しましたメッセージなし As Boolean
            Get
                Return GetBool("Debug", "利用者請求書_計算しましたメッセージなし")
            End Get
            Set(value As Boolean)
                SetBool("Debug", "利用者請求書_計算しましたメッセージなし", value)
            End Set
        End Property
        Public Property IsDebug利用者請求書_印刷しますかメッセージなし As Boolean
            Get
                Return GetBool("Debug", "利用者請求書_印刷しますかメッセージなし")
            End Get
            Set(value As Boolean)
                SetBool("Debug", "利用者請求書_印刷しますかメッセージなし", value)
            End Set
        End Property
        Public Property IsDebug担当職員コンボ表示 As Boolean
            Get
                Return GetBool("Debug", "担当職員コンボ表示")
            End Get
            Set(value As Boolean)
                SetBool("Debug", "担当職員コンボ表示", value)
            End Set
        End Property
        Public Property IsDebugTMS_アップロード As Boolean
            Get
                Return GetBool("Debug", "TMS_アップロード")
            End Get
            Set(value As Boolean)
                SetBool("Debug", "TMS_アップロード", value)
            End Set
        End Property
        Public Property isDebug実績報告FAX送信票利用可能 As Boolean
            Get
                Return GetBool("Debug", "実績報告FAX送信票利用可能")
            End Get
            Set(value As Boolean)
                SetBool("Debug", "実績報告FAX送信票利用可能", value)
            End Set
        End Property
        Public Property IsDebug請求_伝送データチェックあり As Boolean
            Get
                Return GetBool("Debug", "請求_伝送データチェックあり")
            End Get
            Set(value As Boolean)
                SetBool("Debug", "請求_伝送データチェックあり", value)
            End Set
        End Property
        Public Property 予防支援計画表_A3印刷 As Boolean
            Get
                Return GetBool("予防支援計画表", "A3印刷")
            End Get
            Set(value As Boolean)
                SetBool("予防支援計画表", "A3印刷", value)
            End Set
        End Property
        Public Property IsDebug_利用者請求書_負担額減額内訳印刷 As Boolean
            Get
                Return GetBool("Debug", "利用者請求書_負担額減額内訳印刷")
            End Get
            Set(value As Boolean)
                SetBool("Debug", "利用者請求書_負担額減額内訳印刷", value)
            End Set
        End Property
        Public Property IsDebug_利用者請求書_医療費控除内訳印刷 As Boolean
            Get
                Return GetBool("Debug", "利用者請求書_医療費控除内訳印刷")
            End Get
            Set(value As Boolean)
                SetBool("Debug", "利用者請求書_医療費控除内訳印刷", value)
            End Set
        End Property
        Public Property 請求オプション_委託先専門員番号の省略方法は空文字列 As Boolean
            Get
                Return GetBool("請求オプション", "委託先専門員番号の省略方法は空文字列")
            End Get
            Set(value As Boolean)
                SetBool("請求オプション", "委託先専門員番号の省略方法は空文字列", value)
            End Set
        End Property
        Public Property IsDebugVer4請求画面制限中 As Boolean
            Get
                Return GetBool("Debug", "Ver4請求画面制限中")
            End Get
            Set(value As Boolean)
                SetBool("Debug", "Ver4請求画面制限中", value)
            End Set
        End Property
        Public Function Get請求_選択不可色() As Color
            Return GetColor("色", "請求_選択不可色", Color.LightGray)
        End Function
        Public Property Print請求_様式十一_委託時印刷 As Boolean
            Get
                Return GetBool("印刷オプション", "請求_様式十一_委託時印刷")
            End Get
            Set(value As Boolean)
                SetBool("印刷オプション", "請求_様式十一_委託時印刷", value)
            End Set
        End Property
        Public Property Print請求_総括表枚数Is件数 As Integer
            Get
                Return GetInt("印刷オプション", "請求_総括表枚数Is件数")
            End Get
            Set(value As Integer)
                SetString("印刷オプション", "請求_総括表枚数Is件数", value.ToString())
            End Set
        End Property
End Module
