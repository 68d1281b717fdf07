' The plainest form of f吹き出し_計画書_共通: the controls c吹き出し_画面_計画書_クライアント.vb reaches, written from its uses there,
' laid out as its code places them: the title bar drawn in picタイトル, the weekday buttons InitControls_週間 adds at
' 8,30, the groups whose Visible the code switches holding their controls (hist保険外サービス_名称 in
' grp保険外サービス, the times in zBase提供時間), 小規模多機能 over 訪問介護's place.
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
        Me.Label提供時間 = New System.Windows.Forms.Label()
        Me.lblFrom = New System.Windows.Forms.Label()
        Me.grp訪問介護.SuspendLayout()
        Me.grp小規模多機能.SuspendLayout()
        Me.grp保険外サービス.SuspendLayout()
        Me.zBase提供時間.SuspendLayout()
        Me.pnl_radioサービス区分.SuspendLayout()
        Me.pnl_サービス種別.SuspendLayout()
        CType(Me.picタイトル, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.base背景, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picタイトル
        '
        Me.picタイトル.BackColor = System.Drawing.Color.FromArgb(172, 190, 204)
        Me.picタイトル.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picタイトル.Location = New System.Drawing.Point(3, 3)
        Me.picタイトル.Name = "picタイトル"
        Me.picタイトル.Size = New System.Drawing.Size(394, 18)
        '
        'lblサービス種類タイトル
        '
        Me.lblサービス種類タイトル.AutoSize = True
        Me.lblサービス種類タイトル.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblサービス種類タイトル.Location = New System.Drawing.Point(12, 6)
        Me.lblサービス種類タイトル.Name = "lblサービス種類タイトル"
        Me.lblサービス種類タイトル.Text = "サービス種類タイトル"
        '
        'grp訪問介護
        '
        Me.grp訪問介護.Controls.Add(Me.pnl_radioサービス区分)
        Me.grp訪問介護.Location = New System.Drawing.Point(8, 56)
        Me.grp訪問介護.Name = "grp訪問介護"
        Me.grp訪問介護.Size = New System.Drawing.Size(384, 42)
        Me.grp訪問介護.Text = "サービス区分"
        '
        'pnl_radioサービス区分
        '
        Me.pnl_radioサービス区分.Controls.Add(Me.radioサービス区分_身体)
        Me.pnl_radioサービス区分.Controls.Add(Me.radioサービス区分_乗降)
        Me.pnl_radioサービス区分.Location = New System.Drawing.Point(6, 15)
        Me.pnl_radioサービス区分.Name = "pnl_radioサービス区分"
        Me.pnl_radioサービス区分.Size = New System.Drawing.Size(372, 22)
        '
        'radioサービス区分_身体
        '
        Me.radioサービス区分_身体.Location = New System.Drawing.Point(4, 2)
        Me.radioサービス区分_身体.Name = "radioサービス区分_身体"
        Me.radioサービス区分_身体.Size = New System.Drawing.Size(110, 18)
        Me.radioサービス区分_身体.Text = "身体・生活"
        '
        'radioサービス区分_乗降
        '
        Me.radioサービス区分_乗降.Location = New System.Drawing.Point(120, 2)
        Me.radioサービス区分_乗降.Name = "radioサービス区分_乗降"
        Me.radioサービス区分_乗降.Size = New System.Drawing.Size(110, 18)
        Me.radioサービス区分_乗降.Text = "通院乗降"
        '
        'grp小規模多機能
        '
        Me.grp小規模多機能.Controls.Add(Me.pnl_サービス種別)
        Me.grp小規模多機能.Location = New System.Drawing.Point(8, 56)
        Me.grp小規模多機能.Name = "grp小規模多機能"
        Me.grp小規模多機能.Size = New System.Drawing.Size(384, 42)
        Me.grp小規模多機能.Text = "サービス種別"
        Me.grp小規模多機能.Visible = False
        '
        'pnl_サービス種別
        '
        Me.pnl_サービス種別.Controls.Add(Me.Rdo訪問)
        Me.pnl_サービス種別.Controls.Add(Me.Rdo看護)
        Me.pnl_サービス種別.Controls.Add(Me.Rdo通い)
        Me.pnl_サービス種別.Controls.Add(Me.Rdo宿泊)
        Me.pnl_サービス種別.Location = New System.Drawing.Point(6, 15)
        Me.pnl_サービス種別.Name = "pnl_サービス種別"
        Me.pnl_サービス種別.Size = New System.Drawing.Size(372, 22)
        '
        'Rdo訪問
        '
        Me.Rdo訪問.Location = New System.Drawing.Point(4, 2)
        Me.Rdo訪問.Name = "Rdo訪問"
        Me.Rdo訪問.Size = New System.Drawing.Size(80, 18)
        Me.Rdo訪問.Text = "訪問"
        '
        'Rdo看護
        '
        Me.Rdo看護.Location = New System.Drawing.Point(86, 2)
        Me.Rdo看護.Name = "Rdo看護"
        Me.Rdo看護.Size = New System.Drawing.Size(80, 18)
        Me.Rdo看護.Text = "看護"
        '
        'Rdo通い
        '
        Me.Rdo通い.Location = New System.Drawing.Point(168, 2)
        Me.Rdo通い.Name = "Rdo通い"
        Me.Rdo通い.Size = New System.Drawing.Size(80, 18)
        Me.Rdo通い.Text = "通い"
        '
        'Rdo宿泊
        '
        Me.Rdo宿泊.Location = New System.Drawing.Point(250, 2)
        Me.Rdo宿泊.Name = "Rdo宿泊"
        Me.Rdo宿泊.Size = New System.Drawing.Size(80, 18)
        Me.Rdo宿泊.Text = "宿泊"
        '
        'zBase提供時間
        '
        Me.zBase提供時間.Controls.Add(Me.Label提供時間)
        Me.zBase提供時間.Controls.Add(Me.time開始時間)
        Me.zBase提供時間.Controls.Add(Me.lblFrom)
        Me.zBase提供時間.Controls.Add(Me.time終了時間)
        Me.zBase提供時間.Controls.Add(Me.lblDuration)
        Me.zBase提供時間.Location = New System.Drawing.Point(8, 104)
        Me.zBase提供時間.Name = "zBase提供時間"
        Me.zBase提供時間.Size = New System.Drawing.Size(384, 24)
        '
        'Label提供時間
        '
        Me.Label提供時間.AutoSize = True
        Me.Label提供時間.Location = New System.Drawing.Point(6, 6)
        Me.Label提供時間.Name = "Label提供時間"
        Me.Label提供時間.Text = "提供時間"
        '
        'time開始時間
        '
        Me.time開始時間.Location = New System.Drawing.Point(70, 3)
        Me.time開始時間.Name = "time開始時間"
        Me.time開始時間.Size = New System.Drawing.Size(38, 19)
        '
        'lblFrom
        '
        Me.lblFrom.AutoSize = True
        Me.lblFrom.Location = New System.Drawing.Point(112, 6)
        Me.lblFrom.Name = "lblFrom"
        Me.lblFrom.Text = "～"
        '
        'time終了時間
        '
        Me.time終了時間.Location = New System.Drawing.Point(134, 3)
        Me.time終了時間.Name = "time終了時間"
        Me.time終了時間.Size = New System.Drawing.Size(38, 19)
        '
        'lblDuration
        '
        Me.lblDuration.AutoSize = True
        Me.lblDuration.Location = New System.Drawing.Point(184, 6)
        Me.lblDuration.Name = "lblDuration"
        Me.lblDuration.Text = "【　　　分未満】"
        '
        'grp保険外サービス
        '
        Me.grp保険外サービス.Controls.Add(Me.Label1)
        Me.grp保険外サービス.Controls.Add(Me.hist保険外サービス_名称)
        Me.grp保険外サービス.Location = New System.Drawing.Point(8, 132)
        Me.grp保険外サービス.Name = "grp保険外サービス"
        Me.grp保険外サービス.Size = New System.Drawing.Size(384, 44)
        Me.grp保険外サービス.Text = "保険外サービス"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "サービス名称"
        '
        'hist保険外サービス_名称
        '
        Me.hist保険外サービス_名称.Location = New System.Drawing.Point(116, 16)
        Me.hist保険外サービス_名称.Name = "hist保険外サービス_名称"
        Me.hist保険外サービス_名称.Size = New System.Drawing.Size(260, 20)
        '
        'lblMsg
        '
        Me.lblMsg.AutoSize = True
        Me.lblMsg.ForeColor = System.Drawing.Color.FromArgb(192, 0, 0)
        Me.lblMsg.Location = New System.Drawing.Point(12, 182)
        Me.lblMsg.Name = "lblMsg"
        Me.lblMsg.Text = "Msg"
        '
        'btn削除
        '
        Me.btn削除.Location = New System.Drawing.Point(12, 200)
        Me.btn削除.Name = "btn削除"
        Me.btn削除.Size = New System.Drawing.Size(60, 24)
        Me.btn削除.Text = "削除"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(236, 200)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(74, 24)
        Me.btnOK.Text = "ＯＫ"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(316, 200)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(74, 24)
        Me.btnCancel.Text = "ｷｬﾝｾﾙ"
        '
        'base背景
        '
        Me.base背景.Dock = System.Windows.Forms.DockStyle.Fill
        Me.base背景.Name = "base背景"
        '
        'f吹き出し_計画書_共通
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(400, 232)
        Me.Controls.Add(Me.picタイトル)
        Me.Controls.Add(Me.lblサービス種類タイトル)
        Me.Controls.Add(Me.grp訪問介護)
        Me.Controls.Add(Me.grp小規模多機能)
        Me.Controls.Add(Me.zBase提供時間)
        Me.Controls.Add(Me.grp保険外サービス)
        Me.Controls.Add(Me.lblMsg)
        Me.Controls.Add(Me.btn削除)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.base背景)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "f吹き出し_計画書_共通"
        Me.ShowInTaskbar = False
        Me.Text = "f吹き出し_計画書_共通"
        Me.pnl_radioサービス区分.ResumeLayout(False)
        Me.pnl_サービス種別.ResumeLayout(False)
        Me.zBase提供時間.ResumeLayout(False)
        Me.zBase提供時間.PerformLayout()
        Me.grp保険外サービス.ResumeLayout(False)
        Me.grp保険外サービス.PerformLayout()
        Me.grp小規模多機能.ResumeLayout(False)
        Me.grp訪問介護.ResumeLayout(False)
        CType(Me.picタイトル, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.base背景, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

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
    Friend WithEvents Label提供時間 As System.Windows.Forms.Label
    Friend WithEvents lblFrom As System.Windows.Forms.Label
End Class
