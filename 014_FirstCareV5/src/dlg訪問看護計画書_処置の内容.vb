' Written from its caller (c提供サービス計画書_訪問看護計画書: adding and editing a treatment entry of the plan).
''' <summary>
''' One treatment entry of a visiting-nursing plan: the treatment, the hygiene materials and the
''' amount needed. m_SetData fills it for editing; OK hands the values back through the controls.
''' </summary>
Public Class dlg訪問看護計画書_処置の内容

    ''' <summary>Shows an entry to edit (texts as they are shown, not encoded).</summary>
    Public Sub m_SetData(ByVal i処置の内容 As String, ByVal i衛生材料等 As String, ByVal i必要量 As String)
        Ttxt処置の内容.Text = i処置の内容
        Ttxt衛生材料等.Text = i衛生材料等
        Ttxt必要量.Text = i必要量
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

End Class
