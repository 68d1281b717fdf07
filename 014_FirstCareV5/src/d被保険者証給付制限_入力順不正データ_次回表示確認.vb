''' <summary>
''' Asks whether to show this notice again, titling the window with the file name minus its
''' extension and filling the label's format placeholder with the full name. Both buttons share one
''' handler that records the clicked button and closes the form, so 表示するSelected is true only after
''' btn表示する was clicked and false for any other close.
''' </summary>
Public Class d被保険者証給付制限_入力順不正データ_次回表示確認
    Private _selectedButton As Button
    Public ReadOnly Property 表示するSelected As Boolean
        Get
            Return _selectedButton Is btn表示する
        End Get
    End Property

    Public Sub New(fileName As String)

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        Me.Text = IO.Path.GetFileNameWithoutExtension(fileName)
        lblMessageFile.Text = String.Format(lblMessageFile.Text, fileName)
        Me.ActiveControl = btn表示する
    End Sub

    Private Sub Button_Click(sender As Object, e As EventArgs) Handles btn表示する.Click, btn表示しない.Click
        _selectedButton = sender
        Me.Close()
    End Sub
End Class
