' Drives the report list screen. It takes search conditions from a separate condition form, runs
' one SQL query per record table, merges and sorts the results, and shows them thirty records per
' page in a grid where each user's records sit under a painted group band. LoadData fills
' ListImpレポート and the page count, Setページ遷移ボタン表示 sets the page links, and Data2Screen builds
' displayList and styles each row; the entry points call them in that order. The loaders share the
' condition fields filled by Load検索条件 and assemble WHERE fragments through the makeSQL helpers. A
' one-second timer watches the posting-deadline cutoff and reloads when it moves, while print and
' 発行 rerun the same query path.
Imports FCLib
Imports FCLib.fc
Imports FCLib.fc.d日付関係
Imports FCLib.cAdo

''' <summary>
''' Screen controller for the report list. It owns the list form and the condition form and keeps
''' the last loaded conditions in private fields. It also holds the grid layout code and, as nested
''' types, the joined header cell, the group row and the group placeholder.
''' </summary>
Public Class cレポート一覧
    Inherits c画面_基本_XXリストなし

    ''' <summary>
    ''' The list form. It is created in the constructor and registered with Run, so it must exist
    ''' before any handler or grid setup runs.
    ''' </summary>
    Private WithEvents クライアントForm As fレポート一覧       '画面Form

    ''' <summary>
    ''' Condition form. A new instance replaces it whenever the condition button is pressed while it
    ''' is hidden, so Init検索条件画面 must add the handlers again for every new instance.
    ''' </summary>
    Private WithEvents 検索条件指定Form As fレポート_検索条件指定

    ''' <summary>
    ''' Last condition set read by Load検索条件. Each new cレポート_画面制御_検索設定 receives it, so a reopened
    ''' condition form starts from the previous search.
    ''' </summary>
    Private 検索条件 As cレポート_データ_検索条件.検索条件
    ''' <summary>
    ''' Controller for the condition form. Its get検索条件セット is the source of conditions for loading,
    ''' printing and 発行 alike.
    ''' </summary>
    Private kensaku_subform As cレポート_画面制御_検索設定 '検索設定ページマスタ Form 管理サブ

    ''' <summary>
    ''' Rows bound to the grid for the current page: the records plus inserted user group entries.
    ''' Grid row index i always refers to displayList(i), which the click handler relies on.
    ''' </summary>
    Private displayList As New List(Of Iデータ_レポート)

    ' グリッド定型項目
    Private ReadOnly LinkColor As Color = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
    Private ReadOnly HeaderFontSize As Single = 11.25!
    Private ReadOnly HeaderFontName As String = "MS UI Gothic"
    Private ReadOnly CellFontSize As Single = 9.0!
    Private ReadOnly CellFontSize_掲載 As Single = 12.0!
    Private ReadOnly CellFontName As String = "ＭＳ ゴシック"

    ' カラム名
    Private Const GetImage掲載 As String = "GetImage掲載"
    ''' <summary>
    ''' These column-name constants, like GetImage掲載 above, equal property names of Iデータ_レポート.
    ''' makeGrid uses them as DataPropertyName, so each grid column shows the property of the same
    ''' name.
    ''' </summary>
    Private Const GetString利用者名 As String = "GetString利用者名"
    Private Const GetString記録日時 As String = "GetString記録日時"
    Private Const GetString分類 As String = "GetString分類"
    Private Const GetImage内容 As String = "GetImage内容"
    Private Const GetString内容 As String = "GetString内容"
    Private Const GetString職種 As String = "GetString職種"
    Private Const GetString記録者 As String = "GetString記録者"
    Private Const GetDateソート用日付 As String = "GetDateソート用日付"
    Private Const GetString職員情報 As String = "GetString職員情報"
    Private Const GetDateソート用掲載期限日 As String = "GetDateソート用掲載期限日"
    Private Const GetStringソート用利用者名 As String = "GetStringソート用利用者名"
    Private Const GetInteger掲載期間 As String = "GetInteger掲載期間"
    Private Const GetString利用者キー As String = "GetString利用者キー"
    Private Const GetStringサービス種類名称 As String = "GetStringサービス種類名称"
    Private Const Getサービス種類名称 As String = "Getサービス種類名称"
    Private Const Getサービス種類 As String = "Getサービス種類"

    ''' <summary>
    ''' Alias of the user name column.
    ''' </summary>
    Private Const Getソート列 As String = GetString利用者名

    ' 機能訓練記録置き換えキー
    Const REPLACE_KEY_TABLE_NAME As String = "TABLE_NAME"

    ''' <summary>
    ''' Category names compared with the 名称 of condition entries in get個別分類. 経過記録のみ also means "no
    ''' 分類 filter" in Load経過記録, and it makes Loadレポート and Load機能訓練記録 skip their table.
    ''' </summary>
    Const m分類_経過記録_名称 As String = "経過記録のみ"
    Const m分類_バイタル_名称 As String = "バイタル記録"
    Const m分類_入浴記録_名称 As String = "入浴記録"
    Const m分類_排泄記録_名称 As String = "排泄記録"
    Const m分類_食事水分_名称 As String = "食事/水分摂取記録"
    Const m分類_機能訓練記録_名称 As String = "機能訓練記録"
    ''' <summary>
    ''' Records per page. Page p shows ListImpレポート indices (p-1)*30 through min(p*30, count)-1.
    ''' </summary>
    Const m表示行数 As Integer = 30

    Private m検索_職種 As String
    ''' <summary>
    ''' Index in displayList of the last clicked record row, or -1 when none. Paging and reloads
    ''' reset it to -1.
    ''' </summary>
    Private mページ内相対位置 As Integer
    ''' <summary>
    ''' Holds the 更新キー of a record whose edit dialog returned OK.
    ''' </summary>
    Private m選択行_更新キー As String
    Private mOldTime As New Date
    Private mOldTime_Data As New Date
    ''' <summary>
    ''' Suffix of the deadline label; Disp期限 puts the cutoff date, in Japanese era form, in front of
    ''' it.
    ''' </summary>
    Private Const 期限_str As String = "期限以降を表示"

    ''' <summary>
    ''' Result list for print and 発行. It is rebuilt on each press from the current conditions and
    ''' then filtered by print option.
    ''' </summary>
    Private List印刷用Imp申し送り As New List(Of Iデータ_レポート)

    ''' <summary>
    ''' Raw keyword text from the conditions; it is only tested for emptiness before the split list
    ''' below is used.
    ''' </summary>
    Private m検索キーワード As String
    ''' <summary>
    ''' Keywords split on half- or full-width spaces, with empty pieces dropped. The list drives
    ''' both the LIKE filter and the colour highlighting, which covers only the first nine.
    ''' </summary>
    Private m検索_キーワードリスト As New List(Of String)

    ''' <summary>
    ''' Full sorted result of the last LoadData; Data2Screen pages through it.
    ''' </summary>
    Private ListImpレポート As New List(Of Iデータ_レポート)
    ''' <summary>
    ''' Inclusive range applied to each table's date field by execSQLmakeDataList. Load検索条件 always
    ''' sets the end to 23:59 of its day.
    ''' </summary>
    Private StartDate, EndDate As Date
    ''' <summary>
    ''' Per-category condition entries, each with 名称 and 選択; get個別分類 looks them up.
    ''' </summary>
    Private _pStr分類リスト() As cレポート_データ_検索条件.コントロール情報
    Private _pStr報告者番号 As String = ""              'レポート用に追加

    Private _p経過記録分類 As String = ""             'レポート用に追加
    Private _p経過記録表示有無 As Boolean = False
    Private _p経過記録分類リスト() As cレポート_データ_検索条件.経過記録条件
    Private _p経過記録場所リスト() As cレポート_データ_検索条件.経過記録条件
    ''' <summary>
    ''' Service type code, used only when no service type list is given. "0" selects the default
    ''' filter in makeSQL検索サービス, "" selects rows with no type, and any other value must match
    ''' exactly.
    ''' </summary>
    Private _pサービス種類番号 As String = "0"
    Private _pサービス種類リスト() As cレポート_データ_検索条件.サービス種類条件
    ''' <summary>
    ''' Which of the three posting periods are checked; makeSQL掲載期間 maps them to 期間_選択項目 values 0, 1
    ''' and 2.
    ''' </summary>
    Private m掲載期間1 As Boolean
    Private m掲載期間2 As Boolean
    Private m掲載期間3 As Boolean
    ''' <summary>
    ''' Job type list passed to Set報告者検索SQL; clearCondition resets it to an empty list.
    ''' </summary>
    Private List職種 As List(Of String)

    Private 入所者一覧 As New cSqlString

    ''' <summary>
    ''' Current page, counted from 1.
    ''' </summary>
    Private m現在表示ページ As Integer = 1
    ''' <summary>
    ''' Page count, set by Adjustページボタン as ceil(count / 30). The initial 4 stands only until the
    ''' first load.
    ''' </summary>
    Private mページボタン数 As Integer = 4

    ''' <summary>
    ''' Returns Nothing because this screen has no single base record.
    ''' </summary>
    Public Overrides Function Getデータ_基本() As cデータ_基本
        Return Nothing
    End Function

    Public Overrides Function Getフォーム_クライアント() As System.Windows.Forms.Form
        Return クライアントForm
    End Function

    Public Overrides Function IsDataOK(ByVal isNew As Boolean) As Boolean

    End Function

    ''' <summary>
    ''' Screen ID; the click handler passes its integer value as text to CreateDlgケア記録.
    ''' </summary>
    Public Shared Function レポート_画面設定ID() As en.設定画面ID
        Return en.設定画面ID.レポート
    End Function

    ''' <summary>
    ''' Closes the condition form before dropping the list form reference, so the condition form
    ''' does not outlive the screen.
    ''' </summary>
    Public Overrides Sub クライアントForm_Nothing()
        検索条件指定Form.Close()
        クライアントForm = Nothing
    End Sub

    ''' <summary>
    ''' Order matters here. The form must exist before handlers and grids are set up, and the
    ''' condition form must exist before cレポート_画面制御_検索設定 receives it. No data is loaded yet; that
    ''' waits for クライアントForm_Myプログラム開始.
    ''' </summary>
    Public Sub New()

        クライアントForm = New fレポート一覧
        Run.クライアントForm = クライアントForm
        Run.クライアントFormLoadCompeted = True
        AddHandler_Sub()

        Init検索条件画面()
        Initグリッド()

        'rレポート一覧用コントロール初期化
        kensaku_subform = New cレポート_画面制御_検索設定(検索条件指定Form, 検索条件)

        With クライアントForm
            .lbl表示件数.Text = ""

            ' When 夜勤_終了時刻 is set, the hint shows it as HH:mm. Date.MinValue counts as unset and
            ' leaves the hint empty.
            If mCashManager.m初期値情報.夜勤_終了時刻 <> Date.MinValue Then
                .lbl時間帯.Text = "(掲載期間終了時刻の" & mCashManager.m初期値情報.夜勤_終了時刻.ToString("HH:mm") & "までは前日期限も表示)"
            Else
                .lbl時間帯.Text = ""
            End If
            ' True only sets the deadline label; loading is left to program start.
            Disp期限(True)
        End With

        m現在表示ページ = 1
    End Sub

    ''' <summary>
    ''' itemList is not read; only the three buttons are toggled.
    ''' </summary>
    Public Overrides Sub InvokeEnabledControls(ByRef itemList As List(Of cItemData), ByVal isEnabled As Boolean)
        With クライアントForm
            .btn検索条件設定.Enabled = isEnabled
            .btnクリア.Enabled = isEnabled
            .btn印刷.Enabled = isEnabled
        End With
    End Sub

    ''' <summary>
    ''' イベントハンドラ追加
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub AddHandler_Sub()
        With クライアントForm
            ' Timer ticks refresh the clock panel and check for deadline rollover.
            ' クライアントForm_Myプログラム開始 starts the timer with a 1000 ms interval.
            AddHandler クライアントForm.myTimer.Tick, AddressOf クライアントForm_タイマー        ' Timerイベント

            AddHandler .btn印刷.Click, AddressOf Click_印刷ボタン
            AddHandler .btn設定.Click, AddressOf Click_設定
            AddHandler .btn発行.Click, AddressOf Click_発行

            AddHandler .btn検索条件設定.Click, AddressOf クライアントForm_btn検索条件設定_Click
            AddHandler .btnクリア.Click, AddressOf クライアントForm_btnクリア_Click

            ' ページ遷移関連イベント処理
            AddHandler .LinkLblページ遷移1.Click, AddressOf クライアントForm_btnページ遷移_Click
            ' All five page links share one handler, which reads the target page from the link
            ' text.
            AddHandler .LinkLblページ遷移2.Click, AddressOf クライアントForm_btnページ遷移_Click
            AddHandler .LinkLblページ遷移3.Click, AddressOf クライアントForm_btnページ遷移_Click
            AddHandler .LinkLblページ遷移4.Click, AddressOf クライアントForm_btnページ遷移_Click
            AddHandler .LinkLblページ遷移5.Click, AddressOf クライアントForm_btnページ遷移_Click
            AddHandler .LinkLbl前へ.Click, AddressOf クライアントForm_LinkLbl前へ_Clcik
            AddHandler .LinkLbl次へ.Click, AddressOf クライアントForm_LinkLbl次へ_Clcik
            AddHandler .LinkLbl最初へ.Click, AddressOf クライアントForm_LinkLbl最初へ_Clcik
            AddHandler .LinkLbl最後へ.Click, AddressOf クライアントForm_LinkLbl最後へ_Clcik

            AddHandler .FormClosed, AddressOf クライアント_FormClosed

            ' A single click opens the record dialog. The double-click, enter and leave handlers
            ' have empty bodies.
            AddHandler .dgv申し送り.CellMouseClick, AddressOf クライアント_dgv申し送り_CellClick
            AddHandler .dgv申し送り.CellMouseDoubleClick, AddressOf クライアント_dgv申し送り_CellMouseDoubleClick
            AddHandler .dgv申し送り.CellMouseEnter, AddressOf クライアント_dgv申し送り_CellMouseEnter
            AddHandler .dgv申し送り.CellMouseLeave, AddressOf クライアント_dgv申し送り_CellMouseLeave
            AddHandler .dgv申し送り.Scroll, AddressOf クライアント_dgv申し送り_Scroll

        End With
    End Sub

    ''' <summary>
    ''' 検索条件指定Form初期化。イベントハンドラ設定
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Init検索条件画面()
        検索条件指定Form = New fレポート_検索条件指定

        ' Handlers are added to this instance only. Because the button handler recreates the form,
        ' this method must run again for each new instance.
        AddHandler 検索条件指定Form.btn検索.Click, AddressOf 検索条件指定_Click_btn検索
        AddHandler 検索条件指定Form.btnキャンセル.Click, AddressOf 検索条件指定_Click_btnキャンセル

    End Sub

    ''' <summary>
    ''' Both the header grid and the record grid get the same column layout, so their column widths
    ''' line up.
    ''' </summary>
    Private Sub Initグリッド()
        With クライアントForm
            makeGrid(.dgvHeader)
            makeGrid(.dgv申し送り)
        End With
    End Sub

    Private Const Get職種width As Integer = 90

    ''' <summary>
    ''' Builds 17 columns in a fixed order. Parallel arrays hold each column's header, width, cell
    ''' alignment and header alignment at the same index, so adding a column means extending every
    ''' array at the same position.
    ''' </summary>
    Private Sub makeGrid(ByRef dgv As MyReportDataGridView)

        dgv.EnableHeadersVisualStyles = False
        dgv.ColumnHeadersDefaultCellStyle.Font = New System.Drawing.Font(HeaderFontName, HeaderFontSize, dgv.ColumnHeadersDefaultCellStyle.Font.Style)

        dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        dgv.ColumnHeadersHeight = 26

        ' Clearing first lets the method run again on a grid without duplicating columns.
        dgv.Columns.Clear()

        ' カラム追加
        Dim strArry() As String = {GetString利用者名, GetImage掲載, GetString記録日時, GetString分類, GetImage内容, GetString内容, GetString記録者, GetStringサービス種類名称 _
                                        , GetDateソート用日付, GetString職員情報, GetDateソート用掲載期限日, GetStringソート用利用者名, GetInteger掲載期間, GetString利用者キー _
                                        , GetString職種, Getサービス種類, Getサービス種類名称 _
                         }
        ' Hidden columns have empty headers. The two 内容 columns share one header text because
        ' their header cells paint a single combined box.
        Dim strArryHeader() As String = {"利用者", "掲載", "記録日時", "分類", "内容", "内容", "報告者", "サービス種類", "", "", "", "", "", "", "", "", ""}

        ' A width of 0 marks a hidden column. The user name column is hidden too; group rows show
        ' the user's name instead.
        Dim strArryWidth() As Integer = {0, 32, 156, 127, 105, 342, Get職種width, 93, 0, 0, 0, 0, 0, 0, 0, 0, 0}
        Dim strArryAlignment() As DataGridViewContentAlignment =
                                        {DataGridViewContentAlignment.MiddleCenter, DataGridViewContentAlignment.MiddleCenter, DataGridViewContentAlignment.MiddleCenter,
                                         DataGridViewContentAlignment.MiddleCenter, DataGridViewContentAlignment.MiddleCenter, DataGridViewContentAlignment.MiddleCenter,
                                         DataGridViewContentAlignment.MiddleCenter, DataGridViewContentAlignment.MiddleCenter, DataGridViewContentAlignment.NotSet,
                                         DataGridViewContentAlignment.NotSet, DataGridViewContentAlignment.NotSet, DataGridViewContentAlignment.NotSet,
                                         DataGridViewContentAlignment.NotSet, DataGridViewContentAlignment.NotSet, DataGridViewContentAlignment.NotSet,
                                         DataGridViewContentAlignment.NotSet, DataGridViewContentAlignment.NotSet}
        Dim strArryHeaderAlignment() As DataGridViewContentAlignment =
                                        {DataGridViewContentAlignment.MiddleLeft, DataGridViewContentAlignment.MiddleCenter, DataGridViewContentAlignment.MiddleLeft, DataGridViewContentAlignment.MiddleLeft,
                                         DataGridViewContentAlignment.MiddleCenter, DataGridViewContentAlignment.MiddleLeft, DataGridViewContentAlignment.MiddleLeft,
                                         DataGridViewContentAlignment.MiddleLeft, DataGridViewContentAlignment.NotSet, DataGridViewContentAlignment.NotSet,
                                         DataGridViewContentAlignment.NotSet, DataGridViewContentAlignment.NotSet, DataGridViewContentAlignment.NotSet,
                                         DataGridViewContentAlignment.NotSet, DataGridViewContentAlignment.NotSet, DataGridViewContentAlignment.NotSet,
                                         DataGridViewContentAlignment.NotSet}
        ' Columns are created by index: image columns for 掲載 and the content image,
        ' MyBackColorCustomColumns for the text content, and text boxes for the rest.
        Dim columns(17) As DataGridViewColumn

        columns(0) = New DataGridViewTextBoxColumn
        columns(1) = New DataGridViewImageColumn
        columns(2) = New DataGridViewTextBoxColumn
        columns(3) = New DataGridViewTextBoxColumn
        columns(4) = New DataGridViewImageColumn(False) '大きいサイズを表示するため
        columns(5) = New MyBackColorCustomColumns
        columns(6) = New DataGridViewTextBoxColumn
        columns(7) = New DataGridViewTextBoxColumn

        columns(8) = New DataGridViewTextBoxColumn
        columns(9) = New DataGridViewTextBoxColumn
        columns(10) = New DataGridViewTextBoxColumn
        columns(11) = New DataGridViewTextBoxColumn
        columns(12) = New DataGridViewTextBoxColumn
        columns(13) = New DataGridViewTextBoxColumn
        columns(14) = New DataGridViewTextBoxColumn
        columns(15) = New DataGridViewTextBoxColumn
        columns(16) = New DataGridViewTextBoxColumn
        columns(17) = New DataGridViewTextBoxColumn

        Dim Colindex As Integer
        Dim col As DataGridViewColumn

        For Colindex = 0 To strArry.Length - 1
            col = columns(Colindex)
            ' Each shown column gets NotSortable. The user name column keeps its default header
            ' and sort mode here, and Data2Screen later switches it between Programmatic and
            ' NotSortable depending on whether there are results.
            If strArry(Colindex) = GetString内容 Then
                col.HeaderCell = New cレポート一覧HeaderCell_連結()
                col.HeaderCell.Style.Font = New System.Drawing.Font(HeaderFontName, HeaderFontSize)
                col.SortMode = DataGridViewColumnSortMode.NotSortable
            ElseIf strArry(Colindex) = GetImage内容 Then
                ' With NullValue set to Nothing, an empty image cell draws nothing instead of the
                ' default missing-image icon.
                col.HeaderCell = New cレポート一覧HeaderCell_連結()
                col.DefaultCellStyle.NullValue = Nothing
                col.HeaderCell.Style.Font = New System.Drawing.Font(HeaderFontName, HeaderFontSize)
                col.SortMode = DataGridViewColumnSortMode.NotSortable
            ElseIf strArry(Colindex) = GetImage掲載 Then
                col.DefaultCellStyle.NullValue = Nothing
                col.HeaderCell.Style.Font = New System.Drawing.Font(HeaderFontName, 8.2!)
                col.SortMode = DataGridViewColumnSortMode.NotSortable
            ElseIf strArry(Colindex) = GetString利用者名 Then
            Else
                col.HeaderCell = New cレポート一覧HeaderCell_連結()
                col.HeaderCell.Style.Font = New System.Drawing.Font(HeaderFontName, HeaderFontSize)
                col.SortMode = DataGridViewColumnSortMode.NotSortable
            End If

            ' Hidden columns still carry a DataPropertyName, so their bound values stay readable
            ' from each row even though they are not shown.
            If strArry(Colindex) = GetString利用者名 OrElse
                strArry(Colindex) = GetDateソート用日付 OrElse
                 strArry(Colindex) = GetString職員情報 OrElse
                strArry(Colindex) = GetDateソート用掲載期限日 OrElse
                 strArry(Colindex) = GetStringソート用利用者名 OrElse
                 strArry(Colindex) = GetInteger掲載期間 OrElse
                 strArry(Colindex) = GetString職種 OrElse
                 strArry(Colindex) = Getサービス種類 OrElse
                 strArry(Colindex) = Getサービス種類名称 OrElse
                 strArry(Colindex) = GetString利用者キー Then
                col.Visible = False
            End If
            ' Selection colours equal the normal colours, so clicking a row gives no highlight;
            ' the click handler also clears the current cell.
            col.DefaultCellStyle.BackColor = System.Drawing.Color.White
            col.DefaultCellStyle.ForeColor = System.Drawing.Color.Black
            col.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.White
            col.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black

            col.Name = strArry(Colindex)            ' カラム名
            ' A DataPropertyName equal to the column name binds the column to the Iデータ_レポート
            ' property of that name once DataSource is set.
            col.DataPropertyName = strArry(Colindex)
            col.HeaderText = strArryHeader(Colindex)
            ' The hidden columns' 0 is raised to the minimum width, as .NET does (Mono refuses it).
            col.Width = Math.Max(strArryWidth(Colindex), col.MinimumWidth)      ' 幅
            col.DefaultCellStyle.Alignment = strArryAlignment(Colindex)    ' アライメント
            col.HeaderCell.Style.Alignment = strArryHeaderAlignment(Colindex)

            If strArry(Colindex) = GetImage掲載 Then
                ' The 掲載 column uses a larger bold font than the other cells.
                col.DefaultCellStyle.Font = New System.Drawing.Font(CellFontName, CellFontSize_掲載, System.Drawing.FontStyle.Bold)
            Else
                col.DefaultCellStyle.Font = New System.Drawing.Font(CellFontName, CellFontSize)
            End If
            Dim ii As Integer = dgv.Columns.Add(col)

        Next

    End Sub

    ''' <summary>
    ''' Returns early when the condition controller rejects the input, that is, when Click_btn検索
    ''' returns False. Otherwise it reloads, jumps to page 1 and redraws before bringing the main
    ''' frame back.
    ''' </summary>
    Private Sub 検索条件指定_Click_btn検索(ByVal sender As Object, ByVal e As System.EventArgs)
        If kensaku_subform.Click_btn検索 = False Then Exit Sub

        LoadData()
        m現在表示ページ = 1
        Setページ遷移ボタン表示()
        Data2Screen()
        ShowクライアントForm()
    End Sub

    ''' <summary>
    ''' Cancel keeps the previously loaded results; the main frame is simply shown again.
    ''' </summary>
    Private Sub 検索条件指定_Click_btnキャンセル(ByVal sender As Object, ByVal e As System.EventArgs)
        kensaku_subform.Click_btnキャンセル()
        ShowクライアントForm()
    End Sub

    ''' <summary>
    ''' タイマー
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub クライアントForm_タイマー(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim str As String
        Dim iisVarNull As Boolean
        Dim iisVarNull_Data As Boolean
        With クライアントForm

            str = 和暦YMDHMS(当日(False))
            ' The clock panel is refreshed on each tick. The deadline check below uses the system
            ' clock, not 当日.
            .My日付表示パネル1._My日付 = 当日(False)

            iisVarNull = mAdo.isNullDate(mOldTime)
            iisVarNull_Data = mAdo.isNullDate(mOldTime_Data)
            Dim i As Long
            If iisVarNull = False Then
                i = DateAndTime.DateDiff(DateInterval.Second, mOldTime, 当日(False))
                If (i >= 60) Or "00" = Mid(str, Len(str) - 1, 2) Then
                    iisVarNull = True
                    i = DateAndTime.DateDiff(DateInterval.Second, mOldTime_Data, 当日(False))
                    If i >= 15 * 60 Then
                        iisVarNull_Data = True
                    End If
                End If
            End If

            ' Each tick re-evaluates the deadline label. A reload happens only when the cutoff
            ' date changes.
            Call Disp期限(False)
        End With
    End Sub

    ''' <summary>
    ''' Applies the cutoff rule shared with makeSQL掲載期限: if the current HH:mm is later than the
    ''' night-shift end time, the cutoff is today, otherwise yesterday. Example: with an end time of
    ''' 09:00, 08:30 gives yesterday. At 09:01 the label changes to today and, when Is初回 is False,
    ''' the list reloads at page 1. An unset end time formats as 00:00, so the cutoff is today for
    ''' any later minute.
    ''' </summary>
    Private Sub Disp期限(ByVal Is初回 As Boolean)
        Dim 期限_str_Disp As String = ""
        If DateJp.CDate(mCashManager.m初期値情報.夜勤_終了時刻.ToString("HH:mm")) < DateJp.CDate(DateAndTime.Now.ToString("HH:mm")) Then
            期限_str_Disp = 和暦YMD(DateAndTime.Now(), False) & 期限_str
        Else
            期限_str_Disp = 和暦YMD(DateAndTime.Now().AddDays(-1), False) & 期限_str
        End If
        ' Comparing the label text avoids a reload on every tick; only a change of cutoff date
        ' triggers LoadData.
        If クライアントForm.lbl期限.Text <> 期限_str_Disp Then
            クライアントForm.lbl期限.Text = 期限_str_Disp

            If Is初回 = False Then
                LoadData()
                m現在表示ページ = 1
                Setページ遷移ボタン表示()
                Data2Screen()

            End If
        End If

    End Sub

    Private Sub クライアント_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs)
    End Sub

    ''' <summary>
    ''' Hiding and then showing the main frame brings it back after the condition form was used.
    ''' </summary>
    Private Sub ShowクライアントForm()
        Run.メインフレームForm.Visible = False
        Run.メインフレームForm.Show()
    End Sub
    ''' <summary>
    ''' プログラム内で指定=　継承
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides Sub クライアントForm_Myプログラム開始()

        ' This runs after setup and again after an edit dialog returns OK. It does not reset
        ' m現在表示ページ, so a reload after editing stays on the same page number. It also starts the
        ' one-second timer.
        Me.InvokeEnabledControls(Nothing, True)
        LoadData()
        Setページ遷移ボタン表示()
        Data2Screen()

        クライアントForm.myTimer.Interval = 1000
        クライアントForm.myTimer.Enabled = True

    End Sub

    ''' <summary>
    ''' Print re-reads the current conditions and queries again instead of using the on-screen list,
    ''' so it covers every page, not only the visible one.
    ''' </summary>
    Private Sub Click_印刷ボタン(ByVal sender As Object, ByVal e As EventArgs)
        Load検索条件()
        List印刷用Imp申し送り = CreateListImpレポート()
        印刷用申し送りリスト_経過記録印刷対象外は除外(List印刷用Imp申し送り)

        ' The empty check comes after filtering. A result made only of 経過記録 rows whose print
        ' option is not "1" therefore counts as empty too.
        If List印刷用Imp申し送り.Count = 0 Then
            MessageBox.Show("印刷対象のデータが存在しません。")
            Exit Sub
        End If

        Dim fcReport As New c印刷_日常業務_レポート(Run.クライアントForm, List印刷用Imp申し送り, kensaku_subform.get検索条件セット() _
            )

        With fcReport
            .DoPrint()

        End With
    End Sub
    ''' <summary>
    ''' Walks backwards so that RemoveAt does not shift items not yet visited. Only 経過記録 rows whose
    ''' 印刷オプション is not "1" are removed; rows of every other type stay.
    ''' </summary>
    Private Sub 印刷用申し送りリスト_経過記録印刷対象外は除外(ByVal argTargetList As List(Of Iデータ_レポート))
        For i As Integer = argTargetList.Count - 1 To 0 Step -1
            If TypeOf (argTargetList(i)) Is cデータ_ケア記録用_経過記録 Then
                If CType(argTargetList(i), cデータ_ケア記録用_経過記録).印刷オプション <> "1" Then
                    argTargetList.RemoveAt(i)
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Opens the modal output settings dialog; Using disposes it afterwards.
    ''' </summary>
    Private Sub Click_設定(ByVal sender As Object, ByVal e As EventArgs)

        Using dlg As New dレポート_出力_設定画面
            dlg.ShowDialog()
        End Using

    End Sub

    ''' <summary>
    ''' Follows the same data path as printing, plus the file name, date format and folder from the
    ''' settings; it refuses to issue when the name or folder is empty. The result message appears
    ''' only if the print dialog ended with OK, and IsOK then picks success or failure.
    ''' </summary>
    Private Sub Click_発行(ByVal sender As Object, ByVal e As EventArgs)
        Load検索条件()
        List印刷用Imp申し送り = CreateListImpレポート()
        印刷用申し送りリスト_経過記録印刷対象外は除外(List印刷用Imp申し送り)
        If List印刷用Imp申し送り.Count = 0 Then
            MessageBox.Show("印刷対象のデータが存在しません。")
            Exit Sub
        End If
        Dim 設定_ファイル名 As String = mCashManager.m初期値情報.日常業務_レポート_ファイル名
        Dim 設定_ファイル名_日付形式 As cファイル名_共通.en_日付形式 = cファイル名_共通.IntTo_en_日付形式(mCashManager.m初期値情報.日常業務_レポート_ファイル名_日付形式)
        Dim 設定_保存フォルダ As String = FCLib.PropIni.日常業務_レポート_保存フォルダ
        If 設定_ファイル名 = "" OrElse 設定_保存フォルダ = "" Then
            MsgBox("保存先が未設定の為、発行を行うことができません。" & vbCrLf & vbCrLf &
            "「設定」ボタンから設定することができます。")
            Exit Sub
        End If

        Dim fcReport As c印刷_日常業務_レポート = New c印刷_日常業務_レポート(Run.クライアントForm, List印刷用Imp申し送り, kensaku_subform.get検索条件セット() _
            , 設定_ファイル名, 設定_ファイル名_日付形式, 設定_保存フォルダ)
        fcReport.DoPrint()
        If fcReport.PrintDialogResult <> DialogResult.OK Then
            Exit Sub
        End If
        If fcReport.IsOK Then
            MsgBox("発行処理が完了しました。")
        Else
            MsgBox("発行処理に失敗しました。")
        End If


    End Sub

    ''' <summary>特殊文字にエスケープ子丸持ちつけた検索文字列を返す</summary>
    ''' <param name="mojiStr">元文字列</param>
    ''' <remarks></remarks>
    Private Function Make正規表現_RichText_検索文字列(ByVal mojiStr As String) As String
        ' Builds a .NET regular expression that matches the text regardless of width, kana and
        ' case by turning every character into a bracket class. Example: "a" becomes a class
        ' holding a, ａ, A and Ａ, some of them repeated. A regex metacharacter such as "?" becomes
        ' a class with its escaped half-width form and its full-width form. Only the highlighting
        ' in Data2Screen uses it.
        Make正規表現_RichText_検索文字列 = ""
        Dim ii As Integer
        Dim chrC As String
        Dim chr1 As String

        For ii = 1 To Len(mojiStr)      '正規表現を考慮し全文字に[]を持たせる
            ' Narrowing first means full-width input such as "？" is handled exactly like "?".
            chrC = StrConv(Mid(mojiStr, ii, 1), vbNarrow)
            If InStr("[]<>()\?!*+-=/#^$,|:.'", chrC) > 0 Then
                ' Backslash and apostrophe get explicit full-width forms; the other special
                ' characters are widened with StrConv.
                Make正規表現_RichText_検索文字列 = Make正規表現_RichText_検索文字列 & "[\" & chrC & IIf("\" = chrC, "￥", IIf("'" = chrC, "’", StrConv(chrC, vbWide))) & "]"
            Else
                chr1 = StrConv(chrC, vbWide)
                Make正規表現_RichText_検索文字列 = Make正規表現_RichText_検索文字列 &
                        "[" & chrC & chr1 _
                            & StrConv(chr1, vbHiragana) _
                            & StrConv(chr1, vbKatakana) _
                            & StrConv(StrConv(chrC, vbKatakana), vbNarrow) _
                            & LCase(chrC) & StrConv(LCase(chrC), vbWide) _
                            & UCase(chrC) & StrConv(UCase(chrC), vbWide) & "]"
            End If
        Next

    End Function
    ''' <summary>特殊文字にエスケープ子丸持ちつけた検索文字列を返す</summary>
    ''' <param name="mojiStr">元文字列</param>
    ''' <remarks></remarks>
    ''' <history>
    '''     2012.10.08 エスケープ最適化
    '''     2011.09.28 Like検索は半角全角別々だが同一処理も可能 ・新規
    '''     2011.09.16 半角全角ひらがなカタカナ大文字小文字を検索するよう対応
    ''' </history>
    Public Shared Function Make正規表現_SQLServer_Like句_検索文字列(ByVal mojiStr As String) As String
        ' Builds a SQL Server LIKE pattern wrapped in % so the keyword matches anywhere in the
        ' field. Listed special characters go in brackets, which LIKE treats as literals, while
        ' comma and apostrophe become the literal texts "&C_" and "&Q_". Example: "50%" becomes
        ' "%50[%]%". Since an apostrophe is never emitted as-is, the result can sit inside a
        ' quoted SQL literal. Being Shared, it needs no instance.
        Make正規表現_SQLServer_Like句_検索文字列 = ""
        Dim ii As Integer
        Dim chrC As String

        For ii = 1 To Len(mojiStr)      '正規表現を考慮し全文字に[]を持たせる
            chrC = Mid(mojiStr, ii, 1)
            If InStr("%[<>()\?!*+-=/#^$,|:.'_", chrC) > 0 Then
                If "," = chrC Then
                    Make正規表現_SQLServer_Like句_検索文字列 = Make正規表現_SQLServer_Like句_検索文字列 & "&C_"
                ElseIf "'" = chrC Then
                    Make正規表現_SQLServer_Like句_検索文字列 = Make正規表現_SQLServer_Like句_検索文字列 & "&Q_"
                Else
                    Make正規表現_SQLServer_Like句_検索文字列 = Make正規表現_SQLServer_Like句_検索文字列 & "[" & IIf("'" = chrC, "''", chrC) & "]" '$%_属性に関連するよう変更
                End If

            Else
                Make正規表現_SQLServer_Like句_検索文字列 = Make正規表現_SQLServer_Like句_検索文字列 & chrC
            End If
        Next
        Make正規表現_SQLServer_Like句_検索文字列 = "%" & Make正規表現_SQLServer_Like句_検索文字列 & "%"
    End Function

    ''' <summary>
    ''' Builds " And ( [field] Like '...' Or ... ) " with one LIKE per non-empty keyword, so a match
    ''' on any one keyword is enough. Example: field 支援経過内容 with {"熱","咳"} gives " And ([支援経過内容]
    ''' Like '%熱%' Or [支援経過内容] Like '%咳%') ". It returns "" when no keyword is non-empty, and
    ''' isAnd追加 False drops the leading And.
    ''' </summary>
    Private Function make検索キーワードSQL(ByVal iフィールド名 As String, ByVal i検索キーワードList_入力 As List(Of String), Optional ByVal isAnd追加 As Boolean = True) As String

        make検索キーワードSQL = ""
        Dim sql As String = ""
        Dim lis As List(Of String)
        Dim str As String

        ' The array wraps the single list, so the outer loop runs once.
        For Each lis In {i検索キーワードList_入力}
            For Each str In lis
                If "" <> str Then
                    If "" <> make検索キーワードSQL Then
                        make検索キーワードSQL = make検索キーワードSQL & " Or "
                    End If

                    make検索キーワードSQL = make検索キーワードSQL & "[" & iフィールド名 & "] Like '" & Make正規表現_SQLServer_Like句_検索文字列(str) & "'"
                End If
            Next
        Next

        If "" <> make検索キーワードSQL Then
            make検索キーワードSQL = IIf(isAnd追加, " And", "") & " (" & make検索キーワードSQL & ") "
        End If

    End Function


    ''' <summary>
    ''' Requires the content field to be non-empty and non-NULL. Loadレポート adds this when a
    ''' category's 選択 is "1".
    ''' </summary>
    Private Sub make検索キーワードSQL_必須(ByVal iフィールド名 As String, ByRef SQLString As System.Text.StringBuilder)


        SQLString.Append(String.Format(" AND [{0}] <> '' AND [{0}] IS NOT NULL ", iフィールド名))

    End Sub

    ''' <summary>SQL文字列リテラル内に埋め込む値の単一引用符を二重化して返す</summary>
    Private Shared Function SqlLiteral(ByVal value As String) As String
        ' Nothing is turned into an empty string before the quotes are doubled.
        Return If(value, "").Replace("'", "''")
    End Function
    ''' <summary>
    ''' Adds the keyword clause only when keyword text was given; the field name is passed straight
    ''' to the LIKE builder.
    ''' </summary>
    Private Sub makeSQL検索キーワード(ByVal FieldName内容 As String, ByRef SQLString As System.Text.StringBuilder)
        If m検索キーワード <> "" Then
            SQLString.Append(make検索キーワードSQL(FieldName内容, m検索_キーワードリスト))
        End If
    End Sub

    Private Sub makeSQL検索報告者(ByVal FieldName報告者 As String, ByVal Str報告者 As String, ByVal List職種 As List(Of String), ByRef SQLString As System.Text.StringBuilder)
        SQLString.Append(Set報告者検索SQL(Str報告者, FieldName報告者, List職種))
    End Sub

    ''' <summary>
    ''' Tests the keywords against the detail table through an EXISTS correlated on FK_機能訓練記録_基本 =
    ''' PK_機能訓練記録_基本. The EXISTS is appended even without keywords, so only base records with at
    ''' least one detail row are returned.
    ''' </summary>
    Private Sub makeSQL検索キーワード_機能訓練(ByVal fieldName内容 As String, ByVal tableNameSub As String, ByRef sqlString As System.Text.StringBuilder)
        sqlString.Append(" AND EXISTS(SELECT * FROM ")
        sqlString.Append(tableNameSub)
        sqlString.Append(" WHERE FK_機能訓練記録_基本 = PK_機能訓練記録_基本 ")

        makeSQL検索キーワード(fieldName内容, sqlString)

        sqlString.Append(" )")
    End Sub

    ''' <summary>
    ''' Only service codes 15, 72 and 78 are considered for this table, and "0" adds no filter.
    ''' Selected codes outside that set are skipped. If none remain, the uncorrelated NOT EXISTS
    ''' makes the condition false whenever T_サービス計画_提供_機能訓練計画書01_基本 has any row. When a code
    ''' matches, rows with an empty or NULL サービス種類 are kept as well.
    ''' </summary>
    Private Sub makeSQL検索サービス_機能訓練(ByRef sqlString As System.Text.StringBuilder)

        If kensaku_subform.get検索条件セット.サービス種類番号 = "0" Then
            Exit Sub

        ElseIf kensaku_subform.get検索条件セット.サービス種類リスト IsNot Nothing Then
            Dim Saービス As String = ""
            For Each cs As cレポート_データ_検索条件.サービス種類条件 In kensaku_subform.get検索条件セット.サービス種類リスト

                ' Example: a list of 15 and 43 yields "[サービス種類] = '15'"; 43 is skipped.
                If (cs.番号 = "15" OrElse cs.番号 = "72" OrElse cs.番号 = "78") = False Then
                    Continue For
                End If

                If Saービス = "" Then
                    Saービス = String.Format("[サービス種類] = '{0}'", cs.番号)
                Else
                    Saービス = Saービス & String.Format(" Or [サービス種類] = '{0}'", cs.番号)
                End If
            Next
            If Saービス <> "" Then
                sqlString.Append(String.Format(" AND ( {0} OR [サービス種類] = '' OR [サービス種類] IS NULL ) ", Saービス))
            Else
                sqlString.Append(" AND NOT EXISTS(SELECT * FROM T_サービス計画_提供_機能訓練計画書01_基本) ")
            End If

        ElseIf (kensaku_subform.get検索条件セット.サービス種類番号 = "15" OrElse kensaku_subform.get検索条件セット.サービス種類番号 = "72" OrElse kensaku_subform.get検索条件セット.サービス種類番号 = "78") Then
            sqlString.Append(String.Format(" AND ( [サービス種類] = '{0}' OR [サービス種類] = '' OR [サービス種類] IS NULL ) ", kensaku_subform.get検索条件セット.サービス種類番号))
        Else
            sqlString.Append(" AND NOT EXISTS(SELECT * FROM T_サービス計画_提供_機能訓練計画書01_基本) ")
        End If

    End Sub

    ''' <summary>
    ''' Wraps the fragments as " 0 = 0 &lt;fragments&gt; AND [date] &gt;= 'start' AND [date] &lt;=
    ''' 'end' ". The 0 = 0 lets every fragment begin with AND. The dates go in using their default
    ''' string form, and MakeリストOf基本データ builds the T items from the query.
    ''' </summary>
    Private Function execSQLmakeDataList(Of T As {New})(ByVal TableName As String, ByVal SQLString As String, ByVal FieldName記録日時 As String) As List(Of T)
        Dim list_dbData As List(Of T)

        list_dbData = New List(Of T)(cデータ_基本.MakeリストOf基本データ(Of T)(TableName, String.Format(" 0 = 0 {0} AND [{1}]  >= '{2}' AND [{1}]  <= '{3}' ", SQLString, FieldName記録日時, StartDate, EndDate), "", ""))

        Return list_dbData
    End Function

    ''' <summary>
    ''' Appends "AND field &gt;= 'yyyy/MM/dd'", with the cutoff taken from the same night-shift rule
    ''' as Disp期限. Rows whose posting deadline falls before the cutoff are left out. Example: with
    ''' an end time of 09:00, a check at 08:30 uses the previous day's date.
    ''' </summary>
    Private Sub makeSQL掲載期限(ByVal FieldName内容 As String, ByRef SQLString As System.Text.StringBuilder)
        SQLString.Append(" AND ")
        SQLString.Append(FieldName内容)
        SQLString.Append(" >= ")

        If DateJp.CDate(mCashManager.m初期値情報.夜勤_終了時刻.ToString("HH:mm")) < DateJp.CDate(DateAndTime.Now.ToString("HH:mm")) Then
            SQLString.Append(String.Format("'{0}'", DateAndTime.Now.ToString("yyyy/MM/dd")))
        Else
            SQLString.Append(String.Format("'{0}'", DateAndTime.Now.AddDays(-1).ToString("yyyy/MM/dd")))
        End If
    End Sub


    ''' <summary>
    ''' ORs the checked periods inside one pair of parentheses. Example: with periods 1 and 3
    ''' checked the result is " AND (  期間_選択項目 = 0  OR  期間_選択項目 = 2  ) ".
    ''' </summary>
    Private Sub makeSQL掲載期間(ByRef SQLString As System.Text.StringBuilder)
        SQLString.Append(" AND ( ")
        If m掲載期間1 = True Then
            SQLString.Append(" 期間_選択項目 = 0 ")
        End If

        If m掲載期間2 = True Then
            If m掲載期間1 Then SQLString.Append(" OR ")
            SQLString.Append(" 期間_選択項目 = 1 ")
        End If

        If m掲載期間3 = True Then
            If m掲載期間1 OrElse m掲載期間2 Then SQLString.Append(" OR ")
            SQLString.Append(" 期間_選択項目 = 2 ")
        End If

        SQLString.Append(" ) ")
    End Sub

    Private Sub makeSQLFK利用者(ByVal FieldName内容 As String, ByRef SQLString As System.Text.StringBuilder)

    End Sub

    ''' <summary>
    ''' A service type list, when present, takes priority: each non-empty code adds an equality, an
    ''' empty code adds "empty or NULL", and all are ORed. Without a list, "0" excludes code 43
    ''' outside 居宅支援モード while keeping empty or NULL types, "" keeps only empty or NULL, and any
    ''' other value must match exactly. Example: the list {"11",""} gives "And ([サービス種類] = '11' Or
    ''' ([サービス種類] = '' Or [サービス種類] Is Null) )".
    ''' </summary>
    Private Sub makeSQL検索サービス(ByRef sqlString As System.Text.StringBuilder)

        Dim Sa As String = ""

        Dim cs() As cレポート_データ_検索条件.サービス種類条件
        cs = _pサービス種類リスト
        If _pサービス種類リスト IsNot Nothing Then
            For Each csElement As cレポート_データ_検索条件.サービス種類条件 In _pサービス種類リスト
                If csElement.番号 <> "" Then
                    If Sa = "" Then
                        Sa = String.Format("[サービス種類] = '{0}'", SqlLiteral(csElement.番号))
                    Else
                        Sa = Sa & String.Format(" Or [サービス種類] = '{0}'", SqlLiteral(csElement.番号))
                    End If
                Else
                    If Sa = "" Then
                        Sa = String.Format("[サービス種類] = '' Or [サービス種類] Is Null ")
                    Else
                        Sa = Sa & String.Format(" Or ([サービス種類] = '' Or [サービス種類] Is Null) ")
                    End If
                End If

            Next
            If Sa <> "" Then
                sqlString.Append(String.Format("And ({0})", Sa))
            End If

        ElseIf _pサービス種類番号 = "0" Then
            If fc.Is居宅支援モード = False Then
                sqlString.Append(" And ([サービス種類] <> '43' Or [サービス種類] = '' Or [サービス種類] Is Null)")      '2013/08/08 居宅では表示しない
            End If
        ElseIf _pサービス種類番号 = "" Then
            sqlString.Append(" And ([サービス種類] = ''Or [サービス種類] Is Null) ")
        Else
            sqlString.Append(String.Format(" And [サービス種類] = '{0}'", SqlLiteral(_pサービス種類番号)))
        End If
    End Sub


    '介護保険
    Private Sub Load経過記録(Of T As {New})(ByVal argListImp As List(Of Iデータ_レポート), ByVal BunruiString As String, ByVal FieldName内容 As String, ByVal FieldName報告者 As String, ByVal FieldName掲載期限 As String, ByVal FieldName記録日時 As String, ByVal FieldNameFK利用者 As String, ByVal TableName As String, ByVal Str分類 As String, ByVal Str報告者 As String, ByVal List職種 As List(Of String), ByVal 表示有無 As Boolean, ByVal 経過記録分類リスト() As cレポート_データ_検索条件.経過記録条件, ByVal 経過記録場所リスト() As cレポート_データ_検索条件.経過記録条件)

        ' Loads support progress records only when 表示有無 is True. A category list, when present,
        ' replaces the single Str分類 value; without a list, 経過記録のみ or an empty value means no
        ' category filter. A place list adds an OR group on 場所. The keyword, reporter, service,
        ' deadline and period fragments follow, and execSQLmakeDataList adds the date range.
        If 表示有無 = False Then
            Exit Sub
        End If

        Dim SQL1 As New System.Text.StringBuilder
        Dim 分類表示文 As String = ""
        Dim 場所表示文 As String = ""

        If 経過記録分類リスト IsNot Nothing Then
            For Each cs As cレポート_データ_検索条件.経過記録条件 In 経過記録分類リスト
                If cs.名称 <> "" Then
                    If 分類表示文 = "" Then
                        分類表示文 = String.Format(" [分類] = '{0}'", SqlLiteral(cs.名称))
                    Else
                        分類表示文 = 分類表示文 & String.Format(" Or [分類] = '{0}'", SqlLiteral(cs.名称))
                    End If
                End If

            Next
            If 分類表示文 <> "" Then
                SQL1.Append(String.Format("And ({0})", 分類表示文))
            End If

        Else


            ' 経過記録のみ adds no filter here, so every category of this table is included.
            If Str分類 = m分類_経過記録_名称 Then
            ElseIf Str分類 <> "" Then
                SQL1.Append(String.Format("And [分類] = '{0}'", SqlLiteral(Str分類)))
            End If
        End If

        If 経過記録場所リスト IsNot Nothing Then
            For Each cs As cレポート_データ_検索条件.経過記録条件 In 経過記録場所リスト
                If cs.名称 <> "" Then
                    If 場所表示文 = "" Then
                        場所表示文 = String.Format(" [場所] = '{0}'", SqlLiteral(cs.名称))
                    Else
                        場所表示文 = 場所表示文 & String.Format(" Or [場所] = '{0}'", SqlLiteral(cs.名称))
                    End If
                End If

            Next
            If 場所表示文 <> "" Then
                SQL1.Append(String.Format("And ({0})", 場所表示文))
            End If

        End If

        makeSQL検索キーワード(FieldName内容, SQL1)
        makeSQL検索報告者(FieldName報告者, Str報告者, List職種, SQL1)
        makeSQL検索サービス(SQL1)
        makeSQL掲載期限(FieldName掲載期限, SQL1)       '掲載期限は検索設定では入力されない。掲載期間：すべてなので全ての状態でみえる
        makeSQL掲載期間(SQL1)           '掲載期限は検索設定では入力されない。掲載期間：すべてなので全ての状態でみえる
        makeSQLFK利用者(FieldNameFK利用者, SQL1)

        Dim item As Iデータ_レポート
        For Each item In execSQLmakeDataList(Of T)(TableName, SQL1.ToString, FieldName記録日時)
            argListImp.Add(item)
        Next
    End Sub

    ''' <summary>
    ''' Str分類 is {名称, 選択} from get個別分類. 選択 "2" skips the table, while "1" also requires a non-empty
    ''' content field on top of the keyword filter. Example: a category missing from the condition
    ''' list comes back as {"", "2"}, so that table is never loaded.
    ''' </summary>
    Private Sub Loadレポート(Of T As {New})(ByVal argListImp As List(Of Iデータ_レポート), ByVal BunruiString As String, ByVal FieldName内容 As String, ByVal FieldName報告者 As String, ByVal FieldName掲載期限 As String, ByVal FieldName記録日時 As String, ByVal FieldNameFK利用者 As String, ByVal TableName As String, ByVal Str分類() As String, ByVal Str報告者 As String, ByVal List職種 As List(Of String))

        If Str分類(1) = "2" Then  'また別ページで読み込み
            Exit Sub
        ElseIf m分類_経過記録_名称 = Str分類(0) Then
            Exit Sub
        End If

        Dim SQL1 As New System.Text.StringBuilder

        '検索内容がある場合検索を行う。 
        makeSQL検索キーワード(FieldName内容, SQL1)
        If Str分類(1) = "1" Then
            make検索キーワードSQL_必須(FieldName内容, SQL1)
        End If

        '検索報告者がある場合検索を行う。
        makeSQL検索報告者(FieldName報告者, Str報告者, List職種, SQL1)
        makeSQL検索サービス(SQL1)
        makeSQL掲載期限(FieldName掲載期限, SQL1)       '掲載期限は検索設定では入力されない。掲載期間：すべてなので全ての状態でみえる
        makeSQL掲載期間(SQL1)           '掲載期限は検索設定では入力されない。掲載期間：すべてなので全ての状態でみえる
        makeSQLFK利用者(FieldNameFK利用者, SQL1)

        ' get個別分類 returns either this category's name or "", so for the callers shown this test
        ' passes whenever the table was not skipped above.
        If Str分類(0) = "" Or Str分類(0) = BunruiString Then
            Dim item As Iデータ_レポート
            For Each item In execSQLmakeDataList(Of T)(TableName, SQL1.ToString, FieldName記録日時)
                argListImp.Add(item)
            Next
        End If

    End Sub

    ''' <summary>
    ''' Uses the same skip rules as Loadレポート, but keywords search the detail table and service
    ''' filtering goes through makeSQL検索サービス_機能訓練. Each fragment is followed by a
    ''' StringBuilder.Replace that swaps any TABLE_NAME token for the detail or base table name;
    ''' Replace returns the same builder. Each loaded base record gets its detail list through
    ''' _p詳細02データ_リスト before it is added.
    ''' </summary>
    Private Sub Load機能訓練記録(Of T As {New})(ByVal argListImp As List(Of Iデータ_レポート), ByVal bunruiString As String, ByVal fieldName内容 As String, ByVal fieldName報告者 As String, ByVal FieldName掲載期限 As String, ByVal fieldName記録日時 As String, ByVal tableNameMain As String, ByVal tableNameSub As String, ByVal 分類() As String, ByVal 報告者 As String, ByVal list職種 As List(Of String))
        Dim kikan(1) As Date

        Dim sql1 As New System.Text.StringBuilder

        If 分類(1) = "2" Then  'また別ページで読み込み
            Exit Sub
        ElseIf m分類_経過記録_名称 = 分類(0) Then
            Exit Sub
        End If

        makeSQL検索キーワード_機能訓練(fieldName内容, tableNameSub, sql1)
        sql1 = sql1.Replace(REPLACE_KEY_TABLE_NAME, tableNameSub)

        makeSQL検索報告者(fieldName報告者, 報告者, list職種, sql1)
        sql1 = sql1.Replace(REPLACE_KEY_TABLE_NAME, tableNameMain)

        makeSQL掲載期限(FieldName掲載期限, sql1)
        sql1 = sql1.Replace(REPLACE_KEY_TABLE_NAME, tableNameMain)

        makeSQL掲載期間(sql1)
        sql1 = sql1.Replace(REPLACE_KEY_TABLE_NAME, tableNameMain)

        makeSQL検索サービス_機能訓練(sql1)
        sql1 = sql1.Replace(REPLACE_KEY_TABLE_NAME, tableNameSub)


        If 分類(0) = "" Or 分類(0) = bunruiString Then
            Dim item As Iデータ_レポート
            Dim kihon As cデータ_機能訓練記録01_基本
            Dim list詳細02 As Listデータ_機能訓練記録02_詳細
            For Each item In execSQLmakeDataList(Of T)(tableNameMain, sql1.ToString, fieldName記録日時)
                kihon = CType(item, cデータ_機能訓練記録01_基本)
                ' Runs one detail load per base record, keyed by user and base PK.
                list詳細02 = New Listデータ_機能訓練記録02_詳細(kihon.FK_利用者, kihon.PK_機能訓練記録_基本, Nothing)

                kihon._p詳細02データ_リスト = list詳細02
                argListImp.Add(item)
            Next
        End If

    End Sub

    ''' <summary>
    ''' Loads the full result for the current conditions and recomputes the page count. Callers then
    ''' set the page and call Setページ遷移ボタン表示 and Data2Screen.
    ''' </summary>
    Private Sub LoadData()
        クライアントForm.Cursor = Cursors.WaitCursor
        Load検索条件()
        ListImpレポート = CreateListImpレポート()
        Adjustページボタン()
        クライアントForm.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Copies the condition set into the private fields after clearCondition resets them, so
    ''' nothing from the previous search carries over. With a period, a missing start becomes
    ''' 2000/1/1 and a missing end uses the start day, and the end moves to 23:59. Without a period,
    ''' the range runs from 翌年または前年(today, -50) to today at 23:59.
    ''' </summary>
    Private Sub Load検索条件()

        clearCondition()

        Dim T As cレポート_データ_検索条件.検索条件
        T = kensaku_subform.get検索条件セット
        検索条件 = kensaku_subform.get検索条件セット
        If T.期間指定有 Then
            StartDate = T.開始日
            ' Moving the end to 23:59 keeps records written during the last day inside the
            ' inclusive range.
            EndDate = DateJp.CDate(西暦YMD(T.終了日) & " 23:59")

            If mAdo.isNullDate(T.開始日) Then
                StartDate = DateJp.CDate("2000/1/1")
            End If

            If mAdo.isNullDate(T.終了日) Then      '終了日が指定してない場合は開始日と同じ
                EndDate = DateJp.CDate(西暦YMD(T.開始日) & " 23:59")

            End If
        Else
            StartDate = 翌年または前年(当日(False), -50)
            EndDate = DateJp.CDate(西暦YMD(当日(False)) & " 23:59")
        End If

        ' A Nothing reporter keeps the "" set by clearCondition.
        If T.報告者番号 IsNot Nothing Then
            _pStr報告者番号 = T.報告者番号
        End If

        m掲載期間1 = T.掲載期間1
        m掲載期間2 = T.掲載期間2
        m掲載期間3 = T.掲載期間3

        m検索キーワード = T.キーワード

        Dim kws As New List(Of String)(Strings.Split(Strings.Replace(T.キーワード, "　", " "), " "))
        Dim kw As String
        Me.m検索_キーワードリスト = New List(Of String)

        For Each kw In kws
            If "" <> kw Then
                m検索_キーワードリスト.Add(kw)
            End If
        Next

        _p経過記録分類 = T.経過記録分類
        _p経過記録表示有無 = T.経過記録表示
        _p経過記録分類リスト = T.経過記録分類リスト
        _p経過記録場所リスト = T.経過記録場所リスト

        _pサービス種類番号 = T.サービス種類番号
        _pサービス種類リスト = T.サービス種類リスト
        _pStr分類リスト = T.分類

    End Sub

    ''' <summary>
    ''' Resets every condition field to its no-filter default, with a new empty List職種.
    ''' </summary>
    Private Sub clearCondition()
        StartDate = Nothing
        EndDate = Nothing
        _pStr分類リスト = Nothing
        _pStr報告者番号 = ""
        _p経過記録分類 = ""
        _p経過記録表示有無 = False
        _p経過記録分類リスト = Nothing
        _p経過記録場所リスト = Nothing
        _pサービス種類番号 = "0"
        _pサービス種類リスト = Nothing
        m掲載期間1 = False
        m掲載期間2 = False
        m掲載期間3 = False
        List職種 = New List(Of String)

    End Sub


    ''' <summary>
    ''' 経過記録 is queried first, subject to its show flag, while the five daily-work tables are
    ''' queried only outside 居宅支援モード. All calls append to one list, which is then sorted with
    ''' cCashComparer. Data2Screen groups adjacent rows by user key, so this sort order decides how
    ''' the groups form.
    ''' </summary>
    Private Function CreateListImpレポート() As List(Of Iデータ_レポート)
        Dim list_Load As New List(Of Iデータ_レポート)
        ' 介護保険

        Me.Load経過記録(Of cデータ_ケア記録用_経過記録)(list_Load, m分類_経過記録_名称, "支援経過内容", "報告者", "掲載期限日", "年月日", "FK_利用者", mAdo.TBL_KAIGOSHIENKEIKA, _p経過記録分類, _pStr報告者番号, List職種, _p経過記録表示有無, _p経過記録分類リスト, _p経過記録場所リスト)    '支援経過記録

        If fc.Is居宅支援モード = False Then  '居宅では以下分類は表示しない
            Me.Loadレポート(Of cデータ_ケア記録用_食事摂取記録)(list_Load, m分類_食事水分_名称, "メモ", "職員コード", "掲載期限日", "対象年月日", "FK_利用者", "T_日常業務_食事摂取記録", get個別分類(m分類_食事水分_名称), _pStr報告者番号, List職種)
            Me.Loadレポート(Of cデータ_ケア記録用_バイタル記録)(list_Load, m分類_バイタル_名称, "コメント", "職員コード", "掲載期限日", "記録日時", "FK_利用者", "T_日常業務_バイタル", get個別分類(m分類_バイタル_名称), _pStr報告者番号, List職種)
            Me.Loadレポート(Of cデータ_ケア記録用_排泄記録)(list_Load, m分類_排泄記録_名称, "コメント", "記録者", "掲載期限日", "記録日時", "FK_利用者", "T_日常業務_排泄記録", get個別分類(m分類_排泄記録_名称), _pStr報告者番号, List職種)
            Me.Loadレポート(Of cデータ_ケア記録用_入浴記録)(list_Load, m分類_入浴記録_名称, "メモ", "職員コード", "掲載期限日", "対象年月日", "FK_利用者", "T_日常業務_入浴記録", get個別分類(m分類_入浴記録_名称), _pStr報告者番号, List職種)

            Me.Load機能訓練記録(Of cデータ_機能訓練記録01_基本)(list_Load, m分類_機能訓練記録_名称, "特記事項", "報告者", "掲載期限日", "対象年月日", "T_日常業務_機能訓練記録01_基本", "T_日常業務_機能訓練記録02_詳細", get個別分類(m分類_機能訓練記録_名称), _pStr報告者番号, List職種)
        End If

        Dim cs_cashcomp As FCLib.en.ソート順
        list_Load.Sort(New cCashComparer(Of Iデータ_レポート)(cs_cashcomp))


        Return list_Load
    End Function
    ''' <summary>
    ''' Returns {名称, 選択 as text} for the matching entry, or {"", "2"} when none matches, which makes
    ''' the loaders skip that table.
    ''' </summary>
    Private Function get個別分類(ByVal bunrui As String) As String()
        Dim m As cレポート_データ_検索条件.コントロール情報
        For Each m In _pStr分類リスト
            If m.名称 = bunrui Then
                Return New String() {m.名称, m.選択.ToString}
            End If
        Next
        Return New String() {"", "2"}
    End Function


    ''' <summary>
    ''' Example: 61 records give ceil(61/30) = 3 pages, and 0 records give 0. The selected position
    ''' is cleared as well.
    ''' </summary>
    Private Sub Adjustページボタン()
        mページボタン数 = CType(Math.Ceiling(ListImpレポート.Count / m表示行数), Integer)
        mページ内相対位置 = -1

        If "" <> m選択行_更新キー Then
        End If

    End Sub


    ''' <summary>報告者情報検索SQL文を返す</summary>
    ''' <param name="i検索対象">[IN]検索対象文字列をリストより取得するかOthersにより取得する</param>
    ''' <param name="i検索レコード">[IN]検索ﾚｺｰﾄﾞ名（職員ｺｰﾄﾞ[,依頼者ID無し]|報告者[,依頼者ID有り]）</param>
    ''' <returns>検索SQL文</returns>
    ''' <remarks></remarks>
    Private Function Set報告者検索SQL(ByVal i検索対象 As String, ByVal i検索レコード As String, ByVal iList職種 As List(Of String)) As String

        ' A given reporter value wins. Otherwise one job type gives an equality and several give a
        ' parenthesised OR group. Example: "" with {"A","B"} on field 報告者 gives " And ([報告者] = 'A'
        ' Or [報告者] = 'B')". An empty value with an empty list returns "".
        Set報告者検索SQL = ""
        Dim Str As String = ""

        If i検索対象 = "" And iList職種.Count = 1 Then
            Set報告者検索SQL = Set報告者検索SQL & String.Format("And [{0}] = '{1}'", i検索レコード, SqlLiteral(iList職種(0)))
        ElseIf i検索対象 <> "" Then
            Set報告者検索SQL = Set報告者検索SQL & String.Format("And [{0}] = '{1}'", i検索レコード, SqlLiteral(i検索対象))
        ElseIf i検索対象 = "" And iList職種.Count > 0 Then

            For i = 0 To iList職種.Count - 1
                If i = 0 Then
                    Set報告者検索SQL = Set報告者検索SQL & String.Format(" And ([{0}] = '{1}'", i検索レコード, SqlLiteral(iList職種(i)))
                Else
                    Set報告者検索SQL = Set報告者検索SQL & String.Format(" Or [{0}] = '{1}'", i検索レコード, SqlLiteral(iList職種(i)))
                End If
            Next

            Set報告者検索SQL = Set報告者検索SQL & ")"

        End If
    End Function

    ''' <summary>
    ''' Rebuilds the grid for m現在表示ページ from ListImpレポート, emptying it first. With no results it
    ''' disables the navigation links and shows a message. Otherwise it copies the page slice into
    ''' displayList, adding a group entry before the first record and at each change of user key.
    ''' Each row is then styled, highlighted and sized, and the grid grows to fit all rows plus the
    ''' header.
    ''' </summary>
    Private Sub Data2Screen()

        With クライアントForm
            displayList = New List(Of Iデータ_レポート)

            'DataGridView初期化
            .dgv申し送り.RowTemplate = New レポート_GroupRow()
            .dgv申し送り.DataSource = displayList

            .dgv申し送り.Height = 0

            .lbl表示件数.Text = "全 0 件"
            If ListImpレポート.Count = 0 Then
                .LinkLbl前へ.Enabled = False
                .LinkLbl最初へ.Enabled = False
                .LinkLbl最後へ.Enabled = False
                .LinkLbl次へ.Enabled = False

                ' With no results the user name header is plain and not sortable; with results it
                ' looks like a link and becomes Programmatic.
                .dgv申し送り.Columns("GetString利用者名").HeaderCell.Style.Font = New System.Drawing.Font(HeaderFontName, HeaderFontSize, System.Drawing.FontStyle.Regular)
                .dgv申し送り.Columns("GetString利用者名").HeaderCell.Style.ForeColor = Color.Black
                .dgv申し送り.Columns("GetString利用者名").SortMode = DataGridViewColumnSortMode.NotSortable

                MsgBox("検索結果は0件でした。")

            Else
                .dgv申し送り.Columns("GetString利用者名").HeaderCell.Style.Font = New System.Drawing.Font(HeaderFontName, HeaderFontSize, System.Drawing.FontStyle.Underline)
                .dgv申し送り.Columns("GetString利用者名").HeaderCell.Style.ForeColor = LinkColor
                .dgv申し送り.Columns("GetString利用者名").SortMode = DataGridViewColumnSortMode.Programmatic

                Dim cnt As Integer = 0
                Dim i_終了(0 To 1) As Integer
                Const i_開始 As Integer = 0
                Dim i现在表示 As Integer
                ' Example: 75 records on page 3 give a start index of 60 and an end of 75. Indices
                ' 60 to 74 are shown, and the label reads 61 件 ～ 75 件 ／ 全 75 件.
                i_終了(i_開始 + 1) = Math.Min(m現在表示ページ * m表示行数, ListImpレポート.Count)
                i现在表示 = (m現在表示ページ - 1) * m表示行数

                Dim i As Integer
                displayList = New List(Of Iデータ_レポート)
                For i = i现在表示 To i_終了(i_開始 + 1) - 1
                    ' Each page starts with a group entry even when the user continues from the
                    ' previous page. After that, only adjacent records with different user keys
                    ' start a new group. Example: keys A, A, B produce the rows group A, A, A,
                    ' group B, B.
                    If (i = i现在表示) OrElse ListImpレポート(i).GetString利用者キー <> ListImpレポート(i - 1).GetString利用者キー Then

                        Dim u As New cデータ_利用者グループ(ListImpレポート(i).GetString利用者キー)
                        displayList.Add(u)
                    End If
                    displayList.Add(ListImpレポート(i))
                Next

                .dgv申し送り.DataSource = displayList.ToArray() 'bound by its element type, the interface (Mono binds a List by its first item's class, the group row, whose properties fail on the records)

                Dim sp As Integer = m表示行数 * (m現在表示ページ - 1) + 1
                Dim ep As Integer = Math.Min(m表示行数 * m現在表示ページ, ListImpレポート.Count)


                .lbl表示件数.Text = Format(sp, "#,##0") & " 件 ～ " & Format(ep, "#,##0") & " 件 ／ 全 " & Format(ListImpレポート.Count, "#,##0") & " 件"

                Dim datetime As Date = Now()


                Dim cellText As String
                Dim cellText_Image As System.Drawing.Image

                ' Row i matches displayList(i) because the array bound above keeps the same order.
                For i = 0 To .dgv申し送り.Rows.Count - 1
                    If TypeOf displayList(i) Is cデータ_利用者グループ Then
                        ' Group rows get the user's summary text and the IsGroup flag, and their
                        ' height still counts toward the grid height.
                        CType(.dgv申し送り.Rows(i), レポート_GroupRow).Value = Get利用者情報_グループ(datetime, CType(displayList(i), cデータ_利用者グループ).GetString利用者キー)
                        CType(.dgv申し送り.Rows(i), レポート_GroupRow).IsGroup = True
                        .dgv申し送り.Height = .dgv申し送り.Height + CType(.dgv申し送り.Rows(i), レポート_GroupRow).Height
                        Continue For
                    End If

                    ' Only 経過記録 records supply a content image.
                    If TypeOf displayList(i) Is cデータ_ケア記録用_経過記録 Then
                        cellText_Image = CType(displayList(i), cデータ_ケア記録用_経過記録).GetImage内容
                        CType(.dgv申し送り.Item(GetImage内容, i), DataGridViewImageCell).Value = cellText_Image

                    End If
                    ' Records without a content image have their text laid out across both content
                    ' columns. The text cell is shifted left by the image column width. The image
                    ' cell is replaced by a MyBackColorCustomCell with the same text and style,
                    ' offset by the text column width.
                    If (Not TypeOf displayList(i) Is cデータ_ケア記録用_経過記録 AndAlso Not TypeOf displayList(i) Is cデータ_利用者グループ) OrElse
                        (TypeOf displayList(i) Is cデータ_ケア記録用_経過記録 AndAlso CType(.dgv申し送り.Item(GetImage内容, i), DataGridViewImageCell).Value Is Nothing) Then
                        CType(.dgv申し送り.Item(GetString内容, i), MyBackColorCustomCell).SetChangedLocation(True, -.dgv申し送り.Columns(GetImage内容).Width, .dgv申し送り.Columns(GetImage内容).Width)
                        .dgv申し送り.Item(GetImage内容, i) = New MyBackColorCustomCell
                        .dgv申し送り.Item(GetImage内容, i).Style = .dgv申し送り.Item(GetString内容, i).Style
                        .dgv申し送り.Item(GetImage内容, i).Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                        CType(.dgv申し送り.Item(GetImage内容, i), MyBackColorCustomCell).SetDisplayedValue(.dgv申し送り.Item(GetString内容, i).Value.ToString, True)
                        CType(.dgv申し送り.Item(GetImage内容, i), MyBackColorCustomCell).SetChangedLocation(True, 0, .dgv申し送り.Columns(GetString内容).Width)
                    End If

                    Dim cellText_サービス種類名称 As String = displayList(i).Getサービス種類名称
                    CType(.dgv申し送り.Item(GetStringサービス種類名称, i), DataGridViewTextBoxCell).Value = cellText_サービス種類名称


                    ' Ten colours are defined, but at most nine keywords get one; keyword k uses
                    ' col(k).
                    Dim col() As System.Drawing.Color = New Color() {Color.Pink, Color.Yellow, Color.LightSkyBlue, Color.RosyBrown, Color.LightGreen, Color.LightSteelBlue, Color.HotPink, Color.Plum, Color.DarkViolet, Color.Gray}
                    Dim ic As Integer

                    ' Highlighting stops at nine keywords, and matching uses the width-, kana- and
                    ' case-insensitive pattern.
                    For ic = 0 To Math.Min(9, m検索_キーワードリスト.Count) - 1

                        Me.RichTextSetColor(CType(.dgv申し送り.Item(GetString内容, i), MyBackColorCustomCell).Value.ToString,
                                            CType(.dgv申し送り.Item(GetString内容, i), MyBackColorCustomCell),
                                            Make正規表現_RichText_検索文字列(m検索_キーワードリスト.Item(ic)), col(ic))
                        ' When the image cell was replaced by a text cell above, it shows the same
                        ' text, so it gets the same highlight.
                        If (TypeOf (.dgv申し送り.Item(GetImage内容, i)) Is MyBackColorCustomCell AndAlso CType(.dgv申し送り.Item(GetImage内容, i), MyBackColorCustomCell) IsNot Nothing) Then
                            Me.RichTextSetColor(CType(.dgv申し送り.Item(GetString内容, i), MyBackColorCustomCell).Value.ToString, CType(.dgv申し送り.Item(GetImage内容, i), MyBackColorCustomCell), Make正規表現_RichText_検索文字列(m検索_キーワードリスト.Item(ic)), col(ic))
                        End If
                    Next

                    .dgv申し送り.AutoResizeRow(i)
                    ' Beyond its automatic height, each row gets one extra line of space measured
                    ' in the grid's default font.
                    .dgv申し送り.Rows(i).Height = .dgv申し送り.Rows(i).Height + System.Windows.Forms.TextRenderer.MeasureText(" ", .dgv申し送り.DefaultCellStyle.Font).Height
                    .dgv申し送り.Height = .dgv申し送り.Height + .dgv申し送り.Rows(i).Height
                Next

            End If

            ' The grid is sized to show every row without scrolling inside itself.
            .dgv申し送り.Height = .dgv申し送り.Height + .dgv申し送り.ColumnHeadersHeight

            If ((mページ内相対位置 >= 0) AndAlso (mページ内相対位置 < .dgv申し送り.Rows.Count)) Then
            End If

        End With
    End Sub

    ''' <summary>
    ''' Maps 0, 1 and 2 to the day, week and month resources, in the coloured or print variant. Any
    ''' other value returns Nothing.
    ''' </summary>
    Public Shared Function Get掲載イメージ(ByVal i As Integer, ByVal isColorful As Boolean) As System.Drawing.Image

        Get掲載イメージ = Nothing


        If isColorful = True Then
            If i = 0 Then
                Get掲載イメージ = My.Resources.レポート_day_a
            ElseIf i = 1 Then
                Get掲載イメージ = My.Resources.レポート_week_a
            ElseIf i = 2 Then
                Get掲載イメージ = My.Resources.レポート_month_a
            End If
        Else
            If i = 0 Then
                Get掲載イメージ = My.Resources.レポート_帳票_day
            ElseIf i = 1 Then
                Get掲載イメージ = My.Resources.レポート_帳票_week
            ElseIf i = 2 Then
                Get掲載イメージ = My.Resources.レポート_帳票_month
            End If

        End If
    End Function

    ''' <summary>
    ''' Builds "name 様 （era birth date age歳） level" for a group row. The insurance record is taken
    ''' for _dt; when its HihoNo is empty, the lookup is repeated for 12/31/2099 with False as the
    ''' second argument.
    ''' </summary>
    Public Shared Function Get利用者情報_グループ(ByVal _dt As Date, ByVal _利用者キー As String) As String

        Dim cs_Riyosya As cCashRiyosya = mCashManager.Get利用者情報(_利用者キー)

        Dim str As New System.Text.StringBuilder()
        str.Append(cs_Riyosya.simei)
        str.Append(" 様 （")
        str.Append(和暦YMD(cs_Riyosya.birth, False))
        str.Append(" ")
        str.Append(年齢(cs_Riyosya.birth, Nothing))
        str.Append("歳） ")

        Dim cs_Hoken As cCashHokensyo = cs_Riyosya.GetHokensyoInf(_dt, True, "")
        '見つからなかったら一番最後を取得して文字列表現に変換
        If "" = cs_Hoken.HihoNo Then
            cs_Hoken = cs_Riyosya.GetHokensyoInf(#12/31/2099#, False, "")
        End If

        str.Append(cs_Hoken.Yokaigodo)

        Return str.ToString

    End Function

    Private Sub クライアントForm_btnページ遷移_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The link text is the page number. The current page's link is disabled and shows "[n]",
        ' so this parse only ever sees plain numbers.
        m現在表示ページ = CInt(CType(sender, LinkLabel).Text)
        mページ内相対位置 = -1

        Call Setページ遷移ボタン表示()
        Call Data2Screen()
    End Sub

    ''' <summary>
    ''' Below page 3 the links show 1 to 5, with those beyond the page count hidden. From page 3 on
    ''' they show p-2 to p+2, with links 4 and 5 hidden past the last page. Example: page 5 of 6
    ''' shows 3, 4, [5], 6 and hides 7.
    ''' </summary>
    Private Sub Setページ遷移ボタン表示()
        'ページコントロールのテキスト設定
        With クライアントForm

            Dim ページ遷移 As LinkLabel() = New LinkLabel() {.LinkLblページ遷移1, .LinkLblページ遷移2, .LinkLblページ遷移3,
                    .LinkLblページ遷移4, .LinkLblページ遷移5}
            Dim i As Integer

            If m現在表示ページ < 3 Then
                For i = 0 To 4
                    If i + 1 > mページボタン数 Then
                        ページ遷移(i).Visible = False
                    Else
                        ページ遷移(i).Visible = True
                    End If
                    ページ遷移(i).Text = i + 1

                Next i
            Else
                .LinkLblページ遷移1.Text = m現在表示ページ - 2
                .LinkLblページ遷移2.Text = m現在表示ページ - 1
                .LinkLblページ遷移3.Text = m現在表示ページ
                .LinkLblページ遷移4.Text = m現在表示ページ + 1
                .LinkLblページ遷移5.Text = m現在表示ページ + 2

                If m現在表示ページ + 1 > mページボタン数 Then
                    .LinkLblページ遷移4.Visible = False
                Else
                    .LinkLblページ遷移4.Visible = True
                End If

                If m現在表示ページ + 2 > mページボタン数 Then
                    .LinkLblページ遷移5.Visible = False
                Else
                    .LinkLblページ遷移5.Visible = True
                End If
            End If

            For i = 0 To 4
                ' The current page's link is bracketed, black and disabled so it cannot be
                ' clicked.
                If CType(ページ遷移(i).Text, Double) = m現在表示ページ Then
                    ページ遷移(i).Text = String.Format("[{0}]", ページ遷移(i).Text)
                    ページ遷移(i).LinkBehavior = LinkBehavior.NeverUnderline
                    ページ遷移(i).LinkColor = Color.Black
                    ページ遷移(i).Enabled = False
                Else
                    ページ遷移(i).LinkBehavior = LinkBehavior.AlwaysUnderline
                    ページ遷移(i).LinkColor = Color.Blue
                    ページ遷移(i).Enabled = True
                End If
            Next i

            ' Links are enabled by page position only. Data2Screen runs after this and disables
            ' all four when there are no records, so callers must keep that order.
            If m現在表示ページ = 1 Then
                .LinkLbl前へ.Enabled = False
                .LinkLbl最初へ.Enabled = False
                .LinkLbl最後へ.Enabled = True
            Else
                .LinkLbl前へ.Enabled = True
                .LinkLbl最初へ.Enabled = True
            End If

            If m現在表示ページ = mページボタン数 Then
                .LinkLbl次へ.Enabled = False
                .LinkLbl最後へ.Enabled = False
            Else
                .LinkLbl次へ.Enabled = True
                .LinkLbl最後へ.Enabled = True
            End If


        End With
    End Sub

    ''' <summary>
    ''' There is no bounds check here; it relies on 前へ being disabled on page 1.
    ''' </summary>
    Private Sub クライアントForm_LinkLbl前へ_Clcik(ByVal sender As Object, ByVal e As System.EventArgs)
        m現在表示ページ = m現在表示ページ - 1
        mページ内相対位置 = -1

        Call Setページ遷移ボタン表示()
        Call Data2Screen()
    End Sub

    ''' <summary>
    ''' It relies on 次へ being disabled when the current page equals the page count.
    ''' </summary>
    Private Sub クライアントForm_LinkLbl次へ_Clcik(ByVal sender As Object, ByVal e As System.EventArgs)
        m現在表示ページ = m現在表示ページ + 1
        mページ内相対位置 = -1

        Call Setページ遷移ボタン表示()
        Call Data2Screen()
    End Sub

    Private Sub クライアントForm_LinkLbl最初へ_Clcik(ByVal sender As Object, ByVal e As System.EventArgs)
        m現在表示ページ = 1
        mページ内相対位置 = -1

        Call Setページ遷移ボタン表示()
        Call Data2Screen()
    End Sub

    ''' <summary>
    ''' The last page is the page count set by Adjustページボタン.
    ''' </summary>
    Private Sub クライアントForm_LinkLbl最後へ_Clcik(ByVal sender As Object, ByVal e As System.EventArgs)
        m現在表示ページ = mページボタン数
        mページ内相対位置 = -1

        Call Setページ遷移ボタン表示()
        Call Data2Screen()
    End Sub

    ''' <summary>
    ''' スペース化
    ''' </summary>
    ''' <param name="iStr"></param>
    ''' <param name="iSpaces"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function fun空文字ならスペース返却(ByVal iStr As String, ByVal iSpaces As Integer) As String
        ' Returns iSpaces spaces for an empty string and expects a non-Nothing argument, since
        ' Length is read directly.
        If 0 = iStr.Length Then
            fun空文字ならスペース返却 = Space(iSpaces)
        Else
            fun空文字ならスペース返却 = iStr
        End If
    End Function

    ''' <summary>
    ''' 検索条件設定 クリック
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub クライアントForm_btn検索条件設定_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' While the condition form is hidden, a fresh form and controller are built from the last
        ' loaded 検索条件. The reopened form therefore starts from the conditions of the last load.
        If 検索条件指定Form.Visible = False Then
            Call Init検索条件画面()
            kensaku_subform = New cレポート_画面制御_検索設定(検索条件指定Form, 検索条件)
        End If
        ' getData creates the controller if it is missing and opens the condition form.
        Call getData(True)

    End Sub

    Private Sub クライアントForm_btnクリア_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Clear resets the condition form to its defaults and reloads at once at page 1.
        Call getDefaultData()
    End Sub

    Private Sub getData(ByVal IsOpen As Boolean)
        If kensaku_subform Is Nothing Then
            kensaku_subform = New cレポート_画面制御_検索設定(検索条件指定Form, 検索条件)
        End If
        kensaku_subform.OpenForm()

    End Sub

    Private Sub getDefaultData()
        If kensaku_subform Is Nothing Then
            kensaku_subform = New cレポート_画面制御_検索設定(検索条件指定Form, 検索条件)
        End If

        kensaku_subform.ClearForm()
        LoadData()
        m現在表示ページ = 1
        Call Setページ遷移ボタン表示()
        Call Data2Screen()
    End Sub

    ''' <summary>
    ''' Matches the pattern against the text with CR removed, so the indices count each CRLF break
    ''' as one character. Each match is coloured on the cell by index and length, and nothing
    ''' happens when either string is empty.
    ''' </summary>
    Public Sub RichTextSetColor(ByVal org_str As String, ByVal cell As MyBackColorCustomCell, ByVal serchText As String, ByVal foreColor As Color)
        Dim str As String = org_str.Replace(vbCr, "")

        If serchText.Length > 0 And org_str.Length > 0 Then
            Dim rg As New System.Text.RegularExpressions.Regex(serchText)
            Dim mc As System.Text.RegularExpressions.MatchCollection
            mc = rg.Matches(str)

            For Each m As System.Text.RegularExpressions.Match In mc
                cell.SetColor(m.Index, m.Length, foreColor)
            Next

        End If
    End Sub

    ''' <summary>
    ''' 機能訓練記録 rows cannot be edited here; the message depends on whether c請求_基本.Is通所系OrNot reports
    ''' the service type as 通所. Other rows open modally, and the dialog is disposed after its result
    ''' is read. OK reloads the whole screen, and a posting deadline equal to the default Date also
    ''' clears the selected position.
    ''' </summary>
    Private Sub ShowDlg申し送り(ByVal dlg As Form, ByVal mdata As cデータ_基本)


        If TypeOf (mdata) Is cデータ_機能訓練記録01_基本 Then
            If c請求_基本.Is通所系OrNot(CType(mdata, cデータ_機能訓練記録01_基本).サービス種類) Then
                MsgBox("通所日付別で入力してください。")
            Else
                MsgBox("編集できません。")
            End If

            Exit Sub
        End If

        dlg.ShowDialog(クライアントForm)
        Dim dlgResult As DialogResult = dlg.DialogResult
        dlg.Dispose()

        If dlgResult = Windows.Forms.DialogResult.OK Then
            m選択行_更新キー = mdata.更新キー

            If CType(mdata, Iデータ_レポート).GetDateソート用掲載期限日 = #12:00:00 AM# Then
                mページ内相対位置 = -1
            End If
            クライアントForm_Myプログラム開始()
        End If

    End Sub

    ''' <summary>
    ''' Header clicks (row -1) and group rows are ignored. The previously clicked row is reset to
    ''' white before the new index is stored, and the record's own dialog is then opened through
    ''' CreateDlgケア記録.
    ''' </summary>
    Private Sub クライアント_dgv申し送り_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs)

        With クライアントForm

            If e.RowIndex < 0 OrElse TypeOf (Me.displayList(e.RowIndex)) Is cデータ_利用者グループ Then
                Exit Sub
            End If

            .dgv申し送り.CurrentCell = Nothing

            If e.RowIndex < 0 Then
                Exit Sub
            End If
            If 0 <= mページ内相対位置 AndAlso mページ内相対位置 < .dgv申し送り.Rows.Count Then

                .dgv申し送り.Rows(mページ内相対位置).DefaultCellStyle.BackColor = Color.White
                .dgv申し送り.Rows(mページ内相対位置).DefaultCellStyle.SelectionBackColor = Color.White

            End If

            mページ内相対位置 = e.RowIndex

            Dim dd As List(Of Iデータ_レポート)
            dd = displayList

            Call ShowDlg申し送り(dd.Item(e.RowIndex).CreateDlgケア記録(False, CInt(レポート_画面設定ID).ToString), CType(dd.Item(e.RowIndex), cデータ_基本))

        End With
    End Sub

    Private Sub クライアント_dgv申し送り_CellMouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs)
    End Sub


    Private Sub クライアント_dgv申し送り_CellMouseLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
    End Sub

    Private Sub クライアント_dgv申し送り_CellMouseEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
    End Sub

    ''' <summary>
    ''' Repaints the whole grid on scroll, because group rows draw a band whose left edge depends on
    ''' the horizontal scroll offset.
    ''' </summary>
    Private Sub クライアント_dgv申し送り_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs)
        クライアントForm.dgv申し送り.Refresh()
    End Sub

    ''' <summary>
    ''' Header cell that makes the two 内容 columns look like one. On the image column it widens the
    ''' box by the text column width; on the text column it moves the box left by the image column
    ''' width and widens it by the same amount. Both cells therefore paint the same rectangle.
    ''' </summary>
    Public Class cレポート一覧HeaderCell_連結
        Inherits DataGridViewColumnHeaderCell

        Protected Overrides Sub Paint(ByVal graphics As System.Drawing.Graphics, ByVal clipBounds As System.Drawing.Rectangle, ByVal cellBounds As System.Drawing.Rectangle, ByVal rowIndex As Integer, ByVal cellState As System.Windows.Forms.DataGridViewElementStates, ByVal value As Object, ByVal formattedValue As Object, ByVal errorText As String, ByVal cellStyle As System.Windows.Forms.DataGridViewCellStyle, ByVal advancedBorderStyle As System.Windows.Forms.DataGridViewAdvancedBorderStyle, ByVal paintParts As System.Windows.Forms.DataGridViewPaintParts)

            ' RowIndex -1 is the header row; any other use paints normally.
            If Me.OwningColumn.Name = GetImage内容 AndAlso Me.RowIndex = -1 Then
                clipBounds.Width = clipBounds.Width + Me.OwningColumn.DataGridView.Columns(GetString内容).Width
                clipBounds.Location = New Point(clipBounds.X, clipBounds.Y)
                cellBounds.Width = cellBounds.Width + Me.OwningColumn.DataGridView.Columns(GetString内容).Width
                cellBounds.Location = New Point(cellBounds.X, cellBounds.Y)
            ElseIf Me.OwningColumn.Name = GetString内容 AndAlso Me.RowIndex = -1 Then
                clipBounds.Width = clipBounds.Width + Me.OwningColumn.DataGridView.Columns(GetImage内容).Width
                clipBounds.Location = New Point(clipBounds.X - Me.OwningColumn.DataGridView.Columns(GetImage内容).Width, clipBounds.Y)
                cellBounds.Width = cellBounds.Width + Me.OwningColumn.DataGridView.Columns(GetImage内容).Width
                cellBounds.Location = New Point(cellBounds.X - Me.OwningColumn.DataGridView.Columns(GetImage内容).Width, cellBounds.Y)
            End If
            MyBase.Paint(graphics, clipBounds, cellBounds, rowIndex, cellState, value, formattedValue, errorText, cellStyle, advancedBorderStyle, paintParts)

        End Sub
    End Class


    ''' <summary>
    ''' Row type for every grid row. With IsGroup False it paints as usual. With IsGroup True it
    ''' skips cell painting and draws one band across all visible columns holding the Value text.
    ''' </summary>
    Public Class レポート_GroupRow
        Inherits DataGridViewRow

        Private mValue As String
        Private mIsGroup As Boolean = False
        Public WriteOnly Property Value() As String
            Set(ByVal value As String)
                mValue = value
            End Set
        End Property

        Public WriteOnly Property IsGroup() As Boolean
            Set(ByVal value As Boolean)
                mIsGroup = value
            End Set
        End Property

        Protected Overrides Sub Paint(ByVal graphics As Graphics, ByVal clipBounds As Rectangle, ByVal rowBounds As Rectangle, ByVal rowIndex As Integer,
    ByVal rowState As DataGridViewElementStates, ByVal isFirstDisplayedRow As Boolean, ByVal isLastVisibleRow As Boolean)
            If Not mIsGroup Then
                MyBase.Paint(graphics, clipBounds, rowBounds, rowIndex, rowState, isFirstDisplayedRow, isLastVisibleRow)
            Else

                ' The band starts at the left edge of the 掲載 cell's content minus the horizontal
                ' scroll offset, so it follows horizontal scrolling, and it spans the total width
                ' of the visible columns.
                Dim b As Rectangle = Me.DataGridView(GetImage掲載, rowIndex).ContentBounds
                Dim cols_W As Integer = Me.DataGridView.Columns.GetColumnsWidth(DataGridViewElementStates.Visible)

                Dim r As Rectangle = rowBounds
                Dim s1x As Integer
                s1x = b.Left - Me.DataGridView.HorizontalScrollingOffset
                r.Location = New Point(s1x, rowBounds.Location.Y)
                r.Size = New Size(cols_W, rowBounds.Size.Height)
                Dim sz As System.Drawing.Size
                Using bgBrush As New SolidBrush(Color.FromArgb(251, 236, 212))
                    graphics.FillRectangle(bgBrush, r)
                End Using
                sz = System.Windows.Forms.TextRenderer.MeasureText(mValue, Me.DataGridView.DefaultCellStyle.Font)
                ' Centres the text vertically at row top + (row height - text height) / 2; a
                ' 30-pixel row with 16-pixel text gives row top + 7.
                r.Location = New Point(CInt(s1x + 2), CInt(rowBounds.Location.Y + ((rowBounds.Size.Height - sz.Height) / 2)))
                r.Size = New Size(cols_W, rowBounds.Size.Height)
                graphics.DrawString(mValue, Me.DataGridView.DefaultCellStyle.Font, System.Drawing.Brushes.Black, r)

                ' Draws the border one pixel above the band, in the grid colour.
                r.Location = New Point(s1x, rowBounds.Location.Y - 1)
                r.Size = New Size(cols_W, rowBounds.Size.Height)
                Using gridPen As New Pen(Me.DataGridView.GridColor, 1)
                    graphics.DrawRectangle(gridPen, r)
                End Using
            End If
        End Sub

        ''' <summary>
        ''' Cells of group rows are not painted, so the placeholder's Nothing values never show.
        ''' </summary>
        Protected Overrides Sub PaintCells(ByVal graphics As System.Drawing.Graphics, ByVal clipBounds As System.Drawing.Rectangle, ByVal rowBounds As System.Drawing.Rectangle, ByVal rowIndex As Integer, ByVal rowState As System.Windows.Forms.DataGridViewElementStates, ByVal isFirstDisplayedRow As Boolean, ByVal isLastVisibleRow As Boolean, ByVal paintParts As System.Windows.Forms.DataGridViewPaintParts)
            If Not mIsGroup Then

                MyBase.PaintCells(graphics, clipBounds, rowBounds, rowIndex, rowState, isFirstDisplayedRow, isLastVisibleRow, paintParts)

            End If

        End Sub

    End Class

    ''' <summary>
    ''' Placeholder put into displayList to mark the start of a user group. Only the user key has a
    ''' value; every other member returns Nothing, which gives the default value for Date and
    ''' Integer. CreateDlgケア記録 also returns Nothing, which is why the click handler skips these
    ''' rows.
    ''' </summary>
    Public Class cデータ_利用者グループ
        Implements Iデータ_レポート
        Private m利用者キー As String = ""

        Sub New(ByVal _利用者キー As String)
            m利用者キー = _利用者キー
        End Sub

        Public Function CreateDlgケア記録(IsNew As Boolean, 設定画面ID As String) As Form Implements Iデータ_レポート.CreateDlgケア記録
            Return Nothing
        End Function

        Public ReadOnly Property GetDateソート用掲載期限日 As Date Implements Iデータ_レポート.GetDateソート用掲載期限日
            Get
                Return Nothing
            End Get
        End Property

        Public ReadOnly Property GetDateソート用日付 As Date Implements Iデータ_レポート.GetDateソート用日付
            Get
                Return Nothing
            End Get
        End Property

        Public ReadOnly Property GetInteger掲載期間 As Integer Implements Iデータ_レポート.GetInteger掲載期間
            Get
                Return Nothing
            End Get
        End Property

        Public ReadOnly Property GetStringソート用利用者名 As String Implements Iデータ_レポート.GetStringソート用利用者名
            Get
                Return Nothing
            End Get
        End Property

        Public ReadOnly Property GetString記録者 As String Implements Iデータ_レポート.GetString記録者
            Get
                Return Nothing
            End Get
        End Property

        Public ReadOnly Property GetString記録日時 As String Implements Iデータ_レポート.GetString記録日時
            Get
                Return Nothing
            End Get
        End Property

        Public ReadOnly Property GetString職員情報 As String Implements Iデータ_レポート.GetString職員情報
            Get
                Return Nothing
            End Get
        End Property

        Public ReadOnly Property GetString内容 As String Implements Iデータ_レポート.GetString内容
            Get
                Return Nothing
            End Get
        End Property

        Public ReadOnly Property GetString分類 As String Implements Iデータ_レポート.GetString分類
            Get
                Return Nothing
            End Get

        End Property

        Public ReadOnly Property GetString利用者キー As String Implements Iデータ_レポート.GetString利用者キー
            Get
                Return m利用者キー
            End Get

        End Property

        Public ReadOnly Property GetString利用者名 As String Implements Iデータ_レポート.GetString利用者名
            Get
                Return Nothing
            End Get

        End Property

        Public ReadOnly Property GetImage掲載 As System.Drawing.Image Implements Iデータ_レポート.GetImage掲載
            Get
                Return Nothing
            End Get

        End Property

        Public ReadOnly Property GetImage内容 As System.Drawing.Image Implements Iデータ_レポート.GetImage内容
            Get
                Return Nothing
            End Get

        End Property
        Public ReadOnly Property Getサービス種類 As String Implements Iデータ_レポート.Getサービス種類
            Get
                Return Nothing
            End Get
        End Property
        Public ReadOnly Property Getサービス種類名称 As String Implements Iデータ_レポート.Getサービス種類名称
            Get
                Return Nothing
            End Get
        End Property
    End Class

End Class
