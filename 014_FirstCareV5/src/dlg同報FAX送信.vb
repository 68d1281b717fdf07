' Written from its caller (c日常業務_TOP's 同報FAX送信 button: New, ShowDialog) and what c同報FAX needs set before ShowPreview / Send (送信元事業所情報, 送信元事業所名, 送信元Is施設, 送信者名, タイトル, コメント, 送信先事業所Array).

''' <summary>
''' Broadcast fax: the sender office and name, a title and a comment, and the destination offices
''' (registered offices marked FAX送信対象 that have a FAX number). プレビュー shows the sheets (and can send
''' from there); 送信 sends each office its own sheet and then shows the send history.
''' </summary>
Public Class dlg同報FAX送信
    Inherits System.Windows.Forms.Form

    Friend WithEvents lbl送信元 As System.Windows.Forms.Label
    Friend WithEvents cmb送信元事業所 As System.Windows.Forms.ComboBox
    Friend WithEvents chk施設 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl送信者 As System.Windows.Forms.Label
    Friend WithEvents txt送信者名 As System.Windows.Forms.TextBox
    Friend WithEvents lblタイトル As System.Windows.Forms.Label
    Friend WithEvents txtタイトル As System.Windows.Forms.TextBox
    Friend WithEvents lblコメント As System.Windows.Forms.Label
    Friend WithEvents txtコメント As System.Windows.Forms.TextBox
    Friend WithEvents lbl送信先 As System.Windows.Forms.Label
    Friend WithEvents lst送信先 As System.Windows.Forms.CheckedListBox
    Friend WithEvents btnプレビュー As System.Windows.Forms.Button
    Friend WithEvents btn送信 As System.Windows.Forms.Button
    Friend WithEvents btn閉じる As System.Windows.Forms.Button

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lbl送信元 = New System.Windows.Forms.Label
        Me.cmb送信元事業所 = New System.Windows.Forms.ComboBox
        Me.chk施設 = New System.Windows.Forms.CheckBox
        Me.lbl送信者 = New System.Windows.Forms.Label
        Me.txt送信者名 = New System.Windows.Forms.TextBox
        Me.lblタイトル = New System.Windows.Forms.Label
        Me.txtタイトル = New System.Windows.Forms.TextBox
        Me.lblコメント = New System.Windows.Forms.Label
        Me.txtコメント = New System.Windows.Forms.TextBox
        Me.lbl送信先 = New System.Windows.Forms.Label
        Me.lst送信先 = New System.Windows.Forms.CheckedListBox
        Me.btnプレビュー = New System.Windows.Forms.Button
        Me.btn送信 = New System.Windows.Forms.Button
        Me.btn閉じる = New System.Windows.Forms.Button
        Me.SuspendLayout()
        Me.lbl送信元.Text = "送信元" : Me.lbl送信元.AutoSize = True : Me.lbl送信元.Location = New System.Drawing.Point(12, 15)
        Me.cmb送信元事業所.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb送信元事業所.Location = New System.Drawing.Point(90, 12) : Me.cmb送信元事業所.Size = New System.Drawing.Size(300, 20)
        Me.chk施設.Text = "施設" : Me.chk施設.AutoSize = True : Me.chk施設.Location = New System.Drawing.Point(400, 14)
        Me.lbl送信者.Text = "送信者" : Me.lbl送信者.AutoSize = True : Me.lbl送信者.Location = New System.Drawing.Point(12, 43)
        Me.txt送信者名.Location = New System.Drawing.Point(90, 40) : Me.txt送信者名.Size = New System.Drawing.Size(200, 19)
        Me.lblタイトル.Text = "タイトル" : Me.lblタイトル.AutoSize = True : Me.lblタイトル.Location = New System.Drawing.Point(12, 71)
        Me.txtタイトル.Location = New System.Drawing.Point(90, 68) : Me.txtタイトル.Size = New System.Drawing.Size(380, 19)
        Me.lblコメント.Text = "コメント" : Me.lblコメント.AutoSize = True : Me.lblコメント.Location = New System.Drawing.Point(12, 99)
        Me.txtコメント.Multiline = True : Me.txtコメント.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtコメント.Location = New System.Drawing.Point(90, 96) : Me.txtコメント.Size = New System.Drawing.Size(380, 120)
        Me.lbl送信先.Text = "送信先" : Me.lbl送信先.AutoSize = True : Me.lbl送信先.Location = New System.Drawing.Point(12, 227)
        Me.lst送信先.CheckOnClick = True
        Me.lst送信先.Location = New System.Drawing.Point(90, 224) : Me.lst送信先.Size = New System.Drawing.Size(380, 180)
        Me.btnプレビュー.Text = "プレビュー" : Me.btnプレビュー.Location = New System.Drawing.Point(228, 414) : Me.btnプレビュー.Size = New System.Drawing.Size(75, 23)
        Me.btn送信.Text = "送信" : Me.btn送信.Location = New System.Drawing.Point(312, 414) : Me.btn送信.Size = New System.Drawing.Size(75, 23)
        Me.btn閉じる.Text = "閉じる" : Me.btn閉じる.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btn閉じる.Location = New System.Drawing.Point(396, 414) : Me.btn閉じる.Size = New System.Drawing.Size(75, 23)
        Me.CancelButton = Me.btn閉じる
        Me.ClientSize = New System.Drawing.Size(484, 448)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lbl送信元, Me.cmb送信元事業所, Me.chk施設, Me.lbl送信者, Me.txt送信者名, Me.lblタイトル, Me.txtタイトル, Me.lblコメント, Me.txtコメント, Me.lbl送信先, Me.lst送信先, Me.btnプレビュー, Me.btn送信, Me.btn閉じる})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False : Me.MinimizeBox = False : Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Name = "dlg同報FAX送信"
        Me.Text = "同報FAX送信"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Private Sub dlg同報FAX送信_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim own As cCashJigyosyo = mCashManager.get自社_居宅介護支援事業者()
        For Each j As cCashJigyosyo In mCashManager.mJigyosyoJoho_V2
            If j Is Nothing Then Continue For
            cmb送信元事業所.Items.Add(New cComboData(j.名称, j.PK_サービス事業者))
            If own IsNot Nothing AndAlso own.PK_サービス事業者 = j.PK_サービス事業者 Then cmb送信元事業所.SelectedIndex = cmb送信元事業所.Items.Count - 1
            If j.FAX送信対象フラグ AndAlso "" <> fc.s文字関係.Null2String(j.FAX).Trim Then
                lst送信先.Items.Add(New cComboData(j.名称 & "（" & j.FAX & "）", j.PK_サービス事業者))
            End If
        Next
        If cmb送信元事業所.SelectedIndex < 0 AndAlso cmb送信元事業所.Items.Count > 0 Then cmb送信元事業所.SelectedIndex = 0
    End Sub

    ''' <summary>The c同報FAX for what is entered, or Nothing (after a message) when something is missing.</summary>
    Private Function Create同報FAX() As c同報FAX
        Dim src As cComboData = TryCast(cmb送信元事業所.SelectedItem, cComboData)
        If src Is Nothing Then MsgBox("送信元を選択してください。") : Return Nothing
        If lst送信先.CheckedItems.Count = 0 Then MsgBox("送信先を選択してください。") : Return Nothing
        Dim srcJ As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(src.内部キー)
        Dim dest As New List(Of cCashJigyosyo)
        For Each c As cComboData In lst送信先.CheckedItems
            Dim j As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(c.内部キー)
            If j IsNot Nothing Then dest.Add(j)
        Next
        Return New c同報FAX With {
            .送信元事業所情報 = srcJ,
            .送信元事業所名 = If(srcJ Is Nothing, src.ToString, srcJ.名称),
            .送信元Is施設 = chk施設.Checked,
            .送信者名 = txt送信者名.Text.Trim,
            .タイトル = txtタイトル.Text.Trim,
            .コメント = txtコメント.Text,
            .送信先事業所Array = dest.ToArray}
    End Function

    Private Sub btnプレビュー_Click(sender As Object, e As EventArgs) Handles btnプレビュー.Click
        Dim fax As c同報FAX = Create同報FAX()
        If fax Is Nothing Then Return
        fax.ShowPreview()
    End Sub

    Private Sub btn送信_Click(sender As Object, e As EventArgs) Handles btn送信.Click
        Dim fax As c同報FAX = Create同報FAX()
        If fax Is Nothing Then Return
        If MsgBox("同報FAXを一括送信します。" & vbCrLf & "よろしいですか？", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Return
        If fax.Send(True) Then
            Me.DialogResult = DialogResult.OK
            Me.Close()
        End If
    End Sub
End Class
