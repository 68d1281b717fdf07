<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f利用者情報_認定調査票
    Inherits System.Windows.Forms.Form

    ' Plain form of c利用者情報_認定調査票: the user panel, the record list, the command buttons and one input per field of cデータ_利用者情報_認定調査票.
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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.My利用者パネル1 = New FirstCareV5.My利用者パネル()
        Me.lbl作成日 = New System.Windows.Forms.Label()
        Me.cmb作成日 = New System.Windows.Forms.ComboBox()
        Me.btn新規 = New System.Windows.Forms.Button()
        Me.btn保存 = New System.Windows.Forms.Button()
        Me.btn削除 = New System.Windows.Forms.Button()
        Me.btn印刷 = New System.Windows.Forms.Button()
        Me.pnl項目 = New System.Windows.Forms.Panel()
        Me.dateP11_実施日時 = New FirstCareV5.MyDate()
        Me.lbldateP11_実施日時 = New System.Windows.Forms.Label()
        Me.chkK1_1_麻痺_1_ない = New System.Windows.Forms.CheckBox()
        Me.chkK1_1_麻痺_2_左上肢 = New System.Windows.Forms.CheckBox()
        Me.chkK1_1_麻痺_3_右上肢 = New System.Windows.Forms.CheckBox()
        Me.chkK1_1_麻痺_4_左下肢 = New System.Windows.Forms.CheckBox()
        Me.chkK1_1_麻痺_5_右下肢 = New System.Windows.Forms.CheckBox()
        Me.chkK1_1_麻痺_6_その他 = New System.Windows.Forms.CheckBox()
        Me.chkK1_2_拘縮_1_ない = New System.Windows.Forms.CheckBox()
        Me.chkK1_2_拘縮_2_肩関節 = New System.Windows.Forms.CheckBox()
        Me.chkK1_2_拘縮_3_股関節 = New System.Windows.Forms.CheckBox()
        Me.chkK1_2_拘縮_4_膝関節 = New System.Windows.Forms.CheckBox()
        Me.chkK1_2_拘縮_5_その他 = New System.Windows.Forms.CheckBox()
        Me.txtK1_3_寝返り = New System.Windows.Forms.TextBox()
        Me.lbltxtK1_3_寝返り = New System.Windows.Forms.Label()
        Me.txtK1_4_起きあがり = New System.Windows.Forms.TextBox()
        Me.lbltxtK1_4_起きあがり = New System.Windows.Forms.Label()
        Me.txtK1_5_座位保持 = New System.Windows.Forms.TextBox()
        Me.lbltxtK1_5_座位保持 = New System.Windows.Forms.Label()
        Me.txtK1_6_両足での立位 = New System.Windows.Forms.TextBox()
        Me.lbltxtK1_6_両足での立位 = New System.Windows.Forms.Label()
        Me.txtK1_7_歩行 = New System.Windows.Forms.TextBox()
        Me.lbltxtK1_7_歩行 = New System.Windows.Forms.Label()
        Me.txtK1_8_立ち上がり = New System.Windows.Forms.TextBox()
        Me.lbltxtK1_8_立ち上がり = New System.Windows.Forms.Label()
        Me.txtK1_9_片足での立位 = New System.Windows.Forms.TextBox()
        Me.lbltxtK1_9_片足での立位 = New System.Windows.Forms.Label()
        Me.txtK1_10_洗身 = New System.Windows.Forms.TextBox()
        Me.lbltxtK1_10_洗身 = New System.Windows.Forms.Label()
        Me.txtK1_11_つめ切り = New System.Windows.Forms.TextBox()
        Me.lbltxtK1_11_つめ切り = New System.Windows.Forms.Label()
        Me.txtK1_12_視力 = New System.Windows.Forms.TextBox()
        Me.lbltxtK1_12_視力 = New System.Windows.Forms.Label()
        Me.txtK1_13_聴力 = New System.Windows.Forms.TextBox()
        Me.lbltxtK1_13_聴力 = New System.Windows.Forms.Label()
        Me.txtK2_1_移乗 = New System.Windows.Forms.TextBox()
        Me.lbltxtK2_1_移乗 = New System.Windows.Forms.Label()
        Me.txtK2_2_移動 = New System.Windows.Forms.TextBox()
        Me.lbltxtK2_2_移動 = New System.Windows.Forms.Label()
        Me.txtK2_3_えん下 = New System.Windows.Forms.TextBox()
        Me.lbltxtK2_3_えん下 = New System.Windows.Forms.Label()
        Me.txtK2_4_食事摂取 = New System.Windows.Forms.TextBox()
        Me.lbltxtK2_4_食事摂取 = New System.Windows.Forms.Label()
        Me.txtK2_5_排尿 = New System.Windows.Forms.TextBox()
        Me.lbltxtK2_5_排尿 = New System.Windows.Forms.Label()
        Me.txtK2_6_排便 = New System.Windows.Forms.TextBox()
        Me.lbltxtK2_6_排便 = New System.Windows.Forms.Label()
        Me.txtK2_7_口腔清潔 = New System.Windows.Forms.TextBox()
        Me.lbltxtK2_7_口腔清潔 = New System.Windows.Forms.Label()
        Me.txtK2_8_洗顔 = New System.Windows.Forms.TextBox()
        Me.lbltxtK2_8_洗顔 = New System.Windows.Forms.Label()
        Me.txtK2_9_整髪 = New System.Windows.Forms.TextBox()
        Me.lbltxtK2_9_整髪 = New System.Windows.Forms.Label()
        Me.txtK2_10_上衣の着脱 = New System.Windows.Forms.TextBox()
        Me.lbltxtK2_10_上衣の着脱 = New System.Windows.Forms.Label()
        Me.txtK2_11_ズボン等の着脱 = New System.Windows.Forms.TextBox()
        Me.lbltxtK2_11_ズボン等の着脱 = New System.Windows.Forms.Label()
        Me.txtK2_12_外出頻度 = New System.Windows.Forms.TextBox()
        Me.lbltxtK2_12_外出頻度 = New System.Windows.Forms.Label()
        Me.txtK3_1_意思の伝達 = New System.Windows.Forms.TextBox()
        Me.lbltxtK3_1_意思の伝達 = New System.Windows.Forms.Label()
        Me.txtK3_2_毎日の日課を理解 = New System.Windows.Forms.TextBox()
        Me.lbltxtK3_2_毎日の日課を理解 = New System.Windows.Forms.Label()
        Me.txtK3_3_生年月日をいう = New System.Windows.Forms.TextBox()
        Me.lbltxtK3_3_生年月日をいう = New System.Windows.Forms.Label()
        Me.txtK3_4_短期記憶 = New System.Windows.Forms.TextBox()
        Me.lbltxtK3_4_短期記憶 = New System.Windows.Forms.Label()
        Me.txtK3_5_自分の名前を言う = New System.Windows.Forms.TextBox()
        Me.lbltxtK3_5_自分の名前を言う = New System.Windows.Forms.Label()
        Me.txtK3_6_今の季節を理解 = New System.Windows.Forms.TextBox()
        Me.lbltxtK3_6_今の季節を理解 = New System.Windows.Forms.Label()
        Me.txtK3_7_場所の理解 = New System.Windows.Forms.TextBox()
        Me.lbltxtK3_7_場所の理解 = New System.Windows.Forms.Label()
        Me.txtK3_8_徘徊 = New System.Windows.Forms.TextBox()
        Me.lbltxtK3_8_徘徊 = New System.Windows.Forms.Label()
        Me.txtK3_9_外出して戻れない = New System.Windows.Forms.TextBox()
        Me.lbltxtK3_9_外出して戻れない = New System.Windows.Forms.Label()
        Me.txtK4_1_被害的 = New System.Windows.Forms.TextBox()
        Me.lbltxtK4_1_被害的 = New System.Windows.Forms.Label()
        Me.txtK4_2_作話 = New System.Windows.Forms.TextBox()
        Me.lbltxtK4_2_作話 = New System.Windows.Forms.Label()
        Me.txtK4_3_感情が不安定 = New System.Windows.Forms.TextBox()
        Me.lbltxtK4_3_感情が不安定 = New System.Windows.Forms.Label()
        Me.txtK4_4_昼夜逆転 = New System.Windows.Forms.TextBox()
        Me.lbltxtK4_4_昼夜逆転 = New System.Windows.Forms.Label()
        Me.txtK4_5_同じ話をする = New System.Windows.Forms.TextBox()
        Me.lbltxtK4_5_同じ話をする = New System.Windows.Forms.Label()
        Me.txtK4_6_大声を出す = New System.Windows.Forms.TextBox()
        Me.lbltxtK4_6_大声を出す = New System.Windows.Forms.Label()
        Me.txtK4_7_介護に抵抗 = New System.Windows.Forms.TextBox()
        Me.lbltxtK4_7_介護に抵抗 = New System.Windows.Forms.Label()
        Me.txtK4_8_落ち着きなし = New System.Windows.Forms.TextBox()
        Me.lbltxtK4_8_落ち着きなし = New System.Windows.Forms.Label()
        Me.txtK4_9_一人で出たがる = New System.Windows.Forms.TextBox()
        Me.lbltxtK4_9_一人で出たがる = New System.Windows.Forms.Label()
        Me.txtK4_10_収集癖 = New System.Windows.Forms.TextBox()
        Me.lbltxtK4_10_収集癖 = New System.Windows.Forms.Label()
        Me.txtK4_11_物や衣類を壊す = New System.Windows.Forms.TextBox()
        Me.lbltxtK4_11_物や衣類を壊す = New System.Windows.Forms.Label()
        Me.txtK4_12_ひどい物忘れ = New System.Windows.Forms.TextBox()
        Me.lbltxtK4_12_ひどい物忘れ = New System.Windows.Forms.Label()
        Me.txtK4_13_独り言独り笑い = New System.Windows.Forms.TextBox()
        Me.lbltxtK4_13_独り言独り笑い = New System.Windows.Forms.Label()
        Me.txtK4_14_自分勝手に行動する = New System.Windows.Forms.TextBox()
        Me.lbltxtK4_14_自分勝手に行動する = New System.Windows.Forms.Label()
        Me.txtK4_15_話がまとまらない = New System.Windows.Forms.TextBox()
        Me.lbltxtK4_15_話がまとまらない = New System.Windows.Forms.Label()
        Me.pnl項目.SuspendLayout()
        Me.SuspendLayout()
        '
        'My利用者パネル1
        '
        Me.My利用者パネル1.Name = "My利用者パネル1"
        Me.My利用者パネル1.Location = New System.Drawing.Point(18, 45)
        Me.My利用者パネル1.Size = New System.Drawing.Size(760, 56)
        '
        'lbl作成日
        '
        Me.lbl作成日.Name = "lbl作成日"
        Me.lbl作成日.AutoSize = True
        Me.lbl作成日.Location = New System.Drawing.Point(8, 108)
        Me.lbl作成日.Text = "作成日"
        '
        'cmb作成日
        '
        Me.cmb作成日.Name = "cmb作成日"
        Me.cmb作成日.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb作成日.Location = New System.Drawing.Point(52, 105)
        Me.cmb作成日.Size = New System.Drawing.Size(180, 20)
        Me.cmb作成日.Tag = ""
        '
        'btn新規
        '
        Me.btn新規.Name = "btn新規"
        Me.btn新規.Location = New System.Drawing.Point(238, 104)
        Me.btn新規.Size = New System.Drawing.Size(80, 24)
        Me.btn新規.Text = "新規"
        Me.btn新規.Tag = "新規"
        '
        'btn保存
        '
        Me.btn保存.Name = "btn保存"
        Me.btn保存.Location = New System.Drawing.Point(324, 104)
        Me.btn保存.Size = New System.Drawing.Size(80, 24)
        Me.btn保存.Text = "保存"
        Me.btn保存.Tag = "保存"
        '
        'btn削除
        '
        Me.btn削除.Name = "btn削除"
        Me.btn削除.Location = New System.Drawing.Point(410, 104)
        Me.btn削除.Size = New System.Drawing.Size(80, 24)
        Me.btn削除.Text = "削除"
        Me.btn削除.Tag = "削除"
        '
        'btn印刷
        '
        Me.btn印刷.Name = "btn印刷"
        Me.btn印刷.Location = New System.Drawing.Point(496, 104)
        Me.btn印刷.Size = New System.Drawing.Size(80, 24)
        Me.btn印刷.Text = "印刷"
        Me.btn印刷.Tag = "印刷"
        '
        'pnl項目
        '
        Me.pnl項目.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnl項目.AutoScroll = True
        Me.pnl項目.Location = New System.Drawing.Point(0, 134)
        Me.pnl項目.Name = "pnl項目"
        Me.pnl項目.Size = New System.Drawing.Size(1000, 526)
        '
        'lbldateP11_実施日時
        '
        Me.lbldateP11_実施日時.AutoSize = True
        Me.lbldateP11_実施日時.Location = New System.Drawing.Point(10, 13)
        Me.lbldateP11_実施日時.Name = "lbldateP11_実施日時"
        Me.lbldateP11_実施日時.Text = "P11_実施日時"
        '
        'dateP11_実施日時
        '
        Me.dateP11_実施日時.Name = "dateP11_実施日時"
        Me.dateP11_実施日時.Location = New System.Drawing.Point(180, 10)
        Me.dateP11_実施日時.Size = New System.Drawing.Size(290, 19)
        Me.dateP11_実施日時.Tag = "P11_実施日時,datetime"
        '
        'chkK1_1_麻痺_1_ない
        '
        Me.chkK1_1_麻痺_1_ない.Name = "chkK1_1_麻痺_1_ない"
        Me.chkK1_1_麻痺_1_ない.AutoSize = True
        Me.chkK1_1_麻痺_1_ない.Location = New System.Drawing.Point(490, 10)
        Me.chkK1_1_麻痺_1_ない.Text = "K1_1_麻痺_1_ない"
        Me.chkK1_1_麻痺_1_ない.Tag = "K1_1_麻痺_1_ない,bit"
        '
        'chkK1_1_麻痺_2_左上肢
        '
        Me.chkK1_1_麻痺_2_左上肢.Name = "chkK1_1_麻痺_2_左上肢"
        Me.chkK1_1_麻痺_2_左上肢.AutoSize = True
        Me.chkK1_1_麻痺_2_左上肢.Location = New System.Drawing.Point(10, 36)
        Me.chkK1_1_麻痺_2_左上肢.Text = "K1_1_麻痺_2_左上肢"
        Me.chkK1_1_麻痺_2_左上肢.Tag = "K1_1_麻痺_2_左上肢,bit"
        '
        'chkK1_1_麻痺_3_右上肢
        '
        Me.chkK1_1_麻痺_3_右上肢.Name = "chkK1_1_麻痺_3_右上肢"
        Me.chkK1_1_麻痺_3_右上肢.AutoSize = True
        Me.chkK1_1_麻痺_3_右上肢.Location = New System.Drawing.Point(490, 36)
        Me.chkK1_1_麻痺_3_右上肢.Text = "K1_1_麻痺_3_右上肢"
        Me.chkK1_1_麻痺_3_右上肢.Tag = "K1_1_麻痺_3_右上肢,bit"
        '
        'chkK1_1_麻痺_4_左下肢
        '
        Me.chkK1_1_麻痺_4_左下肢.Name = "chkK1_1_麻痺_4_左下肢"
        Me.chkK1_1_麻痺_4_左下肢.AutoSize = True
        Me.chkK1_1_麻痺_4_左下肢.Location = New System.Drawing.Point(10, 62)
        Me.chkK1_1_麻痺_4_左下肢.Text = "K1_1_麻痺_4_左下肢"
        Me.chkK1_1_麻痺_4_左下肢.Tag = "K1_1_麻痺_4_左下肢,bit"
        '
        'chkK1_1_麻痺_5_右下肢
        '
        Me.chkK1_1_麻痺_5_右下肢.Name = "chkK1_1_麻痺_5_右下肢"
        Me.chkK1_1_麻痺_5_右下肢.AutoSize = True
        Me.chkK1_1_麻痺_5_右下肢.Location = New System.Drawing.Point(490, 62)
        Me.chkK1_1_麻痺_5_右下肢.Text = "K1_1_麻痺_5_右下肢"
        Me.chkK1_1_麻痺_5_右下肢.Tag = "K1_1_麻痺_5_右下肢,bit"
        '
        'chkK1_1_麻痺_6_その他
        '
        Me.chkK1_1_麻痺_6_その他.Name = "chkK1_1_麻痺_6_その他"
        Me.chkK1_1_麻痺_6_その他.AutoSize = True
        Me.chkK1_1_麻痺_6_その他.Location = New System.Drawing.Point(10, 88)
        Me.chkK1_1_麻痺_6_その他.Text = "K1_1_麻痺_6_その他"
        Me.chkK1_1_麻痺_6_その他.Tag = "K1_1_麻痺_6_その他,bit"
        '
        'chkK1_2_拘縮_1_ない
        '
        Me.chkK1_2_拘縮_1_ない.Name = "chkK1_2_拘縮_1_ない"
        Me.chkK1_2_拘縮_1_ない.AutoSize = True
        Me.chkK1_2_拘縮_1_ない.Location = New System.Drawing.Point(490, 88)
        Me.chkK1_2_拘縮_1_ない.Text = "K1_2_拘縮_1_ない"
        Me.chkK1_2_拘縮_1_ない.Tag = "K1_2_拘縮_1_ない,bit"
        '
        'chkK1_2_拘縮_2_肩関節
        '
        Me.chkK1_2_拘縮_2_肩関節.Name = "chkK1_2_拘縮_2_肩関節"
        Me.chkK1_2_拘縮_2_肩関節.AutoSize = True
        Me.chkK1_2_拘縮_2_肩関節.Location = New System.Drawing.Point(10, 114)
        Me.chkK1_2_拘縮_2_肩関節.Text = "K1_2_拘縮_2_肩関節"
        Me.chkK1_2_拘縮_2_肩関節.Tag = "K1_2_拘縮_2_肩関節,bit"
        '
        'chkK1_2_拘縮_3_股関節
        '
        Me.chkK1_2_拘縮_3_股関節.Name = "chkK1_2_拘縮_3_股関節"
        Me.chkK1_2_拘縮_3_股関節.AutoSize = True
        Me.chkK1_2_拘縮_3_股関節.Location = New System.Drawing.Point(490, 114)
        Me.chkK1_2_拘縮_3_股関節.Text = "K1_2_拘縮_3_股関節"
        Me.chkK1_2_拘縮_3_股関節.Tag = "K1_2_拘縮_3_股関節,bit"
        '
        'chkK1_2_拘縮_4_膝関節
        '
        Me.chkK1_2_拘縮_4_膝関節.Name = "chkK1_2_拘縮_4_膝関節"
        Me.chkK1_2_拘縮_4_膝関節.AutoSize = True
        Me.chkK1_2_拘縮_4_膝関節.Location = New System.Drawing.Point(10, 140)
        Me.chkK1_2_拘縮_4_膝関節.Text = "K1_2_拘縮_4_膝関節"
        Me.chkK1_2_拘縮_4_膝関節.Tag = "K1_2_拘縮_4_膝関節,bit"
        '
        'chkK1_2_拘縮_5_その他
        '
        Me.chkK1_2_拘縮_5_その他.Name = "chkK1_2_拘縮_5_その他"
        Me.chkK1_2_拘縮_5_その他.AutoSize = True
        Me.chkK1_2_拘縮_5_その他.Location = New System.Drawing.Point(490, 140)
        Me.chkK1_2_拘縮_5_その他.Text = "K1_2_拘縮_5_その他"
        Me.chkK1_2_拘縮_5_その他.Tag = "K1_2_拘縮_5_その他,bit"
        '
        'lbltxtK1_3_寝返り
        '
        Me.lbltxtK1_3_寝返り.AutoSize = True
        Me.lbltxtK1_3_寝返り.Location = New System.Drawing.Point(10, 169)
        Me.lbltxtK1_3_寝返り.Name = "lbltxtK1_3_寝返り"
        Me.lbltxtK1_3_寝返り.Text = "K1_3_寝返り"
        '
        'txtK1_3_寝返り
        '
        Me.txtK1_3_寝返り.Name = "txtK1_3_寝返り"
        Me.txtK1_3_寝返り.Location = New System.Drawing.Point(180, 166)
        Me.txtK1_3_寝返り.Size = New System.Drawing.Size(290, 19)
        Me.txtK1_3_寝返り.Tag = "K1_3_寝返り,varchar"
        '
        'lbltxtK1_4_起きあがり
        '
        Me.lbltxtK1_4_起きあがり.AutoSize = True
        Me.lbltxtK1_4_起きあがり.Location = New System.Drawing.Point(490, 169)
        Me.lbltxtK1_4_起きあがり.Name = "lbltxtK1_4_起きあがり"
        Me.lbltxtK1_4_起きあがり.Text = "K1_4_起きあがり"
        '
        'txtK1_4_起きあがり
        '
        Me.txtK1_4_起きあがり.Name = "txtK1_4_起きあがり"
        Me.txtK1_4_起きあがり.Location = New System.Drawing.Point(660, 166)
        Me.txtK1_4_起きあがり.Size = New System.Drawing.Size(290, 19)
        Me.txtK1_4_起きあがり.Tag = "K1_4_起きあがり,varchar"
        '
        'lbltxtK1_5_座位保持
        '
        Me.lbltxtK1_5_座位保持.AutoSize = True
        Me.lbltxtK1_5_座位保持.Location = New System.Drawing.Point(10, 195)
        Me.lbltxtK1_5_座位保持.Name = "lbltxtK1_5_座位保持"
        Me.lbltxtK1_5_座位保持.Text = "K1_5_座位保持"
        '
        'txtK1_5_座位保持
        '
        Me.txtK1_5_座位保持.Name = "txtK1_5_座位保持"
        Me.txtK1_5_座位保持.Location = New System.Drawing.Point(180, 192)
        Me.txtK1_5_座位保持.Size = New System.Drawing.Size(290, 19)
        Me.txtK1_5_座位保持.Tag = "K1_5_座位保持,varchar"
        '
        'lbltxtK1_6_両足での立位
        '
        Me.lbltxtK1_6_両足での立位.AutoSize = True
        Me.lbltxtK1_6_両足での立位.Location = New System.Drawing.Point(490, 195)
        Me.lbltxtK1_6_両足での立位.Name = "lbltxtK1_6_両足での立位"
        Me.lbltxtK1_6_両足での立位.Text = "K1_6_両足での立位"
        '
        'txtK1_6_両足での立位
        '
        Me.txtK1_6_両足での立位.Name = "txtK1_6_両足での立位"
        Me.txtK1_6_両足での立位.Location = New System.Drawing.Point(660, 192)
        Me.txtK1_6_両足での立位.Size = New System.Drawing.Size(290, 19)
        Me.txtK1_6_両足での立位.Tag = "K1_6_両足での立位,varchar"
        '
        'lbltxtK1_7_歩行
        '
        Me.lbltxtK1_7_歩行.AutoSize = True
        Me.lbltxtK1_7_歩行.Location = New System.Drawing.Point(10, 221)
        Me.lbltxtK1_7_歩行.Name = "lbltxtK1_7_歩行"
        Me.lbltxtK1_7_歩行.Text = "K1_7_歩行"
        '
        'txtK1_7_歩行
        '
        Me.txtK1_7_歩行.Name = "txtK1_7_歩行"
        Me.txtK1_7_歩行.Location = New System.Drawing.Point(180, 218)
        Me.txtK1_7_歩行.Size = New System.Drawing.Size(290, 19)
        Me.txtK1_7_歩行.Tag = "K1_7_歩行,varchar"
        '
        'lbltxtK1_8_立ち上がり
        '
        Me.lbltxtK1_8_立ち上がり.AutoSize = True
        Me.lbltxtK1_8_立ち上がり.Location = New System.Drawing.Point(490, 221)
        Me.lbltxtK1_8_立ち上がり.Name = "lbltxtK1_8_立ち上がり"
        Me.lbltxtK1_8_立ち上がり.Text = "K1_8_立ち上がり"
        '
        'txtK1_8_立ち上がり
        '
        Me.txtK1_8_立ち上がり.Name = "txtK1_8_立ち上がり"
        Me.txtK1_8_立ち上がり.Location = New System.Drawing.Point(660, 218)
        Me.txtK1_8_立ち上がり.Size = New System.Drawing.Size(290, 19)
        Me.txtK1_8_立ち上がり.Tag = "K1_8_立ち上がり,varchar"
        '
        'lbltxtK1_9_片足での立位
        '
        Me.lbltxtK1_9_片足での立位.AutoSize = True
        Me.lbltxtK1_9_片足での立位.Location = New System.Drawing.Point(10, 247)
        Me.lbltxtK1_9_片足での立位.Name = "lbltxtK1_9_片足での立位"
        Me.lbltxtK1_9_片足での立位.Text = "K1_9_片足での立位"
        '
        'txtK1_9_片足での立位
        '
        Me.txtK1_9_片足での立位.Name = "txtK1_9_片足での立位"
        Me.txtK1_9_片足での立位.Location = New System.Drawing.Point(180, 244)
        Me.txtK1_9_片足での立位.Size = New System.Drawing.Size(290, 19)
        Me.txtK1_9_片足での立位.Tag = "K1_9_片足での立位,varchar"
        '
        'lbltxtK1_10_洗身
        '
        Me.lbltxtK1_10_洗身.AutoSize = True
        Me.lbltxtK1_10_洗身.Location = New System.Drawing.Point(490, 247)
        Me.lbltxtK1_10_洗身.Name = "lbltxtK1_10_洗身"
        Me.lbltxtK1_10_洗身.Text = "K1_10_洗身"
        '
        'txtK1_10_洗身
        '
        Me.txtK1_10_洗身.Name = "txtK1_10_洗身"
        Me.txtK1_10_洗身.Location = New System.Drawing.Point(660, 244)
        Me.txtK1_10_洗身.Size = New System.Drawing.Size(290, 19)
        Me.txtK1_10_洗身.Tag = "K1_10_洗身,varchar"
        '
        'lbltxtK1_11_つめ切り
        '
        Me.lbltxtK1_11_つめ切り.AutoSize = True
        Me.lbltxtK1_11_つめ切り.Location = New System.Drawing.Point(10, 273)
        Me.lbltxtK1_11_つめ切り.Name = "lbltxtK1_11_つめ切り"
        Me.lbltxtK1_11_つめ切り.Text = "K1_11_つめ切り"
        '
        'txtK1_11_つめ切り
        '
        Me.txtK1_11_つめ切り.Name = "txtK1_11_つめ切り"
        Me.txtK1_11_つめ切り.Location = New System.Drawing.Point(180, 270)
        Me.txtK1_11_つめ切り.Size = New System.Drawing.Size(290, 19)
        Me.txtK1_11_つめ切り.Tag = "K1_11_つめ切り,varchar"
        '
        'lbltxtK1_12_視力
        '
        Me.lbltxtK1_12_視力.AutoSize = True
        Me.lbltxtK1_12_視力.Location = New System.Drawing.Point(490, 273)
        Me.lbltxtK1_12_視力.Name = "lbltxtK1_12_視力"
        Me.lbltxtK1_12_視力.Text = "K1_12_視力"
        '
        'txtK1_12_視力
        '
        Me.txtK1_12_視力.Name = "txtK1_12_視力"
        Me.txtK1_12_視力.Location = New System.Drawing.Point(660, 270)
        Me.txtK1_12_視力.Size = New System.Drawing.Size(290, 19)
        Me.txtK1_12_視力.Tag = "K1_12_視力,varchar"
        '
        'lbltxtK1_13_聴力
        '
        Me.lbltxtK1_13_聴力.AutoSize = True
        Me.lbltxtK1_13_聴力.Location = New System.Drawing.Point(10, 299)
        Me.lbltxtK1_13_聴力.Name = "lbltxtK1_13_聴力"
        Me.lbltxtK1_13_聴力.Text = "K1_13_聴力"
        '
        'txtK1_13_聴力
        '
        Me.txtK1_13_聴力.Name = "txtK1_13_聴力"
        Me.txtK1_13_聴力.Location = New System.Drawing.Point(180, 296)
        Me.txtK1_13_聴力.Size = New System.Drawing.Size(290, 19)
        Me.txtK1_13_聴力.Tag = "K1_13_聴力,varchar"
        '
        'lbltxtK2_1_移乗
        '
        Me.lbltxtK2_1_移乗.AutoSize = True
        Me.lbltxtK2_1_移乗.Location = New System.Drawing.Point(490, 299)
        Me.lbltxtK2_1_移乗.Name = "lbltxtK2_1_移乗"
        Me.lbltxtK2_1_移乗.Text = "K2_1_移乗"
        '
        'txtK2_1_移乗
        '
        Me.txtK2_1_移乗.Name = "txtK2_1_移乗"
        Me.txtK2_1_移乗.Location = New System.Drawing.Point(660, 296)
        Me.txtK2_1_移乗.Size = New System.Drawing.Size(290, 19)
        Me.txtK2_1_移乗.Tag = "K2_1_移乗,varchar"
        '
        'lbltxtK2_2_移動
        '
        Me.lbltxtK2_2_移動.AutoSize = True
        Me.lbltxtK2_2_移動.Location = New System.Drawing.Point(10, 325)
        Me.lbltxtK2_2_移動.Name = "lbltxtK2_2_移動"
        Me.lbltxtK2_2_移動.Text = "K2_2_移動"
        '
        'txtK2_2_移動
        '
        Me.txtK2_2_移動.Name = "txtK2_2_移動"
        Me.txtK2_2_移動.Location = New System.Drawing.Point(180, 322)
        Me.txtK2_2_移動.Size = New System.Drawing.Size(290, 19)
        Me.txtK2_2_移動.Tag = "K2_2_移動,varchar"
        '
        'lbltxtK2_3_えん下
        '
        Me.lbltxtK2_3_えん下.AutoSize = True
        Me.lbltxtK2_3_えん下.Location = New System.Drawing.Point(490, 325)
        Me.lbltxtK2_3_えん下.Name = "lbltxtK2_3_えん下"
        Me.lbltxtK2_3_えん下.Text = "K2_3_えん下"
        '
        'txtK2_3_えん下
        '
        Me.txtK2_3_えん下.Name = "txtK2_3_えん下"
        Me.txtK2_3_えん下.Location = New System.Drawing.Point(660, 322)
        Me.txtK2_3_えん下.Size = New System.Drawing.Size(290, 19)
        Me.txtK2_3_えん下.Tag = "K2_3_えん下,varchar"
        '
        'lbltxtK2_4_食事摂取
        '
        Me.lbltxtK2_4_食事摂取.AutoSize = True
        Me.lbltxtK2_4_食事摂取.Location = New System.Drawing.Point(10, 351)
        Me.lbltxtK2_4_食事摂取.Name = "lbltxtK2_4_食事摂取"
        Me.lbltxtK2_4_食事摂取.Text = "K2_4_食事摂取"
        '
        'txtK2_4_食事摂取
        '
        Me.txtK2_4_食事摂取.Name = "txtK2_4_食事摂取"
        Me.txtK2_4_食事摂取.Location = New System.Drawing.Point(180, 348)
        Me.txtK2_4_食事摂取.Size = New System.Drawing.Size(290, 19)
        Me.txtK2_4_食事摂取.Tag = "K2_4_食事摂取,varchar"
        '
        'lbltxtK2_5_排尿
        '
        Me.lbltxtK2_5_排尿.AutoSize = True
        Me.lbltxtK2_5_排尿.Location = New System.Drawing.Point(490, 351)
        Me.lbltxtK2_5_排尿.Name = "lbltxtK2_5_排尿"
        Me.lbltxtK2_5_排尿.Text = "K2_5_排尿"
        '
        'txtK2_5_排尿
        '
        Me.txtK2_5_排尿.Name = "txtK2_5_排尿"
        Me.txtK2_5_排尿.Location = New System.Drawing.Point(660, 348)
        Me.txtK2_5_排尿.Size = New System.Drawing.Size(290, 19)
        Me.txtK2_5_排尿.Tag = "K2_5_排尿,varchar"
        '
        'lbltxtK2_6_排便
        '
        Me.lbltxtK2_6_排便.AutoSize = True
        Me.lbltxtK2_6_排便.Location = New System.Drawing.Point(10, 377)
        Me.lbltxtK2_6_排便.Name = "lbltxtK2_6_排便"
        Me.lbltxtK2_6_排便.Text = "K2_6_排便"
        '
        'txtK2_6_排便
        '
        Me.txtK2_6_排便.Name = "txtK2_6_排便"
        Me.txtK2_6_排便.Location = New System.Drawing.Point(180, 374)
        Me.txtK2_6_排便.Size = New System.Drawing.Size(290, 19)
        Me.txtK2_6_排便.Tag = "K2_6_排便,varchar"
        '
        'lbltxtK2_7_口腔清潔
        '
        Me.lbltxtK2_7_口腔清潔.AutoSize = True
        Me.lbltxtK2_7_口腔清潔.Location = New System.Drawing.Point(490, 377)
        Me.lbltxtK2_7_口腔清潔.Name = "lbltxtK2_7_口腔清潔"
        Me.lbltxtK2_7_口腔清潔.Text = "K2_7_口腔清潔"
        '
        'txtK2_7_口腔清潔
        '
        Me.txtK2_7_口腔清潔.Name = "txtK2_7_口腔清潔"
        Me.txtK2_7_口腔清潔.Location = New System.Drawing.Point(660, 374)
        Me.txtK2_7_口腔清潔.Size = New System.Drawing.Size(290, 19)
        Me.txtK2_7_口腔清潔.Tag = "K2_7_口腔清潔,varchar"
        '
        'lbltxtK2_8_洗顔
        '
        Me.lbltxtK2_8_洗顔.AutoSize = True
        Me.lbltxtK2_8_洗顔.Location = New System.Drawing.Point(10, 403)
        Me.lbltxtK2_8_洗顔.Name = "lbltxtK2_8_洗顔"
        Me.lbltxtK2_8_洗顔.Text = "K2_8_洗顔"
        '
        'txtK2_8_洗顔
        '
        Me.txtK2_8_洗顔.Name = "txtK2_8_洗顔"
        Me.txtK2_8_洗顔.Location = New System.Drawing.Point(180, 400)
        Me.txtK2_8_洗顔.Size = New System.Drawing.Size(290, 19)
        Me.txtK2_8_洗顔.Tag = "K2_8_洗顔,varchar"
        '
        'lbltxtK2_9_整髪
        '
        Me.lbltxtK2_9_整髪.AutoSize = True
        Me.lbltxtK2_9_整髪.Location = New System.Drawing.Point(490, 403)
        Me.lbltxtK2_9_整髪.Name = "lbltxtK2_9_整髪"
        Me.lbltxtK2_9_整髪.Text = "K2_9_整髪"
        '
        'txtK2_9_整髪
        '
        Me.txtK2_9_整髪.Name = "txtK2_9_整髪"
        Me.txtK2_9_整髪.Location = New System.Drawing.Point(660, 400)
        Me.txtK2_9_整髪.Size = New System.Drawing.Size(290, 19)
        Me.txtK2_9_整髪.Tag = "K2_9_整髪,varchar"
        '
        'lbltxtK2_10_上衣の着脱
        '
        Me.lbltxtK2_10_上衣の着脱.AutoSize = True
        Me.lbltxtK2_10_上衣の着脱.Location = New System.Drawing.Point(10, 429)
        Me.lbltxtK2_10_上衣の着脱.Name = "lbltxtK2_10_上衣の着脱"
        Me.lbltxtK2_10_上衣の着脱.Text = "K2_10_上衣の着脱"
        '
        'txtK2_10_上衣の着脱
        '
        Me.txtK2_10_上衣の着脱.Name = "txtK2_10_上衣の着脱"
        Me.txtK2_10_上衣の着脱.Location = New System.Drawing.Point(180, 426)
        Me.txtK2_10_上衣の着脱.Size = New System.Drawing.Size(290, 19)
        Me.txtK2_10_上衣の着脱.Tag = "K2_10_上衣の着脱,varchar"
        '
        'lbltxtK2_11_ズボン等の着脱
        '
        Me.lbltxtK2_11_ズボン等の着脱.AutoSize = True
        Me.lbltxtK2_11_ズボン等の着脱.Location = New System.Drawing.Point(490, 429)
        Me.lbltxtK2_11_ズボン等の着脱.Name = "lbltxtK2_11_ズボン等の着脱"
        Me.lbltxtK2_11_ズボン等の着脱.Text = "K2_11_ズボン等の着脱"
        '
        'txtK2_11_ズボン等の着脱
        '
        Me.txtK2_11_ズボン等の着脱.Name = "txtK2_11_ズボン等の着脱"
        Me.txtK2_11_ズボン等の着脱.Location = New System.Drawing.Point(660, 426)
        Me.txtK2_11_ズボン等の着脱.Size = New System.Drawing.Size(290, 19)
        Me.txtK2_11_ズボン等の着脱.Tag = "K2_11_ズボン等の着脱,varchar"
        '
        'lbltxtK2_12_外出頻度
        '
        Me.lbltxtK2_12_外出頻度.AutoSize = True
        Me.lbltxtK2_12_外出頻度.Location = New System.Drawing.Point(10, 455)
        Me.lbltxtK2_12_外出頻度.Name = "lbltxtK2_12_外出頻度"
        Me.lbltxtK2_12_外出頻度.Text = "K2_12_外出頻度"
        '
        'txtK2_12_外出頻度
        '
        Me.txtK2_12_外出頻度.Name = "txtK2_12_外出頻度"
        Me.txtK2_12_外出頻度.Location = New System.Drawing.Point(180, 452)
        Me.txtK2_12_外出頻度.Size = New System.Drawing.Size(290, 19)
        Me.txtK2_12_外出頻度.Tag = "K2_12_外出頻度,varchar"
        '
        'lbltxtK3_1_意思の伝達
        '
        Me.lbltxtK3_1_意思の伝達.AutoSize = True
        Me.lbltxtK3_1_意思の伝達.Location = New System.Drawing.Point(490, 455)
        Me.lbltxtK3_1_意思の伝達.Name = "lbltxtK3_1_意思の伝達"
        Me.lbltxtK3_1_意思の伝達.Text = "K3_1_意思の伝達"
        '
        'txtK3_1_意思の伝達
        '
        Me.txtK3_1_意思の伝達.Name = "txtK3_1_意思の伝達"
        Me.txtK3_1_意思の伝達.Location = New System.Drawing.Point(660, 452)
        Me.txtK3_1_意思の伝達.Size = New System.Drawing.Size(290, 19)
        Me.txtK3_1_意思の伝達.Tag = "K3_1_意思の伝達,varchar"
        '
        'lbltxtK3_2_毎日の日課を理解
        '
        Me.lbltxtK3_2_毎日の日課を理解.AutoSize = True
        Me.lbltxtK3_2_毎日の日課を理解.Location = New System.Drawing.Point(10, 481)
        Me.lbltxtK3_2_毎日の日課を理解.Name = "lbltxtK3_2_毎日の日課を理解"
        Me.lbltxtK3_2_毎日の日課を理解.Text = "K3_2_毎日の日課を理解"
        '
        'txtK3_2_毎日の日課を理解
        '
        Me.txtK3_2_毎日の日課を理解.Name = "txtK3_2_毎日の日課を理解"
        Me.txtK3_2_毎日の日課を理解.Location = New System.Drawing.Point(180, 478)
        Me.txtK3_2_毎日の日課を理解.Size = New System.Drawing.Size(290, 19)
        Me.txtK3_2_毎日の日課を理解.Tag = "K3_2_毎日の日課を理解,varchar"
        '
        'lbltxtK3_3_生年月日をいう
        '
        Me.lbltxtK3_3_生年月日をいう.AutoSize = True
        Me.lbltxtK3_3_生年月日をいう.Location = New System.Drawing.Point(490, 481)
        Me.lbltxtK3_3_生年月日をいう.Name = "lbltxtK3_3_生年月日をいう"
        Me.lbltxtK3_3_生年月日をいう.Text = "K3_3_生年月日をいう"
        '
        'txtK3_3_生年月日をいう
        '
        Me.txtK3_3_生年月日をいう.Name = "txtK3_3_生年月日をいう"
        Me.txtK3_3_生年月日をいう.Location = New System.Drawing.Point(660, 478)
        Me.txtK3_3_生年月日をいう.Size = New System.Drawing.Size(290, 19)
        Me.txtK3_3_生年月日をいう.Tag = "K3_3_生年月日をいう,varchar"
        '
        'lbltxtK3_4_短期記憶
        '
        Me.lbltxtK3_4_短期記憶.AutoSize = True
        Me.lbltxtK3_4_短期記憶.Location = New System.Drawing.Point(10, 507)
        Me.lbltxtK3_4_短期記憶.Name = "lbltxtK3_4_短期記憶"
        Me.lbltxtK3_4_短期記憶.Text = "K3_4_短期記憶"
        '
        'txtK3_4_短期記憶
        '
        Me.txtK3_4_短期記憶.Name = "txtK3_4_短期記憶"
        Me.txtK3_4_短期記憶.Location = New System.Drawing.Point(180, 504)
        Me.txtK3_4_短期記憶.Size = New System.Drawing.Size(290, 19)
        Me.txtK3_4_短期記憶.Tag = "K3_4_短期記憶,varchar"
        '
        'lbltxtK3_5_自分の名前を言う
        '
        Me.lbltxtK3_5_自分の名前を言う.AutoSize = True
        Me.lbltxtK3_5_自分の名前を言う.Location = New System.Drawing.Point(490, 507)
        Me.lbltxtK3_5_自分の名前を言う.Name = "lbltxtK3_5_自分の名前を言う"
        Me.lbltxtK3_5_自分の名前を言う.Text = "K3_5_自分の名前を言う"
        '
        'txtK3_5_自分の名前を言う
        '
        Me.txtK3_5_自分の名前を言う.Name = "txtK3_5_自分の名前を言う"
        Me.txtK3_5_自分の名前を言う.Location = New System.Drawing.Point(660, 504)
        Me.txtK3_5_自分の名前を言う.Size = New System.Drawing.Size(290, 19)
        Me.txtK3_5_自分の名前を言う.Tag = "K3_5_自分の名前を言う,varchar"
        '
        'lbltxtK3_6_今の季節を理解
        '
        Me.lbltxtK3_6_今の季節を理解.AutoSize = True
        Me.lbltxtK3_6_今の季節を理解.Location = New System.Drawing.Point(10, 533)
        Me.lbltxtK3_6_今の季節を理解.Name = "lbltxtK3_6_今の季節を理解"
        Me.lbltxtK3_6_今の季節を理解.Text = "K3_6_今の季節を理解"
        '
        'txtK3_6_今の季節を理解
        '
        Me.txtK3_6_今の季節を理解.Name = "txtK3_6_今の季節を理解"
        Me.txtK3_6_今の季節を理解.Location = New System.Drawing.Point(180, 530)
        Me.txtK3_6_今の季節を理解.Size = New System.Drawing.Size(290, 19)
        Me.txtK3_6_今の季節を理解.Tag = "K3_6_今の季節を理解,varchar"
        '
        'lbltxtK3_7_場所の理解
        '
        Me.lbltxtK3_7_場所の理解.AutoSize = True
        Me.lbltxtK3_7_場所の理解.Location = New System.Drawing.Point(490, 533)
        Me.lbltxtK3_7_場所の理解.Name = "lbltxtK3_7_場所の理解"
        Me.lbltxtK3_7_場所の理解.Text = "K3_7_場所の理解"
        '
        'txtK3_7_場所の理解
        '
        Me.txtK3_7_場所の理解.Name = "txtK3_7_場所の理解"
        Me.txtK3_7_場所の理解.Location = New System.Drawing.Point(660, 530)
        Me.txtK3_7_場所の理解.Size = New System.Drawing.Size(290, 19)
        Me.txtK3_7_場所の理解.Tag = "K3_7_場所の理解,varchar"
        '
        'lbltxtK3_8_徘徊
        '
        Me.lbltxtK3_8_徘徊.AutoSize = True
        Me.lbltxtK3_8_徘徊.Location = New System.Drawing.Point(10, 559)
        Me.lbltxtK3_8_徘徊.Name = "lbltxtK3_8_徘徊"
        Me.lbltxtK3_8_徘徊.Text = "K3_8_徘徊"
        '
        'txtK3_8_徘徊
        '
        Me.txtK3_8_徘徊.Name = "txtK3_8_徘徊"
        Me.txtK3_8_徘徊.Location = New System.Drawing.Point(180, 556)
        Me.txtK3_8_徘徊.Size = New System.Drawing.Size(290, 19)
        Me.txtK3_8_徘徊.Tag = "K3_8_徘徊,varchar"
        '
        'lbltxtK3_9_外出して戻れない
        '
        Me.lbltxtK3_9_外出して戻れない.AutoSize = True
        Me.lbltxtK3_9_外出して戻れない.Location = New System.Drawing.Point(490, 559)
        Me.lbltxtK3_9_外出して戻れない.Name = "lbltxtK3_9_外出して戻れない"
        Me.lbltxtK3_9_外出して戻れない.Text = "K3_9_外出して戻れない"
        '
        'txtK3_9_外出して戻れない
        '
        Me.txtK3_9_外出して戻れない.Name = "txtK3_9_外出して戻れない"
        Me.txtK3_9_外出して戻れない.Location = New System.Drawing.Point(660, 556)
        Me.txtK3_9_外出して戻れない.Size = New System.Drawing.Size(290, 19)
        Me.txtK3_9_外出して戻れない.Tag = "K3_9_外出して戻れない,varchar"
        '
        'lbltxtK4_1_被害的
        '
        Me.lbltxtK4_1_被害的.AutoSize = True
        Me.lbltxtK4_1_被害的.Location = New System.Drawing.Point(10, 585)
        Me.lbltxtK4_1_被害的.Name = "lbltxtK4_1_被害的"
        Me.lbltxtK4_1_被害的.Text = "K4_1_被害的"
        '
        'txtK4_1_被害的
        '
        Me.txtK4_1_被害的.Name = "txtK4_1_被害的"
        Me.txtK4_1_被害的.Location = New System.Drawing.Point(180, 582)
        Me.txtK4_1_被害的.Size = New System.Drawing.Size(290, 19)
        Me.txtK4_1_被害的.Tag = "K4_1_被害的,varchar"
        '
        'lbltxtK4_2_作話
        '
        Me.lbltxtK4_2_作話.AutoSize = True
        Me.lbltxtK4_2_作話.Location = New System.Drawing.Point(490, 585)
        Me.lbltxtK4_2_作話.Name = "lbltxtK4_2_作話"
        Me.lbltxtK4_2_作話.Text = "K4_2_作話"
        '
        'txtK4_2_作話
        '
        Me.txtK4_2_作話.Name = "txtK4_2_作話"
        Me.txtK4_2_作話.Location = New System.Drawing.Point(660, 582)
        Me.txtK4_2_作話.Size = New System.Drawing.Size(290, 19)
        Me.txtK4_2_作話.Tag = "K4_2_作話,varchar"
        '
        'lbltxtK4_3_感情が不安定
        '
        Me.lbltxtK4_3_感情が不安定.AutoSize = True
        Me.lbltxtK4_3_感情が不安定.Location = New System.Drawing.Point(10, 611)
        Me.lbltxtK4_3_感情が不安定.Name = "lbltxtK4_3_感情が不安定"
        Me.lbltxtK4_3_感情が不安定.Text = "K4_3_感情が不安定"
        '
        'txtK4_3_感情が不安定
        '
        Me.txtK4_3_感情が不安定.Name = "txtK4_3_感情が不安定"
        Me.txtK4_3_感情が不安定.Location = New System.Drawing.Point(180, 608)
        Me.txtK4_3_感情が不安定.Size = New System.Drawing.Size(290, 19)
        Me.txtK4_3_感情が不安定.Tag = "K4_3_感情が不安定,varchar"
        '
        'lbltxtK4_4_昼夜逆転
        '
        Me.lbltxtK4_4_昼夜逆転.AutoSize = True
        Me.lbltxtK4_4_昼夜逆転.Location = New System.Drawing.Point(490, 611)
        Me.lbltxtK4_4_昼夜逆転.Name = "lbltxtK4_4_昼夜逆転"
        Me.lbltxtK4_4_昼夜逆転.Text = "K4_4_昼夜逆転"
        '
        'txtK4_4_昼夜逆転
        '
        Me.txtK4_4_昼夜逆転.Name = "txtK4_4_昼夜逆転"
        Me.txtK4_4_昼夜逆転.Location = New System.Drawing.Point(660, 608)
        Me.txtK4_4_昼夜逆転.Size = New System.Drawing.Size(290, 19)
        Me.txtK4_4_昼夜逆転.Tag = "K4_4_昼夜逆転,varchar"
        '
        'lbltxtK4_5_同じ話をする
        '
        Me.lbltxtK4_5_同じ話をする.AutoSize = True
        Me.lbltxtK4_5_同じ話をする.Location = New System.Drawing.Point(10, 637)
        Me.lbltxtK4_5_同じ話をする.Name = "lbltxtK4_5_同じ話をする"
        Me.lbltxtK4_5_同じ話をする.Text = "K4_5_同じ話をする"
        '
        'txtK4_5_同じ話をする
        '
        Me.txtK4_5_同じ話をする.Name = "txtK4_5_同じ話をする"
        Me.txtK4_5_同じ話をする.Location = New System.Drawing.Point(180, 634)
        Me.txtK4_5_同じ話をする.Size = New System.Drawing.Size(290, 19)
        Me.txtK4_5_同じ話をする.Tag = "K4_5_同じ話をする,varchar"
        '
        'lbltxtK4_6_大声を出す
        '
        Me.lbltxtK4_6_大声を出す.AutoSize = True
        Me.lbltxtK4_6_大声を出す.Location = New System.Drawing.Point(490, 637)
        Me.lbltxtK4_6_大声を出す.Name = "lbltxtK4_6_大声を出す"
        Me.lbltxtK4_6_大声を出す.Text = "K4_6_大声を出す"
        '
        'txtK4_6_大声を出す
        '
        Me.txtK4_6_大声を出す.Name = "txtK4_6_大声を出す"
        Me.txtK4_6_大声を出す.Location = New System.Drawing.Point(660, 634)
        Me.txtK4_6_大声を出す.Size = New System.Drawing.Size(290, 19)
        Me.txtK4_6_大声を出す.Tag = "K4_6_大声を出す,varchar"
        '
        'lbltxtK4_7_介護に抵抗
        '
        Me.lbltxtK4_7_介護に抵抗.AutoSize = True
        Me.lbltxtK4_7_介護に抵抗.Location = New System.Drawing.Point(10, 663)
        Me.lbltxtK4_7_介護に抵抗.Name = "lbltxtK4_7_介護に抵抗"
        Me.lbltxtK4_7_介護に抵抗.Text = "K4_7_介護に抵抗"
        '
        'txtK4_7_介護に抵抗
        '
        Me.txtK4_7_介護に抵抗.Name = "txtK4_7_介護に抵抗"
        Me.txtK4_7_介護に抵抗.Location = New System.Drawing.Point(180, 660)
        Me.txtK4_7_介護に抵抗.Size = New System.Drawing.Size(290, 19)
        Me.txtK4_7_介護に抵抗.Tag = "K4_7_介護に抵抗,varchar"
        '
        'lbltxtK4_8_落ち着きなし
        '
        Me.lbltxtK4_8_落ち着きなし.AutoSize = True
        Me.lbltxtK4_8_落ち着きなし.Location = New System.Drawing.Point(490, 663)
        Me.lbltxtK4_8_落ち着きなし.Name = "lbltxtK4_8_落ち着きなし"
        Me.lbltxtK4_8_落ち着きなし.Text = "K4_8_落ち着きなし"
        '
        'txtK4_8_落ち着きなし
        '
        Me.txtK4_8_落ち着きなし.Name = "txtK4_8_落ち着きなし"
        Me.txtK4_8_落ち着きなし.Location = New System.Drawing.Point(660, 660)
        Me.txtK4_8_落ち着きなし.Size = New System.Drawing.Size(290, 19)
        Me.txtK4_8_落ち着きなし.Tag = "K4_8_落ち着きなし,varchar"
        '
        'lbltxtK4_9_一人で出たがる
        '
        Me.lbltxtK4_9_一人で出たがる.AutoSize = True
        Me.lbltxtK4_9_一人で出たがる.Location = New System.Drawing.Point(10, 689)
        Me.lbltxtK4_9_一人で出たがる.Name = "lbltxtK4_9_一人で出たがる"
        Me.lbltxtK4_9_一人で出たがる.Text = "K4_9_一人で出たがる"
        '
        'txtK4_9_一人で出たがる
        '
        Me.txtK4_9_一人で出たがる.Name = "txtK4_9_一人で出たがる"
        Me.txtK4_9_一人で出たがる.Location = New System.Drawing.Point(180, 686)
        Me.txtK4_9_一人で出たがる.Size = New System.Drawing.Size(290, 19)
        Me.txtK4_9_一人で出たがる.Tag = "K4_9_一人で出たがる,varchar"
        '
        'lbltxtK4_10_収集癖
        '
        Me.lbltxtK4_10_収集癖.AutoSize = True
        Me.lbltxtK4_10_収集癖.Location = New System.Drawing.Point(490, 689)
        Me.lbltxtK4_10_収集癖.Name = "lbltxtK4_10_収集癖"
        Me.lbltxtK4_10_収集癖.Text = "K4_10_収集癖"
        '
        'txtK4_10_収集癖
        '
        Me.txtK4_10_収集癖.Name = "txtK4_10_収集癖"
        Me.txtK4_10_収集癖.Location = New System.Drawing.Point(660, 686)
        Me.txtK4_10_収集癖.Size = New System.Drawing.Size(290, 19)
        Me.txtK4_10_収集癖.Tag = "K4_10_収集癖,varchar"
        '
        'lbltxtK4_11_物や衣類を壊す
        '
        Me.lbltxtK4_11_物や衣類を壊す.AutoSize = True
        Me.lbltxtK4_11_物や衣類を壊す.Location = New System.Drawing.Point(10, 715)
        Me.lbltxtK4_11_物や衣類を壊す.Name = "lbltxtK4_11_物や衣類を壊す"
        Me.lbltxtK4_11_物や衣類を壊す.Text = "K4_11_物や衣類を壊す"
        '
        'txtK4_11_物や衣類を壊す
        '
        Me.txtK4_11_物や衣類を壊す.Name = "txtK4_11_物や衣類を壊す"
        Me.txtK4_11_物や衣類を壊す.Location = New System.Drawing.Point(180, 712)
        Me.txtK4_11_物や衣類を壊す.Size = New System.Drawing.Size(290, 19)
        Me.txtK4_11_物や衣類を壊す.Tag = "K4_11_物や衣類を壊す,varchar"
        '
        'lbltxtK4_12_ひどい物忘れ
        '
        Me.lbltxtK4_12_ひどい物忘れ.AutoSize = True
        Me.lbltxtK4_12_ひどい物忘れ.Location = New System.Drawing.Point(490, 715)
        Me.lbltxtK4_12_ひどい物忘れ.Name = "lbltxtK4_12_ひどい物忘れ"
        Me.lbltxtK4_12_ひどい物忘れ.Text = "K4_12_ひどい物忘れ"
        '
        'txtK4_12_ひどい物忘れ
        '
        Me.txtK4_12_ひどい物忘れ.Name = "txtK4_12_ひどい物忘れ"
        Me.txtK4_12_ひどい物忘れ.Location = New System.Drawing.Point(660, 712)
        Me.txtK4_12_ひどい物忘れ.Size = New System.Drawing.Size(290, 19)
        Me.txtK4_12_ひどい物忘れ.Tag = "K4_12_ひどい物忘れ,varchar"
        '
        'lbltxtK4_13_独り言独り笑い
        '
        Me.lbltxtK4_13_独り言独り笑い.AutoSize = True
        Me.lbltxtK4_13_独り言独り笑い.Location = New System.Drawing.Point(10, 741)
        Me.lbltxtK4_13_独り言独り笑い.Name = "lbltxtK4_13_独り言独り笑い"
        Me.lbltxtK4_13_独り言独り笑い.Text = "K4_13_独り言独り笑い"
        '
        'txtK4_13_独り言独り笑い
        '
        Me.txtK4_13_独り言独り笑い.Name = "txtK4_13_独り言独り笑い"
        Me.txtK4_13_独り言独り笑い.Location = New System.Drawing.Point(180, 738)
        Me.txtK4_13_独り言独り笑い.Size = New System.Drawing.Size(290, 19)
        Me.txtK4_13_独り言独り笑い.Tag = "K4_13_独り言独り笑い,varchar"
        '
        'lbltxtK4_14_自分勝手に行動する
        '
        Me.lbltxtK4_14_自分勝手に行動する.AutoSize = True
        Me.lbltxtK4_14_自分勝手に行動する.Location = New System.Drawing.Point(490, 741)
        Me.lbltxtK4_14_自分勝手に行動する.Name = "lbltxtK4_14_自分勝手に行動する"
        Me.lbltxtK4_14_自分勝手に行動する.Text = "K4_14_自分勝手に行動する"
        '
        'txtK4_14_自分勝手に行動する
        '
        Me.txtK4_14_自分勝手に行動する.Name = "txtK4_14_自分勝手に行動する"
        Me.txtK4_14_自分勝手に行動する.Location = New System.Drawing.Point(660, 738)
        Me.txtK4_14_自分勝手に行動する.Size = New System.Drawing.Size(290, 19)
        Me.txtK4_14_自分勝手に行動する.Tag = "K4_14_自分勝手に行動する,varchar"
        '
        'lbltxtK4_15_話がまとまらない
        '
        Me.lbltxtK4_15_話がまとまらない.AutoSize = True
        Me.lbltxtK4_15_話がまとまらない.Location = New System.Drawing.Point(10, 767)
        Me.lbltxtK4_15_話がまとまらない.Name = "lbltxtK4_15_話がまとまらない"
        Me.lbltxtK4_15_話がまとまらない.Text = "K4_15_話がまとまらない"
        '
        'txtK4_15_話がまとまらない
        '
        Me.txtK4_15_話がまとまらない.Name = "txtK4_15_話がまとまらない"
        Me.txtK4_15_話がまとまらない.Location = New System.Drawing.Point(180, 764)
        Me.txtK4_15_話がまとまらない.Size = New System.Drawing.Size(290, 19)
        Me.txtK4_15_話がまとまらない.Tag = "K4_15_話がまとまらない,varchar"
        '
        'f利用者情報_認定調査票
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 700)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Controls.Add(Me.My利用者パネル1)
        Me.Controls.Add(Me.lbl作成日)
        Me.Controls.Add(Me.cmb作成日)
        Me.Controls.Add(Me.btn新規)
        Me.Controls.Add(Me.btn保存)
        Me.Controls.Add(Me.btn削除)
        Me.Controls.Add(Me.btn印刷)
        Me.Controls.Add(Me.pnl項目)
        Me.pnl項目.Controls.Add(Me.lbldateP11_実施日時)
        Me.pnl項目.Controls.Add(Me.dateP11_実施日時)
        Me.pnl項目.Controls.Add(Me.chkK1_1_麻痺_1_ない)
        Me.pnl項目.Controls.Add(Me.chkK1_1_麻痺_2_左上肢)
        Me.pnl項目.Controls.Add(Me.chkK1_1_麻痺_3_右上肢)
        Me.pnl項目.Controls.Add(Me.chkK1_1_麻痺_4_左下肢)
        Me.pnl項目.Controls.Add(Me.chkK1_1_麻痺_5_右下肢)
        Me.pnl項目.Controls.Add(Me.chkK1_1_麻痺_6_その他)
        Me.pnl項目.Controls.Add(Me.chkK1_2_拘縮_1_ない)
        Me.pnl項目.Controls.Add(Me.chkK1_2_拘縮_2_肩関節)
        Me.pnl項目.Controls.Add(Me.chkK1_2_拘縮_3_股関節)
        Me.pnl項目.Controls.Add(Me.chkK1_2_拘縮_4_膝関節)
        Me.pnl項目.Controls.Add(Me.chkK1_2_拘縮_5_その他)
        Me.pnl項目.Controls.Add(Me.lbltxtK1_3_寝返り)
        Me.pnl項目.Controls.Add(Me.txtK1_3_寝返り)
        Me.pnl項目.Controls.Add(Me.lbltxtK1_4_起きあがり)
        Me.pnl項目.Controls.Add(Me.txtK1_4_起きあがり)
        Me.pnl項目.Controls.Add(Me.lbltxtK1_5_座位保持)
        Me.pnl項目.Controls.Add(Me.txtK1_5_座位保持)
        Me.pnl項目.Controls.Add(Me.lbltxtK1_6_両足での立位)
        Me.pnl項目.Controls.Add(Me.txtK1_6_両足での立位)
        Me.pnl項目.Controls.Add(Me.lbltxtK1_7_歩行)
        Me.pnl項目.Controls.Add(Me.txtK1_7_歩行)
        Me.pnl項目.Controls.Add(Me.lbltxtK1_8_立ち上がり)
        Me.pnl項目.Controls.Add(Me.txtK1_8_立ち上がり)
        Me.pnl項目.Controls.Add(Me.lbltxtK1_9_片足での立位)
        Me.pnl項目.Controls.Add(Me.txtK1_9_片足での立位)
        Me.pnl項目.Controls.Add(Me.lbltxtK1_10_洗身)
        Me.pnl項目.Controls.Add(Me.txtK1_10_洗身)
        Me.pnl項目.Controls.Add(Me.lbltxtK1_11_つめ切り)
        Me.pnl項目.Controls.Add(Me.txtK1_11_つめ切り)
        Me.pnl項目.Controls.Add(Me.lbltxtK1_12_視力)
        Me.pnl項目.Controls.Add(Me.txtK1_12_視力)
        Me.pnl項目.Controls.Add(Me.lbltxtK1_13_聴力)
        Me.pnl項目.Controls.Add(Me.txtK1_13_聴力)
        Me.pnl項目.Controls.Add(Me.lbltxtK2_1_移乗)
        Me.pnl項目.Controls.Add(Me.txtK2_1_移乗)
        Me.pnl項目.Controls.Add(Me.lbltxtK2_2_移動)
        Me.pnl項目.Controls.Add(Me.txtK2_2_移動)
        Me.pnl項目.Controls.Add(Me.lbltxtK2_3_えん下)
        Me.pnl項目.Controls.Add(Me.txtK2_3_えん下)
        Me.pnl項目.Controls.Add(Me.lbltxtK2_4_食事摂取)
        Me.pnl項目.Controls.Add(Me.txtK2_4_食事摂取)
        Me.pnl項目.Controls.Add(Me.lbltxtK2_5_排尿)
        Me.pnl項目.Controls.Add(Me.txtK2_5_排尿)
        Me.pnl項目.Controls.Add(Me.lbltxtK2_6_排便)
        Me.pnl項目.Controls.Add(Me.txtK2_6_排便)
        Me.pnl項目.Controls.Add(Me.lbltxtK2_7_口腔清潔)
        Me.pnl項目.Controls.Add(Me.txtK2_7_口腔清潔)
        Me.pnl項目.Controls.Add(Me.lbltxtK2_8_洗顔)
        Me.pnl項目.Controls.Add(Me.txtK2_8_洗顔)
        Me.pnl項目.Controls.Add(Me.lbltxtK2_9_整髪)
        Me.pnl項目.Controls.Add(Me.txtK2_9_整髪)
        Me.pnl項目.Controls.Add(Me.lbltxtK2_10_上衣の着脱)
        Me.pnl項目.Controls.Add(Me.txtK2_10_上衣の着脱)
        Me.pnl項目.Controls.Add(Me.lbltxtK2_11_ズボン等の着脱)
        Me.pnl項目.Controls.Add(Me.txtK2_11_ズボン等の着脱)
        Me.pnl項目.Controls.Add(Me.lbltxtK2_12_外出頻度)
        Me.pnl項目.Controls.Add(Me.txtK2_12_外出頻度)
        Me.pnl項目.Controls.Add(Me.lbltxtK3_1_意思の伝達)
        Me.pnl項目.Controls.Add(Me.txtK3_1_意思の伝達)
        Me.pnl項目.Controls.Add(Me.lbltxtK3_2_毎日の日課を理解)
        Me.pnl項目.Controls.Add(Me.txtK3_2_毎日の日課を理解)
        Me.pnl項目.Controls.Add(Me.lbltxtK3_3_生年月日をいう)
        Me.pnl項目.Controls.Add(Me.txtK3_3_生年月日をいう)
        Me.pnl項目.Controls.Add(Me.lbltxtK3_4_短期記憶)
        Me.pnl項目.Controls.Add(Me.txtK3_4_短期記憶)
        Me.pnl項目.Controls.Add(Me.lbltxtK3_5_自分の名前を言う)
        Me.pnl項目.Controls.Add(Me.txtK3_5_自分の名前を言う)
        Me.pnl項目.Controls.Add(Me.lbltxtK3_6_今の季節を理解)
        Me.pnl項目.Controls.Add(Me.txtK3_6_今の季節を理解)
        Me.pnl項目.Controls.Add(Me.lbltxtK3_7_場所の理解)
        Me.pnl項目.Controls.Add(Me.txtK3_7_場所の理解)
        Me.pnl項目.Controls.Add(Me.lbltxtK3_8_徘徊)
        Me.pnl項目.Controls.Add(Me.txtK3_8_徘徊)
        Me.pnl項目.Controls.Add(Me.lbltxtK3_9_外出して戻れない)
        Me.pnl項目.Controls.Add(Me.txtK3_9_外出して戻れない)
        Me.pnl項目.Controls.Add(Me.lbltxtK4_1_被害的)
        Me.pnl項目.Controls.Add(Me.txtK4_1_被害的)
        Me.pnl項目.Controls.Add(Me.lbltxtK4_2_作話)
        Me.pnl項目.Controls.Add(Me.txtK4_2_作話)
        Me.pnl項目.Controls.Add(Me.lbltxtK4_3_感情が不安定)
        Me.pnl項目.Controls.Add(Me.txtK4_3_感情が不安定)
        Me.pnl項目.Controls.Add(Me.lbltxtK4_4_昼夜逆転)
        Me.pnl項目.Controls.Add(Me.txtK4_4_昼夜逆転)
        Me.pnl項目.Controls.Add(Me.lbltxtK4_5_同じ話をする)
        Me.pnl項目.Controls.Add(Me.txtK4_5_同じ話をする)
        Me.pnl項目.Controls.Add(Me.lbltxtK4_6_大声を出す)
        Me.pnl項目.Controls.Add(Me.txtK4_6_大声を出す)
        Me.pnl項目.Controls.Add(Me.lbltxtK4_7_介護に抵抗)
        Me.pnl項目.Controls.Add(Me.txtK4_7_介護に抵抗)
        Me.pnl項目.Controls.Add(Me.lbltxtK4_8_落ち着きなし)
        Me.pnl項目.Controls.Add(Me.txtK4_8_落ち着きなし)
        Me.pnl項目.Controls.Add(Me.lbltxtK4_9_一人で出たがる)
        Me.pnl項目.Controls.Add(Me.txtK4_9_一人で出たがる)
        Me.pnl項目.Controls.Add(Me.lbltxtK4_10_収集癖)
        Me.pnl項目.Controls.Add(Me.txtK4_10_収集癖)
        Me.pnl項目.Controls.Add(Me.lbltxtK4_11_物や衣類を壊す)
        Me.pnl項目.Controls.Add(Me.txtK4_11_物や衣類を壊す)
        Me.pnl項目.Controls.Add(Me.lbltxtK4_12_ひどい物忘れ)
        Me.pnl項目.Controls.Add(Me.txtK4_12_ひどい物忘れ)
        Me.pnl項目.Controls.Add(Me.lbltxtK4_13_独り言独り笑い)
        Me.pnl項目.Controls.Add(Me.txtK4_13_独り言独り笑い)
        Me.pnl項目.Controls.Add(Me.lbltxtK4_14_自分勝手に行動する)
        Me.pnl項目.Controls.Add(Me.txtK4_14_自分勝手に行動する)
        Me.pnl項目.Controls.Add(Me.lbltxtK4_15_話がまとまらない)
        Me.pnl項目.Controls.Add(Me.txtK4_15_話がまとまらない)
        Me.Name = "f利用者情報_認定調査票"
        Me.Text = "認定調査票"
        Me.pnl項目.ResumeLayout(False)
        Me.pnl項目.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents My利用者パネル1 As FirstCareV5.My利用者パネル
    Friend WithEvents lbl作成日 As System.Windows.Forms.Label
    Friend WithEvents cmb作成日 As System.Windows.Forms.ComboBox
    Friend WithEvents btn新規 As System.Windows.Forms.Button
    Friend WithEvents btn保存 As System.Windows.Forms.Button
    Friend WithEvents btn削除 As System.Windows.Forms.Button
    Friend WithEvents btn印刷 As System.Windows.Forms.Button
    Friend WithEvents pnl項目 As System.Windows.Forms.Panel
    Friend WithEvents dateP11_実施日時 As FirstCareV5.MyDate
    Friend WithEvents lbldateP11_実施日時 As System.Windows.Forms.Label
    Friend WithEvents chkK1_1_麻痺_1_ない As System.Windows.Forms.CheckBox
    Friend WithEvents chkK1_1_麻痺_2_左上肢 As System.Windows.Forms.CheckBox
    Friend WithEvents chkK1_1_麻痺_3_右上肢 As System.Windows.Forms.CheckBox
    Friend WithEvents chkK1_1_麻痺_4_左下肢 As System.Windows.Forms.CheckBox
    Friend WithEvents chkK1_1_麻痺_5_右下肢 As System.Windows.Forms.CheckBox
    Friend WithEvents chkK1_1_麻痺_6_その他 As System.Windows.Forms.CheckBox
    Friend WithEvents chkK1_2_拘縮_1_ない As System.Windows.Forms.CheckBox
    Friend WithEvents chkK1_2_拘縮_2_肩関節 As System.Windows.Forms.CheckBox
    Friend WithEvents chkK1_2_拘縮_3_股関節 As System.Windows.Forms.CheckBox
    Friend WithEvents chkK1_2_拘縮_4_膝関節 As System.Windows.Forms.CheckBox
    Friend WithEvents chkK1_2_拘縮_5_その他 As System.Windows.Forms.CheckBox
    Friend WithEvents txtK1_3_寝返り As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK1_3_寝返り As System.Windows.Forms.Label
    Friend WithEvents txtK1_4_起きあがり As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK1_4_起きあがり As System.Windows.Forms.Label
    Friend WithEvents txtK1_5_座位保持 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK1_5_座位保持 As System.Windows.Forms.Label
    Friend WithEvents txtK1_6_両足での立位 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK1_6_両足での立位 As System.Windows.Forms.Label
    Friend WithEvents txtK1_7_歩行 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK1_7_歩行 As System.Windows.Forms.Label
    Friend WithEvents txtK1_8_立ち上がり As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK1_8_立ち上がり As System.Windows.Forms.Label
    Friend WithEvents txtK1_9_片足での立位 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK1_9_片足での立位 As System.Windows.Forms.Label
    Friend WithEvents txtK1_10_洗身 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK1_10_洗身 As System.Windows.Forms.Label
    Friend WithEvents txtK1_11_つめ切り As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK1_11_つめ切り As System.Windows.Forms.Label
    Friend WithEvents txtK1_12_視力 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK1_12_視力 As System.Windows.Forms.Label
    Friend WithEvents txtK1_13_聴力 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK1_13_聴力 As System.Windows.Forms.Label
    Friend WithEvents txtK2_1_移乗 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK2_1_移乗 As System.Windows.Forms.Label
    Friend WithEvents txtK2_2_移動 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK2_2_移動 As System.Windows.Forms.Label
    Friend WithEvents txtK2_3_えん下 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK2_3_えん下 As System.Windows.Forms.Label
    Friend WithEvents txtK2_4_食事摂取 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK2_4_食事摂取 As System.Windows.Forms.Label
    Friend WithEvents txtK2_5_排尿 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK2_5_排尿 As System.Windows.Forms.Label
    Friend WithEvents txtK2_6_排便 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK2_6_排便 As System.Windows.Forms.Label
    Friend WithEvents txtK2_7_口腔清潔 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK2_7_口腔清潔 As System.Windows.Forms.Label
    Friend WithEvents txtK2_8_洗顔 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK2_8_洗顔 As System.Windows.Forms.Label
    Friend WithEvents txtK2_9_整髪 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK2_9_整髪 As System.Windows.Forms.Label
    Friend WithEvents txtK2_10_上衣の着脱 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK2_10_上衣の着脱 As System.Windows.Forms.Label
    Friend WithEvents txtK2_11_ズボン等の着脱 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK2_11_ズボン等の着脱 As System.Windows.Forms.Label
    Friend WithEvents txtK2_12_外出頻度 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK2_12_外出頻度 As System.Windows.Forms.Label
    Friend WithEvents txtK3_1_意思の伝達 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK3_1_意思の伝達 As System.Windows.Forms.Label
    Friend WithEvents txtK3_2_毎日の日課を理解 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK3_2_毎日の日課を理解 As System.Windows.Forms.Label
    Friend WithEvents txtK3_3_生年月日をいう As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK3_3_生年月日をいう As System.Windows.Forms.Label
    Friend WithEvents txtK3_4_短期記憶 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK3_4_短期記憶 As System.Windows.Forms.Label
    Friend WithEvents txtK3_5_自分の名前を言う As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK3_5_自分の名前を言う As System.Windows.Forms.Label
    Friend WithEvents txtK3_6_今の季節を理解 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK3_6_今の季節を理解 As System.Windows.Forms.Label
    Friend WithEvents txtK3_7_場所の理解 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK3_7_場所の理解 As System.Windows.Forms.Label
    Friend WithEvents txtK3_8_徘徊 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK3_8_徘徊 As System.Windows.Forms.Label
    Friend WithEvents txtK3_9_外出して戻れない As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK3_9_外出して戻れない As System.Windows.Forms.Label
    Friend WithEvents txtK4_1_被害的 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK4_1_被害的 As System.Windows.Forms.Label
    Friend WithEvents txtK4_2_作話 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK4_2_作話 As System.Windows.Forms.Label
    Friend WithEvents txtK4_3_感情が不安定 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK4_3_感情が不安定 As System.Windows.Forms.Label
    Friend WithEvents txtK4_4_昼夜逆転 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK4_4_昼夜逆転 As System.Windows.Forms.Label
    Friend WithEvents txtK4_5_同じ話をする As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK4_5_同じ話をする As System.Windows.Forms.Label
    Friend WithEvents txtK4_6_大声を出す As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK4_6_大声を出す As System.Windows.Forms.Label
    Friend WithEvents txtK4_7_介護に抵抗 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK4_7_介護に抵抗 As System.Windows.Forms.Label
    Friend WithEvents txtK4_8_落ち着きなし As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK4_8_落ち着きなし As System.Windows.Forms.Label
    Friend WithEvents txtK4_9_一人で出たがる As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK4_9_一人で出たがる As System.Windows.Forms.Label
    Friend WithEvents txtK4_10_収集癖 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK4_10_収集癖 As System.Windows.Forms.Label
    Friend WithEvents txtK4_11_物や衣類を壊す As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK4_11_物や衣類を壊す As System.Windows.Forms.Label
    Friend WithEvents txtK4_12_ひどい物忘れ As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK4_12_ひどい物忘れ As System.Windows.Forms.Label
    Friend WithEvents txtK4_13_独り言独り笑い As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK4_13_独り言独り笑い As System.Windows.Forms.Label
    Friend WithEvents txtK4_14_自分勝手に行動する As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK4_14_自分勝手に行動する As System.Windows.Forms.Label
    Friend WithEvents txtK4_15_話がまとまらない As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK4_15_話がまとまらない As System.Windows.Forms.Label
End Class
