''' <summary>
''' Builds an ActiveReports section report that prints a DataTable as a ruled table described by a
''' c印刷関連.テーブル_レイアウト. The constructor taking data and layout calls 帳票構成, which places an optional
''' title label and a header row of static TextBoxes in GroupHeader and one Detail row of TextBoxes
''' bound to column names. It then widens PrintWidth to fit and sets the table as DataSource. While
''' printing, Detail_Format walks the rows with its own counter to apply per-row page breaks, and
''' Detail_BeforePrint evens out grown cell heights between overridable hooks. The derived class at
''' the top keeps the header with the first detail and repeats it on each page.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class rpt_sテーブル_改ページ時ヘッダ再表示
    Inherits BelriTix.rpt_sテーブル

    Protected Overrides Sub Dispose(disposing As Boolean)
        If disposing Then
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(rpt_sテーブル_改ページ時ヘッダ再表示))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Height = 0.0!
        Me.Detail.KeepTogether = True
        Me.Detail.Name = "Detail"
        '
        'rpt_sテーブル_改ページ時ヘッダ再表示
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 1.9375!
        Me.Sections.Add(Me.Detail)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-style: normal; text-decoration: none; font-weight: normal; font-size: 10pt; c" & _
                    "olor: Black; font-family: MS UI Gothic; ddo-char-set: 128", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 14pt; font-weight: bold", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    ''' <summary> コンストラクタ </summary>
    Public Sub New()
        ' The base parameterless constructor runs its own setup first, then this class's
        ' InitializeComponent applies the designer settings above.
        MyBase.new
        InitializeComponent()
    End Sub

    Public Sub New(ByVal データ As System.Data.DataTable, ByVal レイアウト As c印刷関連.テーブル_レイアウト)
        MyBase.New(データ, レイアウト)
        ' The base constructor has already built the header and detail rows; this only changes how
        ' GroupHeader breaks across pages, keeping it with the first detail row and repeating it
        ' on every page, including pages with no detail.
        Group設定(GrapeCity.ActiveReports.SectionReportModel.GroupKeepTogether.FirstDetail, True, GrapeCity.ActiveReports.SectionReportModel.RepeatStyle.OnPageIncludeNoDetail)
    End Sub

End Class


