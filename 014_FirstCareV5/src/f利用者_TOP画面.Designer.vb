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
        Me.lbl見出し1 = New System.Windows.Forms.Label()
        Me.lbl見出し2 = New System.Windows.Forms.Label()
        Me.lbl見出し3 = New System.Windows.Forms.Label()
        Me.lbl見出し4 = New System.Windows.Forms.Label()
        Me.lbl見出し5 = New System.Windows.Forms.Label()
        Me.lbl見出し6 = New System.Windows.Forms.Label()
        Me.lbl見出し7 = New System.Windows.Forms.Label()
        Me.lbl見出し8 = New System.Windows.Forms.Label()
        Me.lbl見出し9 = New System.Windows.Forms.Label()
        Me.lbl見出し10 = New System.Windows.Forms.Label()
        Me.lbl見出し11 = New System.Windows.Forms.Label()
        Me.lbl見出し12 = New System.Windows.Forms.Label()
        Me.lbl見出し13 = New System.Windows.Forms.Label()
        Me.lbl見出し14 = New System.Windows.Forms.Label()
        Me.lbl見出し15 = New System.Windows.Forms.Label()
        Me.lbl見出し16 = New System.Windows.Forms.Label()
        Me.lbl見出し17 = New System.Windows.Forms.Label()
        Me.lbl見出し18 = New System.Windows.Forms.Label()
        Me.lbl見出し19 = New System.Windows.Forms.Label()
        Me.lbl見出し20 = New System.Windows.Forms.Label()
        Me.lbl見出し21 = New System.Windows.Forms.Label()
        Me.lbl見出し22 = New System.Windows.Forms.Label()
        Me.lbl見出し23 = New System.Windows.Forms.Label()
        Me.lbl見出し24 = New System.Windows.Forms.Label()
        Me.lbl見出し25 = New System.Windows.Forms.Label()
        Me.lbl見出し26 = New System.Windows.Forms.Label()
        Me.lbl見出し27 = New System.Windows.Forms.Label()
        Me.lbl見出し28 = New System.Windows.Forms.Label()
        Me.lbl見出し29 = New System.Windows.Forms.Label()
        Me.lbl見出し30 = New System.Windows.Forms.Label()
        Me.lbl見出し31 = New System.Windows.Forms.Label()
        Me.lbl見出し32 = New System.Windows.Forms.Label()
        Me.lbl見出し33 = New System.Windows.Forms.Label()
        Me.lbl見出し34 = New System.Windows.Forms.Label()
        Me.lbl見出し35 = New System.Windows.Forms.Label()
        Me.lbl見出し36 = New System.Windows.Forms.Label()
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
        Me.zBase統計情報.Controls.Add(Me.lbl見出し1)
        Me.zBase統計情報.Controls.Add(Me.lbl見出し2)
        Me.zBase統計情報.Controls.Add(Me.lbl見出し3)
        Me.zBase統計情報.Controls.Add(Me.lbl見出し4)
        Me.zBase統計情報.Controls.Add(Me.lbl見出し5)
        Me.zBase統計情報.Controls.Add(Me.lbl見出し6)
        Me.zBase統計情報.Controls.Add(Me.lbl見出し7)
        Me.zBase統計情報.Controls.Add(Me.lbl見出し8)
        Me.zBase統計情報.Controls.Add(Me.lbl見出し9)
        Me.zBase統計情報.Controls.Add(Me.lbl見出し10)
        Me.zBase統計情報.Controls.Add(Me.lbl見出し11)
        Me.zBase統計情報.Controls.Add(Me.lbl見出し12)
        Me.zBase統計情報.Controls.Add(Me.lbl見出し13)
        Me.zBase統計情報.Controls.Add(Me.lbl見出し14)
        Me.zBase統計情報.Controls.Add(Me.lbl見出し15)
        Me.zBase統計情報.Controls.Add(Me.lbl見出し16)
        Me.zBase統計情報.Controls.Add(Me.lbl見出し17)
        Me.zBase統計情報.Controls.Add(Me.lbl見出し18)
        Me.zBase統計情報.Controls.Add(Me.lbl見出し19)
        Me.zBase統計情報.Controls.Add(Me.lbl見出し20)
        Me.zBase統計情報.Controls.Add(Me.lbl見出し21)
        Me.zBase統計情報.Controls.Add(Me.lbl見出し22)
        Me.zBase統計情報.Controls.Add(Me.lbl見出し23)
        Me.zBase統計情報.Controls.Add(Me.lbl見出し24)
        Me.zBase統計情報.Controls.Add(Me.lbl見出し25)
        Me.zBase統計情報.Controls.Add(Me.lbl見出し26)
        Me.zBase統計情報.Controls.Add(Me.lbl見出し27)
        Me.zBase統計情報.Controls.Add(Me.lbl見出し28)
        Me.zBase統計情報.Controls.Add(Me.lbl見出し29)
        Me.zBase統計情報.Controls.Add(Me.lbl見出し30)
        Me.zBase統計情報.Controls.Add(Me.lbl見出し31)
        Me.zBase統計情報.Controls.Add(Me.lbl見出し32)
        Me.zBase統計情報.Controls.Add(Me.lbl見出し33)
        Me.zBase統計情報.Controls.Add(Me.lbl見出し34)
        Me.zBase統計情報.Controls.Add(Me.lbl見出し35)
        Me.zBase統計情報.Controls.Add(Me.lbl見出し36)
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
        Me.Label1.Location = New System.Drawing.Point(8, 84)
        Me.Label1.Name = "Label1"
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.Size = New System.Drawing.Size(420, 18)
        Me.Label1.Text = "要介護度別の人数（自立および不明を含む）"
        '
        'My円グラフ_世帯類型
        '
        Me.My円グラフ_世帯類型.Location = New System.Drawing.Point(500, 384)
        Me.My円グラフ_世帯類型.Name = "My円グラフ_世帯類型"
        Me.My円グラフ_世帯類型.Size = New System.Drawing.Size(160, 160)
        '
        'My円グラフ_申請区分
        '
        Me.My円グラフ_申請区分.Location = New System.Drawing.Point(8, 384)
        Me.My円グラフ_申請区分.Name = "My円グラフ_申請区分"
        Me.My円グラフ_申請区分.Size = New System.Drawing.Size(160, 160)
        '
        'My円グラフ_要介護度
        '
        Me.My円グラフ_要介護度.Location = New System.Drawing.Point(8, 108)
        Me.My円グラフ_要介護度.Name = "My円グラフ_要介護度"
        Me.My円グラフ_要介護度.Size = New System.Drawing.Size(180, 180)
        '
        'PictureBox1
        '
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'lbl不明
        '
        Me.lbl不明.Location = New System.Drawing.Point(690, 196)
        Me.lbl不明.Name = "lbl不明"
        Me.lbl不明.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl不明.Size = New System.Drawing.Size(80, 18)
        Me.lbl不明.Text = "不明"
        '
        'lbl事業合計
        '
        Me.lbl事業合計.Location = New System.Drawing.Point(690, 174)
        Me.lbl事業合計.Name = "lbl事業合計"
        Me.lbl事業合計.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl事業合計.Size = New System.Drawing.Size(80, 18)
        Me.lbl事業合計.Text = "事業合計"
        '
        'lbl人数その他
        '
        Me.lbl人数その他.Location = New System.Drawing.Point(330, 516)
        Me.lbl人数その他.Name = "lbl人数その他"
        Me.lbl人数その他.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl人数その他.Size = New System.Drawing.Size(66, 18)
        Me.lbl人数その他.Text = "人数その他"
        '
        'lbl人数その他家族と同居など
        '
        Me.lbl人数その他家族と同居など.Location = New System.Drawing.Point(830, 450)
        Me.lbl人数その他家族と同居など.Name = "lbl人数その他家族と同居など"
        Me.lbl人数その他家族と同居など.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl人数その他家族と同居など.Size = New System.Drawing.Size(66, 18)
        Me.lbl人数その他家族と同居など.Text = "人数その他家族と同居など"
        '
        'lbl人数ひとり暮らし
        '
        Me.lbl人数ひとり暮らし.Location = New System.Drawing.Point(830, 406)
        Me.lbl人数ひとり暮らし.Name = "lbl人数ひとり暮らし"
        Me.lbl人数ひとり暮らし.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl人数ひとり暮らし.Size = New System.Drawing.Size(66, 18)
        Me.lbl人数ひとり暮らし.Text = "人数ひとり暮らし"
        '
        'lbl人数変更申請中
        '
        Me.lbl人数変更申請中.Location = New System.Drawing.Point(330, 428)
        Me.lbl人数変更申請中.Name = "lbl人数変更申請中"
        Me.lbl人数変更申請中.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl人数変更申請中.Size = New System.Drawing.Size(66, 18)
        Me.lbl人数変更申請中.Text = "人数変更申請中"
        '
        'lbl人数夫婦のみ世帯
        '
        Me.lbl人数夫婦のみ世帯.Location = New System.Drawing.Point(830, 428)
        Me.lbl人数夫婦のみ世帯.Name = "lbl人数夫婦のみ世帯"
        Me.lbl人数夫婦のみ世帯.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl人数夫婦のみ世帯.Size = New System.Drawing.Size(66, 18)
        Me.lbl人数夫婦のみ世帯.Text = "人数夫婦のみ世帯"
        '
        'lbl人数新規申請中
        '
        Me.lbl人数新規申請中.Location = New System.Drawing.Point(330, 406)
        Me.lbl人数新規申請中.Name = "lbl人数新規申請中"
        Me.lbl人数新規申請中.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl人数新規申請中.Size = New System.Drawing.Size(66, 18)
        Me.lbl人数新規申請中.Text = "人数新規申請中"
        '
        'lbl人数更新申請中
        '
        Me.lbl人数更新申請中.Location = New System.Drawing.Point(330, 450)
        Me.lbl人数更新申請中.Name = "lbl人数更新申請中"
        Me.lbl人数更新申請中.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl人数更新申請中.Size = New System.Drawing.Size(66, 18)
        Me.lbl人数更新申請中.Text = "人数更新申請中"
        '
        'lbl人数未設定
        '
        Me.lbl人数未設定.Location = New System.Drawing.Point(830, 472)
        Me.lbl人数未設定.Name = "lbl人数未設定"
        Me.lbl人数未設定.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl人数未設定.Size = New System.Drawing.Size(66, 18)
        Me.lbl人数未設定.Text = "人数未設定"
        '
        'lbl人数認定済み
        '
        Me.lbl人数認定済み.Location = New System.Drawing.Point(330, 472)
        Me.lbl人数認定済み.Name = "lbl人数認定済み"
        Me.lbl人数認定済み.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl人数認定済み.Size = New System.Drawing.Size(66, 18)
        Me.lbl人数認定済み.Text = "人数認定済み"
        '
        'lbl人数認定済み_期限
        '
        Me.lbl人数認定済み_期限.Location = New System.Drawing.Point(330, 494)
        Me.lbl人数認定済み_期限.Name = "lbl人数認定済み_期限"
        Me.lbl人数認定済み_期限.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl人数認定済み_期限.Size = New System.Drawing.Size(66, 18)
        Me.lbl人数認定済み_期限.Text = "人数認定済み_期限"
        '
        'lbl割合その他
        '
        Me.lbl割合その他.Location = New System.Drawing.Point(400, 516)
        Me.lbl割合その他.Name = "lbl割合その他"
        Me.lbl割合その他.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl割合その他.Size = New System.Drawing.Size(66, 18)
        Me.lbl割合その他.Text = "割合その他"
        '
        'lbl割合その他家族と同居など
        '
        Me.lbl割合その他家族と同居など.Location = New System.Drawing.Point(900, 450)
        Me.lbl割合その他家族と同居など.Name = "lbl割合その他家族と同居など"
        Me.lbl割合その他家族と同居など.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl割合その他家族と同居など.Size = New System.Drawing.Size(66, 18)
        Me.lbl割合その他家族と同居など.Text = "割合その他家族と同居など"
        '
        'lbl割合ひとり暮らし
        '
        Me.lbl割合ひとり暮らし.Location = New System.Drawing.Point(900, 406)
        Me.lbl割合ひとり暮らし.Name = "lbl割合ひとり暮らし"
        Me.lbl割合ひとり暮らし.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl割合ひとり暮らし.Size = New System.Drawing.Size(66, 18)
        Me.lbl割合ひとり暮らし.Text = "割合ひとり暮らし"
        '
        'lbl割合不明
        '
        Me.lbl割合不明.Location = New System.Drawing.Point(500, 306)
        Me.lbl割合不明.Name = "lbl割合不明"
        Me.lbl割合不明.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl割合不明.Size = New System.Drawing.Size(66, 18)
        Me.lbl割合不明.Text = "割合不明"
        '
        'lbl割合事業対象者
        '
        Me.lbl割合事業対象者.Location = New System.Drawing.Point(500, 284)
        Me.lbl割合事業対象者.Name = "lbl割合事業対象者"
        Me.lbl割合事業対象者.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl割合事業対象者.Size = New System.Drawing.Size(66, 18)
        Me.lbl割合事業対象者.Text = "割合事業対象者"
        '
        'lbl割合変更申請中
        '
        Me.lbl割合変更申請中.Location = New System.Drawing.Point(400, 428)
        Me.lbl割合変更申請中.Name = "lbl割合変更申請中"
        Me.lbl割合変更申請中.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl割合変更申請中.Size = New System.Drawing.Size(66, 18)
        Me.lbl割合変更申請中.Text = "割合変更申請中"
        '
        'lbl割合夫婦のみ世帯
        '
        Me.lbl割合夫婦のみ世帯.Location = New System.Drawing.Point(900, 428)
        Me.lbl割合夫婦のみ世帯.Name = "lbl割合夫婦のみ世帯"
        Me.lbl割合夫婦のみ世帯.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl割合夫婦のみ世帯.Size = New System.Drawing.Size(66, 18)
        Me.lbl割合夫婦のみ世帯.Text = "割合夫婦のみ世帯"
        '
        'lbl割合新規申請中
        '
        Me.lbl割合新規申請中.Location = New System.Drawing.Point(400, 406)
        Me.lbl割合新規申請中.Name = "lbl割合新規申請中"
        Me.lbl割合新規申請中.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl割合新規申請中.Size = New System.Drawing.Size(66, 18)
        Me.lbl割合新規申請中.Text = "割合新規申請中"
        '
        'lbl割合更新申請中
        '
        Me.lbl割合更新申請中.Location = New System.Drawing.Point(400, 450)
        Me.lbl割合更新申請中.Name = "lbl割合更新申請中"
        Me.lbl割合更新申請中.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl割合更新申請中.Size = New System.Drawing.Size(66, 18)
        Me.lbl割合更新申請中.Text = "割合更新申請中"
        '
        'lbl割合未設定
        '
        Me.lbl割合未設定.Location = New System.Drawing.Point(900, 472)
        Me.lbl割合未設定.Name = "lbl割合未設定"
        Me.lbl割合未設定.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl割合未設定.Size = New System.Drawing.Size(66, 18)
        Me.lbl割合未設定.Text = "割合未設定"
        '
        'lbl割合要介護1
        '
        Me.lbl割合要介護1.Location = New System.Drawing.Point(500, 174)
        Me.lbl割合要介護1.Name = "lbl割合要介護1"
        Me.lbl割合要介護1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl割合要介護1.Size = New System.Drawing.Size(66, 18)
        Me.lbl割合要介護1.Text = "割合要介護1"
        '
        'lbl割合要介護2
        '
        Me.lbl割合要介護2.Location = New System.Drawing.Point(500, 196)
        Me.lbl割合要介護2.Name = "lbl割合要介護2"
        Me.lbl割合要介護2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl割合要介護2.Size = New System.Drawing.Size(66, 18)
        Me.lbl割合要介護2.Text = "割合要介護2"
        '
        'lbl割合要介護3
        '
        Me.lbl割合要介護3.Location = New System.Drawing.Point(500, 218)
        Me.lbl割合要介護3.Name = "lbl割合要介護3"
        Me.lbl割合要介護3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl割合要介護3.Size = New System.Drawing.Size(66, 18)
        Me.lbl割合要介護3.Text = "割合要介護3"
        '
        'lbl割合要介護4
        '
        Me.lbl割合要介護4.Location = New System.Drawing.Point(500, 240)
        Me.lbl割合要介護4.Name = "lbl割合要介護4"
        Me.lbl割合要介護4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl割合要介護4.Size = New System.Drawing.Size(66, 18)
        Me.lbl割合要介護4.Text = "割合要介護4"
        '
        'lbl割合要介護5
        '
        Me.lbl割合要介護5.Location = New System.Drawing.Point(500, 262)
        Me.lbl割合要介護5.Name = "lbl割合要介護5"
        Me.lbl割合要介護5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl割合要介護5.Size = New System.Drawing.Size(66, 18)
        Me.lbl割合要介護5.Text = "割合要介護5"
        '
        'lbl割合要支援1
        '
        Me.lbl割合要支援1.Location = New System.Drawing.Point(500, 130)
        Me.lbl割合要支援1.Name = "lbl割合要支援1"
        Me.lbl割合要支援1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl割合要支援1.Size = New System.Drawing.Size(66, 18)
        Me.lbl割合要支援1.Text = "割合要支援1"
        '
        'lbl割合要支援2
        '
        Me.lbl割合要支援2.Location = New System.Drawing.Point(500, 152)
        Me.lbl割合要支援2.Name = "lbl割合要支援2"
        Me.lbl割合要支援2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl割合要支援2.Size = New System.Drawing.Size(66, 18)
        Me.lbl割合要支援2.Text = "割合要支援2"
        '
        'lbl割合認定済み
        '
        Me.lbl割合認定済み.Location = New System.Drawing.Point(400, 472)
        Me.lbl割合認定済み.Name = "lbl割合認定済み"
        Me.lbl割合認定済み.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl割合認定済み.Size = New System.Drawing.Size(66, 18)
        Me.lbl割合認定済み.Text = "割合認定済み"
        '
        'lbl割合認定済み_期限
        '
        Me.lbl割合認定済み_期限.Location = New System.Drawing.Point(400, 494)
        Me.lbl割合認定済み_期限.Name = "lbl割合認定済み_期限"
        Me.lbl割合認定済み_期限.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl割合認定済み_期限.Size = New System.Drawing.Size(66, 18)
        Me.lbl割合認定済み_期限.Text = "割合認定済み_期限"
        '
        'lbl女性_不明
        '
        Me.lbl女性_不明.Location = New System.Drawing.Point(360, 306)
        Me.lbl女性_不明.Name = "lbl女性_不明"
        Me.lbl女性_不明.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl女性_不明.Size = New System.Drawing.Size(66, 18)
        Me.lbl女性_不明.Text = "女性_不明"
        '
        'lbl女性_事業対象者
        '
        Me.lbl女性_事業対象者.Location = New System.Drawing.Point(360, 284)
        Me.lbl女性_事業対象者.Name = "lbl女性_事業対象者"
        Me.lbl女性_事業対象者.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl女性_事業対象者.Size = New System.Drawing.Size(66, 18)
        Me.lbl女性_事業対象者.Text = "女性_事業対象者"
        '
        'lbl女性_要介護1
        '
        Me.lbl女性_要介護1.Location = New System.Drawing.Point(360, 174)
        Me.lbl女性_要介護1.Name = "lbl女性_要介護1"
        Me.lbl女性_要介護1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl女性_要介護1.Size = New System.Drawing.Size(66, 18)
        Me.lbl女性_要介護1.Text = "女性_要介護1"
        '
        'lbl女性_要介護2
        '
        Me.lbl女性_要介護2.Location = New System.Drawing.Point(360, 196)
        Me.lbl女性_要介護2.Name = "lbl女性_要介護2"
        Me.lbl女性_要介護2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl女性_要介護2.Size = New System.Drawing.Size(66, 18)
        Me.lbl女性_要介護2.Text = "女性_要介護2"
        '
        'lbl女性_要介護3
        '
        Me.lbl女性_要介護3.Location = New System.Drawing.Point(360, 218)
        Me.lbl女性_要介護3.Name = "lbl女性_要介護3"
        Me.lbl女性_要介護3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl女性_要介護3.Size = New System.Drawing.Size(66, 18)
        Me.lbl女性_要介護3.Text = "女性_要介護3"
        '
        'lbl女性_要介護4
        '
        Me.lbl女性_要介護4.Location = New System.Drawing.Point(360, 240)
        Me.lbl女性_要介護4.Name = "lbl女性_要介護4"
        Me.lbl女性_要介護4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl女性_要介護4.Size = New System.Drawing.Size(66, 18)
        Me.lbl女性_要介護4.Text = "女性_要介護4"
        '
        'lbl女性_要介護5
        '
        Me.lbl女性_要介護5.Location = New System.Drawing.Point(360, 262)
        Me.lbl女性_要介護5.Name = "lbl女性_要介護5"
        Me.lbl女性_要介護5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl女性_要介護5.Size = New System.Drawing.Size(66, 18)
        Me.lbl女性_要介護5.Text = "女性_要介護5"
        '
        'lbl女性_要支援1
        '
        Me.lbl女性_要支援1.Location = New System.Drawing.Point(360, 130)
        Me.lbl女性_要支援1.Name = "lbl女性_要支援1"
        Me.lbl女性_要支援1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl女性_要支援1.Size = New System.Drawing.Size(66, 18)
        Me.lbl女性_要支援1.Text = "女性_要支援1"
        '
        'lbl女性_要支援2
        '
        Me.lbl女性_要支援2.Location = New System.Drawing.Point(360, 152)
        Me.lbl女性_要支援2.Name = "lbl女性_要支援2"
        Me.lbl女性_要支援2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl女性_要支援2.Size = New System.Drawing.Size(66, 18)
        Me.lbl女性_要支援2.Text = "女性_要支援2"
        '
        'lbl平均年齢_合計
        '
        Me.lbl平均年齢_合計.Location = New System.Drawing.Point(430, 332)
        Me.lbl平均年齢_合計.Name = "lbl平均年齢_合計"
        Me.lbl平均年齢_合計.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl平均年齢_合計.Size = New System.Drawing.Size(66, 18)
        Me.lbl平均年齢_合計.Text = "平均年齢_合計"
        '
        'lbl平均年齢_女性
        '
        Me.lbl平均年齢_女性.Location = New System.Drawing.Point(360, 332)
        Me.lbl平均年齢_女性.Name = "lbl平均年齢_女性"
        Me.lbl平均年齢_女性.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl平均年齢_女性.Size = New System.Drawing.Size(66, 18)
        Me.lbl平均年齢_女性.Text = "平均年齢_女性"
        '
        'lbl平均年齢_男性
        '
        Me.lbl平均年齢_男性.Location = New System.Drawing.Point(290, 332)
        Me.lbl平均年齢_男性.Name = "lbl平均年齢_男性"
        Me.lbl平均年齢_男性.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl平均年齢_男性.Size = New System.Drawing.Size(66, 18)
        Me.lbl平均年齢_男性.Text = "平均年齢_男性"
        '
        'lbl男女_不明
        '
        Me.lbl男女_不明.Location = New System.Drawing.Point(430, 306)
        Me.lbl男女_不明.Name = "lbl男女_不明"
        Me.lbl男女_不明.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl男女_不明.Size = New System.Drawing.Size(66, 18)
        Me.lbl男女_不明.Text = "男女_不明"
        '
        'lbl男女_事業対象者
        '
        Me.lbl男女_事業対象者.Location = New System.Drawing.Point(430, 284)
        Me.lbl男女_事業対象者.Name = "lbl男女_事業対象者"
        Me.lbl男女_事業対象者.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl男女_事業対象者.Size = New System.Drawing.Size(66, 18)
        Me.lbl男女_事業対象者.Text = "男女_事業対象者"
        '
        'lbl男女_要介護1
        '
        Me.lbl男女_要介護1.Location = New System.Drawing.Point(430, 174)
        Me.lbl男女_要介護1.Name = "lbl男女_要介護1"
        Me.lbl男女_要介護1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl男女_要介護1.Size = New System.Drawing.Size(66, 18)
        Me.lbl男女_要介護1.Text = "男女_要介護1"
        '
        'lbl男女_要介護2
        '
        Me.lbl男女_要介護2.Location = New System.Drawing.Point(430, 196)
        Me.lbl男女_要介護2.Name = "lbl男女_要介護2"
        Me.lbl男女_要介護2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl男女_要介護2.Size = New System.Drawing.Size(66, 18)
        Me.lbl男女_要介護2.Text = "男女_要介護2"
        '
        'lbl男女_要介護3
        '
        Me.lbl男女_要介護3.Location = New System.Drawing.Point(430, 218)
        Me.lbl男女_要介護3.Name = "lbl男女_要介護3"
        Me.lbl男女_要介護3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl男女_要介護3.Size = New System.Drawing.Size(66, 18)
        Me.lbl男女_要介護3.Text = "男女_要介護3"
        '
        'lbl男女_要介護4
        '
        Me.lbl男女_要介護4.Location = New System.Drawing.Point(430, 240)
        Me.lbl男女_要介護4.Name = "lbl男女_要介護4"
        Me.lbl男女_要介護4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl男女_要介護4.Size = New System.Drawing.Size(66, 18)
        Me.lbl男女_要介護4.Text = "男女_要介護4"
        '
        'lbl男女_要介護5
        '
        Me.lbl男女_要介護5.Location = New System.Drawing.Point(430, 262)
        Me.lbl男女_要介護5.Name = "lbl男女_要介護5"
        Me.lbl男女_要介護5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl男女_要介護5.Size = New System.Drawing.Size(66, 18)
        Me.lbl男女_要介護5.Text = "男女_要介護5"
        '
        'lbl男女_要支援1
        '
        Me.lbl男女_要支援1.Location = New System.Drawing.Point(430, 130)
        Me.lbl男女_要支援1.Name = "lbl男女_要支援1"
        Me.lbl男女_要支援1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl男女_要支援1.Size = New System.Drawing.Size(66, 18)
        Me.lbl男女_要支援1.Text = "男女_要支援1"
        '
        'lbl男女_要支援2
        '
        Me.lbl男女_要支援2.Location = New System.Drawing.Point(430, 152)
        Me.lbl男女_要支援2.Name = "lbl男女_要支援2"
        Me.lbl男女_要支援2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl男女_要支援2.Size = New System.Drawing.Size(66, 18)
        Me.lbl男女_要支援2.Text = "男女_要支援2"
        '
        'lbl男性_不明
        '
        Me.lbl男性_不明.Location = New System.Drawing.Point(290, 306)
        Me.lbl男性_不明.Name = "lbl男性_不明"
        Me.lbl男性_不明.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl男性_不明.Size = New System.Drawing.Size(66, 18)
        Me.lbl男性_不明.Text = "男性_不明"
        '
        'lbl男性_事業対象者
        '
        Me.lbl男性_事業対象者.Location = New System.Drawing.Point(290, 284)
        Me.lbl男性_事業対象者.Name = "lbl男性_事業対象者"
        Me.lbl男性_事業対象者.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl男性_事業対象者.Size = New System.Drawing.Size(66, 18)
        Me.lbl男性_事業対象者.Text = "男性_事業対象者"
        '
        'lbl男性_要介護1
        '
        Me.lbl男性_要介護1.Location = New System.Drawing.Point(290, 174)
        Me.lbl男性_要介護1.Name = "lbl男性_要介護1"
        Me.lbl男性_要介護1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl男性_要介護1.Size = New System.Drawing.Size(66, 18)
        Me.lbl男性_要介護1.Text = "男性_要介護1"
        '
        'lbl男性_要介護2
        '
        Me.lbl男性_要介護2.Location = New System.Drawing.Point(290, 196)
        Me.lbl男性_要介護2.Name = "lbl男性_要介護2"
        Me.lbl男性_要介護2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl男性_要介護2.Size = New System.Drawing.Size(66, 18)
        Me.lbl男性_要介護2.Text = "男性_要介護2"
        '
        'lbl男性_要介護3
        '
        Me.lbl男性_要介護3.Location = New System.Drawing.Point(290, 218)
        Me.lbl男性_要介護3.Name = "lbl男性_要介護3"
        Me.lbl男性_要介護3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl男性_要介護3.Size = New System.Drawing.Size(66, 18)
        Me.lbl男性_要介護3.Text = "男性_要介護3"
        '
        'lbl男性_要介護4
        '
        Me.lbl男性_要介護4.Location = New System.Drawing.Point(290, 240)
        Me.lbl男性_要介護4.Name = "lbl男性_要介護4"
        Me.lbl男性_要介護4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl男性_要介護4.Size = New System.Drawing.Size(66, 18)
        Me.lbl男性_要介護4.Text = "男性_要介護4"
        '
        'lbl男性_要介護5
        '
        Me.lbl男性_要介護5.Location = New System.Drawing.Point(290, 262)
        Me.lbl男性_要介護5.Name = "lbl男性_要介護5"
        Me.lbl男性_要介護5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl男性_要介護5.Size = New System.Drawing.Size(66, 18)
        Me.lbl男性_要介護5.Text = "男性_要介護5"
        '
        'lbl男性_要支援1
        '
        Me.lbl男性_要支援1.Location = New System.Drawing.Point(290, 130)
        Me.lbl男性_要支援1.Name = "lbl男性_要支援1"
        Me.lbl男性_要支援1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl男性_要支援1.Size = New System.Drawing.Size(66, 18)
        Me.lbl男性_要支援1.Text = "男性_要支援1"
        '
        'lbl男性_要支援2
        '
        Me.lbl男性_要支援2.Location = New System.Drawing.Point(290, 152)
        Me.lbl男性_要支援2.Name = "lbl男性_要支援2"
        Me.lbl男性_要支援2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl男性_要支援2.Size = New System.Drawing.Size(66, 18)
        Me.lbl男性_要支援2.Text = "男性_要支援2"
        '
        'lbl総合計
        '
        Me.lbl総合計.Location = New System.Drawing.Point(690, 218)
        Me.lbl総合計.Name = "lbl総合計"
        Me.lbl総合計.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl総合計.Size = New System.Drawing.Size(80, 18)
        Me.lbl総合計.Text = "総合計"
        '
        'lbl要介護合計
        '
        Me.lbl要介護合計.Location = New System.Drawing.Point(690, 152)
        Me.lbl要介護合計.Name = "lbl要介護合計"
        Me.lbl要介護合計.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl要介護合計.Size = New System.Drawing.Size(80, 18)
        Me.lbl要介護合計.Text = "要介護合計"
        '
        'lbl要支援合計
        '
        Me.lbl要支援合計.Location = New System.Drawing.Point(690, 130)
        Me.lbl要支援合計.Name = "lbl要支援合計"
        Me.lbl要支援合計.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl要支援合計.Size = New System.Drawing.Size(80, 18)
        Me.lbl要支援合計.Text = "要支援合計"
        '
        'panel色その他
        '
        Me.panel色その他.Location = New System.Drawing.Point(180, 519)
        Me.panel色その他.Name = "panel色その他"
        Me.panel色その他.Size = New System.Drawing.Size(14, 12)
        Me.panel色その他.BackColor = Color.FromArgb(79, 129, 189)
        '
        'panel色その他家族と同居など
        '
        Me.panel色その他家族と同居など.Location = New System.Drawing.Point(672, 453)
        Me.panel色その他家族と同居など.Name = "panel色その他家族と同居など"
        Me.panel色その他家族と同居など.Size = New System.Drawing.Size(14, 12)
        Me.panel色その他家族と同居など.BackColor = Color.FromArgb(192, 80, 77)
        '
        'panel色ひとり暮らし
        '
        Me.panel色ひとり暮らし.Location = New System.Drawing.Point(672, 409)
        Me.panel色ひとり暮らし.Name = "panel色ひとり暮らし"
        Me.panel色ひとり暮らし.Size = New System.Drawing.Size(14, 12)
        Me.panel色ひとり暮らし.BackColor = Color.FromArgb(155, 187, 89)
        '
        'panel色不明
        '
        Me.panel色不明.Location = New System.Drawing.Point(200, 309)
        Me.panel色不明.Name = "panel色不明"
        Me.panel色不明.Size = New System.Drawing.Size(14, 12)
        Me.panel色不明.BackColor = Color.FromArgb(128, 100, 162)
        '
        'panel色事業対象者
        '
        Me.panel色事業対象者.Location = New System.Drawing.Point(200, 287)
        Me.panel色事業対象者.Name = "panel色事業対象者"
        Me.panel色事業対象者.Size = New System.Drawing.Size(14, 12)
        Me.panel色事業対象者.BackColor = Color.FromArgb(75, 172, 198)
        '
        'panel色変更申請中
        '
        Me.panel色変更申請中.Location = New System.Drawing.Point(180, 431)
        Me.panel色変更申請中.Name = "panel色変更申請中"
        Me.panel色変更申請中.Size = New System.Drawing.Size(14, 12)
        Me.panel色変更申請中.BackColor = Color.FromArgb(247, 150, 70)
        '
        'panel色夫婦のみ世帯
        '
        Me.panel色夫婦のみ世帯.Location = New System.Drawing.Point(672, 431)
        Me.panel色夫婦のみ世帯.Name = "panel色夫婦のみ世帯"
        Me.panel色夫婦のみ世帯.Size = New System.Drawing.Size(14, 12)
        Me.panel色夫婦のみ世帯.BackColor = Color.FromArgb(44, 77, 117)
        '
        'panel色新規申請中
        '
        Me.panel色新規申請中.Location = New System.Drawing.Point(180, 409)
        Me.panel色新規申請中.Name = "panel色新規申請中"
        Me.panel色新規申請中.Size = New System.Drawing.Size(14, 12)
        Me.panel色新規申請中.BackColor = Color.FromArgb(119, 44, 42)
        '
        'panel色更新申請中
        '
        Me.panel色更新申請中.Location = New System.Drawing.Point(180, 453)
        Me.panel色更新申請中.Name = "panel色更新申請中"
        Me.panel色更新申請中.Size = New System.Drawing.Size(14, 12)
        Me.panel色更新申請中.BackColor = Color.FromArgb(95, 117, 48)
        '
        'panel色未設定
        '
        Me.panel色未設定.Location = New System.Drawing.Point(672, 475)
        Me.panel色未設定.Name = "panel色未設定"
        Me.panel色未設定.Size = New System.Drawing.Size(14, 12)
        Me.panel色未設定.BackColor = Color.FromArgb(77, 59, 98)
        '
        'panel色要介護1
        '
        Me.panel色要介護1.Location = New System.Drawing.Point(200, 177)
        Me.panel色要介護1.Name = "panel色要介護1"
        Me.panel色要介護1.Size = New System.Drawing.Size(14, 12)
        Me.panel色要介護1.BackColor = Color.FromArgb(79, 129, 189)
        '
        'panel色要介護2
        '
        Me.panel色要介護2.Location = New System.Drawing.Point(200, 199)
        Me.panel色要介護2.Name = "panel色要介護2"
        Me.panel色要介護2.Size = New System.Drawing.Size(14, 12)
        Me.panel色要介護2.BackColor = Color.FromArgb(192, 80, 77)
        '
        'panel色要介護3
        '
        Me.panel色要介護3.Location = New System.Drawing.Point(200, 221)
        Me.panel色要介護3.Name = "panel色要介護3"
        Me.panel色要介護3.Size = New System.Drawing.Size(14, 12)
        Me.panel色要介護3.BackColor = Color.FromArgb(155, 187, 89)
        '
        'panel色要介護4
        '
        Me.panel色要介護4.Location = New System.Drawing.Point(200, 243)
        Me.panel色要介護4.Name = "panel色要介護4"
        Me.panel色要介護4.Size = New System.Drawing.Size(14, 12)
        Me.panel色要介護4.BackColor = Color.FromArgb(128, 100, 162)
        '
        'panel色要介護5
        '
        Me.panel色要介護5.Location = New System.Drawing.Point(200, 265)
        Me.panel色要介護5.Name = "panel色要介護5"
        Me.panel色要介護5.Size = New System.Drawing.Size(14, 12)
        Me.panel色要介護5.BackColor = Color.FromArgb(75, 172, 198)
        '
        'panel色要支援1
        '
        Me.panel色要支援1.Location = New System.Drawing.Point(200, 133)
        Me.panel色要支援1.Name = "panel色要支援1"
        Me.panel色要支援1.Size = New System.Drawing.Size(14, 12)
        Me.panel色要支援1.BackColor = Color.FromArgb(247, 150, 70)
        '
        'panel色要支援2
        '
        Me.panel色要支援2.Location = New System.Drawing.Point(200, 155)
        Me.panel色要支援2.Name = "panel色要支援2"
        Me.panel色要支援2.Size = New System.Drawing.Size(14, 12)
        Me.panel色要支援2.BackColor = Color.FromArgb(44, 77, 117)
        '
        'panel色認定済み
        '
        Me.panel色認定済み.Location = New System.Drawing.Point(180, 475)
        Me.panel色認定済み.Name = "panel色認定済み"
        Me.panel色認定済み.Size = New System.Drawing.Size(14, 12)
        Me.panel色認定済み.BackColor = Color.FromArgb(119, 44, 42)
        '
        'panel色認定済み_期限
        '
        Me.panel色認定済み_期限.Location = New System.Drawing.Point(180, 497)
        Me.panel色認定済み_期限.Name = "panel色認定済み_期限"
        Me.panel色認定済み_期限.Size = New System.Drawing.Size(14, 12)
        Me.panel色認定済み_期限.BackColor = Color.FromArgb(95, 117, 48)
        '
        'pic背景_機能説明
        '
        Me.pic背景_機能説明.Name = "pic背景_機能説明"
        Me.pic背景_機能説明.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'lbl見出し1
        '
        Me.lbl見出し1.Location = New System.Drawing.Point(290, 108)
        Me.lbl見出し1.Size = New System.Drawing.Size(66, 18)
        Me.lbl見出し1.Text = "男性"
        Me.lbl見出し1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lbl見出し1.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lbl見出し1.Name = "lbl見出し1"
        '
        'lbl見出し2
        '
        Me.lbl見出し2.Location = New System.Drawing.Point(360, 108)
        Me.lbl見出し2.Size = New System.Drawing.Size(66, 18)
        Me.lbl見出し2.Text = "女性"
        Me.lbl見出し2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lbl見出し2.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lbl見出し2.Name = "lbl見出し2"
        '
        'lbl見出し3
        '
        Me.lbl見出し3.Location = New System.Drawing.Point(430, 108)
        Me.lbl見出し3.Size = New System.Drawing.Size(66, 18)
        Me.lbl見出し3.Text = "合計"
        Me.lbl見出し3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lbl見出し3.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lbl見出し3.Name = "lbl見出し3"
        '
        'lbl見出し4
        '
        Me.lbl見出し4.Location = New System.Drawing.Point(500, 108)
        Me.lbl見出し4.Size = New System.Drawing.Size(66, 18)
        Me.lbl見出し4.Text = "割合"
        Me.lbl見出し4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lbl見出し4.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lbl見出し4.Name = "lbl見出し4"
        '
        'lbl見出し5
        '
        Me.lbl見出し5.Location = New System.Drawing.Point(220, 130)
        Me.lbl見出し5.Size = New System.Drawing.Size(70, 18)
        Me.lbl見出し5.Text = "要支援１"
        Me.lbl見出し5.Name = "lbl見出し5"
        '
        'lbl見出し6
        '
        Me.lbl見出し6.Location = New System.Drawing.Point(220, 152)
        Me.lbl見出し6.Size = New System.Drawing.Size(70, 18)
        Me.lbl見出し6.Text = "要支援２"
        Me.lbl見出し6.Name = "lbl見出し6"
        '
        'lbl見出し7
        '
        Me.lbl見出し7.Location = New System.Drawing.Point(220, 174)
        Me.lbl見出し7.Size = New System.Drawing.Size(70, 18)
        Me.lbl見出し7.Text = "要介護１"
        Me.lbl見出し7.Name = "lbl見出し7"
        '
        'lbl見出し8
        '
        Me.lbl見出し8.Location = New System.Drawing.Point(220, 196)
        Me.lbl見出し8.Size = New System.Drawing.Size(70, 18)
        Me.lbl見出し8.Text = "要介護２"
        Me.lbl見出し8.Name = "lbl見出し8"
        '
        'lbl見出し9
        '
        Me.lbl見出し9.Location = New System.Drawing.Point(220, 218)
        Me.lbl見出し9.Size = New System.Drawing.Size(70, 18)
        Me.lbl見出し9.Text = "要介護３"
        Me.lbl見出し9.Name = "lbl見出し9"
        '
        'lbl見出し10
        '
        Me.lbl見出し10.Location = New System.Drawing.Point(220, 240)
        Me.lbl見出し10.Size = New System.Drawing.Size(70, 18)
        Me.lbl見出し10.Text = "要介護４"
        Me.lbl見出し10.Name = "lbl見出し10"
        '
        'lbl見出し11
        '
        Me.lbl見出し11.Location = New System.Drawing.Point(220, 262)
        Me.lbl見出し11.Size = New System.Drawing.Size(70, 18)
        Me.lbl見出し11.Text = "要介護５"
        Me.lbl見出し11.Name = "lbl見出し11"
        '
        'lbl見出し12
        '
        Me.lbl見出し12.Location = New System.Drawing.Point(220, 284)
        Me.lbl見出し12.Size = New System.Drawing.Size(70, 18)
        Me.lbl見出し12.Text = "事業対象者"
        Me.lbl見出し12.Name = "lbl見出し12"
        '
        'lbl見出し13
        '
        Me.lbl見出し13.Location = New System.Drawing.Point(220, 306)
        Me.lbl見出し13.Size = New System.Drawing.Size(70, 18)
        Me.lbl見出し13.Text = "不明"
        Me.lbl見出し13.Name = "lbl見出し13"
        '
        'lbl見出し14
        '
        Me.lbl見出し14.Location = New System.Drawing.Point(220, 332)
        Me.lbl見出し14.Size = New System.Drawing.Size(70, 18)
        Me.lbl見出し14.Text = "平均年齢"
        Me.lbl見出し14.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lbl見出し14.Name = "lbl見出し14"
        '
        'lbl見出し15
        '
        Me.lbl見出し15.Location = New System.Drawing.Point(600, 108)
        Me.lbl見出し15.Size = New System.Drawing.Size(170, 18)
        Me.lbl見出し15.Text = "合計"
        Me.lbl見出し15.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lbl見出し15.Name = "lbl見出し15"
        '
        'lbl見出し16
        '
        Me.lbl見出し16.Location = New System.Drawing.Point(600, 130)
        Me.lbl見出し16.Size = New System.Drawing.Size(90, 18)
        Me.lbl見出し16.Text = "要支援"
        Me.lbl見出し16.Name = "lbl見出し16"
        '
        'lbl見出し17
        '
        Me.lbl見出し17.Location = New System.Drawing.Point(600, 152)
        Me.lbl見出し17.Size = New System.Drawing.Size(90, 18)
        Me.lbl見出し17.Text = "要介護"
        Me.lbl見出し17.Name = "lbl見出し17"
        '
        'lbl見出し18
        '
        Me.lbl見出し18.Location = New System.Drawing.Point(600, 174)
        Me.lbl見出し18.Size = New System.Drawing.Size(90, 18)
        Me.lbl見出し18.Text = "事業対象者"
        Me.lbl見出し18.Name = "lbl見出し18"
        '
        'lbl見出し19
        '
        Me.lbl見出し19.Location = New System.Drawing.Point(600, 196)
        Me.lbl見出し19.Size = New System.Drawing.Size(90, 18)
        Me.lbl見出し19.Text = "不明"
        Me.lbl見出し19.Name = "lbl見出し19"
        '
        'lbl見出し20
        '
        Me.lbl見出し20.Location = New System.Drawing.Point(600, 218)
        Me.lbl見出し20.Size = New System.Drawing.Size(90, 18)
        Me.lbl見出し20.Text = "総合計"
        Me.lbl見出し20.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lbl見出し20.Name = "lbl見出し20"
        '
        'lbl見出し21
        '
        Me.lbl見出し21.Location = New System.Drawing.Point(8, 360)
        Me.lbl見出し21.Size = New System.Drawing.Size(200, 18)
        Me.lbl見出し21.Text = "申請区分"
        Me.lbl見出し21.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lbl見出し21.Name = "lbl見出し21"
        '
        'lbl見出し22
        '
        Me.lbl見出し22.Location = New System.Drawing.Point(330, 384)
        Me.lbl見出し22.Size = New System.Drawing.Size(66, 18)
        Me.lbl見出し22.Text = "人数"
        Me.lbl見出し22.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lbl見出し22.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lbl見出し22.Name = "lbl見出し22"
        '
        'lbl見出し23
        '
        Me.lbl見出し23.Location = New System.Drawing.Point(400, 384)
        Me.lbl見出し23.Size = New System.Drawing.Size(66, 18)
        Me.lbl見出し23.Text = "割合"
        Me.lbl見出し23.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lbl見出し23.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lbl見出し23.Name = "lbl見出し23"
        '
        'lbl見出し24
        '
        Me.lbl見出し24.Location = New System.Drawing.Point(200, 406)
        Me.lbl見出し24.Size = New System.Drawing.Size(130, 18)
        Me.lbl見出し24.Text = "新規申請中"
        Me.lbl見出し24.Name = "lbl見出し24"
        '
        'lbl見出し25
        '
        Me.lbl見出し25.Location = New System.Drawing.Point(200, 428)
        Me.lbl見出し25.Size = New System.Drawing.Size(130, 18)
        Me.lbl見出し25.Text = "変更申請中"
        Me.lbl見出し25.Name = "lbl見出し25"
        '
        'lbl見出し26
        '
        Me.lbl見出し26.Location = New System.Drawing.Point(200, 450)
        Me.lbl見出し26.Size = New System.Drawing.Size(130, 18)
        Me.lbl見出し26.Text = "更新申請中"
        Me.lbl見出し26.Name = "lbl見出し26"
        '
        'lbl見出し27
        '
        Me.lbl見出し27.Location = New System.Drawing.Point(200, 472)
        Me.lbl見出し27.Size = New System.Drawing.Size(130, 18)
        Me.lbl見出し27.Text = "認定済み"
        Me.lbl見出し27.Name = "lbl見出し27"
        '
        'lbl見出し28
        '
        Me.lbl見出し28.Location = New System.Drawing.Point(200, 494)
        Me.lbl見出し28.Size = New System.Drawing.Size(130, 18)
        Me.lbl見出し28.Text = "認定済み（期限間近）"
        Me.lbl見出し28.Name = "lbl見出し28"
        '
        'lbl見出し29
        '
        Me.lbl見出し29.Location = New System.Drawing.Point(200, 516)
        Me.lbl見出し29.Size = New System.Drawing.Size(130, 18)
        Me.lbl見出し29.Text = "その他"
        Me.lbl見出し29.Name = "lbl見出し29"
        '
        'lbl見出し30
        '
        Me.lbl見出し30.Location = New System.Drawing.Point(500, 360)
        Me.lbl見出し30.Size = New System.Drawing.Size(200, 18)
        Me.lbl見出し30.Text = "世帯類型"
        Me.lbl見出し30.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lbl見出し30.Name = "lbl見出し30"
        '
        'lbl見出し31
        '
        Me.lbl見出し31.Location = New System.Drawing.Point(830, 384)
        Me.lbl見出し31.Size = New System.Drawing.Size(66, 18)
        Me.lbl見出し31.Text = "人数"
        Me.lbl見出し31.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lbl見出し31.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lbl見出し31.Name = "lbl見出し31"
        '
        'lbl見出し32
        '
        Me.lbl見出し32.Location = New System.Drawing.Point(900, 384)
        Me.lbl見出し32.Size = New System.Drawing.Size(66, 18)
        Me.lbl見出し32.Text = "割合"
        Me.lbl見出し32.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lbl見出し32.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lbl見出し32.Name = "lbl見出し32"
        '
        'lbl見出し33
        '
        Me.lbl見出し33.Location = New System.Drawing.Point(692, 406)
        Me.lbl見出し33.Size = New System.Drawing.Size(138, 18)
        Me.lbl見出し33.Text = "ひとり暮らし"
        Me.lbl見出し33.Name = "lbl見出し33"
        '
        'lbl見出し34
        '
        Me.lbl見出し34.Location = New System.Drawing.Point(692, 428)
        Me.lbl見出し34.Size = New System.Drawing.Size(138, 18)
        Me.lbl見出し34.Text = "夫婦のみ世帯"
        Me.lbl見出し34.Name = "lbl見出し34"
        '
        'lbl見出し35
        '
        Me.lbl見出し35.Location = New System.Drawing.Point(692, 450)
        Me.lbl見出し35.Size = New System.Drawing.Size(138, 18)
        Me.lbl見出し35.Text = "その他家族と同居など"
        Me.lbl見出し35.Name = "lbl見出し35"
        '
        'lbl見出し36
        '
        Me.lbl見出し36.Location = New System.Drawing.Point(692, 472)
        Me.lbl見出し36.Size = New System.Drawing.Size(138, 18)
        Me.lbl見出し36.Text = "未設定"
        Me.lbl見出し36.Name = "lbl見出し36"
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
    Friend WithEvents lbl見出し1 As System.Windows.Forms.Label
    Friend WithEvents lbl見出し2 As System.Windows.Forms.Label
    Friend WithEvents lbl見出し3 As System.Windows.Forms.Label
    Friend WithEvents lbl見出し4 As System.Windows.Forms.Label
    Friend WithEvents lbl見出し5 As System.Windows.Forms.Label
    Friend WithEvents lbl見出し6 As System.Windows.Forms.Label
    Friend WithEvents lbl見出し7 As System.Windows.Forms.Label
    Friend WithEvents lbl見出し8 As System.Windows.Forms.Label
    Friend WithEvents lbl見出し9 As System.Windows.Forms.Label
    Friend WithEvents lbl見出し10 As System.Windows.Forms.Label
    Friend WithEvents lbl見出し11 As System.Windows.Forms.Label
    Friend WithEvents lbl見出し12 As System.Windows.Forms.Label
    Friend WithEvents lbl見出し13 As System.Windows.Forms.Label
    Friend WithEvents lbl見出し14 As System.Windows.Forms.Label
    Friend WithEvents lbl見出し15 As System.Windows.Forms.Label
    Friend WithEvents lbl見出し16 As System.Windows.Forms.Label
    Friend WithEvents lbl見出し17 As System.Windows.Forms.Label
    Friend WithEvents lbl見出し18 As System.Windows.Forms.Label
    Friend WithEvents lbl見出し19 As System.Windows.Forms.Label
    Friend WithEvents lbl見出し20 As System.Windows.Forms.Label
    Friend WithEvents lbl見出し21 As System.Windows.Forms.Label
    Friend WithEvents lbl見出し22 As System.Windows.Forms.Label
    Friend WithEvents lbl見出し23 As System.Windows.Forms.Label
    Friend WithEvents lbl見出し24 As System.Windows.Forms.Label
    Friend WithEvents lbl見出し25 As System.Windows.Forms.Label
    Friend WithEvents lbl見出し26 As System.Windows.Forms.Label
    Friend WithEvents lbl見出し27 As System.Windows.Forms.Label
    Friend WithEvents lbl見出し28 As System.Windows.Forms.Label
    Friend WithEvents lbl見出し29 As System.Windows.Forms.Label
    Friend WithEvents lbl見出し30 As System.Windows.Forms.Label
    Friend WithEvents lbl見出し31 As System.Windows.Forms.Label
    Friend WithEvents lbl見出し32 As System.Windows.Forms.Label
    Friend WithEvents lbl見出し33 As System.Windows.Forms.Label
    Friend WithEvents lbl見出し34 As System.Windows.Forms.Label
    Friend WithEvents lbl見出し35 As System.Windows.Forms.Label
    Friend WithEvents lbl見出し36 As System.Windows.Forms.Label
End Class
