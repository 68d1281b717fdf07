''' <summary>
''' Switches the screen shown inside the MDI main frame, opens and closes balloons and list dialogs
''' over it, and shows or hides the floating side lists. DispatchPage is the main path: it covers
''' the client area, closes the current screen, reloads settings and locks, records MajorNo, MinorNo
''' and PageNo, builds the new screen class and hosts it through Dispatchクライアント. Popups move
''' クライアントClass into SaveクライアントClass, and the matching Closed routine moves it and SaveクライアントForm
''' back. Start runs first, and InitWindow must run before any screen other than TOP, since it
''' creates the cover picture and the user list.
''' </summary>
Module Run
    ''' <summary>
    ''' Notice screen object. Start leaves it Nothing under the debug start-up option, and
    ''' DispatchPage creates it on demand for the notice tab.
    ''' </summary>
    Private osirase As cお知らせ_画面
    ''' <summary>
    ''' Main MDI frame that hosts every tab screen. Start attaches the handlers for its
    ''' size-changed, closing and closed events.
    ''' </summary>
    Public メインフレームForm As _fプログラム開始
    ''' <summary>
    ''' Picture laid over the client area while DispatchPage swaps screens. InitWindow creates it,
    ''' so DispatchPage needs InitWindow to have run before it touches the picture.
    ''' </summary>
    Private mPic背景_目隠し用 As PictureBox
    '
    Public 利用者リストForm As f利用者リスト
    Public 職員リストForm As f職員リスト
    Public 保険者リストForm As f保険者リスト
    Public 保険外サービスリストForm As f保険外サービスリスト
    Public 旧保険外サービスリストForm As f旧保険外サービスリスト
    Public 事業所リストForm As f事業所リスト
    Public 用具貸与リストForm As f用具貸与リスト
    ''' <summary>
    ''' True only while the frame's closing handler is calling the current screen's FormClosing, so
    ''' a screen can tell a frame close from other closes.
    ''' </summary>
    Public Isクローズボタン押下 As Boolean
    ''' <summary>Set True by a screen once it has started normally, so that its data is also saved when FirstCare ends (no reader yet).</summary>
    Public ProcessEndIsDataSave As Boolean
    ''' <summary>True once the start-up version check has run; the notice page is then not loaded (ShowMIB).</summary>
    Public Is起動時アップデートチェック済み As Boolean = False
    Public Is利用者リスト_メインフレームと連動 As Boolean
    Public 利用者リスト_表示座標 As Point
    Public Is利用者リスト座標初期化済み As Boolean = False
    Public Is職員リスト座標初期化済み As Boolean = False
    Public Is保険者リスト座標初期化済み As Boolean = False
    Public Is保険外サービスリスト座標初期化済み As Boolean = False
    Public Is旧保険外サービスリスト座標初期化済み As Boolean = False
    Public Is事業所リスト座標初期化済み As Boolean = False
    Public Is用具貸与リスト座標初期化済み As Boolean = False
    ''' <summary>
    ''' Registered side list forms, index-aligned with XXリストForm_Show_リスト: entry i of each list must
    ''' describe the same side list, because show共通一覧リスト_Sub pairs them by index.
    ''' </summary>
    Public XXリストForm_リスト As New List(Of Form)
    Public XXリストForm_Show_リスト As New List(Of ShowXXリスト)
    ''' <summary>
    ''' Signature of a side list's show routine; the argument is the wanted visibility.
    ''' </summary>
    Delegate Sub ShowXXリスト(ByVal isVisible As Boolean)
#Region "新タブ制御"
    ''' <summary>
    ''' Current tab button, sheet and page. DispatchPage writes all three before it builds the new
    ''' screen, and the rest of this module branches on them.
    ''' </summary>
    Public MajorNo As en.タブボタン_番号 = en.タブボタン_番号.TOP画面
    Public MinorNo As en.タブシート_番号 = en.タブシート_番号.TOP
    Public PageNo As Integer = 0
