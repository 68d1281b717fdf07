Partial Public MustInherit Class c画面_基本

    ''' <summary>The start hook in the form of a Load handler, for a screen that starts on its form's Load (002's viewer).</summary>
    Public Overridable Sub クライアントForm_Myプログラム開始(ByVal sender As Object, ByVal e As EventArgs)
        クライアントForm_Myプログラム開始()
    End Sub

End Class
