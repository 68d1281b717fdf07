' Turns one 様式第七 record and a target month into a flat row for printing and CSV, looking up the
' insurer name in the cached insurer list and writing each addition flag as 算定 or blank.
Imports FCLib.fc

Public Class cデータ_委託手数料_印刷用
    Property 保険者番号 As String
    Property 保険者名 As String
    Property 被保険者番号 As String
    Property 被保険者_フリガナ As String
    Property FK_利用者 As String
    Property 被保険者_氏名 As String
    Property 要介護状態区分 As String
    Property 委託手数料 As Integer
    Property 包括事業所番号 As String
    Property 包括事業所名称 As String

    Property 初回加算 As String
    Property 小規模多機能連携加算 As String

    ''' <summary>
    ''' The target month is kept in three forms: an era-style label for print, a western year-month
    ''' for CSV, and the Date itself for sorting.
    ''' </summary>
    Property 対象年月CSV As String
    Property 対象年月Print As String
    Property 対象年月_ソート用 As Date

    Public Sub New(data As cデータ_様式第七, 対象年月 As Date)

        包括事業所番号 = data.包括事業所番号
        包括事業所名称 = data.包括事業所名称

        保険者番号 = data.保険者番号
        Dim syaList As New List(Of cデータ_保険者)
        syaList.InsertRange(0, mCashManager.mHokensyaJoho)
        ' Only valid entries with the same insurer number count; the first match supplies the
        ' name, and with no match 保険者名 stays Nothing.
        Dim d保険者 = syaList.Where(Function(oneData) oneData.IsYuko = True AndAlso oneData.保険者番号 = data.保険者番号)
        If d保険者.Count > 0 Then
            保険者名 = d保険者(0).保険者名
        End If

        被保険者番号 = data.被保険者番号
        FK_利用者 = data.FK_利用者
        被保険者_氏名 = data.被保険者_氏名
        被保険者_フリガナ = data.被保険者_フリガナ

        要介護状態区分 = data.要介護状態区分
        委託手数料 = data.委託手数料

        初回加算 = IIf(data.has初回加算, "算定", "")
        小規模多機能連携加算 = IIf(data.has小規模多機能連携加算, "算定", "")

        対象年月Print = fc.d日付関係.和暦YM(対象年月)
        対象年月CSV = fc.d日付関係.西暦YM_Int(対象年月)
        対象年月_ソート用 = 対象年月

    End Sub
End Class
