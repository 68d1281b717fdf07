' Builds the care recipients' top screen, which shows either a feature description panel or a
' statistics panel on its client form. The constructor prepares the form, picks the starting page
' and registers the form with Run. The base class then calls クライアントForm_Myプログラム開始. That call runs
' calc統計情報 once to fill the public counters from the cached recipient records, then dispPage,
' which shows the chosen panel. Through showPage, dispPage writes the counters into labels and pie
' charts. Run.PageNo holds the current page (0 statistics, 1 description) and is shared with the
' button handlers.
Option Strict Off
Option Explicit On


Imports fc = FCLib.fc

''' <summary>
''' Screen controller built on c画面_基本. It keeps no data object of its own; its state is the tally
''' fields below and the owned client form.
''' </summary>
Public Class c利用者_TOP画面

    Inherits c画面_基本

    ''' <summary>
    ''' Totals by care category. A record with no insurer number, or whose application code does not
    ''' start with 4 or 5, is counted only in 不明合計.
    ''' </summary>
    Public 要支援合計 As Integer
    Public 要介護合計 As Integer
    Public 事業合計 As Integer
    Public 不明合計 As Integer

    ''' <summary>
    ''' Per-sex counts by care level. Any sex value that does not start with 男 lands in the 女性
    ''' fields. These fields start at zero and calc統計情報 only adds to them, so they hold one pass
    ''' over the cache per instance.
    ''' </summary>
    Public 要支援1_男性人数 As Integer
    Public 要支援1_女性人数 As Integer
    Public 要支援2_男性人数 As Integer
    Public 要支援2_女性人数 As Integer
    Public 経過介護_男性人数 As Integer
    Public 経過介護_女性人数 As Integer
    Public 要介護1_男性人数 As Integer
    Public 要介護1_女性人数 As Integer
    Public 要介護2_男性人数 As Integer
    Public 要介護2_女性人数 As Integer
    Public 要介護3_男性人数 As Integer
    Public 要介護3_女性人数 As Integer
    Public 要介護4_男性人数 As Integer
    Public 要介護4_女性人数 As Integer
    Public 要介護5_男性人数 As Integer
    Public 要介護5_女性人数 As Integer
    Public 事業対象者_男性人数 As Integer
    Public 事業対象者_女性人数 As Integer
    Public 要介護度不明_男性人数 As Integer
    Public 要介護度不明_女性人数 As Integer

    ''' <summary>
    ''' Application-status counts. 認定済み and 期限間近認定済み come from codes 4 and 5. The other four come
    ''' only from records outside that branch.
    ''' </summary>
    Public 新規申請中人数 As Integer
    Public 変更申請中人数 As Integer
    Public 更新申請中人数 As Integer
    Public 認定済み人数 As Integer
    Public 期限間近認定済み人数 As Integer
    Public その他人数 As Integer

    ''' <summary>
    ''' Household-type counts, matched by substring on the recipient's Setai text.
    ''' </summary>
    Public ひとり暮らし人数 As Integer
    Public 夫婦のみ世帯人数 As Integer
    Public その他家族と同居人数 As Integer
    Public 未設定人数 As Integer

    ''' <summary>
    ''' Sums of ages, not averages. showPage divides them by the per-sex person counts.
    ''' </summary>
    Public 年齢_男性 As Integer
    Public 年齢_女性 As Integer
    Public 年齢_男女 As Integer

#Region " Windows フォーム デザイナで生成されたコード "
    ''' <summary>
    ''' The form this controller owns. It is released in クライアントForm_Nothing and handed to Run in the
    ''' constructor.
    ''' </summary>
    Private WithEvents クライアントForm As f利用者_TOP画面
#End Region

    Public Sub New()

        クライアントForm = New f利用者_TOP画面
        ' Hides the controls while setup runs. クライアントForm_Myプログラム開始 shows them again once the
        ' statistics are drawn.
        Me.初期処理前_コントロール非表示()

        With クライアントForm
            ' Only builds without the elderly-housing authentication drop the 自立および wording from
            ' the caption.
            If FCLib.fc.Is高齢者住宅版_認証済み() Then
            Else
                .Label1.Text = Replace(.Label1.Text, "自立および", "")
            End If

            .PictureBox1.Image = RunNew_タブボタン_タブシート.GetTOP画面背景Image(Run.MajorNo)
            .pic背景_機能説明.Image = RunNew_タブボタン_タブシート.Get機能説明Image(Run.MinorNo)

            ' Both panels get the same size and position so they sit exactly on top of each other.
            ' dispPage then only has to send one of them to the back to reveal the other.
            c統計情報.Clear数値項目_デザイン値(.zBase統計情報)
            .zBase統計情報.Width = 1020
            .zBase統計情報.Height = 667
            .zBase統計情報.Top = 0
            .zBase統計情報.Left = 0
            .zBase機能説明.Width = .zBase統計情報.Width
            .zBase機能説明.Height = .zBase統計情報.Height
            .zBase機能説明.Top = .zBase統計情報.Top
            .zBase機能説明.Left = .zBase統計情報.Left

            ' In residence mode the screen is locked to the description page and neither switch
            ' button is shown.
            If FCLib.fc.Is居住モード Then
                Run.PageNo = 1
                .btn表示内容_機能説明.Visible = False
                .btn表示内容_統計情報.Visible = False
            Else
                ' Copying the selected colours into the disabled colours makes a disabled button
                ' look selected rather than greyed. dispPage relies on this, because it disables
                ' the button of the page being shown.
                With .btn表示内容_機能説明
                    ._My無効_文字色 = ._My選択中_文字色
                    ._My無効_表面色 = ._My選択中_表面色
                    ._My無効_左上枠色 = ._My選択中_左上枠色
                    ._My無効_右下枠色 = ._My選択中_右下枠色
                End With
                With .btn表示内容_統計情報
                    ' Without the statistics entitlement, the statistics button stays disabled and
                    ' the description page is forced. This also covers a Run.PageNo of 0 left over
                    ' from before.
                    If FCLib.PropRes.IsUser統計情報_利用者 Then
                        ._My無効_文字色 = ._My選択中_文字色
                        ._My無効_表面色 = ._My選択中_表面色
                        ._My無効_左上枠色 = ._My選択中_左上枠色
                        ._My無効_右下枠色 = ._My選択中_右下枠色
                    Else
                        'disableにする。
                        .Enabled = False
                        Run.PageNo = 1
                    End If
                End With
            End If
        End With

        ' Handlers are attached before the form is published to Run. Any event raised after
        ' registration therefore already reaches this controller.
        Me.AddHandler_Sub()
        ' Publishes the form and raises the load-complete flag for the shared runtime. The control
        ' list built just after this is not used further here.
        Run.クライアントForm = クライアントForm
        Run.クライアントFormLoadCompeted = True

        Dim colControls As List(Of cItemData) = MyBase.CreateControlList()
    End Sub

    ''' <summary>
    ''' Entry point called after construction. The order matters: the counters must be filled before
    ''' dispPage draws them.
    ''' </summary>
    Public Overrides Sub クライアントForm_Myプログラム開始()
        Me.calc統計情報()
        Me.dispPage(Run.PageNo)
        Dim Col As List(Of Control) = Nothing 'プロパティグリッドが使用しているホイールイベントのために使用不可能。するとそのコントロールのホイールスクロールができない。
        初期処理前_コントロール全表示(Col)
    End Sub


#Region "統計情報グラフ"

    ''' <summary>
    ''' Makes a single pass over mCashManager.mRiyosya and adds each valid recipient into four
    ''' independent groupings: care level by sex, category total, application status and household
    ''' type. Age is summed per sex.
    ''' </summary>
    Private Sub calc統計情報()
        Dim Riyosya As cCashRiyosya
        ' Entries that are Nothing, have an empty key, or have IsYuko False are skipped entirely.
        ' They appear in no counter.
        For Each Riyosya In mCashManager.mRiyosya
            If Riyosya Is Nothing OrElse Riyosya.PK_Key = "" Then Continue For
            With Riyosya
                If .IsYuko = False Then Continue For
                ' Today's date is the reference for choosing the insurance record and for the
                ' near-expiry test. It is re-read for each recipient.
                Dim baseDate As Date = fc.d日付関係.当日(False)
                Dim Hokensyo As cCashHokensyo = .GetHokensyoInf(baseDate, False, "")
                '要介護度別
                Select Case Mid(.seibetu, 1, 1)
                    Case "男"
                        ' The care level is only trusted when there is an insurer number and the
                        ' application code starts with 4 or 5. Otherwise the person counts as
                        ' unknown level, whatever Yokaigodo says.
                        If Hokensyo.HihoNo = "" OrElse (Mid(Hokensyo.SinseiKubun, 1, 1) <> "4" AndAlso Mid(Hokensyo.SinseiKubun, 1, 1) <> "5") Then
                            '保険に加入していない？ or おそらく未申請
                            要介護度不明_男性人数 += 1
                        Else
                            ' Yokaigodo must match these full-width strings exactly. Any other
                            ' text, including half-width digits, falls to the unknown counter.
                            Select Case Hokensyo.Yokaigodo
                                Case "要支援１"
                                    要支援1_男性人数 += 1
                                Case "要支援２"
                                    要支援2_男性人数 += 1
                                Case "経過介護"
                                    経過介護_男性人数 += 1
                                Case "要介護１"
                                    要介護1_男性人数 += 1
                                Case "要介護２"
                                    要介護2_男性人数 += 1
                                Case "要介護３"
                                    要介護3_男性人数 += 1
                                Case "要介護４"
                                    要介護4_男性人数 += 1
                                Case "要介護５"
                                    要介護5_男性人数 += 1
                                Case "事業対象者"
                                    事業対象者_男性人数 += 1
                                Case Else
                                    要介護度不明_男性人数 += 1
                            End Select
                        End If
                        年齢_男性 += fc.d日付関係.年齢(.birth, Date.MinValue)

                    ' Mirrors the male branch, including adding the age to 年齢_女性 for every
                    ' female-branch recipient.
                    Case Else   '女の場合 
                        If Hokensyo.HihoNo = "" OrElse (Mid(Hokensyo.SinseiKubun, 1, 1) <> "4" AndAlso Mid(Hokensyo.SinseiKubun, 1, 1) <> "5") Then
                            '保険に加入していない？ or おそらく未申請
                            要介護度不明_女性人数 += 1
                        Else
                            Select Case Hokensyo.Yokaigodo
                                Case "要支援１"
                                    要支援1_女性人数 += 1
                                Case "要支援２"
                                    要支援2_女性人数 += 1
                                Case "経過介護"
                                    経過介護_女性人数 += 1
                                Case "要介護１"
                                    要介護1_女性人数 += 1
                                Case "要介護２"
                                    要介護2_女性人数 += 1
                                Case "要介護３"
                                    要介護3_女性人数 += 1
                                Case "要介護４"
                                    要介護4_女性人数 += 1
                                Case "要介護５"
                                    要介護5_女性人数 += 1
                                Case "事業対象者"
                                    事業対象者_女性人数 += 1
                                Case Else
                                    要介護度不明_女性人数 += 1
                            End Select
                        End If
                        年齢_女性 += fc.d日付関係.年齢(.birth, Date.MinValue)
                End Select

                ' Same condition as the per-sex branches, so each recipient is classified
                ' consistently across all charts. In this branch, codes other than 1, 2, 3 and N
                ' are counted in no application-status group.
                If Hokensyo.HihoNo = "" OrElse (Mid(Hokensyo.SinseiKubun, 1, 1) <> "4" AndAlso Mid(Hokensyo.SinseiKubun, 1, 1) <> "5") Then
                    '保険に加入していない？ or おそらく未申請
                    不明合計 += 1
                    '申請区分
                    If Mid(Hokensyo.SinseiKubun, 1, 1) = "1" Then
                        新規申請中人数 += 1
                    ElseIf Mid(Hokensyo.SinseiKubun, 1, 1) = "2" Then
                        変更申請中人数 += 1
                    ElseIf Mid(Hokensyo.SinseiKubun, 1, 1) = "3" Then
                        更新申請中人数 += 1
                    ElseIf Mid(Hokensyo.SinseiKubun, 1, 1) = "N" Then
                        その他人数 += 1
                    End If
                Else
                    '申請区分
                    If Mid(Hokensyo.SinseiKubun, 1, 1) = "4" Or Mid(Hokensyo.SinseiKubun, 1, 1) = "5" Then
                        ' Compares the 西暦YM_Int values of the certification end date and the base
                        ' date. An end value that is not greater than today's counts as near
                        ' expiry. For example, an end date in the current month goes to 期限間近認定済み,
                        ' and a later month goes to 認定済み.
                        If fc.d日付関係.西暦YM_Int(Hokensyo.syuryoBi(False)) <= fc.d日付関係.西暦YM_Int(baseDate) Then
                            期限間近認定済み人数 += 1
                        Else
                            認定済み人数 += 1
                        End If

                    End If
                    '要支援、要介護、事業対象者
                    If InStr(Hokensyo.Yokaigodo, "支援") > 0 Then
                        要支援合計 += 1
                    ElseIf InStr(Hokensyo.Yokaigodo, "介護") > 0 Then
                        要介護合計 += 1
                    ElseIf InStr(Hokensyo.Yokaigodo, "事業") > 0 Then
                        事業合計 += 1
                    Else
                        '要支援、要介護、事業対象者なし
                        不明合計 += 1
                    End If

                End If

                '世帯形態
                If InStr(.Setai, "ひとり") > 0 Then
                    ひとり暮らし人数 += 1
                ElseIf InStr(.Setai, "夫婦") > 0 Then
                    夫婦のみ世帯人数 += 1
                ElseIf InStr(.Setai, "家族") > 0 Then
                    その他家族と同居人数 += 1
                Else
                    '世帯形態が規定項目以外
                    未設定人数 += 1
                End If
            End With
        Next
        年齢_男女 = 年齢_男性 + 年齢_女性
    End Sub
