' Shows the monthly schedule creation status screen. Counts are taken per care manager, or per
' support office in service-provider mode. The constructor lays out the form, wires the handlers
' and selects the next month in the target-month combo. A month change runs クライアントForm_Myプログラム開始,
' which calls calc統計情報 to fill the count fields and CareManagerList and to rebuild one PictureBox
' row per entry; it then calls dispPage, which runs showPage and show進捗率 to fill the labels, pie
' chart and overall rate. Row i in mケアマネ行_コントロールリスト must stay paired with CareManagerList(i),
' because the shared Paint handler finds its data by that index.
Imports FCLib

Public Class c予定管理_TOP画面
    Inherits c画面_基本

#Region "変数宣言"

    ''' <summary>
    ''' Name lists filled ByRef by Make月間スケジュール作成状況リスト; of the four, only the 申請中 list is read on
    ''' this screen, for the count text and its tooltip.
    ''' </summary>
    Private 統計情報_全利用者氏名リスト As List(Of String)
    Private 統計情報_無効利用者氏名リスト As List(Of String)
    Private 統計情報_申請中利用者氏名リスト As List(Of String)
    Private 統計情報_その他利用者氏名リスト As List(Of String)

    ''' <summary>
    ''' Total user count returned ByRef by Make月間スケジュール作成状況リスト; showPage only displays it and does
    ''' not use it for the rate.
    ''' </summary>
    Public 全利用者数 As Integer
    ''' <summary>
    ''' Nine totals by status (確定/暫定/未作成) and category (要介護/要支援/事業), summed from CareManagerList by
    ''' Sum合計_ケアマネごと and read by showPage and show進捗率.
    ''' </summary>
    Public 人数_確定_要介護 As Integer
    Public 人数_確定_要支援 As Integer
    Public 人数_確定_事業 As Integer
    Public 人数_暫定_要介護 As Integer
    Public 人数_暫定_要支援 As Integer
    Public 人数_暫定_事業 As Integer
    Public 人数_未作成_要介護 As Integer
    Public 人数_未作成_要支援 As Integer
    Public 人数_未作成_事業 As Integer

    ''' <summary>
    ''' Percentage set by show進捗率 and read by the overall progress bar Paint handler to size its
    ''' fill.
    ''' </summary>
    Public 全体進捗率 As Double
    ''' <summary>
    ''' Weights stored as fractions (the ini percentage divided by 100) and recalculated on every
    ''' show進捗率 call.
    ''' </summary>
    Public 係数_全要支援 As Double
    Public 係数_暫定要介護 As Double
    Public 係数_暫定要支援 As Double
    Public 係数_全事業 As Double
    Public 係数_暫定事業 As Double

    ''' <summary>
    ''' One entry per graph row, in the same order as mケアマネ行_コントロールリスト.
    ''' </summary>
    Public CareManagerList As New List(Of c統計情報.cCareManager)

    ''' <summary>
    ''' Pixel shift applied to the row text and bars; it is 0 normally and 70 in service-provider
    ''' mode, and the paint code also uses 0 &lt; value as its provider-mode test.
    ''' </summary>
    Private m提供モードグラフ調整_幅 As Integer = 0
    ''' <summary>
    ''' Row PictureBoxes created by calc統計情報, which disposes and recreates them on each
    ''' recalculation.
    ''' </summary>
    Private mケアマネ行_コントロールリスト As New List(Of PictureBox)

    Private WithEvents クライアントForm As f予定管理_TOP画面

#End Region

#Region "New"

    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
        クライアントForm = New f予定管理_TOP画面
        初期処理前_コントロール非表示()

        Dim wkControlList As List(Of cItemData)
        Dim paraWk As FCLib.cComboData

        With クライアントForm

            ' 画面デザイン
            .PictureBox1.Image = RunNew_タブボタン_タブシート.GetTOP画面背景Image(Run.MajorNo)
            ' Background and explanation images are picked by Run.MajorNo and Run.MinorNo.
            .pic背景_機能説明.Image = RunNew_タブボタン_タブシート.Get機能説明Image(Run.MinorNo)

            ' 設定現況用ベース
            .zBase設定現況.Width = 1020
            ' The explanation base copies these bounds below, so the two panels overlap exactly
            ' and dispPage switches between them with SendToBack.
            .zBase設定現況.Height = 667
            .zBase設定現況.Top = 0
            .zBase設定現況.Left = 0
            c統計情報.Clear数値項目_デザイン値(.zBase設定現況)

            '機能説明用ベース
            .zBase機能説明.Width = .zBase設定現況.Width
            .zBase機能説明.Height = .zBase設定現況.Height
            .zBase機能説明.Top = .zBase設定現況.Top
            .zBase機能説明.Left = .zBase設定現況.Left

            ' 表示内容ボタン初期配置
            If fc.Is居住モード Then
                ' In residence mode the tab buttons are hidden and only the explanation page (1)
                ' is ever shown.
                Run.PageNo = 1
                .btn表示内容_機能説明.Visible = False
                .btn表示内容_設定現況.Visible = False
            Else
                ' 無効ボタンの色修正
                With .btn表示内容_機能説明
                    ' dispPage disables the selected tab so it cannot be clicked again; copying
                    ' the selected colours into the disabled colours stops the active tab from
                    ' looking greyed out.
                    ._My無効_文字色 = ._My選択中_文字色
                    ._My無効_表面色 = ._My選択中_表面色
                    ._My無効_左上枠色 = ._My選択中_左上枠色
                    ._My無効_右下枠色 = ._My選択中_右下枠色
                End With

                ' 設定現況タブ
                With .btn表示内容_設定現況
                    ' Without the status-page permission the status tab stays disabled and the
                    ' screen opens on the explanation page.
                    If FCLib.PropRes.IsUser設定現況_月間スケジュール Then
                        ._My無効_文字色 = ._My選択中_文字色
                        ._My無効_表面色 = ._My選択中_表面色
                        ._My無効_左上枠色 = ._My選択中_左上枠色
                        ._My無効_右下枠色 = ._My選択中_右下枠色
                        Run.PageNo = 0
                    Else
                        .Enabled = False
                        Run.PageNo = 1
                    End If
                End With

            End If

            ' The sample row is a template only: calc統計情報 copies its width and height for every
            ' generated row.
            .zサンプル_ケアマネ行.Width += 5
            If fc.Isサービス提供モード Then
                .grpケアマネ進捗状況.Text = "【支援事業所進捗状況】"
                .lblケアマネ_支援事業所名.Text = "支援事業所名"
                ' Provider mode shifts the headings and graph right by 70 px and narrows the gauge
                ' by the same amount, keeping its right edge; the gauge is relabelled 0 to 100
                ' because bars show percentages in this mode.
                m提供モードグラフ調整_幅 = 70
                .lbl見出し_確定_暫定_未作成.Left += m提供モードグラフ調整_幅
                .lblゲージ.Text = "0---1---2---3---4---5---6---7---8---9---100"
                .lblゲージ.Left += m提供モードグラフ調整_幅
                .lblゲージ.Width -= m提供モードグラフ調整_幅

            End If
        End With

        ' Handlers are attached before the combo is filled, so selecting the month below raises
        ' SelectedIndexChanged and runs the full statistics reload.
        AddHandler_Sub()

        Run.クライアントForm = クライアントForm
        Run.クライアントFormLoadCompeted = True
        ' The control list is built after Run.クライアントForm is set.
        wkControlList = MyBase.CreateControlList()

        ' コンボの基準年月を設定
        c統計情報.MakeCombo基準年月_月間スケジュールTOP画面(クライアントForm.cmb対象年月, 0)

        '対象年月　直近の対象月を選択
        For Each paraWk In クライアントForm.cmb対象年月.Items
            ' Compares year-month integers: the item whose key is in the month after today is
            ' selected, and if none matches the selection is left as the combo builder set it.
            If fc.d日付関係.西暦YM_Int(fc.d日付関係.翌月または前月(fc.d日付関係.当日(False), 1)) = fc.d日付関係.西暦YM_Int(DateJp.CDate(paraWk.内部キー)) Then
                クライアントForm.cmb対象年月.SelectedItem = paraWk
                Exit For
            End If
        Next paraWk

    End Sub

#End Region

#Region "クライアントForm_ケアマネ行_Paint"

    ''' <summary>
    ''' Shared Paint handler for every row: it finds the sender's position in the row list and draws
    ''' CareManagerList at that same position.
    ''' </summary>
    Private Sub クライアントForm_ケアマネ行_Paint(sender As Object, e As PaintEventArgs)

        With e
            Dim g As Graphics = .Graphics
            ' ========================================================================
            ' ケアマネ行 を PictureBox に描画する
            ' ========================================================================
            Dim i As Integer
            For i = 0 To mケアマネ行_コントロールリスト.Count - 1
                Dim oControl As PictureBox = mケアマネ行_コントロールリスト(i)
                ' Linear search; only the matching row is drawn, and a sender that is not in the
                ' list draws nothing.
                If sender.Equals(oControl) = False Then
                    Continue For
                End If

                With CareManagerList(i)
                    ' ケアマネの氏名
                    Dim ケアマネ氏名 As String = .氏名

                    ' ケアマネの件数/サービス
                    Dim 件数_確定_要介護 As Integer = .人数_確定_要介護
                    Dim 件数_確定_要支援 As Integer = .人数_確定_要支援
                    Dim 件数_確定_事業 As Integer = .人数_確定_事業
                    Dim 件数_暫定_要介護 As Integer = .人数_暫定_要介護
                    Dim 件数_暫定_要支援 As Integer = .人数_暫定_要支援
                    Dim 件数_暫定_事業 As Integer = .人数_暫定_事業
                    Dim 件数_未作成_要介護 As Integer = .人数_未作成_要介護
                    Dim 件数_未作成_要支援 As Integer = .人数_未作成_要支援
                    Dim 件数_未作成_事業 As Integer = .人数_未作成_事業

                    ' The row total includes not-yet-created plans; in provider mode it is the
                    ' divisor for each bar segment's percentage.
                    Dim 件数_合計 As Integer = 件数_確定_要介護 + 件数_確定_要支援 + 件数_確定_事業 + 件数_暫定_要介護 + 件数_暫定_要支援 + 件数_暫定_事業 + 件数_未作成_要介護 + 件数_未作成_要支援 + 件数_未作成_事業
                    Dim str件数_確定 As String = fc.s文字関係.To文字列_半角文字数桁固定(件数_確定_要介護 + 件数_確定_要支援 + 件数_確定_事業, 3, False) & "件"
                    Dim str件数_暫定 As String = fc.s文字関係.To文字列_半角文字数桁固定(件数_暫定_要介護 + 件数_暫定_要支援 + 件数_暫定_事業, 3, False) & "件"
                    Dim str件数_未作成 As String = fc.s文字関係.To文字列_半角文字数桁固定(件数_未作成_要介護 + 件数_未作成_要支援 + 件数_未作成_事業, 3, False) & "件"
                    ' Total text is the row total followed by the 要介護/要支援/事業 sums in parentheses;
                    ' e.g. 5, 3 and 2 give a total of 10 with 5/3/2 inside.
                    Dim str件数_合計 As String = fc.s文字関係.To文字列_半角文字数桁固定(件数_合計, 3, False) & "(" & fc.s文字関係.To文字列_半角文字数桁固定(件数_確定_要介護 + 件数_暫定_要介護 + 件数_未作成_要介護, 2, False) & "/" & fc.s文字関係.To文字列_半角文字数桁固定(件数_確定_要支援 + 件数_暫定_要支援 + 件数_未作成_要支援, 2, False) & "/" & fc.s文字関係.To文字列_半角文字数桁固定(件数_確定_事業 + 件数_暫定_事業 + 件数_未作成_事業, 2, False) & ")名"

                    With oControl
                        ' グラフの背景色 白　描画
                        fc.gグラフィック関係.draw四角形_塗りつぶし(g, 0, 0, oControl.Width - 1, oControl.Height, Color.FromArgb(240, 240, 240), Color.FromArgb(240, 240, 240), 1)

                        'ケアマネ文字列　描画
                        fc.gグラフィック関係.draw文字列(g, 1, 1 _
                            , ケアマネ氏名)
                        ' Text columns sit at fixed offsets and move right by the provider-mode
                        ' shift; the total text is anchored 95 px from the right edge.
                        fc.gグラフィック関係.draw文字列(g, m提供モードグラフ調整_幅 + 83, 1 _
                            , str件数_確定, Color.Maroon)
                        fc.gグラフィック関係.draw文字列(g, m提供モードグラフ調整_幅 + 112, 1 _
                            , str件数_暫定, Color.Maroon)
                        fc.gグラフィック関係.draw文字列(g, m提供モードグラフ調整_幅 + 146, 1 _
                            , str件数_未作成, Color.Maroon)
                        fc.gグラフィック関係.draw文字列(g, 0 + oControl.Width - 85 - 10, 1 _
                            , str件数_合計, Color.Maroon)

                        ' ------------------------------------------------------------------------------------------------------
                        ' 棒グラフ 描画
                        ' ------------------------------------------------------------------------------------------------------
                        Dim 開始位置_Left As Integer = m提供モードグラフ調整_幅 + 158 + 38

                        ' 棒グラフ 末尾のライン位置
                        '            棒グラフ 全体       　    余白              階段誤差
                        Dim 終了位置_Left As Integer = 0 + oControl.Width - 85 - 32 - 開始位置_Left

                        ' Nine segments are drawn left to right in the same order as the pie chart
                        ' colours, each coloured from its legend panel.
                        Dim 終了位置_バー_Top As Integer = oControl.Height - 2
                        Dim 終了位置_バー_Color As Color = Color.Gray
                        ' Normally 60 people fill the bar; in provider mode each whole percent
                        ' takes 1/100 of it. E.g. a 700 px row with no shift gives start 196,
                        ' width 700-85-32-196 = 387 and about 6.45 px per person.
                        Dim Zoom係数 As Double = 終了位置_Left / 60
                        If 0 < m提供モードグラフ調整_幅 Then
                            Zoom係数 = 終了位置_Left / 100
                        End If
                        終了位置_Left = 終了位置_Left + (開始位置_Left + 0)

                        ' 終了位置_Left is now an absolute x; Math.Min clips each segment there, so
                        ' counts beyond capacity cannot run into the total text.
                        Dim 拡張_ポイント数 As Integer

                        拡張_ポイント数 = Fix(件数_確定_要介護 * Zoom係数)
                        ' Provider mode: the segment is its share of the row total, truncated to a
                        ' whole percent and then scaled; e.g. 25% of a 317 px span gives 25 × 3.17
                        ' ≈ 79 px.
                        If 0 < m提供モードグラフ調整_幅 Then
                            拡張_ポイント数 = Fix(件数_確定_要介護 / 件数_合計 * 100) * Zoom係数
                        End If

                        fc.gグラフィック関係.draw四角形_塗りつぶし(g, 開始位置_Left, 1, Math.Min(開始位置_Left + 拡張_ポイント数, 終了位置_Left), 終了位置_バー_Top, 終了位置_バー_Color, クライアントForm.panel色確定_要介護.BackColor, 1)
                        開始位置_Left = 開始位置_Left + 拡張_ポイント数

                        拡張_ポイント数 = Fix(件数_確定_要支援 * Zoom係数)
                        If 0 < m提供モードグラフ調整_幅 Then
                            拡張_ポイント数 = Fix(件数_確定_要支援 / 件数_合計 * 100) * Zoom係数
                        End If
                        fc.gグラフィック関係.draw四角形_塗りつぶし(g, 開始位置_Left, 1, Math.Min(開始位置_Left + 拡張_ポイント数, 終了位置_Left), 終了位置_バー_Top, 終了位置_バー_Color, クライアントForm.panel色確定_要支援.BackColor, 1)
                        開始位置_Left = 開始位置_Left + 拡張_ポイント数

                        拡張_ポイント数 = Fix(件数_確定_事業 * Zoom係数)
                        If 0 < m提供モードグラフ調整_幅 Then
                            拡張_ポイント数 = Fix(件数_確定_事業 / 件数_合計 * 100) * Zoom係数
                        End If
                        fc.gグラフィック関係.draw四角形_塗りつぶし(g, 開始位置_Left, 1, Math.Min(開始位置_Left + 拡張_ポイント数, 終了位置_Left), 終了位置_バー_Top, 終了位置_バー_Color, クライアントForm.panel色確定_事業.BackColor, 1)
                        開始位置_Left = 開始位置_Left + 拡張_ポイント数

                        拡張_ポイント数 = Fix(件数_暫定_要介護 * Zoom係数)
                        If 0 < m提供モードグラフ調整_幅 Then
                            拡張_ポイント数 = Fix(件数_暫定_要介護 / 件数_合計 * 100) * Zoom係数
                        End If
                        fc.gグラフィック関係.draw四角形_塗りつぶし(g, 開始位置_Left, 1, Math.Min(開始位置_Left + 拡張_ポイント数, 終了位置_Left), 終了位置_バー_Top, 終了位置_バー_Color, クライアントForm.panel色暫定_要介護.BackColor, 1)
                        開始位置_Left = 開始位置_Left + 拡張_ポイント数

                        拡張_ポイント数 = Fix(件数_暫定_要支援 * Zoom係数)
                        If 0 < m提供モードグラフ調整_幅 Then
                            拡張_ポイント数 = Fix(件数_暫定_要支援 / 件数_合計 * 100) * Zoom係数
                        End If
                        fc.gグラフィック関係.draw四角形_塗りつぶし(g, 開始位置_Left, 1, Math.Min(開始位置_Left + 拡張_ポイント数, 終了位置_Left), 終了位置_バー_Top, 終了位置_バー_Color, クライアントForm.panel色暫定_要支援.BackColor, 1)
                        開始位置_Left = 開始位置_Left + 拡張_ポイント数

                        拡張_ポイント数 = Fix(件数_暫定_事業 * Zoom係数)
                        If 0 < m提供モードグラフ調整_幅 Then
                            拡張_ポイント数 = Fix(件数_暫定_事業 / 件数_合計 * 100) * Zoom係数
                        End If
                        fc.gグラフィック関係.draw四角形_塗りつぶし(g, 開始位置_Left, 1, Math.Min(開始位置_Left + 拡張_ポイント数, 終了位置_Left), 終了位置_バー_Top, 終了位置_バー_Color, クライアントForm.panel色暫定_事業.BackColor, 1)
                        開始位置_Left = 開始位置_Left + 拡張_ポイント数

                        拡張_ポイント数 = Fix(件数_未作成_要介護 * Zoom係数)
                        ' In provider mode the not-created segments are not drawn, so the bar
                        ' shows only confirmed and provisional shares; the position still
                        ' advances.
                        If 0 < m提供モードグラフ調整_幅 Then
                        Else
                            fc.gグラフィック関係.draw四角形_塗りつぶし(g, 開始位置_Left, 1, Math.Min(開始位置_Left + 拡張_ポイント数, 終了位置_Left), 終了位置_バー_Top, 終了位置_バー_Color, クライアントForm.panel色未作成_要介護.BackColor, 1)
                        End If
                        開始位置_Left = 開始位置_Left + 拡張_ポイント数

                        拡張_ポイント数 = Fix(件数_未作成_要支援 * Zoom係数)
                        If 0 < m提供モードグラフ調整_幅 Then
                        Else
                            fc.gグラフィック関係.draw四角形_塗りつぶし(g, 開始位置_Left, 1, Math.Min(開始位置_Left + 拡張_ポイント数, 終了位置_Left), 終了位置_バー_Top, 終了位置_バー_Color, クライアントForm.panel色未作成_要支援.BackColor, 1)
                        End If
                        開始位置_Left = 開始位置_Left + 拡張_ポイント数

                        拡張_ポイント数 = Fix(件数_未作成_事業 * Zoom係数)
                        If 0 < m提供モードグラフ調整_幅 Then
                        Else
                            fc.gグラフィック関係.draw四角形_塗りつぶし(g, 開始位置_Left, 1, Math.Min(開始位置_Left + 拡張_ポイント数, 終了位置_Left), 終了位置_バー_Top, 終了位置_バー_Color, クライアントForm.panel色未作成_事業.BackColor, 1)
                        End If
                    End With
                End With
            Next


        End With
    End Sub

#End Region

#Region "Myクライアント用処理 (Myオーバーライド)"

    ''' <summary>
    ''' クライアントフォーム　Myプログラム開始処理
    ''' </summary>
    ''' <remarks>　実態は、初期表示後の画面再表示(リロード)処理 </remarks>
    Public Overrides Sub クライアントForm_Myプログラム開始()

        ' Keeps the wait cursor on the main frame while statistics are rebuilt.
        Using New cWaitカーソル(Run.メインフレームForm, True)

            ' 統計情報を作成する
            calc統計情報()

            ' Redraws the current page so the labels and charts show the new figures.
            dispPage(Run.PageNo)

        End Using

        ' Shows again the controls hidden by 初期処理前_コントロール非表示 in the constructor.
        With クライアントForm
            初期処理前_コントロール全表示(New Control() {.cmb対象年月, .zBase全体進捗率})
            '初期表示イベント処理　セット
            .zBase設定現況.Focus()

        End With
    End Sub

    ''' <summary>
    ''' Rebuilds all statistics for the selected month and regenerates the row PictureBoxes; it must
    ''' run before showPage reads the count fields.
    ''' </summary>
    Private Sub calc統計情報()

        'メンバー初期化
        CareManagerList.Clear()

        ' Old rows are unhooked, removed and disposed before rebuilding; otherwise stale rows
        ' would remain and their indices would no longer match CareManagerList.
        For Each pic As PictureBox In mケアマネ行_コントロールリスト
            RemoveHandler pic.Paint, AddressOf クライアントForm_ケアマネ行_Paint
            クライアントForm.zBase棒グラフ.Controls.Remove(pic)
            pic.Dispose()
        Next
        mケアマネ行_コントロールリスト.Clear()

        '対象年月の取得　（初期表示は翌月）
        Dim wkComboData As cComboData
        Dim 対象年月 As Date = Nothing
        wkComboData = DirectCast(クライアントForm.cmb対象年月.SelectedItem, cComboData)
        ' With no selected item a fixed month is used instead of the combo key.
        If wkComboData Is Nothing Then
            対象年月 = New Date(2018, 4, 1)
        Else
            対象年月 = DateJp.CDate(wkComboData.内部キー)
        End If

        '統計情報　計上
        Dim 対象は居宅 As en.居宅介護支援事業所_指定 = Nothing
        ' The target office type follows the mode; in any other mode it stays at the enum's
        ' default value.
        If fc.Is居宅支援モード Then
            対象は居宅 = en.居宅介護支援事業所_指定.対象は居宅介護支援事業所
        ElseIf fc.Isサービス提供モード Then
            対象は居宅 = en.居宅介護支援事業所_指定.対象は提供事業所
        End If
        ' Fills the user total, CareManagerList and the four name lists ByRef for the chosen
        ' month.
        c統計情報.Make月間スケジュール作成状況リスト(対象は居宅, 対象年月, 全利用者数, CareManagerList _
                        , 統計情報_全利用者氏名リスト, 統計情報_無効利用者氏名リスト, 統計情報_申請中利用者氏名リスト, 統計情報_その他利用者氏名リスト)

        'ケアマネ事業所毎に合計を計算する.
        c統計情報.Sum合計_ケアマネごと(CareManagerList, 人数_確定_要介護, 人数_確定_要支援, 人数_確定_事業 _
                 , 人数_暫定_要介護, 人数_暫定_要支援, 人数_暫定_事業 _
                 , 人数_未作成_要介護, 人数_未作成_要支援, 人数_未作成_事業)

        ' ケアマネ 統計情報 PictureBox を生成する
        With クライアントForm

            ' The container grows to fit all rows stacked at the template height.
            .zBase棒グラフ.Height = .zサンプル_ケアマネ行.Height * CareManagerList.Count
            Dim x位置_offset As Integer = 0
            Dim y位置_offset As Integer = 0
            Dim height As Integer = .zサンプル_ケアマネ行.Height
            Dim width As Integer = .zサンプル_ケアマネ行.Width

            ' Rows are created in list order, one template height apart, so the paint handler's
            ' index lookup matches each row to its data.
            For Each oCareManager As c統計情報.cCareManager In CareManagerList
                Dim oPictureBox As New PictureBox
                With oPictureBox
                    .Left = x位置_offset
                    .Top = y位置_offset
                    .Width = width
                    .Height = height
                End With

                ' PictureBox を生成し ハンドラを登録する
                AddHandler oPictureBox.Paint, AddressOf クライアントForm_ケアマネ行_Paint
                クライアントForm.zBase棒グラフ.Controls.Add(oPictureBox)
                mケアマネ行_コントロールリスト.Add(oPictureBox)
                y位置_offset = y位置_offset + height
            Next
        End With

    End Sub

    ''' <summary>
    ''' クライアントFormクローズ時のNothing処理
    ''' </summary>
    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub

    ''' <summary>
    ''' The screen has no data object to return.
    ''' </summary>
    Public Overrides Function Getデータ_基本() As cデータ_基本
        Return Nothing
    End Function

    Public Overrides Function Getフォーム_クライアント() As Form
        Return クライアントForm
    End Function

    ''' <summary>
    ''' Nothing is edited here, so the data check always passes.
    ''' </summary>
    Public Overrides Function IsDataOK(ByVal isNew As Boolean) As Boolean

        Return True
    End Function

    ''' <summary>
    ''' Follows the form's visibility: the common list is shown while the form is visible and hidden
    ''' otherwise; it exits if the form has already been released.
    ''' </summary>
    Private Sub クライアントForm_最小化(ByVal sender As Object, ByVal e As System.EventArgs)
        If クライアントForm Is Nothing Then Exit Sub
        If クライアントForm.Visible Then
            カテゴリ別共通リスト_通常表示()
        Else
            カテゴリ別共通リスト_非表示()
        End If
    End Sub

    Private Sub AddHandler_Sub()

        With クライアントForm
            AddHandler .VisibleChanged, AddressOf クライアントForm_最小化

            AddHandler .btn表示内容_機能説明._MyClick, AddressOf クライアントForm_btn機能説明Click
            AddHandler .btn表示内容_設定現況._MyClick, AddressOf クライアントForm_btn統計情報Click

            ' Changing the month triggers a complete recalculation and redraw.
            AddHandler .cmb対象年月.SelectedIndexChanged, AddressOf クライアントForm_cmb対象年月Click

            AddHandler .pic棒グラフ_全体進捗率.Paint, AddressOf クライアントForm_棒グラフ全体進捗率Paint
        End With
    End Sub

