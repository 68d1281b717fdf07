''' <summary>
''' Modal dialog for choosing a service type by radio button. The constructor flag either relabels
''' the choices with day-service codes or re-spaces them, and the caller reads OK or Cancel from the
''' dialog result.
''' </summary>
Public Class dlgサービス種類選択

	Public Sub New(ByVal is通所 As Boolean)
		InitializeComponent()

		If is通所 Then
			radio居宅.Text = "15.通所介護"
			radio予防.Text = "65.介護予防通所介護"
			radio総合事業みなし.Text = "A5.通所型サービス(みなし)"
			radio総合事業_独自.Text = "A6.通所型サービス(独自)"
			radio総合事業_定率.Text = "A7.通所型サービス(独自／定率)"
			radio総合事業_定額.Text = "A8.通所型サービス(独自／定額)"
			Me.Text = "通所介護サービスを選択してください..."		'タイトル
		Else
			' Stacks these five buttons at 22-pixel steps, from y=36 down to y=124.
			Me.radio予防.Location = New Point(22, 36)
			Me.radio総合事業みなし.Location = New Point(22, 58)
			Me.radio総合事業_独自.Location = New Point(22, 80)
			Me.radio総合事業_定率.Location = New Point(22, 102)
			Me.radio総合事業_定額.Location = New Point(22, 124)
		End If
	End Sub

	Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
		' Setting DialogResult before Close is what lets ShowDialog return OK or Cancel to the
		' caller.
		Me.DialogResult = System.Windows.Forms.DialogResult.OK
		Me.Close()
	End Sub

	Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
		Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.Close()
	End Sub

End Class
