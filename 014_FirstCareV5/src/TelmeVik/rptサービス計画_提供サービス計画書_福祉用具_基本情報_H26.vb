' Helper routines for this report: they mark choice labels as filled or empty boxes, format number
' strings to two decimals, pick a font size from text length, shorten long text with an ellipsis
' and test whether notes text needs more than two lines. Each routine works on its own, with no
' shared state and no required call order.
Imports FirstCareV5
Partial Public Class rptサービス計画_提供サービス計画書_福祉用具_基本情報_H26
    Inherits BelriTix.レポート_base

    ''' <summary>
    ''' Compares the label's Tag with the given string, sets "■" on a match and "□" otherwise, and
    ''' returns whether it matched.
    ''' </summary>
    Private Function Is選択肢チェック(ByRef lbl As GrapeCity.ActiveReports.SectionReportModel.Label, ByVal 比較文字列 As String) As Boolean
        If lbl.Tag.ToString = 比較文字列 Then
            lbl.Text = "■"
            Return True
        Else
            lbl.Text = "□"
            Return False
        End If
    End Function

    Private Function str0To空白(ByVal 数字文字列 As String) As String
        If 数字文字列 = "" Then Return ""
        ' The leading "0" lets input such as ".5" convert, giving "0.50"; "3" becomes "03", giving
        ' "3.00".
        Return CSng("0" & 数字文字列).ToString("0.00")
    End Function

    ''' <summary>
    ''' Text longer than splitIndex, by ByteLengthFromString, gets smallerSize; otherwise
    ''' largerSize. The font family is kept.
    ''' </summary>
    Public Sub setLabel(ByRef lbl As GrapeCity.ActiveReports.SectionReportModel.TextBox, ByVal checkedText As String, ByVal largerSize As Single, ByVal smallerSize As Single, ByVal splitIndex As Integer)
        Dim checkedTextByteLength As Integer = FCLib.fc.s文字関係.ByteLengthFromString(checkedText)
        If checkedTextByteLength > splitIndex Then
            lbl.Font = New Font(lbl.Font.FontFamily.Name, smallerSize)
        Else
            lbl.Font = New Font(lbl.Font.FontFamily.Name, largerSize)
        End If
    End Sub

    Private Sub setLabel(ByRef lbl As GrapeCity.ActiveReports.SectionReportModel.Label, ByVal checkedText As String, ByVal largerSize As Single, ByVal smallerSize As Single, ByVal splitIndex As Integer)
        Dim checkedTextByteLength As Integer = FCLib.fc.s文字関係.ByteLengthFromString(checkedText)
        If checkedTextByteLength > splitIndex Then
            lbl.Font = New Font(lbl.Font.FontFamily.Name, smallerSize)
        Else
            lbl.Font = New Font(lbl.Font.FontFamily.Name, largerSize)
        End If
    End Sub

    Private Function getShortenAddress(ByVal value As String, ByVal strLength As Integer) As String
        Dim ret As String = value
        If FCLib.fc.s文字関係.ByteLengthFromString(ret) <= strLength Then Return ret
        Dim strBuf As New System.Text.StringBuilder
        For i As Integer = 0 To ret.Length - 1
            ' Copying stops once the buffer reaches strLength - 2, which leaves room for the
            ' appended "…".
            If FCLib.fc.s文字関係.ByteLengthFromString(strBuf.ToString) >= strLength - 2 Then
                Exit For
            End If
            strBuf.Append(ret(i))
        Next
        strBuf.Append("…")
        Return strBuf.ToString
    End Function

    Private Function is特記事項_縮小(ByVal str As String) As Boolean
        Dim s() As String = str.Split(New String() {Environment.NewLine}, StringSplitOptions.None)
        Dim lineCount As Integer = s.Length
        For i As Integer = 0 To s.Length - 1
            ' Each line adds floor((length - 1) / 21) wrapped lines, with an empty line counted as
            ' one line. For example, 43 characters gives floor(42 / 21) = 2 extra lines.
            lineCount += CInt(Math.Floor((Math.Max(s(i).Length, 1) - 1) / 21))
        Next
        If lineCount > 2 Then
            Return True
        End If
        Return False
    End Function

End Class
