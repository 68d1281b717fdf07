' Written from its caller (dlg機能訓練記録_基本設定's detail grid: 対象年月日, 機能訓練記録_詳細, 機能訓練計画書_基本 in; Cancel, or OK with the edited line in 機能訓練記録_詳細, or 削除_機能訓練記録_詳細 set) and the line class cデータ_機能訓練記録02_詳細.

''' <summary>
''' Records one training line of the day: done (2.実施) or stopped (3.中止) and why, reporter, start and end
''' time, strength / amount / sets, Borg scale, achievement and a note. It edits a copy; OK hands the copy
''' back in 機能訓練記録_詳細, 削除 hands the line in 削除_機能訓練記録_詳細 so the caller clears its results.
''' </summary>
Public Class dlg機能訓練記録_詳細設定
    Inherits System.Windows.Forms.Form

    Public 対象年月日 As Date
    Public 機能訓練記録_詳細 As cデータ_機能訓練記録02_詳細
    Public 機能訓練計画書_基本 As cデータ_提供サービス計画_機能訓練計画01_基本
    Public 削除_機能訓練記録_詳細 As cデータ_機能訓練記録02_詳細

    Private mEdit As cデータ_機能訓練記録02_詳細

    Friend WithEvents lbl訓練内容 As System.Windows.Forms.Label
    Friend WithEvents rdo実施 As System.Windows.Forms.RadioButton
    Friend WithEvents rdo中止 As System.Windows.Forms.RadioButton
    Friend WithEvents txt中止理由 As System.Windows.Forms.TextBox
    Friend WithEvents txt報告者 As System.Windows.Forms.TextBox
    Friend WithEvents time開始時刻 As MyTime
    Friend WithEvents time終了時刻 As MyTime
    Friend WithEvents txt結果_強度 As System.Windows.Forms.TextBox
    Friend WithEvents txt結果_量 As System.Windows.Forms.TextBox
    Friend WithEvents txt結果_セット As System.Windows.Forms.TextBox
    Friend WithEvents txtボルグスケール As System.Windows.Forms.TextBox
    Friend WithEvents txt達成度 As System.Windows.Forms.TextBox
    Friend WithEvents txt特記事項 As System.Windows.Forms.TextBox
    Friend WithEvents btn削除 As System.Windows.Forms.Button
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lbl訓練内容 = New System.Windows.Forms.Label
        Me.rdo実施 = New System.Windows.Forms.RadioButton
        Me.rdo中止 = New System.Windows.Forms.RadioButton
        Me.txt中止理由 = New System.Windows.Forms.TextBox
        Me.txt報告者 = New System.Windows.Forms.TextBox
        Me.time開始時刻 = New MyTime
        Me.time終了時刻 = New MyTime
        Me.txt結果_強度 = New System.Windows.Forms.TextBox
        Me.txt結果_量 = New System.Windows.Forms.TextBox
        Me.txt結果_セット = New System.Windows.Forms.TextBox
        Me.txtボルグスケール = New System.Windows.Forms.TextBox
        Me.txt達成度 = New System.Windows.Forms.TextBox
        Me.txt特記事項 = New System.Windows.Forms.TextBox
        Me.btn削除 = New System.Windows.Forms.Button
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.SuspendLayout()
        Me.lbl訓練内容.Location = New System.Drawing.Point(12, 12) : Me.lbl訓練内容.Size = New System.Drawing.Size(400, 18)
        Me.rdo実施.Text = "実施" : Me.rdo実施.AutoSize = True : Me.rdo実施.Location = New System.Drawing.Point(110, 36)
        Me.rdo中止.Text = "中止" : Me.rdo中止.AutoSize = True : Me.rdo中止.Location = New System.Drawing.Point(170, 36)
        Dim labels() As String = {"中止理由", "報告者", "開始時刻", "終了時刻", "強度", "量", "セット", "ボルグスケール", "達成度", "特記事項"}
        Dim ctls() As System.Windows.Forms.Control = {txt中止理由, txt報告者, time開始時刻, time終了時刻, txt結果_強度, txt結果_量, txt結果_セット, txtボルグスケール, txt達成度, txt特記事項}
        Me.Controls.Add(New System.Windows.Forms.Label With {.Text = "実施状況", .AutoSize = True, .Location = New System.Drawing.Point(12, 38)})
        For i As Integer = 0 To labels.Length - 1
            Me.Controls.Add(New System.Windows.Forms.Label With {.Text = labels(i), .AutoSize = True, .Location = New System.Drawing.Point(12, 67 + i * 26)})
            ctls(i).Location = New System.Drawing.Point(110, 64 + i * 26)
            ctls(i).Size = New System.Drawing.Size(If(TypeOf ctls(i) Is MyTime, 60, 300), 19)
            Me.Controls.Add(ctls(i))
        Next
        Dim y As Integer = 64 + labels.Length * 26 + 8
        Me.btn削除.Text = "削除" : Me.btn削除.Location = New System.Drawing.Point(12, y) : Me.btn削除.Size = New System.Drawing.Size(75, 23)
        Me.OK_Button.Text = "OK" : Me.OK_Button.Location = New System.Drawing.Point(254, y) : Me.OK_Button.Size = New System.Drawing.Size(75, 23)
        Me.Cancel_Button.Text = "キャンセル" : Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(335, y) : Me.Cancel_Button.Size = New System.Drawing.Size(75, 23)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lbl訓練内容, Me.rdo実施, Me.rdo中止, Me.btn削除, Me.OK_Button, Me.Cancel_Button})
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(424, y + 35)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False : Me.MinimizeBox = False : Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Name = "dlg機能訓練記録_詳細設定"
        Me.Text = "機能訓練記録（詳細）"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Private Shared Function HM(ByVal d As DateTime) As String
        If mAdo.isNullDate(d) Then Return ""
        Return d.ToString("HH:mm")
    End Function

    Private Sub dlg機能訓練記録_詳細設定_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        mEdit = 機能訓練記録_詳細.Clone()
        Dim master = mEdit._p機能訓練マスター
        lbl訓練内容.Text = fc.d日付関係.和暦YMD(対象年月日, False) & "　" & If(master Is Nothing, "", master.ToString)
        rdo実施.Checked = Microsoft.VisualBasic.Left(fc.s文字関係.Null2String(mEdit.実施状況), 1) = CStr(CInt(cデータ_機能訓練記録02_詳細.enum実施状況.実施する))
        rdo中止.Checked = Microsoft.VisualBasic.Left(fc.s文字関係.Null2String(mEdit.実施状況), 1) = CStr(CInt(cデータ_機能訓練記録02_詳細.enum実施状況.中止する))
        txt中止理由.Text = fc.s文字関係.Null2String(mEdit.中止理由)
        txt報告者.Text = fc.s文字関係.Null2String(mEdit.報告者)
        time開始時刻.Text = HM(mEdit.開始時刻)
        time終了時刻.Text = HM(mEdit.終了時刻)
        txt結果_強度.Text = fc.s文字関係.Null2String(mEdit.結果_強度)
        txt結果_量.Text = fc.s文字関係.Null2String(mEdit.結果_量)
        txt結果_セット.Text = fc.s文字関係.Null2String(mEdit.結果_セット)
        txtボルグスケール.Text = fc.s文字関係.Null2String(mEdit.ボルグスケール)
        txt達成度.Text = fc.s文字関係.Null2String(mEdit.達成度)
        txt特記事項.Text = fc.s文字関係.Null2String(mEdit.特記事項)
        btn削除.Enabled = "" <> fc.s文字関係.Null2String(機能訓練記録_詳細.実施状況)
    End Sub

    Private Function ToTime(ByVal s As String) As DateTime
        If Not DateJpModule.IsDate(s) Then Return Nothing
        Return 対象年月日.Date.Add(CDate(s).TimeOfDay)
    End Function

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        If Not rdo実施.Checked AndAlso Not rdo中止.Checked Then MsgBox("実施状況を選択してください。") : Return
        With mEdit
            .実施状況 = If(rdo実施.Checked, CInt(cデータ_機能訓練記録02_詳細.enum実施状況.実施する) & ".実施", CInt(cデータ_機能訓練記録02_詳細.enum実施状況.中止する) & ".中止")
            .中止理由 = If(rdo中止.Checked, txt中止理由.Text.Trim, "")
            .報告者 = txt報告者.Text.Trim
            .開始時刻 = ToTime(time開始時刻.Text)
            .終了時刻 = ToTime(time終了時刻.Text)
            .結果_強度 = txt結果_強度.Text.Trim
            .結果_量 = txt結果_量.Text.Trim
            .結果_セット = txt結果_セット.Text.Trim
            .ボルグスケール = txtボルグスケール.Text.Trim
            .達成度 = txt達成度.Text.Trim
            .特記事項 = txt特記事項.Text.Trim
        End With
        機能訓練記録_詳細 = mEdit
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btn削除_Click(sender As Object, e As EventArgs) Handles btn削除.Click
        If MsgBox("この訓練の記録を削除しますか？", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Return
        削除_機能訓練記録_詳細 = 機能訓練記録_詳細
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub
End Class