#End Region

    ''' <summary>
    ''' Releases the reference to the client form when the base class asks the screen to drop it.
    ''' </summary>
    Public Overrides Sub クライアントForm_Nothing()
        Me.クライアントForm = Nothing
    End Sub

    ''' <summary>
    ''' This screen edits no record, so it has no data object to return.
    ''' </summary>
    Public Overrides Function Getデータ_基本() As cデータ_基本
        Return Nothing
    End Function

    Public Overrides Function Getフォーム_クライアント() As System.Windows.Forms.Form
        Return クライアントForm
    End Function

    ''' <summary>
    ''' Nothing here can be invalid, so validation always passes.
    ''' </summary>
    Public Overrides Function IsDataOK(ByVal isNew As Boolean) As Boolean
        Return True
    End Function

#Region "フォームイベント"

    ''' <summary>
    ''' Follows the form's visibility. Showing the screen shows the category common list, and hiding
    ''' it, for example when minimised, hides the list.
    ''' </summary>
    Private Sub クライアントForm_最小化(sender As Object, e As System.EventArgs)
        If Me.クライアントForm Is Nothing = False Then
            If Me.クライアントForm Is Nothing Then Exit Sub
            If Me.クライアントForm.Visible Then
                '利用者、保険者、地域包括、居宅介護支援以外の事業所レコードを標準表示
                Me.カテゴリ別共通リスト_通常表示()
            Else
                Me.カテゴリ別共通リスト_非表示()
            End If
        End If
    End Sub


    ''' <summary>
    ''' Hooks visibility changes and the two page buttons. The buttons raise their own _MyClick
    ''' event rather than the standard Click.
    ''' </summary>
    Private Sub AddHandler_Sub()

        With クライアントForm
            AddHandler .VisibleChanged, AddressOf クライアントForm_最小化

            AddHandler .btn表示内容_機能説明._MyClick, AddressOf クライアントForm_btn機能説明Click
            AddHandler .btn表示内容_統計情報._MyClick, AddressOf クライアントForm_btn統計情報Click
        End With
    End Sub

    ''' <summary>
    ''' Switches to the description page and records it in Run.PageNo, so the choice persists
    ''' through the shared runtime.
    ''' </summary>
    Private Sub クライアントForm_btn機能説明Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Run.PageNo = 1
        dispPage(Run.PageNo)
    End Sub

    ''' <summary>
    ''' Switches to the statistics page. It is only reachable while the statistics button is
    ''' enabled.
    ''' </summary>
    Private Sub クライアントForm_btn統計情報Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Run.PageNo = 0
        dispPage(Run.PageNo)
    End Sub

    ''' <summary>
    ''' Marks the button of the shown page as selected and disabled, and re-enables the other one.
    ''' It then sends the other panel behind, raises the button strip above both panels and fills
    ''' the page's content. Any pNo other than 0 or 1 changes no button or panel, but showPage is
    ''' still called.
    ''' </summary>
    Private Sub dispPage(ByVal pNo As Integer)
        With クライアントForm
            Select Case pNo
                Case 0  '0:統計情報
                    With .btn表示内容_統計情報
                        ._MyIs選択状態 = True
                        .Enabled = False
                        .Refresh()
                    End With
                    With .btn表示内容_機能説明
                        ._MyIs選択状態 = False
                        .Enabled = True
                        .Refresh()
                    End With
                    .zBase機能説明.SendToBack()
                Case 1  '1: 機能別説明
                    With .btn表示内容_統計情報
                        ._MyIs選択状態 = False
                        ' Re-enabling the statistics button depends on the entitlement, so users
                        ' without it cannot reach page 0 from here.
                        .Enabled = FCLib.PropRes.IsUser統計情報_利用者 'ユーザー登録なら有効にする。
                        .Refresh()
                    End With
                    With .btn表示内容_機能説明
                        ._MyIs選択状態 = True
                        .Enabled = False
                        .Refresh()
                    End With
                    .zBase統計情報.SendToBack()
            End Select
            ' The panels were just reordered, so the button container is brought forward again to
            ' keep it clickable.
            .btn表示内容_機能説明.Parent.BringToFront()

            showPage(pNo)
        End With

    End Sub

    ''' <summary>
    ''' Fills labels and charts only when pNo is 0. The description page needs nothing computed, so
    ''' other values return without changes.
    ''' </summary>
    Private Sub showPage(ByVal pNo As Integer)
        Dim p合計要介護度_女性 As Integer
        Dim p合計要介護度_男性 As Integer
        Dim vals() As Integer
        Dim prgs() As My円グラフ
        Dim labels1() As System.Windows.Forms.Label
        Dim panelColors() As System.Drawing.Color
        Dim labels2() As System.Windows.Forms.Label

        ' Select Case 0 with Case pNo matches exactly when pNo equals 0.
        Select Case 0
            Case pNo '統計情報
                With クライアントForm
                    .lbl要支援合計.Text = c統計情報.EditNum(要支援合計, "##,##0", " 名")
                    .lbl要介護合計.Text = c統計情報.EditNum(要介護合計, "##,##0", " 名")
                    .lbl事業合計.Text = c統計情報.EditNum(事業合計, "##,##0", " 名")
                    .lbl不明.Text = c統計情報.EditNum(不明合計, "##,##0", " 名")
                    ' The overall total is the sum of the four category totals. Each counted
                    ' recipient adds to exactly one of them, so this equals the number of
                    ' recipients processed.
                    .lbl総合計.Text = c統計情報.EditNum(要支援合計 + 要介護合計 + 事業合計 + 不明合計, "##,##0", " 名")

                    'グラフ世帯類型
                    vals = New Integer() {ひとり暮らし人数, 夫婦のみ世帯人数, その他家族と同居人数, 未設定人数}
                    ' In every Draw円グラフと統計情報 call, the third argument is the count labels and the
                    ' fifth is the percentage labels. The variable names labels1 and labels2 swap
                    ' roles between charts, but the argument positions do not.
                    labels1 = New System.Windows.Forms.Label() {.lbl人数ひとり暮らし, .lbl人数夫婦のみ世帯, .lbl人数その他家族と同居など, .lbl人数未設定}
                    panelColors = New System.Drawing.Color() {.panel色ひとり暮らし.BackColor, .panel色夫婦のみ世帯.BackColor, .panel色その他家族と同居など.BackColor, .panel色未設定.BackColor}
                    labels2 = New System.Windows.Forms.Label() {.lbl割合ひとり暮らし, .lbl割合夫婦のみ世帯, .lbl割合その他家族と同居など, .lbl割合未設定}
                    c統計情報.Draw円グラフと統計情報(.My円グラフ_世帯類型, vals, labels1, panelColors, labels2, "", "")

                    'グラフ申請区分
                    vals = New Integer() {新規申請中人数, 変更申請中人数, 更新申請中人数, 認定済み人数, 期限間近認定済み人数, その他人数}
                    ' Here labels2 holds the count labels and labels1 the percentage labels,
                    ' passed in the same argument positions as the first chart.
                    labels2 = New System.Windows.Forms.Label() {.lbl人数新規申請中, .lbl人数変更申請中, .lbl人数更新申請中, .lbl人数認定済み, .lbl人数認定済み_期限, .lbl人数その他}
                    panelColors = New System.Drawing.Color() {.panel色新規申請中.BackColor, .panel色変更申請中.BackColor, .panel色更新申請中.BackColor, .panel色認定済み.BackColor, .panel色認定済み_期限.BackColor, .panel色その他.BackColor}
                    labels1 = New System.Windows.Forms.Label() {.lbl割合新規申請中, .lbl割合変更申請中, .lbl割合更新申請中, .lbl割合認定済み, .lbl割合認定済み_期限, .lbl割合その他}
                    c統計情報.Draw円グラフと統計情報(.My円グラフ_申請区分, vals, labels2, panelColors, labels1, "", "")

                    'グラフ要介護度
                    .lbl男性_要支援1.Text = c統計情報.EditNum(要支援1_男性人数, "#,##0", " 名")
                    .lbl男性_要支援2.Text = c統計情報.EditNum(要支援2_男性人数, "#,##0", " 名")
                    .lbl男性_要介護1.Text = c統計情報.EditNum(要介護1_男性人数, "#,##0", " 名")
                    .lbl男性_要介護2.Text = c統計情報.EditNum(要介護2_男性人数, "#,##0", " 名")
                    .lbl男性_要介護3.Text = c統計情報.EditNum(要介護3_男性人数, "#,##0", " 名")
                    .lbl男性_要介護4.Text = c統計情報.EditNum(要介護4_男性人数, "#,##0", " 名")
                    .lbl男性_要介護5.Text = c統計情報.EditNum(要介護5_男性人数, "#,##0", " 名")
                    .lbl男性_事業対象者.Text = c統計情報.EditNum(事業対象者_男性人数, "#,##0", " 名")
                    .lbl男性_不明.Text = c統計情報.EditNum(要介護度不明_男性人数, "#,##0", " 名")

                    .lbl女性_要支援1.Text = c統計情報.EditNum(要支援1_女性人数, "#,##0", " 名")
                    .lbl女性_要支援2.Text = c統計情報.EditNum(要支援2_女性人数, "#,##0", " 名")
                    .lbl女性_要介護1.Text = c統計情報.EditNum(要介護1_女性人数, "#,##0", " 名")
                    .lbl女性_要介護2.Text = c統計情報.EditNum(要介護2_女性人数, "#,##0", " 名")
                    .lbl女性_要介護3.Text = c統計情報.EditNum(要介護3_女性人数, "#,##0", " 名")
                    .lbl女性_要介護4.Text = c統計情報.EditNum(要介護4_女性人数, "#,##0", " 名")
                    .lbl女性_要介護5.Text = c統計情報.EditNum(要介護5_女性人数, "#,##0", " 名")
                    .lbl女性_事業対象者.Text = c統計情報.EditNum(事業対象者_女性人数, "#,##0", " 名")
                    .lbl女性_不明.Text = c統計情報.EditNum(要介護度不明_女性人数, "#,##0", " 名")

                    ' The per-sex person totals include 経過介護 even though it has no label of its
                    ' own. They are the divisors for the average ages below.
                    p合計要介護度_男性 = 要支援1_男性人数 + 要支援2_男性人数 + 経過介護_男性人数 + 要介護1_男性人数 + 要介護2_男性人数 + _
                                                    要介護3_男性人数 + 要介護4_男性人数 + 要介護5_男性人数 + 要介護度不明_男性人数 + 事業対象者_男性人数
                    p合計要介護度_女性 = 要支援1_女性人数 + 要支援2_女性人数 + 経過介護_女性人数 + 要介護1_女性人数 + 要介護2_女性人数 + _
                                                                        要介護3_女性人数 + 要介護4_女性人数 + 要介護5_女性人数 + 要介護度不明_女性人数 + 事業対象者_女性人数

                    ' The order of vals must match the order of labels2, panelColors and labels1.
                    vals = New Integer() {要支援1_男性人数 + 要支援1_女性人数, 要支援2_男性人数 + 要支援2_女性人数,
                                                        経過介護_男性人数 + 経過介護_女性人数, 要介護1_男性人数 + 要介護1_女性人数, 要介護2_男性人数 + 要介護2_女性人数,
                                                        要介護3_男性人数 + 要介護3_女性人数, 要介護4_男性人数 + 要介護4_女性人数, 要介護5_男性人数 + 要介護5_女性人数,
                                                        事業対象者_男性人数 + 事業対象者_女性人数, 要介護度不明_男性人数 + 要介護度不明_女性人数}
                    ' The 経過介護 slot has no count label, no panel colour and no percentage label.
                    ' Its people still go into vals, so they still count toward the chart data.
                    labels2 = New System.Windows.Forms.Label() {.lbl男女_要支援1, .lbl男女_要支援2, Nothing, .lbl男女_要介護1, .lbl男女_要介護2, .lbl男女_要介護3, .lbl男女_要介護4, .lbl男女_要介護5, .lbl男女_事業対象者, .lbl男女_不明}
                    panelColors = New System.Drawing.Color() {.panel色要支援1.BackColor, .panel色要支援2.BackColor, Nothing, .panel色要介護1.BackColor, .panel色要介護2.BackColor,
                                                        .panel色要介護3.BackColor, .panel色要介護4.BackColor, .panel色要介護5.BackColor, .panel色事業対象者.BackColor, .panel色不明.BackColor}
                    labels1 = New System.Windows.Forms.Label() {.lbl割合要支援1, .lbl割合要支援2, Nothing, .lbl割合要介護1, .lbl割合要介護2, .lbl割合要介護3, .lbl割合要介護4, .lbl割合要介護5, .lbl割合事業対象者, .lbl割合不明}
                    c統計情報.Draw円グラフと統計情報(.My円グラフ_要介護度, vals, labels2, panelColors, labels1, " 名", "")

                    '平均年齢
                    .lbl平均年齢_男性.Text = If(p合計要介護度_男性 = 0, "", c統計情報.EditPercent(年齢_男性 / p合計要介護度_男性, 1))
                    ' An empty string is shown when a group has no members, which avoids dividing
                    ' by zero. For example, 3 women with ages summing to 240 give 80, which is
                    ' passed to EditPercent with 1.
                    .lbl平均年齢_女性.Text = If(p合計要介護度_女性 = 0, "", c統計情報.EditPercent(年齢_女性 / p合計要介護度_女性, 1))
                    .lbl平均年齢_合計.Text = If(p合計要介護度_女性 + p合計要介護度_男性 = 0, "", c統計情報.EditPercent((年齢_男性 + 年齢_女性) / (p合計要介護度_女性 + p合計要介護度_男性), 1))
                End With
        End Select
    End Sub

#End Region

    ''' <summary>
    ''' These overrides are left empty because this screen shows no category common list (see the
    ''' function below).
    ''' </summary>
    Public Overrides Sub bcカテゴリ別共通リスト_Refresh()
    End Sub

    Public Overrides Sub カテゴリ別共通リスト_Clicking(ByRef isCancel As Boolean)
    End Sub

    Public Overrides Sub カテゴリ別共通リスト_Click(ByVal hokensyaNo As String)
    End Sub


    ''' <summary>
    ''' Tells the base class that this tab shows no common list.
    ''' </summary>
    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        Return en.XXリスト表示.リスト表示なし
    End Function
End Class
