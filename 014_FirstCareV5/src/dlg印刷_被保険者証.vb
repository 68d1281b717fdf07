' Dialog for choosing how personal information is suppressed when the insured person's certificate
' is printed. On load, the radio buttons show the current PropIni setting. OK stores the checked
' choice in PropIni and PropRes, while Cancel leaves both as they were.
Imports FCLib
Public Class dlg印刷_被保険者証

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' If no radio is checked, the previous setting is kept and copied to PropRes unchanged.
        If Me.radio個人情報保護_なし.Checked Then PropIni.PrintOption個人情報印刷抑止 = en.印刷_セキュリティ考慮.なし
        If Me.radio個人情報保護_虫食い.Checked Then PropIni.PrintOption個人情報印刷抑止 = en.印刷_セキュリティ考慮.虫食い
        If Me.radio個人情報保護_塗り潰し.Checked Then PropIni.PrintOption個人情報印刷抑止 = en.印刷_セキュリティ考慮.塗り潰し
        PropRes.IsDlgPrintSecretType = PropIni.PrintOption個人情報印刷抑止

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub dlg印刷_被保険者証_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Each radio is checked only when the setting equals its value, so an unmatched setting
        ' leaves none checked.
        radio個人情報保護_なし.Checked = PropIni.PrintOption個人情報印刷抑止 = en.印刷_セキュリティ考慮.なし
        radio個人情報保護_虫食い.Checked = PropIni.PrintOption個人情報印刷抑止 = en.印刷_セキュリティ考慮.虫食い
        radio個人情報保護_塗り潰し.Checked = PropIni.PrintOption個人情報印刷抑止 = en.印刷_セキュリティ考慮.塗り潰し

    End Sub
End Class
