'''<summary>Report の概要の説明です。</summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class rpt印刷プレビュー変換
    Inherits レポート_base
#Region "ActiveReports 設計サーフェス で生成されたコード"

    'Report はレポート定義を上書きします。
    'クラスをインスタンス化しないでください。

    'メイン レポート定義
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
        End If
        MyBase.Dispose(disposing)
    End Sub

    'メモ: 以下のプロシージャは Active Reports 用に必須です。
    'このプロシージャの変更には、Active Ractive Reportsを使用して、行うことができます。
    '  コード モジュールを使って変更しないでください。
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail

    ' メモ: 以下のプロシージャは Active Reports 用に必須です。
    ' このプロシージャの変更には、Active Ractive Reportsを使用して、行うことができます。
    ' コード モジュールを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(rpt印刷プレビュー変換))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Height = 0.4041171!
        Me.Detail.KeepTogether = True
        Me.Detail.Name = "Detail"
        '
        'rpt印刷プレビュー変換
        '
        Me.MasterReport = False
        Me.PageSettings.DefaultPaperSize = False
        Me.PageSettings.Margins.Bottom = 0.0!
        Me.PageSettings.Margins.Left = 0.1968504!
        Me.PageSettings.Margins.Right = 0.0!
        Me.PageSettings.Margins.Top = 0.1968504!
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Portrait
        Me.PageSettings.PaperHeight = 11.69291!
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.PageSettings.PaperWidth = 8.267716!
        Me.PrintWidth = 0.3520336!
        Me.ScriptLanguage = "VB.NET"
        Me.Sections.Add(Me.Detail)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-style: normal; text-decoration: none; font-weight: normal; font-size: 10pt; color" &
                    ": Black; font-family: ""ＭＳ ゴシック""; ddo-char-set: 128", "Normal"))
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

#End Region

End Class
