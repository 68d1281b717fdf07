' Drives the results-management top screen, which has three pages chosen by Run.PageNo: 0 for
' status, 1 for statistics and 2 for the function description. The constructor lays out and styles
' the client form, fills the month combo and wires the events. dispPage first runs the matching
' calc method for page 0 or 1, which fills the class fields from c統計情報 helpers and, for page 0,
' from a scan of the month's T_実績管理_単位数管理 rows. showPage then writes those fields into labels and
' pie charts. The fields are the only link between calculation and drawing, so calc must run
' before showPage for the same page; a month change reruns the whole start routine.
Imports FCLib

Public Class c実績管理_TOP画面
    Inherits c画面_基本

#Region "クラス変数"

    '設定現況 関連
    Private 全利用者数 As Integer
    Public 人数_確定 As Integer
    Public 人数_暫定 As Integer
    Public 人数_未作成 As Integer
    ''' <summary>
    ''' Per-user result-state counts for the first status-page pie. calc統計情報_設定現況ページ sets each one
    ''' as the sum of two per-care-manager subtotals from Sum合計_ケアマネごと.
    ''' </summary>
    Private 実績暫定利用者数 As Integer
    Private 実績確定利用者数 As Integer
    Private 実績データなし利用者数 As Integer

    ''' <summary>
    ''' Per-user check-status counts for the second status-page pie. The first three are counted
    ''' user by user in the table scan. The no-data count is copied from 実績データなし利用者数, so both status
    ''' charts show the same no-data figure.
    ''' </summary>
    Private 全チェック利用者数 As Integer
    Private 一部チェック利用者数 As Integer
    Private チェックなし利用者数 As Integer
    Private チェック状況データなし利用者数 As Integer

    ''' <summary>
    ''' Office counts for the third status-page pie. 全事業所数 is the number of entries in m事業所集計リスト,
    ''' and the other three split those entries into unreported, partly reported and fully reported.
    ''' </summary>
    Private 全事業所数 As Integer
    Private 未報告件数 As Integer
    Private 一部報告件数 As Integer
    Private 報告完了件数 As Integer

    ''' <summary>
    ''' Name lists that c統計情報's builders receive. Only the invalid-user list is read in this class,
    ''' for the count and the tooltip in set無効利用者情報.
    ''' </summary>
    Private 統計情報_全利用者氏名リスト As List(Of String)
    Private 統計情報_無効利用者指名リスト As List(Of String)
    Private 統計情報_申請中利用者氏名リスト As List(Of String)
    Private 統計情報_その他利用者氏名リスト As List(Of String)

    '統計情報 関連
    Private 基準年月_全利用者数 As Integer
    ''' <summary>
    ''' Sum of the four prior-year household-type counts, computed at the end of calc統計情報_統計情報ページ.
    ''' </summary>
    Private 前年同月_全利用者数 As Integer

    ''' <summary>
    ''' Statistics-page figures formatted with two places. 給付管理延べ件数 is derived from the
    ''' application-category totals; 勤務延べ時間数 and 常勤換算算定員数 are passed to the c統計情報 sums; 平均給付管理件数
    ''' comes from Calc支援費_取り扱い件数 applied to the first two.
    ''' </summary>
    Private 給付管理延べ件数 As Double
    Private 勤務延べ時間数 As Double
    Private 常勤換算算定員数 As Double
    Private 平均給付管理件数 As Double

    ''' <summary>
    ''' Reference-month household-type counts; their sum becomes 基準年月_全利用者数 and they feed the
    ''' household pie.
    ''' </summary>
    Private 人数_ひとり暮らし As Integer
    Private 人数_夫婦のみ世帯 As Integer
    Private 人数_その他家族と同居など As Integer
    Private 人数_未設定 As Integer

    ''' <summary>
    ''' Reference-month counts by sex and care level, passed to Sum合計_ケアマネごと before showPage reads
    ''' them. showPage recomputes the total from 経過介護 and 要介護1 to 5 for both sexes only, leaving out
    ''' 要支援1, 要支援2 and 事業.
    ''' </summary>
    Private 基準年月_人数_要介護合計 As Integer
    Private 基準年月_男性人数_要支援1 As Integer
    Private 基準年月_男性人数_要支援2 As Integer
    Private 基準年月_男性人数_経過介護 As Integer
    Private 基準年月_男性人数_要介護1 As Integer
    Private 基準年月_男性人数_要介護2 As Integer
    Private 基準年月_男性人数_要介護3 As Integer
    Private 基準年月_男性人数_要介護4 As Integer
    Private 基準年月_男性人数_要介護5 As Integer
    Private 基準年月_男性人数_事業 As Integer
    Private 基準年月_女性人数_要支援1 As Integer
    Private 基準年月_女性人数_要支援2 As Integer
    Private 基準年月_女性人数_経過介護 As Integer
    Private 基準年月_女性人数_要介護1 As Integer
    Private 基準年月_女性人数_要介護2 As Integer
    Private 基準年月_女性人数_要介護3 As Integer
    Private 基準年月_女性人数_要介護4 As Integer
    Private 基準年月_女性人数_要介護5 As Integer
    Private 基準年月_女性人数_事業 As Integer

    ''' <summary>
    ''' Same layout as the reference-month counts, but for the same month one year earlier; they are
    ''' used for the prior-year pie and the year-on-year ratios.
    ''' </summary>
    Private 前年同月_人数_要介護合計 As Integer
    Private 前年同月_男性人数_要支援1 As Integer
    Private 前年同月_男性人数_要支援2 As Integer
    Private 前年同月_男性人数_経過介護 As Integer
    Private 前年同月_男性人数_要介護1 As Integer
    Private 前年同月_男性人数_要介護2 As Integer
    Private 前年同月_男性人数_要介護3 As Integer
    Private 前年同月_男性人数_要介護4 As Integer
    Private 前年同月_男性人数_要介護5 As Integer
    Private 前年同月_男性人数_事業 As Integer
    Private 前年同月_女性人数_要支援1 As Integer
    Private 前年同月_女性人数_要支援2 As Integer
    Private 前年同月_女性人数_経過介護 As Integer
    Private 前年同月_女性人数_要介護1 As Integer
    Private 前年同月_女性人数_要介護2 As Integer
    Private 前年同月_女性人数_要介護3 As Integer
    Private 前年同月_女性人数_要介護4 As Integer
    Private 前年同月_女性人数_要介護5 As Integer
    Private 前年同月_女性人数_事業 As Integer

    ''' <summary>
    ''' Per-care-manager aggregate shared by both calc methods. The status page clears it first. The
    ''' statistics page passes it through the reference-month builder, the benefit-management
    ''' builder and then the prior-year builder, taking sums between the steps.
    ''' </summary>
    Public CareManagerList As List(Of c統計情報.cCareManager) = New List(Of c統計情報.cCareManager)()
    ''' <summary>
    ''' Per-office tallies, recreated on every status-page calculation. CreateJigyosyoData is given
    ''' a key and this list. The key is the provider office number in 居宅支援 mode and the corporation
    ''' name in service-provision mode.
    ''' </summary>
    Private m事業所集計リスト As List(Of c統計情報.cJigyosyo_Data)
    ''' <summary>
    ''' The form this class drives. Its events reach this class through WithEvents and through the
    ''' AddHandler calls in AddHandler_Sub.
    ''' </summary>
    Private WithEvents クライアントForm As f実績管理_TOP画面 = New f実績管理_TOP画面()

#End Region

