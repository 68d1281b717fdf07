' Written from its caller (cV4_日常業務_外出外泊: the kind of a new entry, read from 選択内容) and the kinds cデータ_外出外泊 knows.

''' <summary>Asks the kind of a new 外出外泊 entry: 外出, 外泊, 受診 or 面会 (選択内容 after OK).</summary>
Public Class d外出外泊種類_選択

    ''' <summary>The kind chosen ("" until OK).</summary>
    Public ReadOnly Property 選択内容 As String
        Get
            Return m選択内容
        End Get
    End Property
    Private m選択内容 As String = ""

    Private Sub d外出外泊種類_選択_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        rdo外出.Checked = True
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        For Each r As RadioButton In New RadioButton() {rdo外出, rdo外泊, rdo受診, rdo面会}
            If r.Checked Then m選択内容 = r.Text
        Next
        If "" = m選択内容 Then Exit Sub
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnキャンセル_Click(sender As Object, e As EventArgs) Handles btnキャンセル.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

End Class
