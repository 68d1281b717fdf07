''' <summary>
''' Dialog form for a period of one or two dates, written as Japanese-era text into the public field
''' 期間Str. A caller can prefill it through TrySet期間Str, which splits the text on the full-width
''' tilde. Clicking insert builds 期間Str from whichever dates are filled and returns OK. Is略形式 reads
''' or forces the abbreviated style.
''' </summary>
Public Class Dlg期間挿入
    Public 期間Str As String
    Public Property BlankEnabled As Boolean
    Public Property Is略形式 As Boolean
        Get
            Return rdo和暦略号.Checked
        End Get
        Set(value As Boolean)
            rdo和暦略号.Checked = value
            rdo和暦漢字.Checked = Not value
        End Set
    End Property
    ''' <summary>
    ''' Returns False for blank text or an unparsable first date. An unparsable second date is
    ''' skipped and True is still returned.
    ''' </summary>
    Public Function TrySet期間Str(span As String) As Boolean
        Dim d As Date
        If String.IsNullOrWhiteSpace(span) Then Return False
        Dim str() As String = span.Split("～"c)
        If FCLib.DateJp.TryParse(str(0), d) Then MyDate1._My日付 = d Else Return False

        If rdo和暦漢字.Visible AndAlso rdo和暦略号.Visible Then
            ' Text whose first part starts with an uppercase ASCII letter selects the abbreviated
            ' style.
            Dim is略 As Boolean = System.Text.RegularExpressions.Regex.IsMatch(str(0), "^[A-Z]")
            rdo和暦略号.Checked = is略
            rdo和暦漢字.Checked = Not is略
        End If

        If str.Length = 1 Then
            Return True
        End If

        ' TrimStart drops the line break that insert puts after the tilde, so this dialog's own
        ' output parses back.
        If FCLib.DateJp.TryParse(str(1).TrimStart(), d) Then MyDate2._My日付 = d

        Return True
    End Function


    Protected Overrides Sub OnLoad(e As EventArgs)
        MyBase.OnLoad(e)
        lbl和暦漢字例.Text = FCLib.fc.d日付関係.Get元号 & "○年○月○日"
        lbl和暦略号例.Text = FCLib.fc.d日付関係.Get英略元号 & "○○○"
    End Sub

    Private Sub btn挿入_Click(sender As System.Object, e As System.EventArgs) Handles btn挿入.Click
        ' With both dates filled, the result is the first date, a tilde and a line break, then the
        ' second date. With one date filled, the result is just that date.
        If Not FCLib.mAdo.isNullDate(MyDate1._My日付) And Not FCLib.mAdo.isNullDate(MyDate2._My日付) Then
            If rdo和暦漢字.Checked Then
                期間Str = FCLib.fc.d日付関係.和暦YMD(MyDate1._My日付) & "～" & vbCrLf & FCLib.fc.d日付関係.和暦YMD(MyDate2._My日付)
            ElseIf rdo和暦略号.Checked Then
                期間Str = FCLib.fc.d日付関係.和暦簡略Dot表示YMD(MyDate1._My日付) & "～" & vbCrLf & FCLib.fc.d日付関係.和暦簡略Dot表示YMD(MyDate2._My日付)
            End If
        ElseIf FCLib.mAdo.isNullDate(MyDate1._My日付) And FCLib.mAdo.isNullDate(MyDate2._My日付) Then
            ' When both dates are empty and BlankEnabled is set, 期間Str is left unchanged but the
            ' dialog still returns OK.
            If BlankEnabled = False Then
                MsgBox("年月日が入力されていません。")
                Exit Sub
            End If
        ElseIf FCLib.mAdo.isNullDate(MyDate2._My日付) Then
            If rdo和暦漢字.Checked Then
                期間Str = FCLib.fc.d日付関係.和暦YMD(MyDate1._My日付)
            ElseIf rdo和暦略号.Checked Then
                期間Str = FCLib.fc.d日付関係.和暦簡略Dot表示YMD(MyDate1._My日付)
            End If
        ElseIf FCLib.mAdo.isNullDate(MyDate1._My日付) Then
            If rdo和暦漢字.Checked Then
                期間Str = FCLib.fc.d日付関係.和暦YMD(MyDate2._My日付)
            ElseIf rdo和暦略号.Checked Then
                期間Str = FCLib.fc.d日付関係.和暦簡略Dot表示YMD(MyDate2._My日付)
            End If
        End If
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnキャンセル_Click(sender As System.Object, e As System.EventArgs) Handles btnキャンセル.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub
End Class
