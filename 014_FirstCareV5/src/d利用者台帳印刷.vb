''' <summary>
''' Loads saved print options from FCLib.PropIni into the checkboxes when the form opens, and writes
''' them back when OK is clicked.
''' </summary>
Public Class d利用者台帳印刷

    Private Sub d利用者台帳印刷_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        '印刷オプションセット
        Me.chk保険者_被保険者情報を印刷しない.Checked = FCLib.PropIni.PrintOption利用者台帳_被保険者情報を印刷しない
        Me.chk備考を画面の1行に合わせて印刷する.Checked = FCLib.PropIni.PrintOption利用者台帳_備考を画面の1行に合わせて印刷する
        Me.chk自社サービス提供なし.Checked = FCLib.PropIni.PrintOption利用者台帳_自社サービス提供なし
    End Sub


    ''' <summary>
    ''' Only two of the three loaded options are written back; chk自社サービス提供なし is not saved here.
    ''' </summary>
    Private Sub OK_Button_Click(sender As System.Object, e As System.EventArgs) Handles OK_Button.Click
        '印刷オプション
        FCLib.PropIni.PrintOption利用者台帳_被保険者情報を印刷しない = Me.chk保険者_被保険者情報を印刷しない.Checked
        FCLib.PropIni.PrintOption利用者台帳_備考を画面の1行に合わせて印刷する = Me.chk備考を画面の1行に合わせて印刷する.Checked
    End Sub
End Class
