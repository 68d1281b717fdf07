' Written from its caller (cデータ_ケア記録用_経過記録.CreateDlgケア記録: New(設定画面ID), Is新規, mdata), its siblings dケア記録_入浴 / dケア記録_バイタル and the fields of cデータ_ケア記録用_経過記録 (支援経過内容 kept encoded, shown through DecodeChar).

''' <summary>
''' The care-record dialog of one progress record: date and time, reporter, place, kind, the text and
''' the print options. OK saves the record, 削除 deletes it; both return OK so the caller reads its list again.
''' </summary>
Public Class dケア記録_経過記録
    Inherits System.Windows.Forms.Form

    Public Is新規 As Boolean
    Public mdata As cデータ_ケア記録用_経過記録

    Private ReadOnly m設定画面ID As String

    Friend WithEvents lbl利用者 As System.Windows.Forms.Label
    Friend WithEvents dtp記録日時 As System.Windows.Forms.DateTimePicker
    Friend WithEvents cmb職員 As System.Windows.Forms.ComboBox
    Friend WithEvents txt場所 As System.Windows.Forms.TextBox
    Friend WithEvents txt分類 As System.Windows.Forms.TextBox
    Friend WithEvents txt内容 As System.Windows.Forms.TextBox
    Friend WithEvents chk強調印字 As System.Windows.Forms.CheckBox
    Friend WithEvents chk印刷 As System.Windows.Forms.CheckBox
    Friend WithEvents btn削除 As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnキャンセル As System.Windows.Forms.Button

    Public Sub New(ByVal 設定画面ID As String)
        InitializeComponent()
        m設定画面ID = If(設定画面ID, "")
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lbl利用者 = New System.Windows.Forms.Label
        Me.dtp記録日時 = New System.Windows.Forms.DateTimePicker
        Me.cmb職員 = New System.Windows.Forms.ComboBox
        Me.txt場所 = New System.Windows.Forms.TextBox
        Me.txt分類 = New System.Windows.Forms.TextBox
        Me.txt内容 = New System.Windows.Forms.TextBox
        Me.chk強調印字 = New System.Windows.Forms.CheckBox
        Me.chk印刷 = New System.Windows.Forms.CheckBox
        Me.btn削除 = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnキャンセル = New System.Windows.Forms.Button
        Me.SuspendLayout()
        Me.lbl利用者.Location = New System.Drawing.Point(12, 12) : Me.lbl利用者.Size = New System.Drawing.Size(400, 18)
        Dim labels() As String = {"記録日時", "報告者", "場所", "分類"}
        Dim ctls() As System.Windows.Forms.Control = {dtp記録日時, cmb職員, txt場所, txt分類}
        For i As Integer = 0 To labels.Length - 1
            Me.Controls.Add(New System.Windows.Forms.Label With {.Text = labels(i), .AutoSize = True, .Location = New System.Drawing.Point(12, 41 + i * 26)})
            ctls(i).Location = New System.Drawing.Point(80, 38 + i * 26)
            ctls(i).Size = New System.Drawing.Size(200, 19)
            Me.Controls.Add(ctls(i))
        Next
        Me.dtp記録日時.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp記録日時.CustomFormat = "yyyy/MM/dd HH:mm"
        Me.cmb職員.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Controls.Add(New System.Windows.Forms.Label With {.Text = "内容", .AutoSize = True, .Location = New System.Drawing.Point(12, 145)})
        Me.txt内容.Multiline = True : Me.txt内容.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt内容.Location = New System.Drawing.Point(80, 142) : Me.txt内容.Size = New System.Drawing.Size(420, 160)
        Me.chk強調印字.Text = "強調して印字する" : Me.chk強調印字.AutoSize = True : Me.chk強調印字.Location = New System.Drawing.Point(80, 310)
        Me.chk印刷.Text = "経過記録に印刷する" : Me.chk印刷.AutoSize = True : Me.chk印刷.Location = New System.Drawing.Point(240, 310)
        Me.btn削除.Text = "削除" : Me.btn削除.Location = New System.Drawing.Point(12, 340) : Me.btn削除.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.Text = "OK" : Me.btnOK.Location = New System.Drawing.Point(344, 340) : Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnキャンセル.Text = "キャンセル" : Me.btnキャンセル.Location = New System.Drawing.Point(425, 340) : Me.btnキャンセル.Size = New System.Drawing.Size(75, 23)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lbl利用者, Me.txt内容, Me.chk強調印字, Me.chk印刷, Me.btn削除, Me.btnOK, Me.btnキャンセル})
        Me.ClientSize = New System.Drawing.Size(512, 374)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False : Me.MinimizeBox = False : Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Name = "dケア記録_経過記録"
        Me.Text = "経過記録"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Private Sub dケア記録_経過記録_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If mdata Is Nothing Then mdata = New cデータ_ケア記録用_経過記録
        With mdata
            If Is新規 AndAlso "" = If(.FK_利用者, "") Then .FK_利用者 = If(mFirstCare_共通情報.Selected利用者Key, "")
            Dim 記録時 As Date = If(mAdo.isNullDate(.年月日), Date.Now, .年月日.Date.Add(If(mAdo.isNullDate(.時刻), Date.Now.TimeOfDay, .時刻.TimeOfDay)))
            lbl利用者.Text = "利用者：" & mCashManager.Get利用者情報(.FK_利用者).simei
            dtp記録日時.Value = 記録時
            cmb職員.Items.Clear()
            cmb職員.Items.Add(New cComboData("", ""))
            Dim s職員 As String = If("" = If(.報告者, ""), PropRes.LoginUserId, .報告者)
            For Each s As cデータ_ログイン In mCashManager.mSyokuinJoho
                If s Is Nothing OrElse Not s.IsYuko Then Continue For
                Dim item As New cComboData(s.氏名, s.SyokuinCode)
                cmb職員.Items.Add(item)
                If s.SyokuinCode = s職員 Then cmb職員.SelectedItem = item
            Next
            txt場所.Text = If(.場所, "")
            txt分類.Text = If(.分類, "")
            txt内容.Text = .表示用Decoded支援経過内容
            chk強調印字.Checked = "1" = If(.強調印字オプション, "")
            ' A new record is printed unless unticked (印刷オプション "1" is what the report prints).
            chk印刷.Checked = Is新規 OrElse "1" = If(.印刷オプション, "")
        End With
        btn削除.Visible = Not Is新規
    End Sub

    Private Function Save() As Boolean
        If "" = If(mdata.FK_利用者, "") Then MsgBox("利用者が選ばれていません。", MsgBoxStyle.Exclamation) : Return False
        If "" = cComboData.get__pValue(cmb職員) Then MsgBox("報告者を選んでください。", MsgBoxStyle.Exclamation) : Return False
        With mdata
            Dim v As Date = dtp記録日時.Value
            .年月日 = v.Date
            .時刻 = New Date(v.Year, v.Month, v.Day, v.Hour, v.Minute, 0)
            .報告者 = cComboData.get__pValue(cmb職員)
            .姓名 = mCashManager.Get利用者情報(.FK_利用者).simei
            .場所 = txt場所.Text.Trim
            .分類 = txt分類.Text.Trim
            .支援経過内容 = fc.s文字関係.EncodeChar(txt内容.Text, True)
            .強調印字オプション = If(chk強調印字.Checked, "1", "")
            .印刷オプション = If(chk印刷.Checked, "1", "")
            If Is新規 AndAlso "" = If(.設定画面ID, "") Then .設定画面ID = m設定画面ID
            ' A record made in 居宅支援 mode is the care manager's (43), which that mode's search looks for.
            If Is新規 AndAlso fc.Is居宅支援モード Then .サービス種類 = "43"
        End With
        Return mdata.SaveData(Is新規)
    End Function

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        If Not Save() Then Exit Sub
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btn削除_Click(sender As Object, e As EventArgs) Handles btn削除.Click
        If MsgBox("この経過記録を削除しますか？", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) <> MsgBoxResult.Yes Then Exit Sub
        If Not mdata.DeleteData() Then Exit Sub
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnキャンセル_Click(sender As Object, e As EventArgs) Handles btnキャンセル.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
End Class
