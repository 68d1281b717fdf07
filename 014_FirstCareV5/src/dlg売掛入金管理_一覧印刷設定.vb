' Written from cDlg印刷_売掛入金管理一覧, the controller that fills and reads these controls (plain layout).
Option Strict Off
Option Explicit On

''' <summary>The print settings of the receivables list: all users or one user, the month range, the payment method and two print options.</summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class dlg売掛入金管理_一覧印刷設定
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    Friend WithEvents Radio全利用者一括印刷 As System.Windows.Forms.RadioButton
    Friend WithEvents radio利用者指定印刷 As System.Windows.Forms.RadioButton
    Friend WithEvents lbl利用者 As System.Windows.Forms.Label
    Friend WithEvents lbl対象年月 As System.Windows.Forms.Label
    Friend WithEvents cmb対象年月_開始 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl対象年月_から As System.Windows.Forms.Label
    Friend WithEvents cmb対象年月_終了 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl支払い方法 As System.Windows.Forms.Label
    Friend WithEvents cmb支払い方法 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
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
        Me.Radio全利用者一括印刷 = New System.Windows.Forms.RadioButton()
        Me.radio利用者指定印刷 = New System.Windows.Forms.RadioButton()
        Me.lbl利用者 = New System.Windows.Forms.Label()
        Me.lbl対象年月 = New System.Windows.Forms.Label()
        Me.cmb対象年月_開始 = New System.Windows.Forms.ComboBox()
        Me.lbl対象年月_から = New System.Windows.Forms.Label()
        Me.cmb対象年月_終了 = New System.Windows.Forms.ComboBox()
        Me.lbl支払い方法 = New System.Windows.Forms.Label()
        Me.cmb支払い方法 = New System.Windows.Forms.ComboBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        Me.Radio全利用者一括印刷.Location = New System.Drawing.Point(16, 12)
        Me.Radio全利用者一括印刷.Size = New System.Drawing.Size(200, 20)
        Me.Radio全利用者一括印刷.Text = "全利用者を一括印刷"
        Me.radio利用者指定印刷.Location = New System.Drawing.Point(16, 36)
        Me.radio利用者指定印刷.Size = New System.Drawing.Size(120, 20)
        Me.radio利用者指定印刷.Text = "利用者を指定"
        Me.lbl利用者.Location = New System.Drawing.Point(140, 38)
        Me.lbl利用者.Size = New System.Drawing.Size(220, 18)
        Me.lbl利用者.Text = "利用者を選択してください"
        Me.lbl対象年月.Location = New System.Drawing.Point(16, 72)
        Me.lbl対象年月.Size = New System.Drawing.Size(70, 18)
        Me.lbl対象年月.Text = "対象年月"
        Me.cmb対象年月_開始.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb対象年月_開始.Location = New System.Drawing.Point(90, 69)
        Me.cmb対象年月_開始.Size = New System.Drawing.Size(120, 20)
        Me.lbl対象年月_から.Location = New System.Drawing.Point(214, 72)
        Me.lbl対象年月_から.Size = New System.Drawing.Size(20, 18)
        Me.lbl対象年月_から.Text = "～"
        Me.cmb対象年月_終了.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb対象年月_終了.Location = New System.Drawing.Point(238, 69)
        Me.cmb対象年月_終了.Size = New System.Drawing.Size(120, 20)
        Me.lbl支払い方法.Location = New System.Drawing.Point(16, 102)
        Me.lbl支払い方法.Size = New System.Drawing.Size(70, 18)
        Me.lbl支払い方法.Text = "支払い方法"
        Me.cmb支払い方法.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb支払い方法.Location = New System.Drawing.Point(90, 99)
        Me.cmb支払い方法.Size = New System.Drawing.Size(160, 20)
        Me.CheckBox1.Location = New System.Drawing.Point(16, 130)
        Me.CheckBox1.Size = New System.Drawing.Size(300, 20)
        Me.CheckBox1.Text = "一覧表を連続印刷する"
        Me.CheckBox2.Location = New System.Drawing.Point(16, 154)
        Me.CheckBox2.Size = New System.Drawing.Size(300, 20)
        Me.CheckBox2.Text = "一覧表で0円の利用者も印刷する"
        Me.OK_Button.Location = New System.Drawing.Point(194, 186)
        Me.OK_Button.Size = New System.Drawing.Size(80, 26)
        Me.OK_Button.Text = "プレビュー"
        Me.Cancel_Button.Location = New System.Drawing.Point(280, 186)
        Me.Cancel_Button.Size = New System.Drawing.Size(80, 26)
        Me.Cancel_Button.Text = "キャンセル"
        '
        Me.ClientSize = New System.Drawing.Size(374, 224)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Radio全利用者一括印刷, Me.radio利用者指定印刷, Me.lbl利用者, Me.lbl対象年月,
                                                                 Me.cmb対象年月_開始, Me.lbl対象年月_から, Me.cmb対象年月_終了, Me.lbl支払い方法, Me.cmb支払い方法,
                                                                 Me.CheckBox1, Me.CheckBox2, Me.OK_Button, Me.Cancel_Button})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Text = "売掛入金管理 一覧印刷"
        Me.ResumeLayout(False)
    End Sub
End Class