#End Region


#Region "全体進捗率"

    Private Sub クライアントForm_棒グラフ全体進捗率Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim pic As PictureBox = DirectCast(sender, PictureBox)

        ' Fill width is the percentage share of the box width; e.g. 75% of a 200 px box fills 150
        ' px.
        Dim w As Double = pic.Width * (全体進捗率 / 100)
        fc.gグラフィック関係.draw四角形_塗りつぶし(e.Graphics, 0, 0, pic.Width - 1, pic.Height - 1, Color.White, Color.White, 1)
        fc.gグラフィック関係.draw四角形_塗りつぶし(e.Graphics, 0, 0, CInt(w), pic.Height - 1, Color.FromArgb(192, 192, 255), Color.FromArgb(192, 192, 255), 1)
    End Sub

#End Region

#Region "対象年月変更処理 "

    ''' <summary>
    ''' Copies the chosen month's display text to a hidden label, then reloads the statistics.
    ''' </summary>
    Private Sub クライアントForm_cmb対象年月Click(ByVal sender As Object, ByVal e As System.EventArgs)

        クライアントForm.lbl表示対象年月.Text = DirectCast(クライアントForm.cmb対象年月.SelectedItem, cComboData).表示テキスト情報(0).表示テキスト
        クライアントForm.lbl表示対象年月.Visible = False

        クライアントForm_Myプログラム開始()

    End Sub

#End Region

#Region "機能説明・設定現況　表示内容切り替えボタン処理"

    ''' <summary>
    ''' 機能説明ボタン処理
    ''' </summary>
    Private Sub クライアントForm_btn機能説明Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Only switches pages; the statistics are not recalculated.
        Run.PageNo = 1
        dispPage(Run.PageNo)
    End Sub

    ''' <summary>
    ''' 【月別 利用申込受付票】件数統計情報ボタン処理
    ''' </summary>
    Private Sub クライアントForm_btn統計情報Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Run.PageNo = 0
        dispPage(Run.PageNo)
    End Sub

    ''' <summary>
    ''' 機能説明ボタン／設定現況ボタン押したとき
    ''' </summary>
    ''' <param name="pNo">0==設定現況/1=機能説明</param>
    Private Sub dispPage(ByVal pNo As Integer)
        ' Marks the chosen tab as selected and disabled, enables the other, and sends the other
        ' panel to the back so the chosen panel is on top.
        With クライアントForm
            Select Case pNo
                Case 0
                    With .btn表示内容_設定現況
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

                Case 1
                    With .btn表示内容_設定現況
                        ._MyIs選択状態 = False
                        ' Returning to the status tab needs the same permission the constructor
                        ' checks.
                        .Enabled = PropRes.IsUser設定現況_月間スケジュール
                        .Refresh()
                    End With
                    With .btn表示内容_機能説明
                        ._MyIs選択状態 = True
                        .Enabled = False
                        .Refresh()
                    End With

                    .zBase設定現況.SendToBack()
            End Select
            showPage(pNo)

        End With
    End Sub

    ''' <summary>
    ''' Only page 0 fills labels; page 1 just keeps the month combo visible.
    ''' </summary>
    Private Sub showPage(ByVal pNo As Integer)
        With クライアントForm
            .cmb対象年月.Visible = True

            Select Case pNo
            Case 0 '０　月間統計情報
                ' 合計
                .lbl要介護計.Text = c統計情報.EditNum(人数_確定_要介護 + 人数_暫定_要介護 + 人数_未作成_要介護, "##0", "")
                .lbl要支援計.Text = c統計情報.EditNum(人数_確定_要支援 + 人数_暫定_要支援 + 人数_未作成_要支援, "##0", "")
                .lbl事業計.Text = c統計情報.EditNum(人数_確定_事業 + 人数_暫定_事業 + 人数_未作成_事業, "##0", "")

                ' 全利用者数
                .lbl全利用者数.Text = c統計情報.EditNum(全利用者数, "#,##0", "")

                ' 一覧
                Dim work As String
                ' The pending-applicant count is shown in the label, and the tooltip lists each
                ' name on its own line.
                .lbl申請中利用者コメント.Text = $"（申請中の利用者 {統計情報_申請中利用者氏名リスト.Count} 名を含む）"

                work = "【申請中の利用者氏名】"
                For Each name As String In 統計情報_申請中利用者氏名リスト
                    work = work & vbCr & name
                Next
                .ToolTip1.SetToolTip(.lbl申請中利用者コメント, work)

                ' The counts, count labels, colours and percentage labels are parallel arrays, so
                ' all four must keep the same nine-item order.
                c統計情報.Draw円グラフと統計情報(.My円グラフ1 _
                                , New Integer() {人数_確定_要介護, 人数_確定_要支援, 人数_確定_事業, 人数_暫定_要介護, 人数_暫定_要支援, 人数_暫定_事業, 人数_未作成_要介護, 人数_未作成_要支援, 人数_未作成_事業} _
                                , New System.Windows.Forms.Label() {.lbl人数確定_要介護, .lbl人数確定_要支援, .lbl人数確定_事業, .lbl人数暫定_要介護, .lbl人数暫定_要支援, .lbl人数暫定_事業, .lbl人数未作成_要介護, .lbl人数未作成_要支援, .lbl人数未作成_事業} _
                                , New Color() {.panel色確定_要介護.BackColor, .panel色確定_要支援.BackColor, .panel色確定_事業.BackColor, .panel色暫定_要介護.BackColor, .panel色暫定_要支援.BackColor, .panel色暫定_事業.BackColor, .panel色未作成_要介護.BackColor, .panel色未作成_要支援.BackColor, .panel色未作成_事業.BackColor} _
                                , New System.Windows.Forms.Label() {.lbl割合確定_要介護, .lbl割合確定_要支援, .lbl割合確定_事業, .lbl割合暫定_要介護, .lbl割合暫定_要支援, .lbl割合暫定_事業, .lbl割合未作成_要介護, .lbl割合未作成_要支援, .lbl割合未作成_事業} _
                                , "" _
                                , "")

                show進捗率()

            End Select
        End With
    End Sub

    ''' <summary>
    ''' Computes the weighted progress rate. Provisional support and business weights are support% ×
    ''' provisional care% / 100, truncated; e.g. 50 and 80 give 40%. Confirmed users count fully and
    ''' provisional users by their weights, over the weighted user total; e.g. 10 confirmed and 10
    ''' provisional care users at 80% give (10+8)/20 = 90%.
    ''' </summary>
    Private Sub show進捗率()
        '汎用係数
        係数_全要支援 = PropIni_.係数_全要支援 / 100
        係数_暫定要介護 = PropIni_.係数_暫定_要介護 / 100
        係数_全事業 = PropIni_.係数_全要支援 / 100

        Dim 要介護者 As Double
        Dim 暫定要介護者 As Double

        With クライアントForm

            ' 表示用
            .lbl係数_全要支援.Text = c統計情報.EditNum(PropIni_.係数_全要支援, "#0", "") & "%"
            .lbl係数_全事業.Text = c統計情報.EditNum(PropIni_.係数_全要支援, "#0", "") & "%"

            .lbl係数_全要支援2.Text = .lbl係数_全要支援.Text
            .lbl係数_全事業2.Text = .lbl係数_全要支援.Text
            ' 表示用
            .lbl係数_暫定_要介護.Text = c統計情報.EditNum(PropIni_.係数_暫定_要介護, "#0", "") & "%"
            ' Val reads the leading number of each percentage label and stops at the % sign.
            .lbl係数_暫定_要支援.Text = Fix(Val(.lbl係数_全要支援.Text) * Val(.lbl係数_暫定_要介護.Text) / 100) & "%"
            .lbl係数_暫定_事業.Text = Fix(Val(.lbl係数_全要支援.Text) * Val(.lbl係数_暫定_要介護.Text) / 100) & "%"
            係数_暫定要支援 = (Fix((Val(.lbl係数_全要支援.Text) * Val(.lbl係数_暫定_要介護.Text)) / 100)) / 100
            係数_暫定事業 = (Fix((Val(.lbl係数_全要支援.Text) * Val(.lbl係数_暫定_要介護.Text)) / 100)) / 100

            '全利用者数 実行対象
            Dim 全利用者数_換算 As Double

            全利用者数_換算 = (人数_確定_要介護 + 人数_暫定_要介護 + 人数_未作成_要介護 _
                           + (人数_確定_要支援 + 人数_暫定_要支援 + 人数_未作成_要支援) * 係数_全要支援 _
                           + (人数_確定_事業 + 人数_暫定_事業 + 人数_未作成_事業) * 係数_全事業)


            '確定数
            要介護者 = (人数_確定_要介護 + 人数_確定_要支援 * 係数_全要支援 _
                       + 人数_確定_事業 * 係数_全事業)
            '暫定数
            暫定要介護者 = (人数_暫定_要介護 * 係数_暫定要介護 _
                        + 人数_暫定_要支援 * 係数_暫定要支援 _
                        + 人数_暫定_事業 * 係数_暫定事業)

            ' Without this zero check, an empty month would divide by zero.
            If 全利用者数_換算 = 0 Then
                全体進捗率 = 0
                .lbl全体進捗率.Text = "0.0"

            Else
                全体進捗率 = (要介護者 + 暫定要介護者) / 全利用者数_換算 * 100
                .lbl全体進捗率.Text = c統計情報.EditPercent(全体進捗率, 1)

            End If
            クライアントForm.pic棒グラフ_全体進捗率.Refresh()
        End With
    End Sub

#End Region

#Region "Myリスト"

#Region "cmb_22検索定型条件_Myプロパティ作成"

    ''' <summary>
    ''' This screen has no category common list, so its hooks do nothing.
    ''' </summary>
    Public Overrides Sub bcカテゴリ別共通リスト_Refresh()
        Return
    End Sub

#End Region

#Region "Myテキストボックス プロパティ"

    ''' <summary>
    ''' click関係の処理を行う場合、ここに記載する
    ''' </summary>
    ''' <param name="isCancel">true==カーソルを移動させない .. falseの場合制限の解除が自身の責任で行うべきことを意味する</param>
    Public Overrides Sub カテゴリ別共通リスト_Clicking(ByRef isCancel As Boolean)

        Return
    End Sub

    Public Overrides Sub カテゴリ別共通リスト_Click(ByVal hokensyaNo As String)

        Return
    End Sub

    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        ' Tells the base screen not to show a common list.
        Return en.XXリスト表示.リスト表示なし
    End Function

#End Region

#End Region

End Class
