' The service-code search list of the 訪問介護 balloon, which Ver4対応_サービスコード also fills while the
' balloon screen itself (c吹き出し_月間_11_訪問介護.vb) is still left out.
Partial Public Class c吹き出し_月間_11_訪問介護
    Public Class cサービスコード検索リスト
        Implements IComparer(Of cサービスコード検索リスト)

        Public コード, 名称 As String
        Public ソート用名称 As String
        Public Shared Sub s_Add(ByVal ioList As List(Of cサービスコード検索リスト),
                    ByVal iCode As String, ByVal iMeisyo As String, ByVal iJikantai As String, ByVal is優先して先頭に並べる As Boolean,
                    Optional ByVal i身体_最低分数 As Integer = -1, Optional ByVal i身体_最高分数 As Integer = -1)
            If ioList Is Nothing Then Exit Sub
            ' A code already in the list is ignored, so the first call for a code fixes its name
            ' and sort key.
            For Each vr As cサービスコード検索リスト In ioList
                If vr.コード = iCode Then
                    Exit Sub
                End If
            Next
            Dim i As New cサービスコード検索リスト
            ioList.Add(i)
            With i
                .コード = iCode
                .名称 = iMeisyo

                ' Time-band rank: "5" when the name's 夜/深 marker agrees with the requested band,
                ' or when neither has one; otherwise "6". Matching codes sort ahead of mismatched
                ' ones.
                If ((0 < InStr(iJikantai, "夜")) AndAlso (0 < InStr(iMeisyo, "夜"))) _
                        OrElse ((0 < InStr(iJikantai, "深")) AndAlso (0 < InStr(iMeisyo, "深"))) _
                        OrElse (("" = iJikantai) AndAlso (0 = InStr(iMeisyo, "夜")) AndAlso (0 = InStr(iMeisyo, "深"))) Then
                    .ソート用名称 &= "5"
                Else
                    .ソート用名称 &= "6"
                End If

                ' Group prefix: "01" for prioritized entries, "02" for prioritized names with 生
                ' but no 身, and "90" for the rest. Example: a prioritized "生活…" name with no band
                ' and no 夜/深 gets key "025" followed by the name.
                If is優先して先頭に並べる Then
                    If (0 < InStr(i.名称, "生")) AndAlso (0 = InStr(i.名称, "身")) Then
                        .ソート用名称 = "02" & .ソート用名称
                    Else
                        .ソート用名称 = "01" & .ソート用名称
                    End If
                Else
                    .ソート用名称 = "90" & .ソート用名称
                End If
                .ソート用名称 &= iMeisyo
            End With

        End Sub

        Public Shared Function f_Find(ByVal iList As List(Of cサービスコード検索リスト), ByVal iCode As String) As cサービスコード検索リスト
            If iList Is Nothing Then Return Nothing
            For Each v As cサービスコード検索リスト In iList
                If v.コード = iCode Then
                    Return v
                End If
            Next
            Return Nothing
        End Function

        ''' <summary>
        ''' Shadows hides rather than overrides, so a call through an Object reference still uses
        ''' Object.ToString.
        ''' </summary>
        Public Shadows Function ToString() As String
            Return Me.ソート用名称 & " " & Me.コード
        End Function


        ''' <summary>
        ''' Ordering uses only ソート用名称. Equal keys return 0, and List.Sort is not stable, so ties may
        ''' come out in any order.
        ''' </summary>
        Public Function Compare(x As cサービスコード検索リスト, y As cサービスコード検索リスト) As Integer Implements IComparer(Of cサービスコード検索リスト).Compare
            If x.ソート用名称 < y.ソート用名称 Then
                Return -1
            ElseIf x.ソート用名称 > y.ソート用名称 Then
                Return 1
            Else
                Return 0
            End If
        End Function
    End Class
End Class
