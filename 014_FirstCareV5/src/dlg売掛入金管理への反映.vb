' The confirmation of the users whose billing is reflected into 売掛入金管理, in its plainest form, written from its caller c画面_利用者請求: it shows the queued rows of 利用者_売掛入金データ_追加リスト and _更新リスト, all checked; on OK the rows left unchecked are taken out of those lists (the caller puts the users no longer listed back to their saved data), on Cancel nothing is reflected.

Public Class dlg売掛入金管理への反映
    Inherits System.Windows.Forms.Form

    Public Property 利用者_売掛入金データ_更新リスト As List(Of cV4_データ_売掛入金)
    Public Property 利用者_売掛入金データ_追加リスト As List(Of cV4_データ_売掛入金)

    ''' <summary>One row of the list: the queued data and whether it is an addition.</summary>
    Private Class c行
        Public データ As cV4_データ_売掛入金
        Public Is追加 As Boolean
        Public Overrides Function ToString() As String
            Return If(Is追加, "【追加】", "【更新】") & mCashManager.Get利用者情報(データ.FK_利用者).simei
        End Function
    End Class

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub dlg売掛入金管理への反映_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lst利用者.Items.Clear()
        If 利用者_売掛入金データ_追加リスト IsNot Nothing Then
            For Each d As cV4_データ_売掛入金 In 利用者_売掛入金データ_追加リスト
                lst利用者.Items.Add(New c行 With {.データ = d, .Is追加 = True}, True)
            Next
        End If
        If 利用者_売掛入金データ_更新リスト IsNot Nothing Then
            For Each d As cV4_データ_売掛入金 In 利用者_売掛入金データ_更新リスト
                lst利用者.Items.Add(New c行 With {.データ = d, .Is追加 = False}, True)
            Next
        End If
    End Sub

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        For i As Integer = 0 To lst利用者.Items.Count - 1
            If lst利用者.GetItemChecked(i) Then Continue For
            Dim r As c行 = CType(lst利用者.Items(i), c行)
            If r.Is追加 Then
                利用者_売掛入金データ_追加リスト.Remove(r.データ)
            Else
                利用者_売掛入金データ_更新リスト.Remove(r.データ)
            End If
        Next
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lst利用者 = New System.Windows.Forms.CheckedListBox()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(396, 20)
        Me.Label1.Text = "売掛入金管理へ反映する利用者（チェックを外すと反映しません）"
        Me.lst利用者.CheckOnClick = True
        Me.lst利用者.Location = New System.Drawing.Point(12, 32)
        Me.lst利用者.Name = "lst利用者"
        Me.lst利用者.Size = New System.Drawing.Size(396, 260)
        Me.OK_Button.Location = New System.Drawing.Point(220, 302)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(92, 28)
        Me.OK_Button.Text = "反映する"
        Me.OK_Button.UseVisualStyleBackColor = True
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(316, 302)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(92, 28)
        Me.Cancel_Button.Text = "キャンセル"
        Me.Cancel_Button.UseVisualStyleBackColor = True
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(420, 342)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lst利用者)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.Cancel_Button)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlg売掛入金管理への反映"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "売掛入金管理への反映"
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lst利用者 As System.Windows.Forms.CheckedListBox
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button

End Class
