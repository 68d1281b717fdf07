''' <summary>
''' Dialog that turns the ticked check boxes in two group boxes into a multi-line service
''' classification text of at most 2000 characters. The add and overwrite buttons both build the
''' text with make入力情報, store it in m入力後サービス区分 and close with OK. Add keeps the caller's m入力前サービス区分
''' in front; overwrite drops it. Cancel closes without touching the result field, which then stays
''' empty.
''' </summary>
Public Class Dlg提供サービス計画書_訪問介護_老計10号

    Public m入力前サービス区分 As String             '呼び出し元で登録済みのデータ
    Public m入力後サービス区分 As String = ""   '修正された結果．呼び出し元で反映

#Region " コントロールイベント"
    ''' <summary>
    ''' 追加ボタン押下
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub btn追加_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn追加.Click
        make入力情報(True)
        DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' 上書きボタン押下
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub btn上書き_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn上書き.Click
        make入力情報(False)
        DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' キャンセルボタン押下
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub btnキャンセル_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnキャンセル.Click
        DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

#End Region

#Region " 内部処理"
    ''' <summary>
    ''' サービス区分作成
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub make入力情報(ByVal iIs追加 As Boolean)
        'チェックされた項目を取得する
        Dim w_list_チェック済 As New List(Of CheckBox)
        ' Boxes are found by the name chk_1_a_b_c, and the first missing name in the innermost
        ' index ends that row, so the numbers in each row must run without gaps from 0.
        For i1 As Integer = 0 To 6
            For i2 As Integer = 0 To 6
                For i3 As Integer = 0 To 3
                    Dim w_chk As CheckBox = TryCast(gb身体介護.Controls.Item(String.Format("chk_1_{0}_{1}_{2}", i1, i2, i3)), CheckBox)
                    If w_chk Is Nothing Then
                        Exit For
                    End If
                    If w_chk.Checked = False Then
                        Continue For
                    End If
                    w_list_チェック済.Add(w_chk)
                Next i3
            Next i2
        Next i1

        For i1 As Integer = 0 To 6
            For i2 As Integer = 0 To 4
                ' The second group box is searched the same way with two-level names, and a gap in
                ' the second index ends that row.
                Dim w_chk As CheckBox = TryCast(gb生活援助.Controls.Item(String.Format("chk_2_{0}_{1}", i1, i2)), CheckBox)
                If w_chk Is Nothing Then
                    Exit For
                End If
                If w_chk.Checked = False Then
                    Continue For
                End If
                w_list_チェック済.Add(w_chk)
            Next i2
        Next i1

        'サービス区分作成
        Dim w_sb As New Text.StringBuilder
        If iIs追加 = True Then
            w_sb.Append(Me.m入力前サービス区分)
        End If
        For Each w_chk As CheckBox In w_list_チェック済
            ' On add, a line break goes before the first new item only when the earlier text is
            ' not empty.
            If w_sb.Length > 0 Then
                w_sb.Append(vbNewLine)
            End If

            Dim w_space数 As Integer = w_chk.Text.Where(Function(c) c = "－").Count
            ' Indent is two spaces for each full-width dash beyond the first, so a text with three
            ' dashes gets 4 spaces.
            Dim w_space As String = New String(" "c, (w_space数 - 1) * 2)
            w_sb.Append(w_space)
            ' Only the part after the first half-width space is kept; with no space, IndexOf gives
            ' -1 and the whole text is kept.
            w_sb.Append(w_chk.Text.Substring(w_chk.Text.IndexOf(" ") + 1))
        Next
        '文字数チェック
        Me.m入力後サービス区分 = Me.check最大文字数(w_sb.ToString(), 2000)
    End Sub

    ''' <summary>
    ''' 文字数チェック
    ''' </summary>
    ''' <param name="i入力文字">チェック対象の文字</param>
    ''' <param name="i最大文字数">チェックする文字数</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function check最大文字数(ByVal i入力文字 As String, ByVal i最大文字数 As Integer) As String
        ' Text over the limit is cut to its first i最大文字数 characters after a warning message box.
        If i入力文字.Length > i最大文字数 Then
            MsgBox("入力可能な最大文字数を超えています。")
            Return Strings.Left(i入力文字, i最大文字数)
        End If
        Return i入力文字
    End Function

#End Region

End Class
