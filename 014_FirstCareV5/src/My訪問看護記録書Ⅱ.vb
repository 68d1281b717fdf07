' Written from the uses of My訪問看護記録書Ⅱ / My訪問看護記録書Ⅱ_提供S計画 in c提供サービス計画書_訪問看護記録書Ⅱ, the record class cデータ_提供サービス計画書_訪問看護記録書Ⅱ, the vital class cデータ_バイタル and s_Set訪問職種 of the 記録書Ⅰ screen.

''' <summary>
''' The body panel of a 訪問看護記録書Ⅱ: visit date and times, visitor, vitals (kept in T_日常業務_バイタル
''' under [訪問看護記録書Ⅱキー] = FK_バイタル), pain scale and the GAF entry of psychiatric visits.
''' The record's own fields reach the screen through the Tag of each control (f_GetControlList).
''' </summary>
Public Class My訪問看護記録書Ⅱ
    Inherits System.Windows.Forms.UserControl

    Public Enum en画面
        日常業務
        提供サービス計画
    End Enum

    Public Event _MyValueChanged(ByVal sender As Object, ByVal e As EventArgs)

    Public _IsInvokeClear中 As Boolean
    Public _IsMyプログラム開始中 As Boolean
    Public _IsInvokeData2Screen中 As Boolean
    Public _IsNew As Boolean
    Public FK_利用者 As String = ""
    Public FK_バイタル As String = ""
    Public pListバイタルデータ As New List(Of cデータ_バイタル)
    Private m画面 As en画面

    Friend WithEvents 訪問看護 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage日程 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage実施項目 As System.Windows.Forms.TabPage
    Friend WithEvents Date作成日 As MyDate
    Friend WithEvents Date訪問日 As MyDate
    Friend WithEvents Time訪問日時_開始 As MyTime
    Friend WithEvents Time訪問日時_終了 As MyTime
    Friend WithEvents time次回訪問予定時間_開始 As MyTime
    Friend WithEvents time次回訪問予定時間_終了 As MyTime
    Friend WithEvents cmb訪問者 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb訪問職種 As System.Windows.Forms.ComboBox
    Friend WithEvents grp施設名 As System.Windows.Forms.GroupBox
    Friend WithEvents txt施設名 As System.Windows.Forms.TextBox
    Friend WithEvents cmb血圧_高 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb血圧_低 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb脈拍 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb呼吸 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb酸素 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb体温 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb体重 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb体重_小数点第一位 As System.Windows.Forms.ComboBox
    Friend WithEvents Ttxtコメント_バイタル As TransTextbox
    Friend WithEvents TrackBarペインスケール As System.Windows.Forms.TrackBar
    Friend WithEvents chkGAF判定値 As System.Windows.Forms.CheckBox
    Friend WithEvents pnlGAF As System.Windows.Forms.Panel
    Friend WithEvents numGAF尺度判定値 As MyNumeric
    Friend WithEvents chkGAF_家族への訪問 As System.Windows.Forms.CheckBox

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.訪問看護 = New System.Windows.Forms.TabControl
        Me.TabPage日程 = New System.Windows.Forms.TabPage
        Me.TabPage実施項目 = New System.Windows.Forms.TabPage
        Me.Date作成日 = New MyDate
        Me.Date訪問日 = New MyDate
        Me.Time訪問日時_開始 = New MyTime
        Me.Time訪問日時_終了 = New MyTime
        Me.time次回訪問予定時間_開始 = New MyTime
        Me.time次回訪問予定時間_終了 = New MyTime
        Me.cmb訪問者 = New System.Windows.Forms.ComboBox
        Me.cmb訪問職種 = New System.Windows.Forms.ComboBox
        Me.grp施設名 = New System.Windows.Forms.GroupBox
        Me.txt施設名 = New System.Windows.Forms.TextBox
        Me.cmb血圧_高 = New System.Windows.Forms.ComboBox
        Me.cmb血圧_低 = New System.Windows.Forms.ComboBox
        Me.cmb脈拍 = New System.Windows.Forms.ComboBox
        Me.cmb呼吸 = New System.Windows.Forms.ComboBox
        Me.cmb酸素 = New System.Windows.Forms.ComboBox
        Me.cmb体温 = New System.Windows.Forms.ComboBox
        Me.cmb体重 = New System.Windows.Forms.ComboBox
        Me.cmb体重_小数点第一位 = New System.Windows.Forms.ComboBox
        Me.Ttxtコメント_バイタル = New TransTextbox
        Me.TrackBarペインスケール = New System.Windows.Forms.TrackBar
        Me.chkGAF判定値 = New System.Windows.Forms.CheckBox
        Me.pnlGAF = New System.Windows.Forms.Panel
        Me.numGAF尺度判定値 = New MyNumeric
        Me.chkGAF_家族への訪問 = New System.Windows.Forms.CheckBox
        Me.SuspendLayout()
        '
        Me.訪問看護.Controls.Add(Me.TabPage日程)
        Me.訪問看護.Controls.Add(Me.TabPage実施項目)
        Me.訪問看護.Dock = System.Windows.Forms.DockStyle.Fill
        Me.訪問看護.Name = "訪問看護"
        Me.TabPage日程.Name = "TabPage日程"
        Me.TabPage日程.Text = "訪問日等"
        Me.TabPage実施項目.Name = "TabPage実施項目"
        Me.TabPage実施項目.Text = "実施内容"
        '
        Me.Date作成日.Name = "Date作成日" : Me.Date作成日.Tag = "作成日,datetime"
        Me.Date作成日.Location = New System.Drawing.Point(90, 8)
        Me.Date訪問日.Name = "Date訪問日" : Me.Date訪問日.Tag = "訪問日時,datetime"
        Me.Date訪問日.Location = New System.Drawing.Point(90, 36)
        Me.Time訪問日時_開始.Name = "Time訪問日時_開始" : Me.Time訪問日時_開始.Location = New System.Drawing.Point(90, 64)
        Me.Time訪問日時_終了.Name = "Time訪問日時_終了" : Me.Time訪問日時_終了.Location = New System.Drawing.Point(190, 64)
        Me.time次回訪問予定時間_開始.Name = "time次回訪問予定時間_開始" : Me.time次回訪問予定時間_開始.Location = New System.Drawing.Point(90, 92)
        Me.time次回訪問予定時間_終了.Name = "time次回訪問予定時間_終了" : Me.time次回訪問予定時間_終了.Location = New System.Drawing.Point(190, 92)
        Me.cmb訪問者.Name = "cmb訪問者" : Me.cmb訪問者.Tag = "訪問者,varchar"
        Me.cmb訪問者.Location = New System.Drawing.Point(90, 120)
        Me.cmb訪問職種.Name = "cmb訪問職種" : Me.cmb訪問職種.Tag = "訪問職種,varchar"
        Me.cmb訪問職種.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb訪問職種.Location = New System.Drawing.Point(90, 148)
        Me.grp施設名.Controls.Add(Me.txt施設名)
        Me.grp施設名.Name = "grp施設名" : Me.grp施設名.Text = "施設名"
        Me.grp施設名.Location = New System.Drawing.Point(300, 8) : Me.grp施設名.Size = New System.Drawing.Size(220, 48)
        Me.txt施設名.Name = "txt施設名" : Me.txt施設名.Tag = "精神_施設名,varchar"
        Me.txt施設名.Location = New System.Drawing.Point(8, 18) : Me.txt施設名.Size = New System.Drawing.Size(200, 19)
        '
        ' バイタル: free-entry boxes; no value list is given anywhere, so none is offered.
        Dim y As Integer = 180
        For Each cmb As System.Windows.Forms.ComboBox In New System.Windows.Forms.ComboBox() {cmb血圧_高, cmb血圧_低, cmb脈拍, cmb呼吸, cmb酸素, cmb体温, cmb体重, cmb体重_小数点第一位}
            cmb.Size = New System.Drawing.Size(60, 20)
            Me.TabPage日程.Controls.Add(cmb)
        Next
        Me.cmb血圧_高.Name = "cmb血圧_高" : Me.cmb血圧_高.Location = New System.Drawing.Point(90, y)
        Me.cmb血圧_低.Name = "cmb血圧_低" : Me.cmb血圧_低.Location = New System.Drawing.Point(160, y)
        Me.cmb脈拍.Name = "cmb脈拍" : Me.cmb脈拍.Location = New System.Drawing.Point(230, y)
        Me.cmb呼吸.Name = "cmb呼吸" : Me.cmb呼吸.Location = New System.Drawing.Point(300, y)
        Me.cmb酸素.Name = "cmb酸素" : Me.cmb酸素.Location = New System.Drawing.Point(370, y)
        Me.cmb体温.Name = "cmb体温" : Me.cmb体温.Location = New System.Drawing.Point(440, y)
        Me.cmb体重.Name = "cmb体重" : Me.cmb体重.Location = New System.Drawing.Point(510, y)
        Me.cmb体重_小数点第一位.Name = "cmb体重_小数点第一位" : Me.cmb体重_小数点第一位.Location = New System.Drawing.Point(580, y)
        Me.Ttxtコメント_バイタル.Name = "Ttxtコメント_バイタル"
        Me.Ttxtコメント_バイタル.Location = New System.Drawing.Point(90, y + 28) : Me.Ttxtコメント_バイタル.Size = New System.Drawing.Size(550, 40)
        Me.TrackBarペインスケール.Name = "TrackBarペインスケール"
        Me.TrackBarペインスケール.Minimum = 0 : Me.TrackBarペインスケール.Maximum = 10
        Me.TrackBarペインスケール.Location = New System.Drawing.Point(90, y + 76) : Me.TrackBarペインスケール.Size = New System.Drawing.Size(300, 45)
        '
        Me.chkGAF判定値.Name = "chkGAF判定値" : Me.chkGAF判定値.Tag = "実施項目_GAF尺度判定,bit" : Me.chkGAF判定値.Text = "GAF尺度判定"
        Me.chkGAF判定値.Location = New System.Drawing.Point(8, 8) : Me.chkGAF判定値.AutoSize = True
        Me.pnlGAF.Controls.Add(Me.chkGAF判定値)
        Me.pnlGAF.Controls.Add(Me.numGAF尺度判定値)
        Me.pnlGAF.Controls.Add(Me.chkGAF_家族への訪問)
        Me.pnlGAF.Name = "pnlGAF" : Me.pnlGAF.Location = New System.Drawing.Point(8, 8) : Me.pnlGAF.Size = New System.Drawing.Size(400, 40)
        Me.numGAF尺度判定値.Name = "numGAF尺度判定値" : Me.numGAF尺度判定値.Location = New System.Drawing.Point(120, 6) : Me.numGAF尺度判定値.Size = New System.Drawing.Size(50, 19)
        Me.chkGAF_家族への訪問.Name = "chkGAF_家族への訪問" : Me.chkGAF_家族への訪問.Tag = "GAF_家族への訪問,bit" : Me.chkGAF_家族への訪問.Text = "家族への訪問"
        Me.chkGAF_家族への訪問.Location = New System.Drawing.Point(190, 8) : Me.chkGAF_家族への訪問.AutoSize = True
        '
        Me.TabPage日程.Controls.AddRange(New System.Windows.Forms.Control() {Me.Date作成日, Me.Date訪問日, Me.Time訪問日時_開始, Me.Time訪問日時_終了, Me.time次回訪問予定時間_開始, Me.time次回訪問予定時間_終了, Me.cmb訪問者, Me.cmb訪問職種, Me.grp施設名, Me.Ttxtコメント_バイタル, Me.TrackBarペインスケール})
        Me.TabPage実施項目.Controls.Add(Me.pnlGAF)
        Me.Controls.Add(Me.訪問看護)
        Me.Name = "My訪問看護記録書Ⅱ"
        Me.Size = New System.Drawing.Size(760, 560)
        Me.ResumeLayout(False)
    End Sub

    ''' <summary>Remembers which screen holds the panel.</summary>
    Public Sub s_InitPanel(ByVal i画面 As en画面)
        m画面 = i画面
    End Sub

    ''' <summary>Every control whose Tag names a field of the record, for the screen's item list.</summary>
    Public Function f_GetControlList() As ArrayList
        Dim answer As New ArrayList
        AddTagged(Me, answer)
        Return answer
    End Function
    Private Sub AddTagged(ByVal parent As System.Windows.Forms.Control, ByVal list As ArrayList)
        For Each c As System.Windows.Forms.Control In parent.Controls
            If fc.s文字関係.Null2String(c.Tag) <> "" Then list.Add(c)
            If Not (TypeOf c Is MyDate OrElse TypeOf c Is MyTime OrElse TypeOf c Is MyNumeric OrElse TypeOf c Is TransTextbox) Then AddTagged(c, list)
        Next
    End Sub

    ''' <summary>Fills 訪問職種 for a psychiatric or an ordinary visit (as the 記録書Ⅰ screen does).</summary>
    Public Sub s_Set訪問職種(ByVal iIs精神 As Boolean)
        cmb訪問職種.Items.Clear()
        cmb訪問職種.Items.Add(New cComboData("", ""))
        For Each s As String In mComSub.Get訪問看護_訪問職種(iIs精神)
            cmb訪問職種.Items.Add(New cComboData(s, s))
        Next
    End Sub

    ''' <summary>Shows 施設名 and the GAF entry only for psychiatric visits.</summary>
    Public Sub s_SetHokenKubun(ByVal i保険区分 As String, ByVal iIs精神 As Boolean)
        grp施設名.Visible = iIs精神
        pnlGAF.Visible = iIs精神
    End Sub

    ''' <summary>Enables the GAF value only while the judgement is checked and no family visit stands instead.</summary>
    Public Sub s_ReizeDisp(ByVal sender As Object, ByVal e As EventArgs)
        numGAF尺度判定値.Enabled = chkGAF判定値.Checked AndAlso Not chkGAF_家族への訪問.Checked
    End Sub

    ''' <summary>Loads the vitals saved with this record (T_日常業務_バイタル, [訪問看護記録書Ⅱキー] = iFK_バイタル).</summary>
    Public Sub s_LoadData(ByVal adoObj As cAdo, ByVal i記録書キー As String, ByVal iFK_バイタル As String)
        FK_バイタル = fc.s文字関係.Null2String(iFK_バイタル)
        pListバイタルデータ.Clear()
        Dim d As cデータ_バイタル = Nothing
        If FK_バイタル <> "" Then
            Dim sl As New SelectAll("T_日常業務_バイタル", mV4_Ado.SQL_検索_任意のキー("訪問看護記録書Ⅱキー", FK_バイタル), "", adoObj)
            For Each a As cAdo In sl
                d = New cデータ_バイタル
                a.Load_1レコード(d, cデータ_バイタル.MyPublicFieldList)
                Exit For
            Next
        End If
        If d Is Nothing Then d = New cデータ_バイタル
        pListバイタルデータ.Add(d)
        cmb血圧_高.Text = fc.s文字関係.Null2String(d.血圧_高)
        cmb血圧_低.Text = fc.s文字関係.Null2String(d.血圧_低)
        cmb脈拍.Text = fc.s文字関係.Null2String(d.脈拍)
        cmb呼吸.Text = fc.s文字関係.Null2String(d.呼吸)
        cmb酸素.Text = fc.s文字関係.Null2String(d.酸素)
        cmb体温.Text = fc.s文字関係.Null2String(d.体温)
        Dim w As Double = Val(d.体重)
        cmb体重.Text = If(w = 0, "", CStr(Math.Floor(w)))
        cmb体重_小数点第一位.Text = If(w = 0, "", CStr(CInt(Math.Round((w - Math.Floor(w)) * 10))))
        Ttxtコメント_バイタル._MyText = fc.s文字関係.Null2String(d.コメント)
    End Sub

    ''' <summary>Saves the vitals shown (new ones get their key in Saveデータ_SpeciFyTBL) and keeps the key in FK_バイタル.</summary>
    Public Function f_SaveData(ByVal adoObj As cAdo) As Boolean
        Dim d As cデータ_バイタル = If(pListバイタルデータ.Count > 0, pListバイタルデータ(0), New cデータ_バイタル)
        d.訪問看護記録書Ⅱキー = FK_バイタル
        d.FK_利用者 = FK_利用者
        d.記録日時 = Date訪問日._My日付
        If DateJpModule.IsDate(Time訪問日時_開始.Text) Then d.記録日時 = d.記録日時.Date.Add(CDate(Time訪問日時_開始.Text).TimeOfDay)
        d.血圧_高 = cmb血圧_高.Text
        d.血圧_低 = cmb血圧_低.Text
        d.脈拍 = cmb脈拍.Text
        d.呼吸 = cmb呼吸.Text
        d.酸素 = cmb酸素.Text
        d.体温 = cmb体温.Text
        d.体重 = CStr(Val(cmb体重.Text) + Val(cmb体重_小数点第一位.Text) / 10)
        d.コメント = Ttxtコメント_バイタル._MyText
        Dim own As Boolean = adoObj Is Nothing
        If own Then adoObj = New cAdo(False)
        Try
            Dim list As New List(Of cデータ_バイタル) From {d}
            cデータ_バイタル.Saveデータ_SpeciFyTBL(adoObj, list, "T_日常業務_バイタル")
        Catch ex As Exception
            MsgBox(ex.Message)
            Return False
        Finally
            If own Then adoObj.Close()
        End Try
        pListバイタルデータ.Clear()
        pListバイタルデータ.Add(d)
        FK_バイタル = d.訪問看護記録書Ⅱキー
        Return True
    End Function

    Private Sub AnyValue_Changed(ByVal sender As Object, ByVal e As EventArgs) Handles _
            cmb訪問者.TextChanged, cmb訪問職種.SelectedIndexChanged, txt施設名.TextChanged,
            cmb血圧_高.TextChanged, cmb血圧_低.TextChanged, cmb脈拍.TextChanged, cmb呼吸.TextChanged,
            cmb酸素.TextChanged, cmb体温.TextChanged, cmb体重.TextChanged, cmb体重_小数点第一位.TextChanged,
            TrackBarペインスケール.ValueChanged, chkGAF判定値.CheckedChanged, chkGAF_家族への訪問.CheckedChanged
        If TypeOf sender Is System.Windows.Forms.CheckBox Then s_ReizeDisp(sender, e)
        If _IsInvokeClear中 OrElse _IsMyプログラム開始中 OrElse _IsInvokeData2Screen中 Then Return
        RaiseEvent _MyValueChanged(sender, e)
    End Sub
End Class

''' <summary>The 記録書Ⅱ panel as placed on the 提供サービス計画書 screen.</summary>
Public Class My訪問看護記録書Ⅱ_提供S計画
    Inherits My訪問看護記録書Ⅱ
End Class
