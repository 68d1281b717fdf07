Partial Class f登録_初期情報画面
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label956 = New System.Windows.Forms.Label()
        Me.Label957 = New System.Windows.Forms.Label()
        Me.Label958 = New System.Windows.Forms.Label()
        Me.GroupBox125 = New System.Windows.Forms.GroupBox()
        Me.ComboBox757 = New System.Windows.Forms.ComboBox()
        Me.Label959 = New System.Windows.Forms.Label()
        Me.ComboBox758 = New System.Windows.Forms.ComboBox()
        Me.ComboBox759 = New System.Windows.Forms.ComboBox()
        Me.ComboBox760 = New System.Windows.Forms.ComboBox()
        Me.Label960 = New System.Windows.Forms.Label()
        Me.Label961 = New System.Windows.Forms.Label()
        Me.Label962 = New System.Windows.Forms.Label()
        Me.Label963 = New System.Windows.Forms.Label()
        Me.Label964 = New System.Windows.Forms.Label()
        Me.Label965 = New System.Windows.Forms.Label()
        Me.Label966 = New System.Windows.Forms.Label()
        Me.ComboBox761 = New System.Windows.Forms.ComboBox()
        Me.ComboBox762 = New System.Windows.Forms.ComboBox()
        Me.ComboBox763 = New System.Windows.Forms.ComboBox()
        Me.ComboBox764 = New System.Windows.Forms.ComboBox()
        Me.ComboBox765 = New System.Windows.Forms.ComboBox()
        Me.ComboBox766 = New System.Windows.Forms.ComboBox()
        Me.ComboBox767 = New System.Windows.Forms.ComboBox()
        Me.ComboBox768 = New System.Windows.Forms.ComboBox()
        Me.Label967 = New System.Windows.Forms.Label()
        Me.Label968 = New System.Windows.Forms.Label()
        Me.Label969 = New System.Windows.Forms.Label()
        Me.Label970 = New System.Windows.Forms.Label()
        Me.GroupBox126 = New System.Windows.Forms.GroupBox()
        Me.ComboBox769 = New System.Windows.Forms.ComboBox()
        Me.Label971 = New System.Windows.Forms.Label()
        Me.ComboBox770 = New System.Windows.Forms.ComboBox()
        Me.ComboBox771 = New System.Windows.Forms.ComboBox()
        Me.ComboBox772 = New System.Windows.Forms.ComboBox()
        Me.Label972 = New System.Windows.Forms.Label()
        Me.Label973 = New System.Windows.Forms.Label()
        Me.Label974 = New System.Windows.Forms.Label()
        Me.Label975 = New System.Windows.Forms.Label()
        Me.Label976 = New System.Windows.Forms.Label()
        Me.Label977 = New System.Windows.Forms.Label()
        Me.Label978 = New System.Windows.Forms.Label()
        Me.ComboBox773 = New System.Windows.Forms.ComboBox()
        Me.ComboBox774 = New System.Windows.Forms.ComboBox()
        Me.ComboBox775 = New System.Windows.Forms.ComboBox()
        Me.ComboBox776 = New System.Windows.Forms.ComboBox()
        Me.ComboBox777 = New System.Windows.Forms.ComboBox()
        Me.ComboBox778 = New System.Windows.Forms.ComboBox()
        Me.ComboBox779 = New System.Windows.Forms.ComboBox()
        Me.ComboBox780 = New System.Windows.Forms.ComboBox()
        Me.Label979 = New System.Windows.Forms.Label()
        Me.Label980 = New System.Windows.Forms.Label()
        Me.Label981 = New System.Windows.Forms.Label()
        Me.Label982 = New System.Windows.Forms.Label()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.grb小規模_予防 = New System.Windows.Forms.GroupBox()
        Me.cmb小規模_予防_訪問 = New System.Windows.Forms.ComboBox()
        Me.Label予防訪問 = New System.Windows.Forms.Label()
        Me.cmb小規模_予防_通い = New System.Windows.Forms.ComboBox()
        Me.Label予防通い = New System.Windows.Forms.Label()
        Me.GroupBox37 = New System.Windows.Forms.GroupBox()
        Me.RadioButton11 = New System.Windows.Forms.RadioButton()
        Me.RadioButton12 = New System.Windows.Forms.RadioButton()
        Me.CheckBox36 = New System.Windows.Forms.CheckBox()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.GroupBox20 = New System.Windows.Forms.GroupBox()
        Me.ComboBox313 = New System.Windows.Forms.ComboBox()
        Me.Label398 = New System.Windows.Forms.Label()
        Me.ComboBox314 = New System.Windows.Forms.ComboBox()
        Me.ComboBox315 = New System.Windows.Forms.ComboBox()
        Me.ComboBox316 = New System.Windows.Forms.ComboBox()
        Me.Label399 = New System.Windows.Forms.Label()
        Me.Label400 = New System.Windows.Forms.Label()
        Me.Label401 = New System.Windows.Forms.Label()
        Me.Label402 = New System.Windows.Forms.Label()
        Me.Label403 = New System.Windows.Forms.Label()
        Me.Label404 = New System.Windows.Forms.Label()
        Me.Label405 = New System.Windows.Forms.Label()
        Me.ComboBox317 = New System.Windows.Forms.ComboBox()
        Me.ComboBox318 = New System.Windows.Forms.ComboBox()
        Me.ComboBox319 = New System.Windows.Forms.ComboBox()
        Me.ComboBox320 = New System.Windows.Forms.ComboBox()
        Me.ComboBox321 = New System.Windows.Forms.ComboBox()
        Me.ComboBox322 = New System.Windows.Forms.ComboBox()
        Me.ComboBox323 = New System.Windows.Forms.ComboBox()
        Me.ComboBox324 = New System.Windows.Forms.ComboBox()
        Me.Label406 = New System.Windows.Forms.Label()
        Me.Label407 = New System.Windows.Forms.Label()
        Me.Label408 = New System.Windows.Forms.Label()
        Me.Label409 = New System.Windows.Forms.Label()
        Me.GroupBox51 = New System.Windows.Forms.GroupBox()
        Me.ComboBox289 = New System.Windows.Forms.ComboBox()
        Me.Label331 = New System.Windows.Forms.Label()
        Me.ComboBox290 = New System.Windows.Forms.ComboBox()
        Me.ComboBox291 = New System.Windows.Forms.ComboBox()
        Me.ComboBox292 = New System.Windows.Forms.ComboBox()
        Me.Label332 = New System.Windows.Forms.Label()
        Me.Label333 = New System.Windows.Forms.Label()
        Me.Label334 = New System.Windows.Forms.Label()
        Me.Label335 = New System.Windows.Forms.Label()
        Me.Label336 = New System.Windows.Forms.Label()
        Me.Label337 = New System.Windows.Forms.Label()
        Me.Label338 = New System.Windows.Forms.Label()
        Me.ComboBox293 = New System.Windows.Forms.ComboBox()
        Me.ComboBox294 = New System.Windows.Forms.ComboBox()
        Me.ComboBox295 = New System.Windows.Forms.ComboBox()
        Me.ComboBox296 = New System.Windows.Forms.ComboBox()
        Me.ComboBox297 = New System.Windows.Forms.ComboBox()
        Me.ComboBox298 = New System.Windows.Forms.ComboBox()
        Me.ComboBox299 = New System.Windows.Forms.ComboBox()
        Me.ComboBox300 = New System.Windows.Forms.ComboBox()
        Me.Label339 = New System.Windows.Forms.Label()
        Me.Label340 = New System.Windows.Forms.Label()
        Me.Label341 = New System.Windows.Forms.Label()
        Me.Label342 = New System.Windows.Forms.Label()
        Me.GroupBox50 = New System.Windows.Forms.GroupBox()
        Me.ComboBox277 = New System.Windows.Forms.ComboBox()
        Me.Label318 = New System.Windows.Forms.Label()
        Me.ComboBox278 = New System.Windows.Forms.ComboBox()
        Me.ComboBox279 = New System.Windows.Forms.ComboBox()
        Me.ComboBox280 = New System.Windows.Forms.ComboBox()
        Me.Label319 = New System.Windows.Forms.Label()
        Me.Label320 = New System.Windows.Forms.Label()
        Me.Label321 = New System.Windows.Forms.Label()
        Me.Label322 = New System.Windows.Forms.Label()
        Me.Label323 = New System.Windows.Forms.Label()
        Me.Label325 = New System.Windows.Forms.Label()
        Me.Label326 = New System.Windows.Forms.Label()
        Me.ComboBox281 = New System.Windows.Forms.ComboBox()
        Me.ComboBox282 = New System.Windows.Forms.ComboBox()
        Me.ComboBox283 = New System.Windows.Forms.ComboBox()
        Me.ComboBox284 = New System.Windows.Forms.ComboBox()
        Me.ComboBox285 = New System.Windows.Forms.ComboBox()
        Me.ComboBox286 = New System.Windows.Forms.ComboBox()
        Me.ComboBox287 = New System.Windows.Forms.ComboBox()
        Me.ComboBox288 = New System.Windows.Forms.ComboBox()
        Me.Label327 = New System.Windows.Forms.Label()
        Me.Label328 = New System.Windows.Forms.Label()
        Me.Label329 = New System.Windows.Forms.Label()
        Me.Label330 = New System.Windows.Forms.Label()
        Me.GroupBox49 = New System.Windows.Forms.GroupBox()
        Me.ComboBox228 = New System.Windows.Forms.ComboBox()
        Me.Label250 = New System.Windows.Forms.Label()
        Me.ComboBox238 = New System.Windows.Forms.ComboBox()
        Me.ComboBox227 = New System.Windows.Forms.ComboBox()
        Me.ComboBox237 = New System.Windows.Forms.ComboBox()
        Me.Label251 = New System.Windows.Forms.Label()
        Me.Label268 = New System.Windows.Forms.Label()
        Me.Label252 = New System.Windows.Forms.Label()
        Me.Label267 = New System.Windows.Forms.Label()
        Me.Label253 = New System.Windows.Forms.Label()
        Me.Label266 = New System.Windows.Forms.Label()
        Me.Label265 = New System.Windows.Forms.Label()
        Me.ComboBox229 = New System.Windows.Forms.ComboBox()
        Me.ComboBox236 = New System.Windows.Forms.ComboBox()
        Me.ComboBox230 = New System.Windows.Forms.ComboBox()
        Me.ComboBox235 = New System.Windows.Forms.ComboBox()
        Me.ComboBox231 = New System.Windows.Forms.ComboBox()
        Me.ComboBox234 = New System.Windows.Forms.ComboBox()
        Me.ComboBox232 = New System.Windows.Forms.ComboBox()
        Me.ComboBox233 = New System.Windows.Forms.ComboBox()
        Me.Label261 = New System.Windows.Forms.Label()
        Me.Label264 = New System.Windows.Forms.Label()
        Me.Label262 = New System.Windows.Forms.Label()
        Me.Label263 = New System.Windows.Forms.Label()
        Me.tp定期巡回 = New System.Windows.Forms.TabPage()
        Me.GroupBox127 = New System.Windows.Forms.GroupBox()
        Me.Label983 = New System.Windows.Forms.Label()
        Me.ComboBox781 = New System.Windows.Forms.ComboBox()
        Me.Label984 = New System.Windows.Forms.Label()
        Me.Label985 = New System.Windows.Forms.Label()
        Me.ComboBox782 = New System.Windows.Forms.ComboBox()
        Me.Label986 = New System.Windows.Forms.Label()
        Me.ComboBox783 = New System.Windows.Forms.ComboBox()
        Me.ComboBox784 = New System.Windows.Forms.ComboBox()
        Me.ComboBox785 = New System.Windows.Forms.ComboBox()
        Me.ComboBox786 = New System.Windows.Forms.ComboBox()
        Me.Label987 = New System.Windows.Forms.Label()
        Me.Label988 = New System.Windows.Forms.Label()
        Me.Label989 = New System.Windows.Forms.Label()
        Me.Label990 = New System.Windows.Forms.Label()
        Me.ComboBox787 = New System.Windows.Forms.ComboBox()
        Me.ComboBox788 = New System.Windows.Forms.ComboBox()
        Me.ComboBox789 = New System.Windows.Forms.ComboBox()
        Me.ComboBox790 = New System.Windows.Forms.ComboBox()
        Me.Label991 = New System.Windows.Forms.Label()
        Me.Label992 = New System.Windows.Forms.Label()
        Me.Label993 = New System.Windows.Forms.Label()
        Me.Label994 = New System.Windows.Forms.Label()
        Me.ComboBox791 = New System.Windows.Forms.ComboBox()
        Me.ComboBox792 = New System.Windows.Forms.ComboBox()
        Me.grp定期巡回_サービス詳細の初期値 = New System.Windows.Forms.GroupBox()
        Me.grp基準時間の設定 = New System.Windows.Forms.GroupBox()
        Me.lbl定期巡回_基準時間_分 = New System.Windows.Forms.Label()
        Me.cmb定期巡回_基準時間 = New System.Windows.Forms.ComboBox()
        Me.grp定期巡回_訪問介護看護費区分 = New System.Windows.Forms.GroupBox()
        Me.radio定期巡回_区分Ⅱ = New System.Windows.Forms.RadioButton()
        Me.radio定期巡回_区分Ⅰ2 = New System.Windows.Forms.RadioButton()
        Me.radio定期巡回_区分Ⅰ1 = New System.Windows.Forms.RadioButton()
        Me.grp定期巡回_付帯サービス = New System.Windows.Forms.GroupBox()
        Me.lbl定期巡回_分類_1 = New System.Windows.Forms.Label()
        Me.cmb定期巡回_分類_4 = New System.Windows.Forms.ComboBox()
        Me.lbl定期巡回_名称_6 = New System.Windows.Forms.Label()
        Me.lbl定期巡回_名称_3 = New System.Windows.Forms.Label()
        Me.cmb定期巡回_分類_1 = New System.Windows.Forms.ComboBox()
        Me.lbl定期巡回_分類_4 = New System.Windows.Forms.Label()
        Me.cmb定期巡回_名称_6 = New System.Windows.Forms.ComboBox()
        Me.cmb定期巡回_名称_3 = New System.Windows.Forms.ComboBox()
        Me.cmb定期巡回_名称_1 = New System.Windows.Forms.ComboBox()
        Me.cmb定期巡回_名称_4 = New System.Windows.Forms.ComboBox()
        Me.lbl定期巡回_分類_6 = New System.Windows.Forms.Label()
        Me.lbl定期巡回_分類_3 = New System.Windows.Forms.Label()
        Me.lbl定期巡回_名称_1 = New System.Windows.Forms.Label()
        Me.lbl定期巡回_名称_4 = New System.Windows.Forms.Label()
        Me.cmb定期巡回_分類_6 = New System.Windows.Forms.ComboBox()
        Me.cmb定期巡回_分類_3 = New System.Windows.Forms.ComboBox()
        Me.cmb定期巡回_分類_2 = New System.Windows.Forms.ComboBox()
        Me.cmb定期巡回_分類_5 = New System.Windows.Forms.ComboBox()
        Me.lbl定期巡回_名称_5 = New System.Windows.Forms.Label()
        Me.lbl定期巡回_名称_2 = New System.Windows.Forms.Label()
        Me.lbl定期巡回_分類_2 = New System.Windows.Forms.Label()
        Me.lbl定期巡回_分類_5 = New System.Windows.Forms.Label()
        Me.cmb定期巡回_名称_5 = New System.Windows.Forms.ComboBox()
        Me.cmb定期巡回_名称_2 = New System.Windows.Forms.ComboBox()
        Me.TabPageTMS = New System.Windows.Forms.TabPage()
        Me.lblTree_1 = New System.Windows.Forms.Label()
        Me.chkCsuApi_Sub = New System.Windows.Forms.CheckBox()
        Me.chkCsuApi = New System.Windows.Forms.CheckBox()
        Me.chkStaffApi = New System.Windows.Forms.CheckBox()
        Me.lblTree_2 = New System.Windows.Forms.Label()
        Me.TabPageFCP連携 = New System.Windows.Forms.TabPage()
        Me.pnlFCP連携 = New System.Windows.Forms.Panel()
        Me.chkFCP連携利用 = New System.Windows.Forms.CheckBox()
        Me.Label546 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.num介護経過読込み件数 = New FirstCareV5.MyNumeric()
        Me.numA4たて_上位置 = New FirstCareV5.MyNumeric()
        Me.numA4たて_左位置 = New FirstCareV5.MyNumeric()
        Me.numA4よこ_上位置 = New FirstCareV5.MyNumeric()
        Me.numA4よこ_左位置 = New FirstCareV5.MyNumeric()
        Me.MyTime5 = New FirstCareV5.MyTime()
        Me.MyTime3 = New FirstCareV5.MyTime()
        Me.MyTime4 = New FirstCareV5.MyTime()
        Me.MyTime食事時間_amおやつ = New FirstCareV5.MyTime()
        Me.MyTime1 = New FirstCareV5.MyTime()
        Me.MyNumeric12 = New FirstCareV5.MyNumeric()
        Me.MyNumeric11 = New FirstCareV5.MyNumeric()
        Me.MyNumeric9 = New FirstCareV5.MyNumeric()
        Me.MyNumeric10 = New FirstCareV5.MyNumeric()
        Me.MyNumeric7 = New FirstCareV5.MyNumeric()
        Me.MyNumeric8 = New FirstCareV5.MyNumeric()
        Me.MyNumeric5 = New FirstCareV5.MyNumeric()
        Me.MyNumeric6 = New FirstCareV5.MyNumeric()
        Me.MyNumeric3 = New FirstCareV5.MyNumeric()
        Me.MyNumeric4 = New FirstCareV5.MyNumeric()
        Me.MyNumeric2 = New FirstCareV5.MyNumeric()
        Me.MyNumeric1 = New FirstCareV5.MyNumeric()
        Me.txt夜勤2 = New FirstCareV5.MyTime()
        Me.txtNum週当たりの常勤勤務時間数 = New FirstCareV5.MyNumeric()
        Me.myNum係数_暫定要介護 = New FirstCareV5.MyNumeric()
        Me.myNum係数_全要支援 = New FirstCareV5.MyNumeric()
        Me.ucFCP連携 = New My初期値情報_FCP連携()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabControl1.SuspendLayout()
        Me.共通.SuspendLayout()
        Me.zTab_共通.SuspendLayout()
        Me.TabPage20.SuspendLayout()
        Me.GroupBox67.SuspendLayout()
        Me.GroupBox55.SuspendLayout()
        Me.zBase高齢者住宅版_経過記録への反映オプション.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox19.SuspendLayout()
        Me.grp印刷位置調整.SuspendLayout()
        Me.GroupBox33.SuspendLayout()
        Me.GroupBox21.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.TabPage経過記録.SuspendLayout()
        Me.GroupBox70.SuspendLayout()
        CType(Me.dgv経過記録_場所, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv経過記録_文例, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv経過記録_分類, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPage食事関係.SuspendLayout()
        CType(Me.dgvその他水分摂取_内容, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox68.SuspendLayout()
        Me.gb食事時間.SuspendLayout()
        Me.tabPageバイタル.SuspendLayout()
        Me.GroupBox81.SuspendLayout()
        Me.TabPage排泄関係.SuspendLayout()
        CType(Me.排泄記録_排泄アイコンリスト, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv排泄記録_排泄用具, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv排泄記録_排便形態, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv排泄記録_排便量, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv排泄記録_排尿形態, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv排泄記録_排尿量, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage入浴関係.SuspendLayout()
        CType(Me.dgv入浴記録_入浴方法, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage勤務帯.SuspendLayout()
        Me.GroupBox85.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage消費税.SuspendLayout()
        Me.GroupBox88.SuspendLayout()
        Me.GroupBox87.SuspendLayout()
        Me.GroupBox130.SuspendLayout()
        Me.GroupBox129.SuspendLayout()
        Me.TabPage表示条件設定.SuspendLayout()
        Me.grp標準アセスメント_表示モード制御.SuspendLayout()
        Me.居宅介護支援.SuspendLayout()
        Me.gb居宅介護支援_包括請求.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.Panel149.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.訪問介護.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.介護給付.SuspendLayout()
        Me.GroupBox90.SuspendLayout()
        Me.GroupBox61.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        Me.GroupBox56.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.予防給付.SuspendLayout()
        Me.GroupBox91.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.TabPage22.SuspendLayout()
        Me.GroupBox92.SuspendLayout()
        Me.GroupBox71.SuspendLayout()
        Me.TabPage26.SuspendLayout()
        Me.GroupBox93.SuspendLayout()
        Me.GroupBox77.SuspendLayout()
        Me.TabPage24.SuspendLayout()
        Me.GroupBox94.SuspendLayout()
        Me.GroupBox80.SuspendLayout()
        Me.TabPage28.SuspendLayout()
        Me.GroupBox95.SuspendLayout()
        Me.GroupBox82.SuspendLayout()
        Me.TabPage31.SuspendLayout()
        Me.GroupBox131.SuspendLayout()
        Me.訪問入浴介護.SuspendLayout()
        Me.TabControl3.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox96.SuspendLayout()
        Me.GroupBox38.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox97.SuspendLayout()
        Me.GroupBox39.SuspendLayout()
        Me.GroupBox22.SuspendLayout()
        Me.訪問看護.SuspendLayout()
        Me.TabControl4.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox98.SuspendLayout()
        Me.GroupBox62.SuspendLayout()
        Me.GroupBox40.SuspendLayout()
        Me.GroupBox23.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.GroupBox99.SuspendLayout()
        Me.GroupBox41.SuspendLayout()
        Me.GroupBox24.SuspendLayout()
        Me.tpg医療保険.SuspendLayout()
        Me.grp情報提供書.SuspendLayout()
        Me.GroupBox86.SuspendLayout()
        Me.grp医療訪問看護.SuspendLayout()
        Me.grpオプション_第三.SuspendLayout()
        Me.GroupBox58.SuspendLayout()
        Me.GroupBox59.SuspendLayout()
        Me.grp訪問開始年月日_医療_様式四.SuspendLayout()
        Me.grp記号出力設定_医療_様式四.SuspendLayout()
        Me.grpオプション_第二.SuspendLayout()
        Me.GroupBox60.SuspendLayout()
        Me.GroupBox57.SuspendLayout()
        Me.訪問リハビリ.SuspendLayout()
        Me.TabControl5.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.GroupBox100.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.GroupBox101.SuspendLayout()
        Me.GroupBox25.SuspendLayout()
        Me.通所介護.SuspendLayout()
        Me.TabControl6.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.GroupBox89.SuspendLayout()
        Me.GroupBox63.SuspendLayout()
        Me.GroupBox44.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.GroupBox26.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.GroupBox102.SuspendLayout()
        Me.GroupBox45.SuspendLayout()
        Me.GroupBox27.SuspendLayout()
        Me.TabPage23.SuspendLayout()
        Me.GroupBox103.SuspendLayout()
        Me.GroupBox72.SuspendLayout()
        Me.GroupBox73.SuspendLayout()
        Me.TabPage27.SuspendLayout()
        Me.GroupBox104.SuspendLayout()
        Me.GroupBox78.SuspendLayout()
        Me.GroupBox79.SuspendLayout()
        Me.TabPage29.SuspendLayout()
        Me.GroupBox105.SuspendLayout()
        Me.GroupBox83.SuspendLayout()
        Me.TabPage30.SuspendLayout()
        Me.GroupBox106.SuspendLayout()
        Me.GroupBox84.SuspendLayout()
        Me.TabPage21.SuspendLayout()
        Me.地域密着型通所介護.SuspendLayout()
        Me.TabControl13.SuspendLayout()
        Me.TabPage25.SuspendLayout()
        Me.GroupBox107.SuspendLayout()
        Me.GroupBox74.SuspendLayout()
        Me.GroupBox75.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox76.SuspendLayout()
        Me.通所リハビリ.SuspendLayout()
        Me.TabControl7.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        Me.GroupBox128.SuspendLayout()
        Me.GroupBox64.SuspendLayout()
        Me.GroupBox46.SuspendLayout()
        Me.GroupBox28.SuspendLayout()
        Me.TabPage10.SuspendLayout()
        Me.GroupBox108.SuspendLayout()
        Me.GroupBox47.SuspendLayout()
        Me.GroupBox29.SuspendLayout()
        Me.福祉用具貸与.SuspendLayout()
        Me.TabControl8.SuspendLayout()
        Me.TabPage11.SuspendLayout()
        Me.GroupBox109.SuspendLayout()
        Me.GroupBox30.SuspendLayout()
        Me.TabPage12.SuspendLayout()
        Me.GroupBox110.SuspendLayout()
        Me.GroupBox31.SuspendLayout()
        Me.夜間訪問介護.SuspendLayout()
        Me.TabControl9.SuspendLayout()
        Me.TabPage13.SuspendLayout()
        Me.GroupBox111.SuspendLayout()
        Me.GroupBox32.SuspendLayout()
        Me.認知通所介護.SuspendLayout()
        Me.TabControl10.SuspendLayout()
        Me.TabPage15.SuspendLayout()
        Me.GroupBox112.SuspendLayout()
        Me.GroupBox65.SuspendLayout()
        Me.GroupBox52.SuspendLayout()
        Me.GroupBox34.SuspendLayout()
        Me.TabPage16.SuspendLayout()
        Me.GroupBox113.SuspendLayout()
        Me.GroupBox53.SuspendLayout()
        Me.GroupBox35.SuspendLayout()
        Me.居宅療養管理.SuspendLayout()
        Me.TabControl11.SuspendLayout()
        Me.TabPage17.SuspendLayout()
        Me.GroupBox114.SuspendLayout()
        Me.GroupBox54.SuspendLayout()
        Me.GroupBox36.SuspendLayout()
        Me.TabPage19.SuspendLayout()
        Me.GroupBox115.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.小規模多機能.SuspendLayout()
        Me.TabControl12.SuspendLayout()
        Me.TabPage14.SuspendLayout()
        Me.GroupBox116.SuspendLayout()
        Me.GroupBox117.SuspendLayout()
        Me.GroupBox118.SuspendLayout()
        Me.GroupBox119.SuspendLayout()
        Me.GroupBox120.SuspendLayout()
        Me.GroupBox121.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.grp小規模_介護.SuspendLayout()
        Me.grp事業開始時支援加算.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox66.SuspendLayout()
        Me.GroupBox69.SuspendLayout()
        Me.GroupBox48.SuspendLayout()
        Me.GroupBox43.SuspendLayout()
        Me.GroupBox42.SuspendLayout()
        Me.TabPage18.SuspendLayout()
        Me.GroupBox122.SuspendLayout()
        Me.GroupBox123.SuspendLayout()
        Me.GroupBox124.SuspendLayout()
        Me.GroupBox125.SuspendLayout()
        Me.GroupBox126.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.grb小規模_予防.SuspendLayout()
        Me.GroupBox37.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox20.SuspendLayout()
        Me.GroupBox51.SuspendLayout()
        Me.GroupBox50.SuspendLayout()
        Me.GroupBox49.SuspendLayout()
        Me.tp定期巡回.SuspendLayout()
        Me.GroupBox127.SuspendLayout()
        Me.grp定期巡回_サービス詳細の初期値.SuspendLayout()
        Me.grp基準時間の設定.SuspendLayout()
        Me.grp定期巡回_訪問介護看護費区分.SuspendLayout()
        Me.grp定期巡回_付帯サービス.SuspendLayout()
        Me.TabPageTMS.SuspendLayout()
        Me.TabPageFCP連携.SuspendLayout()
        Me.pnlFCP連携.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(904, 77)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(74, 22)
        Me.Button2.TabIndex = 107
        Me.Button2.Tag = "保存"
        Me.Button2.Text = "保存"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.共通)
        Me.TabControl1.Controls.Add(Me.居宅介護支援)
        Me.TabControl1.Controls.Add(Me.訪問介護)
        Me.TabControl1.Controls.Add(Me.訪問入浴介護)
        Me.TabControl1.Controls.Add(Me.訪問看護)
        Me.TabControl1.Controls.Add(Me.訪問リハビリ)
        Me.TabControl1.Controls.Add(Me.通所介護)
        Me.TabControl1.Controls.Add(Me.地域密着型通所介護)
        Me.TabControl1.Controls.Add(Me.通所リハビリ)
        Me.TabControl1.Controls.Add(Me.福祉用具貸与)
        Me.TabControl1.Controls.Add(Me.夜間訪問介護)
        Me.TabControl1.Controls.Add(Me.認知通所介護)
        Me.TabControl1.Controls.Add(Me.居宅療養管理)
        Me.TabControl1.Controls.Add(Me.小規模多機能)
        Me.TabControl1.Controls.Add(Me.tp定期巡回)
        Me.TabControl1.Controls.Add(Me.TabPageTMS)
        Me.TabControl1.Controls.Add(Me.TabPageFCP連携)
        Me.TabControl1.Location = New System.Drawing.Point(32, 113)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(936, 482)
        Me.TabControl1.TabIndex = 235
        '
        '共通
        '
        Me.共通.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.共通.Controls.Add(Me.zTab_共通)
        Me.共通.Location = New System.Drawing.Point(4, 22)
        Me.共通.Name = "共通"
        Me.共通.Size = New System.Drawing.Size(928, 456)
        Me.共通.TabIndex = 2
        Me.共通.Text = "　　共　　通　　"
        '
        'zTab_共通
        '
        Me.zTab_共通.Controls.Add(Me.TabPage20)
        Me.zTab_共通.Controls.Add(Me.TabPage経過記録)
        Me.zTab_共通.Controls.Add(Me.tabPage食事関係)
        Me.zTab_共通.Controls.Add(Me.tabPageバイタル)
        Me.zTab_共通.Controls.Add(Me.TabPage排泄関係)
        Me.zTab_共通.Controls.Add(Me.TabPage入浴関係)
        Me.zTab_共通.Controls.Add(Me.TabPage勤務帯)
        Me.zTab_共通.Controls.Add(Me.TabPage消費税)
        Me.zTab_共通.Controls.Add(Me.TabPage表示条件設定)
        Me.zTab_共通.Location = New System.Drawing.Point(6, 12)
        Me.zTab_共通.Name = "zTab_共通"
        Me.zTab_共通.SelectedIndex = 0
        Me.zTab_共通.Size = New System.Drawing.Size(911, 429)
        Me.zTab_共通.TabIndex = 240
        Me.zTab_共通.Tag = "夜勤_終了時刻,datetime"
        '
        'TabPage20
        '
        Me.TabPage20.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.TabPage20.Controls.Add(Me.GroupBox67)
        Me.TabPage20.Controls.Add(Me.GroupBox55)
        Me.TabPage20.Controls.Add(Me.zBase高齢者住宅版_経過記録への反映オプション)
        Me.TabPage20.Controls.Add(Me.GroupBox1)
        Me.TabPage20.Controls.Add(Me.grp印刷位置調整)
        Me.TabPage20.Controls.Add(Me.GroupBox4)
        Me.TabPage20.Location = New System.Drawing.Point(4, 22)
        Me.TabPage20.Name = "TabPage20"
        Me.TabPage20.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage20.Size = New System.Drawing.Size(903, 403)
        Me.TabPage20.TabIndex = 0
        Me.TabPage20.Text = "画面操作"
        '
        'GroupBox67
        '
        Me.GroupBox67.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.GroupBox67.Controls.Add(Me.CheckBox15)
        Me.GroupBox67.Location = New System.Drawing.Point(475, 261)
        Me.GroupBox67.Name = "GroupBox67"
        Me.GroupBox67.Size = New System.Drawing.Size(423, 44)
        Me.GroupBox67.TabIndex = 367
        Me.GroupBox67.TabStop = False
        Me.GroupBox67.Text = "各種登録情報"
        '
        'CheckBox15
        '
        Me.CheckBox15.AutoSize = True
        Me.CheckBox15.Location = New System.Drawing.Point(15, 21)
        Me.CheckBox15.Name = "CheckBox15"
        Me.CheckBox15.Size = New System.Drawing.Size(134, 16)
        Me.CheckBox15.TabIndex = 0
        Me.CheckBox15.Tag = "各種登録情報_部屋情報の家賃を使う,varchar,1"
        Me.CheckBox15.Text = "部屋情報の家賃を使う"
        Me.CheckBox15.UseVisualStyleBackColor = True
        '
        'GroupBox55
        '
        Me.GroupBox55.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.GroupBox55.Controls.Add(Me.CheckBox11)
        Me.GroupBox55.Location = New System.Drawing.Point(475, 6)
        Me.GroupBox55.Name = "GroupBox55"
        Me.GroupBox55.Size = New System.Drawing.Size(423, 50)
        Me.GroupBox55.TabIndex = 366
        Me.GroupBox55.TabStop = False
        Me.GroupBox55.Text = "予定管理"
        '
        'CheckBox11
        '
        Me.CheckBox11.AutoSize = True
        Me.CheckBox11.Location = New System.Drawing.Point(25, 22)
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.Size = New System.Drawing.Size(284, 16)
        Me.CheckBox11.TabIndex = 0
        Me.CheckBox11.Tag = "予定_初期値_確定ロック,varchar,16"
        Me.CheckBox11.Text = "実績の上書き防止のために最初は「確定のロック」とする"
        Me.CheckBox11.UseVisualStyleBackColor = True
        '
        'zBase高齢者住宅版_経過記録への反映オプション
        '
        Me.zBase高齢者住宅版_経過記録への反映オプション.Controls.Add(Me.CheckBox57)
        Me.zBase高齢者住宅版_経過記録への反映オプション.Controls.Add(Me.CheckBox56)
        Me.zBase高齢者住宅版_経過記録への反映オプション.Controls.Add(Me.CheckBox54)
        Me.zBase高齢者住宅版_経過記録への反映オプション.Location = New System.Drawing.Point(475, 135)
        Me.zBase高齢者住宅版_経過記録への反映オプション.Name = "zBase高齢者住宅版_経過記録への反映オプション"
        Me.zBase高齢者住宅版_経過記録への反映オプション.Size = New System.Drawing.Size(423, 121)
        Me.zBase高齢者住宅版_経過記録への反映オプション.TabIndex = 365
        Me.zBase高齢者住宅版_経過記録への反映オプション.TabStop = False
        Me.zBase高齢者住宅版_経過記録への反映オプション.Text = "経過記録への反映オプション"
        '
        'CheckBox57
        '
        Me.CheckBox57.AutoSize = True
        Me.CheckBox57.Location = New System.Drawing.Point(15, 82)
        Me.CheckBox57.Name = "CheckBox57"
        Me.CheckBox57.Size = New System.Drawing.Size(228, 16)
        Me.CheckBox57.TabIndex = 243
        Me.CheckBox57.Text = "排泄画面のデータを経過記録にも反映する"
        Me.CheckBox57.UseVisualStyleBackColor = True
        '
        'CheckBox56
        '
        Me.CheckBox56.AutoSize = True
        Me.CheckBox56.Location = New System.Drawing.Point(15, 27)
        Me.CheckBox56.Name = "CheckBox56"
        Me.CheckBox56.Size = New System.Drawing.Size(252, 16)
        Me.CheckBox56.TabIndex = 242
        Me.CheckBox56.Text = "外出外泊画面のデータを経過記録にも反映する"
        Me.CheckBox56.UseVisualStyleBackColor = True
        '
        'CheckBox54
        '
        Me.CheckBox54.AutoSize = True
        Me.CheckBox54.Location = New System.Drawing.Point(15, 55)
        Me.CheckBox54.Name = "CheckBox54"
        Me.CheckBox54.Size = New System.Drawing.Size(241, 16)
        Me.CheckBox54.TabIndex = 241
        Me.CheckBox54.Text = "バイタル画面のデータを経過記録にも反映する"
        Me.CheckBox54.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.GroupBox1.Controls.Add(Me.GroupBox19)
        Me.GroupBox1.Controls.Add(Me.Label279)
        Me.GroupBox1.Controls.Add(Me.Label278)
        Me.GroupBox1.Controls.Add(Me.num介護経過読込み件数)
        Me.GroupBox1.Controls.Add(Me.chk機能ボタンクリック時に一覧表示画面を表示)
        Me.GroupBox1.Controls.Add(Me.chk保存確認)
        Me.GroupBox1.Location = New System.Drawing.Point(11, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(458, 249)
        Me.GroupBox1.TabIndex = 238
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "システム内共通"
        '
        'GroupBox19
        '
        Me.GroupBox19.Controls.Add(Me.Label281)
        Me.GroupBox19.Controls.Add(Me.Label282)
        Me.GroupBox19.Controls.Add(Me.Label280)
        Me.GroupBox19.Controls.Add(Me.btnロゴ設定)
        Me.GroupBox19.Location = New System.Drawing.Point(18, 73)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(434, 50)
        Me.GroupBox19.TabIndex = 358
        Me.GroupBox19.TabStop = False
        Me.GroupBox19.Text = "FAX連絡票"
        '
        'Label281
        '
        Me.Label281.AutoSize = True
        Me.Label281.Location = New System.Drawing.Point(318, 25)
        Me.Label281.Name = "Label281"
        Me.Label281.Size = New System.Drawing.Size(107, 12)
        Me.Label281.TabIndex = 361
        Me.Label281.Text = "size:120 × 120（px）"
        '
        'Label282
        '
        Me.Label282.AutoSize = True
        Me.Label282.Location = New System.Drawing.Point(167, 25)
        Me.Label282.Name = "Label282"
        Me.Label282.Size = New System.Drawing.Size(41, 12)
        Me.Label282.TabIndex = 360
        Me.Label282.Text = "未設定"
        '
        'Label280
        '
        Me.Label280.AutoSize = True
        Me.Label280.Location = New System.Drawing.Point(20, 25)
        Me.Label280.Name = "Label280"
        Me.Label280.Size = New System.Drawing.Size(143, 12)
        Me.Label280.TabIndex = 358
        Me.Label280.Text = "自社ロゴの設定　設定状況："
        '
        'btnロゴ設定
        '
        Me.btnロゴ設定.Font = New System.Drawing.Font("MS Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnロゴ設定.Location = New System.Drawing.Point(217, 21)
        Me.btnロゴ設定.Name = "btnロゴ設定"
        Me.btnロゴ設定.Size = New System.Drawing.Size(91, 22)
        Me.btnロゴ設定.TabIndex = 357
        Me.btnロゴ設定.Tag = ""
        Me.btnロゴ設定.Text = "ロゴ設定"
        Me.btnロゴ設定.UseVisualStyleBackColor = True
        '
        'Label279
        '
        Me.Label279.AutoSize = True
        Me.Label279.Location = New System.Drawing.Point(199, 217)
        Me.Label279.Name = "Label279"
        Me.Label279.Size = New System.Drawing.Size(17, 12)
        Me.Label279.TabIndex = 242
        Me.Label279.Text = "件"
        '
        'Label278
        '
        Me.Label278.AutoSize = True
        Me.Label278.Location = New System.Drawing.Point(16, 216)
        Me.Label278.Name = "Label278"
        Me.Label278.Size = New System.Drawing.Size(142, 12)
        Me.Label278.TabIndex = 241
        Me.Label278.Text = "介護経過記録読込み件数："
        '
        'chk機能ボタンクリック時に一覧表示画面を表示
        '
        Me.chk機能ボタンクリック時に一覧表示画面を表示.AutoSize = True
        Me.chk機能ボタンクリック時に一覧表示画面を表示.Location = New System.Drawing.Point(18, 48)
        Me.chk機能ボタンクリック時に一覧表示画面を表示.Name = "chk機能ボタンクリック時に一覧表示画面を表示"
        Me.chk機能ボタンクリック時に一覧表示画面を表示.Size = New System.Drawing.Size(262, 16)
        Me.chk機能ボタンクリック時に一覧表示画面を表示.TabIndex = 239
        Me.chk機能ボタンクリック時に一覧表示画面を表示.Text = "機能ボタンクリック時に「一覧表示画面」を表示する"
        Me.chk機能ボタンクリック時に一覧表示画面を表示.UseVisualStyleBackColor = True
        '
        'chk保存確認
        '
        Me.chk保存確認.AutoSize = True
        Me.chk保存確認.Location = New System.Drawing.Point(18, 26)
        Me.chk保存確認.Name = "chk保存確認"
        Me.chk保存確認.Size = New System.Drawing.Size(226, 16)
        Me.chk保存確認.TabIndex = 28
        Me.chk保存確認.Text = "保存ボタンクリック時に保存確認を省略する"
        Me.chk保存確認.UseVisualStyleBackColor = True
        '
        'grp印刷位置調整
        '
        Me.grp印刷位置調整.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.grp印刷位置調整.Controls.Add(Me.Label291)
        Me.grp印刷位置調整.Controls.Add(Me.GroupBox33)
        Me.grp印刷位置調整.Controls.Add(Me.GroupBox21)
        Me.grp印刷位置調整.Location = New System.Drawing.Point(11, 261)
        Me.grp印刷位置調整.Name = "grp印刷位置調整"
        Me.grp印刷位置調整.Size = New System.Drawing.Size(458, 104)
        Me.grp印刷位置調整.TabIndex = 239
        Me.grp印刷位置調整.TabStop = False
        Me.grp印刷位置調整.Text = "印刷位置調整"
        '
        'Label291
        '
        Me.Label291.AutoSize = True
        Me.Label291.Location = New System.Drawing.Point(123, 11)
        Me.Label291.Name = "Label291"
        Me.Label291.Size = New System.Drawing.Size(99, 12)
        Me.Label291.TabIndex = 251
        Me.Label291.Text = "※ １単位は約3mm"
        '
        'GroupBox33
        '
        Me.GroupBox33.Controls.Add(Me.Label283)
        Me.GroupBox33.Controls.Add(Me.Label284)
        Me.GroupBox33.Controls.Add(Me.numA4たて_上位置)
        Me.GroupBox33.Controls.Add(Me.Label285)
        Me.GroupBox33.Controls.Add(Me.Label286)
        Me.GroupBox33.Controls.Add(Me.numA4たて_左位置)
        Me.GroupBox33.Location = New System.Drawing.Point(239, 19)
        Me.GroupBox33.Name = "GroupBox33"
        Me.GroupBox33.Size = New System.Drawing.Size(213, 80)
        Me.GroupBox33.TabIndex = 250
        Me.GroupBox33.TabStop = False
        Me.GroupBox33.Text = "A4たて印刷"
        '
        'Label283
        '
        Me.Label283.AutoSize = True
        Me.Label283.Location = New System.Drawing.Point(104, 53)
        Me.Label283.Name = "Label283"
        Me.Label283.Size = New System.Drawing.Size(103, 12)
        Me.Label283.TabIndex = 248
        Me.Label283.Text = "単位 (最大 2 単位)"
        '
        'Label284
        '
        Me.Label284.AutoSize = True
        Me.Label284.Location = New System.Drawing.Point(16, 53)
        Me.Label284.Name = "Label284"
        Me.Label284.Size = New System.Drawing.Size(55, 12)
        Me.Label284.TabIndex = 247
        Me.Label284.Text = "下へずらす"
        '
        'Label285
        '
        Me.Label285.AutoSize = True
        Me.Label285.Location = New System.Drawing.Point(104, 28)
        Me.Label285.Name = "Label285"
        Me.Label285.Size = New System.Drawing.Size(103, 12)
        Me.Label285.TabIndex = 245
        Me.Label285.Text = "単位 (最大 5 単位)"
        '
        'Label286
        '
        Me.Label286.AutoSize = True
        Me.Label286.Location = New System.Drawing.Point(16, 28)
        Me.Label286.Name = "Label286"
        Me.Label286.Size = New System.Drawing.Size(55, 12)
        Me.Label286.TabIndex = 244
        Me.Label286.Text = "右へずらす"
        '
        'GroupBox21
        '
        Me.GroupBox21.Controls.Add(Me.Label287)
        Me.GroupBox21.Controls.Add(Me.Label288)
        Me.GroupBox21.Controls.Add(Me.numA4よこ_上位置)
        Me.GroupBox21.Controls.Add(Me.Label289)
        Me.GroupBox21.Controls.Add(Me.Label290)
        Me.GroupBox21.Controls.Add(Me.numA4よこ_左位置)
        Me.GroupBox21.Location = New System.Drawing.Point(18, 19)
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.Size = New System.Drawing.Size(215, 80)
        Me.GroupBox21.TabIndex = 249
        Me.GroupBox21.TabStop = False
        Me.GroupBox21.Text = "A4よこ印刷"
        '
        'Label287
        '
        Me.Label287.AutoSize = True
        Me.Label287.Location = New System.Drawing.Point(104, 53)
        Me.Label287.Name = "Label287"
        Me.Label287.Size = New System.Drawing.Size(103, 12)
        Me.Label287.TabIndex = 248
        Me.Label287.Text = "単位 (最大 7 単位)"
        '
        'Label288
        '
        Me.Label288.AutoSize = True
        Me.Label288.Location = New System.Drawing.Point(16, 53)
        Me.Label288.Name = "Label288"
        Me.Label288.Size = New System.Drawing.Size(55, 12)
        Me.Label288.TabIndex = 247
        Me.Label288.Text = "下へずらす"
        '
        'Label289
        '
        Me.Label289.AutoSize = True
        Me.Label289.Location = New System.Drawing.Point(104, 28)
        Me.Label289.Name = "Label289"
        Me.Label289.Size = New System.Drawing.Size(103, 12)
        Me.Label289.TabIndex = 245
        Me.Label289.Text = "単位 (最大 5 単位)"
        '
        'Label290
        '
        Me.Label290.AutoSize = True
        Me.Label290.Location = New System.Drawing.Point(16, 28)
        Me.Label290.Name = "Label290"
        Me.Label290.Size = New System.Drawing.Size(55, 12)
        Me.Label290.TabIndex = 244
        Me.Label290.Text = "右へずらす"
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.GroupBox4.Controls.Add(Me.CheckBox3)
        Me.GroupBox4.Location = New System.Drawing.Point(475, 66)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(423, 50)
        Me.GroupBox4.TabIndex = 234
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "居宅サービス提供版共通"
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Location = New System.Drawing.Point(25, 22)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(254, 16)
        Me.CheckBox3.TabIndex = 0
        Me.CheckBox3.Tag = "実績_初期値_請求対象外,varchar,16"
        Me.CheckBox3.Text = "実績データ作成時に最初は「請求対象外」とする"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'TabPage経過記録
        '
        Me.TabPage経過記録.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.TabPage経過記録.Controls.Add(Me.GroupBox70)
        Me.TabPage経過記録.Controls.Add(Me.btn支援経過_文例)
        Me.TabPage経過記録.Controls.Add(Me.btn支援経過_場所)
        Me.TabPage経過記録.Controls.Add(Me.btn支援経過_分類)
        Me.TabPage経過記録.Controls.Add(Me.dgv経過記録_場所)
        Me.TabPage経過記録.Controls.Add(Me.Label385)
        Me.TabPage経過記録.Controls.Add(Me.dgv経過記録_文例)
        Me.TabPage経過記録.Controls.Add(Me.dgv経過記録_分類)
        Me.TabPage経過記録.Controls.Add(Me.Label386)
        Me.TabPage経過記録.Controls.Add(Me.Label387)
        Me.TabPage経過記録.Location = New System.Drawing.Point(4, 22)
        Me.TabPage経過記録.Name = "TabPage経過記録"
        Me.TabPage経過記録.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage経過記録.Size = New System.Drawing.Size(903, 403)
        Me.TabPage経過記録.TabIndex = 3
        Me.TabPage経過記録.Text = "経過記録"
        '
        'GroupBox70
        '
        Me.GroupBox70.Controls.Add(Me.chk履歴有無)
        Me.GroupBox70.Controls.Add(Me.CheckBox12)
        Me.GroupBox70.Location = New System.Drawing.Point(56, 18)
        Me.GroupBox70.Name = "GroupBox70"
        Me.GroupBox70.Size = New System.Drawing.Size(339, 74)
        Me.GroupBox70.TabIndex = 380
        Me.GroupBox70.TabStop = False
        Me.GroupBox70.Text = "入力設定"
        '
        'chk履歴有無
        '
        Me.chk履歴有無.AutoSize = True
        Me.chk履歴有無.Location = New System.Drawing.Point(23, 52)
        Me.chk履歴有無.Name = "chk履歴有無"
        Me.chk履歴有無.Size = New System.Drawing.Size(222, 16)
        Me.chk履歴有無.TabIndex = 0
        Me.chk履歴有無.Tag = "経過記録_履歴保存,varchar,1,,"
        Me.chk履歴有無.Text = "分類・場所入力時、入力履歴を保存する"
        Me.chk履歴有無.UseVisualStyleBackColor = True
        '
        'CheckBox12
        '
        Me.CheckBox12.AutoSize = True
        Me.CheckBox12.Location = New System.Drawing.Point(23, 24)
        Me.CheckBox12.Name = "CheckBox12"
        Me.CheckBox12.Size = New System.Drawing.Size(280, 16)
        Me.CheckBox12.TabIndex = 0
        Me.CheckBox12.Tag = "経過記録_内容_FCP入力方法,varchar,1,,"
        Me.CheckBox12.Text = "ファーストケアポータブルではテンプレート入力方式とする"
        Me.CheckBox12.UseVisualStyleBackColor = True
        '
        'btn支援経過_文例
        '
        Me.btn支援経過_文例.Location = New System.Drawing.Point(481, 369)
        Me.btn支援経過_文例.Name = "btn支援経過_文例"
        Me.btn支援経過_文例.Size = New System.Drawing.Size(75, 23)
        Me.btn支援経過_文例.TabIndex = 379
        Me.btn支援経過_文例.Text = "内容設定"
        Me.btn支援経過_文例.UseVisualStyleBackColor = True
        '
        'btn支援経過_場所
        '
        Me.btn支援経過_場所.Location = New System.Drawing.Point(266, 369)
        Me.btn支援経過_場所.Name = "btn支援経過_場所"
        Me.btn支援経過_場所.Size = New System.Drawing.Size(75, 23)
        Me.btn支援経過_場所.TabIndex = 378
        Me.btn支援経過_場所.Text = "場所設定"
        Me.btn支援経過_場所.UseVisualStyleBackColor = True
        '
        'btn支援経過_分類
        '
        Me.btn支援経過_分類.Location = New System.Drawing.Point(56, 369)
        Me.btn支援経過_分類.Name = "btn支援経過_分類"
        Me.btn支援経過_分類.Size = New System.Drawing.Size(75, 23)
        Me.btn支援経過_分類.TabIndex = 377
        Me.btn支援経過_分類.Text = "分類設定"
        Me.btn支援経過_分類.UseVisualStyleBackColor = True
        '
        'dgv経過記録_場所
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv経過記録_場所.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgv経過記録_場所.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgv経過記録_場所.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgv経過記録_場所.Location = New System.Drawing.Point(266, 128)
        Me.dgv経過記録_場所.Name = "dgv経過記録_場所"
        Me.dgv経過記録_場所.RowTemplate.Height = 21
        Me.dgv経過記録_場所.Size = New System.Drawing.Size(171, 234)
        Me.dgv経過記録_場所.TabIndex = 376
        '
        'Label385
        '
        Me.Label385.AutoSize = True
        Me.Label385.Location = New System.Drawing.Point(264, 107)
        Me.Label385.Name = "Label385"
        Me.Label385.Size = New System.Drawing.Size(29, 12)
        Me.Label385.TabIndex = 375
        Me.Label385.Text = "場所"
        '
        'dgv経過記録_文例
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv経過記録_文例.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgv経過記録_文例.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgv経過記録_文例.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgv経過記録_文例.Location = New System.Drawing.Point(481, 128)
        Me.dgv経過記録_文例.Name = "dgv経過記録_文例"
        Me.dgv経過記録_文例.RowTemplate.Height = 21
        Me.dgv経過記録_文例.Size = New System.Drawing.Size(365, 234)
        Me.dgv経過記録_文例.TabIndex = 374
        '
        'dgv経過記録_分類
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv経過記録_分類.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.dgv経過記録_分類.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgv経過記録_分類.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgv経過記録_分類.Location = New System.Drawing.Point(56, 128)
        Me.dgv経過記録_分類.Name = "dgv経過記録_分類"
        Me.dgv経過記録_分類.RowTemplate.Height = 21
        Me.dgv経過記録_分類.Size = New System.Drawing.Size(171, 234)
        Me.dgv経過記録_分類.TabIndex = 373
        '
        'Label386
        '
        Me.Label386.AutoSize = True
        Me.Label386.Location = New System.Drawing.Point(479, 107)
        Me.Label386.Name = "Label386"
        Me.Label386.Size = New System.Drawing.Size(77, 12)
        Me.Label386.TabIndex = 372
        Me.Label386.Text = "経過記録内容"
        '
        'Label387
        '
        Me.Label387.AutoSize = True
        Me.Label387.Location = New System.Drawing.Point(54, 107)
        Me.Label387.Name = "Label387"
        Me.Label387.Size = New System.Drawing.Size(29, 12)
        Me.Label387.TabIndex = 371
        Me.Label387.Text = "分類"
        '
        'tabPage食事関係
        '
        Me.tabPage食事関係.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.tabPage食事関係.Controls.Add(Me.btnその他水分摂取_内容)
        Me.tabPage食事関係.Controls.Add(Me.dgvその他水分摂取_内容)
        Me.tabPage食事関係.Controls.Add(Me.Label388)
        Me.tabPage食事関係.Controls.Add(Me.GroupBox68)
        Me.tabPage食事関係.Controls.Add(Me.gb食事時間)
        Me.tabPage食事関係.Location = New System.Drawing.Point(4, 22)
        Me.tabPage食事関係.Name = "tabPage食事関係"
        Me.tabPage食事関係.Padding = New System.Windows.Forms.Padding(3)
        Me.tabPage食事関係.Size = New System.Drawing.Size(903, 403)
        Me.tabPage食事関係.TabIndex = 2
        Me.tabPage食事関係.Text = "食事関係"
        '
        'btnその他水分摂取_内容
        '
        Me.btnその他水分摂取_内容.Location = New System.Drawing.Point(365, 187)
        Me.btnその他水分摂取_内容.Name = "btnその他水分摂取_内容"
        Me.btnその他水分摂取_内容.Size = New System.Drawing.Size(148, 23)
        Me.btnその他水分摂取_内容.TabIndex = 378
        Me.btnその他水分摂取_内容.Text = "その他水分摂取 内容設定"
        Me.btnその他水分摂取_内容.UseVisualStyleBackColor = True
        '
        'dgvその他水分摂取_内容
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvその他水分摂取_内容.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.dgvその他水分摂取_内容.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle8.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvその他水分摂取_内容.DefaultCellStyle = DataGridViewCellStyle8
    End Sub

End Class
