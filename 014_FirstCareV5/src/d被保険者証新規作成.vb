' The new-certificate dialog of c利用者_被保画面 in its plainest form, written from its callers: it hands back the template the screen copies into a new certificate (仮の被保険者証データ) — the certificate chosen in the list, or a provisional one for a user whose application is still pending — and holds the reserved codes the registration screens protect. Prefix仮保険者番号 / 名 are the "999999" 「(仮)保険者」 c利用者_被保画面 refuses to mark 認定済; Prefix仮事業所番号_自己作成 is the all-zero office number c登録_事業所画面 calls reserved by the system; the provisional insured-number prefix is chosen here (the callers only fix that it is not digits and is compared without case), and is filled to the 10 characters the screen requires with the time of day.

Public Class d被保険者証新規作成
    Inherits System.Windows.Forms.Form

    ''' <summary>the provisional insurer, 「(仮)保険者」, which cannot be deleted or made invalid</summary>
    Public Const Prefix仮保険者番号 As String = "999999"
    Public Const Prefix仮保険者名 As String = "(仮)保険者"
    ''' <summary>the start of a provisional insured number (chosen here), followed by six digits</summary>
    Public Const Prefix仮被保険者番号 As String = "KARI"
    ''' <summary>the office number of the 「自己作成」 (self-made plan) placeholder office, with "_0" its key</summary>
    Public Const Prefix仮事業所番号_自己作成 As String = "0000000000"

    ''' <summary>the certificate selected in the screen's list (Nothing when none is)</summary>
    Public Property リスト選択中の被保険者証データ As cデータ_利用者_被保
    ''' <summary>the user's newest certificate, when the user has any (Nothing otherwise)</summary>
    Public Property 既存の被保険者証の存在確認のため As cデータ_利用者_被保

    Private m仮の被保険者証データ As cデータ_利用者_被保
    ''' <summary>After OK: the certificate the new one is made from.</summary>
    Public ReadOnly Property 仮の被保険者証データ As cデータ_利用者_被保
        Get
            Return m仮の被保険者証データ
        End Get
    End Property

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>Copying is offered only when there is a certificate to copy; otherwise the provisional one is the choice.</summary>
    Private Sub d被保険者証新規作成_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim has複写元 As Boolean = 複写元() IsNot Nothing
        rdo複写.Enabled = has複写元
        rdo複写.Checked = has複写元
        rdo仮.Checked = Not has複写元
    End Sub

    Private Function 複写元() As cデータ_利用者_被保
        If リスト選択中の被保険者証データ IsNot Nothing Then Return リスト選択中の被保険者証データ
        Return 既存の被保険者証の存在確認のため
    End Function

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        If rdo複写.Checked Then
            m仮の被保険者証データ = 複写元()
        Else
            ' A pending first application: the provisional insurer and insured number, from today.
            m仮の被保険者証データ = New cデータ_利用者_被保
            With m仮の被保険者証データ
                .保険者番号 = Prefix仮保険者番号
                .被保険者番号 = Prefix仮被保険者番号 & Date.Now.ToString("HHmmss")
                .認定申請_状態 = "1.新規申請中"
                .表示_有効期間_開始 = Date.Today
                .支援事業者_番号1 = ""
                .支援事業者_担当者1 = ""
            End With
        End If
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.rdo複写 = New System.Windows.Forms.RadioButton()
        Me.rdo仮 = New System.Windows.Forms.RadioButton()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.rdo複写.Location = New System.Drawing.Point(12, 12)
        Me.rdo複写.Name = "rdo複写"
        Me.rdo複写.Size = New System.Drawing.Size(420, 22)
        Me.rdo複写.Text = "選択中の被保険者証を複写して新規作成する"
        Me.rdo仮.Location = New System.Drawing.Point(12, 40)
        Me.rdo仮.Name = "rdo仮"
        Me.rdo仮.Size = New System.Drawing.Size(420, 22)
        Me.rdo仮.Text = "仮の被保険者証を作成する（新規申請中で被保険者番号が未定のとき）"
        Me.OK_Button.Location = New System.Drawing.Point(244, 76)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(92, 28)
        Me.OK_Button.Text = "OK"
        Me.OK_Button.UseVisualStyleBackColor = True
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(340, 76)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(92, 28)
        Me.Cancel_Button.Text = "キャンセル"
        Me.Cancel_Button.UseVisualStyleBackColor = True
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(444, 116)
        Me.Controls.Add(Me.rdo複写)
        Me.Controls.Add(Me.rdo仮)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.Cancel_Button)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "d被保険者証新規作成"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "被保険者証の新規作成"
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents rdo複写 As System.Windows.Forms.RadioButton
    Friend WithEvents rdo仮 As System.Windows.Forms.RadioButton
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button

End Class
