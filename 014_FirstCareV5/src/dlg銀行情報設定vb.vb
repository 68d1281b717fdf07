' Written from its caller (c利用者_基本画面's 銀行マスター button), which hands over the screen's bank-account controls and the names an account holder may be taken from, and selects auto-debit when the dialog returns OK.

''' <summary>
''' Enters a user's bank account for auto-debit: bank and branch (code, kana, kanji), deposit kind,
''' account number, holder (kana, kanji; can be copied from the user or contacts 1 to 3), customer number
''' and start date. It opens with what the screen holds and on OK writes the entries back to the
''' screen's controls (the screen saves them with the user).
''' </summary>
Public Class dlg銀行情報設定vb
    Inherits System.Windows.Forms.Form

    Public FK_利用者 As String
    Public pHist銀行コード As MyHistoryCombo
    Public pHist銀行名カナ As MyHistoryCombo
    Public pHist銀行名漢字 As MyHistoryCombo
    Public pHist支店コード As MyHistoryCombo
    Public pHist支店名カナ As MyHistoryCombo
    Public pHist支店名漢字 As MyHistoryCombo
    Public pTxt口座名義人カナ As TextBox
    Public pTxt口座名義人漢字 As TextBox
    Public pCmb預金種別 As ComboBox
    Public pTxt口座番号 As TextBox
    Public pDate開始日 As MyDate
    Public pTxt顧客番号 As TextBox
    Public pTxt名_カナ As TextBox
    Public pTxt姓_カナ As TextBox
    Public pTxt名_漢字 As TextBox
    Public pTxt姓_漢字 As TextBox
    Public pTxt連絡先1氏名 As TextBox
    Public pTxt連絡先2氏名 As TextBox
    Public pTxt連絡先3氏名 As TextBox

    Friend WithEvents txt銀行コード As System.Windows.Forms.TextBox
    Friend WithEvents txt銀行名カナ As System.Windows.Forms.TextBox
    Friend WithEvents txt銀行名漢字 As System.Windows.Forms.TextBox
    Friend WithEvents txt支店コード As System.Windows.Forms.TextBox
    Friend WithEvents txt支店名カナ As System.Windows.Forms.TextBox
    Friend WithEvents txt支店名漢字 As System.Windows.Forms.TextBox
    Friend WithEvents cmb預金種別 As System.Windows.Forms.ComboBox
    Friend WithEvents txt口座番号 As System.Windows.Forms.TextBox
    Friend WithEvents txt口座名義人カナ As System.Windows.Forms.TextBox
    Friend WithEvents txt口座名義人漢字 As System.Windows.Forms.TextBox
    Friend WithEvents btn名義人_本人 As System.Windows.Forms.Button
    Friend WithEvents btn名義人_連絡先1 As System.Windows.Forms.Button
    Friend WithEvents btn名義人_連絡先2 As System.Windows.Forms.Button
    Friend WithEvents btn名義人_連絡先3 As System.Windows.Forms.Button
    Friend WithEvents txt顧客番号 As System.Windows.Forms.TextBox
    Friend WithEvents Date開始日 As MyDate
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txt銀行コード = New System.Windows.Forms.TextBox
        Me.txt銀行名カナ = New System.Windows.Forms.TextBox
        Me.txt銀行名漢字 = New System.Windows.Forms.TextBox
        Me.txt支店コード = New System.Windows.Forms.TextBox
        Me.txt支店名カナ = New System.Windows.Forms.TextBox
        Me.txt支店名漢字 = New System.Windows.Forms.TextBox
        Me.cmb預金種別 = New System.Windows.Forms.ComboBox
        Me.txt口座番号 = New System.Windows.Forms.TextBox
        Me.txt口座名義人カナ = New System.Windows.Forms.TextBox
        Me.txt口座名義人漢字 = New System.Windows.Forms.TextBox
        Me.btn名義人_本人 = New System.Windows.Forms.Button
        Me.btn名義人_連絡先1 = New System.Windows.Forms.Button
        Me.btn名義人_連絡先2 = New System.Windows.Forms.Button
        Me.btn名義人_連絡先3 = New System.Windows.Forms.Button
        Me.txt顧客番号 = New System.Windows.Forms.TextBox
        Me.Date開始日 = New MyDate
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.SuspendLayout()
        Dim rows() As String = {"銀行コード", "銀行名（カナ）", "銀行名（漢字）", "支店コード", "支店名（カナ）", "支店名（漢字）", "預金種別", "口座番号", "口座名義人（カナ）", "口座名義人（漢字）", "顧客番号", "開始日"}
        Dim ctls() As System.Windows.Forms.Control = {txt銀行コード, txt銀行名カナ, txt銀行名漢字, txt支店コード, txt支店名カナ, txt支店名漢字, cmb預金種別, txt口座番号, txt口座名義人カナ, txt口座名義人漢字, txt顧客番号, Date開始日}
        For i As Integer = 0 To rows.Length - 1
            Dim lbl As New System.Windows.Forms.Label With {.Text = rows(i), .AutoSize = True, .Location = New System.Drawing.Point(12, 15 + i * 28)}
            Me.Controls.Add(lbl)
            ctls(i).Location = New System.Drawing.Point(130, 12 + i * 28)
            ctls(i).Size = New System.Drawing.Size(240, 19)
            Me.Controls.Add(ctls(i))
        Next
        Me.cmb預金種別.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.btn名義人_本人.Text = "本人" : Me.btn名義人_本人.Location = New System.Drawing.Point(380, 264) : Me.btn名義人_本人.Size = New System.Drawing.Size(60, 23)
        Me.btn名義人_連絡先1.Text = "連絡先1" : Me.btn名義人_連絡先1.Location = New System.Drawing.Point(444, 264) : Me.btn名義人_連絡先1.Size = New System.Drawing.Size(60, 23)
        Me.btn名義人_連絡先2.Text = "連絡先2" : Me.btn名義人_連絡先2.Location = New System.Drawing.Point(508, 264) : Me.btn名義人_連絡先2.Size = New System.Drawing.Size(60, 23)
        Me.btn名義人_連絡先3.Text = "連絡先3" : Me.btn名義人_連絡先3.Location = New System.Drawing.Point(572, 264) : Me.btn名義人_連絡先3.Size = New System.Drawing.Size(60, 23)
        Me.OK_Button.Text = "OK" : Me.OK_Button.Location = New System.Drawing.Point(476, 350) : Me.OK_Button.Size = New System.Drawing.Size(75, 23)
        Me.Cancel_Button.Text = "キャンセル" : Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(557, 350) : Me.Cancel_Button.Size = New System.Drawing.Size(75, 23)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.btn名義人_本人, Me.btn名義人_連絡先1, Me.btn名義人_連絡先2, Me.btn名義人_連絡先3, Me.OK_Button, Me.Cancel_Button})
        Me.AcceptButton = Me.OK_Button
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(644, 386)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False : Me.MinimizeBox = False : Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Name = "dlg銀行情報設定vb"
        Me.Text = "口座情報の設定"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Private Shared Function HistText(ByVal c As MyHistoryCombo) As String
        If c Is Nothing Then Return ""
        Return fc.s文字関係.Null2String(c._Myデータ取得または設定)
    End Function
    Private Shared Function BoxText(ByVal c As Control) As String
        If c Is Nothing Then Return ""
        Return c.Text
    End Function

    Private Sub dlg銀行情報設定vb_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txt銀行コード.Text = HistText(pHist銀行コード)
        txt銀行名カナ.Text = HistText(pHist銀行名カナ)
        txt銀行名漢字.Text = HistText(pHist銀行名漢字)
        txt支店コード.Text = HistText(pHist支店コード)
        txt支店名カナ.Text = HistText(pHist支店名カナ)
        txt支店名漢字.Text = HistText(pHist支店名漢字)
        ' The deposit kinds are those of the screen's own combo.
        If pCmb預金種別 IsNot Nothing Then
            For Each item As Object In pCmb預金種別.Items
                cmb預金種別.Items.Add(item)
            Next
            cmb預金種別.SelectedIndex = pCmb預金種別.SelectedIndex
        End If
        txt口座番号.Text = BoxText(pTxt口座番号)
        txt口座名義人カナ.Text = BoxText(pTxt口座名義人カナ)
        txt口座名義人漢字.Text = BoxText(pTxt口座名義人漢字)
        txt顧客番号.Text = BoxText(pTxt顧客番号)
        If pDate開始日 IsNot Nothing Then Date開始日._My日付 = pDate開始日._My日付
    End Sub

    Private Sub btn名義人_本人_Click(sender As Object, e As EventArgs) Handles btn名義人_本人.Click
        txt口座名義人カナ.Text = (BoxText(pTxt姓_カナ) & " " & BoxText(pTxt名_カナ)).Trim
        txt口座名義人漢字.Text = (BoxText(pTxt姓_漢字) & " " & BoxText(pTxt名_漢字)).Trim
    End Sub
    Private Sub btn名義人_連絡先_Click(sender As Object, e As EventArgs) Handles btn名義人_連絡先1.Click, btn名義人_連絡先2.Click, btn名義人_連絡先3.Click
        ' A contact's name is held in kanji only, so only the kanji holder is taken.
        If sender Is btn名義人_連絡先1 Then txt口座名義人漢字.Text = BoxText(pTxt連絡先1氏名)
        If sender Is btn名義人_連絡先2 Then txt口座名義人漢字.Text = BoxText(pTxt連絡先2氏名)
        If sender Is btn名義人_連絡先3 Then txt口座名義人漢字.Text = BoxText(pTxt連絡先3氏名)
    End Sub

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        If pHist銀行コード IsNot Nothing Then pHist銀行コード._Myデータ取得または設定 = txt銀行コード.Text.Trim
        If pHist銀行名カナ IsNot Nothing Then pHist銀行名カナ._Myデータ取得または設定 = txt銀行名カナ.Text.Trim
        If pHist銀行名漢字 IsNot Nothing Then pHist銀行名漢字._Myデータ取得または設定 = txt銀行名漢字.Text.Trim
        If pHist支店コード IsNot Nothing Then pHist支店コード._Myデータ取得または設定 = txt支店コード.Text.Trim
        If pHist支店名カナ IsNot Nothing Then pHist支店名カナ._Myデータ取得または設定 = txt支店名カナ.Text.Trim
        If pHist支店名漢字 IsNot Nothing Then pHist支店名漢字._Myデータ取得または設定 = txt支店名漢字.Text.Trim
        If pCmb預金種別 IsNot Nothing Then pCmb預金種別.SelectedIndex = cmb預金種別.SelectedIndex
        If pTxt口座番号 IsNot Nothing Then pTxt口座番号.Text = txt口座番号.Text.Trim
        If pTxt口座名義人カナ IsNot Nothing Then pTxt口座名義人カナ.Text = txt口座名義人カナ.Text.Trim
        If pTxt口座名義人漢字 IsNot Nothing Then pTxt口座名義人漢字.Text = txt口座名義人漢字.Text.Trim
        If pTxt顧客番号 IsNot Nothing Then pTxt顧客番号.Text = txt顧客番号.Text.Trim
        If pDate開始日 IsNot Nothing Then pDate開始日._My日付 = Date開始日._My日付
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub
End Class
