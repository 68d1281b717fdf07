' The plainest form of f吹き出し_New部屋予約: the controls cV4_吹き出し_New予約_部屋.vb reaches, written from its uses there.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class f吹き出し_New部屋予約
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.My部屋吹き出し_居住サービス一覧リスト1 = New FirstCareV5.My部屋吹き出し_居住サービス一覧リスト()
        Me.My部屋吹き出し_居住サービス一覧リスト_201910 = New FirstCareV5.My部屋吹き出し_居住サービス一覧リスト_201910()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btn削除 = New System.Windows.Forms.Button()
        Me.btn退所日の設定 = New System.Windows.Forms.Button()
        Me.chk予約確定 = New System.Windows.Forms.CheckBox()
        Me.chk令和元年9月以前を表示_居住 = New System.Windows.Forms.CheckBox()
        Me.chk氏名を直接入力 = New System.Windows.Forms.CheckBox()
        Me.cmb性別 = New System.Windows.Forms.ComboBox()
        Me.dateカレンダー_終了日 = New FirstCareV5.MyCalendar()
        Me.dateカレンダー_開始日 = New FirstCareV5.MyCalendar()
        Me.lblDuration = New System.Windows.Forms.Label()
        Me.lblサービス種類タイトル = New System.Windows.Forms.Label()
        Me.lbl期間_終了日 = New FirstCareV5.My3Dパネル()
        Me.lbl期間_開始日 = New FirstCareV5.My3Dパネル()
        Me.lbl金額表示_居住 = New System.Windows.Forms.Label()
        Me.picタイトル = New System.Windows.Forms.PictureBox()
        Me.txt予約者氏名 = New System.Windows.Forms.TextBox()
        Me.txt保険者番号 = New System.Windows.Forms.TextBox()
        Me.txt被保険者番号 = New System.Windows.Forms.TextBox()
        Me.zBase保険者情報 = New System.Windows.Forms.Panel()
        Me.base背景 = New System.Windows.Forms.PictureBox()
        CType(Me.picタイトル, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.base背景, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox4
        '
        Me.GroupBox4.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(200, 40)
        Me.GroupBox4.Text = "GroupBox4"
        '
        'My部屋吹き出し_居住サービス一覧リスト1
        '
        Me.My部屋吹き出し_居住サービス一覧リスト1.Location = New System.Drawing.Point(216, 8)
        Me.My部屋吹き出し_居住サービス一覧リスト1.Name = "My部屋吹き出し_居住サービス一覧リスト1"
        Me.My部屋吹き出し_居住サービス一覧リスト1.Size = New System.Drawing.Size(300, 120)
        '
        'My部屋吹き出し_居住サービス一覧リスト_201910
        '
        Me.My部屋吹き出し_居住サービス一覧リスト_201910.Location = New System.Drawing.Point(524, 8)
        Me.My部屋吹き出し_居住サービス一覧リスト_201910.Name = "My部屋吹き出し_居住サービス一覧リスト_201910"
        Me.My部屋吹き出し_居住サービス一覧リスト_201910.Size = New System.Drawing.Size(300, 120)
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(832, 8)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(150, 28)
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(8, 134)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(150, 28)
        Me.btnOK.Text = "OK"
        '
        'btn削除
        '
        Me.btn削除.Location = New System.Drawing.Point(166, 134)
        Me.btn削除.Name = "btn削除"
        Me.btn削除.Size = New System.Drawing.Size(150, 28)
        Me.btn削除.Text = "削除"
        '
        'btn退所日の設定
        '
        Me.btn退所日の設定.Location = New System.Drawing.Point(324, 134)
        Me.btn退所日の設定.Name = "btn退所日の設定"
        Me.btn退所日の設定.Size = New System.Drawing.Size(150, 28)
        Me.btn退所日の設定.Text = "退所日の設定"
        '
        'chk予約確定
        '
        Me.chk予約確定.Location = New System.Drawing.Point(482, 134)
        Me.chk予約確定.Name = "chk予約確定"
        Me.chk予約確定.Size = New System.Drawing.Size(200, 22)
        Me.chk予約確定.Text = "予約確定"
        '
        'chk令和元年9月以前を表示_居住
        '
        Me.chk令和元年9月以前を表示_居住.Location = New System.Drawing.Point(690, 134)
        Me.chk令和元年9月以前を表示_居住.Name = "chk令和元年9月以前を表示_居住"
        Me.chk令和元年9月以前を表示_居住.Size = New System.Drawing.Size(200, 22)
        Me.chk令和元年9月以前を表示_居住.Text = "令和元年9月以前を表示_居住"
        '
        'chk氏名を直接入力
        '
        Me.chk氏名を直接入力.Location = New System.Drawing.Point(8, 168)
        Me.chk氏名を直接入力.Name = "chk氏名を直接入力"
        Me.chk氏名を直接入力.Size = New System.Drawing.Size(200, 22)
        Me.chk氏名を直接入力.Text = "氏名を直接入力"
        '
        'cmb性別
        '
        Me.cmb性別.Location = New System.Drawing.Point(216, 168)
        Me.cmb性別.Name = "cmb性別"
        Me.cmb性別.Size = New System.Drawing.Size(150, 22)
        '
        'dateカレンダー_終了日
        '
        Me.dateカレンダー_終了日.Location = New System.Drawing.Point(374, 168)
        Me.dateカレンダー_終了日.Name = "dateカレンダー_終了日"
        Me.dateカレンダー_終了日.Size = New System.Drawing.Size(230, 180)
        '
        'dateカレンダー_開始日
        '
        Me.dateカレンダー_開始日.Location = New System.Drawing.Point(612, 168)
        Me.dateカレンダー_開始日.Name = "dateカレンダー_開始日"
        Me.dateカレンダー_開始日.Size = New System.Drawing.Size(230, 180)
        '
        'lblDuration
        '
        Me.lblDuration.Location = New System.Drawing.Point(850, 168)
        Me.lblDuration.Name = "lblDuration"
        Me.lblDuration.Size = New System.Drawing.Size(150, 20)
        Me.lblDuration.Text = "Duration"
        '
        'lblサービス種類タイトル
        '
        Me.lblサービス種類タイトル.Location = New System.Drawing.Point(8, 354)
        Me.lblサービス種類タイトル.Name = "lblサービス種類タイトル"
        Me.lblサービス種類タイトル.Size = New System.Drawing.Size(150, 20)
        Me.lblサービス種類タイトル.Text = "サービス種類タイトル"
        '
        'lbl期間_終了日
        '
        Me.lbl期間_終了日.Location = New System.Drawing.Point(166, 354)
        Me.lbl期間_終了日.Name = "lbl期間_終了日"
        Me.lbl期間_終了日.Size = New System.Drawing.Size(150, 20)
        '
        'lbl期間_開始日
        '
        Me.lbl期間_開始日.Location = New System.Drawing.Point(324, 354)
        Me.lbl期間_開始日.Name = "lbl期間_開始日"
        Me.lbl期間_開始日.Size = New System.Drawing.Size(150, 20)
        '
        'lbl金額表示_居住
        '
        Me.lbl金額表示_居住.Location = New System.Drawing.Point(482, 354)
        Me.lbl金額表示_居住.Name = "lbl金額表示_居住"
        Me.lbl金額表示_居住.Size = New System.Drawing.Size(150, 20)
        Me.lbl金額表示_居住.Text = "金額表示_居住"
        '
        'picタイトル
        '
        Me.picタイトル.Location = New System.Drawing.Point(640, 354)
        Me.picタイトル.Name = "picタイトル"
        Me.picタイトル.Size = New System.Drawing.Size(100, 60)
        Me.picタイトル.BackColor = System.Drawing.Color.FromArgb(172, 190, 204)
        Me.picタイトル.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'txt予約者氏名
        '
        Me.txt予約者氏名.Location = New System.Drawing.Point(748, 354)
        Me.txt予約者氏名.Name = "txt予約者氏名"
        Me.txt予約者氏名.Size = New System.Drawing.Size(150, 22)
        '
        'txt保険者番号
        '
        Me.txt保険者番号.Location = New System.Drawing.Point(8, 420)
        Me.txt保険者番号.Name = "txt保険者番号"
        Me.txt保険者番号.Size = New System.Drawing.Size(150, 22)
        '
        'txt被保険者番号
        '
        Me.txt被保険者番号.Location = New System.Drawing.Point(166, 420)
        Me.txt被保険者番号.Name = "txt被保険者番号"
        Me.txt被保険者番号.Size = New System.Drawing.Size(150, 22)
        '
        'zBase保険者情報
        '
        Me.zBase保険者情報.Location = New System.Drawing.Point(324, 420)
        Me.zBase保険者情報.Name = "zBase保険者情報"
        Me.zBase保険者情報.Size = New System.Drawing.Size(200, 40)
        '
        'base背景
        '
        Me.base背景.Dock = System.Windows.Forms.DockStyle.Fill
        Me.base背景.Name = "base背景"
        '
        'f吹き出し_New部屋予約
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1000, 468)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.My部屋吹き出し_居住サービス一覧リスト1)
        Me.Controls.Add(Me.My部屋吹き出し_居住サービス一覧リスト_201910)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btn削除)
        Me.Controls.Add(Me.btn退所日の設定)
        Me.Controls.Add(Me.chk予約確定)
        Me.Controls.Add(Me.chk令和元年9月以前を表示_居住)
        Me.Controls.Add(Me.chk氏名を直接入力)
        Me.Controls.Add(Me.cmb性別)
        Me.Controls.Add(Me.dateカレンダー_終了日)
        Me.Controls.Add(Me.dateカレンダー_開始日)
        Me.Controls.Add(Me.lblDuration)
        Me.Controls.Add(Me.lblサービス種類タイトル)
        Me.Controls.Add(Me.lbl期間_終了日)
        Me.Controls.Add(Me.lbl期間_開始日)
        Me.Controls.Add(Me.lbl金額表示_居住)
        Me.Controls.Add(Me.picタイトル)
        Me.Controls.Add(Me.txt予約者氏名)
        Me.Controls.Add(Me.txt保険者番号)
        Me.Controls.Add(Me.txt被保険者番号)
        Me.Controls.Add(Me.zBase保険者情報)
        Me.Controls.Add(Me.base背景)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "f吹き出し_New部屋予約"
        Me.Text = "f吹き出し_New部屋予約"
        CType(Me.picタイトル, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.base背景, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents My部屋吹き出し_居住サービス一覧リスト1 As FirstCareV5.My部屋吹き出し_居住サービス一覧リスト
    Friend WithEvents My部屋吹き出し_居住サービス一覧リスト_201910 As FirstCareV5.My部屋吹き出し_居住サービス一覧リスト_201910
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btn削除 As System.Windows.Forms.Button
    Friend WithEvents btn退所日の設定 As System.Windows.Forms.Button
    Friend WithEvents chk予約確定 As System.Windows.Forms.CheckBox
    Friend WithEvents chk令和元年9月以前を表示_居住 As System.Windows.Forms.CheckBox
    Friend WithEvents chk氏名を直接入力 As System.Windows.Forms.CheckBox
    Friend WithEvents cmb性別 As System.Windows.Forms.ComboBox
    Friend WithEvents dateカレンダー_終了日 As FirstCareV5.MyCalendar
    Friend WithEvents dateカレンダー_開始日 As FirstCareV5.MyCalendar
    Friend WithEvents lblDuration As System.Windows.Forms.Label
    Friend WithEvents lblサービス種類タイトル As System.Windows.Forms.Label
    Friend WithEvents lbl期間_終了日 As FirstCareV5.My3Dパネル
    Friend WithEvents lbl期間_開始日 As FirstCareV5.My3Dパネル
    Friend WithEvents lbl金額表示_居住 As System.Windows.Forms.Label
    Friend WithEvents picタイトル As System.Windows.Forms.PictureBox
    Friend WithEvents txt予約者氏名 As System.Windows.Forms.TextBox
    Friend WithEvents txt保険者番号 As System.Windows.Forms.TextBox
    Friend WithEvents txt被保険者番号 As System.Windows.Forms.TextBox
    Friend WithEvents zBase保険者情報 As System.Windows.Forms.Panel
    Friend WithEvents base背景 As System.Windows.Forms.PictureBox
End Class
