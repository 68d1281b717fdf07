' Written from its caller (c提供サービス計画書_訪問看護指示書: adding and editing a drug of the instruction).
''' <summary>
''' One drug of a visiting-nursing instruction: its name (kept in a history list), dose, usage,
''' period and notes. m_SetData fills it for editing; OK hands the values back through the controls.
''' </summary>
Public Class dlg訪問看護指示書_薬剤情報

    ''' <summary>Loads the drug-name history and keeps the name chosen in it when OK is pressed.</summary>
    Public Sub AddHandler_sub()
        hist薬剤名_訪問看護指示書._Myヒストリ項目名 = "訪問看護指示書_薬剤名"
        AddHandler btnOK.Click, AddressOf Save薬剤名履歴
    End Sub

    Private Sub Save薬剤名履歴(sender As Object, e As EventArgs)
        If Me.DialogResult = DialogResult.OK Then hist薬剤名_訪問看護指示書._Myデータ保存()
    End Sub

    ''' <summary>Shows a drug to edit (texts as they are shown, not encoded).</summary>
    Public Sub m_SetData(ByVal i薬剤名 As String, ByVal i用量 As String, ByVal i用法 As String, ByVal i期間 As String, ByVal i備考 As String)
        hist薬剤名_訪問看護指示書._Myデータ取得または設定 = i薬剤名
        Ttxt用量._MyText = i用量
        Ttxt用法._MyText = i用法
        Ttxt期間._MyText = i期間
        Ttxt備考._MyText = i備考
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
