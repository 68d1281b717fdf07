<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class f請求_医療保険請求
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
        Me.MySelectYomi1 = New FirstCareV5.MySelectYomi()
        Me.base1 = New System.Windows.Forms.Panel()
        Me.base対象者リスト = New System.Windows.Forms.PictureBox()
        Me.base対象者リスト_行 = New System.Windows.Forms.Panel()
        Me.btn_csv読込保守 = New System.Windows.Forms.Button()
        Me.btn削除 = New System.Windows.Forms.Button()
        Me.btn医療_自社情報を取得 = New System.Windows.Forms.Button()
        Me.btn請求対象として登録 = New System.Windows.Forms.Button()
        Me.btn請求計算 = New System.Windows.Forms.Button()
        Me.chk国保 = New System.Windows.Forms.CheckBox()
        Me.chk実日数 = New System.Windows.Forms.CheckBox()
        Me.chk後期高齢者 = New System.Windows.Forms.CheckBox()
        Me.chk社保 = New System.Windows.Forms.CheckBox()
        Me.chk給付率 = New System.Windows.Forms.CheckBox()
        Me.chk給付率_自県分は省略 = New System.Windows.Forms.CheckBox()
        Me.chk訪問日 = New System.Windows.Forms.CheckBox()
        Me.chk訪問開始日_同保険種別での区別 = New System.Windows.Forms.CheckBox()
        Me.chk訪問開始日_変更後の訪問初日を記載 = New System.Windows.Forms.CheckBox()
        Me.chk負担金額_公費 = New System.Windows.Forms.CheckBox()
        Me.chk負担金額_公費_0円でも記載 = New System.Windows.Forms.CheckBox()
        Me.cmb請求対象年月 = New System.Windows.Forms.ComboBox()
        Me.hist市区町村 = New FirstCareV5.MyHistoryCombo()
        Me.hist都道府県 = New FirstCareV5.MyHistoryCombo()
        Me.lbl国保件数 = New System.Windows.Forms.Label()
        Me.lbl後期高齢者件数 = New System.Windows.Forms.Label()
        Me.lbl社保件数 = New System.Windows.Forms.Label()
        Me.lbl表示利用者数 = New System.Windows.Forms.Label()
        Me.lbl選択数 = New System.Windows.Forms.Label()
        Me.lst請求JOB = New FirstCareV5.MySelectList()
        Me.pnl_請求計算対象 = New System.Windows.Forms.Panel()
        Me.scrl対象者リスト = New System.Windows.Forms.VScrollBar()
        Me.tel医療印刷用_TEL = New FirstCareV5.MyTel()
        Me.txt医療印刷用_ステーション名称 = New System.Windows.Forms.TextBox()
        Me.txt医療印刷用_ステーション所在地１ = New System.Windows.Forms.TextBox()
        Me.txt医療印刷用_ステーション所在地２ = New System.Windows.Forms.TextBox()
        Me.txt医療印刷用_事業者氏名 = New System.Windows.Forms.TextBox()
        Me.txt医療印刷用_法人名 = New System.Windows.Forms.TextBox()
        Me.zip自社 = New FirstCareV5.MyYubin()
        Me.lbl保険種類01 = New System.Windows.Forms.Label()
        Me.lbl保険者番号01 = New System.Windows.Forms.Label()
        Me.lbl公費負担額編集有無01 = New System.Windows.Forms.Label()
        Me.lbl氏名01 = New System.Windows.Forms.Label()
        Me.lbl記号番号01 = New System.Windows.Forms.Label()
        Me.radio一括 = New System.Windows.Forms.RadioButton()
        Me.radio個別 = New System.Windows.Forms.RadioButton()
        Me.base対象者リスト_行.SuspendLayout()
        Me.pnl_請求計算対象.SuspendLayout()
        CType(Me.base対象者リスト, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MySelectYomi1
        '
        Me.MySelectYomi1.Location = New System.Drawing.Point(8, 8)
        Me.MySelectYomi1.Name = "MySelectYomi1"
        Me.MySelectYomi1.Size = New System.Drawing.Size(400, 40)
        '
        'base1
        '
        Me.base1.Location = New System.Drawing.Point(416, 8)
        Me.base1.Name = "base1"
        Me.base1.Size = New System.Drawing.Size(60, 20)
        '
        'base対象者リスト
        '
        Me.base対象者リスト.Location = New System.Drawing.Point(0, 0)
        Me.base対象者リスト.Name = "base対象者リスト"
        Me.base対象者リスト.Size = New System.Drawing.Size(482, 60)
        '
        'base対象者リスト_行
        '
        Me.base対象者リスト_行.Controls.Add(Me.lbl保険種類01)
        Me.base対象者リスト_行.Controls.Add(Me.lbl保険者番号01)
        Me.base対象者リスト_行.Controls.Add(Me.lbl公費負担額編集有無01)
        Me.base対象者リスト_行.Controls.Add(Me.lbl氏名01)
        Me.base対象者リスト_行.Controls.Add(Me.lbl記号番号01)
        Me.base対象者リスト_行.Controls.Add(Me.base対象者リスト)
        Me.base対象者リスト_行.Location = New System.Drawing.Point(8, 74)
        Me.base対象者リスト_行.Name = "base対象者リスト_行"
        Me.base対象者リスト_行.Size = New System.Drawing.Size(482, 74)
        '
        'btn_csv読込保守
        '
        Me.btn_csv読込保守.Location = New System.Drawing.Point(498, 74)
        Me.btn_csv読込保守.Name = "btn_csv読込保守"
        Me.btn_csv読込保守.Size = New System.Drawing.Size(150, 28)
        Me.btn_csv読込保守.Text = "csv読込保守"
        '
        'btn削除
        '
        Me.btn削除.Location = New System.Drawing.Point(656, 74)
        Me.btn削除.Name = "btn削除"
        Me.btn削除.Size = New System.Drawing.Size(150, 28)
        Me.btn削除.Text = "削除"
        '
        'btn医療_自社情報を取得
        '
        Me.btn医療_自社情報を取得.Location = New System.Drawing.Point(814, 74)
        Me.btn医療_自社情報を取得.Name = "btn医療_自社情報を取得"
        Me.btn医療_自社情報を取得.Size = New System.Drawing.Size(150, 28)
        Me.btn医療_自社情報を取得.Text = "医療_自社情報を取得"
        '
        'btn請求対象として登録
        '
        Me.btn請求対象として登録.Location = New System.Drawing.Point(8, 154)
        Me.btn請求対象として登録.Name = "btn請求対象として登録"
        Me.btn請求対象として登録.Size = New System.Drawing.Size(150, 28)
        Me.btn請求対象として登録.Text = "請求対象として登録"
        '
        'btn請求計算
        '
        Me.btn請求計算.Location = New System.Drawing.Point(166, 154)
        Me.btn請求計算.Name = "btn請求計算"
        Me.btn請求計算.Size = New System.Drawing.Size(150, 28)
        Me.btn請求計算.Text = "請求計算"
        '
        'chk国保
        '
        Me.chk国保.Location = New System.Drawing.Point(324, 154)
        Me.chk国保.Name = "chk国保"
        Me.chk国保.Size = New System.Drawing.Size(200, 22)
        Me.chk国保.Text = "国保"
        '
        'chk実日数
        '
        Me.chk実日数.Location = New System.Drawing.Point(532, 154)
        Me.chk実日数.Name = "chk実日数"
        Me.chk実日数.Size = New System.Drawing.Size(200, 22)
        Me.chk実日数.Text = "実日数"
        '
        'chk後期高齢者
        '
        Me.chk後期高齢者.Location = New System.Drawing.Point(740, 154)
        Me.chk後期高齢者.Name = "chk後期高齢者"
        Me.chk後期高齢者.Size = New System.Drawing.Size(200, 22)
        Me.chk後期高齢者.Text = "後期高齢者"
        '
        'chk社保
        '
        Me.chk社保.Location = New System.Drawing.Point(8, 188)
        Me.chk社保.Name = "chk社保"
        Me.chk社保.Size = New System.Drawing.Size(200, 22)
        Me.chk社保.Text = "社保"
        '
        'chk給付率
        '
        Me.chk給付率.Location = New System.Drawing.Point(216, 188)
        Me.chk給付率.Name = "chk給付率"
        Me.chk給付率.Size = New System.Drawing.Size(200, 22)
        Me.chk給付率.Text = "給付率"
        '
        'chk給付率_自県分は省略
        '
        Me.chk給付率_自県分は省略.Location = New System.Drawing.Point(424, 188)
        Me.chk給付率_自県分は省略.Name = "chk給付率_自県分は省略"
        Me.chk給付率_自県分は省略.Size = New System.Drawing.Size(200, 22)
        Me.chk給付率_自県分は省略.Text = "給付率_自県分は省略"
        '
        'chk訪問日
        '
        Me.chk訪問日.Location = New System.Drawing.Point(632, 188)
        Me.chk訪問日.Name = "chk訪問日"
        Me.chk訪問日.Size = New System.Drawing.Size(200, 22)
        Me.chk訪問日.Text = "訪問日"
        '
        'chk訪問開始日_同保険種別での区別
        '
        Me.chk訪問開始日_同保険種別での区別.Location = New System.Drawing.Point(8, 216)
        Me.chk訪問開始日_同保険種別での区別.Name = "chk訪問開始日_同保険種別での区別"
        Me.chk訪問開始日_同保険種別での区別.Size = New System.Drawing.Size(200, 22)
        Me.chk訪問開始日_同保険種別での区別.Text = "訪問開始日_同保険種別での区別"
        '
        'chk訪問開始日_変更後の訪問初日を記載
        '
        Me.chk訪問開始日_変更後の訪問初日を記載.Location = New System.Drawing.Point(216, 216)
        Me.chk訪問開始日_変更後の訪問初日を記載.Name = "chk訪問開始日_変更後の訪問初日を記載"
        Me.chk訪問開始日_変更後の訪問初日を記載.Size = New System.Drawing.Size(200, 22)
        Me.chk訪問開始日_変更後の訪問初日を記載.Text = "訪問開始日_変更後の訪問初日を記載"
        '
        'chk負担金額_公費
        '
        Me.chk負担金額_公費.Location = New System.Drawing.Point(424, 216)
        Me.chk負担金額_公費.Name = "chk負担金額_公費"
        Me.chk負担金額_公費.Size = New System.Drawing.Size(200, 22)
        Me.chk負担金額_公費.Text = "負担金額_公費"
        '
        'chk負担金額_公費_0円でも記載
        '
        Me.chk負担金額_公費_0円でも記載.Location = New System.Drawing.Point(632, 216)
        Me.chk負担金額_公費_0円でも記載.Name = "chk負担金額_公費_0円でも記載"
        Me.chk負担金額_公費_0円でも記載.Size = New System.Drawing.Size(200, 22)
        Me.chk負担金額_公費_0円でも記載.Text = "負担金額_公費_0円でも記載"
        '
        'cmb請求対象年月
        '
        Me.cmb請求対象年月.Location = New System.Drawing.Point(8, 244)
        Me.cmb請求対象年月.Name = "cmb請求対象年月"
        Me.cmb請求対象年月.Size = New System.Drawing.Size(200, 22)
        '
        'hist市区町村
        '
        Me.hist市区町村.Location = New System.Drawing.Point(216, 244)
        Me.hist市区町村.Name = "hist市区町村"
        Me.hist市区町村.Size = New System.Drawing.Size(150, 22)
        '
        'hist都道府県
        '
        Me.hist都道府県.Location = New System.Drawing.Point(374, 244)
        Me.hist都道府県.Name = "hist都道府県"
        Me.hist都道府県.Size = New System.Drawing.Size(150, 22)
        '
        'lbl国保件数
        '
        Me.lbl国保件数.Location = New System.Drawing.Point(532, 244)
        Me.lbl国保件数.Name = "lbl国保件数"
        Me.lbl国保件数.Size = New System.Drawing.Size(150, 20)
        Me.lbl国保件数.Text = "国保件数"
        '
        'lbl後期高齢者件数
        '
        Me.lbl後期高齢者件数.Location = New System.Drawing.Point(690, 244)
        Me.lbl後期高齢者件数.Name = "lbl後期高齢者件数"
        Me.lbl後期高齢者件数.Size = New System.Drawing.Size(150, 20)
        Me.lbl後期高齢者件数.Text = "後期高齢者件数"
        '
        'lbl社保件数
        '
        Me.lbl社保件数.Location = New System.Drawing.Point(848, 244)
        Me.lbl社保件数.Name = "lbl社保件数"
        Me.lbl社保件数.Size = New System.Drawing.Size(150, 20)
        Me.lbl社保件数.Text = "社保件数"
        '
        'lbl表示利用者数
        '
        Me.lbl表示利用者数.Location = New System.Drawing.Point(8, 272)
        Me.lbl表示利用者数.Name = "lbl表示利用者数"
        Me.lbl表示利用者数.Size = New System.Drawing.Size(150, 20)
        Me.lbl表示利用者数.Text = "表示利用者数"
        '
        'lbl選択数
        '
        Me.lbl選択数.Location = New System.Drawing.Point(166, 272)
        Me.lbl選択数.Name = "lbl選択数"
        Me.lbl選択数.Size = New System.Drawing.Size(150, 20)
        Me.lbl選択数.Text = "選択数"
        '
        'lst請求JOB
        '
        Me.lst請求JOB.Location = New System.Drawing.Point(324, 272)
        Me.lst請求JOB.Name = "lst請求JOB"
        Me.lst請求JOB.Size = New System.Drawing.Size(300, 150)
        '
        'pnl_請求計算対象
        '
        Me.pnl_請求計算対象.Controls.Add(Me.radio一括)
        Me.pnl_請求計算対象.Controls.Add(Me.radio個別)
        Me.pnl_請求計算対象.Location = New System.Drawing.Point(8, 428)
        Me.pnl_請求計算対象.Name = "pnl_請求計算対象"
        Me.pnl_請求計算対象.Size = New System.Drawing.Size(424, 50)
        '
        'scrl対象者リスト
        '
        Me.scrl対象者リスト.Location = New System.Drawing.Point(440, 428)
        Me.scrl対象者リスト.Name = "scrl対象者リスト"
        Me.scrl対象者リスト.Size = New System.Drawing.Size(150, 22)
        '
        'tel医療印刷用_TEL
        '
        Me.tel医療印刷用_TEL.Location = New System.Drawing.Point(598, 428)
        Me.tel医療印刷用_TEL.Name = "tel医療印刷用_TEL"
        Me.tel医療印刷用_TEL.Size = New System.Drawing.Size(150, 22)
        '
        'txt医療印刷用_ステーション名称
        '
        Me.txt医療印刷用_ステーション名称.Location = New System.Drawing.Point(756, 428)
        Me.txt医療印刷用_ステーション名称.Name = "txt医療印刷用_ステーション名称"
        Me.txt医療印刷用_ステーション名称.Size = New System.Drawing.Size(200, 22)
        '
        'txt医療印刷用_ステーション所在地１
        '
        Me.txt医療印刷用_ステーション所在地１.Location = New System.Drawing.Point(8, 484)
        Me.txt医療印刷用_ステーション所在地１.Name = "txt医療印刷用_ステーション所在地１"
        Me.txt医療印刷用_ステーション所在地１.Size = New System.Drawing.Size(200, 22)
        '
        'txt医療印刷用_ステーション所在地２
        '
        Me.txt医療印刷用_ステーション所在地２.Location = New System.Drawing.Point(216, 484)
        Me.txt医療印刷用_ステーション所在地２.Name = "txt医療印刷用_ステーション所在地２"
        Me.txt医療印刷用_ステーション所在地２.Size = New System.Drawing.Size(200, 22)
        '
        'txt医療印刷用_事業者氏名
        '
        Me.txt医療印刷用_事業者氏名.Location = New System.Drawing.Point(424, 484)
        Me.txt医療印刷用_事業者氏名.Name = "txt医療印刷用_事業者氏名"
        Me.txt医療印刷用_事業者氏名.Size = New System.Drawing.Size(200, 22)
        '
        'txt医療印刷用_法人名
        '
        Me.txt医療印刷用_法人名.Location = New System.Drawing.Point(632, 484)
        Me.txt医療印刷用_法人名.Name = "txt医療印刷用_法人名"
        Me.txt医療印刷用_法人名.Size = New System.Drawing.Size(200, 22)
        '
        'zip自社
        '
        Me.zip自社.Location = New System.Drawing.Point(840, 484)
        Me.zip自社.Name = "zip自社"
        Me.zip自社.Size = New System.Drawing.Size(150, 22)
        '
        'lbl保険種類01
        '
        Me.lbl保険種類01.Location = New System.Drawing.Point(8, 20)
        Me.lbl保険種類01.Name = "lbl保険種類01"
        Me.lbl保険種類01.Size = New System.Drawing.Size(150, 20)
        Me.lbl保険種類01.Text = "保険種類01"
        '
        'lbl保険者番号01
        '
        Me.lbl保険者番号01.Location = New System.Drawing.Point(166, 20)
        Me.lbl保険者番号01.Name = "lbl保険者番号01"
        Me.lbl保険者番号01.Size = New System.Drawing.Size(150, 20)
        Me.lbl保険者番号01.Text = "保険者番号01"
        '
        'lbl公費負担額編集有無01
        '
        Me.lbl公費負担額編集有無01.Location = New System.Drawing.Point(324, 20)
        Me.lbl公費負担額編集有無01.Name = "lbl公費負担額編集有無01"
        Me.lbl公費負担額編集有無01.Size = New System.Drawing.Size(150, 20)
        Me.lbl公費負担額編集有無01.Text = "公費負担額編集有無01"
        '
        'lbl氏名01
        '
        Me.lbl氏名01.Location = New System.Drawing.Point(8, 46)
        Me.lbl氏名01.Name = "lbl氏名01"
        Me.lbl氏名01.Size = New System.Drawing.Size(150, 20)
        Me.lbl氏名01.Text = "氏名01"
        '
        'lbl記号番号01
        '
        Me.lbl記号番号01.Location = New System.Drawing.Point(166, 46)
        Me.lbl記号番号01.Name = "lbl記号番号01"
        Me.lbl記号番号01.Size = New System.Drawing.Size(150, 20)
        Me.lbl記号番号01.Text = "記号番号01"
        '
        'radio一括
        '
        Me.radio一括.Location = New System.Drawing.Point(8, 20)
        Me.radio一括.Name = "radio一括"
        Me.radio一括.Size = New System.Drawing.Size(200, 22)
        Me.radio一括.Text = "一括"
        '
        'radio個別
        '
        Me.radio個別.Location = New System.Drawing.Point(216, 20)
        Me.radio個別.Name = "radio個別"
        Me.radio個別.Size = New System.Drawing.Size(200, 22)
        Me.radio個別.Text = "個別"
        '
        'f請求_医療保険請求
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1020, 667)
        Me.Controls.Add(Me.MySelectYomi1)
        Me.Controls.Add(Me.base1)
        Me.Controls.Add(Me.base対象者リスト_行)
        Me.Controls.Add(Me.btn_csv読込保守)
        Me.Controls.Add(Me.btn削除)
        Me.Controls.Add(Me.btn医療_自社情報を取得)
        Me.Controls.Add(Me.btn請求対象として登録)
        Me.Controls.Add(Me.btn請求計算)
        Me.Controls.Add(Me.chk国保)
        Me.Controls.Add(Me.chk実日数)
        Me.Controls.Add(Me.chk後期高齢者)
        Me.Controls.Add(Me.chk社保)
        Me.Controls.Add(Me.chk給付率)
        Me.Controls.Add(Me.chk給付率_自県分は省略)
        Me.Controls.Add(Me.chk訪問日)
        Me.Controls.Add(Me.chk訪問開始日_同保険種別での区別)
        Me.Controls.Add(Me.chk訪問開始日_変更後の訪問初日を記載)
        Me.Controls.Add(Me.chk負担金額_公費)
        Me.Controls.Add(Me.chk負担金額_公費_0円でも記載)
        Me.Controls.Add(Me.cmb請求対象年月)
        Me.Controls.Add(Me.hist市区町村)
        Me.Controls.Add(Me.hist都道府県)
        Me.Controls.Add(Me.lbl国保件数)
        Me.Controls.Add(Me.lbl後期高齢者件数)
        Me.Controls.Add(Me.lbl社保件数)
        Me.Controls.Add(Me.lbl表示利用者数)
        Me.Controls.Add(Me.lbl選択数)
        Me.Controls.Add(Me.lst請求JOB)
        Me.Controls.Add(Me.pnl_請求計算対象)
        Me.Controls.Add(Me.scrl対象者リスト)
        Me.Controls.Add(Me.tel医療印刷用_TEL)
        Me.Controls.Add(Me.txt医療印刷用_ステーション名称)
        Me.Controls.Add(Me.txt医療印刷用_ステーション所在地１)
        Me.Controls.Add(Me.txt医療印刷用_ステーション所在地２)
        Me.Controls.Add(Me.txt医療印刷用_事業者氏名)
        Me.Controls.Add(Me.txt医療印刷用_法人名)
        Me.Controls.Add(Me.zip自社)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "f請求_医療保険請求"
        Me.ShowInTaskbar = False
        Me.Text = "f請求_医療保険請求"
        CType(Me.base対象者リスト, System.ComponentModel.ISupportInitialize).EndInit()
        Me.base対象者リスト_行.ResumeLayout(False)
        Me.pnl_請求計算対象.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents MySelectYomi1 As FirstCareV5.MySelectYomi
    Friend WithEvents base1 As System.Windows.Forms.Panel
    Friend WithEvents base対象者リスト As System.Windows.Forms.PictureBox
    Friend WithEvents base対象者リスト_行 As System.Windows.Forms.Panel
    Friend WithEvents btn_csv読込保守 As System.Windows.Forms.Button
    Friend WithEvents btn削除 As System.Windows.Forms.Button
    Friend WithEvents btn医療_自社情報を取得 As System.Windows.Forms.Button
    Friend WithEvents btn請求対象として登録 As System.Windows.Forms.Button
    Friend WithEvents btn請求計算 As System.Windows.Forms.Button
    Friend WithEvents chk国保 As System.Windows.Forms.CheckBox
    Friend WithEvents chk実日数 As System.Windows.Forms.CheckBox
    Friend WithEvents chk後期高齢者 As System.Windows.Forms.CheckBox
    Friend WithEvents chk社保 As System.Windows.Forms.CheckBox
    Friend WithEvents chk給付率 As System.Windows.Forms.CheckBox
    Friend WithEvents chk給付率_自県分は省略 As System.Windows.Forms.CheckBox
    Friend WithEvents chk訪問日 As System.Windows.Forms.CheckBox
    Friend WithEvents chk訪問開始日_同保険種別での区別 As System.Windows.Forms.CheckBox
    Friend WithEvents chk訪問開始日_変更後の訪問初日を記載 As System.Windows.Forms.CheckBox
    Friend WithEvents chk負担金額_公費 As System.Windows.Forms.CheckBox
    Friend WithEvents chk負担金額_公費_0円でも記載 As System.Windows.Forms.CheckBox
    Friend WithEvents cmb請求対象年月 As System.Windows.Forms.ComboBox
    Friend WithEvents hist市区町村 As FirstCareV5.MyHistoryCombo
    Friend WithEvents hist都道府県 As FirstCareV5.MyHistoryCombo
    Friend WithEvents lbl国保件数 As System.Windows.Forms.Label
    Friend WithEvents lbl後期高齢者件数 As System.Windows.Forms.Label
    Friend WithEvents lbl社保件数 As System.Windows.Forms.Label
    Friend WithEvents lbl表示利用者数 As System.Windows.Forms.Label
    Friend WithEvents lbl選択数 As System.Windows.Forms.Label
    Friend WithEvents lst請求JOB As FirstCareV5.MySelectList
    Friend WithEvents pnl_請求計算対象 As System.Windows.Forms.Panel
    Friend WithEvents scrl対象者リスト As System.Windows.Forms.VScrollBar
    Friend WithEvents tel医療印刷用_TEL As FirstCareV5.MyTel
    Friend WithEvents txt医療印刷用_ステーション名称 As System.Windows.Forms.TextBox
    Friend WithEvents txt医療印刷用_ステーション所在地１ As System.Windows.Forms.TextBox
    Friend WithEvents txt医療印刷用_ステーション所在地２ As System.Windows.Forms.TextBox
    Friend WithEvents txt医療印刷用_事業者氏名 As System.Windows.Forms.TextBox
    Friend WithEvents txt医療印刷用_法人名 As System.Windows.Forms.TextBox
    Friend WithEvents zip自社 As FirstCareV5.MyYubin
    Friend WithEvents lbl保険種類01 As System.Windows.Forms.Label
    Friend WithEvents lbl保険者番号01 As System.Windows.Forms.Label
    Friend WithEvents lbl公費負担額編集有無01 As System.Windows.Forms.Label
    Friend WithEvents lbl氏名01 As System.Windows.Forms.Label
    Friend WithEvents lbl記号番号01 As System.Windows.Forms.Label
    Friend WithEvents radio一括 As System.Windows.Forms.RadioButton
    Friend WithEvents radio個別 As System.Windows.Forms.RadioButton
End Class
