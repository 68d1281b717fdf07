Imports FCLib

''' <summary>
''' The start's login (called by _fプログラム開始 at load): the login dialog dログイン checks the server
''' and the database; the user, the password and the user's rights are taken here, then the licence
''' state and this computer's login-session row (M_ログインユーザー情報).
''' </summary>
Module mログイン

    ''' <summary>The built-in administrator: code, name and password are all this text (dログイン.createAdmin).</summary>
    Public Const 組込み管理者コード As String = "admin"

    ''' <summary>
    ''' Shows the login dialog until a user gets in (True) or the dialog is closed (False).
    ''' </summary>
    Public Function Login() As Boolean
        ' Closes the splash screen.
        fc_.__Isログインダイアログ表示済み = True
        Dim isメンテナンス表示 As Boolean = False
        Do
            Using dlg As New dログイン
                dlg.btnメンテナンス.Visible = isメンテナンス表示
                If dlg.ShowDialog() <> DialogResult.OK Then Return False

                Dim item As cComboData = DirectCast(dlg.cmbユーザ名.SelectedItem, cComboData)
                Dim password As String = dlg.PasswordTextBox.Text

                ' The login-count clear password opens the dialog again with its clear button.
                If RunTOP画面.Getログインユーザー数クリア_パスワード() = password Then
                    isメンテナンス表示 = True
                    Continue Do
                End If

                Dim user As cデータ_ログイン = Nothing
                Dim msg As String = Checkログイン(item.内部キー, password, user)
                If "" <> msg Then
                    MsgBox(msg, MsgBoxStyle.Exclamation)
                    Continue Do
                End If

                Setログインユーザー(user)
                If "ON" = PropIni.IniLoginUserOption Then
                    PropIni.IniLoginUserName = user.SyokuinCode
                    PropIni.IniLoginUserSimei = item.表示テキスト
                End If
                Return True
            End Using
        Loop
    End Function

    ''' <summary>
    ''' Checks a user's password against M_登録情報_職員 (the built-in admin when no staff holds the
    ''' admin right). "" when it may log in (oUser is then the user), else the reason.
    ''' </summary>
    Public Function Checkログイン(職員コード As String, パスワード As String, ByRef oUser As cデータ_ログイン) As String
        oUser = Nothing
        Dim user As New cデータ_ログイン
        user.LoadData(職員コード)
        If 職員コード <> user.SyokuinCode Then
            ' Not a staff code: only the built-in admin, and only while no staff is an admin.
            If 組込み管理者コード <> 職員コード Then Return "ユーザー(" & 職員コード & ")は登録されていません。"
            If "" <> user.AdminCode Then Return "「" & 組込み管理者コード & "」ユーザーは使用できません。管理者の職員でログインしてください。"
            user = New cデータ_ログイン With {.SyokuinCode = 組込み管理者コード, .Sei = 組込み管理者コード, .Password = 組込み管理者コード,
                                              .IsYuko = True, .Is権限_Admin = True}
        End If
        If Not user.IsYuko Then Return "ユーザー(" & 職員コード & ")は休止中のため、ログインできません。"
        If If(user.Password, "") <> パスワード Then Return "パスワードが違います。"
        oUser = user
        Return ""
    End Function

    ''' <summary>The logged-in user and the user's rights, as the screens read them from PropRes.</summary>
    Public Sub Setログインユーザー(user As cデータ_ログイン)
        With user
            PropRes.LoginUser = .SyokuinCode
            PropRes.LoginUserId = .SyokuinCode
            PropRes.LoginUserName = Trim(.Sei & " " & .Mei)
            PropRes.IsUserAdmin = .Is権限_Admin
            PropRes.請求権限 = New c請求権限(user)
            PropRes.IsUserRun43 = .Is権限_居宅介護支援
            PropRes.IsUserRunNot43 = .Is権限_サービス提供
            PropRes.IsUser居住モード = .Is権限_居住
            PropRes.IsUserTabRiyosya = .Is権限_利用者情報
            PropRes.IsUserTab居住者 = .Is権限_居住者情報
            PropRes.IsUserTab入居状況管理 = .Is権限_入居状況管理
            PropRes.IsUserTab健康管理 = .Is権限_健康管理
            PropRes.IsUserTab利用管理 = .Is権限_利用管理
            PropRes.IsUserTabToroku = .Is権限_登録情報
            PropRes.IsUserSyokuin = .Is権限_職員情報
            PropRes.IsUserTabSeikyu = .Unused_Is権限_請求 OrElse .Is権限_請求機能_医療保険 OrElse .Is権限_請求機能_利用者 OrElse
                                      .Is権限_請求機能_売掛入金管理 OrElse .Is権限_請求機能_売上データ出力
            PropRes.IsUser統計情報_利用者 = .Is権限_統計情報_利用者情報
            PropRes.IsUser統計情報_アセスメント = .Is権限_統計情報_アセスメント
            PropRes.IsUser統計情報_スケジュール実績 = .Is権限_統計情報_スケジュール実績
            PropRes.IsUser統計情報_登録情報 = .Is権限_統計情報_登録情報
            PropRes.IsUser設定現況_サービス計画 = .Is権限_設定現況_サービス計画
            PropRes.IsUser設定現況_月間スケジュール = .Is権限_設定現況_月間スケジュール
            PropRes.IsUser設定現況_スケジュール実績 = .Is権限_設定現況_スケジュール実績
            PropRes.IsUser推移グラフ_利用者別 = .Is権限_推移グラフ_利用者別
            PropRes.IsUser推移グラフ_事業者別 = .Is権限_推移グラフ_事業者別
            PropRes.IsUser推移グラフ_自社実績推移 = .Is権限_推移グラフ_自社実績推移
            PropRes.IsUser権限_加減算設定 = .Is権限_加減算設定
        End With
    End Sub

    ''' <summary>
    ''' The licence state at start (m認証 over FcLicense): no licence number, or one the licence check
    ''' refuses, runs the program as the trial; an expiry date passed limits its functions.
    ''' </summary>
    Public Sub Set認証()
        Dim 認証番号 As String = PropDB.FC_認証番号
        If "" = 認証番号 OrElse Not m認証.Check認証番号の妥当性(PropDB.get_FC_認証時の事業所番号(False), 認証番号) Then
            fc.Is体験版ボタン押下による体験版モード = True
            ' The trial's install date is written once.
            If mAdo.isNullDate(PropDB.FC_体験版用インストール日時) Then fc_.Is体験版モード = True
        End If
        m認証.Is認証期限切れ_機能制限中 = Not mAdo.isNullDate(PropDB.FC_認証期限日付) AndAlso
                                         PropDB.FC_認証期限日付 < fc.d日付関係.当日(False)
        m認証.Get新認証番号(New _SS(Of Boolean)(True))
    End Sub

    ''' <summary>
    ''' Writes this computer's login-session row (M_ログインユーザー情報, by computer name; Run stamps the
    ''' logout). False, after a message, when the licence's client count is already taken by the others.
    ''' </summary>
    Public Function Writeログイン情報() As Boolean
        Dim pc As String = fc.nネットワーク関係.コンピュータ名()
        Dim 上限 As Integer = m認証.Calc認証番号からクライアント数_計算()
        If ログイン中の他のクライアント数(pc) >= 上限 Then
            MsgBox("ログインできるコンピュータの台数（" & 上限 & "台）を超えています。" & vbCr &
                   "他のコンピュータでファーストケアを終了してから、もう一度起動してください。", MsgBoxStyle.Exclamation)
            Return False
        End If

        With fc.AdoObj_Upd
            .GetRs_Update("M_ログインユーザー情報", String.Format("[ログイン名] = '{0}'", pc.Replace("'", "''")))
            If .EOF Then
                .Append()
                .SetString("ログイン名", pc)
            End If
            .SetDate("ログイン情報", fc.d日付関係.当日())
            .SetDate("ログアウト情報", Nothing)
            .SetString("コメント", PropRes.LoginUserName)
            .Update()
        End With
        Return True
    End Function

    ''' <summary>The other computers logged in now: a login time and no later logout.</summary>
    Public Function ログイン中の他のクライアント数(pc As String) As Integer
        Dim n As Integer = 0
        With fc.AdoObj_Seq
            .GetRs_SelectAll("M_ログインユーザー情報")
            Do Until .EOF
                If UCase(.GetString("ログイン名")) <> UCase(pc) AndAlso Not mAdo.isNullDate(.GetDate("ログイン情報")) AndAlso
                   (mAdo.isNullDate(.GetDate("ログアウト情報")) OrElse .GetDate("ログアウト情報") < .GetDate("ログイン情報")) Then
                    n += 1
                End If
                .MoveNext()
            Loop
        End With
        Return n
    End Function

End Module
