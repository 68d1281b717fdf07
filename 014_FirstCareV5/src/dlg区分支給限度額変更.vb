' Lets the user override the category payment limit for the care level in 現在の要介護度, for the
' year-month passed to the constructor. The caller sets 現在の要介護度, and optionally a previous
' 区分支給限度額, before showing the dialog. Load shows the standard limit from 請求Utility.Get支給限度額 and
' pre-fills the box. Each text change recomputes the allowed bounds and enables OK only for an
' acceptable value. OK stores the entered number in 区分支給限度額, or Int32.MinValue when the box is
' blank.
Imports FCLib.fc.d日付関係

Public Class dlg区分支給限度額変更
    Public 現在の要介護度 As String
    Public 区分支給限度額 As Integer
    Private 対象年月YYYYMM As Integer

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        '区分支給限度額の戻り値を設定  
        If String.IsNullOrEmpty(txt区分支給限度額.Text) = True Then
            区分支給限度額 = Int32.MinValue
        Else
            区分支給限度額 = txt区分支給限度額.Text
        End If
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub


    Public Sub New(ByVal 対象年月 As DateTime)

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        対象年月YYYYMM = 西暦YM_Int(対象年月)
        InitializeComponent()
        txt区分支給限度額.ImeMode = Windows.Forms.ImeMode.Disable
        ' Five digits cap the entry at 99999.
        txt区分支給限度額.MaxLength = 5
        lblvalidate.Text = ""
        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

    Private Sub dlg区分支給限度額変更_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.lblGendoGaku.Text = 請求Utility.Get支給限度額(対象年月YYYYMM, 現在の要介護度).ToString()
        Me.lblYokaigo.Text = 現在の要介護度 & "の区分支給限度額"

        If Me.区分支給限度額 > 0 Then
            Me.txt区分支給限度額.Text = Me.区分支給限度額
        Else
            Me.txt区分支給限度額.Text = ""
        End If

    End Sub

    Private Sub txt区分支給限度額_TextChanged(sender As Object, e As EventArgs) Handles txt区分支給限度額.TextChanged
        Dim 要介護度限定非該当者 As Integer = 0  '要介護度の自立
        Dim 要支援1 As Integer = 0
        Dim 要介護度 As Integer = 0
        Dim 選択された要介護度 As Integer = 0

        ' A blank box is accepted, and OK then returns Int32.MinValue.
        If String.IsNullOrEmpty(txt区分支給限度額.Text) = True Then
            OK_Button.Enabled = True
            lblvalidate.Text = ""
        Else
            選択された要介護度 = CInt(txt区分支給限度額.Text)
            要介護度限定非該当者 = 請求Utility.Get支給限度額(対象年月YYYYMM, "")
            要支援1 = 請求Utility.Get支給限度額(対象年月YYYYMM, 請求Utility.要介護度.要支援１)
            要介護度 = 請求Utility.Get支給限度額(対象年月YYYYMM, 現在の要介護度)

            ' For 事業対象者 the value must lie inclusively between the limit looked up with an empty
            ' care level and the 要支援１ limit; with bounds of 100 and 200, 150 enables OK and 250
            ' disables it.
            If 現在の要介護度 = "事業対象者" Then
                OK_Button.Enabled = (選択された要介護度 >= 要介護度限定非該当者 And 選択された要介護度 <= 要支援1)
                lblvalidate.Text = IIf(OK_Button.Enabled, "", CStr(要介護度限定非該当者) & "～" & CStr(要支援1) & "の間で設定してください。")
            Else
                ' Any other care level may raise the limit but not set it below its own standard
                ' limit.
                OK_Button.Enabled = (選択された要介護度 >= 要介護度)
                lblvalidate.Text = IIf(OK_Button.Enabled, "", CStr(要介護度) & "未満の値は設定できません。")
            End If
        End If

    End Sub
    Private Sub txt区分支給限度額_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt区分支給限度額.KeyPress
        ' Keystrokes other than digits are discarded, and backspace is let through so the entry
        ' can still be edited.
        If (e.KeyChar < "0"c OrElse "9"c < e.KeyChar) _
            AndAlso e.KeyChar <> ControlChars.Back Then
            e.Handled = True
        End If
    End Sub

End Class
