' The order of a user's other medical public expenses in its plainest form, written from its caller c利用者_医療保険_公費画面 (which fills list法別番号_その他公費 with the 法別番号, labelled "番号 (名称)") and from cCashRiyosya.GetKohiInf_IryoN, which reads the order back from M_利用者_個人.医療保険_公費優先度 (EncodeChar'd, comma-separated, element 0 unused; position t gives 優先度 t + 20).

Public Class dlg優先度設定２_医療保険
    Inherits System.Windows.Forms.Form

    Private ReadOnly mFK_利用者 As String

    Public Sub New(ByVal iFK_利用者 As String)
        InitializeComponent()
        mFK_利用者 = iFK_利用者
    End Sub

    Private Sub btn上へ_Click(sender As Object, e As EventArgs) Handles btn上へ.Click
        Move選択行(-1)
    End Sub

    Private Sub btn下へ_Click(sender As Object, e As EventArgs) Handles btn下へ.Click
        Move選択行(1)
    End Sub

    Private Sub Move選択行(ByVal offset As Integer)
        With list法別番号_その他公費
            Dim i As Integer = .SelectedIndex
            If i < 0 OrElse i + offset < 0 OrElse i + offset >= .Items.Count Then Exit Sub
            Dim item As Object = .Items(i)
            .Items.RemoveAt(i)
            .Items.Insert(i + offset, item)
            .SelectedIndex = i + offset
        End With
    End Sub

    ''' <summary>Stores the order shown (the 法別番号 before each label's first space) for the user, then closes with OK.</summary>
    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        Dim sb As New System.Text.StringBuilder
        For Each item As Object In list法別番号_その他公費.Items
            Dim text As String = Trim(CStr(item))
            Dim sp As Integer = InStr(text, " ")
            If sp > 0 Then text = Mid(text, 1, sp - 1)
            sb.Append(",").Append(text)
        Next

        Dim ado As cAdo = mLock.LockDB()
        Dim isOK As Boolean = False
        Try
            ado.GetRs_Update("M_利用者_個人", String.Format(" [PK_利用者] = '{0}' ", Replace(mFK_利用者, "'", "''")))
            If Not ado.EOF Then
                ado.SetString("医療保険_公費優先度", fc.s文字関係.EncodeChar(sb.ToString(), True))
                ado.Update()
            End If
            isOK = True
        Finally
            If isOK Then mLock.UnLockDB(ado) Else mLock.CancelLockDB(ado)
        End Try

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.list法別番号_その他公費 = New System.Windows.Forms.ListBox()
        Me.btn上へ = New System.Windows.Forms.Button()
        Me.btn下へ = New System.Windows.Forms.Button()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(396, 20)
        Me.Label1.Text = "その他公費の優先順位（上ほど優先）"
        Me.list法別番号_その他公費.Location = New System.Drawing.Point(12, 32)
        Me.list法別番号_その他公費.Name = "list法別番号_その他公費"
        Me.list法別番号_その他公費.Size = New System.Drawing.Size(300, 184)
        Me.btn上へ.Location = New System.Drawing.Point(320, 32)
        Me.btn上へ.Name = "btn上へ"
        Me.btn上へ.Size = New System.Drawing.Size(88, 28)
        Me.btn上へ.Text = "上へ"
        Me.btn上へ.UseVisualStyleBackColor = True
        Me.btn下へ.Location = New System.Drawing.Point(320, 66)
        Me.btn下へ.Name = "btn下へ"
        Me.btn下へ.Size = New System.Drawing.Size(88, 28)
        Me.btn下へ.Text = "下へ"
        Me.btn下へ.UseVisualStyleBackColor = True
        Me.OK_Button.Location = New System.Drawing.Point(220, 226)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(92, 28)
        Me.OK_Button.Text = "OK"
        Me.OK_Button.UseVisualStyleBackColor = True
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(316, 226)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(92, 28)
        Me.Cancel_Button.Text = "キャンセル"
        Me.Cancel_Button.UseVisualStyleBackColor = True
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(420, 266)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.list法別番号_その他公費)
        Me.Controls.Add(Me.btn上へ)
        Me.Controls.Add(Me.btn下へ)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.Cancel_Button)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlg優先度設定２_医療保険"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "医療保険 公費の優先度設定"
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents list法別番号_その他公費 As System.Windows.Forms.ListBox
    Friend WithEvents btn上へ As System.Windows.Forms.Button
    Friend WithEvents btn下へ As System.Windows.Forms.Button
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button

End Class
