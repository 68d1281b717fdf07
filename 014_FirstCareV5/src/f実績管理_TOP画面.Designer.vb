<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class f実績管理_TOP画面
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
        Me.btn表示内容_機能説明 = New FirstCareV5.MyButton()
        Me.btn表示内容_統計情報 = New FirstCareV5.MyButton()
        Me.btn表示内容_設定現況 = New FirstCareV5.MyButton()
        Me.zBase機能説明 = New System.Windows.Forms.Panel()
        Me.zBase統計情報 = New System.Windows.Forms.Panel()
        Me.zBase設定現況 = New System.Windows.Forms.Panel()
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
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Myサービス種類ボタン1 = New FirstCareV5.Myサービス種類ボタン()
        Me.My円グラフ_世帯類型比率 = New FirstCareV5.My円グラフ()
        Me.My円グラフ_利用者実施チェック状況 = New FirstCareV5.My円グラフ()
        Me.My円グラフ_前年同月 = New FirstCareV5.My円グラフ()
        Me.My円グラフ_基準年月 = New FirstCareV5.My円グラフ()
        Me.My円グラフ_実績状態設定状況 = New FirstCareV5.My円グラフ()
        Me.My円グラフ_提供事業所実績報告確認状況 = New FirstCareV5.My円グラフ()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.cmb対象年月 = New System.Windows.Forms.ComboBox()
        Me.grp介護支援専門員１人当たりの平均給付管理件数 = New System.Windows.Forms.GroupBox()
        Me.grp事業所状況 = New System.Windows.Forms.GroupBox()
        Me.lbl人数_その他家族と同居など = New System.Windows.Forms.Label()
        Me.lbl人数_ひとり暮らし = New System.Windows.Forms.Label()
        Me.lbl人数_チェックなし = New System.Windows.Forms.Label()
        Me.lbl人数_チェック状況データなし = New System.Windows.Forms.Label()
        Me.lbl人数_一部あり = New System.Windows.Forms.Label()
        Me.lbl人数_全チェック = New System.Windows.Forms.Label()
        Me.lbl人数_前年同月_事業 = New System.Windows.Forms.Label()
        Me.lbl人数_前年同月_合計 = New System.Windows.Forms.Label()
        Me.lbl人数_前年同月_要介護1 = New System.Windows.Forms.Label()
        Me.lbl人数_前年同月_要介護2 = New System.Windows.Forms.Label()
        Me.lbl人数_前年同月_要介護3 = New System.Windows.Forms.Label()
        Me.lbl人数_前年同月_要介護4 = New System.Windows.Forms.Label()
        Me.lbl人数_前年同月_要介護5 = New System.Windows.Forms.Label()
        Me.lbl人数_前年同月_要支援1 = New System.Windows.Forms.Label()
        Me.lbl人数_前年同月_要支援2 = New System.Windows.Forms.Label()
        Me.lbl人数_前年同月合計 = New System.Windows.Forms.Label()
        Me.lbl人数_基準年月_事業 = New System.Windows.Forms.Label()
        Me.lbl人数_基準年月_合計 = New System.Windows.Forms.Label()
        Me.lbl人数_基準年月_要介護1 = New System.Windows.Forms.Label()
        Me.lbl人数_基準年月_要介護2 = New System.Windows.Forms.Label()
        Me.lbl人数_基準年月_要介護3 = New System.Windows.Forms.Label()
        Me.lbl人数_基準年月_要介護4 = New System.Windows.Forms.Label()
        Me.lbl人数_基準年月_要介護5 = New System.Windows.Forms.Label()
        Me.lbl人数_基準年月_要支援1 = New System.Windows.Forms.Label()
        Me.lbl人数_基準年月_要支援2 = New System.Windows.Forms.Label()
        Me.lbl人数_基準年月合計 = New System.Windows.Forms.Label()
        Me.lbl人数_夫婦のみ世帯 = New System.Windows.Forms.Label()
        Me.lbl人数_暫定状態 = New System.Windows.Forms.Label()
        Me.lbl人数_未設定 = New System.Windows.Forms.Label()
        Me.lbl人数_確定状態 = New System.Windows.Forms.Label()
        Me.lbl人数_設定状況データなし = New System.Windows.Forms.Label()
        Me.lbl件数_一部報告 = New System.Windows.Forms.Label()
        Me.lbl件数_報告完了 = New System.Windows.Forms.Label()
        Me.lbl件数_未報告 = New System.Windows.Forms.Label()
        Me.lbl全事業所数 = New System.Windows.Forms.Label()
        Me.lbl全利用者数 = New System.Windows.Forms.Label()
        Me.lbl割合_その他家族と同居など = New System.Windows.Forms.Label()
        Me.lbl割合_ひとり暮らし = New System.Windows.Forms.Label()
        Me.lbl割合_チェックなし = New System.Windows.Forms.Label()
        Me.lbl割合_チェック状況データなし = New System.Windows.Forms.Label()
        Me.lbl割合_一部あり = New System.Windows.Forms.Label()
        Me.lbl割合_一部報告 = New System.Windows.Forms.Label()
        Me.lbl割合_全チェック = New System.Windows.Forms.Label()
        Me.lbl割合_前年同月_事業 = New System.Windows.Forms.Label()
        Me.lbl割合_前年同月_要介護1 = New System.Windows.Forms.Label()
        Me.lbl割合_前年同月_要介護2 = New System.Windows.Forms.Label()
        Me.lbl割合_前年同月_要介護3 = New System.Windows.Forms.Label()
        Me.lbl割合_前年同月_要介護4 = New System.Windows.Forms.Label()
        Me.lbl割合_前年同月_要介護5 = New System.Windows.Forms.Label()
        Me.lbl割合_前年同月_要支援1 = New System.Windows.Forms.Label()
        Me.lbl割合_前年同月_要支援2 = New System.Windows.Forms.Label()
        Me.lbl割合_基準年月_事業 = New System.Windows.Forms.Label()
        Me.lbl割合_基準年月_要介護1 = New System.Windows.Forms.Label()
        Me.lbl割合_基準年月_要介護2 = New System.Windows.Forms.Label()
        Me.lbl割合_基準年月_要介護3 = New System.Windows.Forms.Label()
        Me.lbl割合_基準年月_要介護4 = New System.Windows.Forms.Label()
        Me.lbl割合_基準年月_要介護5 = New System.Windows.Forms.Label()
        Me.lbl割合_基準年月_要支援1 = New System.Windows.Forms.Label()
        Me.lbl割合_基準年月_要支援2 = New System.Windows.Forms.Label()
        Me.lbl割合_報告完了 = New System.Windows.Forms.Label()
        Me.lbl割合_夫婦のみ世帯 = New System.Windows.Forms.Label()
        Me.lbl割合_暫定状態 = New System.Windows.Forms.Label()
        Me.lbl割合_未報告 = New System.Windows.Forms.Label()
        Me.lbl割合_未設定 = New System.Windows.Forms.Label()
        Me.lbl割合_比率 = New System.Windows.Forms.Label()
        Me.lbl割合_確定状態 = New System.Windows.Forms.Label()
        Me.lbl割合_設定状況データなし = New System.Windows.Forms.Label()
        Me.lbl勤務時間延べ時間数 = New System.Windows.Forms.Label()
        Me.lbl女性人数_基準年月_事業 = New System.Windows.Forms.Label()
        Me.lbl女性人数_基準年月_合計 = New System.Windows.Forms.Label()
        Me.lbl女性人数_基準年月_要介護1 = New System.Windows.Forms.Label()
        Me.lbl女性人数_基準年月_要介護2 = New System.Windows.Forms.Label()
        Me.lbl女性人数_基準年月_要介護3 = New System.Windows.Forms.Label()
        Me.lbl女性人数_基準年月_要介護4 = New System.Windows.Forms.Label()
        Me.lbl女性人数_基準年月_要介護5 = New System.Windows.Forms.Label()
        Me.lbl女性人数_基準年月_要支援1 = New System.Windows.Forms.Label()
        Me.lbl女性人数_基準年月_要支援2 = New System.Windows.Forms.Label()
        Me.lbl女性割合_基準年月_合計 = New System.Windows.Forms.Label()
        Me.lbl常勤換算算定員数 = New System.Windows.Forms.Label()
        Me.lbl平均給付管理件数 = New System.Windows.Forms.Label()
        Me.lbl提供事業所実績報告確認状況 = New System.Windows.Forms.Label()
        Me.lbl暫定状態 = New System.Windows.Forms.Label()
        Me.lbl無効利用者コメント_統計情報 = New System.Windows.Forms.Label()
        Me.lbl無効利用者コメント_設定現況 = New System.Windows.Forms.Label()
        Me.lbl男性人数_基準年月_事業 = New System.Windows.Forms.Label()
        Me.lbl男性人数_基準年月_合計 = New System.Windows.Forms.Label()
        Me.lbl男性人数_基準年月_要介護1 = New System.Windows.Forms.Label()
        Me.lbl男性人数_基準年月_要介護2 = New System.Windows.Forms.Label()
        Me.lbl男性人数_基準年月_要介護3 = New System.Windows.Forms.Label()
        Me.lbl男性人数_基準年月_要介護4 = New System.Windows.Forms.Label()
        Me.lbl男性人数_基準年月_要介護5 = New System.Windows.Forms.Label()
        Me.lbl男性人数_基準年月_要支援1 = New System.Windows.Forms.Label()
        Me.lbl男性人数_基準年月_要支援2 = New System.Windows.Forms.Label()
        Me.lbl男性割合_基準年月_合計 = New System.Windows.Forms.Label()
        Me.lbl確定状態 = New System.Windows.Forms.Label()
        Me.lbl給付管理延べ件数 = New System.Windows.Forms.Label()
        Me.panel色_その他家族と同居など = New System.Windows.Forms.Panel()
        Me.panel色_ひとり暮らし = New System.Windows.Forms.Panel()
        Me.panel色_チェックなし = New System.Windows.Forms.Panel()
        Me.panel色_チェック状況データなし = New System.Windows.Forms.Panel()
        Me.panel色_一部あり = New System.Windows.Forms.Panel()
        Me.panel色_一部報告 = New System.Windows.Forms.Panel()
        Me.panel色_全チェック = New System.Windows.Forms.Panel()
        Me.panel色_前年同月_事業 = New System.Windows.Forms.Panel()
        Me.panel色_前年同月_要介護1 = New System.Windows.Forms.Panel()
        Me.panel色_前年同月_要介護2 = New System.Windows.Forms.Panel()
        Me.panel色_前年同月_要介護3 = New System.Windows.Forms.Panel()
        Me.panel色_前年同月_要介護4 = New System.Windows.Forms.Panel()
        Me.panel色_前年同月_要介護5 = New System.Windows.Forms.Panel()
        Me.panel色_前年同月_要支援1 = New System.Windows.Forms.Panel()
        Me.panel色_前年同月_要支援2 = New System.Windows.Forms.Panel()
        Me.panel色_基準年月_事業 = New System.Windows.Forms.Panel()
        Me.panel色_基準年月_要介護1 = New System.Windows.Forms.Panel()
        Me.panel色_基準年月_要介護2 = New System.Windows.Forms.Panel()
        Me.panel色_基準年月_要介護3 = New System.Windows.Forms.Panel()
        Me.panel色_基準年月_要介護4 = New System.Windows.Forms.Panel()
        Me.panel色_基準年月_要介護5 = New System.Windows.Forms.Panel()
        Me.panel色_基準年月_要支援1 = New System.Windows.Forms.Panel()
        Me.panel色_基準年月_要支援2 = New System.Windows.Forms.Panel()
        Me.panel色_報告完了 = New System.Windows.Forms.Panel()
        Me.panel色_夫婦のみ世帯 = New System.Windows.Forms.Panel()
        Me.panel色_暫定状態 = New System.Windows.Forms.Panel()
        Me.panel色_未報告 = New System.Windows.Forms.Panel()
        Me.panel色_未設定 = New System.Windows.Forms.Panel()
        Me.panel色_確定状態 = New System.Windows.Forms.Panel()
        Me.pic背景_機能説明 = New System.Windows.Forms.PictureBox()
        Me.zBase事業所状況_割合 = New System.Windows.Forms.Panel()
        Me.zBase基準年月 = New System.Windows.Forms.Panel()
        Me.zBase機能ボタン = New System.Windows.Forms.Panel()
        Me.zBase機能説明.SuspendLayout()
        Me.zBase統計情報.SuspendLayout()
        Me.zBase設定現況.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'btn表示内容_設定現況
        '
        Me.btn表示内容_設定現況.Location = New System.Drawing.Point(324, 46)
        Me.btn表示内容_設定現況.Name = "btn表示内容_設定現況"
        Me.btn表示内容_設定現況.Size = New System.Drawing.Size(150, 28)
        Me.btn表示内容_設定現況.Text = "表示内容_設定現況"
        Me.btn表示内容_設定現況._My文字列 = "設定現況"
        '
        'zBase機能説明
        '
        Me.zBase機能説明.Controls.Add(Me.PictureBox1)
        Me.zBase機能説明.Controls.Add(Me.pic背景_機能説明)
        Me.zBase機能説明.Location = New System.Drawing.Point(482, 8)
        Me.zBase機能説明.Name = "zBase機能説明"
        Me.zBase機能説明.Size = New System.Drawing.Size(60, 28)
        '
        'zBase統計情報
        '
        Me.zBase統計情報.Controls.Add(Me.Label25)
        Me.zBase統計情報.Controls.Add(Me.Myサービス種類ボタン1)
        Me.zBase統計情報.Controls.Add(Me.My円グラフ_世帯類型比率)
        Me.zBase統計情報.Controls.Add(Me.My円グラフ_前年同月)
        Me.zBase統計情報.Controls.Add(Me.My円グラフ_基準年月)
        Me.zBase統計情報.Controls.Add(Me.My円グラフ_提供事業所実績報告確認状況)
        Me.zBase統計情報.Controls.Add(Me.PictureBox2)
        Me.zBase統計情報.Controls.Add(Me.cmb対象年月)
        Me.zBase統計情報.Controls.Add(Me.grp介護支援専門員１人当たりの平均給付管理件数)
        Me.zBase統計情報.Controls.Add(Me.grp事業所状況)
        Me.zBase統計情報.Controls.Add(Me.lbl人数_その他家族と同居など)
        Me.zBase統計情報.Controls.Add(Me.lbl人数_ひとり暮らし)
        Me.zBase設定現況.Controls.Add(Me.lbl人数_一部あり)
        Me.zBase統計情報.Controls.Add(Me.lbl人数_前年同月_事業)
        Me.zBase統計情報.Controls.Add(Me.lbl人数_前年同月_合計)
        Me.zBase統計情報.Controls.Add(Me.lbl人数_前年同月_要介護1)
        Me.zBase統計情報.Controls.Add(Me.lbl人数_前年同月_要介護2)
        Me.zBase統計情報.Controls.Add(Me.lbl人数_前年同月_要介護3)
        Me.zBase統計情報.Controls.Add(Me.lbl人数_前年同月_要介護4)
        Me.zBase統計情報.Controls.Add(Me.lbl人数_前年同月_要介護5)
        Me.zBase統計情報.Controls.Add(Me.lbl人数_前年同月_要支援1)
        Me.zBase統計情報.Controls.Add(Me.lbl人数_前年同月_要支援2)
        Me.zBase統計情報.Controls.Add(Me.lbl人数_前年同月合計)
        Me.zBase統計情報.Controls.Add(Me.lbl人数_基準年月_事業)
        Me.zBase統計情報.Controls.Add(Me.lbl人数_基準年月_合計)
        Me.zBase統計情報.Controls.Add(Me.lbl人数_基準年月_要介護1)
        Me.zBase統計情報.Controls.Add(Me.lbl人数_基準年月_要介護2)
        Me.zBase統計情報.Controls.Add(Me.lbl人数_基準年月_要介護3)
        Me.zBase統計情報.Controls.Add(Me.lbl人数_基準年月_要介護4)
        Me.zBase統計情報.Controls.Add(Me.lbl人数_基準年月_要介護5)
        Me.zBase統計情報.Controls.Add(Me.lbl人数_基準年月_要支援1)
        Me.zBase統計情報.Controls.Add(Me.lbl人数_基準年月_要支援2)
        Me.zBase統計情報.Controls.Add(Me.lbl人数_基準年月合計)
        Me.zBase統計情報.Controls.Add(Me.lbl人数_夫婦のみ世帯)
        Me.zBase統計情報.Controls.Add(Me.lbl件数_一部報告)
        Me.zBase統計情報.Controls.Add(Me.lbl件数_報告完了)
        Me.zBase統計情報.Controls.Add(Me.lbl件数_未報告)
        Me.zBase統計情報.Controls.Add(Me.lbl全事業所数)
        Me.zBase統計情報.Controls.Add(Me.lbl全利用者数)
        Me.zBase統計情報.Controls.Add(Me.lbl割合_その他家族と同居など)
        Me.zBase統計情報.Controls.Add(Me.lbl割合_ひとり暮らし)
        Me.zBase設定現況.Controls.Add(Me.lbl割合_一部あり)
        Me.zBase統計情報.Controls.Add(Me.lbl割合_一部報告)
        Me.zBase統計情報.Controls.Add(Me.lbl割合_前年同月_事業)
        Me.zBase統計情報.Controls.Add(Me.lbl割合_前年同月_要介護1)
        Me.zBase統計情報.Controls.Add(Me.lbl割合_前年同月_要介護2)
        Me.zBase統計情報.Controls.Add(Me.lbl割合_前年同月_要介護3)
        Me.zBase統計情報.Controls.Add(Me.lbl割合_前年同月_要介護4)
        Me.zBase統計情報.Controls.Add(Me.lbl割合_前年同月_要介護5)
        Me.zBase統計情報.Controls.Add(Me.lbl割合_前年同月_要支援1)
        Me.zBase統計情報.Controls.Add(Me.lbl割合_前年同月_要支援2)
        Me.zBase統計情報.Controls.Add(Me.lbl割合_基準年月_事業)
        Me.zBase統計情報.Controls.Add(Me.lbl割合_基準年月_要介護1)
        Me.zBase統計情報.Controls.Add(Me.lbl割合_基準年月_要介護2)
        Me.zBase統計情報.Controls.Add(Me.lbl割合_基準年月_要介護3)
        Me.zBase統計情報.Controls.Add(Me.lbl割合_基準年月_要介護4)
        Me.zBase統計情報.Controls.Add(Me.lbl割合_基準年月_要介護5)
        Me.zBase統計情報.Controls.Add(Me.lbl割合_基準年月_要支援1)
        Me.zBase統計情報.Controls.Add(Me.lbl割合_基準年月_要支援2)
        Me.zBase統計情報.Controls.Add(Me.lbl割合_報告完了)
        Me.zBase統計情報.Controls.Add(Me.lbl割合_夫婦のみ世帯)
        Me.zBase統計情報.Controls.Add(Me.lbl割合_未報告)
        Me.zBase統計情報.Controls.Add(Me.lbl割合_比率)
        Me.zBase統計情報.Controls.Add(Me.lbl勤務時間延べ時間数)
        Me.zBase統計情報.Controls.Add(Me.lbl女性人数_基準年月_事業)
        Me.zBase統計情報.Controls.Add(Me.lbl女性人数_基準年月_合計)
        Me.zBase統計情報.Controls.Add(Me.lbl女性人数_基準年月_要介護1)
        Me.zBase統計情報.Controls.Add(Me.lbl女性人数_基準年月_要介護2)
        Me.zBase統計情報.Controls.Add(Me.lbl女性人数_基準年月_要介護3)
        Me.zBase統計情報.Controls.Add(Me.lbl女性人数_基準年月_要介護4)
        Me.zBase統計情報.Controls.Add(Me.lbl女性人数_基準年月_要介護5)
        Me.zBase統計情報.Controls.Add(Me.lbl女性人数_基準年月_要支援1)
        Me.zBase統計情報.Controls.Add(Me.lbl女性人数_基準年月_要支援2)
        Me.zBase統計情報.Controls.Add(Me.lbl女性割合_基準年月_合計)
        Me.zBase統計情報.Controls.Add(Me.lbl常勤換算算定員数)
        Me.zBase統計情報.Controls.Add(Me.lbl平均給付管理件数)
        Me.zBase統計情報.Controls.Add(Me.lbl提供事業所実績報告確認状況)
        Me.zBase統計情報.Controls.Add(Me.lbl無効利用者コメント_統計情報)
        Me.zBase統計情報.Controls.Add(Me.lbl男性人数_基準年月_事業)
        Me.zBase統計情報.Controls.Add(Me.lbl男性人数_基準年月_合計)
        Me.zBase統計情報.Controls.Add(Me.lbl男性人数_基準年月_要介護1)
        Me.zBase統計情報.Controls.Add(Me.lbl男性人数_基準年月_要介護2)
        Me.zBase統計情報.Controls.Add(Me.lbl男性人数_基準年月_要介護3)
        Me.zBase統計情報.Controls.Add(Me.lbl男性人数_基準年月_要介護4)
        Me.zBase統計情報.Controls.Add(Me.lbl男性人数_基準年月_要介護5)
        Me.zBase統計情報.Controls.Add(Me.lbl男性人数_基準年月_要支援1)
        Me.zBase統計情報.Controls.Add(Me.lbl男性人数_基準年月_要支援2)
        Me.zBase統計情報.Controls.Add(Me.lbl男性割合_基準年月_合計)
        Me.zBase統計情報.Controls.Add(Me.lbl給付管理延べ件数)
        Me.zBase統計情報.Controls.Add(Me.panel色_その他家族と同居など)
        Me.zBase統計情報.Controls.Add(Me.panel色_ひとり暮らし)
        Me.zBase設定現況.Controls.Add(Me.panel色_一部あり)
        Me.zBase統計情報.Controls.Add(Me.panel色_一部報告)
        Me.zBase統計情報.Controls.Add(Me.panel色_前年同月_事業)
        Me.zBase統計情報.Controls.Add(Me.panel色_前年同月_要介護1)
        Me.zBase統計情報.Controls.Add(Me.panel色_前年同月_要介護2)
        Me.zBase統計情報.Controls.Add(Me.panel色_前年同月_要介護3)
        Me.zBase統計情報.Controls.Add(Me.panel色_前年同月_要介護4)
        Me.zBase統計情報.Controls.Add(Me.panel色_前年同月_要介護5)
        Me.zBase統計情報.Controls.Add(Me.panel色_前年同月_要支援1)
        Me.zBase統計情報.Controls.Add(Me.panel色_前年同月_要支援2)
        Me.zBase統計情報.Controls.Add(Me.panel色_基準年月_事業)
        Me.zBase統計情報.Controls.Add(Me.panel色_基準年月_要介護1)
        Me.zBase統計情報.Controls.Add(Me.panel色_基準年月_要介護2)
        Me.zBase統計情報.Controls.Add(Me.panel色_基準年月_要介護3)
        Me.zBase統計情報.Controls.Add(Me.panel色_基準年月_要介護4)
        Me.zBase統計情報.Controls.Add(Me.panel色_基準年月_要介護5)
        Me.zBase統計情報.Controls.Add(Me.panel色_基準年月_要支援1)
        Me.zBase統計情報.Controls.Add(Me.panel色_基準年月_要支援2)
        Me.zBase統計情報.Controls.Add(Me.panel色_報告完了)
        Me.zBase統計情報.Controls.Add(Me.panel色_夫婦のみ世帯)
        Me.zBase統計情報.Controls.Add(Me.panel色_未報告)
        Me.zBase統計情報.Controls.Add(Me.zBase事業所状況_割合)
        Me.zBase統計情報.Controls.Add(Me.zBase基準年月)
        Me.zBase統計情報.Controls.Add(Me.zBase機能ボタン)
        Me.zBase統計情報.Location = New System.Drawing.Point(8, 42)
        Me.zBase統計情報.Name = "zBase統計情報"
        Me.zBase統計情報.Size = New System.Drawing.Size(620, 1520)
        Me.zBase統計情報.AutoScroll = True
        '
        'zBase設定現況
        '
        Me.zBase設定現況.Controls.Add(Me.My円グラフ_利用者実施チェック状況)
        Me.zBase設定現況.Controls.Add(Me.My円グラフ_実績状態設定状況)
        Me.zBase設定現況.Controls.Add(Me.lbl人数_チェックなし)
        Me.zBase設定現況.Controls.Add(Me.lbl人数_チェック状況データなし)
        Me.zBase設定現況.Controls.Add(Me.lbl人数_全チェック)
        Me.zBase設定現況.Controls.Add(Me.lbl人数_暫定状態)
        Me.zBase統計情報.Controls.Add(Me.lbl人数_未設定)
        Me.zBase設定現況.Controls.Add(Me.lbl人数_確定状態)
        Me.zBase設定現況.Controls.Add(Me.lbl人数_設定状況データなし)
        Me.zBase設定現況.Controls.Add(Me.lbl割合_チェックなし)
        Me.zBase設定現況.Controls.Add(Me.lbl割合_チェック状況データなし)
        Me.zBase設定現況.Controls.Add(Me.lbl割合_全チェック)
        Me.zBase設定現況.Controls.Add(Me.lbl割合_暫定状態)
        Me.zBase統計情報.Controls.Add(Me.lbl割合_未設定)
        Me.zBase設定現況.Controls.Add(Me.lbl割合_確定状態)
        Me.zBase設定現況.Controls.Add(Me.lbl割合_設定状況データなし)
        Me.zBase設定現況.Controls.Add(Me.lbl暫定状態)
        Me.zBase設定現況.Controls.Add(Me.lbl無効利用者コメント_設定現況)
        Me.zBase設定現況.Controls.Add(Me.lbl確定状態)
        Me.zBase設定現況.Controls.Add(Me.panel色_チェックなし)
        Me.zBase設定現況.Controls.Add(Me.panel色_チェック状況データなし)
        Me.zBase設定現況.Controls.Add(Me.panel色_全チェック)
        Me.zBase設定現況.Controls.Add(Me.panel色_暫定状態)
        Me.zBase統計情報.Controls.Add(Me.panel色_未設定)
        Me.zBase設定現況.Controls.Add(Me.panel色_確定状態)
        Me.zBase設定現況.Controls.Add(Me.lbl見出し1)
        Me.zBase設定現況.Controls.Add(Me.lbl見出し2)
        Me.zBase設定現況.Controls.Add(Me.lbl見出し3)
        Me.zBase設定現況.Controls.Add(Me.lbl見出し4)
        Me.zBase設定現況.Controls.Add(Me.lbl見出し5)
        Me.zBase設定現況.Controls.Add(Me.lbl見出し6)
        Me.zBase設定現況.Controls.Add(Me.lbl見出し7)
        Me.zBase設定現況.Controls.Add(Me.lbl見出し8)
        Me.zBase設定現況.Controls.Add(Me.lbl見出し9)
        Me.zBase設定現況.Controls.Add(Me.lbl見出し10)
        Me.zBase設定現況.Controls.Add(Me.lbl見出し11)
        Me.zBase設定現況.Location = New System.Drawing.Point(8, 1568)
        Me.zBase設定現況.Name = "zBase設定現況"
        Me.zBase設定現況.Size = New System.Drawing.Size(582, 384)
        Me.zBase設定現況.AutoScroll = True
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(8, 20)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(150, 20)
        Me.Label25.Text = "Label25"
        '
        'Myサービス種類ボタン1
        '
        Me.Myサービス種類ボタン1.Location = New System.Drawing.Point(166, 20)
        Me.Myサービス種類ボタン1.Name = "Myサービス種類ボタン1"
        Me.Myサービス種類ボタン1.Size = New System.Drawing.Size(150, 22)
        '
        'My円グラフ_世帯類型比率
        '
        Me.My円グラフ_世帯類型比率.Location = New System.Drawing.Point(324, 20)
        Me.My円グラフ_世帯類型比率.Name = "My円グラフ_世帯類型比率"
        Me.My円グラフ_世帯類型比率.Size = New System.Drawing.Size(200, 200)
        '
        'My円グラフ_利用者実施チェック状況
        '
        Me.My円グラフ_利用者実施チェック状況.Location = New System.Drawing.Point(480, 108)
        Me.My円グラフ_利用者実施チェック状況.Name = "My円グラフ_利用者実施チェック状況"
        Me.My円グラフ_利用者実施チェック状況.Size = New System.Drawing.Size(180, 180)
        '
        'My円グラフ_前年同月
        '
        Me.My円グラフ_前年同月.Location = New System.Drawing.Point(8, 226)
        Me.My円グラフ_前年同月.Name = "My円グラフ_前年同月"
        Me.My円グラフ_前年同月.Size = New System.Drawing.Size(200, 200)
        '
        'My円グラフ_基準年月
        '
        Me.My円グラフ_基準年月.Location = New System.Drawing.Point(216, 226)
        Me.My円グラフ_基準年月.Name = "My円グラフ_基準年月"
        Me.My円グラフ_基準年月.Size = New System.Drawing.Size(200, 200)
        '
        'lbl見出し1
        '
        Me.lbl見出し1.Location = New System.Drawing.Point(8, 84)
        Me.lbl見出し1.Name = "lbl見出し1"
        Me.lbl見出し1.Size = New System.Drawing.Size(300, 20)
        Me.lbl見出し1.Text = "実績状態の設定状況"
        Me.lbl見出し1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl見出し2
        '
        Me.lbl見出し2.Location = New System.Drawing.Point(320, 108)
        Me.lbl見出し2.Name = "lbl見出し2"
        Me.lbl見出し2.Size = New System.Drawing.Size(50, 20)
        Me.lbl見出し2.Text = "人数"
        Me.lbl見出し2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl見出し3
        '
        Me.lbl見出し3.Location = New System.Drawing.Point(376, 108)
        Me.lbl見出し3.Name = "lbl見出し3"
        Me.lbl見出し3.Size = New System.Drawing.Size(56, 20)
        Me.lbl見出し3.Text = "割合"
        Me.lbl見出し3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl見出し4
        '
        Me.lbl見出し4.Location = New System.Drawing.Point(220, 180)
        Me.lbl見出し4.Name = "lbl見出し4"
        Me.lbl見出し4.Size = New System.Drawing.Size(96, 20)
        Me.lbl見出し4.Text = "データなし"
        Me.lbl見出し4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl見出し5
        '
        Me.lbl見出し5.Location = New System.Drawing.Point(480, 84)
        Me.lbl見出し5.Name = "lbl見出し5"
        Me.lbl見出し5.Size = New System.Drawing.Size(300, 20)
        Me.lbl見出し5.Text = "利用者ごとの実施チェック状況"
        Me.lbl見出し5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl見出し6
        '
        Me.lbl見出し6.Location = New System.Drawing.Point(792, 108)
        Me.lbl見出し6.Name = "lbl見出し6"
        Me.lbl見出し6.Size = New System.Drawing.Size(50, 20)
        Me.lbl見出し6.Text = "人数"
        Me.lbl見出し6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl見出し7
        '
        Me.lbl見出し7.Location = New System.Drawing.Point(848, 108)
        Me.lbl見出し7.Name = "lbl見出し7"
        Me.lbl見出し7.Size = New System.Drawing.Size(56, 20)
        Me.lbl見出し7.Text = "割合"
        Me.lbl見出し7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl見出し8
        '
        Me.lbl見出し8.Location = New System.Drawing.Point(692, 132)
        Me.lbl見出し8.Name = "lbl見出し8"
        Me.lbl見出し8.Size = New System.Drawing.Size(96, 20)
        Me.lbl見出し8.Text = "全チェック"
        Me.lbl見出し8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl見出し9
        '
        Me.lbl見出し9.Location = New System.Drawing.Point(692, 156)
        Me.lbl見出し9.Name = "lbl見出し9"
        Me.lbl見出し9.Size = New System.Drawing.Size(96, 20)
        Me.lbl見出し9.Text = "一部チェック"
        Me.lbl見出し9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl見出し10
        '
        Me.lbl見出し10.Location = New System.Drawing.Point(692, 180)
        Me.lbl見出し10.Name = "lbl見出し10"
        Me.lbl見出し10.Size = New System.Drawing.Size(96, 20)
        Me.lbl見出し10.Text = "チェックなし"
        Me.lbl見出し10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl見出し11
        '
        Me.lbl見出し11.Location = New System.Drawing.Point(692, 204)
        Me.lbl見出し11.Name = "lbl見出し11"
        Me.lbl見出し11.Size = New System.Drawing.Size(96, 20)
        Me.lbl見出し11.Text = "データなし"
        Me.lbl見出し11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'My円グラフ_実績状態設定状況
        '
        Me.My円グラフ_実績状態設定状況.Location = New System.Drawing.Point(8, 108)
        Me.My円グラフ_実績状態設定状況.Name = "My円グラフ_実績状態設定状況"
        Me.My円グラフ_実績状態設定状況.Size = New System.Drawing.Size(180, 180)
        '
        'My円グラフ_提供事業所実績報告確認状況
        '
        Me.My円グラフ_提供事業所実績報告確認状況.Location = New System.Drawing.Point(8, 432)
        Me.My円グラフ_提供事業所実績報告確認状況.Name = "My円グラフ_提供事業所実績報告確認状況"
        Me.My円グラフ_提供事業所実績報告確認状況.Size = New System.Drawing.Size(200, 200)
        '
        'PictureBox1
        '
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'PictureBox2
        '
        Me.PictureBox2.Location = New System.Drawing.Point(216, 432)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(100, 60)
        '
        'cmb対象年月
        '
        Me.cmb対象年月.Location = New System.Drawing.Point(324, 432)
        Me.cmb対象年月.Name = "cmb対象年月"
        Me.cmb対象年月.Size = New System.Drawing.Size(200, 22)
        '
        'grp介護支援専門員１人当たりの平均給付管理件数
        '
        Me.grp介護支援専門員１人当たりの平均給付管理件数.Location = New System.Drawing.Point(8, 638)
        Me.grp介護支援専門員１人当たりの平均給付管理件数.Name = "grp介護支援専門員１人当たりの平均給付管理件数"
        Me.grp介護支援専門員１人当たりの平均給付管理件数.Size = New System.Drawing.Size(300, 120)
        Me.grp介護支援専門員１人当たりの平均給付管理件数.Text = "介護支援専門員１人当たりの平均給付管理件数"
        '
        'lbl人数_その他家族と同居など
        '
        Me.lbl人数_その他家族と同居など.Location = New System.Drawing.Point(316, 638)
        Me.lbl人数_その他家族と同居など.Name = "lbl人数_その他家族と同居など"
        Me.lbl人数_その他家族と同居など.Size = New System.Drawing.Size(150, 20)
        Me.lbl人数_その他家族と同居など.Text = "人数_その他家族と同居など"
        '
        'lbl人数_ひとり暮らし
        '
        Me.lbl人数_ひとり暮らし.Location = New System.Drawing.Point(8, 764)
        Me.lbl人数_ひとり暮らし.Name = "lbl人数_ひとり暮らし"
        Me.lbl人数_ひとり暮らし.Size = New System.Drawing.Size(150, 20)
        Me.lbl人数_ひとり暮らし.Text = "人数_ひとり暮らし"
        '
        'lbl人数_チェックなし
        '
        Me.lbl人数_チェックなし.Location = New System.Drawing.Point(792, 180)
        Me.lbl人数_チェックなし.Name = "lbl人数_チェックなし"
        Me.lbl人数_チェックなし.Size = New System.Drawing.Size(50, 20)
        Me.lbl人数_チェックなし.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl人数_チェックなし.Text = "人数_チェックなし"
        '
        'lbl人数_チェック状況データなし
        '
        Me.lbl人数_チェック状況データなし.Location = New System.Drawing.Point(792, 204)
        Me.lbl人数_チェック状況データなし.Name = "lbl人数_チェック状況データなし"
        Me.lbl人数_チェック状況データなし.Size = New System.Drawing.Size(50, 20)
        Me.lbl人数_チェック状況データなし.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl人数_チェック状況データなし.Text = "人数_チェック状況データなし"
        '
        'lbl人数_一部あり
        '
        Me.lbl人数_一部あり.Location = New System.Drawing.Point(792, 156)
        Me.lbl人数_一部あり.Name = "lbl人数_一部あり"
        Me.lbl人数_一部あり.Size = New System.Drawing.Size(50, 20)
        Me.lbl人数_一部あり.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl人数_一部あり.Text = "人数_一部あり"
        '
        'lbl人数_全チェック
        '
        Me.lbl人数_全チェック.Location = New System.Drawing.Point(792, 132)
        Me.lbl人数_全チェック.Name = "lbl人数_全チェック"
        Me.lbl人数_全チェック.Size = New System.Drawing.Size(50, 20)
        Me.lbl人数_全チェック.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl人数_全チェック.Text = "人数_全チェック"
        '
        'lbl人数_前年同月_事業
        '
        Me.lbl人数_前年同月_事業.Location = New System.Drawing.Point(324, 764)
        Me.lbl人数_前年同月_事業.Name = "lbl人数_前年同月_事業"
        Me.lbl人数_前年同月_事業.Size = New System.Drawing.Size(150, 20)
        Me.lbl人数_前年同月_事業.Text = "人数_前年同月_事業"
        '
        'lbl人数_前年同月_合計
        '
        Me.lbl人数_前年同月_合計.Location = New System.Drawing.Point(8, 790)
        Me.lbl人数_前年同月_合計.Name = "lbl人数_前年同月_合計"
        Me.lbl人数_前年同月_合計.Size = New System.Drawing.Size(150, 20)
        Me.lbl人数_前年同月_合計.Text = "人数_前年同月_合計"
        '
        'lbl人数_前年同月_要介護1
        '
        Me.lbl人数_前年同月_要介護1.Location = New System.Drawing.Point(166, 790)
        Me.lbl人数_前年同月_要介護1.Name = "lbl人数_前年同月_要介護1"
        Me.lbl人数_前年同月_要介護1.Size = New System.Drawing.Size(150, 20)
        Me.lbl人数_前年同月_要介護1.Text = "人数_前年同月_要介護1"
        '
        'lbl人数_前年同月_要介護2
        '
        Me.lbl人数_前年同月_要介護2.Location = New System.Drawing.Point(324, 790)
        Me.lbl人数_前年同月_要介護2.Name = "lbl人数_前年同月_要介護2"
        Me.lbl人数_前年同月_要介護2.Size = New System.Drawing.Size(150, 20)
        Me.lbl人数_前年同月_要介護2.Text = "人数_前年同月_要介護2"
        '
        'lbl人数_前年同月_要介護3
        '
        Me.lbl人数_前年同月_要介護3.Location = New System.Drawing.Point(8, 816)
        Me.lbl人数_前年同月_要介護3.Name = "lbl人数_前年同月_要介護3"
        Me.lbl人数_前年同月_要介護3.Size = New System.Drawing.Size(150, 20)
        Me.lbl人数_前年同月_要介護3.Text = "人数_前年同月_要介護3"
        '
        'lbl人数_前年同月_要介護4
        '
        Me.lbl人数_前年同月_要介護4.Location = New System.Drawing.Point(166, 816)
        Me.lbl人数_前年同月_要介護4.Name = "lbl人数_前年同月_要介護4"
        Me.lbl人数_前年同月_要介護4.Size = New System.Drawing.Size(150, 20)
        Me.lbl人数_前年同月_要介護4.Text = "人数_前年同月_要介護4"
        '
        'lbl人数_前年同月_要介護5
        '
        Me.lbl人数_前年同月_要介護5.Location = New System.Drawing.Point(324, 816)
        Me.lbl人数_前年同月_要介護5.Name = "lbl人数_前年同月_要介護5"
        Me.lbl人数_前年同月_要介護5.Size = New System.Drawing.Size(150, 20)
        Me.lbl人数_前年同月_要介護5.Text = "人数_前年同月_要介護5"
        '
        'lbl人数_前年同月_要支援1
        '
        Me.lbl人数_前年同月_要支援1.Location = New System.Drawing.Point(8, 842)
        Me.lbl人数_前年同月_要支援1.Name = "lbl人数_前年同月_要支援1"
        Me.lbl人数_前年同月_要支援1.Size = New System.Drawing.Size(150, 20)
        Me.lbl人数_前年同月_要支援1.Text = "人数_前年同月_要支援1"
        '
        'lbl人数_前年同月_要支援2
        '
        Me.lbl人数_前年同月_要支援2.Location = New System.Drawing.Point(166, 842)
        Me.lbl人数_前年同月_要支援2.Name = "lbl人数_前年同月_要支援2"
        Me.lbl人数_前年同月_要支援2.Size = New System.Drawing.Size(150, 20)
        Me.lbl人数_前年同月_要支援2.Text = "人数_前年同月_要支援2"
        '
        'lbl人数_前年同月合計
        '
        Me.lbl人数_前年同月合計.Location = New System.Drawing.Point(324, 842)
        Me.lbl人数_前年同月合計.Name = "lbl人数_前年同月合計"
        Me.lbl人数_前年同月合計.Size = New System.Drawing.Size(150, 20)
        Me.lbl人数_前年同月合計.Text = "人数_前年同月合計"
        '
        'lbl人数_基準年月_事業
        '
        Me.lbl人数_基準年月_事業.Location = New System.Drawing.Point(8, 868)
        Me.lbl人数_基準年月_事業.Name = "lbl人数_基準年月_事業"
        Me.lbl人数_基準年月_事業.Size = New System.Drawing.Size(150, 20)
        Me.lbl人数_基準年月_事業.Text = "人数_基準年月_事業"
        '
        'lbl人数_基準年月_合計
        '
        Me.lbl人数_基準年月_合計.Location = New System.Drawing.Point(166, 868)
        Me.lbl人数_基準年月_合計.Name = "lbl人数_基準年月_合計"
        Me.lbl人数_基準年月_合計.Size = New System.Drawing.Size(150, 20)
        Me.lbl人数_基準年月_合計.Text = "人数_基準年月_合計"
        '
        'lbl人数_基準年月_要介護1
        '
        Me.lbl人数_基準年月_要介護1.Location = New System.Drawing.Point(324, 868)
        Me.lbl人数_基準年月_要介護1.Name = "lbl人数_基準年月_要介護1"
        Me.lbl人数_基準年月_要介護1.Size = New System.Drawing.Size(150, 20)
        Me.lbl人数_基準年月_要介護1.Text = "人数_基準年月_要介護1"
        '
        'lbl人数_基準年月_要介護2
        '
        Me.lbl人数_基準年月_要介護2.Location = New System.Drawing.Point(8, 894)
        Me.lbl人数_基準年月_要介護2.Name = "lbl人数_基準年月_要介護2"
        Me.lbl人数_基準年月_要介護2.Size = New System.Drawing.Size(150, 20)
        Me.lbl人数_基準年月_要介護2.Text = "人数_基準年月_要介護2"
        '
        'lbl人数_基準年月_要介護3
        '
        Me.lbl人数_基準年月_要介護3.Location = New System.Drawing.Point(166, 894)
        Me.lbl人数_基準年月_要介護3.Name = "lbl人数_基準年月_要介護3"
        Me.lbl人数_基準年月_要介護3.Size = New System.Drawing.Size(150, 20)
        Me.lbl人数_基準年月_要介護3.Text = "人数_基準年月_要介護3"
        '
        'lbl人数_基準年月_要介護4
        '
        Me.lbl人数_基準年月_要介護4.Location = New System.Drawing.Point(324, 894)
        Me.lbl人数_基準年月_要介護4.Name = "lbl人数_基準年月_要介護4"
        Me.lbl人数_基準年月_要介護4.Size = New System.Drawing.Size(150, 20)
        Me.lbl人数_基準年月_要介護4.Text = "人数_基準年月_要介護4"
        '
        'lbl人数_基準年月_要介護5
        '
        Me.lbl人数_基準年月_要介護5.Location = New System.Drawing.Point(8, 920)
        Me.lbl人数_基準年月_要介護5.Name = "lbl人数_基準年月_要介護5"
        Me.lbl人数_基準年月_要介護5.Size = New System.Drawing.Size(150, 20)
        Me.lbl人数_基準年月_要介護5.Text = "人数_基準年月_要介護5"
        '
        'lbl人数_基準年月_要支援1
        '
        Me.lbl人数_基準年月_要支援1.Location = New System.Drawing.Point(166, 920)
        Me.lbl人数_基準年月_要支援1.Name = "lbl人数_基準年月_要支援1"
        Me.lbl人数_基準年月_要支援1.Size = New System.Drawing.Size(150, 20)
        Me.lbl人数_基準年月_要支援1.Text = "人数_基準年月_要支援1"
        '
        'lbl人数_基準年月_要支援2
        '
        Me.lbl人数_基準年月_要支援2.Location = New System.Drawing.Point(324, 920)
        Me.lbl人数_基準年月_要支援2.Name = "lbl人数_基準年月_要支援2"
        Me.lbl人数_基準年月_要支援2.Size = New System.Drawing.Size(150, 20)
        Me.lbl人数_基準年月_要支援2.Text = "人数_基準年月_要支援2"
        '
        'lbl人数_基準年月合計
        '
        Me.lbl人数_基準年月合計.Location = New System.Drawing.Point(8, 946)
        Me.lbl人数_基準年月合計.Name = "lbl人数_基準年月合計"
        Me.lbl人数_基準年月合計.Size = New System.Drawing.Size(150, 20)
        Me.lbl人数_基準年月合計.Text = "人数_基準年月合計"
        '
        'lbl人数_夫婦のみ世帯
        '
        Me.lbl人数_夫婦のみ世帯.Location = New System.Drawing.Point(166, 946)
        Me.lbl人数_夫婦のみ世帯.Name = "lbl人数_夫婦のみ世帯"
        Me.lbl人数_夫婦のみ世帯.Size = New System.Drawing.Size(150, 20)
        Me.lbl人数_夫婦のみ世帯.Text = "人数_夫婦のみ世帯"
        '
        'lbl人数_暫定状態
        '
        Me.lbl人数_暫定状態.Location = New System.Drawing.Point(320, 156)
        Me.lbl人数_暫定状態.Name = "lbl人数_暫定状態"
        Me.lbl人数_暫定状態.Size = New System.Drawing.Size(50, 20)
        Me.lbl人数_暫定状態.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl人数_暫定状態.Text = "人数_暫定状態"
        '
        'lbl人数_未設定
        '
        Me.lbl人数_未設定.Location = New System.Drawing.Point(620, 1440)
        Me.lbl人数_未設定.Name = "lbl人数_未設定"
        Me.lbl人数_未設定.Size = New System.Drawing.Size(150, 20)
        Me.lbl人数_未設定.Text = "人数_未設定"
        '
        'lbl人数_確定状態
        '
        Me.lbl人数_確定状態.Location = New System.Drawing.Point(320, 132)
        Me.lbl人数_確定状態.Name = "lbl人数_確定状態"
        Me.lbl人数_確定状態.Size = New System.Drawing.Size(50, 20)
        Me.lbl人数_確定状態.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl人数_確定状態.Text = "人数_確定状態"
        '
        'lbl人数_設定状況データなし
        '
        Me.lbl人数_設定状況データなし.Location = New System.Drawing.Point(320, 180)
        Me.lbl人数_設定状況データなし.Name = "lbl人数_設定状況データなし"
        Me.lbl人数_設定状況データなし.Size = New System.Drawing.Size(50, 20)
        Me.lbl人数_設定状況データなし.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl人数_設定状況データなし.Text = "人数_設定状況データなし"
        '
        'lbl件数_一部報告
        '
        Me.lbl件数_一部報告.Location = New System.Drawing.Point(324, 946)
        Me.lbl件数_一部報告.Name = "lbl件数_一部報告"
        Me.lbl件数_一部報告.Size = New System.Drawing.Size(150, 20)
        Me.lbl件数_一部報告.Text = "件数_一部報告"
        '
        'lbl件数_報告完了
        '
        Me.lbl件数_報告完了.Location = New System.Drawing.Point(8, 972)
        Me.lbl件数_報告完了.Name = "lbl件数_報告完了"
        Me.lbl件数_報告完了.Size = New System.Drawing.Size(150, 20)
        Me.lbl件数_報告完了.Text = "件数_報告完了"
        '
        'lbl件数_未報告
        '
        Me.lbl件数_未報告.Location = New System.Drawing.Point(166, 972)
        Me.lbl件数_未報告.Name = "lbl件数_未報告"
        Me.lbl件数_未報告.Size = New System.Drawing.Size(150, 20)
        Me.lbl件数_未報告.Text = "件数_未報告"
        '
        'lbl全事業所数
        '
        Me.lbl全事業所数.Location = New System.Drawing.Point(324, 972)
        Me.lbl全事業所数.Name = "lbl全事業所数"
        Me.lbl全事業所数.Size = New System.Drawing.Size(150, 20)
        Me.lbl全事業所数.Text = "全事業所数"
        '
        'lbl全利用者数
        '
        Me.lbl全利用者数.Location = New System.Drawing.Point(8, 998)
        Me.lbl全利用者数.Name = "lbl全利用者数"
        Me.lbl全利用者数.Size = New System.Drawing.Size(150, 20)
        Me.lbl全利用者数.Text = "全利用者数"
        '
        'lbl割合_その他家族と同居など
        '
        Me.lbl割合_その他家族と同居など.Location = New System.Drawing.Point(166, 998)
        Me.lbl割合_その他家族と同居など.Name = "lbl割合_その他家族と同居など"
        Me.lbl割合_その他家族と同居など.Size = New System.Drawing.Size(150, 20)
        Me.lbl割合_その他家族と同居など.Text = "割合_その他家族と同居など"
        '
        'lbl割合_ひとり暮らし
        '
        Me.lbl割合_ひとり暮らし.Location = New System.Drawing.Point(324, 998)
        Me.lbl割合_ひとり暮らし.Name = "lbl割合_ひとり暮らし"
        Me.lbl割合_ひとり暮らし.Size = New System.Drawing.Size(150, 20)
        Me.lbl割合_ひとり暮らし.Text = "割合_ひとり暮らし"
        '
        'lbl割合_チェックなし
        '
        Me.lbl割合_チェックなし.Location = New System.Drawing.Point(848, 180)
        Me.lbl割合_チェックなし.Name = "lbl割合_チェックなし"
        Me.lbl割合_チェックなし.Size = New System.Drawing.Size(56, 20)
        Me.lbl割合_チェックなし.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl割合_チェックなし.Text = "割合_チェックなし"
        '
        'lbl割合_チェック状況データなし
        '
        Me.lbl割合_チェック状況データなし.Location = New System.Drawing.Point(848, 204)
        Me.lbl割合_チェック状況データなし.Name = "lbl割合_チェック状況データなし"
        Me.lbl割合_チェック状況データなし.Size = New System.Drawing.Size(56, 20)
        Me.lbl割合_チェック状況データなし.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl割合_チェック状況データなし.Text = "割合_チェック状況データなし"
        '
        'lbl割合_一部あり
        '
        Me.lbl割合_一部あり.Location = New System.Drawing.Point(848, 156)
        Me.lbl割合_一部あり.Name = "lbl割合_一部あり"
        Me.lbl割合_一部あり.Size = New System.Drawing.Size(56, 20)
        Me.lbl割合_一部あり.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl割合_一部あり.Text = "割合_一部あり"
        '
        'lbl割合_一部報告
        '
        Me.lbl割合_一部報告.Location = New System.Drawing.Point(166, 1024)
        Me.lbl割合_一部報告.Name = "lbl割合_一部報告"
        Me.lbl割合_一部報告.Size = New System.Drawing.Size(150, 20)
        Me.lbl割合_一部報告.Text = "割合_一部報告"
        '
        'lbl割合_全チェック
        '
        Me.lbl割合_全チェック.Location = New System.Drawing.Point(848, 132)
        Me.lbl割合_全チェック.Name = "lbl割合_全チェック"
        Me.lbl割合_全チェック.Size = New System.Drawing.Size(56, 20)
        Me.lbl割合_全チェック.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl割合_全チェック.Text = "割合_全チェック"
        '
        'lbl割合_前年同月_事業
        '
        Me.lbl割合_前年同月_事業.Location = New System.Drawing.Point(324, 1024)
        Me.lbl割合_前年同月_事業.Name = "lbl割合_前年同月_事業"
        Me.lbl割合_前年同月_事業.Size = New System.Drawing.Size(150, 20)
        Me.lbl割合_前年同月_事業.Text = "割合_前年同月_事業"
        '
        'lbl割合_前年同月_要介護1
        '
        Me.lbl割合_前年同月_要介護1.Location = New System.Drawing.Point(8, 1050)
        Me.lbl割合_前年同月_要介護1.Name = "lbl割合_前年同月_要介護1"
        Me.lbl割合_前年同月_要介護1.Size = New System.Drawing.Size(150, 20)
        Me.lbl割合_前年同月_要介護1.Text = "割合_前年同月_要介護1"
        '
        'lbl割合_前年同月_要介護2
        '
        Me.lbl割合_前年同月_要介護2.Location = New System.Drawing.Point(166, 1050)
        Me.lbl割合_前年同月_要介護2.Name = "lbl割合_前年同月_要介護2"
        Me.lbl割合_前年同月_要介護2.Size = New System.Drawing.Size(150, 20)
        Me.lbl割合_前年同月_要介護2.Text = "割合_前年同月_要介護2"
        '
        'lbl割合_前年同月_要介護3
        '
        Me.lbl割合_前年同月_要介護3.Location = New System.Drawing.Point(324, 1050)
        Me.lbl割合_前年同月_要介護3.Name = "lbl割合_前年同月_要介護3"
        Me.lbl割合_前年同月_要介護3.Size = New System.Drawing.Size(150, 20)
        Me.lbl割合_前年同月_要介護3.Text = "割合_前年同月_要介護3"
        '
        'lbl割合_前年同月_要介護4
        '
        Me.lbl割合_前年同月_要介護4.Location = New System.Drawing.Point(8, 1076)
        Me.lbl割合_前年同月_要介護4.Name = "lbl割合_前年同月_要介護4"
        Me.lbl割合_前年同月_要介護4.Size = New System.Drawing.Size(150, 20)
        Me.lbl割合_前年同月_要介護4.Text = "割合_前年同月_要介護4"
        '
        'lbl割合_前年同月_要介護5
        '
        Me.lbl割合_前年同月_要介護5.Location = New System.Drawing.Point(166, 1076)
        Me.lbl割合_前年同月_要介護5.Name = "lbl割合_前年同月_要介護5"
        Me.lbl割合_前年同月_要介護5.Size = New System.Drawing.Size(150, 20)
        Me.lbl割合_前年同月_要介護5.Text = "割合_前年同月_要介護5"
        '
        'lbl割合_前年同月_要支援1
        '
        Me.lbl割合_前年同月_要支援1.Location = New System.Drawing.Point(324, 1076)
        Me.lbl割合_前年同月_要支援1.Name = "lbl割合_前年同月_要支援1"
        Me.lbl割合_前年同月_要支援1.Size = New System.Drawing.Size(150, 20)
        Me.lbl割合_前年同月_要支援1.Text = "割合_前年同月_要支援1"
        '
        'lbl割合_前年同月_要支援2
        '
        Me.lbl割合_前年同月_要支援2.Location = New System.Drawing.Point(8, 1102)
        Me.lbl割合_前年同月_要支援2.Name = "lbl割合_前年同月_要支援2"
        Me.lbl割合_前年同月_要支援2.Size = New System.Drawing.Size(150, 20)
        Me.lbl割合_前年同月_要支援2.Text = "割合_前年同月_要支援2"
        '
        'lbl割合_基準年月_事業
        '
        Me.lbl割合_基準年月_事業.Location = New System.Drawing.Point(166, 1102)
        Me.lbl割合_基準年月_事業.Name = "lbl割合_基準年月_事業"
        Me.lbl割合_基準年月_事業.Size = New System.Drawing.Size(150, 20)
        Me.lbl割合_基準年月_事業.Text = "割合_基準年月_事業"
        '
        'lbl割合_基準年月_要介護1
        '
        Me.lbl割合_基準年月_要介護1.Location = New System.Drawing.Point(324, 1102)
        Me.lbl割合_基準年月_要介護1.Name = "lbl割合_基準年月_要介護1"
        Me.lbl割合_基準年月_要介護1.Size = New System.Drawing.Size(150, 20)
        Me.lbl割合_基準年月_要介護1.Text = "割合_基準年月_要介護1"
        '
        'lbl割合_基準年月_要介護2
        '
        Me.lbl割合_基準年月_要介護2.Location = New System.Drawing.Point(8, 1128)
        Me.lbl割合_基準年月_要介護2.Name = "lbl割合_基準年月_要介護2"
        Me.lbl割合_基準年月_要介護2.Size = New System.Drawing.Size(150, 20)
        Me.lbl割合_基準年月_要介護2.Text = "割合_基準年月_要介護2"
        '
        'lbl割合_基準年月_要介護3
        '
        Me.lbl割合_基準年月_要介護3.Location = New System.Drawing.Point(166, 1128)
        Me.lbl割合_基準年月_要介護3.Name = "lbl割合_基準年月_要介護3"
        Me.lbl割合_基準年月_要介護3.Size = New System.Drawing.Size(150, 20)
        Me.lbl割合_基準年月_要介護3.Text = "割合_基準年月_要介護3"
        '
        'lbl割合_基準年月_要介護4
        '
        Me.lbl割合_基準年月_要介護4.Location = New System.Drawing.Point(324, 1128)
        Me.lbl割合_基準年月_要介護4.Name = "lbl割合_基準年月_要介護4"
        Me.lbl割合_基準年月_要介護4.Size = New System.Drawing.Size(150, 20)
        Me.lbl割合_基準年月_要介護4.Text = "割合_基準年月_要介護4"
        '
        'lbl割合_基準年月_要介護5
        '
        Me.lbl割合_基準年月_要介護5.Location = New System.Drawing.Point(8, 1154)
        Me.lbl割合_基準年月_要介護5.Name = "lbl割合_基準年月_要介護5"
        Me.lbl割合_基準年月_要介護5.Size = New System.Drawing.Size(150, 20)
        Me.lbl割合_基準年月_要介護5.Text = "割合_基準年月_要介護5"
        '
        'lbl割合_基準年月_要支援1
        '
        Me.lbl割合_基準年月_要支援1.Location = New System.Drawing.Point(166, 1154)
        Me.lbl割合_基準年月_要支援1.Name = "lbl割合_基準年月_要支援1"
        Me.lbl割合_基準年月_要支援1.Size = New System.Drawing.Size(150, 20)
        Me.lbl割合_基準年月_要支援1.Text = "割合_基準年月_要支援1"
        '
        'lbl割合_基準年月_要支援2
        '
        Me.lbl割合_基準年月_要支援2.Location = New System.Drawing.Point(324, 1154)
        Me.lbl割合_基準年月_要支援2.Name = "lbl割合_基準年月_要支援2"
        Me.lbl割合_基準年月_要支援2.Size = New System.Drawing.Size(150, 20)
        Me.lbl割合_基準年月_要支援2.Text = "割合_基準年月_要支援2"
        '
        'lbl割合_報告完了
        '
        Me.lbl割合_報告完了.Location = New System.Drawing.Point(8, 1180)
        Me.lbl割合_報告完了.Name = "lbl割合_報告完了"
        Me.lbl割合_報告完了.Size = New System.Drawing.Size(150, 20)
        Me.lbl割合_報告完了.Text = "割合_報告完了"
        '
        'lbl割合_夫婦のみ世帯
        '
        Me.lbl割合_夫婦のみ世帯.Location = New System.Drawing.Point(166, 1180)
        Me.lbl割合_夫婦のみ世帯.Name = "lbl割合_夫婦のみ世帯"
        Me.lbl割合_夫婦のみ世帯.Size = New System.Drawing.Size(150, 20)
        Me.lbl割合_夫婦のみ世帯.Text = "割合_夫婦のみ世帯"
        '
        'lbl割合_暫定状態
        '
        Me.lbl割合_暫定状態.Location = New System.Drawing.Point(376, 156)
        Me.lbl割合_暫定状態.Name = "lbl割合_暫定状態"
        Me.lbl割合_暫定状態.Size = New System.Drawing.Size(56, 20)
        Me.lbl割合_暫定状態.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl割合_暫定状態.Text = "割合_暫定状態"
        '
        'lbl割合_未報告
        '
        Me.lbl割合_未報告.Location = New System.Drawing.Point(324, 1180)
        Me.lbl割合_未報告.Name = "lbl割合_未報告"
        Me.lbl割合_未報告.Size = New System.Drawing.Size(150, 20)
        Me.lbl割合_未報告.Text = "割合_未報告"
        '
        'lbl割合_未設定
        '
        Me.lbl割合_未設定.Location = New System.Drawing.Point(620, 1466)
        Me.lbl割合_未設定.Name = "lbl割合_未設定"
        Me.lbl割合_未設定.Size = New System.Drawing.Size(150, 20)
        Me.lbl割合_未設定.Text = "割合_未設定"
        '
        'lbl割合_比率
        '
        Me.lbl割合_比率.Location = New System.Drawing.Point(8, 1206)
        Me.lbl割合_比率.Name = "lbl割合_比率"
        Me.lbl割合_比率.Size = New System.Drawing.Size(150, 20)
        Me.lbl割合_比率.Text = "割合_比率"
        '
        'lbl割合_確定状態
        '
        Me.lbl割合_確定状態.Location = New System.Drawing.Point(376, 132)
        Me.lbl割合_確定状態.Name = "lbl割合_確定状態"
        Me.lbl割合_確定状態.Size = New System.Drawing.Size(56, 20)
        Me.lbl割合_確定状態.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl割合_確定状態.Text = "割合_確定状態"
        '
        'lbl割合_設定状況データなし
        '
        Me.lbl割合_設定状況データなし.Location = New System.Drawing.Point(376, 180)
        Me.lbl割合_設定状況データなし.Name = "lbl割合_設定状況データなし"
        Me.lbl割合_設定状況データなし.Size = New System.Drawing.Size(56, 20)
        Me.lbl割合_設定状況データなし.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl割合_設定状況データなし.Text = "割合_設定状況データなし"
        '
        'lbl勤務時間延べ時間数
        '
        Me.lbl勤務時間延べ時間数.Location = New System.Drawing.Point(166, 1206)
        Me.lbl勤務時間延べ時間数.Name = "lbl勤務時間延べ時間数"
        Me.lbl勤務時間延べ時間数.Size = New System.Drawing.Size(150, 20)
        Me.lbl勤務時間延べ時間数.Text = "勤務時間延べ時間数"
        '
        'lbl女性人数_基準年月_事業
        '
        Me.lbl女性人数_基準年月_事業.Location = New System.Drawing.Point(324, 1206)
        Me.lbl女性人数_基準年月_事業.Name = "lbl女性人数_基準年月_事業"
        Me.lbl女性人数_基準年月_事業.Size = New System.Drawing.Size(150, 20)
        Me.lbl女性人数_基準年月_事業.Text = "女性人数_基準年月_事業"
        '
        'lbl女性人数_基準年月_合計
        '
        Me.lbl女性人数_基準年月_合計.Location = New System.Drawing.Point(8, 1232)
        Me.lbl女性人数_基準年月_合計.Name = "lbl女性人数_基準年月_合計"
        Me.lbl女性人数_基準年月_合計.Size = New System.Drawing.Size(150, 20)
        Me.lbl女性人数_基準年月_合計.Text = "女性人数_基準年月_合計"
        '
        'lbl女性人数_基準年月_要介護1
        '
        Me.lbl女性人数_基準年月_要介護1.Location = New System.Drawing.Point(166, 1232)
        Me.lbl女性人数_基準年月_要介護1.Name = "lbl女性人数_基準年月_要介護1"
        Me.lbl女性人数_基準年月_要介護1.Size = New System.Drawing.Size(150, 20)
        Me.lbl女性人数_基準年月_要介護1.Text = "女性人数_基準年月_要介護1"
        '
        'lbl女性人数_基準年月_要介護2
        '
        Me.lbl女性人数_基準年月_要介護2.Location = New System.Drawing.Point(324, 1232)
        Me.lbl女性人数_基準年月_要介護2.Name = "lbl女性人数_基準年月_要介護2"
        Me.lbl女性人数_基準年月_要介護2.Size = New System.Drawing.Size(150, 20)
        Me.lbl女性人数_基準年月_要介護2.Text = "女性人数_基準年月_要介護2"
        '
        'lbl女性人数_基準年月_要介護3
        '
        Me.lbl女性人数_基準年月_要介護3.Location = New System.Drawing.Point(8, 1258)
        Me.lbl女性人数_基準年月_要介護3.Name = "lbl女性人数_基準年月_要介護3"
        Me.lbl女性人数_基準年月_要介護3.Size = New System.Drawing.Size(150, 20)
        Me.lbl女性人数_基準年月_要介護3.Text = "女性人数_基準年月_要介護3"
        '
        'lbl女性人数_基準年月_要介護4
        '
        Me.lbl女性人数_基準年月_要介護4.Location = New System.Drawing.Point(166, 1258)
        Me.lbl女性人数_基準年月_要介護4.Name = "lbl女性人数_基準年月_要介護4"
        Me.lbl女性人数_基準年月_要介護4.Size = New System.Drawing.Size(150, 20)
        Me.lbl女性人数_基準年月_要介護4.Text = "女性人数_基準年月_要介護4"
        '
        'lbl女性人数_基準年月_要介護5
        '
        Me.lbl女性人数_基準年月_要介護5.Location = New System.Drawing.Point(324, 1258)
        Me.lbl女性人数_基準年月_要介護5.Name = "lbl女性人数_基準年月_要介護5"
        Me.lbl女性人数_基準年月_要介護5.Size = New System.Drawing.Size(150, 20)
        Me.lbl女性人数_基準年月_要介護5.Text = "女性人数_基準年月_要介護5"
        '
        'lbl女性人数_基準年月_要支援1
        '
        Me.lbl女性人数_基準年月_要支援1.Location = New System.Drawing.Point(8, 1284)
        Me.lbl女性人数_基準年月_要支援1.Name = "lbl女性人数_基準年月_要支援1"
        Me.lbl女性人数_基準年月_要支援1.Size = New System.Drawing.Size(150, 20)
        Me.lbl女性人数_基準年月_要支援1.Text = "女性人数_基準年月_要支援1"
        '
        'lbl女性人数_基準年月_要支援2
        '
        Me.lbl女性人数_基準年月_要支援2.Location = New System.Drawing.Point(166, 1284)
        Me.lbl女性人数_基準年月_要支援2.Name = "lbl女性人数_基準年月_要支援2"
        Me.lbl女性人数_基準年月_要支援2.Size = New System.Drawing.Size(150, 20)
        Me.lbl女性人数_基準年月_要支援2.Text = "女性人数_基準年月_要支援2"
        '
        'lbl女性割合_基準年月_合計
        '
        Me.lbl女性割合_基準年月_合計.Location = New System.Drawing.Point(324, 1284)
        Me.lbl女性割合_基準年月_合計.Name = "lbl女性割合_基準年月_合計"
        Me.lbl女性割合_基準年月_合計.Size = New System.Drawing.Size(150, 20)
        Me.lbl女性割合_基準年月_合計.Text = "女性割合_基準年月_合計"
        '
        'lbl常勤換算算定員数
        '
        Me.lbl常勤換算算定員数.Location = New System.Drawing.Point(8, 1310)
        Me.lbl常勤換算算定員数.Name = "lbl常勤換算算定員数"
        Me.lbl常勤換算算定員数.Size = New System.Drawing.Size(150, 20)
        Me.lbl常勤換算算定員数.Text = "常勤換算算定員数"
        '
        'lbl平均給付管理件数
        '
        Me.lbl平均給付管理件数.Location = New System.Drawing.Point(166, 1310)
        Me.lbl平均給付管理件数.Name = "lbl平均給付管理件数"
        Me.lbl平均給付管理件数.Size = New System.Drawing.Size(150, 20)
        Me.lbl平均給付管理件数.Text = "平均給付管理件数"
        '
        'lbl提供事業所実績報告確認状況
        '
        Me.lbl提供事業所実績報告確認状況.Location = New System.Drawing.Point(324, 1310)
        Me.lbl提供事業所実績報告確認状況.Name = "lbl提供事業所実績報告確認状況"
        Me.lbl提供事業所実績報告確認状況.Size = New System.Drawing.Size(150, 20)
        Me.lbl提供事業所実績報告確認状況.Text = "提供事業所実績報告確認状況"
        '
        'lbl暫定状態
        '
        Me.lbl暫定状態.Location = New System.Drawing.Point(220, 156)
        Me.lbl暫定状態.Name = "lbl暫定状態"
        Me.lbl暫定状態.Size = New System.Drawing.Size(96, 20)
        Me.lbl暫定状態.Text = "暫定状態"
        '
        'lbl無効利用者コメント_統計情報
        '
        Me.lbl無効利用者コメント_統計情報.Location = New System.Drawing.Point(8, 1336)
        Me.lbl無効利用者コメント_統計情報.Name = "lbl無効利用者コメント_統計情報"
        Me.lbl無効利用者コメント_統計情報.Size = New System.Drawing.Size(150, 20)
        Me.lbl無効利用者コメント_統計情報.Text = "無効利用者コメント_統計情報"
        '
        'lbl無効利用者コメント_設定現況
        '
        Me.lbl無効利用者コメント_設定現況.Location = New System.Drawing.Point(8, 300)
        Me.lbl無効利用者コメント_設定現況.Name = "lbl無効利用者コメント_設定現況"
        Me.lbl無効利用者コメント_設定現況.Size = New System.Drawing.Size(600, 20)
        Me.lbl無効利用者コメント_設定現況.Text = "無効利用者コメント_設定現況"
        '
        'lbl男性人数_基準年月_事業
        '
        Me.lbl男性人数_基準年月_事業.Location = New System.Drawing.Point(166, 1336)
        Me.lbl男性人数_基準年月_事業.Name = "lbl男性人数_基準年月_事業"
        Me.lbl男性人数_基準年月_事業.Size = New System.Drawing.Size(150, 20)
        Me.lbl男性人数_基準年月_事業.Text = "男性人数_基準年月_事業"
        '
        'lbl男性人数_基準年月_合計
        '
        Me.lbl男性人数_基準年月_合計.Location = New System.Drawing.Point(324, 1336)
        Me.lbl男性人数_基準年月_合計.Name = "lbl男性人数_基準年月_合計"
        Me.lbl男性人数_基準年月_合計.Size = New System.Drawing.Size(150, 20)
        Me.lbl男性人数_基準年月_合計.Text = "男性人数_基準年月_合計"
        '
        'lbl男性人数_基準年月_要介護1
        '
        Me.lbl男性人数_基準年月_要介護1.Location = New System.Drawing.Point(8, 1362)
        Me.lbl男性人数_基準年月_要介護1.Name = "lbl男性人数_基準年月_要介護1"
        Me.lbl男性人数_基準年月_要介護1.Size = New System.Drawing.Size(150, 20)
        Me.lbl男性人数_基準年月_要介護1.Text = "男性人数_基準年月_要介護1"
        '
        'lbl男性人数_基準年月_要介護2
        '
        Me.lbl男性人数_基準年月_要介護2.Location = New System.Drawing.Point(166, 1362)
        Me.lbl男性人数_基準年月_要介護2.Name = "lbl男性人数_基準年月_要介護2"
        Me.lbl男性人数_基準年月_要介護2.Size = New System.Drawing.Size(150, 20)
        Me.lbl男性人数_基準年月_要介護2.Text = "男性人数_基準年月_要介護2"
        '
        'lbl男性人数_基準年月_要介護3
        '
        Me.lbl男性人数_基準年月_要介護3.Location = New System.Drawing.Point(324, 1362)
        Me.lbl男性人数_基準年月_要介護3.Name = "lbl男性人数_基準年月_要介護3"
        Me.lbl男性人数_基準年月_要介護3.Size = New System.Drawing.Size(150, 20)
        Me.lbl男性人数_基準年月_要介護3.Text = "男性人数_基準年月_要介護3"
        '
        'lbl男性人数_基準年月_要介護4
        '
        Me.lbl男性人数_基準年月_要介護4.Location = New System.Drawing.Point(8, 1388)
        Me.lbl男性人数_基準年月_要介護4.Name = "lbl男性人数_基準年月_要介護4"
        Me.lbl男性人数_基準年月_要介護4.Size = New System.Drawing.Size(150, 20)
        Me.lbl男性人数_基準年月_要介護4.Text = "男性人数_基準年月_要介護4"
        '
        'lbl男性人数_基準年月_要介護5
        '
        Me.lbl男性人数_基準年月_要介護5.Location = New System.Drawing.Point(166, 1388)
        Me.lbl男性人数_基準年月_要介護5.Name = "lbl男性人数_基準年月_要介護5"
        Me.lbl男性人数_基準年月_要介護5.Size = New System.Drawing.Size(150, 20)
        Me.lbl男性人数_基準年月_要介護5.Text = "男性人数_基準年月_要介護5"
        '
        'lbl男性人数_基準年月_要支援1
        '
        Me.lbl男性人数_基準年月_要支援1.Location = New System.Drawing.Point(324, 1388)
        Me.lbl男性人数_基準年月_要支援1.Name = "lbl男性人数_基準年月_要支援1"
        Me.lbl男性人数_基準年月_要支援1.Size = New System.Drawing.Size(150, 20)
        Me.lbl男性人数_基準年月_要支援1.Text = "男性人数_基準年月_要支援1"
        '
        'lbl男性人数_基準年月_要支援2
        '
        Me.lbl男性人数_基準年月_要支援2.Location = New System.Drawing.Point(8, 1414)
        Me.lbl男性人数_基準年月_要支援2.Name = "lbl男性人数_基準年月_要支援2"
        Me.lbl男性人数_基準年月_要支援2.Size = New System.Drawing.Size(150, 20)
        Me.lbl男性人数_基準年月_要支援2.Text = "男性人数_基準年月_要支援2"
        '
        'lbl男性割合_基準年月_合計
        '
        Me.lbl男性割合_基準年月_合計.Location = New System.Drawing.Point(166, 1414)
        Me.lbl男性割合_基準年月_合計.Name = "lbl男性割合_基準年月_合計"
        Me.lbl男性割合_基準年月_合計.Size = New System.Drawing.Size(150, 20)
        Me.lbl男性割合_基準年月_合計.Text = "男性割合_基準年月_合計"
        '
        'lbl確定状態
        '
        Me.lbl確定状態.Location = New System.Drawing.Point(220, 132)
        Me.lbl確定状態.Name = "lbl確定状態"
        Me.lbl確定状態.Size = New System.Drawing.Size(96, 20)
        Me.lbl確定状態.Text = "確定状態"
        '
        'lbl給付管理延べ件数
        '
        Me.lbl給付管理延べ件数.Location = New System.Drawing.Point(324, 1414)
        Me.lbl給付管理延べ件数.Name = "lbl給付管理延べ件数"
        Me.lbl給付管理延べ件数.Size = New System.Drawing.Size(150, 20)
        Me.lbl給付管理延べ件数.Text = "給付管理延べ件数"
        '
        'panel色_その他家族と同居など
        '
        Me.panel色_その他家族と同居など.Location = New System.Drawing.Point(482, 1414)
        Me.panel色_その他家族と同居など.Name = "panel色_その他家族と同居など"
        Me.panel色_その他家族と同居など.Size = New System.Drawing.Size(60, 20)
        Me.panel色_その他家族と同居など.BackColor = Color.FromArgb(79, 129, 189)
        '
        'panel色_ひとり暮らし
        '
        Me.panel色_ひとり暮らし.Location = New System.Drawing.Point(550, 1414)
        Me.panel色_ひとり暮らし.Name = "panel色_ひとり暮らし"
        Me.panel色_ひとり暮らし.Size = New System.Drawing.Size(60, 20)
        Me.panel色_ひとり暮らし.BackColor = Color.FromArgb(192, 80, 77)
        '
        'panel色_チェックなし
        '
        Me.panel色_チェックなし.Location = New System.Drawing.Point(672, 182)
        Me.panel色_チェックなし.Name = "panel色_チェックなし"
        Me.panel色_チェックなし.Size = New System.Drawing.Size(16, 16)
        Me.panel色_チェックなし.BackColor = Color.FromArgb(155, 187, 89)
        '
        'panel色_チェック状況データなし
        '
        Me.panel色_チェック状況データなし.Location = New System.Drawing.Point(672, 206)
        Me.panel色_チェック状況データなし.Name = "panel色_チェック状況データなし"
        Me.panel色_チェック状況データなし.Size = New System.Drawing.Size(16, 16)
        Me.panel色_チェック状況データなし.BackColor = Color.FromArgb(128, 100, 162)
        '
        'panel色_一部あり
        '
        Me.panel色_一部あり.Location = New System.Drawing.Point(672, 158)
        Me.panel色_一部あり.Name = "panel色_一部あり"
        Me.panel色_一部あり.Size = New System.Drawing.Size(16, 16)
        Me.panel色_一部あり.BackColor = Color.FromArgb(75, 172, 198)
        '
        'panel色_一部報告
        '
        Me.panel色_一部報告.Location = New System.Drawing.Point(76, 1440)
        Me.panel色_一部報告.Name = "panel色_一部報告"
        Me.panel色_一部報告.Size = New System.Drawing.Size(60, 20)
        Me.panel色_一部報告.BackColor = Color.FromArgb(247, 150, 70)
        '
        'panel色_全チェック
        '
        Me.panel色_全チェック.Location = New System.Drawing.Point(672, 134)
        Me.panel色_全チェック.Name = "panel色_全チェック"
        Me.panel色_全チェック.Size = New System.Drawing.Size(16, 16)
        Me.panel色_全チェック.BackColor = Color.FromArgb(44, 77, 117)
        '
        'panel色_前年同月_事業
        '
        Me.panel色_前年同月_事業.Location = New System.Drawing.Point(144, 1440)
        Me.panel色_前年同月_事業.Name = "panel色_前年同月_事業"
        Me.panel色_前年同月_事業.Size = New System.Drawing.Size(60, 20)
        Me.panel色_前年同月_事業.BackColor = Color.FromArgb(119, 44, 42)
        '
        'panel色_前年同月_要介護1
        '
        Me.panel色_前年同月_要介護1.Location = New System.Drawing.Point(212, 1440)
        Me.panel色_前年同月_要介護1.Name = "panel色_前年同月_要介護1"
        Me.panel色_前年同月_要介護1.Size = New System.Drawing.Size(60, 20)
        Me.panel色_前年同月_要介護1.BackColor = Color.FromArgb(95, 117, 48)
        '
        'panel色_前年同月_要介護2
        '
        Me.panel色_前年同月_要介護2.Location = New System.Drawing.Point(280, 1440)
        Me.panel色_前年同月_要介護2.Name = "panel色_前年同月_要介護2"
        Me.panel色_前年同月_要介護2.Size = New System.Drawing.Size(60, 20)
        Me.panel色_前年同月_要介護2.BackColor = Color.FromArgb(77, 59, 98)
        '
        'panel色_前年同月_要介護3
        '
        Me.panel色_前年同月_要介護3.Location = New System.Drawing.Point(348, 1440)
        Me.panel色_前年同月_要介護3.Name = "panel色_前年同月_要介護3"
        Me.panel色_前年同月_要介護3.Size = New System.Drawing.Size(60, 20)
        Me.panel色_前年同月_要介護3.BackColor = Color.FromArgb(79, 129, 189)
        '
        'panel色_前年同月_要介護4
        '
        Me.panel色_前年同月_要介護4.Location = New System.Drawing.Point(416, 1440)
        Me.panel色_前年同月_要介護4.Name = "panel色_前年同月_要介護4"
        Me.panel色_前年同月_要介護4.Size = New System.Drawing.Size(60, 20)
        Me.panel色_前年同月_要介護4.BackColor = Color.FromArgb(192, 80, 77)
        '
        'panel色_前年同月_要介護5
        '
        Me.panel色_前年同月_要介護5.Location = New System.Drawing.Point(484, 1440)
        Me.panel色_前年同月_要介護5.Name = "panel色_前年同月_要介護5"
        Me.panel色_前年同月_要介護5.Size = New System.Drawing.Size(60, 20)
        Me.panel色_前年同月_要介護5.BackColor = Color.FromArgb(155, 187, 89)
        '
        'panel色_前年同月_要支援1
        '
        Me.panel色_前年同月_要支援1.Location = New System.Drawing.Point(552, 1440)
        Me.panel色_前年同月_要支援1.Name = "panel色_前年同月_要支援1"
        Me.panel色_前年同月_要支援1.Size = New System.Drawing.Size(60, 20)
        Me.panel色_前年同月_要支援1.BackColor = Color.FromArgb(128, 100, 162)
        '
        'panel色_前年同月_要支援2
        '
        Me.panel色_前年同月_要支援2.Location = New System.Drawing.Point(8, 1466)
        Me.panel色_前年同月_要支援2.Name = "panel色_前年同月_要支援2"
        Me.panel色_前年同月_要支援2.Size = New System.Drawing.Size(60, 20)
        Me.panel色_前年同月_要支援2.BackColor = Color.FromArgb(75, 172, 198)
        '
        'panel色_基準年月_事業
        '
        Me.panel色_基準年月_事業.Location = New System.Drawing.Point(76, 1466)
        Me.panel色_基準年月_事業.Name = "panel色_基準年月_事業"
        Me.panel色_基準年月_事業.Size = New System.Drawing.Size(60, 20)
        Me.panel色_基準年月_事業.BackColor = Color.FromArgb(247, 150, 70)
        '
        'panel色_基準年月_要介護1
        '
        Me.panel色_基準年月_要介護1.Location = New System.Drawing.Point(144, 1466)
        Me.panel色_基準年月_要介護1.Name = "panel色_基準年月_要介護1"
        Me.panel色_基準年月_要介護1.Size = New System.Drawing.Size(60, 20)
        Me.panel色_基準年月_要介護1.BackColor = Color.FromArgb(44, 77, 117)
        '
        'panel色_基準年月_要介護2
        '
        Me.panel色_基準年月_要介護2.Location = New System.Drawing.Point(212, 1466)
        Me.panel色_基準年月_要介護2.Name = "panel色_基準年月_要介護2"
        Me.panel色_基準年月_要介護2.Size = New System.Drawing.Size(60, 20)
        Me.panel色_基準年月_要介護2.BackColor = Color.FromArgb(119, 44, 42)
        '
        'panel色_基準年月_要介護3
        '
        Me.panel色_基準年月_要介護3.Location = New System.Drawing.Point(280, 1466)
        Me.panel色_基準年月_要介護3.Name = "panel色_基準年月_要介護3"
        Me.panel色_基準年月_要介護3.Size = New System.Drawing.Size(60, 20)
        Me.panel色_基準年月_要介護3.BackColor = Color.FromArgb(95, 117, 48)
        '
        'panel色_基準年月_要介護4
        '
        Me.panel色_基準年月_要介護4.Location = New System.Drawing.Point(348, 1466)
        Me.panel色_基準年月_要介護4.Name = "panel色_基準年月_要介護4"
        Me.panel色_基準年月_要介護4.Size = New System.Drawing.Size(60, 20)
        Me.panel色_基準年月_要介護4.BackColor = Color.FromArgb(77, 59, 98)
        '
        'panel色_基準年月_要介護5
        '
        Me.panel色_基準年月_要介護5.Location = New System.Drawing.Point(416, 1466)
        Me.panel色_基準年月_要介護5.Name = "panel色_基準年月_要介護5"
        Me.panel色_基準年月_要介護5.Size = New System.Drawing.Size(60, 20)
        Me.panel色_基準年月_要介護5.BackColor = Color.FromArgb(79, 129, 189)
        '
        'panel色_基準年月_要支援1
        '
        Me.panel色_基準年月_要支援1.Location = New System.Drawing.Point(484, 1466)
        Me.panel色_基準年月_要支援1.Name = "panel色_基準年月_要支援1"
        Me.panel色_基準年月_要支援1.Size = New System.Drawing.Size(60, 20)
        Me.panel色_基準年月_要支援1.BackColor = Color.FromArgb(192, 80, 77)
        '
        'panel色_基準年月_要支援2
        '
        Me.panel色_基準年月_要支援2.Location = New System.Drawing.Point(552, 1466)
        Me.panel色_基準年月_要支援2.Name = "panel色_基準年月_要支援2"
        Me.panel色_基準年月_要支援2.Size = New System.Drawing.Size(60, 20)
        Me.panel色_基準年月_要支援2.BackColor = Color.FromArgb(155, 187, 89)
        '
        'panel色_報告完了
        '
        Me.panel色_報告完了.Location = New System.Drawing.Point(8, 1492)
        Me.panel色_報告完了.Name = "panel色_報告完了"
        Me.panel色_報告完了.Size = New System.Drawing.Size(60, 20)
        Me.panel色_報告完了.BackColor = Color.FromArgb(128, 100, 162)
        '
        'panel色_夫婦のみ世帯
        '
        Me.panel色_夫婦のみ世帯.Location = New System.Drawing.Point(76, 1492)
        Me.panel色_夫婦のみ世帯.Name = "panel色_夫婦のみ世帯"
        Me.panel色_夫婦のみ世帯.Size = New System.Drawing.Size(60, 20)
        Me.panel色_夫婦のみ世帯.BackColor = Color.FromArgb(75, 172, 198)
        '
        'panel色_暫定状態
        '
        Me.panel色_暫定状態.Location = New System.Drawing.Point(200, 158)
        Me.panel色_暫定状態.Name = "panel色_暫定状態"
        Me.panel色_暫定状態.Size = New System.Drawing.Size(16, 16)
        Me.panel色_暫定状態.BackColor = Color.FromArgb(247, 150, 70)
        '
        'panel色_未報告
        '
        Me.panel色_未報告.Location = New System.Drawing.Point(144, 1492)
        Me.panel色_未報告.Name = "panel色_未報告"
        Me.panel色_未報告.Size = New System.Drawing.Size(60, 20)
        Me.panel色_未報告.BackColor = Color.FromArgb(44, 77, 117)
        '
        'panel色_未設定
        '
        Me.panel色_未設定.Location = New System.Drawing.Point(620, 1414)
        Me.panel色_未設定.Name = "panel色_未設定"
        Me.panel色_未設定.Size = New System.Drawing.Size(60, 20)
        Me.panel色_未設定.BackColor = Color.FromArgb(119, 44, 42)
        '
        'panel色_確定状態
        '
        Me.panel色_確定状態.Location = New System.Drawing.Point(200, 134)
        Me.panel色_確定状態.Name = "panel色_確定状態"
        Me.panel色_確定状態.Size = New System.Drawing.Size(16, 16)
        Me.panel色_確定状態.BackColor = Color.FromArgb(95, 117, 48)
        '
        'pic背景_機能説明
        '
        Me.pic背景_機能説明.Name = "pic背景_機能説明"
        Me.pic背景_機能説明.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'zBase事業所状況_割合
        '
        Me.zBase事業所状況_割合.Location = New System.Drawing.Point(212, 1492)
        Me.zBase事業所状況_割合.Name = "zBase事業所状況_割合"
        Me.zBase事業所状況_割合.Size = New System.Drawing.Size(60, 20)
        '
        'zBase基準年月
        '
        Me.zBase基準年月.Location = New System.Drawing.Point(280, 1492)
        Me.zBase基準年月.Name = "zBase基準年月"
        Me.zBase基準年月.Size = New System.Drawing.Size(60, 20)
        '
        'zBase機能ボタン
        '
        Me.zBase機能ボタン.Location = New System.Drawing.Point(348, 1492)
        Me.zBase機能ボタン.Name = "zBase機能ボタン"
        Me.zBase機能ボタン.Size = New System.Drawing.Size(60, 20)
        '
        'f実績管理_TOP画面
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1020, 667)
        Me.Controls.Add(Me.btn表示内容_機能説明)
        Me.Controls.Add(Me.btn表示内容_統計情報)
        Me.Controls.Add(Me.btn表示内容_設定現況)
        Me.Controls.Add(Me.zBase機能説明)
        Me.Controls.Add(Me.zBase統計情報)
        Me.Controls.Add(Me.zBase設定現況)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "f実績管理_TOP画面"
        Me.ShowInTaskbar = False
        Me.Text = "f実績管理_TOP画面"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic背景_機能説明, System.ComponentModel.ISupportInitialize).EndInit()
        Me.zBase機能説明.ResumeLayout(False)
        Me.zBase統計情報.ResumeLayout(False)
        Me.zBase設定現況.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btn表示内容_機能説明 As FirstCareV5.MyButton
    Friend WithEvents btn表示内容_統計情報 As FirstCareV5.MyButton
    Friend WithEvents btn表示内容_設定現況 As FirstCareV5.MyButton
    Friend WithEvents zBase機能説明 As System.Windows.Forms.Panel
    Friend WithEvents zBase統計情報 As System.Windows.Forms.Panel
    Friend WithEvents zBase設定現況 As System.Windows.Forms.Panel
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
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Myサービス種類ボタン1 As FirstCareV5.Myサービス種類ボタン
    Friend WithEvents My円グラフ_世帯類型比率 As FirstCareV5.My円グラフ
    Friend WithEvents My円グラフ_利用者実施チェック状況 As FirstCareV5.My円グラフ
    Friend WithEvents My円グラフ_前年同月 As FirstCareV5.My円グラフ
    Friend WithEvents My円グラフ_基準年月 As FirstCareV5.My円グラフ
    Friend WithEvents My円グラフ_実績状態設定状況 As FirstCareV5.My円グラフ
    Friend WithEvents My円グラフ_提供事業所実績報告確認状況 As FirstCareV5.My円グラフ
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents cmb対象年月 As System.Windows.Forms.ComboBox
    Friend WithEvents grp介護支援専門員１人当たりの平均給付管理件数 As System.Windows.Forms.GroupBox
    Friend WithEvents grp事業所状況 As System.Windows.Forms.GroupBox
    Friend WithEvents lbl人数_その他家族と同居など As System.Windows.Forms.Label
    Friend WithEvents lbl人数_ひとり暮らし As System.Windows.Forms.Label
    Friend WithEvents lbl人数_チェックなし As System.Windows.Forms.Label
    Friend WithEvents lbl人数_チェック状況データなし As System.Windows.Forms.Label
    Friend WithEvents lbl人数_一部あり As System.Windows.Forms.Label
    Friend WithEvents lbl人数_全チェック As System.Windows.Forms.Label
    Friend WithEvents lbl人数_前年同月_事業 As System.Windows.Forms.Label
    Friend WithEvents lbl人数_前年同月_合計 As System.Windows.Forms.Label
    Friend WithEvents lbl人数_前年同月_要介護1 As System.Windows.Forms.Label
    Friend WithEvents lbl人数_前年同月_要介護2 As System.Windows.Forms.Label
    Friend WithEvents lbl人数_前年同月_要介護3 As System.Windows.Forms.Label
    Friend WithEvents lbl人数_前年同月_要介護4 As System.Windows.Forms.Label
    Friend WithEvents lbl人数_前年同月_要介護5 As System.Windows.Forms.Label
    Friend WithEvents lbl人数_前年同月_要支援1 As System.Windows.Forms.Label
    Friend WithEvents lbl人数_前年同月_要支援2 As System.Windows.Forms.Label
    Friend WithEvents lbl人数_前年同月合計 As System.Windows.Forms.Label
    Friend WithEvents lbl人数_基準年月_事業 As System.Windows.Forms.Label
    Friend WithEvents lbl人数_基準年月_合計 As System.Windows.Forms.Label
    Friend WithEvents lbl人数_基準年月_要介護1 As System.Windows.Forms.Label
    Friend WithEvents lbl人数_基準年月_要介護2 As System.Windows.Forms.Label
    Friend WithEvents lbl人数_基準年月_要介護3 As System.Windows.Forms.Label
    Friend WithEvents lbl人数_基準年月_要介護4 As System.Windows.Forms.Label
    Friend WithEvents lbl人数_基準年月_要介護5 As System.Windows.Forms.Label
    Friend WithEvents lbl人数_基準年月_要支援1 As System.Windows.Forms.Label
    Friend WithEvents lbl人数_基準年月_要支援2 As System.Windows.Forms.Label
    Friend WithEvents lbl人数_基準年月合計 As System.Windows.Forms.Label
    Friend WithEvents lbl人数_夫婦のみ世帯 As System.Windows.Forms.Label
    Friend WithEvents lbl人数_暫定状態 As System.Windows.Forms.Label
    Friend WithEvents lbl人数_未設定 As System.Windows.Forms.Label
    Friend WithEvents lbl人数_確定状態 As System.Windows.Forms.Label
    Friend WithEvents lbl人数_設定状況データなし As System.Windows.Forms.Label
    Friend WithEvents lbl件数_一部報告 As System.Windows.Forms.Label
    Friend WithEvents lbl件数_報告完了 As System.Windows.Forms.Label
    Friend WithEvents lbl件数_未報告 As System.Windows.Forms.Label
    Friend WithEvents lbl全事業所数 As System.Windows.Forms.Label
    Friend WithEvents lbl全利用者数 As System.Windows.Forms.Label
    Friend WithEvents lbl割合_その他家族と同居など As System.Windows.Forms.Label
    Friend WithEvents lbl割合_ひとり暮らし As System.Windows.Forms.Label
    Friend WithEvents lbl割合_チェックなし As System.Windows.Forms.Label
    Friend WithEvents lbl割合_チェック状況データなし As System.Windows.Forms.Label
    Friend WithEvents lbl割合_一部あり As System.Windows.Forms.Label
    Friend WithEvents lbl割合_一部報告 As System.Windows.Forms.Label
    Friend WithEvents lbl割合_全チェック As System.Windows.Forms.Label
    Friend WithEvents lbl割合_前年同月_事業 As System.Windows.Forms.Label
    Friend WithEvents lbl割合_前年同月_要介護1 As System.Windows.Forms.Label
    Friend WithEvents lbl割合_前年同月_要介護2 As System.Windows.Forms.Label
    Friend WithEvents lbl割合_前年同月_要介護3 As System.Windows.Forms.Label
    Friend WithEvents lbl割合_前年同月_要介護4 As System.Windows.Forms.Label
    Friend WithEvents lbl割合_前年同月_要介護5 As System.Windows.Forms.Label
    Friend WithEvents lbl割合_前年同月_要支援1 As System.Windows.Forms.Label
    Friend WithEvents lbl割合_前年同月_要支援2 As System.Windows.Forms.Label
    Friend WithEvents lbl割合_基準年月_事業 As System.Windows.Forms.Label
    Friend WithEvents lbl割合_基準年月_要介護1 As System.Windows.Forms.Label
    Friend WithEvents lbl割合_基準年月_要介護2 As System.Windows.Forms.Label
    Friend WithEvents lbl割合_基準年月_要介護3 As System.Windows.Forms.Label
    Friend WithEvents lbl割合_基準年月_要介護4 As System.Windows.Forms.Label
    Friend WithEvents lbl割合_基準年月_要介護5 As System.Windows.Forms.Label
    Friend WithEvents lbl割合_基準年月_要支援1 As System.Windows.Forms.Label
    Friend WithEvents lbl割合_基準年月_要支援2 As System.Windows.Forms.Label
    Friend WithEvents lbl割合_報告完了 As System.Windows.Forms.Label
    Friend WithEvents lbl割合_夫婦のみ世帯 As System.Windows.Forms.Label
    Friend WithEvents lbl割合_暫定状態 As System.Windows.Forms.Label
    Friend WithEvents lbl割合_未報告 As System.Windows.Forms.Label
    Friend WithEvents lbl割合_未設定 As System.Windows.Forms.Label
    Friend WithEvents lbl割合_比率 As System.Windows.Forms.Label
    Friend WithEvents lbl割合_確定状態 As System.Windows.Forms.Label
    Friend WithEvents lbl割合_設定状況データなし As System.Windows.Forms.Label
    Friend WithEvents lbl勤務時間延べ時間数 As System.Windows.Forms.Label
    Friend WithEvents lbl女性人数_基準年月_事業 As System.Windows.Forms.Label
    Friend WithEvents lbl女性人数_基準年月_合計 As System.Windows.Forms.Label
    Friend WithEvents lbl女性人数_基準年月_要介護1 As System.Windows.Forms.Label
    Friend WithEvents lbl女性人数_基準年月_要介護2 As System.Windows.Forms.Label
    Friend WithEvents lbl女性人数_基準年月_要介護3 As System.Windows.Forms.Label
    Friend WithEvents lbl女性人数_基準年月_要介護4 As System.Windows.Forms.Label
    Friend WithEvents lbl女性人数_基準年月_要介護5 As System.Windows.Forms.Label
    Friend WithEvents lbl女性人数_基準年月_要支援1 As System.Windows.Forms.Label
    Friend WithEvents lbl女性人数_基準年月_要支援2 As System.Windows.Forms.Label
    Friend WithEvents lbl女性割合_基準年月_合計 As System.Windows.Forms.Label
    Friend WithEvents lbl常勤換算算定員数 As System.Windows.Forms.Label
    Friend WithEvents lbl平均給付管理件数 As System.Windows.Forms.Label
    Friend WithEvents lbl提供事業所実績報告確認状況 As System.Windows.Forms.Label
    Friend WithEvents lbl暫定状態 As System.Windows.Forms.Label
    Friend WithEvents lbl無効利用者コメント_統計情報 As System.Windows.Forms.Label
    Friend WithEvents lbl無効利用者コメント_設定現況 As System.Windows.Forms.Label
    Friend WithEvents lbl男性人数_基準年月_事業 As System.Windows.Forms.Label
    Friend WithEvents lbl男性人数_基準年月_合計 As System.Windows.Forms.Label
    Friend WithEvents lbl男性人数_基準年月_要介護1 As System.Windows.Forms.Label
    Friend WithEvents lbl男性人数_基準年月_要介護2 As System.Windows.Forms.Label
    Friend WithEvents lbl男性人数_基準年月_要介護3 As System.Windows.Forms.Label
    Friend WithEvents lbl男性人数_基準年月_要介護4 As System.Windows.Forms.Label
    Friend WithEvents lbl男性人数_基準年月_要介護5 As System.Windows.Forms.Label
    Friend WithEvents lbl男性人数_基準年月_要支援1 As System.Windows.Forms.Label
    Friend WithEvents lbl男性人数_基準年月_要支援2 As System.Windows.Forms.Label
    Friend WithEvents lbl男性割合_基準年月_合計 As System.Windows.Forms.Label
    Friend WithEvents lbl確定状態 As System.Windows.Forms.Label
    Friend WithEvents lbl給付管理延べ件数 As System.Windows.Forms.Label
    Friend WithEvents panel色_その他家族と同居など As System.Windows.Forms.Panel
    Friend WithEvents panel色_ひとり暮らし As System.Windows.Forms.Panel
    Friend WithEvents panel色_チェックなし As System.Windows.Forms.Panel
    Friend WithEvents panel色_チェック状況データなし As System.Windows.Forms.Panel
    Friend WithEvents panel色_一部あり As System.Windows.Forms.Panel
    Friend WithEvents panel色_一部報告 As System.Windows.Forms.Panel
    Friend WithEvents panel色_全チェック As System.Windows.Forms.Panel
    Friend WithEvents panel色_前年同月_事業 As System.Windows.Forms.Panel
    Friend WithEvents panel色_前年同月_要介護1 As System.Windows.Forms.Panel
    Friend WithEvents panel色_前年同月_要介護2 As System.Windows.Forms.Panel
    Friend WithEvents panel色_前年同月_要介護3 As System.Windows.Forms.Panel
    Friend WithEvents panel色_前年同月_要介護4 As System.Windows.Forms.Panel
    Friend WithEvents panel色_前年同月_要介護5 As System.Windows.Forms.Panel
    Friend WithEvents panel色_前年同月_要支援1 As System.Windows.Forms.Panel
    Friend WithEvents panel色_前年同月_要支援2 As System.Windows.Forms.Panel
    Friend WithEvents panel色_基準年月_事業 As System.Windows.Forms.Panel
    Friend WithEvents panel色_基準年月_要介護1 As System.Windows.Forms.Panel
    Friend WithEvents panel色_基準年月_要介護2 As System.Windows.Forms.Panel
    Friend WithEvents panel色_基準年月_要介護3 As System.Windows.Forms.Panel
    Friend WithEvents panel色_基準年月_要介護4 As System.Windows.Forms.Panel
    Friend WithEvents panel色_基準年月_要介護5 As System.Windows.Forms.Panel
    Friend WithEvents panel色_基準年月_要支援1 As System.Windows.Forms.Panel
    Friend WithEvents panel色_基準年月_要支援2 As System.Windows.Forms.Panel
    Friend WithEvents panel色_報告完了 As System.Windows.Forms.Panel
    Friend WithEvents panel色_夫婦のみ世帯 As System.Windows.Forms.Panel
    Friend WithEvents panel色_暫定状態 As System.Windows.Forms.Panel
    Friend WithEvents panel色_未報告 As System.Windows.Forms.Panel
    Friend WithEvents panel色_未設定 As System.Windows.Forms.Panel
    Friend WithEvents panel色_確定状態 As System.Windows.Forms.Panel
    Friend WithEvents pic背景_機能説明 As System.Windows.Forms.PictureBox
    Friend WithEvents zBase事業所状況_割合 As System.Windows.Forms.Panel
    Friend WithEvents zBase基準年月 As System.Windows.Forms.Panel
    Friend WithEvents zBase機能ボタン As System.Windows.Forms.Panel
End Class
