' Shows a modal dialog that lists upload rows (user name, service type, weekly and monthly values)
' for a base year-month. The caller passes the data and month through the ShowDialog overload.
' Load sets up the form and grid, and Shown fills the rows, tinting users that belong to another
' office. CellFormatting and CellPainting then make runs of rows with the same user name look like
' one merged cell, so the grid must stay in insertion order.
Imports FCLib

Partial Public Class dアサインPro予定情報アップロード

    ''' <summary>
    ''' Supplies the rows that Shown reads. It is replaced by the ShowDialog argument before the
    ''' form loads.
    ''' </summary>
    Public アップロードdata As New cデータ_アップロード
    ''' <summary>
    ''' Used for the label text and, through its month end, for every insurer lookup in Is他事業所背景色.
    ''' </summary>
    Public dt基準年月 As Date


    ''' <summary>
    ''' Both fields must be set before MyBase.ShowDialog, because Load and Shown read them while the
    ''' dialog is opening.
    ''' </summary>
    Public Overloads Sub ShowDialog(data As cデータ_アップロード,
                          基準年月 As Date)
        Me.アップロードdata = data
        Me.dt基準年月 = 基準年月
        MyBase.ShowDialog()
    End Sub

    Private Sub dアサインPro予定情報アップロード_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        With Me
            .FormBorderStyle = FormBorderStyle.FixedSingle
            .ShowIcon = False
            .MaximizeBox = False
            .MinimizeBox = False

            ' Shows the base month in Japanese-era year-month form.
            .Label1.Text = "基準年月：" & FCLib.fc.d日付関係.和暦YM(Me.dt基準年月)

            .MyDataGridView1.AllowUserToResizeRows = False
            .MyDataGridView1.AllowUserToResizeColumns = False

            .MyDataGridView1.Columns.Item("Column1").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .MyDataGridView1.Columns.Item("Column1").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            .MyDataGridView1.Columns.Item("Column2").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .MyDataGridView1.Columns.Item("Column2").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft


            .MyDataGridView1.Columns.Item("Column3").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .MyDataGridView1.Columns.Item("Column3").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            .MyDataGridView1.Columns.Item("Column4").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .MyDataGridView1.Columns.Item("Column4").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            .MyDataGridView1.Columns.Item("Column1").HeaderText = "利用者名"
            .MyDataGridView1.Columns.Item("Column2").HeaderText = "サービス種類"
            .MyDataGridView1.Columns.Item("Column3").HeaderText = "週間"
            .MyDataGridView1.Columns.Item("Column4").HeaderText = "月間"
            .MyDataGridView1.ScrollBars = ScrollBars.Vertical
            .MyDataGridView1.ReadOnly = True
        End With
    End Sub

    ''' <summary>
    ''' Rows are added here rather than in Load, after all column setup has been applied.
    ''' </summary>
    Private Sub dアサインPro予定情報アップロード_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        Dim utcrow As Color = Color.White
        Dim i11列 As Integer = 0   '利用者名
        Dim i12列 As Integer = 1   'サービス種類
        Dim i13列 As Integer = 2   '週
        Dim i14列 As Integer = 3   '月
        Dim iRow As Integer = 0    '行
        For Each crec As cデータ_アップロード_画面表示用 In Me.アップロードdata.list画面表示用データ
            ' A row takes its style from RowTemplate when Rows.Add creates it, so the colour has
            ' to be set on the template before the add.
            If Is他事業所背景色(crec.利用者キー) = True Then
                Me.MyDataGridView1.RowTemplate.DefaultCellStyle.BackColor = FCLib.PropIni.Get他事業所_背景色()
            End If
            Me.MyDataGridView1.Rows.Add()
            Me.MyDataGridView1(i11列, iRow).Value = String.Format("{0}{1}", "　", crec.氏名)
            ' Service type code "03" is shown as 医療. Any other code is shown as it stands, after
            ' the same full-width space prefix.
            If crec.サービス種類.Equals("03") = True Then
                Me.MyDataGridView1(i12列, iRow).Value = String.Format("{0}{1}", "　", "医療")
            Else
                Me.MyDataGridView1(i12列, iRow).Value = String.Format("{0}{1}", "　", crec.サービス種類)
            End If
            Me.MyDataGridView1(i13列, iRow).Value = String.Format("{0}", crec.週間)
            Me.MyDataGridView1(i14列, iRow).Value = String.Format("{0}", crec.月間)
            ' Resets the template to white so the next row is not tinted unless its own check
            ' passes.
            Me.MyDataGridView1.RowTemplate.DefaultCellStyle.BackColor = utcrow
            iRow += 1
        Next

        ' Sorting would break the merge effect, because it compares each cell with the one
        ' directly above it.
        For Each column As DataGridViewColumn In MyDataGridView1.Columns
            'カラムのソートを無効にする
            column.SortMode = DataGridViewColumnSortMode.NotSortable
            'ソートマークを表示しない
            column.HeaderCell.SortGlyphDirection = SortOrder.None
        Next

        ' Clears the initial selection so no cell shows as highlighted.
        Me.MyDataGridView1.CurrentCell = Nothing
    End Sub

    ''' <summary>
    ''' Returns True when the user's insurer record at the base month's end is flagged as another
    ''' office. With the debug flag set, it also returns True when medical-insurance or
    ''' public-expense numbers exist but the care insurance number is empty.
    ''' </summary>
    Private Function Is他事業所背景色(ByVal i利用者キー As String) As Boolean
        Dim c As cCashRiyosya = mCashManager.Get利用者情報(i利用者キー)
        Dim set月末 As Date = fc.d日付関係.月末(Me.dt基準年月)
        Dim ch保 As cCashHokensyo = c.GetHokensyoInf(set月末)
        If ch保.IsTajigyosyo = True Then Return True

        If mWelnolio_PropIni.IsDebug_訪問看護_医療保険 = True Then
            '訪問看護(医療）で、介護事業所から被保険者番号をコピーしている時
            Dim dt20991231 As Date = #12/31/2099#
            ' Medical insurance is read as of a fixed far-future date, while public expense is
            ' read at the base month's end.
            Dim h医 As cデータ_利用者_医療保険_被保 = c.GetHokensyoInf_Iryo(dt20991231)
            Dim d公s As List(Of cデータ_利用者_医療保険_公費) = c.Get医療公費_n件分リスト(set月末)
            Dim d公 As New cデータ_利用者_医療保険_公費
            ' With no public-expense entries, an empty new instance is kept, so the check below
            ' compares its payer number instead of failing.
            If d公s.Count > 0 Then d公 = d公s.Item(0)

            If "" <> h医.記号_番号 OrElse "" <> d公.公費負担者番号 Then
                If "" = ch保.HihoNo Then
                    Return True
                End If
            End If
        End If
        Return False
    End Function


    ''' <summary>
    ''' Compares the displayed value with the cell one row up, so callers must pass row ≥ 1. Both
    ''' event handlers guard this.
    ''' </summary>
    Private Function IsTheSameCellValue(ByVal column As Integer, ByVal row As Integer) As Boolean

        Dim cell1 As DataGridViewCell
        Dim cell2 As DataGridViewCell
        Dim rtn As Boolean = False
        ' 現在のセル
        cell1 = Me.MyDataGridView1(column, row)
        ' 1 つ上にあるセル
        cell2 = Me.MyDataGridView1(column, row - 1)

        If cell1.Value.ToString = cell2.Value.ToString Then rtn = True
        Return rtn
    End Function

    ''' <summary>
    '''  データグリッドビュー DataGridView の文字列が書式設定される各セルに対しペイントする時 
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub MyDataGridView1_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles MyDataGridView1.CellFormatting

        ' Only the name column from the second row on is blanked. For example, rows "A", "A", "B"
        ' display as "A", "", "B".
        If e.RowIndex < 1 Or e.ColumnIndex <> 0 Then Exit Sub '一行目 OR 利用者名以外なら何もしない

        ' The comparison uses the raw cell values, so formatting here never affects later
        ' comparisons.
        If Me.IsTheSameCellValue(e.ColumnIndex, e.RowIndex) Then
            e.Value = ""  ''セル内の文字を表示しない
            e.FormattingApplied = True
        End If
    End Sub

    Private Sub MyDataGridView1_CellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs) Handles MyDataGridView1.CellPainting

        ' Bottom borders are always removed, so each horizontal line comes only from the top
        ' border of the cell below.
        e.AdvancedBorderStyle.Bottom = DataGridViewAdvancedCellBorderStyle.None
        '一行目 OR 利用者列以外、それ以外なら罫線を引く(通常設定されている罫線設定を実施）
        If e.RowIndex < 1 OrElse e.ColumnIndex <> 0 Then
            e.AdvancedBorderStyle.Top = Me.MyDataGridView1.AdvancedCellBorderStyle.Top
            Exit Sub
        End If
        '利用者名で連続する同じ内容の枠能は消す
        If IsTheSameCellValue(e.ColumnIndex, e.RowIndex) Then
            ' With no top border and blanked text, a repeated name cell blends into the one above
            ' it.
            e.AdvancedBorderStyle.Top = DataGridViewAdvancedCellBorderStyle.None
        Else
            e.AdvancedBorderStyle.Top = Me.MyDataGridView1.AdvancedCellBorderStyle.Top
        End If
    End Sub
End Class
