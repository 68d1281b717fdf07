' Written from its caller (c提供サービス計画書_訪問看護記録書Ⅰ: adding and editing a public-expense entry of the record).
''' <summary>
''' One public-expense (公費) entry of a visiting-nursing record I: law number, name, payer and
''' recipient numbers, benefit rate and period. m_SetData fills it for editing; OK hands the values
''' back through the controls.
''' </summary>
Public Class dlg訪問看護記録書Ⅰ_公費情報

    ''' <summary>The number boxes take digits only (法別番号 2, 負担者番号 8, 受給者番号 7, 給付率 3).</summary>
    Public Sub AddHandler_Sub()
        txt公費_法別番号.MaxLength = 2
        txt公費_公費負担者番号.MaxLength = 8
        txt公費_公費受給者番号.MaxLength = 7
        txt公費_給付率.MaxLength = 3
        For Each t As TextBox In {txt公費_法別番号, txt公費_公費負担者番号, txt公費_公費受給者番号, txt公費_給付率}
            AddHandler t.KeyPress, AddressOf 数字のみ_KeyPress
        Next
    End Sub

    Private Sub 数字のみ_KeyPress(sender As Object, e As KeyPressEventArgs)
        If Not Char.IsDigit(e.KeyChar) AndAlso Not Char.IsControl(e.KeyChar) Then e.Handled = True
    End Sub

    ''' <summary>Shows an entry to edit.</summary>
    Public Sub m_SetData(ByVal i法別番号 As String, ByVal i名称 As String, ByVal i負担者番号 As String, ByVal i受給者番号 As String, ByVal i給付率 As String, ByVal i期間_開始 As Date, ByVal i期間_終了 As Date)
        txt公費_法別番号.Text = i法別番号
        txt公費_名称.Text = i名称
        txt公費_公費負担者番号.Text = i負担者番号
        txt公費_公費受給者番号.Text = i受給者番号
        txt公費_給付率.Text = i給付率
        Date公費_期間_開始._My日付 = i期間_開始
        Date公費_期間_終了._My日付 = i期間_終了
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

End Class
