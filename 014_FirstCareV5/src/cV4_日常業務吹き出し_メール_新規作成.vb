' Written from its caller (cV4_日常業務_TOP_送信メール画面: the new-mail button opens it through Run.Show利用者一覧リスト付き_ダイアログ and reads its list again when it closes), the balloon close sequence of c日常業務吹き出し_共通 and cデータ_連絡メール_グループ.メール_グループ送信.

''' <summary>
''' Writes a new staff mail (連絡メール): a group, a title and the text. 送信 sends it to every member of
''' the group (a row of T_日常業務_簡易メール情報 each) from the logged-in user.
''' </summary>
Public Class cV4_日常業務吹き出し_メール_新規作成
    Inherits c画面_基本

    Private WithEvents クライアントForm As fV4_日常業務吹き出し_メール_新規作成
    Private mData As New cデータ_連絡メール
    Private mグループリスト As List(Of cデータ_連絡メール_グループ.cリスト_連絡メール_グループ)

    Public Sub New()
        クライアントForm = New fV4_日常業務吹き出し_メール_新規作成
        Run.SaveクライアントForm = Run.クライアントForm
        Run.クライアントForm = クライアントForm
        AddHandler クライアントForm.btn送信.Click, AddressOf btn送信_Click
        AddHandler クライアントForm.btnキャンセル.Click, AddressOf btnキャンセル_Click
        mグループリスト = cデータ_連絡メール_グループ.Get連絡メール_グループ_リスト(Nothing, "")
        cデータ_連絡メール_グループ.MakeメールグループCombo(クライアントForm.cmbグループ, mグループリスト, "", False)
        If クライアントForm.cmbグループ.SelectedIndex < 0 AndAlso 0 < クライアントForm.cmbグループ.Items.Count Then クライアントForm.cmbグループ.SelectedIndex = 0
    End Sub

    Public Overrides Sub クライアントForm_Myプログラム開始()
        Run.利用者一覧リスト付き_ダイアログ_戻り値 = en.吹き出し_戻り値.OK
        クライアントForm.txtタイトル.Focus()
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

    Private Sub btn送信_Click(sender As Object, e As EventArgs)
        Dim name As String = cComboData.get__pValue(クライアントForm.cmbグループ)
        Dim group = If(mグループリスト, New List(Of cデータ_連絡メール_グループ.cリスト_連絡メール_グループ)).Find(Function(g) g.グループ名 = name)
        If group Is Nothing Then
            MsgBox("送信先のグループを選んでください。", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If "" = クライアントForm.txtタイトル.Text.Trim OrElse "" = クライアントForm.txt内容.Text.Trim Then
            MsgBox("タイトルと内容を入力してください。", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Dim title As String = クライアントForm.txtタイトル.Text.Trim
        Dim body As String = fc.s文字関係.EncodeChar(クライアントForm.txt内容.Text, True)
        Dim sent As Date = Date.Now
        If Not fc.AdoObj_Upd.LockありのDB更新(Function(adoObj As cAdo)
                                                    cデータ_連絡メール_グループ.メール_グループ送信(adoObj, group, PropRes.LoginUserId, sent, title, body)
                                                    Return True
                                                End Function) Then Exit Sub
        Run.利用者一覧リスト付き_ダイアログ_戻り値 = en.吹き出し_戻り値.吹き出し_OK
        Close吹き出し()
    End Sub

    Private Sub btnキャンセル_Click(sender As Object, e As EventArgs)
        Close吹き出し()
    End Sub

    ''' <summary>The close sequence of the balloons opened by Run.Show利用者一覧リスト付き_ダイアログ.</summary>
    Private Sub Close吹き出し()
        Run.クライアントForm.Close()
        Run.Closed利用者一覧リスト付き_ダイアログ(False)
    End Sub

End Class
