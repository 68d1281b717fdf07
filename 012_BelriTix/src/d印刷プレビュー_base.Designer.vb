<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class d印刷プレビュー_base
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.PdfExport = New GrapeCity.ActiveReports.Export.Pdf.Section.PdfExport()
        Me.Viewer = New GrapeCity.ActiveReports.Viewer.Win.Viewer()
        Me.Timer = New System.Windows.Forms.Timer(Me.components)
        Me.BtnPDF出力 = New System.Windows.Forms.ToolStripButton("PDF出力")
        Me.BtnRPX出力 = New System.Windows.Forms.ToolStripButton("RPX出力")
        Me.SuspendLayout()
        '
        'PdfExport
        '
        Me.PdfExport.Pagination = True
        '
        'Viewer
        '
        Me.Viewer.BackColor = System.Drawing.SystemColors.Control
        Me.Viewer.CurrentPage = 0
        Me.Viewer.Dock = System.Windows.Forms.DockStyle.Top
        Me.Viewer.Location = New System.Drawing.Point(0, 0)
        Me.Viewer.Name = "Viewer"
        Me.Viewer.PreviewPages = 0
        Me.Viewer.PrintingSettings = CType(15, GrapeCity.Viewer.Common.PrintingSettings)
        Me.Viewer.Sidebar.ParametersPanel.ContextMenu = Nothing
        Me.Viewer.Sidebar.ParametersPanel.Width = 200
        Me.Viewer.Sidebar.SearchPanel.ContextMenu = Nothing
        Me.Viewer.Sidebar.SearchPanel.Width = 200
        Me.Viewer.Sidebar.ThumbnailsPanel.ContextMenu = Nothing
        Me.Viewer.Sidebar.ThumbnailsPanel.Width = 200
        Me.Viewer.Sidebar.ThumbnailsPanel.Zoom = 0.1R
        Me.Viewer.Sidebar.TocPanel.ContextMenu = Nothing
        Me.Viewer.Sidebar.TocPanel.Expanded = True
        Me.Viewer.Sidebar.TocPanel.Text = "見出し一覧"
        Me.Viewer.Sidebar.TocPanel.Width = 200
        Me.Viewer.Sidebar.Width = 200
        Me.Viewer.Size = New System.Drawing.Size(784, 456)
        Me.Viewer.TabIndex = 5
        '
        'Timer
        '
        '
        'd印刷プレビュー_base
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(784, 462)
        Me.Controls.Add(Me.Viewer)
        Me.Name = "d印刷プレビュー_base"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "印刷プレビュー"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PdfExport As GrapeCity.ActiveReports.Export.Pdf.Section.PdfExport
    Friend WithEvents Viewer As GrapeCity.ActiveReports.Viewer.Win.Viewer
    Friend WithEvents Timer As System.Windows.Forms.Timer
    Friend WithEvents BtnPDF出力 As System.Windows.Forms.ToolStripButton
    Friend WithEvents BtnRPX出力 As System.Windows.Forms.ToolStripButton
End Class
