' Builds and runs the column of picture buttons at the right edge of the main form: one list
' button, one button that opens a web page, and six user-assignable shortcut buttons that jump to
' a screen. The first display call creates all eight controls in a fixed order. Indices 0 and 1 of
' the shared button list are the fixed buttons, and 2 to 7 are the assignable ones, which is the
' layout the default-tag array and settings-delegate arrays follow. Each assignable button carries
' a tag string that is looked up in a lazily built, cached list of definitions to get its caption,
' tooltip, line colour and navigation target. A click first passes a check handler that can cancel
' on mode or permission, then the click handler dispatches the page, and a right-click menu opens
' a dialog whose choice is applied to the button and written back to the settings.
Imports FCLib
Imports FCLib.fc

Module Runサイドボタン
    ''' <summary>
    ''' A single context menu is shared by all six assignable buttons; its Click handler learns
    ''' which button it was opened on from the field below.
    ''' </summary>
    Private m右クリックメニュー As ContextMenuStrip
    ''' <summary>
    ''' Set by the right-click handler just before the menu is shown and read by the dialog handler,
    ''' so it names the button the menu was last opened on.
    ''' </summary>
    Private m右クリックされたサイドボタン As MyPictureサイドボタン
    ''' <summary>
    ''' Backing field for the lazily built definition list; it stays Nothing until Arrayサイドボタン_定義 is
    ''' first read.
    ''' </summary>
    Private _Arrayサイドボタン_定義 As List(Of cサイドボタン_定義)

    ''' <summary>
    ''' Default tag per button index, used when the saved setting for that index is empty. Indices 0
    ''' and 1 belong to the list and web buttons and are never read; 2 to 7 are the six assignable
    ''' buttons. The non-empty strings equal the second constructor argument of entries built in
    ''' makeListサイドボタン定義, the value Setサイドボタン compares against.
    ''' </summary>
    Private mSideBarDefaultTagList() As String = {
        "",
        "",
        "基本情報",
        "月間予定：月間形式設定",
        "月間実績：月間形式設定",
        "事業所情報",
        "なし(右クリックから設定可能)",
        "なし(右クリックから設定可能)"
        }
    ''' <summary>
    ''' These delegate types let a button index be mapped to its numbered settings getter and setter
    ''' through the arrays below.
    ''' </summary>
    Delegate Function getSideBarSub() As String
    Delegate Sub setSideBarSub(s As String)
    ''' <summary>
    ''' Index i holds the getter for assignable button i - 1, so index 2 reads GetSideBar1 and index
    ''' 7 reads GetSideBar6. The Nothing slots line up with the two fixed buttons and must not be
    ''' invoked.
    ''' </summary>
    Private mGetSideBarSubList() As getSideBarSub = {
        Nothing,
        Nothing,
        AddressOf PropIni.GetSideBar1,
        AddressOf PropIni.GetSideBar2,
        AddressOf PropIni.GetSideBar3,
        AddressOf PropIni.GetSideBar4,
        AddressOf PropIni.GetSideBar5,
        AddressOf PropIni.GetSideBar6
        }

    ''' <summary>
    ''' Uses the same index mapping as the getter array: index i writes the setting for assignable
    ''' button i - 1.
    ''' </summary>
    Private mSetSideBarSubList() As setSideBarSub = {
        Nothing,
        Nothing,
        AddressOf PropIni.SetSideBar1,
        AddressOf PropIni.SetSideBar2,
        AddressOf PropIni.SetSideBar3,
        AddressOf PropIni.SetSideBar4,
        AddressOf PropIni.SetSideBar5,
        AddressOf PropIni.SetSideBar6
        }

    ''' <summary>
    ''' Pixel positions on the main form. All buttons share one left edge; the web button sits
    ''' highest at 90, the list button at 127, and the six assignable buttons stack downward from
    ''' 210.
    ''' </summary>
    Private mサイドボタン_Left As Integer = 994
    Private m選択リスト_Top As Integer = 127
    Private mサイドボタン_Top As Integer = 210
    Private mBC_Top As Integer = 90
    ''' <summary>
    ''' The order is fixed by createサイドボタン: 0 is the list button, 1 the web button, 2 to 7 the
    ''' assignable buttons. 選択タブボタン, Setサイドボタン and both settings arrays rely on these positions.
    ''' </summary>
    Private mサイドボタンリスト As New List(Of MyPictureサイドボタン)

    ''' <summary>
    ''' Creates the buttons only on the first call, when the list is empty; later calls just re-show
    ''' them. Each button is brought to the front so other controls on the form do not cover it.
    ''' </summary>
    Public Sub サイドボタン表示()
        If mサイドボタンリスト.Count = 0 Then
            createサイドボタン()
        End If

        For Each o As MyPictureサイドボタン In mサイドボタンリスト
            '選択タブボタンは、自身を非表示とする
            If o.Equals(選択タブボタン()) = True Then
                o.Visible = False
            Else
                o.Visible = True
            End If
            o.BringToFront()
            o.Refresh()
        Next
    End Sub

    ''' <summary>
    ''' Returns index 0, the list button. Before サイドボタン表示 has created the buttons the list is empty
    ''' and Item(0) throws.
    ''' </summary>
    Public Function 選択タブボタン() As MyPictureサイドボタン
        Return mサイドボタンリスト.Item(0)
    End Function

    ''' <summary>
    ''' Builds the eight controls, adding each to the main form before configuring it; the add order
    ''' defines the list indices used everywhere else. It ends by loading each assignable button's
    ''' saved tag.
    ''' </summary>
    Private Sub createサイドボタン()
        ' The list button and the assignable buttons share the size of the empty-button image; the
        ' web button uses its own image size.
        Dim kind_w As Integer = My.Resources.SIDEボタン_なし_通常.Width
        Dim kind_h As Integer = My.Resources.SIDEボタン_なし_通常.Height

        Dim waku1 As MyPictureサイドボタン

        waku1 = New MyPictureサイドボタン
        Run.メインフレームForm.Controls.Add(waku1)

        With waku1
            .Left = Runサイドボタン.mサイドボタン_Left
            .Top = Runサイドボタン.m選択リスト_Top
            .Width = kind_w
            .Height = kind_h
            ._Myイメージ_通常 = My.Resources.SIDEボタン_選択リスト_通常
            ._Myイメージ_フォーカス = My.Resources.SIDEボタン_なし_MO
            ._Myイメージ_クリック = My.Resources.SIDEボタン_なし_クリック
            ._Myイメージ_無効 = My.Resources.SIDEボタン_選択リスト_通常
            ._My文字列 = "選択リスト"
            ._Myキャプション_フォント名 = "ＭＳ Ｐゴシック"
            ._Myキャプション_微調整_x座標 = 0
            ._Myキャプション_微調整_y座標 = 1
            .Refresh()
            ' Only a click handler is attached here, with no clicking check and no context menu,
            ' so the list button cannot be reassigned.
            AddHandler ._MyClick, AddressOf 選択リスト_MyClick
        End With
        mサイドボタンリスト.Add(waku1)

        Dim kind_w_BC As Integer = My.Resources.SIDEボタン_bc_通常.Width
        Dim kind_h_BC As Integer = My.Resources.SIDEボタン_bc_通常.Height

        waku1 = New MyPictureサイドボタン
        Run.メインフレームForm.Controls.Add(waku1)

        With waku1
            .Left = Runサイドボタン.mサイドボタン_Left
            .Top = Runサイドボタン.mBC_Top
            .Width = kind_w_BC
            .Height = kind_h_BC
            ._Myイメージ_通常 = My.Resources.SIDEボタン_bc_通常
            ._Myイメージ_フォーカス = My.Resources.SIDEボタン_bc_MO
            ._Myイメージ_クリック = My.Resources.SIDEボタン_bc_クリック
            ._MyToolTip = "Bee's communityを開く"
            .Refresh()
            AddHandler ._MyClick, AddressOf SIDEボタン_bc__MyClick
        End With
        mサイドボタンリスト.Add(waku1)

        ' x holds the top of the next assignable button as the loop stacks them.
        Dim x As Integer = mサイドボタン_Top
        ' The menu is created before the loop so that all six buttons share it.
        m右クリックメニュー = New ContextMenuStrip() ' 右クリックメニュー作成
        m右クリックメニュー.Items.Add("サイドボタンの設定...")
        ' The handler is attached to the menu's Click rather than to its single item.
        AddHandler m右クリックメニュー.Click, AddressOf サイドボタン_右クリックによる設定ダイアログ表示

        For i As Integer = 1 To 6 ' サイドボタンの枠を作成
            waku1 = New MyPictureサイドボタン
            Run.メインフレームForm.Controls.Add(waku1)

            With waku1
                .Left = mサイドボタン_Left
                .Top = x
                .Width = kind_w
                .Height = kind_h
                ._Myイメージ_通常 = My.Resources.SIDEボタン_なし_通常
                ._Myイメージ_フォーカス = My.Resources.SIDEボタン_なし_MO
                ._Myイメージ_クリック = My.Resources.SIDEボタン_なし_クリック
                ._Myイメージ_無効 = My.Resources.SIDEボタン_なし_通常
                ._My文字列 = ""
                ._Myキャプション_フォント名 = "ＭＳ Ｐゴシック"
                ._Myキャプション_微調整_x座標 = 0
                ._Myキャプション_微調整_y座標 = 1
                .Refresh()
                ' Clicking runs first and can set isCancel to stop navigation; Click then does the
                ' page dispatch.
                AddHandler ._MyClicking, AddressOf サイドボタン_MyClicking
                AddHandler ._MyClick, AddressOf サイドボタン_MyClick
                AddHandler ._MyShowContextMenu, AddressOf サイドボタン_右クリックメニュー表示
            End With
            mサイドボタンリスト.Add(waku1)
            ' Each button goes its own height plus a 2-pixel gap below the previous one. With a
            ' 30-pixel image the tops would be 210, 242, 274, 306, 338 and 370.
            x += kind_h + 2
        Next
        ' Must run after all six are added, because it walks indices 2 to Count - 1.
        showCaptionSideBar()
    End Sub

    ''' <summary>
    ''' Applies the definition whose dialog tag equals the given string to the button at that index.
    ''' It accepts 1 to Count - 1 (1 to 7 once created) and silently ignores anything else,
    ''' including any call made before creation, when Count is 0. When no definition matches, the
    ''' button is left as it was. The loop does not stop at a match, so if tags were duplicated the
    ''' last match would win.
    ''' </summary>
    Public Sub Setサイドボタン(ByVal ボタン番号 As Integer, ByVal 設定ダイアログTag_文字列 As String)
        '最低定義数（番号）は1です。1 <= ボタン番号
        If 1 <= ボタン番号 AndAlso ボタン番号 < Runサイドボタン.mサイドボタンリスト.Count Then
        Else
            Exit Sub
        End If

        For i As Integer = 0 To Runサイドボタン.Arrayサイドボタン_定義.Count - 1
            If 設定ダイアログTag_文字列 = Arrayサイドボタン_定義.Item(i).設定ダイアログTag_文字列 Then
                Dim o As MyPictureサイドボタン = Runサイドボタン.mサイドボタンリスト.Item(ボタン番号)
                o._My文字列 = Runサイドボタン.Arrayサイドボタン_定義.Item(i).キャプション_文字列
                o._MyTag = Runサイドボタン.Arrayサイドボタン_定義.Item(i).設定ダイアログTag_文字列
                o._MyToolTip = Runサイドボタン.Arrayサイドボタン_定義.Item(i).ツールチップ_文字列
                ' -1 moves the caption up, compared with the +1 set for the buttons at creation.
                o._Myキャプション_微調整_y座標 = -1

                ' The line colour is derived from the destination's tab group (Major), so a
                ' shortcut shows the colour of the tab it leads to.
                o._Myサイドボタン_ライン色 = RunNew_タブボタン_タブシート.Get背景色と枠色(Arrayサイドボタン_定義.Item(i).Major) '透過するとよくない
                o._Myサイドボタン_ライン色_透明度 = 200
                ' The control's Tag receives the same tag string as _MyTag; both click handlers
                ' match definitions on Tag.
                o.Tag = Runサイドボタン.Arrayサイドボタン_定義.Item(i).設定ダイアログTag_文字列

                o.Refresh()
            End If
        Next
    End Sub

    ''' <summary>
    ''' This is the check step before navigation. It finds the definition whose tag equals the
    ''' button's Tag, skipping the last definition, which makeListサイドボタン定義 always adds as the
    ''' unassigned なし entry, so unassigned buttons pass without checks. It cancels with a message
    ''' when no tab exists for the current mode or when the login user lacks permission; otherwise
    ''' it hands off to the tab-button check.
    ''' </summary>
    Private Sub サイドボタン_MyClicking(ByVal sender As Object, ByRef isCancel As Boolean)

        Dim ms As MyPictureボタン = CType(sender, MyPictureボタン)
        With ms
            '選択リストボタンはデータセットを行わない
            Dim o As cサイドボタン_定義
            For i As Integer = 0 To Runサイドボタン.Arrayサイドボタン_定義.Count - 1
                o = Runサイドボタン.Arrayサイドボタン_定義.Item(i)
                If CType(ms.Tag, String) = Arrayサイドボタン_定義.Item(i).設定ダイアログTag_文字列 AndAlso i <> Runサイドボタン.Arrayサイドボタン_定義.Count - 1 Then
                    '選択リストではない場合

                    'デフォルト
                    Dim tab As cタブボタン_定義 = RunNew_タブボタン_タブシート.Get_MinorNoからタブボタン定義_要素取得(o.Minor)

                    ' When the default Minor has no tab definition, the Minor for the current mode
                    ' is tried instead; in neither of the two modes there is no fallback.
                    If tab Is Nothing Then
                        If fc.Isサービス提供モード Then
                            '提供標準
                            tab = RunNew_タブボタン_タブシート.Get_MinorNoからタブボタン定義_要素取得(o.提供モード_Minor)
                        ElseIf fc.Is居住モード Then
                            '居住
                            tab = RunNew_タブボタン_タブシート.Get_MinorNoからタブボタン定義_要素取得(o.居住モード_Minor)
                        End If
                    End If

                    ' s_mode starts as 居宅介護支援 and changes only for the two other modes, so the
                    ' message names whichever mode is active.
                    If tab Is Nothing Then
                        '該当モードでなかい
                        Dim s_mode As String = "居宅介護支援"
                        If fc.Isサービス提供モード Then
                            s_mode = "サービス提供"
                        ElseIf fc.Is居住モード Then
                            s_mode = "居住"
                        End If
                        MsgBox("現在の【" & s_mode & "モード】では、画面遷移できません。" & vbCr & "右上の画面モードを切り替えてください。")
                        isCancel = True
                        Exit Sub
                    End If

                    '特定のログインユーザー
                    If RunNew_タブボタン_タブシート.Isタブシート_ログインユーザー_有効権限(o.Minor) = False Then
                        MsgBox("現在のログインユーザーでは、画面表示の権限がありません。")
                        isCancel = True
                        Exit Sub
                    End If

                    ' Reached only after both checks pass; isCancel is passed ByRef, so the
                    ' tab-button check can still cancel.
                    RunNew_タブボタン_タブシート.Myタブボタン_Clicking(sender, isCancel)
                End If
            Next
        End With
    End Sub

    ''' <summary>
    ''' Navigates to the screen of the button's definition, using the same tag match and the same
    ''' skip of the last (なし) definition as the Clicking handler. It exits after the first match, so
    ''' only one page is dispatched.
    ''' </summary>
    Private Sub サイドボタン_MyClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim ms As MyPictureボタン = CType(sender, MyPictureボタン)
        With ms
            '選択リストボタンはデータセットを行わない
            Dim o As cサイドボタン_定義
            For i As Integer = 0 To Runサイドボタン.Arrayサイドボタン_定義.Count - 1
                o = Runサイドボタン.Arrayサイドボタン_定義.Item(i)
                If CType(ms.Tag, String) = Arrayサイドボタン_定義.Item(i).設定ダイアログTag_文字列 AndAlso i <> Runサイドボタン.Arrayサイドボタン_定義.Count - 1 Then
                    '選択リストではない場合
                    Dim major As en.タブボタン_番号 = o.Major
                    Dim minor As en.タブシート_番号 = o.Minor
                    Dim page As Integer = o.Page

                    ' A mode-specific Major, Minor and Page replace the defaults only when that
                    ' Major is not TOP画面, the value most definitions pass for both mode sets. For
                    ' example, an entry with 提供モード_Minor 提供サービス計画書_経過記録 opens that sheet in サービス提供
                    ' mode, while an entry whose 居住モード_Major is TOP画面 keeps its default sheet in
                    ' 居住 mode.
                    If fc.Isサービス提供モード AndAlso o.提供モード_Major <> en.タブボタン_番号.TOP画面 Then
                        major = o.提供モード_Major
                        minor = o.提供モード_Minor
                        page = o.提供モード_Page
                    ElseIf fc.Is居住モード AndAlso o.居住モード_Major <> en.タブボタン_番号.TOP画面 Then
                        major = o.居住モード_Major
                        minor = o.居住モード_Minor
                        page = o.居住モード_Page
                    End If

                    ' In サービス提供 mode, the 付帯サービス and 加算と表示 screens open at page 1 for users whose
                    ' services include 通所系 ones. This runs after the mode override, so it also
                    ' applies when the override selected one of those sheets.
                    If fc.Isサービス提供モード Then
                        If (minor = en.タブシート_番号.実績管理_付帯サービス OrElse minor = en.タブシート_番号.実績管理_加算と表示) Then
                            Dim li As cデータ_ログイン = mCashManager.Get職員情報(FCLib.PropRes.LoginUserId)
                            If li.Is通所系サービスを含むログインユーザー(True) Then
                                page = 1
                            End If
                        End If
                    End If

                    Run.DispatchPage(major, minor, page, False)
                    Exit Sub
                End If
            Next
        End With
    End Sub

    ''' <summary>
    ''' Does nothing when no client object is loaded; otherwise it flags the client list visible and
    ''' shows the common list for the selected tab and category.
    ''' </summary>
    Private Sub 選択リスト_MyClick(ByVal sender As Object, ByVal e As System.EventArgs)
        If Run.クライアントClass IsNot Nothing Then
            Run.IsRiyosyaVisible = True
            Run.Show共通一覧リスト(Run.クライアントClass.選択タブとカテゴリ別_共通リスト表示(), True)
        End If
    End Sub

    ''' <summary>
    ''' Opens the URL from the application settings through the shell, so the default handler for
    ''' that URL, normally the browser, shows it.
    ''' </summary>
    Private Sub SIDEボタン_bc__MyClick(ByVal sender As Object, ByVal e As System.EventArgs)
        System.Diagnostics.Process.Start(My.Settings.BeesCommunityURL)
    End Sub

    ''' <summary>
    ''' Records which button was right-clicked before showing the shared menu at the click point
    ''' relative to that button. The menu's Click handler depends on this field to find the button.
    ''' </summary>
    Private Sub サイドボタン_右クリックメニュー表示(sender As Object, x As Integer, y As Integer)
        m右クリックされたサイドボタン = CType(sender, MyPictureサイドボタン)
        m右クリックメニュー.Show(m右クリックされたサイドボタン, x, y)
    End Sub

    ''' <summary>
    ''' Builds the definition list on first read and caches it for the life of the module. License,
    ''' login-user and mode conditions are evaluated only at that moment, so later changes do not
    ''' alter the list. Setサイドボタン and both click handlers use this cached list.
    ''' </summary>
    Private ReadOnly Property Arrayサイドボタン_定義 As List(Of cサイドボタン_定義)
        Get
            If _Arrayサイドボタン_定義 Is Nothing Then
                _Arrayサイドボタン_定義 = makeListサイドボタン定義()
            End If
            Return _Arrayサイドボタン_定義
        End Get
    End Property

    ''' <summary>
    ''' Builds the list of assignable destinations in display order, filtered by license flags, the
    ''' own office's provider type, the login user's services and the current mode. Entries behind
    ''' one condition are added together, so positions shift when a condition is off. The なし entry
    ''' is always added last, and the click handlers recognise it by that position.
    ''' </summary>
    Private Function makeListサイドボタン定義() As List(Of cサイドボタン_定義)
        Dim l As New List(Of cサイドボタン_定義)
        l.Add(New cサイドボタン_定義("基本情報", "基本情報", "基本情報", "利用者情報の基本情報", en.タブボタン_番号.利用者情報, en.タブシート_番号.利用者情報_基本, 0, 255,
                                    en.タブボタン_番号.TOP画面, en.タブシート_番号.TOP, 0, en.タブボタン_番号.TOP画面, en.タブシート_番号.TOP, 0))
        l.Add(New cサイドボタン_定義("被保険者証", "被保険者証", "被保険者証", "利用者情報の被保険者証", en.タブボタン_番号.利用者情報, en.タブシート_番号.利用者情報_被保, 0, 255,
                                    en.タブボタン_番号.TOP画面, en.タブシート_番号.TOP, 0, en.タブボタン_番号.TOP画面, en.タブシート_番号.TOP, 0))
        l.Add(New cサイドボタン_定義("認定調査票", "認定調査票", "認定調査票", "認定調査票", en.タブボタン_番号.利用者情報, en.タブシート_番号.利用者情報_認定調査, 0, 255,
                                    en.タブボタン_番号.TOP画面, en.タブシート_番号.TOP, 0, en.タブボタン_番号.TOP画面, en.タブシート_番号.TOP, 0))
        l.Add(New cサイドボタン_定義("注意事項", "注意事項", "注意事項", "注意事項", en.タブボタン_番号.利用者情報, en.タブシート_番号.利用者情報_注意事項, 0, 255,
                                    en.タブボタン_番号.TOP画面, en.タブシート_番号.TOP, 0, en.タブボタン_番号.TOP画面, en.タブシート_番号.TOP, 0))
        l.Add(New cサイドボタン_定義("一覧表示", "利用者情報：一覧表示", "一覧表示", "利用者情報の一覧表示", en.タブボタン_番号.利用者情報, en.タブシート_番号.利用者情報_一覧, 0, 255,
                                    en.タブボタン_番号.TOP画面, en.タブシート_番号.TOP, 0, en.タブボタン_番号.TOP画面, en.タブシート_番号.TOP, 0))
        ' The medicine-notebook entry is added only when that feature is enabled in the management
        ' information.
        If K_管理情報Provider.Isお薬手帳利用() Then
            '薬剤情報（お薬情報）サイドボタン表示
            l.Add(New cサイドボタン_定義("お薬情報", "お薬手帳", "お薬情報", "お薬情報", en.タブボタン_番号.利用者情報, en.タブシート_番号.利用者情報_お薬手帳, 0, 255,
                                        en.タブボタン_番号.TOP画面, en.タブシート_番号.TOP, 0, en.タブボタン_番号.TOP画面, en.タブシート_番号.TOP, 0))
        End If

        ' Is提供 is True when Is自社_サービス提供事業所 returns True for 43 or for 46; it gates the assessment
        ' and care-plan entries below.
        Dim Is提供 = If(mCashManager.Get自社情報().Is自社_サービス提供事業所(43) OrElse
                                                       mCashManager.Get自社情報().Is自社_サービス提供事業所(46), True, False)
        ' Is居介 is True unless the office is 居宅介護支援 only; the same check is repeated inline further
        ' down.
        Dim Is居介 = Not fc_.Is居宅介護支援のみ

        '標準アセスメント
        If Is提供 Then
            l.Add(New cサイドボタン_定義("標準アセスメント【標準アセス】", "標準アセスメント", "標準アセス", "標準アセスメント", en.タブボタン_番号.アセスメント, en.タブシート_番号.アセスメント_簡易, 0, 255,
                                    en.タブボタン_番号.TOP画面, en.タブシート_番号.TOP, 0, en.タブボタン_番号.TOP画面, en.タブシート_番号.TOP, 0))
            l.Add(New cサイドボタン_定義("全社協ガイドライン【社協アセス】", "全社協ガイドライン", "社協アセス", "全社協ガイドライン", en.タブボタン_番号.アセスメント, en.タブシート_番号.アセスメント_ガイドライン, 0, 255,
                                        en.タブボタン_番号.TOP画面, en.タブシート_番号.TOP, 0, en.タブボタン_番号.TOP画面, en.タブシート_番号.TOP, 0))
            l.Add(New cサイドボタン_定義("包括的自立支援プログラム【包括的支援】", "包括的自立支援", "包括的支援", "包括的自立支援プログラム", en.タブボタン_番号.アセスメント, en.タブシート_番号.アセスメント_包括的自立支援, 0, 255,
                                        en.タブボタン_番号.TOP画面, en.タブシート_番号.TOP, 0, en.タブボタン_番号.TOP画面, en.タブシート_番号.TOP, 0))
            l.Add(New cサイドボタン_定義("一覧表示", "アセスメント：一覧表示", "一覧表示", "アセスメントの一覧表示", en.タブボタン_番号.アセスメント, en.タブシート_番号.アセスメント_一覧, 0, 255,
                                        en.タブボタン_番号.TOP画面, en.タブシート_番号.TOP, 0, en.タブボタン_番号.TOP画面, en.タブシート_番号.TOP, 0))
        End If

        '空部屋管理
        If fc.Is高齢者住宅版_認証済み = True Then
            l.Add(New cサイドボタン_定義("問合せ", "問合せ", "問合せ", "問合せ", en.タブボタン_番号.入居状況管理, en.タブシート_番号.入居状況管理_問合せ管理, 0, 255,
                                en.タブボタン_番号.TOP画面, en.タブシート_番号.TOP, 0, en.タブボタン_番号.TOP画面, en.タブシート_番号.TOP, 0))
            l.Add(New cサイドボタン_定義("入居期間管理", "空部屋管理", "入居期間管理", "入居期間管理", en.タブボタン_番号.入居状況管理, en.タブシート_番号.入居状況管理_空部屋管理, 0, 255,
                            en.タブボタン_番号.TOP画面, en.タブシート_番号.TOP, 0, en.タブボタン_番号.TOP画面, en.タブシート_番号.TOP, 0))

            l.Add(New cサイドボタン_定義("日別入居状況", "部屋情報表示", "日別入居状況", "日別入居状況", en.タブボタン_番号.入居状況管理, en.タブシート_番号.入居状況管理_部屋情報表示, 0, 255,
                        en.タブボタン_番号.TOP画面, en.タブシート_番号.TOP, 0, en.タブボタン_番号.TOP画面, en.タブシート_番号.TOP, 0))
        End If

        If Is提供 Then
            l.Add(New cサイドボタン_定義("基本調査票", "基本調査票", "基本調査票", "基本調査票", en.タブボタン_番号.居宅サービス計画, en.タブシート_番号.居宅サービス計画書_基本調査, 0, 255,
                        en.タブボタン_番号.TOP画面, en.タブシート_番号.TOP, 0, en.タブボタン_番号.TOP画面, en.タブシート_番号.TOP, 0))
            l.Add(New cサイドボタン_定義("居宅サービス計画【居宅計画書】", "計画書（１）", "居宅計画書", "居宅サービス計画", en.タブボタン_番号.居宅サービス計画, en.タブシート_番号.居宅サービス計画書_居宅計画書, 0, 255,
                            en.タブボタン_番号.TOP画面, en.タブシート_番号.TOP, 0, en.タブボタン_番号.TOP画面, en.タブシート_番号.TOP, 0))
            l.Add(New cサイドボタン_定義("予防サービス計画【予防計画書】", "基本情報（１）", "予防計画書", "予防サービス計画", en.タブボタン_番号.居宅サービス計画, en.タブシート_番号.居宅サービス計画書_予防計画書, 0, 255,
                        en.タブボタン_番号.TOP画面, en.タブシート_番号.TOP, 0, en.タブボタン_番号.TOP画面, en.タブシート_番号.TOP, 0))
        End If

        '経過記録サイドボタン表示
        l.Add(New cサイドボタン_定義("経過記録", "経過記録", "経過記録", "経過記録", en.タブボタン_番号.居宅サービス計画, en.タブシート_番号.居宅サービス計画書_介護経過, 0, 255, en.タブボタン_番号.居宅サービス計画, en.タブシート_番号.提供サービス計画書_経過記録, 0, en.タブボタン_番号.TOP画面, en.タブシート_番号.TOP, 0))

        l.Add(New cサイドボタン_定義("一覧表示", "サービス計画：一覧表示", "一覧表示", "サービス計画の一覧表示", en.タブボタン_番号.居宅サービス計画, en.タブシート_番号.居宅サービス計画書_一覧, 0, 255,
                    en.タブボタン_番号.居宅サービス計画, en.タブシート_番号.提供サービス計画書_一覧, 0, en.タブボタン_番号.TOP画面, en.タブシート_番号.TOP, 0))
        ' The 予定管理 entries are left out in the record-package edition; showCaptionSideBar swaps
        ' the default tag that would otherwise point to one of them.
        If m認証.Is記録パッケージ版 = False Then
            l.Add(New cサイドボタン_定義("月間予定：週間形式設定【週間形式】", "月間予定：週間形式設定", "週間形式", "予定管理の週間形式設定", en.タブボタン_番号.予定管理, en.タブシート_番号.予定管理_月間個人予定, 0, 255,
                        en.タブボタン_番号.TOP画面, en.タブシート_番号.TOP, 0, en.タブボタン_番号.TOP画面, en.タブシート_番号.TOP, 0))
            l.Add(New cサイドボタン_定義("月間予定：月間形式設定【月間形式】", "月間予定：月間形式設定", "月間形式", "予定管理の月間形式設定", en.タブボタン_番号.予定管理, en.タブシート_番号.予定管理_月間個人予定, 1, 255,
                        en.タブボタン_番号.TOP画面, en.タブシート_番号.TOP, 0, en.タブボタン_番号.TOP画面, en.タブシート_番号.TOP, 0))
            l.Add(New cサイドボタン_定義("月間予定：利用票形式設定【利用票形式】", "月間予定：利用票形式設定", "利用票形式", "予定管理の利用票形式設定", en.タブボタン_番号.予定管理, en.タブシート_番号.予定管理_月間個人予定, 2, 255,
                        en.タブボタン_番号.TOP画面, en.タブシート_番号.TOP, 0, en.タブボタン_番号.TOP画面, en.タブシート_番号.TOP, 0))
            l.Add(New cサイドボタン_定義("月間予定：カレンダー表示【カレンダ表示】", "月間予定：カレンダー表示", "カレンダ表示", "予定管理のカレンダー表示", en.タブボタン_番号.予定管理, en.タブシート_番号.予定管理_月間個人予定, 3, 255,
                        en.タブボタン_番号.TOP画面, en.タブシート_番号.TOP, 0, en.タブボタン_番号.TOP画面, en.タブシート_番号.TOP, 0))
            l.Add(New cサイドボタン_定義("一覧表示", "月間スケジュール：一覧表示", "一覧表示", "予定管理の一覧表示", en.タブボタン_番号.予定管理, en.タブシート_番号.予定管理_一覧, 0, 255,
                        en.タブボタン_番号.TOP画面, en.タブシート_番号.TOP, 0, en.タブボタン_番号.TOP画面, en.タブシート_番号.TOP, 0))
        End If
        l.Add(New cサイドボタン_定義("デイスケジュール", "デイスケジュール", "デイスケジュール", "デイスケジュール", en.タブボタン_番号.日常業務, en.タブシート_番号.日常業務_デイスケジュール, 0, 255,
                        en.タブボタン_番号.TOP画面, en.タブシート_番号.TOP, 0, en.タブボタン_番号.TOP画面, en.タブシート_番号.TOP, 0))
        If Is居介 Then
            l.Add(New cサイドボタン_定義("ケア記録", "ケア記録", "ケア記録", "ケア記録", en.タブボタン_番号.日常業務, en.タブシート_番号.日常業務_ケア記録, 0, 255,
                            en.タブボタン_番号.TOP画面, en.タブシート_番号.TOP, 0, en.タブボタン_番号.TOP画面, en.タブシート_番号.TOP, 0))
        End If
        ' li is read again further down for the ADL entry check.
        Dim li As cデータ_ログイン = mCashManager.Get職員情報(FCLib.PropRes.LoginUserId)
        If li.Is通所系サービスを含むログインユーザー(True) Then
            l.Add(New cサイドボタン_定義("通所日付別", "通所日付別", "通所日付別", "通所日付別設定画面", en.タブボタン_番号.日常業務, en.タブシート_番号.日常業務_提供_通所介護日付別設定, 0, 255,
                            en.タブボタン_番号.TOP画面, en.タブシート_番号.TOP, 0, en.タブボタン_番号.TOP画面, en.タブシート_番号.TOP, 0))
        End If
        l.Add(New cサイドボタン_定義("報告・連絡管理【報告連絡】", "報告・連絡管理", "報告連絡", "報告・連絡管理", en.タブボタン_番号.日常業務, en.タブシート_番号.日常業務_報告や連絡管理, 0, 255,
                        en.タブボタン_番号.TOP画面, en.タブシート_番号.TOP, 0, en.タブボタン_番号.TOP画面, en.タブシート_番号.TOP, 0))
        l.Add(New cサイドボタン_定義("業務日誌", "業務日誌", "業務日誌", "業務日誌", en.タブボタン_番号.日常業務, en.タブシート_番号.日常業務_業務日誌, 0, 255,
                            en.タブボタン_番号.TOP画面, en.タブシート_番号.TOP, 0, en.タブボタン_番号.TOP画面, en.タブシート_番号.TOP, 0))
        If Not fc_.Is居宅介護支援のみ Then
            l.Add(New cサイドボタン_定義("担当職員管理", "担当職員", "担当職員管理", "担当職員管理", en.タブボタン_番号.日常業務, en.タブシート_番号.日常業務_提供_担当者設定, 0, 255,
                                en.タブボタン_番号.TOP画面, en.タブシート_番号.TOP, 0, en.タブボタン_番号.TOP画面, en.タブシート_番号.TOP, 0))
        End If
        l.Add(New cサイドボタン_定義("FAX連絡票", "FAX連絡票", "FAX連絡票", "FAX連絡票", en.タブボタン_番号.日常業務, en.タブシート_番号.日常業務_連絡票, 0, 255,
                        en.タブボタン_番号.TOP画面, en.タブシート_番号.TOP, 0, en.タブボタン_番号.TOP画面, en.タブシート_番号.TOP, 0))
        If fc.Is高齢者住宅版_認証済み = True Then
            l.Add(New cサイドボタン_定義("外出外泊管理", "外出外泊管理", "外出外泊管理", "外出外泊管理", en.タブボタン_番号.日常業務, en.タブシート_番号.フロント業務_外出外泊管理, 0, 255,
                        en.タブボタン_番号.TOP画面, en.タブシート_番号.TOP, 0, en.タブボタン_番号.TOP画面, en.タブシート_番号.TOP, 0))
        End If
        If m認証.Is記録パッケージ版 = False Then
            l.Add(New cサイドボタン_定義("月間実績：月間形式設定【月間形式】", "月間実績：月間形式設定", "月間形式", "実績管理の月間形式設定", en.タブボタン_番号.実績管理, en.タブシート_番号.実績管理_月間個人実績, 1, 255,
                                    en.タブボタン_番号.TOP画面, en.タブシート_番号.TOP, 0, en.タブボタン_番号.TOP画面, en.タブシート_番号.TOP, 0))
            l.Add(New cサイドボタン_定義("月間実績：提供票形式設定【提供票形式】", "月間実績：提供票形式設定", "提供票形式", "実績管理の提供票形式設定", en.タブボタン_番号.実績管理, en.タブシート_番号.実績管理_月間個人実績, 2, 255,
                            en.タブボタン_番号.TOP画面, en.タブシート_番号.TOP, 0, en.タブボタン_番号.TOP画面, en.タブシート_番号.TOP, 0))
            l.Add(New cサイドボタン_定義("月間実績：カレンダー表示【カレンダ表示】", "月間実績：カレンダー表示", "カレンダ表示", "実績管理のカレンダー表示", en.タブボタン_番号.実績管理, en.タブシート_番号.実績管理_月間個人実績, 3, 255,
                            en.タブボタン_番号.TOP画面, en.タブシート_番号.TOP, 0, en.タブボタン_番号.TOP画面, en.タブシート_番号.TOP, 0))
            l.Add(New cサイドボタン_定義("一覧表示", "月間実績：一覧表示", "一覧表示", "実績管理の一覧表示", en.タブボタン_番号.実績管理, en.タブシート_番号.実績管理_一覧, 0, 255,
                        en.タブボタン_番号.TOP画面, en.タブシート_番号.TOP, 0, en.タブボタン_番号.TOP画面, en.タブシート_番号.TOP, 0))
            l.Add(New cサイドボタン_定義("推移グラフ：利用者別推移【利用者グラフ】", "推移グラフ：利用者別推移", "利用者グラフ", "利用者別推移グラフ", en.タブボタン_番号.実績管理, en.タブシート_番号.実績管理_推移グラフ, 0, 255,
                en.タブボタン_番号.TOP画面, en.タブシート_番号.TOP, 0, en.タブボタン_番号.TOP画面, en.タブシート_番号.TOP, 0))
            l.Add(New cサイドボタン_定義("推移グラフ：事業者別推移【事業者グラフ】", "推移グラフ：事業者別推移", "事業者グラフ", "事業者別推移グラフ", en.タブボタン_番号.実績管理, en.タブシート_番号.実績管理_推移グラフ, 1, 255,
                en.タブボタン_番号.TOP画面, en.タブシート_番号.TOP, 0, en.タブボタン_番号.TOP画面, en.タブシート_番号.TOP, 0))
            l.Add(New cサイドボタン_定義("加減算設定", "月間実績：加減算設定", "加減算設定", "加減算設定", en.タブボタン_番号.実績管理, en.タブシート_番号.実績管理_加算と表示, 0, 255,
                    en.タブボタン_番号.TOP画面, en.タブシート_番号.TOP, 0, en.タブボタン_番号.TOP画面, en.タブシート_番号.TOP, 0))
            ' The ADL entry uses a narrower login-user check than the 通所日付別 entry above.
            If li.Is通所系サービスを含むログインユーザ_15と78のみ(True) Then
                l.Add(New cサイドボタン_定義("ＡＤＬ値一覧", "月間実績：ＡＤＬ値一覧", "ADL値一覧", "ＡＤＬ値一覧", en.タブボタン_番号.実績管理, en.タブシート_番号.実績管理_ADL値一覧, 0, 255,
                   en.タブボタン_番号.TOP画面, en.タブシート_番号.TOP, 0, en.タブボタン_番号.TOP画面, en.タブシート_番号.TOP, 0))
            End If
            If Not fc_.Is居宅介護支援のみ Then
                l.Add(New cサイドボタン_定義("付帯サービス", "付帯サービス", "付帯サービス", "付帯サービス", en.タブボタン_番号.実績管理, en.タブシート_番号.実績管理_付帯サービス, 0, 255,
                   en.タブボタン_番号.TOP画面, en.タブシート_番号.TOP, 0, en.タブボタン_番号.TOP画面, en.タブシート_番号.TOP, 0))

                '#### Assign_Pro 実績配信 ####
                If K_管理情報Provider.IsアサインProベータ() Then
                    l.Add(New cサイドボタン_定義("アサインPro実績", "アサインPro実績", "アサイン実績", "アサインPro実績", en.タブボタン_番号.実績管理, en.タブシート_番号.実績管理_アサインPro実績, 0, 255,
                       en.タブボタン_番号.TOP画面, en.タブシート_番号.TOP, 0, en.タブボタン_番号.TOP画面, en.タブシート_番号.TOP, 0))
                End If
            End If

            ' The 居住サービス entry is fixed by the mode at build time. In 居住 mode it has a fixed
            ' caption and tab 利用管理; otherwise its texts come from xConst.Get居住サービス_名称 and its tab
            ' is 実績管理. Both variants carry the tag 居住利用, so a saved setting matches either one.
            If fc.Is居住モード Then
                l.Add(New cサイドボタン_定義("居住サービス", "居住利用", "居住サービス", "利用管理の居住利用", en.タブボタン_番号.利用管理, en.タブシート_番号.利用管理_居住利用, 0, 255,
                   en.タブボタン_番号.実績管理, en.タブシート_番号.利用管理_居住利用, 0, en.タブボタン_番号.TOP画面, en.タブシート_番号.TOP, 0))
            Else
                l.Add(New cサイドボタン_定義(xConst.Get居住サービス_名称(), "居住利用", xConst.Get居住サービス_名称(), xConst.Get居住サービス_名称(), en.タブボタン_番号.実績管理, en.タブシート_番号.利用管理_居住利用, 0, 255,
                   en.タブボタン_番号.TOP画面, en.タブシート_番号.TOP, 0, en.タブボタン_番号.利用管理, en.タブシート_番号.利用管理_居住利用, 0))
            End If
        End If

        l.Add(New cサイドボタン_定義("職員情報【職員】", "職員情報", "職員", "登録情報の職員情報", en.タブボタン_番号.各種登録情報, en.タブシート_番号.各種登録情報_職員, 0, 255,
                        en.タブボタン_番号.TOP画面, en.タブシート_番号.TOP, 0, en.タブボタン_番号.TOP画面, en.タブシート_番号.TOP, 0))
        l.Add(New cサイドボタン_定義("保険者情報【保険者】", "保険者情報", "保険者", "登録情報の保険者情報", en.タブボタン_番号.各種登録情報, en.タブシート_番号.各種登録情報_保険者, 0, 255,
                        en.タブボタン_番号.TOP画面, en.タブシート_番号.TOP, 0, en.タブボタン_番号.TOP画面, en.タブシート_番号.TOP, 0))
        l.Add(New cサイドボタン_定義("事業所情報【事業所】", "事業所情報", "事業所", "登録情報の事業所情報", en.タブボタン_番号.各種登録情報, en.タブシート_番号.各種登録情報_サービス事業所, 0, 255,
                        en.タブボタン_番号.TOP画面, en.タブシート_番号.TOP, 0, en.タブボタン_番号.TOP画面, en.タブシート_番号.TOP, 0))
        l.Add(New cサイドボタン_定義("保険外情報【保険外】", "保険外情報", "保険外", "登録情報の保険外情報", en.タブボタン_番号.各種登録情報, en.タブシート_番号.各種登録情報_保険外サービス, 0, 255,
                        en.タブボタン_番号.TOP画面, en.タブシート_番号.TOP, 0, en.タブボタン_番号.TOP画面, en.タブシート_番号.TOP, 0))

        ' This must stay the last entry, because both click handlers skip index Count - 1; a
        ' button set to なし therefore neither checks nor navigates when clicked.
        l.Add(New cサイドボタン_定義("なし(右クリックから設定可能)", "なし(右クリックから設定可能)", "", "なし(右クリックから設定可能)", en.タブボタン_番号.TOP画面, en.タブシート_番号.TOP, 0, 255,
                                    en.タブボタン_番号.TOP画面, en.タブシート_番号.TOP, 0, en.タブボタン_番号.TOP画面, en.タブシート_番号.TOP, 0))
        Return l
    End Function

    ''' <summary>
    ''' Finds the button the menu was opened on among indices 1 onward. For the six assignable
    ''' buttons i is 2 to 7, the index used for both Setサイドボタン and the settings setter. The dialog
    ''' gets a freshly built definition list rather than the cached one and starts with the button's
    ''' current tag. Only OK applies and saves the choice; any other result leaves the button and
    ''' the settings unchanged.
    ''' </summary>
    Private Sub サイドボタン_右クリックによる設定ダイアログ表示(sender As Object, e As EventArgs)
        For i As Integer = 1 To mサイドボタンリスト.Count - 1
            Dim w As MyPictureサイドボタン = mサイドボタンリスト(i)
            If w.Equals(m右クリックされたサイドボタン) Then
                'ダイアログ表示
                Dim rst As DialogResult = DialogResult.OK
                Dim w_r As String = ""
                Dim dlg As New dlgサイドボタンの設定(makeListサイドボタン定義())
                dlg.定義済み_機能 = w._MyTag
                rst = dlg.ShowDialog(Run.メインフレームForm)
                w_r = dlg.定義済み_機能
                If rst = DialogResult.OK Then
                    Setサイドボタン(i, w_r) '1～etc 選択リスト以外のセット
                    ' The setting is written even when no cached definition matched and Setサイドボタン
                    ' left the button unchanged.
                    mSetSideBarSubList(i).Invoke(w_r) '設定に保存
                End If
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Restores each assignable button from its saved setting at creation time, falling back to the
    ''' default tag for that index when the setting is empty.
    ''' </summary>
    Private Sub showCaptionSideBar()
        For i As Integer = 2 To mサイドボタンリスト.Count - 1
            Dim w As String = mGetSideBarSubList(i).Invoke()
            If "" = w Then
                ' The 月間予定 and 月間実績 definitions are not built in the record-package edition, so
                ' their defaults are replaced with 経過記録 and 業務日誌, which are always built. The
                ' replacement stays in place for later calls.
                If m認証.Is記録パッケージ版 Then
                    mSideBarDefaultTagList = {
                        "",
                        "",
                        "基本情報",
                        "経過記録",
                        "業務日誌",
                        "事業所情報",
                        "なし(右クリックから設定可能)",
                        "なし(右クリックから設定可能)"
                        }
                End If
                w = mSideBarDefaultTagList(i)
            End If
            ' Only the text before the first comma is used as the tag, so a saved "A,B" gives "A";
            ' a value with no comma is used as it is.
            If InStr(w, ",") > 0 Then
                w = Mid(w, 1, InStr(w, ",") - 1)
            End If
            ' Rewrites 簡易版アセスメント to 標準アセスメント, since the definition list builds no entry with the
            ' former string.
            If w = "簡易版アセスメント" Then
                w = "標準アセスメント"
            End If
            ' Within this module, this is the first read of the cached definition list, because
            ' Setサイドボタン exits before reading it while no buttons exist.
            Setサイドボタン(i, w)
        Next
    End Sub

End Module
