''' <summary>
''' Consent-section report whose constructor fills the consent text from split lines and blanks two
''' fields when no proxy writer is given.
''' </summary>
Public Class rpt_s居宅サービス計画書_同意欄

    Public Sub New(Optional 同意欄文書 As String = "", Optional 代筆者有無 As Boolean = False)

        InitializeComponent()

        Dim Str As String() = m印刷処理.MakeSentence(同意欄文書, 20, vbCrLf, False)

        ' Resizing to indexes 0 to 2 keeps indexes 1 and 2 valid when the text is short, and drops
        ' any later elements.
        ReDim Preserve Str(2)
        txt同意文書.Text = Str(1) & vbCrLf & Str(2)

        If 代筆者有無 = False Then
            Me.TextBox19.Text = ""
            Me.TextBox15.Text = ""
            Me.TextBox16.Text = "印"
        End If

    End Sub

End Class
