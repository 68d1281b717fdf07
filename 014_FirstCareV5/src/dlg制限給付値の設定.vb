' Written from its caller (c予定管理_スケジュール画面: the units of one office and service; it sets the Dlg* values, shows the dialog and on OK reads the units to manage and the units for own payment).

''' <summary>
''' Sets how many of a service's units this month go to the benefit management (制限給付値); the rest
''' (this month's units less those) are paid by the user (自費分). Shows the month's units, the limit and
''' the units within it and outside it.
''' </summary>
Public Class dlg制限給付値の設定

    Public Dlg制限給付値_当月単位数 As Integer
    Public Dlg区分支給限度 As Integer
    Public Dlg限度内単位数 As Integer
    Public Dlg限度額基準外_単位数 As Integer
    ''' <summary>The units managed as benefit (in: the current value; out: the value set).</summary>
    Public Dlg制限給付値_制限給付単位数 As Integer
    ''' <summary>Out: the month's units less the managed ones (not below 0).</summary>
    Public Dlg制限給付値_自費分単位数 As Integer

    Private Sub dlg制限給付値の設定_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lbl当月単位数.Text = Format(Dlg制限給付値_当月単位数, "#,##0")
        lbl区分支給限度.Text = Format(Dlg区分支給限度, "#,##0")
        lbl限度内単位数.Text = Format(Dlg限度内単位数, "#,##0")
        lbl限度額基準外.Text = Format(Dlg限度額基準外_単位数, "#,##0")
        ' An unset value (Integer.MinValue) starts from the month's units.
        Dim v As Integer = If(FCLib.mAdo.isNullInt(Dlg制限給付値_制限給付単位数) OrElse Dlg制限給付値_制限給付単位数 < 0, Dlg制限給付値_当月単位数, Dlg制限給付値_制限給付単位数)
        num制限給付単位数.Value = Math.Max(num制限給付単位数.Minimum, Math.Min(num制限給付単位数.Maximum, v))
        Show自費分()
    End Sub

    Private Sub num制限給付単位数_ValueChanged(sender As Object, e As EventArgs) Handles num制限給付単位数.ValueChanged
        Show自費分()
    End Sub

    Private Function Calc自費分() As Integer
        Return Math.Max(0, Dlg制限給付値_当月単位数 - CInt(num制限給付単位数.Value))
    End Function

    Private Sub Show自費分()
        lbl自費分.Text = Format(Calc自費分(), "#,##0")
    End Sub

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        Dlg制限給付値_制限給付単位数 = CInt(num制限給付単位数.Value)
        Dlg制限給付値_自費分単位数 = Calc自費分()
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

End Class
