<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fケア記録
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
        Me.My利用者パネル1 = New FirstCareV5.My利用者パネル()
        Me.btn検索条件設定 = New System.Windows.Forms.Button()
        Me.btnクリア = New System.Windows.Forms.Button()
        Me.btn印刷 = New System.Windows.Forms.Button()
        Me.btnCsv = New System.Windows.Forms.Button()
        Me.btnアサインPro記録データ_ダウンロード = New System.Windows.Forms.Button()
        Me.lbl表示件数 = New System.Windows.Forms.Label()
        Me.LinkLbl記録日時 = New System.Windows.Forms.LinkLabel()
        Me.picソート = New System.Windows.Forms.PictureBox()
        Me.LinkLbl最初へ = New System.Windows.Forms.LinkLabel()
        Me.LinkLbl前へ = New System.Windows.Forms.LinkLabel()
        Me.LinkLblページ遷移1 = New System.Windows.Forms.LinkLabel()
        Me.LinkLblページ遷移2 = New System.Windows.Forms.LinkLabel()
        Me.LinkLblページ遷移3 = New System.Windows.Forms.LinkLabel()
        Me.LinkLblページ遷移4 = New System.Windows.Forms.LinkLabel()
        Me.LinkLblページ遷移5 = New System.Windows.Forms.LinkLabel()
        Me.LinkLbl次へ = New System.Windows.Forms.LinkLabel()
        Me.LinkLbl最後へ = New System.Windows.Forms.LinkLabel()
        Me.Pnl登録ボタン = New System.Windows.Forms.Panel()
        Me.btn経過記録 = New System.Windows.Forms.Button()
        Me.btnバイタル = New System.Windows.Forms.Button()
        Me.btn食事水分 = New System.Windows.Forms.Button()
        Me.btn排泄 = New System.Windows.Forms.Button()
        Me.btn入浴 = New System.Windows.Forms.Button()
        Me.btn外出外泊 = New System.Windows.Forms.Button()
        Me.pnl表示部_外 = New System.Windows.Forms.Panel()
        Me.pnl表示部_内 = New System.Windows.Forms.Panel()
        Me.SuspendLayout()
        '
        'My利用者パネル1
        '
        Me.My利用者パネル1.Location = New System.Drawing.Point(8, 86)
        Me.My利用者パネル1.Name = "My利用者パネル1"
        Me.My利用者パネル1.Size = New System.Drawing.Size(300, 40)
        Me.My利用者パネル1.TabIndex = 0
        '
        'btn検索条件設定
        '
        Me.btn検索条件設定.Location = New System.Drawing.Point(8, 8)
        Me.btn検索条件設定.Name = "btn検索条件設定"
        Me.btn検索条件設定.Size = New System.Drawing.Size(150, 20)
        Me.btn検索条件設定.TabIndex = 1
        Me.btn検索条件設定.Text = "検索条件設定"
        '
        'btnクリア
        '
        Me.btnクリア.Location = New System.Drawing.Point(166, 8)
        Me.btnクリア.Name = "btnクリア"
        Me.btnクリア.Size = New System.Drawing.Size(150, 20)
        Me.btnクリア.TabIndex = 2
        Me.btnクリア.Text = "クリア"
        '
        'btn印刷
        '
        Me.btn印刷.Location = New System.Drawing.Point(324, 8)
        Me.btn印刷.Name = "btn印刷"
        Me.btn印刷.Size = New System.Drawing.Size(150, 20)
        Me.btn印刷.TabIndex = 3
        Me.btn印刷.Text = "印刷"
        '
        'btnCsv
        '
        Me.btnCsv.Location = New System.Drawing.Point(482, 8)
        Me.btnCsv.Name = "btnCsv"
        Me.btnCsv.Size = New System.Drawing.Size(150, 20)
        Me.btnCsv.TabIndex = 4
        Me.btnCsv.Text = "CSV"
        '
        'btnアサインPro記録データ_ダウンロード
        '
        Me.btnアサインPro記録データ_ダウンロード.Location = New System.Drawing.Point(640, 8)
        Me.btnアサインPro記録データ_ダウンロード.Name = "btnアサインPro記録データ_ダウンロード"
        Me.btnアサインPro記録データ_ダウンロード.Size = New System.Drawing.Size(150, 20)
        Me.btnアサインPro記録データ_ダウンロード.TabIndex = 5
        Me.btnアサインPro記録データ_ダウンロード.Text = "記録データ ダウンロード"
        '
        'lbl表示件数
        '
        Me.lbl表示件数.Location = New System.Drawing.Point(798, 8)
        Me.lbl表示件数.Name = "lbl表示件数"
        Me.lbl表示件数.Size = New System.Drawing.Size(150, 20)
        Me.lbl表示件数.TabIndex = 6
        Me.lbl表示件数.Text = ""
        '
        'LinkLbl記録日時
        '
        Me.LinkLbl記録日時.Location = New System.Drawing.Point(8, 34)
        Me.LinkLbl記録日時.Name = "LinkLbl記録日時"
        Me.LinkLbl記録日時.Size = New System.Drawing.Size(150, 20)
        Me.LinkLbl記録日時.TabIndex = 7
        Me.LinkLbl記録日時.Text = "記録日時"
        '
        'picソート
        '
        Me.picソート.Location = New System.Drawing.Point(8, 132)
        Me.picソート.Name = "picソート"
        Me.picソート.Size = New System.Drawing.Size(16, 16)
        Me.picソート.TabIndex = 8
        '
        'LinkLbl最初へ
        '
        Me.LinkLbl最初へ.Location = New System.Drawing.Point(166, 34)
        Me.LinkLbl最初へ.Name = "LinkLbl最初へ"
        Me.LinkLbl最初へ.Size = New System.Drawing.Size(150, 20)
        Me.LinkLbl最初へ.TabIndex = 9
        Me.LinkLbl最初へ.Text = "<<"
        '
        'LinkLbl前へ
        '
        Me.LinkLbl前へ.Location = New System.Drawing.Point(324, 34)
        Me.LinkLbl前へ.Name = "LinkLbl前へ"
        Me.LinkLbl前へ.Size = New System.Drawing.Size(150, 20)
        Me.LinkLbl前へ.TabIndex = 10
        Me.LinkLbl前へ.Text = "<"
        '
        'LinkLblページ遷移1
        '
        Me.LinkLblページ遷移1.Location = New System.Drawing.Point(482, 34)
        Me.LinkLblページ遷移1.Name = "LinkLblページ遷移1"
        Me.LinkLblページ遷移1.Size = New System.Drawing.Size(150, 20)
        Me.LinkLblページ遷移1.TabIndex = 11
        Me.LinkLblページ遷移1.Text = "1"
        '
        'LinkLblページ遷移2
        '
        Me.LinkLblページ遷移2.Location = New System.Drawing.Point(640, 34)
        Me.LinkLblページ遷移2.Name = "LinkLblページ遷移2"
        Me.LinkLblページ遷移2.Size = New System.Drawing.Size(150, 20)
        Me.LinkLblページ遷移2.TabIndex = 12
        Me.LinkLblページ遷移2.Text = "2"
        '
        'LinkLblページ遷移3
        '
        Me.LinkLblページ遷移3.Location = New System.Drawing.Point(798, 34)
        Me.LinkLblページ遷移3.Name = "LinkLblページ遷移3"
        Me.LinkLblページ遷移3.Size = New System.Drawing.Size(150, 20)
        Me.LinkLblページ遷移3.TabIndex = 13
        Me.LinkLblページ遷移3.Text = "3"
        '
        'LinkLblページ遷移4
        '
        Me.LinkLblページ遷移4.Location = New System.Drawing.Point(8, 60)
        Me.LinkLblページ遷移4.Name = "LinkLblページ遷移4"
        Me.LinkLblページ遷移4.Size = New System.Drawing.Size(150, 20)
        Me.LinkLblページ遷移4.TabIndex = 14
        Me.LinkLblページ遷移4.Text = "4"
        '
        'LinkLblページ遷移5
        '
        Me.LinkLblページ遷移5.Location = New System.Drawing.Point(166, 60)
        Me.LinkLblページ遷移5.Name = "LinkLblページ遷移5"
        Me.LinkLblページ遷移5.Size = New System.Drawing.Size(150, 20)
        Me.LinkLblページ遷移5.TabIndex = 15
        Me.LinkLblページ遷移5.Text = "5"
        '
        'LinkLbl次へ
        '
        Me.LinkLbl次へ.Location = New System.Drawing.Point(324, 60)
        Me.LinkLbl次へ.Name = "LinkLbl次へ"
        Me.LinkLbl次へ.Size = New System.Drawing.Size(150, 20)
        Me.LinkLbl次へ.TabIndex = 16
        Me.LinkLbl次へ.Text = ">"
        '
        'LinkLbl最後へ
        '
        Me.LinkLbl最後へ.Location = New System.Drawing.Point(482, 60)
        Me.LinkLbl最後へ.Name = "LinkLbl最後へ"
        Me.LinkLbl最後へ.Size = New System.Drawing.Size(150, 20)
        Me.LinkLbl最後へ.TabIndex = 17
        Me.LinkLbl最後へ.Text = ">>"
        '
        'Pnl登録ボタン
        '
        Me.Pnl登録ボタン.Controls.Add(Me.btn経過記録)
        Me.Pnl登録ボタン.Controls.Add(Me.btnバイタル)
        Me.Pnl登録ボタン.Controls.Add(Me.btn食事水分)
        Me.Pnl登録ボタン.Controls.Add(Me.btn排泄)
        Me.Pnl登録ボタン.Controls.Add(Me.btn入浴)
        Me.Pnl登録ボタン.Controls.Add(Me.btn外出外泊)
        Me.Pnl登録ボタン.Location = New System.Drawing.Point(8, 154)
        Me.Pnl登録ボタン.Name = "Pnl登録ボタン"
        Me.Pnl登録ボタン.Size = New System.Drawing.Size(940, 70)
        Me.Pnl登録ボタン.TabIndex = 18
        '
        'btn経過記録
        '
        Me.btn経過記録.Location = New System.Drawing.Point(8, 16)
        Me.btn経過記録.Name = "btn経過記録"
        Me.btn経過記録.Size = New System.Drawing.Size(150, 20)
        Me.btn経過記録.TabIndex = 19
        Me.btn経過記録.Text = "経過記録"
        '
        'btnバイタル
        '
        Me.btnバイタル.Location = New System.Drawing.Point(166, 16)
        Me.btnバイタル.Name = "btnバイタル"
        Me.btnバイタル.Size = New System.Drawing.Size(150, 20)
        Me.btnバイタル.TabIndex = 20
        Me.btnバイタル.Text = "バイタル"
        '
        'btn食事水分
        '
        Me.btn食事水分.Location = New System.Drawing.Point(324, 16)
        Me.btn食事水分.Name = "btn食事水分"
        Me.btn食事水分.Size = New System.Drawing.Size(150, 20)
        Me.btn食事水分.TabIndex = 21
        Me.btn食事水分.Text = "食事・水分"
        '
        'btn排泄
        '
        Me.btn排泄.Location = New System.Drawing.Point(482, 16)
        Me.btn排泄.Name = "btn排泄"
        Me.btn排泄.Size = New System.Drawing.Size(150, 20)
        Me.btn排泄.TabIndex = 22
        Me.btn排泄.Text = "排泄"
        '
        'btn入浴
        '
        Me.btn入浴.Location = New System.Drawing.Point(8, 42)
        Me.btn入浴.Name = "btn入浴"
        Me.btn入浴.Size = New System.Drawing.Size(150, 20)
        Me.btn入浴.TabIndex = 23
        Me.btn入浴.Text = "入浴"
        '
        'btn外出外泊
        '
        Me.btn外出外泊.Location = New System.Drawing.Point(166, 42)
        Me.btn外出外泊.Name = "btn外出外泊"
        Me.btn外出外泊.Size = New System.Drawing.Size(150, 20)
        Me.btn外出外泊.TabIndex = 24
        Me.btn外出外泊.Text = "外出・外泊"
        '
        'pnl表示部_外
        '
        Me.pnl表示部_外.Controls.Add(Me.pnl表示部_内)
        Me.pnl表示部_外.Location = New System.Drawing.Point(8, 230)
        Me.pnl表示部_外.Name = "pnl表示部_外"
        Me.pnl表示部_外.Size = New System.Drawing.Size(940, 420)
        Me.pnl表示部_外.TabIndex = 25
        Me.pnl表示部_外.AutoScroll = True
        '
        'pnl表示部_内
        '
        Me.pnl表示部_内.Location = New System.Drawing.Point(8, 16)
        Me.pnl表示部_内.Name = "pnl表示部_内"
        Me.pnl表示部_内.Size = New System.Drawing.Size(150, 20)
        Me.pnl表示部_内.TabIndex = 26
        Me.pnl表示部_内.AutoSize = True
        '
        'fケア記録
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(960, 664)
        Me.Controls.Add(Me.My利用者パネル1)
        Me.Controls.Add(Me.btn検索条件設定)
        Me.Controls.Add(Me.btnクリア)
        Me.Controls.Add(Me.btn印刷)
        Me.Controls.Add(Me.btnCsv)
        Me.Controls.Add(Me.btnアサインPro記録データ_ダウンロード)
        Me.Controls.Add(Me.lbl表示件数)
        Me.Controls.Add(Me.LinkLbl記録日時)
        Me.Controls.Add(Me.picソート)
        Me.Controls.Add(Me.LinkLbl最初へ)
        Me.Controls.Add(Me.LinkLbl前へ)
        Me.Controls.Add(Me.LinkLblページ遷移1)
        Me.Controls.Add(Me.LinkLblページ遷移2)
        Me.Controls.Add(Me.LinkLblページ遷移3)
        Me.Controls.Add(Me.LinkLblページ遷移4)
        Me.Controls.Add(Me.LinkLblページ遷移5)
        Me.Controls.Add(Me.LinkLbl次へ)
        Me.Controls.Add(Me.LinkLbl最後へ)
        Me.Controls.Add(Me.Pnl登録ボタン)
        Me.Controls.Add(Me.pnl表示部_外)
        Me.Name = "fケア記録"
        Me.Text = "ケア記録"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents My利用者パネル1 As FirstCareV5.My利用者パネル
    Friend WithEvents btn検索条件設定 As System.Windows.Forms.Button
    Friend WithEvents btnクリア As System.Windows.Forms.Button
    Friend WithEvents btn印刷 As System.Windows.Forms.Button
    Friend WithEvents btnCsv As System.Windows.Forms.Button
    Friend WithEvents btnアサインPro記録データ_ダウンロード As System.Windows.Forms.Button
    Friend WithEvents lbl表示件数 As System.Windows.Forms.Label
    Friend WithEvents LinkLbl記録日時 As System.Windows.Forms.LinkLabel
    Friend WithEvents picソート As System.Windows.Forms.PictureBox
    Friend WithEvents LinkLbl最初へ As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLbl前へ As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLblページ遷移1 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLblページ遷移2 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLblページ遷移3 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLblページ遷移4 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLblページ遷移5 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLbl次へ As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLbl最後へ As System.Windows.Forms.LinkLabel
    Friend WithEvents Pnl登録ボタン As System.Windows.Forms.Panel
    Friend WithEvents btn経過記録 As System.Windows.Forms.Button
    Friend WithEvents btnバイタル As System.Windows.Forms.Button
    Friend WithEvents btn食事水分 As System.Windows.Forms.Button
    Friend WithEvents btn排泄 As System.Windows.Forms.Button
    Friend WithEvents btn入浴 As System.Windows.Forms.Button
    Friend WithEvents btn外出外泊 As System.Windows.Forms.Button
    Friend WithEvents pnl表示部_外 As System.Windows.Forms.Panel
    Friend WithEvents pnl表示部_内 As System.Windows.Forms.Panel
End Class
