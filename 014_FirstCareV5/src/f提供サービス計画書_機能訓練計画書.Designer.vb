<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class f提供サービス計画書_機能訓練計画書
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.cmb計画作成日 = New System.Windows.Forms.ComboBox()
        Me.My利用者パネル1 = New FirstCareV5.My利用者パネル()
        Me.btn印刷 = New System.Windows.Forms.Button()
        Me.btn行追加 = New System.Windows.Forms.Button()
        Me.tlp個別メニューHeader = New System.Windows.Forms.TableLayoutPanel()
        Me.My提供サービス計画書ページ切り替え_通所介護1 = New FirstCareV5.My提供サービス計画書ページ切り替え_通所介護()
        Me.panelプログラム = New System.Windows.Forms.Panel()
        Me.tableLayoutプログラム = New System.Windows.Forms.TableLayoutPanel()
        Me.btn行削除 = New System.Windows.Forms.Button()
        Me.btn上移動 = New System.Windows.Forms.Button()
        Me.btn下移動 = New System.Windows.Forms.Button()
        Me.MyDate2 = New FirstCareV5.MyDate()
        Me.MyDate3 = New FirstCareV5.MyDate()
        Me.lbl登録件数 = New System.Windows.Forms.Label()
        Me.MyCombo職員情報_検索1 = New FirstCareV5.MyCombo職員情報_検索()
        Me.DateS計画変更日 = New FirstCareV5.MyDate()
        Me.gbその他の項目 = New System.Windows.Forms.GroupBox()
        Me.lbl_初回評価 = New System.Windows.Forms.Label()
        Me.txt_初回評価 = New System.Windows.Forms.TextBox()
        Me.lbl_特記事項 = New System.Windows.Forms.Label()
        Me.txt_特記事項 = New System.Windows.Forms.TextBox()
        Me.panelプログラム.SuspendLayout()
        Me.gbその他の項目.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmb計画作成日
        '
        Me.cmb計画作成日.Location = New System.Drawing.Point(12, 88)
        Me.cmb計画作成日.Name = "cmb計画作成日"
        Me.cmb計画作成日.Size = New System.Drawing.Size(220, 24)
        '
        'My利用者パネル1
        '
        Me.My利用者パネル1.Location = New System.Drawing.Point(18, 45)
        Me.My利用者パネル1.Name = "My利用者パネル1"
        Me.My利用者パネル1.Size = New System.Drawing.Size(900, 40)
        '
        'btn印刷
        '
        Me.btn印刷.Location = New System.Drawing.Point(12, 164)
        Me.btn印刷.Name = "btn印刷"
        Me.btn印刷.Size = New System.Drawing.Size(120, 28)
        Me.btn印刷.Text = "印刷"
        Me.btn印刷.UseVisualStyleBackColor = True
        Me.btn印刷.Tag = "印刷"
        '
        'btn行追加
        '
        Me.btn行追加.Location = New System.Drawing.Point(140, 164)
        Me.btn行追加.Name = "btn行追加"
        Me.btn行追加.Size = New System.Drawing.Size(120, 28)
        Me.btn行追加.Text = "行追加"
        Me.btn行追加.UseVisualStyleBackColor = True
        '
        'tlp個別メニューHeader
        '
        Me.tlp個別メニューHeader.Location = New System.Drawing.Point(10, 4)
        Me.tlp個別メニューHeader.Name = "tlp個別メニューHeader"
        Me.tlp個別メニューHeader.Size = New System.Drawing.Size(900, 200)
        '
        'My提供サービス計画書ページ切り替え_通所介護1
        '
        Me.My提供サービス計画書ページ切り替え_通所介護1.Location = New System.Drawing.Point(268, 164)
        Me.My提供サービス計画書ページ切り替え_通所介護1.Name = "My提供サービス計画書ページ切り替え_通所介護1"
        Me.My提供サービス計画書ページ切り替え_通所介護1.Size = New System.Drawing.Size(200, 24)
        '
        'panelプログラム
        '
        Me.panelプログラム.Controls.Add(Me.tlp個別メニューHeader)
        Me.panelプログラム.Controls.Add(Me.tableLayoutプログラム)
        Me.panelプログラム.Location = New System.Drawing.Point(12, 198)
        Me.panelプログラム.Name = "panelプログラム"
        Me.panelプログラム.Size = New System.Drawing.Size(960, 424)
        Me.panelプログラム.AutoScroll = True
        '
        'tableLayoutプログラム
        '
        Me.tableLayoutプログラム.Location = New System.Drawing.Point(10, 210)
        Me.tableLayoutプログラム.Name = "tableLayoutプログラム"
        Me.tableLayoutプログラム.Size = New System.Drawing.Size(900, 200)
        '
        'btn行削除
        '
        Me.btn行削除.Location = New System.Drawing.Point(12, 628)
        Me.btn行削除.Name = "btn行削除"
        Me.btn行削除.Size = New System.Drawing.Size(120, 28)
        Me.btn行削除.Text = "行削除"
        Me.btn行削除.UseVisualStyleBackColor = True
        '
        'btn上移動
        '
        Me.btn上移動.Location = New System.Drawing.Point(140, 628)
        Me.btn上移動.Name = "btn上移動"
        Me.btn上移動.Size = New System.Drawing.Size(120, 28)
        Me.btn上移動.Text = "上へ"
        Me.btn上移動.UseVisualStyleBackColor = True
        '
        'btn下移動
        '
        Me.btn下移動.Location = New System.Drawing.Point(268, 628)
        Me.btn下移動.Name = "btn下移動"
        Me.btn下移動.Size = New System.Drawing.Size(120, 28)
        Me.btn下移動.Text = "下へ"
        Me.btn下移動.UseVisualStyleBackColor = True
        '
        'MyDate2
        '
        Me.MyDate2.Location = New System.Drawing.Point(396, 628)
        Me.MyDate2.Name = "MyDate2"
        Me.MyDate2.Size = New System.Drawing.Size(150, 24)
        Me.MyDate2.Tag = "開始日,datetime"
        '
        'MyDate3
        '
        Me.MyDate3.Location = New System.Drawing.Point(554, 628)
        Me.MyDate3.Name = "MyDate3"
        Me.MyDate3.Size = New System.Drawing.Size(150, 24)
        Me.MyDate3.Tag = "終了日,datetime"
        '
        'lbl登録件数
        '
        Me.lbl登録件数.Location = New System.Drawing.Point(712, 628)
        Me.lbl登録件数.Name = "lbl登録件数"
        Me.lbl登録件数.Size = New System.Drawing.Size(160, 20)
        Me.lbl登録件数.Text = "登録件数"
        '
        'MyCombo職員情報_検索1
        '
        Me.MyCombo職員情報_検索1.Location = New System.Drawing.Point(12, 662)
        Me.MyCombo職員情報_検索1.Name = "MyCombo職員情報_検索1"
        Me.MyCombo職員情報_検索1.Size = New System.Drawing.Size(200, 24)
        Me.MyCombo職員情報_検索1.Tag = "作成者,varchar,50"
        Me.MyCombo職員情報_検索1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'DateS計画変更日
        '
        Me.DateS計画変更日.Location = New System.Drawing.Point(220, 662)
        Me.DateS計画変更日.Name = "DateS計画変更日"
        Me.DateS計画変更日.Size = New System.Drawing.Size(150, 24)
        Me.DateS計画変更日.Tag = "作成日,datetime"
        '
        'gbその他の項目
        '
        Me.gbその他の項目.Controls.Add(Me.lbl_初回評価)
        Me.gbその他の項目.Controls.Add(Me.txt_初回評価)
        Me.gbその他の項目.Controls.Add(Me.lbl_特記事項)
        Me.gbその他の項目.Controls.Add(Me.txt_特記事項)
        Me.gbその他の項目.Location = New System.Drawing.Point(12, 692)
        Me.gbその他の項目.Name = "gbその他の項目"
        Me.gbその他の項目.Size = New System.Drawing.Size(960, 58)
        Me.gbその他の項目.Text = "その他の項目"
        '
        'lbl_初回評価
        '
        Me.lbl_初回評価.Location = New System.Drawing.Point(10, 20)
        Me.lbl_初回評価.Name = "lbl_初回評価"
        Me.lbl_初回評価.Size = New System.Drawing.Size(160, 20)
        Me.lbl_初回評価.Text = "初回評価"
        '
        'txt_初回評価
        '
        Me.txt_初回評価.Location = New System.Drawing.Point(178, 20)
        Me.txt_初回評価.Name = "txt_初回評価"
        Me.txt_初回評価.Size = New System.Drawing.Size(260, 24)
        Me.txt_初回評価.Tag = "初回評価,varchar"
        '
        'lbl_特記事項
        '
        Me.lbl_特記事項.Location = New System.Drawing.Point(446, 20)
        Me.lbl_特記事項.Name = "lbl_特記事項"
        Me.lbl_特記事項.Size = New System.Drawing.Size(160, 20)
        Me.lbl_特記事項.Text = "特記事項"
        '
        'txt_特記事項
        '
        Me.txt_特記事項.Location = New System.Drawing.Point(614, 20)
        Me.txt_特記事項.Name = "txt_特記事項"
        Me.txt_特記事項.Size = New System.Drawing.Size(260, 24)
        Me.txt_特記事項.Tag = "特記事項,varchar"
        '
        'f提供サービス計画書_機能訓練計画書
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1000, 700)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Controls.Add(Me.cmb計画作成日)
        Me.Controls.Add(Me.My利用者パネル1)
        Me.Controls.Add(Me.btn印刷)
        Me.Controls.Add(Me.btn行追加)
        Me.Controls.Add(Me.My提供サービス計画書ページ切り替え_通所介護1)
        Me.Controls.Add(Me.panelプログラム)
        Me.Controls.Add(Me.btn行削除)
        Me.Controls.Add(Me.btn上移動)
        Me.Controls.Add(Me.btn下移動)
        Me.Controls.Add(Me.MyDate2)
        Me.Controls.Add(Me.MyDate3)
        Me.Controls.Add(Me.lbl登録件数)
        Me.Controls.Add(Me.MyCombo職員情報_検索1)
        Me.Controls.Add(Me.DateS計画変更日)
        Me.Controls.Add(Me.gbその他の項目)
        Me.Name = "f提供サービス計画書_機能訓練計画書"
        Me.Text = "機能訓練計画書"
        Me.gbその他の項目.ResumeLayout(False)
        Me.panelプログラム.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents cmb計画作成日 As System.Windows.Forms.ComboBox
    Friend WithEvents My利用者パネル1 As FirstCareV5.My利用者パネル
    Friend WithEvents btn印刷 As System.Windows.Forms.Button
    Friend WithEvents btn行追加 As System.Windows.Forms.Button
    Friend WithEvents tlp個別メニューHeader As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents My提供サービス計画書ページ切り替え_通所介護1 As FirstCareV5.My提供サービス計画書ページ切り替え_通所介護
    Friend WithEvents panelプログラム As System.Windows.Forms.Panel
    Friend WithEvents tableLayoutプログラム As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btn行削除 As System.Windows.Forms.Button
    Friend WithEvents btn上移動 As System.Windows.Forms.Button
    Friend WithEvents btn下移動 As System.Windows.Forms.Button
    Friend WithEvents MyDate2 As FirstCareV5.MyDate
    Friend WithEvents MyDate3 As FirstCareV5.MyDate
    Friend WithEvents lbl登録件数 As System.Windows.Forms.Label
    Friend WithEvents MyCombo職員情報_検索1 As FirstCareV5.MyCombo職員情報_検索
    Friend WithEvents DateS計画変更日 As FirstCareV5.MyDate
    Friend WithEvents gbその他の項目 As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_初回評価 As System.Windows.Forms.Label
    Friend WithEvents txt_初回評価 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_特記事項 As System.Windows.Forms.Label
    Friend WithEvents txt_特記事項 As System.Windows.Forms.TextBox
End Class
