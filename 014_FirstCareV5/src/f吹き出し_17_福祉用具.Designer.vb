' The plainest form of f吹き出し_17_福祉用具: the controls c吹き出し_月間_17_福祉用具.vb reaches, written from its uses there.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class f吹き出し_17_福祉用具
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
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.base福祉用具貸与マスター用 = New System.Windows.Forms.PictureBox()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btn削除 = New System.Windows.Forms.Button()
        Me.cmb商品名 = New System.Windows.Forms.ComboBox()
        Me.cmb貸与品の種類 = New System.Windows.Forms.ComboBox()
        Me.dateカレンダー = New FirstCareV5.MyCalendar()
        Me.hist商品コード = New FirstCareV5.MyHistoryCombo()
        Me.hist貸与品の価格 = New FirstCareV5.MyHistoryCombo()
        Me.hist運搬費 = New FirstCareV5.MyHistoryCombo()
        Me.lblDuration = New System.Windows.Forms.Label()
        Me.lblMsg = New System.Windows.Forms.Label()
        Me.lblサービス種類タイトル = New System.Windows.Forms.Label()
        Me.lbl事業所名称 = New System.Windows.Forms.Label()
        Me.lbl事業所提供地域 = New System.Windows.Forms.Label()
        Me.lbl単位数 = New System.Windows.Forms.Label()
        Me.lbl終了日 = New FirstCareV5.My3Dパネル()
        Me.lbl開始日 = New FirstCareV5.My3Dパネル()
        Me.picタイトル = New System.Windows.Forms.PictureBox()
        Me.base背景 = New System.Windows.Forms.PictureBox()
        Me.Panel2.SuspendLayout()
        CType(Me.base福祉用具貸与マスター用, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picタイトル, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.base背景, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CheckBox1
        '
        Me.CheckBox1.Location = New System.Drawing.Point(8, 8)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(200, 22)
        Me.CheckBox1.Text = "中山間地域事業所"
        '
        'CheckBox4
        '
        Me.CheckBox4.Location = New System.Drawing.Point(216, 8)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(200, 22)
        Me.CheckBox4.Text = "中山間地域利用者"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.lbl事業所提供地域)
        Me.Panel2.Location = New System.Drawing.Point(424, 8)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(440, 50)
        '
        'base福祉用具貸与マスター用
        '
        Me.base福祉用具貸与マスター用.Location = New System.Drawing.Point(872, 8)
        Me.base福祉用具貸与マスター用.Name = "base福祉用具貸与マスター用"
        Me.base福祉用具貸与マスター用.Size = New System.Drawing.Size(100, 60)
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(8, 74)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(150, 28)
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(166, 74)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(150, 28)
        Me.btnOK.Text = "OK"
        '
        'btn削除
        '
        Me.btn削除.Location = New System.Drawing.Point(324, 74)
        Me.btn削除.Name = "btn削除"
        Me.btn削除.Size = New System.Drawing.Size(150, 28)
        Me.btn削除.Text = "削除"
        '
        'cmb商品名
        '
        Me.cmb商品名.Location = New System.Drawing.Point(482, 74)
        Me.cmb商品名.Name = "cmb商品名"
        Me.cmb商品名.Size = New System.Drawing.Size(150, 22)
        '
        'cmb貸与品の種類
        '
        Me.cmb貸与品の種類.Location = New System.Drawing.Point(640, 74)
        Me.cmb貸与品の種類.Name = "cmb貸与品の種類"
        Me.cmb貸与品の種類.Size = New System.Drawing.Size(150, 22)
        '
        'dateカレンダー
        '
        Me.dateカレンダー.Location = New System.Drawing.Point(8, 108)
        Me.dateカレンダー.Name = "dateカレンダー"
        Me.dateカレンダー.Size = New System.Drawing.Size(230, 180)
        '
        'hist商品コード
        '
        Me.hist商品コード.Location = New System.Drawing.Point(246, 108)
        Me.hist商品コード.Name = "hist商品コード"
        Me.hist商品コード.Size = New System.Drawing.Size(150, 22)
        '
        'hist貸与品の価格
        '
        Me.hist貸与品の価格.Location = New System.Drawing.Point(404, 108)
        Me.hist貸与品の価格.Name = "hist貸与品の価格"
        Me.hist貸与品の価格.Size = New System.Drawing.Size(150, 22)
        '
        'hist運搬費
        '
        Me.hist運搬費.Location = New System.Drawing.Point(562, 108)
        Me.hist運搬費.Name = "hist運搬費"
        Me.hist運搬費.Size = New System.Drawing.Size(150, 22)
        '
        'lblDuration
        '
        Me.lblDuration.Location = New System.Drawing.Point(720, 108)
        Me.lblDuration.Name = "lblDuration"
        Me.lblDuration.Size = New System.Drawing.Size(150, 20)
        Me.lblDuration.Text = "Duration"
        '
        'lblMsg
        '
        Me.lblMsg.Location = New System.Drawing.Point(8, 294)
        Me.lblMsg.Name = "lblMsg"
        Me.lblMsg.Size = New System.Drawing.Size(150, 20)
        Me.lblMsg.Text = "Msg"
        '
        'lblサービス種類タイトル
        '
        Me.lblサービス種類タイトル.Location = New System.Drawing.Point(166, 294)
        Me.lblサービス種類タイトル.Name = "lblサービス種類タイトル"
        Me.lblサービス種類タイトル.Size = New System.Drawing.Size(150, 20)
        Me.lblサービス種類タイトル.Text = "サービス種類タイトル"
        '
        'lbl事業所名称
        '
        Me.lbl事業所名称.Location = New System.Drawing.Point(324, 294)
        Me.lbl事業所名称.Name = "lbl事業所名称"
        Me.lbl事業所名称.Size = New System.Drawing.Size(150, 20)
        Me.lbl事業所名称.Text = "事業所名称"
        '
        'lbl事業所提供地域
        '
        Me.lbl事業所提供地域.Location = New System.Drawing.Point(8, 20)
        Me.lbl事業所提供地域.Name = "lbl事業所提供地域"
        Me.lbl事業所提供地域.Size = New System.Drawing.Size(150, 20)
        Me.lbl事業所提供地域.Text = "事業所提供地域"
        '
        'lbl単位数
        '
        Me.lbl単位数.Location = New System.Drawing.Point(482, 294)
        Me.lbl単位数.Name = "lbl単位数"
        Me.lbl単位数.Size = New System.Drawing.Size(150, 20)
        Me.lbl単位数.Text = "単位数"
        '
        'lbl終了日
        '
        Me.lbl終了日.Location = New System.Drawing.Point(640, 294)
        Me.lbl終了日.Name = "lbl終了日"
        Me.lbl終了日.Size = New System.Drawing.Size(150, 20)
        '
        'lbl開始日
        '
        Me.lbl開始日.Location = New System.Drawing.Point(798, 294)
        Me.lbl開始日.Name = "lbl開始日"
        Me.lbl開始日.Size = New System.Drawing.Size(150, 20)
        '
        'picタイトル
        '
        Me.picタイトル.Location = New System.Drawing.Point(8, 320)
        Me.picタイトル.Name = "picタイトル"
        Me.picタイトル.Size = New System.Drawing.Size(100, 60)
        Me.picタイトル.BackColor = System.Drawing.Color.FromArgb(172, 190, 204)
        Me.picタイトル.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'base背景
        '
        Me.base背景.Dock = System.Windows.Forms.DockStyle.Fill
        Me.base背景.Name = "base背景"
        '
        'f吹き出し_17_福祉用具
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1000, 388)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.CheckBox4)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.base福祉用具貸与マスター用)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btn削除)
        Me.Controls.Add(Me.cmb商品名)
        Me.Controls.Add(Me.cmb貸与品の種類)
        Me.Controls.Add(Me.dateカレンダー)
        Me.Controls.Add(Me.hist商品コード)
        Me.Controls.Add(Me.hist貸与品の価格)
        Me.Controls.Add(Me.hist運搬費)
        Me.Controls.Add(Me.lblDuration)
        Me.Controls.Add(Me.lblMsg)
        Me.Controls.Add(Me.lblサービス種類タイトル)
        Me.Controls.Add(枠に入れる(Me.lbl事業所名称, 3))
        Me.Controls.Add(Me.lbl単位数)
        Me.Controls.Add(Me.lbl終了日)
        Me.Controls.Add(Me.lbl開始日)
        Me.Controls.Add(Me.picタイトル)
        Me.Controls.Add(Me.base背景)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "f吹き出し_17_福祉用具"
        Me.Text = "f吹き出し_17_福祉用具"
        Me.Panel2.ResumeLayout(False)
        CType(Me.base福祉用具貸与マスター用, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picタイトル, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.base背景, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents base福祉用具貸与マスター用 As System.Windows.Forms.PictureBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btn削除 As System.Windows.Forms.Button
    Friend WithEvents cmb商品名 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb貸与品の種類 As System.Windows.Forms.ComboBox
    Friend WithEvents dateカレンダー As FirstCareV5.MyCalendar
    Friend WithEvents hist商品コード As FirstCareV5.MyHistoryCombo
    Friend WithEvents hist貸与品の価格 As FirstCareV5.MyHistoryCombo
    Friend WithEvents hist運搬費 As FirstCareV5.MyHistoryCombo
    Friend WithEvents lblDuration As System.Windows.Forms.Label
    Friend WithEvents lblMsg As System.Windows.Forms.Label
    Friend WithEvents lblサービス種類タイトル As System.Windows.Forms.Label
    Friend WithEvents lbl事業所名称 As System.Windows.Forms.Label
    Friend WithEvents lbl事業所提供地域 As System.Windows.Forms.Label
    Friend WithEvents lbl単位数 As System.Windows.Forms.Label
    Friend WithEvents lbl終了日 As FirstCareV5.My3Dパネル
    Friend WithEvents lbl開始日 As FirstCareV5.My3Dパネル
    Friend WithEvents picタイトル As System.Windows.Forms.PictureBox
    Friend WithEvents base背景 As System.Windows.Forms.PictureBox
End Class
