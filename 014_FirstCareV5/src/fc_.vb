' Sets up application-wide startup, licensing and instance-guard state. _Init drives startup in a
' fixed order: it writes the remote-support shortcut, makes sure the ini file exists and is valid,
' checks the system calendar, parses the command line, sets the default base month, creates shared
' caches and hooks the transmission account events, and then configures log4net. The edition and
' mode properties are worked out from authentication flags and from the own-office data held in
' mCashManager. Two mutex functions detect a second running instance. The ini backup copies
' through an intermediate .Bak file so that the verify step has an intact copy to restore from.
Imports FcFaxProvider
Imports FCLib
Imports FCLib.fc
Imports BelriTix
Imports FcTmgProvider
Imports FcBackup
Imports System.Data.SqlClient
Imports log4net
Imports SeltaLor
Imports FcMcsProvider


Module fc_

    Public iアイコン関係 As iアイコン関係_DATA
    '****************************************************************************************************

    Public fcDll郵便番号辞書 As fcZC.fc郵便番号辞書

    ''' <summary>
    ''' The handle is held in a field for the life of the process, so the named mutex stays
    ''' registered and a later instance sees isCreated False.
    ''' </summary>
    Private _mutex As System.Threading.Mutex
    Private _mutex_復旧 As System.Threading.Mutex

    ''' <summary>
    ''' Set True while the duplicate-instance message is up, and reset to False if the other
    ''' instance has exited by the time the user dismisses it.
    ''' </summary>
    Public Is二重起動を検知 As Boolean = False

    ''' <summary>
    ''' Flags are checked in priority order and the first true one wins; both 居宅 editions give the
    ''' same label, and anything else falls through to the trial label.
    ''' </summary>
    Public Function __Edition文字列() As String
        If Is複合型サービス版_認証済み Then Return "看護小規模多機能版"

        If fc.Is小規模多機能版_認証済み Then Return "小規模多機能版"
        If fc.Is高齢者住宅版_認証済み Then Return "高齢者住宅版"
        If aシステム関係_DATA.__Edition = FCLib.en.FC_エディション.居宅版_スタンダード Then Return "居宅版"
        If aシステム関係_DATA.__Edition = FCLib.en.FC_エディション.居宅版_ネットワーク Then Return "居宅版"

        Return "体験版"
    End Function


    Public Sub センタリング_ウィンドウ(クライアント_ウィンドウ As System.Windows.Forms.Form)
        センタリング_ウィンドウ(クライアント_ウィンドウ, False)
    End Sub

    ''' <summary>
    ''' フォームを親フォームの中央に表示する
    ''' </summary>
    Public Sub センタリング_ウィンドウ(クライアント_ウィンドウ As System.Windows.Forms.Form, restoreHeight As Boolean)

        ' With no main frame form the window is left as it is and keeps its own StartPosition.
        If Not Run.メインフレームForm Is Nothing Then
            With クライアント_ウィンドウ
                Dim cnt高さ As Integer

                cnt高さ = .ClientSize.Height
                If restoreHeight Then
                    cnt高さ = .ClientSize.Height
                End If

                ' Manual is required, otherwise Windows repositions the form on show and ignores
                ' Left and Top. Example: main frame Left 100, Width 1000 and form Width 400 give
                ' Left = 100 + (600 / 2) = 400.
                .StartPosition = System.Windows.Forms.FormStartPosition.Manual
                .Left = Run.メインフレームForm.Left + CInt((Run.メインフレームForm.Width - .Width) / 2)
                .Top = Run.メインフレームForm.Top + CInt((Run.メインフレームForm.Height - .Height) / 2)

                If restoreHeight Then
                    .ClientSize = New System.Drawing.Size(.ClientSize.Width, cnt高さ)
                End If

            End With
        End If
    End Sub


    ''' <summary>
    ''' Filled on the first read of Is期間限定の体験版 while isNullDate reports it unset; the same value is
    ''' later written as the install date by Is体験版モード.
    ''' </summary>
    Private 期間限定期日 As Date

    ''' <summary>
    ''' 現在の日付が、期間限定期日(平成21年5月15日以前の場合)にはTrue 
    ''' </summary>
    Public ReadOnly Property Is期間限定の体験版() As Boolean
        Get
            If mAdo.isNullDate(期間限定期日) Then
                期間限定期日 = DateJp.CDate("平成21年5月15日")
            End If
            ' The comparison is inclusive, so the cutoff day itself still counts as inside the
            ' limited period.
            If d日付関係.当日(False) <= 期間限定期日 Then Return True
            Return False
        End Get
    End Property

    Private mIs複合型サービス版認証済み As Boolean = False
    Public Property Is複合型サービス版_認証済み() As Boolean
        Get
            Return mIs複合型サービス版認証済み
        End Get
        Set(ByVal value As Boolean)
            mIs複合型サービス版認証済み = value
        End Set
    End Property

    ''' <summary>
    ''' <para>体験版_LOGOボタンを表示</para>
    ''' <para>体験版_更新ボタンを表示</para>
    ''' </summary>
    Public Property Is体験版モード As Boolean
        Get
            ' Inside the limited period trial mode is off, whatever the other flags say.
            If Is期間限定の体験版 Then Return False
            If fc.Is体験版ボタン押下による体験版モード Then Return True

            Return Is認証番号不整合による体験版モード
        End Get
        Set(ByVal value As Boolean)
            ' Assigning False does nothing. Assigning True stores an install date: the cutoff
            ' while inside the limited period, otherwise today.
            If value Then
                If Is期間限定の体験版 Then
                    PropDB.FC_体験版用インストール日時 = 期間限定期日
                Else
                    PropDB.FC_体験版用インストール日時 = d日付関係.当日(False)
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' True only when own-office data is loaded, its office number is non-empty and that number
    ''' fails the own-number check. Missing data or an empty number gives False.
    ''' </summary>
    Public ReadOnly Property Is認証番号不整合による体験版モード As Boolean
        Get
            If mCashManager.mJisyaJoho IsNot Nothing Then
                With mCashManager.mJisyaJoho
                    If "" = .事業所番号 Then Return False
                    '自社10桁番号ではない場合
                    If .Is指定10桁の事業所番号は自社か(.事業所番号) = False Then Return True
                End With
            End If
            Return False
        End Get
    End Property

    ''' <summary>
    ''' j:013 自社={43,46}相談 OR 自社={空白} 機能=通常:Call設定＿自社情報関連=True
    ''' </summary>
    Public ReadOnly Property Is居宅介護支援のみ As Boolean
        Get
            ' Only continues when the own office is provider type 43 or 46; it then returns False
            ' if the office also provides services itself.
            If mCashManager.Get自社情報.Is自社_サービス提供事業所(43) Then 'ここの１行を複数行Is自社で変更だめだよ
            ElseIf mCashManager.Get自社情報.Is自社_サービス提供事業所(46) Then
                'どちらかにTrueくれば、この後続行
            Else
                Return False
            End If

            If (mCashManager.mJisyaJoho IsNot Nothing) Then
                If (mCashManager.mJisyaJoho.Isサービス提供を行っている事業所か()) Then Return False
            End If
            Return True
        End Get
    End Property

    ''' <summary>
    ''' j:013 機能=通常:Call設定＿自社情報関連=(True) And 自社=そうでない
    ''' </summary>
    Public ReadOnly Property Isサービス提供のみ As Boolean
        Get
            ' Works the other way from Is居宅介護支援のみ: types 43 or 46 give False, and otherwise it is
            ' True only when own-office data is loaded and the office provides services.
            If mCashManager.Get自社情報.Is自社_サービス提供事業所(43) Then
                Return False
            ElseIf mCashManager.Get自社情報.Is自社_サービス提供事業所(46) Then
                Return False
            ElseIf mCashManager.mJisyaJoho IsNot Nothing Then
                If (mCashManager.mJisyaJoho.Isサービス提供を行っている事業所か()) Then Return True
            End If
            Return False
        End Get
    End Property

    ''' <summary>
    ''' 複数のクライアントが接続する 101218 追加 99==2クライアント対応
    ''' </summary>
    Public ReadOnly Property Isネットワークタイプ() As Boolean
        Get
            ' Network when the client count worked out from the authentication number is above 1;
            ' Isスタンダードタイプ is simply the negation.
            Return m認証.Calc認証番号からクライアント数_計算("", "") > 1
        End Get
    End Property

    Public ReadOnly Property Isスタンダードタイプ() As Boolean
        Get
            Return Not Isネットワークタイプ
        End Get
    End Property

    Public Sub _Init()
        fc.Is居宅版固定 = True

        write新リモート接続先URLファイル()
        Dim cnt日付 As Date
        Dim cnt時刻 As String
        ' The missing ini is auto-created only in debug runs; in other runs the verify step below
        ' terminates if the file is unusable.
        If fc._IsDebug() AndAlso fc.fファイル関係.Isファイルが存在(fc.aシステム関係.実行時のEXEパスを追加した完全パスを作成("FirstCare.ini")) = False Then
            s_createFile_FirstCareIni()
        End If

        cnt日付 = d日付関係.翌月または前月(#4/1/2018#, -1)

        '//INIファイルの異常を復元
        s_verifyFile_FirstCareIni()

        ' Read after verification, so the MSEE section is known to be filled; one particular
        ' instance name switches the database credential constant.
        cnt時刻 = fc.IniFc.GetString("msee", "instance")
        If "FIRSTCAREV3" = UCase(cnt時刻) Then
            xConst.DB_PASSWORD = "YOUR_DB_PASSWORD"
        End If
        fc.IniMsg = New cIniFile(fc.aシステム関係.実行時のEXEパスを追加した完全パスを作成("Message.Ini"))
        fc.IniColor = New cIniFile(fc.aシステム関係.実行時のEXEパスを追加した完全パスを作成("Color.Ini"))

        ' The calendar check can be skipped through a debug ini flag.
        If PropIni.IsDebug_システム日付形式チェックなし = False Then
            ' A non-Gregorian culture calendar ends startup after a message that names whether it
            ' is the Japanese calendar.
            If Not TypeOf My.Application.Culture.Calendar Is System.Globalization.GregorianCalendar Then
                fc.Isスプラッシュスクリーン消去 = True
                Dim cnt日本暦 As Boolean = TypeOf My.Application.Culture.Calendar Is System.Globalization.JapaneseCalendar
                MsgBox("システムの日付形式が「西暦」でないので、続行できません " & vbCr & _
                      " 【現在の形式（" & IIf(cnt日本暦, "和暦", "不明") & "）】" & vbCr & _
                      vbCr & "　※ コントロールパネルでカレンダーを確認してください")
                fc.aシステム関係.強制終了()
            Else
                Dim cnt現在のシステム日付文字列 As String
                cnt現在のシステム日付文字列 = Now.ToString()

                ' A parenthesis in the current date-time string is taken to mean the date format
                ' is not the required year-month-day form, and startup is ended.
                If InStr(cnt現在のシステム日付文字列, "(") > 0 Then

                    MsgBox("システムの日付形式が、「西暦のYYYY年MM月DD日」となっていません。" & vbCr & _
                           "コントロールパネルの「日付と時刻」で変更してください")
                    fc.aシステム関係.強制終了()
                End If
            End If
        End If

        Call PropLog.CleanupLogText()

        '/////////////////////////////////////////
        '// あらかじめ GraphicsUnit.Pixel を代入しておく
        '//     * 未代入でも良いが代入しておくと決定のスピードが速くなる
        fc.gグラフィック関係.Init()
        fc.gグラフィック関係_印刷専用.Init()

        ' Must run before any code reads fc.コマンドライン, for example _Is直接ページ指定.
        Setコマンドライン(My.Application.CommandLineArgs)

        ' Lower limit for the default base month; a debug flag moves it earlier.
        cnt日付 = New Date(2018, 4, 1)
        If PropIni.IsDebug_平成24年1月から表示 Then
            cnt日付 = New Date(2011, 1, 1)
        End If

        ' Start of the current month, raised to the limit if it is earlier, then stored as a
        ' Western year-month integer for the shared selection.
        m利用者リスト.RiyosyaListOptionNengetu = d日付関係.月初(d日付関係.当日(False))
        If m利用者リスト.RiyosyaListOptionNengetu < cnt日付 Then
            m利用者リスト.RiyosyaListOptionNengetu = cnt日付
        End If
        mFirstCare_共通情報.Selected基準年月 = d日付関係.西暦YM_Int(m利用者リスト.RiyosyaListOptionNengetu)

        '①　インテル(R)Core(TM)2 Duo CPU 2.26GHz/メモリーサイズ 3.25GB の場合、
        '　　印刷プレビューで診断に失敗する

        Try
            ' A failure here only writes to debug output, and startup goes on without the network
            ' information.
            If fc.nネットワーク関係.Isネットワークに接続済み() Then
                '通常はインスタンスは使用できないんだけど、再帰的処理を避ける・グローバル不変値なので
                'の目的でクラス自体にインスタンスを持たせているだけ
                fc.nネットワーク関係.GetNetworkInfo()
            End If
        Catch ex As Exception
            System.Diagnostics.Debug.Print("ネットワーク情報取得エラー IPアドレスとMACアドレスが取得できない")
        End Try
        Ver4対応_サービスコード.m国保連マスタ_V4 = New 国保連サービスコード
        fcDll郵便番号辞書 = New fcZC.fc郵便番号辞書

        ' Empty cache objects used as placeholders where no resident or office has been loaded.
        mCashManager.EmptyCashRiyosya = New cCashRiyosya
        mCashManager.EmptyCashJigyosyo = New cCashJigyosyo
        ' Drops any pooled SQL connections before the application starts using the database.
        SqlConnection.ClearAllPools()

        Dim cnt基準年月西暦 As Integer
        ' The debug base-month override applies only when it is not before the lower-limit month;
        ' it sets both the selected month and the billing target date, which is the first day of
        ' that month.
        cnt基準年月西暦 = PropIni_.IsDebug_基準年月
        If d日付関係.西暦YM_Int(New Date(2018, 4, 1)) <= cnt基準年月西暦 Then
            mFirstCare_共通情報.Selected基準年月 = cnt基準年月西暦
            mFirstCare_共通情報.Selected利用者請求_対象年月日 = d日付関係.西暦YM_Int2Date月初(cnt基準年月西暦)
        End If

        ' Event handlers are attached before the facade can raise login events.
        InitializeSeltaLor()

        InitLog4Net()
    End Sub

    ''' <summary>
    ''' The command line: fc.コマンドライン, -u&lt;id&gt; (started by the updater), -mig (writes the SQL ini text and
    ''' ends), the modes -0/-1/-4/-5/-6 and -9 (高齢者住宅版 in 居住 mode).
    ''' </summary>
    Friend Sub Setコマンドライン(args As IList(Of String))
        Dim iカウンタ As Integer


        iカウンタ = -1
        ' The array is sized to the argument count; with no arguments ReDim to -1 gives an empty
        ' array.
        ReDim fc.コマンドライン(args.Count - 1)
        For Each cnt文字 As String In args
            iカウンタ += 1
            fc.コマンドライン(iカウンタ) = cnt文字
            ' A "-u" prefix followed by text stores that text as the updater launch user; a bare
            ' "-u" is ignored.
            If "-u" = Mid(cnt文字, 1, 2) Then
                If "" <> Mid(cnt文字, 3) Then
                    fc.User_Updaterからの自動起動 = Mid(cnt文字, 3)
                End If
            End If
        Next
        ' Set True whatever the arguments are, so "-0" only confirms the default.
        fc.Is居宅支援モード = True

        For Each cnt文字 As String In fc.コマンドライン
            ' "-mig" is matched case-insensitively, while the mode switches need an exact match;
            ' "-mig" writes the SQL text and ends the process.
            If "-mig" = cnt文字.ToLower() Then
                fc.Isスプラッシュスクリーン消去 = True
                fc.writeSQL_Ini_Text(My.Resources.CreateTable_SQL_V6_居宅版)
                MsgBox("ファイルの書き出しを終了しました", vbOKOnly)
                fc.aシステム関係.強制終了()
            End If


            If "-0" = cnt文字 Then
                fc.Is居宅支援モード = True
            End If
            If "-1" = cnt文字 Then
                fc.Isサービス提供モード = True
            End If

            If "-4" = cnt文字 Then
                fc.Is生活介護版 = True
            End If
            If "-5" = cnt文字 Then
                fc.Is特養版 = True
            End If
            If "-6" = cnt文字 Then
                fc.Is老健版 = True
            End If
            ' "-9" sets the authenticated 高齢者住宅版 flag and 居住 mode together.
            If "-9" = cnt文字 Then
                fc.Is高齢者住宅版_認証済み = True
                fc.Is居住モード = True
            End If
        Next
    End Sub

    Private Sub InitLog4Net()
        Dim asm = System.Reflection.Assembly.GetExecutingAssembly()
        Dim manifestResourceName As String = ""
        ' The first embedded resource whose name ends in log4net.xml is used; if none is found,
        ' log4net is left unconfigured.
        For Each s As String In asm.GetManifestResourceNames()
            If s.EndsWith("log4net.xml") Then
                manifestResourceName = s
                Exit For
            End If
        Next
        If Not String.IsNullOrEmpty(manifestResourceName) Then
            Using stm As System.IO.Stream = asm.GetManifestResourceStream(manifestResourceName)
                log4net.Config.XmlConfigurator.Configure(stm)
            End Using
        End If
    End Sub

    Private Sub InitializeSeltaLor()
        AddHandler ValderiaFacade.AccountLoggedIn, AddressOf OnAccountLoggedIn
        AddHandler ValderiaFacade.AccountLoginFailed, AddressOf OnAccountLoginFailed
        AddHandler ValderiaFacade.BackupAccountNeeded, AddressOf OnBackupAccountNeeded
    End Sub

    ''' <summary>
    ''' Saves the account from the event into the first K_管理情報 row; the password is stored as it
    ''' arrives, already encrypted.
    ''' </summary>
    Private Sub OnAccountLoggedIn(sender As Object, args As AccountEventArgs)
        Dim selUpd = New SelectUpdate("K_管理情報", "", Nothing)
        Dim cAdoK_管理情報 = selUpd.First
        cAdoK_管理情報.SetString("伝送API_法人ID", args.CorpId)
        cAdoK_管理情報.SetString("伝送API_ログインID", args.LoginId)
        cAdoK_管理情報.SetString("伝送API_パスワード", args.EncryptedPassword)
        cAdoK_管理情報.Update()
    End Sub

    ''' <summary>
    ''' After the failure message the stored account fields are emptied, so the stale credentials
    ''' are not offered again.
    ''' </summary>
    Private Sub OnAccountLoginFailed(sender As Object, args As AccountEventArgs)
        MsgBox("スマート伝送のログイン認証に失敗しました。")
        Dim selUpd = New SelectUpdate("K_管理情報", "", Nothing)
        Dim cAdoK_管理情報 = selUpd.First
        cAdoK_管理情報.SetString("伝送API_法人ID", "")
        cAdoK_管理情報.SetString("伝送API_ログインID", "")
        cAdoK_管理情報.SetString("伝送API_パスワード", "")
        cAdoK_管理情報.Update()
    End Sub

    ''' <summary>
    ''' Fills the event arguments from the stored K_管理情報 values, so the facade can reuse the saved
    ''' account.
    ''' </summary>
    Private Sub OnBackupAccountNeeded(sender As Object, args As AccountEventArgs)
        Dim selAll = New SelectAll("K_管理情報", "", "", Nothing)
        Dim cAdoK_管理情報 = selAll.First
        args.CorpId = cAdoK_管理情報.GetString("伝送API_法人ID")
        args.LoginId = cAdoK_管理情報.GetString("伝送API_ログインID")
        args.EncryptedPassword = cAdoK_管理情報.GetString("伝送API_パスワード")
    End Sub


    Public Const 初期値_食事おやつ_午後のみ As String = "午後のみ"
    Public Const 初期値_食事おやつ_午前と午後 As String = "午前と午後"

    Public Const 消費税_税区分_非課税 As String = "非課税"
    Public Const 消費税_税区分_課税 As String = "課税"
    Public Const 消費税_税区分_軽減税率 As String = "軽減税率"
    Public Const 消費税_税区分_対象外 As String = "対象外"

    ''' <summary>
    ''' Paths filled in by s_initIniFile and shared by the verify and backup routines.
    ''' </summary>
    Private mFirstCareIniファイル名 As String
    Private mバックアップ_フォルダ名 As String
    Private mバックアップIniファイル名 As String
    Private mバックアップBakファイル名 As String
    Private mEXEと同じフォルダIniファイル名 As String


    Public Function _Is直接ページ指定(ByRef oMajorNo As en.タブボタン_番号, ByRef oMinorNo As en.タブシート_番号) As Boolean

        Dim cnt = "-Dispatch"
        Dim iMajor As Integer
        Dim iMinor As Integer
        For Each s As String In fc.コマンドライン
            ' Case-insensitive substring match on any argument. On the first match the outputs are
            ' set to the resident information top page and True is returned; with no match the
            ' ByRef outputs are left unchanged.
            If InStr(LCase(s), LCase(cnt)) > 0 Then
                oMajorNo = en.タブボタン_番号.利用者情報
                oMinorNo = en.タブシート_番号.利用者情報_TOP

                iMajor = 0
                iMinor = 0
                If InStr(s, ".") = 0 Then
                    iMajor = fc.ToInt(Mid(s, Len(cnt) + 1), False)
                End If

                Return True
            End If
        Next

        Return False

    End Function

    Public __Isログインダイアログ表示済み As Boolean = False

    ''' <summary>
    ''' 二重起動の検知
    ''' </summary>
    Public Function _Is二重起動(Optional ByVal isNoMessage As Boolean = False) As Boolean

        ' The debug ini flag turns off all duplicate detection.
        If PropIni.IsDebug多重起動許可 Then '//フォームでのデバッグの為
            Return False
        End If

        Dim isCreated As Boolean = False

        ' Any previous handle from this process is closed first, so its own earlier mutex does not
        ' count as another instance.
        If _mutex IsNot Nothing Then _mutex.Close()
        _mutex = New System.Threading.Mutex(False, aシステム関係.実行時のEXE名, isCreated)

        ' isCreated False means another process already holds the named mutex; with isNoMessage
        ' True the function returns True at once.
        If isCreated = False Then
            ' アプリケーションが既に起動している場合はここにくる
            If isNoMessage = False Then

                fc.Isスプラッシュスクリーン消去 = True


                ' Pumps messages for about one second so the splash screen can close before any
                ' dialog.
                For intLoop As Integer = 1 To 10
                    Call fc._Sleep(100)
                    Call fc._DoEvents()

                Next


                ' When launched by the updater, the previous instance may still be exiting, so
                ' creation is retried three times one second apart before the user is told.
                If "" <> fc.User_Updaterからの自動起動 Then
                    '1秒間隔で 3回 mutexにて自動起動確認
                    For lngLoop As Integer = 1 To 3
                        _mutex.Close()
                        _mutex = New System.Threading.Mutex(False, aシステム関係.実行時のEXE名, isCreated)
                        If (isCreated) Then
                            Return False
                        End If

                        Call _Sleep(1000)
                        Call _DoEvents()
                    Next
                End If

                Is二重起動を検知 = True
                System.Windows.Forms.MessageBox.Show("FirstCare：多重起動はできません。", "多重起動不可 FirstCareV7")

                _mutex.Close()

                ' One last check after the user closes the message box; if the other instance has
                ' gone, startup continues.
                _mutex = New System.Threading.Mutex(False, aシステム関係.実行時のEXE名, isCreated)
                If (isCreated) Then
                    Is二重起動を検知 = False
                    MsgBox("多重起動が解消したので、続行します。")
                    Return False
                End If


            End If
            Return True
        End If

        Return False

    End Function



    ''' <summary>
    ''' 復旧医療連携と、FirstCare本体との多重起動を防ぐ
    ''' </summary>
    Public Function _Is二重起動_復旧(Optional ByVal isNoMessage As Boolean = False) As Boolean
        ' Unlike _Is二重起動 this uses ownership: WaitOne with zero timeout fails while another
        ' process owns the mutex. On success the mutex stays owned through the field.
        _mutex_復旧 = New System.Threading.Mutex(False, aシステム関係.実行時のEXE名)
        If _mutex_復旧.WaitOne(0, False) = False Then
            If isNoMessage = False Then
                System.Windows.Forms.MessageBox.Show("FirstCare：終了していません。", "確認")
            End If
            Return True
        End If

        Return False
    End Function


    Private Sub write新リモート接続先URLファイル()

        Dim url As String = aシステム関係.実行時のEXEパス & "\新リモート接続.URL"

        Try


            ' Each element becomes one line of the shortcut file, which overwrites any earlier one
            ' next to the EXE.
            Dim vUrlList() As String = {"[DEFAULT]", "BASEURL=http://www.support-center.example/support/toremote.html", _
                                        "[InternetShortcut]", "URL=http://www.support-center.example/support/toremote.html", "Modified=20D70EFE689EC501CF", _
                                        "IconFile=http://rsup.net/favicon.ico", "IconIndex = 1"}

            Dim s As String = ""
            Dim vec As String
            For Each vec In vUrlList
                ' Lines are joined with CRLF and no line break is added after the last one.
                If s <> "" Then
                    s = s & vbCrLf
                End If
                s = s & vec
            Next


            My.Computer.FileSystem.WriteAllText(url, s, False)
        Catch ex As Exception
            ' A write failure is only reported, and startup continues.
            MsgBox("ファイル書き込みに失敗しました。 - " & ex.Message & vbCr & "[" & url & "]")
        End Try
    End Sub

    Private Sub s_createFile_FirstCareIni()
        Dim cnt_file_name As String
        Dim cnt_iniText As String
        Dim cnt_exe_name As String

        cnt_file_name = "FirstCare.ini"
        MsgBox(cnt_file_name & " ファイルが存在しないため、自動で作成します。")

        cnt_iniText = "[MSEE]" & vbCrLf
        cnt_iniText = cnt_iniText & "ds=" & vbCrLf
        cnt_iniText = cnt_iniText & "instance=FirstCareV6" & vbCrLf

        cnt_exe_name = UCase(fc.aシステム関係.実行時のEXE名())
        ' An EXE name ending in "S" gives a database name with the S removed and a suffix added,
        ' for example "ABCS" becomes "ABC_生活介護版".
        If "S" = Mid(cnt_exe_name, Len(cnt_exe_name)) Then

            cnt_exe_name = Mid(cnt_exe_name, 1, Len(cnt_exe_name) - 1)
            cnt_exe_name = cnt_exe_name & "_生活介護版"
        End If

        cnt_iniText = cnt_iniText & "db=" & cnt_exe_name & vbCrLf


        cnt_iniText = cnt_iniText & vbCrLf & "db1=" & cnt_exe_name & vbCrLf

        ' The generated debug section allows multiple instances, which matches the debug-only use
        ' of this routine.
        cnt_iniText = cnt_iniText & "[Debug]" & vbCrLf
        cnt_iniText = cnt_iniText & "多重起動許可=1" & vbCrLf
        cnt_iniText = cnt_iniText & "請求データ保存_ソート=1" & vbCrLf

        My.Computer.FileSystem.WriteAllText(fc.aシステム関係.実行時のEXEパスを追加した完全パスを作成(cnt_file_name), cnt_iniText, False, System.Text.Encoding.Default)

    End Sub


    Private Sub s_initIniFile()
        mFirstCareIniファイル名 = "FirstCare.ini"
        mバックアップ_フォルダ名 = fc.aシステム関係.実行時のEXEパスを追加した完全パスを作成("iniバックアップ")
        mバックアップIniファイル名 = mバックアップ_フォルダ名 & "\" & mFirstCareIniファイル名
        mバックアップBakファイル名 = mバックアップ_フォルダ名 & "\FirstCare.Bak"

        mEXEと同じフォルダIniファイル名 = fc.aシステム関係.実行時のEXEパスを追加した完全パスを作成(mFirstCareIniファイル名)
    End Sub

    Private Sub s_verifyFile_FirstCareIni()
        Dim i As Integer
        Dim cnt_file_name As String = "FirstCare.ini"

        Call s_initIniFile()

        i = 0

        ' Runs at most twice. If the first pass finds instance or db empty and a backup ini
        ' exists, the backup is copied over and re-read on the second pass; an empty value with no
        ' backup, or on the second pass, ends the process.
        While (2 > i)
            i = i + 1

            fc.IniFc = New cIniFile(mEXEと同じフォルダIniファイル名)


            If "" = fc.IniFc.GetString("MSEE", "instance") _
                OrElse "" = fc.IniFc.GetString("MSEE", "db") Then
                If 1 = i AndAlso fc.fファイル関係.Isフォルダが存在(mバックアップ_フォルダ名) AndAlso fc.fファイル関係.Isファイルが存在(mバックアップIniファイル名) Then

                    fc.fファイル関係.ファイルを複写(mバックアップIniファイル名, mEXEと同じフォルダIniファイル名)
                Else

                    fc.Isスプラッシュスクリーン消去 = True
                    For lngLoop As Integer = 1 To 10
                        Call fc._Sleep(100)
                        Call fc._DoEvents()
                    Next

                    MsgBox(cnt_file_name & " ファイルが破損しているので起動できません。" & vbCr & _
                           "  (MSEE セクション不良)")
                    fc.aシステム関係.強制終了()
                    Exit While
                End If
            End If
        End While
    End Sub

    Sub psub_BackupFile_FirstCareIni()
        Call s_initIniFile()

        Try
            If fc.fファイル関係.Isフォルダが存在(mバックアップ_フォルダ名) Then
            Else
                fc.fファイル関係.フォルダを作成(mバックアップ_フォルダ名)
            End If

            ' The file is copied to .Bak first and promoted to the backup ini only when that copy
            ' is non-empty, so an empty copy never replaces the backup that
            ' s_verifyFile_FirstCareIni restores from.
            fc.fファイル関係.ファイルを複写(mEXEと同じフォルダIniファイル名, mバックアップBakファイル名)

            If 0 < fc.fファイル関係.ファイルのサイズを取得(mバックアップBakファイル名) Then
                fc.fファイル関係.ファイルを複写(mバックアップBakファイル名, mバックアップIniファイル名)
            End If

        Catch ex As Exception
            MsgBox("FirstCare.iniのバックアップが失敗しました。 - " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
End Module
