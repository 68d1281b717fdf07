' Shows a caller-supplied list of TMS sales-information records in a read-only grid, copying each
' record into the flat row class cDataGridView用 and scaling the two unit-price fields down by 100
' for display. The caller must set TMSデータ_CSVリスト (and 対象年月, which only saving uses) before the
' form loads. Load fills the target-month, output-time and result labels from the first record
' only, then binds the rows and formats the columns. m認証.IsTMSアップロード decides whether the result
' label, the save button and the クラウドID column are shown. Saving rebuilds CSV lines from the
' original records, not from the grid rows, and Button2 opens a summary dialog over the same list.
Imports FirstCareV5
Imports FCLib.fc

Public Class dlgCSV_データ一覧

    ''' <summary>
    ''' Only the save button reads this; Load takes the displayed month from the first record
    ''' instead.
    ''' </summary>
    Public 対象年月 As Integer
    ''' <summary>
    ''' Load loops over this list without a null check, so it must be assigned before the dialog is
    ''' shown.
    ''' </summary>
    Public TMSデータ_CSVリスト As List(Of cデータ_TMS_アップロード用_売上情報データ.cTMS_売上情報データ)

    ''' <summary>
    ''' Binding a List of this class makes the grid generate one column per property, named after
    ''' the property, so the string lookups in Load depend on these exact property names.
    ''' </summary>
    Public Class cDataGridView用
        Property クラウドID As String
        Property FK_利用者 As String
        Property 利用者名 As String
        Property 対象年月 As String
        Property 事業所番号 As String
        Property FK_事業所 As String
        Property 保険者番号 As String
        Property 被保険者番号 As String
        Property 保険給付率 As String
        Property 償還払い As String
        Property 有効 As String
        Property 実績状態 As String
        Property 申請区分 As String
        Property 利用者負担段階 As String
        Property レコード区分 As String
        Property サービス種類 As String
        Property コード As String
        Property 名称 As String
        Property 回数 As Integer
        Property 請求単位数 As Integer
        ''' <summary>
        ''' Double because Load divides the source value by 100, e.g. a stored 1072 becomes 10.72
        ''' and is shown through the "##0.00" format.
        ''' </summary>
        Property 単位数単価 As Double
        '@@@ 20201001
        Property 特定入所者サービス費施設負担額 As Integer
        Property 費用総額 As Integer
        Property 保険請求額 As Integer
        Property 公費負担額 As Integer
        Property 利用者負担額 As Integer
        Property 公費本人負担額 As Integer
        Property 限度額超過分金額 As Integer
        Property 社福軽減分 As Integer
        Property 制度１軽減分 As Integer
        Property 制度３軽減分 As Integer
        Property 利用者分総額 As Integer
        Property サービス利用日リスト As String
        Property FK_サテライト As String
        Property サテライト名称 As String
        Property 福祉用具貸与_商品名 As String
        Property 福祉用具貸与_商品コード As String
        Property 税区分 As String
        Property 税額計算用_費用総額 As Integer
        Property 居宅介護支援事業者_事業所番号 As String
        Property 居宅介護支援事業者_事業所名称 As String
        Property 課金コメント As String
        Property 介護度 As String
        Property 回数を印刷しない As String
        Property 課金単位名称 As String
        Property 単位数単価_税込 As Double
        Property 利用者分総額_税抜 As Integer
        Property 消費税額 As Integer
        Property 税区分_保険外 As String
        Property 医療保険_請求先 As String
        Property 医療保険_都道府県番号 As String
        Property 医療保険_ステーションコード As String

    End Class

    ''' <summary>
    ''' DialogResult is set before Close so that a ShowDialog caller receives Cancel.
    ''' </summary>
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub dlgCSV_データ一覧_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' The designed size becomes the minimum, so the resize arithmetic below can never shrink
        ' the grid or Panel13 below their starting sizes.
        Me.MinimumSize = Me.Size     '@@@ 20200116

        '-----------------------------
        ' データ変換（単位数単価）
        '-----------------------------
        Dim L_一覧 As List(Of cDataGridView用) = New List(Of cDataGridView用)
        Dim A As cDataGridView用
        For Each TMS In Me.TMSデータ_CSVリスト
            A = New cDataGridView用

            With A
                .クラウドID = TMS.クラウドID
                .FK_利用者 = TMS.FK_利用者
                .利用者名 = TMS.利用者名
                .対象年月 = TMS.対象年月
                .事業所番号 = TMS.事業所番号
                .FK_事業所 = TMS.FK_事業所
                .保険者番号 = TMS.保険者番号
                .被保険者番号 = TMS.被保険者番号
                .保険給付率 = TMS.保険給付率
                .償還払い = TMS.償還払い
                .有効 = TMS.有効フラグ
                .申請区分 = TMS.申請区分
                .利用者負担段階 = TMS.利用者負担段階
                .実績状態 = TMS.実績状態
                .レコード区分 = TMS.レコード区分
                .サービス種類 = TMS.サービス種類
                .コード = TMS.コード
                .名称 = TMS.名称
                .回数 = TMS.回数
                .請求単位数 = TMS.請求単位数
                ' Dividing by 100.0 yields a Double with two decimal places, e.g. 1000 becomes
                ' 10.00.
                .単位数単価 = TMS.単位数単価 / 100.0
                .特定入所者サービス費施設負担額 = TMS.特定入所者サービス費施設負担額
                .費用総額 = TMS.費用総額
                .保険請求額 = TMS.保険請求額
                .公費負担額 = TMS.公費負担額
                .利用者負担額 = TMS.利用者負担額
                .公費本人負担額 = TMS.公費本人負担額
                .限度額超過分金額 = TMS.限度額超過分金額
                .社福軽減分 = TMS.社福軽減分
                .制度１軽減分 = TMS.制度１軽減分
                .制度３軽減分 = TMS.制度３軽減分
                .利用者分総額 = TMS.利用者分総額
                .サービス利用日リスト = TMS.サービス利用日リスト
                .FK_サテライト = TMS.FK_サテライト
                .サテライト名称 = TMS.サテライト名称
                .福祉用具貸与_商品名 = TMS.福祉用具貸与_商品名
                .福祉用具貸与_商品コード = TMS.福祉用具貸与_商品コード
                .税区分 = TMS.税区分
                .税額計算用_費用総額 = TMS.税額計算用_費用総額
                .居宅介護支援事業者_事業所番号 = TMS.支援事業者_事業所番号
                .居宅介護支援事業者_事業所名称 = TMS.支援事業者_事業所名称
                .課金コメント = TMS.課金コメント
                .介護度 = TMS.介護度
                .回数を印刷しない = TMS.回数を印刷しない
                .課金単位名称 = TMS.課金単位名称
                ' The / operator in VB always divides in floating point, so this scales the same
                ' way as the untaxed unit price above.
                .単位数単価_税込 = TMS.単位数単価_税込 / 100
                .利用者分総額_税抜 = TMS.利用者分総額_税抜
                .消費税額 = TMS.消費税額
                .税区分_保険外 = TMS.税区分_保険外
                .医療保険_請求先 = TMS.医療保険_請求先
                .医療保険_都道府県番号 = TMS.医療保険_都道府県番号
                .医療保険_ステーションコード = TMS.医療保険_ステーションコード
            End With
            L_一覧.Add(A)

        Next

        Me.lbl対象年月日.Text = ""
        ' Only the prefix is set here; the time is appended below, and only when records exist.
        Me.lbl出力日時.Text = If(m認証.IsTMSアップロード, "アップロード日時：", "出力日時：")                '@@@  20200219
        Me.lbl実行結果.Text = ""     '@@@   20211125

        ' The first record's month, time and result stand for the whole list; with an empty list
        ' the month label stays empty and the time label keeps only its prefix.
        If 0 < Me.TMSデータ_CSVリスト.Count Then
            ' The month text is converted to an integer, then to the first day of that month, then
            ' rendered as a Japanese-era year and month with "分" appended.
            Me.lbl対象年月日.Text &= d日付関係.和暦YM(d日付関係.西暦YM_Int2Date月初(ToInt(L_一覧(0).対象年月, False)), False) & "分"     '@@@ 20200605
            Me.lbl出力日時.Text &= d日付関係.和暦YMDHMS(Me.TMSデータ_CSVリスト(0)._pアップロード日時)    '@@@  20200219
            Me.lbl実行結果.Text = Me.TMSデータ_CSVリスト(0)._p実行結果     '@@@ 20211125

            ' InStr returns a 1-based position and 0 when the text is absent, so any occurrence of
            ' "失敗" turns the result dark red.
            If 0 < InStr(Me.lbl実行結果.Text, "失敗") Then
                lbl実行結果.ForeColor = Color.FromArgb(&HC0, 0, 0)
            End If
        End If
        Me.lbl実行結果.Visible = m認証.IsTMSアップロード

        Me.btnSaveCsv.Visible = m認証.IsTMSアップロード

        With Me.DataGridView1
            ' Columns exist only after DataSource is assigned, so every column setting below must
            ' follow this line.
            .DataSource = L_一覧

            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .Columns.Item("クラウドID").Visible = m認証.IsTMSアップロード     '@@@ 20241031
            .Columns.Item("クラウドID").Width = 40
            .Columns.Item("FK_利用者").Width = 90
            .Columns.Item("利用者名").Width = 110

            .Columns.Item("対象年月").Width = 85
            .Columns.Item("事業所番号").Width = 90
            .Columns.Item("FK_事業所").Width = 90
            .Columns.Item("保険者番号").Width = 75
            .Columns.Item("被保険者番号").Width = 85
            .Columns.Item("保険給付率").Width = 40
            .Columns.Item("有効").Width = 40
            .Columns.Item("実績状態").Width = 60

            .Columns.Item("申請区分").Width = 90
            .Columns.Item("レコード区分").Width = 90 + 34
            .Columns.Item("サービス種類").Width = 60 + 8

            .Columns.Item("コード").Width = 50 + 8
            .Columns.Item("名称").Width = 130

            .Columns.Item("回数").Width = 55
            .Columns.Item("請求単位数").Width = 92

            .Columns.Item("単位数単価").Width = 70
            .Columns.Item("公費本人負担額").Width = 85
            .Columns.Item("利用者負担額").Width = 104
            .Columns.Item("限度額超過分金額").Width = 77
            ' Freezing 利用者名 also freezes every column to its left, which keeps the ID and user
            ' columns in view during horizontal scrolling.
            .Columns.Item("利用者名").Frozen = True


            .Columns.Item("単位数単価").DefaultCellStyle.Format = "##0.00"
            .Columns.Item("単位数単価").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            For Each item In {"回数", "請求単位数"}
                .Columns.Item(item).DefaultCellStyle.Format = "#,##0"
                .Columns.Item(item).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Next


            ' The "c" format uses the current culture's currency symbol and rounding, applied here
            ' to integer amounts.
            For Each item In {"費用総額", "保険請求額", "公費負担額", "利用者負担額", "公費本人負担額", "限度額超過分金額", "社福軽減分", "制度１軽減分", "制度３軽減分", "利用者分総額", "特定入所者サービス費施設負担額", "利用者分総額_税抜", "消費税額"}
                .Columns.Item(item).DefaultCellStyle.Format = "c"   'Currencyを指定
                .Columns.Item(item).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns.Item(item).DefaultCellStyle.Font = New Font("Times New Roman", 10, FontStyle.Regular)
            Next

            ' This loop runs after the currency loop, so its 13-point font and 120-pixel width
            ' override the 10-point font set there for these four columns; swapping the loops
            ' would reverse which settings win.
            For Each item In {"費用総額", "利用者分総額", "利用者分総額_税抜", "消費税額"}
                .Columns.Item(item).DefaultCellStyle.BackColor = Color.AliceBlue
                .Columns.Item(item).DefaultCellStyle.Font = New Font("Times New Roman", 13, FontStyle.Regular)
                .Columns.Item(item).Width = 120
            Next


            .Columns.Item("サービス利用日リスト").Width = 200
            .Columns.Item("FK_サテライト").Width = 100
            .Columns.Item("サテライト名称").Width = 500
            .Columns.Item("福祉用具貸与_商品名").Width = 300
            .Columns.Item("福祉用具貸与_商品コード").Width = 180
            .Columns.Item("税区分").Width = 90 + 9 + 5
            .Columns.Item("税額計算用_費用総額").Width = 90 + 9 + 5
            .Columns.Item("居宅介護支援事業者_事業所番号").Width = 180 + 22
            .Columns.Item("居宅介護支援事業者_事業所名称").Width = 180 + 22
            .Columns.Item("課金コメント").Width = 180 + 20
            .Columns.Item("介護度").Width = 75
            .Columns.Item("回数を印刷しない").Width = 50
            .Columns.Item("課金単位名称").Width = 45 + 15

            .Columns.Item("単位数単価_税込").DefaultCellStyle.Format = "##0.00"
            .Columns.Item("単位数単価_税込").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns.Item("単位数単価_税込").Width = 78 + 12

            .Columns.Item("税区分_保険外").Width = 75 + 5
            .Columns.Item("利用者分総額_税抜").Width = 118 + 12
            .Columns.Item("医療保険_請求先").Width = 85
            .Columns.Item("医療保険_都道府県番号").Width = 86 + 24
            .Columns.Item("医療保険_都道府県番号").HeaderText = "医療保険_" & vbCrLf & "都道府県番号"
            .Columns.Item("医療保険_ステーションコード").Width = 86 + 34
            .Columns.Item("医療保険_ステーションコード").HeaderText = "医療保険_" & vbCrLf & "ステーションコード"

            '@@@@@@@@@@@@  20191010

            Dim 表示しない項目は As Boolean = False

            ' Stays False for an empty list, so every column remains visible then; for example, a
            ' month of 201909 is below 201910 and hides the six tax-related columns listed next.
            If 0 < L_一覧.Count Then
                表示しない項目は = d日付関係.西暦YM_Int(d日付関係.西暦YM_Int2Date月初(ToInt(L_一覧(0).対象年月, False))) < 201910
            End If

            Dim 項目名List_消費税増税前 = New List(Of String) From {"回数を印刷しない", "課金単位名称", "単位数単価_税込", "利用者分総額_税抜", "消費税額", "税区分_保険外"}
            If 表示しない項目は = True Then
                For Each 項目 In 項目名List_消費税増税前
                    .Columns.Item(項目).Visible = False
                Next
            End If


            ' The handler is attached here in code, so it draws row numbers in the row headers
            ' only from Load onward.
            AddHandler DataGridView1.CellPainting, AddressOf DataGridView1_行番号表示_CellPainting

        End With

    End Sub

#Region "フォーム　サイズ調整"

    ''' <summary>
    ''' All six stay 0 until the first Resize, and Form_Resize uses a zero mStartWidth as its "not
    ''' yet captured" signal.
    ''' </summary>
    Private mStartWidth As Integer              ' 起動時の幅
    Private mStartViewWidth As Integer          ' 起動時の対象ビューの幅
    Private mStartPanelWidth As Integer         ' 起動時のパネルの幅
    Private mStartHeight As Integer             ' 起動時の高さ
    Private mStartViewHeight As Integer         ' 起動時の対象ビューの高さ
    Private mStartPanelHeight As Integer        ' 起動時のパネルの高さ

    ''' <summary>
    ''' ウィンドウリサイズ時のイベント処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Form_Resize(sender As Object, e As EventArgs) Handles Me.Resize

        ' The first resize records the starting sizes, and each later resize keeps the same margin
        ' between form and control, e.g. a form of 1000 wide and a grid of 950 wide give a margin
        ' of 50, so a form resized to 1200 gives a grid of 1150.
        If 0 = mStartWidth Then
            mStartWidth = Me.Width
            mStartViewWidth = DataGridView1.Width
            mStartPanelWidth = Panel13.Width


            mStartHeight = Me.Height
            mStartViewHeight = DataGridView1.Height
            mStartPanelHeight = Panel13.Height

        End If

        ' Only the grid grows in both directions; Panel13 follows the width alone.
        DataGridView1.Width = Me.Width - (mStartWidth - mStartViewWidth + 0)
        DataGridView1.Height = Me.Height - (mStartHeight - mStartViewHeight + 0)

        Panel13.Width = Me.Width - (mStartWidth - mStartPanelWidth + 0)

    End Sub

#End Region


#Region "DataGridView1（CSVファイル　一覧）に行番号を表示する"
    '************************************************************************************
    '  DataGridView1（CSVファイル　一覧）に行番号を表示する
    '************************************************************************************
    Private Sub DataGridView1_行番号表示_CellPainting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs)
        ' A negative ColumnIndex selects row-header cells, and RowIndex >= 0 excludes the top-left
        ' corner header so it keeps its default painting.
        If e.ColumnIndex < 0 And e.RowIndex >= 0 Then
            '行ヘッダーのセルならば行番号を描く 
            '背景を描く
            e.Paint(e.ClipBounds, DataGridViewPaintParts.All)
            '行番号を描く範囲を決定する
            Dim indexRect As Rectangle = e.CellBounds
            ' Shrinking by 2 pixels on every side keeps the right-aligned number off the header
            ' border.
            indexRect.Inflate(-2, -2)
            '行番号を描く
            TextRenderer.DrawText(e.Graphics, (e.RowIndex + 1).ToString(), e.CellStyle.Font, indexRect, e.CellStyle.ForeColor, TextFormatFlags.Right Or TextFormatFlags.VerticalCenter)
            '描画が完了したことを知らせる
            e.Handled = True

        End If
    End Sub
#End Region

    ''' <summary>
    ''' The CSV is rebuilt from the original record list and the caller's 対象年月, so any sorting or
    ''' display formatting in the grid does not reach the file; the button is visible only in upload
    ''' mode.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles btnSaveCsv.Click


        Dim L_出力CSV As List(Of String) = cデータ_TMS_アップロード用_売上情報データ.f_MakeFrom売上情報データ_リストToCSV行データ_リスト(Me.TMSデータ_CSVリスト, Me.対象年月)

        c画面_TMS_アップロード.s_SaveCSV_DataToFile(対象年月, L_出力CSV)

    End Sub


    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' The summary dialog receives the same list reference, and Dispose is called explicitly
        ' because a form shown with ShowDialog is not disposed when it closes.
        With New dlgTMSデータ_集計情報
            .TMSデータ_CSVリスト = Me.TMSデータ_CSVリスト
            .ShowDialog(Me)
            .Dispose()
        End With
    End Sub

End Class
