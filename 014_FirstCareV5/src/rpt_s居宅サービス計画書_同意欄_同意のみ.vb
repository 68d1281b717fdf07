' Fills the consent box from pieces of the given consent text, and clears the signer boxes when no
' proxy writer is given.
Imports GrapeCity.ActiveReports

Public Class rpt_s居宅サービス計画書_同意欄_同意のみ

    Public Sub New(Optional 同意欄文書 As String = "", Optional 代筆者有無 As Boolean = False)

        ' この呼び出しは、Visual Basic レポート デザイナで必要です。
        InitializeComponent()

        Dim 分割後() As String = m印刷処理.MakeSentence(同意欄文書, 36, vbCrLf, False)

        ' Resizing to three slots keeps indices 1 and 2 valid when the result is shorter; slot 0
        ' and any later pieces are not shown.
        ReDim Preserve 分割後(2)

        txt同意文書.Text = 分割後(1) & vbCrLf & 分割後(2)

        If 代筆者有無 = False Then
            Me.TextBox19.Text = ""
            Me.TextBox15.Text = ""
            Me.TextBox16.Text = "印"
        End If

    End Sub

End Class
