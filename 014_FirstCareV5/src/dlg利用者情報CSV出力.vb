''' <summary>
''' Dialog that copies two export settings from FCLib.PropIni into its controls on load and writes
''' the controls' values back only when OK is clicked.
''' </summary>
Public Class dlg利用者情報CSV出力

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        ' Cancel skips this write-back, so the stored settings keep their earlier values.
        FCLib.PropIni.Is利用者情報CSV出力_無効の利用者も出力する = Me.chk無効の利用者も出力する.Checked
        FCLib.PropIni.Is利用者情報CSV出力_UTF8 = Me.rbUtf8.Checked

        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub dlg利用者情報CSV出力_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The dialog opens with the last saved choices.
        Me.chk無効の利用者も出力する.Checked = FCLib.PropIni.Is利用者情報CSV出力_無効の利用者も出力する
        Me.rbUtf8.Checked = FCLib.PropIni.Is利用者情報CSV出力_UTF8
    End Sub
End Class
