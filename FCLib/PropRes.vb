''' <summary>
''' The session's state while the program runs: who logged in, which database, the choices the print
''' dialogs last took (Dlg*), the user's rights (IsUser*) and the start switches (Is様式*_証明書, ...).
''' Nothing here is stored; each run starts from the defaults.
''' </summary>
Public Module PropRes
    Public Property LoginUserId As String
    Public Property 印刷設定_居宅サービス計画_枠外作成年月日 As Date
    Public Property DlgPrintTaisyoNengetu As Date
    Public Property LoginUserName As String
    Public Property IsUserAdmin As Boolean
    Public Property DlgPrintByJigyosyo As Boolean
    Public Property DlgPrintSyurui99 As Boolean
    Public Property DlgPrintBusu As Integer
    Public Property DlgPrintDate As Date
    Public Property Is包括請求 As Boolean
    Public Property DlgPrintTeikyoBepyo As Boolean
    Public Property DlgJissekiRenzokuPrt As Boolean
    Public Property Dlg予防計画書_支援計画表_印刷形式 As Object
    Public Property Dlg計画書_利用者同意欄の文章 As String
    Public Property DlgPrintTeikyohyo As Boolean
    Public Property DlgPrintAmikake As Integer
    Public Property Is小多機能サービス種別表示 As Boolean
    Public Property SQL_DbName As String
    Public Property IsDlgPrintSecretType As en.印刷_セキュリティ考慮
    Public Property DlgPrintBy1CopyByJigyosyo As Boolean
    Public Property DlgPrintJissekiItiran17 As Boolean
    Public Property IsSQL_Server_ログイン成功 As Boolean
    Public Property DlgPrintRiyohyo As Boolean
    Public Property DlgPrintRiyoBepyo As Boolean
    Public Property DlgPrintCalendar As Boolean
    Public Property Selected利用者 As Object
    Public Property 請求権限 As Object
    Public Property Is様式六_証明書 As Boolean
    Public Property DlgPrint利用提供票_福祉用具で商品名を印刷 As Boolean
    Public Property 印刷設定_居宅サービス計画_枠外作成年月日_未入力でも印刷 As Boolean
    Public Property IsUser推移グラフ_事業者別 As Boolean
    Public Property DlgPrintケアマネ_氏名 As String
    Public Property SQL_ServerName As String
    Public Property IsUser推移グラフ_利用者別 As Boolean
    Public Property IsTankiNyusyo As Boolean
    Public Property DlgPrint利用提供票別表_印刷部数 As Integer
    Public Property DlgPrintOrderJigyosyo As Boolean
    Public Property Selected利用者請求書_個別_利用者選択リスト As Object
    Public Property Is様式四_証明書 As Boolean
    Public Property IsUser推移グラフ_自社実績推移 As Boolean
    Public Property Selected利用者請求書_印刷対象_請求書 As Boolean
    Public Property Selected利用者請求書_印刷対象_請求書_控え As Boolean
    Public Property Selected利用者請求書_印刷対象_領収書 As Boolean
    Public Property Selected利用者請求書_印刷対象_領収書_控え As Boolean
    Public Property IsSisetu_32_33_51 As Boolean
    Public Property DlgPrintYoboKaisu As Boolean
    Public Property DlgPrintSenmonin As Boolean
    Public Property IsUserTab居住者 As Boolean
    Public Property Selected利用者請求書_個別 As Boolean
    Public Property Is様式七_証明書 As Boolean
    Public Property Is様式二_証明書 As Boolean
    Public Property Is様式三_証明書 As Boolean
    Public Property Is様式九_証明書 As Boolean
    Public Property IsUser設定現況_スケジュール実績 As Boolean
    Public Property IsUser統計情報_スケジュール実績 As Boolean
    Public Property DlgPrintSakuseibi As Boolean
    Public Property DlgPrintNotWakugaiSakuseibi As Boolean
    Public Property DlgPrintCalendarNotPrintNintisyo As Boolean
    Public Property DlgPrintNotPrintSeibetu As Boolean
    Public Property DlgPrintStampBox As Boolean
    Public Property DlgPrintKohi As Boolean
    Public Property IsUser居住モード As Boolean
    Public Property Is様式八_証明書 As Boolean
    Public Property DlgPrintTaisyoPlanJotai As Object
    Public Property 印刷設定_枠外作成日タイトル As String
    Public Property DlgPrint月間予定表 As Boolean
    Public Property LoginUser As Object
    Public Property IsUser設定現況_月間スケジュール As Boolean
    Public Property Is提供サービス計画書_介護予防印刷 As Boolean
    Public Property IsUser統計情報_利用者 As Boolean
    Public Property IsUserRunNot43 As Boolean
    Public Property IsUserRun43 As Boolean
    Public Property IsUser統計情報_登録情報 As Boolean
    Public Property IsUserSyokuin As Boolean
    Public Property IsUserTabToroku As Boolean
    Public Property IsUserTab入居状況管理 As Boolean
    Public Property IsUserTab健康管理 As Boolean
    Public Property IsUserTab利用管理 As Boolean
    Public Property IsUser統計情報_アセスメント As Boolean
    Public Property SQL_Instance As String
    Public Property DlgPrintケアマネ_専門員番号 As String
    Public Property IsUserTabSeikyu As Boolean
    Public Property IsUser権限_加減算設定 As Boolean
    Public Property Selected利用者請求書_印刷対象_口座引き落とし日 As Boolean
    Public Property DlgKeikakusyoPrtSyomei As Boolean
    Public Property Is地域包括支援版から起動 As Boolean
    Public Property IsFC起動 As Boolean
    Public Property DlgSeikyuDate As Date
    Public Property isJisseki As Boolean
    Public Property IsServiceJigyosyoMode As Boolean
    Public Property IsUser権限_月間個人実績更新機能 As Boolean
    Public Property DlgPrintSelTantosya As String
    Public Property IsLogin_開発モード As Boolean
    Public Property IsUserTabRiyosya As Boolean
    Public Property IsUser設定現況_サービス計画 As Boolean
    Public Property 日付ダイアログ_選択した日付 As Date
    Public Property Is国保連請求 As Boolean
    Public Property Is起動時_一覧印刷 As Boolean

    ''' <summary>The program's title (its assembly title, else its EXE name).</summary>
    Public ReadOnly Property AppTitle As String
        Get
            Dim asm = If(Reflection.Assembly.GetEntryAssembly(), Reflection.Assembly.GetExecutingAssembly())
            Dim t = CType(Attribute.GetCustomAttribute(asm, GetType(Reflection.AssemblyTitleAttribute)), Reflection.AssemblyTitleAttribute)
            If t IsNot Nothing AndAlso t.Title <> "" Then Return t.Title
            Return asm.GetName().Name
        End Get
    End Property

    ''' <summary>The update download's message file and program-file prefix, from FirstCare.ini [Download].</summary>
    Public ReadOnly Property DOWNLOAD_MESSAGE_TEXT As String
        Get
            Return PropIni.GetString("Download", "MessageText")
        End Get
    End Property
    Public ReadOnly Property DOWNLOAD_FC_PROJECT_PREFIX As String
        Get
            Return PropIni.GetString("Download", "ProjectPrefix")
        End Get
    End Property
End Module
