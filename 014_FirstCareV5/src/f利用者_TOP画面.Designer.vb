<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class f利用者_TOP画面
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
        Me.btn表示内容_機能説明 = New FirstCareV5.MyButton()
        Me.btn表示内容_統計情報 = New FirstCareV5.MyButton()
        Me.zBase機能説明 = New System.Windows.Forms.Panel()
        Me.zBase統計情報 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.My円グラフ_世帯類型 = New FirstCareV5.My円グラフ()
        Me.My円グラフ_申請区分 = New FirstCareV5.My円グラフ()
        Me.My円グラフ_要介護度 = New FirstCareV5.My円グラフ()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lbl不明 = New System.Windows.Forms.Label()
        Me.lbl事業合計 = New System.Windows.Forms.Label()
        Me.lbl人数その他 = New System.Windows.Forms.Label()
        Me.lbl人数その他家族と同居など = New System.Windows.Forms.Label()
        Me.lbl人数ひとり暮らし = New System.Windows.Forms.Label()
        Me.lbl人数変更申請中 = New System.Windows.Forms.Label()
        Me.lbl人数夫婦のみ世帯 = New System.Windows.Forms.Label()
        Me.lbl人数新規申請中 = New System.Windows.Forms.Label()
        Me.lbl人数更新申請中 = New System.Windows.Forms.Label()
        Me.lbl人数未設定 = New System.Windows.Forms.Label()
        Me.lbl人数認定済み = New System.Windows.Forms.Label()
        Me.lbl人数認定済み_期限 = New System.Windows.Forms.Label()
        Me.lbl割合その他 = New System.Windows.Forms.Label()
        Me.lbl割合その他家族と同居など = New System.Windows.Forms.Label()
        Me.lbl割合ひとり暮らし = New System.Windows.Forms.Label()
        Me.lbl割合不明 = New System.Windows.Forms.Label()
        Me.lbl割合事業対象者 = New System.Windows.Forms.Label()
        Me.lbl割合変更申請中 = New System.Windows.Forms.Label()
        Me.lbl割合夫婦のみ世帯 = New System.Windows.Forms.Label()
        Me.lbl割合新規申請中 = New System.Windows.Forms.Label()
        Me.lbl割合更新申請中 = New System.Windows.Forms.Label()
        Me.lbl割合未設定 = New System.Windows.Forms.Label()
        Me.lbl割合要介護1 = New System.Windows.Forms.Label()
        Me.lbl割合要介護2 = New System.Windows.Forms.Label()
        Me.lbl割合要介護3 = New System.Windows.Forms.Label()
        Me.lbl割合要介護4 = New System.Windows.Forms.Label()
        Me.lbl割合要介護5 = New System.Windows.Forms.Label()
        Me.lbl割合要支援1 = New System.Windows.Forms.Label()
        Me.lbl割合要支援2 = New System.Windows.Forms.Label()
        Me.lbl割合認定済み = New System.Windows.Forms.Label()
        Me.lbl割合認定済み_期限 = New System.Windows.Forms.Label()
        Me.lbl女性_不明 = New System.Windows.Forms.Label()
        Me.lbl女性_事業対象者 = New System.Windows.Forms.Label()
        Me.lbl女性_要介護1 = New System.Windows.Forms.Label()
        Me.lbl女性_要介護2 = New System.Windows.Forms.Label()
        Me.lbl女性_要介護3 = New System.Windows.Forms.Label()
        Me.lbl女性_要介護4 = New System.Windows.Forms.Label()
        Me.lbl女性_要介護5 = New System.Windows.Forms.Label()
        Me.lbl女性_要支援1 = New System.Windows.Forms.Label()
        Me.lbl女性_要支援2 = New System.Windows.Forms.Label()
        Me.lbl平均年齢_合計 = New System.Windows.Forms.Label()
        Me.lbl平均年齢_女性 = New System.Windows.Forms.Label()
        Me.lbl平均年齢_男性 = New System.Windows.Forms.Label()
        Me.lbl男女_不明 = New System.Windows.Forms.Label()
        Me.lbl男女_事業対象者 = New System.Windows.Forms.Label()
        Me.lbl男女_要介護1 = New System.Windows.Forms.Label()
        Me.lbl男女_要介護2 = New System.Windows.Forms.Label()
        Me.lbl男女_要介護3 = New System.Windows.Forms.Label()
        Me.lbl男女_要介護4 = New System.Windows.Forms.Label()
        Me.lbl男女_要介護5 = New System.Windows.Forms.Label()
        Me.lbl男女_要支援1 = New System.Windows.Forms.Label()
        Me.lbl男女_要支援2 = New System.Windows.Forms.Label()
        Me.lbl男性_不明 = New System.Windows.Forms.Label()
        Me.lbl男性_事業対象者 = New System.Windows.Forms.Label()
        Me.lbl男性_要介護1 = New System.Windows.Forms.Label()
        Me.lbl男性_要介護2 = New System.Windows.Forms.Label()
        Me.lbl男性_要介護3 = New System.Windows.Forms.Label()
        Me.lbl男性_要介護4 = New System.Windows.Forms.Label()
        Me.lbl男性_要介護5 = New System.Windows.Forms.Label()
        Me.lbl男性_要支援1 = New System.Windows.Forms.Label()
        Me.lbl男性_要支援2 = New System.Windows.Forms.Label()
        Me.lbl総合計 = New System.Windows.Forms.Label()
        Me.lbl要介護合計 = New System.Windows.Forms.Label()
        Me.lbl要支援合計 = New System.Windows.Forms.Label()
        Me.panel色その他 = New System.Windows.Forms.Panel()
        Me.panel色その他家族と同居など = New System.Windows.Forms.Panel()
        Me.panel色ひとり暮らし = New System.Windows.Forms.Panel()
        Me.panel色不明 = New System.Windows.Forms.Panel()
        Me.panel色事業対象者 = New System.Windows.Forms.Panel()
        Me.panel色変更申請中 = New System.Windows.Forms.Panel()
        Me.panel色夫婦のみ世帯 = New System.Windows.Forms.Panel()
        Me.panel色新規申請中 = New System.Windows.Forms.Panel()
        Me.panel色更新申請中 = New System.Windows.Forms.Panel()
        Me.panel色未設定 = New System.Windows.Forms.Panel()
        Me.panel色要介護1 = New System.Windows.Forms.Panel()
        Me.panel色要介護2 = New System.Windows.Forms.Panel()
        Me.panel色要介護3 = New System.Windows.Forms.Panel()
        Me.panel色要介護4 = New System.Windows.Forms.Panel()
        Me.panel色要介護5 = New System.Windows.Forms.Panel()
        Me.panel色要支援1 = New System.Windows.Forms.Panel()
        Me.panel色要支援2 = New System.Windows.Forms.Panel()
        Me.panel色認定済み = New System.Windows.Forms.Panel()
        Me.panel色認定済み_期限 = New System.Windows.Forms.Panel()
        Me.pic背景_機能説明 = New System.Windows.Forms.PictureBox()
        Me.zBase機能説明.SuspendLayout()
        Me.zBase統計情報.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic背景_機能説明, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btn表示内容_機能説明
        '
        Me.btn表示内容_機能説明.Location = New System.Drawing.Point(8, 46)
        Me.btn表示内容_機能説明.Name = "btn表示内容_機能説明"
        Me.btn表示内容_機能説明.Size = New System.Drawing.Size(150, 28)
        Me.btn表示内容_機能説明.Text = "表示内容_機能説明"
        Me.btn表示内容_機能説明._My文字列 = "機能説明"
        '
        'btn表示内容_統計情報
        '
        Me.btn表示内容_統計情報.Location = New System.Drawing.Point(166, 46)
        Me.btn表示内容_統計情報.Name = "btn表示内容_統計情報"
        Me.btn表示内容_統計情報.Size = New System.Drawing.Size(150, 28)
        Me.btn表示内容_統計情報.Text = "表示内容_統計情報"
        Me.btn表示内容_統計情報._My文字列 = "統計情報"
        '
        'zBase機能説明
        '
        Me.zBase機能説明.Controls.Add(Me.PictureBox1)
        Me.zBase機能説明.Controls.Add(Me.pic背景_機能説明)
        Me.zBase機能説明.Location = New System.Drawing.Point(324, 8)
        Me.zBase機能説明.Name = "zBase機能説明"
        Me.zBase機能説明.Size = New System.Drawing.Size(60, 28)
        '
        'zBase統計情報
        '
        Me.zBase統計情報.Controls.Add(Me.Label1)
        Me.zBase統計情報.Controls.Add(Me.My円グラフ_世帯類型)
        Me.zBase統計情報.Controls.Add(Me.My円グラフ_申請区分)
        Me.zBase統計情報.Controls.Add(Me.My円グラフ_要介護度)
        Me.zBase統計情報.Controls.Add(Me.lbl不明)
        Me.zBase統計情報.Controls.Add(Me.lbl事業合計)
        Me.zBase統計情報.Controls.Add(Me.lbl人数その他)
        Me.zBase統計情報.Controls.Add(Me.lbl人数その他家族と同居など)
        Me.zBase統計情報.Controls.Add(Me.lbl人数ひとり暮らし)
        Me.zBase統計情報.Controls.Add(Me.lbl人数変更申請中)
        Me.zBase統計情報.Controls.Add(Me.lbl人数夫婦のみ世帯)
        Me.zBase統計情報.Controls.Add(Me.lbl人数新規申請中)
        Me.zBase統計情報.Controls.Add(Me.lbl人数更新申請中)
        Me.zBase統計情報.Controls.Add(Me.lbl人数未設定)
        Me.zBase統計情報.Controls.Add(Me.lbl人数認定済み)
        Me.zBase統計情報.Controls.Add(Me.lbl人数認定済み_期限)
        Me.zBase統計情報.Controls.Add(Me.lbl割合その他)
        Me.zBase統計情報.Controls.Add(Me.lbl割合その他家族と同居など)
        Me.zBase統計情報.Controls.Add(Me.lbl割合ひとり暮らし)
        Me.zBase統計情報.Controls.Add(Me.lbl割合不明)
        Me.zBase統計情報.Controls.Add(Me.lbl割合事業対象者)
        Me.zBase統計情報.Controls.Add(Me.lbl割合変更申請中)
        Me.zBase統計情報.Controls.Add(Me.lbl割合夫婦のみ世帯)
        Me.zBase統計情報.Controls.Add(Me.lbl割合新規申請中)
        Me.zBase統計情報.Controls.Add(Me.lbl割合更新申請中)
        Me.zBase統計情報.Controls.Add(Me.lbl割合未設定)
        Me.zBase統計情報.Controls.Add(Me.lbl割合要介護1)
        Me.zBase統計情報.Controls.Add(Me.lbl割合要介護2)
        Me.zBase統計情報.Controls.Add(Me.lbl割合要介護3)
        Me.zBase統計情報.Controls.Add(Me.lbl割合要介護4)
        Me.zBase統計情報.Controls.Add(Me.lbl割合要介護5)
        Me.zBase統計情報.Controls.Add(Me.lbl割合要支援1)
        Me.zBase統計情報.Controls.Add(Me.lbl割合要支援2)
        Me.zBase統計情報.Controls.Add(Me.lbl割合認定済み)
        Me.zBase統計情報.Controls.Add(Me.lbl割合認定済み_期限)
        Me.zBase統計情報.Controls.Add(Me.lbl女性_不明)
        Me.zBase統計情報.Controls.Add(Me.lbl女性_事業対象者)
        Me.zBase統計情報.Controls.Add(Me.lbl女性_要介護1)
        Me.zBase統計情報.Controls.Add(Me.lbl女性_要介護2)
        Me.zBase統計情報.Controls.Add(Me.lbl女性_要介護3)
        Me.zBase統計情報.Controls.Add(Me.lbl女性_要介護4)
        Me.zBase統計情報.Controls.Add(Me.lbl女性_要介護5)
        Me.zBase統計情報.Controls.Add(Me.lbl女性_要支援1)
        Me.zBase統計情報.Controls.Add(Me.lbl女性_要支援2)
        Me.zBase統計情報.Controls.Add(Me.lbl平均年齢_合計)
        Me.zBase統計情報.Controls.Add(Me.lbl平均年齢_女性)
        Me.zBase統計情報.Controls.Add(Me.lbl平均年齢_男性)
        Me.zBase統計情報.Controls.Add(Me.lbl男女_不明)
        Me.zBase統計情報.Controls.Add(Me.lbl男女_事業対象者)
        Me.zBase統計情報.Controls.Add(Me.lbl男女_要介護1)
        Me.zBase統計情報.Controls.Add(Me.lbl男女_要介護2)
        Me.zBase統計情報.Controls.Add(Me.lbl男女_要介護3)
        Me.zBase統計情報.Controls.Add(Me.lbl男女_要介護4)
        Me.zBase統計情報.Controls.Add(Me.lbl男女_要介護5)
        Me.zBase統計情報.Controls.Add(Me.lbl男女_要支援1)
        Me.zBase統計情報.Controls.Add(Me.lbl男女_要支援2)
        Me.zBase統計情報.Controls.Add(Me.lbl男性_不明)
        Me.zBase統計情報.Controls.Add(Me.lbl男性_事業対象者)
        Me.zBase統計情報.Controls.Add(Me.lbl男性_要介護1)
        Me.zBase統計情報.Controls.Add(Me.lbl男性_要介護2)
        Me.zBase統計情報.Controls.Add(Me.lbl男性_要介護3)
        Me.zBase統計情報.Controls.Add(Me.lbl男性_要介護4)
        Me.zBase統計情報.Controls.Add(Me.lbl男性_要介護5)
        Me.zBase統計情報.Controls.Add(Me.lbl男性_要支援1)
        Me.zBase統計情報.Controls.Add(Me.lbl男性_要支援2)
        Me.zBase統計情報.Controls.Add(Me.lbl総合計)
        Me.zBase統計情報.Controls.Add(Me.lbl要介護合計)
        Me.zBase統計情報.Controls.Add(Me.lbl要支援合計)
        Me.zBase統計情報.Controls.Add(Me.panel色その他)
        Me.zBase統計情報.Controls.Add(Me.panel色その他家族と同居など)
        Me.zBase統計情報.Controls.Add(Me.panel色ひとり暮らし)
        Me.zBase統計情報.Controls.Add(Me.panel色不明)
        Me.zBase統計情報.Controls.Add(Me.panel色事業対象者)
        Me.zBase統計情報.Controls.Add(Me.panel色変更申請中)
        Me.zBase統計情報.Controls.Add(Me.panel色夫婦のみ世帯)
        Me.zBase統計情報.Controls.Add(Me.panel色新規申請中)
        Me.zBase統計情報.Controls.Add(Me.panel色更新申請中)
        Me.zBase統計情報.Controls.Add(Me.panel色未設定)
        Me.zBase統計情報.Controls.Add(Me.panel色要介護1)
        Me.zBase統計情報.Controls.Add(Me.panel色要介護2)
        Me.zBase統計情報.Controls.Add(Me.panel色要介護3)
        Me.zBase統計情報.Controls.Add(Me.panel色要介護4)
        Me.zBase統計情報.Controls.Add(Me.panel色要介護5)
        Me.zBase統計情報.Controls.Add(Me.panel色要支援1)
        Me.zBase統計情報.Controls.Add(Me.panel色要支援2)
        Me.zBase統計情報.Controls.Add(Me.panel色認定済み)
        Me.zBase統計情報.Controls.Add(Me.panel色認定済み_期限)
        Me.zBase統計情報.Location = New System.Drawing.Point(392, 8)
        Me.zBase統計情報.Name = "zBase統計情報"
        Me.zBase統計情報.Size = New System.Drawing.Size(620, 1032)
        Me.zBase統計情報.AutoScroll = True
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(150, 20)
        Me.Label1.Text = "Label1"
        '
        'My円グラフ_世帯類型
        '
        Me.My円グラフ_世帯類型.Location = New System.Drawing.Point(166, 20)
        Me.My円グラフ_世帯類型.Name = "My円グラフ_世帯類型"
        Me.My円グラフ_世帯類型.Size = New System.Drawing.Size(200, 200)
        '
        'My円グラフ_申請区分
        '
        Me.My円グラフ_申請区分.Location = New System.Drawing.Point(374, 20)
        Me.My円グラフ_申請区分.Name = "My円グラフ_申請区分"
        Me.My円グラフ_申請区分.Size = New System.Drawing.Size(200, 200)
        '
        'My円グラフ_要介護度
        '
        Me.My円グラフ_要介護度.Location = New System.Drawing.Point(8, 226)
        Me.My円グラフ_要介護度.Name = "My円グラフ_要介護度"
        Me.My円グラフ_要介護度.Size = New System.Drawing.Size(200, 200)
        '
        'PictureBox1
        '
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'lbl不明
        '
        Me.lbl不明.Location = New System.Drawing.Point(216, 226)
        Me.lbl不明.Name = "lbl不明"
        Me.lbl不明.Size = New System.Drawing.Size(150, 20)
        Me.lbl不明.Text = "不明"
        '
        'lbl事業合計
        '
        Me.lbl事業合計.Location = New System.Drawing.Point(374, 226)
        Me.lbl事業合計.Name = "lbl事業合計"
        Me.lbl事業合計.Size = New System.Drawing.Size(150, 20)
        Me.lbl事業合計.Text = "事業合計"
        '
        'lbl人数その他
        '
        Me.lbl人数その他.Location = New System.Drawing.Point(8, 432)
        Me.lbl人数その他.Name = "lbl人数その他"
        Me.lbl人数その他.Size = New System.Drawing.Size(150, 20)
        Me.lbl人数その他.Text = "人数その他"
        '
        'lbl人数その他家族と同居など
        '
        Me.lbl人数その他家族と同居など.Location = New System.Drawing.Point(166, 432)
        Me.lbl人数その他家族と同居など.Name = "lbl人数その他家族と同居など"
        Me.lbl人数その他家族と同居など.Size = New System.Drawing.Size(150, 20)
        Me.lbl人数その他家族と同居など.Text = "人数その他家族と同居など"
        '
        'lbl人数ひとり暮らし
        '
        Me.lbl人数ひとり暮らし.Location = New System.Drawing.Point(324, 432)
        Me.lbl人数ひとり暮らし.Name = "lbl人数ひとり暮らし"
        Me.lbl人数ひとり暮らし.Size = New System.Drawing.Size(150, 20)
        Me.lbl人数ひとり暮らし.Text = "人数ひとり暮らし"
        '
        'lbl人数変更申請中
        '
        Me.lbl人数変更申請中.Location = New System.Drawing.Point(8, 458)
        Me.lbl人数変更申請中.Name = "lbl人数変更申請中"
        Me.lbl人数変更申請中.Size = New System.Drawing.Size(150, 20)
        Me.lbl人数変更申請中.Text = "人数変更申請中"
        '
        'lbl人数夫婦のみ世帯
        '
        Me.lbl人数夫婦のみ世帯.Location = New System.Drawing.Point(166, 458)
        Me.lbl人数夫婦のみ世帯.Name = "lbl人数夫婦のみ世帯"
        Me.lbl人数夫婦のみ世帯.Size = New System.Drawing.Size(150, 20)
        Me.lbl人数夫婦のみ世帯.Text = "人数夫婦のみ世帯"
        '
        'lbl人数新規申請中
        '
        Me.lbl人数新規申請中.Location = New System.Drawing.Point(324, 458)
        Me.lbl人数新規申請中.Name = "lbl人数新規申請中"
        Me.lbl人数新規申請中.Size = New System.Drawing.Size(150, 20)
        Me.lbl人数新規申請中.Text = "人数新規申請中"
        '
        'lbl人数更新申請中
        '
        Me.lbl人数更新申請中.Location = New System.Drawing.Point(8, 484)
        Me.lbl人数更新申請中.Name = "lbl人数更新申請中"
        Me.lbl人数更新申請中.Size = New System.Drawing.Size(150, 20)
        Me.lbl人数更新申請中.Text = "人数更新申請中"
        '
        'lbl人数未設定
        '
        Me.lbl人数未設定.Location = New System.Drawing.Point(166, 484)
        Me.lbl人数未設定.Name = "lbl人数未設定"
        Me.lbl人数未設定.Size = New System.Drawing.Size(150, 20)
        Me.lbl人数未設定.Text = "人数未設定"
        '
        'lbl人数認定済み
        '
        Me.lbl人数認定済み.Location = New System.Drawing.Point(324, 484)
        Me.lbl人数認定済み.Name = "lbl人数認定済み"
        Me.lbl人数認定済み.Size = New System.Drawing.Size(150, 20)
        Me.lbl人数認定済み.Text = "人数認定済み"
        '
        'lbl人数認定済み_期限
        '
        Me.lbl人数認定済み_期限.Location = New System.Drawing.Point(8, 510)
        Me.lbl人数認定済み_期限.Name = "lbl人数認定済み_期限"
        Me.lbl人数認定済み_期限.Size = New System.Drawing.Size(150, 20)
        Me.lbl人数認定済み_期限.Text = "人数認定済み_期限"
        '
        'lbl割合その他
        '
        Me.lbl割合その他.Location = New System.Drawing.Point(166, 510)
        Me.lbl割合その他.Name = "lbl割合その他"
        Me.lbl割合その他.Size = New System.Drawing.Size(150, 20)
        Me.lbl割合その他.Text = "割合その他"
        '
        'lbl割合その他家族と同居など
        '
        Me.lbl割合その他家族と同居など.Location = New System.Drawing.Point(324, 510)
        Me.lbl割合その他家族と同居など.Name = "lbl割合その他家族と同居など"
        Me.lbl割合その他家族と同居など.Size = New System.Drawing.Size(150, 20)
        Me.lbl割合その他家族と同居など.Text = "割合その他家族と同居など"
        '
        'lbl割合ひとり暮らし
        '
        Me.lbl割合ひとり暮らし.Location = New System.Drawing.Point(8, 536)
        Me.lbl割合ひとり暮らし.Name = "lbl割合ひとり暮らし"
        Me.lbl割合ひとり暮らし.Size = New System.Drawing.Size(150, 20)
        Me.lbl割合ひとり暮らし.Text = "割合ひとり暮らし"
        '
        'lbl割合不明
        '
        Me.lbl割合不明.Location = New System.Drawing.Point(166, 536)
        Me.lbl割合不明.Name = "lbl割合不明"
        Me.lbl割合不明.Size = New System.Drawing.Size(150, 20)
        Me.lbl割合不明.Text = "割合不明"
        '
        'lbl割合事業対象者
        '
        Me.lbl割合事業対象者.Location = New System.Drawing.Point(324, 536)
        Me.lbl割合事業対象者.Name = "lbl割合事業対象者"
        Me.lbl割合事業対象者.Size = New System.Drawing.Size(150, 20)
        Me.lbl割合事業対象者.Text = "割合事業対象者"
        '
        'lbl割合変更申請中
        '
        Me.lbl割合変更申請中.Location = New System.Drawing.Point(8, 562)
        Me.lbl割合変更申請中.Name = "lbl割合変更申請中"
        Me.lbl割合変更申請中.Size = New System.Drawing.Size(150, 20)
        Me.lbl割合変更申請中.Text = "割合変更申請中"
        '
        'lbl割合夫婦のみ世帯
        '
        Me.lbl割合夫婦のみ世帯.Location = New System.Drawing.Point(166, 562)
        Me.lbl割合夫婦のみ世帯.Name = "lbl割合夫婦のみ世帯"
        Me.lbl割合夫婦のみ世帯.Size = New System.Drawing.Size(150, 20)
        Me.lbl割合夫婦のみ世帯.Text = "割合夫婦のみ世帯"
        '
        'lbl割合新規申請中
        '
        Me.lbl割合新規申請中.Location = New System.Drawing.Point(324, 562)
        Me.lbl割合新規申請中.Name = "lbl割合新規申請中"
        Me.lbl割合新規申請中.Size = New System.Drawing.Size(150, 20)
        Me.lbl割合新規申請中.Text = "割合新規申請中"
        '
        'lbl割合更新申請中
        '
        Me.lbl割合更新申請中.Location = New System.Drawing.Point(8, 588)
        Me.lbl割合更新申請中.Name = "lbl割合更新申請中"
        Me.lbl割合更新申請中.Size = New System.Drawing.Size(150, 20)
        Me.lbl割合更新申請中.Text = "割合更新申請中"
        '
        'lbl割合未設定
        '
        Me.lbl割合未設定.Location = New System.Drawing.Point(166, 588)
        Me.lbl割合未設定.Name = "lbl割合未設定"
        Me.lbl割合未設定.Size = New System.Drawing.Size(150, 20)
        Me.lbl割合未設定.Text = "割合未設定"
        '
        'lbl割合要介護1
        '
        Me.lbl割合要介護1.Location = New System.Drawing.Point(324, 588)
        Me.lbl割合要介護1.Name = "lbl割合要介護1"
        Me.lbl割合要介護1.Size = New System.Drawing.Size(150, 20)
        Me.lbl割合要介護1.Text = "割合要介護1"
        '
        'lbl割合要介護2
        '
        Me.lbl割合要介護2.Location = New System.Drawing.Point(8, 614)
        Me.lbl割合要介護2.Name = "lbl割合要介護2"
        Me.lbl割合要介護2.Size = New System.Drawing.Size(150, 20)
        Me.lbl割合要介護2.Text = "割合要介護2"
        '
        'lbl割合要介護3
        '
        Me.lbl割合要介護3.Location = New System.Drawing.Point(166, 614)
        Me.lbl割合要介護3.Name = "lbl割合要介護3"
        Me.lbl割合要介護3.Size = New System.Drawing.Size(150, 20)
        Me.lbl割合要介護3.Text = "割合要介護3"
        '
        'lbl割合要介護4
        '
        Me.lbl割合要介護4.Location = New System.Drawing.Point(324, 614)
        Me.lbl割合要介護4.Name = "lbl割合要介護4"
        Me.lbl割合要介護4.Size = New System.Drawing.Size(150, 20)
        Me.lbl割合要介護4.Text = "割合要介護4"
        '
        'lbl割合要介護5
        '
        Me.lbl割合要介護5.Location = New System.Drawing.Point(8, 640)
        Me.lbl割合要介護5.Name = "lbl割合要介護5"
        Me.lbl割合要介護5.Size = New System.Drawing.Size(150, 20)
        Me.lbl割合要介護5.Text = "割合要介護5"
        '
        'lbl割合要支援1
        '
        Me.lbl割合要支援1.Location = New System.Drawing.Point(166, 640)
        Me.lbl割合要支援1.Name = "lbl割合要支援1"
        Me.lbl割合要支援1.Size = New System.Drawing.Size(150, 20)
        Me.lbl割合要支援1.Text = "割合要支援1"
        '
        'lbl割合要支援2
        '
        Me.lbl割合要支援2.Location = New System.Drawing.Point(324, 640)
        Me.lbl割合要支援2.Name = "lbl割合要支援2"
        Me.lbl割合要支援2.Size = New System.Drawing.Size(150, 20)
        Me.lbl割合要支援2.Text = "割合要支援2"
        '
        'lbl割合認定済み
        '
        Me.lbl割合認定済み.Location = New System.Drawing.Point(8, 666)
        Me.lbl割合認定済み.Name = "lbl割合認定済み"
        Me.lbl割合認定済み.Size = New System.Drawing.Size(150, 20)
        Me.lbl割合認定済み.Text = "割合認定済み"
        '
        'lbl割合認定済み_期限
        '
        Me.lbl割合認定済み_期限.Location = New System.Drawing.Point(166, 666)
        Me.lbl割合認定済み_期限.Name = "lbl割合認定済み_期限"
        Me.lbl割合認定済み_期限.Size = New System.Drawing.Size(150, 20)
        Me.lbl割合認定済み_期限.Text = "割合認定済み_期限"
        '
        'lbl女性_不明
        '
        Me.lbl女性_不明.Location = New System.Drawing.Point(324, 666)
        Me.lbl女性_不明.Name = "lbl女性_不明"
        Me.lbl女性_不明.Size = New System.Drawing.Size(150, 20)
        Me.lbl女性_不明.Text = "女性_不明"
        '
        'lbl女性_事業対象者
        '
        Me.lbl女性_事業対象者.Location = New System.Drawing.Point(8, 692)
        Me.lbl女性_事業対象者.Name = "lbl女性_事業対象者"
        Me.lbl女性_事業対象者.Size = New System.Drawing.Size(150, 20)
        Me.lbl女性_事業対象者.Text = "女性_事業対象者"
        '
        'lbl女性_要介護1
        '
        Me.lbl女性_要介護1.Location = New System.Drawing.Point(166, 692)
        Me.lbl女性_要介護1.Name = "lbl女性_要介護1"
        Me.lbl女性_要介護1.Size = New System.Drawing.Size(150, 20)
        Me.lbl女性_要介護1.Text = "女性_要介護1"
        '
        'lbl女性_要介護2
        '
        Me.lbl女性_要介護2.Location = New System.Drawing.Point(324, 692)
        Me.lbl女性_要介護2.Name = "lbl女性_要介護2"
        Me.lbl女性_要介護2.Size = New System.Drawing.Size(150, 20)
        Me.lbl女性_要介護2.Text = "女性_要介護2"
        '
        'lbl女性_要介護3
        '
        Me.lbl女性_要介護3.Location = New System.Drawing.Point(8, 718)
        Me.lbl女性_要介護3.Name = "lbl女性_要介護3"
        Me.lbl女性_要介護3.Size = New System.Drawing.Size(150, 20)
        Me.lbl女性_要介護3.Text = "女性_要介護3"
        '
        'lbl女性_要介護4
        '
        Me.lbl女性_要介護4.Location = New System.Drawing.Point(166, 718)
        Me.lbl女性_要介護4.Name = "lbl女性_要介護4"
        Me.lbl女性_要介護4.Size = New System.Drawing.Size(150, 20)
        Me.lbl女性_要介護4.Text = "女性_要介護4"
        '
        'lbl女性_要介護5
        '
        Me.lbl女性_要介護5.Location = New System.Drawing.Point(324, 718)
        Me.lbl女性_要介護5.Name = "lbl女性_要介護5"
        Me.lbl女性_要介護5.Size = New System.Drawing.Size(150, 20)
        Me.lbl女性_要介護5.Text = "女性_要介護5"
        '
        'lbl女性_要支援1
        '
        Me.lbl女性_要支援1.Location = New System.Drawing.Point(8, 744)
        Me.lbl女性_要支援1.Name = "lbl女性_要支援1"
        Me.lbl女性_要支援1.Size = New System.Drawing.Size(150, 20)
        Me.lbl女性_要支援1.Text = "女性_要支援1"
        '
        'lbl女性_要支援2
        '
        Me.lbl女性_要支援2.Location = New System.Drawing.Point(166, 744)
        Me.lbl女性_要支援2.Name = "lbl女性_要支援2"
        Me.lbl女性_要支援2.Size = New System.Drawing.Size(150, 20)
        Me.lbl女性_要支援2.Text = "女性_要支援2"
        '
        'lbl平均年齢_合計
        '
        Me.lbl平均年齢_合計.Location = New System.Drawing.Point(324, 744)
        Me.lbl平均年齢_合計.Name = "lbl平均年齢_合計"
        Me.lbl平均年齢_合計.Size = New System.Drawing.Size(150, 20)
        Me.lbl平均年齢_合計.Text = "平均年齢_合計"
        '
        'lbl平均年齢_女性
        '
        Me.lbl平均年齢_女性.Location = New System.Drawing.Point(8, 770)
        Me.lbl平均年齢_女性.Name = "lbl平均年齢_女性"
        Me.lbl平均年齢_女性.Size = New System.Drawing.Size(150, 20)
        Me.lbl平均年齢_女性.Text = "平均年齢_女性"
        '
        'lbl平均年齢_男性
        '
        Me.lbl平均年齢_男性.Location = New System.Drawing.Point(166, 770)
        Me.lbl平均年齢_男性.Name = "lbl平均年齢_男性"
        Me.lbl平均年齢_男性.Size = New System.Drawing.Size(150, 20)
        Me.lbl平均年齢_男性.Text = "平均年齢_男性"
        '
        'lbl男女_不明
        '
        Me.lbl男女_不明.Location = New System.Drawing.Point(324, 770)
        Me.lbl男女_不明.Name = "lbl男女_不明"
        Me.lbl男女_不明.Size = New System.Drawing.Size(150, 20)
        Me.lbl男女_不明.Text = "男女_不明"
        '
        'lbl男女_事業対象者
        '
        Me.lbl男女_事業対象者.Location = New System.Drawing.Point(8, 796)
        Me.lbl男女_事業対象者.Name = "lbl男女_事業対象者"
        Me.lbl男女_事業対象者.Size = New System.Drawing.Size(150, 20)
        Me.lbl男女_事業対象者.Text = "男女_事業対象者"
        '
        'lbl男女_要介護1
        '
        Me.lbl男女_要介護1.Location = New System.Drawing.Point(166, 796)
        Me.lbl男女_要介護1.Name = "lbl男女_要介護1"
        Me.lbl男女_要介護1.Size = New System.Drawing.Size(150, 20)
        Me.lbl男女_要介護1.Text = "男女_要介護1"
        '
        'lbl男女_要介護2
        '
        Me.lbl男女_要介護2.Location = New System.Drawing.Point(324, 796)
        Me.lbl男女_要介護2.Name = "lbl男女_要介護2"
        Me.lbl男女_要介護2.Size = New System.Drawing.Size(150, 20)
        Me.lbl男女_要介護2.Text = "男女_要介護2"
        '
        'lbl男女_要介護3
        '
        Me.lbl男女_要介護3.Location = New System.Drawing.Point(8, 822)
        Me.lbl男女_要介護3.Name = "lbl男女_要介護3"
        Me.lbl男女_要介護3.Size = New System.Drawing.Size(150, 20)
        Me.lbl男女_要介護3.Text = "男女_要介護3"
        '
        'lbl男女_要介護4
        '
        Me.lbl男女_要介護4.Location = New System.Drawing.Point(166, 822)
        Me.lbl男女_要介護4.Name = "lbl男女_要介護4"
        Me.lbl男女_要介護4.Size = New System.Drawing.Size(150, 20)
        Me.lbl男女_要介護4.Text = "男女_要介護4"
        '
        'lbl男女_要介護5
        '
        Me.lbl男女_要介護5.Location = New System.Drawing.Point(324, 822)
        Me.lbl男女_要介護5.Name = "lbl男女_要介護5"
        Me.lbl男女_要介護5.Size = New System.Drawing.Size(150, 20)
        Me.lbl男女_要介護5.Text = "男女_要介護5"
        '
        'lbl男女_要支援1
        '
        Me.lbl男女_要支援1.Location = New System.Drawing.Point(8, 848)
        Me.lbl男女_要支援1.Name = "lbl男女_要支援1"
        Me.lbl男女_要支援1.Size = New System.Drawing.Size(150, 20)
        Me.lbl男女_要支援1.Text = "男女_要支援1"
        '
        'lbl男女_要支援2
        '
        Me.lbl男女_要支援2.Location = New System.Drawing.Point(166, 848)
        Me.lbl男女_要支援2.Name = "lbl男女_要支援2"
        Me.lbl男女_要支援2.Size = New System.Drawing.Size(150, 20)
        Me.lbl男女_要支援2.Text = "男女_要支援2"
        '
        'lbl男性_不明
        '
        Me.lbl男性_不明.Location = New System.Drawing.Point(324, 848)
        Me.lbl男性_不明.Name = "lbl男性_不明"
        Me.lbl男性_不明.Size = New System.Drawing.Size(150, 20)
        Me.lbl男性_不明.Text = "男性_不明"
        '
        'lbl男性_事業対象者
        '
        Me.lbl男性_事業対象者.Location = New System.Drawing.Point(8, 874)
        Me.lbl男性_事業対象者.Name = "lbl男性_事業対象者"
        Me.lbl男性_事業対象者.Size = New System.Drawing.Size(150, 20)
        Me.lbl男性_事業対象者.Text = "男性_事業対象者"
        '
        'lbl男性_要介護1
        '
        Me.lbl男性_要介護1.Location = New System.Drawing.Point(166, 874)
        Me.lbl男性_要介護1.Name = "lbl男性_要介護1"
        Me.lbl男性_要介護1.Size = New System.Drawing.Size(150, 20)
        Me.lbl男性_要介護1.Text = "男性_要介護1"
        '
        'lbl男性_要介護2
        '
        Me.lbl男性_要介護2.Location = New System.Drawing.Point(324, 874)
        Me.lbl男性_要介護2.Name = "lbl男性_要介護2"
        Me.lbl男性_要介護2.Size = New System.Drawing.Size(150, 20)
        Me.lbl男性_要介護2.Text = "男性_要介護2"
        '
        'lbl男性_要介護3
        '
        Me.lbl男性_要介護3.Location = New System.Drawing.Point(8, 900)
        Me.lbl男性_要介護3.Name = "lbl男性_要介護3"
        Me.lbl男性_要介護3.Size = New System.Drawing.Size(150, 20)
        Me.lbl男性_要介護3.Text = "男性_要介護3"
        '
        'lbl男性_要介護4
        '
        Me.lbl男性_要介護4.Location = New System.Drawing.Point(166, 900)
        Me.lbl男性_要介護4.Name = "lbl男性_要介護4"
        Me.lbl男性_要介護4.Size = New System.Drawing.Size(150, 20)
        Me.lbl男性_要介護4.Text = "男性_要介護4"
        '
        'lbl男性_要介護5
        '
        Me.lbl男性_要介護5.Location = New System.Drawing.Point(324, 900)
        Me.lbl男性_要介護5.Name = "lbl男性_要介護5"
        Me.lbl男性_要介護5.Size = New System.Drawing.Size(150, 20)
        Me.lbl男性_要介護5.Text = "男性_要介護5"
        '
        'lbl男性_要支援1
        '
        Me.lbl男性_要支援1.Location = New System.Drawing.Point(8, 926)
        Me.lbl男性_要支援1.Name = "lbl男性_要支援1"
        Me.lbl男性_要支援1.Size = New System.Drawing.Size(150, 20)
        Me.lbl男性_要支援1.Text = "男性_要支援1"
        '
        'lbl男性_要支援2
        '
        Me.lbl男性_要支援2.Location = New System.Drawing.Point(166, 926)
        Me.lbl男性_要支援2.Name = "lbl男性_要支援2"
        Me.lbl男性_要支援2.Size = New System.Drawing.Size(150, 20)
        Me.lbl男性_要支援2.Text = "男性_要支援2"
        '
        'lbl総合計
        '
        Me.lbl総合計.Location = New System.Drawing.Point(324, 926)
        Me.lbl総合計.Name = "lbl総合計"
        Me.lbl総合計.Size = New System.Drawing.Size(150, 20)
        Me.lbl総合計.Text = "総合計"
        '
        'lbl要介護合計
        '
        Me.lbl要介護合計.Location = New System.Drawing.Point(8, 952)
        Me.lbl要介護合計.Name = "lbl要介護合計"
        Me.lbl要介護合計.Size = New System.Drawing.Size(150, 20)
        Me.lbl要介護合計.Text = "要介護合計"
        '
        'lbl要支援合計
        '
        Me.lbl要支援合計.Location = New System.Drawing.Point(166, 952)
        Me.lbl要支援合計.Name = "lbl要支援合計"
        Me.lbl要支援合計.Size = New System.Drawing.Size(150, 20)
        Me.lbl要支援合計.Text = "要支援合計"
        '
        'panel色その他
        '
        Me.panel色その他.Location = New System.Drawing.Point(324, 952)
        Me.panel色その他.Name = "panel色その他"
        Me.panel色その他.Size = New System.Drawing.Size(60, 20)
        Me.panel色その他.BackColor = Color.FromArgb(79, 129, 189)
        '
        'panel色その他家族と同居など
        '
        Me.panel色その他家族と同居など.Location = New System.Drawing.Point(392, 952)
        Me.panel色その他家族と同居など.Name = "panel色その他家族と同居など"
        Me.panel色その他家族と同居など.Size = New System.Drawing.Size(60, 20)
        Me.panel色その他家族と同居など.BackColor = Color.FromArgb(192, 80, 77)
        '
        'panel色ひとり暮らし
        '
        Me.panel色ひとり暮らし.Location = New System.Drawing.Point(460, 952)
        Me.panel色ひとり暮らし.Name = "panel色ひとり暮らし"
        Me.panel色ひとり暮らし.Size = New System.Drawing.Size(60, 20)
        Me.panel色ひとり暮らし.BackColor = Color.FromArgb(155, 187, 89)
        '
        'panel色不明
        '
        Me.panel色不明.Location = New System.Drawing.Point(528, 952)
        Me.panel色不明.Name = "panel色不明"
        Me.panel色不明.Size = New System.Drawing.Size(60, 20)
        Me.panel色不明.BackColor = Color.FromArgb(128, 100, 162)
        '
        'panel色事業対象者
        '
        Me.panel色事業対象者.Location = New System.Drawing.Point(8, 978)
        Me.panel色事業対象者.Name = "panel色事業対象者"
        Me.panel色事業対象者.Size = New System.Drawing.Size(60, 20)
        Me.panel色事業対象者.BackColor = Color.FromArgb(75, 172, 198)
        '
        'panel色変更申請中
        '
        Me.panel色変更申請中.Location = New System.Drawing.Point(76, 978)
        Me.panel色変更申請中.Name = "panel色変更申請中"
        Me.panel色変更申請中.Size = New System.Drawing.Size(60, 20)
        Me.panel色変更申請中.BackColor = Color.FromArgb(247, 150, 70)
        '
        'panel色夫婦のみ世帯
        '
        Me.panel色夫婦のみ世帯.Location = New System.Drawing.Point(144, 978)
        Me.panel色夫婦のみ世帯.Name = "panel色夫婦のみ世帯"
        Me.panel色夫婦のみ世帯.Size = New System.Drawing.Size(60, 20)
        Me.panel色夫婦のみ世帯.BackColor = Color.FromArgb(44, 77, 117)
        '
        'panel色新規申請中
        '
        Me.panel色新規申請中.Location = New System.Drawing.Point(212, 978)
        Me.panel色新規申請中.Name = "panel色新規申請中"
        Me.panel色新規申請中.Size = New System.Drawing.Size(60, 20)
        Me.panel色新規申請中.BackColor = Color.FromArgb(119, 44, 42)
        '
        'panel色更新申請中
        '
        Me.panel色更新申請中.Location = New System.Drawing.Point(280, 978)
        Me.panel色更新申請中.Name = "panel色更新申請中"
        Me.panel色更新申請中.Size = New System.Drawing.Size(60, 20)
        Me.panel色更新申請中.BackColor = Color.FromArgb(95, 117, 48)
        '
        'panel色未設定
        '
        Me.panel色未設定.Location = New System.Drawing.Point(348, 978)
        Me.panel色未設定.Name = "panel色未設定"
        Me.panel色未設定.Size = New System.Drawing.Size(60, 20)
        Me.panel色未設定.BackColor = Color.FromArgb(77, 59, 98)
        '
        'panel色要介護1
        '
        Me.panel色要介護1.Location = New System.Drawing.Point(416, 978)
        Me.panel色要介護1.Name = "panel色要介護1"
        Me.panel色要介護1.Size = New System.Drawing.Size(60, 20)
        Me.panel色要介護1.BackColor = Color.FromArgb(79, 129, 189)
        '
        'panel色要介護2
        '
        Me.panel色要介護2.Location = New System.Drawing.Point(484, 978)
        Me.panel色要介護2.Name = "panel色要介護2"
        Me.panel色要介護2.Size = New System.Drawing.Size(60, 20)
        Me.panel色要介護2.BackColor = Color.FromArgb(192, 80, 77)
        '
        'panel色要介護3
        '
        Me.panel色要介護3.Location = New System.Drawing.Point(552, 978)
        Me.panel色要介護3.Name = "panel色要介護3"
        Me.panel色要介護3.Size = New System.Drawing.Size(60, 20)
        Me.panel色要介護3.BackColor = Color.FromArgb(155, 187, 89)
        '
        'panel色要介護4
        '
        Me.panel色要介護4.Location = New System.Drawing.Point(8, 1004)
        Me.panel色要介護4.Name = "panel色要介護4"
        Me.panel色要介護4.Size = New System.Drawing.Size(60, 20)
        Me.panel色要介護4.BackColor = Color.FromArgb(128, 100, 162)
        '
        'panel色要介護5
        '
        Me.panel色要介護5.Location = New System.Drawing.Point(76, 1004)
        Me.panel色要介護5.Name = "panel色要介護5"
        Me.panel色要介護5.Size = New System.Drawing.Size(60, 20)
        Me.panel色要介護5.BackColor = Color.FromArgb(75, 172, 198)
        '
        'panel色要支援1
        '
        Me.panel色要支援1.Location = New System.Drawing.Point(144, 1004)
        Me.panel色要支援1.Name = "panel色要支援1"
        Me.panel色要支援1.Size = New System.Drawing.Size(60, 20)
        Me.panel色要支援1.BackColor = Color.FromArgb(247, 150, 70)
        '
        'panel色要支援2
        '
        Me.panel色要支援2.Location = New System.Drawing.Point(212, 1004)
        Me.panel色要支援2.Name = "panel色要支援2"
        Me.panel色要支援2.Size = New System.Drawing.Size(60, 20)
        Me.panel色要支援2.BackColor = Color.FromArgb(44, 77, 117)
        '
        'panel色認定済み
        '
        Me.panel色認定済み.Location = New System.Drawing.Point(280, 1004)
        Me.panel色認定済み.Name = "panel色認定済み"
        Me.panel色認定済み.Size = New System.Drawing.Size(60, 20)
        Me.panel色認定済み.BackColor = Color.FromArgb(119, 44, 42)
        '
        'panel色認定済み_期限
        '
        Me.panel色認定済み_期限.Location = New System.Drawing.Point(348, 1004)
        Me.panel色認定済み_期限.Name = "panel色認定済み_期限"
        Me.panel色認定済み_期限.Size = New System.Drawing.Size(60, 20)
        Me.panel色認定済み_期限.BackColor = Color.FromArgb(95, 117, 48)
        '
        'pic背景_機能説明
        '
        Me.pic背景_機能説明.Name = "pic背景_機能説明"
        Me.pic背景_機能説明.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'f利用者_TOP画面
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1020, 667)
        Me.Controls.Add(Me.btn表示内容_機能説明)
        Me.Controls.Add(Me.btn表示内容_統計情報)
        Me.Controls.Add(Me.zBase機能説明)
        Me.Controls.Add(Me.zBase統計情報)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "f利用者_TOP画面"
        Me.ShowInTaskbar = False
        Me.Text = "f利用者_TOP画面"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic背景_機能説明, System.ComponentModel.ISupportInitialize).EndInit()
        Me.zBase機能説明.ResumeLayout(False)
        Me.zBase統計情報.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btn表示内容_機能説明 As FirstCareV5.MyButton
    Friend WithEvents btn表示内容_統計情報 As FirstCareV5.MyButton
    Friend WithEvents zBase機能説明 As System.Windows.Forms.Panel
    Friend WithEvents zBase統計情報 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents My円グラフ_世帯類型 As FirstCareV5.My円グラフ
    Friend WithEvents My円グラフ_申請区分 As FirstCareV5.My円グラフ
    Friend WithEvents My円グラフ_要介護度 As FirstCareV5.My円グラフ
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lbl不明 As System.Windows.Forms.Label
    Friend WithEvents lbl事業合計 As System.Windows.Forms.Label
    Friend WithEvents lbl人数その他 As System.Windows.Forms.Label
    Friend WithEvents lbl人数その他家族と同居など As System.Windows.Forms.Label
    Friend WithEvents lbl人数ひとり暮らし As System.Windows.Forms.Label
    Friend WithEvents lbl人数変更申請中 As System.Windows.Forms.Label
    Friend WithEvents lbl人数夫婦のみ世帯 As System.Windows.Forms.Label
    Friend WithEvents lbl人数新規申請中 As System.Windows.Forms.Label
    Friend WithEvents lbl人数更新申請中 As System.Windows.Forms.Label
    Friend WithEvents lbl人数未設定 As System.Windows.Forms.Label
    Friend WithEvents lbl人数認定済み As System.Windows.Forms.Label
    Friend WithEvents lbl人数認定済み_期限 As System.Windows.Forms.Label
    Friend WithEvents lbl割合その他 As System.Windows.Forms.Label
    Friend WithEvents lbl割合その他家族と同居など As System.Windows.Forms.Label
    Friend WithEvents lbl割合ひとり暮らし As System.Windows.Forms.Label
    Friend WithEvents lbl割合不明 As System.Windows.Forms.Label
    Friend WithEvents lbl割合事業対象者 As System.Windows.Forms.Label
    Friend WithEvents lbl割合変更申請中 As System.Windows.Forms.Label
    Friend WithEvents lbl割合夫婦のみ世帯 As System.Windows.Forms.Label
    Friend WithEvents lbl割合新規申請中 As System.Windows.Forms.Label
    Friend WithEvents lbl割合更新申請中 As System.Windows.Forms.Label
    Friend WithEvents lbl割合未設定 As System.Windows.Forms.Label
    Friend WithEvents lbl割合要介護1 As System.Windows.Forms.Label
    Friend WithEvents lbl割合要介護2 As System.Windows.Forms.Label
    Friend WithEvents lbl割合要介護3 As System.Windows.Forms.Label
    Friend WithEvents lbl割合要介護4 As System.Windows.Forms.Label
    Friend WithEvents lbl割合要介護5 As System.Windows.Forms.Label
    Friend WithEvents lbl割合要支援1 As System.Windows.Forms.Label
    Friend WithEvents lbl割合要支援2 As System.Windows.Forms.Label
    Friend WithEvents lbl割合認定済み As System.Windows.Forms.Label
    Friend WithEvents lbl割合認定済み_期限 As System.Windows.Forms.Label
    Friend WithEvents lbl女性_不明 As System.Windows.Forms.Label
    Friend WithEvents lbl女性_事業対象者 As System.Windows.Forms.Label
    Friend WithEvents lbl女性_要介護1 As System.Windows.Forms.Label
    Friend WithEvents lbl女性_要介護2 As System.Windows.Forms.Label
    Friend WithEvents lbl女性_要介護3 As System.Windows.Forms.Label
    Friend WithEvents lbl女性_要介護4 As System.Windows.Forms.Label
    Friend WithEvents lbl女性_要介護5 As System.Windows.Forms.Label
    Friend WithEvents lbl女性_要支援1 As System.Windows.Forms.Label
    Friend WithEvents lbl女性_要支援2 As System.Windows.Forms.Label
    Friend WithEvents lbl平均年齢_合計 As System.Windows.Forms.Label
    Friend WithEvents lbl平均年齢_女性 As System.Windows.Forms.Label
    Friend WithEvents lbl平均年齢_男性 As System.Windows.Forms.Label
    Friend WithEvents lbl男女_不明 As System.Windows.Forms.Label
    Friend WithEvents lbl男女_事業対象者 As System.Windows.Forms.Label
    Friend WithEvents lbl男女_要介護1 As System.Windows.Forms.Label
    Friend WithEvents lbl男女_要介護2 As System.Windows.Forms.Label
    Friend WithEvents lbl男女_要介護3 As System.Windows.Forms.Label
    Friend WithEvents lbl男女_要介護4 As System.Windows.Forms.Label
    Friend WithEvents lbl男女_要介護5 As System.Windows.Forms.Label
    Friend WithEvents lbl男女_要支援1 As System.Windows.Forms.Label
    Friend WithEvents lbl男女_要支援2 As System.Windows.Forms.Label
    Friend WithEvents lbl男性_不明 As System.Windows.Forms.Label
    Friend WithEvents lbl男性_事業対象者 As System.Windows.Forms.Label
    Friend WithEvents lbl男性_要介護1 As System.Windows.Forms.Label
    Friend WithEvents lbl男性_要介護2 As System.Windows.Forms.Label
    Friend WithEvents lbl男性_要介護3 As System.Windows.Forms.Label
    Friend WithEvents lbl男性_要介護4 As System.Windows.Forms.Label
    Friend WithEvents lbl男性_要介護5 As System.Windows.Forms.Label
    Friend WithEvents lbl男性_要支援1 As System.Windows.Forms.Label
    Friend WithEvents lbl男性_要支援2 As System.Windows.Forms.Label
    Friend WithEvents lbl総合計 As System.Windows.Forms.Label
    Friend WithEvents lbl要介護合計 As System.Windows.Forms.Label
    Friend WithEvents lbl要支援合計 As System.Windows.Forms.Label
    Friend WithEvents panel色その他 As System.Windows.Forms.Panel
    Friend WithEvents panel色その他家族と同居など As System.Windows.Forms.Panel
    Friend WithEvents panel色ひとり暮らし As System.Windows.Forms.Panel
    Friend WithEvents panel色不明 As System.Windows.Forms.Panel
    Friend WithEvents panel色事業対象者 As System.Windows.Forms.Panel
    Friend WithEvents panel色変更申請中 As System.Windows.Forms.Panel
    Friend WithEvents panel色夫婦のみ世帯 As System.Windows.Forms.Panel
    Friend WithEvents panel色新規申請中 As System.Windows.Forms.Panel
    Friend WithEvents panel色更新申請中 As System.Windows.Forms.Panel
    Friend WithEvents panel色未設定 As System.Windows.Forms.Panel
    Friend WithEvents panel色要介護1 As System.Windows.Forms.Panel
    Friend WithEvents panel色要介護2 As System.Windows.Forms.Panel
    Friend WithEvents panel色要介護3 As System.Windows.Forms.Panel
    Friend WithEvents panel色要介護4 As System.Windows.Forms.Panel
    Friend WithEvents panel色要介護5 As System.Windows.Forms.Panel
    Friend WithEvents panel色要支援1 As System.Windows.Forms.Panel
    Friend WithEvents panel色要支援2 As System.Windows.Forms.Panel
    Friend WithEvents panel色認定済み As System.Windows.Forms.Panel
    Friend WithEvents panel色認定済み_期限 As System.Windows.Forms.Panel
    Friend WithEvents pic背景_機能説明 As System.Windows.Forms.PictureBox
End Class
