''' <summary>
''' Side list of 利用者 (Run.利用者リストForm); filled and shown by its m*リスト module.
''' </summary>
Public Class f利用者リスト
    Inherits fXXリスト_基本

    Friend WithEvents lbl基準年月 As System.Windows.Forms.Label
    Friend WithEvents cmb基準年月 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl担当者 As System.Windows.Forms.Label
    Friend WithEvents cmb担当者 As System.Windows.Forms.ComboBox
    Friend WithEvents lblサービス種類 As System.Windows.Forms.Label
    Friend WithEvents cmbサービス種類 As System.Windows.Forms.ComboBox
    Friend WithEvents MyBtn居宅 As MyButton
    Friend WithEvents MyBtn予防 As MyButton
    Friend WithEvents chk日付順 As System.Windows.Forms.CheckBox
    Friend WithEvents chk居住のみ As System.Windows.Forms.CheckBox
    Friend WithEvents chk被保証要確認者 As System.Windows.Forms.CheckBox

    Public Sub New()
        MyBase.New()
        Me.SuspendLayout()
        Me.lbl基準年月 = New System.Windows.Forms.Label()
        Me.lbl基準年月.Name = "lbl基準年月"
        Addヘッダ(Me.lbl基準年月, 4, 28, 60, "基準年月")
        Me.cmb基準年月 = New System.Windows.Forms.ComboBox()
        Me.cmb基準年月.Name = "cmb基準年月"
        Addヘッダ(Me.cmb基準年月, 66, 28, 170)
        Me.lbl担当者 = New System.Windows.Forms.Label()
        Me.lbl担当者.Name = "lbl担当者"
        Addヘッダ(Me.lbl担当者, 4, 52, 60, "担当者")
        Me.cmb担当者 = New System.Windows.Forms.ComboBox()
        Me.cmb担当者.Name = "cmb担当者"
        Addヘッダ(Me.cmb担当者, 66, 52, 170)
        Me.lblサービス種類 = New System.Windows.Forms.Label()
        Me.lblサービス種類.Name = "lblサービス種類"
        Addヘッダ(Me.lblサービス種類, 4, 76, 60, "サービス種類")
        Me.cmbサービス種類 = New System.Windows.Forms.ComboBox()
        Me.cmbサービス種類.Name = "cmbサービス種類"
        Addヘッダ(Me.cmbサービス種類, 66, 76, 170)
        Me.MyBtn居宅 = New MyButton()
        Me.MyBtn居宅.Name = "MyBtn居宅"
        Me.MyBtn居宅.Height = 20
        Me.MyBtn居宅._Myボタンタイプ = FCLib.en.ButtonType.チェック
        Me.MyBtn居宅._My文字列 = "居宅"
        Addヘッダ(Me.MyBtn居宅, 4, 100, 56)
        Me.MyBtn予防 = New MyButton()
        Me.MyBtn予防.Name = "MyBtn予防"
        Me.MyBtn予防.Height = 20
        Me.MyBtn予防._Myボタンタイプ = FCLib.en.ButtonType.チェック
        Me.MyBtn予防._My文字列 = "予防"
        Addヘッダ(Me.MyBtn予防, 62, 100, 56)
        Me.chk日付順 = New System.Windows.Forms.CheckBox()
        Me.chk日付順.Name = "chk日付順"
        Me.chk日付順.AutoSize = False
        Addヘッダ(Me.chk日付順, 122, 102, 114, "作成日順")
        Me.chk居住のみ = New System.Windows.Forms.CheckBox()
        Me.chk居住のみ.Name = "chk居住のみ"
        Me.chk居住のみ.AutoSize = False
        Addヘッダ(Me.chk居住のみ, 4, 124, 100, "居住のみ")
        Me.chk被保証要確認者 = New System.Windows.Forms.CheckBox()
        Me.chk被保証要確認者.Name = "chk被保証要確認者"
        Me.chk被保証要確認者.AutoSize = False
        Addヘッダ(Me.chk被保証要確認者, 108, 124, 128, "被保険者証要確認")
        Me.Name = "f利用者リスト"
        Me.Text = "利用者リスト"
        Me.ClientSize = New System.Drawing.Size(240, 668)
        Me.ResumeLayout(False)
    End Sub
End Class
