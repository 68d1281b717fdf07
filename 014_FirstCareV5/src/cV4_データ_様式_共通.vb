' Written from the 伝送データ checks (c伝送データ_02/10/様式第一/様式第七/様式第十一) and the claim builders (国保連請求CSVCreator, c実績管理_一覧.2) that fill its table before checking.
Option Strict Off
Option Explicit On

''' <summary>
''' What the claim forms share: a table from (保険者番号, 被保険者番号) to the user's name, filled
''' before the transmission data is checked, so that an error line can name the user.
''' </summary>
Public Class cV4_データ_様式_共通

    Private Shared ReadOnly m利用者氏名_被保険者番号_対応表 As New Dictionary(Of String, String)

    Private Shared Function MakeKey(ByVal i保険者番号 As String, ByVal i被保険者番号 As String) As String
        Return Trim("" & i保険者番号) & vbTab & Trim("" & i被保険者番号)
    End Function

    Public Shared Sub Clear利用者氏名_被保険者番号_対応表()
        SyncLock m利用者氏名_被保険者番号_対応表
            m利用者氏名_被保険者番号_対応表.Clear()
        End SyncLock
    End Sub

    ''' <summary>The last name given for the same numbers wins.</summary>
    Public Shared Sub Add利用者氏名_被保険者番号_対応表(ByVal i保険者番号 As String, ByVal i被保険者番号 As String, ByVal i氏名 As String)
        SyncLock m利用者氏名_被保険者番号_対応表
            m利用者氏名_被保険者番号_対応表(MakeKey(i保険者番号, i被保険者番号)) = Trim("" & i氏名)
        End SyncLock
    End Sub

    ''' <summary>
    ''' The text added to an error line for these numbers: "【氏名 様 被保険者番号】 ", or only the
    ''' numbers in the brackets when the user is not in the table.
    ''' </summary>
    Public Shared Function Get利用者氏名_被保険者番号Dicから(ByVal i保険者番号 As String, ByVal i被保険者番号 As String) As String
        Dim s氏名 As String = ""
        SyncLock m利用者氏名_被保険者番号_対応表
            m利用者氏名_被保険者番号_対応表.TryGetValue(MakeKey(i保険者番号, i被保険者番号), s氏名)
        End SyncLock
        If "" = s氏名 Then
            Return "【" & Trim("" & i保険者番号) & "-" & Trim("" & i被保険者番号) & "】 "
        End If
        Return "【" & s氏名 & " 様 " & Trim("" & i被保険者番号) & "】 "
    End Function

End Class
