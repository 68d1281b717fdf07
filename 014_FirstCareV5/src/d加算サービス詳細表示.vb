' Written from its caller (c付帯サービス設定と表示: a double-clicked row of the by-date list or of the monthly by-resident list).

''' <summary>Shows the extra (付帯) services of one row of the 付帯サービス list: by date, or a resident's month.</summary>
Public Class d加算サービス詳細表示

    Public 付帯サービス情報_日付別 As c付帯サービス設定と表示.c一覧_日常業務_日付別
    Public 付帯サービス情報_月別利用者毎 As c付帯サービス設定と表示.c一覧_日常業務_月別表示_利用者毎用

    Private Sub d加算サービス詳細表示_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim sb As New Text.StringBuilder
        If 付帯サービス情報_日付別 IsNot Nothing Then
            With 付帯サービス情報_日付別
                sb.AppendLine("【利用者】" & mCashManager.Get利用者情報(.FK_利用者).simei)
                sb.AppendLine("【サービス日】" & fc.d日付関係.和暦YMD(.サービス日, False) & " " & fc.d日付関係.時間HM(.開始時間, False) & "～" & fc.d日付関係.時間HM(.終了時間, False))
                sb.AppendLine("【サービス】" & .サービス名称 & " (" & .サービスコード6桁 & ")")
                sb.AppendLine("【付帯サービス】")
                If .付帯_サービスコードList IsNot Nothing Then
                    For Each code As String In .付帯_サービスコードList
                        If "" = code Then Continue For
                        sb.AppendLine("　" & code & " " & mCashManager.Get保険外サービス情報_201910(code).課金名称)
                    Next
                End If
            End With
        ElseIf 付帯サービス情報_月別利用者毎 IsNot Nothing Then
            With 付帯サービス情報_月別利用者毎
                sb.AppendLine("【利用者】" & mCashManager.Get利用者情報(.FK_利用者).simei & " (" & .被保番号 & ")")
                sb.AppendLine("【年月】" & fc.d日付関係.和暦YM(.サービス年月_1日, False) & "　利用回数：" & CStr(.利用回数))
                sb.AppendLine("【付帯サービス】")
                If .付帯サービスリスト IsNot Nothing Then
                    For i As Integer = 0 To .付帯サービスリスト.Count - 1
                        Dim n As String = If(.付帯サービス件数 IsNot Nothing AndAlso i < .付帯サービス件数.Count, CStr(.付帯サービス件数(i)) & " 件", "")
                        sb.AppendLine("　" & .付帯サービスリスト(i) & " " & n)
                    Next
                End If
            End With
        End If
        txt詳細.Text = sb.ToString()
    End Sub

    Private Sub btn閉じる_Click(sender As Object, e As EventArgs) Handles btn閉じる.Click
        Me.Close()
    End Sub

End Class
