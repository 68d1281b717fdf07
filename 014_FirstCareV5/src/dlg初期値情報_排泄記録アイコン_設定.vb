' Written from its callers on the record-settings screen (New("") adds a set, New(更新キー) edits the clicked row; the list is redrawn after the dialog) and the record class cデータ_記録設定_排泄アイコン (table M_記録設定_排泄アイコン), whose フィールド1-6 the list draws as 大小中 / 左右内.

''' <summary>
''' Adds, edits or deletes one excretion-icon set: its name, the values it enters (排泄用具, 排尿量, 排尿形態,
''' 排便量, 排便形態, 失禁, コメント) and the six icon texts (フィールド1-6: 大, 小, 中 above the line, 左, 右, 内 below).
''' </summary>
Public Class dlg初期値情報_排泄記録アイコン_設定
    Inherits System.Windows.Forms.Form

    Private ReadOnly m更新キー As String
    Private mData As cデータ_記録設定_排泄アイコン
    Private mIsNew As Boolean

    Private ReadOnly mLabels() As String = {"セット名", "排泄用具", "排尿量", "排尿形態", "排便量", "排便形態", "失禁", "コメント", "アイコン 大", "アイコン 小", "アイコン 中", "アイコン 左", "アイコン 右", "アイコン 内"}
    Friend WithEvents txtセット名 As System.Windows.Forms.TextBox
    Friend WithEvents txt排泄用具 As System.Windows.Forms.TextBox
    Friend WithEvents txt排尿量 As System.Windows.Forms.TextBox
    Friend WithEvents txt排尿形態 As System.Windows.Forms.TextBox
    Friend WithEvents txt排便量 As System.Windows.Forms.TextBox
    Friend WithEvents txt排便形態 As System.Windows.Forms.TextBox
    Friend WithEvents txt失禁 As System.Windows.Forms.TextBox
    Friend WithEvents txtコメント As System.Windows.Forms.TextBox
    Friend WithEvents txtフィールド1 As System.Windows.Forms.TextBox
    Friend WithEvents txtフィールド2 As System.Windows.Forms.TextBox
    Friend WithEvents txtフィールド3 As System.Windows.Forms.TextBox
    Friend WithEvents txtフィールド4 As System.Windows.Forms.TextBox
    Friend WithEvents txtフィールド5 As System.Windows.Forms.TextBox
    Friend WithEvents txtフィールド6 As System.Windows.Forms.TextBox
    Friend WithEvents btn削除 As System.Windows.Forms.Button
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button

    Public Sub New(ByVal i更新キー As String)
        m更新キー = fc.s文字関係.Null2String(i更新キー)
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtセット名 = New System.Windows.Forms.TextBox
        Me.txt排泄用具 = New System.Windows.Forms.TextBox
        Me.txt排尿量 = New System.Windows.Forms.TextBox
        Me.txt排尿形態 = New System.Windows.Forms.TextBox
        Me.txt排便量 = New System.Windows.Forms.TextBox
        Me.txt排便形態 = New System.Windows.Forms.TextBox
        Me.txt失禁 = New System.Windows.Forms.TextBox
        Me.txtコメント = New System.Windows.Forms.TextBox
        Me.txtフィールド1 = New System.Windows.Forms.TextBox
        Me.txtフィールド2 = New System.Windows.Forms.TextBox
        Me.txtフィールド3 = New System.Windows.Forms.TextBox
        Me.txtフィールド4 = New System.Windows.Forms.TextBox
        Me.txtフィールド5 = New System.Windows.Forms.TextBox
        Me.txtフィールド6 = New System.Windows.Forms.TextBox
        Me.btn削除 = New System.Windows.Forms.Button
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.SuspendLayout()
        Dim boxes() As System.Windows.Forms.TextBox = Boxes一覧()
        For i As Integer = 0 To boxes.Length - 1
            Me.Controls.Add(New System.Windows.Forms.Label With {.Text = mLabels(i), .AutoSize = True, .Location = New System.Drawing.Point(12, 15 + i * 26)})
            boxes(i).Location = New System.Drawing.Point(100, 12 + i * 26)
            boxes(i).Size = New System.Drawing.Size(If(i < 8, 240, 40), 19)
            Me.Controls.Add(boxes(i))
        Next
        Dim y As Integer = 12 + boxes.Length * 26 + 8
        Me.btn削除.Text = "削除" : Me.btn削除.Location = New System.Drawing.Point(12, y) : Me.btn削除.Size = New System.Drawing.Size(75, 23)
        Me.OK_Button.Text = "OK" : Me.OK_Button.Location = New System.Drawing.Point(184, y) : Me.OK_Button.Size = New System.Drawing.Size(75, 23)
        Me.Cancel_Button.Text = "キャンセル" : Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(265, y) : Me.Cancel_Button.Size = New System.Drawing.Size(75, 23)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.btn削除, Me.OK_Button, Me.Cancel_Button})
        Me.AcceptButton = Me.OK_Button
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(354, y + 35)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False : Me.MinimizeBox = False : Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Name = "dlg初期値情報_排泄記録アイコン_設定"
        Me.Text = "排泄記録アイコンの設定"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Private Function Boxes一覧() As System.Windows.Forms.TextBox()
        Return {txtセット名, txt排泄用具, txt排尿量, txt排尿形態, txt排便量, txt排便形態, txt失禁, txtコメント, txtフィールド1, txtフィールド2, txtフィールド3, txtフィールド4, txtフィールド5, txtフィールド6}
    End Function

    Private Sub dlg初期値情報_排泄記録アイコン_設定_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim list As List(Of cデータ_記録設定_排泄アイコン) = cデータ_基本.MakeリストOf基本データ(Of cデータ_記録設定_排泄アイコン)("M_記録設定_排泄アイコン", "", "登録seq番号", "")
        mData = Nothing
        If "" <> m更新キー Then mData = list.FirstOrDefault(Function(x) x.更新キー = m更新キー)
        mIsNew = mData Is Nothing
        If mIsNew Then
            ' A new set goes after the last one.
            mData = New cデータ_記録設定_排泄アイコン
            mData.登録seq番号 = If(list.Count = 0, 1, list.Max(Function(x) x.登録seq番号) + 1)
            mData.セットNo = If(list.Count = 0, 1, list.Max(Function(x) x.セットNo) + 1)
        End If
        btn削除.Enabled = Not mIsNew
        With mData
            Dim values() As String = {.セット名, .排泄用具, .排尿量, .排尿形態, .排便量, .排便形態, .失禁, .コメント, .フィールド1, .フィールド2, .フィールド3, .フィールド4, .フィールド5, .フィールド6}
            Dim boxes() As System.Windows.Forms.TextBox = Boxes一覧()
            For i As Integer = 0 To boxes.Length - 1
                boxes(i).Text = fc.s文字関係.Null2String(values(i))
            Next
        End With
    End Sub

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        If "" = txtセット名.Text.Trim Then MsgBox("セット名を入力してください。") : txtセット名.Focus() : Return
        With mData
            .セット名 = txtセット名.Text.Trim
            .排泄用具 = txt排泄用具.Text.Trim
            .排尿量 = txt排尿量.Text.Trim
            .排尿形態 = txt排尿形態.Text.Trim
            .排便量 = txt排便量.Text.Trim
            .排便形態 = txt排便形態.Text.Trim
            .失禁 = txt失禁.Text.Trim
            .コメント = txtコメント.Text.Trim
            .フィールド1 = txtフィールド1.Text.Trim
            .フィールド2 = txtフィールド2.Text.Trim
            .フィールド3 = txtフィールド3.Text.Trim
            .フィールド4 = txtフィールド4.Text.Trim
            .フィールド5 = txtフィールド5.Text.Trim
            .フィールド6 = txtフィールド6.Text.Trim
        End With
        If Not mData.SaveData(mIsNew) Then Return
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btn削除_Click(sender As Object, e As EventArgs) Handles btn削除.Click
        If MsgBox("このアイコンセットを削除しますか？", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Return
        If Not mData.DeleteData() Then Return
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub
End Class
