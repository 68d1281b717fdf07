' Written from its callers (the 日常業務 TOP mail screens: a double-clicked mail, its 更新キー in Run.利用者一覧リスト付き_ダイアログ_補足情報, opened through Run.Show利用者一覧リスト付き_ダイアログ) and the balloon close sequence of c日常業務吹き出し_共通.

''' <summary>Shows one staff mail (連絡メール): sender, time sent, title and text.</summary>
Public Class cV4_日常業務吹き出し_メール_受信ボックス
    Inherits c画面_基本

    Private WithEvents クライアントForm As fV4_日常業務吹き出し_メール_受信ボックス
    Private mData As New cデータ_連絡メール

    Public Sub New()
        クライアントForm = New fV4_日常業務吹き出し_メール_受信ボックス
        Run.SaveクライアントForm = Run.クライアントForm
        Run.クライアントForm = クライアントForm
        AddHandler クライアントForm.btn閉じる.Click, AddressOf btn閉じる_Click
        Dim key As String = If(Run.利用者一覧リスト付き_ダイアログ_補足情報, "")
        If "" <> key Then mData.LoadDataBy更新キー(key)
    End Sub

    Public Overrides Sub クライアントForm_Myプログラム開始()
        Run.利用者一覧リスト付き_ダイアログ_戻り値 = en.吹き出し_戻り値.OK
        With mData
            クライアントForm.lbl送信者.Text = "送信者：" & If(.送信者名, "")
            クライアントForm.lbl送信日時.Text = "送信日時：" & If(mAdo.isNullDate(.送信日時), "", fc.d日付関係.和暦YMDHM(.送信日時))
            クライアントForm.lblタイトル.Text = "タイトル：" & If(.タイトル, "")
            ' The text is stored encoded; LoadData_Ado decodes it already.
            クライアントForm.txt内容.Text = If(.内容, "")
        End With
    End Sub

    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub

    Public Overrides Function Getデータ_基本() As cデータ_基本
        Return mData
    End Function

    Public Overrides Function Getフォーム_クライアント() As Form
        Return クライアントForm
    End Function

    Public Overrides Function IsDataOK(ByVal isNew As Boolean) As Boolean
        Return True
    End Function

    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        Return en.XXリスト表示.リスト表示なし
    End Function

    Private Sub btn閉じる_Click(sender As Object, e As EventArgs)
        Run.クライアントForm.Close()
        Run.Closed利用者一覧リスト付き_ダイアログ(False)
    End Sub

End Class
