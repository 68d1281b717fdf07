' Written from its caller (cレポート一覧.Click_設定) and what 発行 reads: M_初期値情報 日常業務_レポート_ファイル名 / _ファイル名_日付形式 and PropIni.日常業務_レポート_保存フォルダ; laid out like d文字色説明設定.

''' <summary>
''' Sets where the daily-work report files go: the file name (M_初期値情報 日常業務_レポート_ファイル名), the
''' date form appended to it (日常業務_レポート_ファイル名_日付形式, cファイル名_共通.en_日付形式) and the save
''' folder of this PC (PropIni 日常業務 / レポート_保存フォルダ). OK writes them and refreshes the cache.
''' </summary>
Public Class dレポート_出力_設定画面
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblファイル名 As System.Windows.Forms.Label
    Friend WithEvents txtファイル名 As System.Windows.Forms.TextBox
    Friend WithEvents lbl日付形式 As System.Windows.Forms.Label
    Friend WithEvents cmb日付形式 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl保存フォルダ As System.Windows.Forms.Label
    Friend WithEvents txt保存フォルダ As System.Windows.Forms.TextBox
    Friend WithEvents btn参照 As System.Windows.Forms.Button
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblファイル名 = New System.Windows.Forms.Label
        Me.txtファイル名 = New System.Windows.Forms.TextBox
        Me.lbl日付形式 = New System.Windows.Forms.Label
        Me.cmb日付形式 = New System.Windows.Forms.ComboBox
        Me.lbl保存フォルダ = New System.Windows.Forms.Label
        Me.txt保存フォルダ = New System.Windows.Forms.TextBox
        Me.btn参照 = New System.Windows.Forms.Button
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.SuspendLayout()
        Me.lblファイル名.Text = "ファイル名" : Me.lblファイル名.Location = New System.Drawing.Point(12, 15) : Me.lblファイル名.AutoSize = True
        Me.txtファイル名.Location = New System.Drawing.Point(100, 12) : Me.txtファイル名.Size = New System.Drawing.Size(260, 19)
        Me.lbl日付形式.Text = "日付形式" : Me.lbl日付形式.Location = New System.Drawing.Point(12, 43) : Me.lbl日付形式.AutoSize = True
        Me.cmb日付形式.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb日付形式.Items.AddRange(New Object() {"西暦", "和暦", "和暦短縮"})
        Me.cmb日付形式.Location = New System.Drawing.Point(100, 40) : Me.cmb日付形式.Size = New System.Drawing.Size(120, 20)
        Me.lbl保存フォルダ.Text = "保存フォルダ" : Me.lbl保存フォルダ.Location = New System.Drawing.Point(12, 71) : Me.lbl保存フォルダ.AutoSize = True
        Me.txt保存フォルダ.Location = New System.Drawing.Point(100, 68) : Me.txt保存フォルダ.Size = New System.Drawing.Size(260, 19)
        Me.btn参照.Text = "参照" : Me.btn参照.Location = New System.Drawing.Point(366, 66) : Me.btn参照.Size = New System.Drawing.Size(50, 23)
        Me.OK_Button.Text = "OK" : Me.OK_Button.Location = New System.Drawing.Point(260, 104) : Me.OK_Button.Size = New System.Drawing.Size(75, 23)
        Me.Cancel_Button.Text = "キャンセル" : Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(341, 104) : Me.Cancel_Button.Size = New System.Drawing.Size(75, 23)
        Me.AcceptButton = Me.OK_Button
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(430, 140)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblファイル名, Me.txtファイル名, Me.lbl日付形式, Me.cmb日付形式, Me.lbl保存フォルダ, Me.txt保存フォルダ, Me.btn参照, Me.OK_Button, Me.Cancel_Button})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False : Me.MinimizeBox = False : Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Name = "dレポート_出力_設定画面"
        Me.Text = "レポート出力の設定"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Private Sub dレポート_出力_設定画面_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txtファイル名.Text = fc.s文字関係.Null2String(mCashManager.m初期値情報.日常業務_レポート_ファイル名)
        cmb日付形式.SelectedIndex = CInt(cファイル名_共通.IntTo_en_日付形式(mCashManager.m初期値情報.日常業務_レポート_ファイル名_日付形式))
        txt保存フォルダ.Text = FCLib.PropIni.日常業務_レポート_保存フォルダ
    End Sub

    Private Sub btn参照_Click(sender As Object, e As EventArgs) Handles btn参照.Click
        Using dlg As New System.Windows.Forms.FolderBrowserDialog
            dlg.SelectedPath = txt保存フォルダ.Text
            If dlg.ShowDialog(Me) = DialogResult.OK Then txt保存フォルダ.Text = dlg.SelectedPath
        End Using
    End Sub

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        Dim name As String = txtファイル名.Text.Trim
        Dim form As Integer = Math.Max(0, cmb日付形式.SelectedIndex)
        Dim ok As Boolean = fc.AdoObj_Upd.LockありのDB更新(Function(adoObj As cAdo)
                                                             adoObj.GetRs_Update("M_初期値情報", "")
                                                             Do While Not adoObj.EOF
                                                                 adoObj.SetString("日常業務_レポート_ファイル名", name)
                                                                 adoObj.SetInt("日常業務_レポート_ファイル名_日付形式", form)
                                                                 adoObj.Update()
                                                                 adoObj.MoveNext()
                                                             Loop
                                                             Return True
                                                         End Function)
        If Not ok Then Exit Sub
        mCashManager.m初期値情報.日常業務_レポート_ファイル名 = name
        mCashManager.m初期値情報.日常業務_レポート_ファイル名_日付形式 = form
        FCLib.PropIni.日常業務_レポート_保存フォルダ = txt保存フォルダ.Text.Trim
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub
End Class