#End Region
    '--------------------------------------------------------

    Public クライアントForm As Form
    ''' <summary>
    ''' Hold the underlying screen's form and class while a popup is current. Each Show routine
    ''' moves クライアントClass here, and the matching Closed routine moves both back.
    ''' </summary>
    Public SaveクライアントForm As Form
    '
    Public クライアントForm_初期ClientSize As Size
    Public クライアントClass As c画面_基本
    Public SaveクライアントClass As c画面_基本
    '-----------------------------------------------------------
    '' サービス計画 -> サービス種類吹き出し表示 -> OK押下 -> サービス実績
    Public サービス種類吹き出し_スケジュールデータ As c請求_基本
    Public サービス種類吹き出し_計画書_スケジュール As List(Of c週間DB_計画書)
    ''' <summary>
    ''' Return value of the balloon. When it is not OK and no schedule data was set, the close path
    ''' calls サービス種類吹き出し_Closed_V4 with Nothing.
    ''' </summary>
    Public サービス種類吹き出し_戻り値 As FCLib.en.吹き出し_戻り値
    Public サービス種類吹き出し_短期系_期間重複スケジュールの削除 As Boolean      '' サービスが短期入所系の場合、期間重複スケジュールの中自分以外を全てキャンセルにする場合、True
    Public サービス種類吹き出し_短期系_期間重複スケジュールの初日と最終日オプション As Boolean

    '' サービス予約 -> 予約情報吹き出し表示 -> 予約登録 -> サービス計画
    Public 吹き出し_転室元_スケジュール As cデータ_予約情報
    ''' <summary>
    ''' Reservation schedule result. Show予約情報吹き出し clears it before the balloon opens.
    ''' </summary>
    Public 吹き出し_予約_スケジュール As cデータ_予約情報

    '-----------------------------------------------------------
    Public 利用者一覧リスト付き_ダイアログ_戻り値 As FCLib.en.吹き出し_戻り値
    Public 利用者一覧リスト付き_ダイアログ_補足情報 As String = ""   ''クラスを全部作るより一時的な入れ物で..
    '
    '' 日常業務 ＜-＞ 吹き出し表示
    Public 日常業務吹き出し_データ As cデータ_日常業務_報告と連絡
    ''' <summary>
    ''' Day-rate settings of the schedule, copied by Showサービス種類吹き出し just before the balloon opens.
    ''' They are taken only when the balloon's data is a c吹き出し_データ_共通.
    ''' </summary>
    Public 吹き出し表示直前の_スケジュールデータ_日割タイプ As Boolean
    Public 吹き出し表示直前の_スケジュールデータ_日割開始日 As Integer
    Public 吹き出し表示直前の_スケジュールデータ_日割終了日 As Integer
    ''' <summary>
    ''' Read by Showサービス種類吹き出し. For a type 76 balloon, a False value here means no office list is
    ''' shown.
    ''' </summary>
    Public 吹き出し表示直前の_スケジュールは新規吹き出し As Boolean

    Public クライアントFormLoadCompeted As Boolean = False
    ''' <summary>
    ''' Makes Initキャッシュ_スケジュール情報空読み run its body only once per process.
    ''' </summary>
    Private mIsキャッシュスケジュール_初回のみ As Boolean = True
    ''' <summary>
    ''' Re-entrance guard for DispatchPage, exposed as クライアントClassの多重呼出し禁止. While it is set, the
    ''' frame's closing handler also cancels any close.
    ''' </summary>
    Private mDispatchPage多重呼び出し禁止フラグ As Boolean = False
    ''' <summary>
    ''' Fixed bounds of every tab screen inside the frame. InitWindow places the cover one pixel
    ''' right and two pixels down from this origin, at (1, 40).
    ''' </summary>
    Private mクライアントForm_Left As Integer = 0
    Private mクライアントForm_Top As Integer = 38
    Private mクライアントForm_Width As Integer = 1014
    Private mクライアントForm_Height As Integer = 664
    ''' <summary>
    ''' Remembered visibility of the current side list, restored when the list is shown again. Start
    ''' sets it to True.
    ''' </summary>
    Private mIsRiyosyaVisible As Boolean

    ''' <summary>
    ''' Returns the background and border colour of a tab group; tabs that share a Case share a
    ''' colour, for example アセスメント and 入居状況管理. A tab with no Case returns Nothing, which for the
    ''' Color structure is Color.Empty.
    ''' </summary>
    Public Function Get背景色と枠色(major As en.タブボタン_番号) As Color
        Select Case major
            Case en.タブボタン_番号.利用者情報
                Return Color.FromArgb(157, 198, 163)
            Case en.タブボタン_番号.アセスメント,
                 en.タブボタン_番号.入居状況管理
                Return Color.FromArgb(186, 224, 138)
            Case en.タブボタン_番号.居宅サービス計画
                Return Color.FromArgb(144, 200, 218)
            Case en.タブボタン_番号.予定管理,
                 en.タブボタン_番号.健康管理
                Return Color.FromArgb(211, 197, 232)
            Case en.タブボタン_番号.日常業務,
                 en.タブボタン_番号.フロント業務
                Return Color.FromArgb(244, 208, 148)
            Case en.タブボタン_番号.実績管理,
                 en.タブボタン_番号.利用管理
                Return Color.FromArgb(242, 234, 169)
            Case en.タブボタン_番号.請求
                Return Color.FromArgb(112, 112, 180)
            Case en.タブボタン_番号.各種登録情報
                Return Color.FromArgb(219, 183, 183)
            Case en.タブボタン_番号.維持管理
                Return Color.FromArgb(178, 178, 178)
        End Select
        Return Nothing
    End Function
    '---------------------------------------------------------------------------------------
    '       フォーム
    '---------------------------------------------------------------------------------------
    Public Sub Top画面()
        クライアントClass = New cTOP画面
        ' Shows whatever form クライアントForm refers to at this point, then hides the frame and shrinks
        ' it to 1 by 1 pixel so that only the TOP form is seen.
        With クライアントForm
            .Icon = fc_.iアイコン関係.Getアイコン
            .Show()
        End With
        メインフレームForm.Visible = False
        メインフレームForm.Width = 1
        メインフレームForm.Height = 1
    End Sub

    ''' <summary>
    ''' Entry point after login. It prepares the notice screen unless the debug option skips it,
    ''' attaches the frame handlers, draws the TOP tab and records TOP as the current page before
    ''' showing it. InitWindow does not run here; DispatchPage runs it when the TOP screen is left.
    ''' </summary>
    Public Sub Start()
        If FCLib.PropIni.IsDebug_ログイン後_利用者情報TOPを表示 = True Then
            osirase = Nothing
        Else
            osirase = New cお知らせ_画面()
        End If

        ' The user list starts as wanted-visible, so the first screen that uses side lists brings
        ' it up.
        mIsRiyosyaVisible = True
        AddHandlerSub_メインフレームForm関連()

        Dim tmpM As en.タブボタン_番号 = en.タブボタン_番号.TOP画面
        Dim tmpS As en.タブシート_番号 = en.タブシート_番号.TOP
        RunNew_タブボタン_タブシート.タブシート表示(tmpM, tmpS)
        MajorNo = en.タブボタン_番号.TOP画面
        MinorNo = en.タブシート_番号.TOP
        RunTOP画面.Top画面_Show()
    End Sub
    ''' <summary>
    ''' Runs its body only on the first call. The flag is cleared before the construction, so a
    ''' failing constructor is not retried.
    ''' </summary>
    Public Sub Initキャッシュ_スケジュール情報空読み()
        If mIsキャッシュスケジュール_初回のみ = False Then
            Exit Sub
        End If
        mIsキャッシュスケジュール_初回のみ = False
        ' スケジュール情報キャッシュ()を呼び出すと、スケジュールが和順読込みになってしまう。　初回の「月間個人予定選択」は降順表示したい
        '
        Dim dmy As New c予定管理_スケジュール画面()
    End Sub
    '---------------------------------------------------------------------------------------
    '       タブ遷移
    '---------------------------------------------------------------------------------------
    Public Property クライアントClassの多重呼出し禁止() As Boolean
        Get
            Return mDispatchPage多重呼び出し禁止フラグ
        End Get
        Set(ByVal value As Boolean)
            mDispatchPage多重呼び出し禁止フラグ = value
        End Set
    End Property

    ''' <summary>
    ''' Swaps the screen in the frame for the one named by iMajorNo, iMinorNo and iPageNo. A second
    ''' call made while one is running returns at once; the guard is released at the end and before
    ''' the single redirect. When is戻る進むボタン is True the call comes from the back/forward buttons, so
    ''' the page being left is not recorded as the back target.
    ''' </summary>
    Public Sub DispatchPage(iMajorNo As en.タブボタン_番号, iMinorNo As en.タブシート_番号, iPageNo As Integer, Optional is戻る進むボタン As Boolean = False)
        Dim tmpCurrentPage As cRunPage
        Dim tmpPreviousPage As cRunPage
        Dim tmpPict As PictureBox
        '
        If クライアントClassの多重呼出し禁止 = True Then Exit Sub
        クライアントClassの多重呼出し禁止 = True
        '
        ' Leaving..
        If RunTOP画面.IsVisible_TOP画面 = True Then
            RunTOP画面.IsVisible_TOP画面 = False
            InitWindow()
        Else
            If is戻る進むボタン = False Then
                ' Records the page being left, using MajorNo, MinorNo and PageNo before they are
                ' overwritten further down.
                RunNew_タブボタン_タブシート.Setタブボタン_戻る_ページ情報(New cRunPage(MajorNo, MinorNo, PageNo))
                If iMajorNo = en.タブボタン_番号.維持管理 Then
                    ' Going to the maintenance tab takes a hard copy of the screen first, while
                    ' the old screen is still displayed.
                    m印刷処理.画面ハードコピー(False)
                End If
            End If
        End If
        ' The cover picture, showing the new tab's frame background, hides the client area while
        ' the old form closes and the new one is laid out.
        mPic背景_目隠し用.Image = RunNew_タブボタン_タブシート.Get枠のみ背景Image(iMajorNo)
        mPic背景_目隠し用.BringToFront()
        ' Loading..
        '
        RunNew_タブボタン_タブシート.タブシート表示(iMajorNo, iMinorNo)
        Runサイドボタン.サイドボタン表示()
        mPic背景_目隠し用.Refresh()
        '
        クライアントFormLoadCompeted = False
        ' The old form is disabled so that it takes no input during the swap.
        If クライアントForm IsNot Nothing Then
            クライアントForm.Enabled = False
        End If
        ' Closes the old screen and drops both references. From here on クライアントForm is Nothing
        ' until the new screen's form is assigned to it, which Dispatchクライアント relies on.
        If クライアントClass IsNot Nothing Then
            If クライアントForm IsNot Nothing Then
                ' Enabled again first: Mono ignores Close on a disabled form, and the old screen
                ' would stay in the MDI client over the new one.
                クライアントForm.Enabled = True
                クライアントForm.Close()
            End If
            クライアントClass.クライアントForm_Nothing()
            クライアントForm = Nothing
            クライアントClass = Nothing
        End If
        '
        FCLib.fc.IniFc.Reload()
        ' Colour and message settings are reloaded as well, like IniFc just above, so that the new
        ' screen reads current values.
        FCLib.fc.IniColor.Reload()
        FCLib.fc.IniMsg.Reload()
        '
        MyLockScreen.Update画面ロック情報(iMinorNo)
        ' Both lock tables are updated with the new sheet before the screen is built. Passing TOP,
        ' as the closing handler does, releases the locks.
        MyLockScreen_売掛入金管理画面用.Update画面ロック情報(iMinorNo)
        '
        MajorNo = iMajorNo
        MinorNo = iMinorNo
        PageNo = iPageNo
        '
        Select Case MajorNo
            ' Each tab and sheet creates its screen class and hands it to Dispatchクライアント. Any
            ' sheet with no match is passed to both mRun_Brivaria.DispatchPage_Brivaria and
            ' mRun_Welnolio.DispatchPage_Welnolio with the numbers as requested.
            Case en.タブボタン_番号.アサインPro
                Dispatchクライアント(New cアサインPro連携_TOP画面())
            Case en.タブボタン_番号.お知らせ
                ' The notice object is rebuilt when it was never made (the debug start) or has no
                ' form; new2 then runs on every visit.
                If IsNothing(osirase) OrElse IsNothing(osirase.Getフォーム_クライアント) Then
                    osirase = New cお知らせ_画面()
                End If
                osirase.new2()
                Dispatchクライアント(osirase)

            Case en.タブボタン_番号.利用者情報
                Select Case MinorNo
                    Case en.タブシート_番号.利用者情報_TOP
                        Dispatchクライアント(New c利用者_TOP画面())
                    Case en.タブシート_番号.利用者情報_基本
                        Dispatchクライアント(New c利用者_基本画面())
                    Case en.タブシート_番号.利用者情報_被保
                        Dispatchクライアント(New c利用者_被保画面())
                    Case en.タブシート_番号.利用者情報_住所地特例
                        Dispatchクライアント(New c利用者_住所地特例())
                    Case en.タブシート_番号.利用者情報_公費
                        Dispatchクライアント(New c利用者_公費画面())
                    Case en.タブシート_番号.利用者情報_負担額
                        Dispatchクライアント(New c利用者_負担画面())
                    Case en.タブシート_番号.利用者情報_一覧
                        Dispatchクライアント(New c利用者_一覧())
                    Case en.タブシート_番号.利用者情報_お薬手帳
                        ' Opens only in service-provision or residential mode. Otherwise no screen
                        ' is created, クライアントClass stays Nothing, and the steps after the Select
                        ' skip starting a screen.
                        If (FCLib.fc.Isサービス提供モード = True) OrElse (FCLib.fc.Is居住モード = True) Then
                            Dispatchクライアント(New c利用者_お薬手帳)
                        End If
                        '
                    Case Else
                        mRun_Brivaria.DispatchPage_Brivaria(iMajorNo, iMinorNo, iPageNo)
                        mRun_Welnolio.DispatchPage_Welnolio(iMajorNo, iMinorNo, iPageNo)
                        '
                End Select
                '
            Case en.タブボタン_番号.予定管理
                '
                Select Case MinorNo
                    Case en.タブシート_番号.予定管理_TOP
                        Dispatchクライアント(New c予定管理_TOP画面())
                    Case en.タブシート_番号.予定管理_月間個人予定
                        Dispatchクライアント(New c予定管理_スケジュール画面())
                    Case en.タブシート_番号.予定管理_一覧
                        ' In service-provision mode, page 0 is the plain list and page 1 the
                        ' per-user and per-office list. Any other page creates no screen.
                        If FCLib.fc.Isサービス提供モード = True Then
                            ' サービス提供モードでの予定一覧は2種類
                            Select Case PageNo
                                Case 0
                                    Dispatchクライアント(New c予定管理_一覧())
                                Case 1
                                    Dispatchクライアント(New c予定管理_提供モード_利用者_事業者別_一覧())
                            End Select
                        Else
                            Dispatchクライアント(New c予定管理_一覧())
                        End If
                        '
                    Case Else
                        mRun_Brivaria.DispatchPage_Brivaria(iMajorNo, iMinorNo, iPageNo)
                        mRun_Welnolio.DispatchPage_Welnolio(iMajorNo, iMinorNo, iPageNo)
                        '
                End Select
                '
            Case en.タブボタン_番号.日常業務
                '
                Select Case MinorNo
                    Case en.タブシート_番号.日常業務_TOP_予定表
                        ' Pages 0 and 2 open the same class.
                        Select Case PageNo
                            Case 0
                                Dispatchクライアント(New c予定表_事業所と自己行動())
                            Case 1
                                Dispatchクライアント(New c予定表_職員行動予定表())
                            Case 2
                                Dispatchクライアント(New c予定表_事業所と自己行動())
                        End Select
                        '
                    Case en.タブシート_番号.フロント業務_TOP, en.タブシート_番号.日常業務_TOP, en.タブシート_番号.日常業務_提供_TOP
                        ' These TOP sheets get a screen only when the debug option for the extra
                        ' tab is on.
                        If FCLib.PropIni.IsDebug_その他情報タブ表示 = True Then
                            Select Case PageNo
                                Case 0
                                    Dispatchクライアント(New cV4_日常業務_TOP_受信メール画面())
                                Case 1
                                    Dispatchクライアント(New cV4_日常業務_TOP_送信メール画面())
                                Case 2
                                    Dispatchクライアント(New cV4_日常業務_TOP_機能説明画面())
                            End Select
                        End If
                        '
                    Case en.タブシート_番号.日常業務_デイスケジュール, en.タブシート_番号.日常業務_提供_デイスケジュール
                        Dispatchクライアント(New c日常業務_デイスケジュール())
                        '
                    Case en.タブシート_番号.日常業務_提供_担当者設定
                        Dispatchクライアント(New c担当職員管理())
                        '
                    Case en.タブシート_番号.フロント業務_外出外泊管理
                        Dispatchクライアント(New cV4_日常業務_外出外泊())
                        '
                    Case en.タブシート_番号.日常業務_ケア記録
                        Dispatchクライアント(New cケア記録())
                    Case en.タブシート_番号.日常業務_レポート
                        Dispatchクライアント(New cレポート一覧())
                        '
                    Case en.タブシート_番号.日常業務_提供_通所介護日付別設定
                        Dispatchクライアント(New c日常業務_サービス提供_通所系日付別設定())
                        '
                    Case en.タブシート_番号.日常業務_提供_加減算設定
                        Dispatchクライアント(New c実績管理_サービス提供_V6_加算設定と表示())
                        '
                    Case en.タブシート_番号.日常業務_提供_付帯サービス設定
                        Dispatchクライアント(New c付帯サービス設定と表示())
                        '
                    Case Else
                        mRun_Brivaria.DispatchPage_Brivaria(iMajorNo, iMinorNo, iPageNo)
                        mRun_Welnolio.DispatchPage_Welnolio(iMajorNo, iMinorNo, iPageNo)
                        '
                End Select
                '
            Case en.タブボタン_番号.実績管理
                '
                Select Case MinorNo
                    Case en.タブシート_番号.実績管理_TOP
                        Dispatchクライアント(New c実績管理_TOP画面())
                    Case en.タブシート_番号.実績管理_月間個人実績
                        Dispatchクライアント(New c実績管理_スケジュール画面())
                    Case en.タブシート_番号.実績管理_一覧
                        Dispatchクライアント(New c実績管理_一覧())
                    Case en.タブシート_番号.実績管理_推移グラフ
                        ' The requested graph page is kept when its permission flag is on.
                        ' Otherwise the fallback applies only when the per-user graph is off: page
                        ' 1 if the per-office graph is allowed, else page 2. Example: a request
                        ' for page 0 with per-user off and per-office on gives PageNo 1; with both
                        ' off it gives 2.
                        If (0 = PageNo) AndAlso (FCLib.PropRes.IsUser推移グラフ_利用者別 = True) Then
                        ElseIf (1 = PageNo) AndAlso (FCLib.PropRes.IsUser推移グラフ_事業者別 = True) Then
                        ElseIf (2 = PageNo) AndAlso (FCLib.PropRes.IsUser推移グラフ_自社実績推移 = True) Then
                        Else
                            If (FCLib.PropRes.IsUser推移グラフ_利用者別 = False) Then
                                PageNo = 1
                                If (FCLib.PropRes.IsUser推移グラフ_事業者別 = False) Then
                                    PageNo = 2
                                End If
                            End If
                        End If
                        Select Case PageNo
                            Case 0
                                Dispatchクライアント(New c実績管理_利用者_推移グラフ())
                            Case 1
                                Dispatchクライアント(New c実績管理_事業者_推移グラフ())
                            Case 2
                                If FCLib.fc.Isサービス提供モード Then
                                    Dispatchクライアント(New c実績管理_自社提供_推移グラフ())
                                Else
                                    Dispatchクライアント(New c実績管理_自社支援_推移グラフ())
                                End If
                        End Select
                    Case en.タブシート_番号.実績管理_加算と表示
                        ' In home care support mode, pages 0 and 1 are separate screens. In other
                        ' modes every page opens the V6 add-on screen.
                        If FCLib.fc.Is居宅支援モード Then
                            Select Case PageNo
                                Case 0
                                    Dispatchクライアント(New c実績管理_居宅介護支援_New加算設定と表示())
                                Case 1
                                    Dispatchクライアント(New c実績管理_介護予防ケアマネジメント費設定())
                            End Select
                        Else
                            Select Case PageNo
                                Case 0
                                    Dispatchクライアント(New c実績管理_サービス提供_V6_加算設定と表示())
                                Case Else
                                    Dispatchクライアント(New c実績管理_サービス提供_V6_加算設定と表示())
                            End Select
                        End If
                    Case en.タブシート_番号.実績管理_付帯サービス
                        Dispatchクライアント(New c付帯サービス設定と表示())
                        '
                    Case en.タブシート_番号.実績管理_ADL値一覧
                        Dispatchクライアント(New c実績管理_ADL値一覧())
                        '
                    Case en.タブシート_番号.利用管理_居住利用
                        '
                    Case en.タブシート_番号.実績管理_アサインPro実績
                        Dispatchクライアント(New cアサインPro実績())
                        '
                    Case Else
                        mRun_Brivaria.DispatchPage_Brivaria(iMajorNo, iMinorNo, iPageNo)
                        mRun_Welnolio.DispatchPage_Welnolio(iMajorNo, iMinorNo, iPageNo)
                        '
                End Select
                '
            Case en.タブボタン_番号.請求
                '
                Select Case MinorNo
                    Case en.タブシート_番号.請求_TOP
                        Dispatchクライアント(New c請求_TOP画面())
                    Case en.タブシート_番号.請求_包括支援_データ出力, en.タブシート_番号.請求_国保連_データ出力
                        Dispatchクライアント(New c画面_国保連or包括())
                    Case en.タブシート_番号.請求_利用者請求
                        Dispatchクライアント(New c画面_利用者請求())
                    Case en.タブシート_番号.請求_売掛入金管理
                        Dispatchクライアント(New cV4_請求_売掛入金管理())
                        ' In trial mode only, the notice about the optional feature appears after
                        ' the screen has been dispatched.
                        If FCLib.fc.Is体験版ボタン押下による体験版モード Then
                            MsgBox("売掛入金管理、口座振替管理機能はオプション機能です。" & Chr(13) & Chr(13) & "正式にお使いいただく際には、別途ご契約が必要です。", vbInformation)
                        End If
                    Case en.タブシート_番号.請求_TMS_アップロード
                        Dispatchクライアント(New c画面_TMS_アップロード())
                    Case en.タブシート_番号.請求_履歴一覧
                        Dispatchクライアント(New c請求_履歴一覧())
                        '
                    Case Else
                        mRun_Brivaria.DispatchPage_Brivaria(iMajorNo, iMinorNo, iPageNo)
                        mRun_Welnolio.DispatchPage_Welnolio(iMajorNo, iMinorNo, iPageNo)
                        '
                End Select
                '
            Case en.タブボタン_番号.各種登録情報
                '
                Select Case MinorNo
                    Case en.タブシート_番号.各種登録情報_TOP
                        Dispatchクライアント(New c登録_TOP画面())
                    Case en.タブシート_番号.各種登録情報_職員
                        Dispatchクライアント(New c登録_職員画面())
                        ' The staff side list is renewed after the screen exists. The 非初期化 markers
                        ' and -1 are passed as they are, with False as the last flag.
                        m職員リスト.RenewSyokuinList(en.タブボタン_番号.非初期化, en.タブシート_番号.非初期化, -1, False)
                    Case en.タブシート_番号.各種登録情報_保険者
                        ' Pages 0, 1 and 2 are the insurer screen, the unit price settings and the
                        ' municipal add-on settings. Only page 0 renews the insurer list.
                        Select Case PageNo
                            Case 0
                                Dispatchクライアント(New c登録_保険者画面())
                                m保険者リスト.RenewHokensyaList(en.タブボタン_番号.非初期化, en.タブシート_番号.非初期化, -1, False)
                            Case 1
                                Dispatchクライアント(New c登録_総合事業単価設定())
                            Case 2
                                Dispatchクライアント(New c登録_保険者_市町村独自加算設定())
                        End Select
                        '
                    Case en.タブシート_番号.各種登録情報_総合事業サービス
                        ' Page 1 opens the same unit price screen as page 1 of the insurer sheet.
                        Select Case PageNo
                            Case 0
                                Dispatchクライアント(New c登録_総合事業サービスコード画面())
                            Case 1
                                Dispatchクライアント(New c登録_総合事業単価設定())
                        End Select
                        '
                    Case en.タブシート_番号.各種登録情報_サービス事業所
                        Dispatchクライアント(New c登録_事業所画面())
                        m事業所リスト.Renew事業所リスト(False)
                        '
                    Case en.タブシート_番号.各種登録情報_自社
                        Dispatchクライアント(New c登録_自社情報画面())
                    Case en.タブシート_番号.各種登録情報_初期値
                        Dispatchクライアント(New c登録_初期値情報画面())
                        '
                    Case en.タブシート_番号.各種登録情報_保険外サービス
                        ' Warns unless the sheet reported as previous is this same sheet.
                        tmpCurrentPage = RunNew_タブボタン_タブシート.GetPreviousPage
                        If (tmpCurrentPage Is Nothing = False) AndAlso (tmpCurrentPage.MinorNo = MinorNo) Then
                            '' 前画面と同じ 保険外サービスなら警告しない
                        Else
                            ' When the warning has been shown, the guard is released first,
                            ' because the nested DispatchPage call would otherwise return at once.
                            ' The call then goes to the registration TOP; the old screen is
                            ' already closed at this point.
                            If Show令和元年10月保険外情報警告() = True Then
                                クライアントClassの多重呼出し禁止 = False
                                Call DispatchPage(en.タブボタン_番号.各種登録情報, en.タブシート_番号.各種登録情報_TOP, 0)
                                Exit Sub
                            End If
                        End If
                        Select Case PageNo
                            Case 0
                                ' Residential mode always uses the residential screen and moves
                                ' PageNo to 1, so the side list code later sees page 1.
                                If FCLib.fc.Is居住モード = True Then
                                    PageNo = 1
                                    Dispatchクライアント(New c登録_保険外サービス画面_居住())
                                Else
                                    Dispatchクライアント(New c登録_保険外サービス画面())
                                End If
                                m保険外サービスリスト.Renew保険外サービスリスト(en.タブボタン_番号.非初期化, en.タブシート_番号.非初期化, -1, False)
                            Case 1
                                Dispatchクライアント(New c登録_保険外サービス画面_居住())
                        End Select
                        '
                    Case en.タブシート_番号.各種登録情報_旧保険外サービス
                        Select Case PageNo
                            Case 0
                                If FCLib.fc.Is居住モード = True Then
                                    PageNo = 1
                                    Dispatchクライアント(New c登録_旧保険外サービス画面_居住())
                                Else
                                    Dispatchクライアント(New c登録_旧保険外サービス画面())
                                End If
                            Case 1
                                Dispatchクライアント(New c登録_旧保険外サービス画面_居住())
                        End Select
                        ' Unlike on the newer sheet, this warning opens after the screen and the
                        ' list are shown, and it does not change the destination.
                        m旧保険外サービスリスト.Renew保険外サービスリスト(en.タブボタン_番号.非初期化, en.タブシート_番号.非初期化, -1, False)
                        tmpPreviousPage = RunNew_タブボタン_タブシート.GetPreviousPage
                        If (tmpPreviousPage Is Nothing = False) AndAlso (tmpPreviousPage.MinorNo = MinorNo) Then
                            '' 前画面と同じ 旧保険外サービスなら警告しない
                        Else
                            Show令和元年10月旧保険外情報警告()
                        End If
                    Case en.タブシート_番号.各種登録情報_その他情報
                        ' Page mapping for the other-info sheet. In residential mode, page 0 is
                        ' ViNurse when enabled and rooms otherwise; pages 1, 4 and 5 are rooms;
                        ' page 6 is the food tax rate. In other modes, pages 0, 1 and 6 become
                        ' page 2 (staff groups); 3 is holidays, 4 equipment rental and 5 training
                        ' content. PageNo is rewritten on each redirect so the list helpers pick
                        ' the right list.
                        Select Case PageNo
                            Case 2
                                Dispatchクライアント(New c登録_職員グループ画面())
                                m職員リスト.RenewSyokuinList(en.タブボタン_番号.非初期化, en.タブシート_番号.非初期化, -1, False)
                            Case 4
                                If FCLib.fc.Is居住モード = True Then
                                    PageNo = 1
                                    Dispatchクライアント(New c登録_NewType_部屋情報画面())
                                    ' The room cache is reloaded each time a room screen opens.
                                    mCashManager.Load部屋情報(True, #1901-01-01#)
                                Else
                                    Dispatchクライアント(New c登録_用具貸与())
                                    m用具貸与リスト.Renew用具貸与リスト(en.タブボタン_番号.非初期化, en.タブシート_番号.非初期化, -1, False)
                                End If
                            Case 3
                                Dispatchクライアント(New c登録_祝祭日画面_())
                            Case 1
                                If FCLib.fc.Is居住モード = True Then
                                    Dispatchクライアント(New c登録_NewType_部屋情報画面())
                                    mCashManager.Load部屋情報(True, #1901-01-01#)
                                Else
                                    PageNo = 2
                                    Dispatchクライアント(New c登録_職員グループ画面())
                                    m職員リスト.RenewSyokuinList(en.タブボタン_番号.非初期化, en.タブシート_番号.非初期化, -1, False)
                                End If
                            Case 0
                                If FCLib.fc.Is居住モード = True Then
                                    If PropIni_.各種登録情報_ViNurseEnabled = True Then
                                        Dispatchクライアント(New c登録_ViNurseサーバ病棟())
                                    Else
                                        PageNo = 1
                                        Dispatchクライアント(New c登録_NewType_部屋情報画面())
                                        mCashManager.Load部屋情報(True, #1901-01-01#)
                                    End If
                                Else
                                    PageNo = 2
                                    Dispatchクライアント(New c登録_職員グループ画面())
                                    m職員リスト.RenewSyokuinList(en.タブボタン_番号.非初期化, en.タブシート_番号.非初期化, -1, False)
                                End If
                            Case 5
                                If FCLib.fc.Is居住モード = True Then
                                    PageNo = 1
                                    Dispatchクライアント(New c登録_NewType_部屋情報画面())
                                    mCashManager.Load部屋情報(True, #1901-01-01#)
                                Else
                                    Dispatchクライアント(New c登録情報_機能訓練_訓練内容())
                                End If
                            Case 6
                                If FCLib.fc.Is居住モード = True Then
                                    Dispatchクライアント(New c登録_飲食品軽減税率())
                                Else
                                    PageNo = 2
                                    Dispatchクライアント(New c登録_職員グループ画面())
                                    m職員リスト.RenewSyokuinList(en.タブボタン_番号.非初期化, en.タブシート_番号.非初期化, -1, False)
                                End If
                        End Select
                        '
                    Case Else
                        mRun_Brivaria.DispatchPage_Brivaria(iMajorNo, iMinorNo, iPageNo)
                        mRun_Welnolio.DispatchPage_Welnolio(iMajorNo, iMinorNo, iPageNo)
                        '
                End Select
                '
            Case en.タブボタン_番号.維持管理
                '
                Select Case MinorNo
                    Case en.タブシート_番号.維持管理_TOP
                        Dispatchクライアント(New c維持管理_TOP画面())
                    Case en.タブシート_番号.維持管理_ユーザログイン
                        Dispatchクライアント(New c登録_ユーザログイン())
                    Case en.タブシート_番号.維持管理_スマート伝送申込
                        Dispatchクライアント(New SmartValderia())
                    Case Else
                        mRun_Brivaria.DispatchPage_Brivaria(iMajorNo, iMinorNo, iPageNo)
                        mRun_Welnolio.DispatchPage_Welnolio(iMajorNo, iMinorNo, iPageNo)
                        '
                End Select
                '
            Case en.タブボタン_番号.入居状況管理
                '
                Select Case MinorNo
                    Case en.タブシート_番号.入居状況管理_TOP
                        Dispatchクライアント(New c施設利用管理_TOP画面())
                    Case en.タブシート_番号.入居状況管理_問合せ管理
                        Dispatchクライアント(New c施設利用管理_問合せ画面())
                    Case en.タブシート_番号.アセスメント_簡易
                        Dispatchクライアント(New c簡易アセスメント())
                    Case en.タブシート_番号.入居状況管理_空部屋管理
                        Dispatchクライアント(New c施設利用管理_New加算見直し_入所期間管理())
                    Case en.タブシート_番号.入居状況管理_部屋情報表示
                        Dispatchクライアント(New c施設利用管理_床部屋状況表示())
                    Case Else
                        mRun_Brivaria.DispatchPage_Brivaria(iMajorNo, iMinorNo, iPageNo)
                        mRun_Welnolio.DispatchPage_Welnolio(iMajorNo, iMinorNo, iPageNo)
                        '
                End Select
                '
            Case en.タブボタン_番号.利用管理
                '
                Select Case MinorNo
                    Case en.タブシート_番号.利用管理_TOP
                        Dispatchクライアント(New c実績管理_TOP画面())
                    Case en.タブシート_番号.利用管理_居住利用
                        '
                    Case en.タブシート_番号.利用管理_食事利用
                        ' This sheet is not offered yet. It falls back to TOP, and MinorNo is
                        ' rewritten so that the tabs are redrawn for TOP.
                        MsgBox("「食事利用」は開発中です")
                        MinorNo = en.タブシート_番号.利用管理_TOP
                        Dispatchクライアント(New c実績管理_TOP画面())
                    Case Else
                        mRun_Brivaria.DispatchPage_Brivaria(iMajorNo, iMinorNo, iPageNo)
                        mRun_Welnolio.DispatchPage_Welnolio(iMajorNo, iMinorNo, iPageNo)
                        '
                End Select
                '
            Case Else
                mRun_Brivaria.DispatchPage_Brivaria(iMajorNo, iMinorNo, iPageNo)
                mRun_Welnolio.DispatchPage_Welnolio(iMajorNo, iMinorNo, iPageNo)
                '
        End Select
        '
        If MinorNo = en.タブシート_番号.利用管理_居住利用 Then
            Select Case PageNo
                Case 0, 1
                    Dispatchクライアント(New c利用管理_居住利用_共通_全利用者())                        '　期間なし
                Case 2
                    Dispatchクライアント(New c利用管理_居住利用_個人別())                               '　月単位
                Case 3
                    Dispatchクライアント(New c利用管理_居住利用_月別日付毎_一覧())                      '　月単位
                Case 4
                    Dispatchクライアント(New c利用管理_居住利用_月別利用者毎_一覧())
            End Select
        End If
        '
        If MajorNo <> en.タブボタン_番号.TOP画面 Then
            RunNew_タブボタン_タブシート.タブシート表示(MajorNo, MinorNo)
            Runサイドボタン.サイドボタン表示()
            If Not (クライアントClass Is Nothing) Then
                ' The new screen's own background picture gets the same frame image as the cover.
                tmpPict = クライアントClass.画面_背景Picture
                If Not (tmpPict Is Nothing) Then
                    tmpPict.Image = RunNew_タブボタン_タブシート.Get枠のみ背景Image(MajorNo)
                End If
                ' Shows the side list the new screen asks for, with the remembered visibility, and
                ' then starts the screen.
                Show共通一覧リスト(クライアントClass.選択タブとカテゴリ別_共通リスト表示, IsRiyosyaVisible)
                クライアントClass.クライアントForm_Myプログラム開始()
            End If
            ' Once the new form is in place, the cover moves behind it, offset two pixels from the
            ' form's corner.
            If クライアントForm IsNot Nothing Then
                With mPic背景_目隠し用
                    .Left = (クライアントForm.Left + 2)
                    .Top = (クライアントForm.Top + 2)
                    .SendToBack()
                    .Refresh()
                End With
            End If
            ' The ADL list also needs its after-shown hook, which is called only after the cover
            ' has moved back.
            Select Case MajorNo
                Case en.タブボタン_番号.実績管理
                    Select Case MinorNo
                        Case en.タブシート_番号.実績管理_ADL値一覧
                            クライアントClass.クライアントForm_Myフォーム表示直後()
                    End Select
            End Select
            '
            メインフレームForm.RefreshTimer()
            メインフレームForm.Focus()
        End If
        クライアントClassの多重呼出し禁止 = False
    End Sub

    ''' <summary>
    ''' Popups do not change MajorNo, so this stays True while a balloon is open over a plan screen.
    ''' </summary>
    Public Function Isサービス計画書_全般() As Boolean
        Return (MajorNo = en.タブボタン_番号.居宅サービス計画)
    End Function
    '
    ' ＊ ＊ 利用者リスト表示管理
    Public Property IsRiyosyaVisible() As Boolean
        Get
            Return mIsRiyosyaVisible
        End Get
        Set(ByVal value As Boolean)
            mIsRiyosyaVisible = value
        End Set
    End Property

    ''' <summary>
    ''' Opens the reservation balloon over the current screen. The current class is saved in
    ''' SaveクライアントClass and newClass becomes current; SaveクライアントForm must already hold the owning
    ''' form and クライアントForm the balloon's form. The owner, and the frame too unless the balloon
    ''' comes from a modal dialog, stay disabled until Closedサービス種類吹き出し restores them.
    ''' </summary>
    Public Sub Show予約情報吹き出し(ByVal newClass As c画面_基本)
        SaveクライアントClass = クライアントClass
        クライアントClass = newClass
        Dim tmpIs正常完了 As Boolean = False
        Try
            SaveクライアントForm.Enabled = False
            If newClass.モーダルダイアログから起動 = False Then
                メインフレームForm.Enabled = False
            End If
            吹き出し_予約_スケジュール = Nothing
            ' Clears any drag left over in the schedule display.
            c表示用スケジュール_共通.IsInDrag = False
            利用者リストForm.TopMost = True
            '
            With クライアントForm
                クライアントForm_初期ClientSize = .ClientSize
                ' Shown as owned by the screen so that it stays above it. The size captured before
                ' Show is written back after positioning.
                .Show(SaveクライアントForm)
                Dim ciSize As Size = クライアントForm_初期ClientSize
                Dim tmpXY座標 = mFirstCare_共通情報.サービス種類吹き出し_XY座標(0)
                ' A saved position of (0, 0) means none, so the balloon is centred on the owner's
                ' client size and clamped at 0. Example: owner Left 100, width 1000 and balloon
                ' width 400 give 100 + 300 = 400. CInt rounds halves to even, so 299.5 becomes
                ' 300.
                If (tmpXY座標.X = 0 And tmpXY座標.Y = 0) Then
                    クライアントForm.Left = Math.Max(0, SaveクライアントForm.Left + CInt((SaveクライアントForm.ClientSize.Width - ciSize.Width) / 2))
                    クライアントForm.Top = Math.Max(0, SaveクライアントForm.Top + CInt((SaveクライアントForm.ClientSize.Height - ciSize.Height) / 2))
                Else
                    クライアントForm.Left = tmpXY座標.X
                    クライアントForm.Top = tmpXY座標.Y
                End If
                .ClientSize = ciSize
                クライアントClass.クライアントForm_Myプログラム開始()
            End With
            tmpIs正常完了 = True
        Catch ex As Exception
            MsgBox("吹き出し表示で、エラー発生 - " & ex.Message & Chr(13) & Chr(13) & ex.StackTrace)
        Finally
            ' On failure with a saved screen, the balloon is closed and the normal close path
            ' restores everything. Otherwise only the owner, the user list and the frame are
            ' restored by hand.
            If tmpIs正常完了 = False Then
                If SaveクライアントClass IsNot Nothing Then
                    クライアントForm.Close()
                    Closedサービス種類吹き出し()
                Else
                    m利用者リスト.Show利用者リスト(False)
                    SaveクライアントForm.Enabled = True
                    SaveクライアントForm = Nothing
                    SaveクライアントClass = Nothing
                    If newClass.モーダルダイアログから起動 = False Then
                        メインフレームForm.Enabled = True
                    End If
                End If
                利用者リストForm.TopMost = False
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Opens the service type balloon. On top of the swap done by Show予約情報吹き出し, it first shows the
    ''' side list the balloon needs and hides the user list. It also records the day-rate data,
    ''' clears the result fields so the close path sees only this balloon's result, and places the
    ''' balloon at a position saved per service type.
    ''' </summary>
    Public Sub Showサービス種類吹き出し(ByVal newClass As c画面_基本)
        ' サービス予約　-> 予約情報吹き出し表示 -> サービス種類吹き出し表示 -> サービス計画　
        mIsRiyosyaVisible = 利用者リストForm.Visible
        SaveクライアントClass = クライアントClass
        クライアントClass = newClass
        Dim isScreen介護老人保健施設 As Boolean = False
        Dim tmpIs正常完了 As Boolean = False
        '
        Try
            If TypeOf newClass Is c吹き出し_月間_99_保険外 Then
                ''２０１９年１０月以降と、  旧保険外サービスリスト と　保険外サービスリストを切り替える
                Dim kw対象年月 As String = (TryCast(newClass.Getデータ_基本, c吹き出し_データ_共通)).請求_利用者情報.請求年月_月初.ToString("yyyyMM")
                ' Both sides are six-digit yyyyMM strings, so the string comparison follows month
                ' order: 201909 is less than 201910 and picks the old list.
                If kw対象年月 < 201910.ToString Then
                    m旧保険外サービスリスト.Renew保険外サービスリスト(en.タブボタン_番号.非初期化, en.タブシート_番号.非初期化, -1, isScreen介護老人保健施設)
                    旧保険外サービスリストForm.TopMost = True
                    共通リストウィンドウ_位置決め(Nothing, 旧保険外サービスリストForm, 660, 250)
                    m旧保険外サービスリスト.Show保険外サービスリスト(True)

                Else
                    m保険外サービスリスト.Renew保険外サービスリスト(en.タブボタン_番号.非初期化, en.タブシート_番号.非初期化, -1, isScreen介護老人保健施設)
                    保険外サービスリストForm.TopMost = True
                    共通リストウィンドウ_位置決め(Nothing, 保険外サービスリストForm, 660, 250)
                    m保険外サービスリスト.Show保険外サービスリスト(True)
                End If
                '
            ElseIf Not (TypeOf newClass Is c吹き出し_画面_計画書_共通) Then
                ' In home care support mode the office list is shown in most cases. Two
                ' exceptions: small multi-function and nursing small multi-function balloons, when
                ' certified and the insurer does not mark other offices' plans as managed here;
                ' and a type 76 balloon on an existing schedule.
                If FCLib.fc.Is居宅支援モード Then
                    Dim tmp事業所を利用者リストに表示する As Boolean = False
                    Dim kw吹き出し_データ = TryCast(newClass.Getデータ_基本, c吹き出し_データ_共通)
                    If kw吹き出し_データ IsNot Nothing Then
                        With kw吹き出し_データ
                            Dim tmp保険者 As cCashHokensyo = mCashManager.Get利用者情報(.請求_利用者情報.FK_利用者).GetHokensyoInf(.請求_利用者情報.請求年月_月初)
                            Dim tmpd As Boolean = c請求_利用者情報.Is月途中_小規模_小規模(.請求_利用者情報.FK_利用者, .請求_利用者情報.請求年月_月初)
                            tmp事業所を利用者リストに表示する = tmp保険者.Is小規模多機能系_他社分も自社給付管理(tmpd)
                        End With
                    End If
                    If (FCLib.fc.Is小規模多機能版_認証済み = True) AndAlso (tmp事業所を利用者リストに表示する = False) AndAlso
                        (TypeOf newClass Is c吹き出し_月間_75_予防小規模多機能 OrElse
                        TypeOf newClass Is c吹き出し_月間_73_小規模多機能 OrElse
                        TypeOf newClass Is c吹き出し_月間_68_小規模多機能_短期利用 OrElse
                        TypeOf newClass Is c吹き出し_月間_69_予防小規模多機能_短期利用) Then
                        '' 吹き出し表示しない、事業所リストFormも表示しない。自社情報テーブル　で登録を済ました。
                    ElseIf (fc_.Is複合型サービス版_認証済み = True) AndAlso (tmp事業所を利用者リストに表示する = False) AndAlso
                        (TypeOf newClass Is c吹き出し_月間_77_看護小規模多機能 OrElse TypeOf newClass Is c吹き出し_月間_79_看護小規模多機能_短期利用) Then
                        '' 吹き出し表示しない、事業所リストFormも表示しない。自社情報テーブル　で登録を済ました。
                    ElseIf TypeOf newClass Is c吹き出し_月間_76_定期巡回随時訪問介護看護 AndAlso 吹き出し表示直前の_スケジュールは新規吹き出し = False Then
                    Else
                        m事業所リスト.Renew事業所リスト(isScreen介護老人保健施設)
                        事業所リストForm.TopMost = True
                        共通リストウィンドウ_位置決め(Nothing, 事業所リストForm, 660, 250)
                        m事業所リスト.Show事業所リスト(True)
                    End If
                End If
            End If
            '
            m利用者リスト.Show利用者リスト(False)
            SaveクライアントForm.Enabled = False
            If newClass.モーダルダイアログから起動 = False Then
                メインフレームForm.Enabled = False
            End If
            If TypeOf (newClass.Getデータ_基本()) Is c吹き出し_データ_共通 Then
                Dim w As c請求_基本 = (TryCast(newClass.Getデータ_基本, c吹き出し_データ_共通)).スケジュールデータ
                吹き出し表示直前の_スケジュールデータ_日割タイプ = w.Is日割タイプ
                吹き出し表示直前の_スケジュールデータ_日割開始日 = w.日割_サービス開始日付
                吹き出し表示直前の_スケジュールデータ_日割終了日 = w.日割_サービス終了日付
            End If
            サービス種類吹き出し_スケジュールデータ = Nothing
            サービス種類吹き出し_計画書_スケジュール = Nothing
            c表示用スケジュール_共通.IsInDrag = False
            '
            With クライアントForm
                クライアントForm_初期ClientSize = .ClientSize
                Dim cIsize As Size = クライアントForm_初期ClientSize
                Dim tmpサービス種類 As String = m事業所リスト.JigyosyoListOptionSyurui
                ' When no service type is chosen in the office list, the positions saved under 計画
                ' are used.
                If ("" = tmpサービス種類) Then
                    tmpサービス種類 = "計画"
                End If
                Dim tmpXY座標 = mFirstCare_共通情報.サービス種類吹き出し_XY座標(tmpサービス種類)
                If (tmpXY座標.X = 0 AndAlso tmpXY座標.Y = 0) Then
                    クライアントForm.Left = Math.Max(0, メインフレームForm.Left + CInt((メインフレームForm.ClientSize.Width - cIsize.Width) / 2))
                    クライアントForm.Top = Math.Max(0, メインフレームForm.Top + CInt((メインフレームForm.ClientSize.Height - cIsize.Height) / 2))

                Else
                    クライアントForm.Left = tmpXY座標.X
                    クライアントForm.Top = tmpXY座標.Y
                End If
                .ClientSize = cIsize
                .Show(SaveクライアントForm)
                クライアントClass.クライアントForm_Myプログラム開始()
            End With
            tmpIs正常完了 = True
        Catch ex As Exception
            MsgBox("吹き出し表示で、エラー発生 - " & ex.Message & Chr(13) & Chr(13) & ex.StackTrace)
        Finally
            ' Same recovery as for the reservation balloon, except that the user list returns to
            ' its remembered visibility.
            If tmpIs正常完了 = False Then
                If SaveクライアントClass IsNot Nothing Then
                    クライアントForm.Close()
                    Closedサービス種類吹き出し()
                Else
                    m利用者リスト.Show利用者リスト(mIsRiyosyaVisible)
                    SaveクライアントForm.Enabled = True
                    SaveクライアントForm = Nothing
                    SaveクライアントClass = Nothing
                    If newClass.モーダルダイアログから起動 = False Then
                        メインフレームForm.Enabled = True
                    End If
                End If
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Closes either balloon. It puts back the saved class and form, re-enables them and restores
    ''' the side lists, hiding the office and non-insurance lists. The plan tab then gets the 計画書
    ''' schedule; a non-OK close with no data calls the V4 handler with Nothing; otherwise the
    ''' schedule data goes to サービス種類吹き出し_Closed. モーダルダイアログから起動 must match its value at opening, or
    ''' the frame stays disabled.
    ''' </summary>
    Public Sub Closedサービス種類吹き出し(Optional ByVal モーダルダイアログから起動 As Boolean = False)
        ' サービス予約　-> 予約情報吹き出し表示 -> サービス種類吹き出し表示 -> サービス計画　
        クライアントClass = SaveクライアントClass
        SaveクライアントClass = Nothing
        クライアントForm = SaveクライアントForm
        SaveクライアントForm = Nothing
        クライアントForm.Enabled = True
        If モーダルダイアログから起動 = False Then
            メインフレームForm.Enabled = True
        End If
        ' For the residence period screen the user list stays hidden and the schedule result is
        ' dropped, so an OK close passes Nothing to サービス種類吹き出し_Closed.
        If TypeOf (クライアントClass) Is c施設利用管理_New加算見直し_入所期間管理 Then
            m利用者リスト.Show利用者リスト(False)
            サービス種類吹き出し_スケジュールデータ = Nothing
        Else
            m利用者リスト.Show利用者リスト(mIsRiyosyaVisible)
        End If
        If (事業所リストForm IsNot Nothing) AndAlso 事業所リストForm.Visible = True Then
            事業所リストForm.Visible = False
        End If
        If (保険外サービスリストForm IsNot Nothing) AndAlso 保険外サービスリストForm.Visible = True Then
            保険外サービスリストForm.Visible = False
        End If
        If (旧保険外サービスリストForm IsNot Nothing) AndAlso 旧保険外サービスリストForm.Visible = True Then
            旧保険外サービスリストForm.Visible = False
        End If
        '
        If Isサービス計画書_全般() Then
            クライアントClass.サービス種類吹き出し_Closed(サービス種類吹き出し_計画書_スケジュール)
        ElseIf (サービス種類吹き出し_戻り値 <> FCLib.en.吹き出し_戻り値.OK) AndAlso (サービス種類吹き出し_スケジュールデータ Is Nothing) Then
            クライアントClass.サービス種類吹き出し_Closed_V4(Nothing)
        Else
            クライアントClass.サービス種類吹き出し_Closed(サービス種類吹き出し_スケジュールデータ)
        End If
        ' Win32 SetForegroundWindow gives focus back to the frame after the owned balloon has
        ' closed.
        FCLib.Win32API.SetForegroundWindow(メインフレームForm.Handle)
    End Sub

    ''' <summary>
    ''' Opens a dialog that comes with a side list. When isリスト表示無し is True, the lists are left to
    ''' the caller. Otherwise is利用者リスト picks the user list, and False picks the list named by the
    ''' dialog's category, with the staff list as the default. Positioning follows the balloons,
    ''' keyed by the office list's service type. Closed利用者一覧リスト付き_ダイアログ undoes the swap.
    ''' </summary>
    Public Sub Show利用者一覧リスト付き_ダイアログ(ByVal newClass As c画面_基本, Optional ByVal is利用者リスト As Boolean = True, Optional ByVal isリスト表示無し As Boolean = False, Optional ByVal is閉じるボタン有効 As Boolean = False)
        SaveクライアントClass = クライアントClass
        クライアントClass = newClass
        Dim tmpがんばって不必要な引数_The16 As Boolean = False
        Dim tmpIs正常完了 As Boolean = False
        Try
            If isリスト表示無し = True Then
                'リストは呼び出し元にまかせる
            ElseIf is利用者リスト Then
                利用者リストForm.TopMost = True
                共通リストウィンドウ_位置決め(Nothing, 利用者リストForm, 660, 250)
                m利用者リスト.Show利用者リスト(True)
            Else
                Select Case newClass.選択タブとカテゴリ別_共通リスト表示()
                    Case en.XXリスト表示.事業所情報リスト
                        事業所リストForm.TopMost = True
                        共通リストウィンドウ_位置決め(Nothing, 事業所リストForm, 660, 250)
                        m事業所リスト.Show事業所リスト(True)
                    Case en.XXリスト表示.福祉用具貸与リスト
                        用具貸与リストForm.TopMost = True
                        共通リストウィンドウ_位置決め(Nothing, 用具貸与リストForm, 660, 250)
                        m用具貸与リスト.Show用具貸与リスト(True, is閉じるボタン有効)
                    Case en.XXリスト表示.保険外サービス情報リスト
                        保険外サービスリストForm.TopMost = True
                        共通リストウィンドウ_位置決め(Nothing, 保険外サービスリストForm, 660, 250)
                        m保険外サービスリスト.Show保険外サービスリスト(True)
                    Case en.XXリスト表示.旧保険外サービス情報リスト
                        旧保険外サービスリストForm.TopMost = True
                        共通リストウィンドウ_位置決め(Nothing, 旧保険外サービスリストForm, 660, 250)
                        m旧保険外サービスリスト.Show保険外サービスリスト(True)
                    Case en.XXリスト表示.保険者情報リスト
                        保険者リストForm.TopMost = True
                        共通リストウィンドウ_位置決め(Nothing, 保険者リストForm, 660, 250)
                        m保険者リスト.Show保険者リスト(True)
                    Case Else
                        職員リストForm.TopMost = True
                        共通リストウィンドウ_位置決め(Nothing, 職員リストForm, 660, 250)
                        m職員リスト.Show職員リスト(True)
                End Select
            End If
            利用者一覧リスト付き_ダイアログ_戻り値 = FCLib.en.吹き出し_戻り値.OK
            SaveクライアントForm.Enabled = False
            If newClass.モーダルダイアログから起動 = False Then
                メインフレームForm.Enabled = False
            End If
            With クライアントForm
                クライアントForm_初期ClientSize = .ClientSize
                .Show(SaveクライアントForm)
                Dim cIsize As Size = クライアントForm_初期ClientSize
                Dim tmpXY座標 = mFirstCare_共通情報.サービス種類吹き出し_XY座標(m事業所リスト.JigyosyoListOptionSyurui)
                If (tmpXY座標.X = 0 And tmpXY座標.Y = 0) Then
                    クライアントForm.Left = Math.Max(0, SaveクライアントForm.Left + CInt((SaveクライアントForm.ClientSize.Width - cIsize.Width) / 2))
                    クライアントForm.Top = Math.Max(0, SaveクライアントForm.Top + CInt((SaveクライアントForm.Height - cIsize.Height) / 2))

                Else
                    クライアントForm.Left = Math.Max(0, tmpXY座標.X)
                    クライアントForm.Top = Math.Max(0, tmpXY座標.Y)
                End If
                .ClientSize = cIsize
                クライアントClass.クライアントForm_Myプログラム開始()
            End With
            tmpIs正常完了 = True
        Catch ex As Exception
            MsgBox("吹き出し表示で、エラー発生 - " & ex.Message & Chr(13) & Chr(13) & ex.StackTrace)
        Finally
            ' On failure, the list that was shown is hidden (the user list, or the staff list in
            ' the other cases), and the owner and the frame are re-enabled.
            If tmpIs正常完了 = False Then
                If isリスト表示無し = True Then

                ElseIf is利用者リスト Then
                    m利用者リスト.Show利用者リスト(False)
                Else
                    m職員リスト.Show職員リスト(False)
                End If
                If SaveクライアントForm IsNot Nothing Then
                    SaveクライアントForm.Enabled = True
                End If
                If newClass.モーダルダイアログから起動 = False Then
                    メインフレームForm.Enabled = True
                End If
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Restores the class and form saved by Show利用者一覧リスト付き_ダイアログ, re-enables them, hides the user
    ''' and staff lists, and then notifies the restored screen. Both references may be Nothing here
    ''' and are checked.
    ''' </summary>
    Public Sub Closed利用者一覧リスト付き_ダイアログ(Optional ByVal モーダルダイアログから起動 As Boolean = False)
        クライアントClass = SaveクライアントClass
        SaveクライアントClass = Nothing
        クライアントForm = SaveクライアントForm
        SaveクライアントForm = Nothing
        If クライアントForm IsNot Nothing Then
            クライアントForm.Enabled = True
        End If
        If モーダルダイアログから起動 = False Then
            メインフレームForm.Enabled = True
        End If
        m利用者リスト.Show利用者リスト(False)
        m職員リスト.Show職員リスト(False)
        If Not (クライアントClass Is Nothing) Then
            クライアントClass.利用者一覧リスト付き_ダイアログ_Closed()
        End If
    End Sub

    ''' <summary>
    ''' Asks the current screen to compare its office properties with the cached data. The list
    ''' passed for writable fields is thrown away.
    ''' </summary>
    Public Function 事業所プロパティ_一致確認(ByRef iキャッシュ_データ As cCashJigyosyo) As Boolean
        Dim dmy書き込み可能 As New List(Of String)
        Return クライアントClass.事業所情報_プロパティ_確認(iキャッシュ_データ, dmy書き込み可能)
    End Function

    '-----------------------------------------------------------------------------------------------
    Public Sub Dispatchクライアント(ByVal newClass As c画面_基本)
        '
        クライアントClass = newClass
        ' Hosts the screen as an MDI child at fixed bounds. クライアントForm is read after the new class
        ' has been built, so by now it must refer to that screen's form.
        Dim tmpF As Form = クライアントForm
        ' Panel1 is shrunk to a two-pixel undocked strip and raised, together with the status bar,
        ' so both stay above the MDI client.
        With メインフレームForm
            .Panel1.Visible = True
            .Panel1.Width = 2
            .Panel1.Dock = DockStyle.None
            .Panel1.BringToFront()
            .zBaseステータス.BringToFront()
        End With
        tmpF.MdiParent = メインフレームForm
        tmpF.Show()                          '' Size変更用に Hide() しては いけない!!　 セル長さ計算に必要.
        tmpF.Top = mクライアントForm_Top
        tmpF.Left = mクライアントForm_Left
        tmpF.Width = mクライアントForm_Width
        tmpF.Height = mクライアントForm_Height
        tmpF.Refresh()
        ' The form is sent behind the frame's other controls, leaving the cover picture on top
        ' until DispatchPage moves the cover back.
        tmpF.SendToBack()
    End Sub

    ''' <summary>
    ''' Builds the frame for tab screens. It creates and registers the user list, sets its default
    ''' person-in-charge filter and loads the user and staff lists. It then turns the frame into a
    ''' fixed-border MDI container, prepares the notice area and creates the cover picture.
    ''' DispatchPage runs it when leaving TOP.
    ''' </summary>
    Public Sub InitWindow()
        利用者リストForm = New f利用者リスト()
        利用者リストForm.Icon = fc_.iアイコン関係.Getアイコン
        利用者リストForm.Tag = en.XXリスト表示.利用者情報リスト.ToString
        ' The form and its show routine are added in the same step to keep the two lists
        ' index-aligned.
        XXリストForm_リスト.Add(利用者リストForm)
        XXリストForm_Show_リスト.Add(AddressOf m利用者リスト.Show利用者リスト)
        Call m利用者リスト.AddHandlerSub_利用者リストForm()
        Dim dmy職員情報 As cデータ_ログイン
        ' In home care support mode, a login other than admin (compared case-insensitively)
        ' filters the user list by its own ID. The filter is cleared again when the staff record
        ' has no code or lacks the home care support permission.
        If FCLib.fc.Is居宅支援モード = True Then
            If LCase("admin") <> LCase(FCLib.PropRes.LoginUserId) Then
                m利用者リスト.RiyosyaListOptionTanto = FCLib.PropRes.LoginUserId
                dmy職員情報 = mCashManager.Get職員情報(FCLib.PropRes.LoginUserId)
                If "" = dmy職員情報.SyokuinCode OrElse dmy職員情報.Is権限_居宅介護支援 = False Then
                    m利用者リスト.RiyosyaListOptionTanto = ""
                End If
            End If
        End If
        m利用者リスト.利用者リスト_Init(利用者リストForm.cmbサービス種類, 利用者リストForm.cmb担当者, 利用者リストForm.cmb基準年月)
        ' Residential mode restricts the list by mode instead of loading it.
        If FCLib.fc.Is居住モード = True Then
            m利用者リスト.利用者リストForm_モード変更による居住のみ制御(True)
        Else
            m利用者リスト.RenewRiyosyaList(en.タブボタン_番号.非初期化, en.タブシート_番号.非初期化, -1, True)
        End If
        m職員リスト.RenewSyokuinList(en.タブボタン_番号.非初期化, en.タブシート_番号.非初期化, -1, True)

        With メインフレームForm
            .Visible = False
            ' Every existing control is hidden; later steps show only the ones the tab screens
            ' use.
            For Each tmpControl As Control In .Controls
                tmpControl.Visible = False
            Next
            .IsMdiContainer = True
            .Icon = fc_.iアイコン関係.Getアイコン

            Run.ShowMIB(True)

            ' Any custom window region is disposed and removed before the border style changes.
            If メインフレームForm.Region IsNot Nothing Then
                メインフレームForm.Region.Dispose()
                メインフレームForm.Region = Nothing
            End If
            '' FormbordStyle変更の為
            .FormBorderStyle = FormBorderStyle.FixedSingle

            .Timer1.Enabled = True
            .Visible = True

            .zBaseタブボタン.Visible = True
            .zBaseタブボタン.Refresh()

            mPic背景_目隠し用 = New PictureBox()
            ' Placed at (1, 40) and sized like the client screens, 1014 by 664.
            mPic背景_目隠し用.Location = New Point(mクライアントForm_Left + 1, mクライアントForm_Top + 2)
            mPic背景_目隠し用.Size = New Size(mクライアントForm_Width, mクライアントForm_Height)
            .Controls.Add(mPic背景_目隠し用)
        End With
    End Sub

    ''' <summary>
    ''' Prepares the status area and, when allowed, loads the notice page into WebBrowser1. On the
    ''' first call the frame becomes 1018 wide and 704 plus the status bar's height tall; with a
    ''' 30-pixel bar that is 734.
    ''' </summary>
    Public Sub ShowMIB(Optional ByVal is初回 As Boolean = False)
        With メインフレームForm
            If is初回 = True Then
                .Size = New Size(1018, 706 + .zBaseステータス.Height - 2)
            End If
            .zBaseステータス.Visible = True
            .WebBrowser1.Visible = False
            .zBaseステータス.BackColor = Color.FromArgb(235, 235, 235)
            ' No page is loaded when automatic version checks are turned off, when the start-up
            ' check has already run, or when a ping to a public host fails. An exception from the
            ' ping counts as a failure.
            If FCLib.PropIni.Is自動バージョンアップ確認しない = True Then
                Exit Sub
            End If
            If Is起動時アップデートチェック済み = True Then       '' 起動時にアップデートチェック済みの場合
                Exit Sub
            End If
            Dim tmpIsネット接続 As Boolean = False
            Try
                tmpIsネット接続 = FCLib.fc.nネットワーク関係.IsPing成功("google.co.jp")
            Catch ex As Exception
                tmpIsネット接続 = False
            End Try
            If tmpIsネット接続 = False Then
                Exit Sub
            End If
            Dim tmpUrl As String
            tmpUrl = FCLib.PropIni.GetNavigateUrl
            ' An empty configured address falls back to a fixed default.
            If "" = tmpUrl Then
                tmpUrl = "http://news.example/"
            End If
            ' Only values whose first four characters are "file" have the @ placeholder replaced
            ' by the executable path from FCLib.
            If "file" = Mid(tmpUrl, 1, 4) Then      '　file:///.... の場合、EXEファイルからの相対パスにする
                tmpUrl = Replace(tmpUrl, "@", FCLib.fc.aシステム関係.実行時のEXEパス)
            End If
            ' Query string: authorized is 0 in trial mode and 1 otherwise; jno carries the
            ' certified office number, except in trial mode where it is left empty; service
            ' carries the service type list.
            tmpUrl &= "?"
            tmpUrl &= "authorized=" & IIf(FCLib.fc.Is体験版ボタン押下による体験版モード, "0", "1")
            tmpUrl &= "&jno="
            If FCLib.fc.Is体験版ボタン押下による体験版モード Then

            Else
                tmpUrl &= FCLib.PropDB.FC_認証時の事業所番号
            End If
            tmpUrl &= "&service="
            tmpUrl &= m認証.Getサービス種類リストForMIB
            .WebBrowser1.Navigate(tmpUrl)
            ' MIB_Timer is started once navigation has begun.
            .MIB_Timer.Enabled = True
        End With
    End Sub

    ''' <summary>
    ''' Places a side list shown with a balloon or dialog at x, y in parentForm's client area, or in
    ''' the main frame's when no parent is given.
    ''' </summary>
    Private Sub 共通リストウィンドウ_位置決め(ByVal parentForm As Form, ByVal childForm As Form, ByVal x As Integer, ByVal y As Integer)
        ' When no parent is given, positions are taken in the main frame's client area.
        If parentForm Is Nothing Then parentForm = メインフレームForm
        共通_ウィンドウ位置決め(parentForm, childForm, x, y)
    End Sub

    ''' <summary>
    ''' Moves childForm to x, y of parentForm's client area in screen coordinates, or to x, y as raw
    ''' screen coordinates when isメインフレームと連動 is False. Example: a client origin at screen (200, 100)
    ''' puts (660, 250) at (860, 350). A missing parent or child leaves everything as it is.
    ''' </summary>
    Private Sub 共通_ウィンドウ位置決め(ByVal parentForm As Form, ByVal childForm As Form, ByVal x As Integer, ByVal y As Integer, Optional ByVal isメインフレームと連動 As Boolean = True)
        Dim tmpLocation As Point
        If parentForm Is Nothing Then
            Exit Sub
        End If
        If childForm Is Nothing Then
            Exit Sub
        End If
        tmpLocation = parentForm.PointToScreen(New Point(x, y))
        If isメインフレームと連動 = False Then
            tmpLocation.X = x
            tmpLocation.Y = y
        End If
        childForm.Location = tmpLocation
    End Sub

#Region "メインフレームForm関連"
    ''' <summary>
    ''' Attached once, from Start; attaching again would run each handler twice per event.
    ''' </summary>
    Private Sub AddHandlerSub_メインフレームForm関連()
        AddHandler メインフレームForm.SizeChanged, AddressOf メインフレームForm_SizeChanged
        AddHandler メインフレームForm.FormClosing, AddressOf メインフレームForm_Closing
        AddHandler メインフレームForm.FormClosed, AddressOf メインフレームForm_Closed
    End Sub

    ''' <summary>
    ''' Asks the current screen whether the frame may close, and cancels any close during
    ''' DispatchPage. If the screen does not cancel, the locks are released by passing TOP, the
    ''' window position is saved, the logout date is written to this computer's row, and all ADO
    ''' connections are closed.
    ''' </summary>
    Private Sub メインフレームForm_Closing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs)
        If クライアントClass Is Nothing Then
            Exit Sub
        End If
        If クライアントClassの多重呼出し禁止 = True Then
            e.Cancel = True
            Exit Sub
        End If
        ' Set only around the screen's FormClosing, so the screen can tell a frame close from a
        ' close of its own.
        Isクローズボタン押下 = True
        クライアントClass.FormClosing(sender, e)
        Isクローズボタン押下 = False
        If e.Cancel = True Then
        Else
            ' * ロック解除
            MyLockScreen.Update画面ロック情報(en.タブシート_番号.TOP)
            MyLockScreen_売掛入金管理画面用.Update画面ロック情報(en.タブシート_番号.TOP)
            '
            Dim tmpFormLocation As New Point(DirectCast(sender, Form).Left, DirectCast(sender, Form).Top)
            FCLib.PropIni.起動時の座標 = tmpFormLocation
            Dim cDB = FCLib.fc.AdoObj_Upd
            With cDB
                ' The computer name is embedded in the SQL literal with each ' doubled, so a name
                ' containing a quote stays inside the string.
                .GetRs_Update("M_ログインユーザー情報", String.Format("[ログイン名] = '{0}'", FCLib.fc.nネットワーク関係.コンピュータ名().Replace("'", "''")))
                ' A missing row is skipped; no row is inserted.
                If (.EOF = False) Then
                    .SetDate("ログアウト情報", FCLib.fc.d日付関係.当日())
                    .Update()
                End If
            End With
            FCLib.fc._AdoObj_CloseAll()
        End If
    End Sub
    ''' <summary>
    ''' After the frame closes, every other open form is closed, except report library forms
    ''' (recognised by ProductName) and the form named dlgDBメンテナンス, compared case-insensitively.
    ''' </summary>
    Private Sub メインフレームForm_Closed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs)
        Dim openCash As Form
        ' ToList takes a snapshot, because closing forms changes OpenForms during the loop.
        For Each openCash In My.Application.OpenForms.Cast(Of Form)().ToList()
            If openCash.ProductName.ToUpper.Contains("ActiveReports".ToUpper) Then
            ElseIf UCase("dlgDBメンテナンス") = UCase(openCash.Name) Then

            Else
                openCash.Close()
            End If
        Next
    End Sub
    ''' <summary>
    ''' The side lists are shown only in the Normal window state; minimising or maximising hides
    ''' them.
    ''' </summary>
    Public Sub メインフレームForm_SizeChanged(Sender As Object, e As EventArgs)
        メインフレームForm_最小または最大化(メインフレームForm.WindowState = FormWindowState.Normal)
    End Sub
    Public Sub メインフレームForm_最小または最大化(ByVal isVisible As Boolean)
        ' Skipped before InitWindow has made the user list, and while no screen is current.
        If 利用者リストForm Is Nothing Then
            Exit Sub
        End If
        If クライアントClass Is Nothing Then
            Exit Sub
        End If
        Run.Show共通一覧リスト(クライアントClass.選択タブとカテゴリ別_共通リスト表示(), isVisible)
    End Sub

#Region "Show&Hide"
    ''' <summary>
    ''' Shows one registered list and hides the rest, walking both lists by the same index. When
    ''' hiding the target, it first stores the list's current visibility in mIsRiyosyaVisible. When
    ''' showing, it passes the stored value on, so a list hidden by the user stays hidden. Example:
    ''' with the user list visible, minimising sets the flag to True and hides the list; restoring
    ''' shows it again.
    ''' </summary>
    Private Sub show共通一覧リスト_Sub(ByVal iXXリスト As Form, ByVal isVisible As Boolean)
        ' The selected side button is shown only when some list belongs to the screen.
        Runサイドボタン.選択タブボタン().Visible = Not (iXXリスト Is Nothing)
        Dim shiftForm As ShowXXリスト
        For i As Integer = 0 To XXリストForm_リスト.Count - 1
            shiftForm = (XXリストForm_Show_リスト(i))
            If (iXXリスト IsNot Nothing) AndAlso (iXXリスト.Equals(XXリストForm_リスト(i))) Then
                If isVisible = False Then
                    mIsRiyosyaVisible = iXXリスト.Visible
                    Call shiftForm(False)
                Else
                    ' The form is made invisible before its show routine runs with the stored
                    ' visibility.
                    iXXリスト.Visible = False
                    Call shiftForm(IsRiyosyaVisible)
                End If
            Else
                Call shiftForm(False)
            End If
        Next
    End Sub
    ''' <summary>一覧リストのShow_Hideをします</summary>
    Public Sub Show共通一覧リスト(ByVal iType As en.XXリスト表示, ByVal isVisible As Boolean)
        ' Finds the registered form whose Tag equals the list type's name. With no match, every
        ' registered list is hidden, and the side button too.
        Dim tmpF As Form = Nothing
        For Each tmpF In XXリストForm_リスト
            If (iType.ToString = CType(tmpF.Tag, String)) Then
                Call show共通一覧リスト_Sub(tmpF, isVisible)
                Exit Sub
            End If
        Next
        Call show共通一覧リスト_Sub(Nothing, isVisible)
    End Sub

    ''' <summary>
    ''' Refreshes the side list that belongs to the current sheet. On the other-info sheet, page 2
    ''' is the staff list and page 4 the rental list, matching the pages DispatchPage assigns; other
    ''' pages refresh nothing. Any sheet not listed refreshes the user list.
    ''' </summary>
    Public Sub クライアントClass_Invokeカテゴリ別共通リスト_Refresh()
        Select Case MinorNo
            Case en.タブシート_番号.各種登録情報_職員, en.タブシート_番号.維持管理_ユーザログイン
                m職員リスト.RefreshSyokuinList()
            Case en.タブシート_番号.各種登録情報_保険者
                m保険者リスト.RefreshHokensyaList()
            Case en.タブシート_番号.各種登録情報_サービス事業所
                m事業所リスト.RefreshJigyosyoList()
            Case en.タブシート_番号.各種登録情報_保険外サービス
                m保険外サービスリスト.RefreshHokengaiList()
            Case en.タブシート_番号.各種登録情報_旧保険外サービス
                m旧保険外サービスリスト.RefreshHokengaiList()
            Case en.タブシート_番号.各種登録情報_その他情報
                If 2 = PageNo Then
                    m職員リスト.RefreshSyokuinList()
                ElseIf 4 = PageNo Then
                    m用具貸与リスト.Refresh用具貸与List()
                End If
            Case Else
                m利用者リスト.RefreshRiyosyaList()
        End Select
        '
    End Sub

    ''' <summary>
    ''' Shows the side list for the current sheet; the vacant room sheet shows none. Page 1 of the
    ''' trend graph initialises and places the office list, and the work log sheet uses the staff
    ''' list. Any other sheet shows the user list, if it exists, and marks it wanted-visible.
    ''' </summary>
    Public Sub クライアントClass_Invokeカテゴリ別共通リスト_表示()
        Select Case MinorNo
            Case en.タブシート_番号.入居状況管理_空部屋管理
            Case en.タブシート_番号.各種登録情報_職員, en.タブシート_番号.維持管理_ユーザログイン
                m職員リスト.Show職員リスト(True)
            Case en.タブシート_番号.各種登録情報_保険者
                m保険者リスト.Show保険者リスト(True)
            Case en.タブシート_番号.各種登録情報_サービス事業所
                m事業所リスト.Show事業所リスト(True)
            Case en.タブシート_番号.各種登録情報_保険外サービス
                m保険外サービスリスト.Show保険外サービスリスト(True)
            Case en.タブシート_番号.各種登録情報_旧保険外サービス
                m旧保険外サービスリスト.Show保険外サービスリスト(True)
            Case en.タブシート_番号.各種登録情報_その他情報
                If 2 = PageNo Then
                    m職員リスト.Show職員リスト(True)
                ElseIf 4 = PageNo Then
                    m用具貸与リスト.Show用具貸与リスト(True, True)
                End If
            Case Else
                If (MinorNo = en.タブシート_番号.実績管理_推移グラフ) AndAlso (PageNo = 1) Then
                    m事業所リスト.事業所リスト_Init(Nothing)
                    共通リストウィンドウ_位置決め(Nothing, 事業所リストForm, 660, 250)
                    m事業所リスト.Show事業所リスト(True)
                ElseIf MinorNo = en.タブシート_番号.日常業務_業務日誌 Then
                    m職員リスト.Show職員リスト(True)
                ElseIf 利用者リストForm IsNot Nothing Then
                    m利用者リスト.Show利用者リスト(True)
                    mIsRiyosyaVisible = True
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Clears the selection in the user list first, whatever the sheet, and then in the sheet's own
    ''' list. On the other-info sheet, pages 2 and 4 map to the staff and rental lists.
    ''' </summary>
    Public Sub クライアントClass_Invokeカテゴリ別共通リスト_非選択状態()
        m利用者リスト.UnSelectRiyosyaList()
        Select Case MinorNo
            Case en.タブシート_番号.各種登録情報_職員
                m職員リスト.UnSelectSyokuinList()
            Case en.タブシート_番号.各種登録情報_保険者
                m保険者リスト.UnSelectHokensyaList()
            Case en.タブシート_番号.各種登録情報_サービス事業所
                m事業所リスト.UnSelectJigyosyoList()
            Case en.タブシート_番号.各種登録情報_保険外サービス
                m保険外サービスリスト.UnSelectHokengaiList()
            Case en.タブシート_番号.各種登録情報_旧保険外サービス
                m旧保険外サービスリスト.UnSelectHokengaiList()
            Case en.タブシート_番号.各種登録情報_その他情報
                If 2 = PageNo Then
                    m職員リスト.UnSelectSyokuinList()
                End If
                If 4 = PageNo Then
                    m用具貸与リスト.UnSelect用具貸与List()
                End If

            Case Else
                m利用者リスト.UnSelectRiyosyaList()
        End Select
    End Sub
#End Region
#End Region

    ''' <summary>
    ''' While a balloon is open, the current class is the balloon, so the overlap check is asked of
    ''' the saved screen underneath. With no saved screen the result is False.
    ''' </summary>
    Public Function クライアントClass_短期系スケジュール重複確認(ByVal kaisiBi As Date, ByVal syuryoBi As Date) As Boolean
        Dim tmpOK As Boolean
        If SaveクライアントClass IsNot Nothing Then
            tmpOK = SaveクライアントClass.短期系スケジュール_期間重複スケジュール削除確認(kaisiBi, syuryoBi)
        End If
        Return tmpOK
    End Function

#Region "一覧リスト_非表示"
    ''' <summary>
    ''' Returns the remembered side list visibility, not the form's live Visible.
    ''' </summary>
    Public Function カテゴリ別共通リスト_Is表示() As Boolean
        Return mIsRiyosyaVisible
    End Function
    ''' <summary>
    ''' The flag is cleared only when a screen is current to receive the notice.
    ''' </summary>
    Public Sub カテゴリ別共通リスト_Notify非表示()
        If クライアントClass IsNot Nothing Then
            クライアントClass.カテゴリ別共通リスト_Notify非表示()
            mIsRiyosyaVisible = False
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Returns True when the modal warning was shown, which makes DispatchPage go to the
    ''' registration TOP instead. It returns False with no dialog when neither the non-insurance
    ''' service cache nor the sorted list of paid services has entries, or when the bulk copy is
    ''' reported as done.
    ''' </summary>
    Private Function Show令和元年10月保険外情報警告() As Boolean
        cデータ_登録_有料サービス.CreateCash()
        If mCashManager.mDicHokengaiService.Any Then
            '
        ElseIf (cデータ_登録_有料サービス.SortedList(cデータ_登録_有料サービスBase.enサービス種類による絞込み.全てが対象).Any) Then

        Else
            Return False
        End If
        If Is一括保険外複写一括登録済() Then
            Return False
        End If
        Using frmD As New d令和元年10月保険外情報警告
            frmD.ShowDialog(クライアントForm)
        End Using
        Return True
    End Function

    Public Function Is一括保険外複写一括登録済() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Shown modally over the current form. It returns nothing, so it never redirects.
    ''' </summary>
    Private Sub Show令和元年10月旧保険外情報警告()
        Using frmD As New d令和元年10月旧保険外情報警告
            frmD.ShowDialog(クライアントForm)
        End Using
    End Sub

    ''' <summary>
    ''' Months are yyyyMM integers, and anything before 201910, such as 201909, may always be
    ''' expanded. From then on, expansion is allowed when there are no non-insurance services at all
    ''' or the bulk copy is reported as done; otherwise the result is False.
    ''' </summary>
    Public Function Is保険外複写一括登録済で展開可(i対象年月 As Integer) As Boolean
        If i対象年月 < 201910 Then
            Return True
        End If
        cデータ_登録_有料サービス.CreateCash()
        If mCashManager.mDicHokengaiService.Any Then
            '
        ElseIf (cデータ_登録_有料サービス.SortedList(cデータ_登録_有料サービスBase.enサービス種類による絞込み.全てが対象).Any) Then
        Else
            Return True
        End If
        If Is一括保険外複写一括登録済() Then
            Return True
        End If
        Return False
    End Function

End Module