Public Class rpt_sテーブル

    Inherits GrapeCity.ActiveReports.SectionReport

    protected コントロールリスト_Head As New List(Of GrapeCity.ActiveReports.SectionReportModel.ARControl)
    protected コントロールリスト_Detail As New List(Of GrapeCity.ActiveReports.SectionReportModel.ARControl)
    ''' <summary>
    ''' Stored by 帳票構成 and read at print time by BeforePrint_高さの調整処理 for 行高さ_Auto and 行高さ_Detail.
    ''' </summary>
    Protected mレイアウト As c印刷関連.テーブル_レイアウト
    protected mデータ As System.Data.DataTable
    Protected mShapeLineWeight As Single = 0 'ShapeControlの罫線 指定なし時(0のとき)は元の幅を維持する。
    ''' <summary>
    ''' Incremented after both BeforePrint hooks have run, so inside the hooks it equals the number
    ''' of earlier Detail BeforePrint calls.
    ''' </summary>
    Protected mDetailCount As Integer = 0
    ''' <summary>
    ''' Row index into mデータ used by Detail_Format; it starts at 0 and advances once per Format call,
    ''' so it assumes Format fires once per data row, in row order.
    ''' </summary>
    Protected mDetail_FormatCount As Integer = 0

    Public ReadOnly Property データ As System.Data.DataTable
        Get
            return mデータ
        End Get
    End Property
    ''' <summary> コンストラクタ </summary>
    Public Sub New()
        MyBase.new
        InitializeComponent()
    End Sub
    ''' <summary> コンストラクタ </summary>
    Public Sub New(ByVal データ As System.Data.DataTable, Byval レイアウト As c印刷関連.テーブル_レイアウト)
        MyBase.new
        InitializeComponent()
        帳票構成(データ, レイアウト)
    End Sub

    ''' <summary> データとレイアウトのセット </summary>
    Public Overridable Sub 帳票構成(ByVal データ As System.Data.DataTable, ByVal レイアウト As c印刷関連.テーブル_レイアウト)
        ' Running top edge in inches, starting with a small 0.005 gap; each block placed below the
        ' title adds its height to it.
        Dim 印字開始位置_上 As Single = 0.005
        GroupHeader.Height = 印字開始位置_上
        'Header/Detail出力--------------------------------------------------------------------------------
        '   タイトル印字--------------------------------------------------------------------------------
        If Not (レイアウト.行高さ_タイトル <= 0) Then
            GroupHeader.Controls.Add(ラベル作成(レイアウト.タイトル, レイアウト.行高さ_タイトル, 0, 印字開始位置_上))
            印字開始位置_上 += レイアウト.行高さ_タイトル
            GroupHeader.Height = 印字開始位置_上
        End If
        '　列項目タイトル行生成-----------------------------------------------------------------------------
        If レイアウト.列情報_Head.Count > 0 Then
            ' Worked example: a 0.3 title puts the header at top 0.305; with a header row height
            ' of 0.25 the returned Height is 0.555, which becomes the GroupHeader height.
            Dim HEAD座標 As SizeF = 行の作成(レイアウト.列情報_Head, レイアウト.行高さ_Head, 印字開始位置_上, コントロールリスト_Head)
            ' PrintWidth only ever grows here, so the report is as wide as the wider of the header
            ' and detail rows.
            If PrintWidth < HEAD座標.Width Then PrintWidth = HEAD座標.Width
            GroupHeader.Height = HEAD座標.Height
            For Each c As GrapeCity.ActiveReports.SectionReportModel.ARControl In コントロールリスト_Head
                GroupHeader.Controls.Add(c)
            Next
        End If
        'Detailの矩形範囲形成-------------------------------------------------------------------------------
        If レイアウト.列情報_Detail.Count > 0 Then
            ' The detail row starts at top 0 of its own section; passing True binds each cell to
            ' the column named by 列情報.値, and 行高さ_Auto decides whether cells may grow.
            Dim Detail座標 As SizeF = 行の作成(レイアウト.列情報_Detail, レイアウト.行高さ_Detail, 0, コントロールリスト_Detail, レイアウト.行高さ_Auto, True)
            If PrintWidth < Detail座標.Width Then PrintWidth = Detail座標.Width
            For Each c As GrapeCity.ActiveReports.SectionReportModel.ARControl In コントロールリスト_Detail
                Detail.Controls.Add(c)
            Next
        End If
        'データの紐付け------------------------------------------------------------------------------------
        mレイアウト = レイアウト
        ' The table is kept even when it has no rows; BeforePrint_高さの調整処理 and Detail_Format both
        ' read it later.
        mデータ = データ
        DataSource = mデータ
        ' Lets the Detail section grow with any TextBox that expands under CanGrow.
        Detail.CanGrow = True
    End Sub
    '一項目1行分に使う列数を指定してある場合には、CanGrowで項目ごとの高さを設定し行を揃えることができる。
    '　例）A列が5行分の高さ、B列が4行分
    '　この場合で１行の高さを１と設定してあるとすれば、

    Public Sub Group設定(Optional GH_GroupKeepTogether As GrapeCity.ActiveReports.SectionReportModel.GroupKeepTogether = GrapeCity.ActiveReports.SectionReportModel.GroupKeepTogether.All,
                         Optional GH_KeepTogether As Boolean = True,
                         Optional GH_RepeatStyle As GrapeCity.ActiveReports.SectionReportModel.RepeatStyle = GrapeCity.ActiveReports.SectionReportModel.RepeatStyle.None)
        ' Applies the three GroupHeader paging options together; the defaults keep the header
        ' together with the whole group and do not repeat it.
        GroupHeader.GroupKeepTogether = GH_GroupKeepTogether
        GroupHeader.KeepTogether = GH_KeepTogether
        GroupHeader.RepeatStyle = GH_RepeatStyle
    End Sub

    ''' <summary>
    ''' Values are assigned by column position, so element i goes to column i; more elements than
    ''' columns makes the row indexer throw, and fewer leave the remaining columns at their
    ''' defaults.
    ''' </summary>
    Public Sub _AddRowデータ(ByVal 文字列_配列() As String)
        Dim dr As System.Data.DataRow = mデータ.NewRow
        For i As Integer = 0 To 文字列_配列.Length - 1
            dr(i) = 文字列_配列(i)
        Next
        mデータ.Rows.Add(dr)
    End Sub
    ''' <summary>
    ''' The returned row is detached; it prints only after the caller adds it to データ.Rows.
    ''' </summary>
    Public Function _GetNewRowデータ() As System.Data.DataRow

        Return mデータ.NewRow
    End Function
    ''' <summary>
    ''' Lays cells out left to right, each one's Left being 0.005 plus the widths of the columns
    ''' before it. With widths 1.0 and 0.5, the lefts are 0.005 and 1.005, and the result is Width
    ''' 1.51 (right edge plus 0.005) and Height 行の高さ plus the top. An empty column list gives Width
    ''' 0.01.
    ''' </summary>
    Public Overridable Function 行の作成(行レイアウト As List(Of c印刷関連.テーブル_レイアウト.列情報), 行の高さ As Single, 印字開始位置_上 As Single, コントロールリスト As List(Of GrapeCity.ActiveReports.SectionReportModel.ARControl), Optional 高さ自動調整 As Boolean = False, Optional データの紐付け As Boolean = False) As SizeF
        Dim 縁切り幅 As Single = 0.005
        For Each 列 As c印刷関連.テーブル_レイアウト.列情報 In 行レイアウト
            Dim c As GrapeCity.ActiveReports.SectionReportModel.TextBox = テキスト生成(列, 行の高さ, 縁切り幅, 印字開始位置_上, 高さ自動調整, データの紐付け)
            コントロールリスト.Add(c)
            縁切り幅 += 列.幅
        Next
        Return New SizeF(縁切り幅 + 0.005, 行の高さ + 印字開始位置_上)
    End Function

    Public Overridable Function テキスト生成(
                               ByVal 列情報 As c印刷関連.テーブル_レイアウト.列情報, ByVal 行の高さ As Single, ByVal 印字開始位置_左 As Single,
                               ByVal 印字開始位置_上 As Single, Optional 高さ自動調整 As Boolean = False, Optional データの紐付け As Boolean = False) As GrapeCity.ActiveReports.SectionReportModel.TextBox
        ' Both the header and detail cells come from here, so border, padding and font all come
        ' from the column layout entry.
        Dim c As New GrapeCity.ActiveReports.SectionReportModel.TextBox
        c.Left = 印字開始位置_左
        c.Top = 印字開始位置_上
        c.Width = 列情報.幅
        c.Height = 行の高さ
        c.CanGrow = 高さ自動調整
        c.WrapMode = GrapeCity.ActiveReports.Document.Section.WrapMode.WordWrap
        c.Font = 列情報.フォント
        c.Alignment = 列情報.位置
        c.VerticalAlignment = 列情報.縦位置
        c.LineSpacing = 列情報.行間
        c.CharacterSpacing = 列情報.文字間
        c.Padding = 列情報.Padding
        c印刷関連.SetBorder(c.Border, 列情報.Border)
        ' A bound cell shows the DataRow value for the column named in 値; an unbound cell prints 値
        ' itself as fixed text.
        If データの紐付け Then
            c.DataField = 列情報.値
        Else
            c.Text = 列情報.値
        End If
        Return c
    End Function
    ''' <summary>
    ''' Builds a rectangle with exactly the cell's bounds so it can draw the cell border. A layout
    ''' border of None yields a transparent outline, and a nonzero mShapeLineWeight replaces the
    ''' shape's line width.
    ''' </summary>
    Public Overridable Function 罫線生成(ByVal 列情報 As c印刷関連.テーブル_レイアウト.列情報, ByVal 行の高さ As Single, ByVal 印字開始位置_左 As Single, ByVal 印字開始位置_上 As Single) As GrapeCity.ActiveReports.SectionReportModel.Shape
        Dim s As New GrapeCity.ActiveReports.SectionReportModel.Shape
        s.Left = 印字開始位置_左
        s.Top = 印字開始位置_上
        s.Width = 列情報.幅
        s.Height = 行の高さ
        If 列情報.Border.Style = GrapeCity.ActiveReports.BorderLineStyle.None Then
            s.LineStyle = GrapeCity.ActiveReports.SectionReportModel.LineStyle.Transparent
        Else
            If mShapeLineWeight <> 0 Then s.LineWeight = mShapeLineWeight
            ' Border styles not listed below leave the shape's LineStyle at its default.
            Select Case 列情報.Border.Style
                Case GrapeCity.ActiveReports.BorderLineStyle.None
                    s.LineStyle = GrapeCity.ActiveReports.SectionReportModel.LineStyle.Transparent
                Case GrapeCity.ActiveReports.BorderLineStyle.Solid
                    s.LineStyle = GrapeCity.ActiveReports.SectionReportModel.LineStyle.Solid
                Case GrapeCity.ActiveReports.BorderLineStyle.Dash
                    s.LineStyle = GrapeCity.ActiveReports.SectionReportModel.LineStyle.Dash
                Case GrapeCity.ActiveReports.BorderLineStyle.DashDot
                    s.LineStyle = GrapeCity.ActiveReports.SectionReportModel.LineStyle.DashDot
                Case GrapeCity.ActiveReports.BorderLineStyle.DashDotDot
                    s.LineStyle = GrapeCity.ActiveReports.SectionReportModel.LineStyle.DashDotDot
                Case GrapeCity.ActiveReports.BorderLineStyle.Dot
                    s.LineStyle = GrapeCity.ActiveReports.SectionReportModel.LineStyle.Dot
            End Select
        End If
        Return s
    End Function

    ''' <summary>
    ''' Same placement as テキスト生成 but without CanGrow, Padding or Border, so a title label keeps its
    ''' fixed height.
    ''' </summary>
    Public Overridable Function ラベル作成(ByVal 列情報 As c印刷関連.テーブル_レイアウト.列情報, ByVal 行の高さ As Single, ByVal 印字開始位置_左 As Single, ByVal 印字開始位置_上 As Single, Optional データの紐付け As Boolean = False) As GrapeCity.ActiveReports.SectionReportModel.Label
        Dim c As New GrapeCity.ActiveReports.SectionReportModel.Label
        c.Left = 印字開始位置_左
        c.Top = 印字開始位置_上
        c.WrapMode = GrapeCity.ActiveReports.Document.Section.WrapMode.WordWrap
        c.Font = 列情報.フォント
        c.Width = 列情報.幅
        c.Height = 行の高さ
        c.Alignment = 列情報.位置
        c.VerticalAlignment = 列情報.縦位置
        c.LineSpacing = 列情報.行間
        c.CharacterSpacing = 列情報.文字間
        If データの紐付け Then
            c.DataField = 列情報.値
        Else
            c.Text = 列情報.値
        End If
        Return c
    End Function

    ''' <summary>
    ''' The order is fixed: the first hook, then height equalization, then the second hook, and only
    ''' then the counter.
    ''' </summary>
    Private Sub Detail_BeforePrint(sender As Object, e As EventArgs) Handles Detail.BeforePrint
        BeforePrint_Customize_Begin()
        BeforePrint_高さの調整処理()
        BeforePrint_Customize_End()
        mDetailCount += 1
    End Sub
    Public Overridable Sub BeforePrint_Customize_Begin()
        '表示制御
    End Sub
    Public Overridable Sub BeforePrint_高さの調整処理()
        ' Skipped when there are no rows, or when the layout does not allow automatic row height.
        If mデータ.Rows.Count = 0 Then Exit Sub
        If Not (mレイアウト.行高さ_Auto) Then Exit Sub
        Dim 行の最大高 As Single = 0
        ' First pass: finds the tallest TextBox in the row. Types are compared by full name, so
        ' only exact TextBox instances count.
        For Each c As GrapeCity.ActiveReports.SectionReportModel.ARControl In Detail.Controls
            Dim c_Type As String = c.GetType.ToString
            Select Case c_Type
                Case GetType(GrapeCity.ActiveReports.SectionReportModel.TextBox).ToString
                    Dim t As GrapeCity.ActiveReports.SectionReportModel.TextBox = DirectCast(c, GrapeCity.ActiveReports.SectionReportModel.TextBox)
                    If 行の最大高 < t.Height Then 行の最大高 = t.Height
            End Select
        Next
        ' If no cell has grown past the layout row height, the heights are left unchanged.
        If mレイアウト.行高さ_Detail >= 行の最大高 Then Exit Sub
        ' Second pass: stretches every TextBox and Shape to the tallest height so the cell borders
        ' line up; for example, heights 0.25 and 0.6 both become 0.6.
        For Each c As GrapeCity.ActiveReports.SectionReportModel.ARControl In Detail.Controls
            Dim c_Type As String = c.GetType.ToString
            Select Case c_Type
                Case GetType(GrapeCity.ActiveReports.SectionReportModel.TextBox).ToString
                    Dim t As GrapeCity.ActiveReports.SectionReportModel.TextBox = DirectCast(c, GrapeCity.ActiveReports.SectionReportModel.TextBox)
                    If t.Height < 行の最大高 Then t.Height = 行の最大高
                Case GetType(GrapeCity.ActiveReports.SectionReportModel.Shape).ToString
                    Dim l As GrapeCity.ActiveReports.SectionReportModel.Shape = DirectCast(c, GrapeCity.ActiveReports.SectionReportModel.Shape)
                    If l.Height < 行の最大高 Then l.Height = 行の最大高
            End Select
        Next
    End Sub
    Public Overridable Sub BeforePrint_Customize_End()
    End Sub

    Public Overridable Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
        ' Per-row page breaks apply only when the table has a "PageBreak" column. A value of
        ' "true" in any letter case breaks after this row, and any other value, including an empty
        ' one, clears the break.
        If mデータ.Columns.Contains("PageBreak") Then
            If UCase(mデータ.Rows(mDetail_FormatCount).Item("PageBreak").ToString) = "TRUE" Then
                Detail.NewPage = GrapeCity.ActiveReports.SectionReportModel.NewPage.After
            Else
                Detail.NewPage = GrapeCity.ActiveReports.SectionReportModel.NewPage.None
            End If
        End If
        ' Advances even when the column is absent, keeping the index aligned with the row being
        ' formatted.
        mDetail_FormatCount += 1
    End Sub
End Class
