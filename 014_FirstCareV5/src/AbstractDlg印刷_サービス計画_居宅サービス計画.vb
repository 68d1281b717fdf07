' Manages which print options can be chosen in this print dialog. The constructor wires three
' checkboxes and the dialog's Shown event to one handler, which enables the proxy-signer option
' only while the user-consent signature and plan 1 are both checked. Select印刷対象 limits which print
' targets stay checked and enabled.
Imports System.Linq

Public Class AbstractDlg印刷_サービス計画_居宅サービス計画
    Inherits AbstractDlg印刷_計画書関連_作成リストあり_サービス計画書系

    Protected Const MyHeight As Integer = 586

    Public Sub New()
        Me.InitializeComponent()

        With Me
            AddHandler .chk交付者署名.CheckedChanged, AddressOf Me.chk署名欄_代筆者名_CheckedChanged
            AddHandler .chk利用者同意署名.CheckedChanged, AddressOf Me.chk署名欄_代筆者名_CheckedChanged
            AddHandler .chkサービス計画書1.CheckedChanged, AddressOf Me.chk署名欄_代筆者名_CheckedChanged
            ' Shown runs the handler once, so the option's starting state matches the checkboxes
            ' before the user changes any of them.
            AddHandler .Shown, AddressOf Me.chk署名欄_代筆者名_CheckedChanged
        End With

    End Sub

    ''' <summary>
    ''' With no arguments, every checkbox in grp印刷対象 is checked and enabled; otherwise only the
    ''' boxes passed stay on. For example, passing chkサービス計画書1 unchecks and disables all the others.
    ''' </summary>
    Public Overloads Sub Select印刷対象(ByVal ParamArray checkBoxes() As CheckBox)

        For Each chk As CheckBox In Me.grp印刷対象.Controls.OfType(Of CheckBox)()
            Dim isEnabled As Boolean = Not checkBoxes.Any() OrElse checkBoxes.Contains(chk)
            chk.Checked = isEnabled
            chk.Enabled = isEnabled
        Next

    End Sub

    Private Sub txt同意欄文章_TextChanged(sender As Object, e As EventArgs) Handles txt同意欄文章.TextChanged

    End Sub

    Public Sub chk署名欄_CheckedChanged(sender As Object, e As EventArgs)

        If Me.chk交付者署名.Checked OrElse Me.chk利用者同意署名.Checked Then
            Me.chk署名捺印欄計画書1のみ.Enabled = True
        Else
            Me.chk署名捺印欄計画書1のみ.Enabled = False
        End If

    End Sub

    Public Sub chk署名欄_代筆者名_CheckedChanged(sender As Object, e As EventArgs)

        If Me.chk利用者同意署名.Checked AndAlso Me.chkサービス計画書1.Checked Then
            Me.chk代筆者名_続柄欄を設ける.Enabled = True
        Else
            Me.chk代筆者名_続柄欄を設ける.Enabled = False
        End If

    End Sub


    Private Sub chk計画書2改ページしない_EnabledChanged(sender As Object, e As EventArgs) Handles chk計画書2改ページしない.EnabledChanged
        ' The explanatory label follows its checkbox, so it dims whenever that option is disabled.
        lbl計画書2改ページしない補足.Enabled = chk計画書2改ページしない.Enabled
    End Sub
End Class
