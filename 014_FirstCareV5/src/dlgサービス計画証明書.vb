''' <summary>
''' Dialog whose checkbox is shown only when a debug ini flag is set; OK copies it to the shared
''' Is利用者全額負担 and saves it to PropIni, and each Load resets the shared flag to False and restores
''' the checkbox.
''' </summary>
Public Class dlgサービス計画証明書
  Public Shared Is利用者全額負担 As Boolean

  Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
    Is利用者全額負担 = chk利用者全額負担.Checked
    FCLib.PropIni.サービス提供証明書印刷_利用者負担10割 = chk利用者全額負担.Checked
    Me.DialogResult = System.Windows.Forms.DialogResult.OK
    Me.Close()
  End Sub

  Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
    Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.Close()
  End Sub


  Private Sub dlgサービス計画証明書_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    Is利用者全額負担 = False
    chk利用者全額負担.Visible = FCLib.PropIni.IsDebug_サービス提供証明書_利用者全額負担で計算
    chk利用者全額負担.Checked = FCLib.PropIni.サービス提供証明書印刷_利用者負担10割
  End Sub
End Class
