''' <summary>
''' Dialog that records whether output goes to print preview or CSV and whether pages break per
''' 包括事業所; the caller reads the three read-only properties, which are set only when OK is clicked
''' and otherwise keep their default False.
''' </summary>
Public Class d委託手数料
    Private _isCSV As Boolean
    Private _isPrint As Boolean
    Private _is包括事業所ごと改ページ As Boolean

    Public ReadOnly Property isCSV As Boolean
        Get
            Return _isCSV
        End Get
    End Property
    Public ReadOnly Property isPrint As Boolean
        Get
            Return _isPrint
        End Get
    End Property
    Public ReadOnly Property is包括事業所ごと改ページ As Boolean
        Get
            Return _is包括事業所ごと改ページ
        End Get
    End Property

    ''' <summary>
    ''' Shared by both radio buttons; the sender check means only rdoCsv's own event switches to CSV
    ''' mode, so the event raised when rdoPrint is unchecked changes nothing.
    ''' </summary>
    Private Sub rdoPrint_CheckedChanged(sender As Object, e As EventArgs) Handles rdoPrint.CheckedChanged, rdoCsv.CheckedChanged
        If Me.rdoPrint.Checked Then
            Me.btnOK.Text = "次へ(プレビュー)"
            Me.chk包括事業所ごと改ページ.Enabled = True
        ElseIf sender.Equals(Me.rdoCsv) Then
            Me.btnOK.Text = "出力"
            Me.chk包括事業所ごと改ページ.Enabled = False
        End If
    End Sub
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Me._isCSV = Me.rdoCsv.Checked
        Me._isPrint = Me.rdoPrint.Checked
        Me._is包括事業所ごと改ページ = Me.chk包括事業所ごと改ページ.Checked
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub
End Class
