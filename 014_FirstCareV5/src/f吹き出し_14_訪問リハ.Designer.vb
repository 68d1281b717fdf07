' The plainest form of f吹き出し_14_訪問リハ: the controls c吹き出し_月間_14_訪問リハ.vb reaches, written from its uses there.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class f吹き出し_14_訪問リハ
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
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btn削除 = New System.Windows.Forms.Button()
        Me.chkリハマネ加算単独 = New System.Windows.Forms.CheckBox()
        Me.chkリハマネ加算単独_Ⅱ = New System.Windows.Forms.CheckBox()
        Me.chk社会参加支援加算 = New System.Windows.Forms.CheckBox()
        Me.chk関わっていない = New System.Windows.Forms.CheckBox()
        Me.dateカレンダー = New FirstCareV5.MyCalendar()
        Me.date退院日 = New FirstCareV5.MyDate()
        Me.gb提供事業所情報 = New System.Windows.Forms.GroupBox()
        Me.lblDuration = New System.Windows.Forms.Label()
        Me.lblMsg = New System.Windows.Forms.Label()
        Me.lblサービス種類タイトル = New System.Windows.Forms.Label()
        Me.lbl事業所名称 = New System.Windows.Forms.Label()
        Me.lbl事業所提供地域 = New System.Windows.Forms.Label()
        Me.lbl単位数 = New System.Windows.Forms.Label()
        Me.picタイトル = New System.Windows.Forms.PictureBox()
        Me.pnl_リハビリマネジメント加算 = New System.Windows.Forms.Panel()
        Me.pnl_同一建物居住減算 = New System.Windows.Forms.Panel()
        Me.pnl_短期集中加算 = New System.Windows.Forms.Panel()
        Me.pnl提供時間等 = New System.Windows.Forms.Panel()
        Me.radioリハビリマネジメント加算_Ⅰ = New System.Windows.Forms.RadioButton()
        Me.radioリハビリマネジメント加算_Ⅱ = New System.Windows.Forms.RadioButton()
        Me.radioリハビリマネジメント加算_Ⅲ = New System.Windows.Forms.RadioButton()
        Me.radioリハビリマネジメント加算_Ⅳ = New System.Windows.Forms.RadioButton()
        Me.radioリハビリマネジメント加算_なし = New System.Windows.Forms.RadioButton()
        Me.radio同一建物居住減算_20人以上 = New System.Windows.Forms.RadioButton()
        Me.radio同一建物居住減算_50人以上 = New System.Windows.Forms.RadioButton()
        Me.radio同一建物居住減算_なし = New System.Windows.Forms.RadioButton()
        Me.radio短期集中加算_3月以内 = New System.Windows.Forms.RadioButton()
        Me.radio短期集中加算_なし = New System.Windows.Forms.RadioButton()
        Me.time終了時間 = New FirstCareV5.MyTime()
        Me.time開始時間 = New FirstCareV5.MyTime()
        Me.txtVISIT_ID = New System.Windows.Forms.TextBox()
        Me.base背景 = New System.Windows.Forms.PictureBox()
        Me.Panel2.SuspendLayout()
        Me.pnl_リハビリマネジメント加算.SuspendLayout()
        Me.pnl_同一建物居住減算.SuspendLayout()
        Me.pnl_短期集中加算.SuspendLayout()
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
        'CheckBox3
        '
        Me.CheckBox3.Location = New System.Drawing.Point(216, 8)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(200, 22)
        Me.CheckBox3.Text = "サービス提供強化加算"
        '
        'CheckBox4
        '
        Me.CheckBox4.Location = New System.Drawing.Point(424, 8)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(200, 22)
        Me.CheckBox4.Text = "中山間地域利用者"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.lbl事業所提供地域)
        Me.Panel2.Location = New System.Drawing.Point(8, 36)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(440, 50)
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(456, 36)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(150, 28)
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(614, 36)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(150, 28)
        Me.btnOK.Text = "OK"
        '
        'btn削除
        '
        Me.btn削除.Location = New System.Drawing.Point(772, 36)
        Me.btn削除.Name = "btn削除"
        Me.btn削除.Size = New System.Drawing.Size(150, 28)
        Me.btn削除.Text = "削除"
        '
        'chkリハマネ加算単独
        '
        Me.chkリハマネ加算単独.Location = New System.Drawing.Point(8, 92)
        Me.chkリハマネ加算単独.Name = "chkリハマネ加算単独"
        Me.chkリハマネ加算単独.Size = New System.Drawing.Size(200, 22)
        Me.chkリハマネ加算単独.Text = "リハマネ加算単独"
        '
        'chkリハマネ加算単独_Ⅱ
        '
        Me.chkリハマネ加算単独_Ⅱ.Location = New System.Drawing.Point(216, 92)
        Me.chkリハマネ加算単独_Ⅱ.Name = "chkリハマネ加算単独_Ⅱ"
        Me.chkリハマネ加算単独_Ⅱ.Size = New System.Drawing.Size(200, 22)
        Me.chkリハマネ加算単独_Ⅱ.Text = "リハマネ加算単独_Ⅱ"
        '
        'chk社会参加支援加算
        '
        Me.chk社会参加支援加算.Location = New System.Drawing.Point(424, 92)
        Me.chk社会参加支援加算.Name = "chk社会参加支援加算"
        Me.chk社会参加支援加算.Size = New System.Drawing.Size(200, 22)
        Me.chk社会参加支援加算.Text = "社会参加支援加算"
        '
        'chk関わっていない
        '
        Me.chk関わっていない.Location = New System.Drawing.Point(632, 92)
        Me.chk関わっていない.Name = "chk関わっていない"
        Me.chk関わっていない.Size = New System.Drawing.Size(200, 22)
        Me.chk関わっていない.Text = "関わっていない"
        '
        'dateカレンダー
        '
        Me.dateカレンダー.Location = New System.Drawing.Point(8, 120)
        Me.dateカレンダー.Name = "dateカレンダー"
        Me.dateカレンダー.Size = New System.Drawing.Size(230, 180)
        '
        'date退院日
        '
        Me.date退院日.Location = New System.Drawing.Point(246, 120)
        Me.date退院日.Name = "date退院日"
        Me.date退院日.Size = New System.Drawing.Size(150, 22)
        '
        'gb提供事業所情報
        '
        Me.gb提供事業所情報.Location = New System.Drawing.Point(404, 120)
        Me.gb提供事業所情報.Name = "gb提供事業所情報"
        Me.gb提供事業所情報.Size = New System.Drawing.Size(200, 40)
        Me.gb提供事業所情報.Text = "提供事業所情報"
        '
        'lblDuration
        '
        Me.lblDuration.Location = New System.Drawing.Point(612, 120)
        Me.lblDuration.Name = "lblDuration"
        Me.lblDuration.Size = New System.Drawing.Size(150, 20)
        Me.lblDuration.Text = "Duration"
        '
        'lblMsg
        '
        Me.lblMsg.Location = New System.Drawing.Point(770, 120)
        Me.lblMsg.Name = "lblMsg"
        Me.lblMsg.Size = New System.Drawing.Size(150, 20)
        Me.lblMsg.Text = "Msg"
        '
        'lblサービス種類タイトル
        '
        Me.lblサービス種類タイトル.Location = New System.Drawing.Point(8, 306)
        Me.lblサービス種類タイトル.Name = "lblサービス種類タイトル"
        Me.lblサービス種類タイトル.Size = New System.Drawing.Size(150, 20)
        Me.lblサービス種類タイトル.Text = "サービス種類タイトル"
        '
        'lbl事業所名称
        '
        Me.lbl事業所名称.Location = New System.Drawing.Point(166, 306)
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
        Me.lbl単位数.Location = New System.Drawing.Point(324, 306)
        Me.lbl単位数.Name = "lbl単位数"
        Me.lbl単位数.Size = New System.Drawing.Size(150, 20)
        Me.lbl単位数.Text = "単位数"
        '
        'picタイトル
        '
        Me.picタイトル.Location = New System.Drawing.Point(482, 306)
        Me.picタイトル.Name = "picタイトル"
        Me.picタイトル.Size = New System.Drawing.Size(100, 60)
        Me.picタイトル.BackColor = System.Drawing.Color.FromArgb(172, 190, 204)
        Me.picタイトル.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'pnl_リハビリマネジメント加算
        '
        Me.pnl_リハビリマネジメント加算.Controls.Add(Me.radioリハビリマネジメント加算_なし)
        Me.pnl_リハビリマネジメント加算.Controls.Add(Me.radioリハビリマネジメント加算_Ⅰ)
        Me.pnl_リハビリマネジメント加算.Controls.Add(Me.radioリハビリマネジメント加算_Ⅱ)
        Me.pnl_リハビリマネジメント加算.Controls.Add(Me.radioリハビリマネジメント加算_Ⅲ)
        Me.pnl_リハビリマネジメント加算.Controls.Add(Me.radioリハビリマネジメント加算_Ⅳ)
        Me.pnl_リハビリマネジメント加算.Location = New System.Drawing.Point(8, 372)
        Me.pnl_リハビリマネジメント加算.Name = "pnl_リハビリマネジメント加算"
        Me.pnl_リハビリマネジメント加算.Size = New System.Drawing.Size(440, 102)
        '
        'pnl_同一建物居住減算
        '
        Me.pnl_同一建物居住減算.Controls.Add(Me.radio同一建物居住減算_なし)
        Me.pnl_同一建物居住減算.Controls.Add(Me.radio同一建物居住減算_20人以上)
        Me.pnl_同一建物居住減算.Controls.Add(Me.radio同一建物居住減算_50人以上)
        Me.pnl_同一建物居住減算.Location = New System.Drawing.Point(456, 372)
        Me.pnl_同一建物居住減算.Name = "pnl_同一建物居住減算"
        Me.pnl_同一建物居住減算.Size = New System.Drawing.Size(440, 76)
        '
        'pnl_短期集中加算
        '
        Me.pnl_短期集中加算.Controls.Add(Me.radio短期集中加算_なし)
        Me.pnl_短期集中加算.Controls.Add(Me.radio短期集中加算_3月以内)
        Me.pnl_短期集中加算.Location = New System.Drawing.Point(8, 480)
        Me.pnl_短期集中加算.Name = "pnl_短期集中加算"
        Me.pnl_短期集中加算.Size = New System.Drawing.Size(440, 50)
        '
        'pnl提供時間等
        '
        Me.pnl提供時間等.Location = New System.Drawing.Point(456, 480)
        Me.pnl提供時間等.Name = "pnl提供時間等"
        Me.pnl提供時間等.Size = New System.Drawing.Size(200, 40)
        '
        'radioリハビリマネジメント加算_Ⅰ
        '
        Me.radioリハビリマネジメント加算_Ⅰ.Location = New System.Drawing.Point(224, 20)
        Me.radioリハビリマネジメント加算_Ⅰ.Name = "radioリハビリマネジメント加算_Ⅰ"
        Me.radioリハビリマネジメント加算_Ⅰ.Size = New System.Drawing.Size(200, 22)
        Me.radioリハビリマネジメント加算_Ⅰ.Text = "リハビリマネジメント加算_Ⅰ"
        '
        'radioリハビリマネジメント加算_Ⅱ
        '
        Me.radioリハビリマネジメント加算_Ⅱ.Location = New System.Drawing.Point(8, 46)
        Me.radioリハビリマネジメント加算_Ⅱ.Name = "radioリハビリマネジメント加算_Ⅱ"
        Me.radioリハビリマネジメント加算_Ⅱ.Size = New System.Drawing.Size(200, 22)
        Me.radioリハビリマネジメント加算_Ⅱ.Text = "リハビリマネジメント加算_Ⅱ"
        '
        'radioリハビリマネジメント加算_Ⅲ
        '
        Me.radioリハビリマネジメント加算_Ⅲ.Location = New System.Drawing.Point(224, 46)
        Me.radioリハビリマネジメント加算_Ⅲ.Name = "radioリハビリマネジメント加算_Ⅲ"
        Me.radioリハビリマネジメント加算_Ⅲ.Size = New System.Drawing.Size(200, 22)
        Me.radioリハビリマネジメント加算_Ⅲ.Text = "リハビリマネジメント加算_Ⅲ"
        '
        'radioリハビリマネジメント加算_Ⅳ
        '
        Me.radioリハビリマネジメント加算_Ⅳ.Location = New System.Drawing.Point(8, 72)
        Me.radioリハビリマネジメント加算_Ⅳ.Name = "radioリハビリマネジメント加算_Ⅳ"
        Me.radioリハビリマネジメント加算_Ⅳ.Size = New System.Drawing.Size(200, 22)
        Me.radioリハビリマネジメント加算_Ⅳ.Text = "リハビリマネジメント加算_Ⅳ"
        '
        'radioリハビリマネジメント加算_なし
        '
        Me.radioリハビリマネジメント加算_なし.Location = New System.Drawing.Point(8, 20)
        Me.radioリハビリマネジメント加算_なし.Name = "radioリハビリマネジメント加算_なし"
        Me.radioリハビリマネジメント加算_なし.Size = New System.Drawing.Size(200, 22)
        Me.radioリハビリマネジメント加算_なし.Text = "リハビリマネジメント加算_なし"
        '
        'radio同一建物居住減算_20人以上
        '
        Me.radio同一建物居住減算_20人以上.Location = New System.Drawing.Point(224, 20)
        Me.radio同一建物居住減算_20人以上.Name = "radio同一建物居住減算_20人以上"
        Me.radio同一建物居住減算_20人以上.Size = New System.Drawing.Size(200, 22)
        Me.radio同一建物居住減算_20人以上.Text = "同一建物居住減算_20人以上"
        '
        'radio同一建物居住減算_50人以上
        '
        Me.radio同一建物居住減算_50人以上.Location = New System.Drawing.Point(8, 46)
        Me.radio同一建物居住減算_50人以上.Name = "radio同一建物居住減算_50人以上"
        Me.radio同一建物居住減算_50人以上.Size = New System.Drawing.Size(200, 22)
        Me.radio同一建物居住減算_50人以上.Text = "同一建物居住減算_50人以上"
        '
        'radio同一建物居住減算_なし
        '
        Me.radio同一建物居住減算_なし.Location = New System.Drawing.Point(8, 20)
        Me.radio同一建物居住減算_なし.Name = "radio同一建物居住減算_なし"
        Me.radio同一建物居住減算_なし.Size = New System.Drawing.Size(200, 22)
        Me.radio同一建物居住減算_なし.Text = "同一建物居住減算_なし"
        '
        'radio短期集中加算_3月以内
        '
        Me.radio短期集中加算_3月以内.Location = New System.Drawing.Point(224, 20)
        Me.radio短期集中加算_3月以内.Name = "radio短期集中加算_3月以内"
        Me.radio短期集中加算_3月以内.Size = New System.Drawing.Size(200, 22)
        Me.radio短期集中加算_3月以内.Text = "短期集中加算_3月以内"
        '
        'radio短期集中加算_なし
        '
        Me.radio短期集中加算_なし.Location = New System.Drawing.Point(8, 20)
        Me.radio短期集中加算_なし.Name = "radio短期集中加算_なし"
        Me.radio短期集中加算_なし.Size = New System.Drawing.Size(200, 22)
        Me.radio短期集中加算_なし.Text = "短期集中加算_なし"
        '
        'time終了時間
        '
        Me.time終了時間.Location = New System.Drawing.Point(664, 480)
        Me.time終了時間.Name = "time終了時間"
        Me.time終了時間.Size = New System.Drawing.Size(100, 22)
        '
        'time開始時間
        '
        Me.time開始時間.Location = New System.Drawing.Point(772, 480)
        Me.time開始時間.Name = "time開始時間"
        Me.time開始時間.Size = New System.Drawing.Size(100, 22)
        '
        'txtVISIT_ID
        '
        Me.txtVISIT_ID.Location = New System.Drawing.Point(8, 536)
        Me.txtVISIT_ID.Name = "txtVISIT_ID"
        Me.txtVISIT_ID.Size = New System.Drawing.Size(150, 22)
        '
        'base背景
        '
        Me.base背景.Dock = System.Windows.Forms.DockStyle.Fill
        Me.base背景.Name = "base背景"
        '
        'f吹き出し_14_訪問リハ
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1000, 566)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.CheckBox3)
        Me.Controls.Add(Me.CheckBox4)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btn削除)
        Me.Controls.Add(Me.chkリハマネ加算単独)
        Me.Controls.Add(Me.chkリハマネ加算単独_Ⅱ)
        Me.Controls.Add(Me.chk社会参加支援加算)
        Me.Controls.Add(Me.chk関わっていない)
        Me.Controls.Add(Me.dateカレンダー)
        Me.Controls.Add(Me.date退院日)
        Me.Controls.Add(Me.gb提供事業所情報)
        Me.Controls.Add(Me.lblDuration)
        Me.Controls.Add(Me.lblMsg)
        Me.Controls.Add(Me.lblサービス種類タイトル)
        Me.Controls.Add(枠に入れる(Me.lbl事業所名称, 2))
        Me.Controls.Add(Me.lbl単位数)
        Me.Controls.Add(Me.picタイトル)
        Me.Controls.Add(Me.pnl_リハビリマネジメント加算)
        Me.Controls.Add(Me.pnl_同一建物居住減算)
        Me.Controls.Add(Me.pnl_短期集中加算)
        Me.Controls.Add(Me.pnl提供時間等)
        Me.Controls.Add(Me.time終了時間)
        Me.Controls.Add(Me.time開始時間)
        Me.Controls.Add(Me.txtVISIT_ID)
        Me.Controls.Add(Me.base背景)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "f吹き出し_14_訪問リハ"
        Me.Text = "f吹き出し_14_訪問リハ"
        Me.Panel2.ResumeLayout(False)
        Me.pnl_リハビリマネジメント加算.ResumeLayout(False)
        Me.pnl_同一建物居住減算.ResumeLayout(False)
        Me.pnl_短期集中加算.ResumeLayout(False)
        CType(Me.picタイトル, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.base背景, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btn削除 As System.Windows.Forms.Button
    Friend WithEvents chkリハマネ加算単独 As System.Windows.Forms.CheckBox
    Friend WithEvents chkリハマネ加算単独_Ⅱ As System.Windows.Forms.CheckBox
    Friend WithEvents chk社会参加支援加算 As System.Windows.Forms.CheckBox
    Friend WithEvents chk関わっていない As System.Windows.Forms.CheckBox
    Friend WithEvents dateカレンダー As FirstCareV5.MyCalendar
    Friend WithEvents date退院日 As FirstCareV5.MyDate
    Friend WithEvents gb提供事業所情報 As System.Windows.Forms.GroupBox
    Friend WithEvents lblDuration As System.Windows.Forms.Label
    Friend WithEvents lblMsg As System.Windows.Forms.Label
    Friend WithEvents lblサービス種類タイトル As System.Windows.Forms.Label
    Friend WithEvents lbl事業所名称 As System.Windows.Forms.Label
    Friend WithEvents lbl事業所提供地域 As System.Windows.Forms.Label
    Friend WithEvents lbl単位数 As System.Windows.Forms.Label
    Friend WithEvents picタイトル As System.Windows.Forms.PictureBox
    Friend WithEvents pnl_リハビリマネジメント加算 As System.Windows.Forms.Panel
    Friend WithEvents pnl_同一建物居住減算 As System.Windows.Forms.Panel
    Friend WithEvents pnl_短期集中加算 As System.Windows.Forms.Panel
    Friend WithEvents pnl提供時間等 As System.Windows.Forms.Panel
    Friend WithEvents radioリハビリマネジメント加算_Ⅰ As System.Windows.Forms.RadioButton
    Friend WithEvents radioリハビリマネジメント加算_Ⅱ As System.Windows.Forms.RadioButton
    Friend WithEvents radioリハビリマネジメント加算_Ⅲ As System.Windows.Forms.RadioButton
    Friend WithEvents radioリハビリマネジメント加算_Ⅳ As System.Windows.Forms.RadioButton
    Friend WithEvents radioリハビリマネジメント加算_なし As System.Windows.Forms.RadioButton
    Friend WithEvents radio同一建物居住減算_20人以上 As System.Windows.Forms.RadioButton
    Friend WithEvents radio同一建物居住減算_50人以上 As System.Windows.Forms.RadioButton
    Friend WithEvents radio同一建物居住減算_なし As System.Windows.Forms.RadioButton
    Friend WithEvents radio短期集中加算_3月以内 As System.Windows.Forms.RadioButton
    Friend WithEvents radio短期集中加算_なし As System.Windows.Forms.RadioButton
    Friend WithEvents time終了時間 As FirstCareV5.MyTime
    Friend WithEvents time開始時間 As FirstCareV5.MyTime
    Friend WithEvents txtVISIT_ID As System.Windows.Forms.TextBox
    Friend WithEvents base背景 As System.Windows.Forms.PictureBox
End Class
