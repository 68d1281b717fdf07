' Written from cDlg印刷_売掛入金管理_年額レポート, the controller that fills and reads these controls (plain layout).
Option Strict Off
Option Explicit On

''' <summary>The print settings of the yearly receivables report: whole office, all users or one user, the year and the payment method.</summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class dlg売掛入金管理_年額レポート
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    Friend WithEvents radio事業所全体の集計 As System.Windows.Forms.RadioButton
    Friend WithEvents Radio全利用者一括印刷 As System.Windows.Forms.RadioButton
    Friend WithEvents radio利用者指定印刷 As System.Windows.Forms.RadioButton
    Friend WithEvents lbl利用者 As System.Windows.Forms.Label
    Friend WithEvents lbl対象年度 As System.Windows.Forms.Label
    Friend WithEvents cmb対象年度 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl支払い方法 As System.Windows.Forms.Label
    Friend WithEvents cmb支払い方法 As System.Windows.Forms.ComboBox
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then components.Dispose()
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.radio事業所全体の集計 = New System.Windows.Forms.RadioButton()
        Me.Radio全利用者一括印刷 = New System.Windows.Forms.RadioButton()
        Me.radio利用者指定印刷 = New System.Windows.Forms.RadioButton()
        Me.lbl利用者 = New System.Windows.Forms.Label()
        Me.lbl対象年度 = New System.Windows.Forms.Label()
        Me.cmb対象年度 = New System.Windows.Forms.ComboBox()
        Me.lbl支払い方法 = New System.Windows.Forms.Label()
        Me.cmb支払い方法 = New System.Windows.Forms.ComboBox()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        Me.radio事業所全体の集計.Location = New System.Drawing.Point(16, 12)
        Me.radio事業所全体の集計.Size = New System.Drawing.Size(200, 20)
        Me.radio事業所全体の集計.Text = "事業所全体の集計"
        Me.Radio全利用者一括印刷.Location = New System.Drawing.Point(16, 36)
        Me.Radio全利用者一括印刷.Size = New System.Drawing.Size(200, 20)
        Me.Radio全利用者一括印刷.Text = "全利用者を一括印刷"
        Me.radio利用者指定印刷.Location = New System.Drawing.Point(16, 60)
        Me.radio利用者指定印刷.Size = New System.Drawing.Size(120, 20)
        Me.radio利用者指定印刷.Text = "利用者を指定"
        Me.lbl利用者.Location = New System.Drawing.Point(140, 62)
        Me.lbl利用者.Size = New System.Drawing.Size(200, 18)
        Me.lbl利用者.Text = "利用者を選択してください"
        Me.lbl対象年度.Location = New System.Drawing.Point(16, 96)
        Me.lbl対象年度.Size = New System.Drawing.Size(80, 18)
        Me.lbl対象年度.Text = "対象年度"
        Me.cmb対象年度.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb対象年度.Location = New System.Drawing.Point(100, 93)
        Me.cmb対象年度.Size = New System.Drawing.Size(160, 20)
        Me.lbl支払い方法.Location = New System.Drawing.Point(16, 126)
        Me.lbl支払い方法.Size = New System.Drawing.Size(80, 18)
        Me.lbl支払い方法.Text = "支払い方法"
        Me.cmb支払い方法.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb支払い方法.Location = New System.Drawing.Point(100, 123)
        Me.cmb支払い方法.Size = New System.Drawing.Size(160, 20)
        Me.OK_Button.Location = New System.Drawing.Point(184, 164)
        Me.OK_Button.Size = New System.Drawing.Size(80, 26)
        Me.OK_Button.Text = "プレビュー"
        Me.Cancel_Button.Location = New System.Drawing.Point(270, 164)
        Me.Cancel_Button.Size = New System.Drawing.Size(80, 26)
        Me.Cancel_Button.Text = "キャンセル"
        '
        Me.ClientSize = New System.Drawing.Size(364, 202)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.radio事業所全体の集計, Me.Radio全利用者一括印刷, Me.radio利用者指定印刷, Me.lbl利用者,
                                                                 Me.lbl対象年度, Me.cmb対象年度, Me.lbl支払い方法, Me.cmb支払い方法, Me.OK_Button, Me.Cancel_Button})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Text = "売掛入金管理 年額レポート"
        Me.ResumeLayout(False)
    End Sub
End Class
