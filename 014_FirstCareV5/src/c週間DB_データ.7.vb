' Sorts the record's service type and service code into numeric categories and flags by matching
' fixed character positions in 対象_サービス種類 and 対象_サービスコード. For types A2 and A6 it also reads the
' matching row of the insurance master for the service start date. It chooses which non-insurance
' service lookup to call from a plan month cut out of FK_プラン_メイン. A private nested class keeps a
' list of add-on flags per office and service type. The public and private functions only read
' instance fields and change none of them, so they can be called in any order.
Partial Public Class c週間DB_データ

    Implements I介護スケジュール_初回加算

    ''' <summary>
    ''' Returns 1 or 2 from the third code character, and the accepted characters depend on the type
    ''' and on the code's first two characters. For example, type "A5" with code "1121" has prefix
    ''' "11" and third character "2", so the result is 2. Any other combination, including a code
    ''' too short for Mid to reach, falls through to 0.
    ''' </summary>
    Public Function get通所型サービス_区分() As Integer

        If "A5" = Mid(対象_サービス種類, 1, 2) Then
            If "11" = Mid(対象_サービスコード, 1, 2) Then
                If "1" = Mid(対象_サービスコード, 3, 1) Then Return 1
                If "2" = Mid(対象_サービスコード, 3, 1) Then Return 2
            ElseIf "80" = Mid(対象_サービスコード, 1, 2) OrElse "90" = Mid(対象_サービスコード, 1, 2) Then
                If "0" = Mid(対象_サービスコード, 3, 1) Then Return 1
                If "1" = Mid(対象_サービスコード, 3, 1) Then Return 2
            End If

        ElseIf "A6" = Mid(対象_サービス種類, 1, 2) Then
            If "11" = Mid(対象_サービスコード, 1, 2) OrElse "12" = Mid(対象_サービスコード, 1, 2) OrElse "13" = Mid(対象_サービスコード, 1, 2) OrElse "14" = Mid(対象_サービスコード, 1, 2) OrElse "15" = Mid(対象_サービスコード, 1, 2) Then
                If "1" = Mid(対象_サービスコード, 3, 1) Then Return 1
                If "2" = Mid(対象_サービスコード, 3, 1) Then Return 2
            ElseIf "80" = Mid(対象_サービスコード, 1, 2) OrElse "90" = Mid(対象_サービスコード, 1, 2) Then
                ' Under prefixes 80 and 90, type A6 maps two characters to each result: "0" or "2"
                ' gives 1, and "1" or "3" gives 2.
                If "0" = Mid(対象_サービスコード, 3, 1) OrElse "2" = Mid(対象_サービスコード, 3, 1) Then Return 1
                If "1" = Mid(対象_サービスコード, 3, 1) OrElse "3" = Mid(対象_サービスコード, 3, 1) Then Return 2
            End If
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Checks the fourth code character under the listed prefixes: only "3" counts for A5, while
    ''' "3", "6" or "9" count for A6. For example, A6 with code "1216" returns True.
    ''' </summary>
    Public Function Is通所型サービス_回数() As Boolean

        If "A5" = Mid(対象_サービス種類, 1, 2) Then

            If "11" = Mid(対象_サービスコード, 1, 2) OrElse "80" = Mid(対象_サービスコード, 1, 2) OrElse "90" = Mid(対象_サービスコード, 1, 2) Then
                If "3" = Mid(対象_サービスコード, 4, 1) Then Return True
            End If

        ElseIf "A6" = Mid(対象_サービス種類, 1, 2) Then
            If "11" = Mid(対象_サービスコード, 1, 2) OrElse "12" = Mid(対象_サービスコード, 1, 2) OrElse "13" = Mid(対象_サービスコード, 1, 2) OrElse "14" = Mid(対象_サービスコード, 1, 2) OrElse "15" = Mid(対象_サービスコード, 1, 2) OrElse "80" = Mid(対象_サービスコード, 1, 2) OrElse "90" = Mid(対象_サービスコード, 1, 2) Then
                If "3" = Mid(対象_サービスコード, 4, 1) OrElse "6" = Mid(対象_サービスコード, 4, 1) OrElse "9" = Mid(対象_サービスコード, 4, 1) Then Return True
            End If
        End If

        Return False
    End Function
    Public Function GetA2A6訪問型通所型サービス独自_パターン() As Integer

        If Mid(対象_サービス種類, 1, 2) = "A2" OrElse Mid(対象_サービス種類, 1, 2) = "A6" Then
            ' Keeps only the master rows whose first four characters equal the whole service code,
            ' so a code of any other length matches nothing and the function returns 0.
            Dim ms = Ver4対応_サービスコード.Get介護保険マスタ(サービス開始日時, Left(対象_サービス種類, 2)).Where(Function(a) Mid(a, 1, 4) = 対象_サービスコード)
            Dim data = String.Empty
            If ms.FirstOrDefault IsNot Nothing Then
                data = Mid(ms.FirstOrDefault, 12)
            Else
                Return 0
            End If

            ' For A6, a full-width slash and digit at position 10 gives the pattern number, and a
            ' lone full-width "１" or "２" there gives 1.
            If Mid(対象_サービス種類, 1, 2) = "A6" Then
                If Mid(data, 10, 2) = "／２" Then
                    Return 2
                ElseIf Mid(data, 10, 2) = "／３" Then
                    Return 3
                ElseIf Mid(data, 10, 2) = "／４" Then
                    Return 4
                ElseIf Mid(data, 10, 2) = "／５" Then
                    Return 5
                ElseIf Mid(data, 10, 1) = "１" OrElse Mid(data, 10, 1) = "２" Then
                    Return 1
                End If
            Else
                ' For A2, rows with "短時間" at position 6 carry the slash pair at position 13 and
                ' other rows carry it at position 11. The fallback to 1 tests the code's first
                ' character, not the master text.
                If Mid(data, 6, 3) = "短時間" Then
                    If Mid(data, 13, 2) = "／２" Then
                        Return 2
                    ElseIf Mid(data, 13, 2) = "／３" Then
                        Return 3
                    ElseIf Mid(data, 13, 2) = "／４" Then
                        Return 4
                    ElseIf Mid(data, 13, 2) = "／５" Then
                        Return 5
                    ElseIf Mid(対象_サービスコード, 1, 1) = "1" OrElse Mid(対象_サービスコード, 1, 1) = "2" Then
                        Return 1
                    End If
                Else
                    If Mid(data, 11, 2) = "／２" Then
                        Return 2
                    ElseIf Mid(data, 11, 2) = "／３" Then
                        Return 3
                    ElseIf Mid(data, 11, 2) = "／４" Then
                        Return 4
                    ElseIf Mid(data, 11, 2) = "／５" Then
                        Return 5
                    ElseIf Mid(対象_サービスコード, 1, 1) = "1" OrElse Mid(対象_サービスコード, 1, 1) = "2" Then
                        Return 1
                    End If

                End If
            End If

        End If
        Return 0
    End Function

    ''' <summary>
    ''' True only for the four listed two-character type prefixes.
    ''' </summary>
    Public Function is訪問介護or訪問型() As Boolean
        Select Case Left(対象_サービス種類, 2)
            Case "11", "61", "A1", "A2"
                Return True
        End Select
        Return False
    End Function

    Public Function isサービス提供体制強化加算_月内で統一するサービス() As Boolean
        Return 請求Utility.isサービス提供体制強化加算_月内で統一するサービス(Left(対象_サービス種類, 2))
    End Function
    Private Function get保険外サービス(cd As String) As cデータ_登録_保険外サービスBase
        ' With no plan month, a new default object is returned and the cache is not consulted.
        If getYYYYMM() <> "" Then
            ' Compares the months as strings, which follows numeric order because both sides have
            ' six digits, so months from "201910" onward use the newer lookup.
            If getYYYYMM() >= 201910.ToString Then
                Return mCashManager.Get保険外サービス情報_201910(cd)
            Else
                Return mCashManager.Get保険外サービス情報(cd)
            End If
        Else
            Return New cデータ_登録_保険外サービス_201910
        End If
    End Function

    Private Function getYYYYMM() As String
        ' The plan month is read from characters 10 to 15 of FK_プラン_メイン; a key shorter than
        ' 15 characters yields an empty string.
        Dim pre_fk_plan = Mid(FK_プラン_メイン, 10, 6)
        If Len(pre_fk_plan) = 6 Then
            Return pre_fk_plan
        Else
            Return ""
        End If

    End Function

    Private Class 中山間XX加算_データ

        Public FK_事業所 As String
        Public サービス種類 As String
        Public Is事業所加算あり As Boolean
        Public Is利用者加算あり As Boolean
        ''' <summary>
        ''' Does nothing when both flags are False. An existing entry for the same office and type
        ''' only has flags turned on, never off, so adding only through Add leaves at most one entry
        ''' per pair.
        ''' </summary>
        Public Shared Sub Add(ioリスト As List(Of 中山間XX加算_データ), ByVal iFK_事業所 As String, iサービス種類 As String, is事業所加算 As Boolean, is利用者加算 As Boolean)

            If is事業所加算 = False AndAlso is利用者加算 = False Then Exit Sub

            For Each c In ioリスト
                If c.FK_事業所 = iFK_事業所 AndAlso c.サービス種類 = iサービス種類 Then
                    If is事業所加算 Then
                        c.Is事業所加算あり = True
                    End If
                    If is利用者加算 Then
                        c.Is利用者加算あり = True
                    End If

                    Exit Sub
                End If
            Next c

            Dim a As New 中山間XX加算_データ
            a.FK_事業所 = iFK_事業所
            a.サービス種類 = iサービス種類
            a.Is事業所加算あり = is事業所加算
            a.Is利用者加算あり = is利用者加算

            ioリスト.Add(a)

        End Sub
        ''' <summary>
        ''' Returns the first entry matching both keys, or Nothing when none matches.
        ''' </summary>
        Public Shared Function Find(ioリスト As List(Of 中山間XX加算_データ), ByVal iFk_事業所 As String, iサービス種類 As String) As 中山間XX加算_データ
            For Each c In ioリスト
                If c.FK_事業所 = iFk_事業所 AndAlso c.サービス種類 = iサービス種類 Then
                    Return c
                End If
            Next c
            Return Nothing

        End Function
    End Class

End Class
