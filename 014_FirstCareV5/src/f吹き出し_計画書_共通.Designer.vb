' The plainest form of f吹き出し_計画書_共通: the controls c__________________.3.vb reaches, written from its uses there.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class f吹き出し_計画書_共通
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Rdo宿泊 = New System.Windows.Forms.RadioButton()
        Me.Rdo看護 = New System.Windows.Forms.RadioButton()
        Me.Rdo訪問 = New System.Windows.Forms.RadioButton()
        Me.Rdo通い = New System.Windows.Forms.RadioButton()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btn削除 = New System.Windows.Forms.Button()
        Me.grp保険外サービス = New System.Windows.Forms.GroupBox()
        Me.grp小規模多機能 = New System.Windows.Forms.GroupBox()
        Me.grp訪問介護 = New System.Windows.Forms.GroupBox()
        Me.hist保険外サービス_名称 = New FirstCareV5.MyHistoryCombo()
        Me.lblDuration = New System.Windows.Forms.Label()
        Me.lblMsg = New System.Windows.Forms.Label()
        Me.lblサービス種類タイトル = New System.Windows.Forms.Label()
        Me.picタイトル = New System.Windows.Forms.PictureBox()
        Me.pnl_radioサービス区分 = New System.Windows.Forms.Panel()
        Me.pnl_サービス種別 = New System.Windows.Forms.Panel()
        Me.radioサービス区分_乗降 = New System.Windows.Forms.RadioButton()
        Me.radioサービス区分_身体 = New System.Windows.Forms.RadioButton()
        Me.time終了時間 = New FirstCareV5.MyTime()
        Me.time開始時間 = New FirstCareV5.MyTime()
        Me.zBase提供時間 = New System.Windows.Forms.Panel()
        Me.base背景 = New System.Windows.Forms.PictureBox()
        Me.pnl_radioサービス区分.SuspendLayout()
        Me.pnl_サービス種別.SuspendLayout()
        CType(Me.picタイトル, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.base背景, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(150, 20)
        Me.Label1.Text = "lbl保険外サービス_名称"
        '
        'Rdo宿泊
        '
        Me.Rdo宿泊.Location = New System.Drawing.Point(8, 46)
        Me.Rdo宿泊.Name = "Rdo宿泊"
        Me.Rdo宿泊.Size = New System.Drawing.Size(200, 22)
        Me.Rdo宿泊.Text = "宿泊"
        '
        'Rdo看護
        '
        Me.Rdo看護.Location = New System.Drawing.Point(224, 46)
        Me.Rdo看護.Name = "Rdo看護"
        Me.Rdo看護.Size = New System.Drawing.Size(200, 22)
        Me.Rdo看護.Text = "看護"
        '
        'Rdo訪問
        '
        Me.Rdo訪問.Location = New System.Drawing.Point(8, 20)
        Me.Rdo訪問.Name = "Rdo訪問"
        Me.Rdo訪問.Size = New System.Drawing.Size(200, 22)
        Me.Rdo訪問.Text = "訪問"
        '
        'Rdo通い
        '
        Me.Rdo通い.Location = New System.Drawing.Point(224, 20)
        Me.Rdo通い.Name = "Rdo通い"
        Me.Rdo通い.Size = New System.Drawing.Size(200, 22)
        Me.Rdo通い.Text = "通い"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(166, 8)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(150, 28)
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(324, 8)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(150, 28)
        Me.btnOK.Text = "OK"
        '
        'btn削除
        '
        Me.btn削除.Location = New System.Drawing.Point(482, 8)
        Me.btn削除.Name = "btn削除"
        Me.btn削除.Size = New System.Drawing.Size(150, 28)
        Me.btn削除.Text = "削除"
        '
        'grp保険外サービス
        '
        Me.grp保険外サービス.Location = New System.Drawing.Point(640, 8)
        Me.grp保険外サービス.Name = "grp保険外サービス"
        Me.grp保険外サービス.Size = New System.Drawing.Size(200, 40)
        Me.grp保険外サービス.Text = "保険外サービス"
        '
        'grp小規模多機能
        '
        Me.grp小規模多機能.Location = New System.Drawing.Point(8, 54)
        Me.grp小規模多機能.Name = "grp小規模多機能"
        Me.grp小規模多機能.Size = New System.Drawing.Size(200, 40)
        Me.grp小規模多機能.Text = "小規模多機能"
        '
        'grp訪問介護
        '
        Me.grp訪問介護.Location = New System.Drawing.Point(216, 54)
        Me.grp訪問介護.Name = "grp訪問介護"
        Me.grp訪問介護.Size = New System.Drawing.Size(200, 40)
        Me.grp訪問介護.Text = "訪問介護"
        '
        'hist保険外サービス_名称
        '
        Me.hist保険外サービス_名称.Location = New System.Drawing.Point(424, 54)
        Me.hist保険外サービス_名称.Name = "hist保険外サービス_名称"
        Me.hist保険外サービス_名称.Size = New System.Drawing.Size(150, 22)
        '
        'lblDuration
        '
        Me.lblDuration.Location = New System.Drawing.Point(582, 54)
        Me.lblDuration.Name = "lblDuration"
        Me.lblDuration.Size = New System.Drawing.Size(150, 20)
        Me.lblDuration.Text = "Duration"
        '
        'lblMsg
        '
        Me.lblMsg.Location = New System.Drawing.Point(740, 54)
        Me.lblMsg.Name = "lblMsg"
        Me.lblMsg.Size = New System.Drawing.Size(150, 20)
        Me.lblMsg.Text = "Msg"
        '
        'lblサービス種類タイトル
        '
        Me.lblサービス種類タイトル.Location = New System.Drawing.Point(8, 100)
        Me.lblサービス種類タイトル.Name = "lblサービス種類タイトル"
        Me.lblサービス種類タイトル.Size = New System.Drawing.Size(150, 20)
        Me.lblサービス種類タイトル.Text = "サービス種類タイトル"
        '
        'picタイトル
        '
        Me.picタイトル.Location = New System.Drawing.Point(166, 100)
        Me.picタイトル.Name = "picタイトル"
        Me.picタイトル.Size = New System.Drawing.Size(100, 60)
        Me.picタイトル.BackColor = System.Drawing.Color.FromArgb(172, 190, 204)
        Me.picタイトル.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'pnl_radioサービス区分
        '
        Me.pnl_radioサービス区分.Controls.Add(Me.radioサービス区分_身体)
        Me.pnl_radioサービス区分.Controls.Add(Me.radioサービス区分_乗降)
        Me.pnl_radioサービス区分.Location = New System.Drawing.Point(274, 100)
        Me.pnl_radioサービス区分.Name = "pnl_radioサービス区分"
        Me.pnl_radioサービス区分.Size = New System.Drawing.Size(440, 50)
        '
        'pnl_サービス種別
        '
        Me.pnl_サービス種別.Controls.Add(Me.Rdo訪問)
        Me.pnl_サービス種別.Controls.Add(Me.Rdo通い)
        Me.pnl_サービス種別.Controls.Add(Me.Rdo宿泊)
        Me.pnl_サービス種別.Controls.Add(Me.Rdo看護)
        Me.pnl_サービス種別.Location = New System.Drawing.Point(8, 166)
        Me.pnl_サービス種別.Name = "pnl_サービス種別"
        Me.pnl_サービス種別.Size = New System.Drawing.Size(440, 76)
        '
        'radioサービス区分_乗降
        '
        Me.radioサービス区分_乗降.Location = New System.Drawing.Point(224, 20)
        Me.radioサービス区分_乗降.Name = "radioサービス区分_乗降"
        Me.radioサービス区分_乗降.Size = New System.Drawing.Size(200, 22)
        Me.radioサービス区分_乗降.Text = "サービス区分_乗降"
        '
        'radioサービス区分_身体
        '
        Me.radioサービス区分_身体.Location = New System.Drawing.Point(8, 20)
        Me.radioサービス区分_身体.Name = "radioサービス区分_身体"
        Me.radioサービス区分_身体.Size = New System.Drawing.Size(200, 22)
        Me.radioサービス区分_身体.Text = "サービス区分_身体"
        '
        'time終了時間
        '
        Me.time終了時間.Location = New System.Drawing.Point(456, 166)
        Me.time終了時間.Name = "time終了時間"
        Me.time終了時間.Size = New System.Drawing.Size(100, 22)
        '
        'time開始時間
        '
        Me.time開始時間.Location = New System.Drawing.Point(564, 166)
        Me.time開始時間.Name = "time開始時間"
        Me.time開始時間.Size = New System.Drawing.Size(100, 22)
        '
        'zBase提供時間
        '
        Me.zBase提供時間.Location = New System.Drawing.Point(672, 166)
        Me.zBase提供時間.Name = "zBase提供時間"
        Me.zBase提供時間.Size = New System.Drawing.Size(200, 40)
        '
        'base背景
        '
        Me.base背景.Dock = System.Windows.Forms.DockStyle.Fill
        Me.base背景.Name = "base背景"
        '
        'f吹き出し_計画書_共通
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1000, 300)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btn削除)
        Me.Controls.Add(Me.grp保険外サービス)
        Me.Controls.Add(Me.grp小規模多機能)
        Me.Controls.Add(Me.grp訪問介護)
        Me.Controls.Add(Me.hist保険外サービス_名称)
        Me.Controls.Add(Me.lblDuration)
        Me.Controls.Add(Me.lblMsg)
        Me.Controls.Add(Me.lblサービス種類タイトル)
        Me.Controls.Add(Me.picタイトル)
        Me.Controls.Add(Me.pnl_radioサービス区分)
        Me.Controls.Add(Me.pnl_サービス種別)
        Me.Controls.Add(Me.time終了時間)
        Me.Controls.Add(Me.time開始時間)
        Me.Controls.Add(Me.zBase提供時間)
        Me.Controls.Add(Me.base背景)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "f吹き出し_計画書_共通"
        Me.Text = "f吹き出し_計画書_共通"
        Me.pnl_radioサービス区分.ResumeLayout(False)
        Me.pnl_サービス種別.ResumeLayout(False)
        CType(Me.picタイトル, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.base背景, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Rdo宿泊 As System.Windows.Forms.RadioButton
    Friend WithEvents Rdo看護 As System.Windows.Forms.RadioButton
    Friend WithEvents Rdo訪問 As System.Windows.Forms.RadioButton
    Friend WithEvents Rdo通い As System.Windows.Forms.RadioButton
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btn削除 As System.Windows.Forms.Button
    Friend WithEvents grp保険外サービス As System.Windows.Forms.GroupBox
    Friend WithEvents grp小規模多機能 As System.Windows.Forms.GroupBox
    Friend WithEvents grp訪問介護 As System.Windows.Forms.GroupBox
    Friend WithEvents hist保険外サービス_名称 As FirstCareV5.MyHistoryCombo
    Friend WithEvents lblDuration As System.Windows.Forms.Label
    Friend WithEvents lblMsg As System.Windows.Forms.Label
    Friend WithEvents lblサービス種類タイトル As System.Windows.Forms.Label
    Friend WithEvents picタイトル As System.Windows.Forms.PictureBox
    Friend WithEvents pnl_radioサービス区分 As System.Windows.Forms.Panel
    Friend WithEvents pnl_サービス種別 As System.Windows.Forms.Panel
    Friend WithEvents radioサービス区分_乗降 As System.Windows.Forms.RadioButton
    Friend WithEvents radioサービス区分_身体 As System.Windows.Forms.RadioButton
    Friend WithEvents time終了時間 As FirstCareV5.MyTime
    Friend WithEvents time開始時間 As FirstCareV5.MyTime
    Friend WithEvents zBase提供時間 As System.Windows.Forms.Panel
    Friend WithEvents base背景 As System.Windows.Forms.PictureBox
End Class
