''' <summary>
''' The users as the printed forms name them, found by insured number and insurer through their
''' long-term-care insurance certificates (M_利用者情報_被保険者証 → M_利用者_個人).
''' </summary>
Public Class cFC利用者情報データ

    Private m証リスト As List(Of c被保険者証)
    Private m利用者 As Dictionary(Of String, c利用者情報)
    Private m保険者名 As Dictionary(Of String, String)

    Private Sub LoadData()
        m証リスト = New List(Of c被保険者証)
        m利用者 = New Dictionary(Of String, c利用者情報)
        m保険者名 = New Dictionary(Of String, String)
        With fc.AdoObj_Seq
            Call .GetRs("Select * From [M_登録情報_保険者] Where [レコード削除情報] Is Null")
            While Not .EOF
                m保険者名(.GetString("保険者番号")) = .GetString("保険者名")
                .MoveNext()
            End While
            Call .GetRs("Select * From [M_利用者_個人] Where [レコード削除情報] Is Null")
            While Not .EOF
                Dim u As New c利用者情報
                u.PK_Key = .GetString("PK_利用者")
                u.利用者_姓_フリガナ = .GetString("姓_ﾌﾘｶﾞﾅ")
                u.利用者_名_フリガナ = .GetString("名_ﾌﾘｶﾞﾅ")
                u.利用者氏名 = .GetString("姓") & "　" & .GetString("名")
                u.利用者氏名_フリガナ = u.利用者_姓_フリガナ & " " & u.利用者_名_フリガナ
                u.主傷病 = .GetString("主たる傷病名１")
                m利用者(u.PK_Key) = u
                .MoveNext()
            End While
            Call .GetRs("Select * From [M_利用者情報_被保険者証] Where [レコード削除情報] Is Null")
            While Not .EOF
                Dim rs = fc.AdoObj_Seq
                m証リスト.Add(New c被保険者証 With {.FK_利用者 = rs.GetString("FK_利用者"), .被保険者番号 = rs.GetString("被保険者番号"), .保険者番号 = rs.GetString("保険者番号"),
                                                   .開始 = rs.GetDate("認定の有効期間_開始"), .終了 = rs.GetDate("認定の有効期間_終了")})
                .MoveNext()
            End While
        End With
    End Sub

    ''' <summary>Forgets what was read: the next lookup reads the users again.</summary>
    Public Sub Invalidate()
        m証リスト = Nothing
    End Sub

    ''' <summary>
    ''' The user holding a certificate of that insured number and insurer, preferring one valid within the
    ''' period (YYYYMMDD text, either end may be blank); an empty record when none.
    ''' </summary>
    Public Function Get利用者情報(ByVal 被保険者番号 As String, ByVal 保険者番号 As String, ByVal 開始 As String, ByVal 終了 As String) As c利用者情報
        If m証リスト Is Nothing Then LoadData()
        Dim d開始 = ToDate(開始, Date.MinValue)
        Dim d終了 = ToDate(終了, Date.MaxValue)
        Dim found As c被保険者証 = Nothing
        For Each s In m証リスト
            If s.被保険者番号 <> 被保険者番号 OrElse s.保険者番号 <> 保険者番号 OrElse Not m利用者.ContainsKey(s.FK_利用者) Then Continue For
            If found Is Nothing Then found = s
            If (s.開始 = Date.MinValue OrElse s.開始 <= d終了) AndAlso (s.終了 = Date.MinValue OrElse d開始 <= s.終了) Then
                found = s
                Exit For
            End If
        Next
        Dim r As New c利用者情報
        If found IsNot Nothing Then
            Dim u = m利用者(found.FK_利用者)
            r = New c利用者情報 With {.PK_Key = u.PK_Key, .利用者氏名 = u.利用者氏名, .利用者氏名_フリガナ = u.利用者氏名_フリガナ,
                                     .利用者_姓_フリガナ = u.利用者_姓_フリガナ, .利用者_名_フリガナ = u.利用者_名_フリガナ, .主傷病 = u.主傷病}
        End If
        If m保険者名.ContainsKey(保険者番号) Then r.保険者名 = m保険者名(保険者番号)
        Return r
    End Function

    Private Shared Function ToDate(ByVal yyyymmdd As String, ByVal blank As Date) As Date
        Dim d As Date
        If Date.TryParseExact(yyyymmdd, "yyyyMMdd", Nothing, Globalization.DateTimeStyles.None, d) Then Return d
        Return blank
    End Function

    Private Class c被保険者証
        Public FK_利用者 As String
        Public 被保険者番号 As String
        Public 保険者番号 As String
        Public 開始 As Date
        Public 終了 As Date
    End Class

    Public Class c利用者情報
        Public PK_Key As String = ""
        Public 利用者氏名 As String = ""
        Public 利用者氏名_フリガナ As String = ""
        Public 利用者_姓_フリガナ As String = ""
        Public 利用者_名_フリガナ As String = ""
        Public 保険者名 As String = ""
        Public 主傷病 As String = ""
    End Class
End Class
