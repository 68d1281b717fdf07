' Decides whether the current user may use a tab button, tab sheet or tab page, and whether saving
' is allowed. Each check combines the PropRes admin and per-user flags with the fc mode flags (居住,
' 居宅支援, サービス提供, 施設系). Isタブシート_画面遷移_可否 applies the mode rules first and reports through its ByRef
' flag whether a refusal came from the screen mode. It then hands the permission checks to
' Isタブシート_有効確認, which callers use directly when they need no explanation. Mode rules are tested
' before the admin shortcut, so they bind admins too.
Option Strict On

Imports FCLib

Module PropRes_

    Public Property DlgPrintAllServicesInPage As Boolean

    ''' <summary>
    ''' Admins may always save. The 請求 major is decided by the billing flag before any minor is
    ''' looked at, and other sheets are decided by Run.MinorNo.
    ''' </summary>
    Public Function Is権限_保存または新規_可否確認() As Boolean
        If (PropRes.IsUserAdmin) Then Return True

        If (Run.MajorNo = en.タブボタン_番号.請求) Then
            Return PropRes.IsUserTabSeikyu
        End If

        Select Case Run.MinorNo
            Case en.タブシート_番号.各種登録情報_職員
                Return PropRes.IsUserSyokuin

            Case en.タブシート_番号.利用者情報_基本, en.タブシート_番号.利用者情報_被保, en.タブシート_番号.利用者情報_公費, en.タブシート_番号.利用者情報_負担額, en.タブシート_番号.利用者情報_注意事項
                ' The same user-information sheets are governed by the resident flag in 居住 mode
                ' and by the user-tab flag otherwise.
                If (fc.Is居住モード) Then
                    Return PropRes.IsUserTab居住者
                Else
                    Return PropRes.IsUserTabRiyosya
                End If

            Case en.タブシート_番号.各種登録情報_保険者, en.タブシート_番号.各種登録情報_サービス事業所, en.タブシート_番号.各種登録情報_自社, en.タブシート_番号.各種登録情報_初期値, en.タブシート_番号.各種登録情報_保険外サービス, en.タブシート_番号.各種登録情報_旧保険外サービス, en.タブシート_番号.各種登録情報_その他情報
                Return PropRes.IsUserTabToroku

        End Select

        ' Sheets not listed above are always savable.
        Return True

    End Function

    'タブボタンの状態・覚え。
    Public Function Isタブボタン_有効確認(iMajorNo As en.タブボタン_番号) As Boolean
        'アセスメントは、居住なしでも、施設種別なら閲覧のみ可。
        If (iMajorNo = en.タブボタン_番号.アセスメント AndAlso fc.Is施設系) Then Return True
        '提供系の施設で閲覧のみ可だったため一括で可能に変更
        If (iMajorNo = en.タブボタン_番号.アセスメント AndAlso fc.Isサービス提供モード) Then Return True
        ' The two assessment rules above are tested before this line, so they open the button for
        ' every user, admin or not.
        If (PropRes.IsUserAdmin) Then Return True
        If (iMajorNo = en.タブボタン_番号.請求) Then Return PropRes.IsUserTabSeikyu
        'Majorのチェック。
        If (fc.Is居住モード) Then
            ' Outside 居住 mode these four buttons skip the per-user flags and fall through to True.
            If (iMajorNo = en.タブボタン_番号.利用者情報) Then Return PropRes.IsUserTab居住者
            If (iMajorNo = en.タブボタン_番号.入居状況管理) Then Return PropRes.IsUserTab入居状況管理
            If (iMajorNo = en.タブボタン_番号.健康管理) Then Return PropRes.IsUserTab健康管理
            If (iMajorNo = en.タブボタン_番号.利用管理) Then Return PropRes.IsUserTab利用管理
        End If
        Return True
    End Function

    'タブシート移動の状態・覚え。
    Public Function Isタブシート_画面遷移_可否(iMajorNo As en.タブボタン_番号, iMinorNo As en.タブシート_番号, ByRef oIs画面モードによる画面遷移_不可 As Boolean) As Boolean

        ' Reset first, so the flag stays False on every path except a mode refusal, including when
        ' Isタブシート_有効確認 refuses for permissions.
        oIs画面モードによる画面遷移_不可 = False

        ' These screens exist only in 居住 mode.
        If (iMajorNo = en.タブボタン_番号.入居状況管理 OrElse iMajorNo = en.タブボタン_番号.健康管理) OrElse _
           (iMinorNo = en.タブシート_番号.フロント業務_外出外泊管理) OrElse _
            iMajorNo = en.タブボタン_番号.利用管理 Then
            '上の状態で居住なし操作なら、×
            If (fc.Is居住モード = False) Then
                oIs画面モードによる画面遷移_不可 = True
                Return False
            End If
        End If

        ' These screens exist only outside 居住 mode.
        If (iMajorNo = en.タブボタン_番号.居宅サービス計画 OrElse iMajorNo = en.タブボタン_番号.アセスメント) OrElse _
           (iMajorNo = en.タブボタン_番号.予定管理 OrElse iMajorNo = en.タブボタン_番号.実績管理) Then


            '上の状態で居住あり操作なら、×
            If (fc.Is居住モード) Then
                oIs画面モードによる画面遷移_不可 = True
                Return False
            End If
        End If

        ' In 居宅支援 mode only user billing is blocked; other modes block non-facility assessment and
        ' the three care-plan sheets.
        If (fc.Is居宅支援モード) Then
            '利用者請求 NOT
            If (iMinorNo = en.タブシート_番号.請求_利用者請求) Then
                oIs画面モードによる画面遷移_不可 = True
                Return False
            End If

        Else
            'アセスメントNOT。
            If (iMajorNo = en.タブボタン_番号.アセスメント AndAlso fc.Is施設系 = False) Then
                oIs画面モードによる画面遷移_不可 = True
                Return False
            End If
            '居宅計画書、予防計画書、基本調査 NOT。
            If (iMinorNo = en.タブシート_番号.居宅サービス計画書_居宅計画書) OrElse _
                    (iMinorNo = en.タブシート_番号.居宅サービス計画書_予防計画書) OrElse _
                    (iMinorNo = en.タブシート_番号.居宅サービス計画書_基本調査) Then
                oIs画面モードによる画面遷移_不可 = True
                Return False
            End If
        End If
        Return Isタブシート_有効確認(iMajorNo, iMinorNo)
    End Function

    'iMajorNo,iMinorNoは、直接の移動ならコレで値が渡るが、ページ送りの追加なら個別に設定必要。今回は、直接の移動なので。
    '通常こちらを使用し、有効無効(不可)の場合ガイダンスが欲しい場合上の関数を使用。
    Public Function Isタブシート_有効確認(iMajorNo As en.タブボタン_番号, iMinorNo As en.タブシート_番号) As Boolean

        ' A debug INI switch hides the 加算と表示 sheet in サービス提供 mode before the admin check, so
        ' admins lose it too.
        If (PropIni.IsDebug_提供_加減算設定画面を保留) Then
            If (fc.Isサービス提供モード) Then
                If (iMinorNo = en.タブシート_番号.実績管理_加算と表示) Then Return False
            End If
        End If

        If (fc.Is居宅支援モード) Then
            '利用者請求 NOT
            If (iMajorNo = en.タブボタン_番号.請求) Then
                If (iMinorNo = en.タブシート_番号.請求_利用者請求) Then Return False
            End If
            If iMajorNo = en.タブボタン_番号.実績管理 Then
                '現在は、無効にしている。isUser設定現況_スケジュール実績系は、上のisUser推移グラフ_自社実績推移追加に合わせ、サービス提供系A系に加える。(Script)
            End If


        Else
            ' For assessment in a facility the empty branch skips every restriction below, and the
            ' sheet goes on to the permission checks.
            If (iMajorNo = en.タブボタン_番号.アセスメント) AndAlso fc.Is施設系 Then
            Else
                If (iMajorNo = en.タブボタン_番号.アセスメント) Then Return False
                '居宅計画書 NOT
                If (iMinorNo = en.タブシート_番号.居宅サービス計画書_居宅計画書) OrElse _
                        (iMinorNo = en.タブシート_番号.居宅サービス計画書_予防計画書) OrElse _
                        (iMinorNo = en.タブシート_番号.居宅サービス計画書_基本調査) Then
                    Return False
                End If
                If (iMajorNo = en.タブボタン_番号.請求) Then
                    If (iMinorNo = en.タブシート_番号.請求_包括支援_データ出力) Then Return False
                End If
            End If
        End If
        '↑は、サービス毎の差異。
        If (PropRes.IsUserAdmin) Then Return True
        ' In non-居住 mode the first four majors have no user-flag rule and end at True.
        If (iMajorNo = en.タブボタン_番号.利用者情報) Then
            '居住
            If (fc.Is居住モード) Then Return PropRes.IsUserTab居住者
        ElseIf (iMajorNo = en.タブボタン_番号.入居状況管理) Then
            If (fc.Is居住モード) Then Return PropRes.IsUserTab入居状況管理
        ElseIf (iMajorNo = en.タブボタン_番号.健康管理) Then
            If (fc.Is居住モード) Then Return PropRes.IsUserTab健康管理
        ElseIf (iMajorNo = en.タブボタン_番号.利用管理) Then
            If (fc.Is居住モード) Then Return PropRes.IsUserTab利用管理
        ElseIf (iMajorNo = en.タブボタン_番号.各種登録情報) Then
            ' Only 職員 and その他情報 are gated here; other registration sheets open freely, and saving
            ' them is decided by Is権限_保存または新規_可否確認.
            If (iMinorNo = en.タブシート_番号.各種登録情報_職員) Then Return PropRes.IsUserSyokuin

            If (iMinorNo = en.タブシート_番号.各種登録情報_その他情報) Then
                Return PropRes.IsUserTabToroku
            End If

        ElseIf (iMajorNo = en.タブボタン_番号.維持管理) Then
            ' The user-login sheet is refused to every non-admin.
            If (iMinorNo = en.タブシート_番号.維持管理_ユーザログイン) Then Return False

        ElseIf (iMajorNo = en.タブボタン_番号.実績管理) Then
            If (iMinorNo = en.タブシート_番号.実績管理_推移グラフ) Then
                ' The graph sheet opens if any one graph flag is set; each graph page is then
                ' checked individually by Isタブページ_有効確認.
                Return PropRes.IsUser推移グラフ_利用者別 OrElse PropRes.IsUser推移グラフ_事業者別 OrElse PropRes.IsUser推移グラフ_自社実績推移
            End If
            If (iMinorNo = en.タブシート_番号.実績管理_加算と表示) Then Return PropRes.IsUser権限_加減算設定
        End If

        Return True 'OK

    End Function
    ''' <summary>
    ''' Maps a sheet and a zero-based page number to one user flag. For example, 実績管理_TOP page 0
    ''' uses the statistics flag and page 1 the settings-status flag, and any other pair is allowed.
    ''' </summary>
    Public Function Isタブページ_有効確認(iMinorNo As en.タブシート_番号, iPageNo As Integer) As Boolean
        If (PropRes.IsUserAdmin) Then Return True

        '統計 ※利用者情報関係全般 - あれば。
        If (iMinorNo = en.タブシート_番号.利用者情報_TOP AndAlso iPageNo = 0) Then Return PropRes.IsUser統計情報_利用者
        'アセスメント状況
        If (iMinorNo = en.タブシート_番号.アセスメント_TOP AndAlso iPageNo = 0) Then Return PropRes.IsUser統計情報_アセスメント
        'サービス月間 ※スケジュール入力状況かな。
        If (iMinorNo = en.タブシート_番号.実績管理_TOP AndAlso iPageNo = 0) Then Return PropRes.IsUser統計情報_スケジュール実績
        '登録情報系 ※状況。
        If (iMinorNo = en.タブシート_番号.各種登録情報_TOP AndAlso iPageNo = 0) Then Return PropRes.IsUser統計情報_登録情報

        '居宅計画書(ケアプラン入力) ※計画書有。
        If (iMinorNo = en.タブシート_番号.居宅サービス計画書_TOP AndAlso iPageNo = 1) Then Return PropRes.IsUser設定現況_サービス計画
        '月間サービス ※予定入力。
        If (iMinorNo = en.タブシート_番号.予定管理_TOP AndAlso iPageNo = 1) Then Return PropRes.IsUser設定現況_月間スケジュール
        'スケジュール入力 - 実績。
        If (iMinorNo = en.タブシート_番号.実績管理_TOP AndAlso iPageNo = 1) Then Return PropRes.IsUser設定現況_スケジュール実績

        '推移グラフ系 ※項目Page，画面は、まとめて1つ。
        If (iMinorNo = en.タブシート_番号.実績管理_推移グラフ AndAlso iPageNo = 0) Then Return PropRes.IsUser推移グラフ_利用者別
        If (iMinorNo = en.タブシート_番号.実績管理_推移グラフ AndAlso iPageNo = 1) Then Return PropRes.IsUser推移グラフ_事業者別
        If (iMinorNo = en.タブシート_番号.実績管理_推移グラフ AndAlso iPageNo = 2) Then Return PropRes.IsUser推移グラフ_自社実績推移

        Return True 'OK
    End Function

    ''' <summary>
    ''' Admins, or users holding the registration-tab flag, may update non-insurance services.
    ''' </summary>
    Public Function Is権限_各種登録情報_保険外サービスの更新権限() As Boolean
        If (PropRes.IsUserAdmin) Then Return True
        Return PropRes.IsUserTabToroku
    End Function
End Module
