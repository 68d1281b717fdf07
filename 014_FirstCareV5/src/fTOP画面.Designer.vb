<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fTOP画面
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
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.picエディション別タイトル_支援 = New System.Windows.Forms.PictureBox()
        Me.My終了ボタン = New FirstCareV5.MyImageボタン()
        Me.My維持管理ボタン = New FirstCareV5.MyImageボタン()
        Me.My登録情報ボタン = New FirstCareV5.MyImageボタン()
        Me.My請求ボタン = New FirstCareV5.MyImageボタン()
        Me.Myスケジュール実績ボタン = New FirstCareV5.MyImageボタン()
        Me.My日常業務ボタン = New FirstCareV5.MyImageボタン()
        Me.My月間スケジュールボタン = New FirstCareV5.MyImageボタン()
        Me.Myサービス計画ボタン = New FirstCareV5.MyImageボタン()
        Me.Myアセスメントボタン = New FirstCareV5.MyImageボタン()
        Me.My利用者ボタン = New FirstCareV5.MyImageボタン()
        Me.Label1 = New System.Windows.Forms.Label()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picエディション別タイトル_支援, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.共通_背景
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(630, 450)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'picエディション別タイトル_支援
        '
        Me.picエディション別タイトル_支援.Image = My.Resources.Resources.Menu支援
        Me.picエディション別タイトル_支援.Location = New System.Drawing.Point(0, 0)
        Me.picエディション別タイトル_支援.Name = "picエディション別タイトル_支援"
        Me.picエディション別タイトル_支援.Size = New System.Drawing.Size(630, 450)
        Me.picエディション別タイトル_支援.TabIndex = 1
        Me.picエディション別タイトル_支援.TabStop = False
        '
        'My終了ボタン
        '
        Me.My終了ボタン._MyIs選択状態 = False
        Me.My終了ボタン._MyToolTip = Nothing
        Me.My終了ボタン._Myイメージ_クリック = My.Resources.Resources.支援版_終了_クリック
        Me.My終了ボタン._Myイメージ_フォーカス = My.Resources.Resources.支援版_終了_MO
        Me.My終了ボタン._Myイメージ_無効 = Nothing
        Me.My終了ボタン._Myイメージ_通常 = My.Resources.Resources.支援版_終了
        Me.My終了ボタン._Myイメージ_選択 = My.Resources.Resources.支援版_終了_クリック
        Me.My終了ボタン._Myボタンタイプ = FCLib.en.ButtonType.Image
        Me.My終了ボタン._Myボタン現在状態 = FCLib.en.ボタン_表示状態.通常
        Me.My終了ボタン._My文字列 = Nothing
        Me.My終了ボタン.Location = New System.Drawing.Point(548, 0)
        Me.My終了ボタン.Name = "My終了ボタン"
        Me.My終了ボタン.Size = New System.Drawing.Size(49, 70)
        Me.My終了ボタン.TabIndex = 23
        '
        'My維持管理ボタン
        '
        Me.My維持管理ボタン._MyIs選択状態 = False
        Me.My維持管理ボタン._MyToolTip = Nothing
        Me.My維持管理ボタン._Myイメージ_クリック = My.Resources.Resources.支援版_top_9維持管理_クリック
        Me.My維持管理ボタン._Myイメージ_フォーカス = My.Resources.Resources.支援版_top_9維持管理_MO
        Me.My維持管理ボタン._Myイメージ_無効 = My.Resources.Resources.支援版_top_9維持管理_無効
        Me.My維持管理ボタン._Myイメージ_通常 = My.Resources.Resources.支援版_top_9維持管理
        Me.My維持管理ボタン._Myイメージ_選択 = My.Resources.Resources.支援版_top_9維持管理_クリック
        Me.My維持管理ボタン._Myボタンタイプ = FCLib.en.ButtonType.Image
        Me.My維持管理ボタン._Myボタン現在状態 = FCLib.en.ボタン_表示状態.通常
        Me.My維持管理ボタン._My文字列 = Nothing
        Me.My維持管理ボタン.Location = New System.Drawing.Point(442, 312)
        Me.My維持管理ボタン.Name = "My維持管理ボタン"
        Me.My維持管理ボタン.Size = New System.Drawing.Size(160, 90)
        Me.My維持管理ボタン.TabIndex = 22
        Me.My維持管理ボタン.Visible = False
        '
        'My登録情報ボタン
        '
        Me.My登録情報ボタン._MyIs選択状態 = False
        Me.My登録情報ボタン._MyToolTip = Nothing
        Me.My登録情報ボタン._Myイメージ_クリック = My.Resources.Resources.支援版_top_8各種登録情報_クリック
        Me.My登録情報ボタン._Myイメージ_フォーカス = My.Resources.Resources.支援版_top_8各種登録情報_MO
        Me.My登録情報ボタン._Myイメージ_無効 = My.Resources.Resources.支援版_top_8各種登録情報_無効
        Me.My登録情報ボタン._Myイメージ_通常 = My.Resources.Resources.支援版_top_8各種登録情報
        Me.My登録情報ボタン._Myイメージ_選択 = My.Resources.Resources.支援版_top_8各種登録情報_クリック
        Me.My登録情報ボタン._Myボタンタイプ = FCLib.en.ButtonType.Image
        Me.My登録情報ボタン._Myボタン現在状態 = FCLib.en.ボタン_表示状態.通常
        Me.My登録情報ボタン._My文字列 = Nothing
        Me.My登録情報ボタン.Location = New System.Drawing.Point(237, 312)
        Me.My登録情報ボタン.Name = "My登録情報ボタン"
        Me.My登録情報ボタン.Size = New System.Drawing.Size(160, 90)
        Me.My登録情報ボタン.TabIndex = 21
        Me.My登録情報ボタン.Visible = False
        '
        'My請求ボタン
        '
        Me.My請求ボタン._MyIs選択状態 = False
        Me.My請求ボタン._MyToolTip = Nothing
        Me.My請求ボタン._Myイメージ_クリック = My.Resources.Resources.支援版_top_7請求管理_クリック
        Me.My請求ボタン._Myイメージ_フォーカス = My.Resources.Resources.支援版_top_7請求管理_MO
        Me.My請求ボタン._Myイメージ_無効 = My.Resources.Resources.支援版_top_7請求管理_無効
        Me.My請求ボタン._Myイメージ_通常 = My.Resources.Resources.支援版_top_7請求管理
        Me.My請求ボタン._Myイメージ_選択 = My.Resources.Resources.支援版_top_7請求管理_クリック
        Me.My請求ボタン._Myボタンタイプ = FCLib.en.ButtonType.Image
        Me.My請求ボタン._Myボタン現在状態 = FCLib.en.ボタン_表示状態.通常
        Me.My請求ボタン._My文字列 = Nothing
        Me.My請求ボタン.Location = New System.Drawing.Point(33, 312)
        Me.My請求ボタン.Name = "My請求ボタン"
        Me.My請求ボタン.Size = New System.Drawing.Size(160, 90)
        Me.My請求ボタン.TabIndex = 20
        Me.My請求ボタン.Visible = False
        '
        'Myスケジュール実績ボタン
        '
        Me.Myスケジュール実績ボタン._MyIs選択状態 = False
        Me.Myスケジュール実績ボタン._MyToolTip = Nothing
        Me.Myスケジュール実績ボタン._Myイメージ_クリック = My.Resources.Resources.支援版_top_6実績管理_クリック
        Me.Myスケジュール実績ボタン._Myイメージ_フォーカス = My.Resources.Resources.支援版_top_6実績管理_MO
        Me.Myスケジュール実績ボタン._Myイメージ_無効 = My.Resources.Resources.支援版_top_6実績管理_無効
        Me.Myスケジュール実績ボタン._Myイメージ_通常 = My.Resources.Resources.支援版_top_6実績管理
        Me.Myスケジュール実績ボタン._Myイメージ_選択 = My.Resources.Resources.支援版_top_6実績管理_クリック
        Me.Myスケジュール実績ボタン._Myボタンタイプ = FCLib.en.ButtonType.Image
        Me.Myスケジュール実績ボタン._Myボタン現在状態 = FCLib.en.ボタン_表示状態.通常
        Me.Myスケジュール実績ボタン._My文字列 = Nothing
        Me.Myスケジュール実績ボタン.Location = New System.Drawing.Point(442, 207)
        Me.Myスケジュール実績ボタン.Name = "Myスケジュール実績ボタン"
        Me.Myスケジュール実績ボタン.Size = New System.Drawing.Size(160, 90)
        Me.Myスケジュール実績ボタン.TabIndex = 19
        Me.Myスケジュール実績ボタン.Visible = False
        '
        'My日常業務ボタン
        '
        Me.My日常業務ボタン._MyIs選択状態 = False
        Me.My日常業務ボタン._MyToolTip = Nothing
        Me.My日常業務ボタン._Myイメージ_クリック = My.Resources.Resources.支援版_top_5日常業務_クリック
        Me.My日常業務ボタン._Myイメージ_フォーカス = My.Resources.Resources.支援版_top_5日常業務_MO
        Me.My日常業務ボタン._Myイメージ_無効 = My.Resources.Resources.支援版_top_5日常業務_無効
        Me.My日常業務ボタン._Myイメージ_通常 = My.Resources.Resources.支援版_top_5日常業務
        Me.My日常業務ボタン._Myイメージ_選択 = My.Resources.Resources.支援版_top_5日常業務_クリック
        Me.My日常業務ボタン._Myボタンタイプ = FCLib.en.ButtonType.Image
        Me.My日常業務ボタン._Myボタン現在状態 = FCLib.en.ボタン_表示状態.通常
        Me.My日常業務ボタン._My文字列 = Nothing
        Me.My日常業務ボタン.Location = New System.Drawing.Point(237, 207)
        Me.My日常業務ボタン.Name = "My日常業務ボタン"
        Me.My日常業務ボタン.Size = New System.Drawing.Size(160, 90)
        Me.My日常業務ボタン.TabIndex = 18
        Me.My日常業務ボタン.Visible = False
        '
        'My月間スケジュールボタン
        '
        Me.My月間スケジュールボタン._MyIs選択状態 = False
        Me.My月間スケジュールボタン._MyToolTip = Nothing
        Me.My月間スケジュールボタン._Myイメージ_クリック = My.Resources.Resources.支援版_top_4予定管理_クリック
        Me.My月間スケジュールボタン._Myイメージ_フォーカス = My.Resources.Resources.支援版_top_4予定管理_MO
        Me.My月間スケジュールボタン._Myイメージ_無効 = My.Resources.Resources.支援版_top_4予定管理_無効
        Me.My月間スケジュールボタン._Myイメージ_通常 = My.Resources.Resources.支援版_top_4予定管理
        Me.My月間スケジュールボタン._Myイメージ_選択 = My.Resources.Resources.支援版_top_4予定管理_クリック
        Me.My月間スケジュールボタン._Myボタンタイプ = FCLib.en.ButtonType.Image
        Me.My月間スケジュールボタン._Myボタン現在状態 = FCLib.en.ボタン_表示状態.通常
        Me.My月間スケジュールボタン._My文字列 = Nothing
        Me.My月間スケジュールボタン.Location = New System.Drawing.Point(33, 207)
        Me.My月間スケジュールボタン.Name = "My月間スケジュールボタン"
        Me.My月間スケジュールボタン.Size = New System.Drawing.Size(160, 90)
        Me.My月間スケジュールボタン.TabIndex = 17
        Me.My月間スケジュールボタン.Visible = False
        '
        'Myサービス計画ボタン
        '
        Me.Myサービス計画ボタン._MyIs選択状態 = False
        Me.Myサービス計画ボタン._MyToolTip = Nothing
        Me.Myサービス計画ボタン._Myイメージ_クリック = My.Resources.Resources.支援版_top_3サービス計画_クリック
        Me.Myサービス計画ボタン._Myイメージ_フォーカス = My.Resources.Resources.支援版_top_3サービス計画_MO
        Me.Myサービス計画ボタン._Myイメージ_無効 = My.Resources.Resources.支援版_top_3サービス計画_無効
        Me.Myサービス計画ボタン._Myイメージ_通常 = My.Resources.Resources.支援版_top_3サービス計画
        Me.Myサービス計画ボタン._Myイメージ_選択 = My.Resources.Resources.支援版_top_3サービス計画_クリック
        Me.Myサービス計画ボタン._Myボタンタイプ = FCLib.en.ButtonType.Image
        Me.Myサービス計画ボタン._Myボタン現在状態 = FCLib.en.ボタン_表示状態.通常
        Me.Myサービス計画ボタン._My文字列 = Nothing
        Me.Myサービス計画ボタン.AutoSize = True
        Me.Myサービス計画ボタン.Location = New System.Drawing.Point(442, 100)
        Me.Myサービス計画ボタン.Name = "Myサービス計画ボタン"
        Me.Myサービス計画ボタン.Size = New System.Drawing.Size(160, 90)
        Me.Myサービス計画ボタン.TabIndex = 16
        Me.Myサービス計画ボタン.Visible = False
        '
        'Myアセスメントボタン
        '
        Me.Myアセスメントボタン._MyIs選択状態 = False
        Me.Myアセスメントボタン._MyToolTip = Nothing
        Me.Myアセスメントボタン._Myイメージ_クリック = My.Resources.Resources.支援版_top_2アセスメント_クリック
        Me.Myアセスメントボタン._Myイメージ_フォーカス = My.Resources.Resources.支援版_top_2アセスメント_MO
        Me.Myアセスメントボタン._Myイメージ_無効 = My.Resources.Resources.支援版_top_2アセスメント_無効
        Me.Myアセスメントボタン._Myイメージ_通常 = My.Resources.Resources.支援版_top_2アセスメント
        Me.Myアセスメントボタン._Myイメージ_選択 = My.Resources.Resources.支援版_top_2アセスメント_クリック
        Me.Myアセスメントボタン._Myボタンタイプ = FCLib.en.ButtonType.Image
        Me.Myアセスメントボタン._Myボタン現在状態 = FCLib.en.ボタン_表示状態.通常
        Me.Myアセスメントボタン._My文字列 = Nothing
        Me.Myアセスメントボタン.AutoSize = True
        Me.Myアセスメントボタン.Location = New System.Drawing.Point(237, 103)
        Me.Myアセスメントボタン.Name = "Myアセスメントボタン"
        Me.Myアセスメントボタン.Size = New System.Drawing.Size(160, 90)
        Me.Myアセスメントボタン.TabIndex = 15
        Me.Myアセスメントボタン.Visible = False
        '
        'My利用者ボタン
        '
        Me.My利用者ボタン._MyIs選択状態 = False
        Me.My利用者ボタン._MyToolTip = Nothing
        Me.My利用者ボタン._Myイメージ_クリック = My.Resources.Resources.支援版_top_1利用者情報_クリック
        Me.My利用者ボタン._Myイメージ_フォーカス = My.Resources.Resources.支援版_top_1利用者情報_MO
        Me.My利用者ボタン._Myイメージ_無効 = My.Resources.Resources.支援版_top_1利用者情報_無効
        Me.My利用者ボタン._Myイメージ_通常 = My.Resources.Resources.支援版_top_1利用者情報
        Me.My利用者ボタン._Myイメージ_選択 = My.Resources.Resources.支援版_top_1利用者情報_クリック
        Me.My利用者ボタン._Myボタンタイプ = FCLib.en.ButtonType.Image
        Me.My利用者ボタン._Myボタン現在状態 = FCLib.en.ボタン_表示状態.通常
        Me.My利用者ボタン._My文字列 = Nothing
        Me.My利用者ボタン.AutoSize = True
        Me.My利用者ボタン.Location = New System.Drawing.Point(33, 103)
        Me.My利用者ボタン.Name = "My利用者ボタン"
        Me.My利用者ボタン.Size = New System.Drawing.Size(160, 90)
        Me.My利用者ボタン.TabIndex = 14
        Me.My利用者ボタン.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(98, 57)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(462, 87)
        Me.Label1.TabIndex = 24
        Me.Label1.Text = "このフォームは、単なるコントロールの" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "置き場で、実際は、メイン_フレームForm" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "に配置されて、表示される"
        '
        'fTOP画面
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(630, 450)
        Me.Controls.Add(Me.picエディション別タイトル_支援)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.My維持管理ボタン)
        Me.Controls.Add(Me.My登録情報ボタン)
        Me.Controls.Add(Me.My請求ボタン)
        Me.Controls.Add(Me.Myスケジュール実績ボタン)
        Me.Controls.Add(Me.My日常業務ボタン)
        Me.Controls.Add(Me.My月間スケジュールボタン)
        Me.Controls.Add(Me.Myサービス計画ボタン)
        Me.Controls.Add(Me.Myアセスメントボタン)
        Me.Controls.Add(Me.My利用者ボタン)
        Me.Controls.Add(Me.My終了ボタン)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "fTOP画面"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "fTOP画面"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picエディション別タイトル_支援, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents My利用者ボタン As MyImageボタン
    Friend WithEvents Myアセスメントボタン As MyImageボタン
    Friend WithEvents Myサービス計画ボタン As MyImageボタン
    Friend WithEvents My月間スケジュールボタン As MyImageボタン
    Friend WithEvents My日常業務ボタン As MyImageボタン
    Friend WithEvents Myスケジュール実績ボタン As MyImageボタン
    Friend WithEvents My請求ボタン As MyImageボタン
    Friend WithEvents My登録情報ボタン As MyImageボタン
    Friend WithEvents My維持管理ボタン As MyImageボタン
    Friend WithEvents My終了ボタン As MyImageボタン
    Friend WithEvents picエディション別タイトル_支援 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label

End Class