#Region "[開始]  c画面_基本_Shift_JIS"

    '    ==================================================================================================================
    '       [開始]  c画面_基本_Shift_JIS
    '    ==================================================================================================================
    Sub New()
        ' The base constructor runs first. The controls hidden next stay hidden until
        ' クライアントForm_Myプログラム開始 shows them again after the first page has been drawn.
        MyBase.New()

        初期処理前_コントロール非表示()

        With クライアントForm
            ' Background images are chosen by Run.MajorNo, and the description image by
            ' Run.MinorNo.
            .PictureBox1.Image = RunNew_タブボタン_タブシート.GetTOP画面背景Image(Run.MajorNo)
            .PictureBox2.Image = RunNew_タブボタン_タブシート.GetTOP画面背景Image(Run.MajorNo)
            .pic背景_機能説明.Image = RunNew_タブボタン_タブシート.Get機能説明Image(Run.MinorNo)

            .zBase基準年月.Top = 120 'デザインTimeでの設定が反映されない
            .zBase基準年月.Left = 100 'デザインTimeでの設定が反映されない
            ' The status panel is the reference frame. The description and statistics panels below
            ' copy its size and position so all three overlap exactly, and dispPage only has to
            ' change their z-order.
            .zBase設定現況.Width = 1020
            .zBase設定現況.Height = 667
            .zBase設定現況.Top = 0
            .zBase設定現況.Left = 0
            ' Resets the panel's numeric design-time values before any figure has been calculated.
            c統計情報.Clear数値項目_デザイン値(.zBase設定現況)

            .zBase機能説明.Width = .zBase設定現況.Width
            .zBase機能説明.Height = .zBase設定現況.Height
            .zBase機能説明.Top = .zBase設定現況.Top
            .zBase機能説明.Left = .zBase設定現況.Left

            .zBase統計情報.Width = .zBase設定現況.Width
            .zBase統計情報.Height = .zBase設定現況.Height
            .zBase統計情報.Top = .zBase設定現況.Top
            .zBase統計情報.Left = .zBase設定現況.Left
            c統計情報.Clear数値項目_デザイン値(.zBase統計情報)

            ' In 居住 mode the page buttons are hidden and the start page is forced to 2, so only
            ' the description page is reachable.
            If FCLib.fc.Is居住モード Then
                Run.PageNo = 2
                .btn表示内容_機能説明.Visible = False
                .btn表示内容_設定現況.Visible = False
                .btn表示内容_統計情報.Visible = False
            Else
                ' Copying the selected colours into the disabled colours makes a button look
                ' selected while dispPage disables it to mark the current page.
                With .btn表示内容_機能説明
                    ._My無効_文字色 = ._My選択中_文字色
                    ._My無効_表面色 = ._My選択中_表面色
                    ._My無効_左上枠色 = ._My選択中_左上枠色
                    ._My無効_右下枠色 = ._My選択中_右下枠色
                End With

                With .btn表示内容_設定現況
                    ' Without the status permission the button stays disabled and the start page
                    ' becomes 2. The statistics button below follows the same rule, so a user
                    ' lacking either permission opens on the description page.
                    If PropRes.IsUser設定現況_スケジュール実績 Then
                        ._My無効_文字色 = ._My選択中_文字色
                        ._My無効_表面色 = ._My選択中_表面色
                        ._My無効_左上枠色 = ._My選択中_左上枠色
                        ._My無効_右下枠色 = ._My選択中_右下枠色

                    Else
                        .Enabled = False
                        Run.PageNo = 2
                    End If
                End With

                With .btn表示内容_統計情報
                    If PropRes.IsUser統計情報_スケジュール実績 Then
                        ._My無効_文字色 = ._My選択中_文字色
                        ._My無効_表面色 = ._My選択中_表面色
                        ._My無効_左上枠色 = ._My選択中_左上枠色
                        ._My無効_右下枠色 = ._My選択中_右下枠色
                    Else
                        .Enabled = False
                        Run.PageNo = 2
                    End If
                End With

            End If

            ' Service-provision mode hides the average-benefit group and shifts the office group
            ' and its report chart by 20 pixels. It also renames labels for support-office
            ' reporting and for billing targets.
            If FCLib.fc.Isサービス提供モード Then
                .grp介護支援専門員１人当たりの平均給付管理件数.Visible = False

                ' The office group keeps its bottom edge: a group at Top 300 with Height 200 ends
                ' at 500, and after the shift it is Top 320 with Height 180, still ending at 500.
                Dim h移動量 As Integer = 20
                With .grp事業所状況
                    .Top += h移動量
                    .Height -= h移動量
                End With
                .lbl提供事業所実績報告確認状況.Top -= h移動量
                .lbl提供事業所実績報告確認状況.Text = "<支援事業所実績報告確認状況>"
                .My円グラフ_提供事業所実績報告確認状況.Top -= h移動量
                .zBase事業所状況_割合.Top -= h移動量

                .Label25.Text = "（基準年月での居宅介護支援の事業所数）"
                .Label25.Left -= 10

                .lbl確定状態.Text = "請求対象"
                .lbl暫定状態.Text = "請求対象外"

            End If

        End With


        '2018.11.22 - S
        '   .Load 時(InitializeMyControl)に、業務共通データ、利用者共通データは初期状態に。
        '   InitializeMyControl時にIGcmb基準年月が設定される(イベント発生に伴う)ため、
        '   Selected基準年月に初期値である端数処理をかけた値を設定したのちにココで値を設定する。
        c統計情報.MakeCombo基準年月(クライアントForm.cmb対象年月)

        ' Handlers are attached only after the combo has been filled, so filling it does not call
        ' クライアントForm_cmb対象年月Click.
        AddHandler_Sub()

        ' Registers this form with Run and marks its load as complete.
        Run.クライアントForm = クライアントForm
        Run.クライアントFormLoadCompeted = True

        Dim myList_項目 As List(Of cItemData) = MyBase.CreateControlList()

    End Sub

    ''' <summary>
    ''' Runs the first display and every redisplay after a month change. It refreshes and pumps
    ''' messages so the form paints, draws Run.PageNo under a wait cursor, shows the controls hidden
    ''' by the constructor and puts focus on the status panel.
    ''' </summary>
    Public Overrides Sub クライアントForm_Myプログラム開始()

        With クライアントForm
            .Refresh()
            FCLib.fc._DoEvents()

            Using New cWaitカーソル(Run.メインフレームForm, True)
                'ページ呼び出し専用処理
                '2018.10.29 - S
                dispPage(Run.PageNo)
            End Using

            '初期処理前_コントロール全表示
            初期処理前_コントロール全表示(New Control() {.zBase基準年月, .Myサービス種類ボタン1})

            '2018.10.23 - S
            '初期状態のフォーカス位置設定
            .zBase設定現況.Focus()
        End With
    End Sub


    Public Overrides Sub クライアントForm_Nothing()
        'DB切り離しCallは、Runにて実施
        Me.クライアントForm = Nothing
    End Sub

    ''' <summary>
    ''' Returns Nothing, since this screen keeps no base data object.
    ''' </summary>
    Public Overrides Function Getデータ_基本() As cデータ_基本
        Return Nothing
    End Function

    Public Overrides Function Getフォーム_クライアント() As System.Windows.Forms.Form
        Return Me.クライアントForm
    End Function

    ''' <summary>
    ''' Returns True for both new and existing data.
    ''' </summary>
    Public Overrides Function IsDataOK(ByVal isNew As Boolean) As Boolean

        '暫定処理
        Return True

    End Function

    ''' <summary>
    ''' VisibleChanged handler that shows the category list while the form is visible and hides it
    ''' otherwise. The Nothing check covers events that arrive after クライアントForm_Nothing has cleared
    ''' the form.
    ''' </summary>
    Private Sub クライアントForm_最小化(ByVal sender As Object, ByVal e As EventArgs)

        If Me.クライアントForm Is Nothing Then
            Exit Sub
        End If

        If Me.クライアントForm.Visible Then
            カテゴリ別共通リスト_通常表示()
        Else
            カテゴリ別共通リスト_非表示()
        End If

    End Sub

    ''' <summary>
    ''' Wires the visibility change, the three page buttons, the month combo and the service-kind
    ''' button. The page buttons only set Run.PageNo and call dispPage.
    ''' </summary>
    Private Sub AddHandler_Sub()

        With Me.クライアントForm
            AddHandler .VisibleChanged, AddressOf クライアントForm_最小化

            AddHandler .btn表示内容_機能説明._MyClick, AddressOf クライアントForm_btn機能説明Click
            AddHandler .btn表示内容_設定現況._MyClick, AddressOf クライアントForm_btn設定現況Click
            AddHandler .btn表示内容_統計情報._MyClick, AddressOf クライアントForm_btn統計情報Click
            AddHandler .cmb対象年月.SelectedIndexChanged, AddressOf クライアントForm_cmb対象年月Click
            AddHandler .Myサービス種類ボタン1.btnサービス種類Click, AddressOf クライアントForm_サービス種類ボタン_Click
        End With

    End Sub

    Private Sub クライアントForm_btnヘルパーアサインの起動Click(ByVal sender As Object, ByVal e As EventArgs)

    End Sub

    ''' <summary>
    ''' On a month change, the combo's internal key is parsed as a date and stored as an integer
    ''' year-month in the shared selection. The user list is moved to that month, and the whole
    ''' start routine reruns, so the current page is recalculated for the new month.
    ''' </summary>
    Private Sub クライアントForm_cmb対象年月Click(ByVal sender As Object, ByVal e As EventArgs)

        Dim myCmb As System.Windows.Forms.ComboBox
        ' The cast needs a ComboBox sender; only cmb対象年月 is wired to this handler.
        myCmb = CType(sender, System.Windows.Forms.ComboBox)

        Dim mDate As Date = (DateJp.CDate(CType(myCmb.SelectedItem, cComboData).内部キー))
        mFirstCare_共通情報.Selected基準年月 = (FCLib.fc.d日付関係.西暦YM_Int(mDate))

        '利用者共通データを任意の基準年月に更新する
        m利用者リスト.Select基準年月((mDate))

        'ページ呼び出し専用処理
        クライアントForm_Myプログラム開始()


    End Sub


    Private Sub クライアントForm_btn機能説明Click(ByVal sender As Object, ByVal e As EventArgs)

        ' Run.PageNo keeps the chosen page, so a later month change redraws the same page.
        Run.PageNo = 2

        'ページ呼び出し専用処理
        dispPage(Run.PageNo)


    End Sub

    Private Sub クライアントForm_btn統計情報Click(ByVal sender As Object, ByVal e As EventArgs)

        Run.PageNo = 1

        'ページ呼び出し専用処理
        dispPage(Run.PageNo)

    End Sub

    Private Sub クライアントForm_btn設定現況Click(ByVal sender As Object, ByVal e As EventArgs)

        Run.PageNo = 0

        'ページ呼び出し専用処理
        dispPage(Run.PageNo)

    End Sub

    ''' <summary>
    ''' Recalculates for pages 0 and 1 only. It then sets the buttons so the current page's button
    ''' is selected and disabled while the others follow the user's permissions. The other two
    ''' panels go to the back, showPage draws the fields, and the function-button and month panels
    ''' are kept on top.
    ''' </summary>
    Private Sub dispPage(ByVal pNo As Integer)

        With Me.クライアントForm

            Select Case pNo
                Case 0
                    ' Must come before showPage, which only formats the fields this call fills.
                    Call calc統計情報_設定現況ページ()

                    .zBase基準年月.Visible = True

                    With .btn表示内容_設定現況
                        ._MyIs選択状態 = True
                        .Enabled = False
                        .Refresh()
                    End With

                    With .btn表示内容_統計情報
                        ._MyIs選択状態 = False
                        .Enabled = FCLib.PropRes.IsUser統計情報_スケジュール実績
                        .Refresh()
                    End With

                    With .btn表示内容_機能説明
                        ._MyIs選択状態 = False
                        .Enabled = True
                        .Refresh()
                    End With

                    .Myサービス種類ボタン1.Visible = False


                    ' With the other two panels sent back, the status panel is in front, because
                    ' all three share the same bounds.
                    .zBase統計情報.SendToBack()
                    .zBase機能説明.SendToBack()

                Case 1
                    Call calc統計情報_統計情報ページ()

                    .zBase基準年月.Visible = True

                    With .btn表示内容_設定現況
                        ._MyIs選択状態 = False
                        .Enabled = FCLib.PropRes.IsUser設定現況_スケジュール実績
                        .Refresh()
                    End With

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

                    .zBase設定現況.SendToBack()
                    .zBase機能説明.SendToBack()

                    ' The service-kind button appears only in service-provision mode when neither
                    ' the combined nor the small-scale multi-function edition is authorised. Its
                    ' selection becomes strSuroku in calc統計情報_統計情報ページ.
                    If FCLib.fc.Isサービス提供モード Then
                        If fc_.Is複合型サービス版_認証済み OrElse FCLib.fc.Is小規模多機能版_認証済み Then
                            .Myサービス種類ボタン1.Visible = False

                        Else
                            With .Myサービス種類ボタン1
                                .Visible = True
                                .BringToFront()
                                .Top = 120
                                .Left = 700
                            End With

                            .Myサービス種類ボタン1.Visible = True    'サービス提供のみ
                        End If
                    Else
                        .Myサービス種類ボタン1.Visible = False

                    End If

                ' The description page needs no calculation and hides the month selector.
                Case 2

                    .zBase基準年月.Visible = False

                    With .btn表示内容_設定現況
                        ._MyIs選択状態 = False
                        .Enabled = FCLib.PropRes.IsUser設定現況_スケジュール実績
                        .Refresh()

                    End With

                    With .btn表示内容_統計情報
                        ._MyIs選択状態 = False
                        .Enabled = FCLib.PropRes.IsUser統計情報_スケジュール実績
                        .Refresh()
                    End With

                    With .btn表示内容_機能説明
                        ._MyIs選択状態 = True
                        .Enabled = False
                        .Refresh()
                    End With

                    .zBase統計情報.SendToBack()
                    .zBase設定現況.SendToBack()

                    .Myサービス種類ボタン1.Visible = False

            End Select

            ' showPage branches on Run.PageNo, not on pNo.
            showPage(pNo)

            .zBase機能ボタン.BringToFront()
            .zBase基準年月.BringToFront()
        End With

    End Sub

    ''' <summary>
    ''' Writes the fields computed by the calc methods into the form. Page 0 draws three pie charts
    ''' with counts and ratios. Page 1 draws the household and care-level charts, the per-sex
    ''' breakdowns and the year-on-year changes. Page 2 writes nothing.
    ''' </summary>
    Private Sub showPage(ByVal pNo As Integer)

        Dim mColor1 As Color = Color.FromArgb(235, 235, 235)

        With Me.クライアントForm

            If Run.PageNo = 0 Then
                .lbl全利用者数.Text = c統計情報.EditNum(全利用者数, "#,##0")

                Call set無効利用者情報(.lbl無効利用者コメント_設定現況)

                ' Draw円グラフと統計情報 takes parallel arrays in which the value, count label, slice
                ' colour and ratio label at the same index belong together, so all four arrays
                ' must keep the same order and length.
                c統計情報.Draw円グラフと統計情報(
                    .My円グラフ_実績状態設定状況,
                    New Integer() {実績確定利用者数, 実績暫定利用者数, 実績データなし利用者数},
                    New Label() {.lbl人数_確定状態, .lbl人数_暫定状態, .lbl人数_設定状況データなし},
                    New Color() {.panel色_確定状態.BackColor, .panel色_暫定状態.BackColor, .panel色_チェック状況データなし.BackColor},
                        New Label() {.lbl割合_確定状態, .lbl割合_暫定状態, .lbl割合_設定状況データなし}
                )

                ' The no-data slice here has the same value and colour panel as in the chart
                ' above, because チェック状況データなし利用者数 was copied from 実績データなし利用者数.
                c統計情報.Draw円グラフと統計情報(
                    .My円グラフ_利用者実施チェック状況,
                    New Integer() {全チェック利用者数, 一部チェック利用者数, チェックなし利用者数, チェック状況データなし利用者数},
                    New Label() {.lbl人数_全チェック, .lbl人数_一部あり, .lbl人数_チェックなし, .lbl人数_チェック状況データなし},
                    New Color() {.panel色_全チェック.BackColor, .panel色_一部あり.BackColor, .panel色_チェックなし.BackColor, .panel色_チェック状況データなし.BackColor},
                        New Label() {.lbl割合_全チェック, .lbl割合_一部あり, .lbl割合_チェックなし, .lbl割合_チェック状況データなし}
                )

                .lbl全事業所数.Text = c統計情報.EditNum(全事業所数, "#,##0")
                c統計情報.Draw円グラフと統計情報(
                    .My円グラフ_提供事業所実績報告確認状況,
                    New Integer() {報告完了件数, 一部報告件数, 未報告件数},
                    New Label() {.lbl件数_報告完了, .lbl件数_一部報告, .lbl件数_未報告},
                    New Color() {.panel色_報告完了.BackColor, .panel色_一部報告.BackColor, .panel色_未報告.BackColor},
                        New Label() {.lbl割合_報告完了, .lbl割合_一部報告, .lbl割合_未報告}
                )

            ElseIf Run.PageNo = 1 Then

                前年同月_人数_要介護合計 = 前年同月_男性人数_経過介護 + 前年同月_女性人数_経過介護 +
                        前年同月_男性人数_要介護1 + 前年同月_女性人数_要介護1 + 前年同月_男性人数_要介護2 + 前年同月_女性人数_要介護2 +
                        前年同月_男性人数_要介護3 + 前年同月_女性人数_要介護3 + 前年同月_男性人数_要介護4 + 前年同月_女性人数_要介護4 +
                        前年同月_男性人数_要介護5 + 前年同月_女性人数_要介護5

                ' The prior-year total just summed covers 経過介護 and 要介護1 to 5 for both sexes and
                ' leaves out 要支援1, 要支援2 and 事業. It is shown with thousands separators.
                .lbl人数_前年同月合計.Text = c統計情報.EditNum(前年同月_人数_要介護合計, "#,##0") & " 名"

                基準年月_人数_要介護合計 = 基準年月_男性人数_経過介護 + 基準年月_女性人数_経過介護 +
                        基準年月_男性人数_要介護1 + 基準年月_女性人数_要介護1 + 基準年月_男性人数_要介護2 + 基準年月_女性人数_要介護2 +
                        基準年月_男性人数_要介護3 + 基準年月_女性人数_要介護3 + 基準年月_男性人数_要介護4 + 基準年月_女性人数_要介護4 +
                        基準年月_男性人数_要介護5 + 基準年月_女性人数_要介護5

                .lbl人数_基準年月合計.Text = c統計情報.EditNum(基準年月_人数_要介護合計, "#,##0") & " 名"

                'ページ呼び出し専用処理
                Call set無効利用者情報(.lbl無効利用者コメント_統計情報)

                ' These four figures use the same formatter as the ratio below, with 2 instead of
                ' 1 and no " %" suffix.
                .lbl給付管理延べ件数.Text = c統計情報.EditPercent(給付管理延べ件数, 2)
                .lbl勤務時間延べ時間数.Text = c統計情報.EditPercent(勤務延べ時間数, 2)
                .lbl常勤換算算定員数.Text = c統計情報.EditPercent(常勤換算算定員数, 2)
                .lbl平均給付管理件数.Text = c統計情報.EditPercent(平均給付管理件数, 2)

                ' The year-on-year change is the absolute difference over the prior-year total
                ' times 100, with the sign added by hand. For example, 110 now against 100 before
                ' gives 10 / 100 * 100 = 10, shown as "+", 10 at one place and " %". Equal totals
                ' take the else branch and get "-". A zero prior-year total shows only " %", which
                ' avoids dividing by zero.
                If 前年同月_人数_要介護合計 > 0 Then
                    If 基準年月_人数_要介護合計 > 前年同月_人数_要介護合計 Then
                        .lbl割合_比率.Text = "+" & c統計情報.EditPercent(CDbl(基準年月_人数_要介護合計 - 前年同月_人数_要介護合計) / CDbl(前年同月_人数_要介護合計) * 100, 1) & " %"
                    Else
                        .lbl割合_比率.Text = "-" & c統計情報.EditPercent(CDbl(前年同月_人数_要介護合計 - 基準年月_人数_要介護合計) / CDbl(前年同月_人数_要介護合計) * 100, 1) & " %"
                    End If
                Else
                    .lbl割合_比率.Text = " %"
                End If

                ' The household chart and both care-level charts pass an extra " 名" argument that
                ' the status-page charts do not.
                c統計情報.Draw円グラフと統計情報(
                    .My円グラフ_世帯類型比率,
                    New Integer() {人数_ひとり暮らし, 人数_夫婦のみ世帯, 人数_その他家族と同居など, 人数_未設定},
                    New Label() {.lbl人数_ひとり暮らし, .lbl人数_夫婦のみ世帯, .lbl人数_その他家族と同居など, .lbl人数_未設定},
                    New Color() {.panel色_ひとり暮らし.BackColor, .panel色_夫婦のみ世帯.BackColor, .panel色_その他家族と同居など.BackColor, .panel色_未設定.BackColor},
                            New Label() {.lbl割合_ひとり暮らし, .lbl割合_夫婦のみ世帯, .lbl割合_その他家族と同居など, .lbl割合_未設定}, " 名"
                )

                '① 前年同月データ 円グラフ
                c統計情報.Draw円グラフと統計情報(
                    .My円グラフ_前年同月,
                    New Integer() {前年同月_男性人数_要支援1 + 前年同月_女性人数_要支援1,
                                   前年同月_男性人数_要支援2 + 前年同月_女性人数_要支援2,
                                   前年同月_男性人数_経過介護 + 前年同月_女性人数_経過介護,
                                   前年同月_男性人数_要介護1 + 前年同月_女性人数_要介護1,
                                   前年同月_男性人数_要介護2 + 前年同月_女性人数_要介護2,
                                   前年同月_男性人数_要介護3 + 前年同月_女性人数_要介護3,
                                   前年同月_男性人数_要介護4 + 前年同月_女性人数_要介護4,
                                   前年同月_男性人数_要介護5 + 前年同月_女性人数_要介護5,
                                   前年同月_男性人数_事業 + 前年同月_女性人数_事業 },
                    New Label() {.lbl人数_前年同月_要支援1, .lbl人数_前年同月_要支援2, Nothing, .lbl人数_前年同月_要介護1, .lbl人数_前年同月_要介護2, .lbl人数_前年同月_要介護3, .lbl人数_前年同月_要介護4, .lbl人数_前年同月_要介護5, .lbl人数_前年同月_事業},
                    New Color() {.panel色_前年同月_要支援1.BackColor, .panel色_前年同月_要支援2.BackColor, Nothing, .panel色_前年同月_要介護1.BackColor, .panel色_前年同月_要介護2.BackColor, .panel色_前年同月_要介護3.BackColor, .panel色_前年同月_要介護4.BackColor,
                                            .panel色_前年同月_要介護5.BackColor, .panel色_前年同月_事業.BackColor},
                    New Label() {.lbl割合_前年同月_要支援1, .lbl割合_前年同月_要支援2, Nothing, .lbl割合_前年同月_要介護1, .lbl割合_前年同月_要介護2, .lbl割合_前年同月_要介護3, .lbl割合_前年同月_要介護4, .lbl割合_前年同月_要介護5, .lbl割合_前年同月_事業}, " 名"
                )

                '② 基準年月データ 円グラフ
                c統計情報.Draw円グラフと統計情報(
                    .My円グラフ_基準年月,
                    New Integer() {基準年月_男性人数_要支援1 + 基準年月_女性人数_要支援1,
                                   基準年月_男性人数_要支援2 + 基準年月_女性人数_要支援2,
                                   基準年月_男性人数_経過介護 + 基準年月_女性人数_経過介護,
                                   基準年月_男性人数_要介護1 + 基準年月_女性人数_要介護1,
                                   基準年月_男性人数_要介護2 + 基準年月_女性人数_要介護2,
                                   基準年月_男性人数_要介護3 + 基準年月_女性人数_要介護3,
                                   基準年月_男性人数_要介護4 + 基準年月_女性人数_要介護4,
                                   基準年月_男性人数_要介護5 + 基準年月_女性人数_要介護5,
                                   基準年月_男性人数_事業 + 基準年月_女性人数_事業},
                    New Label() {.lbl人数_基準年月_要支援1, .lbl人数_基準年月_要支援2, Nothing, .lbl人数_基準年月_要介護1, .lbl人数_基準年月_要介護2, .lbl人数_基準年月_要介護3, .lbl人数_基準年月_要介護4, .lbl人数_基準年月_要介護5, .lbl人数_基準年月_事業},
                    New Color() {.panel色_基準年月_要支援1.BackColor, .panel色_基準年月_要支援2.BackColor, Nothing, .panel色_基準年月_要介護1.BackColor, .panel色_基準年月_要介護2.BackColor, .panel色_基準年月_要介護3.BackColor,
                                        .panel色_基準年月_要介護4.BackColor,
                                        .panel色_基準年月_要介護5.BackColor, .panel色_基準年月_事業.BackColor},
                    New Label() {.lbl割合_基準年月_要支援1, .lbl割合_基準年月_要支援2, Nothing, .lbl割合_基準年月_要介護1, .lbl割合_基準年月_要介護2, .lbl割合_基準年月_要介護3, .lbl割合_基準年月_要介護4, .lbl割合_基準年月_要介護5, .lbl割合_基準年月_事業}, " 名"
                )

                ' Both care-level charts above pass the 経過介護 sum with Nothing in its label and
                ' colour slots, so no label shows that value on its own. Per-sex 経過介護 counts
                ' appear only inside the sex totals below.
                .lbl男性人数_基準年月_要介護1.Text = c統計情報.EditNum(基準年月_男性人数_要介護1, "##0") & " 名"
                .lbl男性人数_基準年月_要介護2.Text = c統計情報.EditNum(基準年月_男性人数_要介護2, "##0") & " 名"
                .lbl男性人数_基準年月_要介護3.Text = c統計情報.EditNum(基準年月_男性人数_要介護3, "##0") & " 名"
                .lbl男性人数_基準年月_要介護4.Text = c統計情報.EditNum(基準年月_男性人数_要介護4, "##0") & " 名"
                .lbl男性人数_基準年月_要介護5.Text = c統計情報.EditNum(基準年月_男性人数_要介護5, "##0") & " 名"

                ' The male total uses the same six levels as the overall total, so h plus i always
                ' equals 基準年月_人数_要介護合計.
                Dim h As Integer = 基準年月_男性人数_経過介護 + 基準年月_男性人数_要介護1 + 基準年月_男性人数_要介護2 + 基準年月_男性人数_要介護3 + 基準年月_男性人数_要介護4 + 基準年月_男性人数_要介護5

                .lbl男性人数_基準年月_合計.Text = c統計情報.EditNum(h, "##0") & " 名"
                .lbl男性人数_基準年月_要支援1.Text = c統計情報.EditNum(基準年月_男性人数_要支援1, "##0") & " 名"
                .lbl男性人数_基準年月_要支援2.Text = c統計情報.EditNum(基準年月_男性人数_要支援2, "##0") & " 名"
                .lbl男性人数_基準年月_事業.Text = c統計情報.EditNum(基準年月_男性人数_事業, "##0") & " 名"

                .lbl女性人数_基準年月_要介護1.Text = c統計情報.EditNum(基準年月_女性人数_要介護1, "##0") & " 名"
                .lbl女性人数_基準年月_要介護2.Text = c統計情報.EditNum(基準年月_女性人数_要介護2, "##0") & " 名"
                .lbl女性人数_基準年月_要介護3.Text = c統計情報.EditNum(基準年月_女性人数_要介護3, "##0") & " 名"
                .lbl女性人数_基準年月_要介護4.Text = c統計情報.EditNum(基準年月_女性人数_要介護4, "##0") & " 名"
                .lbl女性人数_基準年月_要介護5.Text = c統計情報.EditNum(基準年月_女性人数_要介護5, "##0") & " 名"

                Dim i As Integer = 基準年月_女性人数_経過介護 + 基準年月_女性人数_要介護1 + 基準年月_女性人数_要介護2 + 基準年月_女性人数_要介護3 + 基準年月_女性人数_要介護4 + 基準年月_女性人数_要介護5

                .lbl女性人数_基準年月_合計.Text = c統計情報.EditNum(i, "##0") & " 名"
                .lbl女性人数_基準年月_要支援1.Text = c統計情報.EditNum(基準年月_女性人数_要支援1, "##0") & " 名"
                .lbl女性人数_基準年月_要支援2.Text = c統計情報.EditNum(基準年月_女性人数_要支援2, "##0") & " 名"
                .lbl女性人数_基準年月_事業.Text = c統計情報.EditNum(基準年月_女性人数_事業, "##0") & " 名"

                ' These labels repeat the two totals written earlier, but with "##0" and so
                ' without thousands separators.
                .lbl人数_前年同月_合計.Text = c統計情報.EditNum(前年同月_人数_要介護合計, "##0") & " 名"
                .lbl人数_基準年月_合計.Text = c統計情報.EditNum(基準年月_人数_要介護合計, "##0") & " 名"
                ' Prior-year per-sex totals over the same six levels; they are compared below with
                ' h and i.
                Dim m前年同月_男性_総数 As Integer = 前年同月_男性人数_経過介護 + 前年同月_男性人数_要介護1 + 前年同月_男性人数_要介護2 + 前年同月_男性人数_要介護3 + 前年同月_男性人数_要介護4 + 前年同月_男性人数_要介護5

                Dim m前年同月_女性_総数 As Integer = 前年同月_女性人数_経過介護 + 前年同月_女性人数_要介護1 + 前年同月_女性人数_要介護2 + 前年同月_女性人数_要介護3 + 前年同月_女性人数_要介護4 + 前年同月_女性人数_要介護5

                ' Same sign-and-magnitude ratio as the overall one, but without the " %" suffix. A
                ' zero prior-year total blanks the label instead of dividing.
                If m前年同月_男性_総数 > 0 Then
                    If h > m前年同月_男性_総数 Then
                        .lbl男性割合_基準年月_合計.Text = "+" & c統計情報.EditPercent(CDbl(h - m前年同月_男性_総数) / CDbl(m前年同月_男性_総数) * 100, 1)
                    Else
                        .lbl男性割合_基準年月_合計.Text = "-" & c統計情報.EditPercent(CDbl(m前年同月_男性_総数 - h) / CDbl(m前年同月_男性_総数) * 100, 1)
                    End If
                Else
                    .lbl男性割合_基準年月_合計.Text = ""
                End If

                If m前年同月_女性_総数 > 0 Then
                    If i > m前年同月_女性_総数 Then
                        .lbl女性割合_基準年月_合計.Text = "+" & c統計情報.EditPercent(CDbl(i - m前年同月_女性_総数) / CDbl(m前年同月_女性_総数) * 100, 1)
                    Else
                        .lbl女性割合_基準年月_合計.Text = "-" & c統計情報.EditPercent(CDbl(m前年同月_女性_総数 - i) / CDbl(m前年同月_女性_総数) * 100, 1)
                    End If
                Else
                    .lbl女性割合_基準年月_合計.Text = ""
                End If

            End If

        End With
    End Sub

    ''' <summary>
    ''' Writes the invalid-user count on the given label and puts the names, one per vbCr-separated
    ''' line, in its tooltip. It reads 統計情報_無効利用者指名リスト as the most recent calc method left it.
    ''' </summary>
    Private Sub set無効利用者情報(ByVal iLabel As Label)
        iLabel.Text = String.Format("※無効の利用者 {0} 名を含みます。", 統計情報_無効利用者指名リスト.Count)

        Dim mTip As String = "【無効利用者名】"
        For Each s As String In 統計情報_無効利用者指名リスト
            mTip &= vbCr & s
        Next

        クライアントForm.ToolTip1.SetToolTip(iLabel, mTip)

    End Sub

    ''' <summary>
    ''' Redraws the statistics page so the newly chosen service kind reaches calc統計情報_統計情報ページ.
    ''' </summary>
    Private Sub クライアントForm_サービス種類ボタン_Click(ByVal sender As Object, ByVal e As EventArgs)
        dispPage(1)
    End Sub

    Public Overrides Sub bcカテゴリ別共通リスト_Refresh()

    End Sub

    Public Overrides Sub カテゴリ別共通リスト_Clicking(ByRef isCancel As Boolean)

    End Sub

    Public Overrides Sub カテゴリ別共通リスト_Click(ByVal hokensyaNo As String)

    End Sub

    ''' <summary>
    ''' Builds the status-page figures for the combo month. c統計情報 fills CareManagerList and the name
    ''' lists, and the per-manager subtotals give the three result-state counts. A scan of the
    ''' month's unit rows then sorts each user into a check-status class and tallies offices. With
    ''' no month selected it returns early and leaves the previous field values in place.
    ''' </summary>
    Private Sub calc統計情報_設定現況ページ()
        ' Starts from an empty list so no entries remain from the previous calculation.
        Me.CareManagerList.Clear()

        Dim wCmbValue As FCLib.cComboData
        Dim wKikan As Date
        Dim wAdo As cAdo


        wCmbValue = Me.クライアントForm.cmb対象年月.SelectedItem
        If wCmbValue Is Nothing Then
            Exit Sub
        End If
        wKikan = DateJp.CDate(wCmbValue.内部キー)

        ' The designation is the home-support value in 居宅支援 mode and 0 in any other mode.
        Dim txnNo As FCLib.en.居宅介護支援事業所_指定
        txnNo = 0
        If fc.Is居宅支援モード Then
            txnNo = FCLib.en.居宅介護支援事業所_指定.指定_事業所_居宅
        ElseIf fc.Isサービス提供モード Then
            txnNo = 0
        End If

        ' Fills 全利用者数, CareManagerList and the four name lists for the selected month.
        c統計情報.Makeスケジュール実績作成状況リスト(txnNo, DateJp.CDate(wCmbValue.内部キー), False, 全利用者数, Me.CareManagerList, 統計情報_全利用者氏名リスト, 統計情報_無効利用者指名リスト, 統計情報_申請中利用者氏名リスト, 統計情報_その他利用者氏名リスト, False)

        Dim w確定_暫定済み人数 As Integer = 0
        Dim w確定_未設定あり人数 As Integer = 0
        Dim w知事届け_暫定済み人数 As Integer = 0
        Dim w知事届け_暫定未設定あり人数 As Integer = 0
        Dim wチェック状況データなし_暫定済み人数 As Integer = 0
        Dim wチェック状況データなし_未設定あり人数 As Integer = 0

        ' The six subtotals come back in pairs, and each result state adds its two parts. For
        ' example, 12 plus 3 confirmed-state users give 実績確定利用者数 = 15.
        Call c統計情報.Sum合計_ケアマネごと(Me.CareManagerList, w確定_暫定済み人数, w確定_未設定あり人数, w知事届け_暫定済み人数, w知事届け_暫定未設定あり人数, wチェック状況データなし_暫定済み人数, wチェック状況データなし_未設定あり人数)

        実績確定利用者数 = w確定_暫定済み人数 + w確定_未設定あり人数
        実績暫定利用者数 = w知事届け_暫定済み人数 + w知事届け_暫定未設定あり人数
        実績データなし利用者数 = wチェック状況データなし_暫定済み人数 + wチェック状況データなし_未設定あり人数


        ' A fresh office list for each calculation. The check and report counts restart at zero,
        ' except the no-data count, which takes the result-state value.
        Me.m事業所集計リスト = New List(Of c統計情報.cJigyosyo_Data)()

        全チェック利用者数 = 0
        一部チェック利用者数 = 0
        チェックなし利用者数 = 0
        チェック状況データなし利用者数 = 実績データなし利用者数
        未報告件数 = 0 : 一部報告件数 = 0 : 報告完了件数 = 0

        ' mis表示サービス starts as True and is passed to m認証.Get新認証番号. In service-provision mode, rows
        ' whose service kind maps to False are skipped.
        Dim mis表示サービス As _SS(Of Boolean) = New _SS(Of Boolean)(True)
        m認証.Get新認証番号(mis表示サービス)


        ' Dictionaries keyed by user ID. Every Add is guarded by TryGetValue, so each user is
        ' stored at most once in each.
        Dim m利用者名Dic As Dictionary(Of String, String) = New Dictionary(Of String, String)
        Dim m全チェックDic As Dictionary(Of String, String) = New Dictionary(Of String, String)
        Dim m一部チェックDic As Dictionary(Of String, String) = New Dictionary(Of String, String)
        Dim mチェックなしDic As Dictionary(Of String, String) = New Dictionary(Of String, String)

        wAdo = FCLib.fc.AdoObj_Seq

        Dim w条件 As String = ""
        With wAdo
            ' Reads only the selected month's rows, sorted by FK_利用者, so all rows of one user are
            ' adjacent. The loop depends on that to see where one user ends.
            w条件 = String.Format("[年月] = '{0}'", _
                                          fc.d日付関係.西暦YM_Int(wKikan))
            .GetRs_SelectAll("T_実績管理_単位数管理", w条件, "[FK_利用者]")

            Dim w実績チェック As Boolean = False
            Dim w全チェック As Boolean = True
            Dim w利用者 As String = ""
            Dim w利用者ID As String = ""

            Dim w保険者 As cCashHokensyo = Nothing
            Dim w前利用者保険者 As cCashHokensyo = Nothing
            ' A single pass with carried state: w利用者ID, w実績チェック and w全チェック describe the user being
            ' read. When a row for a different user arrives, the previous user is classified
            ' before the new user's state starts, and the last user is classified after the loop.
            Do Until .EOF
                Dim w利用者情報 As cCashRiyosya
                w利用者情報 = mCashManager.Get利用者情報(.GetString("FK_利用者"))

                Dim str利用者 As String = ""
                ' Every row's user is registered by name. The entry is removed again when the user
                ' is dropped in 居宅支援 mode or once the user has been classified.
                If (m利用者名Dic.TryGetValue(w利用者情報.PK_Key, str利用者) = False) Then
                    m利用者名Dic.Add(w利用者情報.PK_Key, w利用者情報.simei)
                End If

                ' In service-provision mode, a row is dropped when its provider is not the own one
                ' or its service kind is not enabled. Such rows change no count or state.
                If (fc.Isサービス提供モード) Then
                    Dim tmp自社フラグ = mCashManager.Get自社情報.Is自社_サービス提供事業所(.GetString("サービス種類コード"), .GetString("FK_サービス提供事業所番号"))
                    If (tmp自社フラグ = False) OrElse (mis表示サービス(.GetString("サービス種類コード")) = False) Then
                        .MoveNext()
                        Continue Do
                    End If
                End If

                ' The user's insurer data for the month decides the next two checks.
                w保険者 = w利用者情報.GetHokensyoInf(wKikan, False)
                If (fc.Is居宅支援モード) Then
                    ' In 居宅支援 mode, users whose insurer data has IsTajigyosyo set are dropped
                    ' entirely.
                    If w保険者.IsTajigyosyo = True Then
                        Dim str除外 As String = ""
                        If (m利用者名Dic.TryGetValue(w利用者情報.PK_Key, str除外) = True) Then
                            m利用者名Dic.Remove(w利用者情報.PK_Key)
                        End If
                        .MoveNext()
                        Continue Do
                    End If
                End If

                ' Rows whose insurer data has an empty HihoNo are passed over without touching the
                ' carried state.
                If (w保険者.HihoNo <> "") Then

                    ' A new user ID closes the previous user. That user is all-checked when at
                    ' least one counted row was collected and none was left uncollected, partly
                    ' checked when both happened, and unchecked when none was collected. Rows
                    ' collected, not collected and collected give partly checked; a user whose
                    ' rows all had zero units counts as unchecked.
                    If (w利用者ID <> "") AndAlso (w利用者ID <> .GetString("FK_利用者")) Then
                        Dim str利用者削除 As String = ""
                        If (m利用者名Dic.TryGetValue(w利用者ID, str利用者削除) = True) Then
                            m利用者名Dic.Remove(w利用者ID)
                        End If

                        If (w実績チェック = True) Then
                            If w全チェック = True Then
                                全チェック利用者数 += 1

                                Dim str全チェック As String = ""
                                If (m全チェックDic.TryGetValue(w利用者ID, str全チェック) = False) Then
                                    m全チェックDic.Add(w利用者ID, w利用者)
                                End If
                            Else
                                一部チェック利用者数 += 1

                                Dim str一部チェック As String = ""
                                If (m一部チェックDic.TryGetValue(w利用者ID, str一部チェック) = False) Then
                                    m一部チェックDic.Add(w利用者ID, w利用者)
                                End If
                            End If
                        Else
                            チェックなし利用者数 += 1

                            Dim strチェックなし As String = ""
                            If (mチェックなしDic.TryGetValue(w利用者ID, strチェックなし) = False) Then
                                mチェックなしDic.Add(w利用者ID, w利用者)
                            End If
                        End If

                        ' In service-provision mode, the finished user is also tallied to a
                        ' corporation looked up from the previous user's insurer, with code 43, or
                        ' 46 when IsYobo is set. The entry loses its all-checked flag if any row
                        ' was uncollected and gains its any-checked flag if one was collected.
                        If (fc.Isサービス提供モード) Then
                            Dim w実績事業所コード As Integer = 43
                            If (w前利用者保険者.IsYobo) Then
                                w実績事業所コード = 46
                            End If

                            Dim w提供_法人名 As String = ""
                            Dim w提供_事業所名 As String = ""
                            Call mCashManager.Get_サービス事業所情報_JigyosyoNo(w実績事業所コード, w前利用者保険者.SiteiJigyosyoNo43_Jno, w提供_法人名, w提供_事業所名)

                            If (w提供_法人名 <> "") Then
                                Dim mJigyosyo_Data As c統計情報.cJigyosyo_Data = c統計情報.cJigyosyo_Data.CreateJigyosyoData(w提供_法人名, Me.m事業所集計リスト)
                                mJigyosyo_Data.Total += 1

                                If (w全チェック = False) Then
                                    mJigyosyo_Data.Is提供モード_事業所単位で全チェックあり = False
                                End If
                                If (w実績チェック = True) Then
                                    mJigyosyo_Data.Is提供モード_事業所単位で最低一つ以上のチェックあり = True
                                End If
                            End If
                        End If

                        ' Resets for the next user: nothing collected yet, and all-checked assumed
                        ' until a row says otherwise.
                        w実績チェック = False
                        w全チェック = True
                    End If

                    w利用者ID = .GetString("FK_利用者")
                    w利用者 = w利用者情報.simei
                    ' The insurer is kept because the office tally for this user runs only when
                    ' the next user's row arrives, and by then w保険者 already holds the new user's
                    ' data.
                    w前利用者保険者 = w保険者

                    ' Only rows with a positive value in either unit column affect the check state
                    ' and the office tallies.
                    If (0 < mAdo.Null2Int(.GetInt("訪通_当月単位数"))) OrElse (0 < mAdo.Null2Int(.GetInt("自費分振分け単位数"))) Then

                        Dim mJigyosyo_Data As c統計情報.cJigyosyo_Data = Nothing
                        ' In 居宅支援 mode, each counted row adds 1 to its provider office's Total,
                        ' and also to Ari when 実績回収 is set. For example, an office with 3 counted
                        ' rows, 2 of them collected, ends with Total 3 and Ari 2.
                        If fc.Is居宅支援モード Then
                            mJigyosyo_Data = c統計情報.cJigyosyo_Data.CreateJigyosyoData(
                            .GetString("FK_サービス提供事業所番号"),
                            Me.m事業所集計リスト)

                            mJigyosyo_Data.Total += 1
                            If .GetBoolean("実績回収") = True Then
                                w実績チェック = True
                                mJigyosyo_Data.Ari += 1
                            Else
                                w全チェック = False
                            End If

                        Else

                            ' Service-provision mode reads サービス提供_実績回収 instead and tallies offices
                            ' per user rather than per row.
                            If .GetBoolean("サービス提供_実績回収") = True Then
                                w実績チェック = True
                            Else
                                w全チェック = False
                            End If

                        End If

                    End If

                End If

                ' Every path through the loop body moves the recordset forward, either here or
                ' just before Continue Do.
                .MoveNext()

                '2019.05.21 - S
                FCLib.fc._DoEvents()

            Loop

            ' The final user is never followed by another row, so the same classification runs
            ' once more here when any user was seen.
            If (w利用者ID <> "") Then
                Dim str利用者 As String = ""
                If (m利用者名Dic.TryGetValue(w利用者ID, str利用者) = True) Then
                    m利用者名Dic.Remove(w利用者ID)
                End If

                If (w実績チェック = True) Then
                    If w全チェック = True Then
                        全チェック利用者数 += 1

                        Dim str全チェック As String = ""
                        If (m全チェックDic.TryGetValue(w利用者ID, str全チェック) = False) Then
                            m全チェックDic.Add(w利用者ID, w利用者)
                        End If
                    Else
                        一部チェック利用者数 += 1

                        Dim str一部チェック As String = ""
                        If (m一部チェックDic.TryGetValue(w利用者ID, str一部チェック) = False) Then
                            m一部チェックDic.Add(w利用者ID, w利用者)
                        End If
                    End If
                Else
                    チェックなし利用者数 += 1

                    Dim strチェックなし As String = ""
                    If (mチェックなしDic.TryGetValue(w利用者ID, strチェックなし) = False) Then
                        mチェックなしDic.Add(w利用者ID, w利用者)
                    End If
                End If

                ' In service-provision mode, the report counts are taken from the office list
                ' once, here. Entries with both the all-checked and the any-checked flag are
                ' complete, entries with only any-checked are partial, and all others are
                ' unreported.
                If (fc.Isサービス提供モード) Then
                    未報告件数 = 0 : 一部報告件数 = 0 : 報告完了件数 = 0

                    Dim w実績事業所コード As Integer = 43
                    If (w前利用者保険者.IsYobo) Then
                        w実績事業所コード = 46
                    End If

                    Dim w提供_法人名 As String = ""
                    Dim w提供_事業所名 As String = ""
                    Call mCashManager.Get_サービス事業所情報_JigyosyoNo(w実績事業所コード, w前利用者保険者.SiteiJigyosyoNo43_Jno, w提供_法人名, w提供_事業所名)

                    If (w提供_法人名 <> "") Then
                        Dim mJigyosyo_Data As c統計情報.cJigyosyo_Data = c統計情報.cJigyosyo_Data.CreateJigyosyoData(w提供_法人名, Me.m事業所集計リスト)
                        mJigyosyo_Data.Total += 1

                        If (w全チェック = False) Then
                            mJigyosyo_Data.Is提供モード_事業所単位で全チェックあり = False
                        End If
                        If (w実績チェック = True) Then
                            mJigyosyo_Data.Is提供モード_事業所単位で最低一つ以上のチェックあり = True
                        End If
                    End If

                    For Each mJigyosyo_Data As c統計情報.cJigyosyo_Data In Me.m事業所集計リスト
                        If mJigyosyo_Data.Is提供モード_事業所単位で全チェックあり = True AndAlso mJigyosyo_Data.Is提供モード_事業所単位で最低一つ以上のチェックあり = True Then
                            報告完了件数 += 1
                        ElseIf mJigyosyo_Data.Is提供モード_事業所単位で最低一つ以上のチェックあり = True Then
                            一部報告件数 += 1
                        Else
                            未報告件数 += 1
                        End If
                    Next

                End If
            End If

        End With

        全事業所数 = Me.m事業所集計リスト.Count

        ' In 居宅支援 mode, offices are bucketed by row counts: Ari 0 is unreported, Ari different
        ' from Total is partial, and Ari equal to Total is complete. For example, Total 3 with Ari
        ' 0, 2 or 3 gives unreported, partial or complete.
        If (fc.Is居宅支援モード) Then

            未報告件数 = 0 : 一部報告件数 = 0 : 報告完了件数 = 0
            For Each mJigyosyo_Data As c統計情報.cJigyosyo_Data In Me.m事業所集計リスト
                If (0 = mJigyosyo_Data.Ari) Then
                    未報告件数 += 1
                ElseIf mJigyosyo_Data.Ari <> mJigyosyo_Data.Total Then
                    一部報告件数 += 1
                Else
                    報告完了件数 += 1
                End If
            Next

        End If

    End Sub

    ''' <summary>
    ''' Builds the statistics-page figures: the reference-month counts, the benefit-management
    ''' totals and averages, and then the same counts for the same month one year earlier. Each step
    ''' reuses CareManagerList, and the sums are taken between the steps.
    ''' </summary>
    Private Sub calc統計情報_統計情報ページ()
        Dim wTxnNo As FCLib.en.居宅介護支援事業所_指定
        Dim wCmbValue As FCLib.cComboData
        Dim wKikan As Date
        Dim w前年対象日付 As Date

        Dim strSuroku As String

        Dim w矯正値 As Integer

        wCmbValue = Me.クライアントForm.cmb対象年月.SelectedItem
        ' The prior-year date is day 1 of the same month one year earlier: month M of year Y gives
        ' day 1 of month M in year Y−1.
        wKikan = DateJp.CDate(wCmbValue.内部キー)

        '前年対象日付　-> 西暦年-1で計算
        w前年対象日付 = DateSerial(fc.d日付関係.西暦Y_Int(wKikan) - 1, fc.d日付関係.西暦M_Int(wKikan), 1)

        ''*****************************************
        '' ①給付管理情報
        ''*****************************************

        wTxnNo = 0
        ' The designation is home-support in 居宅支援 mode, provider in service-provision mode and 0
        ' otherwise, unlike the status page, which passes 0 for service provision.
        If fc.Is居宅支援モード Then
            wTxnNo = FCLib.en.居宅介護支援事業所_指定.指定_事業所_居宅
        ElseIf fc.Isサービス提供モード Then
            wTxnNo = FCLib.en.居宅介護支援事業所_指定.指定_事業所_提供
        End If

        ' The selected service kind as two digits, for example 1 becomes "01". Only the
        ' provision-mode results builder uses it.
        strSuroku = Format(Me.クライアントForm.Myサービス種類ボタン1._選択済み_サービス種類, "00")
        ' Service-provision mode on the 実績管理 tab uses the builder that takes the service kind;
        ' every other case uses the general builder with the designation.
        If fc.Isサービス提供モード AndAlso Run.MajorNo = en.タブボタン_番号.実績管理 Then
            '2018.10.13 - S
            '保存処理時の実績データのみ対象
            c統計情報.Makeスケジュール実績作成状況リスト_提供モードの実績画面(wKikan, strSuroku, w矯正値, Me.CareManagerList, 統計情報_全利用者氏名リスト, 統計情報_無効利用者指名リスト, True)
        Else
            c統計情報.Makeスケジュール実績作成状況リスト(wTxnNo, wKikan, True, w矯正値, Me.CareManagerList, 統計情報_全利用者氏名リスト, 統計情報_無効利用者指名リスト, 統計情報_申請中利用者氏名リスト, 統計情報_その他利用者氏名リスト, True)
        End If

        ' After the empty-string argument, the fields are passed in a fixed order: nine male
        ' levels, nine female levels, four household types, then the work-hours total. Reordering
        ' them would mix up the categories.
        Call c統計情報.Sum合計_ケアマネごと(Me.CareManagerList, "", _
                                        基準年月_男性人数_要支援1, _
                                        基準年月_男性人数_要支援2, _
                                        基準年月_男性人数_経過介護, _
                                        基準年月_男性人数_要介護1, _
                                        基準年月_男性人数_要介護2, _
                                        基準年月_男性人数_要介護3, _
                                        基準年月_男性人数_要介護4, _
                                        基準年月_男性人数_要介護5, _
                                        基準年月_男性人数_事業, _
                                        基準年月_女性人数_要支援1, _
                                        基準年月_女性人数_要支援2, _
                                        基準年月_女性人数_経過介護, _
                                        基準年月_女性人数_要介護1, _
                                        基準年月_女性人数_要介護2, _
                                        基準年月_女性人数_要介護3, _
                                        基準年月_女性人数_要介護4, _
                                        基準年月_女性人数_要介護5, _
                                        基準年月_女性人数_事業, _
                                        人数_ひとり暮らし, _
                                        人数_夫婦のみ世帯, _
                                        人数_その他家族と同居など, _
                                        人数_未設定, _
                                        勤務延べ時間数)

        基準年月_全利用者数 = 人数_ひとり暮らし + 人数_夫婦のみ世帯 + 人数_その他家族と同居など + 人数_未設定

        ' Service-provision mode on the 実績管理 tab skips benefit-management data. Elsewhere the list
        ' gains that data and is then matched against each valid staff record.
        If fc.Isサービス提供モード AndAlso Run.MajorNo = en.タブボタン_番号.実績管理 Then
            '保存処理時の実績データのみ対象
        Else
            c統計情報.Make給付管理情報専用リスト(wKikan, True, w矯正値, Me.CareManagerList)

            Dim mCareManager As c統計情報.cCareManager
            For Each mSyokuinJoho As cデータ_ログイン In FCLib.mCashManager.mSyokuinJoho

                ' Staff entries that are Nothing, have no code or are not valid are skipped.
                If (mSyokuinJoho Is Nothing) OrElse (mSyokuinJoho.SyokuinCode = "") Then
                    Continue For
                End If

                If (mSyokuinJoho.IsYuko = False) Then
                    Continue For
                End If

                ' CreateCareManagerList returns the list's entry for this staff member. Entries
                ' not flagged as care managers are removed so the sums that follow cover care
                ' managers only.
                mCareManager = c統計情報.CreateCareManagerList(mSyokuinJoho, Me.CareManagerList)
                If (mCareManager IsNot Nothing) AndAlso (mCareManager.Isケアマネ = False) Then
                    Me.CareManagerList.Remove(mCareManager)
                End If

            Next
        End If

        Dim w0届_実施済み_合計 As Integer
        Dim w0届_未実施あり_合計 As Integer
        Dim w0届_実施済み_月数 As Integer
        Dim w0届_未実施あり_月数 As Integer
        Dim w要新規総数 As Integer
        Dim w要更新総数 As Integer
        Dim 取扱件数_要更新合計 As Integer

        ' 勤務延べ時間数 and 常勤換算算定員数 are passed here after the category totals, together with a literal
        ' 0.
        c統計情報.Sum合計_申請区分ごと(Me.CareManagerList, w0届_実施済み_合計, w0届_未実施あり_合計, w0届_実施済み_月数, w0届_未実施あり_月数, w要新規総数, w要更新総数, 勤務延べ時間数, 常勤換算算定員数, 0, 取扱件数_要更新合計)

        ' 給付管理延べ件数 is the implemented total plus the unimplemented total minus the renewal total,
        ' plus half of (implemented months + unimplemented months − support and general-project
        ' months). For example, 40 + 10 − 5 + (8 + 2 − 4) / 2 = 48. "/" is floating division, so
        ' an odd remainder adds 0.5.
        Dim w要支援_総合事業_月数 As Integer = c統計情報.get要支援_総合事業サービス利用者数(Me.CareManagerList, wKikan)
        給付管理延べ件数 = w0届_実施済み_合計 + w0届_未実施あり_合計 - 取扱件数_要更新合計 + (w0届_実施済み_月数 + w0届_未実施あり_月数 - w要支援_総合事業_月数) / 2

        平均給付管理件数 = c統計情報.Calc支援費_取り扱い件数(給付管理延べ件数, 勤務延べ時間数)

        ' Separate locals receive the prior-year outputs, so the reference-month count and name
        ' lists stay as they are.
        Dim w設定現況ページを利用した計算は全利用者数 As Integer = 0
        Dim w前年同月_勤務延べ時間数 As Double = 0
        Dim w前年同月_全利用者氏名リスト As List(Of String) = Nothing
        Dim w前年同月_無効利用者氏名リスト As List(Of String) = Nothing
        Dim w前年同月_申請中利用者氏名リスト As List(Of String) = Nothing
        Dim w前年同月_その他利用者氏名リスト As List(Of String) = Nothing

        If fc.Isサービス提供モード AndAlso Run.MajorNo = en.タブボタン_番号.実績管理 Then
            '保存処理時の実績データのみ対象
            c統計情報.Makeスケジュール実績作成状況リスト_提供モードの実績画面(w前年対象日付, strSuroku, w矯正値, Me.CareManagerList, w前年同月_全利用者氏名リスト, w前年同月_無効利用者氏名リスト, False)
        Else
            c統計情報.Makeスケジュール実績作成状況リスト(wTxnNo, w前年対象日付, True, w設定現況ページを利用した計算は全利用者数, Me.CareManagerList, w前年同月_全利用者氏名リスト, w前年同月_無効利用者氏名リスト, w前年同月_申請中利用者氏名リスト, w前年同月_その他利用者氏名リスト, False)
        End If

        Dim w前年_ひとり暮らし As Integer = 0
        Dim w前年_夫婦のみ世帯 As Integer = 0
        Dim w前年_その他家族と同居など As Integer = 0
        Dim w前年_未設定 As Integer = 0

        ' Same argument order as the reference-month sums, filling the 前年同月 fields. The prior-year
        ' household and hours values go to locals, and only the household sum is kept.
        Call c統計情報.Sum合計_ケアマネごと(Me.CareManagerList, _
           "", _
           前年同月_男性人数_要支援1, _
           前年同月_男性人数_要支援2, _
           前年同月_男性人数_経過介護, _
           前年同月_男性人数_要介護1, _
           前年同月_男性人数_要介護2, _
           前年同月_男性人数_要介護3, _
           前年同月_男性人数_要介護4, _
           前年同月_男性人数_要介護5, _
           前年同月_男性人数_事業, _
           前年同月_女性人数_要支援1, _
           前年同月_女性人数_要支援2, _
           前年同月_女性人数_経過介護, _
           前年同月_女性人数_要介護1, _
           前年同月_女性人数_要介護2, _
           前年同月_女性人数_要介護3, _
           前年同月_女性人数_要介護4, _
           前年同月_女性人数_要介護5, _
           前年同月_女性人数_事業, _
           w前年_ひとり暮らし, _
           w前年_夫婦のみ世帯, _
           w前年_その他家族と同居など, _
           w前年_未設定, _
           w前年同月_勤務延べ時間数)

        前年同月_全利用者数 = w前年_ひとり暮らし + w前年_夫婦のみ世帯 + w前年_その他家族と同居など + w前年_未設定

    End Sub


    ''' <summary>
    ''' Tells the frame to show no category list for this screen.
    ''' </summary>
    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示

        Return en.XXリスト表示.リスト表示なし

    End Function
#End Region
End Class
