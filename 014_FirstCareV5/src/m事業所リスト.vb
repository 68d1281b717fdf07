''' <summary>
''' Keeps the service-provider picker window: it filters cached provider data into a kana-grouped,
''' ordered array, fills and owner-draws the list from it, and passes clicks on to whatever screen
''' object is held in クライアントClass. Filter state lives in module-level options (service type, kana
''' row, validity, outsourcing flag), which make事業所リスト reads to rebuild JigyosyoList. Renew事業所リスト
''' then copies that array into the on-screen list, and Disp行情報 draws each row by indexing the same
''' array, so both must stay in step. Clicks pass through MyClicking (validation and cancel) before
''' MyClick (selection), and cache changes come back in through キャッシュ自動更新.
''' </summary>
Module m事業所リスト

    ''' <summary>
    ''' Set when the pseudo service type 9999 is chosen; the type filter then becomes "46" and only
    ''' providers marked as outsourcing targets are kept.
    ''' </summary>
    Public Is包括支援_委託先事業所指定 As Boolean

    ''' <summary>
    ''' ID of the "(全サービス)" combo entry, and also the key in 優先JigyosyoList whose first entry
    ''' make事業所リスト and Renew事業所リスト treat as the user's own provider.
    ''' </summary>
    Public m全サービス種類指定時のID As String = "-1"

    '事業所リスト情報
    Public JigyosyoListOptionBunrui As String

    ''' <summary>
    ''' Backing array of the visible list, in display order: optional priority providers, then kana
    ''' header rows whose key starts with a tab, then providers; entries may be Nothing and are
    ''' skipped by every reader.
    ''' </summary>
    Public JigyosyoList() As cCashJigyosyo
    ''' <summary>
    ''' Providers passing the validity and service filters, counted before the kana-row filter, so
    ''' the footer total does not change when a single row is shown.
    ''' </summary>
    Public JigyosyoList全事業所数 As Integer
    ''' <summary>
    ''' Last accepted service-type combo item, restored when the client screen cancels a change.
    ''' </summary>
    Private m選択済_サービス種類_絞り込み条件データ As FCLib.cComboData
    Private m選択済_分類_絞り込み条件データ As FCLib.cComboData
    '画面表示情報
    Dim YOMI_KANA As String = "　あかさたなはまやらわ"
    ''' <summary>
    ''' 1 shows every kana row with headers; a value n above 1 keeps only row n-1 (3 keeps the か
    ''' row).
    ''' </summary>
    Public JigyosyoListOptionYomi As Integer = 1
    ''' <summary>
    ''' Starts at -1 so the first comparison in isNeedRenew always reports a change.
    ''' </summary>
    Private oldJigyosyoListOptionYomi As Integer = -1
    Public JigyosyoListOptionNengetu As Date = Nothing
    Private oldJigyosyoListOptionNengetu As Date = Nothing
    Public JigyosyoListOptionYuko As Boolean = True
    Private oldJigyosyoListOptionYuko As Boolean = True
    Public JigyosyoListOptionSyurui As String = ""
    Private oldJigyosyoListOptionSyurui As String = ""
    Public JigyosyoListOptionFukidasiSyurui As String = ""
    Private oldJigyosyoListOptionFukidasiSyurui As String = ""

    Public Click事業所_内部キー As String


    ''' <summary>
    ''' Priority providers per service-type key; they are drawn with a light blue background and
    ''' copied to the top of the list ahead of the normal kana order.
    ''' </summary>
    Public 優先JigyosyoList As New _SS(Of List(Of cCashJigyosyo))(True)

    Public Is事業所リストRefresh中 As Boolean = False

    ''' <summary>
    ''' Key of the last accepted click; Disp行情報 draws that row as pressed until Renew事業所リスト moves it
    ''' into Selected事業所Key.
    ''' </summary>
    Private mClick直前の事業所Key As String
    ''' <summary>
    ''' Holds the target key only while the client's Clicking callback runs, so the client can read
    ''' it through GetClickingされようとしている事業所Key値.
    ''' </summary>
    Private mClickingされようとしている事業所Key As String

    ''' <summary>
    ''' Guards 事業所リストForm_MyClick against being re-entered while the client's Click callback is
    ''' still running.
    ''' </summary>
    Private mIs再帰呼び出し回避 As Boolean = False

    ''' <summary>
    ''' Creates the form the first time only, registering its handlers and adding it and its Show
    ''' delegate to the shared lists of list windows; the combo is filled on every call, but
    ''' makeサービス種類コンボ leaves it alone once an item is selected.
    ''' </summary>
    Public Sub 事業所リスト_Init(cmbサービス種類 As ComboBox)

        If 事業所リストForm Is Nothing Then
            事業所リストForm = New f事業所リスト
            事業所リストForm.Icon = fc_.iアイコン関係.Getアイコン
            事業所リストForm.Tag = en.XXリスト表示.事業所情報リスト.ToString

            AddHandlerSub_事業所リストForm()

            XXリストForm_リスト.Add(事業所リストForm)
            XXリストForm_Show_リスト.Add(New ShowXXリスト(AddressOf Show事業所リスト))

        End If

        cmbサービス種類 = 事業所リストForm.cmbサービス種類
        makeサービス種類コンボ(cmbサービス種類)

    End Sub
    ''' <summary>
    ''' Leaves an already selected combo untouched so a user's choice survives later calls;
    ''' otherwise rebuilds the fixed service-type entries and selects "(全サービス)".
    ''' </summary>
    Private Sub makeサービス種類コンボ(combo As ComboBox, Optional ByVal is支援事業所のみ As Boolean = False)
        If TypeOf (combo.SelectedItem) Is FCLib.cComboData Then Exit Sub  '空だったコンボを埋めないと初期表示されない場合どっから来たかわからんのでリロードは無理

        combo.Items.Clear()
        combo.Items.Add(New FCLib.cComboData("(全サービス)", m全サービス種類指定時のID))
        ' The pseudo ID 9999 appears only in the 包括支援 edition and is turned into the outsourcing
        ' filter by the combo handler.
        If m認証.Is包括支援版 Then combo.Items.Add(New FCLib.cComboData("委託先居介支", 9999))
        combo.Items.Add(New FCLib.cComboData("居宅介護支援", 43))
        combo.Items.Add(New FCLib.cComboData("訪問介護", 11))
        combo.Items.Add(New FCLib.cComboData("訪問入浴", 12))
        combo.Items.Add(New FCLib.cComboData("訪問看護", 13))
        combo.Items.Add(New FCLib.cComboData("訪問リハビリ", 14))
        combo.Items.Add(New FCLib.cComboData("通所介護", 15))
        combo.Items.Add(New FCLib.cComboData("通所リハビリ", 16))
        combo.Items.Add(New FCLib.cComboData("福祉用具貸与", 17))
        combo.Items.Add(New FCLib.cComboData("認知症対応型通所介護", 72))
        combo.Items.Add(New FCLib.cComboData("短期入所生活", 21))
        combo.Items.Add(New FCLib.cComboData("短期入所(老健)", 22))
        combo.Items.Add(New FCLib.cComboData("短期入所(医療)", 23))
        combo.Items.Add(New FCLib.cComboData("GH短期利用", 38))
        combo.Items.Add(New FCLib.cComboData("特定短期利用", 27))
        combo.Items.Add(New FCLib.cComboData("地域特定短期利用", 28))
        combo.Items.Add(New FCLib.cComboData("居宅療養管理指導", 31))

        combo.Items.Add(New FCLib.cComboData("夜間対応型訪問介護", 71))
        combo.Items.Add(New FCLib.cComboData("定期巡回・随時対応型訪問介護看護", 76))
        combo.Items.Add(New FCLib.cComboData("小規模多機能型居宅介護", 73))
        combo.Items.Add(New FCLib.cComboData("看護小規模多機能", 77))

        combo.Items.Add(New FCLib.cComboData("地域密着型通所介護", 78))

        combo.SelectedIndex = 0

    End Sub
    ''' <summary>
    ''' Selects the 居宅介護支援 entry only when it sits at index 1; in the 包括支援 edition index 1 holds the
    ''' 9999 entry, so nothing changes there.
    ''' </summary>
    Public Sub Select事業所リスト_居宅支援事業所のみ()

        With 事業所リストForm

            If .cmbサービス種類.Items.Count > 1 Then
                If "43" = DirectCast(.cmbサービス種類.Items(1), FCLib.cComboData).内部キー Then
                    .cmbサービス種類.SelectedIndex = 1
                End If
            End If

        End With

    End Sub
    ''' <summary>
    ''' Controls are hidden before the form's visibility changes and shown again afterwards; the
    ''' service combo's visibility must be set before the combo handler is called, because that
    ''' handler exits while the combo is hidden.
    ''' </summary>
    Public Sub Show事業所リスト(isVisible As Boolean)

        If 事業所リストForm Is Nothing Then 事業所リスト_Init(Nothing)

        With 事業所リストForm

            .MyBtnLeft.Visible = False
            .MyBtnRight.Visible = False

            .chk無効.Visible = False
            .cmbサービス種類.Visible = False
            .lbl見出し.Visible = False

            .Visible = isVisible

            If isVisible = False Then
                .TopMost = False
            Else
                .Icon = fc_.iアイコン関係.Getアイコン

                ' First display only: the client area is fixed at 240x631 and the window is placed
                ' at the right edge of the main frame, clamped to the screen. With main Left 0,
                ' Width 1000, border 4, list width 256 and a work area 1280 wide: Min(1260, 1280)
                ' - 256 = 1004.
                If Is事業所リスト座標初期化済み = False Then
                    Is事業所リスト座標初期化済み = True
                    .ClientSize = New Size(240, 631)

                    Dim 表示位置 As New Point()
                    With メインフレームForm

                        表示位置.X = Math.Min(.Left + .Width + SystemInformation.FrameBorderSize.Width + 事業所リストForm.Width, My.Computer.Screen.WorkingArea.Left + My.Computer.Screen.WorkingArea.Width) - 事業所リストForm.Width
                        表示位置.Y = (.Top + 70) - My.Computer.Screen.WorkingArea.Top

                    End With
                    .Location = 表示位置

                End If
            End If

            .chk無効.Visible = True

            With .cmbサービス種類
                ' AndAlso binds tighter than OrElse, so the combo is hidden on the plan tab, on
                ' the actuals tab except its trend graph, and on the listed daily-schedule and
                ' registration sheets.
                .Visible = If(MajorNo = en.タブボタン_番号.予定管理 OrElse MajorNo = en.タブボタン_番号.実績管理 AndAlso MinorNo <> en.タブシート_番号.実績管理_推移グラフ OrElse MinorNo = en.タブシート_番号.日常業務_デイスケジュール OrElse MinorNo = en.タブシート_番号.日常業務_提供_デイスケジュール OrElse MinorNo = en.タブシート_番号.各種登録情報_保険外サービス OrElse MinorNo = en.タブシート_番号.各種登録情報_旧保険外サービス OrElse MinorNo = en.タブシート_番号.各種登録情報_その他情報, False, True)
            End With

            ' On the trend graph the combo is still visible at this point, so the direct handler
            ' call applies the 居宅介護支援 filter; only then is the combo hidden.
            If FCLib.fc.Isサービス提供モード AndAlso MinorNo = en.タブシート_番号.実績管理_推移グラフ AndAlso PageNo = 1 Then
                Select事業所リスト_居宅支援事業所のみ()
                'サービス種類のイベントは呼ばれないので
                Call 事業所リストForm_cmbサービス種類_Click(.cmbサービス種類, New System.EventArgs)
                .cmbサービス種類.Visible = False

            ElseIf MinorNo = en.タブシート_番号.各種登録情報_その他情報 Then

            Else
                ' Other tabs reset the filter to all services; the handler call does nothing where
                ' the combo was hidden above.
                .cmbサービス種類.SelectedIndex = 0
                Call 事業所リストForm_cmbサービス種類_Click(.cmbサービス種類, New System.EventArgs)

            End If

            ' Non-insurance service sheets show the same window under a different title.
            .Text = IIf(MajorNo = en.タブボタン_番号.各種登録情報 AndAlso (MinorNo = en.タブシート_番号.各種登録情報_保険外サービス OrElse MinorNo = en.タブシート_番号.各種登録情報_旧保険外サービス), "保険外提供者リスト", "事業所リスト")

            ' The heading label follows the combo so a hidden filter leaves no orphan caption.
            .lbl見出し.Visible = .cmbサービス種類.Visible

        End With


    End Sub
    ''' <summary>
    ''' Owner-draw callback for one list row; Index is used directly into JigyosyoList, so item
    ''' positions must match the array, which Renew事業所リスト keeps by adding items in array order and
    ''' skipping only Nothing entries.
    ''' </summary>
    Public Sub Disp行情報(
            ByVal sender As MyButton,
            ByVal Index As Integer,
            ByVal g As Graphics,
            ByVal Status As FCLib.en.ボタン_表示状態,
            ByRef cd As FCLib.cComboData,
            ByRef isNoDisp As Boolean)

        isNoDisp = True
        sender._Myツールチップ = ""

        Dim obj As cCashJigyosyo

        With cd


            ' Header rows carry a tab-prefixed key such as tab+"か行 3件"; the label is cut after the
            ' first space and the count after it is drawn at x=60. The その他 row has an empty kana,
            ' so its key starts with "行" and is relabelled here.
            If vbTab = Mid(cd.内部キー, 1, 1) Then
                isNoDisp = True

                Dim 行文字 = Mid(.内部キー, 2)
                If "行" = Mid(行文字, 1, 1) Then
                    行文字 = "その他" & Mid(行文字, 2)
                End If
                Dim appendum As String = ""
                If InStr(行文字, " ") > 0 Then
                    appendum = Mid(行文字, InStr(行文字, " "))
                    行文字 = Mid(行文字, 1, InStr(行文字, " "))
                End If

                FCLib.fc.gグラフィック関係.draw四角形_グラデーション(g, 0, 0, sender.Width, sender.Height - 1, Color.FromArgb(212, 216, 220), Color.FromArgb(228, 230, 233))
                FCLib.fc.gグラフィック関係.draw直線(g, 0, sender.Height - 1, sender.Width, sender.Height - 1, Color.FromArgb(0, 153, 255), 1)

                FCLib.fc.gグラフィック関係.draw文字列(g, 10, 2, 行文字, Color.Black, "ＭＳ ゴシック", 9, True)
                FCLib.fc.gグラフィック関係.draw文字列(g, 60, 2, appendum, Color.Black, "ＭＳ ゴシック", 9, False)

                Exit Sub
            End If

            Dim 背景色 As Color = Color.FromArgb(247, 250, 254)
            Dim fontColor As Color = Color.Black
            Dim i As Integer

            ' On the plan and actuals tabs the balloon's service type picks the name variant and
            ' the priority list, not the combo filter.
            Dim サービス種類 = JigyosyoListOptionSyurui
            If MajorNo = en.タブボタン_番号.予定管理 OrElse MajorNo = en.タブボタン_番号.実績管理 Then
                サービス種類 = JigyosyoListOptionFukidasiSyurui
            End If

            ' A provider listed among the priorities for the current type gets a light blue
            ' background, unless a hover or pressed state overrides it below.
            If サービス種類 <> "" Then
                If 優先JigyosyoList(サービス種類) Is Nothing = False Then
                    For Each 事業所_優先 In 優先JigyosyoList(サービス種類)
                        If 事業所_優先.PK_サービス事業者 = cd.内部キー Then
                            背景色 = Color.FromArgb(197, 230, 252)
                            Exit For
                        End If
                    Next
                End If
            End If


            obj = JigyosyoList(Index + 0)

            Dim status2 As FCLib.en.ボタン_表示状態 = Status

            ' The row last accepted by MyClicking is drawn pressed even when the control reports
            ' another state, so the choice stays visible until the next renew.
            If mClick直前の事業所Key = cd.内部キー Then
                status2 = FCLib.en.ボタン_表示状態._押されている
            End If
            Select Case status2
                Case FCLib.en.ボタン_表示状態._通常

                Case FCLib.en.ボタン_表示状態._押されている
                    背景色 = Color.FromArgb(192, 192, 192)
                    fontColor = Color.White
                    If Trim(cd.表示テキスト情報(0).表示テキスト) = "わわ" Then
                        cd = cd
                    End If

                Case FCLib.en.ボタン_表示状態._マウスホバー
                    背景色 = Color.FromArgb(225, 241, 253)
            End Select

            FCLib.fc.gグラフィック関係.draw四角形_塗りつぶし(g, 0, 0, sender.Width, sender.Height, 背景色, 背景色, 1)

            Dim yy As Integer = 2
            Dim col As Color = Color.Black


            col = Color.Black

            ' Rows failing 事業所プロパティ_一致確認 are drawn in light grey but remain clickable.
            If 事業所プロパティ_一致確認(obj) = False Then
                col = Color.FromArgb(200, 200, 200)
            End If

            sender._Myツールチップ = edit事業所情報ツールチップ(obj)

            ' The line shows the provider number and the name variant for the active service type,
            ' cut to 36 characters.
            Dim s1 As String = obj.事業所番号 & " " & obj.GetKobetuMeisyo(サービス種類)
            s1 = Mid(s1, 1, 36)

            FCLib.fc.gグラフィック関係.draw文字列(g, 2, yy, s1, col, "ＭＳ ゴシック", 9, False)

            i = 0

            Dim s2 As String = ""

            fontColor = Color.Black
            If Status <> FCLib.en.ボタン_表示状態._押されている Then fontColor = Run.Get背景色と枠色(MajorNo)
            FCLib.fc.gグラフィック関係.draw文字列(g, i, yy, s2, fontColor, "ＭＳ ゴシック", 9, False)
        End With

    End Sub

    ''' <summary>
    ''' Builds the hover text: an own/other marker, the name with the first line of the remarks (up
    ''' to 8 characters) in brackets, and the region class from its third character on, all turned
    ''' into full-width characters.
    ''' </summary>
    Private Function edit事業所情報ツールチップ(i事業所情報キャッシュ_データ As cCashJigyosyo, Optional iサービス種類 As String = "") As String

        Dim sBiko As String

        Dim s As String = ""
        Dim 自社表記 As Boolean

        自社表記 = mCashManager.mJisyaJoho.Is自社_サービス提供事業所( _
                        iサービス種類)
        ' With no service type given, the own-company marker falls back to whether the provider
        ' key itself belongs to the own company.
        If "" = iサービス種類 Then
            If mCashManager.mJisyaJoho.Is指定FK_事業所は自社か( _
                        i事業所情報キャッシュ_データ.PK_サービス事業者) Then
                自社表記 = True
            End If

        End If


        s &= IIf(自社表記, "【自社】", "(他社)") & "事業所名："

        sBiko = i事業所情報キャッシュ_データ.備考
        ' Decodes the stored remarks and keeps only the text before the first line break.
        sBiko = FCLib.fc.s文字関係.Mid_指定文字直前まで(FCLib.fc.s文字関係.DecodeChar(sBiko, True), vbCrLf)
        s &= i事業所情報キャッシュ_データ.GetKobetuMeisyo(iサービス種類) & _
             IIf("" <> sBiko, " (" & Mid(sBiko, 1, 8) & ")", "　")

        ' An empty region class prints "<未設定>" so that missing setup stays visible in the tooltip.
        s &= vbCrLf & " 地域区分(単価)：" & IIf("" = i事業所情報キャッシュ_データ.地域区分, "<未設定>", Mid(i事業所情報キャッシュ_データ.地域区分, 3)) & " "

        Return StrConv(s, VbStrConv.Wide, 0)

    End Function


    ''' <summary>
    ''' Must run once per form instance; a second call would attach every handler again and fire
    ''' each event twice.
    ''' </summary>
    Public Sub AddHandlerSub_事業所リストForm()
        AddHandler 事業所リストForm.MyNameList1._MyClicking, AddressOf 事業所リストForm_MyClicking
        AddHandler 事業所リストForm.MyNameList1._MyClick, AddressOf 事業所リストForm_MyClick
        AddHandler 事業所リストForm.MyNameList1._MySelectYomi, AddressOf 事業所リストForm_MySelectYomi

        AddHandler 事業所リストForm.chk無効.Click, AddressOf 事業所リストForm_無効_Click
        AddHandler 事業所リストForm.cmbサービス種類.SelectedIndexChanged, AddressOf 事業所リストForm_cmbサービス種類_Click
    End Sub

    Public Function GetClickingされようとしている事業所Key値() As String
        Return mClickingされようとしている事業所Key
    End Function
    Public Function GetClick直前の事業所Key値() As String
        Return mClick直前の事業所Key
    End Function

    Private Sub 事業所リストForm_MyClicking(ByVal sender As MyButton, ByRef isCancel As Boolean, ByRef obj As FCLib.cComboData, ByRef クリック直前のObj As FCLib.cComboData, ByRef クリックされようとしているObj As FCLib.cComboData)
        If クライアントClass Is Nothing Then
            Exit Sub
        End If

        '50は2バイト文字かもしれません
        If FCLib.fc.s文字関係.Is数値(Mid(クリックされようとしているObj.内部キー, 1, 2), True, True) = False Then
            ' Header rows start with a tab, so their keys fail the two-digit numeric test and
            ' clicks on them are cancelled here.
            isCancel = True
            Exit Sub
        End If

        ' Only balloon screens check that the provider offers the schedule's service type (its
        ' first two characters) and has complete settings.
        If TypeOf (クライアントClass) Is c吹き出し_画面_共通 Then
            Dim サービス種類 = Mid(DirectCast(クライアントClass, c吹き出し_画面_共通).スケジュール_請求_基本().サービス種類, 1, 2)

            Dim 事業所 = mCashManager.Get_サービス事業所情報_PK_Key(クリックされようとしているObj.内部キー)
            ' Holding Shift after the message lets the user choose a provider that does not offer
            ' the service anyway.
            If 事業所.TantoService(サービス種類) = False Then
                Dim サービス名 = c請求_基本.Getサービス種類名称(サービス種類, en.Getサービス種類名称_オプション.番号つき, False)

                Dim msg As String = String.Format("選択した事業所は、「{0}」向けサービスを提供しておりません。", サービス名) &
                    vbCrLf & "提供事業所として選択するには、事業所情報でサービスを追加して下さい。"
                MsgBox(msg)

                If My.Computer.Keyboard.ShiftKeyDown = False Then
                    isCancel = True
                    Exit Sub
                End If
            End If

            ' Indexing the provider by service type gives the list of unset items; any entries
            ' produce a message with the tooltip summary and one bullet per item, which Shift can
            ' again override.
            Dim error項目 = 事業所(サービス種類)

            If 0 < error項目.Count Then

                Dim msg As String

                msg = "事業所情報に未設定項目が見つかったので、設定してください。" _
                    & vbCrLf & FCLib.fc.s文字関係.RepeatString(70, "-") _
                    & vbCrLf & edit事業所情報ツールチップ(事業所, サービス種類) _
                    & vbCrLf

                For Each s In error項目
                    If "" <> msg Then msg &= vbCrLf
                    msg &= "  ・" & s

                Next

                MsgBox(msg)
                If My.Computer.Keyboard.ShiftKeyDown = False Then
                    isCancel = True
                    Exit Sub
                End If
            End If
        End If


        Dim Lastkey As String = ""
        If Not クリック直前のObj Is Nothing Then
            Lastkey = クリック直前のObj.内部キー
        End If

        ' The target key is published only for the duration of the client's Clicking callback and
        ' cleared afterwards, so readers see it only inside that call.
        mClickingされようとしている事業所Key = クリックされようとしているObj.内部キー
        クライアントClass.カテゴリ別共通リスト_Clicking(isCancel)
        mClickingされようとしている事業所Key = ""

        ' Only an accepted click becomes the pressed-looking row.
        If isCancel = False AndAlso Not クリックされようとしているObj Is Nothing Then
            mClick直前の事業所Key = クリックされようとしているObj.内部キー
        End If
    End Sub

    Private Sub 事業所リストForm_MyClick(ByVal Index As Integer, ByRef obj As FCLib.cComboData)
        If クライアントClass Is Nothing Then
            Exit Sub
        End If

        ' Set and cleared around the client call; a nested click arriving meanwhile, such as from
        ' a form close, is ignored.
        If mIs再帰呼び出し回避 Then
            'DoUnloadFormからのCloseから呼ばれる時もこっちの
            Exit Sub
        End If
        mIs再帰呼び出し回避 = True

        ' Clicking the already selected provider does not notify the client again.
        If Selected事業所Key <> obj.内部キー Then
            mClickingされようとしている事業所Key = ""
            Selected事業所Key = obj.内部キー
            クライアントClass.カテゴリ別共通リスト_Click(obj.内部キー)
        End If

        mIs再帰呼び出し回避 = False

    End Sub

    Private Sub 事業所リストForm_MySelectYomi(ByVal Index As Integer)
        ' A kana tab click changes the row filter and forces a full rebuild.
        JigyosyoListOptionYomi = Index
        Renew事業所リスト(True)
    End Sub
    ''' <summary>
    ''' Runs on SelectedIndexChanged and is also called directly by Show事業所リスト; it does nothing
    ''' while the combo is hidden or empty.
    ''' </summary>
    Private Sub 事業所リストForm_cmbサービス種類_Click(sender As Object, e As System.EventArgs)
        Dim cmb As ComboBox = DirectCast(sender, ComboBox)

        If cmb.Visible = False Or cmb.SelectedIndex < 0 Then Exit Sub
        If クライアントClass Is Nothing Then
            Exit Sub
        End If


        ' The client may refuse the change (for example with unsaved edits); the previous item is
        ' then put back.
        Dim isCancel As Boolean = False
        クライアントClass.カテゴリ別共通リスト_Clicking(isCancel)

        If isCancel Then
            cmb.SelectedItem = m選択済_サービス種類_絞り込み条件データ
            Exit Sub
        End If


        m選択済_サービス種類_絞り込み条件データ = DirectCast(cmb.SelectedItem, FCLib.cComboData)

        Dim s As String = Mid(m選択済_サービス種類_絞り込み条件データ.内部キー, 1, 4)
        ' Continues when the four-character key differs from the current filter or the outsourcing
        ' mode is on; picking the same ordinary type again exits. Picking 9999 twice still
        ' rebuilds, since the stored filter is then "46".
        If s <> JigyosyoListOptionSyurui OrElse
            Is包括支援_委託先事業所指定 AndAlso "9999" <> Mid(JigyosyoListOptionSyurui, 1, 4) Then
        ElseIf Is包括支援_委託先事業所指定 OrElse "9999" <> Mid(JigyosyoListOptionSyurui, 1, 4) Then
            Exit Sub
        End If

        JigyosyoListOptionSyurui = s

        ' 9999 is converted into filter "46" plus the outsourcing flag, which make事業所リスト applies
        ' as an extra filter.
        If "9999" = Mid(JigyosyoListOptionSyurui, 1, 4) Then
            Is包括支援_委託先事業所指定 = True
            JigyosyoListOptionSyurui = "46"
        Else
            Is包括支援_委託先事業所指定 = False
        End If

        Renew事業所リスト(True)

    End Sub
    Private Sub 事業所リストForm_無効_Click(sender As Object, e As System.EventArgs)
        Dim chk = DirectCast(sender, CheckBox)
        If chk.Visible = False Then Exit Sub

        Dim flag As Boolean
        ' A checked box means invalid providers are shown, so the validity option is its inverse;
        ' an unchanged value skips the rebuild.
        flag = Not chk.Checked

        If flag = JigyosyoListOptionYuko Then Exit Sub

        JigyosyoListOptionYuko = flag

        Renew事業所リスト(True)

    End Sub

    Public Sub SelectJigyosyoList(ByVal FK_事業所 As String)

        ' Linear search by key over the displayed items; no match clears the whole selection
        ' state.
        For i = 0 To 事業所リストForm.MyNameList1.MySelectList1.List.Count - 1
            Dim [cObj] = 事業所リストForm.MyNameList1.MySelectList1.List(i)

            If [cObj].内部キー = FK_事業所 Then
                事業所リストForm.MyNameList1.MySelectList1.ListIndex = i
                Selected事業所Key = FK_事業所
                Exit Sub
            End If
        Next
        Call UnSelectJigyosyoList()

    End Sub
    Public Sub UnSelectJigyosyoList()

        If 事業所リストForm Is Nothing Then Exit Sub

        ' Clears all three selection keys so no row is drawn pressed afterwards.
        mClick直前の事業所Key = ""
        Click事業所_内部キー = ""
        Selected事業所Key = ""

        事業所リストForm.MyNameList1.MySelectList1.ListIndex = -1
        事業所リストForm.MyNameList1.MySelectList1.Refresh()
    End Sub

    ''' <summary>
    ''' Repaints after cache changes that keep the list order: each entry is re-read from the cache
    ''' by key and the selected key's position is found again.
    ''' </summary>
    Public Sub RefreshJigyosyoList()

        If 事業所リストForm Is Nothing Then Exit Sub

        Is事業所リストRefresh中 = True

        Dim Index As Integer = 事業所リストForm.MyNameList1.ListIndex
        Dim newIndex As Integer = -1


        For i = 0 To JigyosyoList.Length - 1

            If JigyosyoList(i) Is Nothing Then
                Continue For
            End If


            JigyosyoList(i) = mCashManager.Get_サービス事業所情報_PK_Key(JigyosyoList(i).PK_サービス事業者)

            If "" <> Selected事業所Key Then
                If JigyosyoList(i).PK_サービス事業者 = Selected事業所Key Then newIndex = i
            End If
        Next

        ' When the selected row kept its position only a repaint is needed; otherwise the index
        ' moves, to -1 if the provider is gone.
        If newIndex >= 0 AndAlso newIndex = Index Then
            事業所リストForm.MyNameList1.Refresh()
        Else
            '番号が異なれば_
            '違う要因があるはず_
            'Ｎａｍｅリストが再表示されるなら
            '再表示された時にリフレッシュ
            事業所リストForm.MyNameList1.ListIndex = newIndex
        End If

        Is事業所リストRefresh中 = False
    End Sub
    ''' <summary>
    ''' Reads and resets the cache change flag even when isNoUpdate is True, so a change seen here
    ''' is used up; the result is True for any partial or full update.
    ''' </summary>
    Public Function キャッシュ自動更新(ByVal isNoUpdate As Boolean) As Boolean
        Dim isUpdateありフラグ_事業所 As FCLib.en.キャッシュ更新状態

        Dim RETURN_VALUE = False

        Dim isrenew As Boolean

        isUpdateありフラグ_事業所 = mCashManager.IsCash更新あり_事業所情報
        mCashManager.IsCash更新あり_事業所情報 = FCLib.en.キャッシュ更新状態._更新なし

        Select Case isUpdateありフラグ_事業所
            Case FCLib.en.キャッシュ更新状態._一部更新
                If Not isNoUpdate Then
                    ' After a partial update the list is fully rebuilt only if the entry count
                    ' changed or some key now sits at a different position; otherwise the rows are
                    ' only repainted.
                    Dim OldCount As Integer = JigyosyoList.Length

                    make事業所リスト()

                    If OldCount <> JigyosyoList.Length Then
                        Call Renew事業所リスト(True)
                    Else
                        isrenew = False
                        Dim idx As Integer = -1
                        For i = 0 To JigyosyoList.Length - 1

                            If JigyosyoList(i) Is Nothing Then
                                Continue For
                            End If

                            ' idx counts only non-Nothing entries so it lines up with the
                            ' displayed items.
                            idx += 1
                            If Not 事業所リストForm Is Nothing AndAlso idx < 事業所リストForm.MyNameList1.MySelectList1.List.Count Then
                                If JigyosyoList(i).PK_サービス事業者 <> 事業所リストForm.MyNameList1.MySelectList1.List(idx).内部キー Then
                                    isrenew = True
                                    Exit For
                                End If
                            End If
                        Next

                        If isrenew Then
                            Call Renew事業所リスト(True)
                        Else
                            RefreshJigyosyoList()
                        End If
                    End If
                End If

                RETURN_VALUE = True
            Case FCLib.en.キャッシュ更新状態._全更新
                If Not isNoUpdate Then
                    Call Renew事業所リスト(True)
                End If
                RETURN_VALUE = True
        End Select

        Return RETURN_VALUE
    End Function
    Public Sub RenewCashAndJigyosyoList(Optional ByVal isRenew As Boolean = False)
        ' isRenew is passed as isNoUpdate, so with a forced renew the cache check only uses up the
        ' flag and the list is rebuilt once, below.
        Call キャッシュ自動更新(isRenew)
        If isRenew = True Then
            Call Renew事業所リスト(isRenew)
        End If
    End Sub


    Public Sub 事業者_実績推移グラフ専用_Renew事業所リスト()
        ' Clears the click state so no earlier row stays highlighted after the rebuild.
        mClick直前の事業所Key = ""
        Click事業所_内部キー = ""
        Renew事業所リスト(True)
    End Sub
    ''' <summary>
    ''' Rebuilds the displayed list from JigyosyoList, reusing existing items with ListUpd unless a
    ''' full rebuild is forced or the list is empty.
    ''' </summary>
    Public Sub Renew事業所リスト(Optional ByVal isRenew As Boolean = False)

        事業所リスト_Init(Nothing)

        ' A pending click becomes the lasting selection before the list is rebuilt.
        If mClick直前の事業所Key <> "" Then
            Selected事業所Key = mClick直前の事業所Key
            mClick直前の事業所Key = ""
        End If

        If 事業所リストForm Is Nothing Then Exit Sub

        Dim nList As MyNameList = 事業所リストForm.MyNameList1

        If nList Is Nothing Then
            MsgBox("MyNameListのインスタンスがNothing")
            If FCLib.fc._IsDebug() Then Debugger.Break()
        End If

        ' Outside the schedule screens, the all-services priority list is kept with the own
        ' company's valid provider at index 0, and the service filter is reset or kept depending
        ' on the tab.
        If MajorNo <> en.タブボタン_番号.予定管理 _
            AndAlso MajorNo <> en.タブボタン_番号.実績管理 _
            AndAlso MinorNo <> en.タブシート_番号.日常業務_デイスケジュール _
            AndAlso MinorNo <> en.タブシート_番号.日常業務_提供_デイスケジュール Then


            Dim 自社情報 As cデータ_登録_自社情報
            Dim ある事業所 As cCashJigyosyo

            自社情報 = mCashManager.Get自社情報()

            ある事業所 = Nothing
            If Not 自社情報 Is Nothing AndAlso _
                Not 優先JigyosyoList Is Nothing AndAlso _
                Not 優先JigyosyoList(m全サービス種類指定時のID) Is Nothing AndAlso _
                優先JigyosyoList(m全サービス種類指定時のID).Count > 0 Then

                ' When index 0 no longer matches the own provider number, it is replaced by the
                ' first valid cached provider with that number and a full rebuild is forced.
                If 自社情報.事業所番号 <> 優先JigyosyoList(m全サービス種類指定時のID)(0).事業所番号 Then
                    isRenew = True
                    For Each ある事業所 In mCashManager.mJigyosyoJoho_V2
                        If Not ある事業所 Is Nothing Then
                            If 自社情報.事業所番号 = ある事業所.事業所番号 Then
                                If "" <> ある事業所.有効フラグ Then
                                    '有効な事業所_自社
                                    優先JigyosyoList(m全サービス種類指定時のID)(0) = ある事業所
                                    Exit For
                                End If
                            End If
                        End If
                    Next
                End If

            Else
                ' Also reached when own-company data is missing; the all-services entry is then
                ' created empty and filled only if a valid own provider is found.
                If 優先JigyosyoList Is Nothing OrElse 優先JigyosyoList(m全サービス種類指定時のID) Is Nothing _
        OrElse 優先JigyosyoList(m全サービス種類指定時のID).Count = 0 Then

                    優先JigyosyoList.Clear()
                    優先JigyosyoList(m全サービス種類指定時のID) = New List(Of cCashJigyosyo)


                    If Not 自社情報 Is Nothing Then
                        For Each ある事業所 In mCashManager.mJigyosyoJoho_V2
                            If Not ある事業所 Is Nothing Then
                                If "" <> ある事業所.有効フラグ Then
                                    '有効な事業所
                                    If 自社情報.事業所番号 = ある事業所.事業所番号 Then
                                        優先JigyosyoList(m全サービス種類指定時のID).Add(ある事業所)
                                        isRenew = True
                                        '見つかった自社の事業所は_
                                        '全サービス種類優先事業所の{0}とする。
                                        Exit For
                                    End If
                                End If
                            End If
                        Next
                    End If
                End If
            End If

            ' The provider and other-info registration sheets keep the current filter; the
            ' contact-sheet tabs always rebuild; every other tab clears the service filter and
            ' rebuilds if it was set.
            If MajorNo = en.タブボタン_番号.各種登録情報 AndAlso _
                (MinorNo = en.タブシート_番号.各種登録情報_サービス事業所 OrElse MinorNo = en.タブシート_番号.各種登録情報_その他情報) Then
            ElseIf MinorNo = en.タブシート_番号.フロント業務_FAX連絡票 OrElse _
                            MinorNo = en.タブシート_番号.日常業務_連絡票 OrElse _
                            MinorNo = en.タブシート_番号.日常業務_提供_連絡票 Then


                '連絡票の時は強制_
                '再表示
                isRenew = True


            Else
                If JigyosyoListOptionSyurui <> "" Then
                    isRenew = True
                    JigyosyoListOptionSyurui = ""
                End If


            End If

        End If

        With nList


            make事業所リスト()

            ' Clearing first makes every row below go through ListAdd.
            If (.ListCount = 0 Or isRenew = True) Then
                isRenew = True
                .ListClear()
            End If


            .BeginUpdate()

            Dim i As Integer = 0
            Dim selectedIndex As Integer = -1

            Dim kosuu = .ListCount

            For Each obj In JigyosyoList
                If obj Is Nothing Then
                    Continue For
                End If

                Dim s As String = obj.GetKobetuMeisyo(JigyosyoListOptionSyurui)
                Dim col As Color = Color.Black
                Dim col2 = Run.Get背景色と枠色(MajorNo)


                ' The item key is the provider key (or a header row's tab key); its text is the
                ' first 8 characters of the name variant, since Disp行情報 draws the row itself.
                Dim cd As FCLib.cComboData = New FCLib.cComboData(" ", obj.PK_サービス事業者)

                cd.表示テキスト情報 = New List(Of FCLib.cComboData.ComboTextItem)

                Dim cti As FCLib.cComboData.ComboTextItem

                cti = New FCLib.cComboData.ComboTextItem
                cti.表示位置 = 2
                cti.表示色 = col
                cti.表示テキスト = String.Format("{0} {1}", "", Mid(s, 1, 8))
                cd.表示テキスト情報.Add(cti)

                ' Rows beyond the existing item count are appended; earlier rows are overwritten
                ' in place.
                If isRenew Or i >= kosuu Then
                    .ListAdd(cd)
                Else
                    .ListUpd(i, cd)
                End If

                ' On the provider registration sheet the selection follows Selected事業所Key;
                ' elsewhere the non-insurance provider key.
                If MinorNo = en.タブシート_番号.各種登録情報_サービス事業所 Then
                    If obj.PK_サービス事業者 = Selected事業所Key Then
                        selectedIndex = i
                    End If
                Else
                    If obj.PK_サービス事業者 = Selected保険外サービス提供者Key Then
                        selectedIndex = i
                    End If
                End If

                i += 1
            Next


            ' Leftover items from a longer earlier list are removed from the end down to the
            ' number of rows just written.
            If UBound(JigyosyoList) - 1 < .ListCount Then
                For i2 = .ListCount - 1 To i Step -1
                    .ListDel(i2)
                Next
            End If

            .EndUpdate()


            If selectedIndex >= 0 Then
                .ListIndex = selectedIndex
            End If

        End With

    End Sub
    ''' <summary>
    ''' Reports whether the list needs rebuilding: True when forced, or when the kana row, service
    ''' type, balloon service type or month differs from the values stored by the last call, which
    ''' are then updated.
    ''' </summary>
    Private Function isNeedRenew(ByVal isRenew As Boolean) As Boolean
        Dim RETURN_VALUE As Boolean = False

        If isRenew = True Then
            RETURN_VALUE = True
        End If

        If JigyosyoListOptionYomi <> oldJigyosyoListOptionYomi Or
            JigyosyoListOptionSyurui <> oldJigyosyoListOptionSyurui Or
            JigyosyoListOptionFukidasiSyurui <> oldJigyosyoListOptionFukidasiSyurui Or
            JigyosyoListOptionNengetu <> oldJigyosyoListOptionNengetu Then

            RETURN_VALUE = True
        End If

        'サービス種類は支援事業所指定のボタン表示にも影響する

        oldJigyosyoListOptionYomi = JigyosyoListOptionYomi
        oldJigyosyoListOptionSyurui = JigyosyoListOptionSyurui
        oldJigyosyoListOptionFukidasiSyurui = JigyosyoListOptionFukidasiSyurui
        oldJigyosyoListOptionNengetu = JigyosyoListOptionNengetu
        oldJigyosyoListOptionYuko = JigyosyoListOptionYuko

        Return RETURN_VALUE

    End Function

    ''' <summary>
    ''' Filters the cached providers into listAll, inserts kana header rows with counts, then puts
    ''' priority providers in front when the options allow, and stores the result in JigyosyoList.
    ''' </summary>
    Private Sub make事業所リスト()
        Debug.Print("Enter make事業所リスト：" & Now())

        Dim i As Integer
        Dim Akasatana行 As Integer
        Dim サービス種類 = JigyosyoListOptionSyurui

        ' AndAlso binds tighter than OrElse: the plan tab, or the actuals tab outside the trend
        ' graph and contact sheets, use the balloon service type.
        If MajorNo = en.タブボタン_番号.予定管理 OrElse MajorNo = en.タブボタン_番号.実績管理 AndAlso
            MinorNo <> en.タブシート_番号.実績管理_推移グラフ AndAlso
            MinorNo <> en.タブシート_番号.フロント業務_FAX連絡票 AndAlso
            MinorNo <> en.タブシート_番号.日常業務_連絡票 AndAlso
            MinorNo <> en.タブシート_番号.日常業務_提供_連絡票 Then

            サービス種類 = JigyosyoListOptionFukidasiSyurui
        End If


        ' With all rows shown, 10 extra slots hold headers; with room for N providers plus 11, the
        ' 11 possible headers fit. With a single row only one header is added.
        Dim listAll(UBound(mCashManager.mJigyosyoJoho_V2) + 1) As cCashJigyosyo
        If 1 = JigyosyoListOptionYomi Then
            ReDim listAll(UBound(mCashManager.mJigyosyoJoho_V2) + 10 + 1)
        End If

        i = -1

        ' flag(j) records that header row j was already emitted; index 11 is the その他 row.
        Dim flag(11) As Boolean
        flag(0) = False
        flag(1) = False
        flag(2) = False
        flag(3) = False
        flag(4) = False
        flag(5) = False
        flag(6) = False
        flag(7) = False
        flag(8) = False
        flag(9) = False
        flag(10) = False
        flag(11) = False

        Dim rowString() As String = {"", "あいうえお", "かきくけこがぎぐげご", "さしすせそざじずぜぞ", "たちつてとだぢづでど",
          "なにぬねの", "はひふへほばびぶべぼぱぴぷぺぽ", "まみむめも",
          "やゆよ", "らりるれろ", "わ"}

        Dim 母数 As String
        Dim 追加サービス種類 As String
        Dim 絞り込み条件_部分一致は As Boolean

        Dim 比較条件サービス種類 As String
        Dim 比較条件サービス種類_必要な場合は包括支援 As String


        ' Assumes the cached providers are already sorted by reading, so headers can be placed on
        ' a single pass.
        JigyosyoList全事業所数 = 0

        'Akasatana列
        Akasatana行 = 0

        '基本は50音順にソートされている
        '本来は数値コードで処理した方が速いが・・・
        For i2 = 0 To mCashManager.mJigyosyoJoho_V2.Length - 1
            'mJigyosyoJoho_V2は-記号入りの事業所番号でのソート_
            'mJigyosyoJoho_v2は事業所データインデックス番号_
            'Cash.PK_サービス事業者には「-」記号はnot setなので_
            'mJigyosyoJoho_v2へのアクセスは必要。

            If mCashManager.mJigyosyoJoho_V2(i2) Is Nothing Then Continue For

            With mCashManager.mJigyosyoJoho_V2(i2)

                'データが50音のど・行
                Akasatana行 = 10

                Do
                    ' Looks for the first reading character, converted to hiragana, from the わ row
                    ' downwards; row 0 is empty and never matches, so no match ends at 0 and
                    ' becomes 11 (その他). An empty reading matches row 10, because InStr with an
                    ' empty search string returns 1.
                    If InStr(rowString(Akasatana行), FCLib.fc.s文字関係.To全角ひらがな(Mid(.名称_フリガナ, 1, 1))) > 0 Then
                        Exit Do
                    End If
                    Akasatana行 -= 1
                Loop While Akasatana行 >= 1

                If Akasatana行 = 0 Then Akasatana行 = 11  'その他

                Dim Is有効マスター As Boolean = True

                比較条件サービス種類 = サービス種類

                比較条件サービス種類_必要な場合は包括支援 = c請求_基本.Get居宅To予防_サービス種類(サービス種類)

                追加サービス種類 = ""
                ' Filtering on 43 also accepts providers offering "AF".
                If 比較条件サービス種類 = "43" Then 追加サービス種類 = "AF"

                ' A provider matching any related service type from this list is kept even when
                ' the exact type is absent.
                Dim 部分一致サービス種類一覧 = c請求_基本.Get居宅Or予防To総合支援_サービス種類すべて(サービス種類)
                絞り込み条件_部分一致は = False
                For Each 部分一致サービス種類 In 部分一致サービス種類一覧
                    絞り込み条件_部分一致は = .GetTantoService(部分一致サービス種類)
                    If 絞り込み条件_部分一致は Then Exit For
                Next

                ' In the 包括支援 edition with filter 43, the preventive-care mapping is replaced by
                ' 43 itself.
                If m認証.Is包括支援版 AndAlso "43" = 比較条件サービス種類 Then
                    比較条件サービス種類_必要な場合は包括支援 = 比較条件サービス種類
                End If

                ' A provider whose validity (有効フラグ "1") differs from the option is dropped, as the
                ' user list does: with Yuko True the invalid ones, with Yuko False the valid ones.
                If (.有効フラグ <> "1") = JigyosyoListOptionYuko Then
                    Is有効マスター = False

                ElseIf m全サービス種類指定時のID <> サービス種類 _
                        AndAlso .GetTantoService(比較条件サービス種類) = False _
                        AndAlso .GetTantoService(比較条件サービス種類_必要な場合は包括支援) = False Then
                    ' Providers offering 46 but not marked as outsourcing targets stay in the 43
                    ' list; the outsourcing mode below is applied independently.
                    If "" = 追加サービス種類 OrElse .GetTantoService(追加サービス種類) = False Then
                        If 絞り込み条件_部分一致は = False Then

                            If "43" = サービス種類 AndAlso .GetTantoService("46") AndAlso .詳細_介護予防居宅介護支援_委託先 = False Then
                            Else
                                Is有効マスター = False
                            End If

                        End If
                    End If
                End If
                If Is包括支援_委託先事業所指定 Then
                    If .詳細_介護予防居宅介護支援_委託先 Then
                    Else
                        Is有効マスター = False
                    End If
                End If

                ' Counted before the kana-row filter, which is why the footer shows the full
                ' total.
                If Is有効マスター Then
                    JigyosyoList全事業所数 += 1
                End If

                ' A row value above 1 keeps only providers of row Yomi-1, e.g. 6 keeps the な row.
                If 1 < JigyosyoListOptionYomi Then
                    If Akasatana行 <= 0 Then

                    ElseIf JigyosyoListOptionYomi = 1 Or Akasatana行 = JigyosyoListOptionYomi - 1 Then
                    Else
                        Is有効マスター = False
                    End If
                End If

                If Is有効マスター Then

                    Dim j As Integer
                    ' On the first provider of a row in the all-rows view, headers are emitted for
                    ' every earlier row not yet shown, so empty rows still get a header in order.
                    If flag(Akasatana行) = False Then

                        Dim obj As New cCashJigyosyo
                        Dim Rowstart As Integer = 1
                        If 1 = JigyosyoListOptionYomi Then
                            Rowstart = 1
                        Else
                            Rowstart = Akasatana行
                        End If
                        For j = Rowstart To Akasatana行
                            If flag(j) = False Then

                                flag(j) = True
                                i += 1
                                obj = New cCashJigyosyo
                                With obj
                                    ' Mid returns an empty string for j = 11, so the その他 header
                                    ' key is tab+"行", which Disp行情報 relabels.
                                    .PK_サービス事業者 = vbTab & Mid("あかさたなはまやらわ", j, 1) & "行"
                                End With
                                listAll(i) = obj
                            End If
                        Next
                    End If

                    ' The cached object itself is stored after its header, with its row number set
                    ' on it.
                    i += 1

                    .YomiIndex = Akasatana行
                    listAll(i) = mCashManager.mJigyosyoJoho_V2(i2)

                End If
            End With
        Next


        ' Rows with no provider at all still get trailing headers in the all-rows view.
        If 1 = JigyosyoListOptionYomi Then
            For j = 1 To flag.Length - 1
                If flag(j) = False Then

                    i += 1

                    Dim obj As New cCashJigyosyo
                    With obj
                        .PK_サービス事業者 = vbTab & Mid("あかさたなはまやらわ", j, 1) & "行"
                    End With
                    listAll(i) = obj
                End If
            Next
        End If

        ' Trims the array to the entries used; i is the last filled index.
        ReDim Preserve listAll(i)

        i = 0
        ' Walks backwards, counting providers until the next header up and appending " n件" to it.
        ' For [あ行, A1, A2, か行] it gives か行 0件 and あ行 2件.
        For i2 = UBound(listAll) To 0 Step -1
            If vbTab = Mid(listAll(i2).PK_サービス事業者, 1, 1) Then
                With listAll(i2)
                    .PK_サービス事業者 &= " " & CStr(i) & "件"
                End With

                i = 0
            Else
                i += 1
            End If

        Next

        Dim i3 As Integer = 0
        母数 = m全サービス種類指定時のID

        ' An empty or "00" service type uses the all-services priority key "-1".
        If "" <> サービス種類 AndAlso "00" <> サービス種類 Then
            母数 = サービス種類
        End If

        ' Priority providers are put in front only when all kana rows and only valid providers are
        ' shown, outside the non-insurance sheets, and when a non-empty list exists for the key;
        ' these providers still appear again in their kana row.
        If MinorNo <> en.タブシート_番号.各種登録情報_保険外サービス AndAlso
            MinorNo <> en.タブシート_番号.各種登録情報_旧保険外サービス AndAlso
            1 >= JigyosyoListOptionYomi AndAlso JigyosyoListOptionYuko = True _
            AndAlso Not 優先JigyosyoList(母数) Is Nothing _
            AndAlso 0 < 優先JigyosyoList(母数).Count Then

            Dim 優先Jigysyo = 優先JigyosyoList(母数)

            ' Starts from an empty array, then copies each priority provider not already present
            ' in it.
            ReDim JigyosyoList(-1)

            Dim 基本一覧は追加されました As Boolean = True

            For i = 0 To 優先Jigysyo.Count - 1
                If Not JigyosyoList Is Nothing Then
                    For Each obj In JigyosyoList
                        If obj Is Nothing = False AndAlso "" = obj.PK_サービス事業者 Then Exit For

                        With obj
                            If .PK_サービス事業者 = 優先Jigysyo(i).PK_サービス事業者 Then
                                基本一覧は追加されました = False
                                Exit For
                            End If

                        End With
                    Next
                End If

                If 基本一覧は追加されました Then
                    ReDim Preserve JigyosyoList(UBound(JigyosyoList) + 1)

                    JigyosyoList(UBound(JigyosyoList)) = 優先Jigysyo(i)
                End If
            Next

            ' i3 is the offset where listAll begins, taken from the size of the priority list.
            i3 = 優先Jigysyo.Count

            ReDim Preserve JigyosyoList(UBound(JigyosyoList) + UBound(listAll) + 1)

            優先Jigysyo = Nothing


        Else
            ' Sized one larger than listAll, so the last slot stays Nothing and readers skip it.
            ReDim JigyosyoList(listAll.Length)
            i3 = 0
        End If

        For i2 = 0 To listAll.Length - 1

            JigyosyoList(i3 + i2) = listAll(i2)

        Next

        Debug.Print("Exit make事業所リスト：" & Now())
    End Sub


    ''' <summary>
    ''' Draws the column header bar with the number and name titles at fixed x positions, ending in
    ''' a 2-pixel strip in the panel's surface colour.
    ''' </summary>
    Public Sub 事業所リスト_ヘッダ描画(ByVal sender As My3Dパネル, ByVal g As Graphics, ByVal i表面色 As Color)
        FCLib.fc.gグラフィック関係.draw四角形_グラデーション(g, 0, 0, sender.Width, sender.Height, Color.FromArgb(212, 216, 220), Color.FromArgb(228, 230, 233))
        FCLib.fc.gグラフィック関係.draw四角形_塗りつぶし(g, 0, sender.Height - 2, sender.Width, sender.Height, i表面色, i表面色, 1)

        FCLib.fc.gグラフィック関係.draw文字列(g, 2, 4, "事業所番号", Color.Black, "ＭＳ ゴシック", 9, True)
        FCLib.fc.gグラフィック関係.draw文字列(g, 100, 4, "事業所名", Color.Black, "ＭＳ ゴシック", 9, True)


        Select Case MajorNo
            Case en.タブボタン_番号.予定管理
                Select Case MinorNo
                    Case en.タブシート_番号.予定管理_TOP

                    Case en.タブシート_番号.予定管理_月間個人予定

                End Select
        End Select


    End Sub

    ''' <summary>
    ''' Shows the filtered total right-aligned 8 pixels from the edge, measured with the same font
    ''' used to draw it; 1234 is formatted as "1,234".
    ''' </summary>
    Public Sub 事業所リスト_フッタ描画(ByVal sender As My3Dパネル, ByVal g As Graphics, ByVal i表面色 As Color)

        FCLib.fc.gグラフィック関係.draw四角形_塗りつぶし(g, 0, 0, sender.Width, sender.Height, i表面色, i表面色, 1)


        Dim countString As String = ""
        Dim font = New Font("ＭＳ ゴシック", 9, FontStyle.Regular)
        Dim サイズ As New SizeF

        countString = "全事業所数：" & Format(JigyosyoList全事業所数, "##,##0") & "件"

        サイズ = g.MeasureString(countString, font)

        FCLib.fc.gグラフィック関係.draw文字列(g, sender.Width - CInt(サイズ.Width) - 8, 4, countString, Color.Black, font)
        font.Dispose()

    End Sub


    ''' <summary>
    ''' Fills a combo with "(全支援事業者)" (key "") followed by valid providers offering 43 or 46, named
    ''' by their 43 variant or, if that is empty, their 46 variant.
    ''' </summary>
    Public Sub 事業所リスト_make支援事業者コンボ(combo As ComboBox)

        combo.Items.Clear()

        combo.Items.Add(New FCLib.cComboData("(全支援事業者)", ""))


        For Each obj In mCashManager.mJigyosyoJoho_V2
            If obj Is Nothing Then Continue For

            ' An empty validity flag marks a provider as unusable here.
            If "" = obj.有効フラグ Then Continue For

            If obj.GetTantoService(43) OrElse obj.GetTantoService(46) Then

                Dim s As String
                s = obj.GetKobetuMeisyo(43)
                If "" = s Then s = obj.GetKobetuMeisyo(46)

                combo.Items.Add(New FCLib.cComboData(s, obj.PK_サービス事業者))

            End If
        Next

        combo.SelectedIndex = 0

    End Sub

End Module
