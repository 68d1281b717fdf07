<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class f吹き出し_99_保険外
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
        Me.base背景 = New System.Windows.Forms.PictureBox()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btn削除 = New System.Windows.Forms.Button()
        Me.chk時間重複 = New System.Windows.Forms.CheckBox()
        Me.dateカレンダー = New FirstCareV5.MyCalendar()
        Me.grp_その他 = New System.Windows.Forms.GroupBox()
        Me.hist保険外事業所名 = New FirstCareV5.MyHistoryCombo()
        Me.lblDuration = New System.Windows.Forms.Label()
        Me.lblMsg = New System.Windows.Forms.Label()
        Me.lblサービス種類タイトル = New System.Windows.Forms.Label()
        Me.lbl分類 = New System.Windows.Forms.Label()
        Me.lbl単位数 = New System.Windows.Forms.Label()
        Me.lbl単価 = New FirstCareV5.My3Dパネル()
        Me.lbl単価単位 = New System.Windows.Forms.Label()
        Me.lbl提供者 = New System.Windows.Forms.Label()
        Me.lbl料金 = New FirstCareV5.My3Dパネル()
        Me.lbl料金単位 = New System.Windows.Forms.Label()
        Me.lbl料金単位本体 = New System.Windows.Forms.Label()
        Me.lbl料金本体 = New FirstCareV5.My3Dパネル()
        Me.lbl料金計算式 = New System.Windows.Forms.Label()
        Me.lbl課金名称 = New System.Windows.Forms.Label()
        Me.lbl通所日付別コメント = New System.Windows.Forms.Label()
        Me.num単価 = New FirstCareV5.MyNumeric()
        Me.num単価本体 = New FirstCareV5.MyNumeric()
        Me.picタイトル = New System.Windows.Forms.PictureBox()
        Me.time終了時間 = New FirstCareV5.MyTime()
        Me.time開始時間 = New FirstCareV5.MyTime()
        Me.pnl_その他 = New System.Windows.Forms.Panel()
        Me.radio指定あり = New System.Windows.Forms.RadioButton()
        Me.radio指定なし = New System.Windows.Forms.RadioButton()
        Me.grp_その他.SuspendLayout()
        Me.pnl_その他.SuspendLayout()
        CType(Me.base背景, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picタイトル, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'base背景
        '
        Me.base背景.Name = "base背景"
        Me.base背景.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(8, 8)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(150, 28)
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(166, 8)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(150, 28)
        Me.btnOK.Text = "OK"
        '
        'btn削除
        '
        Me.btn削除.Location = New System.Drawing.Point(324, 8)
        Me.btn削除.Name = "btn削除"
        Me.btn削除.Size = New System.Drawing.Size(150, 28)
        Me.btn削除.Text = "削除"
        '
        'chk時間重複
        '
        Me.chk時間重複.Location = New System.Drawing.Point(482, 8)
        Me.chk時間重複.Name = "chk時間重複"
        Me.chk時間重複.Size = New System.Drawing.Size(200, 22)
        Me.chk時間重複.Text = "時間重複"
        '
        'dateカレンダー
        '
        Me.dateカレンダー.Location = New System.Drawing.Point(690, 8)
        Me.dateカレンダー.Name = "dateカレンダー"
        Me.dateカレンダー.Size = New System.Drawing.Size(230, 180)
        '
        'grp_その他
        '
        Me.grp_その他.Controls.Add(Me.pnl_その他)
        Me.grp_その他.Location = New System.Drawing.Point(8, 194)
        Me.grp_その他.Name = "grp_その他"
        Me.grp_その他.Size = New System.Drawing.Size(440, 78)
        Me.grp_その他.Text = "その他"
        '
        'hist保険外事業所名
        '
        Me.hist保険外事業所名.Location = New System.Drawing.Point(456, 194)
        Me.hist保険外事業所名.Name = "hist保険外事業所名"
        Me.hist保険外事業所名.Size = New System.Drawing.Size(150, 22)
        '
        'lblDuration
        '
        Me.lblDuration.Location = New System.Drawing.Point(614, 194)
        Me.lblDuration.Name = "lblDuration"
        Me.lblDuration.Size = New System.Drawing.Size(150, 20)
        Me.lblDuration.Text = "Duration"
        '
        'lblMsg
        '
        Me.lblMsg.Location = New System.Drawing.Point(772, 194)
        Me.lblMsg.Name = "lblMsg"
        Me.lblMsg.Size = New System.Drawing.Size(150, 20)
        Me.lblMsg.Text = "Msg"
        '
        'lblサービス種類タイトル
        '
        Me.lblサービス種類タイトル.Location = New System.Drawing.Point(8, 278)
        Me.lblサービス種類タイトル.Name = "lblサービス種類タイトル"
        Me.lblサービス種類タイトル.Size = New System.Drawing.Size(150, 20)
        Me.lblサービス種類タイトル.Text = "サービス種類タイトル"
        '
        'lbl分類
        '
        Me.lbl分類.Location = New System.Drawing.Point(166, 278)
        Me.lbl分類.Name = "lbl分類"
        Me.lbl分類.Size = New System.Drawing.Size(150, 20)
        Me.lbl分類.Text = "分類"
        '
        'lbl単位数
        '
        Me.lbl単位数.Location = New System.Drawing.Point(324, 278)
        Me.lbl単位数.Name = "lbl単位数"
        Me.lbl単位数.Size = New System.Drawing.Size(150, 20)
        Me.lbl単位数.Text = "単位数"
        '
        'lbl単価
        '
        Me.lbl単価.Location = New System.Drawing.Point(482, 278)
        Me.lbl単価.Name = "lbl単価"
        Me.lbl単価.Size = New System.Drawing.Size(300, 120)
        '
        'lbl単価単位
        '
        Me.lbl単価単位.Location = New System.Drawing.Point(790, 278)
        Me.lbl単価単位.Name = "lbl単価単位"
        Me.lbl単価単位.Size = New System.Drawing.Size(150, 20)
        Me.lbl単価単位.Text = "単価単位"
        '
        'lbl提供者
        '
        Me.lbl提供者.Location = New System.Drawing.Point(8, 404)
        Me.lbl提供者.Name = "lbl提供者"
        Me.lbl提供者.Size = New System.Drawing.Size(150, 20)
        Me.lbl提供者.Text = "提供者"
        '
        'lbl料金
        '
        Me.lbl料金.Location = New System.Drawing.Point(166, 404)
        Me.lbl料金.Name = "lbl料金"
        Me.lbl料金.Size = New System.Drawing.Size(300, 120)
        '
        'lbl料金単位
        '
        Me.lbl料金単位.Location = New System.Drawing.Point(474, 404)
        Me.lbl料金単位.Name = "lbl料金単位"
        Me.lbl料金単位.Size = New System.Drawing.Size(150, 20)
        Me.lbl料金単位.Text = "料金単位"
        '
        'lbl料金単位本体
        '
        Me.lbl料金単位本体.Location = New System.Drawing.Point(632, 404)
        Me.lbl料金単位本体.Name = "lbl料金単位本体"
        Me.lbl料金単位本体.Size = New System.Drawing.Size(150, 20)
        Me.lbl料金単位本体.Text = "料金単位本体"
        '
        'lbl料金本体
        '
        Me.lbl料金本体.Location = New System.Drawing.Point(8, 530)
        Me.lbl料金本体.Name = "lbl料金本体"
        Me.lbl料金本体.Size = New System.Drawing.Size(300, 120)
        '
        'lbl料金計算式
        '
        Me.lbl料金計算式.Location = New System.Drawing.Point(316, 530)
        Me.lbl料金計算式.Name = "lbl料金計算式"
        Me.lbl料金計算式.Size = New System.Drawing.Size(150, 20)
        Me.lbl料金計算式.Text = "料金計算式"
        '
        'lbl課金名称
        '
        Me.lbl課金名称.Location = New System.Drawing.Point(474, 530)
        Me.lbl課金名称.Name = "lbl課金名称"
        Me.lbl課金名称.Size = New System.Drawing.Size(150, 20)
        Me.lbl課金名称.Text = "課金名称"
        '
        'lbl通所日付別コメント
        '
        Me.lbl通所日付別コメント.Location = New System.Drawing.Point(632, 530)
        Me.lbl通所日付別コメント.Name = "lbl通所日付別コメント"
        Me.lbl通所日付別コメント.Size = New System.Drawing.Size(150, 20)
        Me.lbl通所日付別コメント.Text = "通所日付別コメント"
        '
        'num単価
        '
        Me.num単価.Location = New System.Drawing.Point(790, 530)
        Me.num単価.Name = "num単価"
        Me.num単価.Size = New System.Drawing.Size(100, 22)
        '
        'num単価本体
        '
        Me.num単価本体.Location = New System.Drawing.Point(898, 530)
        Me.num単価本体.Name = "num単価本体"
        Me.num単価本体.Size = New System.Drawing.Size(100, 22)
        '
        'picタイトル
        '
        Me.picタイトル.Location = New System.Drawing.Point(8, 656)
        Me.picタイトル.Name = "picタイトル"
        Me.picタイトル.Size = New System.Drawing.Size(100, 60)
        Me.picタイトル.BackColor = System.Drawing.Color.FromArgb(172, 190, 204)
        Me.picタイトル.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'time終了時間
        '
        Me.time終了時間.Location = New System.Drawing.Point(116, 656)
        Me.time終了時間.Name = "time終了時間"
        Me.time終了時間.Size = New System.Drawing.Size(100, 22)
        '
        'time開始時間
        '
        Me.time開始時間.Location = New System.Drawing.Point(224, 656)
        Me.time開始時間.Name = "time開始時間"
        Me.time開始時間.Size = New System.Drawing.Size(100, 22)
        '
        'pnl_その他
        '
        Me.pnl_その他.Controls.Add(Me.radio指定あり)
        Me.pnl_その他.Controls.Add(Me.radio指定なし)
        Me.pnl_その他.Location = New System.Drawing.Point(8, 20)
        Me.pnl_その他.Name = "pnl_その他"
        Me.pnl_その他.Size = New System.Drawing.Size(424, 50)
        '
        'radio指定あり
        '
        Me.radio指定あり.Location = New System.Drawing.Point(8, 20)
        Me.radio指定あり.Name = "radio指定あり"
        Me.radio指定あり.Size = New System.Drawing.Size(200, 22)
        Me.radio指定あり.Text = "指定あり"
        '
        'radio指定なし
        '
        Me.radio指定なし.Location = New System.Drawing.Point(216, 20)
        Me.radio指定なし.Name = "radio指定なし"
        Me.radio指定なし.Size = New System.Drawing.Size(200, 22)
        Me.radio指定なし.Text = "指定なし"
        '
        'f吹き出し_99_保険外
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1000, 700)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btn削除)
        Me.Controls.Add(Me.chk時間重複)
        Me.Controls.Add(Me.dateカレンダー)
        Me.Controls.Add(Me.grp_その他)
        Me.Controls.Add(Me.hist保険外事業所名)
        Me.Controls.Add(Me.lblDuration)
        Me.Controls.Add(Me.lblMsg)
        Me.Controls.Add(Me.lblサービス種類タイトル)
        Me.Controls.Add(Me.lbl分類)
        Me.Controls.Add(Me.lbl単位数)
        Me.Controls.Add(Me.lbl単価)
        Me.Controls.Add(Me.lbl単価単位)
        Me.Controls.Add(Me.lbl提供者)
        Me.Controls.Add(Me.lbl料金)
        Me.Controls.Add(Me.lbl料金単位)
        Me.Controls.Add(Me.lbl料金単位本体)
        Me.Controls.Add(Me.lbl料金本体)
        Me.Controls.Add(Me.lbl料金計算式)
        Me.Controls.Add(枠に入れる(Me.lbl課金名称, 2))
        Me.Controls.Add(Me.lbl通所日付別コメント)
        Me.Controls.Add(Me.num単価)
        Me.Controls.Add(Me.num単価本体)
        Me.Controls.Add(Me.picタイトル)
        Me.Controls.Add(Me.time終了時間)
        Me.Controls.Add(Me.time開始時間)
        Me.Controls.Add(Me.base背景)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "f吹き出し_99_保険外"
        Me.ShowInTaskbar = False
        Me.Text = "f吹き出し_99_保険外"
        CType(Me.base背景, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picタイトル, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grp_その他.ResumeLayout(False)
        Me.pnl_その他.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents base背景 As System.Windows.Forms.PictureBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btn削除 As System.Windows.Forms.Button
    Friend WithEvents chk時間重複 As System.Windows.Forms.CheckBox
    Friend WithEvents dateカレンダー As FirstCareV5.MyCalendar
    Friend WithEvents grp_その他 As System.Windows.Forms.GroupBox
    Friend WithEvents hist保険外事業所名 As FirstCareV5.MyHistoryCombo
    Friend WithEvents lblDuration As System.Windows.Forms.Label
    Friend WithEvents lblMsg As System.Windows.Forms.Label
    Friend WithEvents lblサービス種類タイトル As System.Windows.Forms.Label
    Friend WithEvents lbl分類 As System.Windows.Forms.Label
    Friend WithEvents lbl単位数 As System.Windows.Forms.Label
    Friend WithEvents lbl単価 As FirstCareV5.My3Dパネル
    Friend WithEvents lbl単価単位 As System.Windows.Forms.Label
    Friend WithEvents lbl提供者 As System.Windows.Forms.Label
    Friend WithEvents lbl料金 As FirstCareV5.My3Dパネル
    Friend WithEvents lbl料金単位 As System.Windows.Forms.Label
    Friend WithEvents lbl料金単位本体 As System.Windows.Forms.Label
    Friend WithEvents lbl料金本体 As FirstCareV5.My3Dパネル
    Friend WithEvents lbl料金計算式 As System.Windows.Forms.Label
    Friend WithEvents lbl課金名称 As System.Windows.Forms.Label
    Friend WithEvents lbl通所日付別コメント As System.Windows.Forms.Label
    Friend WithEvents num単価 As FirstCareV5.MyNumeric
    Friend WithEvents num単価本体 As FirstCareV5.MyNumeric
    Friend WithEvents picタイトル As System.Windows.Forms.PictureBox
    Friend WithEvents time終了時間 As FirstCareV5.MyTime
    Friend WithEvents time開始時間 As FirstCareV5.MyTime
    Friend WithEvents pnl_その他 As System.Windows.Forms.Panel
    Friend WithEvents radio指定あり As System.Windows.Forms.RadioButton
    Friend WithEvents radio指定なし As System.Windows.Forms.RadioButton
End Class
