''' <summary>
''' A variant of rpt_sテーブル that draws each cell's border as a separate Shape instead of the TextBox
''' border. Its overrides are reached from the base 帳票構成 through virtual dispatch, so both header
''' and detail rows get the shapes, and mShapeLineWeight controls their line width.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class rpt_sテーブル_細線用
    Inherits BelriTix.rpt_sテーブル

    Protected Overrides Sub Dispose(disposing As Boolean)
        If disposing Then
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(rpt_sテーブル_細線用))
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
        'rpt_sテーブル_細線用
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

    Public Sub New()
        MyBase.new
        InitializeComponent()
    End Sub

    Public Sub New(ByVal データ As System.Data.DataTable, ByVal レイアウト As c印刷関連.テーブル_レイアウト)
        ' The base constructor builds the rows by calling 行の作成 and テキスト生成, which resolve to the
        ' overrides below.
        MyBase.New(データ, レイアウト)
    End Sub

    ''' <summary>
    ''' 一行作成
    ''' </summary>
    ''' <returns>行端座標が返ります</returns>
    Public Overrides Function 行の作成(行レイアウト As List(Of c印刷関連.テーブル_レイアウト.列情報), 行の高さ As Single, 印字開始位置_上 As Single, コントロールリスト As List(Of GrapeCity.ActiveReports.SectionReportModel.ARControl), Optional 高さ自動調整 As Boolean = False, Optional データの紐付け As Boolean = False) As SizeF
        Dim 縁切り幅 As Single = 0.005
        ' Each column adds a TextBox and a Shape with identical bounds; BeforePrint_高さの調整処理 later
        ' stretches both so the lines follow grown text.
        For Each 列 As c印刷関連.テーブル_レイアウト.列情報 In 行レイアウト
            コントロールリスト.Add(テキスト生成(列, 行の高さ, 縁切り幅, 印字開始位置_上, 高さ自動調整, データの紐付け))
            コントロールリスト.Add(罫線生成(列, 行の高さ, 縁切り幅, 印字開始位置_上))
            縁切り幅 += 列.幅
        Next
        ' Same extent rule as the base: the right edge plus 0.005, and the row height plus the
        ' top.
        Return New SizeF(縁切り幅 + 0.005, 行の高さ + 印字開始位置_上)
    End Function

    Public Overrides Function テキスト生成(ByVal 列情報 As c印刷関連.テーブル_レイアウト.列情報, ByVal 行の高さ As Single, ByVal 印字開始位置_左 As Single,
                               ByVal 印字開始位置_上 As Single, Optional 高さ自動調整 As Boolean = False, Optional データの紐付け As Boolean = False) As GrapeCity.ActiveReports.SectionReportModel.TextBox
        Dim c As GrapeCity.ActiveReports.SectionReportModel.TextBox = MyBase.テキスト生成(列情報, 行の高さ, 印字開始位置_左, 印字開始位置_上, 高さ自動調整, データの紐付け)
        ' The TextBox border is cleared so only the matching Shape draws the cell lines.
        c.Border.Style = GrapeCity.ActiveReports.BorderLineStyle.None
        Return c
    End Function


End Class
