' Runs the maintenance top screen: it builds the form, wires its buttons, and runs backup,
' restore, licence re-entry, cancellation-code, print and support-link actions from them. Whether
' the database has moved to FILESTREAM is read once in the constructor. That flag decides which
' backup buttons are visible and which backup path each handler takes. refresh画面情報 fills the
' licence and product labels, and RefreshAzuketeControls shows a warning when a scheduled backup
' task is missing. Restore and licence changes end by relaunching the executable with the current
' user id.
Option Explicit On

Imports System.IO

''' <summary>
''' 維持管理_TOP画面
''' </summary>
Public Class c維持管理_TOP画面
    Inherits c画面_基本

#Region "メンバー定義"

    ''' <summary>
    ''' Form owned by this controller. クライアントForm_Nothing sets it to Nothing, and the VisibleChanged
    ''' handler checks for that before touching it.
    ''' </summary>
    Private WithEvents クライアントForm As f維持管理_TOP画面
    ''' <summary>
    ''' Read-only, so the migration state is fixed for the life of this screen. Visibility, backup
    ''' branching and the missing-task warning all read this one value rather than querying the
    ''' database again.
    ''' </summary>
    Private ReadOnly isMigratedToFilestream As Boolean

#End Region

#Region "クラスメソッド"

    ''' <summary>
    ''' Order matters: form state is set before AddHandler_Sub, so the CheckedChanged handler is not
    ''' attached yet when the checkbox is first set. The screen labels are filled last, once
    ''' handlers and shared registration are in place.
    ''' </summary>
    Public Sub New()
        クライアントForm = New f維持管理_TOP画面
        ' Queried before any control is touched, because the later visibility and backup logic
        ' depends on it.
        Me.isMigratedToFilestream = FCLib.mAdo.DatabaseIsMigratedToFilestream()

        ' ボタンの非表示
        初期処理前_コントロール非表示()

        ' アイコン設定
        With クライアントForm
            ' Both MireTra buttons get the same icon treatment here. Their enabled state and
            ' visibility are set separately, later in this file.
            MireTraHelper.SetShieldIcon(.btnMireTraSetting, True)
            MireTraHelper.SetShieldIcon(.btnMireTraBackup, True)
            .chk自動バージョンアップ確認する.Checked = Not FCLib.PropIni.Is自動バージョンアップ確認しない

            ' With this ini flag on, only the substring 連絡票 in the existing button caption is
            ' replaced, so the rest of the caption is kept.
            If FCLib.PropIni.IsDebug_連絡票タブ表示 Then
                .btnFAX連絡票印刷.Text =
                    Replace(.btnFAX連絡票印刷.Text, "連絡票", "お問い合わせ票")
            End If
        End With

        'イベントハンドラ用
        AddHandler_Sub()

        'コントロールを共通処理へ登録：CONTROL_ 関数用に必用⇒登録するコントロールは次の関数を override します。
        Run.クライアントForm = Me.クライアントForm
        ' Marks the client form as loaded in the shared Run state before the base class builds its
        ' control list from it.
        Run.クライアントFormLoadCompeted = True
        Dim ctlList As List(Of cItemData) = MyBase.CreateControlList()

        '居宅単独版では左メニューを非表示にしているので、カテゴリ情報を作る必要がない

        Dim 共通リスト表示する As Boolean
        If (m認証.Is居宅介護支援のみ認証 OrElse
             fc_.Is居宅介護支援のみ) Then
            共通リスト表示する = True
        Else
            共通リスト表示する = False
        End If


        With クライアントForm
            ' Restore, licence-number, remote-backup setting and migration buttons are usable only
            ' by an admin user. Other users still see them, disabled.
            .btnRestore.Enabled = FCLib.PropRes.IsUserAdmin
            .btn認証番号.Enabled = FCLib.PropRes.IsUserAdmin
            .btnMireTraSetting.Enabled = FCLib.PropRes.IsUserAdmin
            .btnMigrateToFilestream.Enabled = FCLib.PropRes.IsUserAdmin
            ' Setting the same value again raises no CheckedChanged in WinForms, so the
            ' now-attached handler does not start an update check here.
            .chk自動バージョンアップ確認する.Checked = Not FCLib.PropIni.Is自動バージョンアップ確認しない
            ' Appends the configured fax number to whatever caption the designer gave this label.
            .Label4.Text &= PropIni_.FAX連絡票_FAX
        End With

        Me.refresh画面情報()
    End Sub

    ''' <summary>
    ''' Starts by hiding the warning, so each call recomputes it from scratch. It is shown only when
    ''' all three hold: the database server is local, migration is done, and no scheduled task named
    ''' BackupToMireTra exists. On a client machine or before migration it stays hidden.
    ''' </summary>
    Private Sub RefreshAzuketeControls()
        With クライアントForm
            .lblあずけて未設定.Visible = False

            If FCLib.PropIni.MSEE_ServerIsLocal Then
                If Me.isMigratedToFilestream Then
                    ' The scheduler is disposed as soon as the single lookup is done.
                    Using scheduler As New FcBackup.BackupScheduler
                        If Not scheduler.TaskExists("BackupToMireTra") Then
                            .lblあずけて未設定.Visible = True
                        End If
                    End Using
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Runs on program start. It shows the cancellation button through the shared helper, then sets
    ''' trial-mode and migration-dependent visibility. refresh画面情報 can hide that same button again.
    ''' </summary>
    Public Overrides Sub クライアントForm_Myプログラム開始()
        ' ボタンの表示
        初期処理前_コントロール全表示({クライアントForm.btnファーストケア解約手続き})

        If fc_.Is体験版モード Then
            クライアントForm.GroupBox5.Visible = True
            クライアントForm.btn体験版データクリア.Enabled = True
            クライアントForm.btn体験版データクリア.Visible = True
        Else
            クライアントForm.GroupBox5.Visible = False
            クライアントForm.btn体験版データクリア.Enabled = False
            クライアントForm.btn体験版データクリア.Visible = False
        End If

        ' Migrated databases get the remote backup buttons. Unmigrated ones get the migration
        ' group instead, so exactly one of the two sets is visible.
        If Me.isMigratedToFilestream Then
            ' 移行済
            クライアントForm.btnMireTraSetting.Visible = True
            クライアントForm.picあずけてねっと文言.Visible = True
            クライアントForm.btnMireTraBackup.Visible = True
            クライアントForm.grpVer移行.Visible = False
        Else
            ' 未移行
            クライアントForm.btnMireTraSetting.Visible = False
            クライアントForm.picあずけてねっと文言.Visible = False
            クライアントForm.btnMireTraBackup.Visible = False
            クライアントForm.grpVer移行.Visible = True
        End If

        Me.RefreshAzuketeControls()
    End Sub

    ''' <summary>
    ''' Drops the form reference. Event handlers guard against Nothing because of this.
    ''' </summary>
    Public Overrides Sub クライアントForm_Nothing()
        'マスタークライアントを破棄
        クライアントForm = Nothing
    End Sub

    ''' <summary>
    ''' The screen has no data record of its own, so it returns Nothing and IsDataOK always passes.
    ''' </summary>
    Public Overrides Function Getデータ_基本() As cデータ_基本
        Return Nothing
    End Function

    Public Overrides Function Getフォーム_クライアント() As System.Windows.Forms.Form
        Return Me.クライアントForm
    End Function

    Public Overrides Function IsDataOK(ByVal isNew As Boolean) As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Attached to VisibleChanged, not to a resize event. The category list is shown or hidden to
    ''' follow the form's visibility.
    ''' </summary>
    Private Sub クライアントForm_最小化(ByVal sender As Object, ByVal e As System.EventArgs)
        If Me.クライアントForm Is Nothing Then Exit Sub
        If Me.クライアントForm.Visible Then
            カテゴリ別共通リスト_通常表示()
        Else
            カテゴリ別共通リスト_非表示()
        End If
    End Sub

    ''' <summary>
    ''' Handlers are attached by hand and only from the constructor. A second call would attach each
    ''' handler again, so every click would run twice.
    ''' </summary>
    Private Sub AddHandler_Sub()
        With クライアントForm
            AddHandler .VisibleChanged, AddressOf クライアントForm_最小化
            AddHandler .btnBackup.Click, AddressOf クライアントForm_バックアップ
            AddHandler .btnMireTraSetting.Click, AddressOf クライアントForm_MireTraSetting
            AddHandler .btnMireTraBackup.Click, AddressOf クライアントForm_MireTraBackup
            AddHandler .btnRestore.Click, AddressOf クライアントForm_データ復旧
            AddHandler .btn認証番号.Click, AddressOf クライアントForm_認証番号再設定
            AddHandler .btnFAX連絡票印刷.Click, AddressOf クライアントForm_FAX連絡票印刷
            AddHandler .btnホームページ.Click, AddressOf クライアントForm_HomePage
            AddHandler .btnリモートメンテナンス.Click, AddressOf クライアントForm_リモートメンテナンス
            AddHandler .btnファーストケア解約手続き.Click, AddressOf クライアントForm_ファーストケア解約手続き
            AddHandler .chk自動バージョンアップ確認する.CheckedChanged, AddressOf クライアントForm_自動バージョンアップClick
            AddHandler .btn体験版データクリア.Click, AddressOf クライアントForm_体験版データクリアClick

            AddHandler .btnMigrateToFilestream.Click, AddressOf クライアントForm_btnMigrateToFilestreamClick
            AddHandler .lnkMigrateToFilestream.LinkClicked, AddressOf クライアントForm_lnkMigrateToFilestreamLinkClicked
        End With
    End Sub

    ''' <summary>
    ''' ファーストケア解約手続き
    ''' </summary>
    Private Sub クライアントForm_ファーストケア解約手続き(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Admin-only action. It then needs two separate Yes answers before any code is generated.
        If FCLib.PropRes.IsUserAdmin = False Then
            PropMsg.Show("3959")
            Exit Sub
        End If

        If PropMsg.Show("1080", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then
            Exit Sub
        End If

        If PropMsg.Show("1081", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then
            Exit Sub
        End If

        ' The licence number is split on hyphens. ReDim Preserve forces exactly five slots (0 to
        ' 4), so mID(1) exists even with no hyphen; Val of an empty slot gives 0. Extra segments
        ' beyond the fifth are dropped.
        Dim mID() As String = Split(FCLib.PropDB.FC_認証番号, "-")
        ReDim Preserve mID(4)
        Dim mA解約コード As Long = CLng(Val(mID(1)))
        ' Characters 3 to 12 of the 14-digit YYYYMMDDHHMMSS stamp give YYMMDDHHMM, dropping
        ' century and seconds. The code is that number plus the second licence segment; for
        ' example, a segment of 500 adds 500 to the ten-digit value. It is saved to the database
        ' before it is shown.
        mA解約コード = mA解約コード + CLng(Val(Microsoft.VisualBasic.Mid(FCLib.fc.d日付関係.__西暦YYYYMMDDHHMMSS_内部用(FCLib.fc.d日付関係.当日(False)), 3, 10)))
        FCLib.PropDB.FC_解約コード = CStr(mA解約コード)
        PropMsg.Show("1082", , CStr(mA解約コード))
    End Sub


    ''' <summary>
    ''' The checkbox means "check for updates", while the stored flag means "do not check", hence
    ''' the inversion. Every change, on or off, also runs an update check immediately, then the
    ''' post-download step and ShowMIB(False).
    ''' </summary>
    Private Sub クライアントForm_自動バージョンアップClick(ByVal sender As Object, ByVal e As System.EventArgs)
        FCLib.PropIni.Is自動バージョンアップ確認しない = Not クライアントForm.chk自動バージョンアップ確認する.Checked
        mFTPによる自動バージョンアップ.FTPによる自動バージョンアップ確認(True)
        RunTOP画面.Do最新のEXEダウンロード後の処理()
        Run.ShowMIB(False)

    End Sub

    ''' <summary>
    ''' Four paths, chosen by migration state and whether Shift is held when clicked. Migrated
    ''' without Shift, the server-side backup runs with a progress dialog. Migrated with Shift, the
    ''' user picks legacy format without binary tables (Yes) or new format downloaded to a chosen
    ''' file (No). Unmigrated, Shift only offers to exclude binary tables before the legacy backup.
    ''' Cancel, an empty path or a failed step exits before the completion message.
    ''' </summary>
    Private Sub クライアントForm_バックアップ(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim backupClient As FcBackup.BackupClient = BackupHelper.CreateBackupClient()
        Dim backupFacade As FcBackup.BackupRestoreFacade = New FcBackup.BackupRestoreFacade()

        If Me.isMigratedToFilestream Then
            If My.Computer.Keyboard.ShiftKeyDown Then
                ' 保守用：旧型式で手動バックアップ
                Dim sb As New System.Text.StringBuilder
                sb.AppendLine("保守用にバックアップを取得します。")
                sb.AppendLine("FILESTREAM 対応前の旧形式で取得しますか？")
                sb.AppendLine()
                sb.AppendLine("[はい]：旧形式（バイナリテーブル除く）")
                sb.AppendLine("[いいえ]：新形式（バイナリテーブル含む）")
                sb.AppendLine()
                sb.AppendLine("※新形式は、バイナリデータ量に応じてファイルサイズが大きくなり、サーバー機（親機）からのダウンロードに時間がかかります。")
                Dim answer As MsgBoxResult = MsgBox(sb.ToString, MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNoCancel, "保守用バックアップ取得")

                If answer = MsgBoxResult.Cancel Then
                    Exit Sub
                ElseIf answer = MsgBoxResult.Yes Then
                    Dim localPath As String = SelectLegacyBackupLocalPath(True)
                    If String.IsNullOrEmpty(localPath) Then Exit Sub

                    Dim isCanceled As Boolean
                    If Not backupFacade.ExecuteLegacyBackup(localPath, True, isCanceled) Then Exit Sub
                Else
                    ' The default name is built by the backup client from office number, edition
                    ' and trial flag. Its extension then drives the save dialog filter.
                    Dim fileName As String = backupClient.BuildBackupFileName(
                        FCLib.PropDB.FC_認証時の事業所番号, fc_.__Edition文字列(), fc_.Is体験版モード)
                    Dim localPath As String = SelectBackupLocalPath(fileName)
                    If String.IsNullOrEmpty(localPath) Then Exit Sub
                    If Not BackupHelper.BackupAndDownload(backupClient, localPath, Me.クライアントForm) Then Exit Sub
                End If
            Else
                ' 通常用：手動バックアップ
                Dim backupResult As Boolean = BackupHelper.RequestBackupWithProgressDialog(backupClient)
                If Not backupResult Then Exit Sub
            End If
        Else
            ' 保守用：旧型式で手動バックアップ
            Dim isExcludeBinaryTable As Boolean = False
            If My.Computer.Keyboard.ShiftKeyDown Then
                Dim sb As New System.Text.StringBuilder
                sb.AppendLine("保守用にバックアップを取得します。")
                sb.AppendLine("よろしいですか？")
                sb.AppendLine()
                sb.AppendLine("[はい]：バイナリテーブルを除く")
                sb.AppendLine("[いいえ]：通常バックアップ")
                Dim answer As MsgBoxResult = MsgBox(sb.ToString, MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNoCancel, "保守用バックアップ取得")
                If answer = MsgBoxResult.Cancel Then
                    Exit Sub
                ElseIf answer = MsgBoxResult.Yes Then
                    isExcludeBinaryTable = True
                End If
            End If

            ' Reached by both the Shift and non-Shift unmigrated cases. isExcludeBinaryTable stays
            ' False unless Yes was chosen.
            Dim localPath As String = SelectLegacyBackupLocalPath(isExcludeBinaryTable)
            If String.IsNullOrEmpty(localPath) Then Exit Sub
            Dim isCanceled As Boolean
            If Not backupFacade.ExecuteLegacyBackup(localPath, isExcludeBinaryTable, isCanceled) Then Exit Sub
        End If

        Microsoft.VisualBasic.MsgBox("バックアップが完了しました。")
    End Sub

    ''' <summary>
    ''' After a successful restore the labels are refreshed. Outside debug the program then
    ''' relaunches itself with -u and the login user id and ends the current process. The original
    ''' comment ties this to clearing user update locks.
    ''' </summary>
    Private Sub クライアントForm_データ復旧(ByVal sender As Object, ByVal e As System.EventArgs)
        If BackupHelper.ShowRestoreDialog() = False Then Exit Sub

        refresh画面情報()

        'ユーザー更新ロック情報クリア
        If FCLib.fc._IsDebug() Then Exit Sub

        Dim strEXE As String = FCLib.fc.aシステム関係.実行時のEXEパスを追加した完全パスを作成(FCLib.fc.aシステム関係.実行時のEXE名())
        ' The path is quoted when it contains a space, so the launcher does not split it into
        ' separate arguments before the -u option.
        If InStr(strEXE, " ") > 0 Then
            strEXE = """" & strEXE & """"
        End If
        strEXE = strEXE & " -u" & FCLib.PropRes.LoginUserId
        FCLib.fc.aシステム関係.プログラムの起動(strEXE, False, AppWinStyle.NormalFocus)
        FCLib.fc.aシステム関係.強制終了()
    End Sub

    ''' <summary>
    ''' Licence check, then local-server check, each showing its own error and stopping on failure.
    ''' The warning label is recomputed only when the settings dialog reports a change.
    ''' </summary>
    Private Sub クライアントForm_MireTraSetting(ByVal sender As Object, ByVal e As System.EventArgs)
        ' あずけてねっとライセンスチェック
        If Not MireTraHelper.ValidateAzuketeLicenseWithErrorMessage() Then Exit Sub

        ' ローカル・サーバー機の判定
        If Not MireTraHelper.ValidateIsLocalWithErrorMessage() Then Exit Sub

        ' 設定画面を表示する
        If MireTraHelper.ShowAzuketeSettingDialog(Me.クライアントForm, False) Then
            Me.RefreshAzuketeControls()
        End If
    End Sub

    ''' <summary>
    ''' Licence check and a Yes confirmation come first. On the server machine the backup is started
    ''' in-process. On a client, the server's executable path is fetched by blocking on the async
    ''' call. The task that starts the remote backup is not awaited, so the "started, you can
    ''' continue" message appears right after the call is issued. Exceptions raised up to that point
    ''' are logged and shown.
    ''' </summary>
    Private Sub クライアントForm_MireTraBackup(ByVal sender As Object, ByVal e As System.EventArgs)
        ' あずけてねっとライセンスチェック
        If Not MireTraHelper.ValidateAzuketeLicenseWithErrorMessage() Then Exit Sub

        Const msg As String = "あずけてねっとへのバックアップを開始します。よろしいですか？"
        If Microsoft.VisualBasic.MsgBox(msg, MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub

        Try
            If FCLib.PropIni.MSEE_ServerIsLocal Then
                MireTraHelper.StartAzuketeBackup(Me.クライアントForm, False)
            Else
                Dim exeTask As System.Threading.Tasks.Task(Of Boolean)
                ' Blocks the UI thread until the server path lookup completes.
                Dim serverExePath As String = MireTraHelper.GetServerAzuketeExePathAsync().GetAwaiter().GetResult()

                ' 旧ver の我々だとあずけてねっとが存在しないので、表示のみにして実行させないようする
                If String.IsNullOrEmpty(serverExePath) OrElse
                    Not String.Equals(New DirectoryInfo(Path.GetDirectoryName(serverExePath)).Name,
                                      New DirectoryInfo(FCLib.fc.aシステム関係.実行時のEXEパス()).Name,
                                      StringComparison.OrdinalIgnoreCase) Then
                    ' Reached when no server path came back, or when the server executable's
                    ' folder name differs, ignoring case, from the local executable folder's name.
                    Dim sb As New System.Text.StringBuilder
                    sb.AppendLine("サーバー機（親機）の実行ファイルが見つかりません。")
                    sb.AppendLine("即時送信はサーバー機（親機）で実行してください。")
                    MsgBox(sb.ToString, MsgBoxStyle.Exclamation)
                    sb = Nothing
                    Exit Sub
                End If
                exeTask = MireTraHelper.ServerExecuteAzuketeBackupAsync(serverExePath)
            End If
            Microsoft.VisualBasic.MsgBox("あずけてねっとへのバックアップを開始しました。操作を続行できます。")
        Catch ex As Exception
            FCLib.PropLog.ExceptionLog(ex.ToString)
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Shift held at the moment of the call decides whether the cancellation button may appear. It
    ''' shows only outside trial mode, for a general Ver5 user, and within 31 days of the install
    ''' date stored for cancellation. Labels start from trial-mode defaults and are overwritten only
    ''' outside trial mode.
    ''' </summary>
    Private Sub refresh画面情報()
        With クライアントForm
            Dim bln初期インストール日時を表示 = False
            If My.Computer.Keyboard.ShiftKeyDown Then bln初期インストール日時を表示 = True

            .btnファーストケア解約手続き.Visible = False

            '初期
            .lbl初期インストール日時.Text = FCLib.fc.d日付関係.__和暦YMDHM_年号の後に空白無し(FCLib.PropDB.FC_初期インストール日時, "")
            .lblバージョンや製品タイプ.Text = "体験版"
            .lblヘルプデスク有効期限.Text = ""

            If fc_.Is体験版モード = False Then
                .lblヘルプデスク有効期限.Text = FCLib.fc.d日付関係.和暦YMD(FCLib.PropDB.FC_認証期限日付)
                Dim bln解約手続き表示する As Boolean = False
                If bln初期インストール日時を表示 Then
                    If DateDiff(DateInterval.Day, FCLib.PropDB.FC_解約用インストール日時, FCLib.fc.d日付関係.当日()) <= 31 Then
                        bln解約手続き表示する = True
                    End If
                    If m認証.IsVer5一般ユーザ = False Then bln解約手続き表示する = False
                End If
                .btnファーストケア解約手続き.Visible = bln解約手続き表示する

                Dim num As Integer = m認証.Calc認証番号からクライアント数_計算("", "")
                Dim strFreeVer特殊表示 = ""
                ' The special-edition checks run in order and each overwrites the last. If several
                ' are certified, the nursing small-scale multifunction text wins.
                If m認証.IsVer5一般ユーザ OrElse _
                    m認証.IsVer5月額契約ユーザ OrElse _
                    m認証.IsVer5特別顧客ユーザ Then
                    '使い放題
                    strFreeVer特殊表示 = ""
                    If FCLib.fc.Is高齢者住宅版_認証済み Then
                        strFreeVer特殊表示 = "（高齢者住宅版）"
                    End If
                    If FCLib.fc.Is小規模多機能版_認証済み Then
                        strFreeVer特殊表示 = "（小規模多機能版）"
                    End If
                    If fc_.Is複合型サービス版_認証済み Then
                        strFreeVer特殊表示 = "（看護小規模多機能版）"
                    End If
                    .lblバージョンや製品タイプ.Text = "製品版" & strFreeVer特殊表示 & "："
                Else
                    '居宅版
                    If m認証.Is居宅版Free版 Then
                        .lblバージョンや製品タイプ.Text = "フリー版："
                        .lblヘルプデスク有効期限.Text = Mid(FCLib.fc.d日付関係.和暦Y(FCLib.fc.d日付関係.当日()), 1, 2) & "**年**月**日"
                    ElseIf fc_.Is期間限定の体験版 Then
                        .lblバージョンや製品タイプ.Text = "フリー版："
                    End If
                End If
                ' The count from the licence includes the main machine, so 1 or fewer means
                ' standalone. A count of 3 shows "追加クライアント： 2 台". If no edition branch above
                ' matched, the suffix is appended to the 体験版 default.
                If num <= 1 Then
                    .lblバージョンや製品タイプ.Text &= "スタンダード・タイプ"
                Else
                    .lblバージョンや製品タイプ.Text &= "ネットワーク・タイプ 追加クライアント： " & (num - 1) & " 台"
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Builds a legacy default file name such as
    ''' "MM月dd日HH時mm分.Ver{major}_{minor}_{build}_{office}【edition_体験版】_Tバイナリなし.TB_". The trial and
    ''' no-binary parts appear only when they apply, and the build number is zero-padded to three
    ''' digits (7 becomes 007).
    ''' </summary>
    Private Function SelectLegacyBackupLocalPath(ByVal excludeBinaryTable As Boolean) As String
        Dim ext As String

        Dim version As Version = My.Application.Info.Version

        Dim titleFormat As String = "Ver{0}_{1}_{2:000}_{3}【{4}{5}】{6}"
        Dim title = String.Format(titleFormat,
                          version.Major,
                          version.Minor,
                          version.Build,
                          FCLib.PropDB.FC_認証時の事業所番号,
                          fc_.__Edition文字列(),
                          IIf(fc_.Is体験版モード(), "_体験版", ""),
                          If(excludeBinaryTable, "_Tバイナリなし", ""))
        ext = ".TB_"
        Return SelectBackupLocalPath(String.Format("{0}.{1}", Format(Now(), "MM月dd日HH時mm分"), title) & ext)
    End Function

    ''' <summary>
    ''' Returns Nothing on cancel; callers check for null or empty and stop. The filter reuses the
    ''' default name's extension, so legacy and new formats each list only their own files.
    ''' </summary>
    Private Function SelectBackupLocalPath(ByVal defaultFileName As String) As String
        Dim ext As String = System.IO.Path.GetExtension(defaultFileName)
        With Me.クライアントForm.SaveFileDialog1
            .Title = "バックアップデータを保存するフォルダとファイル名を指定してください。"
            .CheckPathExists = True
            ' The first three characters of the executable path are taken as the drive root, such
            ' as C:\, with the default backup folder name appended.
            .InitialDirectory = Mid(FCLib.fc.aシステム関係.実行時のEXEパス(), 1, 3) + FcBackup.BackupStorage.DefaultBackupDirectoryName

            .Filter = "バックアップデータ(*" & ext & ")|*" & ext & ""
            .FileName = defaultFileName

            If (.ShowDialog() <> System.Windows.Forms.DialogResult.OK) Then
                Return Nothing
            End If
            Return .FileName
        End With
    End Function

    ''' <summary>
    ''' The free-edition and trial-button states are captured before the licence dialog, because the
    ''' dialog can change them. Data is backed up and cleared only when the user moves into the free
    ''' edition from a licence that was neither free nor a trial started by the trial button.
    ''' Outside debug the program then relaunches.
    ''' </summary>
    Private Sub クライアントForm_認証番号再設定(ByVal sender As Object, ByVal e As System.EventArgs)

        '変更前に「居宅版Freeか？」をチェック
        Dim bln居宅版Free版か As Boolean = m認証.Is居宅版Free版
        Dim bln体験版ボタンを押しての体験版インストールか As Boolean = FCLib.fc.Is体験版ボタン押下による体験版モード

        Using que As New d認証
            que.btn体験版試用.Visible = False
            If que.ShowDialog() = System.Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If
            ' The licence dialog can schedule the remote backup itself, so the missing-task
            ' warning is recomputed here.
            If que.MireTraScheduled Then
                Me.RefreshAzuketeControls()
            End If
        End Using

        '変更後にも「居宅版Freeか？」をチェック
        If m認証.Is居宅版Free版 Then
            If bln居宅版Free版か Then
                'フリーのまま！
            ElseIf bln体験版ボタンを押しての体験版インストールか Then
                'フリー版への移行は行わない
            Else
                s_jobフリー版()
            End If
        End If

        If FCLib.fc._IsDebug() Then
            refresh画面情報()
        Else
            s_ファーストケアの再起動()
        End If

    End Sub

    ''' <summary>
    ''' Same relaunch sequence as after a restore: the quoted executable path, -u and the login user
    ''' id, then the current process is ended.
    ''' </summary>
    Private Sub s_ファーストケアの再起動()
        'すべての更新処理を完了後、ウィンドウを閉じる。(フォームのボタンは工夫しないとダメらしく、面倒なので単純にここで閉じる)

        Dim strEXE As String = FCLib.fc.aシステム関係.実行時のEXEパスを追加した完全パスを作成(FCLib.fc.aシステム関係.実行時のEXE名())
        If InStr(strEXE, " ") > 0 Then
            strEXE = """" & strEXE & """"
        End If
        strEXE = strEXE & " -u" & FCLib.PropRes.LoginUserId
        FCLib.fc.aシステム関係.プログラムの起動(strEXE, False, AppWinStyle.NormalFocus)
        FCLib.fc.aシステム関係.強制終了()

    End Sub

    ''' <summary>
    ''' フリー版切り替え時にバックアップ後にデータをクリアする
    ''' </summary>
    Private Sub s_jobフリー版()
        Dim backupClient As FcBackup.BackupClient = BackupHelper.CreateBackupClient()
        Dim backupOK As Boolean

        Try
            If Me.isMigratedToFilestream Then
                ' 移行後：手動バックアップ
                backupOK = BackupHelper.RequestBackupWithProgressDialog(backupClient, "クリア前")
            Else
                ' 移行前：旧型式で手動バックアップ
                Dim backupFacade As FcBackup.BackupRestoreFacade = New FcBackup.BackupRestoreFacade()
                backupOK = backupFacade.ExecuteLegacyBackupForced()
            End If

            If backupOK Then
                Microsoft.VisualBasic.MsgBox("バックアップが完了しました。")
            Else
                Microsoft.VisualBasic.MsgBox("バックアップに失敗しました。")
            End If

            backupClient.TruncateTablesWithProgressDialog(FCLib.PropIni.MSEE_DbName, m認証.Is居宅版Free版)
        Catch ex As Exception
            FCLib.PropLog.WriteTextLog("バックアップ～データクリア処理でエラーが発生しました。" & vbNewLine & ex.ToString)
            Microsoft.VisualBasic.MsgBox("バックアップ～テーブルクリア処理に失敗しました、処理を中止します。")
            If FCLib.fc._IsDebug() Then
                System.Diagnostics.Debugger.Break()
            End If
            Return
        End Try

        Microsoft.VisualBasic.MsgBox("フリー版の認証が終了しました。" & vbCr & "続けて、ファーストケアを再起動します。", vbOKOnly Or vbInformation)
        s_ファーストケアの再起動()
    End Sub

    Private Sub クライアントForm_HomePage(ByVal sender As Object, ByVal e As System.EventArgs)
        FCLib.fc.aシステム関係.ブラウザをIE限定で開く("http://www.support-center.example/support/")
    End Sub

    Private Sub クライアントForm_介護ほうれい君(ByVal sender As Object, ByVal e As System.EventArgs)
        FCLib.fc.aシステム関係.ブラウザをIE限定で開く("https://www.houreikun.jp/")
    End Sub

    ''' <summary>
    ''' Blocked in the free edition. Yes to message 1999 limits printing to medical-coordination
    ''' continuation cases.
    ''' </summary>
    Private Sub クライアントForm_FAX連絡票印刷(ByVal sender As Object, ByVal e As System.EventArgs)
        If m認証.Is居宅版Free版 Then
            MsgBox("フリー版につきご利用できません。")
            Exit Sub
        End If

        Dim is医療連携継続の場合のみ印字するんで印刷 As Boolean = False
        Dim m As MsgBoxResult = PropMsg.Show("1999", MsgBoxStyle.YesNo)
        If m = MsgBoxResult.Yes Then
            is医療連携継続の場合のみ印字するんで印刷 = True
        End If

        ' A fresh page list is assigned before building, so pages from an earlier print do not
        ' carry over into this preview.
        m印刷処理.PrintDataListOfList = New List(Of List(Of c印刷_Cell))
        Dim en印刷_方向 As FCLib.en.印刷_方向 = FCLib.en.印刷_方向.T縦方向

        Using cWC As New cWaitカーソル(Me.クライアントForm, True)
            Dim cPrinting As New d印刷中
            cPrinting.InitContols("印刷中です...", "印刷準備をしています...")
            ' DoEvents lets the progress dialog paint before the long data build blocks the UI
            ' thread.
            cPrinting.Show()
            FCLib.fc._DoEvents()

            '印刷データの作成
            mFAX連絡票.印刷_FAX連絡票(m印刷処理.PrintDataListOfList, is医療連携継続の場合のみ印字するんで印刷)

            cPrinting.Close()
            ' Preview covers every page built, index 0 through Count - 1, unless the progress
            ' dialog recorded a cancel.
            If Not cPrinting.Isキャンセル Then
                'プレビュー
                Dim pPrev As New c印刷プレビュー(en印刷_方向, "FAX連絡票")
                pPrev.Show(0, m印刷処理.PrintDataListOfList.Count - 1)
            End If
        End Using

    End Sub

    Private Sub クライアントForm_リモートメンテナンス(ByVal sender As Object, ByVal e As System.EventArgs)
        If m認証.Is居宅版Free版 Then
            MsgBox("フリー版につきご利用できません。")
            Exit Sub
        End If

        ' Shift held at click time opens the alternate remote-connection page instead of the
        ' normal remote-support page.
        If My.Computer.Keyboard.ShiftKeyDown Then
            FCLib.fc.aシステム関係.ブラウザをIE限定で開く("http://remote-support.example/connect")
        Else
            FCLib.fc.aシステム関係.ブラウザをIE限定で開く("http://www.support-center.example/support/toremote.html")
        End If
    End Sub

    '=============================================================================================
    ' ～カテゴリ別共通リスト 関係～
    '=============================================================================================
    Public Overrides Sub bcカテゴリ別共通リスト_Refresh()
        '何もしない
    End Sub

    Public Overrides Sub カテゴリ別共通リスト_Clicking(ByRef isCancel As Boolean)
        '何もしない
    End Sub

    Public Overrides Sub カテゴリ別共通リスト_Click(ByVal hokensyaNo As String)
        '何もしない
    End Sub

    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        Return en.XXリスト表示.リスト表示なし
    End Function

    ''' <summary>
    ''' The data-clear form is shown with this screen's form as its owner.
    ''' </summary>
    Private Sub クライアントForm_体験版データクリアClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim f As New c維持管理_データクリア
        Call f.Show(Me.クライアントForm)
    End Sub

    ''' <summary>
    ''' Await downloads the migration installer to the temp folder without freezing the form. The
    ''' installer runs only after the download finishes; a same-named file already in the temp
    ''' folder is targeted at the same path.
    ''' </summary>
    Private Async Sub クライアントForm_btnMigrateToFilestreamClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim onlineInstalledSetup = "FilestreamMigration.exe"
        Dim setupPath As String = Path.Combine(Path.GetTempPath(), onlineInstalledSetup)

        Await Me.DownloadFilestreamSetupAsync(setupPath)

        Run.ExecuteFcSetupOnline(setupPath)
    End Sub

    ''' <summary>
    ''' Marks the link as visited, then hands the support page address to the shell to open.
    ''' </summary>
    Private Sub クライアントForm_lnkMigrateToFilestreamLinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Me.クライアントForm.lnkMigrateToFilestream.LinkVisited = True
        System.Diagnostics.Process.Start("http://www.support-center.example/support/1669.html")
    End Sub



#End Region

End Class
