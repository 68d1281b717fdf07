' The print dialog of the monthly service-record list in its plainest form, written from its controller c印刷ダイアログ_実績一覧印刷 (user panel, service-type check boxes, sort radio, continuous-print and equipment-report options, print date, copies, OK and Cancel).
Public Class d実績一覧印刷
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.My3Dパネル1 = New FirstCareV5.My3Dパネル()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chk訪問介護 = New System.Windows.Forms.CheckBox()
        Me.chk訪問入浴介護 = New System.Windows.Forms.CheckBox()
        Me.chk訪問看護 = New System.Windows.Forms.CheckBox()
        Me.chk訪問リハビリ = New System.Windows.Forms.CheckBox()
        Me.chk通所介護 = New System.Windows.Forms.CheckBox()
        Me.chk通所リハビリ = New System.Windows.Forms.CheckBox()
        Me.chk福祉用具貸与 = New System.Windows.Forms.CheckBox()
        Me.chk居宅療養管理指導 = New System.Windows.Forms.CheckBox()
        Me.chk認知症対応型通所介護 = New System.Windows.Forms.CheckBox()
        Me.chk小規模多機能 = New System.Windows.Forms.CheckBox()
        Me.chk看護小規模多機能 = New System.Windows.Forms.CheckBox()
        Me.chk定期巡回 = New System.Windows.Forms.CheckBox()
        Me.chk地域密着型通所介護 = New System.Windows.Forms.CheckBox()
        Me.chk保険外サービス = New System.Windows.Forms.CheckBox()
        Me.btnCheckFalse = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.chk連続印刷 = New System.Windows.Forms.CheckBox()
        Me.chk用具貸与_実績報告 = New System.Windows.Forms.CheckBox()
        Me.MyDate1 = New FirstCareV5.MyDate()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.My3Dパネル1.Location = New System.Drawing.Point(12, 12)
        Me.My3Dパネル1.Name = "My3Dパネル1"
        Me.My3Dパネル1.Size = New System.Drawing.Size(396, 22)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 40)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(396, 388)
        Me.GroupBox1.Text = "サービス種類"
        Me.chk訪問介護.Location = New System.Drawing.Point(12, 20)
        Me.chk訪問介護.Name = "chk訪問介護"
        Me.chk訪問介護.Size = New System.Drawing.Size(360, 22)
        Me.chk訪問介護.Text = "訪問介護"
        Me.GroupBox1.Controls.Add(Me.chk訪問介護)
        Me.chk訪問入浴介護.Location = New System.Drawing.Point(12, 46)
        Me.chk訪問入浴介護.Name = "chk訪問入浴介護"
        Me.chk訪問入浴介護.Size = New System.Drawing.Size(360, 22)
        Me.chk訪問入浴介護.Text = "訪問入浴介護"
        Me.GroupBox1.Controls.Add(Me.chk訪問入浴介護)
        Me.chk訪問看護.Location = New System.Drawing.Point(12, 72)
        Me.chk訪問看護.Name = "chk訪問看護"
        Me.chk訪問看護.Size = New System.Drawing.Size(360, 22)
        Me.chk訪問看護.Text = "訪問看護"
        Me.GroupBox1.Controls.Add(Me.chk訪問看護)
        Me.chk訪問リハビリ.Location = New System.Drawing.Point(12, 98)
        Me.chk訪問リハビリ.Name = "chk訪問リハビリ"
        Me.chk訪問リハビリ.Size = New System.Drawing.Size(360, 22)
        Me.chk訪問リハビリ.Text = "訪問リハビリ"
        Me.GroupBox1.Controls.Add(Me.chk訪問リハビリ)
        Me.chk通所介護.Location = New System.Drawing.Point(12, 124)
        Me.chk通所介護.Name = "chk通所介護"
        Me.chk通所介護.Size = New System.Drawing.Size(360, 22)
        Me.chk通所介護.Text = "通所介護"
        Me.GroupBox1.Controls.Add(Me.chk通所介護)
        Me.chk通所リハビリ.Location = New System.Drawing.Point(12, 150)
        Me.chk通所リハビリ.Name = "chk通所リハビリ"
        Me.chk通所リハビリ.Size = New System.Drawing.Size(360, 22)
        Me.chk通所リハビリ.Text = "通所リハビリ"
        Me.GroupBox1.Controls.Add(Me.chk通所リハビリ)
        Me.chk福祉用具貸与.Location = New System.Drawing.Point(12, 176)
        Me.chk福祉用具貸与.Name = "chk福祉用具貸与"
        Me.chk福祉用具貸与.Size = New System.Drawing.Size(360, 22)
        Me.chk福祉用具貸与.Text = "福祉用具貸与"
        Me.GroupBox1.Controls.Add(Me.chk福祉用具貸与)
        Me.chk居宅療養管理指導.Location = New System.Drawing.Point(12, 202)
        Me.chk居宅療養管理指導.Name = "chk居宅療養管理指導"
        Me.chk居宅療養管理指導.Size = New System.Drawing.Size(360, 22)
        Me.chk居宅療養管理指導.Text = "居宅療養管理指導"
        Me.GroupBox1.Controls.Add(Me.chk居宅療養管理指導)
        Me.chk認知症対応型通所介護.Location = New System.Drawing.Point(12, 228)
        Me.chk認知症対応型通所介護.Name = "chk認知症対応型通所介護"
        Me.chk認知症対応型通所介護.Size = New System.Drawing.Size(360, 22)
        Me.chk認知症対応型通所介護.Text = "認知症対応型通所介護"
        Me.GroupBox1.Controls.Add(Me.chk認知症対応型通所介護)
        Me.chk小規模多機能.Location = New System.Drawing.Point(12, 254)
        Me.chk小規模多機能.Name = "chk小規模多機能"
        Me.chk小規模多機能.Size = New System.Drawing.Size(360, 22)
        Me.chk小規模多機能.Text = "小規模多機能型居宅介護"
        Me.GroupBox1.Controls.Add(Me.chk小規模多機能)
        Me.chk看護小規模多機能.Location = New System.Drawing.Point(12, 280)
        Me.chk看護小規模多機能.Name = "chk看護小規模多機能"
        Me.chk看護小規模多機能.Size = New System.Drawing.Size(360, 22)
        Me.chk看護小規模多機能.Text = "看護小規模多機能型居宅介護"
        Me.GroupBox1.Controls.Add(Me.chk看護小規模多機能)
        Me.chk定期巡回.Location = New System.Drawing.Point(12, 306)
        Me.chk定期巡回.Name = "chk定期巡回"
        Me.chk定期巡回.Size = New System.Drawing.Size(360, 22)
        Me.chk定期巡回.Text = "定期巡回・随時対応型訪問介護看護"
        Me.GroupBox1.Controls.Add(Me.chk定期巡回)
        Me.chk地域密着型通所介護.Location = New System.Drawing.Point(12, 332)
        Me.chk地域密着型通所介護.Name = "chk地域密着型通所介護"
        Me.chk地域密着型通所介護.Size = New System.Drawing.Size(360, 22)
        Me.chk地域密着型通所介護.Text = "地域密着型通所介護"
        Me.GroupBox1.Controls.Add(Me.chk地域密着型通所介護)
        Me.chk保険外サービス.Location = New System.Drawing.Point(12, 358)
        Me.chk保険外サービス.Name = "chk保険外サービス"
        Me.chk保険外サービス.Size = New System.Drawing.Size(360, 22)
        Me.chk保険外サービス.Text = "保険外サービス"
        Me.GroupBox1.Controls.Add(Me.chk保険外サービス)
        Me.btnCheckFalse.Location = New System.Drawing.Point(12, 436)
        Me.btnCheckFalse.Name = "btnCheckFalse"
        Me.btnCheckFalse.Size = New System.Drawing.Size(396, 22)
        Me.btnCheckFalse.Text = "チェックをすべてはずす"
        Me.GroupBox2.Location = New System.Drawing.Point(12, 464)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(396, 76)
        Me.GroupBox2.Text = "印刷順"
        Me.RadioButton1.Location = New System.Drawing.Point(12, 20)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(360, 22)
        Me.RadioButton1.Text = "利用者氏名順"
        Me.GroupBox2.Controls.Add(Me.RadioButton1)
        Me.RadioButton2.Location = New System.Drawing.Point(12, 46)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(360, 22)
        Me.RadioButton2.Text = "日付順"
        Me.GroupBox2.Controls.Add(Me.RadioButton2)
        Me.chk連続印刷.Location = New System.Drawing.Point(12, 548)
        Me.chk連続印刷.Name = "chk連続印刷"
        Me.chk連続印刷.Size = New System.Drawing.Size(396, 22)
        Me.chk連続印刷.Text = "利用者ごとに改ページしない（連続印刷）"
        Me.chk用具貸与_実績報告.Location = New System.Drawing.Point(12, 576)
        Me.chk用具貸与_実績報告.Name = "chk用具貸与_実績報告"
        Me.chk用具貸与_実績報告.Size = New System.Drawing.Size(396, 22)
        Me.chk用具貸与_実績報告.Text = "福祉用具貸与を支援事業所ごとに印刷する（実績報告）"
        Me.MyDate1.Location = New System.Drawing.Point(12, 604)
        Me.MyDate1.Name = "MyDate1"
        Me.MyDate1.Size = New System.Drawing.Size(396, 22)
        Me.ComboBox1.Location = New System.Drawing.Point(12, 632)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(396, 22)
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.Items.AddRange(New Object() {"1 部", "2 部", "3 部", "4 部", "5 部", "6 部", "7 部", "8 部", "9 部", "10 部"})
        Me.OK_Button.Location = New System.Drawing.Point(220, 666)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(92, 28)
        Me.OK_Button.Text = "OK"
        Me.OK_Button.UseVisualStyleBackColor = True
        Me.Cancel_Button.Location = New System.Drawing.Point(316, 666)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(92, 28)
        Me.Cancel_Button.Text = "キャンセル"
        Me.Cancel_Button.UseVisualStyleBackColor = True
        Me.ClientSize = New System.Drawing.Size(420, 706)
        Me.Controls.Add(Me.My3Dパネル1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnCheckFalse)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.chk連続印刷)
        Me.Controls.Add(Me.chk用具貸与_実績報告)
        Me.Controls.Add(Me.MyDate1)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.Cancel_Button)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "d実績一覧印刷"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "実績一覧印刷"
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents My3Dパネル1 As FirstCareV5.My3Dパネル
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chk訪問介護 As System.Windows.Forms.CheckBox
    Friend WithEvents chk訪問入浴介護 As System.Windows.Forms.CheckBox
    Friend WithEvents chk訪問看護 As System.Windows.Forms.CheckBox
    Friend WithEvents chk訪問リハビリ As System.Windows.Forms.CheckBox
    Friend WithEvents chk通所介護 As System.Windows.Forms.CheckBox
    Friend WithEvents chk通所リハビリ As System.Windows.Forms.CheckBox
    Friend WithEvents chk福祉用具貸与 As System.Windows.Forms.CheckBox
    Friend WithEvents chk居宅療養管理指導 As System.Windows.Forms.CheckBox
    Friend WithEvents chk認知症対応型通所介護 As System.Windows.Forms.CheckBox
    Friend WithEvents chk小規模多機能 As System.Windows.Forms.CheckBox
    Friend WithEvents chk看護小規模多機能 As System.Windows.Forms.CheckBox
    Friend WithEvents chk定期巡回 As System.Windows.Forms.CheckBox
    Friend WithEvents chk地域密着型通所介護 As System.Windows.Forms.CheckBox
    Friend WithEvents chk保険外サービス As System.Windows.Forms.CheckBox
    Friend WithEvents btnCheckFalse As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents chk連続印刷 As System.Windows.Forms.CheckBox
    Friend WithEvents chk用具貸与_実績報告 As System.Windows.Forms.CheckBox
    Friend WithEvents MyDate1 As FirstCareV5.MyDate
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button

End Class
